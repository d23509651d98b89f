<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conManualStart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conManualStart))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bExit = New CalleRex.BackButton()
        Me.bSettings = New CalleRex.BackButton()
        Me.bStart = New CalleRex.BackButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(860, 557)
        Me.TableLayoutPanel1.TabIndex = 44
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackgroundImage = My.Resources.Resources.Gradient_Blue
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.bExit)
        Me.Panel1.Controls.Add(Me.bSettings)
        Me.Panel1.Controls.Add(Me.bStart)
        Me.Panel1.Location = New System.Drawing.Point(336, 150)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(187, 257)
        Me.Panel1.TabIndex = 0
        '
        'bExit
        '
        Me.bExit.BackColor = System.Drawing.SystemColors.Control
        Me.bExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bExit.EditControl = Nothing
        Me.bExit.EnableMyPaint = False
        Me.bExit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bExit.Image = CType(resources.GetObject("bExit.Image"), System.Drawing.Image)
        Me.bExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bExit.KeyShortcut = Nothing
        Me.bExit.Location = New System.Drawing.Point(5, 175)
        Me.bExit.Margin = New System.Windows.Forms.Padding(5)
        Me.bExit.Name = "bExit"
        Me.bExit.NotSelectedPicture = My.Resources.Resources.Gradient
        Me.bExit.Selected = False
        Me.bExit.SelectedPicture = CType(resources.GetObject("bExit.SelectedPicture"), System.Drawing.Bitmap)
        Me.bExit.ShowKeyShortcut = False
        Me.bExit.Size = New System.Drawing.Size(175, 75)
        Me.bExit.TabIndex = 83
        Me.bExit.Text = "Exit"
        Me.bExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bExit.UseVisualStyleBackColor = True
        Me.bExit.Visible = False
        '
        'bSettings
        '
        Me.bSettings.BackColor = System.Drawing.SystemColors.Control
        Me.bSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bSettings.EditControl = Nothing
        Me.bSettings.EnableMyPaint = False
        Me.bSettings.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bSettings.Image = CType(resources.GetObject("bSettings.Image"), System.Drawing.Image)
        Me.bSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bSettings.KeyShortcut = Nothing
        Me.bSettings.Location = New System.Drawing.Point(5, 90)
        Me.bSettings.Margin = New System.Windows.Forms.Padding(5)
        Me.bSettings.Name = "bSettings"
        Me.bSettings.NotSelectedPicture = My.Resources.Resources.Gradient
        Me.bSettings.Selected = False
        Me.bSettings.SelectedPicture = CType(resources.GetObject("bSettings.SelectedPicture"), System.Drawing.Bitmap)
        Me.bSettings.ShowKeyShortcut = False
        Me.bSettings.Size = New System.Drawing.Size(175, 75)
        Me.bSettings.TabIndex = 82
        Me.bSettings.Text = "Settings"
        Me.bSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bSettings.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bSettings.UseVisualStyleBackColor = True
        Me.bSettings.Visible = False
        '
        'bStart
        '
        Me.bStart.BackColor = System.Drawing.SystemColors.Control
        Me.bStart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bStart.EditControl = Nothing
        Me.bStart.EnableMyPaint = False
        Me.bStart.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bStart.Image = CType(resources.GetObject("bStart.Image"), System.Drawing.Image)
        Me.bStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bStart.KeyShortcut = Nothing
        Me.bStart.Location = New System.Drawing.Point(5, 5)
        Me.bStart.Margin = New System.Windows.Forms.Padding(5)
        Me.bStart.Name = "bStart"
        Me.bStart.NotSelectedPicture = My.Resources.Resources.Gradient
        Me.bStart.Selected = False
        Me.bStart.SelectedPicture = CType(resources.GetObject("bStart.SelectedPicture"), System.Drawing.Bitmap)
        Me.bStart.ShowKeyShortcut = False
        Me.bStart.Size = New System.Drawing.Size(175, 75)
        Me.bStart.TabIndex = 81
        Me.bStart.Text = "Start"
        Me.bStart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bStart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bStart.UseVisualStyleBackColor = True
        Me.bStart.Visible = False
        '
        'conManualStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conManualStart"
        Me.Size = New System.Drawing.Size(860, 557)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents bSettings As CalleRex.BackButton
    Friend WithEvents bStart As CalleRex.BackButton
    Friend WithEvents bExit As CalleRex.BackButton

End Class
