<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conManagementShipping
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conManagementShipping))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.menuBoxEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mEditItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mEditDimensions = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.gridShippingLocations = New CalleRex.DBGrid()
        Me.WorkUID5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove5 = New CalleRex.ButtonColumn()
        Me.colEdit5 = New CalleRex.ButtonColumn()
        Me.colShow = New CalleRex.ButtonColumn()
        Me.Name5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Taxes_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rates_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZoneNamesToUse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.bAddLocation = New System.Windows.Forms.Button()
        Me.groupTaxes = New System.Windows.Forms.GroupBox()
        Me.gridTaxes = New CalleRex.DBGrid()
        Me.WorkUID9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove9 = New CalleRex.ButtonColumn()
        Me.Name9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Percentage8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AddPreviousTaxesToTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RoundUpFrom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bAddTax = New System.Windows.Forms.Button()
        Me.comboTaxes = New CalleRex.DataCombo()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.splitShippingLocations = New System.Windows.Forms.SplitContainer()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.gridShippingGrid = New CalleRex.DBGrid()
        Me.colWorkUID6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDummy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colName6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLength = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWidth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHeight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWeight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMaxCubicSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIsMetric = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHasTracking = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panelShippingGrid = New System.Windows.Forms.Panel()
        Me.tHandling = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel7 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.bShippingGridEdit = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.bAddCountry = New System.Windows.Forms.Button()
        Me.menuBoxEdit.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.gridShippingLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupTaxes.SuspendLayout()
        CType(Me.gridTaxes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.splitShippingLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitShippingLocations.Panel1.SuspendLayout()
        Me.splitShippingLocations.Panel2.SuspendLayout()
        Me.splitShippingLocations.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.gridShippingGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelShippingGrid.SuspendLayout()
        Me.FlowLayoutPanel7.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuBoxEdit
        '
        Me.menuBoxEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mEditItem, Me.mEditDimensions})
        Me.menuBoxEdit.Name = "menuBundlesEdit"
        Me.menuBoxEdit.Size = New System.Drawing.Size(137, 48)
        '
        'mEditItem
        '
        Me.mEditItem.Name = "mEditItem"
        Me.mEditItem.Size = New System.Drawing.Size(136, 22)
        Me.mEditItem.Text = "Item"
        '
        'mEditDimensions
        '
        Me.mEditDimensions.Name = "mEditDimensions"
        Me.mEditDimensions.Size = New System.Drawing.Size(136, 22)
        Me.mEditDimensions.Text = "Dimensions"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.gridShippingLocations)
        Me.GroupBox4.Controls.Add(Me.FlowLayoutPanel4)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox4.Size = New System.Drawing.Size(929, 240)
        Me.GroupBox4.TabIndex = 56
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Shipping Locations"
        '
        'gridShippingLocations
        '
        Me.gridShippingLocations.AllowSort = True
        Me.gridShippingLocations.AllowUserToAddRows = False
        Me.gridShippingLocations.AllowUserToDeleteRows = False
        Me.gridShippingLocations.AllowUserToResizeRows = False
        Me.gridShippingLocations.ColDataProperty = CType(resources.GetObject("gridShippingLocations.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridShippingLocations.ColDataType = CType(resources.GetObject("gridShippingLocations.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridShippingLocations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridShippingLocations.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID5, Me.colRemove5, Me.colEdit5, Me.colShow, Me.Name5, Me.Taxes_Name, Me.Rates_Name, Me.colZoneNamesToUse})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridShippingLocations.DefaultCellStyle = DataGridViewCellStyle1
        Me.gridShippingLocations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridShippingLocations.Location = New System.Drawing.Point(64, 19)
        Me.gridShippingLocations.MultiSelect = False
        Me.gridShippingLocations.Name = "gridShippingLocations"
        Me.gridShippingLocations.RowHeadersVisible = False
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(2)
        Me.gridShippingLocations.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridShippingLocations.RowTemplate.Height = 30
        Me.gridShippingLocations.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridShippingLocations.Size = New System.Drawing.Size(857, 213)
        Me.gridShippingLocations.TabIndex = 66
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
        Me.colRemove5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colRemove5.Width = 30
        '
        'colEdit5
        '
        Me.colEdit5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit5.HeaderText = ""
        Me.colEdit5.Name = "colEdit5"
        Me.colEdit5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colEdit5.Width = 30
        '
        'colShow
        '
        Me.colShow.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colShow.HeaderText = ""
        Me.colShow.Name = "colShow"
        Me.colShow.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colShow.Width = 30
        '
        'Name5
        '
        Me.Name5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Name5.HeaderText = "Name"
        Me.Name5.Name = "Name5"
        Me.Name5.Width = 66
        '
        'Taxes_Name
        '
        Me.Taxes_Name.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Taxes_Name.HeaderText = "Taxes"
        Me.Taxes_Name.Name = "Taxes_Name"
        Me.Taxes_Name.Width = 64
        '
        'Rates_Name
        '
        Me.Rates_Name.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Rates_Name.HeaderText = "Rates"
        Me.Rates_Name.Name = "Rates_Name"
        Me.Rates_Name.Visible = False
        '
        'colZoneNamesToUse
        '
        Me.colZoneNamesToUse.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colZoneNamesToUse.HeaderText = "Zones"
        Me.colZoneNamesToUse.Name = "colZoneNamesToUse"
        Me.colZoneNamesToUse.Width = 67
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.AutoSize = True
        Me.FlowLayoutPanel4.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel4.Controls.Add(Me.PictureBox4)
        Me.FlowLayoutPanel4.Controls.Add(Me.bAddLocation)
        Me.FlowLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(8, 19)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(56, 213)
        Me.FlowLayoutPanel4.TabIndex = 6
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
        'groupTaxes
        '
        Me.groupTaxes.Controls.Add(Me.gridTaxes)
        Me.groupTaxes.Controls.Add(Me.Panel1)
        Me.groupTaxes.Controls.Add(Me.FlowLayoutPanel6)
        Me.groupTaxes.Dock = System.Windows.Forms.DockStyle.Left
        Me.groupTaxes.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.groupTaxes.Location = New System.Drawing.Point(0, 3)
        Me.groupTaxes.Name = "groupTaxes"
        Me.groupTaxes.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.groupTaxes.Size = New System.Drawing.Size(495, 238)
        Me.groupTaxes.TabIndex = 58
        Me.groupTaxes.TabStop = False
        Me.groupTaxes.Text = "Taxes"
        Me.groupTaxes.Visible = False
        '
        'gridTaxes
        '
        Me.gridTaxes.AllowSort = True
        Me.gridTaxes.AllowUserToAddRows = False
        Me.gridTaxes.AllowUserToDeleteRows = False
        Me.gridTaxes.AllowUserToResizeRows = False
        Me.gridTaxes.ColDataProperty = CType(resources.GetObject("gridTaxes.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridTaxes.ColDataType = CType(resources.GetObject("gridTaxes.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridTaxes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridTaxes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID9, Me.colRemove9, Me.Name9, Me.Percentage8, Me.AddPreviousTaxesToTotal, Me.RoundUpFrom})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridTaxes.DefaultCellStyle = DataGridViewCellStyle10
        Me.gridTaxes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridTaxes.Location = New System.Drawing.Point(64, 52)
        Me.gridTaxes.MultiSelect = False
        Me.gridTaxes.Name = "gridTaxes"
        Me.gridTaxes.RowHeadersVisible = False
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(2)
        Me.gridTaxes.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.gridTaxes.RowTemplate.Height = 30
        Me.gridTaxes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridTaxes.Size = New System.Drawing.Size(423, 178)
        Me.gridTaxes.TabIndex = 66
        '
        'WorkUID9
        '
        Me.WorkUID9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID9.HeaderText = "WorkUID"
        Me.WorkUID9.Name = "WorkUID9"
        Me.WorkUID9.Visible = False
        '
        'colRemove9
        '
        Me.colRemove9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove9.HeaderText = ""
        Me.colRemove9.Name = "colRemove9"
        Me.colRemove9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colRemove9.Width = 30
        '
        'Name9
        '
        Me.Name9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Name9.HeaderText = "Name"
        Me.Name9.Name = "Name9"
        Me.Name9.Width = 66
        '
        'Percentage8
        '
        Me.Percentage8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Percentage8.HeaderText = "Percentage"
        Me.Percentage8.Name = "Percentage8"
        Me.Percentage8.Width = 95
        '
        'AddPreviousTaxesToTotal
        '
        Me.AddPreviousTaxesToTotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.AddPreviousTaxesToTotal.HeaderText = "+Previous"
        Me.AddPreviousTaxesToTotal.Name = "AddPreviousTaxesToTotal"
        Me.AddPreviousTaxesToTotal.Width = 87
        '
        'RoundUpFrom
        '
        Me.RoundUpFrom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.RoundUpFrom.HeaderText = "Round Up"
        Me.RoundUpFrom.Name = "RoundUpFrom"
        Me.RoundUpFrom.Width = 88
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.Controls.Add(Me.bAddTax)
        Me.Panel1.Controls.Add(Me.comboTaxes)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(64, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(423, 33)
        Me.Panel1.TabIndex = 67
        '
        'bAddTax
        '
        Me.bAddTax.BackgroundImage = My.Resources.Resources.Gradient
        Me.bAddTax.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddTax.Image = CType(resources.GetObject("bAddTax.Image"), System.Drawing.Image)
        Me.bAddTax.Location = New System.Drawing.Point(358, 2)
        Me.bAddTax.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddTax.Name = "bAddTax"
        Me.bAddTax.Size = New System.Drawing.Size(30, 30)
        Me.bAddTax.TabIndex = 72
        Me.bAddTax.UseVisualStyleBackColor = True
        '
        'comboTaxes
        '
        Me.comboTaxes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboTaxes.FormattingEnabled = True
        Me.comboTaxes.Location = New System.Drawing.Point(1, 7)
        Me.comboTaxes.Name = "comboTaxes"
        Me.comboTaxes.Size = New System.Drawing.Size(353, 23)
        Me.comboTaxes.Sorted = True
        Me.comboTaxes.TabIndex = 70
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.AutoSize = True
        Me.FlowLayoutPanel6.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel6.Controls.Add(Me.PictureBox6)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(8, 19)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(56, 211)
        Me.FlowLayoutPanel6.TabIndex = 6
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
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(943, 523)
        Me.TabControl1.TabIndex = 59
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.splitShippingLocations)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(935, 495)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Locations"
        '
        'splitShippingLocations
        '
        Me.splitShippingLocations.BackColor = System.Drawing.SystemColors.Control
        Me.splitShippingLocations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitShippingLocations.Location = New System.Drawing.Point(3, 3)
        Me.splitShippingLocations.Name = "splitShippingLocations"
        Me.splitShippingLocations.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitShippingLocations.Panel1
        '
        Me.splitShippingLocations.Panel1.Controls.Add(Me.GroupBox4)
        Me.splitShippingLocations.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        '
        'splitShippingLocations.Panel2
        '
        Me.splitShippingLocations.Panel2.Controls.Add(Me.groupTaxes)
        Me.splitShippingLocations.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.splitShippingLocations.Size = New System.Drawing.Size(929, 489)
        Me.splitShippingLocations.SplitterDistance = 243
        Me.splitShippingLocations.SplitterWidth = 5
        Me.splitShippingLocations.TabIndex = 59
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(935, 495)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Shipping Rates"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.gridShippingGrid)
        Me.GroupBox5.Controls.Add(Me.panelShippingGrid)
        Me.GroupBox5.Controls.Add(Me.FlowLayoutPanel7)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox5.Size = New System.Drawing.Size(935, 495)
        Me.GroupBox5.TabIndex = 57
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Shipping Rates"
        '
        'gridShippingGrid
        '
        Me.gridShippingGrid.AllowSort = True
        Me.gridShippingGrid.AllowUserToAddRows = False
        Me.gridShippingGrid.AllowUserToDeleteRows = False
        Me.gridShippingGrid.AllowUserToResizeRows = False
        Me.gridShippingGrid.ColDataProperty = CType(resources.GetObject("gridShippingGrid.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridShippingGrid.ColDataType = CType(resources.GetObject("gridShippingGrid.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridShippingGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridShippingGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colWorkUID6, Me.colDummy, Me.colName6, Me.colLength, Me.colWidth, Me.colHeight, Me.colWeight, Me.colMaxCubicSize, Me.colIsMetric, Me.colHasTracking})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridShippingGrid.DefaultCellStyle = DataGridViewCellStyle4
        Me.gridShippingGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridShippingGrid.Location = New System.Drawing.Point(64, 55)
        Me.gridShippingGrid.MultiSelect = False
        Me.gridShippingGrid.Name = "gridShippingGrid"
        Me.gridShippingGrid.RowHeadersVisible = False
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(2)
        Me.gridShippingGrid.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gridShippingGrid.RowTemplate.Height = 30
        Me.gridShippingGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridShippingGrid.Size = New System.Drawing.Size(863, 432)
        Me.gridShippingGrid.TabIndex = 66
        '
        'colWorkUID6
        '
        Me.colWorkUID6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.colWorkUID6.HeaderText = "WorkUID"
        Me.colWorkUID6.Name = "colWorkUID6"
        Me.colWorkUID6.Visible = False
        '
        'colDummy
        '
        Me.colDummy.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colDummy.HeaderText = ""
        Me.colDummy.Name = "colDummy"
        Me.colDummy.Width = 5
        '
        'colName6
        '
        Me.colName6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colName6.HeaderText = "Name"
        Me.colName6.Name = "colName6"
        Me.colName6.Width = 66
        '
        'colLength
        '
        Me.colLength.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colLength.HeaderText = "Len."
        Me.colLength.Name = "colLength"
        Me.colLength.Width = 56
        '
        'colWidth
        '
        Me.colWidth.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colWidth.HeaderText = "Wid."
        Me.colWidth.Name = "colWidth"
        Me.colWidth.Width = 56
        '
        'colHeight
        '
        Me.colHeight.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colHeight.HeaderText = "Hei."
        Me.colHeight.Name = "colHeight"
        Me.colHeight.Width = 54
        '
        'colWeight
        '
        Me.colWeight.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colWeight.HeaderText = "Wei."
        Me.colWeight.Name = "colWeight"
        Me.colWeight.Width = 56
        '
        'colMaxCubicSize
        '
        Me.colMaxCubicSize.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colMaxCubicSize.HeaderText = "Cubic"
        Me.colMaxCubicSize.Name = "colMaxCubicSize"
        Me.colMaxCubicSize.Width = 64
        '
        'colIsMetric
        '
        Me.colIsMetric.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colIsMetric.HeaderText = "Metric"
        Me.colIsMetric.Name = "colIsMetric"
        Me.colIsMetric.Width = 64
        '
        'colHasTracking
        '
        Me.colHasTracking.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colHasTracking.HeaderText = "Track."
        Me.colHasTracking.Name = "colHasTracking"
        Me.colHasTracking.Width = 65
        '
        'panelShippingGrid
        '
        Me.panelShippingGrid.Controls.Add(Me.tHandling)
        Me.panelShippingGrid.Controls.Add(Me.Label2)
        Me.panelShippingGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelShippingGrid.Location = New System.Drawing.Point(64, 19)
        Me.panelShippingGrid.Name = "panelShippingGrid"
        Me.panelShippingGrid.Size = New System.Drawing.Size(863, 36)
        Me.panelShippingGrid.TabIndex = 58
        '
        'tHandling
        '
        Me.tHandling.Location = New System.Drawing.Point(86, 6)
        Me.tHandling.Name = "tHandling"
        Me.tHandling.Size = New System.Drawing.Size(94, 21)
        Me.tHandling.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Handling"
        '
        'FlowLayoutPanel7
        '
        Me.FlowLayoutPanel7.AutoSize = True
        Me.FlowLayoutPanel7.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel7.Controls.Add(Me.PictureBox7)
        Me.FlowLayoutPanel7.Controls.Add(Me.bShippingGridEdit)
        Me.FlowLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel7.Location = New System.Drawing.Point(8, 19)
        Me.FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        Me.FlowLayoutPanel7.Size = New System.Drawing.Size(56, 468)
        Me.FlowLayoutPanel7.TabIndex = 6
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox7.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 0
        Me.PictureBox7.TabStop = False
        '
        'bShippingGridEdit
        '
        Me.bShippingGridEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShippingGridEdit.Image = CType(resources.GetObject("bShippingGridEdit.Image"), System.Drawing.Image)
        Me.bShippingGridEdit.Location = New System.Drawing.Point(1, 53)
        Me.bShippingGridEdit.Margin = New System.Windows.Forms.Padding(1)
        Me.bShippingGridEdit.Name = "bShippingGridEdit"
        Me.bShippingGridEdit.Size = New System.Drawing.Size(50, 28)
        Me.bShippingGridEdit.TabIndex = 63
        Me.bShippingGridEdit.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Panel2.Size = New System.Drawing.Size(943, 526)
        Me.Panel2.TabIndex = 60
        '
        'bAddCountry
        '
        Me.bAddCountry.BackgroundImage = My.Resources.Resources.Gradient
        Me.bAddCountry.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddCountry.Image = CType(resources.GetObject("bAddCountry.Image"), System.Drawing.Image)
        Me.bAddCountry.Location = New System.Drawing.Point(1, 53)
        Me.bAddCountry.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddCountry.Name = "bAddCountry"
        Me.bAddCountry.Size = New System.Drawing.Size(50, 28)
        Me.bAddCountry.TabIndex = 63
        Me.bAddCountry.UseVisualStyleBackColor = True
        '
        'conManagementShipping
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conManagementShipping"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(943, 529)
        Me.menuBoxEdit.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.gridShippingLocations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel4.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupTaxes.ResumeLayout(False)
        Me.groupTaxes.PerformLayout()
        CType(Me.gridTaxes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.splitShippingLocations.Panel1.ResumeLayout(False)
        Me.splitShippingLocations.Panel2.ResumeLayout(False)
        CType(Me.splitShippingLocations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitShippingLocations.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.gridShippingGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelShippingGrid.ResumeLayout(False)
        Me.panelShippingGrid.PerformLayout()
        Me.FlowLayoutPanel7.ResumeLayout(False)
        Me.FlowLayoutPanel7.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents menuBoxEdit As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mEditItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mEditDimensions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents gridShippingLocations As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddLocation As System.Windows.Forms.Button
    Friend WithEvents groupTaxes As System.Windows.Forms.GroupBox
    Friend WithEvents gridTaxes As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddTax As System.Windows.Forms.Button
    Friend WithEvents comboTaxes As CalleRex.DataCombo
    Friend WithEvents WorkUID9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove9 As CalleRex.ButtonColumn
    Friend WithEvents Name9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Percentage8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AddPreviousTaxesToTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RoundUpFrom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bAddCountry As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents splitShippingLocations As System.Windows.Forms.SplitContainer
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents gridShippingGrid As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel7 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents bShippingGridEdit As System.Windows.Forms.Button
    Friend WithEvents panelShippingGrid As System.Windows.Forms.Panel
    Friend WithEvents tHandling As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents colWorkUID6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDummy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colName6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLength As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWidth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMaxCubicSize As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIsMetric As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHasTracking As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents WorkUID5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove5 As CalleRex.ButtonColumn
    Friend WithEvents colEdit5 As CalleRex.ButtonColumn
    Friend WithEvents colShow As CalleRex.ButtonColumn
    Friend WithEvents Name5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Taxes_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rates_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZoneNamesToUse As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
