<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.comboMainButtons = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabMain = New System.Windows.Forms.TabPage()
        Me.tabPOS = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.comboPOSButtons = New System.Windows.Forms.ComboBox()
        Me.tabInvoices = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.comboInvoicesButtons = New System.Windows.Forms.ComboBox()
        Me.tabPeople = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.comboPeopleButtons = New System.Windows.Forms.ComboBox()
        Me.tabProducts = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.comboProductsButtons = New System.Windows.Forms.ComboBox()
        Me.tabServices = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.comboServicesButtons = New System.Windows.Forms.ComboBox()
        Me.tabPurchases = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.comboPurchasesButtons = New System.Windows.Forms.ComboBox()
        Me.tabManagement = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chCompactManagementStores = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.comboManagementButtons = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tabPOS.SuspendLayout()
        Me.tabInvoices.SuspendLayout()
        Me.tabPeople.SuspendLayout()
        Me.tabProducts.SuspendLayout()
        Me.tabServices.SuspendLayout()
        Me.tabPurchases.SuspendLayout()
        Me.tabManagement.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(506, 158)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(76, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(3, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Menu Buttons"
        '
        'comboMainButtons
        '
        Me.comboMainButtons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboMainButtons.FormattingEnabled = True
        Me.comboMainButtons.Items.AddRange(New Object() {"Normal", "Small", "Small Icons"})
        Me.comboMainButtons.Location = New System.Drawing.Point(114, 6)
        Me.comboMainButtons.Name = "comboMainButtons"
        Me.comboMainButtons.Size = New System.Drawing.Size(130, 21)
        Me.comboMainButtons.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabMain)
        Me.TabControl1.Controls.Add(Me.tabPOS)
        Me.TabControl1.Controls.Add(Me.tabInvoices)
        Me.TabControl1.Controls.Add(Me.tabPeople)
        Me.TabControl1.Controls.Add(Me.tabProducts)
        Me.TabControl1.Controls.Add(Me.tabServices)
        Me.TabControl1.Controls.Add(Me.tabPurchases)
        Me.TabControl1.Controls.Add(Me.tabManagement)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(4, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(656, 139)
        Me.TabControl1.TabIndex = 2
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.Label1)
        Me.tabMain.Controls.Add(Me.comboMainButtons)
        Me.tabMain.Location = New System.Drawing.Point(4, 22)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMain.Size = New System.Drawing.Size(648, 113)
        Me.tabMain.TabIndex = 0
        Me.tabMain.Text = "Main Interface"
        Me.tabMain.UseVisualStyleBackColor = True
        '
        'tabPOS
        '
        Me.tabPOS.Controls.Add(Me.Label2)
        Me.tabPOS.Controls.Add(Me.comboPOSButtons)
        Me.tabPOS.Location = New System.Drawing.Point(4, 22)
        Me.tabPOS.Name = "tabPOS"
        Me.tabPOS.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPOS.Size = New System.Drawing.Size(648, 113)
        Me.tabPOS.TabIndex = 1
        Me.tabPOS.Text = "POS"
        Me.tabPOS.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Menu Buttons"
        '
        'comboPOSButtons
        '
        Me.comboPOSButtons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPOSButtons.FormattingEnabled = True
        Me.comboPOSButtons.Items.AddRange(New Object() {"Normal", "Small", "Small Icons"})
        Me.comboPOSButtons.Location = New System.Drawing.Point(114, 6)
        Me.comboPOSButtons.Name = "comboPOSButtons"
        Me.comboPOSButtons.Size = New System.Drawing.Size(130, 21)
        Me.comboPOSButtons.TabIndex = 4
        '
        'tabInvoices
        '
        Me.tabInvoices.Controls.Add(Me.Label8)
        Me.tabInvoices.Controls.Add(Me.comboInvoicesButtons)
        Me.tabInvoices.Location = New System.Drawing.Point(4, 22)
        Me.tabInvoices.Name = "tabInvoices"
        Me.tabInvoices.Size = New System.Drawing.Size(648, 113)
        Me.tabInvoices.TabIndex = 7
        Me.tabInvoices.Text = "Invoices"
        Me.tabInvoices.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Menu Buttons"
        '
        'comboInvoicesButtons
        '
        Me.comboInvoicesButtons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboInvoicesButtons.FormattingEnabled = True
        Me.comboInvoicesButtons.Items.AddRange(New Object() {"Normal", "Small", "Small Icons"})
        Me.comboInvoicesButtons.Location = New System.Drawing.Point(114, 6)
        Me.comboInvoicesButtons.Name = "comboInvoicesButtons"
        Me.comboInvoicesButtons.Size = New System.Drawing.Size(130, 21)
        Me.comboInvoicesButtons.TabIndex = 6
        '
        'tabPeople
        '
        Me.tabPeople.Controls.Add(Me.Label3)
        Me.tabPeople.Controls.Add(Me.comboPeopleButtons)
        Me.tabPeople.Location = New System.Drawing.Point(4, 22)
        Me.tabPeople.Name = "tabPeople"
        Me.tabPeople.Size = New System.Drawing.Size(648, 113)
        Me.tabPeople.TabIndex = 2
        Me.tabPeople.Text = "People"
        Me.tabPeople.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Menu Buttons"
        '
        'comboPeopleButtons
        '
        Me.comboPeopleButtons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPeopleButtons.FormattingEnabled = True
        Me.comboPeopleButtons.Items.AddRange(New Object() {"Normal", "Small", "Small Icons"})
        Me.comboPeopleButtons.Location = New System.Drawing.Point(114, 6)
        Me.comboPeopleButtons.Name = "comboPeopleButtons"
        Me.comboPeopleButtons.Size = New System.Drawing.Size(130, 21)
        Me.comboPeopleButtons.TabIndex = 4
        '
        'tabProducts
        '
        Me.tabProducts.Controls.Add(Me.Label4)
        Me.tabProducts.Controls.Add(Me.comboProductsButtons)
        Me.tabProducts.Location = New System.Drawing.Point(4, 22)
        Me.tabProducts.Name = "tabProducts"
        Me.tabProducts.Size = New System.Drawing.Size(648, 113)
        Me.tabProducts.TabIndex = 3
        Me.tabProducts.Text = "Products"
        Me.tabProducts.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Menu Buttons"
        '
        'comboProductsButtons
        '
        Me.comboProductsButtons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboProductsButtons.FormattingEnabled = True
        Me.comboProductsButtons.Items.AddRange(New Object() {"Normal", "Small", "Small Icons"})
        Me.comboProductsButtons.Location = New System.Drawing.Point(114, 6)
        Me.comboProductsButtons.Name = "comboProductsButtons"
        Me.comboProductsButtons.Size = New System.Drawing.Size(130, 21)
        Me.comboProductsButtons.TabIndex = 4
        '
        'tabServices
        '
        Me.tabServices.Controls.Add(Me.Label5)
        Me.tabServices.Controls.Add(Me.comboServicesButtons)
        Me.tabServices.Location = New System.Drawing.Point(4, 22)
        Me.tabServices.Name = "tabServices"
        Me.tabServices.Size = New System.Drawing.Size(648, 113)
        Me.tabServices.TabIndex = 4
        Me.tabServices.Text = "Services"
        Me.tabServices.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Menu Buttons"
        '
        'comboServicesButtons
        '
        Me.comboServicesButtons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboServicesButtons.FormattingEnabled = True
        Me.comboServicesButtons.Items.AddRange(New Object() {"Normal", "Small"})
        Me.comboServicesButtons.Location = New System.Drawing.Point(114, 6)
        Me.comboServicesButtons.Name = "comboServicesButtons"
        Me.comboServicesButtons.Size = New System.Drawing.Size(130, 21)
        Me.comboServicesButtons.TabIndex = 4
        '
        'tabPurchases
        '
        Me.tabPurchases.Controls.Add(Me.Label9)
        Me.tabPurchases.Controls.Add(Me.comboPurchasesButtons)
        Me.tabPurchases.Location = New System.Drawing.Point(4, 22)
        Me.tabPurchases.Name = "tabPurchases"
        Me.tabPurchases.Size = New System.Drawing.Size(648, 113)
        Me.tabPurchases.TabIndex = 8
        Me.tabPurchases.Text = "Purchases"
        Me.tabPurchases.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Menu Buttons"
        '
        'comboPurchasesButtons
        '
        Me.comboPurchasesButtons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPurchasesButtons.FormattingEnabled = True
        Me.comboPurchasesButtons.Items.AddRange(New Object() {"Normal", "Small", "Small Icons"})
        Me.comboPurchasesButtons.Location = New System.Drawing.Point(114, 6)
        Me.comboPurchasesButtons.Name = "comboPurchasesButtons"
        Me.comboPurchasesButtons.Size = New System.Drawing.Size(130, 21)
        Me.comboPurchasesButtons.TabIndex = 6
        '
        'tabManagement
        '
        Me.tabManagement.Controls.Add(Me.GroupBox1)
        Me.tabManagement.Controls.Add(Me.Label7)
        Me.tabManagement.Controls.Add(Me.comboManagementButtons)
        Me.tabManagement.Location = New System.Drawing.Point(4, 22)
        Me.tabManagement.Name = "tabManagement"
        Me.tabManagement.Size = New System.Drawing.Size(648, 113)
        Me.tabManagement.TabIndex = 6
        Me.tabManagement.Text = "Management"
        Me.tabManagement.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chCompactManagementStores)
        Me.GroupBox1.Location = New System.Drawing.Point(114, 33)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(162, 122)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Compact Interface"
        Me.GroupBox1.Visible = False
        '
        'chCompactManagementStores
        '
        Me.chCompactManagementStores.AutoSize = True
        Me.chCompactManagementStores.Location = New System.Drawing.Point(6, 19)
        Me.chCompactManagementStores.Name = "chCompactManagementStores"
        Me.chCompactManagementStores.Size = New System.Drawing.Size(56, 17)
        Me.chCompactManagementStores.TabIndex = 6
        Me.chCompactManagementStores.Text = "Stores"
        Me.chCompactManagementStores.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Menu Buttons"
        '
        'comboManagementButtons
        '
        Me.comboManagementButtons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboManagementButtons.FormattingEnabled = True
        Me.comboManagementButtons.Items.AddRange(New Object() {"Normal", "Small", "Small Icons"})
        Me.comboManagementButtons.Location = New System.Drawing.Point(114, 6)
        Me.comboManagementButtons.Name = "comboManagementButtons"
        Me.comboManagementButtons.Size = New System.Drawing.Size(130, 21)
        Me.comboManagementButtons.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel1.Size = New System.Drawing.Size(664, 147)
        Me.Panel1.TabIndex = 3
        '
        'fSettings
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(664, 199)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fSettings"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.tabMain.PerformLayout()
        Me.tabPOS.ResumeLayout(False)
        Me.tabPOS.PerformLayout()
        Me.tabInvoices.ResumeLayout(False)
        Me.tabInvoices.PerformLayout()
        Me.tabPeople.ResumeLayout(False)
        Me.tabPeople.PerformLayout()
        Me.tabProducts.ResumeLayout(False)
        Me.tabProducts.PerformLayout()
        Me.tabServices.ResumeLayout(False)
        Me.tabServices.PerformLayout()
        Me.tabPurchases.ResumeLayout(False)
        Me.tabPurchases.PerformLayout()
        Me.tabManagement.ResumeLayout(False)
        Me.tabManagement.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comboMainButtons As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabMain As System.Windows.Forms.TabPage
    Friend WithEvents tabPOS As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents comboPOSButtons As System.Windows.Forms.ComboBox
    Friend WithEvents tabPeople As System.Windows.Forms.TabPage
    Friend WithEvents tabProducts As System.Windows.Forms.TabPage
    Friend WithEvents tabServices As System.Windows.Forms.TabPage
    Friend WithEvents tabManagement As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents comboPeopleButtons As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents comboProductsButtons As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents comboServicesButtons As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents comboManagementButtons As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chCompactManagementStores As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tabInvoices As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents comboInvoicesButtons As System.Windows.Forms.ComboBox
    Friend WithEvents tabPurchases As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents comboPurchasesButtons As System.Windows.Forms.ComboBox

End Class
