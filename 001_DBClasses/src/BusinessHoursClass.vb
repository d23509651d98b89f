''' <summary>
''' Keeps three parallel seven-entry lists indexed 0 to 6 by day, holding opening hour, closing hour
''' and enabled flag, which default to 1000, 2100 and True.
''' </summary>
<Serializable()> _
Public Class BusinessHoursClass
    Inherits StandardClassProceduresClass

    Public Property OpeningHour As New List(Of Integer)
    Public Property ClosingHour As New List(Of Integer)
    Public Property Enabled As New List(Of Boolean)

    Public Sub New()

        WorkUIDCount += 1
        WorkUID = WorkUIDCount

        For Day As Integer = 0 To 7 - 1

            ' Each slot must be added before the indexed assignment, which would throw past Count.
            OpeningHour.Add(0)
            ClosingHour.Add(0)
            Enabled.Add(True)

            OpeningHour(Day) = 1000
            ClosingHour(Day) = 2100
            Enabled(Day) = True

        Next

    End Sub

End Class
