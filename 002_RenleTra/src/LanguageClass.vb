Public Class LanguageClass

    ''' <summary>
    ''' Prefixes the settings code, giving "[LanguageClass][Language]".
    ''' </summary>
    Public Shared ClassName As String = "[LanguageClass]"

    Private _CurrentLanguageNo As Integer = 1
    Public CurrentLanguageName As String = "English" 'Temporarily
    ''' <summary>
    ''' The first index is the language row, with 0 as the key row; the second index is the line of
    ''' the language file.
    ''' </summary>
    Private Language(,) As String = New String(0, 0) {}

    ''' <summary>
    ''' The setter converts with CInt, so a non-numeric value throws, and a number outside the
    ''' loaded rows throws when its name is read from the table.
    ''' </summary>
    Public Property CurrentLanguageNo() As String

        Get
            Return CStr(_CurrentLanguageNo)
        End Get

        Set(ByVal Value As String)

            _CurrentLanguageNo = CInt(Value)

            CurrentLanguageName = Language(_CurrentLanguageNo, 0)

        End Set

    End Property

    ''' <summary>
    ''' The target is resized first because its CurrentLanguageNo setter reads its own table, which
    ''' would be out of range at the initial 0-by-0 size; the name is then assigned explicitly
    ''' before the matrix is copied.
    ''' </summary>
    Public Sub CopyTo(ByVal TempLanguage As LanguageClass)

        'Resizing
        ReDim TempLanguage.Language(Language.GetUpperBound(0), Language.GetUpperBound(1))

        'Copying date
        TempLanguage.CurrentLanguageNo = Me.CurrentLanguageNo
        TempLanguage.CurrentLanguageName = Me.CurrentLanguageName

        'Copy matrix
        For A As Integer = 0 To Me.Language.GetUpperBound(0)
            For B As Integer = 0 To Me.Language.GetUpperBound(1)
                TempLanguage.Language(A, B) = Me.Language(A, B)
            Next
        Next

    End Sub

    ''' <summary>
    ''' Only the language number is compared; names and table contents are ignored.
    ''' </summary>
    Public Function IsDifferent(ByVal TempObject As LanguageClass) As Boolean

        IsDifferent = False

        If _CurrentLanguageNo <> TempObject.CurrentLanguageNo Then IsDifferent = True

    End Function

    Public Sub GetSettings(ByRef TempCodes As List(Of String), ByRef TempValues As List(Of String), Optional ByVal TempEncrypt As Boolean = False)
        'Loads language settings

        TempCodes.Add(ClassName & "[Language]")
        ' Str adds a leading space to positive numbers, so 2 is stored as " 2"; Val in SetSettings
        ' ignores that space when reading it back.
        TempValues.Add(Str(_CurrentLanguageNo))

    End Sub

    ''' <summary>
    ''' The list holds a code line followed by its value line: a matching code is remembered in
    ''' LastCode and the next line is read as the value; LastCode is cleared on every other line, so
    ''' the value must come directly after its code.
    ''' </summary>
    Public Sub SetSettings(ByVal TempList As List(Of String), Optional ByVal TempEncrypt As Boolean = False)
        'Load settings from the list

        Dim TempLine As String
        Dim LastCode As String

        LastCode = ""

        For Each TempLine In TempList

            Select Case LastCode

                Case ClassName & "[Language]"
                    ' Val turns a non-numeric value into 0, which selects the key row.
                    CurrentLanguageNo = Val(TempLine)

            End Select

            LastCode = ""
            Select Case TempLine
                Case ClassName & "[Language]"
                    LastCode = TempLine
            End Select

        Next

    End Sub

    Public Function LanguageList() As List(Of String)
        'Returns a list of possible languages

        LanguageList = New List(Of String)

        For C As Integer = 1 To Language.GetUpperBound(0) - 1
            LanguageList.Add(Language(C, 0))
        Next

    End Function

    Public Sub Load(ByVal TempFile As String)
        'Loads the language file

        Dim C As Integer
        Dim B As Integer
        Dim L As Integer
        Dim LineX As String
        Dim TempList As New List(Of String)

        ' An empty file makes TempList(0) throw, because the header line is read next.
        Call General.LoadListFromFile(TempFile, TempList)

        'Calculating the number of languages
        L = 0
        ' L ends as the number of pipe-separated sections in the header line, so
        ' "Key|English|Italian" with two pipes gives L = 3.
        For C = 1 To TempList(0).Length
            If Mid(TempList(0), C, 1) = "|" Then L = L + 1
        Next
        L = L + 1

        ReDim Language(L, TempList.Count)

        'Converting the database into a matrix for better access
        B = 0
        For Each LineX In TempList

            For C = 1 To L
                ' Section 1 of each line is the key, so language row C takes section C + 1.
                Language(C, B) = General.GetStringSection(LineX, "|", C + 1)
            Next

            ' A key of "=" means the key equals the first language's text, so that text need not
            ' be written twice.
            If General.GetStringSection(LineX, "|", 1) = "=" Then
                Language(0, B) = Language(1, B)
            Else
                Language(0, B) = General.GetStringSection(LineX, "|", 1)
            End If

            B = B + 1

        Next

    End Sub


    ''' <summary>
    ''' An unknown name leaves the number unchanged, and the name is then read back from the table
    ''' for the existing number.
    ''' </summary>
    Public Sub SetLanguageByName(ByVal TempLanguageName As String)
        'Sets a language messages by a language name

        For C As Integer = 1 To Language.GetUpperBound(0) - 1
            If Language(C, 0) = TempLanguageName Then _CurrentLanguageNo = C
        Next

        CurrentLanguageName = Language(_CurrentLanguageNo, 0)

    End Sub

    Public Function Translate(ByVal TempString As String) As String
        'Translates a message

        Dim C As Integer
        Dim WK As String
        Dim jj As String

        ' Empty input returns at once and is never looked up.
        If TempString = "" Then Return ("")

        WK = ""
        ' Keys match case-insensitively and the loop does not stop, so a duplicated key uses its
        ' last line; with key "Save", Italian "Salva" and language 2 selected, "save" gives
        ' "Salva", while a missing key or empty translation falls back to the input.
        jj = LCase(TempString)

        If Language.GetUpperBound(1) > 0 Then
            For C = 0 To Language.GetUpperBound(1)
                If LCase(Language(0, C)) = jj Then
                    WK = Language(CInt(CurrentLanguageNo), C)
                End If
            Next
        End If

        If WK = "" Then WK = TempString

        Return (General.FillStringInfo(WK))

    End Function

    ''' <summary>
    ''' Compares the text against every row, key row included, and returns the key of the last
    ''' matching line; lines with an empty key are skipped and no match returns the input.
    ''' </summary>
    Public Function UnTranslate(ByVal TempString As String) As String
        'UnTranslates a message

        Dim C As Integer
        Dim WK As String
        Dim jj As String

        WK = ""
        jj = LCase(TempString)

        If Language.GetUpperBound(1) > 0 Then
            For C = 0 To Language.GetUpperBound(1)
                If Language(0, C) <> "" Then
                    For J As Integer = 0 To Language.GetUpperBound(0)
                        If Language(J, C).ToLower() = jj Then WK = Language(0, C)
                    Next
                End If
            Next
        End If

        If WK = "" Then WK = TempString

        Return (General.FillStringInfo(WK))

    End Function

    ''' <summary>
    ''' Walks child controls depth-first and translates every non-empty Text, with none of the type
    ''' filtering applied by TranslateForm.
    ''' </summary>
    Public Sub TranslateControls(ByRef TempControl As Control) 'Translates all the labels of a control

        Dim TempObject As Control

        For Each TempObject In TempControl.Controls

            If TempObject.Text <> "" Then TempObject.Text = Translate(TempObject.Text)

            'Recursive call
            If TempObject.Controls.Count > 0 Then TranslateControls(TempObject)

        Next

    End Sub

    Public Sub TranslateForm(ByRef TempObject As Object)
        'Translates all the labels on a given form.
        'Automatically tranlates when a controls contains the text in the language 0)

        Dim TempList As List(Of Object)

        If Not IsNothing(TempObject) Then


            'Translating form title
            TempObject.Text = Translate(TempObject.Text)

            'Adding all form controls to the list
            TempList = New List(Of Object)

            General.FormGetAllControls(TempObject, TempList)

            ' Only controls whose type name contains one of the listed fragments are touched, and
            ' each control's errors are logged inside the loop so the remaining controls are still
            ' translated.
            For Each Ctl As Control In TempList

                'Filtering controls
                If Ctl.GetType().ToString().Contains("Forms.Label") Or Ctl.GetType().ToString().Contains(".DBGrid") Or Ctl.GetType().ToString().Contains(".DataGridView") Or Ctl.GetType().ToString().Contains(".Button") Or Ctl.GetType().ToString().Contains(".RadioButton") Or Ctl.GetType().ToString().Contains(".TabPage") Or Ctl.GetType().ToString().Contains(".ComboBox") Or Ctl.GetType().ToString().Contains(".ToolStrip") Or Ctl.GetType().ToString().Contains(".ToolStripStatusLabel") Or Ctl.GetType().ToString().Contains(".CheckBox") Or Ctl.GetType().ToString().Contains(".GroupBox") Then

                    Try

                        If Ctl.Text <> "" Then Ctl.Text = Translate(Ctl.Text)

                        'Grid translation
                        If Ctl.GetType().ToString().EndsWith(".DBGrid") Or Ctl.GetType().ToString().EndsWith(".DataGridView") Then
                            TranslateGrid(Ctl)
                        End If

                        'Menu translation
                        If Ctl.GetType().ToString().EndsWith(".ToolStrip") Then
                            ' EndsWith limits this to the exact ToolStrip type, so a
                            ' ToolStripStatusLabel, whose name also contains ".ToolStrip", is not
                            ' treated as a menu.
                            TranslateMenu(Ctl)
                        End If

                    Catch Ex As Exception

                        Prg.ErrorManager.AddError("LanguageClass->TranslateForm: " & Ex.Message)

                    End Try

                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' Headers are translated through the shared Prg.Language instance, not this one, and the
    ''' late-bound grid must expose DataGridView columns.
    ''' </summary>
    Private Sub TranslateGrid(ByRef TempGrid As Object)

        For Each Col As System.Windows.Forms.DataGridViewColumn In TempGrid.Columns

            Col.HeaderText = Prg.Language.Translate(Col.HeaderText)

        Next

    End Sub

    ''' <summary>
    ''' Translates the menu's own Text and then one level of its items only, without descending into
    ''' nested submenus; an unknown type is logged after its caption has already been translated.
    ''' </summary>
    Public Sub TranslateMenu(ByRef TempObject As Object)
        'Translates an object of type ToolStripMenuItem, ToolStrip, ContextMenuStrip

        Dim TempMenu As Object
        TempObject.Text = Translate(TempObject.Text)
        Select Case TempObject.GetType().ToString()

            Case "System.Windows.Forms.ToolStripMenuItem"
                For Each TempMenu In TempObject.DropDownItems

                    If TempMenu.Text <> "" Then TempMenu.Text = Translate(TempMenu.Text)

                Next

            Case "System.Windows.Forms.ContextMenuStrip", "System.Windows.Forms.ToolStrip"

                For Each TempMenu In TempObject.Items

                    If TempMenu.Text <> "" Then TempMenu.Text = Translate(TempMenu.Text)

                Next

            Case Else

                Prg.ErrorManager.AddError("LanguageClass->TranslateMenu: Unknown menu type: " & TempObject.GetType().ToString())

        End Select

    End Sub

    ''' <summary>
    ''' Typed form of the ContextMenuStrip branch of TranslateMenu.
    ''' </summary>
    Public Sub TranslateContextMenu(ByRef TempObject As ContextMenuStrip)

        TempObject.Text = Translate(TempObject.Text)

        For Each TempMenu As ToolStripItem In TempObject.Items

            If TempMenu.Text <> "" Then TempMenu.Text = Translate(TempMenu.Text)

        Next

    End Sub

End Class
