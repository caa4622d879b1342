''' <summary>
''' Defines a drawing surface that callers set up through write-only state (font, pen width and
''' style, fill style and colour, current position) and then draw on with text, rectangles, lines,
''' circles and page breaks, measuring text as they go. Because it inherits IDisposable, each
''' implementation can hold resources that Dispose releases.
''' </summary>
Public Interface IPrint
    Inherits IDisposable

    WriteOnly Property FillStyle As Short
    WriteOnly Property Top As Integer
    WriteOnly Property Left As Integer
    WriteOnly Property FontSize As Double
    WriteOnly Property FontName As String
    WriteOnly Property FontBold As Boolean
    WriteOnly Property FontItalic As Boolean
    WriteOnly Property CurrentX As Integer
    WriteOnly Property CurrentY As Integer
    WriteOnly Property DrawWidth As Integer
    WriteOnly Property DrawStyle As Integer
    WriteOnly Property FillColor As Long
    ''' <summary>
    ''' ScaleWidth is the only property that can be read, so callers cannot read back any value they
    ''' have set.
    ''' </summary>
    ReadOnly Property ScaleWidth As Integer

    Sub Print(ByVal str As String)
    ''' <summary>
    ''' B is typed Object, so the compiler accepts any value for it.
    ''' </summary>
    Sub Rectangle(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal iColor As Long, ByVal B As Object)
    Sub Rectangle(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal B As Object)
    Sub Rectangle2(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal iColor As Long, ByVal B As Object)
    Sub Rectangle2(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal B As Object)
    Sub Line(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal iColor As Long)
    Sub Line(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
    Sub Line2(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal iColor As Long)
    Sub Line2(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
    ''' <summary>
    ''' This overload takes only an end point and a colour, with no start point.
    ''' </summary>
    Sub Line2(ByVal xTo As Single, ByVal yTo As Single, ByVal iColor As Long)
    Sub Circle(ByVal x As Single, ByVal y As Single, ByVal size As Single, ByVal iColor As Long)
    Sub Circle2(ByVal x As Single, ByVal y As Single, ByVal size As Single, ByVal iColor As Long)
    Sub Circle3(ByVal x As Single, ByVal y As Single, ByVal size As Single, ByVal iColor As Long)
    Sub NewPage()
    ''' <summary>
    ''' TextWidth and TextHeight return whole Integer units, so any fractional part of a measurement
    ''' is lost.
    ''' </summary>
    Function TextWidth(ByVal str As String) As Integer
    Function TextHeight(ByVal str As String) As Integer
    Sub SetFont()
End Interface
