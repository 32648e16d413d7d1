Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.MusicBookViewer.AcrobatPDFWin
        End Sub
    End Class
End Namespace
