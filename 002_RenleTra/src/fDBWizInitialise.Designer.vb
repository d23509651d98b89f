<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fDBWizInitialise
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
        Me.panelPage = New System.Windows.Forms.Panel()
        Me.lHelp = New System.Windows.Forms.Label()
        Me.bBack = New System.Windows.Forms.Button()
        Me.bNext = New System.Windows.Forms.Button()
        Me.bFinish = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'panelPage
        '
        Me.panelPage.Location = New System.Drawing.Point(12, 12)
        Me.panelPage.Name = "panelPage"
        Me.panelPage.Size = New System.Drawing.Size(625, 335)
        Me.panelPage.TabIndex = 0
        '
        'lHelp
        '
        Me.lHelp.Location = New System.Drawing.Point(12, 354)
        Me.lHelp.Name = "lHelp"
        Me.lHelp.Size = New System.Drawing.Size(625, 45)
        Me.lHelp.TabIndex = 1
        '
        'bBack
        '
        Me.bBack.Location = New System.Drawing.Point(319, 406)
        Me.bBack.Name = "bBack"
        Me.bBack.Size = New System.Drawing.Size(75, 26)
        Me.bBack.TabIndex = 2
        Me.bBack.Text = "< Back"
        Me.bBack.UseVisualStyleBackColor = True
        '
        'bNext
        '
        Me.bNext.Location = New System.Drawing.Point(400, 406)
        Me.bNext.Name = "bNext"
        Me.bNext.Size = New System.Drawing.Size(75, 26)
        Me.bNext.TabIndex = 3
        Me.bNext.Text = "Next >"
        Me.bNext.UseVisualStyleBackColor = True
        '
        'bFinish
        '
        Me.bFinish.Location = New System.Drawing.Point(481, 406)
        Me.bFinish.Name = "bFinish"
        Me.bFinish.Size = New System.Drawing.Size(75, 26)
        Me.bFinish.TabIndex = 4
        Me.bFinish.Text = "Finish"
        Me.bFinish.UseVisualStyleBackColor = True
        '
        'bCancel
        '
        Me.bCancel.Location = New System.Drawing.Point(562, 406)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(75, 26)
        Me.bCancel.TabIndex = 5
        Me.bCancel.Text = "Cancel"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'fDBWizInitialise
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(649, 444)
        Me.Controls.Add(Me.panelPage)
        Me.Controls.Add(Me.lHelp)
        Me.Controls.Add(Me.bBack)
        Me.Controls.Add(Me.bNext)
        Me.Controls.Add(Me.bFinish)
        Me.Controls.Add(Me.bCancel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fDBWizInitialise"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New database"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelPage As System.Windows.Forms.Panel
    Friend WithEvents lHelp As System.Windows.Forms.Label
    Friend WithEvents bBack As System.Windows.Forms.Button
    Friend WithEvents bNext As System.Windows.Forms.Button
    Friend WithEvents bFinish As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
End Class
