Imports DBClasses
Imports System.Security.Cryptography


Partial Public Class fMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a preloading label, then walks the invoice index in order and preloads records. A
    ''' PreloadInvoicesYears of 0 preloads every record; any other value keeps only records whose
    ''' year is at or after a computed limit. The label is always hidden at the end, even when the
    ''' index is empty.
    ''' </summary>
    Private Sub PreloadInvoices()
        Dim i As Long
        Dim objData As SimpleDBRecordInfo
        Dim DecodedRecord As List(Of String)
        If Prg.DB.DBInvoices.Index.Count > 0 Then
            ' Label changes are marshalled through Invoke to the form's thread. They are skipped
            ' once ClosedProgram is set, because invoking on a closed form throws.
            If Not Prg.ClosedProgram Then Me.Invoke(ObjDelegate_ShowPreloadingLabel, True, Prg.Language.Translate("Preloading Invoices Data..."))
            objData = New SimpleDBRecordInfo
            i = 0
            If Prg.Settings.PreloadInvoicesYears = 0 Then
                ' ClosedProgram is rechecked on every pass, so closing the program stops
                ' preloading part way through and leaves the remaining records unloaded.
                Do While i <= Prg.DB.DBInvoices.Index.Count - 1 And Not Prg.ClosedProgram
                    Prg.DB.DBInvoices.PreloadRecord(Prg.DB.DBInvoices.Index.ElementAt(i).Key)
                    i += 1
                Loop
            Else
                Dim Limit As Integer = 0
                ' The limit counts the current year as one of the kept years. With a setting of 3
                ' and a current year Y, Limit is Y - 2, so years Y-2, Y-1 and Y are preloaded.
                Limit = Now.Year - (Prg.Settings.PreloadInvoicesYears - 1)
                Do While i <= Prg.DB.DBInvoices.Index.Count - 1 And Not Prg.ClosedProgram
                    ' The first field of the decoded QuickData is read as the record's year. Val
                    ' returns 0 for text that does not start with a number, so such records fall
                    ' below Limit and are skipped.
                    DecodedRecord = General.DecodeMessage(Prg.DB.DBInvoices.Index.ElementAt(i).Value.QuickData)
                    If Val(DecodedRecord(0)) >= Limit Then
                        Prg.DB.DBInvoices.PreloadRecord(Prg.DB.DBInvoices.Index.ElementAt(i).Key)
                    End If
                    i += 1
                Loop
            End If
        End If
        If Not Prg.ClosedProgram Then Me.Invoke(ObjDelegate_ShowPreloadingLabel, False, "")
    End Sub

    ''' <summary>
    ''' Follows the same flow as PreloadInvoices but works on the purchases index. The year filter
    ''' also reads the invoice setting PreloadInvoicesYears, so both stores are always limited to
    ''' the same number of years.
    ''' </summary>
    Private Sub PreloadPurchases()
        Dim i As Long
        Dim objData As SimpleDBRecordInfo
        Dim DecodedRecord As List(Of String)
        If Prg.DB.DBPurchases.Index.Count > 0 Then
            If Not Prg.ClosedProgram Then Me.Invoke(ObjDelegate_ShowPreloadingLabel, True, "Preloading Purchases Data...")
            objData = New SimpleDBRecordInfo
            i = 0
            If Prg.Settings.PreloadInvoicesYears = 0 Then
                ' With no year limit, the whole store is handed to PreloadAllRecords in a single
                ' call. Unlike the filtered loop below, ClosedProgram is not checked between
                ' records here.
                Prg.DB.DBPurchases.PreloadAllRecords()
            Else
                Dim Limit As Integer = 0
                Limit = Now.Year - (Prg.Settings.PreloadInvoicesYears - 1)
                Do While i <= Prg.DB.DBPurchases.Index.Count - 1 And Not Prg.ClosedProgram
                    DecodedRecord = General.DecodeMessage(Prg.DB.DBPurchases.Index.ElementAt(i).Value.QuickData)
                    If Val(DecodedRecord(0)) >= Limit Then
                        Prg.DB.DBPurchases.PreloadRecord(Prg.DB.DBPurchases.Index.ElementAt(i).Key)
                    End If
                    i += 1
                Loop
            End If
        End If
        If Not Prg.ClosedProgram Then Me.Invoke(ObjDelegate_ShowPreloadingLabel, False, "")
    End Sub

    ''' <summary>
    ''' Builds the country list from DefaultCountries.txt, where each line's first character gives
    ''' its role. A "!" line opens a new country, a "+" line adds a state and makes it that
    ''' country's default, and any other line adds a plain state. For example, the lines "!X", "+A",
    ''' "B" give country X with states A and B, with A as the default. State lines always attach to
    ''' the most recently opened country, so the file must begin with a country line. The result is
    ''' a List(Of CountryClass) returned as Object.
    ''' </summary>
    Private Function LoadDefaultCountries() As Object
        Dim Result As Object = Nothing
        Dim ListOfCountries As New List(Of CountryClass)
        Dim SourceList As New List(Of String)
        Dim TempLine As String
        Dim Country As CountryClass = Nothing
        Dim State As StateClass = Nothing
        General.LoadListFromFile(Prg.ResourcePath & "DefaultCountries.txt", SourceList, "")
        For Each TempLine In SourceList
            If TempLine.StartsWith("!") Then
                Country = New CountryClass
                Country.Name.Add(TempLine.Substring(1))
                ListOfCountries.Add(Country)
            ElseIf TempLine.StartsWith("+") Then
                State = New StateClass
                State.Name.Add(TempLine.Substring(1))
                Country.States.Add(State)
                ' If a country has several "+" lines, the last one becomes its default state.
                Country.DefaultState = State
            Else
                State = New StateClass
                State.Name.Add(TempLine)
                Country.States.Add(State)
            End If
        Next
        Result = ListOfCountries
        Return Result
    End Function

    ''' <summary>
    ''' Dispatches a server message by its first element, which is a bracketed command tag. The
    ''' whole message is traced before dispatch. Each branch removes the tag, so handlers find their
    ''' first parameter at index 0. Tags that match no Case are ignored.
    ''' </summary>
    Public Sub GotMessage(ByVal TempList As List(Of String)) Handles ClientEvent.GotMessage
        Me.Invoke(ObjDelegate_AddTrace, General.EncodeMessage(TempList))
        Select Case TempList(0)
            Case "[AccessDenied]"
                ' Not used
                TempList.RemoveAt(0)
            Case "[Connected]"
                TempList.RemoveAt(0)
                ProcessEventConnected(TempList)
            Case "[SetUID]"
                TempList.RemoveAt(0)
                ProcessEventSetUID(TempList)
            Case "[Disconnect]"
                TempList.RemoveAt(0)
                ProcessEventDisconnect()
            Case "[Test]"
                ' Debug
                TempList.RemoveAt(0)
                ProcessEventTest()
            Case "[User Message]"
                ' Server sends text to display to user
                TempList.RemoveAt(0)
                ProcessEventUserMessage(TempList)
            Case "[RequestDBConnection]"
                TempList.RemoveAt(0)
                ProcessEventRequestConnection(TempList)
            Case "[InitDBData]"
                TempList.RemoveAt(0)
                ProcessEventInitDBData(TempList)
            Case "[SalesRepPassword]"
                TempList.RemoveAt(0)
                ProcessEventSalesRepPassword(TempList)
            Case "[RequestDBUnLock]"
                TempList.RemoveAt(0)
                ProcessEventRequestDBUnLock(TempList)
            Case "[EventUserDisconnected]"
                TempList.RemoveAt(0)
                ProcessMonitorEventUserDisconnected(TempList)
            Case "[DBRequest]"
                TempList.RemoveAt(0)
                ProcessEventDBRequest(TempList)
            Case "[DBFiles]"
                TempList.RemoveAt(0)
                ProcessEventDBFiles(TempList)
            Case "[DBUpdateWebSite]"
                TempList.RemoveAt(0)
                ProcessEventRequestDBUpdateWebSite()
            Case "[DBModify]"
                TempList.RemoveAt(0)
                ProcessEventDBModify(TempList)
            Case "[DBCreateCoupons]"
                TempList.RemoveAt(0)
                ProcessEventDBCreateCoupons(TempList)
            Case "[DBTransferObjectToObject]"
                TempList.RemoveAt(0)
                ProcessEventDBTransferObjectToObject(TempList)
        End Select
    End Sub

    ''' <summary>
    ''' Runs when the connection drops. It marks the client as logged out, runs the same teardown
    ''' used when the server sends a disconnect, and then starts a reconnect on the form's thread.
    ''' </summary>
    Private Sub ServerEventDisconnected() Handles ClientEvent.Disconnected
        General.Delegates.ObjDelegate_UpdateObject(lStatus, "Text", Prg.Language.Translate("Disconnected"))
        Prg.Client.LoggedIn = False
        ProcessEventDisconnect()
        Me.Invoke(ObjDelegate_ReConnect)
    End Sub

    Private Sub ProcessEventConnected(ByRef TempList As List(Of String))
        General.Delegates.ObjDelegate_UpdateObject(lStatus, "Text", Prg.Language.Translate("Connected"))
        General.Delegates.ObjDelegate_UpdateObject(mConnect, "Text", Prg.Language.Translate("&Disconnect"))
        ' The session key is recovered by decrypting the first parameter with the connection
        ' password. LoggedIn is set only after this succeeds.
        Prg.Client.RandomKey = General.Decrypt(Prg.Client.ConnectionPassword, TempList(0))
        Prg.Client.LoggedIn = True
    End Sub

    ''' <summary>
    ''' Stores the UID the server assigned to this client. It then announces the supported functions
    ''' and subscribes to user-disconnect monitor events. Those events arrive later as
    ''' "[EventUserDisconnected]" and are handled by ProcessMonitorEventUserDisconnected.
    ''' </summary>
    Private Sub ProcessEventSetUID(ByRef TempList As List(Of String))
        Prg.Client.UID = TempList(0)
        SendSupportedFunctions()
        Prg.Client.SendValue("[Monitor]", "[EventUserDisconnected]")
    End Sub

    ''' <summary>
    ''' Disconnects the client, resets the status label and menu captions, re-enables configuration,
    ''' and reinitialises the form through Invoke.
    ''' </summary>
    Private Sub ProcessEventDisconnect()
        Prg.Client.Disconnect()
        General.Delegates.ObjDelegate_UpdateObject(lStatus, "Text", Prg.Language.Translate("Disconnected"))
        General.Delegates.ObjDelegate_UpdateObject(mConnect, "Text", Prg.Language.Translate("&Connect"))
        General.Delegates.ObjDelegate_UpdateObject(mConfigure, "Enabled", True)
        Me.Invoke(ObjDelegate_Initialise)
    End Sub

    Private Sub ProcessEventTest()
        Prg.Client.SendMessage("[TestOK]")
    End Sub

    Private Sub ProcessEventUserMessage(ByRef TempList As List(Of String))
        MsgBox(Prg.Language.Translate("Message from server") & ":" & vbCrLf & TempList(0))
    End Sub

    ''' <summary>
    ''' Handles progress from both the database file and PrivaVan. Any value shows the bar, while
    ''' 100 hides both the bar and the loading label. DoEvents lets the form repaint during long
    ''' loads.
    ''' </summary>
    Private Sub EventDBFileLoadingProgress(ByVal TempPercent As Integer) Handles DBFileEvent.LoadingPercent, PrivaVan.ProcessingPercent
        Try
            progressLoad.Value = TempPercent
            progressLoad.Visible = True
            If TempPercent = 100 Then
                progressLoad.Visible = False
                lLoading.Visible = False
            End If
            Application.DoEvents()
        Catch ex As System.Exception
            End 'Main Form was closed
        End Try
    End Sub

    Private Sub EventDBFileUpdatedRecordsHandler() Handles DBFileEvent.UpdatedRecords
        Me.Invoke(ObjDelegate_EventDBFileUpdatedRecords)
    End Sub

    ''' <summary>
    ''' Refreshes the record statistics, category list and record scrollbar. The percentages are
    ''' ratios of the total record count; for example, 200 records with 10 deleted gives 0.05, shown
    ''' as "5.00%". The TR &gt; 0 guard avoids dividing by zero when the file is empty.
    ''' </summary>
    Private Sub EventDBFileUpdatedRecords()
        Dim TempValueD As Single = 0
        Dim TempValueU As Single = 0
        Dim TR As Integer = 0
        Dim TV As Integer = 0
        Dim TU As Integer = 0

        TR = Prg.DB.DBFile.TotalRecords
        TV = Prg.DB.DBFile.TotalDeletedRecords
        TU = Prg.DB.DBFile.TotalUnoptimizedRecords

        TempValueD = If(TR > 0, TV / TR, 0)
        TempValueU = If(TR > 0, TU / TR, 0)

        lTotalRecords.Text = Prg.Language.Translate("Total Records") & ": " & TR.ToString
        lDeletedRecords.Text = Prg.Language.Translate("Deleted Records") & ": " & TV.ToString & " (" & Format(TempValueD, "##0.00%") & ")"
        lUnoptimizedRecords.Text = Prg.Language.Translate("Fragmented Records") & ": " & TU.ToString & " (" & Format(TempValueU, "##0.00%") & ")"
        listCategories.DataSource = Prg.DB.DBFile.GetClasses()
        ' A scrollbar can only reach Maximum - LargeChange + 1. Adding LargeChange - 1 to the
        ' total therefore lets the last record, TR, be selected.
        hscrollRecords.Maximum = TR + (hscrollRecords.LargeChange - 1)
        If TR > 0 Then
            ' When records exist they are numbered from 1, so the scrollbar starts at 1 and the
            ' current position is shown straight away.
            hscrollRecords.Minimum = 1
            ShowRecord(hscrollRecords.Value)
            tRecordNo.Enabled = True
        Else
            hscrollRecords.Minimum = 0
            tRecordNo.Enabled = False
        End If
        ' The date button stays usable only while a line of record data is selected.
        tsShowDate.Enabled = (listRecordData.SelectedIndex > -1)
    End Sub

    Private Sub ProcessEventGetSalesRepList(ByRef TempList As List(Of String))
        Prg.ErrorManager.AddError("fMain: Implement ProcessEventGetSalesRepList")
    End Sub

    ''' <summary>
    ''' Reads the requesting UID from the first parameter and a password from the second. Both are
    ''' passed to the unlock handler on the form's thread.
    ''' </summary>
    Private Sub ProcessEventRequestDBUnLock(ByRef TempList As List(Of String))
        Dim TempUID As String
        Dim TempPassword As String
        TempUID = TempList(0)
        TempPassword = TempList(1)
        Me.Invoke(ObjDelegate_ProcessDBUnLockRequestDelegate, TempUID, TempPassword)
    End Sub

    ''' <summary>
    ''' Handles a client asking to use the database. If no business exists yet, it builds a default
    ''' business graph and sends it serialized to the requester as "[InitialiseDB]".
    ''' ProcessEventInitDBData stores a business sent back with "[InitDBData]". Otherwise the
    ''' requester is registered as a new user and asked for a sales rep password, or told it is
    ''' already connected. DebugStep records progress so the logged error names the step that
    ''' failed.
    ''' </summary>
    Private Sub ProcessEventRequestConnection(ByRef TempList As List(Of String))
        DebugRoutine = "ProcessEventRequestConnection"
        DebugStep = ""
        Try
            If IsNothing(Prg.DB.Business) Then
                ' Database is new
                DebugStep = "LoadDefaultCountries()"
                Dim DefaultCountries As Object = LoadDefaultCountries()

                DebugStep = "PrepareDB"
                Dim B As New BusinessClass
                Dim S As New StoreClass
                Dim SR As New SalesRepClass
                Dim P As New PersonClass
                Dim A As New AddressClass
                Dim WS As New WebSiteClass
                Dim BP As New BusinessPreferencesClass
                Dim SG As New ShippingGridClass
                Dim TC As TongueClass

                WS.MaxProductsPerPage = 50
                WS.ThumbnailMaxWidth = 150
                WS.ThumbnailMaxHeight = 150

                TC = New TongueClass With {.Name = "English"}

                ' DefaultCountries is typed Object, so each element is iterated late-bound and
                ' cast to CountryClass.
                For Each CC As CountryClass In DefaultCountries
                    B.Countries.Add(CC)
                Next
                B.Preferences = BP
                B.ShippingGrid = SG
                B.Tongues.Add(TC)
                B.Stores.Add(S)
                B.SalesReps.Add(SR)
                ' The store, sales rep and person are linked in both directions. The rep "Admin"
                ' has "All" access and is the only rep of the only store.
                SR.Stores.Add(S)
                B.Persons.Add(P)
                S.SalesReps.Add(SR)
                SR.Person = P
                SR.ID = "Admin"
                P.SalesRep = SR
                SR.Access.Add("All")
                S.Address = A
                B.WebSite = WS

                DebugStep = "Serialize(Business)"
                Dim TempMessage As String = General.Serialize(B, True)

                DebugStep = "SendValueToClient"
                Prg.Client.SendValueTo(TempList(0), "[InitialiseDB]", TempMessage)
            Else
                Dim TempUser As DBUserClass = Nothing
                DebugStep = "Find user"
                ' The user is looked up by the name in the first parameter. A new entry has no
                ' store or sales rep until the password step completes.
                Dim Finder As New PredicatesClass With {.PredicateFindString = TempList(0)}
                TempUser = Prg.DB.DBUsers.Find(AddressOf Finder.DBUserClassFindByName)
                DebugStep = "Verify user"
                If IsNothing(TempUser) Then
                    DebugStep = "New user"
                    TempUser = New DBUserClass(Prg.Client)
                    DebugStep = "TempDBUser.Name"
                    TempUser.Name = TempList(0)
                    DebugStep = "TempDBUser.CurrentStore"
                    TempUser.CurrentStore = Nothing
                    DebugStep = "TempDBUser.SalesRep"
                    TempUser.SalesRep = Nothing
                    DebugStep = "DBUsers.Add"
                    Prg.DB.DBUsers.Add(TempUser)
                    DebugStep = "SendMessageTo new user"
                    Prg.Client.SendMessageTo(TempList(0), "[RequestSalesRepPassword]")
                Else
                    DebugStep = "SendMessageTo user"
                    Prg.Client.SendValueTo(TempList(0), "[User Message]", Prg.Language.Translate("User already connected:") & vbCrLf & TempUser.Name)
                End If
            End If
            DebugStep = "Exited"
        Catch ex As System.Exception
            Prg.ErrorManager.AddError("fMain->ProcessEventRequestConnection: " & DebugStep & ": " & ex.Message & " " & General.EncodeMessage(TempList))
        End Try
    End Sub

    ''' <summary>
    ''' Checks the password in the second parameter for the user named in the first, on the form's
    ''' thread. It sends either a logged-in or a password-error reply. Names with no matching user
    ''' get no reply.
    ''' </summary>
    Private Sub ProcessEventSalesRepPassword(ByRef TempList As List(Of String))
        Dim TempDBUser As DBUserClass = Prg.DB.FindDBUserByName(TempList(0))
        If IsNothing(TempDBUser) = False Then
            If Me.Invoke(ObjDelegate_VerifyDBUserPasswordDelegate, TempList(0), TempList(1)) Then
                Prg.DB.Comm.SendLoggedInOK(TempDBUser)
            Else
                Prg.DB.Comm.SendPasswordError(TempDBUser)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores a serialized business as the new database, but only while none exists. The first
    ''' parameter names the sending user and is removed so the serialized data sits at index 0.
    ''' Every referenced object is marked modified and registered before SaveDB, so the whole graph
    ''' is written.
    ''' </summary>
    Private Sub ProcessEventInitDBData(ByRef TempList As List(Of String))
        Dim GetCodes As List(Of String) = New List(Of String)
        Dim TempUser As String = TempList(0)
        TempList.RemoveAt(0)
        If IsNothing(Prg.DB.Business) Then
            Prg.DB.Business = General.DeSerialize(TempList(0), True)
            Dim UIDS As New List(Of Object)
            UIDS = Prg.DB.Business.GetAllReferencedObjects()
            For Each Obj In UIDS
                DBFileClass.AddModifiedObject(Obj)
                Obj.Modified = True
            Next
            Prg.DB.Business.Modified = True
            DBFileClass.AddModifiedObject(Prg.DB.Business)
            Prg.DB.SaveDB(True)

            Dim TempDBUser As DBUserClass = Nothing
            TempDBUser = New DBUserClass(Prg.Client)
            TempDBUser.Name = TempUser
            Dim UID_Business As Integer = Prg.DB.Business.UID
            ' These index-0 lookups expect the graph shape built in ProcessEventRequestConnection:
            ' one store with one sales rep and person, an address, a website and one tongue.
            Dim UID_Store As Integer = Prg.DB.Business.Stores(0).UID
            Dim UID_SalesRep As Integer = Prg.DB.Business.Stores(0).SalesReps(0).UID
            Dim UID_Person As Integer = Prg.DB.Business.Stores(0).SalesReps(0).Person.UID
            Dim UID_Address As Integer = Prg.DB.Business.Stores(0).Address.UID
            Dim UID_WebSite As Integer = Prg.DB.Business.WebSite.UID
            Dim UID_Tongue As Integer = Prg.DB.Business.Tongues(0).UID

            Dim SaveTime As Long
            ' Each command record lists the collection name, the child UID and the parent UID.
            ' Links that were made in both directions are recorded twice, once from each side.
            Prg.DB.DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.AddObject, New String() {"Stores", UID_Store.ToString, UID_Business.ToString}, True)
            Prg.DB.DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.AddObject, New String() {"SalesReps", UID_SalesRep.ToString, UID_Store.ToString}, True)
            Prg.DB.DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.AddObject, New String() {"SalesReps", UID_SalesRep.ToString, UID_Business.ToString}, True)
            Prg.DB.DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.AddObject, New String() {"Stores", UID_Store.ToString, UID_SalesRep.ToString}, True)
            Prg.DB.DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.AddObject, New String() {"Persons", UID_Person.ToString, UID_Business.ToString}, True)
            Prg.DB.DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.AddObject, New String() {"Tongues", UID_Tongue.ToString, UID_Business.ToString}, True)
            For Each Ctry As CountryClass In Prg.DB.Business.Countries
                Prg.DB.DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.AddObject, New String() {"Countries", Ctry.UID.ToString, UID_Business.ToString}, True)
                For Each State As StateClass In Ctry.States
                    Prg.DB.DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.AddObject, New String() {"States", State.UID.ToString, Ctry.UID.ToString}, True)
                Next
            Next
            ' The database is reopened after the records are saved. The user is then registered
            ' and asked for a sales rep password, the same step a new user takes in
            ' ProcessEventRequestConnection.
            OpenDatabase()

            TempDBUser = New DBUserClass(Prg.Client)
            TempDBUser.Name = TempUser
            Prg.DB.DBUsers.Add(TempDBUser)
            Prg.Client.SendMessageTo(TempUser, "[RequestSalesRepPassword]")
        Else
            Prg.Client.SendValueTo(TempUser, "[User Message]", Prg.Language.Translate("Database already initialised."))
        End If
    End Sub

    Private Sub ProcessMonitorEventUserDisconnected(ByRef TempList As List(Of String))
        ' The second parameter identifies the disconnected user to remove.
        Me.Invoke(ObjDelegate_RemoveDBUserDelegate, TempList(1))
    End Sub

    ''' <summary>
    ''' Takes the UID, codes and tab from the first three parameters and hands them to the request
    ''' handler on the form's thread. Failures are logged with the requesting UID.
    ''' </summary>
    Private Sub ProcessEventDBRequest(ByRef TempList As List(Of String))
        Dim UID As String = TempList(0)
        Dim TempCodes As String = TempList(1)
        Dim TempTab As String = TempList(2)
        Try
            Me.Invoke(ObjDelegate_ProcessRequestDBDataDelegate, UID, TempCodes, TempTab)
        Catch ex As Exception
            Prg.ErrorManager.AddError("fMain->ProcessEventDBRequest: " & UID & ": " & ex.Message)
        End Try
    End Sub

End Class
