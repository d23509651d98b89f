''' <summary>
''' fMain fills listFiles with the files of DataPath\Files\ that no object refers to, all selected;
''' Delete removes the selected ones from the disk.
''' </summary>
Public Class fCleanFiles

    Private Sub fCleanFiles_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Prg.Language.TranslateForm(Me)
    End Sub

    Private Sub bDelete_Click(sender As Object, e As EventArgs) Handles bDelete.Click
        If MsgBox(Prg.Language.Translate("Delete the selected files?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            For Each TempFile As String In listFiles.SelectedItems
                Try
                    IO.File.Delete(Prg.Settings.DataPath & "Files\" & TempFile)
                Catch ex As Exception
                    Prg.ErrorManager.AddError("fCleanFiles->bDelete_Click: " & ex.Message)
                End Try
            Next
            Me.Close()
        End If
    End Sub

    Private Sub bCancel_Click(sender As Object, e As EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub

End Class
