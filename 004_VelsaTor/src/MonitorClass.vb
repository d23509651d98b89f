''' <summary>
''' Pairs a user with an event name; it holds data only.
''' </summary>
Public Class MonitorClass
    Public User As UserClass
    Public EventName As String

    Public Sub New()

    End Sub

End Class
