' Lets the user create, delete and reorder named playlists of sheet numbers, keeps them as
' '*'-separated lines in a per-user data file, and republishes them as a PDF table with the
' Gios.Pdf library. On load the form restores its saved UI size level and reads the data file into
' playlists. ListBox1 mirrors playlists by name, and ListBox2 shows the sheets of the selected
' list. Each edit in ListBox2 is copied back into playlists through updatePlaylists and sets
' changed, and nothing reaches disk until the user agrees to save on exit or close. The exception
' is a selected list that holds sheets no longer present, which are dropped and saved at once.
' Every save rewrites the data file and then rebuilds the PDF through createTable and
' createPlayList.
Imports Gios.Pdf
Imports System.Windows
Imports System.Reflection
Imports System.IO

Public Class PlayListEditor
    ''' <summary>
    ''' Base address shared by the online help, new-version menu items and the About dialog.
    ''' </summary>
    Dim hp As String = "http://www.musicviewer.example/software/pdfviewer"
    Dim mail As String = "mailto:info@musicviewer.example"
    Dim copyright As String
    Dim tech As String = "http://www.musicviewer.example/articles/software_4.htm"
    ''' <summary>
    ''' For example "Jazz*0012*0040" is a list named Jazz holding sheets 0012 and 0040 in play
    ''' order.
    ''' </summary>
    Dim playlists As ArrayList ' entries are strings formated with the PL name as 1st. element, 2nd element is name of a sheet
    ' further elements are additional sheets.Elements are separated by a '*'
    Dim selectedListNo As Integer ' index of selected playlist in array above
    Dim changed As Boolean ' flags that changes are not saved
    Dim updateSilent As Boolean ' flags that sheets erased with playlists
    ''' <summary>
    ''' Filled from playlists by createTable and consumed by createPlayList, so it is rebuilt on
    ''' every PDF export.
    ''' </summary>
    Dim dx As DataTable
    Dim f As Single = 1 ' The scale factor for the UI
    Dim step_f As Single 'the standard scale factor for the Ui
    Dim me_width, me_height As Integer ' original size of the form
    ''' <summary>
    ''' Per-user folder holding the size ini, the playlist data file and the generated PDF; Load
    ''' creates it when missing.
    ''' </summary>
    Dim userFileFolder As String = Environment.GetFolderPath _
    (Environment.SpecialFolder.ApplicationData) & "\selverix"
    Dim mbvdata As String = userFileFolder & "\MBVsheets.dat" ' contains the directory
    Dim playlistFileName As String
    Dim playlistFile As FileInfo
    Dim userFileName As String
    Dim userFile As FileInfo
    Dim userList2Place As String = userFileFolder & "\MBVplaylists.pdf"
    Dim userList2File As New FileInfo(userList2Place)

    Private Sub PlayListEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' computes the size change that makes the form's size fit the screen
        me_width = Me.Width : me_height = Me.Height
        ' The fifth root lets five equal size steps grow the form up to the screen ratio. For
        ' example, 1920/800 = 2.4 gives about 1.191, and 1040/600 gives about 1.116.
        Dim f1 As Single = (Screen.PrimaryScreen.WorkingArea.Width / Me.Width) ^ (1 / 5)
        Dim f2 As Single = (Screen.PrimaryScreen.WorkingArea.Height / Me.Height) ^ (1 / 5)
        ' The smaller axis ratio wins, so that at level 5 (step_f^5) the form still fits both
        ' ways; in the example step_f is about 1.116.
        If f1 > f2 Then
            step_f = f2
        Else
            step_f = f1
        End If
        ' Caps each step at 1.148 even on very large screens.
        If step_f > 1.148 Then step_f = 1.148
        ' cgecks, creates and looks for restore settings for UI
        Dim UserFileFolderInfo As New DirectoryInfo(userFileFolder)
        If Not UserFileFolderInfo.Exists Then
            UserFileFolderInfo.Create()
        End If
        userFileName = userFileFolder + "\MBV_UI.ini"
        userFile = New FileInfo(userFileName)
        Dim sze As Integer
        If userFile.Exists Then
            Dim sr As New StreamReader(userFileName, True)
            ' Each line overwrites sze and f, so the last line read decides the level; mainScale
            ' writes the file back with one value.
            Do Until sr.Peek = -1
                sze = CInt(sr.ReadLine())
                f = CSng(step_f ^ sze)
            Loop
            sr.Close()
            ' Applies the restored level; mainScale rewrites the ini with the same value before
            ' scaling.
            mainScale(f, sze)
        End If
        ' checks and looks for the play lists file
        playlists = New ArrayList
        playlistFileName = userFileFolder & "\MBVplaylists.dat"
        playlistFile = New FileInfo(playlistFileName)
        ' With no data file the editor starts with an empty playlists list.
        If playlistFile.Exists Then
            Dim sr As New StreamReader(playlistFileName)
            While sr.Peek <> -1
                playlists.Add(sr.ReadLine)
            End While
            sr.Close()
        End If
        ' updates the playlist listbox, if there are any saved playlists 
        For no As Integer = 0 To playlists.Count - 1
            Dim ar() As String = playlists.Item(no).split("*")
            ListBox1.Items.Add(ar(0))
        Next
        If playlists.Count > 0 Then
            ListBox1.SelectedIndex = 0
            selectedListNo = 0
        End If
        ' get the focus to the exit button
        Button4.Focus()
        ' retrieves info for the ABOUT winow
        Dim attributes() As Object ' array of attribute objects
        attributes = _
          Assembly.GetExecutingAssembly.GetCustomAttributes( _
            GetType(AssemblyCopyrightAttribute), False)
        If attributes.Length = 0 Then
            copyright = "© Example Author"
        Else
            copyright = DirectCast(attributes(0), AssemblyCopyrightAttribute).Copyright
        End If
    End Sub

    Private Sub addNewPL_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If TextBox1.Text = "" Then
            MessageBox.Show("Play List name must not be empty", "Input Error")
            Return
        End If
        For no As Integer = 0 To playlists.Count - 1
            Dim ar() As String = playlists.Item(no).split("*")
            ' The comparison ignores case and takes the name as it is stored, cut to 12 characters.
            If Strings.Left(TextBox1.Text, 12).ToLower = ar(0).ToLower Then
                MessageBox.Show("Play List name must be unique", "Input Error")
                TextBox1.Text = ""
                Return
            End If
        Next
        ' Names longer than 12 characters are cut, matching the uniqueness check above.
        Dim newPlayList As String = TextBox1.Text
        If newPlayList.Length > 12 Then
            newPlayList = newPlayList.Substring(0, 12)
        End If
        ' A new list holds only its name until sheets are added, so createTable shows it with
        ' empty sheet columns.
        playlists.Add(newPlayList)
        ListBox1.Items.Add(newPlayList)
        TextBox1.Text = ""
        changed = True
    End Sub
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        selectedListNo = ListBox1.SelectedIndex
        ' The move and remove buttons stay disabled until a sheet in ListBox2 is selected.
        Buttonstate1()
        If selectedListNo = -1 Then Exit Sub
        Dim nonexistent As Boolean = False ' flag for missing sheets in PL
        For no As Integer = 0 To playlists.Count - 1
            Dim ar() As String = playlists.Item(no).split("*")
            ' Lists are matched by name, which works because additions keep names unique.
            If ar(0) = ListBox1.SelectedItem.ToString Then
                ListBox2.Items.Clear()
                For x As Integer = 1 To ar.Length - 1
                    ' Only sheet numbers found as keys of AcrobatPDFWin.ht are shown, each as
                    ' "number: short name".
                    If AcrobatPDFWin.ht.ContainsKey(ar(x)) Then
                        ListBox2.Items.Add(ar(x) & ": " & getShortName(ar(x)))
                    Else
                        nonexistent = True
                        updateSilent = True
                    End If
                Next
            End If
        Next
        ' Missing sheets are removed from the stored list. The data file is saved and the PDF
        ' rebuilt straight away without asking, and changed is left as it was.
        If nonexistent Then
            updatePlaylists(selectedListNo)
            Dim sr As New StreamWriter(playlistFileName, False)
            For no As Integer = 0 To playlists.Count - 1
                sr.WriteLine(playlists.Item(no))
            Next
            sr.Close()
            createPlayList()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds one playlists entry from the current ListBox1 name and the ListBox2 contents in
    ''' display order.
    ''' </summary>
    Private Sub updatePlaylists(ByVal no As Integer)
        Dim occurences As String = String.Empty ' all sheets (except PL name) as as string sep by '*'
        For y As Integer = 0 To ListBox2.Items.Count - 1
            ' The first four characters of each entry are taken as the sheet number, e.g. "0012:
            ' Blues" adds "*0012".
            occurences = occurences + "*" & ListBox2.Items(y).ToString.Substring(0, 4)
        Next
        ' updates list of titles for selected play list
        playlists(no) = ListBox1.SelectedItem & occurences
    End Sub
    ''' <summary>
    ''' Scans the sheet directory file from the start on each call and returns the third '*'-field
    ''' of the first five-field line whose first field equals the sheet number, or an empty string
    ''' if none matches.
    ''' </summary>
    Private Function getShortName(ByVal no As String) As String
        Dim tmp As String = String.Empty
        Dim sr As New StreamReader(mbvdata)

        While sr.Peek <> -1 'does until last line of file
            Dim line() As String = sr.ReadLine.Split("*")
            If line.Length = 5 And line(0) = no Then
                tmp = line(2)
                Exit While
            End If
        End While
        sr.Close()
        Return tmp
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)
        Try
            ' When the new index is out of range, the catch selects the first entry if any remain.
            ListBox2.SelectedIndex = ListBox2.SelectedIndex - 1
        Catch ex As Exception
            If ListBox2.Items.Count > 0 Then
                ListBox2.SelectedIndex = 0
            End If
        End Try
        ' Called directly so the button states reflect the shortened list even when no selection
        ' event fires.
        ListBox2_Changed(Nothing, Nothing)
        updatePlaylists(selectedListNo)
        changed = True
    End Sub

    ''' <summary>
    ''' Moves the selected sheet up by swapping its text with the entry above.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim tmp As String = ListBox2.SelectedItem.ToString ' save the selected item
        Dim noTmp As Integer = ListBox2.SelectedIndex ' save the selected index no
        Try
            ListBox2.SelectedIndex = noTmp - 1
            ListBox2.Items(noTmp) = ListBox2.Items(noTmp - 1).ToString()
            ListBox2.Items(noTmp - 1) = tmp
        Catch ex As Exception
            MessageBox.Show("The end of the list is reached", "Error")
            ListBox2.SelectedIndex = noTmp
            Exit Sub
        End Try
        updatePlaylists(selectedListNo)
        changed = True
    End Sub

    ''' <summary>
    ''' Moves the selected sheet down, mirroring Button1; at the bottom the out-of-range index lands
    ''' in the catch.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim tmp As String = ListBox2.SelectedItem.ToString ' save the selected item
        Dim noTmp As Integer = ListBox2.SelectedIndex ' save the selected index no
        Try
            ListBox2.SelectedIndex = noTmp + 1
            ListBox2.Items(noTmp) = ListBox2.Items(noTmp + 1).ToString()
            ListBox2.Items(noTmp + 1) = tmp
        Catch ex As Exception
            MessageBox.Show("The end of the list is reached", "Error")
            ListBox2.SelectedIndex = noTmp
            Exit Sub
        End Try
        updatePlaylists(selectedListNo)
        changed = True
    End Sub

    Private Sub ListBox2_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        ButtonState2()
    End Sub

    Private Sub Buttonstate1()
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
    End Sub
    ''' <summary>
    ''' Enables the move and remove buttons only while ListBox2 has entries.
    ''' </summary>
    Private Sub ButtonState2()
        If ListBox2.Items.Count > 0 Then
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
        Else
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
        End If
    End Sub

    Private Sub PlayListEditor_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Runs the same save prompt as the exit button.
        If changed Then ExitToolStripMenuItem_Click(Nothing, Nothing)
        ' After Yes or No, changed is false and the close goes ahead. After Cancel it stays true
        ' and the close is cancelled.
        e.Cancel = changed
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click, Button4.Click
        If changed Then
            Dim result As DialogResult = MessageBox.Show("Changes not Saved. Save now?", _
            "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.Yes Then
                ' Writes one playlist per line, overwriting the file, and then regenerates the PDF
                ' from the saved lists.
                Dim sr As New StreamWriter(playlistFileName, False)
                For no As Integer = 0 To playlists.Count - 1
                    sr.WriteLine(playlists.Item(no))
                Next
                sr.Close()
                createPlayList()
                changed = False
                Me.Dispose() ' closes the playlist editor
            ElseIf result = Windows.Forms.DialogResult.No Then
                changed = False
                Me.Dispose() ' closes the playlist editor
            Else
                ' Cancel leaves changed set and the form open.
                Exit Sub
            End If
        Else
            Me.Dispose() ' closes the playlist editor
        End If
    End Sub

    Private Sub deletePL_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' The list selected before the list boxes are cleared is removed, and none once the rebuilt
        ' ListBox1 has no selection.
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        ' Removes by list box index, which matches the playlists index because both are in the
        ' same order.
        playlists.RemoveAt(ListBox1.SelectedIndex)
        ListBox2.Items.Clear()
        ListBox1.Items.Clear()
        For no As Integer = 0 To playlists.Count - 1
            Dim ar() As String = playlists.Item(no).split("*")
            ListBox1.Items.Add(ar(0))
        Next
        changed = True
    End Sub
    ''' <summary>
    ''' Produces one row per playlist carrying its number, name and first sheet, plus one row per
    ''' further sheet with blank number and name. For example "Jazz*0012*0040" at index 0 gives
    ''' ("00","Jazz","0012",short name) and then ("","","0040",short name).
    ''' </summary>
    Private Sub createTable()
        dx = New DataTable
        dx.Columns.Add("Play List No.")
        dx.Columns.Add("Play List Name")
        dx.Columns.Add("Sheet No.")
        dx.Columns.Add("Short Name")
        For y As Integer = 0 To playlists.Count - 1
            Dim dr As DataRow = dx.NewRow()
            Dim strar() As String = playlists(y).ToString.Split("*")
            dr(0) = tal_str(y)
            dr(1) = strar(0)
            If strar.Length > 1 Then
                dr(2) = strar(1)
                ' Each sheet costs a full read of the directory file through getShortName.
                dr(3) = getShortName(strar(1))
            Else
                dr(2) = ""
                dr(3) = ""
            End If
            dx.Rows.Add(dr)
            For i As Integer = 2 To strar.Length - 1
                Dim dr2 As DataRow = dx.NewRow()
                dr2(0) = ""
                dr2(1) = ""
                dr2(2) = strar(i)
                dr2(3) = getShortName(strar(i))
                dx.Rows.Add(dr2)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Pads single digits with a leading zero, e.g. 3 gives "03" and 12 gives "12".
    ''' </summary>
    Private Function tal_str(ByVal tal As Integer) As String
        If tal < 10 Then
            Return "0" & tal
        Else
            Return tal & ""
        End If
    End Function

    ''' <summary>
    ''' Builds an A4 PDF of the playlist table, with a title and two instruction lines on every
    ''' page, and saves it over userList2Place.
    ''' </summary>
    Private Sub createPlayList()
        ' re-creates the playlists pdf file in user areal

        Dim pdfd As New PdfDocument(PdfDocumentFormat.InCentimeters(21, 29.7)) ' the pdf document instance

        Dim ft As Font = New Font("Verdana", 10)
        Dim fc As Color = Color.Black

        createTable() ' retrievs all the playlists
        ' The table is sized to the rows and columns of dx, which createTable has just rebuilt.
        Dim tab As PdfTable = pdfd.NewTable(ContentAlignment.TopLeft, ft, fc, dx.Rows.Count, dx.Columns.Count, 2)
        tab.ImportDataTable(dx)

        ' Set table's design
        tab.HeadersRow.SetColors(Color.White, Color.Navy)
        tab.HeadersRow.SetContentAlignment(ContentAlignment.MiddleLeft)
        tab.SetColors(Color.Black, Color.White, Color.Gainsboro)
        tab.SetBorders(Color.Black, 1, BorderType.CompleteGrid)
        ' Column widths follow the dx column order: number, name, sheet, short name.
        tab.SetColumnsWidth(New Integer() {50, 100, 50, 200})
        tab.SetContentAlignment(ContentAlignment.MiddleLeft)
        tab.Columns(1).SetContentAlignment(ContentAlignment.MiddleLeft)
        ' Create table's pages
        While Not tab.AllTablePagesCreated
            Dim pg As PdfPage = pdfd.NewPage
            ' The table starts at 90 units from the top, leaving room for the title at 20 and the
            ' text lines at 45 and 65.
            Dim tpg As PdfTablePage = tab.CreateTablePage(New PdfArea(pdfd, 40, 90, 500, 770))
            Dim titreArea As New PdfTextArea(New Font("Verdana", 20, FontStyle.Bold), _
                Color.Red, New PdfArea(pdfd, 40, 20, 500, 20), ContentAlignment.MiddleCenter, _
                "Play Lists")
            Dim li1 As New PdfTextArea(New Font("Verdana", 14, FontStyle.Bold), _
                Color.Black, New PdfArea(pdfd, 40, 45, 500, 20), ContentAlignment.MiddleCenter, _
                "To load e.g. Play List no. 02: Type '0002' (without quotes) and")
            Dim li2 As New PdfTextArea(New Font("Verdana", 14, FontStyle.Bold), _
                Color.Black, New PdfArea(pdfd, 40, 65, 500, 20), ContentAlignment.MiddleCenter, _
                "hit the Enter key. The first sheet in the Play List will show.")
            pg.Add(tpg)
            pg.Add(titreArea)
            pg.Add(li1)
            pg.Add(li2)
            pg.SaveToDocument()
        End While

        ' Save PDF document
        pdfd.SaveToFile(userList2Place)
    End Sub

    ''' <summary>
    ''' The six size levels 0 to 5 use factors step_f^n; the level number is what mainScale stores.
    ''' </summary>
    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click
        f = 1.0F
        mainScale(f, 0)
    End Sub

    Private Sub LargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargeToolStripMenuItem.Click
        f = 1.0F * step_f
        mainScale(f, 1)
    End Sub

    Private Sub LargerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargerToolStripMenuItem.Click
        f = 1.0F * step_f * step_f
        mainScale(f, 2)
    End Sub

    Private Sub LargestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargestToolStripMenuItem.Click
        f = 1.0F * step_f * step_f * step_f
        mainScale(f, 3)
    End Sub

    Private Sub EvenLargerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvenLargerToolStripMenuItem.Click
        f = 1.0F * step_f * step_f * step_f * step_f
        mainScale(f, 4)
    End Sub

    Private Sub SuperLargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuperLargeToolStripMenuItem.Click
        f = 1.0F * step_f * step_f * step_f * step_f * step_f
        mainScale(f, 5)
    End Sub

    ''' <summary>
    ''' f is absolute against the original size, so dividing by the current width turns it into the
    ''' relative step Me.Scale needs. For example, an original width of 800, a current width of 900
    ''' and f = 1 give f_t of about 0.889.
    ''' </summary>
    Private Sub mainScale(ByVal f As Single, ByVal sze As Integer)
        Dim sw As New StreamWriter(userFileName, False) ' StreamWriter used to store the UI size in the user file
        sw.Write(sze)
        sw.Close()
        Dim f_t As Single = CSng(f * me_width / Me.Width)
        Dim sz As New SizeF
        sz.Width = f_t
        sz.Height = f_t
        Me.Scale(sz)
        ScaleUI(f_t)
    End Sub

    ''' <summary>
    ''' Scales fonts by the same relative factor, keeping bold, then recentres the form on the
    ''' primary screen's working area.
    ''' </summary>
    Private Sub ScaleUI(ByVal f As Single)
        Dim cnt As Control
        ' Only the form's direct child controls get new fonts.
        For Each cnt In Me.Controls
            Dim f_str As String = cnt.Font.Name
            Dim f_size As Single = cnt.Font.Size
            If cnt.Font.Bold Then
                cnt.Font = New System.Drawing.Font _
                    (f_str, f * f_size, FontStyle.Bold)
            Else
                cnt.Font = New System.Drawing.Font _
                (f_str, f * f_size)
            End If
        Next
        Me.Left = CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
        Me.Top = CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Refresh()
    End Sub
    Private Sub onlineHelpMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineHelpToolStripMenuItem.Click
        ' Opens the address with the system's default handler.
        System.Diagnostics.Process.Start(hp & "/help.htm")
    End Sub
    Private Sub helpContents_Menu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpContentsToolStripMenuItem.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub helpSearch_Menu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpSearchToolStripMenuItem.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Find, "")
    End Sub
    Private Sub TechnicalHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TechnicalHelpToolStripMenuItem.Click
        System.Diagnostics.Process.Start(tech)
    End Sub

    Private Sub aboutMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' The current scale factor is passed so the dialog can size itself to match.
        Dim AboutDlg As New About(Application.ProductVersion, copyright, mail, hp, f)
        AboutDlg.ShowDialog(Me)
    End Sub

    Private Sub regisMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrationToolStripMenuItem.Click
        Dim RegisDlg As New Regis(f)
        RegisDlg.ShowDialog(Me)
    End Sub

    Private Sub CheckForNewVersion_MenuItem(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForNewVersionToolStripMenuItem.Click
        ' Appends the running product version as the page fragment.
        System.Diagnostics.Process.Start(hp & "/index.htm" & "#" & Application.ProductVersion)
    End Sub
End Class
