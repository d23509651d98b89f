''' <summary>
''' Comparer given to a TreeView so that Sort orders only the children of one chosen node by their
''' text.
''' </summary>
Public Class NodeSorter
    Implements IComparer
    Private _nodeToSort As TreeNode
    Private _sortType As String

    Sub New(ByVal node As TreeNode, ByVal sortType As String)
        _nodeToSort = node
        ' sortType needs to be either "Ascending" or "Descending"
        _sortType = sortType
    End Sub

    ''' <summary>
    ''' Pairs not both under the chosen node compare as equal, as does any sort type other than
    ''' exactly "Ascending" or "Descending"; String.Compare follows the current culture.
    ''' </summary>
    Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim tx As TreeNode
        Dim ty As TreeNode
        tx = CType(x, TreeNode)
        ty = CType(y, TreeNode)

        If tx.Parent Is _nodeToSort AndAlso ty.Parent Is _nodeToSort Then
            If _sortType = "Ascending" Then
                Return String.Compare(tx.Text, ty.Text)
            ElseIf _sortType = "Descending" Then
                Return String.Compare(ty.Text, tx.Text)
            End If
        End If

        Return 0
    End Function

    Shared Sub SortNode(ByRef TempTree As TreeView, ByVal TempNode As TreeNode)
        ' Sort the names in ascending order.
        TempTree.TreeViewNodeSorter = New NodeSorter(TempNode, "Ascending")
        ' The sorter stays assigned to the tree after sorting.
        TempTree.Sort()

    End Sub
End Class
