<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fIntegrityReport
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
        Me.listReport = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'listReport
        '
        Me.listReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listReport.HorizontalScrollbar = True
        Me.listReport.Location = New System.Drawing.Point(0, 0)
        Me.listReport.Name = "listReport"
        Me.listReport.Size = New System.Drawing.Size(584, 311)
        Me.listReport.TabIndex = 0
        '
        'fIntegrityReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(584, 311)
        Me.Controls.Add(Me.listReport)
        Me.Name = "fIntegrityReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Integrity Report"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents listReport As System.Windows.Forms.ListBox
End Class
