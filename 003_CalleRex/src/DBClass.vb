' Acts as the client-side gateway to a remote database: methods either send tagged messages
' through Prg.Client without waiting, or call RequestClass.GetRequest with a tag and an encoded
' payload and turn the reply into a string, object or list. Handlers for the Communications events
' drive startup: a password prompt on a worker thread, setting the current sales rep and store,
' and a single DBReady that marks the connection and starts ProcessDBReady on a new thread. SetUI
' must be called before the password prompt or a sales rep arrives, because both use the UI field.
' Access changes reach subscribers through the NormalizeThread event rather than directly.
Partial Public Class DBClass

    ''' <summary>
    ''' Counts DBReady events; DBReadyHandler accepts only the first one and ends the program on any
    ''' later one.
    ''' </summary>
    Private DebugDBReadyCount As Integer = 0

    Private SalesRepsLoaded As Boolean = False
    Private StoresLoaded As Boolean = False

    Public WithEvents Communications As CommunicationsClass = Nothing

    Private InitialiseDB As Boolean = False
    ''' <summary>
    ''' Becomes True only on the first DBReady; DBDisconnectedHandler just raises DBDisconnected and
    ''' leaves this flag unchanged.
    ''' </summary>
    Public Connected As Boolean = False

    Public Business As DBClasses.BusinessClass = Nothing

    Public Basket As Collection = Nothing
    Private WithEvents UI As UIClass = Nothing
    Private CallUIReady As Boolean = True

    ''' <summary>
    ''' Shared, so every DBClass instance sees the same list.
    ''' </summary>
    Private Shared SearchResults As New System.Collections.Generic.List(Of SearchResultClass)
    Public WebStats As New WebStatsClass

    Public Event DBDisconnected()
    Public Event BusinessModified(ByVal TempBusiness As DBClasses.BusinessClass)
    Public Event GotObject(ByRef TempObject As Collection)
    Public Event ObjectAdded(TempItem As String, TempPropertyName As String, TempWorkUID As Long, TempAddedToObjectWorkUID As Integer)
    Public Event ObjectRemoved(TempItem As String, TempWorkUID As Long, TempRemovedFromObjectWorkUID As Integer)
    Public Event GotStartingData()
    Public Event UpdateAccess(ByRef TempAccess As List(Of String))
    ''' <summary>
    ''' Carries a delegate and a data argument; NormalizeUpdateAccess passes the
    ''' UpdateAccessNormalized callback with Nothing, leaving the handler to invoke it.
    ''' </summary>
    Public Event NormalizeThread(ByRef TempRoutine As Object, ByRef TempData As Object)
    Public Event GotBusiness()

    ''' <summary>
    ''' UpdateAccess is raised only if some NormalizeThread handler invokes the callback passed
    ''' here.
    ''' </summary>
    Private Sub NormalizeUpdateAccess()
        Dim CallBack As UpdateAccessDelegate = AddressOf UpdateAccessNormalized
        RaiseEvent NormalizeThread(CallBack, Nothing)
    End Sub

    Private Delegate Sub UpdateAccessDelegate()
    Private Sub UpdateAccessNormalized()
        ' Reads Prg.CurrentSalesRep when the callback runs, which is why SetSalesRepHandler stores
        ' the sales rep before calling NormalizeUpdateAccess.
        RaiseEvent UpdateAccess(Prg.CurrentSalesRep.Access)
    End Sub

    ''' <summary>
    ''' Chooses the message shape from the runtime type name: DBClasses objects are sent whole as
    ''' {"Object", name, id, serialized}, anything else is framed as a list, e.g. {"=P","9"} with
    ''' name "Shop" and id 42 becomes {"List","Shop","42","=P","9","[-]"}. It returns True without
    ''' waiting for a reply.
    ''' </summary>
    Private Function ModifyObjectPrivate(ByVal TempWorkID As Object, ByVal TempObjectName As String, ByRef TempList As Object) As Boolean
        Dim TempBoolean As Boolean = True
        Dim Msg As New List(Of String)
        If TempList.GetType().ToString().StartsWith("DBClasses.") Then
            Msg.Add("Object")
            Msg.Add(TempObjectName)
            Msg.Add(TempWorkID.ToString)
            Msg.Add(General.Serialize(TempList, True))
        Else
            ' Msg now refers to the caller's own list object, so the inserted header and "[-]"
            ' terminator end up in that list too.
            Msg = TempList
            Msg.Insert(0, "List")
            Msg.Insert(1, TempObjectName)
            Msg.Insert(2, TempWorkID.ToString)
            Msg.Add("[-]")
        End If
        ' The whole message is encoded and sent in one [DBModify] value.
        Prg.Client.SendValue("[DBModify]", General.EncodeMessage(Msg))
        Return TempBoolean
    End Function

    Public Sub SetUI(ByRef TempUI As UIClass)
        UI = TempUI
    End Sub

    Public Sub SetDBInitInfos(ByRef TempBusiness As DBClasses.BusinessClass)
        Dim TempList As New List(Of String)
        TempList.Add("[InitDBData]")
        With Me
            ' Serializes this instance's Business field, then tells the user the admin user ID.
            Prg.Client.SendValue("[InitDBData]", General.Serialize(Business, True))
            MsgBox(Prg.Language.Translate("Your user ID is 'Admin'."))
        End With
    End Sub

    Public Function GetLocalWebfilesPath() As String
        Dim Answered As Boolean = False
        ' Answered is not checked; whatever GetRequest returns is passed straight back.
        Return RequestClass.GetRequest("[GetLocalWebfilesPath]", "", Answered)
    End Function

    Public Function Lock(ByVal TempItem As Integer) As Boolean
        Dim Answered As Boolean = False
        ' True only when the reply is exactly "[DBLockOK]"; any other reply, or none, yields
        ' False.
        Dim Temp As String = RequestClass.GetRequest("[Lock]", TempItem.ToString, Answered)
        Return (Temp = "[DBLockOK]")
    End Function

    Public Function LockSimpleDBRecord(ByVal TempDBName As String, ByVal TempID As String) As Boolean
        Dim DBLockOK As Boolean = False
        Dim Answered As Boolean = False
        ' Uses the same [Lock] tag as Lock, but with a "DBName:ID" key such as "Stores:17".
        Dim Temp As String = RequestClass.GetRequest("[Lock]", TempDBName & ":" & TempID, Answered)
        If Temp = "[DBLockOK]" Then
            DBLockOK = True
        End If
        Return DBLockOK
    End Function

    Public Sub AddNote(ByVal TempWorkUID As Int64, ByVal TempSection As String, ByVal TempText As String)
        Dim Data As New List(Of String)
        Data.Add("[DBRequest]")
        Data.Add("[AddNote]")
        ' The Int64 WorkUID becomes its string form through the String array initializer.
        Dim TempList As New List(Of String)(New String() {TempWorkUID, TempSection, TempText})
        Data.Add(General.EncodeMessage(TempList))
        ' Sent as a list headed by [DBRequest] and [AddNote]; no reply is awaited.
        Prg.Client.SendList(Data)
    End Sub

    Public Sub UpdateWebSite()
        With Me
            Prg.Client.SendMessage("[DBUpdateWebSite]")
        End With
    End Sub

    Public Function GetStatus(ByVal TempItem As String) As Object
        Dim TempCollection As Collection = Nothing
        Dim Answered As Boolean = False
        ' The reply goes into a Collection variable, so it must be convertible to one at run time.
        TempCollection = RequestClass.GetRequest("[GetStatus]", TempItem, Answered)
        Return TempCollection
    End Function

    Public Function ConfirmInvoice(ByVal TempInvoice As DBClasses.InvoiceClass) As Object
        Dim TempCollection As Object = Nothing
        Dim Answered As Boolean = False
        TempCollection = RequestClass.GetRequest("[ConfirmInvoice]", General.Serialize(TempInvoice, True), Answered)
        TempCollection = General.DeSerialize(TempCollection, True)
        Return TempCollection
    End Function

    ''' <summary>
    ''' Returns one Int64 when the decoded reply holds exactly one ID, the whole list otherwise
    ''' (e.g. a request for 3 gives a list of 3), and Nothing when no reply string came back.
    ''' </summary>
    Public Function RequestNewWorkUIDs(ByVal TempQty As Integer) As Object
        Dim Answered As Boolean

        Dim TempWorkUIDS As String = RequestClass.GetRequest("[NewWorkUIDs]", TempQty.ToString, Answered)
        If Not IsNothing(TempWorkUIDS) Then
            Dim TempList As Object = New List(Of Int64)
            TempList = General.DecodeMessageLong(TempWorkUIDS)
            If TempList.Count = 1 Then
                Return TempList(0)
            Else
                Return TempList
            End If
        Else
            Return TempWorkUIDS
        End If
    End Function

    ''' <summary>
    ''' Sends {command, parameter} under [WebStats] and deserializes the reply; Nothing is returned
    ''' when there is no reply. The Invoices, Purchases and Reports requests below follow the same
    ''' pattern with their own tags.
    ''' </summary>
    Public Function RequestWebStatsData(ByVal TempCommand As String, Optional ByVal TempParameter As String = "") As Object
        Dim Answered As Boolean
        Dim TempList As New List(Of String)
        Dim TempString As String = Nothing
        Dim TempByteA As Object = Nothing
        TempList.Add(TempCommand)
        TempList.Add(TempParameter)
        TempString = RequestClass.GetRequest("[WebStats]", General.EncodeMessage(TempList), Answered)
        If Not IsNothing(TempString) Then
            TempByteA = General.DeSerialize(TempString, True)
            Return TempByteA
        End If
        Return TempByteA
    End Function

    Public Function RequestInvoicesData(ByVal TempCommand As String, Optional ByVal TempParameter As String = "") As Object
        Dim Answered As Boolean
        Dim TempList As New List(Of String)
        Dim TempByteA As Object = Nothing
        TempList.Add(TempCommand)
        TempList.Add(TempParameter)
        TempByteA = RequestClass.GetRequest("[Invoices]", General.EncodeMessage(TempList), Answered)
        If Not IsNothing(TempByteA) Then
            TempByteA = General.DeSerialize(TempByteA, True)
            Return TempByteA
        End If
        Return TempByteA
    End Function

    Public Function RequestPurchasesData(ByVal TempCommand As String, Optional ByVal TempParameter As String = "") As Object
        Dim Answered As Boolean
        Dim TempList As New List(Of String)
        Dim TempByteA As Object = Nothing
        TempList.Add(TempCommand)
        TempList.Add(TempParameter)
        TempByteA = RequestClass.GetRequest("[Purchases]", General.EncodeMessage(TempList), Answered)
        If Not IsNothing(TempByteA) Then
            TempByteA = General.DeSerialize(TempByteA, True)
            Return TempByteA
        End If
        Return TempByteA
    End Function

    Public Function RequestReportsData(ByVal TempCommand As String, Optional ByVal TempParameter As String = "") As Object
        Dim Answered As Boolean
        Dim TempList As New List(Of String)
        Dim TempByteA As Object = Nothing
        TempList.Add(TempCommand)
        TempList.Add(TempParameter)
        TempByteA = RequestClass.GetRequest("[Reports]", General.EncodeMessage(TempList), Answered)
        If Not IsNothing(TempByteA) Then
            TempByteA = General.DeSerialize(TempByteA, True)
            Return TempByteA
        End If
        Return TempByteA
    End Function

    Public Sub UnLock(ByVal TempItem As Integer)
        ' Sent without waiting; it releases a record taken with Lock.
        With Prg
            .Client.SendValue("[RequestDBUnLock]", TempItem.ToString)
        End With
    End Sub

    Public Sub CreateCoupons(ByVal TempValue As Decimal, ByVal TempIsPercentage As Boolean, ByVal TempMinOrder As Decimal, ByVal TempExpirationDate As Date, ByVal Tempquantity As Integer)
        ' The expiry date travels as its ToBinary number so Date.FromBinary can rebuild it
        ' exactly; the other values use their ToString form.
        Dim tempdata As New List(Of String)(New String() {TempValue.ToString, TempIsPercentage.ToString, TempMinOrder.ToString, TempExpirationDate.ToBinary.ToString, Tempquantity.ToString})
        With Prg
            .Client.SendValue("[DBCreateCoupons]", General.EncodeMessage(tempdata))
        End With
    End Sub

    Public Sub TransferObjectToObject(ByVal TempObjectToAddToWorkUID As Object, ByVal TempPropertyToAddTo As Object, ByVal TempObjectToRemoveFromWorkUID As Object, ByVal TempPropertyToRemoveFrom As Object, ByVal TempObjectToTransferWorkUID As Object)
        ' Fixed order: target object, target property, source object, source property, then the
        ' object being moved.
        Dim TempData As New List(Of String)
        TempData.Add(TempObjectToAddToWorkUID.ToString)
        TempData.Add(TempPropertyToAddTo)
        TempData.Add(TempObjectToRemoveFromWorkUID.ToString)
        TempData.Add(TempPropertyToRemoveFrom)
        TempData.Add(TempObjectToTransferWorkUID.ToString)
        Dim TempString As String = General.EncodeMessage(TempData)
        Prg.Client.SendValue("[DBTransferObjectToObject]", TempString)
    End Sub

    Public Function ModifyObject(ByVal TempWorkID As Int64, ByRef TempList As List(Of String)) As Boolean
        Dim TempBoolean As Boolean = False
        ' The WorkID's string form doubles as the object name.
        TempBoolean = ModifyObjectPrivate(TempWorkID, TempWorkID.ToString, TempList)
        Return TempBoolean
    End Function

    Public Function ModifyObject(ByVal TempWorkUID As Int64, ByRef TempObject As Object, ByRef TempDBName As String) As Boolean
        Dim TempBoolean As Boolean = False
        TempBoolean = ModifyObjectPrivate(TempWorkUID, TempDBName, TempObject)
        Return TempBoolean
    End Function

    ''' <summary>
    ''' Locks the record, sends an "=" plus short property code followed by the new value, then
    ''' unlocks; if the lock fails nothing is sent and False is returned.
    ''' </summary>
    Public Function ModifyObject(ByVal TempObject As Object, ByRef TempPropertyName As String, ByRef TempNewValue As String) As Boolean
        Dim TempBoolean As Boolean = False
        Dim TempWorkUID As Long = TempObject.WorkUID
        If Lock(TempObject.WorkUID) Then
            Dim TempList As New List(Of String)
            Dim TempCollection As Collection = Nothing
            TempCollection = DBClasses.DBClasses.GetShortProperties(TempObject)
            ' The short-properties collection is indexed by the full property name, so a mapping
            ' such as Price to P sends "=P".
            TempList.Add("=" & TempCollection(TempPropertyName).ToString)
            TempList.Add(TempNewValue)
            TempBoolean = ModifyObjectPrivate(TempWorkUID, TempWorkUID.ToString, TempList)
            ' Reached only after a successful Lock, so each sent change releases its record.
            UnLock(TempObject.WorkUID)
        End If
        Return TempBoolean
    End Function

    Public Function ModifyObject(ByVal TempWorkID As Int64, ByVal TempObjectName As String, ByRef TempList As List(Of String)) As Boolean
        Dim TempBoolean As Boolean = False
        TempBoolean = ModifyObjectPrivate(TempWorkID, TempObjectName, TempList)
        Return TempBoolean
    End Function

    Public Function ModifyObject(ByVal TempWorkID As Int64, ByVal TempObjectName As String, ByRef TempBusiness As DBClasses.BusinessClass) As Boolean
        Dim TempBoolean As Boolean = False
        Dim TempList As New List(Of String)
        ' DirectCast needs BusinessClass to derive from StandardClassProceduresClass, otherwise an
        ' InvalidCastException is thrown; SaveToList fills TempList with the business data.
        DirectCast(TempBusiness, DBClasses.StandardClassProceduresClass).SaveToList(TempList, True, Nothing, Nothing, False)
        TempBoolean = ModifyObjectPrivate(TempWorkID, TempObjectName, TempList)
        Return TempBoolean
    End Function

    Public Function GetPropertiesValues(ByVal TempObjectName As String, ByVal TempObjectWorkID As Integer, ByRef TempProperties As String()) As Object
        ' Converts the array to a list and defers to the list overload.
        Return GetPropertiesValues(TempObjectName, TempObjectWorkID, General.ArrayStringToList(TempProperties))
    End Function

    Public Function GetPropertiesValues(ByVal TempObjectName As String, ByVal TempObjectWorkID As Integer, ByRef TempProperties As List(Of String)) As Object
        Dim TempObject As Object = Nothing
        Dim Answered As Boolean = False
        Dim TempList As New List(Of String)
        TempList.Add(TempObjectName)
        ' The Integer WorkID is added to a List(Of String) through implicit conversion.
        TempList.Add(TempObjectWorkID)
        TempList.Add(General.EncodeMessage(TempProperties))
        Dim TempAnswer As Object = RequestClass.GetRequest("[PropertiesValues]", General.EncodeMessage(TempList), Answered)
        ' Returns Nothing unless GetRequest reports an answer.
        If Answered Then
            TempObject = TempAnswer
        End If
        Return TempObject
    End Function

    Public Function GetPropertyValue(ByVal TempObjectName As String, ByVal TempObjectWorkID As Integer, ByRef TempProperty As String) As Object
        Dim TempObject As Object = Nothing
        Dim Answered As Boolean = False
        Dim TempList As New List(Of String)
        Dim TempList2 As New List(Of String)
        TempList2.Add(TempProperty)
        TempList.Add(TempObjectName)
        TempList.Add(TempObjectWorkID)
        TempList.Add(General.EncodeMessage(TempList2))
        Dim TempAnswer As Object = RequestClass.GetRequest("[PropertiesValues]", General.EncodeMessage(TempList), Answered)
        If Answered Then
            ' Takes element 1 of the reply, so the reply must be indexable.
            TempObject = TempAnswer(1)
        End If
        Return TempObject
    End Function

    Public Sub AddNewPropertyValueToObject(ByVal TempWorkUID As Int64, ByVal TempDefinitionWorkUID As Int64, Optional ByVal TempPropertyName As String = "PropertyValues")
        ' Asks for exactly one ID, so RequestNewWorkUIDs returns a single value rather than a
        ' list.
        Dim NewWorkUID As Long = Prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(NewWorkUID) Then
            ' The new PropertyValue is added under the named property first, then linked to its
            ' definition through the Definition property.
            Prg.DB.AddObject(TempWorkUID, "PropertyValue", TempPropertyName, NewWorkUID, TempDefinitionWorkUID)
            Prg.DB.AttachSingleObject(TempDefinitionWorkUID, "Definition", NewWorkUID)
        End If
    End Sub

    Private Sub CouldNotConnectToDB() Handles Communications.CouldNotConnectToDB
        MsgBox(Prg.Language.Translate("Could not connect to db."))
    End Sub

    Public Sub InitialiseDBHandler() Handles Communications.InitialiseDB
        ' Shows the input form for the initial database data.
        Prg.UI.ShowEditInitDBInput()
    End Sub

    Private Sub RequestSalesRepPassword() Handles Communications.RequestSalesRepPassword
        Me.RequestSalesRepPasswordThread()
    End Sub

    Private Sub RequestSalesRepPasswordThread()
        ' Runs the prompt on its own thread so the Communications event handler returns at once.
        Dim TempThread As New Threading.Thread(AddressOf ProcessRequestSalesRepPassword)
        TempThread.Start()
    End Sub

    ''' <summary>
    ''' Repeats only when the server replies "[Wrong]" and the user chooses Yes; an empty name,
    ''' "[AlreadyLoggedIn]", an unanswered request or any other reply ends the loop, and a Nothing
    ''' result from the UI ends the program.
    ''' </summary>
    Private Sub ProcessRequestSalesRepPassword()
        Dim Redo As Boolean = False
        Dim Name As String = ""
        Dim TempList As New List(Of String)
        Do
            Redo = False
            TempList = UI.RequestSalesRepPassword()
            If Not IsNothing(TempList) Then
                Name = TempList(1)
                If Name <> "" Then
                    Dim TempAnswer As String = ""
                    Dim Answered As Boolean = False
                    ' The two fields from the UI, at index 0 and 1, are sent joined by a null
                    ' character.
                    TempAnswer = RequestClass.GetRequest("[SalesRepPassword]", TempList(0) & vbNullChar & TempList(1), Answered)
                    If Answered Then
                        If TempAnswer = "[AlreadyLoggedIn]" Then
                            MsgBox(Prg.Language.Translate("Sales Rep. already logged in."))
                        ElseIf TempAnswer = "[Wrong]" Then
                            If MsgBox(Prg.Language.Translate("Incorrect username or password, try again?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                Redo = True
                            End If
                        End If
                    End If
                End If
            Else
                End
            End If
        Loop Until Not Redo
    End Sub

    Private Sub SetSalesRepHandler(ByRef TempSalesRep As DBClasses.SalesRepClass) Handles Communications.SetSalesRep
        Prg.CurrentSalesRep = TempSalesRep
        ' The current sales rep is stored before the UI update and before access is refreshed,
        ' since UpdateAccessNormalized reads it.
        UI.SetSalesRep(TempSalesRep)
        NormalizeUpdateAccess()
    End Sub

    Private Sub SetStoreHandler(ByRef TempStore As DBClasses.StoreClass) Handles Communications.SetStore
        Prg.CurrentStore = TempStore
    End Sub

    Private Sub DBReadyHandler() Handles Communications.DBReady
        DebugDBReadyCount += 1
        ' Only the first DBReady marks the connection and starts processing.
        If DebugDBReadyCount = 1 Then
            Connected = True
            DBReadyThread()
        Else
            ' Any later DBReady is logged and the program ends immediately.
            Prg.ErrorManager.AddError("DBClass->DBReady: Ready Count is " & DebugDBReadyCount.ToString & vbNewLine & "Please restart the POS")
            End
        End If
    End Sub

    Private Sub DBDisconnectedHandler() Handles Communications.DBDisconnected
        RaiseEvent DBDisconnected()
    End Sub

    Private Sub DBReadyThread()
        ' ProcessDBReady runs on a new thread, so this handler returns without waiting for it.
        Dim TempThread As New Threading.Thread(AddressOf ProcessDBReady)
        TempThread.Start()
    End Sub

End Class
