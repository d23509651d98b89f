Imports DBClasses
Imports System.ComponentModel
''' <summary>
''' Regenerates the contents of the web site folder from the business data in Prg.DB: product
''' pictures and thumbnails, encoded product, cart, shipping and coupon data files, per-language
''' templates, settings, member and access files. UpdateWebSite is the only public entry point; it
''' clears the shared lists, seeds the progress entries in Prg.StatusWebSite.Data and then runs the
''' private steps in a fixed order. UpdateProductPictures fills PictureFiles, which
''' RemoveUnusedWebPictureFiles later uses to decide what to delete, and UpdateProductData fills
''' DataPropertiesIndex and DefaultPropertyIndex, which SavePages reads to write Settings.php and
''' the number-format list. Nested records are flattened into alternating key and value string lists
''' and packed with General.EncodeMessage, and most files are compared with their new content first
''' so that unchanged files are not rewritten.
''' </summary>
Public Class WebUpdaterClass

#Region "Variables"
    ''' <summary>
    ''' Re-entry guard: while True, a further call to UpdateWebSite returns without doing anything.
    ''' It is set after the thumbnail defaults are applied and cleared once the last step has run.
    ''' </summary>
    Private UpdatingWebSite As Boolean = False
    Private Data As New List(Of WebDataResultClass)
    ''' <summary>
    ''' WebPageClass objects that SavePages writes out as Pages\&lt;FileName&gt;.html; emptied at
    ''' the start of every run.
    ''' </summary>
    Private Pages As New Collection
    ''' <summary>
    ''' Products grouped by "&lt;property name&gt;.&lt;value&gt;", for example "Color.Red", each key
    ''' holding every web product with that value. It is emptied at the start of a run and rebuilt
    ''' by GetPropertiesProducts.
    ''' </summary>
    Private PropertiesProducts As New Dictionary(Of String, List(Of Object))
    ''' <summary>
    ''' Distinct first-language property names in the order they are first met; a name's position is
    ''' the property number written into ProductProperties.php. UpdateProductData inserts a "-" at
    ''' position 0 before saving, so lookups made afterwards (in SavePages) are one higher than the
    ''' numbers written during the product loop and match line positions in
    ''' ProductPropertiesIndex.php. UpdateWebSite does not clear it, so when pictures are ignored it
    ''' keeps the previous run's content.
    ''' </summary>
    Private DataPropertiesIndex As New List(Of String)
    ''' <summary>
    ''' Position in DataPropertiesIndex of the web site's default sort property, found during the
    ''' product loop before the "-" is inserted, and written to Settings.php. It is reset to 0 only
    ''' when no default sort property is set; otherwise it keeps its earlier value if no product
    ''' carries that property.
    ''' </summary>
    Private DefaultPropertyIndex As Integer = 0
    ''' <summary>
    ''' Relative names of each picture published this run plus its "-thumb" name;
    ''' RemoveUnusedWebPictureFiles deletes files in Pictures subfolders that are not listed here.
    ''' </summary>
    Private PictureFiles As New List(Of String)
#End Region

#Region "Methods"
    ''' <summary>
    ''' Runs one complete regeneration. With TempIgnorePictures set, picture copying, the product
    ''' data files and the stale-picture cleanup are all skipped; the cleanup has to be skipped
    ''' together with the copying, because PictureFiles would then be empty and every picture in a
    ''' Pictures subfolder would be treated as unused.
    ''' </summary>
    Public Sub UpdateWebSite(Optional ByVal TempIgnorePictures As Boolean = False)
        ' Every method that turns numbers or dates into text calls Prg.SetCulture first, so the
        ' text written to the data files is produced under the same culture setting.
        Prg.SetCulture()

        If Not UpdatingWebSite Then

            ' A zero maximum is replaced by 150 on the business object itself, so the thumbnail
            ' size checks and SaveThumbnailJpg never get a zero bound.
            If Prg.DB.Business.WebSite.ThumbnailMaxWidth = 0 Then
                Prg.DB.Business.WebSite.ThumbnailMaxWidth = 150
            End If

            If Prg.DB.Business.WebSite.ThumbnailMaxHeight = 0 Then
                Prg.DB.Business.WebSite.ThumbnailMaxHeight = 150
            End If

            UpdatingWebSite = True
            ' The shared lists are emptied so nothing from the previous run survives; this matters
            ' most for PictureFiles, since the cleanup deletes everything it does not list.
            Data.Clear()
            Pages.Clear()
            PropertiesProducts.Clear()
            PictureFiles.Clear()

            ' Progress entries that the rest of the program reads by key: percent done, current
            ' activity text, the list of missing source files, the count of files written and the
            ' error list. Later steps change a value by removing its key and adding it again.
            Prg.StatusWebSite.Data.Clear()

            Prg.StatusWebSite.Data.Add(0, "UpdatedPercent") 'Do not translate
            Prg.StatusWebSite.Data.Add(Prg.Language.Translate("Working"), "Activity") 'Do not translate
            Prg.StatusWebSite.Data.Add(New List(Of String), "MissingFiles") 'Do not translate
            Prg.StatusWebSite.Data.Add(0, "AddedFilesCount") 'Do not translate
            Prg.StatusWebSite.Data.Add(New List(Of String), "Errors") 'Do not translate

            ' Picture copying and product data share one switch; cart data, property groups,
            ' pages, PHP files and access files are produced on every run.
            If Not TempIgnorePictures Then
                UpdateProductPictures()
                UpdateProductData()
            End If

            UpdateCartData()
            GetPropertiesProducts()
            ' SavePages has to come after UpdateProductData because it reads DataPropertiesIndex
            ' and DefaultPropertyIndex. It also creates the WebStats, Templates and TempFiles
            ' folders.
            SavePages()
            CopyPHPFiles()
            ' Runs last among the file steps because it writes into Data, PHPLibraries, TempFiles,
            ' Templates and WebStats, which UpdateCartData, CopyPHPFiles and SavePages create
            ' first.
            AddHtAccessFile()
            If Not TempIgnorePictures Then
                ' Cleanup runs only after UpdateProductPictures has finished listing every picture
                ' that is still in use.
                RemoveUnusedWebPictureFiles()
            End If

            Prg.StatusWebSite.Data.Remove("Activity") 'Do not translate
            Prg.StatusWebSite.Data.Add(Prg.Language.Translate("Ready"), "Activity") 'Do not translate
            ' Finished is added only here, and the Clear at the start of the next run removes it,
            ' so its presence marks a completed run.
            Prg.StatusWebSite.Data.Add("", "Finished") 'Do not translate

            UpdatingWebSite = False
        End If

    End Sub

    ''' <summary>
    ''' Removes picture files from the web Pictures folder that this run did not publish. It depends
    ''' on PictureFiles having been filled by UpdateProductPictures in the same run.
    ''' </summary>
    Private Sub RemoveUnusedWebPictureFiles()
        Dim I As Integer
        Dim TempFile As String
        Dim WebPath As String
        Dim TempFiles As List(Of String)
        Dim TempPhotoPath As String
        Dim AllFiles As List(Of String)

        WebPath = Prg.Settings.WebFilesPath
        TempPhotoPath = WebPath & "Pictures\"
        AllFiles = New List(Of String)
        AllFiles = General.GetAllFiles(TempPhotoPath, False) 'Relative
        TempFiles = New List(Of String)

        ' Compares the relative names found under Pictures with the names collected in
        ' PictureFiles to get the candidates for deletion.
        TempFiles = General.GetMissingItems(AllFiles, PictureFiles, True)

        ' Only names that contain a backslash (files inside a subfolder) stay candidates, so files
        ' lying directly in Pictures, such as NoPicture.png, are never deleted: "NoPicture.png" is
        ' dropped from the list while "12\a.jpg" stays. The loop runs backwards so that RemoveAt
        ' does not shift items that have not been checked yet.
        For I = TempFiles.Count - 1 To 0 Step -1
            If Not TempFiles(I).Contains("\") Then
                TempFiles.RemoveAt(I)
            End If
        Next

        For Each TempFile In TempFiles
            ' The relative name is joined back onto the Pictures folder. Only files are deleted;
            ' subfolders that end up empty are left in place.
            IO.File.Delete(TempPhotoPath & TempFile)
        Next

    End Sub

    ''' <summary>
    ''' Puts the resource .htaccess file into five web subfolders. Going through
    ''' ConditionalCopyFileWithCommandRemoval means a destination file that contains the marker text
    ''' keeps its own content.
    ''' </summary>
    Private Sub AddHtAccessFile()
        Dim TempText As String = ""
        TempText = General.LoadBinaryFile(Prg.ResourcePath & ".htaccess")

        ConditionalCopyFileWithCommandRemoval(Prg.ResourcePath & ".htaccess", Prg.Settings.WebFilesPath & "Data\.htaccess")
        ConditionalCopyFileWithCommandRemoval(Prg.ResourcePath & ".htaccess", Prg.Settings.WebFilesPath & "PHPLibraries\.htaccess")
        ConditionalCopyFileWithCommandRemoval(Prg.ResourcePath & ".htaccess", Prg.Settings.WebFilesPath & "TempFiles\.htaccess")
        ConditionalCopyFileWithCommandRemoval(Prg.ResourcePath & ".htaccess", Prg.Settings.WebFilesPath & "Templates\.htaccess")
        ConditionalCopyFileWithCommandRemoval(Prg.ResourcePath & ".htaccess", Prg.Settings.WebFilesPath & "WebStats\.htaccess")

    End Sub

    Private Sub UpdateProductPictures()
        Dim SourceLastWriteTime As Date
        Dim DestinationLastWriteTime As Date
        Dim DestinationThumbnailFileName As String
        Dim SourceFileName As String
        Dim DestinationPath As String
        Dim AddedFilesCount As Integer = 0
        Dim TempThumbnail As String
        Dim ProductModified As Boolean
        Dim PictureModified As Boolean
        Dim DestinationFileCopyRightPicture As Drawing.Image

        Dim CopyrightBitmap As Drawing.Image
        Dim ThumbnailBitmap As Drawing.Image
        Dim SourceBitmap As Drawing.Image

        ' Counting continues from the value in the status entries, which UpdateWebSite has just
        ' set to 0.
        AddedFilesCount = Prg.StatusWebSite.Data("AddedFilesCount")

        SourceFileName = Prg.Settings.DataPath & "Files\"
        Dim WebPath As String = Prg.Settings.WebFilesPath
        Dim DestinationMainPicturesPath As String = WebPath & "Pictures\"

        If Not IO.Directory.Exists(WebPath) Then
            IO.Directory.CreateDirectory(WebPath)
        End If

        If Not IO.Directory.Exists(DestinationMainPicturesPath) Then
            IO.Directory.CreateDirectory(DestinationMainPicturesPath)
        End If

        Prg.StatusWebSite.Data.Remove("Activity") 'For some reason, it triggers the binding!
        Prg.StatusWebSite.Data.Add(Prg.Language.Translate("Updating product pictures"), "Activity")

        Dim UpdatedCount As Integer = 0
        Dim ProductCount As Integer = 0

        ' The count is only used as the divisor for the percentage; the loop body never runs when
        ' it is zero, so there is no division by zero.
        ProductCount = Prg.DB.Business.Products.Count

        For Each TempProduct As ProductClass In Prg.DB.Business.Products

            UpdatedCount = UpdatedCount + 1
            Prg.StatusWebSite.Data.Remove("UpdatedPercent")
            ' For example, the 3rd of 12 products gives 3 / 12 * 100 = 25; the "/" operator in VB
            ' returns a Double even with Integer operands.
            Prg.StatusWebSite.Data.Add(UpdatedCount / ProductCount * 100, "UpdatedPercent") 'For some reason, it triggers the binding!

            ' Products not shown on the site go to the Else branch, which removes their published
            ' files.
            If TempProduct.ShowOnWebSite Then

                For Each TempPicture In TempProduct.Pictures
                    ' A missing source is reported in MissingFiles and its names are not added to
                    ' PictureFiles, so an older web copy inside a subfolder is deleted by the
                    ' cleanup at the end of the run.
                    If IO.File.Exists(SourceFileName & TempPicture.FileName) Then

                        ' Both the picture and its "-thumb" name are listed so that the cleanup
                        ' keeps them.
                        PictureFiles.Add(TempPicture.FileName)
                        TempThumbnail = General.GetFileNameWithoutExtension(TempPicture.FileName) & "-thumb." & General.GetFileExtension(TempPicture.FileName)
                        PictureFiles.Add(TempThumbnail)

                        ' The destination folder is everything up to the last backslash of the
                        ' relative name, so FileName must contain one: otherwise LastIndexOf
                        ' returns -1 and Substring throws.
                        DestinationPath = DestinationMainPicturesPath & TempPicture.FileName.Substring(0, TempPicture.FileName.LastIndexOf("\")) & "\"

                        ' This time is compared with the destination's and later stamped onto both
                        ' the copy and the thumbnail.
                        SourceLastWriteTime = IO.File.GetLastWriteTime(SourceFileName & TempPicture.FileName)

                        If Not IO.Directory.Exists(DestinationPath) Then
                            IO.Directory.CreateDirectory(DestinationPath)
                        End If

                        ProductModified = False
                        PictureModified = False

                        DestinationThumbnailFileName = ""
                        DestinationThumbnailFileName = Prg.DB.GetThumbnailFileName(DestinationMainPicturesPath & TempPicture.FileName)

                        TempThumbnail = ""
                        If TempPicture.CustomData.Count = 0 Then
                            TempPicture.CustomData.Add("")
                        End If
                        TempThumbnail = TempPicture.CustomData(0)

                        ' With no destination file, both the full copy and the thumbnail have to
                        ' be written.
                        If Not IO.File.Exists(DestinationMainPicturesPath & TempPicture.FileName) Then 'Destination File does not exist.
                            ProductModified = True 'Will need to save this object
                            PictureModified = True
                        Else
                            DestinationLastWriteTime = IO.File.GetLastWriteTime(DestinationMainPicturesPath & TempPicture.FileName)
                            ' Any difference in write time, newer or older, means the source
                            ' changed since it was last published.
                            If Not SourceLastWriteTime = DestinationLastWriteTime Then
                                ProductModified = True 'Will need to save this object
                                PictureModified = True
                            End If

                            If IO.File.Exists(DestinationThumbnailFileName) Then
                                ' The file-backed bitmap is copied into a second bitmap and
                                ' disposed at once, so the thumbnail file is not kept open while
                                ' its size is examined.
                                ThumbnailBitmap = New Drawing.Bitmap(IO.Path.GetFullPath(DestinationThumbnailFileName))
                                SourceBitmap = New Drawing.Bitmap(ThumbnailBitmap)
                                ThumbnailBitmap.Dispose()
                                PictureModified = True

                                ' The existing thumbnail is kept only if one side equals its
                                ' maximum and at least one side is within its maximum. With
                                ' maximums of 150 x 150, a 150 x 100 thumbnail passes both tests
                                ' and is kept, while a 120 x 100 one matches neither maximum and
                                ' is rebuilt, so changing the configured maximum size regenerates
                                ' the thumbnails.
                                If SourceBitmap.Size.Width = Prg.DB.Business.WebSite.ThumbnailMaxWidth _
                                    Or _
                                    SourceBitmap.Size.Height = Prg.DB.Business.WebSite.ThumbnailMaxHeight _
                                    Then
                                    If SourceBitmap.Size.Width <= Prg.DB.Business.WebSite.ThumbnailMaxWidth _
                                    Or _
                                    SourceBitmap.Size.Height <= Prg.DB.Business.WebSite.ThumbnailMaxHeight Then
                                        PictureModified = False
                                    End If
                                End If
                                SourceBitmap.Dispose()

                            Else
                                ' If there is no thumbnail, one is created even when the full-size
                                ' copy is current.
                                PictureModified = True
                            End If
                        End If

                        If Not Prg.DB.Business.WebSite.PicturesCopyright = TempPicture.CustomData(0) Then
                            ProductModified = True
                        End If

                        If ProductModified Then
                            ' Overwrite is allowed, because a copy made earlier is being replaced.
                            IO.File.Copy(SourceFileName & TempPicture.FileName, DestinationMainPicturesPath & TempPicture.FileName, True)
                            If Not Prg.DB.Business.WebSite.PicturesCopyright = "" Then
                                ' The copy is loaded, duplicated into a memory bitmap and then
                                ' disposed, so the same file can be overwritten by SaveJPG below.
                                CopyrightBitmap = New Drawing.Bitmap(IO.Path.GetFullPath(DestinationMainPicturesPath & TempPicture.FileName))
                                DestinationFileCopyRightPicture = New Drawing.Bitmap(CopyrightBitmap)

                                CopyrightBitmap.Dispose()

                                Using CopyrightFont As New Drawing.Font("Tahoma", 9)
                                    General.DrawTextOnImageBottomRight(DestinationFileCopyRightPicture, Prg.DB.Business.WebSite.PicturesCopyright, False, CopyrightFont, Drawing.Color.Black, New Drawing.Point(), Drawing.Color.FromArgb(165, Drawing.Color.White))
                                End Using

                                ' The stamped image is re-encoded with SaveJPG at quality 95 under
                                ' the same file name, whatever the original extension was.
                                General.SaveJPG(DestinationFileCopyRightPicture, DestinationMainPicturesPath & TempPicture.FileName, 95)
                                DestinationFileCopyRightPicture.Dispose()

                            End If

                            ' Records which text is now stamped on the picture. The write time is
                            ' reset only after saving, since saving changes it, so the next run
                            ' finds the times equal and skips the copy.
                            TempPicture.CustomData(0) = Prg.DB.Business.WebSite.PicturesCopyright
                            IO.File.SetLastWriteTime(DestinationMainPicturesPath & TempPicture.FileName, SourceLastWriteTime)
                            If Not TempThumbnail = TempPicture.CustomData(0) Then
                                Prg.DB.ModifyObjectDirect(TempPicture)
                            End If

                            AddedFilesCount = AddedFilesCount + 1
                        End If


                        If PictureModified Then
                            SourceBitmap = New Drawing.Bitmap(IO.Path.GetFullPath(SourceFileName & TempPicture.FileName))
                            General.SaveThumbnailJpg(SourceBitmap, New Drawing.Size With {.Width = Prg.DB.Business.WebSite.ThumbnailMaxWidth, .Height = Prg.DB.Business.WebSite.ThumbnailMaxHeight}, DestinationThumbnailFileName, 95)
                            SourceBitmap.Dispose()
                            IO.File.SetLastWriteTime(DestinationThumbnailFileName, SourceLastWriteTime)
                            AddedFilesCount = AddedFilesCount + 1
                        End If

                        ' The count shown to the user is refreshed after every picture.
                        Prg.StatusWebSite.Data.Remove("AddedFilesCount")
                        Prg.StatusWebSite.Data.Add(AddedFilesCount, "AddedFilesCount")
                    Else
                        ' MissingFiles holds the List(Of String) seeded by UpdateWebSite; the
                        ' entry names the product ID and the full source path.
                        Prg.StatusWebSite.Data("MissingFiles").Add("Product ID: " & TempProduct.ID & " missing file: " & SourceFileName & TempPicture.FileName)
                    End If
                Next
            Else

                ' For a hidden product, both the web copy and the thumbnail are deleted if they
                ' exist, whether or not the source still exists.
                For Each TempPicture In TempProduct.Pictures

                    If IO.File.Exists(DestinationMainPicturesPath & TempPicture.FileName) Then
                        IO.File.Delete(DestinationMainPicturesPath & TempPicture.FileName)
                    End If

                    DestinationThumbnailFileName = ""
                    DestinationThumbnailFileName = Prg.DB.GetThumbnailFileName(DestinationMainPicturesPath & TempPicture.FileName)
                    If IO.File.Exists(DestinationThumbnailFileName) Then
                        IO.File.Delete(DestinationThumbnailFileName)
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Writes the product data files under Data. ProductData.php is the concatenation of one
    ''' encoded record per shown product, and ProductMainIndex.php holds three lines per product
    ''' (ID, start offset, length) so that a single record can be cut out of it: a first record of
    ''' 420 characters gives "ID", "0", "420", and the next record starts at 420. The remaining
    ''' files hold the valid IDs, each product's property and value numbers, the property name
    ''' table, the value table, and one file per property listing the value numbers it uses.
    ''' </summary>
    Private Sub UpdateProductData()
        Prg.SetCulture()

        ' Without any property definition the method logs an error and writes no product files;
        ' DataPropertiesIndex then keeps whatever it held before.
        If Prg.DB.Business.PropertyDefinitions.Count = 0 Then
            Prg.ErrorManager.AddError("There must be at least one property definition.")
            Exit Sub
        End If

        Dim WebPath As String = Prg.Settings.WebFilesPath
        Dim TempCollection As New Collection
        Prg.StatusWebSite.Data.Remove("Activity") 'For some reason, it triggers the binding!
        Prg.StatusWebSite.Data.Add(Prg.Language.Translate("Updating product data"), "Activity")

        Dim ProductDetailsIndex As New List(Of String)
        ' For each product: its ID, its number of property values, then one pair of property
        ' number and value number per value. For a product "A7" with Color=Red and Size=Large,
        ' seen first, this gives "A7", "2", "0", "0", "1", "1".
        Dim PropertyIndex As New List(Of String)
        DataPropertiesIndex.Clear()
        ' A single table of value texts shared by all properties, so the text "10" used for both
        ' Width and Height gets one value number.
        Dim PropertiesValues As New List(Of String)
        Dim ProductData As String = ""
        Dim ProductDataStartIndex As Long = 0
        Dim UpdateCount As Integer = 0
        Dim ProductCount As Integer = 0
        ' IDs of products that are shown and not discontinued; discontinued products still get a
        ' full data record.
        Dim ValidIDs As New List(Of String)
        ProductCount = Prg.DB.Business.Products.Count

        For Each TempProduct As ProductClass In Prg.DB.Business.Products
            UpdateCount = UpdateCount + 1
            Prg.StatusWebSite.Data.Remove("UpdatedPercent")
            Prg.StatusWebSite.Data.Add(UpdateCount / ProductCount * 100, "UpdatedPercent")

            If TempProduct.ShowOnWebSite Then

                If Not TempProduct.Discontinued Then
                    ValidIDs.Add(TempProduct.ID)
                End If

                Dim ProductList As New List(Of String)

                PropertyIndex.Add(TempProduct.ID)
                PropertyIndex.Add(TempProduct.PropertyValues.Count.ToString)

                For Each TempPropertyValue In TempProduct.PropertyValues

                    ' Properties are keyed by their first-language name, Name(0).
                    If Not DataPropertiesIndex.Contains(TempPropertyValue.Name(0)) Then
                        DataPropertiesIndex.Add(TempPropertyValue.Name(0))
                    End If
                    If IsNothing(Prg.DB.Business.WebSite.DefaultSortProperty) Then
                        DefaultPropertyIndex = 0
                    Else
                        ' The default sort property is matched by first-language name, and its
                        ' position is taken before the "-" is inserted.
                        If Prg.DB.Business.WebSite.DefaultSortProperty.Name(0) = TempPropertyValue.Name(0) Then
                            DefaultPropertyIndex = DataPropertiesIndex.IndexOf(TempPropertyValue.Name(0))
                        End If
                    End If
                    PropertyIndex.Add(DataPropertiesIndex.IndexOf(TempPropertyValue.Name(0)).ToString)

                    If Not PropertiesValues.Contains(TempPropertyValue.Value) Then
                        PropertiesValues.Add(TempPropertyValue.Value)
                    End If
                    PropertyIndex.Add(PropertiesValues.IndexOf(TempPropertyValue.Value).ToString)

                    'Create collection of Index
                    If Not TempCollection.Contains(TempPropertyValue.Name(0)) Then
                        ' TempCollection is a VB Collection keyed by property name. Its items are
                        ' added at the same moment a name first enters DataPropertiesIndex, so
                        ' item n belongs to property number n-1. Each item lists the distinct
                        ' value numbers of that property in first-seen order.
                        TempCollection.Add(New List(Of String), TempPropertyValue.Name(0))
                    End If
                    Dim TempIndexString As String = PropertiesValues.IndexOf(TempPropertyValue.Value).ToString
                    ' The item is an Object, so Contains and Add are resolved at run time on the
                    ' List(Of String).
                    If Not TempCollection(TempPropertyValue.Name(0)).contains(TempIndexString) Then
                        TempCollection(TempPropertyValue.Name(0)).Add(TempIndexString)
                    End If

                Next


                Dim TempStringProductList As New List(Of String)

                ' A record is a flat list of alternating key and value entries. Optional keys such
                ' as Dimensions, UseReleaseDate, ReleaseDate and SpecialOrderDelayWeeks are left
                ' out entirely when not set, so a reader has to look values up by key rather than
                ' by position.
                TempStringProductList.Add("DateCreated") 'Date created
                ' ToShortDateString follows the current culture, which is one reason SetCulture is
                ' called at the top.
                TempStringProductList.Add(TempProduct.DateCreated.ToShortDateString)

                TempStringProductList.Add("Description") 'Description
                ' Line breaks in the description become <br> before encoding, so the text can be
                ' placed directly into HTML.
                TempStringProductList.Add(General.EncodeMessage(General.ReplaceInStringList(TempProduct.Description, vbCrLf, "<br>")))

                TempStringProductList.Add("Name") 'Name
                TempStringProductList.Add(General.EncodeMessage(TempProduct.Name))
                TempStringProductList.Add("ID") 'ID
                TempStringProductList.Add(TempProduct.ID)
                TempStringProductList.Add("InStock") 'InStock
                TempStringProductList.Add(TempProduct.InStock.ToString)
                TempStringProductList.Add("Discontinued") 'Discontinued
                TempStringProductList.Add(TempProduct.Discontinued.ToString)

                TempStringProductList.Add("SoldOnlyInStore") 'SoldOnlyInStore
                TempStringProductList.Add(TempProduct.SoldOnlyInStore.ToString)


                Dim PropertyValueList As New List(Of String)
                For Each TempPropertyValue In TempProduct.PropertyValues
                    ' Each property value is encoded on its own and the list of encodings is
                    ' encoded again, giving one nested level per collection.
                    PropertyValueList.Add(EncodePropertyValue(TempPropertyValue))
                Next

                TempStringProductList.Add("PropertyValues")
                TempStringProductList.Add(General.EncodeMessage(PropertyValueList))

                If Not IsNothing(TempProduct.Dimensions) Then
                    TempStringProductList.Add("Dimensions")
                    TempStringProductList.Add(EncodeDimensions(TempProduct.Dimensions))
                End If

                TempStringProductList.Add("Price") 'Price
                TempStringProductList.Add(EncodePrice(TempProduct.Price))

                If TempProduct.UseReleaseDate Then
                    TempStringProductList.Add("UseReleaseDate")
                    TempStringProductList.Add(TempProduct.UseReleaseDate.ToString)
                    TempStringProductList.Add("ReleaseDate")
                    TempStringProductList.Add(TempProduct.ReleaseDate.ToShortDateString)
                End If

                If Not TempProduct.SpecialOrderDelayWeeks = "" Then
                    TempStringProductList.Add("SpecialOrderDelayWeeks")
                    TempStringProductList.Add(TempProduct.SpecialOrderDelayWeeks)
                End If

                TempStringProductList.Add("Pictures.FileName") 'Filename pictures
                Dim TempList As New List(Of Object)

                ' File names and descriptions are read from the same Pictures list in the same
                ' order, so entry i of each belongs to the same picture.
                TempList = General.GetPropertyValuesFromObject(TempProduct.Pictures, "FileName")

                TempStringProductList.Add(General.EncodeMessageObjectToString(TempList))

                TempStringProductList.Add("Pictures.Description") 'Descriptions pictures
                Dim TempList2 As New List(Of Object)

                TempList2 = General.GetPropertyValuesFromObject(TempProduct.Pictures, "Description")
                TempList2 = General.ReplaceInList(TempList2, vbCrLf, "<br>")

                TempStringProductList.Add(General.EncodeMessageObjectToString(TempList2))

                ' The stock flag is True when the product itself or any of its bundles has stock
                ' above zero.
                Dim IsInStock As Boolean = False

                Dim TempStringBundleList As New List(Of String)
                Dim SortedList As New List(Of Object)
                Dim TempBundleList As New List(Of Object)
                For Each TempBundle In TempProduct.Bundles
                    TempBundleList.Add(TempBundle)
                Next
                ' Bundles are written in the order GetSortedObjects returns for their Quantity.
                SortedList = General.GetSortedObjects(TempBundleList, "Quantity", False, 0)

                For Each TempBundle As BundleClass In SortedList
                    Dim TempStringBundleProductList As New List(Of String)

                    TempStringBundleProductList.Add("Name") 'Name
                    TempStringBundleProductList.Add(General.EncodeMessage(TempBundle.Name))
                    TempStringBundleProductList.Add("Quantity") 'Quantity
                    TempStringBundleProductList.Add(TempBundle.Quantity.ToString)
                    TempStringBundleProductList.Add("Price") 'Price
                    TempStringBundleProductList.Add(EncodePrice(TempBundle.Price))
                    TempStringBundleProductList.Add("InStock") 'In stock
                    TempStringBundleProductList.Add(TempBundle.InStock.ToString)

                    If TempBundle.InStock > 0 Then
                        IsInStock = True
                    End If

                    If Not IsNothing(TempBundle.Dimensions) Then
                        TempStringBundleProductList.Add("Dimensions")
                        TempStringBundleProductList.Add(EncodeDimensions(TempBundle.Dimensions))
                    End If

                    TempStringBundleList.Add(General.EncodeMessage(TempStringBundleProductList))
                Next

                TempStringProductList.Add("Bundles") 'Bundle
                TempStringProductList.Add(General.EncodeMessage(TempStringBundleList))

                If TempProduct.InStock > 0 Then
                    IsInStock = True
                End If
                TempStringProductList.Add("InStockCheck") 'InStockCheck
                TempStringProductList.Add(IsInStock.ToString)

                Dim TempString As String = ""
                TempString = General.EncodeMessage(TempStringProductList)

                ProductDetailsIndex.Add(TempProduct.ID)
                ' ProductDetailsIndex is a list of strings, so the Long offset and Integer length
                ' are converted to text here. Offsets and lengths are counted with String.Length,
                ' that is in UTF-16 characters, not bytes.
                ProductDetailsIndex.Add(ProductDataStartIndex)
                ProductDetailsIndex.Add(TempString.Length)
                ProductData = ProductData & TempString
                ProductDataStartIndex = ProductDataStartIndex + TempString.Length

            End If
        Next

        If Not IO.Directory.Exists(WebPath & "Data\") Then
            IO.Directory.CreateDirectory(WebPath & "Data\")
        End If

        Dim DestinationFileName As String = ""
        DestinationFileName = WebPath & "Data\ProductMainIndex.php"

        ' Each file is compared with its new content first, so an unchanged file keeps its write
        ' time.
        If General.IsFileDifferentFromListOfString(DestinationFileName, ProductDetailsIndex) Then
            General.SaveListToFile(DestinationFileName, ProductDetailsIndex)
        End If

        DestinationFileName = WebPath & "Data\ProductData.php"

        If General.IsFileDifferentFromString(DestinationFileName, ProductData) Then
            General.SaveBinaryFile(DestinationFileName, ProductData, False)
        End If

        DestinationFileName = WebPath & "Data\ProductsValidIDs.php"
        ValidIDs.Insert(0, "-")
        If General.IsFileDifferentFromListOfString(DestinationFileName, ValidIDs) Then
            General.SaveListToFile(DestinationFileName, ValidIDs)
        End If

        DestinationFileName = WebPath & "Data\ProductProperties.php"
        ' The numbers inside PropertyIndex were computed before the "-" was inserted into the
        ' lookup tables and remain 0-based.
        PropertyIndex.Insert(0, "-")
        If General.IsFileDifferentFromListOfString(DestinationFileName, PropertyIndex) Then
            General.SaveListToUTF8File(DestinationFileName, PropertyIndex)
        End If

        DestinationFileName = WebPath & "Data\ProductPropertiesIndex.php"
        ' This insert changes the shared field, which is why the lookups made later in SavePages
        ' come out one higher.
        DataPropertiesIndex.Insert(0, "-")
        If General.IsFileDifferentFromListOfString(DestinationFileName, DataPropertiesIndex) Then
            General.SaveListToUTF8File(DestinationFileName, DataPropertiesIndex)
        End If

        DestinationFileName = WebPath & "Data\ProductPropertiesValuesIndex.php"
        PropertiesValues.Insert(0, "-")
        If General.IsFileDifferentFromListOfString(DestinationFileName, PropertiesValues) Then
            General.SaveListToUTF8File(DestinationFileName, PropertiesValues)
        End If

        ' Collection items are 1-based while the file suffix is the 0-based property number, so
        ' item 1 is written to PropertyValues-0.php.
        For I = 1 To TempCollection.Count
            DestinationFileName = Prg.Settings.WebFilesPath & "Data\PropertyValues-" & (I - 1).ToString & ".php"
            If General.IsFileDifferentFromListOfString(DestinationFileName, TempCollection(I)) Then
                General.SaveListToFile(DestinationFileName, TempCollection(I))
            End If
        Next

    End Sub

    ''' <summary>
    ''' Writes the cart data: ShippingData.php, holding a single "Locations" key with the encoded
    ''' shipping locations (each with its taxes and rates), and Coupons.php, holding the encoded
    ''' list of coupons with no key. Each file is saved only when its content changed.
    ''' </summary>
    Private Sub UpdateCartData()
        Prg.SetCulture()
        Dim WebPath As String = Prg.Settings.WebFilesPath
        Dim TempString As String
        Dim TempFileName As String

        If Not IO.Directory.Exists(WebPath & "Data\") Then
            IO.Directory.CreateDirectory(WebPath & "Data\")
        End If

        TempFileName = ""
        TempFileName = WebPath & "Data\ShippingData.php"

        Dim TempList As New List(Of String)
        Dim TempStringList As New List(Of String)

        For Each TempLocation In Prg.DB.Business.ShippingLocations
            TempStringList.Add(EncodeShippingLocation(TempLocation))
        Next

        TempList.Add("Locations")
        TempList.Add(General.EncodeMessage(TempStringList))

        TempString = ""
        TempString = General.EncodeMessage(TempList)

        If General.IsFileDifferentFromString(TempFileName, TempString) Then
            General.SaveBinaryFile(TempFileName, TempString, False)
        End If

        TempList = New List(Of String)

        TempFileName = WebPath & "Data\Coupons.php"

        For Each TempCoupon In Prg.DB.Business.Coupons
            TempList.Add(EncodeCoupon(TempCoupon))
        Next

        ' Unlike the shipping file, the coupon list is encoded directly, with no enclosing key.
        TempString = General.EncodeMessage(TempList)

        If General.IsFileDifferentFromString(TempFileName, TempString) Then
            General.SaveBinaryFile(TempFileName, TempString, False)
        End If

    End Sub

    ''' <summary>
    ''' Groups the web products by property value in two passes: first it collects, for each
    ''' property name, the products that have a value for it, then it looks up each product's value
    ''' for that name and files the product under "&lt;name&gt;.&lt;value&gt;" in
    ''' PropertiesProducts.
    ''' </summary>
    Private Sub GetPropertiesProducts()

        Dim TempDictionary As New Dictionary(Of String, List(Of Object))
        For Each TempProduct In Prg.DB.Business.GetWebProducts()
            For Each TempPropertyValue In TempProduct.PropertyValues
                If Not TempDictionary.ContainsKey(TempPropertyValue.Name(0)) Then
                    TempDictionary.Add(TempPropertyValue.Name(0), New List(Of Object))
                End If

                TempDictionary(TempPropertyValue.Name(0)).Add(TempProduct)
            Next
        Next

        For Each TempKeyValuePair As KeyValuePair(Of String, List(Of Object)) In TempDictionary
            For Each TempProduct As ProductClass In TempKeyValuePair.Value
                Dim TempValue As Object = Nothing
                ' The found property value object is late-bound, and its value is read by name.
                TempValue = General.FindObjectInObjectList(TempProduct.PropertyValues, "Name", TempKeyValuePair.Key, True).value

                Dim TempString As String = ""
                ' For example, key "Color" with value "Red" gives "Color.Red".
                TempString = (TempKeyValuePair.Key & ".") + TempValue
                If Not PropertiesProducts.ContainsKey(TempString) Then
                    PropertiesProducts.Add(TempString, New List(Of Object))
                End If

                PropertiesProducts(TempString).Add(TempProduct)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Copies the PHP resource files into the web root and the PHPLibraries resource files into the
    ''' PHPLibraries subfolder, each through the marker-aware copy. GetFiles is not recursive, so
    ''' other subfolders of the resource PHP folder are not copied.
    ''' </summary>
    Private Sub CopyPHPFiles()

        ' Without a web folder the files would be written relative to the working directory, so
        ' nothing is copied.
        If Prg.Settings.WebFilesPath = "" Then
            Exit Sub
        End If

        ' GetFiles returns full paths; only the file name is kept so it can be joined to both
        ' folders.
        For Each TempFileName In IO.Directory.GetFiles(Prg.ResourcePath & "PHP\")
            TempFileName = General.GetFileName(TempFileName)
            ConditionalCopyFileWithCommandRemoval(Prg.ResourcePath & "PHP\" & TempFileName, Prg.Settings.WebFilesPath & TempFileName)
        Next

        If Not IO.Directory.Exists(Prg.Settings.WebFilesPath & "PHPLibraries") Then
            IO.Directory.CreateDirectory(Prg.Settings.WebFilesPath & "PHPLibraries")
        End If

        For Each TempFileName In IO.Directory.GetFiles(Prg.ResourcePath & "PHP\PHPLibraries\")
            TempFileName = General.GetFileName(TempFileName)
            ConditionalCopyFileWithCommandRemoval(Prg.ResourcePath & "PHP\PHPLibraries\" & TempFileName, Prg.Settings.WebFilesPath & "PHPLibraries\" & TempFileName)
        Next

    End Sub

    ''' <summary>
    ''' Copies a text file while removing the marker "POS command: Do not modify" from it. A missing
    ''' destination is created first; after that the destination is overwritten only if it lacks the
    ''' marker and its content differs. Because written copies never contain the marker, only a
    ''' destination that has had the marker put into it keeps its own content.
    ''' </summary>
    Private Sub ConditionalCopyFileWithCommandRemoval(ByVal TempSourceFileName As String, ByVal TempDestinationFileName As String)

        Dim TempSourceText As String = ""
        TempSourceText = General.LoadBinaryFile(TempSourceFileName)
        TempSourceText = TempSourceText.Replace("POS command: Do not modify", "")

        If Not IO.File.Exists(TempDestinationFileName) Then
            General.SaveBinaryFile(TempDestinationFileName, TempSourceText, False)
        End If

        Dim TempDestinationText As String = ""
        ' A destination created just above is read back equal to the source text, so it is not
        ' written a second time.
        TempDestinationText = General.LoadBinaryFile(TempDestinationFileName)
        If Not TempDestinationText.Contains("POS command: Do not modify") Then
            If General.IsFileDifferentFromString(TempDestinationFileName, TempSourceText) Then
                General.SaveBinaryFile(TempDestinationFileName, TempSourceText, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes everything that does not depend on pictures: the pages, one template file per
    ''' template and language, removal of stale templates, Settings.php, the sort exclusion list,
    ''' the multilingual dictionary, the number-format property list, the member list, default
    ''' .htaccess files, the placeholder picture and the latest products list.
    ''' </summary>
    Private Sub SavePages()
        Prg.SetCulture()

        Dim TempFileName As String = ""
        Dim TempString As String = ""

        If Not IO.Directory.Exists(Prg.Settings.WebFilesPath & "WebStats\") Then
            IO.Directory.CreateDirectory(Prg.Settings.WebFilesPath & "WebStats\")
        End If

        If Not IO.Directory.Exists(Prg.Settings.WebFilesPath & "Templates\") Then
            IO.Directory.CreateDirectory(Prg.Settings.WebFilesPath & "Templates\")
        End If

        If Not IO.Directory.Exists(Prg.Settings.WebFilesPath & "TempFiles\") Then
            IO.Directory.CreateDirectory(Prg.Settings.WebFilesPath & "TempFiles\")
        End If

        ' File.Create truncates an existing SoldItems.txt to empty on every run; Close releases
        ' the handle at once.
        Call IO.File.Create(Prg.Settings.WebFilesPath & "TempFiles\SoldItems.txt").Close()

        For Each TempWebPage As WebPageClass In Pages
            ' Pages pass a depth of 1 to RealtiviseWebPath, while SaveTemplate passes 0.
            TempWebPage.Html = General.RealtiviseWebPath(Prg.Settings.WebFilesPath, 1, TempWebPage.Html)
            Dim FileModified As Boolean = False
            TempFileName = Prg.Settings.WebFilesPath & "Pages\" & TempWebPage.FileName & ".html"
            If General.IsFileDifferentFromString(TempFileName, TempWebPage.Html) Then
                General.SaveBinaryFile(TempFileName, TempWebPage.Html, False)
            End If
        Next

        Dim TemplateFiles As New List(Of String)
        Dim TemplateFileName As String
        ' One file per template and language, named by appending the language number: "main.html"
        ' with two languages gives main0.html and main1.html. Templates with an empty FileName get
        ' no file.
        For Each TempTemplate As WebHtmlTemplateClass In Prg.DB.Business.WebSite.Templates
            If Not TempTemplate.FileName = "" Then
                TemplateFileName = General.GetFileNameWithoutExtension(TempTemplate.FileName)
                Dim TemplateExtension As String = General.GetFileExtension(TempTemplate.FileName)
                For I = 0 To Prg.DB.Business.Tongues.Count - 1
                    SaveTemplate(Prg.Settings.WebFilesPath & "Templates\" & TemplateFileName & I & "." & TemplateExtension, I, TempTemplate)
                    TemplateFiles.Add(TemplateFileName & I & "." & TemplateExtension)
                Next
            End If
        Next

        ' Any file in Templates not produced in this run is sent to the recycle bin through
        ' My.Computer.FileSystem, showing only error dialogs. The .htaccess file is kept, compared
        ' case-insensitively.
        Dim TemplateFileNames As String() = IO.Directory.GetFiles(Prg.Settings.WebFilesPath & "Templates\")
        For Each TempFileName In TemplateFileNames
            Dim TemplateFileNameRelative As String
            TemplateFileNameRelative = General.GetFileName(TempFileName)
            If Not TemplateFileNameRelative.ToLower = ".htaccess" Then
                If Not TemplateFiles.Contains(TemplateFileNameRelative) Then
                    My.Computer.FileSystem.DeleteFile(Prg.Settings.WebFilesPath & "Templates\" & TemplateFileNameRelative, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                End If
            End If
        Next

        ' Settings.php holds alternating keys and values, with booleans written as "1" or "0".
        TempFileName = Prg.Settings.WebFilesPath & "Data\Settings.php"
        Dim WebSiteSettingsIndex As New List(Of String)
        WebSiteSettingsIndex.Add("RequireTrackingForOrdersOver")
        WebSiteSettingsIndex.Add(Prg.DB.Business.WebSite.RequireTrackingForOrdersOver.ToString)
        WebSiteSettingsIndex.Add("DefaultSortProperty")
        WebSiteSettingsIndex.Add(DefaultPropertyIndex.ToString)
        WebSiteSettingsIndex.Add("BaseAddress")
        WebSiteSettingsIndex.Add(Prg.DB.Business.WebSite.WebSiteBaseAddress)
        WebSiteSettingsIndex.Add("OrdersEmail")
        WebSiteSettingsIndex.Add(Prg.DB.Business.WebSite.OrdersEmail)
        WebSiteSettingsIndex.Add("EnableWebStats")
        If Prg.DB.Business.WebSite.EnableWebStats Then
            WebSiteSettingsIndex.Add("1")
        Else
            WebSiteSettingsIndex.Add("0")
        End If
        WebSiteSettingsIndex.Add("UseMetric")
        If Prg.DB.Business.Preferences.UseMetric Then
            WebSiteSettingsIndex.Add("1")
        Else
            WebSiteSettingsIndex.Add("0")
        End If

        TempString = General.EncodeMessage(WebSiteSettingsIndex)


        If General.IsFileDifferentFromString(TempFileName, TempString) Then
            General.SaveBinaryFile(TempFileName, TempString, False)
        End If

        TempFileName = Prg.Settings.WebFilesPath & "Data\ExcludePropertiesFromSort.txt"
        ' When there is nothing to exclude, the file is deleted rather than left empty, so no
        ' stale list remains.
        If Prg.DB.Business.WebSite.PropertiesToExcludeFromSort.Count > 0 Then
            If General.IsFileDifferentFromListOfString(TempFileName, Prg.DB.Business.WebSite.PropertiesToExcludeFromSort) Then
                General.SaveListToUTF8File(TempFileName, Prg.DB.Business.WebSite.PropertiesToExcludeFromSort)
            End If
        Else
            If IO.File.Exists(TempFileName) Then
                IO.File.Delete(TempFileName)
            End If
        End If

        TempFileName = Prg.Settings.WebFilesPath & "Data\MultilingualDictionary.php"
        Dim PropertiesUseNumberFormatFilename As String = Prg.Settings.WebFilesPath & "Data\PropertiesUseNumberFormat.txt"

        Dim TempStringList2 As List(Of String)
        Dim PropertiesUseNumberFormat As New List(Of String)
        Dim MultilingualDictionary As New List(Of String)

        MultilingualDictionary.Add("") 'No translation

        For I = 0 To Prg.DB.Business.PropertyDefinitions.Count - 1
            Dim TempDefinition As PropertyDefinitionClass
            TempDefinition = Prg.DB.Business.PropertyDefinitions(I)

            If TempDefinition.UseNumberFormat Then
                ' This lookup runs after the "-" was inserted, so the number matches the line of
                ' the name in ProductPropertiesIndex.php. A definition that no shown product uses
                ' gives -1.
                PropertiesUseNumberFormat.Add(DataPropertiesIndex.IndexOf(TempDefinition.Name(0)).ToString)
            End If

            TempStringList2 = New List(Of String)
            For II = 0 To Prg.DB.Business.Tongues.Count - 1
                ' One name per language, taken with GetStringListItemWithZeroFallBack for that
                ' language number.
                TempStringList2.Add(General.GetStringListItemWithZeroFallBack(TempDefinition.Name, II))
            Next
            MultilingualDictionary.Add(General.EncodeMessage(TempStringList2))
        Next

        If General.IsFileDifferentFromListOfString(PropertiesUseNumberFormatFilename, PropertiesUseNumberFormat) Then
            General.SaveListToFile(PropertiesUseNumberFormatFilename, PropertiesUseNumberFormat)
        End If

        For I = 0 To Prg.DB.Business.PropertiesValuesDictionary.Count - 1
            MultilingualDictionary.Add(Prg.DB.Business.PropertiesValuesDictionary(I))
        Next

        If General.IsFileDifferentFromListOfString(TempFileName, MultilingualDictionary) Then
            General.SaveListToUTF8File(TempFileName, MultilingualDictionary)
        End If

        ' Three lines per member with login enabled and a non-empty login name and password: the
        ' display name (business name if set, otherwise the person's name), "<ID>-<LoginName>"
        ' such as "42-shop", and the password.
        Dim TempMemberList As New List(Of String)
        For Each TempMember In Prg.DB.Business.Persons
            If TempMember.LoginActivated Then
                If (Not TempMember.LoginName = "") And (Not TempMember.LoginPassword = "") Then
                    Dim LoginName As String = ""
                    If Not TempMember.Business = "" Then
                        LoginName = TempMember.Business
                    Else
                        LoginName = TempMember.Name
                    End If
                    TempMemberList.Add(LoginName)
                    TempMemberList.Add(TempMember.ID & "-" & TempMember.LoginName)
                    TempMemberList.Add(TempMember.LoginPassword)
                End If
            End If
        Next

        TempFileName = Prg.Settings.WebFilesPath & "Data\Members.txt"
        If General.IsFileDifferentFromListOfString(TempFileName, TempMemberList) Then
            General.SaveListToFile(TempFileName, TempMemberList)
        End If

        ' Default access rules that refuse every request for a .php file. They are written only
        ' where no file exists yet. AddHtAccessFile runs after this step and replaces them with
        ' the resource .htaccess unless the file contains the marker text.
        Dim TempList As New List(Of String)
        TempList.Add("<Files ~ ""\.php$"">")
        TempList.Add("  Order allow,deny")
        TempList.Add("  Deny from all")
        TempList.Add("</Files>")
        TempList.Add("")

        If Not IO.File.Exists(Prg.Settings.WebFilesPath & "Data\.htaccess") Then
            General.SaveListToFile(Prg.Settings.WebFilesPath & "Data\.htaccess", TempList)
        End If

        If Not IO.File.Exists(Prg.Settings.WebFilesPath & "Templates\.htaccess") Then
            General.SaveListToFile(Prg.Settings.WebFilesPath & "Templates\.htaccess", TempList)
        End If

        If Not IO.File.Exists(Prg.Settings.WebFilesPath & "TempFiles\.htaccess") Then
            General.SaveListToFile(Prg.Settings.WebFilesPath & "TempFiles\.htaccess", TempList)
        End If

        ' The placeholder picture is copied only when none of the png, jpg or gif variants exists;
        ' File.Copy is called without overwrite.
        If Not IO.File.Exists(Prg.Settings.WebFilesPath & "Pictures\NoPicture.png") _
            And Not IO.File.Exists(Prg.Settings.WebFilesPath & "Pictures\NoPicture.jpg") _
            And Not IO.File.Exists(Prg.Settings.WebFilesPath & "Pictures\NoPicture.gif") _
        Then
            IO.File.Copy(Prg.ResourcePath & "NoPicture.png", Prg.Settings.WebFilesPath & "Pictures\NoPicture.png")
        End If

        AddLatestProducts()

    End Sub

    ''' <summary>
    ''' Produces one language version of a template and saves it when its content changed; a Nothing
    ''' template deletes the file instead. It takes the text for the language (with fallback),
    ''' expands [MenuItems] from the template whose ID is "MenuItem", makes paths relative, and then
    ''' fills in the business and web site placeholders.
    ''' </summary>
    Private Sub SaveTemplate(ByVal TempFileName As String, ByVal TempTongue As Integer, ByRef TempTemplate As WebHtmlTemplateClass)
        Dim TempString As String = ""

        If Not IsNothing(TempTemplate) Then

            TempString = General.GetStringListItemWithZeroFallBack(TempTemplate.Template, TempTongue)

            If TempString.Contains("[MenuItems]") Then
                Dim MenuText As String = ""
                Dim TempWebTemplate As WebHtmlTemplateClass = Nothing
                ' The loop does not stop at the first match, so if several templates have the ID
                ' "MenuItem" the last one is used.
                For Each TempTemplateFound In Prg.DB.Business.WebSite.Templates
                    If TempTemplateFound.ID = "MenuItem" Then
                        TempWebTemplate = TempTemplateFound
                    End If
                Next

                If Not IsNothing(TempWebTemplate) Then
                    ' For each property listed for the menu, [PropertyName] receives the name as
                    ' stored in the list and [PropertyText] receives the definition's name in this
                    ' language.
                    For Each TempTemplateProperty In Prg.DB.Business.WebSite.PropertiesForMenu
                        Dim TempMenuItem As String = General.GetStringListItemWithZeroFallBack(TempWebTemplate.Template, TempTongue)
                        TempMenuItem = TempMenuItem.Replace("[PropertyName]", TempTemplateProperty)

                        Dim PropertyDefinition As PropertyDefinitionClass = Nothing
                        PropertyDefinition = General.FindObjectInObjectList(Prg.DB.Business.PropertyDefinitions, "Name", TempTemplateProperty)

                        Dim PropertyList As New List(Of Object)
                        PropertyList = General.GetPropertyValuesFromObject(PropertyDefinition, "Name")

                        ' PropertyList(0) is the definition's Name list, from which this
                        ' language's entry is taken.
                        TempMenuItem = TempMenuItem.Replace("[PropertyText]", General.GetStringListItemWithZeroFallBack(PropertyList(0), TempTongue))
                        MenuText = MenuText & TempMenuItem
                    Next
                    TempString = TempString.Replace("[MenuItems]", MenuText)
                Else
                    ' Without a MenuItem template the error is logged and the [MenuItems]
                    ' placeholder stays in the output.
                    Prg.ErrorManager.AddError("WebUpdaterClass->SaveTemplate: Could not find template: MenuItem")
                End If

            End If

            TempString = General.RealtiviseWebPath(Prg.Settings.WebFilesPath, 0, TempString)

            TempString = TempString.Replace("[Business.Name]", Prg.DB.Business.Name)

            TempString = TempString.Replace("[WebSite.BaseAddress]", Prg.DB.Business.WebSite.WebSiteBaseAddress)
            ' The domain is the base address up to its first "/": "host/store" gives "host".
            If Prg.DB.Business.WebSite.WebSiteBaseAddress.Contains("/") Then
                TempString = TempString.Replace("[WebSite.Domain]", Prg.DB.Business.WebSite.WebSiteBaseAddress.Substring(0, Prg.DB.Business.WebSite.WebSiteBaseAddress.IndexOf("/")))
            Else
                TempString = TempString.Replace("[WebSite.Domain]", Prg.DB.Business.WebSite.WebSiteBaseAddress)
            End If

            TempString = TempString.Replace("[WebSite.PaymentEmail]", Prg.DB.Business.WebSite.PaypalEmail)
            TempString = TempString.Replace("[WebSite.PaymentCurrency]", Prg.DB.Business.WebSite.PaypalCurrency)
            TempString = TempString.Replace("[WebSite.PaymentCountryCode]", Prg.DB.Business.WebSite.PaypalCountryCode)
            TempString = TempString.Replace("[WebSite.PaymentLanguageCode]", Prg.DB.Business.WebSite.PaypalCountryCode)

            TempString = TempString.Replace("[WebSite.InformationsRequestEmail]", Prg.DB.Business.WebSite.InformationsRequestEmail)

            Dim OtherTongue As Integer
            ' The other language is 1 for language 0 and 0 for every other language, so with three
            ' languages both 1 and 2 point to 0.
            If TempTongue = 0 Then
                OtherTongue = 1
            Else
                OtherTongue = 0
            End If

            ' With a single language there is no other language to link to: the name becomes empty
            ' and the number "0".
            If Prg.DB.Business.Tongues.Count > 1 Then
                TempString = TempString.Replace("[OtherLanguageName]", Prg.DB.Business.Tongues(OtherTongue).Name)
                TempString = TempString.Replace("[OtherLanguageNumber]", OtherTongue)
            Else
                TempString = TempString.Replace("[OtherLanguageName]", "")
                TempString = TempString.Replace("[OtherLanguageNumber]", "0")
            End If

            ' When member login is enabled, [MemberLogin] is left untouched here.
            If Not Prg.DB.Business.WebSite.MemberLoginActivated Then
                TempString = TempString.Replace("[MemberLogin]", "")
            End If

            If General.IsFileDifferentFromString(TempFileName, TempString) Then
                General.SaveBinaryFile(TempFileName, TempString, False)
            End If
        Else
            If IO.File.Exists(TempFileName) Then
                IO.File.Delete(TempFileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the IDs of the latest products to Latest.txt, one per line; when there are none, the
    ''' list is empty.
    ''' </summary>
    Private Sub AddLatestProducts()

        Dim LatestProductsList As List(Of ProductClass) = GetLatestProducts()
        Dim TempList As New List(Of String)
        If LatestProductsList.Count > 0 Then
            For Each TempProduct As ProductClass In LatestProductsList
                TempList.Add(TempProduct.ID)
            Next
        End If

        Dim DestinationFileName As String
        DestinationFileName = Prg.Settings.WebFilesPath & "Data\Latest.txt"
        If General.IsFileDifferentFromListOfString(DestinationFileName, TempList) Then
            General.SaveListToFile(DestinationFileName, TempList)
        End If
    End Sub

    ''' <summary>
    ''' Walks the products from the end of the list backwards, while holding a lock on
    ''' Prg.DB.Business, and collects up to MaxProductsPerPage products that are shown, not flagged
    ''' for deletion, in stock (themselves or through any bundle) and have at least one picture.
    ''' With a limit of 12 and 500 products, it stops at the 12th match or at index 0; a limit of 0
    ''' returns an empty list.
    ''' </summary>
    Private Function GetLatestProducts() As List(Of ProductClass)
        Dim ProductList As New List(Of ProductClass)
        Dim ProductCount As Long
        SyncLock Prg.DB.Business
            ProductCount = Prg.DB.Business.Products.Count - 1
            While (ProductCount >= 0) And (ProductList.Count < Prg.DB.Business.WebSite.MaxProductsPerPage)
                Dim TempProduct As ProductClass = Prg.DB.Business.Products(ProductCount)
                If TempProduct.ShowOnWebSite And Not TempProduct.Delete Then
                    Dim IsProductInStock As Boolean = False
                    If TempProduct.InStock > 0 Then
                        IsProductInStock = True
                    End If
                    For Each TempBundle As BundleClass In TempProduct.Bundles
                        If TempBundle.InStock > 0 Then
                            IsProductInStock = True
                        End If
                    Next
                    If IsProductInStock Then
                        If TempProduct.Pictures.Count > 0 Then
                            ProductList.Add(TempProduct)
                        End If
                    End If
                End If
                ProductCount = ProductCount - 1
            End While
        End SyncLock
        Return ProductList
    End Function

    ''' <summary>
    ''' Encodes a price as MSRP and Price, MemberPrice only when active, and an always present
    ''' Discount sub-record. That sub-record has DiscountType None when the discount is missing or
    ''' inactive, and otherwise the type and value.
    ''' </summary>
    Private Function EncodePrice(ByVal TempPrice As PriceClass) As String
        Prg.SetCulture()
        Dim TempString As String = ""
        Dim TempStringList As List(Of String)

        Dim TempList As New List(Of String)

        TempList.Add("MSRP")
        ' The numeric fields are converted to text implicitly when added to the string list, under
        ' the culture set above.
        TempList.Add(TempPrice.MSRP)

        TempList.Add("Price")
        TempList.Add(TempPrice.Price)

        If TempPrice.MemberPriceActive Then
            TempList.Add("MemberPrice")
            TempList.Add(TempPrice.MemberPrice)
        End If

        TempStringList = New List(Of String)
        If Not IsNothing(TempPrice.Discount) Then
            If TempPrice.Discount.Active Then
                TempStringList.Add("DiscountType")
                TempStringList.Add(TempPrice.Discount.DiscountType.ToString)

                TempStringList.Add("Value")
                TempStringList.Add(TempPrice.Discount.Value.ToString)
            Else
                TempStringList.Add("DiscountType")
                TempStringList.Add(DiscountClass.eDiscountType.None.ToString)
            End If
        Else
            TempStringList.Add("DiscountType")
            TempStringList.Add(DiscountClass.eDiscountType.None.ToString)
        End If

        TempList.Add("Discount")
        TempList.Add(General.EncodeMessage(TempStringList))

        TempString = General.EncodeMessage(TempList)

        Return TempString
    End Function

    ''' <summary>
    ''' Encodes dimensions in metric: non-metric input is first replaced by GetMetricDimension's
    ''' result, and IsMetric is written from that converted object. TempItem is passed ByVal, so
    ''' reassigning it here does not change the caller's variable.
    ''' </summary>
    Private Function EncodeDimensions(ByVal TempItem As DimensionsClass) As String
        Prg.SetCulture()
        Dim TempString As String = ""

        If Not TempItem.IsMetric Then
            TempItem = TempItem.GetMetricDimension()
        End If

        Dim TempList As New List(Of String)
        TempList.Add("Width")
        TempList.Add(TempItem.Width)
        TempList.Add("Height")
        TempList.Add(TempItem.Height)
        TempList.Add("Length")
        TempList.Add(TempItem.Length)
        TempList.Add("Weight")
        TempList.Add(TempItem.Weight)
        TempList.Add("IsMetric")
        If TempItem.IsMetric Then
            TempList.Add("1")
        Else
            TempList.Add("0")
        End If

        TempString = General.EncodeMessage(TempList)

        Return TempString
    End Function

    ''' <summary>
    ''' Encodes a tax with its encoded name list, percentage, compounding flag, RoundUpFrom value
    ''' and the property values of excluded products, each of those encoded with
    ''' EncodePropertyValue.
    ''' </summary>
    Private Function EncodeTax(ByVal TempItem As TaxClass) As String
        Prg.SetCulture()
        Dim TempString As String = ""

        Dim TempList As New List(Of String)

        TempList.Add("Name")
        TempList.Add(General.EncodeMessage(TempItem.Name))

        TempList.Add("Percentage")
        TempList.Add(TempItem.Percentage.ToString)

        TempList.Add("AddPreviousTaxesToTotal")
        TempList.Add(TempItem.AddPreviousTaxesToTotal.ToString)

        TempList.Add("RoundUpFrom")
        TempList.Add(TempItem.RoundUpFrom.ToString)


        Dim PropertyValuesList As New List(Of String)
        For Each TempPropertyValue In TempItem.ExcludedProductsByProperties
            PropertyValuesList.Add(EncodePropertyValue(TempPropertyValue))
        Next

        TempList.Add("ExcludedProductsByProperties")
        TempList.Add(General.EncodeMessage(PropertyValuesList))


        TempString = General.EncodeMessage(TempList)

        Return TempString
    End Function

    ''' <summary>
    ''' Encodes one property value as its encoded Name list plus the Value converted to text.
    ''' </summary>
    Private Function EncodePropertyValue(ByVal TempItem As PropertyValueClass) As String
        Prg.SetCulture()
        Dim TempString As String = ""

        Dim TempList As New List(Of String)
        TempList.Add("Name")
        TempList.Add(General.EncodeMessage(TempItem.Name))
        TempList.Add("Value")
        TempList.Add(TempItem.Value.ToString)

        TempString = General.EncodeMessage(TempList)

        Return TempString
    End Function

    ''' <summary>
    ''' Encodes a shipping rate as name, price, handling fee and the nested box and shipping service
    ''' records; the name is written as is, without EncodeMessage.
    ''' </summary>
    Private Function EncodeShippingRate(ByVal TempItem As ShippingRateClass) As String
        Prg.SetCulture()
        Dim TempString As String = ""
        Dim TempList As New List(Of String)

        TempList.Add("Name")
        TempList.Add(TempItem.Name)
        TempList.Add("Price")
        TempList.Add(TempItem.Price.ToString)
        TempList.Add("HandlingFee")
        TempList.Add(TempItem.HandlingFee.ToString)
        TempList.Add("Box")
        TempList.Add(EncodeBox(TempItem.Box))

        TempList.Add("ShippingService")
        TempList.Add(EncodeShippingService(TempItem.ShippingService))

        TempString = General.EncodeMessage(TempList)

        Return TempString
    End Function

    ''' <summary>
    ''' Encodes a box with metric dimensions and MaxTotalDimension in centimetres. Boxes built by
    ''' GetShippingRates are already converted and flagged metric, so the conversion branch does not
    ''' run for them.
    ''' </summary>
    Private Function EncodeBox(ByVal TempItem As BoxClass) As String
        Prg.SetCulture()
        Dim TempString As String = ""

        Dim TempList As New List(Of String)

        TempList.Add("Name")
        TempList.Add(TempItem.Name)

        TempList.Add("Dimensions")
        TempList.Add(EncodeDimensions(TempItem.Dimensions))

        Dim TempMaxTotalDimension As Decimal
        TempMaxTotalDimension = TempItem.MaxTotalDimension
        If Not TempItem.IsMetric Then
            TempMaxTotalDimension = General.ConvertInchesToCM(TempMaxTotalDimension)
        End If

        TempList.Add("MaxTotalDimension")
        TempList.Add(TempMaxTotalDimension.ToString)

        TempString = General.EncodeMessage(TempList)

        Return TempString
    End Function

    ''' <summary>
    ''' Encodes a shipping service with MaxWeight in kilograms, converting from pounds when the
    ''' service is not metric, plus its tracking, air and delivery-day fields.
    ''' </summary>
    Private Function EncodeShippingService(ByVal TempItem As ShippingServiceClass) As String
        Prg.SetCulture()
        Dim TempString As String = ""

        Dim TempList As New List(Of String)

        TempList.Add("Name")
        TempList.Add(General.EncodeMessage(TempItem.Name))

        If TempItem.IsMetric Then
            TempList.Add("MaxWeight")
            TempList.Add(TempItem.MaxWeight.ToString)
        Else
            TempList.Add("MaxWeight")
            TempList.Add(General.ConvertLbsToKgs(TempItem.MaxWeight).ToString)
        End If

        TempList.Add("HasTrackingNumber")
        TempList.Add(TempItem.HasTrackingNumber.ToString)

        TempList.Add("ShippedByAir")
        TempList.Add(TempItem.ShippedByAir.ToString)

        TempList.Add("MinDeliveryDays")
        TempList.Add(TempItem.MinDeliveryDays.ToString)

        TempList.Add("MaxDeliveryDays")
        TempList.Add(TempItem.MaxDeliveryDays.ToString)

        TempString = General.EncodeMessage(TempList)

        Return TempString
    End Function

    ''' <summary>
    ''' Encodes a shipping location: its name, its taxes, and the rates derived from the shipping
    ''' grid, sorted by the nested ShippingService.MaxWeight path.
    ''' </summary>
    Private Function EncodeShippingLocation(ByVal TempItem As ShippingLocationClass) As String
        Prg.SetCulture()
        Dim TempString As String = ""

        Dim TempList As New List(Of String)
        Dim TempSource As Object


        TempList.Add("Name")
        TempList.Add(General.EncodeMessage(TempItem.Name))

        Dim TempStringList As New List(Of String)
        For Each TempTax In TempItem.Taxes
            TempStringList.Add(EncodeTax(TempTax))
        Next

        TempList.Add("Taxes")
        TempList.Add(General.EncodeMessage(TempStringList))

        ' Rates are rebuilt from the shipping grid for this location's zones, not read from a
        ' stored list.
        Dim TempShippingRates As List(Of ShippingRateClass) = GetShippingRates(TempItem)
        Dim FinalList As New List(Of Object)
        Dim TempSourceList As New List(Of Object)
        For Each TempSource In TempShippingRates
            TempSourceList.Add(TempSource)
        Next
        FinalList = General.GetSortedObjects(TempSourceList, "ShippingService.MaxWeight", False, 0)

        TempStringList = New List(Of String)

        For Each TempSource In FinalList
            TempStringList.Add(EncodeShippingRate(TempSource))
        Next

        TempList.Add("Rates")
        TempList.Add(General.EncodeMessage(TempStringList))

        TempString = General.EncodeMessage(TempList)

        Return TempString
    End Function

    ''' <summary>
    ''' Encodes a coupon as code, value, IsPercentage as "1" or "0", minimum order and expiration
    ''' date in the current culture's short date format.
    ''' </summary>
    Private Function EncodeCoupon(ByVal TempItem As CouponClass) As String
        Prg.SetCulture()
        Dim TempString As String = ""

        Dim TempList As New List(Of String)
        TempList.Add("Code")
        TempList.Add(TempItem.Code)
        TempList.Add("Value")
        TempList.Add(TempItem.Value.ToString)
        TempList.Add("IsPercentage")
        If TempItem.IsPercentage Then
            TempList.Add("1")
        Else
            TempList.Add("0")
        End If
        TempList.Add("MinimumOrder")
        TempList.Add(TempItem.MinimumOrder.ToString)
        TempList.Add("ExpirationDate")
        TempList.Add(TempItem.ExpirationDate.ToShortDateString)

        TempString = General.EncodeMessage(TempList)

        Return TempString
    End Function

    ''' <summary>
    ''' Turns the shipping grid into rates for one location. For every zone the location uses, it
    ''' finds the zone's column by case-insensitive name (first match), then builds one rate per
    ''' grid item from that column's price and the grid's handling fee, a box made from the item's
    ''' limits, and a service carrying the weight limit. Everything is converted to metric, and
    ''' rates with a zero price are dropped after a message.
    ''' </summary>
    Private Function GetShippingRates(ByRef TempLocation As ShippingLocationClass) As List(Of ShippingRateClass)
        Dim ShippingRates As New List(Of ShippingRateClass)
        Dim GridItemsList As List(Of ShippingGridItemClass) = GetShippingGridItems()
        Dim ZoneData As Dictionary(Of String, List(Of ShippingGridItemClass)) = GetShippingZoneData(TempLocation.ZoneNamesToUse, GridItemsList)

        For Each TempSGItemList As KeyValuePair(Of String, List(Of ShippingGridItemClass)) In ZoneData
            Dim ZoneIndex As Integer = -1
            For ZoneI As Integer = 0 To Prg.DB.Business.ShippingGrid.ZoneNames.Count - 1
                If ZoneIndex = -1 AndAlso Prg.DB.Business.ShippingGrid.ZoneNames(ZoneI).ToLower = TempSGItemList.Key.ToLower Then
                    ZoneIndex = ZoneI
                End If
            Next
            For Each TempSGItem As ShippingGridItemClass In TempSGItemList.Value

                Dim ShippingRate As New ShippingRateClass
                ShippingRate.Name = TempSGItem.Name
                ShippingRate.Price = TempSGItem.ZoneValues(ZoneIndex)
                ShippingRate.HandlingFee = Prg.DB.Business.ShippingGrid.HandlingFee
                Dim Box As New BoxClass

                ' A box is built when height, length, width and weight are all nonzero, or when a
                ' cubic size is set; otherwise a message box appears and the rate gets an empty
                ' BoxClass.
                If (Not (TempSGItem.MaxHeight = 0) And Not (TempSGItem.MaxLength = 0) And Not (TempSGItem.MaxWidth = 0) And Not (TempSGItem.MaxWeight = 0)) Or Not (TempSGItem.MaxCubicSize = 0) Then

                    ' A cubic size of 100 names the box "100 cm" (or "100 in"); with no cubic
                    ' size, 40 by 30 by 20 gives "40x30x20 cm".
                    If Not TempSGItem.MaxCubicSize = 0 Then
                        Box.Name = TempSGItem.MaxCubicSize.ToString
                    Else
                        Box.Name = TempSGItem.MaxLength.ToString & "x" & TempSGItem.MaxWidth.ToString & "x" & TempSGItem.MaxHeight.ToString
                    End If

                    If TempSGItem.IsMetric Then
                        Box.Name = Box.Name & " cm"
                    Else
                        Box.Name = Box.Name & " in"
                    End If

                    Dim BoxDimensions As New DimensionsClass
                    BoxDimensions.Length = TempSGItem.MaxLength
                    BoxDimensions.Width = TempSGItem.MaxWidth
                    BoxDimensions.Height = TempSGItem.MaxHeight
                    ' The box carries no weight; the weight limit goes on the shipping service
                    ' below.
                    BoxDimensions.Weight = 0D
                    BoxDimensions.IsMetric = TempSGItem.IsMetric
                    Box.Dimensions = BoxDimensions
                    Box.MaxTotalDimension = TempSGItem.MaxCubicSize
                    Box.IsMetric = TempSGItem.IsMetric
                    ' Boxes in inches are converted to centimetres and flagged metric, so later
                    ' encoders receive metric values.
                    If Not Box.IsMetric Then
                        Box.Dimensions = Box.Dimensions.GetMetricDimension
                        Box.MaxTotalDimension = General.ConvertInchesToCM(Box.MaxTotalDimension)
                        Box.IsMetric = True
                    End If
                Else
                    ' MsgBox is modal, so the update waits here until the message is dismissed.
                    MsgBox("WebUpdaterClass->GetShippingRates: Dimensions not set for: " & TempSGItem.Name)
                End If
                ShippingRate.Box = Box
                Dim ShippingService As New ShippingServiceClass
                ShippingService.Name.Add(TempSGItem.Name)

                ShippingService.MaxWeight = TempSGItem.MaxWeight
                ShippingService.IsMetric = TempSGItem.IsMetric
                ShippingService.HasTrackingNumber = TempSGItem.HasTracking
                ' The grid has no air or delivery-day data, so these fields get fixed values.
                ShippingService.ShippedByAir = False
                ShippingService.MinDeliveryDays = 0
                ShippingService.MaxDeliveryDays = 0
                ' Pound limits are converted to kilograms and the service is flagged metric, so
                ' EncodeShippingService writes the value unchanged.
                If Not ShippingService.IsMetric Then
                    ShippingService.MaxWeight = General.ConvertLbsToKgs(ShippingService.MaxWeight)
                    ShippingService.IsMetric = True
                End If
                ShippingRate.ShippingService = ShippingService

                If ShippingRate.Price <> 0 Then
                    ShippingRates.Add(ShippingRate)
                Else
                    MsgBox("WebUpdaterClass->GetShippingRates: Rate price is zero.")
                End If
            Next
        Next

        Return ShippingRates
    End Function

    ''' <summary>
    ''' GridRowsData is an encoded list of rows; each row is decoded again into a string list and
    ''' loaded into a ShippingGridItemClass in order.
    ''' </summary>
    Private Function GetShippingGridItems() As List(Of ShippingGridItemClass)
        Dim ShippingGridItems As New List(Of ShippingGridItemClass)
        Dim ShippingGridRowsDataList As List(Of String) = General.DecodeMessage(Prg.DB.Business.ShippingGrid.GridRowsData)
        Dim StringListList As New List(Of List(Of String))

        For Each TempString In ShippingGridRowsDataList
            StringListList.Add(General.DecodeMessage(TempString))
        Next

        Dim TempList As New List(Of String)

        For Each TempList In StringListList
            Dim TempGridItem As New ShippingGridItemClass
            TempGridItem.LoadFromList(TempList)
            ShippingGridItems.Add(TempGridItem)
        Next

        Return ShippingGridItems
    End Function

    'Get a dictionary (Key = ZoneName, Value = ShippingGridItems for that zone)
    Private Function GetShippingZoneData(ByVal TempZoneNames As List(Of String), ByRef TempShippingGridData As List(Of ShippingGridItemClass)) As Dictionary(Of String, List(Of ShippingGridItemClass))
        ' Zone names become dictionary keys, so the same name appearing twice in the location's
        ' list makes Dictionary.Add throw an ArgumentException.
        Dim ReturnValue As New Dictionary(Of String, List(Of ShippingGridItemClass))

        For Each TempName As String In TempZoneNames
            ReturnValue.Add(TempName, GetShippingZoneData(TempName, TempShippingGridData))
        Next

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Returns the grid items that have a nonzero price in the column whose zone name matches,
    ''' ignoring case. If the name matches several columns, an item can be added once per matching
    ''' column. An unknown name logs an error and returns an empty list, so that zone contributes no
    ''' rates.
    ''' </summary>
    Private Function GetShippingZoneData(ByVal TempZoneName As String, ByRef TempShippingGridData As List(Of ShippingGridItemClass)) As List(Of ShippingGridItemClass)
        Dim ReturnValue As New List(Of ShippingGridItemClass)
        Dim ShippingGrid As ShippingGridClass = Prg.DB.Business.ShippingGrid
        Dim FoundZoneIndex As Integer = -1
        Dim ZoneFound As Boolean = False
        For I = 0 To ShippingGrid.ZoneNames.Count - 1
            If ShippingGrid.ZoneNames(I).ToLower = TempZoneName.ToLower Then
                ZoneFound = True
                For Each TempShippingGridItem As ShippingGridItemClass In TempShippingGridData
                    ' Every grid item needs a ZoneValues entry for each zone column, since it is
                    ' indexed by the column number.
                    If Not TempShippingGridItem.ZoneValues(I) = 0 Then
                        ReturnValue.Add(TempShippingGridItem)
                    End If
                Next

            End If
        Next

        If Not ZoneFound Then
            Prg.ErrorManager.AddError("WebUpdaterClass->GetShippingZoneData: Zone name not found in ShippingGridData: " & TempZoneName)
        End If

        Return ReturnValue
    End Function
#End Region

End Class
