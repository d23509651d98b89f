<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conInvoicesTabs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conInvoicesTabs))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabImages = New System.Windows.Forms.ImageList(Me.components)
        Me.tabControl = New CalleRex.tabControlWithCloseButtons()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.comboTemplates = New CalleRex.DataCombo()
        Me.comboLanguage = New CalleRex.DataCombo()
        Me.comboStores = New CalleRex.DataCombo()
        Me.bPrintInvoice = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel1.SuspendLayout()
        Me.tabControl.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tabControl)
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Panel1.Size = New System.Drawing.Size(900, 505)
        Me.Panel1.TabIndex = 31
        '
        'TabImages
        '
        Me.TabImages.ImageStream = CType(resources.GetObject("TabImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TabImages.TransparentColor = System.Drawing.Color.Transparent
        Me.TabImages.Images.SetKeyName(0, "realvista_general_close_over_15.png")
        Me.TabImages.Images.SetKeyName(1, "realvista_general_close_down_15.png")
        '
        'tabControl
        '
        Me.tabControl.Controls.Add(Me.TabPage1)
        Me.tabControl.Controls.Add(Me.TabPage2)
        Me.tabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControl.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tabControl.Location = New System.Drawing.Point(0, 36)
        Me.tabControl.Multiline = True
        Me.tabControl.Name = "tabControl"
        Me.tabControl.SelectedIndex = 0
        Me.tabControl.Size = New System.Drawing.Size(900, 469)
        Me.tabControl.TabIndex = 29
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(892, 441)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(980, 441)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'comboTemplates
        '
        Me.comboTemplates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboTemplates.FormattingEnabled = True
        Me.comboTemplates.Location = New System.Drawing.Point(298, 5)
        Me.comboTemplates.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.comboTemplates.Name = "comboTemplates"
        Me.comboTemplates.Size = New System.Drawing.Size(257, 23)
        Me.comboTemplates.TabIndex = 74
        '
        'comboLanguage
        '
        Me.comboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboLanguage.FormattingEnabled = True
        Me.comboLanguage.Location = New System.Drawing.Point(35, 5)
        Me.comboLanguage.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.comboLanguage.Name = "comboLanguage"
        Me.comboLanguage.Size = New System.Drawing.Size(257, 23)
        Me.comboLanguage.TabIndex = 73
        '
        'comboStores
        '
        Me.comboStores.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboStores.FormattingEnabled = True
        Me.comboStores.Location = New System.Drawing.Point(561, 5)
        Me.comboStores.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.comboStores.Name = "comboStores"
        Me.comboStores.Size = New System.Drawing.Size(257, 23)
        Me.comboStores.Sorted = True
        Me.comboStores.TabIndex = 72
        Me.comboStores.Visible = False
        '
        'bPrintInvoice
        '
        Me.bPrintInvoice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bPrintInvoice.Image = CType(resources.GetObject("bPrintInvoice.Image"), System.Drawing.Image)
        Me.bPrintInvoice.Location = New System.Drawing.Point(1, 1)
        Me.bPrintInvoice.Margin = New System.Windows.Forms.Padding(1)
        Me.bPrintInvoice.Name = "bPrintInvoice"
        Me.bPrintInvoice.Size = New System.Drawing.Size(30, 30)
        Me.bPrintInvoice.TabIndex = 87
        Me.bPrintInvoice.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.bPrintInvoice)
        Me.FlowLayoutPanel1.Controls.Add(Me.comboLanguage)
        Me.FlowLayoutPanel1.Controls.Add(Me.comboTemplates)
        Me.FlowLayoutPanel1.Controls.Add(Me.comboStores)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(900, 33)
        Me.FlowLayoutPanel1.TabIndex = 88
        '
        'conInvoicesTabs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conInvoicesTabs"
        Me.Size = New System.Drawing.Size(900, 505)
        Me.Panel1.ResumeLayout(False)
        Me.tabControl.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tabControl As CalleRex.tabControlWithCloseButtons
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabImages As System.Windows.Forms.ImageList
    Friend WithEvents comboLanguage As CalleRex.DataCombo
    Friend WithEvents comboStores As CalleRex.DataCombo
    Friend WithEvents comboTemplates As CalleRex.DataCombo
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bPrintInvoice As System.Windows.Forms.Button

End Class
