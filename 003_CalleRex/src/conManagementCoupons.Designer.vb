<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conManagementCoupons
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conManagementCoupons))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.groupPhones = New System.Windows.Forms.GroupBox()
        Me.GridCoupons = New CalleRex.DBGrid()
        Me.WorkUID4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove4 = New CalleRex.ButtonColumn()
        Me.colEdit4 = New CalleRex.ButtonColumn()
        Me.colToggle = New CalleRex.ButtonColumn()
        Me.Value4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsPercentage4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MinimumOrder4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Code4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExpirationDate4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateCreated4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notes4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Duplicates = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.bAddCoupons = New System.Windows.Forms.Button()
        Me.bVerifyDuplicates = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gridUsedCoupons = New CalleRex.DBGrid()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.WorkUID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove2 = New CalleRex.ButtonColumn()
        Me.colEdit2 = New CalleRex.ButtonColumn()
        Me.colToggle2 = New CalleRex.ButtonColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.groupPhones.SuspendLayout()
        CType(Me.GridCoupons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gridUsedCoupons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'groupPhones
        '
        Me.groupPhones.Controls.Add(Me.GridCoupons)
        Me.groupPhones.Controls.Add(Me.FlowLayoutPanel2)
        Me.groupPhones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupPhones.Location = New System.Drawing.Point(3, 3)
        Me.groupPhones.Name = "groupPhones"
        Me.groupPhones.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.groupPhones.Size = New System.Drawing.Size(927, 305)
        Me.groupPhones.TabIndex = 60
        Me.groupPhones.TabStop = False
        Me.groupPhones.Text = "Coupons"
        '
        'GridCoupons
        '
        Me.GridCoupons.AllowSort = True
        Me.GridCoupons.AllowUserToAddRows = False
        Me.GridCoupons.AllowUserToDeleteRows = False
        Me.GridCoupons.AllowUserToResizeRows = False
        Me.GridCoupons.ColDataProperty = CType(resources.GetObject("GridCoupons.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.GridCoupons.ColDataType = CType(resources.GetObject("GridCoupons.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.GridCoupons.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridCoupons.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID4, Me.colRemove4, Me.colEdit4, Me.colToggle, Me.Value4, Me.IsPercentage4, Me.MinimumOrder4, Me.Code4, Me.ExpirationDate4, Me.DateCreated4, Me.Notes4, Me.Duplicates})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridCoupons.DefaultCellStyle = DataGridViewCellStyle2
        Me.GridCoupons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCoupons.Location = New System.Drawing.Point(62, 17)
        Me.GridCoupons.MultiSelect = False
        Me.GridCoupons.Name = "GridCoupons"
        Me.GridCoupons.RowHeadersVisible = False
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(2)
        Me.GridCoupons.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.GridCoupons.RowTemplate.Height = 30
        Me.GridCoupons.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridCoupons.Size = New System.Drawing.Size(859, 282)
        Me.GridCoupons.TabIndex = 65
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
        'colToggle
        '
        Me.colToggle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colToggle.HeaderText = ""
        Me.colToggle.Name = "colToggle"
        Me.colToggle.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colToggle.Width = 30
        '
        'Value4
        '
        Me.Value4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Value4.HeaderText = "Value"
        Me.Value4.Name = "Value4"
        Me.Value4.Width = 62
        '
        'IsPercentage4
        '
        Me.IsPercentage4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.IsPercentage4.HeaderText = "Percentage?"
        Me.IsPercentage4.Name = "IsPercentage4"
        Me.IsPercentage4.Visible = False
        '
        'MinimumOrder4
        '
        Me.MinimumOrder4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.MinimumOrder4.HeaderText = "Min. Order"
        Me.MinimumOrder4.Name = "MinimumOrder4"
        Me.MinimumOrder4.Width = 88
        '
        'Code4
        '
        Me.Code4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Code4.HeaderText = "Code"
        Me.Code4.Name = "Code4"
        Me.Code4.Width = 62
        '
        'ExpirationDate4
        '
        Me.ExpirationDate4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle1.Format = "yyyy/MM/dd"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.ExpirationDate4.DefaultCellStyle = DataGridViewCellStyle1
        Me.ExpirationDate4.HeaderText = "Expiration Date"
        Me.ExpirationDate4.Name = "ExpirationDate4"
        Me.ExpirationDate4.Visible = False
        '
        'DateCreated4
        '
        Me.DateCreated4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DateCreated4.HeaderText = "Date Created"
        Me.DateCreated4.Name = "DateCreated4"
        Me.DateCreated4.Width = 105
        '
        'Notes4
        '
        Me.Notes4.HeaderText = "Notes"
        Me.Notes4.Name = "Notes4"
        Me.Notes4.Width = 200
        '
        'Duplicates
        '
        Me.Duplicates.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Duplicates.HeaderText = "Duplicates"
        Me.Duplicates.Name = "Duplicates"
        Me.Duplicates.Visible = False
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel2.Controls.Add(Me.PictureBox2)
        Me.FlowLayoutPanel2.Controls.Add(Me.bAddCoupons)
        Me.FlowLayoutPanel2.Controls.Add(Me.bVerifyDuplicates)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(56, 282)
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
        'bAddCoupons
        '
        Me.bAddCoupons.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddCoupons.Image = CType(resources.GetObject("bAddCoupons.Image"), System.Drawing.Image)
        Me.bAddCoupons.Location = New System.Drawing.Point(1, 53)
        Me.bAddCoupons.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddCoupons.Name = "bAddCoupons"
        Me.bAddCoupons.Size = New System.Drawing.Size(50, 28)
        Me.bAddCoupons.TabIndex = 62
        Me.bAddCoupons.UseVisualStyleBackColor = True
        '
        'bVerifyDuplicates
        '
        Me.bVerifyDuplicates.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bVerifyDuplicates.Image = CType(resources.GetObject("bVerifyDuplicates.Image"), System.Drawing.Image)
        Me.bVerifyDuplicates.Location = New System.Drawing.Point(1, 83)
        Me.bVerifyDuplicates.Margin = New System.Windows.Forms.Padding(1)
        Me.bVerifyDuplicates.Name = "bVerifyDuplicates"
        Me.bVerifyDuplicates.Size = New System.Drawing.Size(50, 28)
        Me.bVerifyDuplicates.TabIndex = 63
        Me.bVerifyDuplicates.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.groupPhones)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitContainer1.Size = New System.Drawing.Size(933, 534)
        Me.SplitContainer1.SplitterDistance = 311
        Me.SplitContainer1.TabIndex = 61
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gridUsedCoupons)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(927, 213)
        Me.GroupBox1.TabIndex = 61
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Used Coupons"
        '
        'gridUsedCoupons
        '
        Me.gridUsedCoupons.AllowSort = True
        Me.gridUsedCoupons.AllowUserToAddRows = False
        Me.gridUsedCoupons.AllowUserToDeleteRows = False
        Me.gridUsedCoupons.AllowUserToResizeRows = False
        Me.gridUsedCoupons.ColDataProperty = CType(resources.GetObject("gridUsedCoupons.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridUsedCoupons.ColDataType = CType(resources.GetObject("gridUsedCoupons.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridUsedCoupons.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridUsedCoupons.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID2, Me.colRemove2, Me.colEdit2, Me.colToggle2, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridUsedCoupons.DefaultCellStyle = DataGridViewCellStyle6
        Me.gridUsedCoupons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridUsedCoupons.Location = New System.Drawing.Point(62, 17)
        Me.gridUsedCoupons.MultiSelect = False
        Me.gridUsedCoupons.Name = "gridUsedCoupons"
        Me.gridUsedCoupons.RowHeadersVisible = False
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(2)
        Me.gridUsedCoupons.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.gridUsedCoupons.RowTemplate.Height = 30
        Me.gridUsedCoupons.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridUsedCoupons.Size = New System.Drawing.Size(859, 190)
        Me.gridUsedCoupons.TabIndex = 65
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox1)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(56, 190)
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
        'WorkUID2
        '
        Me.WorkUID2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID2.HeaderText = "WorkUID"
        Me.WorkUID2.Name = "WorkUID2"
        Me.WorkUID2.Visible = False
        Me.WorkUID2.Width = 5
        '
        'colRemove2
        '
        Me.colRemove2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove2.HeaderText = ""
        Me.colRemove2.Name = "colRemove2"
        Me.colRemove2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove2.Width = 30
        '
        'colEdit2
        '
        Me.colEdit2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit2.HeaderText = ""
        Me.colEdit2.Name = "colEdit2"
        Me.colEdit2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit2.Width = 30
        '
        'colToggle2
        '
        Me.colToggle2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colToggle2.HeaderText = ""
        Me.colToggle2.Name = "colToggle2"
        Me.colToggle2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colToggle2.Width = 30
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 62
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn3.HeaderText = "Percentage"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 95
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn4.HeaderText = "Min. Order"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 88
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn5.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 62
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle4.Format = "yyyy/MM/dd"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn6.HeaderText = "Expiration Date"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 115
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn7.HeaderText = "Date Created"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 105
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Notes"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 200
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn9.HeaderText = "Duplicates"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        Me.DataGridViewTextBoxColumn9.Width = 91
        '
        'conManagementCoupons
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conManagementCoupons"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(933, 537)
        Me.groupPhones.ResumeLayout(False)
        Me.groupPhones.PerformLayout()
        CType(Me.GridCoupons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.gridUsedCoupons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents groupPhones As System.Windows.Forms.GroupBox
    Friend WithEvents GridCoupons As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddCoupons As System.Windows.Forms.Button
    Friend WithEvents bVerifyDuplicates As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gridUsedCoupons As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents WorkUID4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove4 As CalleRex.ButtonColumn
    Friend WithEvents colEdit4 As CalleRex.ButtonColumn
    Friend WithEvents colToggle As CalleRex.ButtonColumn
    Friend WithEvents Value4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsPercentage4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MinimumOrder4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Code4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExpirationDate4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateCreated4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notes4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Duplicates As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WorkUID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove2 As CalleRex.ButtonColumn
    Friend WithEvents colEdit2 As CalleRex.ButtonColumn
    Friend WithEvents colToggle2 As CalleRex.ButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
