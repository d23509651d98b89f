' Helpers for DataGridView lookups, downloading a web resource as text, parsing culture-formatted
' numbers, and building or transforming lists and dictionaries. The grid helpers treat column 0 as
' an index column of numeric text: GridRemoveRowByIndex deletes rows by that text and
' GridReindexIndexes shifts higher indexes down by one. SetCulture changes the current thread's
' culture, and GetNumberFormatInfo reads it back, so the two parsing functions depend on whether
' SetCulture ran first on that thread. The object-search functions use late binding on their
' Object parameters and rely on the class's GetPropertyValue, GetPropertyType and FindItemInList
' helpers.
Imports System.Net

Partial Public Class ClientServerGeneralClass

    ''' <summary>
    ''' Matching ignores case because both sides go through LCase. The loop does not stop at a
    ''' match, so the last matching column wins: headers "Name" and "NAME" with "name" give 1.
    ''' Returns -1 when no header matches.
    ''' </summary>
    Public Function GridFindHeaderCol(ByVal TempGrid As DataGridView, ByVal TempHeaderName As String) As Integer
        Dim TempResult As Integer = -1
        TempHeaderName = LCase(TempHeaderName)

        For c As Integer = 0 To TempGrid.ColumnCount - 1
            If LCase(TempGrid.Columns(c).HeaderText) = TempHeaderName Then
                TempResult = c
            End If
        Next c

        Return TempResult
    End Function

    ''' <summary>
    ''' Compares the value in column 0 of each row with TempIndex. Like GridFindHeaderCol, it keeps
    ''' scanning, so the last matching row is returned, or -1 if none match.
    ''' </summary>
    Public Function GridFindIndex(ByVal TempGrid As DataGridView, ByVal TempIndex As String) As Integer
        Dim TempResult As Integer = -1

        For c As Integer = 0 To TempGrid.RowCount - 1
            If TempGrid(0, c).Value = TempIndex Then
                TempResult = c
            End If
        Next c

        Return TempResult
    End Function

    ''' <summary>
    ''' Every row whose column-0 value is numerically greater than the removed index is decremented
    ''' and written back as text. Example: indexes "1","2","3" with 2 removed leave the row "3"
    ''' holding "2". Val gives 0 for non-numeric text, so such rows change only when
    ''' TempRemovedIndex is negative.
    ''' </summary>
    Public Sub GridReindexIndexes(ByVal TempGrid As DataGridView, ByVal TempRemovedIndex As Integer)
        For c As Integer = 0 To TempGrid.RowCount - 1
            If Val(TempGrid(0, c).Value) > TempRemovedIndex Then
                TempGrid(0, c).Value = Format(Val(TempGrid(0, c).Value) - 1, "")
            End If
        Next c
    End Sub

    ''' <summary>
    ''' Removes every row whose column-0 value equals TempIndex, not just the first one.
    ''' </summary>
    Public Sub GridRemoveRowByIndex(ByVal TempGrid As DataGridView, ByVal TempIndex As String)
        Dim c As Integer
        Dim TempFound As Boolean = False

        c = 0
        Do While c < TempGrid.RowCount
            If TempGrid(0, c).Value = TempIndex Then
                TempFound = True
                ' RemoveAt shifts the following rows up, so c is not advanced after a removal. The
                ' loop re-reads RowCount, so the next row is checked at the same position.
                TempGrid.Rows.RemoveAt(c)
            Else
                c = c + 1
            End If
        Loop

    End Sub
    ''' <summary>
    ''' TempColNameToSearch is passed to the grid indexer as a column name. Unlike the scans above,
    ''' the loop stops at the first matching row and returns its index, or -1.
    ''' </summary>
    Public Function GridFindRow(ByRef TempGrid As DataGridView, ByVal TempColNameToSearch As String, ByVal TempItemToFind As String) As Integer

        Dim TempResult As Integer = -1

        Dim TempCount = TempGrid.RowCount

        Dim c As Integer = 0
        Dim TempFound As Integer = -1

        Do While c < TempCount And TempFound < 0

            If TempGrid(TempColNameToSearch, c).Value = TempItemToFind Then
                'we found the item!
                TempFound = c
            End If

            c = c + 1
        Loop

        TempResult = TempFound

        Return TempResult
    End Function

    ''' <summary>
    ''' Each row is tested against every number in the list, through its ToString text. The first
    ''' row matching any of them is returned. Example: with {5, 7}, a row whose cell holds "7"
    ''' matches. The inner loop finishes the list, but the outer loop then stops.
    ''' </summary>
    Public Function GridFindRow(ByRef TempGrid As DataGridView, ByVal TempColNameToSearch As String, ByVal TempItemToFind As List(Of Int32)) As Integer

        Dim TempResult As Integer = -1

        Dim TempCount = TempGrid.RowCount

        Dim c As Integer = 0
        Dim TempFound As Integer = -1

        Do While c < TempCount And TempFound < 0
            For Each TempItem As Object In TempItemToFind
                If TempGrid(TempColNameToSearch, c).Value = TempItem.ToString Then
                    'we found the item!
                    TempFound = c
                End If
            Next
            c = c + 1
        Loop

        TempResult = TempFound

        Return TempResult
    End Function
    ''' <summary>
    ''' Performs a blocking request and reads the whole response body as text. The response and
    ''' reader are disposed by the Using blocks. Any exception, including the WebException raised
    ''' for an error status, is passed to ShowError and "" is returned. Callers therefore cannot
    ''' tell a failed download from an empty body.
    ''' </summary>
    Public Function DownloadWebFile(ByVal TempURL As String) As String
        Dim TempResult As String = ""

        Try

            Dim TempData As String
            Dim TempHTTPRequest As HttpWebRequest
            Dim TempHTTPResponse As HttpWebResponse = Nothing
            Dim TempReader As System.IO.StreamReader
            TempHTTPRequest = HttpWebRequest.Create(TempURL)
            TempHTTPResponse = TempHTTPRequest.GetResponse

            Using TempHTTPResponse
                TempReader = New IO.StreamReader(TempHTTPResponse.GetResponseStream)
                Using TempReader
                    TempData = TempReader.ReadToEnd
                End Using
            End Using

            TempResult = TempData

        Catch ex As Exception
            ShowError("GeneralClass->DownloadWebFile: Error: " & ex.Message)
        End Try

        Return TempResult
    End Function

    Public Sub SetCulture()
        ' Affects only the calling thread. After this call the current culture uses "$", "," for
        ' grouping and "." for decimals.
        System.Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' Returns the number format of the current thread's culture, so its separators follow
    ''' SetCulture when that has been called on this thread.
    ''' </summary>
    Public Function GetNumberFormatInfo() As System.Globalization.NumberFormatInfo
        Dim TempResult As System.Globalization.NumberFormatInfo = System.Globalization.CultureInfo.CurrentCulture.NumberFormat
        Return TempResult
    End Function

    ''' <summary>
    ''' Val only recognizes "." as the decimal point, whatever the culture, so the text is first
    ''' normalized to that form. Example under en-US: "$1,234.50" becomes "1234.50", and the result
    ''' is 1234.5.
    ''' </summary>
    Public Function GetDecimalFromCurrencyString(ByVal TempString As String) As Decimal
        Dim TempNumberFormatInfo As System.Globalization.NumberFormatInfo = GetNumberFormatInfo()

        TempString = TempString.Replace(TempNumberFormatInfo.CurrencySymbol, "")
        ' Group separators must be removed before the decimal separator is mapped to ".". In a
        ' culture whose group separator is ".", doing it the other way round would delete the
        ' decimal point just produced.
        TempString = TempString.Replace(TempNumberFormatInfo.CurrencyGroupSeparator, "")


        TempString = TempString.Replace(TempNumberFormatInfo.CurrencyDecimalSeparator, ".")

        ' Val skips spaces, stops at the first character it cannot read, and returns 0 when there
        ' are no leading digits. Its Double result is then converted to Decimal.
        Dim TempResult As Decimal = Val(TempString)

        Return TempResult
    End Function

    ''' <summary>
    ''' Same steps as GetDecimalFromCurrencyString, but with the Number separators, which can differ
    ''' from the Currency ones in some cultures, and no symbol removal.
    ''' </summary>
    Public Function GetDecimalFromNumberString(ByVal TempString As String) As Decimal
        Dim TempNumberFormatInfo As System.Globalization.NumberFormatInfo = GetNumberFormatInfo()
        TempString = TempString.Replace(TempNumberFormatInfo.NumberGroupSeparator, "")

        TempString = TempString.Replace(TempNumberFormatInfo.NumberDecimalSeparator, ".")

        Dim TempResult As Decimal = Val(TempString)

        Return TempResult
    End Function

    ''' <summary>
    ''' Builds a new list in reverse order and leaves the source untouched.
    ''' </summary>
    Public Function InverseList(ByRef TempList As List(Of String)) As List(Of String)
        Dim TempResult As List(Of String) = New List(Of String)
        Dim c As Long

        For c = TempList.Count - 1 To 0 Step -1
            TempResult.Add(TempList(c))
        Next c

        Return TempResult
    End Function

    ''' <summary>
    ''' Alternating entries form pairs: positions 0, 2, 4 are keys and the entry after each is its
    ''' value. Example: {"a","1","b","2"} gives a→1 and b→2. With an odd count, the last key has no
    ''' value and is dropped. A repeated key makes Dictionary.Add throw.
    ''' </summary>
    Public Function GetDictionaryFromListProgressivePair(ByRef TempList As List(Of String)) As Dictionary(Of String, String)
        Dim TempResult As Dictionary(Of String, String) = New Dictionary(Of String, String)

        Dim c As String = ""
        Dim TempNext As Boolean = True
        Dim TempKey As String = ""

        For Each c In TempList
            If TempNext Then
                TempKey = c
            Else
                TempResult.Add(TempKey, c)
            End If

            TempNext = Not TempNext
        Next

        Return TempResult
    End Function
    ''' <summary>
    ''' When both arguments are the same list, items are rewritten in place. Appending instead would
    ''' leave the originals and add transformed copies, because the For bound is fixed at the start.
    ''' For different lists, items are appended and the destination is not cleared first. Example:
    ''' prefix "[" and suffix "]" turn "x" into "[x]".
    ''' </summary>
    Public Sub CopyListToList(ByRef TempSourceList As List(Of String), ByRef TempDestinationList As List(Of String), Optional ByVal TempPrefixToAdd As String = "", Optional ByVal TempSuffixToAdd As String = "")
        Dim c As Integer
        'content of the source list is copied to the destination list, while adding a prefix and suffix

        If TempSourceList Is TempDestinationList Then
            'copy to the same list
            For c = 0 To TempSourceList.Count - 1
                TempDestinationList(c) = TempPrefixToAdd & TempSourceList(c) & TempSuffixToAdd
            Next
        Else
            'copy to a different list
            For c = 0 To TempSourceList.Count - 1
                TempDestinationList.Add(TempPrefixToAdd & TempSourceList(c) & TempSuffixToAdd)
            Next c
        End If


    End Sub
    ''' <summary>
    ''' StringCollection overload with the same behavior. Transformed items are appended to
    ''' TempDestinationList in source order.
    ''' </summary>
    Public Sub CopyListToList(ByRef TempSourceList As System.Collections.Specialized.StringCollection, ByRef TempDestinationList As List(Of String), Optional ByVal TempPrefixToAdd As String = "", Optional ByVal TempSuffixToAdd As String = "")
        Dim c As Integer
        'content of the source list is copied to the destination list, while adding a prefix and suffix

        If TempSourceList Is TempDestinationList Then
            'copy to the same list
            For c = 0 To TempSourceList.Count - 1
                TempDestinationList(c) = TempPrefixToAdd & TempSourceList(c) & TempSuffixToAdd
            Next
        Else
            'copy to a different list
            For c = 0 To TempSourceList.Count - 1
                TempDestinationList.Add(TempPrefixToAdd & TempSourceList(c) & TempSuffixToAdd)
            Next c
        End If


    End Sub

    ''' <summary>
    ''' Returns a new lowercased copy of the list. A Nothing item would throw on ToLower.
    ''' </summary>
    Public Function ConvertListToLowerCase(ByRef TempList As List(Of String)) As List(Of String)
        Dim TempResult As List(Of String) = New List(Of String)

        Dim c As String
        For Each c In TempList
            TempResult.Add(c.ToLower)
        Next c

        Return TempResult
    End Function
    ''' <summary>
    ''' Returns, in their original order and casing, the items of TempItemsToFind that are not in
    ''' TempListToSearch. Duplicates are kept. Example: to find {"A","b"} in {"a"} with case ignored
    ''' returns {"b"}.
    ''' </summary>
    Public Function GetMissingItems(ByVal TempItemsToFind As List(Of String), ByVal TempListToSearch As List(Of String), Optional ByVal TempIgnoreCase As Boolean = True) As List(Of String)
        'returns the item to find that are not in the list to search.

        Dim TempResult As List(Of String) = New List(Of String)

        ' This rebinds only the local ByVal parameter to a lowercased copy, so the caller's list
        ' is not modified.
        If TempIgnoreCase Then TempListToSearch = ConvertListToLowerCase(TempListToSearch)

        Dim c As String
        For Each c In TempItemsToFind
            If Not TempListToSearch.Contains(If(TempIgnoreCase, c.ToLower, c)) Then
                TempResult.Add(c)
            End If
        Next c

        Return TempResult
    End Function

    ''' <summary>
    ''' Copies the array's items into a new list in the same order.
    ''' </summary>
    Public Function GetListFromStringArray(ByRef TempArray() As String) As List(Of String)
        Dim TempResult As New List(Of String)
        Dim c

        For Each c In TempArray
            TempResult.Add(c)
        Next

        Return TempResult
    End Function

    ''' <summary>
    ''' Each element is read as a String, and every occurrence of TempValueToFind is replaced in a
    ''' new list. An empty TempValueToFind makes String.Replace throw.
    ''' </summary>
    Public Function ReplaceInList(ByRef TempList As List(Of Object), ByVal TempValueToFind As String, ByVal TempNewValue As String) As List(Of Object)
        Dim TempResult As New List(Of Object)
        Dim c As String = ""

        For Each c In TempList
            TempResult.Add(c.Replace(TempValueToFind, TempNewValue))
        Next

        Return TempResult
    End Function

    ''' <summary>
    ''' Falls back to item 0 when the index is past the end, or when the item is empty or Nothing,
    ''' because VB string comparison treats Nothing as "". Example: with {"x","","z"}, index 1 and
    ''' index 5 both give "x". An empty list gives "", and a negative index throws.
    ''' </summary>
    Public Function GetStringListItemWithZeroFallBack(ByRef TempList As List(Of Object), ByVal TempIndex As Integer) As String
        Dim TempResult As String = ""

        If TempIndex <= TempList.Count - 1 Then
            TempResult = TempList(TempIndex)
            If TempResult = "" Then
                TempResult = TempList(0)
            End If
        Else
            If TempList.Count > 0 Then
                TempResult = TempList(0)
            End If
        End If


        Return TempResult
    End Function
    ''' <summary>
    ''' List(Of String) overload with the same fallback rules as above.
    ''' </summary>
    Public Function GetStringListItemWithZeroFallBack(ByRef TempList As List(Of String), ByVal TempIndex As Integer) As String
        Dim TempResult As String = ""

        If TempIndex <= TempList.Count - 1 Then
            TempResult = TempList(TempIndex)
            If TempResult = "" Then
                TempResult = TempList(0)
            End If
        Else
            If TempList.Count > 0 Then
                TempResult = TempList(0)
            End If
        End If


        Return TempResult
    End Function

    ''' <summary>
    ''' TempList is enumerated as a dictionary, with each entry read as KeyValuePair(Of Object,
    ''' Object). Its values are copied in enumeration order into a list, which
    ''' FindObjectInObjectList then searches.
    ''' </summary>
    Public Function FindObjectInObjectDictionary(ByRef TempList As Object, ByVal TempPropertyName As String, ByVal TempValue As Object, Optional ByVal TempCaseSensitive As Boolean = True) As Object
        'checks if the value is present in any of the objects of the list for the variable named TempPropertyName
        'it stores the values of the dictionary TempList in a temp List
        Dim TempSearchList As List(Of Object) = New List(Of Object)
        Dim TempPair As KeyValuePair(Of Object, Object)
        For Each TempPair In TempList
            TempSearchList.Add(TempPair.Value)
        Next

        Dim TempResult As Object = FindObjectInObjectList(TempSearchList, TempPropertyName, TempValue, TempCaseSensitive)

        Return TempResult

    End Function

    ''' <summary>
    ''' Returns the first object whose property matches TempValue, or Nothing if none does. If the
    ''' property is a List(Of String), any element may match, and when TempValue is also a List(Of
    ''' String), any shared string counts. The property must not return Nothing, because GetType is
    ''' called on it.
    ''' </summary>
    Public Function FindObjectInObjectList(ByRef TempList As Object, ByVal TempPropertyName As String, ByVal TempValue As Object, Optional ByVal TempCaseSensitive As Boolean = True) As Object
        'checks if the value is present in any of the objects of the list for the variable named TempPropertyName

        Dim TempResult As Object = Nothing

        Dim TempItem As Object = Nothing
        Dim TempFound As Boolean = False
        Dim c As Integer = 0

        If TempCaseSensitive Then


            Do While c < TempList.Count And Not TempFound

                Dim TempPropertyValue As Object = GetPropertyValue(TempList(c), TempPropertyName, False, False)

                ' GetType().ToString gives this exact text for List(Of String). Other collection
                ' types fall to Case Else and are compared as a single value.
                Select Case TempPropertyValue.GetType().ToString

                    Case "System.Collections.Generic.List`1[System.String]"

                        Dim TempPropertyString As String
                        For Each TempPropertyString In TempPropertyValue

                            If TempValue.GetType.ToString = "System.Collections.Generic.List`1[System.String]" Then
                                Dim TempValueString As String
                                For Each TempValueString In TempValue
                                    If TempPropertyString = TempValueString Then
                                        TempFound = True
                                        TempResult = TempList(c)
                                    End If
                                Next
                            Else
                                If TempPropertyString = TempValue Then
                                    TempFound = True
                                    TempResult = TempList(c)
                                End If
                            End If

                        Next

                    Case Else

                        If TempPropertyValue = TempValue Then
                            TempFound = True
                            TempResult = TempList(c)
                        End If

                End Select

                c = c + 1
            Loop


        Else
            ' In this branch TempValue is lowercased once and must be a String. Property strings
            ' are lowercased before each comparison.
            TempValue = TempValue.ToLower

            Do While c < TempList.Count And Not TempFound

                Dim TempPropertyValue As Object = GetPropertyValue(TempList(c), TempPropertyName, False, False)
                Select Case TempPropertyValue.GetType().ToString

                    Case "System.Collections.Generic.List`1[System.String]"

                        Dim TempPropertyString As String
                        For Each TempPropertyString In TempPropertyValue
                            If TempPropertyString.ToLower = TempValue Then
                                TempFound = True
                                TempResult = TempList(c)
                            End If
                        Next
                    Case Else

                        If TempPropertyValue.ToLower = TempValue Then
                            TempFound = True
                            TempResult = TempList(c)
                        End If

                End Select

                c = c + 1
            Loop

        End If

        Return TempResult
    End Function
    ''' <summary>
    ''' Same matching idea as FindObjectInObjectList, but returns the position of the first match,
    ''' or -1.
    ''' </summary>
    Public Function FindObjectIndexInObjectList(ByRef TempList As Object, ByVal TempPropertyName As String, ByVal TempValue As Object, Optional ByVal TempCaseSensitive As Boolean = True) As Integer
        'checks if the value is present in any of the objects of the list for the variable named TempPropertyName

        Dim TempResult As Integer = -1

        Dim TempItem As Object = Nothing
        Dim TempFound As Boolean = False
        Dim c As Integer = 0

        If TempCaseSensitive Then


            Do While c < TempList.Count And Not TempFound

                Select Case GetPropertyType(TempList(c), TempPropertyName)
                    Case "System.Collections.Generic.List`1[System.String]"
                        ' FindItemInList is taken to return an index, with -1 meaning the value is
                        ' not in the property's list.
                        Dim TempFoundValue = FindItemInList(GetPropertyValue(TempList(c), TempPropertyName, False, False), TempValue)
                        If TempFoundValue > -1 Then
                            TempFound = True
                            TempResult = c
                        End If
                    Case Else
                        If GetPropertyValue(TempList(c), TempPropertyName, False, False) = TempValue Then
                            TempFound = True
                            TempResult = c
                        End If


                End Select


                c = c + 1
            Loop


        Else
            ' Case-insensitive branch: string properties are compared directly. Any other property
            ' type is enumerated and each element lowercased, so it must be a collection of
            ' strings.
            TempValue = TempValue.ToLower

            Do While c < TempList.Count And Not TempFound

                Dim TempPropertyValue As Object = GetPropertyValue(TempList(c), TempPropertyName, False, False)
                Select Case TempPropertyValue.GetType().ToString

                    Case "System.String"
                        If TempPropertyValue.ToLower = TempValue Then
                            TempFound = True
                            TempResult = c
                        End If
                    Case Else
                        For Each TempItem In TempPropertyValue
                            If TempItem.ToLower = TempValue Then
                                TempFound = True
                                TempResult = c
                            End If
                        Next

                End Select

                c = c + 1
            Loop

        End If

        Return TempResult
    End Function

    ''' <summary>
    ''' Copies the array into a new list in order.
    ''' </summary>
    Public Function ArrayStringToList(ByRef TempArray() As String) As List(Of String)
        Dim TempResult As List(Of String) = New List(Of String)

        Dim TempItem
        For Each TempItem In TempArray
            TempResult.Add(TempItem)
        Next
        Return TempResult
    End Function

    ''' <summary>
    ''' The array is sized from the list's count, so an empty list gives a zero-length array with an
    ''' upper bound of -1. The result is a String() returned as Array.
    ''' </summary>
    Public Function ListToStringArray(ByRef TempList As List(Of String)) As Array
        Dim TempResult(TempList.Count - 1) As String

        Dim c As Long
        For c = 0 To TempList.Count - 1
            TempResult(c) = TempList(c)
        Next
        Return TempResult
    End Function
    ''' <summary>
    ''' Returns a new list in which the leading TempHeader is cut from each item that starts with
    ''' it. Other items are kept unchanged. With no declared return type, the result comes back
    ''' typed as Object.
    ''' </summary>
    Public Function CleanListHeader(ByRef TempList As List(Of String), ByVal TempHeader As String, Optional ByVal TempTrimFirst As Boolean = False)
        Dim TempResult As List(Of String) = New List(Of String)

        Dim TempItem As String = ""
        Dim TempTempItem As String = ""
        ' With TempTrimFirst, only items whose trimmed text starts with the header are trimmed and
        ' stripped; other items keep their spaces. Example: header "# " turns "  # a " into "a".
        If TempTrimFirst Then
            For Each TempItem In TempList
                If TempItem.Trim.StartsWith(TempHeader) Then
                    TempTempItem = TempItem
                    TempTempItem = TempTempItem.Trim
                    TempTempItem = TempTempItem.Substring(TempHeader.Length)
                    TempResult.Add(TempTempItem)
                Else
                    TempResult.Add(TempItem)
                End If
            Next
        Else
            For Each TempItem In TempList
                If TempItem.StartsWith(TempHeader) Then
                    TempTempItem = TempItem
                    TempTempItem = TempTempItem.Substring(TempHeader.Length)
                    TempResult.Add(TempTempItem)
                Else
                    TempResult.Add(TempItem)
                End If
            Next
        End If


        Return TempResult

    End Function

    ''' <summary>
    ''' Mirror of CleanListHeader that removes a trailing TempFooter instead. Example with
    ''' TempTrimFirst: footer ";" turns "x; " into "x".
    ''' </summary>
    Public Function CleanListFooter(ByRef TempList As List(Of String), ByVal TempFooter As String, Optional ByVal TempTrimFirst As Boolean = False)
        Dim TempResult As List(Of String) = New List(Of String)

        Dim TempItem As String = ""
        Dim TempTempItem As String = ""
        If TempTrimFirst Then
            For Each TempItem In TempList
                If TempItem.Trim.EndsWith(TempFooter) Then
                    TempTempItem = TempItem
                    TempTempItem = TempTempItem.Trim
                    ' The cut length comes from the trimmed text, so trailing spaces already
                    ' removed are not counted against the footer.
                    TempTempItem = TempTempItem.Substring(0, TempTempItem.Length - TempFooter.Length)
                    TempResult.Add(TempTempItem)
                Else
                    TempResult.Add(TempItem)
                End If
            Next
        Else
            For Each TempItem In TempList
                If TempItem.EndsWith(TempFooter) Then
                    TempTempItem = TempItem
                    TempTempItem = TempTempItem.Substring(0, TempItem.Length - TempFooter.Length)
                    TempResult.Add(TempTempItem)
                Else
                    TempResult.Add(TempItem)
                End If
            Next
        End If


        Return TempResult

    End Function

End Class
