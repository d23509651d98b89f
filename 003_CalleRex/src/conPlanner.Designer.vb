<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conPlanner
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
        Me.splitPlanner = New System.Windows.Forms.SplitContainer()
        Me.flowPlanner = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel8 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label14 = New System.Windows.Forms.Label()
        CType(Me.splitPlanner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitPlanner.Panel1.SuspendLayout()
        Me.splitPlanner.Panel2.SuspendLayout()
        Me.splitPlanner.SuspendLayout()
        Me.FlowLayoutPanel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'splitPlanner
        '
        Me.splitPlanner.BackColor = System.Drawing.SystemColors.Control
        Me.splitPlanner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitPlanner.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitPlanner.Location = New System.Drawing.Point(0, 0)
        Me.splitPlanner.Name = "splitPlanner"
        '
        'splitPlanner.Panel1
        '
        Me.splitPlanner.Panel1.Controls.Add(Me.flowPlanner)
        Me.splitPlanner.Panel1.Padding = New System.Windows.Forms.Padding(6, 6, 0, 6)
        Me.splitPlanner.Panel1MinSize = 100
        '
        'splitPlanner.Panel2
        '
        Me.splitPlanner.Panel2.Controls.Add(Me.FlowLayoutPanel8)
        Me.splitPlanner.Panel2.Padding = New System.Windows.Forms.Padding(2, 6, 6, 4)
        Me.splitPlanner.Panel2MinSize = 200
        Me.splitPlanner.Size = New System.Drawing.Size(856, 587)
        Me.splitPlanner.SplitterDistance = 110
        Me.splitPlanner.SplitterWidth = 10
        Me.splitPlanner.TabIndex = 1
        '
        'flowPlanner
        '
        Me.flowPlanner.AutoScroll = True
        Me.flowPlanner.BackColor = System.Drawing.Color.Gray
        Me.flowPlanner.BackgroundImage = My.Resources.Resources.GradientNoShadow
        Me.flowPlanner.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.flowPlanner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flowPlanner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flowPlanner.Location = New System.Drawing.Point(6, 6)
        Me.flowPlanner.MinimumSize = New System.Drawing.Size(85, 4)
        Me.flowPlanner.Name = "flowPlanner"
        Me.flowPlanner.Padding = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.flowPlanner.Size = New System.Drawing.Size(104, 575)
        Me.flowPlanner.TabIndex = 15
        '
        'FlowLayoutPanel8
        '
        Me.FlowLayoutPanel8.AutoSize = True
        Me.FlowLayoutPanel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel8.BackgroundImage = My.Resources.Resources.Main_Bottom
        Me.FlowLayoutPanel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel8.Controls.Add(Me.Label14)
        Me.FlowLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel8.Location = New System.Drawing.Point(2, 556)
        Me.FlowLayoutPanel8.Name = "FlowLayoutPanel8"
        Me.FlowLayoutPanel8.Padding = New System.Windows.Forms.Padding(3)
        Me.FlowLayoutPanel8.Size = New System.Drawing.Size(728, 27)
        Me.FlowLayoutPanel8.TabIndex = 18
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label14.Location = New System.Drawing.Point(6, 5)
        Me.Label14.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 17)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Note:"
        '
        'conPlanner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.splitPlanner)
        Me.Name = "conPlanner"
        Me.Size = New System.Drawing.Size(856, 587)
        Me.splitPlanner.Panel1.ResumeLayout(False)
        Me.splitPlanner.Panel2.ResumeLayout(False)
        Me.splitPlanner.Panel2.PerformLayout()
        CType(Me.splitPlanner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitPlanner.ResumeLayout(False)
        Me.FlowLayoutPanel8.ResumeLayout(False)
        Me.FlowLayoutPanel8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents splitPlanner As System.Windows.Forms.SplitContainer
    Friend WithEvents flowPlanner As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel8 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label14 As System.Windows.Forms.Label

End Class
