' Answers purchase queries by reading the year and month from the first two quick-data items of
' each purchase index entry. GetData returns either the distinct years or the zero-padded months
' of one year. The GetPurchases overloads load every matching record in full and return them keyed
' by purchase ID.
Imports DBClasses

Public Class PurchasesDataClass

    Public DB As DBClass = Nothing

    Public Function GetData(ByVal TempParameter As String, Optional ByRef TempSearch As SearchClass = Nothing)
        Dim ReturnData As Object = Nothing
        Dim Data As List(Of String) = General.DecodeMessage(TempParameter)

        ' Uses the same command format as the invoice query: "[GetMonths]" reads the year from the
        ' second decoded item, and an unknown command returns Nothing.
        Select Case Data(0)
            Case "[GetYears]"
                ReturnData = GetYears()
            Case "[GetMonths]"
                ReturnData = GetMonths(Data(1))
        End Select

        Return ReturnData
    End Function


    Private Function GetYears()
        Dim Years As New List(Of String)
        Dim TempData As List(Of String)
        Dim TempYear As String

        ' Years come out in index enumeration order, each listed once at its first occurrence.
        For Each TempIndexItem In DB.DBPurchases.Index
            TempData = New List(Of String)

            TempData = General.DecodeMessage(TempIndexItem.Value.QuickData)
            TempYear = TempData(0)

            If Not Years.Contains(TempYear) Then
                Years.Add(TempYear)
            End If
        Next

        Return Years
    End Function


    Private Function GetMonths(ByVal TempYear As String)
        Dim Months As New List(Of String)
        Dim TempData As List(Of String)
        Dim TempMonth As String
        Dim TempIndexYear As String

        For Each TempIndexItem In DB.DBPurchases.Index
            TempData = New List(Of String)

            TempData = General.DecodeMessage(TempIndexItem.Value.QuickData)
            TempIndexYear = TempData(0)
            ' The month is reformatted to two digits via Val, e.g. "3" becomes "03", so the list
            ' stays zero-padded whatever the stored text looks like.
            TempMonth = Format(Val(TempData(1)), "00")

            If TempIndexYear = TempYear AndAlso Not Months.Contains(TempMonth) Then
                Months.Add(TempMonth)
            End If
        Next

        Return Months
    End Function


    Public Function GetPurchases(ByVal TempYear As String) As Dictionary(Of String, PurchaseClass)
        Dim ReturnPurchases As New Dictionary(Of String, PurchaseClass)
        Dim TempData As List(Of String)
        Dim TempIndexYear As String
        Dim TempPurchase As PurchaseClass

        For Each TempIndexItem In DB.DBPurchases.Index
            TempData = New List(Of String)
            TempData = General.DecodeMessage(TempIndexItem.Value.QuickData)
            TempIndexYear = TempData(0)

            If TempIndexYear = TempYear Then
                TempPurchase = DirectCast(Prg.DB.DBPurchases.LoadRecord(TempIndexItem.Key), PurchaseClass)
                ' Keys are the purchase ID; Dictionary.Add throws if two loaded records share one.
                ReturnPurchases.Add(TempPurchase.ID, TempPurchase)
            End If
        Next

        Return ReturnPurchases
    End Function

    Public Function GetPurchases(ByVal TempYear As String, ByVal TempMonth As String) As Dictionary(Of String, PurchaseClass)
        Dim ReturnPurchases As New Dictionary(Of String, PurchaseClass)
        Dim TempData As List(Of String)
        Dim TempIndexYear As String
        Dim TempIndexMonth As String
        Dim TempPurchase As PurchaseClass

        ' Strips one leading zero so a padded month from GetMonths, e.g. "03", matches a stored
        ' month "3"; a stored "03" would then no longer match.
        If TempMonth.StartsWith("0") Then
            TempMonth = Val(TempMonth).ToString
        End If

        For Each TempIndexItem In DB.DBPurchases.Index
            TempData = New List(Of String)
            TempData = General.DecodeMessage(TempIndexItem.Value.QuickData)
            TempIndexYear = TempData(0)
            TempIndexMonth = TempData(1)

            If TempIndexYear = TempYear And TempIndexMonth = TempMonth Then
                TempPurchase = DirectCast(Prg.DB.DBPurchases.LoadRecord(TempIndexItem.Key), PurchaseClass)
                ReturnPurchases.Add(TempPurchase.ID, TempPurchase)
            End If
        Next

        Return ReturnPurchases
    End Function

End Class
