' Writes two sections of a scaffold calculation report: the wall-tie check and the pole-base
' bearing check. Each method reads its figures in a fixed order from a file that is already open,
' using VB Input. It writes formula text, results and diagrams into the rich text control
' frmTestMyControl.MyRechTxt1 through the class's writing helpers. Every verdict in the wall-tie
' section comes from a result flag stored in the file, while the base section compares its own
' computed pressure with the file's bearing value. Any failed check clears the shared flag
' gblnOpt, and nothing here sets it back to True.
Imports CodeSoftGB

Partial Public Class Jsj_KouJianSH
    Inherits ClsBK

    ''' <summary>
    ''' Reads the wall-tie record and writes its report. The number and order of Input calls must
    ''' match the file exactly, because each read consumes the next field. One extra or missing read
    ''' shifts every later value, including those of the next section.
    ''' </summary>
    Private Sub WriteLianWall(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strReadStr As String
        Dim SubTag As Single
        Dim MyRec As MyRechTxt2
        Dim var1, var2, var3, var4, var5, var6 As Single
        Dim nLX, nType, nResult As Integer

        ' The first field is read into strReadStr and is not printed, so the numeric fields start
        ' after it.
        strReadStr = "" : Input(nFileNum, strReadStr)
        ' MyRec is used only by the captions of connection types 5 to 7.
        MyRec = frmTestMyControl.MyRechTxt1
        'nLX，连墙件类型 0--冈架类；1--非冈架类(常用)
        Input(nFileNum, nLX)

        ' With nLX = 0, only fixed text is written, with w_k shown as 0.0. No further fields are
        ' read, so for this type the record ends at nLX.
        If nLX = 0 Then
            WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
            WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
            WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
            WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
            WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = 0.0kN/m#2#；", True, False)
            WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", True, False)
            WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", True, False)
            WriteZWL_U_D("连墙件轴向力设计值 N&f& = 0.85φA[f]", True, False)
            WriteZWL_U_D("不考虑风荷载连墙件的轴向力计算无需计算!", True, False)

        Else
            WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
            WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
            WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
            ' gfLiveL_XiShu is printed with two decimals, so 1.4 shows as "1.40".
            WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
            ' From here the fields are read in this order: w_k, the two A_w factors, A_w, N_o,
            ' N_lw and N_l, then the slenderness, stability, section and strength values, then the
            ' two pass flags and the connection data.
            Input(nFileNum, SubTag)
            WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " & Format(SubTag, "###0.000") & "kN/m#2#；", True, False)
            Input(nFileNum, var1) 'lw
            Input(nFileNum, var2) 'h
            Input(nFileNum, SubTag)
            WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True, False)
            WriteSpace(21, False)
            ' The product is not computed here. With var1 = 3.0, var2 = 1.8 and a stored 5.4, the
            ' line reads 3.00×1.80 = 5.400, so the printed result is only as consistent as the
            ' file.
            WriteZWL_U_D(" A&w& = " & Format(var1, "###0.00") & "×" & Format(var2, "###0.00") & " = " & Format(SubTag, "###0.000") & "m#2#；", True, False)
            Input(nFileNum, SubTag)
            WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&o& = " & Format(SubTag, "###0.000"), True, False)

            Input(nFileNum, SubTag)

            WriteZWL_U_D("经计算得到 N&lw& = " & Format(SubTag, "###0.000") & "kN，", True, False)
            Input(nFileNum, SubTag)
            WriteZWL_U_D("连墙件轴向力计算值 N&l& = " & Format(SubTag, "###0.000") & "kN", True, False)
            ' nMark_GuiFan only chooses the formula text: values 0, 2 and 3 show the forms divided
            ' by γ0. The fields read afterwards are the same either way.
            If (nMark_GuiFan = 0) Or (nMark_GuiFan = 2) Or (nMark_GuiFan = 3) Then
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]/γ&0&", True, False)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)
            Else
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]", True, False)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]", True, False)
            End If

            Input(nFileNum, var1)
            Input(nFileNum, var2)
            Input(nFileNum, SubTag)
            ' l and i are printed side by side as a ratio and are not divided here; φ is the value
            ' stored in the file.
            WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数,由长细比 l/i=" & Format(var1, "###0.00") & "/" & Format(var2, "###0.00") & "的结果查表得到φ=" & Format(SubTag, "###0.00") & "；", True, False)
            ' The read order Ac, A, [f] matches the order in which they are printed on the next
            ' line.
            Input(nFileNum, var1)
            Input(nFileNum, SubTag)
            Input(nFileNum, var2)
            WriteZWL_U_D("     净截面面积 Ac = " & Format(var1, "###0.00") & "cm#2#；毛截面面积 A = " & Format(SubTag, "###0.00") & "cm#2#；[f] = " & Format(var2, "###0.00") & "N/mm#2#。", True, False)

            Input(nFileNum, SubTag)
            WriteZWL_U_D("经过计算得到 N&f1& = " & Format(SubTag, "###0.000") & "kN", True, False)
            ' The pass flag comes from the file: 1 passes, and any other value fails and clears
            ' gblnOpt.
            Input(nFileNum, nType)
            If nType = 1 Then
                WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
            Else
                WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("", True, False)
            SetDefault(False)

            Input(nFileNum, SubTag)
            WriteZWL_U_D("经过计算得到 N&f2& = " & Format(SubTag, "###0.000") & "kN", True, False)
            Input(nFileNum, nType)
            If nType = 1 Then
                WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
            Else
                WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("", True, False)
            SetDefault(False)

            '连墙件单扣件计算
            'nType--连墙件的连接类型： 0---扣件连接，1---双扣件连接，2---焊接，3---普通螺栓，4---膨胀螺栓
            Input(nFileNum, nType)
            If nType = 0 Then
                WriteZWL_U_D("连墙件采用扣件与墙体连接。", True, False)
                'nResult--单扣件连接验算结果？0---不满足要求，1---满足要求
                Input(nFileNum, nResult)
                Input(nFileNum, SubTag)
                If nResult = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(SubTag, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                    WriteW("连墙件单扣件满足要求!", True, True, False)
                Else
                    If nResult = 0 Then
                        WriteW("经过计算得到 N&1&=" & Format(SubTag, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                        WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                    Else
                        WriteW("经过计算得到 N&1&=" & Format(SubTag, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                        WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    End If
                    gblnOpt = False
                End If
                WriteZWL_U_D("", True, False)
                WriteSpace(16, False)

                ' IndexLian = 0 takes the _1 picture whatever NumBigPole is. Otherwise NumBigPole
                ' = 1 takes _3, and any other value takes _2. The double-clamp branch picks its
                ' pictures by the same rule.
                If IndexLian = 0 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_0_1.BMP", 100, 100, True, False)
                ElseIf NumBigPole = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_0_3.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_0_2.BMP", 100, 100, True, False)
                End If
                SetDefault(False)
                WriteSpace(16, False)
                WriteZWL_U_D("连墙件扣件连接示意图", True, False)
            ElseIf nType = 1 Then  'nType--连墙件的连接类型，0---扣件连接，1---双扣件连接，2---焊接，3---普通螺栓，4---膨胀螺栓
                WriteZWL_U_D("连墙件采用双扣件与墙体连接。", True, False)
                'nResult--双扣件连接验算结果？0---不满足要求，1---满足要求
                Input(nFileNum, nResult)
                Input(nFileNum, SubTag)
                If nResult = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(SubTag, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                    WriteW("连墙件双扣件满足要求!", True, True, False)
                Else
                    WriteW("经过计算得到 N&1&=" & Format(SubTag, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                    WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("", True, False)
                WriteSpace(16, False)
                If IndexLian = 0 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_7_1.BMP", 100, 100, True, False)
                ElseIf NumBigPole = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_7_3.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_7_2.BMP", 100, 100, True, False)
                End If
                SetDefault(False)
                WriteSpace(16, False)
                WriteZWL_U_D("连墙件双扣件连接示意图", True, False)
            ElseIf nType = 2 Then  'nType--连墙件的连接类型，0---扣件连接，1---双扣件连接，2---焊接，3---普通螺栓，4---膨胀螺栓
                WriteZWL_U_D("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", True, False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Han_00.BMP", 100, 100, True, False)
                SetDefault(False)
                ' Six fields are read in this order. First comes N in newtons, shown divided by
                ' 1000 as kN, so 5000 prints as 5.000. Then a dimension shown after 3.1416×, the
                ' perimeter l_w, the thickness t, the stress σ and the weld strength f.
                Input(nFileNum, var1)
                Input(nFileNum, var2)
                Input(nFileNum, var3)
                Input(nFileNum, var4)
                Input(nFileNum, var5)
                Input(nFileNum, var6)
                WriteZWL_U_D("其中 N为连墙件的轴向拉力，N=" & Format(var1 / 1000, "###0.000") & "kN；", True, False)
                WriteZWL_U_D("     l&w&为连墙件的周长，取3.1416×" & Format(var2, "###0.0") & "=" & Format(var3, "###0.00") & "mm；", True, False)
                WriteZWL_U_D("     t为连墙件的厚度，t=" & Format(var4, "###0.00") & "mm；", True, False)
                WriteZWL_U_D("     f&t&或f&c&为对接焊缝的抗拉或抗压强度，取" & Format(var6, "###0.0") & "N/mm#2#；", True, False)
                ' σ is the stored var5. The line only displays N/(l_w×t) with the stored operands
                ' beside it and does not divide them.
                WriteZWL_U_D("经过计算焊缝抗拉强度σ = " & Format(var1, "###0.00") & "/(" & Format(var3, "###0.00") & "×" & Format(var4, "###0.00") & ") = " & Format(var5, "###0.00") & "N/mm#2#。", True, False)
                Input(nFileNum, nResult)
                If nResult = 1 Then
                    WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                Else
                    WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If

                WriteZWL_U_D("", True, False)
                SetDefault(False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_1.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16, False)
                WriteZWL_U_D("连墙件对接焊缝连接示意图", True, False)
            Else
                ' Every type other than 0 to 2 first writes a clamp anti-slip check with the same
                ' three outcomes as type 0. It then adds a diagram only for types 3 to 7, so any
                ' other value gets the check text without a picture.
                Input(nFileNum, nResult)
                Input(nFileNum, SubTag)
                If nResult = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(SubTag, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                    WriteW("扣件抗滑力验算满足要求!", True, True, False)
                Else
                    If nResult = 0 Then
                        WriteW("经过计算得到 N&1&=" & Format(SubTag, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                        WriteW("单扣件抗滑不满足要求!设置双扣件，扣件抗滑力验算满足要求！", False, True, True)
                    Else
                        WriteW("经过计算得到 N&1&=" & Format(SubTag, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                        WriteW("扣件抗滑不满足要求!可以考虑调整连墙件设置！", False, True, True)
                    End If
                    gblnOpt = False
                End If
                WriteZWL_U_D("", True, False)

                If nType = 3 Then  'nType--连墙件的连接类型，0---扣件连接，1---双扣件连接，2---焊接，3---普通螺栓，4---膨胀螺栓
                    WriteZWL_U_D("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", True, False)
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_2.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    WriteZWL_U_D("连墙件普通螺栓连接示意图", True, False)
                ElseIf nType = 4 Then
                    WriteZWL_U_D("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", True, False)
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_3.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    WriteZWL_U_D("连墙件膨胀螺栓连接示意图", True, False)
                ElseIf nType = 5 Then
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_4.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    ' Types 5 to 7 write their captions directly through MyRec and not through
                    ' WriteZWL_U_D.
                    MyRec.InsertString("连墙件连接示意图", False)
                    MyRec.InsertLineString("", False)
                ElseIf nType = 6 Then
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_5.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    MyRec.InsertString("连墙件拉结楼板预埋钢管示意图", False)
                    MyRec.InsertLineString("", False)
                ElseIf nType = 7 Then
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_6.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    MyRec.InsertString("连墙件拉结楼板焊接钢管示意图", False)
                    MyRec.InsertLineString("", False)
                End If
            End If
        End If
        ' This drops only the local reference; the control itself stays reachable through
        ' frmTestMyControl.
        MyRec = Nothing
    End Sub

    ''' <summary>
    ''' Reads the pole-base record and writes the bearing check. After the leading string it expects
    ''' three numbers, of which only the third, the base area A, is kept. These are followed by f_g,
    ''' k_c, f_gk and a final integer. Unlike the wall-tie section, the verdict is computed here.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim strReadstr As String
        Dim MyRec As MyRechTxt2
        Dim A, Fg, Pk As Double
        Dim var1, var2 As Single
        Dim nType As Integer

        strReadstr = "" : Input(nFileNum, strReadstr)
        MyRec = frmTestMyControl.MyRechTxt1
        MyRec.InsertString("立杆基础底面的平均压力应满足下式的要求", False)
        MyRec.InsertLineString("", False)

        WriteZW_U_D("    p&k& ≤ f&g&", True, False)
        ' The first two values are overwritten at once; they are read only to reach the area
        ' field.
        Input(nFileNum, var1)
        Input(nFileNum, var1)
        Input(nFileNum, var1)
        A = var1
        ' Pk uses the class fields NQk and NGk, which must be set before this call. For example,
        ' NGk = 10, NQk = 5 and A = 0.25 give Pk = 60. Because the division is in Double, A = 0
        ' gives Infinity, or NaN when the load is also zero, and not an exception. Either result
        ' makes the Pk <= Fg test fail.
        Pk = (NQk + NGk) / A
        WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力标准值，p&k& =N&k&/A=" & Format(Pk, "###0.00") & " (kPa)", True, False)
        ' The sum is printed with NGk first and NQk second.
        WriteZW_U_D("      N&k& —— 上部结构传至基础顶面的轴向力标准值 N&k& = " & Format(NGk, "###0.00") & "+" & Format(NQk, "###0.00") & "=" & Format(NQk + NGk, "###0.00") & "kN", True, False)
        MyRec.InsertString("      A", False)
        MyRec.InsertString(" —— 基础底面面积 (m", False)
        WriteUpNote("2", False)
        MyRec.InsertString(")；A", False)
        MyRec.InsertString(" = " & Format(A, "###0.00"), False)
        MyRec.InsertLineString("", False)

        Input(nFileNum, var2)
        MyRec.InsertString("     f", False)
        WriteDownNote("g", False)
        MyRec.InsertString(" —— 地基承载力设计值 (kN/m", False)
        WriteUpNote("2", False)
        MyRec.InsertString(")；f", False)
        WriteDownNote("g", False)
        MyRec.InsertString(" = " & Format(var2, "###0.00"), False)
        MyRec.InsertLineString("", False)
        ' Only f_g takes part in the verdict. k_c and f_gk are only displayed, and f_g is not
        ' recomputed from them.
        Fg = var2

        MyRec.InsertString("地基承载力设计值应按下式计算", False)
        MyRec.InsertLineString("", False)
        MyRec.InsertString("                   f", False)
        WriteDownNote("g", False)
        MyRec.InsertString(" = k", False)
        WriteDownNote("c", False)
        MyRec.InsertString(" × f", False)
        WriteDownNote("gk", False)
        MyRec.InsertLineString("", False)

        Input(nFileNum, var2)
        MyRec.InsertString("其中  k", False)
        WriteDownNote("c", False)
        MyRec.InsertString(" —— 脚手架地基承载力调整系数；k", False)
        WriteDownNote("c", False)
        MyRec.InsertString(" = " & Format(var2, "###0.00"), False)
        MyRec.InsertLineString("", False)

        Input(nFileNum, var2)
        MyRec.InsertString("     f", False)
        WriteDownNote("gk", False)
        MyRec.InsertString(" —— 地基承载力特征值；f", False)
        WriteDownNote("gk", False)
        MyRec.InsertString(" = " & Format(var2, "###0.00"), False)
        MyRec.InsertLineString("", False)

        Input(nFileNum, nType)

        ' Equality passes: Pk = 80 with Fg = 80 writes the satisfied line.
        If Pk <= Fg Then
            WriteW("地基承载力的计算满足要求!", True, True, False)
        Else
            WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        MyRec = Nothing
    End Sub

End Class
