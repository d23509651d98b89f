<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conPOSPaymentsEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conPOSPaymentsEditor))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Panel51 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.bOK = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.flowPayments = New System.Windows.Forms.FlowLayoutPanel()
        Me.panelDeposits = New System.Windows.Forms.Panel()
        Me.gridDeposits = New CalleRex.DBGrid()
        Me.lRemaining = New System.Windows.Forms.Label()
        Me.panelPaymentMethods = New System.Windows.Forms.Panel()
        Me.listPaymentMethods = New CalleRex.DataListSimple()
        Me.WorkUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAdd = New CalleRex.ButtonColumn()
        Me.colAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNote = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colShowInvoice1 = New CalleRex.ButtonColumn()
        Me.colInvoiceNumberEmitted = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDateCreated = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel50.SuspendLayout()
        Me.Panel51.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panelDeposits.SuspendLayout()
        CType(Me.gridDeposits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelPaymentMethods.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.AutoSize = True
        Me.FlowLayoutPanel6.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel6.Controls.Add(Me.PictureBox5)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel6.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(0, 25)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(56, 436)
        Me.FlowLayoutPanel6.TabIndex = 68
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
        'Panel50
        '
        Me.Panel50.BackgroundImage = My.Resources.Resources.Gradient_Blue
        Me.Panel50.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel50.Controls.Add(Me.Label71)
        Me.Panel50.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel50.Location = New System.Drawing.Point(0, 0)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(834, 25)
        Me.Panel50.TabIndex = 67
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
        Me.Label71.Size = New System.Drawing.Size(834, 25)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "Payments"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel51
        '
        Me.Panel51.BackgroundImage = My.Resources.Resources.Main_Grey
        Me.Panel51.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel51.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel51.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel51.Location = New System.Drawing.Point(0, 461)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(834, 70)
        Me.Panel51.TabIndex = 56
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
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(834, 70)
        Me.TableLayoutPanel3.TabIndex = 31
        '
        'bCancel
        '
        Me.bCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.bCancel.BackColor = System.Drawing.SystemColors.Control
        Me.bCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Image = CType(resources.GetObject("bCancel.Image"), System.Drawing.Image)
        Me.bCancel.Location = New System.Drawing.Point(427, 5)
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
        Me.bOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bOK.Image = CType(resources.GetObject("bOK.Image"), System.Drawing.Image)
        Me.bOK.Location = New System.Drawing.Point(347, 5)
        Me.bOK.Margin = New System.Windows.Forms.Padding(3, 0, 10, 0)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(60, 60)
        Me.bOK.TabIndex = 0
        Me.bOK.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.panelPaymentMethods, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(56, 25)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 37.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 62.5!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(778, 436)
        Me.TableLayoutPanel1.TabIndex = 69
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.flowPayments)
        Me.Panel1.Controls.Add(Me.panelDeposits)
        Me.Panel1.Controls.Add(Me.lRemaining)
        Me.Panel1.Location = New System.Drawing.Point(139, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 367)
        Me.Panel1.TabIndex = 49
        '
        'flowPayments
        '
        Me.flowPayments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flowPayments.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowPayments.Location = New System.Drawing.Point(0, 0)
        Me.flowPayments.Name = "flowPayments"
        Me.flowPayments.Size = New System.Drawing.Size(500, 227)
        Me.flowPayments.TabIndex = 1
        '
        'panelDeposits
        '
        Me.panelDeposits.Controls.Add(Me.gridDeposits)
        Me.panelDeposits.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelDeposits.Location = New System.Drawing.Point(0, 227)
        Me.panelDeposits.Name = "panelDeposits"
        Me.panelDeposits.Padding = New System.Windows.Forms.Padding(3)
        Me.panelDeposits.Size = New System.Drawing.Size(500, 101)
        Me.panelDeposits.TabIndex = 2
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
        Me.gridDeposits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID, Me.colAdd, Me.colAmount, Me.colNote, Me.colShowInvoice1, Me.colInvoiceNumberEmitted, Me.colDateCreated})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDeposits.DefaultCellStyle = DataGridViewCellStyle1
        Me.gridDeposits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridDeposits.Location = New System.Drawing.Point(3, 3)
        Me.gridDeposits.MultiSelect = False
        Me.gridDeposits.Name = "gridDeposits"
        Me.gridDeposits.RowHeadersVisible = False
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(2)
        Me.gridDeposits.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridDeposits.RowTemplate.Height = 30
        Me.gridDeposits.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridDeposits.Size = New System.Drawing.Size(494, 95)
        Me.gridDeposits.TabIndex = 66
        '
        'lRemaining
        '
        Me.lRemaining.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lRemaining.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRemaining.Location = New System.Drawing.Point(0, 328)
        Me.lRemaining.Name = "lRemaining"
        Me.lRemaining.Size = New System.Drawing.Size(500, 39)
        Me.lRemaining.TabIndex = 0
        Me.lRemaining.Text = "lRemaining"
        Me.lRemaining.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelPaymentMethods
        '
        Me.panelPaymentMethods.Controls.Add(Me.listPaymentMethods)
        Me.panelPaymentMethods.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelPaymentMethods.Location = New System.Drawing.Point(3, 26)
        Me.panelPaymentMethods.Name = "panelPaymentMethods"
        Me.panelPaymentMethods.Padding = New System.Windows.Forms.Padding(0, 0, 0, 39)
        Me.panelPaymentMethods.Size = New System.Drawing.Size(130, 367)
        Me.panelPaymentMethods.TabIndex = 50
        '
        'listPaymentMethods
        '
        Me.listPaymentMethods.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listPaymentMethods.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listPaymentMethods.FormattingEnabled = True
        Me.listPaymentMethods.ItemHeight = 18
        Me.listPaymentMethods.Location = New System.Drawing.Point(0, 0)
        Me.listPaymentMethods.Name = "listPaymentMethods"
        Me.listPaymentMethods.Size = New System.Drawing.Size(130, 328)
        Me.listPaymentMethods.TabIndex = 0
        '
        'WorkUID
        '
        Me.WorkUID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID.HeaderText = "WorkUID"
        Me.WorkUID.Name = "WorkUID"
        Me.WorkUID.Visible = False
        Me.WorkUID.Width = 5
        '
        'colAdd
        '
        Me.colAdd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAdd.HeaderText = ""
        Me.colAdd.Name = "colAdd"
        Me.colAdd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAdd.Width = 30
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
        'colShowInvoice1
        '
        Me.colShowInvoice1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colShowInvoice1.HeaderText = ""
        Me.colShowInvoice1.Name = "colShowInvoice1"
        Me.colShowInvoice1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colShowInvoice1.Width = 30
        '
        'colInvoiceNumberEmitted
        '
        Me.colInvoiceNumberEmitted.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colInvoiceNumberEmitted.HeaderText = "Emitted"
        Me.colInvoiceNumberEmitted.Name = "colInvoiceNumberEmitted"
        Me.colInvoiceNumberEmitted.Width = 74
        '
        'colDateCreated
        '
        Me.colDateCreated.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDateCreated.HeaderText = "Date"
        Me.colDateCreated.Name = "colDateCreated"
        Me.colDateCreated.Width = 58
        '
        'conPOSPaymentsEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.FlowLayoutPanel6)
        Me.Controls.Add(Me.Panel50)
        Me.Controls.Add(Me.Panel51)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conPOSPaymentsEditor"
        Me.Size = New System.Drawing.Size(834, 531)
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel50.ResumeLayout(False)
        Me.Panel51.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.panelDeposits.ResumeLayout(False)
        CType(Me.gridDeposits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelPaymentMethods.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel51 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents Panel50 As System.Windows.Forms.Panel
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lRemaining As System.Windows.Forms.Label
    Friend WithEvents flowPayments As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents panelPaymentMethods As System.Windows.Forms.Panel
    Friend WithEvents listPaymentMethods As CalleRex.DataListSimple
    Friend WithEvents panelDeposits As System.Windows.Forms.Panel
    Friend WithEvents gridDeposits As CalleRex.DBGrid
    Friend WithEvents WorkUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAdd As CalleRex.ButtonColumn
    Friend WithEvents colAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colShowInvoice1 As CalleRex.ButtonColumn
    Friend WithEvents colInvoiceNumberEmitted As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDateCreated As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
