''' <summary>
''' Splits time spans into calendar and clock parts kept in the public fields, so a caller runs a
''' method and then reads the fields or the returned text. DateDifference fills every field.
''' GetTimeFromSeconds fills only Hours, Minutes and Seconds and leaves the others unchanged.
''' GetFormattedTimeFromSeconds does the same split without touching any field.
''' </summary>
Public Class TimeWorkClass
    Public Years As Integer
    Public Months As Integer
    Public Days As Integer
    Public Hours As Integer
    Public Minutes As Integer
    Public Seconds As Integer

    Public Sub DateDifference(ByRef TempFirstDate As Date, ByRef TempSecondDate As Date)
        Dim TempSpan As System.TimeSpan
        TempSpan = TempSecondDate.Subtract(TempFirstDate)
        Dim TotalMonths As Integer = (TempSecondDate.Year - TempFirstDate.Year) * 12 + TempSecondDate.Month - TempFirstDate.Month
        ' Counts whole calendar months and backs off one when adding them overshoots. From Jan 31
        ' to Mar 1 of a non-leap year the raw difference is 2, but Jan 31 plus 2 months is Mar 31,
        ' so 1 month is kept and Days becomes 1 (Mar 1 minus Feb 28).
        If TempFirstDate.AddMonths(TotalMonths) > TempSecondDate Then TotalMonths -= 1
        Years = TotalMonths \ 12
        Months = TotalMonths Mod 12
        Days = TempSecondDate.Subtract(TempFirstDate.AddMonths(TotalMonths)).Days
        Hours = TempSpan.Hours
        Minutes = TempSpan.Minutes
        Seconds = TempSpan.Seconds
    End Sub

    Public Function GetFormattedTimeFromSeconds(ByVal Seconds As Integer, Optional ByVal TrimZeroes As Boolean = False) As String
        Dim TempSeconds, TempMinutes, TempHours As Integer
        TempSeconds = 0
        TempMinutes = 0
        TempHours = 0

        ' For 3725 seconds, 3725 - 62*60 leaves 5 seconds, Int(3725/3600) gives 1 hour, and
        ' (3720/60) Mod 60 gives 2 minutes, so the result is "01:02:05". Hours are not wrapped at
        ' 24.
        TempSeconds = Seconds - Int(Seconds / 60) * 60
        TempHours = Int(Seconds / 60 / 60)
        TempMinutes = (Seconds - TempSeconds) / 60 Mod 60

        ' With TrimZeroes, leading zero units are dropped: 125 gives "02:05" and 5 gives "05". Any
        ' nonzero hour keeps the full three-part form.
        If TrimZeroes Then
            If TempHours = 0 Then
                If TempMinutes = 0 Then
                    Return Format(TempSeconds, "00")
                Else
                    Return Format(TempMinutes, "00") & ":" & Format(TempSeconds, "00")
                End If
            Else
                Return Format(TempHours, "00") & ":" & Format(TempMinutes, "00") & ":" & Format(TempSeconds, "00")

            End If
        Else
            Return Format(TempHours, "00") & ":" & Format(TempMinutes, "00") & ":" & Format(TempSeconds, "00")
        End If


    End Function

    ''' <summary>
    ''' Same split as GetFormattedTimeFromSeconds, stored instead of returned. Me.Seconds is needed
    ''' because the parameter hides the field.
    ''' </summary>
    Public Sub GetTimeFromSeconds(ByVal Seconds As Integer, Optional ByVal TrimZeroes As Boolean = False)
        Dim TempSeconds, TempMinutes, TempHours As Integer
        TempSeconds = 0
        TempMinutes = 0
        TempHours = 0

        TempSeconds = Seconds - Int(Seconds / 60) * 60
        TempHours = Int(Seconds / 60 / 60)
        TempMinutes = (Seconds - TempSeconds) / 60 Mod 60

        Me.Seconds = TempSeconds
        Minutes = TempMinutes
        Hours = TempHours


    End Sub
End Class
