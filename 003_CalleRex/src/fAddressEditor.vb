' Shows a dialog for editing a list of addresses, with one tab per address, each holding a
' conAddressInput control bound to that address. The constructor keeps the caller's lists and
' builds the tabs, and Load builds them again. OK reads every tab back and appends any address the
' list does not yet hold. Cancel only closes the dialog with a Cancel result.
Imports DBClasses

Public Class fAddressEditor
    Private WorkAddresses As New List(Of AddressClass)
    Private WorkCountries As New List(Of CountryClass)

    ''' <summary>
    ''' Clearing first means the build in the constructor and the rebuild in Load leave one tab per
    ''' address. A Nothing list leaves no tabs.
    ''' </summary>
    Private Sub ShowAddressTabs(ByRef TempAddresses As List(Of AddressClass))
        'clears everything, then sets it all up again

        tabAddresses.TabPages.Clear()

        'set the tabs and initialise the address controls
        If IsNothing(TempAddresses) = False Then
            For Each TempAddress As AddressClass In TempAddresses
                AddTabPage(TempAddress)
            Next
        End If
    End Sub

    ''' <summary>
    ''' OK_Button_Click expects this input control to be Controls(0) of its tab. Each new tab is
    ''' selected, so after a rebuild the last address is showing.
    ''' </summary>
    Private Sub AddTabPage(ByRef TempAddress As AddressClass)
        Dim AddressControl As New conAddressInput
        AddressControl.Dock = DockStyle.Fill
        AddressControl.Address = TempAddress

        Dim NewPage As New TabPage
        NewPage.Text = TempAddress.Name
        NewPage.Name = "TestNewAddress"

        NewPage.Controls.Add(AddressControl)
        tabAddresses.TabPages.Add(NewPage)
        tabAddresses.SelectedIndex = tabAddresses.TabCount - 1
    End Sub

    Public Sub New(ByRef TempAddresses As List(Of AddressClass), _
                   ByRef TempCountries As List(Of CountryClass), _
                   Optional ByVal TempShowAddressAdd As Boolean = True, _
                   Optional ByVal TempShowAddressRemove As Boolean = True)

        ' This call is required by the designer.
        InitializeComponent()

        bAddressAdd.Enabled = TempShowAddressAdd
        bAddressRemove.Enabled = TempShowAddressRemove

        ' Add any initialization after the InitializeComponent() call.
        WorkAddresses = TempAddresses
        WorkCountries = TempCountries

        ' WorkAddresses is now the caller's own list object, so addresses appended in
        ' OK_Button_Click also appear in the caller's list.
        ShowAddressTabs(WorkAddresses)
    End Sub

    Private Sub fAddressEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'get rid of the blank tab
        If tabAddresses.TabPages.Count > 0 Then
            tabAddresses.TabPages.RemoveAt(0)
        End If

        ShowAddressTabs(WorkAddresses)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim TempAddressUserControl As conAddressInput
        ' With three tabs, one added through bAddressAdd, the two listed addresses pass the
        ' Contains check and only the new one is appended.
        For Each TempTabPage As TabPage In tabAddresses.TabPages
            TempAddressUserControl = CType(TempTabPage.Controls(0), conAddressInput)
            TempAddressUserControl.SetAddress()
            If Not WorkAddresses.Contains(TempAddressUserControl.Address) Then WorkAddresses.Add(TempAddressUserControl.Address)
        Next

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub bAddressAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddressAdd.Click
        ' The blank address lives only in its tab until OK appends it.
        AddTabPage(New AddressClass)
    End Sub

    Private Sub SplitContainer1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Paint
        ModGeneral.General.DrawSplitterMiddle(sender, e)
    End Sub
End Class
