' Runs consistency checks over a loaded business object and gathers plain-text problem messages in
' one shared list. CheckIntegrity clears that list, runs the bundle check and then the
' null-reference check, and returns the list itself. A later call therefore empties the list an
' earlier caller received.
Imports DBClasses

Public Class DBIntegrityClass
    Private Report As New List(Of String)


    ''' <summary>
    ''' Duplicates are counted per product only, so a WorkUID repeated across two products is not
    ''' reported. Each extra occurrence adds a message: three bundles sharing WorkUID 7 in one
    ''' product add two messages.
    ''' </summary>
    Private Sub CheckProductBundles(ByRef TempProducts As List(Of ProductClass))
        Dim WorkUIDList As List(Of Int64)

        For Each CurrentProduct In TempProducts
            WorkUIDList = New List(Of Int64)
            For Each CurrentBundle In CurrentProduct.Bundles
                If Not WorkUIDList.Contains(CurrentBundle.WorkUID) Then
                    WorkUIDList.Add(CurrentBundle.WorkUID)
                Else
                    Report.Add("Duplicate bundle in product. Product ID: " & CurrentProduct.ID.ToString & " Bundle WorkUID: " & CurrentBundle.WorkUID.ToString)
                End If
            Next
        Next
    End Sub


    Private Sub CheckNothingObjects(ByRef TempMainObject As BusinessClass)
        Dim AllObjects As List(Of Object)
        Dim NothingCount As Int64
        Dim CurrentObject As Object

        NothingCount = 0
        AllObjects = TempMainObject.GetAllReferencedObjects()

        For Each CurrentObject In AllObjects
            If IsNothing(CurrentObject) Then
                NothingCount += 1
            End If
        Next

        If NothingCount > 0 Then
            Report.Add("AllObjects contains a 'nothing' reference.")
        End If
    End Sub


    Public Function CheckIntegrity(ByRef TempBusiness As BusinessClass)
        Report.Clear()

        With TempBusiness
            CheckProductBundles(.Products)
            CheckNothingObjects(TempBusiness)
        End With

        Return Report
    End Function
End Class
