<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conThumbnail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conThumbnail))
        Me.picThumbnail = New System.Windows.Forms.PictureBox()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.bEdit = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picMinimize = New System.Windows.Forms.PictureBox()
        Me.picMaximize = New System.Windows.Forms.PictureBox()
        Me.bAddToBasket = New System.Windows.Forms.Button()
        Me.bShowFile = New System.Windows.Forms.Button()
        Me.bShowNotes = New System.Windows.Forms.Button()
        Me.panel = New System.Windows.Forms.Panel()
        Me.tDescription = New System.Windows.Forms.TextBox()
        Me.panelNotes = New System.Windows.Forms.Panel()
        Me.panelEdit = New System.Windows.Forms.Panel()
        CType(Me.picThumbnail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picMinimize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMaximize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel.SuspendLayout()
        Me.panelNotes.SuspendLayout()
        Me.panelEdit.SuspendLayout()
        Me.SuspendLayout()
        '
        'picThumbnail
        '
        Me.picThumbnail.BackColor = System.Drawing.Color.Transparent
        Me.picThumbnail.Location = New System.Drawing.Point(3, 3)
        Me.picThumbnail.Name = "picThumbnail"
        Me.picThumbnail.Size = New System.Drawing.Size(100, 100)
        Me.picThumbnail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picThumbnail.TabIndex = 0
        Me.picThumbnail.TabStop = False
        '
        'bRemove
        '
        Me.bRemove.BackColor = System.Drawing.SystemColors.Control
        Me.bRemove.BackgroundImage = CType(resources.GetObject("bRemove.BackgroundImage"), System.Drawing.Image)
        Me.bRemove.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bRemove.Image = CType(resources.GetObject("bRemove.Image"), System.Drawing.Image)
        Me.bRemove.Location = New System.Drawing.Point(3, 3)
        Me.bRemove.Name = "bRemove"
        Me.bRemove.Size = New System.Drawing.Size(23, 23)
        Me.bRemove.TabIndex = 65
        Me.bRemove.UseVisualStyleBackColor = False
        '
        'bEdit
        '
        Me.bEdit.BackColor = System.Drawing.SystemColors.Control
        Me.bEdit.BackgroundImage = CType(resources.GetObject("bEdit.BackgroundImage"), System.Drawing.Image)
        Me.bEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bEdit.Image = CType(resources.GetObject("bEdit.Image"), System.Drawing.Image)
        Me.bEdit.Location = New System.Drawing.Point(41, 3)
        Me.bEdit.Name = "bEdit"
        Me.bEdit.Size = New System.Drawing.Size(23, 23)
        Me.bEdit.TabIndex = 64
        Me.bEdit.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.picMinimize)
        Me.Panel1.Controls.Add(Me.picMaximize)
        Me.Panel1.Controls.Add(Me.picThumbnail)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(2, 31)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(106, 107)
        Me.Panel1.TabIndex = 67
        '
        'picMinimize
        '
        Me.picMinimize.Image = CType(resources.GetObject("picMinimize.Image"), System.Drawing.Image)
        Me.picMinimize.Location = New System.Drawing.Point(55, 38)
        Me.picMinimize.Name = "picMinimize"
        Me.picMinimize.Size = New System.Drawing.Size(18, 18)
        Me.picMinimize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMinimize.TabIndex = 68
        Me.picMinimize.TabStop = False
        Me.picMinimize.Visible = False
        '
        'picMaximize
        '
        Me.picMaximize.Image = CType(resources.GetObject("picMaximize.Image"), System.Drawing.Image)
        Me.picMaximize.Location = New System.Drawing.Point(31, 38)
        Me.picMaximize.Name = "picMaximize"
        Me.picMaximize.Size = New System.Drawing.Size(18, 18)
        Me.picMaximize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMaximize.TabIndex = 67
        Me.picMaximize.TabStop = False
        Me.picMaximize.Visible = False
        '
        'bAddToBasket
        '
        Me.bAddToBasket.BackColor = System.Drawing.SystemColors.Control
        Me.bAddToBasket.BackgroundImage = CType(resources.GetObject("bAddToBasket.BackgroundImage"), System.Drawing.Image)
        Me.bAddToBasket.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddToBasket.Image = CType(resources.GetObject("bAddToBasket.Image"), System.Drawing.Image)
        Me.bAddToBasket.Location = New System.Drawing.Point(80, 4)
        Me.bAddToBasket.Name = "bAddToBasket"
        Me.bAddToBasket.Size = New System.Drawing.Size(23, 23)
        Me.bAddToBasket.TabIndex = 70
        Me.bAddToBasket.UseVisualStyleBackColor = False
        Me.bAddToBasket.Visible = False
        '
        'bShowFile
        '
        Me.bShowFile.BackColor = System.Drawing.SystemColors.Control
        Me.bShowFile.BackgroundImage = CType(resources.GetObject("bShowFile.BackgroundImage"), System.Drawing.Image)
        Me.bShowFile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowFile.Image = CType(resources.GetObject("bShowFile.Image"), System.Drawing.Image)
        Me.bShowFile.Location = New System.Drawing.Point(3, 3)
        Me.bShowFile.Name = "bShowFile"
        Me.bShowFile.Size = New System.Drawing.Size(23, 23)
        Me.bShowFile.TabIndex = 69
        Me.bShowFile.UseVisualStyleBackColor = False
        '
        'bShowNotes
        '
        Me.bShowNotes.BackColor = System.Drawing.SystemColors.Control
        Me.bShowNotes.BackgroundImage = CType(resources.GetObject("bShowNotes.BackgroundImage"), System.Drawing.Image)
        Me.bShowNotes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowNotes.Enabled = False
        Me.bShowNotes.Image = CType(resources.GetObject("bShowNotes.Image"), System.Drawing.Image)
        Me.bShowNotes.Location = New System.Drawing.Point(41, 3)
        Me.bShowNotes.Name = "bShowNotes"
        Me.bShowNotes.Size = New System.Drawing.Size(23, 23)
        Me.bShowNotes.TabIndex = 66
        Me.bShowNotes.UseVisualStyleBackColor = False
        '
        'panel
        '
        Me.panel.BackColor = System.Drawing.Color.Transparent
        Me.panel.Controls.Add(Me.bShowFile)
        Me.panel.Controls.Add(Me.bShowNotes)
        Me.panel.Controls.Add(Me.bAddToBasket)
        Me.panel.Dock = System.Windows.Forms.DockStyle.Top
        Me.panel.Location = New System.Drawing.Point(2, 138)
        Me.panel.Name = "panel"
        Me.panel.Size = New System.Drawing.Size(106, 30)
        Me.panel.TabIndex = 71
        '
        'tDescription
        '
        Me.tDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tDescription.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.tDescription.Location = New System.Drawing.Point(2, 2)
        Me.tDescription.Multiline = True
        Me.tDescription.Name = "tDescription"
        Me.tDescription.ReadOnly = True
        Me.tDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tDescription.Size = New System.Drawing.Size(102, 71)
        Me.tDescription.TabIndex = 68
        '
        'panelNotes
        '
        Me.panelNotes.BackColor = System.Drawing.Color.Transparent
        Me.panelNotes.Controls.Add(Me.tDescription)
        Me.panelNotes.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelNotes.Location = New System.Drawing.Point(2, 168)
        Me.panelNotes.Name = "panelNotes"
        Me.panelNotes.Padding = New System.Windows.Forms.Padding(2)
        Me.panelNotes.Size = New System.Drawing.Size(106, 75)
        Me.panelNotes.TabIndex = 72
        Me.panelNotes.Visible = False
        '
        'panelEdit
        '
        Me.panelEdit.BackColor = System.Drawing.Color.Transparent
        Me.panelEdit.Controls.Add(Me.bRemove)
        Me.panelEdit.Controls.Add(Me.bEdit)
        Me.panelEdit.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelEdit.Location = New System.Drawing.Point(2, 2)
        Me.panelEdit.Name = "panelEdit"
        Me.panelEdit.Size = New System.Drawing.Size(106, 29)
        Me.panelEdit.TabIndex = 73
        '
        'conThumbnail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.Gradient
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.panelNotes)
        Me.Controls.Add(Me.panel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panelEdit)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.MinimumSize = New System.Drawing.Size(110, 0)
        Me.Name = "conThumbnail"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.Size = New System.Drawing.Size(110, 245)
        CType(Me.picThumbnail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picMinimize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMaximize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel.ResumeLayout(False)
        Me.panelNotes.ResumeLayout(False)
        Me.panelNotes.PerformLayout()
        Me.panelEdit.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bRemove As System.Windows.Forms.Button
    Friend WithEvents bEdit As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents bShowNotes As System.Windows.Forms.Button
    Public WithEvents picThumbnail As System.Windows.Forms.PictureBox
    Private WithEvents picMinimize As System.Windows.Forms.PictureBox
    Private WithEvents picMaximize As System.Windows.Forms.PictureBox
    Friend WithEvents bShowFile As System.Windows.Forms.Button
    Friend WithEvents bAddToBasket As System.Windows.Forms.Button
    Friend WithEvents panel As System.Windows.Forms.Panel
    Friend WithEvents tDescription As System.Windows.Forms.TextBox
    Friend WithEvents panelNotes As System.Windows.Forms.Panel
    Friend WithEvents panelEdit As System.Windows.Forms.Panel

End Class
