''' <summary>
''' Shows one database object picked by its work UID. The constructor builds the form and calls
''' ShowObject. ShowObject fetches the object through Prg.DB and adds one name/value row to
''' gridObject for each name from General.GetProperties. The Load button opens another viewer for
''' the UID typed into tWorkUID.
''' </summary>
Public Class fDebugObjectViewer

   

#Region "Constructor"

    Public Sub ShowObject(ByVal TempWorkUID As Long)
        Dim tObject As Object = Nothing

        tObject = Prg.DB.GetObjectFromWorkUID(TempWorkUID)

        ' If no object matches the UID, the label reads "Nothing" and no rows are added.
        If Not IsNothing(tObject) Then
            lObjectType.Text = tObject.GetType.ToString
            Dim tList As List(Of String) = General.GetProperties(tObject)
            Dim t_Values As Collection = General.GetPropertiesValuesFromObject(tObject, tList, Nothing, "")
            Dim iCount As Integer
            Dim tNewRow As List(Of Object)

            For iCount = 0 To tList.Count - 1
                tNewRow = New List(Of Object)
                tNewRow.Add(tList(iCount))
                ' The Collection is indexed from 1, so the value for tList(iCount) is at iCount +
                ' 1.
                tNewRow.Add(t_Values.Item(iCount + 1))

                gridObject.FillNewRow(tNewRow, "")
            Next
        Else
            lObjectType.Text = "Nothing"
        End If
    End Sub

    Public Sub New(ByVal TempWorkUID As Long)
        MyBase.New()

        InitializeComponent()

        ' This call must come after InitializeComponent, because ShowObject writes to lObjectType
        ' and gridObject.
        ShowObject(TempWorkUID)
    End Sub

#End Region

#Region "Private attributes"

#End Region

#Region "Private properties"

#End Region

#Region "Public attributes"

#End Region

#Region "Public properties"

#End Region

#Region "Public methods"

#End Region

#Region "Private methods"

#End Region

#Region "Raise events"

#End Region

#Region "Events List"

#End Region

    Private Sub bLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bLoad.Click
        ' Val reads the number at the start of the text and gives 0 when there is none. A new
        ' window opens each time.
        Dim tForm As New fDebugObjectViewer(Val(tWorkUID.Text))
        tForm.Show()
    End Sub
End Class
