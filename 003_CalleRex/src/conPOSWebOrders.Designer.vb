<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conPOSWebOrders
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conPOSWebOrders))
        Me.comboOrderNumbers = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bShowOrder = New System.Windows.Forms.Button()
        Me.tabWebOrders = New CalleRex.tabControlWithCloseButtons()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bPriceRefresh = New System.Windows.Forms.Button()
        Me.tabWebOrders.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'comboOrderNumbers
        '
        Me.comboOrderNumbers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboOrderNumbers.FormattingEnabled = True
        Me.comboOrderNumbers.Location = New System.Drawing.Point(127, 3)
        Me.comboOrderNumbers.Name = "comboOrderNumbers"
        Me.comboOrderNumbers.Size = New System.Drawing.Size(218, 23)
        Me.comboOrderNumbers.Sorted = True
        Me.comboOrderNumbers.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Orders"
        '
        'bShowOrder
        '
        Me.bShowOrder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowOrder.Location = New System.Drawing.Point(357, 3)
        Me.bShowOrder.Name = "bShowOrder"
        Me.bShowOrder.Size = New System.Drawing.Size(124, 22)
        Me.bShowOrder.TabIndex = 2
        Me.bShowOrder.Text = "Show"
        Me.bShowOrder.UseVisualStyleBackColor = True
        '
        'tabWebOrders
        '
        Me.tabWebOrders.Controls.Add(Me.TabPage1)
        Me.tabWebOrders.Controls.Add(Me.TabPage2)
        Me.tabWebOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabWebOrders.Location = New System.Drawing.Point(0, 37)
        Me.tabWebOrders.Name = "tabWebOrders"
        Me.tabWebOrders.SelectedIndex = 0
        Me.tabWebOrders.Size = New System.Drawing.Size(870, 508)
        Me.tabWebOrders.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(862, 480)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(862, 478)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.bPriceRefresh)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.comboOrderNumbers)
        Me.Panel1.Controls.Add(Me.bShowOrder)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(870, 34)
        Me.Panel1.TabIndex = 4
        Me.Panel1.Visible = False
        '
        'bPriceRefresh
        '
        Me.bPriceRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bPriceRefresh.Image = CType(resources.GetObject("bPriceRefresh.Image"), System.Drawing.Image)
        Me.bPriceRefresh.Location = New System.Drawing.Point(104, 3)
        Me.bPriceRefresh.Margin = New System.Windows.Forms.Padding(0)
        Me.bPriceRefresh.Name = "bPriceRefresh"
        Me.bPriceRefresh.Size = New System.Drawing.Size(20, 20)
        Me.bPriceRefresh.TabIndex = 92
        Me.bPriceRefresh.UseVisualStyleBackColor = True
        '
        'conPOSWebOrders
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.tabWebOrders)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conPOSWebOrders"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(870, 545)
        Me.tabWebOrders.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents comboOrderNumbers As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bShowOrder As System.Windows.Forms.Button
    Friend WithEvents tabWebOrders As tabControlWithCloseButtons
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents bPriceRefresh As System.Windows.Forms.Button
End Class
