<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fTrace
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
        Me.listTrace = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'listTrace
        '
        Me.listTrace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listTrace.FormattingEnabled = True
        Me.listTrace.Location = New System.Drawing.Point(0, 0)
        Me.listTrace.Name = "listTrace"
        Me.listTrace.Size = New System.Drawing.Size(446, 348)
        Me.listTrace.TabIndex = 0
        '
        'fTrace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(446, 348)
        Me.Controls.Add(Me.listTrace)
        Me.Name = "fTrace"
        Me.Text = "fTrace"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents listTrace As System.Windows.Forms.ListBox
End Class
