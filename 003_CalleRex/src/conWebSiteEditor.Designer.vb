<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conWebSiteEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl moet Dispose overschrijven om de lijst met onderdelen op te schonen.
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conWebSiteEditor))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chMemberLoginActivated = New System.Windows.Forms.CheckBox()
        Me.comboPaypalCurrency = New System.Windows.Forms.ComboBox()
        Me.comboPaypalLanguageCode = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tInformationsRequestEmail = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tPaypalEmail = New System.Windows.Forms.TextBox()
        Me.bMoveDownPropertyForMenu = New System.Windows.Forms.Button()
        Me.bMoveUpPropertyForMenu = New System.Windows.Forms.Button()
        Me.listPropertiesForMenu = New System.Windows.Forms.ListBox()
        Me.comboPropertiesForMenu = New DataCombo()
        Me.bRemovePropertyForMenu = New System.Windows.Forms.Button()
        Me.bAddPropertyForMenu = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.comboProperties = New DataCombo()
        Me.bRemovePropertyToExclude = New System.Windows.Forms.Button()
        Me.bAddPropertyToExclude = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.listPropertiesToExcludeFromSort = New System.Windows.Forms.ListBox()
        Me.chEnableWebStats = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tPicturesCopyright = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tOrdersEmail = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tBaseAddress = New System.Windows.Forms.TextBox()
        Me.tRequireTrackingForOrdersOver = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tMaxProductsPerPage = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.tMainPageFileName = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Panel51 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.bOK = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel50.SuspendLayout()
        Me.Panel51.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label65, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tMainPageFileName, 2, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(56, 25)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 37.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 62.5!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(864, 518)
        Me.TableLayoutPanel1.TabIndex = 70
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chMemberLoginActivated)
        Me.Panel1.Controls.Add(Me.comboPaypalCurrency)
        Me.Panel1.Controls.Add(Me.comboPaypalLanguageCode)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.tInformationsRequestEmail)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.tPaypalEmail)
        Me.Panel1.Controls.Add(Me.bMoveDownPropertyForMenu)
        Me.Panel1.Controls.Add(Me.bMoveUpPropertyForMenu)
        Me.Panel1.Controls.Add(Me.listPropertiesForMenu)
        Me.Panel1.Controls.Add(Me.comboPropertiesForMenu)
        Me.Panel1.Controls.Add(Me.bRemovePropertyForMenu)
        Me.Panel1.Controls.Add(Me.bAddPropertyForMenu)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.comboProperties)
        Me.Panel1.Controls.Add(Me.bRemovePropertyToExclude)
        Me.Panel1.Controls.Add(Me.bAddPropertyToExclude)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.listPropertiesToExcludeFromSort)
        Me.Panel1.Controls.Add(Me.chEnableWebStats)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.tPicturesCopyright)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.tOrdersEmail)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.tBaseAddress)
        Me.Panel1.Controls.Add(Me.tRequireTrackingForOrdersOver)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.tMaxProductsPerPage)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(156, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(551, 487)
        Me.Panel1.TabIndex = 49
        '
        'chMemberLoginActivated
        '
        Me.chMemberLoginActivated.AutoSize = True
        Me.chMemberLoginActivated.Location = New System.Drawing.Point(221, 451)
        Me.chMemberLoginActivated.Name = "chMemberLoginActivated"
        Me.chMemberLoginActivated.Size = New System.Drawing.Size(145, 19)
        Me.chMemberLoginActivated.TabIndex = 126
        Me.chMemberLoginActivated.Text = "Enable member login"
        Me.chMemberLoginActivated.UseVisualStyleBackColor = True
        '
        'comboPaypalCurrency
        '
        Me.comboPaypalCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPaypalCurrency.FormattingEnabled = True
        Me.comboPaypalCurrency.Items.AddRange(New Object() {"CAD", "USD"})
        Me.comboPaypalCurrency.Location = New System.Drawing.Point(221, 422)
        Me.comboPaypalCurrency.Name = "comboPaypalCurrency"
        Me.comboPaypalCurrency.Size = New System.Drawing.Size(61, 23)
        Me.comboPaypalCurrency.TabIndex = 125
        '
        'comboPaypalLanguageCode
        '
        Me.comboPaypalLanguageCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPaypalLanguageCode.FormattingEnabled = True
        Me.comboPaypalLanguageCode.Items.AddRange(New Object() {"CA", "US"})
        Me.comboPaypalLanguageCode.Location = New System.Drawing.Point(221, 393)
        Me.comboPaypalLanguageCode.Name = "comboPaypalLanguageCode"
        Me.comboPaypalLanguageCode.Size = New System.Drawing.Size(61, 23)
        Me.comboPaypalLanguageCode.TabIndex = 124
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label12.Location = New System.Drawing.Point(13, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(153, 15)
        Me.Label12.TabIndex = 122
        Me.Label12.Text = "Informations request eMail"
        '
        'tInformationsRequestEmail
        '
        Me.tInformationsRequestEmail.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tInformationsRequestEmail.Location = New System.Drawing.Point(221, 57)
        Me.tInformationsRequestEmail.Name = "tInformationsRequestEmail"
        Me.tInformationsRequestEmail.Size = New System.Drawing.Size(327, 21)
        Me.tInformationsRequestEmail.TabIndex = 123
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label11.Location = New System.Drawing.Point(13, 425)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(93, 15)
        Me.Label11.TabIndex = 120
        Me.Label11.Text = "Paypal currency"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label10.Location = New System.Drawing.Point(13, 398)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(129, 15)
        Me.Label10.TabIndex = 118
        Me.Label10.Text = "Paypal language code"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label9.Location = New System.Drawing.Point(13, 371)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 15)
        Me.Label9.TabIndex = 116
        Me.Label9.Text = "Paypal eMail"
        '
        'tPaypalEmail
        '
        Me.tPaypalEmail.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tPaypalEmail.Location = New System.Drawing.Point(221, 368)
        Me.tPaypalEmail.Name = "tPaypalEmail"
        Me.tPaypalEmail.Size = New System.Drawing.Size(327, 21)
        Me.tPaypalEmail.TabIndex = 117
        '
        'bMoveDownPropertyForMenu
        '
        Me.bMoveDownPropertyForMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bMoveDownPropertyForMenu.Image = CType(resources.GetObject("bMoveDownPropertyForMenu.Image"), System.Drawing.Image)
        Me.bMoveDownPropertyForMenu.Location = New System.Drawing.Point(498, 328)
        Me.bMoveDownPropertyForMenu.Margin = New System.Windows.Forms.Padding(1)
        Me.bMoveDownPropertyForMenu.Name = "bMoveDownPropertyForMenu"
        Me.bMoveDownPropertyForMenu.Size = New System.Drawing.Size(28, 28)
        Me.bMoveDownPropertyForMenu.TabIndex = 115
        Me.bMoveDownPropertyForMenu.UseVisualStyleBackColor = True
        '
        'bMoveUpPropertyForMenu
        '
        Me.bMoveUpPropertyForMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bMoveUpPropertyForMenu.Image = CType(resources.GetObject("bMoveUpPropertyForMenu.Image"), System.Drawing.Image)
        Me.bMoveUpPropertyForMenu.Location = New System.Drawing.Point(498, 298)
        Me.bMoveUpPropertyForMenu.Margin = New System.Windows.Forms.Padding(1)
        Me.bMoveUpPropertyForMenu.Name = "bMoveUpPropertyForMenu"
        Me.bMoveUpPropertyForMenu.Size = New System.Drawing.Size(28, 28)
        Me.bMoveUpPropertyForMenu.TabIndex = 114
        Me.bMoveUpPropertyForMenu.UseVisualStyleBackColor = True
        '
        'listPropertiesForMenu
        '
        Me.listPropertiesForMenu.FormattingEnabled = True
        Me.listPropertiesForMenu.ItemHeight = 15
        Me.listPropertiesForMenu.Location = New System.Drawing.Point(221, 298)
        Me.listPropertiesForMenu.Name = "listPropertiesForMenu"
        Me.listPropertiesForMenu.Size = New System.Drawing.Size(273, 64)
        Me.listPropertiesForMenu.TabIndex = 113
        '
        'comboPropertiesForMenu
        '
        Me.comboPropertiesForMenu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPropertiesForMenu.FormattingEnabled = True
        Me.comboPropertiesForMenu.Location = New System.Drawing.Point(221, 265)
        Me.comboPropertiesForMenu.Name = "comboPropertiesForMenu"
        Me.comboPropertiesForMenu.Size = New System.Drawing.Size(273, 23)
        Me.comboPropertiesForMenu.Sorted = True
        Me.comboPropertiesForMenu.TabIndex = 112
        '
        'bRemovePropertyForMenu
        '
        Me.bRemovePropertyForMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bRemovePropertyForMenu.Image = CType(resources.GetObject("bRemovePropertyForMenu.Image"), System.Drawing.Image)
        Me.bRemovePropertyForMenu.Location = New System.Drawing.Point(189, 298)
        Me.bRemovePropertyForMenu.Margin = New System.Windows.Forms.Padding(1)
        Me.bRemovePropertyForMenu.Name = "bRemovePropertyForMenu"
        Me.bRemovePropertyForMenu.Size = New System.Drawing.Size(28, 28)
        Me.bRemovePropertyForMenu.TabIndex = 111
        Me.bRemovePropertyForMenu.UseVisualStyleBackColor = True
        '
        'bAddPropertyForMenu
        '
        Me.bAddPropertyForMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddPropertyForMenu.Image = CType(resources.GetObject("bAddPropertyForMenu.Image"), System.Drawing.Image)
        Me.bAddPropertyForMenu.Location = New System.Drawing.Point(520, 261)
        Me.bAddPropertyForMenu.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddPropertyForMenu.Name = "bAddPropertyForMenu"
        Me.bAddPropertyForMenu.Size = New System.Drawing.Size(28, 28)
        Me.bAddPropertyForMenu.TabIndex = 110
        Me.bAddPropertyForMenu.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(13, 268)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(194, 41)
        Me.Label8.TabIndex = 109
        Me.Label8.Text = "Properties for menu"
        '
        'comboProperties
        '
        Me.comboProperties.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboProperties.FormattingEnabled = True
        Me.comboProperties.Location = New System.Drawing.Point(221, 192)
        Me.comboProperties.Name = "comboProperties"
        Me.comboProperties.Size = New System.Drawing.Size(273, 23)
        Me.comboProperties.Sorted = True
        Me.comboProperties.TabIndex = 108
        '
        'bRemovePropertyToExclude
        '
        Me.bRemovePropertyToExclude.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bRemovePropertyToExclude.Image = CType(resources.GetObject("bRemovePropertyToExclude.Image"), System.Drawing.Image)
        Me.bRemovePropertyToExclude.Location = New System.Drawing.Point(189, 225)
        Me.bRemovePropertyToExclude.Margin = New System.Windows.Forms.Padding(1)
        Me.bRemovePropertyToExclude.Name = "bRemovePropertyToExclude"
        Me.bRemovePropertyToExclude.Size = New System.Drawing.Size(28, 28)
        Me.bRemovePropertyToExclude.TabIndex = 107
        Me.bRemovePropertyToExclude.UseVisualStyleBackColor = True
        '
        'bAddPropertyToExclude
        '
        Me.bAddPropertyToExclude.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddPropertyToExclude.Image = CType(resources.GetObject("bAddPropertyToExclude.Image"), System.Drawing.Image)
        Me.bAddPropertyToExclude.Location = New System.Drawing.Point(520, 188)
        Me.bAddPropertyToExclude.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddPropertyToExclude.Name = "bAddPropertyToExclude"
        Me.bAddPropertyToExclude.Size = New System.Drawing.Size(28, 28)
        Me.bAddPropertyToExclude.TabIndex = 106
        Me.bAddPropertyToExclude.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(13, 195)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(194, 41)
        Me.Label7.TabIndex = 104
        Me.Label7.Text = "Properties to exclude from sort"
        '
        'listPropertiesToExcludeFromSort
        '
        Me.listPropertiesToExcludeFromSort.FormattingEnabled = True
        Me.listPropertiesToExcludeFromSort.ItemHeight = 15
        Me.listPropertiesToExcludeFromSort.Location = New System.Drawing.Point(221, 225)
        Me.listPropertiesToExcludeFromSort.Name = "listPropertiesToExcludeFromSort"
        Me.listPropertiesToExcludeFromSort.Size = New System.Drawing.Size(273, 34)
        Me.listPropertiesToExcludeFromSort.Sorted = True
        Me.listPropertiesToExcludeFromSort.TabIndex = 102
        '
        'chEnableWebStats
        '
        Me.chEnableWebStats.AutoSize = True
        Me.chEnableWebStats.Location = New System.Drawing.Point(221, 170)
        Me.chEnableWebStats.Name = "chEnableWebStats"
        Me.chEnableWebStats.Size = New System.Drawing.Size(143, 19)
        Me.chEnableWebStats.TabIndex = 101
        Me.chEnableWebStats.Text = "Enable web statistics"
        Me.chEnableWebStats.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label6.Location = New System.Drawing.Point(13, 146)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 15)
        Me.Label6.TabIndex = 80
        Me.Label6.Text = "Pictures Copyright"
        '
        'tPicturesCopyright
        '
        Me.tPicturesCopyright.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tPicturesCopyright.Location = New System.Drawing.Point(221, 143)
        Me.tPicturesCopyright.Name = "tPicturesCopyright"
        Me.tPicturesCopyright.Size = New System.Drawing.Size(327, 21)
        Me.tPicturesCopyright.TabIndex = 81
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(170, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 15)
        Me.Label5.TabIndex = 79
        Me.Label5.Text = "http://"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(13, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 15)
        Me.Label3.TabIndex = 77
        Me.Label3.Text = "Orders eMail"
        '
        'tOrdersEmail
        '
        Me.tOrdersEmail.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tOrdersEmail.Location = New System.Drawing.Point(221, 30)
        Me.tOrdersEmail.Name = "tOrdersEmail"
        Me.tOrdersEmail.Size = New System.Drawing.Size(327, 21)
        Me.tOrdersEmail.TabIndex = 78
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(13, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 15)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "Base Address"
        '
        'tBaseAddress
        '
        Me.tBaseAddress.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tBaseAddress.Location = New System.Drawing.Point(221, 3)
        Me.tBaseAddress.Name = "tBaseAddress"
        Me.tBaseAddress.Size = New System.Drawing.Size(327, 21)
        Me.tBaseAddress.TabIndex = 76
        '
        'tRequireTrackingForOrdersOver
        '
        Me.tRequireTrackingForOrdersOver.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tRequireTrackingForOrdersOver.Location = New System.Drawing.Point(258, 116)
        Me.tRequireTrackingForOrdersOver.Name = "tRequireTrackingForOrdersOver"
        Me.tRequireTrackingForOrdersOver.Size = New System.Drawing.Size(75, 21)
        Me.tRequireTrackingForOrdersOver.TabIndex = 74
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(13, 119)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 15)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "Require tracking for orders over"
        '
        'tMaxProductsPerPage
        '
        Me.tMaxProductsPerPage.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tMaxProductsPerPage.Location = New System.Drawing.Point(258, 89)
        Me.tMaxProductsPerPage.Name = "tMaxProductsPerPage"
        Me.tMaxProductsPerPage.Size = New System.Drawing.Size(75, 21)
        Me.tMaxProductsPerPage.TabIndex = 72
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(13, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(166, 15)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "Maximum Products Per Page"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label65.Location = New System.Drawing.Point(3, 9)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(125, 15)
        Me.Label65.TabIndex = 63
        Me.Label65.Text = "Main Page File Name"
        Me.Label65.Visible = False
        '
        'tMainPageFileName
        '
        Me.tMainPageFileName.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tMainPageFileName.Location = New System.Drawing.Point(713, 12)
        Me.tMainPageFileName.Name = "tMainPageFileName"
        Me.tMainPageFileName.Size = New System.Drawing.Size(77, 21)
        Me.tMainPageFileName.TabIndex = 64
        Me.tMainPageFileName.Visible = False
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.AutoSize = True
        Me.FlowLayoutPanel6.BackgroundImage = My.Resources.Gradient
        Me.FlowLayoutPanel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel6.Controls.Add(Me.PictureBox5)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel6.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(0, 25)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(56, 518)
        Me.FlowLayoutPanel6.TabIndex = 67
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 0
        Me.PictureBox5.TabStop = False
        '
        'Panel50
        '
        Me.Panel50.BackgroundImage = My.Resources.Gradient_Blue
        Me.Panel50.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel50.Controls.Add(Me.Label71)
        Me.Panel50.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel50.Location = New System.Drawing.Point(0, 0)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(920, 25)
        Me.Panel50.TabIndex = 66
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label71.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(0, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(920, 25)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "Web Site Editor"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel51
        '
        Me.Panel51.BackgroundImage = My.Resources.Main_Grey
        Me.Panel51.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel51.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel51.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel51.Location = New System.Drawing.Point(0, 543)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(920, 70)
        Me.Panel51.TabIndex = 55
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel3.ColumnCount = 4
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.bCancel, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.bOK, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(920, 70)
        Me.TableLayoutPanel3.TabIndex = 31
        '
        'bCancel
        '
        Me.bCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.bCancel.BackColor = System.Drawing.SystemColors.Control
        Me.bCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Image = CType(resources.GetObject("bCancel.Image"), System.Drawing.Image)
        Me.bCancel.Location = New System.Drawing.Point(470, 5)
        Me.bCancel.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(60, 60)
        Me.bCancel.TabIndex = 1
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'bOK
        '
        Me.bOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.bOK.BackColor = System.Drawing.SystemColors.Control
        Me.bOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bOK.Image = CType(resources.GetObject("bOK.Image"), System.Drawing.Image)
        Me.bOK.Location = New System.Drawing.Point(390, 5)
        Me.bOK.Margin = New System.Windows.Forms.Padding(3, 0, 10, 0)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(60, 60)
        Me.bOK.TabIndex = 0
        Me.bOK.UseVisualStyleBackColor = True
        '
        'conWebSiteEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.FlowLayoutPanel6)
        Me.Controls.Add(Me.Panel50)
        Me.Controls.Add(Me.Panel51)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conWebSiteEditor"
        Me.Size = New System.Drawing.Size(920, 613)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel50.ResumeLayout(False)
        Me.Panel51.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel51 As System.Windows.Forms.Panel
    Friend WithEvents Panel50 As System.Windows.Forms.Panel
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tMainPageFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents tMaxProductsPerPage As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tRequireTrackingForOrdersOver As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tOrdersEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tBaseAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tPicturesCopyright As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents bCancel As Button
    Friend WithEvents bOK As Button
    Friend WithEvents chEnableWebStats As CheckBox
    Friend WithEvents listPropertiesToExcludeFromSort As ListBox
    Friend WithEvents Label7 As Label
    Friend WithEvents bRemovePropertyToExclude As Button
    Friend WithEvents bAddPropertyToExclude As Button
    Friend WithEvents comboProperties As DataCombo
    Friend WithEvents listPropertiesForMenu As ListBox
    Friend WithEvents comboPropertiesForMenu As DataCombo
    Friend WithEvents bRemovePropertyForMenu As Button
    Friend WithEvents bAddPropertyForMenu As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents bMoveDownPropertyForMenu As Button
    Friend WithEvents bMoveUpPropertyForMenu As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents tPaypalEmail As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents tInformationsRequestEmail As TextBox
    Friend WithEvents comboPaypalLanguageCode As ComboBox
    Friend WithEvents comboPaypalCurrency As ComboBox
    Friend WithEvents chMemberLoginActivated As CheckBox
End Class
