<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvoiceItemControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InvoiceItemControl))
        Me.bRemoveItem = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tPrice = New System.Windows.Forms.TextBox()
        Me.lBundleDescription = New System.Windows.Forms.Label()
        Me.tQuantity = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picNoImage = New System.Windows.Forms.PictureBox()
        Me.picProduct = New System.Windows.Forms.PictureBox()
        Me.bShowProduct = New System.Windows.Forms.Button()
        Me.lOriginalPrice = New System.Windows.Forms.Label()
        Me.tProductName = New System.Windows.Forms.TextBox()
        Me.lItemTotal = New System.Windows.Forms.Label()
        Me.tInvoiceNotes = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.lInvoiceNotes = New System.Windows.Forms.Label()
        Me.tPrivateNotes = New System.Windows.Forms.TextBox()
        Me.lPrivateNotes = New System.Windows.Forms.Label()
        Me.flowTaxes = New System.Windows.Forms.FlowLayoutPanel()
        Me.panelMoveUpDown = New System.Windows.Forms.Panel()
        Me.bMoveDown = New System.Windows.Forms.Button()
        Me.bMoveUp = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.panelProductName = New System.Windows.Forms.Panel()
        Me.panelClose = New System.Windows.Forms.Panel()
        Me.panelShow = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        CType(Me.picNoImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.panelMoveUpDown.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.panelProductName.SuspendLayout()
        Me.panelClose.SuspendLayout()
        Me.panelShow.SuspendLayout()
        Me.SuspendLayout()
        '
        'bRemoveItem
        '
        Me.bRemoveItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bRemoveItem.BackgroundImage = My.Resources.Resources.Gradient
        Me.bRemoveItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bRemoveItem.Image = CType(resources.GetObject("bRemoveItem.Image"), System.Drawing.Image)
        Me.bRemoveItem.Location = New System.Drawing.Point(5, 0)
        Me.bRemoveItem.Name = "bRemoveItem"
        Me.bRemoveItem.Size = New System.Drawing.Size(25, 25)
        Me.bRemoveItem.TabIndex = 0
        Me.bRemoveItem.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(39, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "x $"
        '
        'tPrice
        '
        Me.tPrice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tPrice.Location = New System.Drawing.Point(71, 1)
        Me.tPrice.Name = "tPrice"
        Me.tPrice.Size = New System.Drawing.Size(64, 22)
        Me.tPrice.TabIndex = 3
        Me.tPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lBundleDescription
        '
        Me.lBundleDescription.AutoSize = True
        Me.lBundleDescription.BackColor = System.Drawing.Color.Transparent
        Me.lBundleDescription.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBundleDescription.Location = New System.Drawing.Point(141, 4)
        Me.lBundleDescription.Name = "lBundleDescription"
        Me.lBundleDescription.Size = New System.Drawing.Size(116, 16)
        Me.lBundleDescription.TabIndex = 4
        Me.lBundleDescription.Text = "lBundleDescription"
        '
        'tQuantity
        '
        Me.tQuantity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tQuantity.Location = New System.Drawing.Point(3, 1)
        Me.tQuantity.Name = "tQuantity"
        Me.tQuantity.Size = New System.Drawing.Size(30, 22)
        Me.tQuantity.TabIndex = 5
        Me.tQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.picNoImage)
        Me.Panel1.Controls.Add(Me.picProduct)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(98, 91)
        Me.Panel1.TabIndex = 6
        '
        'picNoImage
        '
        Me.picNoImage.Image = CType(resources.GetObject("picNoImage.Image"), System.Drawing.Image)
        Me.picNoImage.Location = New System.Drawing.Point(22, 6)
        Me.picNoImage.Name = "picNoImage"
        Me.picNoImage.Size = New System.Drawing.Size(225, 225)
        Me.picNoImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNoImage.TabIndex = 1
        Me.picNoImage.TabStop = False
        Me.picNoImage.Visible = False
        '
        'picProduct
        '
        Me.picProduct.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picProduct.Location = New System.Drawing.Point(0, 0)
        Me.picProduct.Name = "picProduct"
        Me.picProduct.Size = New System.Drawing.Size(98, 91)
        Me.picProduct.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picProduct.TabIndex = 0
        Me.picProduct.TabStop = False
        '
        'bShowProduct
        '
        Me.bShowProduct.BackgroundImage = My.Resources.Resources.Gradient
        Me.bShowProduct.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowProduct.Image = CType(resources.GetObject("bShowProduct.Image"), System.Drawing.Image)
        Me.bShowProduct.Location = New System.Drawing.Point(0, 0)
        Me.bShowProduct.Margin = New System.Windows.Forms.Padding(0)
        Me.bShowProduct.Name = "bShowProduct"
        Me.bShowProduct.Size = New System.Drawing.Size(25, 25)
        Me.bShowProduct.TabIndex = 70
        Me.bShowProduct.UseVisualStyleBackColor = True
        '
        'lOriginalPrice
        '
        Me.lOriginalPrice.AutoSize = True
        Me.lOriginalPrice.BackColor = System.Drawing.Color.Transparent
        Me.lOriginalPrice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lOriginalPrice.Location = New System.Drawing.Point(263, 4)
        Me.lOriginalPrice.Name = "lOriginalPrice"
        Me.lOriginalPrice.Size = New System.Drawing.Size(85, 16)
        Me.lOriginalPrice.TabIndex = 71
        Me.lOriginalPrice.Text = "lOriginalPrice"
        '
        'tProductName
        '
        Me.tProductName.BackColor = System.Drawing.Color.White
        Me.tProductName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tProductName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tProductName.Location = New System.Drawing.Point(0, 0)
        Me.tProductName.Name = "tProductName"
        Me.tProductName.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tProductName.Size = New System.Drawing.Size(410, 25)
        Me.tProductName.TabIndex = 72
        '
        'lItemTotal
        '
        Me.lItemTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lItemTotal.BackColor = System.Drawing.Color.Transparent
        Me.lItemTotal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lItemTotal.Location = New System.Drawing.Point(469, 33)
        Me.lItemTotal.Name = "lItemTotal"
        Me.lItemTotal.Size = New System.Drawing.Size(102, 21)
        Me.lItemTotal.TabIndex = 73
        Me.lItemTotal.Text = "lItemTotal"
        Me.lItemTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tInvoiceNotes
        '
        Me.tInvoiceNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tInvoiceNotes.Location = New System.Drawing.Point(50, 0)
        Me.tInvoiceNotes.Multiline = True
        Me.tInvoiceNotes.Name = "tInvoiceNotes"
        Me.tInvoiceNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tInvoiceNotes.Size = New System.Drawing.Size(155, 39)
        Me.tInvoiceNotes.TabIndex = 74
        '
        'Panel2
        '
        Me.Panel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2.Controls.Add(Me.SplitContainer2)
        Me.Panel2.Controls.Add(Me.flowTaxes)
        Me.Panel2.Controls.Add(Me.panelMoveUpDown)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(101, 55)
        Me.Panel2.MinimumSize = New System.Drawing.Size(0, 30)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(470, 39)
        Me.Panel2.TabIndex = 75
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(19, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.tInvoiceNotes)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lInvoiceNotes)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.tPrivateNotes)
        Me.SplitContainer2.Panel2.Controls.Add(Me.lPrivateNotes)
        Me.SplitContainer2.Size = New System.Drawing.Size(443, 39)
        Me.SplitContainer2.SplitterDistance = 205
        Me.SplitContainer2.TabIndex = 1
        '
        'lInvoiceNotes
        '
        Me.lInvoiceNotes.Dock = System.Windows.Forms.DockStyle.Left
        Me.lInvoiceNotes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lInvoiceNotes.Location = New System.Drawing.Point(0, 0)
        Me.lInvoiceNotes.Name = "lInvoiceNotes"
        Me.lInvoiceNotes.Size = New System.Drawing.Size(50, 39)
        Me.lInvoiceNotes.TabIndex = 76
        Me.lInvoiceNotes.Text = "Invoice Notes"
        '
        'tPrivateNotes
        '
        Me.tPrivateNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tPrivateNotes.Location = New System.Drawing.Point(50, 0)
        Me.tPrivateNotes.Multiline = True
        Me.tPrivateNotes.Name = "tPrivateNotes"
        Me.tPrivateNotes.ReadOnly = True
        Me.tPrivateNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tPrivateNotes.Size = New System.Drawing.Size(184, 39)
        Me.tPrivateNotes.TabIndex = 75
        '
        'lPrivateNotes
        '
        Me.lPrivateNotes.Dock = System.Windows.Forms.DockStyle.Left
        Me.lPrivateNotes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPrivateNotes.Location = New System.Drawing.Point(0, 0)
        Me.lPrivateNotes.Name = "lPrivateNotes"
        Me.lPrivateNotes.Size = New System.Drawing.Size(50, 39)
        Me.lPrivateNotes.TabIndex = 77
        Me.lPrivateNotes.Text = "Private Notes"
        '
        'flowTaxes
        '
        Me.flowTaxes.AutoSize = True
        Me.flowTaxes.Dock = System.Windows.Forms.DockStyle.Right
        Me.flowTaxes.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowTaxes.Location = New System.Drawing.Point(462, 0)
        Me.flowTaxes.Name = "flowTaxes"
        Me.flowTaxes.Padding = New System.Windows.Forms.Padding(3, 0, 5, 0)
        Me.flowTaxes.Size = New System.Drawing.Size(8, 39)
        Me.flowTaxes.TabIndex = 0
        '
        'panelMoveUpDown
        '
        Me.panelMoveUpDown.BackColor = System.Drawing.Color.Transparent
        Me.panelMoveUpDown.Controls.Add(Me.bMoveDown)
        Me.panelMoveUpDown.Controls.Add(Me.bMoveUp)
        Me.panelMoveUpDown.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelMoveUpDown.Location = New System.Drawing.Point(0, 0)
        Me.panelMoveUpDown.Name = "panelMoveUpDown"
        Me.panelMoveUpDown.Size = New System.Drawing.Size(19, 39)
        Me.panelMoveUpDown.TabIndex = 0
        '
        'bMoveDown
        '
        Me.bMoveDown.BackgroundImage = My.Resources.Resources.Gradient
        Me.bMoveDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bMoveDown.Image = CType(resources.GetObject("bMoveDown.Image"), System.Drawing.Image)
        Me.bMoveDown.Location = New System.Drawing.Point(0, 19)
        Me.bMoveDown.Name = "bMoveDown"
        Me.bMoveDown.Size = New System.Drawing.Size(18, 18)
        Me.bMoveDown.TabIndex = 2
        Me.bMoveDown.UseVisualStyleBackColor = True
        '
        'bMoveUp
        '
        Me.bMoveUp.BackgroundImage = My.Resources.Resources.Gradient
        Me.bMoveUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bMoveUp.Image = CType(resources.GetObject("bMoveUp.Image"), System.Drawing.Image)
        Me.bMoveUp.Location = New System.Drawing.Point(0, 0)
        Me.bMoveUp.Name = "bMoveUp"
        Me.bMoveUp.Size = New System.Drawing.Size(18, 18)
        Me.bMoveUp.TabIndex = 1
        Me.bMoveUp.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.AutoSize = True
        Me.Panel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel4.Controls.Add(Me.lOriginalPrice)
        Me.Panel4.Controls.Add(Me.tQuantity)
        Me.Panel4.Controls.Add(Me.lBundleDescription)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.tPrice)
        Me.Panel4.Location = New System.Drawing.Point(134, 29)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(351, 26)
        Me.Panel4.TabIndex = 77
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.panelProductName)
        Me.Panel5.Controls.Add(Me.panelClose)
        Me.Panel5.Controls.Add(Me.panelShow)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(101, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(470, 25)
        Me.Panel5.TabIndex = 80
        '
        'panelProductName
        '
        Me.panelProductName.Controls.Add(Me.tProductName)
        Me.panelProductName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelProductName.Location = New System.Drawing.Point(30, 0)
        Me.panelProductName.Name = "panelProductName"
        Me.panelProductName.Size = New System.Drawing.Size(410, 25)
        Me.panelProductName.TabIndex = 2
        '
        'panelClose
        '
        Me.panelClose.Controls.Add(Me.bRemoveItem)
        Me.panelClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.panelClose.Location = New System.Drawing.Point(440, 0)
        Me.panelClose.Name = "panelClose"
        Me.panelClose.Size = New System.Drawing.Size(30, 25)
        Me.panelClose.TabIndex = 1
        '
        'panelShow
        '
        Me.panelShow.Controls.Add(Me.bShowProduct)
        Me.panelShow.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelShow.Location = New System.Drawing.Point(0, 0)
        Me.panelShow.Name = "panelShow"
        Me.panelShow.Size = New System.Drawing.Size(30, 25)
        Me.panelShow.TabIndex = 0
        '
        'InvoiceItemControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lItemTotal)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "InvoiceItemControl"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Size = New System.Drawing.Size(574, 97)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picNoImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.panelMoveUpDown.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.panelProductName.ResumeLayout(False)
        Me.panelProductName.PerformLayout()
        Me.panelClose.ResumeLayout(False)
        Me.panelShow.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bRemoveItem As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tPrice As System.Windows.Forms.TextBox
    Friend WithEvents lBundleDescription As System.Windows.Forms.Label
    Friend WithEvents tQuantity As System.Windows.Forms.TextBox
    Friend WithEvents picProduct As System.Windows.Forms.PictureBox
    Friend WithEvents bShowProduct As System.Windows.Forms.Button
    Friend WithEvents lOriginalPrice As System.Windows.Forms.Label
    Friend WithEvents tProductName As System.Windows.Forms.TextBox
    Friend WithEvents lItemTotal As System.Windows.Forms.Label
    Friend WithEvents tInvoiceNotes As System.Windows.Forms.TextBox
    Friend WithEvents tPrivateNotes As System.Windows.Forms.TextBox
    Friend WithEvents lPrivateNotes As System.Windows.Forms.Label
    Friend WithEvents lInvoiceNotes As System.Windows.Forms.Label
    Friend WithEvents panelMoveUpDown As System.Windows.Forms.Panel
    Friend WithEvents flowTaxes As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents panelProductName As System.Windows.Forms.Panel
    Friend WithEvents panelClose As System.Windows.Forms.Panel
    Friend WithEvents panelShow As System.Windows.Forms.Panel
    Friend WithEvents bMoveDown As System.Windows.Forms.Button
    Friend WithEvents bMoveUp As System.Windows.Forms.Button
    Friend WithEvents picNoImage As System.Windows.Forms.PictureBox

End Class
