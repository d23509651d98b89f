''' <summary>
''' Builds the People section as a flow menu with Add, Person and Search buttons and opens it on
''' Search. Person and Search each host their own panel, while Add has none. Initialise runs only
''' once, guarded by a flag, and it creates the menu that ShowPerson and ShowSection use, so it must
''' run before either of them. A click on Add reaches FlowButtonClicked, which asks for
''' confirmation, gets a new work UID, adds a Person object and asks the UI to show it.
''' </summary>
Public Class conPeople
    Dim Initialised As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI                                                       '3. Declare WithEvents
    Private WithEvents MyFlowMenu As conFlowMenu = Nothing
    ''' <summary>
    ''' Two image lists give each button a large and a small picture, looked up by the same key as
    ''' the button name.
    ''' </summary>
    Private MyPicturesHolderBig = fHolder.ilButtonPictures50
    Private MyPicturesHolderMini = fHolder.ilButtonPictures25

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub Initialise()                                                 '1. Initialise
        If Initialised = False Then
            Initialised = True

            MyFlowMenu = New conFlowMenu(UIClass.eMenuButtonsItem.People, UI.PeopleMenuButtonsStyle)
            MyFlowMenu.FlowNoteSection = "People"
            MyFlowMenu.Initialise()
            MyFlowMenu.flowNotes.Visible = True

            ' Add passes Nothing as its panel, so clicking it does not switch content and is
            ' handled in FlowButtonClicked instead.
            MyFlowMenu.AddButton("Add", _
                                 "Add Person", _
                                 Nothing, _
                                 MyPicturesHolderBig.Images("Add"), _
                                 MyPicturesHolderMini.Images("Add"))
            MyFlowMenu.AddButton("Person", _
                                 "Person", _
                                 New conPeoplePerson, _
                                 MyPicturesHolderBig.Images("Person"), _
                                 MyPicturesHolderMini.Images("Person"))
            MyFlowMenu.AddButton("Search", _
                                 "Search", _
                                 New conPeopleSearch, _
                                 MyPicturesHolderBig.Images("Search"), _
                                 MyPicturesHolderMini.Images("Search"))
            MyFlowMenu.Dock = DockStyle.Fill
            ' Search is selected before the menu is placed on the control, so the section first
            ' appears showing its search panel.
            MyFlowMenu.SelectButton("Search")
            Dim Added As Boolean = False
            ' Adding the menu is retried until it succeeds, with Application.DoEvents pumping
            ' messages after each failed attempt; the loop has no retry limit.
            Do Until Added = True
                Try
                    Me.Controls.Add(MyFlowMenu)
                    Added = True
                Catch ex As Exception
                    Application.DoEvents()
                End Try
            Loop

        End If
    End Sub
    Public Sub ShowPerson(ByRef TempData As Object, _
                          Optional ByVal TempShowTab As Boolean = True)
        MyFlowMenu.SelectButton("Person")

        ' The menu's indexer returns the panel registered under that button name in Initialise,
        ' typed here as conPeoplePerson.
        Dim _MyControl As conPeoplePerson = MyFlowMenu("Person")
        _MyControl.ShowPerson(TempData, TempShowTab)
    End Sub
    Public Sub ShowSection(ByVal TempSectionNames As List(Of String))
        UI.UIShowSection(TempSectionNames, MyFlowMenu)
    End Sub
    Private Sub AddPerson() 'Required By Add People
        If MsgBox(Prg.Language.Translate("Add a new person?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim WorkUID As Long = Prg.DB.RequestNewWorkUIDs(1)
            If Not IsNothing(WorkUID) Then
                Prg.DB.AddObject(Prg.DB.Business.WorkUID, "Person", "Persons", WorkUID, 0)
                UI.UIShowPerson(WorkUID, True)
            End If
        End If
    End Sub
    Private Sub FlowButtonClicked(ByVal TempName As String) Handles MyFlowMenu.FlowButtonClicked
        Select Case TempName
            Case "Add"
                AddPerson()
            Case Else
                ' Any other button name that reaches this handler is logged as not implemented.
                Prg.ErrorManager.AddError(Me.Name & "->FlowButtonClicked: Implement button: " & TempName)
        End Select
    End Sub
    Private Sub conPeople_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Prg.SetCulture()
    End Sub
End Class
