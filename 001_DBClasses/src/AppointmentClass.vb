''' <summary>
''' Records an appointment of a person with a sales rep on a date, with notes; each new instance
''' takes the next shared WorkUID.
''' </summary>
<Serializable()> _
Public Class AppointmentClass
    Inherits StandardClassProceduresClass

    Public Property Person As PersonClass = Nothing
    Public Property SalesRep As SalesRepClass = Nothing
    Public Property AppointmentDate As Date = Nothing
    Public Property Notes As String = ""

    Public Sub New()

        StandardClassProceduresClass.WorkUIDCount += 1
        WorkUID = StandardClassProceduresClass.WorkUIDCount

    End Sub

End Class
