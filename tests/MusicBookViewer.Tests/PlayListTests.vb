''' <summary>
''' Jobs 6 and 7: choosing a play list and playing through it.
''' </summary>
Public Class PlayListTests
    Private ReadOnly sheets() As String = {"0001*~/a.pdf*Alpha*1*", "0002*~/b.pdf*Beta*1*", "0003*~/c.pdf*Gamma*1*", "0004*~/d.pdf*Delta*1*"}
    ''' <summary>
    ''' List C names sheet 0009, which is not in the sheet list.
    ''' </summary>
    Private ReadOnly lists() As String = {"A*0001*0002", "B*0003*0004*0002", "C*0009*0001"}

    Private Function Shown(ByVal main As AcrobatPDFWin) As String
        Return Path.GetFileName(main.AxAcroPDF1.src)
    End Function

    <Fact>
    Sub ButtonOrNumberChoosesAListAndOpensItsFirstSheet()
        Dim main As AcrobatPDFWin = Start(sheets, lists)
        Type(main, Keys.F10)
        Assert.Equal(145, main.Panel2.Width)
        Dim listButtons = main.Panel2.Controls.OfType(Of Button)().ToList()
        ' Buttons are numbered from 0000 in the order of the play list lines.
        Assert.Equal({"0000 A", "0001 B", "0002 C"}, listButtons.Select(Function(b) b.Text))
        listButtons(1).PerformClick()
        Assert.Equal("c.pdf", Shown(main))
        ' This is a lazy query: it reads the panel's buttons anew each time it is compared, so the
        ' later assert sees the buttons of list C.
        Dim songs = main.Panel1.Controls.OfType(Of Button)().Select(Function(b) b.Text.Split(" "c)(0))
        Assert.Equal({"01", "02", "0003", "0004", "0002"}, songs)
        ' Digits followed by Enter choose the play list with that number; 000 is list A, whose
        ' first sheet is a.pdf.
        Type(main, Keys.NumPad0, Keys.NumPad0, Keys.NumPad0, Keys.Enter)
        Assert.Equal("a.pdf", Shown(main))
        Assert.Equal(0, main.selectedPL)
        Dim seen As List(Of String) = OnDialogs(Answer(DialogResult.OK), Answer(DialogResult.OK), Answer(DialogResult.OK))
        ' No list 009 exists, so the command is refused and list A stays chosen.
        Type(main, Keys.NumPad0, Keys.NumPad0, Keys.NumPad9, Keys.Enter)
        Assert.Contains("Invalid command.", seen(0))
        Assert.Equal(0, main.selectedPL)
        Type(main, Keys.NumPad0, Keys.NumPad0, Keys.NumPad2, Keys.Enter)
        Assert.Contains("There are no sheets in this play list", seen(1))
        ' List C shows only 0001, without 0009.
        Assert.Equal({"01", "02", "0001"}, songs)
        Assert.Equal(2, main.selectedPL)
    End Sub

    <Fact>
    Sub PreviousAndNextStepThroughTheListPlaying()
        Dim main As AcrobatPDFWin = Start(sheets, lists)
        ' This chooses list B, with sheets 0003, 0004 and 0002, and shows c.pdf.
        Type(main, Keys.NumPad0, Keys.NumPad0, Keys.NumPad1, Keys.Enter)
        Dim seen As List(Of String) = OnDialogs(Answer(DialogResult.OK), Answer(DialogResult.OK), Answer(DialogResult.OK))
        Dim shownAfter As New List(Of String)
        For Each key As Keys In {Keys.F2, Keys.F2, Keys.F2, Keys.F1, Keys.F1, Keys.F1}
            Type(main, key)
            shownAfter.Add(Shown(main))
        Next
        ' Next from c.pdf goes to d.pdf, then b.pdf; a third press at the end leaves b.pdf and
        ' shows a message; previous then steps back to d.pdf and c.pdf and stops at the top.
        Assert.Equal({"d.pdf", "b.pdf", "b.pdf", "d.pdf", "c.pdf", "c.pdf"}, shownAfter)
        Assert.Contains("You have reached the end of the play list", seen(0))
        Assert.Contains("You have reached the top of the play list", seen(1))
        ' The last song button is sheet 0002, so the next command from there also reaches the end.
        main.Panel1.Controls.OfType(Of Button)().Last().PerformClick()
        Assert.Equal("b.pdf", Shown(main))
        main.NextInPlayListToolStripMenuItem.PerformClick()
        Assert.Contains("You have reached the end of the play list", seen(2))
        main.PreviousInPlayListToolStripMenuItem.PerformClick()
        Assert.Equal("d.pdf", Shown(main))
        Dim width As Integer = main.Panel1.Width
        Type(main, Keys.F3)
        Assert.NotEqual(width, main.Panel1.Width)
    End Sub
End Class
