<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conNameEditorLanguage
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.Label65 = New System.Windows.Forms.Label
        Me.tName = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label65.Location = New System.Drawing.Point(8, 11)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(41, 15)
        Me.Label65.TabIndex = 49
        Me.Label65.Text = "Name"
        '
        'tName
        '
        Me.tName.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tName.Location = New System.Drawing.Point(126, 8)
        Me.tName.Name = "tName"
        Me.tName.Size = New System.Drawing.Size(282, 21)
        Me.tName.TabIndex = 50
        Me.tName.Tag = "Text;Name"
        '
        'conNameEditorLanguage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.tName)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conNameEditorLanguage"
        Me.Size = New System.Drawing.Size(411, 32)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents tName As System.Windows.Forms.TextBox

End Class
