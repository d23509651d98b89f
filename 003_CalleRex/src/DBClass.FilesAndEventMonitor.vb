' Fetches thumbnails, images and raw file data from the server. Each fetch sends a named command
' with an encoded argument list through RequestClass.GetRequest, and image strings are decoded
' with General.GetImageFromString. GetImage and GetImageAndFile both build on the by-ID GetFile
' and take the first item of its reply. DBEventMonitorClass keeps a shared, lock-guarded list of
' monitors registered through AddEvent. ProcessEvent matches a reported event against that list,
' then invokes the matching routines on their owning controls and requests the object or its
' parent once per action kind.
Imports PeltavoBusinessProfiling
Imports DBClasses


Partial Public Class DBClass

    Public Enum eRemoveMode
        'just Remove
        Simple
        'remove from all parents
        RemoveFromAllParents
    End Enum

    ''' <summary>
    ''' Sends the GetThumbnail command for the given ID and returns a collection keyed by that ID.
    ''' It holds the decoded image, or Nothing when the first reply item is an empty string; an
    ''' absent or empty reply gives an empty collection.
    ''' </summary>
    Function GetThumbnail(ByVal TempFileWorkUID As Long) As Collection
        Dim TempCollection As New Collection
        Dim TempObj = Nothing
        Dim TempError As Boolean = False
        Dim TempSendData As New List(Of String)
        TempSendData.Add(TempFileWorkUID)
        Dim TempData As New List(Of String)
        TempData.Add("GetThumbnail")
        ' The request is built in two levels: the argument list is encoded first, then encoded
        ' again together with the command name.
        TempData.Add(General.EncodeMessage(TempSendData))
        TempObj = RequestClass.GetRequest("[Data]", General.EncodeMessage(TempData), TempError)
        If IsNothing(TempObj) = False Then
            If TempObj.Count > 0 Then
                Dim TempImageString As String = TempObj(1)
                '25.03.2014

                If TempImageString.Length > 0 Then

                    '17.04.2014
                    Dim TempImage As System.Drawing.Image = Nothing

                    TempImage = General.GetImageFromString(TempObj(1))

                    TempCollection.Add(TempImage, TempFileWorkUID)
                Else
                    TempCollection.Add(Nothing, TempFileWorkUID)
                End If


            End If
        End If
        Return TempCollection
    End Function

    ''' <summary>
    ''' Decodes the first item of GetFile's reply into an image, and returns Nothing when GetFile
    ''' returns Nothing.
    ''' </summary>
    Function GetImage(ByVal TempFileWorkUID As Long) As System.Drawing.Image
        Dim TempImage As System.Drawing.Image = Nothing

        Dim TempFile As Collection = GetFile(TempFileWorkUID)
        If IsNothing(TempFile) = False Then
            TempImage = General.GetImageFromString(TempFile(1))
        End If

        Return TempImage
    End Function
    ''' <summary>
    ''' Returns both the decoded image and the undecoded string it came from through its ByRef
    ''' arguments. When GetFile returns Nothing, both arguments keep the values the caller passed
    ''' in.
    ''' </summary>
    Sub GetImageAndFile(ByVal TempFileWorkUID As Long, ByRef TempImage As System.Drawing.Image, ByRef TempFile As String)

        Dim TempFiles As Collection = GetFile(TempFileWorkUID)
        If IsNothing(TempFiles) = False Then
            TempImage = General.GetImageFromString(TempFiles(1))
            TempFile = TempFiles(1)
        End If

    End Sub
    ''' <summary>
    ''' Sends GetFile with the ID and returns the server's reply as it stands, so the result is
    ''' Nothing whenever GetRequest yields Nothing; item 1 is the encoded file data read by
    ''' GetImage.
    ''' </summary>
    Function GetFile(ByVal TempFileWorkUID As Long) As Collection
        Dim TempCollection As New Collection
        Dim TempObj = Nothing
        Dim TempError As Boolean = False
        Dim TempSendData As New List(Of String)
        TempSendData.Add(TempFileWorkUID)
        Dim TempData As New List(Of String)
        TempData.Add("GetFile")
        TempData.Add(General.EncodeMessage(TempSendData))
        TempObj = RequestClass.GetRequest("[Data]", General.EncodeMessage(TempData), TempError)
        TempCollection = TempObj
        Return TempCollection
    End Function

    ''' <summary>
    ''' Works like the ID overload but looks the file up by name through the GetFileByName command.
    ''' </summary>
    Function GetFile(ByVal TempFileName As String) As Collection
        Dim TempCollection As New Collection
        Dim TempObj = Nothing
        Dim TempError As Boolean = False

        Dim TempSendData As New List(Of String)
        TempSendData.Add(TempFileName)
        Dim TempData As New List(Of String)
        TempData.Add("GetFileByName")
        TempData.Add(General.EncodeMessage(TempSendData))
        TempObj = RequestClass.GetRequest("[Data]", General.EncodeMessage(TempData), TempError)
        TempCollection = TempObj

        Return TempCollection
    End Function

End Class
''' <summary>
''' Each instance is one registered interest in a database event, and the shared list below holds
''' them all.
''' </summary>
Public Class DBEventMonitorClass
    ''' <summary>
    ''' Control on whose thread RoutineToCall is run; AddEvent accepts any object, but it must
    ''' convert to a Control.
    ''' </summary>
    Public EventOwner As Windows.Forms.Control = Nothing
    ''' <summary>
    ''' Passed to Control.Invoke with the monitor, the object ID and the parent ID, so it must be a
    ''' delegate taking those three arguments.
    ''' </summary>
    Public RoutineToCall = Nothing
    Public EventToMonitor As eEventType
    Public ObjectType As String = ""
    Public ObjectWorkUID As Integer = 0

    Public ParentObjectType As String = ""
    Public ParentWorkUID As Integer = 0

    Public ActionsToPerform As eActionType()

    Enum eActionType
        GetObject = 1
        InvokeRoutine = 2
        GetParentObject = 3

    End Enum
    Enum eEventType
        ObjectAdded = 1
        ObjectModified = 2
        ObjectRemoved = 3
        ObjectAddedToOtherObject = 4
        GotObject = 5
    End Enum

    ''' <summary>
    ''' Shared across threads, so every read and write goes through SyncLock on this list.
    ''' </summary>
    Private Shared AllEvents As New List(Of DBEventMonitorClass)

    ''' <summary>
    ''' Registers a monitor. The parent type and ID must equal the values later passed to
    ''' ProcessEvent for the monitor to match, and leaving both at their defaults matches events
    ''' reported without a parent.
    ''' </summary>
    Shared Sub AddEvent(ByVal TempOwner As Object, ByRef TempRoutineToCall As Object, ByVal TempEventToMonitor As eEventType, ByVal TempObjectType As String, Optional ByVal TempObjectWorkUID As Integer = 0, Optional ByVal TempParentObjectType As String = "", Optional ByVal TempParentObjectWorkUID As Integer = 0, Optional ByRef TempActionsToPerform As eActionType() = Nothing)
        Dim TempEvent As New DBEventMonitorClass
        TempEvent.EventOwner = TempOwner
        TempEvent.RoutineToCall = TempRoutineToCall
        TempEvent.EventToMonitor = TempEventToMonitor
        TempEvent.ObjectType = TempObjectType
        TempEvent.ObjectWorkUID = TempObjectWorkUID
        TempEvent.ParentObjectType = TempParentObjectType
        TempEvent.ParentWorkUID = TempParentObjectWorkUID
        TempEvent.ActionsToPerform = TempActionsToPerform
        SyncLock AllEvents
            AllEvents.Add(TempEvent)
        End SyncLock


    End Sub
    ''' <summary>
    ''' Collects work under the lock and runs it afterwards. Example: a monitor for ObjectAdded with
    ''' parent ("A", 5) and actions {InvokeRoutine, GetObject} is hit by ProcessEvent(ObjectAdded,
    ''' "B", 12, "A", 5). Its routine is invoked with (monitor, 12, 5), and then
    ''' GetObjectGlobal("B", 12) is called.
    ''' </summary>
    Shared Sub ProcessEvent(ByVal TempEventType As eEventType, ByVal TempObjectType As String, ByVal TempObjectWorkUID As Integer, Optional ByVal TempParentObjectType As String = "", Optional ByVal TempParentWorkUID As Integer = 0)
        Dim TempEventsToProcess As New List(Of DBEventMonitorClass)
        Dim TempActionsToPerform As New List(Of eActionType)

        SyncLock AllEvents

            Dim TempEvent As DBEventMonitorClass = Nothing

            ' Matching is done for ObjectAdded only; any other event type leaves both work lists
            ' empty.
            Select Case TempEventType
                Case eEventType.ObjectAdded
                    For Each TempEvent In AllEvents
                        If TempEvent.EventToMonitor = TempEventType _
                            AndAlso (TempEvent.ParentObjectType = TempParentObjectType And TempEvent.ParentWorkUID = TempParentWorkUID) Then
                            ' A monitor registered without an actions array has nothing to do.
                            For Each TempActionsToExecute In If(TempEvent.ActionsToPerform, New eActionType() {})
                                Select Case TempActionsToExecute
                                    Case eActionType.InvokeRoutine
                                        ' A monitor that lists InvokeRoutine more than once is
                                        ' still invoked only once.
                                        If TempEventsToProcess.Contains(TempEvent) = False Then
                                            TempEventsToProcess.Add(TempEvent)
                                        End If

                                    Case eActionType.GetObject
                                        ' Fetches are collected once per action kind, not once per
                                        ' monitor, so three matching monitors asking for GetObject
                                        ' cause one fetch.
                                        If TempActionsToPerform.Contains(eActionType.GetObject) = False Then
                                            TempActionsToPerform.Add(eActionType.GetObject)
                                        End If


                                    Case eActionType.GetParentObject
                                        If TempActionsToPerform.Contains(eActionType.GetParentObject) = False Then
                                            TempActionsToPerform.Add(eActionType.GetParentObject)
                                        End If

                                End Select

                            Next
                        End If
                    Next
            End Select
        End SyncLock
        ' Runs after the lock is released. Control.Invoke blocks until the owner's UI thread has
        ' run the routine, and a routine calling AddEvent there would otherwise wait on a lock
        ' this thread still holds.
        For Each TempEvent In TempEventsToProcess
            TempEvent.EventOwner.Invoke(TempEvent.RoutineToCall, TempEvent, TempObjectWorkUID, TempParentWorkUID)

        Next
        ' Fetches follow all routine calls and use the event's own type and IDs, not the
        ' monitor's.
        For Each TempActionsToExecute In TempActionsToPerform
            Select Case TempActionsToExecute
                Case eActionType.GetObject
                    Prg.DB.GetObjectGlobal(TempObjectType, TempObjectWorkUID)
                Case eActionType.GetParentObject
                    Prg.DB.GetObjectGlobal(TempParentObjectType, TempParentWorkUID)
            End Select
        Next
    End Sub
End Class
