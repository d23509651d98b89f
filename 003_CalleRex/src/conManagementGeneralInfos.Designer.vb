<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conManagementGeneralInfos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conManagementGeneralInfos))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.tFoundationDate = New System.Windows.Forms.TextBox()
        Me.tBusinessName = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.bManagementGeneralInfosEdit = New System.Windows.Forms.Button()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gridTongues = New CalleRex.DBGrid()
        Me.WorkUID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove = New CalleRex.ButtonColumn()
        Me.colEdit = New CalleRex.ButtonColumn()
        Me.Name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.bAddTongue = New System.Windows.Forms.Button()
        Me.WorkUID8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Name8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Qty8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.groupPhones = New System.Windows.Forms.GroupBox()
        Me.gridWeightPriceUnits = New CalleRex.DBGrid()
        Me.WorkUID4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove4 = New CalleRex.ButtonColumn()
        Me.colEdit4 = New CalleRex.ButtonColumn()
        Me.Name5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Price5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRoundTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNote = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.bAddWeightPriceUnit = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.bEditPreferences = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rImperial = New System.Windows.Forms.RadioButton()
        Me.rMetric = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.gridDictionary = New CalleRex.DBGrid()
        Me.colRemove5 = New CalleRex.ButtonColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.bDictionaryEdit = New System.Windows.Forms.Button()
        Me.ButtonColumn1 = New CalleRex.ButtonColumn()
        Me.colRemove8 = New CalleRex.ButtonColumn()
        Me.colEdit8 = New CalleRex.ButtonColumn()
        Me.colAddToBasket8 = New CalleRex.ButtonColumn()
        Me.colShow8 = New CalleRex.ButtonColumn()
        Me.ButtonColumn2 = New CalleRex.ButtonColumn()
        Me.ButtonColumn3 = New CalleRex.ButtonColumn()
        Me.ButtonColumn4 = New CalleRex.ButtonColumn()
        Me.ButtonColumn5 = New CalleRex.ButtonColumn()
        Me.ButtonColumn6 = New CalleRex.ButtonColumn()
        Me.ButtonColumn7 = New CalleRex.ButtonColumn()
        Me.ButtonColumn8 = New CalleRex.ButtonColumn()
        Me.ButtonColumn9 = New CalleRex.ButtonColumn()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox38.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gridTongues, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.groupPhones.SuspendLayout()
        CType(Me.gridWeightPriceUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.gridDictionary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.tFoundationDate)
        Me.GroupBox38.Controls.Add(Me.tBusinessName)
        Me.GroupBox38.Controls.Add(Me.FlowLayoutPanel6)
        Me.GroupBox38.Controls.Add(Me.Label65)
        Me.GroupBox38.Controls.Add(Me.Label66)
        Me.GroupBox38.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox38.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox38.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Padding = New System.Windows.Forms.Padding(7, 3, 7, 7)
        Me.GroupBox38.Size = New System.Drawing.Size(531, 138)
        Me.GroupBox38.TabIndex = 1
        Me.GroupBox38.TabStop = False
        '
        'tFoundationDate
        '
        Me.tFoundationDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tFoundationDate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tFoundationDate.Location = New System.Drawing.Point(227, 48)
        Me.tFoundationDate.Multiline = True
        Me.tFoundationDate.Name = "tFoundationDate"
        Me.tFoundationDate.ReadOnly = True
        Me.tFoundationDate.Size = New System.Drawing.Size(270, 16)
        Me.tFoundationDate.TabIndex = 82
        Me.tFoundationDate.Tag = "SupplierName"
        '
        'tBusinessName
        '
        Me.tBusinessName.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tBusinessName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tBusinessName.Location = New System.Drawing.Point(227, 25)
        Me.tBusinessName.Multiline = True
        Me.tBusinessName.Name = "tBusinessName"
        Me.tBusinessName.ReadOnly = True
        Me.tBusinessName.Size = New System.Drawing.Size(270, 16)
        Me.tBusinessName.TabIndex = 81
        Me.tBusinessName.Tag = "SupplierName"
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.BackgroundImage = Global.CalleRex.My.Resources.Resources.Gradient
        Me.FlowLayoutPanel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel6.Controls.Add(Me.PictureBox5)
        Me.FlowLayoutPanel6.Controls.Add(Me.bManagementGeneralInfosEdit)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel6.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(7, 17)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(56, 114)
        Me.FlowLayoutPanel6.TabIndex = 46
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
        'bManagementGeneralInfosEdit
        '
        Me.bManagementGeneralInfosEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bManagementGeneralInfosEdit.Image = CType(resources.GetObject("bManagementGeneralInfosEdit.Image"), System.Drawing.Image)
        Me.bManagementGeneralInfosEdit.Location = New System.Drawing.Point(1, 53)
        Me.bManagementGeneralInfosEdit.Margin = New System.Windows.Forms.Padding(1)
        Me.bManagementGeneralInfosEdit.Name = "bManagementGeneralInfosEdit"
        Me.bManagementGeneralInfosEdit.Size = New System.Drawing.Size(50, 28)
        Me.bManagementGeneralInfosEdit.TabIndex = 63
        Me.bManagementGeneralInfosEdit.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label65.Location = New System.Drawing.Point(91, 22)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(97, 15)
        Me.Label65.TabIndex = 0
        Me.Label65.Text = "Business Name"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label66.Location = New System.Drawing.Point(91, 45)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(98, 15)
        Me.Label66.TabIndex = 2
        Me.Label66.Text = "Foundation Date"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gridTongues)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox1.Location = New System.Drawing.Point(543, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(7, 3, 7, 7)
        Me.GroupBox1.Size = New System.Drawing.Size(342, 138)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Languages"
        '
        'gridTongues
        '
        Me.gridTongues.AllowSort = True
        Me.gridTongues.AllowUserToAddRows = False
        Me.gridTongues.AllowUserToDeleteRows = False
        Me.gridTongues.AllowUserToResizeRows = False
        Me.gridTongues.ColDataProperty = CType(resources.GetObject("gridTongues.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridTongues.ColDataType = CType(resources.GetObject("gridTongues.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridTongues.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridTongues.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID2, Me.colRemove, Me.colEdit, Me.Name2})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridTongues.DefaultCellStyle = DataGridViewCellStyle1
        Me.gridTongues.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridTongues.Location = New System.Drawing.Point(63, 17)
        Me.gridTongues.MultiSelect = False
        Me.gridTongues.Name = "gridTongues"
        Me.gridTongues.RowHeadersVisible = False
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(2)
        Me.gridTongues.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridTongues.RowTemplate.Height = 30
        Me.gridTongues.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridTongues.Size = New System.Drawing.Size(272, 114)
        Me.gridTongues.TabIndex = 67
        '
        'WorkUID2
        '
        Me.WorkUID2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID2.HeaderText = "WorkUID"
        Me.WorkUID2.Name = "WorkUID2"
        Me.WorkUID2.Visible = False
        '
        'colRemove
        '
        Me.colRemove.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove.HeaderText = ""
        Me.colRemove.Name = "colRemove"
        Me.colRemove.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove.Visible = False
        Me.colRemove.Width = 30
        '
        'colEdit
        '
        Me.colEdit.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit.HeaderText = ""
        Me.colEdit.Name = "colEdit"
        Me.colEdit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit.Visible = False
        Me.colEdit.Width = 30
        '
        'Name2
        '
        Me.Name2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Name2.HeaderText = "Name"
        Me.Name2.Name = "Name2"
        Me.Name2.Width = 66
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BackgroundImage = Global.CalleRex.My.Resources.Resources.Gradient
        Me.FlowLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox1)
        Me.FlowLayoutPanel1.Controls.Add(Me.bAddTongue)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(7, 17)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(56, 114)
        Me.FlowLayoutPanel1.TabIndex = 46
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
        'bAddTongue
        '
        Me.bAddTongue.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddTongue.Image = CType(resources.GetObject("bAddTongue.Image"), System.Drawing.Image)
        Me.bAddTongue.Location = New System.Drawing.Point(1, 53)
        Me.bAddTongue.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddTongue.Name = "bAddTongue"
        Me.bAddTongue.Size = New System.Drawing.Size(50, 28)
        Me.bAddTongue.TabIndex = 64
        Me.bAddTongue.UseVisualStyleBackColor = True
        Me.bAddTongue.Visible = False
        '
        'WorkUID8
        '
        Me.WorkUID8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID8.HeaderText = "WorkUID"
        Me.WorkUID8.Name = "WorkUID8"
        Me.WorkUID8.Visible = False
        '
        'Name8
        '
        Me.Name8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Name8.HeaderText = "Name"
        Me.Name8.Name = "Name8"
        '
        'Qty8
        '
        Me.Qty8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Qty8.HeaderText = "Quantity"
        Me.Qty8.Name = "Qty8"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.DataGridViewTextBoxColumn1.HeaderText = "WorkUID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn3.HeaderText = "Quantity"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.DataGridViewTextBoxColumn4.HeaderText = "WorkUID"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn5.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn6.HeaderText = "Quantity"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.GroupBox38)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(888, 144)
        Me.Panel1.TabIndex = 40
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(534, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(9, 138)
        Me.Panel2.TabIndex = 3
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.groupPhones)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 147)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel3.Size = New System.Drawing.Size(888, 150)
        Me.Panel3.TabIndex = 41
        '
        'groupPhones
        '
        Me.groupPhones.Controls.Add(Me.gridWeightPriceUnits)
        Me.groupPhones.Controls.Add(Me.FlowLayoutPanel4)
        Me.groupPhones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupPhones.Location = New System.Drawing.Point(303, 3)
        Me.groupPhones.Name = "groupPhones"
        Me.groupPhones.Padding = New System.Windows.Forms.Padding(7, 3, 7, 7)
        Me.groupPhones.Size = New System.Drawing.Size(582, 144)
        Me.groupPhones.TabIndex = 60
        Me.groupPhones.TabStop = False
        Me.groupPhones.Text = "Weight Based Price Units"
        '
        'gridWeightPriceUnits
        '
        Me.gridWeightPriceUnits.AllowSort = True
        Me.gridWeightPriceUnits.AllowUserToAddRows = False
        Me.gridWeightPriceUnits.AllowUserToDeleteRows = False
        Me.gridWeightPriceUnits.AllowUserToResizeRows = False
        Me.gridWeightPriceUnits.ColDataProperty = CType(resources.GetObject("gridWeightPriceUnits.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridWeightPriceUnits.ColDataType = CType(resources.GetObject("gridWeightPriceUnits.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridWeightPriceUnits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridWeightPriceUnits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID4, Me.colRemove4, Me.colEdit4, Me.Name5, Me.Price5, Me.colRoundTo, Me.colNote})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridWeightPriceUnits.DefaultCellStyle = DataGridViewCellStyle6
        Me.gridWeightPriceUnits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridWeightPriceUnits.Location = New System.Drawing.Point(63, 17)
        Me.gridWeightPriceUnits.MultiSelect = False
        Me.gridWeightPriceUnits.Name = "gridWeightPriceUnits"
        Me.gridWeightPriceUnits.RowHeadersVisible = False
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(2)
        Me.gridWeightPriceUnits.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.gridWeightPriceUnits.RowTemplate.Height = 30
        Me.gridWeightPriceUnits.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridWeightPriceUnits.Size = New System.Drawing.Size(512, 120)
        Me.gridWeightPriceUnits.TabIndex = 65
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
        'colEdit4
        '
        Me.colEdit4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit4.HeaderText = ""
        Me.colEdit4.Name = "colEdit4"
        Me.colEdit4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit4.Width = 30
        '
        'Name5
        '
        Me.Name5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Name5.HeaderText = "Name"
        Me.Name5.Name = "Name5"
        Me.Name5.Width = 66
        '
        'Price5
        '
        Me.Price5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Price5.DefaultCellStyle = DataGridViewCellStyle3
        Me.Price5.HeaderText = "Price"
        Me.Price5.Name = "Price5"
        Me.Price5.Width = 60
        '
        'colRoundTo
        '
        Me.colRoundTo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colRoundTo.HeaderText = "Round up"
        Me.colRoundTo.Name = "colRoundTo"
        Me.colRoundTo.Width = 86
        '
        'colNote
        '
        Me.colNote.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colNote.HeaderText = "Note"
        Me.colNote.Name = "colNote"
        Me.colNote.Width = 58
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.BackgroundImage = Global.CalleRex.My.Resources.Resources.Gradient
        Me.FlowLayoutPanel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel4.Controls.Add(Me.PictureBox4)
        Me.FlowLayoutPanel4.Controls.Add(Me.bAddWeightPriceUnit)
        Me.FlowLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel4.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(7, 17)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(56, 120)
        Me.FlowLayoutPanel4.TabIndex = 7
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 0
        Me.PictureBox4.TabStop = False
        '
        'bAddWeightPriceUnit
        '
        Me.bAddWeightPriceUnit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddWeightPriceUnit.Image = CType(resources.GetObject("bAddWeightPriceUnit.Image"), System.Drawing.Image)
        Me.bAddWeightPriceUnit.Location = New System.Drawing.Point(1, 53)
        Me.bAddWeightPriceUnit.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddWeightPriceUnit.Name = "bAddWeightPriceUnit"
        Me.bAddWeightPriceUnit.Size = New System.Drawing.Size(50, 28)
        Me.bAddWeightPriceUnit.TabIndex = 62
        Me.bAddWeightPriceUnit.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(294, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(9, 144)
        Me.Panel4.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel2)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(7, 3, 7, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(291, 144)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Preferences"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BackgroundImage = Global.CalleRex.My.Resources.Resources.Gradient
        Me.FlowLayoutPanel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel2.Controls.Add(Me.PictureBox2)
        Me.FlowLayoutPanel2.Controls.Add(Me.bEditPreferences)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(7, 17)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(56, 120)
        Me.FlowLayoutPanel2.TabIndex = 47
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
        'bEditPreferences
        '
        Me.bEditPreferences.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEditPreferences.Image = CType(resources.GetObject("bEditPreferences.Image"), System.Drawing.Image)
        Me.bEditPreferences.Location = New System.Drawing.Point(1, 53)
        Me.bEditPreferences.Margin = New System.Windows.Forms.Padding(1)
        Me.bEditPreferences.Name = "bEditPreferences"
        Me.bEditPreferences.Size = New System.Drawing.Size(50, 28)
        Me.bEditPreferences.TabIndex = 63
        Me.bEditPreferences.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rImperial)
        Me.GroupBox3.Controls.Add(Me.rMetric)
        Me.GroupBox3.Location = New System.Drawing.Point(79, 20)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(107, 78)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Units"
        '
        'rImperial
        '
        Me.rImperial.AutoSize = True
        Me.rImperial.Location = New System.Drawing.Point(7, 52)
        Me.rImperial.Name = "rImperial"
        Me.rImperial.Size = New System.Drawing.Size(70, 19)
        Me.rImperial.TabIndex = 2
        Me.rImperial.TabStop = True
        Me.rImperial.Text = "Imperial"
        Me.rImperial.UseVisualStyleBackColor = True
        '
        'rMetric
        '
        Me.rMetric.AutoSize = True
        Me.rMetric.Location = New System.Drawing.Point(7, 23)
        Me.rMetric.Name = "rMetric"
        Me.rMetric.Size = New System.Drawing.Size(57, 19)
        Me.rMetric.TabIndex = 1
        Me.rMetric.TabStop = True
        Me.rMetric.Text = "Metric"
        Me.rMetric.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.gridDictionary)
        Me.GroupBox4.Controls.Add(Me.FlowLayoutPanel3)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(7, 3, 7, 7)
        Me.GroupBox4.Size = New System.Drawing.Size(882, 258)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Dictionary"
        '
        'gridDictionary
        '
        Me.gridDictionary.AllowSort = True
        Me.gridDictionary.AllowUserToAddRows = False
        Me.gridDictionary.AllowUserToDeleteRows = False
        Me.gridDictionary.AllowUserToResizeRows = False
        Me.gridDictionary.ColDataProperty = CType(resources.GetObject("gridDictionary.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridDictionary.ColDataType = CType(resources.GetObject("gridDictionary.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridDictionary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDictionary.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colRemove5, Me.DataGridViewTextBoxColumn11})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDictionary.DefaultCellStyle = DataGridViewCellStyle4
        Me.gridDictionary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridDictionary.Location = New System.Drawing.Point(63, 17)
        Me.gridDictionary.MultiSelect = False
        Me.gridDictionary.Name = "gridDictionary"
        Me.gridDictionary.RowHeadersVisible = False
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(2)
        Me.gridDictionary.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gridDictionary.RowTemplate.Height = 30
        Me.gridDictionary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridDictionary.Size = New System.Drawing.Size(812, 234)
        Me.gridDictionary.TabIndex = 68
        '
        'colRemove5
        '
        Me.colRemove5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove5.HeaderText = ""
        Me.colRemove5.Name = "colRemove5"
        Me.colRemove5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove5.Visible = False
        Me.colRemove5.Width = 30
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn11.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 66
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.BackgroundImage = Global.CalleRex.My.Resources.Resources.Gradient
        Me.FlowLayoutPanel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel3.Controls.Add(Me.PictureBox3)
        Me.FlowLayoutPanel3.Controls.Add(Me.bDictionaryEdit)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel3.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(7, 17)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(56, 234)
        Me.FlowLayoutPanel3.TabIndex = 48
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
        'bDictionaryEdit
        '
        Me.bDictionaryEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bDictionaryEdit.Image = CType(resources.GetObject("bDictionaryEdit.Image"), System.Drawing.Image)
        Me.bDictionaryEdit.Location = New System.Drawing.Point(1, 53)
        Me.bDictionaryEdit.Margin = New System.Windows.Forms.Padding(1)
        Me.bDictionaryEdit.Name = "bDictionaryEdit"
        Me.bDictionaryEdit.Size = New System.Drawing.Size(50, 28)
        Me.bDictionaryEdit.TabIndex = 64
        Me.bDictionaryEdit.UseVisualStyleBackColor = True
        '
        'ButtonColumn1
        '
        Me.ButtonColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ButtonColumn1.FillWeight = 20.0!
        Me.ButtonColumn1.HeaderText = ""
        Me.ButtonColumn1.Name = "ButtonColumn1"
        Me.ButtonColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ButtonColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ButtonColumn1.Width = 30
        '
        'colRemove8
        '
        Me.colRemove8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove8.HeaderText = ""
        Me.colRemove8.Name = "colRemove8"
        Me.colRemove8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove8.Width = 30
        '
        'colEdit8
        '
        Me.colEdit8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit8.HeaderText = ""
        Me.colEdit8.Name = "colEdit8"
        Me.colEdit8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit8.Width = 30
        '
        'colAddToBasket8
        '
        Me.colAddToBasket8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddToBasket8.HeaderText = ""
        Me.colAddToBasket8.Name = "colAddToBasket8"
        Me.colAddToBasket8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAddToBasket8.Width = 30
        '
        'colShow8
        '
        Me.colShow8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colShow8.HeaderText = ""
        Me.colShow8.Name = "colShow8"
        Me.colShow8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colShow8.Width = 30
        '
        'ButtonColumn2
        '
        Me.ButtonColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ButtonColumn2.HeaderText = ""
        Me.ButtonColumn2.Name = "ButtonColumn2"
        Me.ButtonColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ButtonColumn2.Width = 30
        '
        'ButtonColumn3
        '
        Me.ButtonColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ButtonColumn3.HeaderText = ""
        Me.ButtonColumn3.Name = "ButtonColumn3"
        Me.ButtonColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ButtonColumn3.Width = 30
        '
        'ButtonColumn4
        '
        Me.ButtonColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ButtonColumn4.HeaderText = ""
        Me.ButtonColumn4.Name = "ButtonColumn4"
        Me.ButtonColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ButtonColumn4.Width = 30
        '
        'ButtonColumn5
        '
        Me.ButtonColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ButtonColumn5.HeaderText = ""
        Me.ButtonColumn5.Name = "ButtonColumn5"
        Me.ButtonColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ButtonColumn5.Width = 30
        '
        'ButtonColumn6
        '
        Me.ButtonColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ButtonColumn6.HeaderText = ""
        Me.ButtonColumn6.Name = "ButtonColumn6"
        Me.ButtonColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ButtonColumn6.Width = 30
        '
        'ButtonColumn7
        '
        Me.ButtonColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ButtonColumn7.HeaderText = ""
        Me.ButtonColumn7.Name = "ButtonColumn7"
        Me.ButtonColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ButtonColumn7.Width = 30
        '
        'ButtonColumn8
        '
        Me.ButtonColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ButtonColumn8.HeaderText = ""
        Me.ButtonColumn8.Name = "ButtonColumn8"
        Me.ButtonColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ButtonColumn8.Width = 30
        '
        'ButtonColumn9
        '
        Me.ButtonColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ButtonColumn9.HeaderText = ""
        Me.ButtonColumn9.Name = "ButtonColumn9"
        Me.ButtonColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ButtonColumn9.Width = 30
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox4)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 297)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel5.Size = New System.Drawing.Size(888, 264)
        Me.Panel5.TabIndex = 42
        '
        'conManagementGeneralInfos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conManagementGeneralInfos"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(888, 561)
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.gridTongues, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.groupPhones.ResumeLayout(False)
        CType(Me.gridWeightPriceUnits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel4.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.gridDictionary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox38 As System.Windows.Forms.GroupBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents ButtonColumn1 As CalleRex.ButtonColumn
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents bManagementGeneralInfosEdit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddTongue As System.Windows.Forms.Button
    Friend WithEvents gridTongues As CalleRex.DBGrid
    Friend WithEvents WorkUID8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove8 As CalleRex.ButtonColumn
    Friend WithEvents colEdit8 As CalleRex.ButtonColumn
    Friend WithEvents colAddToBasket8 As CalleRex.ButtonColumn
    Friend WithEvents colShow8 As CalleRex.ButtonColumn
    Friend WithEvents Name8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Qty8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonColumn2 As CalleRex.ButtonColumn
    Friend WithEvents ButtonColumn3 As CalleRex.ButtonColumn
    Friend WithEvents ButtonColumn4 As CalleRex.ButtonColumn
    Friend WithEvents ButtonColumn5 As CalleRex.ButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonColumn6 As CalleRex.ButtonColumn
    Friend WithEvents ButtonColumn7 As CalleRex.ButtonColumn
    Friend WithEvents ButtonColumn8 As CalleRex.ButtonColumn
    Friend WithEvents ButtonColumn9 As CalleRex.ButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rImperial As System.Windows.Forms.RadioButton
    Friend WithEvents rMetric As System.Windows.Forms.RadioButton
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents bEditPreferences As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents gridDictionary As CalleRex.DBGrid
    Friend WithEvents bDictionaryEdit As System.Windows.Forms.Button
    Friend WithEvents colRemove5 As CalleRex.ButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents groupPhones As System.Windows.Forms.GroupBox
    Friend WithEvents gridWeightPriceUnits As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddWeightPriceUnit As System.Windows.Forms.Button
    Friend WithEvents tFoundationDate As System.Windows.Forms.TextBox
    Friend WithEvents tBusinessName As System.Windows.Forms.TextBox
    Friend WithEvents WorkUID4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove4 As CalleRex.ButtonColumn
    Friend WithEvents colEdit4 As CalleRex.ButtonColumn
    Friend WithEvents Name5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Price5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRoundTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents WorkUID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove As CalleRex.ButtonColumn
    Friend WithEvents colEdit As CalleRex.ButtonColumn
    Friend WithEvents Name2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
