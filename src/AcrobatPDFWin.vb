Imports System.IO
Public Class AcrobatPDFWin
    ''' <summary>
    ''' is2 is set by the "2+" command and cleared by "2-"; while set, forward and backward paging
    ''' move two pages in two-column layout. fit is true only after "*+" picks the FitH view, and
    ''' only then do the partial-page scroll steps run. isHigh, isMiddle and isLow record which
    ''' slice of the current page is showing.
    ''' </summary>
    Dim is2, fit, isMiddle, isLow As Boolean
    ''' <summary>
    ''' The top slice is the starting state, and every "/" command in loadfile resets to it after
    ''' loading a sheet.
    ''' </summary>
    Dim isHigh As Boolean = True
    ''' <summary>
    ''' Number of slices one page is stepped through: 2 or 3, chosen in Form1_Load from the screen's
    ''' aspect ratio.
    ''' </summary>
    Dim steps As Integer
    ''' <summary>
    ''' View name passed to setViewScroll. Only the "*-" and "*+" commands assign it.
    ''' </summary>
    Dim mode As String
    ''' <summary>
    ''' Form_KeyDown appends one mapped character per key and hands the whole string to loadfile on
    ''' Enter. loadfile's parameter has the same name and shadows this field, so the clears inside
    ''' loadfile affect only the local copy, and Form_KeyDown clears the field itself.
    ''' </summary>
    Public command As String = String.Empty
    ''' <summary>
    ''' Screen height, read once when the form is constructed. The scroll offsets in loadfile are
    ''' fractions of it.
    ''' </summary>
    Dim h As Integer = My.Computer.Screen.Bounds.Height
    Dim w As Integer = My.Computer.Screen.Bounds.Width
    ''' <summary>
    ''' These older locations sit directly under ApplicationData, and updateBooks moves them into
    ''' the selverix subfolder.
    ''' </summary>
    Dim oldUserBookPlace As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\MBVbooks.dat"
    Dim oldUserBookFile As New FileInfo(oldUserBookPlace)
    Dim oldUserListPlace As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\MBVbooks.pdf"
    Dim oldUserListFile As New FileInfo(oldUserListPlace)
    ''' <summary>
    ''' Every user data file below lives in this folder under ApplicationData.
    ''' </summary>
    Dim userFileFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\selverix"
    Dim userBookPlace As String = userFileFolder & "\MBVbooks.dat"
    Dim userBookFile As New FileInfo(userBookPlace)
    Dim userListPlace As String = userFileFolder & "\MBVbooks.pdf"
    Dim userListFile As New FileInfo(userListPlace)
    ''' <summary>
    ''' Each line is key*path*name*startpage*notes, the layout books2sheets writes and readbookList
    ''' requires.
    ''' </summary>
    Dim userSheetPlace As String = userFileFolder & "\MBVsheets.dat"
    Dim userSheetFile As New FileInfo(userSheetPlace)
    Dim userSheetListPlace As String = userFileFolder & "\MBVsheets.pdf"
    Dim userSheetListFile As New FileInfo(userSheetListPlace)
    ''' <summary>
    ''' Each line is a play list name followed by its sheet keys, all separated by "*". A list's
    ''' number is its zero-based line position.
    ''' </summary>
    Dim userPlayPlace As String = userFileFolder & "\MBVplaylists.dat"
    Dim userPlayFile As New FileInfo(userPlayPlace)
    Dim userList2Place As String = userFileFolder & "\MBVplaylists.pdf"
    Dim userList2File As New FileInfo(userList2Place)
    ''' <summary>
    ''' Maps a sheet key to "path|name|startpage|notes", built by readbookList. Every sheet lookup
    ''' in loadfile and the play list code goes through it.
    ''' </summary>
    Public ht As Hashtable
    Dim fsl As FullLists
    Dim b_editor As BookEditor
    Dim p_editor As PlayListEditor
    Dim filelist As FileListWindow
    Dim c_window As CommandWindow
    Dim songlist_txt As String
    ''' <summary>
    ''' lists holds "NN*name" per play list and list_songs holds the matching "key*key..." string at
    ''' the same index. to_play holds the keys of the play list now running.
    ''' </summary>
    Dim lists, list_songs, to_play As ArrayList
    ''' <summary>
    ''' Index into to_play of the sheet on show. show_toplay moves it back when a step runs past
    ''' either end.
    ''' </summary>
    Dim play_no As Integer
    Public selectedPL As Integer
    Public changedPL As Boolean 'set when different Play List is selected
    Dim playlist_txt As String

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both side panels start hidden, so the viewer can take the full width.
        Panel1.Width = 0
        Panel2.Width = 0
        AxAcroPDF1.setView("Fit")
        showfile("welcome.pdf")
        MessageToolStripMenuItem.Text = "Welcome to Music Book Viewer"
        ' updateBooks must run before readbookList, because it creates the sheets file that
        ' readbookList opens.
        updateBooks()
        readbookList()
        readplaylists()
        setpanel1text()
        setpanel2text()
        ' For example, 1920x1080 gives 1920 > 1512, so three steps; 1280x1024 gives 1280 < 1433.6,
        ' so two steps.
        If w > 1.4 * h Then steps = 3 Else steps = 2
        makefocus()
        ' "03" toggles Panel1 between 0 and 145, so two calls leave it at 0. Each call resizes the
        ' viewer to the form width less both panels.
        loadfile("03")
        loadfile("03")
        ' Setting TopMost and clearing it again raises the window to the front without keeping it
        ' above other windows.
        Me.TopMost = True
        Me.TopMost = False
    End Sub
    Private Sub setpanel1text()
        ' Placeholder shown in Panel1 until playlist_player replaces the label text.
        songlist_txt = "Current Playlist is" & vbCrLf
        songlist_txt += "(none)" & vbCrLf
        songlist_txt += vbCrLf
        songlist_txt += vbCrLf
        Label2.Text = songlist_txt
    End Sub
    Private Sub setpanel2text()
        ' Rereads the play lists file on each call, so lists changed in the play list editor
        ' appear when the panel is next opened.
        readplaylists()
        playlist_txt = "Play Lists" & vbCrLf
        playlist_txt += "===============" & vbCrLf
        playlist_txt += "Type no. and hit" & vbCrLf
        playlist_txt += "Enter key to load" & vbCrLf
        playlist_txt += "- or hit button"
        Label1.Text = playlist_txt
        ' Clearing and re-adding Label1 keeps it as control 0, with the list buttons after it in
        ' list order.
        Panel2.Controls.Clear()
        Panel2.Controls.Add(Label1)
        Dim i As Integer
        Dim btnArr(lists.Count) As Button
        For i = 0 To lists.Count - 1
            btnArr(i) = New Button
            btnArr(i).Width = 119
            btnArr(i).TextAlign = ContentAlignment.MiddleLeft
            ' A list numbered "03" and named "Gig" gives "0003 Gig". The "00" prefix makes the
            ' first word a play list command that loadfile2 can pass straight to loadfile.
            btnArr(i).Text = "00" & lists(i).ToString.Replace("*", " ")
            AddHandler btnArr(i).Click, AddressOf loadfile2
            Panel2.Controls.Add(btnArr(i))
            ' Buttons stack 24 pixels apart below the 85-pixel label area.
            btnArr(i).Location = New Point(0, 85 + i * 24)
        Next
    End Sub
    ''' <summary>
    ''' Click handler for the play list buttons. It highlights the clicked button, whites out every
    ''' other control in Panel2 and scrolls the clicked one into view.
    ''' </summary>
    Private Sub loadfile2(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        For i = 0 To Panel2.Controls.Count - 1
            If Panel2.Controls(i) Is sender Then
                sender.BackColor = Color.LightGreen
                Panel2.ScrollControlIntoView(Panel2.Controls(i))
            Else
                Panel2.Controls(i).BackColor = Color.White
            End If
        Next
        If TypeOf sender Is Button Then
            Dim objBut As Button = CType(sender, Button)
            ' Only the text before the first space is used, for example "0003", which loadfile
            ' treats as selecting play list 3.
            Dim btnA() As String = objBut.Text.Split(New [Char]() {" "c})
            loadfile(btnA(0))
        End If
    End Sub
    ''' <summary>
    ''' Moves data files from the ApplicationData root into the selverix subfolder and copies
    ''' defaults from the working folder on first run. books.dat must be in place before
    ''' books2sheets reads it.
    ''' </summary>
    Private Sub updateBooks()
        Dim folder As New DirectoryInfo(userFileFolder)
        ' The folder is created first, because every move and copy below targets it.
        If folder.Exists = False Then folder.Create()
        If userBookFile.Exists = False Then
            If oldUserBookFile.Exists Then
                oldUserBookFile.MoveTo(userBookPlace)
            Else
                Try
                    ' A missing books.dat is ignored here. books2sheets below then opens the
                    ' absent file and throws if the sheets file does not exist either.
                    System.IO.File.Copy("books.dat", userBookPlace)
                Catch ex As Exception
                End Try
            End If
        End If
        ' Conversion runs only when no sheets file exists, and it consumes the book file.
        If userSheetFile.Exists = False Then books2sheets()
        If userListFile.Exists = False Then
            If oldUserListFile.Exists Then
                oldUserListFile.MoveTo(userListPlace)
            Else
                ' This copy and the playlists.dat copy are outside any Try, so a missing default
                ' file in the working folder makes Form1_Load throw.
                System.IO.File.Copy("booklist.pdf", userListPlace)
            End If
        End If
        ' The book list pdf is renamed to the sheet list name. "/+" loads the sheet list from that
        ' name.
        If userSheetListFile.Exists = False Then File.Move(userListPlace, userSheetListPlace)
        If userPlayFile.Exists = False Then System.IO.File.Copy("playlists.dat", userPlayPlace)
        If userList2File.Exists = False Then
            Try
                System.IO.File.Copy("playlists.pdf", userList2Place)
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Converts each book line to the five-field sheet format. For example, "0001*C:\m\a.pdf*hi"
    ''' becomes "0001*C:\m\a.pdf*a.pdf*1*hi", with a start page of 1. A line with fewer than three
    ''' fields throws.
    ''' </summary>
    Private Sub books2sheets()
        Dim oldSR As New StreamReader(userBookPlace, True)
        Dim sheetSW As New StreamWriter(userSheetPlace, False)
        Dim str As String
        While oldSR.Peek() <> -1
            Dim arr() As String = (oldSR.ReadLine.Split("*"))
            str = arr(0) & "*"
            str += arr(1) & "*"
            str += Path.GetFileName(arr(1)) & "*"
            str += "1*"
            str += arr(2)
            sheetSW.WriteLine(str)
        End While
        oldSR.Close()
        sheetSW.Close()
        ' The book file is removed once converted, so the conversion does not repeat while the
        ' sheets file exists.
        userBookFile.Delete()
    End Sub
    Private Sub readbookList()
        ht = New Hashtable
        Dim sr As New StreamReader(userSheetPlace, True)
        While sr.Peek() <> -1
            Dim arr() As String = (sr.ReadLine.Split("*"))
            ' Lines without exactly five fields are skipped silently, so the sheet they describe
            ' cannot be looked up.
            If arr.Length = 5 Then
                ' Hashtable.Add throws on a repeated key, so a duplicate sheet number in the file
                ' stops loading.
                ht.Add(arr(0), arr(1) & "|" & arr(2) & "|" & arr(3) & "|" & arr(4))
            End If
        End While
        sr.Close()
    End Sub
    ''' <summary>
    ''' Focus is restored by Timer1_Tick rather than here. The delay lets a dialog or button click
    ''' finish before TextBox1, whose KeyDown drives all typed commands, takes focus again.
    ''' </summary>
    Private Sub makefocus()
        Timer1.Enabled = True
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Function keys run their two-digit command at once; F10 sends "00". Other keys build the
    ''' command string until Enter.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.F1 Then
            command = "01"
            loadfile(command)
            command = String.Empty
            makefocus()
        ElseIf e.KeyCode = Keys.F2 Then
            command = "02"
            loadfile(command)
            command = String.Empty
            makefocus()
        ElseIf e.KeyCode = Keys.F3 Then
            command = "03"
            loadfile(command)
            command = String.Empty
            makefocus()
        ElseIf e.KeyCode = Keys.F4 Then
            command = "04"
            loadfile(command)
            command = String.Empty
            makefocus()
        ElseIf e.KeyCode = Keys.F5 Then
            command = "05"
            loadfile(command)
            command = String.Empty
            makefocus()
        ElseIf e.KeyCode = Keys.F6 Then
            command = "06"
            loadfile(command)
            command = String.Empty
            makefocus()
        ElseIf e.KeyCode = Keys.F7 Then
            command = "07"
            loadfile(command)
            command = String.Empty
            makefocus()
        ElseIf e.KeyCode = Keys.F8 Then
            command = "08"
            loadfile(command)
            command = String.Empty
            makefocus()
        ElseIf e.KeyCode = Keys.F9 Then
            command = "09"
            loadfile(command)
            command = String.Empty
            makefocus()
        ElseIf e.KeyCode = Keys.F10 Then
            command = "00"
            loadfile(command)
            command = String.Empty
            makefocus()
        ElseIf e.KeyCode = Keys.Decimal Then
            command = "-"
            loadfile(command)
            command = String.Empty
            makefocus()
        ElseIf e.KeyCode = Keys.Back Then
            command = "-"
            loadfile(command)
            command = String.Empty
            makefocus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            ' An empty command reaches loadfile as "", which it treats like "+", so Enter alone
            ' steps forward.
            loadfile(command)
            command = String.Empty
            ' Suppressed so Enter does not type into TextBox1. Other keys are not suppressed.
            e.SuppressKeyPress = True
            makefocus()
        Else
            ' getSign returns "-1" for any key it does not map, so those keys add nothing.
            If getSign(e.KeyCode) <> "-1" Then command = command + getSign(e.KeyCode)
        End If
    End Sub
    ''' <summary>
    ''' The first character picks the family of command: "/" for documents and sheets, "*" for view
    ''' and zoom, "+" or "" for forward, "-" for backward, and anything else for the two-digit menu
    ''' codes, play list selection or a page number.
    ''' </summary>
    Private Sub loadfile(ByVal command As String)
        Dim str As String = ""
        Dim str2 As String = ""
        ' For example, "/12/5" gives str "/" and str2 "12/5". An empty command leaves both empty.
        If command <> "" Then
            str = command.Substring(0, 1)
            str2 = command.Substring(1)
        End If
        If str = "/" Then
            If str2 = "-" Then
                AxAcroPDF1.LoadFile("help.pdf")
                AxAcroPDF1.setCurrentPage(1)
                Me.Text = "Music Book Viewer - help.pdf"
                MessageToolStripMenuItem.Text = "Help for Music Book Viewer"
            ElseIf str2 = "+" Then
                ' The user's sheet list file may not exist yet. A failed load is reported rather
                ' than propagated.
                Try
                    AxAcroPDF1.LoadFile(userSheetListPlace)
                    AxAcroPDF1.setCurrentPage(1)
                    Me.Text = "Music Book Viewer - " & userSheetListPlace
                    MessageToolStripMenuItem.Text = "Sheets in Music Book Viewer"
                Catch ex As Exception
                    command = String.Empty
                    MessageBox.Show("No Sheet List pdf file created yet.", "Input Error")
                    makefocus()
                End Try
            ElseIf str2 = "*" Then
                Try
                    AxAcroPDF1.LoadFile(userList2Place)
                    AxAcroPDF1.setCurrentPage(1)
                    Me.Text = "Music Book Viewer - " & userList2Place
                    MessageToolStripMenuItem.Text = "Play lists in Music Book Viewer"
                Catch ex As Exception
                    command = String.Empty
                    MessageBox.Show("No Play Lists pdf file created yet.", "Input Error")
                    makefocus()
                End Try
            ElseIf str2 = "/" Then
                AxAcroPDF1.LoadFile("welcome.pdf")
                AxAcroPDF1.setCurrentPage(1)
                Me.Text = "Music Book Viewer - welcome.pdf"
                MessageToolStripMenuItem.Text = "Welcome to Music Book Viewer"
            Else
                Try
                    If str2.IndexOf("/") = -1 Then
                        ' These checks run in sequence, so each pads the key at most once to four
                        ' digits. "7" becomes "0007" and "12" becomes "0012".
                        If str2.Length = 1 Then str2 = "000" & str2
                        If str2.Length = 2 Then str2 = "00" & str2
                        If str2.Length = 3 Then str2 = "0" & str2
                        ' An unknown key returns Nothing, and calling ToString on it throws. The
                        ' Catch below then reports the bad sheet number.
                        Dim dlist() As String = ht(str2).ToString.Split(New [Char]() {"|"c})
                        AxAcroPDF1.LoadFile(dlist(0))
                        ' Opens at the sheet's stored start page, the third field of the table
                        ' value.
                        AxAcroPDF1.setCurrentPage(CInt(dlist(2)))
                        Me.Text = "Music Book Viewer - " & dlist(0)
                        If dlist(3) = "" Then dlist(3) = "(No User Notes)"
                        MessageToolStripMenuItem.Text = dlist(3)
                    Else
                        ' "12/5" opens sheet 0012 at page 5 instead of the stored start page. A
                        ' non-numeric page makes CInt throw into the same Catch.
                        Dim dlist() As String = str2.Split(New [Char]() {"/"c})
                        Dim str1 As String = dlist(0)
                        If str1.Length = 1 Then str1 = "000" & str1
                        If str1.Length = 2 Then str1 = "00" & str1
                        If str1.Length = 3 Then str1 = "0" & str1
                        Dim ilist() As String = ht(str1).ToString.Split(New [Char]() {"|"c})
                        AxAcroPDF1.LoadFile(ilist(0))
                        AxAcroPDF1.setCurrentPage(CInt(dlist(1)))
                        Me.Text = "Music Book Viewer - " & ilist(0)
                        If ilist(3) = "" Then ilist(3) = "(No User Notes)"
                        MessageToolStripMenuItem.Text = ilist(3)
                    End If
                Catch ex As Exception
                    MessageBox.Show("Format of Sheet no. or Page no. is invalid." & vbNewLine & vbNewLine & _
                        "Press Enter Key to continue.", "Input Error")
                    command = String.Empty
                    makefocus()
                End Try
            End If
            ' A newly opened sheet starts at its top slice, and the chosen Fit or FitH view is
            ' reapplied.
            isHigh = True
            isLow = False
            If Not fit Then
                AxAcroPDF1.setView("Fit")
            Else
                AxAcroPDF1.setView("FitH")
            End If
        ElseIf str = "*" Then
            ' "*-" selects whole-page Fit, "*+" selects FitH width fitting, and any other text is
            ' taken as a zoom percentage.
            AxAcroPDF1.setPageMode("none")
            If str2 = "-" Then
                fit = False
                mode = "Fit"
                AxAcroPDF1.setView(mode)
                isHigh = True
                isLow = False
            ElseIf str2 = "+" Then
                fit = True
                mode = "FitH"
                AxAcroPDF1.setView(mode)
                isHigh = True
                isLow = False
            Else
                Try
                    AxAcroPDF1.setZoom(CSng(str2))
                Catch ex As Exception
                    MessageBox.Show("Zoom Percentage not set correct." & vbNewLine & vbNewLine & _
                        "Press Enter Key to continue.", "Input Error")
                    command = String.Empty
                    makefocus()
                End Try
            End If
        ElseIf str = "+" Or str = "" Then
            If is2 Then
                AxAcroPDF1.gotoNextPage()
                AxAcroPDF1.gotoNextPage()
                AxAcroPDF1.setLayoutMode("TwoColumnLeft")
            ElseIf str2 = "+" Then
                AxAcroPDF1.gotoNextPage()
            ElseIf str2 = "" Then
                ' With a screen height of 1080 in FitH, the first step scrolls to 432 and the
                ' second goes to the next page. In Fit view every step is a full page.
                If steps = 2 Then
                    If isHigh = True Then
                        If fit Then
                            AxAcroPDF1.setViewScroll(mode, h * 0.4)
                            isHigh = False
                            isLow = True
                        Else
                            AxAcroPDF1.gotoNextPage()
                            isHigh = True
                            isLow = False
                        End If
                    ElseIf isLow = True Then
                        AxAcroPDF1.gotoNextPage()
                        isHigh = True
                        isLow = False
                    End If
                ElseIf steps = 3 Then
                    If isHigh = True Then
                        If fit Then
                            AxAcroPDF1.setViewScroll(mode, h * 0.4)
                            isHigh = False
                            isMiddle = True
                            isLow = False
                        Else
                            AxAcroPDF1.gotoNextPage()
                            isHigh = True
                            isMiddle = False
                            isLow = False
                        End If
                    ElseIf isMiddle = True Then
                        If fit Then
                            AxAcroPDF1.setViewScroll(mode, h * 0.8)
                            isHigh = False
                            isMiddle = False
                            isLow = True
                        Else
                            AxAcroPDF1.gotoNextPage()
                            isHigh = True
                            isMiddle = False
                            isLow = False
                        End If
                    ElseIf isLow = True Then
                        AxAcroPDF1.gotoNextPage()
                        isHigh = True
                        isMiddle = False
                        isLow = False
                    End If
                End If
            Else
                Try
                    ' Uses the current mode. A non-numeric N throws into the Catch.
                    AxAcroPDF1.setViewScroll(mode, CSng(str2))
                Catch ex As Exception
                    MessageBox.Show("Invalid command." & vbNewLine & vbNewLine & _
                        "Press Enter Key to continue.", "Input Error")
                    command = String.Empty
                    makefocus()
                End Try
            End If
        ElseIf str = "-" Then
            If is2 Then
                AxAcroPDF1.gotoPreviousPage()
                AxAcroPDF1.gotoPreviousPage()
                AxAcroPDF1.setLayoutMode("TwoColumnLeft")
            ElseIf str2 = "-" Then
                AxAcroPDF1.gotoPreviousPage()
            ElseIf str2 = "" Then
                If steps = 2 Then
                    If isHigh Then
                        ' From the top slice, the previous page opens at its lower slice in FitH,
                        ' or at its top in Fit.
                        AxAcroPDF1.gotoPreviousPage()
                        If fit Then
                            AxAcroPDF1.setViewScroll(mode, h * 0.4)
                            isHigh = False
                            isLow = True
                        End If
                    Else
                        ' From the lower slice, this moves back up to the top slice of the same
                        ' page.
                        AxAcroPDF1.setViewScroll(mode, -h * 0.4)
                        isHigh = True
                        isLow = False
                    End If
                ElseIf steps = 3 Then
                    ' In three-step FitH, going back from the top opens the previous page at 0.5h.
                    ' The middle slice returns to 0 and the low slice to 0.25h. Without fit these
                    ' branches leave the state unchanged.
                    If isHigh Then
                        AxAcroPDF1.gotoPreviousPage()
                        If fit Then
                            AxAcroPDF1.setViewScroll(mode, h * 0.5)
                            isHigh = False
                            isMiddle = False
                            isLow = True
                        End If
                    ElseIf isMiddle Then
                        If fit Then
                            AxAcroPDF1.setViewScroll(mode, 0)
                            isHigh = True
                            isMiddle = False
                            isLow = False
                        End If
                    ElseIf isLow Then
                        If fit Then
                            AxAcroPDF1.setViewScroll(mode, h * 0.25)
                            isHigh = False
                            isMiddle = True
                            isLow = False
                        End If
                    End If
                End If
            Else
                Try
                    AxAcroPDF1.setViewScroll(mode, -CSng(str2))
                Catch ex As Exception
                    MessageBox.Show("Invalid command." & vbNewLine & vbNewLine & _
                        "Press Enter Key to continue.", "Input Error")
                    command = String.Empty
                    makefocus()
                End Try
            End If
        Else
            ' The order of tests matters. "00" followed by more digits is checked before the bare
            ' "00", and any text matching no code falls through to the page number branch.
            If command = "2+" Then
                AxAcroPDF1.setLayoutMode("TwoColumnLeft")
                is2 = True
            ElseIf command = "2-" Then
                AxAcroPDF1.setLayoutMode("SinglePage")
                is2 = False
                'Playlist commands
                'Select new Play List
            ElseIf command.StartsWith("00") And command.Length > 2 Then
                ' playlist_player throws on a list number that does not exist, before any state
                ' changes, so selectedPL keeps the list that is playing.
                Try
                    playlist_player(command.Substring(2))
                    ' For example, "0003" passes "03" to playlist_player, and selectedPL becomes
                    ' 3.
                    selectedPL = CInt(command.Substring(2))
                    changedPL = True
                Catch ex As Exception
                    MessageBox.Show("Invalid command." & vbNewLine & vbNewLine & _
                        "Press Enter Key to continue", "Input Error")
                End Try
                'Show Play List panel
            ElseIf command = "00" Then
                ' The buttons are rebuilt from the file before the panel is shown or hidden.
                setpanel2text()
                If Panel2.Width = 145 Then
                    Panel2.Width = 0
                Else
                    Panel2.Width = 145
                End If
                ' The viewer's left edge follows Panel2's width. With a form width of 1920 and
                ' both panels open, the viewer is 1920 - 290 = 1630 wide.
                AxAcroPDF1.Location = New Point(Panel2.Width, 24)
                AxAcroPDF1.Width = Me.Width - Panel1.Width - Panel2.Width
                Me.Update()
                'Go to previous sheet in Play List
            ElseIf command = "01" Then
                ' The index moves first, and show_toplay undoes the move if it falls off the top.
                ' loadfile4a then moves the highlight up, and it cannot move past the first sheet
                ' button.
                play_no -= 1
                show_toplay(play_no)
                loadfile4a()
                'Go to next sheet in Play List
            ElseIf command = "02" Then
                ' The same pattern runs forward. loadfile5a moves the highlight down, and it never
                ' moves past the last button.
                play_no += 1 : show_toplay(play_no)
                loadfile5a()
                'Show Menu
            ElseIf command = "03" Then
                If Panel1.Width = 145 Then
                    Panel1.Width = 0
                Else
                    Panel1.Width = 145
                End If
                AxAcroPDF1.Width = Me.Width - Panel1.Width - Panel2.Width
                Me.Update()
            ElseIf command = "04" Then
                ' The message text is saved so it can be restored if the user picks a directory
                ' entry instead of a file.
                Dim userTextMess As String = MessageToolStripMenuItem.Text
                filelist = New FileListWindow
                filelist.ShowDialog()
                showfile(filelist.fileToLoad)
                If Not filelist.file_short.StartsWith("<DIR> ") Then
                    Me.Text = "Music Book Viewer - " & filelist.file_short
                    MessageToolStripMenuItem.Text = "(No User Notes)"
                    AxAcroPDF1.setView("Fit")
                Else
                    MessageToolStripMenuItem.Text = userTextMess
                End If
                filelist.Close()
                filelist = Nothing
            ElseIf command = "05" Then
                fsl = New FullLists
                fsl.ShowDialog()
                ' FullLists returns a "/" subcommand, which is run through a fresh loadfile call.
                ' Exit Sub skips the steps below because that call already performs them.
                If fsl.command <> String.Empty Then
                    loadfile("/" & fsl.command)
                    Exit Sub
                Else
                    command = String.Empty
                    makefocus()
                End If
            ElseIf command = "06" Then
                ' Both panels are collapsed and the viewer widened before the modal editor opens.
                ' Panel2 is rebuilt from disk when "00" next runs.
                Panel1.Width = 0
                Panel2.Width = 0
                AxAcroPDF1.Location = New Point(0, 24)
                AxAcroPDF1.Width = Me.Width
                p_editor = New PlayListEditor
                p_editor.ShowDialog()
            ElseIf command = "07" Then
                Panel1.Width = 0
                Panel2.Width = 0
                AxAcroPDF1.Location = New Point(0, 24)
                AxAcroPDF1.Width = Me.Width
                b_editor = New BookEditor
                b_editor.ShowDialog()
                ' The sheet table is reloaded only when the book editor reports a change.
                If (b_editor.updateList = True) Or (b_editor.renumber = True) Then
                    readbookList()
                End If
            ElseIf command = "08" Then
                c_window = New CommandWindow
                c_window.ShowDialog()
            ElseIf command = "09" Then
                ' The viewer reference is cleared before the form is disposed. The Nothing check
                ' further down exists for this path.
                If Not AxAcroPDF1 Is Nothing Then AxAcroPDF1 = Nothing
                Dispose()
            Else
                ' The outer Catch handles text that is not a number, such as "2*", and then loads
                ' help.pdf. The inner Catch handles a page the viewer rejects.
                Try
                    Dim ic As Integer = CInt(command)
                    Try
                        AxAcroPDF1.setCurrentPage(ic)
                    Catch ex As Exception
                        command = String.Empty
                        MessageBox.Show("Page Number not set correct." & vbNewLine & vbNewLine & _
                            "Press Enter Key to continue", "Input Error")
                        makefocus()
                    End Try
                Catch ex As Exception
                    command = String.Empty
                    MessageBox.Show("Invalid command." & vbNewLine & vbNewLine & _
                            "Press Enter Key to continue", "Input Error")
                    AxAcroPDF1.LoadFile("help.pdf")
                    makefocus()
                End Try
            End If
            ' Only this last branch resets focus unconditionally. The other branches do it only in
            ' their error handlers.
            command = String.Empty
            makefocus()
        End If
        If Not AxAcroPDF1 Is Nothing Then
            ' Scrollbars and toolbar are hidden again after every command, since loading a file
            ' can bring them back.
            AxAcroPDF1.setShowScrollbars(False)
            AxAcroPDF1.setShowToolbar(False)
        End If
        ' A dialog that disposes itself instead of closing leaves this window disabled under Mono.
        Me.Enabled = True
        Me.Update()
    End Sub

    ''' <summary>
    ''' Opens a file at page 1 and sizes the viewer to the form height less 25 and the width left by
    ''' the panels.
    ''' </summary>
    Private Sub showfile(ByVal file As String)
        AxAcroPDF1.setPageMode("none")
        AxAcroPDF1.setShowScrollbars(False)
        AxAcroPDF1.setShowToolbar(False)
        AxAcroPDF1.Height = Me.Height - 25
        AxAcroPDF1.Width = Me.Width - Panel1.Width - Panel2.Width
        AxAcroPDF1.LoadFile(file)
        AxAcroPDF1.setCurrentPage(1)
        Me.Update()
    End Sub
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not AxAcroPDF1 Is Nothing Then AxAcroPDF1 = Nothing
    End Sub

    Private Sub Form1_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        ' The form is re-maximized and focus returned to TextBox1 every time the window is
        ' activated.
        WindowState = FormWindowState.Maximized
        makefocus()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick
        ' One-shot: the timer stops on its first tick. TextBox1 shows only "Ready"; the real
        ' command builds up in the command field.
        Timer1.Stop()
        Timer1.Enabled = False
        TextBox1.Text = "Ready"
        TextBox1.Select()
        Me.Focus()
    End Sub

    Private Function tal_str(ByVal tal As Integer) As String
        ' Pads to two digits, so 3 becomes "03" and 12 stays "12". readplaylists uses it to number
        ' the lists.
        If tal < 10 Then tal_str = "0" & CStr(tal) Else tal_str = CStr(tal)
    End Function

    ''' <summary>
    ''' Maps key codes to command characters. NumPad0 to NumPad9 are the numeric pad digits and D0 to
    ''' D9 the top-row digits. An unmapped key returns the string "-1", which the caller tests for.
    ''' </summary>
    Private Function getSign(ByVal sign As Integer) As String
        Select Case sign
            ' D7 (top-row 7) is matched here before the D0 To D9 range, so it always yields "/"
            ' and never "7". The digit 7 comes only from the numeric pad.
            Case Keys.Divide, Keys.D7
                Return "/"
            Case Keys.Multiply, Keys.OemQuestion
                Return "*"
            Case Keys.Subtract, Keys.OemMinus
                Return "-"
            Case Keys.Add, Keys.Oemplus
                Return "+"
            Case Keys.NumPad0 To Keys.NumPad9
                ' The offset from NumPad0 gives the digit. NumPad5 minus NumPad0 is 5, returned as
                ' "5".
                Return (sign - Keys.NumPad0).ToString
            Case Keys.D0 To Keys.D9
                Return (sign - Keys.D0).ToString
            Case Else
                Return "-1"
        End Select
    End Function

#Region "PlayList Code"
    Private Sub readplaylists()
        ' Both lists are rebuilt from scratch, and their indexes stay paired line for line.
        lists = New ArrayList
        list_songs = New ArrayList
        Dim sr As New StreamReader(userPlayPlace, True)
        Dim listno As Integer = 0
        While sr.Peek() <> -1
            Dim song_str As String = String.Empty
            Dim str() As String = sr.ReadLine.Split("*")
            lists.Add(tal_str(listno) & "*" & str(0))
            If str.Length > 1 Then
                For i As Integer = 1 To str.Length - 1
                    song_str += "*" & str(i)
                Next
                ' Substring(1) drops the leading "*" added by the loop. "Gig*0003*0012" yields
                ' "0003*0012".
                list_songs.Add(song_str.Substring(1))
            Else
                list_songs.Add("")
            End If
            listno += 1
        End While
        sr.Close()
    End Sub
    ''' <summary>
    ''' Loads a play list by number. It fills to_play, shows the first sheet, rebuilds Panel1 and
    ''' highlights the list's button in Panel2.
    ''' </summary>
    Public Sub playlist_player(ByVal no As String)
        ' An index past the last list throws here, before any field changes.
        Dim song_list() As String = CStr(list_songs.Item(CInt(no))).Split("*")
        to_play = New ArrayList
        For i As Integer = 0 To song_list.Length - 1
            to_play.Add(song_list(i))
        Next
        play_no = 0
        show_toplay(play_no)

        ' Panel1 control order is fixed: Label2 at 0, Prev at 1, Next at 2, then sheet buttons
        ' from 3. loadfile4a and loadfile5a rely on these indexes.
        Panel1.Controls.Clear()
        Panel1.Controls.Add(Label2)
        Label2.Location = New Point(0, 30)
        Dim objBut(1) As Button
        objBut(0) = New Button
        objBut(1) = New Button
        objBut(0).Width = 59
        objBut(1).Width = 59
        ' The first word of each caption is the command its click handler sends, "01" for Prev and
        ' "02" for Next.
        objBut(0).Text = "01 Prev."
        objBut(1).Text = "02 Next"
        AddHandler objBut(0).Click, AddressOf loadfile4
        AddHandler objBut(1).Click, AddressOf loadfile5
        Panel1.Controls.Add(objBut(0))
        Panel1.Controls.Add(objBut(1))
        objBut(0).Location = New Point(1, 0)
        objBut(1).Location = New Point(61, 0)

        songlist_txt = ""
        songlist_txt += "Type / and no. Then" & vbCrLf
        songlist_txt += "hit Enter key to load" & vbCrLf
        songlist_txt += "- or hit button"
        Label2.Text = songlist_txt
        If list_songs.Item(CInt(no)).ToString <> "" Then
            Dim i As Integer
            For i = 0 To Panel2.Controls.Count - 1
                Panel2.Controls(i).BackColor = Color.White
                ' The button is matched by its caption prefix, so "03" matches "0003 Gig".
                If Panel2.Controls(i).Text.StartsWith("00" & no) Then Panel2.Controls(i).BackColor = Color.LightGreen
            Next
            Dim song_nums() As String = list_songs.Item(CInt(no)).ToString.Split("*")
            ReDim objBut(song_nums.Length)
            For i = 0 To song_nums.Length - 1
                ' Each sheet key is found by scanning the whole table. A key absent from the table
                ' gets no button.
                For Each DE As DictionaryEntry In ht
                    Dim zd() As String = DE.Value.ToString.Split("|"c)
                    If DE.Key = song_nums(i) Then
                        objBut(i) = New Button
                        objBut(i).Width = 120
                        objBut(i).TextAlign = ContentAlignment.MiddleLeft

                        Dim long_str As String = song_nums(i) & " " & zd(1)
                        Dim font As New System.Drawing.Font("Microsoft Sans Serif", 9)
                        Dim myButtonSize As Size = TextRenderer.MeasureText(long_str, font)
                        ' Characters are trimmed from the end until the caption measures 112
                        ' pixels or less at 9 point, to fit the 120-pixel button.
                        While myButtonSize.Width > 112
                            long_str = long_str.Substring(0, long_str.Length - 1)
                            myButtonSize = TextRenderer.MeasureText(long_str, font)
                        End While
                        font.Dispose()
                        objBut(i).Text = long_str
                        AddHandler objBut(i).Click, AddressOf loadfile3
                        Panel1.Controls.Add(objBut(i))
                        objBut(i).Location = New Point(1, 80 + i * 24)
                    End If
                Next
            Next
            ' The first sheet starts highlighted, matching play_no = 0.
            If objBut(0) IsNot Nothing Then objBut(0).BackColor = Color.LightGreen
        End If
    End Sub
    ''' <summary>
    ''' Opens the clicked sheet at its start page. It then sets play_no to that sheet's first
    ''' position in the selected list, so Prev and Next continue from there.
    ''' </summary>
    Private Sub loadfile3(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        For i = 0 To Panel1.Controls.Count - 1
            If Panel1.Controls(i) Is sender Then
                sender.BackColor = Color.LightGreen
            Else
                Panel1.Controls(i).BackColor = Color.White
            End If
        Next
        If TypeOf sender Is Button Then
            Dim objBut As Button = CType(sender, Button)
            Dim btnA() As String = objBut.Text.Split(New [Char]() {" "c})
            loadfile("/" & btnA(0))
            ' Positions come from selectedPL, which loadfile sets after playlist_player succeeds.
            Dim sb() As String = list_songs.Item(selectedPL).split("*")
            For i = 0 To sb.Length - 1
                If sb(i) = btnA(0) Then play_no = i : Exit Sub
            Next
        End If
    End Sub
    Private Sub loadfile4a()
        Dim i As Integer
        ' Starts at 4 so the first sheet button, at index 3, is never moved above. Once the
        ' highlight has moved, the rest of the ascending scan finds no more green.
        For i = 4 To Panel1.Controls.Count - 1
            If Panel1.Controls(i).BackColor = Color.LightGreen Then
                Panel1.Controls(i - 1).BackColor = Color.LightGreen
                Panel1.ScrollControlIntoView(Panel1.Controls(i - 1))
                Panel1.Controls(i).BackColor = Color.White
            End If
        Next
    End Sub
    Private Sub loadfile4(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is Button Then
            Dim objBut As Button = CType(sender, Button)
            Dim btnA() As String = objBut.Text.Split(New [Char]() {" "c})
            loadfile(btnA(0))
        End If
    End Sub
    ''' <summary>
    ''' Scans downward from the second-to-last control, so the highlight moves only one place and
    ''' stops at the last button.
    ''' </summary>
    Private Sub loadfile5a()
        Dim i As Integer
        For i = Panel1.Controls.Count - 2 To 3 Step -1
            If Panel1.Controls(i).BackColor = Color.LightGreen Then
                Panel1.Controls(i).BackColor = Color.White
                Panel1.Controls(i + 1).BackColor = Color.LightGreen
                Panel1.ScrollControlIntoView(Panel1.Controls(i + 1))
            End If
        Next
    End Sub
    Private Sub loadfile5(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is Button Then
            Dim objBut As Button = CType(sender, Button)
            Dim btnA() As String = objBut.Text.Split(New [Char]() {" "c})
            loadfile(btnA(0))
        End If
    End Sub
    Private Sub show_toplay(ByVal no As Integer)
        If to_play Is Nothing Then
            MessageBox.Show("No Play List selected", "Data Error")
            Exit Sub
        End If
        Try
            ' Opens the sheet at its stored start page through a "/key/page" command, then shows
            ' the sheet's notes.
            Dim list() As String = ht.Item(to_play(no)).ToString.Split("|"c)
            loadfile("/" & to_play(no) & "/" & list(2))
            MessageToolStripMenuItem.Text = list(3)
        Catch ex As Exception
            ' A failed lookup is read from play_no. 0 means the list is empty, -1 means a step
            ' above the first sheet (restored to 0), and anything else means a step past the last
            ' sheet (moved back by one).
            If play_no = 0 Then
                MessageBox.Show("There are no sheets in this play list", "Data Error")
            ElseIf play_no = -1 Then
                play_no += 1
                MessageBox.Show("You have reached the top of the play list", "Input Error")
            Else
                play_no -= 1
                MessageBox.Show("You have reached the end of the play list", "Input Error")
            End If
        End Try
    End Sub
#End Region

    Private Sub PlayListsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayListsToolStripMenuItem.Click
        ' Each menu item sends the same two-digit code as its function key. This one and F10 both
        ' send "00".
        loadfile("00")
    End Sub

    Private Sub PreviousInPlayListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviousInPlayListToolStripMenuItem.Click
        loadfile("01")
    End Sub

    Private Sub NextInPlayListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextInPlayListToolStripMenuItem.Click
        loadfile("02")
    End Sub

    Private Sub SongListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SongListToolStripMenuItem.Click
        loadfile("03")
    End Sub

    Private Sub FileListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileListToolStripMenuItem.Click
        loadfile("04")
    End Sub

    Private Sub Menu05ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu05ToolStripMenuItem.Click
        loadfile("05")
    End Sub

    Private Sub PlayListEditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayListEditorToolStripMenuItem.Click
        loadfile("06")
    End Sub

    Private Sub BookListEditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BookListEditorToolStripMenuItem.Click
        loadfile("07")
    End Sub

    Private Sub CommandToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandToolStripMenuItem.Click
        loadfile("08")
    End Sub

    Private Sub CloseProgramToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseProgramToolStripMenuItem.Click
        loadfile("09")
    End Sub
End Class
