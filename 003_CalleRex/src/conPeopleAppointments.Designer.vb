<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conPeopleAppointments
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conPeopleAppointments))
        Me.SplitContainer11 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer12 = New System.Windows.Forms.SplitContainer()
        Me.FlowLayoutPanel15 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.DataGridView9 = New System.Windows.Forms.DataGridView()
        Me.colPersonAppDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPersonAppServices = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAppPersonSalesRep = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.DataGridView10 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel29 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        CType(Me.SplitContainer11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer11.Panel1.SuspendLayout()
        Me.SplitContainer11.Panel2.SuspendLayout()
        Me.SplitContainer11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.SplitContainer12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer12.Panel1.SuspendLayout()
        Me.SplitContainer12.Panel2.SuspendLayout()
        Me.SplitContainer12.SuspendLayout()
        Me.FlowLayoutPanel15.SuspendLayout()
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        CType(Me.DataGridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel29.SuspendLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer11
        '
        Me.SplitContainer11.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer11.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer11.Name = "SplitContainer11"
        Me.SplitContainer11.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer11.Panel1
        '
        Me.SplitContainer11.Panel1.Controls.Add(Me.GroupBox12)
        Me.SplitContainer11.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'SplitContainer11.Panel2
        '
        Me.SplitContainer11.Panel2.Controls.Add(Me.GroupBox13)
        Me.SplitContainer11.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitContainer11.Size = New System.Drawing.Size(555, 404)
        Me.SplitContainer11.SplitterDistance = 283
        Me.SplitContainer11.SplitterWidth = 10
        Me.SplitContainer11.TabIndex = 28
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.SplitContainer12)
        Me.GroupBox12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox12.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox12.Size = New System.Drawing.Size(549, 277)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Upcoming Appointments"
        '
        'SplitContainer12
        '
        Me.SplitContainer12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer12.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer12.Location = New System.Drawing.Point(8, 19)
        Me.SplitContainer12.Name = "SplitContainer12"
        '
        'SplitContainer12.Panel1
        '
        Me.SplitContainer12.Panel1.Controls.Add(Me.FlowLayoutPanel15)
        Me.SplitContainer12.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitContainer12.Panel1MinSize = 75
        '
        'SplitContainer12.Panel2
        '
        Me.SplitContainer12.Panel2.Controls.Add(Me.DataGridView9)
        Me.SplitContainer12.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitContainer12.Panel2MinSize = 200
        Me.SplitContainer12.Size = New System.Drawing.Size(533, 250)
        Me.SplitContainer12.SplitterDistance = 75
        Me.SplitContainer12.SplitterWidth = 10
        Me.SplitContainer12.TabIndex = 0
        '
        'FlowLayoutPanel15
        '
        Me.FlowLayoutPanel15.AutoScroll = True
        Me.FlowLayoutPanel15.AutoSize = True
        Me.FlowLayoutPanel15.BackColor = System.Drawing.Color.Gray
        Me.FlowLayoutPanel15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel15.Controls.Add(Me.Button42)
        Me.FlowLayoutPanel15.Controls.Add(Me.Button43)
        Me.FlowLayoutPanel15.Controls.Add(Me.Button44)
        Me.FlowLayoutPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel15.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel15.Name = "FlowLayoutPanel15"
        Me.FlowLayoutPanel15.Padding = New System.Windows.Forms.Padding(2)
        Me.FlowLayoutPanel15.Size = New System.Drawing.Size(69, 244)
        Me.FlowLayoutPanel15.TabIndex = 1
        '
        'Button42
        '
        Me.Button42.BackColor = System.Drawing.SystemColors.Control
        Me.Button42.BackgroundImage = CType(resources.GetObject("Button42.BackgroundImage"), System.Drawing.Image)
        Me.Button42.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button42.ForeColor = System.Drawing.Color.Black
        Me.Button42.Image = CType(resources.GetObject("Button42.Image"), System.Drawing.Image)
        Me.Button42.Location = New System.Drawing.Point(5, 5)
        Me.Button42.Name = "Button42"
        Me.Button42.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Button42.Size = New System.Drawing.Size(55, 55)
        Me.Button42.TabIndex = 16
        Me.Button42.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button42.UseVisualStyleBackColor = False
        '
        'Button43
        '
        Me.Button43.BackColor = System.Drawing.SystemColors.Control
        Me.Button43.BackgroundImage = CType(resources.GetObject("Button43.BackgroundImage"), System.Drawing.Image)
        Me.Button43.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button43.ForeColor = System.Drawing.Color.Black
        Me.Button43.Image = CType(resources.GetObject("Button43.Image"), System.Drawing.Image)
        Me.Button43.Location = New System.Drawing.Point(5, 66)
        Me.Button43.Name = "Button43"
        Me.Button43.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Button43.Size = New System.Drawing.Size(55, 55)
        Me.Button43.TabIndex = 17
        Me.Button43.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button43.UseVisualStyleBackColor = False
        '
        'Button44
        '
        Me.Button44.BackColor = System.Drawing.SystemColors.Control
        Me.Button44.BackgroundImage = CType(resources.GetObject("Button44.BackgroundImage"), System.Drawing.Image)
        Me.Button44.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button44.ForeColor = System.Drawing.Color.Black
        Me.Button44.Image = CType(resources.GetObject("Button44.Image"), System.Drawing.Image)
        Me.Button44.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button44.Location = New System.Drawing.Point(5, 127)
        Me.Button44.Name = "Button44"
        Me.Button44.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Button44.Size = New System.Drawing.Size(55, 55)
        Me.Button44.TabIndex = 18
        Me.Button44.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button44.UseVisualStyleBackColor = False
        '
        'DataGridView9
        '
        Me.DataGridView9.AllowUserToAddRows = False
        Me.DataGridView9.AllowUserToDeleteRows = False
        Me.DataGridView9.AllowUserToResizeRows = False
        Me.DataGridView9.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView9.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPersonAppDate, Me.colPersonAppServices, Me.colAppPersonSalesRep})
        Me.DataGridView9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView9.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView9.Name = "DataGridView9"
        Me.DataGridView9.Size = New System.Drawing.Size(442, 244)
        Me.DataGridView9.TabIndex = 0
        '
        'colPersonAppDate
        '
        Me.colPersonAppDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colPersonAppDate.HeaderText = "Date"
        Me.colPersonAppDate.Name = "colPersonAppDate"
        Me.colPersonAppDate.Width = 58
        '
        'colPersonAppServices
        '
        Me.colPersonAppServices.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colPersonAppServices.HeaderText = "Services"
        Me.colPersonAppServices.Name = "colPersonAppServices"
        '
        'colAppPersonSalesRep
        '
        Me.colAppPersonSalesRep.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colAppPersonSalesRep.HeaderText = "Sales Rep."
        Me.colAppPersonSalesRep.Name = "colAppPersonSalesRep"
        Me.colAppPersonSalesRep.Width = 93
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.DataGridView10)
        Me.GroupBox13.Controls.Add(Me.FlowLayoutPanel29)
        Me.GroupBox13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox13.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox13.Size = New System.Drawing.Size(549, 105)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "History"
        '
        'DataGridView10
        '
        Me.DataGridView10.AllowUserToAddRows = False
        Me.DataGridView10.AllowUserToDeleteRows = False
        Me.DataGridView10.AllowUserToResizeRows = False
        Me.DataGridView10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView10.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7})
        Me.DataGridView10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView10.Location = New System.Drawing.Point(64, 19)
        Me.DataGridView10.Name = "DataGridView10"
        Me.DataGridView10.Size = New System.Drawing.Size(477, 78)
        Me.DataGridView10.TabIndex = 1
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn5.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 58
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn6.HeaderText = "Services"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn7.HeaderText = "Sales Rep."
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 93
        '
        'FlowLayoutPanel29
        '
        Me.FlowLayoutPanel29.AutoSize = True
        Me.FlowLayoutPanel29.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel29.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel29.Controls.Add(Me.PictureBox17)
        Me.FlowLayoutPanel29.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel29.Location = New System.Drawing.Point(8, 19)
        Me.FlowLayoutPanel29.Name = "FlowLayoutPanel29"
        Me.FlowLayoutPanel29.Size = New System.Drawing.Size(56, 78)
        Me.FlowLayoutPanel29.TabIndex = 2
        '
        'PictureBox17
        '
        Me.PictureBox17.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox17.Image = CType(resources.GetObject("PictureBox17.Image"), System.Drawing.Image)
        Me.PictureBox17.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox17.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox17.TabIndex = 0
        Me.PictureBox17.TabStop = False
        '
        'conPeopleAppointments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.SplitContainer11)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conPeopleAppointments"
        Me.Size = New System.Drawing.Size(555, 404)
        Me.SplitContainer11.Panel1.ResumeLayout(False)
        Me.SplitContainer11.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer11.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.SplitContainer12.Panel1.ResumeLayout(False)
        Me.SplitContainer12.Panel1.PerformLayout()
        Me.SplitContainer12.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer12.ResumeLayout(False)
        Me.FlowLayoutPanel15.ResumeLayout(False)
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.DataGridView10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel29.ResumeLayout(False)
        Me.FlowLayoutPanel29.PerformLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer11 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer12 As System.Windows.Forms.SplitContainer
    Friend WithEvents FlowLayoutPanel15 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents DataGridView9 As System.Windows.Forms.DataGridView
    Friend WithEvents colPersonAppDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPersonAppServices As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAppPersonSalesRep As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView10 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel29 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox

End Class
