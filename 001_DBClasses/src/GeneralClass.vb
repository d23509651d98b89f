Imports System.Globalization
Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography

Public Class GeneralClass
    ''' <summary>
    ''' Marshaled field by field in declaration order with sequential layout, so field order and
    ''' types must keep matching the native printer-information structure. CharSet.Auto makes the
    ''' String fields marshal as Unicode on Windows NT-family systems, which matches the
    ''' Auto-declared winspool functions below.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> Structure PRINTER_INFO_2
        Dim pServerName As String
        Dim pPrinterName As String
        Dim pShareName As String
        Dim pPortName As String
        Dim pDriverName As String
        Dim pComment As String
        Dim pLocation As String
        Dim pDevMode As Integer
        Dim pSepFile As String
        Dim pPrintProcessor As String
        Dim pDatatype As String
        Dim pParameters As String
        Dim pSecurityDescriptor As Integer
        Dim Attributes As Integer
        Dim Priority As Integer
        Dim DefaultPriority As Integer
        Dim StartTime As Integer
        Dim UntilTime As Integer
        Dim Status As Integer
        Dim cJobs As Integer
        Dim AveragePPM As Integer
    End Structure
    Enum ePrinterOrientation
        Portrait = 1
        Landscape = 2
    End Enum

    Private mstrInfo As StringBuilder = Nothing

    Public Monitor As Collection = New Collection

    ''' <summary>
    ''' OpenPrinter returns True on success and places the printer handle in hPrinter. Each handle
    ''' it opens must later be released with ClosePrinter.
    ''' </summary>
    Private Declare Auto Function OpenPrinter Lib "winspool.drv" (
     ByVal pPrinterName As String, ByRef hPrinter As IntPtr,
     ByVal pDefault As IntPtr) As Boolean
    Private Declare Auto Function ClosePrinter Lib "winspool.drv" (
    ByVal hPrinter As IntPtr) As Boolean
    ''' <summary>
    ''' GetPrinter copies data of level dwLevel into the cbBuf-byte buffer at pPrinter and writes
    ''' the size it needs into pcbNeeded. A caller therefore asks once to learn the size, allocates
    ''' that much, then asks again. Level 2 fills a PRINTER_INFO_2.
    ''' </summary>
    Private Declare Auto Function GetPrinter Lib "winspool.drv" (
      ByVal hPrinter As IntPtr,
      ByVal dwLevel As Int32,
      ByVal pPrinter As IntPtr, ByVal cbBuf As Int32,
      ByRef pcbNeeded As Int32) As Boolean

    ''' <summary>
    ''' Single-byte code page that StringToByteArray and ByteArrayToString use to map one character
    ''' to one byte and back. Zip, UnZip, Serialize, DeSerialize, Encrypt and Decrypt rely on these
    ''' two functions reversing each other, so characters outside this code page do not survive a
    ''' round trip.
    ''' </summary>
    Private ReadOnly CodePage1252 As Encoding = Encoding.GetEncoding(1252) 'Used for Compatibility with VB6 Strings

    ''' <summary>
    ''' Turns an 11- or 12-digit string into a string of '0' and '1' characters, where each digit
    ''' becomes a 7-character pattern. The first six digits use Digits1 and the rest use Digits2.
    ''' With AddHeaders the result is "101" + left half + "01010" + right half + "101", so 12 digits
    ''' give 3+42+5+42+3 = 95 characters, or 84 without headers. Any other length returns "".
    ''' </summary>
    Public Function BarCodeDigits(ByVal Numbers As String, ByVal AddHeaders As Boolean) As String
        ' Any runtime error jumps to L0, which shows a message box. The function then ends without
        ' a Return, so the caller receives Nothing instead of a string.
        On Error GoTo L0
        Dim Temp1 As String = ""
        Dim Temp2 As String = ""
        Dim I As Integer
        Dim BarCode As String = ""
        Dim Digits1(10) As String
        Dim Digits2(10) As String
        ' An 11-digit input is extended to 12 digits with the check digit from GetBarCodeCheck
        ' before it is encoded.
        If Len(Numbers) = 11 Then Numbers = Numbers & GetBarCodeCheck(Numbers)
        If Len(Numbers) = 12 Or Len(Numbers) = 11 Then
            Digits1(0) = "0001101"
            Digits1(1) = "0011001"
            Digits1(2) = "0010011"
            Digits1(3) = "0111101"
            Digits1(4) = "0100011"
            Digits1(5) = "0110001"
            Digits1(6) = "0101111"
            Digits1(7) = "0111011"
            Digits1(8) = "0110111"
            Digits1(9) = "0001011"
            Digits2(0) = "1110010"
            Digits2(1) = "1100110"
            Digits2(2) = "1101100"
            Digits2(3) = "1000010"
            Digits2(4) = "1011100"
            Digits2(5) = "1001110"
            Digits2(6) = "1010000"
            Digits2(7) = "1000100"
            Digits2(8) = "1001000"
            Digits2(9) = "1110100"

            For I = 1 To 6
                ' Mid takes the character at 1-based position I, and Val turns it into its digit.
                ' A non-digit character gives 0, so it is encoded with the pattern for 0 and
                ' raises no error.
                Temp1 = Temp1 & Digits1(Val(Mid(Numbers, I, 1)))
            Next
            ' Positions 7 to the end use the second table. For a 12-digit value that is six more
            ' digits, giving 42 characters in Temp2.
            For I = 7 To Len(Numbers)
                Temp2 = Temp2 & Digits2(Val(Mid(Numbers, I, 1)))
            Next
            If AddHeaders Then
                BarCode = "101" & Temp1 & "01010" & Temp2 & "101"
            Else
                BarCode = Temp1 & Temp2
            End If
        Else
            BarCode = ""
        End If
        Return BarCode
' Reached only through On Error; normal execution returns before this label.
L0:
        MsgBox("Error in BarCodeDigits:" & Err.Description)
    End Function
    ''' <summary>
    ''' Computes the check digit for the digit string Temp. Digits at odd 1-based positions are
    ''' summed and tripled, digits at even positions are added, and the check digit is 10 minus the
    ''' units digit of that total, with 10 turned into 0. Example "03600029145": the odd positions
    ''' give 0+6+0+2+1+5 = 14, tripled to 42; the even positions give 3+0+0+9+4 = 16. The total is
    ''' 58, its units digit is 8, and the result is "2".
    ''' </summary>
    Public Function GetBarCodeCheck(ByVal Temp As String) As String
        Dim CheckDigit As String
        Dim Pos As Integer
        Dim OddDigitsSum As Double
        Dim EvenDigitsSum As Double
        Dim ReturnValue As Integer = 0
        Dim Digit As Integer = 0

        Digit = 0
        Pos = 0
        CheckDigit = ""

        For Pos = 1 To Len(Temp)
            Digit = CInt(Val(Mid(Temp, Pos, 1)))

            ' Pos / 2 differs from Int(Pos / 2) only when Pos is odd, so positions 1, 3, 5 and so
            ' on go to OddDigitsSum.
            If Pos / 2 <> Int(Pos / 2) Then
                OddDigitsSum = OddDigitsSum + Digit
            Else
                EvenDigitsSum = EvenDigitsSum + Digit
            End If
        Next Pos

        OddDigitsSum = OddDigitsSum * 3
        ReturnValue = EvenDigitsSum + OddDigitsSum
        ' Str gives the total as text with a leading sign space, and Right(…, 1) keeps its units
        ' digit. For 58 this is "8", which is read back as 8.
        ReturnValue = CInt(Val(Microsoft.VisualBasic.Right(Str(ReturnValue), 1)))
        ReturnValue = 10 - ReturnValue
        ' A units digit of 0 gives 10 here, which becomes check digit 0.
        If ReturnValue >= 10 Then ReturnValue = 0

        ' LTrim removes the leading space that Str puts before non-negative numbers, leaving only
        ' the digit.
        CheckDigit = LTrim(Str(ReturnValue))
        GetBarCodeCheck = CheckDigit
    End Function
    ''' <summary>
    ''' Compresses text with GZip. The characters become bytes through code page 1252 and are
    ''' compressed in memory. The compressed bytes are then turned back into a string, one character
    ''' per byte, so the result can be stored as text and passed to UnZip.
    ''' </summary>
    Public Function Zip(ByVal TempString As String) As String
        Dim bytData() As Byte = StringToByteArray(TempString)
        Dim ms As New System.IO.MemoryStream()
        Dim s As New System.IO.Compression.GZipStream(ms, System.IO.Compression.CompressionMode.Compress)

        s.Write(bytData, 0, bytData.Length)
        ' The GZip stream must be closed before ms.ToArray is read, because closing writes the
        ' last compressed block and the gzip trailer. Reading earlier would give truncated data.
        s.Close()

        bytData = CType(ms.ToArray(), Byte())

        ms.Close()
        s.Dispose()
        ms.Dispose()

        Return (ByteArrayToString(bytData))
    End Function
    ''' <summary>
    ''' Reverses Zip. The text is turned back into compressed bytes, and the uncompressed size is
    ''' read from the last four bytes of the gzip data, where the trailer stores it. An exact-size
    ''' buffer is then filled by decompressing. Example: text zipped from 100 characters has 100 in
    ''' its trailer, so a 100-byte buffer is filled and returned as 100 characters.
    ''' </summary>
    Public Function UnZip(ByVal value As String) As String
        Dim data() As Byte = StringToByteArray(value)
        ' Read the last 4 bytes to get the length 
        Dim ms As New System.IO.MemoryStream(data)
        ' Created before the seek below, but it reads nothing from ms until the first Read call.
        ' Resetting ms.Position to 0 afterwards therefore still lets it start at the gzip header.
        Dim decompressedStream As New System.IO.Compression.GZipStream(ms, System.IO.Compression.CompressionMode.Decompress)
        ' Five bytes are allocated, but only the first four are filled and read by
        ' BitConverter.ToInt32.
        Dim lengthBuffer() As Byte = New Byte(4) {}
        ' The input must have at least four bytes; for shorter data the position is negative and
        ' setting it raises an exception.
        Dim position As Integer = CInt(ms.Length) - 4

        ms.Position = position
        ms.Read(lengthBuffer, 0, 4)
        ms.Position = 0

        ' BitConverter reads the bytes in the machine's byte order. The gzip trailer is
        ' little-endian and holds the size modulo 2^32.
        Dim length As Integer = BitConverter.ToInt32(lengthBuffer, 0)
        Dim uncompressedData(length - 1) As Byte

        Dim numRead As Integer = 0
        Dim TempReadCount As Integer
        ' Read may return fewer bytes than requested. The loop keeps reading into the next free
        ' offset until the buffer is full or the stream returns 0.
        Do
            TempReadCount = decompressedStream.Read(uncompressedData, numRead, length - numRead)
            numRead += TempReadCount
        Loop While TempReadCount > 0 AndAlso numRead < length

        decompressedStream.Close()
        ms.Close()
        decompressedStream.Dispose()
        ms.Dispose()

        Return ByteArrayToString(uncompressedData)

    End Function
    Function Exists(ByVal TempFile As String) As Boolean
        Return FileIO.FileSystem.FileExists(TempFile)
    End Function
    ''' <summary>
    ''' Returns the folder part of a path with a trailing backslash, e.g. "C:\Data\file.txt" gives
    ''' "C:\Data\". The path must contain a backslash; without one LastIndexOf returns -1 and
    ''' Substring raises an exception.
    ''' </summary>
    Function GetFilePath(ByVal TempFile As String) As String
        Dim FilePath As String = ""
        FilePath = TempFile.Substring(0, TempFile.LastIndexOf("\"))
        ' The cut removes the last backslash, so it is added back. The test matters only when the
        ' remaining text already ends with one, as with a doubled backslash before the file name.
        If Not FilePath.EndsWith("\") Then FilePath = FilePath & "\"
        Return FilePath
    End Function
    ''' <summary>
    ''' Resolves each "..\" by removing it together with the folder name before it, and repeats
    ''' until none remain. Example "C:\a\b\..\c.txt": InStr finds "..\" at 8, and the part before
    ''' it, "C:\a\b", is cut after its last backslash to "C:\a\". The part after is "c.txt", giving
    ''' "C:\a\c.txt". A "..\" at the very start makes the Substring length negative and raises an
    ''' exception.
    ''' </summary>
    Function CleanFilePath(ByVal TempPath As String) As String
        Dim TempPath2 As String = ""
        Dim tmpPos As Integer = 0
        Dim TempFilePart1 As String = ""
        Dim TempFilePart2 As String = ""

        TempPath2 = TempPath
        tmpPos = InStr(TempPath, "..\")
        Do While tmpPos > 0
            ' tmpPos is 1-based, so tmpPos - 2 is the 0-based index of the backslash just before
            ' "..". The Substring stops before that backslash.
            TempFilePart1 = TempPath2.Substring(0, tmpPos - 2)
            TempFilePart1 = TempFilePart1.Substring(0, TempFilePart1.LastIndexOf("\") + 1)
            ' In 0-based terms "..\" covers indexes tmpPos - 1 to tmpPos + 1, so the remainder
            ' starts at tmpPos + 2.
            TempFilePart2 = TempPath2.Substring(tmpPos + 2)
            TempPath2 = TempFilePart1 & TempFilePart2

            tmpPos = InStr(TempPath2, "..\")
        Loop

        Return TempPath2
    End Function
    ''' <summary>
    ''' Reads the whole file and maps each byte to one character through ByteArrayToString on
    ''' General, so the string length equals the file size.
    ''' </summary>
    Public Function LoadBinaryFile(ByVal TempFileName As String) As String
        Dim FileData As String = ""
        Dim TempFileData() As Byte = System.IO.File.ReadAllBytes(TempFileName)

        FileData = General.ByteArrayToString(TempFileData)
        Return FileData
    End Function
    ''' <summary>
    ''' Reads up to TempLen bytes starting at byte offset TempPosition and returns them as a string
    ''' built with Chr, one character per byte. Near the end of the file ReadBytes returns fewer
    ''' bytes. A position at or past the end gives "". Any exception, such as a missing file, puts
    ''' its message in ErrInfo and returns what was built so far, normally "".
    ''' </summary>
    Public Function LoadBinaryData(ByVal TempFileName As String, ByVal TempPosition As Long, ByVal TempLen As Integer, Optional ByRef ErrInfo As String = "") As String
        Dim I As Integer
        Dim StringData1 As String = ""
        ' The array sized here is replaced by the one ReadBytes returns, so its initial size does
        ' not limit the read.
        Dim ByteData1(TempLen) As Byte

        Try
            Using objFilestream As New FileStream(TempFileName, FileMode.Open)
                objFilestream.Position = TempPosition

                Using objReader As New BinaryReader(objFilestream)
                    ByteData1 = objReader.ReadBytes(TempLen)
                    objReader.Close()

                    For I = 0 To ByteData1.GetUpperBound(0)
                        ' Chr is used here, not CodePage1252, so bytes 128–255 are mapped the way
                        ' Chr maps them.
                        StringData1 = StringData1 & Chr(ByteData1(I))
                    Next
                End Using

                objFilestream.Dispose()
            End Using
        Catch ex As Exception
            ErrInfo = ex.Message
        End Try

        Return StringData1
    End Function
    ''' <summary>
    ''' Replaces the file's content with the bytes of TempFileData, converted through
    ''' StringToByteArray on General. An existing file is deleted first, and WriteAllBytes then
    ''' creates the file anew. TempFileData is passed ByRef but is not changed.
    ''' </summary>
    Public Sub SaveBinaryFile(ByVal TempFileName As String, ByRef TempFileData As String)
        Dim tmpByteArray() As Byte = General.StringToByteArray(TempFileData)
        If Exists(TempFileName) = True Then
            System.IO.File.Delete(TempFileName)
        End If
        System.IO.File.WriteAllBytes(TempFileName, tmpByteArray)
    End Sub
    ''' <summary>
    ''' Overwrites bytes of an existing file in place, starting at offset TempPosition, without
    ''' truncating it; writing past the end extends the file. Characters are converted with Asc and
    ''' CByte before the Try. A character whose code exceeds 255 therefore raises an exception to
    ''' the caller instead of setting ErrInfo. The returned string is empty in every case, and file
    ''' errors are reported only through ErrInfo.
    ''' </summary>
    Public Function SaveBinaryData(ByVal TempFileName As String, ByVal TempPosition As Long, ByVal TempData As String, Optional ByRef ErrInfo As String = "") As String
        Dim I As Long
        Dim RetVal As String = ""
        ' An empty TempData gives an upper bound of -1, i.e. an empty array. The loop is then
        ' skipped and nothing is written.
        Dim ByteData1(TempData.Length - 1) As Byte

        For I = 0 To ByteData1.GetUpperBound(0)
            ByteData1(I) = CByte(Asc(Mid(TempData, I + 1, 1)))
        Next

        Try
            ' FileMode.Open requires the file to exist; a missing file ends in the Catch with its
            ' message in ErrInfo.
            Using objFilestream As New FileStream(TempFileName, FileMode.Open)
                objFilestream.Position = TempPosition

                Using objReader As New BinaryWriter(objFilestream)
                    objReader.Write(ByteData1)
                    objReader.Close()
                End Using

                objFilestream.Dispose()
            End Using
        Catch ex As Exception
            ErrInfo = ex.Message
        End Try

        Return RetVal
    End Function
    ''' <summary>
    ''' Adds the bytes of TempFileData at the end of the file. FileMode.Append creates the file when
    ''' it does not exist. Errors are reported in ErrInfo instead of being raised.
    ''' </summary>
    Public Sub AppendBinaryFile(ByVal TempFileName As String, ByRef TempFileData As String, Optional ByRef ErrInfo As String = "")
        Try
            Using objFilestream As New FileStream(TempFileName, FileMode.Append)
                Using objReader As New BinaryWriter(objFilestream)
                    objReader.Write(General.StringToByteArray(TempFileData))
                    objReader.Close()
                End Using

                objFilestream.Dispose()
            End Using
        Catch ex As Exception
            ErrInfo = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' FileInfo.Length raises FileNotFoundException when the file does not exist.
    ''' </summary>
    Public Function GetFileLength(ByVal TempFileName As String) As Long
        Dim TempFileDB As System.IO.FileInfo = New System.IO.FileInfo(TempFileName)
        Return TempFileDB.Length
    End Function
    ''' <summary>
    ''' Sets the current thread's culture to en-US. ProcessConditionStatement calls it so that
    ''' late-bound comparisons read value text with "." as the decimal separator, and so that Format
    ''' writes the date separator as "/". The setting stays on the thread after the call returns.
    ''' </summary>
    Public Sub SetCulture()
        System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub
    ''' <summary>
    ''' Returns the 0-based index of the first item in TempList whose property TempPropertyName
    ''' equals TempValue, or -1 when none does. TempList is late-bound, so it needs only a Count and
    ''' a default indexer. Values are read with GetPropertyValue, so dotted and indexed property
    ''' paths also work here.
    ''' </summary>
    Public Function FindObjectIndexInObjectList(ByRef TempList As Object, ByVal TempPropertyName As String, ByVal TempValue As Object, Optional ByVal TempCaseSensitive As Boolean = True) As Integer
        Dim TempReturn As Integer = -1

        Dim TempValue2 As Object = Nothing
        Dim TempFound As Boolean = False
        Dim I As Integer = 0
        If TempCaseSensitive = True Then
            ' Equality is late-bound "=", so a numeric property and numeric text are compared as
            ' numbers. The loop stops at the first match.
            Do While I < TempList.Count And TempFound = False
                If GetPropertyValue(TempList(I), TempPropertyName) = TempValue Then
                    TempFound = True
                    TempReturn = I
                End If
                I = I + 1
            Loop
        Else
            ' In this branch TempValue must be a String, since ToLower is called on it. Each
            ' property value must not be Nothing, because GetType is called on it.
            TempValue = TempValue.ToLower
            Do While I < TempList.Count And TempFound = False
                TempValue2 = GetPropertyValue(TempList(I), TempPropertyName)
                ' A String value is compared directly. Any other value is walked as a collection
                ' of strings, and the item matches if any element equals the lowered value; e.g.
                ' {"Red","Blue"} matches "blue".
                If TempValue2.GetType().ToString().Equals("System.String") Then
                    If TempValue2.ToLower() = TempValue Then
                        TempFound = True
                        TempReturn = I
                    End If
                Else
                    For Each TempValue3 In TempValue2
                        If TempValue3.ToLower = TempValue Then
                            TempFound = True
                            TempReturn = I
                        End If
                    Next
                End If
                I = I + 1
            Loop
        End If
        Return TempReturn
    End Function
    ''' <summary>
    ''' Same search as FindObjectIndexInObjectList, but returns the matching item itself, or Nothing
    ''' when none matches. A property holding a List(Of String) matches when any of its elements
    ''' equals TempValue. Any other value is compared directly.
    ''' </summary>
    Public Function FindObjectInObjectList(ByRef TempList As Object, ByVal TempPropertyName As String, ByVal TempValue As Object, Optional ByVal TempCaseSensitive As Boolean = True) As Object
        Dim TempReturn As Object = Nothing

        Dim TempValue2 As Object = Nothing
        Dim TempFound As Boolean = False
        Dim I As Integer = 0
        Dim TempValue3 As String
        If TempCaseSensitive = True Then
            Do While I < TempList.Count And TempFound = False
                TempValue2 = GetPropertyValue(TempList(I), TempPropertyName)
                ' The list is recognised by its full type name, so only List(Of String) gets
                ' element-wise comparison. Other list types fall through to the direct comparison.
                If TempValue2.GetType().ToString().Equals("System.Collections.Generic.List`1[System.String]") Then
                    For Each TempValue3 In TempValue2
                        If TempValue3 = TempValue Then
                            TempFound = True
                            TempReturn = TempList(I)
                        End If
                    Next
                Else
                    If TempValue2 = TempValue Then
                        TempFound = True
                        TempReturn = TempList(I)
                    End If
                End If
                I = I + 1
            Loop
        Else
            ' TempValue must be a String here, and so must each non-list property value, since
            ' ToLower is called on both late-bound.
            TempValue = TempValue.ToLower
            Do While I < TempList.Count And TempFound = False
                TempValue2 = GetPropertyValue(TempList(I), TempPropertyName)
                If TempValue2.GetType().ToString().Equals("System.Collections.Generic.List`1[System.String]") Then
                    For Each TempValue3 In TempValue2
                        If TempValue3.ToLower = TempValue Then
                            TempFound = True
                            TempReturn = TempList(I)
                        End If
                    Next
                Else
                    If TempValue2.ToLower = TempValue Then
                        TempFound = True
                        TempReturn = TempList(I)
                    End If
                End If
                I = I + 1
            Loop
        End If
        Return TempReturn
    End Function
    ''' <summary>
    ''' Returns a new list in which each item starting with TempHeader has that prefix removed;
    ''' other items are copied unchanged, and TempList is not modified. With TempTrimFirst, the item
    ''' is trimmed before the test and stays trimmed: "  ID:42" with header "ID:" becomes "42".
    ''' Without it, "  ID:42" does not start with "ID:" and is copied as is.
    ''' </summary>
    Public Function CleanListHeader(ByRef TempList As List(Of String), ByVal TempHeader As String, Optional ByVal TempTrimFirst As Boolean = False) As Object
        Dim TempReturn As New List(Of String)
        Dim TempItem As String = ""
        Dim TempNewItem As String = ""
        If TempTrimFirst = True Then
            For Each TempItem In TempList
                If TempItem.Trim().StartsWith(TempHeader) Then
                    TempNewItem = TempItem
                    TempNewItem = TempNewItem.Trim()
                    TempNewItem = TempNewItem.Substring(TempHeader.Length)
                    TempReturn.Add(TempNewItem)
                Else
                    TempReturn.Add(TempItem)
                End If
            Next
        Else
            For Each TempItem In TempList
                If TempItem.StartsWith(TempHeader) Then
                    TempNewItem = TempItem
                    TempNewItem = TempNewItem.Substring(TempHeader.Length)
                    TempReturn.Add(TempNewItem)
                Else
                    TempReturn.Add(TempItem)
                End If
            Next
        End If
        Return TempReturn
    End Function
    ''' <summary>
    ''' Mirrors CleanListHeader for suffixes: an item ending with TempFooter loses it, so
    ''' "report.txt" with ".txt" becomes "report". With TempTrimFirst, the test runs on the trimmed
    ''' item and the result stays trimmed. Non-matching items keep their original spacing.
    ''' </summary>
    Public Function CleanListFooter(ByRef TempList As List(Of String), ByVal TempFooter As String, Optional ByVal TempTrimFirst As Boolean = False) As Object

        Dim TempReturn As New List(Of String)
        Dim TempItem As String = ""
        Dim TempNewItem As String = ""
        If TempTrimFirst = True Then
            For Each TempItem In TempList
                If TempItem.Trim().EndsWith(TempFooter) Then
                    TempNewItem = TempItem
                    TempNewItem = TempNewItem.Trim()
                    TempNewItem = TempNewItem.Substring(0, TempNewItem.Length - TempFooter.Length)
                    TempReturn.Add(TempNewItem)
                Else
                    TempReturn.Add(TempItem)
                End If
            Next
        Else
            For Each TempItem In TempList
                If TempItem.EndsWith(TempFooter) Then
                    TempNewItem = TempItem
                    TempNewItem = TempNewItem.Substring(0, TempItem.Length - TempFooter.Length)
                    TempReturn.Add(TempNewItem)
                Else
                    TempReturn.Add(TempItem)
                End If
            Next
        End If
        Return TempReturn
    End Function
    ''' <summary>
    ''' Returns the index of a matching item, or -1. The loop does not stop at a match, so with
    ''' duplicates the last index wins: a case-insensitive search for "b" in {"a","B","b"} gives 2.
    ''' Matching ignores case unless TempMatchCase is True.
    ''' </summary>
    Function FindItemInList(ByRef TempList As List(Of String), ByVal TempItem As String, Optional ByVal TempMatchCase As Boolean = False) As Integer
        Dim TempReturn As Integer = -1
        Dim I As Integer
        If TempMatchCase = True Then
            For I = 0 To TempList.Count - 1
                If TempList(I) = TempItem Then
                    TempReturn = I
                End If
            Next
        Else
            TempItem = LCase(TempItem)
            For I = 0 To TempList.Count - 1
                If LCase(TempList(I)) = TempItem Then
                    TempReturn = I
                End If
            Next
        End If
        Return TempReturn
    End Function
    ''' <summary>
    ''' Appends every source item to the destination in order, duplicates included, and leaves the
    ''' source unchanged. The two lists must be different objects, because adding to a List while
    ''' For Each walks it raises an exception.
    ''' </summary>
    Public Sub AddStringListToStringList(ByRef TempListSource As List(Of String), ByRef TempListDestination As List(Of String))
        Dim TempItem As Object
        For Each TempItem In TempListSource
            TempListDestination.Add(TempItem)
        Next
    End Sub
    ''' <summary>
    ''' Same as AddStringListToStringList for lists of Object; source and destination must also be
    ''' different lists here.
    ''' </summary>
    Public Sub AddListToList(ByRef TempListSource As List(Of Object), ByRef TempListDestination As List(Of Object))
        Dim TempItem As Object
        For Each TempItem In TempListSource
            TempListDestination.Add(TempItem)
        Next
    End Sub
    ''' <summary>
    ''' Appends each line of the file to TempList without clearing it, so existing items stay at the
    ''' front. Lines read before an error remain in the list, and the error message goes to ErrInfo.
    ''' </summary>
    Sub LoadListFromFile(ByVal FullPath As String, ByRef TempList As List(Of String), Optional ByRef ErrInfo As String = "")
        Try
            Dim TempReader As StreamReader
            TempReader = New StreamReader(FullPath)
            Do While TempReader.EndOfStream = False
                TempList.Add(TempReader.ReadLine)
            Loop
            TempReader.Close()
        Catch ex As Exception
            ErrInfo = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Writes each item as one line and replaces any existing file, since append is False. An error
    ''' such as a missing folder is reported in ErrInfo instead of being raised.
    ''' </summary>
    Sub SaveListToFile(ByVal TempFile As String, ByRef TempList As List(Of String), Optional ByRef ErrInfo As String = "")
        Try
            Dim TempWriter As StreamWriter
            Dim TempString As String
            TempWriter = New StreamWriter(TempFile, False)
            For Each TempString In TempList
                TempWriter.WriteLine(TempString)
            Next
            Call TempWriter.Close()
            TempWriter = Nothing
        Catch ex As Exception
            ErrInfo = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Parses the "[n]value" entries that EncodeMessage produces. Each round takes the number
    ''' between the first "[" and "]", reads that many characters after the "]", and drops them from
    ''' the front. Example "[3]abc[2]xy": "]" is at 3, so n = 3 and the value is "abc"; the rest is
    ''' Right(…, 11 - 6) = "[2]xy", which then gives "xy". Because the length is used, values may
    ''' contain brackets. Trailing text without "]" is ignored.
    ''' </summary>
    Function DecodeMessage(ByVal TempMessage As String) As List(Of String)
        Dim TempList As New List(Of String)
        Dim TempNumberStr As String
        Dim TempValue As String

        Do While Len(TempMessage) > 0 And InStr(TempMessage, "]") > 0
            ' Right drops only the first character, so each entry must start with exactly one "["
            ' before the number.
            TempNumberStr = Left(TempMessage, InStr(TempMessage, "]") - 1)
            TempNumberStr = Right(TempNumberStr, Len(TempNumberStr) - 1)

            TempValue = Mid(TempMessage, InStr(TempMessage, "]") + 1, Val(TempNumberStr))
            TempList.Add(TempValue)

            ' Removes the "]" position plus the value length from the front, which is exactly the
            ' entry just read.
            TempMessage = Right(TempMessage, Len(TempMessage) - (InStr(TempMessage, "]") + Val(TempNumberStr)))
        Loop


        Return TempList

    End Function
    ''' <summary>
    ''' Parses the same way as DecodeMessage and converts each value with Val. Val reads only "." as
    ''' the decimal separator and stops at the first character it cannot use, so "1.5" gives 1.5 but
    ''' "1,5" gives 1.
    ''' </summary>
    Function DecodeMessageSingle(ByVal TempMessage As String) As List(Of Single)
        Dim TempList As New List(Of Single)
        Dim TempNumberStr As String
        Dim TempValue As String

        Do While Len(TempMessage) > 0 And InStr(TempMessage, "]") > 0
            TempNumberStr = Left(TempMessage, InStr(TempMessage, "]") - 1)
            TempNumberStr = Right(TempNumberStr, Len(TempNumberStr) - 1)

            TempValue = Mid(TempMessage, InStr(TempMessage, "]") + 1, Val(TempNumberStr))
            TempList.Add(Val(TempValue))

            TempMessage = Right(TempMessage, Len(TempMessage) - (InStr(TempMessage, "]") + Val(TempNumberStr)))
        Loop


        Return TempList

    End Function
    Function DecodeMessageBoolean(ByVal TempMessage As String) As List(Of Boolean)
        Dim TempList As New List(Of Boolean)
        Dim TempNumberStr As String
        Dim TempValue As String

        Do While Len(TempMessage) > 0 And InStr(TempMessage, "]") > 0
            TempNumberStr = Left(TempMessage, InStr(TempMessage, "]") - 1)
            TempNumberStr = Right(TempNumberStr, Len(TempNumberStr) - 1)

            TempValue = Mid(TempMessage, InStr(TempMessage, "]") + 1, Val(TempNumberStr))
            ' Unary minus first turns the text into a number. "1" gives -1, which CBool makes
            ' True, and "0" gives False, matching what the Boolean EncodeMessage writes.
            TempList.Add(CBool(-TempValue))

            TempMessage = Right(TempMessage, Len(TempMessage) - (InStr(TempMessage, "]") + Val(TempNumberStr)))
        Loop


        Return TempList

    End Function
    ''' <summary>
    ''' Val returns a Double, which is converted to Integer on Add. Fractions are rounded, and
    ''' values outside the Integer range raise an overflow exception.
    ''' </summary>
    Function DecodeMessageInteger(ByVal TempMessage As String) As List(Of Integer)
        Dim TempList As New List(Of Integer)
        Dim TempNumberStr As String
        Dim TempValue As String

        Do While Len(TempMessage) > 0 And InStr(TempMessage, "]") > 0
            TempNumberStr = Left(TempMessage, InStr(TempMessage, "]") - 1)
            TempNumberStr = Right(TempNumberStr, Len(TempNumberStr) - 1)

            TempValue = Mid(TempMessage, InStr(TempMessage, "]") + 1, Val(TempNumberStr))
            TempList.Add(Val(TempValue))

            TempMessage = Right(TempMessage, Len(TempMessage) - (InStr(TempMessage, "]") + Val(TempNumberStr)))
        Loop


        Return TempList

    End Function
    ''' <summary>
    ''' Val goes through a Double, which holds integers exactly only up to 2^53, so larger Long
    ''' values may come back changed.
    ''' </summary>
    Function DecodeMessageLong(ByVal TempMessage As String) As List(Of Long)
        Dim TempList As New List(Of Long)
        Dim TempNumberStr As String
        Dim TempValue As String

        Do While Len(TempMessage) > 0 And InStr(TempMessage, "]") > 0
            TempNumberStr = Left(TempMessage, InStr(TempMessage, "]") - 1)
            TempNumberStr = Right(TempNumberStr, Len(TempNumberStr) - 1)

            TempValue = Mid(TempMessage, InStr(TempMessage, "]") + 1, Val(TempNumberStr))
            TempList.Add(Val(TempValue))

            TempMessage = Right(TempMessage, Len(TempMessage) - (InStr(TempMessage, "]") + Val(TempNumberStr)))
        Loop


        Return TempList

    End Function
    ''' <summary>
    ''' Each Double from Val is converted to UInteger, so negative text raises an overflow
    ''' exception.
    ''' </summary>
    Function DecodeMessageUint32(ByVal TempMessage As String) As List(Of UInteger)
        Dim TempList As New List(Of UInteger)
        Dim TempNumberStr As String
        Dim TempValue As String

        Do While Len(TempMessage) > 0 And InStr(TempMessage, "]") > 0
            TempNumberStr = Left(TempMessage, InStr(TempMessage, "]") - 1)
            TempNumberStr = Right(TempNumberStr, Len(TempNumberStr) - 1)

            TempValue = Mid(TempMessage, InStr(TempMessage, "]") + 1, Val(TempNumberStr))
            TempList.Add(Val(TempValue))

            TempMessage = Right(TempMessage, Len(TempMessage) - (InStr(TempMessage, "]") + Val(TempNumberStr)))
        Loop


        Return TempList

    End Function
    ''' <summary>
    ''' As in DecodeMessageLong, values above 2^53 pass through a Double and may not be exact.
    ''' </summary>
    Function DecodeMessageUint64(ByVal TempMessage As String) As List(Of ULong)
        Dim TempList As New List(Of ULong)
        Dim TempNumberStr As String
        Dim TempValue As String

        Do While Len(TempMessage) > 0 And InStr(TempMessage, "]") > 0
            TempNumberStr = Left(TempMessage, InStr(TempMessage, "]") - 1)
            TempNumberStr = Right(TempNumberStr, Len(TempNumberStr) - 1)

            TempValue = Mid(TempMessage, InStr(TempMessage, "]") + 1, Val(TempNumberStr))
            TempList.Add(Val(TempValue))

            TempMessage = Right(TempMessage, Len(TempMessage) - (InStr(TempMessage, "]") + Val(TempNumberStr)))
        Loop


        Return TempList

    End Function
    ''' <summary>
    ''' Builds the "[length]value" format that DecodeMessage reads; e.g. {"abc","xy"} gives
    ''' "[3]abc[2]xy". An empty list gives "". No return type is declared, so the result is typed
    ''' Object.
    ''' </summary>
    Function EncodeMessage(ByVal TempValues As List(Of String))
        Dim TempVariable1 As String
        Dim TempMessage As String = ""

        For Each TempVariable1 In TempValues
            TempMessage = TempMessage & "[" & Format(Len(TempVariable1), "") & "]" & TempVariable1
        Next

        Return TempMessage
    End Function
    ''' <summary>
    ''' Each Single is converted to String when assigned to TempVariable1, using the current
    ''' culture. DecodeMessageSingle reads with Val, which accepts only "." as the decimal
    ''' separator, so a round trip needs a culture such as the en-US that SetCulture sets.
    ''' </summary>
    Function EncodeMessage(ByVal TempValues As List(Of Single))
        Dim TempVariable1 As String
        Dim TempMessage As String = ""
        For Each TempVariable1 In TempValues
            TempMessage = TempMessage & "[" & Format(Len(TempVariable1.ToString), "") & "]" & TempVariable1.ToString
        Next

        Return TempMessage
    End Function
    ''' <summary>
    ''' Each Boolean is written as "[1]1" or "[1]0". TempVariable1 receives "True" or "False", which
    ''' CBool reads back.
    ''' </summary>
    Function EncodeMessage(ByVal TempValues As List(Of Boolean))
        Dim TempVariable1 As String
        Dim TempMessage As String = ""
        For Each TempVariable1 In TempValues
            If CBool(TempVariable1) Then
                TempMessage = TempMessage & "[1]1"
            Else
                TempMessage = TempMessage & "[1]0"
            End If
        Next

        Return TempMessage
    End Function
    ''' <summary>
    ''' The integer overloads all write the value's text with its length; e.g. {42, -7} gives
    ''' "[2]42[2]-7", and DecodeMessageInteger reads it back.
    ''' </summary>
    Function EncodeMessage(ByVal TempValues As List(Of Integer))
        Dim TempVariable1 As String
        Dim TempMessage As String = ""

        For Each TempVariable1 In TempValues
            TempMessage = TempMessage & "[" & Format(Len(TempVariable1.ToString), "") & "]" & TempVariable1.ToString
        Next

        Return TempMessage
    End Function
    Function EncodeMessage(ByVal TempValues As List(Of Long))
        Dim TempVariable1 As String
        Dim TempMessage As String = ""

        For Each TempVariable1 In TempValues
            TempMessage = TempMessage & "[" & Format(Len(TempVariable1.ToString), "") & "]" & TempVariable1.ToString
        Next

        Return TempMessage
    End Function
    Function EncodeMessage(ByVal TempValues As List(Of UInteger))
        Dim TempVariable1 As String
        Dim TempMessage As String = ""

        For Each TempVariable1 In TempValues
            TempMessage = TempMessage & "[" & Format(Len(TempVariable1.ToString), "") & "]" & TempVariable1.ToString
        Next

        Return TempMessage
    End Function
    Function EncodeMessage(ByVal TempValues As List(Of ULong))
        Dim TempVariable1 As String
        Dim TempMessage As String = ""

        For Each TempVariable1 In TempValues
            TempMessage = TempMessage & "[" & Format(Len(TempVariable1.ToString), "") & "]" & TempVariable1.ToString
        Next

        Return TempMessage
    End Function
    ''' <summary>
    ''' Sorts the list in place and removes duplicates. The items become keys of a non-generic
    ''' SortedList, which orders them with the default comparer of the current culture, and a key
    ''' already present is skipped. Example: {"b","a","b"} becomes {"a","b"}. A Nothing item raises
    ''' an exception, since SortedList keys cannot be null.
    ''' </summary>
    Public Sub SortListOfString(ByRef TempListOfString As List(Of String))
        Dim TempStringValue As String
        Dim TempResult As New SortedList()

        For Each TempStringValue In TempListOfString
            If Not TempResult.ContainsKey(TempStringValue) Then TempResult.Add(TempStringValue, TempStringValue)
        Next

        TempListOfString.Clear()

        For Each TempStringValue In (TempResult.Values)
            TempListOfString.Add(TempStringValue)
        Next
    End Sub
    ''' <summary>
    ''' Copies the array's items into a new list in array order; the array is passed ByRef but not
    ''' changed.
    ''' </summary>
    Function GetListFromStringArray(ByRef TempArray() As String) As List(Of String)
        Dim TempReturn As New List(Of String)
        Dim TempValue As Object

        For Each TempValue In TempArray
            TempReturn.Add(TempValue)
        Next

        Return TempReturn
    End Function
    ''' <summary>
    ''' TempListBox is late-bound, so any control with Items.Clear, Items.Add and SelectedIndex
    ''' works. The existing items are removed first. The first item is selected only when requested
    ''' and only if the list is not empty.
    ''' </summary>
    Public Sub FillListBoxWithList(ByRef TempList As List(Of String), ByRef TempListBox As Object, Optional ByVal TempSelectFirstItem As Boolean = False)
        Dim Item As String
        TempListBox.Items.Clear()
        For Each Item In TempList
            TempListBox.Items.Add(Item)
        Next
        If TempListBox.Items.Count > 0 Then
            If TempSelectFirstItem = True Then
                TempListBox.SelectedIndex = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selects TempIndex, stepping back once when it is past the last item. After removing the last
    ''' of five items, index 4 on the four that remain selects 3. Only one step is taken, so an
    ''' index two or more past the end is passed on unchanged. On an empty list, index 0 becomes -1,
    ''' which clears the selection.
    ''' </summary>
    Sub ListSetIndex(ByRef TempListBox As Object, ByVal TempIndex As Integer)
        If TempIndex > TempListBox.Items.Count - 1 Then
            TempIndex = TempIndex - 1
        End If
        TempListBox.SelectedIndex = TempIndex
    End Sub
    ''' <summary>
    ''' Euclidean distance: ^ works in Double and Math.Sqrt returns a Double, which is narrowed to
    ''' Single. Example: (0,0) to (3,4) gives 5.
    ''' </summary>
    Function Distance(ByVal TempX1 As Single, ByVal TempY1 As Single, ByVal TempX2 As Single, ByVal TempY2 As Single) As Single
        Distance = Math.Sqrt(((TempX2 - TempX1) ^ 2) +
                       ((TempY2 - TempY1) ^ 2))
    End Function
    ''' <summary>
    ''' Multiplies by 2.54 in Double and converts back to Decimal, so 10 inches gives 25.4.
    ''' </summary>
    Function ConvertInchesToCM(ByVal TempInches As Decimal) As Decimal
        Dim TempCM As Decimal = CDec(CDbl(TempInches) * 2.54)
        Return TempCM
    End Function
    ''' <summary>
    ''' Multiplies by 0.4536 in Double, so 10 lbs gives 4.536.
    ''' </summary>
    Function ConvertLbsToKgs(ByVal TempLbs As Decimal) As Decimal
        Dim TempKgs As Decimal = CDec(CDbl(TempLbs) * 0.4536)
        Return TempKgs
    End Function
    ''' <summary>
    ''' Resolves the host name through DNS and returns the text of the last address in the list. The
    ''' family check has an empty body, so IPv4 and IPv6 entries are treated the same, and each one
    ''' overwrites tempstring. A failed lookup or an empty list returns "".
    ''' </summary>
    Function GetIPAddress(ByVal server As String) As String
        Try
            Dim ByteString As New ASCIIEncoding()
            Dim address As System.Net.IPAddress
            Dim entry As System.Net.IPHostEntry
            Dim tempstring As String
            tempstring = ""
            entry = System.Net.Dns.GetHostEntry(server)
            For Each address In entry.AddressList
                If address.AddressFamily.ToString() = System.Net.Sockets.ProtocolFamily.InterNetworkV6.ToString() Then
                End If
                tempstring = address.ToString()
            Next
            Return tempstring
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Accepts the text only if it has exactly four dot-separated parts, each made only of digits
    ''' with a value no greater than 255. "1.2.3" fails on the part count, and a part of 256 fails
    ''' on range. An empty part passes both checks, since IsStringNumbers returns True for "" and
    ''' Val("") is 0.
    ''' </summary>
    Function IsIPValid(ByVal TempIP As String) As Boolean
        Dim RetVal As Boolean = True
        Dim TempValues() As String = TempIP.Split(".")
        Dim I As Integer
        If TempValues.GetUpperBound(0) = 3 Then
            For I = 0 To 3
                If Not IsStringNumbers(TempValues(I)) OrElse Val(TempValues(I)) > 255 Then RetVal = False
            Next

        Else
            RetVal = False
        End If

        Return RetVal
    End Function

    ''' <summary>
    ''' Makes a new instance of the same type with Activator.CreateInstance, which needs a public
    ''' parameterless constructor. It then copies each readable property through GetPropertyValue
    ''' and SetPropertyValue. Read-only properties keep their default values, because
    ''' SetPropertyValue ignores them.
    ''' </summary>
    Function GetClone(ByRef TempSource As Object) As Object

        Dim TempReturn As Object = Nothing

        TempReturn = Activator.CreateInstance(TempSource.GetType)

        Dim TempProperties As New List(Of String)

        TempProperties = GetProperties(TempSource)

        Dim TempPropertyName As String
        Dim TempSourceValue As Object = Nothing

        Dim TempError As Boolean = False

        For Each TempPropertyName In TempProperties
            ' Properties named Name, DialogResult, Parent, TabIndex or WindowTarget are never
            ' copied.
            If TempPropertyName <> "Name" And TempPropertyName <> "DialogResult" And TempPropertyName <> "Parent" And TempPropertyName <> "TabIndex" And TempPropertyName <> "WindowTarget" Then

                ' TempError comes back False only when the property was actually read, so values
                ' that failed to read are not written as Nothing.
                TempSourceValue = GetPropertyValue(TempSource, TempPropertyName, TempError)
                If TempError = False Then
                    SetPropertyValue(TempReturn, TempPropertyName, TempSourceValue)
                End If
            End If
        Next

        Return TempReturn

    End Function
    ''' <summary>
    ''' Finds TempObject by reference identity (Is), not by equality. It returns the object's
    ''' 1-based position in the VB Collection, or -1 when absent, and stops at the first hit.
    ''' </summary>
    Public Function FindObjectInCollection(ByRef TempCollection As Microsoft.VisualBasic.Collection, ByRef TempObject As Object) As Integer
        Dim TempIndex As Integer = -1
        Dim I As Integer = 1
        Do While TempIndex = -1 And I <= TempCollection.Count
            If TempCollection.Item(I) Is TempObject Then
                TempIndex = I
            Else
            End If
            I = I + 1
        Loop
        Return TempIndex
    End Function
    ''' <summary>
    ''' True when the last TempCharacter lies strictly between the first and last occurrence of
    ''' TempCharacters. GetPropertyValue uses this to tell a dot inside a quoted key from a path
    ''' dot. In Items("a.b") the last "." is at 8, between quotes at 6 and 10, so the result is
    ''' True. In List("a").x the last dot comes after the closing quote, so the result is False. If
    ''' TempCharacters is absent, the result is False.
    ''' </summary>
    Public Function IsCharacterBetweenCharacters(ByVal TempString As String, ByVal TempCharacter As String, ByVal TempCharacters As String) As Boolean
        Dim TempReturn As Boolean = False
        Dim LastIndex1 As Integer = -1

        Dim IndexFirst As Integer = -1
        Dim IndexLast As Integer = -1

        LastIndex1 = TempString.LastIndexOf(TempCharacter)
        IndexFirst = TempString.IndexOf(TempCharacters)
        IndexLast = TempString.LastIndexOf(TempCharacters)

        If LastIndex1 > IndexFirst And LastIndex1 < IndexLast Then
            TempReturn = True
        End If
        Return TempReturn
    End Function
    ''' <summary>
    ''' Reads a value from TempObject by a property path, resolving it recursively. "A.B" reads B on
    ''' what A returns, and projects B over every item when A is a non-empty collection. "List(2)"
    ''' or List("key") picks an item of a list property, and List(Prop = "x") finds the item whose
    ''' Prop equals x. A plain name is read by reflection. TempError becomes False only when a plain
    ''' property is read successfully; the path forms leave it True.
    ''' </summary>
    Public Function GetPropertyValue(ByRef TempObject As Object, ByVal TempPropertyName As String, Optional ByRef TempError As Boolean = False, Optional ByVal TempFallBackToZero As Boolean = False) As Object
        'Returns the Property Value from an Object property 
        Dim PropInf As Reflection.PropertyInfo   'declares PropInf to be a Reflection Property

        Dim TempPropertyValue As Object = Nothing

        TempError = True
        ' The path is split at its last dot, so "A.B.C" reads "A.B" first and then C on that
        ' result. A dot inside quotes, as in Items("a.b"), is not treated as a separator.
        If TempPropertyName.Contains(".") And Not IsCharacterBetweenCharacters(TempPropertyName, ".", """") Then
            Dim TempList As Object = Nothing
            TempList = GetPropertyValue(TempObject, TempPropertyName.Substring(0, TempPropertyName.LastIndexOf(".")))
            ' A value with no Count property gives Nothing here, which does not compare greater
            ' than 0. The else branch then reads the last part on that value directly.
            If GetPropertyValue(TempList, "Count") > 0 Then
                ' For a non-empty collection, "X.Count" returns its count. For an empty List, the
                ' else branch asks the List itself for Count, which the empty-List check further
                ' down refuses, so the result is Nothing rather than 0.
                If TempPropertyName.Substring(TempPropertyName.LastIndexOf(".") + 1) = "Count" Then
                    TempPropertyValue = GetPropertyValue(TempList, TempPropertyName.Substring(TempPropertyName.LastIndexOf(".") + 1))
                Else
                    Dim TempReturn As New List(Of Object)
                    Dim TempItem As Object = Nothing
                    ' For "Orders.Total" with three orders, this builds a List(Of Object) of the
                    ' three Total values in collection order.
                    For Each TempItem In TempList
                        TempReturn.Add(GetPropertyValue(TempItem, TempPropertyName.Substring(TempPropertyName.LastIndexOf(".") + 1)))
                    Next
                    TempPropertyValue = TempReturn
                End If
            Else

                ' For an empty collection, the last part is read on the collection object itself
                ' rather than on its items, so an item property such as Total gives Nothing.
                If Not IsNothing(TempList) Then
                    TempPropertyValue = GetPropertyValue(TempList, TempPropertyName.Substring(TempPropertyName.LastIndexOf(".") + 1))
                End If
            End If

        Else
            If Not IsNothing(TempObject) Then
                ' Index syntax: the text before "(" names the list property that is read from
                ' TempObject.
                If TempPropertyName.Contains("(") Then     'means a pair of Parentheses 

                    Dim TempValuesToFind As Object = Nothing
                    Dim TempObjectList As Object = Nothing
                    Dim TempObjectListName As String = ""
                    Dim TempTotal As Object = Nothing
                    Dim TempObjectProperty As String = ""

                    TempObjectListName = TempPropertyName.Substring(0, TempPropertyName.IndexOf("("))
                    If TempPropertyName.Contains("""") Then     'means a pair of double quote 
                        Dim TempText As String = ""
                        ' With quotes, the key is the text between the first and last double
                        ' quote, so Rates("USD") gives USD.
                        TempText = GetStringBetweenCharacter(TempPropertyName, """")
                        TempValuesToFind = TempText
                    Else
                        Dim TempIndex As Long = -1
                        ' Without quotes, the index is Val of the text between "(" and the last
                        ' ")", so Items(2) gives 2.
                        TempIndex = Val(GetStringBetweenCharacter(TempPropertyName, "(", ")"))
                        TempValuesToFind = TempIndex
                    End If

                    If TempPropertyName.Contains("=") Then
                        ' With "=", the item property is the trimmed text between "(" and the last
                        ' "=". For example, Rates(Code = "USD") searches for the item whose Code
                        ' is USD.
                        TempObjectProperty = Trim(GetStringBetweenCharacter(TempPropertyName, "(", "="))
                    End If

                    TempObjectList = GetPropertyValue(TempObject, TempObjectListName)

                    If TempObjectProperty = "" Then
                        ' A string key is looked up through the list's own Contains and default
                        ' indexer, so the list must support string keys.
                        If TempValuesToFind.GetType().ToString().Equals("System.String") Then
                            If TempObjectList.Contains(TempValuesToFind) Then
                                TempTotal = TempObjectList(TempValuesToFind)

                                ' With TempFallBackToZero, an empty result is replaced by the
                                ' list's First item. Nothing also equals "" in this late-bound
                                ' comparison, so a missing result is replaced too.
                                If TempFallBackToZero Then
                                    If TempTotal = "" Then
                                        TempTotal = TempObjectList.First
                                    End If
                                End If
                            Else
                                If TempFallBackToZero Then
                                    If TempTotal = "" Then
                                        TempTotal = TempObjectList.First
                                    End If
                                End If
                            End If
                        ElseIf TempValuesToFind <= TempObjectList.Count - 1 Then
                            TempTotal = TempObjectList(TempValuesToFind)
                            If TempFallBackToZero Then
                                If TempTotal = "" Then
                                    TempTotal = TempObjectList(0)
                                End If
                            End If
                        Else
                            If TempFallBackToZero Then
                                If TempTotal = "" Then
                                    TempTotal = TempObjectList(0)
                                End If
                            End If
                        End If
                    Else
                        ' Every item is checked and the loop does not stop, so when several items
                        ' match, the last one is returned. Matching is case-insensitive on the
                        ' text form, and an item property holding a List matches if any of its
                        ' elements does.
                        For Each TempObjectItem In TempObjectList
                            Dim TempItemPropertyValue As Object = Nothing
                            TempItemPropertyValue = GetPropertyValue(TempObjectItem, TempObjectProperty)
                            If TempItemPropertyValue.GetType.ToString.StartsWith("System.Collections.Generic.List`1[") Then
                                For Each TempItem In TempItemPropertyValue
                                    If TempItem.ToString().ToLower() = TempValuesToFind.ToString.ToLower Then
                                        TempTotal = TempObjectItem
                                    End If
                                Next
                            ElseIf TempItemPropertyValue.ToString().ToLower() = TempValuesToFind.ToString.ToLower Then
                                TempTotal = TempObjectItem
                            End If
                        Next
                    End If

                    TempPropertyValue = TempTotal
                Else
                    ' GetProperty looks up a public property by its exact, case-sensitive name. An
                    ' unknown name gives Nothing, so the result stays Nothing.
                    PropInf = TempObject.GetType().GetProperty(TempPropertyName)  'gets the Property (and the values in the Property for each object in the Collection 

                    If IsNothing(PropInf) = False Then 'and if it actually points to something 
                        If PropInf.CanRead Then  'and it can be read (not write only)
                            Dim TempProceed As Boolean = True
                            ' When the object's type is a List(Of T) and the list is empty, none
                            ' of its properties is read, including Count, and Nothing is returned.
                            If PropInf.ReflectedType.Name = "List`1" Then
                                If TempObject.Count = 0 Then
                                    TempProceed = False
                                End If
                            End If
                            If TempProceed = True Then
                                TempPropertyValue = PropInf.GetValue(TempObject, Nothing)   'gets the values of the Property for each object in the Collection 
                                TempError = False
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Return TempPropertyValue
    End Function
    ''' <summary>
    ''' For one object, or for each item of a collection, builds a VB Collection of the named
    ''' property values, keyed by property name. An object with a Count property is treated as a
    ''' collection and gives a List(Of Collection); any other object gives a single Collection. When
    ''' TempValueName is set, only objects whose TempValueName value (after CInt) is in
    ''' TempValuesToFind are kept, and TempValuesToFind must not be Nothing.
    ''' </summary>
    Public Function GetPropertiesValuesFromObject(ByRef TempObject As Object, ByRef TempProperties As Object, Optional ByVal TempValuesToFind As List(Of Integer) = Nothing, Optional ByVal TempValueName As String = "") As Object
        Dim TempReturn As Object = Nothing

        Dim TempCollectionValues As Microsoft.VisualBasic.Collection
        Dim TempItem As Object
        Dim TempPropertyName As String
        If TempValueName <> "" Then
            If GetProperties(TempObject).Contains("Count") Then
                TempReturn = New List(Of Microsoft.VisualBasic.Collection)

                For Each TempItem In TempObject
                    If TempValuesToFind.Contains(CInt(General.GetPropertyValue(TempItem, TempValueName))) Then
                        TempCollectionValues = New Microsoft.VisualBasic.Collection()
                        For Each TempPropertyName In TempProperties
                            ' Collection keys must be unique and VB Collection keys ignore case,
                            ' so two names differing only in case raise an exception.
                            TempCollectionValues.Add(General.GetPropertyValue(TempItem, TempPropertyName), TempPropertyName)
                        Next
                        TempReturn.Add(TempCollectionValues)
                    End If
                Next
            Else
                TempReturn = Nothing
                TempCollectionValues = New Microsoft.VisualBasic.Collection()
                ' A single object that does not match still returns an empty Collection, not
                ' Nothing.
                If TempValuesToFind.Contains(CInt(General.GetPropertyValue(TempObject, TempValueName))) Then
                    For Each TempPropertyName In TempProperties
                        TempCollectionValues.Add(General.GetPropertyValue(TempObject, TempPropertyName), TempPropertyName)
                    Next
                End If
                TempReturn = TempCollectionValues
            End If
        Else
            If GetProperties(TempObject).Contains("Count") Then
                TempReturn = New List(Of Microsoft.VisualBasic.Collection)

                For Each TempItem In TempObject
                    TempCollectionValues = New Microsoft.VisualBasic.Collection()
                    For Each TempPropertyName In TempProperties
                        TempCollectionValues.Add(General.GetPropertyValue(TempItem, TempPropertyName), TempPropertyName)
                    Next
                    TempReturn.Add(TempCollectionValues)
                Next
            Else
                TempReturn = Nothing
                TempCollectionValues = New Microsoft.VisualBasic.Collection()
                For Each TempPropertyName In TempProperties
                    TempCollectionValues.Add(General.GetPropertyValue(TempObject, TempPropertyName), TempPropertyName)
                Next
                TempReturn = TempCollectionValues
            End If
        End If
        Return TempReturn
    End Function
    ''' <summary>
    ''' Lists the names of every readable public property of the object's runtime type, in the order
    ''' reflection returns them. Indexed properties are included too.
    ''' </summary>
    Public Function GetProperties(ByRef TempObject As Object) As List(Of String)
        'Returns an string list of the properties of an object 

        Dim c As New List(Of String)
        For Each p As Reflection.PropertyInfo In TempObject.GetType().GetProperties
            'Sets up p to be a PropertyInfo for each property in List 
            If p.CanRead = True Then
                c.Add(p.Name)   'adds the name of each property to the values List
            End If
        Next
        Return c
    End Function
    ''' <summary>
    ''' Writes a value by reflection when the property exists and is writable; unknown or read-only
    ''' names are ignored silently. PropertyInfo.SetValue does not convert types, so a String given
    ''' for an Integer property fails, and the failure is shown in a message box instead of being
    ''' raised.
    ''' </summary>
    Public Sub SetPropertyValue(ByRef TempObject As Object, ByVal TempPropertyName As String, ByRef TempValue As Object)
        'Usage:E.g  SetPropertyValue (CL.MyForm,"Text","Hello")
        Dim PropInf As Reflection.PropertyInfo   'declares PropInf to be a Reflection Property
        PropInf = TempObject.GetType().GetProperty(TempPropertyName)
        If IsNothing(PropInf) = False Then
            If PropInf.CanWrite = True Then
                Try
                    PropInf.SetValue(TempObject, TempValue, Nothing)
                Catch ex As Exception
                    MsgBox("GeneralClass.SetPropertyValue error: " & ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Serializes the object graph with BinaryFormatter and returns the bytes as code-page-1252
    ''' text, one character per byte, so the result can be stored as a string and passed to
    ''' DeSerialize. Every type in the graph must be marked serializable, or BinaryFormatter raises
    ''' an exception.
    ''' </summary>
    Public Function Serialize(ByRef TempObject As Object) As String
        Dim RetVal As String = ""

        Dim bFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Using ms As New MemoryStream()
            bFormatter.Serialize(ms, TempObject)
            RetVal = CodePage1252.GetString(ms.ToArray)
        End Using

        Return RetVal
    End Function
    ''' <summary>
    ''' Reverses Serialize: the text goes back to bytes through the same code page, and
    ''' BinaryFormatter rebuilds the object. Text that Serialize did not produce raises an
    ''' exception.
    ''' </summary>
    Public Function DeSerialize(ByRef TempObjectData As String) As Object
        Dim RetVal As Object = Nothing
        Dim bFormatter As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter

        ' The array allocated here is replaced by the one GetBytes returns.
        Dim TempObjectData1(TempObjectData.Length) As Byte

        TempObjectData1 = CodePage1252.GetBytes(TempObjectData)

        bFormatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Using ms As New MemoryStream(TempObjectData1)
            RetVal = bFormatter.Deserialize(ms)
        End Using

        Return RetVal
    End Function

    ''' <summary>
    ''' Returns the items of TempObjectsToProcess that satisfy a text condition such as "Price &gt;
    ''' 10 [AND] Name == pen". Items come back in their original order, with duplicates removed.
    ''' </summary>
    Public Function GetObjectsByCondition(ByRef TempObjectsToProcess As Object, ByVal TempCondition As String) As List(Of Object)
        Dim TempReturn As New List(Of Object)
        TempReturn = ProcessConditionStatement(TempObjectsToProcess, TempCondition)

        Return TempReturn
    End Function
    ''' <summary>
    ''' Splits the condition at the first " [AND] ", or failing that at the first " [OR] ", and
    ''' recurses on both halves. Because [AND] is checked first, "A [OR] B [AND] C" means (A or B)
    ''' and C, while "A [AND] B [OR] C" means A and (B or C). AND keeps left-side items that are
    ''' also in the right result; OR appends right-side items not yet present. Membership uses
    ''' List.Contains, so it depends on each item's Equals.
    ''' </summary>
    Private Function ProcessConditionStatement(ByRef TempObjectsToProcess As Object, ByVal TempCondition As String) As List(Of Object)
        ' The culture is fixed before any comparison so that value text is read the same way on
        ' every machine.
        SetCulture()
        Dim TempReturn As New List(Of Object)

        If TempCondition.Contains(" [AND] ") Then
            Dim TempCondition1 As String
            Dim TempCondition2 As String
            Dim TempList1 As List(Of Object)
            Dim TempList2 As List(Of Object)

            TempCondition1 = TempCondition.Substring(0, TempCondition.IndexOf(" [AND] "))
            TempCondition2 = TempCondition.Substring(TempCondition.IndexOf(" [AND] ") + " [AND] ".Length)

            TempList1 = Nothing
            TempList2 = Nothing
            TempList1 = ProcessConditionStatement(TempObjectsToProcess, TempCondition1)
            TempList2 = ProcessConditionStatement(TempObjectsToProcess, TempCondition2)

            Dim TempObject As Object
            For Each TempObject In TempList1
                If TempList2.Contains(TempObject) Then
                    If Not TempReturn.Contains(TempObject) Then
                        TempReturn.Add(TempObject)
                    End If
                End If
            Next
        ElseIf TempCondition.Contains(" [OR] ") Then
            Dim TempCondition1 As String
            Dim TempCondition2 As String
            Dim TempList1 As List(Of Object)
            Dim TempList2 As List(Of Object)

            TempCondition1 = TempCondition.Substring(0, TempCondition.IndexOf(" [OR] "))
            TempCondition2 = TempCondition.Substring(TempCondition.IndexOf(" [OR] ") + " [OR] ".Length)

            TempList1 = Nothing
            TempList2 = Nothing
            TempList1 = ProcessConditionStatement(TempObjectsToProcess, TempCondition1)
            TempList2 = ProcessConditionStatement(TempObjectsToProcess, TempCondition2)

            Dim TempObject As Object
            For Each TempObject In TempList1
                If Not TempReturn.Contains(TempObject) Then
                    TempReturn.Add(TempObject)
                End If
            Next
            For Each TempObject In TempList2
                If Not TempReturn.Contains(TempObject) Then
                    TempReturn.Add(TempObject)
                End If
            Next

        Else
            TempReturn = ProcessCondition(TempObjectsToProcess, TempCondition)
        End If


        Return TempReturn
    End Function
    ''' <summary>
    ''' Chooses the operator by the first test that matches, in the order " &gt; ", " = ", " &lt; ",
    ''' " == ", " &lt;&gt; ", " != ". A condition with none of them returns an empty list. Since "
    ''' &gt; " is checked first, "Note = a &gt; b" becomes a greater-than test on a property named
    ''' "Note = a".
    ''' </summary>
    Private Function ProcessCondition(ByRef TempObjectsToProcess As Object, ByVal TempCondition As String) As List(Of Object)
        Dim TempReturn As New List(Of Object)

        If TempCondition.Contains(" > ") Then
            ProcessConditionGreaterThan(TempObjectsToProcess, TempCondition, TempReturn)
        ElseIf TempCondition.Contains(" = ") Then
            ProcessConditionEquals(TempObjectsToProcess, TempCondition, TempReturn)
        ElseIf TempCondition.Contains(" < ") Then
            ProcessConditionSmallerThan(TempObjectsToProcess, TempCondition, TempReturn)
        ElseIf TempCondition.Contains(" == ") Then
            ProcessConditionContains(TempObjectsToProcess, TempCondition, TempReturn)
        ElseIf TempCondition.Contains(" <> ") Then
            ProcessConditionDifferent(TempObjectsToProcess, TempCondition, TempReturn)
        ElseIf TempCondition.Contains(" != ") Then
            ProcessConditionDoesNotContain(TempObjectsToProcess, TempCondition, TempReturn)
        End If
        Return TempReturn
    End Function

    ''' <summary>
    ''' The property path is the text left of the first " &gt; ", and the value is the text to its
    ''' right, kept as a String. The late-bound "&gt;" converts that text to a number when the
    ''' property is numeric, so "Price &gt; 10" keeps an item with Price 12.5. A Nothing property
    ''' excludes the item; a list property keeps it when any element is greater.
    ''' </summary>
    Private Sub ProcessConditionGreaterThan(ByRef TempObjectsToProcess As Object, ByVal TempCondition As String, ByRef TempReturn As List(Of Object))
        Dim TempPropertyName As String = ""
        Dim TempPropertyValue As Object = Nothing
        TempPropertyName = TempCondition.Substring(0, TempCondition.IndexOf(" > "))
        TempPropertyValue = TempCondition.Substring(TempCondition.IndexOf(" > ") + 3)

        For Each TempObject In TempObjectsToProcess
            Dim TempProperty As Object
            TempProperty = GetPropertyValue(TempObject, TempPropertyName)
            If Not IsNothing(TempProperty) Then
                If TempProperty.GetType().ToString().StartsWith("System.Collections.Generic.List`1") Then
                    For Each TempItem As Object In TempProperty
                        If (TempItem > TempPropertyValue) Then
                            If TempReturn.Contains(TempObject) = False Then
                                TempReturn.Add(TempObject)
                            End If
                        End If
                    Next
                Else
                    If (TempProperty > TempPropertyValue) Then
                        If TempReturn.Contains(TempObject) = False Then
                            TempReturn.Add(TempObject)
                        End If
                    End If
                End If
            End If

        Next
    End Sub
    ''' <summary>
    ''' Works like ProcessConditionGreaterThan with "&lt;": "Stock &lt; 5" keeps items whose Stock
    ''' is under 5, or whose list property has any element under 5.
    ''' </summary>
    Private Sub ProcessConditionSmallerThan(ByRef TempObjectsToProcess As Object, ByVal TempCondition As String, ByRef TempReturn As List(Of Object))
        Dim TempPropertyName As String = ""
        Dim TempPropertyValue As Object = Nothing
        TempPropertyName = TempCondition.Substring(0, TempCondition.IndexOf(" < "))
        TempPropertyValue = TempCondition.Substring(TempCondition.IndexOf(" < ") + 3)

        For Each TempObject In TempObjectsToProcess
            Dim TempProperty As Object
            TempProperty = GetPropertyValue(TempObject, TempPropertyName)
            If Not IsNothing(TempProperty) Then
                If TempProperty.GetType().ToString().StartsWith("System.Collections.Generic.List`1") Then
                    For Each TempItem As Object In TempProperty
                        If (TempItem < TempPropertyValue) Then
                            If TempReturn.Contains(TempObject) = False Then
                                TempReturn.Add(TempObject)
                            End If
                        End If
                    Next
                Else
                    If (TempProperty < TempPropertyValue) Then
                        If TempReturn.Contains(TempObject) = False Then
                            TempReturn.Add(TempObject)
                        End If
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Keeps items whose property equals the value text. Strings and lists of String or Object use
    ''' AreStringEquals, which ignores case and matches on any element. A DateTime matches when its
    ''' yyyy/MM/dd form equals the text. Other types use late-bound "=", element by element for
    ''' other lists. A Nothing property excludes the item.
    ''' </summary>
    Private Sub ProcessConditionEquals(ByRef TempObjectsToProcess As Object, ByVal TempCondition As String, ByRef TempReturn As List(Of Object), Optional ByVal TempObjectListName As String = "", Optional ByVal TempObjectListItemName As String = "", Optional TempObjectPropertyName As String = "")
        Dim TempPropertyName As String = ""
        Dim TempPropertyValue As Object = Nothing
        TempPropertyName = TempCondition.Substring(0, TempCondition.IndexOf(" = "))
        TempPropertyValue = TempCondition.Substring(TempCondition.IndexOf(" = ") + 3)

        Dim TempCurrentObject As Object
        Dim TempObjectIndex As Integer = 0
        Dim TempListPropertyValues As Object
        For Each TempObject In TempObjectsToProcess
            Dim TempProperty As Object
            ' ProcessCondition never passes the list arguments, so calls from this class always
            ' take this path.
            If TempObjectListName = "" Then
                TempProperty = GetPropertyValue(TempObject, TempPropertyName)
            Else
                'Search in a list of objects in a subobject of the object
                'e.g. SERVICE.RatesEffective.Rate = 23.22
                Dim TempListObjectName As String = TempObjectListName.Substring(0, TempObjectListName.IndexOf("."))
                Dim TempListPropertyName As String = TempObjectListName.Substring(TempObjectListName.IndexOf(".") + 1)
                ' Sub-list path: TempObjectListName has the form "List.Prop". The item of List
                ' whose Prop equals TempObjectListItemName, ignoring case, is found, and
                ' TempObjectPropertyName is read from that item. If no item matches, the property
                ' is "", which is compared like any string.
                TempListPropertyValues = General.GetPropertyValue(TempObject, TempListObjectName)
                TempObjectIndex = FindObjectIndexInObjectList(TempListPropertyValues, TempListPropertyName, TempObjectListItemName, False)
                If TempObjectIndex > -1 Then
                    TempCurrentObject = TempListPropertyValues(TempObjectIndex)
                    TempProperty = GetPropertyValue(TempCurrentObject, TempObjectPropertyName)
                Else
                    TempProperty = ""
                End If
            End If

            If Not IsNothing(TempProperty) Then
                If TempProperty.GetType().ToString.Equals("System.String") = True Or TempProperty.GetType().ToString.Equals("System.Collections.Generic.List`1[System.String]") = True Or TempProperty.GetType().ToString.Equals("System.Collections.Generic.List`1[System.Object]") = True Then
                    If AreStringEquals(TempProperty, TempPropertyValue) Then
                        If TempReturn.Contains(TempObject) = False Then
                            TempReturn.Add(TempObject)
                        End If
                    End If

                ElseIf TempProperty.GetType().ToString.Equals("System.DateTime") = True Then
                    ' Under the en-US culture that SetCulture sets, the format writes "/" as the
                    ' separator. The condition text must therefore give a four-digit year, then
                    ' month and day, separated by slashes and with leading zeros.
                    If Format(TempProperty, "yyyy/MM/dd") = TempPropertyValue Then
                        If TempReturn.Contains(TempObject) = False Then
                            TempReturn.Add(TempObject)
                        End If
                    End If
                Else
                    If TempProperty.GetType().ToString().StartsWith("System.Collections.Generic.List`1") Then
                        Dim TempItem As Object = Nothing
                        For Each TempItem In TempProperty
                            If (TempItem = TempPropertyValue) Then
                                If TempReturn.Contains(TempObject) = False Then
                                    TempReturn.Add(TempObject)
                                End If
                            End If
                        Next
                    Else
                        If (TempProperty = TempPropertyValue) Then
                            If TempReturn.Contains(TempObject) = False Then
                                TempReturn.Add(TempObject)
                            End If
                        End If
                    End If
                End If
            Else
                'Do not add object as property value is nothing
            End If
        Next
    End Sub
    ''' <summary>
    ''' Handles " == " as a case-insensitive substring test through DoesStringContain, so "Name ==
    ''' pen" keeps "Fountain Pen". Only String and List(Of String) or List(Of Object) properties can
    ''' match, because DoesStringContain returns False for other types such as numbers. A Nothing
    ''' property excludes the item.
    ''' </summary>
    Private Sub ProcessConditionContains(ByRef TempObjectsToProcess As Object, ByVal TempCondition As String, ByRef TempReturn As List(Of Object), Optional ByVal TempObjectListName As String = "", Optional ByVal TempObjectListItemName As String = "", Optional TempObjectPropertyName As String = "")
        Dim TempPropertyName As String = ""
        Dim TempPropertyValue As Object = Nothing
        TempPropertyName = TempCondition.Substring(0, TempCondition.IndexOf(" == "))
        TempPropertyValue = TempCondition.Substring(TempCondition.IndexOf(" == ") + " == ".Length)

        Dim TempCurrentObject As Object
        Dim TempObjectIndex As Integer = 0
        Dim TempListPropertyValues As Object
        For Each TempObject In TempObjectsToProcess
            Dim TempProperty As Object
            If TempObjectListName = "" Then
                TempProperty = GetPropertyValue(TempObject, TempPropertyName)
            Else
                'Search in a list of objects in a subobject of the object
                'e.g. SERVICE.RatesEffective.Rate = 23.22
                Dim TempListObjectName As String = TempObjectListName.Substring(0, TempObjectListName.IndexOf("."))
                Dim TempListPropertyName As String = TempObjectListName.Substring(TempObjectListName.IndexOf(".") + 1)
                TempListPropertyValues = General.GetPropertyValue(TempObject, TempListObjectName)
                TempObjectIndex = FindObjectIndexInObjectList(TempListPropertyValues, TempListPropertyName, TempObjectListItemName, False)
                If TempObjectIndex > -1 Then
                    TempCurrentObject = TempListPropertyValues(TempObjectIndex)
                    TempProperty = GetPropertyValue(TempCurrentObject, TempObjectPropertyName)
                Else
                    TempProperty = ""
                End If
            End If

            If Not IsNothing(TempProperty) Then
                If DoesStringContain(TempProperty, TempPropertyValue) Then
                    If TempReturn.Contains(TempObject) = False Then
                        TempReturn.Add(TempObject)
                    End If
                End If
            Else
                'Do not add object as property value is nothing
            End If
        Next

    End Sub
    ''' <summary>
    ''' Keeps items whose property differs from the value text, mirroring ProcessConditionEquals.
    ''' For list properties AreStringDifferent is True when any element differs, so a list {"a","b"}
    ''' tested with "&lt;&gt; a" is kept.
    ''' </summary>
    Private Sub ProcessConditionDifferent(ByRef TempObjectsToProcess As Object, ByVal TempCondition As String, ByRef TempReturn As List(Of Object), Optional ByVal TempObjectListName As String = "", Optional ByVal TempObjectListItemName As String = "", Optional TempObjectPropertyName As String = "")
        Dim TempPropertyName As String = ""
        Dim TempPropertyValue As Object = Nothing
        TempPropertyName = TempCondition.Substring(0, TempCondition.IndexOf(" <> "))
        TempPropertyValue = TempCondition.Substring(TempCondition.IndexOf(" <> ") + " <> ".Length)

        Dim TempCurrentObject As Object
        Dim TempObjectIndex As Integer = 0
        Dim TempListPropertyValues As Object
        For Each TempObject In TempObjectsToProcess
            Dim TempProperty As Object
            If TempObjectListName = "" Then
                TempProperty = GetPropertyValue(TempObject, TempPropertyName)
            Else
                'Search in a list of objects in a subobject of the object
                'e.g. SERVICE.RatesEffective.Rate = 23.22
                Dim TempListObjectName As String = TempObjectListName.Substring(0, TempObjectListName.IndexOf("."))
                Dim TempListPropertyName As String = TempObjectListName.Substring(TempObjectListName.IndexOf(".") + 1)
                TempListPropertyValues = General.GetPropertyValue(TempObject, TempListObjectName)
                TempObjectIndex = FindObjectIndexInObjectList(TempListPropertyValues, TempListPropertyName, TempObjectListItemName, False)
                If TempObjectIndex > -1 Then
                    TempCurrentObject = TempListPropertyValues(TempObjectIndex)
                    TempProperty = GetPropertyValue(TempCurrentObject, TempObjectPropertyName)
                Else
                    TempProperty = ""
                End If
            End If

            If Not IsNothing(TempProperty) Then
                If TempProperty.GetType().ToString.Equals("System.String") = True Or TempProperty.GetType().ToString.Equals("System.Collections.Generic.List`1[System.String]") = True Or TempProperty.GetType().ToString.Equals("System.Collections.Generic.List`1[System.Object]") = True Then
                    If AreStringDifferent(TempProperty, TempPropertyValue) Then
                        If TempReturn.Contains(TempObject) = False Then
                            TempReturn.Add(TempObject)
                        End If
                    End If

                ElseIf TempProperty.GetType().ToString.Equals("System.DateTime") = True Then
                    If Format(TempProperty, "yyyy/MM/dd") <> TempPropertyValue Then
                        If TempReturn.Contains(TempObject) = False Then
                            TempReturn.Add(TempObject)
                        End If
                    End If

                Else
                    If TempProperty <> TempPropertyValue Then
                        If TempReturn.Contains(TempObject) = False Then
                            TempReturn.Add(TempObject)
                        End If
                    End If
                End If
            Else
                ' Unlike the equality test, a property that is Nothing counts as different, so the
                ' item is kept.
                If TempReturn.Contains(TempObject) = False Then
                    TempReturn.Add(TempObject)
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Handles " != ". String and list properties are kept when DoesStringContain finds no match.
    ''' Dates and other types fall back to inequality, as in ProcessConditionDifferent. A property
    ''' that is Nothing keeps the item.
    ''' </summary>
    Private Sub ProcessConditionDoesNotContain(ByRef TempObjectsToProcess As Object, ByVal TempCondition As String, ByRef TempReturn As List(Of Object), Optional ByVal TempObjectListName As String = "", Optional ByVal TempObjectListItemName As String = "", Optional TempObjectPropertyName As String = "")
        Dim TempPropertyName As String = ""
        Dim TempPropertyValue As Object = Nothing
        TempPropertyName = TempCondition.Substring(0, TempCondition.IndexOf(" != "))
        TempPropertyValue = TempCondition.Substring(TempCondition.IndexOf(" != ") + " != ".Length)

        Dim TempCurrentObject As Object
        Dim TempObjectIndex As Integer = 0
        Dim TempListPropertyValues As Object
        For Each TempObject In TempObjectsToProcess
            Dim TempProperty As Object
            If TempObjectListName = "" Then
                TempProperty = GetPropertyValue(TempObject, TempPropertyName)
            Else
                'Search in a list of objects in a subobject of the object
                'e.g. SERVICE.RatesEffective.Rate = 23.22
                Dim TempListObjectName As String = TempObjectListName.Substring(0, TempObjectListName.IndexOf("."))
                Dim TempListPropertyName As String = TempObjectListName.Substring(TempObjectListName.IndexOf(".") + 1)
                TempListPropertyValues = General.GetPropertyValue(TempObject, TempListObjectName)
                TempObjectIndex = FindObjectIndexInObjectList(TempListPropertyValues, TempListPropertyName, TempObjectListItemName, False)
                If TempObjectIndex > -1 Then
                    TempCurrentObject = TempListPropertyValues(TempObjectIndex)
                    TempProperty = GetPropertyValue(TempCurrentObject, TempObjectPropertyName)
                Else
                    TempProperty = ""
                End If
            End If

            If Not IsNothing(TempProperty) Then
                If TempProperty.GetType().ToString.Equals("System.String") = True Or TempProperty.GetType().ToString.Equals("System.Collections.Generic.List`1[System.String]") = True Or TempProperty.GetType().ToString.Equals("System.Collections.Generic.List`1[System.Object]") = True Then
                    If DoesStringContain(TempProperty, TempPropertyValue) = False Then
                        If TempReturn.Contains(TempObject) = False Then
                            TempReturn.Add(TempObject)
                        End If
                    End If

                ElseIf TempProperty.GetType().ToString.Equals("System.DateTime") = True Then
                    If Format(TempProperty, "yyyy/MM/dd") <> TempPropertyValue Then
                        If TempReturn.Contains(TempObject) = False Then
                            TempReturn.Add(TempObject)
                        End If
                    End If

                Else
                    If TempProperty <> TempPropertyValue Then
                        If TempReturn.Contains(TempObject) = False Then
                            TempReturn.Add(TempObject)
                        End If
                    End If
                End If
            Else
                If TempReturn.Contains(TempObject) = False Then
                    TempReturn.Add(TempObject)
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Returns one byte from a cryptographic random generator; a new generator is created on each
    ''' call.
    ''' </summary>
    Public Function GetRandomByte() As Byte
        'This function that takes one byte of security Random Number Generator
        Dim TempRandomNumber(0) As Byte
        Dim TempCrypto As RandomNumberGenerator = RNGCryptoServiceProvider.Create 'Create a Random Number Generator
        TempCrypto.GetBytes(TempRandomNumber)
        Return TempRandomNumber(0)
    End Function
    ''' <summary>
    ''' Builds a string of TempLen characters from cryptographic random bytes. With no accepted set,
    ''' each byte becomes a character through Chr, so any code from 0 to 255 can appear. With a set,
    ''' bytes are drawn in batches and kept only when their Chr is in TempAcceptedChars, until
    ''' TempLen characters are collected. The set must contain at least one character that Chr can
    ''' produce from a byte, or the loop never ends.
    ''' </summary>
    Public Function GenerateSecurityKey(ByVal TempLen As Integer, Optional ByVal TempAcceptedChars As String = "") As String
        Dim TempSecurityKey As String = ""
        Dim TempRandomNumber() As Byte
        Dim TempCrypto As RandomNumberGenerator = RNGCryptoServiceProvider.Create 'Create a Random Number Generator
        'Generate Security Key
        If TempAcceptedChars = "" Then 'If no Accepted Chars, then use all characters in all range 0-255 
            ' ReDim gives indexes 0 to TempLen - 1, so exactly TempLen bytes are drawn; a TempLen
            ' of 0 gives an empty key.
            ReDim TempRandomNumber(TempLen - 1)
            TempCrypto.GetBytes(TempRandomNumber)
            Dim I As Integer
            For I = 1 To TempLen
                TempSecurityKey = TempSecurityKey & Chr(TempRandomNumber(I - 1))
            Next
        Else
            Do While TempSecurityKey.Length < TempLen
                ' Each batch holds 1001 bytes (0 to 1000), and the inner loop uses indexes 1 to
                ' 999 of it.
                ReDim TempRandomNumber(0 To 1000)
                TempCrypto.GetBytes(TempRandomNumber)
                Dim I As Integer
                For I = 1 To 999
                    ' Once the key reaches TempLen characters, the rest of the batch is skipped,
                    ' so the key never exceeds that length.
                    If TempSecurityKey.Length < TempLen Then
                        If TempAcceptedChars.Contains(Chr(TempRandomNumber(I))) Then
                            TempSecurityKey = TempSecurityKey & Chr(TempRandomNumber(I))
                        End If
                    End If
                Next
            Loop
        End If

        Return TempSecurityKey
    End Function
    ''' <summary>
    ''' Reverses Encrypt: the text is turned back into bytes through code page 1252 and decrypted
    ''' with the same key derived from the password. Empty text or an empty password returns "".
    ''' Decryption errors, such as a wrong password failing the padding check, also return ""
    ''' through decryptStringFromBytes_AES.
    ''' </summary>
    Function Decrypt(ByVal TempPassword As String, ByVal TempText As String) As String
        If TempText = "" Or TempPassword = "" Then
            Return ""
        Else
            Dim tempRijndael As New RijndaelManaged
            ' Only the first 16 characters of the password are used, so two passwords that share
            ' those 16 characters give the same key.
            If Len(TempPassword) > 16 Then
                TempPassword = Left(TempPassword, 16)
            End If
            'Encode Password to be Used as Key 
            Dim key() As Byte = ASCIIEncoding.ASCII.GetBytes(TempPassword.PadRight(16, "*"c))
            ' The key is the password padded with "*" to 16 ASCII bytes, a 128-bit key; "abc"
            ' becomes "abc" followed by 13 "*" characters. The same 16 bytes serve as the IV, so
            ' Encrypt and Decrypt must build them identically.
            tempRijndael.Key = key
            tempRijndael.IV = key

            Return decryptStringFromBytes_AES(StringToByteArray(TempText), tempRijndael.Key, tempRijndael.IV)
        End If
    End Function
    ''' <summary>
    ''' Encrypts the text with the password-derived key and returns the cipher bytes as
    ''' code-page-1252 text for Decrypt. Empty text or an empty password returns "", and any
    ''' exception shows a message box and returns "".
    ''' </summary>
    Function Encrypt(ByVal TempPassword As String, ByVal TempText As String) As String
        If TempText = "" Or TempPassword = "" Then
            Return ""
        Else
            Dim tempstring As String
            Try
                Dim tempRijndael As New RijndaelManaged
                If Len(TempPassword) > 16 Then
                    TempPassword = Left(TempPassword, 16)
                End If
                'Encode Password to be Used as Key 
                Dim key() As Byte = ASCIIEncoding.ASCII.GetBytes(TempPassword.PadRight(16, "*"c))
                ' Same key and IV derivation as in Decrypt. A change here must be made there too,
                ' or existing data cannot be decrypted.
                tempRijndael.Key = key
                tempRijndael.IV = key
                Dim TempResult() As Byte
                TempResult = encryptStringToBytes_AES(TempText, tempRijndael.Key, tempRijndael.IV)
                tempstring = ByteArrayToString(TempResult)
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
                tempstring = ""
            End Try
            Return tempstring
        End If
    End Function
    ''' <summary>
    ''' Writes the text through a StreamWriter into a CryptoStream over a MemoryStream and returns
    ''' the encrypted bytes. With RijndaelManaged's default CBC mode and PKCS7 padding, the output
    ''' length is a multiple of 16, so 5 characters give 16 bytes.
    ''' </summary>
    Private Function encryptStringToBytes_AES(ByVal plainText As String, ByVal Key() As Byte, ByVal IV() As Byte) As Byte()
        ' Check arguments. 
        If (plainText Is Nothing OrElse plainText.Length <= 0) Then
            Throw New ArgumentNullException("plainText")
        End If
        If (Key Is Nothing OrElse Key.Length <= 0) Then
            Throw New ArgumentNullException("Key")
        End If
        If (IV Is Nothing OrElse IV.Length <= 0) Then
            Throw New ArgumentNullException("IV")
        End If
        ' Declare the RijndaelManaged object 
        ' used to encrypt the data. 
        Dim aesAlg As RijndaelManaged = Nothing
        ' Declare the stream used to encrypt to an in memory 
        ' array of bytes. 
        Dim encrypt As MemoryStream = Nothing

        Try
            ' Create a RijndaelManaged object 
            ' with the specified key and IV. 
            aesAlg = New RijndaelManaged()
            aesAlg.Key = Key
            aesAlg.IV = IV

            ' Create an encryptor to perform the 
            ' stream transform. 
            Dim encryptor As ICryptoTransform = aesAlg.CreateEncryptor(aesAlg.Key, aesAlg.IV)

            ' Create the streams used for encryption. 
            encrypt = New MemoryStream()
            ' The CryptoStream must be disposed before encrypt.ToArray is read, because disposing
            ' writes the final padded block. MemoryStream.ToArray still works after the stream has
            ' been closed.
            Using csEncrypt As CryptoStream = New CryptoStream(encrypt, encryptor, CryptoStreamMode.Write)

                Using swEncrypt As StreamWriter = New StreamWriter(csEncrypt)
                    'Write all data to the stream. 
                    swEncrypt.Write(plainText)
                End Using
            End Using
        Finally
            ' Clear the RijndaelManaged object. 

            If (Not aesAlg Is Nothing) Then
                aesAlg.Clear()
            End If
        End Try


        ' Return the encrypted bytes from the memory stream. 
        Return encrypt.ToArray()

    End Function
    ''' <summary>
    ''' Decrypts cipherText with the given key and IV and reads the result as text through a
    ''' StreamReader. Null or empty arguments raise ArgumentNullException. Any exception during
    ''' decryption is caught and gives "".
    ''' </summary>
    Function decryptStringFromBytes_AES(ByVal cipherText() As Byte, ByVal Key() As Byte, ByVal IV() As Byte) As String
        ' Check arguments. 
        If (cipherText Is Nothing OrElse cipherText.Length <= 0) Then
            Throw New ArgumentNullException("cipherText")
        End If
        If (Key Is Nothing OrElse Key.Length <= 0) Then
            Throw New ArgumentNullException("Key")
        End If
        If (IV Is Nothing OrElse IV.Length <= 0) Then
            Throw New ArgumentNullException("IV")
        End If
        ' Declare the RijndaelManaged object 
        ' used to decrypt the data. 
        Dim aesAlg As RijndaelManaged = Nothing

        ' Declare the string used to hold 
        ' the decrypted text. 
        Dim plaintext As String = Nothing

        Try
            ' Create a RijndaelManaged object 
            ' with the specified key and IV. 
            aesAlg = New RijndaelManaged()
            aesAlg.Key = Key
            aesAlg.IV = IV

            ' Create a decrytor to perform the stream transform. 
            Dim decryptor As ICryptoTransform = aesAlg.CreateDecryptor(aesAlg.Key, aesAlg.IV)

            ' Create the streams used for decryption. 
            Using msDecrypt As MemoryStream = New MemoryStream(cipherText)

                Using csDecrypt As CryptoStream = New CryptoStream(msDecrypt, decryptor, CryptoStreamMode.Read)

                    Using srDecrypt As StreamReader = New StreamReader(csDecrypt)

                        ' Read the decrypted bytes from the decrypting stream 
                        ' and place them in a string. 
                        plaintext = srDecrypt.ReadToEnd()
                    End Using
                End Using
            End Using
        Catch e As Exception
            plaintext = ""
        End Try

        If (aesAlg IsNot Nothing) Then aesAlg.Clear()

        'Return plaintext to the calling method. 
        Return plaintext
    End Function
    ''' <summary>
    ''' Replaces each character found in AccentedLetters with the character at the same index in
    ''' AccentLess, so "Café" becomes "Cafe". All other characters are kept.
    ''' </summary>
    Public Function RemoveAccentedCharacters(ByVal TempString As String) As String
        Dim RetVal As String = ""
        Dim I As Integer
        ' Both strings hold 62 characters and pair up by position, so an entry added to one must
        ' be added at the same index in the other.
        Dim AccentedLetters As String = "ÀàÁáÂâÃãÄäÅåÇçÈèÉéÊêËëÌìÍíÎîÏïÑñÒòÓóÔôÕõÖöÙùÚúÛûÜüÝýŸÿĨĩŨũŮůŶŷ"
        Dim AccentLess As String = "AaAaAaAaAaAaCcEeEeEeEeIiIiIiIiNnOoOoOoOoOoUuUuUuUuYyYyIiUuUuYy"
        Dim J As Integer
        For I = 0 To TempString.Length - 1
            J = -1
            J = AccentedLetters.IndexOf(TempString.Substring(I, 1))
            If J > -1 Then
                RetVal = RetVal & AccentLess.Substring(J, 1)
            Else
                RetVal = RetVal & TempString.Substring(I, 1)
            End If
        Next

        Return RetVal
    End Function
    ''' <summary>
    ''' Compares, ignoring case, a String or a List(Of String)/List(Of Object) on either side, and
    ''' returns True when any pair matches; {"Red","Blue"} against "blue" is True. Neither argument
    ''' may be Nothing, and any other type gives False.
    ''' </summary>
    Public Function AreStringEquals(ByRef TempString1 As Object, ByRef TempString2 As Object) As Boolean
        Dim TempReturn As Boolean = False

        If TempString1.GetType().ToString.Equals("System.String") Then
            If TempString2.GetType().ToString.Equals("System.String") Then
                If TempString1.ToLower = TempString2.ToLower Then
                    TempReturn = True
                End If
            ElseIf TempString2.GetType().ToString().Equals("System.Collections.Generic.List`1[System.String]") Or TempString2.GetType().ToString().Equals("System.Collections.Generic.List`1[System.Object]") Then
                Dim TempValue As String
                For Each TempValue In TempString2
                    If TempString1.ToLower = TempValue.ToLower Then
                        TempReturn = True
                    End If
                Next
            End If
        ElseIf TempString1.GetType().ToString().Equals("System.Collections.Generic.List`1[System.String]") Or TempString1.GetType().ToString().Equals("System.Collections.Generic.List`1[System.Object]") Then
            If TempString2.GetType().ToString.Equals("System.String") Then
                Dim TempValue1 As Object
                For Each TempValue1 In TempString1
                    If Not IsNothing(TempValue1) Then
                        ' Elements that are themselves lists are searched one level deeper.
                        If TempValue1.GetType().ToString().Contains("System.Collections.Generic.List`1") Then
                            For Each TempValue3 As String In TempValue1
                                If TempValue3.ToLower = TempString2.ToLower Then
                                    TempReturn = True
                                End If
                            Next
                        Else
                            If TempValue1.ToString.ToLower = TempString2.ToLower Then
                                TempReturn = True
                            End If
                        End If
                    End If
                Next
            ElseIf TempString2.GetType().ToString().Equals("System.Collections.Generic.List`1[System.String]") Or TempString2.GetType().ToString().Equals("System.Collections.Generic.List`1[System.Object]") Then
                Dim TempValue2 As String
                Dim TempValue1 As String

                For Each TempValue2 In TempString2
                    For Each TempValue1 In TempString1
                        If TempValue1.ToLower = TempValue2.ToLower Then
                            TempReturn = True
                        End If
                    Next
                Next
            End If
        End If

        Return TempReturn
    End Function
    ''' <summary>
    ''' Returns True, ignoring case, when any pair of values differs, so for lists it is not the
    ''' negation of AreStringEquals. {"a","b"} against "a" is True here, and also True in
    ''' AreStringEquals. Two plain strings give True only when they differ ignoring case.
    ''' </summary>
    Public Function AreStringDifferent(ByRef TempString1 As Object, ByRef TempString2 As Object) As Boolean
        Dim TempReturn As Boolean = False

        If TempString1.GetType().ToString.Equals("System.String") Then
            If TempString2.GetType().ToString.Equals("System.String") Then
                If TempString1.ToLower <> TempString2.ToLower Then
                    TempReturn = True
                End If
            ElseIf TempString2.GetType().ToString().Equals("System.Collections.Generic.List`1[System.String]") Or TempString2.GetType().ToString().Equals("System.Collections.Generic.List`1[System.Object]") Then
                Dim TempValue As String
                For Each TempValue In TempString2
                    If TempString1.ToLower <> TempValue.ToLower Then
                        TempReturn = True
                    End If
                Next
            End If
        ElseIf TempString1.GetType().ToString().Equals("System.Collections.Generic.List`1[System.String]") Or TempString1.GetType().ToString().Equals("System.Collections.Generic.List`1[System.Object]") Then
            If TempString2.GetType().ToString.Equals("System.String") Then
                Dim TempValue1 As Object
                For Each TempValue1 In TempString1
                    If Not IsNothing(TempValue1) Then
                        If TempValue1.GetType().ToString().Contains("System.Collections.Generic.List`1[") Then
                            For Each TempValue3 As String In TempValue1
                                If TempValue3.ToLower <> TempString2.ToLower Then
                                    TempReturn = True
                                End If
                            Next
                        Else
                            If TempValue1.ToString.ToLower <> TempString2.ToLower Then
                                TempReturn = True
                            End If
                        End If
                    End If
                Next
            ElseIf TempString2.GetType().ToString().Equals("System.Collections.Generic.List`1[System.String]") Or TempString2.GetType().ToString().Equals("System.Collections.Generic.List`1[System.Object]") Then
                Dim TempValue2 As String
                Dim TempValue1 As String

                For Each TempValue2 In TempString2
                    For Each TempValue1 In TempString1
                        If TempValue1.ToLower <> TempValue2.ToLower Then
                            TempReturn = True
                        End If
                    Next
                Next
            End If
        End If

        Return TempReturn
    End Function
    ''' <summary>
    ''' Case-insensitive substring test that returns True when any value of TempString1 contains any
    ''' value of TempString2; "Fountain Pen" against "pen" is True. Values of other types give
    ''' False.
    ''' </summary>
    Public Function DoesStringContain(ByRef TempString1 As Object, ByRef TempString2 As Object) As Boolean
        Dim TempReturn As Boolean = False
        If TempString1.GetType().ToString.Equals("System.String") Then
            If TempString2.GetType().ToString.Equals("System.String") Then
                If TempString1.ToLower.Contains(TempString2.ToLower) Then
                    TempReturn = True
                End If
            ElseIf TempString2.GetType().ToString().Equals("System.Collections.Generic.List`1[System.String]") Or TempString2.GetType().ToString().Equals("System.Collections.Generic.List`1[System.Object]") Then
                Dim TempValue As String
                For Each TempValue In TempString2
                    If TempString1.ToLower.Contains(TempValue.ToLower) Then
                        TempReturn = True
                    End If
                Next
            End If
        ElseIf TempString1.GetType().ToString().Equals("System.Collections.Generic.List`1[System.String]") Or TempString1.GetType().ToString().Equals("System.Collections.Generic.List`1[System.Object]") Then
            If TempString2.GetType().ToString.Equals("System.String") Then
                Dim TempValue As Object
                For Each TempValue In TempString1
                    If Not IsNothing(TempValue) Then
                        If TempValue.GetType().ToString.Equals("System.String") Then
                            If TempValue.ToLower.Contains(TempString2.ToLower) Then
                                TempReturn = True
                            End If
                        Else
                            ' A non-string element is walked as a collection of strings, so each
                            ' element of a List(Of Object) must be a String or an enumerable of
                            ' strings.
                            For Each TempValue1 As String In TempValue
                                If TempValue1.ToLower.Contains(TempString2.ToLower) Then
                                    TempReturn = True
                                End If
                            Next
                        End If
                    End If
                Next

            ElseIf TempString2.GetType().ToString().Equals("System.Collections.Generic.List`1[System.String]") Or TempString2.GetType().ToString().Equals("System.Collections.Generic.List`1[System.Object]") Then
                Dim TempValue1 As String
                Dim TempValue2 As String

                For Each TempValue2 In TempString2
                    For Each TempValue1 In TempString1
                        If TempValue1.ToLower.Contains(TempValue2.ToLower) Then
                            TempReturn = True
                        End If
                    Next
                Next
            End If
        End If


        Return TempReturn
    End Function
    ''' <summary>
    ''' Returns the text after the first TempCharacter up to the last TempEndCharacter, or up to the
    ''' last TempCharacter when no end character is given. Rates("USD") with a double quote gives
    ''' USD, and Item(3) with "(" and ")" gives 3. The end character must occur after the start, or
    ''' Substring receives -1 and raises an exception.
    ''' </summary>
    Public Function GetStringBetweenCharacter(ByVal TempString As String, ByVal TempCharacter As String, Optional ByVal TempEndCharacter As String = "") As String
        Dim TempReturn As String
        TempReturn = TempString.Substring(TempString.IndexOf(TempCharacter) + 1)
        If TempEndCharacter <> "" Then
            TempCharacter = TempEndCharacter
        End If
        TempReturn = TempReturn.Substring(0, TempReturn.LastIndexOf(TempCharacter))
        Return TempReturn
    End Function
    ''' <summary>
    ''' Inverse of StringToByteArray: each byte becomes its code-page-1252 character, so the string
    ''' has as many characters as the array has bytes.
    ''' </summary>
    Public Function ByteArrayToString(ByRef TempArray() As Byte) As String
        Dim text As String = ""
        text = CodePage1252.GetString(TempArray)
        Return text
    End Function
    ''' <summary>
    ''' Returns the 1-based TempSection-th field of TempString split on TempChar. For ("a,b,c", ",",
    ''' 3), the loop moves SectionStart to 3 and then 5 and leaves TempSection at 1. The tail "c"
    ''' has no comma, so "c" is returned. A section past the last field returns "", a section of 1
    ''' or less returns the first field, and an empty string returns "". The result is typed Object.
    ''' </summary>
    Public Function GetStringSection(ByVal TempString As String, ByVal TempChar As String, ByVal TempSection As Integer)
        'usage: (TempString, ",", 3) = 3rd Section of a string separated by commas
        Dim SectionStart As Integer = 0
        Dim TempPos As Integer
        Dim TempReturn As String

        Dim TempString2 As String

        If TempString <> "" Then
            If TempSection > 1 Then
                SectionStart = 1
                TempPos = InStr(SectionStart, TempString, TempChar, CompareMethod.Binary)
                ' Each round moves SectionStart just past the next separator, and the loop ends
                ' early when no separator is left.
                Do While TempSection > 1 And TempPos > 0
                    SectionStart = TempPos + 1
                    TempPos = InStr(SectionStart, TempString, TempChar, CompareMethod.Binary)
                    TempSection = TempSection - 1
                Loop
                If TempSection = 1 Then
                    TempString2 = Right(TempString, Len(TempString) - SectionStart + 1)
                    If InStr(TempString2, TempChar, CompareMethod.Binary) > 0 Then
                        TempString2 = Left(TempString2, InStr(TempString2, TempChar, CompareMethod.Binary) - 1)
                    End If
                Else
                    TempString2 = ""
                End If
            Else
                TempPos = InStr(TempString, TempChar, CompareMethod.Binary)
                If TempPos = 0 Then
                    TempString2 = TempString
                Else
                    TempString2 = Left(TempString, TempPos - 1)
                End If
            End If
        Else
            TempString2 = ""
        End If
        TempReturn = TempString2
        GetStringSection = TempReturn
    End Function
    ''' <summary>
    ''' Turns each pair of hex digits into one character with Chr, so "4142" becomes "AB". The input
    ''' length must be even, because a single trailing digit makes Substring(0, 2) raise an
    ''' exception.
    ''' </summary>
    Function HexToString(ByVal HexString As String) As String
        Dim I As Integer

        Dim TempString As String
        Dim ReturnVal As String
        ReturnVal = ""
        Do While Len(HexString) > 0
            TempString = HexString.Substring(0, 2)
            HexString = HexString.Substring(2)

            I = CInt(Val("&H" & TempString))

            ReturnVal = ReturnVal & Chr(I)
        Loop

        HexToString = ReturnVal
    End Function
    Public Function IsStringNumbers(ByVal TempString As String) As Boolean
        'Checks if every character in a String is a number 

        'ReturnValue is True if all characters are numbers, False if not 
        'Characters such as + - . * @ will cause the value to be FALSE 

        Dim I As Integer
        Dim TempTotal As String
        Dim TempNumberFlag As Boolean
        ' An empty string returns True, since the loop does not run.
        TempNumberFlag = True                            'start off by setting the flag to true
        For I = 1 To Len(TempString)              'goes once through each character in the string 
            TempTotal = Mid(TempString, I, 1)

            If IsNumeric(Mid(TempString, I, 1)) = False Then
                TempNumberFlag = False
            End If
        Next I
        Return TempNumberFlag        '       Provides the return value or result 
    End Function
    ''' <summary>
    ''' Each character becomes one byte through code page 1252; the array sized here is replaced by
    ''' the one GetBytes returns.
    ''' </summary>
    Public Function StringToByteArray(ByRef TempString As String) As Byte()
        Dim RetVal(TempString.Length() - 1) As Byte

        RetVal = CodePage1252.GetBytes(TempString)
        Return RetVal
    End Function
    ''' <summary>
    ''' Writes each character's Asc code as at least two uppercase hex digits, so "AB" gives "4142".
    ''' This is the inverse of HexToString for codes up to 255.
    ''' </summary>
    Function StringToHex(ByRef TempString As String) As String
        'a function that converts a string to a Hex string 
        Dim HexString As String
        Dim c As Integer
        HexString = ""
        For c = 1 To TempString.Length
            HexString = HexString & Hex(Asc(Mid(TempString, c, 1))).PadLeft(2, "0")

        Next
        Return HexString
    End Function
    ''' <summary>
    ''' Puts Chr(0) after every character, doubling the length; StringRemoveNull reverses it.
    ''' </summary>
    Public Function StringAddNull(ByVal TempString As String) As String
        Dim I As Integer
        Dim RetVal As String = ""
        For I = 1 To TempString.Length
            RetVal = RetVal & Mid(TempString, I, 1) & Chr(0)
        Next
        Return RetVal
    End Function
    ''' <summary>
    ''' Keeps the characters at positions 1, 3, 5 and so on, and drops every second character
    ''' whatever it is. The input is expected to come from StringAddNull.
    ''' </summary>
    Public Function StringRemoveNull(ByVal TempString As String) As String
        Dim I As Integer
        Dim RetVal As String = ""
        For I = 1 To TempString.Length Step 2
            RetVal = RetVal & Mid(TempString, I, 1)
        Next
        Return RetVal
    End Function
    ''' <summary>
    ''' Adds the bytes modulo 255, which keeps the total between 0 and 254 so CByte cannot overflow.
    ''' The loop stops at GetUpperBound(0) - 1, so the last byte is left out: "ABC" gives 65 + 66 =
    ''' 131. An empty string gives 0.
    ''' </summary>
    Function GetChecksum(ByRef TempString As String) As Byte
        Dim TempNumber As Byte
        Dim TempTotal As Integer = 0
        Dim I As Long
        Dim TempBytes() As Byte

        TempBytes = StringToByteArray(TempString)
        For I = 0 To TempBytes.GetUpperBound(0) - 1
            TempTotal = (TempTotal + TempBytes(I)) Mod 255
        Next I
        TempNumber = CByte(TempTotal)

        Return TempNumber
    End Function
    ''' <summary>
    ''' Converts text to the standard type named by TempType, such as "System.Int32", through Val.
    ''' "2.5" as Int32 gives 2 because CInt rounds to even, and text Val cannot read gives 0.
    ''' Booleans use -Val, so "1" and "-1" are True and "0" is False. An unknown type name shows a
    ''' message box and returns Nothing.
    ''' </summary>
    Public Function GetStandardObjectFromString(ByVal TempType As String, ByVal TempValue As String)

        Dim TempNewValue As Object
        Select Case TempType
            Case "System.Boolean"
                TempNewValue = CBool(-Val(TempValue))
            Case "System.Int32"
                TempNewValue = CInt(Val(TempValue))
            Case "System.Int64"
                TempNewValue = CLng(Val(TempValue))
            Case "System.Single"
                TempNewValue = CSng(Val(TempValue))
            Case "System.Decimal"
                TempNewValue = CDec(Val(TempValue))
            Case "System.DateTime"
                Dim TempDate As System.DateTime
                Dim TempLong As Long = 0
                ' The text must hold the eight bytes of a binary DateTime value in the machine's
                ' byte order, one character per byte. FromBinary then restores both the ticks and
                ' the Kind. Text shorter than eight characters raises an exception.
                TempLong = BitConverter.ToInt64(General.StringToByteArray(TempValue), 0)
                TempDate = DateTime.FromBinary(TempLong)
                TempNewValue = TempDate
            Case Else
                MsgBox("General.GetStandardObjectFromString - Unknown Type: " & TempType)
                TempNewValue = Nothing
        End Select
        Return TempNewValue

    End Function

End Class
