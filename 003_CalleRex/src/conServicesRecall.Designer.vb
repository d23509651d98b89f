<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conServicesRecall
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
        Me.Panel41 = New System.Windows.Forms.Panel()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Panel41.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel41
        '
        Me.Panel41.BackgroundImage = Global.CalleRex.My.Resources.Resources.Gradient_Blue
        Me.Panel41.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel41.Controls.Add(Me.Label57)
        Me.Panel41.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel41.Location = New System.Drawing.Point(0, 0)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(740, 25)
        Me.Panel41.TabIndex = 25
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label57.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Location = New System.Drawing.Point(0, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(740, 25)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "Recall"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'conServicesRecall
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.Panel41)
        Me.Name = "conServicesRecall"
        Me.Size = New System.Drawing.Size(740, 545)
        Me.Panel41.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel41 As System.Windows.Forms.Panel
    Friend WithEvents Label57 As System.Windows.Forms.Label

End Class
