<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conPeopleHistory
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
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.Label36 = New System.Windows.Forms.Label
        Me.listInvoices = New System.Windows.Forms.ListBox
        Me.Panel20.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel20
        '
        Me.Panel20.BackgroundImage = Global.CalleRex.My.Resources.Resources.Gradient_Blue
        Me.Panel20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel20.Controls.Add(Me.Label36)
        Me.Panel20.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel20.Location = New System.Drawing.Point(0, 0)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(940, 25)
        Me.Panel20.TabIndex = 28
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label36.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(0, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(940, 25)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "History"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'listInvoices
        '
        Me.listInvoices.BackColor = System.Drawing.SystemColors.Window
        Me.listInvoices.Dock = System.Windows.Forms.DockStyle.Left
        Me.listInvoices.FormattingEnabled = True
        Me.listInvoices.ItemHeight = 15
        Me.listInvoices.Location = New System.Drawing.Point(0, 25)
        Me.listInvoices.Name = "listInvoices"
        Me.listInvoices.Size = New System.Drawing.Size(200, 537)
        Me.listInvoices.TabIndex = 29
        '
        'conPeopleHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.listInvoices)
        Me.Controls.Add(Me.Panel20)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conPeopleHistory"
        Me.Size = New System.Drawing.Size(940, 562)
        Me.Panel20.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents listInvoices As System.Windows.Forms.ListBox
End Class
