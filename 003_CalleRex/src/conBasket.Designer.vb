<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conBasket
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conBasket))
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.splitBasketActions = New System.Windows.Forms.SplitContainer()
        Me.groupCurrentAction = New System.Windows.Forms.GroupBox()
        Me.flowActions = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.flowBasketItems = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BasketItemButtonTemplate = New CalleRex.DataButton()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.bSelectAll = New System.Windows.Forms.Button()
        Me.bSelectSameType = New System.Windows.Forms.Button()
        Me.bDeselectAll = New System.Windows.Forms.Button()
        Me.bDeselectSameType = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel23.SuspendLayout()
        CType(Me.splitBasketActions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitBasketActions.Panel1.SuspendLayout()
        Me.splitBasketActions.Panel2.SuspendLayout()
        Me.splitBasketActions.SuspendLayout()
        Me.groupCurrentAction.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel23
        '
        Me.Panel23.BackgroundImage = My.Resources.Resources.Gradient_Blue
        Me.Panel23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel23.Controls.Add(Me.Label39)
        Me.Panel23.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel23.Location = New System.Drawing.Point(0, 0)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(848, 25)
        Me.Panel23.TabIndex = 28
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label39.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(0, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(848, 25)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Basket"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'splitBasketActions
        '
        Me.splitBasketActions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitBasketActions.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitBasketActions.Location = New System.Drawing.Point(0, 25)
        Me.splitBasketActions.Name = "splitBasketActions"
        Me.splitBasketActions.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitBasketActions.Panel1
        '
        Me.splitBasketActions.Panel1.Controls.Add(Me.groupCurrentAction)
        Me.splitBasketActions.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        '
        'splitBasketActions.Panel2
        '
        Me.splitBasketActions.Panel2.Controls.Add(Me.GroupBox1)
        Me.splitBasketActions.Panel2.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.splitBasketActions.Size = New System.Drawing.Size(848, 495)
        Me.splitBasketActions.SplitterDistance = 123
        Me.splitBasketActions.SplitterWidth = 5
        Me.splitBasketActions.TabIndex = 29
        '
        'groupCurrentAction
        '
        Me.groupCurrentAction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.groupCurrentAction.Controls.Add(Me.flowActions)
        Me.groupCurrentAction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupCurrentAction.Location = New System.Drawing.Point(0, 0)
        Me.groupCurrentAction.Name = "groupCurrentAction"
        Me.groupCurrentAction.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.groupCurrentAction.Size = New System.Drawing.Size(848, 121)
        Me.groupCurrentAction.TabIndex = 0
        Me.groupCurrentAction.TabStop = False
        Me.groupCurrentAction.Text = "Actions"
        '
        'flowActions
        '
        Me.flowActions.AutoScroll = True
        Me.flowActions.AutoSize = True
        Me.flowActions.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flowActions.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.flowActions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.flowActions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flowActions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flowActions.Location = New System.Drawing.Point(6, 17)
        Me.flowActions.Name = "flowActions"
        Me.flowActions.Padding = New System.Windows.Forms.Padding(2)
        Me.flowActions.Size = New System.Drawing.Size(836, 98)
        Me.flowActions.TabIndex = 16
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.flowBasketItems)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(848, 365)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Basket contents"
        '
        'flowBasketItems
        '
        Me.flowBasketItems.AutoScroll = True
        Me.flowBasketItems.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.flowBasketItems.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.flowBasketItems.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flowBasketItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flowBasketItems.Location = New System.Drawing.Point(6, 116)
        Me.flowBasketItems.Name = "flowBasketItems"
        Me.flowBasketItems.Padding = New System.Windows.Forms.Padding(2)
        Me.flowBasketItems.Size = New System.Drawing.Size(836, 243)
        Me.flowBasketItems.TabIndex = 17
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.Controls.Add(Me.BasketItemButtonTemplate)
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(6, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(836, 99)
        Me.Panel1.TabIndex = 18
        '
        'BasketItemButtonTemplate
        '
        Me.BasketItemButtonTemplate.AutoSize = True
        Me.BasketItemButtonTemplate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BasketItemButtonTemplate.BackgroundImage = My.Resources.Resources.Gradient
        Me.BasketItemButtonTemplate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BasketItemButtonTemplate.Data = CType(resources.GetObject("BasketItemButtonTemplate.Data"), Microsoft.VisualBasic.Collection)
        Me.BasketItemButtonTemplate.ForeColor = System.Drawing.Color.Black
        Me.BasketItemButtonTemplate.Image = CType(resources.GetObject("BasketItemButtonTemplate.Image"), System.Drawing.Image)
        Me.BasketItemButtonTemplate.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BasketItemButtonTemplate.Location = New System.Drawing.Point(542, 37)
        Me.BasketItemButtonTemplate.Name = "BasketItemButtonTemplate"
        Me.BasketItemButtonTemplate.NotSelectedPicture = My.Resources.Resources.Gradient
        Me.BasketItemButtonTemplate.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.BasketItemButtonTemplate.Selected = False
        Me.BasketItemButtonTemplate.SelectedPicture = CType(resources.GetObject("BasketItemButtonTemplate.SelectedPicture"), System.Drawing.Bitmap)
        Me.BasketItemButtonTemplate.Size = New System.Drawing.Size(171, 59)
        Me.BasketItemButtonTemplate.TabIndex = 19
        Me.BasketItemButtonTemplate.Text = "BasketItemButton1"
        Me.BasketItemButtonTemplate.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BasketItemButtonTemplate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BasketItemButtonTemplate.UseVisualStyleBackColor = True
        Me.BasketItemButtonTemplate.Visible = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.bSelectAll)
        Me.FlowLayoutPanel1.Controls.Add(Me.bSelectSameType)
        Me.FlowLayoutPanel1.Controls.Add(Me.bDeselectAll)
        Me.FlowLayoutPanel1.Controls.Add(Me.bDeselectSameType)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button3)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(836, 31)
        Me.FlowLayoutPanel1.TabIndex = 5
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'bSelectAll
        '
        Me.bSelectAll.AutoSize = True
        Me.bSelectAll.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bSelectAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSelectAll.Location = New System.Drawing.Point(3, 3)
        Me.bSelectAll.Name = "bSelectAll"
        Me.bSelectAll.Size = New System.Drawing.Size(66, 25)
        Me.bSelectAll.TabIndex = 0
        Me.bSelectAll.Text = "Select All"
        Me.bSelectAll.UseVisualStyleBackColor = True
        '
        'bSelectSameType
        '
        Me.bSelectSameType.AutoSize = True
        Me.bSelectSameType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bSelectSameType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSelectSameType.Location = New System.Drawing.Point(75, 3)
        Me.bSelectSameType.Name = "bSelectSameType"
        Me.bSelectSameType.Size = New System.Drawing.Size(112, 25)
        Me.bSelectSameType.TabIndex = 5
        Me.bSelectSameType.Text = "Select Same type"
        Me.bSelectSameType.UseVisualStyleBackColor = True
        '
        'bDeselectAll
        '
        Me.bDeselectAll.AutoSize = True
        Me.bDeselectAll.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bDeselectAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bDeselectAll.Location = New System.Drawing.Point(193, 3)
        Me.bDeselectAll.Name = "bDeselectAll"
        Me.bDeselectAll.Size = New System.Drawing.Size(81, 25)
        Me.bDeselectAll.TabIndex = 1
        Me.bDeselectAll.Text = "Deselect All"
        Me.bDeselectAll.UseVisualStyleBackColor = True
        '
        'bDeselectSameType
        '
        Me.bDeselectSameType.AutoSize = True
        Me.bDeselectSameType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bDeselectSameType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bDeselectSameType.Location = New System.Drawing.Point(280, 3)
        Me.bDeselectSameType.Name = "bDeselectSameType"
        Me.bDeselectSameType.Size = New System.Drawing.Size(127, 25)
        Me.bDeselectSameType.TabIndex = 20
        Me.bDeselectSameType.Text = "Deselect Same type"
        Me.bDeselectSameType.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.Location = New System.Drawing.Point(413, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(92, 25)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "Empty Basket"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'conBasket
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.splitBasketActions)
        Me.Controls.Add(Me.Panel23)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conBasket"
        Me.Size = New System.Drawing.Size(848, 520)
        Me.Panel23.ResumeLayout(False)
        Me.splitBasketActions.Panel1.ResumeLayout(False)
        Me.splitBasketActions.Panel2.ResumeLayout(False)
        CType(Me.splitBasketActions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitBasketActions.ResumeLayout(False)
        Me.groupCurrentAction.ResumeLayout(False)
        Me.groupCurrentAction.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents splitBasketActions As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents flowBasketItems As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bDeselectAll As System.Windows.Forms.Button
    Friend WithEvents bSelectAll As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BasketItemButtonTemplate As CalleRex.DataButton
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bSelectSameType As System.Windows.Forms.Button
    Friend WithEvents bDeselectSameType As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents groupCurrentAction As System.Windows.Forms.GroupBox
    Friend WithEvents flowActions As System.Windows.Forms.FlowLayoutPanel

End Class
