''' <summary>
''' Pairs a user with the name of an event, with no behaviour.
''' </summary>
Public Class MonitorClass

    Public User As UserClass
    Public EventName As String

End Class
