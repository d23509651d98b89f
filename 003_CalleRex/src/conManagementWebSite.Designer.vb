<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conManagementWebSite
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le concepteur de composants Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le concepteur de composants Windows Form
    'Elle peut être modifiée à l'aide du concepteur de composants Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.timerUpdateWebSite = New System.Windows.Forms.Timer(Me.components)
        Me.panelControls = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'timerUpdateWebSite
        '
        Me.timerUpdateWebSite.Interval = 2000
        '
        'panelControls
        '
        Me.panelControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelControls.Location = New System.Drawing.Point(0, 3)
        Me.panelControls.Name = "panelControls"
        Me.panelControls.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.panelControls.Size = New System.Drawing.Size(731, 519)
        Me.panelControls.TabIndex = 27
        '
        'conManagementWebSite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.panelControls)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conManagementWebSite"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(731, 522)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents timerUpdateWebSite As System.Windows.Forms.Timer
    Friend WithEvents panelControls As System.Windows.Forms.Panel

End Class
