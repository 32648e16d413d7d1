''' <summary>
''' Job 13: About and Registration from an editor's Help menu.
''' </summary>
Public Class HelpMenuTests
    <Fact>
    Sub AboutAndRegistrationShowTheirTextsAtTheEditorsSize()
        Dim main As AcrobatPDFWin = Start({"0001*~/a.pdf*Alpha*1*"}, {"First*0001"})
        Dim normal, large As Form
        Dim regis As Regis = Nothing
        ' The editor's step opens each box in turn; each box is then the next window seen, so the
        ' three box steps run in the order About, About after Large, Registration.
        OnDialogs(Sub(editor As PlayListEditor)
                      editor.AboutToolStripMenuItem.PerformClick()
                      editor.LargeToolStripMenuItem.PerformClick()
                      editor.AboutToolStripMenuItem.PerformClick()
                      editor.RegistrationToolStripMenuItem.PerformClick()
                      editor.Button4.PerformClick()
                  End Sub,
                  Sub(box As About)
                      normal = box
                      box.Button1.PerformClick()
                  End Sub,
                  Sub(box As About)
                      large = box
                      box.Button1.PerformClick()
                  End Sub,
                  Sub(box As Regis)
                      regis = box
                      box.Button1.PerformClick()
                  End Sub)
        main.PlayListEditorToolStripMenuItem.PerformClick()
        Dim about As About = normal
        Assert.Equal("Version 1.0.0", about.Label2.Text)
        Assert.Equal("© Example Author", about.Label3.Text)
        ' The mail address is shown without a mailto: prefix, since About's constructor strips it.
        Assert.Equal("info@musicviewer.example", about.Label4.Text)
        Assert.Equal("http://www.musicviewer.example/software/pdfviewer", about.Label5.Text)
        ' The second box was opened after Large was chosen, so About_Load scales both its size and
        ' its fonts by the larger factor.
        Assert.True(large.Width > normal.Width)
        Assert.True(large.Controls(0).Font.Size > normal.Controls(0).Font.Size)
        Assert.Equal("This copy is not registered.", regis.Label2.Text)
        Assert.False(normal.Visible Or regis.Visible)
    End Sub
End Class
