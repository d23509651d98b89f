Imports RenleTra.ModGeneral

''' <summary>
''' Form that previews a template pack file and imports it on request; Imported tells the caller
''' afterwards whether an import took place.
''' </summary>
Public Class fTemplateImporter

    ''' <summary>
    ''' If True the template pack is already loaded
    ''' </summary>
    Public Imported As Boolean = False

    ''' <summary>
    ''' Reset the form
    ''' </summary>
    Public Sub Reset()
        Me.Imported = False
        ' The preview is replaced with a blank 10 by 10 bitmap rather than set to Nothing.
        Me.picTemplatePreview.Image = New Bitmap(10, 10)
        Me.tTemplatePackFileName.Text = ""
        Me.tCopyright.Text = ""
        ' Import stays disabled until bBrowseFile_Click has picked a file.
        Me.bImportTemplate.Enabled = False
        Me.listFiles.Items.Clear()
    End Sub

    Private Sub bBrowseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBrowseFile.Click
        Dim fileName As String = ""
        fileName = General.GetFileToOpen("Template pack file (*.ttp)|*.ttp")
        ' An empty name leaves the form exactly as it was.
        If fileName <> "" Then
            ' Import is enabled before the pack's version is read, so an unknown version leaves it
            ' enabled.
            Me.bImportTemplate.Enabled = True
            Me.tTemplatePackFileName.Text = fileName

            ' Preview picture
            Dim b As Bitmap = Prg.DB.GetTemplatePackPicture(fileName)
            Me.picTemplatePreview.Image = b

            Me.listFiles.Items.Clear()
            Dim content As String = ""
            content = General.LoadBinaryFile(fileName)

            Dim Files As Dictionary(Of String, Object) = General.DeSerialize(content, True)
            Dim version As Integer = -1

            version = Files.Item("Version")

            Select Case version
                Case 1
                    Me.tCopyright.Text = Files.Item("Copyright")
                    Dim list As New Dictionary(Of String, String)
                    list = Files.Item("Files")

                    ' Only the keys of the Files entry are listed; their values are not shown.
                    For Each kvp As KeyValuePair(Of String, String) In list
                        Me.listFiles.Items.Add(kvp.Key)
                    Next

                Case Else
                    MsgBox(Prg.Language.Translate("Unknown template version") + ": " + version.ToString)
                    Exit Sub
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Import the template
    ''' </summary>
    Private Sub bImportTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bImportTemplate.Click
        ' Importing needs a web files path in the settings.
        If Prg.Settings.WebFilesPath <> "" Then
            If MsgBox(Prg.Language.Translate("Importing this template pack will overwrite the current template and files, continue?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Prg.DB.LoadTemplatePack(Me.tTemplatePackFileName.Text, True)
                ' Imported is set before Close so the caller can read it once the form has closed.
                Me.Imported = True
                Me.Close()
            End If
        Else
            MsgBox(Prg.Language.Translate("Please set the local web files path in the configuration first."))
        End If
    End Sub

    Private Sub fTemplateImporter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window title is translated when the form loads.
        Me.Text = Prg.Language.Translate("Template importer")
    End Sub
End Class
