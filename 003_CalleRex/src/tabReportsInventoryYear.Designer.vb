<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabReportsInventoryYear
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tabReportsInventoryYear))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FlowLayoutPanel19 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.bShowAllResults = New System.Windows.Forms.Button()
        Me.bSaveResultsAsDelimited = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.tTotalDamagedItems = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tTotalSellValue = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tTotalCost = New System.Windows.Forms.TextBox()
        Me.tTotalItems = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gridResults = New CalleRex.DBGrid()
        Me.WorkUID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClose = New CalleRex.ButtonColumn()
        Me.colAddToBasket = New CalleRex.ButtonColumn()
        Me.colAddToInvoice = New CalleRex.ButtonColumn()
        Me.colShow = New CalleRex.ButtonColumn()
        Me.Name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSellValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel19.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.gridResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel19
        '
        Me.FlowLayoutPanel19.AutoSize = True
        Me.FlowLayoutPanel19.BackgroundImage = Global.CalleRex.My.Resources.Resources.Gradient
        Me.FlowLayoutPanel19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel19.Controls.Add(Me.PictureBox4)
        Me.FlowLayoutPanel19.Controls.Add(Me.bShowAllResults)
        Me.FlowLayoutPanel19.Controls.Add(Me.bSaveResultsAsDelimited)
        Me.FlowLayoutPanel19.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel19.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel19.Location = New System.Drawing.Point(0, 57)
        Me.FlowLayoutPanel19.Name = "FlowLayoutPanel19"
        Me.FlowLayoutPanel19.Size = New System.Drawing.Size(56, 450)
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
        Me.bShowAllResults.Visible = False
        '
        'bSaveResultsAsDelimited
        '
        Me.bSaveResultsAsDelimited.BackColor = System.Drawing.SystemColors.Control
        Me.bSaveResultsAsDelimited.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSaveResultsAsDelimited.Image = CType(resources.GetObject("bSaveResultsAsDelimited.Image"), System.Drawing.Image)
        Me.bSaveResultsAsDelimited.Location = New System.Drawing.Point(1, 83)
        Me.bSaveResultsAsDelimited.Margin = New System.Windows.Forms.Padding(1)
        Me.bSaveResultsAsDelimited.Name = "bSaveResultsAsDelimited"
        Me.bSaveResultsAsDelimited.Size = New System.Drawing.Size(50, 28)
        Me.bSaveResultsAsDelimited.TabIndex = 65
        Me.bSaveResultsAsDelimited.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.tTotalDamagedItems)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.tTotalSellValue)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.tTotalCost)
        Me.Panel2.Controls.Add(Me.tTotalItems)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(745, 57)
        Me.Panel2.TabIndex = 30
        '
        'tTotalDamagedItems
        '
        Me.tTotalDamagedItems.Location = New System.Drawing.Point(152, 27)
        Me.tTotalDamagedItems.Name = "tTotalDamagedItems"
        Me.tTotalDamagedItems.ReadOnly = True
        Me.tTotalDamagedItems.Size = New System.Drawing.Size(119, 21)
        Me.tTotalDamagedItems.TabIndex = 7
        Me.tTotalDamagedItems.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 15)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Total damaged"
        '
        'tTotalSellValue
        '
        Me.tTotalSellValue.Location = New System.Drawing.Point(518, 27)
        Me.tTotalSellValue.Name = "tTotalSellValue"
        Me.tTotalSellValue.ReadOnly = True
        Me.tTotalSellValue.Size = New System.Drawing.Size(119, 21)
        Me.tTotalSellValue.TabIndex = 5
        Me.tTotalSellValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(375, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Total sell value"
        '
        'tTotalCost
        '
        Me.tTotalCost.Location = New System.Drawing.Point(518, 0)
        Me.tTotalCost.Name = "tTotalCost"
        Me.tTotalCost.ReadOnly = True
        Me.tTotalCost.Size = New System.Drawing.Size(119, 21)
        Me.tTotalCost.TabIndex = 3
        Me.tTotalCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tTotalItems
        '
        Me.tTotalItems.Location = New System.Drawing.Point(152, 0)
        Me.tTotalItems.Name = "tTotalItems"
        Me.tTotalItems.ReadOnly = True
        Me.tTotalItems.Size = New System.Drawing.Size(119, 21)
        Me.tTotalItems.TabIndex = 2
        Me.tTotalItems.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(375, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Total cost"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Total in-stock items"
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
        Me.gridResults.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID2, Me.colClose, Me.colAddToBasket, Me.colAddToInvoice, Me.colShow, Me.Name2, Me.colID, Me.colPrice, Me.colInStock, Me.colCost, Me.colSellValue})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridResults.DefaultCellStyle = DataGridViewCellStyle5
        Me.gridResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridResults.Location = New System.Drawing.Point(56, 57)
        Me.gridResults.MultiSelect = False
        Me.gridResults.Name = "gridResults"
        Me.gridResults.RowHeadersVisible = False
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(2)
        Me.gridResults.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.gridResults.RowTemplate.Height = 30
        Me.gridResults.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridResults.Size = New System.Drawing.Size(689, 450)
        Me.gridResults.TabIndex = 67
        '
        'WorkUID2
        '
        Me.WorkUID2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.NullValue = Nothing
        Me.WorkUID2.DefaultCellStyle = DataGridViewCellStyle1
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "C2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colPrice.DefaultCellStyle = DataGridViewCellStyle3
        Me.colPrice.HeaderText = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.Width = 60
        '
        'colInStock
        '
        Me.colInStock.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N0"
        Me.colInStock.DefaultCellStyle = DataGridViewCellStyle2
        Me.colInStock.HeaderText = "In Stock"
        Me.colInStock.Name = "colInStock"
        Me.colInStock.Width = 75
        '
        'colCost
        '
        Me.colCost.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "C2"
        Me.colCost.DefaultCellStyle = DataGridViewCellStyle4
        Me.colCost.HeaderText = "Cost"
        Me.colCost.Name = "colCost"
        Me.colCost.Width = 58
        '
        'colSellValue
        '
        Me.colSellValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "C2"
        Me.colSellValue.DefaultCellStyle = DataGridViewCellStyle7
        Me.colSellValue.HeaderText = "Sell Value"
        Me.colSellValue.Name = "colSellValue"
        Me.colSellValue.Width = 86
        '
        'tabReportsInventoryYear
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.gridResults)
        Me.Controls.Add(Me.FlowLayoutPanel19)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "tabReportsInventoryYear"
        Me.Padding = New System.Windows.Forms.Padding(0, 0, 3, 3)
        Me.Size = New System.Drawing.Size(748, 510)
        Me.FlowLayoutPanel19.ResumeLayout(False)
        Me.FlowLayoutPanel19.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.gridResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gridResults As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel19 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents bShowAllResults As System.Windows.Forms.Button
    Friend WithEvents bSaveResultsAsDelimited As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents tTotalSellValue As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tTotalCost As System.Windows.Forms.TextBox
    Friend WithEvents tTotalItems As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tTotalDamagedItems As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents WorkUID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClose As CalleRex.ButtonColumn
    Friend WithEvents colAddToBasket As CalleRex.ButtonColumn
    Friend WithEvents colAddToInvoice As CalleRex.ButtonColumn
    Friend WithEvents colShow As CalleRex.ButtonColumn
    Friend WithEvents Name2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSellValue As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
