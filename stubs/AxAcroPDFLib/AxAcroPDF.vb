''' <summary>
''' Stand-in for the PDF reader's ActiveX control, which this machine cannot host. It renders no
''' PDF: it keeps the file, page, view, zoom, layout and scroll that the viewer's commands set and
''' paints them as text in its own area.
''' </summary>
Public Class AxAcroPDF
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    Public Property OcxState As AxHost.State
    Public ReadOnly Property src As String = String.Empty
    Public ReadOnly Property Page As Integer = 1
    Public ReadOnly Property View As String = String.Empty
    Public ReadOnly Property Zoom As Single = 100
    Public ReadOnly Property LayoutMode As String = "SinglePage"
    Public ReadOnly Property PageMode As String = String.Empty
    Public ReadOnly Property ScrollOffset As Single
    Public ReadOnly Property ShowScrollbars As Boolean = True
    Public ReadOnly Property ShowToolbar As Boolean = True

    Public Sub New()
        BackColor = Color.White
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub

    ''' <summary>
    ''' Opens the named file at its first page. A name that is empty or names no file opens
    ''' nothing.
    ''' </summary>
    Public Function LoadFile(ByVal fileName As String) As Boolean
        If String.IsNullOrEmpty(fileName) OrElse Not IO.File.Exists(fileName) Then Return False
        _src = fileName
        _Page = 1
        _ScrollOffset = 0
        Invalidate()
        Return True
    End Function

    Public Sub setCurrentPage(ByVal n As Integer)
        _Page = Math.Max(1, n)
        _ScrollOffset = 0
        Invalidate()
    End Sub

    Public Sub gotoNextPage()
        setCurrentPage(_Page + 1)
    End Sub

    Public Sub gotoPreviousPage()
        setCurrentPage(_Page - 1)
    End Sub

    Public Sub setView(ByVal mode As String)
        _View = mode
        _ScrollOffset = 0
        Invalidate()
    End Sub

    Public Sub setZoom(ByVal percent As Single)
        _Zoom = percent
        _View = String.Empty
        Invalidate()
    End Sub

    Public Sub setLayoutMode(ByVal mode As String)
        _LayoutMode = mode
        Invalidate()
    End Sub

    Public Sub setPageMode(ByVal mode As String)
        _PageMode = mode
    End Sub

    Public Sub setViewScroll(ByVal mode As String, ByVal offset As Single)
        _View = mode
        _ScrollOffset = offset
        Invalidate()
    End Sub

    Public Sub setShowScrollbars(ByVal show As Boolean)
        _ShowScrollbars = show
    End Sub

    Public Sub setShowToolbar(ByVal show As Boolean)
        _ShowToolbar = show
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim shown As String = "File: " & IO.Path.GetFileName(_src) & vbCrLf & "Page: " & _Page & vbCrLf
        If _View = String.Empty Then shown &= "Zoom: " & _Zoom & "%" Else shown &= "View: " & _View
        shown &= vbCrLf & "Layout: " & _LayoutMode & vbCrLf & "Scroll: " & _ScrollOffset
        e.Graphics.DrawString(shown, Font, Brushes.Black, 10, 10)
    End Sub
End Class
