Imports System.IO

Partial Public Class ClientServerGeneralClass
    Inherits GeneralClass

    'This variable will be used only to build errors or information and show it only when it is needed (used and cleared in Sub AddInfo, Sub ShowInfo and Sub ClearInfo)
    Private mstrInfo As System.Text.StringBuilder = Nothing

    Dim MyRandomNumberGenerator As New Random

    Public Monitor As New Collection

    Public Delegates As New DelegateClass

    Private ReadOnly CodePage1252 As System.Text.Encoding = System.Text.Encoding.GetEncoding(1252)

    Private Declare Auto Function OpenPrinter Lib "winspool.drv" Alias "OpenPrinterW" (pPrinterName As String, ByRef hPrinter As IntPtr, pDefault As IntPtr) As Boolean

    Private Declare Auto Function ClosePrinter Lib "winspool.drv" (hPrinter As IntPtr) As Boolean

    Private Declare Auto Function GetPrinter Lib "winspool.drv" Alias "GetPrinterW" (hPrinter As IntPtr, dwLevel As Integer, pPrinter As IntPtr, cbBuf As Integer, ByRef pcbNeeded As Integer) As Boolean

    Private Sub ShowError(TempText As String)
        If IsNothing(ErrorManager) Then MsgBox(TempText) Else ErrorManager.AddError(TempText)
    End Sub


    'Allow to calculate and create digits to have a barcode length
    Public Function BarCodeDigits(Numbers As String, AddHeaders As Boolean) As String

        ' Builds a bar/space pattern from 11 digits (the check digit is then appended) or from 12
        ' digits; any other length returns "". With headers the result is 3 + 42 + 5 + 42 + 3 = 95
        ' modules, without them 84.
        Dim lngpos As Integer
        Dim strf As String
        Dim strt As String
        Dim strDigits As String
        Dim varDigitsList1() As String
        Dim varDigitsList2() As String

        strt = ""
        strf = ""
        strDigits = ""

        On Error GoTo ErrLabel

        ReDim varDigitsList1(10)
        ReDim varDigitsList2(10)

        If Len(Numbers) = 11 Then Numbers = Numbers & GetBarCodeCheck(Numbers)
        If Len(Numbers) = 12 Or Len(Numbers) = 11 Then

            'digits tables
            varDigitsList1(0) = "0001101"
            varDigitsList1(1) = "0011001"
            varDigitsList1(2) = "0010011"
            varDigitsList1(3) = "0111101"
            varDigitsList1(4) = "0100011"
            varDigitsList1(5) = "0110001"
            varDigitsList1(6) = "0101111"
            varDigitsList1(7) = "0111011"
            varDigitsList1(8) = "0110111"
            varDigitsList1(9) = "0001011"

            varDigitsList2(0) = "1110010"
            varDigitsList2(1) = "1100110"
            varDigitsList2(2) = "1101100"
            varDigitsList2(3) = "1000010"
            varDigitsList2(4) = "1011100"
            varDigitsList2(5) = "1001110"
            varDigitsList2(6) = "1010000"
            varDigitsList2(7) = "1000100"
            varDigitsList2(8) = "1001000"
            varDigitsList2(9) = "1110100"

            For lngpos = 1 To 6
                ' Val returns 0 for a non-digit character, so such a character is encoded as digit
                ' 0 rather than failing.
                strt = strt & varDigitsList1(Val(Mid(Numbers, lngpos, 1)))
            Next lngpos
            ' The right half covers positions 7 to 12, including the check digit.
            For lngpos = 7 To Len(Numbers)
                strf = strf & varDigitsList2(Val(Mid(Numbers, lngpos, 1)))
            Next lngpos
            If AddHeaders = True Then
                strDigits = "101" & strt & "01010" & strf & "101"
            Else
                strDigits = strt & strf
            End If

        Else
            strDigits = ""
        End If

        Return strDigits
ErrLabel:
        ShowError("GeneralClass->BarCodeDigits: " & Err.Description)
    End Function

    ''' <summary>
    ''' Digits in odd positions (1st, 3rd, ...) are weighted by 3 and even positions by 1. Example:
    ''' "03600029145" gives odd sum 14 times 3 = 42, even sum 16, total 58, last digit 8, check
    ''' digit 10 - 8 = 2.
    ''' </summary>
    Public Function GetBarCodeCheck(Temp As String) As String
        Dim lngpos As Integer
        Dim strCheck As String
        Dim lngt As Integer
        Dim lngCheck As Integer
        Dim dblEven As Double
        Dim dblOdd As Double

        lngCheck = 0
        lngt = 0
        strCheck = ""
        For lngpos = 1 To Len(Temp)
            lngt = Val(Mid(Temp, lngpos, 1))
            If lngpos / 2 <> Int(lngpos / 2) Then
                dblOdd = dblOdd + lngt
            Else
                dblEven = dblEven + lngt
            End If
        Next lngpos
        dblOdd = dblOdd * 3
        lngCheck = dblEven + dblOdd
        ' Str puts a leading space before positive numbers, so Right takes the last digit of the
        ' total.
        lngCheck = Val(Right(Str(lngCheck), 1))
        lngCheck = 10 - lngCheck
        ' A total ending in 0 gives 10 here, which becomes check digit 0.
        If lngCheck >= 10 Then lngCheck = 0
        ' LTrim drops the sign space that Str adds.
        strCheck = LTrim(Str(lngCheck))
        Return strCheck
    End Function

    Public Function Zip(TempString As String) As String
        ' Commpress
        Dim array As Byte()
        Dim stream As New System.IO.MemoryStream
        Dim zipStream As New System.IO.Compression.GZipStream(stream, System.IO.Compression.CompressionMode.Compress)

        array = StringToByteArray(TempString)

        zipStream.Write(array, 0, array.Length)
        ' Closing the GZipStream flushes the last compressed block and the gzip trailer. Calling
        ' ToArray before this would return data that UnZip cannot read.
        zipStream.Close()
        array = stream.ToArray()

        stream.Close()
        zipStream.Dispose()
        stream.Dispose()

        Return ByteArrayToString(array)
    End Function

    Public Function UnZip(value As String) As String
        ' Uncommpress
        If value <> "" Then
            Dim gzBuffer As Byte() = StringToByteArray(value)
            Dim ms As New System.IO.MemoryStream(gzBuffer)
            Dim zipStream As New System.IO.Compression.GZipStream(ms, System.IO.Compression.CompressionMode.Decompress)
            Dim msgLength As Integer
            Dim array(4) As Byte
            Dim TempPosition As Integer
            Dim TempReadCount As Integer
            ' The last four bytes of a gzip stream hold the uncompressed length, so they are read
            ' first to size the output buffer. BitConverter uses machine byte order, which is
            ' little-endian on x86, the same order gzip stores them in.
            TempPosition = ms.Length - 4
            ms.Position = TempPosition
            ms.Read(array, 0, 4)
            ' GZipStream reads from the current position of ms, so it must be rewound after the
            ' trailer is read.
            ms.Position = 0
            'Read the uncompressed string length
            msgLength = System.BitConverter.ToInt32(array, 0)
            ' gzBuffer is reused as the output buffer; a length of 0 gives ReDim(-1), an empty
            ' array.
            ReDim gzBuffer(msgLength - 1)
            'The uncompress data
            TempPosition = 0
            Do
                TempReadCount = zipStream.Read(gzBuffer, TempPosition, msgLength - TempPosition)
                TempPosition += TempReadCount
            Loop While TempReadCount > 0 AndAlso TempPosition < msgLength

            zipStream.Close()
            ms.Close()
            zipStream.Dispose()
            ms.Dispose()

            Return ByteArrayToString(gzBuffer)
        Else
            ShowError("GeneralClass->Unzip: No value to unzip")
            Return ""
        End If
    End Function

    Public Function GetVolumeLabel(TempDriveLetter As String) As String
        Dim adrive As String = ""

        Try
            ' Dir with vbVolume returns the volume label; any error gives "".
            adrive = Dir(TempDriveLetter & ":\", vbVolume)
        Catch ex As Exception
        End Try
        Return adrive
    End Function

    Public Function GetVolumeSerialNumber(TempDriveLetter As String) As String

        Dim TempVolumeSerialNumber As String = ""

        Try
            ' Backslashes and quotes are escaped for the WQL string literal. DeviceID has the form
            ' "C:", so TempDriveLetter is the letter without a colon. An unknown drive or any
            ' error returns "".
            Dim Searcher As New System.Management.ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_LogicalDisk " & "WHERE DeviceID = '" & TempDriveLetter.Replace("\", "\\").Replace("'", "\'") & ":'")
            For Each Share As System.Management.ManagementObject In Searcher.Get()
                TempVolumeSerialNumber = Share("VolumeSerialNumber").ToString.Trim
            Next
        Catch ex As Exception
        End Try

        Return TempVolumeSerialNumber

    End Function

    Public Function GetAllFiles(TempPath As String, Optional TempConvertBackSlashesToSlashes As Boolean = False) As List(Of String)

        'Return a list of all files within a path. It begins by the subfolder in alphabetic order, then the files in the current folder
        'One blank index item is the first file which would be most of the time The Current Directory, and don't need any path. Other files have a subpath (Left file can just be an absolute file path)

        Dim i As Integer
        Dim TempList As New List(Of String)
        Dim TempListDir As New List(Of String)

        If TempPath.EndsWith("\") = False Then
            TempPath = TempPath + "\"
        End If

        TempListDir = GetAllDirectories(TempPath, TempConvertBackSlashesToSlashes)
        ' The empty entry makes the files of TempPath itself come first, before those of each
        ' subfolder.
        TempListDir.Insert(0, "") 'Current directory of all files
        For Each DirString In TempListDir
            Dim tempfile() As String = IO.Directory.GetFiles(TempPath + DirString)
            For Each FileString In tempfile
                TempList.Add(FileString)
            Next
        Next

        For i = 0 To TempList.Count - 1
            ' GetFiles returns paths prefixed with the searched path, so cutting TempPath.Length
            ' leaves a path relative to TempPath.
            TempList.Item(i) = IO.Path.GetFullPath(TempList.Item(i)).Substring(IO.Path.GetFullPath(TempPath).Length).Replace(IO.Path.DirectorySeparatorChar, "\")
        Next

        'Option to replace backslashes \ by forward slashes / so a file in a Windows machine can be found in a Linux one
        If TempConvertBackSlashesToSlashes = True Then
            For i = 0 To TempList.Count - 1
                TempList.Item(i) = TempList.Item(i).Replace("\", "/")
            Next
        End If

        Return TempList

    End Function

    Public Function GetAllDirectories(TempBasePath As String, Optional TempConvertBackSlashesToSlashes As Boolean = False, Optional TempSubSearch As Boolean = False) As List(Of String)

        'Return a list of all folders of a given path, it search also in sub folder and so on
        'TempSubSearch should not be used, only with this function itself

        Dim i As Integer
        Dim TempList As New List(Of String)

        If TempBasePath.EndsWith("\") = False Then
            TempBasePath = TempBasePath + "\"
        End If

        Dim TempDirList() As String = IO.Directory.GetDirectories(TempBasePath)
        For Each TempDir As String In TempDirList
            TempList.Add(TempDir)
            'Add files in sub folders also
            Dim TempSubList As New List(Of String)
            ' Recursive calls pass TempSubSearch True so they keep full paths; the base path is
            ' stripped and slashes converted only once, at the top level. Each folder is followed
            ' by all of its descendants.
            TempSubList = GetAllDirectories(TempDir, TempConvertBackSlashesToSlashes, True)
            For Each SubDir In TempSubList
                TempList.Add(SubDir)
            Next
        Next

        If TempSubSearch = False Then
            For i = 0 To TempList.Count - 1
                If TempList.Item(i).StartsWith(TempBasePath) Then
                    TempList.Item(i) = TempList.Item(i).Substring(TempBasePath.Length)
                End If
            Next

            'Option to replace backslashes \ by forward slashes / so a file in a Windows machine can be found in a Linux one
            If TempConvertBackSlashesToSlashes = True Then
                For i = 0 To TempList.Count - 1
                    TempList.Item(i) = TempList.Item(i).Replace("\", "/")
                Next
            End If
        End If

        Return TempList

    End Function

    Public Function IsFileDifferentFromFile(TempFileName1 As String, ByRef TempFileName2 As String) As Boolean
        Dim TempBool As Boolean = True
        Dim TempString1 As String = ""
        Dim TempString2 As String = ""
        ' A missing file counts as empty content, so two missing files, or a missing and an empty
        ' file, compare as equal.
        If IO.File.Exists(TempFileName1) = True Then
            TempString1 = General.LoadBinaryFile(TempFileName1)
        End If
        If IO.File.Exists(TempFileName2) = True Then
            TempString2 = General.LoadBinaryFile(TempFileName2)
        End If
        If TempString1 = TempString2 Then
            TempBool = False
        End If
        Return TempBool
    End Function

    Public Function IsFileDifferentFromString(TempFileName As String, ByRef TempString As String) As Boolean
        Dim TempBool As Boolean = True
        ' A missing file always counts as different, even from an empty string.
        If IO.File.Exists(TempFileName) = True Then
            Dim TempString2 As String = ""
            TempString2 = General.LoadBinaryFile(TempFileName)
            If TempString2 = TempString Then
                TempBool = False
            End If
        End If
        Return TempBool
    End Function

    Public Function IsFileDifferentFromListOfString(TempFileName As String, ByRef TempList As List(Of String)) As Boolean

        Dim TempBool As Boolean = False

        ' A missing file or a different line count counts as different; otherwise the loop stops
        ' at the first differing line.
        If IO.File.Exists(TempFileName) = True Then

            Dim TempList2 As New List(Of String)
            Dim i As Integer
            LoadListFromFile(TempFileName, TempList2)

            If TempList2.Count = TempList.Count Then
                i = 0
                While i <= TempList.Count - 1 And TempBool = False
                    If Not TempList.Item(i) = TempList2.Item(i) Then
                        TempBool = True
                    End If
                    i += 1
                End While
            Else
                TempBool = True
            End If

        Else
            TempBool = True
        End If

        Return TempBool

    End Function


    'Return a choosen Filename
    Public Function GetFileToOpen(Optional TempFilter As String = "") As String
        Dim TempString As String = ""
        Dim TempW As New System.Windows.Forms.OpenFileDialog
        Dim TempW2 As System.Windows.Forms.OpenFileDialog = TempW
        With TempW2
            .CheckFileExists = True
            .CheckPathExists = True
            If Not TempFilter = "" Then .Filter = TempFilter
            .ShowDialog()
            ' FileName stays "" when the dialog is cancelled.
            TempString = .FileName
        End With
        Return TempString
    End Function

    'Return a choosen Filename
    Public Function GetFileToSave(Optional TempFilter As String = "", Optional TempAutoAddExtension As Boolean = False) As String
        Dim TempString As String = ""
        Dim TempW As New System.Windows.Forms.SaveFileDialog
        Dim TempW2 As System.Windows.Forms.SaveFileDialog = TempW
        With TempW2
            .CheckPathExists = True
            If Not TempFilter = "" Then .Filter = TempFilter
            .AddExtension = TempAutoAddExtension
            .ShowDialog()
            TempString = .FileName
        End With
        Return TempString
    End Function

    Public Function GetDirectoryToOpen(Optional TempStartDir As String = "") As String

        'Display a dialog box to select a Directory and return its path
        'TempStartDir is the starting folder (can be a nonexisting subfolder)

        Dim TempString As String = ""

        Dim TempFBD As New System.Windows.Forms.FolderBrowserDialog

        With TempFBD

            .RootFolder = Environment.SpecialFolder.Desktop
            If TempStartDir <> "" Then
                .SelectedPath = TempStartDir
            End If

            .Description = "Select the Directory"
            ' Cancelling returns "".
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                TempString = .SelectedPath
            End If

        End With

        Return TempString

    End Function

    Public Function GetFileExtension(TempFileName As String) As String
        If TempFileName.Contains(".") Then
            ' Uses the last dot, so "a.tar.gz" gives "gz".
            Return TempFileName.Substring(TempFileName.LastIndexOf(".") + 1)
        Else
            ShowError("GeneralClass->GetFilExtension: Filename doesn't contain a '.': " & TempFileName)
            Return ""
        End If
    End Function

    Public Function GetFileNameWithoutExtension(TempFileName As String) As String
        Dim TempString As String = ""
        If TempFileName.Contains(".") Then
            ' Uses the last dot; with no dot the name is logged and returned unchanged.
            TempString = TempFileName.Substring(0, TempFileName.LastIndexOf("."))
        Else
            ShowError("GeneralClass->GetFileNameWithoutExtension: Filename doesn't contain a '.': " & TempFileName)
            TempString = TempFileName
        End If
        Return TempString
    End Function
    ''' <summary>
    ''' The name is "Temp File ", the key, a space and the current seconds in two digits; the
    ''' seconds part repeats every minute.
    ''' </summary>
    Public Function GetTempFileName() As String
        'To dynamicaly create a temp file name that should be unique
        Return "Temp File " & GenerateSecurityKey(5, "0123456789") & " " & Format(Now, "ss")
    End Function

    Public Sub SaveJPG(TempImage As Image, TempFileName As String, TempQuality As Long)
        'Save a jpg file from a Image object
        'TempQuality should be between 0 and 100
        ' 90 is high quality, 100 is a litteral copy

        Dim encoderParams As New System.Drawing.Imaging.EncoderParameters(1)
        ' Quality is passed as a Long so the Int64 EncoderParameter overload is used, which the
        ' JPEG quality setting requires.
        encoderParams.Param(0) = New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, TempQuality)
        Dim jpgEncoder As System.Drawing.Imaging.ImageCodecInfo = GetEncoderInfo("image/jpeg")
        TempImage.Save(IO.Path.GetFullPath(TempFileName), jpgEncoder, encoderParams)

    End Sub
    Private Function GetEncoderInfo(ByVal mimeType As String) As System.Drawing.Imaging.ImageCodecInfo
        'Used with SaveJPG function
        Dim j As Integer
        Dim encoders() As System.Drawing.Imaging.ImageCodecInfo
        encoders = System.Drawing.Imaging.ImageCodecInfo.GetImageEncoders()
        For j = 0 To encoders.Length
            If encoders(j).MimeType = mimeType Then
                Return encoders(j)
            End If
        Next j

        Return Nothing
    End Function

    'Check if the file exists
    Public Function Exists(TempFile As String) As Boolean
        Return Microsoft.VisualBasic.FileIO.FileSystem.FileExists(TempFile)
    End Function

    'Return only the filename part without the Path
    Public Function GetFileName(TempFile As String) As String
        Dim TempPath As String = ""
        ' Without a backslash LastIndexOf gives -1, so the whole string is returned. Example:
        ' "C:\a\b.txt" gives "b.txt".
        TempPath = TempFile.Substring(TempFile.LastIndexOfAny("\/") + 1)
        Return TempPath
    End Function

    'Return only the path part from a file
    Public Function GetFilePath(TempFile As String) As String
        Dim TempPath As String = ""
        If TempFile.IndexOfAny("\/") >= 0 Then
            ' Example: "C:\a\b.txt" gives "C:\a\"; a name with no backslash gives "".
            TempPath = TempFile.Substring(0, TempFile.LastIndexOfAny("\/"))
            If TempPath.EndsWith("\") = False Then
                TempPath += "\"
            End If
        End If
        Return TempPath
    End Function

    Public Function CleanFilePath(TempPath As String) As String
        'Resolve a path containing a \..\ and return the cleaned path
        Dim TempString As String = ""
        Dim TempInt As Integer = 0
        Dim TempString2 As String = ""
        Dim TempString3 As String = ""
        TempString = TempPath
        ' Every "..\" needs a folder before it to remove; the loop repeats until none is left.
        TempInt = InStr(TempPath, "..\")
        While TempInt > 0
            ' InStr is 1-based, so TempInt - 2 also cuts the backslash before "..". Example:
            ' "C:\a\b\..\c.txt" gives TempInt 8, TempString2 "C:\a\b" then "C:\a\", TempString3
            ' "c.txt", result "C:\a\c.txt".
            TempString2 = TempString.Substring(0, TempInt - 2)
            TempString2 = TempString2.Substring(0, TempString2.LastIndexOf("\") + 1)
            TempString3 = TempString.Substring(TempInt + 2)
            TempString = TempString2 & TempString3
            TempInt = InStr(TempString, "..\")
        End While
        Return TempString
    End Function

    'Load a File but return its content in a string
    Public Function LoadBinaryFile(TempFileName As String) As String
        Dim TempString As String = ""
        If IO.File.Exists(TempFileName) Then
            Dim TempArr() As Byte = IO.File.ReadAllBytes(TempFileName)
            TempString = General.ByteArrayToString(TempArr)
        End If
        Return TempString
    End Function

    ''' <summary>
    ''' ReadBytes returns fewer than TempLen bytes at the end of the file, so the result can be
    ''' shorter than asked. Position is set on every call, so a kept stream can be read at any
    ''' offset.
    ''' </summary>
    Public Function LoadBinaryData(TempFileName As String, TempPosition As Long, TempLen As Integer, Optional ByRef ErrInfo As String = "", Optional TempStayOpen As Boolean = False, Optional ByRef TempFS As FileStream = Nothing) As String

        'Load data from a existing file, you can start to read at a position, define how many byte you want to read
        'TempStayOpen is used to keep the file open, in that case you need to provide a TempFS variable that would hold a FileStream

        'TempFS As FileStream 
        'Initialy you should Dim a FileStream you pass it as a parameter by reference (example: Dim fs as FileStream ; LoadBinaryData(.....TempStayOpen = True, ByRef fs
        '   The variable will be returned, you should keep it to save it an use it as a parameter for the next call ist this one. When your job is done, and if you have TempStayOpen set to True, you need to close the FileStream

        'TempPosition should come from the End of position of the previous Record (if you follow the record chain)

        Dim TempString As String = ""
        Dim TempArr(TempLen) As Byte
        Dim TempFS2 As FileStream = Nothing

        If TempStayOpen = True Then
            ' FileMode.Open throws if the file does not exist.
            If IsNothing(TempFS) Then TempFS = New FileStream(TempFileName, FileMode.Open)
            TempFS2 = TempFS
        Else
            TempFS2 = New FileStream(TempFileName, FileMode.Open)
        End If

        TempFS2.Position = TempPosition

        Dim r As New BinaryReader(TempFS2)
        TempArr = r.ReadBytes(TempLen)
        ' Closing the BinaryReader also closes the underlying FileStream, so it is skipped when
        ' the stream must stay open; the caller then owns TempFS and has to close it.
        If TempStayOpen = False Then
            r.Close()
        End If

        TempString = ByteArrayToString(TempArr)
        If TempStayOpen = False Then
            TempFS2.Dispose()
        End If
        TempFS = TempFS2
        Return TempString

    End Function

    Public Sub SaveBinaryFile(TempFileName As String, ByRef TempFileData As String, Optional TempCreateMissingDirectories As Boolean = False)
        If TempCreateMissingDirectories = True Then
            Dim TempString As String = ""
            TempString = GetFilePath(TempFileName)
            If IO.Directory.Exists(TempString) = False Then
                IO.Directory.CreateDirectory(TempString)
            End If
        End If
        Dim TempArr() As Byte = General.StringToByteArray(TempFileData)

        If Exists(TempFileName) Then
            Try
                ' A failed delete is only logged; WriteAllBytes below still runs.
                IO.File.Delete(TempFileName)
            Catch ex As Exception
                ShowError("GeneralClass->SaveBinaryFile: Could not delete existing file: " & TempFileName & " error: " & ex.Message)
            End Try
        End If

        IO.File.WriteAllBytes(TempFileName, TempArr)
    End Sub

    Public Function SaveBinaryData(TempFileName As String, TempPosition As Long, TempData As String, Optional ByRef ErrInfo As String = "") As String

        'Save the data from a string in a file that already exists (it is not a create)

        'TempPosition is the Position where you start at and you ovewrite to the end of TempData
        'TempData: a string that you want to save in a file
        'ErrInfo to catch an error message

        Dim TempString As String = ""
        Dim TempArr(TempData.Length - 1) As Byte
        TempArr = StringToByteArray(TempData)

        Try
            ' FileMode.Open requires an existing file. The file is not truncated, so bytes after
            ' the end of TempData keep their old content.
            Using fstrm As New IO.FileStream(TempFileName, IO.FileMode.Open)
                fstrm.Position = TempPosition
                Using bw As New System.IO.BinaryWriter(fstrm)
                    bw.Write(TempArr)
                    bw.Close()
                End Using
                fstrm.Dispose()
            End Using
        Catch ex As Exception
            ShowError("GeneralClass->SaveBinaryData: Error: " & ex.Message)
            ErrInfo = ex.Message
        End Try

        Return TempString

    End Function

    Public Function SaveBinaryData(TempFileName As String, TempPosition As Long, TempData() As UInteger, Optional ByRef ErrInfo As String = "") As String

        'Save the data from a string in a file

        'TempPosition: Is the Position where you start at and you ovewrite to the end of TempData the file will be created if not exists
        'TempData: an array of UInt to save in a file
        'ErrInfo to catch an error message

        Dim TempString As String = ""
        Dim TempLng As Long

        ' OpenOrCreate creates the file if needed, and each UInteger is written as 4 bytes in
        ' little-endian order. Unlike the string overload, errors are not caught here and ErrInfo
        ' is never set.
        Using fstrm As New System.IO.FileStream(TempFileName, IO.FileMode.OpenOrCreate)
            fstrm.Position = TempPosition
            Using bw As New System.IO.BinaryWriter(fstrm)
                For TempLng = TempData.GetLowerBound(0) To TempData.GetUpperBound(0)
                    bw.Write(TempData(TempLng))
                Next
                bw.Close()
            End Using
            fstrm.Dispose()
        End Using

        Return TempString

    End Function

    Public Sub AppendBinaryFile(TempFileName As String, ByRef TempFileData As String, Optional ByRef ErrInfo As String = "")
        'Add data to the end of a file, file would be created if not existing

        'TempFileName: The file that you want to modify
        'TempFileData: the string that will be appended
        ' ErrInfo: a string that could be empty or will receive an error message

        Try
            ' Append mode creates the file if it does not exist and always writes at the end.
            Using fstrm As New IO.FileStream(TempFileName, IO.FileMode.Append)
                Using bw As New System.IO.BinaryWriter(fstrm)
                    bw.Write(General.StringToByteArray(TempFileData))
                    bw.Close()
                End Using
                fstrm.Dispose()
            End Using
        Catch ex As Exception
            ShowError("GeneralClass->AppendBinaryFile: Error: " & ex.Message)
            ErrInfo = ex.Message
        End Try

    End Sub

    'Return the size of a file
    Public Function GetFileLength(TempFileName As String) As Long
        ' A missing file returns 0, the same as an empty file.
        If IO.File.Exists(TempFileName) Then
            Dim TempFileInfo As New FileInfo(TempFileName)
            Return TempFileInfo.Length
        Else
            Return 0
        End If
    End Function

    'Count the number of file in a Directory
    Public Function GetFileCount(strPath As String) As Integer
        Try
            ' Counts only files directly in strPath, not in subfolders; any error is logged and
            ' returns 0.
            Return IO.Directory.GetFiles(strPath).Length
        Catch ex As Exception
            ShowError("GeneralClass->GetFileCount Error: " & ex.Message)
            Return 0
        End Try
    End Function

    'Used to open file
    Public Function OpenDocument(DocName As String) As Boolean
        Try
            ' Opens DocName with its associated program through the shell; any failure returns
            ' False.
            System.Diagnostics.Process.Start(DocName)
            Return True
        Catch
            Return False
        End Try
    End Function

End Class
