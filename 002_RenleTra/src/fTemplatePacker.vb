Public Class fTemplatePacker


    Private Sub bBrowseBaseDirectory_Click(sender As System.Object, e As System.EventArgs) Handles bBrowseBaseDirectory.Click
        Dim TempPath As New String("")

        TempPath = General.GetDirectoryToOpen("")

        If TempPath <> "" Then
            ' The trailing backslash matters because packing builds each file path by appending a
            ' list entry straight onto this directory.
            If TempPath.EndsWith("\") = False Then
                TempPath = TempPath + "\"
            End If
            Me.tBaseDirectory.Text = TempPath
            If Me.tBaseDirectory.Text <> "" Then
                Dim AllFilesList As New List(Of String)
                ' Entries are used as paths relative to the base directory, both in the prefix
                ' checks below and when packing.
                AllFilesList = General.GetAllFiles(Me.tBaseDirectory.Text, False)
                Dim StringList As New List(Of String)
                Dim TempString As String
                For Each TempString In AllFilesList
                    ' Anything under Data, Pictures, Templates, WebStats or TempFiles is skipped,
                    ' and the prefix match is case-sensitive; "Data\x.db" is dropped while
                    ' "readme.txt" is kept.
                    If TempString.StartsWith("Data\") = False And TempString.StartsWith("Pictures\") = False And TempString.StartsWith("Templates\") = False And TempString.StartsWith("WebStats\") = False And TempString.StartsWith("TempFiles\") = False Then
                        StringList.Add(TempString)
                    Else
                        ' The one exception is Pictures\NoPicture.png, which is kept although its
                        ' folder is excluded.
                        If TempString = "Pictures\NoPicture.png" Then
                            StringList.Add(TempString)
                        End If
                    End If

                Next
                General.FillListBoxWithList(StringList, Me.listFiles, False)

            End If

        End If


    End Sub

    Private Sub listFiles_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles listFiles.KeyUp
        ' Key code 46 is the Delete key.
        If e.KeyValue = 46 Then
            If Me.listFiles.SelectedIndex > -1 Then
                ' Selected items are copied first, because removing from Items while looping over
                ' SelectedItems would change the collection being enumerated.
                Dim TempList As New List(Of String)
                For Each TempString As String In Me.listFiles.SelectedItems
                    TempList.Add(TempString)
                Next
                For Each TempString As String In TempList
                    Me.listFiles.Items.Remove(TempString)
                Next
            End If

        End If

    End Sub

    Private Sub bPackFiles_Click(sender As System.Object, e As System.EventArgs) Handles bPackFiles.Click
        ' Only these two fields are required; an empty file list still produces a pack.
        If Me.tBaseDirectory.Text <> "" And Me.tTemplatePreview.Text <> "" Then
            Dim TempFileToSave As New String("")
            TempFileToSave = General.GetFileToSave("Template pack file (*.ttp)|*.ttp", True)
            If TempFileToSave <> "" Then
                Dim TempDict As New Dictionary(Of String, Object)

                ' The pack format version is stored as the Integer 1 under "Version".
                Dim TempVersion As Integer = 1
                TempDict.Add("Version", TempVersion)

                TempDict.Add("Copyright", Me.tCopyright.Text)

                Dim TempFilesDict As New Dictionary(Of String, String)
                Dim TempFileBinary As New String("")
                ' Each relative name becomes a key whose value is that file's content, read from
                ' the base directory plus the name.
                For Each TempFileName As String In Me.listFiles.Items
                    TempFileBinary = General.LoadBinaryFile(Me.tBaseDirectory.Text + TempFileName)
                    TempFilesDict.Add(TempFileName, TempFileBinary)
                Next
                TempDict.Add("Files", TempFilesDict)

                TempFileBinary = General.LoadBinaryFile(Me.tTemplatePreview.Text)
                TempDict.Add("Preview", TempFileBinary)


                Dim TempList As New List(Of String)
                ' Only the tongue names are stored, not the tongue objects.
                For Each TempTongue As DBClasses.TongueClass In Prg.DB.Business.Tongues
                    TempList.Add(TempTongue.Name)
                Next
                TempDict.Add("Languages", TempList)

                Dim TempItemList As New List(Of String)
                For Each TempItem As DBClasses.WebHtmlTemplateClass In Prg.DB.Business.WebSite.Templates
                    Dim TempXML As New String("")
                    ' Each template becomes one string entry; the call passes the UID, WorkUID and
                    ' ParentWorkUIDs names along with it.
                    TempXML = General.SaveObjectToString(TempItem, {"UID", "WorkUID", "ParentWorkUIDs"}, True)
                    TempItemList.Add(TempXML)
                Next
                TempDict.Add("Business.WebSite.Templates", TempItemList)

                Dim TempSerialized As New String("")
                TempSerialized = General.Serialize(TempDict, True)
                ' The serialized dictionary alone is written as the whole pack file.
                General.SaveBinaryFile(TempFileToSave, TempSerialized, False)
                MsgBox(Prg.Language.Translate("Template saved."))

            End If
        Else
            MsgBox("No base directory or template preview file specified.")
        End If

    End Sub

    Private Sub bSelectTemplatePreview_Click(sender As System.Object, e As System.EventArgs) Handles bSelectTemplatePreview.Click
        Dim TempFileName As New String("")
        ' Only the path is kept here; the preview image is read when the pack is built.
        TempFileName = General.GetFileToOpen("Jpeg files (*.jpg)|*.jpg")
        If TempFileName <> "" Then
            Me.tTemplatePreview.Text = TempFileName
        End If


    End Sub

    Private Sub fTemplatePacker_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = Prg.Language.Translate("Template packer")
    End Sub

End Class
