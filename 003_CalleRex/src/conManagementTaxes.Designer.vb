<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conManagementTaxes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conManagementTaxes))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.gridTaxes = New CalleRex.DBGrid()
        Me.WorkUID3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove3 = New CalleRex.ButtonColumn()
        Me.colAddCopy3 = New CalleRex.ButtonColumn()
        Me.colEdit3 = New CalleRex.ButtonColumn()
        Me.colShow1 = New CalleRex.ButtonColumn()
        Me.Name1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Percentage1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AddPreviousTaxesToTotal1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RoundUpFrom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTaxAlias = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.bAddTax = New System.Windows.Forms.Button()
        Me.bAddTaxe = New System.Windows.Forms.Button()
        Me.groupProperties = New System.Windows.Forms.GroupBox()
        Me.gridProperties = New CalleRex.DBGrid()
        Me.WorkUID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove2 = New CalleRex.ButtonColumn()
        Me.colEdit2 = New CalleRex.ButtonColumn()
        Me.Name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Value2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bAddProperty = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.comboPropertyDefinitions = New CalleRex.DataCombo()
        Me.groupAlias = New System.Windows.Forms.GroupBox()
        Me.bRemoveTaxAlias = New System.Windows.Forms.Button()
        Me.bSelectAlias = New System.Windows.Forms.Button()
        Me.comboTaxesAlias = New CalleRex.DataCombo()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox3.SuspendLayout()
        CType(Me.gridTaxes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupProperties.SuspendLayout()
        CType(Me.gridProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.groupAlias.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.gridTaxes)
        Me.GroupBox3.Controls.Add(Me.FlowLayoutPanel2)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(9, 6, 9, 9)
        Me.GroupBox3.Size = New System.Drawing.Size(877, 320)
        Me.GroupBox3.TabIndex = 56
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Taxes"
        '
        'gridTaxes
        '
        Me.gridTaxes.AllowSort = True
        Me.gridTaxes.AllowUserToAddRows = False
        Me.gridTaxes.AllowUserToDeleteRows = False
        Me.gridTaxes.AllowUserToResizeRows = False
        Me.gridTaxes.ColDataProperty = CType(resources.GetObject("gridTaxes.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridTaxes.ColDataType = CType(resources.GetObject("gridTaxes.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridTaxes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridTaxes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID3, Me.colRemove3, Me.colAddCopy3, Me.colEdit3, Me.colShow1, Me.Name1, Me.Percentage1, Me.AddPreviousTaxesToTotal1, Me.RoundUpFrom, Me.colTaxAlias})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridTaxes.DefaultCellStyle = DataGridViewCellStyle1
        Me.gridTaxes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridTaxes.Location = New System.Drawing.Point(65, 20)
        Me.gridTaxes.MultiSelect = False
        Me.gridTaxes.Name = "gridTaxes"
        Me.gridTaxes.RowHeadersVisible = False
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(2)
        Me.gridTaxes.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridTaxes.RowTemplate.Height = 30
        Me.gridTaxes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridTaxes.Size = New System.Drawing.Size(803, 291)
        Me.gridTaxes.TabIndex = 66
        '
        'WorkUID3
        '
        Me.WorkUID3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID3.HeaderText = "WorkUID"
        Me.WorkUID3.Name = "WorkUID3"
        Me.WorkUID3.Visible = False
        '
        'colRemove3
        '
        Me.colRemove3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove3.HeaderText = ""
        Me.colRemove3.Name = "colRemove3"
        Me.colRemove3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove3.Width = 30
        '
        'colAddCopy3
        '
        Me.colAddCopy3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddCopy3.HeaderText = ""
        Me.colAddCopy3.Name = "colAddCopy3"
        Me.colAddCopy3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAddCopy3.Width = 30
        '
        'colEdit3
        '
        Me.colEdit3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit3.HeaderText = ""
        Me.colEdit3.Name = "colEdit3"
        Me.colEdit3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit3.Width = 30
        '
        'colShow1
        '
        Me.colShow1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colShow1.HeaderText = ""
        Me.colShow1.Name = "colShow1"
        Me.colShow1.Width = 30
        '
        'Name1
        '
        Me.Name1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Name1.HeaderText = "Name"
        Me.Name1.Name = "Name1"
        Me.Name1.Width = 66
        '
        'Percentage1
        '
        Me.Percentage1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Percentage1.HeaderText = "Percentage"
        Me.Percentage1.Name = "Percentage1"
        Me.Percentage1.Width = 95
        '
        'AddPreviousTaxesToTotal1
        '
        Me.AddPreviousTaxesToTotal1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.AddPreviousTaxesToTotal1.HeaderText = "+Previous"
        Me.AddPreviousTaxesToTotal1.Name = "AddPreviousTaxesToTotal1"
        Me.AddPreviousTaxesToTotal1.Width = 87
        '
        'RoundUpFrom
        '
        Me.RoundUpFrom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.RoundUpFrom.HeaderText = "Round Up"
        Me.RoundUpFrom.Name = "RoundUpFrom"
        Me.RoundUpFrom.Width = 88
        '
        'colTaxAlias
        '
        Me.colTaxAlias.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colTaxAlias.HeaderText = "Alias"
        Me.colTaxAlias.Name = "colTaxAlias"
        Me.colTaxAlias.Width = 59
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel2.Controls.Add(Me.PictureBox3)
        Me.FlowLayoutPanel2.Controls.Add(Me.bAddTax)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(9, 20)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(56, 291)
        Me.FlowLayoutPanel2.TabIndex = 6
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        '
        'bAddTax
        '
        Me.bAddTax.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddTax.Image = CType(resources.GetObject("bAddTax.Image"), System.Drawing.Image)
        Me.bAddTax.Location = New System.Drawing.Point(1, 53)
        Me.bAddTax.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddTax.Name = "bAddTax"
        Me.bAddTax.Size = New System.Drawing.Size(50, 32)
        Me.bAddTax.TabIndex = 63
        Me.bAddTax.UseVisualStyleBackColor = True
        '
        'bAddTaxe
        '
        Me.bAddTaxe.BackgroundImage = My.Resources.Resources.Gradient
        Me.bAddTaxe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddTaxe.Image = CType(resources.GetObject("bAddTaxe.Image"), System.Drawing.Image)
        Me.bAddTaxe.Location = New System.Drawing.Point(1, 53)
        Me.bAddTaxe.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddTaxe.Name = "bAddTaxe"
        Me.bAddTaxe.Size = New System.Drawing.Size(50, 28)
        Me.bAddTaxe.TabIndex = 63
        Me.bAddTaxe.UseVisualStyleBackColor = True
        '
        'groupProperties
        '
        Me.groupProperties.Controls.Add(Me.gridProperties)
        Me.groupProperties.Controls.Add(Me.FlowLayoutPanel1)
        Me.groupProperties.Controls.Add(Me.Panel1)
        Me.groupProperties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupProperties.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.groupProperties.Location = New System.Drawing.Point(3, 3)
        Me.groupProperties.Name = "groupProperties"
        Me.groupProperties.Padding = New System.Windows.Forms.Padding(9, 6, 9, 9)
        Me.groupProperties.Size = New System.Drawing.Size(877, 226)
        Me.groupProperties.TabIndex = 57
        Me.groupProperties.TabStop = False
        Me.groupProperties.Text = "Excluded Products by Properties"
        Me.groupProperties.Visible = False
        '
        'gridProperties
        '
        Me.gridProperties.AllowSort = True
        Me.gridProperties.AllowUserToAddRows = False
        Me.gridProperties.AllowUserToDeleteRows = False
        Me.gridProperties.AllowUserToResizeRows = False
        Me.gridProperties.ColDataProperty = CType(resources.GetObject("gridProperties.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridProperties.ColDataType = CType(resources.GetObject("gridProperties.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridProperties.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridProperties.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID2, Me.colRemove2, Me.colEdit2, Me.Name2, Me.Value2})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridProperties.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridProperties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridProperties.Location = New System.Drawing.Point(65, 62)
        Me.gridProperties.MultiSelect = False
        Me.gridProperties.Name = "gridProperties"
        Me.gridProperties.RowHeadersVisible = False
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(2)
        Me.gridProperties.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridProperties.RowTemplate.Height = 30
        Me.gridProperties.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridProperties.Size = New System.Drawing.Size(803, 155)
        Me.gridProperties.TabIndex = 66
        '
        'WorkUID2
        '
        Me.WorkUID2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID2.HeaderText = "WorkUID"
        Me.WorkUID2.Name = "WorkUID2"
        Me.WorkUID2.Visible = False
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
        'Name2
        '
        Me.Name2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Name2.HeaderText = "Name"
        Me.Name2.Name = "Name2"
        Me.Name2.Width = 66
        '
        'Value2
        '
        Me.Value2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Value2.HeaderText = "Value"
        Me.Value2.Name = "Value2"
        Me.Value2.Width = 62
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox1)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(9, 62)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(56, 155)
        Me.FlowLayoutPanel1.TabIndex = 6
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
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.bAddProperty)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.comboPropertyDefinitions)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(9, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(859, 42)
        Me.Panel1.TabIndex = 67
        '
        'bAddProperty
        '
        Me.bAddProperty.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddProperty.Image = CType(resources.GetObject("bAddProperty.Image"), System.Drawing.Image)
        Me.bAddProperty.Location = New System.Drawing.Point(586, 1)
        Me.bAddProperty.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddProperty.Name = "bAddProperty"
        Me.bAddProperty.Size = New System.Drawing.Size(35, 35)
        Me.bAddProperty.TabIndex = 69
        Me.bAddProperty.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 15)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Properties"
        '
        'comboPropertyDefinitions
        '
        Me.comboPropertyDefinitions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPropertyDefinitions.FormattingEnabled = True
        Me.comboPropertyDefinitions.Location = New System.Drawing.Point(143, 7)
        Me.comboPropertyDefinitions.Name = "comboPropertyDefinitions"
        Me.comboPropertyDefinitions.Size = New System.Drawing.Size(422, 23)
        Me.comboPropertyDefinitions.Sorted = True
        Me.comboPropertyDefinitions.TabIndex = 67
        '
        'groupAlias
        '
        Me.groupAlias.Controls.Add(Me.bRemoveTaxAlias)
        Me.groupAlias.Controls.Add(Me.bSelectAlias)
        Me.groupAlias.Controls.Add(Me.comboTaxesAlias)
        Me.groupAlias.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.groupAlias.Location = New System.Drawing.Point(3, 229)
        Me.groupAlias.Name = "groupAlias"
        Me.groupAlias.Size = New System.Drawing.Size(877, 69)
        Me.groupAlias.TabIndex = 58
        Me.groupAlias.TabStop = False
        Me.groupAlias.Text = "Alias"
        Me.groupAlias.Visible = False
        '
        'bRemoveTaxAlias
        '
        Me.bRemoveTaxAlias.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bRemoveTaxAlias.Location = New System.Drawing.Point(359, 22)
        Me.bRemoveTaxAlias.Name = "bRemoveTaxAlias"
        Me.bRemoveTaxAlias.Size = New System.Drawing.Size(87, 24)
        Me.bRemoveTaxAlias.TabIndex = 70
        Me.bRemoveTaxAlias.Text = "Remove"
        Me.bRemoveTaxAlias.UseVisualStyleBackColor = True
        '
        'bSelectAlias
        '
        Me.bSelectAlias.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSelectAlias.Location = New System.Drawing.Point(266, 22)
        Me.bSelectAlias.Name = "bSelectAlias"
        Me.bSelectAlias.Size = New System.Drawing.Size(87, 24)
        Me.bSelectAlias.TabIndex = 69
        Me.bSelectAlias.Text = "Select"
        Me.bSelectAlias.UseVisualStyleBackColor = True
        '
        'comboTaxesAlias
        '
        Me.comboTaxesAlias.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboTaxesAlias.FormattingEnabled = True
        Me.comboTaxesAlias.Location = New System.Drawing.Point(77, 22)
        Me.comboTaxesAlias.Name = "comboTaxesAlias"
        Me.comboTaxesAlias.Size = New System.Drawing.Size(183, 23)
        Me.comboTaxesAlias.Sorted = True
        Me.comboTaxesAlias.TabIndex = 68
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.groupProperties)
        Me.SplitContainer1.Panel2.Controls.Add(Me.groupAlias)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitContainer1.Size = New System.Drawing.Size(883, 632)
        Me.SplitContainer1.SplitterDistance = 326
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 59
        '
        'conManagementTaxes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conManagementTaxes"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(883, 635)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.gridTaxes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupProperties.ResumeLayout(False)
        Me.groupProperties.PerformLayout()
        CType(Me.gridProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.groupAlias.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents gridTaxes As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddTax As System.Windows.Forms.Button
    Friend WithEvents bAddTaxe As System.Windows.Forms.Button
    Friend WithEvents groupProperties As System.Windows.Forms.GroupBox
    Friend WithEvents gridProperties As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents bAddProperty As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents comboPropertyDefinitions As CalleRex.DataCombo
    Friend WithEvents WorkUID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove2 As CalleRex.ButtonColumn
    Friend WithEvents colEdit2 As CalleRex.ButtonColumn
    Friend WithEvents Name2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Value2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WorkUID3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove3 As CalleRex.ButtonColumn
    Friend WithEvents colAddCopy3 As CalleRex.ButtonColumn
    Friend WithEvents colEdit3 As CalleRex.ButtonColumn
    Friend WithEvents colShow1 As CalleRex.ButtonColumn
    Friend WithEvents Name1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Percentage1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AddPreviousTaxesToTotal1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RoundUpFrom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTaxAlias As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents groupAlias As System.Windows.Forms.GroupBox
    Friend WithEvents bSelectAlias As System.Windows.Forms.Button
    Friend WithEvents comboTaxesAlias As CalleRex.DataCombo
    Friend WithEvents bRemoveTaxAlias As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
End Class
