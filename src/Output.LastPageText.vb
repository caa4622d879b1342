' Prints text onto an IPrint target as stacked lines, at most maxLines of them, and returns
' whatever did not fit. A line breaks at the first match of a delimiter from StringHolder, or when
' its width from x would pass 10704.
Option Strict Off
Option Explicit On

Partial Module Output
    Public Function PageLastPrintDocument(ByVal maxLines As Short, ByVal x As Short, ByVal y As Short, ByVal text As String, ByVal Obj As IPrint) As String
        Dim a, b As Short
        For a = 1 To maxLines
            For b = 1 To Len(text)
                ' InStr returns only the earliest match, so only that position causes a break; b+1
                ' leading characters are then dropped.
                If InStr(text, StringHolder.GetString(1995, 1879062217, "헤헠"), CompareMethod.Binary) = b Then
                    Obj.CurrentX = x
                    ' Lines sit 270 units apart: a=3 with y=1000 gives 1540.
                    Obj.CurrentY = y + (a - 1) * 270
                    Obj.Print(Left(text, b - 1))
                    text = Right(text, Len(text) - (b + 1))
                    GoTo NextLine
                ElseIf x + Obj.TextWidth(Left(text, b)) > 10704 Then
                    Obj.CurrentX = x
                    Obj.CurrentY = y + (a - 1) * 270
                    Obj.Print(Left(text, b - 1))
                    ' The overflowing character is kept to start the next line.
                    text = Right(text, Len(text) - (b - 1))
                    GoTo NextLine
                End If
            Next b
            ' Reached only when the scan ends without a break, so the whole remainder fits on this
            ' line.
            If b > Len(text) Then
                Obj.CurrentX = x
                Obj.CurrentY = y + (a - 1) * 270
                Obj.Print(text)
                text = StringHolder.GetString(1996, 1879048243, "")
            End If
NextLine:
        Next a
        ' Returns whatever text remains after maxLines lines.
        Return text
    End Function
End Module
