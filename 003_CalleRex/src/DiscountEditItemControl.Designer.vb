<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiscountEditItemControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DiscountEditItemControl))
        Me.panelRemoveButton = New System.Windows.Forms.Panel
        Me.bRemove = New System.Windows.Forms.Button
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.tDescription = New System.Windows.Forms.TextBox
        Me.tAmount = New System.Windows.Forms.TextBox
        Me.tReference = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.panelRemoveButton.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelRemoveButton
        '
        Me.panelRemoveButton.Controls.Add(Me.bRemove)
        Me.panelRemoveButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelRemoveButton.Location = New System.Drawing.Point(0, 0)
        Me.panelRemoveButton.Name = "panelRemoveButton"
        Me.panelRemoveButton.Padding = New System.Windows.Forms.Padding(3)
        Me.panelRemoveButton.Size = New System.Drawing.Size(40, 52)
        Me.panelRemoveButton.TabIndex = 1
        '
        'bRemove
        '
        Me.bRemove.BackColor = System.Drawing.SystemColors.Control
        Me.bRemove.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bRemove.Image = CType(resources.GetObject("bRemove.Image"), System.Drawing.Image)
        Me.bRemove.Location = New System.Drawing.Point(0, 0)
        Me.bRemove.Margin = New System.Windows.Forms.Padding(1)
        Me.bRemove.Name = "bRemove"
        Me.bRemove.Size = New System.Drawing.Size(32, 32)
        Me.bRemove.TabIndex = 71
        Me.bRemove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bRemove.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bRemove.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(40, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tDescription)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(1, 2, 0, 0)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tAmount)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(0, 2, 1, 0)
        Me.SplitContainer1.Size = New System.Drawing.Size(447, 30)
        Me.SplitContainer1.SplitterDistance = 357
        Me.SplitContainer1.TabIndex = 4
        '
        'tDescription
        '
        Me.tDescription.Dock = System.Windows.Forms.DockStyle.Top
        Me.tDescription.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDescription.Location = New System.Drawing.Point(1, 2)
        Me.tDescription.Name = "tDescription"
        Me.tDescription.Size = New System.Drawing.Size(356, 26)
        Me.tDescription.TabIndex = 0
        '
        'tAmount
        '
        Me.tAmount.Dock = System.Windows.Forms.DockStyle.Top
        Me.tAmount.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tAmount.Location = New System.Drawing.Point(0, 2)
        Me.tAmount.Name = "tAmount"
        Me.tAmount.Size = New System.Drawing.Size(85, 26)
        Me.tAmount.TabIndex = 1
        Me.tAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tReference
        '
        Me.tReference.Dock = System.Windows.Forms.DockStyle.Top
        Me.tReference.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tReference.Location = New System.Drawing.Point(132, 30)
        Me.tReference.Name = "tReference"
        Me.tReference.Size = New System.Drawing.Size(355, 21)
        Me.tReference.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(40, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 22)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Reference"
        '
        'DiscountEditItemControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.tReference)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.panelRemoveButton)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "DiscountEditItemControl"
        Me.Size = New System.Drawing.Size(487, 52)
        Me.panelRemoveButton.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panelRemoveButton As System.Windows.Forms.Panel
    Friend WithEvents bRemove As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents tDescription As System.Windows.Forms.TextBox
    Friend WithEvents tAmount As System.Windows.Forms.TextBox
    Friend WithEvents tReference As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
