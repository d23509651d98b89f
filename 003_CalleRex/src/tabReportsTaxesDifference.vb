''' <summary>
''' The difference report of a year: the sales taxes less the purchases taxes, by month and by
''' quarter, from the year's taxes report ([ReportTaxesYear] holds the difference as well).
''' </summary>
Public Class tabReportsTaxesDifference
    Inherits tabReportsTaxesYear

    Public Sub New(Optional ByVal TempTabPageParent As TabPage = Nothing, Optional ByVal TempTabPageParentParent As tabControlWithCloseButtons = Nothing, Optional ByRef TempYear As String = "")
        MyBase.New(TempTabPageParent, TempTabPageParentParent, TempYear)
        GroupBox1.Text = Prg.Language.Translate("Difference by month")
        GroupBox2.Text = Prg.Language.Translate("Difference by quarter")
        GroupBox3.Visible = False
        GroupBox4.Visible = False
    End Sub

    Protected Overrides Sub GotSearchInvoicesYearResultDelegate(ByRef TempData As Object)
        FillGrid(gridSales, TempData("Data")("TaxesDifferenceReport"), TempData("Data")("TaxesDifferenceTaxNames"), False)
        FillGrid(gridSalesQuarters, TempData("Data")("TaxesDifferenceQuarterReport"), TempData("Data")("TaxesDifferenceTaxNames"), True)
        gridSales.AddTotalRow(Prg.Language.Translate("Total"), "colTotalBeforeTaxes", "colTotal")
        gridSalesQuarters.AddTotalRow(Prg.Language.Translate("Total"), "colTotalBeforeTaxes", "colTotal")
        gridSalesQuarters.Columns(0).Width = gridSales.Columns(0).Width
        HideWaitPanel()
    End Sub
End Class
