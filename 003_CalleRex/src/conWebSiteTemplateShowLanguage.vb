' Shows one language's HTML template in tTemplate and lets the user edit it in an external editor.
' Clicking bEditHtml saves the text to a new .html file, starts the configured editor on it and
' enables tMonitorFile. Each tick reloads the text when the file's write time changes, and stops
' the timer once the file is gone. Every file created is listed in TempFiles and deleted when the
' control is disposed.
Imports System.IO

Public Class conWebSiteTemplateShowLanguage
    ''' <summary>
    ''' Holds only the latest file, so the timer watches only the most recent edit.
    ''' </summary>
    Dim FileNameTemp As String = ""
    Dim FileLastModified As Object = Nothing
    Public TempFiles As New List(Of String)

    Public Sub SetReadOnly(ByVal TempReadOnly As Boolean)
        Me.bEditHtml.Visible = Not TempReadOnly

        Me.tTemplate.ReadOnly = TempReadOnly
    End Sub

    Private Sub bEditHtml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEditHtml.Click
        If Prg.POSSettings.HtmlEditorProgram <> "" Then
            Dim TempServerPath As String = ""
            Dim TempClientPath As String = ""

            TempClientPath = Prg.DB.GetLocalWebfilesPath()

            Me.FileNameTemp = General.GetTempFileName
            Me.FileNameTemp &= ".html"
            ' The file goes in the local web files folder when that exists, otherwise in the
            ' system temp folder.
            If IO.Directory.Exists(TempClientPath) Then
                TempServerPath = TempClientPath
            Else
                TempServerPath = System.IO.Path.GetTempPath
            End If
            If Not TempServerPath.EndsWith("\") Then
                TempServerPath &= "\"
            End If
            Me.FileNameTemp = TempServerPath & FileNameTemp
            General.SaveBinaryFile(Me.FileNameTemp, Me.tTemplate.Text, False)
            ' The write time is recorded after saving, so the first tick does not reload the
            ' control's own write.
            Me.FileLastModified = IO.File.GetLastWriteTime(Me.FileNameTemp)

            ' Quoted so a path containing spaces reaches the editor as one argument, with this system's
            ' separators (the web files path may hold backslashes).
            Dim OpenPDF As Process = System.Diagnostics.Process.Start(Prg.POSSettings.HtmlEditorProgram, """" & Me.FileNameTemp.Replace("\", IO.Path.DirectorySeparatorChar) & """")

            Me.tMonitorFile.Enabled = True
            Me.TempFiles.Add(Me.FileNameTemp)

        Else
            MsgBox(Prg.Language.Translate("A html editor has to be selected in the configuration first."))
        End If
    End Sub

    Private Sub tMonitorFile_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tMonitorFile.Tick
        If IO.File.Exists(Me.FileNameTemp) Then
            ' Any change in write time triggers a reload, not only a newer one.
            If Me.FileLastModified <> IO.File.GetLastWriteTime(Me.FileNameTemp) Then
                Me.FileLastModified = IO.File.GetLastWriteTime(Me.FileNameTemp)

                Dim TempCOntent As String = ""

                TempCOntent = General.LoadBinaryFile(Me.FileNameTemp)

                Me.tTemplate.Text = TempCOntent
            End If
        Else
            ' The timer stops once the file no longer exists.
            Me.tMonitorFile.Enabled = False
        End If
    End Sub

    Private Sub conWebSiteTemplateShowLanguage_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Deletes every file created during the control's life, not only the last one.
        For Each TempFileName As String In Me.TempFiles
            If IO.File.Exists(TempFileName) Then
                IO.File.Delete(TempFileName)
            End If
        Next
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Dock = DockStyle.Fill
    End Sub

    Private Sub conWebSiteTemplateShowLanguage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Prg.Language.TranslateForm(Me)
    End Sub
End Class
