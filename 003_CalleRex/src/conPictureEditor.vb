''' <summary>
''' A user control for editing the description and picture of one stored file item. On load it reads
''' the image and raw file data from the database by the item's WorkUID. Edit picture writes that
''' data to a temp file, opens it in the configured external editor, and starts a timer that reloads
''' the preview whenever the file's write time changes. Paste writes a clipboard picture to a new
''' temp file instead. OK uploads any changed picture, reports a description change through EditOK,
''' and deletes the temp file; Cancel deletes it and raises EditCanceled.
''' </summary>
Public Class conPictureEditor
    Dim ItemToEdit As DBClasses.FileClass
    Dim FullSizeImage As Image = Nothing
    Dim FileToEdit As String = ""
    Dim FileNameTemp As String = ""
    ''' <summary>
    ''' Write time of the temp file at the last save or reload; the timer compares against it to
    ''' detect saves made by the editor.
    ''' </summary>
    Dim FileLastModified = Nothing
    ''' <summary>
    ''' Set only by a timer reload or a paste, and only then does OK read the temp file back and
    ''' store it.
    ''' </summary>
    Dim PictureModified As Boolean = False

    Public Delegate Sub EditCanceledEventHandler(ByVal TempWorkUID As Object)
    Public Event EditCanceled As EditCanceledEventHandler

    Public Delegate Sub EditOKEventHandler(ByVal TempWorkUID As Long, ByVal TempList As Object)
    Public Event EditOK As EditOKEventHandler

    Public Sub New(Optional ByRef TempItemToEdit As DBClasses.FileClass = Nothing)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        ModGeneral.Prg.SetCulture()

        ItemToEdit = TempItemToEdit

    End Sub

    Private Sub Me_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        tDescription.Text = ItemToEdit.Description
        ' Fills FullSizeImage and FileToEdit by reference; no image means there is nothing to
        ' edit, so the cancel path runs.
        ModGeneral.Prg.DB.GetImageAndFile(ItemToEdit.WorkUID, FullSizeImage, FileToEdit)
        If Not IsNothing(FullSizeImage) Then
            ' The clone is what the timer later disposes, so FullSizeImage stays intact.
            picPicture.Image = FullSizeImage.Clone
        Else
            MsgBox(ModGeneral.Prg.Language.Translate("Edit canceled."))
            bCancel.PerformClick()
        End If
    End Sub

    Private Sub bEditPicture_Click(sender As System.Object, e As System.EventArgs) Handles bEditPicture.Click
        Dim TempPath As String = ""

        ' Repeated clicks reuse the existing temp file, so edits already saved there and the
        ' recorded write time are kept.
        If Not IO.File.Exists(FileNameTemp) Then
        FileNameTemp = ModGeneral.General.GetTempFileName
        FileNameTemp = FileNameTemp & "." & ModGeneral.General.GetFileExtension(ItemToEdit.FileName)

        TempPath = System.IO.Path.GetTempPath
        If Not TempPath.EndsWith("\") Then
            TempPath = TempPath & "\"
        End If
        FileNameTemp = TempPath & FileNameTemp
        ModGeneral.General.SaveBinaryFile(FileNameTemp, FileToEdit, False)

        ' Baseline taken after the initial save, so the first tick does not treat that save as an
        ' edit.
        FileLastModified = IO.File.GetLastWriteTime(FileNameTemp)
        End If

        ' The path is quoted so a temp path with spaces reaches the editor as one argument.
        Process.Start(ModGeneral.Prg.POSSettings.PictureEditorProgram, """" & FileNameTemp & """")

        tMonitorFile.Enabled = True
    End Sub

    Private Sub bOK_Click(sender As System.Object, e As System.EventArgs) Handles bOK.Click
        Dim TempData As String
        Dim List As List(Of String)

        tMonitorFile.Enabled = False

        List = New List(Of String)

        Dim ItemInList As Collection = Nothing

        ' The list is built in pairs: "=" plus the short key for Description, then the new text.
        ItemInList = DBClasses.DBClasses.GetShortProperties(ItemToEdit)

        If ItemToEdit.Description <> tDescription.Text Then
            List.Add("=" & ItemInList("Description").ToString)
            List.Add(tDescription.Text)
        End If

        If PictureModified Then
            TempData = ""
            TempData = ModGeneral.General.LoadBinaryFile(FileNameTemp)
            ' An empty load result skips the database write.
            If TempData <> "" Then
                ModGeneral.Prg.DB.ModifyFile(ItemToEdit.WorkUID, TempData)
            End If
        End If


        If IO.File.Exists(FileNameTemp) Then
            IO.File.Delete(FileNameTemp)
        End If

        RaiseEvent EditOK(ItemToEdit.WorkUID, List)
    End Sub

    Private Sub bCancel_Click(sender As System.Object, e As System.EventArgs) Handles bCancel.Click
        FullSizeImage = Nothing

        tMonitorFile.Enabled = False

        If IO.File.Exists(FileNameTemp) Then
            IO.File.Delete(FileNameTemp)
        End If

        RaiseEvent EditCanceled(ItemToEdit.WorkUID)

    End Sub

    Private Sub tMonitorFile_Tick(sender As System.Object, e As System.EventArgs) Handles tMonitorFile.Tick
        If IO.File.Exists(FileNameTemp) Then
            ' A differing write time means the external editor has saved the file.
            If FileLastModified <> IO.File.GetLastWriteTime(FileNameTemp) Then
                FileLastModified = IO.File.GetLastWriteTime(FileNameTemp)
                Dim TempImage As Image = Nothing
                Try
                    TempImage = New Bitmap(FileNameTemp)
                Catch ex As Exception
                    ' The editor may still hold the file; the next tick tries again.
                    FileLastModified = Nothing
                    Return
                End Try
                Dim OldImage As Image = picPicture.Image
                ' Copying into a new Bitmap lets TempImage be disposed, which releases the file so
                ' the editor can save it again.
                picPicture.Image = New Bitmap(TempImage)
                ' The previous preview is disposed only after the swap, so the PictureBox never
                ' shows a disposed image.
                If Not IsNothing(OldImage) Then OldImage.Dispose()
                TempImage.Dispose()
                TempImage = Nothing
                PictureModified = True
            End If

        Else
            ' With the temp file gone there is nothing to watch, so monitoring stops.
            tMonitorFile.Enabled = False
        End If
    End Sub

    Private Sub bCopy_Click(sender As System.Object, e As System.EventArgs) Handles bCopy.Click
        Dim MyClipboard As Collection = New Collection

        MyClipboard.Add(New Bitmap(picPicture.Image), "Picture") 'ja, das Bild muss zum Klonen

        ModGeneral.Prg.MyClipboard.SetData(MyClipboard, "conPictureEditor")
        Clipboard.SetImage(picPicture.Image)
    End Sub

    Private Sub bPaste_Click(sender As System.Object, e As System.EventArgs) Handles bPaste.Click
        Dim MyClipboard As Collection = Nothing

        MyClipboard = ModGeneral.Prg.MyClipboard.GetData("conPictureEditor")

        If Not IsNothing(MyClipboard) Then
            Dim TempPath As String = ""

            ' Paste always starts a new temp file name, so OK uploads the pasted picture rather
            ' than any earlier edit.
            FileNameTemp = ModGeneral.General.GetTempFileName
            FileNameTemp = FileNameTemp & "." & ModGeneral.General.GetFileExtension(ItemToEdit.FileName)

            TempPath = System.IO.Path.GetTempPath
            If Not TempPath.EndsWith("\") Then
                TempPath = TempPath & "\"
            End If
            FileNameTemp = TempPath & FileNameTemp

            ' A copy is shown so the bitmap held in the shared clipboard collection is not handed
            ' to the PictureBox.
            picPicture.Image = New Bitmap(CType(MyClipboard("Picture"), Image))

            ModGeneral.General.SaveJPG(picPicture.Image, FileNameTemp, 95)
            PictureModified = True

        End If
    End Sub
End Class
