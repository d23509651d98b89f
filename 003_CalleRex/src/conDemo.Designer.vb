<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conDemo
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
        Me.lDemo = New System.Windows.Forms.Label()
        Me.bContinue = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lDemo
        '
        Me.lDemo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lDemo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDemo.Location = New System.Drawing.Point(5, 5)
        Me.lDemo.Name = "lDemo"
        Me.lDemo.Size = New System.Drawing.Size(518, 231)
        Me.lDemo.TabIndex = 0
        Me.lDemo.Text = "lDemo"
        '
        'bContinue
        '
        Me.bContinue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bContinue.Location = New System.Drawing.Point(8, 373)
        Me.bContinue.Name = "bContinue"
        Me.bContinue.Size = New System.Drawing.Size(95, 32)
        Me.bContinue.TabIndex = 2
        Me.bContinue.Text = "OK"
        Me.bContinue.UseVisualStyleBackColor = True
        '
        'conDemo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Controls.Add(Me.bContinue)
        Me.Controls.Add(Me.lDemo)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conDemo"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Size = New System.Drawing.Size(528, 413)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lDemo As System.Windows.Forms.Label
    Friend WithEvents bContinue As System.Windows.Forms.Button

End Class
