'
'Liquor Stock Carried
'
Module Stock
    ''' <summary>
    ''' Holds the raw text of the section most recently read, or the "?" default when that section
    ''' could not be read. LoadStockFromINI and RestoreStock both overwrite it once per section, so
    ''' after either call it holds whatever the last section read returned.
    ''' </summary>
    Private StockRegData As String = "" 'Saved Stock map   |Allowed to be empty|     
    ''' <summary>
    ''' Holds the pieces of StockRegData split at null characters, replaced at each section read. In
    ''' LoadStockFromINI a section that returns "?" is not split, so the array from the section
    ''' before it stays in place.
    ''' </summary>
    Public StockItems() As String 'Array of ingredients as strings
    ''' <summary>
    ''' Filled only by BuildStockKey: every checked stock item, each one followed by "|". It is
    ''' empty when nothing is checked.
    ''' </summary>
    Public StockKey As String 'Map of Liquors obtained for "Smart Lookup"
    '   stockkey coding introduced 8/14/10
    '
    '
    Sub LoadStockFromINI()      'read stock map from SHARED INI 08/05/2010
        'recreate item checked audit from cache (define stock)
        Dim myIndex As Integer        'index stock item currently being examined
        Dim myIngredient As String    'current ingredient
        Dim myCheckState As String    'current ingredient check state
        'reset strings to build from INI into empty state
        frmMain.cbLiquorName.Items.Clear()          'reset combobox
        ' "<Any>" goes in first so it sits at index 0 and is the shown text. Every name from all
        ' five sections is then appended after it, so a name stored in two sections appears twice
        ' in this combo box and in cbxMyIngredient.
        frmMain.cbLiquorName.Items.Add("<Any>")    'and add these items...
        frmMain.cbLiquorName.Text = "<Any>"         'set cbLiquorName item
        ' All lists are emptied before reading because RestoreStock calls this routine again.
        ' Without the clears, a second load would append every name a second time.
        frmMain.lbxHardAlcohol.Items.Clear()        'reset Stock Items list
        frmMain.lbxLiqueurs.Items.Clear()           '           "
        frmMain.lbxMixers.Items.Clear()             '           "
        frmMain.lbxWines.Items.Clear()              '           "
        frmMain.lbxMisc.Items.Clear()              '           "
        frmMain.cbxMyIngredient.Items.Clear()     'Recipe Items List
        '
        'load stock dictionary
        StockRegData = sGetINI(BarINIfilename, "Alcohol", NullField, "?")
        ' "?" is the default that sGetINI returns when the section gives nothing. In that case the
        ' Hard Alcohol list stays empty and the check-state loop below runs zero times.
        If StockRegData <> "?" Then
            ' NullField is Nothing, and passed as the separator it converts to the null character,
            ' so the section text is cut at each null character.
            StockItems = StockRegData.Split(NullField)
            For myIndex = 0 To (StockItems.Length - 1)
                ' The pieces are filtered because splitting at each null character leaves empty
                ' strings, for example after the final separator. Only names that sort above a
                ' single space are kept: "Rum", "Gin", "", "" adds just Rum and Gin.
                If StockItems(myIndex) > " " Then
                    frmMain.lbxHardAlcohol.Items.Add(StockItems(myIndex))
                    frmMain.cbLiquorName.Items.Add(StockItems(myIndex))
                    frmMain.cbxMyIngredient.Items.Add(StockItems(myIndex))
                End If
            Next
        End If
        'update STOCK lists after load
        For myIndex = 0 To (frmMain.lbxHardAlcohol.Items.Count - 1)
            ' This pass runs only after the list is complete, because myIndex must address the
            ' item just added. The item's own text is then used as the key for its stored check
            ' state.
            myIngredient = frmMain.lbxHardAlcohol.Items(myIndex)
            myCheckState = sGetINI(BarINIfilename, "Alcohol", myIngredient, "?")
            ' Only the exact value "True" sets a check mark. Any other value, including the "?"
            ' default for a key that is missing, leaves the item unchecked.
            If myCheckState = "True" Then
                frmMain.lbxHardAlcohol.SetItemChecked(myIndex, True)
            Else
                frmMain.lbxHardAlcohol.SetItemChecked(myIndex, False)
            End If
        Next
        ' Liqueurs repeat the same two passes with their own list and section name. The section
        ' names used here must match the ones SaveStockToINI and BackUpStock write, or saved check
        ' marks will not come back.
        StockRegData = sGetINI(BarINIfilename, "Liqueur", NullField, "?")
        If StockRegData <> "?" Then
            StockItems = StockRegData.Split(NullField)
            For myIndex = 0 To (StockItems.Length - 1)
                If StockItems(myIndex) > " " Then
                    frmMain.lbxLiqueurs.Items.Add(StockItems(myIndex))
                    frmMain.cbLiquorName.Items.Add(StockItems(myIndex))
                    frmMain.cbxMyIngredient.Items.Add(StockItems(myIndex))
                End If
            Next
        End If
        'update STOCK lists after load
        For myIndex = 0 To (frmMain.lbxLiqueurs.Items.Count - 1)
            myIngredient = frmMain.lbxLiqueurs.Items(myIndex)
            myCheckState = sGetINI(BarINIfilename, "Liqueur", myIngredient, "?")
            If myCheckState = "True" Then
                frmMain.lbxLiqueurs.SetItemChecked(myIndex, True)
            Else
                frmMain.lbxLiqueurs.SetItemChecked(myIndex, False)
            End If
        Next
        ' Mixers follow the same pattern. Each section's items are appended to cbLiquorName after
        ' all earlier sections, so the combo lists names grouped in section order.
        StockRegData = sGetINI(BarINIfilename, "Mixer", NullField, "?")
        If StockRegData <> "?" Then
            StockItems = StockRegData.Split(NullField)
            For myIndex = 0 To (StockItems.Length - 1)
                If StockItems(myIndex) > " " Then
                    frmMain.lbxMixers.Items.Add(StockItems(myIndex))
                    frmMain.cbLiquorName.Items.Add(StockItems(myIndex))
                    frmMain.cbxMyIngredient.Items.Add(StockItems(myIndex))
                End If
            Next
        End If
        'update STOCK lists after load
        For myIndex = 0 To (frmMain.lbxMixers.Items.Count - 1)
            myIngredient = frmMain.lbxMixers.Items(myIndex)
            myCheckState = sGetINI(BarINIfilename, "Mixer", myIngredient, "?")
            If myCheckState = "True" Then
                frmMain.lbxMixers.SetItemChecked(myIndex, True)
            Else
                frmMain.lbxMixers.SetItemChecked(myIndex, False)
            End If
        Next
        ' Wines follow the same pattern. A wine name that also appears in an earlier section is
        ' added to its own list and again to both combo boxes.
        StockRegData = sGetINI(BarINIfilename, "Wine", NullField, "?")
        If StockRegData <> "?" Then
            StockItems = StockRegData.Split(NullField)
            For myIndex = 0 To (StockItems.Length - 1)
                If StockItems(myIndex) > " " Then
                    frmMain.lbxWines.Items.Add(StockItems(myIndex))
                    frmMain.cbLiquorName.Items.Add(StockItems(myIndex))
                    frmMain.cbxMyIngredient.Items.Add(StockItems(myIndex))
                End If
            Next
        End If
        'update STOCK lists after load
        For myIndex = 0 To (frmMain.lbxWines.Items.Count - 1)
            myIngredient = frmMain.lbxWines.Items(myIndex)
            myCheckState = sGetINI(BarINIfilename, "Wine", myIngredient, "?")
            If myCheckState = "True" Then
                frmMain.lbxWines.SetItemChecked(myIndex, True)
            Else
                frmMain.lbxWines.SetItemChecked(myIndex, False)
            End If
        Next
        ' Miscellaneous is read last. When this section is present, StockItems and StockRegData
        ' end up holding its contents after the routine returns.
        StockRegData = sGetINI(BarINIfilename, "Miscellaneous", NullField, "?")
        If StockRegData <> "?" Then
            StockItems = StockRegData.Split(NullField)
            For myIndex = 0 To (StockItems.Length - 1)
                If StockItems(myIndex) > " " Then
                    frmMain.lbxMisc.Items.Add(StockItems(myIndex))
                    frmMain.cbLiquorName.Items.Add(StockItems(myIndex))
                    frmMain.cbxMyIngredient.Items.Add(StockItems(myIndex))
                End If
            Next
        End If
        'update STOCK lists after load
        For myIndex = 0 To (frmMain.lbxMisc.Items.Count - 1)
            myIngredient = frmMain.lbxMisc.Items(myIndex)
            myCheckState = sGetINI(BarINIfilename, "Miscellaneous", myIngredient, "?")
            If myCheckState = "True" Then
                frmMain.lbxMisc.SetItemChecked(myIndex, True)
            Else
                frmMain.lbxMisc.SetItemChecked(myIndex, False)
            End If
        Next
    End Sub 'LoadStockFromINI
    '
    Public Sub BuildStockKey()
        'derive list of LIQUORS CARRIED
        'Pipe separated
        'ex, "rye|vodka|"
        StockKey = ""         'initialize BEFORE recipe looping
        ' Lists are scanned in a fixed order: hard alcohol, liqueurs, mixers, wines, then
        ' miscellaneous. Only CheckState.Checked counts, so indeterminate items are left out. The
        ' key reflects the check marks on screen at the moment of the call, not the INI.
        For ii = 0 To (frmMain.lbxHardAlcohol.Items.Count - 1)
            If frmMain.lbxHardAlcohol.GetItemCheckState(ii) = CheckState.Checked Then
                StockKey &= frmMain.lbxHardAlcohol.Items(ii) & "|"
            End If
        Next ii
        For ii = 0 To (frmMain.lbxLiqueurs.Items.Count - 1)
            If frmMain.lbxLiqueurs.GetItemCheckState(ii) = CheckState.Checked Then
                StockKey &= frmMain.lbxLiqueurs.Items(ii) & "|"
            End If
        Next ii
        For ii = 0 To (frmMain.lbxMixers.Items.Count - 1)
            If frmMain.lbxMixers.GetItemCheckState(ii) = CheckState.Checked Then
                StockKey &= frmMain.lbxMixers.Items(ii) & "|"
            End If
        Next ii
        For ii = 0 To (frmMain.lbxWines.Items.Count - 1)
            If frmMain.lbxWines.GetItemCheckState(ii) = CheckState.Checked Then
                StockKey &= frmMain.lbxWines.Items(ii) & "|"
            End If
        Next ii
        ' Every name gets its own trailing pipe. With Rye checked in hard alcohol and Cola checked
        ' in mixers, and nothing else checked, the result is "Rye|Cola|".
        For ii = 0 To (frmMain.lbxMisc.Items.Count - 1)
            If frmMain.lbxMisc.GetItemCheckState(ii) = CheckState.Checked Then
                StockKey &= frmMain.lbxMisc.Items(ii) & "|"
            End If
        Next ii
    End Sub     'buildstockkey
    '
    Sub SaveStockToINI()      'write stock check states to the bar INI
        Dim myIndex As Integer        'index item currently being written
        Dim myIngredient As String    'current ingredient
        '
        'update STOCK on screen to INI
        For myIndex = 0 To (frmMain.lbxHardAlcohol.Items.Count - 1)
            myIngredient = frmMain.lbxHardAlcohol.Items(myIndex)
            ' The strings "True" and "False" are the values LoadStockFromINI tests, so a save
            ' followed by a load keeps the check marks. An indeterminate item is saved as "False".
            ' INI keys with no matching list item are left as they were.
            If frmMain.lbxHardAlcohol.GetItemCheckState(myIndex) = CheckState.Checked Then
                writeINI(BarINIfilename, "Alcohol", myIngredient, "True")
            Else
                writeINI(BarINIfilename, "Alcohol", myIngredient, "False")
            End If
        Next
        ' Each list writes to the same section name it is loaded from. The item text becomes the
        ' key, so renaming a section here without doing the same in LoadStockFromINI would orphan
        ' those check marks.
        For myIndex = 0 To (frmMain.lbxLiqueurs.Items.Count - 1)
            myIngredient = frmMain.lbxLiqueurs.Items(myIndex)
            If frmMain.lbxLiqueurs.GetItemCheckState(myIndex) = CheckState.Checked Then
                writeINI(BarINIfilename, "Liqueur", myIngredient, "True")
            Else
                writeINI(BarINIfilename, "Liqueur", myIngredient, "False")
            End If
        Next
        For myIndex = 0 To (frmMain.lbxMixers.Items.Count - 1)
            myIngredient = frmMain.lbxMixers.Items(myIndex)
            If frmMain.lbxMixers.GetItemCheckState(myIndex) = CheckState.Checked Then
                writeINI(BarINIfilename, "Mixer", myIngredient, "True")
            Else
                writeINI(BarINIfilename, "Mixer", myIngredient, "False")
            End If
        Next
        For myIndex = 0 To (frmMain.lbxWines.Items.Count - 1)
            myIngredient = frmMain.lbxWines.Items(myIndex)
            If frmMain.lbxWines.GetItemCheckState(myIndex) = CheckState.Checked Then
                writeINI(BarINIfilename, "Wine", myIngredient, "True")
            Else
                writeINI(BarINIfilename, "Wine", myIngredient, "False")
            End If
        Next
        ' Miscellaneous is written last. Each item costs one writeINI call, so a save touches the
        ' bar INI once per listed item.
        For myIndex = 0 To (frmMain.lbxMisc.Items.Count - 1)
            myIngredient = frmMain.lbxMisc.Items(myIndex)
            If frmMain.lbxMisc.GetItemCheckState(myIndex) = CheckState.Checked Then
                writeINI(BarINIfilename, "Miscellaneous", myIngredient, "True")
            Else
                writeINI(BarINIfilename, "Miscellaneous", myIngredient, "False")
            End If
        Next
    End Sub 'SaveStockToINI
    '
    Sub BackUpStock()
        Dim myIndex As Integer        'index item currently being written
        Dim myIngredient As String    'current ingredient
        '
        'update STOCK on screen to user INI
        For myIndex = 0 To (frmMain.lbxHardAlcohol.Items.Count - 1)
            myIngredient = frmMain.lbxHardAlcohol.Items(myIndex)
            ' This is the same walk as SaveStockToINI, but the target is UserINIfilename. It
            ' produces the copy that RestoreStock reads back, and the bar INI is not touched.
            If frmMain.lbxHardAlcohol.GetItemCheckState(myIndex) = CheckState.Checked Then
                writeINI(UserINIfilename, "Alcohol", myIngredient, "True")
            Else
                writeINI(UserINIfilename, "Alcohol", myIngredient, "False")
            End If
        Next
        For myIndex = 0 To (frmMain.lbxLiqueurs.Items.Count - 1)
            myIngredient = frmMain.lbxLiqueurs.Items(myIndex)
            If frmMain.lbxLiqueurs.GetItemCheckState(myIndex) = CheckState.Checked Then
                writeINI(UserINIfilename, "Liqueur", myIngredient, "True")
            Else
                writeINI(UserINIfilename, "Liqueur", myIngredient, "False")
            End If
        Next
        For myIndex = 0 To (frmMain.lbxMixers.Items.Count - 1)
            myIngredient = frmMain.lbxMixers.Items(myIndex)
            If frmMain.lbxMixers.GetItemCheckState(myIndex) = CheckState.Checked Then
                writeINI(UserINIfilename, "Mixer", myIngredient, "True")
            Else
                writeINI(UserINIfilename, "Mixer", myIngredient, "False")
            End If
        Next
        For myIndex = 0 To (frmMain.lbxWines.Items.Count - 1)
            myIngredient = frmMain.lbxWines.Items(myIndex)
            If frmMain.lbxWines.GetItemCheckState(myIndex) = CheckState.Checked Then
                writeINI(UserINIfilename, "Wine", myIngredient, "True")
            Else
                writeINI(UserINIfilename, "Wine", myIngredient, "False")
            End If
        Next
        For myIndex = 0 To (frmMain.lbxMisc.Items.Count - 1)
            myIngredient = frmMain.lbxMisc.Items(myIndex)
            ' Items from every list are written, whether checked or not. The backup therefore
            ' records the full item list for each section, not just the stock carried.
            If frmMain.lbxMisc.GetItemCheckState(myIndex) = CheckState.Checked Then
                writeINI(UserINIfilename, "Miscellaneous", myIngredient, "True")
            Else
                writeINI(UserINIfilename, "Miscellaneous", myIngredient, "False")
            End If
        Next
    End Sub 'BackUpStock
    '
    Sub RestoreStock()
        Dim myIndex As Integer        'index item currently being written
        Dim myIngredient As String    'current ingredient
        Dim myCheckState As String    'current ingredient check state
        'restore stock dictionary
        StockRegData = sGetINI(UserINIfilename, "Alcohol", NullField, "?")
        ' Each piece of the user INI section text is treated as an ingredient key. Its stored
        ' value is looked up in the same user section.
        StockItems = StockRegData.Split(NullField)
        For myIndex = 0 To (StockItems.Length - 1)
            myIngredient = StockItems(myIndex)
            myCheckState = sGetINI(UserINIfilename, "Alcohol", myIngredient, "?")
            ' Only values actually found are copied, and they are copied as stored. Bar INI keys
            ' absent from the backup keep their current values, so a restore merges into the bar
            ' INI rather than replacing it.
            If myCheckState <> "?" Then
                writeINI(BarINIfilename, "Alcohol", myIngredient, myCheckState)
            End If
        Next
        StockRegData = sGetINI(UserINIfilename, "Liqueur", NullField, "?")
        StockItems = StockRegData.Split(NullField)
        For myIndex = 0 To (StockItems.Length - 1)
            myIngredient = StockItems(myIndex)
            myCheckState = sGetINI(UserINIfilename, "Liqueur", myIngredient, "?")
            ' Liqueurs and the sections below repeat the same copy. Each one reads the user INI
            ' section list afresh, which overwrites StockRegData and StockItems.
            If myCheckState <> "?" Then
                writeINI(BarINIfilename, "Liqueur", myIngredient, myCheckState)
            End If
        Next
        StockRegData = sGetINI(UserINIfilename, "Mixer", NullField, "?")
        StockItems = StockRegData.Split(NullField)
        For myIndex = 0 To (StockItems.Length - 1)
            myIngredient = StockItems(myIndex)
            myCheckState = sGetINI(UserINIfilename, "Mixer", myIngredient, "?")
            If myCheckState <> "?" Then
                writeINI(BarINIfilename, "Mixer", myIngredient, myCheckState)
            End If
        Next
        StockRegData = sGetINI(UserINIfilename, "Wine", NullField, "?")
        StockItems = StockRegData.Split(NullField)
        For myIndex = 0 To (StockItems.Length - 1)
            myIngredient = StockItems(myIndex)
            myCheckState = sGetINI(UserINIfilename, "Wine", myIngredient, "?")
            If myCheckState <> "?" Then
                writeINI(BarINIfilename, "Wine", myIngredient, myCheckState)
            End If
        Next
        StockRegData = sGetINI(UserINIfilename, "Miscellaneous", NullField, "?")
        StockItems = StockRegData.Split(NullField)
        For myIndex = 0 To (StockItems.Length - 1)
            myIngredient = StockItems(myIndex)
            myCheckState = sGetINI(UserINIfilename, "Miscellaneous", myIngredient, "?")
            If myCheckState <> "?" Then
                ' Backed-up names become keys in the bar INI's matching section. The reload that
                ' follows reads that section the same way, so those names can show up in the
                ' lists.
                writeINI(BarINIfilename, "Miscellaneous", myIngredient, myCheckState)
            End If
        Next
        ' The reload is needed so the on-screen lists and check marks match the bar INI just
        ' written. StockKey is not rebuilt here, so BuildStockKey must be called afterwards if the
        ' key is needed.
        LoadStockFromINI()
    End Sub 'RestoreStock
End Module
