''' <summary>
''' Splits time into Years, Months, Days, Hours, Minutes and Seconds fields. DateDifference fills
''' them from the gap between two dates using average year and month lengths, and GetTimeFromSeconds
''' fills the lower three from a second count, which GetFormattedTimeFromSeconds renders as text.
''' </summary>
Public Class TimeWorkClass
    ' Months is just a rough approximation.
    ' Calculates approximate date difference.
    Public Years, Months, Days, Hours, Minutes, Seconds As Integer


    Public Sub DateDifference(ByRef TempFirstDate As Date, ByRef TempSecondDate As Date)

        Dim Temp As TimeSpan

        Temp = TempSecondDate.Subtract(TempFirstDate)
        ' For 400 whole days, Years = Int(1.095) = 1, Months = Int(13.14) - 12 = 1 and Days =
        ' Int(400 - 365.25 - 30.4375) = 4. Hours, Minutes and Seconds are the span's parts within
        ' the day.
        Years = Int(Temp.Days / 365.25)
        Months = Int(Temp.Days / 30.4375) - (Years * 12)
        Days = Int(Temp.Days - (Years * 365.25) - (Months * 30.4375))
        Hours = Temp.Hours
        Minutes = Temp.Minutes
        Seconds = Temp.Seconds

    End Sub

    Function GetFormattedTimeFromSeconds(ByVal Seconds As Integer, Optional ByVal TrimZeroes As Boolean = False) As String

        Dim TempHours As Integer = 0
        Dim TempMinutes As Integer = 0
        Dim TempSeconds As Integer = 0

        ' For 3725, seconds = 3725 - 3720 = 5, hours = Int(1.03) = 1 and minutes = 62 Mod 60 = 2,
        ' which gives 01:02:05. Hours do not wrap at 24.
        TempSeconds = Seconds - Int(Seconds / 60) * 60
        TempHours = Int(Seconds / 60 / 60)
        TempMinutes = ((Seconds - TempSeconds) / 60) Mod 60


        ' Trimming drops only leading zero units, so 125 gives 02:05 and 5 gives 05.
        If TrimZeroes = True Then
            If TempHours = 0 Then
                If TempMinutes = 0 Then
                    Return Format(TempSeconds, "00")
                Else
                    Return Format(TempMinutes, "00") + ":" + Format(TempSeconds, "00")
                End If
            Else
                Return Format(TempHours, "00") + ":" + Format(TempMinutes, "00") + ":" + Format(TempSeconds, "00")
            End If
        Else
            Return Format(TempHours, "00") + ":" + Format(TempMinutes, "00") + ":" + Format(TempSeconds, "00")
        End If

    End Function

    Public Sub GetTimeFromSeconds(ByVal Seconds As Integer, Optional ByVal TrimZeroes As Boolean = False)

        Dim TempHours As Integer = 0
        Dim TempMinutes As Integer = 0
        Dim TempSeconds As Integer = 0

        TempSeconds = Seconds - Int(Seconds / 60) * 60
        TempHours = Int(Seconds / 60 / 60)
        TempMinutes = ((Seconds - TempSeconds) / 60) Mod 60

        ' Me is needed because the Seconds parameter hides the field.
        Me.Seconds = TempSeconds
        Minutes = TempMinutes
        Hours = TempHours

    End Sub

End Class
