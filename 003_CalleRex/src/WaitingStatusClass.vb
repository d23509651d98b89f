Public Class WaitingStatusClass
    Public Text As String = ""
    Public TimeOut As Integer = 5
    Private _TimeOut As Integer = 0
    Private WaitingTime As Integer = 0
    Public Event TimedOut()
    Public Event ShowWaitingForm()
    Public Event CloseWaitingForm()
    Public ShowForm As Form = Nothing
    Private WithEvents MyTimer As New Timers.Timer(1000)
    Public Sub StartWaiting()
        _TimeOut = TimeOut
        WaitingTime = 0
        MyTimer.Enabled = True
    End Sub
    Public Sub StopWaiting()
        MyTimer.Enabled = False
        RaiseEvent CloseWaitingForm()
    End Sub
    Private Sub MyTimerTick() Handles MyTimer.Elapsed
        WaitingTime += 1
        _TimeOut -= 1
        If WaitingTime = 1 Then
            RaiseEvent ShowWaitingForm()
        End If

        If _TimeOut <= 0 Then
            StopWaiting()
            RaiseEvent TimedOut()
        End If
    End Sub


End Class
