''' <summary>
''' The difference report of a year: the year's sales and purchases taxes side by side, as
''' tabReportsTaxesYear gets them ([ReportTaxesYear]).
''' </summary>
Public Class tabReportsTaxesDifference
    Inherits tabReportsTaxesYear

    Public Sub New(Optional ByVal TempTabPageParent As TabPage = Nothing, Optional ByVal TempTabPageParentParent As tabControlWithCloseButtons = Nothing, Optional ByRef TempYear As String = "")
        MyBase.New(TempTabPageParent, TempTabPageParentParent, TempYear)
    End Sub
End Class
