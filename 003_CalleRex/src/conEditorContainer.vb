''' <summary>
''' Hosts at most one editor control, chosen at run time from the object it is given, and passes
''' that editor's finish events on to its own listeners. The constructor either shows Prg.DemoObject
''' first and builds the editor only when the demo's continue button is clicked, or calls SetEditor
''' at once. SetEditor picks the editor from the object's runtime type name (or, for a String, from
''' the string's text) plus an optional sub-object selector, reloads most objects by WorkUID, wires
''' the editor's EditOK and EditCanceled to this container and docks it to fill. Either handler
''' first calls RemoveHandlers, which switches on the same EditorType and SubObject keys to cast,
''' unsubscribe, remove and dispose the editor, and then raises this container's EditOK or
''' EditCanceled with Me as the sender argument.
''' </summary>
Public Class conEditorContainer

    ' *
    ' * Constructor
    ' *

    ' * If a Tempobject is passed, use its type to create the specific
    ' * Editor used to edit this object type
    ' *
    ' * Else tempobject is nothing and the classname is the name of the
    ' * derived class (ex: invoice payments) used to create the specified 
    ' * editor

    Private EditorControl As Control = Nothing
    Public EditorButton = Nothing
    Public OldControl = Nothing

    ''' <summary>
    ''' Sub-object selector from the last SetEditor call, already turned from Nothing into "".
    ''' RemoveHandlers reads it to pick the same editor class that SetEditor built, so the two
    ''' Select Case blocks must keep identical sub-object labels.
    ''' </summary>
    Private SubObject = Nothing

    ''' <summary>
    ''' Takes two paths. With a demo object present, the arguments are stored and the demo control
    ''' is shown until its continue button is clicked. Otherwise SetEditor builds the real editor
    ''' immediately. TempObject is ByRef and is passed ByRef to SetEditor, so on the direct path the
    ''' caller's variable ends up holding the object that SetEditor reloaded.
    ''' </summary>
    Public Sub New(Optional ByRef TempObject = Nothing, Optional ByVal TempSubObject = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

        ' if showing demo
        If Not IsNothing(Prg.DemoObject) Then
            ' The arguments are kept in fields because SetEditor runs later, from DemoContinue,
            ' after the constructor has returned.
            DemoTempObject = TempObject
            DemoTempSubObject = TempSubObject

            ' While the demo is shown, EditorControl points at the demo object rather than at an
            ' editor. DemoContinue clears it before it builds the real editor.
            EditorControl = Prg.DemoObject
            ' Subscribes DemoContinue so that clicking the demo's continue button swaps the demo
            ' for the real editor.
            AddHandler Prg.DemoObject.bContinue.Click, AddressOf DemoContinue
            EditorControl.Dock = DockStyle.Fill
            Me.Controls.Add(EditorControl)
            ' Runs after the demo control has been docked and added to this container, so it
            ' positions the button within the final layout.
            Prg.DemoObject.SetContinuePosition()
        Else
            SetEditor(TempObject, TempSubObject)
        End If

    End Sub

    Dim DemoTempObject = Nothing
    Dim DemoTempSubObject = Nothing
    ''' <summary>
    ''' Swaps the demo for the real editor. It unsubscribes first, so a later click on the same
    ''' button cannot build a second editor. It then clears EditorControl, so that if SetEditor
    ''' builds nothing the check at the end of SetEditor does not add the demo again. Last, it calls
    ''' SetEditor with the stored arguments and takes the demo out of Controls.
    ''' </summary>
    Private Sub DemoContinue(ByVal sender As System.Object, ByVal e As System.EventArgs)

        RemoveHandler Prg.DemoObject.bContinue.Click, AddressOf DemoContinue
        EditorControl = Nothing
        SetEditor(DemoTempObject, DemoTempSubObject)
        ' The demo is removed through Prg.DemoObject because EditorControl no longer refers to it.
        ' Since this runs after SetEditor, the new editor is already in Controls when the demo
        ' leaves.
        Me.Controls.Remove(Prg.DemoObject)

    End Sub

    ''' <summary>
    ''' Key that RemoveHandlers switches on. It holds the full runtime type name of the object (for
    ''' example "DBClasses.TaxClass"), the special string itself (for example "Invoice Payments"),
    ''' or "DBClasses.FileClass.Picture" for picture files. It stays Nothing when no object is
    ''' given, and VB compares Nothing equal to "", which is the case RemoveHandlers exits on.
    ''' </summary>
    Private EditorType As String
    Private GroupType As String

    ''' <summary>
    ''' Chooses, constructs and wires the editor for TempObject. For most database types the object
    ''' is reloaded by its WorkUID before the editor gets it. A String selects a special invoice
    ''' editor, which is given SubObject instead. The editor is added to Controls only when some
    ''' branch has set EditorControl.
    ''' </summary>
    Private Sub SetEditor(Optional ByRef TempObject = Nothing, Optional ByVal TempSubObject = Nothing)

        Prg.SetCulture()

        ' Turns a missing sub-object into "" so the Select Case blocks here and in RemoveHandlers
        ' compare against a string. For example, a PersonClass with no sub-object matches Case ""
        ' and gets the person editor.
        If IsNothing(TempSubObject) Then
            TempSubObject = ""
        End If
        SubObject = TempSubObject

        ' With no object, nothing is built. EditorType and EditorControl stay unset, no child
        ' control is added, and RemoveHandlers later exits at its first check.
        If Not IsNothing(TempObject) Then

            ' Defaults the key to the full type name. Each Case label below must match
            ' RemoveHandlers' label for the same type exactly, including the namespace prefix.
            EditorType = TempObject.GetType.ToString
            Select Case TempObject.GetType.ToString

                ' A String selects one of four special invoice editors. EditorType is replaced by
                ' the string itself so RemoveHandlers finds the same branch, and each of these
                ' editors receives SubObject, not a database object.
                Case "System.String"
                    Select Case TempObject

                        Case "Invoice Payments"
                            EditorType = TempObject
                            Dim eo = New conPOSPaymentsEditor(SubObject)
                            EditorControl = eo
                            AddHandler eo.EditOK, AddressOf EditOKHandler
                            AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                        Case "Invoice Discounts"
                            EditorType = TempObject
                            Dim eo = New conPOSDiscountsEditor(SubObject)
                            EditorControl = eo
                            AddHandler eo.EditOK, AddressOf EditOKHandler
                            AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                        Case "Invoice Shipping Infos"
                            EditorType = TempObject
                            Dim eo = New conPOSShippingInfosEditor(SubObject)
                            EditorControl = eo
                            AddHandler eo.EditOK, AddressOf EditOKHandler
                            AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                        Case "Invoice Deposit"
                            EditorType = TempObject
                            Dim eo = New conPOSDepositEditor(SubObject)
                            EditorControl = eo
                            AddHandler eo.EditOK, AddressOf EditOKHandler
                            AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                        Case Else
                            ' An unknown string only shows a message box. No editor is attached,
                            ' and EditorType keeps the value "System.String".
                            MsgBox("conEditorContainer->New: Unknown Special Editor: " + TempObject)

                    End Select


                ' Pattern shared by most database branches below: fetch the object again by its
                ' WorkUID, build the matching editor on the fetched copy, and subscribe both
                ' finish events to this container's handlers.
                Case "DBClasses.AddressClass"
                    TempObject = Prg.DB.ProcessDataRequestGetAddress(TempObject.WorkUID)
                    Dim eo = New conAddressEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.BoxClass"
                    TempObject = Prg.DB.ProcessDataRequestGetBox(TempObject.WorkUID)
                    Dim eo = New conBoxEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.BundleClass"
                    TempObject = Prg.DB.ProcessDataRequestGetBundle(TempObject.WorkUID)
                    Dim eo = New conBundleEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                ' The business object is not fetched by WorkUID. The request is made and the
                ' result is then read from Prg.DB.Business. The sub-object
                ' "PropertiesValuesDictionary" selects the dictionary editor, which also receives
                ' that name. Any other value, including "", selects the business editor.
                Case "DBClasses.BusinessClass"
                    Prg.DB.ProcessDataRequestGetBusiness()
                    TempObject = Prg.DB.Business
                    Select Case TempSubObject
                        Case "PropertiesValuesDictionary"
                            Dim eo = New conDictionaryEditor(TempObject, TempSubObject)
                            EditorControl = eo
                            AddHandler eo.EditOK, AddressOf EditOKHandler
                            AddHandler eo.EditCanceled, AddressOf EditCanceledHandler
                        Case Else
                            Dim eo = New conBusinessEditor(TempObject)
                            EditorControl = eo
                            AddHandler eo.EditOK, AddressOf EditOKHandler
                            AddHandler eo.EditCanceled, AddressOf EditCanceledHandler
                    End Select

                Case "DBClasses.BusinessHoursClass"
                    TempObject = Prg.DB.ProcessDataRequestGetBusinessHours(TempObject.WorkUID)
                    Dim eo = New conBusinessHoursEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.BusinessPreferencesClass"
                    TempObject = Prg.DB.ProcessDataRequestGetBusinessPreferences(TempObject.WorkUID)
                    Dim eo = New conBusinessPreferences(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.ContactPhoneClass"
                    TempObject = Prg.DB.ProcessDataRequestGetContactPhone(TempObject.WorkUID)
                    Dim eo = New conContactPhoneEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.ContactEmailClass"
                    TempObject = Prg.DB.ProcessDataRequestGetContactEmail(TempObject.WorkUID)
                    Dim eo = New conContactEmailEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.ContactWebSiteClass"
                    TempObject = Prg.DB.ProcessDataRequestGetContactWebSite(TempObject.WorkUID)
                    Dim eo = New conContactWebSiteEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.CostClass"
                    TempObject = Prg.DB.ProcessDataRequestGetCost(TempObject.WorkUID)
                    Dim eo = New conCostEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.CouponClass"
                    TempObject = Prg.DB.ProcessDataRequestGetCoupon(TempObject.WorkUID)
                    Dim eo = New conCouponEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.DepositClass"
                    TempObject = Prg.DB.ProcessDataRequestGetDeposit(TempObject.WorkUID)
                    Dim eo = New conDepositEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.DimensionsClass"
                    TempObject = Prg.DB.ProcessDataRequestGetDimensions(TempObject.WorkUID)
                    Dim eo = New conDimensionsEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                ' Only file names ending in ".jpg" get an editor, and ToLower makes the test
                ' case-insensitive. For example, "Photo.JPG" becomes "photo.jpg" and matches,
                ' while "photo.jpeg" does not. The ".Picture" suffix makes the key
                ' "DBClasses.FileClass.Picture", which RemoveHandlers expects. Any other extension
                ' is logged through Prg.ErrorManager and no editor is built.
                Case "DBClasses.FileClass"
                    TempObject = Prg.DB.ProcessDataRequestGetFile(TempObject.WorkUID)
                    If TempObject.FileName.ToLower.EndsWith(".jpg") Then
                        EditorType = EditorType & ".Picture"
                        Dim eo = New conPictureEditor(TempObject)
                        EditorControl = eo
                        AddHandler eo.EditOK, AddressOf EditOKHandler
                        AddHandler eo.EditCanceled, AddressOf EditCanceledHandler
                    Else
                        Prg.ErrorManager.AddError("conEditorContainer->New: Implement editor for file type: " & General.GetFileExtension(TempObject.filename))
                    End If

                Case "DBClasses.GroupPropertyDefinitionsClass"
                    TempObject = Prg.DB.ProcessDataRequestGetGroupPropertyDefinitions(TempObject.WorkUID)
                    Dim eo = New conGroupEditor(TempObject, "")
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.InvoiceTemplateClass"
                    TempObject = Prg.DB.ProcessDataRequestGetInvoiceTemplate(TempObject.WorkUID)
                    Dim eo = New conInvoiceTemplateEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler
                Case "DBClasses.LocationClass"
                    TempObject = Prg.DB.ProcessDataRequestGetLocation(TempObject.WorkUID)
                    Dim eo = New conLocationEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.PriceClass"
                    TempObject = Prg.DB.ProcessDataRequestGetPrice(TempObject.WorkUID)
                    Dim eo = New conPriceEditor(TempObject, "")
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.ProductListClass"
                    TempObject = Prg.DB.ProcessDataRequestGetProductList(TempObject.WorkUID)
                    Dim eo = New conProductListEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                ' Only two sub-object values are handled: "" gives the person editor and
                ' "LoginInfos" gives the login-info editor. Any other value leaves EditorControl
                ' unset, so nothing is added to the container.
                Case "DBClasses.PersonClass"
                    TempObject = Prg.DB.ProcessDataRequestGetPerson(TempObject.WorkUID)
                    Select Case TempSubObject
                        Case ""
                            Dim eo = New conPersonEditor(TempObject)
                            EditorControl = eo
                            AddHandler eo.EditOK, AddressOf EditOKHandler
                            AddHandler eo.EditCanceled, AddressOf EditCanceledHandler
                        Case "LoginInfos"
                            Dim eo = New conLoginInfoEditor(TempObject, "")
                            EditorControl = eo
                            AddHandler eo.EditOK, AddressOf EditOKHandler
                            AddHandler eo.EditCanceled, AddressOf EditCanceledHandler
                    End Select

                ' The sub-object "InStock" selects the stock editor. Every other value, including
                ' "", selects the general product editor.
                Case "DBClasses.ProductClass"
                    TempObject = Prg.DB.ProcessDataRequestGetProduct(TempObject.WorkUID)
                    Select Case TempSubObject
                        Case "InStock"
                            Dim eo = New conProductInStockEditor(TempObject)
                            EditorControl = eo
                            AddHandler eo.EditOK, AddressOf EditOKHandler
                            AddHandler eo.EditCanceled, AddressOf EditCanceledHandler
                        Case Else
                            Dim eo = New conProductEditor(TempObject)
                            EditorControl = eo
                            AddHandler eo.EditOK, AddressOf EditOKHandler
                            AddHandler eo.EditCanceled, AddressOf EditCanceledHandler
                    End Select


                Case "DBClasses.PropertyDefinitionClass"
                    TempObject = Prg.DB.ProcessDataRequestGetPropertyDefinition(TempObject.WorkUID)
                    Dim eo = New conPropertyDefinitionEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.PropertyValueClass"
                    TempObject = Prg.DB.ProcessDataRequestGetPropertyValue(TempObject.WorkUID)
                    Dim eo = New conPropertyValueEditor(TempObject, "")
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                ' Unlike the other database branches, the purchase object goes to its editor as
                ' given, without being fetched again by WorkUID.
                Case "DBClasses.PurchaseClass"
                    Dim eo = New conPurchaseEditor(TempObject, "")
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.SalesRepClass"
                    TempObject = Prg.DB.ProcessDataRequestGetSalesRep(TempObject.WorkUID)
                    Dim eo = New conSalesRepEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.ShippingGridClass"
                    TempObject = Prg.DB.ProcessDataRequestGetShippingGrid(TempObject.WorkUID)
                    Dim eo = New conShippingGridEditor(TempObject, "")
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.ShippingLocationClass"
                    TempObject = Prg.DB.ProcessDataRequestGetShippingLocation(TempObject.WorkUID)
                    Dim eo = New conShippingLocationEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.ShippingRateClass"
                    TempObject = Prg.DB.ProcessDataRequestGetShippingRate(TempObject.WorkUID)
                    Dim eo = New conShippingRateEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.ShippingServiceClass"
                    TempObject = Prg.DB.ProcessDataRequestGetShippingService(TempObject.WorkUID)
                    Dim eo = New conShippingServicesEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                ' The sub-objects "PaymentMethods" and "ShippingServices" both select the generic
                ' list editor, which receives the sub-object name to know which list to edit.
                ' Anything else selects the store editor.
                Case "DBClasses.StoreClass"
                    TempObject = Prg.DB.ProcessDataRequestGetStore(TempObject.WorkUID)
                    Select Case TempSubObject
                        Case "PaymentMethods", "ShippingServices"
                            Dim eo = New conListEditor(TempObject, TempSubObject)
                            EditorControl = eo
                            AddHandler eo.EditOK, AddressOf EditOKHandler
                            AddHandler eo.EditCanceled, AddressOf EditCanceledHandler
                        Case Else
                            Dim eo = New conStoreEditor(TempObject, "")
                            EditorControl = eo
                            AddHandler eo.EditOK, AddressOf EditOKHandler
                            AddHandler eo.EditCanceled, AddressOf EditCanceledHandler
                    End Select

                Case "DBClasses.SupplierClass"
                    TempObject = Prg.DB.ProcessDataRequestGetSupplier(TempObject.WorkUID)
                    Dim eo = New conSupplierEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.SupplierCodeClass"
                    TempObject = Prg.DB.ProcessDataRequestGetSupplierCode(TempObject.WorkUID)
                    Dim eo = New conSupplierCodeEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.TaxClass"
                    TempObject = Prg.DB.ProcessDataRequestGetTax(TempObject.WorkUID)
                    Dim eo = New conTaxEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.TongueClass"
                    TempObject = Prg.DB.ProcessDataRequestGetTongue(TempObject.WorkUID)
                    Dim eo = New conTongueEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.WebHtmlTemplateClass"
                    TempObject = Prg.DB.ProcessDataRequestGetWebHtmlTemplate(TempObject.WorkUID)
                    Dim eo = New conWebHtmlTemplateEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.WebSiteClass"
                    TempObject = Prg.DB.ProcessDataRequestGetWebSite(TempObject.WorkUID)
                    Dim eo = New conWebSiteEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                Case "DBClasses.WeightPriceUnitClass"
                    TempObject = Prg.DB.ProcessDataRequestGetWeightPriceUnit(TempObject.WorkUID)
                    Dim eo = New conWeightPriceUnitEditor(TempObject)
                    EditorControl = eo
                    AddHandler eo.EditOK, AddressOf EditOKHandler
                    AddHandler eo.EditCanceled, AddressOf EditCanceledHandler

                ' An unrecognised type is logged and no editor is built. EditorType keeps the
                ' unknown type name.
                Case Else
                    Prg.ErrorManager.AddError("conEditorContainer->New: Unknown Object Type: " & TempObject.GetType.ToString)

            End Select


            ' Runs only when a branch above built an editor. The editor is translated through
            ' Prg.Language before it is added to Controls and shown.
            If Not IsNothing(EditorControl) Then
                EditorControl.Dock = DockStyle.Fill
                Prg.Language.TranslateForm(EditorControl)
                Me.Controls.Add(EditorControl)
            End If

        End If

    End Sub

    ' pass the EditOK event up
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object, ByRef TempEditorControl As conEditorContainer)

    '
    ' Handle EditOK Event
    '
    Private Sub EditOKHandler(ByVal TempWorkUID As Long, ByVal TempList As Object)

        ' Detaches, removes and disposes the editor before the event is raised. Listeners
        ' therefore receive a container that no longer holds its editor, and a second call from
        ' the same editor cannot reach this handler.
        RemoveHandlers()

        ' A Nothing result always counts as a cancel. "Invoice Payments" always reports OK when
        ' its result is not Nothing, even if that result is empty.
        If Not IsNothing(TempList) Then
            Select Case EditorType
                Case "Invoice Payments"
                    RaiseEvent EditOK(TempWorkUID, TempList, Me)
                Case Else
                    ' For every other editor, a single DBClasses object counts as OK. Any other
                    ' result is treated as a collection: a Count above 0 reports OK, and a Count
                    ' of 0 is turned into a cancel. For example, a list editor that returns an
                    ' empty list of 0 items makes this container raise EditCanceled, not EditOK.
                    If TempList.GetType.ToString.StartsWith("DBClasses.") Then
                        RaiseEvent EditOK(TempWorkUID, TempList, Me)
                    ElseIf TempList.Count > 0 Then
                        RaiseEvent EditOK(TempWorkUID, TempList, Me)
                    Else
                        RaiseEvent EditCanceled(TempWorkUID, Me)
                    End If
            End Select
        Else
            RaiseEvent EditCanceled(TempWorkUID, Me)
        End If

    End Sub

    ' Edit was Canceled, 
    Public Event EditCanceled(ByVal TempWorkUID As Long, ByRef TempEditorControl As conEditorContainer)

    '
    ' Handle EditCanceled Event
    '
    Private Sub EditCanceledHandler(ByVal TempWorkUID)
        ' As in EditOKHandler, the editor is torn down before listeners are told, so they get an
        ' empty container.
        RemoveHandlers()
        RaiseEvent EditCanceled(TempWorkUID, Me)
    End Sub

    ' remove handlers
    Private Sub RemoveHandlers()

        ' An empty key means SetEditor never built an editor, because no object was given. The
        ' method returns before it casts or disposes EditorControl.
        If EditorType = "" Then Exit Sub

        ' Each case casts EditorControl to the class SetEditor built for that key. CType throws
        ' InvalidCastException if the two switches disagree, so any editor added to SetEditor
        ' needs a matching case here.
        Select Case EditorType

            Case "Invoice Payments"
                Dim eo = CType(EditorControl, conPOSPaymentsEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "Invoice Discounts"
                Dim eo = CType(EditorControl, conPOSDiscountsEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "Invoice Shipping Infos"
                Dim eo = CType(EditorControl, conPOSShippingInfosEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "Invoice Deposit"
                Dim eo = CType(EditorControl, conPOSDepositEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.AddressClass"
                Dim eo = CType(EditorControl, conAddressEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.BoxClass"
                Dim eo = CType(EditorControl, conBoxEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.BundleClass"
                Dim eo = CType(EditorControl, conBundleEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            ' SubObject holds the normalised value that SetEditor saw, so the same sub-object
            ' branch is taken as when the editor was built.
            Case "DBClasses.BusinessClass"
                Select Case SubObject
                    Case "PropertiesValuesDictionary"
                        Dim eo = CType(EditorControl, conDictionaryEditor)
                        RemoveHandler eo.EditOK, AddressOf EditOKHandler
                        RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler
                    Case Else
                        Dim eo = CType(EditorControl, conBusinessEditor)
                        RemoveHandler eo.EditOK, AddressOf EditOKHandler
                        RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler
                End Select

            Case "DBClasses.BusinessHoursClass"
                Dim eo = CType(EditorControl, conBusinessHoursEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.BusinessPreferencesClass"
                Dim eo = CType(EditorControl, conBusinessPreferences)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.ContactPhoneClass"
                Dim eo = CType(EditorControl, conContactPhoneEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.ContactEmailClass"
                Dim eo = CType(EditorControl, conContactEmailEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.ContactWebSiteClass"
                Dim eo = CType(EditorControl, conContactWebSiteEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.CostClass"
                Dim eo = CType(EditorControl, conCostEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.CouponClass"
                Dim eo = CType(EditorControl, conCouponEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.DepositClass"
                Dim eo = CType(EditorControl, conDepositEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.DimensionsClass"
                Dim eo = CType(EditorControl, conDimensionsEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            ' This label uses the key with the ".Picture" suffix that SetEditor adds for .jpg
            ' files. The plain "DBClasses.FileClass" key has no case here.
            Case "DBClasses.FileClass.Picture"
                Dim eo = CType(EditorControl, conPictureEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.GroupPropertyDefinitionsClass"
                Dim eo = CType(EditorControl, conGroupEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.InvoiceTemplateClass"
                Dim eo = CType(EditorControl, conInvoiceTemplateEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler
                ' The invoice template editor is the only editor in this file that also needs
                ' Prg.UI.RemoveSplitContainerHandler called on it during teardown.
                Prg.UI.RemoveSplitContainerHandler(eo)

            Case "DBClasses.LocationClass"
                Dim eo = CType(EditorControl, conLocationEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.PriceClass"
                Dim eo = CType(EditorControl, conPriceEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.ProductListClass"
                Dim eo = CType(EditorControl, conProductListEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            ' Mirrors the two person sub-objects that SetEditor handles: "" and "LoginInfos".
            Case "DBClasses.PersonClass"
                Select Case SubObject
                    Case ""
                        Dim eo = CType(EditorControl, conPersonEditor)
                        RemoveHandler eo.EditOK, AddressOf EditOKHandler
                        RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler
                    Case "LoginInfos"
                        Dim eo = CType(EditorControl, conLoginInfoEditor)
                        RemoveHandler eo.EditOK, AddressOf EditOKHandler
                        RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler
                End Select

            Case "DBClasses.ProductClass"
                Select Case SubObject
                    Case "InStock"
                        Dim eo = CType(EditorControl, conProductInStockEditor)
                        RemoveHandler eo.EditOK, AddressOf EditOKHandler
                        RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler
                    Case Else
                        Dim eo = CType(EditorControl, conProductEditor)
                        RemoveHandler eo.EditOK, AddressOf EditOKHandler
                        RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler
                End Select

            Case "DBClasses.PropertyDefinitionClass"
                Dim eo = CType(EditorControl, conPropertyDefinitionEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.PropertyValueClass"
                Dim eo = CType(EditorControl, conPropertyValueEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.PurchaseClass"
                Dim eo = CType(EditorControl, conPurchaseEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.SalesRepClass"
                Dim eo = CType(EditorControl, conSalesRepEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.ShippingGridClass"
                Dim eo = CType(EditorControl, conShippingGridEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.ShippingLocationClass"
                Dim eo = CType(EditorControl, conShippingLocationEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.ShippingRateClass"
                Dim eo = CType(EditorControl, conShippingRateEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.ShippingServiceClass"
                Dim eo = CType(EditorControl, conShippingServicesEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            ' Both list sub-objects share conListEditor, just as in SetEditor.
            Case "DBClasses.StoreClass"
                Select Case SubObject
                    Case "PaymentMethods", "ShippingServices"
                        Dim eo = CType(EditorControl, conListEditor)
                        RemoveHandler eo.EditOK, AddressOf EditOKHandler
                        RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler
                    Case Else
                        Dim eo = CType(EditorControl, conStoreEditor)
                        RemoveHandler eo.EditOK, AddressOf EditOKHandler
                        RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler
                End Select

            Case "DBClasses.SupplierClass"
                Dim eo = CType(EditorControl, conSupplierEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.SupplierCodeClass"
                Dim eo = CType(EditorControl, conSupplierCodeEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.TaxClass"
                Dim eo = CType(EditorControl, conTaxEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.TongueClass"
                Dim eo = CType(EditorControl, conTongueEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.WebHtmlTemplateClass"
                Dim eo = CType(EditorControl, conWebHtmlTemplateEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.WebSiteClass"
                Dim eo = CType(EditorControl, conWebSiteEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            Case "DBClasses.WeightPriceUnitClass"
                Dim eo = CType(EditorControl, conWeightPriceUnitEditor)
                RemoveHandler eo.EditOK, AddressOf EditOKHandler
                RemoveHandler eo.EditCanceled, AddressOf EditCanceledHandler

            ' An unrecognised key is logged, and the method still goes on to remove and dispose
            ' the control below.
            Case Else
                Prg.ErrorManager.AddError("conEditorContainer->RemoveHandlers: Unknown EditorType: " & EditorType.ToString)

        End Select

        ' After the events are detached, the editor is taken out of Controls, disposed, and its
        ' reference is cleared. This leaves the container empty, ready for the parent to discard
        ' it or for SetEditor to fill it again.
        Me.Controls.Remove(EditorControl)
        EditorControl.Dispose()
        EditorControl = Nothing

    End Sub

End Class
