<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conPersonLogin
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conPersonLogin))
        Me.Label65 = New System.Windows.Forms.Label()
        Me.tLoginName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tPassword = New System.Windows.Forms.TextBox()
        Me.chActive = New System.Windows.Forms.CheckBox()
        Me.bEditLoginInfos = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label65.Location = New System.Drawing.Point(39, 6)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(75, 15)
        Me.Label65.TabIndex = 66
        Me.Label65.Text = "Login Name"
        '
        'tLoginName
        '
        Me.tLoginName.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tLoginName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tLoginName.Location = New System.Drawing.Point(178, 6)
        Me.tLoginName.Multiline = True
        Me.tLoginName.Name = "tLoginName"
        Me.tLoginName.ReadOnly = True
        Me.tLoginName.Size = New System.Drawing.Size(291, 16)
        Me.tLoginName.TabIndex = 67
        Me.tLoginName.Tag = "LoginName"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(39, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 15)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Password"
        '
        'tPassword
        '
        Me.tPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tPassword.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tPassword.Location = New System.Drawing.Point(178, 28)
        Me.tPassword.Multiline = True
        Me.tPassword.Name = "tPassword"
        Me.tPassword.ReadOnly = True
        Me.tPassword.Size = New System.Drawing.Size(291, 16)
        Me.tPassword.TabIndex = 69
        Me.tPassword.Tag = "LoginPassword"
        '
        'chActive
        '
        Me.chActive.AutoSize = True
        Me.chActive.Location = New System.Drawing.Point(178, 50)
        Me.chActive.Name = "chActive"
        Me.chActive.Size = New System.Drawing.Size(57, 19)
        Me.chActive.TabIndex = 73
        Me.chActive.Text = "Active"
        Me.chActive.UseVisualStyleBackColor = True
        '
        'bEditLoginInfos
        '
        Me.bEditLoginInfos.BackgroundImage = My.Resources.Resources.Gradient
        Me.bEditLoginInfos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEditLoginInfos.Image = CType(resources.GetObject("bEditLoginInfos.Image"), System.Drawing.Image)
        Me.bEditLoginInfos.Location = New System.Drawing.Point(0, 0)
        Me.bEditLoginInfos.Margin = New System.Windows.Forms.Padding(0)
        Me.bEditLoginInfos.Name = "bEditLoginInfos"
        Me.bEditLoginInfos.Size = New System.Drawing.Size(26, 26)
        Me.bEditLoginInfos.TabIndex = 72
        Me.bEditLoginInfos.UseVisualStyleBackColor = True
        '
        'conPersonLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.chActive)
        Me.Controls.Add(Me.bEditLoginInfos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tPassword)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.tLoginName)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conPersonLogin"
        Me.Size = New System.Drawing.Size(596, 389)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents tLoginName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tPassword As System.Windows.Forms.TextBox
    Friend WithEvents bEditLoginInfos As System.Windows.Forms.Button
    Friend WithEvents chActive As System.Windows.Forms.CheckBox
End Class
