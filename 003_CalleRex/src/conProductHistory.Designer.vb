<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conProductHistory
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
        Me.tSoldQuantity = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tSoldAmount = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tSoldProfit = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'tSoldQuantity
        '
        Me.tSoldQuantity.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tSoldQuantity.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSoldQuantity.Location = New System.Drawing.Point(147, 3)
        Me.tSoldQuantity.Multiline = True
        Me.tSoldQuantity.Name = "tSoldQuantity"
        Me.tSoldQuantity.ReadOnly = True
        Me.tSoldQuantity.Size = New System.Drawing.Size(71, 16)
        Me.tSoldQuantity.TabIndex = 83
        Me.tSoldQuantity.Tag = "SoldQuantity"
        Me.tSoldQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 15)
        Me.Label15.TabIndex = 82
        Me.Label15.Text = "Sold Quantity"
        '
        'tSoldAmount
        '
        Me.tSoldAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tSoldAmount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSoldAmount.Location = New System.Drawing.Point(147, 25)
        Me.tSoldAmount.Multiline = True
        Me.tSoldAmount.Name = "tSoldAmount"
        Me.tSoldAmount.ReadOnly = True
        Me.tSoldAmount.Size = New System.Drawing.Size(71, 16)
        Me.tSoldAmount.TabIndex = 85
        Me.tSoldAmount.Tag = "SoldAmount"
        Me.tSoldAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 15)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "Sold Amount"
        '
        'tSoldProfit
        '
        Me.tSoldProfit.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tSoldProfit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tSoldProfit.Location = New System.Drawing.Point(147, 47)
        Me.tSoldProfit.Multiline = True
        Me.tSoldProfit.Name = "tSoldProfit"
        Me.tSoldProfit.ReadOnly = True
        Me.tSoldProfit.Size = New System.Drawing.Size(71, 16)
        Me.tSoldProfit.TabIndex = 87
        Me.tSoldProfit.Tag = "SoldProfit"
        Me.tSoldProfit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 15)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "Sold Profit"
        '
        'conProductHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.tSoldProfit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tSoldAmount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tSoldQuantity)
        Me.Controls.Add(Me.Label15)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conProductHistory"
        Me.Size = New System.Drawing.Size(892, 584)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tSoldQuantity As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tSoldAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tSoldProfit As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
