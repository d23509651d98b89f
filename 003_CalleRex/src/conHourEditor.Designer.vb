<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conHourEditor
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
        Me.tTime = New System.Windows.Forms.TextBox()
        Me.comboAMPM = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'tTime
        '
        Me.tTime.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tTime.Location = New System.Drawing.Point(0, 1)
        Me.tTime.MaxLength = 5
        Me.tTime.Name = "tTime"
        Me.tTime.Size = New System.Drawing.Size(38, 21)
        Me.tTime.TabIndex = 0
        Me.tTime.Text = "15:26"
        Me.tTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'comboAMPM
        '
        Me.comboAMPM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboAMPM.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.comboAMPM.FormattingEnabled = True
        Me.comboAMPM.Items.AddRange(New Object() {"AM", "PM"})
        Me.comboAMPM.Location = New System.Drawing.Point(44, 0)
        Me.comboAMPM.Name = "comboAMPM"
        Me.comboAMPM.Size = New System.Drawing.Size(40, 23)
        Me.comboAMPM.TabIndex = 1
        '
        'conHourEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.comboAMPM)
        Me.Controls.Add(Me.tTime)
        Me.Name = "conHourEditor"
        Me.Size = New System.Drawing.Size(87, 26)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tTime As System.Windows.Forms.TextBox
    Friend WithEvents comboAMPM As System.Windows.Forms.ComboBox

End Class
