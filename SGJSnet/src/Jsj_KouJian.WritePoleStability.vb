' Writes the pole-stability section of a scaffold calculation report. It reads precomputed
' results, in a fixed order, from an open sequential data file and inserts them into the rich-text
' control taken from mdlPublic.frmTestMyControl as text, formula images and pass/fail lines.
' Control runs through an optional unloading (hanging rope) part chosen by a mode flag, then a
' double-pole note, then the check without wind and, when a flag asks for it, the check with wind.
' Which values are read depends on flags read earlier from the same file, so whatever wrote the
' file must emit exactly the same sequence; a missing or extra value shifts every later field. Any
' failed check clears the shared gblnOpt, which this code never sets back to True.
Option Strict Off
Option Explicit On

Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Partial Public Class Jsj_KouJian
    Inherits ClsBK



    ''' <summary>
    ''' Reading from nFileNum starts right after whatever the caller has already read. strPath is a
    ''' folder prefix and must end with a separator, because image paths are built by plain
    ''' concatenation, such as strPath + "BMP\CalLiGan.BMP".
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)
        '-----------------------------------------------------------------------------------------
        ' 函数名称:WritePoleStability
        ' 输入变量：nFileNum --- 数据文件句柄
        '           strPath  --- 路径
        ' 功能描述：输出试算结果 --- 5.立杆稳定性计算
        '-----------------------------------------------------------------------------------------
        Dim strTemp As String = ""
        ' These Single variables are reused as scratch slots. In the unloading branches, sigmak,
        ' sigmak1, sigma1 and Lamta hold whatever the next values in the file are (angles, forces,
        ' rope values), so their names do not describe their content there. Reading into Single
        ' keeps about seven significant digits.
        Dim sigma0 As Single, sigmak As Single, sigmak1 As Single, sigma1 As Single, Lamta As Single
        Dim StabMume As Single, Feimuda As Single
        Dim Feimie As Single, Pole_Lkj As Single, Pole_H As Single
        ' Pole_u is reused several times: for the length factor, for computed stresses, for the
        ' design strength [f], and for the value compared with 1.0 before each transition-point
        ' check. Each use reads a fresh value into it.
        Dim Pole_Lb As Single, Pole_l As Single, Pole_A As Single, Pole_W As Single, Pole_Lamta As Single, Pole_xs As Single, Pole_u As Single
        ' Pole_kuL0 keeps a computed stress because Pole_u is overwritten by [f] before the stress
        ' is printed. Pole_GD is Integer, so the ring diameter is read and printed as a whole
        ' number.
        Dim Pole_Wm As Single, Pole_kuL0 As Double, Pole_GD As Integer

        Dim flag_pole As Integer
        ' nMark_Luod picks the unloading mode: 1 is by construction only, 2 uses elastic supports,
        ' 3 is complete unloading. nDoublePoleH picks single or double poles. nFlag_Stab and
        ' nMark_WindSliu are pass flags where 1 means satisfied.
        Dim nMark_Luod As Integer, nFlag_Stab As Integer, nDoublePoleH As Integer, nMark_WindSliu As Integer
        Dim nCalcWind As Integer
        Dim nLuoDingMark As Integer

        '---- 输出杆件受力稳定性计算---试算结果
        Input(nFileNum, strTemp)
        ' Every InsertString and InsertLineString call in this method goes to this control. The
        ' marker token read just before is consumed whether or not it equals "Pole_Result:".
        Dim Pole_gangguan As MyRechTxt2 = mdlPublic.frmTestMyControl.MyRechTxt1
        ' The calculation picture is inserted only when the marker is absent, so a section that
        ' starts with the marker gets no CalLiGan image.
        If strTemp <> "Pole_Result:" Then
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CalLiGan.BMP", 100, 100, True, False)
            Call SetDefault(False)
        End If

        '---- 立杆稳定性计算 ----
        Input(nFileNum, nMark_Luod)
        ' The hanging point count is always read, even when nMark_Luod is 1 or an unknown value
        ' and nothing else of the unloading part is read.
        Input(nFileNum, nLuoDingMark)
        ' Any nMark_Luod value other than 1, 2 or 3 prints nothing here and consumes no further
        ' values, so the next read is the double-pole flag.
        If (nMark_Luod = 1) Then
            Pole_gangguan.InsertString("卸荷吊点按照构造考虑，不进行计算。", False)
            Pole_gangguan.InsertLineString("", False)
        ElseIf (nMark_Luod = 2) Then
            '----1:打印头----1:打印头----1:打印头
            Pole_gangguan.InsertString("0.卸荷计算[规范外内容，供参考]", False)
            ' Mode 2 reads, in order: 4 values for the first angle, 3 for the second, 8 per
            ' hanging point, 2 axial forces with wind, 2 without wind, 4 rope values, then a
            ' diameter text, a pass flag and the chosen diameter, and finally the ring force and
            ' the ring diameter.
            Pole_gangguan.InsertLineString("", False)
            Pole_gangguan.InsertString("卸荷吊点按照处按照弹性支点计算，计算如下图所示。", False)
            Pole_gangguan.InsertLineString("", False)
            ' The hanging point count is printed as an integer, and the same count drives the
            ' per-point loop below.
            Pole_gangguan.InsertString("在脚手架全高范围内增加" + Format(nLuoDingMark, "###0") + "吊点；", False)
            Pole_gangguan.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
            Pole_gangguan.InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_XiH1.BMP", 100, 100, True, False)
            Call SetDefault(False)

            Pole_gangguan.InsertString("经过计算得到", False)
            Pole_gangguan.InsertLineString("", False)
            ' The angle line prints as =arctg[a/(b+c)]=d, where a, b and c are the first three
            ' values and d is the fourth. d is printed with three decimals and is not recomputed
            ' here, so it must already agree with the other three.
            Input(nFileNum, sigmak)
            Input(nFileNum, sigmak1)
            Input(nFileNum, sigma1)
            Input(nFileNum, Lamta)
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("1", False)
            Pole_gangguan.InsertString("=arctg[" + Format(sigmak, "###0.00"), False)
            Pole_gangguan.InsertString("/(" + Format(sigmak1, "###0.00"), False)
            Pole_gangguan.InsertString("+" + Format(sigma1, "###0.00"), False)
            Pole_gangguan.InsertString(")]=" + Format(Lamta, "###0.000"), False)
            Pole_gangguan.InsertLineString("", False)

            ' The second angle takes three values, printed as =arctg[a/b]=c, with no sum in the
            ' denominator, unlike the first.
            Input(nFileNum, sigmak)
            Input(nFileNum, sigmak1)
            Input(nFileNum, sigma1)
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("2", False)
            Pole_gangguan.InsertString("=arctg[" + Format(sigmak, "###0.00"), False)
            Pole_gangguan.InsertString("/" + Format(sigmak1, "###0.00"), False)
            Pole_gangguan.InsertString("]=" + Format(sigma1, "###0.000"), False)
            Pole_gangguan.InsertLineString("", False)

            Pole_gangguan.InsertString("考虑荷载组合，由上到下各吊点位置处内力计算为(kN)", False)
            Pole_gangguan.InsertLineString("", False)

            flag_pole = 1
            ' One line is printed per hanging point, top to bottom. If nLuoDingMark is 0 or
            ' negative, the loop does not run and no per-point values are read. The file must hold
            ' exactly nLuoDingMark groups of eight values; for example, a count of 3 consumes 24
            ' values here.
            While (flag_pole <= nLuoDingMark)
                Input(nFileNum, sigmak)
                Input(nFileNum, sigmak1)
                Input(nFileNum, sigma1)
                Input(nFileNum, Lamta)
                Input(nFileNum, Pole_Lkj)
                Input(nFileNum, StabMume)
                Input(nFileNum, Feimuda)
                Input(nFileNum, Feimie)
                ' The eight values are printed as P1, P2, Z1, Z2, T1, T2, N1, N2 in read order,
                ' each with two decimals. The variable names carry no meaning here.
                Call WriteSpace(4, False)
                Pole_gangguan.InsertString("P1=" + Format(sigmak, "###0.00") + "  ", False)
                Pole_gangguan.InsertString("P2=" + Format(sigmak1, "###0.00") + "  ", False)
                Pole_gangguan.InsertString("Z1=" + Format(sigma1, "###0.00") + "  ", False)
                Pole_gangguan.InsertString("Z2=" + Format(Lamta, "###0.00") + "  ", False)
                Pole_gangguan.InsertString("T1=" + Format(Pole_Lkj, "###0.00") + "  ", False)
                Pole_gangguan.InsertString("T2=" + Format(StabMume, "###0.00") + "  ", False)
                Pole_gangguan.InsertString("N1=" + Format(Feimuda, "###0.00") + "  ", False)
                Pole_gangguan.InsertString("N2=" + Format(Feimie, "###0.00") + "  ", False)
                Pole_gangguan.InsertLineString("", False)
                flag_pole = flag_pole + 1
            End While

            Pole_gangguan.InsertString("其中P为集中荷载，Z弹性支点力，T钢丝绳拉力，N钢丝绳水平分力。", False)
            Pole_gangguan.InsertLineString("", False)

            ' The bottom-pole axial forces come in two pairs: first the pair with wind, then the
            ' pair without wind.
            Input(nFileNum, sigmak)
            Input(nFileNum, sigmak1)
            Pole_gangguan.InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
            Pole_gangguan.InsertString(Format(sigmak, "###0.000") + "kN和", False)
            Pole_gangguan.InsertString(Format(sigmak1, "###0.000") + "kN。", False)
            Pole_gangguan.InsertLineString("", False)


            Input(nFileNum, sigmak)
            Input(nFileNum, sigmak1)
            Pole_gangguan.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
            Pole_gangguan.InsertString(Format(sigmak, "###0.000") + "kN和", False)
            Pole_gangguan.InsertString(Format(sigmak1, "###0.000") + "kN。", False)
            Pole_gangguan.InsertLineString("", False)

            ' Of the four rope values, the first is the maximum tension and the second the
            ' required breaking force. The third and fourth are printed as multiplier and divisor,
            ' so the printed order is third × first / fourth = second. For example, values 10,
            ' 100, 8 and 0.8 print 8.000×10.000/0.800=100.000kN. The result comes from the file
            ' and is not computed.
            Input(nFileNum, sigmak)
            Input(nFileNum, sigmak1)
            Input(nFileNum, sigma1)
            Input(nFileNum, Lamta)
            Pole_gangguan.InsertString("所有卸荷钢丝绳的最大拉力为", False)
            Pole_gangguan.InsertString(Format(sigmak, "###0.000") + "kN。", False)
            Pole_gangguan.InsertLineString("", False)

            Pole_gangguan.InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
            Pole_gangguan.InsertString(Format(sigma1, "###0.000") + "×", False)
            Pole_gangguan.InsertString(Format(sigmak, "###0.000") + "/", False)
            Pole_gangguan.InsertString(Format(Lamta, "###0.000") + "=", False)
            Pole_gangguan.InsertString(Format(sigmak1, "###0.000") + "kN。", False)
            Pole_gangguan.InsertLineString("", False)

            ' The required diameter is read as text and printed verbatim, so the file controls its
            ' wording. The chosen diameter read after the flag is printed with one decimal.
            Input(nFileNum, strTemp)
            Input(nFileNum, nFlag_Stab)
            Input(nFileNum, sigmak)
            Pole_gangguan.InsertString("经计算所需钢丝绳直径：" + strTemp, False)
            Pole_gangguan.InsertLineString("", False)
            Pole_gangguan.InsertString("实际选择钢丝绳直径" + Format(sigmak, "###0.0") + "mm", False)
            Pole_gangguan.InsertLineString("", False)
            ' Only a flag of exactly 1 counts as satisfied; any other value prints the failure
            ' line and clears gblnOpt.
            If (nFlag_Stab = 1) Then
                Call WriteW("实际选择钢丝绳满足要求!", True, True, False)
            Else
                Call WriteW("实际选择钢丝绳不满足要求！", False, True, True)
                ' This method only ever sets gblnOpt to False, so one failed check anywhere keeps
                ' the overall result failed until other code resets it.
                gblnOpt = False
            End If
            ' SetDefault after each WriteW restores the normal style before the next plain text.
            Call SetDefault(False)
            Pole_gangguan.InsertLineString("", False)
            Pole_gangguan.InsertString("吊环强度计算公式为    ", False)
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            Pole_gangguan.InsertString(" = N / A < [f]", False)
            Pole_gangguan.InsertLineString("", False)
            Pole_gangguan.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
            Call WriteUpNote("2", False)
            Pole_gangguan.InsertString("；", False)
            Pole_gangguan.InsertLineString("", False)
            Pole_gangguan.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
            Pole_gangguan.InsertLineString("", False)
            ' The ring result lines are written after SetRed_Color and before the SetDefault
            ' below.
            Call SetRed_Color(False)
            Input(nFileNum, sigmak)
            Input(nFileNum, Pole_GD)
            ' The printed expression is (N×4/3.1416/65/2) raised to 1/2, that is, the square root
            ' of the force spread over two cross sections at [f] = 65. For example, 13000 gives a
            ' radicand of about 127.3 and a root of about 11.3. The printed diameter is simply the
            ' integer read from the file.
            Pole_gangguan.InsertString("经过计算得到，选择吊环的直径要至少", False)
            Pole_gangguan.InsertString("(" + Format(sigmak, "###0.000") + "×4/3.1416/65/2)", False)
            Call WriteUpNote("1/2", False)
            Pole_gangguan.InsertString("=" + Format(Pole_GD, "###0") + "mm。", False)
            Pole_gangguan.InsertLineString("", False)
            Call SetDefault(False)
        ElseIf (nMark_Luod = 3) Then
            '-- 完全卸荷公式
            Pole_gangguan.InsertString("0.卸荷计算[规范外内容，供参考]", False)
            ' Mode 3 uses the same layout as mode 2 but has no per-point loop. After the two
            ' angles it reads the with-wind and without-wind axial forces first, and only then one
            ' line of four forces, so the read order differs from mode 2 even where the text
            ' matches.
            Pole_gangguan.InsertLineString("", False)
            Pole_gangguan.InsertString("卸荷吊点按照完全卸荷计算方法。", False)
            Pole_gangguan.InsertLineString("", False)
            Pole_gangguan.InsertString("在脚手架全高范围内增加" + Format(nLuoDingMark, "###0") + "吊点；", False)
            Pole_gangguan.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
            Pole_gangguan.InsertLineString("", False)
            Pole_gangguan.InsertString("计算中脚手架的竖向荷载按照吊点数平均分配。", False)
            Pole_gangguan.InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_XiH2.BMP", 100, 100, True, False)
            Call SetDefault(False)

            Pole_gangguan.InsertLineString("", False)
            Pole_gangguan.InsertString("经过计算得到", False)
            Pole_gangguan.InsertLineString("", False)
            Input(nFileNum, sigmak)
            Input(nFileNum, sigmak1)
            Input(nFileNum, sigma1)
            Input(nFileNum, Lamta)
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("1", False)
            Pole_gangguan.InsertString("=arctg[" + Format(sigmak, "###0.00"), False)
            Pole_gangguan.InsertString("/(" + Format(sigmak1, "###0.00"), False)
            Pole_gangguan.InsertString("+" + Format(sigma1, "###0.00"), False)
            Pole_gangguan.InsertString(")]=" + Format(Lamta, "###0.000"), False)
            Pole_gangguan.InsertLineString("", False)

            Input(nFileNum, sigmak)
            Input(nFileNum, sigmak1)
            Input(nFileNum, sigma1)
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("2", False)
            Pole_gangguan.InsertString("=arctg[" + Format(sigmak, "###0.00"), False)
            Pole_gangguan.InsertString("/" + Format(sigmak1, "###0.00"), False)
            Pole_gangguan.InsertString("]=" + Format(sigma1, "###0.000"), False)
            Pole_gangguan.InsertLineString("", False)


            Input(nFileNum, sigmak)
            Input(nFileNum, sigmak1)
            Pole_gangguan.InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
            Pole_gangguan.InsertString(Format(sigmak, "###0.000") + "kN和", False)
            Pole_gangguan.InsertString(Format(sigmak1, "###0.000") + "kN。", False)
            Pole_gangguan.InsertLineString("", False)


            Input(nFileNum, sigmak)
            Input(nFileNum, sigmak1)
            Pole_gangguan.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
            Pole_gangguan.InsertString(Format(sigmak, "###0.000") + "kN和", False)
            Pole_gangguan.InsertString(Format(sigmak1, "###0.000") + "kN。", False)
            Pole_gangguan.InsertLineString("", False)

            Pole_gangguan.InsertString("考虑荷载组合，各吊点位置处内力计算为(kN)", False)
            Pole_gangguan.InsertLineString("", False)

            ' Only one set of four values is read here, whatever nLuoDingMark is.
            Input(nFileNum, sigmak)
            Input(nFileNum, sigmak1)
            Input(nFileNum, sigma1)
            Input(nFileNum, Lamta)
            Pole_gangguan.InsertString("T1=" + Format(sigmak, "###0.00") + "  ", False)
            Pole_gangguan.InsertString("T2=" + Format(sigmak1, "###0.00") + "  ", False)
            Pole_gangguan.InsertString("F1=" + Format(sigma1, "###0.00") + "  ", False)
            Pole_gangguan.InsertString("F2=" + Format(Lamta, "###0.00") + "  ", False)
            Pole_gangguan.InsertLineString("", False)

            Pole_gangguan.InsertString("其中T钢丝绳拉力，F钢丝绳水平分力。", False)
            Pole_gangguan.InsertLineString("", False)

            ' This uses the same four-value rope record and the same printing order as mode 2.
            Input(nFileNum, sigmak)
            Input(nFileNum, sigmak1)
            Input(nFileNum, sigma1)
            Input(nFileNum, Lamta)
            Pole_gangguan.InsertString("所有卸荷钢丝绳的最大拉力为", False)
            Pole_gangguan.InsertString(Format(sigmak, "###0.000") + "kN。", False)
            Pole_gangguan.InsertLineString("", False)

            Pole_gangguan.InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
            Pole_gangguan.InsertString(Format(sigma1, "###0.000") + "×", False)
            Pole_gangguan.InsertString(Format(sigmak, "###0.000") + "/", False)
            Pole_gangguan.InsertString(Format(Lamta, "###0.000") + "=", False)
            Pole_gangguan.InsertString(Format(sigmak1, "###0.000") + "kN。", False)
            Pole_gangguan.InsertLineString("", False)

            Input(nFileNum, strTemp)
            Input(nFileNum, nFlag_Stab)
            Input(nFileNum, sigmak)
            Pole_gangguan.InsertString("经计算所需钢丝绳直径：" + strTemp, False)
            Pole_gangguan.InsertLineString("", False)
            Pole_gangguan.InsertString("实际选择钢丝绳直径" + Format(sigmak, "###0.0") + "mm", False)
            Pole_gangguan.InsertLineString("", False)
            If (nFlag_Stab = 1) Then
                Call WriteW("实际选择钢丝绳满足要求!", True, True, False)
            Else
                Call WriteW("实际选择钢丝绳不满足要求！", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            Pole_gangguan.InsertLineString("", False)
            Pole_gangguan.InsertString("吊环强度计算公式为     ", False)
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            ' Mode 3 labels the ring force T instead of N. The remaining reads (ring force, then
            ' integer diameter) match mode 2.
            Pole_gangguan.InsertString(" = T / A < [f]", False)
            Pole_gangguan.InsertLineString("", False)
            Pole_gangguan.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
            Call WriteUpNote("2", False)
            Pole_gangguan.InsertString("；", False)
            Pole_gangguan.InsertLineString("", False)
            Pole_gangguan.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
            Pole_gangguan.InsertLineString("", False)
            Call SetRed_Color(False)
            Input(nFileNum, sigmak)
            Input(nFileNum, Pole_GD)
            Pole_gangguan.InsertString("经过计算得到，选择吊环的直径要至少", False)
            Pole_gangguan.InsertString("(" + Format(sigmak, "###0.000") + "×4/3.1416/65/2)", False)
            Call WriteUpNote("1/2", False)
            Pole_gangguan.InsertString("=" + Format(Pole_GD, "###0") + "mm。", False)
            Pole_gangguan.InsertLineString("", False)
            Call SetDefault(False)
        End If

        ' 0 means single poles. 1 doubles the area and modulus at the bottom. 2 doubles them and
        ' then applies a 0.7 reduction, so the double-pole section is 2 × 0.7 = 1.4 times a single
        ' tube; 1.4 is the divisor used later at the transition point.
        Input(nFileNum, nDoublePoleH)
        If (nDoublePoleH = 1) Then
            Pole_gangguan.InsertString("单双立杆交接位置和双立杆底部均需要立杆稳定性计算。", False)
            Pole_gangguan.InsertLineString("", False)
            Pole_gangguan.InsertString("双立杆底部的钢管截面面积和模量按照两倍的单钢管截面考虑。", False)
            Pole_gangguan.InsertLineString("", False)
        ElseIf (nDoublePoleH = 2) Then
            Pole_gangguan.InsertString("单双立杆交接位置和双立杆底部均需要立杆稳定性计算。", False)
            Pole_gangguan.InsertLineString("", False)
            Pole_gangguan.InsertString("参照施工手册计算方法，双立杆底部的钢管截面面积和模量按照两倍的单钢管截面的0.7折减考虑。", False)
            Pole_gangguan.InsertLineString("", False)
        End If

        ' The windless check is always written, whatever the unloading and double-pole flags were.
        Call WriteT3("1.不考虑风荷载时,立杆的稳定性计算", False)
        Call WriteSpace(4, False)
        ' nMark_GuiFan 0, 2 or 3 selects the WK-N formula images and prefixes printed stresses
        ' with gfImp_XiShu. Every other value uses the CAL_POL images and prints no factor. The
        ' same test recurs in each stress line.
        If (nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3) Then
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-N-1.bmp", 100, 100, True, False)
        Else
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL2.BMP", 100, 100, True, False)
        End If
        Call SetDefault(False)

        ' Both axial forces are always read: the bottom force first, then the transition force.
        ' sigmak holds the transition force until the transition-point stress line below, so
        ' nothing may overwrite it before then.
        Input(nFileNum, sigma0)
        Input(nFileNum, sigmak)
        If (nDoublePoleH = 0) Then
            Pole_gangguan.InsertString("其中 N —— 立杆的轴心压力设计值，N=" + Format(sigma0, "###0.000") + "kN；", False)
        Else
            Pole_gangguan.InsertString("其中 N —— 立杆的轴心压力设计值，底部N=" + Format(sigma0, "###0.000") + "kN，", False)
            Pole_gangguan.InsertString("单双立杆交接位置N=" + Format(sigmak, "###0.000") + "kN；", False)
        End If
        Pole_gangguan.InsertLineString("", False)

        Input(nFileNum, Pole_xs)                      ' 计算立杆的截面回转半径
        ' i is in cm; it is multiplied by 10 below to give mm for the slenderness ratio.
        Pole_gangguan.InsertString("　　 i —— 计算立杆的截面回转半径，i=" + Format(Pole_xs, "###0.00") + "cm；", False)
        Pole_gangguan.InsertLineString("", False)
        ' k is fixed text here. The same 1.155 is divided out again in the allowable slenderness
        ' check below.
        Pole_gangguan.InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
        Pole_gangguan.InsertLineString("", False)
        Input(nFileNum, Pole_u)                       ' 计算长度系数
        Pole_gangguan.InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" + Format(Pole_u, "###0.000") + "；", False)
        Pole_gangguan.InsertLineString("", False)

        ' h and l0 are both read. l0 is printed as the result of 1.155 × u × h but is not
        ' recomputed, so the file value must already match.
        Input(nFileNum, Pole_H)
        Input(nFileNum, Pole_Lb)
        Pole_gangguan.InsertString("　　 l", False)
        Call WriteDownNote("0", False)
        Pole_gangguan.InsertString(" —— 计算长度 (m),由公式 l", False)
        Call WriteDownNote("0", False)
        Pole_gangguan.InsertString(" = kuh 确定，l", False)
        Call WriteDownNote("0", False)
        Pole_gangguan.InsertString("=1.155×" + Format(Pole_u, "###0.000"), False)
        Pole_gangguan.InsertString("×" + Format(Pole_H, "###0.000"), False)
        Pole_gangguan.InsertString("=" + Format(Pole_Lb, "###0.000") + "m；", False)
        Pole_gangguan.InsertLineString("", False)

        Input(nFileNum, Pole_A)                      ' 立杆横截面积
        Pole_gangguan.InsertString("　　 A", False)
        Pole_gangguan.InsertString(" —— 立杆净截面面积，A", False)
        ' A is read in cm². The stress lines print it ×100 as mm², so 4.24 cm² becomes 424.
        Pole_gangguan.InsertString("=" + Format(Pole_A, "###0.000") + "cm", False)
        Call WriteUpNote("2", False)
        Pole_gangguan.InsertString("；", False)
        Pole_gangguan.InsertLineString("", False)


        Input(nFileNum, Pole_W)                        ' 立杆截面模量
        Pole_gangguan.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
        ' W is read in cm³. The wind formula prints it ×1000 as mm³.
        Pole_gangguan.InsertString("=" + Format(Pole_W, "###0.000") + "cm", False)
        Call WriteUpNote("3", False)
        Pole_gangguan.InsertString("；", False)
        Pole_gangguan.InsertLineString("", False)


        Input(nFileNum, Pole_Lamta)                 ' 长细比
        Pole_gangguan.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 7, False)
        Pole_gangguan.InsertString(" —— 长细比，为", False)
        ' Slenderness is printed as l0 in mm over i in mm. For example, l0 = 3.12 m and i = 1.60
        ' cm print 3120/16, followed by the file's ratio, 195.
        Pole_gangguan.InsertString(Format(Pole_Lb * 1000, "###0") + "/", False)
        Pole_gangguan.InsertString(Format(Pole_xs * 10, "###0") + "=", False)
        Pole_gangguan.InsertLineString(Format(Pole_Lamta, "###0"), False)


        ' 查JGJ130,P52,表5.1.6
        Dim Pole_xs_10fmj As Single
        ' The allowable check drops k: dividing l0 by 1.155 leaves u × h. With l0 = 3.12 m and i =
        ' 1.60 cm, the ratio is 3120/1.155/16 ≈ 169. This ratio is computed here rather than read
        ' from the file.
        Pole_xs_10fmj = Pole_Lb / 1.155 * 1000 / (Pole_xs * 10)
        Pole_gangguan.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 7, False)
        Call WriteDownNote("0", False)
        Pole_gangguan.InsertString(" —— 允许长细比(k取1)，为", False)
        Pole_gangguan.InsertString(Format(Pole_Lb / 1.155 * 1000, "###0") + "/", False)
        Pole_gangguan.InsertString(Format(Pole_xs * 10, "###0") + "=", False)
        Pole_gangguan.InsertString(Format(Pole_xs_10fmj, "###0"), False)
        ' The limit is 210, or 230 when m_Type is 0, and a ratio equal to the limit passes. The
        ' 169 from the example above passes under either limit.
        Dim Pole_xs_10per As Single = 210
        If m_Type = 0 Then Pole_xs_10per = 230
        If Pole_xs_10fmj <= Pole_xs_10per Then
            Pole_gangguan.InsertString(" ≤" + Format(Pole_xs_10per, "###0"), False)
            Call WriteW("     长细比验算满足要求!", True, True, False)
        Else
            Pole_gangguan.InsertString(" ＞" + Format(Pole_xs_10per, "###0"), False)
            Call WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If

        ' The stability coefficient is read from the file, not looked up here. It is printed with
        ' three decimals here but with two in the stress formula below.
        Input(nFileNum, Pole_l)
        Pole_gangguan.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        Pole_gangguan.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        Call WriteDownNote("0", False)
        Pole_gangguan.InsertString("/i 的结果查表得到", False)
        Pole_gangguan.InsertString(Format(Pole_l, "###0.000") + "；", False)
        Pole_gangguan.InsertLineString("", False)


        Input(nFileNum, Pole_u)                         ' 立杆钢管受力计算
        ' The stress is copied out of Pole_u because the next read puts [f] into Pole_u; without
        ' the copy, the formula line would print [f] as its result.
        Pole_kuL0 = Pole_u
        Pole_gangguan.InsertString("　　 ", False)
        Call PowerBmp.InsertLaDing(strPath, 6, False)
        Pole_gangguan.InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False)
        Call WriteUpNote("2", False)
        Pole_gangguan.InsertLineString(")；", False)
        Call SetDefault(False)

        Input(nFileNum, Pole_u)
        Pole_gangguan.InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)
        Pole_gangguan.InsertString("[f]=" + Format(Pole_u, "###0.00") + "N/mm", False)
        Call WriteUpNote("2", False)
        Pole_gangguan.InsertString("；", False)
        Pole_gangguan.InsertLineString("", False)

        If (nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3) Then
            Pole_gangguan.InsertLineString("经计算得到: ", False)
            ' gfImp_XiShu is printed with one decimal, and N is converted from kN to N.
            Pole_gangguan.InsertString("    σ=" + Format(gfImp_XiShu, "###0.0") + "×" + Format(sigma0 * 1000, "###0"), False)
        Else
            Pole_gangguan.InsertLineString("经计算得到: ", False)
            Pole_gangguan.InsertString("    σ=" + Format(sigma0 * 1000, "###0"), False)
        End If

        ' The stress is printed as N/(φ×A) with A in mm². For example, 20.5 kN, φ = 0.186 and A =
        ' 4.24 cm² print 20500/(0.19×424), while the value after = is the stress read from the
        ' file.
        Pole_gangguan.InsertString("/(" + Format(Pole_l, "###0.00"), False)
        Pole_gangguan.InsertString("×" + Format(Pole_A * 100, "###0"), False)
        Pole_gangguan.InsertString(")=" + Format(Pole_kuL0, "###0.000") + "N/mm", False)
        Call WriteUpNote("2", False)
        Pole_gangguan.InsertString("；", False)
        Pole_gangguan.InsertLineString("", False)

        Input(nFileNum, nMark_WindSliu)            ' 单双杆位置立杆稳定性是否满足的标志
        ' The flag alone decides pass or fail. The wording depends on whether the nDoublePoleH
        ' read earlier is 0 (single poles) or not.
        If (nDoublePoleH = 0) Then
            If nMark_WindSliu = 1 Then
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求! 建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If
        Else
            If nMark_WindSliu = 1 Then
                WriteW(" 不考虑风荷载时，双立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW(" 不考虑风荷载时，双立杆的稳定性计算 σ> [f],不满足要求! 建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If
        End If
        Call SetDefault(False)

        ' nDoublePoleH is read again and replaces the earlier value, so this new value also
        ' governs the wording of the wind section. The value read next gates the transition-point
        ' check.
        Input(nFileNum, nDoublePoleH)
        Input(nFileNum, Pole_u)
        ' A stress and a flag for the transition point are read only when the layout is double (1
        ' or 2) and the gate value exceeds 1.0. Otherwise the file must not contain them.
        If (nDoublePoleH = 1 Or nDoublePoleH = 2) And (Pole_u > 1.0) Then
            If (nDoublePoleH = 1) Then
                ' This backs out the single-tube section for the transition point: halve for
                ' layout 1, divide by 1.4 for layout 2 (for example, 5.936 cm² / 1.4 = 4.24 cm²).
                ' The changes persist, but the wind section reads A and W afresh before using
                ' them.
                Pole_A = Pole_A / 2
                Pole_W = Pole_W / 2
            ElseIf (nDoublePoleH = 2) Then
                Pole_A = Pole_A / 1.4
                Pole_W = Pole_W / 1.4
            End If

            Input(nFileNum, Pole_u)           '立杆钢管受力验算
            If (nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3) Then
                Pole_gangguan.InsertString("　　 经计算得到单双立杆交接位置", False)
                ' This line uses sigmak, the transition-point force read before the windless
                ' formulas.
                Pole_gangguan.InsertString("σ=" + Format(gfImp_XiShu, "###0.0") + "×" + Format(sigmak * 1000, "###0"), False)
            Else
                Pole_gangguan.InsertString("　　 经计算得到单双立杆交接位置", False)
                Pole_gangguan.InsertString("σ=" + Format(sigmak * 1000, "###0"), False)
            End If

            Pole_gangguan.InsertString("/(" + Format(Pole_l, "###0.00"), False)
            Pole_gangguan.InsertString("×" + Format(Pole_A * 100, "###0"), False)
            Pole_gangguan.InsertString(")=" + Format(Pole_u, "###0.000") + "N/mm", False)
            Call WriteUpNote("2", False)
            Pole_gangguan.InsertString("；", False)
            Pole_gangguan.InsertLineString("", False)

            Input(nFileNum, nMark_WindSliu) '单双立杆是否满足的标志
            If (nMark_WindSliu = 1) Then
                WriteW("不考虑风荷载时，单双立杆交接位置的立杆稳定性计算 σ<[f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时，单双立杆交接位置的立杆稳定性计算 σ>[f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
        End If
        ' The blank line and SetDefault run whether or not the transition check was written.
        Pole_gangguan.InsertLineString("", False)
        Call SetDefault(False)

        '---- 2.考虑风荷载时,立杆的稳定性计算
        Input(nFileNum, nCalcWind)
        ' The wind check is read and written only when this flag is 1; otherwise the method reads
        ' nothing more.
        If (nCalcWind = 1) Then
            Call WriteT3("2.考虑风荷载时,立杆的稳定性计算", False)
            Call WriteSpace(16, False)
            If (nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3) Then
                Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-N-2.bmp", 100, 100, True, False)
            Else
                Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL1.BMP", 100, 100, True, False)
            End If

            Call SetDefault(False)
            ' The wind section repeats the windless reads in the same order (N values, i, u, h,
            ' l0, A, W, slenderness, φ), then adds the wind moment before the stress. Each value
            ' is read again rather than reused.
            Input(nFileNum, sigma0)
            Input(nFileNum, sigmak)
            ' nDoublePoleH here is the value re-read after the windless check.
            If (nDoublePoleH = 0) Then
                Pole_gangguan.InsertString("其中 N —— 立杆的轴心压力设计值，N=" + Format(sigma0, "###0.000") + "kN；", False)
            Else
                Pole_gangguan.InsertString("其中 N —— 立杆的轴心压力设计值，底部N=" + Format(sigma0, "###0.000") + "kN，", False)
                Pole_gangguan.InsertString("单双立杆交接位置N=" + Format(sigmak, "###0.000") + "kN；", False)
            End If
            Pole_gangguan.InsertLineString("", False)

            Input(nFileNum, Pole_xs)                      ' 计算立杆的截面回转半径
            Pole_gangguan.InsertString("　　 i —— 计算立杆的截面回转半径，i=" + Format(Pole_xs, "###0.00") + "cm；", False)
            Pole_gangguan.InsertLineString("", False)
            Pole_gangguan.InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
            Pole_gangguan.InsertLineString("", False)
            Input(nFileNum, Pole_u)                       ' 计算长度系数
            Pole_gangguan.InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" + Format(Pole_u, "###0.000") + "；", False)
            Pole_gangguan.InsertLineString("", False)

            Input(nFileNum, Pole_H)
            Input(nFileNum, Pole_Lb)
            Pole_gangguan.InsertString("　　 l", False)
            Call WriteDownNote("0", False)
            Pole_gangguan.InsertString(" —— 计算长度 (m),由公式 l", False)
            Call WriteDownNote("0", False)
            Pole_gangguan.InsertString(" = kuh 确定，l", False)
            Call WriteDownNote("0", False)
            Pole_gangguan.InsertString("=1.155×" + Format(Pole_u, "###0.000"), False)
            Pole_gangguan.InsertString("×" + Format(Pole_H, "###0.000"), False)
            Pole_gangguan.InsertString("=" + Format(Pole_Lb, "###0.000") + "m；", False)
            Pole_gangguan.InsertLineString("", False)

            Input(nFileNum, Pole_A)                      ' 立杆横截面积
            Pole_gangguan.InsertString("　　 A", False)
            Pole_gangguan.InsertString(" —— 立杆净截面面积，A", False)
            Pole_gangguan.InsertString("=" + Format(Pole_A, "###0.000") + "cm", False)
            Call WriteUpNote("2", False)
            Pole_gangguan.InsertString("；", False)
            Pole_gangguan.InsertLineString("", False)

            Input(nFileNum, Pole_W)                        ' 立杆截面模量
            Pole_gangguan.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            Pole_gangguan.InsertString("=" + Format(Pole_W, "###0.000") + "cm", False)
            Call WriteUpNote("3", False)
            Pole_gangguan.InsertString("；", False)
            Pole_gangguan.InsertLineString("", False)


            Input(nFileNum, Pole_Lamta)                 ' 长细比
            Pole_gangguan.InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 7, False)
            Pole_gangguan.InsertString(" —— 长细比，为", False)
            Pole_gangguan.InsertString(Format(Pole_Lb * 1000, "###0") + "/", False)
            Pole_gangguan.InsertString(Format(Pole_xs * 10, "###0") + "=", False)
            Pole_gangguan.InsertLineString(Format(Pole_Lamta, "###0"), False)


            ' 查JGJ130,P52,表5.1.6
            Pole_xs_10fmj = Pole_Lb / 1.155 * 1000 / (Pole_xs * 10)
            ' This uses the same allowable-slenderness computation and limits as the windless
            ' check, recomputed from the re-read l0 and i.
            Pole_gangguan.InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 7, False)
            Call WriteDownNote("0", False)
            Pole_gangguan.InsertString(" —— 允许长细比(k取1)，为", False)
            Pole_gangguan.InsertString(Format(Pole_Lb / 1.155 * 1000, "###0") + "/", False)
            Pole_gangguan.InsertString(Format(Pole_xs * 10, "###0") + "=", False)
            Pole_gangguan.InsertString(Format(Pole_xs_10fmj, "###0"), False)
            Pole_xs_10per = 210
            If m_Type = 0 Then Pole_xs_10per = 230
            ' As in the windless check, a ratio exactly equal to the limit passes.
            If Pole_xs_10fmj <= Pole_xs_10per Then
                Pole_gangguan.InsertString(" ≤" + Format(Pole_xs_10per, "###0"), False)
                Call WriteW("     长细比验算满足要求!", True, True, False)
            Else
                Pole_gangguan.InsertString(" >" + Format(Pole_xs_10per, "###0"), False)
                Call WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If

            Input(nFileNum, Pole_l)
            Pole_gangguan.InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            Pole_gangguan.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            Call WriteDownNote("0", False)
            Pole_gangguan.InsertString("/i 的结果查表得到", False)
            Pole_gangguan.InsertString(Format(Pole_l, "###0.000") + "；", False)
            Pole_gangguan.InsertLineString("", False)

            '立杆钢管受力计算
            Input(nFileNum, Pole_Wm)
            ' M_W is read in kN·m and printed ×1000×1000 as N·mm, while W is printed ×1000 as mm³.
            ' For 0.1 kN·m and 4.49 cm³, the bending term prints 100000/4490, about 22.3 N/mm².
            Pole_gangguan.InsertString("　　 M", False)
            Call WriteDownNote("W", False)
            Pole_gangguan.InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，M", False)
            Call WriteDownNote("W", False)
            Pole_gangguan.InsertString("=" + Format(Pole_Wm, "###0.000") + "kN.m；", False)
            Pole_gangguan.InsertLineString("", False)

            Input(nFileNum, Pole_u)
            ' The stress is copied for the same reason as in the windless section: Pole_u is
            ' overwritten next by [f].
            Pole_kuL0 = Pole_u
            Pole_gangguan.InsertString("　　 ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)
            Pole_gangguan.InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False)
            Call WriteUpNote("2", False)
            Pole_gangguan.InsertLineString(")；", False)
            Call SetDefault(False)

            Input(nFileNum, Pole_u)
            ' The unit here is written through WriteZWL_U_D with a #2# marker in the string, where
            ' the windless section uses a separate WriteUpNote call.
            WriteZWL_U_D("　　[f] —— 钢管立杆抗压强度设计值，[f]=" + Format(Pole_u, "###0.00") + "N/mm#2#；", True, False)
            Pole_gangguan.InsertString("经计算得到 ", False)
            ' The stress is printed as N/(φA) + M_W/W. For codes 0, 2 and 3, both terms carry the
            ' gfImp_XiShu prefix; otherwise neither does.
            If (nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3) Then
                Pole_gangguan.InsertString("    σ=" + Format(gfImp_XiShu, "###0.0") + "×" + Format(sigma0 * 1000, "###0"), False)
                Pole_gangguan.InsertString("/(" + Format(Pole_l, "###0.00"), False)
                Pole_gangguan.InsertString("×" + Format(Pole_A * 100, "###0"), False)
                Pole_gangguan.InsertString(")+" + Format(gfImp_XiShu, "###0.0") + "×" + Format(Pole_Wm * 1000 * 1000, "###0"), False)
                Pole_gangguan.InsertString("/" + Format(Pole_W * 1000, "###0"), False)
                Pole_gangguan.InsertString("=" + Format(Pole_kuL0, "###0.000") + "N/mm", False)
                Call WriteUpNote("2", False)
                Pole_gangguan.InsertString("；", False)
            Else
                Pole_gangguan.InsertString("    σ=" + Format(sigma0 * 1000, "###0"), False)
                Pole_gangguan.InsertString("/(" + Format(Pole_l, "###0.00"), False)
                Pole_gangguan.InsertString("×" + Format(Pole_A * 100, "###0"), False)
                Pole_gangguan.InsertString(")+" + Format(Pole_Wm * 1000 * 1000, "###0"), False)
                Pole_gangguan.InsertString("/" + Format(Pole_W * 1000, "###0"), False)
                Pole_gangguan.InsertString("=" + Format(Pole_kuL0, "###0.000") + "N/mm", False)
                Call WriteUpNote("2", False)
                Pole_gangguan.InsertString("；", False)
            End If

            Pole_gangguan.InsertLineString("", False)

            Input(nFileNum, nMark_WindSliu)            ' 单双杆位置立杆稳定性是否满足的标志
            ' The pass/fail wording is split the same way as in the windless check.
            If (nDoublePoleH = 0) Then
                If nMark_WindSliu = 1 Then
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!建议调整立杆间距或步距!", False, True, True)
                    gblnOpt = False
                End If
            Else
                If nMark_WindSliu = 1 Then
                    WriteW(" 考虑风荷载时，双立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW(" 考虑风荷载时，双立杆的稳定性计算 σ> [f],不满足要求!建议调整立杆间距或步距!", False, True, True)
                    gblnOpt = False
                End If
            End If
            Pole_gangguan.InsertLineString("", False)
            Call SetDefault(False)

            ' The layout flag and gate value are read again for the wind transition point, with
            ' the same condition and the same section reductions as the windless transition check.
            Input(nFileNum, nDoublePoleH)
            Input(nFileNum, Pole_u)
            If (nDoublePoleH = 1 Or nDoublePoleH = 2) And (Pole_u > 1.0) Then
                If (nDoublePoleH = 1) Then
                    Pole_A = Pole_A / 2
                    Pole_W = Pole_W / 2
                ElseIf (nDoublePoleH = 2) Then
                    Pole_A = Pole_A / 1.4
                    Pole_W = Pole_W / 1.4
                End If

                Input(nFileNum, Pole_u)           '立杆钢管受力验算
                Pole_gangguan.InsertString("　　 经计算得到单双立杆交接位置", False)
                If (nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3) Then
                    ' sigmak here is the transition force read at the start of the wind section,
                    ' not the windless one.
                    Pole_gangguan.InsertString("σ=" + Format(gfImp_XiShu, "###0.0") + "×" + Format(sigmak * 1000, "###0"), False)
                Else
                    Pole_gangguan.InsertString("σ=" + Format(sigmak * 1000, "###0"), False)
                End If

                Pole_gangguan.InsertString("/(" + Format(Pole_l, "###0.00"), False)
                Pole_gangguan.InsertString("×" + Format(Pole_A * 100, "###0"), False)
                ' The bending term reuses Pole_Wm with the reduced W, so the printed divisor is
                ' the single-tube modulus in mm³.
                Pole_gangguan.InsertString(")+" + Format(Pole_Wm * 1000 * 1000, "###0"), False)
                Pole_gangguan.InsertString("/" + Format(Pole_W * 1000, "###0"), False)
                Pole_gangguan.InsertString("=" + Format(Pole_u, "###0.000") + "N/mm", False)
                Call WriteUpNote("2", False)
                Pole_gangguan.InsertString("；", False)
                Pole_gangguan.InsertLineString("", False)

                Input(nFileNum, nMark_WindSliu) '单双立杆是否满足的标志
                If (nMark_WindSliu = 1) Then
                    WriteW("考虑风荷载时，单双立杆交接位置的立杆稳定性计算 σ<[f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时，单双立杆交接位置的立杆稳定性计算 σ>[f],不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            End If
            ' The blank line and SetDefault run whether or not the wind transition point was
            ' checked.
            Pole_gangguan.InsertLineString("", False)
            Call SetDefault(False)
        End If

        ' 内存释放
        Pole_gangguan = Nothing

    End Sub

End Class
