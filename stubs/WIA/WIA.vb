' Stand-in for WIA (Windows Image Acquisition, a COM scanner/camera library), which Linux and Mono
' don't have. It holds only the members that 003_CalleRex/conPictureImporter.vb calls.
'
' The "camera" is a folder of image files (jpg, jpeg, png, bmp, gif, tif, tiff):
'   the folder named by the environment variable WIA_CAMERA_FOLDER, or else ~/Camera
'   (the Camera folder in the user's home).
' ShowSelectDevice returns the camera as a Device whose property "Name" holds the folder's path; with
' no such folder, or no image in it, it throws as a cancelled dialog does.
' ShowAcquireImage takes the newest image in the folder (by last write time); FileExtension is its
' extension without the dot ("jpg"), and SaveFile writes it to a new file (it does not overwrite).

Imports System.IO

Public Enum WiaDeviceType
    CameraDeviceType
End Enum

Public Enum WiaImageIntent
    UnspecifiedIntent
End Enum

Public Enum WiaImageBias
    MaximizeQuality
End Enum

Public Class [Property]
    Public Name As String = ""
    Public Value As Object = Nothing
End Class

Public Class Device
    Public Properties As New List(Of [Property])
End Class

Public Class ImageFile
    Public FileExtension As String = ""
    Private FileData As Byte()

    Friend Sub New(ByVal TempFileName As String)
        FileData = File.ReadAllBytes(TempFileName)
        FileExtension = Path.GetExtension(TempFileName).TrimStart(".")
    End Sub

    Public Sub SaveFile(ByVal TempFileName As String)
        Using TempStream As New FileStream(TempFileName, FileMode.CreateNew)
            TempStream.Write(FileData, 0, FileData.Length)
        End Using
    End Sub
End Class

Public Class CommonDialog

#Region "Camera folder"
    Private Shared ImageExtensions As String() = {".jpg", ".jpeg", ".png", ".bmp", ".gif", ".tif", ".tiff"}

    Private Shared Function GetCameraFolder() As String
        Dim TempFolder As String = Environment.GetEnvironmentVariable("WIA_CAMERA_FOLDER")
        If String.IsNullOrEmpty(TempFolder) Then
            TempFolder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Camera")
        End If
        Return TempFolder
    End Function

    ' The camera's images, newest first; throws when there is no camera folder or no image in it.
    Private Shared Function GetImages() As FileInfo()
        Dim TempFolder As String = GetCameraFolder()
        If Directory.Exists(TempFolder) = False Then
            Throw New InvalidOperationException("No camera: the folder " & TempFolder & " does not exist.")
        End If
        Dim TempImages As FileInfo() = New DirectoryInfo(TempFolder).GetFiles().Where(Function(f) ImageExtensions.Contains(f.Extension.ToLower)).OrderByDescending(Function(f) f.LastWriteTimeUtc).ToArray()
        If TempImages.Length = 0 Then
            Throw New InvalidOperationException("No camera: the folder " & TempFolder & " holds no image.")
        End If
        Return TempImages
    End Function
#End Region

    ' The dialog's flags and the image format are the caller's; a folder needs none of them.
    Public Function ShowSelectDevice(ByVal TempDeviceType As WiaDeviceType, ByVal TempFlag1 As Boolean, ByVal TempFlag2 As Boolean) As Device
        GetImages()
        Dim TempDevice As New Device
        TempDevice.Properties.Add(New [Property] With {.Name = "Name", .Value = GetCameraFolder()})
        Return TempDevice
    End Function

    Public Function ShowAcquireImage(ByVal TempDeviceType As WiaDeviceType, ByVal TempIntent As WiaImageIntent, ByVal TempBias As WiaImageBias, ByVal TempFormatID As String, ByVal TempFlag1 As Boolean, ByVal TempFlag2 As Boolean, ByVal TempFlag3 As Boolean) As ImageFile
        Return New ImageFile(GetImages()(0).FullName)
    End Function

End Class
