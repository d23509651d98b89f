<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMain))
        Me.MenuStripFile = New System.Windows.Forms.MenuStrip()
        Me.MenuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mConnect = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mConfigure = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TimerConnect = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.timerDateTime = New System.Windows.Forms.Timer(Me.components)
        Me.panelWait = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panelMain = New System.Windows.Forms.Panel()
        Me.MenuStripFile.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.panelWait.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStripFile
        '
        Me.MenuStripFile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFile})
        Me.MenuStripFile.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripFile.Name = "MenuStripFile"
        Me.MenuStripFile.Padding = New System.Windows.Forms.Padding(7, 2, 0, 6)
        Me.MenuStripFile.Size = New System.Drawing.Size(992, 25)
        Me.MenuStripFile.TabIndex = 5
        Me.MenuStripFile.Text = "MenuStrip1"
        '
        'MenuFile
        '
        Me.MenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mConnect, Me.ToolStripSeparator2, Me.mConfigure, Me.mSettings, Me.ToolStripMenuItem1, Me.ToolStripSeparator1, Me.mExit})
        Me.MenuFile.Name = "MenuFile"
        Me.MenuFile.Size = New System.Drawing.Size(35, 17)
        Me.MenuFile.Text = "&File"
        '
        'mConnect
        '
        Me.mConnect.Name = "mConnect"
        Me.mConnect.Size = New System.Drawing.Size(156, 22)
        Me.mConnect.Text = "&Connect"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(153, 6)
        '
        'mConfigure
        '
        Me.mConfigure.Name = "mConfigure"
        Me.mConfigure.Size = New System.Drawing.Size(156, 22)
        Me.mConfigure.Text = "Con&figure"
        '
        'mSettings
        '
        Me.mSettings.Name = "mSettings"
        Me.mSettings.Size = New System.Drawing.Size(156, 22)
        Me.mSettings.Text = "Global &Settings"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem1.Text = "View Errors"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(153, 6)
        '
        'mExit
        '
        Me.mExit.Name = "mExit"
        Me.mExit.Size = New System.Drawing.Size(156, 22)
        Me.mExit.Text = "E&xit"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lStatus, Me.lTime})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 651)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(992, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lStatus
        '
        Me.lStatus.Name = "lStatus"
        Me.lStatus.Size = New System.Drawing.Size(40, 17)
        Me.lStatus.Text = "lStatus"
        '
        'lTime
        '
        Me.lTime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTime.Name = "lTime"
        Me.lTime.Size = New System.Drawing.Size(44, 17)
        Me.lTime.Text = "lTime"
        '
        'TimerConnect
        '
        Me.TimerConnect.Interval = 1000
        '
        'timerDateTime
        '
        Me.timerDateTime.Interval = 5000
        '
        'panelWait
        '
        Me.panelWait.BackgroundImage = My.Resources.Resources.Gradient
        Me.panelWait.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panelWait.Controls.Add(Me.TableLayoutPanel1)
        Me.panelWait.Location = New System.Drawing.Point(12, 42)
        Me.panelWait.Name = "panelWait"
        Me.panelWait.Size = New System.Drawing.Size(709, 503)
        Me.panelWait.TabIndex = 15
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.picLogo, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 1, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 27.27273!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 72.72727!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(709, 503)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(151, 103)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(406, 129)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLogo.TabIndex = 0
        Me.picLogo.TabStop = False
        Me.picLogo.Visible = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(151, 235)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(406, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Point of Sale - eCommerce - Business Management"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'panelMain
        '
        Me.panelMain.BackColor = System.Drawing.SystemColors.Control
        Me.panelMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panelMain.Location = New System.Drawing.Point(753, 228)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(111, 170)
        Me.panelMain.TabIndex = 16
        Me.panelMain.Visible = False
        '
        'fMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(992, 673)
        Me.Controls.Add(Me.panelMain)
        Me.Controls.Add(Me.panelWait)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStripFile)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1000, 700)
        Me.Name = "fMain"
        Me.Text = "fMain"
        Me.MenuStripFile.ResumeLayout(False)
        Me.MenuStripFile.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.panelWait.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStripFile As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mConnect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mConfigure As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TimerConnect As System.Windows.Forms.Timer
    Friend WithEvents lTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents timerDateTime As System.Windows.Forms.Timer
    Friend WithEvents mSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panelWait As System.Windows.Forms.Panel
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents panelMain As System.Windows.Forms.Panel
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
