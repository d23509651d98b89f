Partial Class conPOSInvoice
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conPOSInvoice))
        Me.tCode = New System.Windows.Forms.TextBox()
        Me.panelTop = New System.Windows.Forms.Panel()
        Me.bAddGenericItem = New System.Windows.Forms.Button()
        Me.bProductSearch = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tID = New System.Windows.Forms.TextBox()
        Me.tQuantityToAdd = New System.Windows.Forms.TextBox()
        Me.comboTemplates = New CalleRex.DataCombo()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.comboLanguage = New CalleRex.DataCombo()
        Me.comboLocations = New CalleRex.DataCombo()
        Me.comboStores = New CalleRex.DataCombo()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.panelQuantity = New System.Windows.Forms.Panel()
        Me.panelDiscounts = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lDiscounts = New System.Windows.Forms.Label()
        Me.lTotalBeforeDiscounts = New System.Windows.Forms.Label()
        Me.flowBundles = New System.Windows.Forms.FlowLayoutPanel()
        Me.panelShipping = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lShipping = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lTotalBeforeShipping = New System.Windows.Forms.Label()
        Me.panelTotalBeforeTaxes = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lTotalBeforeTaxes = New System.Windows.Forms.Label()
        Me.panelTaxes = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.panelTotal = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lTotal = New System.Windows.Forms.Label()
        Me.panelPayments = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lChange = New System.Windows.Forms.Label()
        Me.lPaidAmount = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.tProductName = New System.Windows.Forms.TextBox()
        Me.comboPreviousFlowBundles = New System.Windows.Forms.ComboBox()
        Me.panelConfirm = New System.Windows.Forms.Panel()
        Me.bConfirmInvoice = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.flowInvoiceItems = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.flowAdditionnalInfos = New System.Windows.Forms.FlowLayoutPanel()
        Me.bAddPerson = New System.Windows.Forms.Button()
        Me.panelPerson = New System.Windows.Forms.Panel()
        Me.bRemovePerson = New System.Windows.Forms.Button()
        Me.lPersonName = New System.Windows.Forms.Label()
        Me.bShowPerson = New System.Windows.Forms.Button()
        Me.bAddShippingInfos = New System.Windows.Forms.Button()
        Me.panelShippingInfos = New System.Windows.Forms.Panel()
        Me.bEditShippingInfos = New System.Windows.Forms.Button()
        Me.bRemoveShippingInfos = New System.Windows.Forms.Button()
        Me.lShippingInfos = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.bPayments = New System.Windows.Forms.Button()
        Me.bDiscounts = New System.Windows.Forms.Button()
        Me.panelDeposit = New System.Windows.Forms.Panel()
        Me.bRemoveDeposit = New System.Windows.Forms.Button()
        Me.lDeposit = New System.Windows.Forms.Label()
        Me.bEditDeposit = New System.Windows.Forms.Button()
        Me.bAddDeposit = New System.Windows.Forms.Button()
        Me.bRefund = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chAutomaticallyUpdateDateTime = New System.Windows.Forms.CheckBox()
        Me.datetimeInvoiceDate = New System.Windows.Forms.DateTimePicker()
        Me.panelTop.SuspendLayout()
        Me.panelQuantity.SuspendLayout()
        Me.panelDiscounts.SuspendLayout()
        Me.panelShipping.SuspendLayout()
        Me.panelTotalBeforeTaxes.SuspendLayout()
        Me.panelTaxes.SuspendLayout()
        Me.panelTotal.SuspendLayout()
        Me.panelPayments.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.panelConfirm.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.flowAdditionnalInfos.SuspendLayout()
        Me.panelPerson.SuspendLayout()
        Me.panelShippingInfos.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.panelDeposit.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'tCode
        '
        Me.tCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCode.Location = New System.Drawing.Point(878, 5)
        Me.tCode.Name = "tCode"
        Me.tCode.Size = New System.Drawing.Size(122, 22)
        Me.tCode.TabIndex = 0
        Me.tCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'panelTop
        '
        Me.panelTop.BackColor = System.Drawing.Color.Transparent
        Me.panelTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panelTop.Controls.Add(Me.bAddGenericItem)
        Me.panelTop.Controls.Add(Me.bProductSearch)
        Me.panelTop.Controls.Add(Me.Label12)
        Me.panelTop.Controls.Add(Me.Label11)
        Me.panelTop.Controls.Add(Me.tID)
        Me.panelTop.Controls.Add(Me.tQuantityToAdd)
        Me.panelTop.Controls.Add(Me.comboTemplates)
        Me.panelTop.Controls.Add(Me.Label7)
        Me.panelTop.Controls.Add(Me.comboLanguage)
        Me.panelTop.Controls.Add(Me.tCode)
        Me.panelTop.Controls.Add(Me.comboLocations)
        Me.panelTop.Controls.Add(Me.comboStores)
        Me.panelTop.Controls.Add(Me.Label13)
        Me.panelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelTop.Location = New System.Drawing.Point(0, 3)
        Me.panelTop.Name = "panelTop"
        Me.panelTop.Size = New System.Drawing.Size(1003, 69)
        Me.panelTop.TabIndex = 29
        '
        'bAddGenericItem
        '
        Me.bAddGenericItem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bAddGenericItem.AutoSize = True
        Me.bAddGenericItem.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bAddGenericItem.BackColor = System.Drawing.SystemColors.Control
        Me.bAddGenericItem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bAddGenericItem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bAddGenericItem.Image = CType(resources.GetObject("bAddGenericItem.Image"), System.Drawing.Image)
        Me.bAddGenericItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bAddGenericItem.Location = New System.Drawing.Point(1, 34)
        Me.bAddGenericItem.Margin = New System.Windows.Forms.Padding(0, 0, 5, 3)
        Me.bAddGenericItem.Name = "bAddGenericItem"
        Me.bAddGenericItem.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.bAddGenericItem.Size = New System.Drawing.Size(76, 33)
        Me.bAddGenericItem.TabIndex = 77
        Me.bAddGenericItem.Text = "Item X"
        Me.bAddGenericItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bAddGenericItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bAddGenericItem.UseVisualStyleBackColor = True
        '
        'bProductSearch
        '
        Me.bProductSearch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bProductSearch.AutoSize = True
        Me.bProductSearch.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bProductSearch.BackColor = System.Drawing.SystemColors.Control
        Me.bProductSearch.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bProductSearch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bProductSearch.Image = CType(resources.GetObject("bProductSearch.Image"), System.Drawing.Image)
        Me.bProductSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bProductSearch.Location = New System.Drawing.Point(1, 0)
        Me.bProductSearch.Margin = New System.Windows.Forms.Padding(0, 0, 5, 3)
        Me.bProductSearch.Name = "bProductSearch"
        Me.bProductSearch.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.bProductSearch.Size = New System.Drawing.Size(66, 33)
        Me.bProductSearch.TabIndex = 9
        Me.bProductSearch.Text = "Item"
        Me.bProductSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bProductSearch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bProductSearch.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.Location = New System.Drawing.Point(822, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 18)
        Me.Label12.TabIndex = 75
        Me.Label12.Text = "ID"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(822, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 18)
        Me.Label11.TabIndex = 74
        Me.Label11.Text = "UPC"
        '
        'tID
        '
        Me.tID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tID.Location = New System.Drawing.Point(878, 34)
        Me.tID.Name = "tID"
        Me.tID.Size = New System.Drawing.Size(54, 22)
        Me.tID.TabIndex = 1
        '
        'tQuantityToAdd
        '
        Me.tQuantityToAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tQuantityToAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tQuantityToAdd.Location = New System.Drawing.Point(969, 34)
        Me.tQuantityToAdd.Name = "tQuantityToAdd"
        Me.tQuantityToAdd.Size = New System.Drawing.Size(31, 22)
        Me.tQuantityToAdd.TabIndex = 2
        Me.tQuantityToAdd.Text = "1"
        Me.tQuantityToAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'comboTemplates
        '
        Me.comboTemplates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboTemplates.FormattingEnabled = True
        Me.comboTemplates.Location = New System.Drawing.Point(331, 6)
        Me.comboTemplates.Name = "comboTemplates"
        Me.comboTemplates.Size = New System.Drawing.Size(200, 23)
        Me.comboTemplates.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(938, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 26)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "+"
        '
        'comboLanguage
        '
        Me.comboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboLanguage.FormattingEnabled = True
        Me.comboLanguage.Location = New System.Drawing.Point(125, 40)
        Me.comboLanguage.Name = "comboLanguage"
        Me.comboLanguage.Size = New System.Drawing.Size(200, 23)
        Me.comboLanguage.TabIndex = 12
        '
        'comboLocations
        '
        Me.comboLocations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboLocations.FormattingEnabled = True
        Me.comboLocations.Location = New System.Drawing.Point(125, 6)
        Me.comboLocations.MaxDropDownItems = 25
        Me.comboLocations.Name = "comboLocations"
        Me.comboLocations.Size = New System.Drawing.Size(200, 23)
        Me.comboLocations.Sorted = True
        Me.comboLocations.TabIndex = 11
        '
        'comboStores
        '
        Me.comboStores.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboStores.FormattingEnabled = True
        Me.comboStores.Location = New System.Drawing.Point(331, 40)
        Me.comboStores.Name = "comboStores"
        Me.comboStores.Size = New System.Drawing.Size(200, 23)
        Me.comboStores.Sorted = True
        Me.comboStores.TabIndex = 13
        Me.comboStores.Visible = False
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(862, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(17, 14)
        Me.Label13.TabIndex = 76
        Me.Label13.Text = "P"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'panelQuantity
        '
        Me.panelQuantity.BackColor = System.Drawing.Color.Transparent
        Me.panelQuantity.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panelQuantity.Controls.Add(Me.panelDiscounts)
        Me.panelQuantity.Controls.Add(Me.flowBundles)
        Me.panelQuantity.Controls.Add(Me.panelShipping)
        Me.panelQuantity.Controls.Add(Me.panelTotalBeforeTaxes)
        Me.panelQuantity.Controls.Add(Me.panelTaxes)
        Me.panelQuantity.Controls.Add(Me.panelTotal)
        Me.panelQuantity.Controls.Add(Me.panelPayments)
        Me.panelQuantity.Controls.Add(Me.Panel2)
        Me.panelQuantity.Controls.Add(Me.comboPreviousFlowBundles)
        Me.panelQuantity.Controls.Add(Me.panelConfirm)
        Me.panelQuantity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelQuantity.Location = New System.Drawing.Point(0, 0)
        Me.panelQuantity.MinimumSize = New System.Drawing.Size(180, 0)
        Me.panelQuantity.Name = "panelQuantity"
        Me.panelQuantity.Padding = New System.Windows.Forms.Padding(5)
        Me.panelQuantity.Size = New System.Drawing.Size(219, 525)
        Me.panelQuantity.TabIndex = 69
        '
        'panelDiscounts
        '
        Me.panelDiscounts.AutoSize = True
        Me.panelDiscounts.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelDiscounts.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.panelDiscounts.Controls.Add(Me.Label6)
        Me.panelDiscounts.Controls.Add(Me.Label16)
        Me.panelDiscounts.Controls.Add(Me.lDiscounts)
        Me.panelDiscounts.Controls.Add(Me.lTotalBeforeDiscounts)
        Me.panelDiscounts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelDiscounts.Location = New System.Drawing.Point(5, 306)
        Me.panelDiscounts.Name = "panelDiscounts"
        Me.panelDiscounts.Size = New System.Drawing.Size(209, 37)
        Me.panelDiscounts.TabIndex = 78
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(69, 17)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Sub-Total"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(0, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(79, 18)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "Discounts"
        '
        'lDiscounts
        '
        Me.lDiscounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lDiscounts.BackColor = System.Drawing.Color.Transparent
        Me.lDiscounts.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDiscounts.Location = New System.Drawing.Point(57, 18)
        Me.lDiscounts.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lDiscounts.Name = "lDiscounts"
        Me.lDiscounts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lDiscounts.Size = New System.Drawing.Size(151, 19)
        Me.lDiscounts.TabIndex = 4
        Me.lDiscounts.Text = "lDiscounts"
        Me.lDiscounts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lTotalBeforeDiscounts
        '
        Me.lTotalBeforeDiscounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lTotalBeforeDiscounts.BackColor = System.Drawing.Color.Transparent
        Me.lTotalBeforeDiscounts.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTotalBeforeDiscounts.Location = New System.Drawing.Point(36, -1)
        Me.lTotalBeforeDiscounts.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lTotalBeforeDiscounts.Name = "lTotalBeforeDiscounts"
        Me.lTotalBeforeDiscounts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lTotalBeforeDiscounts.Size = New System.Drawing.Size(172, 19)
        Me.lTotalBeforeDiscounts.TabIndex = 4
        Me.lTotalBeforeDiscounts.Text = "lTotalBeforeDiscounts"
        Me.lTotalBeforeDiscounts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'flowBundles
        '
        Me.flowBundles.AutoScroll = True
        Me.flowBundles.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flowBundles.BackColor = System.Drawing.SystemColors.Control
        Me.flowBundles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flowBundles.Location = New System.Drawing.Point(5, 70)
        Me.flowBundles.Name = "flowBundles"
        Me.flowBundles.Size = New System.Drawing.Size(209, 273)
        Me.flowBundles.TabIndex = 71
        '
        'panelShipping
        '
        Me.panelShipping.AutoSize = True
        Me.panelShipping.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelShipping.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.panelShipping.Controls.Add(Me.Label9)
        Me.panelShipping.Controls.Add(Me.lShipping)
        Me.panelShipping.Controls.Add(Me.Label10)
        Me.panelShipping.Controls.Add(Me.lTotalBeforeShipping)
        Me.panelShipping.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelShipping.Location = New System.Drawing.Point(5, 343)
        Me.panelShipping.Name = "panelShipping"
        Me.panelShipping.Size = New System.Drawing.Size(209, 37)
        Me.panelShipping.TabIndex = 73
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(0, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(71, 18)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Shipping"
        '
        'lShipping
        '
        Me.lShipping.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lShipping.BackColor = System.Drawing.Color.Transparent
        Me.lShipping.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lShipping.Location = New System.Drawing.Point(57, 18)
        Me.lShipping.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lShipping.Name = "lShipping"
        Me.lShipping.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lShipping.Size = New System.Drawing.Size(151, 19)
        Me.lShipping.TabIndex = 4
        Me.lShipping.Text = "lShipping"
        Me.lShipping.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(69, 17)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Sub-Total"
        '
        'lTotalBeforeShipping
        '
        Me.lTotalBeforeShipping.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lTotalBeforeShipping.BackColor = System.Drawing.Color.Transparent
        Me.lTotalBeforeShipping.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTotalBeforeShipping.Location = New System.Drawing.Point(36, -1)
        Me.lTotalBeforeShipping.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lTotalBeforeShipping.Name = "lTotalBeforeShipping"
        Me.lTotalBeforeShipping.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lTotalBeforeShipping.Size = New System.Drawing.Size(172, 19)
        Me.lTotalBeforeShipping.TabIndex = 4
        Me.lTotalBeforeShipping.Text = "lTotalBeforeShipping"
        Me.lTotalBeforeShipping.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panelTotalBeforeTaxes
        '
        Me.panelTotalBeforeTaxes.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.panelTotalBeforeTaxes.Controls.Add(Me.Label4)
        Me.panelTotalBeforeTaxes.Controls.Add(Me.lTotalBeforeTaxes)
        Me.panelTotalBeforeTaxes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelTotalBeforeTaxes.Location = New System.Drawing.Point(5, 380)
        Me.panelTotalBeforeTaxes.Name = "panelTotalBeforeTaxes"
        Me.panelTotalBeforeTaxes.Size = New System.Drawing.Size(209, 20)
        Me.panelTotalBeforeTaxes.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(69, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Sub-Total"
        '
        'lTotalBeforeTaxes
        '
        Me.lTotalBeforeTaxes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lTotalBeforeTaxes.BackColor = System.Drawing.Color.Transparent
        Me.lTotalBeforeTaxes.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTotalBeforeTaxes.Location = New System.Drawing.Point(57, 0)
        Me.lTotalBeforeTaxes.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lTotalBeforeTaxes.Name = "lTotalBeforeTaxes"
        Me.lTotalBeforeTaxes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lTotalBeforeTaxes.Size = New System.Drawing.Size(151, 19)
        Me.lTotalBeforeTaxes.TabIndex = 4
        Me.lTotalBeforeTaxes.Text = "lTotalBeforeTaxes"
        Me.lTotalBeforeTaxes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panelTaxes
        '
        Me.panelTaxes.AutoSize = True
        Me.panelTaxes.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelTaxes.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.panelTaxes.Controls.Add(Me.Label8)
        Me.panelTaxes.Controls.Add(Me.Label14)
        Me.panelTaxes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelTaxes.Location = New System.Drawing.Point(5, 400)
        Me.panelTaxes.Name = "panelTaxes"
        Me.panelTaxes.Size = New System.Drawing.Size(209, 19)
        Me.panelTaxes.TabIndex = 75
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(33, 18)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Tax"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(89, 0)
        Me.Label14.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(119, 19)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Label14"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panelTotal
        '
        Me.panelTotal.AutoSize = True
        Me.panelTotal.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.panelTotal.Controls.Add(Me.Label1)
        Me.panelTotal.Controls.Add(Me.lTotal)
        Me.panelTotal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelTotal.Location = New System.Drawing.Point(5, 419)
        Me.panelTotal.Name = "panelTotal"
        Me.panelTotal.Size = New System.Drawing.Size(209, 19)
        Me.panelTotal.TabIndex = 76
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(43, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Total"
        '
        'lTotal
        '
        Me.lTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lTotal.BackColor = System.Drawing.Color.Transparent
        Me.lTotal.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTotal.Location = New System.Drawing.Point(60, 0)
        Me.lTotal.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lTotal.Name = "lTotal"
        Me.lTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lTotal.Size = New System.Drawing.Size(148, 19)
        Me.lTotal.TabIndex = 3
        Me.lTotal.Text = "ltotal"
        Me.lTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panelPayments
        '
        Me.panelPayments.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.panelPayments.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panelPayments.Controls.Add(Me.Label3)
        Me.panelPayments.Controls.Add(Me.Label2)
        Me.panelPayments.Controls.Add(Me.lChange)
        Me.panelPayments.Controls.Add(Me.lPaidAmount)
        Me.panelPayments.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelPayments.Location = New System.Drawing.Point(5, 438)
        Me.panelPayments.Name = "panelPayments"
        Me.panelPayments.Size = New System.Drawing.Size(209, 42)
        Me.panelPayments.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(63, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Change"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(86, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Payment(s)"
        '
        'lChange
        '
        Me.lChange.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lChange.BackColor = System.Drawing.Color.Transparent
        Me.lChange.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lChange.Location = New System.Drawing.Point(108, 21)
        Me.lChange.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lChange.Name = "lChange"
        Me.lChange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lChange.Size = New System.Drawing.Size(100, 19)
        Me.lChange.TabIndex = 5
        Me.lChange.Text = "lChange"
        Me.lChange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lPaidAmount
        '
        Me.lPaidAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lPaidAmount.BackColor = System.Drawing.Color.Transparent
        Me.lPaidAmount.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPaidAmount.Location = New System.Drawing.Point(108, 2)
        Me.lPaidAmount.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lPaidAmount.Name = "lPaidAmount"
        Me.lPaidAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lPaidAmount.Size = New System.Drawing.Size(100, 19)
        Me.lPaidAmount.TabIndex = 4
        Me.lPaidAmount.Text = "lPaidAmount"
        Me.lPaidAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.tProductName)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(5, 28)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.Panel2.Size = New System.Drawing.Size(209, 42)
        Me.Panel2.TabIndex = 72
        '
        'tProductName
        '
        Me.tProductName.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tProductName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tProductName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tProductName.Location = New System.Drawing.Point(0, 5)
        Me.tProductName.Multiline = True
        Me.tProductName.Name = "tProductName"
        Me.tProductName.ReadOnly = True
        Me.tProductName.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tProductName.Size = New System.Drawing.Size(209, 32)
        Me.tProductName.TabIndex = 6
        Me.tProductName.Text = "sdfsdf" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sdfsdff" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sdfw3"
        '
        'comboPreviousFlowBundles
        '
        Me.comboPreviousFlowBundles.Dock = System.Windows.Forms.DockStyle.Top
        Me.comboPreviousFlowBundles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPreviousFlowBundles.FormattingEnabled = True
        Me.comboPreviousFlowBundles.Location = New System.Drawing.Point(5, 5)
        Me.comboPreviousFlowBundles.MaxDropDownItems = 20
        Me.comboPreviousFlowBundles.Name = "comboPreviousFlowBundles"
        Me.comboPreviousFlowBundles.Size = New System.Drawing.Size(209, 23)
        Me.comboPreviousFlowBundles.TabIndex = 5
        '
        'panelConfirm
        '
        Me.panelConfirm.BackColor = System.Drawing.Color.Transparent
        Me.panelConfirm.Controls.Add(Me.bConfirmInvoice)
        Me.panelConfirm.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelConfirm.Location = New System.Drawing.Point(5, 480)
        Me.panelConfirm.Name = "panelConfirm"
        Me.panelConfirm.Padding = New System.Windows.Forms.Padding(5)
        Me.panelConfirm.Size = New System.Drawing.Size(209, 40)
        Me.panelConfirm.TabIndex = 77
        '
        'bConfirmInvoice
        '
        Me.bConfirmInvoice.BackColor = System.Drawing.SystemColors.Control
        Me.bConfirmInvoice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bConfirmInvoice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bConfirmInvoice.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bConfirmInvoice.Image = CType(resources.GetObject("bConfirmInvoice.Image"), System.Drawing.Image)
        Me.bConfirmInvoice.Location = New System.Drawing.Point(5, 5)
        Me.bConfirmInvoice.Name = "bConfirmInvoice"
        Me.bConfirmInvoice.Size = New System.Drawing.Size(199, 30)
        Me.bConfirmInvoice.TabIndex = 4
        Me.bConfirmInvoice.Text = "Confirm"
        Me.bConfirmInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bConfirmInvoice.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bConfirmInvoice.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 72)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.flowInvoiceItems)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.flowAdditionnalInfos)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel4)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(0, 5, 5, 5)
        Me.SplitContainer1.Panel1MinSize = 525
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.panelQuantity)
        Me.SplitContainer1.Panel2MinSize = 175
        Me.SplitContainer1.Size = New System.Drawing.Size(1003, 525)
        Me.SplitContainer1.SplitterDistance = 779
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 70
        '
        'flowInvoiceItems
        '
        Me.flowInvoiceItems.AutoScroll = True
        Me.flowInvoiceItems.BackColor = System.Drawing.Color.Gray
        Me.flowInvoiceItems.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flowInvoiceItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flowInvoiceItems.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowInvoiceItems.Location = New System.Drawing.Point(0, 46)
        Me.flowInvoiceItems.Name = "flowInvoiceItems"
        Me.flowInvoiceItems.Size = New System.Drawing.Size(774, 436)
        Me.flowInvoiceItems.TabIndex = 15
        Me.flowInvoiceItems.WrapContents = False
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 41)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(774, 5)
        Me.Panel1.TabIndex = 19
        '
        'flowAdditionnalInfos
        '
        Me.flowAdditionnalInfos.AutoScroll = True
        Me.flowAdditionnalInfos.AutoSize = True
        Me.flowAdditionnalInfos.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flowAdditionnalInfos.Controls.Add(Me.bAddPerson)
        Me.flowAdditionnalInfos.Controls.Add(Me.panelPerson)
        Me.flowAdditionnalInfos.Controls.Add(Me.bAddShippingInfos)
        Me.flowAdditionnalInfos.Controls.Add(Me.panelShippingInfos)
        Me.flowAdditionnalInfos.Dock = System.Windows.Forms.DockStyle.Top
        Me.flowAdditionnalInfos.Location = New System.Drawing.Point(0, 5)
        Me.flowAdditionnalInfos.Name = "flowAdditionnalInfos"
        Me.flowAdditionnalInfos.Size = New System.Drawing.Size(774, 36)
        Me.flowAdditionnalInfos.TabIndex = 18
        Me.flowAdditionnalInfos.WrapContents = False
        '
        'bAddPerson
        '
        Me.bAddPerson.AutoSize = True
        Me.bAddPerson.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bAddPerson.BackColor = System.Drawing.SystemColors.Control
        Me.bAddPerson.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddPerson.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bAddPerson.Image = CType(resources.GetObject("bAddPerson.Image"), System.Drawing.Image)
        Me.bAddPerson.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bAddPerson.Location = New System.Drawing.Point(0, 0)
        Me.bAddPerson.Margin = New System.Windows.Forms.Padding(0, 0, 5, 3)
        Me.bAddPerson.Name = "bAddPerson"
        Me.bAddPerson.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.bAddPerson.Size = New System.Drawing.Size(82, 33)
        Me.bAddPerson.TabIndex = 10
        Me.bAddPerson.Text = "Person"
        Me.bAddPerson.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bAddPerson.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bAddPerson.UseVisualStyleBackColor = True
        '
        'panelPerson
        '
        Me.panelPerson.AutoSize = True
        Me.panelPerson.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelPerson.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.panelPerson.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panelPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelPerson.Controls.Add(Me.bRemovePerson)
        Me.panelPerson.Controls.Add(Me.lPersonName)
        Me.panelPerson.Controls.Add(Me.bShowPerson)
        Me.panelPerson.Location = New System.Drawing.Point(87, 1)
        Me.panelPerson.Margin = New System.Windows.Forms.Padding(0, 1, 5, 3)
        Me.panelPerson.Name = "panelPerson"
        Me.panelPerson.Padding = New System.Windows.Forms.Padding(2, 0, 0, 2)
        Me.panelPerson.Size = New System.Drawing.Size(148, 32)
        Me.panelPerson.TabIndex = 17
        '
        'bRemovePerson
        '
        Me.bRemovePerson.BackColor = System.Drawing.SystemColors.Control
        Me.bRemovePerson.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bRemovePerson.Image = CType(resources.GetObject("bRemovePerson.Image"), System.Drawing.Image)
        Me.bRemovePerson.Location = New System.Drawing.Point(2, 2)
        Me.bRemovePerson.Margin = New System.Windows.Forms.Padding(0)
        Me.bRemovePerson.Name = "bRemovePerson"
        Me.bRemovePerson.Size = New System.Drawing.Size(26, 26)
        Me.bRemovePerson.TabIndex = 65
        Me.bRemovePerson.UseVisualStyleBackColor = False
        '
        'lPersonName
        '
        Me.lPersonName.AutoSize = True
        Me.lPersonName.BackColor = System.Drawing.Color.Transparent
        Me.lPersonName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPersonName.Location = New System.Drawing.Point(59, 8)
        Me.lPersonName.Name = "lPersonName"
        Me.lPersonName.Size = New System.Drawing.Size(84, 15)
        Me.lPersonName.TabIndex = 16
        Me.lPersonName.Text = "lPersonName"
        Me.lPersonName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bShowPerson
        '
        Me.bShowPerson.BackColor = System.Drawing.SystemColors.Control
        Me.bShowPerson.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowPerson.Image = CType(resources.GetObject("bShowPerson.Image"), System.Drawing.Image)
        Me.bShowPerson.Location = New System.Drawing.Point(30, 2)
        Me.bShowPerson.Margin = New System.Windows.Forms.Padding(0)
        Me.bShowPerson.Name = "bShowPerson"
        Me.bShowPerson.Size = New System.Drawing.Size(26, 26)
        Me.bShowPerson.TabIndex = 64
        Me.bShowPerson.UseVisualStyleBackColor = False
        '
        'bAddShippingInfos
        '
        Me.bAddShippingInfos.AutoSize = True
        Me.bAddShippingInfos.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bAddShippingInfos.BackColor = System.Drawing.SystemColors.Control
        Me.bAddShippingInfos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddShippingInfos.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bAddShippingInfos.Image = CType(resources.GetObject("bAddShippingInfos.Image"), System.Drawing.Image)
        Me.bAddShippingInfos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bAddShippingInfos.Location = New System.Drawing.Point(240, 0)
        Me.bAddShippingInfos.Margin = New System.Windows.Forms.Padding(0, 0, 5, 3)
        Me.bAddShippingInfos.Name = "bAddShippingInfos"
        Me.bAddShippingInfos.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.bAddShippingInfos.Size = New System.Drawing.Size(91, 33)
        Me.bAddShippingInfos.TabIndex = 9
        Me.bAddShippingInfos.Text = "Shipping"
        Me.bAddShippingInfos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bAddShippingInfos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bAddShippingInfos.UseVisualStyleBackColor = True
        '
        'panelShippingInfos
        '
        Me.panelShippingInfos.AutoSize = True
        Me.panelShippingInfos.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelShippingInfos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.panelShippingInfos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panelShippingInfos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelShippingInfos.Controls.Add(Me.bEditShippingInfos)
        Me.panelShippingInfos.Controls.Add(Me.bRemoveShippingInfos)
        Me.panelShippingInfos.Controls.Add(Me.lShippingInfos)
        Me.panelShippingInfos.Location = New System.Drawing.Point(336, 1)
        Me.panelShippingInfos.Margin = New System.Windows.Forms.Padding(0, 1, 5, 3)
        Me.panelShippingInfos.Name = "panelShippingInfos"
        Me.panelShippingInfos.Padding = New System.Windows.Forms.Padding(2, 0, 0, 2)
        Me.panelShippingInfos.Size = New System.Drawing.Size(150, 32)
        Me.panelShippingInfos.TabIndex = 19
        '
        'bEditShippingInfos
        '
        Me.bEditShippingInfos.BackColor = System.Drawing.SystemColors.Control
        Me.bEditShippingInfos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEditShippingInfos.Image = CType(resources.GetObject("bEditShippingInfos.Image"), System.Drawing.Image)
        Me.bEditShippingInfos.Location = New System.Drawing.Point(30, 2)
        Me.bEditShippingInfos.Margin = New System.Windows.Forms.Padding(0)
        Me.bEditShippingInfos.Name = "bEditShippingInfos"
        Me.bEditShippingInfos.Size = New System.Drawing.Size(26, 26)
        Me.bEditShippingInfos.TabIndex = 66
        Me.bEditShippingInfos.UseVisualStyleBackColor = False
        '
        'bRemoveShippingInfos
        '
        Me.bRemoveShippingInfos.BackColor = System.Drawing.SystemColors.Control
        Me.bRemoveShippingInfos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bRemoveShippingInfos.Image = CType(resources.GetObject("bRemoveShippingInfos.Image"), System.Drawing.Image)
        Me.bRemoveShippingInfos.Location = New System.Drawing.Point(2, 2)
        Me.bRemoveShippingInfos.Margin = New System.Windows.Forms.Padding(0)
        Me.bRemoveShippingInfos.Name = "bRemoveShippingInfos"
        Me.bRemoveShippingInfos.Size = New System.Drawing.Size(26, 26)
        Me.bRemoveShippingInfos.TabIndex = 65
        Me.bRemoveShippingInfos.UseVisualStyleBackColor = False
        '
        'lShippingInfos
        '
        Me.lShippingInfos.AutoSize = True
        Me.lShippingInfos.BackColor = System.Drawing.Color.Transparent
        Me.lShippingInfos.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lShippingInfos.Location = New System.Drawing.Point(59, 7)
        Me.lShippingInfos.Name = "lShippingInfos"
        Me.lShippingInfos.Size = New System.Drawing.Size(86, 15)
        Me.lShippingInfos.TabIndex = 16
        Me.lShippingInfos.Text = "lShippingInfos"
        Me.lShippingInfos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel4.Controls.Add(Me.Panel3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 482)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Panel4.Size = New System.Drawing.Size(774, 38)
        Me.Panel4.TabIndex = 1
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.bPayments)
        Me.FlowLayoutPanel1.Controls.Add(Me.bDiscounts)
        Me.FlowLayoutPanel1.Controls.Add(Me.panelDeposit)
        Me.FlowLayoutPanel1.Controls.Add(Me.bAddDeposit)
        Me.FlowLayoutPanel1.Controls.Add(Me.bRefund)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(221, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(553, 35)
        Me.FlowLayoutPanel1.TabIndex = 9
        '
        'bPayments
        '
        Me.bPayments.AutoSize = True
        Me.bPayments.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bPayments.BackColor = System.Drawing.SystemColors.Control
        Me.bPayments.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bPayments.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bPayments.Image = CType(resources.GetObject("bPayments.Image"), System.Drawing.Image)
        Me.bPayments.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bPayments.Location = New System.Drawing.Point(456, 0)
        Me.bPayments.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.bPayments.Name = "bPayments"
        Me.bPayments.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.bPayments.Size = New System.Drawing.Size(97, 33)
        Me.bPayments.TabIndex = 3
        Me.bPayments.Text = "Payments"
        Me.bPayments.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bPayments.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bPayments.UseVisualStyleBackColor = True
        '
        'bDiscounts
        '
        Me.bDiscounts.AutoSize = True
        Me.bDiscounts.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bDiscounts.BackColor = System.Drawing.SystemColors.Control
        Me.bDiscounts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bDiscounts.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bDiscounts.Image = CType(resources.GetObject("bDiscounts.Image"), System.Drawing.Image)
        Me.bDiscounts.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bDiscounts.Location = New System.Drawing.Point(353, 0)
        Me.bDiscounts.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.bDiscounts.Name = "bDiscounts"
        Me.bDiscounts.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.bDiscounts.Size = New System.Drawing.Size(98, 33)
        Me.bDiscounts.TabIndex = 4
        Me.bDiscounts.Text = "Discounts"
        Me.bDiscounts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bDiscounts.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bDiscounts.UseVisualStyleBackColor = True
        '
        'panelDeposit
        '
        Me.panelDeposit.AutoSize = True
        Me.panelDeposit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelDeposit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.panelDeposit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panelDeposit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelDeposit.Controls.Add(Me.bRemoveDeposit)
        Me.panelDeposit.Controls.Add(Me.lDeposit)
        Me.panelDeposit.Controls.Add(Me.bEditDeposit)
        Me.panelDeposit.Location = New System.Drawing.Point(231, 1)
        Me.panelDeposit.Margin = New System.Windows.Forms.Padding(5, 1, 0, 0)
        Me.panelDeposit.Name = "panelDeposit"
        Me.panelDeposit.Padding = New System.Windows.Forms.Padding(2, 0, 0, 2)
        Me.panelDeposit.Size = New System.Drawing.Size(117, 32)
        Me.panelDeposit.TabIndex = 18
        '
        'bRemoveDeposit
        '
        Me.bRemoveDeposit.BackColor = System.Drawing.SystemColors.Control
        Me.bRemoveDeposit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bRemoveDeposit.Image = CType(resources.GetObject("bRemoveDeposit.Image"), System.Drawing.Image)
        Me.bRemoveDeposit.Location = New System.Drawing.Point(2, 2)
        Me.bRemoveDeposit.Margin = New System.Windows.Forms.Padding(0)
        Me.bRemoveDeposit.Name = "bRemoveDeposit"
        Me.bRemoveDeposit.Size = New System.Drawing.Size(26, 26)
        Me.bRemoveDeposit.TabIndex = 65
        Me.bRemoveDeposit.UseVisualStyleBackColor = False
        '
        'lDeposit
        '
        Me.lDeposit.AutoSize = True
        Me.lDeposit.BackColor = System.Drawing.Color.Transparent
        Me.lDeposit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDeposit.Location = New System.Drawing.Point(59, 8)
        Me.lDeposit.Name = "lDeposit"
        Me.lDeposit.Size = New System.Drawing.Size(53, 15)
        Me.lDeposit.TabIndex = 16
        Me.lDeposit.Text = "lDeposit"
        Me.lDeposit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bEditDeposit
        '
        Me.bEditDeposit.BackColor = System.Drawing.SystemColors.Control
        Me.bEditDeposit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEditDeposit.Image = CType(resources.GetObject("bEditDeposit.Image"), System.Drawing.Image)
        Me.bEditDeposit.Location = New System.Drawing.Point(30, 2)
        Me.bEditDeposit.Margin = New System.Windows.Forms.Padding(0)
        Me.bEditDeposit.Name = "bEditDeposit"
        Me.bEditDeposit.Size = New System.Drawing.Size(26, 26)
        Me.bEditDeposit.TabIndex = 64
        Me.bEditDeposit.UseVisualStyleBackColor = False
        '
        'bAddDeposit
        '
        Me.bAddDeposit.AutoSize = True
        Me.bAddDeposit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bAddDeposit.BackColor = System.Drawing.SystemColors.Control
        Me.bAddDeposit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddDeposit.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bAddDeposit.Image = CType(resources.GetObject("bAddDeposit.Image"), System.Drawing.Image)
        Me.bAddDeposit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bAddDeposit.Location = New System.Drawing.Point(141, 0)
        Me.bAddDeposit.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.bAddDeposit.Name = "bAddDeposit"
        Me.bAddDeposit.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.bAddDeposit.Size = New System.Drawing.Size(85, 33)
        Me.bAddDeposit.TabIndex = 5
        Me.bAddDeposit.Text = "Deposit"
        Me.bAddDeposit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bAddDeposit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bAddDeposit.UseVisualStyleBackColor = True
        '
        'bRefund
        '
        Me.bRefund.AutoSize = True
        Me.bRefund.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bRefund.BackColor = System.Drawing.SystemColors.Control
        Me.bRefund.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bRefund.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bRefund.Image = CType(resources.GetObject("bRefund.Image"), System.Drawing.Image)
        Me.bRefund.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bRefund.Location = New System.Drawing.Point(54, 0)
        Me.bRefund.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.bRefund.Name = "bRefund"
        Me.bRefund.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.bRefund.Size = New System.Drawing.Size(82, 33)
        Me.bRefund.TabIndex = 19
        Me.bRefund.Text = "Refund"
        Me.bRefund.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bRefund.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bRefund.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chAutomaticallyUpdateDateTime)
        Me.Panel3.Controls.Add(Me.datetimeInvoiceDate)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(221, 35)
        Me.Panel3.TabIndex = 77
        '
        'chAutomaticallyUpdateDateTime
        '
        Me.chAutomaticallyUpdateDateTime.AutoSize = True
        Me.chAutomaticallyUpdateDateTime.Checked = True
        Me.chAutomaticallyUpdateDateTime.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chAutomaticallyUpdateDateTime.Location = New System.Drawing.Point(1, 10)
        Me.chAutomaticallyUpdateDateTime.Name = "chAutomaticallyUpdateDateTime"
        Me.chAutomaticallyUpdateDateTime.Size = New System.Drawing.Size(15, 14)
        Me.chAutomaticallyUpdateDateTime.TabIndex = 7
        Me.chAutomaticallyUpdateDateTime.UseVisualStyleBackColor = True
        '
        'datetimeInvoiceDate
        '
        Me.datetimeInvoiceDate.CustomFormat = "yyyy-MM-dd HH:mm:ss (ddd)"
        Me.datetimeInvoiceDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datetimeInvoiceDate.Location = New System.Drawing.Point(22, 6)
        Me.datetimeInvoiceDate.Name = "datetimeInvoiceDate"
        Me.datetimeInvoiceDate.Size = New System.Drawing.Size(197, 21)
        Me.datetimeInvoiceDate.TabIndex = 8
        '
        'conPOSInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.panelTop)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conPOSInvoice"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(1003, 597)
        Me.panelTop.ResumeLayout(False)
        Me.panelTop.PerformLayout()
        Me.panelQuantity.ResumeLayout(False)
        Me.panelQuantity.PerformLayout()
        Me.panelDiscounts.ResumeLayout(False)
        Me.panelDiscounts.PerformLayout()
        Me.panelShipping.ResumeLayout(False)
        Me.panelShipping.PerformLayout()
        Me.panelTotalBeforeTaxes.ResumeLayout(False)
        Me.panelTotalBeforeTaxes.PerformLayout()
        Me.panelTaxes.ResumeLayout(False)
        Me.panelTaxes.PerformLayout()
        Me.panelTotal.ResumeLayout(False)
        Me.panelTotal.PerformLayout()
        Me.panelPayments.ResumeLayout(False)
        Me.panelPayments.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.panelConfirm.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.flowAdditionnalInfos.ResumeLayout(False)
        Me.flowAdditionnalInfos.PerformLayout()
        Me.panelPerson.ResumeLayout(False)
        Me.panelPerson.PerformLayout()
        Me.panelShippingInfos.ResumeLayout(False)
        Me.panelShippingInfos.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.panelDeposit.ResumeLayout(False)
        Me.panelDeposit.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
