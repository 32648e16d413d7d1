''' <summary>
''' Jobs 10 and 11: the editors, opened from the main window, save their lists and PDFs on exit.
''' </summary>
Public Class EditorTests
    <Fact>
    Sub SheetListEditorSavesTheListAndItsPdfOnExit()
        Dim sheets As New List(Of String)
        For i As Integer = 1 To 40
            sheets.Add(i.ToString("0000") & "*~/s" & i & ".pdf*Song " & i & "*1*")
        Next
        Dim main As AcrobatPDFWin = Start(sheets.ToArray(), {"First"})
        ' The steps are set up before the menu click, because the click does not return until the
        ' editor and its message box are closed; the first step runs on the editor, and the answer
        ' Yes goes to the next window that opens, the save prompt.
        Dim seen As List(Of String) = OnDialogs(Sub(editor As BookEditor)
                                                      editor.DataGrid1.Select(0)
                                                      editor.Button5.PerformClick()
                                                      editor.Button2.PerformClick()
                                                  End Sub, Answer(DialogResult.Yes))
        main.BookListEditorToolStripMenuItem.PerformClick()
        ' seen(0) holds the editor's own texts, so the prompt raised by Button2 is the second
        ' entry.
        Assert.Contains("Changes not Saved. Save now?", seen(1))
        Dim saved() As String = File.ReadAllLines(UserFile("MBVsheets.dat"))
        ' There is one line more than the 40 written: the new line is numbered 0041 and carries
        ' Song 1's short name, from the first row that was selected before Button5.
        Assert.Equal(41, saved.Length)
        Assert.StartsWith("0041*", saved(40))
        Assert.Contains("Song 1*", saved(40))
        Dim first As String = PdfText(UserFile("MBVsheets.pdf"), 1)
        Assert.Contains("Sheet List", first)
        Assert.Contains("Short Name", first)
        ' The line feed after "Song 1" keeps Song 10 to Song 19 from matching; the header text
        ' must appear again on the second page, which holds Song 40 and the first page does not.
        Assert.Contains("Song 1" & vbLf, first)
        Dim second As String = PdfText(UserFile("MBVsheets.pdf"), 2)
        Assert.Contains("Short Name", second)
        Assert.Contains("Song 40", second)
        Assert.DoesNotContain("Song 40", first)
    End Sub

    <Fact>
    Sub SheetListEditorAddsTheSheetsOfAFolderAndItsSubfoldersAndDeletesOne()
        ' MusicFolder gives top.pdf at the top and tune.pdf in the jazz subfolder; the answers go
        ' to the dialogs in the order they open, and the subfolder question is the third window
        ' seen.
        Dim main As AcrobatPDFWin = Start({"0001*~/a.pdf*Alpha*1*"}, {"First*0001"})
        Dim music As String = MusicFolder()
        Dim stillOpen As Boolean
        Dim seen As List(Of String) = OnDialogs(Sub(editor As BookEditor)
                                                      editor.FolderBrowserDialog1.SelectedPath = music
                                                      editor.AddBooksFromFolderToolStripMenuItem.PerformClick()
                                                      editor.AddBooksFromFolderToolStripMenuItem.PerformClick()
                                                      editor.DataGrid1.Select(1)
                                                      editor.Button6.PerformClick()
                                                      editor.Close()
                                                      ' Read just after Close, while the editor must still
                                                      ' be shown, so that Button2 can still be clicked to
                                                      ' leave and save.
                                                      stillOpen = editor.Visible
                                                      editor.Button2.PerformClick()
                                                  End Sub, Answer(DialogResult.OK), Answer(DialogResult.Yes), Answer(DialogResult.Cancel),
                                                  Answer(DialogResult.Cancel), Answer(DialogResult.Yes), Answer(DialogResult.Yes))
        main.BookListEditorToolStripMenuItem.PerformClick()
        Assert.Contains("Include PDF Files in Subfolders ?", seen(2))
        Assert.True(stillOpen)
        ' The third field of each sheet line is the short name.
        Dim shortNames = File.ReadAllLines(UserFile("MBVsheets.dat")).Select(Function(line) line.Split("*"c)(2))
        ' Only the old sheet and tune.pdf, named by its file name, are left once a row is deleted.
        Assert.Equal({"Alpha", "tune.pdf"}, shortNames)
    End Sub

    <Fact>
    Sub SheetListEditorKeepsTheListWhenChangesAreNotSaved()
        Dim main As AcrobatPDFWin = Start({"0001*~/a.pdf*Alpha*1*"}, {"First*0001"})
        Dim before() As String = File.ReadAllLines(UserFile("MBVsheets.dat"))
        OnDialogs(Sub(editor As BookEditor)
                      editor.DataGrid1.Select(0)
                      editor.Button5.PerformClick()
                      editor.Button2.PerformClick()
                  End Sub, Answer(DialogResult.No))
        main.BookListEditorToolStripMenuItem.PerformClick()
        ' Answering No to the save prompt leaves the file line for line as it was, though Button5
        ' changed the list in the editor.
        Assert.Equal(before, File.ReadAllLines(UserFile("MBVsheets.dat")))
    End Sub

    <Fact>
    Sub PlayListEditorEditsTheListsAndSavesThemWithTheirPdfOnExit()
        ' Sheet 0009 in First names no sheet of the sheet list.
        Dim main As AcrobatPDFWin = Start({"0001*~/a.pdf*Alpha*1*", "0002*~/b.pdf*Beta*1*", "0003*~/c.pdf*Gamma*1*"}, {"First*0002*0009*0001*0003", "Other*0001"})
        Dim dropped() As String = Nothing
        Dim stillOpen As Boolean
        Dim seen As List(Of String) = OnDialogs(Sub(editor As PlayListEditor)
                                                      ' Read as soon as the editor opens, before any
                                                      ' change: the file must already lack 0009, so
                                                      ' opening the editor rewrites the lists without
                                                      ' unknown sheets.
                                                      dropped = File.ReadAllLines(UserFile("MBVplaylists.dat"))
                                                      editor.Button5.PerformClick()
                                                      ' FIRST differs from First only in case and is still
                                                      ' refused as not unique, the second message seen.
                                                      editor.TextBox1.Text = "FIRST"
                                                      editor.Button5.PerformClick()
                                                      editor.TextBox1.Text = "A very long name"
                                                      editor.Button5.PerformClick()
                                                      ' Names are kept to their first twelve characters,
                                                      ' "A very long ", which this name shares with the
                                                      ' one just added; this gives the fourth message,
                                                      ' about a name that is not unique.
                                                      editor.TextBox1.Text = "A very long tune"
                                                      editor.Button5.PerformClick()
                                                      editor.ListBox1.SelectedIndex = 0
                                                      editor.ListBox2.SelectedIndex = 1
                                                      editor.Button1.PerformClick()
                                                      editor.ListBox2.SelectedIndex = 2
                                                      editor.Button2.PerformClick()
                                                      editor.ListBox1.SelectedIndex = 1
                                                      editor.Button6.PerformClick()
                                                      editor.Button6.PerformClick()
                                                      editor.Close()
                                                      stillOpen = editor.Visible
                                                      editor.Button4.PerformClick()
                                                  End Sub, Answer(DialogResult.OK), Answer(DialogResult.OK), Answer(DialogResult.Yes),
                                                  Answer(DialogResult.Cancel), Answer(DialogResult.Yes), Answer(DialogResult.Yes))
        main.PlayListEditorToolStripMenuItem.PerformClick()
        Assert.True(stillOpen)
        Assert.Contains("Play List name must be unique", seen(3))
        Assert.Equal({"First*0002*0001*0003", "Other*0001"}, dropped)
        Assert.Contains("Play List name must not be empty", seen(1))
        Assert.Contains("Play List name must be unique", seen(2))
        ' Other is gone, First now holds 0001 then 0002, and the long name is saved cut to twelve
        ' characters, trailing space included.
        Assert.Equal({"First*0001*0002", "A very long "}, File.ReadAllLines(UserFile("MBVplaylists.dat")))
        Dim text As String = PdfText(UserFile("MBVplaylists.pdf"), 1)
        Assert.Contains("Play Lists", text)
        ' Alpha and Beta with their numbers 0001 and 0002 are First's sheets; the long name is
        ' matched without its trailing space.
        For Each name As String In {"First", "A very long", "Alpha", "Beta", "0001", "0002"}
            Assert.Contains(name, text)
        Next
        Assert.DoesNotContain("Other", text)
    End Sub
End Class
