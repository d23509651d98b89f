<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class flowNote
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(flowNote))
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.picCloseNote = New System.Windows.Forms.PictureBox
        Me.lNote = New System.Windows.Forms.Label
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.picCloseNote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel1.Controls.Add(Me.picCloseNote)
        Me.FlowLayoutPanel1.Controls.Add(Me.lNote)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(160, 23)
        Me.FlowLayoutPanel1.TabIndex = 83
        '
        'picCloseNote
        '
        Me.picCloseNote.Image = CType(resources.GetObject("picCloseNote.Image"), System.Drawing.Image)
        Me.picCloseNote.Location = New System.Drawing.Point(3, 3)
        Me.picCloseNote.Name = "picCloseNote"
        Me.picCloseNote.Size = New System.Drawing.Size(15, 15)
        Me.picCloseNote.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCloseNote.TabIndex = 8
        Me.picCloseNote.TabStop = False
        '
        'lNote
        '
        Me.lNote.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lNote.AutoSize = True
        Me.lNote.BackColor = System.Drawing.Color.Transparent
        Me.lNote.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lNote.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lNote.Location = New System.Drawing.Point(24, 3)
        Me.lNote.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lNote.Name = "lNote"
        Me.lNote.Size = New System.Drawing.Size(131, 15)
        Me.lNote.TabIndex = 7
        Me.lNote.Text = "Note: sfsdfd sdfsdfsdj"
        '
        'flowNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Name = "flowNote"
        Me.Size = New System.Drawing.Size(163, 26)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.picCloseNote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents picCloseNote As System.Windows.Forms.PictureBox
    Friend WithEvents lNote As System.Windows.Forms.Label

End Class
