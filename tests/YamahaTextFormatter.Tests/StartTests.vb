''' <summary>
''' Checks that the window and its About box open at the View level in force. Start writes the level
''' to the settings file before Form1 is built, and sizes are compared between levels rather than to
''' fixed pixel counts. The old-named settings file is removed right after the window starts.
''' </summary>
Public Class StartTests

    <Fact>
    Sub StartsAtTheSavedViewLevel()
        Dim normal = Start(0)
        Dim normalSize = normal.Size
        normal.Dispose()
        ' A settings file left under the old name beside the new one is not moved over it, and
        ' the new one's level wins.
        Dim oldFile = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "MusicFinderFileManagerData.ini")
        File.WriteAllText(oldFile, "0")
        Dim f = Start(2)
        File.Delete(oldFile)
        Assert.True(f.Width > normalSize.Width AndAlso f.Height > normalSize.Height)
        Assert.Equal("Text Formatter", f.Text)
        f.Dispose()
    End Sub

    <Fact>
    Sub AboutOpensAtTheMainWindowsZoom()
        Dim f = Start()
        Dim sizes As New List(Of Size)
        ' About opens once per level; the answer records its size and closes it with Button1.
        For Each level In {f.NormalToolStripMenuItem, f.LargerToolStripMenuItem}
            level.PerformClick()
            Assert.Equal("About Text Formatter", Click(f.AboutToolStripMenuItem,
                Sub(ab)
                    Dim a = CType(ab, About)
                    Assert.Equal("Version 1.0.0", a.Label2.Text)
                    Assert.Equal("© Contoso", a.Label3.Text)
                    sizes.Add(a.Size)
                    a.Button1.PerformClick()
                End Sub))
        Next
        Assert.True(sizes(1).Width > sizes(0).Width AndAlso sizes(1).Height > sizes(0).Height)
        f.Dispose()
    End Sub

End Class
