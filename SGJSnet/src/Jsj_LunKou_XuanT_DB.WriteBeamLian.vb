' Writes the calculation report for a horizontal support beam, its deflection and fastener checks,
' and the embedded anchor plates at a cantilever beam. The values come from a sequential data file
' opened by the caller, and the formatted text goes into the rich-text control on
' frmTestMyControl. Every result, limit check and pass flag is read from that file, so the methods
' only lay out formulas around numbers already computed elsewhere. Each method must be called at
' the exact point in the file where its values start, and must consume exactly the values written
' for it. Any reordered or skipped Input call shifts every later value. A failed check sets
' gblnOpt to False.
Imports System.Math
Imports Microsoft.VisualBasic.FileSystem
Imports GarlaVik.PMCom

Partial Public Class Jsj_LunKou_XuanT_DB : Inherits ClsBK

#Region "挑梁书写"
    ''' <summary>
    ''' Reads a fixed sequence of values and prints the simple-beam check: the load, three diagrams,
    ''' the ratio n, the support reactions, the maximum moment, the bending stress and its pass/fail
    ''' verdict.
    ''' </summary>
    Private Sub WriteBeamLian(ByVal nFileNum As Integer, _
                                   ByVal strWork As String, _
                                   ByVal strPath As String)

        ' These locals are reused as slots for successive file values, so their names do not
        ' describe what they hold at a given step. For example, P holds the transferred load, then
        ' the numerator of n, then a reaction term, then a moment term, then a stress input.
        Dim P As Single, a As Single, q As Single, c As Single, Min As Single, Max As Single

        Dim nMark As Integer, Km As Integer
        With frmTestMyControl.MyRechTxt1
            .InsertString("按照集中荷载作用下的简支梁计算", False)
            .InsertLineString("", False)
            Input(nFileNum, P)
            .InsertString("集中荷载P传递力，P=" & Format(P, "###0.00") & "kN", False)
            .InsertLineString("", False)

            .InsertString("计算简图如下", False)
            .InsertLineString("", False)

            ' The bitmap path is strPath followed directly by "BMP\", so strPath must end with a
            ' path separator.
            WriteSpace(16)
            '插入梁式计算图
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_BZ3.BMP", 100, 100, True, False)

            SetDefault(False)
            .InsertString("支撑按照简支梁的计算公式", False)
            .InsertLineString("", False)
            WriteSpace(16)
            '插入梁式计算图
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_BZ4.BMP", 100, 100, True, False)

            SetDefault(False)

            WriteSpace(16)
            '插入梁式计算图
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_BZ5.BMP", 100, 100, True, False)

            SetDefault(False)

            ' These three values print as "n = P/Min = Km". Km is the file's own result, formatted
            ' as an integer, and it is not computed here.
            Input(nFileNum, P)
            Input(nFileNum, Min)
            Input(nFileNum, Km)
            .InsertString("其中 n=" & Format(P, "###0.00") & "/", False)
            .InsertString(Format(Min, "###0.00") & "=", False)
            .InsertString(Format(Km, "###0"), False)
            .InsertLineString("", False)

            .InsertString("经过简支梁的计算得到", False)
            .InsertLineString("", False)

            ' The reaction block reads seven values in the order Km, P, Min, Max, a, c, q. c is
            ' printed as the reaction and q as the largest force reaching a support.
            Input(nFileNum, Km)
            Input(nFileNum, P)
            Input(nFileNum, Min)
            Input(nFileNum, Max)
            Input(nFileNum, a)
            Input(nFileNum, c)
            Input(nFileNum, q)

            .InsertString("支座反力(考虑到支撑的自重) R", False)
            WriteDownNote("A", False)
            .InsertString(" = R", False)
            WriteDownNote("B", False)
            ' The printed reaction reads "(Km-1)/2×…". With Km=5, it starts "=(5-1)/2×".
            .InsertString("=(" & Format(Km, "###0") & "-1)/2×", False)
            .InsertString(Format(P, "###0.00") & "+", False)
            .InsertString(Format(P, "###0.00") & "+", False)
            .InsertString(Format(Max, "###0.00") & "×", False)
            .InsertString(Format(a, "###0.00") & "/2=", False)
            .InsertString(Format(c, "###0.00") & "kN", False)
            .InsertLineString("", False)

            .InsertString("通过传递到支座的最大力为(考虑到支撑的自重) 2×", False)
            .InsertString(Format(Min, "###0.00") & "+", False)
            .InsertString(Format(P, "###0.00") & "+", False)
            .InsertString(Format(Max, "###0.00") & "×", False)
            .InsertString(Format(a, "###0.00") & "=", False)
            .InsertString(Format(q, "###0.00") & "kN", False)
            .InsertLineString("", False)

            ' nMark is read before the moment values and picks which coefficient form is printed.
            ' The five values that follow are shared by both branches.
            Input(nFileNum, nMark)
            Input(nFileNum, Km)
            Input(nFileNum, P)
            Input(nFileNum, Min)
            Input(nFileNum, Max)
            Input(nFileNum, c)

            .InsertString("最大弯矩(考虑到支撑的自重) M", False)
            WriteDownNote("max", False)
            ' When nMark=1 the coefficient is Km/8. Otherwise it is (Km×Km-1)/(8×Km); with Km=3
            ' this prints "=(3×3-1)/(8×3)×" followed by P and Min.
            If nMark = 1 Then
                .InsertString("=" & Format(Km, "###0") & "/8×", False)
                .InsertString(Format(P, "###0.00") & "×", False)
                .InsertString(Format(Min, "###0.00"), False)
            Else
                .InsertString("=(" & Format(Km, "###0") & "×", False)
                .InsertString(Format(Km, "###0") & "-1)/(8×", False)
                .InsertString(Format(Km, "###0") & ")×", False)
                .InsertString(Format(P, "###0.00") & "×", False)
                .InsertString(Format(Min, "###0.00"), False)
            End If
            ' Both branches append the self-weight term, printed as Max×Min×Min/8, then the moment
            ' c taken from the file.
            .InsertString("+" & Format(Max, "###0.00") & "×", False)
            .InsertString(Format(Min, "###0.00") & "×", False)
            .InsertString(Format(Min, "###0.00") & "/8", False)
            .InsertString("=" & Format(c, "###0.00") & "kN.m", False)
            .InsertLineString("", False)

            ' The stress line uses three fresh values: P as the moment input, Min as the divisor
            ' and c as the resulting stress. The 10 carries a "6" exponent note, and the N/mm unit
            ' carries a "2" note.
            Input(nFileNum, P)
            Input(nFileNum, Min)
            Input(nFileNum, c)
            .InsertLineString("抗弯计算强度:", False)
            ' For specification codes 0, 2 and 3, the factor gfImp_XiShu is printed in front of P.
            ' For other codes, only P appears. c is printed unchanged either way.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                .InsertString(" f = " & Format(gfImp_XiShu, "###0.0") & "×" & Format(P, "###0.00") & "×10", False)
            Else
                .InsertString(" f = " & Format(P, "###0.00") & "×10", False)
            End If
            WriteUpNote("6", False)
            .InsertString("/" & Format(Min, "###0.0"), False)
            .InsertString("=" & Format(c, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            ' The verdict comes from the file's flag, where 1 means pass. Any other value prints
            ' the failure text and clears gblnOpt.
            Input(nFileNum, nMark)
            If nMark = 1 Then
                WriteW("水平支撑梁的抗弯计算强度小于215.0N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("水平支撑梁的抗弯计算强度大于215.0N/mm#2#,不满足要求!建议重新选择梁截面等。", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            SetDefault(False)

        End With
    End Sub
#End Region

#Region "扭弯杆"
    ''' <summary>
    ''' Prints the deflection check for the horizontal tube, the fastener slip check for the axial
    ''' force N1, and, unless suppressed, the support-force check for N2. Each check's pass flag is
    ''' read from the file.
    ''' </summary>
    Private Sub WriteNaoDuGang(ByVal nFileNum As Integer, _
                                    ByVal strPath As String)
        Dim Min As Single, t As Single
        Dim nMark As Integer, nNoShowSomeMark As Integer
        With frmTestMyControl.MyRechTxt1

            ' t is reused: here it holds the maximum deflection in mm, and later it holds N1 and
            ' then N2.
            Input(nFileNum, t)
            .InsertString("水平支撑钢管计算最大挠度V=" & Format(t, "###0.000") & "mm", False)
            .InsertLineString("", False)

            Input(nFileNum, Min)
            ' Min is the span shown in the "/150 and 10mm" limit text. nMark=1 passes, and any
            ' other value fails and clears gblnOpt.
            Input(nFileNum, nMark)

            If nMark = 1 Then
                WriteW("水平支撑钢管最大挠度小于" & Format(Min, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("水平支撑钢管最大挠度大于" & Format(Min, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            '验算水平钢管挠度，若不满足，输出“不满足要求”。

            .InsertLineString("", False)

            SetDefault(False)

            ' N1 is read even though the explanatory sentence is printed after it.
            Input(nFileNum, t)

            .InsertString("立杆与下面支杆通过扣件与水平支撑钢管连接,要验算连接处的扣件抗滑力。", False)
            .InsertLineString("", False)

            .InsertString("立杆传递给水平支撑钢管最大轴向力 N1=" & Format(t, "###0.000") & "kN", False)
            .InsertLineString("", False)

            Input(nFileNum, nMark)

            If nMark = 1 Then
                WriteW("立杆传递给水平支撑钢管最大轴向力 N1小于8kN,满足要求!", True, True, False)
            Else
                WriteW("立杆传递给水平支撑钢管最大轴向力 N1大于8kN,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            '扣件抵抗滑力应大于轴向力

            .InsertLineString("", False)

            SetDefault(False)

            ' When this suppression flag is non-zero, the N2 section is omitted.
            Input(nFileNum, nNoShowSomeMark)

            ' N2 is read whether or not it is shown, but its pass flag inside the If is read only
            ' when the section is shown. The data file must therefore contain that flag only when
            ' nNoShowSomeMark is 0.
            Input(nFileNum, t)
            If nNoShowSomeMark = 0 Then

                .InsertLineString("", False)
                .InsertString("水平支撑钢管下面支点最大支撑力 N2=" & Format(t, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, nMark)

                If nMark = 1 Then
                    WriteW("水平支撑钢管下面支点最大支撑力 N2小于8kN,满足要求!", True, True, False)
                Else
                    WriteW("水平支撑钢管下面支点最大支撑力 N2大于8kN,不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                '支点最大支撑力应满足强度要求

                .InsertLineString("", False)

                SetDefault(False)

            End If


        End With
    End Sub
#End Region


#Region "毛板详细-预埋件"
    ''' <summary>
    ''' Prints up to three embedded-part sections, in a fixed order: cantilever end, strut bottom,
    ''' tie top. The first is switched by a flag read from the file; the other two are switched by
    ''' nMDO_Zhi and nMUP_La. Those arguments must agree with what the file actually contains.
    ''' </summary>
    Private Sub WriteYuMaiMao(ByVal nMUP_La As Integer, _
                              ByVal nMDO_Zhi As Integer, _
                              ByVal nFileNum As Integer, _
                              ByVal strPath As String)
        Dim t As Integer
        Dim N As Single, v As Single, m As Single
        Dim nDay As Integer
        With frmTestMyControl.MyRechTxt1
            ' Unlike the other two sections, this one's switch is the next file value, so it is
            ' read even when the section is skipped.
            Input(nFileNum, t)
            If t = 1 Then
                SetHead_2(False)
                .InsertLineString("悬挑梁端部焊接处预埋件计算", False)
                SetDefault(False)

                ' Every section consumes values in the same order: the anchor parameters, then N,
                ' V and M, then the curing days and concrete strength, then the anchorage length,
                ' then the values YuMaiRein reads.
                MaoBanCalValue(nFileNum, strPath)

                Input(nFileNum, N)
                Input(nFileNum, v)
                Input(nFileNum, m)
                .InsertString("悬挑梁端部焊接处的内力设计值分别为", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("轴压力设计值 N=" & Format(N, "###0.000") & "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("剪力设计值 V=" & Format(v, "###0.000") & "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("弯矩设计值 M=" & Format(m, "###0.000") & "kN.m", False)
                .InsertLineString("", False)

                ' N is reused here for the concrete strength fcm reached after nDay days. The
                ' printed fcm is the file's value.
                Input(nFileNum, nDay)
                Input(nFileNum, N)
                .InsertString("根据楼板混凝土强度和施工温度得到" & Format(nDay, "###0"), False)
                .InsertString("天后混凝土强度达到 fcm=" & Format(N, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                MaoBanLength(nFileNum, strPath)

                YuMaiRein(nFileNum, strPath)

            End If
            '处理悬挑梁端部焊处的计算
            If nMDO_Zhi = 1 Then
                ' Has the same value layout as the cantilever-end section, but presents the
                ' internal forces as a pinned strut bottom.
                SetHead_2(False)
                .InsertLineString("支杆下端处预埋件计算", False)
                SetDefault(False)
                MaoBanCalValue(nFileNum, strPath)

                Input(nFileNum, N)
                Input(nFileNum, v)
                Input(nFileNum, m)
                .InsertString("支杆下端按照铰接计算，内力设计值分别为", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("轴压力设计值 N=" & Format(N, "###0.000") & "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("剪力设计值 V=" & Format(v, "###0.000") & "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("弯矩设计值 M=" & Format(m, "###0.000") & "kN.m", False)
                .InsertLineString("", False)

                Input(nFileNum, nDay)
                Input(nFileNum, N)
                .InsertString("根据楼板混凝土强度和施工温度得到" & Format(nDay, "###0"), False)
                .InsertString("天后混凝土强度达到 fcm=" & Format(N, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                MaoBanLength(nFileNum, strPath)
                YuMaiRein(nFileNum, strPath)
            End If
            '处理支杆下端预埋件
            If nMUP_La = 1 Then
                ' Has the same value layout again, here for the pinned top of the tie rod, and it
                ' is printed last.
                SetHead_2(False)
                .InsertLineString("拉杆上端处预埋件计算", False)
                SetDefault(False)
                MaoBanCalValue(nFileNum, strPath)

                Input(nFileNum, N)
                Input(nFileNum, v)
                Input(nFileNum, m)
                .InsertString("拉杆上端按照铰接计算，内力设计值分别为", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("轴压力设计值 N=" & Format(N, "###0.000") & "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("剪力设计值 V=" & Format(v, "###0.000") & "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("弯矩设计值 M=" & Format(m, "###0.000") & "kN.m", False)
                .InsertLineString("", False)

                Input(nFileNum, nDay)
                Input(nFileNum, N)
                .InsertString("根据楼板混凝土强度和施工温度得到" & Format(nDay, "###0"), False)
                .InsertString("天后混凝土强度达到 fcm=" & Format(N, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                MaoBanLength(nFileNum, strPath)
                YuMaiRein(nFileNum, strPath)

            End If
            '处理拉杆上端预埋件计算

        End With

    End Sub

    ''' <summary>
    ''' 锚板的计算参数设置
    ''' </summary>
    ''' <param name="nFileNum"></param>
    ''' <param name="strPath"></param>
    ''' <remarks></remarks>
    Private Sub MaoBanCalValue(ByVal nFileNum As Integer, _
                               ByVal strPath As String)

        ' Reads eleven values in this order: Fc, TianShu, Mark, Fy, hf, t, Ld, nOrder, dr, lc, dc.
        ' It only prints them; none is returned to the caller.
        Dim hf As Single, Ld As Single, t As Single
        Dim Fc As Single, TianShu As Integer, Mark As Integer, Fy As Integer
        Dim nOrder As Integer
        Dim dr As Integer, lc As Integer, dc As Integer
        With frmTestMyControl.MyRechTxt1
            .InsertString("(1) 预埋件计算参数", False)
            .InsertLineString("", False)

            Input(nFileNum, Fc)
            .InsertString("混凝土轴心抗压强度设计值" & Format(Fc, "###0.0") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            Input(nFileNum, TianShu)
            .InsertString("混凝土养护天数值" & Format(TianShu, "###0") & "天", False)
            .InsertLineString("", False)

            Input(nFileNum, Mark)
            Input(nFileNum, Fy)
            ' Mark 0 prints grade II bars and 1 prints grade III bars. Any other value prints no
            ' grade text, but Fy is still read, which keeps the file aligned.
            If Mark = 0 Then
                .InsertString("预埋件钢筋选用二级钢筋，", False)
            ElseIf Mark = 1 Then
                .InsertString("预埋件钢筋选用三级钢筋，", False)
            End If
            ' Fy is printed as the bar diameter in mm, not as a strength.
            .InsertString("钢筋直径" & Format(Fy, "###0") & "mm", False)
            .InsertLineString("", False)

            Input(nFileNum, hf)
            Input(nFileNum, t)
            Input(nFileNum, Ld)
            .InsertString("预埋件锚固板的尺寸为" & Format(hf, "###0") & "mm×", False)
            .InsertString(Format(t, "###0") & "mm×", False)
            .InsertString(Format(Ld, "###0.0") & "mm", False)
            .InsertLineString("", False)

            ' Prints the bar layout as a count of rows with a row spacing, and a layer spacing,
            ' all truncated to whole millimetres.
            Input(nFileNum, nOrder)
            Input(nFileNum, dr)
            Input(nFileNum, lc)
            Input(nFileNum, dc)
            .InsertString("预埋件锚固钢筋的布置为" & Format(nOrder, "###0") & "排间距", False)
            .InsertString(Format(dr, "###0") & "mm×", False)
            .InsertString(Format(lc, "###0") & "层间距", False)
            .InsertString(Format(dc, "###0") & "mm", False)
            .InsertLineString("", False)

        End With
    End Sub


    ''' <summary>
    ''' 最小锚固长度计算
    ''' </summary>
    ''' <param name="nFileNum"></param>
    ''' <param name="strPath"></param>
    ''' <remarks></remarks>
    Private Sub MaoBanLength(ByVal nFileNum As Integer, _
                             ByVal strPath As String)
        ' Prints the minimum anchorage length check: a formula picture, then fy, fc, d and the
        ' shape factor a, then the result. Five values are read, in the order Fa, Fc, Dg, tt, La.
        Dim Fa As Single, Fc As Single, Dg As Single, La As Single, tt As Single
        With frmTestMyControl.MyRechTxt1
            .InsertString("(2) 最小锚固长度计算", False)
            .InsertLineString("", False)

            .InsertString("最小锚固长度计算公式如下", False)
            .InsertLineString("", False)
            WriteSpace(16)
            '插入梁式计算图
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_L.BMP", 100, 100, True, False)

            SetDefault(False)

            ' Fa is printed as fy and is distinct from MaoBanCalValue's Fy, which is the bar
            ' diameter.
            Input(nFileNum, Fa)
            .InsertString("其中 fy —— 锚固钢筋抗拉强度设计值，fy=", False)
            .InsertString(Format(Fa, "###0.0") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, Fc)
            .InsertString("　　 fc —— 混凝土轴心抗压强度设计值，fc=", False)
            .InsertString(Format(Fc, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, Dg)
            .InsertString("　　 d —— 锚固钢筋的直径，d=", False)
            .InsertString(Format(Dg, "###0") & "mm；", False)
            .InsertLineString("", False)

            Input(nFileNum, tt)
            .InsertString("　　 a —— 锚固钢筋的外形系数，取a=", False)
            .InsertString(Format(tt, "###0.00") & "；", False)
            .InsertLineString("", False)

            ' La is the file's result and is not recomputed. With tt=0.14, Fa=300, Dg=16 and
            ' Fc=14.3, the line reads "la=0.14×300.0×16/14.300=" followed by La.
            Input(nFileNum, La)
            .InsertString("经过计算得到最小锚固长度l", False)
            WriteDownNote("a", False)
            .InsertString("=" & Format(tt, "###0.00"), False)
            .InsertString("×" & Format(Fa, "###0.0"), False)
            .InsertString("×" & Format(Dg, "###0"), False)
            .InsertString("/" & Format(Fc, "###0.000"), False)
            .InsertString("=" & Format(La, "###0.000") & "mm", False)
            .InsertLineString("", False)


        End With
    End Sub

#End Region

End Class
