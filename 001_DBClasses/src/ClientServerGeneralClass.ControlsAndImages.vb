Option Explicit On

#Region "Imports"

Imports System.IO
Imports System.IO.Compression
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Math
Imports System.Net.Mail
Imports System.Management

#End Region

Partial Public Class ClientServerGeneralClass

#Region "Classees - Fields - Properties"

#End Region

#Region "SubsAndFunctions"

#Region "Convertions"

#End Region

#Region "Numbers"

#End Region

#Region "Dates"

#End Region

#Region "Strings"

#End Region

#Region "Objects"
    'This Sub will search in all controls objects for any object that is contained in tempform
    'it will also looks into the Groupbox Or SplitContainer childs, so any object can be found
    Public Sub ObjectGetAllControls(ByVal TempForm As Object, ByRef TempList As Collection)
        If IsNothing(TempList) Then TempList = New Collection
        For Each c As Object In TempForm.Controls
            ' Keys are control names, and Collection keys ignore case. A second control with
            ' the same name is skipped, and its children are not walked.
            If TempList.Contains(CStr(c.Name)) = False Then
                TempList.Add(c, CStr(c.Name))
                '############### Special Cases
                'Split Continer Case
                If c.GetType.ToString = "System.Windows.Forms.SplitContainer" Then
                    ' The panels also come up again through c.Controls. The name check keeps
                    ' their children from being added twice.
                    GetControls(c.Panel1.Controls, TempList)
                    GetControls(c.Panel2.Controls, TempList)
                End If
                '############### Special cases end
                Try
                    If c.Controls.Count > 0 Then
                        GetControls(c.Controls, TempList)
                    End If
                Catch ex As Exception
                    ShowError("GeneralClass->ObjectGetAllControls (c): Error: " & ex.Message)
                End Try

            End If
        Next
    End Sub

    'used when passing object
    Private Sub GetControls(ByRef TempObject As Object, ByRef TempList As List(Of Object))
        'Object
        For Each c As Object In TempObject
            ' This list compares references, not names, so controls that share a name are all
            ' kept.
            If TempList.Contains(c) = False Then
                TempList.Add(c)

                '############### Special Cases
                'Split Continer Case
                If c.GetType.ToString = "System.Windows.Forms.SplitContainer" Then
                    GetControls(c.Panel1.Controls, TempList)
                    GetControls(c.Panel2.Controls, TempList)
                End If
                '############### Special cases end

                Try
                    If c.Controls.Count > 0 Then
                        GetControls(c.Controls, TempList)
                    End If
                Catch ex As Exception
                    ShowError("GeneralClass->GetControls (a): Error: " & ex.Message)
                End Try

            End If
        Next
    End Sub
    'used when passing collection
    Private Sub GetControls(ByRef TempObject As Object, ByRef TempList As Microsoft.VisualBasic.Collection)
        'Object
        For Each c As Object In TempObject
            If TempList.Contains(CStr(c.Name)) = False Then
                TempList.Add(c, CStr(c.Name))

                '############### Special Cases
                'Split Continer Case
                If c.GetType.ToString = "System.Windows.Forms.SplitContainer" Then
                    GetControls(c.Panel1.Controls, TempList)
                    GetControls(c.Panel2.Controls, TempList)
                End If
                '############### Special cases end

                Try
                    If c.Controls.Count > 0 Then
                        GetControls(c.Controls, TempList)
                    End If
                Catch ex As Exception
                    ShowError("GeneralClass->GetControls (b): Error: " & ex.Message)
                End Try
            End If
        Next
    End Sub

    'used while input parameter is tempparent
    Public Function GetFormControl(ByRef TempForm As Object, ByVal TempControlName As String) As Object

        Dim TempReturnedValue As Object = Nothing

        Dim TempList As New Collection
        Me.ObjectGetAllControls(TempForm, TempList)

        ' The whole tree is walked again on every call. The lookup ignores case, and the first
        ' control found with that name wins.
        If TempList.Contains(TempControlName) = True Then
            TempReturnedValue = TempList(TempControlName)
        End If

        Return TempReturnedValue
    End Function

    Public Function GetControlByName(ByRef TempParent As Object, ByVal TempControlName As String) As Object
        Dim TempReturnedValue As Object = Nothing

        ' Only direct children are searched, not nested ones. If several children match, the
        ' last one wins.
        For Each TempControl In TempParent.Controls
            If TempControl.Name = TempControlName Then
                TempReturnedValue = TempControl
            End If
        Next

        Return TempReturnedValue
    End Function

    ''' <summary>
    ''' Automatically Fills Text controls using a TempDataObject based the tag property
    ''' </summary>
    ''' <param name="TempControl">Parent control that contains all the controls to iterate</param>
    ''' <param name="TempDataObject">Data object to read from</param>
    ''' <remarks></remarks>
    Public Sub FillTextControlsWithDataByTag(ByRef TempControl As Object, ByVal TempDataObject As Object)
        Dim TempControlList As New List(Of Object)
        ObjectGetAllControls(TempControl, TempControlList)

        Dim TempPropertyName As String
        Dim TempPropertyValue As Object
        For Each TempChildControl As Object In TempControlList
            TempPropertyName = ""
            TempPropertyName = CStr(GetPropertyValue(TempChildControl, "Tag", False, False))

            ' The Tag holds the name of the property to read. Controls with an empty Tag are
            ' left alone.
            If TempPropertyName <> "" Then
                TempPropertyValue = Nothing
                TempPropertyValue = GetPropertyValue(TempDataObject, TempPropertyName, False, False)

                ' A Nothing value leaves the control's current text as it is. Other values are
                ' converted late-bound when assigned to Text.
                If Not IsNothing(TempPropertyValue) Then
                    TempChildControl.Text = TempPropertyValue
                End If
            End If
        Next
    End Sub

    'used to convert a binary string to an image
    Public Function GetImageFromString(ByRef TempString As String) As Image
        Dim TempReturnImage As Image = Nothing
        Dim TempImage As Image = Nothing

        ' An empty string returns Nothing. A Nothing string throws on Length.
        If TempString.Length > 0 Then
            Dim TempPicturePath As String = ""
            TempPicturePath = GetTempFileName()
            SaveBinaryFile(TempPicturePath, TempString, False)
            ' A Bitmap loaded from a file keeps that file locked until it is disposed, so the
            ' pixels are copied into a second Bitmap and the first is disposed before the temp
            ' file is deleted.
            TempImage = New Bitmap(TempPicturePath)
            TempReturnImage = New Bitmap(TempImage)
            TempImage.Dispose()
            TempImage = Nothing
            System.IO.File.Delete(TempPicturePath)
        End If

        Return TempReturnImage
    End Function

#Region "Drawing"

    'This Function is used to create a thumbnail for a specific Image
    'The Returned thumbnail will be sized based on the TempMaxWidth and TempMaxHeight
    'The ReturnedThumbnail will keep the same Width|Height ratio of the original image
    Public Function GetThumbnail(ByRef TempImage As Image, ByVal TempMaxWidth As Integer, ByVal TempMaxHeight As Integer) As Image
        Dim TempThumbnail As Image = Nothing
        Dim TempWidth As Integer
        Dim TempHeight As Integer
        If Not IsNothing(TempImage) Then
            Dim g As Graphics
            ' Example: 800x600 gives a ratio of 1.333, which becomes 200x150 for a 200x200
            ' limit. A 600x800 image gives 150x200. A square image takes the Else branch. Only
            ' one limit is applied: wide images use TempMaxWidth, all others use
            ' TempMaxHeight, and the other side follows the ratio.
            Dim TempRatio As Decimal = CDec(TempImage.Width / TempImage.Height)
            TempWidth = 0
            TempHeight = 0
            If TempRatio > CDec(1) Then 'Width bigger than height
                TempWidth = TempMaxWidth
                TempHeight = CInt(CDec(TempMaxWidth * 1) / TempRatio)
            Else 'height bgger than width
                TempHeight = TempMaxHeight
                TempWidth = CInt(CDec(TempMaxHeight) * TempRatio)
            End If
            TempThumbnail = New Bitmap(TempWidth, TempHeight)
            g = Graphics.FromImage(TempThumbnail)
            GraphicsSetHighQuality(g)
            g.DrawImage(TempImage, 0, 0, TempWidth, TempHeight)
            g.Dispose()
        End If
        Return TempThumbnail
    End Function

    Public Sub SaveThumbnailJpg(ByRef TempImage As Image, ByVal TempSize As Size, ByVal TempFileName As String, ByVal TempQuality As Integer)
        Dim TempThumbnail As Image = Me.GetThumbnail(TempImage, TempSize.Width, TempSize.Height)
        Me.SaveJPG(TempThumbnail, TempFileName, TempQuality)
        TempThumbnail.Dispose()
    End Sub
    'Creates a transperent image with a rectangle in it with tempcolor
    Public Function FillRectangle(ByVal TempColor As Color, ByVal TempRectangle As Rectangle) As Image
        Dim TempImage As New Bitmap(TempRectangle.Width, TempRectangle.Height)
        Dim TempGrpahics As Graphics = Graphics.FromImage(TempImage)
        ' The rectangle is drawn at its own X and Y inside a bitmap only Width x Height in
        ' size. It fills the whole bitmap only when its origin is 0,0; the rest stays
        ' transparent.
        TempGrpahics.FillRectangle(New SolidBrush(TempColor), TempRectangle)
        TempGrpahics.Dispose()
        Return TempImage
    End Function

    'Sets the Quality of the graphics to best before drawing an image
    Public Sub GraphicsSetHighQuality(ByRef g As Graphics)
        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
    End Sub

#Region "Drawing Conventions"
    'Converter which converts a color to its String representive
    'The default format is ARGB but you can pass a custom order to save
    'Use A for Alfa - R for Red - G for green B for Blue
    Public Function GetColorString(ByRef TempColor As Color, Optional ByVal TempFormat As String = "A,R,G,B") As Object
        ' The format is lowercased and every a, r, g and b in it is replaced, including
        ' letters in any custom text. The digits put in contain no letters, so later
        ' replacements don't touch them. Example: A255 R10 G20 B30 gives "255,10,20,30".
        Dim TempReturnedValue As String = TempFormat.ToLower
        TempReturnedValue = Replace(TempReturnedValue, "a", TempColor.A.ToString)
        TempReturnedValue = Replace(TempReturnedValue, "r", TempColor.R.ToString)
        TempReturnedValue = Replace(TempReturnedValue, "g", TempColor.G.ToString)
        TempReturnedValue = Replace(TempReturnedValue, "b", TempColor.B.ToString)

        Return TempReturnedValue
    End Function

    'converts a String Color in "A,R,G,B" Format to a Color Object
    'Use A for Alfa - R for Red - G for green B for Blue
    Public Function GetColorFromString(ByVal TempColor As String) As Color
        ' The sections are always read as A,R,G,B, so only the default GetColorString format
        ' converts back. A value outside 0 to 255 makes FromArgb throw, and non-numeric text
        ' makes CInt throw.
        Dim TempReturnColor As Color = Color.FromArgb(CInt(GetStringSection(TempColor, ",", 1)), CInt(GetStringSection(TempColor, ",", 2)), CInt(GetStringSection(TempColor, ",", 3)), CInt(GetStringSection(TempColor, ",", 4)))
        Return TempReturnColor
    End Function

#End Region

#Region "Draw Text"

    'This Function is used to draw text on the corners of the image 
    'Its used to draw the copy right text or the image dimensions
    Public Sub DrawTextOnImage(ByRef TempImage As Image, ByVal TempText As String, ByVal TempAngle As Decimal, ByVal TempFont As Font, ByVal TempColor As Color, ByVal TempPosition As Point, ByVal TempStartFromBottomRight As Boolean)
        Dim TempGraphics As Graphics = Graphics.FromImage(TempImage)
        Dim TempBrush As New SolidBrush(TempColor)
        TempGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        Dim TempMatrix As New Drawing2D.Matrix
        TempMatrix.RotateAt(Convert.ToSingle(TempAngle * -1), TempPosition)
        TempGraphics.Transform = TempMatrix
        TempGraphics.DrawString(TempText, TempFont, TempBrush, TempPosition)
        ' Rotating the same matrix back by the opposite angle undoes the turn for any later
        ' drawing on this Graphics.
        TempMatrix.RotateAt(Convert.ToSingle(TempAngle), TempPosition)
        TempGraphics.Transform = TempMatrix
    End Sub

    Public Sub DrawTextOnImageBottomRight(ByRef TempImage As Image, ByVal TempText As String, ByVal TempVertical As Boolean, ByVal TempFont As Font, ByVal TempColor As Color, ByVal TempPosition As Point, ByVal TempBackgroundColor As Color)
        Dim TempGraphics As Graphics = Graphics.FromImage(TempImage)
        TempGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        Dim TempBrush As New SolidBrush(TempColor)

        Dim TempMatrix As Drawing2D.Matrix

        Dim TempAngle As Decimal = 0
        Dim TempSize As New SizeF
        TempSize = TempGraphics.MeasureString(TempText, TempFont)
        Dim TempRectangle As New Rectangle


        ' TempPosition is an offset measured from the bottom-right corner. Vertical text is
        ' turned 90 degrees counterclockwise about its point, so it runs upward and takes the
        ' text height as its width. That is why X subtracts TempSize.Height and Y is left at
        ' the bottom edge.
        If TempVertical = True Then 'vertical text
            TempAngle = 90
            TempPosition.X = CInt(TempImage.Width - TempPosition.X - TempSize.Height)
            TempPosition.Y = TempImage.Height - TempPosition.Y
        Else 'horizontal text
            ' Horizontal example: an 800x600 image, offset 10,10 and text measuring 100x20
            ' give 690,570, so the text ends at 790,590.
            TempPosition.X = CInt(TempImage.Width - TempPosition.X - TempSize.Width)
            TempPosition.Y = CInt(TempImage.Height - TempPosition.Y - TempSize.Height)
        End If

        TempRectangle.X = TempPosition.X
        TempRectangle.Y = TempPosition.Y
        TempRectangle.Width = CInt(TempSize.Width)
        TempRectangle.Height = CInt(TempSize.Height)

        TempMatrix = New Drawing2D.Matrix
        ' The angle is negated because a positive GDI+ angle turns clockwise with Y pointing
        ' down. Negating it makes a positive TempAngle turn the text counterclockwise.
        TempMatrix.RotateAt(Convert.ToSingle(TempAngle * -1), TempPosition)
        TempGraphics.Transform = TempMatrix
        Dim TempBackgroundBrush As New SolidBrush(TempBackgroundColor)

        ' The transform is already set, so the background rectangle is rotated with the text
        ' and stays under it.
        TempGraphics.FillRectangle(TempBackgroundBrush, TempRectangle)

        TempGraphics.DrawString(TempText, TempFont, TempBrush, TempPosition)
        TempMatrix.RotateAt(Convert.ToSingle(TempAngle), TempPosition)
        TempGraphics.Transform = TempMatrix
    End Sub

#End Region

#End Region

#Region "Tools"

#Region "Grid"


    ''' <summary>
    '''This Function is used to add column to Grid Combo Box
    '''Grid Combo Boxes are the same as Click once combo, but it looks like the grid cell
    ''' </summary>
    ''' <param name="TempGrid">the grid at which the combo will be added</param>
    ''' <param name="TempCol">the column at which the cell will be added</param>
    ''' <param name="TempRow">the row at which the cell will be added</param>
    ''' <param name="TempItemToAdd">the item which will be added to the combobox</param>
    ''' <remarks></remarks>
    Public Sub GridComboCellAddItem(ByRef TempGrid As Object, ByVal TempCol As Integer, ByVal TempRow As Integer, ByVal TempItemToAdd As List(Of String))
        ' Only the first entry of TempItemToAdd is passed on, and an empty list throws. The
        ' column index is turned into its name for the overload.
        GridComboCellAddItem(TempGrid, TempGrid.Columns(TempCol).Name, TempRow, TempItemToAdd(0))
    End Sub

#End Region


#End Region

#End Region

#End Region

#Region "Classes"

#End Region

End Class
