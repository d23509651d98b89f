<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conDBWizInitLocationInfos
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
        Me.lCountry = New System.Windows.Forms.Label()
        Me.comboCountry = New System.Windows.Forms.ComboBox()
        Me.comboState = New System.Windows.Forms.ComboBox()
        Me.lProvince = New System.Windows.Forms.Label()
        Me.lState = New System.Windows.Forms.Label()
        Me.tState = New System.Windows.Forms.TextBox()
        Me.groupState = New System.Windows.Forms.GroupBox()
        Me.tTaxName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tTaxRate = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.groupState.SuspendLayout()
        Me.SuspendLayout()
        '
        'lCountry
        '
        Me.lCountry.AutoSize = True
        Me.lCountry.Location = New System.Drawing.Point(3, 6)
        Me.lCountry.Name = "lCountry"
        Me.lCountry.Size = New System.Drawing.Size(49, 15)
        Me.lCountry.TabIndex = 0
        Me.lCountry.Text = "Country"
        '
        'comboCountry
        '
        Me.comboCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboCountry.FormattingEnabled = True
        Me.comboCountry.Items.AddRange(New Object() {"United States", "Canada"})
        Me.comboCountry.Location = New System.Drawing.Point(252, 3)
        Me.comboCountry.Name = "comboCountry"
        Me.comboCountry.Size = New System.Drawing.Size(201, 23)
        Me.comboCountry.TabIndex = 1
        '
        'comboState
        '
        Me.comboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboState.FormattingEnabled = True
        Me.comboState.Location = New System.Drawing.Point(252, 32)
        Me.comboState.Name = "comboState"
        Me.comboState.Size = New System.Drawing.Size(201, 23)
        Me.comboState.Sorted = True
        Me.comboState.TabIndex = 2
        '
        'lProvince
        '
        Me.lProvince.AutoSize = True
        Me.lProvince.Location = New System.Drawing.Point(3, 35)
        Me.lProvince.Name = "lProvince"
        Me.lProvince.Size = New System.Drawing.Size(54, 15)
        Me.lProvince.TabIndex = 2
        Me.lProvince.Text = "Province"
        '
        'lState
        '
        Me.lState.AutoSize = True
        Me.lState.Location = New System.Drawing.Point(11, 23)
        Me.lState.Name = "lState"
        Me.lState.Size = New System.Drawing.Size(41, 15)
        Me.lState.TabIndex = 4
        Me.lState.Text = "Name"
        '
        'tState
        '
        Me.tState.Location = New System.Drawing.Point(260, 20)
        Me.tState.Name = "tState"
        Me.tState.Size = New System.Drawing.Size(201, 21)
        Me.tState.TabIndex = 3
        '
        'groupState
        '
        Me.groupState.Controls.Add(Me.Label3)
        Me.groupState.Controls.Add(Me.tTaxName)
        Me.groupState.Controls.Add(Me.Label2)
        Me.groupState.Controls.Add(Me.tTaxRate)
        Me.groupState.Controls.Add(Me.Label1)
        Me.groupState.Controls.Add(Me.tState)
        Me.groupState.Controls.Add(Me.lState)
        Me.groupState.Location = New System.Drawing.Point(6, 61)
        Me.groupState.Name = "groupState"
        Me.groupState.Size = New System.Drawing.Size(473, 106)
        Me.groupState.TabIndex = 6
        Me.groupState.TabStop = False
        Me.groupState.Text = "Your state details"
        Me.groupState.Visible = False
        '
        'tTaxName
        '
        Me.tTaxName.Location = New System.Drawing.Point(260, 47)
        Me.tTaxName.Name = "tTaxName"
        Me.tTaxName.Size = New System.Drawing.Size(70, 21)
        Me.tTaxName.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Tax name"
        '
        'tTaxRate
        '
        Me.tTaxRate.Location = New System.Drawing.Point(260, 74)
        Me.tTaxRate.Name = "tTaxRate"
        Me.tTaxRate.Size = New System.Drawing.Size(70, 21)
        Me.tTaxRate.TabIndex = 5
        Me.tTaxRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Tax rate"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(336, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 15)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "%"
        '
        'conDBWizInitLocationInfos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.groupState)
        Me.Controls.Add(Me.comboState)
        Me.Controls.Add(Me.lProvince)
        Me.Controls.Add(Me.comboCountry)
        Me.Controls.Add(Me.lCountry)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conDBWizInitLocationInfos"
        Me.Size = New System.Drawing.Size(558, 182)
        Me.groupState.ResumeLayout(False)
        Me.groupState.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lCountry As System.Windows.Forms.Label
    Friend WithEvents comboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents comboState As System.Windows.Forms.ComboBox
    Friend WithEvents lProvince As System.Windows.Forms.Label
    Friend WithEvents lState As System.Windows.Forms.Label
    Friend WithEvents tState As System.Windows.Forms.TextBox
    Friend WithEvents groupState As System.Windows.Forms.GroupBox
    Friend WithEvents tTaxRate As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tTaxName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
