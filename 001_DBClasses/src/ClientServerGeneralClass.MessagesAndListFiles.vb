' Helpers for searching and merging lists, reading and writing text files line by line, and
' packing string lists into one bracketed message string and back. Each message item is written as
' "[n]" followed by exactly n characters, so the Encode functions and the DecodeMessage family are
' inverses of each other. Because content is read by its length rather than up to a delimiter,
' items may themselves contain "[" or "]". The file loaders append to a list the caller supplies,
' report failures through ShowError and ErrInfo, and the save routines overwrite the target file.
Option Explicit On
Option Infer Off
Imports DBClasses
Imports System.Web.HttpUtility
Imports System.Text
Imports System.IO

Partial Public Class ClientServerGeneralClass

    Public Function FindItemInList(ByRef TempList As ListBox, ByVal TempItem As String, Optional ByVal TempMatchCase As Boolean = False) As Integer
        ' Copies every ListBox item, converted to String, into a plain list, then uses the List(Of
        ' String) search, so the index returned lines up with the ListBox positions.
        Dim TempGenericList As New List(Of String)
        For Each TempValue As String In TempList.Items
            TempGenericList.Add(TempValue)
        Next
        Return FindItemInList(TempGenericList, TempItem, TempMatchCase)
    End Function

    ''' <summary>
    ''' Returns the 1-based position of the last matching item (the loop keeps going after a hit),
    ''' or -1 when nothing matches or the collection is empty.
    ''' </summary>
    Public Function FindItemInList(ByRef TempList As Collection, ByVal TempItem As String, Optional ByVal TempMatchCase As Boolean = False) As Integer
        Dim I As Integer
        Dim TempFoundIndex As Integer = -1
        If TempMatchCase Then
            For I = 1 To TempList.Count
                If TempList.Item(I) = TempItem Then
                    TempFoundIndex = I
                End If
            Next I
        Else
            ' Lower-cases the search text once, so each item only needs lowering once to compare
            ' without regard to case.
            TempItem = LCase(TempItem)
            For I = 1 To TempList.Count
                If LCase(TempList(I)) = TempItem Then
                    TempFoundIndex = I
                End If
            Next I
        End If
        Return TempFoundIndex
    End Function

    ''' <summary>
    ''' Same search as the Collection version but 0-based: for {"a","B","b"} and "b" without match
    ''' case the result is 2, the last hit, not 1.
    ''' </summary>
    Public Function FindItemInList(ByRef TempList As List(Of String), ByVal TempItem As String, Optional ByVal TempMatchCase As Boolean = False) As Integer
        Dim I As Integer
        Dim TempFoundIndex As Integer = -1
        If TempMatchCase Then
            For I = 0 To TempList.Count - 1
                If TempList.Item(I) = TempItem Then
                    TempFoundIndex = I
                End If
            Next I
        Else
            TempItem = LCase(TempItem)
            For I = 0 To TempList.Count - 1
                If LCase(TempList.Item(I)) = TempItem Then
                    TempFoundIndex = I
                End If
            Next I
        End If
        Return TempFoundIndex
    End Function

    ''' <summary>
    ''' Exact numeric match; counts from the end are not used, so the result is the last matching
    ''' index or -1.
    ''' </summary>
    Public Function FindItemInList(ByRef TempList As List(Of Long), ByVal TempItem As Long) As Integer
        Dim I As Long
        Dim TempFoundIndex As Long = -1
        For I = 0 To TempList.Count - 1
            If TempList.Item(I) = TempItem Then
                TempFoundIndex = I
            End If
        Next I
        Return CInt(TempFoundIndex)
    End Function

    ''' <summary>
    ''' Reverse lookup, case-insensitive; the key of the last matching entry in enumeration order is
    ''' returned boxed. With no match the result is 0, so a return of 0 can also mean a match on key
    ''' 0.
    ''' </summary>
    Public Function FindInDictionaryKeyFromValue(ByRef TempDictionary As Dictionary(Of Long, String), ByVal TempValue As String) As Object
        Dim TempKey As Long
        Dim TempResult As Object = Nothing
        TempKey = 0

        TempValue = TempValue.ToLower

        For Each TempDictionaryItem As KeyValuePair(Of Long, String) In TempDictionary
            If TempDictionaryItem.Value.ToLower = TempValue Then
                TempKey = TempDictionaryItem.Key
            End If
        Next
        TempResult = TempKey
        Return TempResult
    End Function

    ''' <summary>
    ''' Appends every source item to the destination in order; the destination is never cleared
    ''' first.
    ''' </summary>
    Public Sub AddStringListToStringList(ByRef TempListSource As List(Of String), ByRef TempListDestination As List(Of String))
        For Each TempItem As Object In TempListSource
            TempListDestination.Add(CStr(TempItem))
        Next
    End Sub

    ''' <summary>
    ''' With TempExcludeDuplicates each item is checked against the growing destination, so repeats
    ''' inside the source are also dropped: {1,1,2} into {2} gives {2,1}. Contains uses each
    ''' object's Equals, so boxed numbers compare by value.
    ''' </summary>
    Public Sub AddListToList(ByRef TempListSource As List(Of Object), ByRef TempListDestination As List(Of Object), Optional ByVal TempExcludeDuplicates As Boolean = False)
        Dim TempItem As Object
        If TempExcludeDuplicates = False Then
            For Each TempItem In TempListSource
                TempListDestination.Add(TempItem)
            Next
        Else
            For Each TempItem In TempListSource
                If TempListDestination.Contains(TempItem) = False Then
                    TempListDestination.Add(TempItem)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' String version; comparison for duplicates is case-sensitive, so "A" and "a" are both kept.
    ''' </summary>
    Public Sub AddListToList(ByRef TempListSource As List(Of String), ByRef TempListDestination As List(Of String), Optional ByVal TempExcludeDuplicates As Boolean = False)
        Dim TempItem As Object
        If TempExcludeDuplicates = False Then
            For Each TempItem In TempListSource
                TempListDestination.Add(CStr(TempItem))
            Next
        Else
            For Each TempItem In TempListSource
                If TempListDestination.Contains(CStr(TempItem)) = False Then
                    TempListDestination.Add(CStr(TempItem))
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills a ListBox item collection directly, so the control shows the new entries in source
    ''' order.
    ''' </summary>
    Public Sub AddListToList(ByRef TempListSource As List(Of String), ByRef TempListDestination As ListBox.ObjectCollection, Optional ByVal TempExcludeDuplicates As Boolean = False)
        Dim TempItem As Object
        If TempExcludeDuplicates = False Then
            For Each TempItem In TempListSource
                TempListDestination.Add(TempItem)
            Next
        Else
            For Each TempItem In TempListSource
                If TempListDestination.Contains(TempItem) = False Then
                    TempListDestination.Add(TempItem)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Integers are stored as their text, and the duplicate check compares that text, so 7 is
    ''' skipped when "7" is already present.
    ''' </summary>
    Public Sub AddListToList(ByRef TempListSource As List(Of Integer), ByRef TempListDestination As List(Of String), Optional ByVal TempExcludeDuplicates As Boolean = False)
        Dim TempItem As Integer
        If TempExcludeDuplicates = False Then
            For Each TempItem In TempListSource
                TempListDestination.Add(TempItem.ToString)
            Next
        Else
            For Each TempItem In TempListSource
                If TempListDestination.Contains(CStr(TempItem)) = False Then
                    TempListDestination.Add(TempItem.ToString)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Integers are boxed into TempItem and unboxed on Add; Contains still compares by numeric
    ''' value.
    ''' </summary>
    Public Sub AddListToList(ByRef TempListSource As List(Of Integer), ByRef TempListDestination As List(Of Integer), Optional ByVal TempExcludeDuplicates As Boolean = False)
        Dim TempItem As Object
        If TempExcludeDuplicates = False Then
            For Each TempItem In TempListSource
                TempListDestination.Add(TempItem)
            Next
        Else
            For Each TempItem In TempListSource
                If TempListDestination.Contains(TempItem) = False Then
                    TempListDestination.Add(TempItem)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each object goes through Val, so non-numeric text becomes 0 and "12abc" becomes 12; CInt
    ''' then rounds to even, so "2.5" is stored as 2. Values outside the Integer range raise an
    ''' overflow.
    ''' </summary>
    Public Sub AddListToList(ByRef TempListSource As List(Of Object), ByRef TempListDestination As List(Of Integer), Optional ByVal TempExcludeDuplicates As Boolean = False)
        Dim TempItem As Object
        If TempExcludeDuplicates = False Then
            For Each TempItem In TempListSource
                TempListDestination.Add(CInt(Val(TempItem)))
            Next
        Else
            For Each TempItem In TempListSource
                If TempListDestination.Contains(CInt(Val(TempItem))) = False Then
                    TempListDestination.Add(CInt(Val(TempItem)))
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns without change when the source is Nothing; otherwise items are converted with Val to
    ''' Long, under the same rules as the Integer version.
    ''' </summary>
    Public Sub AddListToList(ByRef TempListSource As List(Of Object), ByRef TempListDestination As List(Of Long), Optional ByVal TempExcludeDuplicates As Boolean = False)
        Dim TempItem As Object
        If IsNothing(TempListSource) = False Then
            If TempExcludeDuplicates = False Then
                For Each TempItem In TempListSource
                    TempListDestination.Add(CLng(Val(TempItem)))
                Next
            Else
                For Each TempItem In TempListSource
                    If TempListDestination.Contains(CLng(Val(TempItem))) = False Then
                        TempListDestination.Add(CLng(Val(TempItem)))
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' The source is late bound, so any enumerable object works, such as an array or a ListBox
    ''' collection; Nothing is ignored.
    ''' </summary>
    Public Sub AddListToList(ByRef TempListSource As Object, ByRef TempListDestination As List(Of Integer), Optional ByVal TempExcludeDuplicates As Boolean = False)
        Dim TempItem As Object
        If IsNothing(TempListSource) = False Then
            If TempExcludeDuplicates = False Then
                For Each TempItem In TempListSource
                    TempListDestination.Add(CInt(Val(TempItem)))
                Next
            Else
                For Each TempItem In TempListSource
                    If TempListDestination.Contains(CInt(Val(TempItem))) = False Then
                        TempListDestination.Add(CInt(Val(TempItem)))
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends each line of the file to TempList without clearing it first; StreamReader's default
    ''' decoding is UTF-8 with byte-order-mark detection.
    ''' </summary>
    Public Sub LoadListFromFile(ByVal FullPath As String, ByRef TempList As List(Of String), Optional ByRef ErrInfo As String = "")
        Dim TempStreamReader As StreamReader = Nothing
        Try
            TempStreamReader = New StreamReader(FullPath)
            While TempStreamReader.EndOfStream = False
                TempList.Add(TempStreamReader.ReadLine)
            End While
            TempStreamReader.Close()
        Catch TempException As Exception
            ShowError("GeneralClass->LoadListFromFile: Error: " & TempException.Message)
            ErrInfo = TempException.Message
        Finally
            ' Runs on both paths so the file handle is released even if reading throws part-way.
            If TempStreamReader IsNot Nothing Then TempStreamReader.Close()
        End Try
    End Sub

    Public Sub LoadListFromFileUnicode(ByVal FullPath As String, ByRef TempList As List(Of String), Optional ByRef ErrInfo As String = "")
        Dim TempStreamReader As StreamReader = Nothing
        ' Encoding.Unicode is UTF-16 little-endian; a byte-order mark in the file can still switch
        ' the reader's decoding.
        Dim TempEncoding As System.Text.Encoding = System.Text.Encoding.Unicode
        Try
            TempStreamReader = New StreamReader(FullPath, TempEncoding)
            While TempStreamReader.EndOfStream = False
                TempList.Add(TempStreamReader.ReadLine)
            End While
            TempStreamReader.Close()
        Catch TempException As Exception
            ShowError("GeneralClass->LoadListFromFileUnicode: Error: " & TempException.Message)
            ErrInfo = TempException.Message
        Finally
            If TempStreamReader IsNot Nothing Then TempStreamReader.Close()
        End Try
    End Sub

    Public Sub LoadListFromFileSBCSCodePageEncoding(ByVal FullPath As String, ByRef TempList As List(Of String), Optional ByRef ErrInfo As String = "")
        Dim TempStreamReader As StreamReader = Nothing
        ' Encoding.Default is the system's default code page, suited to single-byte files written
        ' by SaveListToANSIFile.
        Dim TempEncoding As System.Text.Encoding = System.Text.Encoding.Default
        Try
            TempStreamReader = New StreamReader(FullPath, TempEncoding)
            While TempStreamReader.EndOfStream = False
                TempList.Add(TempStreamReader.ReadLine)
            End While
            TempStreamReader.Close()
        Catch TempException As Exception
            ShowError("GeneralClass->LoadListFromFileDBCSCodePageEncoding: Error: " & TempException.Message)
            ErrInfo = TempException.Message
        Finally
            If TempStreamReader IsNot Nothing Then TempStreamReader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opening with append False replaces any existing file; each item becomes one line ending in
    ''' the platform newline.
    ''' </summary>
    Public Sub SaveListToFile(ByVal TempFile As String, ByRef TempList As List(Of String), Optional ByRef ErrInfo As String = "")
        Dim StreamWriter1 As StreamWriter = Nothing
        Dim TempValue As String
        Try
            StreamWriter1 = New StreamWriter(TempFile, False)
            For Each TempValue In TempList
                StreamWriter1.WriteLine(TempValue)

            Next TempValue
            StreamWriter1.Close()
            ' Clearing the reference after a successful Close stops the Finally block from closing
            ' it a second time.
            StreamWriter1 = Nothing
        Catch TempException As Exception
            ShowError("GeneralClass->SaveListToFile: Error: " & TempException.Message)
            ErrInfo = TempException.Message
        Finally
            If StreamWriter1 IsNot Nothing Then StreamWriter1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Unlike SaveListToFile, errors are not caught: a failure to open or write propagates to the
    ''' caller and ErrInfo is left untouched.
    ''' </summary>
    Public Sub SaveListToUTF8File(ByVal TempFile As String, ByRef TempList As List(Of String), Optional ByRef ErrInfo As String = "")
        Dim StreamWriter1 As IO.StreamWriter
        Dim TempValue As String

        ' Encoding.UTF8 writes a byte-order mark at the start of the file, which the loaders
        ' detect when reading it back.
        StreamWriter1 = My.Computer.FileSystem.OpenTextFileWriter(TempFile, False, System.Text.Encoding.UTF8)

        Try
            For Each TempValue In TempList
                StreamWriter1.WriteLine(TempValue)

            Next TempValue
        Finally
            ' Closing in Finally flushes the lines written so far and frees the file even when a
            ' write fails.
            StreamWriter1.Close()
        End Try
        StreamWriter1 = Nothing
    End Sub

    Public Sub SaveListToANSIFile(ByVal TempFile As String, ByRef TempList As List(Of String), Optional ByRef ErrInfo As String = "")
        Dim StreamWriter1 As IO.StreamWriter
        Dim TempValue As String

        ' The file is overwritten in the system default code page; characters outside that page
        ' cannot be stored as they are.
        StreamWriter1 = My.Computer.FileSystem.OpenTextFileWriter(TempFile, False, System.Text.Encoding.Default)

        Try
            For Each TempValue In TempList
                StreamWriter1.WriteLine(TempValue)

            Next TempValue
        Finally
            StreamWriter1.Close()
        End Try
        StreamWriter1 = Nothing
    End Sub

    ''' <summary>
    ''' Splits a "[n]content" string back into items. For "[2]ab[0]": the first "]" is at 3, size
    ''' "2", content "ab", and the remaining 3 characters "[0]" yield an empty item, giving {"ab",
    ''' ""}.
    ''' </summary>
    Public Function DecodeMessage(ByVal TempMessage As String) As List(Of String)
        Dim TempValues As New List(Of String)
        Dim TempValue As String
        Dim TempContentSize As String
        Dim TempContent As String

        ' The loop stops once no "]" remains, so trailing text without a bracket is ignored.
        Do While Len(TempMessage) > 0 And InStr(TempMessage, "]") > 0
            TempContentSize = Left(TempMessage, InStr(TempMessage, "]") - 1)
            ' Drops the first character, expected to be "[", leaving only the digits; Val turns a
            ' non-numeric size into 0.
            TempContentSize = Right(TempContentSize, Len(TempContentSize) - 1)
            ' Mid takes at most the characters that are left, so a size that overstates the
            ' content still yields a shorter item rather than an error.
            TempContent = Mid(TempMessage, InStr(TempMessage, "]") + 1, Val(TempContentSize))
            TempValue = TempContent
            TempValues.Add(TempValue)
            ' Checks that the declared size fits in what remains before cutting the processed item
            ' off the front.
            If Len(TempMessage) - (InStr(TempMessage, "]") + Val(TempContentSize)) >= 0 Then
                TempMessage = Right(TempMessage, Len(TempMessage) - (InStr(TempMessage, "]") + Val(TempContentSize)))
            Else
                ShowError("Database->GeneralClass->DecodeMessage: Error: The message was shorter than expected." & vbNewLine & "Message:" & vbNewLine & TempMessage)
                ' For a short message such as "[5]ab", "ab" has already been added; the text after
                ' the first "]" is kept so parsing can resume, and here it has no "]" so the loop
                ' ends with {"ab"}.
                TempMessage = TempMessage.Substring(TempMessage.IndexOf("]") + 1)
            End If
        Loop

        Return TempValues
    End Function

    ''' <summary>
    ''' Same framing as DecodeMessage, but each item is read with Val, which always expects "." as
    ''' the decimal point whatever the culture.
    ''' </summary>
    Public Function DecodeMessageSingle(ByVal TempMessage As String) As List(Of Single)
        Dim TempValues As New List(Of Single)
        Dim TempValue As String
        Dim TempContentSize As String
        Dim TempContent As String

        Do While Len(TempMessage) > 0 And InStr(TempMessage, "]") > 0
            TempContentSize = Left(TempMessage, InStr(TempMessage, "]") - 1)
            TempContentSize = Right(TempContentSize, Len(TempContentSize) - 1)
            TempContent = Mid(TempMessage, InStr(TempMessage, "]") + 1, Val(TempContentSize))
            TempValue = TempContent
            TempValues.Add(CSng(Val(TempValue)))
            ' There is no length check here, so a message shorter than its declared size makes
            ' Right receive a negative length and throw an ArgumentException.
            TempMessage = Right(TempMessage, Len(TempMessage) - (InStr(TempMessage, "]") + Val(TempContentSize)))
        Loop

        Return TempValues
    End Function

    ''' <summary>
    ''' Each item is negated as a number before conversion, so any nonzero text such as "1" or "-1"
    ''' becomes True and "0" becomes False.
    ''' </summary>
    Public Function DecodeMessageBoolean(ByVal TempMessage As String) As List(Of Boolean)
        Dim TempValues As New List(Of Boolean)
        Dim TempValue As String
        Dim TempContentSize As String
        Dim TempContent As String

        Do While Len(TempMessage) > 0 And InStr(TempMessage, "]") > 0
            TempContentSize = Left(TempMessage, InStr(TempMessage, "]") - 1)
            TempContentSize = Right(TempContentSize, Len(TempContentSize) - 1)
            TempContent = Mid(TempMessage, InStr(TempMessage, "]") + 1, Val(TempContentSize))
            TempValue = TempContent
            TempValues.Add(CBool(-TempValue))
            TempMessage = Right(TempMessage, Len(TempMessage) - (InStr(TempMessage, "]") + Val(TempContentSize)))
        Loop

        Return TempValues
    End Function

    Public Function DecodeMessageInteger(ByVal TempMessage As String) As List(Of Integer)
        Dim TempValues As New List(Of Integer)
        Dim TempValue As String
        Dim TempContentSize As String
        Dim TempContent As String

        Do While Len(TempMessage) > 0 And InStr(TempMessage, "]") > 0
            TempContentSize = Left(TempMessage, InStr(TempMessage, "]") - 1)
            TempContentSize = Right(TempContentSize, Len(TempContentSize) - 1)
            TempContent = Mid(TempMessage, InStr(TempMessage, "]") + 1, Val(TempContentSize))
            TempValue = TempContent
            ' Val gives a Double that CInt rounds to even; values beyond the Integer range raise
            ' an overflow.
            TempValues.Add(CInt(Val(TempValue)))
            TempMessage = Right(TempMessage, Len(TempMessage) - (InStr(TempMessage, "]") + Val(TempContentSize)))
        Loop

        Return TempValues
    End Function

    Public Function DecodeMessageLong(ByVal TempMessage As String) As List(Of Long)
        Dim TempValues As New List(Of Long)
        Dim TempValue As String
        Dim TempContentSize As String
        Dim TempContent As String

        Do While Len(TempMessage) > 0 And InStr(TempMessage, "]") > 0
            TempContentSize = Left(TempMessage, InStr(TempMessage, "]") - 1)
            TempContentSize = Right(TempContentSize, Len(TempContentSize) - 1)
            TempContent = Mid(TempMessage, InStr(TempMessage, "]") + 1, Val(TempContentSize))
            TempValue = TempContent
            ' Long gives a wider range for identifiers; the framing rules are those of
            ' DecodeMessageSingle.
            TempValues.Add(CLng(Val(TempValue)))
            TempMessage = Right(TempMessage, Len(TempMessage) - (InStr(TempMessage, "]") + Val(TempContentSize)))
        Loop

        Return TempValues
    End Function

    Public Function DecodeMessageUint32(ByVal TempMessage As String) As List(Of UInt32)
        Dim TempValues As New List(Of UInt32)
        Dim TempValue As String
        Dim TempContentSize As String
        Dim TempContent As String

        Do While Len(TempMessage) > 0 And InStr(TempMessage, "]") > 0
            TempContentSize = Left(TempMessage, InStr(TempMessage, "]") - 1)
            TempContentSize = Right(TempContentSize, Len(TempContentSize) - 1)
            TempContent = Mid(TempMessage, InStr(TempMessage, "]") + 1, Val(TempContentSize))
            TempValue = TempContent
            ' A negative value such as "-1" raises an overflow, since UInt32 holds no negatives.
            TempValues.Add(CUInt(Val(TempValue)))
            TempMessage = Right(TempMessage, Len(TempMessage) - (InStr(TempMessage, "]") + Val(TempContentSize)))
        Loop

        Return TempValues
    End Function

    ''' <summary>
    ''' Each object is converted to String, and the result is returned as Object, holding the joined
    ''' message text.
    ''' </summary>
    Public Function EncodeMessageObjectToString(ByVal TempValues As List(Of Object))
        Dim TempMessage As String = ""
        Dim TempValue As String
        For Each TempValue In TempValues
            ' Len counts characters, and DecodeMessage reads by that count: "ab" becomes "[2]ab".
            ' A Nothing item has length 0 and encodes as "[0]".
            TempMessage = TempMessage & "[" & Format(Len(TempValue), "") & "]" & TempValue
        Next
        Return TempMessage
    End Function

    Public Function EncodeMessage(ByVal TempValues As ListBox.ObjectCollection)
        Dim TempMessage As String = ""
        Dim TempValue As String
        ' ListBox items are converted to String when enumerated, so the message carries the text
        ' each item converts to.
        For Each TempValue In TempValues
            TempMessage = TempMessage & "[" & Format(Len(TempValue), "") & "]" & TempValue
        Next
        Return TempMessage
    End Function

    Public Function EncodeMessage(ByVal TempValues As List(Of String))
        Dim TempMessage As String = ""
        Dim TempValue As String
        ' The output can be passed straight to DecodeMessage to get the same strings back in the
        ' same order.
        For Each TempValue In TempValues
            TempMessage = TempMessage & "[" & Format(Len(TempValue), "") & "]" & TempValue
        Next
        Return TempMessage
    End Function

End Class
