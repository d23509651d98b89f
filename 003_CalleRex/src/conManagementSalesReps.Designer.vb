<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conManagementSalesReps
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conManagementSalesReps))
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.listAccess = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gridSalesReps = New CalleRex.DBGrid()
        Me.WorkUID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove = New CalleRex.ButtonColumn()
        Me.colAddToBasket = New CalleRex.ButtonColumn()
        Me.colPerson = New CalleRex.ButtonColumn()
        Me.colShow = New CalleRex.ButtonColumn()
        Me.Name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Phones2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Emails2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.bAddSalesRep = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GridStores = New CalleRex.DBGrid()
        Me.WorkUID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove1 = New CalleRex.ButtonColumn()
        Me.colAddToBasket1 = New CalleRex.ButtonColumn()
        Me.colShow1 = New CalleRex.ButtonColumn()
        Me.Address_Street1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Address_City1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Address_State1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Address_Country1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Phones_Phone1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Emails_Email1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.bAddStoreToSalesRep = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.splitManagementSalesReps1 = New System.Windows.Forms.SplitContainer()
        Me.splitManagementSalesReps2 = New System.Windows.Forms.SplitContainer()
        Me.tPassword = New System.Windows.Forms.TextBox()
        Me.tID = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.bSalesRepEdit = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gridSalesReps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GridStores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.splitManagementSalesReps1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitManagementSalesReps1.Panel1.SuspendLayout()
        Me.splitManagementSalesReps1.Panel2.SuspendLayout()
        Me.splitManagementSalesReps1.SuspendLayout()
        CType(Me.splitManagementSalesReps2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitManagementSalesReps2.Panel1.SuspendLayout()
        Me.splitManagementSalesReps2.Panel2.SuspendLayout()
        Me.splitManagementSalesReps2.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label72.Location = New System.Drawing.Point(72, 29)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(63, 15)
        Me.Label72.TabIndex = 39
        Me.Label72.Text = "Password"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(72, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 15)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Access"
        Me.Label1.Visible = False
        '
        'listAccess
        '
        Me.listAccess.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.listAccess.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.listAccess.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.listAccess.FormattingEnabled = True
        Me.listAccess.ItemHeight = 15
        Me.listAccess.Location = New System.Drawing.Point(251, 51)
        Me.listAccess.Name = "listAccess"
        Me.listAccess.Size = New System.Drawing.Size(430, 165)
        Me.listAccess.TabIndex = 45
        Me.listAccess.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gridSalesReps)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel3)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(9, 6, 9, 9)
        Me.GroupBox1.Size = New System.Drawing.Size(785, 113)
        Me.GroupBox1.TabIndex = 52
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sales Reps."
        '
        'gridSalesReps
        '
        Me.gridSalesReps.AllowSort = True
        Me.gridSalesReps.AllowUserToAddRows = False
        Me.gridSalesReps.AllowUserToDeleteRows = False
        Me.gridSalesReps.AllowUserToResizeRows = False
        Me.gridSalesReps.ColDataProperty = CType(resources.GetObject("gridSalesReps.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridSalesReps.ColDataType = CType(resources.GetObject("gridSalesReps.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridSalesReps.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSalesReps.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID2, Me.colRemove, Me.colAddToBasket, Me.colPerson, Me.colShow, Me.Name2, Me.Phones2, Me.Emails2})
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridSalesReps.DefaultCellStyle = DataGridViewCellStyle31
        Me.gridSalesReps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSalesReps.Location = New System.Drawing.Point(65, 20)
        Me.gridSalesReps.MultiSelect = False
        Me.gridSalesReps.Name = "gridSalesReps"
        Me.gridSalesReps.RowHeadersVisible = False
        DataGridViewCellStyle32.Padding = New System.Windows.Forms.Padding(2)
        Me.gridSalesReps.RowsDefaultCellStyle = DataGridViewCellStyle32
        Me.gridSalesReps.RowTemplate.Height = 30
        Me.gridSalesReps.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridSalesReps.Size = New System.Drawing.Size(711, 84)
        Me.gridSalesReps.TabIndex = 66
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
        'colAddToBasket
        '
        Me.colAddToBasket.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddToBasket.HeaderText = ""
        Me.colAddToBasket.Name = "colAddToBasket"
        Me.colAddToBasket.Width = 30
        '
        'colPerson
        '
        Me.colPerson.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colPerson.HeaderText = ""
        Me.colPerson.Name = "colPerson"
        Me.colPerson.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colPerson.Width = 30
        '
        'colShow
        '
        Me.colShow.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colShow.HeaderText = ""
        Me.colShow.Name = "colShow"
        Me.colShow.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colShow.Width = 30
        '
        'Name2
        '
        Me.Name2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Name2.HeaderText = "Name"
        Me.Name2.Name = "Name2"
        Me.Name2.Width = 66
        '
        'Phones2
        '
        Me.Phones2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Phones2.HeaderText = "Phones"
        Me.Phones2.Name = "Phones2"
        Me.Phones2.Width = 75
        '
        'Emails2
        '
        Me.Emails2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Emails2.HeaderText = "Emails"
        Me.Emails2.Name = "Emails2"
        Me.Emails2.Width = 71
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.AutoSize = True
        Me.FlowLayoutPanel3.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel3.Controls.Add(Me.PictureBox1)
        Me.FlowLayoutPanel3.Controls.Add(Me.bAddSalesRep)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(9, 20)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(56, 84)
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
        'bAddSalesRep
        '
        Me.bAddSalesRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddSalesRep.Image = CType(resources.GetObject("bAddSalesRep.Image"), System.Drawing.Image)
        Me.bAddSalesRep.Location = New System.Drawing.Point(1, 53)
        Me.bAddSalesRep.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddSalesRep.Name = "bAddSalesRep"
        Me.bAddSalesRep.Size = New System.Drawing.Size(50, 28)
        Me.bAddSalesRep.TabIndex = 63
        Me.bAddSalesRep.UseVisualStyleBackColor = True
        Me.bAddSalesRep.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GridStores)
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 29)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(9, 6, 9, 9)
        Me.GroupBox2.Size = New System.Drawing.Size(785, 114)
        Me.GroupBox2.TabIndex = 53
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Stores"
        '
        'GridStores
        '
        Me.GridStores.AllowSort = True
        Me.GridStores.AllowUserToAddRows = False
        Me.GridStores.AllowUserToDeleteRows = False
        Me.GridStores.AllowUserToResizeRows = False
        Me.GridStores.ColDataProperty = CType(resources.GetObject("GridStores.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.GridStores.ColDataType = CType(resources.GetObject("GridStores.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.GridStores.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridStores.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID1, Me.colRemove1, Me.colAddToBasket1, Me.colShow1, Me.Address_Street1, Me.Address_City1, Me.Address_State1, Me.Address_Country1, Me.Phones_Phone1, Me.Emails_Email1})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridStores.DefaultCellStyle = DataGridViewCellStyle1
        Me.GridStores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridStores.Location = New System.Drawing.Point(65, 20)
        Me.GridStores.MultiSelect = False
        Me.GridStores.Name = "GridStores"
        Me.GridStores.RowHeadersVisible = False
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(2)
        Me.GridStores.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.GridStores.RowTemplate.Height = 30
        Me.GridStores.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridStores.Size = New System.Drawing.Size(711, 85)
        Me.GridStores.TabIndex = 10
        '
        'WorkUID1
        '
        Me.WorkUID1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID1.HeaderText = "WorkUID"
        Me.WorkUID1.Name = "WorkUID1"
        Me.WorkUID1.Visible = False
        '
        'colRemove1
        '
        Me.colRemove1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove1.HeaderText = ""
        Me.colRemove1.Name = "colRemove1"
        Me.colRemove1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove1.Visible = False
        Me.colRemove1.Width = 30
        '
        'colAddToBasket1
        '
        Me.colAddToBasket1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddToBasket1.HeaderText = ""
        Me.colAddToBasket1.Name = "colAddToBasket1"
        Me.colAddToBasket1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAddToBasket1.Visible = False
        Me.colAddToBasket1.Width = 30
        '
        'colShow1
        '
        Me.colShow1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colShow1.HeaderText = ""
        Me.colShow1.Name = "colShow1"
        Me.colShow1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colShow1.Width = 30
        '
        'Address_Street1
        '
        Me.Address_Street1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Address_Street1.HeaderText = "Street"
        Me.Address_Street1.Name = "Address_Street1"
        Me.Address_Street1.Width = 64
        '
        'Address_City1
        '
        Me.Address_City1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Address_City1.HeaderText = "City"
        Me.Address_City1.Name = "Address_City1"
        Me.Address_City1.Width = 52
        '
        'Address_State1
        '
        Me.Address_State1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Address_State1.HeaderText = "State"
        Me.Address_State1.Name = "Address_State1"
        Me.Address_State1.Width = 60
        '
        'Address_Country1
        '
        Me.Address_Country1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Address_Country1.HeaderText = "Country"
        Me.Address_Country1.Name = "Address_Country1"
        Me.Address_Country1.Width = 74
        '
        'Phones_Phone1
        '
        Me.Phones_Phone1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Phones_Phone1.HeaderText = "Phone(s)"
        Me.Phones_Phone1.Name = "Phones_Phone1"
        Me.Phones_Phone1.Width = 83
        '
        'Emails_Email1
        '
        Me.Emails_Email1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Emails_Email1.HeaderText = "Email(s)"
        Me.Emails_Email1.Name = "Emails_Email1"
        Me.Emails_Email1.Width = 79
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox2)
        Me.FlowLayoutPanel1.Controls.Add(Me.bAddStoreToSalesRep)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(9, 20)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(56, 85)
        Me.FlowLayoutPanel1.TabIndex = 6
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
        'bAddStoreToSalesRep
        '
        Me.bAddStoreToSalesRep.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddStoreToSalesRep.Image = CType(resources.GetObject("bAddStoreToSalesRep.Image"), System.Drawing.Image)
        Me.bAddStoreToSalesRep.Location = New System.Drawing.Point(1, 53)
        Me.bAddStoreToSalesRep.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddStoreToSalesRep.Name = "bAddStoreToSalesRep"
        Me.bAddStoreToSalesRep.Size = New System.Drawing.Size(50, 28)
        Me.bAddStoreToSalesRep.TabIndex = 64
        Me.bAddStoreToSalesRep.UseVisualStyleBackColor = True
        Me.bAddStoreToSalesRep.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.Gradient_Blue
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(785, 29)
        Me.Panel1.TabIndex = 54
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(785, 29)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Sales Rep."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'splitManagementSalesReps1
        '
        Me.splitManagementSalesReps1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitManagementSalesReps1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitManagementSalesReps1.Location = New System.Drawing.Point(0, 3)
        Me.splitManagementSalesReps1.Name = "splitManagementSalesReps1"
        Me.splitManagementSalesReps1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitManagementSalesReps1.Panel1
        '
        Me.splitManagementSalesReps1.Panel1.Controls.Add(Me.GroupBox1)
        Me.splitManagementSalesReps1.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        '
        'splitManagementSalesReps1.Panel2
        '
        Me.splitManagementSalesReps1.Panel2.Controls.Add(Me.splitManagementSalesReps2)
        Me.splitManagementSalesReps1.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.splitManagementSalesReps1.Size = New System.Drawing.Size(785, 627)
        Me.splitManagementSalesReps1.SplitterDistance = 116
        Me.splitManagementSalesReps1.SplitterWidth = 6
        Me.splitManagementSalesReps1.TabIndex = 55
        '
        'splitManagementSalesReps2
        '
        Me.splitManagementSalesReps2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitManagementSalesReps2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitManagementSalesReps2.Location = New System.Drawing.Point(0, 3)
        Me.splitManagementSalesReps2.Name = "splitManagementSalesReps2"
        Me.splitManagementSalesReps2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitManagementSalesReps2.Panel1
        '
        Me.splitManagementSalesReps2.Panel1.Controls.Add(Me.GroupBox2)
        Me.splitManagementSalesReps2.Panel1.Controls.Add(Me.Panel1)
        Me.splitManagementSalesReps2.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        '
        'splitManagementSalesReps2.Panel2
        '
        Me.splitManagementSalesReps2.Panel2.Controls.Add(Me.tPassword)
        Me.splitManagementSalesReps2.Panel2.Controls.Add(Me.tID)
        Me.splitManagementSalesReps2.Panel2.Controls.Add(Me.FlowLayoutPanel6)
        Me.splitManagementSalesReps2.Panel2.Controls.Add(Me.Label3)
        Me.splitManagementSalesReps2.Panel2.Controls.Add(Me.Label72)
        Me.splitManagementSalesReps2.Panel2.Controls.Add(Me.listAccess)
        Me.splitManagementSalesReps2.Panel2.Controls.Add(Me.Label1)
        Me.splitManagementSalesReps2.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.splitManagementSalesReps2.Size = New System.Drawing.Size(785, 502)
        Me.splitManagementSalesReps2.SplitterDistance = 146
        Me.splitManagementSalesReps2.SplitterWidth = 6
        Me.splitManagementSalesReps2.TabIndex = 56
        Me.splitManagementSalesReps2.Visible = False
        '
        'tPassword
        '
        Me.tPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tPassword.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tPassword.Location = New System.Drawing.Point(251, 29)
        Me.tPassword.Multiline = True
        Me.tPassword.Name = "tPassword"
        Me.tPassword.ReadOnly = True
        Me.tPassword.Size = New System.Drawing.Size(270, 16)
        Me.tPassword.TabIndex = 82
        Me.tPassword.Tag = "SupplierName"
        '
        'tID
        '
        Me.tID.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tID.Location = New System.Drawing.Point(251, 7)
        Me.tID.Multiline = True
        Me.tID.Name = "tID"
        Me.tID.ReadOnly = True
        Me.tID.Size = New System.Drawing.Size(270, 16)
        Me.tID.TabIndex = 81
        Me.tID.Tag = "SupplierName"
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel6.Controls.Add(Me.PictureBox5)
        Me.FlowLayoutPanel6.Controls.Add(Me.bSalesRepEdit)
        Me.FlowLayoutPanel6.Controls.Add(Me.Button7)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(0, 3)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(56, 347)
        Me.FlowLayoutPanel6.TabIndex = 48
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
        'bSalesRepEdit
        '
        Me.bSalesRepEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSalesRepEdit.Image = CType(resources.GetObject("bSalesRepEdit.Image"), System.Drawing.Image)
        Me.bSalesRepEdit.Location = New System.Drawing.Point(0, 52)
        Me.bSalesRepEdit.Margin = New System.Windows.Forms.Padding(0)
        Me.bSalesRepEdit.Name = "bSalesRepEdit"
        Me.bSalesRepEdit.Size = New System.Drawing.Size(50, 28)
        Me.bSalesRepEdit.TabIndex = 63
        Me.bSalesRepEdit.UseVisualStyleBackColor = True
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(72, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 15)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "ID"
        '
        'conManagementSalesReps
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.splitManagementSalesReps1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conManagementSalesReps"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(785, 630)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.gridSalesReps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.GridStores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.splitManagementSalesReps1.Panel1.ResumeLayout(False)
        Me.splitManagementSalesReps1.Panel2.ResumeLayout(False)
        CType(Me.splitManagementSalesReps1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitManagementSalesReps1.ResumeLayout(False)
        Me.splitManagementSalesReps2.Panel1.ResumeLayout(False)
        Me.splitManagementSalesReps2.Panel2.ResumeLayout(False)
        Me.splitManagementSalesReps2.Panel2.PerformLayout()
        CType(Me.splitManagementSalesReps2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitManagementSalesReps2.ResumeLayout(False)
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents listAccess As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents splitManagementSalesReps1 As System.Windows.Forms.SplitContainer
    Friend WithEvents splitManagementSalesReps2 As System.Windows.Forms.SplitContainer
    Friend WithEvents gridSalesReps As CalleRex.DBGrid
    Friend WithEvents GridStores As CalleRex.DBGrid
    Friend WithEvents bAddSalesRep As System.Windows.Forms.Button
    Friend WithEvents WorkUID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove As CalleRex.ButtonColumn
    Friend WithEvents colAddToBasket As CalleRex.ButtonColumn
    Friend WithEvents colPerson As CalleRex.ButtonColumn
    Friend WithEvents colShow As CalleRex.ButtonColumn
    Friend WithEvents Name2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Phones2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Emails2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents bSalesRepEdit As System.Windows.Forms.Button
    Friend WithEvents bAddStoreToSalesRep As System.Windows.Forms.Button
    Friend WithEvents tPassword As System.Windows.Forms.TextBox
    Friend WithEvents tID As System.Windows.Forms.TextBox
    Friend WithEvents WorkUID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove1 As CalleRex.ButtonColumn
    Friend WithEvents colAddToBasket1 As CalleRex.ButtonColumn
    Friend WithEvents colShow1 As CalleRex.ButtonColumn
    Friend WithEvents Address_Street1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address_City1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address_State1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address_Country1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Phones_Phone1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Emails_Email1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
