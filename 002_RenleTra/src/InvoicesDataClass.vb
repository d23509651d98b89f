' Stores invoices with a year, month and day quick-data entry and answers queries by scanning that
' entry across the invoice index. AddInvoice writes the date parts as unpadded numbers. The month
' list and invoice number generation produce zero-padded text, so the filtered GetInvoices
' overloads strip a leading zero before comparing. Matching records are loaded in full and
' returned keyed by invoice number, which GetNewInvoiceNumber searches to pick the next free daily
' sequence number.
Imports DBClasses

Public Class InvoicesDataClass

    Public DB As DBClass = Nothing


    Public Sub AddInvoice(ByRef TempInvoice As InvoiceClass)
        Dim QuickData As New List(Of String)

        QuickData.Add(TempInvoice.InvoiceDate.Year.ToString)
        QuickData.Add(TempInvoice.InvoiceDate.Month.ToString)
        QuickData.Add(TempInvoice.InvoiceDate.Day.ToString)

        Prg.DB.DBInvoices.SaveRecord(TempInvoice.InvoiceNumber, TempInvoice, {"UID", "WorkUID", "DateCreated", "DateModified"}, True, General.EncodeMessage(QuickData))
    End Sub


    ''' <summary>
    ''' Dispatches on the first decoded item; "[GetMonths]" also needs the year as the second item.
    ''' Any other command returns Nothing, and an empty decoded list throws.
    ''' </summary>
    Public Function GetInvoicesData(ByVal TempParameter As String, Optional ByRef TempSearch As SearchClass = Nothing)
        Dim ReturnData As Object = Nothing
        Dim Data As List(Of String) = General.DecodeMessage(TempParameter)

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

        For Each TempIndexItem In DB.DBInvoices.Index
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

        For Each TempIndexItem In DB.DBInvoices.Index
            TempData = New List(Of String)

            TempData = General.DecodeMessage(TempIndexItem.Value.QuickData)
            TempIndexYear = TempData(0)
            ' A stored month "3" becomes "03" here, so the returned list is zero-padded and relies
            ' on the leading-zero strip in GetInvoices when passed back.
            TempMonth = Format(Val(TempData(1)), "00")

            If TempIndexYear = TempYear AndAlso Not Months.Contains(TempMonth) Then
                Months.Add(TempMonth)
            End If
        Next

        Return Months
    End Function

    Public Function GetInvoices(ByVal TempYear As String) As Dictionary(Of String, InvoiceClass)
        Dim ReturnInvoices As New Dictionary(Of String, InvoiceClass)
        Dim TempData As List(Of String)
        Dim TempIndexYear As String
        Dim TempInvoice As InvoiceClass

        For Each TempIndexItem In DB.DBInvoices.Index
            TempData = New List(Of String)
            TempData = General.DecodeMessage(TempIndexItem.Value.QuickData)
            TempIndexYear = TempData(0)

            If TempIndexYear = TempYear Then
                TempInvoice = DirectCast(Prg.DB.DBInvoices.LoadRecord(TempIndexItem.Key), InvoiceClass)
                ' Dictionary.Add throws if two matching records carry the same invoice number.
                ReturnInvoices.Add(TempInvoice.InvoiceNumber, TempInvoice)
            End If
        Next

        Return ReturnInvoices
    End Function

    Public Function GetInvoices(ByVal TempYear As String, ByVal TempMonth As String) As Dictionary(Of String, InvoiceClass)
        Dim ReturnInvoices As New Dictionary(Of String, InvoiceClass)
        Dim TempData As List(Of String)
        Dim TempIndexYear As String
        Dim TempIndexMonth As String
        Dim TempInvoice As InvoiceClass

        ' Val removes the leading zero, e.g. "03" becomes "3"; "10" is left as is. Either way the
        ' text matches the unpadded stored month.
        If TempMonth.StartsWith("0") Then
            TempMonth = Val(TempMonth).ToString
        End If

        For Each TempIndexItem In DB.DBInvoices.Index
            TempData = New List(Of String)
            TempData = General.DecodeMessage(TempIndexItem.Value.QuickData)
            TempIndexYear = TempData(0)
            TempIndexMonth = TempData(1)

            If TempIndexYear = TempYear And TempIndexMonth = TempMonth Then
                TempInvoice = DirectCast(Prg.DB.DBInvoices.LoadRecord(TempIndexItem.Key), InvoiceClass)
                ReturnInvoices.Add(TempInvoice.InvoiceNumber, TempInvoice)
            End If
        Next

        Return ReturnInvoices
    End Function


    Public Function GetInvoices(ByVal TempYear As String, ByVal TempMonth As String, ByVal TempDay As String) As Dictionary(Of String, InvoiceClass)
        Dim ReturnInvoices As New Dictionary(Of String, InvoiceClass)
        Dim TempData As List(Of String)
        Dim TempIndexYear As String
        Dim TempIndexMonth As String
        Dim TempIndexDay As String

        If TempMonth.StartsWith("0") Then
            TempMonth = Val(TempMonth).ToString
        End If

        ' The day gets the same treatment: "05" becomes "5" to match the stored day.
        If TempDay.StartsWith("0") Then
            TempDay = Val(TempDay).ToString
        End If

        Dim TempInvoice As InvoiceClass

        For Each TempIndexItem In DB.DBInvoices.Index
            TempData = New List(Of String)
            TempData = General.DecodeMessage(TempIndexItem.Value.QuickData)
            TempIndexYear = TempData(0)
            TempIndexMonth = TempData(1)
            TempIndexDay = TempData(2)

            If TempIndexYear = TempYear And TempIndexMonth = TempMonth And TempIndexDay = TempDay Then
                TempInvoice = DirectCast(Prg.DB.DBInvoices.LoadRecord(TempIndexItem.Key), InvoiceClass)
                ReturnInvoices.Add(TempInvoice.InvoiceNumber, TempInvoice)
            End If
        Next

        Return ReturnInvoices
    End Function


    ''' <summary>
    ''' Numbers take the form yyyyMMdd-nnn. For 5 March 2024 with "20240305-001" and "20240305-002"
    ''' already present, the loop stops at 3 and returns "20240305-003". The year is padded to four
    ''' digits, so it matches the stored year text only when that already has four digits.
    ''' </summary>
    Public Function GetNewInvoiceNumber(ByVal TempInvoiceDate As Date) As String
        Dim ReturnValue As String = ""
        Dim Year As String = Format(TempInvoiceDate.Year, "0000")
        Dim Month As String = Format(TempInvoiceDate.Month, "00")
        Dim Day As String = Format(TempInvoiceDate.Day, "00")
        Dim TempInvoices As Dictionary(Of String, InvoiceClass) = GetInvoices(Year, Month, Day)

        Dim i As Int32
        i = 1
        ' Counts upward from 1 and takes the first unused number, so a gap in the day's sequence
        ' is filled before any higher number is used.
        Do While TempInvoices.ContainsKey(Year & Month & Day & "-" & Format(i, "000"))
            i += 1
        Loop

        ReturnValue = Year & Month & Day & "-" & Format(i, "000")

        Return ReturnValue
    End Function

End Class
