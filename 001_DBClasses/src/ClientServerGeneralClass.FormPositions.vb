' Saves and restores a form's location, size, window state and SplitContainer splitter distances,
' either under a per-form key in the current user's registry hive or in a text file named
' "<product>.<form name>.txt" in the working directory. The save methods and load methods must
' agree on the format: the text file is a series of tag lines, each followed by its value lines.
' Both directions first flatten the form's control tree into a list through FormGetAllControls or
' ObjectGetAllControls, then pick out the SplitContainers by exact type name. A smaller pair does
' the same for split containers inside a single control.
Imports System.Drawing.Printing
Imports DBClasses
Imports Microsoft.Win32

Partial Public Class ClientServerGeneralClass

#Region "FORM/CONTROL SIZE/POSITION"

    ''' <summary>
    ''' When LoadFromRegistry is set and the key is missing, nothing changes. The on-screen clamping
    ''' at the end runs only for the text-file path. TempHideForm leaves WindowState untouched, so a
    ''' form that is being loaded hidden is not maximized or restored from saved data.
    ''' </summary>
    Public Sub LoadFormPosition(ByVal TempForm As Form, Optional ByVal LoadFromRegistry As Boolean = False, Optional ByVal TempHideForm As Boolean = False)
        Dim TempList As New List(Of Object)

        FormGetAllControls(TempForm, TempList)

        Dim TempPos As System.Drawing.Point = New System.Drawing.Point
        Dim TempSize As System.Drawing.Size = New System.Drawing.Size

        Dim TempRegkey As RegistryKey

        If LoadFromRegistry Then
            ' The key is opened with read-only rights, so this branch only reads values.
            TempRegkey = Registry.CurrentUser.OpenSubKey("Software\Peltavo\" & Application.ProductName & "\Form Data." & TempForm.Name & "\", RegistryKeyPermissionCheck.[Default], Security.AccessControl.RegistryRights.ExecuteKey)
            If Not IsNothing(TempRegkey) Then
                If Not TempHideForm Then
                    ' The state is stored as its numeric value. The default is the numeric value
                    ' of Normal.
                    TempForm.WindowState = TempRegkey.GetValue("WindowState", Val(FormWindowState.Normal.ToString("D")))
                End If
                ' Missing values fall back to a 10,10 position and an 800x650 size.
                TempPos.X = TempRegkey.GetValue("XPos", 10)
                TempPos.Y = TempRegkey.GetValue("YPos", 10)
                TempForm.Location = TempPos
                TempSize.Width = TempRegkey.GetValue("XSize", 800)
                TempSize.Height = TempRegkey.GetValue("YSize", 650)
                TempForm.Size = TempSize

                For Each _Control As System.Windows.Forms.Control In TempList
                    If _Control.GetType.ToString = "System.Windows.Forms.SplitContainer" Then
                        Dim _SplitContainer As SplitContainer = CType(_Control, SplitContainer)
                        Dim TempDistance As Double = 0.0
                        ' A splitter with no saved value keeps its current distance, which is
                        ' passed in as the default.
                        _SplitContainer.SplitterDistance = TempRegkey.GetValue("Splitter." & _SplitContainer.Name, _SplitContainer.SplitterDistance)
                    End If
                Next
                TempRegkey.Close()
            End If
        Else
            ' The path is relative, so it resolves against the current working directory and must
            ' match the name used by SaveFormPosition.
            If IO.File.Exists(Application.ProductName & "." & TempForm.Name & ".txt") Then
                Dim TempLine As String
                Dim TempReader As IO.StreamReader
                Dim TempSplitPanel As SplitContainer
                Dim TempSplitPanelDistance As Integer = 0

                TempReader = New IO.StreamReader(Application.ProductName & "." & TempForm.Name & ".txt")

                While Not TempReader.EndOfStream
                    TempLine = TempReader.ReadLine
                    Try
                        ' Each tag line is followed by its value on the next line. The parsed
                        ' position and size are held back and applied only when "[WindowState]" is
                        ' read, so that tag must come after the four coordinate tags, as
                        ' SaveFormPosition writes them.
                        Select Case TempLine
                            Case "[XPos]"
                                TempLine = TempReader.ReadLine
                                ' The line text is converted implicitly to an integer. A
                                ' non-numeric line throws, and the Catch below reports it and goes
                                ' on with the next line.
                                TempPos.X = TempLine
                            Case "[YPos]"
                                TempLine = TempReader.ReadLine
                                TempPos.Y = TempLine
                            Case "[XSize]"
                                TempLine = TempReader.ReadLine
                                TempSize.Width = TempLine
                            Case "[YSize]"
                                TempLine = TempReader.ReadLine
                                TempSize.Height = TempLine
                            Case "[WindowState]"
                                TempLine = TempReader.ReadLine
                                TempForm.Location = TempPos
                                TempForm.Size = TempSize
                                TempForm.WindowState = TempLine

                            Case "[SplitContainer]"
                                TempLine = TempReader.ReadLine
                                ' The block is three lines: the tag, the container name and the
                                ' distance. Every SplitContainer with that name gets the distance,
                                ' and a name with no matching container is ignored.
                                TempSplitPanelDistance = CInt(TempReader.ReadLine)
                                For Each _Control As Object In TempList
                                    If _Control.GetType.ToString = "System.Windows.Forms.SplitContainer" Then
                                        If _Control.Name = TempLine Then
                                            TempSplitPanel = CType(_Control, SplitContainer)
                                            TempSplitPanel.SplitterDistance = TempSplitPanelDistance
                                        End If
                                    End If
                                Next
                        End Select
                    Catch ex As Exception
                        ShowError("GeneralClass->LoadFormPosition: Error: " & ex.Message)
                    End Try
                End While
                TempReader.Close()
            End If
            ' The form is pulled back onto the working area of the screen that contains its
            ' location. Right and bottom edges are checked first, then left and top, so a form
            ' larger than the area ends up aligned to the left or top edge. For example, with a
            ' working-area right of 1920, X 1500 and width 800, 2300 > 1920, so X becomes 1120.
            TempPos = TempForm.Location
            If TempForm.Location.X + TempForm.Width > Screen.GetWorkingArea(TempPos).Right Then
                TempPos.X = Screen.GetWorkingArea(TempPos).Right - TempForm.Width
                TempForm.Location = TempPos
            End If
            If TempForm.Location.Y + TempForm.Height > Screen.GetWorkingArea(TempPos).Bottom Then
                TempPos.Y = Screen.GetWorkingArea(TempPos).Bottom - TempForm.Height
                TempForm.Location = TempPos
            End If
            If TempForm.Location.X < Screen.GetWorkingArea(TempPos).Left Then
                TempPos.X = Screen.GetWorkingArea(TempPos).Left
                TempForm.Location = TempPos
            End If
            If TempForm.Location.Y < Screen.GetWorkingArea(TempPos).Top Then
                TempPos.Y = Screen.GetWorkingArea(TempPos).Top
                TempForm.Location = TempPos
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing is written while the form is minimized, so the last normal or maximized geometry
    ''' survives. The text file is overwritten in full each time.
    ''' </summary>
    Public Sub SaveFormPosition(ByVal TempForm As Form, Optional ByVal SaveInRegistry As Boolean = False)
        Dim TempList As New List(Of Object)

        FormGetAllControls(TempForm, TempList)

        If Not TempForm.WindowState() = FormWindowState.Minimized Then
            If SaveInRegistry Then
                Dim TempRegkey As RegistryKey

                ' The key is created if it is absent and then reopened writable, because the
                ' values are set through the reopened key.
                Registry.CurrentUser.CreateSubKey("Software\Peltavo\" & Application.ProductName & "\Form Data." & TempForm.Name & "\", RegistryKeyPermissionCheck.ReadWriteSubTree)
                TempRegkey = Registry.CurrentUser.OpenSubKey("Software\Peltavo\" & Application.ProductName & "\Form Data." & TempForm.Name & "\", True)

                TempRegkey.SetValue("XPos", TempForm.Location.X)
                TempRegkey.SetValue("YPos", TempForm.Location.Y)
                TempRegkey.SetValue("XSize", TempForm.Size.Width)
                TempRegkey.SetValue("YSize", TempForm.Size.Height)

                ' The state is written as its numeric form, which is what LoadFormPosition reads
                ' back.
                TempRegkey.SetValue("WindowState", Val(TempForm.WindowState().ToString("D")))

                For Each _Control As Object In TempList
                    If _Control.GetType.ToString = "System.Windows.Forms.SplitContainer" Then
                        Dim _SplitContainer As SplitContainer = CType(_Control, SplitContainer)
                        TempRegkey.SetValue("Splitter." & _SplitContainer.Name, _SplitContainer.SplitterDistance)
                    End If
                Next

                TempRegkey.Close()
            Else
                Dim sw As New System.IO.StreamWriter(Application.ProductName & "." & TempForm.Name & ".txt",
                                                     False)

                sw.WriteLine("[XPos]")
                sw.WriteLine(TempForm.Location.X)
                sw.WriteLine("[YPos]")
                sw.WriteLine(TempForm.Location.Y)
                sw.WriteLine("[XSize]")
                sw.WriteLine(TempForm.Size.Width)
                sw.WriteLine("[YSize]")
                sw.WriteLine(TempForm.Size.Height)
                sw.WriteLine("[WindowState]")
                ' The tag order here is the order LoadFormPosition depends on: the coordinates
                ' first, then "[WindowState]", which triggers applying them.
                sw.WriteLine(TempForm.WindowState)

                ' Each SplitContainer adds a three-line block: the tag, its Name and its
                ' SplitterDistance. Containers that share a name give blocks that all apply to
                ' every container of that name on load.
                For Each _Control As Object In TempList
                    If _Control.GetType.ToString = "System.Windows.Forms.SplitContainer" Then
                        Dim _SplitContainer As SplitContainer = CType(_Control, SplitContainer)
                        sw.WriteLine("[SplitContainer]")
                        sw.WriteLine(_SplitContainer.Name)
                        sw.WriteLine(_SplitContainer.SplitterDistance)
                    End If
                Next

                sw.Flush()
                sw.Close()
                sw = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores only "[SplitContainer]" blocks from "&lt;product&gt;.&lt;control name&gt;.txt". The
    ''' file must come from SaveControlSplitPositions for the same control Name. Other lines are
    ''' skipped, and a block whose distance is not numeric is reported and skipped.
    ''' </summary>
    Public Sub LoadControlSplitPositions(ByVal TempControl As Control)
        Dim TempList As New List(Of Object)

        If IO.File.Exists(Application.ProductName & "." & TempControl.Name & ".txt") Then
            Dim TempPos As System.Drawing.Point = New System.Drawing.Point
            Dim TempSize As System.Drawing.Size = New System.Drawing.Size

            ' The control tree is collected only when the file exists, so a missing file costs
            ' nothing.
            ObjectGetAllControls(TempControl, TempList)

            Dim TempLine As String
            Dim TempReader As IO.StreamReader
            Dim TempSplitPanelDistance As Integer = 0

            TempReader = New IO.StreamReader(Application.ProductName & "." & TempControl.Name & ".txt")

            While Not TempReader.EndOfStream
                TempLine = TempReader.ReadLine
                Try
                    Select Case TempLine
                        Case "[SplitContainer]"
                            TempLine = TempReader.ReadLine
                            TempSplitPanelDistance = CInt(TempReader.ReadLine)
                            For Each _Control As Control In TempList
                                If _Control.GetType.ToString = "System.Windows.Forms.SplitContainer" Then
                                    If _Control.Name = TempLine Then
                                        Dim TempSplitPanel As SplitContainer = CType(_Control, SplitContainer)
                                        TempSplitPanel.SplitterDistance = TempSplitPanelDistance
                                    End If
                                End If
                            Next
                    End Select
                Catch ex As Exception
                    ShowError("GeneralClass->LoadControlSplitPositions: Error: " & ex.Message)
                End Try
            End While
            TempReader.Close()
        End If
    End Sub

    ''' <summary>
    ''' The file is rewritten from scratch. If the control holds no SplitContainer, the result is an
    ''' empty file.
    ''' </summary>
    Public Sub SaveControlSplitPositions(ByVal TempControl As Control)
        Dim TempList As New List(Of Object)

        ObjectGetAllControls(TempControl, TempList)

        Dim sw As New System.IO.StreamWriter(Application.ProductName & "." & TempControl.Name & ".txt",
                                             False)

        For Each _Control As Control In TempList
            If _Control.GetType.ToString = "System.Windows.Forms.SplitContainer" Then
                Dim _SplitContainer As SplitContainer = CType(_Control, SplitContainer)
                sw.WriteLine("[SplitContainer]")
                sw.WriteLine(_SplitContainer.Name)
                sw.WriteLine(_SplitContainer.SplitterDistance)
            End If
        Next

        sw.Flush()
        sw.Close()
        sw = Nothing
    End Sub

    ''' <summary>
    ''' Only the direct children in the collection are changed. Nested controls keep their own
    ''' Enabled value.
    ''' </summary>
    Public Sub EnableControls(ByRef TempCollection As Control.ControlCollection, ByVal TempEnabled As Boolean)
        For Each C As Control In TempCollection
            C.Enabled = TempEnabled
        Next
    End Sub

    ''' <summary>
    ''' TempForm is late-bound, so any object with a Controls collection works. TempList is ByRef
    ''' and is created if Nothing, so the caller receives the list even when it passes none. A
    ''' control already in the list is skipped, which keeps each control once.
    ''' </summary>
    Public Sub FormGetAllControls(ByVal TempForm As Object, ByRef TempList As List(Of Object))
        Dim TempControl As Object
        If IsNothing(TempList) Then TempList = New List(Of Object)
        For Each TempControl In TempForm.Controls
            If Not TempList.Contains(TempControl) Then
                TempList.Add(TempControl)

                ' The type name must match exactly, so classes derived from SplitContainer are not
                ' handled here. The panel collections are passed to GetControls before the
                ' container's own Controls collection.
                If TempControl.GetType.ToString = "System.Windows.Forms.SplitContainer" Then
                    GetControls(TempControl.Panel1.Controls, TempList)

                    GetControls(TempControl.Panel2.Controls, TempList)
                End If

                ' The Try covers list entries whose late-bound Controls member fails; the error is
                ' shown and the walk goes on with the next control.
                Try
                    If TempControl.Controls.Count > 0 Then
                        GetControls(TempControl.Controls, TempList)
                    End If
                Catch ex As Exception
                    ShowError("GeneralClass->FormGetAllControls (a): Error: " & ex.Message)
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Follows the same walk as FormGetAllControls and is the collector used for the single-control
    ''' split-position methods.
    ''' </summary>
    Public Sub ObjectGetAllControls(ByVal TempForm As Object, ByRef TempList As List(Of Object))
        Dim TempControl As Object
        If IsNothing(TempList) Then TempList = New List(Of Object)
        For Each TempControl In TempForm.Controls
            If Not TempList.Contains(TempControl.Name) Then
                TempList.Add(TempControl)

                If TempControl.GetType.ToString = "System.Windows.Forms.SplitContainer" Then
                    GetControls(TempControl.Panel1.Controls, TempList)

                    GetControls(TempControl.Panel2.Controls, TempList)
                End If

                Try
                    If TempControl.Controls.Count > 0 Then
                        GetControls(TempControl.Controls, TempList)
                    End If
                Catch ex As Exception
                    ShowError("GeneralClass->ObjectGetAllControls (b): Error: " & ex.Message)
                End Try
            End If
        Next
    End Sub

#End Region


End Class
