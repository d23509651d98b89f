' Searches the stored invoices and purchases by date parts, and for purchases also by supplier. A
' search starts by decoding the SearchClass's CustomSearchParameter into a list whose first entry
' names the search type. The date parts are then matched against each index entry's QuickData,
' matching records are loaded, and General.GetPropertiesValuesFromObject turns them into
' per-record Collections of the requested properties. Each row then gets its tax descriptions and
' amounts appended. The supplier search reuses the date search by calling SearchPurchases again
' with a cloned, retyped parameter and then filtering the rows. The remaining classes are plain
' data holders whose list properties start empty.
Imports DBClasses

Public Class InvoiceSearchClass
    'order and search invoices:
    'corresponding search Type and arguments, to make sense and be decoded by this function,
    'are set in GetPurchasesArguments in forms: frmPurchases, frmSales and frmListInvoices
    'This function already assumes that the Custom Search Parameter with the search type and arguments are sorted accordingly.
    Public Function SearchInvoices(ByRef TempSearch As SearchClass) As Object
        Dim SearchResultsVariable As Object = Nothing
        'search invoices by date:
        Dim NewTempList As List(Of String) = General.DecodeMessage(TempSearch.CustomSearchParameter)
        Dim TmpSearchTypeString As String = ""
        ' The first decoded entry is the search type. Removing it shifts the list, so indexes 0, 1
        ' and 2 then hold day, month and year.
        TmpSearchTypeString = NewTempList(0)

        NewTempList.RemoveAt(0)

        Dim ResutlsTempVariable As Object
        'convert to collection to support active binding to reports:
        Dim CollResults As Collection

        ' Only this exact type string is handled. Any other type is logged and Nothing is returned
        ' before any tax columns are added.
        If TmpSearchTypeString = "Search invoices by date" Then
            Dim TmpDay As Integer = 0
            Dim TmpMonth As Integer = 0
            Dim TmpYear As Integer = 0
            ' Val reads the leading number of the text, so empty or non-numeric text yields 0,
            ' which the branches below treat as a part that was not given.
            TmpDay = Val(NewTempList(0))
            TmpMonth = Val(NewTempList(1))
            TmpYear = Val(NewTempList(2))
            Dim TmpInvoicesList As New List(Of InvoiceClass)
            ' The branches go from most to least specific. For example, day 5, month 3 and year 0
            ' skip this branch and take the month branch, which keeps entries whose stored day is
            ' 5 and month is 3 in any year.
            If TmpYear > 0 Then
                ' The lock is held on the Index object for the whole enumeration and every
                ' LoadRecord call, so code locking the same object cannot run alongside the scan.
                SyncLock Prg.DB.DBInvoices.Index
                    For Each TmpEntry As KeyValuePair(Of String, SimpleDBRecordInfo) In Prg.DB.DBInvoices.Index
                        ' Each index entry's QuickData decodes to a list whose first three items
                        ' are compared as day, month and year without loading the full record.
                        Dim TmpList As List(Of String) = General.DecodeMessage(TmpEntry.Value.QuickData)
                        If Val(TmpList(0)) = TmpDay AndAlso Val(TmpList(1)) = TmpMonth AndAlso Val(TmpList(2)) = TmpYear Then
                            Dim TmpInvoice As InvoiceClass = Prg.DB.DBInvoices.LoadRecord(TmpEntry.Key)
                            TmpInvoicesList.Add(TmpInvoice)
                        End If
                    Next
                End SyncLock
            ElseIf TmpMonth > 0 Then
                SyncLock Prg.DB.DBInvoices.Index
                    For Each TmpEntry As KeyValuePair(Of String, SimpleDBRecordInfo) In Prg.DB.DBInvoices.Index
                        Dim TmpList As List(Of String) = General.DecodeMessage(TmpEntry.Value.QuickData)
                        If Val(TmpList(0)) = TmpDay AndAlso Val(TmpList(1)) = TmpMonth Then
                            Dim TmpInvoice As InvoiceClass = Prg.DB.DBInvoices.LoadRecord(TmpEntry.Key)
                            TmpInvoicesList.Add(TmpInvoice)
                        End If
                    Next
                End SyncLock
            ElseIf TmpDay > 0 Then
                SyncLock Prg.DB.DBInvoices.Index
                    For Each TmpEntry As KeyValuePair(Of String, SimpleDBRecordInfo) In Prg.DB.DBInvoices.Index
                        Dim TmpList As List(Of String) = General.DecodeMessage(TmpEntry.Value.QuickData)
                        If Val(TmpList(0)) = TmpDay Then
                            Dim TmpInvoice As InvoiceClass = Prg.DB.DBInvoices.LoadRecord(TmpEntry.Key)
                            TmpInvoicesList.Add(TmpInvoice)
                        End If
                    Next
                End SyncLock
            Else
                ' With day, month and year all 0, no date test applies and every indexed invoice
                ' is loaded.
                SyncLock Prg.DB.DBInvoices.Index
                    For Each TmpEntry As KeyValuePair(Of String, SimpleDBRecordInfo) In Prg.DB.DBInvoices.Index
                        Dim TmpList As List(Of String) = General.DecodeMessage(TmpEntry.Value.QuickData)

                        Dim TmpInvoice As InvoiceClass = Prg.DB.DBInvoices.LoadRecord(TmpEntry.Key)
                        TmpInvoicesList.Add(TmpInvoice)
                    Next
                End SyncLock
            End If

            ResutlsTempVariable = Nothing
            ' The later loop reads each result item as a Collection keyed by property name, so
            ' PropertiesToGet must include InvoiceNumber for the tax lookup to find the record.
            ResutlsTempVariable = General.GetPropertiesValuesFromObject(TmpInvoicesList, TempSearch.PropertiesToGet, Nothing, "")
            SearchResultsVariable = ResutlsTempVariable

        Else
            Prg.ErrorManager.AddError("InvoiceSearchClass->SearchInvoices: Unknown parameter: " & TmpSearchTypeString)
            Return SearchResultsVariable
        End If

        CollResults = Nothing

        ' Each row's invoice is loaded again by its number so its Taxes list can be read. Two keys
        ' are appended per tax: ">TaxDesc" plus a running index, and ">TaxAmount:" plus the shown
        ' description.
        For Each TmpEntry As Collection In SearchResultsVariable
            Dim TmpInvoiceRecord As InvoiceClass = Prg.DB.DBInvoices.LoadRecord(TmpEntry.Item("InvoiceNumber"))
            Dim TmpTaxDesc As String = ""
            Dim TmpTaxAlias As String = ""
            Dim TmpTaxAmount As Decimal = 0
            Dim TaxIndex As Integer = 0
            For Each TmpTax As InvoiceTaxItemClass In TmpInvoiceRecord.Taxes
                TmpTaxDesc = TmpTax.Description
                TmpTaxAlias = TmpTax.TaxAlias
                TmpTaxAmount = TmpTax.Amount
                ' A non-empty alias replaces the description. For example, a description "Value
                ' added tax" with alias "VAT" adds ">TaxDesc1" = "VAT" and ">TaxAmount:VAT" = the
                ' amount. Collection.Add throws on a duplicate key, so two taxes in one record
                ' with the same shown text fail here.
                If TmpTaxAlias <> "" Then
                    TmpTaxDesc = TmpTaxAlias
                End If
                TaxIndex = TaxIndex + 1
                TmpEntry.Add(TmpTaxDesc, ">TaxDesc" & TaxIndex.ToString)
                TmpEntry.Add(TmpTaxAmount, ">TaxAmount:" & TmpTaxDesc)
            Next
        Next

        Return SearchResultsVariable
    End Function
End Class


Public Class PurchasesSearchClass
    ''' <summary>
    ''' Works like SearchInvoices over the purchases database. It also adds a supplier search, which
    ''' calls this method recursively.
    ''' </summary>
    Public Function SearchPurchases(ByRef TempSearch As SearchClass) As Object
        Dim SearchResultsVariable As Object = Nothing
        'search purchases by date:
        Dim NewTempList As List(Of String) = General.DecodeMessage(TempSearch.CustomSearchParameter)
        Dim CustomSearchParameter As String = ""
        CustomSearchParameter = NewTempList(0)

        NewTempList.RemoveAt(0)

        Dim ResutlsTempVariable As Object
        'convert to collection to support active binding to reports:
        Dim CollResults As Collection

        ' The date branch mirrors the invoice search. Its rows are keyed by ID instead of
        ' InvoiceNumber when the tax columns are added.
        If CustomSearchParameter = "Search purchases by date" Then
            Dim TmpDay As Integer = 0
            Dim TmpMonth As Integer = 0
            Dim TmpYear As Integer = 0
            TmpDay = Val(NewTempList(0))
            TmpMonth = Val(NewTempList(1))
            TmpYear = Val(NewTempList(2))
            Dim TmpPurchasesList As New List(Of PurchaseClass)
            ' The same cascade applies: year given means full date, month given means day and
            ' month, day given means day only, and none given means every purchase.
            If TmpYear > 0 Then
                SyncLock Prg.DB.DBPurchases.Index
                    For Each TmpEntry As KeyValuePair(Of String, SimpleDBRecordInfo) In Prg.DB.DBPurchases.Index
                        Dim TmpList As List(Of String) = General.DecodeMessage(TmpEntry.Value.QuickData)
                        If Val(TmpList(0)) = TmpDay AndAlso Val(TmpList(1)) = TmpMonth AndAlso Val(TmpList(2)) = TmpYear Then
                            Dim TmpPurchase As PurchaseClass = Prg.DB.DBPurchases.LoadRecord(TmpEntry.Key)
                            TmpPurchasesList.Add(TmpPurchase)
                        End If
                    Next
                End SyncLock
            ElseIf TmpMonth > 0 Then
                SyncLock Prg.DB.DBPurchases.Index
                    For Each TmpEntry As KeyValuePair(Of String, SimpleDBRecordInfo) In Prg.DB.DBPurchases.Index
                        Dim TmpList As List(Of String) = General.DecodeMessage(TmpEntry.Value.QuickData)
                        If Val(TmpList(0)) = TmpDay AndAlso Val(TmpList(1)) = TmpMonth Then
                            Dim TmpPurchase As PurchaseClass = Prg.DB.DBPurchases.LoadRecord(TmpEntry.Key)
                            TmpPurchasesList.Add(TmpPurchase)
                        End If
                    Next
                End SyncLock
            ElseIf TmpDay > 0 Then
                SyncLock Prg.DB.DBPurchases.Index
                    For Each TmpEntry As KeyValuePair(Of String, SimpleDBRecordInfo) In Prg.DB.DBPurchases.Index
                        Dim TmpList As List(Of String) = General.DecodeMessage(TmpEntry.Value.QuickData)
                        If Val(TmpList(0)) = TmpDay Then
                            Dim TmpPurchase As PurchaseClass = Prg.DB.DBPurchases.LoadRecord(TmpEntry.Key)
                            TmpPurchasesList.Add(TmpPurchase)
                        End If
                    Next
                End SyncLock
            Else
                SyncLock Prg.DB.DBPurchases.Index
                    For Each TmpEntry As KeyValuePair(Of String, SimpleDBRecordInfo) In Prg.DB.DBPurchases.Index
                        Dim TmpList As List(Of String) = General.DecodeMessage(TmpEntry.Value.QuickData)

                        Dim TmpInvoice As PurchaseClass = Prg.DB.DBPurchases.LoadRecord(TmpEntry.Key)
                        TmpPurchasesList.Add(TmpInvoice)
                    Next
                End SyncLock
            End If

            ResutlsTempVariable = Nothing
            ' PropertiesToGet must include ID, used below to reload each purchase, and SupplierID
            ' when the supplier search filters these rows.
            ResutlsTempVariable = General.GetPropertiesValuesFromObject(TmpPurchasesList, TempSearch.PropertiesToGet, Nothing, "")
            SearchResultsVariable = ResutlsTempVariable

            CollResults = Nothing

            For Each TmpEntry As Collection In SearchResultsVariable
                ' Each purchase is reloaded by its ID key so that its Taxes can be appended to the
                ' row, with the same key scheme and duplicate-key rule as the invoice search.
                Dim TmpInvoiceRecord As PurchaseClass = Prg.DB.DBPurchases.LoadRecord(TmpEntry.Item("ID"))
                Dim TmpTaxDesc As String = ""
                Dim TmpTaxAlias As String = ""
                Dim TmpTaxAmount As Decimal = 0
                Dim TaxIndex As Integer = 0
                For Each TmpTax As InvoiceTaxItemClass In TmpInvoiceRecord.Taxes
                    TmpTaxDesc = TmpTax.Description
                    TmpTaxAlias = TmpTax.TaxAlias
                    TmpTaxAmount = TmpTax.Amount
                    If TmpTaxAlias <> "" Then
                        TmpTaxDesc = TmpTaxAlias
                    End If
                    TaxIndex = TaxIndex + 1
                    TmpEntry.Add(TmpTaxDesc, ">TaxDesc" & TaxIndex.ToString)
                    TmpEntry.Add(TmpTaxAmount, ">TaxAmount:" & TmpTaxDesc)
                Next
            Next

        ElseIf CustomSearchParameter = "Search purchases by supplier" Then
            'get all purchases:
            Dim TempSearchforSupplier As New SearchClass
            ' The request is cloned so that rewriting its parameter does not change the caller's
            ' TempSearch, which is passed ByRef.
            TempSearchforSupplier = General.GetClone(TempSearch)
            Dim TempList As List(Of String) = General.DecodeMessage(TempSearchforSupplier.CustomSearchParameter)
            ' The list is decoded afresh here, so index 0 is still the type, 1 to 3 are the date
            ' parts and 4 is the supplier ID.
            Dim TmpSupplierID As String = TempList(4)
            ' Retyping the clone as a date search makes the recursive call apply the same day,
            ' month and year filter and add the tax columns.
            TempList(0) = "Search purchases by date"
            TempSearchforSupplier.CustomSearchParameter = General.EncodeMessage(TempList)
            Dim TmpAllPurchases As Object = Nothing
            ' If the date search logs an error and returns Nothing, the loop below has nothing
            ' valid to enumerate.
            TmpAllPurchases = SearchPurchases(TempSearchforSupplier)

            ' A fresh list receives only the rows that pass the supplier test, so the result has
            ' the same row shape as the date search.
            SearchResultsVariable = New List(Of Collection)

            For Each TmpEntry As Collection In TmpAllPurchases
                ' The comparison is late-bound against the row's SupplierID item, which exists
                ' only if that property was requested.
                If TmpEntry.Item("SupplierID") = TmpSupplierID Then
                    SearchResultsVariable.Add(TmpEntry)
                End If
            Next
        Else
            ' Unknown types are logged and Nothing is returned.
            Prg.ErrorManager.AddError("PurchasesSearchClass->SearchPurchases: Unknown parameter: " & CustomSearchParameter)
        End If

        Return SearchResultsVariable
    End Function
End Class

Public Class StatusClass
    ''' <summary>
    ''' Each instance gets its own empty Collection, so callers can add items without creating one
    ''' first.
    ''' </summary>
    Public Data As Collection = New Collection
End Class

Public Class WebDataResultClass
    Public Property Tag As String = ""
    Public Property Filter As String = ""
    ''' <summary>
    ''' Starts as an empty list rather than Nothing, so items can be added at once.
    ''' </summary>
    Public Property Results As List(Of Object) = New List(Of Object)
End Class

Public Class WebPageClass
    Public Property FileName As String = ""
    Public Property Html As String = ""
    ''' <summary>
    ''' Both lists start empty per instance. Tag below has no initializer, so it starts as Nothing,
    ''' unlike the other strings.
    ''' </summary>
    Public Property PageObjects As List(Of Object) = New List(Of Object)
    Public Property Elements As List(Of WebPageElementClass) = New List(Of WebPageElementClass)

    Public Property Tag As String
    Public Property Filter As String = ""
    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Public Property Processed As Boolean = False
End Class
''' <summary>
''' seperate only the grid columns
''' </summary>
''' <remarks></remarks>
Public Class WebPageElementClass
    Public Property Html As String = ""
    Public Property ElementObject As Object = Nothing
    ''' <summary>
    ''' Starts False, matching the page-level flag.
    ''' </summary>
    Public Property Processed As Boolean = False
End Class
