<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conWebSiteTemplateShowLanguage
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conWebSiteTemplateShowLanguage))
        Me.Label65 = New System.Windows.Forms.Label
        Me.tTemplate = New System.Windows.Forms.TextBox
        Me.bEditHtml = New System.Windows.Forms.Button
        Me.tMonitorFile = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label65.Location = New System.Drawing.Point(6, 10)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(58, 15)
        Me.Label65.TabIndex = 51
        Me.Label65.Text = "Template"
        '
        'tTemplate
        '
        Me.tTemplate.AcceptsReturn = True
        Me.tTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tTemplate.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tTemplate.Location = New System.Drawing.Point(65, 0)
        Me.tTemplate.Multiline = True
        Me.tTemplate.Name = "tTemplate"
        Me.tTemplate.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tTemplate.Size = New System.Drawing.Size(563, 461)
        Me.tTemplate.TabIndex = 52
        Me.tTemplate.Tag = "Text;Template"
        Me.tTemplate.WordWrap = False
        '
        'bEditHtml
        '
        Me.bEditHtml.Image = CType(resources.GetObject("bEditHtml.Image"), System.Drawing.Image)
        Me.bEditHtml.Location = New System.Drawing.Point(9, 28)
        Me.bEditHtml.Name = "bEditHtml"
        Me.bEditHtml.Size = New System.Drawing.Size(41, 39)
        Me.bEditHtml.TabIndex = 53
        Me.bEditHtml.UseVisualStyleBackColor = True
        '
        'tMonitorFile
        '
        Me.tMonitorFile.Interval = 1000
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label65)
        Me.Panel1.Controls.Add(Me.bEditHtml)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(65, 461)
        Me.Panel1.TabIndex = 54
        '
        'conWebSiteTemplateShowLanguage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.tTemplate)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conWebSiteTemplateShowLanguage"
        Me.Size = New System.Drawing.Size(628, 461)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Public WithEvents tTemplate As System.Windows.Forms.TextBox
    Friend WithEvents bEditHtml As System.Windows.Forms.Button
    Friend WithEvents tMonitorFile As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
