''' <summary>
''' A user control that shows seven day labels and marks each one as selected or not by setting its
''' back color to one of two configurable colors. The labels' colors are the only record of which
''' days are selected. When the control loads, every day starts unselected.
''' </summary>
Public Class DayOfWeekControl

    Public Property BackColorSelected As Color = Color.FromArgb(255, 255, 192)
    Public Property BackColorNotSelected As Color = Color.FromArgb(224, 224, 224)

    ''' <summary>
    ''' The setter writes one character to each label in order, so the string needs at least seven
    ''' characters or Substring throws; any characters after the seventh are ignored.
    ''' </summary>
    Private _DayTexts As String = "SMTWTFS"
    Public Property DayTexts As String
        Get
            Return _DayTexts
        End Get
        Set(ByVal value As String)
            _DayTexts = value
            SetDayTexts(_DayTexts)
        End Set
    End Property

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub ResetDays(ByVal TempSelected As Boolean)
        Dim i As Integer
        For i = 1 To 7
            SetDaySelected(i, TempSelected)
        Next
    End Sub

    ''' <summary>
    ''' Clears all days and then highlights one, so a day outside 1–7 leaves every day unselected.
    ''' </summary>
    Public Sub SelectDay(ByVal TempDay As Integer)
        Dim i As Integer
        For i = 1 To 7
            SetDaySelected(i, False)
        Next
        SetDaySelected(TempDay, True)
    End Sub

    ''' <summary>
    ''' Days 1–7 map to lDay1–lDay7, and any other number is silently ignored. The color is read
    ''' when this method is called, so changing a color property later does not repaint labels that
    ''' are already colored.
    ''' </summary>
    Public Sub SetDaySelected(ByVal TempDay As Integer, ByVal TempSelected As Boolean)
        Dim TempColor As Color
        If TempSelected Then
            TempColor = _BackColorSelected
        Else
            TempColor = _BackColorNotSelected
        End If

        Select Case TempDay
            Case 1
                lDay1.BackColor = TempColor
            Case 2
                lDay2.BackColor = TempColor
            Case 3
                lDay3.BackColor = TempColor
            Case 4
                lDay4.BackColor = TempColor
            Case 5
                lDay5.BackColor = TempColor
            Case 6
                lDay6.BackColor = TempColor
            Case 7
                lDay7.BackColor = TempColor
        End Select
    End Sub

    Private Sub SetDayTexts(ByVal TempTexts As String)
        lDay1.Text = TempTexts.Substring(0, 1)
        lDay2.Text = TempTexts.Substring(1, 1)
        lDay3.Text = TempTexts.Substring(2, 1)
        lDay4.Text = TempTexts.Substring(3, 1)
        lDay5.Text = TempTexts.Substring(4, 1)
        lDay6.Text = TempTexts.Substring(5, 1)
        lDay7.Text = TempTexts.Substring(6, 1)
    End Sub

    ''' <summary>
    ''' Any selections made before Load fires are cleared here.
    ''' </summary>
    Private Sub DayOfWeekControl_Load(sender As Object, e As EventArgs) Handles Me.Load
        ResetDays(False)
    End Sub
End Class
