<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conProductPrivateData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conProductPrivateData))
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.gridCosts = New CalleRex.DBGrid()
        Me.WorkUID5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove5 = New CalleRex.ButtonColumn()
        Me.colEdit5 = New CalleRex.ButtonColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.bAddCost = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.gridSupplierCodes = New CalleRex.DBGrid()
        Me.WorkUID6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove = New CalleRex.ButtonColumn()
        Me.colEdit = New CalleRex.ButtonColumn()
        Me.Supplier_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel7 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PanelAddSupplierCode = New System.Windows.Forms.Panel()
        Me.bAddSupplierCode = New System.Windows.Forms.Button()
        Me.comboSuppliers = New CalleRex.DataCombo()
        Me.GroupBox2.SuspendLayout()
        CType(Me.gridCosts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.gridSupplierCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel7.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAddSupplierCode.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.gridCosts)
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel4)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(7, 3, 7, 7)
        Me.GroupBox2.Size = New System.Drawing.Size(292, 127)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Costs"
        '
        'gridCosts
        '
        Me.gridCosts.AllowSort = True
        Me.gridCosts.AllowUserToAddRows = False
        Me.gridCosts.AllowUserToDeleteRows = False
        Me.gridCosts.AllowUserToResizeRows = False
        Me.gridCosts.ColDataProperty = CType(resources.GetObject("gridCosts.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridCosts.ColDataType = CType(resources.GetObject("gridCosts.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridCosts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridCosts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID5, Me.colRemove5, Me.colEdit5, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridCosts.DefaultCellStyle = DataGridViewCellStyle18
        Me.gridCosts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridCosts.Location = New System.Drawing.Point(63, 17)
        Me.gridCosts.MultiSelect = False
        Me.gridCosts.Name = "gridCosts"
        Me.gridCosts.RowHeadersVisible = False
        DataGridViewCellStyle19.Padding = New System.Windows.Forms.Padding(2)
        Me.gridCosts.RowsDefaultCellStyle = DataGridViewCellStyle19
        Me.gridCosts.RowTemplate.Height = 30
        Me.gridCosts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridCosts.Size = New System.Drawing.Size(222, 103)
        Me.gridCosts.TabIndex = 69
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
        Me.colRemove5.Width = 30
        '
        'colEdit5
        '
        Me.colEdit5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit5.HeaderText = ""
        Me.colEdit5.Name = "colEdit5"
        Me.colEdit5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit5.Width = 30
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.HeaderText = "Qty"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 49
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "$###,##0.00"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn3.HeaderText = "Price"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.AutoSize = True
        Me.FlowLayoutPanel4.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel4.Controls.Add(Me.PictureBox4)
        Me.FlowLayoutPanel4.Controls.Add(Me.bAddCost)
        Me.FlowLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(7, 17)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(56, 103)
        Me.FlowLayoutPanel4.TabIndex = 68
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
        'bAddCost
        '
        Me.bAddCost.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddCost.Image = CType(resources.GetObject("bAddCost.Image"), System.Drawing.Image)
        Me.bAddCost.Location = New System.Drawing.Point(1, 53)
        Me.bAddCost.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddCost.Name = "bAddCost"
        Me.bAddCost.Size = New System.Drawing.Size(50, 28)
        Me.bAddCost.TabIndex = 63
        Me.bAddCost.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.gridSupplierCodes)
        Me.GroupBox4.Controls.Add(Me.FlowLayoutPanel7)
        Me.GroupBox4.Controls.Add(Me.PanelAddSupplierCode)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 136)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(7, 3, 7, 7)
        Me.GroupBox4.Size = New System.Drawing.Size(446, 153)
        Me.GroupBox4.TabIndex = 87
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Supplier codes"
        '
        'gridSupplierCodes
        '
        Me.gridSupplierCodes.AllowSort = True
        Me.gridSupplierCodes.AllowUserToAddRows = False
        Me.gridSupplierCodes.AllowUserToDeleteRows = False
        Me.gridSupplierCodes.AllowUserToResizeRows = False
        Me.gridSupplierCodes.ColDataProperty = CType(resources.GetObject("gridSupplierCodes.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridSupplierCodes.ColDataType = CType(resources.GetObject("gridSupplierCodes.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridSupplierCodes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSupplierCodes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID6, Me.colRemove, Me.colEdit, Me.Supplier_Name, Me.Code})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridSupplierCodes.DefaultCellStyle = DataGridViewCellStyle21
        Me.gridSupplierCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSupplierCodes.Location = New System.Drawing.Point(63, 47)
        Me.gridSupplierCodes.MultiSelect = False
        Me.gridSupplierCodes.Name = "gridSupplierCodes"
        Me.gridSupplierCodes.RowHeadersVisible = False
        DataGridViewCellStyle20.Padding = New System.Windows.Forms.Padding(2)
        Me.gridSupplierCodes.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.gridSupplierCodes.RowTemplate.Height = 30
        Me.gridSupplierCodes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridSupplierCodes.Size = New System.Drawing.Size(376, 99)
        Me.gridSupplierCodes.TabIndex = 69
        '
        'WorkUID6
        '
        Me.WorkUID6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID6.HeaderText = "WorkUID"
        Me.WorkUID6.Name = "WorkUID6"
        Me.WorkUID6.Visible = False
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
        'Supplier_Name
        '
        Me.Supplier_Name.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Supplier_Name.HeaderText = "Name"
        Me.Supplier_Name.Name = "Supplier_Name"
        Me.Supplier_Name.Width = 66
        '
        'Code
        '
        Me.Code.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle22.NullValue = Nothing
        Me.Code.DefaultCellStyle = DataGridViewCellStyle22
        Me.Code.HeaderText = "Code"
        Me.Code.Name = "Code"
        Me.Code.Width = 62
        '
        'FlowLayoutPanel7
        '
        Me.FlowLayoutPanel7.AutoSize = True
        Me.FlowLayoutPanel7.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel7.Controls.Add(Me.PictureBox7)
        Me.FlowLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel7.Location = New System.Drawing.Point(7, 47)
        Me.FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        Me.FlowLayoutPanel7.Size = New System.Drawing.Size(56, 99)
        Me.FlowLayoutPanel7.TabIndex = 68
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
        'PanelAddSupplierCode
        '
        Me.PanelAddSupplierCode.Controls.Add(Me.bAddSupplierCode)
        Me.PanelAddSupplierCode.Controls.Add(Me.comboSuppliers)
        Me.PanelAddSupplierCode.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelAddSupplierCode.Location = New System.Drawing.Point(7, 17)
        Me.PanelAddSupplierCode.Name = "PanelAddSupplierCode"
        Me.PanelAddSupplierCode.Size = New System.Drawing.Size(432, 30)
        Me.PanelAddSupplierCode.TabIndex = 70
        '
        'bAddSupplierCode
        '
        Me.bAddSupplierCode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddSupplierCode.Image = CType(resources.GetObject("bAddSupplierCode.Image"), System.Drawing.Image)
        Me.bAddSupplierCode.Location = New System.Drawing.Point(217, 1)
        Me.bAddSupplierCode.Margin = New System.Windows.Forms.Padding(0)
        Me.bAddSupplierCode.Name = "bAddSupplierCode"
        Me.bAddSupplierCode.Size = New System.Drawing.Size(26, 26)
        Me.bAddSupplierCode.TabIndex = 88
        Me.bAddSupplierCode.UseVisualStyleBackColor = True
        '
        'comboSuppliers
        '
        Me.comboSuppliers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboSuppliers.FormattingEnabled = True
        Me.comboSuppliers.Location = New System.Drawing.Point(3, 3)
        Me.comboSuppliers.Name = "comboSuppliers"
        Me.comboSuppliers.Size = New System.Drawing.Size(211, 23)
        Me.comboSuppliers.Sorted = True
        Me.comboSuppliers.TabIndex = 70
        '
        'conProductPrivateData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conProductPrivateData"
        Me.Size = New System.Drawing.Size(615, 495)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.gridCosts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel4.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.gridSupplierCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel7.ResumeLayout(False)
        Me.FlowLayoutPanel7.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAddSupplierCode.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents gridCosts As DBGrid
    Friend WithEvents WorkUID5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove5 As ButtonColumn
    Friend WithEvents colEdit5 As ButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddCost As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents gridSupplierCodes As DBGrid
    Friend WithEvents WorkUID6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove As ButtonColumn
    Friend WithEvents colEdit As ButtonColumn
    Friend WithEvents Supplier_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel7 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelAddSupplierCode As System.Windows.Forms.Panel
    Friend WithEvents bAddSupplierCode As System.Windows.Forms.Button
    Friend WithEvents comboSuppliers As DataCombo

End Class
