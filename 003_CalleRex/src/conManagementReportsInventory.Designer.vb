<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conManagementReportsInventory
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

    'Requise par le concepteur de composants Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le concepteur de composants Windows Form
    'Elle peut être modifiée à l'aide du concepteur de composants Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conManagementReportsInventory))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bGetInventory = New System.Windows.Forms.Button()
        Me.comboYears = New System.Windows.Forms.ComboBox()
        Me.TabImages = New System.Windows.Forms.ImageList(Me.components)
        Me.tabControl = New CalleRex.tabControlWithCloseButtons()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel1.SuspendLayout()
        Me.tabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.bGetInventory)
        Me.Panel1.Controls.Add(Me.comboYears)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(870, 40)
        Me.Panel1.TabIndex = 101
        '
        'bGetInventory
        '
        Me.bGetInventory.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bGetInventory.Location = New System.Drawing.Point(6, 6)
        Me.bGetInventory.Name = "bGetInventory"
        Me.bGetInventory.Size = New System.Drawing.Size(112, 23)
        Me.bGetInventory.TabIndex = 103
        Me.bGetInventory.Text = "Get Inventory"
        Me.bGetInventory.UseVisualStyleBackColor = True
        '
        'comboYears
        '
        Me.comboYears.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboYears.FormattingEnabled = True
        Me.comboYears.Location = New System.Drawing.Point(235, 7)
        Me.comboYears.Name = "comboYears"
        Me.comboYears.Size = New System.Drawing.Size(94, 23)
        Me.comboYears.TabIndex = 94
        Me.comboYears.Visible = False
        '
        'TabImages
        '
        Me.TabImages.ImageStream = CType(resources.GetObject("TabImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TabImages.TransparentColor = System.Drawing.Color.Transparent
        Me.TabImages.Images.SetKeyName(0, "realvista_general_close_over_15.png")
        Me.TabImages.Images.SetKeyName(1, "realvista_general_close_down_15.png")
        '
        'tabControl
        '
        Me.tabControl.Controls.Add(Me.TabPage1)
        Me.tabControl.Controls.Add(Me.TabPage2)
        Me.tabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControl.Location = New System.Drawing.Point(0, 40)
        Me.tabControl.Multiline = True
        Me.tabControl.Name = "tabControl"
        Me.tabControl.SelectedIndex = 0
        Me.tabControl.Size = New System.Drawing.Size(870, 517)
        Me.tabControl.TabIndex = 100
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(862, 489)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(862, 489)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'conManagementReportsInventory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.tabControl)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conManagementReportsInventory"
        Me.Size = New System.Drawing.Size(870, 557)
        Me.Panel1.ResumeLayout(False)
        Me.tabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabControl As CalleRex.tabControlWithCloseButtons
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents bGetInventory As System.Windows.Forms.Button
    Friend WithEvents comboYears As System.Windows.Forms.ComboBox
    Friend WithEvents TabImages As System.Windows.Forms.ImageList

End Class
