' Shows one product's pictures as a row of thumbnails with a large preview of the selected one,
' and lets the user add, edit, remove or basket them. The constructor stores the product monitor
' and tab panel, and Initialise then builds the thumbnails on a background thread and registers
' monitors so that pictures added, changed or removed elsewhere are reflected here.
' CurrentProduct.Pictures and the thumbnails in flowPictures are kept in step by the added and
' removed callbacks. Closing the tab whose tag matches the product detaches every handler and
' monitor before the control disposes itself.
Imports DBClasses
Public Class conProductPictures
    Private Initialised As Boolean = False
    ''' <summary>
    ''' WithEvents binds the Handles clauses below to the global UI and DB objects; setting these
    ''' fields to Nothing in Close detaches those handlers.
    ''' </summary>
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB
    ''' <summary>
    ''' Its Pictures list is changed directly by AddedObjectDelegate and RemovedObjectDelegate.
    ''' </summary>
    Private CurrentProduct As ProductClass = Nothing
    Private CurrentProductMonitor As ObjectMonitorClass = Nothing
    ''' <summary>
    ''' This is the highlighted thumbnail whose picture fills the preview. ModifiedPictureDelegate
    ''' checks its WorkUID to decide whether to refresh the preview.
    ''' </summary>
    Private CurrentThumbnail As conThumbnail = Nothing
    ''' <summary>
    ''' This is the full-size image from the database. The picture box only ever receives a clone of
    ''' it, so it can be disposed without touching what is on screen.
    ''' </summary>
    Private CurrentImage As Image = Nothing
    Private WithEvents TabPanel As tabControlWithCloseButtons = Nothing
    ''' <summary>
    ''' Each delegate is kept in a field, so the same instance is handed to Invoke, the event
    ''' monitors and the picture importer for as long as the control lives.
    ''' </summary>
    Private ObjDelegate_AddObjectToFlowPicturesDelegate As Delegate_AddObjectToFlowPicturesDelegate = AddressOf AddObjectToFlowPicturesDelegate
    Private ObjDelegate_AddedObjectDelegate As Delegate_AddedObjectDelegate = AddressOf AddedObjectDelegate
    Private ObjDelegate_ModifiedPictureDelegate As Delegate_ModifiedPictureDelegate = AddressOf ModifiedPictureDelegate
    Private ObjDelegate_RemovedObjectDelegate As Delegate_RemovedObjectDelegate = AddressOf RemovedObjectDelegate
    Private ObjDelegate_AddPictureDelegate As Delegate_AddPictureDelegate = AddressOf AddPictureDelegate

    ''' <summary>
    ''' Needs the constructor to have received a product monitor, because the first step reads
    ''' CurrentProductMonitor.MonitoredObject.
    ''' </summary>
    Public Sub Initialise()
        If Not Initialised Then
            'Don't want this running more than once
            Initialised = True

            ' Reads the monitored object again, so a product the monitor has taken on since
            ' construction is the one displayed.
            CurrentProduct = CurrentProductMonitor.MonitoredObject

            'Set Edit Mode
            EditModeChanged(Prg.EditMode)

            'Add Splitcontainer Handlers
            UI.AddSplitContainerHandler(Me)

            'Set Access
            SetAccessUI(Prg.CurrentSalesRep.Access)

            'Clear Description
            tDescription.Text = ""

            'Show Pictures
            If CurrentProduct.Pictures.Count > 0 Then ShowPictures(CurrentProduct.Pictures)

            'Add Pictures monitors
            AddPicturesMonitors()

            'Translate everything
            Prg.Language.TranslateControls(Me)
        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    ''' <summary>
    ''' Runs for every tab closed on the panel, but acts only when the tab tag is this product's
    ''' WorkUID as text. Per-thumbnail handlers and monitors are removed before the remaining
    ''' monitors for Me, and the WithEvents fields are cleared before Dispose, so no global event
    ''' reaches a disposed control.
    ''' </summary>
    Private Sub Close(ByVal TempTabTag As String) Handles TabPanel.RemovedTab
        If TempTabTag = CurrentProduct.WorkUID.ToString Then
            'Remove all handlers on pictures
            For Each con As conThumbnail In flowPictures.Controls
                ' Only detaches events and monitors; the thumbnails stay in the panel and are
                ' disposed with this control.
                RemoveThumbnail(con)
            Next

            'remove remaining monitors
            EventMonitorClass.RemoveMonitors(Me)

            'Remove Splitcontainer handlers
            UI.RemoveSplitContainerHandler(Me)

            'Detach from global and tab events
            UI = Nothing
            ' Clearing a WithEvents field removes its Handles subscriptions, e.g. DB.UpdateAccess
            ' stops calling SetAccessUI.
            DB = Nothing
            TabPanel = Nothing

            'Dispose
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Only the add button follows edit mode here; each thumbnail takes the mode once, when it is
    ''' created.
    ''' </summary>
    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
        bAddPicture.Visible = TempEnabled
    End Sub

#Region "Show Picture"

    ''' <summary>
    ''' Must mirror AddThumbnail exactly: the same four events, plus the monitors keyed by this
    ''' thumbnail's WorkUID.
    ''' </summary>
    Private Sub RemoveThumbnail(ByRef TempConThumbnail As conThumbnail)
        'remove handlers
        RemoveHandler TempConThumbnail.ShowFile, AddressOf ShowFullSizePicture
        RemoveHandler TempConThumbnail.EditFile, AddressOf EditPicture
        RemoveHandler TempConThumbnail.RemoveFile, AddressOf RemovePicture
        RemoveHandler TempConThumbnail.AddFileToBasket, AddressOf AddFileToBasket

        'Remove monitors
        EventMonitorClass.RemoveMonitors(Me, TempConThumbnail.WorkUID)
    End Sub

    ''' <summary>
    ''' Moves the highlight from grey to blue on the clicked thumbnail. The highlight moves even
    ''' when GetImage returns Nothing; in that case the preview and its fields keep showing the
    ''' previous picture.
    ''' </summary>
    Private Sub ShowFullSizePicture(ByRef TempSender As conThumbnail, ByVal TempWorkUID As Long)
        'Remove highlight
        If Not IsNothing(CurrentThumbnail) Then CurrentThumbnail.BackgroundImage = My.Forms.fHolder.PicGradientGrey.Image

        CurrentThumbnail = TempSender

        'Highlight this image
        TempSender.BackgroundImage = My.Forms.fHolder.PicGradientBlue.Image

        'Get image
        If Not IsNothing(CurrentImage) Then CurrentImage.Dispose()
        CurrentImage = Prg.DB.GetImage(TempWorkUID)

        'Load image
        If Not IsNothing(CurrentImage) Then

            ' The old image is disposed only after the box holds the new clone, so the box never
            ' shows a disposed image.
            Dim OldImage As Image = picProductLargePic.Image
            picProductLargePic.Image = CurrentImage.Clone
            If Not IsNothing(OldImage) Then OldImage.Dispose()
            tDescription.Text = CurrentThumbnail.tDescription.Text
            ' For example, a 1024 by 768 image gives "1024 x 768".
            lSize.Text = CurrentImage.Width.ToString & " x " & CurrentImage.Height.ToString
            tFileName.Text = CurrentThumbnail.FileName
        End If
    End Sub

    ''' <summary>
    ''' The record is locked before the user is asked, and unlocked only if they decline. The
    ''' thumbnail is not touched here; RemovedObjectDelegate takes it out when the removed event for
    ''' this product's Pictures arrives.
    ''' </summary>
    Private Sub RemovePicture(ByRef TempSender As conThumbnail, ByVal TempWorkUID As Long)
        'lock Record
        If Prg.DB.Lock(TempWorkUID) Then
            If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                'User wants to remove the picture
                Prg.DB.RemoveFileFromObject(CurrentProduct.WorkUID, TempWorkUID, "Pictures")
            Else
                'User does not want to remove the picture
                'Unlock record
                Prg.DB.UnLock(TempWorkUID)
            End If
        Else
            'Record is already locked
            MsgBox("Can't lock this item. This item is currently being used by another user.")

        End If
    End Sub

    ''' <summary>
    ''' Editing is handed to the UI; a saved change comes back through ModifiedPictureDelegate.
    ''' </summary>
    Private Sub EditPicture(ByRef TempSender As conThumbnail, ByVal TempWorkUID As Long)
        UI.StartFlowEdit(Me, TempWorkUID)
    End Sub

    Private Sub AddFileToBasket(ByRef TempSender As conThumbnail, ByVal TempWorkUID As Long)
        ' The basket is keyed by WorkUID as text, the same key the thumbnail builders check when
        ' setting the button state.
        If Not Prg.DB.Basket.Contains(TempWorkUID.ToString) Then
            Prg.DB.AddItemToBasket(0, True, TempWorkUID)
        Else
            MsgBox(Prg.Language.Translate("This item is already in the basket."))
        End If
    End Sub

    ''' <summary>
    ''' The button is disabled on every thumbnail with this WorkUID; events for items outside this
    ''' product match nothing and change nothing.
    ''' </summary>
    Private Sub ObjectAddedToBasketHandler(ByVal TempWorkUID As Long) Handles UI.ObjectAddedToBasket
        For Each item As conThumbnail In flowPictures.Controls
            If item.WorkUID = TempWorkUID Then item.bAddToBasket.Enabled = False
        Next
    End Sub

    Private Sub ObjectRemovedFromBasketHandler(ByVal TempWorkUID As Long) Handles UI.ObjectRemovedFromBasket
        For Each item As conThumbnail In flowPictures.Controls
            If item.WorkUID = TempWorkUID Then item.bAddToBasket.Enabled = True
        Next
    End Sub

#Region "Show Pictures Thread"

    ''' <summary>
    ''' Passes a copy, so the thread walks a snapshot that the added and removed callbacks cannot
    ''' change while it runs.
    ''' </summary>
    Private Sub ShowPictures(ByRef TempPictures As List(Of FileClass))
        Dim Thread As New Threading.Thread(AddressOf ShowPicturesThread)
        'Start thread
        Thread.Start(New List(Of FileClass)(TempPictures))
    End Sub

    ''' <summary>
    ''' For each file, a thumbnail is built and wired before its image is fetched. The control is
    ''' placed in the panel only when a thumbnail image is found. A file without one leaves a wired
    ''' but unseen control, and however many files fail, a single error is logged after the loop.
    ''' </summary>
    Private Sub ShowPicturesThread(ByVal TempParameters As Object)
        Dim BadData As Boolean = False
        Dim TempPictures As List(Of FileClass) = TempParameters

        flowPictures.Controls.Clear()

        For Each item As FileClass In TempPictures
            'Create thumbnail
            Dim con As New conThumbnail
            con.EditModeChanged(Prg.EditMode)
            con.WorkUID = item.WorkUID
            con.tDescription.Text = item.Description
            con.FileName = item.FileName

            AddThumbnail(con)

            'Set Basket properties
            If Not Prg.DB.Basket.Contains(item.WorkUID.ToString) Then
                con.bAddToBasket.Enabled = True
            Else
                con.bAddToBasket.Enabled = False
            End If

            Dim imgImage As Image = Nothing
            Dim colThumbnails As Collection = Nothing
            colThumbnails = Prg.DB.GetThumbnail(item.WorkUID)
            If Not IsNothing(colThumbnails) Then
                If colThumbnails.Count > 0 Then
                    ' The thumbnail collection is looked up by the WorkUID text key here, while
                    ' the callbacks take item 1 of the same one-based Collection.
                    imgImage = colThumbnails(item.WorkUID.ToString)
                    con.ShowImage(imgImage)

                    ' Invoke runs Controls.Add on the thread that created this control and waits
                    ' for it to finish.
                    Me.Invoke(ObjDelegate_AddObjectToFlowPicturesDelegate, New Object() {con})
                Else
                    'Bad data
                    BadData = True
                End If
            Else
                'Bad data
                BadData = True
            End If
        Next

        If BadData Then Prg.ErrorManager.AddError("conProductPictures->ShowPicturesThread: Data error")

    End Sub

    ''' <summary>
    ''' Besides the four thumbnail events, a modified-event monitor keyed by the thumbnail's WorkUID
    ''' routes later edits to ModifiedPictureDelegate.
    ''' </summary>
    Private Sub AddThumbnail(ByRef TempConThumbnail As conThumbnail)
        'Add handlers
        AddHandler TempConThumbnail.ShowFile, AddressOf ShowFullSizePicture
        AddHandler TempConThumbnail.EditFile, AddressOf EditPicture
        AddHandler TempConThumbnail.RemoveFile, AddressOf RemovePicture
        AddHandler TempConThumbnail.AddFileToBasket, AddressOf AddFileToBasket

        'Add monitors
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedPictureDelegate, TempConThumbnail.WorkUID, "Pictures", True)
    End Sub

    Public Delegate Sub Delegate_AddObjectToFlowPicturesDelegate(ByRef TempControl As Object)
    ''' <summary>
    ''' The parameter is ByRef Object so that it matches the delegate type used by Invoke.
    ''' </summary>
    Private Sub AddObjectToFlowPicturesDelegate(ByRef TempControl As Object)
        flowPictures.Controls.Add(TempControl)
    End Sub

    ''' <summary>
    ''' Both monitors watch the "Pictures" property of this product's WorkUID, so additions and
    ''' removals made anywhere reach this control.
    ''' </summary>
    Private Sub AddPicturesMonitors()
        EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, CurrentProduct.WorkUID, "Pictures", "CurrentProduct", True)
        EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, CurrentProduct.WorkUID, "Pictures", "CurrentProduct")
    End Sub

    Public Delegate Sub Delegate_AddedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    ''' <summary>
    ''' Does nothing unless a thumbnail image exists and TempData holds a FileClass. Otherwise it
    ''' builds and wires a thumbnail, adds it to the panel and appends the file to
    ''' CurrentProduct.Pictures, keeping the list and the panel aligned.
    ''' </summary>
    Private Sub AddedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        Dim colThumbnails As Collection = Nothing
        Dim imgImage As Image = Nothing
        Dim TempFile As FileClass = TempData

        colThumbnails = Prg.DB.GetThumbnail(TempWorkUID)

        If Not IsNothing(colThumbnails) AndAlso colThumbnails.Count > 0 AndAlso Not IsNothing(TempFile) Then
            imgImage = colThumbnails(1)
            Dim con As New conThumbnail

            'Add picture
            con.ShowImage(imgImage)

            'Set properties
            con.WorkUID = TempFile.WorkUID
            con.tDescription.Text = TempFile.Description
            con.FileName = TempFile.FileName
            con.EditModeChanged(Prg.EditMode)

            'Add thumbnail
            AddThumbnail(con)

            'Set Basket properties
            If Not Prg.DB.Basket.Contains(TempFile.WorkUID.ToString) Then
                con.bAddToBasket.Enabled = True
            Else
                con.bAddToBasket.Enabled = False
            End If

            'Add to picture panel
            flowPictures.Controls.Add(con)

            'Add to product object
            CurrentProduct.Pictures.Add(TempFile)
        End If

    End Sub

    Public Delegate Sub Delegate_ModifiedPictureDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    ''' <summary>
    ''' The preview is refreshed only when the modified picture is the selected one. Then every
    ''' thumbnail with that WorkUID gets the new description and, when available, a new thumbnail
    ''' image.
    ''' </summary>
    Private Sub ModifiedPictureDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As FileClass)

        If Not IsNothing(CurrentThumbnail) Then
            If CurrentThumbnail.WorkUID = TempWorkUID Then
                tDescription.Text = TempData.Description
                CurrentImage = Prg.DB.GetImage(TempWorkUID)
                If Not IsNothing(CurrentImage) Then
                    picProductLargePic.Image = CurrentImage.Clone
                    lSize.Text = CurrentImage.Width.ToString & " x " & CurrentImage.Height.ToString
                End If
            End If
        End If

        For Each con As conThumbnail In flowPictures.Controls
            If con.WorkUID = TempWorkUID Then
                con.tDescription.Text = TempData.Description
                Dim colThumbnails As Collection = Nothing
                Dim imgImage As Image = Nothing
                colThumbnails = Prg.DB.GetThumbnail(TempWorkUID)
                If Not IsNothing(colThumbnails) AndAlso colThumbnails.Count > 0 Then con.ShowImage(colThumbnails(1))
            End If
        Next
    End Sub

    Public Delegate Sub Delegate_RemovedObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    ''' <summary>
    ''' If several thumbnails share the WorkUID, the last one found is removed. The file is then
    ''' removed from CurrentProduct.Pictures on its own, and an error is logged when the list has no
    ''' entry with that WorkUID.
    ''' </summary>
    Private Sub RemovedObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        Dim con As conThumbnail = Nothing

        'Find thumbnail
        For Each item As conThumbnail In flowPictures.Controls
            If item.WorkUID = TempWorkUID Then con = item
        Next

        If Not IsNothing(con) Then
            'Remove thumbnail
            RemoveThumbnail(con)

            flowPictures.Controls.Remove(con)
            ' Handlers and monitors come off before removal and disposal, so the disposed
            ' thumbnail raises nothing into this control.
            con.Dispose()
        End If

        'Remove from product
        Dim TempFile As FileClass = Nothing
        TempFile = General.FindObjectInObjectList(CurrentProduct.Pictures, "WorkUID", TempWorkUID, True)
        If Not IsNothing(TempFile) Then
            CurrentProduct.Pictures.Remove(TempFile)
        Else
            Prg.ErrorManager.AddError("conProductPictures->RemovedObjectDelegate: Could not find object to remove in CurrentProduct.Pictures")

        End If

    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Both arguments are optional so the control can be built without a product; the product and
    ''' tab panel are stored only when a monitor is given, and Initialise must still be called.
    ''' </summary>
    Public Sub New(Optional ByRef TempProductMonitor As ObjectMonitorClass = Nothing, Optional ByRef TempTabPanel As tabControlWithCloseButtons = Nothing)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If Not IsNothing(TempProductMonitor) Then
            CurrentProductMonitor = TempProductMonitor
            CurrentProduct = CurrentProductMonitor.MonitoredObject
            TabPanel = TempTabPanel
        End If
    End Sub

    ''' <summary>
    ''' Zoom sizes the box 20 pixels smaller than its host in each dimension, e.g. an 800 by 600
    ''' host gives 780 by 580, and scales the image inside it, keeping its proportions. AutoSize
    ''' instead resizes the box to the image itself.
    ''' </summary>
    Private Sub chZoomToFit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chZoomToFit.CheckedChanged
        If chZoomToFit.Checked Then
            'Set autosize
            picProductLargePic.Width = flowPicProductLarge.Width - 20
            picProductLargePic.Height = flowPicProductLarge.Height - 20
            picProductLargePic.SizeMode = PictureBoxSizeMode.Zoom
        Else
            'Show image unscaled
            picProductLargePic.SizeMode = PictureBoxSizeMode.AutoSize
        End If

    End Sub

    Private Sub bAddPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddPicture.Click
        ' The importer returns its result through AddPictureDelegate.
        UI.ShowPictureImporter(Me, ObjDelegate_AddPictureDelegate)
    End Sub

    Public Delegate Sub Delegate_AddPictureDelegate(ByRef TempData As Collection)
    ''' <summary>
    ''' Reads the FileString, Description and Extension entries from the importer's collection and
    ''' saves the file only when FileString is not empty. The new thumbnail appears once the added
    ''' event reaches AddedObjectDelegate.
    ''' </summary>
    Private Sub AddPictureDelegate(ByRef TempData As Collection)

        Dim TempString As String = ""
        TempString = TempData("FileString")
        Dim TempDescription As String = ""
        TempDescription = TempData("Description")
        Dim TempExtension As String = ""
        TempExtension = TempData("Extension")

        If TempString.Length > 0 Then
            Prg.DB.AddFileToObject(CurrentProduct.WorkUID, "Pictures", TempString, TempExtension, TempDescription)

        End If

    End Sub

End Class
