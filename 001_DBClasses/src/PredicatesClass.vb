''' <summary>
''' Holds a search string and gives a predicate that matches an item's Name against it, ignoring
''' case.
''' </summary>
Public Class PredicatesClass
    Private _PredicateFindString As New String("")
    Public Property PredicateFindString() As String
        Get
            Return _PredicateFindString
        End Get
        Set(ByVal TempString As String)
            _PredicateFindString = TempString
        End Set
    End Property

    Public Function DBUserClassFindByName(ByVal TempDBUser As Object) As Boolean
        ' Name is late-bound on Object, and both sides are lowercased, so "Admin" matches "admin".
        Return TempDBUser.Name.ToLower() = Me._PredicateFindString.ToLower()
    End Function
End Class
