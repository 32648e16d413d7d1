' Replacement for the Gios.Pdf table writer, which no package registry serves. It holds only the
' members that the Sheet List Editor and the Play List Editor call, and hands the PDF writing to
' PDFsharp 6.2.4. Areas are in points from the top left of the page.
Imports PdfSharp.Drawing

Public Enum BorderType
    CompleteGrid = 6
End Enum

Public Class PdfDocumentFormat
    Friend ReadOnly Width, Height As Double

    Private Sub New(ByVal width As Double, ByVal height As Double)
        Me.Width = width
        Me.Height = height
    End Sub

    Public Shared Function InCentimeters(ByVal width As Double, ByVal height As Double) As PdfDocumentFormat
        Return New PdfDocumentFormat(width * 72 / 2.54, height * 72 / 2.54)
    End Function
End Class

Public Class PdfDocument
    Friend ReadOnly Format As PdfDocumentFormat
    Friend ReadOnly Target As New PdfSharp.Pdf.PdfDocument

    Shared Sub New()
        ' Where the platform has no font of the asked name (Verdana on Linux), PDFsharp takes this one.
        If PdfSharp.Fonts.GlobalFontSettings.FallbackFontResolver Is Nothing Then
            PdfSharp.Fonts.GlobalFontSettings.FallbackFontResolver = New PdfSharp.Snippets.Font.FailsafeFontResolver()
        End If
    End Sub

    Public Sub New(ByVal format As PdfDocumentFormat)
        Me.Format = format
    End Sub

    Public Function NewTable(ByVal alignment As ContentAlignment, ByVal font As Font, ByVal color As Color, _
            ByVal rows As Integer, ByVal columns As Integer, ByVal cellPadding As Double) As PdfTable
        Return New PdfTable(alignment, font, color, rows, columns, cellPadding)
    End Function

    Public Function NewPage() As PdfPage
        Return New PdfPage(Me)
    End Function

    Public Sub SaveToFile(ByVal path As String)
        Target.Save(path)
    End Sub

    Friend Shared Function ToXFont(ByVal font As Font) As XFont
        Return New XFont(font.Name, font.SizeInPoints, If(font.Bold, XFontStyleEx.Bold, XFontStyleEx.Regular))
    End Function

    Friend Shared Function ToXColor(ByVal color As Color) As XColor
        Return XColor.FromArgb(color.ToArgb())
    End Function

    Friend Shared Function ToFormat(ByVal alignment As ContentAlignment) As XStringFormat
        Dim format As New XStringFormat
        If (alignment And (ContentAlignment.TopLeft Or ContentAlignment.MiddleLeft Or ContentAlignment.BottomLeft)) <> 0 Then
            format.Alignment = XStringAlignment.Near
        ElseIf (alignment And (ContentAlignment.TopCenter Or ContentAlignment.MiddleCenter Or ContentAlignment.BottomCenter)) <> 0 Then
            format.Alignment = XStringAlignment.Center
        Else
            format.Alignment = XStringAlignment.Far
        End If
        If alignment < ContentAlignment.MiddleLeft Then
            format.LineAlignment = XLineAlignment.Near
        ElseIf alignment < ContentAlignment.BottomLeft Then
            format.LineAlignment = XLineAlignment.Center
        Else
            format.LineAlignment = XLineAlignment.Far
        End If
        Return format
    End Function
End Class

Public Class PdfArea
    Friend ReadOnly Rect As XRect

    Public Sub New(ByVal document As PdfDocument, ByVal x As Double, ByVal y As Double, ByVal width As Double, ByVal height As Double)
        Rect = New XRect(x, y, width, height)
    End Sub
End Class

Public Class PdfTextArea
    Private ReadOnly font As Font
    Private ReadOnly color As Color
    Private ReadOnly area As PdfArea
    Private ReadOnly alignment As ContentAlignment
    Private ReadOnly text As String

    Public Sub New(ByVal font As Font, ByVal color As Color, ByVal area As PdfArea, ByVal alignment As ContentAlignment, ByVal text As String)
        Me.font = font
        Me.color = color
        Me.area = area
        Me.alignment = alignment
        Me.text = text
    End Sub

    ''' <summary>
    ''' A text wider than its area is drawn in a smaller font, so that it stays on one line.
    ''' </summary>
    Friend Sub Draw(ByVal gfx As XGraphics)
        Dim xfont As XFont = PdfDocument.ToXFont(font)
        Dim width As Double = gfx.MeasureString(text, xfont).Width
        If width > area.Rect.Width Then
            xfont = New XFont(font.Name, xfont.Size * area.Rect.Width / width, xfont.Style)
        End If
        gfx.DrawString(text, xfont, New XSolidBrush(PdfDocument.ToXColor(color)), area.Rect, PdfDocument.ToFormat(alignment))
    End Sub
End Class

Public Class PdfPage
    Private ReadOnly document As PdfDocument
    Private ReadOnly drawings As New List(Of Action(Of XGraphics))

    Friend Sub New(ByVal document As PdfDocument)
        Me.document = document
    End Sub

    Public Sub Add(ByVal tablePage As PdfTablePage)
        drawings.Add(AddressOf tablePage.Draw)
    End Sub

    Public Sub Add(ByVal textArea As PdfTextArea)
        drawings.Add(AddressOf textArea.Draw)
    End Sub

    Public Sub SaveToDocument()
        Dim page As PdfSharp.Pdf.PdfPage = document.Target.AddPage()
        page.Width = XUnit.FromPoint(document.Format.Width)
        page.Height = XUnit.FromPoint(document.Format.Height)
        Using gfx As XGraphics = XGraphics.FromPdfPage(page)
            For Each drawing As Action(Of XGraphics) In drawings
                drawing(gfx)
            Next
        End Using
    End Sub
End Class

''' <summary>
''' Colours and alignment of the headers row.
''' </summary>
Public Class PdfTableRow
    Friend ForeColor As Color = Color.Black
    Friend BackColor As Color = Color.White
    Friend Alignment As ContentAlignment = ContentAlignment.MiddleLeft

    Public Sub SetColors(ByVal foreColor As Color, ByVal backColor As Color)
        Me.ForeColor = foreColor
        Me.BackColor = backColor
    End Sub

    Public Sub SetContentAlignment(ByVal alignment As ContentAlignment)
        Me.Alignment = alignment
    End Sub
End Class

Public Class PdfColumn
    Friend Alignment As Nullable(Of ContentAlignment)

    Public Sub SetContentAlignment(ByVal alignment As ContentAlignment)
        Me.Alignment = alignment
    End Sub
End Class

Public Class PdfTable
    Friend ReadOnly Font As Font
    Friend ForeColor As Color
    Friend BackColor As Color = Color.White
    Friend AlternateBackColor As Color = Color.White
    Friend BorderColor As Color
    Friend BorderWidth As Double
    Friend Alignment As ContentAlignment
    Friend ReadOnly Padding As Double
    Friend ReadOnly RowHeight As Double
    Friend Headers() As String
    Friend Cells()() As String
    Friend Widths() As Integer
    Private nextRow, pagesCreated As Integer

    Public ReadOnly Property HeadersRow As New PdfTableRow
    Public ReadOnly Property Columns As PdfColumn()

    Friend Sub New(ByVal alignment As ContentAlignment, ByVal font As Font, ByVal color As Color, _
            ByVal rows As Integer, ByVal columns As Integer, ByVal cellPadding As Double)
        Me.Alignment = alignment
        Me.Font = font
        ForeColor = color
        Padding = cellPadding
        RowHeight = PdfDocument.ToXFont(font).GetHeight() + 2 * cellPadding
        ReDim Headers(columns - 1)
        ReDim Cells(rows - 1)
        For r As Integer = 0 To rows - 1
            ReDim Cells(r)(columns - 1)
        Next
        ReDim _Columns(columns - 1)
        ReDim Widths(columns - 1)
        For c As Integer = 0 To columns - 1
            _Columns(c) = New PdfColumn
            Widths(c) = 1
        Next
    End Sub

    Public Sub ImportDataTable(ByVal table As DataTable)
        For c As Integer = 0 To Headers.Length - 1
            Headers(c) = table.Columns(c).ColumnName
            For r As Integer = 0 To Cells.Length - 1
                Cells(r)(c) = table.Rows(r)(c).ToString
            Next
        Next
    End Sub

    Public Sub SetColors(ByVal foreColor As Color, ByVal backColor As Color, ByVal alternateBackColor As Color)
        Me.ForeColor = foreColor
        Me.BackColor = backColor
        Me.AlternateBackColor = alternateBackColor
    End Sub

    ''' <summary>
    ''' This stub ignores the border type and outlines every cell in full whenever the width is
    ''' above zero, whereas Gios.Pdf's SetBorders picks which lines to draw by that type.
    ''' </summary>
    Public Sub SetBorders(ByVal color As Color, ByVal width As Double, ByVal type As BorderType)
        BorderColor = color
        BorderWidth = width
    End Sub

    ''' <summary>
    ''' The widths are shares of the width of each table page's area.
    ''' </summary>
    Public Sub SetColumnsWidth(ByVal widths() As Integer)
        Me.Widths = widths
    End Sub

    Public Sub SetContentAlignment(ByVal alignment As ContentAlignment)
        Me.Alignment = alignment
    End Sub

    Public ReadOnly Property AllTablePagesCreated As Boolean
        Get
            Return pagesCreated > 0 AndAlso nextRow >= Cells.Length
        End Get
    End Property

    ''' <summary>
    ''' Takes the next rows that fit the area under the headers row, at least one.
    ''' </summary>
    Public Function CreateTablePage(ByVal area As PdfArea) As PdfTablePage
        Dim fits As Integer = Math.Max(1, CInt(Math.Floor(area.Rect.Height / RowHeight)) - 1)
        Dim count As Integer = Math.Min(fits, Cells.Length - nextRow)
        Dim page As New PdfTablePage(Me, area, nextRow, count)
        nextRow += count
        pagesCreated += 1
        Return page
    End Function
End Class

Public Class PdfTablePage
    Private ReadOnly table As PdfTable
    Private ReadOnly area As PdfArea
    Private ReadOnly firstRow, rowCount As Integer

    Friend Sub New(ByVal table As PdfTable, ByVal area As PdfArea, ByVal firstRow As Integer, ByVal rowCount As Integer)
        Me.table = table
        Me.area = area
        Me.firstRow = firstRow
        Me.rowCount = rowCount
    End Sub

    Friend Sub Draw(ByVal gfx As XGraphics)
        Dim font As XFont = PdfDocument.ToXFont(table.Font)
        Dim height As Double = table.RowHeight
        Dim share As Double = area.Rect.Width / table.Widths.Sum()
        Dim headers As PdfTableRow = table.HeadersRow
        DrawRow(gfx, font, table.Headers, area.Rect.Y, headers.ForeColor, headers.BackColor, headers.Alignment, share, True)
        For r As Integer = 0 To rowCount - 1
            Dim back As Color = If((firstRow + r) Mod 2 = 0, table.BackColor, table.AlternateBackColor)
            DrawRow(gfx, font, table.Cells(firstRow + r), area.Rect.Y + (r + 1) * height, table.ForeColor, back, table.Alignment, share, False)
        Next
    End Sub

    Private Sub DrawRow(ByVal gfx As XGraphics, ByVal font As XFont, ByVal texts() As String, ByVal y As Double, _
            ByVal fore As Color, ByVal back As Color, ByVal alignment As ContentAlignment, ByVal share As Double, ByVal isHeader As Boolean)
        Dim x As Double = area.Rect.X
        Dim pen As New XPen(PdfDocument.ToXColor(table.BorderColor), table.BorderWidth)
        Dim backBrush As New XSolidBrush(PdfDocument.ToXColor(back))
        Dim foreBrush As New XSolidBrush(PdfDocument.ToXColor(fore))
        For c As Integer = 0 To texts.Length - 1
            Dim cell As New XRect(x, y, table.Widths(c) * share, table.RowHeight)
            gfx.DrawRectangle(backBrush, cell)
            If table.BorderWidth > 0 Then gfx.DrawRectangle(pen, cell)
            Dim cellAlignment As ContentAlignment = alignment
            If Not isHeader AndAlso table.Columns(c).Alignment.HasValue Then cellAlignment = table.Columns(c).Alignment.Value
            Dim state As XGraphicsState = gfx.Save()
            gfx.IntersectClip(cell)
            Dim inner As New XRect(cell.X + table.Padding, cell.Y + table.Padding, cell.Width - 2 * table.Padding, cell.Height - 2 * table.Padding)
            gfx.DrawString(texts(c), font, foreBrush, inner, PdfDocument.ToFormat(cellAlignment))
            gfx.Restore(state)
            x += cell.Width
        Next
    End Sub
End Class
