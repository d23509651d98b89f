''' <summary>
''' Runs a one-second timer that raises ShowWaitingForm on the first tick and, after TimeOut ticks,
''' raises CloseWaitingForm and then TimedOut. StopWaiting ends the wait early and raises
''' CloseWaitingForm. SyncRoot guards the flag and counters because Timers.Timer raises Elapsed on
''' pool threads.
''' </summary>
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
    Private ReadOnly SyncRoot As New Object()
    Private Running As Boolean = False
    Public Sub StartWaiting()
        SyncLock SyncRoot
            ' Counts down a copy, so TimeOut keeps its value for the next StartWaiting.
            _TimeOut = TimeOut
            WaitingTime = 0
            Running = True
            MyTimer.Enabled = True
        End SyncLock
    End Sub
    Public Sub StopWaiting()
        SyncLock SyncRoot
            Running = False
            MyTimer.Enabled = False
        End SyncLock
        RaiseEvent CloseWaitingForm()
    End Sub
    Private Sub MyTimerTick() Handles MyTimer.Elapsed
        Dim showNow As Boolean = False
        Dim expired As Boolean = False
        SyncLock SyncRoot
            ' A tick that arrives after a stop finds Running false and does nothing.
            If Not Running Then Return
            WaitingTime += 1
            _TimeOut -= 1
            showNow = (WaitingTime = 1)
            If _TimeOut <= 0 Then
                expired = True
                Running = False
                MyTimer.Enabled = False
            End If
        End SyncLock
        ' Events are raised outside the lock. With TimeOut 1, the first tick raises
        ' ShowWaitingForm, CloseWaitingForm and TimedOut, in that order.
        If showNow Then
            RaiseEvent ShowWaitingForm()
        End If

        If expired Then
            RaiseEvent CloseWaitingForm()
            RaiseEvent TimedOut()
        End If
    End Sub


End Class
