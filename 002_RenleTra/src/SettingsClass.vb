' Keeps program-wide settings: the data folder is stored in the current user's registry, while the
' other values go to a text file of alternating tag and value lines. Load and Save take a list of
' objects and call their SetSettings or GetSettings by late binding, so one file holds the tags of
' every contributing object, each prefixed with its class name. The default file path is DataPath
' followed by SettingsDataFile, so LoadDataPath must run before Load or Save rely on it.
Imports System.Collections.Generic
Imports System.Security.AccessControl
Imports Microsoft.Win32

Public Class SettingsClass

    Public Shared ClassName As String = "[SettingsClass]"
    Public SettingsDataFile As String = ""


    Public DataPath As String = ""
    Public WebFilesPath As String = ""
    Public PreloadInvoicesYears As Integer = 1
    Public Restart As Boolean


    Public Sub CopyTo(ByVal TempSettings As SettingsClass)
        TempSettings.DataPath = Me.DataPath
        TempSettings.Restart = Me.Restart

        TempSettings.WebFilesPath = Me.WebFilesPath
        TempSettings.PreloadInvoicesYears = Me.PreloadInvoicesYears
    End Sub

    ''' <summary>
    ''' Only DataPath, WebFilesPath and PreloadInvoicesYears are compared; Restart does not count as
    ''' a difference.
    ''' </summary>
    Public Function IsDifferent(ByVal TempObject As SettingsClass) As Boolean
        Dim TempBoolean As Boolean = False

        If Me.DataPath <> TempObject.DataPath Then
            TempBoolean = True
        End If

        If Me.WebFilesPath <> TempObject.WebFilesPath Then
            TempBoolean = True
        End If

        If Me.PreloadInvoicesYears <> TempObject.PreloadInvoicesYears Then
            TempBoolean = True
        End If

        Return TempBoolean
    End Function


    ''' <summary>
    ''' Each tag and its value are added together, so index i of one list matches index i of the
    ''' other; DataPath is not written to the file.
    ''' </summary>
    Public Sub GetSettings(ByRef TempIndex As List(Of String), ByRef TempValue As List(Of String))
        TempIndex.Add(ClassName & "[WebFilesPath]") : TempValue.Add(WebFilesPath)
        TempIndex.Add(ClassName & "[PreloadInvoicesYears]") : TempValue.Add(PreloadInvoicesYears.ToString)
    End Sub


    ''' <summary>
    ''' A two-step scan: a known tag line is remembered and the next line is taken as its value. The
    ''' [DataPath] tag is recognised but nothing is assigned for it, and Val turns non-numeric year
    ''' text into 0.
    ''' </summary>
    Public Sub SetSettings(ByVal TempList As List(Of String))
        Dim TempLine As String
        Dim TempLastProperty As String
        TempLastProperty = ""
        For Each TempLine In TempList
            Select Case TempLastProperty
                Case ClassName & "[WebFilesPath]" : WebFilesPath = TempLine
                Case ClassName & "[PreloadInvoicesYears]" : PreloadInvoicesYears = Val(TempLine)
            End Select

            TempLastProperty = ""
            Select Case TempLine
                Case ClassName & "[DataPath]"
                Case ClassName & "[WebFilesPath]"
                Case ClassName & "[PreloadInvoicesYears]"
                Case Else : Continue For
            End Select

            TempLastProperty = TempLine
        Next
    End Sub

    Public Sub LoadDataPath()
        ' Opened read-only; if the key does not exist DataPath keeps its current value, and a
        ' missing value name gives an empty string.
        Dim TempKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Peltavo\" & Application.ProductName & "\", RegistryKeyPermissionCheck.Default, RegistryRights.ExecuteKey)
        If IsNothing(TempKey) = False Then
            DataPath = TempKey.GetValue("DataPath", "")
            TempKey.Close()
        End If
    End Sub

    Public Sub SaveDataPath()
        ' Creating the key first ensures the writable OpenSubKey below finds it instead of
        ' returning Nothing.
        Registry.CurrentUser.CreateSubKey("Software\Peltavo\" & Application.ProductName & "\", RegistryKeyPermissionCheck.ReadWriteSubTree).Close()
        Dim TempKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Peltavo\" & Application.ProductName & "\", True)

        TempKey.SetValue("DataPath", DataPath)

        TempKey.Close()
    End Sub


    Public Function Load(ByRef TempObjects As List(Of Object), Optional ByVal TempFile As String = "") As Boolean
        ' No separator is inserted, so DataPath must end with one for the default path to point
        ' inside that folder.
        If TempFile = "" Then TempFile = DataPath & SettingsDataFile

        If IO.File.Exists(TempFile) Then
            Dim TempReader As IO.StreamReader
            Dim TempLines As New List(Of String)

            Dim TempObject As Object
            Try
                'Open File
                TempReader = New IO.StreamReader(TempFile)
                'Load Data File
                While Not TempReader.EndOfStream
                    TempLines.Add(TempReader.ReadLine)
                End While
                TempReader.Close()

                'Give Data to Objects
                For Each TempObject In TempObjects
                    ' Every object gets the whole line list and picks out only its own tags; an
                    ' object lacking a matching SetSettings raises an error that is caught and
                    ' logged below.
                    TempObject.SetSettings(TempLines)
                Next

            Catch ex As Exception
                ModGeneral.Prg.ErrorManager.AddError("SettingsClass->Load: " & ex.Message)
            End Try

            ' True only means the file existed; a read or parsing error is logged but still
            ' returns True.
            Return True
        End If

        Return False
    End Function


    Public Sub Save(ByRef TempObjects As List(Of Object), Optional ByVal TempFile As String = "")
        Dim TempWriter As IO.StreamWriter

        Dim TempObject As Object
        Dim TempCodes As New List(Of String)
        Dim TempValues As New List(Of String)
        Dim TempIndex As Integer

        If TempFile = "" Then TempFile = DataPath & SettingsDataFile

        'Get Data
        For Each TempObject In TempObjects
            TempObject.GetSettings(TempCodes, TempValues)
        Next

        'Save Data
        TempWriter = New IO.StreamWriter(TempFile, False)
        For TempIndex = 0 To TempCodes.Count - 1
            'Write Data
            TempWriter.WriteLine(TempCodes.Item(TempIndex))
            TempWriter.WriteLine(TempValues.Item(TempIndex))
        Next
        TempWriter.Flush()
        TempWriter.Close()
        TempWriter = Nothing
    End Sub


End Class
