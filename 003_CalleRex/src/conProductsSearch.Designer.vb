<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conProductsSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conProductsSearch))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.gridResults = New CalleRex.DBGrid()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.progressFillGrid = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lTotalItemsFound = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel19 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.bShowAllResults = New System.Windows.Forms.Button()
        Me.bSaveResultsAsCommaDelimited = New System.Windows.Forms.Button()
        Me.panelTop = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.bGetAll = New System.Windows.Forms.Button()
        Me.bSearchStatement = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.WorkUID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClose = New CalleRex.ButtonColumn()
        Me.colAddToBasket = New CalleRex.ButtonColumn()
        Me.colAddToInvoice = New CalleRex.ButtonColumn()
        Me.colShow = New CalleRex.ButtonColumn()
        Me.Name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDateCreated = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDateModified = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox7.SuspendLayout()
        CType(Me.gridResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel19.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelTop.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox7.Controls.Add(Me.gridResults)
        Me.GroupBox7.Controls.Add(Me.Panel1)
        Me.GroupBox7.Controls.Add(Me.FlowLayoutPanel19)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Black
        Me.GroupBox7.Location = New System.Drawing.Point(0, 113)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(9, 6, 9, 9)
        Me.GroupBox7.Size = New System.Drawing.Size(881, 441)
        Me.GroupBox7.TabIndex = 28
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
        Me.gridResults.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID2, Me.colClose, Me.colAddToBasket, Me.colAddToInvoice, Me.colShow, Me.Name2, Me.colID, Me.colPrice, Me.colInStock, Me.colDateCreated, Me.colDateModified})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridResults.DefaultCellStyle = DataGridViewCellStyle10
        Me.gridResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridResults.Location = New System.Drawing.Point(65, 20)
        Me.gridResults.MultiSelect = False
        Me.gridResults.Name = "gridResults"
        Me.gridResults.RowHeadersVisible = False
        DataGridViewCellStyle11.Padding = New System.Windows.Forms.Padding(2)
        Me.gridResults.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.gridResults.RowTemplate.Height = 30
        Me.gridResults.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridResults.Size = New System.Drawing.Size(807, 389)
        Me.gridResults.TabIndex = 67
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.progressFillGrid)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lTotalItemsFound)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(65, 409)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(807, 23)
        Me.Panel1.TabIndex = 68
        '
        'progressFillGrid
        '
        Me.progressFillGrid.Dock = System.Windows.Forms.DockStyle.Right
        Me.progressFillGrid.Location = New System.Drawing.Point(711, 3)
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
        Me.FlowLayoutPanel19.Size = New System.Drawing.Size(56, 412)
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
        Me.bShowAllResults.BackColor = System.Drawing.SystemColors.Control
        Me.bShowAllResults.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowAllResults.Image = CType(resources.GetObject("bShowAllResults.Image"), System.Drawing.Image)
        Me.bShowAllResults.Location = New System.Drawing.Point(1, 53)
        Me.bShowAllResults.Margin = New System.Windows.Forms.Padding(1)
        Me.bShowAllResults.Name = "bShowAllResults"
        Me.bShowAllResults.Size = New System.Drawing.Size(50, 28)
        Me.bShowAllResults.TabIndex = 64
        Me.bShowAllResults.UseVisualStyleBackColor = True
        '
        'bSaveResultsAsCommaDelimited
        '
        Me.bSaveResultsAsCommaDelimited.BackColor = System.Drawing.SystemColors.Control
        Me.bSaveResultsAsCommaDelimited.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSaveResultsAsCommaDelimited.Image = CType(resources.GetObject("bSaveResultsAsCommaDelimited.Image"), System.Drawing.Image)
        Me.bSaveResultsAsCommaDelimited.Location = New System.Drawing.Point(1, 83)
        Me.bSaveResultsAsCommaDelimited.Margin = New System.Windows.Forms.Padding(1)
        Me.bSaveResultsAsCommaDelimited.Name = "bSaveResultsAsCommaDelimited"
        Me.bSaveResultsAsCommaDelimited.Size = New System.Drawing.Size(50, 28)
        Me.bSaveResultsAsCommaDelimited.TabIndex = 65
        Me.bSaveResultsAsCommaDelimited.UseVisualStyleBackColor = True
        '
        'panelTop
        '
        Me.panelTop.BackColor = System.Drawing.Color.Transparent
        Me.panelTop.Controls.Add(Me.Panel3)
        Me.panelTop.Controls.Add(Me.FlowLayoutPanel1)
        Me.panelTop.Controls.Add(Me.Panel4)
        Me.panelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelTop.Location = New System.Drawing.Point(0, 3)
        Me.panelTop.Name = "panelTop"
        Me.panelTop.Size = New System.Drawing.Size(881, 110)
        Me.panelTop.TabIndex = 29
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 37)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel3.Size = New System.Drawing.Size(881, 73)
        Me.Panel3.TabIndex = 15
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.FlowLayoutPanel1.Controls.Add(Me.bGetAll)
        Me.FlowLayoutPanel1.Controls.Add(Me.bSearchStatement)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(881, 37)
        Me.FlowLayoutPanel1.TabIndex = 18
        '
        'bGetAll
        '
        Me.bGetAll.AutoSize = True
        Me.bGetAll.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bGetAll.BackColor = System.Drawing.SystemColors.Control
        Me.bGetAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bGetAll.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.bGetAll.Image = CType(resources.GetObject("bGetAll.Image"), System.Drawing.Image)
        Me.bGetAll.Location = New System.Drawing.Point(3, 3)
        Me.bGetAll.Name = "bGetAll"
        Me.bGetAll.Size = New System.Drawing.Size(148, 31)
        Me.bGetAll.TabIndex = 17
        Me.bGetAll.Text = "Get All the Products"
        Me.bGetAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bGetAll.UseVisualStyleBackColor = True
        '
        'bSearchStatement
        '
        Me.bSearchStatement.AutoSize = True
        Me.bSearchStatement.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bSearchStatement.BackColor = System.Drawing.SystemColors.Control
        Me.bSearchStatement.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSearchStatement.Image = CType(resources.GetObject("bSearchStatement.Image"), System.Drawing.Image)
        Me.bSearchStatement.Location = New System.Drawing.Point(157, 3)
        Me.bSearchStatement.Name = "bSearchStatement"
        Me.bSearchStatement.Size = New System.Drawing.Size(81, 31)
        Me.bSearchStatement.TabIndex = 18
        Me.bSearchStatement.Text = "Search"
        Me.bSearchStatement.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bSearchStatement.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.AutoSize = True
        Me.Panel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(881, 0)
        Me.Panel4.TabIndex = 17
        '
        'WorkUID2
        '
        Me.WorkUID2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.NullValue = Nothing
        Me.WorkUID2.DefaultCellStyle = DataGridViewCellStyle14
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
        Me.colAddToBasket.Width = 30
        '
        'colAddToInvoice
        '
        Me.colAddToInvoice.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddToInvoice.HeaderText = ""
        Me.colAddToInvoice.Name = "colAddToInvoice"
        Me.colAddToInvoice.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAddToInvoice.Width = 30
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
        'colPrice
        '
        Me.colPrice.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "C2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.colPrice.DefaultCellStyle = DataGridViewCellStyle15
        Me.colPrice.HeaderText = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.Width = 60
        '
        'colInStock
        '
        Me.colInStock.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N0"
        Me.colInStock.DefaultCellStyle = DataGridViewCellStyle16
        Me.colInStock.HeaderText = "In Stock"
        Me.colInStock.Name = "colInStock"
        Me.colInStock.Width = 75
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
        'conProductsSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.panelTop)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conProductsSearch"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(881, 554)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.gridResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.FlowLayoutPanel19.ResumeLayout(False)
        Me.FlowLayoutPanel19.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelTop.ResumeLayout(False)
        Me.panelTop.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents gridResults As CalleRex.DBGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lTotalItemsFound As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel19 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents panelTop As System.Windows.Forms.Panel
    Friend WithEvents progressFillGrid As System.Windows.Forms.ProgressBar
    Friend WithEvents bShowAllResults As System.Windows.Forms.Button
    Friend WithEvents bSaveResultsAsCommaDelimited As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bGetAll As System.Windows.Forms.Button
    Friend WithEvents bSearchStatement As System.Windows.Forms.Button
    Friend WithEvents WorkUID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClose As CalleRex.ButtonColumn
    Friend WithEvents colAddToBasket As CalleRex.ButtonColumn
    Friend WithEvents colAddToInvoice As CalleRex.ButtonColumn
    Friend WithEvents colShow As CalleRex.ButtonColumn
    Friend WithEvents Name2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDateCreated As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDateModified As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
