<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conPeopleCommunications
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conPeopleCommunications))
        Me.splitPeopleCommunications1 = New System.Windows.Forms.SplitContainer
        Me.FlowLayoutPanel12 = New System.Windows.Forms.FlowLayoutPanel
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button38 = New System.Windows.Forms.Button
        Me.Button41 = New System.Windows.Forms.Button
        Me.splitPeopleCommunications3 = New System.Windows.Forms.SplitContainer
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.TabControl4 = New System.Windows.Forms.TabControl
        Me.TabPersonEMailRead = New System.Windows.Forms.TabPage
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.bPrint = New System.Windows.Forms.Button
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.comboZoom = New System.Windows.Forms.ComboBox
        Me.lEMailDate = New System.Windows.Forms.Label
        Me.lEMailSubject = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.FlowLayoutPanel25 = New System.Windows.Forms.FlowLayoutPanel
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.bPeopleEmailViewAttachments = New System.Windows.Forms.Button
        Me.bPersoneMailZoom = New System.Windows.Forms.Button
        Me.TabPersonEMailWrite = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.DataGridView6 = New System.Windows.Forms.DataGridView
        Me.colSubject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAttachment = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FlowLayoutPanel28 = New System.Windows.Forms.FlowLayoutPanel
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        CType(Me.splitPeopleCommunications1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitPeopleCommunications1.Panel1.SuspendLayout()
        Me.splitPeopleCommunications1.Panel2.SuspendLayout()
        Me.splitPeopleCommunications1.SuspendLayout()
        Me.FlowLayoutPanel12.SuspendLayout()
        CType(Me.splitPeopleCommunications3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitPeopleCommunications3.Panel1.SuspendLayout()
        Me.splitPeopleCommunications3.Panel2.SuspendLayout()
        Me.splitPeopleCommunications3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPersonEMailRead.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.FlowLayoutPanel25.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel28.SuspendLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'splitPeopleCommunications1
        '
        Me.splitPeopleCommunications1.BackColor = System.Drawing.SystemColors.Control
        Me.splitPeopleCommunications1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitPeopleCommunications1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitPeopleCommunications1.Location = New System.Drawing.Point(0, 0)
        Me.splitPeopleCommunications1.Name = "splitPeopleCommunications1"
        '
        'splitPeopleCommunications1.Panel1
        '
        Me.splitPeopleCommunications1.Panel1.Controls.Add(Me.FlowLayoutPanel12)
        Me.splitPeopleCommunications1.Panel1.Padding = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.splitPeopleCommunications1.Panel1MinSize = 5
        '
        'splitPeopleCommunications1.Panel2
        '
        Me.splitPeopleCommunications1.Panel2.Controls.Add(Me.splitPeopleCommunications3)
        Me.splitPeopleCommunications1.Panel2.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.splitPeopleCommunications1.Panel2MinSize = 200
        Me.splitPeopleCommunications1.Size = New System.Drawing.Size(911, 625)
        Me.splitPeopleCommunications1.SplitterDistance = 69
        Me.splitPeopleCommunications1.SplitterWidth = 5
        Me.splitPeopleCommunications1.TabIndex = 28
        '
        'FlowLayoutPanel12
        '
        Me.FlowLayoutPanel12.AutoScroll = True
        Me.FlowLayoutPanel12.BackColor = System.Drawing.Color.Gray
        Me.FlowLayoutPanel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel12.Controls.Add(Me.Button7)
        Me.FlowLayoutPanel12.Controls.Add(Me.Button8)
        Me.FlowLayoutPanel12.Controls.Add(Me.Button1)
        Me.FlowLayoutPanel12.Controls.Add(Me.Button38)
        Me.FlowLayoutPanel12.Controls.Add(Me.Button41)
        Me.FlowLayoutPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel12.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel12.Name = "FlowLayoutPanel12"
        Me.FlowLayoutPanel12.Size = New System.Drawing.Size(63, 622)
        Me.FlowLayoutPanel12.TabIndex = 0
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.SystemColors.Control
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(1, 1)
        Me.Button7.Margin = New System.Windows.Forms.Padding(1)
        Me.Button7.Name = "Button7"
        Me.Button7.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Button7.Size = New System.Drawing.Size(55, 55)
        Me.Button7.TabIndex = 21
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.SystemColors.Control
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(1, 58)
        Me.Button8.Margin = New System.Windows.Forms.Padding(1)
        Me.Button8.Name = "Button8"
        Me.Button8.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Button8.Size = New System.Drawing.Size(55, 55)
        Me.Button8.TabIndex = 22
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(1, 115)
        Me.Button1.Margin = New System.Windows.Forms.Padding(1)
        Me.Button1.Name = "Button1"
        Me.Button1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Button1.Size = New System.Drawing.Size(55, 55)
        Me.Button1.TabIndex = 8
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button38
        '
        Me.Button38.BackColor = System.Drawing.SystemColors.Control
        Me.Button38.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button38.ForeColor = System.Drawing.Color.Black
        Me.Button38.Image = CType(resources.GetObject("Button38.Image"), System.Drawing.Image)
        Me.Button38.Location = New System.Drawing.Point(1, 172)
        Me.Button38.Margin = New System.Windows.Forms.Padding(1)
        Me.Button38.Name = "Button38"
        Me.Button38.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Button38.Size = New System.Drawing.Size(55, 55)
        Me.Button38.TabIndex = 23
        Me.Button38.UseVisualStyleBackColor = True
        '
        'Button41
        '
        Me.Button41.BackColor = System.Drawing.SystemColors.Control
        Me.Button41.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button41.ForeColor = System.Drawing.Color.Black
        Me.Button41.Image = CType(resources.GetObject("Button41.Image"), System.Drawing.Image)
        Me.Button41.Location = New System.Drawing.Point(1, 229)
        Me.Button41.Margin = New System.Windows.Forms.Padding(1)
        Me.Button41.Name = "Button41"
        Me.Button41.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Button41.Size = New System.Drawing.Size(55, 55)
        Me.Button41.TabIndex = 24
        Me.Button41.UseVisualStyleBackColor = True
        '
        'splitPeopleCommunications3
        '
        Me.splitPeopleCommunications3.BackColor = System.Drawing.SystemColors.Control
        Me.splitPeopleCommunications3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitPeopleCommunications3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.splitPeopleCommunications3.Location = New System.Drawing.Point(3, 0)
        Me.splitPeopleCommunications3.Name = "splitPeopleCommunications3"
        Me.splitPeopleCommunications3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitPeopleCommunications3.Panel1
        '
        Me.splitPeopleCommunications3.Panel1.Controls.Add(Me.Panel6)
        Me.splitPeopleCommunications3.Panel1.Padding = New System.Windows.Forms.Padding(3, 0, 0, 3)
        Me.splitPeopleCommunications3.Panel1MinSize = 75
        '
        'splitPeopleCommunications3.Panel2
        '
        Me.splitPeopleCommunications3.Panel2.Controls.Add(Me.GroupBox8)
        Me.splitPeopleCommunications3.Panel2.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.splitPeopleCommunications3.Panel2MinSize = 50
        Me.splitPeopleCommunications3.Size = New System.Drawing.Size(834, 625)
        Me.splitPeopleCommunications3.SplitterDistance = 483
        Me.splitPeopleCommunications3.SplitterWidth = 5
        Me.splitPeopleCommunications3.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.Controls.Add(Me.TabControl4)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel6.Size = New System.Drawing.Size(831, 480)
        Me.Panel6.TabIndex = 2
        '
        'TabControl4
        '
        Me.TabControl4.Controls.Add(Me.TabPersonEMailRead)
        Me.TabControl4.Controls.Add(Me.TabPersonEMailWrite)
        Me.TabControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl4.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TabControl4.Location = New System.Drawing.Point(2, 2)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(827, 476)
        Me.TabControl4.TabIndex = 4
        '
        'TabPersonEMailRead
        '
        Me.TabPersonEMailRead.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPersonEMailRead.Controls.Add(Me.WebBrowser1)
        Me.TabPersonEMailRead.Controls.Add(Me.Panel5)
        Me.TabPersonEMailRead.Controls.Add(Me.FlowLayoutPanel25)
        Me.TabPersonEMailRead.Location = New System.Drawing.Point(4, 25)
        Me.TabPersonEMailRead.Name = "TabPersonEMailRead"
        Me.TabPersonEMailRead.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPersonEMailRead.Size = New System.Drawing.Size(819, 447)
        Me.TabPersonEMailRead.TabIndex = 0
        Me.TabPersonEMailRead.Text = "Read"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(59, 36)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(757, 408)
        Me.WebBrowser1.TabIndex = 6
        '
        'Panel5
        '
        Me.Panel5.AutoSize = True
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.BackgroundImage = CType(resources.GetObject("Panel5.BackgroundImage"), System.Drawing.Image)
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Controls.Add(Me.bPrint)
        Me.Panel5.Controls.Add(Me.HScrollBar1)
        Me.Panel5.Controls.Add(Me.comboZoom)
        Me.Panel5.Controls.Add(Me.lEMailDate)
        Me.Panel5.Controls.Add(Me.lEMailSubject)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(59, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel5.Size = New System.Drawing.Size(757, 33)
        Me.Panel5.TabIndex = 1
        '
        'bPrint
        '
        Me.bPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bPrint.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.bPrint.Location = New System.Drawing.Point(436, 6)
        Me.bPrint.Name = "bPrint"
        Me.bPrint.Size = New System.Drawing.Size(97, 21)
        Me.bPrint.TabIndex = 5
        Me.bPrint.Text = "Print"
        Me.bPrint.UseVisualStyleBackColor = True
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(170, 2)
        Me.HScrollBar1.Maximum = 300
        Me.HScrollBar1.Minimum = 25
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(104, 16)
        Me.HScrollBar1.TabIndex = 4
        Me.HScrollBar1.Value = 25
        '
        'comboZoom
        '
        Me.comboZoom.FormattingEnabled = True
        Me.comboZoom.Items.AddRange(New Object() {"50", "75", "90", "100", "125", "150", "200"})
        Me.comboZoom.Location = New System.Drawing.Point(304, 4)
        Me.comboZoom.Name = "comboZoom"
        Me.comboZoom.Size = New System.Drawing.Size(86, 24)
        Me.comboZoom.TabIndex = 3
        '
        'lEMailDate
        '
        Me.lEMailDate.AutoSize = True
        Me.lEMailDate.BackColor = System.Drawing.Color.Transparent
        Me.lEMailDate.Dock = System.Windows.Forms.DockStyle.Right
        Me.lEMailDate.Location = New System.Drawing.Point(680, 2)
        Me.lEMailDate.Name = "lEMailDate"
        Me.lEMailDate.Size = New System.Drawing.Size(75, 16)
        Me.lEMailDate.TabIndex = 2
        Me.lEMailDate.Text = "lEMailDate"
        '
        'lEMailSubject
        '
        Me.lEMailSubject.AutoSize = True
        Me.lEMailSubject.BackColor = System.Drawing.Color.Transparent
        Me.lEMailSubject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lEMailSubject.Location = New System.Drawing.Point(57, 2)
        Me.lEMailSubject.Name = "lEMailSubject"
        Me.lEMailSubject.Size = New System.Drawing.Size(92, 16)
        Me.lEMailSubject.TabIndex = 1
        Me.lEMailSubject.Text = "lEMailSubject"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label13.Location = New System.Drawing.Point(2, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 16)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Subject"
        '
        'FlowLayoutPanel25
        '
        Me.FlowLayoutPanel25.AutoSize = True
        Me.FlowLayoutPanel25.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel25.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel25.Controls.Add(Me.PictureBox10)
        Me.FlowLayoutPanel25.Controls.Add(Me.bPeopleEmailViewAttachments)
        Me.FlowLayoutPanel25.Controls.Add(Me.bPersoneMailZoom)
        Me.FlowLayoutPanel25.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel25.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel25.Name = "FlowLayoutPanel25"
        Me.FlowLayoutPanel25.Size = New System.Drawing.Size(56, 441)
        Me.FlowLayoutPanel25.TabIndex = 5
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox10.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 0
        Me.PictureBox10.TabStop = False
        '
        'bPeopleEmailViewAttachments
        '
        Me.bPeopleEmailViewAttachments.BackColor = System.Drawing.SystemColors.Control
        Me.bPeopleEmailViewAttachments.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bPeopleEmailViewAttachments.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPeopleEmailViewAttachments.ForeColor = System.Drawing.Color.Black
        Me.bPeopleEmailViewAttachments.Image = CType(resources.GetObject("bPeopleEmailViewAttachments.Image"), System.Drawing.Image)
        Me.bPeopleEmailViewAttachments.Location = New System.Drawing.Point(3, 55)
        Me.bPeopleEmailViewAttachments.Name = "bPeopleEmailViewAttachments"
        Me.bPeopleEmailViewAttachments.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.bPeopleEmailViewAttachments.Size = New System.Drawing.Size(45, 45)
        Me.bPeopleEmailViewAttachments.TabIndex = 24
        Me.bPeopleEmailViewAttachments.UseVisualStyleBackColor = True
        '
        'bPersoneMailZoom
        '
        Me.bPersoneMailZoom.BackColor = System.Drawing.SystemColors.Control
        Me.bPersoneMailZoom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bPersoneMailZoom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPersoneMailZoom.ForeColor = System.Drawing.Color.Black
        Me.bPersoneMailZoom.Image = CType(resources.GetObject("bPersoneMailZoom.Image"), System.Drawing.Image)
        Me.bPersoneMailZoom.Location = New System.Drawing.Point(3, 106)
        Me.bPersoneMailZoom.Name = "bPersoneMailZoom"
        Me.bPersoneMailZoom.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.bPersoneMailZoom.Size = New System.Drawing.Size(45, 45)
        Me.bPersoneMailZoom.TabIndex = 23
        Me.bPersoneMailZoom.UseVisualStyleBackColor = True
        '
        'TabPersonEMailWrite
        '
        Me.TabPersonEMailWrite.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPersonEMailWrite.Location = New System.Drawing.Point(4, 25)
        Me.TabPersonEMailWrite.Name = "TabPersonEMailWrite"
        Me.TabPersonEMailWrite.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPersonEMailWrite.Size = New System.Drawing.Size(819, 448)
        Me.TabPersonEMailWrite.TabIndex = 1
        Me.TabPersonEMailWrite.Text = "Write"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.DataGridView6)
        Me.GroupBox8.Controls.Add(Me.FlowLayoutPanel28)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox8.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox8.Size = New System.Drawing.Size(831, 134)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "History"
        '
        'DataGridView6
        '
        Me.DataGridView6.AllowUserToAddRows = False
        Me.DataGridView6.AllowUserToDeleteRows = False
        Me.DataGridView6.AllowUserToResizeRows = False
        Me.DataGridView6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView6.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSubject, Me.colDate, Me.colAttachment})
        Me.DataGridView6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView6.Location = New System.Drawing.Point(64, 19)
        Me.DataGridView6.Name = "DataGridView6"
        Me.DataGridView6.Size = New System.Drawing.Size(759, 107)
        Me.DataGridView6.TabIndex = 0
        '
        'colSubject
        '
        Me.colSubject.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colSubject.HeaderText = "Subject"
        Me.colSubject.Name = "colSubject"
        '
        'colDate
        '
        Me.colDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDate.HeaderText = "Date"
        Me.colDate.Name = "colDate"
        Me.colDate.Width = 58
        '
        'colAttachment
        '
        Me.colAttachment.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colAttachment.HeaderText = "Attach."
        Me.colAttachment.Name = "colAttachment"
        Me.colAttachment.Width = 68
        '
        'FlowLayoutPanel28
        '
        Me.FlowLayoutPanel28.AutoSize = True
        Me.FlowLayoutPanel28.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel28.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel28.Controls.Add(Me.PictureBox14)
        Me.FlowLayoutPanel28.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel28.Location = New System.Drawing.Point(8, 19)
        Me.FlowLayoutPanel28.Name = "FlowLayoutPanel28"
        Me.FlowLayoutPanel28.Size = New System.Drawing.Size(56, 107)
        Me.FlowLayoutPanel28.TabIndex = 5
        '
        'PictureBox14
        '
        Me.PictureBox14.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox14.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox14.TabIndex = 0
        Me.PictureBox14.TabStop = False
        '
        'conPeopleCommunications
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.splitPeopleCommunications1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conPeopleCommunications"
        Me.Size = New System.Drawing.Size(911, 625)
        Me.splitPeopleCommunications1.Panel1.ResumeLayout(False)
        Me.splitPeopleCommunications1.Panel2.ResumeLayout(False)
        CType(Me.splitPeopleCommunications1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitPeopleCommunications1.ResumeLayout(False)
        Me.FlowLayoutPanel12.ResumeLayout(False)
        Me.splitPeopleCommunications3.Panel1.ResumeLayout(False)
        Me.splitPeopleCommunications3.Panel2.ResumeLayout(False)
        CType(Me.splitPeopleCommunications3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitPeopleCommunications3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.TabControl4.ResumeLayout(False)
        Me.TabPersonEMailRead.ResumeLayout(False)
        Me.TabPersonEMailRead.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.FlowLayoutPanel25.ResumeLayout(False)
        Me.FlowLayoutPanel25.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel28.ResumeLayout(False)
        Me.FlowLayoutPanel28.PerformLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents splitPeopleCommunications1 As System.Windows.Forms.SplitContainer
    Friend WithEvents FlowLayoutPanel12 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents splitPeopleCommunications3 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents TabControl4 As System.Windows.Forms.TabControl
    Friend WithEvents TabPersonEMailRead As System.Windows.Forms.TabPage
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lEMailDate As System.Windows.Forms.Label
    Friend WithEvents lEMailSubject As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel25 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents bPersoneMailZoom As System.Windows.Forms.Button
    Friend WithEvents TabPersonEMailWrite As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView6 As System.Windows.Forms.DataGridView
    Friend WithEvents colSubject As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAttachment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel28 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents bPeopleEmailViewAttachments As System.Windows.Forms.Button
    Friend WithEvents comboZoom As System.Windows.Forms.ComboBox
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents bPrint As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser

End Class
