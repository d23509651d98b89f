''' <summary>
''' Extends TabControl so that a tab can be closed by pressing and releasing inside a small zone
''' near its left edge, and so that tab changes made by clicking take effect on mouse-up. MouseDown
''' records the page whose zone was pressed and sets its ImageIndex to 1. MouseMove drops that page
''' once the pointer leaves every zone while a button is held. MouseUp removes the page if it is
''' released over that same page's zone, raising RemovedTab with the page's Tag and raising
''' LastTabClosed when no pages remain. In every other case, Selecting cancels the change and stores
''' the target index, and MouseUp then applies that index if the release lands on a tab.
''' </summary>
Public Class tabControlWithCloseButtons
    Inherits System.Windows.Forms.TabControl

    ''' <summary>
    ''' While this is True, Selecting cancels every selection change that did not come from the
    ''' SelectTab(TabPage) overload. MouseUp clears it briefly so that the stored index can be
    ''' applied.
    ''' </summary>
    Private CancelTabSelect As Boolean = True
    'Temporary references
    Private TabToClose As TabPage = Nothing
    Private CanceledTabPage As TabPage
    Private CanceledTabIndex As Integer

    Public Event RemovedTab(ByVal TempTabTag As String)
    Public Event LastTabClosed()

    ''' <summary>
    ''' The SelectTab(TabPage) overload sets this so that Selecting neither cancels the change nor
    ''' overwrites the stored index. It is reset even when the assignment throws, because that
    ''' exception is swallowed.
    ''' </summary>
    Private DontCancel As Boolean = False
    Public Overloads Sub SelectTab(ByRef TempTabPage As TabPage)
        DontCancel = True
        Try
            Me.SelectedTab = TempTabPage
        Catch ex As Exception

        End Try
        DontCancel = False
    End Sub
    ''' <summary>
    ''' RemovedTab is raised before the page is removed. Unlike closing with the mouse, this path
    ''' never raises LastTabClosed.
    ''' </summary>
    Public Sub CloseTab(ByRef TempTabToClose As TabPage)
        TabToClose = TempTabToClose
        RaiseEvent RemovedTab(TabToClose.Tag)
        TabPages.Remove(TabToClose)
    End Sub

    ''' <summary>
    ''' The zone runs from 5 to 20 pixels right of the tab's left edge and leaves out the bottom 3
    ''' pixels. For a rectangle at X=100, Y=0 with Height=20, the point (110,10) is inside the zone
    ''' and the point (121,10) is outside it.
    ''' </summary>
    Private Function IsMouseOverCloseButton(ByVal TempMouseLocation As Point, ByVal TempRectangle As Rectangle) As Boolean
        IsMouseOverCloseButton = False
        If TempMouseLocation.X <= TempRectangle.X + 20 AndAlso TempMouseLocation.X >= TempRectangle.X + 5 AndAlso TempMouseLocation.Y >= TempRectangle.Y AndAlso TempMouseLocation.Y <= TempRectangle.Y + TempRectangle.Height - 3 Then
            Return True
        End If
    End Function
    Private Function IsMouseOverTab(ByVal TempMouseLocation As Point, ByVal TempRectangle As Rectangle) As Boolean
        IsMouseOverTab = False
        If TempMouseLocation.X <= TempRectangle.X + TempRectangle.Width AndAlso TempMouseLocation.X >= TempRectangle.X AndAlso TempMouseLocation.Y >= TempRectangle.Y AndAlso TempMouseLocation.Y <= TempRectangle.Y + TempRectangle.Height Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Each added page is passed to Prg.Language.TranslateForm, and any exception is ignored.
    ''' </summary>
    Private Sub tabControlWithCloseButtons_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlAdded
        Try
            If Not IsNothing(e.Control) Then
                Prg.Language.TranslateForm(e.Control)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub tabControlWithCloseButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        Dim i As Integer
        Dim TempItemSelected As Boolean = False
        Dim TempTabPage As TabPage
        TabToClose = Nothing
        For i = 0 To Me.TabPages.Count - 1 Step 1
            TempTabPage = Me.TabPages(i)
            If IsMouseOverCloseButton(e.Location, Me.GetTabRect(i)) Then
                TabToClose = TempTabPage
                TempTabPage.ImageIndex = 1
            End If
        Next
    End Sub
    Private Sub tabControlWithCloseButton_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        ' This runs only while the left or right button is held after a press in a close zone.
        ' Leaving every zone clears TabToClose, so the later mouse-up closes nothing.
        If (e.Button = Windows.Forms.MouseButtons.Left Or e.Button = Windows.Forms.MouseButtons.Right) AndAlso Not IsNothing(TabToClose) Then
            Dim TempTabPage As TabPage = Nothing
            For i As Integer = 0 To Me.TabPages.Count - 1 Step 1
                Dim myTabPage As TabPage = Me.TabPages(i)
                If IsMouseOverCloseButton(e.Location, Me.GetTabRect(i)) Then
                    TempTabPage = myTabPage
                    myTabPage.ImageIndex = 1
                End If
            Next
            If Not IsNothing(TabToClose) AndAlso IsNothing(TempTabPage) Then
                TabToClose.ImageIndex = 0
                TabToClose = Nothing
            End If
        End If
    End Sub
    Private Sub tabControlWithCloseButton_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        Dim TabCancelableMouseUp As Boolean = False
        If Not IsNothing(TabToClose) Then
            Dim TempTabPage As TabPage = Nothing
            Dim TempTabNum As Integer
            For i As Integer = 0 To Me.TabPages.Count - 1 Step 1
                Dim TempTabPage2 As TabPage = Me.TabPages(i)
                If IsMouseOverCloseButton(e.Location, Me.GetTabRect(i)) Then
                    TempTabPage = TempTabPage2
                    TempTabNum = i
                    TempTabPage2.ImageIndex = 0
                End If
            Next
            If Not IsNothing(TabToClose) Then
                ' A page is removed only when the release zone belongs to the same page that was
                ' pressed.
                If Not IsNothing(TempTabPage) AndAlso TabToClose Is TempTabPage Then
                    RaiseEvent RemovedTab(TabToClose.Tag)
                    Me.TabPages.Remove(TabToClose)
                    TabCancelableMouseUp = True
                    If Me.TabPages.Count = 0 Then
                        RaiseEvent LastTabClosed()
                    End If
                End If
            End If
        Else
            Dim TempTabPage As TabPage
            For i As Integer = 0 To Me.TabPages.Count - 1 Step 1
                TempTabPage = Me.TabPages(i)
                If IsMouseOverTab(e.Location, Me.GetTabRect(i)) Then
                    ' The integer argument calls the base TabControl.SelectTab. CancelTabSelect is
                    ' False during that call, so Selecting lets the change through.
                    If CanceledTabIndex > -1 Then
                        CancelTabSelect = False
                        Me.SelectTab(CanceledTabIndex)
                        CancelTabSelect = True
                    End If
                End If
            Next
        End If
        ' Resetting the index stops a later mouse-up without a fresh Selecting from reselecting an
        ' old tab.
        CanceledTabIndex = -1
    End Sub
    Private Sub tabControlWithCloseButton_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles MyBase.Selecting
        If Not DontCancel Then
            e.Cancel = CancelTabSelect
            CanceledTabIndex = e.TabPageIndex
            CanceledTabPage = e.TabPage
        End If
    End Sub
End Class
