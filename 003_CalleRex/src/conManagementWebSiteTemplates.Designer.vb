<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conManagementWebSiteTemplates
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conManagementWebSiteTemplates))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.groupPhones = New System.Windows.Forms.GroupBox()
        Me.GridTemplates = New CalleRex.DBGrid()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.bAddTemplate = New System.Windows.Forms.Button()
        Me.WorkUID4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove4 = New CalleRex.ButtonColumn()
        Me.colEdit4 = New CalleRex.ButtonColumn()
        Me.ID4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFileName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.groupPhones.SuspendLayout()
        CType(Me.GridTemplates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupPhones
        '
        Me.groupPhones.Controls.Add(Me.GridTemplates)
        Me.groupPhones.Controls.Add(Me.FlowLayoutPanel2)
        Me.groupPhones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupPhones.Location = New System.Drawing.Point(0, 3)
        Me.groupPhones.Name = "groupPhones"
        Me.groupPhones.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.groupPhones.Size = New System.Drawing.Size(951, 576)
        Me.groupPhones.TabIndex = 81
        Me.groupPhones.TabStop = False
        Me.groupPhones.Text = "Templates"
        '
        'GridTemplates
        '
        Me.GridTemplates.AllowSort = True
        Me.GridTemplates.AllowUserToAddRows = False
        Me.GridTemplates.AllowUserToDeleteRows = False
        Me.GridTemplates.AllowUserToResizeRows = False
        Me.GridTemplates.ColDataProperty = CType(resources.GetObject("GridTemplates.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.GridTemplates.ColDataType = CType(resources.GetObject("GridTemplates.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.GridTemplates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTemplates.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID4, Me.colRemove4, Me.colEdit4, Me.ID4, Me.colFileName})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridTemplates.DefaultCellStyle = DataGridViewCellStyle11
        Me.GridTemplates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTemplates.Location = New System.Drawing.Point(62, 17)
        Me.GridTemplates.MultiSelect = False
        Me.GridTemplates.Name = "GridTemplates"
        Me.GridTemplates.RowHeadersVisible = False
        DataGridViewCellStyle12.Padding = New System.Windows.Forms.Padding(2)
        Me.GridTemplates.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.GridTemplates.RowTemplate.Height = 30
        Me.GridTemplates.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridTemplates.Size = New System.Drawing.Size(883, 553)
        Me.GridTemplates.TabIndex = 65
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel2.Controls.Add(Me.bAddTemplate)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(56, 553)
        Me.FlowLayoutPanel2.TabIndex = 7
        '
        'bAddTemplate
        '
        Me.bAddTemplate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddTemplate.Image = CType(resources.GetObject("bAddTemplate.Image"), System.Drawing.Image)
        Me.bAddTemplate.Location = New System.Drawing.Point(1, 1)
        Me.bAddTemplate.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddTemplate.Name = "bAddTemplate"
        Me.bAddTemplate.Size = New System.Drawing.Size(50, 28)
        Me.bAddTemplate.TabIndex = 62
        Me.bAddTemplate.UseVisualStyleBackColor = True
        '
        'WorkUID4
        '
        Me.WorkUID4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID4.HeaderText = "WorkUID"
        Me.WorkUID4.Name = "WorkUID4"
        Me.WorkUID4.Visible = False
        Me.WorkUID4.Width = 5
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
        'ID4
        '
        Me.ID4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ID4.HeaderText = "ID"
        Me.ID4.Name = "ID4"
        Me.ID4.Width = 44
        '
        'colFileName
        '
        Me.colFileName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colFileName.HeaderText = "Filename"
        Me.colFileName.Name = "colFileName"
        Me.colFileName.Width = 84
        '
        'conManagementWebSiteTemplates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.groupPhones)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conManagementWebSiteTemplates"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(951, 579)
        Me.groupPhones.ResumeLayout(False)
        CType(Me.GridTemplates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents groupPhones As System.Windows.Forms.GroupBox
    Friend WithEvents GridTemplates As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bAddTemplate As System.Windows.Forms.Button
    Friend WithEvents WorkUID4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove4 As CalleRex.ButtonColumn
    Friend WithEvents colEdit4 As CalleRex.ButtonColumn
    Friend WithEvents ID4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFileName As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
