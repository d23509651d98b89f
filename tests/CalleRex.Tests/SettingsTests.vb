Imports CalleRex
Imports DBClasses
Imports Xunit

''' <summary>
''' The POS keeps its settings in "POS Data.txt" (tag line, value line), copied from the
''' Resources template on first start and written back by Configure and Global Settings.
''' </summary>
Public Class SettingsTests

    ''' <summary>
    ''' Ends with a directory separator because callers append file names to it directly, as in
    ''' `ResourcePath &amp; "Language.txt"` below.
    ''' </summary>
    Private Shared ReadOnly ResourcePath As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Resources") & IO.Path.DirectorySeparatorChar

    ''' <summary>
    ''' The list's order is fixed: the tests read it by index (1 language, 2 client, 3 POS settings,
    ''' 4 UI). The ByRef argument hands back the same SettingsClass as element 0, already typed.
    ''' </summary>
    Private Shared Function NewSettingObjects(ByRef TempSettings As SettingsClass) As List(Of Object)
        ' The objects and order of Prg.Initialise; the language file is loaded before the settings.
        ModGeneral.Prg.ResourcePath = ResourcePath
        ' SettingsDataFile is only a file name; a caller must set DataPath before Load or Save so
        ' the file resolves inside that folder.
        TempSettings = New SettingsClass With {.SettingsDataFile = "POS Data.txt"}
        Dim TempLanguage As New LanguageClass
        ' The language is loaded here, before any Load, because the first-start test reads the
        ' current language name and a translation right after loading the settings.
        TempLanguage.Load(ResourcePath & "Language.txt")
        Return New List(Of Object) From {TempSettings, TempLanguage, New ClientClass, New POSSettingsClass, New UIClass}
    End Function

    ''' <summary>
    ''' The GUID, formatted without hyphens, gives each call a folder that cannot already hold "POS
    ''' Data.txt". Load then takes the first-start path and copies the template, and tests never
    ''' share a settings file.
    ''' </summary>
    Private Shared Function NewDataPath() As String
        Dim TempPath As String = IO.Path.Combine(IO.Path.GetTempPath(), "CalleRexTests" & Guid.NewGuid.ToString("N")) & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(TempPath)
        Return TempPath
    End Function

    <Fact>
    Public Sub FirstStart_CopiesTheTemplate_AndReadsTheConnectionSettings()
        Dim TempSettings As SettingsClass = Nothing
        Dim TempObjects As List(Of Object) = NewSettingObjects(TempSettings)
        TempSettings.DataPath = NewDataPath()

        ' The new folder is empty, so True here means the template was copied and then read. The
        ' assertions that follow check the copy exists and that the client received the template's
        ' connection values.
        Assert.True(TempSettings.Load(TempObjects))

        Assert.True(IO.File.Exists(TempSettings.DataPath & "POS Data.txt"))
        Dim TempClient As ClientClass = TempObjects(2)
        Assert.Equal("127.0.0.1", TempClient.ServerIP)
        Assert.Equal(5001, TempClient.PortNo)
        Assert.True(TempClient.DirectConnect)
        Assert.False(TempClient.AutoConnect)
        Assert.Equal("", TempClient.Name)
        Dim TempLanguage As LanguageClass = TempObjects(1)
        Assert.Equal("English", TempLanguage.CurrentLanguageName)
        Assert.Equal("Demonstration version.", TempLanguage.Translate("[Demo]"))
    End Sub

    <Fact>
    Public Sub Save_ThenLoad_GivesBackEverySettingObject()
        Dim TempSettings As SettingsClass = Nothing
        Dim TempObjects As List(Of Object) = NewSettingObjects(TempSettings)
        TempSettings.DataPath = NewDataPath()
        Dim TempClient As ClientClass = TempObjects(2)
        TempClient.Name = "POS1"
        TempClient.Password = "secret"
        TempClient.ServerIP = "127.0.0.2"
        TempClient.PortNo = 5002
        TempClient.AutoConnect = True
        CType(TempObjects(3), POSSettingsClass).PictureEditorProgram = "gimp"
        CType(TempObjects(4), UIClass).POSMenuButtonsStyle = UIClass.eMenuButtonsStyles.SmallIcon
        ' Writes every object of the list back into the temporary DataPath, replacing the template
        ' values changed above.
        TempSettings.Save(TempObjects)

        ' A fresh set of objects pointed at the same folder. Whatever matches afterwards must have
        ' come from the saved file, not from the objects set above or from the template.
        Dim TempLoadedSettings As SettingsClass = Nothing
        Dim TempLoaded As List(Of Object) = NewSettingObjects(TempLoadedSettings)
        TempLoadedSettings.DataPath = TempSettings.DataPath
        Assert.True(TempLoadedSettings.Load(TempLoaded))

        Dim TempLoadedClient As ClientClass = TempLoaded(2)
        ' IsDifferent returning False means the reloaded client agrees with the one that was saved
        ' in every field it compares. The lines after it check some of those fields one by one.
        Assert.False(TempClient.IsDifferent(TempLoadedClient))
        Assert.Equal("POS1", TempLoadedClient.Name)
        Assert.Equal("secret", TempLoadedClient.Password)
        Assert.Equal(5002, TempLoadedClient.PortNo)
        Assert.True(TempLoadedClient.AutoConnect)
        Assert.Equal("gimp", CType(TempLoaded(3), POSSettingsClass).PictureEditorProgram)
        Assert.Equal(UIClass.eMenuButtonsStyles.SmallIcon, CType(TempLoaded(4), UIClass).POSMenuButtonsStyle)
    End Sub
End Class
