' Shows one of three views in a ten-column grid: the sheets of one play list, the titles of all
' play lists read from a file in the user's application-data folder, or every sheet held in
' AcrobatPDFWin.ht sorted by title. Each cell's number is its row times ten plus its column. The
' user types that number with digit keys or gets it by clicking a cell, and runCommand reads it
' according to mode. Choosing a play list rebuilds the grid in place, while choosing a sheet puts
' its key in command and closes the form. FormClosing then passes any newly chosen play list
' number to AcrobatPDFWin.playlist_player and highlights the matching controls of
' AcrobatPDFWin.Panel1.
Imports System.Collections
Imports System.Windows.Forms
Imports System.Data
Imports System.Drawing
Imports System.IO

Public Class FullLists

    Private userFileFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\selverix"

    Private playlists As ArrayList
    Private total As ArrayList
    ''' <summary>
    ''' Each line of this file is one play list: its title, then sheet keys, all separated by "*".
    ''' </summary>
    Private listsFileName As String = userFileFolder & "\MBVplaylists.dat"
    Private playlistFile As FileInfo

    Private ds As DataSet
    Private dt As DataTable

    ''' <summary>
    ''' Index of the page now scrolled to; a page is perPage grid rows.
    ''' </summary>
    Private pos As Integer
    Private perPage As Integer
    ''' <summary>
    ''' 1 is the total list, 2 the play lists and 3 the sheets of play list pl_no; runCommand uses
    ''' it to read command. It stays 0 until Load sets it to 3, and while it is 0 digit keys are
    ''' ignored.
    ''' </summary>
    Private mode As Integer

    Private pl_no As Integer
    ''' <summary>
    ''' Count of filled grid rows, which runCommand uses to decide whether another page exists.
    ''' </summary>
    Private rows As Integer

    ''' <summary>
    ''' Collects the typed digits. Once a sheet is picked, it holds that sheet's key, which
    ''' FormClosing reads.
    ''' </summary>
    Public command As String = String.Empty
    Private errortext As String = "Invalid value. Try again."

    Private changedPL As Boolean
    ''' <summary>
    ''' Play list number chosen in mode 2, handed on when the form closes.
    ''' </summary>
    Private command2 As String

    Private Sub FullLists_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If changedPL Then
            ' Pads a single digit to two characters, e.g. "7" becomes "07".
            If command2.Length = 1 Then command2 = "0" & command2
            AcrobatPDFWin.playlist_player(command2)
        End If

        ' The first three controls of Panel1 are left as they are. Once a sheet is chosen, each
        ' other control whose text starts with command is highlighted and scrolled into view, and
        ' the rest are turned white.
        If command = String.Empty Then Exit Sub
        For i As Integer = 3 To AcrobatPDFWin.Panel1.Controls.Count - 1
            If AcrobatPDFWin.Panel1.Controls(i).Text.StartsWith(command) Then
                AcrobatPDFWin.Panel1.Controls(i).BackColor = Color.LightGreen
                AcrobatPDFWin.Panel1.ScrollControlIntoView(AcrobatPDFWin.Panel1.Controls(i))
            Else
                AcrobatPDFWin.Panel1.Controls(i).BackColor = Color.White
            End If
        Next
    End Sub

    Private Sub FullLists_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Sizes the form and grid to nearly fill the primary screen.
        Me.Width = Screen.PrimaryScreen.Bounds.Width - 10
        Me.Height = Screen.PrimaryScreen.Bounds.Height - 50
        Me.Location = New System.Drawing.Point(5, 25)
        DataGridView1.Width = Me.Width - 6
        DataGridView1.Height = Me.Height - 50
        DataGridView1.Location = New System.Drawing.Point(0, 26)

        playlistFile = New FileInfo(listsFileName)
        playlists = New ArrayList
        ' Reads one play list per line; when the file is absent, the list stays empty.
        If playlistFile.Exists Then
            Dim listin As New StreamReader(listsFileName)
            While listin.Peek <> -1
                playlists.Add(listin.ReadLine)
            End While
            listin.Close()
        End If

        Label1.Text = "Selection: Row# and Column# and Enter (e.g. '39' = row 3 and col. 9) - or: Click the Sheet List Title in the grid below."
        Label2.Location = New System.Drawing.Point(Me.Width - 190, 2)
        ' Rows that fit at about 22 px each. Assigning the Double quotient to an Integer rounds
        ' it: a height of 700 gives 680 / 22 = 30.9, which becomes 31.
        perPage = (DataGridView1.Height - 20) / 22
        createSheetListGrid(AcrobatPDFWin.selectedPL)
        pl_no = AcrobatPDFWin.selectedPL
        mode = 3
    End Sub

    ''' <summary>
    ''' Column "-" holds the row number and columns "0" to "9" hold the cells, so a header digit is
    ''' the last digit of the cell's number.
    ''' </summary>
    Public Sub createTable()
        ds = New DataSet
        dt = New DataTable("Data")
        dt.Columns.Add("-")
        dt.Columns.Add("0")
        dt.Columns.Add("1")
        dt.Columns.Add("2")
        dt.Columns.Add("3")
        dt.Columns.Add("4")
        dt.Columns.Add("5")
        dt.Columns.Add("6")
        dt.Columns.Add("7")
        dt.Columns.Add("8")
        dt.Columns.Add("9")
    End Sub

    Public Sub createPlayListGrid()

        Me.Text = "All Play Lists"
        createTable()

        ' Rounds up to whole rows, e.g. 23 lists give 2, then 3. Although the loop runs to rows,
        ' the Exit For after each added row stops it on the row that reaches the end. For 23
        ' lists, row 2 stops at b = 3 and three rows are added. With no lists, one empty row is
        ' added.
        rows = playlists.Count \ 10
        If playlists.Count Mod 10 <> 0 Then rows += 1
        For a As Integer = 0 To rows
            Dim dr As DataRow = dt.NewRow
            dr(0) = a
            Dim b As Integer
            For b = 0 To 9
                If a * 10 + b >= playlists.Count Then Exit For
                ' Only the title, the text before the first "*", is shown.
                Dim s() As String = playlists.Item(a * 10 + b).split("*")
                dr(b + 1) = s(0)
            Next
            dt.Rows.Add(dr)
            If a * 10 + b >= playlists.Count Then Exit For
        Next

        ds.Tables.Add(dt)

        createGrid()

    End Sub

    Public Sub createSheetListGrid(ByVal no As Integer)

        createTable()

        ' arr(0) is the title and arr(1) onwards are sheet keys, so cell n maps to arr(n + 1),
        ' hence the + 1 in the checks below.
        Dim arr() As String = playlists.Item(no).ToString.Split("*")
        Me.Text = "All Files is Play List #" & no & " - " & arr(0)
        ' The title is not counted: a title with 12 keys gives 13 parts, so rows is 1 and then 2.
        rows = (arr.Length - 1) \ 10
        If (arr.Length - 1) Mod 10 <> 0 Then rows += 1
        For a As Integer = 0 To rows
            Dim dr As DataRow = dt.NewRow
            dr(0) = a
            Dim b As Integer
            For b = 0 To 9
                If a * 10 + b + 1 >= arr.Length Then Exit For
                ' The grid shows the second "|" field of the entry's value. A key with no entry,
                ' or a value without a second field, throws here, and the cell then shows
                ' "(null)".
                Try
                    Dim arr2() As String = CStr(AcrobatPDFWin.ht.Item(arr(a * 10 + b + 1))).Split("|")
                    dr(b + 1) = arr2(1)
                Catch
                    dr(b + 1) = "(null)"
                End Try
            Next
            dt.Rows.Add(dr)
            If a * 10 + b + 1 >= arr.Length Then Exit For
        Next

        ds.Tables.Add(dt)

        createGrid()

    End Sub

    Public Sub createTotalListGrid()

        Me.Text = "All Files in the Sheet List"

        createTable()

        ' Rows are counted from every entry, although total may hold fewer. The Exit For below
        ' still stops at the last item.
        rows = AcrobatPDFWin.ht.Count \ 10
        If AcrobatPDFWin.ht.Count Mod 10 <> 0 Then rows += 1

        total = New ArrayList
        Dim i As Integer
        For Each de As DictionaryEntry In AcrobatPDFWin.ht
            Dim arr() As String = de.Value.ToString.Split("|")
            ' Only values with more than three "|" fields are listed. Each is stored as
            ' "title|key", so Sort orders by title and the key can still be recovered from the
            ' item.
            If arr.Length > 3 Then
                ' Since i equals the current count, Insert appends.
                total.Insert(i, (arr(1) & "|" & de.Key.ToString))
                i += 1
            End If
        Next
        total.Sort()

        For a As Integer = 0 To rows
            Dim dr As DataRow = dt.NewRow
            dr(0) = a
            Dim b As Integer
            For b = 0 To 9
                If a * 10 + b >= total.Count Then Exit For
                Dim arr() As String = total.Item(a * 10 + b).ToString.Split("|")
                dr(b + 1) = arr(0)
            Next
            dt.Rows.Add(dr)
            If a * 10 + b >= total.Count Then Exit For
        Next

        ds.Tables.Add(dt)

        createGrid()

    End Sub

    Public Sub createGrid()

        Dim MyBindingSource As New BindingSource
        ' The source is filled before it is bound, so that the columns exist under Mono too.
        MyBindingSource.DataSource = ds.Tables(0)
        DataGridView1.DataSource = MyBindingSource
        ' A new grid shows its first page.
        pos = 0

        ' The row-number column is 25 px wide, and the ten cell columns share the rest of the
        ' width less 60 px.
        DataGridView1.Columns(0).Width = 25
        For i As Integer = 1 To 10
            DataGridView1.Columns(i).Width = (DataGridView1.Width - 60) \ 10
        Next
        Dim myBackColorStyle As New DataGridViewCellStyle
        myBackColorStyle.BackColor = Color.LightBlue
        DataGridView1.AlternatingRowsDefaultCellStyle = myBackColorStyle
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Label2.Text = String.Empty
        ' Stops the key from also reaching the grid as typed input.
        e.SuppressKeyPress = True

        If e.KeyCode = Keys.Multiply Then
            createTotalListGrid()
            mode = 1
            Exit Sub

        ElseIf e.KeyCode = Keys.Divide Then
            createPlayListGrid()
            mode = 2
            Exit Sub

        ElseIf e.KeyCode = Keys.Add Then
            createSheetListGrid(pl_no)
            mode = 3
            Exit Sub

        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            runCommand()
            Exit Sub

        ElseIf e.KeyCode = Keys.Subtract Then
            If pos >= 1 Then
                ' Scrolls back one page, e.g. from pos 2 with perPage 31 to first row 31.
                DataGridView1.FirstDisplayedScrollingRowIndex = (pos - 1) * perPage
                pos -= 1
            End If
            Exit Sub

        ElseIf e.KeyCode = Keys.Decimal Then
            Me.Close()
            Exit Sub

        Else
            If mode > 0 Then
                ' Appends the digit, so pressing "3" then "9" builds "39".
                If getSign(e.KeyCode) <> "-1" Then command &= getSign(e.KeyCode)
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Buttons 1 to 6 do the same as the Multiply, Divide, Add, Enter, Subtract and Decimal keys.
    ''' </summary>
    Private Sub Multiply_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Label2.Text = String.Empty
        createTotalListGrid()
        mode = 1
    End Sub

    Private Sub Divide_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Label2.Text = String.Empty
        createPlayListGrid()
        mode = 2
    End Sub

    Private Sub Add_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        Label2.Text = String.Empty
        createSheetListGrid(pl_no)
        mode = 3
    End Sub

    Private Sub Enter_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        Label2.Text = String.Empty
        runCommand()
    End Sub

    Private Sub Minus_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        Label2.Text = String.Empty
        If pos >= 1 Then
            DataGridView1.FirstDisplayedScrollingRowIndex = (pos - 1) * perPage
            pos -= 1
        End If
    End Sub

    Private Sub Decimal_Button(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        Label2.Text = String.Empty
        Me.Close()
    End Sub

    Private Sub klik(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DataGridView1.MouseClick
        ' The hit test uses the current cursor position converted to grid coordinates.
        Dim point As Point = DataGridView1.PointToClient(Control.MousePosition)
        Dim info As DataGridView.HitTestInfo = DataGridView1.HitTest(point.X, point.Y)
        ' Column 0 is the row number, so only a filled cell in columns 1 to 10 counts.
        If info.RowIndex >= 0 AndAlso info.ColumnIndex >= 1 AndAlso DataGridView1.Rows(info.RowIndex).Cells(info.ColumnIndex).Value.ToString <> "" Then
            ' Row 3 in the column headed "9" (index 10) gives 3 * 10 + 10 - 1 = 39.
            command = info.RowIndex * 10 + info.ColumnIndex - 1 & ""
            runCommand()
        End If
    End Sub


    Private Sub runCommand()

        If command <> String.Empty Then

            If mode = 1 Then
                Try
                    ' The string command is converted to an index here. A value that is not
                    ' numeric or is out of range throws, and the input is then cleared and the
                    ' error shown.
                    Dim arr() As String = total.Item(command).split("|")
                    command = arr(1)
                    Me.Close()
                Catch ex As Exception
                    command = String.Empty
                    Label2.Text = errortext
                End Try

            ElseIf mode = 2 Then
                Try
                    ' A bad number throws here, before pl_no, mode and the other fields change, so
                    ' the current state is kept.
                    createSheetListGrid(command)
                    pl_no = command
                    mode = 3
                    command2 = command
                    changedPL = True
                    AcrobatPDFWin.selectedPL = command
                    command = String.Empty

                Catch ex As Exception
                    command = String.Empty
                    Label2.Text = errortext
                End Try

            ElseIf mode = 3 Then
                Dim arr() As String = playlists.Item(pl_no).ToString.Split("*")
                Try
                    ' Cell n is the key at arr(n + 1), past the title.
                    command = arr(CInt(command) + 1)
                    Me.Close()
                Catch ex As Exception
                    command = String.Empty
                    Label2.Text = errortext
                End Try
            End If

        ElseIf pos >= 0 And rows > (pos + 1) * perPage Then
            DataGridView1.FirstDisplayedScrollingRowIndex = (pos + 1) * perPage
            pos += 1
        End If
    End Sub

    ''' <summary>
    ''' Maps key codes NumPad0 to NumPad9 (keypad) and D0 to D9 (top row) to "0" to "9". Any other
    ''' key gives "-1".
    ''' </summary>
    Private Function getSign(ByVal sign As Integer) As String
        ' The caller compares the result with "-1", and the Integer -1 returned below converts to
        ' that string.
        If sign >= Keys.NumPad0 And sign <= Keys.NumPad9 Then
            Return (sign - Keys.NumPad0).ToString
        ElseIf sign >= Keys.D0 And sign <= Keys.D9 Then
            Return (sign - Keys.D0).ToString
        Else : Return -1
        End If
    End Function

End Class
