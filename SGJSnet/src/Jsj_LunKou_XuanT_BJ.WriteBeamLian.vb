' Writes the cantilever-beam, connection and embedded-anchor sections of a calculation report into
' the rich-text control frmTestMyControl.MyRechTxt1. Every method pulls its numbers one by one
' from an already open file through FileSystem.Input on nFileNum and formats them into formula
' text. The order of reads here must therefore match exactly the order in which the file was
' written, and one skipped or extra read shifts every later value. Results are not recomputed:
' each shown result and each pass/fail flag comes from the file. When a flag reports failure, the
' shared gblnOpt is set to False.
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Imports MyModule.JSJ_MOD
Imports MyModule
Imports VBPrj
Imports [MyClass]
Imports VBIDE
Imports WordLibrary
Imports MyUnit

Partial Public Class Jsj_LunKou_XuanT_BJ
	Inherits ClsBK

#Region "悬臂梁截面"

#Region "第一、计算悬挑梁截面"

    ''' <summary>
    ''' Prints the simply supported beam check in four groups (load, coefficients, reaction and
    ''' maximum force, moment and stress) and then a pass/fail line. Each group re-reads its own
    ''' copies of values such as P and a from the file, so the same variable holds a different
    ''' quantity in each group.
    ''' </summary>
    Private Sub WriteBeamLian(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        With frmTestMyControl.MyRechTxt1

            Dim P As Single
            '(*集中荷载P传递到梁上的力，单位kN*)
            Dim n As Single
            '(*跨度与两边悬臂梁比值系数n=M/(2a)*)
            Dim m As Single
            '(*系数M,此处m设置为单精度类型*)
            Dim M1 As Integer
            '(*系数M=m的整数值*)
            Dim a As Single
            '(*悬臂集中荷载P作用点与支座距离a,单位mm*)
            Dim q As Single
            '(*梁的自重q，单位kN/m*)
            Dim l As Single
            '(*荷载到支座的距离l，单位mm*)
            Dim RA As Single
            '(*支座反力，单位kN*)
            Dim RMax As Single
            '(*通过传递到支座的最大力，单位kN*)
            Dim nMk As Integer

            .InsertString("按照集中荷载作用下的简支梁计算", False)
            .InsertLineString("", False)

            ' First read of the section; P is read again at the start of the reaction, moment and
            ' stress groups, and each read replaces the earlier value.
            FileSystem.Input(nFileNum, P)
            .InsertString("集中荷载P传递力，P=" + Format(P, "###0.00") + "kN", False)
            .InsertLineString("", False)

            .InsertString("计算简图如下", False)
            .InsertLineString("", False)

            ' Indents the line before each formula bitmap, which is loaded from the BMP folder
            ' under strPath.
            WriteSpace(16)

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_BZ3.BMP", 100, 100, True, False)
            SetDefault(False)

            .InsertString("支撑按照简支梁的计算公式", False)
            .InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_BZ4.BMP", 100, 100, True, False)
            SetDefault(False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_BZ5.BMP", 100, 100, True, False)
            SetDefault(False)

            ' nMk is an integer, so the ratio is printed without decimals, e.g. n=6.00 and m=2.00
            ' print "n=6.00/2.00=3".
            FileSystem.Input(nFileNum, n)
            FileSystem.Input(nFileNum, m)
            FileSystem.Input(nFileNum, nMk)

            .InsertString("其中 n=" + Format(n, "###0.00") + "/", False)
            .InsertString(Format(m, "###0.00") + "=", False)
            .InsertString(Format(nMk, "###0"), False)
            .InsertLineString("", False)

            .InsertString("经过简支梁的计算得到", False)
            .InsertLineString("", False)
            ' Seven values in a fixed order; RA and RMax are the finished results taken from the
            ' file, not computed here.
            FileSystem.Input(nFileNum, nMk)
            FileSystem.Input(nFileNum, P)
            FileSystem.Input(nFileNum, a)
            FileSystem.Input(nFileNum, l)
            FileSystem.Input(nFileNum, q)
            FileSystem.Input(nFileNum, RA)
            FileSystem.Input(nFileNum, RMax)
            ' WriteDownNote appends the letter to the preceding "R" before the text continues.
            .InsertString("支座反力(考虑到支撑的自重) R", False)
            WriteDownNote("A", False)
            .InsertString(" = R", False)
            WriteDownNote("B", False)
            ' Example: nMk=5, P=2.00, l=3.00, q=0.50 prints "=(5-1)/2×2.00+2.00+3.00×0.50/2="
            ' followed by the RA read from the file.
            .InsertString("=(" + Format(nMk, "###0") + "-1)/2×", False)
            .InsertString(Format(P, "###0.00") + "+", False)
            .InsertString(Format(P, "###0.00") + "+", False)
            .InsertString(Format(l, "###0.00") + "×", False)
            .InsertString(Format(q, "###0.00") + "/2=", False)
            .InsertString(Format(RA, "###0.00") + "kN", False)
            .InsertLineString("", False)

            ' The same P, l and q as the reaction line are reused, with a printed as the first
            ' term.
            .InsertString("通过传递到支座的最大力为(考虑到支撑的自重) 2×", False)
            .InsertString(Format(a, "###0.00") + "+", False)
            .InsertString(Format(P, "###0.00") + "+", False)
            .InsertString(Format(l, "###0.00") + "×", False)
            .InsertString(Format(q, "###0.00") + "=", False)
            .InsertString(Format(RMax, "###0.00") + "kN", False)
            .InsertLineString("", False)

            ' From here RA holds the maximum moment, which is why it is printed with kN.m.
            FileSystem.Input(nFileNum, nMk)
            FileSystem.Input(nFileNum, M1)
            FileSystem.Input(nFileNum, P)
            FileSystem.Input(nFileNum, a)
            FileSystem.Input(nFileNum, l)
            FileSystem.Input(nFileNum, RA)
            .InsertString("最大弯矩(考虑到支撑的自重) M", False)
            WriteDownNote("max", False)
            ' nMk=1 selects the short coefficient M1/8; any other value selects (M1×M1-1)/(8×M1),
            ' e.g. M1=3 prints "=(3×3-1)/(8×3)×P×a".
            If nMk = 1 Then
                .InsertString("=" + Format(M1, "###0") + "/8×", False)
                .InsertString(Format(P, "###0.00") + "×", False)
                .InsertString(Format(a, "###0.00"), False)
            Else
                .InsertString("=(" + Format(M1, "###0") + "×", False)
                .InsertString(Format(M1, "###0") + "-1)/(8×", False)
                .InsertString(Format(M1, "###0") + ")×", False)
                .InsertString(Format(P, "###0.00") + "×", False)
                .InsertString(Format(a, "###0.00"), False)
            End If
            ' The self-weight term l×a×a/8 is appended after whichever branch ran.
            .InsertString("+" + Format(l, "###0.00") + "×", False)
            .InsertString(Format(a, "###0.00") + "×", False)
            .InsertString(Format(a, "###0.00") + "/8", False)
            .InsertString("=" + Format(RA, "###0.00") + "kN.m", False)
            .InsertLineString("", False)

            ' From here RA holds the bending stress, printed in N/mm².
            FileSystem.Input(nFileNum, P)
            FileSystem.Input(nFileNum, a)
            FileSystem.Input(nFileNum, RA)
            .InsertLineString("抗弯计算强度:", False)
            ' Only nMark_GuiFan values 0, 2 and 3 put gfImp_XiShu in front of P in the printed
            ' formula; the stress value shown is still the RA read from the file.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                .InsertString(" f = " + Format(gfImp_XiShu, "###0.0") + "×" + Format(P, "###0.00") + "×10", False)
            Else
                .InsertString(" f = " + Format(P, "###0.00") + "×10", False)
            End If
            ' WriteUpNote adds the 6 to the preceding "×10", the same way the 2 after "N/mm" below
            ' is added.
            WriteUpNote("6", False)
            .InsertString("/" + Format(a, "###0.0"), False)
            .InsertString("=" + Format(RA, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            ' The pass/fail flag from the file: 1 means the check was met, and any other value
            ' prints the failure text. The 215.0 in both messages is fixed text, not a value read
            ' here.
            FileSystem.Input(nFileNum, nMk)

            If nMk = 1 Then
                WriteW("水平支撑梁的抗弯计算强度小于215.0N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("水平支撑梁的抗弯计算强度大于215.0N/mm#2#,不满足要求!建议重新选择梁截面等。", False, True, True)
                ' gblnOpt is only ever cleared in this code, so one failed check keeps it False
                ' for the rest of the report.
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub

#End Region

#End Region

#Region "第三、立杆与纵向水平支撑钢管节点验算"

#Region "（1）验算立杆与水平支撑钢管连接处的抗滑力"

    ''' <summary>
    ''' Reports the horizontal tube deflection, the axial force N1 and, when enabled, the support
    ''' force N2. Each is followed by a pass/fail flag read from the file, and the single local
    ''' gfImp_XieLi is reused for all three values.
    ''' </summary>
    Private Sub WriteNaoDuGang(ByVal nFileNum As Integer, ByVal strPath As String)

        With frmTestMyControl.MyRechTxt1
            Dim fy As Single
            '(*钢材的屈服点，单位为N/mm#2#*)
            Dim gfImp_XieLi As Single
            '(*应力值，单位为N/mm#2#*)
            Dim nMk As Integer
            Dim nMark_4 As Integer

            FileSystem.Input(nFileNum, gfImp_XieLi)
            .InsertString("水平支撑钢管计算最大挠度V=" + Format(gfImp_XieLi, "###0.000") + "mm", False)
            .InsertLineString("", False)
            ' fy appears only inside the message text as the "/150" limit.
            FileSystem.Input(nFileNum, fy)

            FileSystem.Input(nFileNum, nMk)
            If nMk = 1 Then
                ' The success and failure calls pass different flag combinations to WriteW, the
                ' same pair used for every check in this code.
                WriteW("水平支撑钢管最大挠度小于" + Format(fy, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("水平支撑钢管最大挠度大于" + Format(fy, "###0.0") + "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

            FileSystem.Input(nFileNum, gfImp_XieLi)
            .InsertString("立杆与下面支杆通过扣件与水平支撑钢管连接,要验算连接处的扣件抗滑力。", False)
            .InsertLineString("", False)
            .InsertString("立杆传递给水平支撑钢管最大轴向力 N1=" + Format(gfImp_XieLi, "###0.000") + "kN", False)
            .InsertLineString("", False)

            FileSystem.Input(nFileNum, nMk)
            If nMk = 1 Then
                WriteW("立杆传递给水平支撑钢管最大轴向力 N1小于8kN,满足要求!", True, True, False)
            Else
                WriteW("立杆传递给水平支撑钢管最大轴向力 N1大于8kN,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

            ' nMark_4 and the N2 value are both read unconditionally, so the file always carries
            ' them.
            FileSystem.Input(nFileNum, nMark_4)

            FileSystem.Input(nFileNum, gfImp_XieLi)

            ' The N2 line and its flag read exist only when nMark_4=0; for any other value the
            ' file must hold no flag at this point, or later reads would shift.
            If nMark_4 = 0 Then
                .InsertLineString("", False)
                .InsertString("水平支撑钢管下面支点最大支撑力 N2=" + Format(gfImp_XieLi, "###0.000") + "kN", False)
                .InsertLineString("", False)

                FileSystem.Input(nFileNum, nMk)
                If nMk = 1 Then
                    WriteW("水平支撑钢管下面支点最大支撑力 N2小于8kN,满足要求!", True, True, False)
                Else
                    WriteW("水平支撑钢管下面支点最大支撑力 N2大于8kN,不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
            End If
        End With
    End Sub

#End Region

#End Region

#Region "第四、拉杆和支杆、悬挑梁的锚固预埋件计算"



    ''' <summary>
    ''' Writes up to three anchor-plate sections in a fixed order: the cantilever end, the strut
    ''' lower end, then the tie upper end. Each section runs the same read sequence: plate
    ''' parameters, then N, V and M, curing days and fcm, minimum anchorage length, then YuMaiRein.
    ''' </summary>
    Private Sub WriteYuMaiMao(ByVal nMUP_La As Integer, ByVal nMDO_Zhi As Integer, ByVal nFileNum As Integer, ByVal strPath As String)

        With frmTestMyControl.MyRechTxt1

            Dim N As Single
            '(*轴心压力设计值，单位kN*)
            Dim V As Single
            '(*剪力设计值，单位kN*)
            Dim M As Single
            '(*弯距设计值，单位kN#2#.m*)
            Dim nNian_Mao As Integer
            Dim fcm As Single
            Dim nMark_Cal As Integer

            ' The cantilever-end section is switched by a flag read from the file, while the other
            ' two are switched by the nMDO_Zhi and nMUP_La arguments. The file must hold only the
            ' sections whose switches are 1, in this order.
            FileSystem.Input(nFileNum, nMark_Cal)
            If nMark_Cal = 1 Then
                SetHead_2(False)
                .InsertLineString("悬挑梁端部焊接处预埋件计算", False)

                SetDefault(False)

                '锚板计算两个相同部分（部1）的共用子程序 
                MaoBanCalValue(nFileNum, strPath)

                ' N, V and M follow the values consumed by MaoBanCalValue.
                FileSystem.Input(nFileNum, N)
                FileSystem.Input(nFileNum, V)
                FileSystem.Input(nFileNum, M)

                .InsertString("悬挑梁端部焊接处的内力设计值分别为", False)
                .InsertLineString("", False)
                WriteSpace(12)

                .InsertString("轴压力设计值 N=" + Format(N, "###0.000") + "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)

                .InsertString("剪力设计值 V=" + Format(V, "###0.000") + "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)

                .InsertString("弯矩设计值 M=" + Format(M, "###0.000") + "kN.m", False)
                .InsertLineString("", False)

                ' A second day count and fcm are read here, separate from the day count
                ' MaoBanCalValue already printed.
                FileSystem.Input(nFileNum, nNian_Mao)
                FileSystem.Input(nFileNum, fcm)
                .InsertString("根据楼板混凝土强度和施工温度得到" + Format(nNian_Mao, "###0"), False)
                .InsertString("天后混凝土强度达到 fcm=" + Format(fcm, "###0.000") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                '锚板公用子程序
                MaoBanLength(nFileNum, strPath)

                ' YuMaiRein must consume the rest of this section, so the next section's
                ' MaoBanCalValue starts at its own first value.
                YuMaiRein(nFileNum, strPath)

            End If

            ' The strut lower end uses a hinged assumption in its heading text, but otherwise runs
            ' the same read sequence as the block above.
            If nMDO_Zhi = 1 Then
                SetHead_2(False)
                .InsertLineString("支杆下端处预埋件计算", False)

                SetDefault(False)

                '锚板计算两个相同部分（部2）的共用子程序 
                MaoBanCalValue(nFileNum, strPath)

                FileSystem.Input(nFileNum, N)
                FileSystem.Input(nFileNum, V)
                FileSystem.Input(nFileNum, M)

                .InsertString("支杆下端按照铰接计算，内力设计值分别为", False)
                .InsertLineString("", False)
                WriteSpace(12)

                .InsertString("轴压力设计值 N=" + Format(N, "###0.000") + "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)

                .InsertString("剪力设计值 V=" + Format(V, "###0.000") + "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)

                .InsertString("弯矩设计值 M=" + Format(M, "###0.000") + "kN.m", False)
                .InsertLineString("", False)

                FileSystem.Input(nFileNum, nNian_Mao)
                FileSystem.Input(nFileNum, fcm)
                .InsertString("根据楼板混凝土强度和施工温度得到" + Format(nNian_Mao, "###0"), False)
                .InsertString("天后混凝土强度达到 fcm=" + Format(fcm, "###0.000") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                '锚板公用子程序
                MaoBanLength(nFileNum, strPath)
                YuMaiRein(nFileNum, strPath)
            End If

            ' Last block; with both arguments 0 and the file flag not 1, nothing is written and
            ' nothing further is read.
            If nMUP_La = 1 Then
                SetHead_2(False)
                .InsertLineString("拉杆上端处预埋件计算", False)
                SetDefault(False)

                '锚板计算两个相同部分（部2）的共用子程序 
                MaoBanCalValue(nFileNum, strPath)

                FileSystem.Input(nFileNum, N)
                FileSystem.Input(nFileNum, V)
                FileSystem.Input(nFileNum, M)

                .InsertString("拉杆上端按照铰接计算，内力设计值分别为", False)
                .InsertLineString("", False)
                WriteSpace(12)

                .InsertString("轴压力设计值 N=" + Format(N, "###0.000") + "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)

                .InsertString("剪力设计值 V=" + Format(V, "###0.000") + "kN", False)
                .InsertLineString("", False)
                WriteSpace(12)

                .InsertString("弯矩设计值 M=" + Format(M, "###0.000") + "kN.m", False)
                .InsertLineString("", False)

                FileSystem.Input(nFileNum, nNian_Mao)
                FileSystem.Input(nFileNum, fcm)
                .InsertString("根据楼板混凝土强度和施工温度得到" + Format(nNian_Mao, "###0"), False)
                .InsertString("天后混凝土强度达到 fcm=" + Format(fcm, "###0.000") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                '锚板公用子程序
                MaoBanLength(nFileNum, strPath)
                YuMaiRein(nFileNum, strPath)
            End If

        End With
    End Sub


    ''' <summary>
    ''' Prints heading (1) with the concrete strength, curing days, bar grade and diameter, plate
    ''' size and bar layout, in exactly the order the file stores them. Its parameter values feed
    ''' only the printed text.
    ''' </summary>
    Private Sub MaoBanCalValue(ByVal nFileNum As Integer, ByVal strPath As String)

        With frmTestMyControl.MyRechTxt1
            Dim b As Single
            '(*预埋件锚固板的尺寸,长度（平行于轴压力设计值作用的外边缘的方向）
            Dim h As Single
            '(*预埋件锚固板的尺寸,宽度（垂直于轴压力设计值作用的外边缘的方向）
            Dim t As Single
            '(*预埋件锚固板的尺寸,厚度*)
            Dim fcc As Single
            '(*混凝土轴心抗压强度设计值,单位为N/mm#2#*)
            Dim n_1 As Integer
            '(*预埋件锚固钢筋排数*)
            Dim n_2 As Integer
            '(*预埋件锚固钢筋层数*)
            Dim Sa_1 As Integer
            '(*预埋件锚固钢筋间距，单位mm*)
            Dim Sa_2 As Integer
            '(*预埋件锚固钢筋间距距，单位mm*)
            Dim ng As Integer
            '(*预埋件锚固钢筋选用钢筋类型等级*)
            Dim nNian_Mao As Integer
            Dim gfImp_Rou As Integer

            .InsertString("(1) 预埋件计算参数", False)
            .InsertLineString("", False)

            FileSystem.Input(nFileNum, fcc)
            .InsertString("混凝土轴心抗压强度设计值" + Format(fcc, "###0.0") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            FileSystem.Input(nFileNum, nNian_Mao)
            .InsertString("混凝土养护天数值" + Format(nNian_Mao, "###0") + "天", False)
            .InsertLineString("", False)

            ' ng=0 and ng=1 select the grade wording; any other value prints no grade, but the
            ' diameter is still read and printed, so the read count stays the same.
            FileSystem.Input(nFileNum, ng)
            FileSystem.Input(nFileNum, gfImp_Rou)
            If ng = 0 Then
                .InsertString("预埋件钢筋选用二级钢筋，", False)
            ElseIf ng = 1 Then
                .InsertString("预埋件钢筋选用三级钢筋，", False)
            End If
            .InsertString("钢筋直径" + Format(gfImp_Rou, "###0") + "mm", False)
            .InsertLineString("", False)

            ' b and h are printed without decimals and t with one, e.g. "200mm×300mm×10.0mm".
            FileSystem.Input(nFileNum, b)
            FileSystem.Input(nFileNum, h)
            FileSystem.Input(nFileNum, t)
            .InsertString("预埋件锚固板的尺寸为" + Format(b, "###0") + "mm×", False)
            .InsertString(Format(h, "###0") + "mm×", False)
            .InsertString(Format(t, "###0.0") + "mm", False)
            .InsertLineString("", False)


            ' Read order is rows, row spacing, layers, layer spacing, which matches the printed
            ' "rows × spacing × layers × spacing" text.
            FileSystem.Input(nFileNum, n_1)
            FileSystem.Input(nFileNum, Sa_1)
            FileSystem.Input(nFileNum, n_2)
            FileSystem.Input(nFileNum, Sa_2)
            .InsertString("预埋件锚固钢筋的布置为" + Format(n_1, "###0") + "排间距", False)
            .InsertString(Format(Sa_1, "###0") + "mm×", False)
            .InsertString(Format(n_2, "###0") + "层间距", False)
            .InsertString(Format(Sa_2, "###0") + "mm", False)
            .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Prints heading (2): the formula bitmap, the four inputs fy, fc, d and the shape factor, then
    ''' the substituted expression and its result.
    ''' </summary>
    Private Sub MaoBanLength(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fy As Single
        '(*钢材的屈服点，单位为N/mm#2#*)
        Dim fcc As Single
        '(*混凝土轴心抗压强度设计值,单位为N/mm#2#*)
        Dim d As Single
        '(*锚固钢筋的直径，单位mm*)
        Dim Ls As Single
        '(*锚固钢筋的外形系数*)
        Dim l_min As Single
        '(*最小锚固长度，单位mm*)
        With frmTestMyControl.MyRechTxt1
            .InsertString("(2) 最小锚固长度计算", False)
            .InsertLineString("", False)

            .InsertString("最小锚固长度计算公式如下", False)
            .InsertLineString("", False)

            WriteSpace(16)

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_L.BMP", 100, 100, True, False)
            SetDefault(False)

            FileSystem.Input(nFileNum, fy)
            .InsertString("其中 fy —— 锚固钢筋抗拉强度设计值，fy=", False)
            .InsertString(Format(fy, "###0.0") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            FileSystem.Input(nFileNum, fcc)
            ' The leading full-width spaces align these items under the "其中" line above.
            .InsertString("　　 fc —— 混凝土轴心抗压强度设计值，fc=", False)
            .InsertString(Format(fcc, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            FileSystem.Input(nFileNum, d)
            .InsertString("　　 d —— 锚固钢筋的直径，d=", False)
            .InsertString(Format(d, "###0") + "mm；", False)
            .InsertLineString("", False)

            FileSystem.Input(nFileNum, Ls)
            .InsertString("　　 a —— 锚固钢筋的外形系数，取a=", False)
            .InsertString(Format(Ls, "###0.00") + "；", False)
            .InsertLineString("", False)

            ' l_min is taken from the file, not calculated. With Ls=0.14, fy=300.0, d=16 and
            ' fc=9.600 the line reads "=0.14×300.0×16/9.600=" followed by whatever l_min the file
            ' holds.
            FileSystem.Input(nFileNum, l_min)
            .InsertString("经过计算得到最小锚固长度l", False)
            WriteDownNote("a", False)
            .InsertString("=" + Format(Ls, "###0.00"), False)
            .InsertString("×" + Format(fy, "###0.0"), False)
            .InsertString("×" + Format(d, "###0"), False)
            .InsertString("/" + Format(fcc, "###0.000"), False)
            .InsertString("=" + Format(l_min, "###0.000") + "mm", False)
            .InsertLineString("", False)
        End With
    End Sub

#End Region

End Class
