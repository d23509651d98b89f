<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fTemplateImporter
    Inherits System.Windows.Forms.Form

    'Form report l'écrasement de la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tTemplatePackFileName = New System.Windows.Forms.TextBox()
        Me.bBrowseFile = New System.Windows.Forms.Button()
        Me.picTemplatePreview = New System.Windows.Forms.PictureBox()
        Me.listFiles = New System.Windows.Forms.ListBox()
        Me.bImportTemplate = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tCopyright = New System.Windows.Forms.TextBox()
        CType(Me.picTemplatePreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "File"
        '
        'tTemplatePackFileName
        '
        Me.tTemplatePackFileName.Location = New System.Drawing.Point(106, 6)
        Me.tTemplatePackFileName.Name = "tTemplatePackFileName"
        Me.tTemplatePackFileName.ReadOnly = True
        Me.tTemplatePackFileName.Size = New System.Drawing.Size(485, 21)
        Me.tTemplatePackFileName.TabIndex = 1
        '
        'bBrowseFile
        '
        Me.bBrowseFile.Location = New System.Drawing.Point(597, 6)
        Me.bBrowseFile.Name = "bBrowseFile"
        Me.bBrowseFile.Size = New System.Drawing.Size(41, 21)
        Me.bBrowseFile.TabIndex = 3
        Me.bBrowseFile.Text = "..."
        Me.bBrowseFile.UseVisualStyleBackColor = True
        '
        'picTemplatePreview
        '
        Me.picTemplatePreview.BackColor = System.Drawing.Color.Gray
        Me.picTemplatePreview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picTemplatePreview.Location = New System.Drawing.Point(12, 33)
        Me.picTemplatePreview.Name = "picTemplatePreview"
        Me.picTemplatePreview.Size = New System.Drawing.Size(235, 218)
        Me.picTemplatePreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTemplatePreview.TabIndex = 4
        Me.picTemplatePreview.TabStop = False
        '
        'listFiles
        '
        Me.listFiles.FormattingEnabled = True
        Me.listFiles.ItemHeight = 15
        Me.listFiles.Location = New System.Drawing.Point(253, 33)
        Me.listFiles.Name = "listFiles"
        Me.listFiles.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.listFiles.Size = New System.Drawing.Size(525, 334)
        Me.listFiles.TabIndex = 5
        '
        'bImportTemplate
        '
        Me.bImportTemplate.Enabled = False
        Me.bImportTemplate.Location = New System.Drawing.Point(697, 373)
        Me.bImportTemplate.Name = "bImportTemplate"
        Me.bImportTemplate.Size = New System.Drawing.Size(81, 28)
        Me.bImportTemplate.TabIndex = 6
        Me.bImportTemplate.Text = "Import"
        Me.bImportTemplate.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tCopyright)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 257)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(235, 110)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Copyright / License"
        '
        'tCopyright
        '
        Me.tCopyright.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tCopyright.Location = New System.Drawing.Point(3, 16)
        Me.tCopyright.Multiline = True
        Me.tCopyright.Name = "tCopyright"
        Me.tCopyright.ReadOnly = True
        Me.tCopyright.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tCopyright.Size = New System.Drawing.Size(229, 91)
        Me.tCopyright.TabIndex = 8
        '
        'fTemplateImporter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(794, 409)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bImportTemplate)
        Me.Controls.Add(Me.listFiles)
        Me.Controls.Add(Me.picTemplatePreview)
        Me.Controls.Add(Me.bBrowseFile)
        Me.Controls.Add(Me.tTemplatePackFileName)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "fTemplateImporter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fTemplateImporter"
        CType(Me.picTemplatePreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tTemplatePackFileName As System.Windows.Forms.TextBox
    Friend WithEvents bBrowseFile As System.Windows.Forms.Button
    Friend WithEvents picTemplatePreview As System.Windows.Forms.PictureBox
    Friend WithEvents listFiles As System.Windows.Forms.ListBox
    Friend WithEvents bImportTemplate As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tCopyright As System.Windows.Forms.TextBox
End Class
