<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conManagementProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conManagementProperties))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gridPropertyDefinitions = New CalleRex.DBGrid()
        Me.WorkUID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove = New CalleRex.ButtonColumn()
        Me.colAddCopy = New CalleRex.ButtonColumn()
        Me.colAddToGroup = New CalleRex.ButtonColumn()
        Me.colEdit = New CalleRex.ButtonColumn()
        Me.Name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIsnumeric = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUseNumberFormat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDefault = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPossible2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAllowNewValues = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.bAddPropertyDefinition = New System.Windows.Forms.Button()
        Me.splitManagementProperties = New System.Windows.Forms.SplitContainer()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.gridPropertyGroups = New CalleRex.DBGrid()
        Me.WorkUID3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove2 = New CalleRex.ButtonColumn()
        Me.colEdit2 = New CalleRex.ButtonColumn()
        Me.colShow = New CalleRex.ButtonColumn()
        Me.colName2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProperties = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.bAddPropertyGroup = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.gridPropertiesInGroup = New CalleRex.DBGrid()
        Me.WorkUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove3 = New CalleRex.ButtonColumn()
        Me.colEdit3 = New CalleRex.ButtonColumn()
        Me.colName3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gridPropertyDefinitions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitManagementProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitManagementProperties.Panel1.SuspendLayout()
        Me.splitManagementProperties.Panel2.SuspendLayout()
        Me.splitManagementProperties.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.gridPropertyGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.gridPropertiesInGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gridPropertyDefinitions)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel3)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(9, 6, 9, 9)
        Me.GroupBox1.Size = New System.Drawing.Size(773, 338)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Property Definition"
        '
        'gridPropertyDefinitions
        '
        Me.gridPropertyDefinitions.AllowSort = True
        Me.gridPropertyDefinitions.AllowUserToAddRows = False
        Me.gridPropertyDefinitions.AllowUserToDeleteRows = False
        Me.gridPropertyDefinitions.AllowUserToResizeRows = False
        Me.gridPropertyDefinitions.ColDataProperty = CType(resources.GetObject("gridPropertyDefinitions.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridPropertyDefinitions.ColDataType = CType(resources.GetObject("gridPropertyDefinitions.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridPropertyDefinitions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPropertyDefinitions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID2, Me.colRemove, Me.colAddCopy, Me.colAddToGroup, Me.colEdit, Me.Name2, Me.colIsnumeric, Me.colUseNumberFormat, Me.colDefault, Me.colPossible2, Me.colAllowNewValues})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPropertyDefinitions.DefaultCellStyle = DataGridViewCellStyle1
        Me.gridPropertyDefinitions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridPropertyDefinitions.Location = New System.Drawing.Point(65, 20)
        Me.gridPropertyDefinitions.MultiSelect = False
        Me.gridPropertyDefinitions.Name = "gridPropertyDefinitions"
        Me.gridPropertyDefinitions.RowHeadersVisible = False
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(2)
        Me.gridPropertyDefinitions.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridPropertyDefinitions.RowTemplate.Height = 30
        Me.gridPropertyDefinitions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridPropertyDefinitions.Size = New System.Drawing.Size(699, 309)
        Me.gridPropertyDefinitions.TabIndex = 66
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
        Me.colRemove.Width = 30
        '
        'colAddCopy
        '
        Me.colAddCopy.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddCopy.HeaderText = ""
        Me.colAddCopy.Name = "colAddCopy"
        Me.colAddCopy.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAddCopy.Width = 30
        '
        'colAddToGroup
        '
        Me.colAddToGroup.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddToGroup.HeaderText = ""
        Me.colAddToGroup.Name = "colAddToGroup"
        Me.colAddToGroup.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAddToGroup.Width = 30
        '
        'colEdit
        '
        Me.colEdit.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit.HeaderText = ""
        Me.colEdit.Name = "colEdit"
        Me.colEdit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit.Width = 30
        '
        'Name2
        '
        Me.Name2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Name2.HeaderText = "Name"
        Me.Name2.Name = "Name2"
        Me.Name2.Width = 66
        '
        'colIsnumeric
        '
        Me.colIsnumeric.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colIsnumeric.HeaderText = "Is Numeric"
        Me.colIsnumeric.Name = "colIsnumeric"
        Me.colIsnumeric.Width = 92
        '
        'colUseNumberFormat
        '
        Me.colUseNumberFormat.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colUseNumberFormat.HeaderText = "Format"
        Me.colUseNumberFormat.Name = "colUseNumberFormat"
        Me.colUseNumberFormat.Width = 71
        '
        'colDefault
        '
        Me.colDefault.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDefault.HeaderText = "Default"
        Me.colDefault.Name = "colDefault"
        Me.colDefault.Width = 71
        '
        'colPossible2
        '
        Me.colPossible2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colPossible2.HeaderText = "Values"
        Me.colPossible2.Name = "colPossible2"
        Me.colPossible2.Width = 69
        '
        'colAllowNewValues
        '
        Me.colAllowNewValues.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colAllowNewValues.HeaderText = "User Values"
        Me.colAllowNewValues.Name = "colAllowNewValues"
        Me.colAllowNewValues.Width = 99
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.AutoSize = True
        Me.FlowLayoutPanel3.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel3.Controls.Add(Me.PictureBox1)
        Me.FlowLayoutPanel3.Controls.Add(Me.bAddPropertyDefinition)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(9, 20)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(56, 309)
        Me.FlowLayoutPanel3.TabIndex = 6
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
        'bAddPropertyDefinition
        '
        Me.bAddPropertyDefinition.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddPropertyDefinition.Image = CType(resources.GetObject("bAddPropertyDefinition.Image"), System.Drawing.Image)
        Me.bAddPropertyDefinition.Location = New System.Drawing.Point(1, 53)
        Me.bAddPropertyDefinition.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddPropertyDefinition.Name = "bAddPropertyDefinition"
        Me.bAddPropertyDefinition.Size = New System.Drawing.Size(50, 28)
        Me.bAddPropertyDefinition.TabIndex = 63
        Me.bAddPropertyDefinition.UseVisualStyleBackColor = True
        '
        'splitManagementProperties
        '
        Me.splitManagementProperties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitManagementProperties.Location = New System.Drawing.Point(0, 3)
        Me.splitManagementProperties.Name = "splitManagementProperties"
        Me.splitManagementProperties.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitManagementProperties.Panel1
        '
        Me.splitManagementProperties.Panel1.Controls.Add(Me.GroupBox1)
        Me.splitManagementProperties.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        '
        'splitManagementProperties.Panel2
        '
        Me.splitManagementProperties.Panel2.Controls.Add(Me.GroupBox2)
        Me.splitManagementProperties.Panel2.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.splitManagementProperties.Size = New System.Drawing.Size(773, 585)
        Me.splitManagementProperties.SplitterDistance = 340
        Me.splitManagementProperties.SplitterWidth = 6
        Me.splitManagementProperties.TabIndex = 54
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SplitContainer1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(9, 6, 9, 9)
        Me.GroupBox2.Size = New System.Drawing.Size(773, 237)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Property Definitions Groups"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(9, 20)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.gridPropertyGroups)
        Me.SplitContainer1.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox3)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.SplitContainer1.Size = New System.Drawing.Size(755, 208)
        Me.SplitContainer1.SplitterDistance = 82
        Me.SplitContainer1.SplitterWidth = 6
        Me.SplitContainer1.TabIndex = 69
        '
        'gridPropertyGroups
        '
        Me.gridPropertyGroups.AllowSort = True
        Me.gridPropertyGroups.AllowUserToAddRows = False
        Me.gridPropertyGroups.AllowUserToDeleteRows = False
        Me.gridPropertyGroups.AllowUserToResizeRows = False
        Me.gridPropertyGroups.ColDataProperty = CType(resources.GetObject("gridPropertyGroups.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridPropertyGroups.ColDataType = CType(resources.GetObject("gridPropertyGroups.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridPropertyGroups.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPropertyGroups.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID3, Me.colRemove2, Me.colEdit2, Me.colShow, Me.colName2, Me.colProperties})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPropertyGroups.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridPropertyGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridPropertyGroups.Location = New System.Drawing.Point(56, 0)
        Me.gridPropertyGroups.MultiSelect = False
        Me.gridPropertyGroups.Name = "gridPropertyGroups"
        Me.gridPropertyGroups.RowHeadersVisible = False
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(2)
        Me.gridPropertyGroups.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridPropertyGroups.RowTemplate.Height = 30
        Me.gridPropertyGroups.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridPropertyGroups.Size = New System.Drawing.Size(699, 79)
        Me.gridPropertyGroups.TabIndex = 68
        '
        'WorkUID3
        '
        Me.WorkUID3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID3.HeaderText = "WorkUID"
        Me.WorkUID3.Name = "WorkUID3"
        Me.WorkUID3.Visible = False
        '
        'colRemove2
        '
        Me.colRemove2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove2.HeaderText = ""
        Me.colRemove2.Name = "colRemove2"
        Me.colRemove2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove2.Width = 30
        '
        'colEdit2
        '
        Me.colEdit2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit2.HeaderText = ""
        Me.colEdit2.Name = "colEdit2"
        Me.colEdit2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit2.Width = 30
        '
        'colShow
        '
        Me.colShow.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colShow.HeaderText = ""
        Me.colShow.Name = "colShow"
        Me.colShow.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colShow.Width = 30
        '
        'colName2
        '
        Me.colName2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colName2.HeaderText = "Name"
        Me.colName2.Name = "colName2"
        Me.colName2.Width = 66
        '
        'colProperties
        '
        Me.colProperties.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colProperties.HeaderText = "Properties"
        Me.colProperties.Name = "colProperties"
        Me.colProperties.Width = 89
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox2)
        Me.FlowLayoutPanel1.Controls.Add(Me.bAddPropertyGroup)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(56, 79)
        Me.FlowLayoutPanel1.TabIndex = 67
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
        'bAddPropertyGroup
        '
        Me.bAddPropertyGroup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddPropertyGroup.Image = CType(resources.GetObject("bAddPropertyGroup.Image"), System.Drawing.Image)
        Me.bAddPropertyGroup.Location = New System.Drawing.Point(1, 53)
        Me.bAddPropertyGroup.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddPropertyGroup.Name = "bAddPropertyGroup"
        Me.bAddPropertyGroup.Size = New System.Drawing.Size(50, 28)
        Me.bAddPropertyGroup.TabIndex = 63
        Me.bAddPropertyGroup.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.gridPropertiesInGroup)
        Me.GroupBox3.Controls.Add(Me.FlowLayoutPanel2)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(9, 6, 9, 9)
        Me.GroupBox3.Size = New System.Drawing.Size(755, 117)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Property Definitions in this Group"
        '
        'gridPropertiesInGroup
        '
        Me.gridPropertiesInGroup.AllowSort = True
        Me.gridPropertiesInGroup.AllowUserToAddRows = False
        Me.gridPropertiesInGroup.AllowUserToDeleteRows = False
        Me.gridPropertiesInGroup.AllowUserToResizeRows = False
        Me.gridPropertiesInGroup.ColDataProperty = CType(resources.GetObject("gridPropertiesInGroup.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridPropertiesInGroup.ColDataType = CType(resources.GetObject("gridPropertiesInGroup.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridPropertiesInGroup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPropertiesInGroup.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID, Me.colRemove3, Me.colEdit3, Me.colName3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPropertiesInGroup.DefaultCellStyle = DataGridViewCellStyle5
        Me.gridPropertiesInGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridPropertiesInGroup.Location = New System.Drawing.Point(65, 20)
        Me.gridPropertiesInGroup.MultiSelect = False
        Me.gridPropertiesInGroup.Name = "gridPropertiesInGroup"
        Me.gridPropertiesInGroup.RowHeadersVisible = False
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(2)
        Me.gridPropertiesInGroup.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.gridPropertiesInGroup.RowTemplate.Height = 30
        Me.gridPropertiesInGroup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridPropertiesInGroup.Size = New System.Drawing.Size(681, 88)
        Me.gridPropertiesInGroup.TabIndex = 67
        '
        'WorkUID
        '
        Me.WorkUID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID.HeaderText = "WorkUID"
        Me.WorkUID.Name = "WorkUID"
        Me.WorkUID.Visible = False
        '
        'colRemove3
        '
        Me.colRemove3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove3.HeaderText = ""
        Me.colRemove3.Name = "colRemove3"
        Me.colRemove3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove3.Width = 30
        '
        'colEdit3
        '
        Me.colEdit3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit3.HeaderText = ""
        Me.colEdit3.Name = "colEdit3"
        Me.colEdit3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit3.Width = 30
        '
        'colName3
        '
        Me.colName3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colName3.HeaderText = "Name"
        Me.colName3.Name = "colName3"
        Me.colName3.Width = 66
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn4.HeaderText = "Is Numeric"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 92
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn5.HeaderText = "Default"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 71
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn6.HeaderText = "Values"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 69
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn7.HeaderText = "User Values"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 99
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel2.Controls.Add(Me.PictureBox3)
        Me.FlowLayoutPanel2.Controls.Add(Me.Button1)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(9, 20)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(56, 88)
        Me.FlowLayoutPanel2.TabIndex = 7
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
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(1, 53)
        Me.Button1.Margin = New System.Windows.Forms.Padding(1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(50, 28)
        Me.Button1.TabIndex = 63
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'conManagementProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.splitManagementProperties)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conManagementProperties"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(773, 588)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.gridPropertyDefinitions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitManagementProperties.Panel1.ResumeLayout(False)
        Me.splitManagementProperties.Panel2.ResumeLayout(False)
        CType(Me.splitManagementProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitManagementProperties.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.gridPropertyGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.gridPropertiesInGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gridPropertyDefinitions As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddPropertyDefinition As System.Windows.Forms.Button
    Friend WithEvents splitManagementProperties As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents gridPropertyGroups As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddPropertyGroup As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents gridPropertiesInGroup As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents WorkUID3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove2 As CalleRex.ButtonColumn
    Friend WithEvents colEdit2 As CalleRex.ButtonColumn
    Friend WithEvents colShow As CalleRex.ButtonColumn
    Friend WithEvents colName2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProperties As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WorkUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove3 As CalleRex.ButtonColumn
    Friend WithEvents colEdit3 As CalleRex.ButtonColumn
    Friend WithEvents colName3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WorkUID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove As CalleRex.ButtonColumn
    Friend WithEvents colAddCopy As CalleRex.ButtonColumn
    Friend WithEvents colAddToGroup As CalleRex.ButtonColumn
    Friend WithEvents colEdit As CalleRex.ButtonColumn
    Friend WithEvents Name2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIsnumeric As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUseNumberFormat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDefault As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPossible2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAllowNewValues As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
