<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conPersonProductsOnHold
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conPersonProductsOnHold))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.groupPhones = New System.Windows.Forms.GroupBox
        Me.GridProductsOnHold = New CalleRex.DBGrid
        Me.WorkUID4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRemove4 = New CalleRex.ButtonColumn
        Me.colEdit4 = New CalleRex.ButtonColumn
        Me.colShowProduct2 = New CalleRex.ButtonColumn
        Me.colProductID2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Product_Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Quantity4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.bAddProductOnHold = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.gridDeposits = New CalleRex.DBGrid
        Me.WorkUID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRemove = New CalleRex.ButtonColumn
        Me.colEdit = New CalleRex.ButtonColumn
        Me.colAddToInvoice = New CalleRex.ButtonColumn
        Me.colAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colShowProduct = New CalleRex.ButtonColumn
        Me.colProductID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colShowInvoice = New CalleRex.ButtonColumn
        Me.colEmitted = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colShowInvoice2 = New CalleRex.ButtonColumn
        Me.colUsed = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.bAddDeposit = New System.Windows.Forms.Button
        Me.GridPhones = New CalleRex.DBGrid
        Me.groupPhones.SuspendLayout()
        CType(Me.GridProductsOnHold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gridDeposits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridPhones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'groupPhones
        '
        Me.groupPhones.Controls.Add(Me.GridProductsOnHold)
        Me.groupPhones.Controls.Add(Me.FlowLayoutPanel2)
        Me.groupPhones.Location = New System.Drawing.Point(84, 261)
        Me.groupPhones.Name = "groupPhones"
        Me.groupPhones.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.groupPhones.Size = New System.Drawing.Size(380, 143)
        Me.groupPhones.TabIndex = 60
        Me.groupPhones.TabStop = False
        Me.groupPhones.Text = "Products on Hold"
        Me.groupPhones.Visible = False
        '
        'GridProductsOnHold
        '
        Me.GridProductsOnHold.AllowSort = True
        Me.GridProductsOnHold.AllowUserToAddRows = False
        Me.GridProductsOnHold.AllowUserToDeleteRows = False
        Me.GridProductsOnHold.AllowUserToResizeRows = False
        Me.GridProductsOnHold.ColDataProperty = CType(resources.GetObject("GridProductsOnHold.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.GridProductsOnHold.ColDataType = CType(resources.GetObject("GridProductsOnHold.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.GridProductsOnHold.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridProductsOnHold.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID4, Me.colRemove4, Me.colEdit4, Me.colShowProduct2, Me.colProductID2, Me.Product_Name, Me.Quantity4})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridProductsOnHold.DefaultCellStyle = DataGridViewCellStyle1
        Me.GridProductsOnHold.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridProductsOnHold.Location = New System.Drawing.Point(62, 17)
        Me.GridProductsOnHold.MultiSelect = False
        Me.GridProductsOnHold.Name = "GridProductsOnHold"
        Me.GridProductsOnHold.RowHeadersVisible = False
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(2)
        Me.GridProductsOnHold.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.GridProductsOnHold.RowTemplate.Height = 30
        Me.GridProductsOnHold.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridProductsOnHold.Size = New System.Drawing.Size(312, 120)
        Me.GridProductsOnHold.TabIndex = 65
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
        'colEdit4
        '
        Me.colEdit4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit4.HeaderText = ""
        Me.colEdit4.Name = "colEdit4"
        Me.colEdit4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit4.Width = 30
        '
        'colShowProduct2
        '
        Me.colShowProduct2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colShowProduct2.HeaderText = ""
        Me.colShowProduct2.Name = "colShowProduct2"
        Me.colShowProduct2.Width = 30
        '
        'colProductID2
        '
        Me.colProductID2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colProductID2.HeaderText = "ID"
        Me.colProductID2.Name = "colProductID2"
        Me.colProductID2.Width = 44
        '
        'Product_Name
        '
        Me.Product_Name.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Product_Name.HeaderText = "Name"
        Me.Product_Name.Name = "Product_Name"
        Me.Product_Name.Width = 66
        '
        'Quantity4
        '
        Me.Quantity4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Quantity4.HeaderText = "Qty"
        Me.Quantity4.Name = "Quantity4"
        Me.Quantity4.Width = 49
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel2.Controls.Add(Me.PictureBox2)
        Me.FlowLayoutPanel2.Controls.Add(Me.bAddProductOnHold)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(56, 120)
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
        'bAddProductOnHold
        '
        Me.bAddProductOnHold.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddProductOnHold.Image = CType(resources.GetObject("bAddProductOnHold.Image"), System.Drawing.Image)
        Me.bAddProductOnHold.Location = New System.Drawing.Point(1, 53)
        Me.bAddProductOnHold.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddProductOnHold.Name = "bAddProductOnHold"
        Me.bAddProductOnHold.Size = New System.Drawing.Size(50, 28)
        Me.bAddProductOnHold.TabIndex = 62
        Me.bAddProductOnHold.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gridDeposits)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(878, 565)
        Me.GroupBox1.TabIndex = 61
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Deposits"
        '
        'gridDeposits
        '
        Me.gridDeposits.AllowSort = True
        Me.gridDeposits.AllowUserToAddRows = False
        Me.gridDeposits.AllowUserToDeleteRows = False
        Me.gridDeposits.AllowUserToResizeRows = False
        Me.gridDeposits.ColDataProperty = CType(resources.GetObject("gridDeposits.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridDeposits.ColDataType = CType(resources.GetObject("gridDeposits.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridDeposits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDeposits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID, Me.colRemove, Me.colEdit, Me.colAddToInvoice, Me.colAmount, Me.colNote, Me.colShowProduct, Me.colProductID, Me.colShowInvoice, Me.colEmitted, Me.colShowInvoice2, Me.colUsed})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDeposits.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridDeposits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridDeposits.Location = New System.Drawing.Point(62, 17)
        Me.gridDeposits.MultiSelect = False
        Me.gridDeposits.Name = "gridDeposits"
        Me.gridDeposits.RowHeadersVisible = False
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(2)
        Me.gridDeposits.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridDeposits.RowTemplate.Height = 30
        Me.gridDeposits.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridDeposits.Size = New System.Drawing.Size(810, 542)
        Me.gridDeposits.TabIndex = 65
        '
        'WorkUID
        '
        Me.WorkUID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID.HeaderText = "WorkUID"
        Me.WorkUID.Name = "WorkUID"
        Me.WorkUID.Visible = False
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
        'colAddToInvoice
        '
        Me.colAddToInvoice.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddToInvoice.HeaderText = ""
        Me.colAddToInvoice.Name = "colAddToInvoice"
        Me.colAddToInvoice.Width = 30
        '
        'colAmount
        '
        Me.colAmount.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colAmount.HeaderText = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.Width = 74
        '
        'colNote
        '
        Me.colNote.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colNote.HeaderText = "Note"
        Me.colNote.Name = "colNote"
        Me.colNote.Width = 58
        '
        'colShowProduct
        '
        Me.colShowProduct.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colShowProduct.HeaderText = ""
        Me.colShowProduct.Name = "colShowProduct"
        Me.colShowProduct.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colShowProduct.Width = 30
        '
        'colProductID
        '
        Me.colProductID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colProductID.HeaderText = "Product ID"
        Me.colProductID.Name = "colProductID"
        Me.colProductID.Width = 89
        '
        'colShowInvoice
        '
        Me.colShowInvoice.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colShowInvoice.HeaderText = ""
        Me.colShowInvoice.Name = "colShowInvoice"
        Me.colShowInvoice.Width = 30
        '
        'colEmitted
        '
        Me.colEmitted.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colEmitted.HeaderText = "Emitted"
        Me.colEmitted.Name = "colEmitted"
        Me.colEmitted.Width = 74
        '
        'colShowInvoice2
        '
        Me.colShowInvoice2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colShowInvoice2.HeaderText = ""
        Me.colShowInvoice2.Name = "colShowInvoice2"
        Me.colShowInvoice2.Width = 30
        '
        'colUsed
        '
        Me.colUsed.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colUsed.HeaderText = "Used"
        Me.colUsed.Name = "colUsed"
        Me.colUsed.Width = 62
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox1)
        Me.FlowLayoutPanel1.Controls.Add(Me.bAddDeposit)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(56, 542)
        Me.FlowLayoutPanel1.TabIndex = 7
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
        'bAddDeposit
        '
        Me.bAddDeposit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddDeposit.Image = CType(resources.GetObject("bAddDeposit.Image"), System.Drawing.Image)
        Me.bAddDeposit.Location = New System.Drawing.Point(1, 53)
        Me.bAddDeposit.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddDeposit.Name = "bAddDeposit"
        Me.bAddDeposit.Size = New System.Drawing.Size(50, 28)
        Me.bAddDeposit.TabIndex = 62
        Me.bAddDeposit.UseVisualStyleBackColor = True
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridPhones.DefaultCellStyle = DataGridViewCellStyle6
        Me.GridPhones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPhones.Location = New System.Drawing.Point(62, 17)
        Me.GridPhones.MultiSelect = False
        Me.GridPhones.Name = "GridPhones"
        Me.GridPhones.RowHeadersVisible = False
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(2)
        Me.GridPhones.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.GridPhones.RowTemplate.Height = 30
        Me.GridPhones.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridPhones.Size = New System.Drawing.Size(755, 244)
        Me.GridPhones.TabIndex = 65
        '
        'conPersonProductsOnHold
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.groupPhones)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conPersonProductsOnHold"
        Me.Size = New System.Drawing.Size(878, 565)
        Me.groupPhones.ResumeLayout(False)
        Me.groupPhones.PerformLayout()
        CType(Me.GridProductsOnHold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.gridDeposits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridPhones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents groupPhones As System.Windows.Forms.GroupBox
    Friend WithEvents GridProductsOnHold As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddProductOnHold As System.Windows.Forms.Button
    Friend WithEvents GridPhones As CalleRex.DBGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gridDeposits As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddDeposit As System.Windows.Forms.Button
    Friend WithEvents WorkUID4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove4 As CalleRex.ButtonColumn
    Friend WithEvents colEdit4 As CalleRex.ButtonColumn
    Friend WithEvents colShowProduct2 As CalleRex.ButtonColumn
    Friend WithEvents colProductID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Product_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WorkUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove As CalleRex.ButtonColumn
    Friend WithEvents colEdit As CalleRex.ButtonColumn
    Friend WithEvents colAddToInvoice As CalleRex.ButtonColumn
    Friend WithEvents colAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colShowProduct As CalleRex.ButtonColumn
    Friend WithEvents colProductID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colShowInvoice As CalleRex.ButtonColumn
    Friend WithEvents colEmitted As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colShowInvoice2 As CalleRex.ButtonColumn
    Friend WithEvents colUsed As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
