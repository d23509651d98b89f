''' <summary>
''' Holds a translation table loaded from a pipe-separated text file and applies it to strings,
''' controls, grids and menus. Language is indexed (column, row): row 0 holds the language names,
''' column 0 holds the lookup key, and columns 1 and up hold each language's text for that row. Load
''' must run before the language number is set above 0, because the setter reads the name from row 0
''' and the initial table has only cell (0, 0). The selected number passes through GetSettings and
''' SetSettings as a code line followed by a value line.
''' </summary>
Public Class LanguageClass
    Public Shared ClassName As String = "[LanguageClass]"
    Private Language(0, 0) As String
    Private _CurrentLanguageNo As Integer = 1
    ''' <summary>
    ''' Setting it also copies that column's row 0 name into CurrentLanguageName; for example, 2
    ''' picks Language(2, 0).
    ''' </summary>
    Public Property CurrentLanguageNo() As String
        Get
            Return _CurrentLanguageNo
        End Get
        Set(ByVal value As String)
            _CurrentLanguageNo = value
            CurrentLanguageName = Language(_CurrentLanguageNo, 0)
        End Set
    End Property
    Public CurrentLanguageName As String = "English"

    Public Sub CopyTo(ByVal TempLanguage As LanguageClass)
        Dim x, y As Integer
        ' The target is resized first so the setter on the next line can index it. That setter
        ' reads a still-empty cell, so the name is assigned explicitly afterwards.
        ReDim TempLanguage.Language(Language.GetUpperBound(0), Language.GetUpperBound(1))
        TempLanguage.CurrentLanguageNo = Me.CurrentLanguageNo
        TempLanguage.CurrentLanguageName = Me.CurrentLanguageName

        For x = 0 To Language.GetUpperBound(0)
            For y = 0 To Language.GetUpperBound(1)
                TempLanguage.Language(x, y) = Language(x, y)
            Next
        Next
    End Sub

    Public Function IsDifferent(ByVal TempObject As LanguageClass) As Boolean
        Dim Result As Boolean = False
        ' Only the selected language number is compared; the table contents are ignored.
        If _CurrentLanguageNo <> TempObject.CurrentLanguageNo Then
            Result = True
        End If
        Return Result
    End Function

    Public Sub GetSettings(ByRef TempCodes As List(Of String), ByRef TempValues As List(Of String), Optional ByVal TempEncrypt As Boolean = False)
        TempCodes.Add(ClassName & "[Language]")
        ' Str puts a leading space before a non-negative number, so 2 is written as " 2", which
        ' Val in SetSettings reads back as 2.
        TempValues.Add(Str(_CurrentLanguageNo))
    End Sub

    Public Sub SetSettings(ByVal TempList As List(Of String), Optional ByVal TempEncrypt As Boolean = False)
        Dim Line As String
        Dim LastCode As String = ""
        ' Each line is checked against the code remembered from the previous line, so a value
        ' applies only when it directly follows the code line; LastCode is cleared on every pass
        ' to keep that pairing strict.
        For Each Line In TempList
            Select Case LastCode
                Case ClassName & "[Language]" : CurrentLanguageNo = Val(Line)
            End Select
            LastCode = ""
            Select Case Line
                Case ClassName & "[Language]" : LastCode = Line
            End Select
        Next
    End Sub

    Public Function LanguageList() As List(Of String)
        Dim Result As New List(Of String)
        ' Reads the names in row 0 for columns 1 through the upper bound minus one, leaving out
        ' key column 0.
        For Index As Integer = 1 To Language.GetUpperBound(0) - 1
            Result.Add(Language(Index, 0))
        Next
        Return Result
    End Function

    Public Sub Load(ByVal TempFile As String)
        Dim x, y, ValueCount As Integer
        Dim Text As List(Of String)
        Dim Line As String
        Text = New List(Of String)
        General.LoadListFromFile(TempFile, Text, "")
        ValueCount = 0
        ' There is one more column than there are pipes on the first line; two pipes give a
        ' ValueCount of 3, and the table becomes 0 to 3 by 0 to the line count.
        For x = 1 To Text(0).Length
            If Mid(Text(0), x, 1) = "|" Then
                ValueCount += 1
            End If
        Next
        ValueCount += 1
        ReDim Language(ValueCount, Text.Count)
        y = 0
        For Each Line In Text
            For x = 1 To ValueCount
                ' Column x takes section x + 1 because section 1 is the key. A key of = reuses
                ' column 1's text, so a line like =|Save|Speichern is looked up by "Save".
                Language(x, y) = General.GetStringSection(Line, "|", x + 1)
            Next
            If General.GetStringSection(Line, "|", 1) = "=" Then
                Language(0, y) = Language(1, y)
            Else
                Language(0, y) = General.GetStringSection(Line, "|", 1)
            End If
            y += 1
        Next
    End Sub

    Public Sub SetLanguageByName(ByVal TempLanguageName As String)
        ' Searches the same row 0 columns as LanguageList. If nothing matches, the current number
        ' stays and only the name is refreshed.
        For x As Integer = 1 To Language.GetUpperBound(0) - 1
            If Language(x, 0) = TempLanguageName Then
                _CurrentLanguageNo = x
            End If
        Next
        CurrentLanguageName = Language(_CurrentLanguageNo, 0)
    End Sub

    Public Function Translate(ByVal TempString As String) As String
        Dim x As Integer
        Dim Result As String = ""
        Dim NewString As String

        NewString = LCase(TempString)

        If Language.GetUpperBound(1) > 0 Then
            ' Every row, row 0 included, is compared case-insensitively against column 0, and a
            ' later matching row overrides an earlier one.
            For x = 0 To Language.GetUpperBound(1)
                If LCase(Language(0, x)) = NewString Then
                    Result = Language(CurrentLanguageNo, x)
                End If
            Next
        End If

        ' An empty or missing translation falls back to the original text, which still passes
        ' through General.FillStringInfo.
        If Result = "" Then
            Result = TempString
        End If

        Translate = General.FillStringInfo(Result)
    End Function

    Public Sub TranslateControls(ByRef TempControl As Control)
        Dim Control As Control
        ' Recurses through the whole tree below TempControl and translates each non-empty Text,
        ' but not TempControl's own Text.
        For Each Control In TempControl.Controls
            If Control.Text <> "" Then
                Control.Text = Translate(Control.Text)
            End If
            If Control.Controls.Count > 0 Then
                TranslateControls(Control)
            End If
        Next
    End Sub

    'FORMS
    Public Sub TranslateForm(ByRef TempObject As Object)
        Dim AllControls As List(Of Object)
        Dim Control As Control
        If Not IsNothing(TempObject) Then
            TempObject.Text = Translate(TempObject.Text)
            AllControls = New List(Of Object)
            General.FormGetAllControls(TempObject, AllControls)

            For Each Control In AllControls
                ' Type names are matched by substring, so any type whose full name contains one of
                ' these fragments is accepted.
                If Control.GetType.ToString.Contains("Forms.Label") Or _
                    Control.GetType.ToString.Contains(".DBGrid") Or _
                    Control.GetType.ToString.Contains(".DataGridView") Or _
                    Control.GetType.ToString.Contains(".Button") Or _
                    Control.GetType.ToString.Contains(".RadioButton") Or _
                    Control.GetType.ToString.Contains(".TabPage") Or _
                    Control.GetType.ToString.Contains(".ComboBox") Or _
                    Control.GetType.ToString.Contains(".ToolStrip") Or _
                    Control.GetType.ToString.Contains(".ToolStripStatusLabel") Or _
                    Control.GetType.ToString.Contains(".CheckBox") Or _
                    Control.GetType.ToString.Contains(".GroupBox") Then
                    Try
                        If Control.Text <> "" Then
                            Control.Text = Translate(Control.Text)
                        End If
                        ' Grids and tool strips also get their column headers or items translated;
                        ' here they are matched by exact ending.
                        If Control.GetType.ToString.EndsWith(".DBGrid") Or _
                        Control.GetType.ToString.EndsWith(".DataGridView") Then
                            TranslateGrid(Control)
                        End If
                        If Control.GetType.ToString.EndsWith(".ToolStrip") Then
                            TranslateMenu(Control)
                        End If
                    Catch ex As Exception
                        ' A failure on one control is logged, and the loop goes on to the
                        ' remaining controls.
                        Prg.ErrorManager.AddError("LanguageClass->TranslateForm: " & ex.Message)
                    End Try
                End If
            Next
        End If
    End Sub

    ' A function to translate DataGridviews
    Private Sub TranslateGrid(ByRef TempGrid As Object)
        For Each Column As DataGridViewColumn In TempGrid.Columns
            ' Uses Prg.Language rather than this instance, so headers follow the program's shared
            ' language.
            Column.HeaderText = Prg.Language.Translate(Column.HeaderText)
        Next
    End Sub

    Public Sub TranslateMenu(ByRef TempObject As Object)
        Dim TempText As Object
        TempObject.Text = Translate(TempObject.Text)
        ' Only one level of items is translated; nested drop-downs are not visited.
        Select Case TempObject.GetType.ToString
            Case "System.Windows.Forms.ToolStripMenuItem"
                For Each TempText In TempObject.DropDownItems
                    If TempText.Text <> "" Then
                        TempText.Text = Translate(TempText.Text)
                    End If
                Next
            Case "System.Windows.Forms.ContextMenuStrip", "System.Windows.Forms.ToolStrip"
                For Each TempText In TempObject.Items
                    If TempText.Text <> "" Then
                        TempText.Text = Translate(TempText.Text)
                    End If
                Next
            ' Other types still get their own Text translated, but their items are left alone and
            ' the type is logged.
            Case Else
                Prg.ErrorManager.AddError("LanguageClass->TranslateMenu: Unknown menu type: " & TempObject.GetType.ToString)
        End Select
    End Sub

    Public Sub TranslateContextMenu(ByRef TempObject As ContextMenuStrip)
        Dim TempText As ToolStripItem
        TempObject.Text = Translate(TempObject.Text)
        For Each TempText In TempObject.Items
            If TempText.Text <> "" Then
                TempText.Text = Translate(TempText.Text)
            End If
        Next
    End Sub

End Class
