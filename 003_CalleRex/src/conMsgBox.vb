' Shows a text with OK and Cancel buttons and reports which one the user chose. The constructor
' stores an optional routine for each button, a control whose UI thread runs it, and one argument
' to hand it. Clicking a button disables both, runs the matching routine if one was given, then
' raises CloseMe so the listener can remove this instance.
Imports System.Windows.Forms

Public Class conMsgBox
    ''' <summary>
    ''' Passes this instance so the listener knows which box to remove; nothing here closes or
    ''' disposes it.
    ''' </summary>
    Public Event CloseMe(ByRef TempMsgBox As conMsgBox)

    Public Sub New(Optional ByVal TempText As String = "",
                   Optional ByVal TempEvent As Object = Nothing,
                   Optional ByRef TempControlToInvoke As Control = Nothing,
                   Optional ByRef TempOKRoutine As Object = Nothing,
                   Optional ByRef TempCancelRoutine As Object = Nothing)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MsgBoxText = TempText
        MsgBoxEvent = TempEvent
        ControlToInvoke = TempControlToInvoke
        OKRoutine = TempOKRoutine
        CancelRoutine = TempCancelRoutine
    End Sub

    Private MsgBoxText As String = ""
    ''' <summary>
    ''' Passed unchanged as the only argument to whichever routine runs.
    ''' </summary>
    Private MsgBoxEvent As Object = Nothing
    Private ControlToInvoke As Control = Nothing
    Private OKRoutine As Object = Nothing
    Private CancelRoutine As Object = Nothing

    Private Sub conMsgBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lText.Text = MsgBoxText

        Try
            ' Gives OK the focus so Enter and Escape reach bOK_KeyUp; a failed focus is ignored.
            bOK.Focus()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub bOK_KeyUp(sender As Object, e As KeyEventArgs) Handles bOK.KeyUp
        ' Handled only on bOK, so these keys work only while OK has the focus.
        Select Case e.KeyValue
            Case System.Windows.Forms.Keys.Enter
                bOK.PerformClick()

            Case System.Windows.Forms.Keys.Escape
                bCancel.PerformClick()

        End Select

    End Sub

    Private Sub bOK_Click(sender As Object, e As EventArgs) Handles bOK.Click
        ' Disabling both buttons first stops a second click or key press from running a routine
        ' again before the box is removed.
        Me.bOK.Enabled = False
        Me.bCancel.Enabled = False

        ' Invoke runs the routine synchronously on the control's thread, so CloseMe is raised only
        ' after it returns.
        If Not IsNothing(Me.ControlToInvoke) And Not IsNothing(Me.OKRoutine) Then
            Me.ControlToInvoke.Invoke(OKRoutine, New Object() {Me.MsgBoxEvent})
        End If

        RaiseEvent CloseMe(Me)
    End Sub

    Private Sub bCancel_Click(sender As Object, e As EventArgs) Handles bCancel.Click
        Me.bOK.Enabled = False
        Me.bCancel.Enabled = False

        ' Same as OK, but with the cancel routine.
        If Not IsNothing(Me.ControlToInvoke) And Not IsNothing(Me.CancelRoutine) Then
            Me.ControlToInvoke.Invoke(CancelRoutine, New Object() {Me.MsgBoxEvent})
        End If

        RaiseEvent CloseMe(Me)
    End Sub

End Class
