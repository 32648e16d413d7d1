<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Job 1: the first start on a fresh user folder.
''' </summary>
Public Class StartTests
    <Fact>
    Sub FirstStartMakesTheUserFolderAndShowsWelcome()
        Dim main As AcrobatPDFWin = Start(oldBooks:={"0001*C:\m\a.pdf*x", "0002*/m/b.pdf*"})
        ' Each old record keeps its number, path and notes and gains the file's name and a start
        ' page of 1, for both backslash and slash paths; the old books file must be gone
        ' afterwards.
        Assert.Equal({"0001*C:\m\a.pdf*a.pdf*1*x", "0002*/m/b.pdf*b.pdf*1*"}, File.ReadAllLines(UserFile("MBVsheets.dat")))
        Assert.False(File.Exists(UserFile("MBVbooks.dat")))
        Assert.True(File.Exists(UserFile("MBVplaylists.dat")))
        Assert.True(File.Exists(UserFile("MBVsheets.pdf")))
        Assert.Equal("welcome.pdf", main.AxAcroPDF1.src)
        Assert.Equal("Welcome to Music Book Viewer", main.MessageToolStripMenuItem.Text)
    End Sub
End Class
