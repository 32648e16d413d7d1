''' <summary>
''' Job 8: the File System window browses folders and loads a PDF into the lists.
''' </summary>
Public Class FileSystemTests
    <Fact>
    Sub BrowsesByNameAndLoadsAPdfIntoTheLists()
        Dim main As AcrobatPDFWin = Start({"0001*~/a.pdf*Alpha*1*"}, {"First*0001", "Second"})
        Dim music As String = MusicFolder()
        ' Written after Start and before the window opens, so the window starts in the music
        ' folder, as inMusic shows.
        File.WriteAllLines(UserFile("MBV.ini"), {music})
        Dim inMusic, inJazz, backUp As String()
        OnDialogs(Sub(window As FileListWindow)
                      inMusic = window.ListBox1.Items.Cast(Of String).ToArray()
                      window.Button2.PerformClick()
                      inJazz = window.ListBox1.Items.Cast(Of String).ToArray()
                      window.Button1.PerformClick()
                      ' After Button1 goes back up, the entry selected is the jazz folder just
                      ' left.
                      backUp = {CStr(window.ListBox1.SelectedItem)}
                      window.Button2.PerformClick()
                      window.CheckBox1.Checked = True
                      window.CheckBox2.Checked = True
                      ' Index 1 picks the list that, by the assert on the play list file, gains
                      ' the new sheet 0002, Second.
                      window.ComboBox1.SelectedIndex = 1
                      window.Button3.PerformClick()
                  End Sub)
        main.FileListToolStripMenuItem.PerformClick()
        Assert.Equal({"<DIR> jazz", "top.pdf"}, inMusic)
        Assert.Equal({"tune.pdf"}, inJazz)
        Assert.Equal({"<DIR> jazz"}, backUp)
        Dim record() As String = File.ReadAllLines(UserFile("MBVsheets.dat")).Last().Split("*"c)
        ' The new record takes the next number after 0001, the file's name as short name, 1 and
        ' "(No User Notes)"; field 1 holds the full path of the file.
        Assert.Equal({"0002", "tune.pdf", "1", "(No User Notes)"}, {record(0), record(2), record(3), record(4)})
        Assert.True(File.Exists(record(1)))
        Assert.True(main.ht.ContainsKey("0002"))
        Assert.Equal({"First*0001", "Second*0002"}, File.ReadAllLines(UserFile("MBVplaylists.dat")))
        ' The loaded file is also opened in the main window's viewer.
        Assert.Equal(record(1), main.AxAcroPDF1.src)
        Assert.True(main.Enabled)
    End Sub

    <Fact>
    Sub LoadsAPdfIntoTheSheetListWhenThereIsNoPlayList()
        Dim main As AcrobatPDFWin = Start({"0001*~/a.pdf*Alpha*1*"}, {})
        File.WriteAllLines(UserFile("MBV.ini"), {MusicFolder()})
        OnDialogs(Sub(window As FileListWindow)
                      ' Index 1 in the music folder is top.pdf, after "<DIR> jazz"; with no play
                      ' list the sheet is still added to the sheet list.
                      window.ListBox1.SelectedIndex = 1
                      window.CheckBox2.Checked = True
                      window.Button3.PerformClick()
                  End Sub)
        main.FileListToolStripMenuItem.PerformClick()
        Assert.StartsWith("0002*", File.ReadAllLines(UserFile("MBVsheets.dat")).Last())
        Assert.Equal("top.pdf", Path.GetFileName(main.AxAcroPDF1.src))
    End Sub
End Class
