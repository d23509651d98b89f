' Serializes objects to a nested encoded string and rebuilds them, walks a control's parent chain
' looking for a given type, and filters object collections with a small text condition language.
' SaveObjectToString flattens the root object and, if asked, the objects it references into three
' parts: one shared table of property and type names, one type index per object, and one encoded
' list of property entries per object. LoadObjectFromString reverses this in two passes. It first
' creates every instance and then fills their properties, so list entries can point at objects by
' their position. GetObjectsByCondition recursively splits a condition on [AND] and [OR] and sends
' each leaf test to a handler chosen by its comparison operator.
Partial Public Class ClientServerGeneralClass

#Region "SaveObjectToString"
    ''' <summary>
    ''' The output is EncodeMessage of [name table, type indices, per-object entry lists], and
    ''' object 0 is always TempMainObject. Each property entry is EncodeMessage of [name index,
    ''' value]. Null values and default scalars (empty string, zero, False, a DateTime whose binary
    ''' form is 0) are left out, so on load those properties keep the new instance's defaults.
    ''' Excluded names apply to every object, including nested ones.
    ''' </summary>
    Public Function SaveObjectToString(ByRef TempMainObject As Object, Optional ByVal TempExcludedProperties As List(Of String) = Nothing, Optional ByVal TempSaveSubObjects As Boolean = False) As String
        Dim TempReturn As String = ""
        ' A missing exclusion list becomes empty, so the Contains/Remove loops below can run
        ' without a null check.
        If IsNothing(TempExcludedProperties) = True Then TempExcludedProperties = New List(Of String)
        Dim TempAllObjects As New List(Of Object)
        ' Without sub-object saving, only the root is written, and DBClasses-typed properties and
        ' all list properties are skipped below.
        If TempSaveSubObjects = True Then TempAllObjects = GetAllReferencedObjects(TempMainObject, TempExcludedProperties)
        ' Property names and type names share this one string table. It is written first, and the
        ' type list holds indices into it.
        Dim TempPropertyNameIntegerList As New List(Of String)
        ' Holds one entry per written object: the table index of its full type name, in the same
        ' order as the object list.
        Dim TempPropertyTypeIntegerList As New List(Of String)
        ' Putting the root at position 0 is what lets the loader return its first created
        ' instance. List items below are stored by their positions in this combined list.
        TempAllObjects.Insert(0, TempMainObject)

        Dim TempObjectsList As New List(Of String)
        For Each TempObject_ In TempAllObjects
            ' For example, the first type name added to an empty table gives "0" here, and a later
            ' object of the same type reuses that index.
            Call AddPropertyToPropertyList(TempPropertyTypeIntegerList, TempPropertyNameIntegerList, TempObject_.GetType.ToString)
            Dim TempValuesList As New List(Of String)
            Dim TempPropertyName As String
            Dim TempPropertyNames As New List(Of String)
            Dim TempSubObjectPropertyNames As New List(Of String)
            TempPropertyNames = General.GetProperties(TempObject_)
            For Each TempPropertyName In TempExcludedProperties
                If TempPropertyNames.Contains(TempPropertyName) = True Then TempPropertyNames.Remove(TempPropertyName)
            Next
            ' Read-only names are collected first and removed afterwards, because a list cannot be
            ' changed inside its own For Each.
            Dim TempPropertiesToRemove As New List(Of String)
            For Each TempPropertyName In TempPropertyNames
                If IsPropertyReadOnly(TempObject_, TempPropertyName) = True Then TempPropertiesToRemove.Add(TempPropertyName)
            Next
            For Each TempPropertyName In TempPropertiesToRemove
                If TempPropertyNames.Contains(TempPropertyName) = True Then TempPropertyNames.Remove(TempPropertyName)
            Next

            For Each TempPropertyName In TempPropertyNames
                Dim TempValue As Object = Nothing
                TempValue = General.GetPropertyValue(TempObject_, TempPropertyName, False, False)
                ' A Nothing value produces no entry at all.
                If IsNothing(TempValue) = False Then
                    Dim TempValueProperties As New List(Of String)
                    Dim TempType As String = TempValue.GetType.ToString
                    ' A directly referenced DBClasses object is not stored by position. It is
                    ' serialized again in full by a recursive call, so the entry's value is a
                    ' complete nested string, which the loader reads back with a recursive
                    ' LoadObjectFromString.
                    If TempType.StartsWith("DBClasses.") = True Then
                        If TempSaveSubObjects = True Then
                            If IsNothing(TempValue) = False Then
                                Call AddPropertyToPropertyList(TempValueProperties, TempPropertyNameIntegerList, TempPropertyName)
                                TempValueProperties.Add(SaveObjectToString(TempValue, TempExcludedProperties, TempSaveSubObjects))
                                TempValuesList.Add(General.EncodeMessage(TempValueProperties))
                            End If
                        End If
                    ElseIf TempType.StartsWith("System.Collections.Generic.List`1[") = True Then
                        ' Lists are written only when sub-objects are saved and the list is
                        ' non-empty. In every other case the property gets no entry, and on load
                        ' it keeps whatever list the new instance already has.
                        If TempSaveSubObjects = True And TempValue.Count > 0 Then
                            If TempType.Contains("DBClasses.") = True Then
                                Call AddPropertyToPropertyList(TempValueProperties, TempPropertyNameIntegerList, TempPropertyName)
                                Dim TempIntList As New List(Of String)
                                Dim TempIndex As Integer = -1
                                For Each TempItem In TempValue
                                    ' Items are stored as their positions in TempAllObjects, with
                                    ' the root included, and an item not found there gets -1. For
                                    ' example, items at positions 2 and 5 give the inner list
                                    ' ["2","5"].
                                    TempIndex = TempAllObjects.IndexOf(TempItem)
                                    TempIntList.Add(TempIndex.ToString)
                                Next
                                TempValueProperties.Add(General.EncodeMessage(TempIntList))
                                TempValuesList.Add(General.EncodeMessage(TempValueProperties))
                            Else
                                ' Only List(Of String) and List(Of Long) are recognized here. Any
                                ' other element type goes to ShowError, and the property gets no
                                ' entry.
                                Select Case TempType
                                    Case "System.Collections.Generic.List`1[System.String]"
                                        Dim TempStringList As New List(Of String)
                                        Call AddPropertyToPropertyList(TempValueProperties, TempPropertyNameIntegerList, TempPropertyName)
                                        For Each TempItem In TempValue
                                            TempStringList.Add(TempItem)
                                        Next
                                        TempValueProperties.Add(General.EncodeMessage(TempStringList))
                                        TempValuesList.Add(General.EncodeMessage(TempValueProperties))
                                    Case "System.Collections.Generic.List`1[System.Int64]"
                                        Dim TempLongList As New List(Of String)
                                        Call AddPropertyToPropertyList(TempValueProperties, TempPropertyNameIntegerList, TempPropertyName)
                                        Dim TempIndex As Integer = -1
                                        For Each TempItem In TempValue
                                            ' Each Long is written with ToString, and the loader
                                            ' reads it back with Long.Parse.
                                            TempLongList.Add(TempItem.ToString)
                                        Next
                                        TempValueProperties.Add(General.EncodeMessage(TempLongList))
                                        TempValuesList.Add(General.EncodeMessage(TempValueProperties))
                                    Case Else
                                        ShowError("GeneralClass->SaveObjectToString: Unknown list type: " & TempType)
                                End Select
                            End If
                        End If
                    Else
                        Select Case TempType
                            Case "System.String"
                                ' Empty strings are dropped, so an empty string and a Nothing
                                ' string load the same.
                                If TempValue <> "" Then
                                    Call AddPropertyToPropertyList(TempValueProperties, TempPropertyNameIntegerList, TempPropertyName)
                                    TempValueProperties.Add(TempValue)
                                    TempValuesList.Add(General.EncodeMessage(TempValueProperties))
                                End If
                            Case "System.DateTime"
                                Dim TempDate As DateTime = TempValue
                                ' ToBinary packs the ticks together with the Kind, and FromBinary
                                ' on load restores both. A value whose binary form is 0 is treated
                                ' as unset and not written.
                                If TempDate.ToBinary.ToString <> "0" Then
                                    Call AddPropertyToPropertyList(TempValueProperties, TempPropertyNameIntegerList, TempPropertyName)
                                    TempValueProperties.Add(TempDate.ToBinary.ToString)
                                    TempValuesList.Add(General.EncodeMessage(TempValueProperties))
                                End If

                            Case "System.Decimal", "System.Int32", "System.Int64"
                                ' These are written with the current culture's ToString. For
                                ' Decimal, the loader turns a comma back into a point, so "12,5"
                                ' loads as 12.5. Zero is never written.
                                If TempValue <> 0 Then
                                    Call AddPropertyToPropertyList(TempValueProperties, TempPropertyNameIntegerList, TempPropertyName)
                                    TempValueProperties.Add(TempValue.ToString)
                                    TempValuesList.Add(General.EncodeMessage(TempValueProperties))
                                End If
                            Case "System.Boolean"
                                If TempValue <> False Then
                                    Call AddPropertyToPropertyList(TempValueProperties, TempPropertyNameIntegerList, TempPropertyName)
                                    ' True is written as "1". False is never written, since the
                                    ' default already covers it.
                                    TempValueProperties.Add("1")
                                    TempValuesList.Add(General.EncodeMessage(TempValueProperties))
                                End If
                            Case Else
                                ' Any other value type, Double included, ends at ShowError and the
                                ' property gets no entry.
                                ShowError("DBClasses->StandardClassProceduresClass->SaveToString: Unknown value type: " & TempType)
                        End Select
                    End If
                End If
            Next
            ' The entry list is added even when it is empty, which keeps object positions aligned
            ' with the type list.
            TempObjectsList.Add(General.EncodeMessage(TempValuesList))
        Next

        Dim TempStringList2 As New List(Of String)
        ' The order names, types, objects is fixed, because LoadObjectFromString reads parts 0, 1
        ' and 2 by position.
        TempStringList2.Add(General.EncodeMessage(TempPropertyNameIntegerList))
        TempStringList2.Add(General.EncodeMessage(TempPropertyTypeIntegerList))
        TempStringList2.Add(General.EncodeMessage(TempObjectsList))

        TempReturn = General.EncodeMessage(TempStringList2)

        Return TempReturn
    End Function

    ''' <summary>
    ''' Returns False when no public property of that name is found, so unknown names are kept
    ''' rather than removed. Only a found property without a setter counts as read-only.
    ''' </summary>
    Public Function IsPropertyReadOnly(ByRef TempObject As Object, ByVal TempPropertyName As String) As Boolean
        Dim TempReturn As Boolean = False
        Dim TempPropertyInfo As System.Reflection.PropertyInfo = TempObject.GetType.GetProperty(TempPropertyName)
        If IsNothing(TempPropertyInfo) = False Then
            If TempPropertyInfo.CanWrite = False Then TempReturn = True
        End If
        Return TempReturn
    End Function

    ''' <summary>
    ''' Adds the name to the table on first use, then appends its table index as text to TempList.
    ''' For example, with the table ["DBClasses.X","Name"], passing "Name" leaves the table
    ''' unchanged and appends "1", while passing "Id" adds it at 2 and appends "2".
    ''' </summary>
    Private Sub AddPropertyToPropertyList(ByRef TempList As List(Of String), ByRef TempPropertyList As List(Of String), ByVal TempPropertyName As String)
        If TempPropertyList.Contains(TempPropertyName) = False Then TempPropertyList.Add(TempPropertyName)
        TempList.Add(TempPropertyList.IndexOf(TempPropertyName).ToString)
    End Sub
#End Region

#Region "LoadObjectFromString"
    ''' <summary>
    ''' Creates every instance before filling any property, so a list entry can refer to any object
    ''' by position, whatever the order. Returns the instance at position 0, or Nothing after
    ''' ShowError when the string is empty. Properties with no entry keep the new instance's
    ''' defaults.
    ''' </summary>
    Public Function LoadObjectFromString(ByVal TempString As String) As Object
        Dim TempReturn As Object = Nothing
        If TempString <> "" Then
            Dim TempStringList As New List(Of String)
            TempStringList = General.DecodeMessage(TempString)

            Dim TempPropertyNames As New List(Of String)
            Dim TempPropertyTypes As New List(Of String)
            Dim TempObjects2 As New List(Of String)

            TempPropertyNames = DecodeMessage(TempStringList(0))
            TempPropertyTypes = DecodeMessage(TempStringList(1))
            TempObjects2 = DecodeMessage(TempStringList(2))

            For TempCounter As Integer = 0 To TempPropertyTypes.Count - 1
                ' Turns each type index back into a name through the shared table. For example,
                ' "0" becomes the first table entry, which leaves one type name per object.
                TempPropertyTypes(TempCounter) = TempPropertyNames(CInt(TempPropertyTypes(TempCounter)))
            Next

            Dim TempObjectsList As New List(Of Object)
            For TempCounter As Integer = 0 To TempPropertyTypes.Count - 1
                Dim TempObject As Object = Nothing
                ' DBClasses types are built with DBClasses.GetNewInstanceOf. Other types are
                ' looked up by name with Type.GetType and built with their parameterless
                ' constructor.
                If TempPropertyTypes(TempCounter).StartsWith("DBClasses.") = True Then
                    TempObject = DBClasses.GetNewInstanceOf(TempPropertyTypes(TempCounter))
                Else
                    TempObject = Activator.CreateInstance(Type.GetType(TempPropertyTypes(TempCounter)))
                End If

                TempObjectsList.Add(TempObject)
            Next
            TempReturn = TempObjectsList(0)

            ' Objects and their entry lists are matched only by position, so TempObjects2 must
            ' hold one list per created object.
            For TempCounter As Integer = 0 To TempObjectsList.Count - 1
                Dim TempObject As Object = Nothing
                TempObject = TempObjectsList(TempCounter)

                Dim TempPropertiesList As New List(Of String)
                TempPropertiesList = DecodeMessage(TempObjects2(TempCounter))
                For TempCounter2 As Integer = 0 To TempPropertiesList.Count - 1
                    Dim TempPropertySetValues As New List(Of String)
                    Dim TempPropertyName As String = ""
                    TempPropertySetValues = DecodeMessage(TempPropertiesList(TempCounter2))
                    ' Element 0 of an entry is the name-table index and element 1 is the value.
                    ' The property's type comes from the target object, not from the string.
                    TempPropertyName = TempPropertyNames(CInt(TempPropertySetValues(0)))
                    Dim TempPropertyType As String = GetPropertyType(TempObject, TempPropertyName)

                    If TempPropertyType.StartsWith("System.Collections.Generic.List`1[") = True Then
                        Dim TempListObjectType As String = ""
                        ' For example, "System.Collections.Generic.List`1[System.String]" gives
                        ' "System.String": the text after the first [ with the final character
                        ' dropped.
                        TempListObjectType = TempPropertyType.Substring(TempPropertyType.IndexOf("[") + 1)
                        TempListObjectType = TempListObjectType.Substring(0, TempListObjectType.Length - 1)

                        If TempListObjectType.StartsWith("DBClasses.") = True Then
                            ' Items are added to the list the property already holds, and no new
                            ' list is assigned, so the property must return an existing list
                            ' instance.
                            Dim TempValueList As Object = GetPropertyValue(TempObject, TempPropertyName, False, False)

                            Dim TempPropertySetValues2 As New List(Of String)
                            TempPropertySetValues2 = DecodeMessage(TempPropertySetValues(1))
                            For Each TempValue In TempPropertySetValues2
                                ' Val turns each stored position into a number that picks an
                                ' already created instance, so references to the same object load
                                ' as one shared instance.
                                TempValueList.Add(TempObjectsList(Val(TempValue)))
                            Next
                        Else
                            Select Case TempListObjectType
                                Case "System.String"
                                    Dim TempValueList As Object = GetPropertyValue(TempObject, TempPropertyName, False, False)
                                    Dim TempPropertySetValues2 As New List(Of String)
                                    TempPropertySetValues2 = DecodeMessage(TempPropertySetValues(1))
                                    For Each TempValue In TempPropertySetValues2
                                        TempValueList.Add(TempValue)
                                    Next
                                Case "System.Int64"
                                    Dim TempValueList As Object = GetPropertyValue(TempObject, TempPropertyName, False, False)
                                    Dim TempPropertySetValues2 As New List(Of String)
                                    TempPropertySetValues2 = DecodeMessage(TempPropertySetValues(1))
                                    For Each TempValue In TempPropertySetValues2
                                        ' Reads back the ToString form written on save.
                                        TempValueList.Add(Long.Parse(TempValue))
                                    Next
                                Case Else
                                    ShowError("GeneralClass->LoadObjectFromList: Unknown list objects type: " & TempListObjectType)
                            End Select
                        End If
                    Else
                        Select Case TempPropertyType
                            Case "System.DateTime"
                                Dim TempValue As DateTime = Nothing
                                ' Reverses the ToBinary value written on save, restoring both
                                ' ticks and Kind.
                                TempValue = DateTime.FromBinary(Long.Parse(TempPropertySetValues(1)))
                                SetPropertyValue(TempObject, TempPropertyName, TempValue)

                            Case "System.Decimal"
                                Dim TempValue As Decimal = Nothing
                                ' Replacing commas with points and then parsing with the invariant
                                ' culture accepts values saved with either separator.
                                TempValue = Decimal.Parse(TempPropertySetValues(1).Replace(",", "."), Globalization.CultureInfo.InvariantCulture)
                                SetPropertyValue(TempObject, TempPropertyName, TempValue)
                            Case "System.Double"
                                Dim TempValue As Double = Nothing
                                ' Val reads leading numeric text, takes only a point as the
                                ' decimal separator, and stops at the first character it cannot
                                ' read.
                                TempValue = Val(TempPropertySetValues(1))
                                SetPropertyValue(TempObject, TempPropertyName, TempValue)
                            Case "System.Int32"
                                Dim TempValue As Integer = Nothing
                                ' Val returns a Double, which is narrowed to Integer on
                                ' assignment.
                                TempValue = Val(TempPropertySetValues(1))
                                SetPropertyValue(TempObject, TempPropertyName, TempValue)
                            Case "System.Int64"
                                Dim TempValue As Int64 = Nothing
                                TempValue = Long.Parse(TempPropertySetValues(1))
                                SetPropertyValue(TempObject, TempPropertyName, TempValue)
                            Case "System.String"
                                Dim TempValue As String = ""
                                TempValue = TempPropertySetValues(1)
                                SetPropertyValue(TempObject, TempPropertyName, TempValue)
                            Case "System.Boolean"
                                Dim TempValue As Boolean = Nothing
                                ' The string-to-Boolean conversion turns the saved "1" into True.
                                TempValue = TempPropertySetValues(1)
                                SetPropertyValue(TempObject, TempPropertyName, TempValue)
                            Case Else
                                If TempPropertyType.StartsWith("DBClasses.") = True Then
                                    Dim TempValue As Object = Nothing
                                    ' A nested DBClasses property carries its own complete encoded
                                    ' string. It is loaded by a recursive call and assigned as a
                                    ' separate instance, not one taken from TempObjectsList.
                                    TempValue = LoadObjectFromString(TempPropertySetValues(1))
                                    SetPropertyValue(TempObject, TempPropertyName, TempValue)
                                Else
                                    ShowError("GeneralClass->LoadObjectFromString: Unknown property type: " & TempPropertyName & " on object: " & TempObject.GetType.ToString)
                                End If
                        End Select
                    End If
                Next
            Next
        Else
            ShowError("DBClasses->StandardClassProceduresClass->LoadFromString: Empty string")
        End If
        Return TempReturn
    End Function
#End Region

#Region "FindParentByType"
    ''' <summary>
    ''' Starts from the control's parent, so the control itself never matches. The full type name is
    ''' compared without regard to case, so "system.windows.forms.form" matches a Form parent.
    ''' Returns Nothing when the chain ends without a match.
    ''' </summary>
    Public Function FindParentByType(ByRef TempControl As Windows.Forms.Control, ByVal TempType As String) As Object
        TempType = TempType.ToLower
        Dim TempReturn As Object = Nothing
        Dim TempParent As Object = Nothing
        TempParent = TempControl.Parent
        ' The loop stops as soon as a match is stored or the parent chain runs out.
        Do Until IsNothing(TempParent) = True Or IsNothing(TempReturn) = False
            If TempParent.GetType.ToString.ToLower = TempType Then
                TempReturn = TempParent
            Else
                TempParent = TempParent.Parent
            End If
        Loop
        Return TempReturn
    End Function
#End Region

#Region "GetObjectByCondition"
    ''' <summary>
    ''' TempObjectsToProcess must be enumerable with For Each, and the result holds each matching
    ''' object once.
    ''' </summary>
    Public Function GetObjectsByCondition(ByRef TempObjectsToProcess As Object, ByVal TempCondition As String) As List(Of Object)
        Dim TempReturn As New List(Of Object)
        TempReturn = ProcessConditionStatement(TempObjectsToProcess, TempCondition)
        Return TempReturn
    End Function

    ''' <summary>
    ''' [AND] is checked first and split at its first occurrence, so it binds loosest: "A [OR] B
    ''' [AND] C" is evaluated as (A or B) and C. Each side recurses, so a longer chain of the same
    ''' operator splits from the left.
    ''' </summary>
    Private Function ProcessConditionStatement(ByRef TempObjectsToProcess As Object, ByVal TempCondition As String) As List(Of Object)
        Dim TempReturn As New List(Of Object)
        If TempCondition.Contains(" [AND] ") Then
            Dim TempCondition1, TempCondition2 As String
            TempCondition1 = TempCondition.Substring(0, TempCondition.IndexOf(" [AND] "))
            TempCondition2 = TempCondition.Substring(TempCondition.IndexOf(" [AND] ") + " [AND] ".Length)
            Dim TempList1, TempList2 As List(Of Object)
            TempList1 = Nothing : TempList2 = Nothing
            TempList1 = ProcessConditionStatement(TempObjectsToProcess, TempCondition1)
            TempList2 = ProcessConditionStatement(TempObjectsToProcess, TempCondition2)
            ' The intersection keeps the order of the left result and skips duplicates.
            For Each TempItem In TempList1
                If TempList2.Contains(TempItem) = True Then
                    If TempReturn.Contains(TempItem) = False Then TempReturn.Add(TempItem)
                End If
            Next
        ElseIf TempCondition.Contains(" [OR] ") Then
            Dim TempCondition1, TempCondition2 As String
            TempCondition1 = TempCondition.Substring(0, TempCondition.IndexOf(" [OR] "))
            TempCondition2 = TempCondition.Substring(TempCondition.IndexOf(" [OR] ") + " [OR] ".Length)

            Dim TempList1, TempList2 As List(Of Object)
            TempList1 = Nothing : TempList2 = Nothing
            TempList1 = ProcessConditionStatement(TempObjectsToProcess, TempCondition1)
            TempList2 = ProcessConditionStatement(TempObjectsToProcess, TempCondition2)

            ' The union lists the left matches first, then any right matches not already present.
            For Each TempItem In TempList1
                If TempReturn.Contains(TempItem) = False Then TempReturn.Add(TempItem)
            Next
            For Each TempItem In TempList2
                If TempReturn.Contains(TempItem) = False Then TempReturn.Add(TempItem)
            Next
        Else
            TempReturn = ProcessCondition(TempObjectsToProcess, TempCondition)
        End If
        Return TempReturn
    End Function

    ''' <summary>
    ''' The first operator found in the order &gt;, =, &lt;, == picks the test, even when it appears
    ''' inside the value text. A condition with none of them gives an empty list.
    ''' </summary>
    Private Function ProcessCondition(ByRef TempObjectsToProcess As Object, ByVal TempCondition As String) As List(Of Object)
        Dim TempReturn As New List(Of Object)
        If TempCondition.Contains(" > ") Then
            Call ProcessConditionGreaterThan(TempObjectsToProcess, TempCondition, TempReturn)
        ElseIf TempCondition.Contains(" = ") Then
            Call ProcessConditionEquals(TempObjectsToProcess, TempCondition, TempReturn, "", "", "")
        ElseIf TempCondition.Contains(" < ") Then
            Call ProcessConditionSmallerThan(TempObjectsToProcess, TempCondition, TempReturn)
        ElseIf TempCondition.Contains(" == ") Then
            Call ProcessConditionContains(TempObjectsToProcess, TempCondition, TempReturn, "", "", "")
        End If
        Return TempReturn
    End Function

#Region "Conditions"
    ''' <summary>
    ''' The property name is the text before " &gt; " and the value is the text after it, so "Amount
    ''' &gt; 10" compares Amount with "10". The comparison is late-bound, so how the text is
    ''' compared depends on the runtime type of each property value.
    ''' </summary>
    Private Sub ProcessConditionGreaterThan(ByRef TempObjectsToProcess As Object, ByVal TempCondition As String, ByRef TempReturn As List(Of Object))
        Dim TempPropertyName As String = ""
        Dim TempValue As Object = Nothing
        TempPropertyName = TempCondition.Substring(0, TempCondition.IndexOf(" > "))
        TempValue = TempCondition.Substring(TempCondition.IndexOf(" > ") + 3)
        For Each TempObject In TempObjectsToProcess
            Dim TempObjectValue As Object = GetPropertyValue(TempObject, TempPropertyName, False, False)
            If TempObjectValue > TempValue Then
                If TempReturn.Contains(TempObject) = False Then TempReturn.Add(TempObject)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Parsed the same way as the greater-than test but split on " &lt; ". Only objects whose value
    ''' compares lower are added, each once.
    ''' </summary>
    Private Sub ProcessConditionSmallerThan(ByRef TempObjectsToProcess As Object, ByVal TempCondition As String, ByRef TempReturn As List(Of Object))
        Dim TempPropertyName As String = ""
        Dim TempValue As Object = Nothing
        TempPropertyName = TempCondition.Substring(0, TempCondition.IndexOf(" < "))
        TempValue = TempCondition.Substring(TempCondition.IndexOf(" < ") + 3)
        For Each TempObject In TempObjectsToProcess
            Dim TempObjectValue As Object = GetPropertyValue(TempObject, TempPropertyName, False, False)
            If TempObjectValue < TempValue Then
                If TempReturn.Contains(TempObject) = False Then TempReturn.Add(TempObject)
            End If
        Next
    End Sub
#End Region
#End Region

End Class
