<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conStoreInput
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conStoreInput))
        Me.SplitContainer43 = New System.Windows.Forms.SplitContainer()
        Me.flowAddresses = New System.Windows.Forms.FlowLayoutPanel()
        Me.bAddress = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel65 = New System.Windows.Forms.FlowLayoutPanel()
        Me.bManagementGeneralAddressEdit = New System.Windows.Forms.Button()
        Me.lAddress = New System.Windows.Forms.Label()
        Me.gridBusinessHours = New System.Windows.Forms.DataGridView()
        Me.colDay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFrom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel66 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lBusinessHours = New System.Windows.Forms.Label()
        CType(Me.SplitContainer43, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer43.Panel1.SuspendLayout()
        Me.SplitContainer43.Panel2.SuspendLayout()
        Me.SplitContainer43.SuspendLayout()
        Me.flowAddresses.SuspendLayout()
        Me.FlowLayoutPanel65.SuspendLayout()
        CType(Me.gridBusinessHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel66.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer43
        '
        Me.SplitContainer43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer43.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer43.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer43.Name = "SplitContainer43"
        '
        'SplitContainer43.Panel1
        '
        Me.SplitContainer43.Panel1.Controls.Add(Me.flowAddresses)
        Me.SplitContainer43.Panel1.Controls.Add(Me.FlowLayoutPanel65)
        Me.SplitContainer43.Panel1.Controls.Add(Me.lAddress)
        Me.SplitContainer43.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'SplitContainer43.Panel2
        '
        Me.SplitContainer43.Panel2.Controls.Add(Me.gridBusinessHours)
        Me.SplitContainer43.Panel2.Controls.Add(Me.FlowLayoutPanel66)
        Me.SplitContainer43.Panel2.Controls.Add(Me.lBusinessHours)
        Me.SplitContainer43.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitContainer43.Size = New System.Drawing.Size(634, 302)
        Me.SplitContainer43.SplitterDistance = 339
        Me.SplitContainer43.SplitterWidth = 5
        Me.SplitContainer43.TabIndex = 3
        '
        'flowAddresses
        '
        Me.flowAddresses.AutoScroll = True
        Me.flowAddresses.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.flowAddresses.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.flowAddresses.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flowAddresses.Controls.Add(Me.bAddress)
        Me.flowAddresses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flowAddresses.Location = New System.Drawing.Point(68, 18)
        Me.flowAddresses.Name = "flowAddresses"
        Me.flowAddresses.Size = New System.Drawing.Size(268, 281)
        Me.flowAddresses.TabIndex = 35
        '
        'bAddress
        '
        Me.bAddress.AutoSize = True
        Me.bAddress.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bAddress.BackColor = System.Drawing.SystemColors.Control
        Me.bAddress.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bAddress.ForeColor = System.Drawing.Color.Black
        Me.bAddress.Image = CType(resources.GetObject("bAddress.Image"), System.Drawing.Image)
        Me.bAddress.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bAddress.Location = New System.Drawing.Point(3, 3)
        Me.bAddress.Name = "bAddress"
        Me.bAddress.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.bAddress.Size = New System.Drawing.Size(56, 58)
        Me.bAddress.TabIndex = 17
        Me.bAddress.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bAddress.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bAddress.UseVisualStyleBackColor = True
        Me.bAddress.Visible = False
        '
        'FlowLayoutPanel65
        '
        Me.FlowLayoutPanel65.AutoSize = True
        Me.FlowLayoutPanel65.BackColor = System.Drawing.Color.Gray
        Me.FlowLayoutPanel65.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel65.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel65.Controls.Add(Me.bManagementGeneralAddressEdit)
        Me.FlowLayoutPanel65.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel65.Location = New System.Drawing.Point(3, 18)
        Me.FlowLayoutPanel65.Name = "FlowLayoutPanel65"
        Me.FlowLayoutPanel65.Size = New System.Drawing.Size(65, 281)
        Me.FlowLayoutPanel65.TabIndex = 0
        '
        'bManagementGeneralAddressEdit
        '
        Me.bManagementGeneralAddressEdit.BackColor = System.Drawing.SystemColors.Control
        Me.bManagementGeneralAddressEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bManagementGeneralAddressEdit.Image = CType(resources.GetObject("bManagementGeneralAddressEdit.Image"), System.Drawing.Image)
        Me.bManagementGeneralAddressEdit.Location = New System.Drawing.Point(3, 3)
        Me.bManagementGeneralAddressEdit.Name = "bManagementGeneralAddressEdit"
        Me.bManagementGeneralAddressEdit.Size = New System.Drawing.Size(55, 55)
        Me.bManagementGeneralAddressEdit.TabIndex = 1
        Me.bManagementGeneralAddressEdit.UseVisualStyleBackColor = True
        '
        'lAddress
        '
        Me.lAddress.AutoSize = True
        Me.lAddress.Dock = System.Windows.Forms.DockStyle.Top
        Me.lAddress.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lAddress.Location = New System.Drawing.Point(3, 3)
        Me.lAddress.Name = "lAddress"
        Me.lAddress.Size = New System.Drawing.Size(53, 15)
        Me.lAddress.TabIndex = 34
        Me.lAddress.Text = "Address"
        '
        'gridBusinessHours
        '
        Me.gridBusinessHours.AllowUserToAddRows = False
        Me.gridBusinessHours.AllowUserToDeleteRows = False
        Me.gridBusinessHours.AllowUserToOrderColumns = True
        Me.gridBusinessHours.AllowUserToResizeRows = False
        Me.gridBusinessHours.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridBusinessHours.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDay, Me.colFrom, Me.colTo})
        Me.gridBusinessHours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridBusinessHours.Location = New System.Drawing.Point(59, 18)
        Me.gridBusinessHours.Name = "gridBusinessHours"
        Me.gridBusinessHours.Size = New System.Drawing.Size(228, 281)
        Me.gridBusinessHours.TabIndex = 0
        '
        'colDay
        '
        Me.colDay.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDay.HeaderText = "Day"
        Me.colDay.Name = "colDay"
        Me.colDay.ReadOnly = True
        Me.colDay.Width = 51
        '
        'colFrom
        '
        Me.colFrom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colFrom.HeaderText = "From"
        Me.colFrom.Name = "colFrom"
        Me.colFrom.Width = 55
        '
        'colTo
        '
        Me.colTo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colTo.HeaderText = "To"
        Me.colTo.Name = "colTo"
        Me.colTo.Width = 45
        '
        'FlowLayoutPanel66
        '
        Me.FlowLayoutPanel66.AutoSize = True
        Me.FlowLayoutPanel66.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel66.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel66.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel66.Controls.Add(Me.PictureBox1)
        Me.FlowLayoutPanel66.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel66.Location = New System.Drawing.Point(3, 18)
        Me.FlowLayoutPanel66.Name = "FlowLayoutPanel66"
        Me.FlowLayoutPanel66.Size = New System.Drawing.Size(56, 281)
        Me.FlowLayoutPanel66.TabIndex = 31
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
        'lBusinessHours
        '
        Me.lBusinessHours.AutoSize = True
        Me.lBusinessHours.Dock = System.Windows.Forms.DockStyle.Top
        Me.lBusinessHours.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lBusinessHours.Location = New System.Drawing.Point(3, 3)
        Me.lBusinessHours.Name = "lBusinessHours"
        Me.lBusinessHours.Size = New System.Drawing.Size(95, 15)
        Me.lBusinessHours.TabIndex = 30
        Me.lBusinessHours.Text = "Business hours"
        '
        'conStoreInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.SplitContainer43)
        Me.Name = "conStoreInput"
        Me.Size = New System.Drawing.Size(634, 302)
        Me.SplitContainer43.Panel1.ResumeLayout(False)
        Me.SplitContainer43.Panel1.PerformLayout()
        Me.SplitContainer43.Panel2.ResumeLayout(False)
        Me.SplitContainer43.Panel2.PerformLayout()
        CType(Me.SplitContainer43, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer43.ResumeLayout(False)
        Me.flowAddresses.ResumeLayout(False)
        Me.flowAddresses.PerformLayout()
        Me.FlowLayoutPanel65.ResumeLayout(False)
        CType(Me.gridBusinessHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel66.ResumeLayout(False)
        Me.FlowLayoutPanel66.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents SplitContainer43 As System.Windows.Forms.SplitContainer
    Friend WithEvents flowAddresses As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bAddress As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel65 As System.Windows.Forms.FlowLayoutPanel
    Public WithEvents bManagementGeneralAddressEdit As System.Windows.Forms.Button
    Public WithEvents lAddress As System.Windows.Forms.Label
    Public WithEvents gridBusinessHours As System.Windows.Forms.DataGridView
    Friend WithEvents colDay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFrom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel66 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents lBusinessHours As System.Windows.Forms.Label
End Class
