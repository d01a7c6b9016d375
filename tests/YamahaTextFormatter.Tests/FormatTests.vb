''' <summary>The formatting and editing jobs, through the window's own buttons and menu items.</summary>
Public Class FormatTests

    ''' <summary>
    ''' The expected header breaks after "Newton," and puts "1779" on a line of its own. The
    ''' expected pair splits its chord line where its text line splits, and the last G comes down to
    ''' column 2, over "that".
    ''' </summary>
    Shared ReadOnly WrappedHead As String = Text("Amazing Grace, words by John Newton,", "1779", Head(1), Head(2))
    Shared ReadOnly WrappedPair As String = Text("G              G7          C", "Amazing grace, how sweet the sound", "  G", "that saved a wretch")

    <Fact>
    Sub FormatAllWrapsHeaderAndPairsKeepingChordsOverTheirSyllables()
        Dim f = Open(Song)
        ' With CheckBox1 checked, Format All wraps the header and each pair, and ends the last
        ' pair with a blank line that Song lacks.
        f.CheckBox1.Checked = True
        ' Click returns Nothing when no modal box opened, so the format ran without an error
        ' message.
        Assert.Null(Click(f.Button1))
        Assert.Equal(WrappedHead & Text("G              G7          C", "Amazing grace, how sweet the sound", "", "  G", "that saved a wretch", "",
            "G        D", "I once was lost", ""), f.TextBox1.Text)
        f.Dispose()
    End Sub

    <Fact>
    Sub FormatAllRefusesALineCountThatDoesNotFit()
        ' One extra empty line at the end is enough for Format All to refuse: it shows a box
        ' captioned Format Error and leaves the text as it was.
        Dim f = Open(Song & vbCrLf)
        Dim before = f.TextBox1.Text
        Assert.Equal("Format Error", Click(f.Button1))
        Assert.Equal(before, f.TextBox1.Text)
        f.Dispose()
    End Sub

    <Fact>
    Sub FormatSelectionChangesOnlyTheSelectedPair()
        Dim f = Open(Song)
        f.TextBox1.Select(Song.IndexOf(Pair(0)), Text(Pair).Length)
        Assert.Null(Click(f.Button6))
        ' Only the selected lines change; the header and the second pair stay as they were.
        Assert.Equal(Song.Replace(Text(Pair), WrappedPair), f.TextBox1.Text)
        f.Dispose()
        ' A selection that stops before the text line's break gets one added, and the break after
        ' it stays.
        f = Open(Song)
        f.TextBox1.Select(Song.IndexOf(Pair(0)), Text(Pair).Length - 2)
        Assert.Null(Click(f.Button6))
        Assert.Equal(Song.Replace(Text(Pair), WrappedPair & vbCrLf), f.TextBox1.Text)
        f.Dispose()
    End Sub

    <Fact>
    Sub FormatSelectionRefusesAPartOfALine()
        Dim f = Open(Song)
        Dim before = f.TextBox1.Text
        ' Characters 0 to 6 are "Amazing", only the start of the first header line.
        f.TextBox1.Select(0, 7)
        Assert.Equal("Selection Error", Click(f.Button6))
        Assert.Equal(before, f.TextBox1.Text)
        ' A refused selection, with or without its line break, keeps the format before it.
        f.Button1.PerformClick()
        before = f.TextBox1.Text
        ' 7 again cuts a line short. The other length spans the whole first line of the formatted
        ' text with its CrLf, and that is refused as well.
        For Each length In {7, before.IndexOf(vbCrLf) + 2}
            f.TextBox1.Select(0, length)
            Assert.Equal("Selection Error", Click(f.Button6))
            Assert.Equal(before, f.TextBox1.Text)
        Next
        f.Dispose()
    End Sub

    <Fact>
    Sub FormatHeadWrapsOnlyTheHeader()
        Dim f = Open(Song)
        Assert.Null(Click(f.Button7))
        ' Both sides are compared with trailing whitespace trimmed, so the test does not fix how
        ' many line breaks end the text.
        Assert.Equal(Song.Replace(Text(Head), WrappedHead).TrimEnd(), f.TextBox1.Text.TrimEnd())
        f.Dispose()
    End Sub

    <Fact>
    Sub ClearEmptiesTheEditorAndStopsTheChordButtons()
        Dim f = Open(Song)
        f.Button4.PerformClick()
        Assert.Equal("", f.TextBox1.Text)
        ' With the text gone, Next Chord (Button8) is disabled.
        Assert.False(f.Button8.Enabled)
        f.Dispose()
    End Sub

    <Fact>
    Sub UndoStepsBackOverTypingAndAFormat()
        Dim f = Open(Song)
        f.Button1.PerformClick()
        Dim formatted = f.TextBox1.Text
        f.TextBox1.AppendText("x")
        ' Typing and the format are separate undo steps: the first Undo removes only the typed x,
        ' and the second goes back to the opened text.
        f.Button5.PerformClick()
        Assert.Equal(formatted, f.TextBox1.Text)
        f.Button5.PerformClick()
        Assert.Equal(Song, f.TextBox1.Text)
        f.Dispose()
    End Sub

    <Fact>
    Sub UndoTakesBackAChordMove()
        Dim f = Open(Song)
        f.Button8.PerformClick()
        ' Button8 selects the first chord and Button13 moves it, so Undo also covers chord moves.
        f.Button13.PerformClick()
        Assert.NotEqual(Song, f.TextBox1.Text)
        f.Button5.PerformClick()
        Assert.Equal(Song, f.TextBox1.Text)
        f.Dispose()
    End Sub

    <Fact>
    Sub EditMenuGoesThroughTheClipboard()
        Dim f = Open(Song)
        ' The clipboard is seeded first, so the next assertion shows that Copy wrote to it.
        Clipboard.SetText("old")
        f.TextBox1.Select(0, 8)
        f.CopyToolStripMenuItem.PerformClick()
        Assert.Equal("Amazing ", Clipboard.GetText())
        f.TextBox1.Select(8, 5)
        ' Characters 8 to 12 are "Grace". Cut takes them out, and Paste at position 0 puts them
        ' back in front.
        f.CutToolStripMenuItem.PerformClick()
        Assert.Equal("Amazing , words", f.TextBox1.Text.Substring(0, 15))
        f.TextBox1.Select(0, 0)
        f.PasteToolStripMenuItem.PerformClick()
        Assert.Equal("GraceAmazing , words", f.TextBox1.Text.Substring(0, 20))
        f.SelectAllToolStripMenuItem.PerformClick()
        Assert.Equal(f.TextBox1.Text, f.TextBox1.SelectedText)
        f.Dispose()
    End Sub

End Class
