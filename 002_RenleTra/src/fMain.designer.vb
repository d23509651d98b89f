Partial Class fMain
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form.
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMain))
        Me.MenuStripFile = New System.Windows.Forms.MenuStrip()
        Me.MenuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mConnect = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mExportInitialData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mExportWebSiteTemplates = New System.Windows.Forms.ToolStripMenuItem()
        Me.mImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mImportDictionary = New System.Windows.Forms.ToolStripMenuItem()
        Me.mImportPropertiesDefinitions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mImportShippingInfos = New System.Windows.Forms.ToolStripMenuItem()
        Me.mImportWebSiteData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mOldData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mImportGestionnaireData = New System.Windows.Forms.ToolStripMenuItem()
        Me.fUpdateOldData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mImportOldClients = New System.Windows.Forms.ToolStripMenuItem()
        Me.mImportOldInvoices = New System.Windows.Forms.ToolStripMenuItem()
        Me.mImportOldSuppliers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mImportUpdateOldAchats = New System.Windows.Forms.ToolStripMenuItem()
        Me.mConfigure = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemplatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mCreateTemplatePack = New System.Windows.Forms.ToolStripMenuItem()
        Me.mImportTemplatePack = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCommands = New System.Windows.Forms.ToolStripMenuItem()
        Me.mUpdateWebSite = New System.Windows.Forms.ToolStripMenuItem()
        Me.mCleanDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mCleanFiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lTotalRecords = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lDeletedRecords = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lLoading = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lUnoptimizedRecords = New System.Windows.Forms.ToolStripStatusLabel()
        Me.progressLoad = New System.Windows.Forms.ToolStripProgressBar()
        Me.lPreloadingData = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TimerConnect = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabClassesProperties = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.listCategories = New System.Windows.Forms.ListBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.listProperties = New System.Windows.Forms.ListBox()
        Me.TabRecords = New System.Windows.Forms.TabPage()
        Me.listRecordData = New System.Windows.Forms.ListBox()
        Me.toolstripRecordData = New System.Windows.Forms.ToolStrip()
        Me.tsShowDate = New System.Windows.Forms.ToolStripButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.panelHScrollRecords = New System.Windows.Forms.Panel()
        Me.bSearchClassName = New System.Windows.Forms.Button()
        Me.bSearchByUID = New System.Windows.Forms.Button()
        Me.chRawData = New System.Windows.Forms.CheckBox()
        Me.hscrollRecords = New System.Windows.Forms.HScrollBar()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.tRecordNo = New System.Windows.Forms.TextBox()
        Me.lDeletedRecord = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabSearchRecord = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.listTrace = New System.Windows.Forms.ListBox()
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.timerLoading = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStripFile.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabClassesProperties.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabRecords.SuspendLayout()
        Me.toolstripRecordData.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.panelHScrollRecords.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStripFile
        '
        Me.MenuStripFile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFile, Me.MenuCommands})
        Me.MenuStripFile.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripFile.Name = "MenuStripFile"
        Me.MenuStripFile.Padding = New System.Windows.Forms.Padding(7, 2, 0, 6)
        Me.MenuStripFile.Size = New System.Drawing.Size(668, 27)
        Me.MenuStripFile.TabIndex = 4
        Me.MenuStripFile.Text = "MenuStrip1"
        '
        'MenuFile
        '
        Me.MenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mConnect, Me.ToolStripSeparator2, Me.mExport, Me.mImport, Me.mOldData, Me.mConfigure, Me.TemplatesToolStripMenuItem, Me.ToolStripSeparator1, Me.mExit})
        Me.MenuFile.Name = "MenuFile"
        Me.MenuFile.Size = New System.Drawing.Size(37, 19)
        Me.MenuFile.Text = "&File"
        '
        'mConnect
        '
        Me.mConnect.Name = "mConnect"
        Me.mConnect.Size = New System.Drawing.Size(129, 22)
        Me.mConnect.Text = "&Connect"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(126, 6)
        '
        'mExport
        '
        Me.mExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mExportInitialData, Me.mExportWebSiteTemplates})
        Me.mExport.Name = "mExport"
        Me.mExport.Size = New System.Drawing.Size(129, 22)
        Me.mExport.Text = "Export"
        Me.mExport.Visible = False
        '
        'mExportInitialData
        '
        Me.mExportInitialData.Name = "mExportInitialData"
        Me.mExportInitialData.Size = New System.Drawing.Size(178, 22)
        Me.mExportInitialData.Text = "Initial Data"
        '
        'mExportWebSiteTemplates
        '
        Me.mExportWebSiteTemplates.Name = "mExportWebSiteTemplates"
        Me.mExportWebSiteTemplates.Size = New System.Drawing.Size(178, 22)
        Me.mExportWebSiteTemplates.Text = "Web Site Templates"
        '
        'mImport
        '
        Me.mImport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mImportDictionary, Me.mImportPropertiesDefinitions, Me.mImportShippingInfos, Me.mImportWebSiteData})
        Me.mImport.Name = "mImport"
        Me.mImport.Size = New System.Drawing.Size(129, 22)
        Me.mImport.Text = "Import"
        Me.mImport.Visible = False
        '
        'mImportDictionary
        '
        Me.mImportDictionary.Name = "mImportDictionary"
        Me.mImportDictionary.Size = New System.Drawing.Size(187, 22)
        Me.mImportDictionary.Text = "Dictionary"
        '
        'mImportPropertiesDefinitions
        '
        Me.mImportPropertiesDefinitions.Name = "mImportPropertiesDefinitions"
        Me.mImportPropertiesDefinitions.Size = New System.Drawing.Size(187, 22)
        Me.mImportPropertiesDefinitions.Text = "Properties Definitions"
        '
        'mImportShippingInfos
        '
        Me.mImportShippingInfos.Name = "mImportShippingInfos"
        Me.mImportShippingInfos.Size = New System.Drawing.Size(187, 22)
        Me.mImportShippingInfos.Text = "Shipping Infos"
        '
        'mImportWebSiteData
        '
        Me.mImportWebSiteData.Name = "mImportWebSiteData"
        Me.mImportWebSiteData.Size = New System.Drawing.Size(187, 22)
        Me.mImportWebSiteData.Text = "Web Site Data"
        '
        'mOldData
        '
        Me.mOldData.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mImportGestionnaireData, Me.fUpdateOldData, Me.mImportOldClients, Me.mImportOldInvoices, Me.mImportOldSuppliers, Me.mImportUpdateOldAchats})
        Me.mOldData.Name = "mOldData"
        Me.mOldData.Size = New System.Drawing.Size(129, 22)
        Me.mOldData.Text = "Old Data"
        Me.mOldData.Visible = False
        '
        'mImportGestionnaireData
        '
        Me.mImportGestionnaireData.Enabled = False
        Me.mImportGestionnaireData.Name = "mImportGestionnaireData"
        Me.mImportGestionnaireData.Size = New System.Drawing.Size(206, 22)
        Me.mImportGestionnaireData.Text = "Import Gestionnaire Data"
        '
        'fUpdateOldData
        '
        Me.fUpdateOldData.Name = "fUpdateOldData"
        Me.fUpdateOldData.Size = New System.Drawing.Size(206, 22)
        Me.fUpdateOldData.Text = "Update Old Data"
        '
        'mImportOldClients
        '
        Me.mImportOldClients.Name = "mImportOldClients"
        Me.mImportOldClients.Size = New System.Drawing.Size(206, 22)
        Me.mImportOldClients.Text = "Import Old Clients"
        '
        'mImportOldInvoices
        '
        Me.mImportOldInvoices.Name = "mImportOldInvoices"
        Me.mImportOldInvoices.Size = New System.Drawing.Size(206, 22)
        Me.mImportOldInvoices.Text = "Import Old Invoices"
        '
        'mImportOldSuppliers
        '
        Me.mImportOldSuppliers.Name = "mImportOldSuppliers"
        Me.mImportOldSuppliers.Size = New System.Drawing.Size(206, 22)
        Me.mImportOldSuppliers.Text = "Import Old Suppliers"
        '
        'mImportUpdateOldAchats
        '
        Me.mImportUpdateOldAchats.Name = "mImportUpdateOldAchats"
        Me.mImportUpdateOldAchats.Size = New System.Drawing.Size(206, 22)
        Me.mImportUpdateOldAchats.Text = "Import Old Achats"
        '
        'mConfigure
        '
        Me.mConfigure.Name = "mConfigure"
        Me.mConfigure.Size = New System.Drawing.Size(129, 22)
        Me.mConfigure.Text = "Con&figure"
        '
        'TemplatesToolStripMenuItem
        '
        Me.TemplatesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mCreateTemplatePack, Me.mImportTemplatePack})
        Me.TemplatesToolStripMenuItem.Name = "TemplatesToolStripMenuItem"
        Me.TemplatesToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.TemplatesToolStripMenuItem.Text = "Templates"
        '
        'mCreateTemplatePack
        '
        Me.mCreateTemplatePack.Name = "mCreateTemplatePack"
        Me.mCreateTemplatePack.Size = New System.Drawing.Size(188, 22)
        Me.mCreateTemplatePack.Text = "Create template pack"
        '
        'mImportTemplatePack
        '
        Me.mImportTemplatePack.Name = "mImportTemplatePack"
        Me.mImportTemplatePack.Size = New System.Drawing.Size(188, 22)
        Me.mImportTemplatePack.Text = "Import template pack"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(126, 6)
        '
        'mExit
        '
        Me.mExit.Name = "mExit"
        Me.mExit.Size = New System.Drawing.Size(129, 22)
        Me.mExit.Text = "E&xit"
        '
        'MenuCommands
        '
        Me.MenuCommands.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mUpdateWebSite, Me.mCleanDatabase, Me.mCleanFiles})
        Me.MenuCommands.Name = "MenuCommands"
        Me.MenuCommands.Size = New System.Drawing.Size(81, 19)
        Me.MenuCommands.Text = "Commands"
        '
        'mUpdateWebSite
        '
        Me.mUpdateWebSite.Name = "mUpdateWebSite"
        Me.mUpdateWebSite.Size = New System.Drawing.Size(161, 22)
        Me.mUpdateWebSite.Text = "Update Web Site"
        '
        'mCleanDatabase
        '
        Me.mCleanDatabase.Name = "mCleanDatabase"
        Me.mCleanDatabase.Size = New System.Drawing.Size(161, 22)
        Me.mCleanDatabase.Text = "Clean Database"
        '
        'mCleanFiles
        '
        Me.mCleanFiles.Name = "mCleanFiles"
        Me.mCleanFiles.Size = New System.Drawing.Size(161, 22)
        Me.mCleanFiles.Text = "Clean Files"
        Me.mCleanFiles.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lStatus, Me.lTotalRecords, Me.lDeletedRecords, Me.lLoading, Me.lUnoptimizedRecords, Me.progressLoad, Me.lPreloadingData})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 465)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(668, 22)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lStatus
        '
        Me.lStatus.Name = "lStatus"
        Me.lStatus.Size = New System.Drawing.Size(42, 17)
        Me.lStatus.Text = "lStatus"
        '
        'lTotalRecords
        '
        Me.lTotalRecords.Name = "lTotalRecords"
        Me.lTotalRecords.Size = New System.Drawing.Size(79, 17)
        Me.lTotalRecords.Text = "lTotalRecords"
        '
        'lDeletedRecords
        '
        Me.lDeletedRecords.Name = "lDeletedRecords"
        Me.lDeletedRecords.Size = New System.Drawing.Size(92, 17)
        Me.lDeletedRecords.Text = "lDeletedRecords"
        '
        'lLoading
        '
        Me.lLoading.Name = "lLoading"
        Me.lLoading.Size = New System.Drawing.Size(59, 17)
        Me.lLoading.Text = "Loading..."
        '
        'lUnoptimizedRecords
        '
        Me.lUnoptimizedRecords.Name = "lUnoptimizedRecords"
        Me.lUnoptimizedRecords.Size = New System.Drawing.Size(120, 17)
        Me.lUnoptimizedRecords.Text = "lUnoptimizedRecords"
        Me.lUnoptimizedRecords.Visible = False
        '
        'progressLoad
        '
        Me.progressLoad.Name = "progressLoad"
        Me.progressLoad.Size = New System.Drawing.Size(100, 16)
        Me.progressLoad.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'lPreloadingData
        '
        Me.lPreloadingData.Name = "lPreloadingData"
        Me.lPreloadingData.Size = New System.Drawing.Size(90, 17)
        Me.lPreloadingData.Text = "Preloading data"
        Me.lPreloadingData.Visible = False
        '
        'TimerConnect
        '
        Me.TimerConnect.Interval = 10000
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(6)
        Me.Panel1.Size = New System.Drawing.Size(668, 438)
        Me.Panel1.TabIndex = 7
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabClassesProperties)
        Me.TabControl1.Controls.Add(Me.TabRecords)
        Me.TabControl1.Controls.Add(Me.TabSearchRecord)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(6, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(656, 426)
        Me.TabControl1.TabIndex = 1
        Me.TabControl1.Visible = False
        '
        'TabClassesProperties
        '
        Me.TabClassesProperties.Controls.Add(Me.Panel2)
        Me.TabClassesProperties.Location = New System.Drawing.Point(4, 24)
        Me.TabClassesProperties.Name = "TabClassesProperties"
        Me.TabClassesProperties.Padding = New System.Windows.Forms.Padding(3)
        Me.TabClassesProperties.Size = New System.Drawing.Size(648, 398)
        Me.TabClassesProperties.TabIndex = 0
        Me.TabClassesProperties.Text = "Classes & Properties"
        Me.TabClassesProperties.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.SplitContainer1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel2.Size = New System.Drawing.Size(642, 392)
        Me.Panel2.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Size = New System.Drawing.Size(636, 386)
        Me.SplitContainer1.SplitterDistance = 211
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.listCategories)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(211, 386)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Classes"
        '
        'listCategories
        '
        Me.listCategories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listCategories.FormattingEnabled = True
        Me.listCategories.ItemHeight = 15
        Me.listCategories.Location = New System.Drawing.Point(6, 16)
        Me.listCategories.Name = "listCategories"
        Me.listCategories.Size = New System.Drawing.Size(199, 364)
        Me.listCategories.Sorted = True
        Me.listCategories.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.listProperties)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.GroupBox2.Size = New System.Drawing.Size(420, 386)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Properties"
        '
        'listProperties
        '
        Me.listProperties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listProperties.FormattingEnabled = True
        Me.listProperties.ItemHeight = 15
        Me.listProperties.Location = New System.Drawing.Point(6, 16)
        Me.listProperties.Name = "listProperties"
        Me.listProperties.Size = New System.Drawing.Size(408, 364)
        Me.listProperties.Sorted = True
        Me.listProperties.TabIndex = 0
        '
        'TabRecords
        '
        Me.TabRecords.Controls.Add(Me.listRecordData)
        Me.TabRecords.Controls.Add(Me.toolstripRecordData)
        Me.TabRecords.Controls.Add(Me.Panel3)
        Me.TabRecords.Location = New System.Drawing.Point(4, 24)
        Me.TabRecords.Name = "TabRecords"
        Me.TabRecords.Size = New System.Drawing.Size(648, 398)
        Me.TabRecords.TabIndex = 1
        Me.TabRecords.Text = "Records"
        Me.TabRecords.UseVisualStyleBackColor = True
        '
        'listRecordData
        '
        Me.listRecordData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listRecordData.FormattingEnabled = True
        Me.listRecordData.ItemHeight = 15
        Me.listRecordData.Location = New System.Drawing.Point(0, 76)
        Me.listRecordData.Name = "listRecordData"
        Me.listRecordData.Size = New System.Drawing.Size(648, 322)
        Me.listRecordData.TabIndex = 4
        '
        'toolstripRecordData
        '
        Me.toolstripRecordData.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsShowDate})
        Me.toolstripRecordData.Location = New System.Drawing.Point(0, 51)
        Me.toolstripRecordData.Name = "toolstripRecordData"
        Me.toolstripRecordData.Size = New System.Drawing.Size(648, 25)
        Me.toolstripRecordData.TabIndex = 7
        Me.toolstripRecordData.Text = "ToolStrip1"
        '
        'tsShowDate
        '
        Me.tsShowDate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsShowDate.Enabled = False
        Me.tsShowDate.Image = CType(resources.GetObject("tsShowDate.Image"), System.Drawing.Image)
        Me.tsShowDate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsShowDate.Name = "tsShowDate"
        Me.tsShowDate.Size = New System.Drawing.Size(67, 22)
        Me.tsShowDate.Text = "Show Date"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.panelHScrollRecords)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(648, 51)
        Me.Panel3.TabIndex = 6
        '
        'panelHScrollRecords
        '
        Me.panelHScrollRecords.Controls.Add(Me.bSearchClassName)
        Me.panelHScrollRecords.Controls.Add(Me.bSearchByUID)
        Me.panelHScrollRecords.Controls.Add(Me.chRawData)
        Me.panelHScrollRecords.Controls.Add(Me.hscrollRecords)
        Me.panelHScrollRecords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelHScrollRecords.Location = New System.Drawing.Point(199, 0)
        Me.panelHScrollRecords.Name = "panelHScrollRecords"
        Me.panelHScrollRecords.Padding = New System.Windows.Forms.Padding(3)
        Me.panelHScrollRecords.Size = New System.Drawing.Size(449, 51)
        Me.panelHScrollRecords.TabIndex = 1
        '
        'bSearchClassName
        '
        Me.bSearchClassName.Location = New System.Drawing.Point(256, 26)
        Me.bSearchClassName.Name = "bSearchClassName"
        Me.bSearchClassName.Size = New System.Drawing.Size(161, 22)
        Me.bSearchClassName.TabIndex = 9
        Me.bSearchClassName.Text = "Search by ClassName"
        Me.bSearchClassName.UseVisualStyleBackColor = True
        '
        'bSearchByUID
        '
        Me.bSearchByUID.Location = New System.Drawing.Point(138, 26)
        Me.bSearchByUID.Name = "bSearchByUID"
        Me.bSearchByUID.Size = New System.Drawing.Size(112, 22)
        Me.bSearchByUID.TabIndex = 8
        Me.bSearchByUID.Text = "Search by UID"
        Me.bSearchByUID.UseVisualStyleBackColor = True
        '
        'chRawData
        '
        Me.chRawData.AutoSize = True
        Me.chRawData.Location = New System.Drawing.Point(7, 29)
        Me.chRawData.Name = "chRawData"
        Me.chRawData.Size = New System.Drawing.Size(97, 17)
        Me.chRawData.TabIndex = 6
        Me.chRawData.Text = "Show raw data"
        Me.chRawData.UseVisualStyleBackColor = True
        '
        'hscrollRecords
        '
        Me.hscrollRecords.Dock = System.Windows.Forms.DockStyle.Top
        Me.hscrollRecords.Location = New System.Drawing.Point(3, 3)
        Me.hscrollRecords.Name = "hscrollRecords"
        Me.hscrollRecords.Size = New System.Drawing.Size(443, 20)
        Me.hscrollRecords.TabIndex = 3
        Me.hscrollRecords.TabStop = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.tRecordNo)
        Me.Panel4.Controls.Add(Me.lDeletedRecord)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(199, 51)
        Me.Panel4.TabIndex = 0
        '
        'tRecordNo
        '
        Me.tRecordNo.Location = New System.Drawing.Point(78, 3)
        Me.tRecordNo.Name = "tRecordNo"
        Me.tRecordNo.Size = New System.Drawing.Size(110, 21)
        Me.tRecordNo.TabIndex = 2
        Me.tRecordNo.Text = "1"
        Me.tRecordNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lDeletedRecord
        '
        Me.lDeletedRecord.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lDeletedRecord.Location = New System.Drawing.Point(78, 30)
        Me.lDeletedRecord.Name = "lDeletedRecord"
        Me.lDeletedRecord.Size = New System.Drawing.Size(111, 15)
        Me.lDeletedRecord.TabIndex = 5
        Me.lDeletedRecord.Text = "Deleted"
        Me.lDeletedRecord.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lDeletedRecord.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Record No"
        '
        'TabSearchRecord
        '
        Me.TabSearchRecord.Location = New System.Drawing.Point(4, 24)
        Me.TabSearchRecord.Name = "TabSearchRecord"
        Me.TabSearchRecord.Size = New System.Drawing.Size(648, 398)
        Me.TabSearchRecord.TabIndex = 2
        Me.TabSearchRecord.Text = "Search"
        Me.TabSearchRecord.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.listTrace)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(648, 398)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "Trace"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'listTrace
        '
        Me.listTrace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listTrace.FormattingEnabled = True
        Me.listTrace.ItemHeight = 15
        Me.listTrace.Location = New System.Drawing.Point(3, 3)
        Me.listTrace.Name = "listTrace"
        Me.listTrace.Size = New System.Drawing.Size(642, 392)
        Me.listTrace.TabIndex = 0
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'TopToolStripPanel
        '
        Me.TopToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TopToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'RightToolStripPanel
        '
        Me.RightToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.RightToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'LeftToolStripPanel
        '
        Me.LeftToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'ContentPanel
        '
        Me.ContentPanel.Size = New System.Drawing.Size(313, 58)
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(133, 70)
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(132, 22)
        Me.ToolStripMenuItem3.Text = "View Errors"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'timerLoading
        '
        Me.timerLoading.Interval = 500
        '
        'fMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(668, 487)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStripFile)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMain"
        Me.Text = "fMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.MenuStripFile.ResumeLayout(False)
        Me.MenuStripFile.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabClassesProperties.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabRecords.ResumeLayout(False)
        Me.TabRecords.PerformLayout()
        Me.toolstripRecordData.ResumeLayout(False)
        Me.toolstripRecordData.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.panelHScrollRecords.ResumeLayout(False)
        Me.panelHScrollRecords.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
