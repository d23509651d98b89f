Imports System.IO
Imports System.Management
Imports System.Net.Mail
Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Text
Imports System.Web
Imports System.Windows.Forms
Imports DBClasses

Partial Public Class ClientServerGeneralClass

#Region "Objects and Properies"

    ''' <summary>
    ''' Reads the named properties from one object, or from each item of a list, and returns them as
    ''' Visual Basic Collections keyed by property name. A list gives a List(Of Collection) and a
    ''' single object gives one Collection. Any object with a readable Count property counts as a
    ''' list. When TempValueName is given, only objects whose TempValueName value appears in
    ''' TempValuesToFind are read. For example, items with ID 1, 3 and 5, TempValueName "ID" and
    ''' TempValuesToFind {3, 5} give two Collections.
    ''' </summary>
    Public Function GetPropertiesValuesFromObject(ByRef TempObject As Object, ByRef TempProperties As Object, Optional TempValuesToFind As List(Of Integer) = Nothing, Optional TempValueName As String = "")
        Dim TempValueObject As Object
        Dim TempValuesCollection As Collection
        Dim TempPropertyName As String
        Dim TempReturn As Object

        ' -----------------------------
        ' Test for value to find
        If TempValueName <> "" Then
            ' -----------------------
            ' Test for main object as a list or standard object
            If GetProperties(TempObject).Contains("Count") = True Then
                ' --------------------
                ' Main object is a list
                TempReturn = New List(Of Collection)

                For Each TempObjectItem In TempObject
                    TempValueObject = TempObjectItem

                    ' The Object value is converted at run time to Integer for the Contains call,
                    ' so the filter property must hold a value that converts to Integer.
                    If TempValuesToFind.Contains(General.GetPropertyValue(TempValueObject, TempValueName, False, False)) = True Then
                        TempValuesCollection = New Collection

                        For Each TempPropertyName In TempProperties
                            ' Each value is stored under its property name as key, so a name
                            ' listed twice in TempProperties makes Collection.Add throw, because
                            ' keys must be unique.
                            TempValuesCollection.Add(General.GetPropertyValue(TempValueObject, TempPropertyName, False, False), TempPropertyName)
                        Next

                        ' Items that fail the filter add nothing, so the result can be shorter
                        ' than the source list, or empty.
                        TempReturn.Add(TempValuesCollection)
                    End If
                Next
            Else
                ' -------------------------
                ' Main object is a standard object
                TempReturn = Nothing
                ' The Collection is created before the test, so a single object that does not
                ' match comes back as an empty Collection rather than Nothing.
                TempValuesCollection = New Collection

                If TempValuesToFind.Contains(General.GetPropertyValue(TempObject, TempValueName, False, False)) = True Then
                    For Each TempPropertyName In TempProperties
                        TempValuesCollection.Add(General.GetPropertyValue(TempObject, TempPropertyName, False, False), TempPropertyName)
                    Next
                End If

                TempReturn = TempValuesCollection
            End If
        Else
            ' -----------------------------
            ' Test for list of values to find any object
            If GetProperties(TempObject).Contains("Count") = True Then
                ' --------------------
                ' Main object is a list
                TempReturn = New List(Of Collection)

                ' With no filter, each item yields exactly one Collection, so the result has one
                ' entry per item, in enumeration order.
                For Each TempObjectItem In TempObject
                    TempValueObject = TempObjectItem
                    TempValuesCollection = New Collection

                    For Each TempPropertyName In TempProperties
                        TempValuesCollection.Add(General.GetPropertyValue(TempValueObject, TempPropertyName, False, False), TempPropertyName)
                    Next

                    TempReturn.Add(TempValuesCollection)
                Next
            Else
                ' -------------------------
                ' Main object is a standard object
                TempReturn = Nothing
                TempValuesCollection = New Collection

                For Each TempPropertyName In TempProperties
                    TempValuesCollection.Add(General.GetPropertyValue(TempObject, TempPropertyName, False, False), TempPropertyName)
                Next

                TempReturn = TempValuesCollection
            End If
        End If

        '--------------------------------------------------
        ' Return result
        Return TempReturn
    End Function

    ''' <summary>
    ''' Lists the public properties that have a getter, so setter-only properties are left out.
    ''' Nothing gives an empty list. Callers in this class check this list for "Count" to decide
    ''' whether an object should be enumerated.
    ''' </summary>
    Public Function GetProperties(ByRef TempObject As Object) As List(Of String)
        ' --------------------------------------------------------
        ' Returns list of object properties

        '-------------------------------------
        ' Set Main variables
        Dim TempReturn As New List(Of String)

        '-------------------------------------
        ' Get object reflection
        If Not IsNothing(TempObject) Then
            Dim TempPr As System.Reflection.PropertyInfo
            For Each TempPr In TempObject.GetType.GetProperties()
                If TempPr.CanRead = True Then TempReturn.Add(TempPr.Name)
            Next TempPr
        End If

        '------------------------------
        ' Return result
        Return TempReturn
    End Function

    Public Sub SetPropertyValue(ByRef TempObject As Object, ByVal TempPropertyName As String, ByRef TempValue As Object)
        ' ------------------------------------------
        ' Set property value to an object. 
        ' if property not exists, do nothing

        '-------------------------------------
        ' Set available object property
        Dim TempPropertyObj As System.Reflection.PropertyInfo = TempObject.GetType.GetProperty(TempPropertyName)

        ' An unknown name makes GetProperty return Nothing, and a read-only property fails
        ' CanWrite; both cases are skipped without any message.
        If Not IsNothing(TempPropertyObj) Then
            If TempPropertyObj.CanWrite = True Then
                Try
                    ' The value must fit the property type. A failure inside SetValue, such as a
                    ' type mismatch or an exception thrown by the setter, is reported through
                    ' ShowError and not rethrown, so the caller carries on.
                    TempPropertyObj.SetValue(TempObject, TempValue, Nothing)
                Catch ex As Exception
                    ShowError("GeneralClass.SetPropertyValue error: " & ex.Message)
                End Try
            End If
        End If
    End Sub

#End Region

#Region "Serialization"

    ''' <summary>
    ''' Turns an object into text in three steps. BinaryFormatter writes it into memory,
    ''' CodePage1252 turns the bytes into characters, and by default the text is passed through Zip.
    ''' DeSerialize undoes these steps in reverse order, so both calls must agree on the zip flag.
    ''' </summary>
    Public Function Serialize(ByRef TempObject As Object, Optional ByVal TempZip As Boolean = True) As String
        ' ---------------------------------------------------------------
        ' Serialze an object
        ' 
        ' INPUT: TempObject -> Object to Serilize, TempZip -> Zip object data of the return string
        ' RETURN: String containing serilized data

        ' -----------------------------------
        ' Serilize object to string
        Dim TempReturn As String = ""
        Dim TempBinaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Using TempMemoryStream As New MemoryStream()

            ' BinaryFormatter throws for a type in the graph that is not marked serializable, and
            ' nothing here catches that exception.
            TempBinaryFormatter.Serialize(TempMemoryStream, TempObject)
            TempReturn = CodePage1252.GetString(TempMemoryStream.ToArray)

        End Using

        ' --------------------
        ' zip result
        If TempZip = True Then TempReturn = Zip(TempReturn)

        ' -----------------------
        ' Return result
        Return TempReturn
    End Function

    ''' <summary>
    ''' Rebuilds an object from text made by Serialize. It unzips when TempUnZip is True, turns the
    ''' characters back into bytes with CodePage1252, then reads them with BinaryFormatter. An empty
    ''' string is reported through ShowError and gives Nothing.
    ''' </summary>
    Public Function DeSerialize(ByVal TempObjectData As String, Optional ByVal TempUnZip As Boolean = True) As Object
        ' ---------------------------------------------------------------
        ' DeSerialze an object
        '
        ' INPUT: TempObjectData -> String Containing Serilized data, TempUnZip -> UnZip object data of the return string
        ' RETURN: Object DeSerilize from string

        '---------------------------------------
        ' Set main variables
        Dim TempReturn As Object = Nothing

        ' --------------------------------------
        ' Test for empty data
        If TempObjectData <> "" Then

            ' --------------------
            ' unzip data
            If TempUnZip = True Then TempObjectData = UnZip(TempObjectData)

            ' -----------------------------------
            ' DeSerilize string to object
            Dim TempByteArray As Byte() = New Byte(TempObjectData.Length) {}
            ' This must be the same CodePage1252 object that Serialize used, so that the bytes
            ' match what the formatter wrote.
            TempByteArray = CodePage1252.GetBytes(TempObjectData)

            Dim TempBinaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Using TempMemoryStream As New MemoryStream(TempByteArray)

                ' Text that is not a valid formatter stream makes Deserialize throw, and the
                ' exception is not caught here.
                TempReturn = TempBinaryFormatter.Deserialize(TempMemoryStream)

            End Using
        Else
            ShowError("GeneralClass->DeSerialize: No data to deserialize")
        End If

        '-------------------------------
        ' Return result
        Return TempReturn
    End Function

#End Region

#Region "Form"

    ''' <summary>
    ''' Sets Visible to True on each item through late binding. TempControls can therefore be any
    ''' enumerable whose items expose Visible; an item without it raises a late-binding error at run
    ''' time.
    ''' </summary>
    Public Sub ShowControls(ByRef TempControls As Object)
        ' ------------------------------------------------
        ' Show controls
        For Each TempControl In TempControls
            TempControl.Visible = True
        Next
    End Sub

    ''' <summary>
    ''' Mirrors ShowControls, setting Visible to False on each item.
    ''' </summary>
    Public Sub HideControls(ByRef TempControls As Object)
        ' ------------------------------------------------
        ' Hide controls
        For Each TempControl In TempControls
            TempControl.Visible = False
        Next
    End Sub

#End Region

#Region "Convertions"

    ''' <summary>
    ''' Turns the text made by GetStandardStringFromObject back into a value of the named type. The
    ''' type name must match the form GetType.ToString returns, such as "System.Int32". An unknown
    ''' name is reported and gives Nothing.
    ''' </summary>
    Public Function GetStandardObjectFromString(ByVal TempType As String, ByVal TempValue As String) As Object
        ' -------------------------------------------------------
        ' Get standard object type from string value

        ' ----------------------------------------------
        ' Get object from string
        Select Case TempType
            Case "System.Boolean"
                ' Val reads only the leading number. "1" gives True, while "0", "" or text not
                ' starting with a digit gives False.
                Return (Val(TempValue) <> 0)

            Case "System.Int32"
                ' Val ignores trailing text and keeps decimals, so "12abc" gives 12. "2.5" gives 2
                ' because CInt rounds halves to even.
                Return CInt(Val(TempValue))

            Case "System.Int64"
                Return CLng(Val(TempValue))

            Case "System.DateTime"
                Dim TempData As Long = 0
                ' General.StringToByteArray must reverse General.ByteArrayToString from
                ' GetStandardStringFromObject. BitConverter then reads the first eight bytes as
                ' the Long that DateTime.ToBinary produced, and FromBinary restores both ticks and
                ' Kind.
                TempData = BitConverter.ToInt64(General.StringToByteArray(TempValue), 0)
                Return Date.FromBinary(TempData)

            Case Else
                ShowError("General.GetStandardObjectFromString - Unknown Type: " & TempType)
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Produces the text form of a Boolean, Int32, Int64 or DateTime, which
    ''' GetStandardObjectFromString reverses. The Select uses the runtime type name, so a Nothing
    ''' argument cannot be handled here. Other types are reported and give Nothing.
    ''' </summary>
    Public Function GetStandardStringFromObject(ByVal TempObject As Object, ByVal TempValue As String) As Object
        ' -------------------------------------------------------
        ' Get string from standard object type 

        '----------------------------------------
        ' Set main variables
        Dim TempReturn As String = ""

        ' ----------------------------------------------
        ' Get object from string
        Select Case TempObject.GetType.ToString

            Case "System.Boolean"
                ' True converts to -1 in Visual Basic, so Math.Abs gives "1", and False gives "0".
                ' Both read back correctly through Val in GetStandardObjectFromString.
                TempReturn = Math.Abs(TempObject).ToString

            Case "System.Int32"
                TempReturn = TempObject.ToString

            Case "System.Int64"
                TempReturn = TempObject.ToString

            Case "System.DateTime"
                ' ToBinary, called late-bound on the boxed date, packs ticks and Kind into one
                ' Long. Its eight bytes are then turned into text.
                TempReturn = General.ByteArrayToString(BitConverter.GetBytes(TempObject.ToBinary))

            Case Else
                ShowError("General.GetStandardStringFromObject - Unknown Type: " & TempObject.GetType.ToString)
                Return Nothing
        End Select

        Return TempReturn
    End Function

#End Region

#Region "Lists"

    ''' <summary>
    ''' Grows a list to TempCount by adding TempNewValue repeatedly, then shrinks it from the end.
    ''' Every added slot holds the same TempNewValue, so for a reference type the new entries share
    ''' one object. Example: a list of 2 with TempCount 4 gains two entries, and a list of 5 with
    ''' TempCount 3 loses the entries at indexes 4 and 3.
    ''' </summary>
    Public Sub MakeCount(ByRef TempObject As Object, ByVal TempCount As Long, ByVal TempNewValue As Object)
        ' -------------------------------------------------------------
        ' Change number of objects inside the list (add/remove objects)
        ' INPUT: TempCount -> New number, TempObject -> List to change, TempNewValue-> Value of new inserted element

        '-------------------------------------------
        ' Test for length change
        While TempObject.Count < TempCount
            TempObject.Add(TempNewValue)
        End While

        ' -----------------------------
        ' Check for buffer type
        Dim TempIsBuffer As Boolean = False
        Dim TempDeleteIndex As Integer = 0

        ' The type-name test matches any List(Of T), such as
        ' "System.Collections.Generic.List`1[System.Int32]"; only those types are shrunk.
        If TempObject.GetType.ToString.StartsWith("System.Collections.Generic.List`1") = True Then
            TempIsBuffer = True
            TempDeleteIndex = -1
        End If

        If TempIsBuffer = True Then
            While TempObject.Count > TempCount
                ' A TempDeleteIndex of -1 makes this Count - 1, the last zero-based index, so
                ' items are removed from the end.
                TempObject.RemoveAt(TempObject.Count + TempDeleteIndex)
            End While
        Else
            ' Other types are reported as unknown here, after the growth loop above has already
            ' run on them.
            ShowError("Unknown object type: " & TempObject.GetType.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Collects the objects directly referenced by the parent's properties: the entries of list
    ''' properties, and single properties whose types lie in the DBClasses namespace. Names, types
    ''' and values come from late-bound calls on the parent itself, so the parent must expose
    ''' GetProperties, GetPropertyType and GetPropertyValue. Unset list entries are reported and
    ''' skipped.
    ''' </summary>
    Public Function GetChildrenObjects(ByRef TempParentObject As Object) As List(Of Object)
        ' ------------------------------------------------------------------------------------
        ' Returns list of child objects
        '
        ' Note: base on changes in DBClasses.GeneralClass that move main object additional fields to a class

        ' ----------------------------------------
        ' Set main variables
        Dim TempReturn As New List(Of Object)
        Dim TempSubClassName As String
        Dim TempChildObject As Object = Nothing

        ' ------------------------
        ' Get object properties
        Dim TempProperties As List(Of String) = TempParentObject.GetProperties()

        For Each TempPropertyName In TempProperties
            ' -----------------------------------
            ' Get object value
            Dim TempTypeName As String = TempParentObject.GetPropertyType(TempPropertyName)
            ' Type names that contain ".ListOf" and end in "Class" are treated as list classes,
            ' and their values are enumerated directly.
            If TempTypeName.Contains(".ListOf") And TempTypeName.EndsWith("Class") = True Then
                ' -------------------
                ' handle list of objects
                Dim TempListOfObjects As Object = TempParentObject.GetPropertyValue(TempPropertyName)

                ' An empty list is not enumerated, so it adds nothing.
                If TempListOfObjects.Count > 0 Then
                    For Each TempChildObject In TempListOfObjects
                        ' --------------------
                        ' Test for child object not set: it is reported and left out
                        If IsNothing(TempChildObject) = False Then
                            TempReturn.Add(TempChildObject)
                        Else
                            ShowError("GeneralClass->GetChildrenObjects (a): Child is referenced to nothing")
                        End If
                    Next
                End If
            Else
                ' ---------------------------
                ' Handle standard object
                If TempTypeName.StartsWith("DBClasses.") = True Then
                    ' ---------------------------------
                    ' Handle database class
                    TempChildObject = TempParentObject.GetPropertyValue(TempPropertyName)

                    ' A DBClasses property that holds Nothing is left out without any message.
                    If IsNothing(TempChildObject) = False Then TempReturn.Add(TempChildObject)
                End If

                ' A generic list adds entries only when its type name mentions DBClasses, e.g.
                ' "System.Collections.Generic.List`1[DBClasses.DB_InfoClass]". Lists of other
                ' element types add nothing.
                If TempTypeName.StartsWith("System.Collections.Generic.List") = True Then
                    ' ---------------------------
                    ' handle list of objects
                    TempSubClassName = TempTypeName.Substring(TempTypeName.IndexOf("[") + 1, TempTypeName.IndexOf("]") - TempTypeName.IndexOf("[") - 1)

                    TempSubClassName = TempSubClassName.Substring(TempSubClassName.IndexOf(".") + 1)

                    If TempTypeName.Contains("DBClasses") = True Then
                        ' ------------------
                        ' Handle list of database objects
                        Dim TempListOfObjects As Object = GetPropertyValue(TempParentObject, TempPropertyName, False, False)

                        If TempListOfObjects.Count > 0 Then
                            For Each TempChildObject In TempListOfObjects
                                ' --------------------
                                ' Test for child object not set: it is reported and left out
                                If IsNothing(TempChildObject) = False Then
                                    TempReturn.Add(TempChildObject)
                                Else
                                    ShowError("GeneralClass->GetChildrenObjects (b): Child is referenced to nothing")
                                End If
                            Next
                        End If
                    End If
                End If
            End If
        Next

        '-------------------------------
        ' return result
        Return TempReturn
    End Function

    ''' <summary>
    ''' Copies the excluded names into an array and delegates to the array overload. An empty list
    ''' becomes a zero-length array.
    ''' </summary>
    Public Function GetAllReferencedObjects(ByRef TempMainObject As Object, ByRef TempExcludeProperties As List(Of String)) As List(Of Object)
        ' ---------------------------------------------------------------------------------
        ' Get all objects inside main object 
        ' INPUT: TempMainObject -> Main object to look inside, TempExcludeProperties -> Properties to exclude

        '-------------------------------
        ' Set main variables
        Dim TempExcludeArray(TempExcludeProperties.Count - 1) As String
        Dim TempIndex As Integer = 0

        For Each TempPropertyName In TempExcludeProperties
            TempExcludeArray(TempIndex) = TempPropertyName
            TempIndex += 1
        Next

        Dim TempReturn As List(Of Object) = GetAllReferencedObjects(TempMainObject, TempExcludeArray)

        '---------------------------------
        ' return result
        Return TempReturn
    End Function

    ''' <summary>
    ''' Walks the object graph breadth first. The main object's direct children seed the list, and
    ''' each entry's own children are appended until nothing new turns up. Every reachable child
    ''' appears once. The main object itself is included only if some child refers back to it.
    ''' </summary>
    Public Function GetAllReferencedObjects(ByRef TempMainObject As Object, Optional ByRef TempExcludeProperties As String() = Nothing) As List(Of Object)
        ' ---------------------------------------------------------------------------------
        ' Get all objects inside main object 
        ' INPUT: TempMainObject -> Main object to look inside, TempExcludeProperties -> Properties to exclude

        '-------------------------------
        ' Set main variables
        Dim TempReturn As New List(Of Object)
        Dim TempIndex As Integer

        ' -------------------------
        ' Get referenced object
        Dim TempMainChildren As List(Of Object) = GetChildrenObjects(TempMainObject)
        Dim TempDetectedChildren As New List(Of Object)

        ' --------------------------------
        ' Get children objects
        If IsNothing(TempMainChildren) = False Then
            For Each TempChildObject In TempMainChildren
                ' Contains uses Equals, which is reference identity unless a class overrides it,
                ' so one instance is never listed twice and reference cycles do not loop forever.
                If TempDetectedChildren.Contains(TempChildObject) = False Then TempDetectedChildren.Add(TempChildObject)
            Next
        End If

        ' -----------------------------------
        ' Handle additional children objects
        Dim TempChildObjectChildren As List(Of Object)
        TempIndex = 0
        ' Count is read again on each pass, so children appended during the loop are visited too.
        ' Example: A has B and C, and B has D; the list grows to B, C, D and the loop ends once D
        ' adds nothing.
        While TempIndex < TempDetectedChildren.Count
            ' The list is reset on each pass so that entries whose type name contains "+" add
            ' nothing. Every other entry is asked for its children through a late-bound
            ' GetChildrenObjects on the child itself.
            TempChildObjectChildren = New List(Of Object)

            ' ------------------------------------
            ' Get children of children objects
            If TempDetectedChildren(TempIndex).GetType().ToString.Contains("+") = False Then TempChildObjectChildren = TempDetectedChildren(TempIndex).GetChildrenObjects

            ' -------------------------------
            ' Handle additional children objects  
            For Each TempChildObject In TempChildObjectChildren
                If TempDetectedChildren.Contains(TempChildObject) = False Then TempDetectedChildren.Add(TempChildObject)
            Next

            TempIndex += 1
        End While

        Return TempDetectedChildren
    End Function

#End Region

#Region "Save Files"

    ''' <summary>
    ''' Converts the excluded-name array with GetListFromStringArray and passes everything on to the
    ''' overload that takes a list.
    ''' </summary>
    Public Function SaveObjectToString(ByRef TempMainObject As Object, ByVal TempExcludedProperties As String(), Optional ByVal TempSaveSubObjects As Boolean = False) As String
        Return SaveObjectToString(TempMainObject, GetListFromStringArray(TempExcludedProperties), TempSaveSubObjects)
    End Function

#End Region

End Class
