<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conProductEditor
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conProductEditor))
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.bCopy = New System.Windows.Forms.Button()
        Me.bPaste = New System.Windows.Forms.Button()
        Me.Panel51 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.bOK = New System.Windows.Forms.Button()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.tDescription = New System.Windows.Forms.TextBox()
        Me.cmTextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mConvertToLowerCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.bAddNumbering = New System.Windows.Forms.Button()
        Me.bAddBullets = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.tNotes = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tInvoiceNotes = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chSoldOnlyInStore = New System.Windows.Forms.CheckBox()
        Me.chShowOnWebSite = New System.Windows.Forms.CheckBox()
        Me.listScanCodes = New System.Windows.Forms.ListBox()
        Me.chReleaseDate = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.datepickerReleaseDate = New System.Windows.Forms.DateTimePicker()
        Me.bAddScanCode = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.bRemoveScanCode = New System.Windows.Forms.Button()
        Me.tSpecialOrderDelayWeeks = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.comboTongues = New System.Windows.Forms.ComboBox()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.tID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel51.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel50.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.cmTextMenu.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.AutoSize = True
        Me.FlowLayoutPanel6.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel6.Controls.Add(Me.PictureBox5)
        Me.FlowLayoutPanel6.Controls.Add(Me.bCopy)
        Me.FlowLayoutPanel6.Controls.Add(Me.bPaste)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel6.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(0, 25)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(56, 525)
        Me.FlowLayoutPanel6.TabIndex = 49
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
        'bCopy
        '
        Me.bCopy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bCopy.Location = New System.Drawing.Point(1, 53)
        Me.bCopy.Margin = New System.Windows.Forms.Padding(1)
        Me.bCopy.Name = "bCopy"
        Me.bCopy.Size = New System.Drawing.Size(50, 28)
        Me.bCopy.TabIndex = 67
        Me.bCopy.Text = "Copy"
        Me.bCopy.UseVisualStyleBackColor = True
        '
        'bPaste
        '
        Me.bPaste.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bPaste.Location = New System.Drawing.Point(1, 83)
        Me.bPaste.Margin = New System.Windows.Forms.Padding(1)
        Me.bPaste.Name = "bPaste"
        Me.bPaste.Size = New System.Drawing.Size(50, 28)
        Me.bPaste.TabIndex = 68
        Me.bPaste.Text = "Paste"
        Me.bPaste.UseVisualStyleBackColor = True
        '
        'Panel51
        '
        Me.Panel51.BackgroundImage = My.Resources.Resources.Main_Grey
        Me.Panel51.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel51.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel51.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel51.Location = New System.Drawing.Point(0, 550)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(861, 70)
        Me.Panel51.TabIndex = 56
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
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(861, 70)
        Me.TableLayoutPanel3.TabIndex = 31
        '
        'bCancel
        '
        Me.bCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.bCancel.BackColor = System.Drawing.SystemColors.Control
        Me.bCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Image = CType(resources.GetObject("bCancel.Image"), System.Drawing.Image)
        Me.bCancel.Location = New System.Drawing.Point(440, 5)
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
        Me.bOK.Location = New System.Drawing.Point(360, 5)
        Me.bOK.Margin = New System.Windows.Forms.Padding(3, 0, 10, 0)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(60, 60)
        Me.bOK.TabIndex = 0
        Me.bOK.UseVisualStyleBackColor = True
        '
        'Panel50
        '
        Me.Panel50.BackgroundImage = My.Resources.Resources.Gradient_Blue
        Me.Panel50.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel50.Controls.Add(Me.Label71)
        Me.Panel50.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel50.Location = New System.Drawing.Point(0, 0)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(861, 25)
        Me.Panel50.TabIndex = 57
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
        Me.Label71.Size = New System.Drawing.Size(861, 25)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "Product Editor"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 1, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(56, 25)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(805, 525)
        Me.TableLayoutPanel2.TabIndex = 58
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(799, 519)
        Me.Panel1.TabIndex = 49
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.tDescription)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(123, 87)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel6.Size = New System.Drawing.Size(676, 222)
        Me.Panel6.TabIndex = 76
        '
        'tDescription
        '
        Me.tDescription.AcceptsReturn = True
        Me.tDescription.AcceptsTab = True
        Me.tDescription.ContextMenuStrip = Me.cmTextMenu
        Me.tDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tDescription.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tDescription.Location = New System.Drawing.Point(5, 5)
        Me.tDescription.Multiline = True
        Me.tDescription.Name = "tDescription"
        Me.tDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tDescription.Size = New System.Drawing.Size(666, 212)
        Me.tDescription.TabIndex = 50
        '
        'cmTextMenu
        '
        Me.cmTextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mConvertToLowerCase})
        Me.cmTextMenu.Name = "cmTextMenu"
        Me.cmTextMenu.Size = New System.Drawing.Size(192, 26)
        '
        'mConvertToLowerCase
        '
        Me.mConvertToLowerCase.Name = "mConvertToLowerCase"
        Me.mConvertToLowerCase.Size = New System.Drawing.Size(191, 22)
        Me.mConvertToLowerCase.Text = "Convert to lower case"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.bAddNumbering)
        Me.Panel5.Controls.Add(Me.bAddBullets)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 87)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(123, 222)
        Me.Panel5.TabIndex = 75
        '
        'bAddNumbering
        '
        Me.bAddNumbering.Image = CType(resources.GetObject("bAddNumbering.Image"), System.Drawing.Image)
        Me.bAddNumbering.Location = New System.Drawing.Point(87, 66)
        Me.bAddNumbering.Name = "bAddNumbering"
        Me.bAddNumbering.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.bAddNumbering.Size = New System.Drawing.Size(30, 30)
        Me.bAddNumbering.TabIndex = 66
        Me.bAddNumbering.UseVisualStyleBackColor = True
        '
        'bAddBullets
        '
        Me.bAddBullets.Image = CType(resources.GetObject("bAddBullets.Image"), System.Drawing.Image)
        Me.bAddBullets.Location = New System.Drawing.Point(87, 30)
        Me.bAddBullets.Name = "bAddBullets"
        Me.bAddBullets.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.bAddBullets.Size = New System.Drawing.Size(30, 30)
        Me.bAddBullets.TabIndex = 65
        Me.bAddBullets.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(3, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 15)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Description"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.SplitContainer1)
        Me.Panel4.Controls.Add(Me.chSoldOnlyInStore)
        Me.Panel4.Controls.Add(Me.chShowOnWebSite)
        Me.Panel4.Controls.Add(Me.listScanCodes)
        Me.Panel4.Controls.Add(Me.chReleaseDate)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.datepickerReleaseDate)
        Me.Panel4.Controls.Add(Me.bAddScanCode)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.bRemoveScanCode)
        Me.Panel4.Controls.Add(Me.tSpecialOrderDelayWeeks)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 309)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(799, 210)
        Me.Panel4.TabIndex = 74
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tNotes)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel7)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tInvoiceNotes)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.SplitContainer1.Size = New System.Drawing.Size(799, 52)
        Me.SplitContainer1.SplitterDistance = 407
        Me.SplitContainer1.TabIndex = 75
        '
        'tNotes
        '
        Me.tNotes.AcceptsReturn = True
        Me.tNotes.AcceptsTab = True
        Me.tNotes.ContextMenuStrip = Me.cmTextMenu
        Me.tNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tNotes.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tNotes.Location = New System.Drawing.Point(129, 0)
        Me.tNotes.Multiline = True
        Me.tNotes.Name = "tNotes"
        Me.tNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tNotes.Size = New System.Drawing.Size(278, 52)
        Me.tNotes.TabIndex = 67
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(129, 52)
        Me.Panel7.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label7.Location = New System.Drawing.Point(3, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 15)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "Private Notes"
        '
        'tInvoiceNotes
        '
        Me.tInvoiceNotes.AcceptsReturn = True
        Me.tInvoiceNotes.AcceptsTab = True
        Me.tInvoiceNotes.ContextMenuStrip = Me.cmTextMenu
        Me.tInvoiceNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tInvoiceNotes.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tInvoiceNotes.Location = New System.Drawing.Point(129, 0)
        Me.tInvoiceNotes.Name = "tInvoiceNotes"
        Me.tInvoiceNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tInvoiceNotes.Size = New System.Drawing.Size(256, 21)
        Me.tInvoiceNotes.TabIndex = 75
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(129, 52)
        Me.Panel2.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label6.Location = New System.Drawing.Point(3, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 15)
        Me.Label6.TabIndex = 76
        Me.Label6.Text = "Invoice Notes"
        '
        'chSoldOnlyInStore
        '
        Me.chSoldOnlyInStore.AutoSize = True
        Me.chSoldOnlyInStore.Location = New System.Drawing.Point(424, 85)
        Me.chSoldOnlyInStore.Name = "chSoldOnlyInStore"
        Me.chSoldOnlyInStore.Size = New System.Drawing.Size(120, 19)
        Me.chSoldOnlyInStore.TabIndex = 74
        Me.chSoldOnlyInStore.Text = "Sold only in store"
        Me.chSoldOnlyInStore.UseVisualStyleBackColor = True
        '
        'chShowOnWebSite
        '
        Me.chShowOnWebSite.AutoSize = True
        Me.chShowOnWebSite.Location = New System.Drawing.Point(424, 58)
        Me.chShowOnWebSite.Name = "chShowOnWebSite"
        Me.chShowOnWebSite.Size = New System.Drawing.Size(123, 19)
        Me.chShowOnWebSite.TabIndex = 73
        Me.chShowOnWebSite.Text = "Show on web site"
        Me.chShowOnWebSite.UseVisualStyleBackColor = True
        '
        'listScanCodes
        '
        Me.listScanCodes.FormattingEnabled = True
        Me.listScanCodes.ItemHeight = 15
        Me.listScanCodes.Location = New System.Drawing.Point(164, 137)
        Me.listScanCodes.Name = "listScanCodes"
        Me.listScanCodes.Size = New System.Drawing.Size(259, 64)
        Me.listScanCodes.TabIndex = 55
        '
        'chReleaseDate
        '
        Me.chReleaseDate.AutoSize = True
        Me.chReleaseDate.Location = New System.Drawing.Point(128, 58)
        Me.chReleaseDate.Name = "chReleaseDate"
        Me.chReleaseDate.Size = New System.Drawing.Size(102, 19)
        Me.chReleaseDate.TabIndex = 72
        Me.chReleaseDate.Text = "Release Date"
        Me.chReleaseDate.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(5, 137)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 15)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Scan Codes"
        '
        'datepickerReleaseDate
        '
        Me.datepickerReleaseDate.Location = New System.Drawing.Point(128, 83)
        Me.datepickerReleaseDate.Name = "datepickerReleaseDate"
        Me.datepickerReleaseDate.Size = New System.Drawing.Size(259, 21)
        Me.datepickerReleaseDate.TabIndex = 71
        '
        'bAddScanCode
        '
        Me.bAddScanCode.Image = CType(resources.GetObject("bAddScanCode.Image"), System.Drawing.Image)
        Me.bAddScanCode.Location = New System.Drawing.Point(128, 137)
        Me.bAddScanCode.Name = "bAddScanCode"
        Me.bAddScanCode.Size = New System.Drawing.Size(30, 30)
        Me.bAddScanCode.TabIndex = 64
        Me.bAddScanCode.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label5.Location = New System.Drawing.Point(6, 113)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 15)
        Me.Label5.TabIndex = 68
        Me.Label5.Text = "S.O. Delay Weeks"
        '
        'bRemoveScanCode
        '
        Me.bRemoveScanCode.Enabled = False
        Me.bRemoveScanCode.Image = CType(resources.GetObject("bRemoveScanCode.Image"), System.Drawing.Image)
        Me.bRemoveScanCode.Location = New System.Drawing.Point(128, 173)
        Me.bRemoveScanCode.Name = "bRemoveScanCode"
        Me.bRemoveScanCode.Size = New System.Drawing.Size(30, 30)
        Me.bRemoveScanCode.TabIndex = 65
        Me.bRemoveScanCode.UseVisualStyleBackColor = True
        '
        'tSpecialOrderDelayWeeks
        '
        Me.tSpecialOrderDelayWeeks.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tSpecialOrderDelayWeeks.Location = New System.Drawing.Point(171, 110)
        Me.tSpecialOrderDelayWeeks.Name = "tSpecialOrderDelayWeeks"
        Me.tSpecialOrderDelayWeeks.Size = New System.Drawing.Size(59, 21)
        Me.tSpecialOrderDelayWeeks.TabIndex = 69
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.comboTongues)
        Me.Panel3.Controls.Add(Me.tName)
        Me.Panel3.Controls.Add(Me.Label65)
        Me.Panel3.Controls.Add(Me.tID)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(799, 87)
        Me.Panel3.TabIndex = 73
        '
        'comboTongues
        '
        Me.comboTongues.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboTongues.FormattingEnabled = True
        Me.comboTongues.Location = New System.Drawing.Point(127, 3)
        Me.comboTongues.Name = "comboTongues"
        Me.comboTongues.Size = New System.Drawing.Size(260, 23)
        Me.comboTongues.TabIndex = 53
        '
        'tName
        '
        Me.tName.ContextMenuStrip = Me.cmTextMenu
        Me.tName.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tName.Location = New System.Drawing.Point(127, 32)
        Me.tName.Name = "tName"
        Me.tName.Size = New System.Drawing.Size(419, 21)
        Me.tName.TabIndex = 44
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label65.Location = New System.Drawing.Point(4, 32)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(41, 15)
        Me.Label65.TabIndex = 43
        Me.Label65.Text = "Name"
        '
        'tID
        '
        Me.tID.BackColor = System.Drawing.SystemColors.Control
        Me.tID.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tID.Location = New System.Drawing.Point(127, 59)
        Me.tID.Name = "tID"
        Me.tID.ReadOnly = True
        Me.tID.Size = New System.Drawing.Size(260, 21)
        Me.tID.TabIndex = 52
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(4, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 15)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "ID"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(4, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 15)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "Language"
        '
        'conProductEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.FlowLayoutPanel6)
        Me.Controls.Add(Me.Panel50)
        Me.Controls.Add(Me.Panel51)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conProductEditor"
        Me.Size = New System.Drawing.Size(861, 620)
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel51.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel50.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.cmTextMenu.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel51 As System.Windows.Forms.Panel
    Friend WithEvents Panel50 As System.Windows.Forms.Panel
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents tName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tID As System.Windows.Forms.TextBox
    Friend WithEvents comboTongues As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents listScanCodes As System.Windows.Forms.ListBox
    Friend WithEvents bRemoveScanCode As System.Windows.Forms.Button
    Friend WithEvents bAddScanCode As System.Windows.Forms.Button
    Friend WithEvents tNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tSpecialOrderDelayWeeks As System.Windows.Forms.TextBox
    Friend WithEvents datepickerReleaseDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chReleaseDate As System.Windows.Forms.CheckBox
    Friend WithEvents bCopy As System.Windows.Forms.Button
    Friend WithEvents bPaste As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents chShowOnWebSite As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents cmTextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mConvertToLowerCase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chSoldOnlyInStore As System.Windows.Forms.CheckBox
    Friend WithEvents bAddNumbering As System.Windows.Forms.Button
    Friend WithEvents bAddBullets As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tInvoiceNotes As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

End Class
