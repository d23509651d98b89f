''' <summary>
''' Edits a time of day held as one integer in HHMM form, so 1430 means 14:30. Setting
''' HoursAndMinutes splits the value into hour and minutes and clamps the hour to 0..23. ShowTime
''' then writes the time to tTime and, in 12-hour mode, sets the AM/PM combo. Reading the property
''' parses tTime again and converts 12-hour input back to 24-hour HHMM. Changing Use24HoursFormat
''' redraws the same stored time in the new format.
''' </summary>
Public Class conHourEditor

    Private _Hour As Integer
    Private _Minutes As Integer
    Private _Use24HoursFormat As Boolean = False

    Public Property HoursAndMinutes() As Integer
        Get
            Dim IsPM As Boolean = False

            If Me.comboAMPM.SelectedItem = "PM" Then
                IsPM = True
            End If

            ' The colon is removed and Val reads the leading digits, so "2:30" becomes 230 and
            ' "14:05" becomes 1405.
            Dim NewHour As Integer = CInt(Val(Replace(Me.tTime.Text, ":", "")))

            If Not _Use24HoursFormat Then

                Dim HourOnly As Integer = CInt(Int(NewHour / 100))
                Dim NewMinutes As Integer = NewHour - (HourOnly * 100)

                ' An hour above 12 typed in 12-hour mode counts as PM whatever the combo shows.
                ' For example, "14:30" gives HourOnly 14, which becomes 2 with IsPM set, then 14
                ' again below, returning 1430.
                If HourOnly > 12 Then ' This code is for the moment AM/PM a 24 hours format inputed
                    HourOnly = HourOnly Mod 12
                    IsPM = True
                End If

                If IsPM Then
                    ' Noon stays 12, so "12:15" PM returns 1215, while "1:15" PM returns 1315.
                    If Not HourOnly = 12 Then
                        HourOnly += 12
                    End If

                    NewHour = HourOnly * 100 + NewMinutes

                Else
                    ' Midnight maps to hour 0, so "12:15" AM returns 15.
                    If HourOnly = 12 Then
                        HourOnly = 0
                    End If

                    NewHour = HourOnly * 100 + NewMinutes
                End If

            End If

            Return NewHour

        End Get
        Set(value As Integer)

            ' Int truncates the division: 1430 gives hour 14 and minutes 30. 2500 gives hour 25,
            ' which is clamped to 23.
            Me._Hour = Int(value / 100)

            If Me._Hour > 23 Then
                Me._Hour = 23
            End If

            If Me._Hour < 0 Then
                Me._Hour = 0
            End If

            If value <> 0 Then
                Me._Minutes = value Mod 100
            Else
                Me._Minutes = 0
            End If

            Me.ShowTime()

        End Set
    End Property

    Public Property Use24HoursFormat() As Boolean
        Get
            Return Me._Use24HoursFormat
        End Get
        Set(value As Boolean)
            Me._Use24HoursFormat = value
            Me.ShowTime()
        End Set
    End Property

    Private Sub ShowTime()
        Me.comboAMPM.Visible = Not Me._Use24HoursFormat
        Me.tTime.Visible = True

        If Me._Use24HoursFormat Then
            Me.tTime.Text = Me._Hour.ToString & ":" & Format(Me._Minutes, "00")
        Else
            ' The hour shows in 12-hour style: 0 shows as "12" AM, 12 as "12" PM, and 13 as "1"
            ' PM.
            If Me._Hour >= 12 Then
                Me.comboAMPM.SelectedItem = "PM"
            Else
                Me.comboAMPM.SelectedItem = "AM"
            End If

            If Me._Hour = 0 Then
                Me.tTime.Text = "12" & ":" & Format(Me._Minutes, "00")
            Else
                If Me._Hour > 12 Then
                    Me.tTime.Text = (Me._Hour Mod 12).ToString & ":" & Format(Me._Minutes, "00")
                Else
                    Me.tTime.Text = Me._Hour.ToString & ":" & Format(Me._Minutes, "00")
                End If
            End If
        End If
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ModGeneral.Prg.SetCulture()
    End Sub

End Class
