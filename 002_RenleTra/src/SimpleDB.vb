' Stores serialized objects in one append-only file and keeps an in-memory index from record UID
' to the position, length and quick data of each record. Each record is "!", the data length, ":",
' the UID, "|" and then the encoded pair of quick data and serialized object. Saving appends a new
' copy and overwrites the old copy's first character with "*", so the next index scan skips it.
' The index loads lazily, LoadRecord caches deserialized objects in the index entries, and
' SyncLock on the dictionary guards index changes.
Imports DBClasses

Public Class SimpleDBClass

    Private _File As String 'The file name containing the database
    ''' <summary>
    ''' Keyed by record UID; each entry gives the byte offset and total length of the live copy of
    ''' that record.
    ''' </summary>
    Private _Index As Dictionary(Of String, SimpleDBRecordInfo) 'SimpleDBRecordInfo(record number,start,length,unused?
    Private _LoadedIndex As Boolean 'True only after loading the whole database index

    Public Property File() As String
        Get
            Return _File
        End Get
        Set(ByVal value As String)
            _File = value
        End Set
    End Property

    Public ReadOnly Property Index() As Dictionary(Of String, SimpleDBRecordInfo)
        Get
            If Not _LoadedIndex Then LoadDBIndex()
            Return _Index
        End Get
    End Property

    Public Sub New()
        _Index = New Dictionary(Of String, SimpleDBRecordInfo)
        _LoadedIndex = False
    End Sub

    Public Sub ClearDB()
        ' Only memory is reset: the file stays, and the next Index, SaveRecord or LoadRecord call
        ' rescans it.
        _Index.Clear()
        _LoadedIndex = False
    End Sub

    Public Sub EraseDBFile()
        If _File = "" Then
            MsgBox("DB file not set.")
            Exit Sub
        End If
        If IO.File.Exists(_File) Then IO.File.Delete(_File)
    End Sub

    ''' <summary>
    ''' Walks the file from offset 0, using each header's length to jump to the next record. Returns
    ''' "OK" after a full scan, an empty string when no file is set, or a "File not found" message,
    ''' which leaves the index empty and _LoadedIndex False so the next access scans again.
    ''' </summary>
    Public Function LoadDBIndex() As String

        Dim CurrentPosition As Long
        Dim FileLength As Long
        Dim DatStream As Object
        Dim RecordContent As String = ""
        Dim RecordLength As Long = -1
        Dim RecordElementLength As Long
        Dim RecordUID As String
        Dim RecordElement As SimpleDBRecordInfo
        Dim RecordQuickData As String
        Dim DataLengthInLine As String
        Dim DataLengthInt As Integer = 0
        Dim TempInt As Integer

        Dim Result As String = ""

        If _File = "" Then
            MsgBox("DB file not set.")
            Return Result
        End If

        SyncLock _Index

            _Index.Clear()

            If Not IO.File.Exists(_File) Then Return "File not found: " & _File

            CurrentPosition = 0
            FileLength = 0

            FileLength = FileLen(_File) 'get maximum file length
            DatStream = Nothing

            Try
            While (CurrentPosition < FileLength)

                TempInt = 20
                RecordContent = ""
                RecordContent = General.LoadBinaryData(_File, CurrentPosition, TempInt, "", True, DatStream)
                ' Headers vary in length, so the read window grows by 20 characters until it
                ' reaches the "|" that ends the header.
                While Not RecordContent.Contains("|")
                    TempInt += 20
                    RecordContent = General.LoadBinaryData(_File, CurrentPosition, TempInt, "", True, DatStream)
                End While

                RecordLength = -1
                RecordElementLength = 0

                ' Val stops at the first non-digit, so the ":" and anything after it in this
                ' substring do not change the parsed data length.
                RecordLength = Val(RecordContent.Substring(1, RecordContent.IndexOf(":")))
                ' Data length plus header length including "|": for "!10:abc|" followed by 10
                ' characters, the header is 7 + 1 = 8 characters and the record spans 18, where
                ' the next record starts.
                RecordElementLength = RecordLength + RecordContent.Substring(0, RecordContent.IndexOf("|")).Length + 1

                ' Records whose first character SaveRecord overwrote with "*" are not indexed, but
                ' the position still advances past them.
                If RecordContent.Substring(0, 1) = "!" Then 'Classic record beginning pattern
                    RecordUID = ""
                    RecordUID = RecordContent.Substring(RecordContent.IndexOf(":") + 1)
                    RecordUID = RecordUID.Substring(0, RecordUID.IndexOf("|"))

                    RecordElement = New SimpleDBRecordInfo
                    RecordElement.UID = RecordUID
                    RecordElement.RecordStart = CurrentPosition
                    RecordElement.RecordLength = RecordElementLength
                    DataLengthInLine = "" : TempInt = 0
                    ' The encoded data must start with "[", the quick data length and "]"; five
                    ' characters after the header are read and the bracket dropped, so only a
                    ' length of up to four digits is parsed.
                    DataLengthInLine = General.LoadBinaryData(_File, RecordElement.RecordStart + ("!" & RecordLength.ToString & ":" & RecordUID & "|").Length, 5, "", True, DatStream)
                    DataLengthInLine = DataLengthInLine.Substring(1)
                    TempInt = Val(DataLengthInLine)
                    RecordQuickData = ""
                    RecordQuickData = General.LoadBinaryData(_File, RecordElement.RecordStart + ("!" & RecordLength.ToString & ":" & RecordUID & "|[" & TempInt.ToString & "]").Length, TempInt, "", True, DatStream)
                    RecordElement.QuickData = RecordQuickData

                    ' A duplicate key is logged, and the later record replaces the earlier one.
                    If _Index.ContainsKey(RecordUID) Then
                        Prg.ErrorManager.AddError("SimpleDBClass->LoadDBIndex: Error: Record UID " & RecordUID & " already exists in index.")
                    End If

                    _Index(RecordUID) = RecordElement 'new record description
                End If

                CurrentPosition += RecordElementLength
            End While

            Finally
            ' One stream is passed to every read in the loop and disposed once, after the loop
            ' ends or fails.
            If DatStream IsNot Nothing Then DatStream.Dispose()
            End Try

            Result = "OK"
            _LoadedIndex = True

        End SyncLock

        Return Result

    End Function

    ''' <summary>
    ''' Serializes the object, wraps it with the quick data and appends it as a new record; the
    ''' index then points at the new copy with the object already cached.
    ''' </summary>
    Public Sub SaveRecord(ByVal TempRecordUID As String, ByVal TempRecordObject As Object, ByVal TempExcludedProperties As String(), ByVal TempSaveSubObjects As Boolean, ByVal TempQuickData As String)

        Dim TempRecordData As String = General.SaveObjectToString(TempRecordObject, TempExcludedProperties, TempSaveSubObjects)

        If TempQuickData.Length < 2 Then
            Prg.ErrorManager.AddError("SimpleDBClass->SaveRecord: Quick record data length must be at least 2 characters." & vbCrLf & _
                                      "Record UID: " & TempRecordUID & vbCrLf & _
                                      "QuickData: " & TempQuickData)
            Exit Sub
        End If

        If _File = "" Then
            MsgBox("DB file not set.")
            Exit Sub
        End If

        ' LoadDBIndex takes the data length before ":" and the UID between ":" and "|", so either
        ' character in a UID would break header parsing.
        If TempRecordUID.Contains(":") Or TempRecordUID.Contains("|") Then
            Prg.ErrorManager.AddError("Could not save record " & TempRecordUID & " because the record UID (" & TempRecordUID & ") contains a ':' or '|' character.")
            Exit Sub
        End If

        If Not _LoadedIndex Then LoadDBIndex()

        Dim TempQuickRef As New List(Of String)
        TempQuickRef.Add(TempQuickData) 'Add quick data info to the beginning of the record
        TempQuickRef.Add(TempRecordData)
        ' Element 0 of the encoded list is the quick data and element 1 the serialized object;
        ' LoadRecord reads element 1 back.
        TempRecordData = General.EncodeMessage(TempQuickRef)

        SyncLock _Index

            Dim TempRecordElement As New SimpleDBRecordInfo
            Dim RecordWithoutLength As String = ""
            Dim RecordComplete As String = ""

            RecordWithoutLength = "!" & TempRecordData.Length.ToString & ":" & TempRecordUID & "|"
            RecordComplete = RecordWithoutLength & TempRecordData
            TempRecordElement.UID = TempRecordUID
            If IO.File.Exists(_File) Then
                ' The file length is taken before appending, so it is the offset where the new
                ' record begins.
                TempRecordElement.RecordStart = FileLen(_File)
            Else
                TempRecordElement.RecordStart = 0
            End If
            TempRecordElement.RecordLength = RecordComplete.Length
            TempRecordElement.QuickData = TempQuickData

            General.AppendBinaryFile(_File, RecordComplete, "")
            ' The old copy is marked only after the new copy is written, so the file never lacks a
            ' live copy of the record.
            If _Index.ContainsKey(TempRecordUID) Then
                'If record already exists, replace the old one with a deleting pattern
                General.SaveBinaryData(_File, _Index(TempRecordUID).RecordStart, "*", "")
            End If
            _Index(TempRecordUID) = TempRecordElement
            _Index(TempRecordUID).FullObject = TempRecordObject
            _Index(TempRecordUID).Preloaded = True
        End SyncLock

    End Sub

    ''' <summary>
    ''' Returns Nothing when no file is set or the UID is not indexed; otherwise returns the cached
    ''' object, or decodes the record after its "|" and deserializes element 1, caching it.
    ''' </summary>
    Public Function LoadRecord(ByVal TempRecordUID As String) As Object

        Dim LoadedObject As Object = Nothing

        If _File = "" Then
            MsgBox("DB file not set.")
            Return LoadedObject
        End If

        If Not _LoadedIndex Then LoadDBIndex()

        SyncLock _Index

            If Not _Index.ContainsKey(TempRecordUID) Then Return LoadedObject
            Dim TempRecordElement As SimpleDBRecordInfo
            TempRecordElement = _Index(TempRecordUID)

            If TempRecordElement.Preloaded Then 'returns preloaded object
                LoadedObject = TempRecordElement.FullObject
                Return LoadedObject
            End If

            Dim RecordContent As String = ""
            RecordContent = General.LoadBinaryData(_File, TempRecordElement.RecordStart, TempRecordElement.RecordLength, "", False, Nothing)

            RecordContent = RecordContent.Substring(RecordContent.IndexOf("|") + 1)
            Dim RecordData As New List(Of String)
            RecordData = General.DecodeMessage(RecordContent)

            Dim TempObjectLoading As Object = Nothing
            TempObjectLoading = General.LoadObjectFromString(RecordData(1))
            LoadedObject = TempObjectLoading
            ' SimpleDBRecordInfo is a class, so TempRecordElement is the index entry itself and
            ' these assignments cache the object in the index.
            TempRecordElement.FullObject = TempObjectLoading
            TempRecordElement.Preloaded = True


        End SyncLock

        Return LoadedObject

    End Function

    ''' <summary>
    ''' The UID must be in the index: LoadRecord returns Nothing for an unknown UID, and the lookup
    ''' below would then throw KeyNotFoundException.
    ''' </summary>
    Public Sub PreloadRecord(ByVal TempRecordUID As String)

        Dim LoadedObject As Object = Nothing

        LoadedObject = LoadRecord(TempRecordUID)

        'Don't check the process here because the LoadRecord sub automatically
        'loads the preload data if the Preload property exists

        SyncLock _Index
            _Index(TempRecordUID).FullObject = LoadedObject
            _Index(TempRecordUID).Preloaded = True
        End SyncLock

    End Sub

    Public Sub PreloadAllRecords()
        Dim SchedulePos As Long = 0
        Dim ScheduleUID As String = ""

        ' Reads _Index directly rather than Index, so when the index has not been loaded yet the
        ' count is zero and nothing is preloaded.
        While SchedulePos <= _Index.Count - 1
            ScheduleUID = _Index.Keys(SchedulePos)
            PreloadRecord(ScheduleUID)
            SchedulePos += 1
        End While
    End Sub

End Class

Public Class SimpleDBRecordInfo
    Public UID As String = ""
    Public RecordStart As Long = 0
    Public RecordLength As Integer = 0
    Public QuickData As String = "" 'Contains the most important record data (compared to salt structure)
    Public FullObject As Object = Nothing 'Only loaded when using the function LoadRecord or if it was preloaded (all schedules usually)
    Public Preloaded As Boolean = False
End Class
