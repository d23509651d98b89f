<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conCouponEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conCouponEditor))
        Me.Panel51 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.bOK = New System.Windows.Forms.Button()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.bCopy = New System.Windows.Forms.Button()
        Me.bPaste = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tNotes = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tCode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tMinOrder = New System.Windows.Forms.TextBox()
        Me.datepickerExpirationDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chIsPercentage = New System.Windows.Forms.CheckBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.tValue = New System.Windows.Forms.TextBox()
        Me.Panel51.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel50.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel51
        '
        Me.Panel51.BackgroundImage = My.Resources.Resources.Main_Grey
        Me.Panel51.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel51.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel51.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel51.Location = New System.Drawing.Point(0, 484)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(750, 70)
        Me.Panel51.TabIndex = 55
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
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(750, 70)
        Me.TableLayoutPanel3.TabIndex = 31
        '
        'bCancel
        '
        Me.bCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.bCancel.BackColor = System.Drawing.SystemColors.Control
        Me.bCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Image = CType(resources.GetObject("bCancel.Image"), System.Drawing.Image)
        Me.bCancel.Location = New System.Drawing.Point(385, 5)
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
        Me.bOK.Location = New System.Drawing.Point(305, 5)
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
        Me.Panel50.Size = New System.Drawing.Size(750, 25)
        Me.Panel50.TabIndex = 66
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
        Me.Label71.Size = New System.Drawing.Size(750, 25)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "Coupon Editor"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(56, 459)
        Me.FlowLayoutPanel6.TabIndex = 67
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
        Me.bCopy.TabIndex = 12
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
        Me.bPaste.TabIndex = 13
        Me.bPaste.Text = "Paste"
        Me.bPaste.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(56, 25)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 37.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 62.5!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(694, 459)
        Me.TableLayoutPanel1.TabIndex = 68
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.tNotes)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.tCode)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.tMinOrder)
        Me.Panel1.Controls.Add(Me.datepickerExpirationDate)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.chIsPercentage)
        Me.Panel1.Controls.Add(Me.Label65)
        Me.Panel1.Controls.Add(Me.tValue)
        Me.Panel1.Location = New System.Drawing.Point(149, 109)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(395, 170)
        Me.Panel1.TabIndex = 49
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(4, 139)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 15)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "Notes"
        '
        'tNotes
        '
        Me.tNotes.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tNotes.Location = New System.Drawing.Point(127, 136)
        Me.tNotes.Name = "tNotes"
        Me.tNotes.Size = New System.Drawing.Size(260, 21)
        Me.tNotes.TabIndex = 62
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(4, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 15)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "Code"
        '
        'tCode
        '
        Me.tCode.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tCode.Location = New System.Drawing.Point(127, 109)
        Me.tCode.Name = "tCode"
        Me.tCode.Size = New System.Drawing.Size(260, 21)
        Me.tCode.TabIndex = 60
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(4, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 15)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Minimum Order"
        '
        'tMinOrder
        '
        Me.tMinOrder.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tMinOrder.Location = New System.Drawing.Point(127, 55)
        Me.tMinOrder.Name = "tMinOrder"
        Me.tMinOrder.Size = New System.Drawing.Size(260, 21)
        Me.tMinOrder.TabIndex = 58
        '
        'datepickerExpirationDate
        '
        Me.datepickerExpirationDate.Location = New System.Drawing.Point(127, 82)
        Me.datepickerExpirationDate.Name = "datepickerExpirationDate"
        Me.datepickerExpirationDate.Size = New System.Drawing.Size(260, 21)
        Me.datepickerExpirationDate.TabIndex = 56
        Me.datepickerExpirationDate.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(4, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 15)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Expiration Date"
        Me.Label2.Visible = False
        '
        'chIsPercentage
        '
        Me.chIsPercentage.AutoSize = True
        Me.chIsPercentage.Location = New System.Drawing.Point(127, 30)
        Me.chIsPercentage.Name = "chIsPercentage"
        Me.chIsPercentage.Size = New System.Drawing.Size(89, 19)
        Me.chIsPercentage.TabIndex = 54
        Me.chIsPercentage.Text = "Percentage"
        Me.chIsPercentage.UseVisualStyleBackColor = True
        Me.chIsPercentage.Visible = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label65.Location = New System.Drawing.Point(4, 6)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(37, 15)
        Me.Label65.TabIndex = 52
        Me.Label65.Text = "Value"
        '
        'tValue
        '
        Me.tValue.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tValue.Location = New System.Drawing.Point(127, 3)
        Me.tValue.Name = "tValue"
        Me.tValue.Size = New System.Drawing.Size(260, 21)
        Me.tValue.TabIndex = 53
        '
        'conCouponEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.FlowLayoutPanel6)
        Me.Controls.Add(Me.Panel50)
        Me.Controls.Add(Me.Panel51)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conCouponEditor"
        Me.Size = New System.Drawing.Size(750, 554)
        Me.Panel51.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel50.ResumeLayout(False)
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel51 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents Panel50 As System.Windows.Forms.Panel
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents bCopy As System.Windows.Forms.Button
    Friend WithEvents bPaste As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tMinOrder As System.Windows.Forms.TextBox
    Friend WithEvents datepickerExpirationDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chIsPercentage As System.Windows.Forms.CheckBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents tValue As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tCode As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tNotes As System.Windows.Forms.TextBox

End Class
