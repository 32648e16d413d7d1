Public Class FileListWindow

    Public fileToLoad As String
    Public file_short As String
    Dim drive, folder As String
    Private iniPlace As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\selverix\MBV.ini"
    Private userFileFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\selverix"
    Private userBookPlace As String = userFileFolder & "\MBVsheets.dat"
    Private playlistFileName As String = userFileFolder & "\MBVplaylists.dat"
    Private playlistFile As System.IO.FileInfo
    Private playlists As ArrayList
    Private Sub FileListWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "- or hit Left Arrow or 4 or F4 key to move one Folder Level UP."
        Label2.Text = "- or hit Right Arrow or 6 or F6 key to open the selected Folder."
        Label3.Text = "Hit Up Arrow or 8 or F8; Down Arrow or 2 or F2; Home; End; PgUp; and PgDn keys to select file."
        Label4.Text = "- or hit Enter key to load the selected file."
        Label6.Text = "- or hit Escape or . (decimal) key to close without loading a file."
        Try
            Dim app_dir As New System.IO.StreamReader(iniPlace, True)
            ' read the ini file to get the top directory
            Do While app_dir.Peek <> -1
                ' Only the last line is kept, so the ini file holds a single folder path.
                folder = app_dir.ReadLine
            Loop
            app_dir.Close()
        Catch ex As Exception
            ' if there is no ini file (or some other reason it is not openable) 
            ' use the folder of the program's exe file 
            folder = Application.StartupPath
        End Try
        loadFiles(folder)
        If ListBox1.Items.Count > 0 Then
            ListBox1.SelectedIndex = 0
            file_short = ListBox1.SelectedItem.ToString
        End If
        ' load up the playlists (if any)
        playlists = New ArrayList
        playlistFile = New System.IO.FileInfo(playlistFileName)
        If playlistFile.Exists Then
            Dim pread As New System.IO.StreamReader(playlistFileName)
            Do While pread.Peek <> -1
                playlists.Add(pread.ReadLine)
            Loop
            pread.Close()
        End If
        For i As Integer = 0 To playlists.Count - 1
            Dim s() As String = playlists(i).split("*")
            ' The combo box index matches the playlists index, and the playlist save relies on
            ' that to rewrite the right line.
            ComboBox1.Items.Add(s(0))
        Next
        If playlists.Count > 0 Then
            ComboBox1.SelectedIndex = 0
        End If
    End Sub
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview lets the form see keys before the list box, and SuppressKeyPress stops the
        ' focused control from also acting on them.
        If e.KeyCode = Keys.Enter Then
            LoadFile_Button_Click(Nothing, Nothing)
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Left Or e.KeyCode = Keys.NumPad4 Or e.KeyCode = Keys.D4 Or e.KeyCode = Keys.F4 Then
            FolderUp_Button_Click(Nothing, Nothing)
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Right Or e.KeyCode = Keys.NumPad6 Or e.KeyCode = Keys.D6 Or e.KeyCode = Keys.F6 Then
            FolderDown_Button_Click(Nothing, Nothing)
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.NumPad8 Or e.KeyCode = Keys.D8 Or e.KeyCode = Keys.F8 Then
            If ListBox1.Items.Count > 0 And ListBox1.SelectedIndex > 0 Then
                Try
                    ListBox1.SelectedIndex = ListBox1.SelectedIndex - 1
                Catch ex As Exception
                    ' can't happen due to the if statement above
                End Try
            End If
        ElseIf e.KeyCode = Keys.NumPad2 Or e.KeyCode = Keys.D2 Or e.KeyCode = Keys.F2 Then
            If ListBox1.Items.Count > 0 Then
                Try
                    ListBox1.SelectedIndex = ListBox1.SelectedIndex + 1
                Catch ex As Exception
                    ' tried to run over the count - ignore
                End Try
            End If
        ElseIf e.KeyCode = Keys.Multiply Then
            If CheckBox1.Checked = True Then
                CheckBox1.Checked = False
            Else
                CheckBox1.Checked = True
            End If
        ElseIf e.KeyCode = Keys.Divide Then
            If CheckBox2.Checked = True Then
                CheckBox2.Checked = False
            Else
                CheckBox2.Checked = True
            End If
        ElseIf e.KeyCode = Keys.Subtract Or e.KeyCode = Keys.OemMinus Then
            If ComboBox1.SelectedIndex > 0 Then
                ComboBox1.SelectedIndex = ComboBox1.SelectedIndex - 1
            End If
        ElseIf e.KeyCode = Keys.Add Or e.KeyCode = Keys.Oemplus Then
            If ComboBox1.SelectedIndex < ComboBox1.Items.Count - 1 Then
                ComboBox1.SelectedIndex = ComboBox1.SelectedIndex + 1
            End If
        ElseIf e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Decimal Then
            ' Closing here leaves fileToLoad unset.
            Me.Dispose()
        End If
    End Sub 'Form_KeyDown
    Private Sub loadFiles(ByVal folder As String)
        ListBox1.Items.Clear()
        Dim realFolder As String
        ' Appending "\Name" to a drive root like "C:\" gives a doubled backslash, which is
        ' collapsed here for display.
        realFolder = folder.Replace("\\", "\")
        Label5.Text = realFolder.Replace("\", " > ")
        Dim directories, files As String()
        Try
            ' load in all of the contents of the named folder
            directories = IO.Directory.GetDirectories(folder)
            files = IO.Directory.GetFiles(folder)
        Catch ex As Exception
            ' A missing or unreadable folder leaves the list empty while the label still shows the
            ' path.
            Return
        End Try
        ' sort the directories and files to keep file windows formatting
        Array.Sort(directories)
        Array.Sort(files)
        ' put the directories in the top of the listbox
        For i As Integer = 0 To directories.Length - 1
            ' The "<DIR> " prefix is how folder-down and load-file tell folders from files, so it
            ' must stay identical in all three places.
            ListBox1.Items.Add("<DIR> " + IO.Path.GetFileName(directories(i)))
        Next
        ' put the pdfs below the directories
        For i As Integer = 0 To files.Length - 1
            ' A name without a dot is compared whole, since LastIndexOf returns -1.
            If files(i).Substring(files(i).LastIndexOf(".") + 1).ToLower = "pdf" Then
                ListBox1.Items.Add(IO.Path.GetFileName(files(i)))
            End If
        Next
    End Sub
    Private Sub loaddrives()
        ListBox1.Items.Clear()
        Dim drive As IO.DriveInfo
        Dim drives As String() = IO.Directory.GetLogicalDrives()
        For i As Integer = 0 To drives.Length - 1
            drive = New IO.DriveInfo(drives(i))
            If drive.IsReady Then
                ' Only ready drives are listed. Entries look like "C:\", whose length of 3 is what
                ' folder-down uses to spot a drive.
                ListBox1.Items.Add(drives(i))
            End If
        Next
        ListBox1.SelectedIndex = 0
        file_short = ListBox1.Items.Item(0).ToString
    End Sub
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' The buttons act on file_short rather than reading the list box, so it must follow every
        ' selection change. An emptied list keeps the last one.
        If ListBox1.SelectedItem IsNot Nothing Then file_short = ListBox1.SelectedItem.ToString
    End Sub
    Private Sub FolderDown_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListBox1.Items.Count > 0 Then
            ' do nothing if the clicked item is a file
            If file_short.Substring(file_short.LastIndexOf(".") + 1).ToLower = "pdf" Then
                'do nothing
            Else
                ' is not a pdf....is it a directory?
                If file_short.StartsWith("<DIR> ") Then
                    ' the item is a directory - get the new folder and load its contents
                    folder += file_short.Replace("<DIR> ", "\")
                    loadFiles(folder)
                ElseIf file_short.Length = 3 Then
                    ' this must be one of the drives (C:\ or D:\)
                    folder = file_short.Replace("<DIR> ", "\")
                    loadFiles(folder)
                End If
            End If
            Try
                ListBox1.SelectedIndex = 0
            Catch ex As Exception
                ' most likely there were no entries or no pdfs on the list
            End Try
        End If
    End Sub
    Private Sub FolderUp_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If folder.IndexOfAny({"\"c, "/"c}) <> -1 Then
            ' Remembers the folder being left, in its list form, so the selection can return to it
            ' after moving up.
            Dim lastfolder As String = "<DIR> " + folder.Substring(folder.LastIndexOfAny({"\"c, "/"c}) + 1)
            folder = folder.Substring(0, folder.LastIndexOfAny({"\"c, "/"c}))
            ' Two characters means only the drive remains, e.g. "C:\Scores" becomes "C:", so the
            ' drive list is shown instead.
            If folder.Length <> 2 Then
                loadFiles(folder)
                ' find the folder you just left to reposition the selection on it
                Dim items As Integer = ListBox1.FindStringExact(lastfolder)
                ListBox1.SelectedIndex = items
            Else
                loaddrives()
                Label5.Text = "Select Drive"
            End If
        End If
    End Sub
    Private Sub LoadFile_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' make sure the clicked item is on the list and not a directory or a drive
        If ListBox1.Items.Count > 0 AndAlso Not file_short.StartsWith("<DIR> ") AndAlso file_short.Length <> 3 Then
            fileToLoad = folder + "\" + file_short
            ' save the folder to the MBV.ini file (in the application data folder) 
            Dim app_dir As New System.IO.StreamWriter(iniPlace, False)
            ' A bare "C:" becomes "C:\" so the saved path names the drive root.
            If folder.EndsWith(":") Then
                folder = folder + "\"
            End If
            app_dir.WriteLine(folder.Replace("\\", "\"))
            app_dir.Close()
            Dim idS As String = ""
            ' The sheet record is written when either box is checked, so a playlist entry always
            ' gets the newly created id.
            If CheckBox1.Checked Or CheckBox2.Checked Then
                Dim userBookFile As New System.IO.StreamReader(userBookPlace, True)
                Dim maxId As Integer
                ' read the user book list so that the max id can be extracted
                Do While userBookFile.Peek <> -1
                    ' The id on the last line is taken as the highest, so sheet records must stay
                    ' appended in ascending id order. An empty file leaves maxId at 0, so the
                    ' first id becomes "0001".
                    maxId = userBookFile.ReadLine.Split("*")(0)
                Loop
                userBookFile.Close()
                idS = maxId + 1
                ' Pads the id to four digits, e.g. 7 becomes "0007" and 123 becomes "0123". Ids of
                ' 10000 and above are written unpadded.
                If idS.Length = 1 Then
                    idS = "000" & idS
                ElseIf idS.Length = 2 Then
                    idS = "00" & idS
                ElseIf idS.Length = 3 Then
                    idS = "0" & idS
                End If
                Dim userPrintWriter As New System.IO.StreamWriter(userBookPlace, True)
                ' Record layout is id*full path*file name*1*notes, with the id first so the next
                ' run can read it back as maxId.
                userPrintWriter.WriteLine(idS & "*" & fileToLoad & "*" & file_short & "*1*" & "(No User Notes)")
                userPrintWriter.Close()
                ' add the new listing to the hash table
                AcrobatPDFWin.ht.Add(idS, fileToLoad & "|" & file_short & "|1|(No User Notes)")
            End If
            If CheckBox2.Checked AndAlso ComboBox1.SelectedIndex <> -1 Then
                ' add the song to the selected playlist
                playlists(ComboBox1.SelectedIndex) = playlists(ComboBox1.SelectedIndex).ToString & "*" & idS
                ' save the file
                Dim userPrintWriter As New System.IO.StreamWriter(playlistFileName, False)
                For i As Integer = 0 To playlists.Count - 1
                    userPrintWriter.WriteLine(playlists(i).ToString)
                Next
                userPrintWriter.Close()
            End If
        End If
        Me.Dispose()
    End Sub
    Private Sub CloseWindow_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Dispose()
    End Sub
End Class
