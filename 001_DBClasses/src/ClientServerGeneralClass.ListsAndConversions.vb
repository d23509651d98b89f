' Gathers general helpers for the client/server class: it encodes lists of numbers or flags as
' length-prefixed strings, sorts and regroups lists, fills list controls, and does unit, rounding
' and network checks. The methods are mostly independent. The array FillListBoxWithList overload
' copies into a List(Of String) and delegates, and GetDecimalFormatString relies on
' GetLongestDecimalNumberCount. List boxes are taken as Object and used late-bound, so any control
' exposing Items and SelectedIndex works.
Imports System.Security
Imports System.Net
Imports System.Net.Sockets
Imports System.IO.Compression

Partial Public Class ClientServerGeneralClass

#Region "Variables"

#End Region

#Region "Functions"

    ''' <summary>
    ''' Each value becomes its text prefixed by its character count in brackets, so a reader can
    ''' split the string without delimiters; e.g. 3.5 and 12 give "[3]3.5[2]12". The loop variable
    ''' is String, so each Single is converted with the current culture's formatting.
    ''' </summary>
    Public Function EncodeMessage(ByVal TempValues As List(Of Single))

        Dim Hold As String = ""

        For Each Value As String In TempValues
            Hold += "[" & Format(Len(Value.ToString), "") & "]" & Value.ToString
        Next

        Return Hold

    End Function

    ''' <summary>
    ''' Each flag becomes a fixed four-character token, "[1]1" for True and "[1]0" for False,
    ''' matching the length-prefixed layout of the other overloads.
    ''' </summary>
    Public Function EncodeMessage(ByVal TempValues As List(Of Boolean))

        Dim Hold As String = ""

        For Each Value As String In TempValues

            ' Value holds "True" or "False" after the String conversion; the comparison converts
            ' it back to Boolean.
            If Value = True Then
                Hold += "[1]1"
            Else
                Hold += "[1]0"
            End If

        Next

        Return Hold

    End Function

    ''' <summary>
    ''' Same layout as the Single overload; e.g. -42 gives "[3]-42", with the sign counted in the
    ''' length. An empty list returns "".
    ''' </summary>
    Public Function EncodeMessage(ByVal TempValues As List(Of Integer))

        Dim Hold As String = ""

        For Each Value As String In TempValues
            Hold += "[" & Format(Len(Value.ToString), "") & "]" & Value.ToString
        Next

        Return Hold

    End Function

    Public Function EncodeMessage(ByVal TempValues As List(Of Long))

        Dim Hold As String = ""

        For Each Value As String In TempValues
            Hold += "[" & Format(Len(Value.ToString), "") & "]" & Value.ToString
        Next

        Return Hold

    End Function

    Public Function EncodeMessage(ByVal TempValues As List(Of UInteger))

        Dim Hold As String = ""

        For Each Value As String In TempValues
            Hold += "[" & Format(Len(Value.ToString), "") & "]" & Value.ToString
        Next

        Return Hold

    End Function

    ''' <summary>
    ''' Rebuilds the list in ascending order using the non-generic SortedList's default comparer,
    ''' dropping repeated strings along the way.
    ''' </summary>
    Public Sub SortListOfString(ByRef TempListOfString As List(Of String))

        Dim Hold As New SortedList
        Dim Temp As Object

        For Each Temp In TempListOfString
            ' SortedList.Add throws on a Nothing key, so the entries must not be Nothing. A
            ' repeated entry is kept once.
            If Not Hold.ContainsKey(Temp) Then Hold.Add(Temp, Temp)
        Next

        ' Clearing and refilling keeps the caller's list instance, so every reference to it sees
        ' the sorted result.
        TempListOfString.Clear()
        For Each Temp In Hold
            TempListOfString.Add(Temp.Value)
        Next

    End Sub

    ''' <summary>
    ''' Orders objects by the value GetPropertyValue reads for the named property. The first object
    ''' for each key goes into the SortedDictionary. Later objects with an equal key are queued in a
    ''' Collection under the key's text and emitted right after the first, keeping their input
    ''' order. Objects whose property reads as Nothing are left out. Example: A(2), B(1), C(2) gives
    ''' B, A, C. Keys must be comparable by the default comparer.
    ''' </summary>
    Public Function GetSortedObjects(ByRef TempObjects As List(Of Object), ByVal TempPropertyNameToSort As String, ByVal TempInverseResults As Boolean, ByVal TempListIndexToUseForLists As Integer, Optional ByVal TempIndexToFallBackOnEmptyListItem As Integer = -1) As List(Of Object)

        Dim FinalResults As New List(Of Object)
        Dim Hold As New SortedDictionary(Of Object, Object)
        Dim HoldObjects As New Collection

        For Each Object1 As Object In TempObjects

            Dim PropertyName As Object = Nothing

            PropertyName = GetPropertyValue(Object1, TempPropertyNameToSort, False, False)

            If Not IsNothing(PropertyName) Then

                Dim Entry As Object = Nothing

                ' For a List(Of String) property, the key is the item at
                ' TempListIndexToUseForLists. When that item is empty and the fallback index is 0
                ' or more, the item at the fallback index is used instead.
                Select Case PropertyName.GetType.ToString
                    Case "System.Collections.Generic.List`1[System.String]"
                        Entry = PropertyName(TempListIndexToUseForLists)
                        If Entry = "" And TempIndexToFallBackOnEmptyListItem > -1 Then
                            Entry = PropertyName(TempIndexToFallBackOnEmptyListItem)
                        End If
                    Case Else
                        Entry = PropertyName
                End Select

                If Not Hold.ContainsKey(Entry) Then
                    Hold.Add(Entry, Object1)
                Else

                    If Not HoldObjects.Contains(Entry.ToString) Then
                        HoldObjects.Add(New List(Of Object), Entry.ToString)
                    End If

                    HoldObjects(Entry.ToString).Add(Object1)

                End If

            End If

        Next

        For Each Entry As KeyValuePair(Of Object, Object) In Hold

            FinalResults.Add(Entry.Value)

            If HoldObjects.Contains(Entry.Key.ToString) Then

                For Each Obj As Object In HoldObjects(Entry.Key.ToString)
                    FinalResults.Add(Obj)
                Next

            End If

        Next

        ' The whole output is reversed, ties included, so B, A, C becomes C, A, B.
        If TempInverseResults = True Then

            Dim Origanal As New List(Of Object)

            For iE = FinalResults.Count - 1 To 0 Step -1
                Origanal.Add(FinalResults.Item(iE))
            Next

            FinalResults = Origanal

        End If

        Return FinalResults

    End Function

    ''' <summary>
    ''' Flattens one level of nesting: each grandchild collection is copied into its own new list,
    ''' so [[[1,2],[3]],[[4]]] becomes [[1,2],[3],[4]]. The items themselves are referenced, not
    ''' copied.
    ''' </summary>
    Public Function ConvertTripleListOfObjectToDoubleListOfObject(ByRef TempList As Object) As List(Of List(Of Object))

        Dim Holder As New List(Of List(Of Object))
        Dim Hold As List(Of Object)

        For Each TempObject As Object In TempList
            For Each ObjectChild As Object In TempObject

                Hold = New List(Of Object)

                For Each Obj As Object In ObjectChild
                    Hold.Add(Obj)
                Next

                Holder.Add(Hold)

            Next
        Next

        Return Holder

    End Function

    ''' <summary>
    ''' Turns several row tables into column lists. Each TempList entry is a list of rows, and each
    ''' row is a list of values or Nothing. The result holds one list per column across all tables,
    ''' each with one slot per row. Example: tables [[a,b],[c,d]] and [[x],[y]] give
    ''' [[a,c],[b,d],[x,y]]. TempList must not be empty, and each table needs at least as many rows
    ''' as the first.
    ''' </summary>
    Public Function MergeLists(ByRef TempList As List(Of Object)) As List(Of Object)

        Dim Final As New List(Of Object)
        Dim cEListIndex As Integer
        Dim cEIndex As Integer
        Dim Holder As New List(Of Object)

        '2. Create x Empty Lists based On TempList(0).Count
        For iE = 0 To TempList.Count - 1
            ' A table's column width is read from its first row, so a table whose first row is
            ' Nothing contributes no columns.
            If Not IsNothing(TempList(iE)(0)) Then
                For iI = 0 To TempList(iE)(0).Count - 1
                    Holder.Add(New List(Of Object))
                Next
            End If
        Next

        '3. Add Empty Slots to All.
        For iE = 0 To Holder.Count - 1
            For iI = 0 To TempList(0).Count - 1
                Holder.Item(iE).Add(Nothing)
            Next
        Next

        '4. Itterate Through Rows To Create Object
        For iE = 0 To TempList(0).Count - 1

            cEIndex = 0

            '5. Itterate Through All Lists.
            For cEListIndex = 0 To TempList.Count - 1

                ' A Nothing row leaves its columns' slots as Nothing. cEIndex still skips that
                ' table's width, so later tables stay in their own columns.
                If Not IsNothing(TempList(cEListIndex)(iE)) Then

                    '6. Itterate Through All Items in List.
                    For iI = 0 To TempList(cEListIndex)(iE).Count - 1

                        Holder(cEIndex)(iE) = TempList(cEListIndex)(iE)(iI)
                        cEIndex += 1

                    Next

                ElseIf Not IsNothing(TempList(cEListIndex)(0)) Then

                    cEIndex += TempList(cEListIndex)(0).Count

                End If

            Next

        Next

        Final = Holder

        Return Final

    End Function

    ''' <summary>
    ''' Each item goes through Val, which reads the leading number of its text, so "12abc" gives 12
    ''' and non-numeric text gives 0. The Double result is then converted to Long with rounding. A
    ''' Nothing list gives an empty result.
    ''' </summary>
    Public Function GetListOfLongFromList(ByRef TempList As List(Of Object)) As List(Of Long)

        Dim Holder As New List(Of Long)
        Dim Obj As Object

        If Not IsNothing(TempList) Then
            Obj = Nothing
            For Each Obj In TempList
                Holder.Add(Val(Obj))
            Next
        End If

        Return Holder

    End Function

    ''' <summary>
    ''' Each entry is converted to String as the loop reads it. An item is selected only when this
    ''' is requested and at least one item was added.
    ''' </summary>
    Public Sub FillListBoxWithList(ByRef TempList As Collection, ByRef TempListBox As Object, Optional ByVal TempSelectFirstItem As Boolean = False)

        TempListBox.Items.Clear()

        For Each Entry As String In TempList
            TempListBox.Items.Add(Entry)
        Next

        If TempListBox.Items.Count > 0 Then

            If TempSelectFirstItem = True Then
                TempListBox.SelectedIndex = 0
            End If

        End If


    End Sub

    ''' <summary>
    ''' Copies the array into a List(Of String) so that the List(Of String) overload does the
    ''' filling.
    ''' </summary>
    Public Sub FillListBoxWithList(ByRef TempList As String(), ByRef TempListBox As Object, Optional ByVal TempSelectFirstItem As Boolean = False)

        Dim xHold As New List(Of String)
        For Each Entry As String In TempList
            xHold.Add(Entry)
        Next
        FillListBoxWithList(xHold, TempListBox, TempSelectFirstItem)

    End Sub

    Public Sub FillListBoxWithList(ByRef TempList As List(Of String), ByRef TempListBox As Object, Optional ByVal TempSelectFirstItem As Boolean = False)

        TempListBox.Items.Clear()

        For Each Entry As String In TempList
            TempListBox.Items.Add(Entry)
        Next

        If TempListBox.Items.Count > 0 Then

            If TempSelectFirstItem = True Then
                TempListBox.SelectedIndex = 0
            End If

        End If

    End Sub

    Public Sub FillListBoxWithList(ByRef TempList As List(Of Object), ByRef TempListBox As Object, Optional ByVal TempSelectFirstItem As Boolean = False)

        TempListBox.Items.Clear()

        For Each Entry As String In TempList
            TempListBox.Items.Add(Entry)
        Next

        If TempListBox.Items.Count > 0 Then

            If TempSelectFirstItem = True Then
                TempListBox.SelectedIndex = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' An index past the end moves back by one step only; with 5 items, index 5 becomes 4, the last
    ''' item.
    ''' </summary>
    Public Sub ListSetIndex(ByRef TempListBox As Object, ByVal TempIndex As Integer)

        If TempIndex > TempListBox.Items.Count - 1 Then
            TempIndex -= 1
        End If

        TempListBox.SelectedIndex = TempIndex

    End Sub

    Public Function Distance(ByVal TempX1 As Single, ByVal TempY1 As Single, ByVal TempX2 As Single, ByVal TempY2 As Single) As Single

        ' The arithmetic runs in Double and is narrowed to Single; (0,0) to (3,4) gives 5.
        Dim Result As Single = (Math.Sqrt((TempX2 - TempX1) ^ 2 + (TempY2 - TempY1) ^ 2))

        Return Result

    End Function

    Public Function ConvertInchesToCM(ByVal TempInches As Decimal) As Decimal

        Dim Results As Decimal = TempInches * 2.54

        Return Results

    End Function

    Public Function ConvertLbsToKgs(ByVal TempLbs As Decimal) As Decimal

        ' 10 lbs gives 4.536 kg; the factor carries four decimals.
        Dim Result As Decimal = TempLbs * 0.4536

        Return Result

    End Function

    ''' <summary>
    ''' Counts the digits after the decimal point in each value's fractional part and returns the
    ''' largest. Int floors, so -1.25 yields 0.75. A whole number gives "0", which scores -1 and
    ''' never beats 0. Decimal keeps its scale, so 5.00 counts 2. An empty array returns 0.
    ''' </summary>
    Public Function GetLongestDecimalNumberCount(ByVal TempNumbers As Decimal()) As Integer

        Dim Longest As Integer = 0

        For Each Num As Decimal In TempNumbers
            Dim Fraction As Decimal = Nothing
            Fraction = Num - Int(Num)

            If Fraction.ToString.Length - "0.".Length > Longest Then
                Longest = Fraction.ToString.Length - "0.".Length
            End If

        Next

        Return Longest

    End Function

    ''' <summary>
    ''' Appends a point and as many zeros as the longest fraction; {1.5, 2.125} with "#,##0" gives
    ''' "#,##0.000". If every number is whole, the format is returned unchanged.
    ''' </summary>
    Public Function GetDecimalFormatString(ByVal TempNumbers As Decimal(), ByVal TempFormat As String) As String

        Dim Result As String = TempFormat
        Dim iL As Integer = Me.GetLongestDecimalNumberCount(TempNumbers)

        If iL > 0 Then
            Result &= "." & New String("0", iL)
        End If

        Return Result

    End Function

    ''' <summary>
    ''' Returns a Integer between the low and high numbers included.
    ''' </summary>
    ''' <param name="TempLow"></param>
    ''' <param name="TempHigh"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetRandomNumber(ByVal TempLow As Long, ByVal TempHigh As Long) As Long

        Dim Results As Long = 0

        ' Adding 1 to TempHigh lets it be returned when Next excludes its upper bound, as
        ' System.Random's does.
        Results = MyRandomNumberGenerator.Next(TempLow, TempHigh + 1)

        Return Results

    End Function

    ''' <summary>
    ''' Rounds by adding a bias and then truncating. The step is one unit in the last place but one
    ''' of TempRoundUpFrom's decimals, and the bias is that step minus TempRoundUpFrom.
    ''' </summary>
    Public Function GetRounding(ByVal TempNumber As Decimal, ByVal TempNumberOfDecimals As Integer, ByVal TempRoundUpFrom As Decimal) As Decimal

        '1. If 15 is Rounding Number. We Round At .85 and above. To Add a bit of cushion we Round at .846 and above.

        Dim Results As Decimal = Nothing
        Dim TempIndexAmount As Integer
        TempIndexAmount = TempRoundUpFrom.ToString(System.Globalization.CultureInfo.InvariantCulture).Length - TempRoundUpFrom.ToString(System.Globalization.CultureInfo.InvariantCulture).IndexOf(".") - 1

        TempIndexAmount -= 1

        ' Example: TempRoundUpFrom 0.005 has 3 decimals, so the step is 0.01 and the bias 0.005.
        ' With 2 decimals, 1.235 becomes 1.24 and 1.234 becomes 1.23.
        Dim RoundUpDecimal As Decimal = (1 / (10 ^ TempIndexAmount)) - TempRoundUpFrom

        '2. Add
        TempNumber += RoundUpDecimal

        ' TempNumber2 is an Integer, so TempNumberOfDecimals must stay at 9 or below. Int floors,
        ' so negative results move toward negative infinity.
        Dim TempNumber2 As Integer = Math.Pow(10, TempNumberOfDecimals)
        Results = Int(TempNumber * TempNumber2) / TempNumber2

        Return Results

    End Function

    ''' <summary>
    ''' Resolves the host through DNS and returns the last address in the list, since each pass
    ''' overwrites holdArray. Failures are reported through ShowError and yield "", and an empty
    ''' address list also yields "".
    ''' </summary>
    Public Function GetIPAddress(ByVal server As String) As String

        Try

            Dim IPEntry As System.Net.IPAddress
            Dim HostName As System.Net.IPHostEntry
            Dim holdArray As String = ""

            HostName = System.Net.Dns.GetHostEntry(server)

            For Each IPEntry In HostName.AddressList

                holdArray = IPEntry.ToString

            Next

            Return holdArray

        Catch ex As Exception
            ShowError("GeneralClass->GetIPAddress: Error: " & ex.Message)
        End Try

        Return ""

    End Function

    Public Function IsIPValid(ByVal TempIP As String) As Boolean

        Dim Results As Boolean = True
        Dim splitted() As String = TempIP.Split(".")

        If splitted.GetUpperBound(0) = 3 Then

            For i = 0 To 3
                If IsStringNumbers(splitted(i)) = False OrElse Val(splitted(i)) > 255 Then
                    Results = False
                End If
            Next

        Else
            Results = False
        End If

        Return Results

    End Function

    ''' <summary>
    ''' Compares by reference with Is, so an equal but distinct object does not count. An empty list
    ''' returns False.
    ''' </summary>
    Public Function IsFirstControl(ByRef TempControlList As Object, ByRef TempControlToCheck As Object) As Boolean

        Dim Results As Boolean = False

        If TempControlList.Count > 0 Then
            If TempControlList(0) Is TempControlToCheck Then
                Results = True
            End If
        End If

        Return Results

    End Function

#End Region

End Class
