' Text-cleaning and tab-lookup helpers added to the shared general class, plus a native
' printer-information record and a page-orientation enum. Each string filter walks its input and
' builds a new string, so the filters can be chained in any order: strip digits, fold accented
' letters to plain ones, then keep only an allowed set. The tab helpers take the tab control
' late-bound as Object and match pages by their Tag. SelectTabByTag repeats the search done by
' FindTabByTag and then also selects the match.
Imports System
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Net.Mime.MediaTypeNames
Imports System.Management
Imports System.Drawing.Printing


Partial Public Class ClientServerGeneralClass


    ''' <summary>
    ''' Sequential layout with Auto charset lets this structure be marshalled as the native
    ''' PRINTER_INFO_2 record, so member order must follow that layout and members cannot be
    ''' reordered or removed.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Public Structure PRINTER_INFO_2
        Public pServerName As String
        Public pPrinterName As String
        Public pShareName As String
        Public pPortName As String
        Public pDriverName As String
        Public pComment As String
        Public pLocation As String
        Public pDevMode As Integer 'proper way To declare this Is with a DEVMODE 
        Public pSepFile As String 'structure, however another way has been used 
        Public pPrintProcessor As String 'here to save you coding time. As long as
        Public pDatatype As String 'you don't use any of the other datatype members 
        Public pParameters As String 'you don't need to bother with this. 
        Public pSecurityDescriptor As Integer 'Also, as long as you don't need to
        Public Attributes As Integer 'Change any of the other members, repeated
        Public Priority As Integer 'Calls to SetPrinter don't seem to cause any 
        Public DefaultPriority As Integer 'changes.
        Public StartTime As Integer
        Public UntilTime As Integer
        Public Status As Integer
        Public cJobs As Integer
        Public AveragePPM As Integer
    End Structure


    ''' <summary>
    ''' Values 1 and 2 follow the portrait and landscape orientation codes used by Windows device
    ''' modes.
    ''' </summary>
    Public Enum ePrinterOrientation
        Portrait = 1
        Landscape = 2
    End Enum


    ''' <summary>
    ''' Removes each ASCII digit with ten successive replacements and keeps every other character in
    ''' order, so "A1b22c" becomes "Abc"; non-ASCII digits stay.
    ''' </summary>
    Public Function RemoveNumbers(ByVal TempString As String) As String

        TempString = TempString.Replace("0", "")
        TempString = TempString.Replace("1", "")
        TempString = TempString.Replace("2", "")
        TempString = TempString.Replace("3", "")
        TempString = TempString.Replace("4", "")
        TempString = TempString.Replace("5", "")
        TempString = TempString.Replace("6", "")
        TempString = TempString.Replace("7", "")
        TempString = TempString.Replace("8", "")
        TempString = TempString.Replace("9", "")
        RemoveNumbers = TempString

    End Function

    Public Function RemoveAccentedCharacters(ByVal TempString As String) As String

        Dim C As Integer
        Dim SS As String
        Dim AC As String
        Dim Res As String

        Res = ""
        ' AC and SS are parallel strings: the character at index N of AC maps to the plain letter
        ' at index N of SS, so both must keep the same length and order when entries are added.
        AC = "ÀàÁáÂâÃãÄäÅåÇçÈèÉéÊêËëÌìÍíÎîÏïÑñÒòÓóÔôÕõÖöÙùÚúÛûÜüÝýŸÿĨĩŨũŮůŶŷ"
        SS = "AaAaAaAaAaAaCcEeEeEeEeIiIiIiIiNnOoOoOoOoOoUuUuUuUuYyYyIiUuUuYy"

        For C = 0 To TempString.Length - 1
            Dim N As Integer = -1
            ' IndexOf finds the character's position in AC, so "Ça" becomes "Ca"; characters not
            ' listed in AC are copied unchanged.
            N = AC.IndexOf(TempString.Substring(C, 1))
            If N > -1 Then
                Res += SS.Substring(N, 1)
            Else
                Res += TempString.Substring(C, 1)
            End If

        Next

        Return Res

    End Function

    ''' <summary>
    ''' Keeps characters found in the allowed set, comparing case-insensitively by lowering both
    ''' sides but copying the original case, so "AbC1" filtered with "abc" gives "AbC"; an empty
    ''' allowed set returns an empty string.
    ''' </summary>
    Public Function FilterString(ByVal TempStringToFilter As String, ByVal TempAllowedCharacters As String) As String

        Dim C As Integer
        Dim LocalString As String

        LocalString = ""
        TempAllowedCharacters = TempAllowedCharacters.ToLower()

        For C = 0 To TempStringToFilter.Length - 1
            If (TempAllowedCharacters.Contains(TempStringToFilter.Substring(C, 1).ToLower)) Then LocalString += TempStringToFilter.Substring(C, 1)
        Next

        Return LocalString

    End Function

    ''' <summary>
    ''' The scan does not stop at the first hit, so when several pages share the Tag the last one
    ''' wins; Nothing means no page matched, and the control must expose TabPages.
    ''' </summary>
    Public Function FindTabByTag(ByRef TempTabControl As Object, ByVal TempText As String) As TabPage

        Dim C As Integer
        Dim LocalTab As TabPage

        LocalTab = Nothing

        For C = 0 To TempTabControl.TabPages.Count - 1
            If TempTabControl.TabPages(C).Tag = TempText Then LocalTab = TempTabControl.TabPages(C)
        Next

        Return LocalTab

    End Function

    Public Function SelectTabByTag(ByRef TempTabControl As Object, ByVal TempText As String) As TabPage

        Dim C As Integer
        Dim LocalTab As TabPage

        'Finding destination tab
        LocalTab = Nothing

        For C = 0 To TempTabControl.TabPages.Count - 1
            If TempTabControl.TabPages(C).Tag = TempText Then LocalTab = TempTabControl.TabPages(C)
        Next

        ' Selection happens only on a match, so an unknown Tag leaves the current tab selected and
        ' returns Nothing.
        If Not IsNothing(LocalTab) Then TempTabControl.SelectTab(LocalTab)

        Return LocalTab

    End Function

End Class
