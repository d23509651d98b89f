<Serializable()> Public Class ReportClass
    Inherits StandardClassProceduresClass

    'Variables
    'Some variables are part of the based class.

    'New Sub
    Public Sub New()

        ' Only sets the WorkUID; the class declares no fields of its own.
        WorkUIDCount += 1
        Me.WorkUID = WorkUIDCount
    End Sub
End Class
