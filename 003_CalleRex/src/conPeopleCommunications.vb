' A user control that shows an HTML document in an embedded web browser and lets the user zoom it,
' print it or open it in a separate browser window. The constructor stores the person monitor and
' tab panel, and Initialise then reads the person from that monitor and loads the HTML file into
' the browser. Initialise needs a monitor from the constructor, because it reads
' CurrentPersonMonitor without a null check.
Option Explicit On

Imports System.Web
Imports System.Runtime.InteropServices
Public Class conPeopleCommunications
    Private CurrentPerson As DBClasses.PersonClass
    Private CurrentPersonMonitor As ObjectMonitorClass = Nothing
    Private WithEvents TabPanel As tabControlWithCloseButtons = Nothing

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB
    Private Initialised As Boolean = False

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub

    Public Sub Initialise()
        ' The flag makes every call after the first do nothing, so the file is loaded only once.
        If Not Initialised Then
            Initialised = True

            CurrentPerson = CType(CurrentPersonMonitor.MonitoredObject, DBClasses.PersonClass)

            WebBrowser1.DocumentText = ModGeneral.General.LoadBinaryFile("c:\FactureTest.html")
        End If
    End Sub

    Private Sub bPersoneMailZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPersoneMailZoom.Click
        Dim frmWebBrowser As New fWebBrowser

        ' Lets pending window messages run before the current Url is read.
        System.Windows.Forms.Application.DoEvents()
        ' A page reached by navigation is reopened by its URL, while content set through
        ' DocumentText is copied across as a stream.
        If WebBrowser1.Url.AbsolutePath <> "blank" Then
            frmWebBrowser.WebBrowser1.Url = WebBrowser1.Url
        Else
            frmWebBrowser.WebBrowser1.DocumentStream = WebBrowser1.DocumentStream
        End If
        frmWebBrowser.Show()
    End Sub

    Private Sub conPeopleCommunications_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub comboZoom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboZoom.SelectedIndexChanged
        Try
            Dim TempWebBrowser As Object = Nothing

            TempWebBrowser = WebBrowser1.ActiveXInstance

            ' Val reads the leading number, so "150%" gives 150 and text that is not a number
            ' gives 0.
            Dim Levels As Integer = Val(Me.comboZoom.Text)
            ' This is a late-bound call on the ActiveX browser, so any failure goes to the Catch
            ' and is logged.
            TempWebBrowser.ExecWB(Exec.OLECMDID_OPTICAL_ZOOM, ExecOpt.OLECMDEXECOPT_DONTPROMPTUSER, Levels - 0, IntPtr.Zero)
        Catch ex As Exception
            Prg.ErrorManager.AddError("conPeopleCommunications->comboZoom_SelectedIndexChanged: " & ex.Message)
        End Try
    End Sub

    Private Enum Exec
        OLECMDID_OPTICAL_ZOOM = 63
    End Enum
    Private Enum ExecOpt
        OLECMDEXECOPT_DODEFAULT = 0
        OLECMDEXECOPT_PROMPTUSER = 1
        OLECMDEXECOPT_DONTPROMPTUSER = 2
        OLECMDEXECOPT_SHOWHELP = 3
    End Enum

    Public Sub New(Optional ByRef TempPersonMonitor As ObjectMonitorClass = Nothing, _
                   Optional ByRef TempTabPanel As tabControlWithCloseButtons = Nothing)
        MyBase.New()

        InitializeComponent()

        ' Without a monitor, the tab panel argument is also ignored, and the person, monitor and
        ' panel stay Nothing.
        If Not IsNothing(TempPersonMonitor) Then
            CurrentPersonMonitor = TempPersonMonitor
            CurrentPerson = CType(TempPersonMonitor.MonitoredObject, DBClasses.PersonClass)
            TabPanel = TempTabPanel

        End If

    End Sub

    Private Sub bPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPrint.Click
        WebBrowser1.Print()
    End Sub
End Class
