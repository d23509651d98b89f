<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conProductPictures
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conProductPictures))
        Me.groupPictures = New System.Windows.Forms.GroupBox
        Me.SplitContainer21 = New System.Windows.Forms.SplitContainer
        Me.flowPictures = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.flowPicProductLarge = New System.Windows.Forms.FlowLayoutPanel
        Me.picProductLargePic = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.chZoomToFit = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.tDescription = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.tFileName = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.lSize = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.FlowLayoutPanel37 = New System.Windows.Forms.FlowLayoutPanel
        Me.PictureBox23 = New System.Windows.Forms.PictureBox
        Me.bAddPicture = New System.Windows.Forms.Button
        Me.groupPictures.SuspendLayout()
        CType(Me.SplitContainer21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer21.Panel1.SuspendLayout()
        Me.SplitContainer21.Panel2.SuspendLayout()
        Me.SplitContainer21.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.flowPicProductLarge.SuspendLayout()
        CType(Me.picProductLargePic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.FlowLayoutPanel37.SuspendLayout()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'groupPictures
        '
        Me.groupPictures.Controls.Add(Me.SplitContainer21)
        Me.groupPictures.Controls.Add(Me.FlowLayoutPanel37)
        Me.groupPictures.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupPictures.Location = New System.Drawing.Point(0, 0)
        Me.groupPictures.Name = "groupPictures"
        Me.groupPictures.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.groupPictures.Size = New System.Drawing.Size(891, 640)
        Me.groupPictures.TabIndex = 5
        Me.groupPictures.TabStop = False
        Me.groupPictures.Text = "Pictures"
        '
        'SplitContainer21
        '
        Me.SplitContainer21.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer21.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer21.Location = New System.Drawing.Point(64, 19)
        Me.SplitContainer21.Name = "SplitContainer21"
        '
        'SplitContainer21.Panel1
        '
        Me.SplitContainer21.Panel1.Controls.Add(Me.flowPictures)
        Me.SplitContainer21.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        '
        'SplitContainer21.Panel2
        '
        Me.SplitContainer21.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SplitContainer21.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer21.Panel2.Controls.Add(Me.Panel4)
        Me.SplitContainer21.Panel2.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.SplitContainer21.Size = New System.Drawing.Size(819, 613)
        Me.SplitContainer21.SplitterDistance = 131
        Me.SplitContainer21.SplitterWidth = 5
        Me.SplitContainer21.TabIndex = 17
        '
        'flowPictures
        '
        Me.flowPictures.AutoScroll = True
        Me.flowPictures.BackColor = System.Drawing.Color.Gray
        Me.flowPictures.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.flowPictures.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flowPictures.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flowPictures.Location = New System.Drawing.Point(0, 0)
        Me.flowPictures.MinimumSize = New System.Drawing.Size(85, 4)
        Me.flowPictures.Name = "flowPictures"
        Me.flowPictures.Padding = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.flowPictures.Size = New System.Drawing.Size(128, 613)
        Me.flowPictures.TabIndex = 15
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(680, 563)
        Me.Panel1.TabIndex = 19
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel2.Controls.Add(Me.flowPicProductLarge)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 83)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel2.Size = New System.Drawing.Size(680, 480)
        Me.Panel2.TabIndex = 2
        '
        'flowPicProductLarge
        '
        Me.flowPicProductLarge.AutoScroll = True
        Me.flowPicProductLarge.BackColor = System.Drawing.SystemColors.Control
        Me.flowPicProductLarge.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flowPicProductLarge.Controls.Add(Me.picProductLargePic)
        Me.flowPicProductLarge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flowPicProductLarge.Location = New System.Drawing.Point(3, 3)
        Me.flowPicProductLarge.Name = "flowPicProductLarge"
        Me.flowPicProductLarge.Size = New System.Drawing.Size(674, 474)
        Me.flowPicProductLarge.TabIndex = 0
        '
        'picProductLargePic
        '
        Me.picProductLargePic.BackColor = System.Drawing.Color.Transparent
        Me.picProductLargePic.Location = New System.Drawing.Point(5, 5)
        Me.picProductLargePic.Margin = New System.Windows.Forms.Padding(5)
        Me.picProductLargePic.Name = "picProductLargePic"
        Me.picProductLargePic.Size = New System.Drawing.Size(100, 100)
        Me.picProductLargePic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProductLargePic.TabIndex = 0
        Me.picProductLargePic.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chZoomToFit)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 60)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(680, 23)
        Me.Panel3.TabIndex = 3
        '
        'chZoomToFit
        '
        Me.chZoomToFit.AutoSize = True
        Me.chZoomToFit.BackColor = System.Drawing.Color.Transparent
        Me.chZoomToFit.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chZoomToFit.Location = New System.Drawing.Point(6, 3)
        Me.chZoomToFit.Margin = New System.Windows.Forms.Padding(0)
        Me.chZoomToFit.Name = "chZoomToFit"
        Me.chZoomToFit.Size = New System.Drawing.Size(87, 19)
        Me.chZoomToFit.TabIndex = 1
        Me.chZoomToFit.Text = "Zoom to Fit"
        Me.chZoomToFit.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.tDescription, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(680, 60)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Description"
        '
        'tDescription
        '
        Me.tDescription.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tDescription.Location = New System.Drawing.Point(3, 18)
        Me.tDescription.Multiline = True
        Me.tDescription.Name = "tDescription"
        Me.tDescription.ReadOnly = True
        Me.tDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tDescription.Size = New System.Drawing.Size(674, 39)
        Me.tDescription.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.lSize)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(3, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel4.Size = New System.Drawing.Size(680, 50)
        Me.Panel4.TabIndex = 18
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.tFileName)
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(2, 21)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(676, 27)
        Me.Panel5.TabIndex = 2
        '
        'tFileName
        '
        Me.tFileName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tFileName.Location = New System.Drawing.Point(117, 0)
        Me.tFileName.Name = "tFileName"
        Me.tFileName.ReadOnly = True
        Me.tFileName.Size = New System.Drawing.Size(559, 21)
        Me.tFileName.TabIndex = 3
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(117, 27)
        Me.Panel6.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(1, 3)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Filename"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lSize
        '
        Me.lSize.AutoSize = True
        Me.lSize.BackColor = System.Drawing.Color.Transparent
        Me.lSize.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lSize.Location = New System.Drawing.Point(116, 3)
        Me.lSize.Margin = New System.Windows.Forms.Padding(0)
        Me.lSize.Name = "lSize"
        Me.lSize.Size = New System.Drawing.Size(60, 15)
        Me.lSize.TabIndex = 1
        Me.lSize.Text = "200 x 250"
        Me.lSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label17.Location = New System.Drawing.Point(3, 3)
        Me.Label17.Margin = New System.Windows.Forms.Padding(0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 15)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Original Size"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel37
        '
        Me.FlowLayoutPanel37.AutoSize = True
        Me.FlowLayoutPanel37.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel37.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel37.Controls.Add(Me.PictureBox23)
        Me.FlowLayoutPanel37.Controls.Add(Me.bAddPicture)
        Me.FlowLayoutPanel37.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel37.Location = New System.Drawing.Point(8, 19)
        Me.FlowLayoutPanel37.Name = "FlowLayoutPanel37"
        Me.FlowLayoutPanel37.Size = New System.Drawing.Size(56, 613)
        Me.FlowLayoutPanel37.TabIndex = 16
        '
        'PictureBox23
        '
        Me.PictureBox23.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox23.Image = CType(resources.GetObject("PictureBox23.Image"), System.Drawing.Image)
        Me.PictureBox23.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox23.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox23.TabIndex = 0
        Me.PictureBox23.TabStop = False
        '
        'bAddPicture
        '
        Me.bAddPicture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddPicture.Image = CType(resources.GetObject("bAddPicture.Image"), System.Drawing.Image)
        Me.bAddPicture.Location = New System.Drawing.Point(1, 53)
        Me.bAddPicture.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddPicture.Name = "bAddPicture"
        Me.bAddPicture.Size = New System.Drawing.Size(50, 28)
        Me.bAddPicture.TabIndex = 63
        Me.bAddPicture.UseVisualStyleBackColor = True
        '
        'conProductPictures
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.groupPictures)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conProductPictures"
        Me.Size = New System.Drawing.Size(891, 640)
        Me.groupPictures.ResumeLayout(False)
        Me.groupPictures.PerformLayout()
        Me.SplitContainer21.Panel1.ResumeLayout(False)
        Me.SplitContainer21.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer21.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.flowPicProductLarge.ResumeLayout(False)
        Me.flowPicProductLarge.PerformLayout()
        CType(Me.picProductLargePic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.FlowLayoutPanel37.ResumeLayout(False)
        Me.FlowLayoutPanel37.PerformLayout()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents groupPictures As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer21 As System.Windows.Forms.SplitContainer
    Friend WithEvents flowPictures As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents flowPicProductLarge As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents picProductLargePic As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents chZoomToFit As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel37 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddPicture As System.Windows.Forms.Button
    Friend WithEvents lSize As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tDescription As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents tFileName As System.Windows.Forms.TextBox

End Class
