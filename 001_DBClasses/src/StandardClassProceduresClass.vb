' Gives record classes a reflection-driven base: property names, types and values are read and
' written by name through PropertyInfo, and the object graph is walked by testing the text of each
' property's type. SaveToList flattens an object into strings: a UID line, then key and value line
' pairs, then a closing "[-]". Keys are "=" plus the property's position in the property name list
' after General.SortListOfString, so LoadFromList must read the record back with the same ordered
' list. References to other objects are written as UIDs and, on load, resolved through a shared
' Collection keyed "TypeName(UID)", which creates a bare instance with only UID set when a key is
' new. GetChildrenObjects, GetAllReferencedObjects and SetChildrenParentWorkUIDs walk child
' references to collect the graph and to give each child its parents' WorkUIDs.
Imports System.Reflection

''' <summary>
''' Every helper below uses Me.GetType(), so in a derived class it works on all public properties of
''' the derived type, not only the ones declared here.
''' </summary>
<Serializable()> Public Class StandardClassProceduresClass
    Private MyLock As New Object

    Public Shared WorkUIDCount As Int64 = 0
    Public Modified As Boolean = False
    ''' <summary>
    ''' Starts True; SaveToList writes property lines only while this is True and Delete is False,
    ''' unless forced, and then sets it to False on every call.
    ''' </summary>
    Public Save As Boolean = True
    Public RecordStartPosition As Int64 = -1

    Private _UID As Int64 = 0
    ''' <summary>
    ''' Passed down to children by SetChildrenParentWorkUIDs, and added to referenced objects'
    ''' ParentWorkUIDs during LoadFromList when parent tracking is on.
    ''' </summary>
    Private _WorkUID As Int64 = 0
    ''' <summary>
    ''' AddParentWorkUID keeps this list free of duplicates, but LoadFromList adds to it through the
    ''' property with List.Add, which does no such check. The AddParentWorkUID overloads take Int32
    ''' values while the list holds Int64.
    ''' </summary>
    Private _ParentWorkUIDs As New List(Of Int64)
    Private _DateCreated As Date
    Private _DateModified As Date
    Private _Version As Int32
    Protected _History As New List(Of HistoryClass)
    Protected _MonitorHistory As Boolean = False
    Protected _Delete As Boolean = False

    Property UID() As Int64
        Get
            Return _UID
        End Get
        Set(ByVal Value As Int64)
            _UID = Value
        End Set
    End Property

    Property WorkUID() As Int64
        Get
            Return _WorkUID
        End Get
        Set(ByVal Value As Int64)
            _WorkUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter swaps in a new list object, so code still holding the old list will not see
    ''' entries added afterwards.
    ''' </summary>
    Property ParentWorkUIDs() As List(Of Int64)
        Get
            Return _ParentWorkUIDs
        End Get
        Set(ByVal Value As List(Of Int64))
            _ParentWorkUIDs = Value
        End Set
    End Property

    Property DateCreated() As Date
        Get
            Return _DateCreated
        End Get
        Set(ByVal Value As Date)
            _DateCreated = Value
        End Set
    End Property

    Property DateModified() As Date
        Get
            Return _DateModified
        End Get
        Set(ByVal Value As Date)
            _DateModified = Value
        End Set
    End Property

    Property Version() As Int32
        Get
            Return _Version
        End Get
        Set(ByVal Value As Int32)
            _Version = Value
        End Set
    End Property

    ''' <summary>
    ''' In SaveToList this type's element text reduces to "HistoryClass", which has its own case
    ''' there, so history entries are not written to the record.
    ''' </summary>
    Property History() As List(Of HistoryClass)
        Get
            Return _History
        End Get
        Set(ByVal Value As List(Of HistoryClass))
            _History = Value
        End Set
    End Property

    Property MonitorHistory() As Boolean
        Get
            Return _MonitorHistory
        End Get
        Set(ByVal Value As Boolean)
            _MonitorHistory = Value
        End Set
    End Property

    ''' <summary>
    ''' SaveToList writes no UID or property lines for an object with Delete set unless
    ''' TempForceSave is passed.
    ''' </summary>
    Property Delete() As Boolean
        Get
            Return _Delete
        End Get
        Set(ByVal Value As Boolean)
            _Delete = Value
        End Set
    End Property

    ''' <summary>
    ''' Only public properties of the runtime type are read. SaveToList adds these names to its
    ''' exclusions, so a property without a setter is never written, since LoadFromList could not
    ''' set it back through SetPropertyValue.
    ''' </summary>
    Function GetReadOnlyProperties() As List(Of String)
        'Purpose: Returns all read only properties of an object as a List of String.
        Dim TempStringList As New List(Of String)
        For Each TempObjectPropertyInfo As PropertyInfo In Me.GetType().GetProperties()
            If TempObjectPropertyInfo.CanWrite = False Then
                TempStringList.Add(TempObjectPropertyInfo.Name)
            End If
        Next
        Return TempStringList
    End Function

    ''' <summary>
    ''' Reflection returns properties in no guaranteed order, which is why SaveToList and
    ''' LoadFromList sort this list before turning names into numeric "=n" keys.
    ''' </summary>
    Function GetProperties() As List(Of String)
        'Purpose: Returns all properties of an object as a List of String.
        Dim TempStringList As New List(Of String)
        For Each TempObjectPropertyInfo As PropertyInfo In Me.GetType().GetProperties()
            If TempObjectPropertyInfo.CanRead Then
                TempStringList.Add(TempObjectPropertyInfo.Name)
            End If
        Next
        Return TempStringList
    End Function

    ''' <summary>
    ''' The child walkers and SetLoadDefaultValues all start from this list, so read-only and
    ''' write-only properties are never inspected or reset by them.
    ''' </summary>
    Function GetPropertiesWithoutReadOnly() As List(Of String)
        'Purpose: Returns all properties of an object as a List of String.
        Dim TempStringList As New List(Of String)
        For Each TempObjectPropertyInfo As PropertyInfo In Me.GetType().GetProperties()
            If TempObjectPropertyInfo.CanRead AndAlso TempObjectPropertyInfo.CanWrite Then
                TempStringList.Add(TempObjectPropertyInfo.Name)
            End If
        Next
        Return TempStringList
    End Function

    ''' <summary>
    ''' Returns Nothing both for an unknown or unreadable name and for a property whose value is
    ''' Nothing, so callers cannot tell these cases apart. Value-type results come back boxed as
    ''' Object.
    ''' </summary>
    Function GetPropertyValue(ByVal TempPropertyName As String) As Object
        'Purpose: Gets the value of the property.
        'Examples: Dim TempObject = GetPropertyValue("Name")
        Dim TempObject As Object = Nothing
        Dim TempObjectPropertyInfo As PropertyInfo
        TempObjectPropertyInfo = Me.GetType().GetProperty(TempPropertyName)
        If IsNothing(TempObjectPropertyInfo) = False Then
            If TempObjectPropertyInfo.CanRead Then
                TempObject = TempObjectPropertyInfo.GetValue(Me, Nothing)
            End If
        End If
        Return TempObject
    End Function

    ''' <summary>
    ''' Returns the full text of the property type, e.g. "System.Int32" or
    ''' "System.Collections.Generic.List`1[System.String]", typed as Object, or Nothing for an
    ''' unknown name. Callers assign it to String and make every type decision with string tests on
    ''' this text.
    ''' </summary>
    Function GetPropertyType(ByVal TempPropertyName As String) As Object
        'Purpose: Gets the type of the property.
        'Examples: Dim TempObject = GetPropertyType("Name")
        Dim TempObject As Object = Nothing
        Dim TempObjectPropertyInfo As PropertyInfo
        TempObjectPropertyInfo = Me.GetType().GetProperty(TempPropertyName)
        If IsNothing(TempObjectPropertyInfo) = False Then
            If TempObjectPropertyInfo.CanRead Then
                TempObject = TempObjectPropertyInfo.PropertyType.ToString()
            End If
        End If
        Return TempObject
    End Function

    ''' <summary>
    ''' Copies the exclusions into an array and calls the array overload. An empty list gives Dim
    ''' TempArray(-1), which is a zero-length array.
    ''' </summary>
    Function GetAllReferencedObjects(ByRef TempExcludeProperties As List(Of String)) As List(Of Object)
        'Returns a list of referenced objects.
        Dim TempArray(TempExcludeProperties.Count - 1) As String
        Dim TempIdx As Int32 = 0
        For Each TempString As String In TempExcludeProperties
            TempArray(TempIdx) = TempString
            TempIdx += 1
        Next
        Dim TempList As List(Of Object) = GetAllReferencedObjects(TempArray)
        Return TempList
    End Function
    ''' <summary>
    ''' Breadth-first walk: it starts from this object's unique direct children, then appends each
    ''' entry's own children, using the one growing list both as the queue and as the visited set.
    ''' </summary>
    Function GetAllReferencedObjects(Optional ByRef TempExcludeProperties() As String = Nothing) As List(Of Object)
        'Returns a list of referenced objects.
        'Add children of children.
        'Only add objects once.
        Dim TempObject As Object
        Dim i As Int32

        Dim TempAllReferencedObjects As New List(Of Object)

        Dim TempChildrenObjects As List(Of Object) = GetChildrenObjects()
        Dim TempChildrenObjectsUnique As New List(Of Object)

        ' List.Contains uses Equals, which is reference equality unless a class overrides it, so
        ' the same instance reached twice is kept once.
        If IsNothing(TempChildrenObjects) = False Then
            For Each TempObject In TempChildrenObjects
                If TempChildrenObjectsUnique.Contains(TempObject) = False Then
                    TempChildrenObjectsUnique.Add(TempObject)
                End If
            Next
        End If

        i = 0
        ' The bound is re-read on each pass, so entries appended inside the loop are expanded too,
        ' and the Contains check stops cycles. Example: children B and C; B's children are C and
        ' D; C and D have none; the result is B, C, D.
        Do While i < TempChildrenObjectsUnique.Count
            TempChildrenObjects = New List(Of Object)
            ' A runtime type name containing "+" is how .NET writes a nested type; such entries
            ' stay in the result but are not expanded. Other entries get GetChildrenObjects called
            ' late-bound on Object, so each must expose that method.
            If TempChildrenObjectsUnique(i).GetType.ToString.Contains("+") = False Then
                TempChildrenObjects = TempChildrenObjectsUnique(i).GetChildrenObjects
            End If
            For Each TempObject In TempChildrenObjects
                If TempChildrenObjectsUnique.Contains(TempObject) = False Then
                    TempChildrenObjectsUnique.Add(TempObject)
                End If
            Next
            i += 1
        Loop
        ' Holds only objects reachable through child references; Me appears in it only if some
        ' cycle leads back to it.
        Return TempChildrenObjectsUnique
    End Function

    ''' <summary>
    ''' Depth-first: each direct child receives this object's WorkUID, then the child repeats the
    ''' step for its own children. TempProcessed is ByRef and shared by the whole recursion, so each
    ''' object is expanded once even when references form a cycle.
    ''' </summary>
    Sub SetChildrenParentWorkUIDs(Optional ByRef TempProcessed As List(Of Object) = Nothing)
        Dim TempObject As Object
        If IsNothing(TempProcessed) Then
            TempProcessed = New List(Of Object)
        End If
        Dim TempObjectList As List(Of Object) = GetChildrenObjects()
        For Each TempObject In TempObjectList
            ' This runs before the processed check, so a child reachable from two parents receives
            ' both WorkUIDs, while its own children are still visited only once.
            TempObject.AddParentWorkUID(_WorkUID)
            If TempProcessed.Contains(TempObject) = False Then
                TempProcessed.Add(TempObject)
                TempObject.SetChildrenParentWorkUIDs(TempProcessed)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Does nothing when the ID is already present. Example: with {5}, adding 5 leaves {5} and
    ''' adding 7 gives {5, 7}.
    ''' </summary>
    Sub AddParentWorkUID(ByVal TempWorkUID As Int32)
        If _ParentWorkUIDs.Contains(TempWorkUID) = False Then
            _ParentWorkUIDs.Add(TempWorkUID)
        End If
    End Sub

    ''' <summary>
    ''' The same check is made for each element after earlier ones are added, so an ID repeated
    ''' inside the argument is also stored once.
    ''' </summary>
    Sub AddParentWorkUID(ByVal TempWorkUIDs As List(Of Int32))
        For Each TempWorkUID As Int32 In TempWorkUIDs
            If _ParentWorkUIDs.Contains(TempWorkUID) = False Then
                _ParentWorkUIDs.Add(TempWorkUID)
            End If
        Next
    End Sub

    ''' <summary>
    ''' IDs that are absent are ignored. List.Remove drops only the first match, which is the only
    ''' one while entries come from AddParentWorkUID.
    ''' </summary>
    Sub RemoveParentWorkUID(ByVal TempWorkUID As List(Of Int32))
        For Each TempID As Int32 In TempWorkUID
            If ParentWorkUIDs.Contains(TempID) Then
                _ParentWorkUIDs.Remove(TempID)
            End If
        Next
    End Sub
    Sub RemoveParentWorkUID(ByVal TempWorkUID As Int32)
        If _ParentWorkUIDs.Contains(TempWorkUID) Then
            _ParentWorkUIDs.Remove(TempWorkUID)
        End If
    End Sub

    ''' <summary>
    ''' Collects child objects from read/write properties: the elements of "ListOf...Class" lists,
    ''' non-Nothing values of "DBClasses." types, and the elements of generic lists whose type name
    ''' contains "DBClasses". Nothing elements in a list are left out, after a message.
    ''' </summary>
    Function GetChildrenObjects() As List(Of Object)
        'Returns a list of children objects.
        Dim TempTypeString As String
        Dim TempChild As Object = Nothing
        Dim TempList As List(Of String)
        Dim TempChildrenObjects As New List(Of Object)

        ' Only read/write properties are inspected, so a read-only property that returns an object
        ' is never treated as a child.
        TempList = GetPropertiesWithoutReadOnly()
        For Each TempPropertyName As String In TempList
            TempTypeString = GetPropertyType(TempPropertyName)
            ' Matches type text such as "DBClasses.ListOfItemClass". Because this is tested first,
            ' such a list adds its elements rather than itself. Count and enumeration are
            ' late-bound on the returned object.
            If TempTypeString.Contains(".ListOf") And TempTypeString.EndsWith("Class") Then
                Dim TempChildren = GetPropertyValue(TempPropertyName)
                If TempChildren.Count > 0 Then
                    For Each TempChild In TempChildren
                        If IsNothing(TempChild) = False Then
                            TempChildrenObjects.Add(TempChild)
                        Else
                            MsgBox("Child is referenced to nothing")
                        End If
                    Next
                End If
            Else
                ' Any other type whose text starts with "DBClasses." is added as one child when
                ' its value is not Nothing. This includes DBClasses list types that do not end in
                ' "Class", such as a ListOfString property.
                If TempTypeString.StartsWith("DBClasses.") Then
                    TempChild = GetPropertyValue(TempPropertyName)
                    If IsNothing(TempChild) = False Then
                        TempChildrenObjects.Add(TempChild)
                    End If
                End If
                If TempTypeString.StartsWith("System.Collections.Generic.List") Then
                    Dim TempType As String = TempTypeString.Substring(TempTypeString.IndexOf("[") + 1, TempTypeString.IndexOf("]") - TempTypeString.IndexOf("[") - 1)
                    TempType = TempType.Substring(TempType.IndexOf(".") + 1)
                    ' The test is on the whole type text, so List(Of DBClasses.X) qualifies
                    ' through its element type, while lists of system types are skipped.
                    If TempTypeString.Contains("DBClasses") Then
                        Dim TempObjectList = GetPropertyValue(TempPropertyName)
                        If TempObjectList.Count > 0 Then
                            For Each TempChild In TempObjectList
                                If IsNothing(TempChild) = False Then
                                    TempChildrenObjects.Add(TempChild)
                                Else
                                    MsgBox("Child is referenced to nothing")
                                End If
                            Next
                        End If
                    End If
                End If
            End If
        Next
        Return TempChildrenObjects
    End Function

    ''' <summary>
    ''' Same type tests as GetChildrenObjects, but the results are grouped by property name: every
    ''' read/write property gets a key, with an empty list when it holds no children. Unlike
    ''' GetChildrenObjects, Nothing elements are kept without a message, and single DBClasses
    ''' references are not collected.
    ''' </summary>
    Function GetChildrenListedObjects() As Dictionary(Of String, List(Of Object))
        'Returns a list of children objects.
        Dim TempTypeString As String
        Dim TempChild As Object = Nothing
        Dim TempList As List(Of String)
        Dim TempDictionary As New Dictionary(Of String, List(Of Object))

        TempList = GetPropertiesWithoutReadOnly()
        For Each TempPropertyName As String In TempList
            Dim TempChildrenObjects = New List(Of Object)
            TempTypeString = GetPropertyType(TempPropertyName)
            If TempTypeString.Contains(".ListOf") And TempTypeString.EndsWith("Class") Then
                ' The property is read through reflection twice, once for Count and once for the
                ' enumeration.
                If GetPropertyValue(TempPropertyName).Count > 0 Then
                    For Each TempChild In GetPropertyValue(TempPropertyName)
                        TempChildrenObjects.Add(TempChild)
                    Next
                End If
            Else
                If TempTypeString.StartsWith("System.Collections.Generic.List") Then
                    Dim TempType As String = TempTypeString.Substring(TempTypeString.IndexOf("[") + 1, TempTypeString.IndexOf("]") - TempTypeString.IndexOf("[") - 1)
                    TempType = TempType.Substring(TempType.IndexOf(".") + 1)
                    If TempTypeString.Contains("DBClasses") Then
                        If GetPropertyValue(TempPropertyName).Count > 0 Then
                            For Each TempChild In GetPropertyValue(TempPropertyName)
                                TempChildrenObjects.Add(TempChild)
                            Next
                        End If
                    End If
                End If
            End If
            TempDictionary.Add(TempPropertyName, TempChildrenObjects)
        Next
        Return TempDictionary
    End Function

    ''' <summary>
    ''' An unknown or read-only name is ignored without an error. The value goes to
    ''' PropertyInfo.SetValue as it is, and TempValue, though ByRef, is never reassigned.
    ''' </summary>
    Sub SetPropertyValue(ByVal TempPropertyName As String, ByRef TempValue As Object)

        Dim TempObjectPropertyInfo As PropertyInfo
        TempObjectPropertyInfo = Me.GetType().GetProperty(TempPropertyName)
        If IsNothing(TempObjectPropertyInfo) = False Then
            If TempObjectPropertyInfo.CanWrite Then
                TempObjectPropertyInfo.SetValue(Me, TempValue, Nothing)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Resets simple-typed read/write properties to empty text, False, zero or Nothing. Types
    ''' outside the Select Case, such as Decimal, DateTime, lists and references, keep their values.
    ''' SaveToList omits properties holding such defaults, and LoadFromList sets only the properties
    ''' present in a record, so resetting first leaves omitted properties at these values.
    ''' </summary>
    Sub SetLoadDefaultValues()
        Dim TempList As List(Of String)
        Dim TempPropertyName As String
        Dim TempType As String

        TempList = GetPropertiesWithoutReadOnly()
        For Each TempPropertyName In TempList
            TempType = GetPropertyType(TempPropertyName)
            Select Case TempType
                Case "System.String"
                    SetPropertyValue(TempPropertyName, "")
                Case "System.Boolean"
                    Dim TempBoolean As Boolean = False
                    SetPropertyValue(TempPropertyName, TempBoolean)
                Case "System.Int16"
                    Dim TempInt16 As Int16 = 0
                    SetPropertyValue(TempPropertyName, TempInt16)
                Case "System.Int32"
                    Dim TempInteger As Int32 = 0
                    SetPropertyValue(TempPropertyName, TempInteger)
                Case "System.Int64"
                    Dim TempInt64 As Int64 = 0
                    SetPropertyValue(TempPropertyName, TempInt64)
                Case "System.Single"
                    Dim TempSingle As Int64 = 0
                    SetPropertyValue(TempPropertyName, TempSingle)
                Case "System.Object"
                    SetPropertyValue(TempPropertyName, Nothing)
            End Select
        Next

    End Sub

#Region " Load / Save "

    Function LoadFromList(ByRef TempList As List(Of String), Optional ByVal TempStartIdx As Int32 = 0, Optional ByVal TempPropertiesList As List(Of String) = Nothing, Optional ByRef TempAllObjects As Collection = Nothing, Optional ByVal TempUseWorkUID As Boolean = False, Optional ByVal TempAddParentWorkUID As Boolean = False, Optional ByVal TempCopyUID As Boolean = True) As Int32
        Dim TempIdx As Int32
        Dim TempProperty As String = ""
        Dim TempType As String = ""

        'UID
        If Val(TempList(TempStartIdx)) > 0 Then
            If TempCopyUID Then
                UID = Val(TempList(TempStartIdx))
            End If
        End If

        'Properties
        If IsNothing(TempPropertiesList) Then
            ' Same default list and sort as SaveToList, so that the "=n" positions line up.
            TempPropertiesList = GetProperties()
            General.SortListOfString(TempPropertiesList)
        End If

        TempIdx = TempStartIdx + 1
        ' If the list ends before a "[-]" line, TempList.Item raises an out-of-range error.
        Do Until TempList.Item(TempIdx) = "[-]"
            ' "=3" gives Val("3") = 3, which is the fourth name in TempPropertiesList. Any other
            ' line is taken as the property name itself.
            If TempList(TempIdx).StartsWith("=") Then
                TempProperty = TempPropertiesList(Val(TempList(TempIdx).Substring(1)))
            Else
                TempProperty = TempList(TempIdx)
            End If
            TempType = GetPropertyType(TempProperty)
            ' For a name that is not a property, nothing is set and only the increment at the end
            ' of the loop moves TempIdx.
            If IsNothing(TempType) = False Then
                Select Case TempType
                    Case "System.Boolean"
                        ' A saved True is "1": Val gives 1, negated to -1, and CBool(-1) is True.
                        ' "0" or non-numeric text gives False.
                        Dim TempBoolean As Boolean = CBool(-Val(TempList(TempIdx + 1)))
                        SetPropertyValue(TempProperty, TempBoolean)
                        TempIdx += 1
                    Case "System.Int32"
                        Dim TempInteger As Int32 = Val(TempList(TempIdx + 1))
                        SetPropertyValue(TempProperty, TempInteger)
                        ' This second call, with General.GetStandardObjectFromString's result,
                        ' replaces the value set from Val on the line before. The Int64, Single
                        ' and Decimal cases do the same.
                        SetPropertyValue(TempProperty, General.GetStandardObjectFromString(TempType, TempList(TempIdx + 1)))
                        TempIdx += 1
                    Case "System.Int64"
                        Dim TempInt64 As Int64 = Val(TempList(TempIdx + 1))
                        SetPropertyValue(TempProperty, TempInt64)
                        SetPropertyValue(TempProperty, General.GetStandardObjectFromString(TempType, TempList(TempIdx + 1)))
                        TempIdx += 1
                    Case "System.Single"
                        Dim TempSingle As Single = Val(TempList(TempIdx + 1))
                        SetPropertyValue(TempProperty, TempSingle)
                        SetPropertyValue(TempProperty, General.GetStandardObjectFromString(TempType, TempList(TempIdx + 1)))
                        TempIdx += 1
                    Case "System.Decimal"
                        Dim TempDecimal As Decimal = Val(TempList(TempIdx + 1))
                        SetPropertyValue(TempProperty, TempDecimal)
                        SetPropertyValue(TempProperty, General.GetStandardObjectFromString(TempType, TempList(TempIdx + 1)))
                        TempIdx += 1
                    Case "System.String"
                        SetPropertyValue(TempProperty, TempList(TempIdx + 1))
                        TempIdx += 1
                    Case "System.DateTime"
                        SetPropertyValue(TempProperty, General.GetStandardObjectFromString(TempType, TempList(TempIdx + 1)))
                        TempIdx += 1
                    Case "System.Object"
                        ' A System.Object property is restored as the raw text of its value line,
                        ' whereas SaveToList writes such a property as the referenced object's
                        ' UID.
                        SetPropertyValue(TempProperty, TempList(TempIdx + 1))
                        TempIdx += 1
                    Case Else
                        'Referenced item.
                        If TempType.Contains(".ListOf") And TempType.EndsWith("Class") Then
                            Dim TempObject As Object = Nothing
                            TempObject = GetNewInstance(TempType.Substring(TempType.IndexOf(".") + 1))
                            If IsNothing(TempObject) Then
                                MsgBox("Could not get new instance of " & TempType.Substring(TempType.IndexOf(".") + 1))
                            End If
                            ' Without the shared collection, the new list is never assigned and
                            ' the value line is simply skipped.
                            If IsNothing(TempAllObjects) = False Then
                                Dim linkedIDs As String = TempList(TempIdx + 1)
                                Dim words() As String = linkedIDs.Split(",")
                                Dim TempObjectTypeName As String
                                TempObjectTypeName = TempType.Substring(TempType.IndexOf(".") + 1)
                                TempObjectTypeName = TempObjectTypeName.Substring("ListOf".Length)
                                Dim i As Integer
                                For i = 0 To words.GetUpperBound(0)
                                    ' A missing key creates a bare instance with only UID set and
                                    ' registers it, so every later reference with the same key, in
                                    ' this record or another, receives that same instance.
                                    If TempAllObjects.Contains(TempObjectTypeName & "(" & words(i) & ")") = False Then
                                        Dim TempObject1 As Object
                                        TempObject1 = GetNewInstance(TempObjectTypeName)
                                        If IsNothing(TempObject1) = False Then
                                            TempObject1.UID = words(i)
                                            TempAllObjects.Add(TempObject1, TempObjectTypeName & "(" & words(i) & ")")
                                            TempObject.add(TempObject1)
                                        Else
                                            MsgBox("Could not create new instance of " & TempObjectTypeName)
                                        End If
                                    Else
                                        TempObject.add(TempAllObjects(TempObjectTypeName & "(" & words(i) & ")"))
                                    End If
                                    ' Runs for new and existing elements alike. List.Add is used
                                    ' directly, so an object referenced again can get the same
                                    ' WorkUID added more than once.
                                    If TempAddParentWorkUID = True Then
                                        TempAllObjects(TempObjectTypeName & "(" & words(i) & ")").ParentWorkUIDs.Add(WorkUID)
                                    End If
                                Next
                                SetPropertyValue(TempProperty, TempObject)
                            End If
                            TempIdx += 1
                        ElseIf TempType.StartsWith("DBClasses.") Then
                            'Single Object
                            If TempType.EndsWith(".ListOfString") Then
                                'Not sure why this needed to be fixed like this.
                                'This class is not holding any other references.
                                SetPropertyValue(TempProperty, General.DecodeMessage(TempList(TempIdx + 1)))
                                TempIdx += 1
                            Else
                                If IsNothing(TempAllObjects) = False Then
                                    ' With TempUseWorkUID, the value line alone is the collection
                                    ' key, with no type prefix, and that object must already be in
                                    ' the collection, because indexing a VB Collection with a
                                    ' missing key throws.
                                    If TempUseWorkUID Then
                                        SetPropertyValue(TempProperty, TempAllObjects(TempList(TempIdx + 1).ToString))
                                        If TempAddParentWorkUID Then
                                            TempAllObjects(TempList(TempIdx + 1).ToString).ParentWorkUIDs.Add(WorkUID)
                                        End If
                                        TempIdx += 1
                                    Else
                                        Dim TempObjectTypeName As String
                                        TempObjectTypeName = TempType.Substring(TempType.IndexOf(".") + 1)
                                        ' Otherwise the key is the type name plus the UID, e.g.
                                        ' "ItemClass(42)". On first sight, a bare instance with
                                        ' UID 42 is created, assigned and registered.
                                        If TempAllObjects.Contains(TempObjectTypeName & "(" & TempList(TempIdx + 1) & ")") = False Then
                                            Dim TempObject As Object = Nothing
                                            TempObject = GetNewInstance(TempType.Substring(TempType.IndexOf(".") + 1))
                                            If IsNothing(TempObject) Then
                                                MsgBox("GetNewInstance could not get object: " & TempType.Substring(TempType.IndexOf(".") + 1))
                                            End If
                                            TempObject.UID = Val(TempList(TempIdx + 1))
                                            SetPropertyValue(TempProperty, TempObject)
                                            TempAllObjects.Add(TempObject, TempObjectTypeName & "(" & TempList(TempIdx + 1) & ")")
                                            If TempAddParentWorkUID = True Then
                                                TempObject.ParentWorkUIDs.Add(WorkUID)
                                            End If
                                        Else
                                            SetPropertyValue(TempProperty, TempAllObjects(TempObjectTypeName & "(" & TempList(TempIdx + 1) & ")"))
                                            If TempAddParentWorkUID = True Then
                                                TempAllObjects(TempObjectTypeName & "(" & TempList(TempIdx + 1) & ")").ParentWorkUIDs.Add(WorkUID)
                                            End If
                                        End If
                                        TempIdx += 1
                                    End If
                                Else
                                    TempIdx += 1
                                End If
                            End If
                        ElseIf TempType.StartsWith("System.Collections.Generic.List`1") Then
                            ' TempListType is the bracketed element text, e.g. "[System.Int32]"
                            ' from "System.Collections.Generic.List`1[System.Int32]". Simple
                            ' element types are decoded by the General.DecodeMessage function for
                            ' that type.
                            Dim TempListType As String = TempType.Substring(TempType.IndexOf("["))
                            Select Case TempListType
                                Case "[System.Boolean]"
                                    SetPropertyValue(TempProperty, General.DecodeMessageBoolean(TempList(TempIdx + 1)))
                                    TempIdx += 1
                                Case "[System.Single]"
                                    SetPropertyValue(TempProperty, General.DecodeMessageSingle(TempList(TempIdx + 1)))
                                    TempIdx += 1
                                Case "[System.Int32]"
                                    SetPropertyValue(TempProperty, General.DecodeMessageInteger(TempList(TempIdx + 1)))
                                    TempIdx += 1
                                Case "[System.Int64]"
                                    SetPropertyValue(TempProperty, General.DecodeMessageLong(TempList(TempIdx + 1)))
                                    TempIdx += 1
                                Case "[System.String]"
                                    SetPropertyValue(TempProperty, General.DecodeMessage(TempList(TempIdx + 1)))
                                    TempIdx += 1
                                Case Else
                                    If TempType.Contains("DBClasses.") Then

                                        Dim TempObject As Object = Nothing
                                        ' From "...List`1[DBClasses.ItemClass]", the text after
                                        ' the last dot is "ItemClass]", and dropping the final
                                        ' bracket leaves "ItemClass". The list comes from
                                        ' GetNewInstance("List of ItemClass"), and elements use
                                        ' keys such as "ItemClass(5)".
                                        Dim TempName As String = TempType.Substring(TempType.LastIndexOf(".") + 1)
                                        TempName = TempName.Substring(0, TempName.Length - 1)
                                        TempObject = GetNewInstance("List of " & TempName)
                                        If IsNothing(TempObject) Then
                                            MsgBox("Could not get new instance of List of " + TempObject)
                                        End If
                                        If IsNothing(TempAllObjects) = False Then
                                            Dim linkedIDs As String = TempList(TempIdx + 1)
                                            Dim words() As String = linkedIDs.Split(",")
                                            Dim TempObjectTypeName As String = TempName

                                            Dim i As Integer
                                            For i = 0 To words.GetUpperBound(0)
                                                If TempAllObjects.Contains(TempObjectTypeName & "(" & words(i) & ")") = False Then
                                                    Dim TempObject1 As Object
                                                    TempObject1 = GetNewInstance(TempObjectTypeName)
                                                    If IsNothing(TempObject1) = False Then
                                                        TempObject1.UID = words(i)
                                                        TempAllObjects.Add(TempObject1, TempObjectTypeName & "(" & words(i) & ")")
                                                        TempObject.add(TempObject1)
                                                        ' In this branch the parent WorkUID is added to
                                                        ' every element, new or existing, whatever
                                                        ' TempAddParentWorkUID says.
                                                        TempObject1.ParentWorkUIDs.Add(WorkUID)
                                                    Else
                                                        MsgBox("Could not create new instance of " & TempObjectTypeName)
                                                    End If
                                                Else
                                                    TempObject.add(TempAllObjects(TempObjectTypeName & "(" & words(i) & ")"))
                                                    TempAllObjects(TempObjectTypeName & "(" & words(i) & ")").ParentWorkUIDs.Add(WorkUID)
                                                End If
                                            Next
                                            SetPropertyValue(TempProperty, TempObject)
                                            TempIdx += 1
                                        Else
                                            TempIdx += 1
                                        End If
                                    Else
                                        ' For element types outside DBClasses a message is shown
                                        ' first, then the list is built the same way, but no
                                        ' parent WorkUIDs are added.
                                        MsgBox("DBClasses->StandardClassProcedureClass->LoadFromList: List of objects not finished.")
                                        Dim TempObject As Object = Nothing
                                        Dim TempName As String = TempType.Substring(TempType.LastIndexOf(".") + 1)
                                        TempName = TempName.Substring(0, TempName.Length - 1)
                                        TempObject = GetNewInstance("List of " & TempName)
                                        If IsNothing(TempObject) Then
                                            MsgBox("Could not get new instance of List of " + TempObject)
                                        End If
                                        If IsNothing(TempAllObjects) = False Then
                                            Dim linkedIDs As String = TempList(TempIdx + 1)
                                            Dim words() As String = linkedIDs.Split(",")
                                            Dim TempObjectTypeName As String = TempName

                                            Dim i As Integer
                                            For i = 0 To words.GetUpperBound(0)
                                                If TempAllObjects.Contains(TempObjectTypeName & "(" & words(i) & ")") = False Then
                                                    Dim TempObject1 As Object
                                                    TempObject1 = GetNewInstance(TempObjectTypeName)
                                                    If IsNothing(TempObject1) = False Then
                                                        TempObject1.UID = words(i)
                                                        TempAllObjects.Add(TempObject1, TempObjectTypeName & "(" & words(i) & ")")
                                                        TempObject.add(TempObject1)
                                                    Else
                                                        MsgBox("Could not create new instance of " & TempObjectTypeName)
                                                    End If
                                                Else
                                                    TempObject.add(TempAllObjects(TempObjectTypeName & "(" & words(i) & ")"))
                                                End If
                                            Next
                                            SetPropertyValue(TempProperty, TempObject)
                                            TempIdx += 1
                                        Else
                                            TempIdx += 1
                                        End If

                                    End If
                            End Select
                        End If
                End Select
            End If
            ' Steps past the key line; each branch above has already stepped past its own value
            ' line.
            TempIdx += 1
        Loop
        LoadFromList = TempIdx + 1
    End Function

    ''' <summary>
    ''' Appends one record to TempList: the UID, then a key line and a value line for each property
    ''' that is not excluded and not at its default value, then "[-]". Because Save is cleared at
    ''' the end, a second call without TempForceSave writes only "[-]".
    ''' </summary>
    Sub SaveToList(ByRef TempList As List(Of String), Optional ByVal TempForceSave As Boolean = False, Optional ByVal TempPropertiesList As List(Of String) = Nothing, Optional ByVal TempExcludedProperties As List(Of String) = Nothing, Optional ByVal TempExcludeReferencedObjects As Boolean = False)
        Dim TempObject As Object
        Dim TempProperty As String
        Dim TempString As String
        Dim TempType As String
        Dim TempTypes As String = ""
        Dim TempNotYetSaved As Boolean = False

        'Purpose: To save the object to the list.
        If Save And Me.Delete = False Or TempForceSave = True Then

            TempTypes = Me.GetType().ToString().Substring(Me.GetType().ToString().IndexOf(".") + 1)

            'Save UID.
            TempList.Add(UID.ToString)


            If IsNothing(TempPropertiesList) Then
                TempPropertiesList = GetProperties()
                General.SortListOfString(TempPropertiesList)
            End If

            If IsNothing(TempExcludedProperties) Then
                TempExcludedProperties = New List(Of String)
            End If

            ' TempExcludedProperties is passed ByVal, but a List is a reference, so a list
            ' supplied by the caller also gains the read-only names.
            Dim TempListOfStringExcluded As New List(Of String)
            TempListOfStringExcluded = GetReadOnlyProperties()
            For Each TempObject In TempListOfStringExcluded
                If TempExcludedProperties.Contains(TempObject) = False Then
                    TempExcludedProperties.Add(TempObject)
                End If
            Next

            'Save each property.
            For Each TempProperty In TempPropertiesList
                Dim TempIsExcluded As Boolean = False
                If IsNothing(TempExcludedProperties) = False Then
                    If TempExcludedProperties.Contains(TempProperty) Then
                        TempIsExcluded = True
                    End If
                End If
                If TempIsExcluded = False Then
                    ' TempNotYetSaved becomes True once a branch has handled the property, and
                    ' every later test needs it False. Only the first matching branch writes, and
                    ' a property that no branch handles reaches the message at the end.
                    TempNotYetSaved = False
                    TempType = GetPropertyType(TempProperty)

                    If TempType = "" Then
                        'This is needed because the detailed object list will strip off stuff from the
                        'type before it gets here.  For  instance it will strip off DBClasses.ContactClass.
                    End If

                    'Check to see if it is one of the supported types.
                    If TempType = "System.Boolean" And TempNotYetSaved = False Then
                        ' Only True is written, as "1"; a False Boolean gives no lines, and
                        ' LoadFromList then leaves that property as it is.
                        If GetPropertyValue(TempProperty) Then
                            If IsNothing(TempPropertiesList) Then
                                TempList.Add("[" & TempProperty & "]")
                            Else
                                ' The key is "=" plus General.FindItemInList's result for the name
                                ' in TempPropertiesList. The bracketed-name form is used only when
                                ' that list is Nothing, and it was filled in above when absent.
                                TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                            End If
                            TempList.Add("1")
                        End If
                        TempNotYetSaved = True
                    End If

                    If TempType = "System.String" And TempNotYetSaved = False Then
                        ' Empty text writes nothing; the comparison is late-bound because
                        ' GetPropertyValue returns Object.
                        If GetPropertyValue(TempProperty) <> "" Then
                            If IsNothing(TempPropertiesList) Then
                                TempList.Add("[" & TempProperty & "]")
                            Else
                                TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                            End If
                            TempList.Add(GetPropertyValue(TempProperty))
                        End If
                        TempNotYetSaved = True
                    End If

                    If TempType = "System.Single" And TempNotYetSaved = False Then
                        ' Zero is omitted for Single, Decimal, Int32 and Int64 alike; other values
                        ' are written with ToString.
                        If GetPropertyValue(TempProperty) <> 0 Then
                            If IsNothing(TempPropertiesList) Then
                                TempList.Add("[" & TempProperty & "]")
                            Else
                                TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                            End If
                            TempList.Add(GetPropertyValue(TempProperty).ToString)
                        End If
                        TempNotYetSaved = True
                    End If

                    If TempType = "System.Decimal" And TempNotYetSaved = False Then
                        If GetPropertyValue(TempProperty) <> 0 Then
                            If IsNothing(TempPropertiesList) Then
                                TempList.Add("[" & TempProperty & "]")
                            Else
                                TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                            End If
                            TempList.Add(GetPropertyValue(TempProperty).ToString)
                        End If
                        TempNotYetSaved = True
                    End If

                    If TempType = "System.Int32" And TempNotYetSaved = False Then
                        If GetPropertyValue(TempProperty) <> 0 Then
                            If IsNothing(TempPropertiesList) Then
                                TempList.Add("[" & TempProperty & "]")
                            Else
                                TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                            End If
                            TempList.Add(GetPropertyValue(TempProperty).ToString)
                        End If
                        TempNotYetSaved = True
                    End If

                    If TempType = "System.Int64" And TempNotYetSaved = False Then
                        If GetPropertyValue(TempProperty) <> 0 Then
                            If IsNothing(TempPropertiesList) Then
                                TempList.Add("[" & TempProperty & "]")
                            Else
                                TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                            End If
                            TempList.Add(GetPropertyValue(TempProperty).ToString)
                        End If
                        TempNotYetSaved = True
                    End If

                    If TempType = "System.DateTime" And TempNotYetSaved = False Then
                        ' A date still equal to the minimum-date text compared here is not
                        ' written.
                        If GetPropertyValue(TempProperty) <> "1/1/0001 0:00:00 AM" Then
                            If IsNothing(TempPropertiesList) Then
                                TempList.Add("[" & TempProperty & "]")
                            Else
                                TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                            End If
                            ' Stored as the text General.ByteArrayToString makes from the eight
                            ' bytes of DateTime.ToBinary, which keeps the Kind as well as the
                            ' ticks. LoadFromList hands this text to
                            ' General.GetStandardObjectFromString.
                            Dim TempDate As DateTime = CDate(GetPropertyValue(TempProperty))
                            TempList.Add(ModMain.General.ByteArrayToString(System.BitConverter.GetBytes(TempDate.ToBinary)))
                        End If
                        TempNotYetSaved = True
                    End If

                    If TempType = "System.Object" And TempNotYetSaved = False Then
                        If IsNothing(GetPropertyValue(TempProperty)) = False Then
                            If IsNothing(TempPropertiesList) Then
                                TempList.Add("[" & TempProperty & "]")
                            Else
                                TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                            End If

                            ' UID is read late-bound, so the value must be an object with a UID
                            ' member.
                            TempList.Add(GetPropertyValue(TempProperty).UID.ToString)
                        End If
                        TempNotYetSaved = True
                    End If

                    'Then check for referenced objects.
                    If IsNothing(TempType) = False Then
                        ' ListOf...Class lists are written as UIDs joined by commas. Elements with
                        ' UIDs 5, 7 and 9 build "5,7,9,", and the Substring drops the trailing
                        ' comma to leave "5,7,9". With TempExcludeReferencedObjects set, the next
                        ' branch marks them handled without writing.
                        If TempType.Contains(".ListOf") And TempType.EndsWith("Class") And TempNotYetSaved = False And TempExcludeReferencedObjects = False Then
                            'Referenced object list.
                            If GetPropertyValue(TempProperty).Count > 0 Then
                                TempString = ""
                                If IsNothing(TempPropertiesList) Then
                                    TempList.Add("[" & TempProperty & "]")
                                Else
                                    TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                                End If
                                For Each TempObject In GetPropertyValue(TempProperty)
                                    TempString = TempString & TempObject.UID.ToString & ","
                                Next
                                TempList.Add(TempString.Substring(0, TempString.Length - 1))
                            End If
                            TempNotYetSaved = True
                        ElseIf TempType.Contains(".ListOf") And TempType.EndsWith("Class") And TempNotYetSaved = False And TempExcludeReferencedObjects = True Then
                            TempNotYetSaved = True
                        End If

                        ' "...ListOfString" and "...ListOfInteger" do not end in "Class", so they
                        ' reach these tests and are written as a single General.EncodeMessage
                        ' line.
                        If TempType.EndsWith(".ListOfString") And TempNotYetSaved = False Then
                            If GetPropertyValue(TempProperty).Count > 0 Then
                                TempString = ""
                                If IsNothing(TempPropertiesList) Then
                                    TempList.Add("[" & TempProperty & "]")
                                Else
                                    TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                                End If
                                TempList.Add(General.EncodeMessage(GetPropertyValue(TempProperty)))
                            End If
                            TempNotYetSaved = True
                        End If

                        If TempType.EndsWith(".ListOfInteger") And TempNotYetSaved = False Then
                            If GetPropertyValue(TempProperty).Count > 0 Then
                                TempString = ""
                                If IsNothing(TempPropertiesList) Then
                                    TempList.Add("[" & TempProperty & "]")
                                Else
                                    TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                                End If
                                TempList.Add(General.EncodeMessage(GetPropertyValue(TempProperty)))
                            End If
                            TempNotYetSaved = True
                        End If

                        If TempType.StartsWith("System.Collections.Generic.List") And TempNotYetSaved = False Then
                            ' Takes the element type between the brackets and drops its namespace:
                            ' "System.Collections.Generic.List`1[System.Int32]" gives
                            ' "System.Int32", then "Int32"; "DBClasses.HistoryClass" gives
                            ' "HistoryClass".
                            Dim TempList1 As String = TempType.Substring(TempType.IndexOf("[") + 1, TempType.IndexOf("]") - TempType.IndexOf("[") - 1)
                            TempList1 = TempList1.Substring(TempList1.IndexOf(".") + 1)
                            Select Case TempList1
                                Case "Object"
                                    TempNotYetSaved = True
                                    If GetPropertyValue(TempProperty).Count > 0 Then
                                        If IsNothing(TempPropertiesList) Then
                                            TempList.Add("[" & TempProperty & "]")
                                        Else
                                            TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                                        End If
                                        TempString = ""
                                        Dim TempArray As New List(Of String)
                                        For Each TempObject In GetPropertyValue(TempProperty)
                                            ' String and DateTime elements both go through CDate
                                            ' and are written in the ToBinary form, so a String
                                            ' element must hold date text or CDate throws. Other
                                            ' elements are written as their UID, and the whole
                                            ' list then becomes one General.EncodeMessage line.
                                            If TempObject.GetType().ToString = "System.String" Or TempObject.GetType().ToString = "System.DateTime" Then
                                                Dim TempDate As DateTime = CDate(TempObject)
                                                TempArray.Add(ModMain.General.ByteArrayToString(System.BitConverter.GetBytes(TempDate.ToBinary)))
                                            Else
                                                TempArray.Add(TempObject.UID.ToString)
                                            End If
                                        Next
                                        TempList.Add(General.EncodeMessage(TempArray))
                                    End If
                                Case "Single"
                                    TempNotYetSaved = True
                                    If GetPropertyValue(TempProperty).Count > 0 Then
                                        If IsNothing(TempPropertiesList) Then
                                            TempList.Add("[" & TempProperty & "]")
                                        Else
                                            TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                                        End If
                                        TempString = ""
                                        TempList.Add(General.EncodeMessage(GetPropertyValue(TempProperty)))
                                    End If
                                Case "String"
                                    TempNotYetSaved = True
                                    If GetPropertyValue(TempProperty).Count > 0 Then
                                        If IsNothing(TempPropertiesList) Then
                                            TempList.Add("[" & TempProperty & "]")
                                        Else
                                            TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                                        End If
                                        TempString = ""
                                        TempList.Add(General.EncodeMessage(GetPropertyValue(TempProperty)))
                                    End If
                                Case "Int32"
                                    TempNotYetSaved = True
                                    If GetPropertyValue(TempProperty).Count > 0 Then
                                        If IsNothing(TempPropertiesList) Then
                                            TempList.Add("[" & TempProperty & "]")
                                        Else
                                            TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                                        End If
                                        TempString = ""
                                        TempList.Add(General.EncodeMessage(GetPropertyValue(TempProperty)))
                                    End If
                                Case "Int64"
                                    TempNotYetSaved = True
                                    If GetPropertyValue(TempProperty).Count > 0 Then
                                        If IsNothing(TempPropertiesList) Then
                                            TempList.Add("[" & TempProperty & "]")
                                        Else
                                            TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                                        End If
                                        TempString = ""
                                        TempList.Add(General.EncodeMessage(GetPropertyValue(TempProperty)))
                                    End If
                                Case "Boolean"
                                    TempNotYetSaved = True
                                    If GetPropertyValue(TempProperty).Count > 0 Then
                                        If IsNothing(TempPropertiesList) Then
                                            TempList.Add("[" & TempProperty & "]")
                                        Else
                                            TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                                        End If
                                        TempString = ""
                                        TempList.Add(General.EncodeMessage(GetPropertyValue(TempProperty)))
                                    End If
                                Case "HistoryClass"
                                    'Don't save this yet.
                                    TempNotYetSaved = True

                                Case Else
                                    ' Lists of any other DBClasses element type are written as
                                    ' UIDs joined by commas, the same way as the ListOf...Class
                                    ' case.
                                    If TempType.Contains("DBClasses.") And TempExcludeReferencedObjects = False Then
                                        'List of referenced object.
                                        If GetPropertyValue(TempProperty).Count > 0 Then
                                            TempString = ""
                                            If IsNothing(TempPropertiesList) Then
                                                TempList.Add("[" & TempProperty & "]")
                                            Else
                                                TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                                            End If
                                            For Each TempObject In GetPropertyValue(TempProperty)
                                                TempString = TempString & TempObject.UID.ToString & ","
                                            Next
                                            TempList.Add(TempString.Substring(0, TempString.Length - 1))
                                        End If
                                        TempNotYetSaved = True
                                    ElseIf TempType.Contains("DBClasses.") And TempExcludeReferencedObjects = True Then
                                        TempNotYetSaved = True
                                    End If

                            End Select
                        End If

                        ' Any remaining type ending in "Class" is a single reference and is
                        ' written as its UID; a Nothing value writes nothing.
                        If TempType.EndsWith("Class") And TempNotYetSaved = False Then
                            'Referenced object.
                            If IsNothing(GetPropertyValue(TempProperty)) = False Then
                                If IsNothing(TempPropertiesList) Then
                                    TempList.Add("[" & TempProperty & "]")
                                Else
                                    TempList.Add("=" & General.FindItemInList(TempPropertiesList, TempProperty, False).ToString)
                                End If
                                TempList.Add(GetPropertyValue(TempProperty).UID.ToString)
                            End If
                            TempNotYetSaved = True
                        End If

                        ' An unhandled type shows a message and writes two marker lines in place
                        ' of the key and the value.
                        If TempNotYetSaved = False Then
                            MsgBox("Please add the code to save this property type:" & vbCrLf & TempType)
                            TempList.Add("[" & TempProperty & "] - Not recognized.")
                            TempList.Add("?" & TempType)
                        End If
                    End If
                End If
            Next

        End If
        ' Written even when the gate above skipped everything; LoadFromList stops reading at this
        ' line.
        TempList.Add("[-]")
        ' Cleared on every call, forced or not.
        Save = False

    End Sub

    ''' <summary>
    ''' Works on the very list passed in, since TempOut is assigned that reference. "=n" entries at
    ''' the inspected positions become "[" plus the name plus "]" from TempPropertiesList, e.g. "=3"
    ''' becomes the fourth name in brackets. It also sets UID from index 0. TempPropertiesList must
    ''' be supplied whenever such an entry exists.
    ''' </summary>
    Function GetDetailedList(ByRef TempList As List(Of String), Optional ByVal TempPropertiesList As List(Of String) = Nothing) As List(Of String)
        'Purpose: To get the detailed list.

        Dim TempOut As New List(Of String)
        Dim TempType As String
        Dim TempIdx As Int32
        Dim TempProperty As String
        TempOut = TempList

        TempType = ""
        TempProperty = ""


        'UID.
        UID = Val(TempOut(0))

        'Properties.
        TempIdx = 2
        ' Steps two at a time from index 2 and stops when an inspected entry is "[-]".
        Do Until TempOut(TempIdx) = "[-]"
            'Check for property.
            If TempOut(TempIdx).StartsWith("=") Then
                TempOut(TempIdx) = "[" & TempPropertiesList(Val(TempOut(TempIdx).Substring(1))) & "]"
            End If

            'Check for type.
            TempType = GetPropertyType(TempProperty)

            TempIdx += 2
        Loop
        GetDetailedList = TempOut

    End Function
#End Region

    Sub RemoveTongue(ByRef TempTongue As TongueClass)
        'Purpose: For classes with word references.
        'Called by: ProjectClass.RemoveTongue()
    End Sub

    ''' <summary>
    ''' Grows the string list held by the named property until TempIndex is valid, then sets that
    ''' entry. Example: with 2 entries and TempIndex 4, three empty strings are added (Count 5)
    ''' before entry 4 is set. A Nothing list is first replaced by a new one through
    ''' SetPropertyValue.
    ''' </summary>
    Sub SetWord(ByRef TempIndex As Int32, ByVal TempText As String, ByVal TempPropertyName As String)
        'Purpose: Sets the text of a list of strings.
        Dim TempWordList As List(Of String)
        Dim TempFound As Boolean = False
        TempWordList = General.GetPropertyValue(Me, TempPropertyName, TempFound, False)
        If IsNothing(TempWordList) = True Then
            TempWordList = New List(Of String)
            SetPropertyValue(TempPropertyName, TempWordList)
        End If
        Do While TempWordList.Count - 1 < TempIndex
            TempWordList.Add("")
        Loop
        TempWordList(TempIndex) = TempText
    End Sub

End Class
