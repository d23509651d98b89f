<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabPageWebStatsAgentActivity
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
        Me.tActivity = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'tActivity
        '
        Me.tActivity.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tActivity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tActivity.Location = New System.Drawing.Point(0, 0)
        Me.tActivity.Multiline = True
        Me.tActivity.Name = "tActivity"
        Me.tActivity.ReadOnly = True
        Me.tActivity.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tActivity.Size = New System.Drawing.Size(768, 539)
        Me.tActivity.TabIndex = 0
        Me.tActivity.WordWrap = False
        '
        'tabPageWebStatsAgentActivity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.tActivity)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "tabPageWebStatsAgentActivity"
        Me.Size = New System.Drawing.Size(768, 539)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tActivity As System.Windows.Forms.TextBox

End Class
