' Edits a tongue's name. The constructor stores the given object and places a conModifyLater
' control in a panel, Load shows the current name, and OK raises EditOK with the object's WorkUID
' and a list of changes, while Cancel raises EditCanceled; the object itself is not modified here.
Imports DBClasses

Public Class conTongueEditor
    Dim TongueEdit As TongueClass
    Dim ModifyLaterControl As conModifyLater = Nothing

    Public Sub New(ByRef TempTongue As TongueClass)
        InitializeComponent()

        Prg.SetCulture()

        Me.TongueEdit = TempTongue

        ModifyLaterControl = New conModifyLater
        ModifyLaterControl.Dock = DockStyle.Fill
        panelModifyLater.Controls.Add(ModifyLaterControl)
    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tName.Text = TongueEdit.Name
    End Sub

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Private Sub bOK_Click(sender As Object, e As EventArgs) Handles bOK.Click
        Dim TempList As New List(Of String)
        Dim TempCollection As Collection = Nothing

        TempCollection = DBClasses.DBClasses.GetShortProperties(TongueEdit)

        ' A changed name adds a pair: "=" plus the collection's Name entry, then the new text; an
        ' unchanged name leaves the list empty.
        If TongueEdit.Name <> tName.Text Then TempList.Add("=" & TempCollection("Name").ToString) : TempList.Add(tName.Text)

        RaiseEvent EditOK(TongueEdit.WorkUID, TempList)
    End Sub

    Private Sub bCancel_Click(sender As Object, e As EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(TongueEdit.WorkUID)
    End Sub

End Class
