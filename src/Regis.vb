' Stand-in: registration with the maker is a service that can't be had, so this dialog only
' says that the copy is not registered. It takes no key and unlocks nothing.
Public Class Regis

    ''' <summary>
    ''' f is the main window's View zoom factor, so the dialog opens at the same level, as About
    ''' does.
    ''' </summary>
    Public Sub New(ByVal f As Single)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Label2.Text = "Version " & Application.ProductVersion
        Me.Scale(New SizeF(f, f))
        For Each c As Control In Me.Controls
            c.Font = New System.Drawing.Font(c.Font.Name, f * c.Font.Size, c.Font.Style)
        Next
    End Sub

End Class
