<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabReportsTaxesYear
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tabReportsTaxesYear))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gridSales = New CalleRex.DBGrid()
        Me.colMonthName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalBeforeTaxes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.gridSalesQuarters = New CalleRex.DBGrid()
        Me.colQuarterName2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalBeforeTaxes2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotal2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.gridPurchases = New CalleRex.DBGrid()
        Me.colMonthName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalBeforeTaxes1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotal1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.gridPurchasesQuarter = New CalleRex.DBGrid()
        Me.colQuarterName4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalBeforeTaxes4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotal4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gridSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.gridSalesQuarters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.gridPurchases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.gridPurchasesQuarter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gridSales)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(425, 325)
        Me.GroupBox1.TabIndex = 62
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sales by month"
        '
        'gridSales
        '
        Me.gridSales.AllowSort = True
        Me.gridSales.AllowUserToAddRows = False
        Me.gridSales.AllowUserToDeleteRows = False
        Me.gridSales.AllowUserToResizeColumns = False
        Me.gridSales.AllowUserToResizeRows = False
        Me.gridSales.ColDataProperty = CType(resources.GetObject("gridSales.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridSales.ColDataType = CType(resources.GetObject("gridSales.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridSales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMonthName, Me.colTotalBeforeTaxes, Me.colTotal})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridSales.DefaultCellStyle = DataGridViewCellStyle16
        Me.gridSales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSales.Location = New System.Drawing.Point(6, 17)
        Me.gridSales.MultiSelect = False
        Me.gridSales.Name = "gridSales"
        Me.gridSales.RowHeadersVisible = False
        DataGridViewCellStyle17.Padding = New System.Windows.Forms.Padding(1)
        Me.gridSales.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.gridSales.RowTemplate.Height = 20
        Me.gridSales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridSales.Size = New System.Drawing.Size(413, 302)
        Me.gridSales.TabIndex = 65
        '
        'colMonthName
        '
        Me.colMonthName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colMonthName.HeaderText = "Month"
        Me.colMonthName.Name = "colMonthName"
        Me.colMonthName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMonthName.Width = 46
        '
        'colTotalBeforeTaxes
        '
        Me.colTotalBeforeTaxes.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.colTotalBeforeTaxes.DefaultCellStyle = DataGridViewCellStyle18
        Me.colTotalBeforeTaxes.HeaderText = "Sub-Total"
        Me.colTotalBeforeTaxes.Name = "colTotalBeforeTaxes"
        Me.colTotalBeforeTaxes.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTotalBeforeTaxes.Width = 66
        '
        'colTotal
        '
        Me.colTotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.colTotal.DefaultCellStyle = DataGridViewCellStyle14
        Me.colTotal.HeaderText = "Total"
        Me.colTotal.Name = "colTotal"
        Me.colTotal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTotal.Width = 40
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.gridSalesQuarters)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 334)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.GroupBox2.Size = New System.Drawing.Size(425, 165)
        Me.GroupBox2.TabIndex = 63
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Sales by quarter"
        '
        'gridSalesQuarters
        '
        Me.gridSalesQuarters.AllowSort = True
        Me.gridSalesQuarters.AllowUserToAddRows = False
        Me.gridSalesQuarters.AllowUserToDeleteRows = False
        Me.gridSalesQuarters.AllowUserToResizeColumns = False
        Me.gridSalesQuarters.AllowUserToResizeRows = False
        Me.gridSalesQuarters.ColDataProperty = CType(resources.GetObject("gridSalesQuarters.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridSalesQuarters.ColDataType = CType(resources.GetObject("gridSalesQuarters.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridSalesQuarters.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSalesQuarters.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colQuarterName2, Me.colTotalBeforeTaxes2, Me.colTotal2})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridSalesQuarters.DefaultCellStyle = DataGridViewCellStyle21
        Me.gridSalesQuarters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSalesQuarters.Location = New System.Drawing.Point(6, 17)
        Me.gridSalesQuarters.MultiSelect = False
        Me.gridSalesQuarters.Name = "gridSalesQuarters"
        Me.gridSalesQuarters.RowHeadersVisible = False
        DataGridViewCellStyle22.Padding = New System.Windows.Forms.Padding(1)
        Me.gridSalesQuarters.RowsDefaultCellStyle = DataGridViewCellStyle22
        Me.gridSalesQuarters.RowTemplate.Height = 20
        Me.gridSalesQuarters.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridSalesQuarters.Size = New System.Drawing.Size(413, 142)
        Me.gridSalesQuarters.TabIndex = 65
        '
        'colQuarterName2
        '
        Me.colQuarterName2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colQuarterName2.HeaderText = "Quarter"
        Me.colQuarterName2.Name = "colQuarterName2"
        Me.colQuarterName2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colQuarterName2.Width = 54
        '
        'colTotalBeforeTaxes2
        '
        Me.colTotalBeforeTaxes2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.colTotalBeforeTaxes2.DefaultCellStyle = DataGridViewCellStyle19
        Me.colTotalBeforeTaxes2.HeaderText = "Sub-Total"
        Me.colTotalBeforeTaxes2.Name = "colTotalBeforeTaxes2"
        Me.colTotalBeforeTaxes2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTotalBeforeTaxes2.Width = 66
        '
        'colTotal2
        '
        Me.colTotal2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.colTotal2.DefaultCellStyle = DataGridViewCellStyle20
        Me.colTotal2.HeaderText = "Total"
        Me.colTotal2.Name = "colTotal2"
        Me.colTotal2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTotal2.Width = 40
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.gridPurchases)
        Me.GroupBox3.Location = New System.Drawing.Point(434, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.GroupBox3.Size = New System.Drawing.Size(425, 325)
        Me.GroupBox3.TabIndex = 64
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Purchases by month"
        '
        'gridPurchases
        '
        Me.gridPurchases.AllowSort = True
        Me.gridPurchases.AllowUserToAddRows = False
        Me.gridPurchases.AllowUserToDeleteRows = False
        Me.gridPurchases.AllowUserToResizeColumns = False
        Me.gridPurchases.AllowUserToResizeRows = False
        Me.gridPurchases.ColDataProperty = CType(resources.GetObject("gridPurchases.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridPurchases.ColDataType = CType(resources.GetObject("gridPurchases.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridPurchases.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPurchases.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMonthName1, Me.colTotalBeforeTaxes1, Me.colTotal1})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPurchases.DefaultCellStyle = DataGridViewCellStyle1
        Me.gridPurchases.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridPurchases.Location = New System.Drawing.Point(6, 17)
        Me.gridPurchases.MultiSelect = False
        Me.gridPurchases.Name = "gridPurchases"
        Me.gridPurchases.RowHeadersVisible = False
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(1)
        Me.gridPurchases.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridPurchases.RowTemplate.Height = 20
        Me.gridPurchases.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPurchases.Size = New System.Drawing.Size(413, 302)
        Me.gridPurchases.TabIndex = 65
        '
        'colMonthName1
        '
        Me.colMonthName1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colMonthName1.HeaderText = "Month"
        Me.colMonthName1.Name = "colMonthName1"
        Me.colMonthName1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMonthName1.Width = 46
        '
        'colTotalBeforeTaxes1
        '
        Me.colTotalBeforeTaxes1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.colTotalBeforeTaxes1.DefaultCellStyle = DataGridViewCellStyle23
        Me.colTotalBeforeTaxes1.HeaderText = "Sub-Total"
        Me.colTotalBeforeTaxes1.Name = "colTotalBeforeTaxes1"
        Me.colTotalBeforeTaxes1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTotalBeforeTaxes1.Width = 66
        '
        'colTotal1
        '
        Me.colTotal1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colTotal1.DefaultCellStyle = DataGridViewCellStyle4
        Me.colTotal1.HeaderText = "Total"
        Me.colTotal1.Name = "colTotal1"
        Me.colTotal1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTotal1.Width = 40
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.gridPurchasesQuarter)
        Me.GroupBox4.Location = New System.Drawing.Point(434, 334)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.GroupBox4.Size = New System.Drawing.Size(425, 165)
        Me.GroupBox4.TabIndex = 65
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Purchases by quarter"
        '
        'gridPurchasesQuarter
        '
        Me.gridPurchasesQuarter.AllowSort = True
        Me.gridPurchasesQuarter.AllowUserToAddRows = False
        Me.gridPurchasesQuarter.AllowUserToDeleteRows = False
        Me.gridPurchasesQuarter.AllowUserToResizeColumns = False
        Me.gridPurchasesQuarter.AllowUserToResizeRows = False
        Me.gridPurchasesQuarter.ColDataProperty = CType(resources.GetObject("gridPurchasesQuarter.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridPurchasesQuarter.ColDataType = CType(resources.GetObject("gridPurchasesQuarter.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridPurchasesQuarter.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPurchasesQuarter.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colQuarterName4, Me.colTotalBeforeTaxes4, Me.colTotal4})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPurchasesQuarter.DefaultCellStyle = DataGridViewCellStyle5
        Me.gridPurchasesQuarter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridPurchasesQuarter.Location = New System.Drawing.Point(6, 17)
        Me.gridPurchasesQuarter.MultiSelect = False
        Me.gridPurchasesQuarter.Name = "gridPurchasesQuarter"
        Me.gridPurchasesQuarter.RowHeadersVisible = False
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(1)
        Me.gridPurchasesQuarter.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.gridPurchasesQuarter.RowTemplate.Height = 20
        Me.gridPurchasesQuarter.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPurchasesQuarter.Size = New System.Drawing.Size(413, 142)
        Me.gridPurchasesQuarter.TabIndex = 65
        '
        'colQuarterName4
        '
        Me.colQuarterName4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colQuarterName4.HeaderText = "Quarter"
        Me.colQuarterName4.Name = "colQuarterName4"
        Me.colQuarterName4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colQuarterName4.Width = 54
        '
        'colTotalBeforeTaxes4
        '
        Me.colTotalBeforeTaxes4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.colTotalBeforeTaxes4.DefaultCellStyle = DataGridViewCellStyle7
        Me.colTotalBeforeTaxes4.HeaderText = "Sub-Total"
        Me.colTotalBeforeTaxes4.Name = "colTotalBeforeTaxes4"
        Me.colTotalBeforeTaxes4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTotalBeforeTaxes4.Width = 66
        '
        'colTotal4
        '
        Me.colTotal4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colTotal4.DefaultCellStyle = DataGridViewCellStyle3
        Me.colTotal4.HeaderText = "Total"
        Me.colTotal4.Name = "colTotal4"
        Me.colTotal4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTotal4.Width = 40
        '
        'tabReportsTaxesYear
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "tabReportsTaxesYear"
        Me.Size = New System.Drawing.Size(942, 643)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.gridSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.gridSalesQuarters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.gridPurchases, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.gridPurchasesQuarter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gridSales As CalleRex.DBGrid
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents gridSalesQuarters As CalleRex.DBGrid
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents gridPurchases As CalleRex.DBGrid
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents gridPurchasesQuarter As CalleRex.DBGrid
    Friend WithEvents colMonthName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalBeforeTaxes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMonthName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalBeforeTaxes1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotal1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuarterName2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalBeforeTaxes2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotal2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuarterName4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalBeforeTaxes4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotal4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
