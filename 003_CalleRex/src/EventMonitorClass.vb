' Keeps one shared registry of subscriptions and sends change notifications to them. Each
' subscription links an event kind and a watched record identifier to a control and a routine.
' Callers subscribe through AddAddedEventMonitor, AddModifiedEventMonitor or
' AddRemovedEventMonitor, and unsubscribe through the RemoveMonitors overloads. ProcessEvent holds
' the list's lock while it collects the matching control/routine pairs, packs them with the event
' details into a keyed Collection, and starts a new thread. For added and modified events that
' thread loads the affected record from Prg.DB and passes it to every routine through the
' control's Invoke. For removals it passes the parameter collection instead.
Option Explicit On

Imports System.Threading

Public Class EventMonitorClass
   ''' <summary>
   ''' The values start at 1, so the field default of 0 is none of these kinds.
   ''' </summary>
   Public Enum eEventType
      ObjectAddedToThisObject = 1
      ObjectModified = 2
      ObjectRemovedFromThisObject = 3
   End Enum
   ''' <summary>
   ''' A monitor left at 0 is never collected by ProcessEvent, because only the three named kinds
   ''' have a branch there.
   ''' </summary>
   Private _EventType As eEventType = 0
   ''' <summary>
   ''' Kept as Integer although the public API takes Long. Registration passes CInt of the caller's
   ''' value, so an identifier outside Integer range throws OverflowException before the monitor is
   ''' added.
   ''' </summary>
   Private _ObjectToMonitorWorkUID As Integer = 0
   ''' <summary>
   ''' For added and removed monitors this is the property name under which children hang off the
   ''' watched parent, and ProcessEvent compares it to the event's property name. Modified monitors
   ''' store "" here because their matching ignores it.
   ''' </summary>
   Private _ObjectName As String = ""
   ''' <summary>
   ''' A label the caller chooses, so it can later find or remove its own monitors with
   ''' FindEventMonitor or RemoveMonitors.
   ''' </summary>
   Private _Key As String = ""
   ''' <summary>
   ''' The object whose Invoke runs the callback. RemoveMonitors and FindEventMonitor match it by
   ''' reference identity (Is), not by value.
   ''' </summary>
   Private ControlToInvoke As Object = Nothing
   ''' <summary>
   ''' Passed as the delegate to Invoke. Its parameters must fit what the dispatcher sends: five
   ''' arguments on the fetch path and four on the removal path.
   ''' </summary>
   Private RoutineToInvoke As Object = Nothing
   ''' <summary>
   ''' Shared by all callers and threads. Every method here that reads or changes it locks on this
   ''' list object, except GetDebugInfos.
   ''' </summary>
   Private Shared AllEventMonitors As New List(Of EventMonitorClass)

   ''' <summary>
   ''' Exposed as Integer. The setter casts without checking, so any number is accepted.
   ''' </summary>
   Public Property EventType As Integer
      Get
         Return CInt(_EventType)
      End Get
      Set(value As Integer)
         _EventType = CType(value, eEventType)
      End Set
   End Property

   Public Property ObjectToMonitorWorkUID As Integer
      Get
         Return _ObjectToMonitorWorkUID
      End Get
      Set(value As Integer)
         _ObjectToMonitorWorkUID = value
      End Set
   End Property

   Public Property ObjectName As String
      Get
         Return _ObjectName
      End Get
      Set(value As String)
         _ObjectName = value
      End Set
   End Property

   Public Property Key As String
      Get
         Return _Key
      End Get
      Set(value As String)
         _Key = value
      End Set
   End Property

   ''' <summary>
   ''' All fields are set before the monitor goes into the shared list, so a concurrent ProcessEvent
   ''' scan only sees complete entries.
   ''' </summary>
   Private Shared Function AddMonitor(ByVal TempEventType As eEventType,
                                      ByVal TempObjectWorkUID As Integer,
                                      ByVal TempObjectName As String,
                                      ByVal TempKey As String,
                                      ByRef TempControlToInvoke As Object,
                                      ByRef TempRoutineToInvoke As Object) As EventMonitorClass
      AddMonitor = New EventMonitorClass
      AddMonitor.EventType = CInt(TempEventType)
      AddMonitor.ObjectToMonitorWorkUID = TempObjectWorkUID
      AddMonitor.ObjectName = TempObjectName
      AddMonitor.Key = TempKey
      AddMonitor.ControlToInvoke = TempControlToInvoke
      AddMonitor.RoutineToInvoke = TempRoutineToInvoke
      ' SyncLock is reentrant for the same thread. The Add... functions can therefore call this
      ' while they already hold the lock for their duplicate check.
      SyncLock AllEventMonitors
         AllEventMonitors.Add(AddMonitor)
      End SyncLock
   End Function

   ''' <summary>
   ''' Runs on the worker thread started by ProcessEvent. TempParameters is that Collection and is
   ''' read late-bound by string key. It loads the affected record by type name and identifier, then
   ''' calls each routine with ObjectName, PropertyName, WorkUID, ParentWorkUID and the loaded
   ''' object.
   ''' </summary>
   Private Shared Sub ProcessGetPropertiesValues(ByVal TempParameters As Object)
      Dim TempObject As Object = Nothing
      ' Each case accepts both the qualified name and the short name, so "DBClasses.NoteClass" and
      ' "Note" load the same way.
      Select Case TempParameters("ObjectName")
         Case "DBClasses.AddressClass", "Address"
            ' WorkUID was stored as a Long. Val turns it into a Double and CLng turns it back, so
            ' 42 arrives as 42.
            TempObject = Prg.DB.ProcessDataRequestGetAddress(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.BasketItemClass", "BasketItem"
            TempObject = Prg.DB.ProcessDataRequestGetBasketItem(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.BoxClass", "Box"
            TempObject = Prg.DB.ProcessDataRequestGetBox(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.BundleClass", "Bundle"
            TempObject = Prg.DB.ProcessDataRequestGetBundle(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.BusinessClass", "Business"
            ' The Business lookup takes no identifier and its result is not kept, so the routines
            ' receive Nothing as the object for this type.
            Prg.DB.ProcessDataRequestGetBusiness()
         Case "DBClasses.BusinessHoursClass", "BusinessHours"
            TempObject = Prg.DB.ProcessDataRequestGetBusinessHours(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.BusinessPreferencesClass", "BusinessPreferences"
            TempObject = Prg.DB.ProcessDataRequestGetBusinessPreferences(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.ContactPhoneClass", "ContactPhone"
            TempObject = Prg.DB.ProcessDataRequestGetContactPhone(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.ContactEmailClass", "ContactEmail"
            TempObject = Prg.DB.ProcessDataRequestGetContactEmail(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.ContactWebSiteClass", "ContactWebSite"
            TempObject = Prg.DB.ProcessDataRequestGetContactWebSite(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.CostClass", "Cost"
            TempObject = Prg.DB.ProcessDataRequestGetCost(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.CouponClass", "Coupon"
            TempObject = Prg.DB.ProcessDataRequestGetCoupon(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.DepositClass", "Deposit"
            TempObject = Prg.DB.ProcessDataRequestGetDeposit(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.DimensionsClass", "Dimensions"
            TempObject = Prg.DB.ProcessDataRequestGetDimensions(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.DiscountClass", "Discount"
            TempObject = Prg.DB.ProcessDataRequestGetDiscount(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.FileClass", "File"
            TempObject = Prg.DB.ProcessDataRequestGetFile(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.GroupPropertyDefinitionsClass", "GroupPropertyDefinitions"
            TempObject = Prg.DB.ProcessDataRequestGetGroupPropertyDefinitions(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.InvoiceTemplateClass", "InvoiceTemplate"
            TempObject = Prg.DB.ProcessDataRequestGetInvoiceTemplate(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.LocationClass", "Location"
            TempObject = Prg.DB.ProcessDataRequestGetLocation(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.NoteClass", "Note"
            TempObject = Prg.DB.ProcessDataRequestGetNote(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.PageSetupClass", "PageSetup"
            TempObject = Prg.DB.ProcessDataRequestGetPageSetup(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.PersonClass", "Person"
            TempObject = Prg.DB.ProcessDataRequestGetPerson(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.PriceClass", "Price"
            TempObject = Prg.DB.ProcessDataRequestGetPrice(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.ProductClass", "Product"
            TempObject = Prg.DB.ProcessDataRequestGetProduct(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.ProductListClass", "ProductList"
            TempObject = Prg.DB.ProcessDataRequestGetProductList(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.PropertyValueClass", "PropertyValue"
            TempObject = Prg.DB.ProcessDataRequestGetPropertyValue(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.PropertyDefinitionClass", "PropertyDefinition"
            TempObject = Prg.DB.ProcessDataRequestGetPropertyDefinition(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.SalesRepClass", "SalesRep"
            TempObject = Prg.DB.ProcessDataRequestGetSalesRep(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.ShippingGridClass", "ShippingGrid"
            TempObject = Prg.DB.ProcessDataRequestGetShippingGrid(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.ShippingLocationClass", "ShippingLocation"
            TempObject = Prg.DB.ProcessDataRequestGetShippingLocation(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.ShippingRateClass", "ShippingRate"
            TempObject = Prg.DB.ProcessDataRequestGetShippingRate(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.ShippingServiceClass", "ShippingService"
            TempObject = Prg.DB.ProcessDataRequestGetShippingService(CLng(Val(TempParameters("WorkUID"))))
         ' Only the qualified name is accepted here. The record is found from the name and key of
         ' the object the caller gave to ProcessEvent, not from WorkUID, so that object must be
         ' supplied.
         Case "DBClasses.SimpleDBObjectEvent"
            Dim TempSimpleDBObject As DBClasses.SimpleDBObjectEvent = TempParameters("Object")
            TempObject = Prg.DB.GetSimpleDBRecord(TempSimpleDBObject.SimpleDBName, TempSimpleDBObject.ObjectKey)
         Case "DBClasses.StoreClass", "Store"
            TempObject = Prg.DB.ProcessDataRequestGetStore(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.SupplierClass", "Supplier"
            TempObject = Prg.DB.ProcessDataRequestGetSupplier(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.SupplierCodeClass", "SupplierCode"
            TempObject = Prg.DB.ProcessDataRequestGetSupplierCode(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.TaxClass", "Tax"
            TempObject = Prg.DB.ProcessDataRequestGetTax(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.TongueClass", "Tongue"
            TempObject = Prg.DB.ProcessDataRequestGetTongue(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.WebHtmlTemplateClass", "WebHtmlTemplate"
            TempObject = Prg.DB.ProcessDataRequestGetWebHtmlTemplate(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.WebSiteClass", "WebSite"
            TempObject = Prg.DB.ProcessDataRequestGetWebSite(CLng(Val(TempParameters("WorkUID"))))
         Case "DBClasses.WeightPriceUnitClass", "WeightPriceUnit"
            TempObject = Prg.DB.ProcessDataRequestGetWeightPriceUnit(CLng(Val(TempParameters("WorkUID"))))
         ' After logging, execution falls through to the dispatch loop, so the routines are still
         ' called, with Nothing as the object.
         Case Else
            Prg.ErrorManager.AddError("EventMonitorClass->ProcessGetPropertiesValues: Unknown Parameter: " + TempParameters("ObjectName"))
      End Select
      Dim TempControl As Object = Nothing
      Dim TempRoutine As Object = Nothing
      For I As Integer = 0 To CInt(TempParameters("Controls").Count - 1)
         TempControl = TempParameters("Controls")(I)
         TempRoutine = TempParameters("Routines")(I)

         Try
            ' Control.Invoke runs the routine on the thread that owns the control's handle and
            ' blocks this worker until it returns. The Try around each call lets the remaining
            ' controls still be notified after one fails.
            TempControl.Invoke(TempRoutine, TempParameters("ObjectName"), TempParameters("PropertyName"), TempParameters("WorkUID"), TempParameters("ParentWorkUID"), TempObject)
         Catch ex As Exception
            If IsNothing(TempParameters) = False Then
               Prg.ErrorManager.AddError("EventMonitorClass->ProcessGetPropertiesValues: " + ex.Message + vbNewLine + "ObjectName: " + TempParameters("ObjectName"))
            Else
               Prg.ErrorManager.AddError("EventMonitorClass->ProcessGetPropertiesValues: " & ex.Message)
            End If
         End Try
      Next
   End Sub

   ''' <summary>
   ''' Used for removal events. No record is loaded, and each routine gets PropertyName, WorkUID and
   ''' ParentWorkUID plus the whole parameter collection, from which it can read keys such as
   ''' "ObjectName" and "Object".
   ''' </summary>
   Private Shared Sub ProcessRemovedObject(ByVal TempParameters As Object)
      Dim TempControl As Control = Nothing
      Dim TempRoutine As Object = Nothing
      For I As Integer = 0 To CInt(TempParameters("Controls").Count - 1)
         TempControl = CType(TempParameters("Controls")(I), Control)
         TempRoutine = TempParameters("Routines")(I)

         Try
            ' Invoke runs the routine on the control's UI thread. A failure is logged and the loop
            ' moves on to the next control.
            TempControl.Invoke(TempRoutine, TempParameters("PropertyName"), TempParameters("WorkUID"), TempParameters("ParentWorkUID"), TempParameters)
         Catch ex As Exception
            Prg.ErrorManager.AddError("EventMonitorClass->ProcessRemovedObject: " & ex.Message)
         End Try
      Next
   End Sub

   ''' <summary>
   ''' Asks the database layer for a record through the generic "ObjectFromWorkUID" lookup.
   ''' </summary>
   Private Shared Function GetObjectFromWorkUID(ByVal TempWorkUID As Long) As Object
      GetObjectFromWorkUID = Nothing
      GetObjectFromWorkUID = Prg.DB.GetObject("ObjectFromWorkUID", TempWorkUID)
   End Function

   ''' <summary>
   ''' Loads each identifier in TempWorkUIDs and appends the result to TempObjectToAddTo with a
   ''' late-bound Add. For example, identifiers 5 and 9 add two objects in that order. A Nothing
   ''' list adds nothing.
   ''' </summary>
   Private Shared Sub GetSubObjects(ByRef TempObjectToAddTo As Object, ByVal TempWorkUIDs As Object)
      Dim TempWorkUID As Integer
      If IsNothing(TempWorkUIDs) = False Then
         ' Each element is converted to Integer by the For Each variable before the lookup.
         For Each TempWorkUID In CType(TempWorkUIDs, IEnumerable)
            TempObjectToAddTo.Add(GetObjectFromWorkUID(TempWorkUID))
         Next
      End If
   End Sub

   ''' <summary>
   ''' Returns the live shared list, not a copy, and without taking the lock.
   ''' </summary>
   Public Shared Function GetDebugInfos() As List(Of EventMonitorClass)
      GetDebugInfos = AllEventMonitors
   End Function

   ''' <summary>
   ''' For added and removed events a monitor matches when its WorkUID equals the parent identifier
   ''' and its ObjectName equals TempPropertyName. For example, a monitor on parent 7 with name
   ''' "Notes" fires for a note added to 7 under "Notes" but not for one under "Phones". Modified
   ''' events match on the record's own identifier only.
   ''' </summary>
   Public Shared Sub ProcessEvent(ByVal TempEventType As eEventType,
                                  ByVal TempObjectWorkUID As Long,
                                  ByVal TempObjectName As String,
                                  ByVal TempPropertyName As String,
                                  ByVal TempParentObjectWorkUID As Integer,
                                  Optional ByRef TempObject As Object = Nothing)
      Dim TempAddedPropertyNames As New List(Of String)
      Dim TempMonitor As EventMonitorClass = Nothing
      Dim TempControlsToInvoke As New List(Of Object)
      Dim TempRoutinesToInvoke As New List(Of Object)
      ' The lock covers building the lists and starting the thread. The lists are fresh, so later
      ' registrations or removals do not change this dispatch.
      SyncLock AllEventMonitors
         Select Case TempEventType
            Case eEventType.ObjectAddedToThisObject, eEventType.ObjectRemovedFromThisObject
               For Each TempMonitor In AllEventMonitors
                  If TempMonitor.EventType = TempEventType Then
                     If TempMonitor.ObjectToMonitorWorkUID = TempParentObjectWorkUID Then
                        If TempMonitor.ObjectName = TempPropertyName Then
                           TempControlsToInvoke.Add(TempMonitor.ControlToInvoke)
                           TempRoutinesToInvoke.Add(TempMonitor.RoutineToInvoke)
                        End If
                     End If
                  End If
               Next
            Case eEventType.ObjectModified
               For Each TempMonitor In AllEventMonitors
                  If TempMonitor.EventType = TempEventType Then
                     ' Compares the monitor's Integer identifier with the event's Long.
                     If TempMonitor.ObjectToMonitorWorkUID = TempObjectWorkUID Then
                        TempControlsToInvoke.Add(TempMonitor.ControlToInvoke)
                        TempRoutinesToInvoke.Add(TempMonitor.RoutineToInvoke)
                     End If
                  End If
               Next
         End Select

         ' These keys are the contract with ProcessGetPropertiesValues and ProcessRemovedObject,
         ' which read the entries back by name. The collection also reaches removal routines as
         ' their fourth argument.
         Dim NewCollection As New Collection
         NewCollection.Add(TempPropertyName, "PropertyName")
         NewCollection.Add(TempObjectName, "ObjectName")
         NewCollection.Add(TempObjectWorkUID, "WorkUID")
         NewCollection.Add(TempParentObjectWorkUID, "ParentWorkUID")
         NewCollection.Add(TempControlsToInvoke, "Controls")
         NewCollection.Add(TempRoutinesToInvoke, "Routines")
         NewCollection.Add(TempObject, "Object")

         ' Added and modified events both use the fetch-and-notify path. Only removals skip the
         ' database. A thread is started even when no monitor matched.
         If TempEventType <> eEventType.ObjectRemovedFromThisObject Then
            ' A new Thread is a foreground thread by default, so a dispatch still running keeps
            ' the process alive until it finishes.
            Dim TheThread As New Thread(AddressOf ProcessGetPropertiesValues)
            TheThread.Start(NewCollection)
         Else
            Dim TheThread As New Thread(AddressOf ProcessRemovedObject)
            TheThread.Start(NewCollection)
         End If
      End SyncLock
   End Sub

   ''' <summary>
   ''' Matches on control identity, key and identifier, and ignores event type. The loop does not
   ''' stop early, so with several matches the last one in the list is returned. With none it
   ''' returns Nothing.
   ''' </summary>
   Public Shared Function FindEventMonitor(ByRef TempCallingForm As Object, ByVal TempKey As String, ByVal TempWorkUID As Long) As EventMonitorClass
      Dim TempMonitor As EventMonitorClass = Nothing
      FindEventMonitor = Nothing
      SyncLock AllEventMonitors
      For Each TempMonitor In AllEventMonitors
         If TempMonitor.ControlToInvoke Is TempCallingForm And
            TempMonitor._Key = TempKey And
            TempWorkUID = TempMonitor.ObjectToMonitorWorkUID Then
            FindEventMonitor = TempMonitor
         End If
      Next
      End SyncLock
   End Function

   ''' <summary>
   ''' With duplicates allowed every call adds a new entry, and repeated calls mean repeated
   ''' callbacks per event. Otherwise the lock is held across the check and the add, so two threads
   ''' cannot both pass the check. A refused call returns Nothing, and any existing monitor with the
   ''' same control, key and identifier blocks it, whatever its type.
   ''' </summary>
   Public Shared Function AddAddedEventMonitor(ByRef TempCallingForm As Object,
                                               ByVal TempDelegateToCall As Object,
                                               ByVal TempWorkUID As Long,
                                               ByVal TempAddedObjectName As String,
                                               ByVal TempKey As String,
                                               Optional ByVal TempAllowDuplicates As Boolean = True) As EventMonitorClass
      If TempAllowDuplicates = True Then
         ' CInt throws OverflowException for identifiers beyond Integer range.
         AddAddedEventMonitor = AddMonitor(eEventType.ObjectAddedToThisObject,
                                           CInt(TempWorkUID),
                                           TempAddedObjectName,
                                           TempKey,
                                           TempCallingForm,
                                           TempDelegateToCall)
      Else
         SyncLock AllEventMonitors
         If IsNothing(FindEventMonitor(TempCallingForm, TempKey, TempWorkUID)) = True Then
            AddAddedEventMonitor = AddMonitor(eEventType.ObjectAddedToThisObject,
                                              CInt(TempWorkUID),
                                              TempAddedObjectName,
                                              TempKey,
                                              TempCallingForm,
                                              TempDelegateToCall)
         Else
            AddAddedEventMonitor = Nothing
         End If
         End SyncLock
      End If
   End Function

   ''' <summary>
   ''' Same duplicate rules as AddAddedEventMonitor. ObjectName is stored as "" because
   ''' modified-event matching looks only at the identifier.
   ''' </summary>
   Public Shared Function AddModifiedEventMonitor(ByRef TempCallingForm As Object,
                                                  ByVal TempDelegateToCall As Object,
                                                  ByVal TempWorkUID As Long,
                                                  ByVal TempKey As String,
                                                  Optional ByVal TempAllowDuplicates As Boolean = True) As EventMonitorClass
      If TempAllowDuplicates = True Then
         AddModifiedEventMonitor = AddMonitor(eEventType.ObjectModified,
                                              CInt(TempWorkUID),
                                              "",
                                              TempKey,
                                              TempCallingForm,
                                              TempDelegateToCall)
      Else
         SyncLock AllEventMonitors
         If IsNothing(FindEventMonitor(TempCallingForm, TempKey, TempWorkUID)) = True Then
            AddModifiedEventMonitor = AddMonitor(eEventType.ObjectModified,
                                                 CInt(TempWorkUID),
                                                 "",
                                                 TempKey,
                                                 TempCallingForm,
                                                 TempDelegateToCall)
         Else
            AddModifiedEventMonitor = Nothing
         End If
         End SyncLock
      End If
   End Function

   Public Shared Function AddRemovedEventMonitor(ByRef TempCallingForm As Object,
                                                 ByVal TempDelegateToCall As Object,
                                                 ByVal TempWorkUID As Long,
                                                 ByVal TempObjectName As String,
                                                 ByVal TempKey As String) As EventMonitorClass
      ' There is no duplicate check for removal monitors. Each call adds another entry and another
      ' callback per matching event.
      AddRemovedEventMonitor = AddMonitor(eEventType.ObjectRemovedFromThisObject,
                                          CInt(TempWorkUID),
                                          TempObjectName,
                                          TempKey,
                                          TempCallingForm,
                                          TempDelegateToCall)
   End Function

   ''' <summary>
   ''' Removes every monitor whose target is this exact control. Matches are collected first and
   ''' removed afterwards, because removing from a List inside For Each over it throws
   ''' InvalidOperationException.
   ''' </summary>
   Public Shared Sub RemoveMonitors(ByRef TempControl As Control)
      Dim TempMonitor As EventMonitorClass = Nothing
      SyncLock AllEventMonitors
         Dim TempRemoveList As New List(Of EventMonitorClass)
         For Each TempMonitor In AllEventMonitors
            If TempMonitor.ControlToInvoke Is TempControl Then
               TempRemoveList.Add(TempMonitor)
            End If
         Next
         For Each TempMonitor In TempRemoveList
            AllEventMonitors.Remove(TempMonitor)
         Next
      End SyncLock
   End Sub

   ''' <summary>
   ''' Removes only this control's monitors on one identifier. The stored Integer is compared with
   ''' the Long argument.
   ''' </summary>
   Public Shared Sub RemoveMonitors(ByRef TempControl As Control, ByRef TempWorkUID As Long)
      Dim TempMonitor As EventMonitorClass = Nothing
      SyncLock AllEventMonitors
         Dim TempRemoveList As New List(Of EventMonitorClass)
         For Each TempMonitor In AllEventMonitors
            If TempMonitor.ObjectToMonitorWorkUID = TempWorkUID Then
               If TempMonitor.ControlToInvoke Is TempControl Then
                  TempRemoveList.Add(TempMonitor)
               End If
            End If
         Next
         For Each TempMonitor In TempRemoveList
            AllEventMonitors.Remove(TempMonitor)
         Next
      End SyncLock
   End Sub

   ''' <summary>
   ''' Removes this control's monitors whose key equals TempKey or, when TempKeyStartsWith is True,
   ''' begins with it. For example, prefix "Order" removes "Order12" and "OrderLines" but not
   ''' "MyOrder". StartsWith with no comparison argument uses the current culture, and an empty
   ''' prefix matches every key.
   ''' </summary>
   Public Shared Sub RemoveMonitors(ByRef TempControl As Control, ByVal TempKey As String, Optional TempKeyStartsWith As Boolean = False)
      SyncLock AllEventMonitors
         Dim TempRemoveList As New List(Of EventMonitorClass)
         Dim TempMonitor As EventMonitorClass
         If TempKeyStartsWith = False Then
            For Each TempMonitor In AllEventMonitors
               If TempMonitor.Key = TempKey Then
                  If TempMonitor.ControlToInvoke Is TempControl Then
                     TempRemoveList.Add(TempMonitor)
                  End If
               End If
            Next
         Else
            For Each TempMonitor In AllEventMonitors
               If TempMonitor.Key.StartsWith(TempKey) Then
                  If TempMonitor.ControlToInvoke Is TempControl Then
                     TempRemoveList.Add(TempMonitor)
                  End If
               End If
            Next
         End If

         ' Removal is kept to a second pass for the same reason as in the other overloads: the
         ' list cannot change while it is being enumerated.
         For Each TempMonitor In TempRemoveList
            AllEventMonitors.Remove(TempMonitor)
         Next
      End SyncLock
   End Sub
End Class
