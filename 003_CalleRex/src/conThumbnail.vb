''' <summary>
''' A user control that shows one work item's thumbnail, description notes and action buttons.
''' Button clicks are not acted on here; they are forwarded as events carrying WorkUID, which the
''' owner sets along with FileName. The control listens to the shared Prg.UI object's
''' EditModeChanged to show or hide the edit and remove controls, and drops that reference when
''' disposed. The notes panel follows ShowingNotes. It is closed when the description becomes empty
''' and opened at load if the description already has text.
''' </summary>
Public Class conThumbnail
    Private ShowingNotes As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI
    Public WorkUID As Long = 0
    Public FileName As String = ""

    Public Delegate Sub ShowFileEventHandler(ByRef sender As conThumbnail, ByVal TempWorkUID As Long)
    Public Event ShowFile As ShowFileEventHandler

    Public Delegate Sub RemoveFileEventHandler(ByRef sender As conThumbnail, ByVal TempWorkUID As Long)
    Public Event RemoveFile As RemoveFileEventHandler

    Public Delegate Sub AddFileToBasketEventHandler(ByRef sender As conThumbnail, ByVal TempWorkUID As Long)
    Public Event AddFileToBasket As AddFileToBasketEventHandler

    Public Delegate Sub EditFileEventHandler(ByRef sender As conThumbnail, ByVal TempWorkUID As Long)
    Public Event EditFile As EditFileEventHandler

    Public Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
        bEdit.Visible = TempEnabled
        bRemove.Visible = TempEnabled
        panelEdit.Visible = TempEnabled
    End Sub

    Public Sub ShowNotes(ByVal TempShow As Boolean)
        panelNotes.Visible = TempShow
        If TempShow Then
            bShowNotes.Image = picMinimize.Image
        Else
            bShowNotes.Image = picMaximize.Image
        End If
    End Sub

    Private Sub bShowNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bShowNotes.Click
        ShowingNotes = Not ShowingNotes
        ShowNotes(ShowingNotes)
    End Sub

    ''' <summary>
    ''' Scales the image to the picture box size through General.GetThumbnail and replaces the shown
    ''' thumbnail. A Nothing argument leaves the current image in place.
    ''' </summary>
    Public Sub ShowImage(ByRef TempImage As Image)
        If Not IsNothing(TempImage) Then
            Dim tmpImage As Image = General.GetThumbnail(TempImage, picThumbnail.Width, picThumbnail.Height)
            Dim oldImage As Image = picThumbnail.Image
            picThumbnail.Image = tmpImage
            ' The old image is disposed only if it is not the new thumbnail or the caller's source
            ' image, since GetThumbnail may hand back an object the caller still uses.
            If Not IsNothing(oldImage) AndAlso oldImage IsNot tmpImage AndAlso oldImage IsNot TempImage Then
                oldImage.Dispose()
            End If
        End If
    End Sub

    Private Sub tDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDescription.TextChanged
        If tDescription.Text <> "" Then
            bShowNotes.Enabled = True
        Else
            bShowNotes.Enabled = False
            ' Resetting the flag keeps the toggle in step, so the first click after text returns
            ' opens the panel instead of closing it.
            ShowingNotes = False
            ShowNotes(False)
        End If
    End Sub

    Private Sub bShowFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bShowFile.Click
        RaiseEvent ShowFile(Me, WorkUID)
    End Sub

    Private Sub bRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemove.Click
        RaiseEvent RemoveFile(Me, WorkUID)
    End Sub

    Private Sub bAddToBasket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddToBasket.Click
        RaiseEvent AddFileToBasket(Me, WorkUID)
    End Sub

    Private Sub bEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEdit.Click
        RaiseEvent EditFile(Me, WorkUID)
    End Sub

    Private Sub conThumbnail_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Clearing the WithEvents field detaches the EditModeChanged handler, so the shared UI
        ' object stops calling into this disposed control.
        UI = Nothing
    End Sub

    Private Sub conThumbnail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If tDescription.Text <> "" Then
            ShowingNotes = True
            ShowNotes(True)
        End If
    End Sub
End Class
