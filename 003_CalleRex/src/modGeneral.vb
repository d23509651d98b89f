' Shares program-wide objects and collects error messages: each distinct message is kept once,
' added to an error form, and announced by a message box or, when a notify icon is set, a tray
' balloon.
Imports DBClasses.SQLStatement, DBClasses.RecordSet.SQLData, DBClasses.SQLWhereClause, DBClasses.SQLSingleWhereClause, DBClasses


Module ModGeneral
    Public Prg As New ProgramClass
    ''' <summary>
    ''' Prg is declared above, so its ErrorManager already exists when this initializer runs.
    ''' </summary>
    Public General As New ClientServerGeneralClass With {.ErrorManager = Prg.ErrorManager}
    Public Language As New LanguageClass

End Module

Public Class ErrorManagerClass
    Public MyNotifyIcon As NotifyIcon = Nothing
    Public BalloonTitle As String = ""
    Public BalloonText As String = ""
    Dim ErrorForm As New fErrors
    Dim AllErrors As New List(Of String)
    Dim Initialised As Boolean = False
    Public Sub ShowErrors()
        If Initialised = False Then
            Initialised = True
            Prg.Language.TranslateForm(ErrorForm)
        End If
        ErrorForm.Show()
    End Sub
    Public Sub AddError(ByVal TempErrorText As String)
        If AllErrors.Contains(TempErrorText) Then
            Exit Sub
        End If
        AllErrors.Add(TempErrorText)
        ErrorForm.AddError(TempErrorText)
        If IsNothing(MyNotifyIcon) Then
            MsgBox(TempErrorText)
        Else
            ShowBalloon()
        End If
    End Sub
    Private Sub ShowBalloon()
        MyNotifyIcon.BalloonTipTitle = BalloonTitle
        MyNotifyIcon.BalloonTipText = BalloonText
        ' The balloon shows the preset title and text, not the new error message, with a requested
        ' timeout of 5000 ms.
        MyNotifyIcon.ShowBalloonTip(5000)

    End Sub

End Class
