<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conManagementWebSiteStats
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conManagementWebSiteStats))
        Me.comboYears = New System.Windows.Forms.ComboBox()
        Me.comboYearsAndMonths = New System.Windows.Forms.ComboBox()
        Me.bShowTopViewedProducts = New System.Windows.Forms.Button()
        Me.bDatesRefresh = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bShowVisits = New System.Windows.Forms.Button()
        Me.bShowLocations = New System.Windows.Forms.Button()
        Me.bShowTopViewedProperties = New System.Windows.Forms.Button()
        Me.bAllYears = New System.Windows.Forms.Button()
        Me.bSetYearAndMonth = New System.Windows.Forms.Button()
        Me.bSetYear = New System.Windows.Forms.Button()
        Me.lCurrentDate = New System.Windows.Forms.Label()
        Me.bShowExcludedAgents = New System.Windows.Forms.Button()
        Me.bShowAgentsMonth = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.tabcontrolStats = New CalleRex.tabControlWithCloseButtons()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabImages = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tabcontrolStats.SuspendLayout()
        Me.SuspendLayout()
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
        'comboYearsAndMonths
        '
        Me.comboYearsAndMonths.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboYearsAndMonths.FormattingEnabled = True
        Me.comboYearsAndMonths.Location = New System.Drawing.Point(150, 37)
        Me.comboYearsAndMonths.Name = "comboYearsAndMonths"
        Me.comboYearsAndMonths.Size = New System.Drawing.Size(94, 23)
        Me.comboYearsAndMonths.TabIndex = 95
        '
        'bShowTopViewedProducts
        '
        Me.bShowTopViewedProducts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowTopViewedProducts.Location = New System.Drawing.Point(506, 8)
        Me.bShowTopViewedProducts.Name = "bShowTopViewedProducts"
        Me.bShowTopViewedProducts.Size = New System.Drawing.Size(132, 23)
        Me.bShowTopViewedProducts.TabIndex = 96
        Me.bShowTopViewedProducts.Text = "Products"
        Me.bShowTopViewedProducts.UseVisualStyleBackColor = True
        '
        'bDatesRefresh
        '
        Me.bDatesRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bDatesRefresh.Image = CType(resources.GetObject("bDatesRefresh.Image"), System.Drawing.Image)
        Me.bDatesRefresh.Location = New System.Drawing.Point(3, 3)
        Me.bDatesRefresh.Margin = New System.Windows.Forms.Padding(0)
        Me.bDatesRefresh.Name = "bDatesRefresh"
        Me.bDatesRefresh.Size = New System.Drawing.Size(26, 26)
        Me.bDatesRefresh.TabIndex = 97
        Me.bDatesRefresh.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.bShowVisits)
        Me.Panel1.Controls.Add(Me.bShowLocations)
        Me.Panel1.Controls.Add(Me.bShowTopViewedProperties)
        Me.Panel1.Controls.Add(Me.bAllYears)
        Me.Panel1.Controls.Add(Me.bSetYearAndMonth)
        Me.Panel1.Controls.Add(Me.bSetYear)
        Me.Panel1.Controls.Add(Me.lCurrentDate)
        Me.Panel1.Controls.Add(Me.bShowExcludedAgents)
        Me.Panel1.Controls.Add(Me.bShowAgentsMonth)
        Me.Panel1.Controls.Add(Me.bDatesRefresh)
        Me.Panel1.Controls.Add(Me.bShowTopViewedProducts)
        Me.Panel1.Controls.Add(Me.comboYearsAndMonths)
        Me.Panel1.Controls.Add(Me.comboYears)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(915, 74)
        Me.Panel1.TabIndex = 98
        '
        'bShowVisits
        '
        Me.bShowVisits.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowVisits.Location = New System.Drawing.Point(644, 8)
        Me.bShowVisits.Name = "bShowVisits"
        Me.bShowVisits.Size = New System.Drawing.Size(132, 23)
        Me.bShowVisits.TabIndex = 108
        Me.bShowVisits.Text = "Visits"
        Me.bShowVisits.UseVisualStyleBackColor = True
        '
        'bShowLocations
        '
        Me.bShowLocations.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowLocations.Location = New System.Drawing.Point(644, 36)
        Me.bShowLocations.Name = "bShowLocations"
        Me.bShowLocations.Size = New System.Drawing.Size(132, 23)
        Me.bShowLocations.TabIndex = 107
        Me.bShowLocations.Text = "Locations"
        Me.bShowLocations.UseVisualStyleBackColor = True
        '
        'bShowTopViewedProperties
        '
        Me.bShowTopViewedProperties.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowTopViewedProperties.Location = New System.Drawing.Point(506, 36)
        Me.bShowTopViewedProperties.Name = "bShowTopViewedProperties"
        Me.bShowTopViewedProperties.Size = New System.Drawing.Size(132, 23)
        Me.bShowTopViewedProperties.TabIndex = 106
        Me.bShowTopViewedProperties.Text = "Properties"
        Me.bShowTopViewedProperties.UseVisualStyleBackColor = True
        '
        'bAllYears
        '
        Me.bAllYears.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAllYears.Location = New System.Drawing.Point(45, 37)
        Me.bAllYears.Name = "bAllYears"
        Me.bAllYears.Size = New System.Drawing.Size(97, 23)
        Me.bAllYears.TabIndex = 105
        Me.bAllYears.Text = "All"
        Me.bAllYears.UseVisualStyleBackColor = True
        '
        'bSetYearAndMonth
        '
        Me.bSetYearAndMonth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSetYearAndMonth.Location = New System.Drawing.Point(250, 37)
        Me.bSetYearAndMonth.Name = "bSetYearAndMonth"
        Me.bSetYearAndMonth.Size = New System.Drawing.Size(112, 23)
        Me.bSetYearAndMonth.TabIndex = 104
        Me.bSetYearAndMonth.Text = "Select"
        Me.bSetYearAndMonth.UseVisualStyleBackColor = True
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
        Me.lCurrentDate.Location = New System.Drawing.Point(42, 9)
        Me.lCurrentDate.Name = "lCurrentDate"
        Me.lCurrentDate.Size = New System.Drawing.Size(100, 18)
        Me.lCurrentDate.TabIndex = 102
        Me.lCurrentDate.Text = "lCurrentDate"
        Me.lCurrentDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bShowExcludedAgents
        '
        Me.bShowExcludedAgents.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowExcludedAgents.Location = New System.Drawing.Point(368, 8)
        Me.bShowExcludedAgents.Name = "bShowExcludedAgents"
        Me.bShowExcludedAgents.Size = New System.Drawing.Size(132, 23)
        Me.bShowExcludedAgents.TabIndex = 101
        Me.bShowExcludedAgents.Text = "Excluded Agents"
        Me.bShowExcludedAgents.UseVisualStyleBackColor = True
        '
        'bShowAgentsMonth
        '
        Me.bShowAgentsMonth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowAgentsMonth.Location = New System.Drawing.Point(368, 37)
        Me.bShowAgentsMonth.Name = "bShowAgentsMonth"
        Me.bShowAgentsMonth.Size = New System.Drawing.Size(132, 23)
        Me.bShowAgentsMonth.TabIndex = 99
        Me.bShowAgentsMonth.Text = "Agents"
        Me.bShowAgentsMonth.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.tabcontrolStats)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 77)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel2.Size = New System.Drawing.Size(915, 512)
        Me.Panel2.TabIndex = 99
        '
        'tabcontrolStats
        '
        Me.tabcontrolStats.Controls.Add(Me.TabPage1)
        Me.tabcontrolStats.Controls.Add(Me.TabPage2)
        Me.tabcontrolStats.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabcontrolStats.Location = New System.Drawing.Point(3, 3)
        Me.tabcontrolStats.Multiline = True
        Me.tabcontrolStats.Name = "tabcontrolStats"
        Me.tabcontrolStats.SelectedIndex = 0
        Me.tabcontrolStats.Size = New System.Drawing.Size(909, 506)
        Me.tabcontrolStats.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(901, 478)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(901, 447)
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
        'conManagementWebSiteStats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conManagementWebSiteStats"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(915, 589)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.tabcontrolStats.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents comboYears As System.Windows.Forms.ComboBox
    Friend WithEvents comboYearsAndMonths As System.Windows.Forms.ComboBox
    Friend WithEvents bShowTopViewedProducts As System.Windows.Forms.Button
    Friend WithEvents bDatesRefresh As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents tabcontrolStats As CalleRex.tabControlWithCloseButtons
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabImages As System.Windows.Forms.ImageList
    Friend WithEvents bShowAgentsMonth As System.Windows.Forms.Button
    Friend WithEvents bShowExcludedAgents As System.Windows.Forms.Button
    Friend WithEvents bSetYearAndMonth As System.Windows.Forms.Button
    Friend WithEvents bSetYear As System.Windows.Forms.Button
    Friend WithEvents lCurrentDate As System.Windows.Forms.Label
    Friend WithEvents bAllYears As System.Windows.Forms.Button
    Friend WithEvents bShowTopViewedProperties As System.Windows.Forms.Button
    Friend WithEvents bShowLocations As System.Windows.Forms.Button
    Friend WithEvents bShowVisits As System.Windows.Forms.Button

End Class
