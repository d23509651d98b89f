' Holds one user's session state: name, login flag, assigned sales rep and store, the client given
' at construction, and a list of locks. Locks are added with AddLock, checked by name with HasLock
' and reset by ClearLocks, while SendAccess pushes the sales rep's serialized access to this user
' by name.
Imports DBClasses

Public Class DBUserClass
    Private _Name As String = ""
    Public Property Name As String
        Get
            Return Me._Name
        End Get
		Set(value As String)
			Me._Name = value
		End Set
    End Property
    Private _SalesRep As DBClasses.SalesRepClass = Nothing
    Private _CurrentPerson As PersonClass = Nothing
    Private _CurrentBusiness As BusinessClass = Nothing
    Private _CurrentStore As StoreClass = Nothing
    Private _CurrentSalesRep As SalesRepClass = Nothing
    Public Property CurrentStore As StoreClass
        Set(value As StoreClass)
            Me._CurrentStore = value
        End Set
        Get
            Return _CurrentStore
        End Get
    End Property

    Public Client As ClientClass = Nothing
    Public Property SalesRep As DBClasses.SalesRepClass
        Get
            Return Me._SalesRep
        End Get
        Set(value As SalesRepClass)
            Me._SalesRep = value
        End Set
    End Property
    Private _LoggedIn As Boolean = False
    Public Property LoggedIn As Boolean
        Get
            Return Me._LoggedIn
        End Get
		Set(value As Boolean)
			Me._LoggedIn = value
		End Set
    End Property
    Public Property Locks As List(Of DBLockClass)
        Get
            Return Me._Locks
        End Get
		Set(value As List(Of DBLockClass))
			Me._Locks = value
		End Set
    End Property

    Private _Locks As New ListOfDBLockClass
    ''' <summary>
    ''' Starts out referring to the same list instance as _Locks, so events raised by that list can
    ''' be handled here.
    ''' </summary>
    Private WithEvents LockListEvent As ListOfDBLockClass = _Locks
    Public Sub New(ByRef TempClient As ClientClass)
        Me.Client = TempClient
    End Sub
    Public Sub AddLock(ByVal TempLock As DBLockClass)
        Me._Locks.Add(TempLock)
    End Sub
    Public Sub ClearLocks()
        Me._Locks = New ListOfDBLockClass
    End Sub
    ''' <summary>
    ''' Checks every lock without stopping early and returns True if any LockedItem equals the given
    ''' name; an empty list gives False.
    ''' </summary>
    Public Function HasLock(TempLockName As String) As Boolean
        Dim Result As Boolean = False
        For Each CurrentLock In Me._Locks
            If CurrentLock.LockedItem = TempLockName Then
                Result = True
            End If
        Next
        Return Result
    End Function

    ''' <summary>
    ''' SalesRep must be set first, because its Access is serialized here; the message is addressed
    ''' by Name under the tag [SetAccess].
    ''' </summary>
    Public Sub SendAccess()
        Prg.Client.SendValueTo(Me._Name, "[SetAccess]", General.Serialize(Me._SalesRep.Access, True))
    End Sub
End Class
