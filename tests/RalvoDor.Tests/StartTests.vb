''' <summary>
''' Starts the whole program twice against one folder to show the first-run state and the flag that
''' run saves into the bar file.
''' </summary>
Public Class StartTests
    Inherits BarCase

    ''' <summary>Runs the program's own Main on a thread of its own until its main form is shown, then closes it.</summary>
    Private Shared Function StartProgram() As Object()
        ' Filled by the Shown handler on the program's thread and read after Join, which returns
        ' only once Main ends with the form closed.
        Dim Seen As Object() = Nothing
        Dim Program As New Threading.Thread(
            Sub()
                Dim Bar As frmMain = RalvoDor.My.MyProject.Forms.frmMain
                AddHandler Bar.Shown,
                    Sub()
                        Seen = {Bar.TabControl1.SelectedIndex, Bar.lbxHardAlcohol.Items.Count, Bar.lbxHardAlcohol.GetItemChecked(0),
                                Bar.lbxHardAlcohol.GetItemChecked(1), Bar.lbxMixers.CheckedItems.Count, Bar.lbxWines.Items.Count,
                                Bar.lbxMisc.GetItemChecked(0), String.Join(",", Bar.cbLiquorName.Items.Cast(Of String)()), Bar.cbLiquorName.Text}
                        Bar.Close()
                    End Sub
                RalvoDor.My.MyApplication.Main(New String() {})
            End Sub)
        ' Windows Forms needs a single-threaded apartment for its UI thread.
        Program.SetApartmentState(Threading.ApartmentState.STA)
        Program.Start()
        Program.Join()
        Return Seen
    End Function

    <Fact>
    Public Sub StartFillsStockAndShowsInstructionsOnlyOnTheFirstRun()
        NewBarFolder(SmallBar)
        Dim First As Object() = StartProgram()
        ' Tab 4 comes first. Two spirits are listed with only Vodka ticked, one mixer and Ice are
        ' ticked, and the ingredient box lists "<Any>" and then each stock item in file order.
        Assert.Equal(New Object() {4, 2, True, False, 1, 1, True, "<Any>,Vodka,Gin,Triple Sec,Orange Juice,Cola,Red Wine,Ice", "<Any>"}, First)
        Assert.Contains("Instruct=Done", ReadIni("Durbinsbar.ini"))
        Assert.Equal(0, StartProgram()(0))
    End Sub

    <Fact>
    Public Sub VisitWebsiteSaysWhenNoBrowserOpens()
        Dim Bar As frmMain = OpenBar(SmallBar)
        Assert.Equal("Unable to head to the bar.", Answering(AddressOf Bar.btnVisitDurbins.PerformClick, "OK"))
    End Sub

End Class
