Module MyDrinks

    'The MyDrinks Module handles all of the functions that the MyDrinks tab utilizes

#Region "Declare Public Variables"
    Public MyDrinkSortLine As String
    Public MyDrinkSortTable As String()
    Public MySplitter As String, MySlot() As String
    Public MyEditSection As String
    Public MyEditIsAFavorite As Boolean
    Public HoldMySection As String()
    Public HoldMySectionLine As String
    Public MyGreyBack = System.Drawing.SystemColors.InactiveBorder
#End Region

    Public Function MyDrinksSelectMode()
        ' Selecting the list of previously entered drinks mode

        'enable/disable changed controls
        frmMain.lbxMyList.Enabled = True
        frmMain.lbxMyList.BackColor = Color.White
        frmMain.btnMyEdit.Enabled = True
        frmMain.btnMyDelete.Enabled = True
        frmMain.btnFavNew.Enabled = True

        'disable everything listed below
        frmMain.lbxMyIngredientList.Enabled = False
        frmMain.lbxMyIngredientList.BackColor = MyGreyBack
        frmMain.txtMyDrinkName.Enabled = False
        frmMain.cbxMyIngredient.Enabled = False
        frmMain.txtMyAmount.Enabled = False
        frmMain.gbMyType.Enabled = False
        frmMain.btnMyAdd.Enabled = False
        frmMain.btnMyClear.Enabled = False
        frmMain.btnMySave.Enabled = False
        frmMain.btnMyRemove.Enabled = False
        frmMain.txtMyInstructions.Enabled = False
        frmMain.cbAddToFavorites.Enabled = False

        ' Clearing here means that switching back to browse mode discards any unsaved edits.
        ClearMyEdits()
    End Function

    Public Function MyDrinkEditMode()
        ' Recipe Edit mode 

        'disable everything listed below
        frmMain.lbxMyList.Enabled = False
        frmMain.lbxMyList.BackColor = MyGreyBack
        frmMain.btnMyEdit.Enabled = False
        frmMain.btnMyDelete.Enabled = False
        frmMain.btnFavNew.Enabled = False

        'enable/disable changed controls
        frmMain.lbxMyIngredientList.Enabled = True
        frmMain.lbxMyIngredientList.BackColor = Color.White
        frmMain.txtMyDrinkName.Enabled = True
        frmMain.cbxMyIngredient.Enabled = True
        frmMain.txtMyAmount.Enabled = True
        frmMain.gbMyType.Enabled = True
        frmMain.btnMyAdd.Enabled = True
        frmMain.btnMyClear.Enabled = True
        frmMain.btnMySave.Enabled = True
        frmMain.btnMyRemove.Enabled = True
        frmMain.txtMyInstructions.Enabled = True
        frmMain.cbAddToFavorites.Enabled = True

        'set defaults
        frmMain.cbAddToFavorites.Checked = True
        frmMain.rbMyCocktail.Checked = True
        frmMain.txtMyDrinkName.Focus()

    End Function

    Public Function LoadMyDrinksList()
        'Load list of users recipes from the INI file into table, sort it and load listbox.
        ' ^ is the identifier of a recipe section

        Dim Indicator As String, dName As String
        Dim RecipeArray As String()
        Dim MyArray As String

        'Clear the list box
        frmMain.lbxMyList.Items.Clear()

        ' Build the sort table which is list saved for the users drink name with it's INI section tag
        MyDrinkSortLine = "<New>"

        '^^ Get list of recipe sections from the INI file
        HoldMySectionLine = IniUtil.sGetINI(RecipeRows.UserINIfilename, RecipeRows.NullField, RecipeRows.NullField, "?")


        HoldMySection = HoldMySectionLine.Split(RecipeRows.NullField) ' split user section lines

        '-----------Begin Split Table Loop
        For loop2 As Integer = 0 To HoldMySection.Length() - 1 'For 0 to the length of the table minus 1
            ' Only sections tagged with "^" hold user recipes; all other sections are ignored.
            If HoldMySection(loop2).Contains("^") Then
                'Get the 'User' value from the selected Recipe 
                Indicator = IniUtil.sGetINI(RecipeRows.UserINIfilename, HoldMySection(loop2), "User", "?")

                ' Only sections whose User key is exactly "True" are listed. A missing key returns
                ' "?" and is skipped.
                If Indicator = "True" Then 'ok so far - see if it's only suppose to be on this tab
                    'get the drink name from the selected recipe 
                    dName = IniUtil.sGetINI(RecipeRows.UserINIfilename, HoldMySection(loop2), "Name", "?")

                    ' "?" is the default returned when a recipe has no Name key, so nameless
                    ' recipes never reach the list.
                    If dName <> "?" Then 'It found a name
                        'save the drink name and INI section name on 1 line
                        MyDrinkSortLine = MyDrinkSortLine & "|" & dName & "~" & HoldMySection(loop2)
                    End If
                End If
            End If
        Next

        'Sort and then load list showing drink name
        MyDrinkSortTable = MyDrinkSortLine.Split("|") 'Split line by line
        ' Each entry is "name~section", so sorting whole lines orders them by drink name. "<New>"
        ' is sorted along with the recipes and is not pinned to a fixed position.
        Array.Sort(MyDrinkSortTable) 'Sort by name
        For loop1 As Integer = 0 To MyDrinkSortTable.Length() - 1 'For 0 to the length of the table minus 1
            MyArray = MyDrinkSortTable(loop1)
            ' This assumes a drink name never contains "|" or "~", because both characters act as
            ' separators in the sort table.
            RecipeArray = MyArray.Split("~") 'Array(0) has drink name, RecipeArray(1) has the section tag
            frmMain.lbxMyList.Items.Add(RecipeArray(0)) 'Load the list with the drink names
        Next
        '-----------End Split Table Loop
    End Function

    Public Function MyEditSetup()
        Dim TempSection As String, TempArray() As String, TempArray2() As String, IngredientLines As String, InstructionLines As String
        Dim j As Integer

        ClearMyEdits()

        ' Reset this before reading so the favorite flag of a previously edited recipe does not
        ' carry over. Only the presence of the "Favorite" key sets it; its value is never read.
        MyEditIsAFavorite = False
        'Data was already placed in MySplitter & MySlot when the Edit section was finished checking the data 
        'derived from the MyDrinks selection list 
        If frmMain.lbxMyList.SelectedItem = "<New>" Then
            j = GenUtils.GetUsersNextNumber() 'Get the next Section number for the user
            MyEditSection = "^" & j 'Set the tag for the new user number
        Else
            ' The list box index is used directly as the index into MyDrinkSortTable, so the list
            ' must hold exactly one item per table entry, in the same order as LoadMyDrinksList
            ' added them.
            MySplitter = MyDrinkSortTable(frmMain.lbxMyList.SelectedIndex)
            MySlot = MySplitter.Split("~")  'Get the data that is associated with this selection
            MyEditSection = MySlot(1) 'MySlot(0) is the drink name; MySlot(1) is the Section name
            frmMain.txtMyDrinkName.Text = IniUtil.sGetINI(RecipeRows.UserINIfilename, MyEditSection, "Name", " ")  'Get the Recipe's Name
            'Read from the recipe what type of drink it's suppose to be
            Select Case IniUtil.sGetINI(RecipeRows.UserINIfilename, MyEditSection, "Type", " ")
                Case "S"
                    frmMain.rbMyShot.Checked = True
                Case "H"
                    frmMain.rbMyHot.Checked = True
                Case "F"
                    frmMain.rbMyFrozen.Checked = True
                Case "V"
                    frmMain.rbMyVirgin.Checked = True
                Case "P"
                    frmMain.rbMyPunch.Checked = True
                Case Else
                    frmMain.rbMyCocktail.Checked = True
            End Select

            TempSection = IniUtil.sGetINI(RecipeRows.UserINIfilename, MyEditSection, RecipeRows.NullField, "?")
            TempArray = TempSection.Split(RecipeRows.NullField)
            IngredientLines = ""
            InstructionLines = ""
            'Get each bit of information besides the name, type, & user tags; that info is placed in IngredientLines & InstructionLines
            For loop5 As Integer = 0 To TempArray.Length() - 1 'For 0 to the length of the table minus 1
                ' Every key except Name, Type, User, Favorite and the Instruction keys is treated
                ' as an ingredient. For example, keys Vodka=2 oz and Lime=1 wedge build "Vodka=2
                ' oz|Lime=1 wedge|".
                If TempArray(loop5) <> "Name" And TempArray(loop5) <> "Type" And TempArray(loop5) <> "User" Then
                    If TempArray(loop5) = "Favorite" Then
                        MyEditIsAFavorite = True
                    ElseIf TempArray(loop5).Contains("Instruction") = True Then 'If tag has "Instruction" then it a recipe instruction step
                        ' Instruction steps appear in the order their keys are listed in the
                        ' section, not by any number in the key name.
                        InstructionLines = InstructionLines & IniUtil.sGetINI(RecipeRows.UserINIfilename, MyEditSection, TempArray(loop5), " ") & "|" ' get it and separate it with a |
                    ElseIf TempArray(loop5) > "" Then 'If tag has a value it's most likely an ingredient and amount otherwise it's information I don't care about
                        IngredientLines = IngredientLines & TempArray(loop5) & "="
                        IngredientLines = IngredientLines & IniUtil.sGetINI(RecipeRows.UserINIfilename, MyEditSection, TempArray(loop5), "?")
                        IngredientLines = IngredientLines & "|"
                    End If
                End If
            Next

            frmMain.cbAddToFavorites.Checked = MyEditIsAFavorite
            'Load the ingredients into lbxMyIngredientList
            TempArray = IngredientLines.Split("|")
            frmMain.lbxMyIngredientList.Items.Clear()
            For loop2 As Integer = 0 To TempArray.Length() - 1 'For 0 to the length of the table minus 1
                ' Each line ends with "|", so the split leaves an empty last element, and this
                ' check skips it.
                If TempArray(loop2) > "" Then
                    frmMain.lbxMyIngredientList.Items.Add(TempArray(loop2))
                End If
            Next

            'Load the Instructions into txtMyInstructions
            frmMain.txtMyInstructions.Text = ""
            TempArray2 = InstructionLines.Split("|")
            For loop3 As Integer = 0 To TempArray2.Length() - 1 'For 0 to the length of the table minus 1
                If TempArray2(loop3) <> "" Then
                    frmMain.txtMyInstructions.Text &= TempArray2(loop3) & vbNewLine
                End If
            Next
        End If

    End Function

    Public Function MyEditValidation() As Boolean
        'Check that we have a name, list of ingredients, and instructions - return result
        MyEditValidation = False 'Nope not valid

        ' Only the first failing check is reported. A name made only of spaces counts as filled
        ' in.
        If frmMain.txtMyDrinkName.Text = "" Then
            MessageBox.Show("Your drink needs a name", "Checking Entered Recipe")
        ElseIf frmMain.lbxMyIngredientList.Items.Count < 1 Then
            MessageBox.Show("Your drink needs ingredients.", "Checking Entered Recipe")
        ElseIf frmMain.txtMyInstructions.Text = "" Then
            MessageBox.Show("Your drink needs instructions.", "Checking Entered Recipe")
        Else
            MyEditValidation = True 'Yep valid to save
        End If

    End Function

    Public Function DisplayMyRecipe()
        ' To display the recipe in it's recipe box
        MyEditSetup()
    End Function

    Public Function ClearMyEdits()
        'Clear the edit boxes and contents
        frmMain.txtMyDrinkName.Text = ""
        frmMain.cbxMyIngredient.Text = ""
        frmMain.txtMyAmount.Text = ""
        frmMain.txtMyInstructions.Text = ""
        frmMain.lbxMyIngredientList.Items.Clear()
    End Function

End Module
