<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conInvoices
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conInvoices))
        Me.bProductsProductMini = New CalleRex.BackButton()
        Me.SuspendLayout()
        '
        'bProductsProductMini
        '
        Me.bProductsProductMini.BackColor = System.Drawing.SystemColors.Control
        Me.bProductsProductMini.BackgroundImage = My.Resources.Resources.Gradient
        Me.bProductsProductMini.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bProductsProductMini.EditControl = Nothing
        Me.bProductsProductMini.EnableMyPaint = False
        Me.bProductsProductMini.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.bProductsProductMini.Image = CType(resources.GetObject("bProductsProductMini.Image"), System.Drawing.Image)
        Me.bProductsProductMini.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bProductsProductMini.KeyShortcut = Nothing
        Me.bProductsProductMini.Location = New System.Drawing.Point(3, 3)
        Me.bProductsProductMini.Margin = New System.Windows.Forms.Padding(1)
        Me.bProductsProductMini.Name = "bProductsProductMini"
        Me.bProductsProductMini.NotSelectedPicture = My.Resources.Resources.Gradient
        Me.bProductsProductMini.Selected = False
        Me.bProductsProductMini.SelectedPicture = CType(resources.GetObject("bProductsProductMini.SelectedPicture"), System.Drawing.Bitmap)
        Me.bProductsProductMini.ShowKeyShortcut = False
        Me.bProductsProductMini.Size = New System.Drawing.Size(115, 38)
        Me.bProductsProductMini.TabIndex = 80
        Me.bProductsProductMini.Text = "Product"
        Me.bProductsProductMini.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bProductsProductMini.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bProductsProductMini.UseVisualStyleBackColor = False
        Me.bProductsProductMini.Visible = False
        '
        'conInvoices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conInvoices"
        Me.Size = New System.Drawing.Size(938, 628)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bProductsProductMini As CalleRex.BackButton

End Class
