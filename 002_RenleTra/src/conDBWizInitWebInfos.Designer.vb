<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conDBWizInitWebInfos
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tBaseAddress = New System.Windows.Forms.TextBox()
        Me.lBaseAddress = New System.Windows.Forms.Label()
        Me.tInfosRequestsEmail = New System.Windows.Forms.TextBox()
        Me.lInfosEmail = New System.Windows.Forms.Label()
        Me.tOrdersEmail = New System.Windows.Forms.TextBox()
        Me.lOrdersEmail = New System.Windows.Forms.Label()
        Me.tTrackingRequiredAmount = New System.Windows.Forms.TextBox()
        Me.lRequireTracking = New System.Windows.Forms.Label()
        Me.tPaypalEmail = New System.Windows.Forms.TextBox()
        Me.lPaypalEmail = New System.Windows.Forms.Label()
        Me.chMemberLoginActivated = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tWebLocalFilesPath = New System.Windows.Forms.TextBox()
        Me.lWebFilesLocalPath = New System.Windows.Forms.Label()
        Me.bBrowseWebLocalFilesPath = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'tBaseAddress
        '
        Me.tBaseAddress.Location = New System.Drawing.Point(252, 3)
        Me.tBaseAddress.Name = "tBaseAddress"
        Me.tBaseAddress.Size = New System.Drawing.Size(310, 21)
        Me.tBaseAddress.TabIndex = 1
        '
        'lBaseAddress
        '
        Me.lBaseAddress.AutoSize = True
        Me.lBaseAddress.Location = New System.Drawing.Point(3, 6)
        Me.lBaseAddress.Name = "lBaseAddress"
        Me.lBaseAddress.Size = New System.Drawing.Size(135, 15)
        Me.lBaseAddress.TabIndex = 2
        Me.lBaseAddress.Text = "Web site base address"
        '
        'tInfosRequestsEmail
        '
        Me.tInfosRequestsEmail.Location = New System.Drawing.Point(252, 57)
        Me.tInfosRequestsEmail.Name = "tInfosRequestsEmail"
        Me.tInfosRequestsEmail.Size = New System.Drawing.Size(201, 21)
        Me.tInfosRequestsEmail.TabIndex = 4
        '
        'lInfosEmail
        '
        Me.lInfosEmail.AutoSize = True
        Me.lInfosEmail.Location = New System.Drawing.Point(3, 60)
        Me.lInfosEmail.Name = "lInfosEmail"
        Me.lInfosEmail.Size = New System.Drawing.Size(160, 15)
        Me.lInfosEmail.TabIndex = 4
        Me.lInfosEmail.Text = "Informations requests eMail"
        '
        'tOrdersEmail
        '
        Me.tOrdersEmail.Location = New System.Drawing.Point(252, 84)
        Me.tOrdersEmail.Name = "tOrdersEmail"
        Me.tOrdersEmail.Size = New System.Drawing.Size(201, 21)
        Me.tOrdersEmail.TabIndex = 5
        '
        'lOrdersEmail
        '
        Me.lOrdersEmail.AutoSize = True
        Me.lOrdersEmail.Location = New System.Drawing.Point(3, 87)
        Me.lOrdersEmail.Name = "lOrdersEmail"
        Me.lOrdersEmail.Size = New System.Drawing.Size(77, 15)
        Me.lOrdersEmail.TabIndex = 6
        Me.lOrdersEmail.Text = "Orders eMail"
        '
        'tTrackingRequiredAmount
        '
        Me.tTrackingRequiredAmount.Location = New System.Drawing.Point(252, 138)
        Me.tTrackingRequiredAmount.Name = "tTrackingRequiredAmount"
        Me.tTrackingRequiredAmount.Size = New System.Drawing.Size(78, 21)
        Me.tTrackingRequiredAmount.TabIndex = 7
        Me.tTrackingRequiredAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lRequireTracking
        '
        Me.lRequireTracking.Location = New System.Drawing.Point(3, 129)
        Me.lRequireTracking.Name = "lRequireTracking"
        Me.lRequireTracking.Size = New System.Drawing.Size(179, 39)
        Me.lRequireTracking.TabIndex = 8
        Me.lRequireTracking.Text = "Require tracking for orders over"
        Me.lRequireTracking.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tPaypalEmail
        '
        Me.tPaypalEmail.Location = New System.Drawing.Point(252, 111)
        Me.tPaypalEmail.Name = "tPaypalEmail"
        Me.tPaypalEmail.Size = New System.Drawing.Size(201, 21)
        Me.tPaypalEmail.TabIndex = 6
        '
        'lPaypalEmail
        '
        Me.lPaypalEmail.AutoSize = True
        Me.lPaypalEmail.Location = New System.Drawing.Point(3, 114)
        Me.lPaypalEmail.Name = "lPaypalEmail"
        Me.lPaypalEmail.Size = New System.Drawing.Size(76, 15)
        Me.lPaypalEmail.TabIndex = 10
        Me.lPaypalEmail.Text = "Paypal eMail"
        '
        'chMemberLoginActivated
        '
        Me.chMemberLoginActivated.AutoSize = True
        Me.chMemberLoginActivated.Location = New System.Drawing.Point(252, 165)
        Me.chMemberLoginActivated.Name = "chMemberLoginActivated"
        Me.chMemberLoginActivated.Size = New System.Drawing.Size(147, 19)
        Me.chMemberLoginActivated.TabIndex = 8
        Me.chMemberLoginActivated.Text = "Activate member login"
        Me.chMemberLoginActivated.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(210, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 15)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "http://"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tWebLocalFilesPath
        '
        Me.tWebLocalFilesPath.Location = New System.Drawing.Point(252, 30)
        Me.tWebLocalFilesPath.Name = "tWebLocalFilesPath"
        Me.tWebLocalFilesPath.ReadOnly = True
        Me.tWebLocalFilesPath.Size = New System.Drawing.Size(310, 21)
        Me.tWebLocalFilesPath.TabIndex = 10
        '
        'lWebFilesLocalPath
        '
        Me.lWebFilesLocalPath.AutoSize = True
        Me.lWebFilesLocalPath.Location = New System.Drawing.Point(3, 33)
        Me.lWebFilesLocalPath.Name = "lWebFilesLocalPath"
        Me.lWebFilesLocalPath.Size = New System.Drawing.Size(114, 15)
        Me.lWebFilesLocalPath.TabIndex = 14
        Me.lWebFilesLocalPath.Text = "Web files local path"
        '
        'bBrowseWebLocalFilesPath
        '
        Me.bBrowseWebLocalFilesPath.Location = New System.Drawing.Point(568, 30)
        Me.bBrowseWebLocalFilesPath.Name = "bBrowseWebLocalFilesPath"
        Me.bBrowseWebLocalFilesPath.Size = New System.Drawing.Size(41, 21)
        Me.bBrowseWebLocalFilesPath.TabIndex = 3
        Me.bBrowseWebLocalFilesPath.Text = "..."
        Me.bBrowseWebLocalFilesPath.UseVisualStyleBackColor = True
        '
        'conDBWizInitWebInfos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.bBrowseWebLocalFilesPath)
        Me.Controls.Add(Me.tWebLocalFilesPath)
        Me.Controls.Add(Me.lWebFilesLocalPath)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.chMemberLoginActivated)
        Me.Controls.Add(Me.tPaypalEmail)
        Me.Controls.Add(Me.lPaypalEmail)
        Me.Controls.Add(Me.tTrackingRequiredAmount)
        Me.Controls.Add(Me.lRequireTracking)
        Me.Controls.Add(Me.tOrdersEmail)
        Me.Controls.Add(Me.lOrdersEmail)
        Me.Controls.Add(Me.tInfosRequestsEmail)
        Me.Controls.Add(Me.lInfosEmail)
        Me.Controls.Add(Me.tBaseAddress)
        Me.Controls.Add(Me.lBaseAddress)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conDBWizInitWebInfos"
        Me.Size = New System.Drawing.Size(622, 214)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tBaseAddress As System.Windows.Forms.TextBox
    Friend WithEvents lBaseAddress As System.Windows.Forms.Label
    Friend WithEvents tInfosRequestsEmail As System.Windows.Forms.TextBox
    Friend WithEvents lInfosEmail As System.Windows.Forms.Label
    Friend WithEvents tOrdersEmail As System.Windows.Forms.TextBox
    Friend WithEvents lOrdersEmail As System.Windows.Forms.Label
    Friend WithEvents tTrackingRequiredAmount As System.Windows.Forms.TextBox
    Friend WithEvents lRequireTracking As System.Windows.Forms.Label
    Friend WithEvents tPaypalEmail As System.Windows.Forms.TextBox
    Friend WithEvents lPaypalEmail As System.Windows.Forms.Label
    Friend WithEvents chMemberLoginActivated As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tWebLocalFilesPath As System.Windows.Forms.TextBox
    Friend WithEvents lWebFilesLocalPath As System.Windows.Forms.Label
    Friend WithEvents bBrowseWebLocalFilesPath As System.Windows.Forms.Button
End Class
