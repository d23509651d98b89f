' Holds the program-wide state: paths, the error manager, settings, language, client, predicates,
' the database object and a website status record. The constructor registers the settings,
' language and client objects in SettingObjects and gives the new DBClass the Client field.
' History entries raised by the DBClasses history object are added to a list kept only in memory.
Imports DBClasses
Imports System.Threading
Imports System.Management
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.Devices
Imports System.Net.Sockets
Imports System.Net.Mail
Imports System.Threading.Thread
Imports Microsoft.Win32

Public Class ProgramClass

    Public DBReady As Boolean = False
    Public ErrorManager As New ErrorManagerClass With {.BalloonText = "An error occured."}
    Public ClosedProgram As Boolean = False
    Protected _History As New List(Of HistoryClass) 'Temporary user only history
    Public ProgramPath As String = ""
    Public ResourcePath As String = ""

    Public Settings As New SettingsClass
    Public Language As New LanguageClass
    Public Client As New ClientClass
    Public Predicates As New PredicatesClass
    Public SettingObjects As New List(Of Object)

    Public DB As DBClass = Nothing
    ''' <summary>
    ''' Declared WithEvents so each HistoryEvent it raises reaches GlobalHistoryEventAdd through the
    ''' Handles clause.
    ''' </summary>
    Private WithEvents GlobalHistoryEvent As New DBClasses.HistoryClass

    Public Property History() As List(Of HistoryClass)
        Get
            Return _History
        End Get
        Set(ByVal value As List(Of HistoryClass))
            _History = value
        End Set
    End Property

    Public Sub GlobalHistoryEventAdd(ByRef Temp As HistoryClass) Handles GlobalHistoryEvent.HistoryEvent
        _History.Add(Temp)
    End Sub

    Public KeepLocalHistoryMonths As Integer = 0
    Public KeepGlobalHistoryMonths As Integer = 0
    Public StatusWebSite As New StatusClass

    Public Const DataFileExtension As String = "php"

    Public PHPFileAccess As New PHPFileAccessClass

    Public Sub New()
        SettingObjects.Add(Settings)
        SettingObjects.Add(Language)
        SettingObjects.Add(Client)
        DB = New DBClass
        DB.Client = Client
        ' Seeds the status record with two starting entries, UpdatedPercent at 0 and Activity as
        ' Ready.
        StatusWebSite.Data.Add(0, "UpdatedPercent", Nothing, Nothing)
        StatusWebSite.Data.Add("Ready", "Activity", Nothing, Nothing)
    End Sub

    Public Sub SetCulture()
        ' Only the calling thread's culture changes; other threads keep their own, so en-US number
        ' and date formatting applies only where this has run.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
    End Sub

End Class
