''' <summary>The floor plans: input panels and redrawing of the floor windows.</summary>
Public Module mFloor

    ''' <summary>Ready the input panel for a new mode: nothing selected, the foundation choice on the first floor only.</summary>
    Public Sub FrameInput()
        ChangeInput = False
        With My.Forms.frmMain
            .Wallkiso.Visible = (GKai = 1)
            .Labelkiso.Visible = (GKai = 1)
        End With
    End Sub

    ''' <summary>Redraw the current floor from the data: module grid, outline, walls, low walls, columns.</summary>
    Public Sub FloorLineShow()
        Dim F As Heimen = My.Forms.frmMain.frmFloor(GKai)
        If F Is Nothing OrElse F.IsDisposed Then Exit Sub
        With F.HeimenDraw
            .DrawMode = BinaryRasterOpMode.R2_COPYPEN
            .DrawWidth = 1
            .DrawStyle = 0
            For k As Integer = 0 To Heimen.PlanX
                .Line(k * 480, 0, k * 480, Heimen.PlanY * 480, &HE0E0E0)
            Next
            For k As Integer = 0 To Heimen.PlanY
                .Line(0, k * 480, Heimen.PlanX * 480, k * 480, &HE0E0E0)
            Next
        End With
        For n As Integer = 2 To OutPCou(GKai)
            OutShow(GKai, n)
        Next
        For i As Integer = 1 To WallCou(GKai) + CInt(Not WallCheck(GKai))
            WallShow(GKai, i)
        Next
        For i As Integer = 1 To TWallCou(GKai)
            TWallShow(GKai, i)
        Next
        ColShow()
    End Sub

    ''' <summary>Redraw the columns of the current floor over the lines.</summary>
    Public Sub ColShow()
        For i As Integer = 1 To ColCou(GKai)
            ColDraw(GKai, i)
        Next
    End Sub

    ''' <summary>
    ''' The strength of the wall chosen in the wall panel: the sum of each kind's strength (WallKijun) times its count,
    ''' shown in WallNNN; a selected wall (ChangeInput) takes the panel's choices.
    ''' </summary>
    Public Sub WallNN()
        Dim P As Single = 0
        With My.Forms.frmMain
            For f As Integer = 0 To 2
                P = P + WallKijun(CList(f)) * Val(.WNi(f).Text)
            Next
            '一般診断法: 仕様を組み合わせた壁基準耐力は 10 kN/m を上限とする
            .WallNNN.Text = Format(Math.Min(P, 10), "0.00")
        End With
        If ChangeInput And WallInput Then
            WallStore(GKai, ChangeIndex)
            WallShow(GKai, ChangeIndex)
            ColShow()
        End If
    End Sub

    ''' <summary>Wall i takes the wall panel's choices and the mark.</summary>
    Public Sub WallStore(ByVal Kai As Integer, ByVal i As Integer)
        For f As Integer = 0 To 2
            WallLine(Kai, 4 + f, i) = CList(f)
            WallLine(Kai, 7 + f, i) = Val(My.Forms.frmMain.WNi(f).Text)
        Next
        WallLine(Kai, 10, i) = CList(3)
        WallLine(Kai, 11, i) = CShort(SinHo)
        WallLine(Kai, 12, i) = CList(4)
    End Sub

    '外周の辺 n-1 .. n
    Public Sub OutShow(ByVal Kai As Integer, ByVal n As Integer)
        With My.Forms.frmMain.frmFloor(Kai).HeimenDraw
            .DrawMode = BinaryRasterOpMode.R2_COPYPEN
            .DrawWidth = 2
            .DrawStyle = 0
            .Line(OutPoint(Kai, 0, n - 1), OutPoint(Kai, 1, n - 1), OutPoint(Kai, 0, n), OutPoint(Kai, 1, n), ColorTranslator.ToOle(Color.Blue))
        End With
    End Sub

    '壁 (Sinline の線): 太線、印付きは中を白く抜き、LN は白黒反転
    Public Sub WallShow(ByVal Kai As Integer, ByVal i As Integer)
        Dim x1 As Single = WallLine(Kai, 0, i), y1 As Single = WallLine(Kai, 1, i)
        Dim x2 As Single = WallLine(Kai, 2, i), y2 As Single = WallLine(Kai, 3, i)
        With My.Forms.frmMain.frmFloor(Kai)
            .HeimenDraw.DrawMode = BinaryRasterOpMode.R2_COPYPEN
            .HeimenDraw.DrawStyle = 0
            .HeimenDraw.DrawWidth = 5
            .HeimenDraw.Line(x1, y1, x2, y2, ColorTranslator.ToOle(Color.Black))
            MarkShow(.HeimenDraw, x1, y1, x2, y2, .NumLabel(.LN, i, CStr(i), (x1 + x2) / 2, (y1 + y2) / 2), WallLine(Kai, 11, i) = -1)
        End With
    End Sub

    '印付きの線は中を白く抜き、ラベルは白黒反転
    Private Sub MarkShow(ByVal d As PictureBoxHelper, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal L As Label, ByVal marked As Boolean)
        If marked Then
            d.DrawWidth = 1
            d.Line(x1, y1, x2, y2, ColorTranslator.ToOle(Color.White))
        End If
        L.BackColor = If(marked, Color.Black, Color.White)
        L.ForeColor = If(marked, Color.White, Color.Black)
    End Sub

    '腰壁 (OptionTW の線と LNTK)
    Public Sub TWallShow(ByVal Kai As Integer, ByVal i As Integer)
        Dim x1 As Single = TWallLine(Kai, 0, i), y1 As Single = TWallLine(Kai, 1, i)
        Dim x2 As Single = TWallLine(Kai, 2, i), y2 As Single = TWallLine(Kai, 3, i)
        Dim Size As Integer = TWallLine(Kai, 4, i) Mod 10
        With My.Forms.frmMain.frmFloor(Kai)
            .HeimenDraw.DrawMode = BinaryRasterOpMode.R2_COPYPEN
            .HeimenDraw.DrawStyle = 0
            .HeimenDraw.DrawWidth = 5
            .HeimenDraw.Line(x1, y1, x2, y2, &H80000002)
            MarkShow(.HeimenDraw, x1, y1, x2, y2, .NumLabel(.LNTK, i, "階段下" & CStr(Size + 1) & "帖間", (x1 + x2) / 2, (y1 + y2) / 2), TWallLine(Kai, 5, i) = -1)
        End With
    End Sub

    '柱 (OptionCol の記号: 0 外柱無し, 1 土間仕舞, 2 柱, 3 洋室仕舞, 4 洋風仕舞(洋), 5 洋風仕舞(和); 印付きは外に円)
    Public Sub ColDraw(ByVal Kai As Integer, ByVal i As Integer)
        Dim x As Single = ColLine(Kai, 0, i), y As Single = ColLine(Kai, 1, i)
        Dim Black As Integer = ColorTranslator.ToOle(Color.Black)
        With My.Forms.frmMain.frmFloor(Kai).HeimenDraw
            .DrawMode = BinaryRasterOpMode.R2_COPYPEN
            .DrawWidth = 2
            .DrawStyle = 6
            .FillStyle = GDIConst.FillStyleType.vbFSSolid
            .FillColor = ColorTranslator.ToOle(Color.White)
            .Rectangle(x - 60, y - 60, x + 60, y + 60, ColorTranslator.ToOle(Color.White))
            Select Case ColLine(Kai, 2, i)
                Case 1, 2, 3
                    .FillStyle = GDIConst.FillStyleType.vbFSTransparent
                Case 4
                    .FillColor = &HC0C0C0
                Case 5
                    .FillColor = Black
            End Select
            If ColLine(Kai, 2, i) > 0 Then .Rectangle(x - 60, y - 60, x + 60, y + 60, Black)
            If ColLine(Kai, 2, i) = 0 Or ColLine(Kai, 2, i) = 3 Then
                .Line(x - 60, y - 60, x + 60, y + 60, Black)
                .Line(x + 60, y - 60, x - 60, y + 60, Black)
            End If
            .FillStyle = GDIConst.FillStyleType.vbFSTransparent
            If ColLine(Kai, 2, i) = 2 Then .Circle(x, y, 22, Black)
            If ColLine(Kai, 17, i) = -1 Then
                .DrawWidth = 1
                .Circle(x, y, 95, Black)
            End If
        End With
    End Sub

End Module
