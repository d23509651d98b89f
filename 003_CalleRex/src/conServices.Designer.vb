<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conServices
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conServices))
        Me.SplitContainer16 = New System.Windows.Forms.SplitContainer()
        Me.flowServices = New System.Windows.Forms.FlowLayoutPanel()
        Me.bServicesService = New CalleRex.BackButton()
        Me.bServicesSearch = New CalleRex.BackButton()
        Me.bServicesAdd = New CalleRex.BackButton()
        Me.bServicesModify = New CalleRex.BackButton()
        Me.bServicesMemorize = New CalleRex.BackButton()
        Me.bServicesRecall = New CalleRex.BackButton()
        Me.bServicesNotes = New CalleRex.BackButton()
        Me.splitcontainerServices = New System.Windows.Forms.SplitContainer()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.DataGridView17 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel46 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox71 = New System.Windows.Forms.PictureBox()
        Me.FlowLayoutPanel31 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.SplitContainer16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer16.Panel1.SuspendLayout()
        Me.SplitContainer16.Panel2.SuspendLayout()
        Me.SplitContainer16.SuspendLayout()
        Me.flowServices.SuspendLayout()
        CType(Me.splitcontainerServices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitcontainerServices.Panel1.SuspendLayout()
        Me.splitcontainerServices.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        CType(Me.DataGridView17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel46.SuspendLayout()
        CType(Me.PictureBox71, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel31.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer16
        '
        Me.SplitContainer16.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer16.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer16.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer16.Name = "SplitContainer16"
        '
        'SplitContainer16.Panel1
        '
        Me.SplitContainer16.Panel1.Controls.Add(Me.flowServices)
        Me.SplitContainer16.Panel1.Padding = New System.Windows.Forms.Padding(6, 6, 0, 6)
        Me.SplitContainer16.Panel1MinSize = 100
        '
        'SplitContainer16.Panel2
        '
        Me.SplitContainer16.Panel2.Controls.Add(Me.splitcontainerServices)
        Me.SplitContainer16.Panel2.Controls.Add(Me.FlowLayoutPanel31)
        Me.SplitContainer16.Panel2.Padding = New System.Windows.Forms.Padding(2, 6, 6, 4)
        Me.SplitContainer16.Panel2MinSize = 200
        Me.SplitContainer16.Size = New System.Drawing.Size(930, 582)
        Me.SplitContainer16.SplitterDistance = 186
        Me.SplitContainer16.SplitterWidth = 10
        Me.SplitContainer16.TabIndex = 1
        '
        'flowServices
        '
        Me.flowServices.AutoScroll = True
        Me.flowServices.BackColor = System.Drawing.Color.Gray
        Me.flowServices.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.flowServices.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flowServices.Controls.Add(Me.bServicesService)
        Me.flowServices.Controls.Add(Me.bServicesSearch)
        Me.flowServices.Controls.Add(Me.bServicesAdd)
        Me.flowServices.Controls.Add(Me.bServicesModify)
        Me.flowServices.Controls.Add(Me.bServicesMemorize)
        Me.flowServices.Controls.Add(Me.bServicesRecall)
        Me.flowServices.Controls.Add(Me.bServicesNotes)
        Me.flowServices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flowServices.Location = New System.Drawing.Point(6, 6)
        Me.flowServices.MinimumSize = New System.Drawing.Size(85, 4)
        Me.flowServices.Name = "flowServices"
        Me.flowServices.Padding = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.flowServices.Size = New System.Drawing.Size(180, 570)
        Me.flowServices.TabIndex = 15
        '
        'bServicesService
        '
        Me.bServicesService.BackColor = System.Drawing.SystemColors.Control
        Me.bServicesService.BackgroundImage = My.Resources.Resources.Gradient
        Me.bServicesService.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bServicesService.EditControl = Nothing
        Me.bServicesService.EnableMyPaint = False
        Me.bServicesService.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.bServicesService.Image = CType(resources.GetObject("bServicesService.Image"), System.Drawing.Image)
        Me.bServicesService.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bServicesService.KeyShortcut = Nothing
        Me.bServicesService.Location = New System.Drawing.Point(5, 5)
        Me.bServicesService.Name = "bServicesService"
        Me.bServicesService.NotSelectedPicture = My.Resources.Resources.Gradient
        Me.bServicesService.Selected = False
        Me.bServicesService.SelectedPicture = My.Resources.Resources.Gradient_Blue
        Me.bServicesService.ShowKeyShortcut = False
        Me.bServicesService.Size = New System.Drawing.Size(80, 90)
        Me.bServicesService.TabIndex = 44
        Me.bServicesService.Text = "Service"
        Me.bServicesService.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bServicesService.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bServicesService.UseVisualStyleBackColor = False
        Me.bServicesService.Visible = False
        '
        'bServicesSearch
        '
        Me.bServicesSearch.BackColor = System.Drawing.SystemColors.Control
        Me.bServicesSearch.BackgroundImage = My.Resources.Resources.Gradient
        Me.bServicesSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bServicesSearch.EditControl = Nothing
        Me.bServicesSearch.EnableMyPaint = False
        Me.bServicesSearch.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.bServicesSearch.Image = CType(resources.GetObject("bServicesSearch.Image"), System.Drawing.Image)
        Me.bServicesSearch.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bServicesSearch.KeyShortcut = Nothing
        Me.bServicesSearch.Location = New System.Drawing.Point(91, 5)
        Me.bServicesSearch.Name = "bServicesSearch"
        Me.bServicesSearch.NotSelectedPicture = My.Resources.Resources.Gradient
        Me.bServicesSearch.Selected = False
        Me.bServicesSearch.SelectedPicture = My.Resources.Resources.Gradient_Blue
        Me.bServicesSearch.ShowKeyShortcut = False
        Me.bServicesSearch.Size = New System.Drawing.Size(80, 90)
        Me.bServicesSearch.TabIndex = 42
        Me.bServicesSearch.Text = "Search"
        Me.bServicesSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bServicesSearch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bServicesSearch.UseVisualStyleBackColor = False
        Me.bServicesSearch.Visible = False
        '
        'bServicesAdd
        '
        Me.bServicesAdd.BackColor = System.Drawing.SystemColors.Control
        Me.bServicesAdd.BackgroundImage = My.Resources.Resources.Gradient
        Me.bServicesAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bServicesAdd.EditControl = Nothing
        Me.bServicesAdd.EnableMyPaint = False
        Me.bServicesAdd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.bServicesAdd.Image = CType(resources.GetObject("bServicesAdd.Image"), System.Drawing.Image)
        Me.bServicesAdd.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bServicesAdd.KeyShortcut = Nothing
        Me.bServicesAdd.Location = New System.Drawing.Point(5, 101)
        Me.bServicesAdd.Name = "bServicesAdd"
        Me.bServicesAdd.NotSelectedPicture = My.Resources.Resources.Gradient
        Me.bServicesAdd.Selected = False
        Me.bServicesAdd.SelectedPicture = My.Resources.Resources.Gradient_Blue
        Me.bServicesAdd.ShowKeyShortcut = False
        Me.bServicesAdd.Size = New System.Drawing.Size(80, 90)
        Me.bServicesAdd.TabIndex = 45
        Me.bServicesAdd.Text = "Add"
        Me.bServicesAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bServicesAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bServicesAdd.UseVisualStyleBackColor = False
        Me.bServicesAdd.Visible = False
        '
        'bServicesModify
        '
        Me.bServicesModify.BackColor = System.Drawing.SystemColors.Control
        Me.bServicesModify.BackgroundImage = My.Resources.Resources.Gradient
        Me.bServicesModify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bServicesModify.EditControl = Nothing
        Me.bServicesModify.EnableMyPaint = False
        Me.bServicesModify.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.bServicesModify.Image = CType(resources.GetObject("bServicesModify.Image"), System.Drawing.Image)
        Me.bServicesModify.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bServicesModify.KeyShortcut = Nothing
        Me.bServicesModify.Location = New System.Drawing.Point(91, 101)
        Me.bServicesModify.Name = "bServicesModify"
        Me.bServicesModify.NotSelectedPicture = My.Resources.Resources.Gradient
        Me.bServicesModify.Selected = False
        Me.bServicesModify.SelectedPicture = My.Resources.Resources.Gradient_Blue
        Me.bServicesModify.ShowKeyShortcut = False
        Me.bServicesModify.Size = New System.Drawing.Size(80, 90)
        Me.bServicesModify.TabIndex = 46
        Me.bServicesModify.Text = "Modify"
        Me.bServicesModify.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bServicesModify.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bServicesModify.UseVisualStyleBackColor = False
        Me.bServicesModify.Visible = False
        '
        'bServicesMemorize
        '
        Me.bServicesMemorize.BackColor = System.Drawing.SystemColors.Control
        Me.bServicesMemorize.BackgroundImage = My.Resources.Resources.Gradient
        Me.bServicesMemorize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bServicesMemorize.EditControl = Nothing
        Me.bServicesMemorize.EnableMyPaint = False
        Me.bServicesMemorize.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.bServicesMemorize.Image = CType(resources.GetObject("bServicesMemorize.Image"), System.Drawing.Image)
        Me.bServicesMemorize.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bServicesMemorize.KeyShortcut = Nothing
        Me.bServicesMemorize.Location = New System.Drawing.Point(5, 197)
        Me.bServicesMemorize.Name = "bServicesMemorize"
        Me.bServicesMemorize.NotSelectedPicture = My.Resources.Resources.Gradient
        Me.bServicesMemorize.Selected = False
        Me.bServicesMemorize.SelectedPicture = My.Resources.Resources.Gradient_Blue
        Me.bServicesMemorize.ShowKeyShortcut = False
        Me.bServicesMemorize.Size = New System.Drawing.Size(80, 90)
        Me.bServicesMemorize.TabIndex = 40
        Me.bServicesMemorize.Text = "Memorize"
        Me.bServicesMemorize.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bServicesMemorize.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bServicesMemorize.UseVisualStyleBackColor = False
        Me.bServicesMemorize.Visible = False
        '
        'bServicesRecall
        '
        Me.bServicesRecall.BackColor = System.Drawing.SystemColors.Control
        Me.bServicesRecall.BackgroundImage = My.Resources.Resources.Gradient
        Me.bServicesRecall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bServicesRecall.EditControl = Nothing
        Me.bServicesRecall.EnableMyPaint = False
        Me.bServicesRecall.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.bServicesRecall.Image = CType(resources.GetObject("bServicesRecall.Image"), System.Drawing.Image)
        Me.bServicesRecall.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bServicesRecall.KeyShortcut = Nothing
        Me.bServicesRecall.Location = New System.Drawing.Point(91, 197)
        Me.bServicesRecall.Name = "bServicesRecall"
        Me.bServicesRecall.NotSelectedPicture = My.Resources.Resources.Gradient
        Me.bServicesRecall.Selected = False
        Me.bServicesRecall.SelectedPicture = My.Resources.Resources.Gradient_Blue
        Me.bServicesRecall.ShowKeyShortcut = False
        Me.bServicesRecall.Size = New System.Drawing.Size(80, 90)
        Me.bServicesRecall.TabIndex = 41
        Me.bServicesRecall.Text = "Recall"
        Me.bServicesRecall.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bServicesRecall.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bServicesRecall.UseVisualStyleBackColor = False
        Me.bServicesRecall.Visible = False
        '
        'bServicesNotes
        '
        Me.bServicesNotes.BackColor = System.Drawing.SystemColors.Control
        Me.bServicesNotes.BackgroundImage = My.Resources.Resources.Gradient
        Me.bServicesNotes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bServicesNotes.EditControl = Nothing
        Me.bServicesNotes.EnableMyPaint = False
        Me.bServicesNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.bServicesNotes.Image = CType(resources.GetObject("bServicesNotes.Image"), System.Drawing.Image)
        Me.bServicesNotes.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bServicesNotes.KeyShortcut = Nothing
        Me.bServicesNotes.Location = New System.Drawing.Point(5, 293)
        Me.bServicesNotes.Name = "bServicesNotes"
        Me.bServicesNotes.NotSelectedPicture = My.Resources.Resources.Gradient
        Me.bServicesNotes.Selected = False
        Me.bServicesNotes.SelectedPicture = My.Resources.Resources.Gradient_Blue
        Me.bServicesNotes.ShowKeyShortcut = False
        Me.bServicesNotes.Size = New System.Drawing.Size(80, 90)
        Me.bServicesNotes.TabIndex = 43
        Me.bServicesNotes.Text = "Notes"
        Me.bServicesNotes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bServicesNotes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bServicesNotes.UseVisualStyleBackColor = False
        Me.bServicesNotes.Visible = False
        '
        'splitcontainerServices
        '
        Me.splitcontainerServices.BackColor = System.Drawing.SystemColors.Control
        Me.splitcontainerServices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitcontainerServices.Location = New System.Drawing.Point(2, 6)
        Me.splitcontainerServices.Name = "splitcontainerServices"
        Me.splitcontainerServices.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitcontainerServices.Panel1
        '
        Me.splitcontainerServices.Panel1.Controls.Add(Me.GroupBox26)
        Me.splitcontainerServices.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'splitcontainerServices.Panel2
        '
        Me.splitcontainerServices.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.splitcontainerServices.Size = New System.Drawing.Size(726, 545)
        Me.splitcontainerServices.SplitterDistance = 89
        Me.splitcontainerServices.SplitterWidth = 10
        Me.splitcontainerServices.TabIndex = 20
        '
        'GroupBox26
        '
        Me.GroupBox26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox26.Controls.Add(Me.DataGridView17)
        Me.GroupBox26.Controls.Add(Me.FlowLayoutPanel46)
        Me.GroupBox26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox26.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.GroupBox26.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.GroupBox26.Size = New System.Drawing.Size(720, 83)
        Me.GroupBox26.TabIndex = 3
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Search Results"
        '
        'DataGridView17
        '
        Me.DataGridView17.AllowUserToAddRows = False
        Me.DataGridView17.AllowUserToDeleteRows = False
        Me.DataGridView17.AllowUserToResizeRows = False
        Me.DataGridView17.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView17.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23})
        Me.DataGridView17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView17.Location = New System.Drawing.Point(64, 21)
        Me.DataGridView17.Name = "DataGridView17"
        Me.DataGridView17.Size = New System.Drawing.Size(648, 54)
        Me.DataGridView17.TabIndex = 0
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn19.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "Groups"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn21.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Width = 67
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn22.HeaderText = "Price"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.Width = 65
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn23.HeaderText = "Qty"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.Width = 55
        '
        'FlowLayoutPanel46
        '
        Me.FlowLayoutPanel46.AutoSize = True
        Me.FlowLayoutPanel46.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel46.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel46.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel46.Controls.Add(Me.PictureBox71)
        Me.FlowLayoutPanel46.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel46.Location = New System.Drawing.Point(8, 21)
        Me.FlowLayoutPanel46.Name = "FlowLayoutPanel46"
        Me.FlowLayoutPanel46.Size = New System.Drawing.Size(56, 54)
        Me.FlowLayoutPanel46.TabIndex = 3
        '
        'PictureBox71
        '
        Me.PictureBox71.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox71.Image = CType(resources.GetObject("PictureBox71.Image"), System.Drawing.Image)
        Me.PictureBox71.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox71.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox71.Name = "PictureBox71"
        Me.PictureBox71.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox71.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox71.TabIndex = 0
        Me.PictureBox71.TabStop = False
        '
        'FlowLayoutPanel31
        '
        Me.FlowLayoutPanel31.AutoSize = True
        Me.FlowLayoutPanel31.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel31.BackgroundImage = My.Resources.Resources.Main_Bottom
        Me.FlowLayoutPanel31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel31.Controls.Add(Me.Label9)
        Me.FlowLayoutPanel31.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel31.Location = New System.Drawing.Point(2, 551)
        Me.FlowLayoutPanel31.Name = "FlowLayoutPanel31"
        Me.FlowLayoutPanel31.Padding = New System.Windows.Forms.Padding(3)
        Me.FlowLayoutPanel31.Size = New System.Drawing.Size(726, 27)
        Me.FlowLayoutPanel31.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label9.Location = New System.Drawing.Point(6, 5)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 17)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Note:"
        '
        'conServices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.SplitContainer16)
        Me.Name = "conServices"
        Me.Size = New System.Drawing.Size(930, 582)
        Me.SplitContainer16.Panel1.ResumeLayout(False)
        Me.SplitContainer16.Panel2.ResumeLayout(False)
        Me.SplitContainer16.Panel2.PerformLayout()
        CType(Me.SplitContainer16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer16.ResumeLayout(False)
        Me.flowServices.ResumeLayout(False)
        Me.splitcontainerServices.Panel1.ResumeLayout(False)
        CType(Me.splitcontainerServices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitcontainerServices.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        CType(Me.DataGridView17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel46.ResumeLayout(False)
        Me.FlowLayoutPanel46.PerformLayout()
        CType(Me.PictureBox71, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel31.ResumeLayout(False)
        Me.FlowLayoutPanel31.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer16 As System.Windows.Forms.SplitContainer
    Friend WithEvents flowServices As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bServicesService As CalleRex.BackButton
    Friend WithEvents bServicesSearch As CalleRex.BackButton
    Friend WithEvents bServicesAdd As CalleRex.BackButton
    Friend WithEvents bServicesModify As CalleRex.BackButton
    Friend WithEvents bServicesMemorize As CalleRex.BackButton
    Friend WithEvents bServicesRecall As CalleRex.BackButton
    Friend WithEvents bServicesNotes As CalleRex.BackButton
    Friend WithEvents splitcontainerServices As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView17 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel46 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox71 As System.Windows.Forms.PictureBox
    Friend WithEvents FlowLayoutPanel31 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
