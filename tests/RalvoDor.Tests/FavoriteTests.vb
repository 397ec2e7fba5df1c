''' <summary>
''' Tests adding and removing favourites through the main form. Each test starts from the same
''' search: the book and user files from the shared fixtures, with one missing ingredient allowed,
''' which lists Gin Fizz, Kamikaze, Orange Ice and Screwdriver. Book drinks become numbered copies
''' in the user file, while own drinks only get a Favorite flag. The favourites list is read back
''' from those entries.
''' </summary>
Public Class FavoriteTests
    Inherits BarCase

    Private Bar As frmMain

    Public Sub New()
        Bar = OpenBar(Book, Mine)
        Bar.TabControl1.SelectedIndex = 0
        Bar.rbMissLiq1.Checked = True
        Bar.btnSearch.PerformClick()
    End Sub

    <Fact>
    Public Sub AddingABookDrinkCopiesItOnceAndShowsIt()
        ' Row 0 is Gin Fizz. The user file's Next Number of 2 gives the copy the section ^2, and
        ' its Dupe key points back at book entry #3.
        Bar.lbDrinkName.SelectedIndex = 0
        Bar.btnAddFav.PerformClick()
        Assert.Contains("[^2]" & Environment.NewLine & "Dupe=#3" & Environment.NewLine & "Favorite=True" & Environment.NewLine & "Name=Gin Fizz" & Environment.NewLine & "Type=C" & Environment.NewLine & "Gin=2 oz", ReadIni("Durbinsuser.ini"))
        Assert.Equal("Gin Fizz,Screwdriver", Listed(Bar.lbxFavDrinks))
        Assert.StartsWith("Gin Fizz" & vbCrLf & vbCrLf & "Gin  ...  2 oz", Bar.txtFavRecipe.Text)
        Assert.Equal("Cocktail", Bar.txtFavType.Text)
        Assert.Equal("Gin" & vbCrLf, Bar.txtFavMissing.Text)

        Assert.Equal("That recipe is already one of your favorites.", Answering(AddressOf Bar.btnAddFav.PerformClick, "OK"))
        Assert.DoesNotContain("[^3]", ReadIni("Durbinsuser.ini"))
        Bar.btnSearch.PerformClick()
        ' Even with the copy carrying Dupe=#3, the search still shows Gin Fizz only once.
        Assert.Equal("Gin Fizz,Kamikaze,Orange Ice,Screwdriver", Listed(Bar.lbDrinkName))
    End Sub

    <Fact>
    Public Sub AddingAnOwnDrinkFlagsItAndTheListStaysSortedByName()
        Bar.lbDrinkName.SelectedIndex = 2
        Bar.btnAddFav.PerformClick()
        Assert.DoesNotContain("[^2]", ReadIni("Durbinsuser.ini"))
        Assert.Equal("True", IniUtil.sGetINI(RecipeRows.UserINIfilename, "^0", "Favorite", "?"))
        Bar.lbDrinkName.SelectedIndex = 1
        Bar.btnAddFav.PerformClick()
        ' Kamikaze's own Favorite flag in the book did not put it on the list in the first test;
        ' adding it here does.
        Assert.Equal("Kamikaze,Orange Ice,Screwdriver", Listed(Bar.lbxFavDrinks))
        Bar.lbxFavDrinks.SelectedIndex = 1
        Assert.Equal("Non-Alcoholic", Bar.txtFavType.Text)
    End Sub

    <Fact>
    Public Sub AddingWithNoDrinkPickedSaysSo()
        Bar.btnReset.PerformClick()
        Assert.Equal("You have to pick (and display) a recipe before it can be added to your favorites", Answering(AddressOf Bar.btnAddFav.PerformClick, "OK"))
    End Sub

    <Fact>
    Public Sub RemovingAFavoriteTakesItOffTheList()
        Bar.TabControl1.SelectedIndex = 2
        Bar.lbxFavDrinks.ClearSelected()
        ' Clearing first makes picking row 0 a real change, so the form's selection handler runs.
        Bar.lbxFavDrinks.SelectedIndex = 0
        Bar.btnFavRemove.PerformClick()
        Assert.Equal("", Listed(Bar.lbxFavDrinks))
        Assert.Equal("?", IniUtil.sGetINI(RecipeRows.UserINIfilename, "^1", "Favorite", "?"))
    End Sub

End Class
