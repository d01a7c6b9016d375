''' <summary>
''' Drives the program as a user does: the window started as its start starts it, and the modal
''' forms that a click opens answered from a timer on the same message loop.
''' </summary>
Module Ui

    ReadOnly iniFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "contoso", "TextFormatterUI.ini")

    ''' <summary>Lines joined as the editor holds them, each ended by CrLf.</summary>
    Function Text(ParamArray lines As String()) As String
        Return String.Join(vbCrLf, lines) & vbCrLf
    End Function

    ' Three header lines, then groups of three tied lines: chord, text and a blank.
    Friend ReadOnly Head As String() = {"Amazing Grace, words by John Newton, 1779", "Traditional", "Key of G"}
    Friend ReadOnly Pair As String() = {"G              G7          C         G", "Amazing grace, how sweet the sound that saved a wretch"}
    Friend ReadOnly Song As String = Text(Head(0), Head(1), Head(2), Pair(0), Pair(1), "", "G        D", "I once was lost")

    ''' <summary>A shown Form1, started with View level saved in TextFormatterUI.ini.</summary>
    Function Start(Optional level As Integer = 0) As Form1
        Directory.CreateDirectory(Path.GetDirectoryName(iniFile))
        File.WriteAllText(iniFile, level.ToString())
        Dim f As New Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>A shown Form1 with text read from a .txt file through File > Open.</summary>
    Function Open(text As String) As Form1
        Dim f = Start()
        Dim songFile = Path.Combine(Path.GetTempPath(), "song.txt")
        File.WriteAllText(songFile, text)
        Click(f.OpenToolStripMenuItem, Sub(d) Choose(d, songFile))
        Return f
    End Function

    ''' <summary>
    ''' Answers an Open or Save dialog with file and returns the name it suggested. Mono's file
    ''' dialog is a form whose file name box is the ComboBox that can be typed in (the filter box
    ''' is a drop-down list).
    ''' </summary>
    Function Choose(dialog As Form, file As String) As String
        Dim suggested As String = Nothing
        Dim boxes As New Stack(Of Control)(dialog.Controls.Cast(Of Control))
        While boxes.Count > 0
            Dim c = boxes.Pop()
            If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then
                suggested = c.Text
                c.Text = file
            End If
            For Each child As Control In c.Controls
                boxes.Push(child)
            Next
        End While
        CType(dialog.AcceptButton, Button).PerformClick()
        Return suggested
    End Function

    Function SavedLevel() As String
        Return File.ReadAllText(iniFile)
    End Function

    Function Click(item As Object, Optional answer As Action(Of Form) = Nothing) As String
        Return Run(Sub() item.PerformClick(), answer)
    End Function

    ''' <summary>
    ''' Runs act, and once a modal form is open hands it to answer, which closes it. Returns the
    ''' caption of the form answered, or Nothing when none opened.
    ''' </summary>
    Function Run(act As Action, Optional answer As Action(Of Form) = Nothing) As String
        Dim caption As String = Nothing
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each frm As Form In Application.OpenForms
                                   If frm.Modal Then
                                       t.Stop()
                                       caption = frm.Text
                                       If answer Is Nothing Then frm.Close() Else answer(frm)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        act()
        Application.DoEvents()
        t.Dispose()
        Return caption
    End Function

End Module
