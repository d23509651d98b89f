' Keeps the data folder path in the current user's registry and loads or saves the settings file
' inside it. Load reads the whole file into a list of lines and hands that same list to each
' object's SetSettings with decryption on. Save gathers pairs from each object's GetSettings with
' encryption on and writes them as alternating lines. DataPath, usually set by LoadDataPath, must
' end with a separator, because file paths are plain concatenations with SettingsDataFile.
Imports System.IO

Public Class SettingsClass

    ' Temporal Variables

    Public DataPath As String = ""
    Public SettingsDataFile As String = ""
    Public Restart As Boolean
    Public Language As New LanguageClass
    Public ChatServer As New ChatServerClass(Nothing)
    Public Server As New ServerClass

    ''' <summary>
    ''' Copies only DataPath and Restart, and IsDifferent compares only DataPath; the language, chat
    ''' server and server members are left out of both.
    ''' </summary>
    Public Sub CopyTo(TempSettings As SettingsClass)
        TempSettings.DataPath = DataPath
        TempSettings.Restart = Restart
    End Sub

    Public Function IsDifferent(TempObject As SettingsClass) As Boolean
        Dim bDifferent As Boolean = False
        If DataPath <> TempObject.DataPath Then bDifferent = True

        Return bDifferent
    End Function

    'Paths-------------------------------------------------------------------------------------------------------------

    Public Sub LoadDataPath()
        Dim oKey As Microsoft.Win32.RegistryKey

        ' Opened with read rights only; a missing key or a missing DataPath value leaves DataPath
        ' empty.
        oKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Peltavo\" & Application.ProductName & "\", Microsoft.Win32.RegistryKeyPermissionCheck.Default, System.Security.AccessControl.RegistryRights.ExecuteKey)
        If IsNothing(oKey) = False Then
            DataPath = oKey.GetValue("DataPath", "")
            oKey.Close()
        Else
            DataPath = ""
        End If
    End Sub

    Public Sub SaveDataPath()
        Dim oKey As Microsoft.Win32.RegistryKey

        ' Creating the key first means the writable OpenSubKey below finds it on the first save
        ' instead of returning Nothing.
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Peltavo\" & Application.ProductName & "\", Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree).Close()
        oKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Peltavo\" & Application.ProductName & "\", True)

        oKey.SetValue("DataPath", DataPath)
        oKey.Close()
    End Sub

    'Files-------------------------------------------------------------------------------------------------------------
    Public Function Load(ByRef TempObjects As List(Of Object)) As Boolean
        Dim TempReader As StreamReader
        Dim TempList As New List(Of String)

        If File.Exists(DataPath & SettingsDataFile) = False Then
            ' The default file comes from Prg.ResourcePath; this copy sits outside the Try, so its
            ' exceptions reach the caller.
            System.IO.File.Copy(Prg.ResourcePath & SettingsDataFile, DataPath & SettingsDataFile)
        End If

        If File.Exists(DataPath & SettingsDataFile) = True Then
            Try
                TempReader = New StreamReader(DataPath & SettingsDataFile)

                Do While TempReader.EndOfStream = False
                    TempList.Add(TempReader.ReadLine())
                Loop

                TempReader.Close()

                For Each cObject In TempObjects
                    ' Late-bound call: each object must offer SetSettings taking the line list and
                    ' a Boolean.
                    cObject.SetSettings(TempList, True)
                Next
            Catch ex As Exception
                Prg.ErrorManager.AddError("SettingsClass->Load: " & ex.Message)
            End Try

            ' Returns True whenever the file exists, even when reading failed and only an error
            ' was logged.
            Return True
        End If

        Return False
    End Function

    Public Sub Save(ByRef TempObjects As List(Of Object), Password As String)
        Dim cStreamWrite As StreamWriter
        Dim TempCodes As New List(Of String)
        Dim TempValues As New List(Of String)
        Dim TempIndex As Integer

        For Each cObject In TempObjects
            cObject.GetSettings(TempCodes, TempValues, True)
        Next

        ' Overwrites the file; a value containing a line break would shift the code/value pairing
        ' on the next Load.
        cStreamWrite = New StreamWriter(DataPath & SettingsDataFile, False)
        For TempIndex = 0 To TempCodes.Count - 1
            cStreamWrite.WriteLine(TempCodes(TempIndex))
            cStreamWrite.WriteLine(TempValues(TempIndex))
        Next
        cStreamWrite.Flush()
        cStreamWrite.Close()
        cStreamWrite = Nothing
    End Sub

End Class
