' Edits the settings of a single WebSiteClass object without changing it, and reports any edits
' through events. Load copies the object's values into the text boxes, combos, check boxes and two
' list boxes. The add, remove and move buttons only change those list boxes. OK compares each
' control with the object and passes the changed fields to EditOK as a flat list. Cancel passes
' only the object's WorkUID to EditCanceled.
Imports DBClasses

Public Class conWebSiteEditor
    ''' <summary>
    ''' This object supplies the values shown in Me_Load and is the baseline that bOK_Click compares
    ''' against to detect changes. Nothing in this class writes back to it.
    ''' </summary>
    Dim ItemToEdit As WebSiteClass

    Public Sub New(ByRef TempItemToEdit As WebSiteClass)
        ' This call is required by the designer.
        InitializeComponent()
        Call Prg.SetCulture()
        ItemToEdit = TempItemToEdit
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tPicturesCopyright.Text = ItemToEdit.PicturesCopyright
        tMainPageFileName.Text = ItemToEdit.MainPageFileName
        tBaseAddress.Text = ItemToEdit.WebSiteBaseAddress
        tOrdersEmail.Text = ItemToEdit.OrdersEmail
        tInformationsRequestEmail.Text = ItemToEdit.InformationsRequestEmail
        tMaxProductsPerPage.Text = ItemToEdit.MaxProductsPerPage.ToString
        tRequireTrackingForOrdersOver.Text = ItemToEdit.RequireTrackingForOrdersOver.ToString
        tPaypalEmail.Text = ItemToEdit.PaypalEmail
        ' An empty stored code selects the first combo entry, so the combo always shows something.
        ' Because that entry is not "", bOK_Click then reports PaypalLanguageCode as changed even
        ' when the user never touched it. PaypalCurrency below behaves the same way.
        If Not ItemToEdit.PaypalLanguageCode = "" Then
            comboPaypalLanguageCode.SelectedItem = ItemToEdit.PaypalLanguageCode
        Else
            comboPaypalLanguageCode.SelectedIndex = 0
        End If
        If Not ItemToEdit.PaypalCurrency = "" Then
            comboPaypalCurrency.SelectedItem = ItemToEdit.PaypalCurrency
        Else
            comboPaypalCurrency.SelectedIndex = 0
        End If

        chEnableWebStats.Checked = ItemToEdit.EnableWebStats
        chMemberLoginActivated.Checked = ItemToEdit.MemberLoginActivated

        ' Both combos list the property definition names of the current business. These names are
        ' the only values the add buttons can copy into the two list boxes.
        Call comboProperties.SetObjectToMonitor(Prg.DB.Business.WorkUID, "PropertyDefinitions", "Name")
        Call comboPropertiesForMenu.SetObjectToMonitor(Prg.DB.Business.WorkUID, "PropertyDefinitions", "Name")
        ' The lists start from the object's stored names. bOK_Click later encodes these same
        ' object lists and compares them with the list box contents.
        Call General.FillListBoxWithList(ItemToEdit.PropertiesToExcludeFromSort, listPropertiesToExcludeFromSort, False)
        Call General.FillListBoxWithList(ItemToEdit.PropertiesForMenu, listPropertiesForMenu, False)
    End Sub

    Private Sub bAddPropertyToExclude_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddPropertyToExclude.Click
        Dim Index As Integer

        ' A name is added only when a combo entry is selected and FindItemInList returns -1,
        ' meaning it is not already listed. This keeps the list free of duplicates.
        If comboProperties.SelectedIndex > -1 Then
            Index = General.FindItemInList(listPropertiesToExcludeFromSort, CStr(comboProperties.SelectedItem), False)
            If Index = -1 Then
                listPropertiesToExcludeFromSort.Items.Add(comboProperties.SelectedItem)
            End If
        End If
    End Sub

    Private Sub bRemovePropertyToExclude_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemovePropertyToExclude.Click
        ' Items.Remove deletes the first matching entry. Since the add buttons prevent duplicates,
        ' that entry is the selected one.
        If listPropertiesToExcludeFromSort.SelectedIndex > -1 Then
            listPropertiesToExcludeFromSort.Items.Remove(listPropertiesToExcludeFromSort.SelectedItem)
        End If
    End Sub

    Private Sub bAddPropertyForMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddPropertyForMenu.Click
        Dim Index As Integer

        If comboPropertiesForMenu.SelectedIndex > -1 Then
            Index = General.FindItemInList(listPropertiesForMenu, CStr(comboPropertiesForMenu.SelectedItem), False)
            If Index = -1 Then
                listPropertiesForMenu.Items.Add(comboPropertiesForMenu.SelectedItem)
            End If
        End If
    End Sub

    Private Sub bRemovePropertyForMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemovePropertyForMenu.Click
        If listPropertiesForMenu.SelectedIndex > -1 Then
            listPropertiesForMenu.Items.Remove(listPropertiesForMenu.SelectedItem)
        End If
    End Sub

    Private Sub bMoveUpPropertyForMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bMoveUpPropertyForMenu.Click
        Dim Index As Integer
        Dim Value As String

        ' The guard of > 0 means the top item cannot move up. The item is removed and reinserted
        ' one slot higher, then reselected so repeated clicks keep moving it. For example, with A,
        ' B, C and C selected, RemoveAt(2) leaves A, B and Insert(1) gives A, C, B.
        If listPropertiesForMenu.SelectedIndex > 0 Then
            Index = listPropertiesForMenu.SelectedIndex
            Value = listPropertiesForMenu.SelectedItem
            listPropertiesForMenu.Items.RemoveAt(Index)
            listPropertiesForMenu.Items.Insert(Index - 1, Value)
            listPropertiesForMenu.SelectedItem = Value
        End If
    End Sub

    Private Sub bMoveDownPropertyForMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bMoveDownPropertyForMenu.Click
        Dim Index As Integer
        Dim Value As String

        ' Nothing happens with no selection or when the last item is selected. For example, with
        ' A, B, C and A selected, RemoveAt(0) leaves B, C and Insert(1) gives B, A, C.
        If listPropertiesForMenu.SelectedIndex > -1 AndAlso listPropertiesForMenu.SelectedIndex < (listPropertiesForMenu.Items.Count - 1) Then
            Index = listPropertiesForMenu.SelectedIndex
            Value = listPropertiesForMenu.SelectedItem
            listPropertiesForMenu.Items.RemoveAt(Index)
            listPropertiesForMenu.Items.Insert(Index + 1, Value)
            listPropertiesForMenu.SelectedItem = Value
        End If
    End Sub

    ''' <summary>
    ''' Properties is built as pairs: first "=" plus the short name that GetShortProperties maps
    ''' from the full property name, then the new value as text. For example, changing only
    ''' OrdersEmail yields two entries. Unchanged fields add nothing, so the list can be empty.
    ''' </summary>
    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim Properties As New List(Of String)
        Dim Other, PropertiesToStringExclude, PropertiesToStringForMenu As String
        Dim ShortProperties As Collection = Nothing
        ShortProperties = DBClasses.DBClasses.GetShortProperties(ItemToEdit)

        If Not tPicturesCopyright.Text = ItemToEdit.PicturesCopyright Then
            Properties.Add("=" & ShortProperties("PicturesCopyright").ToString)
            Properties.Add(tPicturesCopyright.Text)
        End If

        If Not tBaseAddress.Text = ItemToEdit.WebSiteBaseAddress Then
            Properties.Add("=" & ShortProperties("WebSiteBaseAddress").ToString)
            Properties.Add(tBaseAddress.Text)
        End If

        If Not tOrdersEmail.Text = ItemToEdit.OrdersEmail Then
            Properties.Add("=" & ShortProperties("OrdersEmail").ToString)
            Properties.Add(tOrdersEmail.Text)
        End If

        If Not tInformationsRequestEmail.Text = ItemToEdit.InformationsRequestEmail Then
            Properties.Add("=" & ShortProperties("InformationsRequestEmail").ToString)
            Properties.Add(tInformationsRequestEmail.Text)
        End If

        ' The comparison uses Val, but the raw text is what gets sent. If the stored value is 20,
        ' typing "20.0" or "20abc" gives Val 20, so nothing is reported. An empty box gives 0,
        ' which counts as a change only if the stored value is not 0.
        If Val(tMaxProductsPerPage.Text) <> ItemToEdit.MaxProductsPerPage Then
            Properties.Add("=" & ShortProperties("MaxProductsPerPage").ToString)
            Properties.Add(tMaxProductsPerPage.Text)
        End If

        If Not tMainPageFileName.Text = ItemToEdit.MainPageFileName Then
            Properties.Add("=" & ShortProperties("MainPageFileName").ToString)
            Properties.Add(tMainPageFileName.Text)
        End If

        If Val(tRequireTrackingForOrdersOver.Text) <> ItemToEdit.RequireTrackingForOrdersOver Then
            Properties.Add("=" & ShortProperties("RequireTrackingForOrdersOver").ToString)
            Properties.Add(tRequireTrackingForOrdersOver.Text)
        End If

        ' Check box states are sent as the strings "1" or "0" rather than as Boolean text.
        If Not chEnableWebStats.Checked = ItemToEdit.EnableWebStats Then
            If chEnableWebStats.Checked = True Then
                Properties.Add("=" & ShortProperties("EnableWebStats").ToString)
                Properties.Add("1")
            Else
                Properties.Add("=" & ShortProperties("EnableWebStats").ToString)
                Properties.Add("0")
            End If
        End If

        If Not chMemberLoginActivated.Checked = ItemToEdit.MemberLoginActivated Then
            If chMemberLoginActivated.Checked = True Then
                Properties.Add("=" & ShortProperties("MemberLoginActivated").ToString)
                Properties.Add("1")
            Else
                Properties.Add("=" & ShortProperties("MemberLoginActivated").ToString)
                Properties.Add("0")
            End If
        End If

        If Not tPaypalEmail.Text = ItemToEdit.PaypalEmail Then
            Properties.Add("=" & ShortProperties("PaypalEmail").ToString)
            Properties.Add(tPaypalEmail.Text)
        End If

        ' SelectedItem is an Object, and it is compared with the stored string by a loosely typed
        ' comparison. The selected item itself is added as the value.
        If comboPaypalLanguageCode.SelectedItem <> ItemToEdit.PaypalLanguageCode Then
            Properties.Add("=" & ShortProperties("PaypalLanguageCode").ToString)
            Properties.Add(comboPaypalLanguageCode.SelectedItem)
        End If

        If comboPaypalCurrency.SelectedItem <> ItemToEdit.PaypalCurrency Then
            Properties.Add("=" & ShortProperties("PaypalCurrency").ToString)
            Properties.Add(comboPaypalCurrency.SelectedItem)
        End If

        PropertiesToStringExclude = ""
        PropertiesToStringExclude = General.EncodeMessage(ItemToEdit.PropertiesToExcludeFromSort)
        ' Each list is reduced to one string with EncodeMessage, so the comparison is done on
        ' encoded text rather than item by item. The same encoded string is then sent as the new
        ' value.
        Other = General.EncodeMessage(listPropertiesToExcludeFromSort.Items)
        If Not PropertiesToStringExclude = Other Then
            Properties.Add("=" & ShortProperties("PropertiesToExcludeFromSort").ToString)
            Properties.Add(Other)
        End If

        PropertiesToStringForMenu = ""
        PropertiesToStringForMenu = General.EncodeMessage(ItemToEdit.PropertiesForMenu)
        Other = General.EncodeMessage(listPropertiesForMenu.Items)
        If Not PropertiesToStringForMenu = Other Then
            Properties.Add("=" & ShortProperties("PropertiesForMenu").ToString)
            Properties.Add(Other)
        End If

        ' The receiver of EditOK gets the item's WorkUID together with the pair list, and is
        ' responsible for applying the changes. This class raises the event and leaves the object
        ' untouched.
        RaiseEvent EditOK(ItemToEdit.WorkUID, Properties)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        ' Cancel gathers no changes. It only identifies the edited object by its WorkUID.
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

End Class
