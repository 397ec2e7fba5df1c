Module GenUtils

    Public StockHasBeenSaved As Boolean = True
    Public FavDrinkSortLine, FavSplitter As String
    Public FavDrinkSortTable() As String
    Public FavSlot() As String

    ''' <summary>
    ''' Must be followed by EnableAllButtons, or the main window stays locked.
    ''' </summary>
    Public Function DisableAllButtons()
        ' Called by either Frmmain or frmfav when they do their processing

        frmMain.btnAddFav.Enabled = False
        frmMain.btnQuit.Enabled = False
        frmMain.btnReset.Enabled = False
        frmMain.btnSaveStock.Enabled = False
        frmMain.btnSearch.Enabled = False
        frmMain.btnStockReset.Enabled = False
        frmMain.btnAllLiqueur.Enabled = False
        frmMain.btnAllLiquor.Enabled = False
        frmMain.btnAllMisc.Enabled = False
        frmMain.btnAllMixer.Enabled = False
        frmMain.btnAllWines.Enabled = False
    End Function

    Public Function EnableAllButtons()

        ' Called by either frmmain or frmfav to turn the buttons back on

        frmMain.btnAddFav.Enabled = True
        frmMain.btnQuit.Enabled = True
        frmMain.btnReset.Enabled = True
        frmMain.btnSaveStock.Enabled = True
        frmMain.btnSearch.Enabled = True
        frmMain.btnStockReset.Enabled = True
        frmMain.btnAllLiqueur.Enabled = True
        frmMain.btnAllLiquor.Enabled = True
        frmMain.btnAllMisc.Enabled = True
        frmMain.btnAllMixer.Enabled = True
        frmMain.btnAllWines.Enabled = True

    End Function

    Public Function GetUsersNextNumber() As Integer

        Dim ReturnText As String
        Dim ReturnInt, NextNumber As Integer

        CreateUserSettings()

        ReturnText = IniUtil.sGetINI(RecipeRows.UserINIfilename, "Settings", "Next Number", "0")

        NextNumber = 0
        ' IsNumeric keeps a damaged counter from throwing in CInt; it falls back to 0.
        If IsNumeric(ReturnText) Then NextNumber = CInt(ReturnText)
        ReturnInt = NextNumber

        NextNumber += 1         ' Save the next one to be used.

        IniUtil.writeINI(RecipeRows.UserINIfilename, "Settings", "Next Number", CStr(NextNumber))

        ' The stored value is returned and the stored value plus one is saved. A missing or
        ' non-numeric entry counts as 0, so the first call returns 0 and writes 1, and the first
        ' copy becomes section "^0".
        Return ReturnInt

    End Function

    Public Function CreateUserSettings()

        ' FUNCTION:   CreateUserSettings
        '             Build the initial header information.  Check to
        '             see if the description are missing, if so build
        '             a fresh set.
        '
        ' OUTPUT:     IniUtil - User recipe collection
        ' 
        Dim DescLine As String = Nothing
        Dim MainLine As String

        '' Now set up the first line
        MainLine = IniUtil.sGetINI(RecipeRows.UserINIfilename, "Settings", "Description", "?")
        ' "?" means the Description entry is absent; an existing description is never overwritten.
        If MainLine = "?" Then
            IniUtil.writeINI(RecipeRows.UserINIfilename, "Settings", "Description", _
                "User file for Zenvoro's Bar Guide")
        End If

    End Function

    Public Function AddRecipeToFavorite(SourceSection)

        ' When a favorite is added from the recipe panel in the frmMain, 
        ' then the recipe and the ingredients list should be added to the
        ' frmMain window as well. If there is already a person favorite
        ' and dupe of the recipe in place, then we won't duplicate it.

        ' Get the existing recipe
        Dim FakeSection, KeyLine, RowPart As String
        Dim KeyPart() As String

        FakeSection = CStr(SourceSection)
        ' Sections starting with "^" already live in the user file, so only the Favorite flag
        ' needs setting; no copy is made.
        If FakeSection.Contains("^") Then
            IniUtil.writeINI(RecipeRows.UserINIfilename, FakeSection, "Favorite", "True")
            Exit Function
        End If

        ' If we are here, then we are a dupe.  Dupes need to search the full
        ' list of recipes and favorites to make sure we don't dupe a dupe
        ' Get the existing recipe
        Dim FavLine, UseSection, RowValue As String
        Dim FavLines() As String
        Dim EachLine, NewSection As Integer

        ' Section names come back joined by NullField; only those starting with "^" are user
        ' copies.
        FavLine = IniUtil.sGetINI(RecipeRows.UserINIfilename, RecipeRows.NullField, RecipeRows.NullField, "?")
        If FavLine <> "?" Then
            FavLines = FavLine.Split(RecipeRows.NullField)
            For EachLine = 0 To FavLines.Length - 1
                If FavLines(EachLine).Contains("^") Then
                    ' Each user copy stores its source section under Dupe, so a second copy of the
                    ' same recipe is refused here.
                    If SourceSection = IniUtil.sGetINI(RecipeRows.UserINIfilename, FavLines(EachLine), "Dupe", "?") Then
                        MessageBox.Show("That recipe is already one of your favorites.", _
                            "Duplicating Favorite")
                        Exit Function
                    End If
                End If
            Next
        End If

        ' If we get here, we need to copy the section into the personal
        ' recipe index and mark it as a favorite. We'll do the same trick
        ' with the key.  We'll copy the main section first, then
        ' cycle through all it's linked recipes. We add all these to the save
        ' list of the stock key. Also, we hook the dupe to the original
        ' so that when we find a duplicate of it we can reject it.

        ' The [NULL] section lists all the drinks in the Durbinsbar file.

        KeyLine = IniUtil.sGetINI(RecipeRows.BarINIfilename, SourceSection, RecipeRows.NullField, "?")
        ' A source recipe with no key list cannot be copied, so no user number is used up.
        If KeyLine = "?" Then Exit Function   ' Shouldn't happen, but...
        KeyPart = KeyLine.Split(RecipeRows.NullField)

        ' Get the next user file key
        NewSection = GetUsersNextNumber()
        UseSection = "^" + CStr(NewSection)
        ' UseSection is the new next number
        IniUtil.writeINI(RecipeRows.UserINIfilename, UseSection, "Dupe", SourceSection)
        IniUtil.writeINI(RecipeRows.UserINIfilename, UseSection, "Favorite", "True")

        ' Copy the actual associated recipe items
        For EachLine = 0 To KeyPart.Length - 1
            RowPart = KeyPart(EachLine)
            RowValue = IniUtil.sGetINI(RecipeRows.BarINIfilename, SourceSection, RowPart, "?")
            ' Keys that read back as "?" have no value and are not copied.
            If RowValue <> "?" Then
                IniUtil.writeINI(RecipeRows.UserINIfilename, UseSection, RowPart, RowValue)
            End If
        Next

    End Function

    Public Function LoadFavorites()

        Dim EachLine As Integer
        Dim KeyLine, Favorite, FavoriteName As String
        Dim BuildSortItem As Boolean = False

        ' Empty the existing window. The listbox is synced
        ' with the database so we both have to reload it every
        ' time we come in.

        frmMain.lbxFavDrinks.Items.Clear()
        frmMain.txtFavMissing.Text = ""
        frmMain.txtFavRecipe.Text = ""

        ' Build from the file
        KeyLine = IniUtil.sGetINI(RecipeRows.UserINIfilename, RecipeRows.NullField, RecipeRows.NullField, "?")
        ' With no section list the listbox stays empty, and FavDrinkSortTable keeps whatever it
        ' held before.
        If KeyLine = "?" Then Exit Function 'No items at all

        ' Read the whole file, and get the the list of recipes
        Dim FavoritesList() As String = KeyLine.Split(RecipeRows.NullField)
        FavDrinkSortLine = ""
        Dim ListSplitter As String = ""

        ' This is a sorted listbox. Since we have to tie the sort to
        ' the dupe ID of each one, we have to do a modified sort with
        ' a sortable table
        ' We also have to stick a sort record on each recipe item
        ' The sort item will be Drink Name + ~ + Sort Code (that's in 100's)
        ' for example Corn whiskey~^100

        For EachLine = 0 To FavoritesList.Length - 1
            If FavoritesList(EachLine).Contains("^") Then
                Favorite = IniUtil.sGetINI(RecipeRows.UserINIfilename, FavoritesList(EachLine), "Favorite", "?")
                ' Sections missing Favorite or Name read back as "?" and are left out of the list.
                If Favorite = "True" Then
                    FavoriteName = IniUtil.sGetINI(RecipeRows.UserINIfilename, FavoritesList(EachLine), "Name", "?")
                    ' If the recipe doesn't have a name, we skip it
                    If FavoriteName <> "?" Then
                        BuildSortItem = True
                        ' The first entry gets no separator; every later one is preceded by "|".
                        If FavDrinkSortLine > "" Then ListSplitter = "|"
                        FavDrinkSortLine += ListSplitter + FavoriteName + "~" + FavoritesList(EachLine)
                    End If
                End If
            End If
        Next

        ' Check to see if we hit any favorites at all
        ' If so, add them to the list
        If BuildSortItem = True Then
            ' Each entry is Name~Section. Sorting the whole string orders by name first, so "Corn
            ' whiskey~^100" comes before "Daiquiri~^7", and each table index matches the listbox
            ' row it fills. Names holding "|" or "~" would split wrongly.
            FavDrinkSortTable = FavDrinkSortLine.Split("|")
            Array.Sort(FavDrinkSortTable)

            ' At this point we have a sorted list of favorites, each with
            ' a referential link. Let's add them to the list
            For EachLine = 0 To FavDrinkSortTable.Length - 1
                FavSplitter = FavDrinkSortTable(EachLine)
                FavSlot = FavSplitter.Split("~")
                frmMain.lbxFavDrinks.Items.Add(FavSlot(0))
            Next

            ' Point us back to the beginning and show us a recipe
            ' Shows the first sorted favorite, which needs FavDrinkSortTable to hold at least one
            ' entry; BuildSortItem guarantees that here.
            DisplaySelectedFavorite(0)
            frmMain.lbxFavDrinks.SetSelected(0, True)

        End If

    End Function

    Public Function DisplaySelectedFavorite(FavoriteSection)

        ' As soon as they select the record, then we rebuild
        ' the screen so they'll be ready to select it
        ' as a filter if that is what they want.
        ' DupeID is the next numbered item

        Dim RecipeHeader, RowPart, ResultLine As String
        Dim EachRow As Integer
        Dim RowParts() As String

        ' FavoriteSection is an index into FavDrinkSortTable, which is in the same order as the
        ' listbox items, so it must be between 0 and the table length minus one.
        FavSplitter = FavDrinkSortTable(FavoriteSection)
        FavSlot = FavSplitter.Split("~")

        frmMain.txtFavType.Text = ""

        RecipeHeader = FavSlot(1)

        ' First build the master recipe list. Each 
        ' row will be broken down into its component parts
        ResultLine = IniUtil.sGetINI(RecipeRows.UserINIfilename, RecipeHeader, RecipeRows.NullField, "?")
        If ResultLine = "?" Then Exit Function   ' Shouldn't happen, but...
        RowParts = ResultLine.Split(RecipeRows.NullField)

        ' Step through and display each and every row. We will
        ' also check to see if we have the item in our current
        ' stock list. If not, display in the red (list) box
        For EachRow = 0 To RowParts.Length - 1

            ' These keys are bookkeeping for the favorite, not recipe lines.
            If RowParts(EachRow) = "Dupe" Or RowParts(EachRow) = "Favorite" Or RowParts(EachRow) = "User" Then GoTo NextRow

            RowPart = RowParts(EachRow)

            ResultLine = IniUtil.sGetINI(RecipeRows.UserINIfilename, RecipeHeader, RowPart, "?")

            ' Name replaces the whole recipe text, so the Name key must come before the other keys
            ' in the section or the lines written before it are lost.
            If RowParts(EachRow) = "Name" Then
                frmMain.txtFavRecipe.Text = ResultLine + vbNewLine + vbNewLine
            ElseIf RowParts(EachRow).Contains("Instruction") Then
                frmMain.txtFavRecipe.Text += vbNewLine + ResultLine
            ElseIf RowParts(EachRow) = "Type" Then
                Select Case ResultLine
                    ' Codes other than C, S, F, H, V and P leave the type box empty.
                    Case "C"
                        frmMain.txtFavType.Text = "Cocktail"
                    Case "S"
                        frmMain.txtFavType.Text = "Shooter"
                    Case "F"
                        frmMain.txtFavType.Text = "Frozen"
                    Case "H"
                        frmMain.txtFavType.Text = "Hot"
                    Case "V"
                        frmMain.txtFavType.Text = "Non-Alcoholic"
                    Case "P"
                        frmMain.txtFavType.Text = "Punch/Party"
                    Case Else
                        ' Do nothing
                End Select
            Else
                If ResultLine <> "?" Then
                    frmMain.txtFavRecipe.Text += RowParts(EachRow) + "  ...  " + ResultLine + vbNewLine
                End If
            End If

NextRow:
        Next

        ' Build the table keys
        BuildStockKey()

        ' Build the results key if we need to
        frmMain.txtFavMissing.Text = ""
        For EachRow = 0 To RowParts.Length - 1

            ' Only ingredient rows are checked against stock; the other keys are skipped.
            If RowParts(EachRow) = "Name" Or RowParts(EachRow) = "Dupe" _
                    Or RowParts(EachRow) = "Favorite" _
                    Or RowParts(EachRow).Contains("Instruction") Or RowParts(EachRow) = "Type" _
                    Or RowParts(EachRow) = "User" Then GoTo SkipNoMorePrint

            ' See if the item is in the stock list, if not mark it for 
            ' listing in the missing key.
            If Not StockKey.Contains(RowParts(EachRow) + "|") Then
                frmMain.txtFavMissing.Text += RowParts(EachRow) + vbNewLine
            End If
SkipNoMorePrint:
        Next

    End Function

End Module
