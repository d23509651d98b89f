<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fHolder
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fHolder))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.picAddressHome = New System.Windows.Forms.PictureBox()
        Me.picAddressShipping = New System.Windows.Forms.PictureBox()
        Me.picAddressInvoice = New System.Windows.Forms.PictureBox()
        Me.PicGradientBlue = New System.Windows.Forms.PictureBox()
        Me.PicGradientGrey = New System.Windows.Forms.PictureBox()
        Me.bPerson = New System.Windows.Forms.Button()
        Me.bInventory = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.picZoom = New System.Windows.Forms.PictureBox()
        Me.picRemove = New System.Windows.Forms.PictureBox()
        Me.picBasket = New System.Windows.Forms.PictureBox()
        Me.picZoomShadow = New System.Windows.Forms.PictureBox()
        Me.picPerson = New System.Windows.Forms.PictureBox()
        Me.picPersonShadow = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.picPhone = New System.Windows.Forms.PictureBox()
        Me.picEdit = New System.Windows.Forms.PictureBox()
        Me.picEditModeChecked = New System.Windows.Forms.PictureBox()
        Me.picEditModeUnchecked = New System.Windows.Forms.PictureBox()
        Me.picSendEmail = New System.Windows.Forms.PictureBox()
        Me.picWebSite = New System.Windows.Forms.PictureBox()
        Me.picAdd = New System.Windows.Forms.PictureBox()
        Me.PicGridButton = New System.Windows.Forms.PictureBox()
        Me.picZoomShadowDisabled = New System.Windows.Forms.PictureBox()
        Me.picWhiteSquare = New System.Windows.Forms.PictureBox()
        Me.picShipment25 = New System.Windows.Forms.PictureBox()
        Me.picInvoice25 = New System.Windows.Forms.PictureBox()
        Me.picShipmentAndInvoice25 = New System.Windows.Forms.PictureBox()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picRemove25 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.picActionAddStore = New System.Windows.Forms.PictureBox()
        Me.picActionCancel = New System.Windows.Forms.PictureBox()
        Me.picActionAddSalesRep = New System.Windows.Forms.PictureBox()
        Me.picActionRemoveItemFromBasket = New System.Windows.Forms.PictureBox()
        Me.picActionShow = New System.Windows.Forms.PictureBox()
        Me.picStore = New System.Windows.Forms.PictureBox()
        Me.picSalesRep = New System.Windows.Forms.PictureBox()
        Me.picAddToGroup = New System.Windows.Forms.PictureBox()
        Me.picFile = New System.Windows.Forms.PictureBox()
        Me.picProduct = New System.Windows.Forms.PictureBox()
        Me.picToggle = New System.Windows.Forms.PictureBox()
        Me.ilButtonPictures50 = New System.Windows.Forms.ImageList(Me.components)
        Me.ilButtonPictures25 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabCloseImages = New System.Windows.Forms.ImageList(Me.components)
        Me.picAddToInvoice = New System.Windows.Forms.PictureBox()
        Me.picMoveUp = New System.Windows.Forms.PictureBox()
        Me.picMoveDown = New System.Windows.Forms.PictureBox()
        Me.bActionButton = New CalleRex.DataButton()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picAddressHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddressShipping, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddressInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGradientBlue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGradientGrey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBasket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picZoomShadow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPerson, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPersonShadow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEditModeChecked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEditModeUnchecked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSendEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWebSite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicGridButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picZoomShadowDisabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWhiteSquare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShipment25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInvoice25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShipmentAndInvoice25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemove25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picActionAddStore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picActionCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picActionAddSalesRep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picActionRemoveItemFromBasket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picActionShow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSalesRep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddToGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picToggle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddToInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMoveUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMoveDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.picAddressHome)
        Me.GroupBox1.Controls.Add(Me.picAddressShipping)
        Me.GroupBox1.Controls.Add(Me.picAddressInvoice)
        Me.GroupBox1.Location = New System.Drawing.Point(146, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(313, 95)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Addresses"
        '
        'picAddressHome
        '
        Me.picAddressHome.Image = CType(resources.GetObject("picAddressHome.Image"), System.Drawing.Image)
        Me.picAddressHome.Location = New System.Drawing.Point(138, 22)
        Me.picAddressHome.Name = "picAddressHome"
        Me.picAddressHome.Size = New System.Drawing.Size(50, 50)
        Me.picAddressHome.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddressHome.TabIndex = 2
        Me.picAddressHome.TabStop = False
        '
        'picAddressShipping
        '
        Me.picAddressShipping.Image = CType(resources.GetObject("picAddressShipping.Image"), System.Drawing.Image)
        Me.picAddressShipping.Location = New System.Drawing.Point(72, 22)
        Me.picAddressShipping.Name = "picAddressShipping"
        Me.picAddressShipping.Size = New System.Drawing.Size(50, 50)
        Me.picAddressShipping.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddressShipping.TabIndex = 1
        Me.picAddressShipping.TabStop = False
        '
        'picAddressInvoice
        '
        Me.picAddressInvoice.Image = CType(resources.GetObject("picAddressInvoice.Image"), System.Drawing.Image)
        Me.picAddressInvoice.Location = New System.Drawing.Point(7, 22)
        Me.picAddressInvoice.Name = "picAddressInvoice"
        Me.picAddressInvoice.Size = New System.Drawing.Size(50, 50)
        Me.picAddressInvoice.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddressInvoice.TabIndex = 0
        Me.picAddressInvoice.TabStop = False
        '
        'PicGradientBlue
        '
        Me.PicGradientBlue.Image = CType(resources.GetObject("PicGradientBlue.Image"), System.Drawing.Image)
        Me.PicGradientBlue.Location = New System.Drawing.Point(84, 20)
        Me.PicGradientBlue.Name = "PicGradientBlue"
        Me.PicGradientBlue.Size = New System.Drawing.Size(35, 35)
        Me.PicGradientBlue.TabIndex = 1
        Me.PicGradientBlue.TabStop = False
        '
        'PicGradientGrey
        '
        Me.PicGradientGrey.Image = Global.CalleRex.My.Resources.Resources.Gradient
        Me.PicGradientGrey.Location = New System.Drawing.Point(26, 20)
        Me.PicGradientGrey.Name = "PicGradientGrey"
        Me.PicGradientGrey.Size = New System.Drawing.Size(35, 35)
        Me.PicGradientGrey.TabIndex = 0
        Me.PicGradientGrey.TabStop = False
        '
        'bPerson
        '
        Me.bPerson.AutoSize = True
        Me.bPerson.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bPerson.BackColor = System.Drawing.SystemColors.Control
        Me.bPerson.BackgroundImage = CType(resources.GetObject("bPerson.BackgroundImage"), System.Drawing.Image)
        Me.bPerson.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bPerson.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPerson.ForeColor = System.Drawing.Color.Black
        Me.bPerson.Image = CType(resources.GetObject("bPerson.Image"), System.Drawing.Image)
        Me.bPerson.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bPerson.Location = New System.Drawing.Point(483, 110)
        Me.bPerson.Name = "bPerson"
        Me.bPerson.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.bPerson.Size = New System.Drawing.Size(171, 87)
        Me.bPerson.TabIndex = 17
        Me.bPerson.Text = "Jane Sample" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "555-555-5555" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 Sample Road" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sampletown, ST 0000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "USA"
        Me.bPerson.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bPerson.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bPerson.UseVisualStyleBackColor = False
        '
        'bInventory
        '
        Me.bInventory.AutoSize = True
        Me.bInventory.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bInventory.BackColor = System.Drawing.SystemColors.Control
        Me.bInventory.BackgroundImage = CType(resources.GetObject("bInventory.BackgroundImage"), System.Drawing.Image)
        Me.bInventory.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bInventory.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bInventory.ForeColor = System.Drawing.Color.Black
        Me.bInventory.Image = CType(resources.GetObject("bInventory.Image"), System.Drawing.Image)
        Me.bInventory.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bInventory.Location = New System.Drawing.Point(498, 36)
        Me.bInventory.Name = "bInventory"
        Me.bInventory.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.bInventory.Size = New System.Drawing.Size(147, 58)
        Me.bInventory.TabIndex = 27
        Me.bInventory.Text = "In stock" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1624 Products"
        Me.bInventory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bInventory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bInventory.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button1.Location = New System.Drawing.Point(26, 516)
        Me.Button1.Name = "Button1"
        Me.Button1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Button1.Size = New System.Drawing.Size(200, 48)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "Add the product to this list."
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button2.Location = New System.Drawing.Point(245, 516)
        Me.Button2.Name = "Button2"
        Me.Button2.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Button2.Size = New System.Drawing.Size(240, 48)
        Me.Button2.TabIndex = 29
        Me.Button2.Text = "Remove the product from this list."
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = False
        '
        'picZoom
        '
        Me.picZoom.Image = CType(resources.GetObject("picZoom.Image"), System.Drawing.Image)
        Me.picZoom.Location = New System.Drawing.Point(153, 126)
        Me.picZoom.Name = "picZoom"
        Me.picZoom.Size = New System.Drawing.Size(50, 50)
        Me.picZoom.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picZoom.TabIndex = 30
        Me.picZoom.TabStop = False
        '
        'picRemove
        '
        Me.picRemove.Image = CType(resources.GetObject("picRemove.Image"), System.Drawing.Image)
        Me.picRemove.Location = New System.Drawing.Point(218, 126)
        Me.picRemove.Name = "picRemove"
        Me.picRemove.Size = New System.Drawing.Size(40, 40)
        Me.picRemove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRemove.TabIndex = 31
        Me.picRemove.TabStop = False
        '
        'picBasket
        '
        Me.picBasket.Image = CType(resources.GetObject("picBasket.Image"), System.Drawing.Image)
        Me.picBasket.Location = New System.Drawing.Point(272, 126)
        Me.picBasket.Name = "picBasket"
        Me.picBasket.Size = New System.Drawing.Size(50, 50)
        Me.picBasket.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBasket.TabIndex = 32
        Me.picBasket.TabStop = False
        '
        'picZoomShadow
        '
        Me.picZoomShadow.Image = CType(resources.GetObject("picZoomShadow.Image"), System.Drawing.Image)
        Me.picZoomShadow.Location = New System.Drawing.Point(337, 126)
        Me.picZoomShadow.Name = "picZoomShadow"
        Me.picZoomShadow.Size = New System.Drawing.Size(50, 50)
        Me.picZoomShadow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picZoomShadow.TabIndex = 33
        Me.picZoomShadow.TabStop = False
        '
        'picPerson
        '
        Me.picPerson.Image = CType(resources.GetObject("picPerson.Image"), System.Drawing.Image)
        Me.picPerson.Location = New System.Drawing.Point(402, 126)
        Me.picPerson.Name = "picPerson"
        Me.picPerson.Size = New System.Drawing.Size(50, 50)
        Me.picPerson.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPerson.TabIndex = 34
        Me.picPerson.TabStop = False
        '
        'picPersonShadow
        '
        Me.picPersonShadow.Image = CType(resources.GetObject("picPersonShadow.Image"), System.Drawing.Image)
        Me.picPersonShadow.Location = New System.Drawing.Point(153, 190)
        Me.picPersonShadow.Name = "picPersonShadow"
        Me.picPersonShadow.Size = New System.Drawing.Size(50, 50)
        Me.picPersonShadow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPersonShadow.TabIndex = 35
        Me.picPersonShadow.TabStop = False
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button3.Location = New System.Drawing.Point(677, 248)
        Me.Button3.Name = "Button3"
        Me.Button3.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Button3.Size = New System.Drawing.Size(130, 43)
        Me.Button3.TabIndex = 36
        Me.Button3.Text = "Maison" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "555-010-0199"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.BackgroundImage = CType(resources.GetObject("Button4.BackgroundImage"), System.Drawing.Image)
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button4.Location = New System.Drawing.Point(677, 305)
        Me.Button4.Name = "Button4"
        Me.Button4.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Button4.Size = New System.Drawing.Size(184, 43)
        Me.Button4.TabIndex = 37
        Me.Button4.Text = "Travail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "info@shop.example"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button5.BackColor = System.Drawing.SystemColors.Control
        Me.Button5.BackgroundImage = CType(resources.GetObject("Button5.BackgroundImage"), System.Drawing.Image)
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button5.Location = New System.Drawing.Point(677, 361)
        Me.Button5.Name = "Button5"
        Me.Button5.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Button5.Size = New System.Drawing.Size(181, 43)
        Me.Button5.TabIndex = 38
        Me.Button5.Text = "www.shop.example" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button5.UseVisualStyleBackColor = False
        '
        'picPhone
        '
        Me.picPhone.Image = CType(resources.GetObject("picPhone.Image"), System.Drawing.Image)
        Me.picPhone.Location = New System.Drawing.Point(218, 190)
        Me.picPhone.Name = "picPhone"
        Me.picPhone.Size = New System.Drawing.Size(50, 50)
        Me.picPhone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPhone.TabIndex = 39
        Me.picPhone.TabStop = False
        '
        'picEdit
        '
        Me.picEdit.Image = CType(resources.GetObject("picEdit.Image"), System.Drawing.Image)
        Me.picEdit.Location = New System.Drawing.Point(283, 190)
        Me.picEdit.Name = "picEdit"
        Me.picEdit.Size = New System.Drawing.Size(50, 50)
        Me.picEdit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEdit.TabIndex = 40
        Me.picEdit.TabStop = False
        '
        'picEditModeChecked
        '
        Me.picEditModeChecked.Image = CType(resources.GetObject("picEditModeChecked.Image"), System.Drawing.Image)
        Me.picEditModeChecked.Location = New System.Drawing.Point(26, 383)
        Me.picEditModeChecked.Name = "picEditModeChecked"
        Me.picEditModeChecked.Size = New System.Drawing.Size(32, 32)
        Me.picEditModeChecked.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEditModeChecked.TabIndex = 41
        Me.picEditModeChecked.TabStop = False
        '
        'picEditModeUnchecked
        '
        Me.picEditModeUnchecked.Image = CType(resources.GetObject("picEditModeUnchecked.Image"), System.Drawing.Image)
        Me.picEditModeUnchecked.Location = New System.Drawing.Point(26, 424)
        Me.picEditModeUnchecked.Name = "picEditModeUnchecked"
        Me.picEditModeUnchecked.Size = New System.Drawing.Size(32, 32)
        Me.picEditModeUnchecked.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEditModeUnchecked.TabIndex = 42
        Me.picEditModeUnchecked.TabStop = False
        '
        'picSendEmail
        '
        Me.picSendEmail.Image = CType(resources.GetObject("picSendEmail.Image"), System.Drawing.Image)
        Me.picSendEmail.Location = New System.Drawing.Point(349, 190)
        Me.picSendEmail.Name = "picSendEmail"
        Me.picSendEmail.Size = New System.Drawing.Size(50, 50)
        Me.picSendEmail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSendEmail.TabIndex = 43
        Me.picSendEmail.TabStop = False
        '
        'picWebSite
        '
        Me.picWebSite.Image = CType(resources.GetObject("picWebSite.Image"), System.Drawing.Image)
        Me.picWebSite.Location = New System.Drawing.Point(414, 190)
        Me.picWebSite.Name = "picWebSite"
        Me.picWebSite.Size = New System.Drawing.Size(50, 50)
        Me.picWebSite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWebSite.TabIndex = 44
        Me.picWebSite.TabStop = False
        '
        'picAdd
        '
        Me.picAdd.Image = CType(resources.GetObject("picAdd.Image"), System.Drawing.Image)
        Me.picAdd.Location = New System.Drawing.Point(99, 126)
        Me.picAdd.Name = "picAdd"
        Me.picAdd.Size = New System.Drawing.Size(40, 40)
        Me.picAdd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAdd.TabIndex = 45
        Me.picAdd.TabStop = False
        '
        'PicGridButton
        '
        Me.PicGridButton.Image = CType(resources.GetObject("PicGridButton.Image"), System.Drawing.Image)
        Me.PicGridButton.Location = New System.Drawing.Point(547, 267)
        Me.PicGridButton.Name = "PicGridButton"
        Me.PicGridButton.Size = New System.Drawing.Size(25, 25)
        Me.PicGridButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicGridButton.TabIndex = 46
        Me.PicGridButton.TabStop = False
        '
        'picZoomShadowDisabled
        '
        Me.picZoomShadowDisabled.Image = CType(resources.GetObject("picZoomShadowDisabled.Image"), System.Drawing.Image)
        Me.picZoomShadowDisabled.Location = New System.Drawing.Point(84, 383)
        Me.picZoomShadowDisabled.Name = "picZoomShadowDisabled"
        Me.picZoomShadowDisabled.Size = New System.Drawing.Size(50, 50)
        Me.picZoomShadowDisabled.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picZoomShadowDisabled.TabIndex = 47
        Me.picZoomShadowDisabled.TabStop = False
        '
        'picWhiteSquare
        '
        Me.picWhiteSquare.Image = CType(resources.GetObject("picWhiteSquare.Image"), System.Drawing.Image)
        Me.picWhiteSquare.Location = New System.Drawing.Point(13, 340)
        Me.picWhiteSquare.Name = "picWhiteSquare"
        Me.picWhiteSquare.Size = New System.Drawing.Size(5, 5)
        Me.picWhiteSquare.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWhiteSquare.TabIndex = 48
        Me.picWhiteSquare.TabStop = False
        '
        'picShipment25
        '
        Me.picShipment25.Image = CType(resources.GetObject("picShipment25.Image"), System.Drawing.Image)
        Me.picShipment25.Location = New System.Drawing.Point(26, 340)
        Me.picShipment25.Name = "picShipment25"
        Me.picShipment25.Size = New System.Drawing.Size(25, 25)
        Me.picShipment25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picShipment25.TabIndex = 49
        Me.picShipment25.TabStop = False
        '
        'picInvoice25
        '
        Me.picInvoice25.Image = CType(resources.GetObject("picInvoice25.Image"), System.Drawing.Image)
        Me.picInvoice25.Location = New System.Drawing.Point(62, 340)
        Me.picInvoice25.Name = "picInvoice25"
        Me.picInvoice25.Size = New System.Drawing.Size(25, 25)
        Me.picInvoice25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picInvoice25.TabIndex = 50
        Me.picInvoice25.TabStop = False
        '
        'picShipmentAndInvoice25
        '
        Me.picShipmentAndInvoice25.Image = CType(resources.GetObject("picShipmentAndInvoice25.Image"), System.Drawing.Image)
        Me.picShipmentAndInvoice25.Location = New System.Drawing.Point(98, 340)
        Me.picShipmentAndInvoice25.Name = "picShipmentAndInvoice25"
        Me.picShipmentAndInvoice25.Size = New System.Drawing.Size(50, 25)
        Me.picShipmentAndInvoice25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picShipmentAndInvoice25.TabIndex = 51
        Me.picShipmentAndInvoice25.TabStop = False
        '
        'picClose
        '
        Me.picClose.Image = CType(resources.GetObject("picClose.Image"), System.Drawing.Image)
        Me.picClose.Location = New System.Drawing.Point(99, 202)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(25, 25)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picClose.TabIndex = 52
        Me.picClose.TabStop = False
        '
        'picRemove25
        '
        Me.picRemove25.Image = CType(resources.GetObject("picRemove25.Image"), System.Drawing.Image)
        Me.picRemove25.Location = New System.Drawing.Point(498, 234)
        Me.picRemove25.Name = "picRemove25"
        Me.picRemove25.Size = New System.Drawing.Size(25, 25)
        Me.picRemove25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRemove25.TabIndex = 53
        Me.picRemove25.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.picActionAddStore)
        Me.GroupBox2.Controls.Add(Me.picActionCancel)
        Me.GroupBox2.Controls.Add(Me.picActionAddSalesRep)
        Me.GroupBox2.Controls.Add(Me.picActionRemoveItemFromBasket)
        Me.GroupBox2.Controls.Add(Me.picActionShow)
        Me.GroupBox2.Location = New System.Drawing.Point(192, 405)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(401, 105)
        Me.GroupBox2.TabIndex = 54
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Actions"
        '
        'picActionAddStore
        '
        Me.picActionAddStore.Image = CType(resources.GetObject("picActionAddStore.Image"), System.Drawing.Image)
        Me.picActionAddStore.Location = New System.Drawing.Point(239, 22)
        Me.picActionAddStore.Name = "picActionAddStore"
        Me.picActionAddStore.Size = New System.Drawing.Size(64, 40)
        Me.picActionAddStore.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picActionAddStore.TabIndex = 35
        Me.picActionAddStore.TabStop = False
        '
        'picActionCancel
        '
        Me.picActionCancel.Image = CType(resources.GetObject("picActionCancel.Image"), System.Drawing.Image)
        Me.picActionCancel.Location = New System.Drawing.Point(193, 22)
        Me.picActionCancel.Name = "picActionCancel"
        Me.picActionCancel.Size = New System.Drawing.Size(40, 40)
        Me.picActionCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picActionCancel.TabIndex = 34
        Me.picActionCancel.TabStop = False
        '
        'picActionAddSalesRep
        '
        Me.picActionAddSalesRep.Image = CType(resources.GetObject("picActionAddSalesRep.Image"), System.Drawing.Image)
        Me.picActionAddSalesRep.Location = New System.Drawing.Point(123, 22)
        Me.picActionAddSalesRep.Name = "picActionAddSalesRep"
        Me.picActionAddSalesRep.Size = New System.Drawing.Size(64, 40)
        Me.picActionAddSalesRep.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picActionAddSalesRep.TabIndex = 33
        Me.picActionAddSalesRep.TabStop = False
        '
        'picActionRemoveItemFromBasket
        '
        Me.picActionRemoveItemFromBasket.Image = CType(resources.GetObject("picActionRemoveItemFromBasket.Image"), System.Drawing.Image)
        Me.picActionRemoveItemFromBasket.Location = New System.Drawing.Point(53, 22)
        Me.picActionRemoveItemFromBasket.Name = "picActionRemoveItemFromBasket"
        Me.picActionRemoveItemFromBasket.Size = New System.Drawing.Size(64, 40)
        Me.picActionRemoveItemFromBasket.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picActionRemoveItemFromBasket.TabIndex = 32
        Me.picActionRemoveItemFromBasket.TabStop = False
        '
        'picActionShow
        '
        Me.picActionShow.Image = CType(resources.GetObject("picActionShow.Image"), System.Drawing.Image)
        Me.picActionShow.Location = New System.Drawing.Point(7, 22)
        Me.picActionShow.Name = "picActionShow"
        Me.picActionShow.Size = New System.Drawing.Size(40, 40)
        Me.picActionShow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picActionShow.TabIndex = 31
        Me.picActionShow.TabStop = False
        '
        'picStore
        '
        Me.picStore.Image = CType(resources.GetObject("picStore.Image"), System.Drawing.Image)
        Me.picStore.Location = New System.Drawing.Point(44, 278)
        Me.picStore.Name = "picStore"
        Me.picStore.Size = New System.Drawing.Size(50, 50)
        Me.picStore.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStore.TabIndex = 55
        Me.picStore.TabStop = False
        '
        'picSalesRep
        '
        Me.picSalesRep.Image = CType(resources.GetObject("picSalesRep.Image"), System.Drawing.Image)
        Me.picSalesRep.Location = New System.Drawing.Point(146, 248)
        Me.picSalesRep.Name = "picSalesRep"
        Me.picSalesRep.Size = New System.Drawing.Size(50, 50)
        Me.picSalesRep.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSalesRep.TabIndex = 57
        Me.picSalesRep.TabStop = False
        '
        'picAddToGroup
        '
        Me.picAddToGroup.Image = CType(resources.GetObject("picAddToGroup.Image"), System.Drawing.Image)
        Me.picAddToGroup.Location = New System.Drawing.Point(218, 323)
        Me.picAddToGroup.Name = "picAddToGroup"
        Me.picAddToGroup.Size = New System.Drawing.Size(25, 25)
        Me.picAddToGroup.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddToGroup.TabIndex = 58
        Me.picAddToGroup.TabStop = False
        '
        'picFile
        '
        Me.picFile.Image = CType(resources.GetObject("picFile.Image"), System.Drawing.Image)
        Me.picFile.Location = New System.Drawing.Point(218, 248)
        Me.picFile.Name = "picFile"
        Me.picFile.Size = New System.Drawing.Size(50, 50)
        Me.picFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFile.TabIndex = 59
        Me.picFile.TabStop = False
        '
        'picProduct
        '
        Me.picProduct.Image = CType(resources.GetObject("picProduct.Image"), System.Drawing.Image)
        Me.picProduct.Location = New System.Drawing.Point(315, 267)
        Me.picProduct.Name = "picProduct"
        Me.picProduct.Size = New System.Drawing.Size(50, 50)
        Me.picProduct.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProduct.TabIndex = 60
        Me.picProduct.TabStop = False
        '
        'picToggle
        '
        Me.picToggle.Image = CType(resources.GetObject("picToggle.Image"), System.Drawing.Image)
        Me.picToggle.Location = New System.Drawing.Point(402, 258)
        Me.picToggle.Name = "picToggle"
        Me.picToggle.Size = New System.Drawing.Size(40, 40)
        Me.picToggle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picToggle.TabIndex = 61
        Me.picToggle.TabStop = False
        '
        'ilButtonPictures50
        '
        Me.ilButtonPictures50.ImageStream = CType(resources.GetObject("ilButtonPictures50.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilButtonPictures50.TransparentColor = System.Drawing.Color.Transparent
        Me.ilButtonPictures50.Images.SetKeyName(0, "Invoice")
        Me.ilButtonPictures50.Images.SetKeyName(1, "Search")
        Me.ilButtonPictures50.Images.SetKeyName(2, "Note")
        Me.ilButtonPictures50.Images.SetKeyName(3, "POS")
        Me.ilButtonPictures50.Images.SetKeyName(4, "People")
        Me.ilButtonPictures50.Images.SetKeyName(5, "Products")
        Me.ilButtonPictures50.Images.SetKeyName(6, "Services")
        Me.ilButtonPictures50.Images.SetKeyName(7, "Schedule")
        Me.ilButtonPictures50.Images.SetKeyName(8, "Manage")
        Me.ilButtonPictures50.Images.SetKeyName(9, "Basket")
        Me.ilButtonPictures50.Images.SetKeyName(10, "Help")
        Me.ilButtonPictures50.Images.SetKeyName(11, "Quote")
        Me.ilButtonPictures50.Images.SetKeyName(12, "Discount")
        Me.ilButtonPictures50.Images.SetKeyName(13, "Deposit")
        Me.ilButtonPictures50.Images.SetKeyName(14, "Ship")
        Me.ilButtonPictures50.Images.SetKeyName(15, "Cancel")
        Me.ilButtonPictures50.Images.SetKeyName(16, "Select Sales Rep")
        Me.ilButtonPictures50.Images.SetKeyName(17, "Memorize")
        Me.ilButtonPictures50.Images.SetKeyName(18, "Recall")
        Me.ilButtonPictures50.Images.SetKeyName(19, "Add")
        Me.ilButtonPictures50.Images.SetKeyName(20, "Product")
        Me.ilButtonPictures50.Images.SetKeyName(21, "Orders")
        Me.ilButtonPictures50.Images.SetKeyName(22, "Person")
        Me.ilButtonPictures50.Images.SetKeyName(23, "Communications")
        Me.ilButtonPictures50.Images.SetKeyName(24, "Appointments")
        Me.ilButtonPictures50.Images.SetKeyName(25, "History")
        Me.ilButtonPictures50.Images.SetKeyName(26, "Info")
        Me.ilButtonPictures50.Images.SetKeyName(27, "Store")
        Me.ilButtonPictures50.Images.SetKeyName(28, "Sales Rep")
        Me.ilButtonPictures50.Images.SetKeyName(29, "Report")
        Me.ilButtonPictures50.Images.SetKeyName(30, "Web Site")
        Me.ilButtonPictures50.Images.SetKeyName(31, "Group")
        Me.ilButtonPictures50.Images.SetKeyName(32, "Taxes")
        Me.ilButtonPictures50.Images.SetKeyName(33, "Properties")
        Me.ilButtonPictures50.Images.SetKeyName(34, "Suppliers")
        Me.ilButtonPictures50.Images.SetKeyName(35, "Coupons")
        Me.ilButtonPictures50.Images.SetKeyName(36, "Purchases")
        Me.ilButtonPictures50.Images.SetKeyName(37, "Template")
        Me.ilButtonPictures50.Images.SetKeyName(38, "Web Sync")
        Me.ilButtonPictures50.Images.SetKeyName(39, "Chart")
        Me.ilButtonPictures50.Images.SetKeyName(40, "Communications")
        Me.ilButtonPictures50.Images.SetKeyName(41, "Pictures")
        Me.ilButtonPictures50.Images.SetKeyName(42, "Club Member")
        Me.ilButtonPictures50.Images.SetKeyName(43, "Printer")
        Me.ilButtonPictures50.Images.SetKeyName(44, "New")
        '
        'ilButtonPictures25
        '
        Me.ilButtonPictures25.ImageStream = CType(resources.GetObject("ilButtonPictures25.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilButtonPictures25.TransparentColor = System.Drawing.Color.Transparent
        Me.ilButtonPictures25.Images.SetKeyName(0, "Invoice")
        Me.ilButtonPictures25.Images.SetKeyName(1, "Search")
        Me.ilButtonPictures25.Images.SetKeyName(2, "Note")
        Me.ilButtonPictures25.Images.SetKeyName(3, "POS")
        Me.ilButtonPictures25.Images.SetKeyName(4, "People")
        Me.ilButtonPictures25.Images.SetKeyName(5, "Products")
        Me.ilButtonPictures25.Images.SetKeyName(6, "Services")
        Me.ilButtonPictures25.Images.SetKeyName(7, "Schedule")
        Me.ilButtonPictures25.Images.SetKeyName(8, "Manage")
        Me.ilButtonPictures25.Images.SetKeyName(9, "Basket")
        Me.ilButtonPictures25.Images.SetKeyName(10, "Help")
        Me.ilButtonPictures25.Images.SetKeyName(11, "Quote")
        Me.ilButtonPictures25.Images.SetKeyName(12, "Discount")
        Me.ilButtonPictures25.Images.SetKeyName(13, "Deposit")
        Me.ilButtonPictures25.Images.SetKeyName(14, "Ship")
        Me.ilButtonPictures25.Images.SetKeyName(15, "Cancel")
        Me.ilButtonPictures25.Images.SetKeyName(16, "Select Sales Rep")
        Me.ilButtonPictures25.Images.SetKeyName(17, "Memorize")
        Me.ilButtonPictures25.Images.SetKeyName(18, "Recall")
        Me.ilButtonPictures25.Images.SetKeyName(19, "Add")
        Me.ilButtonPictures25.Images.SetKeyName(20, "Product")
        Me.ilButtonPictures25.Images.SetKeyName(21, "Orders")
        Me.ilButtonPictures25.Images.SetKeyName(22, "Person")
        Me.ilButtonPictures25.Images.SetKeyName(23, "Communications")
        Me.ilButtonPictures25.Images.SetKeyName(24, "Appointments")
        Me.ilButtonPictures25.Images.SetKeyName(25, "History")
        Me.ilButtonPictures25.Images.SetKeyName(26, "Info")
        Me.ilButtonPictures25.Images.SetKeyName(27, "Store")
        Me.ilButtonPictures25.Images.SetKeyName(28, "Sales Rep")
        Me.ilButtonPictures25.Images.SetKeyName(29, "Report")
        Me.ilButtonPictures25.Images.SetKeyName(30, "Web Site")
        Me.ilButtonPictures25.Images.SetKeyName(31, "Group")
        Me.ilButtonPictures25.Images.SetKeyName(32, "Taxes")
        Me.ilButtonPictures25.Images.SetKeyName(33, "Properties")
        Me.ilButtonPictures25.Images.SetKeyName(34, "Suppliers")
        Me.ilButtonPictures25.Images.SetKeyName(35, "Coupons")
        Me.ilButtonPictures25.Images.SetKeyName(36, "Purchases")
        Me.ilButtonPictures25.Images.SetKeyName(37, "Template")
        Me.ilButtonPictures25.Images.SetKeyName(38, "Web Sync")
        Me.ilButtonPictures25.Images.SetKeyName(39, "Chart")
        Me.ilButtonPictures25.Images.SetKeyName(40, "Communications")
        Me.ilButtonPictures25.Images.SetKeyName(41, "Pictures")
        Me.ilButtonPictures25.Images.SetKeyName(42, "Club Member")
        Me.ilButtonPictures25.Images.SetKeyName(43, "Printer")
        Me.ilButtonPictures25.Images.SetKeyName(44, "New")
        '
        'TabCloseImages
        '
        Me.TabCloseImages.ImageStream = CType(resources.GetObject("TabCloseImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TabCloseImages.TransparentColor = System.Drawing.Color.Transparent
        Me.TabCloseImages.Images.SetKeyName(0, "realvista_general_close_over_15.png")
        Me.TabCloseImages.Images.SetKeyName(1, "realvista_general_close_down_15.png")
        '
        'picAddToInvoice
        '
        Me.picAddToInvoice.Image = CType(resources.GetObject("picAddToInvoice.Image"), System.Drawing.Image)
        Me.picAddToInvoice.Location = New System.Drawing.Point(354, 361)
        Me.picAddToInvoice.Name = "picAddToInvoice"
        Me.picAddToInvoice.Size = New System.Drawing.Size(25, 25)
        Me.picAddToInvoice.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddToInvoice.TabIndex = 62
        Me.picAddToInvoice.TabStop = False
        '
        'picMoveUp
        '
        Me.picMoveUp.Image = CType(resources.GetObject("picMoveUp.Image"), System.Drawing.Image)
        Me.picMoveUp.Location = New System.Drawing.Point(532, 313)
        Me.picMoveUp.Name = "picMoveUp"
        Me.picMoveUp.Size = New System.Drawing.Size(25, 25)
        Me.picMoveUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMoveUp.TabIndex = 63
        Me.picMoveUp.TabStop = False
        '
        'picMoveDown
        '
        Me.picMoveDown.Image = CType(resources.GetObject("picMoveDown.Image"), System.Drawing.Image)
        Me.picMoveDown.Location = New System.Drawing.Point(532, 353)
        Me.picMoveDown.Name = "picMoveDown"
        Me.picMoveDown.Size = New System.Drawing.Size(25, 25)
        Me.picMoveDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMoveDown.TabIndex = 64
        Me.picMoveDown.TabStop = False
        '
        'bActionButton
        '
        Me.bActionButton.AutoSize = True
        Me.bActionButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bActionButton.BackgroundImage = Global.CalleRex.My.Resources.Resources.Gradient
        Me.bActionButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bActionButton.Data = CType(resources.GetObject("bActionButton.Data"), Microsoft.VisualBasic.Collection)
        Me.bActionButton.ForeColor = System.Drawing.Color.Black
        Me.bActionButton.Image = CType(resources.GetObject("bActionButton.Image"), System.Drawing.Image)
        Me.bActionButton.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bActionButton.Location = New System.Drawing.Point(744, 36)
        Me.bActionButton.Margin = New System.Windows.Forms.Padding(1)
        Me.bActionButton.Name = "bActionButton"
        Me.bActionButton.NotSelectedPicture = Global.CalleRex.My.Resources.Resources.Gradient
        Me.bActionButton.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.bActionButton.Selected = False
        Me.bActionButton.SelectedPicture = CType(resources.GetObject("bActionButton.SelectedPicture"), System.Drawing.Bitmap)
        Me.bActionButton.Size = New System.Drawing.Size(152, 49)
        Me.bActionButton.TabIndex = 56
        Me.bActionButton.Text = "Action Button"
        Me.bActionButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bActionButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bActionButton.UseVisualStyleBackColor = False
        '
        'fHolder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(943, 581)
        Me.Controls.Add(Me.picMoveDown)
        Me.Controls.Add(Me.picMoveUp)
        Me.Controls.Add(Me.picAddToInvoice)
        Me.Controls.Add(Me.picToggle)
        Me.Controls.Add(Me.picProduct)
        Me.Controls.Add(Me.picFile)
        Me.Controls.Add(Me.picAddToGroup)
        Me.Controls.Add(Me.picSalesRep)
        Me.Controls.Add(Me.bActionButton)
        Me.Controls.Add(Me.picStore)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.picRemove25)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picShipmentAndInvoice25)
        Me.Controls.Add(Me.picInvoice25)
        Me.Controls.Add(Me.picShipment25)
        Me.Controls.Add(Me.picWhiteSquare)
        Me.Controls.Add(Me.picZoomShadowDisabled)
        Me.Controls.Add(Me.PicGridButton)
        Me.Controls.Add(Me.picAdd)
        Me.Controls.Add(Me.picWebSite)
        Me.Controls.Add(Me.picSendEmail)
        Me.Controls.Add(Me.picEditModeUnchecked)
        Me.Controls.Add(Me.picEditModeChecked)
        Me.Controls.Add(Me.picEdit)
        Me.Controls.Add(Me.picPhone)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.picPersonShadow)
        Me.Controls.Add(Me.picPerson)
        Me.Controls.Add(Me.picZoomShadow)
        Me.Controls.Add(Me.picBasket)
        Me.Controls.Add(Me.picRemove)
        Me.Controls.Add(Me.picZoom)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bPerson)
        Me.Controls.Add(Me.bInventory)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PicGradientBlue)
        Me.Controls.Add(Me.PicGradientGrey)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "fHolder"
        Me.Text = "fHolder"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picAddressHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddressShipping, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddressInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicGradientBlue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicGradientGrey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBasket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picZoomShadow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPerson, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPersonShadow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEditModeChecked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEditModeUnchecked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSendEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWebSite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicGridButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picZoomShadowDisabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWhiteSquare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShipment25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInvoice25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShipmentAndInvoice25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemove25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.picActionAddStore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picActionCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picActionAddSalesRep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picActionRemoveItemFromBasket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picActionShow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSalesRep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddToGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picToggle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddToInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMoveUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMoveDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PicGradientGrey As System.Windows.Forms.PictureBox
    Friend WithEvents PicGradientBlue As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents picAddressHome As System.Windows.Forms.PictureBox
    Friend WithEvents picAddressShipping As System.Windows.Forms.PictureBox
    Friend WithEvents picAddressInvoice As System.Windows.Forms.PictureBox
    Friend WithEvents bPerson As System.Windows.Forms.Button
    Friend WithEvents bInventory As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents picZoom As System.Windows.Forms.PictureBox
    Friend WithEvents picRemove As System.Windows.Forms.PictureBox
    Friend WithEvents picBasket As System.Windows.Forms.PictureBox
    Friend WithEvents picZoomShadow As System.Windows.Forms.PictureBox
    Friend WithEvents picPerson As System.Windows.Forms.PictureBox
    Friend WithEvents picPersonShadow As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents picPhone As System.Windows.Forms.PictureBox
    Friend WithEvents picEdit As System.Windows.Forms.PictureBox
    Friend WithEvents picEditModeChecked As System.Windows.Forms.PictureBox
    Friend WithEvents picEditModeUnchecked As System.Windows.Forms.PictureBox
    Friend WithEvents picSendEmail As System.Windows.Forms.PictureBox
    Friend WithEvents picWebSite As System.Windows.Forms.PictureBox
    Friend WithEvents picAdd As System.Windows.Forms.PictureBox
    Friend WithEvents PicGridButton As System.Windows.Forms.PictureBox
    Friend WithEvents picZoomShadowDisabled As System.Windows.Forms.PictureBox
    Friend WithEvents picWhiteSquare As System.Windows.Forms.PictureBox
    Friend WithEvents picShipment25 As System.Windows.Forms.PictureBox
    Friend WithEvents picInvoice25 As System.Windows.Forms.PictureBox
    Friend WithEvents picShipmentAndInvoice25 As System.Windows.Forms.PictureBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picRemove25 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents picActionShow As System.Windows.Forms.PictureBox
    Friend WithEvents picStore As System.Windows.Forms.PictureBox
    Friend WithEvents bActionButton As CalleRex.DataButton
    Friend WithEvents picActionAddSalesRep As System.Windows.Forms.PictureBox
    Friend WithEvents picActionRemoveItemFromBasket As System.Windows.Forms.PictureBox
    Friend WithEvents picActionCancel As System.Windows.Forms.PictureBox
    Friend WithEvents picSalesRep As System.Windows.Forms.PictureBox
    Friend WithEvents picActionAddStore As System.Windows.Forms.PictureBox
    Friend WithEvents picAddToGroup As System.Windows.Forms.PictureBox
    Friend WithEvents picFile As System.Windows.Forms.PictureBox
    Friend WithEvents picProduct As System.Windows.Forms.PictureBox
    Friend WithEvents picToggle As System.Windows.Forms.PictureBox
    Friend WithEvents ilButtonPictures50 As System.Windows.Forms.ImageList
    Friend WithEvents ilButtonPictures25 As System.Windows.Forms.ImageList
    Friend WithEvents TabCloseImages As System.Windows.Forms.ImageList
    Friend WithEvents picAddToInvoice As System.Windows.Forms.PictureBox
    Friend WithEvents picMoveUp As System.Windows.Forms.PictureBox
    Friend WithEvents picMoveDown As System.Windows.Forms.PictureBox
End Class
