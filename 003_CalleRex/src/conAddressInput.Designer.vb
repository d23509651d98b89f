<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conAddressInput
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
        Me.tPostalCode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tCity = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tStreet = New System.Windows.Forms.TextBox()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tState = New System.Windows.Forms.TextBox()
        Me.tCountry = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'tPostalCode
        '
        Me.tPostalCode.Location = New System.Drawing.Point(146, 175)
        Me.tPostalCode.Name = "tPostalCode"
        Me.tPostalCode.Size = New System.Drawing.Size(268, 20)
        Me.tPostalCode.TabIndex = 27
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Postal Code"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Country"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "State / Province"
        '
        'tCity
        '
        Me.tCity.Location = New System.Drawing.Point(146, 95)
        Me.tCity.Name = "tCity"
        Me.tCity.Size = New System.Drawing.Size(268, 20)
        Me.tCity.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "City"
        '
        'tStreet
        '
        Me.tStreet.AcceptsReturn = True
        Me.tStreet.Location = New System.Drawing.Point(146, 29)
        Me.tStreet.Multiline = True
        Me.tStreet.Name = "tStreet"
        Me.tStreet.Size = New System.Drawing.Size(268, 60)
        Me.tStreet.TabIndex = 19
        '
        'tName
        '
        Me.tName.Location = New System.Drawing.Point(146, 3)
        Me.tName.Name = "tName"
        Me.tName.Size = New System.Drawing.Size(268, 20)
        Me.tName.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Street"
        '
        'tState
        '
        Me.tState.Location = New System.Drawing.Point(146, 121)
        Me.tState.Name = "tState"
        Me.tState.Size = New System.Drawing.Size(268, 20)
        Me.tState.TabIndex = 28
        '
        'tCountry
        '
        Me.tCountry.Location = New System.Drawing.Point(146, 148)
        Me.tCountry.Name = "tCountry"
        Me.tCountry.Size = New System.Drawing.Size(268, 20)
        Me.tCountry.TabIndex = 29
        '
        'conAddressInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.tCountry)
        Me.Controls.Add(Me.tState)
        Me.Controls.Add(Me.tPostalCode)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tCity)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tStreet)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Name = "conAddressInput"
        Me.Size = New System.Drawing.Size(597, 354)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tCity As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tStreet As System.Windows.Forms.TextBox
    Friend WithEvents tName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tState As System.Windows.Forms.TextBox
    Friend WithEvents tCountry As System.Windows.Forms.TextBox

End Class
