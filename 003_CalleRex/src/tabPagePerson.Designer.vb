<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabPagePerson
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
        Me.panelControls = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'panelControls
        '
        Me.panelControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelControls.Location = New System.Drawing.Point(0, 0)
        Me.panelControls.Name = "panelControls"
        Me.panelControls.Size = New System.Drawing.Size(740, 558)
        Me.panelControls.TabIndex = 1
        '
        'tabPagePerson
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.panelControls)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "tabPagePerson"
        Me.Size = New System.Drawing.Size(740, 558)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelControls As System.Windows.Forms.Panel
End Class
