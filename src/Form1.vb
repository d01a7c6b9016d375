' Hosts a Windows Forms editor that loads a plain text song file into TextBox1, reflows its
' chord/text line pairs to a set width, lets the user nudge single chords left or right above the
' words of the row below, and saves the result. Format settings come from TextBox2 to TextBox6 and
' CheckBox1 and are read into shared fields each time a format or chord search starts. format
' picks between word-wrapping head rows with divide1 and wrapping chord/text pairs column by
' column with divide2. The chord mover keeps its cursor in shared fields (a, b, start, chord,
' lgd1, seq, extraLines) that nextChord_Button sets and the move methods read, so a chord must be
' found before any move. Edits push whole-text snapshots onto the undo list, and a UI size level
' chosen from the menu is saved to a settings file and applied again at load.
Imports System.IO

Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' filename holds the path chosen in the Open dialog for Reload; savename is offered as the
    ''' Save dialog's file name and is set by FormatAll_Button to the first formatted line.
    ''' </summary>
    Private filename, savename As String
    ''' <summary>
    ''' Set at the end of Form_Load, so the equal-line-number warning in TextBoxSettingsWarning only
    ''' fires for changes made after the form is up.
    ''' </summary>
    Private loaded As Boolean
    ''' <summary>
    ''' While True, every TextChanged event pushes the whole text onto undo; code that rebuilds the
    ''' text in many steps sets it False first and pushes one snapshot itself.
    ''' </summary>
    Private editmode As Boolean
    ''' <summary>
    ''' Format settings, refreshed from the setting boxes by format and the chord-mover buttons; the
    ''' indices are zero-based, converted from the one-based numbers the user types.
    ''' </summary>
    Private startLine As Integer
    Private tiedLines As Integer
    Private lineLength As Integer
    Private blankLines As Boolean
    Private textLineIndex As Integer
    Private chordLineIndex As Integer
    ''' <summary>
    ''' Snapshots of the whole text, oldest first; the last entry is the current text, so
    ''' Undo_Button restores the entry before it.
    ''' </summary>
    Private undo As ArrayList

#Region "Form Load Event"

    ''' <summary>
    ''' Chord-mover cursor: a is the row in lines, b the chord's column in that row, start the
    ''' character offset of row a in TextBox1.Text, pos1 the chord's offset in the text, pos2 the
    ''' column after it where the next search begins, and lgd1 and chord its length and text.
    ''' </summary>
    Private pos1 As Integer
    Private lgd1 As Integer
    Private pos2 As Integer
    Private chord As String
    ''' <summary>
    ''' seq counts chord/text groups already passed and extraLines is a manual row shift, both added
    ''' to the row nextChord_Button searches; gotit limits the nested search it starts at a row
    ''' beginning with a blank.
    ''' </summary>
    Private seq As Integer
    Private a As Integer
    Private b As Integer
    Private b2 As Integer
    Private linenumbers As Integer
    Private extraLines As Integer
    Private gotit As Boolean
    Private start As Integer
    ''' <summary>
    ''' Lines of TextBox1.Text split on carriage returns only, so each element after the first
    ''' starts with the line feed of its break; column 0 of such a row is that line feed, and each
    ''' element stands for its length plus one character of the text.
    ''' </summary>
    Private lines As String()
    Private runs As Integer
    Private steps As Integer
    Private oldindex As Integer
    ''' <summary>
    ''' Current UI scale factor, step_f raised to the chosen size level; also handed to the Regis
    ''' and About dialogs.
    ''' </summary>
    Private f As Single = 1.0

    ''' <summary>
    ''' Scale step between size levels, fixed at load from the screen and design sizes; me_width and
    ''' me_height keep the design size so mainScale can scale from it.
    ''' </summary>
    Dim step_f As Single
    Dim me_width As Integer
    Dim me_height As Integer
    ''' <summary>
    ''' Folder under the user's application data that holds the size-level settings file.
    ''' </summary>
    Dim userFileFolder As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\contoso"
    Dim userFileName As String
    Dim userFile As FileInfo
    ''' <summary>
    ''' Base address for the online help and version-check pages; mail is passed to the About dialog
    ''' and tech opens from Technical Help.
    ''' </summary>
    Dim hp As String = "http://www.contoso.example/yamaha/software/textformat"
    Dim mail As String = "mailto:support@contoso.example"
    Dim copyright As String
    Dim tech As String = "http://www.contoso.example/yamaha/articles/software_4.htm"

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        me_width = Me.Width
        me_height = Me.Height
        ' The fifth root of the screen-to-form ratio makes five steps fill the working area on
        ' that axis, and the smaller axis is used so both fit. E.g. a 1040/650 height ratio of 1.6
        ' gives about 1.099, while a width ratio of 2 gives about 1.149, which the cap would cut
        ' to 1.148.
        Dim w_factor As Single = Math.Pow(Screen.PrimaryScreen.WorkingArea.Width / Me.Width, 0.2)
        Dim h_factor As Single = Math.Pow(Screen.PrimaryScreen.WorkingArea.Height / Me.Height, 0.2)
        If w_factor > h_factor Then
            step_f = h_factor
        Else
            step_f = w_factor
        End If
        If step_f > 1.148 Then
            step_f = 1.148
        End If

        ' Creates the settings folder on first run so the StreamWriter in mainScale can create the
        ' file in it.
        Dim uFF As New DirectoryInfo(userFileFolder)
        If Not uFF.Exists Then uFF.Create()

        userFileName = userFileFolder & "\TextFormatterUI.ini"
        userFile = New FileInfo(userFileName)

        ' A settings file of this other name directly under ApplicationData is moved to
        ' userFileName only when no file exists there yet, so an existing setting is kept.
        Dim oldFile As New FileInfo( _
            System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) _
            & "\MusicFinderFileManagerData.ini")
        If oldFile.Exists And Not File.Exists(userFileName) Then
            oldFile.MoveTo(userFileName)
        End If

        Dim size As Integer
        If userFile.Exists Then
            ' Each line is read as a size level and the last one wins; f becomes step_f to that
            ' power, e.g. level 2 with step 1.148 gives about 1.318. mainScale then applies it and
            ' writes the level back.
            Dim sr As New IO.StreamReader(userFileName, True)
            While sr.Peek <> -1
                size = CInt(sr.ReadLine())
                f = step_f ^ size
            End While
            sr.Close()
            mainScale(f, size)
        End If

        loaded = True
        TextBox1.TabIndex = 0
        editmode = False
        ' Chord-mover buttons stay off until read loads a file, since they index into lines.
        allButtons(False)

        Dim assemblies() As Object
        assemblies = _
        System.Reflection.Assembly.GetExecutingAssembly.GetCustomAttributes( _
            GetType(System.Reflection.AssemblyCopyrightAttribute), False)

        If assemblies.Length = 0 Then
            copyright = "© Contoso"
        Else
            copyright = _
            CType(assemblies(0), System.Reflection.AssemblyCopyrightAttribute).Copyright
        End If
    End Sub

#End Region

#Region "File Load / Save Events"

    ''' <summary>
    ''' Only .txt files are offered; Reload (Button3) becomes usable once a file has been chosen.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        OpenFileDialog1.Filter = "Text Files(*.txt)|*.txt"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            filename = OpenFileDialog1.FileName
            read(filename)
            Button3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Re-reading the file discards all edits and starts a new undo history, because read replaces
    ''' undo.
    ''' </summary>
    Private Sub Reload_Button(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        read(filename)
        Button1.Enabled = True
    End Sub

    ''' <summary>
    ''' The text is built one line at a time with editmode False so TextChanged records no partial
    ''' states; the finished text becomes the first undo snapshot before lines is split for the
    ''' chord mover.
    ''' </summary>
    Private Sub read(ByVal fil As String)
        editmode = False
        undo = New ArrayList
        TextBox1.Text = ""
        Dim sr As New StreamReader(OpenFileDialog1.FileName)
        While sr.Peek <> -1
            TextBox1.Text = TextBox1.Text & sr.ReadLine() & ControlChars.CrLf
        End While
        sr.Close()
        Button1.Enabled = True
        editmode = True
        undo.Add(TextBox1.Text)
        ' Only an empty file lacks the closing CrLf here, since the loop adds one after every
        ' line.
        If Not TextBox1.Text.EndsWith(ControlChars.CrLf) Then TextBox1.Text &= ControlChars.CrLf
        lines = TextBox1.Text.Split(ControlChars.Cr)
        allButtons(True)
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        With SaveFileDialog1
            .DefaultExt = "txt"
            .FileName = savename
            .Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
            .FilterIndex = 1
            .OverwritePrompt = True
        End With
        ' WriteLine adds one more line break after the text's own final break. Saving empties the
        ' undo list, so Undo has nothing to restore until new snapshots arrive.
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim sw As New StreamWriter(SaveFileDialog1.FileName)
            sw.WriteLine(TextBox1.Text)
            sw.Close()
            If undo IsNot Nothing Then undo.Clear()
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click, Button2.Click
        Me.Dispose()
    End Sub

#End Region

#Region "Format Functions"

    Private Sub FormatAll_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        If Not TextBox1.Text.EndsWith(ControlChars.CrLf) Then TextBox1.Text &= ControlChars.CrLf
        lines = TextBox1.Text.Split(ControlChars.Cr)
        Dim nL As ArrayList = Nothing
        If Not format(lines, 2) Is Nothing Then
            nL = format(lines, 2)
        Else
            MessageBox.Show("Make sure the number of lines is a multiplum of " _
            & CInt(TextBox2.Text) & " Lines of the Text," & ControlChars.CrLf _
            & "plus the 'Chord/Text start at Line' value!", "Format Error")
            Exit Sub
        End If
        TextBox1.Clear()
        For i As Integer = 0 To nL.Count - 1
            ' TrimEnd drops the blanks that format padded onto the shorter line of each pair.
            TextBox1.Text &= nL(i).ToString.TrimEnd(" "c) & ControlChars.CrLf
        Next
        Button1.Enabled = False
        editmode = True
        undo.Add(TextBox1.Text)
        savename = nL(0).ToString.TrimEnd(" "c)
    End Sub

    ''' <summary>
    ''' Mode 1 formats only the selection, with no head rows and grouping from its first line; txt1
    ''' and txt2 keep the text before and after it so the result is spliced back in place.
    ''' </summary>
    Private Sub FormatSelected_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        Dim txt1 As String = TextBox1.Text.Substring(0, TextBox1.SelectionStart)
        Dim txt2 As String = TextBox1.Text.Substring(TextBox1.SelectionStart + TextBox1.SelectedText.Length)
        Dim before As String = TextBox1.Text
        If Not TextBox1.SelectedText.EndsWith(ControlChars.CrLf) Then TextBox1.SelectedText &= ControlChars.CrLf
        ' Setting SelectedText leaves the caret after it, so the lines with their break are
        ' selected again to be split.
        TextBox1.Select(txt1.Length, TextBox1.Text.Length - txt1.Length - txt2.Length)
        lines = TextBox1.SelectedText.Split(ControlChars.Cr)
        ' The split count includes the empty element after the selection's final break, e.g. a
        ' selected chord line and text line with their breaks give three elements, which passes
        ' with tiedLines 3.
        If lines.Length Mod CInt(TextBox2.Text) > 0 Then
            MessageBox.Show("Make sure to select a multiplum of " _
             & CInt(TextBox2.Text) & " Lines of the Text," & ControlChars.CrLf _
             & "starting with the first Line of a Chord/Text Line pair!", "Selection Error")
            ' Only the added break is taken back, so earlier edits and formats stay.
            If TextBox1.Text <> before Then Undo_Button(Nothing, Nothing)
            If TextBox1.Text <> before Then Undo_Button(Nothing, Nothing)
            Exit Sub
        End If
        Dim nL As ArrayList = Nothing
        If Not format(lines, 1) Is Nothing Then
            nL = format(lines, 1)
        Else
            MessageBox.Show("Something went wrong", "Format Error")
            Exit Sub
        End If
        ' The rebuild runs with editmode False, set by format, so only the final text is pushed to
        ' undo.
        TextBox1.Clear()
        TextBox1.Text = txt1
        For i As Integer = 0 To nL.Count - 1
            TextBox1.Text &= nL(i).ToString.TrimEnd(" "c) & ControlChars.CrLf
        Next
        TextBox1.Text &= txt2
        Button1.Enabled = False
        editmode = True
        undo.Add(TextBox1.Text)
    End Sub

    ''' <summary>
    ''' Formats only the head: rows before the start line go through format in mode 0, while each
    ''' later row is copied unchanged except that clean strips the line feed left by the split.
    ''' </summary>
    Private Sub FormatHead_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button7.Click
        startLine = CInt(TextBox3.Text) - 1
        lines = TextBox1.Text.Split(ControlChars.Cr)
        ' lines2 holds exactly startLine rows, so a start line of 1 gives an empty array and no
        ' head.
        Dim lines2(startLine - 1) As String
        For j As Integer = 0 To startLine - 1
            lines2(j) = lines(j)
        Next
        Dim nL As ArrayList = Nothing
        If Not format(lines2, 0) Is Nothing Then
            nL = format(lines2, 0)
        Else
            MessageBox.Show("Something went wrong", "Format Error")
            Exit Sub
        End If
        TextBox1.Clear()
        For i As Integer = 0 To nL.Count - 1
            TextBox1.Text &= nL(i).ToString.TrimEnd(" "c) & ControlChars.CrLf
        Next
        For k As Integer = startLine To lines.Length - 1
            lines(k) = clean(lines(k))
            TextBox1.Text &= lines(k).TrimEnd(" "c) & ControlChars.CrLf
        Next
        Button1.Enabled = False
        editmode = True
        undo.Add(TextBox1.Text)
    End Sub

    ''' <summary>
    ''' Mode 0 returns only the wrapped head rows, mode 1 only the wrapped pairs from row 0, mode 2
    ''' the head followed by the pairs. Settings are re-read from the text boxes on each call.
    ''' </summary>
    Private Function format(ByVal lines() As String, ByVal mode As Integer) As ArrayList
        editmode = False
        startLine = CInt(TextBox3.Text) - 1
        tiedLines = CInt(TextBox2.Text)
        chordLineIndex = CInt(TextBox6.Text) - 1
        textLineIndex = CInt(TextBox4.Text) - 1
        lineLength = CInt(TextBox5.Text)
        blankLines = CheckBox1.Checked
        If mode = 1 Then startLine = 0
        Dim nL As New ArrayList
        If mode = 2 Or mode = 0 Then
            For i As Integer = 0 To startLine - 1
                Dim cl As String() = divide1(clean(lines(i)))
                For j As Integer = 0 To cl.Length - 1
                    nL.Add(cl(j))
                Next
            Next
        End If
        If mode = 0 Then
            Return nL
        End If
        ' Each group starts tiedLines rows after the previous one and contributes only its chord
        ' row and text row; other rows in the group are dropped, and CheckBox1 decides whether
        ' divide2 adds blank lines back.
        For l As Integer = startLine To lines.Length - 1 Step tiedLines
            Dim chordLine As String = String.Empty
            Dim textLine As String = String.Empty
            ' An index past the last row throws here and the whole format returns Nothing, which
            ' callers turn into an error message.
            Try
                chordLine = clean(lines(l + chordLineIndex))
                textLine = clean(lines(l + textLineIndex))
            Catch ex As Exception
                Return Nothing
            End Try
            ' The shorter line is padded with blanks so both have the same length, which divide2
            ' relies on when it reads the same column of both; a 7-char chord line and 4-char text
            ' line give dif 3 and three blanks on the text.
            Dim dif As Integer = chordLine.Length - textLine.Length

            If dif > 0 Then
                For i As Integer = 0 To dif - 1
                    textLine &= " "
                Next
            ElseIf dif < 0 Then
                ' From dif up to -1 runs -dif times, e.g. dif -2 adds two blanks to the chord
                ' line.
                For i As Integer = dif To -1
                    chordLine &= " "
                Next
            End If
            Dim cl As String() = divide2(chordLine, textLine)
            For j As Integer = 0 To cl.Length - 1
                nL.Add(cl(j))
            Next
        Next
        Return nL
    End Function

    ''' <summary>
    ''' Word-wraps one line into pieces of at most lineLength characters, cutting after the last
    ''' blank inside the limit or hard at the limit when there is none. E.g. lineLength 10 and "one
    ''' two three four": the last blank in the first 10 chars is at 7, so "one two " is cut off and
    ''' "three four", exactly 10, is the last piece.
    ''' </summary>
    Private Function divide1(ByVal line As String) As String()
        Dim cL As New ArrayList
        Dim deler As Integer
        Do
            If line.Length <= lineLength Then
                cL.Add(line)
                Exit Do
            End If
            deler = line.Substring(0, lineLength).LastIndexOf(" ") + 1
            If deler = 0 Then deler = lineLength
            cL.Add(clean(line.Substring(0, deler)))
            line = line.Substring(deler)
        Loop
        ' Copies the ArrayList into a String array for the caller.
        Dim cl2(cL.Count - 1) As String
        For j As Integer = 0 To cl2.Length - 1
            cl2(j) = cL(j)
        Next
        Return cl2
    End Function

    ''' <summary>
    ''' Wraps a chord line and its text line together, cutting both at the same column so chords
    ''' stay above their words, and returns pieces interleaved as chord, text and optional blank.
    ''' Both inputs must have the same length, as format ensures.
    ''' </summary>
    Private Function divide2(ByVal cLine As String, ByVal tLine As String) As String()
        Dim cL As New ArrayList
        Dim d As Integer
        Do
            ' Columns blank in both lines are dropped from the front, so a continuation piece does
            ' not begin with a shared indent.
            Do While cLine.StartsWith(" ") And tLine.StartsWith(" ")
                cLine = cLine.Substring(1)
                tLine = tLine.Substring(1)
            Loop
            If cLine.Length <= lineLength Then
                cL.Add(cLine)
                cL.Add(tLine)
                If blankLines Then cL.Add("")
                Exit Do
            Else
                ' Searches from column lineLength down for a column blank in both lines and cuts
                ' before it, so each piece has at most lineLength columns and the blank starts the
                ' remainder; with no such column it cuts hard at lineLength. E.g. lineLength 6,
                ' chord "C  G     ", text "la la laa": column 6 holds a letter in the text, column
                ' 5 is blank in both, so "C  G " and "la la" are cut, and after one shared blank
                ' is stripped "   " and "laa" fit.
                d = lineLength
                Do
                    If cLine.Chars(d) = " " And tLine.Chars(d) = " " Then
                        cL.Add(cLine.Substring(0, d))
                        cL.Add(tLine.Substring(0, d))
                        cLine = cLine.Substring(d)
                        tLine = tLine.Substring(d)
                        If blankLines Then cL.Add("")
                        Exit Do
                    ElseIf d = 0 Then
                        cL.Add(cLine.Substring(0, lineLength))
                        cL.Add(tLine.Substring(0, lineLength))
                        cLine = cLine.Substring(lineLength)
                        tLine = tLine.Substring(lineLength)
                        If blankLines Then cL.Add("")
                        Exit Do
                    Else
                        d -= 1
                    End If
                Loop
            End If
        Loop
        Dim cl2(cL.Count - 1) As String
        For d = 0 To cl2.Length - 1
            cl2(d) = cL(d)
        Next
        Return cl2
    End Function

#End Region

#Region "Chord and Text Events"

    ''' <summary>
    ''' Clears the text without recording an undo entry and turns the chord-mover buttons off.
    ''' </summary>
    Private Sub Clear_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        editmode = False
        TextBox1.Text = ""
        editmode = True
        allButtons(False)
    End Sub
    ''' <summary>
    ''' Restores the snapshot before the current one and drops the current one; editmode is False
    ''' meanwhile so the restored text is not pushed again. With one snapshot or none there is
    ''' nothing earlier, so the Undo button is disabled instead.
    ''' </summary>
    Private Sub Undo_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        editmode = False
        If undo.Count > 1 Then
            TextBox1.Text = undo(undo.Count - 2)
            undo.RemoveAt(undo.Count - 1)
        Else
            Button5.Enabled = False
        End If
        editmode = True
    End Sub

#End Region

#Region "TextBox Events"


    ''' <summary>
    ''' Format and Undo buttons follow whether the box has text. In edit mode each non-empty change
    ''' is pushed as a snapshot, and once the list passes 100 entries the oldest is dropped.
    ''' </summary>
    Private Sub TextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text.Length > 0 Then
            Button1.Enabled = True
            Button5.Enabled = True
            Button6.Enabled = True
            Button7.Enabled = True
        Else
            Button1.Enabled = False
            Button5.Enabled = False
            Button6.Enabled = False
            Button7.Enabled = False
        End If
        ' undo can still be Nothing when the user types before any file is read.
        If undo Is Nothing Then undo = New ArrayList
        If editmode And TextBox1.Text <> "" Then
            undo.Add(TextBox1.Text)
        End If
        If undo.Count > 100 Then undo.RemoveAt(0)
    End Sub

    ''' <summary>
    ''' Shared by the five setting boxes; sender is late-bound so its Text is read without a cast. A
    ''' non-integer value only raises a warning and stays in the box.
    ''' </summary>
    Private Sub TextBoxSettingsWarning(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles TextBox5.TextChanged, TextBox4.TextChanged, TextBox3.TextChanged, _
        TextBox2.TextChanged, TextBox6.TextChanged

        Try
            Dim value As Integer = CInt(sender.text)
        Catch ex As Exception
            MessageBox.Show("Value " & sender.text & " in Textbox is not valid." & ControlChars.CrLf _
            & ControlChars.CrLf & "Please, correct the settings!", "User setting Error", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Chord and text rows in a group must differ; the check waits for loaded so it does not
        ' fire before Form_Load finishes.
        If loaded And TextBox4.Text = TextBox6.Text Then
            MessageBox.Show("Chord Line No. and Text Line No. can not be equal." & ControlChars.CrLf _
            & ControlChars.CrLf & "Please, correct the settings!", "User Setting Error", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

#End Region

#Region "Menu Item Events"


    Private Sub CutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CutToolStripMenuItem.Click
        Clipboard.SetDataObject(TextBox1.SelectedText)
        TextBox1.SelectedText = ""
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CopyToolStripMenuItem.Click
        Clipboard.SetDataObject(TextBox1.SelectedText)
    End Sub

    ''' <summary>
    ''' Inserts the clipboard text at the caret without removing selected text; setting Text fires
    ''' TextChanged, which records a snapshot in edit mode.
    ''' </summary>
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PasteToolStripMenuItem.Click
        Dim d As IDataObject = Clipboard.GetDataObject()
        If d.GetDataPresent(DataFormats.Text) Then
            TextBox1.Text = TextBox1.Text.Insert( _
            TextBox1.SelectionStart, d.GetData(DataFormats.Text).ToString())
            Button1.Enabled = True
        End If
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SelectAllToolStripMenuItem.Click
        TextBox1.SelectAll()
    End Sub

    Private Sub FontToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FontToolStripMenuItem.Click
        ' Only fixed-pitch fonts are offered, since chords are placed above words by column.
        FontDialog1.FixedPitchOnly = True
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox1.Font = FontDialog1.Font
        End If
    End Sub

#End Region

#Region "Chord Mover Function"

    Private Sub nextChord_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button8.Click
        startLine = CInt(TextBox3.Text) - 1
        tiedLines = CInt(TextBox2.Text)
        chordLineIndex = CInt(TextBox6.Text) - 1
        textLineIndex = CInt(TextBox4.Text) - 1
        lines = TextBox1.Text.Split(ControlChars.Cr)
        linenumbers = lines.Length
        start = 0
        Dim lgd As Integer
        For a = 0 To startLine + chordLineIndex - 1 + seq * tiedLines + extraLines
            start += lines(a).Length + 1
        Next
        TextBox1.Focus()
        Try
            ' If the row's first character after its line feed is a blank and no nested search has
            ' run since the last reset, the search runs once more through a nested call; gotit
            ' stops further nesting, and an offset past the end of the text is ignored.
            If TextBox1.Text.Chars(start + 1) = " " And Not gotit Then
                gotit = True
                nextChord_Button(Nothing, Nothing)
            End If
        Catch ex As Exception
        End Try
        ' Scans from pos2 for the next non-blank; the chord runs to the next blank or the row's
        ' end. At column 0 of a later row the line feed counts as non-blank, so a search from 0
        ' takes it as part of the first chord.
        For b = pos2 To lines(a).Length - 1
            Label8.Text = "Line: " & (a + 1) & " - Position: " & b
            If lines(a).Substring(b).IndexOf(" ") = -1 Then
                chord = lines(a).Substring(b, lines(a).Length - b)
                lgd = chord.Length
                TextBox1.Select(start + b, lgd)
                pos1 = start + b
                pos2 = b + lgd
                lgd1 = lgd
                Exit For
            ElseIf lines(a).Chars(b) <> " " Then
                chord = lines(a).Chars(b)
                lgd = 1
                If b <> lines(a).Length - 1 Then
                    Do While b + lgd <= lines(a).Length - 1 _
                    And lines(a).Chars(b + lgd) <> " "
                        chord += lines(a).Chars(b + lgd)
                        lgd += 1
                    Loop
                End If
                TextBox1.Select(start + b, lgd)
                pos1 = start + b
                pos2 = b + lgd
                lgd1 = lgd
                Exit For
            End If
        Next
        ' When the scan ran off the row's end no chord is left: seq moves to the next group, and
        ' when that group's row would lie past the last element seq, extraLines and the cursor
        ' reset and the search restarts at the top; otherwise goNext searches the next group from
        ' column 0. Both paths recurse, one level per chord-less group.
        If b > lines(a).Length - 1 Then
            seq += 1
            If startLine + chordLineIndex - 1 + seq * tiedLines + extraLines >= linenumbers - 1 Then
                start = 0
                pos2 = 0
                seq = 0
                extraLines = 0
                gotit = False
                nextChord_Button(Nothing, Nothing)
                Exit Sub
            End If
            goNext()
        End If
        ' Pushes the text as a snapshot and leaves editmode False, so the many Text assignments in
        ' moveBack and moveForward are not recorded by TextChanged; each move pushes one snapshot
        ' itself.
        runs = 0
        steps = 0
        Button9.Enabled = True
        Button10.Enabled = True
        editmode = True
        undo.Add(TextBox1.Text)
        editmode = False
    End Sub

    ''' <summary>
    ''' Shifts the searched row one line down, or up below, and searches it from column 0; the shift
    ''' holds until Start from Top or a wrap to the top clears it.
    ''' </summary>
    Private Sub extraLinesPlus_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button11.Click
        extraLines += 1
        goNext()
    End Sub

    Private Sub extraLinesMinus_Button(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.Click
        extraLines -= 1
        goNext()
    End Sub

    Private Sub goNext()
        pos2 = 0
        gotit = False
        nextChord_Button(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Restarts the search at column 0 of the current row; it needs lines from an earlier read or
    ''' search.
    ''' </summary>
    Private Sub lineStart_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button15.Click
        startLine = CInt(TextBox3.Text) - 1
        tiedLines = CInt(TextBox2.Text)
        chordLineIndex = CInt(TextBox6.Text) - 1
        textLineIndex = CInt(TextBox4.Text) - 1
        start = 0
        For a = 0 To startLine + chordLineIndex - 1 + seq * tiedLines + extraLines
            start += lines(a).Length + 1
        Next
        TextBox1.Focus()
        b = 0
        pos2 = 0
        pos1 = start
        nextChord_Button(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Restarts at the first group's chord row with seq and extraLines cleared.
    ''' </summary>
    Private Sub topStart_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button16.Click
        startLine = CInt(TextBox3.Text) - 1
        tiedLines = CInt(TextBox2.Text)
        chordLineIndex = CInt(TextBox6.Text) - 1
        textLineIndex = CInt(TextBox4.Text) - 1
        start = 0
        For j As Integer = 0 To startLine + chordLineIndex - 1
            start += lines(j).Length + 1
        Next
        TextBox1.Focus()
        b = 0
        pos2 = 0
        pos1 = start
        seq = 0
        extraLines = 0
        nextChord_Button(Nothing, Nothing)
    End Sub
#End Region

#Region "Movement of Chords (Left or Right)"

    ''' <summary>
    ''' Moves the chord left to start above the nearest word start to its left in the row below (a +
    ''' 1). stp ends as the last column below b - 1 where that row has a blank then a non-blank, or
    ''' a column past that row's end; 0 if none. E.g. row below "la la laa" after its line feed and
    ''' the chord at column 7: column 3 is a blank before "la", so the chord goes to column 4.
    ''' </summary>
    Private Sub moveBack_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button9.Click
        Dim stp As Integer
        For j As Integer = 0 To b - 2
            If j > lines(a + 1).Length - 2 Then
                stp = j
            ElseIf lines(a + 1).Chars(j) = " " And lines(a + 1).Chars(j + 1) <> " " Then
                stp = j
            End If
        Next
        ' The move needs chord-row columns stp and stp + 1 to be blank; otherwise the button turns
        ' off and nothing moves.
        If lines(a).Chars(stp + 1) <> " " Or lines(a).Chars(stp) <> " " Then
            Button9.Enabled = False
        Else
            moveBack(stp, False)
            If stp = 0 Then
                Button9.Enabled = False
            End If
        End If
    End Sub

    Private Sub moveBack1_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button10.Click
        ' Target is one column left: moveBack puts the chord at n + 1 = b - 1, and the two cells
        ' before the chord must be blank; a chord at the line's start (n below 0) has none.
        Dim n As Integer = b - 2
        If n < 0 OrElse lines(a).Chars(n + 1) <> " " OrElse lines(a).Chars(n) <> " " Then
            Button10.Enabled = False
        Else
            moveBack(n, True)
            If n = 0 Then
                Button10.Enabled = False
            End If
        End If
    End Sub

    Private Sub moveBack(ByVal index As Integer, ByVal stp As Boolean)
        Dim off As Integer
        ' For one-column moves off = lgd1 - 1 skips that many more old columns and keeps the
        ' length: b = 6, lgd1 = 2, index 4 keeps columns 0 to 4, puts the chord at 5 and 6 and
        ' blanks at 7 and 8, then the old line from column 9.
        If stp Then
            off = lgd1 - 1
        End If
        Dim s1 As String = String.Empty
        For j As Integer = 0 To lgd1 - 1
            s1 &= " "
        Next
        Dim s2 As String = String.Empty
        For i As Integer = 0 To b - index - lgd1 - 2 - off
            s2 &= " "
        Next
        ' With off = 0 the line keeps its length: the chord lands at index + 1 and its old span
        ' becomes blanks. E.g. b = 6, lgd1 = 2, index = 2: 3 kept chars, the chord, 1 gap, 2
        ' blanks, then the line from column 8. A move shorter than the chord overlaps its old
        ' span, so the blanks are cut to the b + off - index - 1 columns up to the kept rest.
        lines(a) = lines(a).Substring(0, index + 1) & chord & (s2 & s1).Substring(0, b + off - index - 1) & _
        lines(a).Substring(b + lgd1 + off)
        ' The text is rebuilt from lines with clean removing the leading line feeds, under
        ' editmode False so only the snapshot below is recorded; lines(a) keeps its own line feed,
        ' so its columns still line up with b and start.
        TextBox1.Clear()
        For j As Integer = 0 To a - 1
            TextBox1.Text &= clean(lines(j)) & ControlChars.CrLf
        Next
        TextBox1.Text &= clean(lines(a)) & ControlChars.CrLf
        For j As Integer = a + 1 To lines.Length - 1
            TextBox1.Text &= clean(lines(j)) & ControlChars.CrLf
        Next
        TextBox1.Text = TextBox1.Text.TrimEnd(ControlChars.Cr, ControlChars.Lf, ControlChars.NullChar)
        editmode = True
        undo.Add(TextBox1.Text)
        editmode = False
        TextBox1.Focus()
        ' Row lengths are unchanged, so start still points at row a and the chord is selected at
        ' its new column; b follows it so a further move starts from there.
        TextBox1.Select(start + index + 1, lgd1)
        Label8.Text = "Line: " & (a + 1) & " - Position: " & index
        b = index + 1
    End Sub

    Private Sub moveForward_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button13.Click
        Dim stop1 As Integer
        ' Finds the first word start in the line below after the chord's start column, or the
        ' first column past that line's end, scanning to the end of the longer of the two lines,
        ' so the last chord of a shorter chord line still finds one; stop1 stays 0 if none.
        For j As Integer = b + 1 To Math.Max(lines(a).Length, lines(a + 1).Length) - 2
            If j > lines(a + 1).Length - 2 Then
                stop1 = j
                Exit For
            Else
                If lines(a + 1).Chars(j) = " " And lines(a + 1).Chars(j + 1) <> " " Then
                    stop1 = j
                    Exit For
                End If
            End If
        Next
        moveForward(stop1)
    End Sub

    ''' <summary>
    ''' Passing b as the target inserts one blank before the chord, moving it one column right.
    ''' </summary>
    Private Sub moveForward1_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button14.Click
        moveForward(b)
    End Sub

    ''' <summary>
    ''' Inserts blanks before the chord so it starts at column index + 1, index - b + 1 of them when
    ''' b &gt; 0. The blanks are inserted rather than swapped, so the row grows and every later
    ''' chord on it moves right by the same amount.
    ''' </summary>
    Private Sub moveForward(ByVal index As Integer)
        Dim s2 As String = String.Empty
        If b > 0 Then
            For i As Integer = b To index
                s2 &= " "
            Next
        Else
            For i As Integer = 1 To index
                s2 &= " "
            Next
        End If

        lines(a) = lines(a).Substring(0, b) & s2 & chord & lines(a).Substring(b + lgd1)
        TextBox1.Clear()
        For l As Integer = 0 To a - 1
            TextBox1.Text &= clean(lines(l)) & ControlChars.CrLf
        Next
        TextBox1.Text &= clean(lines(a)) & ControlChars.CrLf
        For l As Integer = a + 1 To lines.Length - 1
            TextBox1.Text &= clean(lines(l)) & ControlChars.CrLf
        Next
        TextBox1.Text = TextBox1.Text.TrimEnd(ControlChars.Cr, ControlChars.Lf, ControlChars.NullChar)
        editmode = True
        undo.Add(TextBox1.Text)
        editmode = False
        TextBox1.Focus()
        If b = 0 Then
            TextBox1.Select(start + index + 1, lgd1 - 1)
        Else
            TextBox1.Select(start + index + 1, lgd1)
        End If
        Label8.Text = "Line: " & (a + 1) & " - Position: " & index
        b = index + 1
    End Sub

#End Region

#Region "ButtonState Function"

    ''' <summary>
    ''' Turns all chord-mover buttons on or off together.
    ''' </summary>
    Private Sub allButtons(ByVal state As Boolean)
        Button8.Enabled = state             ' Next ChordButton
        Button9.Enabled = state             ' Back Button
        Button10.Enabled = state            ' Back by 1 Button
        Button11.Enabled = state            ' +1 Line
        Button12.Enabled = state            ' -1 Line
        Button13.Enabled = state            ' Forward >>
        Button14.Enabled = state            ' 1 >
        Button15.Enabled = state            ' Start Line over
        Button16.Enabled = state            ' Start from Top
    End Sub

#End Region

#Region "clean Function"

    ''' <summary>
    ''' Removes every CR and LF in the string, leaving blanks as they are; used to drop the line
    ''' feeds that splitting on carriage returns leaves at the start of rows.
    ''' </summary>
    Public Function clean(ByVal str As String) As String
        Return str.Replace(ControlChars.CrLf, "").Replace(ControlChars.Cr, "").Replace(ControlChars.Lf, "")
    End Function

#End Region

#Region "Help"

    ''' <summary>
    ''' Process.Start hands the address to the shell, which opens it in the default browser.
    ''' </summary>
    Private Sub OnlineHelpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OnlineHelpToolStripMenuItem.Click
        Process.Start(hp & "/help.htm")
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ' HelpProvider1.HelpNamespace names the help file, shown at its contents here and at its
        ' search page below.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub HelpSearchToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpSearchToolStripMenuItem.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Find, "")
    End Sub

    Private Sub TechnicalHelpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TechnicalHelpToolStripMenuItem.Click
        Process.Start(tech)
    End Sub

    Private Sub CheckForNewVersionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckForNewVersionToolStripMenuItem.Click
        ' The running version is appended as the page fragment.
        Process.Start(hp & "/index.htm" & "#" & Application.ProductVersion)
    End Sub

    Private Sub RegistrationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RegistrationToolStripMenuItem.Click
        ' Regis receives the current scale factor f.
        Dim rg As New Regis(f)
        rg.ShowDialog(Me)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem.Click
        Dim ab As New About(Application.ProductVersion, copyright, mail, hp, f)
        ab.ShowDialog(Me)
    End Sub

#End Region


    ''' <summary>
    ''' Each size item sets f to step_f raised to its level, 0 to 5, and passes the level to
    ''' mainScale to apply and save.
    ''' </summary>
    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click
        f = 1.0
        mainScale(f, 0)
    End Sub

    Private Sub LargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargeToolStripMenuItem.Click
        f = step_f
        mainScale(f, 1)
    End Sub

    Private Sub LargerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargerToolStripMenuItem.Click
        f = step_f * step_f
        mainScale(f, 2)
    End Sub

    Private Sub LargestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargestToolStripMenuItem.Click
        f = step_f * step_f * step_f
        mainScale(f, 3)
    End Sub

    Private Sub EvenLargerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvenLargerToolStripMenuItem.Click
        f = step_f * step_f * step_f * step_f
        mainScale(f, 4)
    End Sub

    Private Sub SuperLargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuperLargeToolStripMenuItem.Click
        f = step_f * step_f * step_f * step_f * step_f
        mainScale(f, 5)
    End Sub

    ''' <summary>
    ''' Saves the level, then scales from the design width: the factor is divided by the current
    ''' width ratio because Me.Scale multiplies the present size. E.g. design width 600, now 689 at
    ''' level 1 with step 1.148: level 2 gives f about 1.318 and fnf about 1.148, ending near 791.
    ''' The parameter f hides the field of the same name.
    ''' </summary>
    Private Sub mainScale(ByVal f As Single, ByVal sze As Integer)
        Dim sw As New StreamWriter(userFileName, False)
        sw.Write(sze)
        sw.Close()
        Dim fnf As Single = f * me_width / Me.Width
        Dim s As New SizeF(fnf, fnf)
        Me.Scale(s)
        ScaleUI(fnf)
    End Sub

    ''' <summary>
    ''' Me.Scale resizes controls but not their fonts, so each control directly on the form gets a
    ''' font f times larger, keeping Bold; controls inside containers are not visited here. The form
    ''' is then centred in the primary screen's working area.
    ''' </summary>
    Private Sub ScaleUI(ByVal f As Single)
        Dim c As Control
        For Each c In Me.Controls
            Dim f1 As String = c.Font.Name
            Dim s1 As Single = c.Font.Size
            If (c.Font.Bold) Then
                c.Font = New System.Drawing.Font(f1, f * s1, FontStyle.Bold)
            Else
                c.Font = New System.Drawing.Font(f1, f * s1)
            End If
        Next

        Me.Left = ( _
            Screen.PrimaryScreen.WorkingArea.Width - Me.Width _
        ) / 2

        Me.Top = ( _
           Screen.PrimaryScreen.WorkingArea.Height - Me.Height _
        ) / 2
        Me.Refresh()
    End Sub

End Class
