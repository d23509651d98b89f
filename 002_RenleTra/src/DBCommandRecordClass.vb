''' <summary>
''' Holds one recorded database command, made of a numeric type and string parameters, and replays
''' it against a keyed collection of loaded objects to link or unlink them. ProcessCommand reads
''' Parameters by position: index 0 is the property name on the target, index 1 is one object key or
''' an encoded list of keys, and index 2 is the target object's key. A link is made by adding to a
''' generic List property or by setting a single-valued property. Each child's ParentWorkUIDs gains
''' or loses the target's WorkUID, so both sides of a link change together. Problems found by the
''' explicit checks are reported through Prg.ErrorManager.
''' </summary>
Public Class DBCommandRecordClass
    Inherits DBClasses.StandardClassProceduresClass
    ''' <summary>
    ''' Several members share values: AddObject and Assign both equal 1 and run the
    ''' AddObjectToObject branch, AssignList equals 3 and RemoveObjectsFromObject equals 4, because
    ''' Select Case matches by value and not by name.
    ''' </summary>
    Public Enum eCommandType
        AddObjectToObject = 1
        RemoveObjectFromObject = 2
        AddMultipleObjectsToObject = 3
        RemoveMultipleObjectsFromObject = 4
        AddObject = 1
        Assign = 1
        AssignList = 3
        RemoveObjectsFromObject = 4
    End Enum

    ''' <summary>
    ''' Zero matches no enum member, so a record whose type is never set falls through to the Case
    ''' Else error.
    ''' </summary>
    Private _CommandType As Integer = 0
    Property CommandType() As Integer
        Get
            Return _CommandType
        End Get
        Set(ByVal Value As Integer)
            _CommandType = Value
        End Set
    End Property

    ''' <summary>
    ''' These are positional arguments for ProcessCommand; every handled branch reads indexes 0 to
    ''' 2, so at least three entries are needed.
    ''' </summary>
    Private _Parameters As New List(Of String)
    Property Parameters() As List(Of String)
        Get
            Return _Parameters
        End Get
        Set(ByVal Value As List(Of String))
            _Parameters = Value
        End Set
    End Property

    Sub ProcessCommand(ByRef TempAllObjects As Collection)
        Select Case _CommandType
            Case eCommandType.AddObjectToObject
                Dim ObjProp As String = ""
                Dim tObjectToAdd As Object = Nothing
                Dim tObjectToAddTo As Object = Nothing
                ObjProp = _Parameters.Item(0)
                ' A missing key is logged and leaves the variable Nothing; the add below only runs
                ' when the object to add was found.
                If TempAllObjects.Contains(_Parameters.Item(1)) = True Then
                    tObjectToAdd = TempAllObjects.Item(_Parameters.Item(1))
                Else
                    Prg.ErrorManager.AddError("DB->DBCommandRecordClass->ProcessCommand: Could not find object in DB ObjectToAdd (a): " & _Parameters.Item(1))
                End If
                If TempAllObjects.Contains(_Parameters.Item(2)) = True Then
                    tObjectToAddTo = TempAllObjects.Item(_Parameters.Item(2))
                Else
                    Prg.ErrorManager.AddError("DB->DBCommandRecordClass->ProcessCommand: Could not find object in DB ObjectToAddTo (b): " & _Parameters.Item(2))
                End If
                Dim tPropValue As Object = Nothing
                tPropValue = General.GetPropertyValue(tObjectToAddTo, ObjProp, False, False)
                If IsNothing(tObjectToAdd) = False Then
                    Dim PropType As String = ""
                    PropType = General.GetPropertyType(tObjectToAddTo, ObjProp)
                    ' An empty type string means the property name was not found on the target.
                    If PropType <> "" Then
                        ' A generic list's type name looks like
                        ' System.Collections.Generic.List`1[System.String], so a collection
                        ' property gets the object appended while any other property is
                        ' overwritten.
                        If PropType.StartsWith("System.Collections.Generic.List`1[") = True Then
                            tPropValue.Add(tObjectToAdd)
                        Else
                            General.SetPropertyValue(tObjectToAddTo, ObjProp, tObjectToAdd)
                        End If
                        ' This records the back-link so the child knows its parent; the remove
                        ' branches undo it with ParentWorkUIDs.Remove.
                        tObjectToAdd.ParentWorkUIDs.add(tObjectToAddTo.WorkUID)
                    Else
                        Prg.ErrorManager.AddError("DBCommandRecordClass->ProcessCommand: eCommandType.AddObjectToObject: Property name not found: " & ObjProp)
                    End If
                End If
            Case eCommandType.AddMultipleObjectsToObject
                Dim ObjProp As String = ""
                Dim DecodedObjects As New List(Of String)
                Dim tObjectToAdd As Object = Nothing
                Dim tObjectToAddTo As Object = Nothing
                ObjProp = _Parameters.Item(0)
                ' Here index 1 holds several object keys packed into one string, which
                ' General.DecodeMessage unpacks into a list of keys.
                DecodedObjects = General.DecodeMessage(_Parameters.Item(1))
                tObjectToAddTo = TempAllObjects.Item(_Parameters.Item(2))
                For Each P As String In DecodedObjects
                    tObjectToAdd = TempAllObjects.Item(P)
                    Dim tPropValue As Object = Nothing
                    tPropValue = General.GetPropertyValue(tObjectToAddTo, ObjProp, False, False)
                    ' The property value is fetched again for each key, and each object is
                    ' appended with Add, so this branch works only on a list-valued property.
                    If IsNothing(tPropValue) = False Then
                        tPropValue.Add(tObjectToAdd)
                        tObjectToAdd.ParentWorkUIDs.add(tObjectToAddTo.WorkUID)
                    Else
                        Prg.ErrorManager.AddError("DBCommandRecordClass->ProcessCommand: eCommandType.AddMultipleObjectsToObject: Property name is nothing: " & ObjProp)
                    End If
                Next
            Case eCommandType.RemoveObjectFromObject
                Dim ObjProp As String = ""
                Dim tObjectToRem As Object = Nothing
                Dim tObjectToRemFrom As Object = Nothing
                ObjProp = _Parameters.Item(0)
                tObjectToRem = TempAllObjects.Item(_Parameters.Item(1))
                tObjectToRemFrom = TempAllObjects.Item(_Parameters.Item(2))
                Dim RemObjPropValue As Object = Nothing
                RemObjPropValue = General.GetPropertyValue(tObjectToRemFrom, ObjProp, False, False)
                ' This branch tests the runtime type of the current value, not the declared
                ' property type as the add branch does; a list has the object removed, and any
                ' other property is cleared to Nothing.
                If RemObjPropValue.GetType.ToString.StartsWith("System.Collections.Generic.List`1[") = True Then
                    RemObjPropValue.Remove(tObjectToRem)
                Else
                    General.SetPropertyValue(tObjectToRemFrom, ObjProp, Nothing)
                End If
                tObjectToRem.ParentWorkUIDs.Remove(tObjectToRemFrom.WorkUID)
            Case eCommandType.RemoveMultipleObjectsFromObject
                Dim ObjProp As String = ""
                Dim tDecodedObjects As Object = Nothing
                Dim tObjectToRemFrom As Object = Nothing
                ObjProp = _Parameters.Item(0)
                tDecodedObjects = General.DecodeMessage(_Parameters.Item(1))
                tObjectToRemFrom = TempAllObjects.Item(_Parameters.Item(2))
                Dim tRemObjPropValue As Object = Nothing
                tRemObjPropValue = General.GetPropertyValue(tObjectToRemFrom, ObjProp, False, False)
                Dim R As Object
                ' One type test covers all keys: for a list, each decoded object is removed in
                ' turn; otherwise the single property is cleared once and only the decoded
                ' objects' back-links are removed.
                If tRemObjPropValue.GetType.ToString.StartsWith("System.Collections.Generic.List`1[") = True Then
                    For Each R In tDecodedObjects
                        tRemObjPropValue.Remove(TempAllObjects.Item(R))
                        TempAllObjects.Item(R).ParentWorkUIDs.Remove(tObjectToRemFrom.WorkUID)
                    Next
                Else
                    General.SetPropertyValue(tObjectToRemFrom, ObjProp, Nothing)
                    For Each R In tDecodedObjects
                        TempAllObjects.Item(R).ParentWorkUIDs.Remove(tObjectToRemFrom.WorkUID)
                    Next
                End If
            Case Else
                ' This is reached for 0 or any value outside 1 to 4.
                Prg.ErrorManager.AddError("DBCommandRecordClass->ProcessCommand: Unknown eCommandType: " & _CommandType.ToString)
        End Select
    End Sub
End Class
