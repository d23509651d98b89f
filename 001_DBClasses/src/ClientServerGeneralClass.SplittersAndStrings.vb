' Paints custom splitter bars for split containers and provides string helpers for delimiting,
' case-insensitive matching, section extraction and hex, byte and null-padding conversions. The
' two paint methods have the Paint-handler signature and read the sender's Orientation, Panel1 and
' SplitterWidth through late binding, so the sender must expose those members at run time.
' DrawSplitter outlines the whole bar, and DrawSplitterMiddle draws a short shaded grip centred on
' it; if both handle the same Paint, the grip must be drawn second to stay visible. Several
' helpers invert each other: StringToHex and HexToString, StringToByteArray and ByteArrayToString
' through CodePage1252, and StringAddNull and StringRemoveNull. GetChecksum builds on
' StringToByteArray.
#Region " Imports "

Imports System.Drawing.Drawing2D

#End Region

Partial Public Class ClientServerGeneralClass

#Region " SplitContainer Layout "

    ''' <summary>
    ''' Fills the bar between the panels and draws its four edges in one grey. The bar is inset 3
    ''' pixels at each end along its length. Example, horizontal, with Panel1 left 0, height 100,
    ''' width 200 and SplitterWidth 4: the rectangle is (3, 100, 193, 3) and the corners are p1
    ''' (3,100), p2 (196,100), p3 (3,103) and p4 (196,103).
    ''' </summary>
    Public Sub DrawSplitter(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim TopColor As Color = Color.FromArgb(255, 165, 165, 165)
        Dim TopColorPen As New Pen(TopColor)

        Dim g As Graphics = e.Graphics

        Dim c As Color = TopColor

        Dim r As Rectangle
        Dim b As Brush

        ' Draw lines and a rectangle representing the SplitContainer
        Dim p1 As Point
        Dim p2 As Point
        Dim p3 As Point
        Dim p4 As Point

        '---------------------------------------------------------------------
        ' SplitterControl has an 'Orientation' property that determines whether
        ' it's bars are vertical or horizontal. We adjust the appearance accordingly
        ' to give the appearance of a VS.NET SplitContainer.

        If sender.Orientation = Orientation.Horizontal Then
            r = New Rectangle(sender.Panel1.left + 3, _
                    sender.Panel1.height, _
                    sender.Panel1.width - 1 - 6, _
                    sender.splitterwidth - 1)
            ' Both gradient colours are the same, so this brush paints a solid fill.
            b = New System.Drawing.Drawing2D.LinearGradientBrush(r, c, c, 90.0F)
            p1.X = sender.Panel1.left + 3
            p1.Y = sender.Panel1.height
            p2.X = p1.X + sender.Panel1.width - 1 - 6
            p2.Y = p1.Y
            p3.X = p1.X
            p3.Y = p1.Y + sender.splitterwidth - 1
            p4.X = p2.X
            p4.Y = p3.Y
        Else
            ' In the vertical case the bar sits to the right of Panel1, so its X is Panel1's width
            ' and the 3-pixel inset applies to the height instead.
            r = New Rectangle(sender.Panel1.width, _
                    sender.Panel1.top + 3, _
                    sender.splitterwidth - 1, _
                    sender.Panel1.height - 1 - 6)
            b = New System.Drawing.Drawing2D.LinearGradientBrush(r, c, c, 90.0F)
            p1.X = sender.Panel1.width
            p1.Y = sender.Panel1.top + 3
            p2.X = p1.X + sender.SplitterWidth - 1
            p2.Y = p1.Y
            p3.X = p1.X
            p3.Y = p1.Y + sender.Panel1.height - 1 - 6
            p4.X = p2.X
            p4.Y = p3.Y
        End If

        ' The fill is drawn before the edges so the outline stays on top.
        g.FillRectangle(b, r)

        g.DrawLine(TopColorPen, p1, p2)
        g.DrawLine(TopColorPen, p1, p3)

        g.DrawLine(TopColorPen, p2, p4)
        g.DrawLine(TopColorPen, p3, p4)

        ' The brush and pen were created here, so they are disposed here.
        b.Dispose()
        TopColorPen.Dispose()

    End Sub

    ''' <summary>
    ''' Draws a 40-pixel grip centred on the bar, with white top and left edges and dark bottom and
    ''' right edges, which makes it look raised. Example, horizontal, with Panel1 width 200, height
    ''' 100 and SplitterWidth 4: p = 100, so r1 is (80,100), r4 is (120,103) and the rectangle is 40
    ''' by 3.
    ''' </summary>
    Public Sub DrawSplitterMiddle(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim g As Graphics = e.Graphics

        Dim r As Rectangle
        Dim b As Brush

        Dim BottomColor As Color = Color.FromArgb(255, 100, 100, 100)
        Dim BottomColorPen As New Pen(BottomColor)

        Dim p As Integer

        Dim r1 As Point
        Dim r2 As Point
        Dim r3 As Point
        Dim r4 As Point


        ' SplitterControl has an 'Orientation' property that determines whether
        ' it's bars are vertical or horizontal. We adjust the appearance accordingly
        ' to give the appearance of a VS.NET SplitContainer.
        If sender.Orientation = Orientation.Horizontal Then

            '             |- r2
            ' *-----------|----------* <-- p2 = p1 + SplitterWidth - 1	
            ' |           |          |<-- r = p1, p2
            ' *-----------+----------* <-- p1
            ' |
            ' |-r1
            '

            p = sender.panel1.width / 2

            ' p comes from a division that yields a Double, and assigning it to the Integer rounds
            ' it, so an odd width such as 201 gives 100.5, which rounds to 100.
            r1.X = p - 20
            r1.Y = sender.panel1.height
            r2.X = p + 20
            r2.Y = r1.Y
            r3.X = r1.X
            r3.Y = r1.Y + sender.splitterwidth - 1
            r4.X = r2.X
            r4.Y = r3.Y


            '---------------------------------------------------------------------
            r = New Rectangle(r1.X, r1.Y, r4.X - r1.X, r4.Y - r1.Y)
            ' An angle of 0 shades the grip from light at the left to darker at the right, across
            ' the length of a horizontal bar.
            b = New System.Drawing.Drawing2D.LinearGradientBrush(r, Color.FromArgb(255, 225, 225, 225), Color.FromArgb(255, 150, 150, 150), 0.0F) ' from left to right

        Else

            p = sender.panel1.height / 2

            r1.X = sender.Panel1.Width
            r1.Y = p - 20
            r2.X = r1.X + sender.SplitterWidth - 1
            r2.Y = r1.Y
            r3.X = r1.X
            r3.Y = p + 20
            r4.X = r2.X
            r4.Y = p + 20

            '---------------------------------------------------------------------

            r = New Rectangle(r1.X, r1.Y, r4.X - r1.X, r4.Y - r1.Y)    ' Rectangle structure.

            ' An angle of 90 shades the grip from top to bottom, again along the length of a
            ' vertical bar.
            b = New System.Drawing.Drawing2D.LinearGradientBrush(r, Color.FromArgb(255, 225, 225, 225), Color.FromArgb(255, 150, 150, 150), 90.0F)  ' from top to bottom

        End If

        '---------------------------------------------------------------------
        g.FillRectangle(b, r)

        ' Pens.White is a shared system pen, so only BottomColorPen is disposed below.
        g.DrawLine(Pens.White, r1, r2)
        g.DrawLine(Pens.White, r1, r3)

        g.DrawLine(BottomColorPen, r2, r4)
        g.DrawLine(BottomColorPen, r3, r4)

        b.Dispose()
        BottomColorPen.Dispose()

    End Sub

#End Region

#Region " Methods? "

    ''' <summary>
    ''' HTML-encodes the text, turning characters such as &lt; and &amp; into entities like &amp;lt;
    ''' and &amp;amp;.
    ''' </summary>
    Public Function ConvertToISO8859(ByVal TempString As String) As String
        Dim TempReturn As String
        TempReturn = System.Web.HttpUtility.HtmlEncode(TempString)
        Return TempReturn
    End Function

    ''' <summary>
    ''' Joins each inner list into one line, with TempChar between fields and none after the last.
    ''' Embedded double quotes are doubled, but fields are not wrapped in quotes. Example: ["a",
    ''' "b""c"] with a tab gives a&lt;tab&gt;b""c. An empty inner list gives an empty line.
    ''' </summary>
    Public Function ConvertToDelimited(ByRef TempList As List(Of List(Of String)), Optional ByVal TempChar As String = vbTab) As List(Of String)

        Dim TempReturn As New List(Of String)


        For Each TempOuterList As List(Of String) In TempList

            Dim TempInnerCount As Integer = 0
            Dim TempLine As String = ""
            For Each TempString As String In TempOuterList


                TempInnerCount += 1

                Dim TempInnerString As String = TempString
                TempInnerString = TempInnerString.Replace("""", """""")

                ' Comparing the 1-based counter with Count is what drops the separator after the
                ' last field.
                If TempInnerCount < TempOuterList.Count Then
                    TempLine &= TempInnerString & TempChar
                Else
                    TempLine &= TempInnerString
                End If

            Next

            TempReturn.Add(TempLine)

        Next

        Return TempReturn

    End Function

    Public Function RealtiviseWebPath(ByVal TempFilesPath As String, ByVal TempAddPreviousPath As Integer, ByVal TempHtml As String) As String

        Dim TempReturn As String = ""

        ' Repair path.
        TempFilesPath = TempFilesPath.Replace("\", "/")
        TempFilesPath = "file:///" & TempFilesPath

        ' Add previous path.
        Dim TempPreviousPath As String = ""
        For i = 1 To TempAddPreviousPath
            TempPreviousPath &= "../"
        Next

        ' Replace.
        TempHtml = TempHtml.Replace(TempFilesPath, TempPreviousPath)

        TempReturn = TempHtml

        Return TempReturn

    End Function

    ''' <summary>
    ''' Returns the text after the first TempCharacter and before the last end character. The end
    ''' character defaults to TempCharacter. Example: "a[bc]d" with "[" and "]" gives "bc". Example:
    ''' "x|ab|c|" with "|" gives "ab|c". The +1 skips exactly one character, so the start delimiter
    ''' is assumed to be one character long.
    ''' </summary>
    Public Function GetStringBetweenCharacter(ByVal TempString As String, ByVal TempCharacter As String, Optional ByVal TempEndCharacter As String = "") As String

        Dim TempReturn As String
        TempReturn = TempString.Substring(TempString.IndexOf(TempCharacter) + 1)

        If TempEndCharacter <> "" Then TempCharacter = TempEndCharacter
        TempReturn = TempReturn.Substring(0, TempReturn.LastIndexOf(TempCharacter))

        Return TempReturn

    End Function

    ''' <summary>
    ''' Compares case-insensitively, using the current culture's ToLower, and accepts either a
    ''' String or a List(Of String) on each side. With lists, it is True if any pair matches. Any
    ''' other type returns False. A Nothing argument throws when GetType is called. Type checks use
    ''' full type-name strings, and the member calls are late bound.
    ''' </summary>
    Public Function AreStringEquals(ByRef TempString1 As Object, ByRef TempString2 As Object) As Boolean

        Dim TempReturn As Boolean = False

        If TempString1.GetType.ToString = "System.String" Then

            If TempString2.GetType.ToString = "System.String" Then
                If TempString1.ToLower = TempString2.ToLower Then TempReturn = True

            ElseIf TempString2.GetType.ToString = "System.Collections.Generic.List`1[System.String]" Then
                For Each TempFoundString As String In TempString2
                    ' The loop keeps running after a match. Once TempReturn is True, it stays
                    ' True.
                    If TempString1.ToLower = TempFoundString.ToLower Then TempReturn = True
                Next

            End If


        ElseIf TempString1.GetType.ToString = "System.Collections.Generic.List`1[System.String]" Then

            If TempString2.GetType.ToString = "System.String" Then
                For Each TempFoundString As String In TempString1
                    If TempFoundString.ToLower = TempString2.ToLower Then TempReturn = True
                Next

            ElseIf TempString2.GetType.ToString = "System.Collections.Generic.List`1[System.String]" Then
                For Each TempNewString As String In TempString2
                    For Each TempFoundString As String In TempString1
                        If TempFoundString.ToLower = TempNewString.ToLower Then TempReturn = True
                    Next
                Next

            End If

        End If

        Return TempReturn

    End Function

    ''' <summary>
    ''' Follows the same type dispatch as AreStringEquals but tests whether the first argument
    ''' contains the second, ignoring case. With lists, it is True if any item of the first contains
    ''' any item of the second.
    ''' </summary>
    Public Function DoesStringContain(ByRef TempString1 As Object, ByRef TempString2 As Object) As Boolean

        Dim TempReturn As Boolean = False

        If TempString1.GetType.ToString = "System.String" Then

            If TempString2.GetType.ToString = "System.String" Then
                If TempString1.ToLower.Contains(TempString2.ToLower) Then TempReturn = True

            ElseIf TempString2.GetType.ToString = "System.Collections.Generic.List`1[System.String]" Then
                For Each TempFoundString As String In TempString2
                    If TempString1.ToLower.Contains(TempFoundString.ToLower) Then TempReturn = True
                Next

            End If


        ElseIf TempString1.GetType.ToString = "System.Collections.Generic.List`1[System.String]" Then

            If TempString2.GetType.ToString = "System.String" Then
                For Each TempFoundString As String In TempString1
                    If TempFoundString.ToLower.Contains(TempString2.ToLower) Then TempReturn = True
                Next

            ElseIf TempString2.GetType.ToString = "System.Collections.Generic.List`1[System.String]" Then
                For Each TempNewString As String In TempString2
                    For Each TempFoundString As String In TempString1
                        If TempFoundString.ToLower.Contains(TempNewString.ToLower) Then TempReturn = True
                    Next
                Next

            End If

        End If

        Return TempReturn

    End Function


    ''' <summary>
    ''' Builds a new list with the replacement applied to every item, leaving the passed list
    ''' unchanged despite ByRef. String.Replace throws if TempItemToFind is empty.
    ''' </summary>
    Public Function ReplaceInStringList(ByRef TempList As List(Of String), ByVal TempItemToFind As String, ByVal TempNewItem As String) As List(Of String)

        Dim TempReturn As New List(Of String)

        For Each TempString As String In TempList
            Dim TempNewString As String = TempString.Replace(TempItemToFind, TempNewItem)
            TempReturn.Add(TempNewString)
        Next

        Return TempReturn

    End Function

    Public Function ByteArrayToString(ByRef TempArray As Byte()) As String

        Dim TempReturn As String = ""
        TempReturn = CodePage1252.GetString(TempArray)
        Return TempReturn

    End Function

    ''' <summary>
    ''' Substitutes the application's product name for every [ProductName] token.
    ''' </summary>
    Public Function FillStringInfo(ByVal TempString As String) As String

        Dim TempReturn As String = TempString
        TempReturn = Replace(TempReturn, "[ProductName]", Application.ProductName)
        Return TempReturn

    End Function

    ''' <summary>
    ''' Returns the 1-based TempSection-th field split by TempChar. The return type is undeclared,
    ''' so it is Object. Example: "a,b,c" with "," and section 2 advances the start to 3, takes
    ''' "b,c" and cuts it at the comma to "b". Section 3 gives "c". Section 4 runs out of delimiters
    ''' and gives "". Sections of 1 or less give the first field, and empty input gives "".
    ''' </summary>
    Public Function GetStringSection(ByVal TempString As String, ByVal TempChar As String, ByVal TempSection As Integer)

        Dim TempStringSection As Integer = 0
        Dim TempReturn As String

        If TempString <> "" Then

            If TempSection > 1 Then

                Dim TempLocationStart As Integer = 1
                Dim TempLocationEnd As Integer = InStr(TempLocationStart, TempString, TempChar)

                ' Each pass moves the start past one more delimiter. The loop stops early when no
                ' delimiter remains, which leaves TempSection above 1.
                Do While TempSection > 1 And TempLocationEnd > 0

                    TempLocationStart = TempLocationEnd + 1
                    TempLocationEnd = InStr(TempLocationStart, TempString, TempChar)
                    TempSection -= 1

                Loop

                If TempSection = 1 Then

                    TempReturn = Right(TempString, Len(TempString) - TempLocationStart + 1)
                    If InStr(TempReturn, TempChar) > 0 Then
                        TempReturn = Left(TempReturn, (InStr(TempReturn, TempChar) - 1))
                    End If

                Else
                    TempReturn = ""

                End If

            Else
                Dim TempLocationEnd As Integer = InStr(TempString, TempChar)
                If TempLocationEnd = 0 Then
                    TempReturn = TempString
                Else
                    TempReturn = Left(TempString, TempLocationEnd - 1)
                End If

            End If

        Else
            TempReturn = ""

        End If

        Return TempReturn

    End Function

    ''' <summary>
    ''' Decodes pairs of hex digits into characters through Chr. Example: "4142" gives "AB". This is
    ''' the inverse of StringToHex.
    ''' </summary>
    Public Function HexToString(ByVal HexString As String) As String

        Dim TempReturn As String = ""

        Do While Len(HexString) > 0
            Dim s As String = HexString.Substring(0, 2)
            HexString = HexString.Substring(2)

            Dim i As Integer = Val("&H" & s)
            TempReturn &= Chr(i)
        Loop

        Return TempReturn

    End Function

    ''' <summary>
    ''' Checks every character with IsNumeric, without stopping early. An empty string returns True.
    ''' </summary>
    Public Function IsStringNumbers(ByVal TempString As String) As Boolean

        Dim TempReturn As Boolean = True

        For i = 1 To Len(TempString)

            If Not IsNumeric(Mid(TempString, i, 1)) Then
                TempReturn = False
            End If

        Next

        Return TempReturn

    End Function

    Public Function StringToByteArray(ByRef TempString As String) As Byte()

        ' The preallocated array is replaced by the one GetBytes returns.
        Dim TempReturn As Byte() = New Byte(TempString.Length - 1) {}
        TempReturn = CodePage1252.GetBytes(TempString)
        Return TempReturn

    End Function

    ''' <summary>
    ''' Converts each character's Asc code to two upper-case hex digits, padding values below 16.
    ''' Example: "AB" gives "4142".
    ''' </summary>
    Public Function StringToHex(ByRef TempString As String) As String

        Dim TempReturn As String = ""

        For i = 1 To TempString.Length
            Dim TempNumber As String = CStr(Hex(Asc(Mid(TempString, i, 1))))
            TempReturn &= TempNumber.PadLeft(2, "0")
        Next

        Return TempReturn

    End Function

    ''' <summary>
    ''' Appends a null after every character. Example: "AB" gives "A", null, "B", null.
    ''' StringRemoveNull undoes this by keeping the characters at odd positions 1, 3, 5 and so on.
    ''' </summary>
    Public Function StringAddNull(ByVal TempString As String) As String

        Dim TempReturn As String = ""

        For i = 1 To TempString.Length
            TempReturn &= Mid(TempString, i, 1) & vbNullChar
        Next

        Return TempReturn

    End Function

    Public Function StringRemoveNull(ByVal TempString As String) As String

        Dim TempReturn As String = ""

        For i = 1 To TempString.Length Step 2
            TempReturn &= Mid(TempString, i, 1)
        Next

        Return TempReturn

    End Function

    ''' <summary>
    ''' Sums the byte values modulo 255, so the total stays within 0 to 254 and CByte never
    ''' overflows. Example: a running total of 200 plus a byte of 100 gives 300 mod 255, which is
    ''' 45.
    ''' </summary>
    Public Function GetChecksum(ByRef TempString As String) As Byte

        Dim Total As Integer = 0
        Dim b As Byte() = StringToByteArray(TempString)
        Dim i As Long
        For i = 0 To b.GetUpperBound(0) - 1
            Total = (Total + b(i)) Mod 255
        Next

        GetChecksum = CByte(Total)

    End Function

#End Region

End Class
