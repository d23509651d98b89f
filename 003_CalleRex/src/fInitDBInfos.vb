Imports DBClasses
''' <summary>
''' Asked when the database is new ([InitialiseDB]): fills in the Business the database sent
''' (Prg.DB.Business), which fMain then sends back with [InitDBData]. The sales rep is "Admin".
''' </summary>
Public Class fInitDBInfos
    Inherits Form
    Private tBusinessName As New TextBox
    Private tName As New TextBox
    Private tPassword As New TextBox With {.UseSystemPasswordChar = True}
    Private tStreet As New TextBox
    Private tCity As New TextBox
    Private tState As New TextBox
    Private tCountry As New TextBox
    Private tPostalCode As New TextBox
    ''' <summary>
    ''' Because of its DialogResult, clicking OK closes the dialog with OK once bOK_Click has
    ''' written the fields; Cancel has no handler and leaves Prg.DB.Business as it was.
    ''' </summary>
    Private WithEvents bOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
    Private bCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Dim TempTable As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .Padding = New Padding(10)}
        ' Each entry gives a translated label and its box; the two-column table puts every label
        ' to the left of its box.
        Dim TempFields As New Dictionary(Of String, Control) From {{"Business name", tBusinessName}, {"Your name", tName}, {"Password", tPassword},
            {"Street", tStreet}, {"City", tCity}, {"State / Prov.", tState}, {"Country", tCountry}, {"Postal code", tPostalCode}}
        For Each TempField In TempFields
            TempTable.Controls.Add(New Label With {.Text = Prg.Language.Translate(TempField.Key), .AutoSize = True, .Anchor = AnchorStyles.Left})
            ' Every input box gets the same width of 250.
            TempField.Value.Width = 250
            TempTable.Controls.Add(TempField.Value)
        Next
        TempTable.Controls.Add(bOK)
        TempTable.Controls.Add(bCancel)
        Controls.Add(TempTable)
        Text = Prg.Language.Translate("Database initialisation")
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        Size = New Size(420, 340)
        AcceptButton = bOK
        CancelButton = bCancel

        ' Only the first sales rep and the first store are shown and edited, so Business must hold
        ' at least one of each or the indexing throws; the password box starts empty.
        With Prg.DB.Business
            tBusinessName.Text = .Name
            tName.Text = .SalesReps(0).Person.Name
            tStreet.Text = .Stores(0).Address.Street
            tCity.Text = .Stores(0).Address.City
            tState.Text = .Stores(0).Address.State
            tCountry.Text = .Stores(0).Address.Country
            tPostalCode.Text = .Stores(0).Address.PostalCode
        End With
    End Sub

    ''' <summary>
    ''' The values go straight into the same Business object, which fMain sends back, so nothing is
    ''' kept apart for a later cancel.
    ''' </summary>
    Private Sub bOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bOK.Click
        With Prg.DB.Business
            .Name = tBusinessName.Text
            .SalesReps(0).Person.Name = tName.Text
            .SalesReps(0).Password = tPassword.Text
            .Stores(0).Address.Street = tStreet.Text
            .Stores(0).Address.City = tCity.Text
            .Stores(0).Address.State = tState.Text
            .Stores(0).Address.Country = tCountry.Text
            .Stores(0).Address.PostalCode = tPostalCode.Text
        End With
    End Sub
End Class
