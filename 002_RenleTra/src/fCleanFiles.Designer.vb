<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fCleanFiles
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
        Me.listFiles = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lTotal = New System.Windows.Forms.Label()
        Me.bDelete = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'listFiles
        '
        Me.listFiles.HorizontalScrollbar = True
        Me.listFiles.Location = New System.Drawing.Point(12, 12)
        Me.listFiles.Name = "listFiles"
        Me.listFiles.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.listFiles.Size = New System.Drawing.Size(460, 290)
        Me.listFiles.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 316)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Unused files"
        '
        'lTotal
        '
        Me.lTotal.AutoSize = True
        Me.lTotal.Location = New System.Drawing.Point(100, 316)
        Me.lTotal.Name = "lTotal"
        Me.lTotal.Size = New System.Drawing.Size(13, 13)
        Me.lTotal.TabIndex = 2
        Me.lTotal.Text = "0"
        '
        'bDelete
        '
        Me.bDelete.Location = New System.Drawing.Point(316, 310)
        Me.bDelete.Name = "bDelete"
        Me.bDelete.Size = New System.Drawing.Size(75, 26)
        Me.bDelete.TabIndex = 3
        Me.bDelete.Text = "&Delete"
        Me.bDelete.UseVisualStyleBackColor = True
        '
        'bCancel
        '
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(397, 310)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(75, 26)
        Me.bCancel.TabIndex = 4
        Me.bCancel.Text = "&Cancel"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'fCleanFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(484, 346)
        Me.Controls.Add(Me.listFiles)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lTotal)
        Me.Controls.Add(Me.bDelete)
        Me.Controls.Add(Me.bCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "fCleanFiles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clean Files"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents listFiles As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lTotal As System.Windows.Forms.Label
    Friend WithEvents bDelete As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
End Class
