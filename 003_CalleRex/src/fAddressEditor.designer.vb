<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fAddressEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fAddressEditor))
        Me.tabAddresses = New System.Windows.Forms.TabControl()
        Me.tabAddress = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel65 = New System.Windows.Forms.FlowLayoutPanel()
        Me.bAddressAdd = New System.Windows.Forms.Button()
        Me.bAddressRemove = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.tabAddresses.SuspendLayout()
        Me.FlowLayoutPanel65.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabAddresses
        '
        Me.tabAddresses.Controls.Add(Me.tabAddress)
        Me.tabAddresses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAddresses.Location = New System.Drawing.Point(3, 3)
        Me.tabAddresses.Name = "tabAddresses"
        Me.tabAddresses.SelectedIndex = 0
        Me.tabAddresses.Size = New System.Drawing.Size(513, 295)
        Me.tabAddresses.TabIndex = 2
        '
        'tabAddress
        '
        Me.tabAddress.BackColor = System.Drawing.Color.Transparent
        Me.tabAddress.Location = New System.Drawing.Point(4, 24)
        Me.tabAddress.Name = "tabAddress"
        Me.tabAddress.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAddress.Size = New System.Drawing.Size(505, 267)
        Me.tabAddress.TabIndex = 0
        Me.tabAddress.Text = "tabAddress"
        Me.tabAddress.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel65
        '
        Me.FlowLayoutPanel65.AutoSize = True
        Me.FlowLayoutPanel65.BackColor = System.Drawing.Color.Gray
        Me.FlowLayoutPanel65.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FlowLayoutPanel65.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FlowLayoutPanel65.Controls.Add(Me.bAddressAdd)
        Me.FlowLayoutPanel65.Controls.Add(Me.bAddressRemove)
        Me.FlowLayoutPanel65.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel65.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel65.Name = "FlowLayoutPanel65"
        Me.FlowLayoutPanel65.Size = New System.Drawing.Size(71, 295)
        Me.FlowLayoutPanel65.TabIndex = 1
        '
        'bAddressAdd
        '
        Me.bAddressAdd.BackColor = System.Drawing.SystemColors.Control
        Me.bAddressAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddressAdd.Image = CType(resources.GetObject("bAddressAdd.Image"), System.Drawing.Image)
        Me.bAddressAdd.Location = New System.Drawing.Point(3, 3)
        Me.bAddressAdd.Name = "bAddressAdd"
        Me.bAddressAdd.Size = New System.Drawing.Size(60, 60)
        Me.bAddressAdd.TabIndex = 1
        Me.bAddressAdd.UseVisualStyleBackColor = True
        '
        'bAddressRemove
        '
        Me.bAddressRemove.BackColor = System.Drawing.SystemColors.Control
        Me.bAddressRemove.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bAddressRemove.Image = CType(resources.GetObject("bAddressRemove.Image"), System.Drawing.Image)
        Me.bAddressRemove.Location = New System.Drawing.Point(3, 69)
        Me.bAddressRemove.Name = "bAddressRemove"
        Me.bAddressRemove.Size = New System.Drawing.Size(60, 60)
        Me.bAddressRemove.TabIndex = 2
        Me.bAddressRemove.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.FlowLayoutPanel65)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tabAddresses)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitContainer1.Size = New System.Drawing.Size(601, 301)
        Me.SplitContainer1.SplitterDistance = 77
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 3
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackColor = System.Drawing.SystemColors.Control
        Me.OK_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.OK_Button.Image = CType(resources.GetObject("OK_Button.Image"), System.Drawing.Image)
        Me.OK_Button.Location = New System.Drawing.Point(5, 5)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(60, 60)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.BackColor = System.Drawing.SystemColors.Control
        Me.Cancel_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Image = CType(resources.GetObject("Cancel_Button.Image"), System.Drawing.Image)
        Me.Cancel_Button.Location = New System.Drawing.Point(75, 5)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(60, 60)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = My.Resources.Resources.Main_Grey
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 514)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(888, 70)
        Me.Panel2.TabIndex = 2
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(748, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(140, 70)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'fAddressEditor
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(888, 584)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fAddressEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fAddressEditor"
        Me.tabAddresses.ResumeLayout(False)
        Me.FlowLayoutPanel65.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel65 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bAddressAdd As System.Windows.Forms.Button
    Friend WithEvents bAddressRemove As System.Windows.Forms.Button
    Friend WithEvents tabAddresses As System.Windows.Forms.TabControl
    Friend WithEvents tabAddress As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
End Class
