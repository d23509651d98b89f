<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conInvoiceTemplateEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conInvoiceTemplateEditor))
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Panel51 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.bOK = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.tabTemplates = New System.Windows.Forms.TabControl()
        Me.tabpageMainTemplate = New System.Windows.Forms.TabPage()
        Me.tabMainTemplate = New CalleRex.LanguageTab()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.tabpageProductTemplate = New System.Windows.Forms.TabPage()
        Me.tabProductTemplate = New CalleRex.LanguageTab()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.tabpageCouponTemplate = New System.Windows.Forms.TabPage()
        Me.tabCouponTemplate = New CalleRex.LanguageTab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.tabpageShippingTemplate = New System.Windows.Forms.TabPage()
        Me.tabShippingTemplate = New CalleRex.LanguageTab()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.tabpageTaxTemplate = New System.Windows.Forms.TabPage()
        Me.tabTaxTemplate = New CalleRex.LanguageTab()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.tabpagePaymentTemplate = New System.Windows.Forms.TabPage()
        Me.tabPaymentTemplate = New CalleRex.LanguageTab()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.tabProductNotesTemplate = New CalleRex.LanguageTab()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.groupSettings = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.comboPrinters = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.comboPageFormats = New System.Windows.Forms.ComboBox()
        Me.comboResolutions = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.radioHorizontal = New System.Windows.Forms.RadioButton()
        Me.radioVertical = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.checkColor = New System.Windows.Forms.CheckBox()
        Me.comboSources = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.tMarginRight = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tMarginLeft = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tMarginBottom = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tMarginTop = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.printPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.bPreview = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.comboZoom = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bAutoFit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.comboLanguage = New System.Windows.Forms.ToolStripComboBox()
        Me.Panel50.SuspendLayout()
        Me.Panel51.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.tabTemplates.SuspendLayout()
        Me.tabpageMainTemplate.SuspendLayout()
        Me.tabMainTemplate.SuspendLayout()
        Me.tabpageProductTemplate.SuspendLayout()
        Me.tabProductTemplate.SuspendLayout()
        Me.tabpageCouponTemplate.SuspendLayout()
        Me.tabCouponTemplate.SuspendLayout()
        Me.tabpageShippingTemplate.SuspendLayout()
        Me.tabShippingTemplate.SuspendLayout()
        Me.tabpageTaxTemplate.SuspendLayout()
        Me.tabTaxTemplate.SuspendLayout()
        Me.tabpagePaymentTemplate.SuspendLayout()
        Me.tabPaymentTemplate.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.tabProductNotesTemplate.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.groupSettings.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel50
        '
        Me.Panel50.BackgroundImage = My.Resources.Resources.Gradient_Blue
        Me.Panel50.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel50.Controls.Add(Me.Label71)
        Me.Panel50.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel50.Location = New System.Drawing.Point(0, 0)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(1191, 25)
        Me.Panel50.TabIndex = 67
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label71.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(0, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(1191, 25)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "Invoice Template Editor"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel51
        '
        Me.Panel51.BackgroundImage = My.Resources.Resources.Main_Grey
        Me.Panel51.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel51.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel51.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel51.Location = New System.Drawing.Point(0, 560)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(1191, 70)
        Me.Panel51.TabIndex = 68
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel3.ColumnCount = 4
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.bCancel, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.bOK, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(1191, 70)
        Me.TableLayoutPanel3.TabIndex = 31
        '
        'bCancel
        '
        Me.bCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.bCancel.BackColor = System.Drawing.SystemColors.Control
        Me.bCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Image = CType(resources.GetObject("bCancel.Image"), System.Drawing.Image)
        Me.bCancel.Location = New System.Drawing.Point(605, 5)
        Me.bCancel.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(60, 60)
        Me.bCancel.TabIndex = 1
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'bOK
        '
        Me.bOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.bOK.BackColor = System.Drawing.SystemColors.Control
        Me.bOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bOK.Image = CType(resources.GetObject("bOK.Image"), System.Drawing.Image)
        Me.bOK.Location = New System.Drawing.Point(525, 5)
        Me.bOK.Margin = New System.Windows.Forms.Padding(3, 0, 10, 0)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(60, 60)
        Me.bOK.TabIndex = 0
        Me.bOK.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.AutoSize = True
        Me.FlowLayoutPanel6.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel6.Controls.Add(Me.PictureBox5)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel6.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(0, 25)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(56, 535)
        Me.FlowLayoutPanel6.TabIndex = 69
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 0
        Me.PictureBox5.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SplitContainer1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(56, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1135, 535)
        Me.Panel1.TabIndex = 70
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.SplitContainer1.Panel1MinSize = 150
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.printPreviewControl1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ToolStrip1)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.SplitContainer1.Panel2MinSize = 150
        Me.SplitContainer1.Size = New System.Drawing.Size(1135, 535)
        Me.SplitContainer1.SplitterDistance = 683
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 77
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.tabTemplates)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(5, 238)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel3.Size = New System.Drawing.Size(673, 292)
        Me.Panel3.TabIndex = 76
        '
        'tabTemplates
        '
        Me.tabTemplates.Controls.Add(Me.tabpageMainTemplate)
        Me.tabTemplates.Controls.Add(Me.tabpageProductTemplate)
        Me.tabTemplates.Controls.Add(Me.tabpageCouponTemplate)
        Me.tabTemplates.Controls.Add(Me.tabpageShippingTemplate)
        Me.tabTemplates.Controls.Add(Me.tabpageTaxTemplate)
        Me.tabTemplates.Controls.Add(Me.tabpagePaymentTemplate)
        Me.tabTemplates.Controls.Add(Me.TabPage13)
        Me.tabTemplates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabTemplates.Location = New System.Drawing.Point(10, 10)
        Me.tabTemplates.Name = "tabTemplates"
        Me.tabTemplates.SelectedIndex = 0
        Me.tabTemplates.Size = New System.Drawing.Size(653, 272)
        Me.tabTemplates.TabIndex = 75
        '
        'tabpageMainTemplate
        '
        Me.tabpageMainTemplate.Controls.Add(Me.tabMainTemplate)
        Me.tabpageMainTemplate.Location = New System.Drawing.Point(4, 24)
        Me.tabpageMainTemplate.Name = "tabpageMainTemplate"
        Me.tabpageMainTemplate.Padding = New System.Windows.Forms.Padding(15)
        Me.tabpageMainTemplate.Size = New System.Drawing.Size(645, 244)
        Me.tabpageMainTemplate.TabIndex = 0
        Me.tabpageMainTemplate.Text = "Main"
        Me.tabpageMainTemplate.UseVisualStyleBackColor = True
        '
        'tabMainTemplate
        '
        Me.tabMainTemplate.Controls.Add(Me.TabPage1)
        Me.tabMainTemplate.Controls.Add(Me.TabPage2)
        Me.tabMainTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMainTemplate.Location = New System.Drawing.Point(15, 15)
        Me.tabMainTemplate.Name = "tabMainTemplate"
        Me.tabMainTemplate.SelectedIndex = 0
        Me.tabMainTemplate.Size = New System.Drawing.Size(615, 214)
        Me.tabMainTemplate.TabIndex = 73
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(607, 186)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(607, 188)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'tabpageProductTemplate
        '
        Me.tabpageProductTemplate.Controls.Add(Me.tabProductTemplate)
        Me.tabpageProductTemplate.Location = New System.Drawing.Point(4, 24)
        Me.tabpageProductTemplate.Name = "tabpageProductTemplate"
        Me.tabpageProductTemplate.Padding = New System.Windows.Forms.Padding(15)
        Me.tabpageProductTemplate.Size = New System.Drawing.Size(645, 244)
        Me.tabpageProductTemplate.TabIndex = 1
        Me.tabpageProductTemplate.Text = "Product"
        Me.tabpageProductTemplate.UseVisualStyleBackColor = True
        '
        'tabProductTemplate
        '
        Me.tabProductTemplate.Controls.Add(Me.TabPage5)
        Me.tabProductTemplate.Controls.Add(Me.TabPage6)
        Me.tabProductTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabProductTemplate.Location = New System.Drawing.Point(15, 15)
        Me.tabProductTemplate.Name = "tabProductTemplate"
        Me.tabProductTemplate.SelectedIndex = 0
        Me.tabProductTemplate.Size = New System.Drawing.Size(615, 216)
        Me.tabProductTemplate.TabIndex = 74
        '
        'TabPage5
        '
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(607, 188)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(607, 188)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'tabpageCouponTemplate
        '
        Me.tabpageCouponTemplate.Controls.Add(Me.tabCouponTemplate)
        Me.tabpageCouponTemplate.Location = New System.Drawing.Point(4, 24)
        Me.tabpageCouponTemplate.Name = "tabpageCouponTemplate"
        Me.tabpageCouponTemplate.Padding = New System.Windows.Forms.Padding(15)
        Me.tabpageCouponTemplate.Size = New System.Drawing.Size(645, 244)
        Me.tabpageCouponTemplate.TabIndex = 2
        Me.tabpageCouponTemplate.Text = "Coupon"
        Me.tabpageCouponTemplate.UseVisualStyleBackColor = True
        '
        'tabCouponTemplate
        '
        Me.tabCouponTemplate.Controls.Add(Me.TabPage3)
        Me.tabCouponTemplate.Controls.Add(Me.TabPage4)
        Me.tabCouponTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabCouponTemplate.Location = New System.Drawing.Point(15, 15)
        Me.tabCouponTemplate.Name = "tabCouponTemplate"
        Me.tabCouponTemplate.SelectedIndex = 0
        Me.tabCouponTemplate.Size = New System.Drawing.Size(615, 216)
        Me.tabCouponTemplate.TabIndex = 74
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(607, 188)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(607, 188)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'tabpageShippingTemplate
        '
        Me.tabpageShippingTemplate.Controls.Add(Me.tabShippingTemplate)
        Me.tabpageShippingTemplate.Location = New System.Drawing.Point(4, 24)
        Me.tabpageShippingTemplate.Name = "tabpageShippingTemplate"
        Me.tabpageShippingTemplate.Padding = New System.Windows.Forms.Padding(15)
        Me.tabpageShippingTemplate.Size = New System.Drawing.Size(645, 244)
        Me.tabpageShippingTemplate.TabIndex = 3
        Me.tabpageShippingTemplate.Text = "Shipping"
        Me.tabpageShippingTemplate.UseVisualStyleBackColor = True
        '
        'tabShippingTemplate
        '
        Me.tabShippingTemplate.Controls.Add(Me.TabPage7)
        Me.tabShippingTemplate.Controls.Add(Me.TabPage8)
        Me.tabShippingTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabShippingTemplate.Location = New System.Drawing.Point(15, 15)
        Me.tabShippingTemplate.Name = "tabShippingTemplate"
        Me.tabShippingTemplate.SelectedIndex = 0
        Me.tabShippingTemplate.Size = New System.Drawing.Size(615, 216)
        Me.tabShippingTemplate.TabIndex = 74
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(607, 188)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Location = New System.Drawing.Point(4, 24)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(607, 188)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "TabPage8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'tabpageTaxTemplate
        '
        Me.tabpageTaxTemplate.Controls.Add(Me.tabTaxTemplate)
        Me.tabpageTaxTemplate.Location = New System.Drawing.Point(4, 24)
        Me.tabpageTaxTemplate.Name = "tabpageTaxTemplate"
        Me.tabpageTaxTemplate.Padding = New System.Windows.Forms.Padding(15)
        Me.tabpageTaxTemplate.Size = New System.Drawing.Size(645, 244)
        Me.tabpageTaxTemplate.TabIndex = 4
        Me.tabpageTaxTemplate.Text = "Taxes"
        Me.tabpageTaxTemplate.UseVisualStyleBackColor = True
        '
        'tabTaxTemplate
        '
        Me.tabTaxTemplate.Controls.Add(Me.TabPage9)
        Me.tabTaxTemplate.Controls.Add(Me.TabPage10)
        Me.tabTaxTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabTaxTemplate.Location = New System.Drawing.Point(15, 15)
        Me.tabTaxTemplate.Name = "tabTaxTemplate"
        Me.tabTaxTemplate.SelectedIndex = 0
        Me.tabTaxTemplate.Size = New System.Drawing.Size(615, 216)
        Me.tabTaxTemplate.TabIndex = 74
        '
        'TabPage9
        '
        Me.TabPage9.Location = New System.Drawing.Point(4, 24)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(607, 188)
        Me.TabPage9.TabIndex = 0
        Me.TabPage9.Text = "TabPage9"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Location = New System.Drawing.Point(4, 24)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(607, 188)
        Me.TabPage10.TabIndex = 1
        Me.TabPage10.Text = "TabPage10"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'tabpagePaymentTemplate
        '
        Me.tabpagePaymentTemplate.Controls.Add(Me.tabPaymentTemplate)
        Me.tabpagePaymentTemplate.Location = New System.Drawing.Point(4, 24)
        Me.tabpagePaymentTemplate.Name = "tabpagePaymentTemplate"
        Me.tabpagePaymentTemplate.Padding = New System.Windows.Forms.Padding(15)
        Me.tabpagePaymentTemplate.Size = New System.Drawing.Size(645, 244)
        Me.tabpagePaymentTemplate.TabIndex = 5
        Me.tabpagePaymentTemplate.Text = "Payment"
        Me.tabpagePaymentTemplate.UseVisualStyleBackColor = True
        '
        'tabPaymentTemplate
        '
        Me.tabPaymentTemplate.Controls.Add(Me.TabPage11)
        Me.tabPaymentTemplate.Controls.Add(Me.TabPage12)
        Me.tabPaymentTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPaymentTemplate.Location = New System.Drawing.Point(15, 15)
        Me.tabPaymentTemplate.Name = "tabPaymentTemplate"
        Me.tabPaymentTemplate.SelectedIndex = 0
        Me.tabPaymentTemplate.Size = New System.Drawing.Size(615, 216)
        Me.tabPaymentTemplate.TabIndex = 74
        '
        'TabPage11
        '
        Me.TabPage11.Location = New System.Drawing.Point(4, 24)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(607, 188)
        Me.TabPage11.TabIndex = 0
        Me.TabPage11.Text = "TabPage11"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.Location = New System.Drawing.Point(4, 24)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(607, 188)
        Me.TabPage12.TabIndex = 1
        Me.TabPage12.Text = "TabPage12"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.tabProductNotesTemplate)
        Me.TabPage13.Location = New System.Drawing.Point(4, 24)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(15)
        Me.TabPage13.Size = New System.Drawing.Size(645, 244)
        Me.TabPage13.TabIndex = 6
        Me.TabPage13.Text = "Product Notes"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'tabProductNotesTemplate
        '
        Me.tabProductNotesTemplate.Controls.Add(Me.TabPage14)
        Me.tabProductNotesTemplate.Controls.Add(Me.TabPage15)
        Me.tabProductNotesTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabProductNotesTemplate.Location = New System.Drawing.Point(15, 15)
        Me.tabProductNotesTemplate.Name = "tabProductNotesTemplate"
        Me.tabProductNotesTemplate.SelectedIndex = 0
        Me.tabProductNotesTemplate.Size = New System.Drawing.Size(615, 216)
        Me.tabProductNotesTemplate.TabIndex = 75
        '
        'TabPage14
        '
        Me.TabPage14.Location = New System.Drawing.Point(4, 24)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(607, 188)
        Me.TabPage14.TabIndex = 0
        Me.TabPage14.Text = "TabPage14"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'TabPage15
        '
        Me.TabPage15.Location = New System.Drawing.Point(4, 24)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.Size = New System.Drawing.Size(607, 188)
        Me.TabPage15.TabIndex = 1
        Me.TabPage15.Text = "TabPage15"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.groupSettings)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.tName)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(5, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(673, 233)
        Me.Panel2.TabIndex = 74
        '
        'groupSettings
        '
        Me.groupSettings.BackColor = System.Drawing.SystemColors.Control
        Me.groupSettings.Controls.Add(Me.Label5)
        Me.groupSettings.Controls.Add(Me.comboPrinters)
        Me.groupSettings.Controls.Add(Me.Label3)
        Me.groupSettings.Controls.Add(Me.comboPageFormats)
        Me.groupSettings.Controls.Add(Me.comboResolutions)
        Me.groupSettings.Controls.Add(Me.GroupBox1)
        Me.groupSettings.Controls.Add(Me.Label6)
        Me.groupSettings.Controls.Add(Me.checkColor)
        Me.groupSettings.Controls.Add(Me.comboSources)
        Me.groupSettings.Controls.Add(Me.Label7)
        Me.groupSettings.Enabled = False
        Me.groupSettings.Location = New System.Drawing.Point(276, 6)
        Me.groupSettings.Name = "groupSettings"
        Me.groupSettings.Size = New System.Drawing.Size(482, 218)
        Me.groupSettings.TabIndex = 76
        Me.groupSettings.TabStop = False
        Me.groupSettings.Text = "Settings"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 15)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Page Format"
        '
        'comboPrinters
        '
        Me.comboPrinters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPrinters.FormattingEnabled = True
        Me.comboPrinters.Location = New System.Drawing.Point(106, 19)
        Me.comboPrinters.Name = "comboPrinters"
        Me.comboPrinters.Size = New System.Drawing.Size(280, 23)
        Me.comboPrinters.Sorted = True
        Me.comboPrinters.TabIndex = 75
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(7, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 15)
        Me.Label3.TabIndex = 74
        Me.Label3.Text = "Printer"
        '
        'comboPageFormats
        '
        Me.comboPageFormats.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPageFormats.FormattingEnabled = True
        Me.comboPageFormats.Location = New System.Drawing.Point(106, 55)
        Me.comboPageFormats.MaxDropDownItems = 20
        Me.comboPageFormats.Name = "comboPageFormats"
        Me.comboPageFormats.Size = New System.Drawing.Size(280, 23)
        Me.comboPageFormats.TabIndex = 3
        '
        'comboResolutions
        '
        Me.comboResolutions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboResolutions.FormattingEnabled = True
        Me.comboResolutions.Location = New System.Drawing.Point(106, 82)
        Me.comboResolutions.MaxDropDownItems = 20
        Me.comboResolutions.Name = "comboResolutions"
        Me.comboResolutions.Size = New System.Drawing.Size(146, 23)
        Me.comboResolutions.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radioHorizontal)
        Me.GroupBox1.Controls.Add(Me.radioVertical)
        Me.GroupBox1.Location = New System.Drawing.Point(106, 162)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(271, 46)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Orientation"
        '
        'radioHorizontal
        '
        Me.radioHorizontal.Location = New System.Drawing.Point(137, 19)
        Me.radioHorizontal.Name = "radioHorizontal"
        Me.radioHorizontal.Size = New System.Drawing.Size(123, 19)
        Me.radioHorizontal.TabIndex = 1
        Me.radioHorizontal.TabStop = True
        Me.radioHorizontal.Text = "Horizontal"
        Me.radioHorizontal.UseVisualStyleBackColor = True
        '
        'radioVertical
        '
        Me.radioVertical.Location = New System.Drawing.Point(6, 19)
        Me.radioVertical.Name = "radioVertical"
        Me.radioVertical.Size = New System.Drawing.Size(108, 19)
        Me.radioVertical.TabIndex = 0
        Me.radioVertical.TabStop = True
        Me.radioVertical.Text = "Vertical"
        Me.radioVertical.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 15)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Resolution"
        '
        'checkColor
        '
        Me.checkColor.AutoSize = True
        Me.checkColor.Location = New System.Drawing.Point(107, 139)
        Me.checkColor.Name = "checkColor"
        Me.checkColor.Size = New System.Drawing.Size(84, 17)
        Me.checkColor.TabIndex = 10
        Me.checkColor.Text = "Print in color"
        Me.checkColor.UseVisualStyleBackColor = True
        '
        'comboSources
        '
        Me.comboSources.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboSources.FormattingEnabled = True
        Me.comboSources.Location = New System.Drawing.Point(106, 109)
        Me.comboSources.MaxDropDownItems = 20
        Me.comboSources.Name = "comboSources"
        Me.comboSources.Size = New System.Drawing.Size(146, 23)
        Me.comboSources.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 111)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 15)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Source"
        '
        'GroupBox2
        '
        Me.GroupBox2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.PictureBox6)
        Me.GroupBox2.Controls.Add(Me.PictureBox7)
        Me.GroupBox2.Controls.Add(Me.PictureBox8)
        Me.GroupBox2.Controls.Add(Me.tMarginRight)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.tMarginLeft)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.tMarginBottom)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.tMarginTop)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 43)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(262, 181)
        Me.GroupBox2.TabIndex = 73
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Margins"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(9, 55)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 24
        Me.PictureBox1.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(9, 91)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 25
        Me.PictureBox6.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(9, 19)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 23
        Me.PictureBox7.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(9, 127)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 26
        Me.PictureBox8.TabStop = False
        '
        'tMarginRight
        '
        Me.tMarginRight.Location = New System.Drawing.Point(123, 132)
        Me.tMarginRight.Name = "tMarginRight"
        Me.tMarginRight.Size = New System.Drawing.Size(55, 21)
        Me.tMarginRight.TabIndex = 21
        Me.tMarginRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(48, 135)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 15)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Right"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(184, 135)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 15)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "inches"
        '
        'tMarginLeft
        '
        Me.tMarginLeft.Location = New System.Drawing.Point(123, 96)
        Me.tMarginLeft.Name = "tMarginLeft"
        Me.tMarginLeft.Size = New System.Drawing.Size(55, 21)
        Me.tMarginLeft.TabIndex = 18
        Me.tMarginLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(48, 99)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 15)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Left"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(184, 99)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 15)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "inches"
        '
        'tMarginBottom
        '
        Me.tMarginBottom.Location = New System.Drawing.Point(123, 60)
        Me.tMarginBottom.Name = "tMarginBottom"
        Me.tMarginBottom.Size = New System.Drawing.Size(55, 21)
        Me.tMarginBottom.TabIndex = 15
        Me.tMarginBottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(48, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 15)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Bottom"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(184, 63)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 15)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "inches"
        '
        'tMarginTop
        '
        Me.tMarginTop.Location = New System.Drawing.Point(123, 24)
        Me.tMarginTop.Name = "tMarginTop"
        Me.tMarginTop.Size = New System.Drawing.Size(55, 21)
        Me.tMarginTop.TabIndex = 12
        Me.tMarginTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 15)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Top"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(184, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 15)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "inches"
        '
        'tName
        '
        Me.tName.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tName.Location = New System.Drawing.Point(105, 16)
        Me.tName.Name = "tName"
        Me.tName.Size = New System.Drawing.Size(165, 21)
        Me.tName.TabIndex = 72
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(9, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 15)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "Name"
        '
        'printPreviewControl1
        '
        Me.printPreviewControl1.BackgroundImage = My.Resources.Resources.Gradient
        Me.printPreviewControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.printPreviewControl1.Location = New System.Drawing.Point(5, 30)
        Me.printPreviewControl1.Name = "printPreviewControl1"
        Me.printPreviewControl1.Size = New System.Drawing.Size(437, 500)
        Me.printPreviewControl1.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bPreview, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.comboZoom, Me.ToolStripSeparator2, Me.bAutoFit, Me.ToolStripSeparator3, Me.comboLanguage})
        Me.ToolStrip1.Location = New System.Drawing.Point(5, 5)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(437, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'bPreview
        '
        Me.bPreview.BackColor = System.Drawing.SystemColors.Control
        Me.bPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.bPreview.Image = CType(resources.GetObject("bPreview.Image"), System.Drawing.Image)
        Me.bPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bPreview.Margin = New System.Windows.Forms.Padding(1, 1, 1, 2)
        Me.bPreview.Name = "bPreview"
        Me.bPreview.Size = New System.Drawing.Size(42, 22)
        Me.bPreview.Text = "Preview"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(34, 22)
        Me.ToolStripLabel1.Text = "Zoom:"
        '
        'comboZoom
        '
        Me.comboZoom.Items.AddRange(New Object() {"25", "50", "75", "100", "125", "150", "200"})
        Me.comboZoom.Name = "comboZoom"
        Me.comboZoom.Size = New System.Drawing.Size(75, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'bAutoFit
        '
        Me.bAutoFit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.bAutoFit.Image = CType(resources.GetObject("bAutoFit.Image"), System.Drawing.Image)
        Me.bAutoFit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bAutoFit.Name = "bAutoFit"
        Me.bAutoFit.Size = New System.Drawing.Size(44, 22)
        Me.bAutoFit.Text = "Auto-Fit"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'comboLanguage
        '
        Me.comboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboLanguage.Name = "comboLanguage"
        Me.comboLanguage.Size = New System.Drawing.Size(75, 25)
        '
        'conInvoiceTemplateEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FlowLayoutPanel6)
        Me.Controls.Add(Me.Panel51)
        Me.Controls.Add(Me.Panel50)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conInvoiceTemplateEditor"
        Me.Size = New System.Drawing.Size(1191, 630)
        Me.Panel50.ResumeLayout(False)
        Me.Panel51.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.tabTemplates.ResumeLayout(False)
        Me.tabpageMainTemplate.ResumeLayout(False)
        Me.tabMainTemplate.ResumeLayout(False)
        Me.tabpageProductTemplate.ResumeLayout(False)
        Me.tabProductTemplate.ResumeLayout(False)
        Me.tabpageCouponTemplate.ResumeLayout(False)
        Me.tabCouponTemplate.ResumeLayout(False)
        Me.tabpageShippingTemplate.ResumeLayout(False)
        Me.tabShippingTemplate.ResumeLayout(False)
        Me.tabpageTaxTemplate.ResumeLayout(False)
        Me.tabTaxTemplate.ResumeLayout(False)
        Me.tabpagePaymentTemplate.ResumeLayout(False)
        Me.tabPaymentTemplate.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.tabProductNotesTemplate.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.groupSettings.ResumeLayout(False)
        Me.groupSettings.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel50 As System.Windows.Forms.Panel
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Panel51 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tabMainTemplate As CalleRex.LanguageTab
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents tName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tabTemplates As System.Windows.Forms.TabControl
    Friend WithEvents tabpageMainTemplate As System.Windows.Forms.TabPage
    Friend WithEvents tabpageProductTemplate As System.Windows.Forms.TabPage
    Friend WithEvents tabProductTemplate As CalleRex.LanguageTab
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents tMarginRight As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tMarginLeft As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tMarginBottom As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tMarginTop As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comboPrinters As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents groupSettings As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents comboPageFormats As System.Windows.Forms.ComboBox
    Friend WithEvents comboResolutions As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radioHorizontal As System.Windows.Forms.RadioButton
    Friend WithEvents radioVertical As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents checkColor As System.Windows.Forms.CheckBox
    Friend WithEvents comboSources As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tabpageCouponTemplate As System.Windows.Forms.TabPage
    Friend WithEvents tabpageShippingTemplate As System.Windows.Forms.TabPage
    Friend WithEvents tabpageTaxTemplate As System.Windows.Forms.TabPage
    Friend WithEvents tabCouponTemplate As CalleRex.LanguageTab
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents tabShippingTemplate As CalleRex.LanguageTab
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents tabTaxTemplate As CalleRex.LanguageTab
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents tabpagePaymentTemplate As System.Windows.Forms.TabPage
    Friend WithEvents tabPaymentTemplate As CalleRex.LanguageTab
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents printPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents bPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents comboZoom As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bAutoFit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents comboLanguage As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents tabProductNotesTemplate As CalleRex.LanguageTab
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
End Class
