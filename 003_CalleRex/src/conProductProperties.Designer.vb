<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conProductProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conProductProperties))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gridProperties = New CalleRex.DBGrid()
        Me.WorkUID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove = New CalleRex.ButtonColumn()
        Me.colEdit = New CalleRex.ButtonColumn()
        Me.Name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.comboPropertyGroups = New CalleRex.DataCombo()
        Me.bAddProperty = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.comboPropertyDefinitions = New CalleRex.DataCombo()
        Me.bAddPropertyGroup = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gridProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gridProperties)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel3)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox1.Size = New System.Drawing.Size(702, 508)
        Me.GroupBox1.TabIndex = 54
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Properties"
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
        Me.gridProperties.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID2, Me.colRemove, Me.colEdit, Me.Name2, Me.Value})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridProperties.DefaultCellStyle = DataGridViewCellStyle1
        Me.gridProperties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridProperties.Location = New System.Drawing.Point(64, 90)
        Me.gridProperties.MultiSelect = False
        Me.gridProperties.Name = "gridProperties"
        Me.gridProperties.RowHeadersVisible = False
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(2)
        Me.gridProperties.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridProperties.RowTemplate.Height = 30
        Me.gridProperties.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridProperties.Size = New System.Drawing.Size(630, 410)
        Me.gridProperties.TabIndex = 66
        '
        'WorkUID2
        '
        Me.WorkUID2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID2.HeaderText = "WorkUID"
        Me.WorkUID2.Name = "WorkUID2"
        Me.WorkUID2.Visible = False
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
        'Name2
        '
        Me.Name2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Name2.HeaderText = "Name"
        Me.Name2.Name = "Name2"
        Me.Name2.Width = 66
        '
        'Value
        '
        Me.Value.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Value.HeaderText = "Value"
        Me.Value.Name = "Value"
        Me.Value.Width = 63
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.AutoSize = True
        Me.FlowLayoutPanel3.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel3.Controls.Add(Me.PictureBox1)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(8, 90)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(56, 410)
        Me.FlowLayoutPanel3.TabIndex = 6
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
        Me.Panel1.Controls.Add(Me.comboPropertyGroups)
        Me.Panel1.Controls.Add(Me.bAddProperty)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.comboPropertyDefinitions)
        Me.Panel1.Controls.Add(Me.bAddPropertyGroup)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(8, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(686, 71)
        Me.Panel1.TabIndex = 67
        '
        'comboPropertyGroups
        '
        Me.comboPropertyGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPropertyGroups.FormattingEnabled = True
        Me.comboPropertyGroups.Location = New System.Drawing.Point(123, 5)
        Me.comboPropertyGroups.MaxDropDownItems = 25
        Me.comboPropertyGroups.Name = "comboPropertyGroups"
        Me.comboPropertyGroups.Size = New System.Drawing.Size(362, 23)
        Me.comboPropertyGroups.Sorted = True
        Me.comboPropertyGroups.TabIndex = 67
        '
        'bAddProperty
        '
        Me.bAddProperty.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddProperty.Image = CType(resources.GetObject("bAddProperty.Image"), System.Drawing.Image)
        Me.bAddProperty.Location = New System.Drawing.Point(502, 31)
        Me.bAddProperty.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddProperty.Name = "bAddProperty"
        Me.bAddProperty.Size = New System.Drawing.Size(30, 30)
        Me.bAddProperty.TabIndex = 66
        Me.bAddProperty.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 15)
        Me.Label2.TabIndex = 65
        Me.Label2.Text = "Property Definitions"
        '
        'comboPropertyDefinitions
        '
        Me.comboPropertyDefinitions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPropertyDefinitions.FormattingEnabled = True
        Me.comboPropertyDefinitions.Location = New System.Drawing.Point(123, 36)
        Me.comboPropertyDefinitions.MaxDropDownItems = 25
        Me.comboPropertyDefinitions.Name = "comboPropertyDefinitions"
        Me.comboPropertyDefinitions.Size = New System.Drawing.Size(362, 23)
        Me.comboPropertyDefinitions.Sorted = True
        Me.comboPropertyDefinitions.TabIndex = 64
        '
        'bAddPropertyGroup
        '
        Me.bAddPropertyGroup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddPropertyGroup.Image = CType(resources.GetObject("bAddPropertyGroup.Image"), System.Drawing.Image)
        Me.bAddPropertyGroup.Location = New System.Drawing.Point(502, 2)
        Me.bAddPropertyGroup.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddPropertyGroup.Name = "bAddPropertyGroup"
        Me.bAddPropertyGroup.Size = New System.Drawing.Size(30, 30)
        Me.bAddPropertyGroup.TabIndex = 63
        Me.bAddPropertyGroup.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Property Groups"
        '
        'conProductProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conProductProperties"
        Me.Size = New System.Drawing.Size(702, 508)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.gridProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gridProperties As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddPropertyGroup As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comboPropertyDefinitions As CalleRex.DataCombo
    Friend WithEvents comboPropertyGroups As CalleRex.DataCombo
    Friend WithEvents bAddProperty As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents WorkUID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove As CalleRex.ButtonColumn
    Friend WithEvents colEdit As CalleRex.ButtonColumn
    Friend WithEvents Name2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Value As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
