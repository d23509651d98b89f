''' <summary>
''' Acts as the in-memory database front end: it holds the loaded Business object graph, the
''' connected DBUsers and their item locks, and the factories and edit operations that change the
''' graph. Objects are found by WorkUID strings in the shared DBFileClass.AllObjects table and
''' linked to parents through ParentWorkUIDs, which the remove paths treat as a reference count.
''' Most edits end the same way: flag the object Modified, register it with DBFileClass, call SaveDB
''' and often write a command record through DBFile. ModifyObject and ModifyDBRecord accept a user
''' only when it holds a lock from Lock, while Nothing as the user skips that check. DBFile must be
''' assigned and LoadDB run before any code that touches Business.
''' </summary>
Public Class DBClass
    ''' <summary>
    ''' Shared by every DBClass instance, this list mirrors the locks held in each DBUser's own
    ''' Locks list; AddLock, Unlock and DBUserDisconnected keep both sides in step, and FindLock
    ''' searches only this list.
    ''' </summary>
    Public Shared AllLocks As New List(Of DBLockClass)
    ''' <summary>
    ''' Root of the loaded object graph, replaced as a whole by LoadDB; it stays Nothing until then,
    ''' so factories that read Business.Preferences or the ID counters cannot run before loading.
    ''' </summary>
    Public Business As DBClasses.BusinessClass = Nothing
    Public DBFile As DBFileClass = Nothing
    ''' <summary>
    ''' Connected users; code that walks this list takes SyncLock on the list itself, as the Client
    ''' setter and DBUserDisconnected do, and lookups by name go through FindDBUserByName.
    ''' </summary>
    Public DBUsers As New List(Of RenleTra.DBUserClass)
    Private _Client As ClientClass = Nothing
    ''' <summary>
    ''' Setting the client passes the same instance to Comm and to every connected user, so all of
    ''' them share one ClientClass; the user list is locked while it is walked so a disconnect
    ''' cannot change it mid-loop.
    ''' </summary>
    Public Property Client() As ClientClass
        Get
            Return _Client
        End Get
        Set(ByVal value As ClientClass)
            _Client = value
            Comm.Client = value

            SyncLock DBUsers
                Dim TempDBUser As DBUserClass
                For Each TempDBUser In DBUsers
                    TempDBUser.Client = value
                Next
            End SyncLock
        End Set
    End Property
    ''' <summary>
    ''' Outgoing event channel; the constructor points its DB back at this instance, and the edit
    ''' methods call its Send...Event methods once the change has been saved.
    ''' </summary>
    Public Comm As New DBCommunicationsClass
    ''' <summary>
    ''' Serializes GetNewFileName so two threads scanning the Files folders at once cannot settle on
    ''' the same free name.
    ''' </summary>
    Private GetNewFileNameLock As New Object
    ''' <summary>
    ''' Upper bound used by GetNewFileName: a numbered sub-folder already holding this many files or
    ''' more is skipped and the next number is tried.
    ''' </summary>
    Public MaxFilesPerDirectory As Integer = 1000
    Private WebUpdater As New WebUpdaterClass
    ''' <summary>
    ''' One integrity report form kept for the object's lifetime; CheckIntegrity appends to its list
    ''' instead of opening a new window on each run.
    ''' </summary>
    Private fIntegrity As New fIntegrityReport

#Region "Simple Databases"
    'DataBases that store only one item per entry
    Public DBInvoices As New SimpleDBClass
    Public DBSearchInvoices As New InvoiceSearchClass
    Public DBSearchPurchases As New PurchasesSearchClass
    Public DBPurchases As New SimpleDBClass

    Public WebStats As New WebStatsClass

    ''' <summary>
    ''' These four helpers are created in the constructor with their DB set back to this instance,
    ''' which is how they reach Business and the simple databases.
    ''' </summary>
    Public InvoicesData As InvoicesDataClass
    Public ReportsData As ReportsDataClass
    Public PurchasesData As PurchasesDataClass
    Public WebOrdersData As WebOrdersDataClass
#End Region

    ''' <summary>
    ''' Each helper gets its back-reference before it is published in its field, and Comm is wired
    ''' last; nothing here touches Business or DBFile, which are assigned later by the caller.
    ''' </summary>
    Public Sub New()
#Region "InvoicesData"
        Dim TempInvoicesData As New InvoicesDataClass
        TempInvoicesData.DB = Me
        InvoicesData = TempInvoicesData
#End Region

#Region "ReportsData"
        Dim TempReportsData As New ReportsDataClass
        TempReportsData.DB = Me
        ReportsData = TempReportsData
#End Region

#Region "PurchasesData"
        Dim TempPurchasesData As New PurchasesDataClass
        TempPurchasesData.DB = Me
        PurchasesData = TempPurchasesData
#End Region

#Region "WebOrdersData"
        Dim TempWebOrdersData As New WebOrdersDataClass
        TempWebOrdersData.DB = Me
        WebOrdersData = TempWebOrdersData
#End Region

        Comm.DB = Me

        ' These names go into the Shared DBFileClass.ExcludedProperties collection, so the setting
        ' applies process-wide and not only to this instance; WorkUID and ParentWorkUIDs are also
        ' maintained by hand in this class when objects are copied or linked.
        DBFileClass.ExcludedProperties.Add("WorkUID")
        DBFileClass.ExcludedProperties.Add("ParentWorkUIDs")
        DBFileClass.ExcludedProperties.Add("History")
        DBFileClass.ExcludedProperties.Add("MonitorHistory")
    End Sub

    Enum eRemoveMode
        Simple
        RemoveFromAllParents
    End Enum

    ''' <summary>
    ''' Records the lock in both places that must agree: the owner's list, which Unlock and HasLock
    ''' read, and the shared AllLocks list, which FindLock reads; Lock checks FindLock first so
    ''' that, through that path, an item is not locked twice.
    ''' </summary>
    Private Sub AddLock(ByRef TempDBUser As DBUserClass, ByVal TempItem As String)
        Dim TempLock As New DBLockClass
        TempLock.LockOwner = TempDBUser
        TempLock.LockedItem = TempItem
        TempDBUser.AddLock(TempLock)
        AllLocks.Add(TempLock)
    End Sub

    ''' <summary>
    ''' Runs DBIntegrityClass over the current Business and shows the report form only when at least
    ''' one message is new; messages already listed are not added again, so repeating the check with
    ''' unchanged problems stays silent.
    ''' </summary>
    Public Sub CheckIntegrity()
        Dim TempIntegrity As New DBIntegrityClass
        Dim TempResults As List(Of String) = TempIntegrity.CheckIntegrity(Business)
        If TempResults.Count > 0 Then
            Dim TempCounter As Integer
            Dim TempRaiseForm As Boolean = False

            For TempCounter = 0 To TempResults.Count - 1
                ' Contains compares the message text, so identical messages from different runs
                ' count as a single entry in the list.
                If fIntegrity.listReport.Items.Contains(TempResults(TempCounter)) = False Then
                    fIntegrity.listReport.Items.Add(TempResults(TempCounter))
                    TempRaiseForm = True
                End If
            Next
            If TempRaiseForm = True Then
                fIntegrity.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inserts -thumb before the last dot, matching the names SaveNewFile and ModifyFile write:
    ''' photo.jpg gives photo-thumb.jpg and a.b.png gives a.b-thumb.png. A name with no dot makes
    ''' LastIndexOf return -1 and the second Substring throw.
    ''' </summary>
    Public Function GetThumbnailFileName(ByVal TempFileName As String) As String
        Dim TempExtension As String
        Dim TempFileNameNoExtension As String
        Dim TempThumbnailFileName As String = ""

        TempExtension = TempFileName.Substring(TempFileName.LastIndexOf(".") + 1)
        ' LastIndexOf is used so that only the final extension is split off, leaving any earlier
        ' dots in the name in the part that keeps the -thumb suffix.
        TempFileNameNoExtension = TempFileName.Substring(0, TempFileName.LastIndexOf("."))
        TempThumbnailFileName = TempFileNameNoExtension & "-thumb." & TempExtension

        Return TempThumbnailFileName
    End Function
    ''' <summary>
    ''' Delegates to the WebUpdater created with this object, passing the picture flag through
    ''' unchanged.
    ''' </summary>
    Public Sub UpdateWebSite(Optional ByVal TempIgnorePictures As Boolean = False)
        WebUpdater.UpdateWebSite(TempIgnorePictures)
    End Sub
    ''' <summary>
    ''' DBFile must be assigned first. The Boolean returned is the flag DBFileClass.LoadDB sets
    ''' through its ByRef argument, while Business is replaced by whatever object it returns, even
    ''' when the flag stays False; TempDataUpdate is forwarded by reference, so the caller sees any
    ''' change the loader makes to it.
    ''' </summary>
    Public Function LoadDB(Optional ByRef TempDataUpdate As Collection = Nothing) As Boolean
        Dim TempDatabaseLoaded As Boolean = False
        Business = DBFile.LoadDB(TempDataUpdate, TempDatabaseLoaded)
        Return TempDatabaseLoaded
    End Function
    Public Sub UpdateDB()
        DBFile.UpdateDB()
    End Sub
    ''' <summary>
    ''' Writes the Business graph through DBFile; many edit methods here end by calling this, and
    ''' the optional flag is forwarded as DBFileClass.SaveDB's second argument.
    ''' </summary>
    Public Sub SaveDB(Optional ByVal TempRaiseEventUpdatedRecords As Boolean = True)
        DBFile.SaveDB(Business, TempRaiseEventUpdatedRecords)
    End Sub
    Public Sub CleanDB()
        DBFile.CleanDB(Business)
    End Sub
    ''' <summary>
    ''' True only when a connected user with that name exists and LoginWithPassword has set its
    ''' LoggedIn flag; an unknown name gives False instead of an error.
    ''' </summary>
    Public Function IsUserLoggedIn(ByVal TempUserName As String) As Boolean
        Dim TempLoginSuccessful As Boolean = False
        Dim TempDBUser As RenleTra.DBUserClass = Nothing

        TempDBUser = Nothing
        TempDBUser = FindDBUserByName(TempUserName)

        If IsNothing(TempDBUser) = False Then
            If TempDBUser.LoggedIn = True Then
                TempLoginSuccessful = True
            End If
        End If
        Return TempLoginSuccessful
    End Function
    ''' <summary>
    ''' TempUserName selects the connection's DBUser, while the sales rep is chosen by the name
    ''' inside TempLoginInfo, so the two names can differ. On success the rep is bound to that user
    ''' and LoggedIn is set, which Unlock and IsUserLoggedIn depend on; any failure leaves the user
    ''' unchanged and returns False.
    ''' </summary>
    Public Function LoginWithPassword(ByVal TempUserName As String, ByVal TempLoginInfo As String) As Boolean
        Dim TempLoginSuccessful As Boolean = False
        Dim TempDBUser As RenleTra.DBUserClass = Nothing

        TempDBUser = Nothing
        TempDBUser = FindDBUserByName(TempUserName)

        If IsNothing(TempDBUser) = False Then
            Dim TempNameReceived As String = ""
            Dim TempPasswordReceived As String = ""

            ' TempLoginInfo is the name, a Chr(0) separator, then the password: rep1 & Chr(0) & pw
            ' splits into rep1 and pw. Without any Chr(0) IndexOf returns -1 and Substring throws;
            ' only the first Chr(0) splits, so the password part may contain further ones.
            TempNameReceived = TempLoginInfo.Substring(0, TempLoginInfo.IndexOf(Chr(0)))
            TempPasswordReceived = TempLoginInfo.Substring(TempNameReceived.Length + 1)

            Dim TempSalesRep As DBClasses.SalesRepClass = Nothing
            Dim TempSalesRep2 As DBClasses.SalesRepClass = Nothing

            ' The ID match ignores case by lowering both sides, and the loop does not stop early,
            ' so if two reps share an ID the later one in SalesReps is used. It reads
            ' Prg.DB.Business rather than this instance's Business field.
            For Each TempSalesRep2 In Prg.DB.Business.SalesReps
                If TempSalesRep2.ID.ToLower = TempNameReceived.ToLower Then
                    TempSalesRep = TempSalesRep2
                End If
            Next

            If IsNothing(TempSalesRep) = False Then
                ' The password test is plain string equality, so unlike the name it is
                ' case-sensitive.
                If TempSalesRep.Password = TempPasswordReceived Then
                    TempDBUser.SalesRep = TempSalesRep
                    TempDBUser.LoggedIn = True
                    TempLoginSuccessful = True
                End If
            End If
        End If

        Return TempLoginSuccessful
    End Function
    ''' <summary>
    ''' PredicatesClass carries the search string because List.Find takes a one-argument predicate;
    ''' the matching rule lives in DBUserClassFindByName. Returns the first match or Nothing, and
    ''' takes no lock on DBUsers.
    ''' </summary>
    Public Function FindDBUserByName(ByVal TempName As String) As DBUserClass
        Dim TempPredicate As New PredicatesClass
        Dim ToReturn As RenleTra.DBUserClass = Nothing

        TempPredicate.PredicateFindString = TempName
        ToReturn = DBUsers.Find(AddressOf TempPredicate.DBUserClassFindByName)

        Return ToReturn
    End Function
    Public Sub DBUserDisconnected(ByRef TempDBUser As DBUserClass)
        'This sub is called by the ClientClass to indicate that the user has disconnected
        'It removes the user and all locks from the database.
        SyncLock DBUsers
            ' Locks are taken in the order DBUsers, AllLocks, then the user's Locks; code that
            ' needs more than one of these must take them in this same order, or two threads can
            ' deadlock.
            SyncLock AllLocks
                SyncLock TempDBUser.Locks
                    Dim TempLock As DBLockClass
                    ' Each of the user's locks is removed from the shared list before the user's
                    ' own list is cleared, so no AllLocks entry is left pointing at a departed
                    ' owner; the user is dropped from Prg.DB.DBUsers last.
                    For Each TempLock In TempDBUser.Locks
                        AllLocks.Remove(TempLock)
                    Next
                    TempDBUser.ClearLocks()
                    Prg.DB.DBUsers.Remove(TempDBUser)
                End SyncLock
            End SyncLock
        End SyncLock
    End Sub
    ''' <summary>
    ''' Finds the user with the same predicate as FindDBUserByName and does nothing when no user has
    ''' that name, so a repeated disconnect for the same name is a no-op.
    ''' </summary>
    Public Sub DBUserDisconnected(ByRef TempDBUserName As String)
        Dim TempDBUser As RenleTra.DBUserClass = Nothing
        Dim TempPredicate As New PredicatesClass

        TempPredicate.PredicateFindString = TempDBUserName
        TempDBUser = Prg.DB.DBUsers.Find(AddressOf TempPredicate.DBUserClassFindByName)
        If IsNothing(TempDBUser) = False Then
            DBUserDisconnected(TempDBUser)
        End If
    End Sub
    ''' <summary>
    ''' DBCommandRecordClass is built here directly, ahead of the DBClasses lookup; every other name
    ''' goes to DBClasses.GetNewInstanceOf, so what an unknown name produces depends on that method.
    ''' </summary>
    Public Function GetNewInstance(ByVal TempClassName As String) As Object
        'This function will create a new instance of the passed class name
        Dim ToReturn As Object
        Dim TempSelect As String = TempClassName

        Select Case TempSelect
            Case "DBCommandRecordClass"
                Return New DBCommandRecordClass
        End Select

        ToReturn = Nothing

        ToReturn = DBClasses.DBClasses.GetNewInstanceOf(TempClassName)

        Return ToReturn
    End Function
    ''' <summary>
    ''' Linear scan of the shared AllLocks under its lock, matching LockedItem by exact string; if
    ''' several locks name the item the last one wins, and Nothing means the item is free.
    ''' </summary>
    Public Function FindLock(ByVal TempLockName As String) As DBLockClass
        Dim ToReturn As DBLockClass = Nothing

        SyncLock AllLocks
            Dim TempLock As DBLockClass
            For Each TempLock In AllLocks
                If TempLock.LockedItem = TempLockName Then
                    ToReturn = TempLock
                End If
            Next
        End SyncLock

        Return ToReturn
    End Function
    ''' <summary>
    ''' Succeeds only when no user at all holds a lock on the item, so a user asking again for an
    ''' item it already holds also gets False. Items are compared as strings, so callers must use
    ''' one format, such as the WorkUID's ToString used by TransferObjectToObject and
    ''' RemoveObjectFromObject when unlocking.
    ''' </summary>
    Public Function Lock(ByRef TempDBUser As DBUserClass, ByVal TempItemToLock As String) As Boolean

        Dim LockSucceded As Boolean = False
        If IsNothing(FindLock(TempItemToLock)) Then
            AddLock(TempDBUser, TempItemToLock)
            LockSucceded = True
        Else
            LockSucceded = False
        End If

        Return LockSucceded

    End Function
    ''' <summary>
    ''' Resolves the name with FindDBUserByName; an unknown name yields Nothing, which the other
    ''' overload ignores.
    ''' </summary>
    Public Sub Unlock(ByRef TempDBUserName As String, ByVal TempItemToUnLock As String)
        Dim TempDBUser As DBUserClass = Nothing

        TempDBUser = FindDBUserByName(TempDBUserName)

        Unlock(TempDBUser, TempItemToUnLock)

    End Sub
    ''' <summary>
    ''' Only a logged-in user can release locks, and only ones it owns; asking to unlock an item it
    ''' does not hold changes nothing. The lock is taken out of both the user's list and AllLocks,
    ''' the pair AddLock filled.
    ''' </summary>
    Public Sub Unlock(ByRef TempDBUser As DBUserClass, ByVal TempItemToUnLock As String)

        If Not IsNothing(TempDBUser) Then
            If TempDBUser.LoggedIn = True Then
                Dim LockFound As DBLockClass = Nothing

                Dim SearchedLock As DBLockClass
                For Each SearchedLock In TempDBUser.Locks
                    If SearchedLock.LockedItem = TempItemToUnLock Then
                        LockFound = SearchedLock
                    End If
                Next
                If IsNothing(LockFound) = False Then
                    TempDBUser.Locks.Remove(LockFound)
                    RenleTra.DBClass.AllLocks.Remove(LockFound)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Batch allocation is left to DBClasses.GetNewWorkUIDs; the parameterless overload below asks
    ''' for one and returns element 0, and every GetNew factory here calls that overload when handed
    ''' a WorkUID of 0.
    ''' </summary>
    Public Function GetNewWorkUIDs(ByVal TempQuantityRequested As Integer) As List(Of Long)
        Dim ToReturn As List(Of Long) = DBClasses.DBClasses.GetNewWorkUIDs(TempQuantityRequested)
        Return ToReturn
    End Function
    Public Function GetNewWorkUIDs() As Long
        Dim ToReturn As List(Of Long) = DBClasses.DBClasses.GetNewWorkUIDs(1)

        Return ToReturn(0)
    End Function

#Region "Template Packs"
    ''' <summary>
    ''' Reads a template pack, stored as a serialized dictionary, and returns its Preview entry as a
    ''' bitmap, or Nothing when the pack has no Preview entry. The bytes are written to a temporary
    ''' .jpg because the Bitmap is loaded from a path here.
    ''' </summary>
    Function GetTemplatePackPicture(ByVal TempFileName As String) As Drawing.Bitmap

        Dim ToReturn As Drawing.Bitmap = Nothing
        Dim TempData As String = ""

        TempData = General.LoadBinaryFile(TempFileName)

        Dim TempItems As Dictionary(Of String, Object) = General.DeSerialize(TempData, True)

        If TempItems.ContainsKey("Preview") Then
            Dim TempPreview As String = TempItems("Preview")
            ' GetTempFileName only supplies a unique base path; the image goes to that path with
            ' .jpg appended, and that .jpg file is the one deleted below.
            Dim TempFolder As String = My.Computer.FileSystem.GetTempFileName

            General.SaveBinaryFile(TempFolder & ".jpg", TempPreview, False)

            ' The image is copied into a new Bitmap and the file-backed one disposed before the
            ' delete, because GDI+ keeps a bitmap's source file open for as long as that bitmap
            ' lives.
            Dim TempBitmap As New Bitmap(TempFolder & ".jpg")
            ToReturn = New Bitmap(TempBitmap)
            TempBitmap.Dispose() : TempBitmap = Nothing
            System.IO.File.Delete(TempFolder & ".jpg")
        End If

        Return ToReturn

    End Function
    ''' <summary>
    ''' Applies a template pack: it replaces Business.WebSite.Templates with the pack's templates,
    ''' re-ordered to match the business's languages, then writes every packed file into the web
    ''' files folder. Only pack version 1 is understood; any other version shows a message box and
    ''' changes nothing. FillHTMLFilesData decides whether business placeholders in .htm and .html
    ''' files are filled before saving.
    ''' </summary>
    Sub LoadTemplatePack(ByVal TempFileName As String, ByVal FillHTMLFilesData As Boolean)

        Dim TempFileData As String = ""
        TempFileData = General.LoadBinaryFile(TempFileName)

        Dim TempTemplatePack As Dictionary(Of String, Object) = General.DeSerialize(TempFileData, True)

        Dim TempVersion As Integer = -1
        Dim TempKeyPair As New Dictionary(Of String, String)
        Dim TempLanguages As New List(Of String)
        Dim TempWebHtmlTemplates As New List(Of String)

        ' Version must be present in the pack; a missing key makes the dictionary indexer throw
        ' before any template is changed.
        TempVersion = TempTemplatePack("Version")

        Select Case TempVersion
            Case Is = 1
                ' Files maps a path relative to WebFilesPath to that file's contents; Languages
                ' lists the pack's languages in the order each template's Template list uses; the
                ' templates themselves are stored as serialized strings.
                TempKeyPair = TempTemplatePack("Files")
                TempLanguages = TempTemplatePack("Languages")
                TempWebHtmlTemplates = TempTemplatePack("Business.WebSite.Templates")
                Dim TempSavedWebTemplates As New List(Of DBClasses.WebHtmlTemplateClass)

                Dim TempTemplateXML As String
                For Each TempTemplateXML In TempWebHtmlTemplates
                    Dim TempSavedTemplate As DBClasses.WebHtmlTemplateClass = General.LoadObjectFromString(TempTemplateXML)
                    TempSavedWebTemplates.Add(TempSavedTemplate)
                Next

                Dim TempHTMLPerLanguage As New Dictionary(Of String, List(Of String))
                Dim TempLanguageCount As Integer = 0

                Dim TempLanguage As String
                Dim TempSingleTemplate As DBClasses.WebHtmlTemplateClass

                ' Builds, for each pack language name, the list of every template's HTML at that
                ' language's position. With pack languages English and French and a template
                ' holding E and F, English maps to E and French to F; the pick at each position
                ' goes through General.GetStringListItemWithZeroFallBack.
                For Each TempLanguage In TempLanguages
                    Dim TempHTMLTemplates As New List(Of String)

                    For Each TempSingleTemplate In TempSavedWebTemplates
                        TempHTMLTemplates.Add(General.GetStringListItemWithZeroFallBack(TempSingleTemplate.Template, TempLanguageCount))
                    Next
                    TempHTMLPerLanguage.Add(TempLanguage, TempHTMLTemplates)
                    TempLanguageCount += 1
                Next
                ' The templates are emptied so they can be refilled below in the order of the
                ' business's own Tongues.
                For Each TempSingleTemplate In TempSavedWebTemplates
                    TempSingleTemplate.Template.Clear()
                Next

                Dim TempCounter As Integer
                Dim TempTongue As DBClasses.TongueClass
                ' For each business tongue, its pack HTML is appended to every template, so
                ' Template index i lines up with Tongues(i). A tongue whose Name is not among the
                ' pack's languages makes the dictionary lookup throw. Example: a pack with English
                ' and French and a business with only French leaves each template with its French
                ' HTML alone.
                For TempCounter = 0 To Prg.DB.Business.Tongues.Count - 1
                    TempTongue = Prg.DB.Business.Tongues(TempCounter)
                    Dim TempWebTemplateNumber As Integer
                    For TempWebTemplateNumber = 0 To TempSavedWebTemplates.Count - 1
                        TempSavedWebTemplates(TempWebTemplateNumber).Template.Add(TempHTMLPerLanguage(TempTongue.Name)(TempWebTemplateNumber))
                    Next
                Next
                ' When the business has no tongues nothing was appended, so every template takes
                ' the first pack language's HTML; this reads index 0, so the pack must hold at
                ' least one template.
                If TempSavedWebTemplates(0).Template.Count = 0 Then
                    Dim TempWebTemplateNumber As Integer
                    For TempWebTemplateNumber = 0 To TempSavedWebTemplates.Count - 1
                        TempSavedWebTemplates(TempWebTemplateNumber).Template.Add(TempHTMLPerLanguage(TempLanguages(0))(TempWebTemplateNumber))
                    Next
                End If


                ' With two or more languages, a second entry identical to the first is dropped;
                ' only indexes 0 and 1 are compared, so later duplicates stay.
                If TempSavedWebTemplates(0).Template.Count > 1 Then
                    For Each TempSavedWebTemplate As DBClasses.WebHtmlTemplateClass In TempSavedWebTemplates
                        If TempSavedWebTemplate.Template(0) = TempSavedWebTemplate.Template(1) Then
                            TempSavedWebTemplate.Template.RemoveAt(1)
                        End If
                    Next
                End If

                ' The whole list is replaced rather than merged, so the templates the business had
                ' before are gone after this assignment.
                Prg.DB.Business.WebSite.Templates = TempSavedWebTemplates

                Dim TempFile As KeyValuePair(Of String, String)

                For Each TempFile In TempKeyPair
                    Dim TempFileContents As String = TempFile.Value
                    If FillHTMLFilesData = True Then
                        ' Placeholders are replaced only in files whose key ends with .htm or
                        ' .html, ignoring case; all other files are saved with their contents
                        ' unchanged.
                        If TempFile.Key.ToLower.EndsWith(".htm") Or TempFile.Key.ToLower.EndsWith(".html") Then
                            TempFileContents = TempFileContents.Replace("[Business.Name]", Prg.DB.Business.Name)
                            TempFileContents = TempFileContents.Replace("[WebSite.BaseAddress]", Prg.DB.Business.WebSite.WebSiteBaseAddress)
                            ' The domain is the base address up to the first slash:
                            ' shop.example/store gives shop.example, while an address with no
                            ' slash is used whole.
                            If Prg.DB.Business.WebSite.WebSiteBaseAddress.Contains("/") Then
                                TempFileContents = TempFileContents.Replace("[WebSite.Domain]", Prg.DB.Business.WebSite.WebSiteBaseAddress.Substring(0, Prg.DB.Business.WebSite.WebSiteBaseAddress.IndexOf("/")))
                            Else
                                TempFileContents = TempFileContents.Replace("[WebSite.Domain]", Prg.DB.Business.WebSite.WebSiteBaseAddress)
                            End If
                            TempFileContents = TempFileContents.Replace("[WebSite.InformationsRequestEmail]", Prg.DB.Business.WebSite.InformationsRequestEmail)
                        End If
                    End If

                    ' The key is appended to WebFilesPath as it stands, so a key that contains
                    ' sub-folders lands in those sub-folders.
                    General.SaveBinaryFile(Prg.Settings.WebFilesPath & TempFile.Key, TempFileContents, True)
                Next
            Case Else
                MsgBox("DBClass->LoadTemplatePack: Unsupported template pack version: " & TempVersion.ToString)
        End Select
    End Sub
#End Region

#Region "AddNewObject"
    'Standard classes always start with their header. It's a convention
    'ex: ContactAdress -> ContactAdressClass ; Creator -> CreatorClass
    Public Function GetNewShippingGrid(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.ShippingGridClass
        ' Every GetNew factory follows this shape: a WorkUID of 0 means allocate one with
        ' GetNewWorkUIDs, any other value is used as given so a caller can pre-assign it; the
        ' object is flagged Modified and handed to DBFileClass.AddNewObjects so it can be found by
        ' WorkUID. The parameter is an Object compared with 0, so Integer and Long callers both
        ' work.
        Dim TempShippingGrid As New DBClasses.ShippingGridClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempShippingGrid.WorkUID = TempNewObjectWorkUID
        TempShippingGrid.Modified = True

        DBFileClass.AddNewObjects(TempShippingGrid)

        Return TempShippingGrid
    End Function
    Public Function GetNewDeposit(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.DepositClass
        Dim TempDeposit As New DBClasses.DepositClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempDeposit.WorkUID = TempNewObjectWorkUID
        TempDeposit.Modified = True

        DBFileClass.AddNewObjects(TempDeposit)

        Return TempDeposit
    End Function

    ''' <summary>
    ''' The address and business hours are created as separate objects with their own WorkUIDs, and
    ''' the store is recorded as their parent, so the parent counting in RemoveObjectFromObject sees
    ''' them as belonging to this store.
    ''' </summary>
    Public Function GetNewStore(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.StoreClass
        Dim TempStore As New DBClasses.StoreClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempStore.WorkUID = TempNewObjectWorkUID
        TempStore.Address = GetNewAddress()
        TempStore.Address.AddParentWorkUID(TempNewObjectWorkUID)
        TempStore.BusinessHours = GetNewBusinessHours()
        TempStore.BusinessHours.AddParentWorkUID(TempNewObjectWorkUID)

        TempStore.Modified = True

        DBFileClass.AddNewObjects(TempStore)

        Return TempStore
    End Function
    ''' <summary>
    ''' Only Name, Street, Country and State are set to empty strings here; every other field keeps
    ''' the AddressClass default.
    ''' </summary>
    Public Function GetNewAddress(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.AddressClass
        Dim TempContactAddress As New DBClasses.AddressClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempContactAddress.WorkUID = TempNewObjectWorkUID
        TempContactAddress.Name = ""
        TempContactAddress.Street = ""
        TempContactAddress.Country = ""
        TempContactAddress.State = ""
        TempContactAddress.Modified = True

        DBFileClass.AddNewObjects(TempContactAddress)

        Return TempContactAddress
    End Function
    Public Function GetNewHolding(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.HoldingClass
        Dim TempHolding As New DBClasses.HoldingClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempHolding.WorkUID = TempNewObjectWorkUID
        TempHolding.Modified = True

        DBFileClass.AddNewObjects(TempHolding)

        Return TempHolding
    End Function
    Public Function GetNewLocation(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.LocationClass
        Dim TempLocation As New DBClasses.LocationClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempLocation.Name = "New Location"
        TempLocation.WorkUID = TempNewObjectWorkUID
        TempLocation.Modified = True

        DBFileClass.AddNewObjects(TempLocation)

        Return TempLocation
    End Function

    ''' <summary>
    ''' Name is a list and receives one translated entry; the price and dimensions are child objects
    ''' whose ParentWorkUIDs point at the bundle's WorkUID.
    ''' </summary>
    Public Function GetNewBundle(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.BundleClass
        Dim TempBundle As New DBClasses.BundleClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempBundle.WorkUID = TempNewObjectWorkUID
        TempBundle.Name.Add(Prg.Language.Translate("New Bundle"))
        TempBundle.Price = GetNewPrice()
        TempBundle.Price.AddParentWorkUID(TempBundle.WorkUID)
        TempBundle.Dimensions = GetNewDimensions()
        TempBundle.Dimensions.AddParentWorkUID(TempBundle.WorkUID)
        TempBundle.Modified = True

        DBFileClass.AddNewObjects(TempBundle)

        Return TempBundle
    End Function
    Public Function GetNewPropertyValue(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.PropertyValueClass
        Dim TempPropertyValue As New DBClasses.PropertyValueClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempPropertyValue.WorkUID = TempNewObjectWorkUID
        TempPropertyValue.Name.Add(Prg.Language.Translate("New Property Value"))
        TempPropertyValue.Modified = True

        DBFileClass.AddNewObjects(TempPropertyValue)

        Return TempPropertyValue
    End Function
    Public Function GetNewGroupPropertyDefinitions(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.GroupPropertyDefinitionsClass
        Dim TempGroupPropertyDefinition As New DBClasses.GroupPropertyDefinitionsClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempGroupPropertyDefinition.WorkUID = TempNewObjectWorkUID
        TempGroupPropertyDefinition.Name = Prg.Language.Translate("New Group")
        TempGroupPropertyDefinition.Modified = True

        DBFileClass.AddNewObjects(TempGroupPropertyDefinition)

        Return TempGroupPropertyDefinition
    End Function
    ''' <summary>
    ''' Reads Business.Preferences.UseMetric, so Business must be loaded; the same holds for
    ''' GetNewShippingService, GetNewBox and every factory that creates dimensions, such as products
    ''' and bundles.
    ''' </summary>
    Public Function GetNewDimensions(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.DimensionsClass
        Dim TempDimensions As New DBClasses.DimensionsClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempDimensions.WorkUID = TempNewObjectWorkUID
        TempDimensions.IsMetric = Business.Preferences.UseMetric
        TempDimensions.Modified = True

        DBFileClass.AddNewObjects(TempDimensions)

        Return TempDimensions
    End Function
    Public Function GetNewPrice(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.PriceClass
        Dim TempPrice As New DBClasses.PriceClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempPrice.WorkUID = TempNewObjectWorkUID
        TempPrice.Modified = True

        DBFileClass.AddNewObjects(TempPrice)

        Return TempPrice
    End Function

    Public Function GetNewBusinessPreferences(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.BusinessPreferencesClass
        Dim TempPreferences As New DBClasses.BusinessPreferencesClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempPreferences.WorkUID = TempNewObjectWorkUID
        TempPreferences.Modified = True

        DBFileClass.AddNewObjects(TempPreferences)

        Return TempPreferences
    End Function
    Public Function GetNewTongue(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.TongueClass
        Dim TempTongue As New DBClasses.TongueClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempTongue.WorkUID = TempNewObjectWorkUID
        TempTongue.Name = Prg.Language.Translate("New Language")
        TempTongue.Modified = True

        DBFileClass.AddNewObjects(TempTongue)

        Return TempTongue
    End Function
    Public Function GetNewBusinessHours(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.BusinessHoursClass
        Dim TempBusinessHours As New DBClasses.BusinessHoursClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempBusinessHours.WorkUID = TempNewObjectWorkUID
        TempBusinessHours.Modified = True

        DBFileClass.AddNewObjects(TempBusinessHours)

        Return TempBusinessHours
    End Function
    Public Function GetNewContactPhone(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.ContactPhoneClass
        Dim TempContactPhone As New DBClasses.ContactPhoneClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempContactPhone.WorkUID = TempNewObjectWorkUID
        TempContactPhone.Description = Prg.Language.Translate("Home")
        TempContactPhone.Phone = "555-555-5555"
        TempContactPhone.Modified = True

        DBFileClass.AddNewObjects(TempContactPhone)

        Return TempContactPhone
    End Function

    Public Function GetNewContactEmail(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.ContactEmailClass
        Dim TempContactEmailClass As New DBClasses.ContactEmailClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempContactEmailClass.WorkUID = TempNewObjectWorkUID
        TempContactEmailClass.Description = Prg.Language.Translate("Home")
        TempContactEmailClass.Email = "name@address.com"
        TempContactEmailClass.Modified = True

        DBFileClass.AddNewObjects(TempContactEmailClass)

        Return TempContactEmailClass

    End Function
    Public Function GetNewContactWebSite(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.ContactWebSiteClass
        Dim TempContactWebsiteClass As New DBClasses.ContactWebSiteClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempContactWebsiteClass.WorkUID = TempNewObjectWorkUID
        TempContactWebsiteClass.Description = Prg.Language.Translate("Business")
        TempContactWebsiteClass.Address = "www.business.example"
        TempContactWebsiteClass.Modified = True

        DBFileClass.AddNewObjects(TempContactWebsiteClass)

        Return TempContactWebsiteClass
    End Function

    Public Function GetNewProductList(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.ProductListClass
        Dim TempCategory As New DBClasses.ProductListClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempCategory.WorkUID = TempNewObjectWorkUID
        TempCategory.Name = Prg.Language.Translate("Product List")
        TempCategory.Modified = True

        DBFileClass.AddNewObjects(TempCategory)

        Return TempCategory
    End Function
    Public Function GetNewNote(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.NoteClass
        Dim TempAction As New DBClasses.NoteClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempAction.WorkUID = TempNewObjectWorkUID
        TempAction.Modified = True

        DBFileClass.AddNewObjects(TempAction)

        Return TempAction
    End Function
    Public Function GetNewNumberFormat(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.NumberFormatClass
        Dim TempNumberFormatClass As New DBClasses.NumberFormatClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempNumberFormatClass.WorkUID = TempNewObjectWorkUID
        TempNumberFormatClass.Name = Prg.Language.Translate("English Number")
        TempNumberFormatClass.DecimalPlaces = 2
        TempNumberFormatClass.ThousandSeparator = ","
        TempNumberFormatClass.DecimalSeparator = "."
        TempNumberFormatClass.Modified = True

        DBFileClass.AddNewObjects(TempNumberFormatClass)

        Return TempNumberFormatClass
    End Function
    ''' <summary>
    ''' IDs come from a counter on Business: with PersonIDCount at 41 the counter becomes 42 and the
    ''' ID E42. Business is flagged Modified so the raised counter is saved, and the counter rises
    ''' even if the person is never attached anywhere. Purchases, products, suppliers and files
    ''' follow the same scheme with U, P, S and F.
    ''' </summary>
    Public Function GetNewPerson(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.PersonClass
        Dim TempPerson As New DBClasses.PersonClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempPerson.WorkUID = TempNewObjectWorkUID
        TempPerson.Name = Prg.Language.Translate("New Person")
        Business.PersonIDCount += 1
        Business.Modified = True
        TempPerson.ID = "E" & Business.PersonIDCount.ToString
        TempPerson.Modified = True

        DBFileClass.AddNewObjects(TempPerson)

        Return TempPerson
    End Function
    Public Function GetNewPurchase(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.PurchaseClass
        Dim TempPurchase As New DBClasses.PurchaseClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempPurchase.WorkUID = TempNewObjectWorkUID
        Business.PurchaseIDCount += 1
        Business.Modified = True
        TempPurchase.ID = "U" & Business.PurchaseIDCount.ToString
        TempPurchase.Modified = True

        DBFileClass.AddNewObjects(TempPurchase)

        Return TempPurchase
    End Function
    ''' <summary>
    ''' Price, dimensions and box dimensions are three separate child objects, each linked back to
    ''' the product, and both the creation and modification times are stamped with Now.
    ''' </summary>
    Public Function GetNewProduct(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.ProductClass
        Dim TempProduct As New DBClasses.ProductClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempProduct.WorkUID = TempNewObjectWorkUID

        TempProduct.Name.Add(Prg.Language.Translate("New Product"))
        TempProduct.Price = GetNewPrice()
        TempProduct.Price.AddParentWorkUID(TempProduct.WorkUID)
        TempProduct.Dimensions = GetNewDimensions()
        TempProduct.Dimensions.AddParentWorkUID(TempProduct.WorkUID)
        TempProduct.BoxDimensions = GetNewDimensions()
        TempProduct.BoxDimensions.AddParentWorkUID(TempProduct.WorkUID)

        TempProduct.ShowOnWebSite = True
        TempProduct.DateCreated = Now
        TempProduct.DateModified = Now
        ' The literal has no date part, so ReleaseDate holds the minimum Date value at midnight.
        TempProduct.ReleaseDate = #12:00:00 AM#

        Business.ProductIDCount += 1
        Business.Modified = True
        TempProduct.ID = "P" & Business.ProductIDCount.ToString
        TempProduct.Modified = True

        DBFileClass.AddNewObjects(TempProduct)

        Return TempProduct
    End Function
    Public Function GetNewSupplierCode(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.SupplierCodeClass
        Dim TempSupplierCode As New DBClasses.SupplierCodeClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempSupplierCode.WorkUID = TempNewObjectWorkUID
        TempSupplierCode.Modified = True

        DBFileClass.AddNewObjects(TempSupplierCode)

        Return TempSupplierCode
    End Function
    ''' <summary>
    ''' A new cost starts as one unit at price 1; ProcessCost consumes a product's costs from the
    ''' start of its Costs list.
    ''' </summary>
    Public Function GetNewCost(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.CostClass
        Dim TempCost As New DBClasses.CostClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempCost.Quantity = 1
        TempCost.Price = 1D
        TempCost.WorkUID = TempNewObjectWorkUID
        TempCost.Modified = True

        DBFileClass.AddNewObjects(TempCost)

        Return TempCost
    End Function
    Public Function GetNewCoupon(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.CouponClass
        Dim TempCoupon As New DBClasses.CouponClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempCoupon.WorkUID = TempNewObjectWorkUID
        TempCoupon.Modified = True

        DBFileClass.AddNewObjects(TempCoupon)

        Return TempCoupon
    End Function
    Public Function GetNewDiscount(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.DiscountClass
        Dim TempDiscount As New DBClasses.DiscountClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempDiscount.WorkUID = TempNewObjectWorkUID
        TempDiscount.Modified = True

        DBFileClass.AddNewObjects(TempDiscount)

        Return TempDiscount
    End Function
    Public Function GetNewPropertyDefinition(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.PropertyDefinitionClass
        Dim TempPropertyDefinition As New DBClasses.PropertyDefinitionClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempPropertyDefinition.WorkUID = TempNewObjectWorkUID
        TempPropertyDefinition.Name.Add(Prg.Language.Translate("New Property Definition"))
        TempPropertyDefinition.CanAddNewValues = True
        TempPropertyDefinition.Modified = True

        DBFileClass.AddNewObjects(TempPropertyDefinition)

        Return TempPropertyDefinition
    End Function
    Public Function GetNewSalesRep(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.SalesRepClass
        Dim TempSalesRep As New DBClasses.SalesRepClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempSalesRep.WorkUID = TempNewObjectWorkUID
        TempSalesRep.Modified = True

        DBFileClass.AddNewObjects(TempSalesRep)

        Return TempSalesRep
    End Function
    Public Function GetNewShippingLocation(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.ShippingLocationClass
        Dim TempShippingLocation As New DBClasses.ShippingLocationClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempShippingLocation.WorkUID = TempNewObjectWorkUID
        TempShippingLocation.Name.Add(Prg.Language.Translate("New Shipping Location"))
        TempShippingLocation.Modified = True

        DBFileClass.AddNewObjects(TempShippingLocation)

        Return TempShippingLocation
    End Function
    Public Function GetNewShippingService(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.ShippingServiceClass
        Dim TempShippingService As New DBClasses.ShippingServiceClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempShippingService.WorkUID = TempNewObjectWorkUID
        TempShippingService.Name.Add(Prg.Language.Translate("New Shipping Service"))
        TempShippingService.IsMetric = Business.Preferences.UseMetric
        TempShippingService.Modified = True

        DBFileClass.AddNewObjects(TempShippingService)

        Return TempShippingService
    End Function
    ''' <summary>
    ''' The box takes the metric preference twice, once for its own IsMetric and once through
    ''' GetNewDimensions for its dimensions child.
    ''' </summary>
    Public Function GetNewBox(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.BoxClass
        Dim TempBox As New DBClasses.BoxClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempBox.WorkUID = TempNewObjectWorkUID
        TempBox.Name = Prg.Language.Translate("New Box")
        TempBox.Dimensions = GetNewDimensions()
        TempBox.Dimensions.AddParentWorkUID(TempBox.WorkUID)
        TempBox.IsMetric = Business.Preferences.UseMetric
        TempBox.Modified = True
        DBFileClass.AddNewObjects(TempBox)

        Return TempBox
    End Function
    Public Function GetNewCountry(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.CountryClass
        Dim TempCountry As New DBClasses.CountryClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempCountry.WorkUID = TempNewObjectWorkUID
        TempCountry.Name.Add(Prg.Language.Translate("New Country"))
        TempCountry.Modified = True

        DBFileClass.AddNewObjects(TempCountry)

        Return TempCountry
    End Function
    Public Function GetNewShippingRate(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.ShippingRateClass
        Dim TempShippingRate As New DBClasses.ShippingRateClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempShippingRate.WorkUID = TempNewObjectWorkUID
        TempShippingRate.Name = Prg.Language.Translate("New Shipping Rate")
        TempShippingRate.Modified = True

        DBFileClass.AddNewObjects(TempShippingRate)

        Return TempShippingRate
    End Function

    Public Function GetNewSupplier(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.SupplierClass
        Dim TempSupplier As New DBClasses.SupplierClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempSupplier.WorkUID = TempNewObjectWorkUID
        TempSupplier.Name = Prg.Language.Translate("New Supplier")
        Business.SupplierIDCount += 1
        Business.Modified = True
        TempSupplier.ID = "S" & Business.SupplierIDCount.ToString()
        TempSupplier.Modified = True

        DBFileClass.AddNewObjects(TempSupplier)

        Return TempSupplier
    End Function
    ''' <summary>
    ''' Builds the same SupplierCodeClass as GetNewSupplierCode but fills Code with a translated
    ''' placeholder text.
    ''' </summary>
    Public Function GetNewCode(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.SupplierCodeClass
        Dim TempCode As New DBClasses.SupplierCodeClass

        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempCode.WorkUID = TempNewObjectWorkUID

        TempCode.Code = Prg.Language.Translate("New code")
        TempCode.Modified = True

        DBFileClass.AddNewObjects(TempCode)

        Return TempCode
    End Function
    Public Function GetNewSold(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.SoldClass
        Dim TempSold As New DBClasses.SoldClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempSold.WorkUID = TempNewObjectWorkUID
        TempSold.Modified = True

        DBFileClass.AddNewObjects(TempSold)

        Return TempSold
    End Function

    Public Function GetNewTax(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.TaxClass
        Dim TempTax As New DBClasses.TaxClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempTax.WorkUID = TempNewObjectWorkUID
        TempTax.Name.Add(Prg.Language.Translate("New Tax"))
        TempTax.RoundUpFrom = 0.005D
        TempTax.Modified = True

        DBFileClass.AddNewObjects(TempTax)

        Return TempTax
    End Function
    Public Function GetNewState(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.StateClass
        Dim TempState As New DBClasses.StateClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempState.WorkUID = TempNewObjectWorkUID
        TempState.Name.Add(Prg.Language.Translate("New State"))
        TempState.Modified = True

        DBFileClass.AddNewObjects(TempState)

        Return TempState
    End Function
    ''' <summary>
    ''' Template is a list; this seeds it with one skeleton page whose title is the business name
    ''' inserted as is.
    ''' </summary>
    Public Function GetNewWebHtmlTemplate(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.WebHtmlTemplateClass
        Dim TempWebHtmlTemplate As New DBClasses.WebHtmlTemplateClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempWebHtmlTemplate.WorkUID = TempNewObjectWorkUID
        TempWebHtmlTemplate.ID = Prg.Language.Translate("New Template")

        Dim TempTemplate As String = ""
        TempTemplate &= "<html>" & vbNewLine & vbNewLine
        TempTemplate &= "<head>" & vbNewLine
        TempTemplate &= "<meta http-equiv=""Content-Type"" content=""text/html; charset=windows-1252"">" & vbNewLine
        TempTemplate &= "<title>" & Business.Name & "</title>" & vbNewLine
        TempTemplate &= "</head>" & vbNewLine & vbNewLine
        TempTemplate &= "<body>" & vbNewLine & vbNewLine
        TempTemplate &= "</body>" & vbNewLine & vbNewLine
        TempTemplate &= "</html>" & vbNewLine

        TempWebHtmlTemplate.Template.Add(TempTemplate)

        TempWebHtmlTemplate.Modified = True

        DBFileClass.AddNewObjects(TempWebHtmlTemplate)

        Return TempWebHtmlTemplate
    End Function
    Public Function GetNewWeightPriceUnit(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.WeightPriceUnitClass
        Dim TempWeightPriceUnit As New DBClasses.WeightPriceUnitClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempWeightPriceUnit.WorkUID = TempNewObjectWorkUID
        TempWeightPriceUnit.Name = Prg.Language.Translate("Weight unit")
        TempWeightPriceUnit.Price = 0D
        TempWeightPriceUnit.Modified = True

        DBFileClass.AddNewObjects(TempWeightPriceUnit)

        Return TempWeightPriceUnit
    End Function

    ''' <summary>
    ''' Each invoice template gets its own PageSetup object created through GetNewPageSetup.
    ''' </summary>
    Public Function GetNewInvoiceTemplate(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.InvoiceTemplateClass
        Dim TempInvoiceTemplate As New DBClasses.InvoiceTemplateClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempInvoiceTemplate.WorkUID = TempNewObjectWorkUID
        TempInvoiceTemplate.PageSetup = GetNewPageSetup()
        TempInvoiceTemplate.Modified = True

        DBFileClass.AddNewObjects(TempInvoiceTemplate)

        Return TempInvoiceTemplate
    End Function
    Public Function GetNewPageSetup(Optional ByVal TempNewObjectWorkUID As Object = 0) As DBClasses.PageSetupClass
        Dim TempNewPageSetup As New DBClasses.PageSetupClass
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If
        TempNewPageSetup.WorkUID = TempNewObjectWorkUID
        TempNewPageSetup.MarginTop = 0.25
        TempNewPageSetup.MarginBottom = 0.25
        TempNewPageSetup.MarginLeft = 0.25
        TempNewPageSetup.MarginRight = 0.25
        TempNewPageSetup.Modified = True
        TempNewPageSetup.Modified = True

        DBFileClass.AddNewObjects(TempNewPageSetup)

        Return TempNewPageSetup
    End Function
#End Region

#Region "Add join objects"
    'Used to join two objects
    'ObjectToAddTo -> New parent
    'ObjectToAddToWorkUID -> WorkUID of the new parent
    'ObjectToRemoveFromWorkUID -> WorkUID of the parent to remove
    Public Function TransferObjectToObject(ByRef TempDBUser As DBUserClass, ByRef TempObjectToAddToWorkUID As Long, ByVal TempPropertyToAddTo As String, ByVal TempObjectToRemoveFromWorkUID As Long, ByVal TempPropertyToRemoveFrom As String, ByRef TempObjectToTransferWorkUID As Long) As Boolean
        ' Moves an existing child from one parent's collection property to another's. The link to
        ' the new parent is added before the old one is removed, so the object is never without a
        ' parent during the move. All lookups and edits run under the AllObjects lock, and the
        ' user's lock on the moved item, keyed by its WorkUID string, is released at the end.
        Dim AddToObject As Object = Nothing
        Dim RemoveFromObject As Object = Nothing
        Dim ObjectToTransfer As Object = Nothing

        Dim ToReturn As Boolean

        SyncLock DBFileClass.AllObjects
            AddToObject = DBFileClass.AllObjects.Item(TempObjectToAddToWorkUID.ToString)
            RemoveFromObject = DBFileClass.AllObjects.Item(TempObjectToRemoveFromWorkUID.ToString)
            ObjectToTransfer = DBFileClass.AllObjects.Item(TempObjectToTransferWorkUID.ToString)

            ObjectToTransfer.AddParentWorkUID(TempObjectToAddToWorkUID)
            ObjectToTransfer.ParentWorkUIDs.Remove(TempObjectToRemoveFromWorkUID)

            Dim PropertyValue As Object = Nothing

            PropertyValue = General.GetPropertyValue(AddToObject, TempPropertyToAddTo, False, False)
            PropertyValue.Add(ObjectToTransfer)
            PropertyValue = General.GetPropertyValue(RemoveFromObject, TempPropertyToRemoveFrom, False, False)
            ' Both properties must be collections exposing Add and Remove; they are called
            ' late-bound on Object, so a wrong property name or a non-collection fails only at run
            ' time.
            PropertyValue.remove(ObjectToTransfer)

            Unlock(TempDBUser, TempObjectToTransferWorkUID.ToString)
        End SyncLock
        ' Saving, the two command records and the events happen after the AllObjects lock is
        ' released; the add record is written before the remove record, in the same order as the
        ' in-memory change.
        SaveDB()

        DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.AddObjectToObject, {TempPropertyToAddTo, ObjectToTransfer.UID.ToString, AddToObject.UID.ToString}, True)
        DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.RemoveObjectFromObject, {TempPropertyToRemoveFrom, ObjectToTransfer.UID.ToString, RemoveFromObject.UID.ToString}, True)

        ToReturn = True
        Prg.DB.Comm.SendAddedObjectEvent(ObjectToTransfer.GetType.ToString, TempPropertyToAddTo, ObjectToTransfer.WorkUID, Prg.DB.Business.WorkUID)
        Prg.DB.Comm.SendRemovedObjectEvent(TempPropertyToRemoveFrom, ObjectToTransfer.WorkUID, Prg.DB.Business.WorkUID)

        Return ToReturn
    End Function
    Public Function AddObjectToObject(ByRef TempDBUser As DBUserClass, ByVal TempPropertyName As String, ByVal TempNewObjectType As String, ByRef TempNewObjectWorkUID As Long, ByRef TempObjectWorkUIDToAddTo As Long, Optional ByVal TempCopyFromObjectWorkUID As Integer = 0) As Collection
        'Returns a collection containing:
        '   - If the object could be added (Boolean)
        '   - The new object created (Object)

        Dim ToReturn As New Collection
        ' Creates a new object of the named short type (the class name without Class), optionally
        ' copies values from an existing object, then stores it in a property of the target
        ' object. The returned Collection always has Result, True when an object was created;
        ' ItemAdded is True when it was stored and False when a product refused it as a duplicate
        ' property value.
        Dim NewObjectCreated As Object = Nothing

        ' TempNewObjectWorkUID is ByRef, so a 0 passed in is replaced here and the caller receives
        ' the generated WorkUID; the factories below get this non-zero number and do not allocate
        ' again.
        If TempNewObjectWorkUID = 0 Then
            TempNewObjectWorkUID = GetNewWorkUIDs()
        End If

        'The class should be able to generate itself
        'It gets complicated since all classes are different
        Select Case TempNewObjectType

            Case "Address"
                NewObjectCreated = GetNewAddress(TempNewObjectWorkUID)

            Case "Box"
                NewObjectCreated = GetNewBox(TempNewObjectWorkUID)

            Case "Bundle"
                NewObjectCreated = GetNewBundle(TempNewObjectWorkUID)

            Case "ContactPhone"
                NewObjectCreated = GetNewContactPhone(TempNewObjectWorkUID)

            Case "ContactEmail"
                NewObjectCreated = GetNewContactEmail(TempNewObjectWorkUID)

            Case "ContactWebSite"
                NewObjectCreated = GetNewContactWebSite(TempNewObjectWorkUID)

            Case "Cost"
                NewObjectCreated = GetNewCost(TempNewObjectWorkUID)

            Case "Country"
                NewObjectCreated = GetNewCountry(TempNewObjectWorkUID)

            Case "Coupon"
                NewObjectCreated = GetNewCoupon(TempNewObjectWorkUID)

            Case "Deposit"
                NewObjectCreated = GetNewDeposit(TempNewObjectWorkUID)

            Case "Discount"
                NewObjectCreated = GetNewDiscount(TempNewObjectWorkUID)

            Case "ShippingRate"
                NewObjectCreated = GetNewShippingRate(TempNewObjectWorkUID)

            Case "GroupPropertyDefinitions"
                NewObjectCreated = GetNewGroupPropertyDefinitions(TempNewObjectWorkUID)

            Case "InvoiceTemplate"
                NewObjectCreated = GetNewInvoiceTemplate(TempNewObjectWorkUID)

            Case "Location"
                NewObjectCreated = GetNewLocation(TempNewObjectWorkUID)

            Case "Note"
                NewObjectCreated = GetNewNote(TempNewObjectWorkUID)

            Case "PageSetup"
                NewObjectCreated = GetNewPageSetup(TempNewObjectWorkUID)

            Case "Person"
                NewObjectCreated = GetNewPerson(TempNewObjectWorkUID)

            Case "Product"
                NewObjectCreated = GetNewProduct(TempNewObjectWorkUID)

            Case "ProductList"
                NewObjectCreated = GetNewProductList(TempNewObjectWorkUID)

            Case "PropertyDefinition"
                NewObjectCreated = GetNewPropertyDefinition(TempNewObjectWorkUID)

            Case "PropertyValue"
                NewObjectCreated = GetNewPropertyValue(TempNewObjectWorkUID)

            Case "SalesRep"
                NewObjectCreated = GetNewSalesRep(TempNewObjectWorkUID)

            Case "ShippingLocation"
                NewObjectCreated = GetNewShippingLocation(TempNewObjectWorkUID)

            Case "ShippingGrid"
                NewObjectCreated = GetNewShippingGrid(TempNewObjectWorkUID)

            Case "Note"
                NewObjectCreated = GetNewNote(TempNewObjectWorkUID)

            Case "ShippingService"
                NewObjectCreated = GetNewShippingService(TempNewObjectWorkUID)

            Case "Sold"
                NewObjectCreated = GetNewSold(TempNewObjectWorkUID)

            Case "State"
                NewObjectCreated = GetNewState(TempNewObjectWorkUID)

            Case "Store"
                NewObjectCreated = GetNewStore(TempNewObjectWorkUID)

            Case "Supplier"
                NewObjectCreated = GetNewSupplier(TempNewObjectWorkUID)

            Case "SupplierCode"
                NewObjectCreated = GetNewSupplierCode(TempNewObjectWorkUID)

            Case "Tongue"
                NewObjectCreated = GetNewTongue(TempNewObjectWorkUID)

            Case "Tax"
                NewObjectCreated = GetNewTax(TempNewObjectWorkUID)

            Case "WebHtmlTemplate"
                NewObjectCreated = GetNewWebHtmlTemplate(TempNewObjectWorkUID)

            Case "WeightPriceUnit"
                NewObjectCreated = GetNewWeightPriceUnit(TempNewObjectWorkUID)

            ' An unknown type logs an error and leaves NewObjectCreated as Nothing; when no copy
            ' source is given, the method then returns Result False without touching the target.
            Case Else
                Prg.ErrorManager.AddError("DBCLass->AddObjectToObject: Unknown object type: " & TempNewObjectType)
        End Select

        'This section is used when there is a need
        'to fill NewDBobject with the information of the
        'copied DBObject. This is useful when copy
        Dim TempPreviousObject As Object = Nothing

        If TempCopyFromObjectWorkUID > 0 Then
            ' TempBundleProperties lists identity, timestamp and bookkeeping properties left out
            ' of SaveToList, so the copy keeps its own WorkUID, UID, ID and dates instead of the
            ' source's.
            Dim TempPropertiesToGet As New List(Of String)
            Dim TempBundleProperties As New List(Of String)

            'This is the list of properties that we do not
            'want to copy, use
            TempBundleProperties.Add("WorkUID")
            TempBundleProperties.Add("ParentWorkUIDs")
            TempBundleProperties.Add("UID")
            TempBundleProperties.Add("ID")
            TempBundleProperties.Add("DateCreated")
            TempBundleProperties.Add("DateModified")
            TempBundleProperties.Add("Version")
            TempBundleProperties.Add("Delete")

            TempPreviousObject = DBFileClass.AllObjects.Item(TempCopyFromObjectWorkUID.ToString)

            'First, TempPropertiesToGet is populated with every property
            'of TempPreviousObject
            'Second, the unwanted values from the list above is removed
            TempPreviousObject.SaveToList(TempPropertiesToGet, True, , TempBundleProperties)
            Select Case TempNewObjectType

                Case "PropertyValue"
                    Dim TempItemToAdd As String
                    ' Property values copy only their Name entries, appended after the default
                    ' name the factory already added, so the default stays at index 0; the list
                    ' from SaveToList is not used for this type.
                    For Each TempItemToAdd In DBFileClass.AllObjects.Item(TempCopyFromObjectWorkUID.ToString).Name
                        NewObjectCreated.Name.Add(TempItemToAdd)
                    Next

                Case "Product"
                    ' Products are copied by hand because several fields are child objects:
                    ' bundles, costs and property values are recreated as new objects and attached
                    ' with the four-argument AddObjectToObject, while the existing dimension and
                    ' price children get the source's values written into them.
                    Dim TempProduct As DBClasses.ProductClass = NewObjectCreated

                    Dim TempBundlesToAdd As New List(Of String)
                    Dim TempOnePropertyValue As String
                    'Includes across the board all properties that are not specificaly
                    'needed to be managed

                    TempProduct.BoxDimensions.Height = TempPreviousObject.BoxDimensions.Height
                    TempProduct.BoxDimensions.IsMetric = TempPreviousObject.BoxDimensions.IsMetric
                    TempProduct.BoxDimensions.Length = TempPreviousObject.BoxDimensions.Length
                    TempProduct.BoxDimensions.Weight = TempPreviousObject.BoxDimensions.Weight
                    TempProduct.BoxDimensions.Width = TempPreviousObject.BoxDimensions.Width
                    TempProduct.BoxDimensions.Modified = True
                    DBFileClass.AddModifiedObject(TempProduct.BoxDimensions)

                    'Includes all the bundles and their costs
                    For Each TempBundleToAdd As DBClasses.BundleClass In TempPreviousObject.Bundles
                        Dim TempNewBundleValues As DBClasses.BundleClass
                        ' Each source bundle becomes a brand-new bundle with its own price and
                        ' dimension children, and only values are copied; a source discount
                        ' becomes a new discount attached to the new price.
                        TempNewBundleValues = GetNewBundle()

                        TempNewBundleValues.Name.Clear()
                        For Each TempOnePropertyValue In TempBundleToAdd.Name
                            TempNewBundleValues.Name.Add(TempOnePropertyValue)
                        Next

                        TempNewBundleValues.Damaged = TempBundleToAdd.Damaged
                        TempNewBundleValues.InStock = TempBundleToAdd.InStock
                        TempNewBundleValues.Quantity = TempBundleToAdd.Quantity
                        TempNewBundleValues.ShippingHandling = TempBundleToAdd.ShippingHandling

                        TempNewBundleValues.Dimensions.Height = TempBundleToAdd.Dimensions.Height
                        TempNewBundleValues.Dimensions.IsMetric = TempBundleToAdd.Dimensions.IsMetric
                        TempNewBundleValues.Dimensions.Length = TempBundleToAdd.Dimensions.Length
                        TempNewBundleValues.Dimensions.Weight = TempBundleToAdd.Dimensions.Weight
                        TempNewBundleValues.Dimensions.Width = TempBundleToAdd.Dimensions.Width
                        TempNewBundleValues.Price.MSRP = TempBundleToAdd.Price.MSRP
                        TempNewBundleValues.Price.Price = TempBundleToAdd.Price.Price

                        If IsNothing(TempBundleToAdd.Price.Discount) = False Then
                            TempNewBundleValues.Price.Discount = GetNewDiscount()
                            AttachSingleObject(TempDBUser, TempNewBundleValues.Price.Discount.WorkUID, "Discount", TempNewBundleValues.Price.WorkUID)
                            TempNewBundleValues.Price.Discount.DiscountType = TempBundleToAdd.Price.Discount.DiscountType
                            TempNewBundleValues.Price.Discount.ExpirationDate = TempBundleToAdd.Price.Discount.ExpirationDate
                            TempNewBundleValues.Price.Discount.Value = TempBundleToAdd.Price.Discount.Value
                        End If

                        TempNewBundleValues.ScanCodes.Clear()
                        For Each TempOnePropertyValue In TempBundleToAdd.ScanCodes
                            TempNewBundleValues.ScanCodes.Add(TempOnePropertyValue)
                        Next

                        ' Attaching through AddObjectToObject saves the database and writes a
                        ' command record for each bundle, cost and property value, so copying a
                        ' product with many children saves many times.
                        AddObjectToObject(TempDBUser, TempProduct.WorkUID, "Bundles", TempNewBundleValues.WorkUID)
                    Next

                    'Includes all coast objects from the product
                    Dim TempCostFromProduct As New DBClasses.CostClass
                    For Each TempCostFromProduct In TempPreviousObject.Costs
                        Dim TempNewCostValues As DBClasses.CostClass
                        TempNewCostValues = GetNewCost()

                        TempNewCostValues.Price = TempCostFromProduct.Price
                        TempNewCostValues.Quantity = TempCostFromProduct.Quantity

                        AddObjectToObject(TempDBUser, TempProduct.WorkUID, "Costs", TempNewCostValues.WorkUID)
                    Next

                    TempProduct.Damaged = TempPreviousObject.Damaged

                    TempProduct.Description.Clear()
                    Dim TempItemToAdd As String
                    For Each TempItemToAdd In TempPreviousObject.Description
                        TempProduct.Description.Add(TempItemToAdd)
                    Next

                    TempProduct.Dimensions.Height = TempPreviousObject.Dimensions.Height
                    TempProduct.Dimensions.IsMetric = TempPreviousObject.Dimensions.IsMetric
                    TempProduct.Dimensions.Length = TempPreviousObject.Dimensions.Length
                    TempProduct.Dimensions.Weight = TempPreviousObject.Dimensions.Weight
                    TempProduct.Dimensions.Width = TempPreviousObject.Dimensions.Width
                    TempProduct.Dimensions.Modified = True
                    DBFileClass.AddModifiedObject(TempProduct.Dimensions)

                    TempProduct.Discontinued = TempPreviousObject.Discontinued

                    TempProduct.InStock = TempPreviousObject.InStock
                    If IsNothing(TempPreviousObject.Manufacturer) = False Then
                        ' Unlike the other children, the manufacturer is shared: the same object
                        ' is assigned and the new product is added to its parents, so no copy is
                        ' made.
                        TempProduct.Manufacturer = TempPreviousObject.Manufacturer
                        AttachSingleObject(TempDBUser, TempProduct.Manufacturer.WorkUID, "Manufacturer", TempProduct.WorkUID)
                    End If

                    TempProduct.Name.Clear()
                    For Each TempItemToAdd In TempPreviousObject.Name
                        TempProduct.Name.Add(TempItemToAdd)
                    Next

                    TempProduct.Notes = TempPreviousObject.Notes

                    TempProduct.Price.MSRP = TempPreviousObject.Price.MSRP
                    TempProduct.Price.Price = TempPreviousObject.Price.Price
                    TempProduct.Price.Modified = True
                    DBFileClass.AddModifiedObject(TempProduct.Price)

                    If IsNothing(TempPreviousObject.Price.Discount) = False Then
                        TempProduct.Price.Discount = GetNewDiscount()
                        TempProduct.Price.Discount.DiscountType = TempPreviousObject.Price.Discount.DiscountType
                        TempProduct.Price.Discount.ExpirationDate = TempPreviousObject.Price.Discount.ExpirationDate
                        TempProduct.Price.Discount.Value = TempPreviousObject.Price.Discount.Value
                        AttachSingleObject(TempDBUser, TempProduct.Price.Discount.WorkUID, "Discount", TempProduct.Price.WorkUID)
                    End If

                    TempProduct.ShowOnWebSite = TempPreviousObject.ShowOnWebSite
                    TempProduct.ReleaseDate = TempPreviousObject.ReleaseDate

                    Dim TempPropertyValue As DBClasses.PropertyValueClass
                    For Each TempPropertyValue In TempPreviousObject.PropertyValues
                        Dim TempNewPropertyValue As DBClasses.PropertyValueClass = GetNewPropertyValue()

                        ' Definition is assigned by reference, so the copied value points at the
                        ' same property definition as the source value.
                        TempNewPropertyValue.Definition = TempPropertyValue.Definition
                        TempNewPropertyValue.Value = TempPropertyValue.Value

                        AddObjectToObject(TempDBUser, TempProduct.WorkUID, "PropertyValues", TempNewPropertyValue.WorkUID)
                    Next

                    TempProduct.ReleaseDate = TempPreviousObject.ReleaseDate

                    TempProduct.ScanCodes.Clear()
                    For Each TempItemToAdd In TempPreviousObject.ScanCodes
                        TempProduct.ScanCodes.Add(TempItemToAdd)
                    Next

                    TempProduct.ShowOnWebSite = TempPreviousObject.ShowOnWebSite
                    TempProduct.SpecialOrderDelayWeeks = TempPreviousObject.SpecialOrderDelayWeeks
                    TempProduct.UseReleaseDate = TempPreviousObject.UseReleaseDate

                    TempProduct.Modified = True
                    DBFileClass.AddModifiedObject(TempProduct)

                Case Else

                    ' Every other type is filled from the property list SaveToList produced above.
                    Call NewObjectCreated.LoadFromList(TempPropertiesToGet, , , , , , False)
            End Select

            ' After copying, the parent list is reset and the WorkUID set again to the one
            ' allocated above, so the copy starts with no parents before the target is added
            ' below.
            NewObjectCreated.ParentWorkUIDs = New List(Of Long)
            NewObjectCreated.WorkUID = TempNewObjectWorkUID
        End If

        If IsNothing(NewObjectCreated) = False Then
            NewObjectCreated.AddParentWorkUID(TempObjectWorkUIDToAddTo)
            Dim TempObjectToAddTo As Object = Nothing
            TempObjectToAddTo = DBFileClass.AllObjects.Item(TempObjectWorkUIDToAddTo.ToString)

            Dim TempCanAdd As Boolean = True
            ' The duplicate check applies only when adding to a product's PropertyValues: it
            ' gathers the first Name of every existing value's definition and refuses the add when
            ' the first Name of the copy source, read as a PropertyDefinitionClass, is among them,
            ' giving ItemAdded False while Result stays True.
            Select Case TempObjectToAddTo.GetType.ToString
                Case "DBClasses.ProductClass"
                    Dim TempProduct As DBClasses.ProductClass = TempObjectToAddTo
                    Select Case TempPropertyName
                        Case "PropertyValues"
                            Dim TempPropertyDefinition As DBClasses.PropertyDefinitionClass = TempPreviousObject
                            Dim TempPropertiesOfSameDefinition As New List(Of String)

                            For Each TempPropertyValueFromProduct As DBClasses.PropertyValueClass In TempProduct.PropertyValues
                                TempPropertiesOfSameDefinition.Add(TempPropertyValueFromProduct.Definition.Name(0))
                            Next

                            If TempPropertiesOfSameDefinition.Contains(TempPropertyDefinition.Name(0)) = True Then
                                TempCanAdd = False
                                ToReturn.Add(False, "ItemAdded")
                            End If
                    End Select
            End Select

            If TempCanAdd = True Then
                ToReturn.Add(True, "ItemAdded")
                TempObjectToAddTo.DateModified = Now

                Dim ListOfObjects As List(Of Object) = NewObjectCreated.GetAllReferencedObjects(New String() {"ParentWorkUIDs"})


                ' The property's type name decides the action: a type under System.Collections.
                ' gets the object appended through a late-bound Add, any other type is overwritten
                ' by assignment.
                If General.GetPropertyType(TempObjectToAddTo, TempPropertyName).StartsWith("System.Collections.") Then
                    Dim TempProperty As Object = Nothing
                    TempProperty = General.GetPropertyValue(TempObjectToAddTo, TempPropertyName, False, False)
                    TempProperty.Add(NewObjectCreated)
                Else
                    General.SetPropertyValue(TempObjectToAddTo, TempPropertyName, NewObjectCreated)
                End If

                SaveDB()
                DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.AddObjectToObject, {TempPropertyName, NewObjectCreated.UID.ToString, TempObjectToAddTo.UID.ToString}, True)
            End If

            ToReturn.Add(True, "Result")
        Else
            ToReturn.Add(False, "Result")
        End If

        Return ToReturn

    End Function

    ''' <summary>
    ''' Links an object already in AllObjects into a collection property of another existing object;
    ''' the receiver's WorkUID comes before the property name here, unlike the create overload. It
    ''' returns True once the late-bound Add has run and the change has been saved and recorded.
    ''' </summary>
    Public Function AddObjectToObject(ByRef TempDBUser As DBUserClass, ByRef TempObjectToAddToWorkUID As Long, ByVal TempPropertyName As String, ByRef TempObjectToAddWorkUID As Long) As Boolean
        'Used to add a new object to another object
        'Returns:
        'Boolean, if the operation is successful

        Dim ToReturn As Boolean
        Dim ObjectToReceiveTheNewObject As Object = Nothing
        Dim NewObjectCreated As Object = Nothing

        ObjectToReceiveTheNewObject = DBFileClass.AllObjects.Item(TempObjectToAddToWorkUID.ToString)
        NewObjectCreated = DBFileClass.AllObjects.Item(TempObjectToAddWorkUID.ToString)

        NewObjectCreated.AddParentWorkUID(TempObjectToAddToWorkUID)
        ObjectToReceiveTheNewObject.DateModified = Now

        Dim PropertyValue As Object = Nothing

        PropertyValue = General.GetPropertyValue(ObjectToReceiveTheNewObject, TempPropertyName, False, False)

        PropertyValue.Add(NewObjectCreated)
        SaveDB()
        DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.AddObjectToObject, {TempPropertyName, NewObjectCreated.UID.ToString, ObjectToReceiveTheNewObject.UID.ToString}, True)
        ToReturn = True

        Return ToReturn
    End Function
#End Region

    ''' <summary>
    ''' Notes hang off the user's SalesRep, so the user must be logged in with a rep. TempWorkUID is
    ''' a ByVal copy but is passed ByRef to AddObjectToObject, so when it is 0 it receives the new
    ''' note's WorkUID and the lookup on the next line finds the note.
    ''' </summary>
    Public Sub AddNote(ByRef TempDBUser As RenleTra.DBUserClass, ByVal TempWorkUID As Long, ByVal TempSection As String, ByVal TempText As String)
        AddObjectToObject(TempDBUser, "Notes", "Note", TempWorkUID, TempDBUser.SalesRep.WorkUID)
        Dim TempNote As DBClasses.NoteClass = DBFileClass.AllObjects(TempWorkUID.ToString)
        TempNote.Text = TempText
        TempNote.Section = TempSection
        ModifyObjectDirect(TempNote)
    End Sub

    ''' <summary>
    ''' Creates a sales rep under Business and links it to an existing person both ways: each holds
    ''' the other in a property and in its ParentWorkUIDs. The command record is written for the
    ''' SalesReps property of Business.
    ''' </summary>
    Public Function AddNewSalesRep(ByRef TempDBUser As RenleTra.DBUserClass, ByVal TempSalesRepWorkUID As Long, ByVal TempPersonWorkUID As Long) As Boolean
        Dim ToReturn As Boolean

        Dim TempNewSalesRep As DBClasses.SalesRepClass = Nothing
        TempNewSalesRep = GetNewSalesRep(TempSalesRepWorkUID)
        TempNewSalesRep.AddParentWorkUID(Prg.DB.Business.WorkUID)

        Dim TempPerson As DBClasses.PersonClass = Nothing
        TempPerson = DBFileClass.AllObjects(TempPersonWorkUID.ToString)
        TempNewSalesRep.Person = TempPerson
        TempPerson.SalesRep = TempNewSalesRep
        TempNewSalesRep.AddParentWorkUID(TempPerson.WorkUID)
        TempPerson.AddParentWorkUID(TempNewSalesRep.WorkUID)
        TempNewSalesRep.DateModified = Now
        TempPerson.Modified = True

        DBFileClass.AddModifiedObject(TempPerson)

        TempNewSalesRep.Modified = True
        SaveDB()
        DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.AddObjectToObject, {"SalesReps", TempNewSalesRep.UID.ToString, Prg.DB.Business.UID.ToString}, True)

        ToReturn = True
        Return ToReturn
    End Function
    ''' <summary>
    ''' Common finishing step for in-process edits: flag, timestamp, register with DBFileClass as
    ''' modified, then save; it writes no command record, unlike the Add and Remove methods.
    ''' </summary>
    Public Sub ModifyObjectDirect(ByRef TempObject As Object)
        Dim TempNoNewValueCheck As Boolean = False

        TempObject.Modified = True
        TempObject.DateModified = Now
        DBFileClass.AddModifiedObject(TempObject)
        SaveDB()
    End Sub
    ''' <summary>
    ''' Writes an invoice or purchase into its SimpleDBClass store. A Nothing user counts as an
    ''' internal call and is authorized; otherwise the user must hold a lock on TempWorkUID.
    ''' Authorized writes only overwrite records whose key is already in the store's index, while an
    ''' unauthorized call can still store a purchase, but only one whose ID is empty.
    ''' </summary>
    Public Function ModifyDBRecord(ByRef TempDBUser As DBUserClass, ByVal TempWorkUID As Long, ByVal TempDBName As String, ByRef TempModifiedObject As Object) As Object
        Dim ToReturn As Boolean = False
        Dim UserIsAuthorized As Boolean = False

        If IsNothing(TempDBUser) Then
            UserIsAuthorized = True
        Else
            If TempDBUser.HasLock(TempWorkUID) Then
                UserIsAuthorized = True
            End If
        End If

        If UserIsAuthorized Then
            Select Case TempDBName
                Case "Invoices"
                    Dim TempNewInvoice As DBClasses.InvoiceClass = TempModifiedObject
                    ' Invoices are keyed by InvoiceNumber; a number not yet in the index is not
                    ' written here, and ConfirmInvoice stores new invoices through
                    ' InvoicesData.AddInvoice.
                    If Prg.DB.DBInvoices.Index.ContainsKey(TempNewInvoice.InvoiceNumber) Then
                        ' Index values are the invoice date split into year, month and day
                        ' strings, encoded into one message for SaveRecord; ToString adds no
                        ' leading zeros, so month 3 is stored as 3, not 03.
                        Dim TempIndexValues As New List(Of String)
                        'the year of the invoice
                        TempIndexValues.Add(TempNewInvoice.InvoiceDate.Year.ToString)
                        'the month of the invoice
                        TempIndexValues.Add(TempNewInvoice.InvoiceDate.Month.ToString)
                        'The day of the invoice
                        TempIndexValues.Add(TempNewInvoice.InvoiceDate.Day.ToString)

                        Prg.DB.DBInvoices.SaveRecord(TempNewInvoice.InvoiceNumber, TempNewInvoice, New String() {"UID", "WorkUID", "DateCreated", "DateModified"}, True, General.EncodeMessage(TempIndexValues))
                        ToReturn = True
                    End If
                Case "Purchases"
                    Dim TempNewPurchase As DBClasses.PurchaseClass = TempModifiedObject

                    If Prg.DB.DBPurchases.Index.ContainsKey(TempNewPurchase.ID) Then
                        Dim TempIndexValues As New List(Of String)
                        TempIndexValues.Add(TempNewPurchase.InvoiceDate.Year.ToString)
                        TempIndexValues.Add(TempNewPurchase.InvoiceDate.Month.ToString)
                        TempIndexValues.Add(TempNewPurchase.InvoiceDate.Day.ToString)
                        ' Purchases add the invoice number, supplier ID and category after the
                        ' three date parts, so their index entry has six fields in this order.
                        TempIndexValues.Add(TempNewPurchase.InvoiceNumber)
                        TempIndexValues.Add(TempNewPurchase.SupplierID)
                        TempIndexValues.Add(TempNewPurchase.Category)

                        Prg.DB.DBPurchases.SaveRecord(TempNewPurchase.ID, TempNewPurchase, New String() {"UID", "WorkUID", "DateCreated", "DateModified"}, True, General.EncodeMessage(TempIndexValues))
                        ToReturn = True
                    End If
            End Select
            ToReturn = True
        Else
            Select Case TempDBName
                Case "Purchases"
                    Dim TempNewPurchase As DBClasses.PurchaseClass = TempModifiedObject
                    ' An empty ID marks a new purchase: the next U number is taken from Business,
                    ' and the Business save persists the raised counter before the record is
                    ' stored under that ID.
                    If TempNewPurchase.ID = "" Then
                        Prg.DB.Business.PurchaseIDCount += 1
                        Prg.DB.Business.Modified = True
                        Prg.DB.SaveDB()

                        TempNewPurchase.ID = "U" & Prg.DB.Business.PurchaseIDCount.ToString
                        Dim TempIndexValues As New List(Of String)
                        TempIndexValues.Add(TempNewPurchase.InvoiceDate.Year.ToString)
                        TempIndexValues.Add(TempNewPurchase.InvoiceDate.Month.ToString)
                        TempIndexValues.Add(TempNewPurchase.InvoiceDate.Day.ToString)
                        TempIndexValues.Add(TempNewPurchase.InvoiceNumber)
                        TempIndexValues.Add(TempNewPurchase.SupplierID)
                        TempIndexValues.Add(TempNewPurchase.Category)

                        Prg.DB.DBPurchases.SaveRecord(TempNewPurchase.ID, TempNewPurchase, New String() {"UID", "WorkUID", "DateCreated", "DateModified"}, True, General.EncodeMessage(TempIndexValues))
                        ToReturn = True
                    End If
            End Select
        End If

        Return ToReturn
    End Function

    'This function is used to modify any simple property of any DB object
    Public Function ModifyObject(ByRef TempDBUser As DBUserClass, ByVal TempItemToModifyWorkUID As Integer, ByRef TempDataList As List(Of String)) As List(Of Object)
        ' Applies a property list to the object with the given WorkUID after the same lock check
        ' as ModifyDBRecord. The list is a header, name/value pairs and a terminator, for example
        ' blank, Name, Lamp, Price.MSRP, 9.99, [-]. Plain pairs go to the object itself, dotted
        ' pairs to the child named before the dot. Returns an empty list when unauthorized or when
        ' the WorkUID is unknown, otherwise True followed by each child touched.
        Dim ToReturn As New List(Of Object)
        Dim UserIsAuthorized As Boolean = False

        If IsNothing(TempDBUser) Then
            UserIsAuthorized = True
        Else
            If TempDBUser.HasLock(TempItemToModifyWorkUID) Then
                UserIsAuthorized = True
            End If
        End If

        If UserIsAuthorized Then
            'Variables
            Dim TempCounter As Integer

            Dim TempIDs As New List(Of String)
            Dim TempPropertyNames As New List(Of String)
            Dim TempNewValues As New List(Of String)

            Dim TempNewData As New List(Of String)
            TempNewData.Add(TempDataList(0))


            'Tries to see if there are properties to modify in children objects.
            'Ex: Product.Price.MSRP, imediatly modifies the property of a child object
            For TempCounter = 1 To TempDataList.Count - 2 Step 2
                ' Pairs start at index 1 and step by 2, stopping before the last element, the
                ' terminator. In the example, Name and Lamp stay in the main list while Price.MSRP
                ' is split at its first dot into child Price and property MSRP;
                ' Price.Discount.Value would give child Price and property Discount.Value.
                If TempDataList(TempCounter).Contains(".") = True Then
                    Dim TempID As String = TempDataList(TempCounter).Substring(0, TempDataList(TempCounter).IndexOf("."))
                    Dim TempPropertyName As String = TempDataList(TempCounter).Substring(TempDataList(TempCounter).IndexOf(".") + 1)
                    TempIDs.Add(TempID)
                    TempPropertyNames.Add(TempPropertyName)
                    TempNewValues.Add(TempDataList(TempCounter + 1))
                Else
                    TempNewData.Add(TempDataList(TempCounter))
                    TempNewData.Add(TempDataList(TempCounter + 1))

                End If
            Next
            ' The terminator is copied last, and because TempDataList is ByRef the caller's
            ' variable now refers to this filtered list without the dotted pairs.
            TempNewData.Add(TempDataList(TempDataList.Count - 1))
            TempDataList = TempNewData

            'Modifies the main object
            Dim TempObjectToModify As Object = Nothing

            ' An unknown WorkUID leaves everything untouched and returns the list without True,
            ' although the dotted pairs have already been split off the caller's list.
            If DBFileClass.AllObjects.Contains(TempItemToModifyWorkUID.ToString) Then
                TempObjectToModify = DBFileClass.AllObjects.Item(TempItemToModifyWorkUID.ToString)
                TempObjectToModify.LoadFromList(TempDataList, , , DBFileClass.AllObjects, True)
                TempObjectToModify.Modified = True
                TempObjectToModify.DateModified = Now
                Call DBFileClass.AddModifiedObject(TempObjectToModify)
                SaveDB()

                Dim PropertyValue As Object = Nothing
                ' Each child change is wrapped as its own small list in the same format: blank
                ' header, one name/value pair and [-]. The child is fetched with GetPropertyValue
                ' on the main object, so the text before the dot is a property name of that
                ' object, and a child named in two pairs is loaded and saved twice.
                For TempCounter = 0 To TempIDs.Count - 1
                    PropertyValue = General.GetPropertyValue(TempObjectToModify, TempIDs(TempCounter), False, False)
                    ToReturn.Add(PropertyValue)
                    Dim TempNewlist As New List(Of String)
                    TempNewlist.Add("")
                    TempNewlist.Add(TempPropertyNames(TempCounter))
                    TempNewlist.Add(TempNewValues(TempCounter))
                    TempNewlist.Add("[-]")

                    PropertyValue.LoadFromList(TempNewlist, , , DBFileClass.AllObjects, True)
                    PropertyValue.Modified = True
                    PropertyValue.DateModified = Now

                    Call DBFileClass.AddModifiedObject(PropertyValue)
                    SaveDB()

                Next

                ' True is inserted at the front only on this path, so callers test element 0 and
                ' then read the modified children after it.
                ToReturn.Insert(0, True)
            End If

        End If
        Return ToReturn
    End Function
    ''' <summary>
    ''' Edits several child objects in one call. TempList(1) holds a serialized list of lists, and
    ''' in each inner list element 1 is a child's WorkUID. The only lock checked is on the parent's
    ''' WorkUID, and TempDBUser cannot be Nothing here because HasLock is called on it directly,
    ''' unlike in ModifyObject.
    ''' </summary>
    Public Function ModifyObjectChildren(ByRef TempDBUser As DBUserClass, ByVal TempItemToModifyWorkUID As Integer, ByRef TempList As Object) As Object
        Dim TempObjectID As String = TempItemToModifyWorkUID.ToString
        Dim ToReturn As Boolean = False

        Dim TempObjectToModify As Object = Nothing

        If TempDBUser.HasLock(TempObjectID) = True Then
            If DBFileClass.AllObjects.Contains(TempObjectID) Then
                TempObjectToModify = DBFileClass.AllObjects.Item(TempObjectID)
            End If

            Dim TempData As Object = General.DeSerialize(TempList(1), True)
            Dim TempList2 As Object = TempData

            For Each TempList3 As List(Of String) In TempList2

                Dim TempChildObject As Object = Nothing

                If DBFileClass.AllObjects.Contains(TempList3(1)) Then
                    TempChildObject = DBFileClass.AllObjects.Item(TempList3(1))
                    ' Blanking element 0 and removing element 1 turns header, WorkUID, name, value
                    ' and so on into the header-plus-pairs shape LoadFromList takes, the same
                    ' shape ModifyObject builds. Unknown child WorkUIDs are skipped, and the
                    ' database is saved once after all children.
                    TempList3(0) = ""
                    TempList3.RemoveAt(1)
                    TempChildObject.LoadFromList(TempList3, , , DBFileClass.AllObjects, True)
                    TempChildObject.Modified = True
                    DBFileClass.AddModifiedObject(TempChildObject)

                End If

            Next
            SaveDB()

            ToReturn = True
        End If

        Return ToReturn

    End Function

    'Used to remove any object stored in one or many object's property.
    Public Function RemoveObjectFromObject(ByRef TempDBUser As DBUserClass, ByVal TempPropertyName As String, ByRef TempWorkUID As Integer, ByRef TempObjectWorkUIDToRemoveFrom As Integer) As Boolean
        'Returns a boolean if the function succeded

        'Removes object (by its WorkUID) from the object WorkUID
        Dim ToReturn As Boolean = False
        ' Detaches a child from one collection property of one parent under the AllObjects lock.
        ' The child's ParentWorkUIDs act as a reference count: when the removed parent was its
        ' last, the child also leaves AllObjects and can no longer be found by WorkUID. A Nothing
        ' user skips the unlock, which is how ProcessCost calls it.
        Dim ObjectToRemoveFrom As Object = Nothing
        Dim ObjectToRemove As Object = Nothing

        SyncLock DBFileClass.AllObjects
            ObjectToRemove = DBFileClass.AllObjects.Item(TempWorkUID.ToString)
            ObjectToRemoveFrom = DBFileClass.AllObjects.Item(TempObjectWorkUIDToRemoveFrom.ToString)
            Dim PropertyValue As Object = Nothing

            PropertyValue = General.GetPropertyValue(ObjectToRemoveFrom, TempPropertyName, False, False)
            PropertyValue.Remove(ObjectToRemove)
            If IsNothing(TempDBUser) = False Then
                Unlock(TempDBUser, TempWorkUID.ToString)
            End If

            If ObjectToRemoveFrom Is Business And TempPropertyName = "Tongues" Then
                Prg.ErrorManager.AddError("DBClass->RemoveObjectFromObject: Implement Remove tongues from all objects.")
            End If

            ' Removing a property definition from Business also removes it from every product's
            ' PropertyValues and from every property group's GroupObjects, with a command record
            ' for each removal, so no product keeps a value whose definition is gone.
            If ObjectToRemoveFrom Is Business And TempPropertyName = "PropertyDefinitions" Then
                SyncLock Business.Products
                    For Each TempProduct As DBClasses.ProductClass In Business.Products
                        Dim TempToRemove As New List(Of DBClasses.PropertyValueClass)

                        For Each TempProductPropertyValue As DBClasses.PropertyValueClass In TempProduct.PropertyValues
                            If TempProductPropertyValue.Definition Is ObjectToRemove Then
                                TempToRemove.Add(TempProductPropertyValue)
                            End If
                        Next

                        ' Values are removed in this second pass because changing PropertyValues
                        ' inside the For Each over it would make the enumerator throw.
                        For Each TempProductPropertyValue As DBClasses.PropertyValueClass In TempToRemove
                            TempProduct.PropertyValues.Remove(TempProductPropertyValue)

                            DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.RemoveObjectFromObject, {"PropertyValues", TempProductPropertyValue.UID.ToString, TempProduct.UID.ToString}, True)
                        Next
                    Next
                End SyncLock
                SyncLock Business.PropertyGroups
                    For Each TempGroupPropertyDefinition As DBClasses.GroupPropertyDefinitionsClass In Business.PropertyGroups
                        If TempGroupPropertyDefinition.GroupObjects.Contains(ObjectToRemove) Then
                            TempGroupPropertyDefinition.GroupObjects.Remove(ObjectToRemove)

                            DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.RemoveObjectFromObject, {"GroupObjects", ObjectToRemove.UID.ToString, TempGroupPropertyDefinition.UID.ToString}, True)
                            Prg.DB.Comm.SendRemovedObjectEvent("GroupObjects", ObjectToRemove.WorkUID, TempGroupPropertyDefinition.WorkUID)
                        End If
                    Next
                End SyncLock
            End If
            ObjectToRemove.ParentWorkUIDs.Remove(TempObjectWorkUIDToRemoveFrom)

            If ObjectToRemove.ParentWorkUIDs.Count = 0 Then
                DBFileClass.AllObjects.Remove(TempWorkUID.ToString)
            End If
        End SyncLock

        ' The command record is written after the lock is released, using the two objects captured
        ' inside it, so it still works when the child has just left AllObjects.
        DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.RemoveObjectFromObject, {TempPropertyName, ObjectToRemove.UID.ToString, ObjectToRemoveFrom.UID.ToString}, True)

        ToReturn = True

        Return ToReturn
    End Function

    ''' <summary>
    ''' Asks every parent listed in the object's ParentWorkUIDs to drop it through RemoveChild,
    ''' which returns the property names it was removed from; one command record is written per
    ''' name, so a parent that held the object in two properties gives two records. The work runs
    ''' under a lock on the object itself.
    ''' </summary>
    Public Function RemoveObjectFromAllParents(ByRef TempDBUser As DBUserClass, ByRef TempWorkUID As Long, ByRef TempObjectWorkUIDToRemoveFrom As Long) As Boolean
        Dim ToReturn As Boolean = False
        Dim ObjectToRemove As Object = DBFileClass.AllObjects.Item(TempWorkUID.ToString)

        SyncLock ObjectToRemove
            Dim TempParentObject As Object = Nothing
            Dim TempParentWorkUID As Long
            For Each TempParentWorkUID In ObjectToRemove.ParentWorkUIDs
                TempParentObject = DBFileClass.AllObjects.Item(TempParentWorkUID.ToString)
                Dim TempRemovedProperty As List(Of String) = TempParentObject.RemoveChild(ObjectToRemove)
                If TempRemovedProperty.Count > 0 Then
                    Dim TempProperty As String = ""
                    For Each TempProperty In TempRemovedProperty
                        DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.RemoveObjectFromObject, {TempProperty, ObjectToRemove.UID.ToString, TempParentObject.UID.ToString}, True)
                    Next
                End If

            Next

            ToReturn = True
        End SyncLock

        Return ToReturn
    End Function

    ''' <summary>
    ''' Puts an existing object into a single-valued property, replacing whatever was there, and
    ''' records the target as its parent; only the assignment itself runs under a lock on the
    ''' target, and the target is then flagged, registered as modified and saved.
    ''' </summary>
    Public Function AttachSingleObject(ByRef TempDBUser As DBUserClass, ByVal TempAttachObjectWorkUID As Long, ByRef TempPropertyName As String, ByRef TempAttachToWorkUID As Long) As Boolean
        Dim ToReturn As Boolean = False

        Dim ObjectToAttach As Object = DBFileClass.AllObjects.Item(TempAttachObjectWorkUID.ToString)
        Dim ObjectAttachedTo As Object = Nothing
        ObjectAttachedTo = DBFileClass.AllObjects.Item(TempAttachToWorkUID.ToString)

        SyncLock ObjectAttachedTo
            General.SetPropertyValue(ObjectAttachedTo, TempPropertyName, ObjectToAttach)
        End SyncLock

        ObjectToAttach.AddParentWorkUID(ObjectAttachedTo.WorkUID)
        ObjectAttachedTo.Modified = True
        ObjectAttachedTo.DateModified = Now
        DBFileClass.AddModifiedObject(ObjectAttachedTo)
        SaveDB()
        ToReturn = True

        Return ToReturn
    End Function
    ''' <summary>
    ''' The current value is read before the property is cleared, so its ParentWorkUIDs and UID are
    ''' still reachable afterwards; the property must hold an object, because a Nothing value makes
    ''' the ParentWorkUIDs access fail. Here the command record is written before SaveDB, the
    ''' reverse of the Add methods.
    ''' </summary>
    Public Function DetachSingleObject(ByRef TempDBUser As DBUserClass, ByRef TempPropertyName As String, ByRef TempDetachFromWorkUID As Long) As Boolean
        Dim ToReturn As Boolean = False

        Dim ObjectAttachedTo As Object = Nothing

        ObjectAttachedTo = DBFileClass.AllObjects.Item(TempDetachFromWorkUID.ToString)

        Dim PropertyValue As Object = General.GetPropertyValue(ObjectAttachedTo, TempPropertyName, False, False)

        SyncLock ObjectAttachedTo
            General.SetPropertyValue(ObjectAttachedTo, TempPropertyName, Nothing)

        End SyncLock

        PropertyValue.ParentWorkUIDs.Remove(ObjectAttachedTo.WorkUID)
        ObjectAttachedTo.Modified = True
        ObjectAttachedTo.DateModified = Now

        DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.RemoveObjectFromObject, {TempPropertyName, PropertyValue.UID.ToString, ObjectAttachedTo.UID.ToString}, True)
        SaveDB()
        ToReturn = True

        Return ToReturn
    End Function
#Region "FileManagement"
    Private Function GetNewFileName(ByVal TempExtension As String) As String
        'Finds a free file name in the first sub directory of Files that holds less than MaxFilesPerDirectory files
        'Returns the file name relative to the Files directory
        Dim ToReturn As String = ""
        Dim TempDirectoryNumber As Integer
        Dim TempDatePrefix As String
        Dim TempSubDirectory As String
        Dim TempFileCount As Long
        Dim TempFound As Boolean
        Dim TempFileNumber As Integer

        SyncLock GetNewFileNameLock
            ' Folders are created on demand, so a missing Files folder or numbered sub-folder is
            ' not an error; each full folder is skipped, and a new numbered folder appears once
            ' all lower ones are full.
            If System.IO.Directory.Exists(Prg.Settings.DataPath & "Files") = False Then
                System.IO.Directory.CreateDirectory(Prg.Settings.DataPath & "Files")
            End If

            TempFileCount = 0
            TempDirectoryNumber = 1
            TempSubDirectory = ""
            TempDatePrefix = ""
            ' The name is the date prefix plus the lowest free counter. Example: with Files\1 full
            ' at MaxFilesPerDirectory and Files\2 holding P1.jpg and P2.jpg, where P is the
            ' prefix, the result is 2\P3.jpg, relative to the Files folder.
            TempDatePrefix = Format(Now, "yyyyMMdd-")
            TempFound = False

            Do While TempFound = False
                If System.IO.Directory.Exists(Prg.Settings.DataPath & "Files\" & TempDirectoryNumber.ToString) = False Then
                    System.IO.Directory.CreateDirectory(Prg.Settings.DataPath & "Files\" & TempDirectoryNumber.ToString)
                End If

                TempFileCount = General.GetFileCount(Prg.Settings.DataPath & "Files\" & TempDirectoryNumber.ToString)
                If TempFileCount < MaxFilesPerDirectory Then
                    TempSubDirectory = TempDirectoryNumber.ToString & "\"
                    TempFileNumber = 1
                    ' Counting restarts at 1 in each folder, so the same short name can occur in
                    ' different folders on the same day; the folder part of the returned name
                    ' keeps them apart.
                    Do While System.IO.File.Exists(Prg.Settings.DataPath & "Files\" & TempSubDirectory & TempDatePrefix & TempFileNumber.ToString & "." & TempExtension)
                        TempFileNumber += 1
                    Loop
                    ToReturn = TempSubDirectory & TempDatePrefix & TempFileNumber.ToString & "." & TempExtension
                    TempFound = True
                Else
                    TempDirectoryNumber += 1
                End If
            Loop
        End SyncLock

        Return ToReturn
    End Function
    ''' <summary>
    ''' Stores the data under a fresh name from GetNewFileName and returns that relative name, the
    ''' value FileClass.FileName holds. For a jpg extension in any letter case, a thumbnail made by
    ''' General.GetThumbnail with 300 by 300 is saved beside it through General.SaveJPG with 95,
    ''' named with -thumb before the extension as GetThumbnailFileName computes; other extensions,
    ''' jpeg included, get no thumbnail.
    ''' </summary>
    Private Function SaveNewFile(ByRef TempFileData As String, ByVal TempExtension As String) As String
        Dim ToReturn As String = ""

        'TempExtension, Extension the filename should have
        'Returns file name
        Dim TempFileName As String = ""
        TempFileName = GetNewFileName(TempExtension)
        ToReturn = TempFileName

        General.SaveBinaryFile(Prg.Settings.DataPath & "Files\" & TempFileName, TempFileData, False)

        If TempExtension.ToLower = "jpg" Then
            Dim TempImage As Image = New Bitmap(IO.Path.GetFullPath(Prg.Settings.DataPath & "Files\" & TempFileName))
            Dim TempThumbnail As Image = General.GetThumbnail(TempImage, 300, 300)
            Dim TempFileNameNoExtension As String = TempFileName.Substring(0, TempFileName.LastIndexOf("."))
            General.SaveJPG(TempThumbnail, Prg.Settings.DataPath & "Files\" & TempFileNameNoExtension & "-thumb." & TempExtension, 95)
        End If
        Return ToReturn

    End Function

    ''' <summary>
    ''' Creates a FileClass record for the data, saves the bytes to disk and appends the record to a
    ''' List(Of FileClass) property of the target object. Returns the new file's WorkUID, or 0 after
    ''' logging an error when the target lookup gives Nothing. The file's ID comes from
    ''' Business.FileIDCount with prefix F, the same counter scheme as GetNewPerson.
    ''' </summary>
    Public Function AddFileToObject(ByVal TempWorkUID As Long, ByVal TempProperty As String, ByRef TempFileData As String, ByVal TempExtension As String, ByVal TempDescription As String) As Long
        Dim ToReturn As Long = 0
        Dim ObjectToAddTo As Object = Nothing

        ObjectToAddTo = DBFileClass.AllObjects.Item(TempWorkUID.ToString)

        If IsNothing(ObjectToAddTo) = False Then
            Dim NewFile As New DBClasses.FileClass
            NewFile.AddParentWorkUID(TempWorkUID)
            NewFile.Description = TempDescription

            NewFile.Delete = False
            NewFile.Modified = True

            Prg.DB.Business.FileIDCount += 1
            NewFile.ID = "F" & Prg.DB.Business.FileIDCount.ToString

            DBFileClass.AddModifiedObject(NewFile)

            ' The file name is set right after the object is registered as modified, so it is in
            ' place before the SaveDB call below.
            NewFile.FileName = SaveNewFile(TempFileData, TempExtension)

            ObjectToAddTo.DateModified = Now

            Dim ObjectFiles As List(Of DBClasses.FileClass) = General.GetPropertyValue(ObjectToAddTo, TempProperty, False, False)
            ObjectFiles.Add(NewFile)

            SaveDB()
            DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.AddObjectToObject, {TempProperty, NewFile.UID.ToString, ObjectToAddTo.UID.ToString}, True)

            DBFileClass.AddNewObjects(NewFile)

            ToReturn = NewFile.WorkUID

        Else
            Prg.ErrorManager.AddError("DB->DBClass->AddFileToObject: Object not found from WorkUID: " & TempWorkUID.ToString)
        End If
        Return ToReturn
    End Function
    ''' <summary>
    ''' Overwrites the stored bytes in place under the same name, so every FileClass reference stays
    ''' valid, and rebuilds the thumbnail the way SaveNewFile does when the extension is jpg in any
    ''' letter case.
    ''' </summary>
    Public Sub ModifyFile(ByVal TempWorkUID As Long, ByRef TempFileData As String)
        Dim TempExtension As String
        Dim TempFilePath As String
        Dim TempFile As DBClasses.FileClass = Nothing

        TempFile = DBFileClass.AllObjects.Item(TempWorkUID.ToString)
        TempFilePath = ""
        TempFilePath = Prg.Settings.DataPath & "Files\" & TempFile.FileName

        General.SaveBinaryFile(TempFilePath, TempFileData, False)

        TempExtension = ""
        TempExtension = General.GetFileExtension(TempFilePath)

        If TempExtension.ToLower = "jpg" Then
            Dim TempImage As Image = New Bitmap(IO.Path.GetFullPath(TempFilePath))
            Dim TempThumbnail As Image = General.GetThumbnail(TempImage, 300, 300)

            Dim TempFileNameNoExtension As String = TempFilePath.Substring(0, TempFilePath.LastIndexOf("."))
            General.SaveJPG(TempThumbnail, TempFileNameNoExtension & "-thumb." & TempExtension, 95)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The FileClass is fetched before the removal because RemoveObjectFromObject drops it from
    ''' AllObjects when this was its last parent; the disk file and thumbnail are deleted only in
    ''' that case, so a file shared by several objects stays on disk.
    ''' </summary>
    Public Sub RemoveFileFromObject(ByRef TempDBUser As DBUserClass, ByVal TempObjectWorkUID As Long, ByVal TempFileWorkUID As Long, ByVal TempProperty As String)
        Dim TempFile As DBClasses.FileClass = Nothing


        TempFile = DBFileClass.AllObjects.Item(TempFileWorkUID.ToString)

        RemoveObjectFromObject(TempDBUser, TempProperty, TempFileWorkUID, TempObjectWorkUID)

        If TempFile.ParentWorkUIDs.Count = 0 Then
            DeleteFile(TempFile)
        End If
    End Sub
    ''' <summary>
    ''' Deletes the data file and its -thumb companion from the Files folder; each is checked for
    ''' existence first, so a thumbnail that was never created, as for non-jpg files, causes no
    ''' error.
    ''' </summary>
    Private Sub DeleteFile(ByRef TempFileObject As DBClasses.FileClass)
        Dim TempFileName As String = ""
        TempFileName = TempFileObject.FileName
        Dim TempThumbnailFileName As String = ""
        TempThumbnailFileName = General.GetFileNameWithoutExtension(TempFileName) & "-thumb." & General.GetFileExtension(TempFileName)

        If System.IO.File.Exists(Prg.Settings.DataPath & "Files\" & TempFileName) Then
            System.IO.File.Delete(Prg.Settings.DataPath & "Files\" & TempFileName)
        End If
        If System.IO.File.Exists(Prg.Settings.DataPath & "Files\" & TempThumbnailFileName) Then
            System.IO.File.Delete(Prg.Settings.DataPath & "Files\" & TempThumbnailFileName)
        End If

    End Sub
    ''' <summary>
    ''' Creates TempQuantity coupons with the same value, type, minimum and expiry; zero or a
    ''' negative quantity creates none. Each coupon gets its code from CouponClass.GetCode and is
    ''' added to Business.Coupons, saved and announced before the next is made, so a failure part
    ''' way leaves the earlier coupons in place.
    ''' </summary>
    Public Sub CreateCoupons(ByRef TempDBUser As DBUserClass, ByVal TempValue As Decimal, ByVal TempIsPercentage As Boolean, ByVal TempMinOrder As Decimal, ByVal TempExpirationDate As Date, ByVal TempQuantity As Integer)

        Dim TempCounter As Integer
        Dim TempCoupon As DBClasses.CouponClass
        For TempCounter = 1 To TempQuantity
            TempCoupon = Nothing
            TempCoupon = GetNewCoupon()
            TempCoupon.Value = TempValue
            TempCoupon.IsPercentage = TempIsPercentage
            TempCoupon.ExpirationDate = TempExpirationDate
            TempCoupon.MinimumOrder = TempMinOrder
            TempCoupon.GetCode()
            TempCoupon.DateCreated = Now
            AddObjectToObject(TempDBUser, Prg.DB.Business.WorkUID, "Coupons", TempCoupon.WorkUID)
            Prg.DB.Comm.SendAddedObjectEvent(DBFileClass.AllObjects.Item(TempCoupon.WorkUID.ToString).GetType.ToString, "Coupons", TempCoupon.WorkUID, Prg.DB.Business.WorkUID)
        Next

    End Sub

    ''' <summary>
    ''' Updates a product's sales totals and stock for one invoice line. TempQuantitySold is text
    ''' converted with Val, so leading digits are used and empty text counts as 0. Stock comes off
    ''' the product itself when the bundle quantity is 1 and off the bundle with that quantity
    ''' otherwise, and never goes below 0; TempError is not assigned here.
    ''' </summary>
    Public Sub ProcessProductSold(ByRef TempProduct As DBClasses.ProductClass, ByVal TempQuantitySold As String, ByVal TempBundleQuantity As Integer, ByVal TempPrice As Decimal, Optional ByRef TempError As String = "")

        Dim TempQuantitySold2 As Integer = Val(TempQuantitySold)
        Dim TempCostOld As Decimal = Nothing
        '   Total cost is needed to update the profit

        TempCostOld = ProcessCost(TempProduct, TempQuantitySold2 * TempBundleQuantity)

        '   Substract the product cost from the amount
        TempProduct.SoldProfit = Math.Round(TempProduct.SoldProfit + ((TempPrice * TempQuantitySold2) - TempCostOld), 2)
        ' Worked example: 2 sold at 10 each with bundle quantity 1 and a cost of 12 from
        ' ProcessCost raises SoldProfit by 20 - 12 = 8, SoldAmount by 20 and SoldQuantity by 2.
        ' For a bundle of 6, cost and SoldQuantity count 12 units while the amount still uses 2
        ' times the bundle price.
        TempProduct.SoldAmount = Math.Round(TempProduct.SoldAmount + (TempQuantitySold2 * TempPrice), 2)
        TempProduct.SoldQuantity = Math.Round(TempProduct.SoldQuantity + (TempQuantitySold2 * TempBundleQuantity), 2)


        ' A bundle quantity of 1 means single units, so product stock drops; otherwise the bundle
        ' found by GetBundleFromQuantity loses TempQuantitySold units of its own stock, and a
        ' missing bundle is only logged while the totals above are still saved.
        If TempBundleQuantity = 1 Then
            TempProduct.InStock = TempProduct.InStock - (TempQuantitySold2)
            If TempProduct.InStock < 0 Then
                TempProduct.InStock = 0
            End If
            '   Verify if the quantity is 1 or another value
            '   It means that this is the single item
        Else
            Dim TempBundleToUpdate As DBClasses.BundleClass = Nothing
            TempBundleToUpdate = TempProduct.GetBundleFromQuantity(TempBundleQuantity)

            If IsNothing(TempBundleToUpdate) = False Then
                TempBundleToUpdate.InStock = TempBundleToUpdate.InStock - TempQuantitySold2

                If TempBundleToUpdate.InStock < 0 Then
                    TempBundleToUpdate.InStock = 0
                End If

                ModifyObjectDirect(TempBundleToUpdate)
                Prg.DB.Comm.SendModifiedObjectEvent(TempBundleToUpdate)
            Else
                'Handle bundle quantity not found error
                Prg.ErrorManager.AddError("DBClass->ProcessProductSold: Bundle quantity not found: " & TempBundleQuantity.ToString & " in product " & TempProduct.ID)
            End If
        End If
        ModifyObjectDirect(TempProduct)
        Prg.DB.Comm.SendModifiedObjectEvent(TempProduct)

    End Sub

    Public Function ProcessCost(ByRef TempProduct As DBClasses.ProductClass, ByVal TempQuantitySold As Integer) As Decimal

        'Takes the cost list of a product
        'substracts the specified quantity starting from the oldest
        'ending to the newest cost
        'After all costs, if there is a quantity
        'and cost is a positive value
        'the cost is still substracted
        'Returns the cost used
        Dim ToReturn As Decimal = 0
        Dim TempCountCost As Integer
        Dim TempCostFromList As DBClasses.CostClass

        Dim TempCostUsed As Decimal = 0
        Dim TempCountQuantity As Integer = 0

        Dim TempCostsToRemove As New List(Of DBClasses.CostClass)


        Dim TempCurrentCostPrice As Decimal = 0

        TempCountQuantity = TempQuantitySold

        ' A negative quantity is a return: the units come back as a new cost entry priced at the
        ' average cost so far, (SoldAmount - SoldProfit) / SoldQuantity rounded to 2 places, so
        ' amount 100, profit 40 and quantity 12 give 5. With SoldQuantity at 0 this Decimal
        ' division throws.
        If TempQuantitySold < 0 Then
            Dim TempAvgPrice As Decimal = 0
            TempAvgPrice = (TempProduct.SoldAmount - TempProduct.SoldProfit) / TempProduct.SoldQuantity
            Dim TempNewCost As DBClasses.CostClass = GetNewCost()
            TempNewCost.Quantity = Math.Abs(TempQuantitySold)
            TempNewCost.Price = Math.Round(TempAvgPrice, 2)

            AddObjectToObject(Nothing, TempProduct.WorkUID, "Costs", TempNewCost.WorkUID)
            Prg.DB.Comm.SendAddedObjectEvent("Cost", "Costs", TempNewCost.WorkUID, TempProduct.WorkUID)
        End If

        'This part add the Costs and quantities
        For TempCountCost = 0 To TempProduct.Costs.Count - 1
            'A value is not usable in quantity but in price, so let's substract on the Quantities

            '   It first goes through the Costs list
            Dim CostChanged As Boolean = False
            Dim CostRemoved As Boolean = False

            TempCostFromList = TempProduct.Costs(TempCountCost)

            ' The price is captured for every entry, used or not, so after the loop it holds the
            ' last entry's price, which prices any leftover quantity below.
            TempCurrentCostPrice = TempCostFromList.Price

            ' Consumption is first in, first out over the Costs list. Example: costs 3 at 2 then 5
            ' at 4, selling 4: the first entry is used up for 6 and queued for removal, the second
            ' gives 1 at 4 and keeps quantity 4, for a total of 10. Negative quantities skip this
            ' step because the count is not above 0.
            If TempCountQuantity > 0 Then

                If TempCountQuantity < TempCostFromList.Quantity Then
                    '   If there is more quantity in the cost than the quantity wanted
                    TempCostUsed = TempCostUsed + TempCountQuantity * TempCostFromList.Price
                    '       multiply the quantity wanted for the cost
                    TempCostFromList.Quantity = TempCostFromList.Quantity - TempCountQuantity
                    '       subsctract the quantity used from the quantity
                    TempCountQuantity = 0
                    '       since all quantity was now substracted, the quantity to subsctract now is 0
                    CostChanged = True
                ElseIf TempCountQuantity = TempCostFromList.Quantity Then
                    '   if the quantity in the cost is the same as the quantity wanted
                    TempCostUsed = TempCostUsed + (TempCountQuantity * TempCostFromList.Price)
                    '       multiply the quantity wanted for the cost
                    'The quantity is used, changing everything to 0 and removing the cost
                    TempCountQuantity = 0
                    CostRemoved = True
                Else
                    TempCostUsed = TempCostUsed + (TempCostFromList.Quantity * TempCostFromList.Price)

                    TempCountQuantity = TempCountQuantity - TempCostFromList.Quantity

                    CostRemoved = True
                End If
            End If

            If CostChanged = True Then
                TempCostFromList.Modified = True
                ModifyObjectDirect(TempCostFromList)
                Prg.DB.Comm.SendModifiedObjectEvent(TempCostFromList)
            End If
            If CostRemoved = True Then
                TempCostsToRemove.Add(TempCostFromList)
            End If

        Next
        ' Leftover quantity is priced at the last entry's price when that is positive: selling 10
        ' against a single entry of 3 at 2 gives 6 plus 7 at 2, so 20. Otherwise the historical
        ' average is used only when amount, quantity and profit are all non-zero, and else the
        ' leftover adds nothing. For a return the leftover is the negative quantity itself, so the
        ' cost comes out negative.
        If TempCountQuantity <> 0 Then
            If TempCurrentCostPrice > 0 Then
                TempCostUsed = TempCostUsed + (TempCountQuantity * TempCurrentCostPrice)
            ElseIf TempProduct.SoldAmount <> 0 And TempProduct.SoldQuantity > 0 And TempProduct.SoldProfit <> 0 Then
                '   This part finds the average cost to add for the leftover quantity
                Dim TempCostToAddAvgValue As Decimal = 0
                TempCostToAddAvgValue = (TempProduct.SoldAmount - TempProduct.SoldProfit) / TempProduct.SoldQuantity

                If TempCostToAddAvgValue <> 0 Then
                    TempCostToAddAvgValue = Math.Round(TempCostToAddAvgValue, 2)
                    TempCostUsed = TempCostUsed + (TempCountQuantity * TempCostToAddAvgValue)
                End If
            End If

            TempCountQuantity = 0
        End If


        ' Used-up costs are removed after the loop, since removing them inside the indexed loop
        ' would shift the later entries; each removal goes through RemoveObjectFromObject with no
        ' user, so no lock is involved.
        For TempCountCost = 0 To TempCostsToRemove.Count - 1
            Call RemoveObjectFromObject(Nothing, "Costs", TempCostsToRemove(TempCountCost).WorkUID, TempProduct.WorkUID)
            Prg.DB.Comm.SendRemovedObjectEvent("Costs", TempCostsToRemove(TempCountCost).WorkUID, TempProduct.WorkUID)
        Next

        ToReturn = TempCostUsed
        '   Returns the total cost used in money

        Return ToReturn
    End Function
    ''' <summary>
    ''' Finalizes an invoice: takes a new number for its date from InvoicesData, updates stock and
    ''' costs through ProcessInvoiceProducts, updates the customer's invoice list, deposits and
    ''' payment dates, then stores the invoice through InvoicesData.AddInvoice. The dictionary
    ''' always has InvoiceNumber, empty when none could be had, and has Error with a list of
    ''' messages only when something failed; without a number nothing else runs.
    ''' </summary>
    Public Function ConfirmInvoice(ByRef TempInvoice As DBClasses.InvoiceClass) As Object
        Dim ToReturn As New Dictionary(Of String, Object)
        Dim TempErrors As New List(Of String)

        'Find first free case in the list trying to fill it, process contacts, salable items and SalesRep action
        Dim TempInvoiceNumber As String = ""
        TempInvoiceNumber = Prg.DB.InvoicesData.GetNewInvoiceNumber(TempInvoice.InvoiceDate)
        ToReturn.Add("InvoiceNumber", TempInvoiceNumber)

        If TempInvoiceNumber <> "" Then
            TempInvoice.InvoiceNumber = TempInvoiceNumber

            ' Stock and costs are processed before the customer lookup, so they are applied even
            ' when the customer ID turns out to be unknown.
            ProcessInvoiceProducts(TempInvoice)

            If TempInvoice.CustomerID <> "" Then
                Dim TempCustomer As DBClasses.PersonClass = Nothing
                TempCustomer = Prg.DB.Business.FindPersonByID(TempInvoice.CustomerID)
                If IsNothing(TempCustomer) = False Then
                    TempCustomer.Invoices.Add(TempInvoice.InvoiceNumber)

                    ' A deposit on the invoice is recreated as a new DepositClass on the customer
                    ' with InvoiceNumberEmitted set to this invoice's number, which is the field
                    ' SetUsedDeposit later matches on.
                    If IsNothing(TempInvoice.Deposit) = False Then
                        Dim TempNewDeposit As DBClasses.DepositClass = Nothing
                        TempNewDeposit = GetNewDeposit()
                        Dim TempOldDeposit As DBClasses.DepositClass = TempInvoice.Deposit

                        TempNewDeposit.Amount = TempOldDeposit.Amount
                        TempNewDeposit.DateCreated = Now
                        TempNewDeposit.DateModified = TempOldDeposit.DateModified
                        TempNewDeposit.InvoiceNumberEmitted = TempInvoice.InvoiceNumber
                        TempNewDeposit.InvoiceNumberUsed = TempOldDeposit.InvoiceNumberUsed
                        TempNewDeposit.Note = TempOldDeposit.Note

                        TempOldDeposit = Nothing
                        AddObjectToObject(Nothing, TempCustomer.WorkUID, "Deposits", TempNewDeposit.WorkUID)
                        Prg.DB.Comm.SendAddedObjectEvent(DBFileClass.AllObjects.Item(TempNewDeposit.WorkUID.ToString).GetType.ToString, "Deposits", TempNewDeposit.WorkUID, TempCustomer.WorkUID)
                    End If

                    Dim TempDeposit As DBClasses.InvoicePaymentClass
                    Dim TempInvoiceDepositNumber As String
                    Dim TempDepositInvoice As DBClasses.InvoiceClass
                    ' Deposit payments carry the deposit invoice's number in Reference; each marks
                    ' that deposit as used by this invoice and takes the deposit invoice's date as
                    ' its payment date, while every other payment is dated with this invoice's
                    ' date.
                    For Each TempDeposit In TempInvoice.Payments
                        If TempDeposit.IsDeposit = True Then
                            TempInvoiceDepositNumber = ""
                            TempInvoiceDepositNumber = TempDeposit.Reference
                            SetUsedDeposit(TempInvoiceDepositNumber, TempInvoiceNumber, TempCustomer.WorkUID)

                            TempDepositInvoice = Nothing
                            TempDepositInvoice = Prg.DB.DBInvoices.LoadRecord(TempInvoiceDepositNumber)
                            If IsNothing(TempDepositInvoice) = False Then
                                TempDeposit.PaymentDate = TempDepositInvoice.InvoiceDate
                            Else
                                Prg.ErrorManager.AddError("DBClass->ConfirmInvoice: Could not find deposit invoice: " & TempInvoiceDepositNumber)
                            End If
                        Else
                            TempDeposit.PaymentDate = TempInvoice.InvoiceDate
                        End If
                    Next

                    ModifyObjectDirect(TempCustomer)
                    Prg.DB.Comm.SendModifiedObjectEvent(TempCustomer)
                Else
                    TempErrors.Add("Could not find customer ID: " & TempInvoice.CustomerID)
                End If
            End If
            Prg.DB.InvoicesData.AddInvoice(TempInvoice)
        Else
            TempErrors.Add("Could not get new invoice number")
        End If

        If TempErrors.Count > 0 Then
            ToReturn.Add("Error", TempErrors)
        End If
        Return ToReturn
    End Function
    ''' <summary>
    ''' Marks a deposit as used in two places: every DepositClass on the customer whose
    ''' InvoiceNumberEmitted matches, and the Deposit on the stored deposit invoice. The stored
    ''' invoice is updated only while its InvoiceNumberUsed is still empty; if it is already set an
    ''' error is logged and the value kept. The customer WorkUID arrives as a string and is used
    ''' directly as the AllObjects key.
    ''' </summary>
    Public Sub SetUsedDeposit(ByVal TempInvoiceDepositEmitted As String, ByVal TempInvoiceDepositUsed As String, ByVal TempCustomerWorkUID As String)
        Dim TempMember As DBClasses.PersonClass = Nothing

        TempMember = DBFileClass.AllObjects((TempCustomerWorkUID).ToString)
        If IsNothing(TempMember) = False Then
            SyncLock TempMember.Deposits
                Dim TempDeposit As DBClasses.DepositClass = Nothing
                For Each TempDeposit In TempMember.Deposits
                    If TempDeposit.InvoiceNumberEmitted = TempInvoiceDepositEmitted Then
                        TempDeposit.InvoiceNumberUsed = TempInvoiceDepositUsed
                        ModifyObjectDirect(TempDeposit)
                        Prg.DB.Comm.SendModifiedObjectEvent(TempDeposit)
                    End If
                Next
            End SyncLock

            Dim TempDepositInvoice As DBClasses.InvoiceClass = Nothing
            TempDepositInvoice = DBInvoices.LoadRecord(TempInvoiceDepositEmitted)
            If IsNothing(TempDepositInvoice) = False Then
                If IsNothing(TempDepositInvoice.Deposit) = False Then
                    If TempDepositInvoice.Deposit.InvoiceNumberUsed = "" Then
                        TempDepositInvoice.Deposit.InvoiceNumberUsed = TempInvoiceDepositUsed
                        InvoicesData.AddInvoice(TempDepositInvoice)
                    Else
                        Prg.ErrorManager.AddError("DBClass->SetUsedDeposit: InvoiceNumberUsed already set in invoice: " & TempInvoiceDepositEmitted)
                    End If
                Else
                    Prg.ErrorManager.AddError("DBClass->SetUsedDeposit: Could not find Deposit in Invoice: " & TempInvoiceDepositEmitted)
                End If
            Else
                Prg.ErrorManager.AddError("DBClass->SetUsedDeposit: Could not find invoice in Invoice DB: " & TempInvoiceDepositEmitted)
            End If
        Else
            Prg.ErrorManager.AddError("DBClass->SetUsedDeposit: Could not find customer from WorkUID")
        End If
    End Sub
    ''' <summary>
    ''' Lines with an empty ProductID are skipped, and an ID with no matching product is logged and
    ''' skipped, so one bad line does not stop the rest. The quantity is passed as a number to
    ''' ProcessProductSold's String parameter and converted back there with Val.
    ''' </summary>
    Public Sub ProcessInvoiceProducts(ByRef TempInvoice As DBClasses.InvoiceClass)
        'Processes the steps that need to be done in the Inventory
        Dim TempInvoiceItem As DBClasses.InvoiceProductItemClass
        For Each TempInvoiceItem In TempInvoice.InvoiceItems
            If TempInvoiceItem.ProductID <> "" Then
                Dim TempProduct As DBClasses.ProductClass = Nothing
                TempProduct = Prg.DB.Business.FindProductByID(TempInvoiceItem.ProductID)
                If IsNothing(TempProduct) = False Then
                    Dim TempQuantity As Integer = 0
                    Dim TempBundleQty As Integer = 0
                    Dim TempPrice As Decimal = 0
                    Dim TempError As String = ""

                    TempQuantity = TempInvoiceItem.Quantity
                    TempBundleQty = TempInvoiceItem.BundleQty
                    TempPrice = TempInvoiceItem.Price

                    ProcessProductSold(TempProduct, TempQuantity, TempBundleQty, TempPrice, TempError)
                    If TempError <> "" Then Prg.ErrorManager.AddError("DBClass->ProcessInvoiceProducts: ProcessProductSold error: " & vbNewLine & TempError & vbNewLine & "on invoice: " & TempInvoice.InvoiceNumber)
                Else
                    Prg.ErrorManager.AddError("DBClass->ProcessInvoiceProducts: Could not find product ID: " & TempInvoiceItem.ProductID)
                End If
            End If
        Next
    End Sub

    'Shopping basket items procedure
    Public Sub RemoveItemsFromBasket(ByRef TempDBUser As DBUserClass, ByRef TempWorkUIDs As List(Of Long))
        ' Removes from the calling user's own sales rep basket every entry whose referenced
        ' object's WorkUID is in the list, so the list holds item WorkUIDs, not basket entry
        ' WorkUIDs. The user must have a SalesRep, the work runs under a lock on that rep, and one
        ' RemoveObjectsFromObject command lists all removed entry UIDs.
        Dim TempSalesRep As DBClasses.SalesRepClass = TempDBUser.SalesRep

        SyncLock TempSalesRep
            SaveDB()
            Dim TempBasketItemsList As New List(Of DBClasses.BasketItemClass)
            Dim TempBasket As DBClasses.BasketItemClass

            For Each TempBasket In TempSalesRep.BasketItems
                If TempWorkUIDs.Contains(TempBasket.Item.WorkUID) = True Then
                    TempBasketItemsList.Add(TempBasket)
                End If
            Next

            Dim TempRemoveFileIDList As New List(Of String)

            ' Matches are removed in this second pass because BasketItems cannot change while its
            ' For Each runs. A file item counts its basket entries in ParentWorkUIDs, so its disk
            ' copy is deleted only when the last entry referencing it goes.
            For Each TempBasket In TempBasketItemsList
                'Lorsque le prochain item est un fichier
                If TempBasket.Item.GetType.ToString = "DBClasses.FileClass" Then
                    'On enlève une référence de l'objet
                    TempBasket.Item.ParentWorkUIDs.Remove(TempBasket.WorkUID)

                    'Si il n'y a plus de référence, on supprime le fichier
                    If TempBasket.Item.ParentWorkUIDs.Count = 0 Then
                        Call DeleteFile(TempBasket.Item)
                    End If
                End If
                TempSalesRep.BasketItems.Remove(TempBasket)
                DBFileClass.AllObjects.Remove(TempBasket.WorkUID.ToString)
                TempRemoveFileIDList.Add(TempBasket.UID)

            Next

            DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.RemoveObjectsFromObject, {"BasketItems", General.EncodeMessage(TempRemoveFileIDList), TempSalesRep.UID.ToString}, True)
        End SyncLock
    End Sub
    ''' <summary>
    ''' Puts an existing object into a sales rep's basket and returns the new basket entry's
    ''' WorkUID, or 0 when that basket already holds the very same object. A target WorkUID of -2
    ''' means the basket of the calling user's own sales rep. The entry records the creating rep's
    ''' person name, and the item gains the entry as a parent, the link RemoveItemsFromBasket later
    ''' drops.
    ''' </summary>
    Public Function AddItemToBasket(ByRef TempDBUser As DBUserClass, ByRef TempSalesRepWhoGetsTheItemWorkUID As Long, ByRef TempItemWorkUID As Long) As Long
        Dim ToReturn As Long = 0

        Dim TempSalesRepThatCreatedThisOrder As DBClasses.SalesRepClass = TempDBUser.SalesRep
        Dim TempSalesRepWhoGetsTheItem As DBClasses.SalesRepClass

        If TempSalesRepWhoGetsTheItemWorkUID = -2 Then
            TempSalesRepWhoGetsTheItem = TempSalesRepThatCreatedThisOrder
        Else
            TempSalesRepWhoGetsTheItem = DBFileClass.AllObjects.Item(TempSalesRepWhoGetsTheItemWorkUID.ToString)
        End If
        Dim TempItem As Object = Nothing

        TempItem = DBFileClass.AllObjects.Item(TempItemWorkUID.ToString)
        Dim TempBasket As New DBClasses.BasketItemClass

        SyncLock TempSalesRepWhoGetsTheItem


            TempBasket.CreatorName = TempSalesRepThatCreatedThisOrder.Person.Name
            TempBasket.Item = TempItem

            TempBasket.AddParentWorkUID(TempSalesRepWhoGetsTheItemWorkUID)
            Dim TempFound As Boolean = False
            Dim TempTempCreator As DBClasses.BasketItemClass

            For Each TempTempCreator In TempSalesRepWhoGetsTheItem.BasketItems
                ' Duplicates are detected by object identity with Is, so two different objects
                ' with equal contents can both be added.
                If TempTempCreator.Item Is TempItem Then
                    TempFound = True
                End If
            Next

            If TempFound = False Then
                TempSalesRepWhoGetsTheItem.BasketItems.Add(TempBasket)
                DBFileClass.AddNewObjects(TempBasket)
                ToReturn = TempBasket.WorkUID
                TempItem.AddParentWorkUID(TempBasket.WorkUID)
            Else
                ToReturn = 0
            End If

            TempBasket.Modified = True

            DBFileClass.AddModifiedObject(TempBasket)
        End SyncLock

        SaveDB()
        DBFile.SaveCommandRecord(DBCommandRecordClass.eCommandType.AddObjectToObject, {"BasketItems", TempBasket.UID.ToString, TempSalesRepWhoGetsTheItem.UID.ToString}, True)

        Return ToReturn
    End Function
End Class
