<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conDBWizInitBasicInfos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conDBWizInitBasicInfos))
        Me.lUserName = New System.Windows.Forms.Label()
        Me.tUserID = New System.Windows.Forms.TextBox()
        Me.tPassword = New System.Windows.Forms.TextBox()
        Me.lPassword = New System.Windows.Forms.Label()
        Me.chShowPassword = New System.Windows.Forms.CheckBox()
        Me.tBusinessName = New System.Windows.Forms.TextBox()
        Me.lBusinessName = New System.Windows.Forms.Label()
        Me.lPreferredUnits = New System.Windows.Forms.Label()
        Me.groupUnits = New System.Windows.Forms.GroupBox()
        Me.rImperial = New System.Windows.Forms.RadioButton()
        Me.rMetric = New System.Windows.Forms.RadioButton()
        Me.lLanguages = New System.Windows.Forms.Label()
        Me.listLanguages = New System.Windows.Forms.ListBox()
        Me.bAddLanguageEnglish = New System.Windows.Forms.Button()
        Me.bRemoveLanguage = New System.Windows.Forms.Button()
        Me.bMoveDownLanguage = New System.Windows.Forms.Button()
        Me.bMoveUpLanguage = New System.Windows.Forms.Button()
        Me.tOwnerName = New System.Windows.Forms.TextBox()
        Me.lOwnerName = New System.Windows.Forms.Label()
        Me.bAddLanguageFrench = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.groupUnits.SuspendLayout()
        Me.SuspendLayout()
        '
        'lUserName
        '
        Me.lUserName.AutoSize = True
        Me.lUserName.Location = New System.Drawing.Point(3, 33)
        Me.lUserName.Name = "lUserName"
        Me.lUserName.Size = New System.Drawing.Size(98, 15)
        Me.lUserName.TabIndex = 0
        Me.lUserName.Text = "User name or ID"
        '
        'tUserID
        '
        Me.tUserID.Location = New System.Drawing.Point(252, 30)
        Me.tUserID.Name = "tUserID"
        Me.tUserID.Size = New System.Drawing.Size(201, 21)
        Me.tUserID.TabIndex = 1
        '
        'tPassword
        '
        Me.tPassword.Location = New System.Drawing.Point(252, 57)
        Me.tPassword.Name = "tPassword"
        Me.tPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tPassword.Size = New System.Drawing.Size(201, 21)
        Me.tPassword.TabIndex = 3
        '
        'lPassword
        '
        Me.lPassword.AutoSize = True
        Me.lPassword.Location = New System.Drawing.Point(3, 60)
        Me.lPassword.Name = "lPassword"
        Me.lPassword.Size = New System.Drawing.Size(63, 15)
        Me.lPassword.TabIndex = 2
        Me.lPassword.Text = "Password"
        '
        'chShowPassword
        '
        Me.chShowPassword.AutoSize = True
        Me.chShowPassword.Location = New System.Drawing.Point(459, 59)
        Me.chShowPassword.Name = "chShowPassword"
        Me.chShowPassword.Size = New System.Drawing.Size(57, 19)
        Me.chShowPassword.TabIndex = 4
        Me.chShowPassword.Text = "Show"
        Me.chShowPassword.UseVisualStyleBackColor = True
        '
        'tBusinessName
        '
        Me.tBusinessName.Location = New System.Drawing.Point(252, 84)
        Me.tBusinessName.Name = "tBusinessName"
        Me.tBusinessName.Size = New System.Drawing.Size(201, 21)
        Me.tBusinessName.TabIndex = 6
        '
        'lBusinessName
        '
        Me.lBusinessName.AutoSize = True
        Me.lBusinessName.Location = New System.Drawing.Point(3, 87)
        Me.lBusinessName.Name = "lBusinessName"
        Me.lBusinessName.Size = New System.Drawing.Size(140, 15)
        Me.lBusinessName.TabIndex = 5
        Me.lBusinessName.Text = "Business or store name"
        '
        'lPreferredUnits
        '
        Me.lPreferredUnits.AutoSize = True
        Me.lPreferredUnits.Location = New System.Drawing.Point(3, 111)
        Me.lPreferredUnits.Name = "lPreferredUnits"
        Me.lPreferredUnits.Size = New System.Drawing.Size(88, 15)
        Me.lPreferredUnits.TabIndex = 7
        Me.lPreferredUnits.Text = "Preferred units"
        '
        'groupUnits
        '
        Me.groupUnits.Controls.Add(Me.rImperial)
        Me.groupUnits.Controls.Add(Me.rMetric)
        Me.groupUnits.Location = New System.Drawing.Point(252, 111)
        Me.groupUnits.Name = "groupUnits"
        Me.groupUnits.Size = New System.Drawing.Size(201, 75)
        Me.groupUnits.TabIndex = 8
        Me.groupUnits.TabStop = False
        Me.groupUnits.Text = "Units"
        '
        'rImperial
        '
        Me.rImperial.AutoSize = True
        Me.rImperial.Location = New System.Drawing.Point(6, 45)
        Me.rImperial.Name = "rImperial"
        Me.rImperial.Size = New System.Drawing.Size(104, 17)
        Me.rImperial.TabIndex = 10
        Me.rImperial.TabStop = True
        Me.rImperial.Text = "Inches / Pounds"
        Me.rImperial.UseVisualStyleBackColor = True
        '
        'rMetric
        '
        Me.rMetric.AutoSize = True
        Me.rMetric.Checked = True
        Me.rMetric.Location = New System.Drawing.Point(6, 20)
        Me.rMetric.Name = "rMetric"
        Me.rMetric.Size = New System.Drawing.Size(68, 17)
        Me.rMetric.TabIndex = 9
        Me.rMetric.TabStop = True
        Me.rMetric.Text = "cm / Kgs"
        Me.rMetric.UseVisualStyleBackColor = True
        '
        'lLanguages
        '
        Me.lLanguages.AutoSize = True
        Me.lLanguages.Location = New System.Drawing.Point(3, 192)
        Me.lLanguages.Name = "lLanguages"
        Me.lLanguages.Size = New System.Drawing.Size(70, 15)
        Me.lLanguages.TabIndex = 9
        Me.lLanguages.Text = "Languages"
        '
        'listLanguages
        '
        Me.listLanguages.FormattingEnabled = True
        Me.listLanguages.ItemHeight = 15
        Me.listLanguages.Items.AddRange(New Object() {"English", "Français"})
        Me.listLanguages.Location = New System.Drawing.Point(252, 192)
        Me.listLanguages.Name = "listLanguages"
        Me.listLanguages.Size = New System.Drawing.Size(201, 64)
        Me.listLanguages.TabIndex = 10
        '
        'bAddLanguageEnglish
        '
        Me.bAddLanguageEnglish.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddLanguageEnglish.Image = CType(resources.GetObject("bAddLanguageEnglish.Image"), System.Drawing.Image)
        Me.bAddLanguageEnglish.Location = New System.Drawing.Point(252, 258)
        Me.bAddLanguageEnglish.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddLanguageEnglish.Name = "bAddLanguageEnglish"
        Me.bAddLanguageEnglish.Size = New System.Drawing.Size(30, 30)
        Me.bAddLanguageEnglish.TabIndex = 73
        Me.bAddLanguageEnglish.UseVisualStyleBackColor = True
        '
        'bRemoveLanguage
        '
        Me.bRemoveLanguage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bRemoveLanguage.Image = CType(resources.GetObject("bRemoveLanguage.Image"), System.Drawing.Image)
        Me.bRemoveLanguage.Location = New System.Drawing.Point(218, 192)
        Me.bRemoveLanguage.Margin = New System.Windows.Forms.Padding(1)
        Me.bRemoveLanguage.Name = "bRemoveLanguage"
        Me.bRemoveLanguage.Size = New System.Drawing.Size(30, 30)
        Me.bRemoveLanguage.TabIndex = 74
        Me.bRemoveLanguage.UseVisualStyleBackColor = True
        '
        'bMoveDownLanguage
        '
        Me.bMoveDownLanguage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bMoveDownLanguage.Image = CType(resources.GetObject("bMoveDownLanguage.Image"), System.Drawing.Image)
        Me.bMoveDownLanguage.Location = New System.Drawing.Point(457, 228)
        Me.bMoveDownLanguage.Margin = New System.Windows.Forms.Padding(1)
        Me.bMoveDownLanguage.Name = "bMoveDownLanguage"
        Me.bMoveDownLanguage.Size = New System.Drawing.Size(28, 28)
        Me.bMoveDownLanguage.TabIndex = 117
        Me.bMoveDownLanguage.UseVisualStyleBackColor = True
        '
        'bMoveUpLanguage
        '
        Me.bMoveUpLanguage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bMoveUpLanguage.Image = CType(resources.GetObject("bMoveUpLanguage.Image"), System.Drawing.Image)
        Me.bMoveUpLanguage.Location = New System.Drawing.Point(457, 192)
        Me.bMoveUpLanguage.Margin = New System.Windows.Forms.Padding(1)
        Me.bMoveUpLanguage.Name = "bMoveUpLanguage"
        Me.bMoveUpLanguage.Size = New System.Drawing.Size(28, 28)
        Me.bMoveUpLanguage.TabIndex = 116
        Me.bMoveUpLanguage.UseVisualStyleBackColor = True
        '
        'tOwnerName
        '
        Me.tOwnerName.Location = New System.Drawing.Point(252, 3)
        Me.tOwnerName.Name = "tOwnerName"
        Me.tOwnerName.Size = New System.Drawing.Size(201, 21)
        Me.tOwnerName.TabIndex = 0
        '
        'lOwnerName
        '
        Me.lOwnerName.AutoSize = True
        Me.lOwnerName.Location = New System.Drawing.Point(3, 6)
        Me.lOwnerName.Name = "lOwnerName"
        Me.lOwnerName.Size = New System.Drawing.Size(132, 15)
        Me.lOwnerName.TabIndex = 118
        Me.lOwnerName.Text = "Business owner name"
        '
        'bAddLanguageFrench
        '
        Me.bAddLanguageFrench.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddLanguageFrench.Image = CType(resources.GetObject("bAddLanguageFrench.Image"), System.Drawing.Image)
        Me.bAddLanguageFrench.Location = New System.Drawing.Point(355, 258)
        Me.bAddLanguageFrench.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddLanguageFrench.Name = "bAddLanguageFrench"
        Me.bAddLanguageFrench.Size = New System.Drawing.Size(30, 30)
        Me.bAddLanguageFrench.TabIndex = 119
        Me.bAddLanguageFrench.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(286, 266)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 120
        Me.Label1.Text = "English"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(389, 266)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 15)
        Me.Label2.TabIndex = 121
        Me.Label2.Text = "Français"
        '
        'conDBWizInitBasicInfos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bAddLanguageFrench)
        Me.Controls.Add(Me.tOwnerName)
        Me.Controls.Add(Me.lOwnerName)
        Me.Controls.Add(Me.bMoveDownLanguage)
        Me.Controls.Add(Me.bMoveUpLanguage)
        Me.Controls.Add(Me.bRemoveLanguage)
        Me.Controls.Add(Me.bAddLanguageEnglish)
        Me.Controls.Add(Me.listLanguages)
        Me.Controls.Add(Me.lLanguages)
        Me.Controls.Add(Me.groupUnits)
        Me.Controls.Add(Me.lPreferredUnits)
        Me.Controls.Add(Me.tBusinessName)
        Me.Controls.Add(Me.lBusinessName)
        Me.Controls.Add(Me.chShowPassword)
        Me.Controls.Add(Me.tPassword)
        Me.Controls.Add(Me.lPassword)
        Me.Controls.Add(Me.tUserID)
        Me.Controls.Add(Me.lUserName)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conDBWizInitBasicInfos"
        Me.Size = New System.Drawing.Size(607, 329)
        Me.groupUnits.ResumeLayout(False)
        Me.groupUnits.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lUserName As System.Windows.Forms.Label
    Friend WithEvents tUserID As System.Windows.Forms.TextBox
    Friend WithEvents tPassword As System.Windows.Forms.TextBox
    Friend WithEvents lPassword As System.Windows.Forms.Label
    Friend WithEvents chShowPassword As System.Windows.Forms.CheckBox
    Friend WithEvents tBusinessName As System.Windows.Forms.TextBox
    Friend WithEvents lBusinessName As System.Windows.Forms.Label
    Friend WithEvents lPreferredUnits As System.Windows.Forms.Label
    Friend WithEvents groupUnits As System.Windows.Forms.GroupBox
    Friend WithEvents rImperial As System.Windows.Forms.RadioButton
    Friend WithEvents rMetric As System.Windows.Forms.RadioButton
    Friend WithEvents lLanguages As System.Windows.Forms.Label
    Friend WithEvents listLanguages As System.Windows.Forms.ListBox
    Friend WithEvents bAddLanguageEnglish As System.Windows.Forms.Button
    Friend WithEvents bRemoveLanguage As System.Windows.Forms.Button
    Friend WithEvents bMoveDownLanguage As System.Windows.Forms.Button
    Friend WithEvents bMoveUpLanguage As System.Windows.Forms.Button
    Friend WithEvents tOwnerName As System.Windows.Forms.TextBox
    Friend WithEvents lOwnerName As System.Windows.Forms.Label
    Friend WithEvents bAddLanguageFrench As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
