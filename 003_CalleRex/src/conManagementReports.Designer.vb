<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class conManagementReports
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(conManagementReports))
        Me.TabManagementReportsImages = New System.Windows.Forms.ImageList(Me.components)
        Me.TabCloseImages = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'TabManagementReportsImages
        '
        Me.TabManagementReportsImages.ImageStream = CType(resources.GetObject("TabManagementReportsImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TabManagementReportsImages.TransparentColor = System.Drawing.Color.Transparent
        Me.TabManagementReportsImages.Images.SetKeyName(0, "realvista_accounting_calendar_year_50.png")
        Me.TabManagementReportsImages.Images.SetKeyName(1, "realvista_accounting_accounting_50.png")
        Me.TabManagementReportsImages.Images.SetKeyName(2, "Commission 50.png")
        Me.TabManagementReportsImages.Images.SetKeyName(3, "impressions_accounting_calendar_year_50.png")
        Me.TabManagementReportsImages.Images.SetKeyName(4, "impressions_accounting_calendar_month_50.png")
        Me.TabManagementReportsImages.Images.SetKeyName(5, "impressions_general_calendar_50.png")
        Me.TabManagementReportsImages.Images.SetKeyName(6, "realvista_accounting_credit_50.png")
        '
        'TabCloseImages
        '
        Me.TabCloseImages.ImageStream = CType(resources.GetObject("TabCloseImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TabCloseImages.TransparentColor = System.Drawing.Color.Transparent
        Me.TabCloseImages.Images.SetKeyName(0, "realvista_general_close_over_15.png")
        Me.TabCloseImages.Images.SetKeyName(1, "realvista_general_close_down_15.png")
        '
        'conManagementReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96, 96)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "conManagementReports"
        Me.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Size = New System.Drawing.Size(855, 546)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabManagementReportsImages As System.Windows.Forms.ImageList
    Friend WithEvents TabCloseImages As System.Windows.Forms.ImageList

End Class
