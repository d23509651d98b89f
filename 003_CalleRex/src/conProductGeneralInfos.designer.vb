<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conProductGeneralInfos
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conProductGeneralInfos))
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.splitProductGeneralInfos = New System.Windows.Forms.SplitContainer
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.tInStock = New System.Windows.Forms.TextBox
        Me.bEditInStock = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tMemberPrice = New System.Windows.Forms.TextBox
        Me.lMemberPrice = New System.Windows.Forms.Label
        Me.tDiscountFixedAmount = New System.Windows.Forms.TextBox
        Me.bPriceRefresh = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.tPricePercentageToAdd = New System.Windows.Forms.TextBox
        Me.lPriceAddPercentage = New System.Windows.Forms.Label
        Me.tPriceWeight = New System.Windows.Forms.TextBox
        Me.lPriceWeight = New System.Windows.Forms.Label
        Me.TPriceUnit = New System.Windows.Forms.TextBox
        Me.lPriceUnit = New System.Windows.Forms.Label
        Me.tMSRP = New System.Windows.Forms.TextBox
        Me.lMSRP = New System.Windows.Forms.Label
        Me.chPriceWeightBased = New System.Windows.Forms.CheckBox
        Me.tDiscountPrice = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.tPrice = New System.Windows.Forms.TextBox
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.bEditPrice = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.groupDimensions = New System.Windows.Forms.GroupBox
        Me.tWeight = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tWidth = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tHeight = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tLength = New System.Windows.Forms.TextBox
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.bEditDimensions = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.gridLocations = New CalleRex.DBGrid
        Me.WorkUID7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRemove7 = New CalleRex.ButtonColumn
        Me.Name7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FlowLayoutPanel5 = New System.Windows.Forms.FlowLayoutPanel
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PanelAddLocation = New System.Windows.Forms.Panel
        Me.bAddLocation = New System.Windows.Forms.Button
        Me.comboLocations = New CalleRex.DataCombo
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.GroupBox38 = New System.Windows.Forms.GroupBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.tDescription = New System.Windows.Forms.TextBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label66 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.chSoldOnlyInStore = New System.Windows.Forms.CheckBox
        Me.tDateCreated = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.picThumbnail = New System.Windows.Forms.PictureBox
        Me.comboTongues = New System.Windows.Forms.ComboBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.tName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tID = New System.Windows.Forms.TextBox
        Me.chShowOnWebSite = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.tInvoiceNotes = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.tNotes = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.listScanCodes = New System.Windows.Forms.ListBox
        Me.tSpecialOrderDelayWeeks = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.tReleaseDate = New System.Windows.Forms.TextBox
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.bProductEdit = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.groupPhones = New System.Windows.Forms.GroupBox
        Me.gridBundles = New CalleRex.DBGrid
        Me.WorkUID4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRemove4 = New CalleRex.ButtonColumn
        Me.colAddCopy4 = New CalleRex.ButtonColumn
        Me.colEdit4 = New CalleRex.ButtonColumn
        Me.Name4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Price_Price4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Price_MSRP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Quantity4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colScanCodes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InStock6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Damaged5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLength = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colWidth = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colHeight = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colWeight = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colIsMetric = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.bAddBundle = New System.Windows.Forms.Button
        Me.menuBundlesEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mEditItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mEditPrice = New System.Windows.Forms.ToolStripMenuItem
        Me.mEditDimensions = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.splitProductGeneralInfos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitProductGeneralInfos.Panel1.SuspendLayout()
        Me.splitProductGeneralInfos.Panel2.SuspendLayout()
        Me.splitProductGeneralInfos.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupDimensions.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.gridLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel5.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAddLocation.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picThumbnail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupPhones.SuspendLayout()
        CType(Me.gridBundles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menuBundlesEdit.SuspendLayout()
        Me.SuspendLayout()
        '
        'splitProductGeneralInfos
        '
        Me.splitProductGeneralInfos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitProductGeneralInfos.Location = New System.Drawing.Point(0, 0)
        Me.splitProductGeneralInfos.Name = "splitProductGeneralInfos"
        Me.splitProductGeneralInfos.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitProductGeneralInfos.Panel1
        '
        Me.splitProductGeneralInfos.Panel1.Controls.Add(Me.FlowLayoutPanel4)
        Me.splitProductGeneralInfos.Panel1.Controls.Add(Me.Panel11)
        Me.splitProductGeneralInfos.Panel1.Controls.Add(Me.GroupBox38)
        Me.splitProductGeneralInfos.Panel1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        '
        'splitProductGeneralInfos.Panel2
        '
        Me.splitProductGeneralInfos.Panel2.Controls.Add(Me.groupPhones)
        Me.splitProductGeneralInfos.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.splitProductGeneralInfos.Size = New System.Drawing.Size(981, 552)
        Me.splitProductGeneralInfos.SplitterDistance = 380
        Me.splitProductGeneralInfos.SplitterWidth = 6
        Me.splitProductGeneralInfos.TabIndex = 28
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.AutoScroll = True
        Me.FlowLayoutPanel4.Controls.Add(Me.Panel10)
        Me.FlowLayoutPanel4.Controls.Add(Me.GroupBox1)
        Me.FlowLayoutPanel4.Controls.Add(Me.groupDimensions)
        Me.FlowLayoutPanel4.Controls.Add(Me.GroupBox3)
        Me.FlowLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel4.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(599, 3)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Padding = New System.Windows.Forms.Padding(3)
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(382, 374)
        Me.FlowLayoutPanel4.TabIndex = 83
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.tInStock)
        Me.Panel10.Controls.Add(Me.bEditInStock)
        Me.Panel10.Controls.Add(Me.Label12)
        Me.Panel10.Location = New System.Drawing.Point(6, 6)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(294, 26)
        Me.Panel10.TabIndex = 92
        '
        'tInStock
        '
        Me.tInStock.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tInStock.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tInStock.Location = New System.Drawing.Point(213, 3)
        Me.tInStock.Multiline = True
        Me.tInStock.Name = "tInStock"
        Me.tInStock.ReadOnly = True
        Me.tInStock.Size = New System.Drawing.Size(71, 16)
        Me.tInStock.TabIndex = 89
        Me.tInStock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bEditInStock
        '
        Me.bEditInStock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEditInStock.Image = CType(resources.GetObject("bEditInStock.Image"), System.Drawing.Image)
        Me.bEditInStock.Location = New System.Drawing.Point(0, -1)
        Me.bEditInStock.Margin = New System.Windows.Forms.Padding(0)
        Me.bEditInStock.Name = "bEditInStock"
        Me.bEditInStock.Size = New System.Drawing.Size(50, 28)
        Me.bEditInStock.TabIndex = 90
        Me.bEditInStock.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(69, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 15)
        Me.Label12.TabIndex = 88
        Me.Label12.Text = "In Stock"
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox1.Controls.Add(Me.tMemberPrice)
        Me.GroupBox1.Controls.Add(Me.lMemberPrice)
        Me.GroupBox1.Controls.Add(Me.tDiscountFixedAmount)
        Me.GroupBox1.Controls.Add(Me.bPriceRefresh)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.tPricePercentageToAdd)
        Me.GroupBox1.Controls.Add(Me.lPriceAddPercentage)
        Me.GroupBox1.Controls.Add(Me.tPriceWeight)
        Me.GroupBox1.Controls.Add(Me.lPriceWeight)
        Me.GroupBox1.Controls.Add(Me.TPriceUnit)
        Me.GroupBox1.Controls.Add(Me.lPriceUnit)
        Me.GroupBox1.Controls.Add(Me.tMSRP)
        Me.GroupBox1.Controls.Add(Me.lMSRP)
        Me.GroupBox1.Controls.Add(Me.chPriceWeightBased)
        Me.GroupBox1.Controls.Add(Me.tDiscountPrice)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.tPrice)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(7, 3, 7, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(294, 242)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Price"
        '
        'tMemberPrice
        '
        Me.tMemberPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tMemberPrice.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tMemberPrice.Location = New System.Drawing.Point(213, 106)
        Me.tMemberPrice.Multiline = True
        Me.tMemberPrice.Name = "tMemberPrice"
        Me.tMemberPrice.ReadOnly = True
        Me.tMemberPrice.Size = New System.Drawing.Size(71, 16)
        Me.tMemberPrice.TabIndex = 93
        Me.tMemberPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lMemberPrice
        '
        Me.lMemberPrice.AutoSize = True
        Me.lMemberPrice.Location = New System.Drawing.Point(69, 107)
        Me.lMemberPrice.Name = "lMemberPrice"
        Me.lMemberPrice.Size = New System.Drawing.Size(82, 15)
        Me.lMemberPrice.TabIndex = 92
        Me.lMemberPrice.Text = "Member price"
        '
        'tDiscountFixedAmount
        '
        Me.tDiscountFixedAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tDiscountFixedAmount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tDiscountFixedAmount.Location = New System.Drawing.Point(213, 40)
        Me.tDiscountFixedAmount.Multiline = True
        Me.tDiscountFixedAmount.Name = "tDiscountFixedAmount"
        Me.tDiscountFixedAmount.ReadOnly = True
        Me.tDiscountFixedAmount.Size = New System.Drawing.Size(71, 16)
        Me.tDiscountFixedAmount.TabIndex = 81
        Me.tDiscountFixedAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bPriceRefresh
        '
        Me.bPriceRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bPriceRefresh.Image = CType(resources.GetObject("bPriceRefresh.Image"), System.Drawing.Image)
        Me.bPriceRefresh.Location = New System.Drawing.Point(190, 16)
        Me.bPriceRefresh.Margin = New System.Windows.Forms.Padding(0)
        Me.bPriceRefresh.Name = "bPriceRefresh"
        Me.bPriceRefresh.Size = New System.Drawing.Size(20, 20)
        Me.bPriceRefresh.TabIndex = 91
        Me.bPriceRefresh.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(69, 41)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 15)
        Me.Label15.TabIndex = 80
        Me.Label15.Text = "Discount $"
        '
        'tPricePercentageToAdd
        '
        Me.tPricePercentageToAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tPricePercentageToAdd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tPricePercentageToAdd.Location = New System.Drawing.Point(213, 202)
        Me.tPricePercentageToAdd.Multiline = True
        Me.tPricePercentageToAdd.Name = "tPricePercentageToAdd"
        Me.tPricePercentageToAdd.ReadOnly = True
        Me.tPricePercentageToAdd.Size = New System.Drawing.Size(71, 16)
        Me.tPricePercentageToAdd.TabIndex = 90
        Me.tPricePercentageToAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lPriceAddPercentage
        '
        Me.lPriceAddPercentage.AutoSize = True
        Me.lPriceAddPercentage.Location = New System.Drawing.Point(69, 203)
        Me.lPriceAddPercentage.Name = "lPriceAddPercentage"
        Me.lPriceAddPercentage.Size = New System.Drawing.Size(28, 15)
        Me.lPriceAddPercentage.TabIndex = 89
        Me.lPriceAddPercentage.Text = "Add"
        '
        'tPriceWeight
        '
        Me.tPriceWeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tPriceWeight.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tPriceWeight.Location = New System.Drawing.Point(213, 158)
        Me.tPriceWeight.Multiline = True
        Me.tPriceWeight.Name = "tPriceWeight"
        Me.tPriceWeight.ReadOnly = True
        Me.tPriceWeight.Size = New System.Drawing.Size(71, 16)
        Me.tPriceWeight.TabIndex = 88
        Me.tPriceWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lPriceWeight
        '
        Me.lPriceWeight.AutoSize = True
        Me.lPriceWeight.Location = New System.Drawing.Point(69, 159)
        Me.lPriceWeight.Name = "lPriceWeight"
        Me.lPriceWeight.Size = New System.Drawing.Size(45, 15)
        Me.lPriceWeight.TabIndex = 87
        Me.lPriceWeight.Text = "Weight"
        '
        'TPriceUnit
        '
        Me.TPriceUnit.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TPriceUnit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TPriceUnit.Location = New System.Drawing.Point(213, 180)
        Me.TPriceUnit.Multiline = True
        Me.TPriceUnit.Name = "TPriceUnit"
        Me.TPriceUnit.ReadOnly = True
        Me.TPriceUnit.Size = New System.Drawing.Size(71, 16)
        Me.TPriceUnit.TabIndex = 86
        '
        'lPriceUnit
        '
        Me.lPriceUnit.AutoSize = True
        Me.lPriceUnit.Location = New System.Drawing.Point(69, 181)
        Me.lPriceUnit.Name = "lPriceUnit"
        Me.lPriceUnit.Size = New System.Drawing.Size(29, 15)
        Me.lPriceUnit.TabIndex = 85
        Me.lPriceUnit.Text = "Unit"
        '
        'tMSRP
        '
        Me.tMSRP.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tMSRP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tMSRP.Location = New System.Drawing.Point(213, 84)
        Me.tMSRP.Multiline = True
        Me.tMSRP.Name = "tMSRP"
        Me.tMSRP.ReadOnly = True
        Me.tMSRP.Size = New System.Drawing.Size(71, 16)
        Me.tMSRP.TabIndex = 71
        Me.tMSRP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lMSRP
        '
        Me.lMSRP.AutoSize = True
        Me.lMSRP.Location = New System.Drawing.Point(69, 85)
        Me.lMSRP.Name = "lMSRP"
        Me.lMSRP.Size = New System.Drawing.Size(41, 15)
        Me.lMSRP.TabIndex = 70
        Me.lMSRP.Text = "MSRP"
        '
        'chPriceWeightBased
        '
        Me.chPriceWeightBased.AutoSize = True
        Me.chPriceWeightBased.Location = New System.Drawing.Point(72, 134)
        Me.chPriceWeightBased.Name = "chPriceWeightBased"
        Me.chPriceWeightBased.Size = New System.Drawing.Size(103, 19)
        Me.chPriceWeightBased.TabIndex = 84
        Me.chPriceWeightBased.Text = "Weight Based"
        Me.chPriceWeightBased.UseVisualStyleBackColor = True
        '
        'tDiscountPrice
        '
        Me.tDiscountPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tDiscountPrice.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tDiscountPrice.Location = New System.Drawing.Point(213, 62)
        Me.tDiscountPrice.Multiline = True
        Me.tDiscountPrice.Name = "tDiscountPrice"
        Me.tDiscountPrice.ReadOnly = True
        Me.tDiscountPrice.Size = New System.Drawing.Size(71, 16)
        Me.tDiscountPrice.TabIndex = 83
        Me.tDiscountPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(69, 63)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 15)
        Me.Label16.TabIndex = 82
        Me.Label16.Text = "Discount Price"
        '
        'tPrice
        '
        Me.tPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tPrice.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tPrice.Location = New System.Drawing.Point(213, 18)
        Me.tPrice.Multiline = True
        Me.tPrice.Name = "tPrice"
        Me.tPrice.ReadOnly = True
        Me.tPrice.Size = New System.Drawing.Size(71, 16)
        Me.tPrice.TabIndex = 69
        Me.tPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox1)
        Me.FlowLayoutPanel1.Controls.Add(Me.bEditPrice)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(7, 17)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(56, 218)
        Me.FlowLayoutPanel1.TabIndex = 68
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'bEditPrice
        '
        Me.bEditPrice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEditPrice.Image = CType(resources.GetObject("bEditPrice.Image"), System.Drawing.Image)
        Me.bEditPrice.Location = New System.Drawing.Point(0, 52)
        Me.bEditPrice.Margin = New System.Windows.Forms.Padding(0)
        Me.bEditPrice.Name = "bEditPrice"
        Me.bEditPrice.Size = New System.Drawing.Size(50, 28)
        Me.bEditPrice.TabIndex = 63
        Me.bEditPrice.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Enabled = False
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(0, 80)
        Me.Button1.Margin = New System.Windows.Forms.Padding(0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 26)
        Me.Button1.TabIndex = 64
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(69, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Price"
        '
        'groupDimensions
        '
        Me.groupDimensions.AutoSize = True
        Me.groupDimensions.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.groupDimensions.Controls.Add(Me.tWeight)
        Me.groupDimensions.Controls.Add(Me.Label9)
        Me.groupDimensions.Controls.Add(Me.tWidth)
        Me.groupDimensions.Controls.Add(Me.Label8)
        Me.groupDimensions.Controls.Add(Me.tHeight)
        Me.groupDimensions.Controls.Add(Me.Label6)
        Me.groupDimensions.Controls.Add(Me.tLength)
        Me.groupDimensions.Controls.Add(Me.FlowLayoutPanel3)
        Me.groupDimensions.Controls.Add(Me.Label7)
        Me.groupDimensions.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.groupDimensions.Location = New System.Drawing.Point(306, 6)
        Me.groupDimensions.Name = "groupDimensions"
        Me.groupDimensions.Padding = New System.Windows.Forms.Padding(7, 3, 7, 7)
        Me.groupDimensions.Size = New System.Drawing.Size(294, 122)
        Me.groupDimensions.TabIndex = 3
        Me.groupDimensions.TabStop = False
        Me.groupDimensions.Text = "Dimensions"
        '
        'tWeight
        '
        Me.tWeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tWeight.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tWeight.Location = New System.Drawing.Point(213, 82)
        Me.tWeight.Multiline = True
        Me.tWeight.Name = "tWeight"
        Me.tWeight.ReadOnly = True
        Me.tWeight.Size = New System.Drawing.Size(71, 16)
        Me.tWeight.TabIndex = 75
        Me.tWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(69, 83)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 15)
        Me.Label9.TabIndex = 74
        Me.Label9.Text = "Weight"
        '
        'tWidth
        '
        Me.tWidth.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tWidth.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tWidth.Location = New System.Drawing.Point(213, 60)
        Me.tWidth.Multiline = True
        Me.tWidth.Name = "tWidth"
        Me.tWidth.ReadOnly = True
        Me.tWidth.Size = New System.Drawing.Size(71, 16)
        Me.tWidth.TabIndex = 73
        Me.tWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(69, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 15)
        Me.Label8.TabIndex = 72
        Me.Label8.Text = "Width"
        '
        'tHeight
        '
        Me.tHeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tHeight.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tHeight.Location = New System.Drawing.Point(213, 38)
        Me.tHeight.Multiline = True
        Me.tHeight.Name = "tHeight"
        Me.tHeight.ReadOnly = True
        Me.tHeight.Size = New System.Drawing.Size(71, 16)
        Me.tHeight.TabIndex = 71
        Me.tHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(69, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 15)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "Height"
        '
        'tLength
        '
        Me.tLength.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tLength.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tLength.Location = New System.Drawing.Point(213, 16)
        Me.tLength.Multiline = True
        Me.tLength.Name = "tLength"
        Me.tLength.ReadOnly = True
        Me.tLength.Size = New System.Drawing.Size(71, 16)
        Me.tLength.TabIndex = 69
        Me.tLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.AutoSize = True
        Me.FlowLayoutPanel3.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel3.Controls.Add(Me.PictureBox3)
        Me.FlowLayoutPanel3.Controls.Add(Me.bEditDimensions)
        Me.FlowLayoutPanel3.Controls.Add(Me.Button2)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(7, 17)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(56, 98)
        Me.FlowLayoutPanel3.TabIndex = 68
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        '
        'bEditDimensions
        '
        Me.bEditDimensions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEditDimensions.Image = CType(resources.GetObject("bEditDimensions.Image"), System.Drawing.Image)
        Me.bEditDimensions.Location = New System.Drawing.Point(0, 52)
        Me.bEditDimensions.Margin = New System.Windows.Forms.Padding(0)
        Me.bEditDimensions.Name = "bEditDimensions"
        Me.bEditDimensions.Size = New System.Drawing.Size(50, 28)
        Me.bEditDimensions.TabIndex = 63
        Me.bEditDimensions.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.Enabled = False
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(0, 80)
        Me.Button2.Margin = New System.Windows.Forms.Padding(0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 26)
        Me.Button2.TabIndex = 64
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(69, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Length"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.gridLocations)
        Me.GroupBox3.Controls.Add(Me.FlowLayoutPanel5)
        Me.GroupBox3.Controls.Add(Me.PanelAddLocation)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox3.Location = New System.Drawing.Point(306, 134)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(7, 3, 7, 7)
        Me.GroupBox3.Size = New System.Drawing.Size(294, 121)
        Me.GroupBox3.TabIndex = 87
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Locations"
        '
        'gridLocations
        '
        Me.gridLocations.AllowSort = True
        Me.gridLocations.AllowUserToAddRows = False
        Me.gridLocations.AllowUserToDeleteRows = False
        Me.gridLocations.AllowUserToResizeRows = False
        Me.gridLocations.ColDataProperty = CType(resources.GetObject("gridLocations.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridLocations.ColDataType = CType(resources.GetObject("gridLocations.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridLocations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridLocations.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID7, Me.colRemove7, Me.Name7})
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridLocations.DefaultCellStyle = DataGridViewCellStyle19
        Me.gridLocations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridLocations.Location = New System.Drawing.Point(63, 47)
        Me.gridLocations.MultiSelect = False
        Me.gridLocations.Name = "gridLocations"
        Me.gridLocations.RowHeadersVisible = False
        DataGridViewCellStyle20.Padding = New System.Windows.Forms.Padding(2)
        Me.gridLocations.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.gridLocations.RowTemplate.Height = 30
        Me.gridLocations.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridLocations.Size = New System.Drawing.Size(224, 67)
        Me.gridLocations.TabIndex = 69
        '
        'WorkUID7
        '
        Me.WorkUID7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID7.HeaderText = "WorkUID"
        Me.WorkUID7.Name = "WorkUID7"
        Me.WorkUID7.Visible = False
        '
        'colRemove7
        '
        Me.colRemove7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove7.HeaderText = ""
        Me.colRemove7.Name = "colRemove7"
        Me.colRemove7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove7.Width = 30
        '
        'Name7
        '
        Me.Name7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Name7.HeaderText = "Name"
        Me.Name7.Name = "Name7"
        Me.Name7.Width = 66
        '
        'FlowLayoutPanel5
        '
        Me.FlowLayoutPanel5.AutoSize = True
        Me.FlowLayoutPanel5.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel5.Controls.Add(Me.PictureBox6)
        Me.FlowLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel5.Location = New System.Drawing.Point(7, 47)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.FlowLayoutPanel5.Size = New System.Drawing.Size(56, 67)
        Me.FlowLayoutPanel5.TabIndex = 68
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox6.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 0
        Me.PictureBox6.TabStop = False
        '
        'PanelAddLocation
        '
        Me.PanelAddLocation.Controls.Add(Me.bAddLocation)
        Me.PanelAddLocation.Controls.Add(Me.comboLocations)
        Me.PanelAddLocation.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelAddLocation.Location = New System.Drawing.Point(7, 17)
        Me.PanelAddLocation.Name = "PanelAddLocation"
        Me.PanelAddLocation.Size = New System.Drawing.Size(280, 30)
        Me.PanelAddLocation.TabIndex = 71
        '
        'bAddLocation
        '
        Me.bAddLocation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddLocation.Image = CType(resources.GetObject("bAddLocation.Image"), System.Drawing.Image)
        Me.bAddLocation.Location = New System.Drawing.Point(240, 0)
        Me.bAddLocation.Margin = New System.Windows.Forms.Padding(0)
        Me.bAddLocation.Name = "bAddLocation"
        Me.bAddLocation.Size = New System.Drawing.Size(26, 26)
        Me.bAddLocation.TabIndex = 88
        Me.bAddLocation.UseVisualStyleBackColor = True
        '
        'comboLocations
        '
        Me.comboLocations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboLocations.FormattingEnabled = True
        Me.comboLocations.Location = New System.Drawing.Point(3, 3)
        Me.comboLocations.MaxDropDownItems = 30
        Me.comboLocations.Name = "comboLocations"
        Me.comboLocations.Size = New System.Drawing.Size(234, 23)
        Me.comboLocations.Sorted = True
        Me.comboLocations.TabIndex = 70
        '
        'Panel11
        '
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel11.Location = New System.Drawing.Point(586, 3)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(13, 374)
        Me.Panel11.TabIndex = 84
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.Panel8)
        Me.GroupBox38.Controls.Add(Me.Panel7)
        Me.GroupBox38.Controls.Add(Me.Panel2)
        Me.GroupBox38.Controls.Add(Me.Panel3)
        Me.GroupBox38.Controls.Add(Me.FlowLayoutPanel6)
        Me.GroupBox38.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox38.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox38.Location = New System.Drawing.Point(0, 3)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Padding = New System.Windows.Forms.Padding(7, 3, 7, 7)
        Me.GroupBox38.Size = New System.Drawing.Size(586, 374)
        Me.GroupBox38.TabIndex = 2
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "General Informations"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.tDescription)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(63, 159)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Padding = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Panel8.Size = New System.Drawing.Size(516, 98)
        Me.Panel8.TabIndex = 88
        '
        'tDescription
        '
        Me.tDescription.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tDescription.Location = New System.Drawing.Point(8, 3)
        Me.tDescription.Multiline = True
        Me.tDescription.Name = "tDescription"
        Me.tDescription.ReadOnly = True
        Me.tDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tDescription.Size = New System.Drawing.Size(505, 92)
        Me.tDescription.TabIndex = 26
        '
        'Panel7
        '
        Me.Panel7.AutoSize = True
        Me.Panel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel7.Controls.Add(Me.Label66)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(63, 138)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel7.Size = New System.Drawing.Size(516, 21)
        Me.Panel7.TabIndex = 87
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label66.Location = New System.Drawing.Point(6, 3)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(70, 15)
        Me.Label66.TabIndex = 2
        Me.Label66.Text = "Description"
        '
        'Panel2
        '
        Me.Panel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2.Controls.Add(Me.chSoldOnlyInStore)
        Me.Panel2.Controls.Add(Me.tDateCreated)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.picThumbnail)
        Me.Panel2.Controls.Add(Me.comboTongues)
        Me.Panel2.Controls.Add(Me.Label65)
        Me.Panel2.Controls.Add(Me.tName)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.tID)
        Me.Panel2.Controls.Add(Me.chShowOnWebSite)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(63, 17)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel2.Size = New System.Drawing.Size(516, 121)
        Me.Panel2.TabIndex = 85
        '
        'chSoldOnlyInStore
        '
        Me.chSoldOnlyInStore.AutoSize = True
        Me.chSoldOnlyInStore.Location = New System.Drawing.Point(355, 94)
        Me.chSoldOnlyInStore.Name = "chSoldOnlyInStore"
        Me.chSoldOnlyInStore.Size = New System.Drawing.Size(120, 19)
        Me.chSoldOnlyInStore.TabIndex = 88
        Me.chSoldOnlyInStore.Text = "Sold only in store"
        Me.chSoldOnlyInStore.UseVisualStyleBackColor = True
        '
        'tDateCreated
        '
        Me.tDateCreated.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tDateCreated.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tDateCreated.Location = New System.Drawing.Point(200, 95)
        Me.tDateCreated.Multiline = True
        Me.tDateCreated.Name = "tDateCreated"
        Me.tDateCreated.ReadOnly = True
        Me.tDateCreated.Size = New System.Drawing.Size(115, 16)
        Me.tDateCreated.TabIndex = 87
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label11.Location = New System.Drawing.Point(113, 95)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 15)
        Me.Label11.TabIndex = 86
        Me.Label11.Text = "Created"
        '
        'picThumbnail
        '
        Me.picThumbnail.BackColor = System.Drawing.Color.Transparent
        Me.picThumbnail.Location = New System.Drawing.Point(9, 5)
        Me.picThumbnail.Name = "picThumbnail"
        Me.picThumbnail.Size = New System.Drawing.Size(100, 100)
        Me.picThumbnail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picThumbnail.TabIndex = 85
        Me.picThumbnail.TabStop = False
        '
        'comboTongues
        '
        Me.comboTongues.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboTongues.FormattingEnabled = True
        Me.comboTongues.Location = New System.Drawing.Point(200, 5)
        Me.comboTongues.Name = "comboTongues"
        Me.comboTongues.Size = New System.Drawing.Size(191, 23)
        Me.comboTongues.TabIndex = 0
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label65.Location = New System.Drawing.Point(113, 34)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(41, 15)
        Me.Label65.TabIndex = 0
        Me.Label65.Text = "Name"
        '
        'tName
        '
        Me.tName.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tName.Location = New System.Drawing.Point(200, 34)
        Me.tName.Multiline = True
        Me.tName.Name = "tName"
        Me.tName.ReadOnly = True
        Me.tName.Size = New System.Drawing.Size(310, 32)
        Me.tName.TabIndex = 65
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(113, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 15)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Language"
        '
        'tID
        '
        Me.tID.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tID.Location = New System.Drawing.Point(200, 73)
        Me.tID.Multiline = True
        Me.tID.Name = "tID"
        Me.tID.ReadOnly = True
        Me.tID.Size = New System.Drawing.Size(115, 16)
        Me.tID.TabIndex = 66
        '
        'chShowOnWebSite
        '
        Me.chShowOnWebSite.AutoSize = True
        Me.chShowOnWebSite.Location = New System.Drawing.Point(355, 72)
        Me.chShowOnWebSite.Name = "chShowOnWebSite"
        Me.chShowOnWebSite.Size = New System.Drawing.Size(123, 19)
        Me.chShowOnWebSite.TabIndex = 84
        Me.chShowOnWebSite.Text = "Show on web site"
        Me.chShowOnWebSite.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(113, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 15)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "ID"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(63, 257)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel3.Size = New System.Drawing.Size(516, 110)
        Me.Panel3.TabIndex = 86
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.tInvoiceNotes)
        Me.Panel4.Controls.Add(Me.Panel1)
        Me.Panel4.Controls.Add(Me.tNotes)
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(257, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(256, 104)
        Me.Panel4.TabIndex = 0
        '
        'tInvoiceNotes
        '
        Me.tInvoiceNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tInvoiceNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tInvoiceNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tInvoiceNotes.Location = New System.Drawing.Point(0, 73)
        Me.tInvoiceNotes.Multiline = True
        Me.tInvoiceNotes.Name = "tInvoiceNotes"
        Me.tInvoiceNotes.ReadOnly = True
        Me.tInvoiceNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tInvoiceNotes.Size = New System.Drawing.Size(256, 31)
        Me.tInvoiceNotes.TabIndex = 76
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 53)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(256, 20)
        Me.Panel1.TabIndex = 75
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(0, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 15)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "Invoice Notes"
        '
        'tNotes
        '
        Me.tNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tNotes.Dock = System.Windows.Forms.DockStyle.Top
        Me.tNotes.Location = New System.Drawing.Point(0, 20)
        Me.tNotes.Multiline = True
        Me.tNotes.Name = "tNotes"
        Me.tNotes.ReadOnly = True
        Me.tNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tNotes.Size = New System.Drawing.Size(256, 33)
        Me.tNotes.TabIndex = 74
        '
        'Panel6
        '
        Me.Panel6.AutoSize = True
        Me.Panel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel6.Controls.Add(Me.Label10)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel6.Size = New System.Drawing.Size(256, 20)
        Me.Panel6.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(0, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 15)
        Me.Label10.TabIndex = 75
        Me.Label10.Text = "Private Notes"
        '
        'Panel5
        '
        Me.Panel5.AutoSize = True
        Me.Panel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.listScanCodes)
        Me.Panel5.Controls.Add(Me.tSpecialOrderDelayWeeks)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Controls.Add(Me.tReleaseDate)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Panel5.Size = New System.Drawing.Size(254, 104)
        Me.Panel5.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 15)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = "Scan Codes"
        '
        'listScanCodes
        '
        Me.listScanCodes.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.listScanCodes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.listScanCodes.FormattingEnabled = True
        Me.listScanCodes.ItemHeight = 15
        Me.listScanCodes.Location = New System.Drawing.Point(6, 20)
        Me.listScanCodes.Name = "listScanCodes"
        Me.listScanCodes.Size = New System.Drawing.Size(243, 30)
        Me.listScanCodes.Sorted = True
        Me.listScanCodes.TabIndex = 72
        '
        'tSpecialOrderDelayWeeks
        '
        Me.tSpecialOrderDelayWeeks.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tSpecialOrderDelayWeeks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSpecialOrderDelayWeeks.Location = New System.Drawing.Point(6, 73)
        Me.tSpecialOrderDelayWeeks.Multiline = True
        Me.tSpecialOrderDelayWeeks.Name = "tSpecialOrderDelayWeeks"
        Me.tSpecialOrderDelayWeeks.ReadOnly = True
        Me.tSpecialOrderDelayWeeks.Size = New System.Drawing.Size(134, 16)
        Me.tSpecialOrderDelayWeeks.TabIndex = 77
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 55)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(116, 15)
        Me.Label18.TabIndex = 76
        Me.Label18.Text = "Special Order Delay"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(146, 55)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(54, 15)
        Me.Label17.TabIndex = 82
        Me.Label17.Text = "Release"
        '
        'tReleaseDate
        '
        Me.tReleaseDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tReleaseDate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tReleaseDate.Location = New System.Drawing.Point(149, 73)
        Me.tReleaseDate.Multiline = True
        Me.tReleaseDate.Name = "tReleaseDate"
        Me.tReleaseDate.ReadOnly = True
        Me.tReleaseDate.Size = New System.Drawing.Size(100, 16)
        Me.tReleaseDate.TabIndex = 83
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.AutoSize = True
        Me.FlowLayoutPanel6.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel6.Controls.Add(Me.PictureBox5)
        Me.FlowLayoutPanel6.Controls.Add(Me.bProductEdit)
        Me.FlowLayoutPanel6.Controls.Add(Me.Button7)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(7, 17)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(56, 350)
        Me.FlowLayoutPanel6.TabIndex = 67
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
        'bProductEdit
        '
        Me.bProductEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bProductEdit.Image = CType(resources.GetObject("bProductEdit.Image"), System.Drawing.Image)
        Me.bProductEdit.Location = New System.Drawing.Point(0, 52)
        Me.bProductEdit.Margin = New System.Windows.Forms.Padding(0)
        Me.bProductEdit.Name = "bProductEdit"
        Me.bProductEdit.Size = New System.Drawing.Size(50, 28)
        Me.bProductEdit.TabIndex = 63
        Me.bProductEdit.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button7.Enabled = False
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(0, 80)
        Me.Button7.Margin = New System.Windows.Forms.Padding(0)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(26, 26)
        Me.Button7.TabIndex = 64
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'groupPhones
        '
        Me.groupPhones.Controls.Add(Me.gridBundles)
        Me.groupPhones.Controls.Add(Me.FlowLayoutPanel2)
        Me.groupPhones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupPhones.Location = New System.Drawing.Point(0, 3)
        Me.groupPhones.Name = "groupPhones"
        Me.groupPhones.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.groupPhones.Size = New System.Drawing.Size(981, 163)
        Me.groupPhones.TabIndex = 60
        Me.groupPhones.TabStop = False
        Me.groupPhones.Text = "Bundles"
        '
        'gridBundles
        '
        Me.gridBundles.AllowSort = True
        Me.gridBundles.AllowUserToAddRows = False
        Me.gridBundles.AllowUserToDeleteRows = False
        Me.gridBundles.AllowUserToResizeRows = False
        Me.gridBundles.ColDataProperty = CType(resources.GetObject("gridBundles.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridBundles.ColDataType = CType(resources.GetObject("gridBundles.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridBundles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridBundles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID4, Me.colRemove4, Me.colAddCopy4, Me.colEdit4, Me.Name4, Me.Price_Price4, Me.Price_MSRP, Me.Quantity4, Me.colScanCodes, Me.InStock6, Me.Damaged5, Me.colLength, Me.colWidth, Me.colHeight, Me.colWeight, Me.colIsMetric})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridBundles.DefaultCellStyle = DataGridViewCellStyle10
        Me.gridBundles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridBundles.Location = New System.Drawing.Point(62, 17)
        Me.gridBundles.MultiSelect = False
        Me.gridBundles.Name = "gridBundles"
        Me.gridBundles.RowHeadersVisible = False
        DataGridViewCellStyle12.Padding = New System.Windows.Forms.Padding(2)
        Me.gridBundles.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.gridBundles.RowTemplate.Height = 30
        Me.gridBundles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridBundles.Size = New System.Drawing.Size(913, 140)
        Me.gridBundles.TabIndex = 65
        '
        'WorkUID4
        '
        Me.WorkUID4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID4.HeaderText = "WorkUID"
        Me.WorkUID4.Name = "WorkUID4"
        Me.WorkUID4.Visible = False
        '
        'colRemove4
        '
        Me.colRemove4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove4.HeaderText = ""
        Me.colRemove4.Name = "colRemove4"
        Me.colRemove4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove4.Width = 30
        '
        'colAddCopy4
        '
        Me.colAddCopy4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddCopy4.HeaderText = ""
        Me.colAddCopy4.Name = "colAddCopy4"
        Me.colAddCopy4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAddCopy4.Width = 30
        '
        'colEdit4
        '
        Me.colEdit4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit4.HeaderText = ""
        Me.colEdit4.Name = "colEdit4"
        Me.colEdit4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit4.Width = 30
        '
        'Name4
        '
        Me.Name4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Name4.HeaderText = "Name"
        Me.Name4.Name = "Name4"
        Me.Name4.Width = 66
        '
        'Price_Price4
        '
        Me.Price_Price4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "$###,##0.00"
        Me.Price_Price4.DefaultCellStyle = DataGridViewCellStyle13
        Me.Price_Price4.HeaderText = "Price"
        Me.Price_Price4.Name = "Price_Price4"
        Me.Price_Price4.Width = 60
        '
        'Price_MSRP
        '
        Me.Price_MSRP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "$###,##0.00"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Price_MSRP.DefaultCellStyle = DataGridViewCellStyle11
        Me.Price_MSRP.HeaderText = "MSRP"
        Me.Price_MSRP.Name = "Price_MSRP"
        Me.Price_MSRP.Width = 66
        '
        'Quantity4
        '
        Me.Quantity4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Quantity4.DefaultCellStyle = DataGridViewCellStyle9
        Me.Quantity4.HeaderText = "Qty"
        Me.Quantity4.Name = "Quantity4"
        Me.Quantity4.Width = 49
        '
        'colScanCodes
        '
        Me.colScanCodes.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colScanCodes.HeaderText = "Scan Codes"
        Me.colScanCodes.Name = "colScanCodes"
        '
        'InStock6
        '
        Me.InStock6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.InStock6.HeaderText = "In Stock"
        Me.InStock6.Name = "InStock6"
        Me.InStock6.Width = 75
        '
        'Damaged5
        '
        Me.Damaged5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Damaged5.HeaderText = "Damaged"
        Me.Damaged5.Name = "Damaged5"
        Me.Damaged5.Width = 87
        '
        'colLength
        '
        Me.colLength.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colLength.HeaderText = "Length"
        Me.colLength.Name = "colLength"
        Me.colLength.Width = 70
        '
        'colWidth
        '
        Me.colWidth.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colWidth.HeaderText = "Width"
        Me.colWidth.Name = "colWidth"
        Me.colWidth.Width = 63
        '
        'colHeight
        '
        Me.colHeight.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colHeight.HeaderText = "Height"
        Me.colHeight.Name = "colHeight"
        Me.colHeight.Width = 68
        '
        'colWeight
        '
        Me.colWeight.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colWeight.HeaderText = "Weight"
        Me.colWeight.Name = "colWeight"
        Me.colWeight.Width = 70
        '
        'colIsMetric
        '
        Me.colIsMetric.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colIsMetric.HeaderText = "Is Metric"
        Me.colIsMetric.Name = "colIsMetric"
        Me.colIsMetric.Width = 77
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel2.Controls.Add(Me.PictureBox2)
        Me.FlowLayoutPanel2.Controls.Add(Me.bAddBundle)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(56, 140)
        Me.FlowLayoutPanel2.TabIndex = 7
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'bAddBundle
        '
        Me.bAddBundle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddBundle.Image = CType(resources.GetObject("bAddBundle.Image"), System.Drawing.Image)
        Me.bAddBundle.Location = New System.Drawing.Point(1, 53)
        Me.bAddBundle.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddBundle.Name = "bAddBundle"
        Me.bAddBundle.Size = New System.Drawing.Size(50, 28)
        Me.bAddBundle.TabIndex = 62
        Me.bAddBundle.UseVisualStyleBackColor = True
        '
        'menuBundlesEdit
        '
        Me.menuBundlesEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mEditItem, Me.mEditPrice, Me.mEditDimensions})
        Me.menuBundlesEdit.Name = "menuBundlesEdit"
        Me.menuBundlesEdit.Size = New System.Drawing.Size(153, 92)
        '
        'mEditItem
        '
        Me.mEditItem.Name = "mEditItem"
        Me.mEditItem.Size = New System.Drawing.Size(152, 22)
        Me.mEditItem.Text = "Item"
        '
        'mEditPrice
        '
        Me.mEditPrice.Name = "mEditPrice"
        Me.mEditPrice.Size = New System.Drawing.Size(152, 22)
        Me.mEditPrice.Text = "Price"
        '
        'mEditDimensions
        '
        Me.mEditDimensions.Name = "mEditDimensions"
        Me.mEditDimensions.Size = New System.Drawing.Size(152, 22)
        Me.mEditDimensions.Text = "Dimensions"
        '
        'conProductGeneralInfos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.splitProductGeneralInfos)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conProductGeneralInfos"
        Me.Size = New System.Drawing.Size(981, 552)
        Me.splitProductGeneralInfos.Panel1.ResumeLayout(False)
        Me.splitProductGeneralInfos.Panel2.ResumeLayout(False)
        CType(Me.splitProductGeneralInfos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitProductGeneralInfos.ResumeLayout(False)
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel4.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupDimensions.ResumeLayout(False)
        Me.groupDimensions.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.gridLocations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel5.ResumeLayout(False)
        Me.FlowLayoutPanel5.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAddLocation.ResumeLayout(False)
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picThumbnail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupPhones.ResumeLayout(False)
        Me.groupPhones.PerformLayout()
        CType(Me.gridBundles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menuBundlesEdit.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents splitProductGeneralInfos As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox38 As System.Windows.Forms.GroupBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comboTongues As System.Windows.Forms.ComboBox
    Friend WithEvents tDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tID As System.Windows.Forms.TextBox
    Friend WithEvents tName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents bProductEdit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tMSRP As System.Windows.Forms.TextBox
    Friend WithEvents lMSRP As System.Windows.Forms.Label
    Friend WithEvents tPrice As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bEditPrice As System.Windows.Forms.Button
    Friend WithEvents groupPhones As System.Windows.Forms.GroupBox
    Friend WithEvents gridBundles As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddBundle As System.Windows.Forms.Button
    Friend WithEvents menuBundlesEdit As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mEditItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mEditPrice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents listScanCodes As System.Windows.Forms.ListBox
    Friend WithEvents groupDimensions As System.Windows.Forms.GroupBox
    Friend WithEvents tLength As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents bEditDimensions As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents mEditDimensions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tNotes As System.Windows.Forms.TextBox
    Friend WithEvents tDiscountFixedAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tDiscountPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tReleaseDate As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chShowOnWebSite As System.Windows.Forms.CheckBox
    Friend WithEvents tSpecialOrderDelayWeeks As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents gridLocations As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel5 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents tInStock As System.Windows.Forms.TextBox
    Friend WithEvents bEditInStock As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents picThumbnail As System.Windows.Forms.PictureBox
    Friend WithEvents PanelAddLocation As System.Windows.Forms.Panel
    Friend WithEvents bAddLocation As System.Windows.Forms.Button
    Friend WithEvents comboLocations As CalleRex.DataCombo
    Friend WithEvents WorkUID7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove7 As CalleRex.ButtonColumn
    Friend WithEvents Name7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TPriceUnit As System.Windows.Forms.TextBox
    Friend WithEvents lPriceUnit As System.Windows.Forms.Label
    Friend WithEvents chPriceWeightBased As System.Windows.Forms.CheckBox
    Friend WithEvents tPriceWeight As System.Windows.Forms.TextBox
    Friend WithEvents lPriceWeight As System.Windows.Forms.Label
    Friend WithEvents tPricePercentageToAdd As System.Windows.Forms.TextBox
    Friend WithEvents lPriceAddPercentage As System.Windows.Forms.Label
    Friend WithEvents bPriceRefresh As System.Windows.Forms.Button
    Friend WithEvents tDateCreated As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chSoldOnlyInStore As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents tMemberPrice As System.Windows.Forms.TextBox
    Friend WithEvents lMemberPrice As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents WorkUID4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove4 As CalleRex.ButtonColumn
    Friend WithEvents colAddCopy4 As CalleRex.ButtonColumn
    Friend WithEvents colEdit4 As CalleRex.ButtonColumn
    Friend WithEvents Name4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Price_Price4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Price_MSRP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colScanCodes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InStock6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Damaged5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLength As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWidth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIsMetric As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tInvoiceNotes As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
