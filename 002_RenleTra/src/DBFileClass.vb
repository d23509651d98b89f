' Stores an object graph in a single append-only file of self-describing records and rebuilds it
' on load. Each record is an 8-character header (type, checksum, version, length) followed by an
' encoded field list. Category ("*") and property-name ("#") records are written before the first
' data record that needs them. Updated objects are appended again, and their old record's type
' character is overwritten with "-". SaveDB drains the shared ModifiedObjects queue through
' SaveRecord, LoadDB replays the file from offset 0 and then runs command records and fills
' AllObjects, and CleanDB rewrites the whole graph into a fresh file.
Imports DBClasses

<Serializable()> Public Class DBFileClass

#Region "Static Declarations"
    ''' <summary>
    ''' Highest persistent UID handed out or seen so far. LoadDB raises it to the largest UID read,
    ''' and SaveDB increments it before giving a UID to an object whose UID is 0. With UIDCount 5,
    ''' the next new object gets 6.
    ''' </summary>
    Public Shared UIDCount As Int64 = 0
    ''' <summary>
    ''' Loaded objects keyed by WorkUID in string form. AddNewObjects refuses a key already present,
    ''' and LoadDB rebuilds the collection from scratch.
    ''' </summary>
    <NonSerialized()> Public Shared AllObjects As New Collection
    ''' <summary>
    ''' Objects queued for the next SaveDB, keyed by WorkUID string. It is also the lock object used
    ''' by AddModifiedObject and SaveDB, so queueing and saving do not interleave.
    ''' </summary>
    <NonSerialized()> Public Shared ModifiedObjects As New Collection
    ''' <summary>
    ''' Property names passed to SaveToList as exclusions for every object. SaveRecord copies the
    ''' list before adding extra names for command records, so this shared list stays unchanged.
    ''' </summary>
    Public Shared ExcludedProperties As New List(Of String)
#End Region

#Region "Non-Static Declarations"
    ''' <summary>
    ''' Version written into every record header by GetRecordFromString. LoadDB decodes only records
    ''' whose header version is 1 and reports any other version once.
    ''' </summary>
    Dim CurrentRecordVersion As UShort = 1
    ''' <summary>
    ''' Header size in characters: one type, one checksum, two version and four length characters.
    ''' This matches what GetRecordFromString builds and what GetRecordByPos parses.
    ''' </summary>
    Dim RecordHeaderLength As Integer = 8

    ''' <summary>
    ''' Limits LoadDB to one message per load for unknown record types or versions, however many bad
    ''' records follow. It is reset at the start of each load.
    ''' </summary>
    Dim LoadDBErrorShown As Boolean = False
#End Region

#Region "Static Methods"
    ''' <summary>
    ''' Queues an object for SaveDB at most once per WorkUID; a second call with the same WorkUID
    ''' before the save is ignored.
    ''' </summary>
    Public Shared Sub AddModifiedObject(ByRef TempObject As Object)

        SyncLock ModifiedObjects
            If ModifiedObjects.Contains(TempObject.WorkUID) = False Then
                ModifiedObjects.Add(TempObject, TempObject.WorkUID.ToString)
            End If


        End SyncLock
    End Sub

    ''' <summary>
    ''' Numbers the given objects onward from the main object's WorkUIDCount. With a count of 40 and
    ''' two objects, they get 41 and 42 and the count ends at 42. LoadDB seeds that count after
    ''' reading the file.
    ''' </summary>
    Public Shared Sub GetNewWorkIDs(ByRef TempMainObject As Object, ByRef TempObjects As List(Of Object))
        For Each TempObject In TempObjects
            TempMainObject.WorkUIDCount += 1
            TempObject.WorkUID = TempMainObject.WorkUIDCount
        Next
    End Sub

    ''' <summary>
    ''' Registers newly created objects, so their WorkUIDs must already be assigned, for example
    ''' through GetNewWorkIDs. Each object not yet in AllObjects is flagged modified, queued for the
    ''' next SaveDB and stored under its WorkUID. A duplicate WorkUID is only logged, and that
    ''' object is neither queued nor stored.
    ''' </summary>
    Public Shared Sub AddNewObjects(ByRef TempNewObjects As List(Of Object))
        For Each TempNewObject In TempNewObjects
            If AllObjects.Contains(TempNewObject.WorkUID.ToString) = False Then
                TempNewObject.Modified = True
                AddModifiedObject(TempNewObject)
                AllObjects.Add(TempNewObject, TempNewObject.WorkUID.ToString)
            Else
                Prg.ErrorManager.AddError("DBFileClass->AddNewObjects: New object already exists in AllObjects (a).")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Single-object form of the list overload, with the same checks and the same duplicate
    ''' handling.
    ''' </summary>
    Public Shared Sub AddNewObjects(ByRef TempNewObjects As Object)
        Dim TempNewObject As Object = Nothing

        TempNewObject = TempNewObjects
        If AllObjects.Contains(TempNewObject.WorkUID.ToString) = False Then
            TempNewObject.Modified = True
            AddModifiedObject(TempNewObject)
            AllObjects.Add(TempNewObject, TempNewObject.WorkUID.ToString)
        Else
            Prg.ErrorManager.AddError("DBFileClass->AddNewObjects: New object already exists in AllObjects (b).")
        End If
    End Sub

#End Region

#Region "Events"
    ''' <summary>
    ''' Raised after each SaveRecord call that asks for it and once at the end of LoadDB.
    ''' </summary>
    <NonSerialized()> Public Event UpdatedRecords()
    ''' <summary>
    ''' Progress from 0 to 100. LoadDB restarts the scale for its read, command and linking phases,
    ''' while CleanDB spreads its two passes over 0–50 and 50–100.
    ''' </summary>
    <NonSerialized()> Public Event LoadingPercent(ByVal TempPercent As Integer)
#End Region

#Region "Properties"
    Private _FileName As String = ""
    Public Property FileName() As String
        Get
            Return _FileName
        End Get
        Set(ByVal value As String)
            _FileName = value
        End Set
    End Property

    ''' <summary>
    ''' Categories in the order their "*" records appear in the file. A category's index here is the
    ''' number written as the first field of each data record, so entries must keep their positions
    ''' while records refer to them.
    ''' </summary>
    Private _Categories As New List(Of DBCategoryClass)
    Public Property Categories() As List(Of DBCategoryClass)
        Get
            Return _Categories
        End Get
        Set(ByVal value As List(Of DBCategoryClass))
            _Categories = value
        End Set
    End Property

    ''' <summary>
    ''' Counts every record read or appended, including category, property and deleted records, not
    ''' just live objects.
    ''' </summary>
    Private _TotalRecords As Integer = 0
    Public Property TotalRecords() As Integer
        Get
            Return _TotalRecords
        End Get
        Set(ByVal value As Integer)
            _TotalRecords = value
        End Set
    End Property

    ''' <summary>
    ''' Records known to be marked "-". They are counted while loading, and the count rises each
    ''' time SaveRecord supersedes an object's old record.
    ''' </summary>
    Private _TotalDeletedRecords As Integer = 0
    Public Property TotalDeletedRecords() As Integer
        Get
            Return _TotalDeletedRecords
        End Get
        Set(ByVal value As Integer)
            _TotalDeletedRecords = value
        End Set
    End Property

    ''' <summary>
    ''' Command records met during LoadDB; reset to 0 by LoadDB and CleanDB.
    ''' </summary>
    Private _TotalUnoptimizedRecords As Integer = 0
    Public Property TotalUnoptimizedRecords() As Integer
        Get
            Return _TotalUnoptimizedRecords
        End Get
        Set(ByVal value As Integer)
            _TotalUnoptimizedRecords = value
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Category names in file order, which is also their index order.
    ''' </summary>
    Public Function GetClasses() As List(Of String)
        Dim TempCategory As DBCategoryClass = Nothing
        Dim TempClasses As New List(Of String)

        For Each TempCategory In _Categories
            TempClasses.Add(TempCategory.Name)

        Next

        Return TempClasses
    End Function

    ''' <summary>
    ''' Looks up a category by name, ignoring case, and returns its property names in stored order.
    ''' An unknown name yields an empty list.
    ''' </summary>
    Public Function GetProperties(ByVal TempCategoryName As String) As List(Of String)
        Dim TempCategory As DBCategoryClass = Nothing
        Dim TempProperties As New List(Of String)

        TempCategoryName = TempCategoryName.ToLower
        For Each TempCategory In _Categories
            If TempCategoryName = TempCategory.Name.ToLower Then
                TempProperties = TempCategory.Properties
            End If
        Next

        Return TempProperties
    End Function

    ''' <summary>
    ''' Rewrites the whole database. The current file is moved aside, every object reachable from
    ''' the main object gets a compact UID, and objects plus their child links are written out again
    ''' starting from an empty category list. ModifiedObjects is emptied at the end because
    ''' everything has just been written.
    ''' </summary>
    Public Sub CleanDB(ByRef TempMainObject As Object)
        Dim TempPos As Integer = 0
        Dim TempObject As Object = Nothing
        Dim TempChildObject As Object = Nothing
        Dim TempListedObject As New List(Of Object)
        Dim TempNewPos As Long = 0
        Dim TempChildrenListedObjects As Dictionary(Of String, List(Of Object)) = Nothing
        Dim TempChildrenListedObject As KeyValuePair(Of String, List(Of Object)) = Nothing

        Dim TempDataPositions As List(Of Integer) = Nothing

        If System.IO.File.Exists(FileName) Then
            ' Keeps the old file under the pattern FileName.yyyy.MM.dd HH.mm.ss.bak; all records
            ' written below go to a file under the original name.
            Rename(FileName, FileName & "." & Format(Now.Year, "0000") & "." & Format(Now.Month, "00") & "." & Format(Now.Day, "00") & " " & Format(Now.Hour, "00") & "." & Format(Now.Minute, "00") & "." & Format(Now.Second, "00") & ".bak")
        End If


        ' Clearing the categories forces SaveRecord to emit fresh "*" and "#" records, so category
        ' indexes are renumbered from 0 in the new file.
        _Categories.Clear()
        _RecordPointers = New List(Of Integer)
        _TotalRecords = 0
        _TotalDeletedRecords = 0
        _TotalUnoptimizedRecords = 0

        ' The main object is appended to this list only before the link pass below.
        TempListedObject = TempMainObject.GetAllReferencedObjects

        '' Create new positions. Remember: start at 2 as 0 is reserved for error mgmt, and 1 is reserved for the Business.
        TempNewPos = 2
        ' Example: three listed objects get UIDs 2, 3 and 4 in list order, and the main object
        ' takes 1.
        For Each TempObject In TempListedObject
            TempObject.UID = TempNewPos
            TempNewPos += 1
        Next
        TempMainObject.UID = 1

        ' Written first with the main flag, so it becomes a "!" record. True excludes referenced
        ' objects, as for the records below; links between objects are written as command records
        ' in the last pass.
        SaveRecord(TempMainObject, True, True, False)

        TempPos = 0
        For Each TempObject In TempListedObject
            TempPos += 1
            ' First half of progress. With 4 objects, the second one reports 2/4*100/2 = 25.
            RaiseEvent LoadingPercent(TempPos / TempListedObject.Count * 100 / 2)
            ' Setting -1 stops SaveRecord from marking a record at the object's old offset, which
            ' belonged to the renamed file.
            TempObject.RecordStartPosition = -1
            SaveRecord(TempObject, , , False)
        Next

        TempPos = 0
        TempObject = Nothing
        ' The main object joins the list so its own children get link records too; this also makes
        ' the second pass count one more item.
        TempListedObject.Add(TempMainObject)
        For Each TempObject In TempListedObject
            TempPos += 1
            ' Second half of progress. With the main object added, the list holds 5 items, so the
            ' last one reports 5/5*100/2+50 = 100.
            RaiseEvent LoadingPercent(TempPos / TempListedObject.Count * 100 / 2 + 50)

            ' Each entry maps a property name to the objects it holds; the commands record the
            ' UIDs assigned above.
            TempChildrenListedObjects = TempObject.GetChildrenListedObjects
            TempChildObject = Nothing
            For Each TempChildrenListedObject In TempChildrenListedObjects
                ' One child becomes an Assign command holding the property name, child UID and
                ' parent UID. Several children become one AssignList with the UIDs encoded as a
                ' list. An empty list writes nothing.
                If TempChildrenListedObject.Value.Count = 1 Then
                    SaveCommandRecord(DBCommandRecordClass.eCommandType.Assign, New String() {TempChildrenListedObject.Key, TempChildrenListedObject.Value(0).UID.ToString, TempObject.UID.ToString}, False)
                ElseIf TempChildrenListedObject.Value.Count > 0 Then
                    TempDataPositions = New List(Of Integer)
                    For Each TempChildObject In TempChildrenListedObject.Value
                        TempDataPositions.Add(TempChildObject.UID)
                    Next
                    SaveCommandRecord(DBCommandRecordClass.eCommandType.AssignList, New String() {TempChildrenListedObject.Key, General.EncodeMessage(TempDataPositions), TempObject.UID.ToString}, False)
                End If
            Next


        Next

        ModifiedObjects.Clear()

    End Sub

    ''' <summary>
    ''' Reads the file sequentially from offset 0 and rebuilds the object graph, returning the
    ''' instance created for the latest new "!" key. At least one "!" record must exist, because
    ''' that object's WorkUIDCount and registration are used afterwards. TempUpdateData holds
    ''' version-update instructions for matching "+" records, and TempUpdated becomes True when any
    ''' of them changed an object.
    ''' </summary>
    Public Function LoadDB(ByRef TempUpdateData As Collection, ByRef TempUpdated As Boolean) As Object
        Dim TempData As String = ""
        Dim TempRecordLoc As Integer = 0
        Dim TempRecordType As String = ""

        Dim TempListData As List(Of String)
        Dim TempCategory As DBCategoryClass = Nothing
        Dim TempObject As Object = Nothing
        Dim TempListedObjectData As Object = Nothing

        Dim TempCommandRecords As New List(Of DBCommandRecordClass)
        Dim TempCommandRecord As DBCommandRecordClass = Nothing
        ' Shadows the property: it holds the file offset of the current record, advanced by header
        ' plus body length, and is not a count.
        Dim TotalRecords As Long = 0
        Dim TempFS As System.IO.FileStream = Nothing

        Dim ProgressTimer As New Stopwatch
        Dim ModifiedObjectsToCheck As Collection
        Dim NewObjects As Collection
        Dim ModifiedObjectsChanged As Collection
        Dim ModifiedObjectChangedUIDs As Collection

        Dim TempWorkUIDCount As Int64 '' Used to increase the WorkUIDCount from all loaded objects, rather than to increase the UIDCount one by one.
        Dim ErrorsUpdatingObjects As Boolean = False
        Dim TempErrorMessages As String = ""
        ' Shadows the field: it receives each record's header version from GetRecordByPos, not the
        ' version used for writing.
        Dim CurrentRecordVersion As UShort = 0
        Dim ListedObjectData As Object = Nothing

        ' All shared state is reset, so loading discards any queued unsaved changes and previously
        ' loaded objects.
        ModifiedObjects.Clear()

        TempRecordLoc = 0

        LoadDBErrorShown = False

        '' Sets all variables to default
        AllObjects.Clear()
        _TotalRecords = 0
        _TotalDeletedRecords = 0
        _TotalUnoptimizedRecords = 0
        ' Offsets are collected again as records are read, so after loading GetRecord can reach
        ' every record, including deleted ones.
        _RecordPointers = New List(Of Integer)

        TempUpdated = False

        TempObject = Nothing
        TotalRecords = 0
        TempData = ""
        TempRecordType = ""
        CurrentRecordVersion = 0
        ListedObjectData = Nothing
        TempListData = New List(Of String)

        TempCategory = Nothing
        TempListedObjectData = Nothing
        TempCommandRecords = New List(Of DBCommandRecordClass)

        _Categories.Clear()


        ' Reset before reading so that it ends up as the largest UID in the file.
        UIDCount = 0
        ErrorsUpdatingObjects = False
        TempErrorMessages = ""

        ' NewObjects maps "CategoryName(field 1)" to one instance so that repeated records reuse
        ' it. The other three collect first-seen objects by WorkUID and by UID for the linking
        ' phase and for command processing.
        NewObjects = New Collection
        ModifiedObjectsChanged = New Collection
        ModifiedObjectsToCheck = New Collection
        ModifiedObjectChangedUIDs = New Collection

        TempWorkUIDCount = 0

        '' Starts reading the DB one record at a time

        RaiseEvent LoadingPercent(0)

        TempFS = Nothing
        Try
        ' TempFS stays open across all reads and is closed by the Finally block. An empty result
        ' ends the loop, whether from end of file or from a header, type or checksum error, so
        ' records after a damaged one are not read.
        TempData = GetRecordByPos(0, TempRecordType, CurrentRecordVersion, False, True, TempFS)

        Do Until TempData = ""

            _TotalRecords += 1
            ' Records each record's start offset, whatever its type.
            _RecordPointers.Add(TotalRecords)

            TempListData = General.DecodeMessage(TempData)

            '' Check the current record version before decoding as the decoding may change over time.
            Select Case CurrentRecordVersion
                Case 1
                    Select Case TempRecordType
                        Case "*"
                            '' Create new Type
                            '' _______________

                            TempCategory = New DBCategoryClass
                            ' Appending keeps each list index equal to the order of the "*"
                            ' records, which is the index that data records refer to.
                            TempCategory.Name = TempListData(0)
                            _Categories.Add(TempCategory)
                        Case "#"
                            '' Type Properties
                            '' _______________

                            TempCategory = GetCategory(TempListData(0))

                            ' Field 0 is the category name and the rest are property names, added
                            ' in order. A name's index in Properties is what "=n" name fields in
                            ' data records refer to.
                            TempListData.RemoveAt(0)

                            '' The remaining must be property names.
                            For Each TempListedObjectData In TempListData
                                TempCategory.AddProperty(TempListedObjectData)
                            Next

                            ' These names came from the file, so clearing NewProperties keeps
                            ' SaveRecord from writing them again in another "#" record.
                            TempCategory.NewProperties.Clear()
                        Case "!"
                            '' Main Object Data
                            '' ________________

                            '' The ID of the category is provided here. Make sure this correlates to the right properties.

                            Dim ThisNewObject As Boolean = False

                            ' Field 0 is a category index stored as text and converted to the list
                            ' position.
                            TempCategory = _Categories.Item(TempListData(0))

                            ' The key combines the category name and field 1, so category N with
                            ' field 1 of 17 gives "N(17)". Only the first record for a key creates
                            ' an instance.
                            If NewObjects.Contains(TempCategory.Name & "(" & TempListData(1) & ")") = False Then
                                TempObject = Prg.DB.GetNewInstance(TempCategory.Name)
                                NewObjects.Add(TempObject, TempCategory.Name & "(" & TempListData(1) & ")")
                                ThisNewObject = True
                            End If

                            TempObject.SetLoadDefaultValues()
                            ' Every record read gets a new WorkUID from the running counter, even
                            ' when it reuses an existing instance.
                            TempWorkUIDCount += 1
                            TempObject.WorkUID = TempWorkUIDCount


                            ' Field parsing starts at index 1, after the category index, and is
                            ' given the category's property names and NewObjects.
                            TempObject.LoadFromList(TempListData, 1, TempCategory.Properties, NewObjects,, True)
                            ' Remembers where this record starts so that a later save marks it
                            ' deleted.
                            TempObject.RecordStartPosition = TotalRecords
                            TempObject.Modified = False

                            ' Example: UIDs 1, 5 and 3 read in that order leave UIDCount at 5.
                            If TempObject.UID > UIDCount Then
                                UIDCount = TempObject.UID
                            End If

                            If ThisNewObject Then

                                ' Only objects exposing a WorkUID property are registered for
                                ' linking, and a repeated "!" record for the same key is not
                                ' registered again.
                                If Not IsNothing(General.GetPropertyValue(TempObject, "WorkUID")) Then

                                    ModifiedObjectsToCheck.Add(TempObject, TempObject.WorkUID.ToString)
                                    ModifiedObjectChangedUIDs.Add(TempObject, TempObject.UID)
                                    ModifiedObjectsChanged.Add(TempObject, TempObject.UID.ToString)
                                End If
                            End If


                        Case "+"
                            '' Object Data
                            '' ___________

                            ' The ID of the category is provided here. Make sure this correlates to the right properties.

                            TempCategory = _Categories.Item(TempListData(0))

                            ' Uses the same key scheme as main records. A class that
                            ' GetNewInstance cannot build gives Nothing, and the record is
                            ' skipped.
                            If NewObjects.Contains(TempCategory.Name & "(" & TempListData(1) & ")") = False Then

                                '' If the Class can't be found, it may have been deleted.
                                ListedObjectData = Prg.DB.GetNewInstance(TempCategory.Name)
                                If Not IsNothing(ListedObjectData) Then
                                    ' Command records are never stored in NewObjects, so each one
                                    ' keeps its own instance; each is counted as an unoptimized
                                    ' record.
                                    If ListedObjectData.GetType.ToString.EndsWith(".DBCommandRecordClass") = False Then
                                        NewObjects.Add(ListedObjectData, TempCategory.Name & "(" & TempListData(1) & ")")
                                    Else
                                        _TotalUnoptimizedRecords += 1
                                    End If
                                End If
                            Else
                                ListedObjectData = NewObjects.Item(TempCategory.Name & "(" & TempListData(1) & ")")
                            End If

                            If Not IsNothing(ListedObjectData) Then
                                TempWorkUIDCount += 1
                                ListedObjectData.WorkUID = TempWorkUIDCount


                                ListedObjectData.LoadFromList(TempListData, 1, TempCategory.Properties, NewObjects,, True)
                                If Not IsNothing(General.GetPropertyValue(ListedObjectData, "WorkUID")) Then
                                    ' The UID check keeps Collection.Add from failing on a
                                    ' duplicate key when several records describe the same object.
                                    If Not ModifiedObjectsChanged.Contains(ListedObjectData.UID.ToString) Then
                                        ModifiedObjectsToCheck.Add(ListedObjectData, ListedObjectData.WorkUID.ToString)
                                        ModifiedObjectChangedUIDs.Add(ListedObjectData, ListedObjectData.UID)
                                        ModifiedObjectsChanged.Add(ListedObjectData, ListedObjectData.UID.ToString)
                                    End If
                                End If

                                '' Check if any updates need to be applied to this record.
                                If Not IsNothing(TempUpdateData) Then
                                    ' Each entry is a Collection keyed by Type, OldVersion and
                                    ' Command, plus PropertyName, NewPropertyName and NewVersion
                                    ' where the command uses them. An entry applies only when the
                                    ' full type name and the object's Version both match.
                                    For Each TempDataEntry As Collection In TempUpdateData
                                        If TempDataEntry.Item("Type") = ListedObjectData.GetType.ToString Then
                                            If TempDataEntry.Item("OldVersion") = ListedObjectData.Version Then

                                                Select Case TempDataEntry.Item("Command")

                                                    '' Command, Convert Class. In this particular case, if the property "Fixed Amount" of the former Voucher exists with
                                                    '' an amount greater than zero, then create a Discount with the same value and set it as of type fixed amount.

                                                    Case "Convert Class"
                                                        ' Reads the raw FixedAmount field instead of the
                                                        ' loaded object. It is copied into Value with a
                                                        ' fixed-amount discount type only when its numeric
                                                        ' value is above 0, and Version is left unchanged.
                                                        Dim VarLocation As Integer = TempCategory.Properties.IndexOf("FixedAmount")
                                                        Dim TempFixedAmount As Object = Nothing
                                                        If VarLocation > -1 Then
                                                            TempFixedAmount = GetPropertyValueInList(TempListData, "FixedAmount", TempCategory.Properties)
                                                            If Val(TempFixedAmount) > 0 Then
                                                                ListedObjectData.Value = Val(TempFixedAmount)
                                                                ListedObjectData.DiscountType = DiscountClass.eDiscountType.FixedAmount
                                                                TempUpdated = True
                                                            End If
                                                        End If
                                                    Case "Convert String to List of String"
                                                        Dim TempPropertyName As String = ""
                                                        TempPropertyName = TempDataEntry.Item("PropertyName")
                                                        Dim VarLocation As Integer = TempCategory.Properties.IndexOf(TempPropertyName)
                                                        If VarLocation > -1 Then
                                                            Dim TempPropertyValue As String = ""
                                                            ' Wraps the stored text as the single element of a
                                                            ' new list, so "abc" becomes a one-item list holding
                                                            ' "abc".
                                                            TempPropertyValue = GetPropertyValueInList(TempListData, TempPropertyName, TempCategory.Properties)
                                                            Dim TempValues As New List(Of String)
                                                            TempValues.Add(TempPropertyValue)
                                                            ListedObjectData.SetPropertyValue(TempPropertyName, TempValues)
                                                            ListedObjectData.Version = TempDataEntry.Item("NewVersion")
                                                            TempUpdated = True
                                                        Else
                                                            Prg.ErrorManager.AddError("DB->DBFileClass->LoadDB: Could not find property name (a): " & TempPropertyName)
                                                        End If
                                                    Case "Convert List of String to String"
                                                        Dim TempPropertyName As String = ""
                                                        TempPropertyName = TempDataEntry.Item("PropertyName")
                                                        Dim VarLocation As Integer = TempCategory.Properties.IndexOf(TempPropertyName)
                                                        If VarLocation > -1 Then
                                                            Dim TempPropertyValue As String = ""
                                                            TempPropertyValue = GetPropertyValueInList(TempListData, TempPropertyName, TempCategory.Properties)
                                                            ' The stored value is an encoded list, and only its
                                                            ' first element is kept.
                                                            Dim TempValue As String = General.DecodeMessage(TempPropertyValue)(0)
                                                            ListedObjectData.SetPropertyValue(TempPropertyName, TempValue)
                                                            ListedObjectData.Version = TempDataEntry.Item("NewVersion")
                                                            TempUpdated = True
                                                        Else
                                                            Prg.ErrorManager.AddError("DB->DBFileClass->LoadDB: Could not find property name (b): " & TempPropertyName)
                                                        End If
                                                    Case "Convert List of String to String with PropertyName Change"
                                                        Dim TempPropertyName As String = ""
                                                        TempPropertyName = TempDataEntry.Item("PropertyName")
                                                        Dim TempNewPropertyName As String = ""
                                                        TempNewPropertyName = TempDataEntry.Item("NewPropertyName")
                                                        Dim VarLocation As Integer = TempCategory.Properties.IndexOf(TempPropertyName)

                                                        If VarLocation > -1 Then
                                                            Dim TempPropertyValue As String = ""
                                                            ' Errors are suppressed, so a record lacking the old
                                                            ' property is left as loaded; a found value is
                                                            ' written under the new property name.
                                                            TempPropertyValue = GetPropertyValueInList(TempListData, TempPropertyName, TempCategory.Properties, True)
                                                            If Not IsNothing(TempPropertyValue) Then
                                                                Dim TempValue As String = General.DecodeMessage(TempPropertyValue)(0)

                                                                ListedObjectData.SetPropertyValue(TempNewPropertyName, TempValue)
                                                                ListedObjectData.Version = TempDataEntry.Item("NewVersion")
                                                                TempUpdated = True
                                                            End If
                                                        Else
                                                            Prg.ErrorManager.AddError("DB->DBFileClass->LoadDB: Could not find property name (c): " & TempPropertyName)
                                                        End If
                                                    Case Else
                                                        ' Logged for every matching record, not only once
                                                        ' per load.
                                                        Prg.ErrorManager.AddError("DB->DBFileClass->LoadDB: Unknown update command: " + TempDataEntry.Item("Command"))
                                                End Select



                                            End If
                                        End If
                                    Next
                                End If

                                ListedObjectData.RecordStartPosition = TotalRecords
                                ListedObjectData.Modified = False
                                ' Command records are deferred until the whole file has been read,
                                ' so the objects they refer to already exist. Their UIDs do not
                                ' count towards UIDCount.
                                If ListedObjectData.GetType.ToString.EndsWith(".DBCommandRecordClass") Then
                                    TempCommandRecords.Add(ListedObjectData)
                                Else
                                    If ListedObjectData.UID > UIDCount Then
                                        UIDCount = ListedObjectData.UID
                                    End If
                                End If
                            End If
                        ' Deleted records are only counted; their bodies are not decoded.
                        Case "-"
                            _TotalDeletedRecords += 1
                        Case Else
                            If LoadDBErrorShown = False Then
                                LoadDBErrorShown = True
                                Prg.ErrorManager.AddError("DBFileClass->LoadDB: Unknown record type: " & TempRecordType)
                            End If
                    End Select
                Case Else
                    If LoadDBErrorShown = False Then
                        LoadDBErrorShown = True
                        Prg.ErrorManager.AddError("DBFileClass->LoadDB: Unsupported record version: " & CurrentRecordVersion.ToString)
                    End If
            End Select

            ' Example: a record with a 120-character body moves the offset by 128.
            TotalRecords += TempData.Length + RecordHeaderLength

            TempRecordLoc += 1
            ' Every 10 records, progress is reported as the truncated share of the file read;
            ' offset 5000 of a 20000-long file gives 25.
            If TempRecordLoc = 10 Then
                RaiseEvent LoadingPercent(Int(TotalRecords / New System.IO.FileInfo(_FileName).Length * 100))
                TempRecordLoc = 0
            End If

            TempData = GetRecordByPos(TotalRecords, TempRecordType, CurrentRecordVersion, False, True, TempFS)

        Loop

        Finally
            ' Runs even when reading throws, so the shared stream is released.
            If TempFS IsNot Nothing Then TempFS.Dispose()
            TempFS = Nothing
        End Try

        If ErrorsUpdatingObjects Then
            MsgBox("Database properties do not match with object properties:" & vbNewLine & vbNewLine & TempErrorMessages & vbNewLine & vbNewLine & "Please clean the Database.")
        End If

        ' Work numbering continues after the highest WorkUID just assigned, which GetNewWorkIDs
        ' builds on.
        TempObject.WorkUIDCount = TempWorkUIDCount

        '' Update new objects
        TempRecordLoc = 0

        TempCommandRecord = Nothing

        TempRecordLoc = 0
        ' Commands run in file order and receive the UID-keyed collection built during the scan.
        For Each TempCommandRecord In TempCommandRecords
            TempRecordLoc += 1
            RaiseEvent LoadingPercent(TempRecordLoc / TempCommandRecords.Count * 100)
            TempCommandRecord.ProcessCommand(ModifiedObjectChangedUIDs)
        Next

        Dim ParentObjects As New List(Of Object)

        ' The main object is registered first and its parent list is emptied.
        AllObjects.Add(TempObject, TempObject.WorkUID.ToString)
        TempObject.ParentWorkUIDs.Clear()
        TempRecordLoc = 0

        ' Only objects that ended up with at least one parent WorkUID enter AllObjects, and an
        ' existing entry under the same key is replaced.
        For Each ListedObjectData In ModifiedObjectsToCheck

            TempRecordLoc += 1
            RaiseEvent LoadingPercent(TempRecordLoc / ModifiedObjectsToCheck.Count * 100)

            If ListedObjectData.ParentWorkUIDs.Count > 0 Then

                If AllObjects.Contains(ListedObjectData.WorkUID.ToString) Then
                    AllObjects.Remove(ListedObjectData.WorkUID.ToString)
                End If

                AllObjects.Add(ListedObjectData, ListedObjectData.WorkUID.ToString)
                ' For basket items, the Item value is used as a UID key here. It is swapped for
                ' the loaded object with that UID, which is registered and given this item as
                ' parent. If no object has that UID, an error is logged and Item is left as it
                ' was.
                If ListedObjectData.GetType.ToString = "DBClasses.BasketItemClass" Then
                    If ModifiedObjectsChanged.Contains(ListedObjectData.Item) Then
                        ListedObjectData.Item = ModifiedObjectsChanged.Item(ListedObjectData.Item)
                        If AllObjects.Contains(ListedObjectData.Item.WorkUID.ToString) = False Then
                            AllObjects.Add(ListedObjectData.Item, ListedObjectData.Item.WorkUID.ToString)
                        End If
                        ListedObjectData.Item.AddParentWorkUID(ListedObjectData.WorkUID)
                    Else

                        Prg.ErrorManager.AddError("DB->DBFileClass->LoadDB: Missing deleted Basket Item.")
                    End If
                End If

            End If
        Next

        RaiseEvent LoadingPercent(100)

        RaiseEvent UpdatedRecords()

        Return TempObject
    End Function

    ''' <summary>
    ''' Finds a named field in a record's field list and returns the value after it, or Nothing when
    ''' absent; that case is logged unless TempIgnoreErrors is set. From index 2, fields come in
    ''' name/value pairs, where a name is literal or "=" plus an index into TempPropertyList.
    ''' Example: with properties Name and Price, the pair "=1","9.5" matches Price and returns
    ''' "9.5".
    ''' </summary>
    Public Function GetPropertyValueInList(ByRef TempList As List(Of String), ByVal TempPropertyName As String, ByRef TempPropertyList As List(Of String), Optional ByVal TempIgnoreErrors As Boolean = False) As Object
        Dim TempFound As Boolean
        Dim TempValue As Object = Nothing
        Dim TempPosition As Integer = 2 '' The first position (0) is the description and the second (1) the version.

        TempFound = False
        ' Stopping before Count - 1 guarantees that the value slot after a name exists.
        Do While TempFound = False And TempPosition < TempList.Count - 1
            Dim TempCurrentPropertyName As String = ""
            If TempList.Item(TempPosition).Substring(0, 1) = "=" Then
                TempCurrentPropertyName = TempPropertyList(Val(TempList.Item(TempPosition).Substring(1)))
            Else
                TempCurrentPropertyName = TempList.Item(TempPosition)
            End If
            If TempCurrentPropertyName = TempPropertyName Then
                TempFound = True
                TempValue = TempList.Item(TempPosition + 1)
            End If

            TempPosition += 2
        Loop

        If TempFound = False And Not TempIgnoreErrors Then
            Prg.ErrorManager.AddError("DB->DBFileClass->GetPropertyValueInList: Could not find property name: " & TempPropertyName)
        End If

        Return TempValue
    End Function

    ''' <summary>
    ''' Upgrades loaded data step by step until the Business object's DataVersion equals the one a
    ''' new BusinessClass reports. Each Case handles one stored version and must move DataVersion
    ''' forward; any unhandled version shows a message and stops the loop. Changed data is saved at
    ''' the end.
    ''' </summary>
    Public Sub UpdateDB()
        '' Version Updates

        Dim TempCurrentObject As Object = Nothing
        Dim TempDataUpdated As Boolean = False
        Dim TempUpdates As Integer = 0
        Dim StopUpdating As Boolean = False
        Dim CurrentDataVersion As Integer = System.Convert.ToInt32(New BusinessClass().DataVersion)

        Do Until Prg.DB.Business.DataVersion = CurrentDataVersion Or StopUpdating = True
            Select Case Prg.DB.Business.DataVersion

                ' From 0.5, every BusinessClass in AllObjects without Preferences gets default
                ' ones and is queued for saving, then the version becomes 1.
                Case 0.5D

                    For Each TempCurrentObject In AllObjects
                        If TempCurrentObject.GetType.ToString = "DBClasses.BusinessClass" Then
                            If IsNothing(TempCurrentObject.Preferences) Then
                                TempCurrentObject.Preferences = Prg.DB.GetNewBusinessPreferences(0)
                                TempCurrentObject.Modified = True
                                AddModifiedObject(TempCurrentObject)
                                TempDataUpdated = True
                                TempUpdates += 1
                            End If
                        End If
                    Next

                    Prg.DB.Business.DataVersion = 1

                    ' Marked modified so that SaveDB rewrites the main record with the new
                    ' version.
                    CType(Prg.DB.Business, StandardClassProceduresClass).Modified = True
                    TempDataUpdated = True
                    TempUpdates += 1


                Case Else
                    MsgBox(Prg.Language.Translate("Problem updating database."))
                    StopUpdating = True
            End Select
        Loop


        If TempDataUpdated Then
            ' Example: one business fixed plus the version bump reports 2 modifications.
            MsgBox("Database has been updated (" & TempUpdates.ToString & " modifications). It will now be saved.")
            SaveDB(Prg.DB.Business)
        End If
    End Sub

    ''' <summary>
    ''' Writes every queued change under the ModifiedObjects lock. The main object is written first
    ''' as a "!" record, then every other queued object whose Modified flag is still set as a "+"
    ''' record, and then the queue is emptied. Queued objects with Modified off are not written but
    ''' are still removed.
    ''' </summary>
    Public Sub SaveDB(ByRef TempMainObject As Object, Optional ByVal TempRaiseEventUpdatedRecords As Boolean = True)

        SyncLock ModifiedObjects
            ' Example: with UIDCount 5, a main object with UID 0 gets 6.
            If TempMainObject.UID = 0 Then
                UIDCount += 1
                TempMainObject.UID = UIDCount
            End If

            Dim TempObject As Object = Nothing
            '' This routine must first assign new UIDs for all modified objects before saving them because
            '' an object may be modified after a reference to it has already been stored elsewhere in the DB
            '' (Referenced Objects) and the updated UID is then not going to be picked up before saving.
            For Each TempObject In ModifiedObjects
                ' The main object is recognised by WorkUID and skipped in both loops, because it
                ' is saved on its own. Example: with UIDCount 6, queued A with UID 0 becomes 7 and
                ' B with UID 3 keeps 3.
                If TempObject.WorkUID <> TempMainObject.WorkUID Then
                    If TempObject.UID = 0 Then
                        UIDCount += 1
                        TempObject.UID = UIDCount
                    End If
                End If
            Next

            If TempMainObject.Modified Then
                TempMainObject.Modified = False
                SaveRecord(TempMainObject, True, , TempRaiseEventUpdatedRecords)
            End If

            For Each TempObject In ModifiedObjects
                If TempObject.WorkUID <> TempMainObject.WorkUID Then
                    If TempObject.UID = 0 Then
                        UIDCount += 1
                        TempObject.UID = UIDCount
                    End If

                    If TempObject.Modified Then
                        TempObject.Modified = False
                        SaveRecord(TempObject, , , TempRaiseEventUpdatedRecords)
                    End If
                End If
            Next

            ModifiedObjects.Clear()

        End SyncLock
    End Sub

    ''' <summary>
    ''' Appends one object as a record, first writing any category or property-name records it
    ''' needs. It then marks the object's previous record deleted and points RecordStartPosition at
    ''' the new one. TempMainObject selects the "!" type instead of "+".
    ''' </summary>
    Public Sub SaveRecord(ByRef TempObject As Object, Optional ByVal TempMainObject As Boolean = False, Optional ByVal TempExcludeReferencedObjects As Boolean = True, Optional ByVal TempRaiseEventUpdatedRecords As Boolean = True)
        '' Save Object

        Dim TempClass As String = ""
        Dim TempCategory As DBCategoryClass = Nothing
        Dim TempPropertyNames As New List(Of String)
        Dim TempData As New List(Of String)
        Dim TempPropertyName As String = ""
        Dim TempExcludedProperties As List(Of String) = Nothing
        Dim TempExcludedProperty As String = ""

        ' The category name is the type name after the first dot, so DBClasses.BasketItemClass
        ' gives BasketItemClass.
        TempClass = TempObject.GetType.ToString.Substring(TempObject.GetType.ToString.IndexOf(".") + 1)
        TempCategory = GetCategory(TempClass)

        If IsNothing(TempCategory) Then
            TempCategory = New DBCategoryClass
            TempCategory.Name = TempClass
            Dim TempNewRecordData As New List(Of String)

            TempNewRecordData.Add(TempClass)

            ' Type code 42 is the character "*", the record LoadDB uses to recreate the category.
            ' Adding the category to the list after the append keeps its index in step with the
            ' file.
            Dim TempNewRecord As String = GetRecordFromString(42, General.EncodeMessage(TempNewRecordData))

            ' The file length before the append is the new record's offset.
            Dim TempNewRecordPos As Integer = CInt(General.GetFileLength(_FileName))
            General.AppendBinaryFile(_FileName, TempNewRecord)

            _Categories.Add(TempCategory)

            _TotalRecords += 1
            _RecordPointers.Add(TempNewRecordPos)
        End If

        ' Whatever AddProperty leaves in NewProperties is written below as a property record and
        ' then cleared.
        TempPropertyNames = TempObject.GetPropertiesWithoutReadOnly
        For Each TempPropertyName In TempPropertyNames
            TempCategory.AddProperty(TempPropertyName)
        Next

        If TempCategory.NewProperties.Count > 0 Then
            ' The category name goes first, matching the "#" layout LoadDB expects; code 35 is
            ' "#".
            TempCategory.NewProperties.Insert(0, TempCategory.Name)

            Dim TempNewRecord As String = GetRecordFromString(35, General.EncodeMessage(TempCategory.NewProperties))

            Dim TempNewRecordPos As Integer = CInt(General.GetFileLength(_FileName))
            General.AppendBinaryFile(_FileName, TempNewRecord)

            TempCategory.NewProperties.Clear()

            _TotalRecords += 1
            _RecordPointers.Add(TempNewRecordPos)
        End If

        ' The data record starts with the category index, which LoadDB reads back as field 0.
        TempData.Add(GetCategoryIdx(TempClass))


        If TempClass = "DBCommandRecordClass" Then
            ' Works on a copy so that DateCreated and DateModified are excluded only for command
            ' records.
            TempExcludedProperties = New List(Of String)
            TempExcludedProperty = ""
            For Each TempExcludedProperty In ExcludedProperties
                TempExcludedProperties.Add(TempExcludedProperty)
            Next
            TempExcludedProperties.Add("DateCreated")
            TempExcludedProperties.Add("DateModified")
            TempObject.SaveToList(TempData, True, TempCategory.Properties, TempExcludedProperties, TempExcludeReferencedObjects)
        Else
            TempObject.SaveToList(TempData, True, TempCategory.Properties, ExcludedProperties, TempExcludeReferencedObjects)
        End If


        '' Delete modified object
        If TempObject.RecordStartPosition > -1 Then
            ' A position of -1 means the object has no record yet. Otherwise the old record's type
            ' becomes "-", so loading skips it.
            DeleteRecord(TempObject.RecordStartPosition)
            _TotalDeletedRecords += 1
        End If

        Dim TempRecord As String
        If TempMainObject Then
            ' Code 33 is "!" for the main object and 43 is "+" for all others.
            TempRecord = GetRecordFromString(33, General.EncodeMessage(TempData))
        Else
            TempRecord = GetRecordFromString(43, General.EncodeMessage(TempData))
        End If

        ' The offset is captured before appending, so it points at the new record's header.
        TempObject.RecordStartPosition = General.GetFileLength(_FileName)

        General.AppendBinaryFile(_FileName, TempRecord)

        _TotalRecords += 1
        _RecordPointers.Add(TempObject.RecordStartPosition)

        TempObject.Modified = False

        If TempRaiseEventUpdatedRecords Then RaiseEvent UpdatedRecords()

    End Sub

    ''' <summary>
    ''' Wraps a command type and its parameters in a new DBCommandRecordClass and appends it as a
    ''' "+" record; SaveRecord drops DateCreated and DateModified for these.
    ''' </summary>
    Public Sub SaveCommandRecord(ByVal TempCommandType As DBCommandRecordClass.eCommandType, ByRef TempParameters() As String, Optional ByVal TempRaiseEventUpdatedRecords As Boolean = True)
        Dim TempCommandRecord As New DBCommandRecordClass
        Dim TempLoopPos As Integer = 0

        TempCommandRecord.CommandType = TempCommandType

        For TempLoopPos = TempParameters.GetLowerBound(0) To TempParameters.GetUpperBound(0)
            TempCommandRecord.Parameters.Add(TempParameters(TempLoopPos))
        Next

        TempCommandRecord.Modified = True
        SaveRecord(TempCommandRecord, , , TempRaiseEventUpdatedRecords)
    End Sub

    ''' <summary>
    ''' File offset of every record in file order, filled by LoadDB and by each append. GetRecord
    ''' indexes it from 1.
    ''' </summary>
    Private _RecordPointers As New List(Of Integer)

    ''' <summary>
    ''' Reads record number TempRecordNo counting from 1, so record 1 is the one at pointer index 0.
    ''' A number beyond the list returns an empty string, and a stored -1 is logged.
    ''' </summary>
    Public Function GetRecord(ByVal TempRecordNo As Integer, ByRef TempReturnRecordType As String, Optional ByVal TempRawData As Boolean = False) As String
        Dim TempData As String = ""
        Dim TempVersion As UShort = 0

        If _RecordPointers.Count >= TempRecordNo Then
            If _RecordPointers.Item(TempRecordNo - 1) > -1 Then
                TempData = GetRecordByPos(_RecordPointers.Item(TempRecordNo - 1), TempReturnRecordType, TempVersion, TempRawData)
            Else
                Prg.ErrorManager.AddError("DB->DBFileClass->GetRecord: Position error: Position = " & _RecordPointers.Item(TempRecordNo - 1).ToString)
            End If
        End If

        Return TempData
    End Function

    ''' <summary>
    ''' Parses the 8-character header at TempPosition, loads the body and checks its one-byte
    ''' checksum; with TempRawData, the header stays in front of the body. Any failure returns an
    ''' empty string and puts a text starting with "&gt;" in TempReturnRecordType. A position beyond
    ''' the file length returns empty and leaves the type unchanged. TempStayOpen and TempFS let
    ''' LoadDB reuse one open stream for the whole scan.
    ''' </summary>
    Public Function GetRecordByPos(ByVal TempPosition As Long, ByRef TempReturnRecordType As String, ByRef TempVersion As UShort, Optional ByVal TempRawData As Boolean = False, Optional ByVal TempStayOpen As Boolean = False, Optional ByRef TempFS As System.IO.FileStream = Nothing) As String
        Dim TempData As String = ""
        Dim TempRawHdr As String = ""
        Dim TempRecordType As String = ""
        Dim TempChecksum As Byte = 0
        Dim TempRecordLen As Integer = 0

        Dim TempDataChecksum As Byte = 0

        TempChecksum = 0
        TempRecordLen = 0
        TempVersion = 0

        If TempPosition <= New System.IO.FileInfo(_FileName).Length Then
            TempRawHdr = General.LoadBinaryData(_FileName, TempPosition, RecordHeaderLength, , TempStayOpen, TempFS)
            If TempRawHdr <> "" Then
                TempRecordType = TempRawHdr.Substring(0, 1)
                If TempRecordType = "+" Or TempRecordType = "-" Or TempRecordType = "*" Or TempRecordType = "#" Or TempRecordType = "!" Then
                    TempReturnRecordType = TempRecordType
                    TempChecksum = Asc(TempRawHdr.Substring(1, 1))
                    ' The version sits in characters 2–3 and the body length in characters 4–7,
                    ' both in BitConverter's byte order as GetRecordFromString wrote them.
                    TempVersion = System.BitConverter.ToInt16(General.StringToByteArray(TempRawHdr.Substring(2, 2)), 0)
                    TempRecordLen = System.BitConverter.ToInt32(General.StringToByteArray(TempRawHdr.Substring(4, 4)), 0)
                    TempData = General.LoadBinaryData(_FileName, TempPosition + RecordHeaderLength, TempRecordLen, , TempStayOpen, TempFS)
                    TempDataChecksum = General.GetChecksum(TempData)

                    ' The checksum covers only the body, so DeleteRecord's change to the type
                    ' character leaves deleted records readable.
                    If TempDataChecksum = TempChecksum Then
                        If TempRawData Then
                            TempData = TempRawHdr & TempData
                        End If
                    Else
                        TempReturnRecordType = ">Record Checksum Error"
                        TempData = ""
                    End If
                Else
                    TempReturnRecordType = ">Unknown Record Type Error"
                    TempData = ""
                End If
            Else
                TempReturnRecordType = ">Unknown Record Header Error"
                TempData = ""
            End If
        Else
            TempData = ""
        End If

        Return TempData
    End Function

    ''' <summary>
    ''' Decodes a record by number and asks a new instance of its category's class for a readable
    ''' field list. Deleted records are included because their bodies are intact. Category, property
    ''' and failed records give an empty list.
    ''' </summary>
    Public Function GetRecordWithDetails(ByVal TempRecordNo As Integer, ByRef TempReturnRecordType As String) As List(Of String)
        Dim TempData As String = ""
        Dim TempCategory As DBCategoryClass = Nothing
        Dim TempDetails As List(Of String)
        Dim TempDetailedList As New List(Of String)
        Dim TempObject As Object = Nothing
        Dim TempVersion As UShort = 0

        If _RecordPointers.Count >= TempRecordNo Then
            TempData = GetRecordByPos(_RecordPointers.Item(TempRecordNo - 1), TempReturnRecordType, TempVersion)
            TempDetails = General.DecodeMessage(TempData)

            Select Case TempReturnRecordType
                Case "+", "-", "!"
                    TempCategory = _Categories.Item(TempDetails(0))
                    TempObject = Prg.DB.GetNewInstance(TempCategory.Name)
                    TempDetailedList = TempObject.GetDetailedList(TempDetails, TempCategory.Properties)
            End Select
        End If

        Return TempDetailedList
    End Function

    ''' <summary>
    ''' Marks a record deleted by overwriting its type character with "-". Only "+" and "!" records
    ''' change, so calling it twice on one record returns True and then False.
    ''' </summary>
    Public Function DeleteRecord(ByVal TempRecordPosition As Long) As Boolean
        Dim TempRecordType As String = ""
        Dim TempFound As Boolean = False

        TempRecordType = ""
        TempFound = False
        TempRecordType = General.LoadBinaryData(_FileName, TempRecordPosition, 1)
        If TempRecordType = "+" Or TempRecordType = "!" Then
            General.SaveBinaryData(_FileName, TempRecordPosition, "-")
            TempFound = True
        End If

        Return TempFound
    End Function

    ''' <summary>
    ''' Case-insensitive lookup that returns the last matching category, or Nothing when none
    ''' matches; SaveRecord relies on Nothing to decide whether to write a new category record.
    ''' </summary>
    Public Function GetCategory(ByVal TempName As String) As DBCategoryClass
        Dim TempCategory As DBCategoryClass = Nothing

        TempName = TempName.ToLower
        For Each TempCategory In _Categories
            If TempCategory.Name.ToLower = TempName Then
                GetCategory = TempCategory
            End If
        Next

        Return GetCategory
    End Function

    ''' <summary>
    ''' Case-insensitive index of the last matching category. An unknown name gives 0, the same as
    ''' the first category, so the category must exist first, as SaveRecord ensures.
    ''' </summary>
    Public Function GetCategoryIdx(ByVal TempName As String) As Integer
        Dim TempPosition As Integer = 0

        GetCategoryIdx = 0
        TempName = TempName.ToLower
        For TempPosition = 0 To _Categories.Count - 1
            If _Categories.Item(TempPosition).Name.ToLower = TempName Then
                GetCategoryIdx = TempPosition
            End If
        Next

    End Function

    ''' <summary>
    ''' Builds a record string from the type character, the body checksum, two characters of
    ''' CurrentRecordVersion, four characters of body length and then the body. A 120-character body
    ''' gives a 128-character record.
    ''' </summary>
    Public Function GetRecordFromString(ByVal TempRecordType As Byte, ByRef TempString As String) As String
        Dim TempRecordLen As Integer = 0
        Dim TempRecordLenStr As String = ""
        Dim TempChecksum As Byte = 0
        Dim TempText As String = ""
        Dim TempRecordVersionStr As String = ""

        ' Length is counted in characters of the encoded body, the same unit GetRecordByPos reads
        ' and LoadDB adds to its offset.
        TempRecordLen = TempString.Length
        TempRecordLenStr = General.ByteArrayToString(System.BitConverter.GetBytes(CInt(TempRecordLen)))
        TempChecksum = General.GetChecksum(TempString)
        TempRecordVersionStr = General.ByteArrayToString(System.BitConverter.GetBytes(CurrentRecordVersion))

        TempText = Chr(TempRecordType) & Chr(TempChecksum) & TempRecordVersionStr & TempRecordLenStr & TempString

        Return TempText

    End Function

End Class
