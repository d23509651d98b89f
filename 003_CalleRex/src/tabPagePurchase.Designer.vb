<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabPagePurchase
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tabPagePurchase))
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tNumber = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panelControls = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tTotalBeforeTaxes = New System.Windows.Forms.TextBox()
        Me.gridPurchasedProducts = New CalleRex.DBGrid()
        Me.colWorkUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove = New CalleRex.ButtonColumn()
        Me.colShow = New CalleRex.ButtonColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUnits = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSellerCurrencyCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bAddFile = New System.Windows.Forms.Button()
        Me.gridFiles = New CalleRex.DBGrid()
        Me.WorkUID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove1 = New CalleRex.ButtonColumn()
        Me.colShow1 = New CalleRex.ButtonColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tTotal = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.gridTaxes = New CalleRex.DBGrid()
        Me.WorkUID6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.bShowSupplier = New System.Windows.Forms.Button()
        Me.tSupplierName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tSupplierID = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tOtherFees = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tShippingHandling = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tAmount = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tDate = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tCategory = New System.Windows.Forms.TextBox()
        Me.tID = New System.Windows.Forms.TextBox()
        Me.bEditPurchase = New System.Windows.Forms.Button()
        Me.panelControls.SuspendLayout()
        CType(Me.gridPurchasedProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridTaxes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tNumber
        '
        Me.tNumber.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tNumber.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tNumber.Location = New System.Drawing.Point(202, 8)
        Me.tNumber.Multiline = True
        Me.tNumber.Name = "tNumber"
        Me.tNumber.ReadOnly = True
        Me.tNumber.Size = New System.Drawing.Size(270, 16)
        Me.tNumber.TabIndex = 11
        Me.tNumber.Tag = "InvoiceNumber"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(36, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 15)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Invoice Number"
        '
        'panelControls
        '
        Me.panelControls.BackColor = System.Drawing.SystemColors.Control
        Me.panelControls.Controls.Add(Me.Label13)
        Me.panelControls.Controls.Add(Me.tTotalBeforeTaxes)
        Me.panelControls.Controls.Add(Me.gridPurchasedProducts)
        Me.panelControls.Controls.Add(Me.bAddFile)
        Me.panelControls.Controls.Add(Me.gridFiles)
        Me.panelControls.Controls.Add(Me.Label2)
        Me.panelControls.Controls.Add(Me.tTotal)
        Me.panelControls.Controls.Add(Me.Label11)
        Me.panelControls.Controls.Add(Me.gridTaxes)
        Me.panelControls.Controls.Add(Me.Label10)
        Me.panelControls.Controls.Add(Me.Label9)
        Me.panelControls.Controls.Add(Me.TextBox1)
        Me.panelControls.Controls.Add(Me.bShowSupplier)
        Me.panelControls.Controls.Add(Me.tSupplierName)
        Me.panelControls.Controls.Add(Me.Label8)
        Me.panelControls.Controls.Add(Me.tSupplierID)
        Me.panelControls.Controls.Add(Me.Label7)
        Me.panelControls.Controls.Add(Me.tOtherFees)
        Me.panelControls.Controls.Add(Me.Label6)
        Me.panelControls.Controls.Add(Me.tShippingHandling)
        Me.panelControls.Controls.Add(Me.Label5)
        Me.panelControls.Controls.Add(Me.tAmount)
        Me.panelControls.Controls.Add(Me.Label4)
        Me.panelControls.Controls.Add(Me.tDate)
        Me.panelControls.Controls.Add(Me.Label3)
        Me.panelControls.Controls.Add(Me.tCategory)
        Me.panelControls.Controls.Add(Me.tID)
        Me.panelControls.Controls.Add(Me.bEditPurchase)
        Me.panelControls.Controls.Add(Me.Label1)
        Me.panelControls.Controls.Add(Me.tNumber)
        Me.panelControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelControls.Location = New System.Drawing.Point(0, 0)
        Me.panelControls.Name = "panelControls"
        Me.panelControls.Size = New System.Drawing.Size(879, 510)
        Me.panelControls.TabIndex = 65
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(36, 184)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 15)
        Me.Label13.TabIndex = 97
        Me.Label13.Tag = ""
        Me.Label13.Text = "Sub-Total"
        '
        'tTotalBeforeTaxes
        '
        Me.tTotalBeforeTaxes.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tTotalBeforeTaxes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tTotalBeforeTaxes.Location = New System.Drawing.Point(202, 184)
        Me.tTotalBeforeTaxes.Multiline = True
        Me.tTotalBeforeTaxes.Name = "tTotalBeforeTaxes"
        Me.tTotalBeforeTaxes.ReadOnly = True
        Me.tTotalBeforeTaxes.Size = New System.Drawing.Size(102, 16)
        Me.tTotalBeforeTaxes.TabIndex = 98
        Me.tTotalBeforeTaxes.Tag = "OtherFees"
        Me.tTotalBeforeTaxes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'gridPurchasedProducts
        '
        Me.gridPurchasedProducts.AllowSort = True
        Me.gridPurchasedProducts.AllowUserToAddRows = False
        Me.gridPurchasedProducts.AllowUserToDeleteRows = False
        Me.gridPurchasedProducts.AllowUserToResizeRows = False
        Me.gridPurchasedProducts.ColDataProperty = CType(resources.GetObject("gridPurchasedProducts.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridPurchasedProducts.ColDataType = CType(resources.GetObject("gridPurchasedProducts.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridPurchasedProducts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPurchasedProducts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colWorkUID, Me.colRemove, Me.colShow, Me.DataGridViewTextBoxColumn3, Me.colQuantity, Me.colUnits, Me.colSellerCurrencyCost, Me.colCost})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPurchasedProducts.DefaultCellStyle = DataGridViewCellStyle17
        Me.gridPurchasedProducts.Location = New System.Drawing.Point(202, 287)
        Me.gridPurchasedProducts.MultiSelect = False
        Me.gridPurchasedProducts.Name = "gridPurchasedProducts"
        Me.gridPurchasedProducts.RowHeadersVisible = False
        DataGridViewCellStyle18.Padding = New System.Windows.Forms.Padding(2)
        Me.gridPurchasedProducts.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.gridPurchasedProducts.RowTemplate.Height = 30
        Me.gridPurchasedProducts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridPurchasedProducts.Size = New System.Drawing.Size(623, 95)
        Me.gridPurchasedProducts.TabIndex = 96
        Me.gridPurchasedProducts.Visible = False
        '
        'colWorkUID
        '
        Me.colWorkUID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.colWorkUID.HeaderText = "WorkUID"
        Me.colWorkUID.Name = "colWorkUID"
        Me.colWorkUID.Visible = False
        '
        'colRemove
        '
        Me.colRemove.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove.HeaderText = ""
        Me.colRemove.Name = "colRemove"
        Me.colRemove.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colRemove.Width = 30
        '
        'colShow
        '
        Me.colShow.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colShow.HeaderText = ""
        Me.colShow.Name = "colShow"
        Me.colShow.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colShow.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colShow.Width = 30
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn3.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 66
        '
        'colQuantity
        '
        Me.colQuantity.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantity.DefaultCellStyle = DataGridViewCellStyle1
        Me.colQuantity.HeaderText = "Qty"
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.Width = 49
        '
        'colUnits
        '
        Me.colUnits.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colUnits.DefaultCellStyle = DataGridViewCellStyle2
        Me.colUnits.HeaderText = "Units"
        Me.colUnits.Name = "colUnits"
        Me.colUnits.Width = 61
        '
        'colSellerCurrencyCost
        '
        Me.colSellerCurrencyCost.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.colSellerCurrencyCost.DefaultCellStyle = DataGridViewCellStyle3
        Me.colSellerCurrencyCost.HeaderText = "Cost (*)"
        Me.colSellerCurrencyCost.Name = "colSellerCurrencyCost"
        Me.colSellerCurrencyCost.Width = 74
        '
        'colCost
        '
        Me.colCost.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.colCost.DefaultCellStyle = DataGridViewCellStyle4
        Me.colCost.HeaderText = "Cost"
        Me.colCost.Name = "colCost"
        Me.colCost.Width = 58
        '
        'bAddFile
        '
        Me.bAddFile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddFile.Image = CType(resources.GetObject("bAddFile.Image"), System.Drawing.Image)
        Me.bAddFile.Location = New System.Drawing.Point(148, 388)
        Me.bAddFile.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddFile.Name = "bAddFile"
        Me.bAddFile.Size = New System.Drawing.Size(50, 28)
        Me.bAddFile.TabIndex = 92
        Me.bAddFile.UseVisualStyleBackColor = True
        Me.bAddFile.Visible = False
        '
        'gridFiles
        '
        Me.gridFiles.AllowSort = True
        Me.gridFiles.AllowUserToAddRows = False
        Me.gridFiles.AllowUserToDeleteRows = False
        Me.gridFiles.AllowUserToResizeRows = False
        Me.gridFiles.ColDataProperty = CType(resources.GetObject("gridFiles.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridFiles.ColDataType = CType(resources.GetObject("gridFiles.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridFiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridFiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID1, Me.colRemove1, Me.colShow1, Me.DataGridViewTextBoxColumn2})
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridFiles.DefaultCellStyle = DataGridViewCellStyle20
        Me.gridFiles.Location = New System.Drawing.Point(202, 388)
        Me.gridFiles.MultiSelect = False
        Me.gridFiles.Name = "gridFiles"
        Me.gridFiles.RowHeadersVisible = False
        DataGridViewCellStyle21.Padding = New System.Windows.Forms.Padding(2)
        Me.gridFiles.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.gridFiles.RowTemplate.Height = 30
        Me.gridFiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridFiles.Size = New System.Drawing.Size(378, 95)
        Me.gridFiles.TabIndex = 91
        Me.gridFiles.Visible = False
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
        Me.colRemove1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colRemove1.Width = 30
        '
        'colShow1
        '
        Me.colShow1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colShow1.HeaderText = ""
        Me.colShow1.Name = "colShow1"
        Me.colShow1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colShow1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colShow1.Width = 30
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.HeaderText = "File name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 87
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(36, 206)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 15)
        Me.Label2.TabIndex = 89
        Me.Label2.Tag = ""
        Me.Label2.Text = "Total"
        '
        'tTotal
        '
        Me.tTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tTotal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tTotal.Location = New System.Drawing.Point(202, 206)
        Me.tTotal.Multiline = True
        Me.tTotal.Name = "tTotal"
        Me.tTotal.ReadOnly = True
        Me.tTotal.Size = New System.Drawing.Size(102, 16)
        Me.tTotal.TabIndex = 90
        Me.tTotal.Tag = "Total"
        Me.tTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(404, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 15)
        Me.Label11.TabIndex = 88
        Me.Label11.Tag = ""
        Me.Label11.Text = "Taxes"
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
        Me.gridTaxes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID6, Me.Description6, Me.Amount6})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridTaxes.DefaultCellStyle = DataGridViewCellStyle5
        Me.gridTaxes.Location = New System.Drawing.Point(407, 118)
        Me.gridTaxes.MultiSelect = False
        Me.gridTaxes.Name = "gridTaxes"
        Me.gridTaxes.RowHeadersVisible = False
        DataGridViewCellStyle19.Padding = New System.Windows.Forms.Padding(2)
        Me.gridTaxes.RowsDefaultCellStyle = DataGridViewCellStyle19
        Me.gridTaxes.RowTemplate.Height = 30
        Me.gridTaxes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridTaxes.Size = New System.Drawing.Size(270, 95)
        Me.gridTaxes.TabIndex = 82
        '
        'WorkUID6
        '
        Me.WorkUID6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID6.HeaderText = "WorkUID"
        Me.WorkUID6.Name = "WorkUID6"
        Me.WorkUID6.Visible = False
        '
        'Description6
        '
        Me.Description6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Description6.HeaderText = "Description"
        Me.Description6.Name = "Description6"
        Me.Description6.Width = 95
        '
        'Amount6
        '
        Me.Amount6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle6.Format = "N2"
        Me.Amount6.DefaultCellStyle = DataGridViewCellStyle6
        Me.Amount6.HeaderText = "Amount"
        Me.Amount6.Name = "Amount6"
        Me.Amount6.Width = 74
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(36, 388)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 15)
        Me.Label10.TabIndex = 87
        Me.Label10.Tag = ""
        Me.Label10.Text = "Files"
        Me.Label10.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(36, 228)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 15)
        Me.Label9.TabIndex = 84
        Me.Label9.Tag = ""
        Me.Label9.Text = "Notes"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(202, 228)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(378, 53)
        Me.TextBox1.TabIndex = 85
        Me.TextBox1.Tag = "Notes"
        '
        'bShowSupplier
        '
        Me.bShowSupplier.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowSupplier.Image = CType(resources.GetObject("bShowSupplier.Image"), System.Drawing.Image)
        Me.bShowSupplier.Location = New System.Drawing.Point(173, 24)
        Me.bShowSupplier.Margin = New System.Windows.Forms.Padding(0)
        Me.bShowSupplier.Name = "bShowSupplier"
        Me.bShowSupplier.Size = New System.Drawing.Size(26, 26)
        Me.bShowSupplier.TabIndex = 81
        Me.bShowSupplier.UseVisualStyleBackColor = True
        '
        'tSupplierName
        '
        Me.tSupplierName.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tSupplierName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSupplierName.Location = New System.Drawing.Point(202, 30)
        Me.tSupplierName.Multiline = True
        Me.tSupplierName.Name = "tSupplierName"
        Me.tSupplierName.ReadOnly = True
        Me.tSupplierName.Size = New System.Drawing.Size(270, 16)
        Me.tSupplierName.TabIndex = 80
        Me.tSupplierName.Tag = "SupplierName"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(36, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 15)
        Me.Label8.TabIndex = 77
        Me.Label8.Tag = ""
        Me.Label8.Text = "Supplier"
        '
        'tSupplierID
        '
        Me.tSupplierID.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tSupplierID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSupplierID.Location = New System.Drawing.Point(478, 30)
        Me.tSupplierID.Multiline = True
        Me.tSupplierID.Name = "tSupplierID"
        Me.tSupplierID.ReadOnly = True
        Me.tSupplierID.Size = New System.Drawing.Size(102, 16)
        Me.tSupplierID.TabIndex = 78
        Me.tSupplierID.Tag = "SupplierID"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(36, 162)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 15)
        Me.Label7.TabIndex = 75
        Me.Label7.Tag = ""
        Me.Label7.Text = "Other Fees"
        '
        'tOtherFees
        '
        Me.tOtherFees.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tOtherFees.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tOtherFees.Location = New System.Drawing.Point(202, 162)
        Me.tOtherFees.Multiline = True
        Me.tOtherFees.Name = "tOtherFees"
        Me.tOtherFees.ReadOnly = True
        Me.tOtherFees.Size = New System.Drawing.Size(102, 16)
        Me.tOtherFees.TabIndex = 76
        Me.tOtherFees.Tag = "OtherFees"
        Me.tOtherFees.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(36, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 15)
        Me.Label6.TabIndex = 73
        Me.Label6.Tag = ""
        Me.Label6.Text = "Shipping"
        '
        'tShippingHandling
        '
        Me.tShippingHandling.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tShippingHandling.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tShippingHandling.Location = New System.Drawing.Point(202, 140)
        Me.tShippingHandling.Multiline = True
        Me.tShippingHandling.Name = "tShippingHandling"
        Me.tShippingHandling.ReadOnly = True
        Me.tShippingHandling.Size = New System.Drawing.Size(102, 16)
        Me.tShippingHandling.TabIndex = 74
        Me.tShippingHandling.Tag = "ShippingHandling"
        Me.tShippingHandling.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(36, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 15)
        Me.Label5.TabIndex = 71
        Me.Label5.Tag = ""
        Me.Label5.Text = "Amount"
        '
        'tAmount
        '
        Me.tAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tAmount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tAmount.Location = New System.Drawing.Point(202, 118)
        Me.tAmount.Multiline = True
        Me.tAmount.Name = "tAmount"
        Me.tAmount.ReadOnly = True
        Me.tAmount.Size = New System.Drawing.Size(102, 16)
        Me.tAmount.TabIndex = 72
        Me.tAmount.Tag = "Amount"
        Me.tAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(36, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 15)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "Invoice Date"
        '
        'tDate
        '
        Me.tDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tDate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tDate.Location = New System.Drawing.Point(202, 74)
        Me.tDate.Multiline = True
        Me.tDate.Name = "tDate"
        Me.tDate.ReadOnly = True
        Me.tDate.Size = New System.Drawing.Size(201, 16)
        Me.tDate.TabIndex = 70
        Me.tDate.Tag = "InvoiceNumber"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(36, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 15)
        Me.Label3.TabIndex = 67
        Me.Label3.Text = "Category"
        '
        'tCategory
        '
        Me.tCategory.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tCategory.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tCategory.Location = New System.Drawing.Point(202, 52)
        Me.tCategory.Multiline = True
        Me.tCategory.Name = "tCategory"
        Me.tCategory.ReadOnly = True
        Me.tCategory.Size = New System.Drawing.Size(201, 16)
        Me.tCategory.TabIndex = 68
        Me.tCategory.Tag = "Category"
        '
        'tID
        '
        Me.tID.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tID.Location = New System.Drawing.Point(478, 8)
        Me.tID.Multiline = True
        Me.tID.Name = "tID"
        Me.tID.ReadOnly = True
        Me.tID.Size = New System.Drawing.Size(102, 16)
        Me.tID.TabIndex = 66
        Me.tID.Tag = "ID"
        '
        'bEditPurchase
        '
        Me.bEditPurchase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEditPurchase.Image = CType(resources.GetObject("bEditPurchase.Image"), System.Drawing.Image)
        Me.bEditPurchase.Location = New System.Drawing.Point(0, 0)
        Me.bEditPurchase.Margin = New System.Windows.Forms.Padding(0)
        Me.bEditPurchase.Name = "bEditPurchase"
        Me.bEditPurchase.Size = New System.Drawing.Size(26, 26)
        Me.bEditPurchase.TabIndex = 64
        Me.bEditPurchase.UseVisualStyleBackColor = True
        '
        'tabPagePurchase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Controls.Add(Me.panelControls)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "tabPagePurchase"
        Me.Size = New System.Drawing.Size(879, 510)
        Me.panelControls.ResumeLayout(False)
        Me.panelControls.PerformLayout()
        CType(Me.gridPurchasedProducts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridTaxes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bEditPurchase As System.Windows.Forms.Button
    Friend WithEvents panelControls As System.Windows.Forms.Panel
    Friend WithEvents tID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tCategory As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tDate As System.Windows.Forms.TextBox
    Friend WithEvents tSupplierName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tSupplierID As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tOtherFees As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tShippingHandling As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tAmount As System.Windows.Forms.TextBox
    Friend WithEvents bShowSupplier As System.Windows.Forms.Button
    Friend WithEvents gridTaxes As CalleRex.DBGrid
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tTotal As System.Windows.Forms.TextBox
    Friend WithEvents gridFiles As CalleRex.DBGrid
    Friend WithEvents WorkUID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove1 As CalleRex.ButtonColumn
    Friend WithEvents colShow1 As CalleRex.ButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bAddFile As System.Windows.Forms.Button
    Friend WithEvents gridPurchasedProducts As CalleRex.DBGrid
    Friend WithEvents colWorkUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove As CalleRex.ButtonColumn
    Friend WithEvents colShow As CalleRex.ButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnits As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSellerCurrencyCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tTotalBeforeTaxes As System.Windows.Forms.TextBox
    Friend WithEvents WorkUID6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount6 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
