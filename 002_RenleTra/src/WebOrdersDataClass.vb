' Turns a downloaded text file of web orders into order objects, keeps the most recent set in
' memory, and answers text commands that read orders, book their sold quantities into the product
' data, or change an order's processed state on the remote side. GetWebOrdersData decodes a
' command and dispatches it; GetWebOrders downloads the file, hands it to GetWebOrdersFromData to
' parse, and swaps the result into LatestWebOrders while carrying over processed flags by order
' number. LatestWebOrders and LatestProducts are shared state guarded by WebOrdersLock, which
' nested calls take again on the same thread. DB must be assigned before any parse, since the
' product lookup is rebuilt from it.
Imports DBClasses

Public Class WebOrdersDataClass
    ''' <summary>
    ''' Must be set before GetWebOrdersFromData runs; it supplies the product list and
    ''' ProcessProductSold.
    ''' </summary>
    Public DB As DBClass = Nothing

    ''' <summary>
    ''' Keyed by order number and replaced as a whole on each refresh, so local processed flags
    ''' survive only through the carry-over in GetWebOrders.
    ''' </summary>
    Private LatestWebOrders As New Dictionary(Of String, WebOrderClass)
    ''' <summary>
    ''' Keyed by product ID and rebuilt on every parse; OrderProcessSoldQuantities resolves order
    ''' lines against it.
    ''' </summary>
    Private LatestProducts As New Dictionary(Of String, ProductClass)
    ''' <summary>
    ''' Every method takes this lock, and because SyncLock is reentrant, GetWebOrder and
    ''' OrderProcessSoldQuantities can call GetWebOrders while already holding it.
    ''' </summary>
    Private ReadOnly WebOrdersLock As New Object


    ''' <summary>
    ''' MessageData(0) is the command tag and MessageData(1) the order number. An unrecognised tag
    ''' falls through and returns Nothing.
    ''' </summary>
    Public Function GetWebOrdersData(ByRef TempSearch As SearchClass) As Object
        Dim MessageData As List(Of String)
        Dim ReturnMessage As Object = Nothing

        'get command
        MessageData = General.DecodeMessage(TempSearch.CustomSearchParameter)

        ' Every command except [GetWebOrders] reads MessageData(1), so those commands need at
        ' least two decoded items.
        Select Case MessageData(0)
            Case "[GetWebOrders]"
                ReturnMessage = GetWebOrders()
            Case "[GetWebOrder]"
                ReturnMessage = GetWebOrder(MessageData(1))
            Case "[OrderProcessSoldQuantities]"
                ReturnMessage = OrderProcessSoldQuantities(MessageData(1))
            Case "[MarkWebOrderAsProcessed]"
                ReturnMessage = MarkOrderProcessed(MessageData(1))
            Case "[MarkWebOrderAsUnProcessed]"
                ReturnMessage = MarkOrderUnProcessed(MessageData(1))
            Case "[RemoveOrder]"
                ReturnMessage = RemoveWebOrder(MessageData(1))
        End Select

        Return ReturnMessage

    End Function

    ''' <summary>
    ''' Returns the freshly parsed dictionary, which is the same instance now stored in
    ''' LatestWebOrders.
    ''' </summary>
    Private Function GetWebOrders() As Object
        SyncLock WebOrdersLock

            Dim TempWebOrders As Dictionary(Of String, WebOrderClass)
            Dim TempData As String = ""

            TempWebOrders = New Dictionary(Of String, WebOrderClass)

            'download file
            TempData = Prg.PHPFileAccess.DownloadFile("TempFiles/SoldItems.txt")

            Dim TempLatestWebOrders As Dictionary(Of String, WebOrderClass)
            TempLatestWebOrders = New Dictionary(Of String, WebOrderClass)

            ' A parse error yields an empty dictionary, which empties the cache after the swap
            ' below.
            TempWebOrders = GetWebOrdersFromData(TempData)

            'get a list of the latest processed order numbers thus far
            Dim TempLatestProcessedOrders As List(Of String)
            TempLatestProcessedOrders = New List(Of String)
            ' The processed order numbers are collected before the cache is overwritten, because
            ' newly parsed orders carry a flag only when the file itself has a [Processed] line.
            For Each TempWebOrder In LatestWebOrders
                If TempWebOrder.Value.QuantitiesHaveBeenProcessed Then
                    TempLatestProcessedOrders.Add(TempWebOrder.Value.OrderNumber)
                End If
            Next

            'update latest web orders
            LatestWebOrders = TempWebOrders

            'mark the orders that we know have been processed as processed
            For Each TempWebOrder In LatestWebOrders
                ' Example: order 1001 was booked locally but the file has no [Processed] line for
                ' it, so its flag is set back to True. This loop only sets flags and never clears
                ' them.
                If TempLatestProcessedOrders.Contains(TempWebOrder.Value.OrderNumber) Then
                    TempWebOrder.Value.QuantitiesHaveBeenProcessed = True
                End If
            Next


            Return TempWebOrders
        End SyncLock
    End Function

    ''' <summary>
    ''' The file is a sequence of tag lines, most followed by one value line, read as a state
    ''' machine: [OrderNo] opens an order, [ID] opens a product within it, [EndProduct] commits the
    ''' product, and [EndOrder] commits the order.
    ''' </summary>
    Private Function GetWebOrdersFromData(ByVal TempData As String) As Dictionary(Of String, WebOrderClass)
        SyncLock WebOrdersLock

            Dim TempLoc As Long
            Dim k As Integer
            Dim Temp() As String
            Dim HasError As Boolean
            Dim TempWebOrder As WebOrderClass
            Dim TempOrders As New Dictionary(Of String, WebOrderClass)

            HasError = False

            'some files are coded with chr(10) insted of chr(10) and chr(13) so this extra step is necessary
            If TempData.Contains(Chr(13) & Chr(10)) Then
                TempData = TempData.Replace(Chr(10), "")
            End If

            If TempData.Contains(Chr(13)) Then
                Temp = TempData.Split(Chr(13))
            Else
                Temp = TempData.Split(Chr(10))
            End If

            Dim TempTextLine As String

            TempWebOrder = Nothing
            Dim TempWebOrderProduct As WebOrderProductClass = Nothing

            'orders
            Dim TempDateString As String
            Dim TempYear As Integer
            Dim TempMonth As Integer
            Dim TempDay As Integer
            Dim TempHour As Integer
            Dim TempMin As Integer
            Dim TempSec As Integer
            Dim TempDate As Date

            'products
            Dim TempQuantities() As String
            Dim TempBundleQuantities() As String
            Dim TempPrices() As String

            'quantity
            Dim TempQuantity As Integer
            Dim TempBundleQuantity As Integer
            Dim TempPrice As Decimal
            Dim k2 As Integer
            Dim TempWebOrderQuantity As WebOrderQuantityClass

            ' Starting empty means a product with none of the three list tags passes the count
            ' check with zero entries.
            ReDim TempQuantities(-1)
            ReDim TempBundleQuantities(-1)
            ReDim TempPrices(-1)

            'get a list of all products
            Dim TempProduct As ProductClass = Nothing

            ' Add throws if two products share an ID.
            LatestProducts = New Dictionary(Of String, ProductClass)
            For TempLoc = 0 To DB.Business.Products.Count - 1
                LatestProducts.Add(DB.Business.Products(TempLoc).ID, DB.Business.Products(TempLoc))
            Next

            ' k starts at 0. Parsing halts at the first error, and the final split element is
            ' never read as a tag.
            While (k < Temp.Count - 1) And (HasError = False)

                TempTextLine = ""

                TempTextLine = Temp(k)
                Select Case TempTextLine
                    ' Each tag that carries a value reads Temp(k + 1) and advances k once more, so
                    ' the k += 1 at the bottom of the loop lands on the next tag.
                    Case "[OrderNo]"
                        'create new order
                        TempWebOrder = New WebOrderClass()
                        TempWebOrder.OrderNumber = Temp(k + 1)
                        TempWebOrder.MemberID = ""
                        TempWebOrderProduct = Nothing
                        ' The per-product lists are cleared at each new order, not at each [ID].
                        ReDim TempQuantities(-1)
                        ReDim TempBundleQuantities(-1)
                        ReDim TempPrices(-1)

                        'skip information that has been read
                        k += 1
                    Case "[ShippingLocation]"
                        TempWebOrder.ShippingDestination = Temp(k + 1)
                        k += 1
                    Case "[ShippingAmount]"
                        TempWebOrder.ShippingAmount = Val(Temp(k + 1))
                        k += 1
                    Case "[MemberID]"
                        TempWebOrder.MemberID = Temp(k + 1)
                        k += 1
                    Case "[Language]"
                        TempWebOrder.Language = Val(Temp(k + 1))
                        k += 1
                    Case "[Coupon]"
                        TempWebOrder.CouponCode = Temp(k + 1)
                        k += 1
                    ' This is a flag-only tag with no value line, so k is not advanced an extra
                    ' step.
                    Case "[Processed]"
                        TempWebOrder.QuantitiesHaveBeenProcessed = True
                    Case "[Name]"
                        TempWebOrder.Name = Temp(k + 1)
                        k += 1
                    Case "[eMail]"
                        TempWebOrder.Email = Temp(k + 1)
                        k += 1
                    Case "[Phone]"
                        TempWebOrder.Phone = Temp(k + 1)
                        k += 1
                    Case "[Notes]"
                        ' Notes arrive on one line, with "[LF]" standing in for line breaks.
                        TempWebOrder.Notes = Temp(k + 1).Replace("[LF]", vbCrLf)
                        k += 1
                    Case "[GMTDate]"
                        TempYear = 0
                        TempMonth = 0
                        TempDay = 0
                        TempHour = 0
                        TempMin = 0
                        TempSec = 0

                        ' Fixed positions expect a four-digit year at 0, then two-digit month,
                        ' day, hour, minute and second at 5, 8, 11, 14 and 17, each after one
                        ' separator character. Each piece converts implicitly to Integer.
                        TempDateString = Temp(k + 1)
                        TempYear = TempDateString.Substring(0, 4)
                        TempMonth = TempDateString.Substring(5, 2)
                        TempDay = TempDateString.Substring(8, 2)
                        TempHour = TempDateString.Substring(11, 2)
                        TempMin = TempDateString.Substring(14, 2)
                        TempSec = TempDateString.Substring(17, 2)

                        TempDate = New Date(TempYear, TempMonth, TempDay, TempHour, TempMin, TempSec)
                        ' The parsed value is treated as UTC and converted to the machine's local
                        ' time.
                        TempDate = TimeZone.CurrentTimeZone.ToLocalTime(TempDate)

                        'get order date
                        TempWebOrder.OrderDate = TempDate

                        'skip information that has been read
                        k += 1
                    Case "[ID]"
                        'create new order product
                        TempWebOrderProduct = New WebOrderProductClass()
                        TempWebOrderProduct.ID = Temp(k + 1)
                        ' An unknown ID gets the name "?" and leaves TempProduct as Nothing. Each
                        ' nonzero quantity of that product then logs an error but is still added.
                        If LatestProducts.ContainsKey(TempWebOrderProduct.ID) Then
                            TempProduct = LatestProducts(TempWebOrderProduct.ID)
                            TempWebOrderProduct.Name = TempProduct.Name(0)
                        Else
                            TempProduct = Nothing
                            TempWebOrderProduct.Name = "?"
                        End If
                        k += 1
                    Case "[Quantities]"
                        TempQuantities = Temp(k + 1).Split(",")
                        k += 1
                    Case "[BundleQuantities]"
                        TempBundleQuantities = Temp(k + 1).Split(",")
                        k += 1
                    Case "[Prices]"
                        TempPrices = Temp(k + 1).Split(",")
                        k += 1
                    Case "[EndProduct]"
                        ' Entry k2 of the three lists describes one line item. Example: Quantities
                        ' "2,0,1", BundleQuantities "1,6,12" and Prices "3.5,18,30" give two
                        ' quantity entries, for indexes 0 and 2. Val reads the leading number of
                        ' each entry and gives 0 for text with no leading number.
                        If (TempQuantities.Count = TempBundleQuantities.Count) And (TempQuantities.Count = TempPrices.Count) Then
                            For k2 = 0 To TempQuantities.Count - 1
                                TempQuantity = Val(TempQuantities(k2))
                                TempBundleQuantity = Val(TempBundleQuantities(k2))
                                TempPrice = Val(TempPrices(k2))

                                If TempQuantity <> 0 Then

                                    TempWebOrderQuantity = New WebOrderQuantityClass()
                                    TempWebOrderQuantity.Quantity = TempQuantity
                                    TempWebOrderQuantity.BundleQuantity = TempBundleQuantity
                                    TempWebOrderQuantity.UnitPrice = TempPrice

                                    If Not IsNothing(TempProduct) Then
                                        ' The bundle name is the first element of the lookup
                                        ' result for this bundle size.
                                        TempWebOrderQuantity.BundleName = TempProduct.GetBundleNameFromQuantity(TempBundleQuantity)(0)
                                    Else
                                        Prg.ErrorManager.AddError("WebOrderDataClass->GetWebOrdersFromData: Product is nothing")
                                    End If

                                    TempWebOrderProduct.Quantities.Add(TempWebOrderQuantity)

                                End If

                            Next

                            TempWebOrder.Products.Add(TempWebOrderProduct)
                        Else
                            Prg.ErrorManager.AddError("WebOrdersDataClass->GetWebOrdersFromData: Quantity, bundle and prices count do not match in order :" & TempWebOrder.OrderNumber)
                            ' A length mismatch abandons the whole parse, not just this product.
                            HasError = True
                        End If

                    Case "[EndOrder]"
                        ' Add throws if the same order number appears twice in the file.
                        TempOrders.Add(TempWebOrder.OrderNumber, TempWebOrder)
                    Case Else
                        Prg.ErrorManager.AddError("WebOrdersDataClass->GetWebOrdersFromData: Unknown command: " & TempTextLine)
                        HasError = True
                End Select

                k += 1
            End While

            ' After any error, the orders parsed so far are discarded, so callers get an empty set
            ' rather than partial data.
            If HasError = True Then
                TempOrders = New Dictionary(Of String, WebOrderClass)
            End If

            Return TempOrders

        End SyncLock
    End Function

    ''' <summary>
    ''' Checks the cache first and refreshes from the file only on a miss. If the order is still
    ''' missing, it logs an error and returns Nothing.
    ''' </summary>
    Public Function GetWebOrder(ByVal TempOrderNumber As String) As WebOrderClass
        SyncLock WebOrdersLock

            Dim TempWebOrder As WebOrderClass = Nothing

            If LatestWebOrders.ContainsKey(TempOrderNumber) Then
                TempWebOrder = LatestWebOrders(TempOrderNumber)
            Else
                'load latest web orders
                GetWebOrders()
                If LatestWebOrders.ContainsKey(TempOrderNumber) Then
                    TempWebOrder = LatestWebOrders(TempOrderNumber)
                Else
                    Prg.ErrorManager.AddError("WebOrdersDataClass->GetWebOrder: Could not find web order number: " & TempOrderNumber)
                    TempWebOrder = Nothing
                End If
            End If

            Return TempWebOrder
        End SyncLock
    End Function

    ''' <summary>
    ''' Returns "" on success, or the collected error lines.
    ''' </summary>
    Private Function OrderProcessSoldQuantities(ByVal TempOrderNumber As String) As Object
        SyncLock WebOrdersLock

            Dim TempWebOrder As WebOrderClass

            Dim TempErrorMessage As String = ""

            ' A refresh happens only when the order is already cached, so an order not yet seen
            ' returns the error below without downloading.
            If LatestWebOrders.ContainsKey(TempOrderNumber) Then
                'update latest web orders..
                GetWebOrders()
            End If

            If LatestWebOrders.ContainsKey(TempOrderNumber) Then
                'get web order
                TempWebOrder = LatestWebOrders(TempOrderNumber)

                'quantity adjusting
                Dim TempProduct As ProductClass
                Dim TempQuantity As WebOrderQuantityClass

                'process this order
                For Each TempProduct2 In TempWebOrder.Products
                    'make sure the product recorded on the site still exists
                    TempQuantity = Nothing
                    TempProduct = Nothing
                    ' A product missing from LatestProducts is skipped, but the other products in
                    ' the same order are still booked through DB.ProcessProductSold.
                    If LatestProducts.ContainsKey(TempProduct2.ID) Then
                        TempProduct = LatestProducts(TempProduct2.ID)
                        'process quantities from php file
                        For Each TempQuantity In TempProduct2.Quantities
                            DB.ProcessProductSold(TempProduct, TempQuantity.Quantity, TempQuantity.BundleQuantity, TempQuantity.UnitPrice, "")
                        Next
                    Else
                        TempErrorMessage &= "WebOrdersDataClass->ProcessSoldQuantities: LatestProducts doesn't contain the product ID." & vbCrLf
                    End If
                Next

                ' The flag is set only when every product resolved. It lives in the cache alone,
                ' so the remote state changes only through the separate [MarkWebOrderAsProcessed]
                ' command.
                If TempErrorMessage = "" Then
                    TempWebOrder.QuantitiesHaveBeenProcessed = True
                End If
            Else
                TempErrorMessage &= "WebOrdersDataClass->ProcessSoldQuantities: LatestWebOrders doesn't contain the order number."
            End If

            Return TempErrorMessage
        End SyncLock
    End Function

    ''' <summary>
    ''' The remote call comes first, and the cache changes only when it returns exactly "OK". Any
    ''' other text is passed back to the caller as the message.
    ''' </summary>
    Private Function MarkOrderProcessed(ByVal TempOrderNumber As String) As String
        SyncLock WebOrdersLock

        Dim ErrorMessage As String = ""

        ErrorMessage = Prg.PHPFileAccess.MarkOrderAsProcessed(TempOrderNumber)
        If ErrorMessage = "OK" Then
            If LatestWebOrders.ContainsKey(TempOrderNumber) Then
                LatestWebOrders(TempOrderNumber).QuantitiesHaveBeenProcessed = True
            End If
        End If

        Return ErrorMessage

        End SyncLock
    End Function

    ''' <summary>
    ''' Clearing the flag here matters because the carry-over in GetWebOrders only ever sets flags.
    ''' </summary>
    Private Function MarkOrderUnProcessed(ByVal TempOrderNumber As String) As String
        SyncLock WebOrdersLock
            Dim ErrorMessage As String = ""

            ErrorMessage = Prg.PHPFileAccess.MarkOrderAsUnProcessed(TempOrderNumber)
            If ErrorMessage = "OK" Then
                If LatestWebOrders.ContainsKey(TempOrderNumber) Then
                    LatestWebOrders(TempOrderNumber).QuantitiesHaveBeenProcessed = False
                End If
            End If

            Return ErrorMessage
        End SyncLock
    End Function

    ''' <summary>
    ''' On "OK" the order leaves the cache; the next refresh rebuilds the cache from the downloaded
    ''' file.
    ''' </summary>
    Private Function RemoveWebOrder(ByVal TempOrderNumber As String) As String
        SyncLock WebOrdersLock
            Dim ErrorMessage As String = ""

            ErrorMessage = Prg.PHPFileAccess.RemoveWebOrder(TempOrderNumber)
            If ErrorMessage = "OK" Then
                If LatestWebOrders.ContainsKey(TempOrderNumber) Then
                    LatestWebOrders.Remove(TempOrderNumber)
                End If
            End If

            Return ErrorMessage
        End SyncLock
    End Function

End Class
