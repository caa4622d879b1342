Option Strict Off
Option Explicit On

Partial Module Output
    Public Function PageLastPrintDocument(ByVal C1 As Short, ByVal C2 As Short, ByVal C3 As Short, ByVal tmp As String, ByVal Obj As IPrint) As String
        Dim a, b As Short
        For a = 1 To C1
            For b = 1 To Len(tmp)
                If InStr(tmp, j.StringHolder.GetString(1995, 1879062217, "헤헠"), CompareMethod.Binary) = b Then
                    Obj.CurrentX = C2
                    Obj.CurrentY = C3 + (a - 1) * 270
                    Obj.Print(Left(tmp, b - 1))
                    ' Drops the printed text and the two characters starting at the marker.
                    tmp = Right(tmp, Len(tmp) - (b + 1))
                    GoTo NextLine
                ElseIf C2 + Obj.TextWidth(Left(tmp, b)) > 10704 Then
                    Obj.CurrentX = C2
                    Obj.CurrentY = C3 + (a - 1) * 270
                    Obj.Print(Left(tmp, b - 1))
                    ' Keeps the overflowing character so it starts the next line.
                    tmp = Right(tmp, Len(tmp) - (b - 1))
                    GoTo NextLine
                End If
            Next b
            ' No break found, so the rest fits here.
            If b > Len(tmp) Then
                Obj.CurrentX = C2
                Obj.CurrentY = C3 + (a - 1) * 270
                Obj.Print(tmp)
                tmp = j.StringHolder.GetString(1996, 1879048243, "")
            End If
NextLine:
        Next a
        Return tmp
    End Function
End Module
