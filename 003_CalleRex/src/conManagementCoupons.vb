''' <summary>
''' A user control that shows the coupons of the current business work item in two grids, one bound
''' to its "Coupons" list and one to its "UsedCoupons" list. It lets the user add, edit and remove
''' coupons, move them between the two lists, and mark duplicate coupon codes. Initialise must run
''' before the grids show data, because it binds each grid to its list under the business WorkUID.
''' The edit controls follow the program's edit mode: they are set on load and again each time the
''' shared UI object raises EditModeChanged. Grid button clicks are routed to lock, transfer and
''' remove calls on the shared DB object.
''' </summary>
Public Class conManagementCoupons

#Region "ObjectEditClicked"
    Public Event ObjectEditClicked(ByVal TempObject As Object)
#End Region

#Region "Locals"
    Private WithEvents UI As UIClass = ModGeneral.Prg.UI
    Private WithEvents DB As DBClass = ModGeneral.Prg.DB
    ''' <summary>
    ''' Guards Initialise so that calling it again does not bind the grids to their monitored
    ''' objects a second time.
    ''' </summary>
    Private Initialised As Boolean = False
#End Region

#Region "Initialise"
    Public Sub Initialise()
        If Not Initialised Then
            Initialised = True
            GridCoupons.SetObjectToMonitor(ModGeneral.Prg.DB.Business.WorkUID, "Coupons")
            gridUsedCoupons.SetObjectToMonitor(ModGeneral.Prg.DB.Business.WorkUID, "UsedCoupons")
        End If
    End Sub
#End Region

#Region "SetEditControlsVisibility"
    ''' <summary>
    ''' Only the colRemove and colEdit columns are toggled, so the colToggle button stays usable
    ''' outside edit mode.
    ''' </summary>
    Public Sub SetEditControlsVisibility(ByVal TempVisible As Boolean) Handles UI.EditModeChanged
        bAddCoupons.Visible = TempVisible
        Me.GridCoupons.SetColumnsVisibility(TempVisible, New String() {"colRemove", "colEdit"})
        Me.gridUsedCoupons.SetColumnsVisibility(TempVisible, New String() {"colRemove", "colEdit"})
    End Sub
#End Region

#Region "conManagementCoupons_Load"
    Private Sub conManagementCoupons_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SetEditControlsVisibility(ModGeneral.Prg.EditMode)
    End Sub
#End Region

#Region "bAddCoupons_Click"
    Private Sub bAddCoupons_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bAddCoupons.Click
        Dim tempAddCoupons As conManagementAddCoupons
        Dim tempControl As Control = Nothing
        ' The add-coupons control is docked to fill and brought to the front, so it covers both
        ' grids as an overlay inside this control.
        tempAddCoupons = New conManagementAddCoupons(tempControl)
        tempAddCoupons.Dock = DockStyle.Fill
        Controls.Add(tempAddCoupons)
        tempAddCoupons.BringToFront()
    End Sub
#End Region

#Region "bVerifyDuplicates_Click"
    Private Sub bVerifyDuplicates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bVerifyDuplicates.Click
        'Find the code column first
        Dim CodeColumn As Integer = -1
        Dim Row As Integer
        CodeColumn = Me.GridCoupons.FindColumnByName("Code")


        'Create the list to bo used to store all code values
        Dim CodeList As New List(Of String)
        Dim DuploCodeList As New List(Of String)
        Dim tempString As String

        ' First pass: a code goes into CodeList the first time it is seen and into DuploCodeList
        ' the second time, so each repeated code is listed once. For example, codes A, B, A, A
        ' give CodeList {A, B} and DuploCodeList {A}.
        For Row = 0 To GridCoupons.RowCount - 1
            tempString = ""
            tempString = GridCoupons.Item(CodeColumn, Row).Value
            'Add the code to the code list for verification
            If Not CodeList.Contains(tempString) Then
                'The code doesn't exist. Add it only to the code list
                CodeList.Add(tempString)
            ElseIf Not DuploCodeList.Contains(tempString) Then
                'The code exists on bouth list,
                'Thus the code was duplicated. Add it to the duplo code list
                DuploCodeList.Add(tempString)
            End If
        Next

        If DuploCodeList.Count > 0 Then
            'duplicates found. Add the duplicate indication on the column
            Dim TempCode As String

            ' Second pass marks every row whose code is repeated, including its first occurrence.
            ' Every other row gets an empty marker, which clears marks left by an earlier check.
            For Row = 0 To GridCoupons.RowCount - 1
                TempCode = ""
                TempCode = GridCoupons.Item(CodeColumn, Row).Value
                If DuploCodeList.Contains(TempCode) Then
                    Me.GridCoupons.Item("Duplicates", Row).Value = "<---"
                Else
                    'Still no duplicate
                    Me.GridCoupons.Item("Duplicates", Row).Value = ""
                End If
            Next

            Me.GridCoupons.Columns("Duplicates").Visible = True

            ' The count is the number of distinct repeated codes, not the number of marked rows.
            ' In the A, B, A, A example it reports 1 while three rows are marked.
            MsgBox(Prg.Language.Translate("Found duplicates:") & " " & DuploCodeList.Count.ToString)
        Else
            ' When no duplicates are found, the column is hidden rather than cleared, so any
            ' earlier markers stay in the cells but are not shown.
            Me.GridCoupons.Columns("Duplicates").Visible = False
            MsgBox(Prg.Language.Translate("No duplicates found."))

        End If


    End Sub
#End Region

    'Coupons
#Region "GridCoupons_ButtonClicked"
    Private Sub GridCouponsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles GridCoupons.ButtonClicked
        Select Case TempColName
            Case "colToggle"
                ' The clicked item sits in Coupons, so toggling moves it out of that list and into
                ' UsedCoupons within the same business work item.
                Prg.DB.TransferObjectToObject(Prg.DB.Business.WorkUID, "UsedCoupons", Prg.DB.Business.WorkUID, "Coupons", TempWorkUID)

            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)

            Case "colRemove"
                'Check Lock
                If Prg.DB.Lock(TempWorkUID) Then
                    ' The lock is taken before the user is asked. If the user declines, the lock
                    ' is released; if the user confirms, the item is removed and no UnLock call
                    ' follows here.
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(Prg.DB.Business.WorkUID, "Coupons", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        ModGeneral.Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    ' A False result from Lock is reported as the item being in use by another
                    ' user.
                    MsgBox("Can't lock this item. This item is currently being used by another user.")

                End If
            Case Else

        End Select
    End Sub
#End Region

    'Used coupons
#Region "GridUsedCoupons_ButtonClicked"
    ''' <summary>
    ''' Mirrors the Coupons handler with the list names swapped: toggling moves the item from
    ''' UsedCoupons back to Coupons, and removal targets UsedCoupons.
    ''' </summary>
    Private Sub GridUsedCouponsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridUsedCoupons.ButtonClicked
        Select Case TempColName
            Case "colToggle"
                Prg.DB.TransferObjectToObject(Prg.DB.Business.WorkUID, "Coupons", Prg.DB.Business.WorkUID, "UsedCoupons", TempWorkUID)

            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)

            Case "colRemove"
                'Check Lock
                If Prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(Prg.DB.Business.WorkUID, "UsedCoupons", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        ModGeneral.Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
            Case Else

        End Select
    End Sub
#End Region


End Class
