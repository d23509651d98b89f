''' <summary>
''' Collects distinct error texts and shows each new one in the fErrors form. It then alerts the
''' user with a balloon tip that uses the preset BalloonTitle and BalloonText when MyNotifyIcon is
''' set, or with a message box holding the error text otherwise. Repeated texts are ignored, and
''' ShowErrors translates the form only once, on first display.
''' </summary>
Public Class ErrorManagerClass
    Public MyNotifyIcon As NotifyIcon = Nothing
    Public BalloonTitle As String = ""
    Public BalloonText As String = ""
    Private ErrorForm As New fErrors
    Private AllErrors As New List(Of String)
    Private Initialised As Boolean = False

    Public Sub ShowErrors()
        If Initialised = False Then
            Initialised = True
            Prg.Language.TranslateForm(ErrorForm)
        End If

        ErrorForm.Show()
    End Sub
    Public Sub AddError(TempErrorText As String)
        If AllErrors.Contains(TempErrorText) = False Then
            AllErrors.Add(TempErrorText)
            ErrorForm.AddError(TempErrorText)
            If IsNothing(MyNotifyIcon) = False Then
                ShowBalloon()
            Else
                MsgBox(TempErrorText)
            End If
        End If
    End Sub
    Private Sub ShowBalloon()
        MyNotifyIcon.BalloonTipTitle = BalloonTitle
        MyNotifyIcon.BalloonTipText = BalloonText
        MyNotifyIcon.ShowBalloonTip(5000)
    End Sub

End Class
