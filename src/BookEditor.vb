' Edits the user's list of PDF sheet files through a data grid bound to an in-memory DataTable;
' the list is kept as star-separated lines in a data file under the application-data folder. Load
' restores the saved UI size level, then reads the play lists, then reads the sheet list. Adding,
' copying, editing and deleting rows change the table and set the changed flag. The exit path
' writes the table back and regenerates a printable PDF sheet list. Each play list is a line
' holding a name followed by star-separated sheet numbers, and the whole play-list file is
' rewritten whenever one changes.
Imports Gios.Pdf
Imports System.IO
Imports System.Reflection

Public Class BookEditor
    Dim hp As String = "http://www.musicsheets.example/yamaha/software/pdfviewer"
    Dim mail As String = "mailto:support@musicsheets.example"
    Dim copyright As String
    Dim tech As String = "http://www.musicsheets.example/yamaha/articles/software_4.htm"
    ''' <summary>
    ''' Holds the single table dt, which the grid is bound to via SetDataBinding.
    ''' </summary>
    Dim ds As DataSet
    Dim dt As DataTable
    ''' <summary>
    ''' The five column styles are created in BookEditor_Load before readData, because readData only
    ''' configures them and adds them to the table style.
    ''' </summary>
    Private aCol1 As DataGridTextBoxColumn
    Private aCol2 As DataGridTextBoxColumn
    Private aCol3 As DataGridTextBoxColumn
    Private aCol4 As DataGridTextBoxColumn
    Private aCol5 As DataGridTextBoxColumn
    Private aGridTableStyle As DataGridTableStyle = New DataGridTableStyle()
    ''' <summary>
    ''' Highest sheet number seen so far. readData raises it to the largest number in the file, and
    ''' each new or copied row takes count + 1.
    ''' </summary>
    Dim count As Integer = 1
    ''' <summary>
    ''' Set by any edit to the table or by a click on a grid column header. It drives the save
    ''' prompt in close_Button_exit_Menu and the close cancellation in BookEditor_Closing.
    ''' </summary>
    Dim changed As Boolean
    ''' <summary>
    ''' renumber is set whenever a stored number had to be padded to four digits, and it forces a
    ''' save on exit. updateList is set True only after the user chooses to save on exit.
    ''' </summary>
    Public updateList, renumber As Boolean
    Public fileshort As Boolean = True
    ''' <summary>
    ''' Copy of the grid contents built by createTable, used only as the source for the PDF sheet
    ''' list.
    ''' </summary>
    Dim dx As DataTable
    ''' <summary>
    ''' Collects PDF paths found by listfiles during a folder import, before runsingle adds them.
    ''' </summary>
    Dim fillist As ArrayList
    Private userFileFolder As String = _
        Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + _
        "\selverix"
    Private userBookPlace As String = userFileFolder + "\MBVsheets.dat"
    Private userBookFile As New FileInfo(userBookPlace)
    Private userListPlace As String = userFileFolder + "\MBVsheets.pdf"
    Private userListFile As New FileInfo(userListPlace)
    ''' <summary>
    ''' One entry per line of the play-list file, in the same order as the items of ComboBox1 and
    ''' ComboBox2, so a combo SelectedIndex indexes this list directly.
    ''' </summary>
    Private playlists As ArrayList
    Private listsFileName As String = userFileFolder + "\MBVplaylists.dat"
    Private listsFile As New FileInfo(listsFileName)
    Private userFileName As String
    Private userFile As FileInfo
    ''' <summary>
    ''' Current scale factor, step_f raised to the chosen size level (0 gives 1.0). Column widths
    ''' are multiplied by it.
    ''' </summary>
    Dim f As Single = 1.0F
    ''' <summary>
    ''' Ratio between neighbouring size levels, computed once at load from the screen and form
    ''' sizes.
    ''' </summary>
    Dim step_f As Single
    ''' <summary>
    ''' Form size captured at load, before any scaling. mainScale measures every target size against
    ''' it.
    ''' </summary>
    Dim me_width As Integer
    Dim me_height As Integer

    Private Sub BookEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim step_f_w As Single
        Dim step_f_h As Single
        Dim size As Integer

        me_width = Me.Width
        me_height = Me.Height
        ' Takes the fifth root of the free-space ratio in each direction, so five size steps
        ' together fill at most the working area. For example, 1920/800 = 2.4 gives about 1.191,
        ' and 1040/600 gives about 1.116; the smaller of the two, 1.116, is used.
        step_f_w = (Screen.PrimaryScreen.WorkingArea.Width / Me.Width) ^ 0.2
        step_f_h = (Screen.PrimaryScreen.WorkingArea.Height / Me.Height) ^ 0.2
        If step_f_w > step_f_h Then
            step_f = step_f_h
        Else
            step_f = step_f_w
        End If
        ' Caps the per-step factor at 1.148 whatever the screen size.
        If step_f > 1.148 Then
            step_f = 1.148
        End If

        ' Check if settings folder exists
        Dim dir_info As New DirectoryInfo(userFileFolder)
        If Not dir_info.Exists Then
            ' No - folder. Create a new one.
            dir_info.Create()
        End If

        userFileName = userFileFolder + "\MBV_UI.ini"
        userFile = New FileInfo(userFileName)
        ' The settings file holds the size level as an integer. If it has several lines, the last
        ' one read decides f. step_f must already be known here, because f = step_f ^ size.
        If userFile.Exists Then
            Dim readUser As New StreamReader(userFileName, True)
            While readUser.Peek <> -1
                size = CInt(readUser.ReadLine())
                f = step_f ^ size
            End While
            readUser.Close()
            ' Rescales the form to the restored level. The grid column widths are set later in
            ' readData from the same f.
            mainScale(f, size)
        End If

        Dim attributes() As Object = Assembly.GetExecutingAssembly().GetCustomAttributes _
            (GetType(AssemblyCopyrightAttribute), False)
        If attributes.Length = 0 Then
            copyright = "© Sheet Software"
        Else
            copyright = (CType(attributes(0), AssemblyCopyrightAttribute)).Copyright
        End If

        ' Find playlists and create list for Combo box
        ' playlists list
        playlists = New ArrayList
        If listsFile.Exists Then
            ' There exists a playlists.dat file
            Dim readfile As New StreamReader(listsFileName, True)
            Dim fileline As String
            While readfile.Peek <> -1
                fileline = readfile.ReadLine
                playlists.Add(fileline)
                ' Only the part before the first '*' (the play-list name) goes into the combo
                ' boxes. The full line, with its sheet numbers, stays in playlists.
                Dim sp() As String = fileline.Split(CChar("*"))
                ComboBox1.Items.Add(sp(0))
                ComboBox2.Items.Add(sp(0))
            End While
            readfile.Close()
        End If
        If playlists.Count > 0 Then
            ComboBox1.SelectedIndex = 0 ' Activate first one
            ComboBox2.SelectedIndex = 0 ' Activate first one
        End If

        aCol1 = New DataGridTextBoxColumn
        aCol2 = New DataGridTextBoxColumn
        aCol3 = New DataGridTextBoxColumn
        aCol4 = New DataGridTextBoxColumn
        aCol5 = New DataGridTextBoxColumn
        ' The full-path column starts hidden with width 0 and the short-name column visible.
        ' PathFile_Button_Click swaps the two by checking for this zero width.
        aCol2.Width = CInt(f * 0)
        aCol3.Width = CInt(f * 275)

        readData()
        Button2.Focus()
    End Sub


    ''' <summary>
    ''' Rebuilds the DataSet, table and grid styling from the book file and binds the grid to it.
    ''' The file is opened without an existence check, so it must already be present.
    ''' </summary>
    Private Sub readData()

        ds = New DataSet()

        'create the DataTable
        dt = New DataTable("Data")
        dt.Columns.Add("No.")
        dt.Columns.Add("File Name")
        dt.Columns.Add("Short Name")
        dt.Columns.Add("Page")
        dt.Columns.Add("User Notes")

        'add the table to the DataSet to make it in scope
        ds.Tables.Add(dt)

        'store the data from the file into the table
        Dim aRow As DataRow
        Dim reader As StreamReader = New StreamReader(userBookPlace)
        While (reader.Peek <> -1)
            aRow = dt.NewRow
            Dim line As String = reader.ReadLine
            ' Each line must split into exactly five '*'-separated fields, in the order written by
            ' save. Lines with any other count are skipped silently, so a '*' inside a value would
            ' cause that row to be dropped on the next load.
            Dim field() As String = line.Split(CChar("*"))
            If field.Length = 5 Then
                ' Alt efter version, bør have 5 fields
                Dim nextJ As String = field(0)
                ' Pads stored numbers to four digits and sets renumber, so the padded form is
                ' saved on exit. For example, "7" becomes "0007", "42" becomes "0042", and "150"
                ' (three characters) becomes "0150".
                If nextJ.Length < 3 Then
                    renumber = True
                    Dim myint As Integer = CInt(field(0))
                    If myint < 10 Then
                        nextJ = "000" + field(0)
                    ElseIf myint < 100 Then
                        nextJ = "00" + field(0)
                    End If
                End If
                If nextJ.Length = 3 Then
                    renumber = True
                    nextJ = "0" + nextJ
                End If
                aRow(0) = nextJ
                aRow(1) = field(1)
                aRow(2) = field(2)
                aRow(3) = field(3)
                aRow(4) = field(4)
                dt.Rows.Add(aRow)
                ' Uses the numeric value of the unpadded field, so count ends at the highest
                ' number in the file. For example, if the highest is 0150, the next added sheet
                ' gets 0151.
                If CInt(field(0)) > count Then
                    count = CInt(field(0))
                End If
            End If
        End While
        reader.Close()

        'clear the DataGridTableStyle
        aGridTableStyle = New DataGridTableStyle()

        'set the MappingName to the data table name
        aGridTableStyle.MappingName = "Data"

        With aCol1
            .MappingName = "No."
            .HeaderText = "No."
            .Width = CInt(f * 35)
        End With
        With aCol2
            .MappingName = "File Name"
            .HeaderText = "File Name"
        End With
        With aCol3
            .MappingName = "Short Name"
            .HeaderText = "Short Name"
        End With
        With aCol4
            .MappingName = "Page"
            .HeaderText = "Page"
            .Width = CInt(f * 50)
        End With
        With aCol5
            .MappingName = "User Notes"
            .HeaderText = "User Notes"
            .Width = CInt(f * 275)
        End With

        With aGridTableStyle.GridColumnStyles
            .Add(aCol1)
            .Add(aCol2)
            .Add(aCol3)
            .Add(aCol4)
            .Add(aCol5)
        End With

        ' add the style to the dataGrid
        DataGrid1.TableStyles.Clear()
        DataGrid1.TableStyles.Add(aGridTableStyle)

        ' Set the row header width
        DataGrid1.RowHeaderWidth = CInt(f * 35)

        DataGrid1.DataSource = ds.Tables(0)

        'set the DataBinding
        DataGrid1.SetDataBinding(ds, "Data")
        ' Avoid buttons become default
        Button2.TabIndex = 0

        Me.Update()
    End Sub

    Private Sub AddFile_Menu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddBookToolStripMenuItem.Click
        OpenFileDialog1.Title = "Add a File to the Book List"
        OpenFileDialog1.Filter = "PDF Documents (*.pdf)|*.pdf"
        OpenFileDialog1.Multiselect = True
        If (OpenFileDialog1.ShowDialog() = DialogResult.OK) Then
            Dim aFile As String
            ' Each selected file becomes a new row with the next number. AcceptChanges then
            ' commits all the added rows in one step.
            For Each aFile In OpenFileDialog1.FileNames
                runsingle(aFile)
            Next
            dt.AcceptChanges()
            DataGrid1.Refresh()
            Me.Update()

        End If

    End Sub


    Private Sub AddBooksFromFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddBooksFromFolderToolStripMenuItem.Click
        Dim result As DialogResult = FolderBrowserDialog1.ShowDialog()
        FolderBrowserDialog1.ShowNewFolderButton = False
        If result = DialogResult.OK AndAlso FolderBrowserDialog1.SelectedPath <> String.Empty Then
            fillist = New ArrayList
            If MessageBox.Show("Include PDF Files in Subfolders ?", "User prompt", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                listfiles(FolderBrowserDialog1.SelectedPath, True)
            Else
                listfiles(FolderBrowserDialog1.SelectedPath, False)
            End If
            ' This loop variable named count is local to the loop. The sheet counter is advanced
            ' separately inside runsingle.
            For count As Integer = 0 To fillist.Count - 1
                runsingle(CStr(fillist(count)))
            Next
            dt.AcceptChanges()
            DataGrid1.Refresh()
            Me.Update()
        End If
    End Sub

    ''' <summary>
    ''' Recursively appends every file with a .pdf extension (compared case-insensitively) to
    ''' fillist. Any exception, such as a folder that cannot be read, is swallowed. This ends the
    ''' scan of that folder and of the subfolders not yet visited, but keeps the files already
    ''' found.
    ''' </summary>
    Private Sub listfiles(ByVal sfolder As String, ByVal subdirs As Boolean)
        Dim fil As String
        Try
            For Each fil In Directory.GetFiles(sfolder)
                Dim f As FileInfo = New FileInfo(fil)
                If f.Extension.ToLower = ".pdf" Then
                    fillist.Add(fil)
                End If
            Next
            If subdirs Then
                Dim dirs() As String = Directory.GetDirectories(sfolder)
                For count As Integer = 0 To dirs.Length - 1
                    ' GetDirectories returns full paths.
                    listfiles(dirs(count), True)
                Next
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Appends one row for a PDF path with the next sheet number, page "1" and placeholder notes.
    ''' If the check box is ticked and a play list is chosen in ComboBox2, it also appends the new
    ''' number to that play list and rewrites the play-list file at once.
    ''' </summary>
    Private Sub runsingle(ByVal fname As String)
        count += 1
        Dim aString As String = String.Empty
        ' Produces three digits, and the check below pads to four. For example, 7 gives "007" then
        ' "0007", 150 gives "0150", and 1000 and above stay as is.
        Select Case count
            Case Is < 10
                aString = "00" + CStr(count)
            Case Is < 100
                aString = "0" + CStr(count)
            Case Is >= 100
                aString = CStr(count)
        End Select
        If aString.Length = 3 Then
            aString = "0" + aString
        End If
        Dim aRow As DataRow
        aRow = dt.NewRow()
        aRow(0) = aString
        aRow(1) = fname
        aRow(2) = Path.GetFileName(fname) ' Short file name exclusive folder names
        aRow(3) = "1"
        aRow(4) = "(No User Notes)"
        dt.Rows.Add(aRow)
        changed = True
        If CheckBox1.Checked AndAlso ComboBox2.SelectedIndex <> -1 Then
            ' Update current Play List
            playlists(ComboBox2.SelectedIndex) = playlists(ComboBox2.SelectedIndex).ToString + "*" + aString
            ' The play-list file is rewritten in full from playlists, one line per list, every
            ' time.
            Dim listWriter As New StreamWriter(listsFileName, False)
            For index As Integer = 0 To playlists.Count - 1
                listWriter.WriteLine(playlists(index).ToString)
            Next
            listWriter.Close()
        End If
    End Sub

    Private Sub close_Button_exit_Menu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click, Button2.Click
        ' Padded numbers from readData are saved, and the PDF list regenerated, without asking the
        ' user.
        If renumber Then
            save()
            createBookList(True)
        End If
        ' Yes saves and closes, No discards and closes, and Cancel leaves changed set and the form
        ' open.
        If changed Then
            Dim quest As DialogResult = MessageBox.Show("Changes not Saved. Save now?", _
                        "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If quest = Windows.Forms.DialogResult.Yes Then
                save()
                createBookList(True)
                updateList = True
                changed = False
                MyBase.Dispose()
            ElseIf quest = Windows.Forms.DialogResult.No Then
                changed = False
                MyBase.Dispose()
            End If
            Exit Sub
        End If
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Writes every table row back as five '*'-joined fields, overwriting the file. This is the
    ''' format readData parses.
    ''' </summary>
    Private Sub save()
        Dim listWriter As New StreamWriter(userBookPlace, False)
        For index As Integer = 0 To dt.Rows.Count - 1
            listWriter.WriteLine(dt.Rows(index).Item(0) & "*" & dt.Rows(index).Item(1) & "*" & dt.Rows(index).Item(2) & _
            "*" & dt.Rows(index).Item(3) & "*" & dt.Rows(index).Item(4))
        Next index
        listWriter.Close()
    End Sub

    Private Sub delete_Menu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteBookToolStripMenuItem.Click, Button6.Click
        Dim index As Integer
        Dim index2 As Integer
        Dim alist As ArrayList = New ArrayList
        ' Selected grid positions are turned into "No." values, and those values are matched
        ' against the table. The deletion therefore does not rely on grid order being the same as
        ' table order.
        For index = 0 To dt.Rows.Count - 1
            If DataGrid1.IsSelected(index) Then
                alist.Add(DataGrid1.Item(index, 0))
            End If
        Next index
        ' Walks backwards so that deleting a row, which can remove it from the collection at once
        ' if it was added since the last AcceptChanges, does not shift rows not yet visited.
        For index2 = dt.Rows.Count - 1 To 0 Step -1
            If alist.Contains(dt.Rows(index2).Item(0)) Then
                dt.Rows(index2).Delete()
                changed = True
            End If
        Next index2
        dt.AcceptChanges()
        DataGrid1.Refresh()
        Me.Update()
    End Sub

    Private Sub UpdateData_Button(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim done As Boolean
        Dim alist As String = String.Empty
        Dim index As Integer
        Dim index2 As Integer
        ' If several rows are selected, the last one in grid order is the row that gets edited.
        For index = 0 To dt.Rows.Count - 1
            If DataGrid1.IsSelected(index) Then
                alist = CStr(DataGrid1.Item(index, 0))
            End If
        Next index
        For index2 = dt.Rows.Count - 1 To 0 Step -1
            If dt.Rows(index2).Item(0) = alist Then
                dt.Rows(index2).Item(2) = TextBox2.Text
                Try
                    ' A page of 0 leaves the stored page unchanged. Text that CInt cannot convert,
                    ' including an empty box, shows an error and returns, and by then the short
                    ' name has already been written to the row.
                    If CInt(TextBox3.Text) <> 0 Then
                        dt.Rows(index2).Item(3) = TextBox3.Text
                    End If
                Catch e1 As Exception
                    MessageBox.Show("Not a valid page number. Please correct.", "Input Error")
                    TextBox3.Text = ""
                    Exit Sub
                End Try
                dt.Rows(index2).Item(4) = TextBox1.Text
                done = True
                dt.AcceptChanges()
                DataGrid1.Refresh()
                changed = True
            End If

        Next index2
        ' done stays False when nothing was selected or no row matched the selected number. In
        ' that case the text boxes are left as they are.
        If Not done Then
            MessageBox.Show("No Book selected", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
        Me.Update()
    End Sub

    ''' <summary>
    ''' Copies the grid contents, in grid order, into dx for the PDF. Backslashes are doubled first,
    ''' so the 65-character limit counts doubled slashes. A longer path keeps its first and last 28
    ''' characters around a 9-character marker, which gives exactly 65 characters.
    ''' </summary>
    Private Sub createTable()
        dx = New DataTable("Data")
        dx.Columns.Add("No.")
        dx.Columns.Add("File Name")
        dx.Columns.Add("Short Name")
        dx.Columns.Add("Page")
        dx.Columns.Add("User Notes")
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim y As DataRow = dx.NewRow
            y(0) = DataGrid1(i, 0)
            Dim path As String = DataGrid1(i, 1).Replace("\", "\\")
            If path.Length > 65 Then
                y(1) = path.Substring(0, 28) + "...   ..." + path.Substring(path.Length - 28)
            Else
                y(1) = path
            End If
            y(2) = DataGrid1(i, 2)
            y(3) = DataGrid1(i, 3)
            y(4) = DataGrid1(i, 4)
            dx.Rows.Add(y)
        Next i
    End Sub

    Private Sub createBookList(ByVal state As Boolean) ' state=true: user data folder
        ' The page is A4 in landscape orientation, 29.7 by 21 cm.
        Dim doc As New PdfDocument(PdfDocumentFormat.InCentimeters(29.7, 21.0))
        Dim font As New Font("Verdana", 10)
        Dim clr As Color = Color.Black
        createTable()
        'Create the table with starting location at top-left.
        Dim tbl As PdfTable = doc.NewTable(ContentAlignment.TopLeft, font, clr, dx.Rows.Count, dx.Columns.Count, 2)
        tbl.ImportDataTable(dx)

        ' title the headlines
        tbl.HeadersRow.SetColors(Color.White, Color.Navy)

        'Align all content to the left-center.
        tbl.HeadersRow.SetContentAlignment(ContentAlignment.MiddleLeft)
        tbl.SetColors(Color.Black, Color.White, Color.Gainsboro)
        tbl.SetBorders(Color.Black, 1, BorderType.CompleteGrid)
        tbl.SetColumnsWidth(New Integer() {30, 300, 200, 50, 200})
        tbl.SetContentAlignment(ContentAlignment.MiddleLeft)
        tbl.Columns(1).SetContentAlignment(ContentAlignment.MiddleLeft)
        'Create the pages till all the table data is consumed.
        While Not tbl.AllTablePagesCreated
            'Create a page and add it to the document.
            Dim newPage As PdfPage = doc.NewPage()
            'Attach to PDF page a table page from the next rows to print.
            Dim tblPage As PdfTablePage = tbl.CreateTablePage(New PdfArea(doc, 40, 90, 770, 500))
            'Create a bold text area to be added above the table.
            Dim txtArea As New PdfTextArea(New Font("Verdana", 20, System.Drawing.FontStyle.Bold), Color.Red, _
            New PdfArea(doc, 40, 20, 770, 20), ContentAlignment.MiddleCenter, "Sheet List")
            'Create a text area to be added above the table.
            Dim txtArea2 As New PdfTextArea(New Font("Verdana", 14, System.Drawing.FontStyle.Bold), Color.Black, _
               New PdfArea(doc, 40, 45, 770, 20), ContentAlignment.MiddleCenter, "To load e.g. Sheet no. 0002: Type '/0002' (without quotes) and hit the Enter key. The sheet will open at the 'Page' value.")
            'Create a text area to be added above the table.
            Dim txtArea3 As New PdfTextArea(New Font("Verdana", 14, System.Drawing.FontStyle.Bold), Color.Black, _
               New PdfArea(doc, 40, 65, 770, 20), ContentAlignment.MiddleCenter, "To load e.g. Sheet no. 0002 and open it at page 8: Type '/0002/8' (without quotes) and hit the Enter key.")
            'Add the table page to the PDF page.
            'Add the text area to the PDF page.
            newPage.Add(tblPage)
            newPage.Add(txtArea)
            newPage.Add(txtArea2)
            newPage.Add(txtArea3)
            'Save the configured PDF page into the document.
            newPage.SaveToDocument()
        End While
        'save the document to the disk
        If state Then
            doc.SaveToFile(userListPlace)
        Else
            SaveFileDialog1.FileName = "NewBookList.pdf"
            If (SaveFileDialog1.ShowDialog() = DialogResult.OK) Then
                doc.SaveToFile(SaveFileDialog1.FileName)
            Else
                MessageBox.Show("Save operation cancelled", "Error")
            End If
        End If
    End Sub

    Private Sub BookEditor_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If changed Then
            close_Button_exit_Menu(Nothing, Nothing)
            ' The close goes ahead only if the prompt cleared changed, through Yes or No. Cancel
            ' keeps changed True and so cancels the close.
            e.Cancel = changed
        End If
    End Sub

    ''' <summary>
    ''' Fills the edit boxes from the last selected row, found by its "No." value. This is the same
    ''' lookup UpdateData_Button uses when it writes the values back.
    ''' </summary>
    Private Sub DataGrid1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.Click
        Dim aval As String = String.Empty
        Dim index As Integer
        Dim index2 As Integer
        For index = 0 To dt.Rows.Count - 1
            If DataGrid1.IsSelected(index) Then
                aval = CStr(DataGrid1(index, 0))
            End If
        Next index
        For index2 = dt.Rows.Count - 1 To 0 Step -1
            If dt.Rows(index2).Item(0) = aval Then
                TextBox2.Text = CStr(dt.Rows(index2).Item(2))
                TextBox3.Text = CStr(dt.Rows(index2).Item(3))
                TextBox1.Text = CStr(dt.Rows(index2).Item(4))
            End If
        Next index2
        Me.Update()
    End Sub

    Private Sub PathFile_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If aCol2.Width = 0 Then
            'Show path file name
            aCol2.Width = CInt(f * 275)
            aCol3.Width = 0
            TextBox2.Visible = False
            Label1.Visible = True
        Else
            'Show short file name
            aCol2.Width = 0
            aCol3.Width = CInt(f * 275)
            TextBox2.Visible = True
            Label1.Visible = False
        End If
    End Sub

    Private Sub DataGrid1_Click2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.Click, DataGrid1.DoubleClick
        Dim pt As Point = DataGrid1.PointToClient(Cursor.Position)
        ' A click on a column header, which can re-sort the grid, marks the list as changed. Both
        ' createTable and the selection lookups read the grid in its displayed order.
        If DataGrid1.HitTest(pt).Type = DataGrid.HitTestType.ColumnHeader Then changed = True
    End Sub

    Private Sub SaveCurrentViewAsPdffileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCurrentViewAsPdffileToolStripMenuItem.Click
        createBookList(False)
    End Sub

    Private Sub addSelectedToPlayList_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ComboBox1.SelectedIndex <> -1 Then
            Dim index As Integer
            Dim bString As String = String.Empty
            For index = 0 To dt.Rows.Count - 1
                If DataGrid1.IsSelected(index) Then
                    ' Builds "*0003*0007"-style text from the selected sheet numbers and appends
                    ' it to the chosen play-list line.
                    bString = bString & "*" & DataGrid1(index, 0)
                End If
            Next index
            playlists(ComboBox1.SelectedIndex) &= bString
        Else
            MessageBox.Show("Select Sheet(s) and/or Play List", "Input Error")
        End If
        ' The play-list file is rewritten even when no play list was chosen, in which case its
        ' contents are unchanged.
        Dim listWriter As New StreamWriter(listsFileName, False)
        For index2 As Integer = 0 To playlists.Count - 1
            listWriter.WriteLine(playlists(index2))
        Next
        listWriter.Close()
    End Sub

    Private Sub copySelected_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' 1. Make a list of all selected Items
        Dim index As Integer
        Dim alist As New ArrayList
        For index = 0 To dt.Rows.Count - 1
            If DataGrid1.IsSelected(index) Then
                ' Each selected row is flattened to '*'-joined text and split again below. Only
                ' the number changes: the copies get fresh numbers after count, and the other four
                ' fields are kept.
                alist.Add(DataGrid1(index, 0) & "*" & DataGrid1(index, 1) & "*" & _
                    DataGrid1(index, 2) & "*" & DataGrid1(index, 3) & "*" & DataGrid1(index, 4))
            End If
        Next index
        ' 2. Add them to the booklist with new index numbers
        Dim index2 As Integer
        For index2 = 0 To alist.Count - 1
            count += 1
            Dim aString As String = String.Empty
            Select Case count
                Case Is < 10
                    aString = "00" + CStr(count)
                Case Is < 100
                    aString = "0" + CStr(count)
                Case Is >= 100
                    aString = CStr(count)
            End Select
            If aString.Length = 3 Then
                aString = "0" + aString
            End If
            Dim y() As String = alist(index2).split("*")
            Dim aRow As DataRow
            aRow = dt.NewRow()
            aRow(0) = aString
            aRow(1) = y(1)
            aRow(2) = y(2)
            aRow(3) = y(3)
            aRow(4) = y(4)
            dt.Rows.Add(aRow)
        Next index2
        DataGrid1.Refresh()
        Me.Update()
        changed = True
    End Sub

    ''' <summary>
    ''' Each size item sets f to step_f raised to its level (0 to 5) and passes that level on, so it
    ''' is saved. With step_f = 1.116, Larger gives about 1.245.
    ''' </summary>
    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click
        f = 1
        mainScale(f, 0)
    End Sub

    Private Sub LargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargeToolStripMenuItem.Click
        f = 1 * step_f
        mainScale(f, 1)
    End Sub

    Private Sub LargerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargerToolStripMenuItem.Click
        f = 1 * step_f * step_f
        mainScale(f, 2)
    End Sub

    Private Sub LargestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargestToolStripMenuItem.Click
        f = 1 * step_f * step_f * step_f
        mainScale(f, 3)
    End Sub

    Private Sub EvenLargerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvenLargerToolStripMenuItem.Click
        f = 1 * step_f * step_f * step_f * step_f
        mainScale(f, 4)
    End Sub

    Private Sub SuperLargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuperLargeToolStripMenuItem.Click
        f = 1 * step_f * step_f * step_f * step_f * step_f
        mainScale(f, 5)
    End Sub
    ''' <summary>
    ''' Saves the level to the settings file, then scales the form from its current size to f times
    ''' its load-time size. For example, with a load width of 800 and a current width of 918,
    ''' choosing Normal gives g = 800/918 ≈ 0.871.
    ''' </summary>
    Private Sub mainScale(ByVal f As Single, ByVal sze As Integer)
        Dim writeUser As New StreamWriter(userFileName, False)
        writeUser.Write(sze)
        writeUser.Close()
        Dim g As Single = f * me_width / Me.Width
        Dim FGrowthFactor As New SizeF()
        FGrowthFactor.Width = g
        FGrowthFactor.Height = g
        Me.Scale(FGrowthFactor)
        ' Fonts and grid widths are multiplied by the same relative factor g, not by f, because
        ' they already carry the previous scaling.
        ScaleUI(g)
    End Sub

    Private Sub ScaleUI(ByVal f As Single)
        For Each ctl As Control In Me.Controls
            Dim fname As String = ctl.Font.Name
            Dim fsize As Single = ctl.Font.Size
            If ctl.Font.Bold Then
                ctl.Font = New Font(fname, f * fsize, FontStyle.Bold)
            Else
                ctl.Font = New Font(fname, f * fsize)
            End If
        Next

        If Not aGridTableStyle Is Nothing Then
            aGridTableStyle.RowHeaderWidth = CInt(f * aGridTableStyle.RowHeaderWidth)
            For Each gtc As DataGridTextBoxColumn In aGridTableStyle.GridColumnStyles
                gtc.Width = CInt(f * gtc.Width)
            Next
            DataGrid1.Refresh()
        End If
        ' Re-centres the resized form in the primary screen's working area.
        Me.Left = CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
        Me.Top = CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Refresh()
    End Sub

    Private Sub TechnicalHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TechnicalHelpToolStripMenuItem.Click
        ' Opens the help web page with the system's default handler for the address.
        System.Diagnostics.Process.Start(tech)
    End Sub

    Private Sub onlineHelpMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineHelpToolStripMenuItem.Click
        System.Diagnostics.Process.Start(hp + "/help.htm")
    End Sub

    Private Sub helpContents_Menu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpContentsToolStripMenuItem.Click
        Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace)
    End Sub

    Private Sub helpSearch_Menu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpSearchToolStripMenuItem.Click
        Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.Find, "")
    End Sub

    Private Sub aboutMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' The About and registration dialogs both receive the current scale factor f.
        Dim box As New About(Application.ProductVersion, copyright, mail, hp, f)
        box.ShowDialog(Me)
    End Sub

    Private Sub regisMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrationToolStripMenuItem.Click
        Dim regisb As New Regis(f)
        regisb.ShowDialog(Me)
    End Sub

    Private Sub CheckForNewVersion_MenuItem(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForNewVersionToolStripMenuItem.Click
        Diagnostics.Process.Start(hp + "/index.htm#" + Application.ProductVersion)
    End Sub

    Private Sub PlayListAdd_Button(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If TextBox4.Text = "" Then
            MessageBox.Show("No name for Play List defined. Try again", "Input Error")
            Exit Sub
        End If
        ' Rejects a name that matches the name part of any existing list, which keeps names
        ' unique. The new list is added to playlists and to both combo boxes together, so their
        ' indexes stay aligned.
        For Each aline As String In playlists
            Dim sp() As String = aline.Split(CChar("*"))
            If sp(0) = TextBox4.Text Then
                MessageBox.Show("Name not unique. Try again.", "Input Error")
                Exit Sub
            End If
        Next
        playlists.Add(TextBox4.Text)
        ComboBox1.Items.Add(TextBox4.Text)
        ComboBox2.Items.Add(TextBox4.Text)
        TextBox4.Text = ""
        Dim listWriter As New StreamWriter(listsFileName, False)
        For index2 As Integer = 0 To playlists.Count - 1
            listWriter.WriteLine(playlists(index2).ToString)
        Next
        listWriter.Close()
    End Sub

End Class
