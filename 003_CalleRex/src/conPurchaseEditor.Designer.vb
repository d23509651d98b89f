<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conPurchaseEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conPurchaseEditor))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bAddTaxName = New System.Windows.Forms.Button()
        Me.gridTaxes = New CalleRex.DBGrid()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tInvoiceNotes = New System.Windows.Forms.TextBox()
        Me.comboSuppliers = New CalleRex.DataCombo()
        Me.dateTimeInvoice = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tOtherFees = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tShippingHandling = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tAmount = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tCategory = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.tInvoiceNumber = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.bCopy = New System.Windows.Forms.Button()
        Me.bPaste = New System.Windows.Forms.Button()
        Me.Panel51 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.bOK = New System.Windows.Forms.Button()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.WorkUID6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove6 = New CalleRex.ButtonColumn()
        Me.colEdit6 = New CalleRex.ButtonColumn()
        Me.Description6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.gridTaxes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel51.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel50.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(56, 25)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 37.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 62.5!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(803, 494)
        Me.TableLayoutPanel1.TabIndex = 67
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.bAddTaxName)
        Me.Panel1.Controls.Add(Me.gridTaxes)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.tInvoiceNotes)
        Me.Panel1.Controls.Add(Me.comboSuppliers)
        Me.Panel1.Controls.Add(Me.dateTimeInvoice)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.tOtherFees)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.tShippingHandling)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.tAmount)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.tCategory)
        Me.Panel1.Controls.Add(Me.Label65)
        Me.Panel1.Controls.Add(Me.tInvoiceNumber)
        Me.Panel1.Location = New System.Drawing.Point(149, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(505, 342)
        Me.Panel1.TabIndex = 49
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(7, 229)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 15)
        Me.Label2.TabIndex = 103
        Me.Label2.Text = "Taxes"
        '
        'bAddTaxName
        '
        Me.bAddTaxName.BackgroundImage = My.Resources.Resources.Gradient
        Me.bAddTaxName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddTaxName.Image = CType(resources.GetObject("bAddTaxName.Image"), System.Drawing.Image)
        Me.bAddTaxName.Location = New System.Drawing.Point(142, 221)
        Me.bAddTaxName.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddTaxName.Name = "bAddTaxName"
        Me.bAddTaxName.Size = New System.Drawing.Size(30, 30)
        Me.bAddTaxName.TabIndex = 102
        Me.bAddTaxName.UseVisualStyleBackColor = True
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
        Me.gridTaxes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID6, Me.colRemove6, Me.colEdit6, Me.Description6, Me.Amount6})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridTaxes.DefaultCellStyle = DataGridViewCellStyle7
        Me.gridTaxes.Location = New System.Drawing.Point(176, 221)
        Me.gridTaxes.MultiSelect = False
        Me.gridTaxes.Name = "gridTaxes"
        Me.gridTaxes.RowHeadersVisible = False
        DataGridViewCellStyle8.Padding = New System.Windows.Forms.Padding(2)
        Me.gridTaxes.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.gridTaxes.RowTemplate.Height = 30
        Me.gridTaxes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridTaxes.Size = New System.Drawing.Size(270, 91)
        Me.gridTaxes.TabIndex = 101
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(7, 197)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 15)
        Me.Label1.TabIndex = 99
        Me.Label1.Text = "Notes"
        '
        'tInvoiceNotes
        '
        Me.tInvoiceNotes.BackColor = System.Drawing.SystemColors.Window
        Me.tInvoiceNotes.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tInvoiceNotes.Location = New System.Drawing.Point(176, 194)
        Me.tInvoiceNotes.Name = "tInvoiceNotes"
        Me.tInvoiceNotes.Size = New System.Drawing.Size(260, 21)
        Me.tInvoiceNotes.TabIndex = 100
        Me.tInvoiceNotes.Tag = "Notes"
        '
        'comboSuppliers
        '
        Me.comboSuppliers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboSuppliers.FormattingEnabled = True
        Me.comboSuppliers.Location = New System.Drawing.Point(176, 165)
        Me.comboSuppliers.Name = "comboSuppliers"
        Me.comboSuppliers.Size = New System.Drawing.Size(260, 23)
        Me.comboSuppliers.Sorted = True
        Me.comboSuppliers.TabIndex = 98
        '
        'dateTimeInvoice
        '
        Me.dateTimeInvoice.CustomFormat = "yyyy-MM-dd"
        Me.dateTimeInvoice.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateTimeInvoice.Location = New System.Drawing.Point(176, 57)
        Me.dateTimeInvoice.Name = "dateTimeInvoice"
        Me.dateTimeInvoice.Size = New System.Drawing.Size(201, 21)
        Me.dateTimeInvoice.TabIndex = 97
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 168)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 15)
        Me.Label8.TabIndex = 93
        Me.Label8.Tag = ""
        Me.Label8.Text = "Supplier"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 141)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 15)
        Me.Label7.TabIndex = 91
        Me.Label7.Tag = ""
        Me.Label7.Text = "Other Fees"
        '
        'tOtherFees
        '
        Me.tOtherFees.BackColor = System.Drawing.SystemColors.Window
        Me.tOtherFees.Location = New System.Drawing.Point(176, 138)
        Me.tOtherFees.Name = "tOtherFees"
        Me.tOtherFees.Size = New System.Drawing.Size(102, 21)
        Me.tOtherFees.TabIndex = 92
        Me.tOtherFees.Tag = "OtherFees"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 15)
        Me.Label6.TabIndex = 89
        Me.Label6.Tag = ""
        Me.Label6.Text = "Shipping"
        '
        'tShippingHandling
        '
        Me.tShippingHandling.BackColor = System.Drawing.SystemColors.Window
        Me.tShippingHandling.Location = New System.Drawing.Point(176, 111)
        Me.tShippingHandling.Name = "tShippingHandling"
        Me.tShippingHandling.Size = New System.Drawing.Size(102, 21)
        Me.tShippingHandling.TabIndex = 90
        Me.tShippingHandling.Tag = "ShippingHandling"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 15)
        Me.Label5.TabIndex = 87
        Me.Label5.Tag = ""
        Me.Label5.Text = "Amount"
        '
        'tAmount
        '
        Me.tAmount.BackColor = System.Drawing.SystemColors.Window
        Me.tAmount.Location = New System.Drawing.Point(176, 84)
        Me.tAmount.Name = "tAmount"
        Me.tAmount.Size = New System.Drawing.Size(102, 21)
        Me.tAmount.TabIndex = 88
        Me.tAmount.Tag = "Amount"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 15)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "Invoice Date"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 15)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "Category"
        '
        'tCategory
        '
        Me.tCategory.BackColor = System.Drawing.SystemColors.Window
        Me.tCategory.Location = New System.Drawing.Point(176, 30)
        Me.tCategory.Name = "tCategory"
        Me.tCategory.Size = New System.Drawing.Size(201, 21)
        Me.tCategory.TabIndex = 84
        Me.tCategory.Tag = "Category"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label65.Location = New System.Drawing.Point(7, 6)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(93, 15)
        Me.Label65.TabIndex = 43
        Me.Label65.Text = "Invoice Number"
        '
        'tInvoiceNumber
        '
        Me.tInvoiceNumber.BackColor = System.Drawing.SystemColors.Window
        Me.tInvoiceNumber.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tInvoiceNumber.Location = New System.Drawing.Point(176, 3)
        Me.tInvoiceNumber.Name = "tInvoiceNumber"
        Me.tInvoiceNumber.Size = New System.Drawing.Size(260, 21)
        Me.tInvoiceNumber.TabIndex = 44
        Me.tInvoiceNumber.Tag = "InvoiceNumber"
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.AutoSize = True
        Me.FlowLayoutPanel6.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel6.Controls.Add(Me.PictureBox5)
        Me.FlowLayoutPanel6.Controls.Add(Me.bCopy)
        Me.FlowLayoutPanel6.Controls.Add(Me.bPaste)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel6.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(0, 25)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(56, 494)
        Me.FlowLayoutPanel6.TabIndex = 65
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
        'bCopy
        '
        Me.bCopy.BackColor = System.Drawing.SystemColors.Control
        Me.bCopy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bCopy.Location = New System.Drawing.Point(1, 53)
        Me.bCopy.Margin = New System.Windows.Forms.Padding(1)
        Me.bCopy.Name = "bCopy"
        Me.bCopy.Size = New System.Drawing.Size(50, 28)
        Me.bCopy.TabIndex = 69
        Me.bCopy.Text = "Copy"
        Me.bCopy.UseVisualStyleBackColor = True
        Me.bCopy.Visible = False
        '
        'bPaste
        '
        Me.bPaste.BackColor = System.Drawing.SystemColors.Control
        Me.bPaste.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bPaste.Location = New System.Drawing.Point(1, 83)
        Me.bPaste.Margin = New System.Windows.Forms.Padding(1)
        Me.bPaste.Name = "bPaste"
        Me.bPaste.Size = New System.Drawing.Size(50, 28)
        Me.bPaste.TabIndex = 70
        Me.bPaste.Text = "Paste"
        Me.bPaste.UseVisualStyleBackColor = True
        Me.bPaste.Visible = False
        '
        'Panel51
        '
        Me.Panel51.BackgroundImage = My.Resources.Resources.Main_Grey
        Me.Panel51.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel51.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel51.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel51.Location = New System.Drawing.Point(0, 519)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(859, 70)
        Me.Panel51.TabIndex = 64
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel3.ColumnCount = 4
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.bCancel, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.bOK, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(859, 70)
        Me.TableLayoutPanel3.TabIndex = 31
        '
        'bCancel
        '
        Me.bCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.bCancel.BackColor = System.Drawing.SystemColors.Control
        Me.bCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Image = CType(resources.GetObject("bCancel.Image"), System.Drawing.Image)
        Me.bCancel.Location = New System.Drawing.Point(439, 5)
        Me.bCancel.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(60, 60)
        Me.bCancel.TabIndex = 1
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'bOK
        '
        Me.bOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.bOK.BackColor = System.Drawing.SystemColors.Control
        Me.bOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bOK.Image = CType(resources.GetObject("bOK.Image"), System.Drawing.Image)
        Me.bOK.Location = New System.Drawing.Point(359, 5)
        Me.bOK.Margin = New System.Windows.Forms.Padding(3, 0, 10, 0)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(60, 60)
        Me.bOK.TabIndex = 0
        Me.bOK.UseVisualStyleBackColor = True
        '
        'Panel50
        '
        Me.Panel50.BackgroundImage = My.Resources.Resources.Gradient_Blue
        Me.Panel50.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel50.Controls.Add(Me.Label71)
        Me.Panel50.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel50.Location = New System.Drawing.Point(0, 0)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(859, 25)
        Me.Panel50.TabIndex = 66
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label71.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(0, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(859, 25)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "Purchase Editor"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'WorkUID6
        '
        Me.WorkUID6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID6.HeaderText = "WorkUID"
        Me.WorkUID6.Name = "WorkUID6"
        Me.WorkUID6.Visible = False
        Me.WorkUID6.Width = 5
        '
        'colRemove6
        '
        Me.colRemove6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove6.HeaderText = ""
        Me.colRemove6.Name = "colRemove6"
        Me.colRemove6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colRemove6.Width = 30
        '
        'colEdit6
        '
        Me.colEdit6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit6.HeaderText = ""
        Me.colEdit6.Name = "colEdit6"
        Me.colEdit6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colEdit6.Visible = False
        Me.colEdit6.Width = 30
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
        DataGridViewCellStyle3.Format = "N2"
        Me.Amount6.DefaultCellStyle = DataGridViewCellStyle3
        Me.Amount6.HeaderText = "Amount"
        Me.Amount6.Name = "Amount6"
        Me.Amount6.Width = 74
        '
        'conPurchaseEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.FlowLayoutPanel6)
        Me.Controls.Add(Me.Panel51)
        Me.Controls.Add(Me.Panel50)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conPurchaseEditor"
        Me.Size = New System.Drawing.Size(859, 589)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.gridTaxes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel51.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel50.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents tInvoiceNumber As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents bCopy As System.Windows.Forms.Button
    Friend WithEvents bPaste As System.Windows.Forms.Button
    Friend WithEvents Panel51 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents Panel50 As System.Windows.Forms.Panel
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tOtherFees As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tShippingHandling As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tCategory As System.Windows.Forms.TextBox
    Friend WithEvents dateTimeInvoice As System.Windows.Forms.DateTimePicker
    Friend WithEvents comboSuppliers As CalleRex.DataCombo
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tInvoiceNotes As System.Windows.Forms.TextBox
    Friend WithEvents gridTaxes As CalleRex.DBGrid
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bAddTaxName As System.Windows.Forms.Button
    Friend WithEvents WorkUID6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove6 As CalleRex.ButtonColumn
    Friend WithEvents colEdit6 As CalleRex.ButtonColumn
    Friend WithEvents Description6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount6 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
