<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conBusinessHoursEditorControl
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
        Me.DayClose1 = New CalleRex.conHourEditor()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DayClose2 = New CalleRex.conHourEditor()
        Me.DayOpen2 = New CalleRex.conHourEditor()
        Me.DayClose3 = New CalleRex.conHourEditor()
        Me.DayOpen3 = New CalleRex.conHourEditor()
        Me.DayClose4 = New CalleRex.conHourEditor()
        Me.DayOpen4 = New CalleRex.conHourEditor()
        Me.DayClose5 = New CalleRex.conHourEditor()
        Me.DayOpen5 = New CalleRex.conHourEditor()
        Me.DayClose6 = New CalleRex.conHourEditor()
        Me.DayOpen6 = New CalleRex.conHourEditor()
        Me.DayClose7 = New CalleRex.conHourEditor()
        Me.DayOpen7 = New CalleRex.conHourEditor()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.chDay1 = New System.Windows.Forms.CheckBox()
        Me.chDay2 = New System.Windows.Forms.CheckBox()
        Me.chDay3 = New System.Windows.Forms.CheckBox()
        Me.chDay4 = New System.Windows.Forms.CheckBox()
        Me.chDay5 = New System.Windows.Forms.CheckBox()
        Me.chDay6 = New System.Windows.Forms.CheckBox()
        Me.chDay7 = New System.Windows.Forms.CheckBox()
        Me.DayOpen1 = New CalleRex.conHourEditor()
        Me.SuspendLayout()
        '
        'DayClose1
        '
        Me.DayClose1.AutoSize = True
        Me.DayClose1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DayClose1.HoursAndMinutes = 1126
        Me.DayClose1.Location = New System.Drawing.Point(261, 18)
        Me.DayClose1.Name = "DayClose1"
        Me.DayClose1.Size = New System.Drawing.Size(87, 26)
        Me.DayClose1.TabIndex = 2
        Me.DayClose1.Use24HoursFormat = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(116, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Opens at"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(258, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Closes at"
        '
        'DayClose2
        '
        Me.DayClose2.AutoSize = True
        Me.DayClose2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DayClose2.HoursAndMinutes = 1126
        Me.DayClose2.Location = New System.Drawing.Point(261, 48)
        Me.DayClose2.Name = "DayClose2"
        Me.DayClose2.Size = New System.Drawing.Size(87, 26)
        Me.DayClose2.TabIndex = 7
        Me.DayClose2.Use24HoursFormat = False
        '
        'DayOpen2
        '
        Me.DayOpen2.AutoSize = True
        Me.DayOpen2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DayOpen2.HoursAndMinutes = 1126
        Me.DayOpen2.Location = New System.Drawing.Point(119, 48)
        Me.DayOpen2.Name = "DayOpen2"
        Me.DayOpen2.Size = New System.Drawing.Size(87, 26)
        Me.DayOpen2.TabIndex = 6
        Me.DayOpen2.Use24HoursFormat = False
        '
        'DayClose3
        '
        Me.DayClose3.AutoSize = True
        Me.DayClose3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DayClose3.HoursAndMinutes = 1126
        Me.DayClose3.Location = New System.Drawing.Point(261, 78)
        Me.DayClose3.Name = "DayClose3"
        Me.DayClose3.Size = New System.Drawing.Size(87, 26)
        Me.DayClose3.TabIndex = 10
        Me.DayClose3.Use24HoursFormat = False
        '
        'DayOpen3
        '
        Me.DayOpen3.AutoSize = True
        Me.DayOpen3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DayOpen3.HoursAndMinutes = 1126
        Me.DayOpen3.Location = New System.Drawing.Point(119, 78)
        Me.DayOpen3.Name = "DayOpen3"
        Me.DayOpen3.Size = New System.Drawing.Size(87, 26)
        Me.DayOpen3.TabIndex = 9
        Me.DayOpen3.Use24HoursFormat = False
        '
        'DayClose4
        '
        Me.DayClose4.AutoSize = True
        Me.DayClose4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DayClose4.HoursAndMinutes = 1126
        Me.DayClose4.Location = New System.Drawing.Point(261, 108)
        Me.DayClose4.Name = "DayClose4"
        Me.DayClose4.Size = New System.Drawing.Size(87, 26)
        Me.DayClose4.TabIndex = 13
        Me.DayClose4.Use24HoursFormat = False
        '
        'DayOpen4
        '
        Me.DayOpen4.AutoSize = True
        Me.DayOpen4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DayOpen4.HoursAndMinutes = 1126
        Me.DayOpen4.Location = New System.Drawing.Point(119, 108)
        Me.DayOpen4.Name = "DayOpen4"
        Me.DayOpen4.Size = New System.Drawing.Size(87, 26)
        Me.DayOpen4.TabIndex = 12
        Me.DayOpen4.Use24HoursFormat = False
        '
        'DayClose5
        '
        Me.DayClose5.AutoSize = True
        Me.DayClose5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DayClose5.HoursAndMinutes = 1126
        Me.DayClose5.Location = New System.Drawing.Point(261, 138)
        Me.DayClose5.Name = "DayClose5"
        Me.DayClose5.Size = New System.Drawing.Size(87, 26)
        Me.DayClose5.TabIndex = 16
        Me.DayClose5.Use24HoursFormat = False
        '
        'DayOpen5
        '
        Me.DayOpen5.AutoSize = True
        Me.DayOpen5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DayOpen5.HoursAndMinutes = 1126
        Me.DayOpen5.Location = New System.Drawing.Point(119, 138)
        Me.DayOpen5.Name = "DayOpen5"
        Me.DayOpen5.Size = New System.Drawing.Size(87, 26)
        Me.DayOpen5.TabIndex = 15
        Me.DayOpen5.Use24HoursFormat = False
        '
        'DayClose6
        '
        Me.DayClose6.AutoSize = True
        Me.DayClose6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DayClose6.HoursAndMinutes = 1126
        Me.DayClose6.Location = New System.Drawing.Point(261, 168)
        Me.DayClose6.Name = "DayClose6"
        Me.DayClose6.Size = New System.Drawing.Size(87, 26)
        Me.DayClose6.TabIndex = 19
        Me.DayClose6.Use24HoursFormat = False
        '
        'DayOpen6
        '
        Me.DayOpen6.AutoSize = True
        Me.DayOpen6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DayOpen6.HoursAndMinutes = 1126
        Me.DayOpen6.Location = New System.Drawing.Point(119, 168)
        Me.DayOpen6.Name = "DayOpen6"
        Me.DayOpen6.Size = New System.Drawing.Size(87, 26)
        Me.DayOpen6.TabIndex = 18
        Me.DayOpen6.Use24HoursFormat = False
        '
        'DayClose7
        '
        Me.DayClose7.AutoSize = True
        Me.DayClose7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DayClose7.HoursAndMinutes = 1126
        Me.DayClose7.Location = New System.Drawing.Point(261, 198)
        Me.DayClose7.Name = "DayClose7"
        Me.DayClose7.Size = New System.Drawing.Size(87, 26)
        Me.DayClose7.TabIndex = 22
        Me.DayClose7.Use24HoursFormat = False
        '
        'DayOpen7
        '
        Me.DayOpen7.AutoSize = True
        Me.DayOpen7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DayOpen7.HoursAndMinutes = 1126
        Me.DayOpen7.Location = New System.Drawing.Point(119, 198)
        Me.DayOpen7.Name = "DayOpen7"
        Me.DayOpen7.Size = New System.Drawing.Size(87, 26)
        Me.DayOpen7.TabIndex = 21
        Me.DayOpen7.Use24HoursFormat = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(351, 227)
        Me.ShapeContainer1.TabIndex = 23
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 238
        Me.LineShape1.X2 = 238
        Me.LineShape1.Y1 = 18
        Me.LineShape1.Y2 = 218
        '
        'chDay1
        '
        Me.chDay1.AutoSize = True
        Me.chDay1.Location = New System.Drawing.Point(3, 18)
        Me.chDay1.Name = "chDay1"
        Me.chDay1.Size = New System.Drawing.Size(67, 19)
        Me.chDay1.TabIndex = 24
        Me.chDay1.Text = "Sunday"
        Me.chDay1.UseVisualStyleBackColor = True
        '
        'chDay2
        '
        Me.chDay2.AutoSize = True
        Me.chDay2.Location = New System.Drawing.Point(3, 48)
        Me.chDay2.Name = "chDay2"
        Me.chDay2.Size = New System.Drawing.Size(68, 19)
        Me.chDay2.TabIndex = 25
        Me.chDay2.Text = "Monday"
        Me.chDay2.UseVisualStyleBackColor = True
        '
        'chDay3
        '
        Me.chDay3.AutoSize = True
        Me.chDay3.Location = New System.Drawing.Point(3, 78)
        Me.chDay3.Name = "chDay3"
        Me.chDay3.Size = New System.Drawing.Size(73, 19)
        Me.chDay3.TabIndex = 26
        Me.chDay3.Text = "Tuesday"
        Me.chDay3.UseVisualStyleBackColor = True
        '
        'chDay4
        '
        Me.chDay4.AutoSize = True
        Me.chDay4.Location = New System.Drawing.Point(3, 108)
        Me.chDay4.Name = "chDay4"
        Me.chDay4.Size = New System.Drawing.Size(91, 19)
        Me.chDay4.TabIndex = 27
        Me.chDay4.Text = "Wednesday"
        Me.chDay4.UseVisualStyleBackColor = True
        '
        'chDay5
        '
        Me.chDay5.AutoSize = True
        Me.chDay5.Location = New System.Drawing.Point(3, 138)
        Me.chDay5.Name = "chDay5"
        Me.chDay5.Size = New System.Drawing.Size(77, 19)
        Me.chDay5.TabIndex = 28
        Me.chDay5.Text = "Thursday"
        Me.chDay5.UseVisualStyleBackColor = True
        '
        'chDay6
        '
        Me.chDay6.AutoSize = True
        Me.chDay6.Location = New System.Drawing.Point(3, 168)
        Me.chDay6.Name = "chDay6"
        Me.chDay6.Size = New System.Drawing.Size(59, 19)
        Me.chDay6.TabIndex = 29
        Me.chDay6.Text = "Friday"
        Me.chDay6.UseVisualStyleBackColor = True
        '
        'chDay7
        '
        Me.chDay7.AutoSize = True
        Me.chDay7.Location = New System.Drawing.Point(3, 198)
        Me.chDay7.Name = "chDay7"
        Me.chDay7.Size = New System.Drawing.Size(74, 19)
        Me.chDay7.TabIndex = 30
        Me.chDay7.Text = "Saturday"
        Me.chDay7.UseVisualStyleBackColor = True
        '
        'DayOpen1
        '
        Me.DayOpen1.AutoSize = True
        Me.DayOpen1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DayOpen1.HoursAndMinutes = 1126
        Me.DayOpen1.Location = New System.Drawing.Point(119, 18)
        Me.DayOpen1.Name = "DayOpen1"
        Me.DayOpen1.Size = New System.Drawing.Size(87, 26)
        Me.DayOpen1.TabIndex = 1
        Me.DayOpen1.Use24HoursFormat = False
        '
        'conBusinessHoursEditorControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.chDay7)
        Me.Controls.Add(Me.chDay6)
        Me.Controls.Add(Me.chDay5)
        Me.Controls.Add(Me.chDay4)
        Me.Controls.Add(Me.chDay3)
        Me.Controls.Add(Me.chDay2)
        Me.Controls.Add(Me.chDay1)
        Me.Controls.Add(Me.DayClose7)
        Me.Controls.Add(Me.DayOpen7)
        Me.Controls.Add(Me.DayClose6)
        Me.Controls.Add(Me.DayOpen6)
        Me.Controls.Add(Me.DayClose5)
        Me.Controls.Add(Me.DayOpen5)
        Me.Controls.Add(Me.DayClose4)
        Me.Controls.Add(Me.DayOpen4)
        Me.Controls.Add(Me.DayClose3)
        Me.Controls.Add(Me.DayOpen3)
        Me.Controls.Add(Me.DayClose2)
        Me.Controls.Add(Me.DayOpen2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DayClose1)
        Me.Controls.Add(Me.DayOpen1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conBusinessHoursEditorControl"
        Me.Size = New System.Drawing.Size(351, 227)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DayClose1 As CalleRex.conHourEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DayClose2 As CalleRex.conHourEditor
    Friend WithEvents DayOpen2 As CalleRex.conHourEditor
    Friend WithEvents DayClose3 As CalleRex.conHourEditor
    Friend WithEvents DayOpen3 As CalleRex.conHourEditor
    Friend WithEvents DayClose4 As CalleRex.conHourEditor
    Friend WithEvents DayOpen4 As CalleRex.conHourEditor
    Friend WithEvents DayClose5 As CalleRex.conHourEditor
    Friend WithEvents DayOpen5 As CalleRex.conHourEditor
    Friend WithEvents DayClose6 As CalleRex.conHourEditor
    Friend WithEvents DayOpen6 As CalleRex.conHourEditor
    Friend WithEvents DayClose7 As CalleRex.conHourEditor
    Friend WithEvents DayOpen7 As CalleRex.conHourEditor
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents chDay1 As System.Windows.Forms.CheckBox
    Friend WithEvents chDay2 As System.Windows.Forms.CheckBox
    Friend WithEvents chDay3 As System.Windows.Forms.CheckBox
    Friend WithEvents chDay4 As System.Windows.Forms.CheckBox
    Friend WithEvents chDay5 As System.Windows.Forms.CheckBox
    Friend WithEvents chDay6 As System.Windows.Forms.CheckBox
    Friend WithEvents chDay7 As System.Windows.Forms.CheckBox
    Friend WithEvents DayOpen1 As CalleRex.conHourEditor
End Class
