' Lets the user edit a contact phone's number and description, and hosts a conModifyLater control
' in its panel. The text boxes are filled from the phone object on load. OK sends only the changed
' fields as key/value pairs through EditOK, and Cancel raises EditCanceled; neither changes the
' phone object itself.
Imports DBClasses

Public Class conContactPhoneEditor


#Region "Variables Defenition"
    Dim PhoneEdit As ContactPhoneClass
    Dim ModifyLaterControl As conModifyLater = Nothing
#End Region

#Region "Events Defenition"
    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Int64, ByVal TempList As Object)
#End Region

    ''' <summary>
    ''' The phone reference is kept here because Me_Load reads it to fill the text boxes.
    ''' </summary>
    Public Sub New(ByRef TempPhone As ContactPhoneClass)

        Me.InitializeComponent()

        Call Prg.SetCulture()

        Me.PhoneEdit = TempPhone

        'Init Control
        Me.ModifyLaterControl = New conModifyLater

        'Dock The Control To Fill The Panel
        Me.ModifyLaterControl.Dock = DockStyle.Fill

        'Add Control To The Panel
        Me.panelModifyLater.Controls.Add(Me.ModifyLaterControl)

    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.tNumber.Text = Me.PhoneEdit.Phone
        Me.tDescription.Text = Me.PhoneEdit.Description

    End Sub

    Private Sub bOK_Click(sender As System.Object, e As System.EventArgs) Handles bOK.Click

        Dim ListOfFields As New List(Of String)
        Dim Col As Collection = Nothing
        Col = DBClasses.DBClasses.GetShortProperties(Me.PhoneEdit)

        ' Each changed field adds two entries, first "=" plus the looked-up field key, then the
        ' new text. If nothing changed, the list is empty but EditOK is still raised.
        If Me.PhoneEdit.Phone <> Me.tNumber.Text Then
            ListOfFields.Add("=" & Col.Item("Phone").ToString)
            ListOfFields.Add(Me.tNumber.Text)
        End If

        If Me.PhoneEdit.Description <> Me.tDescription.Text Then
            ListOfFields.Add("=" & Col.Item("Description").ToString)
            ListOfFields.Add(Me.tDescription.Text)
        End If

        ' The handler is left to apply the pairs, found by WorkUID.
        RaiseEvent EditOK(Me.PhoneEdit.WorkUID, ListOfFields)

    End Sub

    Private Sub bCancel_Click(sender As System.Object, e As System.EventArgs) Handles bCancel.Click

        RaiseEvent EditCanceled(Me.PhoneEdit.WorkUID)

    End Sub
End Class
