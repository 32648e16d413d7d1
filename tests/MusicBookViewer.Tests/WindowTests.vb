''' <summary>
''' Jobs 9, 12, 14 and 15: the All Lists window, the editors' size, the Commands window and Exit.
''' </summary>
Public Class WindowTests
    <Fact>
    Sub AllListsOpensASheetOrSelectsAList()
        ' The third field is the name shown in the window, and here names are out of sheet-number
        ' order.
        Dim main As AcrobatPDFWin = Start({"0001*~/a.pdf*Gamma*1*", "0002*~/b.pdf*Alpha*1*", "0003*~/c.pdf*Beta*1*"}, {"A*0001*0002", "B*0003"})
        Dim errorText As String = Nothing
        OnDialogs(Sub(window As FullLists)
                      ' "*99" is rejected with text in Label2 and the window stays open, so "1"
                      ' can still open a sheet; the test expects that to be c.pdf.
                      Type(window, Keys.Multiply, Keys.NumPad9, Keys.NumPad9, Keys.Enter)
                      errorText = window.Label2.Text
                      Type(window, Keys.NumPad1, Keys.Enter)
                  End Sub)
        main.Menu05ToolStripMenuItem.PerformClick()
        Assert.Equal("Invalid value. Try again.", errorText)
        Assert.Equal("c.pdf", Path.GetFileName(main.AxAcroPDF1.src))
        Dim title As String = Nothing
        OnDialogs(Sub(window As FullLists)
                      ' "/1" selects play list 1, which is B because the lists count from 0, and
                      ' the title is read before "0" and Enter close the window.
                      Type(window, Keys.Divide, Keys.NumPad1, Keys.Enter, Keys.Add)
                      title = window.Text
                      Type(window, Keys.NumPad0, Keys.Enter)
                  End Sub)
        main.Menu05ToolStripMenuItem.PerformClick()
        Assert.Equal("All Files is Play List #1 - B", title)
        Assert.Equal(1, main.selectedPL)
        Assert.Equal("c.pdf", Path.GetFileName(main.AxAcroPDF1.src))
        ' The open sheet keeps its file, and its button in the main panel turns light green under
        ' the selected list.
        Dim chosen As Button = main.Panel1.Controls.OfType(Of Button)().Single(Function(b) b.Text.StartsWith("0003"))
        Assert.Equal(Drawing.Color.LightGreen, chosen.BackColor)
    End Sub

    <Fact>
    Sub EditorSizeIsRememberedForTheNextOpen()
        Dim main As AcrobatPDFWin = Start({"0001*~/a.pdf*Alpha*1*"}, {"A*0001"})
        Dim normal, larger As Integer
        OnDialogs(Sub(editor As BookEditor)
                      normal = editor.Width
                      ' Larger is chosen and Button2 closes the editor; the size is then stored as
                      ' "2" in the ini file.
                      editor.LargerToolStripMenuItem.PerformClick()
                      editor.Button2.PerformClick()
                  End Sub)
        main.BookListEditorToolStripMenuItem.PerformClick()
        Assert.Equal("2", File.ReadAllText(UserFile("MBV_UI.ini")))
        OnDialogs(Sub(editor As BookEditor)
                      ' The reopened editor must take the stored size, so it is wider than at
                      ' first.
                      larger = editor.Width
                      editor.Button2.PerformClick()
                  End Sub)
        main.BookListEditorToolStripMenuItem.PerformClick()
        Assert.True(larger > normal)
    End Sub

    <Fact>
    Sub CommandsWindowListsTheCommandsAndItsButtonClosesIt()
        Dim main As AcrobatPDFWin = Start({"0001*~/a.pdf*Alpha*1*"}, {"A*0001"})
        Dim texts As String = Nothing
        OnDialogs(Sub(window As CommandWindow)
                      ' All label texts are joined so that each expected command line can be found
                      ' in one string.
                      texts = String.Join(vbLf, window.Controls.OfType(Of Label).Select(Function(label) label.Text))
                      window.Button1.PerformClick()
                  End Sub)
        ' F8 opens the Commands window, its button closes it, and the main window stays enabled.
        Type(main, Keys.F8)
        For Each command As String In {"09     Exit", "/xxx/y   Sheet xxx", "+ z    Scroll z down", "* y    Zoom to y %", "/ /     Welcome", "Decimal (numeric key pad)       Page Up"}
            Assert.Contains(command, texts)
        Next
        Assert.True(main.Enabled)
    End Sub

    <Fact>
    Sub ExitClosesTheProgram()
        Dim main As AcrobatPDFWin = Start({"0001*~/a.pdf*Alpha*1*"}, {"A*0001"})
        ' F9 exits, leaving the main window disposed.
        Type(main, Keys.F9)
        Assert.True(main.IsDisposed)
    End Sub
End Class
