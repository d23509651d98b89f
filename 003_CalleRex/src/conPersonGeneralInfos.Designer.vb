<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conPersonGeneralInfos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conPersonGeneralInfos))
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SplitPhones = New System.Windows.Forms.SplitContainer()
        Me.groupPhones = New System.Windows.Forms.GroupBox()
        Me.GridPhones = New CalleRex.DBGrid()
        Me.WorkUID4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove4 = New CalleRex.ButtonColumn()
        Me.colAddCopy4 = New CalleRex.ButtonColumn()
        Me.colEdit4 = New CalleRex.ButtonColumn()
        Me.colCall4 = New CalleRex.ButtonColumn()
        Me.Phone4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.bAddPhone = New System.Windows.Forms.Button()
        Me.groupEmails = New System.Windows.Forms.GroupBox()
        Me.GridEmails = New CalleRex.DBGrid()
        Me.WorkUID5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove5 = New CalleRex.ButtonColumn()
        Me.colAddCopy5 = New CalleRex.ButtonColumn()
        Me.colEdit5 = New CalleRex.ButtonColumn()
        Me.colSendEmail5 = New CalleRex.ButtonColumn()
        Me.Email5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.bAddEmail = New System.Windows.Forms.Button()
        Me.groupWebSites = New System.Windows.Forms.GroupBox()
        Me.GridWebSites = New CalleRex.DBGrid()
        Me.WorkUID6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove6 = New CalleRex.ButtonColumn()
        Me.colAddCopy6 = New CalleRex.ButtonColumn()
        Me.colEdit6 = New CalleRex.ButtonColumn()
        Me.colGoToWebSite6 = New CalleRex.ButtonColumn()
        Me.Address6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel5 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.bAddWebSite = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tTitle = New System.Windows.Forms.TextBox()
        Me.tBusiness = New System.Windows.Forms.TextBox()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tID = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.tNotes = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.bPersonEdit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GridAddresses = New CalleRex.DBGrid()
        Me.WorkUID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRemove1 = New CalleRex.ButtonColumn()
        Me.colEdit1 = New CalleRex.ButtonColumn()
        Me.colDefault = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Address_Name1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Address_Street1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Address_City1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Address_State1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Address_Country1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPostalCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.bAddAddress = New System.Windows.Forms.Button()
        Me.bSetDefaultBillingAddress = New System.Windows.Forms.Button()
        Me.bSetDefaultShippingAddress = New System.Windows.Forms.Button()
        Me.splitPersonContacts = New System.Windows.Forms.SplitContainer()
        Me.splitPersonAddresses = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.SplitPhones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPhones.Panel1.SuspendLayout()
        Me.SplitPhones.Panel2.SuspendLayout()
        Me.SplitPhones.SuspendLayout()
        Me.groupPhones.SuspendLayout()
        CType(Me.GridPhones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupEmails.SuspendLayout()
        CType(Me.GridEmails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupWebSites.SuspendLayout()
        CType(Me.GridWebSites, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel5.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GridAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitPersonContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitPersonContacts.Panel1.SuspendLayout()
        Me.splitPersonContacts.Panel2.SuspendLayout()
        Me.splitPersonContacts.SuspendLayout()
        CType(Me.splitPersonAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitPersonAddresses.Panel1.SuspendLayout()
        Me.splitPersonAddresses.Panel2.SuspendLayout()
        Me.splitPersonAddresses.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitPhones
        '
        Me.SplitPhones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitPhones.Location = New System.Drawing.Point(3, 0)
        Me.SplitPhones.Name = "SplitPhones"
        Me.SplitPhones.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitPhones.Panel1
        '
        Me.SplitPhones.Panel1.Controls.Add(Me.groupPhones)
        Me.SplitPhones.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 3, 3)
        '
        'SplitPhones.Panel2
        '
        Me.SplitPhones.Panel2.Controls.Add(Me.groupEmails)
        Me.SplitPhones.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.SplitPhones.Size = New System.Drawing.Size(372, 317)
        Me.SplitPhones.SplitterDistance = 151
        Me.SplitPhones.SplitterWidth = 5
        Me.SplitPhones.TabIndex = 68
        '
        'groupPhones
        '
        Me.groupPhones.Controls.Add(Me.GridPhones)
        Me.groupPhones.Controls.Add(Me.FlowLayoutPanel2)
        Me.groupPhones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupPhones.Location = New System.Drawing.Point(0, 0)
        Me.groupPhones.Name = "groupPhones"
        Me.groupPhones.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.groupPhones.Size = New System.Drawing.Size(369, 148)
        Me.groupPhones.TabIndex = 59
        Me.groupPhones.TabStop = False
        Me.groupPhones.Text = "Phones"
        '
        'GridPhones
        '
        Me.GridPhones.AllowSort = True
        Me.GridPhones.AllowUserToAddRows = False
        Me.GridPhones.AllowUserToDeleteRows = False
        Me.GridPhones.AllowUserToResizeRows = False
        Me.GridPhones.ColDataProperty = CType(resources.GetObject("GridPhones.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.GridPhones.ColDataType = CType(resources.GetObject("GridPhones.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.GridPhones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridPhones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID4, Me.colRemove4, Me.colAddCopy4, Me.colEdit4, Me.colCall4, Me.Phone4, Me.Description4})
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridPhones.DefaultCellStyle = DataGridViewCellStyle37
        Me.GridPhones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPhones.Location = New System.Drawing.Point(62, 17)
        Me.GridPhones.MultiSelect = False
        Me.GridPhones.Name = "GridPhones"
        Me.GridPhones.RowHeadersVisible = False
        DataGridViewCellStyle38.Padding = New System.Windows.Forms.Padding(2)
        Me.GridPhones.RowsDefaultCellStyle = DataGridViewCellStyle38
        Me.GridPhones.RowTemplate.Height = 30
        Me.GridPhones.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridPhones.Size = New System.Drawing.Size(301, 125)
        Me.GridPhones.TabIndex = 65
        '
        'WorkUID4
        '
        Me.WorkUID4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID4.HeaderText = "WorkUID"
        Me.WorkUID4.Name = "WorkUID4"
        Me.WorkUID4.Visible = False
        '
        'colRemove4
        '
        Me.colRemove4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove4.HeaderText = ""
        Me.colRemove4.Name = "colRemove4"
        Me.colRemove4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove4.Width = 30
        '
        'colAddCopy4
        '
        Me.colAddCopy4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddCopy4.HeaderText = ""
        Me.colAddCopy4.Name = "colAddCopy4"
        Me.colAddCopy4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAddCopy4.Width = 30
        '
        'colEdit4
        '
        Me.colEdit4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit4.HeaderText = ""
        Me.colEdit4.Name = "colEdit4"
        Me.colEdit4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit4.Width = 30
        '
        'colCall4
        '
        Me.colCall4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colCall4.HeaderText = ""
        Me.colCall4.Name = "colCall4"
        Me.colCall4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colCall4.Visible = False
        Me.colCall4.Width = 30
        '
        'Phone4
        '
        Me.Phone4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Phone4.HeaderText = "Number"
        Me.Phone4.Name = "Phone4"
        Me.Phone4.Width = 77
        '
        'Description4
        '
        Me.Description4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Description4.HeaderText = "Description"
        Me.Description4.Name = "Description4"
        Me.Description4.Width = 95
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel2.Controls.Add(Me.PictureBox2)
        Me.FlowLayoutPanel2.Controls.Add(Me.bAddPhone)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(56, 125)
        Me.FlowLayoutPanel2.TabIndex = 7
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'bAddPhone
        '
        Me.bAddPhone.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddPhone.Image = CType(resources.GetObject("bAddPhone.Image"), System.Drawing.Image)
        Me.bAddPhone.Location = New System.Drawing.Point(1, 53)
        Me.bAddPhone.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddPhone.Name = "bAddPhone"
        Me.bAddPhone.Size = New System.Drawing.Size(50, 28)
        Me.bAddPhone.TabIndex = 62
        Me.bAddPhone.UseVisualStyleBackColor = True
        '
        'groupEmails
        '
        Me.groupEmails.Controls.Add(Me.GridEmails)
        Me.groupEmails.Controls.Add(Me.FlowLayoutPanel4)
        Me.groupEmails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupEmails.Location = New System.Drawing.Point(0, 3)
        Me.groupEmails.Name = "groupEmails"
        Me.groupEmails.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.groupEmails.Size = New System.Drawing.Size(369, 158)
        Me.groupEmails.TabIndex = 60
        Me.groupEmails.TabStop = False
        Me.groupEmails.Text = "eMails"
        '
        'GridEmails
        '
        Me.GridEmails.AllowSort = True
        Me.GridEmails.AllowUserToAddRows = False
        Me.GridEmails.AllowUserToDeleteRows = False
        Me.GridEmails.AllowUserToResizeRows = False
        Me.GridEmails.ColDataProperty = CType(resources.GetObject("GridEmails.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.GridEmails.ColDataType = CType(resources.GetObject("GridEmails.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.GridEmails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridEmails.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID5, Me.colRemove5, Me.colAddCopy5, Me.colEdit5, Me.colSendEmail5, Me.Email5, Me.Description5})
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridEmails.DefaultCellStyle = DataGridViewCellStyle39
        Me.GridEmails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEmails.Location = New System.Drawing.Point(62, 17)
        Me.GridEmails.MultiSelect = False
        Me.GridEmails.Name = "GridEmails"
        Me.GridEmails.RowHeadersVisible = False
        DataGridViewCellStyle40.Padding = New System.Windows.Forms.Padding(2)
        Me.GridEmails.RowsDefaultCellStyle = DataGridViewCellStyle40
        Me.GridEmails.RowTemplate.Height = 30
        Me.GridEmails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridEmails.Size = New System.Drawing.Size(301, 135)
        Me.GridEmails.TabIndex = 66
        '
        'WorkUID5
        '
        Me.WorkUID5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID5.HeaderText = "WorkUID"
        Me.WorkUID5.Name = "WorkUID5"
        Me.WorkUID5.Visible = False
        '
        'colRemove5
        '
        Me.colRemove5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove5.HeaderText = ""
        Me.colRemove5.Name = "colRemove5"
        Me.colRemove5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove5.Width = 30
        '
        'colAddCopy5
        '
        Me.colAddCopy5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddCopy5.HeaderText = ""
        Me.colAddCopy5.Name = "colAddCopy5"
        Me.colAddCopy5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAddCopy5.Width = 30
        '
        'colEdit5
        '
        Me.colEdit5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit5.HeaderText = ""
        Me.colEdit5.Name = "colEdit5"
        Me.colEdit5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit5.Width = 30
        '
        'colSendEmail5
        '
        Me.colSendEmail5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colSendEmail5.HeaderText = ""
        Me.colSendEmail5.Name = "colSendEmail5"
        Me.colSendEmail5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colSendEmail5.Visible = False
        Me.colSendEmail5.Width = 30
        '
        'Email5
        '
        Me.Email5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Email5.HeaderText = "Email"
        Me.Email5.Name = "Email5"
        Me.Email5.Width = 64
        '
        'Description5
        '
        Me.Description5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Description5.HeaderText = "Description"
        Me.Description5.Name = "Description5"
        Me.Description5.Width = 95
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.AutoSize = True
        Me.FlowLayoutPanel4.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel4.Controls.Add(Me.PictureBox1)
        Me.FlowLayoutPanel4.Controls.Add(Me.bAddEmail)
        Me.FlowLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel4.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(56, 135)
        Me.FlowLayoutPanel4.TabIndex = 7
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'bAddEmail
        '
        Me.bAddEmail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddEmail.Image = CType(resources.GetObject("bAddEmail.Image"), System.Drawing.Image)
        Me.bAddEmail.Location = New System.Drawing.Point(1, 53)
        Me.bAddEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddEmail.Name = "bAddEmail"
        Me.bAddEmail.Size = New System.Drawing.Size(50, 28)
        Me.bAddEmail.TabIndex = 63
        Me.bAddEmail.UseVisualStyleBackColor = True
        '
        'groupWebSites
        '
        Me.groupWebSites.Controls.Add(Me.GridWebSites)
        Me.groupWebSites.Controls.Add(Me.FlowLayoutPanel5)
        Me.groupWebSites.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupWebSites.Location = New System.Drawing.Point(3, 0)
        Me.groupWebSites.Name = "groupWebSites"
        Me.groupWebSites.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.groupWebSites.Size = New System.Drawing.Size(386, 317)
        Me.groupWebSites.TabIndex = 61
        Me.groupWebSites.TabStop = False
        Me.groupWebSites.Text = "Web Sites"
        '
        'GridWebSites
        '
        Me.GridWebSites.AllowSort = True
        Me.GridWebSites.AllowUserToAddRows = False
        Me.GridWebSites.AllowUserToDeleteRows = False
        Me.GridWebSites.AllowUserToResizeRows = False
        Me.GridWebSites.ColDataProperty = CType(resources.GetObject("GridWebSites.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.GridWebSites.ColDataType = CType(resources.GetObject("GridWebSites.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.GridWebSites.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridWebSites.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID6, Me.colRemove6, Me.colAddCopy6, Me.colEdit6, Me.colGoToWebSite6, Me.Address6, Me.Description6})
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridWebSites.DefaultCellStyle = DataGridViewCellStyle41
        Me.GridWebSites.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridWebSites.Location = New System.Drawing.Point(62, 17)
        Me.GridWebSites.MultiSelect = False
        Me.GridWebSites.Name = "GridWebSites"
        Me.GridWebSites.RowHeadersVisible = False
        DataGridViewCellStyle42.Padding = New System.Windows.Forms.Padding(2)
        Me.GridWebSites.RowsDefaultCellStyle = DataGridViewCellStyle42
        Me.GridWebSites.RowTemplate.Height = 30
        Me.GridWebSites.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridWebSites.Size = New System.Drawing.Size(318, 294)
        Me.GridWebSites.TabIndex = 66
        '
        'WorkUID6
        '
        Me.WorkUID6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID6.HeaderText = "WorkUID"
        Me.WorkUID6.Name = "WorkUID6"
        Me.WorkUID6.Visible = False
        '
        'colRemove6
        '
        Me.colRemove6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove6.HeaderText = ""
        Me.colRemove6.Name = "colRemove6"
        Me.colRemove6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove6.Width = 30
        '
        'colAddCopy6
        '
        Me.colAddCopy6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAddCopy6.HeaderText = ""
        Me.colAddCopy6.Name = "colAddCopy6"
        Me.colAddCopy6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAddCopy6.Width = 30
        '
        'colEdit6
        '
        Me.colEdit6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit6.HeaderText = ""
        Me.colEdit6.Name = "colEdit6"
        Me.colEdit6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit6.Width = 30
        '
        'colGoToWebSite6
        '
        Me.colGoToWebSite6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colGoToWebSite6.HeaderText = ""
        Me.colGoToWebSite6.Name = "colGoToWebSite6"
        Me.colGoToWebSite6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colGoToWebSite6.Visible = False
        Me.colGoToWebSite6.Width = 30
        '
        'Address6
        '
        Me.Address6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Address6.HeaderText = "Address"
        Me.Address6.Name = "Address6"
        Me.Address6.Width = 78
        '
        'Description6
        '
        Me.Description6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Description6.HeaderText = "Description"
        Me.Description6.Name = "Description6"
        Me.Description6.Width = 95
        '
        'FlowLayoutPanel5
        '
        Me.FlowLayoutPanel5.AutoSize = True
        Me.FlowLayoutPanel5.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel5.Controls.Add(Me.PictureBox4)
        Me.FlowLayoutPanel5.Controls.Add(Me.bAddWebSite)
        Me.FlowLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel5.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel5.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.FlowLayoutPanel5.Size = New System.Drawing.Size(56, 294)
        Me.FlowLayoutPanel5.TabIndex = 7
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 0
        Me.PictureBox4.TabStop = False
        '
        'bAddWebSite
        '
        Me.bAddWebSite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddWebSite.Image = CType(resources.GetObject("bAddWebSite.Image"), System.Drawing.Image)
        Me.bAddWebSite.Location = New System.Drawing.Point(1, 53)
        Me.bAddWebSite.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddWebSite.Name = "bAddWebSite"
        Me.bAddWebSite.Size = New System.Drawing.Size(50, 28)
        Me.bAddWebSite.TabIndex = 63
        Me.bAddWebSite.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.SplitContainer1)
        Me.GroupBox5.Controls.Add(Me.FlowLayoutPanel6)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.GroupBox5.Size = New System.Drawing.Size(769, 127)
        Me.GroupBox5.TabIndex = 65
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "General Informations"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(62, 17)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel2)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.SplitContainer1.Size = New System.Drawing.Size(701, 104)
        Me.SplitContainer1.SplitterDistance = 297
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 47
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tTitle, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tBusiness, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tName, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tID, 1, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(294, 101)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 15)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "ID"
        '
        'tTitle
        '
        Me.tTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tTitle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tTitle.Location = New System.Drawing.Point(69, 54)
        Me.tTitle.Multiline = True
        Me.tTitle.Name = "tTitle"
        Me.tTitle.ReadOnly = True
        Me.tTitle.Size = New System.Drawing.Size(222, 16)
        Me.tTitle.TabIndex = 66
        '
        'tBusiness
        '
        Me.tBusiness.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tBusiness.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tBusiness.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tBusiness.Location = New System.Drawing.Point(69, 29)
        Me.tBusiness.Multiline = True
        Me.tBusiness.Name = "tBusiness"
        Me.tBusiness.ReadOnly = True
        Me.tBusiness.Size = New System.Drawing.Size(222, 16)
        Me.tBusiness.TabIndex = 65
        '
        'tName
        '
        Me.tName.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tName.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tName.Location = New System.Drawing.Point(69, 4)
        Me.tName.Multiline = True
        Me.tName.Name = "tName"
        Me.tName.ReadOnly = True
        Me.tName.Size = New System.Drawing.Size(222, 16)
        Me.tName.TabIndex = 64
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Business"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Title"
        '
        'tID
        '
        Me.tID.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tID.Location = New System.Drawing.Point(69, 78)
        Me.tID.Multiline = True
        Me.tID.Name = "tID"
        Me.tID.ReadOnly = True
        Me.tID.Size = New System.Drawing.Size(115, 16)
        Me.tID.TabIndex = 68
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.tNotes, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(396, 104)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'tNotes
        '
        Me.tNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tNotes.Location = New System.Drawing.Point(49, 3)
        Me.tNotes.Multiline = True
        Me.tNotes.Name = "tNotes"
        Me.tNotes.ReadOnly = True
        Me.tNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tNotes.Size = New System.Drawing.Size(344, 98)
        Me.tNotes.TabIndex = 64
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Notes"
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.AutoSize = True
        Me.FlowLayoutPanel6.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel6.Controls.Add(Me.PictureBox5)
        Me.FlowLayoutPanel6.Controls.Add(Me.bPersonEdit)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(56, 104)
        Me.FlowLayoutPanel6.TabIndex = 46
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
        'bPersonEdit
        '
        Me.bPersonEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bPersonEdit.Image = CType(resources.GetObject("bPersonEdit.Image"), System.Drawing.Image)
        Me.bPersonEdit.Location = New System.Drawing.Point(0, 52)
        Me.bPersonEdit.Margin = New System.Windows.Forms.Padding(0)
        Me.bPersonEdit.Name = "bPersonEdit"
        Me.bPersonEdit.Size = New System.Drawing.Size(50, 28)
        Me.bPersonEdit.TabIndex = 63
        Me.bPersonEdit.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GridAddresses)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(769, 141)
        Me.GroupBox1.TabIndex = 67
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Addresses"
        '
        'GridAddresses
        '
        Me.GridAddresses.AllowSort = True
        Me.GridAddresses.AllowUserToAddRows = False
        Me.GridAddresses.AllowUserToDeleteRows = False
        Me.GridAddresses.AllowUserToResizeRows = False
        Me.GridAddresses.ColDataProperty = CType(resources.GetObject("GridAddresses.ColDataProperty"), System.Collections.Specialized.StringCollection)
        Me.GridAddresses.ColDataType = CType(resources.GetObject("GridAddresses.ColDataType"), System.Collections.Specialized.StringCollection)
        Me.GridAddresses.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAddresses.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WorkUID1, Me.colRemove1, Me.colEdit1, Me.colDefault, Me.Address_Name1, Me.Address_Street1, Me.Address_City1, Me.Address_State1, Me.Address_Country1, Me.colPostalCode})
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridAddresses.DefaultCellStyle = DataGridViewCellStyle43
        Me.GridAddresses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAddresses.Location = New System.Drawing.Point(62, 17)
        Me.GridAddresses.MultiSelect = False
        Me.GridAddresses.Name = "GridAddresses"
        Me.GridAddresses.RowHeadersVisible = False
        DataGridViewCellStyle44.Padding = New System.Windows.Forms.Padding(2)
        Me.GridAddresses.RowsDefaultCellStyle = DataGridViewCellStyle44
        Me.GridAddresses.RowTemplate.Height = 30
        Me.GridAddresses.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridAddresses.Size = New System.Drawing.Size(701, 118)
        Me.GridAddresses.TabIndex = 10
        '
        'WorkUID1
        '
        Me.WorkUID1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.WorkUID1.HeaderText = "WorkUID"
        Me.WorkUID1.Name = "WorkUID1"
        Me.WorkUID1.Visible = False
        '
        'colRemove1
        '
        Me.colRemove1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colRemove1.HeaderText = ""
        Me.colRemove1.Name = "colRemove1"
        Me.colRemove1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRemove1.Width = 30
        '
        'colEdit1
        '
        Me.colEdit1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEdit1.HeaderText = ""
        Me.colEdit1.Name = "colEdit1"
        Me.colEdit1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit1.Width = 30
        '
        'colDefault
        '
        Me.colDefault.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.colDefault.HeaderText = ""
        Me.colDefault.Name = "colDefault"
        Me.colDefault.Width = 5
        '
        'Address_Name1
        '
        Me.Address_Name1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Address_Name1.HeaderText = "Name"
        Me.Address_Name1.Name = "Address_Name1"
        Me.Address_Name1.Width = 66
        '
        'Address_Street1
        '
        Me.Address_Street1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Address_Street1.HeaderText = "Street"
        Me.Address_Street1.Name = "Address_Street1"
        Me.Address_Street1.Width = 64
        '
        'Address_City1
        '
        Me.Address_City1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Address_City1.HeaderText = "City"
        Me.Address_City1.Name = "Address_City1"
        Me.Address_City1.Width = 52
        '
        'Address_State1
        '
        Me.Address_State1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Address_State1.HeaderText = "State"
        Me.Address_State1.Name = "Address_State1"
        Me.Address_State1.Width = 60
        '
        'Address_Country1
        '
        Me.Address_Country1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Address_Country1.HeaderText = "Country"
        Me.Address_Country1.Name = "Address_Country1"
        Me.Address_Country1.Width = 74
        '
        'colPostalCode
        '
        Me.colPostalCode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colPostalCode.HeaderText = "Postal Code"
        Me.colPostalCode.Name = "colPostalCode"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox3)
        Me.FlowLayoutPanel1.Controls.Add(Me.bAddAddress)
        Me.FlowLayoutPanel1.Controls.Add(Me.bSetDefaultBillingAddress)
        Me.FlowLayoutPanel1.Controls.Add(Me.bSetDefaultShippingAddress)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(6, 17)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(56, 118)
        Me.FlowLayoutPanel1.TabIndex = 46
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        '
        'bAddAddress
        '
        Me.bAddAddress.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddAddress.Image = CType(resources.GetObject("bAddAddress.Image"), System.Drawing.Image)
        Me.bAddAddress.Location = New System.Drawing.Point(1, 53)
        Me.bAddAddress.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddAddress.Name = "bAddAddress"
        Me.bAddAddress.Size = New System.Drawing.Size(50, 28)
        Me.bAddAddress.TabIndex = 63
        Me.bAddAddress.UseVisualStyleBackColor = True
        '
        'bSetDefaultBillingAddress
        '
        Me.bSetDefaultBillingAddress.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSetDefaultBillingAddress.Image = CType(resources.GetObject("bSetDefaultBillingAddress.Image"), System.Drawing.Image)
        Me.bSetDefaultBillingAddress.Location = New System.Drawing.Point(0, 82)
        Me.bSetDefaultBillingAddress.Margin = New System.Windows.Forms.Padding(0)
        Me.bSetDefaultBillingAddress.Name = "bSetDefaultBillingAddress"
        Me.bSetDefaultBillingAddress.Size = New System.Drawing.Size(26, 26)
        Me.bSetDefaultBillingAddress.TabIndex = 66
        Me.bSetDefaultBillingAddress.UseVisualStyleBackColor = True
        '
        'bSetDefaultShippingAddress
        '
        Me.bSetDefaultShippingAddress.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSetDefaultShippingAddress.Image = CType(resources.GetObject("bSetDefaultShippingAddress.Image"), System.Drawing.Image)
        Me.bSetDefaultShippingAddress.Location = New System.Drawing.Point(26, 82)
        Me.bSetDefaultShippingAddress.Margin = New System.Windows.Forms.Padding(0)
        Me.bSetDefaultShippingAddress.Name = "bSetDefaultShippingAddress"
        Me.bSetDefaultShippingAddress.Size = New System.Drawing.Size(26, 26)
        Me.bSetDefaultShippingAddress.TabIndex = 65
        Me.bSetDefaultShippingAddress.UseVisualStyleBackColor = True
        '
        'splitPersonContacts
        '
        Me.splitPersonContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitPersonContacts.Location = New System.Drawing.Point(0, 0)
        Me.splitPersonContacts.Name = "splitPersonContacts"
        '
        'splitPersonContacts.Panel1
        '
        Me.splitPersonContacts.Panel1.Controls.Add(Me.SplitPhones)
        Me.splitPersonContacts.Panel1.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        '
        'splitPersonContacts.Panel2
        '
        Me.splitPersonContacts.Panel2.Controls.Add(Me.groupWebSites)
        Me.splitPersonContacts.Panel2.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.splitPersonContacts.Size = New System.Drawing.Size(775, 320)
        Me.splitPersonContacts.SplitterDistance = 378
        Me.splitPersonContacts.SplitterWidth = 5
        Me.splitPersonContacts.TabIndex = 71
        '
        'splitPersonAddresses
        '
        Me.splitPersonAddresses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitPersonAddresses.Location = New System.Drawing.Point(0, 133)
        Me.splitPersonAddresses.Name = "splitPersonAddresses"
        Me.splitPersonAddresses.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitPersonAddresses.Panel1
        '
        Me.splitPersonAddresses.Panel1.Controls.Add(Me.GroupBox1)
        Me.splitPersonAddresses.Panel1.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        '
        'splitPersonAddresses.Panel2
        '
        Me.splitPersonAddresses.Panel2.Controls.Add(Me.splitPersonContacts)
        Me.splitPersonAddresses.Size = New System.Drawing.Size(775, 469)
        Me.splitPersonAddresses.SplitterDistance = 144
        Me.splitPersonAddresses.SplitterWidth = 5
        Me.splitPersonAddresses.TabIndex = 72
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(775, 133)
        Me.Panel1.TabIndex = 73
        '
        'conPersonGeneralInfos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.splitPersonAddresses)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conPersonGeneralInfos"
        Me.Size = New System.Drawing.Size(775, 602)
        Me.SplitPhones.Panel1.ResumeLayout(False)
        Me.SplitPhones.Panel2.ResumeLayout(False)
        CType(Me.SplitPhones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPhones.ResumeLayout(False)
        Me.groupPhones.ResumeLayout(False)
        Me.groupPhones.PerformLayout()
        CType(Me.GridPhones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupEmails.ResumeLayout(False)
        Me.groupEmails.PerformLayout()
        CType(Me.GridEmails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupWebSites.ResumeLayout(False)
        Me.groupWebSites.PerformLayout()
        CType(Me.GridWebSites, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel5.ResumeLayout(False)
        Me.FlowLayoutPanel5.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GridAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitPersonContacts.Panel1.ResumeLayout(False)
        Me.splitPersonContacts.Panel2.ResumeLayout(False)
        CType(Me.splitPersonContacts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitPersonContacts.ResumeLayout(False)
        Me.splitPersonAddresses.Panel1.ResumeLayout(False)
        Me.splitPersonAddresses.Panel2.ResumeLayout(False)
        CType(Me.splitPersonAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitPersonAddresses.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitPhones As System.Windows.Forms.SplitContainer
    Friend WithEvents groupPhones As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddPhone As System.Windows.Forms.Button
    Friend WithEvents groupEmails As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddEmail As System.Windows.Forms.Button
    Friend WithEvents groupWebSites As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel5 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddWebSite As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tTitle As System.Windows.Forms.TextBox
    Friend WithEvents tBusiness As System.Windows.Forms.TextBox
    Friend WithEvents tName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents bPersonEdit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents splitPersonContacts As System.Windows.Forms.SplitContainer
    Friend WithEvents splitPersonAddresses As System.Windows.Forms.SplitContainer
    Friend WithEvents GridAddresses As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddAddress As System.Windows.Forms.Button
    Friend WithEvents bSetDefaultShippingAddress As System.Windows.Forms.Button
    Friend WithEvents bSetDefaultBillingAddress As System.Windows.Forms.Button
    Friend WithEvents GridPhones As CalleRex.DBGrid
    Friend WithEvents GridEmails As CalleRex.DBGrid
    Friend WithEvents GridWebSites As CalleRex.DBGrid
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tID As System.Windows.Forms.TextBox
    Friend WithEvents WorkUID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove1 As ButtonColumn
    Friend WithEvents colEdit1 As ButtonColumn
    Friend WithEvents colDefault As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Address_Name1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address_Street1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address_City1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address_State1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address_Country1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPostalCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents WorkUID4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove4 As CalleRex.ButtonColumn
    Friend WithEvents colAddCopy4 As CalleRex.ButtonColumn
    Friend WithEvents colEdit4 As CalleRex.ButtonColumn
    Friend WithEvents colCall4 As CalleRex.ButtonColumn
    Friend WithEvents Phone4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WorkUID5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove5 As CalleRex.ButtonColumn
    Friend WithEvents colAddCopy5 As CalleRex.ButtonColumn
    Friend WithEvents colEdit5 As CalleRex.ButtonColumn
    Friend WithEvents colSendEmail5 As CalleRex.ButtonColumn
    Friend WithEvents Email5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WorkUID6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove6 As CalleRex.ButtonColumn
    Friend WithEvents colAddCopy6 As CalleRex.ButtonColumn
    Friend WithEvents colEdit6 As CalleRex.ButtonColumn
    Friend WithEvents colGoToWebSite6 As CalleRex.ButtonColumn
    Friend WithEvents Address6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description6 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
