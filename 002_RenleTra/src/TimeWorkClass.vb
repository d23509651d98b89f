''' <summary>
''' Breaks spans of time into parts: DateDifference splits the gap between two dates into
''' approximate years, months and days plus exact hours, minutes and seconds, while the seconds
''' helpers either format a seconds count as hh:mm:ss text or store its parts in the public fields.
''' </summary>
Public Class TimeWorkClass

    Public Years As Integer
    Public Months As Integer
    Public Days As Integer

    Public Hours As Integer
    Public Minutes As Integer
    Public Seconds As Integer


    Public Sub DateDifference(ByRef TempFirstDate As Date, ByRef TempSecondDate As Date)
        Dim TempDate As TimeSpan

        TempDate = TempSecondDate.Subtract(TempFirstDate)

        ' Years and months use average lengths of 365.25 and 30.4375 days; e.g. 400 days gives
        ' Years 1, Months Int(13.14) - 12 = 1 and Days Int(400 - 365.25 - 30.4375) = 4.
        Years = Int(TempDate.Days / 365.25)
        Months = Int(TempDate.Days / 30.4375) - (Years * 12)
        Days = Int(TempDate.Days - (Years * 365.25) - (Months * 30.4375))

        Hours = TempDate.Hours
        Minutes = TempDate.Minutes
        Seconds = TempDate.Seconds
    End Sub


    Public Function GetFormattedTimeFromSeconds(ByVal Seconds As Integer, Optional TrimZeroes As Boolean = False) As String
        Dim TimeHours As Integer = 0
        Dim TimeMinutes As Integer = 0
        Dim TimeSeconds As Integer = 0

        ' For 3725 seconds: TimeSeconds 5, TimeHours 1, TimeMinutes 62 Mod 60 = 2, giving
        ' 01:02:05; hours are not wrapped at 24.
        TimeSeconds = Seconds - (Int(Seconds / 60) * 60)
        TimeHours = Int(Seconds / 60 / 60)
        TimeMinutes = ((Seconds - TimeSeconds) / 60) Mod 60

        ' With TrimZeroes, leading zero parts are dropped, so 65 seconds gives 01:05 and 7 seconds
        ' gives 07.
        If TrimZeroes = True Then
            If TimeHours = 0 Then
                If TimeMinutes = 0 Then
                    Return Format(TimeSeconds, "00")
                Else
                    Return Format(TimeMinutes, "00") & ":" & Format(TimeSeconds, "00")
                End If
            Else
                Return Format(TimeHours, "00") & ":" & Format(TimeMinutes, "00") & ":" & Format(TimeSeconds, "00")
            End If
        Else
            Return Format(TimeHours, "00") & ":" & Format(TimeMinutes, "00") & ":" & Format(TimeSeconds, "00")
        End If
    End Function


    Public Sub GetTimeFromSeconds(ByVal Seconds As Integer, Optional TrimZeroes As Boolean = False)
        Dim TimeHours As Integer = 0
        Dim TimeMinutes As Integer = 0
        Dim TimeSeconds As Integer = 0

        ' Same split as GetFormattedTimeFromSeconds but stored in the fields; Years, Months and
        ' Days are left untouched.
        TimeSeconds = Seconds - (Int(Seconds / 60) * 60)
        TimeHours = Int(Seconds / 60 / 60)
        TimeMinutes = ((Seconds - TimeSeconds) / 60) Mod 60

        Me.Seconds = TimeSeconds
        Minutes = TimeMinutes
        Hours = TimeHours
    End Sub


End Class
