''' <summary>
''' Jobs 2 to 5: commands typed into the main window, read back from the viewer.
''' </summary>
Public Class ViewerTests
    Private ReadOnly sheets() As String = {"0001*~/a.pdf*a.pdf*4*Notes of a", "0002*~/b.pdf*b.pdf*1*"}
    ''' <summary>
    ''' A play list record is the list name followed by its sheet numbers.
    ''' </summary>
    Private ReadOnly lists() As String = {"First*0001*0002"}

    <Fact>
    Sub SheetNumberOpensItsFileAtItsPage()
        Dim main As AcrobatPDFWin = Start(sheets, lists)
        ' Typing /1 then Enter opens sheet 0001 at its stored page 4 and shows its notes in the
        ' message item.
        Type(main, Keys.Divide, Keys.NumPad1, Keys.Enter)
        Assert.Equal(Path.Combine(Home, "a.pdf"), main.AxAcroPDF1.src)
        Assert.Equal(4, main.AxAcroPDF1.Page)
        Assert.Equal("Notes of a", main.MessageToolStripMenuItem.Text)
        ' A second slash adds a page that overrides the stored one: /2/3 opens sheet 0002 at page
        ' 3, and its empty notes show the placeholder text.
        Type(main, Keys.Divide, Keys.NumPad2, Keys.Divide, Keys.NumPad3, Keys.Enter)
        Assert.Equal(Path.Combine(Home, "b.pdf"), main.AxAcroPDF1.src)
        Assert.Equal(3, main.AxAcroPDF1.Page)
        Assert.Equal("(No User Notes)", main.MessageToolStripMenuItem.Text)
        ' Both answers are queued before the two bad commands, and each dialog's text is collected
        ' in seen: sheet 9 is not in the list, and "*" is not a page number.
        Dim seen As List(Of String) = OnDialogs(Answer(DialogResult.OK), Answer(DialogResult.OK))
        Type(main, Keys.Divide, Keys.NumPad9, Keys.Enter)
        Type(main, Keys.Divide, Keys.NumPad1, Keys.Divide, Keys.Multiply, Keys.Enter)
        Assert.Equal(2, seen.Count)
        Assert.All(seen, Sub(text) Assert.Contains("Format of Sheet no. or Page no. is invalid.", text))
    End Sub

    <Fact>
    Sub SlashCommandsOpenTheProgramsDocuments()
        Dim main As AcrobatPDFWin = Start(sheets, lists)
        ' A slash followed by -, +, * or / opens the help file, the sheet index, the play list
        ' index and the welcome file.
        Type(main, Keys.Divide, Keys.Subtract, Keys.Enter)
        Assert.Equal("help.pdf", main.AxAcroPDF1.src)
        Type(main, Keys.Divide, Keys.Add, Keys.Enter)
        Assert.Equal("MBVsheets.pdf", Path.GetFileName(main.AxAcroPDF1.src))
        Type(main, Keys.Divide, Keys.Multiply, Keys.Enter)
        Assert.Equal("MBVplaylists.pdf", Path.GetFileName(main.AxAcroPDF1.src))
        Type(main, Keys.Divide, Keys.Divide, Keys.Enter)
        Assert.Equal("welcome.pdf", main.AxAcroPDF1.src)
    End Sub

    <Fact>
    Sub StarAndTwoCommandsChangeTheView()
        Dim main As AcrobatPDFWin = Start(sheets, lists)
        ' "*+" fits the width, "*-" fits the whole page, and "*" with digits zooms to that
        ' percent; "2+" and "2-" switch between two columns and a single page.
        Type(main, Keys.Multiply, Keys.Add, Keys.Enter)
        Assert.Equal("FitH", main.AxAcroPDF1.View)
        Type(main, Keys.Multiply, Keys.Subtract, Keys.Enter)
        Assert.Equal("Fit", main.AxAcroPDF1.View)
        Type(main, Keys.Multiply, Keys.NumPad1, Keys.NumPad5, Keys.NumPad0, Keys.Enter)
        Assert.Equal(150, main.AxAcroPDF1.Zoom)
        Type(main, Keys.NumPad2, Keys.Add, Keys.Enter)
        Assert.Equal("TwoColumnLeft", main.AxAcroPDF1.LayoutMode)
        Type(main, Keys.NumPad2, Keys.Subtract, Keys.Enter)
        Assert.Equal("SinglePage", main.AxAcroPDF1.LayoutMode)
        Dim seen As List(Of String) = OnDialogs(Answer(DialogResult.OK))
        ' A "*" with no number shows the zoom error instead of changing the view.
        Type(main, Keys.Multiply, Keys.Enter)
        Assert.Contains("Zoom Percentage not set correct.", seen.Single())
    End Sub

    <Fact>
    Sub EnterStepsDownThePageThenToTheNext()
        Dim main As AcrobatPDFWin = Start(sheets, lists)
        Dim h As Integer = Screen.PrimaryScreen.Bounds.Height
        ' Wide screens take three Enter steps to pass one page and others take two; for example,
        ' 1920 by 1080 gives 1920 > 1512, so 3.
        Dim steps As Integer = If(Screen.PrimaryScreen.Bounds.Width > 1.4 * h, 3, 2)
        Type(main, Keys.Divide, Keys.NumPad2, Keys.Enter)
        ' In the default view one Enter turns straight to page 2.
        Type(main, Keys.Enter)
        Assert.Equal(2, main.AxAcroPDF1.Page)
        Type(main, Keys.Multiply, Keys.Add, Keys.Enter)
        ' After fitting the width, Enter scrolls within the page, so the first press stays on page
        ' 2 at 0.4 of the screen height.
        Type(main, Keys.Enter)
        Assert.Equal(2, main.AxAcroPDF1.Page)
        Assert.Equal(CSng(h * 0.4), main.AxAcroPDF1.ScrollOffset)
        ' The remaining steps minus one presses carry the view onto page 3.
        For i As Integer = 2 To steps
            Type(main, Keys.Enter)
        Next
        Assert.Equal(3, main.AxAcroPDF1.Page)
        ' Back undoes one step, returning to page 2 at 0.4 of the height with two steps or 0.5
        ' with three.
        Type(main, Keys.Back)
        Assert.Equal(2, main.AxAcroPDF1.Page)
        Assert.Equal(CSng(h * If(steps = 2, 0.4, 0.5)), main.AxAcroPDF1.ScrollOffset)
    End Sub

    <Fact>
    Sub PageCommandsTurnAndScroll()
        Dim main As AcrobatPDFWin = Start(sheets, lists)
        Type(main, Keys.Divide, Keys.NumPad2, Keys.Enter)
        ' "++" and "--" turn one page either way, while "+" or "-" with a number scrolls by that
        ' amount, so 50 and then -30.
        Type(main, Keys.Add, Keys.Add, Keys.Enter)
        Assert.Equal(2, main.AxAcroPDF1.Page)
        Type(main, Keys.Subtract, Keys.Subtract, Keys.Enter)
        Assert.Equal(1, main.AxAcroPDF1.Page)
        Type(main, Keys.Add, Keys.NumPad5, Keys.NumPad0, Keys.Enter)
        Assert.Equal(50, main.AxAcroPDF1.ScrollOffset)
        Type(main, Keys.Subtract, Keys.NumPad3, Keys.NumPad0, Keys.Enter)
        Assert.Equal(-30, main.AxAcroPDF1.ScrollOffset)
        Dim seen As List(Of String) = OnDialogs(Answer(DialogResult.OK), Answer(DialogResult.OK))
        ' A bare number jumps to that page; "2*" is then the only one of the two queued answers
        ' used, and after it the help file is shown.
        Type(main, Keys.NumPad5, Keys.Enter)
        Assert.Equal(5, main.AxAcroPDF1.Page)
        Type(main, Keys.NumPad2, Keys.Multiply, Keys.Enter)
        Assert.Contains("Invalid command.", seen.Single())
        Assert.Equal("help.pdf", main.AxAcroPDF1.src)
    End Sub
End Class
