''' <summary>
''' The calculation of the general diagnosis method (一般診断法) from the general data and the plans:
''' floor areas, required strengths, and the strengths of the walls per strip, floor and direction,
''' as Page34 and Page5 print them. l = 0 X direction (walls along x), 1 Y direction;
''' m = 1, 3 the end strips (1/4 of the floor's depth at the low / high coordinate), 2 the rest, 0 the floor.
''' </summary>
Public Module mKeisan

    ''' <summary>Runs the calculation; called before the result pages are drawn.</summary>
    Public Sub Keisan()
        Dim kai, l, m, i, k As Integer
        Dim Cd, Fw, Kj, L1 As Single

        Array.Clear(AreaA, 0, AreaA.Length)
        Array.Clear(Qyab, 0, Qyab.Length)
        Array.Clear(Qr, 0, Qr.Length)
        Array.Clear(AWcount, 0, AWcount.Length)
        Array.Clear(ACcount, 0, ACcount.Length)
        Array.Clear(AWP, 0, AWP.Length)
        Array.Clear(AWPw, 0, AWPw.Length)
        Array.Clear(AWPe, 0, AWPe.Length)
        y_shiyou = Omosa
        '1階がRC造等の混構造 (SRC 1.2) では木造部分は2階から
        If SRC = 1.2F Then FirstKai = 2 Else FirstKai = 1
        '多雪区域: 積雪深1mにつき0.26 kN/m2 (一般診断法「必要耐力」多雪区域の割増)
        Qs = 0.26F * Sekisetu
        SetQy()
        HumeiW = False
        Hoan = False

        For kai = FirstKai To FloorCount
            AreaA(0, kai, 0) = CSng(BandArea(kai, 0, -1.0E+30, 1.0E+30))
            '形状割増係数: Page34 が印字するとおり (方法1: 短辺4m未満 1.13 / 方法2: 1.0, 1.15, 1.3)
            If Htairyoku = 1 Then
                If kai < FloorCount And Keijo(kai) = 2 Then Cd = 1.13F Else Cd = 1.0F
            Else
                If kai < FloorCount And Keijo(kai) = 3 Then
                    Cd = 1.3F
                ElseIf Keijo(kai) = 2 Then
                    Cd = 1.15F
                Else
                    Cd = 1.0F
                End If
            End If
            If Htairyoku = 1 Or FloorCount = 1 Then
                Qr(0, kai, 0) = AreaA(0, kai, 0) * (Qy(FloorCount, kai, Omosa) + Qs) * Z * Jiban * Cd * SRC
            End If
            '4分割法: 側端部分の床面積と、その上に載る階数による床面積あたりの必要耐力
            For l = 0 To 1
                For m = 1 To 3 Step 2
                    Dim lo, hi As Double
                    StripRange(kai, l, m, lo, hi)
                    AreaA(m, kai, l) = CSng(BandArea(kai, 1 - l, lo, hi))
                    Dim h As Integer = 1
                    Do While kai + h <= FloorCount AndAlso BandArea(kai + h, 1 - l, lo, hi) > 0.000001
                        h += 1
                    Loop
                    Qyab(m, kai, l) = Qy(kai - 1 + h, kai, Omosa)
                    If Htairyoku = 1 Then
                        Qr(m, kai, l) = AreaA(m, kai, l) * (Qyab(m, kai, l) + Qs) * Z * Jiban * Cd * SRC
                    End If
                Next
            Next

            For i = 1 To WallCou(kai)
                Dim x1 As Single = WallLine(kai, 0, i), y1 As Single = WallLine(kai, 1, i)
                Dim x2 As Single = WallLine(kai, 2, i), y2 As Single = WallLine(kai, 3, i)
                If y1 = y2 Then
                    l = 0
                ElseIf x1 = x2 Then
                    l = 1
                Else
                    Continue For
                End If
                m = 2
                For k = 1 To 3 Step 2
                    Dim lo, hi As Double
                    StripRange(kai, l, k, lo, hi)
                    Dim c As Double = If(l = 0, y1, x1) / 480.0 * Mod_mm / 1000.0
                    If c >= lo - 0.000001 And c <= hi + 0.000001 Then m = k
                Next
                '壁基準耐力: 仕様ごとの値×枚数の和、上限 10 kN/m
                Fw = 0
                Dim Kaiko As Boolean = False
                For k = 0 To 2
                    Dim code As Integer = CInt(WallLine(kai, 4 + k, i))
                    Fw += WallKijun(code) * WallLine(kai, 7 + k, i)
                    If code = 1 And WallLine(kai, 7 + k, i) > 0 Then HumeiW = True
                    If code = 58 Or code = 59 Then Kaiko = True
                Next
                If Fw > 10 Then Fw = 10
                If WallLine(kai, 11, i) = -1 Then Hoan = True
                Kj = Teigen(Fw, kai, CInt(WallLine(kai, 10, i)), CInt(WallLine(kai, 12, i)))
                L1 = CSng(Math.Sqrt((x2 - x1) ^ 2 + (y2 - y1) ^ 2) / 480.0 * Mod_mm / 1000.0)
                AWcount(m, kai, l) += 1
                k = AWcount(m, kai, l)
                AWinfo(0, m, kai, l, k) = i
                AWinfo(1, m, kai, l, k) = Fw
                AWinfo(4, m, kai, l, k) = Kj
                AWinfo(2, m, kai, l, k) = L1
                AWinfo(3, m, kai, l, k) = Fw * Kj * L1
                '開口壁 (窓型・掃出し型) はその他の耐震要素 (P1) に数える
                AWinfo(5, m, kai, l, k) = If(Kaiko, 1, 0)
                If Kaiko Then
                    AWPe(m, kai, l) += AWinfo(3, m, kai, l, k)
                Else
                    AWPw(m, kai, l) += AWinfo(3, m, kai, l, k)
                End If
            Next
            For l = 0 To 1
                For m = 1 To 3
                    AWP(m, kai, l) = AWPw(m, kai, l) + AWPe(m, kai, l)
                    AWPw(0, kai, l) += AWPw(m, kai, l)
                    AWPe(0, kai, l) += AWPe(m, kai, l)
                Next
                AWP(0, kai, l) = AWPw(0, kai, l) + AWPe(0, kai, l)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Required strength per floor area Qy(storeys, kai, Omosa) in kN/m2 (Omosa 1 light, 2 heavy, 3 very heavy).
    ''' Htairyoku 1: 一般診断法「床面積あたりの必要耐力」の表. Htairyoku 2 (精算法): the base values that Page34
    ''' multiplies by its K1..K6, by the storeys the floor carries (itself included): 1: 0.28/0.40/0.64,
    ''' 2: 0.72/0.92/1.22; 3: 0.2 times the unit weights Page34 uses (1.43+2.15+2.15 etc.).
    ''' </summary>
    Private Sub SetQy()
        Dim t1(,) As Single = {{0.28F, 0.4F, 0.64F},
                               {0.37F, 0.53F, 0.78F}, {0.83F, 1.06F, 1.41F},
                               {0.43F, 0.6F, 0.91F}, {0.98F, 1.25F, 1.59F}, {1.34F, 1.66F, 2.07F}}
        Dim t2(,) As Single = {{0.28F, 0.4F, 0.64F}, {0.72F, 0.92F, 1.22F}, {1.15F, 1.44F, 1.79F}}
        Dim n, kai, w As Integer
        For n = 1 To 3
            For kai = 1 To n
                For w = 1 To 3
                    If Htairyoku = 1 Then
                        Qy(n, kai, w) = t1(n * (n - 1) \ 2 + n - kai, w - 1)
                    Else
                        Qy(n, kai, w) = t2(n - kai, w - 1)
                    End If
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Joint reduction factor Kj by the wall's base strength, the joint spec (WallSetsu index: 0 the general
    ''' Setsugou, 1..4 spec I..IV) and, below the top floor, the foundation (Wallkiso index: 0 the general Kiso,
    ''' 1..3 spec I..III; only 1F has one, upper floors count as I).
    ''' 一般診断法「接合部の仕様による耐力低減係数」の表, rows 2.0 / 3.0 / 5.0 / 7.0 kN/m, columns I..IV.
    ''' </summary>
    Private Function Teigen(ByVal Fw As Single, ByVal kai As Integer, ByVal js As Integer, ByVal fd As Integer) As Single
        Static top(,) As Single = {{1, 1, 1, 1}, {1, 0.8F, 0.65F, 0.5F}, {1, 0.65F, 0.45F, 0.35F}, {1, 0.5F, 0.35F, 0.25F}}
        Static k1(,) As Single = {{1, 1, 1, 1}, {1, 0.9F, 0.85F, 0.8F}, {1, 0.85F, 0.75F, 0.6F}, {1, 0.8F, 0.65F, 0.5F}}
        Static k2(,) As Single = {{1, 1, 1, 1}, {0.9F, 0.9F, 0.85F, 0.8F}, {0.85F, 0.85F, 0.75F, 0.6F}, {0.8F, 0.8F, 0.65F, 0.5F}}
        Static k3(,) As Single = {{1, 1, 1, 1}, {0.7F, 0.7F, 0.7F, 0.7F}, {0.7F, 0.7F, 0.7F, 0.7F}, {0.7F, 0.7F, 0.7F, 0.7F}}
        Dim r As Integer
        If Fw <= 2.5 Then
            r = 0
        ElseIf Fw <= 4 Then
            r = 1
        ElseIf Fw <= 6 Then
            r = 2
        Else
            r = 3
        End If
        If js = 0 Then js = Setsugou
        If js < 1 Then js = 1
        If fd = 0 Then fd = Kiso
        If kai > 1 Then fd = 1
        If kai = FloorCount Then Return top(r, js - 1)
        Select Case fd
            Case 2
                Return k2(r, js - 1)
            Case 3
                Return k3(r, js - 1)
            Case Else
                Return k1(r, js - 1)
        End Select
    End Function

    ''' <summary>The end strip m (1 low, 3 high) of floor kai for direction l, in metres on the axis across the walls.</summary>
    Private Sub StripRange(ByVal kai As Integer, ByVal l As Integer, ByVal m As Integer, ByRef lo As Double, ByRef hi As Double)
        Dim a As Integer = 1 - l
        Dim mn As Double = OutArea(kai, 0, a) / 480.0 * Mod_mm / 1000.0
        Dim mx As Double = OutArea(kai, 1, a) / 480.0 * Mod_mm / 1000.0
        Dim q As Double = (mx - mn) / 4
        If m = 1 Then
            lo = mn
            hi = mn + q
        Else
            lo = mx - q
            hi = mx
        End If
    End Sub

    ''' <summary>Area in m2 of floor kai's outline between lo and hi (metres) on axis a (0 x, 1 y).</summary>
    Private Function BandArea(ByVal kai As Integer, ByVal a As Integer, ByVal lo As Double, ByVal hi As Double) As Double
        Dim p As New List(Of Double())
        For i As Integer = 1 To OutPCou(kai)
            p.Add(New Double() {OutPoint(kai, 0, i) / 480.0 * Mod_mm / 1000.0, OutPoint(kai, 1, i) / 480.0 * Mod_mm / 1000.0})
        Next
        p = Clip(Clip(p, a, lo, 1), a, hi, -1)
        Dim s As Double = 0
        For i As Integer = 0 To p.Count - 1
            Dim q() As Double = p((i + 1) Mod p.Count)
            s += p(i)(0) * q(1) - q(0) * p(i)(1)
        Next
        Return Math.Abs(s) / 2
    End Function

    ''' <summary>The polygon's part where sgn * (coordinate a - c) >= 0.</summary>
    Private Function Clip(ByVal p As List(Of Double()), ByVal a As Integer, ByVal c As Double, ByVal sgn As Integer) As List(Of Double())
        Dim r As New List(Of Double())
        For i As Integer = 0 To p.Count - 1
            Dim s() As Double = p(i), e() As Double = p((i + 1) Mod p.Count)
            Dim ds As Double = sgn * (s(a) - c), de As Double = sgn * (e(a) - c)
            If ds >= 0 Then r.Add(s)
            If (ds >= 0) <> (de >= 0) Then
                Dim t As Double = ds / (ds - de)
                r.Add(New Double() {s(0) + t * (e(0) - s(0)), s(1) + t * (e(1) - s(1))})
            End If
        Next
        Return r
    End Function

End Module
