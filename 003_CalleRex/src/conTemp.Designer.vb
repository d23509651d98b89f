<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conTemp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conTemp))
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.tabProductDetails = New System.Windows.Forms.TabPage()
        Me.SplitContainer20 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer18 = New System.Windows.Forms.SplitContainer()
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser()
        Me.SplitContainer19 = New System.Windows.Forms.SplitContainer()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.MenuStrip3 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlowLayoutPanel38 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.SplitContainer23 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.DataGridView13 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel34 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.SplitContainer24 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.DataGridView12 = New System.Windows.Forms.DataGridView()
        Me.colProductShipInfoName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProductShipInfoValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel33 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.FlowLayoutPanel35 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox21 = New System.Windows.Forms.PictureBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.SplitContainer25 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer26 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.DataGridView14 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel41 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox30 = New System.Windows.Forms.PictureBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.DataGridView15 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel43 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.SplitContainer27 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.DataGridView16 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel44 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.FlowLayoutPanel40 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox29 = New System.Windows.Forms.PictureBox()
        Me.tabProductPictures = New System.Windows.Forms.TabPage()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer21 = New System.Windows.Forms.SplitContainer()
        Me.FlowLayoutPanel36 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.flowPicProductLarge = New System.Windows.Forms.FlowLayoutPanel()
        Me.picProductLargePic = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.chProductLargePic = New System.Windows.Forms.CheckBox()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel39 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox28 = New System.Windows.Forms.PictureBox()
        Me.FlowLayoutPanel37 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.tabProductConfidential = New System.Windows.Forms.TabPage()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.DataGridView23 = New System.Windows.Forms.DataGridView()
        Me.FlowLayoutPanel45 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox64 = New System.Windows.Forms.PictureBox()
        Me.TabProductImages = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl3.SuspendLayout()
        Me.tabProductDetails.SuspendLayout()
        CType(Me.SplitContainer20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer20.Panel1.SuspendLayout()
        Me.SplitContainer20.Panel2.SuspendLayout()
        Me.SplitContainer20.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        CType(Me.SplitContainer18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer18.Panel1.SuspendLayout()
        Me.SplitContainer18.Panel2.SuspendLayout()
        Me.SplitContainer18.SuspendLayout()
        CType(Me.SplitContainer19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer19.Panel1.SuspendLayout()
        Me.SplitContainer19.Panel2.SuspendLayout()
        Me.SplitContainer19.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.MenuStrip3.SuspendLayout()
        Me.FlowLayoutPanel38.SuspendLayout()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer23.Panel1.SuspendLayout()
        Me.SplitContainer23.Panel2.SuspendLayout()
        Me.SplitContainer23.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        CType(Me.DataGridView13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel34.SuspendLayout()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer24.Panel1.SuspendLayout()
        Me.SplitContainer24.Panel2.SuspendLayout()
        Me.SplitContainer24.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.DataGridView12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel33.SuspendLayout()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        Me.FlowLayoutPanel35.SuspendLayout()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.SplitContainer25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer25.Panel1.SuspendLayout()
        Me.SplitContainer25.Panel2.SuspendLayout()
        Me.SplitContainer25.SuspendLayout()
        CType(Me.SplitContainer26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer26.Panel1.SuspendLayout()
        Me.SplitContainer26.Panel2.SuspendLayout()
        Me.SplitContainer26.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        CType(Me.DataGridView14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel41.SuspendLayout()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox23.SuspendLayout()
        CType(Me.DataGridView15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel43.SuspendLayout()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer27.Panel1.SuspendLayout()
        Me.SplitContainer27.Panel2.SuspendLayout()
        Me.SplitContainer27.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        CType(Me.DataGridView16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel44.SuspendLayout()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox20.SuspendLayout()
        Me.FlowLayoutPanel40.SuspendLayout()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabProductPictures.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        CType(Me.SplitContainer21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer21.Panel1.SuspendLayout()
        Me.SplitContainer21.Panel2.SuspendLayout()
        Me.SplitContainer21.SuspendLayout()
        Me.FlowLayoutPanel36.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.flowPicProductLarge.SuspendLayout()
        CType(Me.picProductLargePic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.FlowLayoutPanel39.SuspendLayout()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel37.SuspendLayout()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabProductConfidential.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        CType(Me.DataGridView23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel45.SuspendLayout()
        CType(Me.PictureBox64, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl3
        '
        Me.TabControl3.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControl3.Controls.Add(Me.tabProductDetails)
        Me.TabControl3.Controls.Add(Me.TabPage1)
        Me.TabControl3.Controls.Add(Me.tabProductPictures)
        Me.TabControl3.Controls.Add(Me.tabProductConfidential)
        Me.TabControl3.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TabControl3.ImageList = Me.TabProductImages
        Me.TabControl3.ItemSize = New System.Drawing.Size(55, 55)
        Me.TabControl3.Location = New System.Drawing.Point(14, 30)
        Me.TabControl3.Multiline = True
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.Padding = New System.Drawing.Point(2, 4)
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(678, 528)
        Me.TabControl3.TabIndex = 27
        '
        'tabProductDetails
        '
        Me.tabProductDetails.BackColor = System.Drawing.SystemColors.Control
        Me.tabProductDetails.Controls.Add(Me.SplitContainer20)
        Me.tabProductDetails.ImageKey = "impressions_general_info_50.png"
        Me.tabProductDetails.Location = New System.Drawing.Point(59, 4)
        Me.tabProductDetails.Name = "tabProductDetails"
        Me.tabProductDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.tabProductDetails.Size = New System.Drawing.Size(615, 520)
        Me.tabProductDetails.TabIndex = 0
        '
        'SplitContainer20
        '
        Me.SplitContainer20.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer20.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer20.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer20.Name = "SplitContainer20"
        '
        'SplitContainer20.Panel1
        '
        Me.SplitContainer20.Panel1.Controls.Add(Me.GroupBox18)
        Me.SplitContainer20.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitContainer20.Panel1MinSize = 50
        '
        'SplitContainer20.Panel2
        '
        Me.SplitContainer20.Panel2.Controls.Add(Me.SplitContainer23)
        Me.SplitContainer20.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitContainer20.Panel2MinSize = 50
        Me.SplitContainer20.Size = New System.Drawing.Size(609, 514)
        Me.SplitContainer20.SplitterDistance = 297
        Me.SplitContainer20.SplitterWidth = 5
        Me.SplitContainer20.TabIndex = 4
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.SplitContainer18)
        Me.GroupBox18.Controls.Add(Me.FlowLayoutPanel38)
        Me.GroupBox18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox18.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox18.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox18.Size = New System.Drawing.Size(291, 508)
        Me.GroupBox18.TabIndex = 3
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Description"
        '
        'SplitContainer18
        '
        Me.SplitContainer18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer18.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer18.Location = New System.Drawing.Point(64, 19)
        Me.SplitContainer18.Name = "SplitContainer18"
        Me.SplitContainer18.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer18.Panel1
        '
        Me.SplitContainer18.Panel1.Controls.Add(Me.WebBrowser2)
        '
        'SplitContainer18.Panel2
        '
        Me.SplitContainer18.Panel2.Controls.Add(Me.SplitContainer19)
        Me.SplitContainer18.Size = New System.Drawing.Size(219, 481)
        Me.SplitContainer18.SplitterDistance = 216
        Me.SplitContainer18.SplitterWidth = 5
        Me.SplitContainer18.TabIndex = 7
        '
        'WebBrowser2
        '
        Me.WebBrowser2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser2.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.Size = New System.Drawing.Size(219, 216)
        Me.WebBrowser2.TabIndex = 0
        '
        'SplitContainer19
        '
        Me.SplitContainer19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer19.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer19.Name = "SplitContainer19"
        Me.SplitContainer19.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer19.Panel1
        '
        Me.SplitContainer19.Panel1.Controls.Add(Me.ListBox2)
        Me.SplitContainer19.Panel1.Controls.Add(Me.MenuStrip2)
        '
        'SplitContainer19.Panel2
        '
        Me.SplitContainer19.Panel2.Controls.Add(Me.ListBox3)
        Me.SplitContainer19.Panel2.Controls.Add(Me.MenuStrip3)
        Me.SplitContainer19.Size = New System.Drawing.Size(219, 260)
        Me.SplitContainer19.SplitterDistance = 118
        Me.SplitContainer19.SplitterWidth = 5
        Me.SplitContainer19.TabIndex = 0
        '
        'ListBox2
        '
        Me.ListBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 15
        Me.ListBox2.Location = New System.Drawing.Point(0, 24)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(219, 94)
        Me.ListBox2.TabIndex = 3
        '
        'MenuStrip2
        '
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem16})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(219, 24)
        Me.MenuStrip2.TabIndex = 5
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem17})
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(62, 20)
        Me.ToolStripMenuItem16.Text = "Web Links"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(95, 22)
        Me.ToolStripMenuItem17.Text = "Open"
        '
        'ListBox3
        '
        Me.ListBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.ItemHeight = 15
        Me.ListBox3.Location = New System.Drawing.Point(0, 24)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(219, 113)
        Me.ListBox3.TabIndex = 5
        '
        'MenuStrip3
        '
        Me.MenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem13})
        Me.MenuStrip3.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip3.Name = "MenuStrip3"
        Me.MenuStrip3.Size = New System.Drawing.Size(219, 24)
        Me.MenuStrip3.TabIndex = 7
        Me.MenuStrip3.Text = "MenuStrip3"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem14, Me.ToolStripMenuItem15})
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(35, 20)
        Me.ToolStripMenuItem13.Text = "Files"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(113, 22)
        Me.ToolStripMenuItem14.Text = "Open"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(113, 22)
        Me.ToolStripMenuItem15.Text = "Properties"
        '
        'FlowLayoutPanel38
        '
        Me.FlowLayoutPanel38.AutoSize = True
        Me.FlowLayoutPanel38.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel38.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel38.Controls.Add(Me.PictureBox24)
        Me.FlowLayoutPanel38.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel38.Location = New System.Drawing.Point(8, 19)
        Me.FlowLayoutPanel38.Name = "FlowLayoutPanel38"
        Me.FlowLayoutPanel38.Size = New System.Drawing.Size(56, 481)
        Me.FlowLayoutPanel38.TabIndex = 5
        '
        'PictureBox24
        '
        Me.PictureBox24.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox24.Image = CType(resources.GetObject("PictureBox24.Image"), System.Drawing.Image)
        Me.PictureBox24.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox24.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox24.TabIndex = 0
        Me.PictureBox24.TabStop = False
        '
        'SplitContainer23
        '
        Me.SplitContainer23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer23.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer23.Name = "SplitContainer23"
        Me.SplitContainer23.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer23.Panel1
        '
        Me.SplitContainer23.Panel1.Controls.Add(Me.GroupBox16)
        Me.SplitContainer23.Panel1MinSize = 50
        '
        'SplitContainer23.Panel2
        '
        Me.SplitContainer23.Panel2.Controls.Add(Me.SplitContainer24)
        Me.SplitContainer23.Panel2MinSize = 75
        Me.SplitContainer23.Size = New System.Drawing.Size(301, 508)
        Me.SplitContainer23.SplitterDistance = 187
        Me.SplitContainer23.SplitterWidth = 5
        Me.SplitContainer23.TabIndex = 3
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.DataGridView13)
        Me.GroupBox16.Controls.Add(Me.FlowLayoutPanel34)
        Me.GroupBox16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox16.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox16.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox16.Size = New System.Drawing.Size(301, 187)
        Me.GroupBox16.TabIndex = 1
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Properties"
        '
        'DataGridView13
        '
        Me.DataGridView13.AllowUserToAddRows = False
        Me.DataGridView13.AllowUserToDeleteRows = False
        Me.DataGridView13.AllowUserToResizeRows = False
        Me.DataGridView13.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView13.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12})
        Me.DataGridView13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView13.Location = New System.Drawing.Point(64, 19)
        Me.DataGridView13.Name = "DataGridView13"
        Me.DataGridView13.Size = New System.Drawing.Size(229, 160)
        Me.DataGridView13.TabIndex = 6
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn11.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn12.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 62
        '
        'FlowLayoutPanel34
        '
        Me.FlowLayoutPanel34.AutoSize = True
        Me.FlowLayoutPanel34.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel34.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel34.Controls.Add(Me.PictureBox20)
        Me.FlowLayoutPanel34.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel34.Location = New System.Drawing.Point(8, 19)
        Me.FlowLayoutPanel34.Name = "FlowLayoutPanel34"
        Me.FlowLayoutPanel34.Size = New System.Drawing.Size(56, 160)
        Me.FlowLayoutPanel34.TabIndex = 4
        '
        'PictureBox20
        '
        Me.PictureBox20.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox20.Image = CType(resources.GetObject("PictureBox20.Image"), System.Drawing.Image)
        Me.PictureBox20.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox20.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox20.TabIndex = 0
        Me.PictureBox20.TabStop = False
        '
        'SplitContainer24
        '
        Me.SplitContainer24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer24.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer24.Name = "SplitContainer24"
        Me.SplitContainer24.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer24.Panel1
        '
        Me.SplitContainer24.Panel1.Controls.Add(Me.GroupBox15)
        Me.SplitContainer24.Panel1MinSize = 50
        '
        'SplitContainer24.Panel2
        '
        Me.SplitContainer24.Panel2.Controls.Add(Me.GroupBox17)
        Me.SplitContainer24.Panel2MinSize = 50
        Me.SplitContainer24.Size = New System.Drawing.Size(301, 316)
        Me.SplitContainer24.SplitterDistance = 148
        Me.SplitContainer24.SplitterWidth = 5
        Me.SplitContainer24.TabIndex = 0
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.DataGridView12)
        Me.GroupBox15.Controls.Add(Me.FlowLayoutPanel33)
        Me.GroupBox15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox15.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox15.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox15.Size = New System.Drawing.Size(301, 148)
        Me.GroupBox15.TabIndex = 0
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Dimensions && Weight"
        '
        'DataGridView12
        '
        Me.DataGridView12.AllowUserToAddRows = False
        Me.DataGridView12.AllowUserToDeleteRows = False
        Me.DataGridView12.AllowUserToResizeRows = False
        Me.DataGridView12.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView12.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProductShipInfoName, Me.colProductShipInfoValue})
        Me.DataGridView12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView12.Location = New System.Drawing.Point(64, 19)
        Me.DataGridView12.Name = "DataGridView12"
        Me.DataGridView12.Size = New System.Drawing.Size(229, 121)
        Me.DataGridView12.TabIndex = 5
        '
        'colProductShipInfoName
        '
        Me.colProductShipInfoName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colProductShipInfoName.HeaderText = "Name"
        Me.colProductShipInfoName.Name = "colProductShipInfoName"
        '
        'colProductShipInfoValue
        '
        Me.colProductShipInfoValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colProductShipInfoValue.HeaderText = "Value"
        Me.colProductShipInfoValue.Name = "colProductShipInfoValue"
        Me.colProductShipInfoValue.Width = 62
        '
        'FlowLayoutPanel33
        '
        Me.FlowLayoutPanel33.AutoSize = True
        Me.FlowLayoutPanel33.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel33.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel33.Controls.Add(Me.PictureBox19)
        Me.FlowLayoutPanel33.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel33.Location = New System.Drawing.Point(8, 19)
        Me.FlowLayoutPanel33.Name = "FlowLayoutPanel33"
        Me.FlowLayoutPanel33.Size = New System.Drawing.Size(56, 121)
        Me.FlowLayoutPanel33.TabIndex = 4
        '
        'PictureBox19
        '
        Me.PictureBox19.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox19.Image = CType(resources.GetObject("PictureBox19.Image"), System.Drawing.Image)
        Me.PictureBox19.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox19.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox19.TabIndex = 0
        Me.PictureBox19.TabStop = False
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.ListBox1)
        Me.GroupBox17.Controls.Add(Me.FlowLayoutPanel35)
        Me.GroupBox17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox17.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox17.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox17.Size = New System.Drawing.Size(301, 163)
        Me.GroupBox17.TabIndex = 2
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Groups"
        '
        'ListBox1
        '
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Location = New System.Drawing.Point(64, 19)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(229, 136)
        Me.ListBox1.TabIndex = 5
        '
        'FlowLayoutPanel35
        '
        Me.FlowLayoutPanel35.AutoSize = True
        Me.FlowLayoutPanel35.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel35.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel35.Controls.Add(Me.PictureBox21)
        Me.FlowLayoutPanel35.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel35.Location = New System.Drawing.Point(8, 19)
        Me.FlowLayoutPanel35.Name = "FlowLayoutPanel35"
        Me.FlowLayoutPanel35.Size = New System.Drawing.Size(56, 136)
        Me.FlowLayoutPanel35.TabIndex = 4
        '
        'PictureBox21
        '
        Me.PictureBox21.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox21.Image = CType(resources.GetObject("PictureBox21.Image"), System.Drawing.Image)
        Me.PictureBox21.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox21.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox21.TabIndex = 0
        Me.PictureBox21.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.SplitContainer25)
        Me.TabPage1.ImageKey = "realvista_general_zoom_50.png"
        Me.TabPage1.Location = New System.Drawing.Point(59, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(615, 520)
        Me.TabPage1.TabIndex = 3
        '
        'SplitContainer25
        '
        Me.SplitContainer25.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer25.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer25.Name = "SplitContainer25"
        Me.SplitContainer25.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer25.Panel1
        '
        Me.SplitContainer25.Panel1.Controls.Add(Me.SplitContainer26)
        '
        'SplitContainer25.Panel2
        '
        Me.SplitContainer25.Panel2.Controls.Add(Me.SplitContainer27)
        Me.SplitContainer25.Size = New System.Drawing.Size(609, 514)
        Me.SplitContainer25.SplitterDistance = 253
        Me.SplitContainer25.SplitterWidth = 10
        Me.SplitContainer25.TabIndex = 9
        '
        'SplitContainer26
        '
        Me.SplitContainer26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer26.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer26.Name = "SplitContainer26"
        '
        'SplitContainer26.Panel1
        '
        Me.SplitContainer26.Panel1.Controls.Add(Me.GroupBox21)
        '
        'SplitContainer26.Panel2
        '
        Me.SplitContainer26.Panel2.Controls.Add(Me.GroupBox23)
        Me.SplitContainer26.Size = New System.Drawing.Size(609, 253)
        Me.SplitContainer26.SplitterDistance = 267
        Me.SplitContainer26.SplitterWidth = 10
        Me.SplitContainer26.TabIndex = 0
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.DataGridView14)
        Me.GroupBox21.Controls.Add(Me.FlowLayoutPanel41)
        Me.GroupBox21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox21.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox21.Size = New System.Drawing.Size(267, 253)
        Me.GroupBox21.TabIndex = 4
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Prices"
        '
        'DataGridView14
        '
        Me.DataGridView14.AllowUserToAddRows = False
        Me.DataGridView14.AllowUserToDeleteRows = False
        Me.DataGridView14.AllowUserToResizeRows = False
        Me.DataGridView14.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView14.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.Column1})
        Me.DataGridView14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView14.Location = New System.Drawing.Point(64, 21)
        Me.DataGridView14.Name = "DataGridView14"
        Me.DataGridView14.Size = New System.Drawing.Size(195, 224)
        Me.DataGridView14.TabIndex = 5
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn8.HeaderText = "Format"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 78
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn9.HeaderText = "Price"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 65
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn10.HeaderText = "Unit Qty"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 83
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column1.HeaderText = "Codes"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 74
        '
        'FlowLayoutPanel41
        '
        Me.FlowLayoutPanel41.AutoSize = True
        Me.FlowLayoutPanel41.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel41.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel41.Controls.Add(Me.PictureBox30)
        Me.FlowLayoutPanel41.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel41.Location = New System.Drawing.Point(8, 21)
        Me.FlowLayoutPanel41.Name = "FlowLayoutPanel41"
        Me.FlowLayoutPanel41.Size = New System.Drawing.Size(56, 224)
        Me.FlowLayoutPanel41.TabIndex = 4
        '
        'PictureBox30
        '
        Me.PictureBox30.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox30.Image = CType(resources.GetObject("PictureBox30.Image"), System.Drawing.Image)
        Me.PictureBox30.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox30.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox30.TabIndex = 0
        Me.PictureBox30.TabStop = False
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.DataGridView15)
        Me.GroupBox23.Controls.Add(Me.FlowLayoutPanel43)
        Me.GroupBox23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox23.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox23.Size = New System.Drawing.Size(332, 253)
        Me.GroupBox23.TabIndex = 8
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Suppliers"
        '
        'DataGridView15
        '
        Me.DataGridView15.AllowUserToAddRows = False
        Me.DataGridView15.AllowUserToDeleteRows = False
        Me.DataGridView15.AllowUserToResizeRows = False
        Me.DataGridView15.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView15.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15})
        Me.DataGridView15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView15.Location = New System.Drawing.Point(64, 21)
        Me.DataGridView15.Name = "DataGridView15"
        Me.DataGridView15.Size = New System.Drawing.Size(260, 224)
        Me.DataGridView15.TabIndex = 5
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn13.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 69
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn14.HeaderText = "Price"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Width = 65
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn15.HeaderText = "Qty"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'FlowLayoutPanel43
        '
        Me.FlowLayoutPanel43.AutoSize = True
        Me.FlowLayoutPanel43.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel43.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel43.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel43.Controls.Add(Me.PictureBox25)
        Me.FlowLayoutPanel43.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel43.Location = New System.Drawing.Point(8, 21)
        Me.FlowLayoutPanel43.Name = "FlowLayoutPanel43"
        Me.FlowLayoutPanel43.Size = New System.Drawing.Size(56, 224)
        Me.FlowLayoutPanel43.TabIndex = 4
        '
        'PictureBox25
        '
        Me.PictureBox25.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox25.Image = CType(resources.GetObject("PictureBox25.Image"), System.Drawing.Image)
        Me.PictureBox25.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox25.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox25.TabIndex = 0
        Me.PictureBox25.TabStop = False
        '
        'SplitContainer27
        '
        Me.SplitContainer27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer27.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer27.Name = "SplitContainer27"
        '
        'SplitContainer27.Panel1
        '
        Me.SplitContainer27.Panel1.Controls.Add(Me.GroupBox24)
        '
        'SplitContainer27.Panel2
        '
        Me.SplitContainer27.Panel2.Controls.Add(Me.GroupBox20)
        Me.SplitContainer27.Size = New System.Drawing.Size(609, 251)
        Me.SplitContainer27.SplitterDistance = 267
        Me.SplitContainer27.SplitterWidth = 10
        Me.SplitContainer27.TabIndex = 1
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.DataGridView16)
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel44)
        Me.GroupBox24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox24.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox24.Size = New System.Drawing.Size(267, 251)
        Me.GroupBox24.TabIndex = 7
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Price Changes"
        '
        'DataGridView16
        '
        Me.DataGridView16.AllowUserToAddRows = False
        Me.DataGridView16.AllowUserToDeleteRows = False
        Me.DataGridView16.AllowUserToResizeRows = False
        Me.DataGridView16.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView16.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18})
        Me.DataGridView16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView16.Location = New System.Drawing.Point(64, 21)
        Me.DataGridView16.Name = "DataGridView16"
        Me.DataGridView16.Size = New System.Drawing.Size(195, 222)
        Me.DataGridView16.TabIndex = 5
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn16.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Width = 63
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn17.HeaderText = "Price"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Width = 65
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn18.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        '
        'FlowLayoutPanel44
        '
        Me.FlowLayoutPanel44.AutoSize = True
        Me.FlowLayoutPanel44.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel44.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel44.Controls.Add(Me.PictureBox26)
        Me.FlowLayoutPanel44.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel44.Location = New System.Drawing.Point(8, 21)
        Me.FlowLayoutPanel44.Name = "FlowLayoutPanel44"
        Me.FlowLayoutPanel44.Size = New System.Drawing.Size(56, 222)
        Me.FlowLayoutPanel44.TabIndex = 4
        '
        'PictureBox26
        '
        Me.PictureBox26.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox26.Image = CType(resources.GetObject("PictureBox26.Image"), System.Drawing.Image)
        Me.PictureBox26.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox26.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox26.TabIndex = 0
        Me.PictureBox26.TabStop = False
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.ListBox4)
        Me.GroupBox20.Controls.Add(Me.FlowLayoutPanel40)
        Me.GroupBox20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox20.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox20.Size = New System.Drawing.Size(332, 251)
        Me.GroupBox20.TabIndex = 5
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Allocations"
        '
        'ListBox4
        '
        Me.ListBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.ItemHeight = 16
        Me.ListBox4.Location = New System.Drawing.Point(64, 21)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(260, 222)
        Me.ListBox4.TabIndex = 5
        '
        'FlowLayoutPanel40
        '
        Me.FlowLayoutPanel40.AutoSize = True
        Me.FlowLayoutPanel40.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel40.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel40.Controls.Add(Me.PictureBox29)
        Me.FlowLayoutPanel40.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel40.Location = New System.Drawing.Point(8, 21)
        Me.FlowLayoutPanel40.Name = "FlowLayoutPanel40"
        Me.FlowLayoutPanel40.Size = New System.Drawing.Size(56, 222)
        Me.FlowLayoutPanel40.TabIndex = 4
        '
        'PictureBox29
        '
        Me.PictureBox29.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox29.Image = CType(resources.GetObject("PictureBox29.Image"), System.Drawing.Image)
        Me.PictureBox29.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox29.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox29.TabIndex = 0
        Me.PictureBox29.TabStop = False
        '
        'tabProductPictures
        '
        Me.tabProductPictures.BackColor = System.Drawing.SystemColors.Control
        Me.tabProductPictures.Controls.Add(Me.GroupBox19)
        Me.tabProductPictures.ImageKey = "vista_webdesign_gallery_50.png"
        Me.tabProductPictures.Location = New System.Drawing.Point(59, 4)
        Me.tabProductPictures.Name = "tabProductPictures"
        Me.tabProductPictures.Padding = New System.Windows.Forms.Padding(3)
        Me.tabProductPictures.Size = New System.Drawing.Size(615, 520)
        Me.tabProductPictures.TabIndex = 1
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.SplitContainer21)
        Me.GroupBox19.Controls.Add(Me.FlowLayoutPanel37)
        Me.GroupBox19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox19.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox19.Size = New System.Drawing.Size(609, 514)
        Me.GroupBox19.TabIndex = 4
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Pictures"
        '
        'SplitContainer21
        '
        Me.SplitContainer21.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer21.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer21.Location = New System.Drawing.Point(64, 21)
        Me.SplitContainer21.Name = "SplitContainer21"
        '
        'SplitContainer21.Panel1
        '
        Me.SplitContainer21.Panel1.Controls.Add(Me.FlowLayoutPanel36)
        '
        'SplitContainer21.Panel2
        '
        Me.SplitContainer21.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SplitContainer21.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer21.Panel2.Controls.Add(Me.Panel4)
        Me.SplitContainer21.Panel2.Controls.Add(Me.FlowLayoutPanel39)
        Me.SplitContainer21.Size = New System.Drawing.Size(537, 485)
        Me.SplitContainer21.SplitterDistance = 122
        Me.SplitContainer21.SplitterWidth = 10
        Me.SplitContainer21.TabIndex = 17
        '
        'FlowLayoutPanel36
        '
        Me.FlowLayoutPanel36.AutoScroll = True
        Me.FlowLayoutPanel36.BackColor = System.Drawing.Color.Gray
        Me.FlowLayoutPanel36.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel36.Controls.Add(Me.Button20)
        Me.FlowLayoutPanel36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel36.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel36.MinimumSize = New System.Drawing.Size(85, 4)
        Me.FlowLayoutPanel36.Name = "FlowLayoutPanel36"
        Me.FlowLayoutPanel36.Padding = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.FlowLayoutPanel36.Size = New System.Drawing.Size(122, 485)
        Me.FlowLayoutPanel36.TabIndex = 15
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.SystemColors.Control
        Me.Button20.BackgroundImage = My.Resources.Resources.Main_Bottom
        Me.Button20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button20.Location = New System.Drawing.Point(4, 4)
        Me.Button20.Margin = New System.Windows.Forms.Padding(2)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(109, 100)
        Me.Button20.TabIndex = 0
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.flowPicProductLarge)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(56, 53)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(349, 432)
        Me.Panel1.TabIndex = 19
        '
        'flowPicProductLarge
        '
        Me.flowPicProductLarge.AutoScroll = True
        Me.flowPicProductLarge.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.flowPicProductLarge.Controls.Add(Me.picProductLargePic)
        Me.flowPicProductLarge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flowPicProductLarge.Location = New System.Drawing.Point(0, 0)
        Me.flowPicProductLarge.Name = "flowPicProductLarge"
        Me.flowPicProductLarge.Size = New System.Drawing.Size(349, 432)
        Me.flowPicProductLarge.TabIndex = 0
        '
        'picProductLargePic
        '
        Me.picProductLargePic.BackColor = System.Drawing.Color.Transparent
        Me.picProductLargePic.Image = My.Resources.Resources.Main_Bottom
        Me.picProductLargePic.Location = New System.Drawing.Point(0, 0)
        Me.picProductLargePic.Margin = New System.Windows.Forms.Padding(0)
        Me.picProductLargePic.Name = "picProductLargePic"
        Me.picProductLargePic.Size = New System.Drawing.Size(640, 142)
        Me.picProductLargePic.TabIndex = 0
        Me.picProductLargePic.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.chProductLargePic)
        Me.Panel4.Controls.Add(Me.Button17)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(56, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel4.Size = New System.Drawing.Size(349, 53)
        Me.Panel4.TabIndex = 18
        '
        'chProductLargePic
        '
        Me.chProductLargePic.AutoSize = True
        Me.chProductLargePic.BackColor = System.Drawing.Color.Transparent
        Me.chProductLargePic.Dock = System.Windows.Forms.DockStyle.Right
        Me.chProductLargePic.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chProductLargePic.Location = New System.Drawing.Point(128, 2)
        Me.chProductLargePic.Name = "chProductLargePic"
        Me.chProductLargePic.Size = New System.Drawing.Size(87, 49)
        Me.chProductLargePic.TabIndex = 1
        Me.chProductLargePic.Text = "Zoom to Fit"
        Me.chProductLargePic.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.AutoSize = True
        Me.Button17.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button17.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button17.Location = New System.Drawing.Point(215, 2)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(132, 49)
        Me.Button17.TabIndex = 2
        Me.Button17.Text = "Background Color"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label17.Location = New System.Drawing.Point(6, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(135, 15)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Original Size: 200 x 250"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel39
        '
        Me.FlowLayoutPanel39.AutoSize = True
        Me.FlowLayoutPanel39.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel39.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel39.Controls.Add(Me.PictureBox28)
        Me.FlowLayoutPanel39.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel39.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel39.Name = "FlowLayoutPanel39"
        Me.FlowLayoutPanel39.Size = New System.Drawing.Size(56, 485)
        Me.FlowLayoutPanel39.TabIndex = 17
        '
        'PictureBox28
        '
        Me.PictureBox28.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox28.Image = CType(resources.GetObject("PictureBox28.Image"), System.Drawing.Image)
        Me.PictureBox28.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox28.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox28.TabIndex = 0
        Me.PictureBox28.TabStop = False
        '
        'FlowLayoutPanel37
        '
        Me.FlowLayoutPanel37.AutoSize = True
        Me.FlowLayoutPanel37.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel37.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel37.Controls.Add(Me.PictureBox23)
        Me.FlowLayoutPanel37.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel37.Location = New System.Drawing.Point(8, 21)
        Me.FlowLayoutPanel37.Name = "FlowLayoutPanel37"
        Me.FlowLayoutPanel37.Size = New System.Drawing.Size(56, 485)
        Me.FlowLayoutPanel37.TabIndex = 16
        '
        'PictureBox23
        '
        Me.PictureBox23.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox23.Image = CType(resources.GetObject("PictureBox23.Image"), System.Drawing.Image)
        Me.PictureBox23.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox23.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox23.TabIndex = 0
        Me.PictureBox23.TabStop = False
        '
        'tabProductConfidential
        '
        Me.tabProductConfidential.BackColor = System.Drawing.SystemColors.Control
        Me.tabProductConfidential.Controls.Add(Me.GroupBox25)
        Me.tabProductConfidential.ImageKey = "plasticxp_business_line_chart_50.png"
        Me.tabProductConfidential.Location = New System.Drawing.Point(59, 4)
        Me.tabProductConfidential.Name = "tabProductConfidential"
        Me.tabProductConfidential.Size = New System.Drawing.Size(615, 520)
        Me.tabProductConfidential.TabIndex = 2
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.DataGridView23)
        Me.GroupBox25.Controls.Add(Me.FlowLayoutPanel45)
        Me.GroupBox25.Location = New System.Drawing.Point(74, 55)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox25.Size = New System.Drawing.Size(124, 124)
        Me.GroupBox25.TabIndex = 6
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Statistics"
        '
        'DataGridView23
        '
        Me.DataGridView23.AllowUserToAddRows = False
        Me.DataGridView23.AllowUserToDeleteRows = False
        Me.DataGridView23.AllowUserToResizeRows = False
        Me.DataGridView23.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView23.Location = New System.Drawing.Point(64, 21)
        Me.DataGridView23.Name = "DataGridView23"
        Me.DataGridView23.Size = New System.Drawing.Size(52, 95)
        Me.DataGridView23.TabIndex = 5
        '
        'FlowLayoutPanel45
        '
        Me.FlowLayoutPanel45.AutoSize = True
        Me.FlowLayoutPanel45.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel45.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel45.Controls.Add(Me.PictureBox64)
        Me.FlowLayoutPanel45.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel45.Location = New System.Drawing.Point(8, 21)
        Me.FlowLayoutPanel45.Name = "FlowLayoutPanel45"
        Me.FlowLayoutPanel45.Size = New System.Drawing.Size(56, 95)
        Me.FlowLayoutPanel45.TabIndex = 4
        '
        'PictureBox64
        '
        Me.PictureBox64.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox64.Image = CType(resources.GetObject("PictureBox64.Image"), System.Drawing.Image)
        Me.PictureBox64.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox64.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox64.Name = "PictureBox64"
        Me.PictureBox64.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox64.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox64.TabIndex = 0
        Me.PictureBox64.TabStop = False
        '
        'TabProductImages
        '
        Me.TabProductImages.ImageStream = CType(resources.GetObject("TabProductImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TabProductImages.TransparentColor = System.Drawing.Color.Transparent
        Me.TabProductImages.Images.SetKeyName(0, "realvista_general_zoom_50.png")
        Me.TabProductImages.Images.SetKeyName(1, "vista_webdesign_gallery_50.png")
        Me.TabProductImages.Images.SetKeyName(2, "plasticxp_business_line_chart_50.png")
        Me.TabProductImages.Images.SetKeyName(3, "impressions_general_info_50.png")
        Me.TabProductImages.Images.SetKeyName(4, "beta_accounting_sign_dollar_50.png")
        '
        'conTemp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.TabControl3)
        Me.Name = "conTemp"
        Me.Size = New System.Drawing.Size(711, 572)
        Me.TabControl3.ResumeLayout(False)
        Me.tabProductDetails.ResumeLayout(False)
        Me.SplitContainer20.Panel1.ResumeLayout(False)
        Me.SplitContainer20.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer20.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.SplitContainer18.Panel1.ResumeLayout(False)
        Me.SplitContainer18.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer18.ResumeLayout(False)
        Me.SplitContainer19.Panel1.ResumeLayout(False)
        Me.SplitContainer19.Panel1.PerformLayout()
        Me.SplitContainer19.Panel2.ResumeLayout(False)
        Me.SplitContainer19.Panel2.PerformLayout()
        CType(Me.SplitContainer19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer19.ResumeLayout(False)
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.MenuStrip3.ResumeLayout(False)
        Me.MenuStrip3.PerformLayout()
        Me.FlowLayoutPanel38.ResumeLayout(False)
        Me.FlowLayoutPanel38.PerformLayout()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer23.Panel1.ResumeLayout(False)
        Me.SplitContainer23.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer23.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.DataGridView13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel34.ResumeLayout(False)
        Me.FlowLayoutPanel34.PerformLayout()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer24.Panel1.ResumeLayout(False)
        Me.SplitContainer24.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer24.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.DataGridView12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel33.ResumeLayout(False)
        Me.FlowLayoutPanel33.PerformLayout()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.FlowLayoutPanel35.ResumeLayout(False)
        Me.FlowLayoutPanel35.PerformLayout()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.SplitContainer25.Panel1.ResumeLayout(False)
        Me.SplitContainer25.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer25.ResumeLayout(False)
        Me.SplitContainer26.Panel1.ResumeLayout(False)
        Me.SplitContainer26.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer26.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        CType(Me.DataGridView14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel41.ResumeLayout(False)
        Me.FlowLayoutPanel41.PerformLayout()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        CType(Me.DataGridView15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel43.ResumeLayout(False)
        Me.FlowLayoutPanel43.PerformLayout()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer27.Panel1.ResumeLayout(False)
        Me.SplitContainer27.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer27.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        CType(Me.DataGridView16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel44.ResumeLayout(False)
        Me.FlowLayoutPanel44.PerformLayout()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.FlowLayoutPanel40.ResumeLayout(False)
        Me.FlowLayoutPanel40.PerformLayout()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabProductPictures.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.SplitContainer21.Panel1.ResumeLayout(False)
        Me.SplitContainer21.Panel2.ResumeLayout(False)
        Me.SplitContainer21.Panel2.PerformLayout()
        CType(Me.SplitContainer21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer21.ResumeLayout(False)
        Me.FlowLayoutPanel36.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.flowPicProductLarge.ResumeLayout(False)
        CType(Me.picProductLargePic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.FlowLayoutPanel39.ResumeLayout(False)
        Me.FlowLayoutPanel39.PerformLayout()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel37.ResumeLayout(False)
        Me.FlowLayoutPanel37.PerformLayout()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabProductConfidential.ResumeLayout(False)
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        CType(Me.DataGridView23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel45.ResumeLayout(False)
        Me.FlowLayoutPanel45.PerformLayout()
        CType(Me.PictureBox64, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents tabProductDetails As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer20 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer18 As System.Windows.Forms.SplitContainer
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
    Friend WithEvents SplitContainer19 As System.Windows.Forms.SplitContainer
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents MenuStrip3 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlowLayoutPanel38 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents SplitContainer23 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView13 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel34 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents SplitContainer24 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView12 As System.Windows.Forms.DataGridView
    Friend WithEvents colProductShipInfoName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductShipInfoValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel33 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents FlowLayoutPanel35 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer25 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer26 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView14 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel41 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox30 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView15 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel43 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents SplitContainer27 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView16 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel44 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents FlowLayoutPanel40 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox29 As System.Windows.Forms.PictureBox
    Friend WithEvents tabProductPictures As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer21 As System.Windows.Forms.SplitContainer
    Friend WithEvents FlowLayoutPanel36 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents flowPicProductLarge As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents picProductLargePic As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents chProductLargePic As System.Windows.Forms.CheckBox
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel39 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox28 As System.Windows.Forms.PictureBox
    Friend WithEvents FlowLayoutPanel37 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents tabProductConfidential As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView23 As System.Windows.Forms.DataGridView
    Friend WithEvents FlowLayoutPanel45 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox64 As System.Windows.Forms.PictureBox
    Friend WithEvents TabProductImages As System.Windows.Forms.ImageList

End Class
