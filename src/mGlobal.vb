''' <summary>
''' The project's data and the routines that the forms, the floor windows and the output pages share.
''' Plans are kept in twips, 480 to a module (Mod_mm millimetres).
''' </summary>
Public Module mGlobal

    '概要 (frmGeneral)
    Public TableCHK As Boolean
    Public ProCHK As Short
    Public HouhouCHK As Short
    ''' <summary>
    ''' Plan coordinates become metres as twips / 480 * Mod_mm / 1000; with Mod_mm 910, a length of
    ''' 960 twips is 2 modules, or 1.82 m.
    ''' </summary>
    Public Mod_mm As Single
    Public Homeinfo(6) As String
    Public Syunkou As Short
    Public Htairyoku As Short
    Public FloorCount As Short
    ''' <summary>
    ''' Keisan multiplies each required strength by SRC, and a value of exactly 1.2 also makes it
    ''' start the floors at 2 (FirstKai).
    ''' </summary>
    Public SRC As Single
    Public Omosa As Short
    Public Z As Single
    Public Jiban As Single
    Public Keijo(3) As Short
    ''' <summary>
    ''' Keisan turns this into Qs = 0.26 * Sekisetu kN/m2 and adds it to the required strength per
    ''' area; 1.5 gives 0.39.
    ''' </summary>
    Public Sekisetu As Single
    ''' <summary>
    ''' Setsugou and Kiso are the fallbacks Teigen uses when a wall's own joint or foundation index
    ''' is 0.
    ''' </summary>
    Public Setsugou As Short
    Public Kiso As Short
    Public Yuka As Single
    Public M4open As Boolean
    Public Column As Short
    Public TsY, TsM, TsD As String
    Public Area1 As Single

    '劣化度 (Rekka)
    Public Rekkado(1, 13) As Short
    Public RekkaD As Single
    Public RekkaDH As Single
    Public RekkaCHK As Boolean
    Public RConst(13) As Single

    '平面 (Heimen): WallLine f 0..3 = x1, y1, x2, y2; 4..6 = wall kinds of WallSize_1..3;
    '7..9 = counts of WNi_1..3; 10 = WallSetsu; 11 = mark (SinHo); 12 = Wallkiso
    Public Const MaxElm As Integer = 999
    Public GKai As Short = 1
    ''' <summary>
    ''' Indexed (floor, field, element); the drawing and calculation loops run elements from 1 to
    ''' WallCou, so element 0 is never read by them.
    ''' </summary>
    Public WallLine(3, 12, MaxElm) As Single
    Public ColLine(3, 19, MaxElm) As Single
    Public TWallLine(3, 5, MaxElm) As Single
    ''' <summary>
    ''' Indexed (floor, 0 x / 1 y, vertex) from vertex 1; OutShow draws the edge from vertex n-1 to
    ''' n, which is why FloorLineShow starts at 2.
    ''' </summary>
    Public OutPoint(3, 1, MaxElm) As Single
    Public OutPCou(3) As Integer
    ''' <summary>
    ''' Indexed (floor, 0 min / 1 max, axis); StripRange takes the quarter strips at each end of
    ''' this range.
    ''' </summary>
    Public OutArea(3, 1, 1) As Single
    Public OutLineCou(3) As Integer
    Public WallCou(3) As Integer
    Public ColCou(3) As Integer
    Public TWallCou(3) As Integer
    Public OutCheck(3) As Boolean
    ''' <summary>
    ''' FloorLineShow adds CInt(Not WallCheck) to WallCou; CInt(True) is -1, so with WallCheck False
    ''' and WallCou 5 it draws walls 1 to 4.
    ''' </summary>
    Public WallCheck(3) As Boolean
    Public OutLineInput, WallInput, ColInput, TWallInput As Boolean
    Public ChangeInput As Boolean
    Public ChangeIndex As Integer
    Public ColSize As Short
    Public TWallSize As Short
    Public SinHo As Boolean
    ''' <summary>
    ''' WallStore reads 0..2 as the three wall kinds, 3 as the joint spec and 4 as the foundation.
    ''' </summary>
    Public CList(4) As Single
    Public WallNam(60) As String
    Public WallKijun(60) As Single
    Public lDocumentCount As Integer

    '計算結果 (Output)
    Public AreaA(3, 3, 1) As Single
    Public Qy(3, 3, 3) As Single
    Public Qs As Single
    Public Qyab(3, 3, 1) As Single
    Public Qr(3, 3, 1) As Single
    Public AWcount(3, 3, 1) As Integer
    Public ACcount(3, 3, 1) As Integer
    ''' <summary>
    ''' Fields per wall: 0 wall number, 1 Fw, 2 length in m, 3 Fw * Kj * length, 4 Kj, 5 1 for an
    ''' opening wall.
    ''' </summary>
    Public AWinfo(5, 3, 3, 1, MaxElm) As Single
    Public ACinfo(3, 3, 3, 1, MaxElm) As Single
    Public AWP(3, 3, 1) As Single
    Public AWPw(3, 3, 1) As Single
    Public AWPe(3, 3, 1) As Single
    Public G_QWiX(3), G_QWiY(3), G_QWiXX(3), G_QWiYY(3), G_QWi_X(3), G_QWi_Y(3) As Single
    Public G_JYUX(3), G_JYUY(3) As Double
    Public HumeiW As Boolean
    Public Hoan As Boolean
    Public y_shiyou As Short
    Public FirstKai As Short = 1
    Public PageNo As Short
    Public PageCount As Short
    Public LWP1 As Integer = 1
    Public LWP2 As Integer = 2
    Public KinyuB(2) As Short
    Public KinyuC(3) As String
    Public SaveCHK As Boolean
    Public SaveOK As Boolean

    ''' <summary>The screen's twips per pixel at 96 dpi.</summary>
    Private Const TwipsPerPixel As Integer = 15

    Public Function Twips2Pixels(ByVal twips As Single) As Integer
        ' CInt rounds to the nearest whole pixel; 480 twips give 32.
        Return CInt(twips / TwipsPerPixel)
    End Function

    Public Function Pixels2Twips(ByVal pixels As Single) As Integer
        Return CInt(pixels * TwipsPerPixel)
    End Function

    ''' <summary>Start values of the project data.</summary>
    Public Sub Init()
        '劣化度の存在点数 (一般診断法 表「劣化度による低減係数」の部位 1..13)
        Dim r() As Single = {0, 2, 2, 2, 4, 2, 1, 1, 1, 2, 2, 2, 1, 2}
        ' Index 0 of r is 0, so RConst(1..13) get the points of parts 1..13.
        Array.Copy(r, RConst, r.Length)
        '壁の仕様 (WallNam) と壁基準耐力 kN/m (WallKijun): 一般診断法 (2012年改訂版)「表 工法の種類と壁基準耐力」、
        '開口壁は同「方法1 開口壁の耐力」による。0-9, 25-45 面材・仕上げ, 10-24 筋かい, 58-60 両方の選択肢
        Dim W As Action(Of Integer, String, Single) = Sub(c, n, v)
                                                          WallNam(c) = n
                                                          WallKijun(c) = v
                                                      End Sub
        ' Every code first gets "－" and 0, so a code not set below adds nothing to a wall's
        ' strength.
        For i As Integer = 0 To 60
            W(i, "－", 0)
        Next
        W(0, "なし", 0)
        W(1, "不明", 0)
        W(2, "土塗り壁 塗厚40mm以上50mm未満", 2.4)
        W(3, "土塗り壁 塗厚50mm以上70mm未満", 2.8)
        W(4, "土塗り壁 塗厚70mm以上90mm未満", 3.5)
        W(5, "土塗り壁 塗厚90mm以上", 3.9)
        W(10, "筋かい 鉄筋φ9mm", 1.6)
        W(11, "筋かい 木材15×90mm以上", 1.6)
        W(12, "筋かい 木材30×90mm以上 BP金物", 2.4)
        W(13, "筋かい 木材30×90mm以上 釘打ち", 1.9)
        W(14, "筋かい 木材45×90mm以上 BP-2金物", 3.2)
        W(15, "筋かい 木材45×90mm以上 釘打ち", 2.6)
        W(16, "筋かい 木材90×90mm以上 M12ボルト", 4.8)
        W(17, "筋かい 木材90×90mm以上 釘打ち", 2.9)
        W(25, "構造用合板 (耐力壁仕様)", 5.2)
        W(26, "構造用合板 (準耐力壁等仕様)", 3.1)
        W(27, "構造用パネル(OSB) (耐力壁仕様)", 5.0)
        W(28, "構造用パネル(OSB) (準耐力壁等仕様)", 2.9)
        W(29, "ラスシートモルタル塗り", 2.5)
        W(30, "木ずり下地モルタル塗り", 2.2)
        W(31, "窯業系サイディング張り", 1.7)
        W(32, "せっこうボード張り", 1.1)
        W(33, "化粧合板 (厚5.5mm以上)", 1.4)
        W(58, "窓型開口", 0.6)
        W(59, "掃出し型開口", 0.3)
        GKai = 1
        FirstKai = 1
        For i As Integer = 0 To 3
            KinyuC(i) = ""
        Next
        ' The first two lines of the file become LWP1 and LWP2; without the file, 1 and 2 stay. A
        ' file with fewer than two lines or with non-numeric text makes this throw.
        If IO.File.Exists(Kankyou.FileName) Then
            Dim v() As String = IO.File.ReadAllLines(Kankyou.FileName)
            LWP1 = CInt(v(0))
            LWP2 = CInt(v(1))
        End If
    End Sub

    ''' <summary>Only the general data can be entered until a project exists.</summary>
    Public Sub MenuFalse()
        MenuEnable(False)
    End Sub

    Public Sub MenuTrue()
        MenuEnable(True)
    End Sub

    Private Sub MenuEnable(ByVal b As Boolean)
        With My.Forms.frmMain
            ' Menu and toolbar items that need a project are switched together.
            For Each m As ToolStripItem In New ToolStripItem() {.mnuFileSave, .mnuFileSaveAs, .mnuFilePrint, .mnuReShow, .mnu1F, .mnuRekka, .mnumakeOutline, .mnumakeWall, .mnumakeColumn, .mnumakeTWall, .mnuanalysisanalysis, .保存, .印刷, .再表示, .劣化度の入力, .階_１, .外周の入力, .壁の入力, .柱の入力, .腰壁の入力, .計算}
                m.Enabled = b
            Next
            ' The items for floors 2 and 3 also need that many floors in FloorCount.
            .mnu2F.Enabled = b And FloorCount >= 2
            .階_２.Enabled = .mnu2F.Enabled
            .mnu3F.Enabled = b And FloorCount >= 3
            .階_３.Enabled = .mnu3F.Enabled
        End With
    End Sub

End Module
