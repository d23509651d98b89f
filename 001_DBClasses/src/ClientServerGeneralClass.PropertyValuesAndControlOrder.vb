' Late-bound helpers that reorder items inside list-like objects, clone objects property by
' property, deep-copy Microsoft.VisualBasic.Collection trees, and read property values through a
' small path syntax. MoveControlAfter and MoveControlBefore rebuild the list in place with Clear
' and Add, so the list argument must support both, and IsLastControl tells whether an item already
' sits at the end. GetClone takes property names from GetProperties, reads each through
' GetPropertyValue, sends Collection-typed values through GetDataCopy and writes them with
' SetPropertyValue. GetPropertyValue is the hub: both finders and GetPropertyValuesFromObject call
' it for every item, and it calls itself for each path segment.
Option Explicit On

Imports System.Reflection

Partial Public Class ClientServerGeneralClass
#Region "Function: IsLastControl(ByRef TempControlList As Object, ByRef TempControlToCheck As Object) As Boolean"
    ''' <summary>
    ''' Returns True only when the reference-identical object sits in the last slot. A type whose
    ''' name ends in ControlCollection is zero-based, so the last slot is Count - 1. Any other type
    ''' is indexed at Count, which is the last item of a one-based Microsoft.VisualBasic.Collection.
    ''' Example: three controls in a ControlCollection check index 2, and three items in a
    ''' Collection check item 3.
    ''' </summary>
    Function IsLastControl(ByRef TempControlList As Object, ByRef TempControlToCheck As Object) As Boolean

        Dim TempMC As Integer = 0
        If TempControlList.GetType.ToString().EndsWith("ControlCollection") Then
            TempMC = 1
        End If

        IsLastControl = False
        ' An empty list returns False without any indexing.
        If TempControlList.Count > 0 Then
            If TempControlList(TempControlList.Count() - TempMC) Is TempControlToCheck Then
                IsLastControl = True
            End If
        End If

    End Function
#End Region
#Region "Sub: MoveControlAfter(ByRef TempControlList As Object, ByRef TempControlToMove As Object)"
    ''' <summary>
    ''' Swaps the item with its next neighbour. It collects every other item, then re-adds them with
    ''' the moved item inserted right after that neighbour. Example: [A, B, C] with A moved gives
    ''' TempList [B, C], TempControlAft B, and the rebuilt list [B, A, C]. If the item is last or
    ''' not in the list, TempControlAft stays Nothing and the list is left untouched.
    ''' </summary>
    Sub MoveControlAfter(ByRef TempControlList As Object, ByRef TempControlToMove As Object)

        Dim TempFound As Boolean = False
        Dim TempControl As Object
        Dim TempControlAft As Object
        TempControlAft = Nothing

        Dim TempList As New List(Of Object)

        For Each TempControl In TempControlList
            ' The flag is tested before the identity check, so the element visited right after the
            ' moved item is the one recorded as its new predecessor.
            If TempFound Then
                TempControlAft = TempControl
                TempFound = False
            End If
            If TempControl Is TempControlToMove Then
                TempFound = True
            Else
                TempList.Add(TempControl)
            End If
        Next

        If Not IsNothing(TempControlAft) Then
            ' The list is emptied and refilled rather than edited by index, which works the same
            ' way for any object that exposes Clear and Add.
            TempControlList.Clear()

            Dim TempMoved As Boolean = False
            For Each TempControl In TempList
                TempControlList.Add(TempControl)
                If TempControl Is TempControlAft Then
                    TempControlList.add(TempControlToMove)
                    TempMoved = True
                End If
            Next

            ' If the recorded neighbour was never re-added, the moved item is appended at the end
            ' so it is not lost.
            If Not TempMoved Then
                TempControlList.add(TempControlToMove)
            End If
        End If

    End Sub
#End Region
#Region "Sub: MoveControlBefore(ByRef TempControlList As Object, ByRef TempControlToMove As Object)"
    ''' <summary>
    ''' Swaps the item with its previous neighbour. The first pass records the element before it,
    ''' the second pass filters the item out, and the rebuild inserts it just ahead of that element.
    ''' Example: [A, B, C] with C moved records B and rebuilds [A, C, B]. An item in first position,
    ''' or one that is absent, leaves TempControlBef Nothing and the list unchanged.
    ''' </summary>
    Sub MoveControlBefore(ByRef TempControlList As Object, ByRef TempControlToMove As Object)

        Dim TempControl As Object
        Dim TempControlPrev As Object = Nothing
        Dim TempControlBef As Object = Nothing

        For Each TempControl In TempControlList
            ' The first element has no predecessor, so it can never set TempControlBef. If the
            ' item occurs more than once, the last occurrence decides the position, and every copy
            ' is dropped before one is reinserted.
            If Not IsNothing(TempControlPrev) Then
                If TempControl Is TempControlToMove Then
                    TempControlBef = TempControlPrev
                End If
            End If
            TempControlPrev = TempControl
        Next

        If Not IsNothing(TempControlBef) Then
            Dim TempList As New List(Of Object)
            For Each TempControl In TempControlList
                If TempControl IsNot TempControlToMove Then
                    TempList.Add(TempControl)
                End If
            Next
            TempControlList.Clear()

            For Each TempControl In TempList
                If TempControl Is TempControlBef Then
                    TempControlList.Add(TempControlToMove)
                End If
                TempControlList.Add(TempControl)
            Next
        End If

    End Sub
#End Region
#Region "Function: GetClone(ByRef TempSource As Object) As Object"
    ''' <summary>
    ''' Builds a new instance through its parameterless constructor and copies each property listed
    ''' by GetProperties. Name, DialogResult, Parent, TabIndex and WindowTarget are skipped, so the
    ''' clone keeps its own defaults for them. A property whose read sets TempError is not written
    ''' at all; this covers missing and write-only properties and any property read on an empty
    ''' List(Of T).
    ''' </summary>
    Function GetClone(ByRef TempSource As Object) As Object

        Dim TempClone As Object = Nothing
        TempClone = Activator.CreateInstance(TempSource.GetType)

        Dim TempPropertyNames As New List(Of String)
        TempPropertyNames = GetProperties(TempSource)

        Dim TempSourceValue As Object = Nothing

        Dim TempPropName As String
        Dim TempError As Boolean = False
        For Each TempPropName In TempPropertyNames
            If (TempPropName <> "Name") And (TempPropName <> "DialogResult") And (TempPropName <> "Parent") And (TempPropName <> "TabIndex") And (TempPropName <> "WindowTarget") Then
                TempSourceValue = GetPropertyValue(TempSource, TempPropName, TempError)

                If Not TempError Then 'Accounts for empty Collections

                    ' The declared type of the property, not the runtime type of the value,
                    ' decides the branch. A Microsoft.VisualBasic.Collection value is handed to
                    ' GetDataCopy so the clone gets its own collection, while every other value
                    ' goes to SetPropertyValue as read.
                    Select Case TempSource.GetType.GetProperty(TempPropName).PropertyType.FullName
                        Case "Microsoft.VisualBasic.Collection"

                            If Not IsNothing(TempSourceValue) Then
                                SetPropertyValue(TempClone, TempPropName, GetDataCopy(TempSourceValue))
                            Else
                                SetPropertyValue(TempClone, TempPropName, TempSourceValue) 'Especially for empty collections
                            End If


                        Case Else
                            SetPropertyValue(TempClone, TempPropName, TempSourceValue)
                    End Select
                End If

            End If
        Next

        GetClone = TempClone

    End Function
#End Region
#Region "Function: GetDataCopy(ByRef TempSource As Object) As Object"
    ''' <summary>
    ''' Copies a Microsoft.VisualBasic.Collection into a new instance of the same type. It recurses
    ''' into nested Collections, so every level is a new object, while leaf items are added as the
    ''' same references. Source keys are not passed to Add, so the copy can only be indexed by
    ''' position. For any other type an error is shown and the freshly created, empty instance is
    ''' returned.
    ''' </summary>
    Function GetDataCopy(ByRef TempSource As Object) As Object

        Dim TempDataCopy As Object = Nothing
        TempDataCopy = Activator.CreateInstance(TempSource.GetType())

        Dim TempSourceItem As Object
        Select Case TempSource.GetType.ToString()
            Case "Microsoft.VisualBasic.Collection"
                For Each TempSourceItem In TempSource
                    Select Case TempSourceItem.GetType.ToString
                        Case "Microsoft.VisualBasic.Collection" 'Added due to data structure
                            TempDataCopy.Add(GetDataCopy(TempSourceItem))

                        Case Else
                            TempDataCopy.Add(TempSourceItem)
                    End Select
                Next

            Case Else
                ShowError("General->GetDataCopy: Unsupported object type: " & TempSource.GetType.ToString)
        End Select

        GetDataCopy = TempDataCopy

    End Function
#End Region
#Region "Function: FindObjectInCollection(ByRef TempCollection As Collection, ByRef TempObject As Object) As Integer"
    Function FindObjectInCollection(ByRef TempCollection As Microsoft.VisualBasic.Collection, ByRef TempObject As Object) As Integer

        Dim TempIndex As Integer = -1

        Dim TempCount As Integer
        ' This returns the one-based position of the same reference, or -1 if absent. The
        ' condition is checked before the body, so an empty collection gives -1.
        TempCount = 1
        ' The loop condition also stops at the first match, so searching [X, Y, X] for X returns
        ' 1. The test is by reference, so an equal but separate object is not found.
        Do While TempIndex = -1 And TempCount <= TempCollection.Count
            If TempCollection(TempCount) Is TempObject Then
                TempIndex = TempCount
            End If
            TempCount = TempCount + 1

        Loop

        FindObjectInCollection = TempIndex

    End Function
#End Region
#Region "Function: FindObjectInCollection(ByRef TempCollection As Object, ByRef TempPropertyName As String, ByVal TempValue As Object) As Object"
    ''' <summary>
    ''' Returns the last item whose property value equals TempValue, because the loop never exits
    ''' early; Nothing means no match. The value is read through GetPropertyValue, so
    ''' TempPropertyName may use the dotted or bracket forms, and = is a late-bound comparison that
    ''' follows Visual Basic rules. Example: items with Id 1, 2, 2 searched for 2 return the third
    ''' item.
    ''' </summary>
    Function FindObjectInCollection(ByRef TempCollection As Object, ByRef TempPropertyName As String, ByVal TempValue As Object) As Object

        Dim TempItem As Object
        Dim TempObject As Object = Nothing

        For Each TempItem In TempCollection
            If GetPropertyValue(TempItem, TempPropertyName) = TempValue Then
                TempObject = TempItem
            End If
        Next

        FindObjectInCollection = TempObject

    End Function
#End Region
#Region "Function: GetPropertyValue(ByRef TempObject As Object, ByVal TempPropertyName As String, Optional ByRef TempError As Boolean = False, Optional ByVal TempFallBackToZero As Boolean = False) As Object"
    ''' <summary>
    ''' Resolves TempPropertyName in one of three forms: a dotted path, a bracket lookup such as
    ''' Items(2), Items("k") or Items(Id=5), or a plain property name read by reflection. TempError
    ''' starts True, and only the plain-name branch clears it after a successful read. As a result,
    ''' dotted and bracket paths always report True, even when they return a value.
    ''' </summary>
    Function GetPropertyValue(ByRef TempObject As Object, ByVal TempPropertyName As String, Optional ByRef TempError As Boolean = False, Optional ByVal TempFallBackToZero As Boolean = False) As Object

        Dim TempReturn As Object = Nothing
        TempError = True

        Dim TempPI As PropertyInfo
        ' Any dot is taken as a separator, even one inside brackets or quotes. The path splits at
        ' the first dot, and recursion handles any further dots in the remainder.
        If TempPropertyName.Contains(".") Then
            Dim TempSubObject As Object = Nothing
            TempSubObject = GetPropertyValue(TempObject, TempPropertyName.Substring(0, TempPropertyName.IndexOf(".")))
            ' A head value with Count above 0 is treated as a collection. A remainder of exactly
            ' Count returns that count; any other remainder is read from each child into a List(Of
            ' Object). Example: Items.Name over three items returns a list of three names. A head
            ' without Count, or with Count 0, is descended into as a single object, and a Nothing
            ' head returns Nothing.
            If GetPropertyValue(TempSubObject, "Count") > 0 Then
                If TempPropertyName.Substring(TempPropertyName.IndexOf(".") + 1) = "Count" Then
                    TempReturn = GetPropertyValue(TempSubObject, TempPropertyName.Substring(TempPropertyName.IndexOf(".") + 1))
                Else
                    Dim TempReturnList As New List(Of Object)
                    Dim TempSubObjectChild As Object = Nothing
                    For Each TempSubObjectChild In TempSubObject
                        TempReturnList.Add(GetPropertyValue(TempSubObjectChild, TempPropertyName.Substring(TempPropertyName.IndexOf(".") + 1)))
                    Next
                    TempReturn = TempReturnList
                End If

            ElseIf Not IsNothing(TempSubObject) Then
                TempReturn = GetPropertyValue(TempSubObject, TempPropertyName.Substring(TempPropertyName.IndexOf(".") + 1))
            End If
        Else
            If Not IsNothing(TempObject) Then
                If TempPropertyName.Contains("(") Then
                    Dim TempItemValue As Object = Nothing
                    Dim TempObjectPropertyValue As Object = Nothing
                    Dim TempItemName As String = ""
                    Dim TempItemIdentifier As Object = Nothing
                    Dim TempItemPropertyName As String = ""

                    TempItemName = TempPropertyName.Substring(0, TempPropertyName.IndexOf("("))
                    ' A quoted identifier is kept as a String, for key lookup or text matching.
                    If TempPropertyName.Contains("""") Then
                        Dim TempStringIdentifier As String
                        TempStringIdentifier = ""
                        TempStringIdentifier = GetStringBetweenCharacter(TempPropertyName, """", "")
                        TempItemIdentifier = TempStringIdentifier
                    Else
                        Dim TempIntIdentifier As Long
                        TempIntIdentifier = -1
                        ' Val reads the leading number after = or between the brackets. Example:
                        ' Items(Id=05) gives Val("05)") = 5, because Val stops at the bracket, so
                        ' it matches an Id of 5.
                        If TempPropertyName.Contains("=") Then
                            TempIntIdentifier = Val(TempPropertyName.Substring(TempPropertyName.IndexOf("=") + 1))
                        Else
                            TempIntIdentifier = Val(GetStringBetweenCharacter(TempPropertyName, "(", ")"))
                        End If
                        TempItemIdentifier = TempIntIdentifier
                    End If
                    ' The trimmed text between ( and = names the property that each element is
                    ' filtered by.
                    If TempPropertyName.Contains("=") Then
                        TempItemPropertyName = Trim(GetStringBetweenCharacter(TempPropertyName, "(", "="))
                    End If

                    TempObjectPropertyValue = GetPropertyValue(TempObject, TempItemName)

                    ' Without a filter, the identifier selects one element. A String is looked up
                    ' as a key through Contains, and a number is used as a zero-based index
                    ' checked against Count - 1. Example: Items(3) on three items fails the 3 <= 2
                    ' test and returns Nothing.
                    If TempItemPropertyName = "" Then
                        If TempItemIdentifier.GetType.ToString = "System.String" Then
                            If TempObjectPropertyValue.Contains(TempItemIdentifier) Then
                                TempItemValue = TempObjectPropertyValue(TempItemIdentifier)
                                ' With TempFallBackToZero, an empty-string value is replaced by
                                ' the first element of the collection.
                                If TempFallBackToZero Then
                                    If TempItemValue = "" Then
                                        TempItemValue = Enumerable.First(DirectCast(TempObjectPropertyValue, System.Collections.IEnumerable).Cast(Of Object)())
                                    End If
                                End If
                            Else
                                ' An absent key also falls back, because TempItemValue is still
                                ' Nothing and the late-bound test Nothing = "" is True.
                                If TempFallBackToZero Then
                                    If TempItemValue = "" Then
                                        TempItemValue = Enumerable.First(DirectCast(TempObjectPropertyValue, System.Collections.IEnumerable).Cast(Of Object)())
                                    End If
                                End If

                            End If

                        ElseIf TempItemIdentifier <= TempObjectPropertyValue.Count() - 1 Then
                            TempItemValue = TempObjectPropertyValue(TempItemIdentifier)
                            If TempFallBackToZero Then
                                If TempItemValue = "" Then
                                    TempItemValue = TempObjectPropertyValue(0)
                                End If
                            End If
                        Else
                            ' An out-of-range index falls back to element 0 in the same way.
                            If TempFallBackToZero Then
                                If TempItemValue = "" Then
                                    TempItemValue = TempObjectPropertyValue(0)
                                End If
                            End If
                        End If
                    Else
                        ' With a filter, every element is checked and the last match wins. Values
                        ' are compared as lower-cased ToString text, so Id=5 matches an Id of 5
                        ' whether it is stored as a number or as text. A List(Of T) property
                        ' matches when any of its entries does, and a Nothing property never
                        ' matches.
                        Dim TempItemObject As Object = Nothing
                        For Each TempItemObject In TempObjectPropertyValue
                            Dim TempItemPropertyValue As Object = Nothing
                            TempItemPropertyValue = GetPropertyValue(TempItemObject, TempItemPropertyName)

                            If IsNothing(TempItemPropertyValue) Then
                                ' An unset property does not match.
                            ElseIf TempItemPropertyValue.GetType.ToString.StartsWith("System.Collections.Generic.List`1[") Then 'If TempItemPropertyValue is a list()
                                For Each TempListItem In TempItemPropertyValue
                                    If TempListItem.ToString.ToLower = TempItemIdentifier.ToString.ToLower Then
                                        TempItemValue = TempItemObject
                                    End If
                                Next


                            ElseIf TempItemPropertyValue.ToString.ToLower = TempItemIdentifier.ToString.ToLower Then
                                TempItemValue = TempItemObject
                            End If
                        Next
                    End If

                    TempReturn = TempItemValue

                Else
                    ' A missing or write-only property leaves TempReturn Nothing and TempError
                    ' True.
                    TempPI = TempObject.GetType.GetProperty(TempPropertyName)
                    If Not IsNothing(TempPI) Then
                        If TempPI.CanRead Then
                            'Work around for:
                            '.GetType.ToString() = "System.Collections.Generic.List`1[DBClasses.DB_InfoClass]"
                            Dim TempContinueToRead As Boolean = True
                            ' ReflectedType is List`1 when TempObject itself is a List(Of T). If
                            ' that list is empty, no property is read, so even Count on an empty
                            ' list returns Nothing with TempError True.
                            If TempPI.ReflectedType.Name = "List`1" Then
                                If TempObject.Count = 0 Then
                                    TempContinueToRead = False
                                End If
                            End If


                            If TempContinueToRead Then
                                TempReturn = TempPI.GetValue(TempObject, Nothing)
                                TempError = False
                            End If
                        End If
                    End If

                End If
            End If
        End If

        GetPropertyValue = TempReturn

    End Function
#End Region
#Region "Function: GetPropertyType(ByRef TempObject As Object, ByVal TempPropertyName As String) As String"
    ''' <summary>
    ''' Returns the full type name of a public property of that exact name, such as System.String,
    ''' or an empty string when none exists. Dotted and bracket paths are not resolved here.
    ''' </summary>
    Function GetPropertyType(ByRef TempObject As Object, ByVal TempPropertyName As String) As String

        Dim TempReturn As String = ""

        Dim TempOType As Type = TempObject.GetType
        Dim TempPI As PropertyInfo
        TempPI = TempOType.GetProperty(TempPropertyName)
        If Not IsNothing(TempPI) Then
            TempReturn = TempPI.PropertyType.ToString
        End If

        GetPropertyType = TempReturn

    End Function
#End Region
#Region "Function: GetPropertyValuesFromObject(ByRef TempObject As Object, ByVal TempPropertyName As String) As Object"
    ''' <summary>
    ''' Always returns a List(Of Object). If GetProperties reports a Count property, the object is
    ''' enumerated and the path is read from each element; anything else yields a one-element list.
    ''' Example: a three-item list gives three values, and a single object gives one. Each read goes
    ''' through GetPropertyValue, so dotted and bracket paths work per element.
    ''' </summary>
    Function GetPropertyValuesFromObject(ByRef TempObject As Object, ByVal TempPropertyName As String) As Object

        Dim TempList As New List(Of Object)
        Dim TempObjectItem As Object

        If GetProperties(TempObject).Contains("Count") Then
            For Each TempObjectItem In TempObject
                TempList.Add(GetPropertyValue(TempObjectItem, TempPropertyName))
            Next
        Else
            TempList.Add(GetPropertyValue(TempObject, TempPropertyName))
        End If

        GetPropertyValuesFromObject = TempList

    End Function
#End Region

End Class
