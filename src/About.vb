Public Class About

    Private mail, hp As String

    ''' <summary>
    ''' f is the main window's View zoom factor, so the dialog opens at the same level, its layout
    ''' and fonts scaled as Form1's mainScale and ScaleUI scale the main window.
    ''' </summary>
    Public Sub New(ByVal version As String, ByVal copyright As String, ByVal mail As String, ByVal hp As String, ByVal f As Single)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.mail = mail
        Me.hp = hp
        Label2.Text = "Version " & version
        Label3.Text = copyright
        ' The link shows the address without its mailto: scheme; a click opens the whole mailto:.
        LinkLabel1.Text = mail.Replace("mailto:", "")
        LinkLabel2.Text = hp
        Me.Scale(New SizeF(f, f))
        For Each c As Control In Me.Controls
            c.Font = New System.Drawing.Font(c.Font.Name, f * c.Font.Size, c.Font.Style)
        Next
    End Sub

    Private Sub Mail_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start(mail)
    End Sub

    Private Sub Homepage_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start(hp)
    End Sub

End Class
