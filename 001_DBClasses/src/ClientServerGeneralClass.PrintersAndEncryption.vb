Imports System.Net.Mail
Imports System.IO
Imports System.Data.SqlClient
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Partial Public Class ClientServerGeneralClass
  
    '''<summary>
    ''' This is an usefull method for internal usage.
    ''' </summary>
    Private Sub ProcessConditionEquals(ByRef TempObjectsToProcess As Object, _
                                       ByVal TempCondition As String, _
                                       ByRef TempReturn As List(Of Object), _
                                       Optional ByVal TempObjectListName As String = "", _
                                       Optional ByVal TempObjectListItemName As String = "", _
                                       Optional ByVal TempObjectPropertyName As String = "")
        ' Splits a condition of the form "Name = Value" and adds to TempReturn every object whose
        ' value matches. The value is read from the object itself, or from an item of a list
        ' member on it. Objects already in TempReturn are never added twice, so calls for several
        ' conditions can collect into one shared list. Example: "City = Rome" gives the property
        ' name "City" and the value "Rome".
        Dim TempObject As Object

        Dim TempPropertyName As String = ""
        Dim TempPropertyValue As Object = Nothing
        Dim TempRefPropertyValue As Object

        Dim TempListObjectName As String
        Dim TempListObjectProperty As String
        Dim TempListIndex As Integer
        Dim TempListObject As Object
        Dim TempListProperty As Object

        ' The split uses the first " = ", so the value part may itself contain " = ". A condition
        ' without " = " makes IndexOf return -1, and Substring then throws.
        TempPropertyName = TempCondition.Substring(0, TempCondition.IndexOf(" = "))
        ' Adding 3 skips the three characters of " = ". The value is kept as String text even
        ' though the variable is declared Object.
        TempPropertyValue = TempCondition.Substring(TempCondition.IndexOf(" = ") + 3)

        ' TempObjectsToProcess is late bound, so any enumerable can be passed. Each element is
        ' tested on its own against the same name and value.
        For Each TempObject In TempObjectsToProcess
            ' With no list name, the condition property is read straight from the object.
            ' Otherwise TempObjectListName has the form "ListProperty.KeyProperty". The list item
            ' whose KeyProperty matches TempObjectListItemName is located, and
            ' TempObjectPropertyName is read from that item.
            If TempObjectListName = "" Then
                TempRefPropertyValue = Me.GetPropertyValue(TempObject, TempPropertyName, False, False)
            Else
                ' Example: "Addresses.Type" gives the list member "Addresses" and the key property
                ' "Type". A list name without a dot makes IndexOf return -1, and Substring throws.
                TempListObjectName = TempObjectListName.Substring(0, TempObjectListName.IndexOf("."))
                TempListObjectProperty = TempObjectListName.Substring(TempObjectListName.IndexOf(".") + 1)
                TempListObject = General.GetPropertyValue(TempObject, TempListObjectName, False, False)
                ' The index is tested against -1 below, so -1 is taken as "no item matched".
                TempListIndex = FindObjectIndexInObjectList(TempListObject, TempListObjectProperty, TempObjectListItemName, False)
                If TempListIndex > -1 Then
                    ' Late-bound indexer on the list object, using the position that was just
                    ' found.
                    TempListProperty = TempListObject(TempListIndex)
                    TempRefPropertyValue = Me.GetPropertyValue(TempListProperty, TempObjectPropertyName, False, False)
                Else
                    ' With no matching list item, the reference value becomes an empty string. The
                    ' string branch below then compares the condition value against "".
                    TempRefPropertyValue = ""
                End If
            End If
            ' An object whose value is Nothing can never be added here.
            If Not IsNothing(TempRefPropertyValue) Then
                ' The type is matched by its full name as text. Only String and List(Of String) go
                ' to AreStringEquals; any other type, including other string collections, falls to
                ' the late-bound comparison.
                If TempRefPropertyValue.GetType.ToString = "System.String" Or TempRefPropertyValue.GetType.ToString = "System.Collections.Generic.List`1[System.String]" Then
                    If AreStringEquals(TempRefPropertyValue, TempPropertyValue) Then
                        ' The Contains check keeps TempReturn free of duplicates when several
                        ' conditions are applied one after another.
                        If Not TempReturn.Contains(TempObject) Then TempReturn.Add(TempObject)
                    End If
                Else
                    ' Late-bound "=" lets VB convert between types, so an Integer 5 matches the
                    ' text "5". Text that cannot be converted to the other type raises an
                    ' exception here.
                    If TempRefPropertyValue = TempPropertyValue Then
                        If Not TempReturn.Contains(TempObject) Then TempReturn.Add(TempObject)
                    End If
                End If
            End If
        Next
    End Sub
    '''<summary>
    ''' This is an usefull method for internal usage.
    ''' </summary>
    Private Sub ProcessConditionContains(ByRef TempObjectsToProcess As Object, _
                                       ByVal TempCondition As String, _
                                       ByRef TempReturn As List(Of Object), _
                                       Optional ByVal TempObjectListName As String = "", _
                                       Optional ByVal TempObjectListItemName As String = "", _
                                       Optional ByVal TempObjectPropertyName As String = "")
        ' Same walk as ProcessConditionEquals, with the separator " == " and a containment test
        ' through DoesStringContain instead of equality. Example: "Name == ann" gives the name
        ' "Name" and the value "ann".
        Dim TempObject As Object

        Dim TempPropertyName As String = ""
        Dim TempPropertyValue As Object = Nothing
        Dim TempRefPropertyValue As Object

        Dim TempListObjectName As String
        Dim TempListObjectProperty As String
        Dim TempListIndex As Integer
        Dim TempListObject As Object
        Dim TempListProperty As Object

        TempPropertyName = TempCondition.Substring(0, TempCondition.IndexOf(" == "))
        ' " == ".Length is 4, so the value starts right after the separator.
        TempPropertyValue = TempCondition.Substring(TempCondition.IndexOf(" == ") + " == ".Length)

        For Each TempObject In TempObjectsToProcess
            If TempObjectListName = "" Then
                TempRefPropertyValue = Me.GetPropertyValue(TempObject, TempPropertyName, False, False)
            Else
                TempListObjectName = TempObjectListName.Substring(0, TempObjectListName.IndexOf("."))
                TempListObjectProperty = TempObjectListName.Substring(TempObjectListName.IndexOf(".") + 1)
                TempListObject = General.GetPropertyValue(TempObject, TempListObjectName, False, False)
                TempListIndex = FindObjectIndexInObjectList(TempListObject, TempListObjectProperty, TempObjectListItemName, False)
                If TempListIndex > -1 Then
                    TempListProperty = TempListObject(TempListIndex)
                    TempRefPropertyValue = Me.GetPropertyValue(TempListProperty, TempObjectPropertyName, False, False)
                Else
                    TempRefPropertyValue = ""
                End If
            End If
            ' Unlike the equality version, there is no Nothing or type check here. The reference
            ' value, which may be Nothing or "", goes straight to DoesStringContain.
            If DoesStringContain(TempRefPropertyValue, TempPropertyValue) Then
                If Not TempReturn.Contains(TempObject) Then TempReturn.Add(TempObject)
            End If
        Next
    End Sub

#Region " Printing Support "

    '''<summary>
    ''' Returns all the names of the machine printers.
    ''' </summary>
    Public Function GetPrinterNames() As List(Of String)
        ' Copies the installed printer names in the order InstalledPrinters yields them. The list
        ' is empty when no printer is installed.
        Dim TempItem As String

        Dim TempReturn As New List(Of String)
        For Each TempItem In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            TempReturn.Add(TempItem)
        Next

        Return TempReturn
    End Function
    '''<summary>
    ''' Gets the name of the default machine printer.
    ''' </summary>
    Public Function GetDefaultPrinter() As String
        Dim TempReturn As String = ""
        ' A new PrintDocument starts out on the system default printer, so its page settings
        ' report that printer's name.
        Dim myPrintDocument As New System.Drawing.Printing.PrintDocument
        TempReturn = myPrintDocument.DefaultPageSettings.PrinterSettings.PrinterName
        Return TempReturn
    End Function

    '''<summary>
    ''' Returns all the resolutions of the given printer name (TempPrinterName parameter).
    ''' </summary>
    Public Function GetPrinterResolutions(ByRef TempPrinterName As String, Optional ByVal TempStringFormat As String = "[x] x [y]") As List(Of String)
        Dim TempItem As System.Drawing.Printing.PrinterResolution
        Dim TempResolutionXString As String
        Dim TempResolutionYString As String

        Dim TempReturn As New List(Of String)
        Dim TempReturnString As String

        ' A fresh PrinterSettings is pointed at the named printer. Every later query in this
        ' method reads that printer's capabilities.
        Dim TempPrinterSettings As New System.Drawing.Printing.PrinterSettings
        TempPrinterSettings.PrinterName = TempPrinterName

        TempResolutionXString = ""
        TempResolutionYString = ""
        ' One formatted string is added per resolution the driver lists, in the driver's order.
        For Each TempItem In TempPrinterSettings.PrinterResolutions
            ' Format with an empty format string gives the plain general text of the number, e.g.
            ' "600".
            TempResolutionXString = Format(TempItem.X, "")
            TempResolutionYString = Format(TempItem.Y, "")

            ' The template is lowercased before the replacements, so "[X]" also works, but all
            ' other template text ends up lowercase too. Example: "[x] x [y] DPI" at 600 by 600
            ' gives "600 x 600 dpi".
            TempReturnString = TempStringFormat.ToLower
            TempReturnString = Replace(TempReturnString, "[x]", TempResolutionXString)
            TempReturnString = Replace(TempReturnString, "[y]", TempResolutionYString)
            TempReturn.Add(TempReturnString)
        Next

        Return TempReturn
    End Function
    '''<summary>
    ''' Returns the default printer resolution of the given printer name (TempPrinterName parameter).
    ''' </summary>
    Public Function GetDefaultPrinterResolution(ByRef TempPrinterName As String, _
                                                Optional ByVal TempStringFormat As String = "[x] x [y]") As String
        Dim TempStringBuilder As System.Text.StringBuilder
        Dim TempResolutionXString As String
        Dim TempResolutionYString As String

        Dim TempReturn As String = ""
        Dim TempReturnString As String

        Dim TempPrinterSettings As New System.Drawing.Printing.PrinterSettings
        TempPrinterSettings.PrinterName = TempPrinterName

        TempResolutionXString = ""
        TempResolutionYString = ""
        ' Only the resolution in the printer's default page settings is used, not the full list.
        TempResolutionXString = Format(TempPrinterSettings.DefaultPageSettings.PrinterResolution.X, "")
        TempResolutionYString = Format(TempPrinterSettings.DefaultPageSettings.PrinterResolution.Y, "")

        TempReturnString = TempStringFormat.ToLower
        TempReturnString = Replace(TempReturnString, "[x]", TempResolutionXString)
        TempReturnString = Replace(TempReturnString, "[y]", TempResolutionYString)
        TempReturn = TempReturnString
        Return TempReturn
    End Function
    '''<summary>
    ''' Returns the resolution of the given machine printer object.
    ''' </summary>
    ''' <param name="TempPrinter">Must be a System.Drawing.Printing.PrinterSettings object (use the specific one that the parameter has).</param>
    Public Function GetPrinterResolution(ByRef TempPrinter As System.Drawing.Printing.PrinterSettings, Optional ByVal TempStringFormat As String = "[x] x [y]") As String
        Dim TempReturn As String = ""
        Dim TempStringBuilder As System.Text.StringBuilder
        Dim TempResolutionXString As String = ""
        Dim TempResolutionYString As String = ""

        Dim TempReturnString As String

        TempResolutionXString = ""
        TempResolutionYString = ""
        ' Unlike GetDefaultPrinterResolution, this reads the given PrinterSettings object as it
        ' is, including any printer name already set on it.
        TempResolutionXString = Format(TempPrinter.DefaultPageSettings.PrinterResolution.X, "")
        TempResolutionYString = Format(TempPrinter.DefaultPageSettings.PrinterResolution.Y, "")
        TempReturnString = TempStringFormat.ToLower
        TempReturnString = Replace(TempReturnString, "[x]", TempResolutionXString)
        TempReturnString = Replace(TempReturnString, "[y]", TempResolutionYString)
        TempReturn = TempReturnString

        Return TempReturn
    End Function

    '''<summary>
    ''' Returns the page formats of the given printer name (TempPrinterName parameter).
    ''' </summary>
    Public Function GetPrinterPageFormats(ByVal TempPrinterName As String, _
                                          Optional ByVal TempStringFormat As String = "[name] ([x]"" x [y]"")") As List(Of String)
        Dim TempItem As System.Drawing.Printing.PaperSize
        Dim TempItemWidthString As String
        Dim TempItemHeightString As String
        Dim TempStringBuilder As System.Text.StringBuilder
        Dim TempReturn As New List(Of String)
        Dim TempReturnString As String

        Dim TempPrinterSettings As New System.Drawing.Printing.PrinterSettings
        TempPrinterSettings.PrinterName = TempPrinterName

        TempItemWidthString = ""
        TempItemHeightString = ""
        ' PaperSize width and height are in hundredths of an inch, so dividing by 100 gives
        ' inches. Example: 850 by 1100 gives "8.5" and "11", and the decimal separator follows the
        ' current culture.
        For Each TempItem In TempPrinterSettings.PaperSizes
            TempReturnString = TempStringFormat.ToLower

            TempItemWidthString = Format(TempItem.Width / 100, "")
            TempItemHeightString = Format(TempItem.Height / 100, "")
            ' The Contains tests run on the original, case-sensitive template, while the
            ' replacements run on the lowercased copy. So here a placeholder is recognised only
            ' when it is written in lowercase.
            If TempStringFormat.Contains("[x]") Then
                TempReturnString = Replace(TempReturnString, "[x]", TempItemWidthString)
            End If
            If TempStringFormat.Contains("[y]") Then
                TempReturnString = Replace(TempReturnString, "[y]", TempItemHeightString)
            End If
            If TempStringFormat.Contains("[name]") Then
                ' The paper name is inserted after lowercasing and last of all. It keeps its own
                ' case, and any "[x]" text inside a paper name is not substituted.
                TempReturnString = Replace(TempReturnString, "[name]", TempItem.PaperName)
            End If
            TempReturn.Add(TempReturnString)
        Next

        Return TempReturn
    End Function
    '''<summary>
    ''' Returns the default printer page format of the given printer name (TempPrinterName parameter).
    ''' </summary>
    Public Function GetDefaultPrinterPageFormat(ByRef TempPrinterName As String, _
                                                Optional ByVal TempStringFormat As String = "[name] ([x]"" x [y]"")") As String
        Dim TempStringBuilder As System.Text.StringBuilder
        Dim TempWidthString As String
        Dim TempHeightString As String

        Dim TempReturn As String = ""
        Dim TempReturnString As String

        Dim TempPrinterSettings As New System.Drawing.Printing.PrinterSettings
        TempPrinterSettings.PrinterName = TempPrinterName

        TempWidthString = ""
        TempHeightString = ""
        ' Same inch conversion as GetPrinterPageFormats, applied to the default paper size only.
        TempWidthString = Format(TempPrinterSettings.DefaultPageSettings.PaperSize.Width / 100, "")
        TempHeightString = Format(TempPrinterSettings.DefaultPageSettings.PaperSize.Height / 100, "")

        TempReturnString = TempStringFormat.ToLower
        If TempStringFormat.Contains("[x]") Then
            TempReturnString = Replace(TempReturnString, "[x]", TempWidthString)
        End If
        If TempStringFormat.Contains("[y]") Then
            TempReturnString = Replace(TempReturnString, "[y]", TempHeightString)
        End If
        If TempStringFormat.Contains("[name]") Then
            TempReturnString = Replace(TempReturnString, "[name]", TempPrinterSettings.DefaultPageSettings.PaperSize.PaperName)
        End If
        TempReturn = TempReturnString
        Return TempReturn
    End Function

    '''<summary>
    ''' Returns the paper sources of the given printer name (TempPrinterName parameter).
    ''' </summary>
    Public Function GetPrinterSources(ByVal TempPrinterName As String) As List(Of String)
        ' Returns the source names, such as trays, in the order the driver lists them.
        Dim TempItem As System.Drawing.Printing.PaperSource
        Dim TempItemWidthString As String
        Dim TempItemHeightString As String

        Dim TempReturn As New List(Of String)


        Dim TempPrinterSettings As New System.Drawing.Printing.PrinterSettings
        TempPrinterSettings.PrinterName = TempPrinterName

        TempItemWidthString = ""
        TempItemHeightString = ""
        For Each TempItem In TempPrinterSettings.PaperSources
            TempReturn.Add(TempItem.SourceName)
        Next

        Return TempReturn
    End Function
    '''<summary>
    ''' Returns the default printer source of the given printer name (TempPrinterName parameter).
    ''' </summary>
    ''' <param name="TempPrinterName">Name of the machine printer.</param>
    Public Function GetDefaultPrinterSource(ByRef TempPrinterName As String) As String
        Dim TempReturn As String = ""
        Dim TempPrinterSettings As New System.Drawing.Printing.PrinterSettings
        TempPrinterSettings.PrinterName = TempPrinterName
        ' Only the paper source of the default page settings is read.
        TempReturn = TempPrinterSettings.DefaultPageSettings.PaperSource.SourceName
        Return TempReturn
    End Function

    '''<summary>
    ''' Returns the default printer page orientation of the given machine printer object.
    ''' </summary>
    ''' <param name="TempPrinterName">Name of the machine printer.</param>
    Public Function GetDefaultPrinterPageOrientation(ByRef TempPrinterName As String) As ePrinterOrientation
        ' TempReturn is a String, so the enum value is stored as its number text ("1" or "2") and
        ' converted back to ePrinterOrientation on return.
        Dim TempReturn As String = ""
        Dim TempPrinterSettings As New System.Drawing.Printing.PrinterSettings
        TempPrinterSettings.PrinterName = TempPrinterName
        ' Landscape in the default page settings maps to Landscape (2); anything else maps to
        ' Portrait (1).
        If TempPrinterSettings.DefaultPageSettings.Landscape Then
            TempReturn = ePrinterOrientation.Landscape
        Else
            TempReturn = ePrinterOrientation.Portrait
        End If
        Return TempReturn
    End Function

    '''<summary>
    ''' Returns the true if the given printer name (TempPrinterName parameter) is a color printer. 
    ''' </summary>
    ''' <param name="TempPrinterName">Name of the machine printer.</param>
    Public Function IsPrinterColor(ByRef TempPrinterName As String) As Boolean
        Dim TempPrinterSettings As New System.Drawing.Printing.PrinterSettings
        TempPrinterSettings.PrinterName = TempPrinterName
        ' Reads the printer's colour support flag from its PrinterSettings.
        Dim TempReturn As Boolean = TempPrinterSettings.SupportsColor
        Return TempReturn
    End Function

    '''<summary>
    ''' Returns the printer info of the given printer name (TempPrinterName parameter).
    ''' </summary>
    ''' <param name="sName">Name of the machine printer.</param>
    Private Function GetPrinterInfoPrivate(ByVal sName As String) As PRINTER_INFO_2
        ' Opens a handle to the printer and queries its level-2 information in two calls, the
        ' first for the size and the second for the data. It copies the result into PRINTER_INFO_2
        ' and then closes the handle and frees the buffer. Any failure shows a message box, and
        ' the function then ends without a Return, giving a default structure with empty strings
        ' and zero numbers.
        Dim hPrinter As IntPtr = IntPtr.Zero
        Dim bStatus As Boolean
        Dim cbNeeded As Int32 = -1
        Dim cbBuf As Int32 = -1

        Dim ptrStruct As IntPtr = IntPtr.Zero

        Dim klsTemp As System.Drawing.Printing.PrinterSettings.StringCollection
        Dim strTemp As String

        Try
            ' When opening fails, the last Win32 error is raised as an exception and caught by the
            ' outer Catch. The inner Finally is not entered in that case.
            bStatus = OpenPrinter(sName, hPrinter, IntPtr.Zero)
            If bStatus = False Then
                Marshal.ThrowExceptionForHR(Marshal.GetHRForLastWin32Error)
            End If

            Try

                ' Called with a null buffer and zero size to learn the needed byte count in
                ' cbNeeded. Its result is not tested; only cbNeeded is used.
                bStatus = GetPrinter(hPrinter, _
                                     2, _
                                     IntPtr.Zero, _
                                     0, _
                                     cbNeeded)

                ' The buffer must hold the structure plus the strings its pointers refer to, which
                ' is why cbNeeded is used rather than the structure size.
                ptrStruct = Marshal.AllocHGlobal(cbNeeded)
                cbBuf = cbNeeded

                bStatus = GetPrinter(hPrinter, _
                                     2, _
                                     ptrStruct, _
                                     cbBuf, _
                                     cbNeeded)
                If bStatus = False Then
                    Marshal.ThrowExceptionForHR(Marshal.GetHRForLastWin32Error)
                End If

                ' PtrToStructure copies the fields and builds managed strings from the buffer.
                ' This has to happen before the Finally below frees that buffer.
                Dim tmp As PRINTER_INFO_2 = _
                    DirectCast( _
                                Marshal.PtrToStructure(ptrStruct, _
                                                       GetType(PRINTER_INFO_2)), _
                                PRINTER_INFO_2)

                Return tmp
            Catch ex As Exception
                ' Errors from the GetPrinter calls or the copy land here; the Finally still closes
                ' the handle and frees the memory afterwards.
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
            Finally
                ' Finally also runs after the Return above, so the handle and the buffer are
                ' released on success too.
                ClosePrinter(hPrinter)
                Runtime.InteropServices.Marshal.FreeHGlobal(ptrStruct)
            End Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Function
    '''<summary>
    ''' Returns the printer info of the given printer name (TempPrinterName parameter).
    ''' </summary>
    ''' <param name="TempPrinterName">Name of the machine printer.</param>
    Public Function GetPrinterInfo(ByVal TempPrinterName As String) As PRINTER_INFO_2
        ' mstrInfo is replaced with a new empty StringBuilder before each query.
        mstrInfo = New System.Text.StringBuilder
        Dim TempPrinterInfo2 As PRINTER_INFO_2 = GetPrinterInfoPrivate(TempPrinterName)

        Return TempPrinterInfo2

    End Function

    '''<summary>
    ''' Sets the paper size of the printer document.
    ''' </summary>
    ''' <param name="PrinterSettings">PrinterSettings of the printer document.</param>
    ''' <param name="PageSettings">PageSettings of the printer document.</param>
    ''' <param name="TempPaperSize">New paper size.</param>
    Public Sub SetPaperSize(ByRef PrinterSettings As System.Drawing.Printing.PrinterSettings, ByRef PageSettings As System.Drawing.Printing.PageSettings, ByVal TempPaperSize As String)
        ' TempPaperSize must be "Width,Height" in hundredths of an inch, e.g. "850,1100". The loop
        ' does not stop at a match, so the last matching entry wins. With no match, PageSettings
        ' is left unchanged.
        For TempCounter As Integer = 0 To PrinterSettings.PaperSizes.Count - 1
            If PrinterSettings.PaperSizes(TempCounter).Width.ToString & "," & PrinterSettings.PaperSizes(TempCounter).Height.ToString = TempPaperSize Then
                PageSettings.PaperSize = PrinterSettings.PaperSizes(TempCounter)
            End If
        Next
    End Sub
#End Region

#Region " Encription "

    '''<summary>
    ''' Gets a random byte.
    ''' </summary>
    Public Function GetRandomByte() As Byte
        ' Fills a one-element array from the cryptographic random generator and returns that
        ' single byte.
        Dim MyCryptoServiceProvider As System.Security.Cryptography.RandomNumberGenerator
        Dim MyByteArray(0) As Byte
        MyCryptoServiceProvider = System.Security.Cryptography.RandomNumberGenerator.Create()
        MyCryptoServiceProvider.GetBytes(MyByteArray)
        Return MyByteArray(0)
    End Function
    '''<summary>
    ''' Generates a new security key.
    ''' </summary>
    Public Function GenerateSecurityKey(ByVal TempLen As Integer, Optional ByVal TempAcceptedChars As String = "") As String
        ' With no accepted characters, every random byte becomes one character. Otherwise random
        ' bytes are drawn and kept only when their character appears in TempAcceptedChars, until
        ' TempLen characters are collected.
        Dim MyCryptoServiceProvider As System.Security.Cryptography.RandomNumberGenerator
        Dim MyByteArray() As Byte
        Dim TempCounter As Integer
        Dim TempReturn As String = ""

        MyCryptoServiceProvider = System.Security.Cryptography.RandomNumberGenerator.Create()
        If TempAcceptedChars = "" Then
            ' ReDim with TempLen - 1 gives TempLen bytes, so the result has exactly TempLen
            ' characters, each coming from one byte value 0 to 255.
            ReDim MyByteArray(TempLen - 1)
            MyCryptoServiceProvider.GetBytes(MyByteArray)
            For TempCounter = 1 To TempLen
                TempReturn = TempReturn & Chr(CInt(MyByteArray(TempCounter - 1)))
            Next
        Else
            Do While TempReturn.Length < TempLen
                ' ReDim(1000) makes 1001 bytes, but the inner loop starts at index 1 and stops
                ' before 1000, so indexes 1 to 999 are examined. Example: with accepted "ABC" and
                ' TempLen 4, bytes are scanned until four of them map to A, B or C.
                ReDim MyByteArray(1000)
                MyCryptoServiceProvider.GetBytes(MyByteArray)
                TempCounter = 1
                ' The outer loop draws a new batch whenever a batch runs out first. It ends only
                ' once TempLen characters are collected, so TempAcceptedChars must contain a
                ' character that some byte value produces.
                Do While TempCounter < 1000 And TempReturn.Length < TempLen
                    If TempAcceptedChars.Contains(Chr(MyByteArray(TempCounter))) Then
                        TempReturn = TempReturn & Chr(MyByteArray(TempCounter))
                    End If
                    TempCounter += 1
                Loop
            Loop
        End If

        Return TempReturn
    End Function
    ''' <summary>
    ''' Reverses Encrypt using the same key derivation. TempText is turned back into bytes by
    ''' StringToByteArray. An empty password or text gives "".
    ''' </summary>
    Public Function Decrypt(ByVal TempPassword As String, ByVal TempText As String) As String
        If TempText <> "" And TempPassword <> "" Then
            Dim m_objRijndaelManage As New System.Security.Cryptography.RijndaelManaged
            Dim TempIV() As Byte
            Dim TempDecrypted As String
            ' Only the first 16 characters of the password are used.
            If Len(TempPassword) > 16 Then
                TempPassword = Microsoft.VisualBasic.Left(TempPassword, 16)
            End If
            ' The password is padded with "*" to 16 ASCII bytes, and those bytes serve as both the
            ' 128-bit key and the IV. Example: "abc" becomes "abc*************". Non-ASCII
            ' characters become "?" bytes, so "ab*" and "ab" yield the same key.
            TempIV = New System.Text.ASCIIEncoding().GetBytes(TempPassword.PadRight(16, "*")) ' Fill with *
            m_objRijndaelManage.Key = TempIV
            m_objRijndaelManage.IV = TempIV
            ' Failures during decryption are caught inside decryptStringFromBytes_AES, which
            ' returns "" in that case.
            TempDecrypted = decryptStringFromBytes_AES(StringToByteArray(TempText), m_objRijndaelManage.Key, m_objRijndaelManage.IV)
            Return TempDecrypted
        End If
        Return ""
    End Function
    '''<summary>
    ''' Encrypts the text with the given password
    ''' </summary>
    Public Function Encrypt(ByVal TempPassword As String, ByVal TempText As String) As String
        Dim TempReturn As String
        ' Empty password or empty text returns "" without encrypting.
        If TempText <> "" And TempPassword <> "" Then
            Try
                Dim m_objRijndaelManage As New System.Security.Cryptography.RijndaelManaged
                Dim TempIV() As Byte
                Dim TempEncrypted() As Byte
                If Len(TempPassword) > 16 Then
                    TempPassword = Microsoft.VisualBasic.Left(TempPassword, 16)
                End If
                ' Same derivation as Decrypt, so a given password yields the same key and IV in
                ' both directions.
                TempIV = New System.Text.ASCIIEncoding().GetBytes(TempPassword.PadRight(16, "*")) ' Fill with *
                m_objRijndaelManage.Key = TempIV
                m_objRijndaelManage.IV = TempIV
                TempEncrypted = encryptStringToBytes_AES(TempText, m_objRijndaelManage.Key, m_objRijndaelManage.IV)
                ' The cipher bytes are turned into text by ByteArrayToString, and Decrypt expects
                ' that same text form.
                TempReturn = ByteArrayToString(TempEncrypted)
            Catch ex As Exception
                ' Any exception is reported through ShowError and Encrypt returns "", the same as
                ' for empty input.
                ShowError("GeneralClass->Encrypt: Error: " & ex.Message)
                TempReturn = ""
            End Try
        Else
            Return ""
        End If
        Return TempReturn
    End Function

    '''<summary>
    ''' Encryption function
    ''' </summary>
    Private Function encryptStringToBytes_AES(ByVal plainText As String, _
                                              ByVal Key() As Byte, _
                                              ByVal IV() As Byte) As Byte()
        'Check arguments.
        If plainText Is Nothing OrElse plainText.Length <= 0 Then
            ' An empty plain text is rejected like Nothing. Encrypt never reaches this with empty
            ' text because it tests that first.
            Throw New ArgumentNullException("plainText")
        End If
        If Key Is Nothing OrElse Key.Length <= 0 Then
            Throw New ArgumentNullException("Key")
        End If
        If IV Is Nothing OrElse IV.Length <= 0 Then
            Throw New ArgumentNullException("IV")
        End If

        'Declare the RijndaelManaged object
        'used to encrypt the data.
        Dim aesAlg As System.Security.Cryptography.RijndaelManaged = Nothing

        'Create an encryptor to perform the stream transform.
        Dim encryptor As System.Security.Cryptography.ICryptoTransform
        ' Declared outside the Try so that its bytes can be read after the Finally has run.
        Dim msEncrypt As MemoryStream = Nothing
        Try
            'Create a RijndaelManaged object
            'with the specified key and IV.
            aesAlg = New Security.Cryptography.RijndaelManaged()
            aesAlg.Key = Key
            aesAlg.IV = IV

            encryptor = aesAlg.CreateEncryptor(aesAlg.Key, aesAlg.IV)

            ' Create the streams used for encryption. 
            msEncrypt = New MemoryStream()
            ' Disposing the CryptoStream at End Using writes the final padded block into
            ' msEncrypt. ToArray below still works on the closed MemoryStream and so returns the
            ' complete cipher text.
            Using csEncrypt As New Security.Cryptography.CryptoStream(msEncrypt, _
                                                                                    encryptor, _
                                                                                    System.Security.Cryptography.CryptoStreamMode.Write)
                ' StreamWriter encodes the text as UTF-8 by default, and the StreamReader in
                ' decryptStringFromBytes_AES reads UTF-8 by default, so the two match.
                Using swEncrypt As New StreamWriter(csEncrypt)
                    'Write all data to the stream.
                    swEncrypt.Write(plainText)
                End Using

            End Using

        Finally
            ' Clear the RijndaelManaged object.
            If aesAlg IsNot Nothing Then
                ' Clear releases the algorithm's key material. It sits in the Finally, so it runs
                ' even when encryption throws.
                aesAlg.Clear()
            End If
        End Try

        ' Return the encrypted bytes from the memory stream.
        Return msEncrypt.ToArray()
    End Function
    '''<summary>
    ''' Decryption function
    ''' </summary>
    Public Function decryptStringFromBytes_AES(ByVal cipherText() As Byte, _
                                               ByVal Key() As Byte, _
                                               ByVal IV() As Byte) As String
        
        'Check arguments.
        If cipherText Is Nothing OrElse cipherText.Length <= 0 Then
            ' Argument checks throw before the Try, so these exceptions reach the caller instead
            ' of being turned into "".
            Throw New ArgumentNullException("cipherText")
        End If
        If Key Is Nothing OrElse Key.Length <= 0 Then
            Throw New ArgumentNullException("Key")
        End If
        If IV Is Nothing OrElse IV.Length <= 0 Then
            Throw New ArgumentNullException("IV")
        End If
        
        'Declare the RijndaelManaged object
        'used to decrypt the data.
        Dim aesAlg As System.Security.Cryptography.RijndaelManaged = Nothing

        'Declare the string used to hold
        'the decrypted text.
        Dim plaintext As String = Nothing

        ' Any failure while decrypting, such as a wrong key or bad padding, is reported and gives
        ' "".
        Try
            'Create a RijndaelManaged object
            'with the specified key and IV.
            aesAlg = New Security.Cryptography.RijndaelManaged
            aesAlg.Key = Key
            aesAlg.IV = IV

            'Create a decrytor to perform the stream transform.
            Dim decryptor As System.Security.Cryptography.ICryptoTransform = aesAlg.CreateDecryptor(aesAlg.Key, aesAlg.IV)

            ' Create the streams used for decryption. 
            Using msDecrypt As New MemoryStream(cipherText)
                Using csDecrypt As New Security.Cryptography.CryptoStream(msDecrypt, _
                                                                          decryptor, _
                                                                          System.Security.Cryptography.CryptoStreamMode.Read)
                    ' ReadToEnd pulls every decrypted block through the CryptoStream, which
                    ' removes the padding at the end.
                    Using srDecrypt As New StreamReader(csDecrypt)
                        'Read the decrypted bytes from the decrypting stream
                        'and place them in a string.
                        plaintext = srDecrypt.ReadToEnd()
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ShowError("GeneralClass->DecryptStringFromBytes_AES: Error: " & ex.Message)
            plaintext = ""
        End Try
        ' Clear the RijndaelManaged object.
        If aesAlg IsNot Nothing Then
            ' Clear runs after both success and failure, because the Catch does not rethrow.
            aesAlg.Clear()
        End If
        Return plaintext
    End Function

#End Region

End Class
