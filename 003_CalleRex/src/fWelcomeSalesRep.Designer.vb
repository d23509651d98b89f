<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fWelcomeSalesRep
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fWelcomeSalesRep))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lWelcome = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel23 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.timerUnload = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel23.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lWelcome)
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel23)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1.Size = New System.Drawing.Size(450, 134)
        Me.Panel1.TabIndex = 0
        '
        'lWelcome
        '
        Me.lWelcome.BackColor = System.Drawing.Color.Transparent
        Me.lWelcome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lWelcome.Font = New System.Drawing.Font("Arial", 18.0!)
        Me.lWelcome.ForeColor = System.Drawing.Color.White
        Me.lWelcome.Image = My.Resources.Resources.Main_Bottom
        Me.lWelcome.Location = New System.Drawing.Point(59, 3)
        Me.lWelcome.Name = "lWelcome"
        Me.lWelcome.Size = New System.Drawing.Size(388, 128)
        Me.lWelcome.TabIndex = 5
        Me.lWelcome.Text = "lWelcome"
        Me.lWelcome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FlowLayoutPanel23
        '
        Me.FlowLayoutPanel23.AutoSize = True
        Me.FlowLayoutPanel23.BackgroundImage = My.Resources.Resources.Gradient
        Me.FlowLayoutPanel23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel23.Controls.Add(Me.PictureBox8)
        Me.FlowLayoutPanel23.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel23.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel23.Name = "FlowLayoutPanel23"
        Me.FlowLayoutPanel23.Size = New System.Drawing.Size(56, 128)
        Me.FlowLayoutPanel23.TabIndex = 4
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox8.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 0
        Me.PictureBox8.TabStop = False
        '
        'fWelcomeSalesRep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(450, 134)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fWelcomeSalesRep"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fWelcomeSalesRep"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.FlowLayoutPanel23.ResumeLayout(False)
        Me.FlowLayoutPanel23.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel23 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents lWelcome As System.Windows.Forms.Label
    Friend WithEvents timerUnload As System.Windows.Forms.Timer
End Class
