''' <summary>
''' Records a change: the modified object, the parameters of the change, the SalesRepClass involved
''' and a modification date used by Expired. RaiseHistoryEvent hands the record to the shared
''' HistoryEvent, so one handler can receive records from every instance.
''' </summary>
<Serializable()> _
Public Class HistoryClass
    Inherits StandardClassProceduresClass
    Public Shared Event HistoryEvent(ByRef TempHistory As HistoryClass)
    Public Property ModifiedObject() As Object
        Get
            Return _ModifiedObject
        End Get
        Set(ByVal value As Object)
            _ModifiedObject = value
        End Set
    End Property
    Public Property Parameters() As List(Of Object)
        Get
            Return _Parameters
        End Get
        Set(ByVal value As List(Of Object))
            _Parameters = value
        End Set
    End Property
    Private _DateModified As Date
    Private _ModifiedObject As Object
    ''' <summary>
    ''' There is no initializer, so Parameters is Nothing until a list is assigned.
    ''' </summary>
    Private _Parameters As List(Of Object)
    Public Property SalesRep() As SalesRepClass
        Get
            Return _SalesRep
        End Get
        Set(ByVal value As SalesRepClass)
            _SalesRep = value
        End Set
    End Property
    Private _SalesRep As SalesRepClass = Nothing
    Public Sub RaiseHistoryEvent()
        RaiseEvent HistoryEvent(DirectCast(Me, HistoryClass))
    End Sub
    ''' <summary>
    ''' Returns True only for a positive month count when _DateModified plus that many months is
    ''' already in the past. For example, 6 months on a record older than 6 months gives True, while
    ''' 0 or a negative count always gives False.
    ''' </summary>
    Public Function Expired(ByVal TempMonths As Integer) As Boolean
        Dim TempResult As Boolean = False
        If TempMonths > 0 Then
            Dim TempMaxDate As Date = _DateModified.AddMonths(TempMonths)
            If TempMaxDate < Now Then
                TempResult = True
            Else
                TempResult = False
            End If
        End If
        Return TempResult
    End Function
End Class
