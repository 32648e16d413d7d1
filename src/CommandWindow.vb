''' <summary>
''' Shows a fixed reference sheet of typed and single-key commands. When the form loads, it builds
''' ten text blocks by appending lines to string fields, and places each block in its matching
''' label. It then moves focus to Button1. Clicking Button1 disposes the form, which closes it. The
''' text is built only in the load handler, so changing the sheet means editing the strings there.
''' </summary>
Public Class CommandWindow

#Region "Commands"

    ''' <summary>
    ''' Each field holds the text for the label with the same number (command1_txt goes to Label1,
    ''' and so on); nothing outside the load handler reads these fields.
    ''' </summary>
    Dim command1_txt As String
    Dim command2_txt As String
    Dim command3_txt As String
    Dim command4_txt As String
    Dim command5_txt As String
    Dim command6_txt As String
    Dim command7_txt As String
    Dim command8_txt As String
    Dim command9_txt As String
    Dim command10_txt As String

#End Region

    Private Sub CommandWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The field is reset to an empty string before lines are appended, so each load starts
        ' with only the lines below.
        command1_txt = ""
        command1_txt += "Top Menus" & vbNewLine
        command1_txt += "---------------------------------" & vbNewLine
        command1_txt += "00     Play Lists on/off" & vbNewLine
        command1_txt += "01     Previous sheet" & vbNewLine
        command1_txt += "02     Next sheet" & vbNewLine
        command1_txt += "03     Song List on/off" & vbNewLine
        command1_txt += "04     File System" & vbNewLine
        command1_txt += "06     Play List Editor" & vbNewLine
        command1_txt += "07     Sheet List Editor" & vbNewLine
        command1_txt += "08     Commands" & vbNewLine
        ' The last line has no vbNewLine, so the label ends without a blank trailing line; the
        ' other blocks follow the same pattern.
        command1_txt += "09     Exit"
        Me.Label1.Text = command1_txt

        command2_txt = ""
        command2_txt += "Opening Sheets" & vbNewLine
        command2_txt += "---------------------------------" & vbNewLine
        command2_txt += "00xx      Play List xx" & vbNewLine
        command2_txt += "01          Prev. sheet" & vbNewLine
        command2_txt += "02          Next sheet" & vbNewLine
        command2_txt += "/xxx       Sheet xxx" & vbNewLine
        command2_txt += "/xxx/y   Sheet xxx" & vbNewLine
        command2_txt += "              at page y" & vbNewLine
        command2_txt += "y            Go to Page y"
        Me.Label2.Text = command2_txt

        command3_txt = ""
        command3_txt += "Navigate" & vbNewLine
        command3_txt += "---------------------------------" & vbNewLine
        command3_txt += "- -      Prev. Page" & vbNewLine
        command3_txt += "-        Page Up" & vbNewLine
        command3_txt += "+       Page Down" & vbNewLine
        command3_txt += "+ +    Next Page" & vbNewLine
        command3_txt += "- z     Scroll z up" & vbNewLine
        command3_txt += "+ z    Scroll z down" & vbNewLine
        command3_txt += "y       Go to Page y"
        Me.Label3.Text = command3_txt

        command4_txt = ""
        command4_txt += "Modify View" & vbNewLine
        command4_txt += "---------------------------------" & vbNewLine
        command4_txt += "* +    Fit Horizontally" & vbNewLine
        command4_txt += "* -     Fit Page" & vbNewLine
        command4_txt += "* y    Zoom to y %" & vbNewLine
        command4_txt += "2 +   2 Page View" & vbNewLine
        command4_txt += "2 -    Normal View" & vbNewLine
        ' The empty line sets the note about x, y and z apart from the view commands above it.
        command4_txt += vbNewLine
        command4_txt += "(x, y and z are Numbers)"
        Me.Label4.Text = command4_txt

        command5_txt = ""
        command5_txt += "PDF Documents" & vbNewLine
        command5_txt += "---------------------------------" & vbNewLine
        command5_txt += "/ *     Play Lists" & vbNewLine
        command5_txt += "/ +    Sheet List" & vbNewLine
        command5_txt += "/ -     Help File" & vbNewLine
        command5_txt += "/ /     Welcome"
        Me.Label5.Text = command5_txt

        ' This field is not reset first, so += appends to its current value; VB treats a Nothing
        ' string as empty in concatenation, so on the first load only this text results.
        command6_txt += "Type command and hit Enter key to execute command"
        Me.Label6.Text = command6_txt

        command7_txt += "F1 key equals 01 + Enter key; F2 key equals 02 + Enter key; etc. ... F10 key equals 00 + Enter key."
        Me.Label7.Text = command7_txt

        command8_txt += "Enter    Page Down"
        Me.Label8.Text = command8_txt

        command9_txt += "Backspace (norm. keybrd.)       Page Up" & vbNewLine
        command9_txt += "Decimal (numeric key pad)       Page Up"
        Me.Label9.Text = command9_txt

        command10_txt += "Single Key" & vbNewLine
        command10_txt += "Commands"
        Me.Label10.Text = command10_txt

        ' Focus goes to Button1, the only control here whose click closes the window.
        Me.Button1.Focus()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Dispose closes the form and releases it and its controls, so this instance cannot be
        ' shown again; a new CommandWindow is needed each time.
        Me.Dispose()

    End Sub


End Class
