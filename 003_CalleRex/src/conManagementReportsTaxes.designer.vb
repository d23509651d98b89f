<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conManagementReportsTaxes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conManagementReportsTaxes))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bGetTaxesDifferenceReport = New System.Windows.Forms.Button()
        Me.bGetTaxesReport = New System.Windows.Forms.Button()
        Me.bSetYear = New System.Windows.Forms.Button()
        Me.lCurrentDate = New System.Windows.Forms.Label()
        Me.comboYears = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.tabControl = New CalleRex.tabControlWithCloseButtons()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabImages = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.bGetTaxesDifferenceReport)
        Me.Panel1.Controls.Add(Me.bGetTaxesReport)
        Me.Panel1.Controls.Add(Me.bSetYear)
        Me.Panel1.Controls.Add(Me.lCurrentDate)
        Me.Panel1.Controls.Add(Me.comboYears)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(892, 40)
        Me.Panel1.TabIndex = 99
        '
        'bGetTaxesDifferenceReport
        '
        Me.bGetTaxesDifferenceReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bGetTaxesDifferenceReport.Location = New System.Drawing.Point(486, 8)
        Me.bGetTaxesDifferenceReport.Name = "bGetTaxesDifferenceReport"
        Me.bGetTaxesDifferenceReport.Size = New System.Drawing.Size(112, 23)
        Me.bGetTaxesDifferenceReport.TabIndex = 105
        Me.bGetTaxesDifferenceReport.Text = "Difference"
        Me.bGetTaxesDifferenceReport.UseVisualStyleBackColor = True
        '
        'bGetTaxesReport
        '
        Me.bGetTaxesReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bGetTaxesReport.Location = New System.Drawing.Point(368, 8)
        Me.bGetTaxesReport.Name = "bGetTaxesReport"
        Me.bGetTaxesReport.Size = New System.Drawing.Size(112, 23)
        Me.bGetTaxesReport.TabIndex = 104
        Me.bGetTaxesReport.Text = "Totals"
        Me.bGetTaxesReport.UseVisualStyleBackColor = True
        '
        'bSetYear
        '
        Me.bSetYear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSetYear.Location = New System.Drawing.Point(250, 8)
        Me.bSetYear.Name = "bSetYear"
        Me.bSetYear.Size = New System.Drawing.Size(112, 23)
        Me.bSetYear.TabIndex = 103
        Me.bSetYear.Text = "Select"
        Me.bSetYear.UseVisualStyleBackColor = True
        '
        'lCurrentDate
        '
        Me.lCurrentDate.AutoSize = True
        Me.lCurrentDate.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCurrentDate.Location = New System.Drawing.Point(44, 10)
        Me.lCurrentDate.Name = "lCurrentDate"
        Me.lCurrentDate.Size = New System.Drawing.Size(100, 18)
        Me.lCurrentDate.TabIndex = 102
        Me.lCurrentDate.Text = "lCurrentDate"
        Me.lCurrentDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'comboYears
        '
        Me.comboYears.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboYears.FormattingEnabled = True
        Me.comboYears.Location = New System.Drawing.Point(150, 8)
        Me.comboYears.Name = "comboYears"
        Me.comboYears.Size = New System.Drawing.Size(94, 23)
        Me.comboYears.TabIndex = 94
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.tabControl)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel2.Size = New System.Drawing.Size(892, 600)
        Me.Panel2.TabIndex = 100
        '
        'tabControl
        '
        Me.tabControl.Controls.Add(Me.TabPage1)
        Me.tabControl.Controls.Add(Me.TabPage2)
        Me.tabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControl.Location = New System.Drawing.Point(3, 3)
        Me.tabControl.Multiline = True
        Me.tabControl.Name = "tabControl"
        Me.tabControl.SelectedIndex = 0
        Me.tabControl.Size = New System.Drawing.Size(886, 594)
        Me.tabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(878, 566)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(878, 537)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabImages
        '
        Me.TabImages.ImageStream = CType(resources.GetObject("TabImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TabImages.TransparentColor = System.Drawing.Color.Transparent
        Me.TabImages.Images.SetKeyName(0, "realvista_general_close_over_15.png")
        Me.TabImages.Images.SetKeyName(1, "realvista_general_close_down_15.png")
        '
        'conManagementReportsTaxes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conManagementReportsTaxes"
        Me.Size = New System.Drawing.Size(892, 640)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.tabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents bSetYear As System.Windows.Forms.Button
    Friend WithEvents lCurrentDate As System.Windows.Forms.Label
    Friend WithEvents comboYears As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents tabControl As CalleRex.tabControlWithCloseButtons
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents bGetTaxesReport As System.Windows.Forms.Button
    Friend WithEvents TabImages As System.Windows.Forms.ImageList
    Friend WithEvents bGetTaxesDifferenceReport As System.Windows.Forms.Button

End Class
