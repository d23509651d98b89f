' Edits a TaxClass without writing to it: loading copies its names, percentage, round-up threshold
' and add-previous flag into the controls. OK compares each control with the item and builds a
' flat list of pairs for the changed fields only. Each pair is a property key prefixed with "=",
' then the new value as text. The list is raised with the item's WorkUID through EditOK, while
' Cancel raises only the WorkUID.
Option Explicit On

Imports DBClasses
Public Class conTaxEditor

    Private ItemToEdit As TaxClass

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As System.Int64, ByVal TempList As Object)
    Public Sub New(ByRef TempItemToEdit As TaxClass)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Prg.SetCulture()
        ' Add any initialization after the InitializeComponent() call.
        ItemToEdit = TempItemToEdit
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        General.MakeCount(ItemToEdit.Name, Prg.DB.Business.Tongues.Count, "")
        tabTongues.Initialise((New conNameEditorLanguage).GetType(), False, Nothing)
        tabTongues.FillTabs(ItemToEdit)
        Me.tPercentage.Text = ItemToEdit.Percentage.ToString
        Me.tRoundUpFrom.Text = ItemToEdit.RoundUpFrom.ToString
        Me.chAddPrevious.Checked = ItemToEdit.AddPreviousTaxesToTotal
    End Sub

    Private Sub bOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim TempName As String
        Dim TempList As New List(Of String)
        Dim TempLookup As Collection = Nothing
        Dim TempPulledList As Object
        ' Maps field names to the keys written into the change list.
        TempLookup = GetShortProperties(ItemToEdit)
        TempPulledList = Me.tabTongues.GetValues("tName", "Text")
        TempName = General.EncodeMessage(TempPulledList)
        ' Compares encoded forms, so an unchanged set of names adds no pair.
        If TempName <> General.EncodeMessage(ItemToEdit.Name) Then
            TempList.Add("=" & TempLookup("Name").ToString)
            TempList.Add(TempName)
        End If
        ' Val reads the leading number, so "12.5" against 12.5 adds nothing, but the raw text is
        ' sent when they differ.
        If Val(tPercentage.Text) <> ItemToEdit.Percentage Then
            TempList.Add("=" & TempLookup("Percentage").ToString)
            TempList.Add(tPercentage.Text)
        End If
        If Val(tRoundUpFrom.Text) <> ItemToEdit.RoundUpFrom Then
            TempList.Add("=" & TempLookup("RoundUpFrom").ToString)
            TempList.Add(tRoundUpFrom.Text)
        End If
        If ItemToEdit.AddPreviousTaxesToTotal <> chAddPrevious.Checked Then
            TempList.Add("=" & TempLookup("AddPreviousTaxesToTotal").ToString)
            ' The flag is sent as "1" or "0" rather than as Boolean text.
            If chAddPrevious.Checked = True Then
                TempList.Add("1")
            Else
                TempList.Add("0")
            End If
        End If
        RaiseEvent EditOK(ItemToEdit.WorkUID, TempList)
    End Sub
    Private Sub bCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub
End Class
