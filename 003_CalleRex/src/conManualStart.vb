''' <summary>
''' Responds to button clicks on this class, where the Settings button hands the user over to the
''' fConfigure form.
''' </summary>
Public Class conManualStart
    Private Sub bStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bStart.Click


    End Sub

    ''' <summary>
    ''' Each click on Settings shows fConfigure again, blocking input here until it closes.
    ''' </summary>
    Private Sub bSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSettings.Click

        ' Modal, so this handler returns only after fConfigure closes.
        fConfigure.ShowDialog()

    End Sub

    Private Sub bExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bExit.Click


    End Sub

End Class
