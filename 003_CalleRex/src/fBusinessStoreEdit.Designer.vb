<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fBusinessStoreEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fBusinessStoreEdit))
        Me.Panel51 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.bManagementBusinessInfosCancel = New System.Windows.Forms.Button()
        Me.bManagementBusinessInfosOK = New System.Windows.Forms.Button()
        Me.GroupBox40 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer42 = New System.Windows.Forms.SplitContainer()
        Me.FlowLayoutPanel67 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.TabControl8 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Panel51.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        CType(Me.SplitContainer42, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer42.Panel1.SuspendLayout()
        Me.SplitContainer42.Panel2.SuspendLayout()
        Me.SplitContainer42.SuspendLayout()
        Me.FlowLayoutPanel67.SuspendLayout()
        Me.TabControl8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel51
        '
        Me.Panel51.BackgroundImage = My.Resources.Resources.Main_Grey
        Me.Panel51.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel51.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel51.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel51.Location = New System.Drawing.Point(0, 293)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(723, 70)
        Me.Panel51.TabIndex = 38
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.bManagementBusinessInfosCancel, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.bManagementBusinessInfosOK, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(583, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(140, 70)
        Me.TableLayoutPanel1.TabIndex = 30
        '
        'bManagementBusinessInfosCancel
        '
        Me.bManagementBusinessInfosCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.bManagementBusinessInfosCancel.BackColor = System.Drawing.SystemColors.Control
        Me.bManagementBusinessInfosCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bManagementBusinessInfosCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bManagementBusinessInfosCancel.Image = CType(resources.GetObject("bManagementBusinessInfosCancel.Image"), System.Drawing.Image)
        Me.bManagementBusinessInfosCancel.Location = New System.Drawing.Point(75, 5)
        Me.bManagementBusinessInfosCancel.Name = "bManagementBusinessInfosCancel"
        Me.bManagementBusinessInfosCancel.Size = New System.Drawing.Size(60, 60)
        Me.bManagementBusinessInfosCancel.TabIndex = 1
        Me.bManagementBusinessInfosCancel.UseVisualStyleBackColor = True
        '
        'bManagementBusinessInfosOK
        '
        Me.bManagementBusinessInfosOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.bManagementBusinessInfosOK.BackColor = System.Drawing.SystemColors.Control
        Me.bManagementBusinessInfosOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bManagementBusinessInfosOK.Image = CType(resources.GetObject("bManagementBusinessInfosOK.Image"), System.Drawing.Image)
        Me.bManagementBusinessInfosOK.Location = New System.Drawing.Point(5, 5)
        Me.bManagementBusinessInfosOK.Name = "bManagementBusinessInfosOK"
        Me.bManagementBusinessInfosOK.Size = New System.Drawing.Size(60, 60)
        Me.bManagementBusinessInfosOK.TabIndex = 0
        Me.bManagementBusinessInfosOK.UseVisualStyleBackColor = True
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.SplitContainer42)
        Me.GroupBox40.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupBox40.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.GroupBox40.Size = New System.Drawing.Size(655, 267)
        Me.GroupBox40.TabIndex = 39
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Store(s)"
        '
        'SplitContainer42
        '
        Me.SplitContainer42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer42.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer42.Location = New System.Drawing.Point(6, 17)
        Me.SplitContainer42.Name = "SplitContainer42"
        '
        'SplitContainer42.Panel1
        '
        Me.SplitContainer42.Panel1.Controls.Add(Me.FlowLayoutPanel67)
        Me.SplitContainer42.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        '
        'SplitContainer42.Panel2
        '
        Me.SplitContainer42.Panel2.Controls.Add(Me.TabControl8)
        Me.SplitContainer42.Panel2.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.SplitContainer42.Size = New System.Drawing.Size(643, 244)
        Me.SplitContainer42.SplitterDistance = 75
        Me.SplitContainer42.SplitterWidth = 5
        Me.SplitContainer42.TabIndex = 35
        '
        'FlowLayoutPanel67
        '
        Me.FlowLayoutPanel67.AutoScroll = True
        Me.FlowLayoutPanel67.BackColor = System.Drawing.Color.Gray
        Me.FlowLayoutPanel67.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel67.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel67.Controls.Add(Me.Button11)
        Me.FlowLayoutPanel67.Controls.Add(Me.Button14)
        Me.FlowLayoutPanel67.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel67.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel67.Name = "FlowLayoutPanel67"
        Me.FlowLayoutPanel67.Padding = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.FlowLayoutPanel67.Size = New System.Drawing.Size(72, 244)
        Me.FlowLayoutPanel67.TabIndex = 34
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.SystemColors.Control
        Me.Button11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.Black
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(5, 5)
        Me.Button11.Name = "Button11"
        Me.Button11.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Button11.Size = New System.Drawing.Size(55, 55)
        Me.Button11.TabIndex = 21
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.SystemColors.Control
        Me.Button14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.Black
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.Location = New System.Drawing.Point(5, 66)
        Me.Button14.Name = "Button14"
        Me.Button14.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Button14.Size = New System.Drawing.Size(55, 55)
        Me.Button14.TabIndex = 24
        Me.Button14.UseVisualStyleBackColor = True
        '
        'TabControl8
        '
        Me.TabControl8.Controls.Add(Me.TabPage7)
        Me.TabControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl8.Location = New System.Drawing.Point(3, 0)
        Me.TabControl8.Name = "TabControl8"
        Me.TabControl8.SelectedIndex = 0
        Me.TabControl8.Size = New System.Drawing.Size(560, 244)
        Me.TabControl8.TabIndex = 32
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.Transparent
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(552, 216)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'fBusinessStoreEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(723, 363)
        Me.Controls.Add(Me.GroupBox40)
        Me.Controls.Add(Me.Panel51)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fBusinessStoreEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fBusinessStoreEdit"
        Me.Panel51.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox40.ResumeLayout(False)
        Me.SplitContainer42.Panel1.ResumeLayout(False)
        Me.SplitContainer42.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer42, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer42.ResumeLayout(False)
        Me.FlowLayoutPanel67.ResumeLayout(False)
        Me.TabControl8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel51 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bManagementBusinessInfosCancel As System.Windows.Forms.Button
    Friend WithEvents bManagementBusinessInfosOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox40 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer42 As System.Windows.Forms.SplitContainer
    Friend WithEvents FlowLayoutPanel67 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents TabControl8 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
End Class
