<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabPageWebStatsAgents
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
        Me.listAgents = New System.Windows.Forms.ListBox()
        Me.tAgent = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bFindBots = New System.Windows.Forms.Button()
        Me.bGetAgentActivity = New System.Windows.Forms.Button()
        Me.bExcludeAgent = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'listAgents
        '
        Me.listAgents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listAgents.FormattingEnabled = True
        Me.listAgents.ItemHeight = 15
        Me.listAgents.Location = New System.Drawing.Point(3, 36)
        Me.listAgents.Name = "listAgents"
        Me.listAgents.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.listAgents.Size = New System.Drawing.Size(929, 465)
        Me.listAgents.Sorted = True
        Me.listAgents.TabIndex = 0
        '
        'tAgent
        '
        Me.tAgent.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tAgent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tAgent.Location = New System.Drawing.Point(3, 3)
        Me.tAgent.Multiline = True
        Me.tAgent.Name = "tAgent"
        Me.tAgent.ReadOnly = True
        Me.tAgent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tAgent.Size = New System.Drawing.Size(929, 108)
        Me.tAgent.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.bFindBots)
        Me.Panel1.Controls.Add(Me.bGetAgentActivity)
        Me.Panel1.Controls.Add(Me.bExcludeAgent)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(929, 33)
        Me.Panel1.TabIndex = 0
        '
        'bFindBots
        '
        Me.bFindBots.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bFindBots.Location = New System.Drawing.Point(229, 3)
        Me.bFindBots.Name = "bFindBots"
        Me.bFindBots.Size = New System.Drawing.Size(107, 22)
        Me.bFindBots.TabIndex = 2
        Me.bFindBots.Text = "Find Bots"
        Me.bFindBots.UseVisualStyleBackColor = True
        '
        'bGetAgentActivity
        '
        Me.bGetAgentActivity.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bGetAgentActivity.Enabled = False
        Me.bGetAgentActivity.Location = New System.Drawing.Point(116, 3)
        Me.bGetAgentActivity.Name = "bGetAgentActivity"
        Me.bGetAgentActivity.Size = New System.Drawing.Size(107, 22)
        Me.bGetAgentActivity.TabIndex = 1
        Me.bGetAgentActivity.Text = "Get Activity"
        Me.bGetAgentActivity.UseVisualStyleBackColor = True
        '
        'bExcludeAgent
        '
        Me.bExcludeAgent.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bExcludeAgent.Enabled = False
        Me.bExcludeAgent.Location = New System.Drawing.Point(3, 3)
        Me.bExcludeAgent.Name = "bExcludeAgent"
        Me.bExcludeAgent.Size = New System.Drawing.Size(107, 22)
        Me.bExcludeAgent.TabIndex = 0
        Me.bExcludeAgent.Text = "Exclude"
        Me.bExcludeAgent.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.listAgents)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tAgent)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitContainer1.Size = New System.Drawing.Size(935, 622)
        Me.SplitContainer1.SplitterDistance = 504
        Me.SplitContainer1.TabIndex = 1
        '
        'tabPageWebStatsAgents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "tabPageWebStatsAgents"
        Me.Size = New System.Drawing.Size(935, 622)
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents listAgents As System.Windows.Forms.ListBox
    Friend WithEvents bExcludeAgent As System.Windows.Forms.Button
    Friend WithEvents tAgent As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents bGetAgentActivity As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents bFindBots As System.Windows.Forms.Button

End Class
