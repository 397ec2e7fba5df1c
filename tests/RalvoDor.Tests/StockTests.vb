''' <summary>
''' Checks the stock tab. Saving copies the ticks to both the bar file and the user file, and
''' restoring reads the user file back. GenUtils.StockHasBeenSaved goes False on a tick, and Quit
''' asks about it when False.
''' </summary>
Public Class StockTests
    Inherits BarCase

    <Fact>
    Public Sub SaveThenRestoreUndoesLaterTicks()
        Dim Bar As frmMain = OpenBar(SmallBar)
        Bar.TabControl1.SelectedIndex = 1
        Bar.lbxHardAlcohol.SetItemChecked(1, True)
        Assert.Equal("Stock On Hand has been saved.", Answering(AddressOf Bar.btnSaveStock.PerformClick, "OK"))
        Assert.Contains("Gin=True", ReadIni("Durbinsbar.ini"))
        Assert.Contains("Description=User file for Zenvoro's Bar Guide", ReadIni("Durbinsuser.ini"))
        Assert.Contains("Gin=True", ReadIni("Durbinsuser.ini"))
        Assert.True(GenUtils.StockHasBeenSaved)

        Bar.lbxHardAlcohol.SelectedIndex = 0
        Bar.lbxHardAlcohol.SetItemChecked(0, False)
        Bar.lbxMisc.SetItemChecked(0, False)
        Assert.False(GenUtils.StockHasBeenSaved)
        Assert.Equal("Stock On Hand restored from last save.", Answering(AddressOf Bar.btnStockReset.PerformClick, "OK"))
        ' Restore brings back the saved ticks: Vodka, the newly saved Gin, and Ice.
        Assert.Equal({"Vodka", "Gin"}, Bar.lbxHardAlcohol.CheckedItems.Cast(Of String)())
        Assert.True(Bar.lbxMisc.GetItemChecked(0))
    End Sub

    <Fact>
    Public Sub SelectAllTicksOnlyItsOwnList()
        Dim Bar As frmMain = OpenBar(SmallBar)
        Bar.TabControl1.SelectedIndex = 1
        Bar.TabControl2.SelectedIndex = 2
        Bar.btnAllMixer.PerformClick()
        ' Both mixers are ticked, Vodka alone stays ticked among spirits, and wines stay empty.
        Assert.Equal(2, Bar.lbxMixers.CheckedItems.Count)
        Assert.Equal(1, Bar.lbxHardAlcohol.CheckedItems.Count)
        Assert.Equal(0, Bar.lbxWines.CheckedItems.Count)
        Assert.False(GenUtils.StockHasBeenSaved)
    End Sub

    <Fact>
    Public Sub RestoreKeepsTheBarValueOfAnItemWithNoSavedState()
        ' The user file holds a saved state for Vodka only.
        Dim Bar As frmMain = OpenBar(SmallBar, "[Alcohol]" & vbLf & "Vodka=False" & vbLf)
        Bar.TabControl1.SelectedIndex = 1
        Answering(AddressOf Bar.btnStockReset.PerformClick, "OK")
        Assert.Contains("Vodka=False", ReadIni("Durbinsbar.ini"))
        ' Triple Sec has no saved entry, so it keeps True from the bar file.
        Assert.Contains("Triple Sec=True", ReadIni("Durbinsbar.ini"))
        Assert.Equal(0, Bar.lbxHardAlcohol.CheckedItems.Count)
        Assert.True(Bar.lbxLiqueurs.GetItemChecked(0))
    End Sub

    <Fact>
    Public Sub QuitWithUnsavedStockAsks()
        Dim Bar As frmMain = OpenBar(SmallBar)
        Bar.lbxWines.SetItemChecked(0, True)
        ' Set directly so the quit prompt appears whatever the tick did to the flag.
        GenUtils.StockHasBeenSaved = False
        Assert.Equal("You haven't saved your Stock On Hand.  Would you like to save it now?", Answering(AddressOf Bar.btnQuit.PerformClick, "Cancel"))
        Assert.True(Bar.Visible)

        ' No closes without saving, so the bar file keeps Red Wine=False.
        Answering(AddressOf Bar.btnQuit.PerformClick, "No")
        Assert.False(Bar.Visible)
        Assert.Contains("Red Wine=False", ReadIni("Durbinsbar.ini"))

        Bar = OpenBar(SmallBar)
        Bar.lbxWines.SetItemChecked(0, True)
        GenUtils.StockHasBeenSaved = False
        ' Yes saves, which shows the confirmation answered with OK, and then closes.
        Assert.Equal("You haven't saved your Stock On Hand.  Would you like to save it now?" & vbLf & "Stock On Hand has been saved.", Answering(AddressOf Bar.btnQuit.PerformClick, "Yes", "OK"))
        Assert.False(Bar.Visible)
        Assert.Contains("Red Wine=True", ReadIni("Durbinsbar.ini"))
        Assert.Contains("Red Wine=True", ReadIni("Durbinsuser.ini"))

        Bar = OpenBar(SmallBar)
        ' NewBarFolder set the flag True, so Quit closes with no prompt.
        Bar.btnQuit.PerformClick()
        Assert.False(Bar.Visible)
    End Sub

End Class
