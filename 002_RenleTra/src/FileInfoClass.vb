' Holds one file's folder, name, size and last-write time, and refreshes the size and time from
' disk once both the folder and the name are set and the file exists.
Imports System.IO

Public Class FileInfoClass
    Private _Path As String = ""
    Private _Name As String = ""
    Private _Size As Long = 0
    ''' <summary>
    ''' Nothing here gives DateTime.MinValue, which stays until a refresh finds the file.
    ''' </summary>
    Private _DateModified As DateTime = Nothing
    Public Property Path() As String
        Get
            Return _Path
        End Get
        Set(ByVal value As String)
            _Path = value
            ' The trailing backslash lets _Path & _Name form a full path, for example "C:\data"
            ' with "a.txt" gives "C:\data\a.txt".
            If _Path.EndsWith("\") = False Then
                _Path += "\"
            End If
            If _Name <> "" Then
                If File.Exists(_Path & _Name) Then
                    _Size = ModGeneral.General.GetFileLength(_Path & _Name)
                    _DateModified = File.GetLastWriteTime(_Path & _Name)
                End If
            End If
        End Set
    End Property
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
            ' Either setter can come first; the refresh runs on whichever completes the pair.
            If _Path <> "" Then
                If File.Exists(_Path & _Name) Then
                    _Size = ModGeneral.General.GetFileLength(_Path & _Name)
                    _DateModified = File.GetLastWriteTime(_Path & _Name)
                End If
            End If
        End Set
    End Property
    Public Property Size() As Long
        Get
            Return _Size
        End Get
        Set(ByVal value As Long)
            _Size = value
        End Set
    End Property
    Public Property DateModified() As DateTime
        Get
            Return _DateModified
        End Get
        Set(ByVal value As DateTime)
            _DateModified = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the Name setter, this leaves Size and DateModified untouched.
    ''' </summary>
    Public Sub GetFileInfo(ByVal TempFileName As String)
        _Name = TempFileName
    End Sub
End Class
