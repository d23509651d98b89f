''' <summary>
''' Stores the paths of a picture editor and an HTML editor, and turns them into settings lists and
''' back. GetSettings appends each code, formed from ClassName plus a bracketed field name, to one
''' list and its value to a second list at the same position. SetSettings reads a single flat list
''' in which a recognized code is followed by its value. CopyTo and IsDifferent copy and compare the
''' same two fields, so a new setting must be added to all four methods.
''' </summary>
Public Class POSSettingsClass
    Public Shared ClassName As String = "[POSSettingsClass]"

    Public PictureEditorProgram As String = ""
    Public HtmlEditorProgram As String = ""

    Public Sub CopyTo(ByVal TempSetting As POSSettingsClass)
        TempSetting.PictureEditorProgram = PictureEditorProgram
        TempSetting.HtmlEditorProgram = HtmlEditorProgram
    End Sub
    ''' <summary>
    ''' Both fields are checked without an early exit, and the result is True if either one differs.
    ''' </summary>
    Public Function IsDifferent(ByVal TempObject As POSSettingsClass) As Boolean
        IsDifferent = False
        If PictureEditorProgram <> TempObject.PictureEditorProgram Then
            IsDifferent = True
        End If
        If HtmlEditorProgram <> TempObject.HtmlEditorProgram Then
            IsDifferent = True
        End If
    End Function

    Public Sub GetSettings(ByRef TempCodes As List(Of String), ByRef TempValues As List(Of String))
        TempCodes.Add(ClassName + "[PictureEditorProgram]")
        TempValues.Add(PictureEditorProgram)
        TempCodes.Add(ClassName + "[HtmlEditorProgram]")
        TempValues.Add(HtmlEditorProgram)
    End Sub
    Public Sub SetSettings(ByVal TempList As List(Of String))
        Dim TempCode As String = ""
        ' Each entry is first tested as the value for the code seen just before it, then tested as
        ' a code itself. For example, with the list ("[POSSettingsClass][HtmlEditorProgram]",
        ' "edit.exe"), the first pass assigns nothing and remembers the code, and the second pass
        ' sets HtmlEditorProgram to "edit.exe".
        For Each s As String In TempList
            Select Case TempCode
                Case ClassName + "[PictureEditorProgram]"
                    PictureEditorProgram = s
                Case ClassName + "[HtmlEditorProgram]"
                    HtmlEditorProgram = s
            End Select
            ' Clearing the code here means the value after an unrecognized entry is ignored, and a
            ' value is never applied twice.
            TempCode = ""
            If s = ClassName + "[PictureEditorProgram]" Or s = ClassName + "[HtmlEditorProgram]" Then
                TempCode = s
            End If
        Next
    End Sub
End Class
