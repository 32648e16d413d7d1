''' <summary>
''' The editors' Registration box. Nothing in the program registers a copy, so it only tells that
''' this copy is not registered, sized by the editor's UI scale f.
''' </summary>
Public Class Regis
    Dim f As Single

    Public Sub New(ByVal f As Single)
        InitializeComponent()
        Label1.Text = "Music Book Viewer " & Application.ProductVersion
        Me.f = f
    End Sub

    Private Sub Regis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Scale(New SizeF(f, f))
        For Each ctl As Control In Me.Controls
            ctl.Font = New Font(ctl.Font.Name, f * ctl.Font.Size, ctl.Font.Style)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
