<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabPageWebStatsExcludedAgents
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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.listAgents = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bGetAgentActivity = New System.Windows.Forms.Button()
        Me.bRestoreAgent = New System.Windows.Forms.Button()
        Me.tAgent = New System.Windows.Forms.TextBox()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.SplitContainer1.Size = New System.Drawing.Size(844, 599)
        Me.SplitContainer1.SplitterDistance = 481
        Me.SplitContainer1.TabIndex = 2
        '
        'listAgents
        '
        Me.listAgents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listAgents.FormattingEnabled = True
        Me.listAgents.ItemHeight = 15
        Me.listAgents.Location = New System.Drawing.Point(3, 36)
        Me.listAgents.Name = "listAgents"
        Me.listAgents.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.listAgents.Size = New System.Drawing.Size(838, 442)
        Me.listAgents.Sorted = True
        Me.listAgents.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.bGetAgentActivity)
        Me.Panel1.Controls.Add(Me.bRestoreAgent)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(838, 33)
        Me.Panel1.TabIndex = 0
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
        Me.bGetAgentActivity.Visible = False
        '
        'bRestoreAgent
        '
        Me.bRestoreAgent.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bRestoreAgent.Enabled = False
        Me.bRestoreAgent.Location = New System.Drawing.Point(3, 3)
        Me.bRestoreAgent.Name = "bRestoreAgent"
        Me.bRestoreAgent.Size = New System.Drawing.Size(107, 22)
        Me.bRestoreAgent.TabIndex = 0
        Me.bRestoreAgent.Text = "Remove"
        Me.bRestoreAgent.UseVisualStyleBackColor = True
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
        Me.tAgent.Size = New System.Drawing.Size(838, 108)
        Me.tAgent.TabIndex = 0
        '
        'tabPageWebStatsExcludedAgents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "tabPageWebStatsExcludedAgents"
        Me.Size = New System.Drawing.Size(844, 599)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents listAgents As System.Windows.Forms.ListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents bGetAgentActivity As System.Windows.Forms.Button
    Friend WithEvents bRestoreAgent As System.Windows.Forms.Button
    Friend WithEvents tAgent As System.Windows.Forms.TextBox
End Class
