''' <summary>
''' Holds business settings; the only one is whether metric units are used.
''' </summary>
<Serializable()> _
Public Class BusinessPreferencesClass
    Inherits StandardClassProceduresClass
    Public Property UseMetric As Boolean = False

    Public Sub New()

        WorkUIDCount += 1
        WorkUID = WorkUIDCount

    End Sub

End Class
