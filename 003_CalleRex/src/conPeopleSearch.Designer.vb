<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conPeopleSearch
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conPeopleSearch))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.gridResults = New CalleRex.DBGrid()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.progressFillGrid = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lTotalItemsFound = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel19 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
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
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStreet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colState = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCountry = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Phones2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Emails2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.GroupBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox7.Controls.Add(Me.gridResults)
        Me.GroupBox7.Controls.Add(Me.Panel1)
        Me.GroupBox7.Controls.Add(Me.FlowLayoutPanel19)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox7.Location = New System.Drawing.Point(0, 113)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(9, 6, 9, 9)
        Me.GroupBox7.Size = New System.Drawing.Size(844, 441)
        Me.GroupBox7.TabIndex = 26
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
        Me.gridResults.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID2, Me.colClose, Me.colAddToBasket, Me.colAddToInvoice, Me.colShow, Me.colID, Me.Name2, Me.colStreet, Me.colCity, Me.colState, Me.colCountry, Me.Phones2, Me.Emails2, Me.colDateCreated, Me.colDateModified})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridResults.DefaultCellStyle = DataGridViewCellStyle1
        Me.gridResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridResults.Location = New System.Drawing.Point(65, 20)
        Me.gridResults.MultiSelect = False
        Me.gridResults.Name = "gridResults"
        Me.gridResults.RowHeadersVisible = False
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(2)
        Me.gridResults.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridResults.RowTemplate.Height = 30
        Me.gridResults.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridResults.Size = New System.Drawing.Size(770, 389)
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
        Me.Panel1.Size = New System.Drawing.Size(770, 23)
        Me.Panel1.TabIndex = 68
        '
        'progressFillGrid
        '
        Me.progressFillGrid.Dock = System.Windows.Forms.DockStyle.Right
        Me.progressFillGrid.Location = New System.Drawing.Point(674, 3)
        Me.progressFillGrid.Name = "progressFillGrid"
        Me.progressFillGrid.Size = New System.Drawing.Size(93, 17)
        Me.progressFillGrid.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.progressFillGrid.TabIndex = 3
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
        'panelTop
        '
        Me.panelTop.Controls.Add(Me.Panel3)
        Me.panelTop.Controls.Add(Me.FlowLayoutPanel1)
        Me.panelTop.Controls.Add(Me.Panel4)
        Me.panelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelTop.Location = New System.Drawing.Point(0, 3)
        Me.panelTop.Name = "panelTop"
        Me.panelTop.Size = New System.Drawing.Size(844, 110)
        Me.panelTop.TabIndex = 30
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 37)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(844, 73)
        Me.Panel3.TabIndex = 15
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.bGetAll)
        Me.FlowLayoutPanel1.Controls.Add(Me.bSearchStatement)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(844, 37)
        Me.FlowLayoutPanel1.TabIndex = 18
        '
        'bGetAll
        '
        Me.bGetAll.AutoSize = True
        Me.bGetAll.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bGetAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bGetAll.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.bGetAll.Image = CType(resources.GetObject("bGetAll.Image"), System.Drawing.Image)
        Me.bGetAll.Location = New System.Drawing.Point(3, 3)
        Me.bGetAll.Name = "bGetAll"
        Me.bGetAll.Size = New System.Drawing.Size(146, 31)
        Me.bGetAll.TabIndex = 0
        Me.bGetAll.Text = "Get All the Persons"
        Me.bGetAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bGetAll.UseVisualStyleBackColor = True
        '
        'bSearchStatement
        '
        Me.bSearchStatement.AutoSize = True
        Me.bSearchStatement.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bSearchStatement.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSearchStatement.Image = CType(resources.GetObject("bSearchStatement.Image"), System.Drawing.Image)
        Me.bSearchStatement.Location = New System.Drawing.Point(155, 3)
        Me.bSearchStatement.Name = "bSearchStatement"
        Me.bSearchStatement.Size = New System.Drawing.Size(81, 31)
        Me.bSearchStatement.TabIndex = 16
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
        Me.Panel4.Size = New System.Drawing.Size(844, 0)
        Me.Panel4.TabIndex = 17
        '
        'WorkUID2
        '
        Me.WorkUID2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID2.HeaderText = "WorkUID"
        Me.WorkUID2.Name = "WorkUID2"
        Me.WorkUID2.Visible = False
        Me.WorkUID2.Width = 5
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
        'colID
        '
        Me.colID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.Width = 44
        '
        'Name2
        '
        Me.Name2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Name2.HeaderText = "Name"
        Me.Name2.Name = "Name2"
        Me.Name2.Width = 66
        '
        'colStreet
        '
        Me.colStreet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colStreet.HeaderText = "Street"
        Me.colStreet.Name = "colStreet"
        Me.colStreet.Width = 64
        '
        'colCity
        '
        Me.colCity.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colCity.HeaderText = "City"
        Me.colCity.Name = "colCity"
        Me.colCity.Width = 52
        '
        'colState
        '
        Me.colState.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colState.HeaderText = "State"
        Me.colState.Name = "colState"
        Me.colState.Width = 60
        '
        'colCountry
        '
        Me.colCountry.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colCountry.HeaderText = "Country"
        Me.colCountry.Name = "colCountry"
        Me.colCountry.Width = 74
        '
        'Phones2
        '
        Me.Phones2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Phones2.HeaderText = "Phones"
        Me.Phones2.Name = "Phones2"
        Me.Phones2.Width = 75
        '
        'Emails2
        '
        Me.Emails2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Emails2.HeaderText = "Emails"
        Me.Emails2.Name = "Emails2"
        Me.Emails2.Width = 71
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
        'conPeopleSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.panelTop)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conPeopleSearch"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(844, 554)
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
    Friend WithEvents FlowLayoutPanel19 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents gridResults As CalleRex.DBGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lTotalItemsFound As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents panelTop As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bGetAll As System.Windows.Forms.Button
    Friend WithEvents bSearchStatement As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents progressFillGrid As System.Windows.Forms.ProgressBar
    Friend WithEvents WorkUID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClose As CalleRex.ButtonColumn
    Friend WithEvents colAddToBasket As CalleRex.ButtonColumn
    Friend WithEvents colAddToInvoice As CalleRex.ButtonColumn
    Friend WithEvents colShow As CalleRex.ButtonColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Name2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStreet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCountry As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Phones2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Emails2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDateCreated As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDateModified As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
