Public Class conBusinessHoursEditorControl

    Private _Hours As DBClasses.BusinessHoursClass = Nothing
    ''' <summary>
    ''' The hours that are going to be edited
    ''' </summary>
    Public Property BusinessHours() As DBClasses.BusinessHoursClass
        Get
            Return _Hours
        End Get
        Set(ByVal value As DBClasses.BusinessHoursClass)
            _Hours = value
            ' Assigning Nothing leaves the editors showing their previous values.
            ShowHours(_Hours)
        End Set
    End Property

    ''' <summary>
    ''' Applies changes so the update function could be called
    ''' </summary>
    Public Sub ApplyChanges()
        Dim Controls As New Collection
        ModGeneral.General.ObjectGetAllControls(Me, Controls)
        'Set the values on the object
        For index As Integer = 1 To 7
            ' Day 1 (Sunday) is stored at index 0, through day 7 (Saturday) at index 6. Controls
            ' are found by name as Object, so a misnamed control fails only at run time.
            ' BusinessHours must be set before this is called.
            _Hours.Enabled(index - 1) = Controls("chDay" & index.ToString).Checked
            _Hours.OpeningHour(index - 1) = Controls("DayOpen" & index.ToString).HoursAndMinutes
            _Hours.ClosingHour(index - 1) = Controls("DayClose" & index.ToString).HoursAndMinutes
        Next
    End Sub

    ''' <summary>
    ''' Sets the hour values
    ''' </summary>
    Private Sub ShowHours(ByRef TempHours As DBClasses.BusinessHoursClass)
        If IsNothing(TempHours) = False Then
            'It is necessary to loop because for every control it is necessary to set a flag
            For index As Integer = 1 To 7

                ShowHoursOfDay(index, TempHours.OpeningHour(index - 1), TempHours.ClosingHour(index - 1), TempHours.Enabled(index - 1))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Sets the hours of the respective day
    ''' </summary>
    Private Sub ShowHoursOfDay(ByVal TempDay As Integer, ByVal TempOpeningHour As Integer, ByVal TempClosingHour As Integer, ByVal TempEnabled As Boolean)
        Dim Controls As New Collection
        ModGeneral.General.ObjectGetAllControls(Me, Controls)
        Controls("chDay" & TempDay.ToString).Checked = TempEnabled
        Controls("DayOpen" & TempDay.ToString).HoursAndMinutes = TempOpeningHour
        Controls("DayClose" & TempDay.ToString).HoursAndMinutes = TempClosingHour
        ' Visibility is set here as well because assigning Checked raises CheckedChanged only when
        ' the value actually changes.
        Controls("DayOpen" & TempDay.ToString).Visible = TempEnabled
        Controls("DayClose" & TempDay.ToString).Visible = TempEnabled
    End Sub
    ''' <summary>
    ''' Changes the visibility of the control depending on the check state of the respective box
    ''' </summary>
    Private Sub chDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chDay1.CheckedChanged, chDay2.CheckedChanged, chDay3.CheckedChanged, chDay4.CheckedChanged, _
        chDay5.CheckedChanged, chDay6.CheckedChanged, chDay7.CheckedChanged
        Dim Controls As New Collection
        ModGeneral.General.ObjectGetAllControls(Me, Controls)
        ' The day number is the last character of the checkbox name, so this only works while the
        ' boxes are named chDay1 to chDay7.
        Dim tempNumber As String = sender.Name.substring(sender.Name.Length - 1)
        If sender.Checked = True Then
            Controls("DayOpen" & tempNumber).Visible = True
            Controls("DayClose" & tempNumber).Visible = True
        Else
            Controls("DayOpen" & tempNumber).Visible = False
            Controls("DayClose" & tempNumber).Visible = False
        End If
    End Sub

    Private Sub conBusinessHoursEditorControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ModGeneral.Prg.SetCulture()
    End Sub
End Class
