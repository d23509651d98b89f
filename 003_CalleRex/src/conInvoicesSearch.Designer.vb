<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conInvoicesSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conInvoicesSearch))
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.bAllYears = New System.Windows.Forms.Button()
        Me.bSetYearAndMonth = New System.Windows.Forms.Button()
        Me.bSetYear = New System.Windows.Forms.Button()
        Me.lCurrentDate = New System.Windows.Forms.Label()
        Me.bGetAll = New System.Windows.Forms.Button()
        Me.bDatesRefresh = New System.Windows.Forms.Button()
        Me.comboMonths = New System.Windows.Forms.ComboBox()
        Me.comboYears = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.gridResults = New CalleRex.DBGrid()
        Me.InvoiceNumber2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClose = New CalleRex.ButtonColumn()
        Me.colShow = New CalleRex.ButtonColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colShippingAndHandling = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalBeforeTaxes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotal2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProfit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProfitPercentage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSeller = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBuyer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.progressFillGrid = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lTotalItemsFound = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel19 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.bShowAllResults = New System.Windows.Forms.Button()
        Me.bSaveResultsAsCommaDelimited = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.gridResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel19.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.bAllYears)
        Me.Panel2.Controls.Add(Me.bSetYearAndMonth)
        Me.Panel2.Controls.Add(Me.bSetYear)
        Me.Panel2.Controls.Add(Me.lCurrentDate)
        Me.Panel2.Controls.Add(Me.bGetAll)
        Me.Panel2.Controls.Add(Me.bDatesRefresh)
        Me.Panel2.Controls.Add(Me.comboMonths)
        Me.Panel2.Controls.Add(Me.comboYears)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel2.Size = New System.Drawing.Size(961, 71)
        Me.Panel2.TabIndex = 30
        '
        'bAllYears
        '
        Me.bAllYears.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAllYears.Location = New System.Drawing.Point(45, 37)
        Me.bAllYears.Name = "bAllYears"
        Me.bAllYears.Size = New System.Drawing.Size(97, 23)
        Me.bAllYears.TabIndex = 114
        Me.bAllYears.Text = "All"
        Me.bAllYears.UseVisualStyleBackColor = True
        '
        'bSetYearAndMonth
        '
        Me.bSetYearAndMonth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSetYearAndMonth.Location = New System.Drawing.Point(250, 37)
        Me.bSetYearAndMonth.Name = "bSetYearAndMonth"
        Me.bSetYearAndMonth.Size = New System.Drawing.Size(112, 23)
        Me.bSetYearAndMonth.TabIndex = 113
        Me.bSetYearAndMonth.Text = "Select"
        Me.bSetYearAndMonth.UseVisualStyleBackColor = True
        '
        'bSetYear
        '
        Me.bSetYear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSetYear.Location = New System.Drawing.Point(250, 8)
        Me.bSetYear.Name = "bSetYear"
        Me.bSetYear.Size = New System.Drawing.Size(112, 23)
        Me.bSetYear.TabIndex = 112
        Me.bSetYear.Text = "Select"
        Me.bSetYear.UseVisualStyleBackColor = True
        '
        'lCurrentDate
        '
        Me.lCurrentDate.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCurrentDate.Location = New System.Drawing.Point(45, 12)
        Me.lCurrentDate.Name = "lCurrentDate"
        Me.lCurrentDate.Size = New System.Drawing.Size(100, 18)
        Me.lCurrentDate.TabIndex = 111
        Me.lCurrentDate.Text = "lCurrentDate"
        Me.lCurrentDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bGetAll
        '
        Me.bGetAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bGetAll.Location = New System.Drawing.Point(368, 8)
        Me.bGetAll.Name = "bGetAll"
        Me.bGetAll.Size = New System.Drawing.Size(132, 23)
        Me.bGetAll.TabIndex = 110
        Me.bGetAll.Text = "Search"
        Me.bGetAll.UseVisualStyleBackColor = True
        '
        'bDatesRefresh
        '
        Me.bDatesRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bDatesRefresh.Image = CType(resources.GetObject("bDatesRefresh.Image"), System.Drawing.Image)
        Me.bDatesRefresh.Location = New System.Drawing.Point(3, 3)
        Me.bDatesRefresh.Margin = New System.Windows.Forms.Padding(0)
        Me.bDatesRefresh.Name = "bDatesRefresh"
        Me.bDatesRefresh.Size = New System.Drawing.Size(26, 26)
        Me.bDatesRefresh.TabIndex = 108
        Me.bDatesRefresh.UseVisualStyleBackColor = True
        '
        'comboMonths
        '
        Me.comboMonths.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboMonths.FormattingEnabled = True
        Me.comboMonths.Location = New System.Drawing.Point(150, 37)
        Me.comboMonths.Name = "comboMonths"
        Me.comboMonths.Size = New System.Drawing.Size(94, 23)
        Me.comboMonths.TabIndex = 107
        '
        'comboYears
        '
        Me.comboYears.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboYears.FormattingEnabled = True
        Me.comboYears.Location = New System.Drawing.Point(150, 8)
        Me.comboYears.Name = "comboYears"
        Me.comboYears.Size = New System.Drawing.Size(94, 23)
        Me.comboYears.TabIndex = 106
        '
        'GroupBox7
        '
        Me.GroupBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox7.Controls.Add(Me.gridResults)
        Me.GroupBox7.Controls.Add(Me.Panel1)
        Me.GroupBox7.Controls.Add(Me.FlowLayoutPanel19)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox7.Location = New System.Drawing.Point(0, 76)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(9, 6, 9, 9)
        Me.GroupBox7.Size = New System.Drawing.Size(961, 540)
        Me.GroupBox7.TabIndex = 31
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Search Results"
        '
        'gridResults
        '
        Me.gridResults.AllowSort = True
        Me.gridResults.AllowUserToAddRows = False
        Me.gridResults.AllowUserToDeleteRows = False
        Me.gridResults.AllowUserToResizeRows = False
        Me.gridResults.ColDataProperty = CType(resources.GetObject("gridResults.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridResults.ColDataType = CType(resources.GetObject("gridResults.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridResults.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.InvoiceNumber2, Me.colClose, Me.colShow, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.colShippingAndHandling, Me.colTotalBeforeTaxes, Me.colTotal2, Me.colProfit, Me.colProfitPercentage, Me.colSeller, Me.colBuyer})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridResults.DefaultCellStyle = DataGridViewCellStyle21
        Me.gridResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridResults.Location = New System.Drawing.Point(65, 20)
        Me.gridResults.MultiSelect = False
        Me.gridResults.Name = "gridResults"
        Me.gridResults.RowHeadersVisible = False
        DataGridViewCellStyle22.Padding = New System.Windows.Forms.Padding(2)
        Me.gridResults.RowsDefaultCellStyle = DataGridViewCellStyle22
        Me.gridResults.RowTemplate.Height = 30
        Me.gridResults.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridResults.Size = New System.Drawing.Size(887, 488)
        Me.gridResults.TabIndex = 77
        '
        'InvoiceNumber2
        '
        Me.InvoiceNumber2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.InvoiceNumber2.HeaderText = ""
        Me.InvoiceNumber2.Name = "InvoiceNumber2"
        Me.InvoiceNumber2.Visible = False
        '
        'colClose
        '
        Me.colClose.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colClose.HeaderText = ""
        Me.colClose.Name = "colClose"
        Me.colClose.Width = 30
        '
        'colShow
        '
        Me.colShow.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colShow.HeaderText = ""
        Me.colShow.Name = "colShow"
        Me.colShow.Width = 30
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.HeaderText = "Invoice No"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 89
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn3.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 58
        '
        'colShippingAndHandling
        '
        Me.colShippingAndHandling.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.colShippingAndHandling.DefaultCellStyle = DataGridViewCellStyle1
        Me.colShippingAndHandling.HeaderText = "S&H"
        Me.colShippingAndHandling.Name = "colShippingAndHandling"
        Me.colShippingAndHandling.Width = 57
        '
        'colTotalBeforeTaxes
        '
        Me.colTotalBeforeTaxes.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colTotalBeforeTaxes.DefaultCellStyle = DataGridViewCellStyle2
        Me.colTotalBeforeTaxes.HeaderText = "Total1"
        Me.colTotalBeforeTaxes.Name = "colTotalBeforeTaxes"
        Me.colTotalBeforeTaxes.Width = 65
        '
        'colTotal2
        '
        Me.colTotal2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colTotal2.DefaultCellStyle = DataGridViewCellStyle3
        Me.colTotal2.HeaderText = "Total2"
        Me.colTotal2.Name = "colTotal2"
        Me.colTotal2.Width = 65
        '
        'colProfit
        '
        Me.colProfit.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colProfit.DefaultCellStyle = DataGridViewCellStyle4
        Me.colProfit.HeaderText = "Profit"
        Me.colProfit.Name = "colProfit"
        Me.colProfit.Width = 60
        '
        'colProfitPercentage
        '
        Me.colProfitPercentage.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colProfitPercentage.DefaultCellStyle = DataGridViewCellStyle5
        Me.colProfitPercentage.HeaderText = "%"
        Me.colProfitPercentage.Name = "colProfitPercentage"
        Me.colProfitPercentage.Width = 43
        '
        'colSeller
        '
        Me.colSeller.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colSeller.HeaderText = "Seller"
        Me.colSeller.Name = "colSeller"
        Me.colSeller.Width = 64
        '
        'colBuyer
        '
        Me.colBuyer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colBuyer.HeaderText = "Buyer"
        Me.colBuyer.Name = "colBuyer"
        Me.colBuyer.Width = 63
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.progressFillGrid)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lTotalItemsFound)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(65, 508)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(887, 23)
        Me.Panel1.TabIndex = 68
        '
        'progressFillGrid
        '
        Me.progressFillGrid.Dock = System.Windows.Forms.DockStyle.Right
        Me.progressFillGrid.Location = New System.Drawing.Point(791, 3)
        Me.progressFillGrid.Name = "progressFillGrid"
        Me.progressFillGrid.Size = New System.Drawing.Size(93, 17)
        Me.progressFillGrid.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.progressFillGrid.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(105, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Total items found"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lTotalItemsFound
        '
        Me.lTotalItemsFound.AutoSize = True
        Me.lTotalItemsFound.Dock = System.Windows.Forms.DockStyle.Left
        Me.lTotalItemsFound.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lTotalItemsFound.Location = New System.Drawing.Point(3, 3)
        Me.lTotalItemsFound.Name = "lTotalItemsFound"
        Me.lTotalItemsFound.Size = New System.Drawing.Size(102, 15)
        Me.lTotalItemsFound.TabIndex = 1
        Me.lTotalItemsFound.Text = "lTotalItemsFound"
        Me.lTotalItemsFound.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel19
        '
        Me.FlowLayoutPanel19.AutoSize = True
        Me.FlowLayoutPanel19.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel19.Controls.Add(Me.PictureBox4)
        Me.FlowLayoutPanel19.Controls.Add(Me.bShowAllResults)
        Me.FlowLayoutPanel19.Controls.Add(Me.bSaveResultsAsCommaDelimited)
        Me.FlowLayoutPanel19.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel19.Location = New System.Drawing.Point(9, 20)
        Me.FlowLayoutPanel19.Name = "FlowLayoutPanel19"
        Me.FlowLayoutPanel19.Size = New System.Drawing.Size(56, 511)
        Me.FlowLayoutPanel19.TabIndex = 3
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
        'bShowAllResults
        '
        Me.bShowAllResults.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowAllResults.Image = CType(resources.GetObject("bShowAllResults.Image"), System.Drawing.Image)
        Me.bShowAllResults.Location = New System.Drawing.Point(1, 53)
        Me.bShowAllResults.Margin = New System.Windows.Forms.Padding(1)
        Me.bShowAllResults.Name = "bShowAllResults"
        Me.bShowAllResults.Size = New System.Drawing.Size(50, 28)
        Me.bShowAllResults.TabIndex = 64
        Me.bShowAllResults.UseVisualStyleBackColor = True
        '
        'bSaveResultsAsCommaDelimited
        '
        Me.bSaveResultsAsCommaDelimited.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSaveResultsAsCommaDelimited.Image = CType(resources.GetObject("bSaveResultsAsCommaDelimited.Image"), System.Drawing.Image)
        Me.bSaveResultsAsCommaDelimited.Location = New System.Drawing.Point(1, 83)
        Me.bSaveResultsAsCommaDelimited.Margin = New System.Windows.Forms.Padding(1)
        Me.bSaveResultsAsCommaDelimited.Name = "bSaveResultsAsCommaDelimited"
        Me.bSaveResultsAsCommaDelimited.Size = New System.Drawing.Size(50, 28)
        Me.bSaveResultsAsCommaDelimited.TabIndex = 65
        Me.bSaveResultsAsCommaDelimited.UseVisualStyleBackColor = True
        '
        'conInvoicesSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conInvoicesSearch"
        Me.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Size = New System.Drawing.Size(961, 616)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.gridResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.FlowLayoutPanel19.ResumeLayout(False)
        Me.FlowLayoutPanel19.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents progressFillGrid As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lTotalItemsFound As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel19 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents bShowAllResults As System.Windows.Forms.Button
    Friend WithEvents bSaveResultsAsCommaDelimited As System.Windows.Forms.Button
    Friend WithEvents gridResults As CalleRex.DBGrid
    Friend WithEvents bAllYears As System.Windows.Forms.Button
    Friend WithEvents bSetYearAndMonth As System.Windows.Forms.Button
    Friend WithEvents bSetYear As System.Windows.Forms.Button
    Friend WithEvents lCurrentDate As System.Windows.Forms.Label
    Friend WithEvents bGetAll As System.Windows.Forms.Button
    Friend WithEvents bDatesRefresh As System.Windows.Forms.Button
    Friend WithEvents comboMonths As System.Windows.Forms.ComboBox
    Friend WithEvents comboYears As System.Windows.Forms.ComboBox
    Friend WithEvents InvoiceNumber2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClose As CalleRex.ButtonColumn
    Friend WithEvents colShow As CalleRex.ButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colShippingAndHandling As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalBeforeTaxes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotal2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProfit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProfitPercentage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSeller As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBuyer As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
