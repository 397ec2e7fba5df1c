Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblFound As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDrinkName As System.Windows.Forms.TextBox
    Friend WithEvents lbxGlossary As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox12 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox11 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox10 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox9 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox8 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox13 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox14 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox16 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox17 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox18 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox19 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox20 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox21 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox22 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox23 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox24 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox25 As System.Windows.Forms.ListBox

#Region " Quit Button "

    Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuit.Click
        ' Cancel keeps the form open, No closes without saving, and Yes saves and then closes.
        If GenUtils.StockHasBeenSaved = False Then
            Dim Answer
            Answer = MessageBox.Show("You haven't saved your Stock On Hand.  Would you like to save it now?", "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If Answer = DialogResult.Cancel Then Exit Sub
            If Answer = DialogResult.Yes Then
                ' The settings file is created before the stock is written into it, the same order
                ' btnSaveStock uses.
                GenUtils.CreateUserSettings()
                Stock.SaveStockToINI()
                Stock.BackUpStock()
                MessageBox.Show("Stock On Hand has been saved.")
            End If
        End If
        Close()
    End Sub

#End Region

#Region " Reset Button "

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        rbAllDrinks.Checked = True
        rbMissLiq0.Checked = True
        txtRecipe.Text = ""
        lbDrinkName.Items.Clear()
        cbLiquorName.Text = "<Any>"
        txtDrinkName.Text = "<Any>"
        txtMissing.Text = ""
        txtFDType.Text = ""
        lblFound.Text = ""
    End Sub

#End Region

#Region " Comboboxes "

    Private Sub cbLiquorName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' "<Any>" means no filter. Leaving early avoids clearing the drink name when this box is
        ' only being reset.
        If cbLiquorName.Text = "<Any>" Then Exit Sub
        txtDrinkName.Text = "<Any>"
    End Sub

    Private Sub txtDrinkName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If txtDrinkName.Text = "<Any>" Then Exit Sub
        cbLiquorName.Text = "<Any>"
    End Sub

#End Region

#Region " Miss Liq Options "
    Private Sub rbMissLiq1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMissLiq1.CheckedChanged

    End Sub

#End Region

#Region " Form Events "

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Instruction As String
        Dim FirstTime As Boolean = False
        txtFDType.Text = ""
        lblFound.Text = ""
        ' "?" is the default returned when the key is absent. Writing "Done" means only the first
        ' run opens the instructions tab.
        Instruction = IniUtil.sGetINI(RecipeRows.BarINIfilename, "Settings", "Instruct", "?")
        If Instruction = "?" Or Instruction = "" Then
            IniUtil.writeINI(RecipeRows.BarINIfilename, "Settings", "Instruct", "Done")
            FirstTime = True
        End If
        Stock.LoadStockFromINI()
        'Get data from the main INI into memory
        RecipeRows.LoadRecipes()
        'Load Building Block Memory with Favorites information
        GenUtils.LoadFavorites()
        'Show the MyDrinks search fields (Essentially Resets the MyDrinks page to editmode = false)
        MyDrinks.MyDrinksSelectMode()
        'Load the MyDrinks Listbox
        MyDrinks.LoadMyDrinksList()
        'Show The instructions Tab if this is the first time
        If FirstTime = True Then
            ' Index 4 is the instructions tab.
            Me.TabControl1.SelectedIndex = 4
        End If
    End Sub

    Private Sub btnSaveStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnStockReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Stock.LoadStockFromINI()
    End Sub


    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Stock.BuildStockKey()
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        lblFound.Text = ""
        'Disable buttons and controls to prevent problems with race condition.
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        lbDrinkName.Enabled = False
        txtDrinkName.Enabled = False
        cbLiquorName.Enabled = False
        'Begin The Search
        TheSearchRoutine()
        'Enable buttons and controls
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        lbDrinkName.Enabled = True
        txtDrinkName.Enabled = True
        cbLiquorName.Enabled = True
    End Sub

    Private Sub lbDrinkName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbDrinkName.SelectedIndexChanged
        Dim DisplayString As String
        Dim Splitter() As String
        ' Entries are "name~position", and the list rows are in the same order as
        ' MainRecipeSortArray, so the row index picks the array entry. Clearing the list can raise
        ' this with no row selected.
        If lbDrinkName.SelectedIndex < 0 Then Exit Sub
        DisplayString = RecipeRows.MainRecipeSortArray(lbDrinkName.SelectedIndex)   'Main sort array holds drink position
        Splitter = DisplayString.Split("~")
        RecipeRows.DisplayRecipe(Splitter(1))
    End Sub

    Private Sub btnSaveStock_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStock.Click
        'Disable all buttons
        GenUtils.DisableAllButtons()
        'If user settings file doesn't exist, create it.
        GenUtils.CreateUserSettings()
        'Save Stock On Hand to INI
        Stock.SaveStockToINI()
        'Set backup slot in Ini file
        Stock.BackUpStock()
        'Enable all buttons
        GenUtils.EnableAllButtons()
        'Tell user they've saved, so that's nice.
        MessageBox.Show("Stock On Hand has been saved.")
        'Throw Flag that variable is saved
        GenUtils.StockHasBeenSaved = True
    End Sub

    Private Sub btnStockReset_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStockReset.Click
        'Disable all buttons
        GenUtils.DisableAllButtons()
        'Restore stock from last save
        Stock.RestoreStock()
        'Enable all buttons.
        GenUtils.EnableAllButtons()
        MessageBox.Show("Stock On Hand restored from last save.")
        'Throw Flag that variable is saved
        GenUtils.StockHasBeenSaved = True
    End Sub

    Private Sub btnAddFav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFav.Click
        If lbDrinkName.SelectedIndex < 0 Then
            MessageBox.Show("You have to pick (and display) a recipe before it can be added to your favorites")
            Exit Sub
        End If
        GenUtils.DisableAllButtons()
        Dim DisplayString As String
        Dim Splitter() As String
        Dim TempDrink As String
        ' The same "name~position" entry as in lbDrinkName_SelectedIndexChanged. Splitter(1) is
        ' the drink position handed to AddRecipeToFavorite.
        DisplayString = RecipeRows.MainRecipeSortArray(lbDrinkName.SelectedIndex)   'Main sort array holds drink position
        Splitter = DisplayString.Split("~")
        TempDrink = Splitter(1)
        GenUtils.AddRecipeToFavorite(TempDrink)
        GenUtils.LoadFavorites()
        GenUtils.EnableAllButtons()
    End Sub

    Private Sub lbxFavDrinks_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbxFavDrinks.SelectedIndexChanged
        If lbxFavDrinks.SelectedIndex < 0 Then Exit Sub
        GenUtils.DisplaySelectedFavorite(lbxFavDrinks.SelectedIndex)
    End Sub
    Private Sub btnFavRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFavRemove.Click
        Dim FavDrinkSection As String
        If lbxFavDrinks.SelectedIndex < 0 Then Exit Sub
        ' FavDrinkSortTable entries hold the drink's section in the user file after the "~".
        ' Clearing Favorite there and reloading removes it from the list.
        GenUtils.FavSplitter = GenUtils.FavDrinkSortTable(lbxFavDrinks.SelectedIndex)
        GenUtils.FavSlot = GenUtils.FavSplitter.Split("~")
        FavDrinkSection = GenUtils.FavSlot(1)
        IniUtil.writeINI(RecipeRows.UserINIfilename, FavDrinkSection, "Favorite", RecipeRows.NullField)
        GenUtils.LoadFavorites()
    End Sub


    Private Sub btnMyDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMyDelete.Click
        ' Entry 0 of lbxMyList is the slot used to start a new drink (see btnFavNew and
        ' btnMyClear), so it can never be deleted.
        If lbxMyList.SelectedIndex < 1 Then Exit Sub
        MyDrinks.MySplitter = MyDrinks.MyDrinkSortTable(lbxMyList.SelectedIndex)
        MyDrinks.MySlot = MyDrinks.MySplitter.Split("~")
        MyDrinks.MyEditSection = MyDrinks.MySlot(1)
        If MessageBox.Show("Are you sure you want to delete your " & MyDrinks.MySlot(0) & " recipe?", "Confirm Delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            ' The lists below are reloaded whether or not the user confirmed the delete.
            IniUtil.writeINI(RecipeRows.UserINIfilename, MyDrinks.MyEditSection, RecipeRows.NullField, RecipeRows.NullField)
        End If
        'Load the MyDrinks Listbox
        MyDrinks.LoadMyDrinksList()
        'Remove from Favorites if Favorited
        GenUtils.LoadFavorites()
        'Rebuild Recipe Search Data 
        RecipeRows.LoadRecipes()
    End Sub
    Private Sub btnMyRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMyRemove.Click
        'Remove the selected ingredient from the new drink setup list.
        lbxMyIngredientList.Items.Remove(lbxMyIngredientList.SelectedItem)
    End Sub
    Private Sub btnMyEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMyEdit.Click
        ' With nothing selected, editing falls back to entry 0, the new-drink slot.
        If lbxMyList.SelectedIndex < 0 Then lbxMyList.SelectedIndex = 0
        ' Edit mode sets the new-drink defaults, so the drink is loaded after it.
        MyDrinks.MyDrinkEditMode()
        MyDrinks.MyEditSetup()
    End Sub
    Private Sub btnMyClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMyClear.Click
        lbxMyList.SelectedIndex = 0
        MyDrinks.MyDrinksSelectMode()
    End Sub

    Private Sub btnMySave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMySave.Click
        Dim TempString As String
        Dim Instructions() As String
        Dim LowerLimit As Integer
        Dim UpperLimit As Integer
        Dim index As Integer
        Dim IngredientArray() As String
        Dim IngredientLine As String
        'Check to make sure data is in the data fields
        If Not MyDrinks.MyEditValidation() Then Exit Sub
        '------------------------------------------------------------------------
        'OK....  Either it's a new drink or we're editing an old one.
        '------------------------------------------------------------------------
        '                    Writing Values To User Slot
        '------------------------------------------------------------------------
        'If Edit.. kill the slot.
        'Don't worry.  Data is still part of the array and won't be lost unless
        'Save takes place....  At that point the current selection is what's updated.
        IniUtil.writeINI(RecipeRows.UserINIfilename, MyDrinks.MyEditSection, RecipeRows.NullField, RecipeRows.NullField)
        'Write the Name Of The Drink
        IniUtil.writeINI(RecipeRows.UserINIfilename, MyDrinks.MyEditSection, "Name", txtMyDrinkName.Text)
        IniUtil.writeINI(RecipeRows.UserINIfilename, MyDrinks.MyEditSection, "User", "True")
        ' Favorite is only written when the box is checked. Since the slot was just emptied,
        ' saving with the box unchecked drops an earlier favorite.
        If cbAddToFavorites.Checked Then IniUtil.writeINI(RecipeRows.UserINIfilename, MyDrinks.MyEditSection, "Favorite", "True")
        'Write the Type of Drink selected
        Select Case True
            Case True = rbMyCocktail.Checked
                IniUtil.writeINI(RecipeRows.UserINIfilename, MyDrinks.MyEditSection, "Type", "C")
            Case True = rbMyShot.Checked
                IniUtil.writeINI(RecipeRows.UserINIfilename, MyDrinks.MyEditSection, "Type", "S")
            Case True = rbMyHot.Checked
                IniUtil.writeINI(RecipeRows.UserINIfilename, MyDrinks.MyEditSection, "Type", "H")
            Case True = rbMyFrozen.Checked
                IniUtil.writeINI(RecipeRows.UserINIfilename, MyDrinks.MyEditSection, "Type", "F")
            Case True = rbMyVirgin.Checked
                IniUtil.writeINI(RecipeRows.UserINIfilename, MyDrinks.MyEditSection, "Type", "V")
            Case True = rbMyPunch.Checked
                IniUtil.writeINI(RecipeRows.UserINIfilename, MyDrinks.MyEditSection, "Type", "P")
            Case Else
                'How the hell did something get through to here?
                'Just make it a cocktail and move on
                IniUtil.writeINI(RecipeRows.UserINIfilename, MyDrinks.MyEditSection, "Type", "C")
        End Select
        'Snag the ingredient listing stashed in the next listbox
        LowerLimit = 0
        UpperLimit = lbxMyIngredientList.Items.Count - 1
        For index = LowerLimit To UpperLimit
            IngredientLine = lbxMyIngredientList.Items(index)
            'If an item is present, write it to the user file
            If IngredientLine <> "" Then
                ' Items come from btnMyAdd and txtMyAmount as "ingredient =amount", so "Vodka =1
                ' oz" is written with key "Vodka " and value "1 oz". If the amount holds another
                ' "=", only the text before it is saved, so keep this split in step with those two
                ' Add calls.
                IngredientArray = IngredientLine.Split("=")
                IniUtil.writeINI(RecipeRows.UserINIfilename, MyDrinks.MyEditSection, IngredientArray(0), IngredientArray(1))
            End If
        Next index
        'Write the text instructions to the user file
        'Splitting the instructions field out into a string array
        TempString = txtMyInstructions.Text
        'Remove any carriage returns from the string
        For index = 1 To TempString.Length - 1
            If Mid(TempString, index, 1) = vbCr Then
                Mid(TempString, index, Integer.MaxValue) = " "
            End If
        Next index
        ' After the CRs have become spaces, splitting on LF alone gives one entry per typed line,
        ' so "Shake " and "Strain" in the example above.
        Instructions = TempString.Split(vbLf)
        'Then Writing the string array into the user file
        For index = 0 To Instructions.Length - 1
            'Ignore blank lines
            If Instructions(index) > " " Then
                ' The key number is the position after the split, not a running count, so skipped
                ' blank lines leave gaps. For example, lines "Shake", "", "Strain" are written as
                ' Instruction0 and Instruction2.
                IniUtil.writeINI(RecipeRows.UserINIfilename, MyDrinks.MyEditSection, "Instruction" & index, Instructions(index))
            End If
        Next index
        '------------------------------------------------------------------------
        'Post Save Actions
        '   Reload data in order to update the list box and sorter
        '   Reload the entire array so that the code that's been so nice all 
        '       this time doesn't freak out on us.
        '   Set the buttons back to select mode
        '------------------------------------------------------------------------
        'Load Building Block Memory with Favorites information
        GenUtils.LoadFavorites()
        MyDrinks.LoadMyDrinksList()
        'Add the new drink the existing arrays
        RecipeRows.LoadRecipes()
        'Set the disable/enable buttons to the correct mode
        MyDrinks.MyDrinksSelectMode()
    End Sub

    Private Sub btnMyAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMyAdd.Click
        ' The " =" separator is what btnMySave splits on. txtMyAmount_KeyPress builds the same
        ' format.
        lbxMyIngredientList.Items.Add(cbxMyIngredient.Text & " =" & txtMyAmount.Text)
        cbxMyIngredient.Text = ""
        txtMyAmount.Text = ""
        cbxMyIngredient.Focus()
    End Sub
#End Region

#Region " MyDrinks - List Box Events "
    Private Sub lbxMyList_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbxMyList.DoubleClick
        MyDrinks.MyDrinkEditMode()
        MyDrinks.MyEditSetup()
    End Sub
#End Region

#Region " Set Stock On Hand Saved Status "
    ''' <summary>
    ''' Any selection change in a stock list marks the stock unsaved, without checking whether a
    ''' tick actually changed.
    ''' </summary>
    Private Sub lbxHardAlcohol_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbxHardAlcohol.SelectedIndexChanged
        GenUtils.StockHasBeenSaved = False
    End Sub
    Private Sub lbxLiqueurs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbxLiqueurs.SelectedIndexChanged
        GenUtils.StockHasBeenSaved = False
    End Sub
    Private Sub lbxMixers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbxMixers.SelectedIndexChanged
        GenUtils.StockHasBeenSaved = False
    End Sub
    Private Sub lbxWines_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbxWines.SelectedIndexChanged
        GenUtils.StockHasBeenSaved = False
    End Sub
    Private Sub lbxMisc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbxMisc.SelectedIndexChanged
        GenUtils.StockHasBeenSaved = False
    End Sub
#End Region

#Region " Search Process "
    Public Sub TheSearchRoutine()
        Dim lbCount As Integer
        GenUtils.DisableAllButtons()
        'Set up listbox
        lbDrinkName.Items.Clear()
        txtRecipe.Text = ""
        txtMissing.Text = ""
        txtFDType.Text = ""
        lblFound.Text = ""
        'Rebuild the StockOnHand Key with the latest available positive checkbox data
        Stock.BuildStockKey()
        ' With Select Case True the first true case wins. A liquor name takes priority over a
        ' drink name, and only when both are empty or "<Any>" does the stock-based GeneralSearch
        ' run.
        Select Case True
            Case (cbLiquorName.Text > "" And cbLiquorName.Text <> "<Any>")
                RecipeRows.SearchByIngredient(cbLiquorName.Text)
            Case (txtDrinkName.Text > "" And txtDrinkName.Text <> "<Any>")
                RecipeRows.SearchByName(txtDrinkName.Text)
            Case Else
                RecipeRows.GeneralSearch()
        End Select
        'Tell user how many drinks were found
        lbCount = lbDrinkName.Items.Count
        ' This only picks singular wording; zero results read "0 Drinks Found."
        If lbCount = 1 Then
            lblFound.Text = "1 Drink Found."
        Else
            lblFound.Text = lbCount & " Drinks Found."
        End If
        GenUtils.EnableAllButtons()
    End Sub
#End Region


    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter
        ' Entering either stock group clears a typed drink name, so a following search is not
        ' limited to that name.
        txtDrinkName.Text = "<Any>"
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter
        txtDrinkName.Text = "<Any>"
    End Sub
    Private Sub btnFavNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFavNew.Click
        'Start a new drink
        lbxMyList.SelectedIndex = 0
        MyDrinks.ClearMyEdits()
        MyDrinks.MyEditSetup()
        MyDrinks.MyDrinkEditMode()
    End Sub

    Private Sub txtMyAmount_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMyAmount.KeyPress
        If e.KeyChar = vbCr Then
            lbxMyIngredientList.Items.Add(cbxMyIngredient.Text & " =" & txtMyAmount.Text)
            cbxMyIngredient.Text = ""
            txtMyAmount.Text = ""
            cbxMyIngredient.Focus()
            ' This stops the Enter key from being processed further by the amount box once the
            ' item has been added.
            e.Handled = True
        End If
    End Sub

    Private Sub lbxMyList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbxMyList.SelectedIndexChanged
        'Display the selected drink and recipe from the MyDrink pages listbox
        If lbxMyList.SelectedIndex < 0 Then Exit Sub
        MyDrinks.DisplayMyRecipe()
    End Sub

#Region " Visit Website "
    Private Sub btnVisitDurbins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisitDurbins.Click
        Try
            ' Any failure to open the link is shown as a message instead of escaping the click
            ' handler.
            System.Diagnostics.Process.Start("http://www.drinkmixer.example")
        Catch ex As Exception
            MessageBox.Show("Unable to head to the bar.")
        End Try
    End Sub
#End Region

    Private Sub cbxDrinkName_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Skipping the reset while the liquor box has focus keeps the two clearing handlers from
        ' wiping the value the user is typing into it.
        If cbLiquorName.Focused = True Then Exit Sub
        cbLiquorName.Text = "<Any>"
    End Sub

    Private Sub cbLiquorName_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLiquorName.SelectedIndexChanged
        ' The same guard in the other direction. Setting txtDrinkName to "<Any>" from here does
        ' not bounce back, because txtDrinkName_TextChanged exits on "<Any>".
        If txtDrinkName.Focused = True Then Exit Sub
        txtDrinkName.Text = "<Any>"
    End Sub

#Region " Select All Buttons "
    Private Sub btnAllLiquor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllLiquor.Click
        Dim index As Integer
        Dim LowLimit As Integer
        Dim UpLimit As Integer
        ' SetItemChecked does not change the selection, so the SelectedIndexChanged handlers that
        ' clear the flag do not fire. The flag is cleared here directly.
        GenUtils.StockHasBeenSaved = False
        LowLimit = 0
        UpLimit = lbxHardAlcohol.Items.Count - 1
        For index = LowLimit To UpLimit
            lbxHardAlcohol.SetItemChecked(index, True)
        Next
    End Sub

    Private Sub btnAllLiqueur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllLiqueur.Click
        Dim index As Integer
        Dim LowLimit As Integer
        Dim UpLimit As Integer
        GenUtils.StockHasBeenSaved = False
        LowLimit = 0
        UpLimit = lbxLiqueurs.Items.Count - 1
        For index = LowLimit To UpLimit
            lbxLiqueurs.SetItemChecked(index, True)
        Next
    End Sub

    Private Sub btnAllMixer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllMixer.Click
        Dim index As Integer
        Dim LowLimit As Integer
        Dim UpLimit As Integer
        GenUtils.StockHasBeenSaved = False
        LowLimit = 0
        UpLimit = lbxMixers.Items.Count - 1
        For index = LowLimit To UpLimit
            lbxMixers.SetItemChecked(index, True)
        Next
    End Sub

    Private Sub btnAllWines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllWines.Click
        Dim index As Integer
        Dim LowLimit As Integer
        Dim UpLimit As Integer
        GenUtils.StockHasBeenSaved = False
        LowLimit = 0
        UpLimit = lbxWines.Items.Count - 1
        For index = LowLimit To UpLimit
            lbxWines.SetItemChecked(index, True)
        Next
    End Sub

    Private Sub btnAllMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllMisc.Click
        Dim index As Integer
        Dim LowLimit As Integer
        Dim UpLimit As Integer
        GenUtils.StockHasBeenSaved = False
        LowLimit = 0
        UpLimit = lbxMisc.Items.Count - 1
        For index = LowLimit To UpLimit
            lbxMisc.SetItemChecked(index, True)
        Next
    End Sub
#End Region

    Private Sub txtDrinkName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDrinkName.TextChanged
        ' This exit stops the two fields from endlessly resetting each other.
        If txtDrinkName.Text = "<Any>" Then Exit Sub
        cbLiquorName.Text = "<Any>"

    End Sub

End Class
