' Writes the wall-tie section of a scaffold calculation report. It reads precomputed values one at
' a time from an open file and turns them into formula lines, pass or fail verdicts and connection
' diagrams. WriteLianWall reads from file number nFileNum in a fixed order, so the file layout and
' the order of Input calls must match exactly. Every failed check clears the shared flag gblnOpt.
' Picture paths are built from strPath plus a BMP subfolder.
Imports UniteText
Imports VDPdfControl5


Partial Public Class Jsj_XuanT_More : Inherits ClsBK
    '连墙件的计算层叠
    Private Sub WriteLianWall(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Several locals hold unrelated values in turn. fLiveL_A carries the wind load, the tie
        ' axial force, the member length and then the net area, so each value must be printed
        ' before the next Input overwrites it.
        Dim fAw As Single, fAw1 As Single, fAw2 As Single, fLiveL_NW As Single, fLiveL_No As Single, fLiveL_Nf As Single
        Dim fLiveL_φ As Single, fLiveL_A As Single, fLiveL_f As Single
        Dim nLian As Integer, nConnect As Integer
        Dim fLianFo As Single, fLianNo As Single, fYingLen_Long As Single, fYingLen_mWidth As Single, fYingLen_Thick As Single, fYingLen_FtorFc As Single
        Dim strNo As String, MyTX As MyRechTxt2
        ' The record starts with strNo and then nConnect, which decides whether wind load is
        ' considered.
        Input(nFileNum, strNo)
        ' MyTX is the rich-text control on frmTestMyControl. It writes the captions for connection
        ' types 5 to 7 and is set to Nothing at the end.
        MyTX = frmTestMyControl.MyRechTxt1
        Input(nFileNum, nConnect)

        '判断是否考虑风荷载
        If nConnect = 0 Then
            WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True)
            WriteZWL_U_D("     N&l& = N&lw& + N&o&", True)
            WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True)
            ' gfLiveL_XiShu is the coefficient shown in the formula, formatted with two decimals,
            ' so 1.4 prints as 1.40.
            WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True)
            WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = 0.0kN/m#2#；", True)
            WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", True)
            WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", True)
            WriteZWL_U_D("连墙件轴向力设计值 N&f& = 0.85φA[f]", True)
            WriteZWL_U_D("不考虑风荷载连墙件的轴向力计算无需计算!", True)
        Else
            WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True)
            WriteZWL_U_D("     N&l& = N&lw& + N&o&", True)
            WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True)
            WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True)
            Input(nFileNum, fLiveL_A)
            WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " & Format(fLiveL_A, "###0.000") & "kN/m#2#；", True)
            ' These are two side lengths and their product, printed as a×b = area. The product is
            ' read from the file rather than computed here, e.g. 3.60×3.00 = 10.800.
            Input(nFileNum, fAw)
            Input(nFileNum, fAw1)
            Input(nFileNum, fAw2)
            WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True)
            Call WriteSpace(21)
            WriteZWL_U_D(" A&w& = " & Format(fAw, "###0.00") & "×" & Format(fAw1, "###0.00") & " = " & Format(fAw2, "###0.000") & "m#2#；", True)
            Input(nFileNum, fLiveL_No)
            WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&o& = " & Format(fLiveL_No, "###0.000"), True)
            Input(nFileNum, fLiveL_NW)
            WriteZWL_U_D("经计算得到 N&lw& = " & Format(fLiveL_NW, "###0.000") & "kN，", True)
            ' fLiveL_A is reused here for N_l, which the formula above defines as N_lw + N_o.
            Input(nFileNum, fLiveL_A)
            WriteZWL_U_D("连墙件轴向力计算值 N&l& = " & Format(fLiveL_A, "###0.000") & "kN", True)
            ' For code settings 0, 2 and 3 the design-value formulas show a division by γ0. Any
            ' other nMark_GuiFan value prints them without it. Only the text differs, and the
            ' values read next follow the same sequence in both cases.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]/γ&0&", True)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True)
            Else
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]", True)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]", True)

            End If
            ' These are the slenderness inputs: length l, radius of gyration i, and the stability
            ' factor φ looked up from l/i. All three arrive precomputed.
            Input(nFileNum, fLiveL_A)
            Input(nFileNum, fLiveL_f)
            Input(nFileNum, fLiveL_φ)
            WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数,由长细比 l/i=" & Format(fLiveL_A, "###0.00") & "/" & Format(fLiveL_f, "###0.00") & "的结果查表得到φ=" & Format(fLiveL_φ, "###0.00") & "；", True)
            ' The file order is net area, gross area, then [f]. fLiveL_φ is reused here to hold
            ' the gross area.
            Input(nFileNum, fLiveL_A)
            Input(nFileNum, fLiveL_φ)
            Input(nFileNum, fLiveL_f)
            WriteZWL_U_D("     净截面面积 Ac = " & Format(fLiveL_A, "###0.00") & "cm#2#；毛截面面积 A = " & Format(fLiveL_φ, "###0.00") & "cm#2#；[f] = " & Format(fLiveL_f, "###0.00") & "N/mm#2#。", True)
            Input(nFileNum, fLiveL_Nf)
            WriteZWL_U_D("经过计算得到 N&f1& = " & Format(fLiveL_Nf, "###0.000") & "kN", True)
            ' A flag of 1 prints N_f1 > N_l and the strength check passes. Any other value prints
            ' the failure line and clears gblnOpt.
            Input(nFileNum, nLian)
            If nLian = 1 Then
                WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
            Else
                WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("")
            Call SetDefault()
            Input(nFileNum, fLiveL_Nf)
            WriteZWL_U_D("经过计算得到 N&f2& = " & Format(fLiveL_Nf, "###0.000") & "kN", True)
            ' This is the same pass flag, now for the stability value N_f2. The two checks are
            ' reported independently, so either one can clear gblnOpt.
            Input(nFileNum, nLian)
            If nLian = 1 Then
                WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
            Else
                WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("")
            Call SetDefault()

            ' nLian is reused as the connection type: 0 is a single fastener, 1 a double fastener
            ' and 2 a butt weld. Any other value gets a fastener slip check, followed by a diagram
            ' for types 3 to 7.
            Input(nFileNum, nLian)
            If nLian = 0 Then

                WriteZWL_U_D("连墙件采用扣件与墙体连接。", True)
                Input(nFileNum, nConnect)
                Input(nFileNum, fLiveL_Nf)
                ' The result has three cases. 1 means below the single-fastener 8.0 kN limit. 0
                ' means above 8.0 kN but below the double-fastener 12.0 kN. Any other value means
                ' above 12.0 kN. Only 1 leaves gblnOpt unchanged.
                If nConnect = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(fLiveL_Nf, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                    WriteW("连墙件单扣件满足要求!", True, True, False)
                ElseIf nConnect = 0 Then
                    WriteW("经过计算得到 N&1&=" & Format(fLiveL_Nf, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                    WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("经过计算得到 N&1&=" & Format(fLiveL_Nf, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                    WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("")
                Call WriteSpace(16)
                ' IndexLian = 0 picks diagram variant _1. Otherwise NumBigPole = 1 picks _3 and
                ' any other value picks _2. The double-fastener branch uses the same rule with the
                ' Lian_7 files.
                If IndexLian = 0 Then
                    '采用扣件墙件，有门洞
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_1.BMP", 100, 100)
                Else
                    '采用扣件墙件
                    If NumBigPole = 1 Then
                        '采用扣件墙件,有转角
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_3.BMP", 100, 100)
                    Else
                        '采用扣件墙件,层径向插入的大横杆
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_2.BMP", 100, 100)
                    End If
                End If
                Call SetDefault()
                Call WriteSpace(16)
                WriteZWL_U_D("连墙件扣件连接示意图", True)
            ElseIf nLian = 1 Then

                WriteZWL_U_D("连墙件采用双扣件与墙体连接。", True)
                Input(nFileNum, nConnect)
                Input(nFileNum, fLiveL_Nf)
                ' The double-fastener result has only two cases: 1 passes against 12.0 kN, and
                ' anything else fails.
                If nConnect = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(fLiveL_Nf, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                    WriteW("连墙件双扣件满足要求!", True, True, False)
                Else
                    WriteW("经过计算得到 N&1&=" & Format(fLiveL_Nf, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                    WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("")

                Call WriteSpace(16)
                If IndexLian = 0 Then
                    '采用双扣件墙件，有门洞
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_1.BMP", 100, 100)
                Else
                    '采用双扣件墙件
                    If NumBigPole = 1 Then
                        '采用双扣件墙件,有转角
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_3.BMP", 100, 100)
                    Else
                        '采用双扣件墙件,层径向插入的大横杆
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_2.BMP", 100, 100)
                    End If
                End If
                Call SetDefault()
                Call WriteSpace(16)
                WriteZWL_U_D("连墙件双扣件连接示意图", True)

            ElseIf nLian = 2 Then
                WriteZWL_U_D("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", True)
                Call WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100)
                Call SetDefault()
                ' Six weld values come in file order: axial force N in newtons, member width, weld
                ' length l_w, thickness t, computed stress σ and design strength. σ comes before
                ' the strength in the file, although it is printed last.
                Input(nFileNum, fLianNo)
                Input(nFileNum, fYingLen_mWidth)
                Input(nFileNum, fYingLen_Long)
                Input(nFileNum, fYingLen_Thick)
                Input(nFileNum, fLianFo)
                Input(nFileNum, fYingLen_FtorFc)
                ' N is stored in newtons and divided by 1000 for display, while the stress line
                ' uses the raw value. For example, N = 10000, l_w = 150.80 and t = 3.50 print as
                ' 10.000 kN and σ = 10000/(150.80×3.50) ≈ 18.95 N/mm².
                WriteZWL_U_D("其中 N为连墙件的轴向拉力，N=" & Format(fLianNo / 1000, "###0.000") & "kN；", True)
                ' The length is shown as 3.1416 times the width beside the l_w read from the file,
                ' and is not recomputed. For example, a width of 48.0 appears next to 150.80.
                WriteZWL_U_D("     l&w&为连墙件的周长，取3.1416×" & Format(fYingLen_mWidth, "###0.0") & "=" & Format(fYingLen_Long, "###0.00") & "mm；", True)
                WriteZWL_U_D("     t为连墙件的厚度，t=" & Format(fYingLen_Thick, "###0.00") & "mm；", True)
                WriteZWL_U_D("     f&t&或f&c&为对接焊缝的抗拉或抗压强度，取" & Format(fYingLen_FtorFc, "###0.0") & "N/mm#2#；", True)
                WriteZWL_U_D("经过计算焊缝抗拉强度σ = " & Format(fLianNo, "###0.00") & "/(" & Format(fYingLen_Long, "###0.00") & "×" & Format(fYingLen_Thick, "###0.00") & ") = " & Format(fLianFo, "###0.00") & "N/mm#2#。", True)
                ' nLian is overwritten with the weld pass flag. This does not change which branch
                ' runs, because the ElseIf chain has already been decided.
                Input(nFileNum, nLian)
                If nLian = 1 Then
                    WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                Else
                    WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("")
                Call SetDefault()
                '拉墙件对接焊缝连接示意图
                Call WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100, 100)
                Call SetDefault()
                Call WriteSpace(16)
                WriteZWL_U_D("连墙件对接焊缝连接示意图", True)

            Else
                ' Types 3 and above, and any unlisted value, first print the same fastener slip
                ' check as type 0 with the same 0/1/other result codes. For a result of 0 the
                ' message says a double fastener satisfies the check, yet gblnOpt is still
                ' cleared.
                Input(nFileNum, nConnect)
                Input(nFileNum, fLiveL_Nf)
                If nConnect = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(fLiveL_Nf, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                    WriteW("扣件抗滑力验算满足要求!", True, True, False)
                ElseIf nConnect = 0 Then
                    WriteW("经过计算得到 N&1&=" & Format(fLiveL_Nf, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                    WriteW("单扣件抗滑不满足要求!设置双扣件，扣件抗滑力验算满足要求！", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("经过计算得到 N&1&=" & Format(fLiveL_Nf, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                    WriteW("扣件抗滑不满足要求!可以考虑调整连墙件设置！", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("")
                ' Only types 3 to 7 add a diagram, and any other value ends after the slip check.
                ' Types 3 and 4 add an explanatory line, while 5 to 7 write only a picture and a
                ' caption.
                If nLian = 3 Then
                    WriteZWL_U_D("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", True)
                    Call WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_2.BMP", 100, 100)
                    Call SetDefault()
                    Call WriteSpace(16)
                    WriteZWL_U_D("连墙件普通螺栓连接示意图", True)
                ElseIf nLian = 4 Then
                    WriteZWL_U_D("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", True)
                    Call WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_3.BMP", 100, 100)
                    Call SetDefault()
                    Call WriteSpace(16)
                    WriteZWL_U_D("连墙件膨胀螺栓连接示意图", True)
                ElseIf nLian = 5 Then
                    Call WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_4.BMP", 100, 100)
                    Call SetDefault()
                    Call WriteSpace(16)
                    ' Captions for types 5 to 7 are written through MyTX directly, followed by an
                    ' empty line, rather than through WriteZWL_U_D.
                    MyTX.InsertString("连墙件连接示意图", False)
                    MyTX.InsertLineString("", False)
                ElseIf nLian = 6 Then
                    Call WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_5.BMP", 100, 100)

                    Call SetDefault()
                    Call WriteSpace(16)
                    MyTX.InsertString("连墙件拉结楼板预埋钢管示意图", False)
                    MyTX.InsertLineString("", False)
                ElseIf nLian = 7 Then

                    Call WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_6.BMP", 100, 100)
                    Call SetDefault()
                    Call WriteSpace(16)
                    MyTX.InsertString("连墙件拉结楼板焊接钢管示意图", False)
                    MyTX.InsertLineString("", False)
                End If
            End If            'lian
        End If
        '考虑风荷载
        MyTX = Nothing
    End Sub

End Class
