<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conServicesMemorize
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
        Me.Panel40 = New System.Windows.Forms.Panel()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Panel40.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel40
        '
        Me.Panel40.BackgroundImage = Global.CalleRex.My.Resources.Resources.Gradient_Blue
        Me.Panel40.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel40.Controls.Add(Me.Label56)
        Me.Panel40.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel40.Location = New System.Drawing.Point(0, 0)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(726, 25)
        Me.Panel40.TabIndex = 25
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label56.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(0, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(726, 25)
        Me.Label56.TabIndex = 0
        Me.Label56.Text = "Memorize"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'conServicesMemorize
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.Panel40)
        Me.Name = "conServicesMemorize"
        Me.Size = New System.Drawing.Size(726, 530)
        Me.Panel40.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel40 As System.Windows.Forms.Panel
    Friend WithEvents Label56 As System.Windows.Forms.Label

End Class
