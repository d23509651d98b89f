Option Explicit On
Imports System.Data.SqlClient
''' <summary>
''' Holds one tab per person, found by the tab tag, which is the person's WorkUID as text.
''' </summary>
Public Class conPeoplePerson
    '-------------------------------------------------------------------------------------
    ' Class Name : conPeoplePerson
    ' Description: Control that holds a tabControl for showing Persons
    ' Language   : Visual Basic .Net
    ' Date       : 18 April 2011
    '-------------------------------------------------------------------------------------

    'Class Variable declarations
    'Public classes
    Private Initialised As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI

#Region "Initialisation related"

    Public Sub Initialise()
        If Not Initialised Then
            Initialised = True
        End If
    End Sub

#End Region

#Region "Person control related"

    ''' <summary>
    ''' When TempShowPersonTab is True, an open tab is brought forward. Otherwise it is only looked
    ''' up and left unselected. A missing tab is created either way, so each WorkUID gets one tab.
    ''' </summary>
    Public Sub ShowPerson(ByRef TempPerson As PersonClass, Optional ByVal TempShowPersonTab As Boolean = True)
        'purpose: show a Person in a new or existing tab
        If TempShowPersonTab Then
            Dim TempTab As TabPage = General.SelectTabByTag(Me.tabControlPerson, TempPerson.WorkUID.ToString)
            If IsNothing(TempTab) Then
                AddPersonTab(TempPerson, TempShowPersonTab)
                Dim PersonTab As tabPagePerson = DirectCast(General.FindTabByTag(Me.tabControlPerson, TempPerson.WorkUID.ToString).Controls(0), tabPagePerson)
            End If
        Else
            Dim TempTab As TabPage = General.FindTabByTag(Me.tabControlPerson, TempPerson.WorkUID.ToString)
            If IsNothing(TempTab) Then
                'Tab does not exist so create it
                AddPersonTab(TempPerson, TempShowPersonTab)
                Dim PersonTab As tabPagePerson = DirectCast(General.FindTabByTag(Me.tabControlPerson, TempPerson.WorkUID.ToString).Controls(0), tabPagePerson)
            End If
        End If
    End Sub

    Private Sub AddPersonTab(ByRef TempPerson As PersonClass, ByVal TempSelectTab As Boolean)
        'Purpose: used to add a PersonTabPage to a Tab Page
        Dim PersonTabPage As TabPage = New TabPage
        ' A wait cursor shows while the tab page and its person control are built.
        Dim OldCursor As Cursor = Me.Cursor()
        Me.Cursor = Cursors.WaitCursor()
        Dim PersonTab As tabPagePerson = Nothing
        'create new tab and control
        PersonTab = New tabPagePerson(PersonTabPage, Me.tabControlPerson, TempPerson)
        ' The WorkUID text becomes the tab tag that ShowPerson searches for and the history
        ' control matches on close.
        UI.TabAddTabPage(PersonTabPage, TempPerson.Name, (TempPerson.WorkUID).ToString, Me.tabControlPerson, TempPerson, PersonTab)
        Me.Cursor = OldCursor
        If TempSelectTab Then Me.tabControlPerson.SelectTab(PersonTabPage)
    End Sub

    ''' <summary>
    ''' When the last person tab closes, the section returns to People search.
    ''' </summary>
    Private Sub LastTabClosed() Handles tabControlPerson.LastTabClosed
        'Purpose: set the UI to its default
        UI.UIShowSection("People", "Search")
    End Sub

#End Region

#Region "Control procedures"

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub conPeoplePerson_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Purpose: set up the tabControls
        tabControlPerson.TabPages.Clear()

        tabControlPerson.ImageList = TabPeopleImages

    End Sub

#End Region
End Class
