<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    <Fact>
    Sub FirstStartMakesTheUserFolderAndShowsWelcome()
        Dim main As AcrobatPDFWin = Start()
        Assert.True(File.Exists(UserFile("MBVsheets.dat")))
        Assert.True(File.Exists(UserFile("MBVplaylists.dat")))
        Assert.True(File.Exists(UserFile("MBVsheets.pdf")))
        Assert.Equal("welcome.pdf", main.AxAcroPDF1.src)
        main.CloseProgramToolStripMenuItem.PerformClick()
    End Sub
End Class
