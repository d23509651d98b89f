<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DayOfWeekControl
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
        Me.lDay1 = New System.Windows.Forms.Label()
        Me.lDay2 = New System.Windows.Forms.Label()
        Me.lDay3 = New System.Windows.Forms.Label()
        Me.lDay4 = New System.Windows.Forms.Label()
        Me.lDay5 = New System.Windows.Forms.Label()
        Me.lDay6 = New System.Windows.Forms.Label()
        Me.lDay7 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lDay1
        '
        Me.lDay1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lDay1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lDay1.Location = New System.Drawing.Point(0, 0)
        Me.lDay1.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lDay1.Name = "lDay1"
        Me.lDay1.Size = New System.Drawing.Size(18, 17)
        Me.lDay1.TabIndex = 0
        Me.lDay1.Text = "S"
        Me.lDay1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lDay2
        '
        Me.lDay2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lDay2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lDay2.Location = New System.Drawing.Point(21, 0)
        Me.lDay2.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lDay2.Name = "lDay2"
        Me.lDay2.Size = New System.Drawing.Size(18, 17)
        Me.lDay2.TabIndex = 1
        Me.lDay2.Text = "M"
        Me.lDay2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lDay3
        '
        Me.lDay3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lDay3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lDay3.Location = New System.Drawing.Point(42, 0)
        Me.lDay3.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lDay3.Name = "lDay3"
        Me.lDay3.Size = New System.Drawing.Size(18, 17)
        Me.lDay3.TabIndex = 2
        Me.lDay3.Text = "T"
        Me.lDay3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lDay4
        '
        Me.lDay4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lDay4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lDay4.Location = New System.Drawing.Point(63, 0)
        Me.lDay4.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lDay4.Name = "lDay4"
        Me.lDay4.Size = New System.Drawing.Size(18, 17)
        Me.lDay4.TabIndex = 3
        Me.lDay4.Text = "W"
        Me.lDay4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lDay5
        '
        Me.lDay5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lDay5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lDay5.Location = New System.Drawing.Point(84, 0)
        Me.lDay5.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lDay5.Name = "lDay5"
        Me.lDay5.Size = New System.Drawing.Size(18, 17)
        Me.lDay5.TabIndex = 4
        Me.lDay5.Text = "T"
        Me.lDay5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lDay6
        '
        Me.lDay6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lDay6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lDay6.Location = New System.Drawing.Point(105, 0)
        Me.lDay6.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lDay6.Name = "lDay6"
        Me.lDay6.Size = New System.Drawing.Size(18, 17)
        Me.lDay6.TabIndex = 5
        Me.lDay6.Text = "F"
        Me.lDay6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lDay7
        '
        Me.lDay7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lDay7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lDay7.Location = New System.Drawing.Point(126, 0)
        Me.lDay7.Margin = New System.Windows.Forms.Padding(0)
        Me.lDay7.Name = "lDay7"
        Me.lDay7.Size = New System.Drawing.Size(18, 17)
        Me.lDay7.TabIndex = 6
        Me.lDay7.Text = "S"
        Me.lDay7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DayOfWeekControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.lDay7)
        Me.Controls.Add(Me.lDay6)
        Me.Controls.Add(Me.lDay5)
        Me.Controls.Add(Me.lDay4)
        Me.Controls.Add(Me.lDay3)
        Me.Controls.Add(Me.lDay2)
        Me.Controls.Add(Me.lDay1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "DayOfWeekControl"
        Me.Size = New System.Drawing.Size(144, 17)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lDay1 As System.Windows.Forms.Label
    Friend WithEvents lDay2 As System.Windows.Forms.Label
    Friend WithEvents lDay3 As System.Windows.Forms.Label
    Friend WithEvents lDay4 As System.Windows.Forms.Label
    Friend WithEvents lDay5 As System.Windows.Forms.Label
    Friend WithEvents lDay6 As System.Windows.Forms.Label
    Friend WithEvents lDay7 As System.Windows.Forms.Label

End Class
