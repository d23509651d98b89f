Public Class conNotes
    ''' <summary>
    ''' Holds the caller's UIClass instance; UI stays Nothing until SetUI runs.
    ''' </summary>
    Private WithEvents UI As UIClass = Nothing

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub SetUI(ByRef TempUI As UIClass)
        UI = TempUI
    End Sub
    Public Sub SetAccessUI(ByRef TempAccess As List(Of String))

    End Sub

    Public Sub Initialise()


    End Sub

End Class
