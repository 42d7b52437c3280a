' Writes the load, beam-force and foundation-bearing sections of a calculation report into the
' rich-text control frmTestMyControl.MyRechTxt1, together with their formula text. The values come
' from a file that is already open and are read one after another with Input. Because reading is
' sequential, the caller must call these methods in the same order the values were written, and
' each method must read exactly the fields that belong to its section. Most results are shown as
' read from the file and are not recomputed here. The class flags nMark_nTypeYG and nMark_GuiFan
' choose the wording and the coefficient layout, and the foundation checks set gblnOpt to False
' when the check fails.
Imports DevExpress.XtraEditors

Partial Public Class Jsj_SMB_High_BeamGZ
    Inherits ClsBK

    '计算连接面荷载
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim ctlRe As MyRechTxt2
        Dim fK_Zh As Single
        Dim fGD_Zh As Single
        Dim fJ As Single
        Dim fHou As Single
        Dim fMB As Single
        Dim fGd_J_Zh As Single



        '得到面板、龙骨的永久和施工荷载标准值
        ctlRe = frmTestMyControl.MyRechTxt1
        ' Four values are read here whatever the type. Under nMark_nTypeYG = 2 only fK_Zh and fJ
        ' are printed, but fGD_Zh and fHou are still read so the next Input calls stay aligned
        ' with the file.
        Input(nFileNum, fK_Zh)
        Input(nFileNum, fGD_Zh)
        Input(nFileNum, fJ)
        Input(nFileNum, fHou)

        ' With fK_Zh = 25 and fJ = 0.2, this branch writes "25.000×0.200=5.000kN/m"; "###0.000"
        ' always keeps at least one integer digit and three decimals.
        If nMark_nTypeYG = 2 Then
            ctlRe.InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：", False)
            ctlRe.InsertLineString("", False)
            WriteSpace(12, False)
            ctlRe.InsertString("q", False)
            WriteDownNote("11", False)
            ctlRe.InsertString(" = " & Format(fK_Zh, "###0.000") & "×", False)
            ctlRe.InsertString(Format(fJ, "###0.000"), False)
            ctlRe.InsertString("=" & Format(fK_Zh * fJ, "###0.000") & "kN/m", False)
            ctlRe.InsertLineString("", False)
            ' The product is kept so the live-load line can append it under the same type 2
            ' condition. In other cases it keeps its default of 0 and is never printed.
            fGd_J_Zh = fK_Zh * fJ
        Else
            ctlRe.InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
            ctlRe.InsertLineString("", False)
            WriteSpace(12, False)
            ctlRe.InsertString("q", False)
            WriteDownNote("11", False)
            ctlRe.InsertString(" = " & Format(fK_Zh, "###0.000") & "×", False)
            ctlRe.InsertString(Format(fGD_Zh, "###0.000") & "×", False)
            ctlRe.InsertString(Format(fJ, "###0.000"), False)
            ' The total after "=" is fHou exactly as read from the file, not the product of the
            ' three factors shown before it.
            ctlRe.InsertString("=" & Format(fHou, "###0.000") & "kN/m", False)
            ctlRe.InsertLineString("", False)
        End If
        ctlRe.InsertLineString("", False)


        '模板线荷载
        Input(nFileNum, fK_Zh)
        Input(nFileNum, fGD_Zh)
        Input(nFileNum, fHou)
        ctlRe.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        ctlRe.InsertLineString("", False)
        WriteSpace(12, False)
        ctlRe.InsertString("q", False)
        WriteDownNote("12", False)
        ctlRe.InsertString(" = " & Format(fK_Zh, "###0.000") & "×", False)
        ctlRe.InsertString(Format(fGD_Zh, "###0.000"), False)
        ctlRe.InsertString("=" & Format(fHou, "###0.000") & "kN/m", False)
        ctlRe.InsertLineString("", False)

        ctlRe.InsertLineString("", False)
        If nMark_nTypeYG = 2 Then
            ctlRe.InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        Else
            ctlRe.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        End If
        ctlRe.InsertLineString("", False)
        ctlRe.InsertLineString("", False)


        '施工人员及设备荷载与振捣混凝土时产生的荷载
        Input(nFileNum, fK_Zh)
        Input(nFileNum, fGD_Zh)
        Input(nFileNum, fMB)
        Input(nFileNum, fHou)
        ctlRe.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("2", False)
        ctlRe.InsertString(" = (" & Format(fK_Zh, "###0.000") & "+", False)
        ctlRe.InsertString(Format(fGD_Zh, "###0.000") & ")×", False)
        ctlRe.InsertString(Format(fMB, "###0.000"), False)
        If nMark_nTypeYG = 2 Then
            ctlRe.InsertString("+" & Format(fGd_J_Zh, "###0.000"), False)
        End If
        ctlRe.InsertString("=" & Format(fHou, "###0.000") & "kN/m", False)
        ctlRe.InsertLineString("", False)


        ' The static load q1 is laid out as coefficient×fK_Zh + coefficient×fGD_Zh = fJ. Code 3
        ' wraps the sum in "0.9×( ... )", code 5 wraps it in n_fXishu×( ... ), and any other code
        ' writes it without a prefix or parentheses.
        Input(nFileNum, fK_Zh)
        Input(nFileNum, fGD_Zh)
        Input(nFileNum, fJ)

        If nMark_GuiFan = 3 Then
            ctlRe.InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(", False)
        ElseIf nMark_GuiFan = 5 Then
            ctlRe.InsertString("考虑结构重要系数，静荷载 q1 =" & Format(n_fXishu, "###0.00") & "×(", False)
        Else
            ctlRe.InsertString("静荷载 q1 = ", False)
        End If


        ctlRe.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        ctlRe.InsertString(Format(fK_Zh, "###0.000") & "+", False)
        ctlRe.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        ' The closing parenthesis is added only for codes 3 and 5, which matches the opening "("
        ' that only those branches wrote.
        If nMark_GuiFan = 3 Then
            ctlRe.InsertString(Format(fGD_Zh, "###0.000") & ")=", False)
        ElseIf nMark_GuiFan = 5 Then
            ctlRe.InsertString(Format(fGD_Zh, "###0.000") & ")=", False)
        Else
            ctlRe.InsertString(Format(fGD_Zh, "###0.000") & "=", False)
        End If

        ctlRe.InsertString(Format(fJ, "###0.000") & "kN/m", False)
        ctlRe.InsertLineString("", False)

        ' The live load q2 reads only two values: the factor multiplied by gfLiveL_XiShu and the
        ' result printed after "=".
        Input(nFileNum, fK_Zh)
        Input(nFileNum, fGD_Zh)
        If nMark_GuiFan = 3 Then
            ctlRe.InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×", False)
        ElseIf nMark_GuiFan = 5 Then
            ctlRe.InsertString("考虑结构重要系数，活荷载 q2 =" & Format(n_fXishu, "###0.00") & "×", False)
        Else
            ctlRe.InsertString("活荷载 q2 = ", False)
        End If


        ctlRe.InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
        ctlRe.InsertString(Format(fK_Zh, "###0.000") & "=", False)
        ctlRe.InsertString(Format(fGD_Zh, "###0.000") & "kN/m", False)
        ctlRe.InsertLineString("", False)

        ' Setting the variable to Nothing only releases this local reference; the control on the
        ' form keeps its content.
        ctlRe = Nothing
    End Sub

    '进行梁模板、支撑梁计算
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim ctlRe As MyRechTxt2
        Dim fLB As Single
        Dim fL As Single
        Dim fM As Single

        '连续梁的最大弯矩
        ctlRe = frmTestMyControl.MyRechTxt1
        ' In the moment line, fL is printed as q and fLB twice as l, so 0.1×10×0.6×0.6 is shown.
        ' The value after "=" is fM as read from the file (0.360 in this example).
        Input(nFileNum, fLB)
        Input(nFileNum, fL)
        Input(nFileNum, fM)
        ctlRe.InsertString("最大弯矩 M = 0.1ql", False)
        WriteUpNote("2", False)
        ctlRe.InsertString("=0.1×" & Format(fL, "###0.00"), False)
        ctlRe.InsertString("×" & Format(fLB, "###0.00"), False)
        ctlRe.InsertString("×" & Format(fLB, "###0.00"), False)
        ctlRe.InsertString("=" & Format(fM, "###0.000") & "kN.m", False)
        ctlRe.InsertLineString("", False)

        '最大剪力
        Input(nFileNum, fLB)
        Input(nFileNum, fL)
        Input(nFileNum, fM)
        ctlRe.InsertString("最大剪力 Q=0.6×", False)
        ctlRe.InsertString(Format(fLB, "###0.000") & "×", False)
        ctlRe.InsertString(Format(fL, "###0.000") & "=", False)
        ctlRe.InsertString(Format(fM, "###0.000") & "kN", False)
        ctlRe.InsertLineString("", False)

        '最大支座力
        Input(nFileNum, fLB)
        Input(nFileNum, fL)
        Input(nFileNum, fM)
        ctlRe.InsertString("最大支座力 N=1.1×", False)
        ctlRe.InsertString(Format(fLB, "###0.000") & "×", False)
        ctlRe.InsertString(Format(fL, "###0.000") & "=", False)
        ctlRe.InsertString(Format(fM, "###0.000") & "kN", False)
        ctlRe.InsertLineString("", False)

        ctlRe = Nothing
    End Sub
    '地基承载力计算
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fValue As Single
        Dim nChk As Integer
        Dim strWriteS As String = ""

        ' The first field in this section is a title string; it is read only to advance the file
        ' and is not written to the report.
        Input(nFileNum, strWriteS)
        Dim ctlRe As MyRechTxt2
        ctlRe = frmTestMyControl.MyRechTxt1

        ctlRe.InsertString("立杆基础底面的平均压力应满足下式的要求", False)
        ctlRe.InsertLineString("", False)
        ctlRe.InsertString("                   p ≤ f", False)
        WriteDownNote("g", False)
        ctlRe.InsertLineString("", False)
        ctlRe.InsertLineString("", False)


        ' Values follow a fixed order: p, N, A, fg, kc, fgk, then the pass flag. Each one is
        ' printed as read, with no arithmetic done here.
        Input(nFileNum, fValue)
        ctlRe.InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False)
        WriteUpNote("2", False)
        ctlRe.InsertString(")，p = N/A；p = " & Format(fValue, "###0.00"), False)
        ctlRe.InsertLineString("", False)


        Input(nFileNum, fValue)
        ctlRe.InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(fValue, "###0.00"), False)
        ctlRe.InsertLineString("", False)


        Input(nFileNum, fValue)
        ctlRe.InsertString("      A", False)
        ctlRe.InsertString(" —— 基础底面面积 (m", False)
        WriteUpNote("2", False)
        ctlRe.InsertString(")；A", False)
        ctlRe.InsertString(" = " & Format(fValue, "###0.00"), False)
        ctlRe.InsertLineString("", False)

        Input(nFileNum, fValue)
        ctlRe.InsertString("     f", False)
        WriteDownNote("g", False)
        ctlRe.InsertString(" —— 地基承载力设计值 (kN/m", False)
        WriteUpNote("2", False)
        ctlRe.InsertString(")；f", False)
        WriteDownNote("g", False)
        ctlRe.InsertString(" = " & Format(fValue, "###0.00"), False)
        ctlRe.InsertLineString("", False)
        ctlRe.InsertLineString("", False)
        ctlRe.InsertString("地基承载力设计值应按下式计算", False)
        ctlRe.InsertLineString("", False)
        ctlRe.InsertLineString("", False)

        ctlRe.InsertString("                   f", False)
        WriteDownNote("g", False)
        ctlRe.InsertString(" = k", False)
        WriteDownNote("c", False)
        ctlRe.InsertString(" × f", False)
        WriteDownNote("gk", False)
        ctlRe.InsertLineString("", False)

        ctlRe.InsertLineString("", False)
        Input(nFileNum, fValue)
        ctlRe.InsertString("其中  k", False)
        WriteDownNote("c", False)
        ctlRe.InsertString(" —— 脚手架地基承载力调整系数；k", False)
        WriteDownNote("c", False)
        ctlRe.InsertString(" = " & Format(fValue, "###0.00"), False)
        ctlRe.InsertLineString("", False)


        Input(nFileNum, fValue)
        ctlRe.InsertString("     f", False)
        WriteDownNote("gk", False)
        ctlRe.InsertString(" —— 地基承载力特征值；f", False)
        WriteDownNote("gk", False)
        ctlRe.InsertString(" = " & Format(fValue, "###0.00"), False)
        ctlRe.InsertLineString("", False)

        ' The verdict comes from the flag stored in the file (1 means pass), not from comparing p
        ' with fg here. A failure also clears gblnOpt for the caller.
        Input(nFileNum, nChk)
        If nChk = 1 Then
            WriteW("地基承载力的计算满足要求!", True, True, False)
        Else
            WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
            gblnOpt = False
        End If

        ctlRe.InsertLineString("", False)
        SetDefault(False)
        ctlRe = Nothing
    End Sub
    '国标地基承载力计算
    Private Sub WriteBaseForce_National(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim fValue As Double
        Dim fValue1 As Single
        Dim fZ_GuiFan_Xishu As Double
        Dim nChk As Integer
        Dim strWriteS As String = ""
        Dim fv2 As Double
        Dim fv4 As Double
        Input(nFileNum, strWriteS)  '标题

        Dim ctlRe As MyRechTxt2
        ctlRe = frmTestMyControl.MyRechTxt1

        ctlRe.InsertString("立杆基础底面的平均压力应满足下式的要求", False)
        ctlRe.InsertLineString("", False)

        ' The text uses &...& markers passed to WriteZW_U_D, while the area and fa lines below
        ' build their subscripts with explicit WriteUpNote and WriteDownNote calls.
        WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)

        ' The read order is the weighting coefficient γu, the average base pressure pk, the axial
        ' force N, the base area, and then the value that follows.
        Input(nFileNum, fZ_GuiFan_Xishu)   '永久荷载和可变荷载分项系数加权平均值
        Input(nFileNum, fv4)                      '基础底面处最大平均应力
        Input(nFileNum, fValue1)          '上部结构轴向力设计值
        Input(nFileNum, fValue)           '基础底面面积
        WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(fv4, "###0.00") & " (kPa)", True, False)
        WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(fValue1, "###0.00") & "kN", True, False)
        ctlRe.InsertString("      Ag", False)
        ctlRe.InsertString(" —— 基础底面面积 (m", False)
        WriteUpNote("2", False)
        ctlRe.InsertString(")；Ag", False)
        ctlRe.InsertString(" = " & Format(fValue, "###0.00"), False)
        ctlRe.InsertLineString("", False)
        WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，γ&u& = " & Format(fZ_GuiFan_Xishu, "###0.000"), True, False)
        Input(nFileNum, fValue1)          '地基承载力设计值
        ctlRe.InsertString("     f", False)
        WriteDownNote("a", False)
        ctlRe.InsertString(" —— 地基承载力设计值 (kN/m", False)
        WriteUpNote("2", False)
        ctlRe.InsertString(")；f", False)
        WriteDownNote("a", False)
        ' The value read is treated as γu·fa, so fa is printed after dividing by γu. For example,
        ' 180 ÷ 1.25 prints 144.00, and the undivided 180 is kept in fv2 for the check.
        ctlRe.InsertString(" = " & Format(fValue1 / fZ_GuiFan_Xishu, "###0.00"), False)
        ctlRe.InsertLineString("", False)
        fv2 = fValue1
        ctlRe.InsertString("地基承载力设计值应按下式计算", False)
        ctlRe.InsertLineString("", False)

        ctlRe.InsertString("                   f", False)
        WriteDownNote("a", False)
        ctlRe.InsertString(" = m", False)
        WriteDownNote("f", False)
        ctlRe.InsertString(" × f", False)
        WriteDownNote("ak", False)
        ctlRe.InsertLineString("", False)

        ' After fv2 is saved, fValue1 is reused for the adjustment factor and the characteristic
        ' value, which are printed but take no part in the verdict.
        Input(nFileNum, fValue1)                       '脚手架地基承载力调整系数
        ctlRe.InsertString("其中  m", False)
        WriteDownNote("f", False)
        ctlRe.InsertString(" —— 脚手架地基承载力调整系数；m", False)
        WriteDownNote("f", False)
        ctlRe.InsertString(" = " & Format(fValue1, "###0.00"), False)
        ctlRe.InsertLineString("", False)


        Input(nFileNum, fValue1)                        '地基承载力特征值
        ctlRe.InsertString("     f", False)
        WriteDownNote("ak", False)
        ctlRe.InsertString(" —— 地基承载力特征值；f", False)
        WriteDownNote("ak", False)
        ctlRe.InsertString(" = " & Format(fValue1, "###0.00"), False)
        ctlRe.InsertLineString("", False)

        ' The flag is read so the file stays aligned. The verdict here compares the pressure fv4
        ' with fv2, the undivided γu·fa value, so a pressure equal to fv2 still passes.
        Input(nFileNum, nChk)
        If fv4 <= fv2 Then
            WriteW("地基承载力的计算满足要求!", True, True, False)

        Else
            gblnOpt = False
            WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
        End If

        SetDefault(False)
        ctlRe = Nothing
    End Sub

End Class
