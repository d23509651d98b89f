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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tDataPath = New System.Windows.Forms.TextBox()
        Me.bSelectDataPath = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbLanguage = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tWebFilesPath = New System.Windows.Forms.TextBox()
        Me.bSelectWebFilesPath = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tPreloadInvoicesYears = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tClientName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tPassword = New System.Windows.Forms.TextBox()
        Me.rbDirectConnection = New System.Windows.Forms.RadioButton()
        Me.rbWebConnection = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tConnectIPAddress = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tConnectWebAddress = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tServerPort = New System.Windows.Forms.TextBox()
        Me.chAutoConnect = New System.Windows.Forms.CheckBox()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.bSave = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Data Path"
        '
        'tDataPath
        '
        Me.tDataPath.Location = New System.Drawing.Point(145, 16)
        Me.tDataPath.Name = "tDataPath"
        Me.tDataPath.Size = New System.Drawing.Size(332, 20)
        Me.tDataPath.TabIndex = 1
        '
        'bSelectDataPath
        '
        Me.bSelectDataPath.Location = New System.Drawing.Point(483, 16)
        Me.bSelectDataPath.Name = "bSelectDataPath"
        Me.bSelectDataPath.Size = New System.Drawing.Size(30, 19)
        Me.bSelectDataPath.TabIndex = 2
        Me.bSelectDataPath.Text = "..."
        Me.bSelectDataPath.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Language"
        '
        'cbLanguage
        '
        Me.cbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLanguage.FormattingEnabled = True
        Me.cbLanguage.Location = New System.Drawing.Point(145, 42)
        Me.cbLanguage.Name = "cbLanguage"
        Me.cbLanguage.Size = New System.Drawing.Size(201, 21)
        Me.cbLanguage.Sorted = True
        Me.cbLanguage.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 71)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Web Files Path"
        '
        'tWebFilesPath
        '
        Me.tWebFilesPath.Location = New System.Drawing.Point(145, 68)
        Me.tWebFilesPath.Name = "tWebFilesPath"
        Me.tWebFilesPath.Size = New System.Drawing.Size(332, 20)
        Me.tWebFilesPath.TabIndex = 6
        '
        'bSelectWebFilesPath
        '
        Me.bSelectWebFilesPath.Location = New System.Drawing.Point(483, 68)
        Me.bSelectWebFilesPath.Name = "bSelectWebFilesPath"
        Me.bSelectWebFilesPath.Size = New System.Drawing.Size(30, 19)
        Me.bSelectWebFilesPath.TabIndex = 7
        Me.bSelectWebFilesPath.Text = "..."
        Me.bSelectWebFilesPath.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 97)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Preload Invoices Years"
        '
        'tPreloadInvoicesYears
        '
        Me.tPreloadInvoicesYears.Location = New System.Drawing.Point(145, 94)
        Me.tPreloadInvoicesYears.Name = "tPreloadInvoicesYears"
        Me.tPreloadInvoicesYears.Size = New System.Drawing.Size(91, 20)
        Me.tPreloadInvoicesYears.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Name"
        '
        'tClientName
        '
        Me.tClientName.Location = New System.Drawing.Point(94, 16)
        Me.tClientName.Name = "tClientName"
        Me.tClientName.Size = New System.Drawing.Size(183, 20)
        Me.tClientName.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Password"
        '
        'tPassword
        '
        Me.tPassword.Location = New System.Drawing.Point(94, 42)
        Me.tPassword.Name = "tPassword"
        Me.tPassword.Size = New System.Drawing.Size(183, 20)
        Me.tPassword.TabIndex = 15
        '
        'rbDirectConnection
        '
        Me.rbDirectConnection.AutoSize = True
        Me.rbDirectConnection.Location = New System.Drawing.Point(10, 17)
        Me.rbDirectConnection.Name = "rbDirectConnection"
        Me.rbDirectConnection.TabIndex = 16
        Me.rbDirectConnection.TabStop = True
        Me.rbDirectConnection.Text = "Direct to IP"
        Me.rbDirectConnection.UseVisualStyleBackColor = True
        '
        'rbWebConnection
        '
        Me.rbWebConnection.AutoSize = True
        Me.rbWebConnection.Location = New System.Drawing.Point(10, 43)
        Me.rbWebConnection.Name = "rbWebConnection"
        Me.rbWebConnection.TabIndex = 17
        Me.rbWebConnection.TabStop = True
        Me.rbWebConnection.Text = "Via Web"
        Me.rbWebConnection.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(151, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "IP Address"
        '
        'tConnectIPAddress
        '
        Me.tConnectIPAddress.Location = New System.Drawing.Point(242, 16)
        Me.tConnectIPAddress.Name = "tConnectIPAddress"
        Me.tConnectIPAddress.Size = New System.Drawing.Size(156, 20)
        Me.tConnectIPAddress.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(151, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Web Address"
        '
        'tConnectWebAddress
        '
        Me.tConnectWebAddress.Location = New System.Drawing.Point(242, 42)
        Me.tConnectWebAddress.Name = "tConnectWebAddress"
        Me.tConnectWebAddress.Size = New System.Drawing.Size(271, 20)
        Me.tConnectWebAddress.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(151, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Port"
        '
        'tServerPort
        '
        Me.tServerPort.Location = New System.Drawing.Point(242, 68)
        Me.tServerPort.Name = "tServerPort"
        Me.tServerPort.Size = New System.Drawing.Size(91, 20)
        Me.tServerPort.TabIndex = 23
        '
        'chAutoConnect
        '
        Me.chAutoConnect.AutoSize = True
        Me.chAutoConnect.Location = New System.Drawing.Point(10, 120)
        Me.chAutoConnect.Name = "chAutoConnect"
        Me.chAutoConnect.TabIndex = 24
        Me.chAutoConnect.Text = "Auto Connect"
        Me.chAutoConnect.UseVisualStyleBackColor = True
        '
        'bCancel
        '
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(394, 203)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(75, 26)
        Me.bCancel.TabIndex = 11
        Me.bCancel.Text = "&Cancel"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'bSave
        '
        Me.bSave.Location = New System.Drawing.Point(475, 203)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(75, 26)
        Me.bSave.TabIndex = 10
        Me.bSave.Text = "&Save"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(15, 10)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(535, 187)
        Me.TabControl1.TabIndex = 14
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.tDataPath)
        Me.TabPage1.Controls.Add(Me.bSelectDataPath)
        Me.TabPage1.Controls.Add(Me.cbLanguage)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.tWebFilesPath)
        Me.TabPage1.Controls.Add(Me.bSelectWebFilesPath)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.tPreloadInvoicesYears)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(527, 161)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.tPassword)
        Me.TabPage2.Controls.Add(Me.tClientName)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(527, 161)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Client Settings"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chAutoConnect)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.tServerPort)
        Me.TabPage3.Controls.Add(Me.tConnectWebAddress)
        Me.TabPage3.Controls.Add(Me.tConnectIPAddress)
        Me.TabPage3.Controls.Add(Me.rbDirectConnection)
        Me.TabPage3.Controls.Add(Me.rbWebConnection)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(527, 161)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Connection"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'fConfigure
        '
        Me.AcceptButton = Me.bSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(561, 241)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimumSize = New System.Drawing.Size(567, 266)
        Me.Name = "fConfigure"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configure"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tDataPath As System.Windows.Forms.TextBox
    Friend WithEvents bSelectDataPath As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tWebFilesPath As System.Windows.Forms.TextBox
    Friend WithEvents bSelectWebFilesPath As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tPreloadInvoicesYears As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tClientName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tPassword As System.Windows.Forms.TextBox
    Friend WithEvents rbDirectConnection As System.Windows.Forms.RadioButton
    Friend WithEvents rbWebConnection As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tConnectIPAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tConnectWebAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tServerPort As System.Windows.Forms.TextBox
    Friend WithEvents chAutoConnect As System.Windows.Forms.CheckBox
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents bSave As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
End Class
