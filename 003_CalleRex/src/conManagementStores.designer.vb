Partial Class conManagementStores
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conManagementStores))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.groupLocations = New System.Windows.Forms.GroupBox()
        Me.GridLocations = New CalleRex.DBGrid()
        Me.WorkUID3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove3 = New CalleRex.ButtonColumn()
        Me.colEdit3 = New CalleRex.ButtonColumn()
        Me.Name3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScanCode3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel38 = New System.Windows.Forms.FlowLayoutPanel()
        Me.picOwner = New System.Windows.Forms.PictureBox()
        Me.bAddLocation = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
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
        Me.picStore = New System.Windows.Forms.PictureBox()
        Me.bAddStore = New System.Windows.Forms.Button()
        Me.tAddress = New System.Windows.Forms.TextBox()
        Me.groupSalesReps = New System.Windows.Forms.GroupBox()
        Me.GridSalesReps = New CalleRex.DBGrid()
        Me.WorkUID7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove7 = New CalleRex.ButtonColumn()
        Me.colAddToBasket7 = New CalleRex.ButtonColumn()
        Me.colPerson7 = New CalleRex.ButtonColumn()
        Me.colShow7 = New CalleRex.ButtonColumn()
        Me.Person_Name7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Person_Phones7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Person_Emails7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.gridBusinessHours = New System.Windows.Forms.DataGridView()
        Me.colDay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOpen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClose = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.groupPhones = New System.Windows.Forms.GroupBox()
        Me.GridPhones = New CalleRex.DBGrid()
        Me.WorkUID4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove4 = New CalleRex.ButtonColumn()
        Me.colAddCopy4 = New CalleRex.ButtonColumn()
        Me.colEdit4 = New CalleRex.ButtonColumn()
        Me.colCall4 = New CalleRex.ButtonColumn()
        Me.Phone4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.bAddPhone = New System.Windows.Forms.Button()
        Me.groupEmails = New System.Windows.Forms.GroupBox()
        Me.GridEmails = New CalleRex.DBGrid()
        Me.WorkUID5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove5 = New CalleRex.ButtonColumn()
        Me.colAddCopy5 = New CalleRex.ButtonColumn()
        Me.colEdit5 = New CalleRex.ButtonColumn()
        Me.colSendEmail5 = New CalleRex.ButtonColumn()
        Me.Email5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.bAddEmail = New System.Windows.Forms.Button()
        Me.groupWebSites = New System.Windows.Forms.GroupBox()
        Me.GridWebSites = New CalleRex.DBGrid()
        Me.WorkUID6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove6 = New CalleRex.ButtonColumn()
        Me.colAddCopy6 = New CalleRex.ButtonColumn()
        Me.colEdit6 = New CalleRex.ButtonColumn()
        Me.colGoToWebSite6 = New CalleRex.ButtonColumn()
        Me.Address6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel5 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.bAddWebSite = New System.Windows.Forms.Button()
        Me.tabRepsMansProdLists = New System.Windows.Forms.TabControl()
        Me.tabSalesReps = New System.Windows.Forms.TabPage()
        Me.tabLocations = New System.Windows.Forms.TabPage()
        Me.tabInvoiceTemplates = New System.Windows.Forms.TabPage()
        Me.groupInvoiceTemplates = New System.Windows.Forms.GroupBox()
        Me.gridInvoiceTemplates = New CalleRex.DBGrid()
        Me.WorkUID9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove = New CalleRex.ButtonColumn()
        Me.colEdit = New CalleRex.ButtonColumn()
        Me.colPrint = New CalleRex.ButtonColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDefaultPrinter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMarginTop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMarginBottom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMarginLeft = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMarginRight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bEditStoreSetInvoiceDefault = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.comboDefaultInvoiceTemplate = New CalleRex.DataComboSimple()
        Me.FlowLayoutPanel9 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.bAddInvoiceTemplate = New System.Windows.Forms.Button()
        Me.tabPaymentMethods = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.bEditStoreDefaultPaymentMethod = New System.Windows.Forms.Button()
        Me.comboDefaultPaymentMethod = New CalleRex.DataComboSimple()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.listPaymentMethods = New CalleRex.DataListSimple()
        Me.FlowLayoutPanel10 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.bEditPaymentMethods = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tabShippingServices = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.bEditStoreDefaultShippingService = New System.Windows.Forms.Button()
        Me.comboDefaultShippingService = New CalleRex.DataComboSimple()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.listShippingServices = New CalleRex.DataListSimple()
        Me.FlowLayoutPanel11 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.bEditStoreShippingServices = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.groupAddress = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lDefaultLocation = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.bAddressEdit = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.groupBusinessHours = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel7 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.bBusinessHours = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.splitManagementStores6 = New System.Windows.Forms.SplitContainer()
        Me.splitManagementStores2 = New System.Windows.Forms.SplitContainer()
        Me.tabAddressBusinessHours = New System.Windows.Forms.TabControl()
        Me.tabAddress = New System.Windows.Forms.TabPage()
        Me.tabBusinessHours = New System.Windows.Forms.TabPage()
        Me.tabContacts = New System.Windows.Forms.TabControl()
        Me.tabPhones = New System.Windows.Forms.TabPage()
        Me.tabEmails = New System.Windows.Forms.TabPage()
        Me.tabWebSites = New System.Windows.Forms.TabPage()
        Me.ButtonColumn1 = New CalleRex.ButtonColumn()
        Me.groupLocations.SuspendLayout()
        CType(Me.GridLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel38.SuspendLayout()
        CType(Me.picOwner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.GridStores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.picStore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupSalesReps.SuspendLayout()
        CType(Me.GridSalesReps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridBusinessHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupPhones.SuspendLayout()
        CType(Me.GridPhones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupEmails.SuspendLayout()
        CType(Me.GridEmails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupWebSites.SuspendLayout()
        CType(Me.GridWebSites, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel5.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRepsMansProdLists.SuspendLayout()
        Me.tabSalesReps.SuspendLayout()
        Me.tabLocations.SuspendLayout()
        Me.tabInvoiceTemplates.SuspendLayout()
        Me.groupInvoiceTemplates.SuspendLayout()
        CType(Me.gridInvoiceTemplates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel9.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPaymentMethods.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FlowLayoutPanel10.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabShippingServices.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.FlowLayoutPanel11.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupAddress.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBusinessHours.SuspendLayout()
        Me.FlowLayoutPanel7.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitManagementStores6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitManagementStores6.Panel1.SuspendLayout()
        Me.splitManagementStores6.Panel2.SuspendLayout()
        Me.splitManagementStores6.SuspendLayout()
        CType(Me.splitManagementStores2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitManagementStores2.Panel1.SuspendLayout()
        Me.splitManagementStores2.Panel2.SuspendLayout()
        Me.splitManagementStores2.SuspendLayout()
        Me.tabAddressBusinessHours.SuspendLayout()
        Me.tabAddress.SuspendLayout()
        Me.tabBusinessHours.SuspendLayout()
        Me.tabContacts.SuspendLayout()
        Me.tabPhones.SuspendLayout()
        Me.tabEmails.SuspendLayout()
        Me.tabWebSites.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupLocations
        '
        Me.groupLocations.Controls.Add(Me.GridLocations)
        Me.groupLocations.Controls.Add(Me.FlowLayoutPanel38)
        Me.groupLocations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupLocations.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.groupLocations.Location = New System.Drawing.Point(3, 3)
        Me.groupLocations.Name = "groupLocations"
        Me.groupLocations.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.groupLocations.Size = New System.Drawing.Size(929, 196)
        Me.groupLocations.TabIndex = 41
        Me.groupLocations.TabStop = False
        Me.groupLocations.Text = "Locations"
        '
        'GridLocations
        '
        Me.GridLocations.AllowSort = True
        Me.GridLocations.AllowUserToAddRows = False
        Me.GridLocations.AllowUserToDeleteRows = False
        Me.GridLocations.AllowUserToResizeRows = False
        Me.GridLocations.ColDataProperty = CType(resources.GetObject("GridLocations.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.GridLocations.ColDataType = CType(resources.GetObject("GridLocations.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.GridLocations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridLocations.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID3, Me.colRemove3, Me.colEdit3, Me.Name3, Me.ScanCode3})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridLocations.DefaultCellStyle = DataGridViewCellStyle1
        Me.GridLocations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLocations.Location = New System.Drawing.Point(62, 17)
        Me.GridLocations.MultiSelect = False
        Me.GridLocations.Name = "GridLocations"
        Me.GridLocations.RowHeadersVisible = False
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(2)
        Me.GridLocations.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.GridLocations.RowTemplate.Height = 30
        Me.GridLocations.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridLocations.Size = New System.Drawing.Size(861, 173)
        Me.GridLocations.TabIndex = 66
        '
        'WorkUID3
        '
        Me.WorkUID3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID3.HeaderText = "WorkUID"
        Me.WorkUID3.Name = "WorkUID3"
        Me.WorkUID3.Visible = False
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
        'Name3
        '
        Me.Name3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Name3.HeaderText = "Name"
        Me.Name3.Name = "Name3"
        Me.Name3.Width = 66
        '
        'ScanCode3
        '
        Me.ScanCode3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ScanCode3.HeaderText = "Scan code"
        Me.ScanCode3.Name = "ScanCode3"
        Me.ScanCode3.Width = 90
        '
        'FlowLayoutPanel38
        '
        Me.FlowLayoutPanel38.AutoSize = True
        Me.FlowLayoutPanel38.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel38.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel38.Controls.Add(Me.picOwner)
        Me.FlowLayoutPanel38.Controls.Add(Me.bAddLocation)
        Me.FlowLayoutPanel38.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel38.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel38.Name = "FlowLayoutPanel38"
        Me.FlowLayoutPanel38.Size = New System.Drawing.Size(56, 173)
        Me.FlowLayoutPanel38.TabIndex = 6
        '
        'picOwner
        '
        Me.picOwner.BackColor = System.Drawing.Color.Transparent
        Me.picOwner.Image = CType(resources.GetObject("picOwner.Image"), System.Drawing.Image)
        Me.picOwner.Location = New System.Drawing.Point(1, 1)
        Me.picOwner.Margin = New System.Windows.Forms.Padding(1)
        Me.picOwner.Name = "picOwner"
        Me.picOwner.Size = New System.Drawing.Size(50, 50)
        Me.picOwner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOwner.TabIndex = 0
        Me.picOwner.TabStop = False
        '
        'bAddLocation
        '
        Me.bAddLocation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddLocation.Image = CType(resources.GetObject("bAddLocation.Image"), System.Drawing.Image)
        Me.bAddLocation.Location = New System.Drawing.Point(1, 53)
        Me.bAddLocation.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddLocation.Name = "bAddLocation"
        Me.bAddLocation.Size = New System.Drawing.Size(50, 28)
        Me.bAddLocation.TabIndex = 63
        Me.bAddLocation.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.GridStores)
        Me.GroupBox6.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox6.Location = New System.Drawing.Point(128, 87)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.GroupBox6.Size = New System.Drawing.Size(177, 100)
        Me.GroupBox6.TabIndex = 42
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Stores"
        Me.GroupBox6.Visible = False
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridStores.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridStores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridStores.Location = New System.Drawing.Point(62, 17)
        Me.GridStores.MultiSelect = False
        Me.GridStores.Name = "GridStores"
        Me.GridStores.RowHeadersVisible = False
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(2)
        Me.GridStores.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridStores.RowTemplate.Height = 30
        Me.GridStores.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridStores.Size = New System.Drawing.Size(109, 77)
        Me.GridStores.TabIndex = 9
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
        Me.colRemove1.Width = 30
        '
        'colAddToBasket1
        '
        Me.colAddToBasket1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddToBasket1.HeaderText = ""
        Me.colAddToBasket1.Name = "colAddToBasket1"
        Me.colAddToBasket1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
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
        Me.FlowLayoutPanel1.Controls.Add(Me.picStore)
        Me.FlowLayoutPanel1.Controls.Add(Me.bAddStore)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(56, 77)
        Me.FlowLayoutPanel1.TabIndex = 7
        '
        'picStore
        '
        Me.picStore.BackColor = System.Drawing.Color.Transparent
        Me.picStore.Image = CType(resources.GetObject("picStore.Image"), System.Drawing.Image)
        Me.picStore.Location = New System.Drawing.Point(1, 1)
        Me.picStore.Margin = New System.Windows.Forms.Padding(1)
        Me.picStore.Name = "picStore"
        Me.picStore.Size = New System.Drawing.Size(50, 50)
        Me.picStore.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStore.TabIndex = 0
        Me.picStore.TabStop = False
        '
        'bAddStore
        '
        Me.bAddStore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddStore.Image = CType(resources.GetObject("bAddStore.Image"), System.Drawing.Image)
        Me.bAddStore.Location = New System.Drawing.Point(1, 53)
        Me.bAddStore.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddStore.Name = "bAddStore"
        Me.bAddStore.Size = New System.Drawing.Size(50, 28)
        Me.bAddStore.TabIndex = 63
        Me.bAddStore.UseVisualStyleBackColor = True
        '
        'tAddress
        '
        Me.tAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tAddress.Location = New System.Drawing.Point(62, 17)
        Me.tAddress.Multiline = True
        Me.tAddress.Name = "tAddress"
        Me.tAddress.ReadOnly = True
        Me.tAddress.Size = New System.Drawing.Size(205, 204)
        Me.tAddress.TabIndex = 44
        '
        'groupSalesReps
        '
        Me.groupSalesReps.Controls.Add(Me.GridSalesReps)
        Me.groupSalesReps.Controls.Add(Me.FlowLayoutPanel3)
        Me.groupSalesReps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupSalesReps.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.groupSalesReps.Location = New System.Drawing.Point(3, 3)
        Me.groupSalesReps.Name = "groupSalesReps"
        Me.groupSalesReps.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.groupSalesReps.Size = New System.Drawing.Size(929, 196)
        Me.groupSalesReps.TabIndex = 51
        Me.groupSalesReps.TabStop = False
        Me.groupSalesReps.Text = "Sales Reps."
        '
        'GridSalesReps
        '
        Me.GridSalesReps.AllowSort = True
        Me.GridSalesReps.AllowUserToAddRows = False
        Me.GridSalesReps.AllowUserToDeleteRows = False
        Me.GridSalesReps.AllowUserToResizeRows = False
        Me.GridSalesReps.ColDataProperty = CType(resources.GetObject("GridSalesReps.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.GridSalesReps.ColDataType = CType(resources.GetObject("GridSalesReps.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.GridSalesReps.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridSalesReps.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID7, Me.colRemove7, Me.colAddToBasket7, Me.colPerson7, Me.colShow7, Me.Person_Name7, Me.Person_Phones7, Me.Person_Emails7})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridSalesReps.DefaultCellStyle = DataGridViewCellStyle5
        Me.GridSalesReps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSalesReps.Location = New System.Drawing.Point(62, 17)
        Me.GridSalesReps.MultiSelect = False
        Me.GridSalesReps.Name = "GridSalesReps"
        Me.GridSalesReps.RowHeadersVisible = False
        DataGridViewCellStyle8.Padding = New System.Windows.Forms.Padding(2)
        Me.GridSalesReps.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.GridSalesReps.RowTemplate.Height = 30
        Me.GridSalesReps.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridSalesReps.Size = New System.Drawing.Size(861, 173)
        Me.GridSalesReps.TabIndex = 65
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
        'colAddToBasket7
        '
        Me.colAddToBasket7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddToBasket7.HeaderText = ""
        Me.colAddToBasket7.Name = "colAddToBasket7"
        Me.colAddToBasket7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAddToBasket7.Width = 30
        '
        'colPerson7
        '
        Me.colPerson7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colPerson7.HeaderText = ""
        Me.colPerson7.Name = "colPerson7"
        Me.colPerson7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colPerson7.Width = 30
        '
        'colShow7
        '
        Me.colShow7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colShow7.HeaderText = ""
        Me.colShow7.Name = "colShow7"
        Me.colShow7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colShow7.Width = 30
        '
        'Person_Name7
        '
        Me.Person_Name7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Person_Name7.HeaderText = "Name"
        Me.Person_Name7.Name = "Person_Name7"
        Me.Person_Name7.Width = 66
        '
        'Person_Phones7
        '
        Me.Person_Phones7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Person_Phones7.HeaderText = "Phones"
        Me.Person_Phones7.Name = "Person_Phones7"
        Me.Person_Phones7.Width = 75
        '
        'Person_Emails7
        '
        Me.Person_Emails7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Person_Emails7.HeaderText = "Emails"
        Me.Person_Emails7.Name = "Person_Emails7"
        Me.Person_Emails7.Width = 71
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.AutoSize = True
        Me.FlowLayoutPanel3.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel3.Controls.Add(Me.PictureBox1)
        Me.FlowLayoutPanel3.Controls.Add(Me.Button5)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(56, 173)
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
        'Button5
        '
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(1, 53)
        Me.Button5.Margin = New System.Windows.Forms.Padding(1)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(50, 28)
        Me.Button5.TabIndex = 63
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'gridBusinessHours
        '
        Me.gridBusinessHours.AllowUserToAddRows = False
        Me.gridBusinessHours.AllowUserToDeleteRows = False
        Me.gridBusinessHours.AllowUserToResizeRows = False
        Me.gridBusinessHours.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridBusinessHours.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDay, Me.colOpen, Me.colClose})
        Me.gridBusinessHours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridBusinessHours.Location = New System.Drawing.Point(62, 17)
        Me.gridBusinessHours.Name = "gridBusinessHours"
        Me.gridBusinessHours.ReadOnly = True
        Me.gridBusinessHours.RowHeadersVisible = False
        Me.gridBusinessHours.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridBusinessHours.Size = New System.Drawing.Size(205, 254)
        Me.gridBusinessHours.TabIndex = 54
        '
        'colDay
        '
        Me.colDay.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDay.HeaderText = "Day"
        Me.colDay.Name = "colDay"
        Me.colDay.ReadOnly = True
        Me.colDay.Width = 53
        '
        'colOpen
        '
        Me.colOpen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colOpen.DefaultCellStyle = DataGridViewCellStyle9
        Me.colOpen.HeaderText = "Open"
        Me.colOpen.Name = "colOpen"
        Me.colOpen.ReadOnly = True
        Me.colOpen.Width = 62
        '
        'colClose
        '
        Me.colClose.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colClose.DefaultCellStyle = DataGridViewCellStyle10
        Me.colClose.HeaderText = "Closed"
        Me.colClose.Name = "colClose"
        Me.colClose.ReadOnly = True
        Me.colClose.Width = 72
        '
        'groupPhones
        '
        Me.groupPhones.Controls.Add(Me.GroupBox6)
        Me.groupPhones.Controls.Add(Me.GridPhones)
        Me.groupPhones.Controls.Add(Me.FlowLayoutPanel2)
        Me.groupPhones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupPhones.Location = New System.Drawing.Point(3, 3)
        Me.groupPhones.Name = "groupPhones"
        Me.groupPhones.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.groupPhones.Size = New System.Drawing.Size(631, 277)
        Me.groupPhones.TabIndex = 59
        Me.groupPhones.TabStop = False
        Me.groupPhones.Text = "Phones"
        '
        'GridPhones
        '
        Me.GridPhones.AllowSort = True
        Me.GridPhones.AllowUserToAddRows = False
        Me.GridPhones.AllowUserToDeleteRows = False
        Me.GridPhones.AllowUserToResizeRows = False
        Me.GridPhones.ColDataProperty = CType(resources.GetObject("GridPhones.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.GridPhones.ColDataType = CType(resources.GetObject("GridPhones.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.GridPhones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridPhones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID4, Me.colRemove4, Me.colAddCopy4, Me.colEdit4, Me.colCall4, Me.Phone4, Me.Description4})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridPhones.DefaultCellStyle = DataGridViewCellStyle11
        Me.GridPhones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPhones.Location = New System.Drawing.Point(62, 17)
        Me.GridPhones.MultiSelect = False
        Me.GridPhones.Name = "GridPhones"
        Me.GridPhones.RowHeadersVisible = False
        DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(2)
        Me.GridPhones.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.GridPhones.RowTemplate.Height = 30
        Me.GridPhones.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridPhones.Size = New System.Drawing.Size(563, 254)
        Me.GridPhones.TabIndex = 64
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
        'colCall4
        '
        Me.colCall4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colCall4.HeaderText = ""
        Me.colCall4.Name = "colCall4"
        Me.colCall4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colCall4.Width = 30
        '
        'Phone4
        '
        Me.Phone4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Phone4.HeaderText = "Number"
        Me.Phone4.Name = "Phone4"
        Me.Phone4.Width = 77
        '
        'Description4
        '
        Me.Description4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Description4.HeaderText = "Description"
        Me.Description4.Name = "Description4"
        Me.Description4.Width = 95
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel2.Controls.Add(Me.PictureBox2)
        Me.FlowLayoutPanel2.Controls.Add(Me.bAddPhone)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(56, 254)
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
        'bAddPhone
        '
        Me.bAddPhone.BackgroundImage = My.Resources.Resources.Gradient
        Me.bAddPhone.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddPhone.Image = CType(resources.GetObject("bAddPhone.Image"), System.Drawing.Image)
        Me.bAddPhone.Location = New System.Drawing.Point(1, 53)
        Me.bAddPhone.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddPhone.Name = "bAddPhone"
        Me.bAddPhone.Size = New System.Drawing.Size(50, 28)
        Me.bAddPhone.TabIndex = 62
        Me.bAddPhone.UseVisualStyleBackColor = True
        '
        'groupEmails
        '
        Me.groupEmails.Controls.Add(Me.GridEmails)
        Me.groupEmails.Controls.Add(Me.FlowLayoutPanel4)
        Me.groupEmails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupEmails.Location = New System.Drawing.Point(3, 3)
        Me.groupEmails.Name = "groupEmails"
        Me.groupEmails.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.groupEmails.Size = New System.Drawing.Size(631, 279)
        Me.groupEmails.TabIndex = 60
        Me.groupEmails.TabStop = False
        Me.groupEmails.Text = "eMails"
        '
        'GridEmails
        '
        Me.GridEmails.AllowSort = True
        Me.GridEmails.AllowUserToAddRows = False
        Me.GridEmails.AllowUserToDeleteRows = False
        Me.GridEmails.AllowUserToResizeRows = False
        Me.GridEmails.ColDataProperty = CType(resources.GetObject("GridEmails.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.GridEmails.ColDataType = CType(resources.GetObject("GridEmails.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.GridEmails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridEmails.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID5, Me.colRemove5, Me.colAddCopy5, Me.colEdit5, Me.colSendEmail5, Me.Email5, Me.Description5})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridEmails.DefaultCellStyle = DataGridViewCellStyle6
        Me.GridEmails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEmails.Location = New System.Drawing.Point(62, 16)
        Me.GridEmails.MultiSelect = False
        Me.GridEmails.Name = "GridEmails"
        Me.GridEmails.RowHeadersVisible = False
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(2)
        Me.GridEmails.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.GridEmails.RowTemplate.Height = 30
        Me.GridEmails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridEmails.Size = New System.Drawing.Size(563, 257)
        Me.GridEmails.TabIndex = 65
        '
        'WorkUID5
        '
        Me.WorkUID5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID5.HeaderText = "WorkUID"
        Me.WorkUID5.Name = "WorkUID5"
        Me.WorkUID5.Visible = False
        '
        'colRemove5
        '
        Me.colRemove5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove5.HeaderText = ""
        Me.colRemove5.Name = "colRemove5"
        Me.colRemove5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove5.Width = 30
        '
        'colAddCopy5
        '
        Me.colAddCopy5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddCopy5.HeaderText = ""
        Me.colAddCopy5.Name = "colAddCopy5"
        Me.colAddCopy5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAddCopy5.Width = 30
        '
        'colEdit5
        '
        Me.colEdit5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit5.HeaderText = ""
        Me.colEdit5.Name = "colEdit5"
        Me.colEdit5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit5.Width = 30
        '
        'colSendEmail5
        '
        Me.colSendEmail5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colSendEmail5.HeaderText = ""
        Me.colSendEmail5.Name = "colSendEmail5"
        Me.colSendEmail5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colSendEmail5.Width = 30
        '
        'Email5
        '
        Me.Email5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Email5.HeaderText = "Email"
        Me.Email5.Name = "Email5"
        Me.Email5.Width = 64
        '
        'Description5
        '
        Me.Description5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Description5.HeaderText = "Description"
        Me.Description5.Name = "Description5"
        Me.Description5.Width = 95
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.AutoSize = True
        Me.FlowLayoutPanel4.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel4.Controls.Add(Me.PictureBox3)
        Me.FlowLayoutPanel4.Controls.Add(Me.bAddEmail)
        Me.FlowLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel4.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(6, 16)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(56, 257)
        Me.FlowLayoutPanel4.TabIndex = 7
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
        'bAddEmail
        '
        Me.bAddEmail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddEmail.Image = CType(resources.GetObject("bAddEmail.Image"), System.Drawing.Image)
        Me.bAddEmail.Location = New System.Drawing.Point(1, 53)
        Me.bAddEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddEmail.Name = "bAddEmail"
        Me.bAddEmail.Size = New System.Drawing.Size(50, 28)
        Me.bAddEmail.TabIndex = 63
        Me.bAddEmail.UseVisualStyleBackColor = True
        '
        'groupWebSites
        '
        Me.groupWebSites.Controls.Add(Me.GridWebSites)
        Me.groupWebSites.Controls.Add(Me.FlowLayoutPanel5)
        Me.groupWebSites.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupWebSites.Location = New System.Drawing.Point(3, 3)
        Me.groupWebSites.Name = "groupWebSites"
        Me.groupWebSites.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.groupWebSites.Size = New System.Drawing.Size(631, 279)
        Me.groupWebSites.TabIndex = 61
        Me.groupWebSites.TabStop = False
        Me.groupWebSites.Text = "Web Sites"
        '
        'GridWebSites
        '
        Me.GridWebSites.AllowSort = True
        Me.GridWebSites.AllowUserToAddRows = False
        Me.GridWebSites.AllowUserToDeleteRows = False
        Me.GridWebSites.AllowUserToResizeRows = False
        Me.GridWebSites.ColDataProperty = CType(resources.GetObject("GridWebSites.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.GridWebSites.ColDataType = CType(resources.GetObject("GridWebSites.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.GridWebSites.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridWebSites.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID6, Me.colRemove6, Me.colAddCopy6, Me.colEdit6, Me.colGoToWebSite6, Me.Address6, Me.Description6})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridWebSites.DefaultCellStyle = DataGridViewCellStyle12
        Me.GridWebSites.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridWebSites.Location = New System.Drawing.Point(62, 16)
        Me.GridWebSites.MultiSelect = False
        Me.GridWebSites.Name = "GridWebSites"
        Me.GridWebSites.RowHeadersVisible = False
        DataGridViewCellStyle13.Padding = New System.Windows.Forms.Padding(2)
        Me.GridWebSites.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.GridWebSites.RowTemplate.Height = 30
        Me.GridWebSites.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridWebSites.Size = New System.Drawing.Size(563, 257)
        Me.GridWebSites.TabIndex = 65
        '
        'WorkUID6
        '
        Me.WorkUID6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID6.HeaderText = "WorkUID"
        Me.WorkUID6.Name = "WorkUID6"
        Me.WorkUID6.Visible = False
        '
        'colRemove6
        '
        Me.colRemove6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove6.HeaderText = ""
        Me.colRemove6.Name = "colRemove6"
        Me.colRemove6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove6.Width = 30
        '
        'colAddCopy6
        '
        Me.colAddCopy6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddCopy6.HeaderText = ""
        Me.colAddCopy6.Name = "colAddCopy6"
        Me.colAddCopy6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAddCopy6.Width = 30
        '
        'colEdit6
        '
        Me.colEdit6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit6.HeaderText = ""
        Me.colEdit6.Name = "colEdit6"
        Me.colEdit6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit6.Width = 30
        '
        'colGoToWebSite6
        '
        Me.colGoToWebSite6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colGoToWebSite6.HeaderText = ""
        Me.colGoToWebSite6.Name = "colGoToWebSite6"
        Me.colGoToWebSite6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colGoToWebSite6.Width = 30
        '
        'Address6
        '
        Me.Address6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Address6.HeaderText = "Address"
        Me.Address6.Name = "Address6"
        Me.Address6.Width = 78
        '
        'Description6
        '
        Me.Description6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Description6.HeaderText = "Description"
        Me.Description6.Name = "Description6"
        Me.Description6.Width = 95
        '
        'FlowLayoutPanel5
        '
        Me.FlowLayoutPanel5.AutoSize = True
        Me.FlowLayoutPanel5.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel5.Controls.Add(Me.PictureBox4)
        Me.FlowLayoutPanel5.Controls.Add(Me.bAddWebSite)
        Me.FlowLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel5.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel5.Location = New System.Drawing.Point(6, 16)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.FlowLayoutPanel5.Size = New System.Drawing.Size(56, 257)
        Me.FlowLayoutPanel5.TabIndex = 7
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
        'bAddWebSite
        '
        Me.bAddWebSite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddWebSite.Image = CType(resources.GetObject("bAddWebSite.Image"), System.Drawing.Image)
        Me.bAddWebSite.Location = New System.Drawing.Point(1, 53)
        Me.bAddWebSite.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddWebSite.Name = "bAddWebSite"
        Me.bAddWebSite.Size = New System.Drawing.Size(50, 28)
        Me.bAddWebSite.TabIndex = 63
        Me.bAddWebSite.UseVisualStyleBackColor = True
        '
        'tabRepsMansProdLists
        '
        Me.tabRepsMansProdLists.Controls.Add(Me.tabSalesReps)
        Me.tabRepsMansProdLists.Controls.Add(Me.tabLocations)
        Me.tabRepsMansProdLists.Controls.Add(Me.tabInvoiceTemplates)
        Me.tabRepsMansProdLists.Controls.Add(Me.tabPaymentMethods)
        Me.tabRepsMansProdLists.Controls.Add(Me.tabShippingServices)
        Me.tabRepsMansProdLists.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabRepsMansProdLists.Location = New System.Drawing.Point(3, 3)
        Me.tabRepsMansProdLists.Name = "tabRepsMansProdLists"
        Me.tabRepsMansProdLists.SelectedIndex = 0
        Me.tabRepsMansProdLists.Size = New System.Drawing.Size(943, 230)
        Me.tabRepsMansProdLists.TabIndex = 70
        '
        'tabSalesReps
        '
        Me.tabSalesReps.BackColor = System.Drawing.Color.Transparent
        Me.tabSalesReps.Controls.Add(Me.groupSalesReps)
        Me.tabSalesReps.Location = New System.Drawing.Point(4, 24)
        Me.tabSalesReps.Name = "tabSalesReps"
        Me.tabSalesReps.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSalesReps.Size = New System.Drawing.Size(935, 202)
        Me.tabSalesReps.TabIndex = 0
        Me.tabSalesReps.Text = "Sales Reps."
        Me.tabSalesReps.UseVisualStyleBackColor = True
        '
        'tabLocations
        '
        Me.tabLocations.BackColor = System.Drawing.Color.Transparent
        Me.tabLocations.Controls.Add(Me.groupLocations)
        Me.tabLocations.Location = New System.Drawing.Point(4, 24)
        Me.tabLocations.Name = "tabLocations"
        Me.tabLocations.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLocations.Size = New System.Drawing.Size(935, 202)
        Me.tabLocations.TabIndex = 1
        Me.tabLocations.Text = "Locations"
        Me.tabLocations.UseVisualStyleBackColor = True
        '
        'tabInvoiceTemplates
        '
        Me.tabInvoiceTemplates.BackColor = System.Drawing.Color.Transparent
        Me.tabInvoiceTemplates.Controls.Add(Me.groupInvoiceTemplates)
        Me.tabInvoiceTemplates.Location = New System.Drawing.Point(4, 24)
        Me.tabInvoiceTemplates.Name = "tabInvoiceTemplates"
        Me.tabInvoiceTemplates.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInvoiceTemplates.Size = New System.Drawing.Size(935, 202)
        Me.tabInvoiceTemplates.TabIndex = 3
        Me.tabInvoiceTemplates.Text = "Invoice Templates"
        Me.tabInvoiceTemplates.UseVisualStyleBackColor = True
        '
        'groupInvoiceTemplates
        '
        Me.groupInvoiceTemplates.Controls.Add(Me.gridInvoiceTemplates)
        Me.groupInvoiceTemplates.Controls.Add(Me.Panel1)
        Me.groupInvoiceTemplates.Controls.Add(Me.FlowLayoutPanel9)
        Me.groupInvoiceTemplates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupInvoiceTemplates.Location = New System.Drawing.Point(3, 3)
        Me.groupInvoiceTemplates.Name = "groupInvoiceTemplates"
        Me.groupInvoiceTemplates.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.groupInvoiceTemplates.Size = New System.Drawing.Size(929, 196)
        Me.groupInvoiceTemplates.TabIndex = 71
        Me.groupInvoiceTemplates.TabStop = False
        Me.groupInvoiceTemplates.Text = "Invoice Templates"
        '
        'gridInvoiceTemplates
        '
        Me.gridInvoiceTemplates.AllowSort = True
        Me.gridInvoiceTemplates.AllowUserToAddRows = False
        Me.gridInvoiceTemplates.AllowUserToDeleteRows = False
        Me.gridInvoiceTemplates.AllowUserToResizeRows = False
        Me.gridInvoiceTemplates.ColDataProperty = CType(resources.GetObject("gridInvoiceTemplates.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridInvoiceTemplates.ColDataType = CType(resources.GetObject("gridInvoiceTemplates.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridInvoiceTemplates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridInvoiceTemplates.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID9, Me.colRemove, Me.colEdit, Me.colPrint, Me.DataGridViewTextBoxColumn2, Me.colDefaultPrinter, Me.colMarginTop, Me.colMarginBottom, Me.colMarginLeft, Me.colMarginRight})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridInvoiceTemplates.DefaultCellStyle = DataGridViewCellStyle15
        Me.gridInvoiceTemplates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridInvoiceTemplates.Location = New System.Drawing.Point(62, 16)
        Me.gridInvoiceTemplates.MultiSelect = False
        Me.gridInvoiceTemplates.Name = "gridInvoiceTemplates"
        Me.gridInvoiceTemplates.RowHeadersVisible = False
        DataGridViewCellStyle16.Padding = New System.Windows.Forms.Padding(2)
        Me.gridInvoiceTemplates.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.gridInvoiceTemplates.RowTemplate.Height = 30
        Me.gridInvoiceTemplates.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridInvoiceTemplates.Size = New System.Drawing.Size(861, 139)
        Me.gridInvoiceTemplates.TabIndex = 72
        '
        'WorkUID9
        '
        Me.WorkUID9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID9.HeaderText = "WorkUID"
        Me.WorkUID9.Name = "WorkUID9"
        Me.WorkUID9.Visible = False
        '
        'colRemove
        '
        Me.colRemove.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove.HeaderText = ""
        Me.colRemove.Name = "colRemove"
        Me.colRemove.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove.Width = 30
        '
        'colEdit
        '
        Me.colEdit.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit.HeaderText = ""
        Me.colEdit.Name = "colEdit"
        Me.colEdit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit.Width = 30
        '
        'colPrint
        '
        Me.colPrint.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colPrint.HeaderText = ""
        Me.colPrint.Name = "colPrint"
        Me.colPrint.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colPrint.Width = 30
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 66
        '
        'colDefaultPrinter
        '
        Me.colDefaultPrinter.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDefaultPrinter.HeaderText = "Printer"
        Me.colDefaultPrinter.Name = "colDefaultPrinter"
        Me.colDefaultPrinter.Width = 68
        '
        'colMarginTop
        '
        Me.colMarginTop.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colMarginTop.HeaderText = "Top"
        Me.colMarginTop.Name = "colMarginTop"
        Me.colMarginTop.Width = 52
        '
        'colMarginBottom
        '
        Me.colMarginBottom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colMarginBottom.HeaderText = "Bottom"
        Me.colMarginBottom.Name = "colMarginBottom"
        Me.colMarginBottom.Width = 71
        '
        'colMarginLeft
        '
        Me.colMarginLeft.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colMarginLeft.HeaderText = "Left"
        Me.colMarginLeft.Name = "colMarginLeft"
        Me.colMarginLeft.Width = 52
        '
        'colMarginRight
        '
        Me.colMarginRight.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colMarginRight.HeaderText = "Right"
        Me.colMarginRight.Name = "colMarginRight"
        Me.colMarginRight.Width = 61
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.bEditStoreSetInvoiceDefault)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.comboDefaultInvoiceTemplate)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(62, 155)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(861, 35)
        Me.Panel1.TabIndex = 73
        '
        'bEditStoreSetInvoiceDefault
        '
        Me.bEditStoreSetInvoiceDefault.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEditStoreSetInvoiceDefault.Image = CType(resources.GetObject("bEditStoreSetInvoiceDefault.Image"), System.Drawing.Image)
        Me.bEditStoreSetInvoiceDefault.Location = New System.Drawing.Point(239, 6)
        Me.bEditStoreSetInvoiceDefault.Margin = New System.Windows.Forms.Padding(0)
        Me.bEditStoreSetInvoiceDefault.Name = "bEditStoreSetInvoiceDefault"
        Me.bEditStoreSetInvoiceDefault.Size = New System.Drawing.Size(26, 26)
        Me.bEditStoreSetInvoiceDefault.TabIndex = 66
        Me.bEditStoreSetInvoiceDefault.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(268, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 15)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Default"
        '
        'comboDefaultInvoiceTemplate
        '
        Me.comboDefaultInvoiceTemplate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboDefaultInvoiceTemplate.FormattingEnabled = True
        Me.comboDefaultInvoiceTemplate.Location = New System.Drawing.Point(3, 6)
        Me.comboDefaultInvoiceTemplate.Name = "comboDefaultInvoiceTemplate"
        Me.comboDefaultInvoiceTemplate.Size = New System.Drawing.Size(233, 23)
        Me.comboDefaultInvoiceTemplate.TabIndex = 0
        '
        'FlowLayoutPanel9
        '
        Me.FlowLayoutPanel9.AutoSize = True
        Me.FlowLayoutPanel9.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel9.Controls.Add(Me.PictureBox8)
        Me.FlowLayoutPanel9.Controls.Add(Me.bAddInvoiceTemplate)
        Me.FlowLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel9.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel9.Location = New System.Drawing.Point(6, 16)
        Me.FlowLayoutPanel9.Name = "FlowLayoutPanel9"
        Me.FlowLayoutPanel9.Size = New System.Drawing.Size(56, 174)
        Me.FlowLayoutPanel9.TabIndex = 71
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox8.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 0
        Me.PictureBox8.TabStop = False
        '
        'bAddInvoiceTemplate
        '
        Me.bAddInvoiceTemplate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddInvoiceTemplate.Image = CType(resources.GetObject("bAddInvoiceTemplate.Image"), System.Drawing.Image)
        Me.bAddInvoiceTemplate.Location = New System.Drawing.Point(1, 53)
        Me.bAddInvoiceTemplate.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddInvoiceTemplate.Name = "bAddInvoiceTemplate"
        Me.bAddInvoiceTemplate.Size = New System.Drawing.Size(50, 28)
        Me.bAddInvoiceTemplate.TabIndex = 63
        Me.bAddInvoiceTemplate.UseVisualStyleBackColor = True
        '
        'tabPaymentMethods
        '
        Me.tabPaymentMethods.Controls.Add(Me.GroupBox1)
        Me.tabPaymentMethods.Location = New System.Drawing.Point(4, 24)
        Me.tabPaymentMethods.Name = "tabPaymentMethods"
        Me.tabPaymentMethods.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPaymentMethods.Size = New System.Drawing.Size(935, 202)
        Me.tabPaymentMethods.TabIndex = 4
        Me.tabPaymentMethods.Text = "Payment Methods"
        Me.tabPaymentMethods.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.bEditStoreDefaultPaymentMethod)
        Me.GroupBox1.Controls.Add(Me.comboDefaultPaymentMethod)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.listPaymentMethods)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel10)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(929, 196)
        Me.GroupBox1.TabIndex = 64
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Payment Methods"
        '
        'bEditStoreDefaultPaymentMethod
        '
        Me.bEditStoreDefaultPaymentMethod.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEditStoreDefaultPaymentMethod.Image = CType(resources.GetObject("bEditStoreDefaultPaymentMethod.Image"), System.Drawing.Image)
        Me.bEditStoreDefaultPaymentMethod.Location = New System.Drawing.Point(237, 17)
        Me.bEditStoreDefaultPaymentMethod.Margin = New System.Windows.Forms.Padding(0)
        Me.bEditStoreDefaultPaymentMethod.Name = "bEditStoreDefaultPaymentMethod"
        Me.bEditStoreDefaultPaymentMethod.Size = New System.Drawing.Size(26, 26)
        Me.bEditStoreDefaultPaymentMethod.TabIndex = 64
        Me.bEditStoreDefaultPaymentMethod.UseVisualStyleBackColor = True
        '
        'comboDefaultPaymentMethod
        '
        Me.comboDefaultPaymentMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboDefaultPaymentMethod.FormattingEnabled = True
        Me.comboDefaultPaymentMethod.Location = New System.Drawing.Point(360, 20)
        Me.comboDefaultPaymentMethod.Name = "comboDefaultPaymentMethod"
        Me.comboDefaultPaymentMethod.Size = New System.Drawing.Size(158, 23)
        Me.comboDefaultPaymentMethod.TabIndex = 58
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(266, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 15)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Default"
        '
        'listPaymentMethods
        '
        Me.listPaymentMethods.Dock = System.Windows.Forms.DockStyle.Left
        Me.listPaymentMethods.FormattingEnabled = True
        Me.listPaymentMethods.ItemHeight = 15
        Me.listPaymentMethods.Location = New System.Drawing.Point(62, 16)
        Me.listPaymentMethods.Name = "listPaymentMethods"
        Me.listPaymentMethods.Size = New System.Drawing.Size(172, 174)
        Me.listPaymentMethods.TabIndex = 56
        '
        'FlowLayoutPanel10
        '
        Me.FlowLayoutPanel10.AutoSize = True
        Me.FlowLayoutPanel10.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel10.Controls.Add(Me.PictureBox9)
        Me.FlowLayoutPanel10.Controls.Add(Me.bEditPaymentMethods)
        Me.FlowLayoutPanel10.Controls.Add(Me.Button1)
        Me.FlowLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel10.Location = New System.Drawing.Point(6, 16)
        Me.FlowLayoutPanel10.Name = "FlowLayoutPanel10"
        Me.FlowLayoutPanel10.Size = New System.Drawing.Size(56, 174)
        Me.FlowLayoutPanel10.TabIndex = 55
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox9.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 0
        Me.PictureBox9.TabStop = False
        '
        'bEditPaymentMethods
        '
        Me.bEditPaymentMethods.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEditPaymentMethods.Image = CType(resources.GetObject("bEditPaymentMethods.Image"), System.Drawing.Image)
        Me.bEditPaymentMethods.Location = New System.Drawing.Point(0, 52)
        Me.bEditPaymentMethods.Margin = New System.Windows.Forms.Padding(0)
        Me.bEditPaymentMethods.Name = "bEditPaymentMethods"
        Me.bEditPaymentMethods.Size = New System.Drawing.Size(50, 28)
        Me.bEditPaymentMethods.TabIndex = 63
        Me.bEditPaymentMethods.UseVisualStyleBackColor = True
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
        Me.Button1.TabIndex = 65
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'tabShippingServices
        '
        Me.tabShippingServices.Controls.Add(Me.GroupBox2)
        Me.tabShippingServices.Location = New System.Drawing.Point(4, 24)
        Me.tabShippingServices.Name = "tabShippingServices"
        Me.tabShippingServices.Padding = New System.Windows.Forms.Padding(3)
        Me.tabShippingServices.Size = New System.Drawing.Size(935, 202)
        Me.tabShippingServices.TabIndex = 5
        Me.tabShippingServices.Text = "Shipping Services"
        Me.tabShippingServices.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.bEditStoreDefaultShippingService)
        Me.GroupBox2.Controls.Add(Me.comboDefaultShippingService)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.listShippingServices)
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel11)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.GroupBox2.Size = New System.Drawing.Size(929, 196)
        Me.GroupBox2.TabIndex = 65
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Shipping Services"
        '
        'bEditStoreDefaultShippingService
        '
        Me.bEditStoreDefaultShippingService.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEditStoreDefaultShippingService.Image = CType(resources.GetObject("bEditStoreDefaultShippingService.Image"), System.Drawing.Image)
        Me.bEditStoreDefaultShippingService.Location = New System.Drawing.Point(237, 17)
        Me.bEditStoreDefaultShippingService.Margin = New System.Windows.Forms.Padding(0)
        Me.bEditStoreDefaultShippingService.Name = "bEditStoreDefaultShippingService"
        Me.bEditStoreDefaultShippingService.Size = New System.Drawing.Size(26, 26)
        Me.bEditStoreDefaultShippingService.TabIndex = 64
        Me.bEditStoreDefaultShippingService.UseVisualStyleBackColor = True
        '
        'comboDefaultShippingService
        '
        Me.comboDefaultShippingService.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboDefaultShippingService.FormattingEnabled = True
        Me.comboDefaultShippingService.Location = New System.Drawing.Point(360, 20)
        Me.comboDefaultShippingService.Name = "comboDefaultShippingService"
        Me.comboDefaultShippingService.Size = New System.Drawing.Size(158, 23)
        Me.comboDefaultShippingService.TabIndex = 58
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(266, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 15)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Default"
        '
        'listShippingServices
        '
        Me.listShippingServices.Dock = System.Windows.Forms.DockStyle.Left
        Me.listShippingServices.FormattingEnabled = True
        Me.listShippingServices.ItemHeight = 15
        Me.listShippingServices.Location = New System.Drawing.Point(62, 16)
        Me.listShippingServices.Name = "listShippingServices"
        Me.listShippingServices.Size = New System.Drawing.Size(172, 174)
        Me.listShippingServices.TabIndex = 56
        '
        'FlowLayoutPanel11
        '
        Me.FlowLayoutPanel11.AutoSize = True
        Me.FlowLayoutPanel11.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel11.Controls.Add(Me.PictureBox10)
        Me.FlowLayoutPanel11.Controls.Add(Me.bEditStoreShippingServices)
        Me.FlowLayoutPanel11.Controls.Add(Me.Button3)
        Me.FlowLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel11.Location = New System.Drawing.Point(6, 16)
        Me.FlowLayoutPanel11.Name = "FlowLayoutPanel11"
        Me.FlowLayoutPanel11.Size = New System.Drawing.Size(56, 174)
        Me.FlowLayoutPanel11.TabIndex = 55
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox10.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 0
        Me.PictureBox10.TabStop = False
        '
        'bEditStoreShippingServices
        '
        Me.bEditStoreShippingServices.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEditStoreShippingServices.Image = CType(resources.GetObject("bEditStoreShippingServices.Image"), System.Drawing.Image)
        Me.bEditStoreShippingServices.Location = New System.Drawing.Point(0, 52)
        Me.bEditStoreShippingServices.Margin = New System.Windows.Forms.Padding(0)
        Me.bEditStoreShippingServices.Name = "bEditStoreShippingServices"
        Me.bEditStoreShippingServices.Size = New System.Drawing.Size(50, 28)
        Me.bEditStoreShippingServices.TabIndex = 63
        Me.bEditStoreShippingServices.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.Enabled = False
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(0, 80)
        Me.Button3.Margin = New System.Windows.Forms.Padding(0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(26, 26)
        Me.Button3.TabIndex = 65
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'groupAddress
        '
        Me.groupAddress.Controls.Add(Me.tAddress)
        Me.groupAddress.Controls.Add(Me.Panel2)
        Me.groupAddress.Controls.Add(Me.FlowLayoutPanel6)
        Me.groupAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupAddress.Location = New System.Drawing.Point(3, 3)
        Me.groupAddress.Name = "groupAddress"
        Me.groupAddress.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.groupAddress.Size = New System.Drawing.Size(273, 277)
        Me.groupAddress.TabIndex = 62
        Me.groupAddress.TabStop = False
        Me.groupAddress.Text = "Address"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lDefaultLocation)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(62, 221)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel2.Size = New System.Drawing.Size(205, 50)
        Me.Panel2.TabIndex = 46
        '
        'lDefaultLocation
        '
        Me.lDefaultLocation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lDefaultLocation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDefaultLocation.Location = New System.Drawing.Point(3, 18)
        Me.lDefaultLocation.Name = "lDefaultLocation"
        Me.lDefaultLocation.Size = New System.Drawing.Size(199, 29)
        Me.lDefaultLocation.TabIndex = 1
        Me.lDefaultLocation.Text = "lDefaultLocation"
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(199, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Default location:"
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.AutoSize = True
        Me.FlowLayoutPanel6.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel6.Controls.Add(Me.PictureBox5)
        Me.FlowLayoutPanel6.Controls.Add(Me.bAddressEdit)
        Me.FlowLayoutPanel6.Controls.Add(Me.Button7)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(56, 254)
        Me.FlowLayoutPanel6.TabIndex = 45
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
        'bAddressEdit
        '
        Me.bAddressEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddressEdit.Image = CType(resources.GetObject("bAddressEdit.Image"), System.Drawing.Image)
        Me.bAddressEdit.Location = New System.Drawing.Point(0, 52)
        Me.bAddressEdit.Margin = New System.Windows.Forms.Padding(0)
        Me.bAddressEdit.Name = "bAddressEdit"
        Me.bAddressEdit.Size = New System.Drawing.Size(50, 28)
        Me.bAddressEdit.TabIndex = 63
        Me.bAddressEdit.UseVisualStyleBackColor = True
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
        'groupBusinessHours
        '
        Me.groupBusinessHours.Controls.Add(Me.gridBusinessHours)
        Me.groupBusinessHours.Controls.Add(Me.FlowLayoutPanel7)
        Me.groupBusinessHours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupBusinessHours.Location = New System.Drawing.Point(3, 3)
        Me.groupBusinessHours.Name = "groupBusinessHours"
        Me.groupBusinessHours.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.groupBusinessHours.Size = New System.Drawing.Size(273, 277)
        Me.groupBusinessHours.TabIndex = 63
        Me.groupBusinessHours.TabStop = False
        Me.groupBusinessHours.Text = "Business Hours"
        '
        'FlowLayoutPanel7
        '
        Me.FlowLayoutPanel7.AutoSize = True
        Me.FlowLayoutPanel7.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel7.Controls.Add(Me.PictureBox6)
        Me.FlowLayoutPanel7.Controls.Add(Me.bBusinessHours)
        Me.FlowLayoutPanel7.Controls.Add(Me.Button8)
        Me.FlowLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel7.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        Me.FlowLayoutPanel7.Size = New System.Drawing.Size(56, 254)
        Me.FlowLayoutPanel7.TabIndex = 55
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
        'bBusinessHours
        '
        Me.bBusinessHours.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bBusinessHours.Image = CType(resources.GetObject("bBusinessHours.Image"), System.Drawing.Image)
        Me.bBusinessHours.Location = New System.Drawing.Point(0, 52)
        Me.bBusinessHours.Margin = New System.Windows.Forms.Padding(0)
        Me.bBusinessHours.Name = "bBusinessHours"
        Me.bBusinessHours.Size = New System.Drawing.Size(50, 28)
        Me.bBusinessHours.TabIndex = 63
        Me.bBusinessHours.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button8.Enabled = False
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(0, 80)
        Me.Button8.Margin = New System.Windows.Forms.Padding(0)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(26, 26)
        Me.Button8.TabIndex = 65
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Visible = False
        '
        'splitManagementStores6
        '
        Me.splitManagementStores6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitManagementStores6.Location = New System.Drawing.Point(0, 3)
        Me.splitManagementStores6.Name = "splitManagementStores6"
        Me.splitManagementStores6.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitManagementStores6.Panel1
        '
        Me.splitManagementStores6.Panel1.Controls.Add(Me.splitManagementStores2)
        Me.splitManagementStores6.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        '
        'splitManagementStores6.Panel2
        '
        Me.splitManagementStores6.Panel2.Controls.Add(Me.tabRepsMansProdLists)
        Me.splitManagementStores6.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.splitManagementStores6.Size = New System.Drawing.Size(949, 561)
        Me.splitManagementStores6.SplitterDistance = 320
        Me.splitManagementStores6.SplitterWidth = 5
        Me.splitManagementStores6.TabIndex = 68
        '
        'splitManagementStores2
        '
        Me.splitManagementStores2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitManagementStores2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitManagementStores2.Location = New System.Drawing.Point(0, 0)
        Me.splitManagementStores2.Name = "splitManagementStores2"
        '
        'splitManagementStores2.Panel1
        '
        Me.splitManagementStores2.Panel1.Controls.Add(Me.tabAddressBusinessHours)
        Me.splitManagementStores2.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'splitManagementStores2.Panel2
        '
        Me.splitManagementStores2.Panel2.Controls.Add(Me.tabContacts)
        Me.splitManagementStores2.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.splitManagementStores2.Size = New System.Drawing.Size(949, 317)
        Me.splitManagementStores2.SplitterDistance = 293
        Me.splitManagementStores2.SplitterWidth = 5
        Me.splitManagementStores2.TabIndex = 67
        '
        'tabAddressBusinessHours
        '
        Me.tabAddressBusinessHours.Controls.Add(Me.tabAddress)
        Me.tabAddressBusinessHours.Controls.Add(Me.tabBusinessHours)
        Me.tabAddressBusinessHours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAddressBusinessHours.Location = New System.Drawing.Point(3, 3)
        Me.tabAddressBusinessHours.Name = "tabAddressBusinessHours"
        Me.tabAddressBusinessHours.SelectedIndex = 0
        Me.tabAddressBusinessHours.Size = New System.Drawing.Size(287, 311)
        Me.tabAddressBusinessHours.TabIndex = 67
        '
        'tabAddress
        '
        Me.tabAddress.BackColor = System.Drawing.Color.Transparent
        Me.tabAddress.Controls.Add(Me.groupAddress)
        Me.tabAddress.Location = New System.Drawing.Point(4, 24)
        Me.tabAddress.Name = "tabAddress"
        Me.tabAddress.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAddress.Size = New System.Drawing.Size(279, 283)
        Me.tabAddress.TabIndex = 0
        Me.tabAddress.Text = "Address"
        Me.tabAddress.UseVisualStyleBackColor = True
        '
        'tabBusinessHours
        '
        Me.tabBusinessHours.BackColor = System.Drawing.Color.Transparent
        Me.tabBusinessHours.Controls.Add(Me.groupBusinessHours)
        Me.tabBusinessHours.Location = New System.Drawing.Point(4, 24)
        Me.tabBusinessHours.Name = "tabBusinessHours"
        Me.tabBusinessHours.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBusinessHours.Size = New System.Drawing.Size(279, 283)
        Me.tabBusinessHours.TabIndex = 1
        Me.tabBusinessHours.Text = "Business Hours"
        Me.tabBusinessHours.UseVisualStyleBackColor = True
        '
        'tabContacts
        '
        Me.tabContacts.Controls.Add(Me.tabPhones)
        Me.tabContacts.Controls.Add(Me.tabEmails)
        Me.tabContacts.Controls.Add(Me.tabWebSites)
        Me.tabContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabContacts.Location = New System.Drawing.Point(3, 3)
        Me.tabContacts.Name = "tabContacts"
        Me.tabContacts.SelectedIndex = 0
        Me.tabContacts.Size = New System.Drawing.Size(645, 311)
        Me.tabContacts.TabIndex = 63
        '
        'tabPhones
        '
        Me.tabPhones.BackColor = System.Drawing.Color.Transparent
        Me.tabPhones.Controls.Add(Me.groupPhones)
        Me.tabPhones.Location = New System.Drawing.Point(4, 24)
        Me.tabPhones.Name = "tabPhones"
        Me.tabPhones.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPhones.Size = New System.Drawing.Size(637, 283)
        Me.tabPhones.TabIndex = 0
        Me.tabPhones.Text = "Phones"
        Me.tabPhones.UseVisualStyleBackColor = True
        '
        'tabEmails
        '
        Me.tabEmails.BackColor = System.Drawing.Color.Transparent
        Me.tabEmails.Controls.Add(Me.groupEmails)
        Me.tabEmails.Location = New System.Drawing.Point(4, 24)
        Me.tabEmails.Name = "tabEmails"
        Me.tabEmails.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEmails.Size = New System.Drawing.Size(637, 283)
        Me.tabEmails.TabIndex = 1
        Me.tabEmails.Text = "eMails"
        Me.tabEmails.UseVisualStyleBackColor = True
        '
        'tabWebSites
        '
        Me.tabWebSites.BackColor = System.Drawing.Color.Transparent
        Me.tabWebSites.Controls.Add(Me.groupWebSites)
        Me.tabWebSites.Location = New System.Drawing.Point(4, 24)
        Me.tabWebSites.Name = "tabWebSites"
        Me.tabWebSites.Padding = New System.Windows.Forms.Padding(3)
        Me.tabWebSites.Size = New System.Drawing.Size(637, 283)
        Me.tabWebSites.TabIndex = 2
        Me.tabWebSites.Text = "Web Sites"
        Me.tabWebSites.UseVisualStyleBackColor = True
        '
        'ButtonColumn1
        '
        Me.ButtonColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ButtonColumn1.FillWeight = 20.0!
        Me.ButtonColumn1.HeaderText = ""
        Me.ButtonColumn1.Name = "ButtonColumn1"
        Me.ButtonColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ButtonColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ButtonColumn1.Width = 30
        '
        'conManagementStores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.splitManagementStores6)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conManagementStores"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(949, 564)
        Me.groupLocations.ResumeLayout(False)
        Me.groupLocations.PerformLayout()
        CType(Me.GridLocations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel38.ResumeLayout(False)
        Me.FlowLayoutPanel38.PerformLayout()
        CType(Me.picOwner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.GridStores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.picStore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupSalesReps.ResumeLayout(False)
        Me.groupSalesReps.PerformLayout()
        CType(Me.GridSalesReps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridBusinessHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupPhones.ResumeLayout(False)
        Me.groupPhones.PerformLayout()
        CType(Me.GridPhones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupEmails.ResumeLayout(False)
        Me.groupEmails.PerformLayout()
        CType(Me.GridEmails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel4.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupWebSites.ResumeLayout(False)
        Me.groupWebSites.PerformLayout()
        CType(Me.GridWebSites, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel5.ResumeLayout(False)
        Me.FlowLayoutPanel5.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRepsMansProdLists.ResumeLayout(False)
        Me.tabSalesReps.ResumeLayout(False)
        Me.tabLocations.ResumeLayout(False)
        Me.tabInvoiceTemplates.ResumeLayout(False)
        Me.groupInvoiceTemplates.ResumeLayout(False)
        Me.groupInvoiceTemplates.PerformLayout()
        CType(Me.gridInvoiceTemplates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.FlowLayoutPanel9.ResumeLayout(False)
        Me.FlowLayoutPanel9.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPaymentMethods.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.FlowLayoutPanel10.ResumeLayout(False)
        Me.FlowLayoutPanel10.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabShippingServices.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.FlowLayoutPanel11.ResumeLayout(False)
        Me.FlowLayoutPanel11.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupAddress.ResumeLayout(False)
        Me.groupAddress.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBusinessHours.ResumeLayout(False)
        Me.groupBusinessHours.PerformLayout()
        Me.FlowLayoutPanel7.ResumeLayout(False)
        Me.FlowLayoutPanel7.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitManagementStores6.Panel1.ResumeLayout(False)
        Me.splitManagementStores6.Panel2.ResumeLayout(False)
        CType(Me.splitManagementStores6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitManagementStores6.ResumeLayout(False)
        Me.splitManagementStores2.Panel1.ResumeLayout(False)
        Me.splitManagementStores2.Panel2.ResumeLayout(False)
        CType(Me.splitManagementStores2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitManagementStores2.ResumeLayout(False)
        Me.tabAddressBusinessHours.ResumeLayout(False)
        Me.tabAddress.ResumeLayout(False)
        Me.tabBusinessHours.ResumeLayout(False)
        Me.tabContacts.ResumeLayout(False)
        Me.tabPhones.ResumeLayout(False)
        Me.tabEmails.ResumeLayout(False)
        Me.tabWebSites.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
