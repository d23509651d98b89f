<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fDebugObjectViewer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fDebugObjectViewer))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lObjectType = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tWorkUID = New System.Windows.Forms.TextBox()
        Me.bLoad = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.gridObject = New DBGrid()
        Me.colProperties = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colValues = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.gridObject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Object Type:"
        '
        'lObjectType
        '
        Me.lObjectType.AutoSize = True
        Me.lObjectType.Dock = System.Windows.Forms.DockStyle.Left
        Me.lObjectType.Location = New System.Drawing.Point(76, 3)
        Me.lObjectType.Name = "lObjectType"
        Me.lObjectType.Size = New System.Drawing.Size(45, 15)
        Me.lObjectType.TabIndex = 1
        Me.lObjectType.Text = "Label2"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tWorkUID)
        Me.Panel1.Controls.Add(Me.bLoad)
        Me.Panel1.Controls.Add(Me.lObjectType)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(558, 29)
        Me.Panel1.TabIndex = 3
        '
        'tWorkUID
        '
        Me.tWorkUID.Dock = System.Windows.Forms.DockStyle.Right
        Me.tWorkUID.Location = New System.Drawing.Point(388, 3)
        Me.tWorkUID.Name = "tWorkUID"
        Me.tWorkUID.Size = New System.Drawing.Size(90, 21)
        Me.tWorkUID.TabIndex = 2
        '
        'bLoad
        '
        Me.bLoad.Dock = System.Windows.Forms.DockStyle.Right
        Me.bLoad.Location = New System.Drawing.Point(478, 3)
        Me.bLoad.Name = "bLoad"
        Me.bLoad.Size = New System.Drawing.Size(77, 23)
        Me.bLoad.TabIndex = 3
        Me.bLoad.Text = "Load"
        Me.bLoad.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.gridObject)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 29)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel2.Size = New System.Drawing.Size(558, 476)
        Me.Panel2.TabIndex = 4
        '
        'gridObject
        '
        Me.gridObject.AllowSort = True
        Me.gridObject.AllowUserToAddRows = False
        Me.gridObject.AllowUserToDeleteRows = False
        Me.gridObject.AllowUserToResizeRows = False
        Me.gridObject.ColDataProperty = CType(resources.GetObject("gridObject.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridObject.ColDataType = CType(resources.GetObject("gridObject.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridObject.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridObject.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProperties, Me.colValues})
        Me.gridObject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridObject.Location = New System.Drawing.Point(3, 3)
        Me.gridObject.Name = "gridObject"
        Me.gridObject.RowHeadersVisible = False
        Me.gridObject.Size = New System.Drawing.Size(552, 470)
        Me.gridObject.TabIndex = 0
        '
        'colProperties
        '
        Me.colProperties.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colProperties.HeaderText = "Properties"
        Me.colProperties.Name = "colProperties"
        Me.colProperties.Width = 89
        '
        'colValues
        '
        Me.colValues.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colValues.HeaderText = "Values"
        Me.colValues.Name = "colValues"
        Me.colValues.Width = 69
        '
        'fDebugObjectViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(558, 505)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "fDebugObjectViewer"
        Me.Text = "fDebugObjectViewer"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.gridObject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lObjectType As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents gridObject As DBGrid
    Friend WithEvents colProperties As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colValues As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tWorkUID As System.Windows.Forms.TextBox
    Friend WithEvents bLoad As System.Windows.Forms.Button
End Class
