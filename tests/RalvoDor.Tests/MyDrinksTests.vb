''' <summary>
''' Drives the tab for the user's own drinks, with a further drink, Party Bowl in section ^5, added
''' to the fixture user file. That tab's list holds "&lt;New&gt;" and the drinks flagged User=True,
''' so the Screwdriver copy in ^1 stays out. The tests cover saving a new drink, editing,
''' validation, clearing and deletion. They check both the user file and what the search tab then
''' finds.
''' </summary>
Public Class MyDrinksTests
    Inherits BarCase

    Private Const PartyBowl As String = "[^5]" & vbLf & "Name=Party Bowl" & vbLf & "User=True" & vbLf & "Type=P" & vbLf & "Gin =1 oz" & vbLf & "Instruction0=Mix" & vbLf

    Private Bar As frmMain

    Public Sub New()
        Bar = OpenBar(Book, Mine & PartyBowl)
        Bar.TabControl1.SelectedIndex = 3
    End Sub

    Private Sub AddIngredient(ByVal Ingredient As String, ByVal Amount As String)
        Bar.cbxMyIngredient.Text = Ingredient
        Bar.txtMyAmount.Text = Amount
        Bar.btnMyAdd.PerformClick()
    End Sub

    <Fact>
    Public Sub NewDrinkIsSavedAndFoundInSearches()
        Assert.Equal("<New>,Orange Ice,Party Bowl", Listed(Bar.lbxMyList))
        ' Save stays off until New or Edit starts a drink.
        Assert.False(Bar.btnMySave.Enabled)
        Bar.btnFavNew.PerformClick()
        Bar.txtMyDrinkName.Text = "Vodka Cola"
        AddIngredient("Vodka", "1 oz")
        Bar.cbxMyIngredient.Text = "Cola"
        Bar.txtMyAmount.Text = "2 oz"
        ' Raises Enter on the amount box through the protected OnKeyPress; the expected file shows
        ' this adds Cola just as the Add button added Vodka.
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Bar.txtMyAmount, {New KeyPressEventArgs(Chr(13))})
        Bar.rbMyShot.Checked = True
        Bar.txtMyInstructions.Text = "Shake" & vbCrLf & vbCrLf & "Serve"
        Bar.btnMySave.PerformClick()
        ' New drinks are stored with a space before "=" and with Favorite=True. Each instruction
        ' line keeps its position as its number, so the blank middle line leaves no Instruction1.
        Assert.Contains("Name=Vodka Cola" & Environment.NewLine & "User=True" & Environment.NewLine & "Favorite=True" & Environment.NewLine & "Type=S" & Environment.NewLine &
                        "Vodka =1 oz" & Environment.NewLine & "Cola =2 oz" & Environment.NewLine & "Instruction0=Shake " & Environment.NewLine & "Instruction2=Serve", ReadIni("Durbinsuser.ini"))
        Assert.Equal("<New>,Orange Ice,Party Bowl,Vodka Cola", Listed(Bar.lbxMyList))
        Assert.Equal("Screwdriver,Vodka Cola", Listed(Bar.lbxFavDrinks))

        Bar.TabControl1.SelectedIndex = 0
        Bar.rbShots.Checked = True
        Bar.rbMissLiq1.Checked = True
        Bar.btnSearch.PerformClick()
        ' With shots and one missing item allowed, Kamikaze needs nothing and Vodka Cola lacks
        ' only Cola.
        Assert.Equal("Kamikaze,Vodka Cola", Listed(Bar.lbDrinkName))
        Bar.lbDrinkName.SelectedIndex = 1
        Assert.Equal("Cola" & vbCrLf, Bar.txtMissing.Text)
        Bar.cbLiquorName.Text = "Cola"
        Bar.btnSearch.PerformClick()
        ' Cola as the ingredient leaves only Vodka Cola, since Sangria and Hot Gin are not shots.
        Assert.Equal("Vodka Cola", Listed(Bar.lbDrinkName))
    End Sub

    <Fact>
    Public Sub EditingLoadsTheDrinkAndSaveReplacesIt()
        Bar.lbxMyList.SelectedIndex = 2
        Bar.btnMyEdit.PerformClick()
        Assert.Equal("Party Bowl", Bar.txtMyDrinkName.Text)
        ' Type P ticks the punch button, the absent Favorite key leaves the box clear, and "Gin =1
        ' oz" from the file shows as "Gin=1 oz".
        Assert.True(Bar.rbMyPunch.Checked)
        Assert.False(Bar.cbAddToFavorites.Checked)
        Assert.Equal("Gin=1 oz", Listed(Bar.lbxMyIngredientList))
        Assert.Equal("Mix" & vbNewLine, Bar.txtMyInstructions.Text)
        Bar.txtMyDrinkName.Text = "Party Bowl Two"
        Bar.btnMySave.PerformClick()
        ' Saving an edit rewrites the same section ^5 rather than taking a new number.
        Assert.Contains("[^5]" & Environment.NewLine & "Name=Party Bowl Two" & Environment.NewLine & "User=True" & Environment.NewLine & "Type=P" & Environment.NewLine & "Gin=1 oz", ReadIni("Durbinsuser.ini"))
        Assert.Equal("<New>,Orange Ice,Party Bowl Two", Listed(Bar.lbxMyList))
    End Sub

    <Fact>
    Public Sub SaveNeedsNameIngredientsAndInstructionsInThatOrder()
        Bar.btnFavNew.PerformClick()
        ' The three checks fire one at a time, name first, then ingredients, then instructions,
        ' each box closed with OK.
        Assert.Equal("Your drink needs a name", Answering(AddressOf Bar.btnMySave.PerformClick, "OK"))
        Bar.txtMyDrinkName.Text = "Plain"
        Assert.Equal("Your drink needs ingredients.", Answering(AddressOf Bar.btnMySave.PerformClick, "OK"))
        AddIngredient("Ice", "1 cup")
        Assert.Equal("Your drink needs instructions.", Answering(AddressOf Bar.btnMySave.PerformClick, "OK"))
        Bar.lbxMyIngredientList.SelectedIndex = 0
        Bar.btnMyRemove.PerformClick()
        Assert.Equal(0, Bar.lbxMyIngredientList.Items.Count)
        Assert.DoesNotContain("Plain", ReadIni("Durbinsuser.ini"))
    End Sub

    <Fact>
    Public Sub ClearLeavesEditModeWithoutSaving()
        Bar.lbxMyList.SelectedIndex = 2
        Bar.btnMyEdit.PerformClick()
        Bar.txtMyDrinkName.Text = "Changed"
        Bar.btnMyClear.PerformClick()
        Assert.True(Bar.lbxMyList.Enabled)
        Assert.False(Bar.btnMySave.Enabled)
        Assert.Equal("", Bar.txtMyDrinkName.Text)
        ' The file still holds the old name, so Clear discarded the edit.
        Assert.Contains("Name=Party Bowl" & Environment.NewLine, ReadIni("Durbinsuser.ini"))
    End Sub

    <Fact>
    Public Sub DeleteAsksAndRemovesTheDrinkEverywhere()
        Bar.lbxMyList.SelectedIndex = 0
        ' Clearing and picking row 0 again makes the pick a real change, so the selection handler
        ' runs.
        Bar.lbxMyList.ClearSelected()
        Bar.lbxMyList.SelectedIndex = 0
        ' Deleting "<New>" shows no message box.
        Assert.Equal("", Answering(AddressOf Bar.btnMyDelete.PerformClick, "Yes"))
        Bar.lbxMyList.SelectedIndex = 1
        Assert.Equal("Are you sure you want to delete your Orange Ice recipe?", Answering(AddressOf Bar.btnMyDelete.PerformClick, "No"))
        Assert.Equal("<New>,Orange Ice,Party Bowl", Listed(Bar.lbxMyList))
        Bar.lbxMyList.SelectedIndex = 1
        Answering(AddressOf Bar.btnMyDelete.PerformClick, "Yes")
        Assert.Equal("<New>,Party Bowl", Listed(Bar.lbxMyList))
        Assert.DoesNotContain("Orange Ice", ReadIni("Durbinsuser.ini"))
        Bar.TabControl1.SelectedIndex = 0
        Bar.rbVirgin.Checked = True
        ' Orange Ice was the only drink of type V, so the non-alcoholic search now finds nothing.
        Assert.Equal("No recipes found that match your Stock On Hand", Answering(AddressOf Bar.btnSearch.PerformClick, "OK"))
    End Sub

End Class
