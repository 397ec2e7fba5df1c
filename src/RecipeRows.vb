''' <summary>
''' Builds drink lists from two INI recipe files and shows the chosen recipe on frmMain. Bar recipes
''' live in sections whose names contain "#", and user recipes live in sections containing "^". Each
''' section holds Name, Type, Instruction and bookkeeping keys, and every other key is treated as an
''' ingredient. LoadRecipes gathers drink names into RecipeLine. The three search routines filter
''' sections, collect "name~section" entries in MainRecipeSortLine, fill lbDrinkName and pass the
''' first entry's section to DisplayRecipe. Stock checks compare ingredient keys against StockKey,
''' and the searches share the module-level SectionList and KeyList scratch fields with
''' DisplayRecipe.
''' </summary>
Module RecipeRows
    Public RecipeLine() As String
    Public RecipeComponent() As String
    Public RecipeNumber As Integer
    Public RecipeMaxCount As Integer
    Public RecipeTable As String
    ''' <summary>
    ''' Built from the working directory when the module's fields are first initialized, so changing
    ''' the directory afterwards does not move the file.
    ''' </summary>
    Public BarINIfilename As String = My.Computer.FileSystem.CurrentDirectory & "\Durbinsbar.ini"
    ''' <summary>
    ''' Holds the "^" sections. LoadRecipes keeps only entries marked User=True, and every search
    ''' routine leaves out sections that carry a Dupe key.
    ''' </summary>
    Public UserINIfilename As String = My.Computer.FileSystem.CurrentDirectory & "\Durbinsuser.ini"
    ''' <summary>
    ''' "~" is the separator between a drink name and its section in MainRecipeSortLine.
    ''' </summary>
    Private recsep As Char = "~"c

    ''' <summary>
    ''' Scratch state that each search and DisplayRecipe overwrite. DisplayRecipe reloads KeyList,
    ''' so it is only called after a search's section loops have finished.
    ''' </summary>
    Public SectionListString As String
    Public SectionList As String()
    Public KeyListString As String
    Public KeyList As String()
    ''' <summary>
    ''' Passed to sGetINI in place of a section or key name to obtain the list of section names or
    ''' key names, and also used as the split separator for that list.
    ''' </summary>
    Public NullField As String = Nothing

    ''' <summary>
    ''' Collects the Name of every bar section and every user section marked User=True into a
    ''' "|"-joined string, then splits and sorts it into RecipeLine.
    ''' </summary>
    Public Sub LoadRecipes()
        Dim i As Integer
        Dim sectionText As String
        Dim name As String
        Dim INIRecipeLine As String
        Dim INIRecipeComp As String
        Dim sections() As String
        Dim x As Integer
        RecipeTable = ""

        ' Returns every section name in the bar file, and the loop keeps only those containing
        ' "#".
        sectionText = IniUtil.sGetINI(BarINIfilename, NullField, NullField, "?")
        sections = sectionText.Split(NullField)
        x = sections.Length - 1
        name = ""
        For i = 0 To x
            If sections(i).Contains("#") Then
                INIRecipeLine = sections(i)
                INIRecipeComp = IniUtil.sGetINI(BarINIfilename, INIRecipeLine, "Name", "?")
                ' "?" is the default returned when the section has no Name key, so such a section
                ' adds nothing.
                If INIRecipeComp <> "?" Then
                    ' Each name carries a trailing "|". For example, "Mojito" and "Zombie" give
                    ' "Mojito|Zombie|", and the later "<Any>" becomes the final piece.
                    name = name & INIRecipeComp & "|"
                End If

            End If
        Next
        sectionText = IniUtil.sGetINI(UserINIfilename, NullField, NullField, "?")
        sections = sectionText.Split(NullField)
        x = sections.Length - 1
        For i = 0 To x
            If sections(i).Contains("^") Then
                INIRecipeLine = sections(i)
                Dim userck As String = IniUtil.sGetINI(UserINIfilename, INIRecipeLine, "User", "?")
                ' Only the exact string "True" counts, so a missing User key ("?") or any other
                ' value skips the section.
                If userck = "True" Then
                    INIRecipeComp = IniUtil.sGetINI(UserINIfilename, INIRecipeLine, "Name", "?")
                    If INIRecipeComp <> "?" Then
                        name = name & INIRecipeComp & "|"
                    End If
                End If
            End If
        Next

        ' Appended last so the trailing "|" of the final name is followed by text and the split
        ' yields no empty entry. With no names at all, RecipeLine holds just "<Any>".
        name = name & "<Any>"

        RecipeLine = name.Split("|")
        ' Counts the "<Any>" entry as well. Sorting afterwards reorders the array without changing
        ' its length.
        RecipeMaxCount = RecipeLine.Length
        Array.Sort(RecipeLine)
    End Sub

    ''' <summary>
    ''' Entries look like "DrinkName~SectionName" joined by "|", for example "Mojito~#5|Zombie~^2".
    ''' </summary>
    Public MainRecipeSortLine As String
    ''' <summary>
    ''' After the search loops add names, listbox index i was filled from entry i of this array.
    ''' </summary>
    Public MainRecipeSortArray() As String


    ''' <summary>
    ''' Lists drinks of the selected type whose count of out-of-stock ingredients is within the
    ''' selected limit, across both files.
    ''' </summary>
    Public Sub GeneralSearch()

        Dim i As Integer
        Dim SearchType As Char
        Dim IniType As String
        Dim sectionName As String

        MainRecipeSortLine = ""

        ' Limits the search to recipes that have 0, 1 or 2 ingredients not in Stock
        Dim missingLiquorLimit As Integer
        ' If none of the stock buttons is checked, the limit keeps its default of 0.
        If frmMain.rbMissLiq0.Checked = True Then
            missingLiquorLimit = 0
        ElseIf frmMain.rbMissLiq1.Checked = True Then
            missingLiquorLimit = 1
        ElseIf frmMain.rbMissLiq2.Checked = True Then
            missingLiquorLimit = 2
        ElseIf frmMain.rbIgnoreStock.Checked = True Then
            ' A limit this large lets every recipe pass the stock test.
            missingLiquorLimit = 1000
        End If

        ' A blank means no type filter, which also applies when no type button is checked.
        SearchType = " "c

        Dim li, j As Integer
        Dim IniDrinkName As String

        ' Limits the search to the type of drink selected (or Blank for all types)

        Select Case True
            Case frmMain.rbCocktails.Checked = True
                SearchType = "C"c
            Case frmMain.rbFrozen.Checked = True
                SearchType = "F"c
            Case frmMain.rbHot.Checked = True
                SearchType = "H"c
            Case frmMain.rbShots.Checked = True
                SearchType = "S"c
            Case frmMain.rbVirgin.Checked = True
                SearchType = "V"c
            Case frmMain.rbPunch.Checked = True
                SearchType = "P"c
        End Select

        '========== Processes all Normal Recipes ================================
        SectionListString = IniUtil.sGetINI(BarINIfilename, NullField, NullField, "?")
        SectionList = SectionListString.Split(NullField)

        For i = 0 To SectionList.Length - 1
            li = 0
            j = 0
            If SectionList(i).Contains("#") Then
                sectionName = SectionList(i)
                KeyListString = IniUtil.sGetINI(BarINIfilename, sectionName, NullField, "?")
                KeyList = KeyListString.Split(NullField)
                For li = 0 To KeyList.Length - 1
                    ' These keys are not ingredients, and every other key in the section is
                    ' counted as one.
                    If KeyList(li) = "Name" Or KeyList(li) = "Type" Or KeyList(li).Contains("Instruction") Or KeyList(li) = "Favorite" Then
                        Continue For
                    End If
                    ' StockKey is searched for the key followed by "|". For example, with a limit
                    ' of 1, keys Rum and Lime where only Rum is found give j=1, so the recipe
                    ' passes; a second missing ingredient would make j=2 and exclude it.
                    If Not StockKey.Contains(KeyList(li) & "|") Then
                        j = j + 1
                    End If
                Next


                IniType = IniUtil.sGetINI(BarINIfilename, sectionName, "Type", "?")
                If SearchType <> " "c Then
                    If IniType <> SearchType Then
                        ' A type mismatch pushes j past the limit so the single limit test below
                        ' also rejects it. A missing Type returns "?", which matches no filter
                        ' letter.
                        j = missingLiquorLimit + 1
                    End If

                End If

                ' Limits the search to the number of ingredients they are missing
                If j <= missingLiquorLimit Then
                    Dim blank As String = ""
                    ' The separator is added only between entries, so the joined line never starts
                    ' with "|".
                    If MainRecipeSortLine > "" Then
                        blank = "|"
                    End If
                    IniDrinkName = IniUtil.sGetINI(BarINIfilename, sectionName, "Name", "?")
                    ' The section name is carried after recsep so the chosen entry can later
                    ' locate its recipe.
                    MainRecipeSortLine = MainRecipeSortLine & blank & IniDrinkName & recsep & sectionName
                End If

            End If
        Next

        '========== Processes all User Recipes ==================================
        SectionListString = IniUtil.sGetINI(UserINIfilename, NullField, NullField, "?")

        SectionList = SectionListString.Split(NullField)

        For i = 0 To SectionList.Length - 1
            li = 0
            j = 0
            If SectionList(i).Contains("^") Then
                sectionName = SectionList(i)
                KeyListString = IniUtil.sGetINI(UserINIfilename, sectionName, NullField, "?")
                KeyList = KeyListString.Split(NullField)
                For li = 0 To KeyList.Length - 1
                    ' A Dupe key excludes the section at once, and the remaining keys are not
                    ' examined.
                    If KeyList(li) = "Dupe" Then
                        j = missingLiquorLimit + 1
                        Exit For
                    End If
                    ' User recipes also carry a User key, which is skipped along with the other
                    ' non-ingredient keys.
                    If KeyList(li) = "Name" Or KeyList(li) = "Type" Or KeyList(li) = "User" Or KeyList(li).Contains("Instruction") Or KeyList(li) = "Favorite" Then
                        Continue For
                    End If
                    If Not StockKey.Contains(KeyList(li) & "|") Then
                        j = j + 1
                    End If
                Next


                IniType = IniUtil.sGetINI(UserINIfilename, sectionName, "Type", "?")
                If SearchType <> " "c Then
                    If IniType <> SearchType Then
                        j = missingLiquorLimit + 1
                    End If

                End If

                ' Limits the search to the number of ingredients they are missing
                If j <= missingLiquorLimit Then
                    Dim blank As String = ""
                    If MainRecipeSortLine > "" Then
                        blank = "|"
                    End If
                    IniDrinkName = IniUtil.sGetINI(UserINIfilename, sectionName, "Name", "?")
                    MainRecipeSortLine = MainRecipeSortLine & blank & IniDrinkName & recsep & sectionName
                End If

            End If
        Next

        If MainRecipeSortLine <> "" Then
            ' The name comes first in each entry, so sorting orders entries by drink name, with
            ' the section deciding ties.
            MainRecipeSortArray = MainRecipeSortLine.Split("|"c)
            Array.Sort(MainRecipeSortArray)
            Dim entryParts() As String
            For i = 0 To MainRecipeSortArray.Length - 1
                entryParts = MainRecipeSortArray(i).Split(recsep)
                ' Items are appended, and this routine does not clear the listbox beforehand.
                frmMain.lbDrinkName.Items.Add(entryParts(0))
            Next
            ' The first sorted entry is shown and selected so the list and the recipe pane agree.
            DisplayRecipe(MainRecipeSortArray(0).Split(recsep)(1))
            frmMain.lbDrinkName.SetSelected(0, True)
            frmMain.lbDrinkName.Focus()
        Else
            MessageBox.Show("No recipes found that match your Stock On Hand")
        End If

    End Sub
    ''' <summary>
    ''' Fills txtRecipe with the name, ingredient lines and instructions of one section, sets
    ''' txtFDType from the Type code, and lists out-of-stock ingredients in txtMissing.
    ''' </summary>
    Public Sub DisplayRecipe(ByVal DisplayRecipeSection)

        Dim f As Integer
        Dim key As String
        Dim drinksection As String = DisplayRecipeSection
        Dim iniFile As String
        ' Any section name without "#" is read from the user file.
        If drinksection.Contains("#") Then
            iniFile = BarINIfilename
        Else
            iniFile = UserINIfilename
        End If

        frmMain.txtMissing.Text = ""
        frmMain.txtRecipe.Text = ""

        KeyListString = IniUtil.sGetINI(iniFile, DisplayRecipeSection, NullField, "?")
        KeyList = KeyListString.Split(NullField)

        For f = 0 To KeyList.Length - 1
            ' Bookkeeping keys are neither displayed nor listed as missing.
            If KeyList(f) = "User" Or KeyList(f) = "Favorite" Then
                Continue For
            End If
            key = KeyList(f)
            Dim value As String = IniUtil.sGetINI(iniFile, DisplayRecipeSection, key, "?")

            If key = "Name" Then
                ' This assigns rather than appends, so the name heads the text only when the Name
                ' key comes before the ingredient keys in the section.
                frmMain.txtRecipe.Text = value & vbCrLf & vbCrLf
            ElseIf key = "Type" Then
                ' Maps the one-letter Type code to a label, and any other value, including "?" for
                ' a missing key, shows "Unknown Type".
                Select Case True
                    Case value = "C"
                        frmMain.txtFDType.Text = "Cocktail"
                    Case value = "S"
                        frmMain.txtFDType.Text = "Shooter"
                    Case value = "F"
                        frmMain.txtFDType.Text = "Frozen"
                    Case value = "H"
                        frmMain.txtFDType.Text = "Hot"
                    Case value = "V"
                        frmMain.txtFDType.Text = "Non-Alcoholic"
                    Case value = "P"
                        frmMain.txtFDType.Text = "Punch/Party"
                    Case Else
                        frmMain.txtFDType.Text = "Unknown Type"
                End Select
            ElseIf key.Contains("Instruction") Then
                ' Each Instruction key starts on a fresh line after the ingredient lines written
                ' so far.
                frmMain.txtRecipe.Text &= vbCrLf & value
            ElseIf value <> "?" Then
                ' Ingredient lines are written as "key  ...  value", and keys whose value comes
                ' back as "?" are left out.
                frmMain.txtRecipe.Text &= key & "  ...  " & value & vbCrLf
            End If
        Next

        ' A second pass over the same keys applies the stock test used by the searches.
        For f = 0 To KeyList.Length - 1
            If KeyList(f) = "Type" Or KeyList(f) = "Name" Or KeyList(f).Contains("Instruction") Or KeyList(f) = "User" Or KeyList(f) = "Favorite" Then
                Continue For
            End If

            If Not StockKey.Contains(KeyList(f) & "|") Then
                frmMain.txtMissing.Text &= KeyList(f) & vbCrLf
            End If
        Next

    End Sub

    ''' <summary>
    ''' Lists drinks from both files whose Name contains the typed text, ignoring case, with no type
    ''' or stock filtering.
    ''' </summary>
    Public Sub SearchByName(ByVal drinkname)
        drinkname = drinkname.ToString.ToUpper
        ' The comparison happens after upper-casing, so the "<Any>" entry from RecipeLine is
        ' rejected here.
        If drinkname = "<ANY>" Or drinkname = " " Then
            MessageBox.Show("Please select a single drink name.")
            Return
        End If
        MainRecipeSortLine = ""
        Dim i As Integer
        Dim section As String
        Dim IniDrinkName As String
        Dim drinknameuc As String
        Dim blank As String = ""
        SectionListString = IniUtil.sGetINI(BarINIfilename, NullField, NullField, "?")
        SectionList = SectionListString.Split(NullField)
        For i = 0 To SectionList.Length - 1
            If Not SectionList(i).Contains("#") Then
                Continue For
            End If
            section = SectionList(i)
            IniDrinkName = IniUtil.sGetINI(BarINIfilename, section, "Name", "?")
            drinknameuc = IniDrinkName.ToUpper
            ' This is a substring test, so "TINI" matches "Appletini", and an empty search text
            ' matches every drink.
            If drinknameuc.Contains(drinkname) Then
                If MainRecipeSortLine <> "" Then
                    blank = "|"
                End If
                MainRecipeSortLine = MainRecipeSortLine & blank & IniDrinkName & recsep & SectionList(i)
            End If
        Next
        SectionListString = IniUtil.sGetINI(UserINIfilename, NullField, NullField, "?")
        SectionList = SectionListString.Split(NullField)
        blank = ""
        For i = 0 To SectionList.Length - 1
            If Not SectionList(i).Contains("^") Then
                Continue For
            End If
            section = SectionList(i)
            ' Any Dupe value other than the "?" default excludes the user section.
            Dim dupetest As String = IniUtil.sGetINI(UserINIfilename, section, "Dupe", "?")
            If dupetest <> "?" Then
                Continue For
            End If
            IniDrinkName = IniUtil.sGetINI(UserINIfilename, section, "Name", "?")
            drinknameuc = IniDrinkName.ToUpper
            If drinknameuc.Contains(drinkname) Then
                If MainRecipeSortLine <> "" Then
                    blank = "|"
                End If
                MainRecipeSortLine = MainRecipeSortLine & blank & IniDrinkName & recsep & SectionList(i)
            End If
        Next
        ' These results are not sorted, so bar matches appear in file order followed by user
        ' matches.
        If MainRecipeSortLine <> "" Then
            MainRecipeSortArray = MainRecipeSortLine.Split("|"c)
            For i = 0 To MainRecipeSortArray.Length - 1
                Dim entryParts() As String = MainRecipeSortArray(i).Split(recsep)
                frmMain.lbDrinkName.Items.Add(entryParts(0))
            Next
            Dim z() As String = MainRecipeSortArray(0).Split(recsep)
            DisplayRecipe(z(1))
            frmMain.lbDrinkName.SetSelected(0, True)
            frmMain.lbDrinkName.Focus()
        Else
            MessageBox.Show("No drink of that name was found.", "Drink Not Found")
        End If
    End Sub

    ''' <summary>
    ''' Lists drinks that have a key exactly equal to the given ingredient and that pass the same
    ''' type and missing-ingredient limits as GeneralSearch.
    ''' </summary>
    Public Sub SearchByIngredient(ByVal Ingredient)

        Dim i As Integer
        Dim SearchType As Char
        Dim IniType As String
        Dim sectionName As String

        MainRecipeSortLine = ""

        ' Limits the search to recipes that have 0, 1 or 2 ingredients not in Stock
        Dim missingLiquorLimit As Integer
        ' If stock is not ignored and none of the three limit buttons is checked, the limit stays
        ' 0.
        If frmMain.rbIgnoreStock.Checked = False Then
            If frmMain.rbMissLiq0.Checked = True Then
                missingLiquorLimit = 0
            ElseIf frmMain.rbMissLiq1.Checked = True Then
                missingLiquorLimit = 1
            ElseIf frmMain.rbMissLiq2.Checked = True Then
                missingLiquorLimit = 2
            End If
        Else
            ' A limit this large lets every recipe pass the stock test.
            missingLiquorLimit = 100
        End If

        SearchType = " "c

        Dim li, j, keyfound As Integer
        Dim IniDrinkName As String

        ' Limits the search to the type of drink selected (or Blank for all types)

        Select Case True
            Case frmMain.rbCocktails.Checked = True
                SearchType = "C"c
            Case frmMain.rbFrozen.Checked = True
                SearchType = "F"c
            Case frmMain.rbHot.Checked = True
                SearchType = "H"c
            Case frmMain.rbShots.Checked = True
                SearchType = "S"c
            Case frmMain.rbVirgin.Checked = True
                SearchType = "V"c
            Case frmMain.rbPunch.Checked = True
                SearchType = "P"c
        End Select

        '========== Processes all Normal Recipes ================================
        SectionListString = IniUtil.sGetINI(BarINIfilename, NullField, NullField, "?")
        SectionList = SectionListString.Split(NullField)
        For i = 0 To SectionList.Length - 1
            li = 0
            j = 0
            keyfound = 0
            If SectionList(i).Contains("#") Then
                sectionName = SectionList(i)
                KeyListString = IniUtil.sGetINI(BarINIfilename, sectionName, NullField, "?")
                KeyList = KeyListString.Split(NullField)
                For li = 0 To KeyList.Length - 1
                    ' The match test runs before the non-ingredient skip, so it is checked against
                    ' every key in the section.
                    If KeyList(li) = Ingredient Then
                        keyfound = 1
                    End If
                    If KeyList(li) = "Name" Or KeyList(li) = "Type" Or KeyList(li).Contains("Instruction") Or KeyList(li) = "Favorite" Then
                        Continue For
                    End If
                    If Not StockKey.Contains(KeyList(li) & "|") Then
                        j = j + 1
                    End If
                Next


                IniType = IniUtil.sGetINI(BarINIfilename, sectionName, "Type", "?")
                If SearchType <> " "c Then
                    If IniType <> SearchType Then
                        j = missingLiquorLimit + 1
                    End If

                End If

                ' Limits the search to the number of ingredients they are missing
                If keyfound > 0 And j <= missingLiquorLimit Then
                    IniDrinkName = IniUtil.sGetINI(BarINIfilename, sectionName, "Name", "?")
                    Dim blank As String
                    If MainRecipeSortLine = "" Then
                        blank = ""
                    Else
                        blank = "|"
                    End If
                    MainRecipeSortLine = MainRecipeSortLine & blank & IniDrinkName & recsep & sectionName

                End If

            End If
        Next

        '========== Processes all User Recipes ==================================
        SectionListString = IniUtil.sGetINI(UserINIfilename, NullField, NullField, "?")
        SectionList = SectionListString.Split(NullField)
        For i = 0 To SectionList.Length - 1
            li = 0
            j = 0
            keyfound = 0
            If SectionList(i).Contains("^") Then
                sectionName = SectionList(i)
                KeyListString = IniUtil.sGetINI(UserINIfilename, sectionName, NullField, "?")
                KeyList = KeyListString.Split(NullField)
                For li = 0 To KeyList.Length - 1
                    If KeyList(li) = Ingredient Then
                        keyfound = 1
                    End If
                    ' A Dupe section may already have matched the ingredient, but forcing j past
                    ' the limit still excludes it.
                    If KeyList(li) = "Dupe" Then
                        j = missingLiquorLimit + 1
                        Exit For
                    End If
                    If KeyList(li) = "Name" Or KeyList(li) = "Type" Or KeyList(li) = "User" Or KeyList(li) = "Favorite" Or KeyList(li).Contains("Instruction") Then
                        Continue For
                    End If
                    If Not StockKey.Contains(KeyList(li) & "|") Then
                        j = j + 1
                    End If
                Next


                IniType = IniUtil.sGetINI(UserINIfilename, sectionName, "Type", "?")
                If SearchType <> " "c Then
                    If IniType <> SearchType Then
                        j = missingLiquorLimit + 1
                    End If

                End If

                ' Limits the search to the number of ingredients they are missing
                If keyfound > 0 And j <= missingLiquorLimit Then
                    IniDrinkName = IniUtil.sGetINI(UserINIfilename, sectionName, "Name", "?")
                    Dim blank As String
                    If MainRecipeSortLine = "" Then
                        blank = ""
                    Else
                        blank = "|"
                    End If
                    MainRecipeSortLine = MainRecipeSortLine & blank & IniDrinkName & recsep & sectionName

                End If

            End If
        Next


        If MainRecipeSortLine <> "" Then
            MainRecipeSortArray = MainRecipeSortLine.Split("|"c)
            ' Sorting orders entries by drink name, so lbDrinkName receives the results
            ' alphabetically.
            Array.Sort(MainRecipeSortArray)
            Dim entryParts() As String
            For i = 0 To MainRecipeSortArray.Length - 1
                entryParts = MainRecipeSortArray(i).Split(recsep)
                frmMain.lbDrinkName.Items.Add(entryParts(0))
            Next
        End If
        ' This repeats the emptiness test, so the first entry is displayed only when at least one
        ' drink matched, and otherwise a message is shown.
        If MainRecipeSortLine <> "" Then
            Dim z() As String = MainRecipeSortArray(0).Split(recsep)
            DisplayRecipe(z(1))
            frmMain.lbDrinkName.SetSelected(0, True)
            frmMain.lbDrinkName.Focus()
        Else
            MessageBox.Show("No drink using that ingredient was found.", "Drink Not Found")
        End If
    End Sub

End Module
