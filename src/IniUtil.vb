''' <summary>
''' Reads and writes the INI text files that hold the recipe book, the stock and the user's drinks.
''' Lines are "[section]" and "key=value"; section and key names match ignoring case, and keys and
''' values are read trimmed.
''' </summary>
Module IniUtil

    ''' <summary>
    ''' With Section Nothing, the names of all sections; with Key Nothing, the key names of Section;
    ''' otherwise the value of Key. Lists are joined by Chr(0). A missing file, section or key, or an
    ''' empty list, returns DefaultValue.
    ''' </summary>
    Public Function sGetINI(ByVal FileName As String, ByVal Section As String, ByVal Key As String, ByVal DefaultValue As String) As String
        Dim Found As New List(Of String)
        Dim InSection As Boolean = False
        Dim Line, Parts() As String
        For Each Line In If(IO.File.Exists(FileName), IO.File.ReadAllLines(FileName), New String() {})
            Line = Line.Trim()
            If Line.StartsWith("[") And Line.EndsWith("]") Then
                Line = Line.Substring(1, Line.Length - 2)
                If Section Is Nothing Then Found.Add(Line)
                InSection = String.Equals(Line, Section, StringComparison.OrdinalIgnoreCase)
            ElseIf InSection And Line.Contains("=") Then
                Parts = Line.Split(New Char() {"="c}, 2)
                If Key Is Nothing Then
                    Found.Add(Parts(0).Trim())
                ElseIf String.Equals(Parts(0).Trim(), Key.Trim(), StringComparison.OrdinalIgnoreCase) Then
                    Return Parts(1).Trim()
                End If
            End If
        Next
        If Key IsNot Nothing Or Found.Count = 0 Then Return DefaultValue
        Return String.Join(Chr(0), Found)
    End Function

    ''' <summary>
    ''' Key Nothing deletes the section; Value Nothing deletes the key; otherwise the key is set in
    ''' place, or added at the end of its section, the section at the end of the file.
    ''' </summary>
    Public Sub writeINI(ByVal FileName As String, ByVal Section As String, ByVal Key As String, ByVal Value As String)
        Dim Lines As New List(Of String)(If(IO.File.Exists(FileName), IO.File.ReadAllLines(FileName), New String() {}))
        Dim First As Integer = -1
        Dim Last As Integer = Lines.Count
        Dim Index, KeyLine As Integer
        Dim Line As String
        ' First is the section's header line; Last is the next header, or the end of the file.
        For Index = 0 To Lines.Count - 1
            Line = Lines(Index).Trim()
            If Line.StartsWith("[") And Line.EndsWith("]") Then
                If First >= 0 Then
                    Last = Index
                    Exit For
                End If
                If String.Equals(Line.Substring(1, Line.Length - 2), Section, StringComparison.OrdinalIgnoreCase) Then First = Index
            End If
        Next
        If First < 0 Then
            If Key Is Nothing Or Value Is Nothing Then Exit Sub
            Lines.Add("[" & Section & "]")
            Lines.Add(Key & "=" & Value)
        ElseIf Key Is Nothing Then
            Lines.RemoveRange(First, Last - First)
        Else
            KeyLine = -1
            For Index = First + 1 To Last - 1
                If String.Equals(Lines(Index).Split("="c)(0).Trim(), Key.Trim(), StringComparison.OrdinalIgnoreCase) And Lines(Index).Contains("=") Then
                    KeyLine = Index
                    Exit For
                End If
            Next
            If Value Is Nothing Then
                If KeyLine >= 0 Then Lines.RemoveAt(KeyLine)
            ElseIf KeyLine >= 0 Then
                Lines(KeyLine) = Key & "=" & Value
            Else
                ' Blank lines closing the section stay after the new key.
                While Last > First + 1 AndAlso Lines(Last - 1).Trim() = ""
                    Last -= 1
                End While
                Lines.Insert(Last, Key & "=" & Value)
            End If
        End If
        IO.File.WriteAllLines(FileName, Lines.ToArray())
    End Sub

End Module
