Public Class fWelcomeSalesRep
    Dim TimerCount As Integer
    Sub New(ByVal TempWelcomeText As String, ByVal TempDisplayTime As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lWelcome.Text = TempWelcomeText
        ' The timer's default 100 ms interval gives ten ticks per second, so 3 seconds means 30
        ' ticks.
        TimerCount = TempDisplayTime * 10
        timerUnload.Enabled = True
    End Sub

    Private Sub timerUnload_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerUnload.Tick
        TimerCount -= 1
        ' A display time of zero or less closes the form on the first tick.
        If TimerCount <= 0 Then
            Me.Close()
        End If
    End Sub
End Class
