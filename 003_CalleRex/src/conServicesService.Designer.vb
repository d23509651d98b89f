<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conServicesService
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conServicesService))
        Me.TabControl5 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.SplitContainer29 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer30 = New System.Windows.Forms.SplitContainer()
        Me.WebBrowser3 = New System.Windows.Forms.WebBrowser()
        Me.SplitContainer31 = New System.Windows.Forms.SplitContainer()
        Me.ListBox6 = New System.Windows.Forms.ListBox()
        Me.MenuStrip4 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListBox7 = New System.Windows.Forms.ListBox()
        Me.MenuStrip5 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlowLayoutPanel47 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox74 = New System.Windows.Forms.PictureBox()
        Me.SplitContainer32 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.DataGridView18 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel48 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox77 = New System.Windows.Forms.PictureBox()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.ListBox8 = New System.Windows.Forms.ListBox()
        Me.FlowLayoutPanel50 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox83 = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.SplitContainer34 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer35 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.PictureBox84 = New System.Windows.Forms.PictureBox()
        Me.PictureBox85 = New System.Windows.Forms.PictureBox()
        Me.DataGridView20 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel51 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox86 = New System.Windows.Forms.PictureBox()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.PictureBox87 = New System.Windows.Forms.PictureBox()
        Me.PictureBox88 = New System.Windows.Forms.PictureBox()
        Me.DataGridView21 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel52 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox89 = New System.Windows.Forms.PictureBox()
        Me.SplitContainer36 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.PictureBox90 = New System.Windows.Forms.PictureBox()
        Me.PictureBox91 = New System.Windows.Forms.PictureBox()
        Me.DataGridView22 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel53 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox92 = New System.Windows.Forms.PictureBox()
        Me.GroupBox34 = New System.Windows.Forms.GroupBox()
        Me.PictureBox93 = New System.Windows.Forms.PictureBox()
        Me.PictureBox94 = New System.Windows.Forms.PictureBox()
        Me.ListBox9 = New System.Windows.Forms.ListBox()
        Me.FlowLayoutPanel54 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox95 = New System.Windows.Forms.PictureBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer37 = New System.Windows.Forms.SplitContainer()
        Me.FlowLayoutPanel55 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel56 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox96 = New System.Windows.Forms.PictureBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel57 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox97 = New System.Windows.Forms.PictureBox()
        Me.FlowLayoutPanel58 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox98 = New System.Windows.Forms.PictureBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel59 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox99 = New System.Windows.Forms.PictureBox()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TabControl5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.SplitContainer29, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer29.Panel1.SuspendLayout()
        Me.SplitContainer29.Panel2.SuspendLayout()
        Me.SplitContainer29.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        CType(Me.SplitContainer30, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer30.Panel1.SuspendLayout()
        Me.SplitContainer30.Panel2.SuspendLayout()
        Me.SplitContainer30.SuspendLayout()
        CType(Me.SplitContainer31, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer31.Panel1.SuspendLayout()
        Me.SplitContainer31.Panel2.SuspendLayout()
        Me.SplitContainer31.SuspendLayout()
        Me.MenuStrip4.SuspendLayout()
        Me.MenuStrip5.SuspendLayout()
        Me.FlowLayoutPanel47.SuspendLayout()
        CType(Me.PictureBox74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer32, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer32.Panel1.SuspendLayout()
        Me.SplitContainer32.Panel2.SuspendLayout()
        Me.SplitContainer32.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        CType(Me.DataGridView18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel48.SuspendLayout()
        CType(Me.PictureBox77, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox30.SuspendLayout()
        Me.FlowLayoutPanel50.SuspendLayout()
        CType(Me.PictureBox83, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.SplitContainer34, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer34.Panel1.SuspendLayout()
        Me.SplitContainer34.Panel2.SuspendLayout()
        Me.SplitContainer34.SuspendLayout()
        CType(Me.SplitContainer35, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer35.Panel1.SuspendLayout()
        Me.SplitContainer35.Panel2.SuspendLayout()
        Me.SplitContainer35.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        CType(Me.PictureBox84, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox85, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel51.SuspendLayout()
        CType(Me.PictureBox86, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox32.SuspendLayout()
        CType(Me.PictureBox87, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox88, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel52.SuspendLayout()
        CType(Me.PictureBox89, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer36, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer36.Panel1.SuspendLayout()
        Me.SplitContainer36.Panel2.SuspendLayout()
        Me.SplitContainer36.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        CType(Me.PictureBox90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox91, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel53.SuspendLayout()
        CType(Me.PictureBox92, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox34.SuspendLayout()
        CType(Me.PictureBox93, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox94, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel54.SuspendLayout()
        CType(Me.PictureBox95, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        CType(Me.SplitContainer37, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer37.Panel1.SuspendLayout()
        Me.SplitContainer37.Panel2.SuspendLayout()
        Me.SplitContainer37.SuspendLayout()
        Me.FlowLayoutPanel55.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.FlowLayoutPanel56.SuspendLayout()
        CType(Me.PictureBox96, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.FlowLayoutPanel57.SuspendLayout()
        CType(Me.PictureBox97, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel58.SuspendLayout()
        CType(Me.PictureBox98, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.FlowLayoutPanel59.SuspendLayout()
        CType(Me.PictureBox99, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel36.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl5
        '
        Me.TabControl5.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControl5.Controls.Add(Me.TabPage2)
        Me.TabControl5.Controls.Add(Me.TabPage3)
        Me.TabControl5.Controls.Add(Me.TabPage4)
        Me.TabControl5.Controls.Add(Me.TabPage5)
        Me.TabControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl5.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TabControl5.ItemSize = New System.Drawing.Size(55, 55)
        Me.TabControl5.Location = New System.Drawing.Point(0, 25)
        Me.TabControl5.Multiline = True
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.Padding = New System.Drawing.Point(2, 4)
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(750, 502)
        Me.TabControl5.TabIndex = 7
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.SplitContainer29)
        Me.TabPage2.ImageKey = "impressions_general_info_50.png"
        Me.TabPage2.Location = New System.Drawing.Point(59, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(687, 494)
        Me.TabPage2.TabIndex = 0
        '
        'SplitContainer29
        '
        Me.SplitContainer29.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer29.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer29.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer29.Name = "SplitContainer29"
        '
        'SplitContainer29.Panel1
        '
        Me.SplitContainer29.Panel1.Controls.Add(Me.GroupBox27)
        Me.SplitContainer29.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitContainer29.Panel1MinSize = 50
        '
        'SplitContainer29.Panel2
        '
        Me.SplitContainer29.Panel2.Controls.Add(Me.SplitContainer32)
        Me.SplitContainer29.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitContainer29.Panel2MinSize = 50
        Me.SplitContainer29.Size = New System.Drawing.Size(681, 488)
        Me.SplitContainer29.SplitterDistance = 344
        Me.SplitContainer29.SplitterWidth = 10
        Me.SplitContainer29.TabIndex = 4
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.SplitContainer30)
        Me.GroupBox27.Controls.Add(Me.FlowLayoutPanel47)
        Me.GroupBox27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox27.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox27.Size = New System.Drawing.Size(338, 482)
        Me.GroupBox27.TabIndex = 3
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Description"
        '
        'SplitContainer30
        '
        Me.SplitContainer30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer30.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer30.Location = New System.Drawing.Point(64, 21)
        Me.SplitContainer30.Name = "SplitContainer30"
        Me.SplitContainer30.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer30.Panel1
        '
        Me.SplitContainer30.Panel1.Controls.Add(Me.WebBrowser3)
        '
        'SplitContainer30.Panel2
        '
        Me.SplitContainer30.Panel2.Controls.Add(Me.SplitContainer31)
        Me.SplitContainer30.Size = New System.Drawing.Size(266, 453)
        Me.SplitContainer30.SplitterDistance = 216
        Me.SplitContainer30.SplitterWidth = 10
        Me.SplitContainer30.TabIndex = 7
        '
        'WebBrowser3
        '
        Me.WebBrowser3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser3.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser3.Name = "WebBrowser3"
        Me.WebBrowser3.Size = New System.Drawing.Size(266, 216)
        Me.WebBrowser3.TabIndex = 0
        '
        'SplitContainer31
        '
        Me.SplitContainer31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer31.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer31.Name = "SplitContainer31"
        Me.SplitContainer31.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer31.Panel1
        '
        Me.SplitContainer31.Panel1.Controls.Add(Me.ListBox6)
        Me.SplitContainer31.Panel1.Controls.Add(Me.MenuStrip4)
        '
        'SplitContainer31.Panel2
        '
        Me.SplitContainer31.Panel2.Controls.Add(Me.ListBox7)
        Me.SplitContainer31.Panel2.Controls.Add(Me.MenuStrip5)
        Me.SplitContainer31.Size = New System.Drawing.Size(266, 227)
        Me.SplitContainer31.SplitterDistance = 112
        Me.SplitContainer31.SplitterWidth = 10
        Me.SplitContainer31.TabIndex = 0
        '
        'ListBox6
        '
        Me.ListBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox6.FormattingEnabled = True
        Me.ListBox6.ItemHeight = 16
        Me.ListBox6.Location = New System.Drawing.Point(0, 24)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Size = New System.Drawing.Size(266, 88)
        Me.ListBox6.TabIndex = 3
        '
        'MenuStrip4
        '
        Me.MenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.MenuStrip4.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip4.Name = "MenuStrip4"
        Me.MenuStrip4.Size = New System.Drawing.Size(266, 24)
        Me.MenuStrip4.TabIndex = 5
        Me.MenuStrip4.Text = "MenuStrip4"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(62, 20)
        Me.ToolStripMenuItem1.Text = "Web Links"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(95, 22)
        Me.ToolStripMenuItem2.Text = "Open"
        '
        'ListBox7
        '
        Me.ListBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox7.FormattingEnabled = True
        Me.ListBox7.ItemHeight = 16
        Me.ListBox7.Location = New System.Drawing.Point(0, 24)
        Me.ListBox7.Name = "ListBox7"
        Me.ListBox7.Size = New System.Drawing.Size(266, 81)
        Me.ListBox7.TabIndex = 5
        '
        'MenuStrip5
        '
        Me.MenuStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3})
        Me.MenuStrip5.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip5.Name = "MenuStrip5"
        Me.MenuStrip5.Size = New System.Drawing.Size(266, 24)
        Me.MenuStrip5.TabIndex = 7
        Me.MenuStrip5.Text = "MenuStrip5"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4, Me.ToolStripMenuItem18})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(35, 20)
        Me.ToolStripMenuItem3.Text = "Files"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(113, 22)
        Me.ToolStripMenuItem4.Text = "Open"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(113, 22)
        Me.ToolStripMenuItem18.Text = "Properties"
        '
        'FlowLayoutPanel47
        '
        Me.FlowLayoutPanel47.AutoSize = True
        Me.FlowLayoutPanel47.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel47.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel47.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel47.Controls.Add(Me.PictureBox74)
        Me.FlowLayoutPanel47.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel47.Location = New System.Drawing.Point(8, 21)
        Me.FlowLayoutPanel47.Name = "FlowLayoutPanel47"
        Me.FlowLayoutPanel47.Size = New System.Drawing.Size(56, 453)
        Me.FlowLayoutPanel47.TabIndex = 5
        '
        'PictureBox74
        '
        Me.PictureBox74.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox74.Image = CType(resources.GetObject("PictureBox74.Image"), System.Drawing.Image)
        Me.PictureBox74.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox74.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox74.Name = "PictureBox74"
        Me.PictureBox74.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox74.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox74.TabIndex = 0
        Me.PictureBox74.TabStop = False
        '
        'SplitContainer32
        '
        Me.SplitContainer32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer32.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer32.Name = "SplitContainer32"
        Me.SplitContainer32.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer32.Panel1
        '
        Me.SplitContainer32.Panel1.Controls.Add(Me.GroupBox28)
        Me.SplitContainer32.Panel1MinSize = 50
        '
        'SplitContainer32.Panel2
        '
        Me.SplitContainer32.Panel2.Controls.Add(Me.GroupBox30)
        Me.SplitContainer32.Panel2MinSize = 75
        Me.SplitContainer32.Size = New System.Drawing.Size(321, 482)
        Me.SplitContainer32.SplitterDistance = 278
        Me.SplitContainer32.SplitterWidth = 10
        Me.SplitContainer32.TabIndex = 3
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.DataGridView18)
        Me.GroupBox28.Controls.Add(Me.FlowLayoutPanel48)
        Me.GroupBox28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox28.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox28.Size = New System.Drawing.Size(321, 278)
        Me.GroupBox28.TabIndex = 1
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Properties"
        '
        'DataGridView18
        '
        Me.DataGridView18.AllowUserToAddRows = False
        Me.DataGridView18.AllowUserToDeleteRows = False
        Me.DataGridView18.AllowUserToResizeRows = False
        Me.DataGridView18.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView18.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25})
        Me.DataGridView18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView18.Location = New System.Drawing.Point(64, 21)
        Me.DataGridView18.Name = "DataGridView18"
        Me.DataGridView18.Size = New System.Drawing.Size(249, 249)
        Me.DataGridView18.TabIndex = 6
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn24.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn25.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.Width = 68
        '
        'FlowLayoutPanel48
        '
        Me.FlowLayoutPanel48.AutoSize = True
        Me.FlowLayoutPanel48.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel48.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel48.Controls.Add(Me.PictureBox77)
        Me.FlowLayoutPanel48.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel48.Location = New System.Drawing.Point(8, 21)
        Me.FlowLayoutPanel48.Name = "FlowLayoutPanel48"
        Me.FlowLayoutPanel48.Size = New System.Drawing.Size(56, 249)
        Me.FlowLayoutPanel48.TabIndex = 4
        '
        'PictureBox77
        '
        Me.PictureBox77.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox77.Image = CType(resources.GetObject("PictureBox77.Image"), System.Drawing.Image)
        Me.PictureBox77.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox77.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox77.Name = "PictureBox77"
        Me.PictureBox77.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox77.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox77.TabIndex = 0
        Me.PictureBox77.TabStop = False
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.ListBox8)
        Me.GroupBox30.Controls.Add(Me.FlowLayoutPanel50)
        Me.GroupBox30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox30.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox30.Size = New System.Drawing.Size(321, 194)
        Me.GroupBox30.TabIndex = 2
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Groups"
        '
        'ListBox8
        '
        Me.ListBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox8.FormattingEnabled = True
        Me.ListBox8.ItemHeight = 16
        Me.ListBox8.Location = New System.Drawing.Point(64, 21)
        Me.ListBox8.Name = "ListBox8"
        Me.ListBox8.Size = New System.Drawing.Size(249, 165)
        Me.ListBox8.TabIndex = 5
        '
        'FlowLayoutPanel50
        '
        Me.FlowLayoutPanel50.AutoSize = True
        Me.FlowLayoutPanel50.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel50.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel50.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel50.Controls.Add(Me.PictureBox83)
        Me.FlowLayoutPanel50.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel50.Location = New System.Drawing.Point(8, 21)
        Me.FlowLayoutPanel50.Name = "FlowLayoutPanel50"
        Me.FlowLayoutPanel50.Size = New System.Drawing.Size(56, 165)
        Me.FlowLayoutPanel50.TabIndex = 4
        '
        'PictureBox83
        '
        Me.PictureBox83.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox83.Image = CType(resources.GetObject("PictureBox83.Image"), System.Drawing.Image)
        Me.PictureBox83.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox83.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox83.Name = "PictureBox83"
        Me.PictureBox83.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox83.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox83.TabIndex = 0
        Me.PictureBox83.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.SplitContainer34)
        Me.TabPage3.ImageKey = "realvista_general_zoom_50.png"
        Me.TabPage3.Location = New System.Drawing.Point(59, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(687, 494)
        Me.TabPage3.TabIndex = 3
        '
        'SplitContainer34
        '
        Me.SplitContainer34.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer34.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer34.Name = "SplitContainer34"
        Me.SplitContainer34.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer34.Panel1
        '
        Me.SplitContainer34.Panel1.Controls.Add(Me.SplitContainer35)
        '
        'SplitContainer34.Panel2
        '
        Me.SplitContainer34.Panel2.Controls.Add(Me.SplitContainer36)
        Me.SplitContainer34.Size = New System.Drawing.Size(637, 368)
        Me.SplitContainer34.SplitterDistance = 183
        Me.SplitContainer34.SplitterWidth = 10
        Me.SplitContainer34.TabIndex = 9
        '
        'SplitContainer35
        '
        Me.SplitContainer35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer35.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer35.Name = "SplitContainer35"
        '
        'SplitContainer35.Panel1
        '
        Me.SplitContainer35.Panel1.Controls.Add(Me.GroupBox31)
        '
        'SplitContainer35.Panel2
        '
        Me.SplitContainer35.Panel2.Controls.Add(Me.GroupBox32)
        Me.SplitContainer35.Size = New System.Drawing.Size(637, 183)
        Me.SplitContainer35.SplitterDistance = 282
        Me.SplitContainer35.SplitterWidth = 10
        Me.SplitContainer35.TabIndex = 0
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.PictureBox84)
        Me.GroupBox31.Controls.Add(Me.PictureBox85)
        Me.GroupBox31.Controls.Add(Me.DataGridView20)
        Me.GroupBox31.Controls.Add(Me.FlowLayoutPanel51)
        Me.GroupBox31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox31.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox31.Size = New System.Drawing.Size(282, 183)
        Me.GroupBox31.TabIndex = 4
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Prices"
        '
        'PictureBox84
        '
        Me.PictureBox84.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox84.Image = My.Resources.Resources.Minimize_18
        Me.PictureBox84.Location = New System.Drawing.Point(240, 0)
        Me.PictureBox84.Name = "PictureBox84"
        Me.PictureBox84.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox84.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox84.TabIndex = 7
        Me.PictureBox84.TabStop = False
        '
        'PictureBox85
        '
        Me.PictureBox85.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox85.Enabled = False
        Me.PictureBox85.Image = My.Resources.Resources.Maximize_Disabled_18
        Me.PictureBox85.Location = New System.Drawing.Point(260, 0)
        Me.PictureBox85.Name = "PictureBox85"
        Me.PictureBox85.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox85.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox85.TabIndex = 6
        Me.PictureBox85.TabStop = False
        '
        'DataGridView20
        '
        Me.DataGridView20.AllowUserToAddRows = False
        Me.DataGridView20.AllowUserToDeleteRows = False
        Me.DataGridView20.AllowUserToResizeRows = False
        Me.DataGridView20.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView20.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31})
        Me.DataGridView20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView20.Location = New System.Drawing.Point(64, 21)
        Me.DataGridView20.Name = "DataGridView20"
        Me.DataGridView20.Size = New System.Drawing.Size(210, 154)
        Me.DataGridView20.TabIndex = 5
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn28.HeaderText = "Format"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.Width = 78
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn29.HeaderText = "Price"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.Width = 65
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn30.HeaderText = "Unit Qty"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.Width = 83
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn31.HeaderText = "Codes"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.Width = 74
        '
        'FlowLayoutPanel51
        '
        Me.FlowLayoutPanel51.AutoSize = True
        Me.FlowLayoutPanel51.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel51.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel51.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel51.Controls.Add(Me.PictureBox86)
        Me.FlowLayoutPanel51.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel51.Location = New System.Drawing.Point(8, 21)
        Me.FlowLayoutPanel51.Name = "FlowLayoutPanel51"
        Me.FlowLayoutPanel51.Size = New System.Drawing.Size(56, 154)
        Me.FlowLayoutPanel51.TabIndex = 4
        '
        'PictureBox86
        '
        Me.PictureBox86.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox86.Image = CType(resources.GetObject("PictureBox86.Image"), System.Drawing.Image)
        Me.PictureBox86.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox86.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox86.Name = "PictureBox86"
        Me.PictureBox86.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox86.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox86.TabIndex = 0
        Me.PictureBox86.TabStop = False
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.PictureBox87)
        Me.GroupBox32.Controls.Add(Me.PictureBox88)
        Me.GroupBox32.Controls.Add(Me.DataGridView21)
        Me.GroupBox32.Controls.Add(Me.FlowLayoutPanel52)
        Me.GroupBox32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox32.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox32.Size = New System.Drawing.Size(345, 183)
        Me.GroupBox32.TabIndex = 8
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "Sales Rep."
        '
        'PictureBox87
        '
        Me.PictureBox87.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox87.Image = My.Resources.Resources.Minimize_18
        Me.PictureBox87.Location = New System.Drawing.Point(300, 0)
        Me.PictureBox87.Name = "PictureBox87"
        Me.PictureBox87.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox87.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox87.TabIndex = 9
        Me.PictureBox87.TabStop = False
        '
        'PictureBox88
        '
        Me.PictureBox88.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox88.Enabled = False
        Me.PictureBox88.Image = My.Resources.Resources.Maximize_Disabled_18
        Me.PictureBox88.Location = New System.Drawing.Point(320, 0)
        Me.PictureBox88.Name = "PictureBox88"
        Me.PictureBox88.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox88.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox88.TabIndex = 8
        Me.PictureBox88.TabStop = False
        '
        'DataGridView21
        '
        Me.DataGridView21.AllowUserToAddRows = False
        Me.DataGridView21.AllowUserToDeleteRows = False
        Me.DataGridView21.AllowUserToResizeRows = False
        Me.DataGridView21.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView21.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34})
        Me.DataGridView21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView21.Location = New System.Drawing.Point(64, 21)
        Me.DataGridView21.Name = "DataGridView21"
        Me.DataGridView21.Size = New System.Drawing.Size(273, 154)
        Me.DataGridView21.TabIndex = 5
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn32.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.Width = 69
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn33.HeaderText = "Price"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.Width = 65
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn34.HeaderText = "Qty"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        '
        'FlowLayoutPanel52
        '
        Me.FlowLayoutPanel52.AutoSize = True
        Me.FlowLayoutPanel52.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel52.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel52.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel52.Controls.Add(Me.PictureBox89)
        Me.FlowLayoutPanel52.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel52.Location = New System.Drawing.Point(8, 21)
        Me.FlowLayoutPanel52.Name = "FlowLayoutPanel52"
        Me.FlowLayoutPanel52.Size = New System.Drawing.Size(56, 154)
        Me.FlowLayoutPanel52.TabIndex = 4
        '
        'PictureBox89
        '
        Me.PictureBox89.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox89.Image = CType(resources.GetObject("PictureBox89.Image"), System.Drawing.Image)
        Me.PictureBox89.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox89.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox89.Name = "PictureBox89"
        Me.PictureBox89.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox89.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox89.TabIndex = 0
        Me.PictureBox89.TabStop = False
        '
        'SplitContainer36
        '
        Me.SplitContainer36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer36.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer36.Name = "SplitContainer36"
        '
        'SplitContainer36.Panel1
        '
        Me.SplitContainer36.Panel1.Controls.Add(Me.GroupBox33)
        '
        'SplitContainer36.Panel2
        '
        Me.SplitContainer36.Panel2.Controls.Add(Me.GroupBox34)
        Me.SplitContainer36.Size = New System.Drawing.Size(637, 175)
        Me.SplitContainer36.SplitterDistance = 282
        Me.SplitContainer36.SplitterWidth = 10
        Me.SplitContainer36.TabIndex = 1
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.PictureBox90)
        Me.GroupBox33.Controls.Add(Me.PictureBox91)
        Me.GroupBox33.Controls.Add(Me.DataGridView22)
        Me.GroupBox33.Controls.Add(Me.FlowLayoutPanel53)
        Me.GroupBox33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox33.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox33.Size = New System.Drawing.Size(282, 175)
        Me.GroupBox33.TabIndex = 7
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Price Changes"
        '
        'PictureBox90
        '
        Me.PictureBox90.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox90.Image = My.Resources.Resources.Minimize_18
        Me.PictureBox90.Location = New System.Drawing.Point(240, 0)
        Me.PictureBox90.Name = "PictureBox90"
        Me.PictureBox90.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox90.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox90.TabIndex = 9
        Me.PictureBox90.TabStop = False
        '
        'PictureBox91
        '
        Me.PictureBox91.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox91.Enabled = False
        Me.PictureBox91.Image = My.Resources.Resources.Maximize_Disabled_18
        Me.PictureBox91.Location = New System.Drawing.Point(260, 0)
        Me.PictureBox91.Name = "PictureBox91"
        Me.PictureBox91.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox91.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox91.TabIndex = 8
        Me.PictureBox91.TabStop = False
        '
        'DataGridView22
        '
        Me.DataGridView22.AllowUserToAddRows = False
        Me.DataGridView22.AllowUserToDeleteRows = False
        Me.DataGridView22.AllowUserToResizeRows = False
        Me.DataGridView22.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView22.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn37})
        Me.DataGridView22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView22.Location = New System.Drawing.Point(64, 21)
        Me.DataGridView22.Name = "DataGridView22"
        Me.DataGridView22.Size = New System.Drawing.Size(210, 146)
        Me.DataGridView22.TabIndex = 5
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn35.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.Width = 63
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn36.HeaderText = "Price"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.Width = 65
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn37.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        '
        'FlowLayoutPanel53
        '
        Me.FlowLayoutPanel53.AutoSize = True
        Me.FlowLayoutPanel53.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel53.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel53.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel53.Controls.Add(Me.PictureBox92)
        Me.FlowLayoutPanel53.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel53.Location = New System.Drawing.Point(8, 21)
        Me.FlowLayoutPanel53.Name = "FlowLayoutPanel53"
        Me.FlowLayoutPanel53.Size = New System.Drawing.Size(56, 146)
        Me.FlowLayoutPanel53.TabIndex = 4
        '
        'PictureBox92
        '
        Me.PictureBox92.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox92.Image = CType(resources.GetObject("PictureBox92.Image"), System.Drawing.Image)
        Me.PictureBox92.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox92.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox92.Name = "PictureBox92"
        Me.PictureBox92.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox92.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox92.TabIndex = 0
        Me.PictureBox92.TabStop = False
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.PictureBox93)
        Me.GroupBox34.Controls.Add(Me.PictureBox94)
        Me.GroupBox34.Controls.Add(Me.ListBox9)
        Me.GroupBox34.Controls.Add(Me.FlowLayoutPanel54)
        Me.GroupBox34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox34.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox34.Size = New System.Drawing.Size(345, 175)
        Me.GroupBox34.TabIndex = 5
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "Allocations"
        '
        'PictureBox93
        '
        Me.PictureBox93.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox93.Image = My.Resources.Resources.Minimize_18
        Me.PictureBox93.Location = New System.Drawing.Point(300, 0)
        Me.PictureBox93.Name = "PictureBox93"
        Me.PictureBox93.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox93.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox93.TabIndex = 7
        Me.PictureBox93.TabStop = False
        '
        'PictureBox94
        '
        Me.PictureBox94.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox94.Enabled = False
        Me.PictureBox94.Image = My.Resources.Resources.Maximize_Disabled_18
        Me.PictureBox94.Location = New System.Drawing.Point(320, 0)
        Me.PictureBox94.Name = "PictureBox94"
        Me.PictureBox94.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox94.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox94.TabIndex = 6
        Me.PictureBox94.TabStop = False
        '
        'ListBox9
        '
        Me.ListBox9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox9.FormattingEnabled = True
        Me.ListBox9.ItemHeight = 16
        Me.ListBox9.Location = New System.Drawing.Point(64, 21)
        Me.ListBox9.Name = "ListBox9"
        Me.ListBox9.Size = New System.Drawing.Size(273, 146)
        Me.ListBox9.TabIndex = 5
        '
        'FlowLayoutPanel54
        '
        Me.FlowLayoutPanel54.AutoSize = True
        Me.FlowLayoutPanel54.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel54.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel54.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel54.Controls.Add(Me.PictureBox95)
        Me.FlowLayoutPanel54.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel54.Location = New System.Drawing.Point(8, 21)
        Me.FlowLayoutPanel54.Name = "FlowLayoutPanel54"
        Me.FlowLayoutPanel54.Size = New System.Drawing.Size(56, 146)
        Me.FlowLayoutPanel54.TabIndex = 4
        '
        'PictureBox95
        '
        Me.PictureBox95.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox95.Image = CType(resources.GetObject("PictureBox95.Image"), System.Drawing.Image)
        Me.PictureBox95.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox95.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox95.Name = "PictureBox95"
        Me.PictureBox95.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox95.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox95.TabIndex = 0
        Me.PictureBox95.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.GroupBox35)
        Me.TabPage4.ImageKey = "vista_webdesign_gallery_50.png"
        Me.TabPage4.Location = New System.Drawing.Point(59, 4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(687, 494)
        Me.TabPage4.TabIndex = 1
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.SplitContainer37)
        Me.GroupBox35.Controls.Add(Me.FlowLayoutPanel58)
        Me.GroupBox35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox35.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox35.Size = New System.Drawing.Size(637, 368)
        Me.GroupBox35.TabIndex = 4
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "Pictures"
        '
        'SplitContainer37
        '
        Me.SplitContainer37.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer37.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer37.Location = New System.Drawing.Point(64, 21)
        Me.SplitContainer37.Name = "SplitContainer37"
        '
        'SplitContainer37.Panel1
        '
        Me.SplitContainer37.Panel1.Controls.Add(Me.FlowLayoutPanel55)
        '
        'SplitContainer37.Panel2
        '
        Me.SplitContainer37.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SplitContainer37.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer37.Panel2.Controls.Add(Me.Panel7)
        Me.SplitContainer37.Panel2.Controls.Add(Me.FlowLayoutPanel57)
        Me.SplitContainer37.Size = New System.Drawing.Size(565, 339)
        Me.SplitContainer37.SplitterDistance = 123
        Me.SplitContainer37.SplitterWidth = 10
        Me.SplitContainer37.TabIndex = 17
        '
        'FlowLayoutPanel55
        '
        Me.FlowLayoutPanel55.AutoScroll = True
        Me.FlowLayoutPanel55.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.FlowLayoutPanel55.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel55.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel55.Controls.Add(Me.Button23)
        Me.FlowLayoutPanel55.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel55.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel55.MinimumSize = New System.Drawing.Size(85, 4)
        Me.FlowLayoutPanel55.Name = "FlowLayoutPanel55"
        Me.FlowLayoutPanel55.Padding = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.FlowLayoutPanel55.Size = New System.Drawing.Size(123, 339)
        Me.FlowLayoutPanel55.TabIndex = 15
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.SystemColors.Control
        Me.Button23.BackgroundImage = My.Resources.Resources.Main_Bottom
        Me.Button23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button23.Location = New System.Drawing.Point(4, 4)
        Me.Button23.Margin = New System.Windows.Forms.Padding(2)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(109, 100)
        Me.Button23.TabIndex = 0
        Me.Button23.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.FlowLayoutPanel56)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(56, 28)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(376, 311)
        Me.Panel2.TabIndex = 19
        '
        'FlowLayoutPanel56
        '
        Me.FlowLayoutPanel56.AutoScroll = True
        Me.FlowLayoutPanel56.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FlowLayoutPanel56.Controls.Add(Me.PictureBox96)
        Me.FlowLayoutPanel56.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel56.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel56.Name = "FlowLayoutPanel56"
        Me.FlowLayoutPanel56.Size = New System.Drawing.Size(376, 311)
        Me.FlowLayoutPanel56.TabIndex = 0
        '
        'PictureBox96
        '
        Me.PictureBox96.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox96.Image = My.Resources.Resources.Main_Bottom
        Me.PictureBox96.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox96.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox96.Name = "PictureBox96"
        Me.PictureBox96.Size = New System.Drawing.Size(640, 142)
        Me.PictureBox96.TabIndex = 0
        Me.PictureBox96.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.Control
        Me.Panel7.BackgroundImage = CType(resources.GetObject("Panel7.BackgroundImage"), System.Drawing.Image)
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.Controls.Add(Me.CheckBox6)
        Me.Panel7.Controls.Add(Me.Button24)
        Me.Panel7.Controls.Add(Me.Label16)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(56, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel7.Size = New System.Drawing.Size(376, 28)
        Me.Panel7.TabIndex = 18
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox6.Dock = System.Windows.Forms.DockStyle.Right
        Me.CheckBox6.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CheckBox6.Location = New System.Drawing.Point(155, 2)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(87, 24)
        Me.CheckBox6.TabIndex = 1
        Me.CheckBox6.Text = "Zoom to Fit"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'Button24
        '
        Me.Button24.AutoSize = True
        Me.Button24.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button24.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button24.Location = New System.Drawing.Point(242, 2)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(132, 24)
        Me.Button24.TabIndex = 2
        Me.Button24.Text = "Background Color"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label16.Location = New System.Drawing.Point(6, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(135, 15)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Original Size: 200 x 250"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel57
        '
        Me.FlowLayoutPanel57.AutoSize = True
        Me.FlowLayoutPanel57.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel57.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel57.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel57.Controls.Add(Me.PictureBox97)
        Me.FlowLayoutPanel57.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel57.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel57.Name = "FlowLayoutPanel57"
        Me.FlowLayoutPanel57.Size = New System.Drawing.Size(56, 339)
        Me.FlowLayoutPanel57.TabIndex = 17
        '
        'PictureBox97
        '
        Me.PictureBox97.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox97.Image = CType(resources.GetObject("PictureBox97.Image"), System.Drawing.Image)
        Me.PictureBox97.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox97.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox97.Name = "PictureBox97"
        Me.PictureBox97.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox97.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox97.TabIndex = 0
        Me.PictureBox97.TabStop = False
        '
        'FlowLayoutPanel58
        '
        Me.FlowLayoutPanel58.AutoSize = True
        Me.FlowLayoutPanel58.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel58.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel58.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel58.Controls.Add(Me.PictureBox98)
        Me.FlowLayoutPanel58.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel58.Location = New System.Drawing.Point(8, 21)
        Me.FlowLayoutPanel58.Name = "FlowLayoutPanel58"
        Me.FlowLayoutPanel58.Size = New System.Drawing.Size(56, 339)
        Me.FlowLayoutPanel58.TabIndex = 16
        '
        'PictureBox98
        '
        Me.PictureBox98.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox98.Image = CType(resources.GetObject("PictureBox98.Image"), System.Drawing.Image)
        Me.PictureBox98.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox98.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox98.Name = "PictureBox98"
        Me.PictureBox98.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox98.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox98.TabIndex = 0
        Me.PictureBox98.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.GroupBox36)
        Me.TabPage5.ImageKey = "plasticxp_business_line_chart_50.png"
        Me.TabPage5.Location = New System.Drawing.Point(59, 4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(687, 494)
        Me.TabPage5.TabIndex = 2
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.FlowLayoutPanel59)
        Me.GroupBox36.Location = New System.Drawing.Point(74, 185)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox36.Size = New System.Drawing.Size(279, 135)
        Me.GroupBox36.TabIndex = 6
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "Product Statistics"
        '
        'FlowLayoutPanel59
        '
        Me.FlowLayoutPanel59.AutoSize = True
        Me.FlowLayoutPanel59.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel59.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel59.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel59.Controls.Add(Me.PictureBox99)
        Me.FlowLayoutPanel59.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel59.Location = New System.Drawing.Point(8, 21)
        Me.FlowLayoutPanel59.Name = "FlowLayoutPanel59"
        Me.FlowLayoutPanel59.Size = New System.Drawing.Size(56, 106)
        Me.FlowLayoutPanel59.TabIndex = 4
        '
        'PictureBox99
        '
        Me.PictureBox99.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox99.Image = CType(resources.GetObject("PictureBox99.Image"), System.Drawing.Image)
        Me.PictureBox99.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox99.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox99.Name = "PictureBox99"
        Me.PictureBox99.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox99.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox99.TabIndex = 0
        Me.PictureBox99.TabStop = False
        '
        'Panel36
        '
        Me.Panel36.BackgroundImage = My.Resources.Resources.Gradient_Blue
        Me.Panel36.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel36.Controls.Add(Me.Label52)
        Me.Panel36.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel36.Location = New System.Drawing.Point(0, 0)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(750, 25)
        Me.Panel36.TabIndex = 25
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label52.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(0, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(750, 25)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "Service"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'conServicesService
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.TabControl5)
        Me.Controls.Add(Me.Panel36)
        Me.Name = "conServicesService"
        Me.Size = New System.Drawing.Size(750, 527)
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.SplitContainer29.Panel1.ResumeLayout(False)
        Me.SplitContainer29.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer29, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer29.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.SplitContainer30.Panel1.ResumeLayout(False)
        Me.SplitContainer30.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer30, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer30.ResumeLayout(False)
        Me.SplitContainer31.Panel1.ResumeLayout(False)
        Me.SplitContainer31.Panel1.PerformLayout()
        Me.SplitContainer31.Panel2.ResumeLayout(False)
        Me.SplitContainer31.Panel2.PerformLayout()
        CType(Me.SplitContainer31, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer31.ResumeLayout(False)
        Me.MenuStrip4.ResumeLayout(False)
        Me.MenuStrip4.PerformLayout()
        Me.MenuStrip5.ResumeLayout(False)
        Me.MenuStrip5.PerformLayout()
        Me.FlowLayoutPanel47.ResumeLayout(False)
        Me.FlowLayoutPanel47.PerformLayout()
        CType(Me.PictureBox74, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer32.Panel1.ResumeLayout(False)
        Me.SplitContainer32.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer32, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer32.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        CType(Me.DataGridView18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel48.ResumeLayout(False)
        Me.FlowLayoutPanel48.PerformLayout()
        CType(Me.PictureBox77, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.FlowLayoutPanel50.ResumeLayout(False)
        Me.FlowLayoutPanel50.PerformLayout()
        CType(Me.PictureBox83, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.SplitContainer34.Panel1.ResumeLayout(False)
        Me.SplitContainer34.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer34, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer34.ResumeLayout(False)
        Me.SplitContainer35.Panel1.ResumeLayout(False)
        Me.SplitContainer35.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer35, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer35.ResumeLayout(False)
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        CType(Me.PictureBox84, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox85, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel51.ResumeLayout(False)
        Me.FlowLayoutPanel51.PerformLayout()
        CType(Me.PictureBox86, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        CType(Me.PictureBox87, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox88, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel52.ResumeLayout(False)
        Me.FlowLayoutPanel52.PerformLayout()
        CType(Me.PictureBox89, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer36.Panel1.ResumeLayout(False)
        Me.SplitContainer36.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer36, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer36.ResumeLayout(False)
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox33.PerformLayout()
        CType(Me.PictureBox90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox91, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel53.ResumeLayout(False)
        Me.FlowLayoutPanel53.PerformLayout()
        CType(Me.PictureBox92, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox34.PerformLayout()
        CType(Me.PictureBox93, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox94, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel54.ResumeLayout(False)
        Me.FlowLayoutPanel54.PerformLayout()
        CType(Me.PictureBox95, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.SplitContainer37.Panel1.ResumeLayout(False)
        Me.SplitContainer37.Panel2.ResumeLayout(False)
        Me.SplitContainer37.Panel2.PerformLayout()
        CType(Me.SplitContainer37, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer37.ResumeLayout(False)
        Me.FlowLayoutPanel55.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.FlowLayoutPanel56.ResumeLayout(False)
        CType(Me.PictureBox96, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.FlowLayoutPanel57.ResumeLayout(False)
        Me.FlowLayoutPanel57.PerformLayout()
        CType(Me.PictureBox97, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel58.ResumeLayout(False)
        Me.FlowLayoutPanel58.PerformLayout()
        CType(Me.PictureBox98, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.FlowLayoutPanel59.ResumeLayout(False)
        Me.FlowLayoutPanel59.PerformLayout()
        CType(Me.PictureBox99, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel36.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl5 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer29 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer30 As System.Windows.Forms.SplitContainer
    Friend WithEvents WebBrowser3 As System.Windows.Forms.WebBrowser
    Friend WithEvents SplitContainer31 As System.Windows.Forms.SplitContainer
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents MenuStrip4 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox
    Friend WithEvents MenuStrip5 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlowLayoutPanel47 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox74 As System.Windows.Forms.PictureBox
    Friend WithEvents SplitContainer32 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView18 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel48 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox77 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox30 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox8 As System.Windows.Forms.ListBox
    Friend WithEvents FlowLayoutPanel50 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox83 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer34 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer35 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox84 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox85 As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridView20 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel51 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox86 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox32 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox87 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox88 As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridView21 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel52 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox89 As System.Windows.Forms.PictureBox
    Friend WithEvents SplitContainer36 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox33 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox90 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox91 As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridView22 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel53 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox92 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox34 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox93 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox94 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox9 As System.Windows.Forms.ListBox
    Friend WithEvents FlowLayoutPanel54 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox95 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox35 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer37 As System.Windows.Forms.SplitContainer
    Friend WithEvents FlowLayoutPanel55 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel56 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox96 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel57 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox97 As System.Windows.Forms.PictureBox
    Friend WithEvents FlowLayoutPanel58 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox98 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox36 As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel59 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox99 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel36 As System.Windows.Forms.Panel
    Friend WithEvents Label52 As System.Windows.Forms.Label
End Class
