''' <summary>
''' Ticks chModifyLater whenever the date picker or the hour editor gets focus, so touching either
''' editor selects that option.
''' </summary>
Public Class conModifyLater
    Public Sub New()
        InitializeComponent()
        Prg.SetCulture()

        ' Dates before the moment of construction cannot be picked; this limit is not refreshed
        ' later.
        datepickerModifyDate.MinDate = Now
    End Sub

    Private Sub datepickerModifyDate_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles datepickerModifyDate.GotFocus
        chModifyLater.Checked = True
    End Sub
    Private Sub ConHourEditor1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConHourEditor1.GotFocus
        chModifyLater.Checked = True
    End Sub
End Class
