''' <summary>
''' Runs a side menu whose entries each pair a big and a mini button, shown in two parallel flows,
''' with an optional content control stacked in panelControl. Clicking either button brings forward
''' the entry's content, or an editor, list viewer or picture importer attached to the big button,
''' and marks both buttons selected; entries without content raise FlowButtonClicked instead.
''' MyButtons, keyed by the name given to AddButton, is the shared registry every lookup goes
''' through, and Initialise clears it, so call Initialise (with FlowNoteSection already set) before
''' adding buttons. Style events from UI and resizes switch the visible flow and recompute the left
''' panel width. A notes strip loads the current sales rep's notes for FlowNoteSection, follows add
''' and remove monitors, and expands or collapses after one-second background waits marshalled back
''' with Invoke.
''' </summary>
Public Class conFlowMenu
    ''' <summary>
    ''' Makes Initialise run only once, and holds off resize handling and note resizing until the
    ''' flows and monitors are set up.
    ''' </summary>
    Private Initialised As Boolean = False

    ''' <summary>
    ''' Declared WithEvents on the shared program objects so the Handles clauses for
    ''' UI.MenuButtonsStyleChanged and DB.UpdateAccess attach to them.
    ''' </summary>
    Private WithEvents UI As UIClass = ModGeneral.Prg.UI
    Private WithEvents DB As DBClass = ModGeneral.Prg.DB

    ''' <summary>
    ''' Keyed by the entry name passed to AddButton, which is also each entry's Name and the stem of
    ''' its button names.
    ''' </summary>
    Private MyButtons As New Dictionary(Of String, FlowMenuButtonsAndControlsClass)

    ''' <summary>
    ''' Only style events whose item equals MyStyleItem are applied. MyStyle is set only by the
    ''' constructor, and AddButton and resizes reapply that stored value.
    ''' </summary>
    Private MyStyleItem As UIClass.eMenuButtonsItem = UIClass.eMenuButtonsItem.Main
    Private MyStyle As UIClass.eMenuButtonsStyles = UIClass.eMenuButtonsStyles.Normal

    Private _RemoveButtonVisible As Boolean = False
    ''' <summary>
    ''' Setting this also shows or hides panelRemove, so the flag and the panel stay in step.
    ''' </summary>
    Public Property RemoveButtonVisible() As Boolean
        Get
            RemoveButtonVisible = _RemoveButtonVisible
        End Get
        Set(ByVal value As Boolean)
            _RemoveButtonVisible = value
            panelRemove.Visible = _RemoveButtonVisible
        End Set
    End Property

    Private _EditModeButtonVisible As Boolean = False
    ''' <summary>
    ''' Setting this also shows or hides panelEditMode.
    ''' </summary>
    Public Property EditModeButtonVisible() As Boolean
        Get
            EditModeButtonVisible = _EditModeButtonVisible
        End Get
        Set(ByVal value As Boolean)
            _EditModeButtonVisible = value
            panelEditMode.Visible = _EditModeButtonVisible
        End Set
    End Property
    Private FlowSize As Integer = 0

    ''' <summary>
    ''' Only notes whose Section equals this string are listed. GetNotes reads it during Initialise,
    ''' so it must be set before then.
    ''' </summary>
    Public FlowNoteSection As String = ""

    ''' <summary>
    ''' Returns the content control registered under a name. An unknown name gives no entry, and
    ''' reading .Control on Nothing then throws.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal TempName As String) As Object
        Get
            'Retrieve a control
            Item = GetFlowMenuData(TempName).Control
        End Get
    End Property

    ''' <summary>
    ''' Carries the entry name of the clicked button, or the literal "Remove" from bRemove.
    ''' </summary>
    Public Event FlowButtonClicked(ByVal TempName As String)

    ''' <summary>
    ''' Content controls that have already been translated. The first time a control is shown,
    ''' ShowButtonControl puts up a wait panel and translates it, then adds it here.
    ''' </summary>
    Private InitialisedControls As New List(Of Control)

    'Change the button flow sizes
    Public Sub Initialise()
        If Not Initialised Then
            Initialised = True
            ' Empties the registry, so entries added before Initialise are lost from lookups even
            ' though their buttons stay in the flows.
            MyButtons.Clear()
            flowBig.Dock = DockStyle.Fill
            flowMini.Dock = DockStyle.Fill
            ' Monitors are registered before the initial load. ResizeFlowNotes(True) then
            ' collapses the strip at once when no note was added.
            AddMonitors()
            GetNotes()
            ResizeFlowNotes(True)
        End If
    End Sub

    'Add a button
    Public Sub AddButton(ByVal TempName As String, ByVal TempText As String, ByRef TempControl As Object, ByVal TempImageBig As Image, ByVal TempImageMini As Image)
        ' Content fills panelControl, where entries stack and are brought forward one at a time.
        If Not IsNothing(TempControl) Then
            TempControl.Dock = DockStyle.Fill
        End If

        Dim TempButtonBig As BackButton
        Dim TempButtonMini As BackButton
        ' Both buttons are clones of hidden templates. Their FlatAppearance border size and colour
        ' are then set from the templates.
        TempButtonBig = General.GetClone(bButtonTemplateBig)
        TempButtonMini = General.GetClone(bButtonTemplateMini)

        TempButtonBig.FlatAppearance.BorderSize = bButtonTemplateBig.FlatAppearance.BorderSize
        TempButtonMini.FlatAppearance.BorderSize = bButtonTemplateMini.FlatAppearance.BorderSize
        TempButtonBig.FlatAppearance.BorderColor = bButtonTemplateBig.FlatAppearance.BorderColor
        TempButtonMini.FlatAppearance.BorderColor = bButtonTemplateMini.FlatAppearance.BorderColor
        ' Clears NotSelectedPicture on both clones.
        TempButtonBig.NotSelectedPicture = Nothing
        TempButtonMini.NotSelectedPicture = Nothing

        ' FlowButton_Click strips these suffixes to recover the key, e.g. "Invoices" gives
        ' "InvoicesBig" and "InvoicesMini", and both map back to "Invoices".
        TempButtonBig.Name = TempName & "Big"
        TempButtonMini.Name = TempName & "Mini"
        TempButtonBig.Image = TempImageBig
        TempButtonMini.Image = TempImageMini
        TempButtonBig.Visible = True
        TempButtonMini.Visible = True
        TempButtonBig.Text = Prg.Language.Translate(TempText)
        TempButtonMini.Text = Prg.Language.Translate(TempText)
        ' The translated text is also kept in Tag so the Small style can restore it after
        ' SmallIcon has blanked Text.
        TempButtonBig.Tag = TempButtonBig.Text
        TempButtonMini.Tag = TempButtonMini.Text

        ToolTip1.SetToolTip(TempButtonBig, TempButtonBig.Text)
        ToolTip1.SetToolTip(TempButtonMini, TempButtonMini.Text)

        Dim TempData As New FlowMenuButtonsAndControlsClass
        TempData.BackButtonBig = TempButtonBig
        TempData.BackButtonMini = TempButtonMini
        TempData.Control = TempControl
        TempData.Name = TempName
        ' Dictionary.Add throws on a duplicate name, which stops here before the buttons reach the
        ' flows.
        MyButtons.Add(TempName, TempData)


        flowBig.Controls.Add(TempButtonBig)
        flowMini.Controls.Add(TempButtonMini)
        ' A Nothing control marks a button that only raises FlowButtonClicked.
        If Not IsNothing(TempControl) Then
            panelControl.Controls.Add(TempControl)
        End If
        ' Both buttons share one handler, which tells them apart only by the name suffix.
        AddHandler TempButtonBig.Click, AddressOf FlowButton_Click
        AddHandler TempButtonMini.Click, AddressOf FlowButton_Click


        'If a style has already been set then set it for this button
        If Not IsNothing(MyStyle) And Not IsNothing(MyStyleItem) Then
            'Change the style for this button. The reason why it is looped through all the buttons instead of
            'just the new button is because to change the style of this button every button must change, and so
            'some variables must change with every change. The system is in place to be used efficiently already
            'and so therefore it has been used this way.
            MenuButtonsStyleChanged(MyStyleItem, MyStyle)
        End If
    End Sub

    'Add a button name to raise events
    Private ButtonsToRaiseEvent As New List(Of String)
    ''' <summary>
    ''' Registers entries whose buttons also raise FlowButtonClicked after showing their content.
    ''' Adding a name twice has no effect.
    ''' </summary>
    Public Sub AddButtonToRaiseEvent(ByVal TempButtonName As String)
        If Not ButtonsToRaiseEvent.Contains(TempButtonName) Then
            ButtonsToRaiseEvent.Add(TempButtonName)
        End If
    End Sub

    ''' <summary>
    ''' Shows an entry as a click would, but never raises FlowButtonClicked.
    ''' </summary>
    Public Sub SelectButton(ByVal TempName As String)
        'Select button control

        Dim TempData As FlowMenuButtonsAndControlsClass = Nothing
        ' A name that was never added (F8's Services, F9's Schedule in fMain) selects nothing.
        If Not MyButtons.ContainsKey(TempName) Then Exit Sub
        TempData = MyButtons(TempName)

        ShowButtonControl(TempData.BackButtonBig, TempData.BackButtonMini, TempData.Control)
    End Sub

    'Edit a control
    Private FlowNotesShowThreadsCount As Integer = 0
    ''' <summary>
    ''' Set on mouse enter while a delayed expand of the notes is pending. MouseLeave clears it so
    ''' the pending thread does not expand.
    ''' </summary>
    Private WaitingBeforeShowing As Boolean = False

    ''' <summary>
    ''' Finds the entry whose content is TempOldControl, which must be registered, and asks
    ''' UI.StartEdit for an editor tied to that entry's big button. A returned editor is stacked on
    ''' top in panelControl; otherwise the error code goes to ProcessEditError.
    ''' </summary>
    Public Sub ProcessEdit(ByRef TempObjectOrWorkUID As Object, ByRef TempOldControl As Control)
        Dim TempEditor As conEditorContainer = Nothing

        Dim TempData As FlowMenuButtonsAndControlsClass = Nothing
        TempData = GetFlowMenuData(TempOldControl)

        Dim TempButtonBig As BackButton = Nothing
        TempButtonBig = TempData.BackButtonBig

        Dim TempControlsControl As Object = Nothing
        TempControlsControl = panelControl.Controls

        Dim TempError As UIClass.eEditError
        ' TempError is passed to ProcessEditError only when no editor is returned.
        TempEditor = UI.StartEdit(TempObjectOrWorkUID, TempButtonBig, TempOldControl, TempError)
        If Not IsNothing(TempEditor) Then
            TempControlsControl.Add(TempEditor)
            TempEditor.BringToFront()
        Else
            ProcessEditError(TempError)
        End If
    End Sub

    Private Sub ProcessEditError(ByVal TempError As UIClass.eEditError)
        ' Only these two codes get a response; any other value is ignored.
        Select Case TempError
            Case UIClass.eEditError.CouldNotLockItem
                MsgBox(Prg.Language.Translate("Could not lock item."))

            Case UIClass.eEditError.BDRequestError
                Prg.ErrorManager.AddError("conFlowMenu->ProcessEditError: DB request error")
        End Select
    End Sub

    ''' <summary>
    ''' Builds a conListViewer filled with TempList over an entry's content and sets it as the big
    ''' button's EditControl. Until it closes, clicking that entry shows the viewer instead of the
    ''' content.
    ''' </summary>
    Public Sub ShowListViewer(ByRef TempList As List(Of String), ByRef TempOldControl As Control)
        Dim TempData As FlowMenuButtonsAndControlsClass = Nothing
        TempData = GetFlowMenuData(TempOldControl)

        Dim TempButtonBig As BackButton = Nothing
        TempButtonBig = TempData.BackButtonBig

        Dim TempControlsControl As Object = Nothing
        TempControlsControl = panelControl.Controls

        Dim TempListViewer As New conListViewer
        TempListViewer.MyFlowButton = TempButtonBig
        TempListViewer.MyOldControl = TempOldControl
        With TempListViewer
            .MyParent = panelControl
            General.AddListToList(TempList, .lList.Items, False)
            .Dock = DockStyle.Fill
        End With
        TempButtonBig.EditControl = TempListViewer

        panelControl.Controls.Add(TempListViewer)
        ' CloseMe is the only path that detaches and disposes the viewer.
        AddHandler TempListViewer.CloseMe, AddressOf CloseUpdaterListViewerControl
        TempListViewer.BringToFront()
    End Sub

    'Close the updater/listviewer controls
    Private Sub CloseUpdaterListViewerControl(ByRef TempControl As conListViewer, ByRef TempControlParent As Object)
        ' Clearing EditControl first makes the next click on the entry show its content again.
        TempControl.MyFlowButton.EditControl = Nothing

        RemoveHandler TempControl.CloseMe, AddressOf CloseUpdaterListViewerControl
        ' The viewer is removed from the parent supplied with the event, and then the content it
        ' covered is brought back on top.
        TempControlParent.Controls.Remove(TempControl)

        TempControl.MyOldControl.BringToFront()
        TempControl.Dispose()
    End Sub

    ''' <summary>
    ''' Stacks a conPictureImporter over an entry's content and sets it as the big button's
    ''' EditControl. MyParent holds that button so the finish handler can clear it. TempRoutine and
    ''' TempControl are handed to the importer unchanged.
    ''' </summary>
    Public Sub ShowPictureImporter(ByRef TempControl As Control, ByRef TempRoutine As Object)
        Dim TempEditor As conEditorContainer = Nothing

        Dim TempData As FlowMenuButtonsAndControlsClass = Nothing
        TempData = GetFlowMenuData(TempControl)

        Dim TempButtonBig As BackButton = Nothing
        TempButtonBig = TempData.BackButtonBig

        Dim TempControlsControl As Object = Nothing
        TempControlsControl = panelControl.Controls

        Dim PictureImporter As New conPictureImporter
        With PictureImporter
            .Dock = DockStyle.Fill
            .MyParent = TempButtonBig
        End With
        TempButtonBig.EditControl = PictureImporter
        PictureImporter.RoutineToCall = TempRoutine
        PictureImporter.ControlToCall = TempControl
        panelControl.Controls.Add(PictureImporter)
        PictureImporter.BringToFront()
        AddHandler PictureImporter.PictureImporterFinished, AddressOf PictureImporterCanceled
    End Sub

    ''' <summary>
    ''' Runs for every PictureImporterFinished. It detaches itself, clears the button's EditControl
    ''' so the content shows again, and disposes the importer.
    ''' </summary>
    Private Sub PictureImporterCanceled(ByRef TempControl As conPictureImporter)
        RemoveHandler TempControl.PictureImporterFinished, AddressOf PictureImporterCanceled

        Dim TempButtonBig As BackButton = Nothing
        TempButtonBig = TempControl.MyParent

        TempButtonBig.EditControl = Nothing
        panelControl.Controls.Remove(TempControl)
        TempControl.Dispose()
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    'When the menu style is changed
    Private Sub MenuButtonsStyleChanged(ByVal TempItem As UIClass.eMenuButtonsItem, ByVal TempNewStyle As UIClass.eMenuButtonsStyles) Handles UI.MenuButtonsStyleChanged
        ' Events for another menu item are ignored, so several menus can share UI.
        If TempItem = MyStyleItem Then
            Select Case TempNewStyle
                Case UIClass.eMenuButtonsStyles.Normal
                    'Show the menu with the big buttons

                    'Hide the mini flow
                    flowMini.Visible = False

                    'Show the big flow
                    flowBig.Visible = True

                    'Set the left panel size
                    panelLeft.Width = bButtonTemplateBig.Width + flowBig.Padding.Left + flowBig.Padding.Right + panelLeft.Padding.Left + panelLeft.Padding.Right + bButtonTemplateBig.Margin.Left + bButtonTemplateBig.Margin.Right + 18


                ' The mini flow is hidden while its buttons are resized and shown again
                ' afterwards.
                Case UIClass.eMenuButtonsStyles.Small
                    'The menu should be small, contains text
                    'Hide all normal flows
                    flowBig.Visible = False
                    flowMini.Visible = False

                    'Modift the mini flow
                    Dim TempButton As Object
                    For Each TempButton In flowMini.Controls
                        TempButton.Size = New Drawing.Size(115, 38)
                        ' Restores the translated text saved in Tag by AddButton; buttons with an
                        ' empty Tag keep their current text.
                        If TempButton.Tag <> "" Then
                            TempButton.Text = TempButton.Tag
                        End If
                        TempButton.ImageAlign = ContentAlignment.MiddleLeft
                    Next TempButton

                    'Set the left panel size

                    panelLeft.Width = 115 + flowMini.Padding.Left + flowMini.Padding.Right + panelLeft.Padding.Left + panelLeft.Padding.Right + bButtonTemplateMini.Margin.Left + bButtonTemplateMini.Margin.Right + 18

                    'Show the mini flow
                    flowMini.Visible = True

                ' Icon-only 38 by 38 buttons. Text is blanked, but Tag still holds it for a later
                ' switch back to Small.
                Case UIClass.eMenuButtonsStyles.SmallIcon
                    'The menu should be small, contains icons
                    'Hide all normal flows
                    flowBig.Visible = False
                    flowMini.Visible = False

                    'Modift the mini flow
                    Dim TempButton As BackButton
                    For Each TempButton In flowMini.Controls
                        TempButton.Size = New Drawing.Size(38, 38)
                        TempButton.Text = ""
                        TempButton.ImageAlign = ContentAlignment.MiddleCenter
                    Next TempButton

                    'Set the left panel size
                    panelLeft.Width = 38 + flowMini.Padding.Left + flowMini.Padding.Right + panelLeft.Padding.Left + panelLeft.Padding.Right + bButtonTemplateMini.Margin.Left + bButtonTemplateMini.Margin.Right + 18

                    'Show the mini flow
                    flowMini.Visible = True

                ' Any other style is logged and leaves the flows as they were.
                Case Else
                    Prg.ErrorManager.AddError("conInvoices->MenuButtonsStyleChanged: Unsupported style: " & TempNewStyle.ToString())
            End Select
        End If
    End Sub

    'De-select control and show a control
    Private Sub SelectControl(ByRef TempButton As BackButton, ByRef TempControl As Object)
        'Bring the control to the front
        TempControl.BringToFront()

        'Set all buttons (except the selected) to unselected
        DeselectButtons(TempButton.Parent)

        'Set the button as selected
        TempButton.Selected = True
    End Sub

    'Deselect the buttons
    Private Sub DeselectButtons(ByRef TempFlow As FlowLayoutPanel)
        ' Every child of the flow is cast to BackButton. Only the selected button's own flow is
        ' cleared, which is why SelectControl is called once per flow.
        Dim TempButton As BackButton
        For Each TempButton In TempFlow.Controls
            TempButton.Selected = False
        Next TempButton
    End Sub

    'Shows a button control (and makes the button selected)
    Private Sub ShowButtonControl(ByRef TempButton As BackButton, ByRef TempButtonMini As BackButton, ByRef TempControl As Object)
        ' The first time a content control is shown, it is covered with a wait panel and
        ' translated before it is selected.
        Dim TempWaitPanel As conWaitPanel = Nothing
        If Not InitialisedControls.Contains(TempControl) Then
            Dim TempLoadingPanel As New conWaitPanel
            With TempLoadingPanel
                .Dock = DockStyle.Fill
            End With
            TempWaitPanel = TempLoadingPanel
            panelRight.Controls.Add(TempWaitPanel)

            TempWaitPanel.BringToFront()

            ' Refresh paints the wait panel at once, because the translation that follows keeps
            ' the UI thread from returning to its message loop.
            TempWaitPanel.Refresh()
            Prg.Language.TranslateForm(TempControl)

            InitialisedControls.Add(TempControl)
        End If


        ' An open editor, viewer or importer takes precedence over the content and is shown in
        ' both flows.
        If Not IsNothing(TempButton.EditControl) Then
            'Show editor control
            SelectControl(TempButton, TempButton.EditControl)
            SelectControl(TempButtonMini, TempButton.EditControl)
        Else
            ' The content's Initialise is called late-bound on every show, so each content control
            ' must expose it.
            TempControl.Initialise()
            'Show control
            SelectControl(TempButton, TempControl)
            SelectControl(TempButtonMini, TempControl)
        End If

        ' The wait panel is removed only when this call created it.
        If Not IsNothing(TempWaitPanel) Then
            panelRight.Controls.Remove(TempWaitPanel)
        End If
    End Sub


    ''' <summary>
    ''' Linear search by reference. The last match wins and Nothing means none; ProcessEdit,
    ''' ShowListViewer and ShowPictureImporter dereference the result, so their control must be
    ''' registered.
    ''' </summary>
    Private Function GetFlowMenuData(ByVal TempControl As Control) As FlowMenuButtonsAndControlsClass
        Dim i As KeyValuePair(Of String, FlowMenuButtonsAndControlsClass)
        GetFlowMenuData = Nothing
        For Each i In MyButtons
            If i.Value.Control Is TempControl Then
                GetFlowMenuData = i.Value
            End If
        Next
    End Function

    ''' <summary>
    ''' Linear search on Name, which matches the dictionary key.
    ''' </summary>
    Private Function GetFlowMenuData(ByVal TempName As String) As FlowMenuButtonsAndControlsClass
        Dim i As KeyValuePair(Of String, FlowMenuButtonsAndControlsClass)
        GetFlowMenuData = Nothing
        For Each i In MyButtons
            If i.Value.Name = TempName Then
                GetFlowMenuData = i.Value
            End If
        Next
    End Function

    'Flow notes requests

    'Add note
    Private Sub AddFlowNote(ByRef TempNote As DBClasses.NoteClass)
        ' The section is rechecked here because GetNotes passes every note of the sales rep.
        ' Making the first child visible and adding the note fires ControlAdded, which expands the
        ' strip.
        If TempNote.Section = FlowNoteSection Then
            Dim NewControl As New flowNote
            NewControl.Text = TempNote.Text
            NewControl.WorkUID = TempNote.WorkUID
            NewControl.Important = TempNote.Important
            flowNotes.Controls(0).Visible = True
            flowNotes.Controls.Add(NewControl)
            AddHandler NewControl.CloseClicked, AddressOf NoteClosed
        End If
    End Sub

    'Change the size of FlowNotes
    Private Sub ResizeFlowNotesDelegate()
        ' A count below 2 means only the fixed first child remains, so the strip collapses to 10
        ' pixels and hides that child.
        If flowNotes.Controls.Count < 2 Then
            flowNotes.AutoSize = False
            flowNotes.Height = 10
            flowNotes.Controls(0).Visible = False
        End If
    End Sub
    ''' <summary>
    ''' While notes exist the strip autosizes. When empty, it collapses at once if TempImmediate is
    ''' set, otherwise after a one-second wait.
    ''' </summary>
    Private Sub ResizeFlowNotes(Optional ByVal TempImmediate As Boolean = False)
        If Initialised Then 'There is a chance that one of the primary controller is not ready when loading
            If flowNotes.Controls.Count > 1 Then
                flowNotes.AutoSize = True
            Else
                If TempImmediate Then
                    ResizeFlowNotesDelegate()
                Else
                    'Activate notes
                    Threading.Interlocked.Increment(FlowNotesShowThreadsCount)
                    ' The counter is raised before each wait thread starts, so only the last of
                    ' overlapping waits performs the collapse.
                    Dim newThread As New Threading.Thread(AddressOf ShowNotesThread)
                    newThread.Start()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Waits about one second in 100 ms sleeps off the UI thread. Example: two removals 300 ms
    ''' apart raise the counter to 2; the first thread drops it to 1 and does nothing, and the
    ''' second drops it to 0 and collapses.
    ''' </summary>
    Private Sub ShowNotesThread()
        Dim TempWatch As New Stopwatch
        TempWatch.Start()
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        Loop Until TempWatch.ElapsedMilliseconds >= 1000
        TempWatch.Stop()
        Dim TempRemaining As Integer = Threading.Interlocked.Decrement(FlowNotesShowThreadsCount)
        If (TempRemaining <= 0) AndAlso Not Prg.ProgramEnded Then
            ' Resets the counter to 0 only if no other thread has changed it since, which pulls a
            ' negative count back to zero.
            Threading.Interlocked.CompareExchange(FlowNotesShowThreadsCount, 0, TempRemaining)

            Try
                ' Invoke runs the collapse on the UI thread, and ResizeFlowNotesDelegate rechecks
                ' the count, so notes added during the wait are not hidden. Failures such as a
                ' disposed control are swallowed.
                Me.Invoke(ObjDelegate_ResizeFlowNotesDelegate)
            Catch ex As Exception

            End Try
        End If
    End Sub

    'Show note waiting
    Private Sub WaitBeforeShowingNotes()
        ' Expands the notes only if the mouse is still over them once a one-second wait ends.
        WaitingBeforeShowing = True
        Dim newThread As New Threading.Thread(AddressOf WaitBeforeShowingNotesThread)
        newThread.Start()
    End Sub
    Private Sub WaitBeforeShowingNotesThread()
        Dim TempWatch As New Stopwatch
        TempWatch.Start()
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        Loop Until TempWatch.ElapsedMilliseconds >= 1000
        TempWatch.Stop()
        ' WaitingBeforeShowing is false if the mouse left during the wait, so no expand happens.
        If WaitingBeforeShowing AndAlso Not Prg.ProgramEnded Then
            Try
                Me.Invoke(ObjDelegate_ShowNotesDelegate)
            Catch ex As ObjectDisposedException

            Catch ex As InvalidOperationException

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Shows the first child and autosizes the strip, even when no note is present.
    ''' </summary>
    Private Sub ShowNotesDelegate()
        flowNotes.Controls(0).Visible = True
        flowNotes.AutoSize = True
    End Sub


    Private Sub AddMonitors()
        'Add a monitor to tell this control them they have been added to the list of notes
        EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, Prg.CurrentSalesRep.WorkUID, "Notes", Me.Name & ".Notes", True)

        'Add a monitor to tell this control them they have been removed from the list of notes
        EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, Prg.CurrentSalesRep.WorkUID, "Notes", Me.Name & ".Notes")
    End Sub

    'Get a list of notes
    Private Sub GetNotes()
        Dim DBData As Object = Nothing

        ' Loads every note of the current sales rep. The result is late-bound, must be enumerable,
        ' and is filtered by section in AddFlowNote.
        DBData = Prg.DB.GetPropertyValue("ObjectFromWorkUID", Prg.CurrentSalesRep.WorkUID, "Notes")

        If Not IsNothing(DBData) AndAlso DBData.Count > 0 Then
            Dim TempNote As DBClasses.NoteClass
            For Each TempNote In DBData
                AddFlowNote(TempNote)
            Next TempNote
        End If
    End Sub

    'A note has been added
    Private Sub AddedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        ' Only "Notes" changes are handled; other property names are ignored.
        Select Case TempPropertyName
            Case "Notes"
                Dim TempNote As DBClasses.NoteClass = TempData

                'Make sure the note is to be displayed in this menu. The sections in each FlowMenu must be different.
                If TempNote.Section = FlowNoteSection Then
                    AddFlowNote(TempNote)
                End If
        End Select
    End Sub

    'Remove a note note
    Private Sub RemovedObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        ' Finds the flowNote child whose WorkUID matches; if several match, the last one is
        ' removed. The removal fires ControlRemoved, which schedules the delayed collapse check.
        Select Case TempPropertyName
            Case "Notes"
                Dim TempControl As Object
                Dim TempNote As flowNote = Nothing
                For Each TempControl In flowNotes.Controls
                    ' Filters by type name so the late-bound WorkUID is read only from flowNote
                    ' children and never from the fixed first child.
                    If TempControl.GetType.ToString.EndsWith(".flowNote") Then
                        If TempControl.WorkUID = TempWorkUID Then
                            TempNote = TempControl
                        End If
                    End If
                Next
                If Not IsNothing(TempNote) Then
                    flowNotes.Controls.Remove(TempNote)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Delegate instances held in fields so Invoke and the event monitors reuse them.
    ''' </summary>
    Private ObjDelegate_ResizeFlowNotesDelegate As New Delegate_ResizeFlowNotesDelegate(AddressOf ResizeFlowNotesDelegate)
    Private ObjDelegate_ShowNotesDelegate As New Delegate_ShowNotesDelegate(AddressOf ShowNotesDelegate)
    Private ObjDelegate_AddedObjectDelegate As New Delegate_AddedObjectDelegate(AddressOf AddedObjectDelegate)
    Private ObjDelegate_RemovedObjectDelegate As New Delegate_RemovedObjectDelegate(AddressOf RemovedObjectDelegate)

    Public Delegate Sub Delegate_ResizeFlowNotesDelegate()
    Public Delegate Sub Delegate_ShowNotesDelegate()
    Public Delegate Sub Delegate_AddedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    Public Delegate Sub Delegate_RemovedObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)


    '####################################
    '###### Form Events and Stuff

    'When a flow button is clicked
    Private Sub FlowButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim RaisedTheEvent As Boolean = False
        Dim KeyName As String = sender.Name
        ' Example: "InvoicesMini" loses 4 characters and "InvoicesBig" loses 3, so both become
        ' "Invoices".
        If KeyName.EndsWith("Mini") Then
            KeyName = KeyName.Substring(0, KeyName.Length - "Mini".Length)
        Else
            KeyName = KeyName.Substring(0, KeyName.Length - "Big".Length)
        End If
        Dim TempData As FlowMenuButtonsAndControlsClass = Nothing
        ' The dictionary indexer throws if the derived key was never registered.
        TempData = MyButtons(KeyName)

        If Not IsNothing(TempData.Control) Then
            ShowButtonControl(TempData.BackButtonBig, TempData.BackButtonMini, TempData.Control)
        Else
            'The button does not have an assigned control, therefore the control casing this method is a button container and that button has to raised an event.
            RaisedTheEvent = True
            RaiseEvent FlowButtonClicked(TempData.Name)
        End If

        ' RaisedTheEvent stops a content-less button listed in ButtonsToRaiseEvent from raising
        ' the event twice.
        If Not RaisedTheEvent Then
            'Raise the event if it has to be raised
            If ButtonsToRaiseEvent.Contains(KeyName) Then
                RaiseEvent FlowButtonClicked(TempData.Name)
            End If
        End If
    End Sub

    'When the remove event is clicked
    Private Sub bRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemove.Click
        ' Handlers receive "Remove", which cannot be told apart from an entry with that name.
        RaiseEvent FlowButtonClicked("Remove")
    End Sub

    'When the close button is clicked on a flowNote
    Private Sub NoteClosed(ByRef TempNote As flowNote)
        ' Only the DB is asked to remove the note. The flowNote control goes away when the
        ' removed-object monitor calls RemovedObjectDelegate.
        If MsgBox(Prg.Language.Translate("Remove note?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Prg.DB.RemoveObject(Prg.CurrentSalesRep.WorkUID, "Notes", CStr(TempNote.WorkUID), DBClass.eRemoveMode.Simple)
        End If
    End Sub

    'Constructor
    Public Sub New(Optional ByVal TempStyleItem As UIClass.eMenuButtonsItem = UIClass.eMenuButtonsItem.Main, Optional ByVal TempStyle As UIClass.eMenuButtonsStyles = UIClass.eMenuButtonsStyles.Normal)
        InitializeComponent()

        'Set the styles
        MyStyleItem = TempStyleItem
        ' The style is only stored here; it takes effect when AddButton or a resize after
        ' Initialise reapplies it.
        MyStyle = TempStyle
    End Sub

    'The form is loaded
    Private Sub conFlowMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Prg.SetCulture()

        'Set the flow style
        flowBig.Dock = DockStyle.Fill
        flowMini.Dock = DockStyle.Fill
        panelControl.Dock = DockStyle.Fill

        'Translate tooltips
        ToolTip1.SetToolTip(bRemove, Prg.Language.Translate("Remove"))
        ToolTip1.SetToolTip(bEditMode, Prg.Language.Translate("Edit Mode"))
    End Sub

    'Change flow size if needed
    Private Sub conFlowMenu_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        ' Reapplies the stored style on every resize, which recomputes the left panel width.
        If Initialised Then
            'Del with the client size changed action
            MenuButtonsStyleChanged(MyStyleItem, MyStyle)
        End If
    End Sub

    'Edit mode change
    Private Sub bEditMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEditMode.Click
        ' Toggles the selection, swaps in the matching image from fHolder, and passes the new
        ' state to UI.
        bEditMode.Selected = Not bEditMode.Selected
        If bEditMode.Selected Then
            bEditMode.Image = fHolder.picEditModeChecked.Image
        Else
            bEditMode.Image = fHolder.picEditModeUnchecked.Image
        End If

        'Send the result to the UI
        UI.SetEditMode(bEditMode.Selected)
    End Sub

    'Add note to note flow
    Private Sub bAddNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddNote.Click
        Dim NoteText As String = ""
        ' The input box is prefilled with a "yyyy/MM/dd: " date prefix. An empty result, or the
        ' prefix left unchanged, adds nothing.
        NoteText = Format(Now, "yyyy/MM/dd") & ": "
        Dim UserText As String = ""
        UserText = InputBox(Prg.Language.Translate("Enter note text"), Prg.Language.Translate("Add note"), NoteText)
        If UserText <> "" And UserText <> NoteText Then
            Dim NewID As Long = -1
            ' The note is stored under a new WorkUID in FlowNoteSection. It appears in the strip
            ' through the added-object monitor, not here.
            NewID = Prg.DB.RequestNewWorkUIDs(1)
            Prg.DB.AddNote(NewID, FlowNoteSection, UserText)
        End If
    End Sub

    'Change the flow notes size
    Private Sub flowNotes_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles flowNotes.ControlAdded
        ' Each add or remove re-evaluates the strip size: an add expands it and an empty strip
        ' schedules a delayed collapse.
        ResizeFlowNotes()
    End Sub
    Private Sub flowNotes_ControlRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles flowNotes.ControlRemoved
        ResizeFlowNotes()
    End Sub

    'Mouse events for flow notes
    Private Sub flowNotes_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles flowNotes.MouseEnter
        ' Skips starting a second wait while one is already pending.
        If Not WaitingBeforeShowing Then
            WaitBeforeShowingNotes()
        End If
    End Sub
    Private Sub flowNotes_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles flowNotes.MouseLeave
        ' Cancels a pending expand, and collapses after the wait if no note remains.
        WaitingBeforeShowing = False
        ResizeFlowNotes()
    End Sub
End Class
''' <summary>
''' One entry of a flow menu: the big and mini buttons and the control they show.
''' </summary>
Public Class FlowMenuButtonsAndControlsClass
    ''' <summary>
    ''' Equals the dictionary key. Control may be Nothing for buttons that only raise
    ''' FlowButtonClicked.
    ''' </summary>
    Public Name As String = ""
    Public BackButtonBig As BackButton = Nothing
    Public BackButtonMini As BackButton = Nothing
    Public Control As Control = Nothing
End Class
