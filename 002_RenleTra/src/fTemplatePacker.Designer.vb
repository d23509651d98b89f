<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fTemplatePacker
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tBaseDirectory = New System.Windows.Forms.TextBox()
        Me.bBrowseBaseDirectory = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.listFiles = New System.Windows.Forms.ListBox()
        Me.bPackFiles = New System.Windows.Forms.Button()
        Me.bSelectTemplatePreview = New System.Windows.Forms.Button()
        Me.tTemplatePreview = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tCopyright = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Base directory"
        '
        'tBaseDirectory
        '
        Me.tBaseDirectory.Location = New System.Drawing.Point(153, 6)
        Me.tBaseDirectory.Name = "tBaseDirectory"
        Me.tBaseDirectory.ReadOnly = True
        Me.tBaseDirectory.Size = New System.Drawing.Size(525, 21)
        Me.tBaseDirectory.TabIndex = 1
        '
        'bBrowseBaseDirectory
        '
        Me.bBrowseBaseDirectory.Location = New System.Drawing.Point(684, 6)
        Me.bBrowseBaseDirectory.Name = "bBrowseBaseDirectory"
        Me.bBrowseBaseDirectory.Size = New System.Drawing.Size(41, 21)
        Me.bBrowseBaseDirectory.TabIndex = 2
        Me.bBrowseBaseDirectory.Text = "..."
        Me.bBrowseBaseDirectory.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Files"
        '
        'listFiles
        '
        Me.listFiles.FormattingEnabled = True
        Me.listFiles.ItemHeight = 15
        Me.listFiles.Location = New System.Drawing.Point(153, 42)
        Me.listFiles.Name = "listFiles"
        Me.listFiles.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.listFiles.Size = New System.Drawing.Size(525, 274)
        Me.listFiles.TabIndex = 4
        '
        'bPackFiles
        '
        Me.bPackFiles.Location = New System.Drawing.Point(684, 419)
        Me.bPackFiles.Name = "bPackFiles"
        Me.bPackFiles.Size = New System.Drawing.Size(81, 28)
        Me.bPackFiles.TabIndex = 5
        Me.bPackFiles.Text = "Pack"
        Me.bPackFiles.UseVisualStyleBackColor = True
        '
        'bSelectTemplatePreview
        '
        Me.bSelectTemplatePreview.Location = New System.Drawing.Point(684, 382)
        Me.bSelectTemplatePreview.Name = "bSelectTemplatePreview"
        Me.bSelectTemplatePreview.Size = New System.Drawing.Size(41, 21)
        Me.bSelectTemplatePreview.TabIndex = 8
        Me.bSelectTemplatePreview.Text = "..."
        Me.bSelectTemplatePreview.UseVisualStyleBackColor = True
        '
        'tTemplatePreview
        '
        Me.tTemplatePreview.Location = New System.Drawing.Point(153, 382)
        Me.tTemplatePreview.Name = "tTemplatePreview"
        Me.tTemplatePreview.ReadOnly = True
        Me.tTemplatePreview.Size = New System.Drawing.Size(525, 21)
        Me.tTemplatePreview.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 385)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Template preview jpg"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 322)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 15)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Copyright / License"
        '
        'tCopyright
        '
        Me.tCopyright.Location = New System.Drawing.Point(153, 322)
        Me.tCopyright.Multiline = True
        Me.tCopyright.Name = "tCopyright"
        Me.tCopyright.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tCopyright.Size = New System.Drawing.Size(253, 54)
        Me.tCopyright.TabIndex = 10
        '
        'fTemplatePacker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(778, 461)
        Me.Controls.Add(Me.tCopyright)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.bSelectTemplatePreview)
        Me.Controls.Add(Me.tTemplatePreview)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.bPackFiles)
        Me.Controls.Add(Me.listFiles)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.bBrowseBaseDirectory)
        Me.Controls.Add(Me.tBaseDirectory)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "fTemplatePacker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fTemplatePacker"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tBaseDirectory As System.Windows.Forms.TextBox
    Friend WithEvents bBrowseBaseDirectory As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents listFiles As System.Windows.Forms.ListBox
    Friend WithEvents bPackFiles As System.Windows.Forms.Button
    Friend WithEvents bSelectTemplatePreview As System.Windows.Forms.Button
    Friend WithEvents tTemplatePreview As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tCopyright As System.Windows.Forms.TextBox
End Class
