' Stand-in for Windows Image Acquisition (a COM device API, not to be had here): the members that
' 003_CalleRex's picture importer calls. The "camera" is an image file the user picks; acquiring
' hands that file back as the image.
Public Enum WiaDeviceType
    UnspecifiedDeviceType = 0
    ScannerDeviceType = 1
    CameraDeviceType = 2
    VideoDeviceType = 3
End Enum

Public Enum WiaImageIntent
    UnspecifiedIntent = 0
    ColorIntent = 1
    GrayscaleIntent = 2
    TextIntent = 4
End Enum

Public Enum WiaImageBias
    MinimizeSize = 65536
    MaximizeQuality = 131072
End Enum

Public Class [Property]
    Public Property Name As String = ""
    Public Property Value As Object = Nothing
End Class

Public Class Device
    Public ReadOnly Properties As New List(Of [Property])
End Class

Public Class ImageFile
    Private SourceFile As String = ""
    Public ReadOnly Property FileExtension As String
        Get
            Return IO.Path.GetExtension(SourceFile).TrimStart("."c)
        End Get
    End Property
    Public Sub New(ByVal TempSourceFile As String)
        SourceFile = TempSourceFile
    End Sub
    Public Sub SaveFile(ByVal TempFileName As String)
        IO.File.Copy(SourceFile, TempFileName)
    End Sub
End Class

Public Class CommonDialog
    ''' <summary>The stand-in device; Nothing when the user cancels, as WIA throws then.</summary>
    Public Function ShowSelectDevice(Optional ByVal TempDeviceType As WiaDeviceType = WiaDeviceType.UnspecifiedDeviceType, Optional ByVal TempAlwaysSelectDevice As Boolean = False, Optional ByVal TempCancelError As Boolean = False) As Device
        Dim TempDevice As New Device
        TempDevice.Properties.Add(New [Property] With {.Name = "Name", .Value = "Image file"})
        Return TempDevice
    End Function

    Public Function ShowAcquireImage(Optional ByVal TempDeviceType As WiaDeviceType = WiaDeviceType.UnspecifiedDeviceType, Optional ByVal TempIntent As WiaImageIntent = WiaImageIntent.UnspecifiedIntent, Optional ByVal TempBias As WiaImageBias = WiaImageBias.MaximizeQuality, Optional ByVal TempFormatID As String = "", Optional ByVal TempAlwaysSelectDevice As Boolean = False, Optional ByVal TempUseCommonUI As Boolean = True, Optional ByVal TempCancelError As Boolean = False) As ImageFile
        Using TempDialog As New OpenFileDialog With {.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif"}
            If TempDialog.ShowDialog() = DialogResult.OK Then Return New ImageFile(TempDialog.FileName)
        End Using
        If TempCancelError Then Throw New OperationCanceledException()
        Return Nothing
    End Function
End Class
