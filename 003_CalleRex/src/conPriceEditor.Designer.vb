<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conPriceEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conPriceEditor))
        Me.Panel51 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.bOK = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.bCopy = New System.Windows.Forms.Button()
        Me.bPaste = New System.Windows.Forms.Button()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.groupDiscount = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tDiscountAmount = New System.Windows.Forms.TextBox()
        Me.comboDiscountType = New System.Windows.Forms.ComboBox()
        Me.chActivateDiscount = New System.Windows.Forms.CheckBox()
        Me.chMemberPriceActive = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tMemberPrice = New System.Windows.Forms.TextBox()
        Me.chUseWeightBasedPrice = New System.Windows.Forms.CheckBox()
        Me.groupWeight = New System.Windows.Forms.GroupBox()
        Me.comboUnits = New CalleRex.DataCombo()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.bSelectUnit = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tUnitName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tPercentage = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tWeight = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tMSRP = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.tPrice = New System.Windows.Forms.TextBox()
        Me.Panel51.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel50.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.groupDiscount.SuspendLayout()
        Me.groupWeight.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel51
        '
        Me.Panel51.BackgroundImage = Global.CalleRex.My.Resources.Resources.Main_Grey
        Me.Panel51.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel51.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel51.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel51.Location = New System.Drawing.Point(0, 525)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(776, 70)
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
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(776, 70)
        Me.TableLayoutPanel3.TabIndex = 31
        '
        'bCancel
        '
        Me.bCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.bCancel.BackColor = System.Drawing.SystemColors.Control
        Me.bCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Image = CType(resources.GetObject("bCancel.Image"), System.Drawing.Image)
        Me.bCancel.Location = New System.Drawing.Point(398, 5)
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
        Me.bOK.Location = New System.Drawing.Point(318, 5)
        Me.bOK.Margin = New System.Windows.Forms.Padding(3, 0, 10, 0)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(60, 60)
        Me.bOK.TabIndex = 0
        Me.bOK.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.AutoSize = True
        Me.FlowLayoutPanel6.BackgroundImage = Global.CalleRex.My.Resources.Resources.Gradient
        Me.FlowLayoutPanel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel6.Controls.Add(Me.PictureBox5)
        Me.FlowLayoutPanel6.Controls.Add(Me.bCopy)
        Me.FlowLayoutPanel6.Controls.Add(Me.bPaste)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel6.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(0, 25)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(56, 500)
        Me.FlowLayoutPanel6.TabIndex = 56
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
        Me.bCopy.TabIndex = 69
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
        Me.bPaste.TabIndex = 70
        Me.bPaste.Text = "Paste"
        Me.bPaste.UseVisualStyleBackColor = True
        '
        'Panel50
        '
        Me.Panel50.BackgroundImage = Global.CalleRex.My.Resources.Resources.Gradient_Blue
        Me.Panel50.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel50.Controls.Add(Me.Label71)
        Me.Panel50.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel50.Location = New System.Drawing.Point(0, 0)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(776, 25)
        Me.Panel50.TabIndex = 62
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
        Me.Label71.Size = New System.Drawing.Size(776, 25)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "Price Editor"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(720, 500)
        Me.TableLayoutPanel1.TabIndex = 63
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.groupDiscount)
        Me.Panel1.Controls.Add(Me.chMemberPriceActive)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.tMemberPrice)
        Me.Panel1.Controls.Add(Me.chUseWeightBasedPrice)
        Me.Panel1.Controls.Add(Me.groupWeight)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.tMSRP)
        Me.Panel1.Controls.Add(Me.Label65)
        Me.Panel1.Controls.Add(Me.tPrice)
        Me.Panel1.Location = New System.Drawing.Point(154, 41)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(412, 391)
        Me.Panel1.TabIndex = 49
        '
        'groupDiscount
        '
        Me.groupDiscount.Controls.Add(Me.Label8)
        Me.groupDiscount.Controls.Add(Me.Label7)
        Me.groupDiscount.Controls.Add(Me.tDiscountAmount)
        Me.groupDiscount.Controls.Add(Me.comboDiscountType)
        Me.groupDiscount.Controls.Add(Me.chActivateDiscount)
        Me.groupDiscount.Location = New System.Drawing.Point(10, 84)
        Me.groupDiscount.Name = "groupDiscount"
        Me.groupDiscount.Size = New System.Drawing.Size(393, 105)
        Me.groupDiscount.TabIndex = 52
        Me.groupDiscount.TabStop = False
        Me.groupDiscount.Text = "Discount"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label8.Location = New System.Drawing.Point(15, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 15)
        Me.Label8.TabIndex = 56
        Me.Label8.Text = "Type"
        Me.Label8.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label7.Location = New System.Drawing.Point(15, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 15)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "Value"
        '
        'tDiscountAmount
        '
        Me.tDiscountAmount.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tDiscountAmount.Location = New System.Drawing.Point(164, 45)
        Me.tDiscountAmount.Name = "tDiscountAmount"
        Me.tDiscountAmount.Size = New System.Drawing.Size(141, 21)
        Me.tDiscountAmount.TabIndex = 55
        '
        'comboDiscountType
        '
        Me.comboDiscountType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboDiscountType.FormattingEnabled = True
        Me.comboDiscountType.Location = New System.Drawing.Point(164, 72)
        Me.comboDiscountType.Name = "comboDiscountType"
        Me.comboDiscountType.Size = New System.Drawing.Size(177, 23)
        Me.comboDiscountType.TabIndex = 53
        Me.comboDiscountType.Visible = False
        '
        'chActivateDiscount
        '
        Me.chActivateDiscount.AutoSize = True
        Me.chActivateDiscount.Location = New System.Drawing.Point(164, 20)
        Me.chActivateDiscount.Name = "chActivateDiscount"
        Me.chActivateDiscount.Size = New System.Drawing.Size(71, 17)
        Me.chActivateDiscount.TabIndex = 52
        Me.chActivateDiscount.Text = "Activated"
        Me.chActivateDiscount.UseVisualStyleBackColor = True
        '
        'chMemberPriceActive
        '
        Me.chMemberPriceActive.AutoSize = True
        Me.chMemberPriceActive.Location = New System.Drawing.Point(277, 59)
        Me.chMemberPriceActive.Name = "chMemberPriceActive"
        Me.chMemberPriceActive.Size = New System.Drawing.Size(74, 19)
        Me.chMemberPriceActive.TabIndex = 51
        Me.chMemberPriceActive.Text = "Activated"
        Me.chMemberPriceActive.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label6.Location = New System.Drawing.Point(7, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 15)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "Member Price"
        '
        'tMemberPrice
        '
        Me.tMemberPrice.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tMemberPrice.Location = New System.Drawing.Point(130, 57)
        Me.tMemberPrice.Name = "tMemberPrice"
        Me.tMemberPrice.Size = New System.Drawing.Size(141, 21)
        Me.tMemberPrice.TabIndex = 50
        '
        'chUseWeightBasedPrice
        '
        Me.chUseWeightBasedPrice.AutoSize = True
        Me.chUseWeightBasedPrice.Location = New System.Drawing.Point(10, 195)
        Me.chUseWeightBasedPrice.Name = "chUseWeightBasedPrice"
        Me.chUseWeightBasedPrice.Size = New System.Drawing.Size(132, 19)
        Me.chUseWeightBasedPrice.TabIndex = 47
        Me.chUseWeightBasedPrice.Text = "Weight based price"
        Me.chUseWeightBasedPrice.UseVisualStyleBackColor = True
        '
        'groupWeight
        '
        Me.groupWeight.Controls.Add(Me.comboUnits)
        Me.groupWeight.Controls.Add(Me.Label5)
        Me.groupWeight.Controls.Add(Me.bSelectUnit)
        Me.groupWeight.Controls.Add(Me.Label4)
        Me.groupWeight.Controls.Add(Me.tUnitName)
        Me.groupWeight.Controls.Add(Me.Label3)
        Me.groupWeight.Controls.Add(Me.tPercentage)
        Me.groupWeight.Controls.Add(Me.Label2)
        Me.groupWeight.Controls.Add(Me.tWeight)
        Me.groupWeight.Location = New System.Drawing.Point(10, 220)
        Me.groupWeight.Name = "groupWeight"
        Me.groupWeight.Size = New System.Drawing.Size(393, 163)
        Me.groupWeight.TabIndex = 48
        Me.groupWeight.TabStop = False
        Me.groupWeight.Text = "Weight based parameters"
        '
        'comboUnits
        '
        Me.comboUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboUnits.FormattingEnabled = True
        Me.comboUnits.Location = New System.Drawing.Point(164, 133)
        Me.comboUnits.Name = "comboUnits"
        Me.comboUnits.Size = New System.Drawing.Size(179, 23)
        Me.comboUnits.Sorted = True
        Me.comboUnits.TabIndex = 67
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label5.Location = New System.Drawing.Point(6, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 15)
        Me.Label5.TabIndex = 66
        Me.Label5.Text = "Units"
        '
        'bSelectUnit
        '
        Me.bSelectUnit.BackColor = System.Drawing.SystemColors.Control
        Me.bSelectUnit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSelectUnit.Image = CType(resources.GetObject("bSelectUnit.Image"), System.Drawing.Image)
        Me.bSelectUnit.Location = New System.Drawing.Point(346, 130)
        Me.bSelectUnit.Margin = New System.Windows.Forms.Padding(0)
        Me.bSelectUnit.Name = "bSelectUnit"
        Me.bSelectUnit.Size = New System.Drawing.Size(26, 26)
        Me.bSelectUnit.TabIndex = 65
        Me.bSelectUnit.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(6, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 15)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "Unit to use"
        '
        'tUnitName
        '
        Me.tUnitName.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tUnitName.Location = New System.Drawing.Point(164, 103)
        Me.tUnitName.Name = "tUnitName"
        Me.tUnitName.ReadOnly = True
        Me.tUnitName.Size = New System.Drawing.Size(179, 21)
        Me.tUnitName.TabIndex = 50
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(6, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 15)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Percentage to add"
        '
        'tPercentage
        '
        Me.tPercentage.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tPercentage.Location = New System.Drawing.Point(164, 76)
        Me.tPercentage.Name = "tPercentage"
        Me.tPercentage.Size = New System.Drawing.Size(72, 21)
        Me.tPercentage.TabIndex = 48
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(6, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 15)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Weight"
        '
        'tWeight
        '
        Me.tWeight.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tWeight.Location = New System.Drawing.Point(164, 49)
        Me.tWeight.Name = "tWeight"
        Me.tWeight.Size = New System.Drawing.Size(72, 21)
        Me.tWeight.TabIndex = 46
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(7, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 15)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "MSRP"
        '
        'tMSRP
        '
        Me.tMSRP.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tMSRP.Location = New System.Drawing.Point(130, 30)
        Me.tMSRP.Name = "tMSRP"
        Me.tMSRP.Size = New System.Drawing.Size(141, 21)
        Me.tMSRP.TabIndex = 46
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label65.Location = New System.Drawing.Point(7, 6)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(35, 15)
        Me.Label65.TabIndex = 43
        Me.Label65.Text = "Price"
        '
        'tPrice
        '
        Me.tPrice.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tPrice.Location = New System.Drawing.Point(130, 3)
        Me.tPrice.Name = "tPrice"
        Me.tPrice.Size = New System.Drawing.Size(141, 21)
        Me.tPrice.TabIndex = 44
        '
        'conPriceEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.FlowLayoutPanel6)
        Me.Controls.Add(Me.Panel51)
        Me.Controls.Add(Me.Panel50)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conPriceEditor"
        Me.Size = New System.Drawing.Size(776, 595)
        Me.Panel51.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel50.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.groupDiscount.ResumeLayout(False)
        Me.groupDiscount.PerformLayout()
        Me.groupWeight.ResumeLayout(False)
        Me.groupWeight.PerformLayout()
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
    Friend WithEvents tPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tMSRP As System.Windows.Forms.TextBox
    Friend WithEvents bCopy As System.Windows.Forms.Button
    Friend WithEvents bPaste As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents groupWeight As System.Windows.Forms.GroupBox
    Friend WithEvents chUseWeightBasedPrice As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tUnitName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tPercentage As System.Windows.Forms.TextBox
    Friend WithEvents bSelectUnit As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents comboUnits As CalleRex.DataCombo
    Friend WithEvents chMemberPriceActive As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tMemberPrice As System.Windows.Forms.TextBox
    Friend WithEvents groupDiscount As System.Windows.Forms.GroupBox
    Friend WithEvents chActivateDiscount As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tDiscountAmount As System.Windows.Forms.TextBox
    Friend WithEvents comboDiscountType As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label

End Class
