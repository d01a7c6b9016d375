''' <summary>The file, settings, chord, view and font jobs, through the window's own controls.</summary>
Public Class WindowTests

    <Fact>
    Sub OpenReadsTheFileAndReloadBringsItBack()
        Dim f = Open(Song)
        Assert.Equal(Song, f.TextBox1.Text)
        ' Opening a file enables Reload (Button3) and Next Chord (Button8).
        Assert.True(f.Button3.Enabled AndAlso f.Button8.Enabled)
        f.TextBox1.AppendText("x")
        ' Reload reads the file again, dropping the typed x.
        f.Button3.PerformClick()
        Assert.Equal(Song, f.TextBox1.Text)
        f.Dispose()
    End Sub

    <Fact>
    Sub SaveWritesTheTextUnderTheFirstFormattedLine()
        Dim f = Open(Song)
        f.Button1.PerformClick()
        Dim saved = Path.Combine(Path.GetTempPath(), "saved.txt")
        ' The target is deleted first, so an old file cannot satisfy the content check.
        File.Delete(saved)
        Dim suggested As String = Nothing
        Click(f.SaveToolStripMenuItem, Sub(d) suggested = Choose(d, saved))
        ' The dialog suggests the first line of the formatted text as the name. The file holds the
        ' editor text plus one more line end.
        Assert.Equal("Amazing Grace, words by John Newton,", suggested)
        Assert.Equal(f.TextBox1.Text & Environment.NewLine, File.ReadAllText(saved))
        f.Dispose()
    End Sub

    <Fact>
    Sub ExitButtonAndMenuCloseTheWindow()
        Dim f = Start()
        f.Button2.PerformClick()
        ' Both the Exit button (Button2) and File > Exit dispose the window.
        Assert.True(f.IsDisposed)
        f = Start()
        f.ExitToolStripMenuItem.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Sub SettingsCheckWarnsOfANonNumberAndOfChordLineEqualToTextLine()
        Dim f = Start()
        Assert.Equal("User setting Error", Run(Sub() f.TextBox5.Text = "x"))
        ' The two warnings differ only in the capital S, and each caption is matched exactly.
        Assert.Equal("User Setting Error", Run(Sub() f.TextBox6.Text = "2"))
        f.Dispose()
    End Sub

    ''' <summary>Where Next Chord/Text stands, as its label shows it, e.g. "4:16" for Line 4, Position 16.</summary>
    Shared Function Place(f As Form1) As String
        Return f.Label8.Text.Replace("Line: ", "").Replace(" - Position: ", ":")
    End Function

    <Fact>
    Sub NextChordStepsThroughTheChordLinesAndTheLineButtonsMoveIt()
        Dim f = Open(Song)
        Dim seen As New List(Of String)
        For i = 1 To 7
            f.Button8.PerformClick()
            seen.Add(Place(f))
            If i = 2 Then Assert.Equal("G7", f.TextBox1.SelectedText)
        Next
        Assert.Equal({"4:0", "4:16", "4:28", "4:38", "7:0", "7:10", "4:0"}, seen)
        f.Button11.PerformClick()
        ' Button11 takes the place down to the text line under the chord line, and Button12 takes
        ' it back up.
        Assert.Equal("5:0", Place(f))
        f.Button12.PerformClick()
        Assert.Equal("4:0", Place(f))
        For i = 1 To 5
            f.Button8.PerformClick()
        Next
        ' The five clicks end on the D at 7:10. Button15 then goes to 7:0 and Button16 to 4:0.
        f.Button15.PerformClick()
        Assert.Equal("7:0", Place(f))
        f.Button16.PerformClick()
        Assert.Equal("4:0", Place(f))
        f.Dispose()
    End Sub

    <Fact>
    Sub ChordMovesSnapToWordStartsOrStepOneColumnAndNeverOverwriteAChord()
        Dim f = Open(Song)
        Dim chordLine = Function() f.TextBox1.Lines(3)
        ' The first chord stands at the line's first column, so < 1 has nowhere to go.
        f.Button8.PerformClick()
        f.Button10.PerformClick()
        Assert.False(f.Button10.Enabled)
        Assert.Equal(Pair(0), chordLine())
        f.Button8.PerformClick()
        ' Button13 snaps G7 right to the next word start. Button14 then steps one column right,
        ' Button9 snaps back left to that word start, and Button10 steps one column left.
        f.Button13.PerformClick()
        Assert.Equal("G                  G7          C         G", chordLine())
        f.Button14.PerformClick()
        Assert.Equal("G                   G7          C         G", chordLine())
        f.Button9.PerformClick()
        Assert.Equal("G                  G7           C         G", chordLine())
        f.Button10.PerformClick()
        Assert.Equal("G                 G7            C         G", chordLine())
        ' However many clicks remain, stepping left stops with one space after the G at column 0,
        ' and then neither left button is enabled.
        For i = 1 To 20
            f.Button10.PerformClick()
        Next
        f.Button9.PerformClick()
        Assert.Equal("G G7                            C         G", chordLine())
        Assert.False(f.Button9.Enabled OrElse f.Button10.Enabled)
        ' The last chord of the line, over the "v" of "saved", snaps to the next word start "a",
        ' though the chord line ends before it.
        f.Button8.PerformClick()
        ' The two Next clicks walk from G7 past C to the line's last G.
        f.Button8.PerformClick()
        f.Button13.PerformClick()
        Assert.Equal("G G7                            C             G", chordLine())
        f.Dispose()
    End Sub

    <Fact>
    Sub ViewLevelsScaleTheWindowAndAreSaved()
        Dim f = Start()
        Dim normal = f.Size
        f.LargerToolStripMenuItem.PerformClick()
        Assert.True(f.Width > normal.Width AndAlso f.Height > normal.Height AndAlso f.TextBox1.Font.Size > 10)
        ' Larger writes level 2 to the settings file at once.
        Assert.Equal("2", SavedLevel())
        f.NormalToolStripMenuItem.PerformClick()
        ' Scaling back rounds, so a pixel either way is the same size.
        Assert.InRange(f.Width - normal.Width, -1, 1)
        Assert.InRange(f.Height - normal.Height, -1, 1)
        ' The font size is compared to one decimal place.
        Assert.Equal(10, f.TextBox1.Font.Size, 1)
        f.Dispose()
    End Sub

    <Fact>
    Sub FontSetsTheFixedPitchFontChosenInTheDialog()
        Dim f = Start()
        Dim chosen As String = Nothing
        Click(f.FontToolStripMenuItem,
            Sub(d)
                Dim lists = d.Controls.OfType(Of ListBox)().ToList()
                ' List 0 is set to size 14 and list 2 to its last entry. The name is read back
                ' from the dialog, so the check does not depend on which fonts are installed.
                lists(0).SelectedIndex = lists(0).Items.IndexOf("14")
                lists(2).SelectedIndex = lists(2).Items.Count - 1
                chosen = lists(2).SelectedItem.ToString()
                CType(d.AcceptButton, Button).PerformClick()
            End Sub)
        Assert.Equal(chosen, f.TextBox1.Font.Name)
        Assert.Equal(14, f.TextBox1.Font.Size)
        f.Dispose()
    End Sub

End Class
