<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conShippingGridEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conShippingGridEditor))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Panel51 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.bOK = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.gridShippingGrid = New CalleRex.DBGrid()
        Me.colWorkUID6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove6 = New CalleRex.ButtonColumn()
        Me.colAddCopy6 = New CalleRex.ButtonColumn()
        Me.colLength = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWidth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHeight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWeight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCubicSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIsMetric = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHasTracking = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colName6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel7 = New System.Windows.Forms.FlowLayoutPanel()
        Me.bAddShippingGridItem = New System.Windows.Forms.Button()
        Me.bCopy = New System.Windows.Forms.Button()
        Me.bPaste = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.bRename = New System.Windows.Forms.Button()
        Me.listZoneNames = New System.Windows.Forms.ListBox()
        Me.bRemoveZoneName = New System.Windows.Forms.Button()
        Me.bAddZoneName = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tHandling = New System.Windows.Forms.TextBox()
        Me.Panel50.SuspendLayout()
        Me.Panel51.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.gridShippingGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel50
        '
        Me.Panel50.BackgroundImage = My.Resources.Resources.Gradient_Blue
        Me.Panel50.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel50.Controls.Add(Me.Label71)
        Me.Panel50.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel50.Location = New System.Drawing.Point(0, 0)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(933, 25)
        Me.Panel50.TabIndex = 65
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label71.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(0, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(933, 25)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "Shipping Editor"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel51
        '
        Me.Panel51.BackgroundImage = My.Resources.Resources.Main_Grey
        Me.Panel51.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel51.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel51.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel51.Location = New System.Drawing.Point(0, 599)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(933, 70)
        Me.Panel51.TabIndex = 66
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel3.ColumnCount = 4
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.bCancel, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.bOK, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(933, 70)
        Me.TableLayoutPanel3.TabIndex = 31
        '
        'bCancel
        '
        Me.bCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.bCancel.BackColor = System.Drawing.SystemColors.Control
        Me.bCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Image = CType(resources.GetObject("bCancel.Image"), System.Drawing.Image)
        Me.bCancel.Location = New System.Drawing.Point(476, 5)
        Me.bCancel.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(60, 60)
        Me.bCancel.TabIndex = 1
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'bOK
        '
        Me.bOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.bOK.BackColor = System.Drawing.SystemColors.Control
        Me.bOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bOK.Image = CType(resources.GetObject("bOK.Image"), System.Drawing.Image)
        Me.bOK.Location = New System.Drawing.Point(396, 5)
        Me.bOK.Margin = New System.Windows.Forms.Padding(3, 0, 10, 0)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(60, 60)
        Me.bOK.TabIndex = 0
        Me.bOK.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.AutoSize = True
        Me.FlowLayoutPanel6.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel6.Controls.Add(Me.PictureBox5)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel6.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(0, 25)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(56, 574)
        Me.FlowLayoutPanel6.TabIndex = 67
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 0
        Me.PictureBox5.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(56, 25)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(877, 574)
        Me.TableLayoutPanel1.TabIndex = 68
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(23, 23)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(831, 528)
        Me.Panel1.TabIndex = 49
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.gridShippingGrid)
        Me.GroupBox5.Controls.Add(Me.FlowLayoutPanel7)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 75)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox5.Size = New System.Drawing.Size(831, 453)
        Me.GroupBox5.TabIndex = 58
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Shipping Rates"
        '
        'gridShippingGrid
        '
        Me.gridShippingGrid.AllowSort = True
        Me.gridShippingGrid.AllowUserToAddRows = False
        Me.gridShippingGrid.AllowUserToDeleteRows = False
        Me.gridShippingGrid.AllowUserToResizeRows = False
        Me.gridShippingGrid.ColDataProperty = CType(resources.GetObject("gridShippingGrid.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridShippingGrid.ColDataType = CType(resources.GetObject("gridShippingGrid.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridShippingGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridShippingGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colWorkUID6, Me.colRemove6, Me.colAddCopy6, Me.colLength, Me.colWidth, Me.colHeight, Me.colWeight, Me.colCubicSize, Me.colIsMetric, Me.colHasTracking, Me.colName6})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridShippingGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridShippingGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridShippingGrid.Location = New System.Drawing.Point(64, 19)
        Me.gridShippingGrid.MultiSelect = False
        Me.gridShippingGrid.Name = "gridShippingGrid"
        Me.gridShippingGrid.RowHeadersVisible = False
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(2)
        Me.gridShippingGrid.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridShippingGrid.RowTemplate.Height = 30
        Me.gridShippingGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridShippingGrid.Size = New System.Drawing.Size(759, 426)
        Me.gridShippingGrid.TabIndex = 66
        '
        'colWorkUID6
        '
        Me.colWorkUID6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.colWorkUID6.HeaderText = "WorkUID"
        Me.colWorkUID6.Name = "colWorkUID6"
        Me.colWorkUID6.Visible = False
        '
        'colRemove6
        '
        Me.colRemove6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove6.HeaderText = ""
        Me.colRemove6.Name = "colRemove6"
        Me.colRemove6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colRemove6.Width = 30
        '
        'colAddCopy6
        '
        Me.colAddCopy6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddCopy6.HeaderText = ""
        Me.colAddCopy6.Name = "colAddCopy6"
        Me.colAddCopy6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAddCopy6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colAddCopy6.Width = 30
        '
        'colLength
        '
        Me.colLength.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colLength.HeaderText = "Len."
        Me.colLength.Name = "colLength"
        Me.colLength.Width = 56
        '
        'colWidth
        '
        Me.colWidth.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colWidth.HeaderText = "Wid."
        Me.colWidth.Name = "colWidth"
        Me.colWidth.Width = 56
        '
        'colHeight
        '
        Me.colHeight.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colHeight.HeaderText = "Hei."
        Me.colHeight.Name = "colHeight"
        Me.colHeight.Width = 54
        '
        'colWeight
        '
        Me.colWeight.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colWeight.HeaderText = "Wei."
        Me.colWeight.Name = "colWeight"
        Me.colWeight.Width = 56
        '
        'colCubicSize
        '
        Me.colCubicSize.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colCubicSize.HeaderText = "Cubic"
        Me.colCubicSize.Name = "colCubicSize"
        Me.colCubicSize.Width = 64
        '
        'colIsMetric
        '
        Me.colIsMetric.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colIsMetric.HeaderText = "Metric"
        Me.colIsMetric.Name = "colIsMetric"
        Me.colIsMetric.Width = 64
        '
        'colHasTracking
        '
        Me.colHasTracking.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colHasTracking.HeaderText = "Tracking"
        Me.colHasTracking.Name = "colHasTracking"
        Me.colHasTracking.Width = 79
        '
        'colName6
        '
        Me.colName6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colName6.HeaderText = "Name"
        Me.colName6.Name = "colName6"
        Me.colName6.Width = 66
        '
        'FlowLayoutPanel7
        '
        Me.FlowLayoutPanel7.AutoSize = True
        Me.FlowLayoutPanel7.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel7.Controls.Add(Me.bAddShippingGridItem)
        Me.FlowLayoutPanel7.Controls.Add(Me.bCopy)
        Me.FlowLayoutPanel7.Controls.Add(Me.bPaste)
        Me.FlowLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel7.Location = New System.Drawing.Point(8, 19)
        Me.FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        Me.FlowLayoutPanel7.Size = New System.Drawing.Size(56, 426)
        Me.FlowLayoutPanel7.TabIndex = 6
        '
        'bAddShippingGridItem
        '
        Me.bAddShippingGridItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddShippingGridItem.Image = CType(resources.GetObject("bAddShippingGridItem.Image"), System.Drawing.Image)
        Me.bAddShippingGridItem.Location = New System.Drawing.Point(1, 1)
        Me.bAddShippingGridItem.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddShippingGridItem.Name = "bAddShippingGridItem"
        Me.bAddShippingGridItem.Size = New System.Drawing.Size(50, 28)
        Me.bAddShippingGridItem.TabIndex = 63
        Me.bAddShippingGridItem.UseVisualStyleBackColor = True
        '
        'bCopy
        '
        Me.bCopy.Location = New System.Drawing.Point(3, 33)
        Me.bCopy.Name = "bCopy"
        Me.bCopy.Size = New System.Drawing.Size(45, 25)
        Me.bCopy.TabIndex = 66
        Me.bCopy.Text = "Copy"
        Me.bCopy.UseVisualStyleBackColor = True
        '
        'bPaste
        '
        Me.bPaste.Location = New System.Drawing.Point(3, 64)
        Me.bPaste.Name = "bPaste"
        Me.bPaste.Size = New System.Drawing.Size(45, 25)
        Me.bPaste.TabIndex = 67
        Me.bPaste.Text = "Paste"
        Me.bPaste.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.bRename)
        Me.Panel2.Controls.Add(Me.listZoneNames)
        Me.Panel2.Controls.Add(Me.bRemoveZoneName)
        Me.Panel2.Controls.Add(Me.bAddZoneName)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.tHandling)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(831, 75)
        Me.Panel2.TabIndex = 47
        '
        'bRename
        '
        Me.bRename.Location = New System.Drawing.Point(339, 40)
        Me.bRename.Name = "bRename"
        Me.bRename.Size = New System.Drawing.Size(99, 26)
        Me.bRename.TabIndex = 67
        Me.bRename.Text = "Rename"
        Me.bRename.UseVisualStyleBackColor = True
        '
        'listZoneNames
        '
        Me.listZoneNames.FormattingEnabled = True
        Me.listZoneNames.ItemHeight = 15
        Me.listZoneNames.Location = New System.Drawing.Point(442, 2)
        Me.listZoneNames.Name = "listZoneNames"
        Me.listZoneNames.Size = New System.Drawing.Size(129, 64)
        Me.listZoneNames.TabIndex = 66
        '
        'bRemoveZoneName
        '
        Me.bRemoveZoneName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bRemoveZoneName.Image = CType(resources.GetObject("bRemoveZoneName.Image"), System.Drawing.Image)
        Me.bRemoveZoneName.Location = New System.Drawing.Point(575, 2)
        Me.bRemoveZoneName.Margin = New System.Windows.Forms.Padding(1)
        Me.bRemoveZoneName.Name = "bRemoveZoneName"
        Me.bRemoveZoneName.Size = New System.Drawing.Size(50, 28)
        Me.bRemoveZoneName.TabIndex = 65
        Me.bRemoveZoneName.UseVisualStyleBackColor = True
        '
        'bAddZoneName
        '
        Me.bAddZoneName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddZoneName.Image = CType(resources.GetObject("bAddZoneName.Image"), System.Drawing.Image)
        Me.bAddZoneName.Location = New System.Drawing.Point(388, 2)
        Me.bAddZoneName.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddZoneName.Name = "bAddZoneName"
        Me.bAddZoneName.Size = New System.Drawing.Size(50, 28)
        Me.bAddZoneName.TabIndex = 64
        Me.bAddZoneName.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(286, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 15)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Zone names"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(8, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 15)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Handling fees"
        '
        'tHandling
        '
        Me.tHandling.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tHandling.Location = New System.Drawing.Point(150, 3)
        Me.tHandling.Name = "tHandling"
        Me.tHandling.Size = New System.Drawing.Size(99, 21)
        Me.tHandling.TabIndex = 46
        '
        'conShippingGridEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.FlowLayoutPanel6)
        Me.Controls.Add(Me.Panel51)
        Me.Controls.Add(Me.Panel50)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conShippingGridEditor"
        Me.Size = New System.Drawing.Size(933, 669)
        Me.Panel50.ResumeLayout(False)
        Me.Panel51.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.gridShippingGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel7.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel50 As System.Windows.Forms.Panel
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Panel51 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tHandling As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents gridShippingGrid As DBGrid
    Friend WithEvents FlowLayoutPanel7 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bAddShippingGridItem As System.Windows.Forms.Button
    Friend WithEvents bRemoveZoneName As System.Windows.Forms.Button
    Friend WithEvents bAddZoneName As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents listZoneNames As System.Windows.Forms.ListBox
    Friend WithEvents bRename As System.Windows.Forms.Button
    Friend WithEvents bCopy As System.Windows.Forms.Button
    Friend WithEvents bPaste As System.Windows.Forms.Button
    Friend WithEvents colWorkUID6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove6 As CalleRex.ButtonColumn
    Friend WithEvents colAddCopy6 As CalleRex.ButtonColumn
    Friend WithEvents colLength As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWidth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCubicSize As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIsMetric As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHasTracking As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colName6 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
