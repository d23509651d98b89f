Imports CalleRex
Imports DBClasses
Imports Xunit

''' <summary>
''' C6-C9, C11: people, products, purchases, suppliers and the basket.
''' </summary>
Public Class PeopleProductsTests

    Private Shared ReadOnly ResourcePath As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Resources") & IO.Path.DirectorySeparatorChar

    Private Shared Function Combo(ByVal TempBar As StatementBuilderBP.conSB, ByVal TempName As String, ByVal TempCondition As Integer) As ComboBox
        Return TempBar.flowConditions.Controls.Cast(Of Control).Where(Function(c) c.Name = TempName).ElementAt(TempCondition)
    End Function

    Private Shared Sub SelectText(ByVal TempCombo As ComboBox, ByVal TempText As String)
        TempCombo.SelectedItem = TempCombo.Items.Cast(Of Object).First(Function(i) i.Text = TempText)
    End Sub

    ''' <summary>
    ''' The people search bar as conPeopleSearch builds it: "eMail / eMail address contains shop",
    ''' then "and Name contains élise"; the statement it gives is the one RenleTra runs through
    ''' SearchClass (GetObjectsByCondition).
    ''' </summary>
    <Fact>
    Public Sub PeopleSearchBar_Statement_FindsThePersonBySubObjectAndName()
        Prg.Language = New LanguageClass
        Prg.Language.Load(ResourcePath & "Language.txt")
        Dim TempSearchControl As New conPeopleSearch
        Dim TempForm As New Form
        TempForm.Controls.Add(TempSearchControl)
        TempForm.Show()
        Dim TempBar As StatementBuilderBP.conSB = TempSearchControl.Panel3.Controls(0)

        SelectText(Combo(TempBar, "comboField", 0), "eMail")
        SelectText(Combo(TempBar, "comboSubField", 0), "eMail address")
        TempBar.flowConditions.Controls.Cast(Of Control).First(Function(c) c.Name = "tValue").Text = "shop"
        SelectText(Combo(TempBar, "comboAdd", 0), Prg.Language.Translate("and"))
        TempBar.flowConditions.Controls.Cast(Of Control).Where(Function(c) c.Name = "tValue").ElementAt(1).Text = "élise"
        Dim TempStatement As String = TempBar.GetStatement()
        TempForm.Close()

        Assert.Equal("Emails.Email == shop [AND] NameForSearch == elise", TempStatement)
        Dim TempElise As New PersonClass With {.Name = "Élise Roy"}
        TempElise.Emails.Add(New ContactEmailClass With {.Email = "elise@shop.example"})
        Dim TempEli As New PersonClass With {.Name = "Élise Gagné"}
        TempEli.Emails.Add(New ContactEmailClass With {.Email = "elise@home.example"})
        Dim TempSearch As New SearchClass
        TempSearch.PropertiesToGet.Add("Name")
        TempSearch.SearchFilters.Add(New SearchFilterWithStatementClass With {.Statement = TempStatement})
        Dim TempRows As List(Of Collection) = TempSearch.ProcessSearch(New List(Of PersonClass)({TempEli, TempElise}))
        Assert.Single(TempRows)
        Assert.Equal("Élise Roy", TempRows(0)("Name"))
    End Sub

End Class
