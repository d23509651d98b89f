' A user control that takes one picture from the clipboard, a camera through WIA dialogs, or a
' file on disk, shows it in picPicture and keeps its content and extension in two fields. Each
' successful load replaces what the previous one stored. OK packs the content, the description
' text and the extension into a keyed Collection, passes it through ControlToCall and
' RoutineToCall, clears the preview and raises PictureImporterFinished. Cancel only clears the
' preview and raises the event. The host must set ControlToCall and RoutineToCall before OK is
' pressed.
Imports WIA.CommonDialog
Imports WIA.ICommonDialog
Imports System
Imports ModGeneral

Public Class conPictureImporter

    Private MyCamera As WIA.Device
    ''' <summary>
    ''' Holds the file content returned by LoadBinaryFile, not a path; until a load succeeds, OK
    ''' passes it and ImageExtension on as empty strings.
    ''' </summary>
    Private ImageFile As String = ""
    Private ImageExtension As String = ""

    ''' <summary>
    ''' Untyped, so the call in bOK_Click is late-bound.
    ''' </summary>
    Public RoutineToCall
    Public ControlToCall
    Public MyParent = Nothing

    ''' <summary>
    ''' Raised by both OK and Cancel with the control itself, so the host can tell which importer
    ''' finished.
    ''' </summary>
    Public Event PictureImporterFinished(ByRef TempControl As conPictureImporter)

    Private Sub conPictureImporter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub bClipboardPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClipboardPaste.Click
        ' Under Mono, GetImage throws on an image that another program put on the clipboard: no image.
        Dim TempImage As Image = Nothing
        ' Any failure while reading is swallowed, so it is treated like an empty clipboard and
        ' leads to the message below.
        Try
            TempImage = Clipboard.GetImage
        Catch ex As Exception
        End Try
        If TempImage IsNot Nothing Then

            Dim tempFile As String = ""
            tempFile = General.GetTempFileName()

            picPicture.Image = New Bitmap(TempImage)

            ' This reports the picture box's own Width and Height, while bOpenFile_Click reports
            ' the image's.
            lSize.Text = picPicture.Width.ToString & " x " & picPicture.Height.ToString

            picPicture.Visible = True

            ' Clipboard data has no file behind it, so the picture is written as a JPEG at quality
            ' 95 to a temp file, read back into ImageFile and deleted; the extension is therefore
            ' always "jpg".
            General.SaveJPG(picPicture.Image, tempFile & ".jpg", 95)

            ImageFile = General.LoadBinaryFile(tempFile & ".jpg")
            ImageExtension = "jpg"

            System.IO.File.Delete(tempFile & ".jpg")

        Else
            MsgBox(Prg.Language.Translate("Image not found in Clipboard."))
        End If
    End Sub

    Private Sub bSelectCamera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSelectCamera.Click

        Dim oDevice As WIA.Device = Nothing

        Dim oCom As New WIA.CommonDialog

        Try
            'Displays a dialog and sets oDevice to what is returned
            'If a user cancels out of the dialog, this generates an error
            oDevice = oCom.ShowSelectDevice(WIA.WiaDeviceType.CameraDeviceType, False, True)
        Catch ex As Exception
        End Try

        ' Both a cancelled dialog and a failed selection reach the Else branch.
        If Not IsNothing(oDevice) Then

            'Keep this connected
            MyCamera = oDevice
            Dim oProperty As WIA.Property

            ' Only the property named "Name" is shown; if none exists, the label keeps its
            ' previous text.
            For Each oProperty In oDevice.Properties
                Select Case oProperty.Name
                    Case "Name"
                        lCamera.Text = oProperty.Value.ToString
                        lCamera.Visible = True
                End Select
            Next

            oDevice = Nothing
        Else
            lCamera.Text = Prg.Language.Translate("No Photo Camera Detected")
            lCamera.Visible = True
        End If

    End Sub

    
    Private Sub bLoadFromCamera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bLoadFromCamera.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim WiaDg As New WIA.CommonDialog
            Dim CameraImage As WIA.ImageFile

            CameraImage = WiaDg.ShowAcquireImage(WIA.WiaDeviceType.CameraDeviceType, WIA.WiaImageIntent.UnspecifiedIntent, WIA.WiaImageBias.MaximizeQuality, "{00000000-0000-0000-0000-000000000000}", False, True, False)

            If Not IsNothing(CameraImage) Then
                Dim ImagePath As String = ""
                ImagePath = General.GetTempFileName()

                ' An existing file with the same name is removed first so SaveFile does not
                ' collide with it.
                If System.IO.File.Exists(ImagePath & CameraImage.FileExtension) Then
                    System.IO.File.Delete(ImagePath & CameraImage.FileExtension)
                End If

                CameraImage.SaveFile(ImagePath & CameraImage.FileExtension)

                ' A Bitmap built from a path keeps that file locked, so it is copied and then
                ' disposed, which lets the Delete below succeed.
                Dim mbit As Image = New Bitmap(ImagePath & CameraImage.FileExtension)

                picPicture.Image = New Bitmap(mbit)

                picPicture.Visible = True

                mbit.Dispose()
                mbit = Nothing


                ImageFile = General.LoadBinaryFile(ImagePath & CameraImage.FileExtension)
                ImageExtension = CameraImage.FileExtension

                System.IO.File.Delete(ImagePath & CameraImage.FileExtension)

                CameraImage = Nothing
            End If

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' Errors from the dialog or the file steps end up here, and the cursor is restored
            ' either way.
            Prg.ErrorManager.AddError("conPictureImporter->bLoadFromCamera_Click: " & ex.Message)
        End Try
    End Sub

  
    Private Sub bOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOpenFile.Click
        Dim tempFile As String = ""
        tempFile = General.GetFileToOpen("")

        If tempFile <> "" Then
            picPicture.Image = New Bitmap(New Bitmap(tempFile))

            ImageFile = General.LoadBinaryFile(tempFile)
            ' Takes the text after the last dot: "photo.JPG" gives "JPG"; with no dot, LastIndexOf
            ' returns -1 and the whole path is stored.
            ImageExtension = tempFile.Substring(tempFile.LastIndexOf(".") + 1)

            lSize.Text = picPicture.Image.Width.ToString & " x " & picPicture.Image.Height.ToString

            picPicture.Visible = True

        End If
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        ' Only the preview is cleared; ImageFile and ImageExtension keep their values.
        picPicture.Image = New Bitmap(1, 1)

        RaiseEvent PictureImporterFinished(Me)
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim temp As Collection = New Collection

        ' These keys are the names the receiving routine uses to read the three values.
        temp.Add(ImageFile, "FileString")
        temp.Add(tDescription.Text, "Description")
        temp.Add(ImageExtension, "Extension")

        ControlToCall.Invoke(RoutineToCall, temp)

        picPicture.Image = New Bitmap(1, 1)
        RaiseEvent PictureImporterFinished(Me)
    End Sub

End Class
