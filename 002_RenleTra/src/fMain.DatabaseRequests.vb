Imports System.Threading
Imports DBClasses.ClientServerGeneralClass
Imports DBClasses
Imports DBClasses.ModGeneral
Imports System.IO


Partial Public Class fMain
    Inherits Form

#Region "Events"

    Private WithEvents DBFileEvent As DBFileClass

#End Region

#Region "Controls"

#End Region

#Region "Data"

#Region "   ListTrace"

    Private Sub ShowPreloadingLabel(ByVal TempVisible As Boolean, ByVal TempText As String)
        lPreloadingData.Text = TempText
        lPreloadingData.Visible = TempVisible
    End Sub

    Private Sub AddTrace(ByVal TempString As String)

        Do While listTrace.Items.Count > 100
            listTrace.Items.RemoveAt(0)
        Loop

        listTrace.Items.Add(TempString)
        listTrace.SelectedIndex = listTrace.Items.Count - 1

    End Sub

#End Region

#Region "Database"

    Private Sub Initialise()
        ' Initialise Database

        InitialisePaths()

        LoadConfiguration()

        InitialiseUINotConnected()

    End Sub

    Private Sub ReConnect()
        If Prg.Client.AutoConnect Then

            Connect()

        End If
    End Sub

    Private Sub RemoveDBUserDelegate(ByVal TempUserName As String)
        Prg.DB.DBUserDisconnected(TempUserName)
    End Sub

    Private Function VerifyDBUserPasswordDelegate(ByVal TempUserName As String, ByVal TempPassword As String) As Boolean
        Return Prg.DB.LoginWithPassword(TempUserName, TempPassword)
    End Function

    Private Sub ProcessDBUnLockRequestDelegate(ByVal TempReplyTo As String, ByVal TempItemToUnLock As String)
        ' This function asks to unlock a Class (e.g. a store) 
        ' It is not the same as asking for a simple Unlock (e.g. or user name)
        Prg.DB.Unlock(TempReplyTo, TempItemToUnLock)
    End Sub

    Private Sub ProcessRequestDBDataDelegate(ByVal TempReplyTo As String, ByVal TempRequestedData As String, ByVal TempParameter As String)
        ' SalesRep name
        ' requested data
        ' process if the user is logged in, even though this should be the case
        If Prg.DB.IsUserLoggedIn(TempReplyTo) Or TempRequestedData = "[SalesRepPassword]" Then

            Dim TempDBUser As DBUserClass = Nothing
            TempDBUser = Prg.DB.FindDBUserByName(TempReplyTo)

            Select Case TempRequestedData
                ' Request from the web
                ' Check SalesRep and Password
                Case "[SalesRepPassword]"
                    ProcessRequestSalesRepPassword(TempDBUser, TempParameter)

                    ' Request from win client, details of 1 or more object/s
                Case "[Data]"
                    ProcessRequestData(TempDBUser, TempParameter)

                Case "[PropertiesValues]"
                    ProcessRequestPropertiesValues(TempDBUser, TempParameter)

                Case "[GetLocalWebfilesPath]"
                    ProcessRequestGetLocalWebfilesPath(TempDBUser, TempParameter)

                    ' requested lock on an object
                Case "[Lock]"
                    ProcessRequestLock(TempDBUser, TempParameter)

                ' add note to object to the server/database request from win_client & Website
                Case "[AddNote]"
                    ProcessRequestAddNote(TempDBUser, TempParameter)

                'request from Win Client - looking for new workuids
                Case "[NewWorkUIDs]"
                    ProcessRequestNewWorkUIDs(TempDBUser, TempParameter)

                'request from WebSite - looking for webstats
                Case "[WebStats]"
                    ProcessRequestWebStats(TempDBUser, TempParameter)

                'request from WebSite - looking for invoices/purchases
                Case "[Invoices]"
                    ProcessRequestInvoices(TempDBUser, TempParameter)

                Case "[Purchases]"
                    ProcessRequestPurchases(TempDBUser, TempParameter)

                Case "[DBModifyChildren]"
                    ProcessRequestModifyChildren(TempDBUser, TempParameter)

                Case "[DBAddObject]"
                    ProcessRequestAddObject(TempDBUser, TempParameter)

                Case "[DBAddObjectToObject]"
                    ProcessRequestAddObjectToObject(TempDBUser, TempParameter)


                Case "[DBAddNewSalesRep]"
                    ProcessRequestAddNewSalesRep(TempDBUser, TempParameter)

                Case "[DBRemoveObject]"
                    ProcessRequestRemoveObject(TempDBUser, TempParameter)

                Case "[DBAttachSingleObject]"
                    ProcessRequestAttachSingleObject(TempDBUser, TempParameter)

                Case "[DBDetachSingleObject]"

                    ProcessRequestDetachSingleObject(TempDBUser, TempParameter)

                ' simple Basket Item routines
                Case "[DBAddItemToBasket]"
                    ProcessRequestAddItemToBasket(TempDBUser, TempParameter)

                Case "[DBRemoveItemsFromBasket]"
                    ProcessRequestRemoveItemsFromBasket(TempDBUser, TempParameter)


                    ' Search Database
                Case "[DBSearch]"
                    ProcessRequestSearch(TempDBUser, TempParameter)

                Case "[DBCancelSearch]"
                    ProcessRequestCancelSearch(TempDBUser, TempParameter)

                Case "[DBGetBasketItems]"
                    ProcessRequestSearch(TempDBUser, TempParameter)

                ' check status from web_client
                Case "[GetStatus]"
                    ProcessRequestGetStatus(TempDBUser, TempParameter)

                ' confirm invoice from web_client
                Case "[ConfirmInvoice]"
                    ProcessRequestConfirmInvoice(TempDBUser, TempParameter)

            End Select
        End If
    End Sub

    Private Sub ProcessRequestDBFiles(ByVal TempReplyTo As String, ByVal TempList As List(Of String))
        ' Request to Modify or Add a file

        If Prg.DB.IsUserLoggedIn(TempReplyTo) Then
            ' SalesRep name
            ' requested data
            ' process if the user is logged in, even though this should be the case
            ' Warning! If this function is used to request a password, make sure that the sales reps password is not provided in this function

            Dim TempDBUser As DBUserClass = Nothing
            TempDBUser = Prg.DB.FindDBUserByName(TempReplyTo)

            Dim TempRequestedData As String = ""
            TempRequestedData = TempList(0)
            TempList.RemoveAt(0)  ' remove data so that other functions read only the Param part of message

            Select Case TempRequestedData
                Case "AddFileToObject"
                    ' usually TempWorkUID = Image WorkUID
                    Dim TempWorkUID As Long = 0
                    TempWorkUID = Prg.DB.AddFileToObject(CLng(TempList(0)), TempList(1), TempList(2), TempList(3), TempList(4))
                    If TempWorkUID > 0 Then
                        Prg.DB.Comm.SendAddedObjectEvent(DBFileClass.AllObjects(TempWorkUID.ToString).GetType.ToString, TempList(1), TempWorkUID, CLng(TempList(0)))
                    Else
                        Prg.ErrorManager.AddError("fMain->ProcessRequestDBFiles: Error: TempWorkUID = 0")
                    End If


                Case "ModifyFile"

                    Dim TempWorkUID As Long = 0
                    Dim TempFileDescription As String = ""
                    ' this is the correct order of these lines
                    TempWorkUID = CLng(TempList(0))
                    TempFileDescription = (TempList(1))
                    Prg.DB.ModifyFile(TempWorkUID, TempFileDescription)
                    Prg.DB.Comm.SendModifiedObjectEvent(DBFileClass.AllObjects(TempWorkUID.ToString))

                Case "RemoveFileFromObject"
                    ' PARAMETER SEQUENCE fixed: sends ObjectWorkUID, FileWorkUID, FileType
                    ' TempList(0) = ObjectWorkUID
                    ' TempList(1) = fileWorkUID 
                    ' TempList(2) = FileType

                    Dim TempFileWorkUID As Long = CLng(Val(TempList(1)))
                    Dim TempObjectWorkUID As Long = CLng(Val(TempList(0)))
                    Dim TempFileType As String = TempList(2)
                    ' action
                    Prg.DB.RemoveFileFromObject(TempDBUser, CLng(TempList(0)), CLng(TempList(1)), TempList(2))
                    ' send event back to all users informing that all Notes linked to a record or file have been removed (e.g. new image added to a customer)

                    Prg.DB.Comm.SendRemovedObjectEvent(TempFileType, TempFileWorkUID, TempObjectWorkUID)


                Case Else
                    Prg.ErrorManager.AddError("DB->fMain->ProcessRequestDBFiles: Unknown command: " & TempRequestedData)
                    ' just ignore it at this stage

            End Select

        End If

    End Sub

    Private Sub ProcessDBModifyDelegate(ByVal TempReplyTo As String, ByVal TempParameter As String)

        ' Modify or create an object
        ' create a DBUser just to make it easier to reuse the Modify/Add functions
        ' that uses a DBUser... yet this DBUser is only used to select different product lists
        Dim TempDBUser As DBUserClass = Nothing
        TempDBUser = Prg.DB.FindDBUserByName(TempReplyTo)

        Dim TempList As New List(Of String)
        TempList = General.DecodeMessage(TempParameter)
        Dim TempRequestedData As String = TempList(0)
        TempList.RemoveAt(0)  ' remove data so that other functions read only the Param part of message

        Select Case TempRequestedData
            Case "List"

                Dim TempObjectWorkUID As String = TempList(0)
                TempList.RemoveAt(0)

                TempList(0) = ""

                Dim TempReturnList As List(Of Object) = Prg.DB.ModifyObject(TempDBUser, CInt(Val(TempObjectWorkUID)), TempList)
                If TempReturnList(0) = True Then

                    ' Send event to all users that the object has changed (so that they can update it on their screen)
                    Prg.DB.Comm.SendModifiedObjectEvent(DBFileClass.AllObjects(TempObjectWorkUID))

                    If TempReturnList.Count > 1 Then
                        ' send event that this object has changed to the DB users
                        TempReturnList.RemoveAt(0)
                        For i As Integer = 0 To TempReturnList.Count - 1
                            Prg.DB.Comm.SendModifiedObjectEvent(TempReturnList(i))

                        Next i
                    End If  ' If TempReturnList.Count > 1 Then

                End If

            Case "Object"

                Dim TempObjectWorkUID As Long
                Dim TempProperty As String
                Dim TempObject As Object

                TempProperty = TempList(0)
                TempObjectWorkUID = CLng(Val(TempList(1)))

                TempObject = General.DeSerialize(TempList(2), True)

                If CBool(Prg.DB.ModifyDBRecord(TempDBUser, TempObjectWorkUID, TempProperty, TempObject)) Then
                    Dim TempObjectEvent As New DBClasses.SimpleDBObjectEvent
                    TempObjectEvent.SimpleDBName = TempProperty

                    TempObjectEvent.ObjectWorkUID = CLng(TempObject.WorkUID)
                    Select Case TempProperty
                        Case "Invoices"
                            TempObjectEvent.ObjectKey = CStr(TempObject.InvoiceNumber)

                        Case "Purchases"

                            TempObjectEvent.ObjectKey = CStr(TempObject.ID)

                        Case Else
                            Prg.ErrorManager.AddError("fMain->ProcessDBModifyDelegate: Unknown Simple DB Name: " & TempProperty)
                    End Select

                    'Send the event to all connected DBClients
                    Prg.DB.Comm.SendModifiedObjectEvent(TempObjectEvent)
                End If
            Case Else
                Prg.ErrorManager.AddError("fMain->ProcessDBModifyDelegate unknown modification type: " & TempRequestedData)
        End Select
    End Sub

    Private Sub ProcessDBCreateCouponsDelegate(ByVal TempReplyTo As String, ByVal TempParameter As String)

        ' create a DBUser just to make it easier to reuse the Modify/Add functions
        ' that uses a DBUser... yet this DBUser is only used to select different product lists
        Dim TempDBUser As DBUserClass = Nothing
        TempDBUser = Prg.DB.FindDBUserByName(TempReplyTo)

        Dim TempList As New List(Of String)

        TempList = General.DecodeMessage(TempParameter)
        Dim TempWorkOutNumberCoupons As Boolean = False
        Dim TempNumberOfCoupons As Decimal = CDec(Val(TempList(0)))
        If TempList(1) = "True" Then TempWorkOutNumberCoupons = True

        Dim TempMinimumPurchasePrice As Decimal = CDec(Val(TempList(2)))
        Dim TempDateToDelete As Date = Date.FromBinary(CLng(Val(TempList(3))))
        Dim TempCouponDiscount As Integer = CInt(Val(TempList(4)))
        Prg.DB.CreateCoupons(TempDBUser, TempNumberOfCoupons, TempWorkOutNumberCoupons, TempMinimumPurchasePrice, TempDateToDelete, TempCouponDiscount)

    End Sub

    Private Sub ProcessDBTransferObjectToObjectDelegate(ByVal TempReplyTo As String, ByVal TempParameter As String)

        ' create a DBUser just to make it easier to reuse the Modify/Add functions
        ' that uses a DBUser... yet this DBUser is only used to select different product lists
        Dim TempDBUser As DBUserClass = Nothing
        TempDBUser = Prg.DB.FindDBUserByName(TempReplyTo)


        Dim TempList As New List(Of String)
        TempList = General.DecodeMessage(TempParameter)
        Dim TempSourceObjectWorkUID As Long = CLng(Val(TempList(0)))
        Dim TempSourceProperty As String = TempList(1)
        Dim TempDestinationObjectWorkUID As Long = CLng(Val(TempList(2)))
        Dim TempDestinationProperty As String = TempList(3)
        Dim TempDestinationFinalIndexNumber As Long = CLng(Val(TempList(4)))

        Prg.DB.TransferObjectToObject(TempDBUser, TempSourceObjectWorkUID, TempSourceProperty, TempDestinationObjectWorkUID, TempDestinationProperty, TempDestinationFinalIndexNumber)
    End Sub

#End Region

#End Region

#Region "Requests from Client"

#Region "   Request from WebSite"

#Region "       Process Requests from Web (SalesRep, Password)"

    Private Sub ProcessRequestSalesRepPassword(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        If Not IsNothing(TempDBUser) Then

            If Prg.DB.IsUserLoggedIn(TempDBUser.Name) Then
                ' IF USER ALREADY LOGGED IN....

                Prg.DB.Comm.SendAlreadyLoggedIn(TempDBUser)
            Else

                Dim TempPassword As String = ""
                TempPassword = TempParameter
                If Prg.DBReady = True Then

                    ' VERIFY PASSWORD
                    If VerifyDBUserPasswordDelegate(TempDBUser.Name, TempPassword) = True Then
                        ' JUST FOR LOGIN IN (to enable website passwords as opposed to Win client passwords)

                        Prg.DB.Comm.SendLoggedInOK(TempDBUser)
                    Else
                        ' SEND ERROR

                        Prg.DB.Comm.SendPasswordError(TempDBUser)
                    End If

                Else
                    ' Send an error back to the client because the database is not ready
                    Prg.Client.SendValueTo(TempDBUser.Name, "[User Message]", Prg.Language.Translate("The Database is not ready."))
                End If  ' if Prg.DBReady

            End If

        Else
            Prg.ErrorManager.AddError("DB->fMain->ProcessRequestSalesRepPassword: Error: TempDBUser is nothing.")
        End If

    End Sub

#End Region

#Region "       Process Requests from Web (PropertiesValues)"

#Region "               PropertiesValues - GetProperties for Object"

    ' these are the properties requested whenever a new Stores is selected from the Stores Comobobox
    ' This is done in order not to send a massive list of Business properties
    Private Sub ProcessRequestPropertiesValues(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        ' Temp.Add(ObjectName)
        ' Temp.Add(Values.Count.ToString)
        ' Temp.Add(General.EncodeMessage(ValuesString))

        Dim TempList As New List(Of String)
        TempList = General.DecodeMessage(TempParameter)

        Dim ListObject As New List(Of String)

        Dim TempObjectName As String
        TempObjectName = TempList(0)
        Dim TempPropertiesValuesCount As Integer = CInt(Val(TempList(1)))

        ListObject = General.DecodeMessage(TempList(2))

        If TempPropertiesValuesCount = 0 Then
            Select Case TempObjectName
                Case "Stores"
                    '          CLIENT                                       SERVER 
                    Prg.DB.Comm.SendPropertiesValuesStores(TempDBUser, ListObject, Nothing, "")

                Case "StoresByWorkUIDs"
                    Dim ListWorkUIDs As List(Of Integer) = General.DecodeMessageInteger(ListObject(0))
                    ListObject.RemoveAt(0)
                    Prg.DB.Comm.SendPropertiesValuesStores(TempDBUser, ListObject, ListWorkUIDs, "WorkUID")

                Case "SalesReps"
                    '          CLIENT                                       SERVER 
                    Prg.DB.Comm.SendPropertiesValuesSalesReps(TempDBUser, ListObject)

            End Select
        Else
            '          CLIENT                                       SERVER 
            Prg.DB.Comm.SendPropertiesValuesGeneral(TempDBUser, ListObject, TempPropertiesValuesCount, TempObjectName)

        End If

    End Sub
#End Region

#End Region

    Private Sub ProcessRequestData(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        Dim TempList As New List(Of String)
        TempList = General.DecodeMessage(TempParameter)
        Dim TempRequestedData As String = ""
        TempRequestedData = TempList(0)

        Select Case TempRequestedData
            Case "Business"  ' request whole Business object from scratch - 
                '                   CLIENT                                       SERVER 
                Prg.DB.Comm.SendDataBusiness(TempDBUser)

            Case "BusinessSerial"   ' request whole Business object from serial - use whenever this object is requested from a user who just logged in
                '           CLIENT                                       SERVER 
                Prg.DB.Comm.SendDataBusinessSerial(TempDBUser)

            Case "BusinessHours" ' Send new fixed date range BusinessHours for a Business Address.  The current BusinessHours for a Business Address are for holiday hours
                Dim TempBusinessAddress As Integer = CInt(Val(TempList(1)))

                '           CLIENT                                       SERVER 
                Prg.DB.Comm.SendDataBusinessHours(TempDBUser, TempBusinessAddress)

            Case "Store"
                Dim TempStoreIndex As Integer = CInt(Val(TempList(1)))
                '          CLIENT                                       SERVER 
                Prg.DB.Comm.SendDataStore(TempDBUser, TempStoreIndex)

            Case "ObjectFromWorkUID"
                Dim TempObjectWorkUID As Integer = CInt(Val(TempList(1)))

                Prg.DB.Comm.SendDataFromObjectWorkUID(TempDBUser, TempObjectWorkUID)

            Case "ObjectFromID"
                Dim TempList2 As New List(Of String)
                TempList2 = General.DecodeMessage(TempList(1))
                Dim TempObjectType As String = TempList2(0)

                Dim TempObjectID As String = TempList2(1)

                Prg.DB.Comm.SendDataFromObjectID(TempDBUser, TempObjectType, TempObjectID)


            Case "InvoiceFromNumber"

                Dim TempInvoiceNumber As String = TempList(1)

                Prg.DB.Comm.SendInvoiceFromInvoiceNumber(TempDBUser, TempInvoiceNumber)

            Case "GetRecordFromID"

                Dim TempRecordID As String = TempList(1)

                Prg.DB.Comm.SendRecordFromID(TempDBUser, TempRecordID)


                ' single basket item issued in web_Client
            Case "SingleBasketItem"
                Dim TempObjectWorkUID As Integer = CInt(Val(TempList(1)))

                Prg.DB.Comm.SendSingleBasketItem(TempDBUser, TempObjectWorkUID)

            Case "Multiple Objects"   ' current implemented for Products

                Dim TempObjectsListWorkUID As New List(Of Long)
                TempObjectsListWorkUID = General.DecodeMessageLong(TempList(1))

                '          CLIENT                                       SERVER 
                Prg.DB.Comm.SendDataFromObjectWorkUID(TempDBUser, TempObjectsListWorkUID)

                ' From Web_Client after HeartBeats are resent
            Case "BasketItems"   ' send each Basket Item in turn to web client

                Prg.DB.Comm.SendBasketItems(TempDBUser, CLng(TempList(1)))

            Case "GetThumbnail"
                '          CLIENT                                       SERVER
                Dim TempThumbnailWorkUIDs As New List(Of Long)
                TempThumbnailWorkUIDs = General.DecodeMessageLong(TempList(1))

                If TempThumbnailWorkUIDs.Count = 1 Then
                    Dim Temp As Long = TempThumbnailWorkUIDs(0)
                    Prg.DB.Comm.SendThumbnail(TempDBUser, Temp)
                Else
                    '          CLIENT                                       SERVER
                    Prg.DB.Comm.SendThumbnail(TempDBUser, TempThumbnailWorkUIDs)
                End If

            Case "GetFile"
                '          CLIENT                                       SERVER
                Dim TempFilesWorkUIDs As New List(Of Long)
                TempFilesWorkUIDs = General.DecodeMessageLong(TempList(1))


                If TempFilesWorkUIDs.Count = 1 Then
                    Dim Temp As Long = TempFilesWorkUIDs(0)
                    Prg.DB.Comm.SendFile(TempDBUser, Temp)
                Else
                    Prg.ErrorManager.AddError("DB->fMain->ProcessRequestData->GetFile: Implement multiple files (a)")
                End If

            Case "GetFileByName"
                '          CLIENT                                       SERVER
                Dim TempFilesNames As New List(Of String)
                TempFilesNames = General.DecodeMessage(TempList(1))


                If TempFilesNames.Count = 1 Then
                    Dim Temp As String = TempFilesNames(0)
                    Prg.DB.Comm.SendFile(TempDBUser, Temp)
                Else
                    Prg.ErrorManager.AddError("DB->fMain->ProcessRequestData->GetFile: Implement multiple files (b)")
                End If

            Case Else
                Prg.ErrorManager.AddError("ProcessRequestData: Please implement data request for: " & TempRequestedData)

        End Select

    End Sub

    Private Sub ProcessRequestGetLocalWebfilesPath(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        ' process Request for Thumbnails Path
        '          CLIENT                                       SERVER
        Prg.DB.Comm.SendLocalWebfilesPath(TempDBUser)

    End Sub


    Private Sub ProcessRequestLock(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        Dim TempName As String = TempParameter
        If Prg.DB.Lock(TempDBUser, TempName) Then
            '          CLIENT       Message                           SERVER 
            Prg.DB.Comm.SendLockOK(TempDBUser)
        Else
            '         CLIENT        Message                              SERVER 
            Prg.DB.Comm.SendNoLock(TempDBUser)
        End If

    End Sub


    Private Sub ProcessRequestAddNote(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        ' Note added by Salesrep
        Dim TempList As New List(Of String)
        'TempDBUser.SalesRep.WorkUID & "|" & NoteObjectWorkUID & "|" & NoteProperty & "|" & NoteValue

        TempList = General.DecodeMessage(TempParameter)

        Dim TempNoteObjectWorkUID As Long = -1
        Dim TempProperty As String = ""
        Dim TempValue As String = ""
        TempNoteObjectWorkUID = CLng(TempList(0))
        TempProperty = (TempList(1))
        TempValue = TempList(2)

        Prg.DB.AddNote(TempDBUser, TempNoteObjectWorkUID, TempProperty, TempValue)


        ' send event to all users that a Note has been added
        Prg.DB.Comm.SendAddedObjectEvent(DBFileClass.AllObjects(TempNoteObjectWorkUID.ToString).GetType.ToString, "Notes", TempNoteObjectWorkUID, TempDBUser.SalesRep.WorkUID)

    End Sub
    Private Sub ProcessRequestNewWorkUIDs(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        ' applies to website and win_client
        Dim TempRequestedWorkUIDs As Integer = CInt(Val(TempParameter))
        '         CLIENT                                       SERVER 
        Prg.DB.Comm.SendNewWorkUIDs(TempDBUser, Prg.DB.GetNewWorkUIDs(TempRequestedWorkUIDs))
    End Sub

#Region "           Process Requests from Web (Web Stats, Invoices, Purchases, Modify Children" 

    Private Sub ProcessRequestWebStats(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        Prg.DB.Comm.SendWebStatsData(TempDBUser, TempParameter)
    End Sub

#Region "           Invoice & Purchases"
    Private Sub ProcessRequestInvoices(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        Prg.DB.Comm.SendInvoicesData(TempDBUser, TempParameter)
    End Sub

    Private Sub ProcessRequestPurchases(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        Prg.DB.Comm.SendPurchasesData(TempDBUser, TempParameter)
    End Sub

#End Region

#Region "           Modify Children"
    Private Sub ProcessRequestModifyChildren(ByRef TempDBUser As DBUserClass, ByRef TempParameter As String)
        ' Modify Product Lists or Duplicates from Web Client
        Dim TempRequestData As String
        Dim TempList As New List(Of String)
        Dim TempResult As Object = Nothing
        TempList = General.DecodeMessage(TempParameter)
        TempRequestData = TempList(0)
        TempList.RemoveAt(0)
        ' TempDBMod.Code & "|" & CStr(ListIndex) & "|" & TempProperty & "|" & CStr(UniqueIndex)

        TempResult = Prg.DB.ModifyObjectChildren(TempDBUser, CInt(Val(TempRequestData)), TempList)
        If CBool(TempResult) Then
            ' CLIENT                                       SERVER 
            Prg.DB.Comm.SendModifyOK(TempDBUser)
            ' CLIENT                                       SERVER 
            Prg.DB.Comm.SendModifiedObjectEvent(DBFileClass.AllObjects(TempRequestData))

        Else
            ' No changes were done because the 2 objects were the same
            '         CLIENT                                       SERVER 
            Prg.DB.Comm.SendModifyError(TempDBUser)

        End If

    End Sub
#End Region

#End Region


#End Region

#End Region


End Class
