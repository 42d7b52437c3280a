' Writes sections of a formwork calculation report by reading precomputed values one by one from
' an open file and typesetting them, formulas and results together, into the rich text control on
' frmTestMyControl. WriteLianLoad covers the load breakdown, WriteLianMQ the bending moment, shear
' and support force, and WriteBaseForce and WriteBaseForce_National the foundation bearing check.
' Each method consumes a fixed number of fields in a fixed order, so the file must be positioned
' at the right record before a call and its writer must use the same order. Results are printed as
' read, apart from a few values derived in the code. A failed bearing check clears the shared
' gblnOpt flag.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Jsj_SMB_High
    Inherits ClsBK

    '木模板（高大模板部分 钢管）


    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Reads sixteen numeric fields in five groups of 4, 3, 4, 3 and 2 and prints the lines for
        ' q11, q12, the live standard load, q1 and q2. fTaoX6 carries the equipment load from the
        ' first group to the live-load line, and it is only assigned and only printed when
        ' nMark_nTypeYG is 2.
        Dim fTaoX1 As Single, fTaoX2 As Single, fTaoX3 As Single, fTaoX4 As Single, fTaoX5 As Single, fTaoX6 As Single
        With frmTestMyControl.MyRechTxt1
            ' All four fields are read before branching so the file stays aligned either way; the
            ' equipment branch never prints fTaoX2 or fTaoX5.
            Input(nFileNum, fTaoX1) : Input(nFileNum, fTaoX2) : Input(nFileNum, fTaoX3) : Input(nFileNum, fTaoX5)
            If nMark_nTypeYG = 2 Then
                .InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("q", False) : WriteDownNote("11", False)
                .InsertString(" = " & Format(fTaoX1, "###0.000") & "×", False)
                .InsertString(Format(fTaoX3, "###0.000"), False)
                ' The equipment result is computed here rather than read. For example, 2.000 and
                ' 1.200 print as 2.000×1.200=2.400kN/m, and that product is kept in fTaoX6.
                .InsertString("=" & Format(fTaoX1 * fTaoX3, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                fTaoX6 = (fTaoX1 * fTaoX3)
            Else
                .InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("q", False) : WriteDownNote("11", False)
                .InsertString(" = " & Format(fTaoX1, "###0.000") & "×", False)
                .InsertString(Format(fTaoX2, "###0.000") & "×", False)
                .InsertString(Format(fTaoX3, "###0.000"), False)
                ' The slab self-weight result is the file's fTaoX5, not a product of the three
                ' printed factors.
                .InsertString("=" & Format(fTaoX5, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            End If
            .InsertLineString("", False)
            ' Three fields are read here: the two factors and the result of the formwork
            ' self-weight line.
            Input(nFileNum, fTaoX1) : Input(nFileNum, fTaoX2) : Input(nFileNum, fTaoX5)
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False) : WriteDownNote("12", False)
            .InsertString(" = " & Format(fTaoX1, "###0.000") & "×", False)
            .InsertString(Format(fTaoX2, "###0.000"), False)
            .InsertString("=" & Format(fTaoX5, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' The heading names equipment loads only in the nMark_nTypeYG 2 case, matching whether
            ' fTaoX6 is added to the sum below.
            If nMark_nTypeYG = 2 Then
                .InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            Else
                .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            End If

            .InsertLineString("", False)
            .InsertLineString("", False)
            ' Four fields are read here. The multiplier is the fourth variable, fTaoX4, which only
            ' this group uses.
            Input(nFileNum, fTaoX1) : Input(nFileNum, fTaoX2) : Input(nFileNum, fTaoX4) : Input(nFileNum, fTaoX5)
            .InsertString("经计算得到，活荷载标准值 q", False) : WriteDownNote("2", False)
            .InsertString(" = (" & Format(fTaoX1, "###0.000") & "+", False)
            .InsertString(Format(fTaoX2, "###0.000") & ")×", False)
            .InsertString(Format(fTaoX4, "###0.000"), False)
            ' In the equipment case the sum gains a +fTaoX6 term, e.g. (1.000+2.000)×1.200+2.400.
            ' The printed total is still the file value fTaoX5.
            If nMark_nTypeYG = 2 Then
                .InsertString("+" & Format(fTaoX6, "###0.000"), False)
            End If
            .InsertString("=" & Format(fTaoX5, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            ' nMark_GuiFan selects the prefix. A value of 3 prints a fixed 0.9 factor, 5 prints
            ' n_fXishu with two decimals, and any other value prints no factor.
            Input(nFileNum, fTaoX1) : Input(nFileNum, fTaoX2) : Input(nFileNum, fTaoX3)
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(", False)
            ElseIf nMark_GuiFan = 5 Then
                .InsertString("考虑结构重要系数，静荷载 q1 =" & Format(n_fXishu, "###0.00") & "×(", False)
            Else
                .InsertString("静荷载 q1 = ", False)
            End If

            ' Both terms use the same dead-load factor gfDeadL_XiShu. The design value printed
            ' after "=" is the third field and is not recomputed.
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fTaoX1, "###0.000") & "+", False)
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
            ' The closing parenthesis is added only for 3 and 5, matching the opening parenthesis
            ' printed by those prefixes.
            If nMark_GuiFan = 3 Then
                .InsertString(Format(fTaoX2, "###0.000") & ")=", False)
            ElseIf nMark_GuiFan = 5 Then
                .InsertString(Format(fTaoX2, "###0.000") & ")=", False)
            Else
                .InsertString(Format(fTaoX2, "###0.000") & "=", False)
            End If

            .InsertString(Format(fTaoX3, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            ' The live design line has a single term, so unlike q1 its factor prefix opens no
            ' parenthesis. gfLiveL_XiShu multiplies the first field, and the second field is
            ' printed as the result.
            Input(nFileNum, fTaoX1) : Input(nFileNum, fTaoX2)
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×", False)
            ElseIf nMark_GuiFan = 5 Then
                .InsertString("考虑结构重要系数，活荷载 q2 =" & Format(n_fXishu, "###0.00") & "×", False)
            Else
                .InsertString("活荷载 q2 = ", False)
            End If

            .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fTaoX1, "###0.000") & "=", False)
            .InsertString(Format(fTaoX2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Reads nine fields in three groups of three and prints the moment, shear and support-force
    ''' lines. Each group follows the same pattern of factor, factor and result, and every result is
    ''' taken from the file.
    ''' </summary>
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fTaoX1 As Single, fTaoX2 As Single, fTaoX3 As Single

        With frmTestMyControl.MyRechTxt1
            ' Field order is l, q, M. The span fTaoX1 is printed twice to show the square, so
            ' 0.30, 10.00 and 0.090 print as 0.1×10.00×0.30×0.30=0.090kN.m.
            Input(nFileNum, fTaoX1) : Input(nFileNum, fTaoX2) : Input(nFileNum, fTaoX3)
            .InsertString("最大弯矩 M = 0.1ql", False) : WriteUpNote("2", False)
            .InsertString("=0.1×" & Format(fTaoX2, "###0.00"), False)
            .InsertString("×" & Format(fTaoX1, "###0.00"), False)
            .InsertString("×" & Format(fTaoX1, "###0.00"), False)
            .InsertString("=" & Format(fTaoX3, "###0.000") & "kN.m", False)
            .InsertLineString("", False)

            ' The shear and support-force groups format their factors with three decimals, whereas
            ' the moment line shows its factors with two.
            Input(nFileNum, fTaoX1) : Input(nFileNum, fTaoX2) : Input(nFileNum, fTaoX3)
            .InsertString("最大剪力 Q=0.6×", False)
            .InsertString(Format(fTaoX1, "###0.000") & "×", False)
            .InsertString(Format(fTaoX2, "###0.000") & "=", False)
            .InsertString(Format(fTaoX3, "###0.000") & "kN", False)
            .InsertLineString("", False)

            Input(nFileNum, fTaoX1) : Input(nFileNum, fTaoX2) : Input(nFileNum, fTaoX3)
            .InsertString("最大支座力 N=1.1×", False)
            .InsertString(Format(fTaoX1, "###0.000") & "×", False)
            .InsertString(Format(fTaoX2, "###0.000") & "=", False)
            .InsertString(Format(fTaoX3, "###0.000") & "kN", False)
            .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Prints the bearing check p ≤ fg, with fg = kc × fgk. It reads one string field, six numbers
    ''' and an integer verdict. The verdict comes from the file and is not compared here.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fTaoX As Single, nJieGuo As Integer, strMaoSh As String
        strMaoSh = ""
        ' The leading string field is read first so that the numeric reads which follow start at
        ' the right field.
        Input(nFileNum, strMaoSh)
        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            .InsertLineString("", False)
            .InsertString("                   p ≤ f", False) : WriteDownNote("g", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' The fields follow the printed order: p, N, A and fg, then kc and fgk after the
            ' formula.
            Input(nFileNum, fTaoX)
            .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False) : WriteUpNote("2", False)
            .InsertString(")，p = N/A；p = " & Format(fTaoX, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fTaoX)
            .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(fTaoX, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fTaoX)
            .InsertString("      A", False) : .InsertString(" —— 基础底面面积 (m", False) : WriteUpNote("2", False)
            .InsertString(")；A", False) : .InsertString(" = " & Format(fTaoX, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fTaoX)
            .InsertString("     f", False) : WriteDownNote("g", False)
            .InsertString(" —— 地基承载力设计值 (kN/m", False) : WriteUpNote("2", False)
            .InsertString(")；f", False) : WriteDownNote("g", False)
            .InsertString(" = " & Format(fTaoX, "###0.00"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("地基承载力设计值应按下式计算", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("                   f", False) : WriteDownNote("g", False)
            .InsertString(" = k", False) : WriteDownNote("c", False)
            .InsertString(" × f", False) : WriteDownNote("gk", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, fTaoX)
            .InsertString("其中  k", False) : WriteDownNote("c", False)
            .InsertString(" —— 脚手架地基承载力调整系数；k", False) : WriteDownNote("c", False)
            .InsertString(" = " & Format(fTaoX, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fTaoX)
            .InsertString("     f", False) : WriteDownNote("gk", False)
            .InsertString(" —— 地基承载力特征值；f", False) : WriteDownNote("gk", False)
            .InsertString(" = " & Format(fTaoX, "###0.00"), False)
            .InsertLineString("", False)

            ' A verdict of 1 prints the pass message. Any other value, including 0, prints the
            ' advice to treat the ground or add poles and clears the shared gblnOpt flag.
            Input(nFileNum, nJieGuo)
            If nJieGuo = 1 Then
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            ' SetDefault(False) closes the section and is reached on both outcomes.
            SetDefault(False)
        End With
    End Sub

    ''' <summary>
    ''' Prints the check p_k ≤ γu·fa and works out its own verdict. It reads a string, then γu, p, N
    ''' and Ag, then γu·fa, mf and fak, and finally an integer flag.
    ''' </summary>
    Private Sub WriteBaseForce_National(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fTaoX_2007 As Double, fTaoX As Single, fTaoX_2006 As Double, nJieGuo As Integer, fP_fg As Double, strMaoSh As String
        strMaoSh = ""
        Input(nFileNum, strMaoSh)

        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            .InsertLineString("", False)
            WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)

            ' Read order is γu into fTaoX_2006, p into fP_fg, N into fTaoX and Ag into fTaoX_2007.
            ' The print order differs, with γu shown last.
            Input(nFileNum, fTaoX_2006) : Input(nFileNum, fP_fg)
            Input(nFileNum, fTaoX) : Input(nFileNum, fTaoX_2007)
            WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(fP_fg, "###0.00") & " (kPa)", True, False)
            WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(fTaoX, "###0.00") & "kN", True, False)
            .InsertString("      Ag", False) : .InsertString(" —— 基础底面面积 (m", False) : WriteUpNote("2", False)
            .InsertString(")；Ag", False) : .InsertString(" = " & Format(fTaoX_2007, "###0.00"), False)
            .InsertLineString("", False)

            WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，γ&u& = " & Format(fTaoX_2006, "###0.000"), True, False)
            ' This field holds the product γu·fa, so dividing by fTaoX_2006 shows fa itself. For
            ' example, 150 with γu 1.254 shows 119.62.
            Input(nFileNum, fTaoX)
            .InsertString("     f", False) : WriteDownNote("a", False)
            .InsertString(" —— 地基承载力设计值 (kN/m", False) : WriteUpNote("2", False)
            .InsertString(")；f", False) : WriteDownNote("a", False)
            .InsertString(" = " & Format(fTaoX / fTaoX_2006, "###0.00"), False)
            .InsertLineString("", False)

            ' From here fTaoX_2006 no longer holds γu and instead keeps the undivided value as the
            ' bound for the verdict. The later reads overwrite fTaoX, so this copy must be taken
            ' first.
            fTaoX_2006 = fTaoX

            .InsertString("地基承载力设计值应按下式计算", False)
            .InsertLineString("", False)
            .InsertString("                   f", False) : WriteDownNote("a", False)
            .InsertString(" = m", False) : WriteDownNote("f", False)
            .InsertString(" × f", False) : WriteDownNote("ak", False)
            .InsertLineString("", False)

            Input(nFileNum, fTaoX)
            .InsertString("其中  m", False) : WriteDownNote("f", False)
            .InsertString(" —— 脚手架地基承载力调整系数；m", False) : WriteDownNote("f", False)
            .InsertString(" = " & Format(fTaoX, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fTaoX)
            .InsertString("     f", False) : WriteDownNote("ak", False)
            .InsertString(" —— 地基承载力特征值；f", False) : WriteDownNote("ak", False)
            .InsertString(" = " & Format(fTaoX, "###0.00"), False)
            .InsertLineString("", False)

            ' The integer flag is read to consume its field, but the outcome comes from comparing
            ' p with the stored bound. For example, p 120.00 against 150 passes.
            Input(nFileNum, nJieGuo)
            If fP_fg <= fTaoX_2006 Then
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                ' As in WriteBaseForce, a failure clears gblnOpt, and SetDefault(False) follows on
                ' both outcomes.
                gblnOpt = False
                WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
            End If

            SetDefault(False)
        End With
    End Sub

End Class
