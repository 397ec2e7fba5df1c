' The modules keep their state in shared fields, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's own main form in a temporary folder holding the given INI files, and
''' answers the message boxes the jobs show.
''' </summary>
Module BarTest

    Public Const SmallBar As String =
        "[Alcohol]" & vbLf & "Vodka=True" & vbLf & "Gin=False" & vbLf &
        "[Liqueur]" & vbLf & "Triple Sec=True" & vbLf &
        "[Mixer]" & vbLf & "Orange Juice=True" & vbLf & "Cola=False" & vbLf &
        "[Wine]" & vbLf & "Red Wine=False" & vbLf &
        "[Miscellaneous]" & vbLf & "Ice=True" & vbLf

    ' Stock: Vodka, Triple Sec, Orange Juice and Ice ticked; Gin, Cola and Red Wine not. The
    ' Kamikaze carries a Favorite flag, which is no ingredient.
    Public Const Book As String = SmallBar &
        "[#1]" & vbLf & "Name=Screwdriver" & vbLf & "Type=C" & vbLf & "Vodka=2 oz" & vbLf & "Orange Juice=4 oz" & vbLf & "Instruction1=Stir." & vbLf &
        "[#2]" & vbLf & "Name=Kamikaze" & vbLf & "Type=S" & vbLf & "Vodka=1 oz" & vbLf & "Triple Sec=1 oz" & vbLf & "Favorite=True" & vbLf &
        "[#3]" & vbLf & "Name=Gin Fizz" & vbLf & "Type=C" & vbLf & "Gin=2 oz" & vbLf & "Orange Juice=1 oz" & vbLf &
        "[#4]" & vbLf & "Name=Sangria" & vbLf & "Type=P" & vbLf & "Red Wine=1 bottle" & vbLf & "Orange Juice=1 cup" & vbLf & "Cola=1 cup" & vbLf &
        "[#5]" & vbLf & "Name=Hot Gin" & vbLf & "Type=H" & vbLf & "Gin=2 oz" & vbLf & "Red Wine=2 oz" & vbLf & "Cola=1 oz" & vbLf & "Instruction1=Heat." & vbLf

    ' An own drink, and a favourite copy of the Screwdriver.
    Public Const Mine As String =
        "[Settings]" & vbLf & "Next Number=2" & vbLf & "[^0]" & vbLf & "Name=Orange Ice" & vbLf & "User=True" & vbLf & "Type=V" & vbLf & "Orange Juice =1 cup" & vbLf & "Ice =1 cup" & vbLf &
        "[^1]" & vbLf & "Dupe=#1" & vbLf & "Favorite=True" & vbLf & "Name=Screwdriver" & vbLf & "Type=C" & vbLf & "Vodka=2 oz" & vbLf & "Orange Juice=4 oz" & vbLf

    ''' <summary>Writes the files into a new folder and makes it the current one, as the program expects.</summary>
    Public Function NewBarFolder(ByVal BarIni As String, Optional ByVal UserIni As String = Nothing) As String
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "ralvodor-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Folder)
        IO.File.WriteAllText(IO.Path.Combine(Folder, "Durbinsbar.ini"), BarIni)
        If UserIni IsNot Nothing Then IO.File.WriteAllText(IO.Path.Combine(Folder, "Durbinsuser.ini"), UserIni)
        Environment.CurrentDirectory = Folder
        ' The modules take these paths once per process, from the folder the program starts in.
        RecipeRows.BarINIfilename = Folder & "\Durbinsbar.ini"
        RecipeRows.UserINIfilename = Folder & "\Durbinsuser.ini"
        GenUtils.StockHasBeenSaved = True
        Return Folder
    End Function

    ''' <summary>Shows this thread's default frmMain, the instance the modules address, so its Load runs.</summary>
    Public Function OpenBar(ByVal BarIni As String, Optional ByVal UserIni As String = Nothing) As frmMain
        NewBarFolder(BarIni, UserIni)
        Dim Bar As frmMain = RalvoDor.My.MyProject.Forms.frmMain
        Bar.Show()
        Application.DoEvents()
        Return Bar
    End Function

    Public Function Listed(ByVal Box As ListBox) As String
        Return String.Join(",", Box.Items.Cast(Of String)())
    End Function

    Public Function ReadIni(ByVal Name As String) As String
        Return IO.File.ReadAllText(IO.Path.Combine(Environment.CurrentDirectory, Name))
    End Function

    ''' <summary>
    ''' Runs Action and, on each message box it opens, clicks the first of Buttons that the box
    ''' has; returns their texts, one a line.
    ''' </summary>
    Public Function Answering(ByVal Action As Action, ByVal ParamArray Buttons() As String) As String
        Dim Seen As New List(Of String)
        Dim Closer As New Timer With {.Interval = 50}
        AddHandler Closer.Tick,
            Sub()
                For Each Box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                    If TypeOf Box Is frmMain Or Not Box.Visible Then Continue For
                    Dim Choice As Button = Box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) Buttons.Contains(b.Text) And b.Visible)
                    If Choice Is Nothing Then Continue For
                    Seen.Add(CStr(Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box)))
                    Choice.PerformClick()
                Next
            End Sub
        Closer.Start()
        Try
            Action()
        Finally
            Closer.Stop()
            Closer.Dispose()
        End Try
        Return String.Join(vbLf, Seen)
    End Function

End Module

''' <summary>Closes the main forms a test left open.</summary>
Public MustInherit Class BarCase
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Bar As frmMain In Application.OpenForms.OfType(Of frmMain)().ToArray()
            Bar.Dispose()
        Next
    End Sub

End Class
