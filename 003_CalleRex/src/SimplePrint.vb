' Renders a small line-based markup, whose first line must be <SimplePrintVersion>1, onto a
' bitmap, to a printer or into a print preview control. Each GetPrintout overload splits the text
' into MyText, appends footer lines, resets CurrentLine and then drives PrintPageV1, either
' directly for a bitmap or through the PrintPage event of a PrintDocument. Each line is a
' directive that draws text or rules, changes the font, or moves a vertical cursor; lengths are
' multiplied by 100 and by TextSizeMultiplier. CurrentLine, MyFont, MyFontStyle and
' TextSizeMultiplier are fields, so layout state carries over from one printed page to the next.
' Page geometry comes from MyPageSettings, which LoadSettings fills from a template; without that
' call the PageSettings defaults apply.
Imports System.Drawing.Printing
Imports System.Web
Imports System.Management
Imports DBClasses

Public Class SimplePrint

    ''' <summary>
    ''' Shared with the PrintDocument in the printing overload; LoadSettings sets its printer name
    ''' before reading the resolution, source and size lists, so those lists come from that printer.
    ''' </summary>
    Public MyPrinterSettings As New PrinterSettings
    ''' <summary>
    ''' Margins and paper size here are in hundredths of an inch and define the text area on printed
    ''' and previewed pages.
    ''' </summary>
    Public MyPageSettings As New PageSettings
    ''' <summary>
    ''' Font directives replace this font with a new one instead of changing it.
    ''' </summary>
    Public MyFont As New Font("Arial", 12)
    ''' <summary>
    ''' Holds the bold, underline and italic bits so each style directive can toggle one bit without
    ''' losing the others.
    ''' </summary>
    Public MyFontStyle As FontStyle = FontStyle.Regular
    ''' <summary>
    ''' One directive per entry; set by GetPrintout and consumed by PrintPageV1.
    ''' </summary>
    Private MyText As List(Of String)
    ''' <summary>
    ''' Index of the next line to process; it survives between PrintPage calls, which is how a later
    ''' page resumes where the previous one stopped, so it must be reset to 0 before each new
    ''' printout.
    ''' </summary>
    Private CurrentLine As Integer = 0
    ''' <summary>
    ''' Scale from directive units to drawing units, set by a &lt;Width&gt; line; GetPrintout does
    ''' not reset it, so a value from an earlier printout stays unless the new text has its own
    ''' &lt;Width&gt; line.
    ''' </summary>
    Private TextSizeMultiplier As Single = 1
    ''' <summary>
    ''' Only read in the page-settings branch of PrintPageV1: True uses the margins as they are,
    ''' False subtracts the printer's hard margins.
    ''' </summary>
    Private ThisIsAPreview As Boolean = False


    Sub New()
        ModGeneral.Prg.SetCulture()

    End Sub

    ''' <summary>
    ''' PrintPage handler: each call draws one page, and the overload below sets HasMorePages while
    ''' lines remain.
    ''' </summary>
    Private Sub PrintPageV1(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        With ev.Graphics
            ' Type.GetType returns Nothing for this type name when not running on Mono, so this
            ' branch draws directly on the printer graphics.
            If IsNothing(Type.GetType("Mono.Runtime")) Then
                PrintPageV1(sender, ev.Graphics, ev)
                .Dispose()
            Else
                ' Mono's printer graphics scale text and lines differently, so the page is drawn in
                ' hundredths of an inch on a 300 dpi bitmap (fonts at 100 dpi, scaled by 3), which is
                ' then printed over the whole page. Mono ends the page with these graphics, so they
                ' stay undisposed.
                Dim TempPage As New Bitmap(ev.PageBounds.Width * 3, ev.PageBounds.Height * 3)
                TempPage.SetResolution(100, 100)
                Dim TempGraphics As Graphics = Graphics.FromImage(TempPage)
                TempGraphics.Clear(Color.White)
                TempGraphics.ScaleTransform(3, 3)
                PrintPageV1(sender, TempGraphics, ev)
                TempGraphics.Dispose()
                .DrawImage(TempPage, ev.PageBounds)
                TempPage.Dispose()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Walks MyText from CurrentLine, applying each directive, until the next line of the current
    ''' font would pass the bottom of the text area or the lines run out. A non-null sender selects
    ''' page-settings geometry; a null sender selects TempClipRectangle, as used for the bitmap
    ''' output. ev is only needed to set HasMorePages.
    ''' </summary>
    Private Sub PrintPageV1(ByVal sender As Object, ByVal g As Graphics, Optional ByVal ev As PrintPageEventArgs = Nothing, Optional ByVal TempClipRectangle As Rectangle = Nothing)
        ' Sample text whose measured height serves as the line height for the fit check, line
        ' feeds and vertical centering; it is measured with MyFont, so the height follows the
        ' current font.
        Dim TempText1 As String = "AgjiTÉ"

        'TempClipRectangle for using this print function to draw on custom areas (previews)

        Dim CurrentX, CurrentY, TextWidth, TextHeight As Decimal

        If Not IsNothing(sender) Then
            'printing to printer

            If ThisIsAPreview Then
                CurrentX = MyPageSettings.Margins.Left
                CurrentY = MyPageSettings.Margins.Top
            Else
                ' On a real printer the graphics origin is the corner of the printable area by
                ' default, so the hard margins are subtracted to keep the margins measured from
                ' the paper edge.
                CurrentX = MyPageSettings.Margins.Left - MyPageSettings.HardMarginX
                CurrentY = MyPageSettings.Margins.Top - MyPageSettings.HardMarginY
            End If
            ' Width and height between the margins, in hundredths of an inch; paper 850 wide with
            ' margins of 100 on each side gives 650.
            TextWidth = MyPageSettings.PaperSize.Width - MyPageSettings.Margins.Right - MyPageSettings.Margins.Left
            TextHeight = MyPageSettings.PaperSize.Height - MyPageSettings.Margins.Bottom - MyPageSettings.Margins.Top

        Else
            'used for preview

            CurrentX = TempClipRectangle.Left + 0.25 * g.DpiY
            ' A quarter-inch border on each side, converted to pixels with the graphics DPI; for
            ' an 850-pixel bitmap at 100 dpi, CurrentX is 25 and TextWidth is 800.
            CurrentY = TempClipRectangle.Top + 0.25 * g.DpiY
            TextWidth = TempClipRectangle.Width - 0.5 * g.DpiX
            TextHeight = TempClipRectangle.Height - 0.5 * g.DpiY

            ' A bitmap smaller than the two borders gives a zero-size area instead of negative
            ' sizes.
            If TextWidth < 0 Or TextHeight < 0 Then
                TextWidth = 0
                TextHeight = 0
            End If
        End If

        ' While DrawRect has a nonzero width, drawing directives target the rectangle and its own
        ' cursor DrawRectAtTopLockedY instead of the main flow at CurrentZoneY; <RectangleEnd>
        ' returns to the main flow.
        Dim DrawRect As Rectangle = Nothing
        Dim DrawRectAtTopLockedY As Decimal = 0
        Dim CurrentZoneX, CurrentZoneY As Decimal
        CurrentZoneX = CurrentX
        CurrentZoneY = CurrentY

        ' Horizontal offset added only to <Left> text, until <LeftTabEnd> clears it.
        Dim CurrentLineLeftTab As Decimal = 0

        ' Stops when less than one line height remains; with the bottom at 1000 and a line height
        ' of 20, a cursor at 980 ends the page.
        While CurrentZoneY < CurrentY + TextHeight - g.MeasureString(TempText1, MyFont).Height And CurrentLine < MyText.Count
            Dim TempS As String = MyText(CurrentLine)
            ' Each directive is recognised by a case-insensitive prefix and tested by its own If,
            ' so a line that matches none, such as the version header, draws nothing.
            If TempS.ToLower.StartsWith("<width>") Then
                Dim TempS1 As String = TempS.Substring("<Width>".Length)
                Dim TempDec As Decimal = Val(TempS1)
                ' Declares the nominal area width in inches; with a text area of 650 and <Width>8
                ' the multiplier becomes 650 / 800 = 0.8125. Zero or unparsable values keep the
                ' previous multiplier.
                If TempDec <> 0 Then TextSizeMultiplier = TextWidth / (TempDec * 100)
            End If

            If TempS.ToLower.StartsWith("<Font.Name>".ToLower) Then
                Dim TempS1 As String = TempS.Substring("<Font.Name>".Length)
                If TempS1 <> "" Then
                    MyFont = New Font(TempS1, MyFont.SizeInPoints)
                End If
            End If

            If TempS.ToLower.StartsWith("<Font.Size>".ToLower) Then
                Dim TempS1 As String = TempS.Substring("<Font.Size>".Length)
                If TempS1 <> "" Then
                    ' The size is scaled by the multiplier in force at this line, so <Width> must
                    ' come first to affect it; <Font.Size>10 at 0.8125 gives 8.125 points.
                    MyFont = New Font(MyFont.Name, CSng(Val(TempS1) * TextSizeMultiplier))
                End If
            End If

            If TempS.ToLower.StartsWith("<Font.Bold>".ToLower) Then
                Dim TempS1 As String = TempS.Substring("<Font.Bold>".Length)
                If TempS1 <> "" Then
                    ' "+" turns the style on; any other non-empty value turns it off.
                    If TempS1 = "+" Then
                        MyFontStyle = MyFontStyle Or FontStyle.Bold
                    Else
                        MyFontStyle = MyFontStyle And (Not FontStyle.Bold)
                    End If
                    MyFont = New Font(MyFont.Name, MyFont.SizeInPoints, MyFontStyle)
                End If
            End If

            If TempS.ToLower.StartsWith("<Font.Underline>".ToLower) Then
                Dim TempS1 As String = TempS.Substring("<Font.Underline>".Length)
                If TempS1 <> "" Then
                    If TempS1 = "+" Then
                        MyFontStyle = MyFontStyle Or FontStyle.Underline
                    Else
                        MyFontStyle = MyFontStyle And (Not FontStyle.Underline)
                    End If
                    MyFont = New Font(MyFont.Name, MyFont.SizeInPoints, MyFontStyle)
                End If
            End If

            If TempS.ToLower.StartsWith("<Font.Italic>".ToLower) Then
                Dim TempS1 As String = TempS.Substring("<Font.Italic>".Length)
                If TempS1 <> "" Then
                    If TempS1 = "+" Then
                        MyFontStyle = MyFontStyle Or FontStyle.Italic
                    Else
                        MyFontStyle = MyFontStyle And (Not FontStyle.Italic)
                    End If
                    MyFont = New Font(MyFont.Name, MyFont.SizeInPoints, MyFontStyle)
                End If
            End If

            If TempS.ToLower.StartsWith("<Left>".ToLower) Then
                Dim TempS1 As String = TempS.Substring("<Left>".Length)
                If TempS1 <> "" Then
                    ' A zero-width DrawRect means the main flow is active.
                    If DrawRect.Width = 0 Then
                        g.DrawString(TempS1, MyFont, Brushes.Black, CurrentX + CurrentLineLeftTab, CurrentZoneY)
                    Else
                        ' Inside a rectangle the text starts at its left edge plus the tab, at the
                        ' rectangle's own cursor.
                        g.DrawString(TempS1, MyFont, Brushes.Black, DrawRect.Left + CurrentLineLeftTab, DrawRectAtTopLockedY)
                    End If
                End If
            End If

            If TempS.ToLower.StartsWith("<Center>".ToLower) Then
                Dim TempS1 As String = TempS.Substring("<Center>".Length)
                If TempS1 <> "" Then
                    Dim SF As StringFormat = New StringFormat
                    ' Centered across the full text width in the main flow, or across the
                    ' rectangle's width inside one.
                    SF.Alignment = StringAlignment.Center
                    If DrawRect.Width = 0 Then
                        g.DrawString(TempS1, MyFont, Brushes.Black, New Rectangle(CurrentX, CurrentZoneY, TextWidth, CurrentZoneY), SF)
                    Else
                        g.DrawString(TempS1, MyFont, Brushes.Black, New Rectangle(DrawRect.Left, DrawRectAtTopLockedY, DrawRect.Width, DrawRectAtTopLockedY), SF)
                    End If
                End If
            End If

            If TempS.ToLower.StartsWith("<Right>".ToLower) Then
                Dim TempS1 As String = TempS.Substring("<Right>".Length)
                If TempS1 <> "" Then
                    Dim TempF As StringFormat = New StringFormat
                    ' Far alignment at a point makes the text end at that point, here the right
                    ' edge of the text area or of the rectangle.
                    TempF.Alignment = StringAlignment.Far
                    Dim TempX As Single = CurrentX + TextWidth
                    If DrawRect.Width = 0 Then
                        g.DrawString(TempS1, MyFont, Brushes.Black, TempX, CurrentZoneY, TempF)
                    Else
                        g.DrawString(TempS1, MyFont, Brushes.Black, DrawRect.Right, DrawRectAtTopLockedY, TempF)
                    End If
                End If
            End If

            If TempS.ToLower.StartsWith("<LeftTab>".ToLower) Then
                ' The multiplier is applied once. With <LeftTab>1 and a multiplier of 2, this
                ' gives 200.
                Dim TempCurrentLineLeftTab As Decimal = Val(TempS.Substring("<LeftTab>".Length)) * 100 * TextSizeMultiplier
                CurrentLineLeftTab = CSng(TempCurrentLineLeftTab)
            End If
            If TempS.ToLower = "<LeftTabEnd>".ToLower Then
                CurrentLineLeftTab = 0
            End If
            ' Moves the rectangle's cursor so one line of the current font is vertically centered;
            ' for a rectangle at 300 with height 100 and a line height of 20, the cursor becomes
            ' 350 - 10 = 340. Outside a rectangle it does nothing.
            If TempS.ToLower = "<MiddleRectangle>".ToLower Then
                If DrawRect.Width > 0 Then
                    Dim TempY As Double = DrawRect.Top + DrawRect.Height / 2
                    Dim TempSF As SizeF = g.MeasureString(TempText1, MyFont)
                    DrawRectAtTopLockedY = TempY - TempSF.Height / 2
                End If
            End If

            ' Horizontal rule starting at the left edge; <LineLeft>2 at multiplier 1 draws 200
            ' units.
            If TempS.ToLower.StartsWith("<LineLeft>".ToLower) Then
                Dim TempS1 As String = TempS.Substring("<LineLeft>".Length)
                If TempS1 <> "" Then
                    Dim TempD As Decimal = Val(TempS1) * 100 * TextSizeMultiplier
                    If TempD <> 0 Then
                        If DrawRect.Width = 0 Then
                            g.DrawLine(Pens.Black, CurrentX, CurrentZoneY, CurrentX + TempD, CurrentZoneY)
                        Else
                            g.DrawLine(Pens.Black, DrawRect.Left, DrawRectAtTopLockedY, DrawRect.Left + TempD, DrawRectAtTopLockedY)
                        End If
                    End If
                End If
            End If

            ' Same rule measured back from the right edge, so it ends at CurrentX + TextWidth or
            ' at the rectangle's right side.
            If TempS.ToLower.StartsWith("<LineRight>".ToLower) Then
                Dim TempS1 As String = TempS.Substring("<LineRight>".Length)
                If TempS1 <> "" Then
                    Dim TempD As Decimal = Val(TempS1) * 100 * TextSizeMultiplier
                    If TempD <> 0 Then
                        Dim TempTextWidth As Single
                        TempTextWidth = CurrentX + TextWidth
                        If DrawRect.Width = 0 Then
                            g.DrawLine(Pens.Black, TempTextWidth - TempD, CurrentZoneY, TempTextWidth, CurrentZoneY)
                        Else
                            g.DrawLine(Pens.Black, DrawRect.Right - TempD, DrawRectAtTopLockedY, DrawRect.Right, DrawRectAtTopLockedY)
                        End If
                    End If
                End If
            End If

            ' Any line starting with "<>" is a line feed of one current-font line height, applied
            ' to whichever cursor is active.
            If TempS.ToLower.StartsWith("<>") Then
                If DrawRect.Width = 0 Then
                    CurrentZoneY = CurrentZoneY + g.MeasureString(TempText1, MyFont).Height
                Else
                    DrawRectAtTopLockedY = DrawRectAtTopLockedY + g.MeasureString(TempText1, MyFont).Height
                End If
            End If

            If TempS.ToLower.StartsWith("<Down>".ToLower) Then
                ' As with LeftTab, the multiplier is applied once. With <Down>0.5 and a
                ' multiplier of 2, the flow moves 100 units.
                Dim TempDZ As Decimal = Val(TempS.Substring("<Down>".Length)) * 100 * TextSizeMultiplier
                If DrawRect.Width = 0 Then
                    CurrentZoneY = CSng(CurrentZoneY) + CSng(TempDZ)
                Else
                    DrawRectAtTopLockedY = CSng(DrawRectAtTopLockedY) + CSng(TempDZ)
                End If
            End If

            ' Full-width rule at the active cursor.
            If TempS.ToLower = "<Line>".ToLower Then
                If DrawRect.Width = 0 Then
                    g.DrawLine(Pens.Black, CurrentX, CurrentZoneY, TextWidth + CurrentX, CurrentZoneY)
                Else
                    g.DrawLine(Pens.Black, DrawRect.Left, DrawRectAtTopLockedY, DrawRect.Right, DrawRectAtTopLockedY)
                End If
            End If


            ' Leaves rectangle mode; the main cursor is where it was before the rectangle, since
            ' rectangle drawing only moved DrawRectAtTopLockedY.
            If TempS.ToLower.StartsWith("<RectangleEnd>".ToLower) Then
                DrawRect = New Rectangle(0, 0, 0, 0)
            End If
            ' Expects five comma-separated fields: pen width, x, y, width, height. Position is
            ' relative to the text area's top-left (CurrentY, not the current flow), scaled by 100
            ' and the multiplier. A pen width of zero or less sets the rectangle without drawing a
            ' border.
            If TempS.ToLower.StartsWith("<RectangleLeft>".ToLower) Then
                Dim TempS1 As String = TempS.Substring("<RectangleLeft>".Length)
                If TempS1 <> "" Then
                    Dim SplitS As String() = TempS1.Split(",")
                    DrawRect = New Rectangle(CurrentX + CDbl(Val(SplitS(1))) * 100 * TextSizeMultiplier, CurrentY + Val(SplitS(2)) * 100 * TextSizeMultiplier, Val(SplitS(3)) * 100 * TextSizeMultiplier, Val(SplitS(4)) * 100 * TextSizeMultiplier)
                    If CDbl(SplitS(0)) > 0 Then
                        Using TempPen As New Pen(Brushes.Black, Val(SplitS(0)))
                            g.DrawRectangle(TempPen, DrawRect)
                        End Using
                    End If
                    ' The rectangle's cursor starts at its top edge.
                    DrawRectAtTopLockedY = CurrentY + Val(SplitS(2)) * 100 * TextSizeMultiplier
                End If
            End If
            ' Same fields, but x is the distance from the text area's right edge to the
            ' rectangle's right side; with CurrentX 100, TextWidth 650, x 1 and width 2 at
            ' multiplier 1, the left edge is 100 + 650 - 100 - 200 = 450.
            If TempS.ToLower.StartsWith("<RectangleRight>".ToLower) Then
                Dim TempS1 As String = TempS.Substring("<RectangleRight>".Length)
                If TempS1 <> "" Then
                    Dim SplitS As String() = TempS1.Split(",")
                    DrawRect = New Rectangle(CurrentX + TextWidth - CDbl(Val(SplitS(1))) * 100 * TextSizeMultiplier - Val(SplitS(3)) * 100 * TextSizeMultiplier, CurrentY + Val(SplitS(2)) * 100 * TextSizeMultiplier, Val(SplitS(3)) * 100 * TextSizeMultiplier, Val(SplitS(4)) * 100 * TextSizeMultiplier)
                    If CDbl(SplitS(0)) > 0 Then
                        Using TempPen As New Pen(Brushes.Black, Val(SplitS(0)))
                            g.DrawRectangle(TempPen, DrawRect)
                        End Using
                    End If
                    DrawRectAtTopLockedY = CurrentY + Val(SplitS(2)) * 100 * TextSizeMultiplier
                End If
            End If

            ' Advances for every processed line, including those that drew nothing.
            CurrentLine += 1
        End While

        ' Once the page is full, blank and "<>" lines are skipped so trailing spacing does not
        ' start an empty page; HasMorePages is set only when event args exist and real lines
        ' remain.
        If CurrentLine < MyText.Count - 1 Then
            Do While MyText(CurrentLine) = "<>" Or MyText(CurrentLine) = ""
                CurrentLine += 1
            Loop
            If CurrentLine < MyText.Count Then
                If Not IsNothing(ev) Then
                    ev.HasMorePages = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies printer name, margins and index-based choices from the template into the settings
    ''' objects used by later printouts.
    ''' </summary>
    Public Sub LoadSettings(ByRef TempTemplate As InvoiceTemplateClass)
        MyPrinterSettings.PrinterName = TempTemplate.DefaultPrinter

        MyPageSettings.PrinterSettings = MyPrinterSettings

        ' Template margins are multiplied by 100 to give the hundredths of an inch that Margins
        ' uses, so 1 becomes 100.
        MyPageSettings.Margins.Top = CInt(TempTemplate.PageSetup.MarginTop * 100)
        MyPageSettings.Margins.Bottom = CInt(TempTemplate.PageSetup.MarginBottom * 100)
        MyPageSettings.Margins.Left = CInt(TempTemplate.PageSetup.MarginLeft * 100)
        MyPageSettings.Margins.Right = CInt(TempTemplate.PageSetup.MarginRight * 100)

        ' A negative index keeps the printer's default; an index past the end of the printer's
        ' list is logged and also keeps the default. Source and size below follow the same
        ' pattern.
        If TempTemplate.PageSetup.ResolutionIDX > -1 And MyPrinterSettings.PrinterResolutions.Count > 0 Then
            If TempTemplate.PageSetup.ResolutionIDX <= MyPrinterSettings.PrinterResolutions.Count - 1 Then
                MyPageSettings.PrinterResolution = MyPrinterSettings.PrinterResolutions(TempTemplate.PageSetup.ResolutionIDX)
            Else
                ModGeneral.Prg.ErrorManager.AddError("SimplePrint->LoadSettings: Printer resolution index not found.")
            End If
        End If
        If TempTemplate.PageSetup.Source > -1 And MyPrinterSettings.PaperSources.Count > 0 Then
            If TempTemplate.PageSetup.Source <= MyPrinterSettings.PaperSources.Count - 1 Then
                MyPageSettings.PaperSource = MyPrinterSettings.PaperSources(TempTemplate.PageSetup.Source)
            Else
                ModGeneral.Prg.ErrorManager.AddError("SimplePrint->LoadSettings: Paper source index not found.")
            End If
        End If
        If TempTemplate.PageSetup.PageFormat > -1 And MyPrinterSettings.PaperSizes.Count > 0 Then
            If TempTemplate.PageSetup.PageFormat <= MyPrinterSettings.PaperSizes.Count - 1 Then
                MyPageSettings.PaperSize = MyPrinterSettings.PaperSizes(TempTemplate.PageSetup.PageFormat)
            Else
                ModGeneral.Prg.ErrorManager.AddError("SimplePrint->LoadSettings: Paper size index not found.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Bitmap overload: renders only the first page, sized by the bitmap and its DPI, with no
    ''' printer involved.
    ''' </summary>
    Public Sub GetPrintout(ByVal TempText As String, ByRef TempPicture As Bitmap, Optional ByVal TempReplaceBRsWithCRLFs As Boolean = False)
        ' CRLF and LF (a Mono text box's line end) are folded to CR before splitting on CR, so each makes one line.
        TempText = TempText.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr)

        Dim TempList As List(Of String) = ModGeneral.General.ArrayStringToList(TempText.Split(vbCr.ToCharArray))
        ' Footer after the user text: a line feed, a 9-point size, a centered line and another
        ' line feed.
        TempList.Add("<>")
        TempList.Add("<Font.Size>9")
        TempList.Add("<Center>Powered by Peltavo.com")
        TempList.Add("<>")

        MyText = New List(Of String)
        ' With the flag set, each "<br>" becomes a CRLF inside one directive, so DrawString breaks
        ' that text over several lines without moving the cursor.
        If TempReplaceBRsWithCRLFs Then
            For Each TempS As String In TempList
                MyText.Add(TempS.Replace("<br>", vbCrLf))
            Next
        Else
            MyText = TempList
        End If

        If MyText.Count > 0 Then
            ' The first line must be the version header; any other first line is logged and
            ' nothing is drawn.
            If MyText(0).ToLower.StartsWith("<simpleprintversion>") Then
                Dim TempD As Integer = 0
                TempD = Val(MyText(0).Substring("<SimplePrintVersion>".Length))
                Select Case TempD
                    Case 1
                        CurrentLine = 0
                        ' The null sender below selects the clip-rectangle geometry, so this flag
                        ' is not read on this path.
                        ThisIsAPreview = True
                        Dim g As Graphics = Graphics.FromImage(TempPicture)
                        g.Clear(Color.White)
                        ' The whole bitmap is the clip rectangle; without event args no further
                        ' page is requested.
                        PrintPageV1(Nothing, g, Nothing, New Rectangle(0, 0, TempPicture.Width, TempPicture.Height))
                        g.Dispose()
                    Case Else
                        ModGeneral.Prg.ErrorManager.AddError("SimplePrint->GetPrintout: Unsupported version: " & TempD.ToString)
                End Select
            Else
                ModGeneral.Prg.ErrorManager.AddError("SimplePrint->GetPrintout: Unsupported print format: " & MyText(0))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Printer or preview overload: with no control it prints at once; with a control it hands over
    ''' the document, which then renders pages through PrintPageV1.
    ''' </summary>
    Public Sub GetPrintout(ByVal TempText As String, Optional ByRef TempPreviewControl As PrintPreviewControl = Nothing, Optional ByVal TempReplaceBRsWithCRLFs As Boolean = False)
        TempText = TempText.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr)

        Dim TempList As List(Of String) = ModGeneral.General.ArrayStringToList(TempText.Split(vbCr.ToCharArray))
        TempList.Add("<>")
        TempList.Add("<Font.Size>9")
        TempList.Add("<Center>Powered by Peltavo.com")
        TempList.Add("<>")

        MyText = New List(Of String)
        If TempReplaceBRsWithCRLFs Then
            For Each TempS As String In TempList
                MyText.Add(TempS.Replace("<br>", vbCrLf))
            Next
        Else
            MyText = TempList
        End If

        If MyText.Count > 0 Then
            If MyText(0).ToLower.StartsWith("<simpleprintversion>") Then
                Dim TempD As Integer = 0
                TempD = Val(MyText(0).Substring("<SimplePrintVersion>".Length))
                Select Case TempD
                    Case 1
                        ' The first PrintPage call starts at the header line, which matches no
                        ' directive and is passed over.
                        CurrentLine = 0
                        If IsNothing(TempPreviewControl) Then
                            ThisIsAPreview = False
                            Dim MyPrintDocument As New PrintDocument
                            MyPrintDocument.PrinterSettings = MyPrinterSettings
                            MyPrintDocument.DefaultPageSettings = MyPageSettings
                            ' PrintDocument keeps raising PrintPage as long as the handler sets
                            ' HasMorePages.
                            AddHandler MyPrintDocument.PrintPage, AddressOf PrintPageV1
                            ' Any exception from printing is logged instead of reaching the
                            ' caller.
                            Try
                                MyPrintDocument.Print()
                            Catch ex As Exception
                                ModGeneral.Prg.ErrorManager.AddError("SimplePrint->GetPrintout: " & vbCrLf & ex.Message)
                            End Try
                        Else
                            ' Preview pages start at the paper corner, so the margins are used
                            ' without hard-margin correction.
                            ThisIsAPreview = True
                            Dim MyPrintPreviewDocument As New PrintDocument
                            MyPrintPreviewDocument.PrinterSettings = MyPrinterSettings
                            MyPrintPreviewDocument.DefaultPageSettings = MyPageSettings
                            AddHandler MyPrintPreviewDocument.PrintPage, AddressOf PrintPageV1
                            TempPreviewControl.UseAntiAlias = True
                            TempPreviewControl.Document = MyPrintPreviewDocument
                        End If

                    Case Else
                        ModGeneral.Prg.ErrorManager.AddError("SimplePrint->GetPrintout: Unsupported version: " & TempD.ToString)
                End Select
            Else
                ModGeneral.Prg.ErrorManager.AddError("SimplePrint->GetPrintout: Unsupported print format: " & MyText(0))
            End If
        End If
    End Sub

End Class
