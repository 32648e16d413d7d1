''' <summary>
''' Starts the program's main window as My.Application does, on a user folder of its own, and
''' answers the dialogs that a command opens while the test waits in it.
''' </summary>
Module Program
    Public Home As String
    Private main As AcrobatPDFWin
    Private ReadOnly waiting As New List(Of Timer)

    Sub New()
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
    End Sub

    ''' <summary>
    ''' Lays out a fresh user folder, with the sheet and play list lines given, and shows the main
    ''' window. Without lines the first start copies the default data files. A "~" in a line stands for
    ''' the user folder, where each sheet's file is made. oldBooks go where an older version kept them.
    ''' </summary>
    Function Start(Optional ByVal sheets() As String = Nothing, Optional ByVal playlists() As String = Nothing, _
            Optional ByVal oldBooks() As String = Nothing) As AcrobatPDFWin
        If main IsNot Nothing AndAlso Not main.IsDisposed Then main.Dispose()
        waiting.ForEach(Sub(timer) timer.Dispose())
        waiting.Clear()
        Home = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(Home, "selverix"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Home)
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        If oldBooks IsNot Nothing Then File.WriteAllLines(Path.Combine(Home, "MBVbooks.dat"), oldBooks)
        If sheets IsNot Nothing Then
            sheets = sheets.Select(Function(line) line.Replace("~", Home)).ToArray()
            For Each line As String In sheets
                File.Copy("help.pdf", line.Split("*"c)(1))
            Next
            File.WriteAllLines(UserFile("MBVsheets.dat"), sheets)
            File.WriteAllLines(UserFile("MBVplaylists.dat"), playlists)
            File.Copy("booklist.pdf", UserFile("MBVbooks.pdf"))
            File.Copy("booklist.pdf", UserFile("MBVsheets.pdf"))
        End If
        main = MusicBookViewer.My.MyProject.Forms.AcrobatPDFWin
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>
    ''' A folder in the user folder with top.pdf and a subfolder jazz with tune.pdf.
    ''' </summary>
    Function MusicFolder() As String
        Dim music As String = Path.Combine(Home, "music")
        Directory.CreateDirectory(Path.Combine(music, "jazz"))
        File.Copy("help.pdf", Path.Combine(music, "top.pdf"))
        File.Copy("help.pdf", Path.Combine(music, "jazz", "tune.pdf"))
        Return music
    End Function

    Function UserFile(ByVal name As String) As String
        Return Path.Combine(Home, "selverix", name)
    End Function

    ''' <summary>
    ''' Types keys into a window, one by one, as its Form_KeyDown takes them.
    ''' </summary>
    Sub Type(ByVal window As Form, ByVal ParamArray keys() As Keys)
        Dim handler = window.GetType().GetMethod("Form_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each key As Keys In keys
            handler.Invoke(window, New Object() {window, New KeyEventArgs(key)})
        Next
    End Sub

    ''' <summary>
    ''' Runs each step, in order, on the next window that opens beside those open now: a dialog
    ''' or a message box that the code under test is waiting in. Returns the texts seen in them.
    ''' </summary>
    Function OnDialogs(ByVal ParamArray steps() As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        WaitForDialog(New Queue(Of Action(Of Form))(steps), known, seen)
        Return seen
    End Function

    ''' <summary>
    ''' A new timer for each step, since a timer does not tick again while its handler waits in a
    ''' dialog that the step opened. A dialog that was hidden counts as new when it shows again, as
    ''' Mono's folder dialog does.
    ''' </summary>
    Private Sub WaitForDialog(ByVal steps As Queue(Of Action(Of Form)), ByVal known As HashSet(Of Form), ByVal seen As List(Of String))
        Dim timer As New Timer With {.Interval = 50}
        waiting.Add(timer)
        AddHandler timer.Tick, Sub()
                                   known.RemoveWhere(Function(f) Not f.Visible)
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso Not known.Contains(f))
                                   If dialog Is Nothing Then Return
                                   timer.Stop()
                                   known.Add(dialog)
                                   seen.Add(TextOf(dialog))
                                   Dim stepToRun As Action(Of Form) = steps.Dequeue()
                                   If steps.Count > 0 Then WaitForDialog(steps, known, seen)
                                   stepToRun(dialog)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' The caption and the strings that a window holds, a message box's text among them.
    ''' </summary>
    Function TextOf(ByVal window As Form) As String
        Dim texts As New List(Of String) From {window.Text}
        For Each field In window.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If field.FieldType Is GetType(String) Then texts.Add(CStr(field.GetValue(window)))
        Next
        Return String.Join(vbLf, texts)
    End Function

    ''' <summary>
    ''' The text of one page of a PDF file, as pdftotext reads it.
    ''' </summary>
    Function PdfText(ByVal file As String, ByVal page As Integer) As String
        Dim reader As Process = Process.Start(New ProcessStartInfo("pdftotext", "-f " & page & " -l " & page & " """ & file & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text As String = reader.StandardOutput.ReadToEnd()
        reader.WaitForExit()
        Return text
    End Function

    ''' <summary>
    ''' A step that answers a message box.
    ''' </summary>
    Function Answer(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(box) box.DialogResult = result
    End Function
End Module
