<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fDebugEventMonitorClass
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fDebugEventMonitorClass))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bRefresh = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.gridEventMonitor = New DBGrid()
        Me.EventType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ObjectToMonitorWorkUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ObjectName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKey = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colForm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.gridEventMonitor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Label1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.bRefresh)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(641, 29)
        Me.Panel1.TabIndex = 2
        '
        'bRefresh
        '
        Me.bRefresh.Dock = System.Windows.Forms.DockStyle.Right
        Me.bRefresh.Location = New System.Drawing.Point(535, 3)
        Me.bRefresh.Name = "bRefresh"
        Me.bRefresh.Size = New System.Drawing.Size(103, 23)
        Me.bRefresh.TabIndex = 3
        Me.bRefresh.Text = "Refresh"
        Me.bRefresh.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.gridEventMonitor)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 29)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel2.Size = New System.Drawing.Size(641, 466)
        Me.Panel2.TabIndex = 3
        '
        'gridEventMonitor
        '
        Me.gridEventMonitor.AllowSort = True
        Me.gridEventMonitor.AllowUserToAddRows = False
        Me.gridEventMonitor.AllowUserToDeleteRows = False
        Me.gridEventMonitor.AllowUserToResizeRows = False
        Me.gridEventMonitor.ColDataProperty = CType(resources.GetObject("gridEventMonitor.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.gridEventMonitor.ColDataType = CType(resources.GetObject("gridEventMonitor.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.gridEventMonitor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridEventMonitor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EventType, Me.ObjectToMonitorWorkUID, Me.ObjectName, Me.colKey, Me.colForm})
        Me.gridEventMonitor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridEventMonitor.Location = New System.Drawing.Point(3, 3)
        Me.gridEventMonitor.Name = "gridEventMonitor"
        Me.gridEventMonitor.RowHeadersVisible = False
        Me.gridEventMonitor.Size = New System.Drawing.Size(635, 460)
        Me.gridEventMonitor.TabIndex = 0
        '
        'EventType
        '
        Me.EventType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.EventType.HeaderText = "Event Type"
        Me.EventType.Name = "EventType"
        Me.EventType.Width = 90
        '
        'ObjectToMonitorWorkUID
        '
        Me.ObjectToMonitorWorkUID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ObjectToMonitorWorkUID.HeaderText = "WorkUID"
        Me.ObjectToMonitorWorkUID.Name = "ObjectToMonitorWorkUID"
        Me.ObjectToMonitorWorkUID.Width = 81
        '
        'ObjectName
        '
        Me.ObjectName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ObjectName.HeaderText = "Object Name"
        Me.ObjectName.Name = "ObjectName"
        Me.ObjectName.Width = 104
        '
        'colKey
        '
        Me.colKey.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colKey.HeaderText = "Key"
        Me.colKey.Name = "colKey"
        Me.colKey.Width = 52
        '
        'colForm
        '
        Me.colForm.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colForm.HeaderText = "Form"
        Me.colForm.Name = "colForm"
        Me.colForm.Width = 61
        '
        'fDebugEventMonitorClass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(641, 495)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "fDebugEventMonitorClass"
        Me.Text = "fDebugEventMonitorClass"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.gridEventMonitor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridEventMonitor As DBGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents bRefresh As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents EventType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObjectToMonitorWorkUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObjectName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKey As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colForm As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
