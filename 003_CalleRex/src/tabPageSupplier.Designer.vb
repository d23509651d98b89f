<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabPageSupplier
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tabPageSupplier))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tID = New System.Windows.Forms.TextBox()
        Me.bEditSupplier = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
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
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSeller = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNotes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBuyer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.progressFillGrid = New System.Windows.Forms.ProgressBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lTotalItemsFound = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel19 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.bShowAllResults = New System.Windows.Forms.Button()
        Me.bSaveResultsAsCommaDelimited = New System.Windows.Forms.Button()
        Me.bShowInvoices = New System.Windows.Forms.Button()
        Me.listTaxNames = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox7.SuspendLayout()
        CType(Me.gridResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel19.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(36, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 15)
        Me.Label2.TabIndex = 70
        Me.Label2.Tag = ""
        Me.Label2.Text = "ID"
        '
        'tID
        '
        Me.tID.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tID.Location = New System.Drawing.Point(202, 27)
        Me.tID.Multiline = True
        Me.tID.Name = "tID"
        Me.tID.ReadOnly = True
        Me.tID.Size = New System.Drawing.Size(102, 16)
        Me.tID.TabIndex = 71
        Me.tID.Tag = "ID"
        '
        'bEditSupplier
        '
        Me.bEditSupplier.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEditSupplier.Image = CType(resources.GetObject("bEditSupplier.Image"), System.Drawing.Image)
        Me.bEditSupplier.Location = New System.Drawing.Point(0, 0)
        Me.bEditSupplier.Margin = New System.Windows.Forms.Padding(0)
        Me.bEditSupplier.Name = "bEditSupplier"
        Me.bEditSupplier.Size = New System.Drawing.Size(26, 26)
        Me.bEditSupplier.TabIndex = 69
        Me.bEditSupplier.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(36, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 15)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "Name"
        '
        'tName
        '
        Me.tName.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tName.Location = New System.Drawing.Point(202, 5)
        Me.tName.Multiline = True
        Me.tName.Name = "tName"
        Me.tName.ReadOnly = True
        Me.tName.Size = New System.Drawing.Size(394, 16)
        Me.tName.TabIndex = 68
        Me.tName.Tag = "Name"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox7.Controls.Add(Me.gridResults)
        Me.GroupBox7.Controls.Add(Me.Panel1)
        Me.GroupBox7.Controls.Add(Me.FlowLayoutPanel19)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox7.Location = New System.Drawing.Point(0, 81)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(9, 6, 9, 9)
        Me.GroupBox7.Size = New System.Drawing.Size(887, 505)
        Me.GroupBox7.TabIndex = 94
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
        Me.gridResults.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.InvoiceNumber2, Me.colClose, Me.colShow, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.colShippingAndHandling, Me.colTotalBeforeTaxes, Me.colTotal2, Me.Column1, Me.colSeller, Me.Column2, Me.colNotes, Me.colBuyer})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridResults.DefaultCellStyle = DataGridViewCellStyle13
        Me.gridResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridResults.Location = New System.Drawing.Point(65, 20)
        Me.gridResults.MultiSelect = False
        Me.gridResults.Name = "gridResults"
        Me.gridResults.RowHeadersVisible = False
        DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(2)
        Me.gridResults.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.gridResults.RowTemplate.Height = 30
        Me.gridResults.Size = New System.Drawing.Size(813, 453)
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
        Me.DataGridViewTextBoxColumn2.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 44
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn3.HeaderText = "Invoice Date"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 91
        '
        'colShippingAndHandling
        '
        Me.colShippingAndHandling.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colShippingAndHandling.HeaderText = "Invoice Number"
        Me.colShippingAndHandling.Name = "colShippingAndHandling"
        Me.colShippingAndHandling.Width = 108
        '
        'colTotalBeforeTaxes
        '
        Me.colTotalBeforeTaxes.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.colTotalBeforeTaxes.DefaultCellStyle = DataGridViewCellStyle1
        Me.colTotalBeforeTaxes.HeaderText = "Amount"
        Me.colTotalBeforeTaxes.Name = "colTotalBeforeTaxes"
        Me.colTotalBeforeTaxes.Width = 74
        '
        'colTotal2
        '
        Me.colTotal2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colTotal2.DefaultCellStyle = DataGridViewCellStyle2
        Me.colTotal2.HeaderText = "S & H"
        Me.colTotal2.Name = "colTotal2"
        Me.colTotal2.Width = 51
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column1.HeaderText = "Other Fees"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 86
        '
        'colSeller
        '
        Me.colSeller.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colSeller.HeaderText = "Category"
        Me.colSeller.Name = "colSeller"
        Me.colSeller.Width = 81
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column2.HeaderText = "Supplier Name"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 106
        '
        'colNotes
        '
        Me.colNotes.HeaderText = "Notes"
        Me.colNotes.Name = "colNotes"
        Me.colNotes.Width = 200
        '
        'colBuyer
        '
        Me.colBuyer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colBuyer.HeaderText = "File Names"
        Me.colBuyer.Name = "colBuyer"
        Me.colBuyer.Width = 88
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.progressFillGrid)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lTotalItemsFound)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(65, 473)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(813, 23)
        Me.Panel1.TabIndex = 68
        '
        'progressFillGrid
        '
        Me.progressFillGrid.Dock = System.Windows.Forms.DockStyle.Right
        Me.progressFillGrid.Location = New System.Drawing.Point(717, 3)
        Me.progressFillGrid.Name = "progressFillGrid"
        Me.progressFillGrid.Size = New System.Drawing.Size(93, 17)
        Me.progressFillGrid.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.progressFillGrid.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(105, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Total items found"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.FlowLayoutPanel19.BackgroundImage = Global.CalleRex.My.Resources.Resources.Gradient
        Me.FlowLayoutPanel19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel19.Controls.Add(Me.PictureBox4)
        Me.FlowLayoutPanel19.Controls.Add(Me.bShowAllResults)
        Me.FlowLayoutPanel19.Controls.Add(Me.bSaveResultsAsCommaDelimited)
        Me.FlowLayoutPanel19.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel19.Location = New System.Drawing.Point(9, 20)
        Me.FlowLayoutPanel19.Name = "FlowLayoutPanel19"
        Me.FlowLayoutPanel19.Size = New System.Drawing.Size(56, 476)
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
        Me.bShowAllResults.Visible = False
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
        Me.bSaveResultsAsCommaDelimited.Visible = False
        '
        'bShowInvoices
        '
        Me.bShowInvoices.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowInvoices.Image = CType(resources.GetObject("bShowInvoices.Image"), System.Drawing.Image)
        Me.bShowInvoices.Location = New System.Drawing.Point(39, 47)
        Me.bShowInvoices.Margin = New System.Windows.Forms.Padding(1)
        Me.bShowInvoices.Name = "bShowInvoices"
        Me.bShowInvoices.Size = New System.Drawing.Size(50, 28)
        Me.bShowInvoices.TabIndex = 95
        Me.bShowInvoices.UseVisualStyleBackColor = True
        '
        'listTaxNames
        '
        Me.listTaxNames.FormattingEnabled = True
        Me.listTaxNames.ItemHeight = 15
        Me.listTaxNames.Location = New System.Drawing.Point(713, 5)
        Me.listTaxNames.Name = "listTaxNames"
        Me.listTaxNames.Size = New System.Drawing.Size(124, 64)
        Me.listTaxNames.TabIndex = 96
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(650, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 15)
        Me.Label4.TabIndex = 97
        Me.Label4.Tag = ""
        Me.Label4.Text = "Taxes"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.bEditSupplier)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.tName)
        Me.Panel2.Controls.Add(Me.listTaxNames)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.bShowInvoices)
        Me.Panel2.Controls.Add(Me.tID)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(887, 81)
        Me.Panel2.TabIndex = 98
        '
        'tabPageSupplier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "tabPageSupplier"
        Me.Size = New System.Drawing.Size(887, 586)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.gridResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.FlowLayoutPanel19.ResumeLayout(False)
        Me.FlowLayoutPanel19.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tID As System.Windows.Forms.TextBox
    Friend WithEvents bEditSupplier As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents gridResults As CalleRex.DBGrid
    Friend WithEvents InvoiceNumber2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClose As CalleRex.ButtonColumn
    Friend WithEvents colShow As CalleRex.ButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colShippingAndHandling As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalBeforeTaxes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotal2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSeller As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNotes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBuyer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents progressFillGrid As System.Windows.Forms.ProgressBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lTotalItemsFound As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel19 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents bShowAllResults As System.Windows.Forms.Button
    Friend WithEvents bSaveResultsAsCommaDelimited As System.Windows.Forms.Button
    Friend WithEvents bShowInvoices As System.Windows.Forms.Button
    Friend WithEvents listTaxNames As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
