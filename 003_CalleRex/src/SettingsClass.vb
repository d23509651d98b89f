''' <summary>
''' Holds the data folder and settings file name, and reads and writes the shared settings text file
''' for a list of settings objects. The file alternates lines: an index such as
''' [SettingsClass][DataPath], then its value. Save collects index and value lists from each
''' object's GetSettings and writes them in pairs, while Load reads every line and gives the whole
''' list to each object's SetSettings. The data folder path itself is kept in the current user's
''' registry.
''' </summary>
Public Class SettingsClass
    Public Shared ClassName As String = "[SettingsClass]"
    Public SettingsDataFile As String = ""  'General settings.
    Public DataPath As String = ""  'General settings.
    Public Restart As Boolean 'General settings.
    ''' <summary>
    ''' Copies DataPath and Restart but not SettingsDataFile.
    ''' </summary>
    Public Sub CopyTo(ByVal TempSettings As SettingsClass)
        'General:
        TempSettings.DataPath = DataPath
        TempSettings.Restart = Restart
    End Sub
    ''' <summary>
    ''' Compares only DataPath, so a change to Restart alone reports no difference.
    ''' </summary>
    Public Function IsDifferent(ByVal TempObject As SettingsClass) As Boolean
        Dim TempResult As Boolean = False
        'General:
        If Not DataPath = TempObject.DataPath Then
            TempResult = True
        End If
        Return TempResult
    End Function
    ''' <summary>
    ''' Appends one index and value pair; both lists must stay the same length, because Save pairs
    ''' them by position.
    ''' </summary>
    Public Sub GetSettings(ByRef TempIndex As List(Of String), ByRef TempValue As List(Of String))
        'General:
        TempIndex.Add(ClassName + "[DataPath]")
        TempValue.Add(DataPath)
    End Sub
    ''' <summary>
    ''' Works as a two-line state machine: a line equal to a known index is kept in
    ''' TempCurrentIndex, and on the next pass the first Select reads the following line as its
    ''' value before the index is cleared.
    ''' </summary>
    Public Sub SetSettings(ByVal TempList As List(Of String))
        Dim TempString As String
        Dim TempCurrentIndex As String = ""
        For Each TempString In TempList
            'General:
            Select Case TempCurrentIndex
                Case ClassName + "[]"
            End Select
            TempCurrentIndex = ""
            Select Case TempString
                Case ClassName + "[]"
                    'General:
                    TempCurrentIndex = TempString
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Opens the product's key under HKEY_CURRENT_USER\Software for reading. A missing key or a
    ''' missing value leaves DataPath empty, which makes InitialisePaths ask for a folder.
    ''' </summary>
    Public Sub LoadDataPath()
        Dim TempKey As Microsoft.Win32.RegistryKey
        TempKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Peltavo\" + Application.ProductName + "\", _
                                                                  Microsoft.Win32.RegistryKeyPermissionCheck.Default, _
                                                                  Security.AccessControl.RegistryRights.ExecuteKey)
        If Not IsNothing(TempKey) Then
            DataPath = TempKey.GetValue("DataPath", "")
            TempKey.Close()
        Else
            DataPath = ""
        End If
    End Sub
    ''' <summary>
    ''' CreateSubKey makes sure the key exists and is closed at once, before it is reopened
    ''' writable. The value is stored as a string, even when empty.
    ''' </summary>
    Public Sub SaveDataPath()
        Dim RegKey As Microsoft.Win32.RegistryKey
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Peltavo\" + Application.ProductName + "\", Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree).Close()
        RegKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Peltavo\" + Application.ProductName + "\", True)
        RegKey.SetValue("DataPath", DataPath)
        RegKey.Close()
    End Sub
    ''' <summary>
    ''' With no file given, the path is DataPath plus SettingsDataFile, for example D:\Data\POS
    ''' Data.txt. A missing file is first copied from the resources folder, and File.Copy throws if
    ''' that default is missing too. Read and SetSettings errors are logged and Load still returns
    ''' True, so True means the file exists.
    ''' </summary>
    Public Function Load(ByRef TempObjects As List(Of Object), Optional ByVal TempFile As String = "") As Boolean
        If TempFile = "" Then
            TempFile = DataPath + SettingsDataFile
        End If
        If Not IO.File.Exists(TempFile) Then
            IO.File.Copy(Prg.ResourcePath + SettingsDataFile, TempFile)
        End If
        If IO.File.Exists(TempFile) Then
            Dim MyFile As IO.StreamReader
            Dim TempContent As New List(Of String)
            Try
                MyFile = New IO.StreamReader(TempFile)
                While Not MyFile.EndOfStream
                    TempContent.Add(MyFile.ReadLine())
                End While
                MyFile.Close()
                ' Every object receives the full line list and picks out its own indexes.
                For Each TempObject In TempObjects
                    TempObject.SetSettings(TempContent)
                Next

            Catch ex As Exception
                Prg.ErrorManager.AddError("SettingsClass->Load: " + ex.Message)
            End Try
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Overwrites the whole file, so settings from objects not in TempObjects are lost.
    ''' </summary>
    Public Sub Save(ByRef TempObjects As List(Of Object), Optional ByVal TempFile As String = "")
        Dim TempIndex As New List(Of String)
        Dim TempValue As New List(Of String)
        If TempFile = "" Then
            TempFile = DataPath + SettingsDataFile
        End If
        For Each TempObject In TempObjects
            TempObject.GetSettings(TempIndex, TempValue)
        Next

        Dim MyFile As New IO.StreamWriter(TempFile, False)
        For TempField = 0 To TempIndex.Count - 1
            MyFile.WriteLine(TempIndex(TempField))
            MyFile.WriteLine(TempValue(TempField))
        Next
        MyFile.Flush()
        MyFile.Close()
        MyFile = Nothing
    End Sub
End Class
