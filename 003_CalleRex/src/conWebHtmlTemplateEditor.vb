' Edits one WebHtmlTemplateClass item without changing it. The constructor keeps the item, Load
' fills the ID and file name boxes and builds the language tabs from it, and OK compares the
' edited values with the item. OK then raises EditOK with the item's WorkUID and the list of
' changes, while Cancel raises EditCanceled with only the WorkUID.
Imports DBClasses

Public Class conWebHtmlTemplateEditor
    ''' <summary>
    ''' Only read in this control, never assigned to, so the original values stay available for the
    ''' comparison in bOK_Click.
    ''' </summary>
    Private ItemToEdit As WebHtmlTemplateClass

#Region "Events"
    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)
#End Region

#Region "Form Events"
    Public Sub New(ByRef TempItemToEdit As WebHtmlTemplateClass)

        ' This call is required by the designer.
        InitializeComponent()

        ModGeneral.Prg.SetCulture()

        ' Add any initialization after the InitializeComponent() call.
        ItemToEdit = TempItemToEdit


    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Fill form data
        With ItemToEdit
            tID.Text = .ID
            tFileName.Text = .FileName

            General.MakeCount(.Template, ModGeneral.Prg.DB.Business.Tongues.Count, "")
        End With

        'Fill the tab control
        tabTongues.Initialise((New conWebSiteTemplateShowLanguage).GetType, False, Nothing)
        tabTongues.FillTabs(ItemToEdit)
    End Sub


    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        'Set the orders of columns - to be saved on the same order
        '============================================================
        Dim ctemp As String
        ' Flat list of pairs: an entry of "=" plus the short property name, then that property's
        ' new value, so a changed file name alone gives two entries.
        Dim Changed As New Generic.List(Of String)
        Dim TempCollection As Collection = Nothing

        'General
        TempCollection = DBClasses.DBClasses.GetShortProperties(ItemToEdit)
        Dim temp As Object = tabTongues.GetValues("tTemplate", "Text")
        ctemp = General.EncodeMessage(temp)
        ' Both sides are encoded, so the check compares the same form that is stored in the list.
        If ctemp <> General.EncodeMessage(ItemToEdit.Template) Then
            Changed.Add("=" & TempCollection("Template").ToString)
            Changed.Add(ctemp) 'We encode the data before we save
        End If
        If ItemToEdit.ID <> tID.Text Then
            Changed.Add("=" & TempCollection("ID").ToString)
            Changed.Add(tID.Text)
        End If
        If ItemToEdit.FileName <> tFileName.Text Then
            Changed.Add("=" & TempCollection("FileName").ToString)
            Changed.Add(tFileName.Text)
        End If

        ' Raised even when nothing changed, in which case the list is empty.
        RaiseEvent EditOK(ItemToEdit.WorkUID, Changed)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub
#End Region


End Class
