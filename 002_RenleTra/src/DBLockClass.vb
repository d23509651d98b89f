''' <summary>
''' Pairs a locked item's identifying string with the user holding its lock.
''' </summary>
Public Class DBLockClass
    Public Property LockOwner As DBUserClass = Nothing
    Public Property LockedItem As String
End Class
