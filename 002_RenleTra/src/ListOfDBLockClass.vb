''' <summary>
''' The locks held by one database user.
''' </summary>
Public Class ListOfDBLockClass
    Inherits List(Of DBLockClass)
End Class
