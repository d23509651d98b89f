''' <summary>
''' Carries only the identifier set in its constructor and declares no data of its own.
''' </summary>
<Serializable()> _
Public Class PlannerClass
    Inherits StandardClassProceduresClass

    Sub New()
        MyBase.New()
        MyBase.WorkUIDCount += 1
        Me.WorkUID = MyBase.WorkUIDCount
    End Sub

End Class
