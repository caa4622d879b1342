Public Class KeisanTests

    ''' <summary>A floor outline as the outline input stores it: corners in twips, the first again last.</summary>
    Private Shared Sub Outline(ByVal kai As Integer, ByVal x2 As Single, ByVal y2 As Single)
        Dim px() As Single = {0, x2, x2, 0, 0}
        Dim py() As Single = {0, 0, y2, y2, 0}
        For i As Integer = 0 To 4
            OutPoint(kai, 0, i + 1) = px(i)
            OutPoint(kai, 1, i + 1) = py(i)
        Next
        OutPCou(kai) = 5
        OutArea(kai, 0, 0) = 0 : OutArea(kai, 0, 1) = 0
        OutArea(kai, 1, 0) = x2 : OutArea(kai, 1, 1) = y2
    End Sub

    ''' <summary>A wall as the wall input stores it: coordinates, kinds, counts, joint, mark, foundation.</summary>
    Private Shared Sub Wall(ByVal kai As Integer, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single,
                            ByVal k1 As Integer, ByVal n1 As Integer, ByVal k2 As Integer, ByVal n2 As Integer,
                            ByVal setsu As Integer, ByVal mark As Integer, ByVal kiso As Integer)
        WallCou(kai) += 1
        Dim v() As Single = {x1, y1, x2, y2, k1, k2, 0, n1, n2, 0, setsu, mark, kiso}
        For f As Integer = 0 To 12
            WallLine(kai, f, WallCou(kai)) = v(f)
        Next
    End Sub

    Private Shared Sub NewPlan()
        Init()
        Array.Clear(WallLine, 0, WallLine.Length)
        Array.Clear(WallCou, 0, WallCou.Length)
        Array.Clear(OutPCou, 0, OutPCou.Length)
        SRC = 1.0F : Z = 1.0F : Jiban = 1.0F : Sekisetu = 0 : Setsugou = 1 : Kiso = 1
        Keijo(1) = 1 : Keijo(2) = 1 : Keijo(3) = 1
    End Sub

    ' Two storeys, 4-split method. Mod_mm 910 (0.91 m a module). 1F 8 x 6 modules = 7.28 x 5.46 m = 39.7488 m2;
    ' 2F 4 x 6 modules (x 0..3.64) = 19.8744 m2. Light (Omosa 1), Z 0.9, snow 50 cm: Qs = 0.26 x 0.5 = 0.13.
    ' Qr(1F) = 39.7488 x (0.83 + 0.13) x 0.9 = 34.34296;  Qr(2F) = 19.8744 x (0.37 + 0.13) x 0.9 = 8.94348.
    ' 1F strips: X direction, y 0..1.365: 7.28 x 1.365 = 9.9372 m2, 2F above -> 0.83: 9.9372 x 0.96 x 0.9 = 8.5857408;
    ' Y direction, x 5.46..7.28: 1.82 x 5.46 = 9.9372 m2, no 2F above -> 0.28: 9.9372 x 0.41 x 0.9 = 3.6668268.
    ' Walls of 1F: top edge x 0..3.64 (3.64 m), plywood 5.2, joint "general" = II, foundation "general" = I:
    '   Kj (1F, 5.0 row, found. I, joint II) 0.85 -> 5.2 x 0.85 x 3.64 = 16.0888, strip 1.
    ' middle y 2.73, x 3.64..7.28 (3.64 m), gypsum board 1.1 x 2 + unknown kind (0): 2.2, Kj 1.0 -> 8.008, strip 2, marked.
    ' Walls 1F X: 16.0888 + 8.008 = 24.0968; Y: 16.4346 + opening 0.546 = 16.9806.
    ' right edge (5.46 m): brace 45x90 BP-2 3.2 + gypsum 1.1 = 4.3, joint IV, foundation III: Kj 0.7 -> 16.4346, strip 3.
    ' left edge y 0.91..1.82 (0.91 m), window opening 0.6, Kj 1.0 -> 0.546, counted with the other elements (AWPe).
    ' 2F top edge (3.64 m): plywood 5.2, joint II, top floor 5.0 row: Kj 0.65 -> 12.3032.
    <Fact>
    Public Sub TwoStoreyFourSplitStrengthsAndRequiredStrengths()
        NewPlan()
        Htairyoku = 1 : FloorCount = 2 : Mod_mm = 910 : Omosa = 1 : Z = 0.9F : Sekisetu = 0.5F : Setsugou = 2
        Outline(1, 3840, 2880)
        Outline(2, 1920, 2880)
        Wall(1, 0, 0, 1920, 0, 25, 1, 0, 0, 0, 0, 0)
        Wall(1, 1920, 1440, 3840, 1440, 32, 2, 1, 1, 0, -1, 0)
        Wall(1, 3840, 0, 3840, 2880, 32, 1, 14, 1, 4, 0, 3)
        Wall(1, 0, 480, 0, 960, 58, 1, 0, 0, 0, 0, 0)
        Wall(2, 0, 0, 1920, 0, 25, 1, 0, 0, 0, 0, 0)

        Keisan()

        Assert.Equal(1, FirstKai)
        Assert.Equal(0.13, Qs, 5)
        Assert.Equal(39.7488, AreaA(0, 1, 0), 3)
        Assert.Equal(19.8744, AreaA(0, 2, 0), 3)
        Assert.Equal(34.34296, Qr(0, 1, 0), 3)
        Assert.Equal(8.94348, Qr(0, 2, 0), 3)
        Assert.Equal(9.9372, AreaA(1, 1, 0), 3)
        Assert.Equal(0.83, Qyab(1, 1, 0), 5)
        Assert.Equal(8.58574, Qr(1, 1, 0), 3)
        Assert.Equal(0.28, Qyab(3, 1, 1), 5)
        Assert.Equal(3.66683, Qr(3, 1, 1), 3)

        Assert.Equal(1, AWcount(1, 1, 0))
        Assert.Equal(1, AWcount(2, 1, 0))
        Assert.Equal(1, AWcount(3, 1, 1))
        Assert.Equal(1, AWcount(1, 1, 1))
        Assert.Equal(1.0, AWinfo(0, 1, 1, 0, 1), 5)
        Assert.Equal(5.2, AWinfo(1, 1, 1, 0, 1), 5)
        Assert.Equal(0.85, AWinfo(4, 1, 1, 0, 1), 5)
        Assert.Equal(3.64, AWinfo(2, 1, 1, 0, 1), 5)
        Assert.Equal(16.0888, AWinfo(3, 1, 1, 0, 1), 3)
        Assert.Equal(4.3, AWinfo(1, 3, 1, 1, 1), 5)
        Assert.Equal(0.7, AWinfo(4, 3, 1, 1, 1), 5)
        Assert.Equal(16.4346, AWinfo(3, 3, 1, 1, 1), 3)
        Assert.Equal(1.0, AWinfo(5, 1, 1, 1, 1), 5)
        Assert.Equal(0.546, AWPe(1, 1, 1), 4)
        Assert.Equal(24.0968, AWPw(0, 1, 0), 3)
        Assert.Equal(16.4346, AWPw(0, 1, 1), 3)
        Assert.Equal(16.9806, AWP(0, 1, 1), 3)
        Assert.Equal(0.65, AWinfo(4, 1, 2, 0, 1), 5)
        Assert.Equal(12.3032, AWP(0, 2, 0), 3)
        Assert.True(HumeiW)
        Assert.True(Hoan)
    End Sub

    ' One storey, accurate method (Htairyoku 2): Page34 computes Qr only for more storeys, so Keisan does here.
    ' Mod_mm 1000, 4 x 4 modules = 16 m2, very heavy (0.64), soft ground 1.5, shape factor (Keijo 2) 1.15:
    ' Qr = 16 x 0.64 x 1.0 x 1.5 x 1.15 = 17.664. Wall along y, 4 m, plywood 5.2 x 2 = 10.4 -> capped 10,
    ' joint I (general): Kj 1.0 -> 40.
    <Fact>
    Public Sub OneStoreyAccurateMethodRequiredStrengthAndWallCap()
        NewPlan()
        Htairyoku = 2 : FloorCount = 1 : Mod_mm = 1000 : Omosa = 3 : Jiban = 1.5F : Keijo(1) = 2
        Outline(1, 1920, 1920)
        Wall(1, 960, 0, 960, 1920, 25, 2, 0, 0, 0, 0, 0)

        Keisan()

        Assert.Equal(3, y_shiyou)
        Assert.Equal(16.0, AreaA(0, 1, 0), 3)
        Assert.Equal(17.664, Qr(0, 1, 0), 3)
        Assert.Equal(1, AWcount(2, 1, 1))
        Assert.Equal(10.0, AWinfo(1, 2, 1, 1, 1), 5)
        Assert.Equal(40.0, AWP(0, 1, 1), 3)
        Assert.False(HumeiW)
    End Sub

End Class
