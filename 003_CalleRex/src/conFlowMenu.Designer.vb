<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conFlowMenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conFlowMenu))
        Me.flowBig = New System.Windows.Forms.FlowLayoutPanel()
        Me.flowMini = New System.Windows.Forms.FlowLayoutPanel()
        Me.panelEditMode = New System.Windows.Forms.Panel()
        Me.bEditMode = New CalleRex.BackButton()
        Me.panelRemove = New System.Windows.Forms.Panel()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.panelControl = New System.Windows.Forms.Panel()
        Me.flowNotes = New System.Windows.Forms.FlowLayoutPanel()
        Me.bAddNote = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.panelNote = New System.Windows.Forms.Panel()
        Me.panelLeft = New System.Windows.Forms.Panel()
        Me.panelRight = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bButtonTemplateBig = New CalleRex.BackButton()
        Me.bButtonTemplateMini = New CalleRex.BackButton()
        Me.panelEditMode.SuspendLayout()
        Me.panelRemove.SuspendLayout()
        Me.flowNotes.SuspendLayout()
        Me.panelLeft.SuspendLayout()
        Me.panelRight.SuspendLayout()
        Me.SuspendLayout()
        '
        'flowBig
        '
        Me.flowBig.AutoScroll = True
        Me.flowBig.BackColor = System.Drawing.SystemColors.Control
        Me.flowBig.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.flowBig.Location = New System.Drawing.Point(14, 13)
        Me.flowBig.MinimumSize = New System.Drawing.Size(85, 4)
        Me.flowBig.Name = "flowBig"
        Me.flowBig.Padding = New System.Windows.Forms.Padding(5, 5, 0, 5)
        Me.flowBig.Size = New System.Drawing.Size(110, 57)
        Me.flowBig.TabIndex = 14
        '
        'flowMini
        '
        Me.flowMini.AutoScroll = True
        Me.flowMini.BackColor = System.Drawing.SystemColors.Control
        Me.flowMini.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.flowMini.Location = New System.Drawing.Point(14, 76)
        Me.flowMini.Name = "flowMini"
        Me.flowMini.Padding = New System.Windows.Forms.Padding(5, 5, 0, 5)
        Me.flowMini.Size = New System.Drawing.Size(110, 46)
        Me.flowMini.TabIndex = 15
        '
        'panelEditMode
        '
        Me.panelEditMode.Controls.Add(Me.bEditMode)
        Me.panelEditMode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelEditMode.Location = New System.Drawing.Point(0, 483)
        Me.panelEditMode.Name = "panelEditMode"
        Me.panelEditMode.Padding = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.panelEditMode.Size = New System.Drawing.Size(156, 48)
        Me.panelEditMode.TabIndex = 17
        Me.panelEditMode.Visible = False
        '
        'bEditMode
        '
        Me.bEditMode.BackColor = System.Drawing.Color.Transparent
        Me.bEditMode.BackgroundImage = My.Resources.Resources.Gradient
        Me.bEditMode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEditMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bEditMode.EditControl = Nothing
        Me.bEditMode.EnableMyPaint = False
        Me.bEditMode.FlatAppearance.BorderSize = 0
        Me.bEditMode.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bEditMode.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bEditMode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.bEditMode.Image = CType(resources.GetObject("bEditMode.Image"), System.Drawing.Image)
        Me.bEditMode.KeyShortcut = Nothing
        Me.bEditMode.Location = New System.Drawing.Point(3, 6)
        Me.bEditMode.Name = "bEditMode"
        Me.bEditMode.NotSelectedPicture = My.Resources.Resources.Gradient
        Me.bEditMode.Selected = False
        Me.bEditMode.SelectedPicture = CType(resources.GetObject("bEditMode.SelectedPicture"), System.Drawing.Bitmap)
        Me.bEditMode.ShowKeyShortcut = False
        Me.bEditMode.Size = New System.Drawing.Size(150, 39)
        Me.bEditMode.TabIndex = 1
        Me.bEditMode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.bEditMode, "Edit mode")
        Me.bEditMode.UseVisualStyleBackColor = True
        '
        'panelRemove
        '
        Me.panelRemove.Controls.Add(Me.bRemove)
        Me.panelRemove.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelRemove.Location = New System.Drawing.Point(0, 531)
        Me.panelRemove.Name = "panelRemove"
        Me.panelRemove.Padding = New System.Windows.Forms.Padding(3, 6, 3, 2)
        Me.panelRemove.Size = New System.Drawing.Size(156, 42)
        Me.panelRemove.TabIndex = 16
        Me.panelRemove.Visible = False
        '
        'bRemove
        '
        Me.bRemove.BackgroundImage = My.Resources.Resources.Gradient
        Me.bRemove.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bRemove.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bRemove.Image = CType(resources.GetObject("bRemove.Image"), System.Drawing.Image)
        Me.bRemove.Location = New System.Drawing.Point(3, 6)
        Me.bRemove.Name = "bRemove"
        Me.bRemove.Padding = New System.Windows.Forms.Padding(2)
        Me.bRemove.Size = New System.Drawing.Size(150, 34)
        Me.bRemove.TabIndex = 0
        Me.bRemove.UseVisualStyleBackColor = True
        '
        'panelControl
        '
        Me.panelControl.BackColor = System.Drawing.SystemColors.Control
        Me.panelControl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panelControl.Location = New System.Drawing.Point(27, 42)
        Me.panelControl.Margin = New System.Windows.Forms.Padding(0)
        Me.panelControl.Name = "panelControl"
        Me.panelControl.Size = New System.Drawing.Size(246, 294)
        Me.panelControl.TabIndex = 19
        '
        'flowNotes
        '
        Me.flowNotes.AutoSize = True
        Me.flowNotes.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flowNotes.BackgroundImage = My.Resources.Resources.Gradient_Blue
        Me.flowNotes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.flowNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flowNotes.Controls.Add(Me.bAddNote)
        Me.flowNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.flowNotes.Location = New System.Drawing.Point(5, 534)
        Me.flowNotes.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.flowNotes.Name = "flowNotes"
        Me.flowNotes.Padding = New System.Windows.Forms.Padding(3)
        Me.flowNotes.Size = New System.Drawing.Size(736, 37)
        Me.flowNotes.TabIndex = 18
        Me.flowNotes.Visible = False
        '
        'bAddNote
        '
        Me.bAddNote.BackgroundImage = My.Resources.Resources.Gradient
        Me.bAddNote.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddNote.Image = CType(resources.GetObject("bAddNote.Image"), System.Drawing.Image)
        Me.bAddNote.Location = New System.Drawing.Point(3, 3)
        Me.bAddNote.Margin = New System.Windows.Forms.Padding(0, 0, 3, 3)
        Me.bAddNote.Name = "bAddNote"
        Me.bAddNote.Size = New System.Drawing.Size(26, 26)
        Me.bAddNote.TabIndex = 64
        Me.bAddNote.UseVisualStyleBackColor = True
        '
        'panelNote
        '
        Me.panelNote.AutoSize = True
        Me.panelNote.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelNote.Location = New System.Drawing.Point(60, 36)
        Me.panelNote.Name = "panelNote"
        Me.panelNote.Size = New System.Drawing.Size(0, 0)
        Me.panelNote.TabIndex = 81
        '
        'panelLeft
        '
        Me.panelLeft.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelLeft.BackColor = System.Drawing.SystemColors.Control
        Me.panelLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panelLeft.Controls.Add(Me.flowMini)
        Me.panelLeft.Controls.Add(Me.panelEditMode)
        Me.panelLeft.Controls.Add(Me.panelRemove)
        Me.panelLeft.Controls.Add(Me.flowBig)
        Me.panelLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelLeft.Location = New System.Drawing.Point(0, 0)
        Me.panelLeft.Name = "panelLeft"
        Me.panelLeft.Size = New System.Drawing.Size(156, 573)
        Me.panelLeft.TabIndex = 82
        '
        'panelRight
        '
        Me.panelRight.BackColor = System.Drawing.SystemColors.Control
        Me.panelRight.Controls.Add(Me.Panel1)
        Me.panelRight.Controls.Add(Me.panelControl)
        Me.panelRight.Controls.Add(Me.bButtonTemplateBig)
        Me.panelRight.Controls.Add(Me.bButtonTemplateMini)
        Me.panelRight.Controls.Add(Me.panelNote)
        Me.panelRight.Controls.Add(Me.flowNotes)
        Me.panelRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelRight.Location = New System.Drawing.Point(156, 0)
        Me.panelRight.Margin = New System.Windows.Forms.Padding(0)
        Me.panelRight.Name = "panelRight"
        Me.panelRight.Padding = New System.Windows.Forms.Padding(5, 0, 0, 2)
        Me.panelRight.Size = New System.Drawing.Size(741, 573)
        Me.panelRight.TabIndex = 83
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(5, 532)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(736, 2)
        Me.Panel1.TabIndex = 82
        '
        'bButtonTemplateBig
        '
        Me.bButtonTemplateBig.BackColor = System.Drawing.Color.Transparent
        Me.bButtonTemplateBig.BackgroundImage = My.Resources.Resources.Gradient
        Me.bButtonTemplateBig.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bButtonTemplateBig.EditControl = Nothing
        Me.bButtonTemplateBig.EnableMyPaint = False
        Me.bButtonTemplateBig.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.bButtonTemplateBig.FlatAppearance.BorderSize = 0
        Me.bButtonTemplateBig.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bButtonTemplateBig.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.bButtonTemplateBig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bButtonTemplateBig.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.bButtonTemplateBig.Image = CType(resources.GetObject("bButtonTemplateBig.Image"), System.Drawing.Image)
        Me.bButtonTemplateBig.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bButtonTemplateBig.KeyShortcut = Nothing
        Me.bButtonTemplateBig.Location = New System.Drawing.Point(301, 48)
        Me.bButtonTemplateBig.Name = "bButtonTemplateBig"
        Me.bButtonTemplateBig.NotSelectedPicture = My.Resources.Resources.Gradient
        Me.bButtonTemplateBig.Selected = False
        Me.bButtonTemplateBig.SelectedPicture = My.Resources.Resources.Gradient_Blue
        Me.bButtonTemplateBig.ShowKeyShortcut = False
        Me.bButtonTemplateBig.Size = New System.Drawing.Size(80, 90)
        Me.bButtonTemplateBig.TabIndex = 42
        Me.bButtonTemplateBig.Text = "Invoice"
        Me.bButtonTemplateBig.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bButtonTemplateBig.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bButtonTemplateBig.UseVisualStyleBackColor = False
        Me.bButtonTemplateBig.Visible = False
        '
        'bButtonTemplateMini
        '
        Me.bButtonTemplateMini.BackColor = System.Drawing.Color.Transparent
        Me.bButtonTemplateMini.BackgroundImage = My.Resources.Resources.Gradient
        Me.bButtonTemplateMini.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bButtonTemplateMini.EditControl = Nothing
        Me.bButtonTemplateMini.EnableMyPaint = False
        Me.bButtonTemplateMini.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.bButtonTemplateMini.FlatAppearance.BorderSize = 0
        Me.bButtonTemplateMini.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bButtonTemplateMini.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.bButtonTemplateMini.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bButtonTemplateMini.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.bButtonTemplateMini.Image = CType(resources.GetObject("bButtonTemplateMini.Image"), System.Drawing.Image)
        Me.bButtonTemplateMini.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bButtonTemplateMini.KeyShortcut = Nothing
        Me.bButtonTemplateMini.Location = New System.Drawing.Point(282, 189)
        Me.bButtonTemplateMini.Margin = New System.Windows.Forms.Padding(1)
        Me.bButtonTemplateMini.Name = "bButtonTemplateMini"
        Me.bButtonTemplateMini.NotSelectedPicture = My.Resources.Resources.Gradient
        Me.bButtonTemplateMini.Selected = False
        Me.bButtonTemplateMini.SelectedPicture = My.Resources.Resources.Gradient_Blue
        Me.bButtonTemplateMini.ShowKeyShortcut = False
        Me.bButtonTemplateMini.Size = New System.Drawing.Size(115, 38)
        Me.bButtonTemplateMini.TabIndex = 80
        Me.bButtonTemplateMini.Text = "Invoice"
        Me.bButtonTemplateMini.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bButtonTemplateMini.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bButtonTemplateMini.UseVisualStyleBackColor = False
        Me.bButtonTemplateMini.Visible = False
        '
        'conFlowMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.panelRight)
        Me.Controls.Add(Me.panelLeft)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conFlowMenu"
        Me.Size = New System.Drawing.Size(897, 573)
        Me.panelEditMode.ResumeLayout(False)
        Me.panelRemove.ResumeLayout(False)
        Me.flowNotes.ResumeLayout(False)
        Me.panelLeft.ResumeLayout(False)
        Me.panelRight.ResumeLayout(False)
        Me.panelRight.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents flowBig As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bButtonTemplateBig As CalleRex.BackButton
    Friend WithEvents flowMini As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bButtonTemplateMini As CalleRex.BackButton
    Friend WithEvents panelControl As System.Windows.Forms.Panel
    Friend WithEvents flowNotes As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents panelRemove As System.Windows.Forms.Panel
    Friend WithEvents bRemove As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents panelEditMode As System.Windows.Forms.Panel
    Friend WithEvents bEditMode As BackButton
    Friend WithEvents bAddNote As System.Windows.Forms.Button
    Friend WithEvents panelNote As System.Windows.Forms.Panel
    Friend WithEvents panelLeft As System.Windows.Forms.Panel
    Friend WithEvents panelRight As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
