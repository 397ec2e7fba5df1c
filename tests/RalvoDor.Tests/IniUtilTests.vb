''' <summary>
''' Checks the INI reader and writer directly on files made by NewBarFolder, used here only for a
''' fresh temporary folder.
''' </summary>
Public Class IniUtilTests

    <Fact>
    Public Sub ReadsListsAndTrimmedValuesIgnoringCase()
        Dim File As String = IO.Path.Combine(NewBarFolder("[Alcohol]" & vbLf & "Vodka =1 oz" & vbLf & "Gin=" & vbLf & "[#1]" & vbLf & "Name=Screwdriver" & vbLf), "Durbinsbar.ini")
        Assert.Equal("Alcohol" & Chr(0) & "#1", IniUtil.sGetINI(File, Nothing, Nothing, "?"))
        Assert.Equal("Vodka" & Chr(0) & "Gin", IniUtil.sGetINI(File, "alcohol", Nothing, "?"))
        Assert.Equal("1 oz", IniUtil.sGetINI(File, "Alcohol", "VODKA", "?"))
        ' A key with nothing after "=" yields an empty string, not DefaultValue.
        Assert.Equal("", IniUtil.sGetINI(File, "Alcohol", "Gin", "?"))
        Assert.Equal("?", IniUtil.sGetINI(File, "Alcohol", "Rum", "?"))
        Assert.Equal("?", IniUtil.sGetINI(File, "Wine", Nothing, "?"))
        Assert.Equal("?", IniUtil.sGetINI(File & ".none", Nothing, Nothing, "?"))
    End Sub

    <Fact>
    Public Sub WritesInPlaceAddsAndDeletes()
        Dim File As String = IO.Path.Combine(NewBarFolder("[A]" & vbLf & "x=1" & vbLf & vbLf & "[B]" & vbLf & "y=2" & vbLf), "Durbinsbar.ini")
        IniUtil.writeINI(File, "a", "X", "3")
        IniUtil.writeINI(File, "A", "z", "4")
        IniUtil.writeINI(File, "C", "w", "5")
        ' "X" replaces "x" in place with the caller's spelling, and "z" lands before the blank
        ' line that closes [A]. The unknown section C is appended at the end.
        Assert.Equal("[A]" & vbLf & "X=3" & vbLf & "z=4" & vbLf & vbLf & "[B]" & vbLf & "y=2" & vbLf & "[C]" & vbLf & "w=5", IO.File.ReadAllText(File).Replace(vbCr, "").TrimEnd())
        IniUtil.writeINI(File, "A", "X", Nothing)
        IniUtil.writeINI(File, "B", Nothing, Nothing)
        ' Deleting B removes its header and key up to [C]; the blank line belongs to A and stays.
        Assert.Equal("[A]" & vbLf & "z=4" & vbLf & vbLf & "[C]" & vbLf & "w=5", IO.File.ReadAllText(File).Replace(vbCr, "").TrimEnd())
        IniUtil.writeINI(File & ".new", "S", "k", "v")
        Assert.Equal("v", IniUtil.sGetINI(File & ".new", "S", "k", "?"))
    End Sub

End Class
