''' <summary>
''' Runs searches on the first tab against the fixture stock of Vodka, Triple Sec, Orange Juice and
''' Ice. Results combine book drinks with the user's own and are filtered by the missing-item limit,
''' the drink type, and a search by ingredient or by name. Picking a row fills the recipe, type and
''' missing boxes.
''' </summary>
Public Class SearchTests
    Inherits BarCase

    Private Bar As frmMain

    Public Sub New()
        Bar = OpenBar(Book, Mine)
        Bar.TabControl1.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub SearchByStockListsMakeableDrinksSortedAndShowsTheFirst()
        Bar.btnSearch.PerformClick()
        ' Kamikaze, Screwdriver and the user's Orange Ice need nothing unticked. The Screwdriver
        ' copy in ^1 does not appear a second time.
        Assert.Equal("Kamikaze,Orange Ice,Screwdriver", Listed(Bar.lbDrinkName))
        Assert.Equal("3 Drinks Found.", Bar.lblFound.Text)
        Assert.StartsWith("Kamikaze", Bar.txtRecipe.Text)
        Assert.Equal("Shooter", Bar.txtFDType.Text)
        Assert.Equal("", Bar.txtMissing.Text)
    End Sub

    <Fact>
    Public Sub MissingLimitsAndTypeFilterNarrowTheSearch()
        ' Each limit widens the last. One missing adds Gin Fizz (no Gin), two add Sangria (no Red
        ' Wine or Cola), and ignoring stock adds Hot Gin with three missing.
        Dim Expected As New Dictionary(Of RadioButton, String) From {
            {Bar.rbMissLiq1, "Gin Fizz,Kamikaze,Orange Ice,Screwdriver"},
            {Bar.rbMissLiq2, "Gin Fizz,Kamikaze,Orange Ice,Sangria,Screwdriver"},
            {Bar.rbIgnoreStock, "Gin Fizz,Hot Gin,Kamikaze,Orange Ice,Sangria,Screwdriver"}}
        For Each Limit In Expected
            Limit.Key.Checked = True
            Bar.btnSearch.PerformClick()
            Assert.Equal(Limit.Value, Listed(Bar.lbDrinkName))
        Next
        ' The stock limit stays at ignore, so only the punch type narrows the list, and a single
        ' result reads "Drink" in the singular.
        Bar.rbPunch.Checked = True
        Bar.btnSearch.PerformClick()
        Assert.Equal("Sangria", Listed(Bar.lbDrinkName))
        Assert.Equal("1 Drink Found.", Bar.lblFound.Text)

        Bar.rbHot.Checked = True
        Bar.rbMissLiq0.Checked = True
        Assert.Equal("No recipes found that match your Stock On Hand", Answering(AddressOf Bar.btnSearch.PerformClick, "OK"))
        Assert.Equal("0 Drinks Found.", Bar.lblFound.Text)
    End Sub

    <Fact>
    Public Sub SearchByIngredientListsTheDrinksUsingIt()
        Bar.cbLiquorName.Text = "Gin"
        ' Choosing an ingredient resets the name box to "<Any>".
        Assert.Equal("<Any>", Bar.txtDrinkName.Text)
        Bar.rbMissLiq1.Checked = True
        Bar.btnSearch.PerformClick()
        Assert.Equal("Gin Fizz", Listed(Bar.lbDrinkName))
        Bar.rbIgnoreStock.Checked = True
        Bar.btnSearch.PerformClick()
        Assert.Equal("Gin Fizz,Hot Gin", Listed(Bar.lbDrinkName))
        Bar.rbMissLiq0.Checked = True
        Bar.cbLiquorName.Text = "Vodka"
        Bar.btnSearch.PerformClick()
        Assert.Equal("Kamikaze,Screwdriver", Listed(Bar.lbDrinkName))

        Bar.cbLiquorName.Text = "Cola"
        ' With no missing items allowed, Sangria and Hot Gin, the only drinks using Cola, both
        ' fall out.
        Assert.Equal("No drink using that ingredient was found.", Answering(AddressOf Bar.btnSearch.PerformClick, "OK"))
    End Sub

    <Fact>
    Public Sub SearchByNameFindsPartOfANameInAnyCase()
        Bar.cbLiquorName.Text = "Gin"
        Bar.txtDrinkName.Focus()
        Bar.txtDrinkName.Text = "r"
        Assert.Equal("<Any>", Bar.cbLiquorName.Text)
        Bar.btnSearch.PerformClick()
        ' The order follows the book and then the user file instead of the alphabet. Sangria shows
        ' despite its two missing items, though the default limit in the first test allowed none.
        Assert.Equal("Screwdriver,Sangria,Orange Ice", Listed(Bar.lbDrinkName))
        Assert.StartsWith("Screwdriver", Bar.txtRecipe.Text)

        Bar.txtDrinkName.Text = "zzz"
        Assert.Equal("No drink of that name was found.", Answering(AddressOf Bar.btnSearch.PerformClick, "OK"))
        Bar.txtDrinkName.Text = " "
        Assert.Equal("Please select a single drink name.", Answering(AddressOf Bar.btnSearch.PerformClick, "OK"))
    End Sub

    <Fact>
    Public Sub PickingARowShowsRecipeTypeAndMissingItems()
        Bar.rbIgnoreStock.Checked = True
        Bar.btnSearch.PerformClick()
        Bar.lbDrinkName.SelectedIndex = 1
        ' Recipe text is the name, a blank line, one "ingredient  ...  amount" line each in file
        ' order, a blank line, and then the instructions.
        Assert.Equal("Hot Gin" & vbCrLf & vbCrLf & "Gin  ...  2 oz" & vbCrLf & "Red Wine  ...  2 oz" & vbCrLf & "Cola  ...  1 oz" & vbCrLf & vbCrLf & "Heat.", Bar.txtRecipe.Text)
        Assert.Equal("Hot", Bar.txtFDType.Text)
        Assert.Equal("Gin" & vbCrLf & "Red Wine" & vbCrLf & "Cola" & vbCrLf, Bar.txtMissing.Text)
        ' Row 3 is Orange Ice, type V.
        Bar.lbDrinkName.SelectedIndex = 3
        Assert.Equal("Non-Alcoholic", Bar.txtFDType.Text)
        Assert.Equal("", Bar.txtMissing.Text)
    End Sub

    <Fact>
    Public Sub ResetClearsFieldsAndResults()
        Bar.rbShots.Checked = True
        Bar.btnSearch.PerformClick()
        ' As .NET's Items.Clear does first: the pick is raised with no row.
        Bar.lbDrinkName.ClearSelected()
        Bar.cbLiquorName.Text = "Gin"
        Bar.btnReset.PerformClick()
        Assert.Equal("", Listed(Bar.lbDrinkName))
        Assert.Equal({"<Any>", "<Any>", "", "", "", ""}, {Bar.cbLiquorName.Text, Bar.txtDrinkName.Text, Bar.txtRecipe.Text, Bar.txtFDType.Text, Bar.txtMissing.Text, Bar.lblFound.Text})
        Assert.True(Bar.rbAllDrinks.Checked)

        Bar.txtDrinkName.Text = "Gin"
        Bar.rbHot.Focus()
        Assert.Equal("<Any>", Bar.txtDrinkName.Text)
    End Sub

End Class
