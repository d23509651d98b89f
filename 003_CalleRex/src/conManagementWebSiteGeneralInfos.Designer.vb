<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConManagementWebSiteGeneralInfos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConManagementWebSiteGeneralInfos))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.bEditWebSite = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.tInformationsRequestEmail = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tPaypalCurrency = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tPaypalLanguageCode = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tPaypalEmail = New System.Windows.Forms.TextBox
        Me.listPropertiesForMenu = New CalleRex.DataListSimple
        Me.Label3 = New System.Windows.Forms.Label
        Me.listPropertiesToExcludeFromSort = New CalleRex.DataListSimple
        Me.Label2 = New System.Windows.Forms.Label
        Me.tMaxItemsPerPage = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chEnableWebStats = New System.Windows.Forms.CheckBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.tPicturesCopyright = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.tOrdersEmail = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.tBaseAddress = New System.Windows.Forms.TextBox
        Me.bSelectPropertyToSort = New System.Windows.Forms.Button
        Me.comboProperties = New CalleRex.DataCombo
        Me.lPropertyToSort = New System.Windows.Forms.Label
        Me.tRequireTrackingForOrdersOver = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tMainPageFileName = New System.Windows.Forms.TextBox
        Me.chMemberLoginActivated = New System.Windows.Forms.CheckBox
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.bEditWebSite)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(55, 532)
        Me.Panel2.TabIndex = 79
        '
        'bEditWebSite
        '
        Me.bEditWebSite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEditWebSite.Image = CType(resources.GetObject("bEditWebSite.Image"), System.Drawing.Image)
        Me.bEditWebSite.Location = New System.Drawing.Point(3, 4)
        Me.bEditWebSite.Margin = New System.Windows.Forms.Padding(1)
        Me.bEditWebSite.Name = "bEditWebSite"
        Me.bEditWebSite.Size = New System.Drawing.Size(50, 28)
        Me.bEditWebSite.TabIndex = 69
        Me.bEditWebSite.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chMemberLoginActivated)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.tInformationsRequestEmail)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.tPaypalCurrency)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.tPaypalLanguageCode)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.tPaypalEmail)
        Me.Panel3.Controls.Add(Me.listPropertiesForMenu)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.listPropertiesToExcludeFromSort)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.tMaxItemsPerPage)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.chEnableWebStats)
        Me.Panel3.Controls.Add(Me.Label44)
        Me.Panel3.Controls.Add(Me.tPicturesCopyright)
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.tOrdersEmail)
        Me.Panel3.Controls.Add(Me.Label38)
        Me.Panel3.Controls.Add(Me.tBaseAddress)
        Me.Panel3.Controls.Add(Me.bSelectPropertyToSort)
        Me.Panel3.Controls.Add(Me.comboProperties)
        Me.Panel3.Controls.Add(Me.lPropertyToSort)
        Me.Panel3.Controls.Add(Me.tRequireTrackingForOrdersOver)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(55, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(702, 463)
        Me.Panel3.TabIndex = 95
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(2, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(153, 15)
        Me.Label8.TabIndex = 113
        Me.Label8.Text = "Informations request eMail"
        '
        'tInformationsRequestEmail
        '
        Me.tInformationsRequestEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tInformationsRequestEmail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tInformationsRequestEmail.Location = New System.Drawing.Point(274, 70)
        Me.tInformationsRequestEmail.Multiline = True
        Me.tInformationsRequestEmail.Name = "tInformationsRequestEmail"
        Me.tInformationsRequestEmail.ReadOnly = True
        Me.tInformationsRequestEmail.Size = New System.Drawing.Size(412, 16)
        Me.tInformationsRequestEmail.TabIndex = 114
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 388)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 15)
        Me.Label7.TabIndex = 111
        Me.Label7.Text = "Paypal currency"
        '
        'tPaypalCurrency
        '
        Me.tPaypalCurrency.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tPaypalCurrency.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tPaypalCurrency.Location = New System.Drawing.Point(274, 387)
        Me.tPaypalCurrency.Multiline = True
        Me.tPaypalCurrency.Name = "tPaypalCurrency"
        Me.tPaypalCurrency.ReadOnly = True
        Me.tPaypalCurrency.Size = New System.Drawing.Size(258, 16)
        Me.tPaypalCurrency.TabIndex = 112
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 366)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(129, 15)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "Paypal language code"
        '
        'tPaypalLanguageCode
        '
        Me.tPaypalLanguageCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tPaypalLanguageCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tPaypalLanguageCode.Location = New System.Drawing.Point(274, 365)
        Me.tPaypalLanguageCode.Multiline = True
        Me.tPaypalLanguageCode.Name = "tPaypalLanguageCode"
        Me.tPaypalLanguageCode.ReadOnly = True
        Me.tPaypalLanguageCode.Size = New System.Drawing.Size(258, 16)
        Me.tPaypalLanguageCode.TabIndex = 110
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 344)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 15)
        Me.Label5.TabIndex = 107
        Me.Label5.Text = "Paypal eMail"
        '
        'tPaypalEmail
        '
        Me.tPaypalEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tPaypalEmail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tPaypalEmail.Location = New System.Drawing.Point(274, 343)
        Me.tPaypalEmail.Multiline = True
        Me.tPaypalEmail.Name = "tPaypalEmail"
        Me.tPaypalEmail.ReadOnly = True
        Me.tPaypalEmail.Size = New System.Drawing.Size(258, 16)
        Me.tPaypalEmail.TabIndex = 108
        '
        'listPropertiesForMenu
        '
        Me.listPropertiesForMenu.FormattingEnabled = True
        Me.listPropertiesForMenu.ItemHeight = 15
        Me.listPropertiesForMenu.Location = New System.Drawing.Point(274, 273)
        Me.listPropertiesForMenu.Name = "listPropertiesForMenu"
        Me.listPropertiesForMenu.Size = New System.Drawing.Size(288, 64)
        Me.listPropertiesForMenu.TabIndex = 106
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 273)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(194, 41)
        Me.Label3.TabIndex = 105
        Me.Label3.Text = "Properties for menu"
        '
        'listPropertiesToExcludeFromSort
        '
        Me.listPropertiesToExcludeFromSort.FormattingEnabled = True
        Me.listPropertiesToExcludeFromSort.ItemHeight = 15
        Me.listPropertiesToExcludeFromSort.Location = New System.Drawing.Point(274, 218)
        Me.listPropertiesToExcludeFromSort.Name = "listPropertiesToExcludeFromSort"
        Me.listPropertiesToExcludeFromSort.Size = New System.Drawing.Size(288, 49)
        Me.listPropertiesToExcludeFromSort.TabIndex = 104
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 219)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(194, 41)
        Me.Label2.TabIndex = 103
        Me.Label2.Text = "Properties to exclude from sort"
        '
        'tMaxItemsPerPage
        '
        Me.tMaxItemsPerPage.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tMaxItemsPerPage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tMaxItemsPerPage.Location = New System.Drawing.Point(274, 192)
        Me.tMaxItemsPerPage.Multiline = True
        Me.tMaxItemsPerPage.Name = "tMaxItemsPerPage"
        Me.tMaxItemsPerPage.ReadOnly = True
        Me.tMaxItemsPerPage.Size = New System.Drawing.Size(82, 16)
        Me.tMaxItemsPerPage.TabIndex = 102
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 193)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 15)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Max. items per page"
        '
        'chEnableWebStats
        '
        Me.chEnableWebStats.AutoSize = True
        Me.chEnableWebStats.Location = New System.Drawing.Point(274, 167)
        Me.chEnableWebStats.Name = "chEnableWebStats"
        Me.chEnableWebStats.Size = New System.Drawing.Size(143, 19)
        Me.chEnableWebStats.TabIndex = 100
        Me.chEnableWebStats.Text = "Enable web statistics"
        Me.chEnableWebStats.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(3, 146)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(107, 15)
        Me.Label44.TabIndex = 98
        Me.Label44.Text = "Pictures Copyright"
        '
        'tPicturesCopyright
        '
        Me.tPicturesCopyright.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tPicturesCopyright.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tPicturesCopyright.Location = New System.Drawing.Point(274, 145)
        Me.tPicturesCopyright.Multiline = True
        Me.tPicturesCopyright.Name = "tPicturesCopyright"
        Me.tPicturesCopyright.ReadOnly = True
        Me.tPicturesCopyright.Size = New System.Drawing.Size(258, 16)
        Me.tPicturesCopyright.TabIndex = 99
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(2, 48)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(77, 15)
        Me.Label39.TabIndex = 96
        Me.Label39.Text = "Orders eMail"
        '
        'tOrdersEmail
        '
        Me.tOrdersEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tOrdersEmail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tOrdersEmail.Location = New System.Drawing.Point(274, 48)
        Me.tOrdersEmail.Multiline = True
        Me.tOrdersEmail.Name = "tOrdersEmail"
        Me.tOrdersEmail.ReadOnly = True
        Me.tOrdersEmail.Size = New System.Drawing.Size(412, 16)
        Me.tOrdersEmail.TabIndex = 97
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(2, 26)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(135, 15)
        Me.Label38.TabIndex = 94
        Me.Label38.Text = "Web site base address"
        '
        'tBaseAddress
        '
        Me.tBaseAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tBaseAddress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tBaseAddress.Location = New System.Drawing.Point(274, 26)
        Me.tBaseAddress.Multiline = True
        Me.tBaseAddress.Name = "tBaseAddress"
        Me.tBaseAddress.ReadOnly = True
        Me.tBaseAddress.Size = New System.Drawing.Size(412, 16)
        Me.tBaseAddress.TabIndex = 95
        '
        'bSelectPropertyToSort
        '
        Me.bSelectPropertyToSort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSelectPropertyToSort.Location = New System.Drawing.Point(538, 116)
        Me.bSelectPropertyToSort.Name = "bSelectPropertyToSort"
        Me.bSelectPropertyToSort.Size = New System.Drawing.Size(67, 21)
        Me.bSelectPropertyToSort.TabIndex = 93
        Me.bSelectPropertyToSort.Text = "Select"
        Me.bSelectPropertyToSort.UseVisualStyleBackColor = True
        '
        'comboProperties
        '
        Me.comboProperties.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboProperties.FormattingEnabled = True
        Me.comboProperties.Location = New System.Drawing.Point(274, 116)
        Me.comboProperties.Name = "comboProperties"
        Me.comboProperties.Size = New System.Drawing.Size(258, 23)
        Me.comboProperties.Sorted = True
        Me.comboProperties.TabIndex = 91
        '
        'lPropertyToSort
        '
        Me.lPropertyToSort.AutoSize = True
        Me.lPropertyToSort.Location = New System.Drawing.Point(271, 98)
        Me.lPropertyToSort.Name = "lPropertyToSort"
        Me.lPropertyToSort.Size = New System.Drawing.Size(90, 15)
        Me.lPropertyToSort.TabIndex = 92
        Me.lPropertyToSort.Text = "lPropertyToSort"
        '
        'tRequireTrackingForOrdersOver
        '
        Me.tRequireTrackingForOrdersOver.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tRequireTrackingForOrdersOver.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tRequireTrackingForOrdersOver.Location = New System.Drawing.Point(274, 4)
        Me.tRequireTrackingForOrdersOver.Multiline = True
        Me.tRequireTrackingForOrdersOver.Name = "tRequireTrackingForOrdersOver"
        Me.tRequireTrackingForOrdersOver.ReadOnly = True
        Me.tRequireTrackingForOrdersOver.Size = New System.Drawing.Size(82, 16)
        Me.tRequireTrackingForOrdersOver.TabIndex = 89
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(2, 4)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(179, 15)
        Me.Label25.TabIndex = 88
        Me.Label25.Text = "Require tracking for orders over"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(2, 98)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(130, 15)
        Me.Label36.TabIndex = 90
        Me.Label36.Text = "Default property to sort"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(271, 496)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 15)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "File name"
        Me.Label4.Visible = False
        '
        'tMainPageFileName
        '
        Me.tMainPageFileName.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tMainPageFileName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tMainPageFileName.Location = New System.Drawing.Point(350, 495)
        Me.tMainPageFileName.Multiline = True
        Me.tMainPageFileName.Name = "tMainPageFileName"
        Me.tMainPageFileName.ReadOnly = True
        Me.tMainPageFileName.Size = New System.Drawing.Size(258, 16)
        Me.tMainPageFileName.TabIndex = 70
        Me.tMainPageFileName.Visible = False
        '
        'chMemberLoginActivated
        '
        Me.chMemberLoginActivated.AutoSize = True
        Me.chMemberLoginActivated.Location = New System.Drawing.Point(274, 409)
        Me.chMemberLoginActivated.Name = "chMemberLoginActivated"
        Me.chMemberLoginActivated.Size = New System.Drawing.Size(145, 19)
        Me.chMemberLoginActivated.TabIndex = 115
        Me.chMemberLoginActivated.Text = "Enable member login"
        Me.chMemberLoginActivated.UseVisualStyleBackColor = True
        '
        'ConManagementWebSiteGeneralInfos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.tMainPageFileName)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "ConManagementWebSiteGeneralInfos"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(757, 535)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents bEditWebSite As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents chEnableWebStats As System.Windows.Forms.CheckBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents tPicturesCopyright As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents tOrdersEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents tBaseAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bSelectPropertyToSort As System.Windows.Forms.Button
    Friend WithEvents tMainPageFileName As System.Windows.Forms.TextBox
    Friend WithEvents comboProperties As CalleRex.DataCombo
    Friend WithEvents lPropertyToSort As System.Windows.Forms.Label
    Friend WithEvents tRequireTrackingForOrdersOver As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents tMaxItemsPerPage As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents listPropertiesToExcludeFromSort As CalleRex.DataListSimple
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents listPropertiesForMenu As CalleRex.DataListSimple
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tPaypalCurrency As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tPaypalLanguageCode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tPaypalEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tInformationsRequestEmail As System.Windows.Forms.TextBox
    Friend WithEvents chMemberLoginActivated As System.Windows.Forms.CheckBox
End Class
