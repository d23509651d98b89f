<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conServicesAdd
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
        Me.Panel38 = New System.Windows.Forms.Panel()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Panel38.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel38
        '
        Me.Panel38.BackgroundImage = Global.CalleRex.My.Resources.Resources.Gradient_Blue
        Me.Panel38.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel38.Controls.Add(Me.Label54)
        Me.Panel38.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel38.Location = New System.Drawing.Point(0, 0)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(746, 25)
        Me.Panel38.TabIndex = 25
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label54.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(0, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(746, 25)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "Add"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'conServicesAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.Panel38)
        Me.Name = "conServicesAdd"
        Me.Size = New System.Drawing.Size(746, 516)
        Me.Panel38.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel38 As System.Windows.Forms.Panel
    Friend WithEvents Label54 As System.Windows.Forms.Label

End Class
