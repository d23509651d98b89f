<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conManagementWebSiteUpdater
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conManagementWebSiteUpdater))
        Me.bSynchronize = New System.Windows.Forms.Button
        Me.bSyncPreview = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.lUpdateWebSiteStatus = New System.Windows.Forms.Label
        Me.bUpdateWebSite = New System.Windows.Forms.Button
        Me.lUpdateWebSiteAddedFiles = New System.Windows.Forms.Label
        Me.progressUpdateWebSite = New System.Windows.Forms.ProgressBar
        Me.Label3 = New System.Windows.Forms.Label
        Me.bShowSyncResult = New System.Windows.Forms.Button
        Me.bShowSyncPreview = New System.Windows.Forms.Button
        Me.timerUpdateWebSite = New System.Windows.Forms.Timer(Me.components)
        Me.bCancelSyncPreview = New System.Windows.Forms.Button
        Me.bCancelSync = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'bSynchronize
        '
        Me.bSynchronize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSynchronize.Location = New System.Drawing.Point(1, 112)
        Me.bSynchronize.Name = "bSynchronize"
        Me.bSynchronize.Size = New System.Drawing.Size(166, 23)
        Me.bSynchronize.TabIndex = 88
        Me.bSynchronize.Text = "Synchronize"
        Me.bSynchronize.UseVisualStyleBackColor = True
        '
        'bSyncPreview
        '
        Me.bSyncPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSyncPreview.Location = New System.Drawing.Point(1, 83)
        Me.bSyncPreview.Name = "bSyncPreview"
        Me.bSyncPreview.Size = New System.Drawing.Size(166, 23)
        Me.bSyncPreview.TabIndex = 86
        Me.bSyncPreview.Text = "Synchronize Preview"
        Me.bSyncPreview.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(193, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 15)
        Me.Label2.TabIndex = 81
        Me.Label2.Text = "Status:"
        '
        'lUpdateWebSiteStatus
        '
        Me.lUpdateWebSiteStatus.AutoSize = True
        Me.lUpdateWebSiteStatus.Location = New System.Drawing.Point(289, 4)
        Me.lUpdateWebSiteStatus.Name = "lUpdateWebSiteStatus"
        Me.lUpdateWebSiteStatus.Size = New System.Drawing.Size(131, 15)
        Me.lUpdateWebSiteStatus.TabIndex = 82
        Me.lUpdateWebSiteStatus.Text = "lUpdateWebSiteStatus"
        '
        'bUpdateWebSite
        '
        Me.bUpdateWebSite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bUpdateWebSite.Location = New System.Drawing.Point(3, 6)
        Me.bUpdateWebSite.Name = "bUpdateWebSite"
        Me.bUpdateWebSite.Size = New System.Drawing.Size(164, 23)
        Me.bUpdateWebSite.TabIndex = 80
        Me.bUpdateWebSite.Text = "Update Web Site"
        Me.bUpdateWebSite.UseVisualStyleBackColor = True
        '
        'lUpdateWebSiteAddedFiles
        '
        Me.lUpdateWebSiteAddedFiles.AutoSize = True
        Me.lUpdateWebSiteAddedFiles.Location = New System.Drawing.Point(329, 41)
        Me.lUpdateWebSiteAddedFiles.Name = "lUpdateWebSiteAddedFiles"
        Me.lUpdateWebSiteAddedFiles.Size = New System.Drawing.Size(45, 15)
        Me.lUpdateWebSiteAddedFiles.TabIndex = 85
        Me.lUpdateWebSiteAddedFiles.Text = "Label4"
        '
        'progressUpdateWebSite
        '
        Me.progressUpdateWebSite.Location = New System.Drawing.Point(196, 24)
        Me.progressUpdateWebSite.Name = "progressUpdateWebSite"
        Me.progressUpdateWebSite.Size = New System.Drawing.Size(214, 16)
        Me.progressUpdateWebSite.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.progressUpdateWebSite.TabIndex = 83
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(193, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 15)
        Me.Label3.TabIndex = 84
        Me.Label3.Text = "Added files:"
        '
        'bShowSyncResult
        '
        Me.bShowSyncResult.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowSyncResult.Enabled = False
        Me.bShowSyncResult.Image = CType(resources.GetObject("bShowSyncResult.Image"), System.Drawing.Image)
        Me.bShowSyncResult.Location = New System.Drawing.Point(196, 109)
        Me.bShowSyncResult.Margin = New System.Windows.Forms.Padding(1)
        Me.bShowSyncResult.Name = "bShowSyncResult"
        Me.bShowSyncResult.Size = New System.Drawing.Size(28, 28)
        Me.bShowSyncResult.TabIndex = 89
        Me.bShowSyncResult.UseVisualStyleBackColor = True
        '
        'bShowSyncPreview
        '
        Me.bShowSyncPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bShowSyncPreview.Enabled = False
        Me.bShowSyncPreview.Image = CType(resources.GetObject("bShowSyncPreview.Image"), System.Drawing.Image)
        Me.bShowSyncPreview.Location = New System.Drawing.Point(196, 80)
        Me.bShowSyncPreview.Margin = New System.Windows.Forms.Padding(1)
        Me.bShowSyncPreview.Name = "bShowSyncPreview"
        Me.bShowSyncPreview.Size = New System.Drawing.Size(28, 28)
        Me.bShowSyncPreview.TabIndex = 87
        Me.bShowSyncPreview.UseVisualStyleBackColor = True
        '
        'timerUpdateWebSite
        '
        Me.timerUpdateWebSite.Interval = 2000
        '
        'bCancelSyncPreview
        '
        Me.bCancelSyncPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bCancelSyncPreview.Enabled = False
        Me.bCancelSyncPreview.Image = CType(resources.GetObject("bCancelSyncPreview.Image"), System.Drawing.Image)
        Me.bCancelSyncPreview.Location = New System.Drawing.Point(233, 80)
        Me.bCancelSyncPreview.Margin = New System.Windows.Forms.Padding(1)
        Me.bCancelSyncPreview.Name = "bCancelSyncPreview"
        Me.bCancelSyncPreview.Size = New System.Drawing.Size(28, 28)
        Me.bCancelSyncPreview.TabIndex = 91
        Me.bCancelSyncPreview.UseVisualStyleBackColor = True
        '
        'bCancelSync
        '
        Me.bCancelSync.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bCancelSync.Enabled = False
        Me.bCancelSync.Image = CType(resources.GetObject("bCancelSync.Image"), System.Drawing.Image)
        Me.bCancelSync.Location = New System.Drawing.Point(233, 109)
        Me.bCancelSync.Margin = New System.Windows.Forms.Padding(1)
        Me.bCancelSync.Name = "bCancelSync"
        Me.bCancelSync.Size = New System.Drawing.Size(28, 28)
        Me.bCancelSync.TabIndex = 92
        Me.bCancelSync.UseVisualStyleBackColor = True
        '
        'conManagementWebSiteUpdater
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.bCancelSync)
        Me.Controls.Add(Me.bCancelSyncPreview)
        Me.Controls.Add(Me.bShowSyncResult)
        Me.Controls.Add(Me.bSynchronize)
        Me.Controls.Add(Me.bShowSyncPreview)
        Me.Controls.Add(Me.bSyncPreview)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lUpdateWebSiteStatus)
        Me.Controls.Add(Me.bUpdateWebSite)
        Me.Controls.Add(Me.lUpdateWebSiteAddedFiles)
        Me.Controls.Add(Me.progressUpdateWebSite)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conManagementWebSiteUpdater"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(807, 496)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bShowSyncResult As System.Windows.Forms.Button
    Friend WithEvents bSynchronize As System.Windows.Forms.Button
    Friend WithEvents bShowSyncPreview As System.Windows.Forms.Button
    Friend WithEvents bSyncPreview As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lUpdateWebSiteStatus As System.Windows.Forms.Label
    Friend WithEvents bUpdateWebSite As System.Windows.Forms.Button
    Friend WithEvents lUpdateWebSiteAddedFiles As System.Windows.Forms.Label
    Friend WithEvents progressUpdateWebSite As System.Windows.Forms.ProgressBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents timerUpdateWebSite As System.Windows.Forms.Timer
    Friend WithEvents bCancelSyncPreview As System.Windows.Forms.Button
    Friend WithEvents bCancelSync As System.Windows.Forms.Button

End Class
