''' <summary>
''' Collects distinct error messages in one error window and alerts the user to each new one. The
''' alert is a tray balloon when a notify icon is set, and a message box otherwise. The window is
''' translated only once, on its first display.
''' </summary>
Public Class ErrorManagerClass
    Public MyNotifyIcon As NotifyIcon = Nothing
    Public BalloonTitle As New String("")
    Public BalloonText As New String("")

    Private ErrorForm As New fErrors
    Private AllErrors As New List(Of String)

    Private Initialised As Boolean = False

    Public Sub ShowErrors()
        If Me.Initialised = False Then
            Me.Initialised = True
            Prg.Language.TranslateForm(Me.ErrorForm)
        End If
        Me.ErrorForm.Show()
    End Sub

    Public Sub AddError(ByVal TempErrorText As String)
        ' A repeated text is ignored entirely, so it neither alerts again nor appears twice in the
        ' window.
        If Me.AllErrors.Contains(TempErrorText) = False Then
            Me.AllErrors.Add(TempErrorText)
            Me.ErrorForm.AddError(TempErrorText)
            If IsNothing(Me.MyNotifyIcon) = False Then
                Me.ShowBalloon()
            Else
                MsgBox(TempErrorText)
            End If
        End If

    End Sub

    Private Sub ShowBalloon()
        ' The balloon shows the fixed BalloonTitle and BalloonText, not the error text itself.
        Me.MyNotifyIcon.BalloonTipTitle = Me.BalloonTitle
        Me.MyNotifyIcon.BalloonTipText = Me.BalloonText
        Me.MyNotifyIcon.ShowBalloonTip(5000)
    End Sub


End Class
