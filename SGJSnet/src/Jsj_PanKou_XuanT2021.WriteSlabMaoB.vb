' Writes four sections of a calculation report into the rich-text control held by
' frmTestMyControl: slab anchorage, lifting ring, horizontal steel beam stability and diagonal-rod
' weld. Each routine reads already-computed results one by one from an open file with Input. It
' then lays them out with formula bitmaps, subscripts and superscripts; only unit conversions and
' one 0.95 factor are computed here. Because the reads go by position, each routine must read
' exactly the values, types and order that the file holds, including values it never prints. Any
' failed check sets the shared gblnOpt to False.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility


Partial Public Class Jsj_PanKou_XuanT2021
    Inherits ClsBK

    ''' <summary>
    ''' Writes section 1, either the U-shaped bar ring check or the bolt checks chosen from stored
    ''' form data, and then section 2, the slab negative-moment reinforcement. Both section 1
    ''' branches must leave the file at the same record, so section 2 starts at the moment value.
    ''' </summary>
    Private Sub WriteSlabMaoB(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim wucha As Single
        Dim r1 As Single
        Dim r As Single
        Dim f As Single
        Dim Lc As Single
        Dim uc As Single
        Dim M As Single
        Dim d As Single
        Dim i1 As Single
        Dim j1 As Single
        Dim h0 As Single
        Dim N1 As Integer
        Dim d1 As Single
        Dim buhege As Integer

        ' Local alias to the form's report control; text goes in at its insertion point, so the
        ' order of the calls below is the order of the report.
        Dim MyRechTemp As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        Dim ntype_mxby As Integer
        Dim dlx As Single

        ' Val yields 0 for text that does not begin with a number, so a missing or non-numeric
        ' setting goes to the bolt branch; only exactly 1 selects the ring branch. dlx is the
        ' chosen ring diameter, compared below with the required one.
        ntype_mxby = Val(Data.getdata(Data.FindValue("悬挑式水平支撑梁与楼板连接", "")))
        dlx = Val(Data.getdata(Data.FindValue("钢筋拉环直径", "")))

        If ntype_mxby = 1 Then
            '钢筋拉环
            '1.当采用钢筋拉环时
            WriteT3("1.水平钢梁与楼板压点如果采用钢筋拉环，拉环强度计算如下：", False)
            MyRechTemp.InsertLineString("", False)


            ' The first ring record is the ring force in kN; for example, 12.5 prints as
            ' "=12.500kN".
            Input(nFileNum, r1)
            MyRechTemp.InsertString("水平钢梁与楼板压点的拉环受力R", False)
            MyRechTemp.InsertString("=" & Format(r1, "###0.000") & "kN   ", False)
            MyRechTemp.InsertLineString("", False)
            MyRechTemp.InsertString("水平钢梁与楼板压点的拉环强度计算公式为", False)
            MyRechTemp.InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_LA.BMP", 100, 100, True, False)

            SetDefault(False)


            MyRechTemp.InsertString("其中[f]为拉环钢筋抗拉强度，每个拉环按照两个截面计算，按照《混凝土结构设计规范》9.7.6  [f] = 65N/mm", False)
            WriteUpNote("2", False)
            MyRechTemp.InsertString("；", False)
            MyRechTemp.InsertLineString("", False)

            ' Ring count, then ring steel strength. The 0.85 reduction sentence appears only for
            ' more than one ring, so a count of 0 or 1 prints the short line.
            Input(nFileNum, N1)
            Input(nFileNum, f)

            If N1 > 1 Then
                MyRechTemp.InsertString("压点处采用" & Format(N1, "###0") & "个 U 形钢筋拉环连接，承载能力乘以0.85的折减系数；钢筋拉环抗拉强度为" & Format(f, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                MyRechTemp.InsertLineString("；", False)
            Else
                MyRechTemp.InsertLineString("压点处采用" & Format(N1, "###0") & "个 U 形钢筋拉环连接；", False)
            End If

            SetDefault(False)
            MyRechTemp.InsertLineString("", False)

            SetRed_Color(False)
            ' The required diameter d is read from the file, not computed. The formula line only
            ' echoes its inputs with the force scaled to N, so r1 = 12.5 shows as
            ' 12500×4/(3.1416×f×2).
            Input(nFileNum, d)
            MyRechTemp.InsertString("所需要的水平钢梁与楼板压点的拉环最小直径 D=[", False)
            MyRechTemp.InsertString(Format(r1 * 1000, "###0") & "×4/(3.1416×" & Format(f, "###0.00") & "×2)]", False)
            WriteUpNote("1/2", False)
            SetRed_Color(False)
            MyRechTemp.InsertString("=" & Format(d, "###0") & "mm", False)
            MyRechTemp.InsertLineString("", False)
            SetDefault(False)

            ' Checks run in order: the chosen diameter against the required one, then against the
            ' 16 mm floor. With d = 14 and dlx = 14 the first passes and the second fails; with d
            ' = 22 and dlx = 20 only the first message appears. Either failure clears gblnOpt.
            If dlx < d Then
                WriteW("实际选用直径为" & Format(dlx, "###0") & "mm的拉环，不满足要求!", False, True, True)
                gblnOpt = False
            ElseIf dlx < 16 Then
                '依据JGJ130规范U形钢筋拉环或锚固螺栓直径不宜小于16mm
                WriteW("实际选用直径为" & Format(dlx, "###0") & "mm的拉环，规范要求直径不宜小于16mm，不满足要求!", False, True, True)
                gblnOpt = False
            Else
                WriteW("实际选用直径为" & Format(dlx, "###0") & "mm的拉环，满足要求!", True, True, False)
            End If

            MyRechTemp.InsertLineString("注：依据JGJ130规范，U形钢筋拉环或锚固螺栓直径不宜小于16mm。", False)
            MyRechTemp.InsertString("水平钢梁与楼板压点的拉环一定要压在楼板下层钢筋下面，并要保证两侧30cm以上搭接长度。", False)
            MyRechTemp.InsertLineString("", False)

            ' The ring branch reads 14 values in the same sequence of types as the bolt branch,
            ' ending with an integer flag. So these ten are read and discarded, and section 2
            ' starts at the same record either way.
            Input(nFileNum, r1)
            Input(nFileNum, d)
            Input(nFileNum, d1)
            Input(nFileNum, uc)

            Input(nFileNum, r1)
            Input(nFileNum, d)
            Input(nFileNum, d1)
            Input(nFileNum, f)
            Input(nFileNum, uc)
            Input(nFileNum, buhege)

        Else
            ' These four records are overwritten below without being printed; they match the first
            ' four reads of the ring branch.
            Input(nFileNum, r1)
            Input(nFileNum, N1)
            Input(nFileNum, f)
            Input(nFileNum, d)
            WriteT3("1.水平钢梁与楼板压点如果采用螺栓，螺栓粘结力锚固强度计算如下：", False)

            MyRechTemp.InsertString("锚固深度计算公式", False)
            MyRechTemp.InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\LuoS_00.BMP", 100, 100, True, False)

            SetDefault(False)

            ' Bond anchorage values: force r1, bolt diameter d, allowable bond strength d1 and
            ' required depth uc.
            Input(nFileNum, r1)
            Input(nFileNum, d)
            Input(nFileNum, d1)
            Input(nFileNum, uc)

            MyRechTemp.InsertString("其中 N —— 锚固力，即作用于楼板螺栓的轴向拉力，N = ", False)
            ' The N line shows r1 divided by 1000; for example, 25000 prints as 25.00kN.
            MyRechTemp.InsertString(Format(r1 / 1000, "###0.00") & "kN；", False)
            MyRechTemp.InsertLineString("", False)
            MyRechTemp.InsertString("     d —— 楼板螺栓的直径，d = ", False)
            MyRechTemp.InsertString(Format(d, "###0") & "mm；", False)
            MyRechTemp.InsertLineString("", False)
            MyRechTemp.InsertString("  [f", False)
            WriteDownNote("b", False)
            MyRechTemp.InsertString("] —— 楼板螺栓与混凝土的容许粘接强度，计算中取" & Format(d1, "###0.0") & "N/mm", False)
            WriteUpNote("2", False)
            MyRechTemp.InsertString("；", False)
            MyRechTemp.InsertLineString("", False)

            MyRechTemp.InsertLineString("   h —— 楼板螺栓在混凝土楼板内的锚固深度。", False)

            ' Only the parts of h > N/(π×d×[fb]) are printed; the result uc comes from the file.
            MyRechTemp.InsertString("经过计算得到 h 要大于", False)
            MyRechTemp.InsertString(Format(r1, "###0.00") & "/(3.1416×", False)
            MyRechTemp.InsertString(Format(d, "###0") & "×", False)
            MyRechTemp.InsertString(Format(d1, "###0.0") & ")=", False)

            MyRechTemp.InsertString(Format(uc, "###0.0") & "mm。", False)
            MyRechTemp.InsertLineString("", False)

            WriteT3("水平钢梁与楼板压点如果采用螺栓，混凝土局部承压计算如下：", False)
            MyRechTemp.InsertLineString("", False)
            MyRechTemp.InsertString("混凝土局部承压的螺栓拉力要满足公式", False)
            MyRechTemp.InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\LuoS_01.BMP", 100, 100, True, False)

            SetDefault(False)

            ' Bearing check values: force, diameter, anchor-plate side d1, concrete strength f and
            ' right-hand side uc.
            Input(nFileNum, r1)
            Input(nFileNum, d)
            Input(nFileNum, d1)
            Input(nFileNum, f)
            Input(nFileNum, uc)

            MyRechTemp.InsertString("其中 N —— 锚固力，即作用于楼板螺栓的轴向拉力，N = ", False)
            MyRechTemp.InsertString(Format(r1 / 1000, "###0.00") & "kN；", False)
            MyRechTemp.InsertLineString("", False)
            MyRechTemp.InsertString("     d —— 楼板螺栓的直径，d = ", False)
            MyRechTemp.InsertString(Format(d, "###0") & "mm；", False)
            MyRechTemp.InsertLineString("", False)
            MyRechTemp.InsertString("     b —— 楼板内的螺栓锚板边长，b=5d=", False)
            MyRechTemp.InsertString(Format(d1, "###0") & "mm；", False)
            MyRechTemp.InsertLineString("", False)

            MyRechTemp.InsertString("     f", False)
            WriteDownNote("cc", False)
            MyRechTemp.InsertString(" —— 混凝土的局部挤压强度设计值，计算中取0.95f", False)
            WriteDownNote("c", False)
            ' The one value computed in this routine; for example, f = 20 prints as 19.00.
            MyRechTemp.InsertString("=" & Format(0.95 * f, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            MyRechTemp.InsertString("；", False)
            MyRechTemp.InsertLineString("", False)

            MyRechTemp.InsertString("经过计算得到公式右边等于", False)
            MyRechTemp.InsertString(Format(uc, "###0.0") & "kN", False)
            MyRechTemp.InsertLineString("", False)


            ' Integer flag: 1 means the bearing check passed, and any other value is reported as a
            ' failure and clears gblnOpt.
            Input(nFileNum, buhege)
            If buhege = 1 Then
                WriteW("楼板混凝土局部承压计算满足要求!", True, True, False)
            Else
                WriteW("楼板混凝土局部承压计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            MyRechTemp.InsertLineString("", False)
            SetDefault(False)

        End If


        ' Shared by both branches, which relies on both having read the same number of records.
        MyRechTemp.InsertString("2.水平钢梁与楼板锚固压点部位楼板负弯矩配筋计算如下：", False)
        MyRechTemp.InsertLineString("", False)

        ' M is read before its two factors r1 and r, but they are printed first, as r1×r/2.
        Input(nFileNum, M)

        Input(nFileNum, r1)
        Input(nFileNum, r)
        MyRechTemp.InsertString("锚固压点处楼板负弯矩数值为 M = " & Format(r1, "###0.00") & "×" & Format(r, "###0.00") & "/2 = ", False)
        MyRechTemp.InsertString(Format(M, "###0.00") & "kN.m", False)
        MyRechTemp.InsertLineString("", False)
        MyRechTemp.InsertString("根据《混凝土结构设计规范》GB50010-2010第6.2.10条", False)
        MyRechTemp.InsertLineString("", False)

        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\1.7.1.bmp", 100, 100, False, False)
        SetDefault(False)

        MyRechTemp.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\1.7.2.bmp", 100, 100, False, False)
        SetDefault(False)
        MyRechTemp.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\1.7.3.bmp", 100, 100, False, False)
        SetDefault(False)


        MyRechTemp.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\1.7.4.bmp", 100, 100, True, False)
        SetDefault(False)

        MyRechTemp.InsertLineString("", False)

        MyRechTemp.InsertString("其中 ", False)
        PowerBmp.InsertLaDing(strPath, 1, False)
        WriteDownNote("1", False)
        MyRechTemp.InsertString("──系数，当混凝土强度不超过C50时，", False)
        PowerBmp.InsertLaDing(strPath, 1, False)
        WriteDownNote("1", False)
        MyRechTemp.InsertLineString("取为1.0,当混凝土强度等级为C80时，", False)
        WriteSpace(5)
        PowerBmp.InsertLaDing(strPath, 1, False)
        WriteDownNote("1", False)
        MyRechTemp.InsertLineString("取为0.94,期间按线性内插法确定；", False)
        WriteSpace(5)
        MyRechTemp.InsertString(" f", False)
        WriteDownNote("c", False)
        MyRechTemp.InsertLineString("──混凝土抗压强度设计值；", False)

        WriteSpace(5)
        MyRechTemp.InsertString(" h", False)
        WriteDownNote("0", False)
        MyRechTemp.InsertLineString("──截面有效高度；", False)

        WriteSpace(5)
        MyRechTemp.InsertString(" f", False)
        WriteDownNote("y", False)
        MyRechTemp.InsertLineString("──钢筋受拉强度设计值。", False)


        MyRechTemp.InsertLineString("", False)


        ' r1 and wucha are reused as the two terms of the h0 subtraction and are reassigned by the
        ' next block.
        Input(nFileNum, r1)
        Input(nFileNum, wucha)
        Input(nFileNum, h0)
        MyRechTemp.InsertString("截面有效高度 h", False)
        WriteDownNote("0", False)
        MyRechTemp.InsertString(" = " & Format(r1, "###0") & "-" & Format(wucha, "###0"), False)
        MyRechTemp.InsertString(" = " & Format(h0, "###0") & "mm；", False)
        MyRechTemp.InsertLineString("", False)

        ' Eight records in fixed order. wucha becomes the αs value tested below. i1, j1 and Lc are
        ' read even when the else branch does not print them, so the number of records read does
        ' not depend on the branch.
        Input(nFileNum, r1)
        Input(nFileNum, wucha)
        Input(nFileNum, d)
        Input(nFileNum, r)
        Input(nFileNum, f)
        Input(nFileNum, i1)
        Input(nFileNum, j1)
        Input(nFileNum, Lc)
        PowerBmp.InsertLaDing(strPath, 1, False)
        WriteDownNote("s", False)
        MyRechTemp.InsertString(" = " & Format(M, "0.00") & "×10", False)
        WriteUpNote("6", False)
        MyRechTemp.InsertString("/(" & Format(r1, "0.000"), False)
        MyRechTemp.InsertString("×" & Format(r, "0.000"), False)
        MyRechTemp.InsertString("×" & Format(f, "0.0") & "×1000", False)
        MyRechTemp.InsertString("×" & Format(h0, "0.0"), False)
        WriteUpNote("2", False)
        MyRechTemp.InsertLineString(")=" & Format(wucha, "0.0000"), False)

        ' 0.5 is the largest αs for which 1-2αs is non-negative, so the printed square root stays
        ' real. For example, αs = 0.18 prints 1-(1-2×0.1800)^(1/2) followed by the stored i1.
        ' Above 0.5 only a failure note is written and gblnOpt is cleared.
        If wucha <= 0.5 Then
            PowerBmp.InsertLaDing(strPath, 10, False)
            MyRechTemp.InsertString(" = 1-(1-2×" & Format(wucha, "0.0000") & ")", False)
            WriteUpNote("1/2", False)
            MyRechTemp.InsertLineString("=" & Format(i1, "0.0000"), False)

            PowerBmp.InsertLaDing(strPath, 3, False)
            WriteDownNote("s", False)
            MyRechTemp.InsertString(" = 1-" & Format(i1, "0.0000"), False)
            MyRechTemp.InsertLineString("/2=" & Format(j1, "0.0000"), False)

            MyRechTemp.InsertLineString("楼板压点负弯矩配筋为 ", False)
            ' Printed as As = M×10^6/(γs×h0×d). Here d is the value read in the block above and
            ' sits in the steel-strength position, not the ring or bolt diameter read earlier.
            MyRechTemp.InsertString("As = " & Format(M, "0.00") & "×10^6", False)
            MyRechTemp.InsertString(" / (" & Format(j1, "0.0000"), False)
            MyRechTemp.InsertString("×" & Format(h0, "0.0"), False)
            MyRechTemp.InsertString("×" & Format(d, "0.0"), False)
            MyRechTemp.InsertString(") = " & Format(Lc, "####0.0") & " mm2", False)
            MyRechTemp.InsertLineString("", False)
        Else
            WriteW("因架体及悬挑梁参数选择问题，楼板负弯矩过大，无法计算配筋，建议锚固在结构梁或结构柱上。", False, True, True)
            gblnOpt = False
        End If

        ' Clears only the local reference; the form's control keeps its text.
        MyRechTemp = Nothing

    End Sub

    ''' <summary>
    ''' Prints the wire-rope lifting-ring check. It reads two records, the rope force and the
    ''' required ring diameter, and has no pass flag, so it never changes gblnOpt.
    ''' </summary>
    Private Sub WriteDiaoHuan(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim r1 As Single
        Dim d As Single

        Dim MyRechTemp As MyRechTxt2
        MyRechTemp = frmTestMyControl.MyRechTxt1

        Input(nFileNum, r1)
        MyRechTemp.SelBold = True
        MyRechTemp.InsertString("钢丝拉绳的吊环强度计算：", False)
        MyRechTemp.InsertLineString("", False)

        SetDefault(False)


        MyRechTemp.InsertString("钢丝拉绳的轴力R", False)
        WriteDownNote("U", False)
        MyRechTemp.InsertString("我们均取最大值进行计算作为吊环的拉力N，为", False)
        MyRechTemp.InsertLineString("", False)
        MyRechTemp.InsertString("N=R", False)
        WriteDownNote("U", False)
        MyRechTemp.InsertString("=" & Format(r1, "###0.000") & "kN   ", False)
        MyRechTemp.InsertLineString("", False)
        MyRechTemp.InsertString("钢丝拉绳的吊环强度计算公式为", False)
        MyRechTemp.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_LA.BMP", 100, 100, True, False)

        SetDefault(False)

        MyRechTemp.InsertString("其中 [f] 为吊环抗拉强度，取[f] = 65N/mm", False)
        WriteUpNote("2", False)
        MyRechTemp.InsertString("，每个吊环按照两个截面计算；", False)
        MyRechTemp.InsertLineString("", False)
        SetRed_Color(False)

        Input(nFileNum, d)
        MyRechTemp.InsertString("所需要的钢丝拉绳的吊环最小直径 D=[", False)
        ' The 65 N/mm² strength is fixed in the text, whereas the slab ring takes its strength
        ' from the file.
        MyRechTemp.InsertString(Format(r1 * 1000, "###0") & "×4/(3.1416×65×2)]", False)
        WriteUpNote("1/2", False)
        SetRed_Color(False)
        MyRechTemp.InsertString("=" & Format(d, "###0") & "mm", False)

        MyRechTemp.InsertLineString("", False)

        SetDefault(False)


        MyRechTemp = Nothing

    End Sub

    ''' <summary>
    ''' Writes the horizontal steel beam stability check. It reads the section name and a type code,
    ''' then six formula values or one table value, then a correction flag and value, the stress
    ''' terms and a pass flag.
    ''' </summary>
    Private Sub WriteTiaoStablity(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim sSlt As String
        Dim fai As Single
        Dim A As Single
        Dim Wx As Single
        Dim h As Single

        Dim q1 As Single
        Dim l As Single

        Dim ntmp As Integer

        sSlt = ""

        Dim MyRechTemp As MyRechTxt2
        MyRechTemp = frmTestMyControl.MyRechTxt1

        Input(nFileNum, sSlt)
        MyRechTemp.InsertString("水平钢梁采用" & sSlt & ",计算公式如下", False)
        MyRechTemp.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE8.BMP", 100, 100, True, False)

        SetDefault(False)
        ' Codes below 200 or from 300 up take the formula branch, which reads six values. Codes
        ' 200 to 299 read a single table value, so the number of records read here depends on the
        ' code.
        Input(nFileNum, ntmp)

        If ntmp < 200 Or ntmp >= 300 Then

            MyRechTemp.InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            MyRechTemp.InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，按照下式计算：", False)
            MyRechTemp.InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE9.BMP", 100, 100, True, False)

            SetDefault(False)

            ' fai, A, Wx, h and q1 are printed as the factors of 570×…×235/(…). l holds the
            ' resulting φb, printed with two decimals.
            Input(nFileNum, fai)
            Input(nFileNum, A)
            Input(nFileNum, Wx)
            Input(nFileNum, h)
            Input(nFileNum, q1)
            Input(nFileNum, l)

            MyRechTemp.InsertString("经过计算得到 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            MyRechTemp.InsertString("=570×" & Format(fai, "###0.0"), False)
            MyRechTemp.InsertString("×" & Format(A, "###0.0") & "×235/", False)
            MyRechTemp.InsertString("(" & Format(Wx, "###0.0"), False)
            MyRechTemp.InsertString("×" & Format(h, "###0.0"), False)
            MyRechTemp.InsertString("×" & Format(q1, "###0.0") & ")=", False)

            MyRechTemp.InsertString(Format(l, "###0.00"), False)
            MyRechTemp.InsertLineString("", False)
        Else
            MyRechTemp.InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            MyRechTemp.InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，查表《钢结构设计标准》(GB50017-2017)附录得到：", False)
            MyRechTemp.InsertLineString("", False)
            Input(nFileNum, l)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            MyRechTemp.InsertString("=", False)
            MyRechTemp.InsertString(Format(l, "###0.00"), False)
            MyRechTemp.InsertLineString("", False)

        End If


        ' The flag and the corrected φb' are always read, even when the flag is not 1 and nothing
        ' is printed, so the later reads stay aligned.
        Input(nFileNum, ntmp)
        Input(nFileNum, l)
        If ntmp = 1 Then
            MyRechTemp.InsertString("由于", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            MyRechTemp.InsertString("大于0.6，按照《钢结构设计标准》(GB50017-2017)附录C其值", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            WriteUpNote("'", False)
            MyRechTemp.InsertString("=1.07-0.282/", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            MyRechTemp.InsertString("=" & Format(l, "###0.000"), False)
            MyRechTemp.InsertLineString("", False)

        End If

        Input(nFileNum, q1)
        Input(nFileNum, A)
        Input(nFileNum, h)
        Input(nFileNum, l)

        MyRechTemp.InsertString("经过计算得到强度 ", False)

        ' For norm codes 0, 2 and 3 the moment is printed multiplied by gfImp_XiShu; other codes
        ' print it bare. The stress l is read from the file either way, so the factor only changes
        ' the printed formula.
        If (nMark_GuiFan = 0) Or (nMark_GuiFan = 2) Or (nMark_GuiFan = 3) Then
            MyRechTemp.InsertString("σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(q1, "###0.00"), False)
        Else
            MyRechTemp.InsertString("σ=" & Format(q1, "###0.00"), False)
        End If

        MyRechTemp.InsertString("×10", False)
        WriteUpNote("6", False)
        ' A and h are reused here as the two denominator terms, and l is reused as the resulting
        ' stress.
        MyRechTemp.InsertString("/(" & Format(A, "###0.000"), False)
        MyRechTemp.InsertString("×" & Format(h, "###0.00"), False)
        MyRechTemp.InsertString(")=" & Format(l, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)

        MyRechTemp.InsertString("；", False)
        MyRechTemp.InsertLineString("", False)

        ' ntmp is reused a third time, now as the pass flag; any value other than 1 clears
        ' gblnOpt.
        Input(nFileNum, ntmp)
        If ntmp = 1 Then
            WriteW("水平钢梁的稳定性计算 σ < [f],满足要求!", True, True, False)
        Else
            WriteW("水平钢梁的稳定性计算 σ > [f],不满足要求! 建议重新选择钢梁！", False, True, True)
            gblnOpt = False
        End If

        MyRechTemp.InsertLineString("", False)


        SetDefault(False)
        MyRechTemp = Nothing

    End Sub


    ''' <summary>
    ''' Writes the diagonal-rod butt weld check. It reads the force N in newtons, the weld area, the
    ''' stress, the design strength and an integer pass flag.
    ''' </summary>
    Private Sub WriteHanFeng(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim N As Single
        Dim A As Single
        Dim sgm As Single
        Dim fs As Single
        Dim B As Integer

        Dim MyRechTemp As MyRechTxt2
        MyRechTemp = frmTestMyControl.MyRechTxt1
        MyRechTemp.SelBold = True
        MyRechTemp.InsertString("斜杆的焊缝计算：", False)
        MyRechTemp.InsertLineString("", False)
        SetDefault(False)
        MyRechTemp.InsertString("斜杆采用焊接方式与墙体预埋件连接，对接焊缝强度计算公式如下", False)
        MyRechTemp.InsertLineString("", False)
        WriteSpace(4)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)
        SetDefault(False)


        Input(nFileNum, N)
        Input(nFileNum, A)
        Input(nFileNum, sgm)
        Input(nFileNum, fs)

        MyRechTemp.InsertString("其中 N为斜杆的轴向力，N=" & Format(N / 1000, "###0.000") & "kN；", False)
        MyRechTemp.InsertLineString("", False)
        MyRechTemp.InsertString("     l", False)
        WriteDownNote("w", False)
        MyRechTemp.InsertString("t为焊接面积，取", False)
        MyRechTemp.InsertString(Format(A, "###0.00") & "mm", False)
        WriteUpNote("2", False)
        MyRechTemp.InsertString("；", False)

        MyRechTemp.InsertLineString("", False)
        MyRechTemp.InsertString("     f", False)
        WriteDownNote("t", False)
        MyRechTemp.InsertString("或f", False)
        WriteDownNote("c", False)
        MyRechTemp.InsertString("为对接焊缝的抗拉或抗压强度，取" & Format(fs, "###0.0") & "N/mm", False)
        WriteUpNote("2", False)
        MyRechTemp.InsertString("；", False)
        MyRechTemp.InsertLineString("", False)


        MyRechTemp.InsertString("经过计算得到焊缝抗拉强度", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        ' The same N is shown here in newtons, while the line above shows it in kN. For example,
        ' 12000 appears first as 12.000kN and here as 12000.00.
        MyRechTemp.InsertString(" = " & Format(N, "###0.00"), False)
        MyRechTemp.InsertString("/" & Format(A, "###0.00"), False)
        MyRechTemp.InsertString(" = " & Format(sgm, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        MyRechTemp.InsertString("。", False)
        MyRechTemp.InsertLineString("", False)


        Input(nFileNum, B)
        ' A flag of 1 is written after SetRed_Color. Any other value is written after
        ' SetGreen_Color and clears gblnOpt.
        If B = 1 Then
            SetRed_Color(False)
            MyRechTemp.InsertString("斜杆对接焊缝的抗拉或抗压强度计算满足要求!", False)
        Else
            SetGreen_Color(False)
            MyRechTemp.InsertString("斜杆对接焊缝的抗拉或抗压强度计算不满足要求!", True)
            gblnOpt = False
        End If
        MyRechTemp.InsertLineString("", False)
        SetDefault(False)
        MyRechTemp = Nothing
    End Sub


End Class
