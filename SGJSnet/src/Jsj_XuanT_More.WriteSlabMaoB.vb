' Writes sections of a Chinese-language calculation report into the shared rich-text control held
' by mdlPublic.frmTestMyControl, one Sub per check: the beam-to-slab hold-down point, the
' wire-rope lifting ring, horizontal steel beam stability, and the inclined bar's butt weld. Each
' Sub pulls its numbers with Input from a file already open under nFileNum, so its sequence of
' reads must match the sequence in which the values were written, and the Subs must be called in
' the order their blocks appear in that file. Formula pictures come from the BMP folder under
' strPath, so strPath has to end with a path separator. Results are mostly printed as read rather
' than recomputed, and any failed check clears the shared gblnOpt flag, which nothing here sets
' back to True.
Imports TXTextControl
Imports System.Math
Imports DevExpress.Utils
Imports System.Data.OleDb

Partial Public Class Jsj_XuanT_More
    Inherits ClsBK

    ''' <summary>
    ''' Writes four checks for the hold-down point. It consumes exactly 28 values in a fixed order,
    ''' and no branch changes that count, so the file layout is the same whether or not a check
    ''' passes.
    ''' </summary>
    Private Sub WriteSlabMaoB(ByVal nFileNum As Integer, ByVal strPath As String)
        '写吊杆与楼板连接处的拉环的强度计算书

        Dim R As Single
        Dim dia As Single, i As Single, H1 As Single, A As Single
        Dim fy As Single, fbs As Single, fcc As Single
        Dim N_Num As Integer, Nlur As Integer
        Dim tg0 As Single, Mm As Single
        Dim ACT_H As Single, b0 As Single, h0 As Single
        Dim fc As Single, elec As Single, D0 As Single, a1 As Single
        Dim ys1 As Single, U0 As Single, Ag As Single

        Dim s As MyRechTxt2

        ' Text is appended at the control's current position, after whatever earlier Subs have
        ' written, because s refers to the shared control rather than a new document.
        s = mdlPublic.frmTestMyControl.MyRechTxt1

        WriteT3("1.水平钢梁与楼板压点如果采用钢筋拉环，拉环强度计算如下：", False)
        s.InsertLineString("", False)
        ' The first value read is the ring force R; "###0.000" keeps three decimals, so 3.2 prints
        ' as "3.200".
        Input(nFileNum, R)
        s.InsertString("水平钢梁与楼板压点的拉环受力R", False)
        s.InsertString("=" & Format(R, "###0.000") & "kN   ", False)
        s.InsertLineString("", False)
        s.InsertString("水平钢梁与楼板压点的拉环强度计算公式为", False)
        s.InsertLineString("", False)

        WriteSpace(4)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_LA.BMP", 100, 100, True, False)

        Call SetDefault(False)
        s.InsertString("其中[f]为拉环钢筋抗拉强度，每个拉环按照两个截面计算，按照《混凝土结构设计规范》9.7.6  [f] = 65N/mm", False)
        Call WriteUpNote("2", False)
        Call s.InsertString("；", False)
        s.InsertLineString("", False)

        ' N_Num and fy are both read before the branch, so the read sequence is identical either
        ' way. With N_Num = 2 the sentence mentions the 0.85 reduction and prints fy; with 1, fy
        ' is still consumed but not shown.
        Input(nFileNum, N_Num)
        Input(nFileNum, fy)

        If N_Num > 1 Then
            s.InsertString("压点处采用" & Format(N_Num, "###0") & "个 U 形钢筋拉环连接，承载能力乘以0.85的折减系数；钢筋拉环抗拉强度为" & Format(fy, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            s.InsertLineString("；", False)
        Else
            s.InsertLineString("压点处采用" & Format(N_Num, "###0") & "个 U 形钢筋拉环连接；", False)
        End If
        Call SetDefault(False)
        s.InsertLineString("", False)
        Call SetRed_Color(False)
        ' The diameter i is read from the file, not computed. The bracket shows R in newtons, so R
        ' = 8.5 prints "8500×4/(3.1416×…×2)", followed by a "1/2" superscript. "###0" rounds i, so
        ' 11.6 prints as "12".
        Input(nFileNum, i)
        s.InsertString("所需要的水平钢梁与楼板压点的拉环最小直径 D=[", False)
        s.InsertString(Format(R * 1000, "###0") & "×4/(3.1416×" & Format(fy, "###0.00") & "×2)]", False)
        Call WriteUpNote("1/2", False)
        Call SetRed_Color(False)
        Call s.InsertString("=" & Format(i, "###0") & "mm", False)
        s.InsertLineString("", False)
        Call SetDefault(False)
        s.InsertString("水平钢梁与楼板压点的拉环一定要压在楼板下层钢筋下面，并要保证两侧30cm以上搭接长度。", False)
        s.InsertLineString("", False)

        WriteT3("2.水平钢梁与楼板压点如果采用螺栓，螺栓粘结力锚固强度计算如下：", False)
        s.InsertString("锚固深度计算公式", False)
        s.InsertLineString("", False)
        WriteSpace(4)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\LuoS_00.BMP", 100, 100, True, False)
        Call SetDefault(False)
        Input(nFileNum, R)
        Input(nFileNum, dia)
        Input(nFileNum, fbs)
        Input(nFileNum, H1)
        s.InsertString("其中 N —— 锚固力，即作用于楼板螺栓的轴向拉力，N = ", False)
        ' Here R is shown divided by 1000, so 12000 prints as "12.00kN". The depth expression
        ' further down prints R as read.
        s.InsertString(Format(R / 1000, "###0.00") & "kN；", False)
        s.InsertLineString("", False)
        s.InsertString("     d —— 楼板螺栓的直径，d = ", False)
        s.InsertString(Format(dia, "###0") & "mm；", False)
        s.InsertLineString("", False)
        s.InsertString("  [f", False)
        Call WriteDownNote("b", False)
        s.InsertString("] —— 楼板螺栓与混凝土的容许粘接强度，计算中取" & Format(fbs, "###0.0") & "N/mm", False)
        Call WriteUpNote("2", False)
        s.InsertString("；", False)
        s.InsertLineString("", False)
        s.InsertLineString("   h —— 楼板螺栓在混凝土楼板内的锚固深度。", False)
        s.InsertString("经过计算得到 h 要大于", False)
        s.InsertString(Format(R, "###0.00") & "/(3.1416×", False)
        s.InsertString(Format(dia, "###0") & "×", False)
        s.InsertString(Format(fbs, "###0.0") & ")=", False)
        s.InsertString(Format(H1, "###0.0") & "mm。", False)
        s.InsertLineString("", False)

        WriteT3("3.水平钢梁与楼板压点如果采用螺栓，混凝土局部承压计算如下：", False)
        s.InsertLineString("", False)
        s.InsertString("混凝土局部承压的螺栓拉力要满足公式", False)
        s.InsertLineString("", False)
        WriteSpace(4)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\LuoS_01.BMP", 100, 100, True, False)
        Call SetDefault(False)
        ' A fresh set of five values overwrites R, dia and H1 from the bolt-bond section. A is
        ' printed as the anchor plate side b.
        Input(nFileNum, R)
        Input(nFileNum, dia)
        Input(nFileNum, A)
        Input(nFileNum, fcc)
        Input(nFileNum, H1)
        s.InsertString("其中 N —— 锚固力，即作用于楼板螺栓的轴向拉力，N = ", False)
        s.InsertString(Format(R / 1000, "###0.00") & "kN；", False)
        s.InsertLineString("", False)
        s.InsertString("     d —— 楼板螺栓的直径，d = ", False)
        s.InsertString(Format(dia, "###0") & "mm；", False)
        s.InsertLineString("", False)
        s.InsertString("     b —— 楼板内的螺栓锚板边长，b=5d=", False)
        s.InsertString(Format(A, "###0") & "mm；", False)
        s.InsertLineString("", False)
        s.InsertString("     f", False)
        Call WriteDownNote("cc", False)
        s.InsertString(" —— 混凝土的局部挤压强度设计值，计算中取0.95f", False)
        Call WriteDownNote("c", False)
        ' This is the only derived value in this section: the 0.95 factor is applied to the fcc
        ' that was read, so fcc = 20 prints "19.00".
        s.InsertString("=" & Format(0.95 * fcc, "###0.00") & "N/mm", False)
        Call WriteUpNote("2", False)
        s.InsertString("；", False)
        s.InsertLineString("", False)
        s.InsertString("经过计算得到公式右边等于", False)
        s.InsertString(Format(H1, "###0.0") & "kN", False)
        s.InsertLineString("", False)

        ' Only Nlur = 1 counts as a pass. Any other value prints the failure line and clears
        ' gblnOpt.
        Input(nFileNum, Nlur)
        If Nlur = 1 Then
            Call WriteW("楼板混凝土局部承压计算满足要求!", True, True, False)
        Else
            Call WriteW("楼板混凝土局部承压计算不满足要求!", False, True, True)
            gblnOpt = False
        End If
        s.InsertLineString("", False)

        Call SetDefault(False)
        s.InsertString("4.水平钢梁与楼板锚固压点部位楼板负弯矩配筋计算如下：", False)
        s.InsertLineString("", False)
        ' Mm is read before R and tg0 even though it is printed after them, because the reads
        ' follow the file order, not the order of the text.
        Input(nFileNum, Mm)
        Input(nFileNum, R)
        Input(nFileNum, tg0)

        s.InsertString("锚固压点处楼板负弯矩数值为 M = " & Format(R, "###0.00") & "×" & Format(tg0, "###0.00") & "/2 = ", False)
        s.InsertString(Format(Mm, "###0.00") & "kN.m", False)
        s.InsertLineString("", False)
        s.InsertString("根据《混凝土结构设计规范》GB50010-2010第6.2.10条", False)
        s.InsertLineString("", False)

        ' Four clause images are inserted one below another, each indented, followed by SetDefault
        ' and a line break so the next text starts on a clean line with default formatting.
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\1.7.1.bmp", 100, 100, False, False)
        Call SetDefault(False)
        s.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\1.7.2.bmp", 100, 100, False, False)
        Call SetDefault(False)
        s.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\1.7.3.bmp", 100, 100, False, False)
        Call SetDefault(False)
        s.InsertLineString("", False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\1.7.4.bmp", 100, 100, True, False)
        Call SetDefault(False)
        s.InsertLineString("", False)
        s.InsertString("其中 ", False)
        ' InsertLaDing places a symbol image chosen by its numeric argument, and WriteDownNote
        ' adds the subscript after it.
        PowerBmp.InsertLaDing(strPath, 1, False)
        Call WriteDownNote("1", False)
        s.InsertString("──系数，当混凝土强度不超过C50时，", False)
        PowerBmp.InsertLaDing(strPath, 1, False)
        Call WriteDownNote("1", False)
        s.InsertLineString("取为1.0,当混凝土强度等级为C80时，", False)
        WriteSpace(5)
        PowerBmp.InsertLaDing(strPath, 1, False)
        Call WriteDownNote("1", False)
        s.InsertLineString("取为0.94,期间按线性内插法确定；", False)
        WriteSpace(5)
        s.InsertString(" f", False)
        Call WriteDownNote("c", False)
        s.InsertLineString("──混凝土抗压强度设计值；", False)
        WriteSpace(5)
        s.InsertString(" h", False)
        Call WriteDownNote("0", False)
        s.InsertLineString("──截面有效高度；", False)
        WriteSpace(5)
        s.InsertString(" f", False)
        Call WriteDownNote("y", False)
        s.InsertLineString("──钢筋受拉强度设计值。", False)
        s.InsertLineString("", False)

        ' This first b0 is used only in the effective-depth line; it is overwritten a few lines
        ' further down.
        Input(nFileNum, ACT_H)
        Input(nFileNum, b0)
        Input(nFileNum, h0)
        s.InsertString("截面有效高度 h", False)
        Call WriteDownNote("0", False)
        s.InsertString(" = " & Format(ACT_H, "###0") & "-" & Format(b0, "###0"), False)
        s.InsertString(" = " & Format(h0, "###0") & "mm；", False)
        s.InsertLineString("", False)
        Input(nFileNum, fc)
        Input(nFileNum, elec)
        Input(nFileNum, D0)
        ' The second b0 replaces the first and is the value printed after fc in the ratio
        ' expression.
        Input(nFileNum, b0)
        Input(nFileNum, a1)
        Input(nFileNum, ys1)
        Input(nFileNum, U0)
        Input(nFileNum, Ag)
        ' The printed chain is: ratio elec; then 1-(1-2×elec)^(1/2) = ys1; then 1-ys1/2 = U0; then
        ' As = Mm×10^6/(U0×h0×D0) = Ag. All of these are read, not computed. For example, elec =
        ' 0.05 gives ys1 ≈ 0.0513 and U0 ≈ 0.9743.
        PowerBmp.InsertLaDing(strPath, 1, False)
        Call WriteDownNote("s", False)
        s.InsertString(" = " & Format(Mm, "0.00") & "×10", False)
        Call WriteUpNote("6", False)
        s.InsertString("/(" & Format(fc, "0.000"), False)
        s.InsertString("×" & Format(b0, "0.000"), False)
        s.InsertString("×" & Format(a1, "0.0") & "×1000", False)
        s.InsertString("×" & Format(h0, "0.0"), False)
        Call WriteUpNote("2", False)
        s.InsertLineString(")=" & Format(elec, "0.0000"), False)
        PowerBmp.InsertLaDing(strPath, 10, False)
        s.InsertString(" = 1-(1-2×" & Format(elec, "0.0000") & ")", False)
        Call WriteUpNote("1/2", False)
        s.InsertLineString("=" & Format(ys1, "0.0000"), False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        Call WriteDownNote("s", False)
        s.InsertString(" = 1-" & Format(ys1, "0.0000"), False)
        s.InsertLineString("/2=" & Format(U0, "0.0000"), False)
        s.InsertLineString("楼板压点负弯矩配筋为 ", False)
        s.InsertString("As = " & Format(Mm, "0.00") & "×10^6", False)
        s.InsertString(" / (" & Format(U0, "0.0000"), False)
        s.InsertString("×" & Format(h0, "0.0"), False)
        s.InsertString("×" & Format(D0, "0.0"), False)
        s.InsertString(") = " & Format(Ag, "####0.0") & " mm2", False)
        s.InsertLineString("", False)

        ' This drops only the local reference; the control and its text remain on the form.
        s = Nothing

    End Sub

    ''' <summary>
    ''' Writes the lifting-ring check from two values, R and then D. The allowable stress 65 is
    ''' fixed in the text, so R = 5 prints "5000×4/(3.1416×65×2)".
    ''' </summary>
    Private Sub WriteDiaoHuan(ByVal nFileNum As Integer, ByVal strPath As String)
        '吊环

        Dim R As Single
        Dim D As Single
        Dim s As MyRechTxt2

        s = mdlPublic.frmTestMyControl.MyRechTxt1

        Input(nFileNum, R)
        ' Bold is switched on only for the heading; the SetDefault call after it restores normal
        ' formatting.
        s.SelBold = True
        s.InsertString("钢丝拉绳的吊环强度计算：", False)
        s.InsertLineString("", False)
        Call SetDefault(False)
        s.InsertString("钢丝拉绳的轴力R", False)
        Call WriteDownNote("U", False)
        s.InsertString("我们均取最大值进行计算作为吊环的拉力N，为", False)
        s.InsertLineString("", False)
        s.InsertString("N=R", False)
        Call WriteDownNote("U", False)
        s.InsertString("=" & Format(R, "###0.000") & "kN   ", False)
        s.InsertLineString("", False)
        s.InsertString("钢丝拉绳的吊环强度计算公式为", False)
        s.InsertLineString("", False)

        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_LA.BMP", 100, 100, True, False)

        Call SetDefault(False)
        s.InsertString("其中 [f] 为吊环抗拉强度，取[f] = 65N/mm", False)
        Call WriteUpNote("2", False)
        Call s.InsertString("，每个吊环按照两个截面计算；", False)
        s.InsertLineString("", False)
        Call SetRed_Color(False)
        Input(nFileNum, D)
        s.InsertString("所需要的钢丝拉绳的吊环最小直径 D=[", False)
        s.InsertString(Format(R * 1000, "###0") & "×4/(3.1416×65×2)]", False)
        Call WriteUpNote("1/2", False)
        Call SetRed_Color(False)
        Call s.InsertString("=" & Format(D, "###0") & "mm", False)
        s.InsertLineString("", False)
        Call SetDefault(False)
        s = Nothing

    End Sub

    ''' <summary>
    ''' Reads the beam description string and a selector first. The formula branch then reads six
    ''' values and the table branch reads one, followed by a correction flag and value, four stress
    ''' values and a pass flag, for 15 or 10 reads in total.
    ''' </summary>
    Private Sub WriteTiaoStablity(ByVal nFileNum As Integer, ByVal strPath As String)
        '水平钢梁稳定性计算

        Dim s_LuoJ As String = ""
        Dim s As MyRechTxt2
        Dim F As Single, W1 As Single, A As Single, h As Single, t1 As Single, fy As Single, Wb As Single
        Dim i As Integer

        s = mdlPublic.frmTestMyControl.MyRechTxt1

        Input(nFileNum, s_LuoJ)


        s.InsertString("水平钢梁采用" & s_LuoJ & ",计算公式如下", False)
        s.InsertLineString("", False)

        '均匀弯曲的受弯构件整体稳定系数b可按下列近似公式计算：
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE8.BMP", 100, 100, True, False)
        Call SetDefault(False)
        Input(nFileNum, i)
        ' A selector below 200, or 300 and above, takes the formula branch, so 150 and 320 both
        ' use it. A value of 250 takes the table lookup, which reads only Wb.
        If i < 200 Or i >= 300 Then
            s.InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            Call WriteDownNote("b", False)
            s.InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，按照下式计算：", False)
            s.InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE9.BMP", 100, 100, True, False)
            Call SetDefault(False)
            Input(nFileNum, W1)
            Input(nFileNum, A)
            Input(nFileNum, h)
            Input(nFileNum, t1)
            Input(nFileNum, fy)
            Input(nFileNum, Wb)

            s.InsertString("经过计算得到 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            Call WriteDownNote("b", False)

            s.InsertString("=570×" & Format(W1, "###0.0"), False)
            s.InsertString("×" & Format(A, "###0.0") & "×235/", False)
            s.InsertString("(" & Format(h, "###0.0"), False)
            s.InsertString("×" & Format(t1, "###0.0"), False)
            s.InsertString("×" & Format(fy, "###0.0") & ")=", False)
            s.InsertString(Format(Wb, "###0.00"), False)

            s.InsertLineString("", False)

        Else
            s.InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            Call WriteDownNote("b", False)
            s.InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，查表《钢结构设计标准》(GB50017-2017)附录得到：", False)
            s.InsertLineString("", False)
            Input(nFileNum, Wb)
            PowerBmp.InsertLaDing(strPath, 5, False)
            Call WriteDownNote("b", False)
            s.InsertString("=", False)
            s.InsertString(Format(Wb, "###0.00"), False)

            s.InsertLineString("", False)
        End If

        '均匀弯曲的受弯构件整体稳定系数b>0.6时按《钢结构设计标准》(GB50017-2017)附录B修正

        Input(nFileNum, i)
        ' Wb is read whatever i is, but printed only when i = 1, so the file has to carry this
        ' value in both cases. Wb is reused for the coefficient, the corrected coefficient and the
        ' stress.
        Input(nFileNum, Wb)
        If i = 1 Then
            s.InsertString("由于", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            Call WriteDownNote("b", False)
            s.InsertString("大于0.6，按照《钢结构设计标准》(GB50017-2017)附录B其值", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            Call WriteDownNote("b", False)
            Call WriteUpNote("'", False)
            s.InsertString("=1.07-0.282/", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            Call WriteDownNote("b", False)
            s.InsertString("=" & Format(Wb, "###0.000"), False)
            s.InsertLineString("", False)
        End If

        ' This fresh group overwrites the earlier W1, fy and Wb. F is shown with a ×10^6 factor,
        ' and Wb here is the resulting stress in N/mm².
        Input(nFileNum, F)
        Input(nFileNum, W1)
        Input(nFileNum, fy)
        Input(nFileNum, Wb)

        s.InsertString("经过计算得到强度 ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        s.InsertString("=" & Format(F, "###0.00"), False)
        s.InsertString("×10", False)
        Call WriteUpNote("6", False)
        s.InsertString("/(" & Format(W1, "###0.000"), False)
        s.InsertString("×" & Format(fy, "###0.00"), False)
        s.InsertString(")=" & Format(Wb, "###0.00") & "N/mm", False)
        Call WriteUpNote("2", False)
        s.InsertString("；", False)
        s.InsertLineString("", False)
        ' i is reused a third time, now as the pass flag: 1 passes, and any other value clears
        ' gblnOpt.
        Input(nFileNum, i)
        If i = 1 Then
            Call WriteW("水平钢梁的稳定性计算 σ < [f],满足要求!", True, True, False)
        Else
            Call WriteW("水平钢梁的稳定性计算 σ > [f],不满足要求! 建议重新选择钢梁！", False, True, True)
            gblnOpt = False
        End If
        s.InsertLineString("", False)

        Call SetDefault(False)
        s = Nothing

    End Sub

    ''' <summary>
    ''' Writes the butt-weld check from five values read in order: N, Aw, sigma, fw and then the
    ''' pass flag Nf. N is shown divided by 1000 in the force line but as read in the stress
    ''' expression, so 25000 prints "25.000kN" and "25000.00/…".
    ''' </summary>
    Private Sub WriteHanFeng(ByVal nFileNum As Integer, ByVal strPath As String)
        '斜杆的焊缝验算

        Dim N As Single, Aw As Single, sigma As Single, fw As Single
        Dim Nf As Integer
        Dim s As MyRechTxt2

        s = mdlPublic.frmTestMyControl.MyRechTxt1

        s.SelBold = True
        s.InsertString("斜杆的焊缝计算：", False)
        s.InsertLineString("", False)
        Call SetDefault(False)
        s.InsertString("斜杆采用焊接方式与墙体预埋件连接，对接焊缝强度计算公式如下", False)
        s.InsertLineString("", False)

        WriteSpace(4)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)

        Call SetDefault(False)
        Input(nFileNum, N)
        Input(nFileNum, Aw)
        Input(nFileNum, sigma)
        Input(nFileNum, fw)

        s.InsertString("其中 N为斜杆的轴向力，N=" & Format(N / 1000, "###0.000") & "kN；", False)
        s.InsertLineString("", False)
        s.InsertString("     l", False)
        Call WriteDownNote("w", False)
        s.InsertString("t为焊接面积，取", False)
        s.InsertString(Format(Aw, "###0.00") & "mm", False)
        Call WriteUpNote("2", False)
        s.InsertString("；", False)
        s.InsertLineString("", False)

        s.InsertString("     f", False)
        Call WriteDownNote("t", False)
        s.InsertString("或f", False)
        Call WriteDownNote("c", False)
        s.InsertString("为对接焊缝的抗拉或抗压强度，取" & Format(fw, "###0.0") & "N/mm", False)
        Call WriteUpNote("2", False)
        s.InsertString("；", False)
        s.InsertLineString("", False)

        s.InsertString("经过计算得到焊缝抗拉强度", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        s.InsertString(" = " & Format(N, "###0.00"), False)
        s.InsertString("/" & Format(Aw, "###0.00"), False)
        s.InsertString(" = " & Format(sigma, "###0.00") & "N/mm", False)
        Call WriteUpNote("2", False)
        s.InsertString("。", False)
        s.InsertLineString("", False)

        Call Input(nFileNum, Nf)

        ' Only Nf = 1 prints the pass sentence. Any other value switches colour, prints the
        ' failure sentence and clears gblnOpt.
        If Nf = 1 Then
            Call SetRed_Color(False)
            s.InsertString("斜杆对接焊缝的抗拉或抗压强度计算满足要求!", False)
        Else
            Call SetGreen_Color(False)
            s.InsertString("斜杆对接焊缝的抗拉或抗压强度计算不满足要求!", True)
            gblnOpt = False
        End If
        s.InsertLineString("", False)

        Call SetDefault(False)
        s = Nothing

    End Sub

End Class
