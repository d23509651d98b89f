<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conDimensionsEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conDimensionsEditor))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rImperial = New System.Windows.Forms.RadioButton()
        Me.rMetric = New System.Windows.Forms.RadioButton()
        Me.tWidth = New System.Windows.Forms.TextBox()
        Me.tLength = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tHeight = New System.Windows.Forms.TextBox()
        Me.tWeight = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.bCopy = New System.Windows.Forms.Button()
        Me.bPaste = New System.Windows.Forms.Button()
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
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 37.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 62.5!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(697, 523)
        Me.TableLayoutPanel1.TabIndex = 64
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rImperial)
        Me.Panel1.Controls.Add(Me.rMetric)
        Me.Panel1.Controls.Add(Me.tWidth)
        Me.Panel1.Controls.Add(Me.tLength)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.tHeight)
        Me.Panel1.Controls.Add(Me.tWeight)
        Me.Panel1.Controls.Add(Me.Label65)
        Me.Panel1.Location = New System.Drawing.Point(227, 135)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(242, 164)
        Me.Panel1.TabIndex = 49
        '
        'rImperial
        '
        Me.rImperial.AutoSize = True
        Me.rImperial.Location = New System.Drawing.Point(128, 136)
        Me.rImperial.Name = "rImperial"
        Me.rImperial.Size = New System.Drawing.Size(88, 19)
        Me.rImperial.TabIndex = 5
        Me.rImperial.TabStop = True
        Me.rImperial.Text = "Inches / lbs"
        Me.rImperial.UseVisualStyleBackColor = True
        '
        'rMetric
        '
        Me.rMetric.AutoSize = True
        Me.rMetric.Location = New System.Drawing.Point(128, 111)
        Me.rMetric.Name = "rMetric"
        Me.rMetric.Size = New System.Drawing.Size(66, 19)
        Me.rMetric.TabIndex = 4
        Me.rMetric.TabStop = True
        Me.rMetric.Text = "cm / Kg"
        Me.rMetric.UseVisualStyleBackColor = True
        '
        'tWidth
        '
        Me.tWidth.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tWidth.Location = New System.Drawing.Point(128, 30)
        Me.tWidth.Name = "tWidth"
        Me.tWidth.Size = New System.Drawing.Size(104, 21)
        Me.tWidth.TabIndex = 1
        '
        'tLength
        '
        Me.tLength.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tLength.Location = New System.Drawing.Point(128, 3)
        Me.tLength.Name = "tLength"
        Me.tLength.Size = New System.Drawing.Size(104, 21)
        Me.tLength.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(5, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 15)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Weight"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(5, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 15)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Height"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(5, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 15)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Width"
        '
        'tHeight
        '
        Me.tHeight.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tHeight.Location = New System.Drawing.Point(128, 57)
        Me.tHeight.Name = "tHeight"
        Me.tHeight.Size = New System.Drawing.Size(104, 21)
        Me.tHeight.TabIndex = 2
        '
        'tWeight
        '
        Me.tWeight.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tWeight.Location = New System.Drawing.Point(128, 84)
        Me.tWeight.Name = "tWeight"
        Me.tWeight.Size = New System.Drawing.Size(104, 21)
        Me.tWeight.TabIndex = 3
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label65.Location = New System.Drawing.Point(5, 6)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(45, 15)
        Me.Label65.TabIndex = 43
        Me.Label65.Text = "Length"
        '
        'tName
        '
        Me.tName.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tName.Location = New System.Drawing.Point(130, 3)
        Me.tName.Name = "tName"
        Me.tName.Size = New System.Drawing.Size(104, 21)
        Me.tName.TabIndex = 44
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
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(56, 498)
        Me.FlowLayoutPanel6.TabIndex = 57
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
        Me.bCopy.BackColor = System.Drawing.SystemColors.Control
        Me.bCopy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bCopy.Location = New System.Drawing.Point(1, 53)
        Me.bCopy.Margin = New System.Windows.Forms.Padding(1)
        Me.bCopy.Name = "bCopy"
        Me.bCopy.Size = New System.Drawing.Size(50, 28)
        Me.bCopy.TabIndex = 8
        Me.bCopy.Text = "Copy"
        Me.bCopy.UseVisualStyleBackColor = True
        '
        'bPaste
        '
        Me.bPaste.BackColor = System.Drawing.SystemColors.Control
        Me.bPaste.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bPaste.Location = New System.Drawing.Point(1, 83)
        Me.bPaste.Margin = New System.Windows.Forms.Padding(1)
        Me.bPaste.Name = "bPaste"
        Me.bPaste.Size = New System.Drawing.Size(50, 28)
        Me.bPaste.TabIndex = 9
        Me.bPaste.Text = "Paste"
        Me.bPaste.UseVisualStyleBackColor = True
        '
        'Panel50
        '
        Me.Panel50.BackgroundImage = My.Resources.Resources.Gradient_Blue
        Me.Panel50.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel50.Controls.Add(Me.Label71)
        Me.Panel50.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel50.Location = New System.Drawing.Point(0, 0)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(697, 25)
        Me.Panel50.TabIndex = 63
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
        Me.Label71.Size = New System.Drawing.Size(697, 25)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "Dimensions Editor"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel51
        '
        Me.Panel51.BackgroundImage = My.Resources.Resources.Main_Grey
        Me.Panel51.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel51.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel51.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel51.Location = New System.Drawing.Point(0, 523)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(697, 70)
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
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(697, 70)
        Me.TableLayoutPanel3.TabIndex = 31
        '
        'bCancel
        '
        Me.bCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.bCancel.BackColor = System.Drawing.SystemColors.Control
        Me.bCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Image = CType(resources.GetObject("bCancel.Image"), System.Drawing.Image)
        Me.bCancel.Location = New System.Drawing.Point(358, 5)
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
        Me.bOK.Location = New System.Drawing.Point(278, 5)
        Me.bOK.Margin = New System.Windows.Forms.Padding(3, 0, 10, 0)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(60, 60)
        Me.bOK.TabIndex = 0
        Me.bOK.UseVisualStyleBackColor = True
        '
        'conDimensionsEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.FlowLayoutPanel6)
        Me.Controls.Add(Me.Panel50)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel51)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conDimensionsEditor"
        Me.Size = New System.Drawing.Size(697, 593)
        Me.TableLayoutPanel1.ResumeLayout(False)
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
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel50 As System.Windows.Forms.Panel
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents tLength As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tHeight As System.Windows.Forms.TextBox
    Friend WithEvents tName As System.Windows.Forms.TextBox
    Friend WithEvents rImperial As System.Windows.Forms.RadioButton
    Friend WithEvents rMetric As System.Windows.Forms.RadioButton
    Friend WithEvents bCopy As System.Windows.Forms.Button
    Friend WithEvents bPaste As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents bOK As System.Windows.Forms.Button

End Class
