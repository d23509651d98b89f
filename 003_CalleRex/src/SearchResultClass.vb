''' <summary>
''' Delivers search result data to a routine on a form. ProcessResult starts a worker thread, which
''' packs WorkUID and the data into a Collection and calls the form's Invoke, so RoutineToInvoke
''' runs on the form's UI thread. FormToInvoke and RoutineToInvoke must be set beforehand.
''' </summary>
Public Class SearchResultClass
    Public WorkUID As Long = 0
    Public FormToInvoke As Control = Nothing
    Public RoutineToInvoke As Object = Nothing
    Public Sub ProcessResult(ByRef TempData As Object)
        Dim TempParameters As New Collection
        TempParameters.Add(TempData, "Data")
        Dim ProcessResultThread As New Threading.Thread(AddressOf Me.ProcessResultThread)
        ProcessResultThread.Start(TempParameters)
    End Sub
    Private Sub ProcessResultThread(ByVal TempParameters As Object)
        Dim TempSearchResultData As Object = TempParameters("Data")
        Dim TempParameter As New Collection
        TempParameter.Add(WorkUID, "WorkUID")
        TempParameter.Add(TempSearchResultData, "Data")
        ' Invoke blocks this worker thread until the routine finishes on the form's thread.
        FormToInvoke.Invoke(RoutineToInvoke, TempParameter)    'Which form it is, to avoid for ex. deleting a button in another form ...
    End Sub
End Class
