Partial Module Output
#Region " String Constant "

    Const LWOfst As Integer = 15

#End Region

    Public Function Rtd(ByVal rad As Double) As Double
        Rtd = 180 * (rad / Math.PI)
    End Function

    Public Function Round4(ByVal X As Double, ByVal s As Integer) As Double
        Dim pow10 As Double = 10 ^ Math.Abs(s)
        If s > 0 Then
            ' Int floors, so halves round upward: 2.5 gives 3, -2.5 gives -2.
            Round4 = Int(X * pow10 + 0.5) / pow10
        Else
            Round4 = Int(X / pow10 + 0.5) * pow10
        End If
    End Function

    Public Function RoundDown(ByVal X As Double, ByVal s As Integer) As Double
        Dim pow10 As Double = 10 ^ Math.Abs(s)
        If s > 0 Then
            ' Counts digits after the point of a plain (not exponent) form; values already this short
            ' return unchanged, skipping the multiply that could shift them.
            If InStr(CStr(X), "E") = 0 And Len(CStr(X)) - Len(Left(CStr(X), InStr(CStr(X), "."))) <= s Then
                RoundDown = X
            Else
                RoundDown = Int(X * pow10) / pow10
            End If
        Else
            RoundDown = Int(X / pow10) * pow10
        End If
    End Function

End Module
