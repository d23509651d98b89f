''' <summary>
''' One class stored in the database file: its name ("*" record) and its property names ("#"
''' records). NewProperties holds the names added since the last "#" record was written.
''' </summary>
Public Class DBCategoryClass
    Public Name As String = ""
    Public Properties As New List(Of String)
    Public NewProperties As New List(Of String)

    Public Sub AddProperty(ByVal TempPropertyName As String)
        If Me.Properties.Contains(TempPropertyName) = False Then
            Me.Properties.Add(TempPropertyName)
            Me.NewProperties.Add(TempPropertyName)
        End If
    End Sub
End Class
