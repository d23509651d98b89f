<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conSuppliersSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conSuppliersSearch))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.bGetAll = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.gridResults = New CalleRex.DBGrid()
        Me.WorkUID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClose = New CalleRex.ButtonColumn()
        Me.colAddToBasket = New CalleRex.ButtonColumn()
        Me.colShow = New CalleRex.ButtonColumn()
        Me.Name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDateCreated = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDateModified = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.progressFillGrid = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lTotalItemsFound = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel19 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.bShowAllResults = New System.Windows.Forms.Button()
        Me.bSaveResultsAsCommaDelimited = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.gridResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel19.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.bGetAll)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(853, 42)
        Me.Panel2.TabIndex = 30
        '
        'bGetAll
        '
        Me.bGetAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bGetAll.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.bGetAll.Location = New System.Drawing.Point(3, 3)
        Me.bGetAll.Name = "bGetAll"
        Me.bGetAll.Size = New System.Drawing.Size(92, 26)
        Me.bGetAll.TabIndex = 0
        Me.bGetAll.Text = "All"
        Me.bGetAll.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox7.Controls.Add(Me.gridResults)
        Me.GroupBox7.Controls.Add(Me.Panel1)
        Me.GroupBox7.Controls.Add(Me.FlowLayoutPanel19)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox7.Location = New System.Drawing.Point(0, 45)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(9, 6, 9, 9)
        Me.GroupBox7.Size = New System.Drawing.Size(853, 567)
        Me.GroupBox7.TabIndex = 31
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
        Me.gridResults.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID2, Me.colClose, Me.colAddToBasket, Me.colShow, Me.Name2, Me.colID, Me.colDateCreated, Me.colDateModified})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridResults.DefaultCellStyle = DataGridViewCellStyle7
        Me.gridResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridResults.Location = New System.Drawing.Point(65, 20)
        Me.gridResults.MultiSelect = False
        Me.gridResults.Name = "gridResults"
        Me.gridResults.RowHeadersVisible = False
        DataGridViewCellStyle8.Padding = New System.Windows.Forms.Padding(2)
        Me.gridResults.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.gridResults.RowTemplate.Height = 30
        Me.gridResults.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridResults.Size = New System.Drawing.Size(779, 515)
        Me.gridResults.TabIndex = 67
        '
        'WorkUID2
        '
        Me.WorkUID2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        DataGridViewCellStyle6.NullValue = Nothing
        Me.WorkUID2.DefaultCellStyle = DataGridViewCellStyle6
        Me.WorkUID2.HeaderText = "WorkUID"
        Me.WorkUID2.Name = "WorkUID2"
        Me.WorkUID2.Visible = False
        '
        'colClose
        '
        Me.colClose.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colClose.HeaderText = ""
        Me.colClose.Name = "colClose"
        Me.colClose.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colClose.Width = 30
        '
        'colAddToBasket
        '
        Me.colAddToBasket.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddToBasket.HeaderText = ""
        Me.colAddToBasket.Name = "colAddToBasket"
        Me.colAddToBasket.Visible = False
        Me.colAddToBasket.Width = 30
        '
        'colShow
        '
        Me.colShow.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colShow.HeaderText = ""
        Me.colShow.Name = "colShow"
        Me.colShow.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colShow.Width = 30
        '
        'Name2
        '
        Me.Name2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Name2.HeaderText = "Name"
        Me.Name2.Name = "Name2"
        Me.Name2.Width = 66
        '
        'colID
        '
        Me.colID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.Width = 44
        '
        'colDateCreated
        '
        Me.colDateCreated.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDateCreated.HeaderText = "Created"
        Me.colDateCreated.Name = "colDateCreated"
        Me.colDateCreated.Width = 76
        '
        'colDateModified
        '
        Me.colDateModified.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDateModified.HeaderText = "Modified"
        Me.colDateModified.Name = "colDateModified"
        Me.colDateModified.Width = 78
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.progressFillGrid)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lTotalItemsFound)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(65, 535)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(779, 23)
        Me.Panel1.TabIndex = 68
        '
        'progressFillGrid
        '
        Me.progressFillGrid.Dock = System.Windows.Forms.DockStyle.Right
        Me.progressFillGrid.Location = New System.Drawing.Point(683, 3)
        Me.progressFillGrid.Name = "progressFillGrid"
        Me.progressFillGrid.Size = New System.Drawing.Size(93, 17)
        Me.progressFillGrid.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.progressFillGrid.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(105, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Total items found"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.FlowLayoutPanel19.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel19.Controls.Add(Me.PictureBox4)
        Me.FlowLayoutPanel19.Controls.Add(Me.bShowAllResults)
        Me.FlowLayoutPanel19.Controls.Add(Me.bSaveResultsAsCommaDelimited)
        Me.FlowLayoutPanel19.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel19.Location = New System.Drawing.Point(9, 20)
        Me.FlowLayoutPanel19.Name = "FlowLayoutPanel19"
        Me.FlowLayoutPanel19.Size = New System.Drawing.Size(56, 538)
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
        'conSuppliersSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conSuppliersSearch"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(853, 612)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.gridResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.FlowLayoutPanel19.ResumeLayout(False)
        Me.FlowLayoutPanel19.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents bGetAll As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents gridResults As DBGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents progressFillGrid As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lTotalItemsFound As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel19 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents bShowAllResults As System.Windows.Forms.Button
    Friend WithEvents bSaveResultsAsCommaDelimited As System.Windows.Forms.Button
    Friend WithEvents WorkUID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClose As CalleRex.ButtonColumn
    Friend WithEvents colAddToBasket As CalleRex.ButtonColumn
    Friend WithEvents colShow As CalleRex.ButtonColumn
    Friend WithEvents Name2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDateCreated As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDateModified As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
