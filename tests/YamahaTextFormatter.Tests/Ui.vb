''' <summary>
''' Drives the program as a user does: the window started as its start starts it, and the modal
''' forms that a click opens answered from a timer on the same message loop.
''' </summary>
Module Ui

    ReadOnly iniFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "contoso", "TextFormatterUI.ini")

    ''' <summary>A shown Form1, started with View level saved in TextFormatterUI.ini.</summary>
    Function Start(Optional level As Integer = 0) As Form1
        Directory.CreateDirectory(Path.GetDirectoryName(iniFile))
        File.WriteAllText(iniFile, level.ToString())
        Dim f As New Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Function SavedLevel() As String
        Return File.ReadAllText(iniFile)
    End Function

    ''' <summary>
    ''' Clicks item, and once a modal form is open hands it to answer, which closes it. Returns
    ''' the caption of the form answered, or Nothing when none opened.
    ''' </summary>
    Function Click(item As Object, Optional answer As Action(Of Form) = Nothing) As String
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
        item.PerformClick()
        Application.DoEvents()
        t.Dispose()
        Return caption
    End Function

End Module
