''' <summary>
''' The editors' About box: the program's name with the version, copyright, mail address and home
''' page that the editor hands in, sized by the editor's UI scale f.
''' </summary>
Public Class About
    Dim f As Single

    Public Sub New(ByVal version As String, ByVal copyright As String, ByVal mail As String, ByVal hp As String, ByVal f As Single)
        InitializeComponent()
        Label2.Text = "Version " & version
        Label3.Text = copyright
        Label4.Text = mail.Replace("mailto:", "")
        Label5.Text = hp
        Me.f = f
    End Sub

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Scale(New SizeF(f, f))
        For Each ctl As Control In Me.Controls
            ctl.Font = New Font(ctl.Font.Name, f * ctl.Font.Size, ctl.Font.Style)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
