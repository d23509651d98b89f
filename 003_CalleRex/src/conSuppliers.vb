''' <summary>
''' Builds a supplier screen from a flow menu, created and docked to fill the control the first time
''' Initialise runs. ShowSupplier and the Add button both use that menu, so Initialise must run
''' before either. Choosing Add asks for confirmation, asks the database for a new identifier and a
''' supplier object under it, then has the UI show that supplier.
''' </summary>
Public Class conSuppliers
    ''' <summary>
    ''' Guards Initialise so that repeated calls do not build a second menu.
    ''' </summary>
    Private Initialised As Boolean = False

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    Private WithEvents MyFlowMenu As conFlowMenu = Nothing


    Private MyPicturesHolderBig As Object = fHolder.ilButtonPictures50
    Private MyPicturesHolderMini As Object = fHolder.ilButtonPictures25

    Public Sub Initialise()
        If Initialised = False Then
            Initialised = True

            MyFlowMenu = New conFlowMenu(UIClass.eMenuButtonsItem.People, UI.PeopleMenuButtonsStyle)
            MyFlowMenu.FlowNoteSection = "Suppliers"
            MyFlowMenu.Initialise()
            MyFlowMenu.flowNotes.Visible = True

            With MyFlowMenu
                'add standard buttons
                .AddButton("Add", "Add Supplier", Nothing,
                        MyPicturesHolderBig.Images("Add"),
                        MyPicturesHolderMini.Images("Add"))

                .AddButton("Supplier", "Supplier", New conSuppliersTabs,
                        MyPicturesHolderBig.Images("Suppliers"),
                        MyPicturesHolderMini.Images("Suppliers"))

                .AddButton("Search", "Search", New conSuppliersSearch,
                        MyPicturesHolderBig.Images("Search"),
                        MyPicturesHolderMini.Images("Search"))

                .Dock = DockStyle.Fill
                ' Search is selected here, so the control opens on the search view.
                .SelectButton("Search")

                'add flow menu to panel
                Dim Done As Boolean = False
                ' Controls.Add is retried until it stops throwing, with pending messages processed
                ' through DoEvents between attempts.
                While Done = False
                    Try
                        Controls.Add(MyFlowMenu)
                        Done = True
                    Catch ex As Exception
                        Application.DoEvents()
                    End Try
                End While
            End With

        End If
    End Sub

    Public Sub ShowSupplier(ByRef TempData As Object, Optional TempShowTab As Boolean = True)
        ' The cast assumes the "Supplier" entry still holds the conSuppliersTabs added in
        ' Initialise.
        MyFlowMenu.SelectButton("Supplier")
        With CType(MyFlowMenu("Supplier"), conSuppliersTabs)
            .ShowSupplier(TempData, TempShowTab)
        End With
    End Sub

    Private Sub AddSupplier()
        If MsgBox(Prg.Language.Translate("Add a new supplier?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim NewWorkUID As Int64
            ' A single identifier is requested and used twice: as text for the object key, and as
            ' a number to open the new supplier's view.
            NewWorkUID = Prg.DB.RequestNewWorkUIDs(1)

            If IsNothing(NewWorkUID) = False Then
                DB.AddObject(CType(Prg.DB.Business, DBClasses.StandardClassProceduresClass).WorkUID, "Supplier", "Suppliers", CStr(NewWorkUID), 0)
                UI.UIShowSupplier(NewWorkUID, True)
            End If
        End If
    End Sub

    Private Sub FlowButtonClicked(ByVal TempName As String) Handles MyFlowMenu.FlowButtonClicked
        Select Case TempName
            Case "Add"
                AddSupplier()

            Case Else
                ' Any name other than "Add" is passed to the error manager, prefixed with this
                ' control's name.
                Prg.ErrorManager.AddError(Me.Name & "->FlowButtonClicked:Implement button: " & TempName)
        End Select
    End Sub

    Private Sub conSuppliers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Prg.SetCulture()
    End Sub

End Class
