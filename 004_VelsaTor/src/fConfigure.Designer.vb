<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fConfigure
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tDataPath = New System.Windows.Forms.TextBox()
        Me.bSelectDataPath = New System.Windows.Forms.Button()
        Me.cbLanguage = New System.Windows.Forms.ComboBox()
        Me.bSave = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tServerPort = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tBufferSize = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tServerName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chRemoteEnabled = New System.Windows.Forms.CheckBox()
        Me.tRemotePassword = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tRemoteWebAddress = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.chRequirePassToConfigure = New System.Windows.Forms.CheckBox()
        Me.chRequirePassword = New System.Windows.Forms.CheckBox()
        Me.tAdminName = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tAdminPassword = New System.Windows.Forms.TextBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Language"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Data Path"
        '
        'tDataPath
        '
        Me.tDataPath.Location = New System.Drawing.Point(122, 6)
        Me.tDataPath.Name = "tDataPath"
        Me.tDataPath.Size = New System.Drawing.Size(357, 20)
        Me.tDataPath.TabIndex = 2
        '
        'bSelectDataPath
        '
        Me.bSelectDataPath.AccessibleDescription = ""
        Me.bSelectDataPath.Location = New System.Drawing.Point(497, 6)
        Me.bSelectDataPath.Name = "bSelectDataPath"
        Me.bSelectDataPath.Size = New System.Drawing.Size(30, 19)
        Me.bSelectDataPath.TabIndex = 3
        Me.bSelectDataPath.Text = "..."
        Me.bSelectDataPath.UseVisualStyleBackColor = True
        '
        'cbLanguage
        '
        Me.cbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLanguage.FormattingEnabled = True
        Me.cbLanguage.Location = New System.Drawing.Point(122, 32)
        Me.cbLanguage.Name = "cbLanguage"
        Me.cbLanguage.Size = New System.Drawing.Size(357, 21)
        Me.cbLanguage.Sorted = True
        Me.cbLanguage.TabIndex = 4
        '
        'bSave
        '
        Me.bSave.Location = New System.Drawing.Point(485, 183)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(75, 26)
        Me.bSave.TabIndex = 5
        Me.bSave.Text = "Save"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'bCancel
        '
        Me.bCancel.Location = New System.Drawing.Point(404, 183)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(75, 26)
        Me.bCancel.TabIndex = 6
        Me.bCancel.Text = "Cancel"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Port"
        '
        'tServerPort
        '
        Me.tServerPort.Location = New System.Drawing.Point(103, 32)
        Me.tServerPort.Name = "tServerPort"
        Me.tServerPort.Size = New System.Drawing.Size(126, 20)
        Me.tServerPort.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(244, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Buffer Size"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tBufferSize
        '
        Me.tBufferSize.Location = New System.Drawing.Point(369, 32)
        Me.tBufferSize.Name = "tBufferSize"
        Me.tBufferSize.Size = New System.Drawing.Size(91, 20)
        Me.tBufferSize.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(466, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Bytes"
        '
        'tServerName
        '
        Me.tServerName.Location = New System.Drawing.Point(103, 6)
        Me.tServerName.Name = "tServerName"
        Me.tServerName.Size = New System.Drawing.Size(183, 20)
        Me.tServerName.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Name"
        '
        'chRemoteEnabled
        '
        Me.chRemoteEnabled.AutoSize = True
        Me.chRemoteEnabled.Location = New System.Drawing.Point(128, 6)
        Me.chRemoteEnabled.Name = "chRemoteEnabled"
        Me.chRemoteEnabled.Size = New System.Drawing.Size(65, 17)
        Me.chRemoteEnabled.TabIndex = 16
        Me.chRemoteEnabled.Text = "Enabled"
        Me.chRemoteEnabled.UseVisualStyleBackColor = True
        '
        'tRemotePassword
        '
        Me.tRemotePassword.Location = New System.Drawing.Point(128, 55)
        Me.tRemotePassword.Name = "tRemotePassword"
        Me.tRemotePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tRemotePassword.Size = New System.Drawing.Size(183, 20)
        Me.tRemotePassword.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Password"
        '
        'tRemoteWebAddress
        '
        Me.tRemoteWebAddress.Location = New System.Drawing.Point(128, 29)
        Me.tRemoteWebAddress.Name = "tRemoteWebAddress"
        Me.tRemoteWebAddress.Size = New System.Drawing.Size(383, 20)
        Me.tRemoteWebAddress.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Web Address"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(548, 162)
        Me.TabControl1.TabIndex = 8
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.tDataPath)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.bSelectDataPath)
        Me.TabPage1.Controls.Add(Me.cbLanguage)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(540, 136)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.tServerName)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.tBufferSize)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.tServerPort)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(540, 136)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Server Settings"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(223, 62)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "[PortRequirements]"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chRemoteEnabled)
        Me.TabPage3.Controls.Add(Me.tRemoteWebAddress)
        Me.TabPage3.Controls.Add(Me.tRemotePassword)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(540, 136)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Variable IP"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.chRequirePassToConfigure)
        Me.TabPage4.Controls.Add(Me.chRequirePassword)
        Me.TabPage4.Controls.Add(Me.tAdminName)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.tAdminPassword)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(540, 136)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Administration Account"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'chRequirePassToConfigure
        '
        Me.chRequirePassToConfigure.AutoSize = True
        Me.chRequirePassToConfigure.Location = New System.Drawing.Point(103, 58)
        Me.chRequirePassToConfigure.Name = "chRequirePassToConfigure"
        Me.chRequirePassToConfigure.Size = New System.Drawing.Size(214, 17)
        Me.chRequirePassToConfigure.TabIndex = 21
        Me.chRequirePassToConfigure.Text = "Require password to open configuration"
        Me.chRequirePassToConfigure.UseVisualStyleBackColor = True
        '
        'chRequirePassword
        '
        Me.chRequirePassword.AutoSize = True
        Me.chRequirePassword.Location = New System.Drawing.Point(103, 81)
        Me.chRequirePassword.Name = "chRequirePassword"
        Me.chRequirePassword.Size = New System.Drawing.Size(201, 17)
        Me.chRequirePassword.TabIndex = 20
        Me.chRequirePassword.Text = "Require password to close the server"
        Me.chRequirePassword.UseVisualStyleBackColor = True
        '
        'tAdminName
        '
        Me.tAdminName.Location = New System.Drawing.Point(103, 6)
        Me.tAdminName.Name = "tAdminName"
        Me.tAdminName.Size = New System.Drawing.Size(183, 20)
        Me.tAdminName.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Name"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Password"
        '
        'tAdminPassword
        '
        Me.tAdminPassword.Location = New System.Drawing.Point(103, 32)
        Me.tAdminPassword.MaxLength = 16
        Me.tAdminPassword.Name = "tAdminPassword"
        Me.tAdminPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tAdminPassword.Size = New System.Drawing.Size(126, 20)
        Me.tAdminPassword.TabIndex = 15
        '
        'fConfigure
        '
        Me.AcceptButton = Me.bSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(572, 221)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fConfigure"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fConfigure"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tDataPath As System.Windows.Forms.TextBox
    Friend WithEvents bSelectDataPath As System.Windows.Forms.Button
    Friend WithEvents cbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents bSave As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tServerPort As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tBufferSize As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tServerName As System.Windows.Forms.TextBox
    Friend WithEvents tRemotePassword As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tRemoteWebAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chRemoteEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents tAdminName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tAdminPassword As System.Windows.Forms.TextBox
    Friend WithEvents chRequirePassword As System.Windows.Forms.CheckBox
    Friend WithEvents chRequirePassToConfigure As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
