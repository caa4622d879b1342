''' <summary>
''' Plane-geometry helpers on Vec points: Area gives a triangle's signed area as half the cross
''' product, and CalGravity uses it to find a polygon's area-weighted centroid.
''' </summary>
Public Class mCalc

    Public Structure Vec
        Dim X As Double
        Dim Y As Double
    End Structure

    Public Function Area(ByVal a As Vec, ByVal b As Vec, ByVal c As Vec) As Double
        Return ((b.X - a.X) * (c.Y - a.Y) - (b.Y - a.Y) * (c.X - a.X)) / 2.0
    End Function

    ''' <summary>
    ''' Fans triangles out from p(0), weighting each triangle's centroid by its signed area; the
    ''' square (0,0), (2,0), (2,2), (0,2) gives (1,1). Fewer than two points throws an exception,
    ''' and exactly two points divides zero by zero.
    ''' </summary>
    Public Function CalGravity(ByVal p() As Vec) As Vec
        Dim s As Vec
        s.X = 0
        s.Y = 0
        Dim n As Integer = p.Length

        Dim pp0 As Vec, pp1 As Vec, pp2 As Vec
        Dim triArea As Double
        Dim t As Vec
        t.X = 0
        t.Y = 0
        Dim total As Double = 0
        pp0.X = p(0).X
        pp0.Y = p(0).Y
        pp1.X = p(1).X
        pp1.Y = p(1).Y
        For i As Integer = 2 To n - 1
            pp2.X = p(i).X
            pp2.Y = p(i).Y
            triArea = Area(pp0, pp1, pp2)
            t.X += triArea * (pp0.X + pp1.X + pp2.X) / 3.0
            t.Y += triArea * (pp0.Y + pp1.Y + pp2.Y) / 3.0
            total += triArea
            pp1 = pp2
        Next
        s.X = t.X / total
        s.Y = t.Y / total

        Return s
    End Function

End Class
