' Writes the wall-tie section of a calculation report by reading values in a fixed order from a
' file opened by number with Input and turning each one into formatted report text. The values are
' already computed, including the pass/fail flags, so the code only reports them. Each failed
' check writes a failure line and clears the shared gblnOpt flag. The tie connection type chosen
' by a value in the file decides which further values are read and which diagram bitmap is
' inserted, so the read order here must match the file's layout exactly.
Imports System.Data.SQLite '引用SQLite链接
Partial Public Class Jsj_LunKou_XuanT_DB
    Inherits ClsBK
    '-----------------------------------------------------------------------------------------------------------
    ''''''''''''''''''''''''''''''''''连墙件计算''''''''''''''''''''''''''''''''''''''''''
    '功能：连墙件计算
    '输入:nFileNum 为文件名称
    '算法：公式法
    Private Sub WriteLianWall(nFileNum As Integer, strPath As String) '11）连墙件计算
        ' lamda and fc are scratch variables reused for unrelated values read in sequence, such as
        ' area factors, the slenderness terms, Ac, [f], and the weld force and diameter, so after
        ' the first reads their names do not describe their contents.
        Dim lamda As Single, fc As Single
        Dim fw As Single 'fw为对接焊缝的抗压强度
        Dim l As Single 'l为连墙件的周长，取l=2πr,
        Dim d As Single 'd为焊缝抗拉强度计算值σ
        Dim t As Single 't为连墙件的厚度
        Dim g_Temp As Single
        Dim strTemp As String = ""
        ' The first field is read and discarded; it only moves the file position so that later
        ' reads line up.
        Input(nFileNum, strTemp)
        ' Keeps a local reference to the form's rich-text control so that the type 5–7 branches
        ' can insert their captions into it directly.
        Dim mmyRechTxt1 As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        Dim nLian As Integer
        Dim nStep As Integer
        ' The first meaning of nLian is a wind flag: 0 writes only the formula text and reads
        ' nothing more for this section, and any other value runs the full check.
        Input(nFileNum, nLian)
        If (nLian = 0) Then
            WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：")
            WriteZWL_U_D("     N&l& = N&lw& + N&o&")
            WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：")
            ' The coefficient comes from shared state rather than the file and is printed with two
            ' decimals, so 1.4 appears as "1.40".
            WriteZWL_U_D("               N&lw& = " + Format(gfLiveL_XiShu, "###0.00") + " × w&k& × A&w&")
            WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = 0.0kN/m#2#；")
            WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；")
            WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；")
            WriteZWL_U_D("连墙件轴向力设计值 N&f& = 0.85φA[f]")
            WriteZWL_U_D("不考虑风荷载连墙件的轴向力计算无需计算!")
        Else
            WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：")
            WriteZWL_U_D("     N&l& = N&lw& + N&o&")
            WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：")
            WriteZWL_U_D("               N&lw& = " + Format(gfLiveL_XiShu, "###0.00") + " × w&k& × A&w&")
            '读入 w&k&
            Input(nFileNum, g_Temp)
            WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " + Format(g_Temp, "###0.000") + "kN/m#2#；")
            '读入 A&w&
            Input(nFileNum, lamda) '
            Input(nFileNum, fc)
            Input(nFileNum, g_Temp)
            WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:")
            WriteSpace(21)
            WriteZWL_U_D(" A&w& = " + Format(lamda, "###0.00") + "×" + Format(fc, "###0.00") + " = " + Format(g_Temp, "###0.000") + "m#2#；")
            '读入 N&o&
            Input(nFileNum, g_Temp)
            WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&o& = " + Format(g_Temp, "###0.000"))
            '读入 N&lw&
            Input(nFileNum, g_Temp)
            ' N_lw and then N_l are read as finished results; nothing here adds N_lw and N_o.
            WriteZWL_U_D("经计算得到 N&lw& = " + Format(g_Temp, "###0.000") + "kN，")
            Input(nFileNum, g_Temp)
            WriteZWL_U_D("连墙件轴向力计算值 N&l& = " + Format(g_Temp, "###0.000") + "kN")
            ' When nMark_GuiFan is 0, 2 or 3 the formulas divided by γ0 are printed, otherwise the
            ' forms without it. Only the text changes; the values read afterwards are the same.
            If (nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3) Then
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]/γ&0&")
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&")
            Else
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]")
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]")
            End If
            '读入 φ
            Input(nFileNum, lamda)
            Input(nFileNum, fc)
            Input(nFileNum, g_Temp)
            WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数,由长细比 l/i=" + Format(lamda, "###0.00") + "/" + Format(fc, "###0.00") + "的结果查表得到φ=" + Format(g_Temp, "###0.00") + "；")
            '读入 Ac fc 
            Input(nFileNum, lamda)
            Input(nFileNum, g_Temp)
            Input(nFileNum, fc)
            WriteZWL_U_D("     净截面面积 Ac = " + Format(lamda, "###0.00") + "cm#2#；毛截面面积 A = " + Format(g_Temp, "###0.00") + "cm#2#；[f] = " + Format(fc, "###0.00") + "N/mm#2#。")
            Input(nFileNum, g_Temp)
            WriteZWL_U_D("经过计算得到 N&f1& = " + Format(g_Temp, "###0.000") + "kN")
            ' nLian is reused as a pass flag. 1 means N_f1 exceeds N_l, and any other value prints
            ' the failure and clears gblnOpt. gblnOpt is only ever cleared here, never set back to
            ' true.
            Input(nFileNum, nLian)
            If nLian = 1 Then
                WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True)
            Else
                WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("")
            ' SetDefault follows each verdict and each inserted bitmap, before ordinary text
            ' resumes.
            SetDefault()
            Input(nFileNum, g_Temp)
            WriteZWL_U_D("经过计算得到 N&f2& = " + Format(g_Temp, "###0.000") + "kN")
            Input(nFileNum, nLian)
            If nLian = 1 Then
                WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True)
            Else
                WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("")
            SetDefault()
            '以下为不同的连墙件连接方式
            Input(nFileNum, nLian)
            If (nLian = 0) Then
                WriteZWL_U_D("连墙件采用扣件与墙体连接。")
                ' nStep has three outcomes: 1 means below 8.0 kN, 0 means between 8.0 and 12.0 kN,
                ' and any other value means above 12.0 kN. The thresholds appear only in the text,
                ' because the comparison was made before the file was written.
                Input(nFileNum, nStep)
                Input(nFileNum, g_Temp)
                If (nStep = 1) Then
                    WriteW("经过计算得到 N&1&=" + Format(g_Temp, "###0.000") + "kN，小于扣件的抗滑力8.0kN，", True)
                    WriteW("连墙件单扣件满足要求!", True, True)
                ElseIf (nStep = 0) Then
                    WriteW("经过计算得到 N&1&=" + Format(g_Temp, "###0.000") + "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                    WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("经过计算得到 N&1&=" + Format(g_Temp, "###0.000") + "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                    WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("")
                WriteSpace(16)
                ' The image path is built by plain concatenation, so strPath must end with a path
                ' separator for "BMP\" to resolve.
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_PK_1.bmp", 100, 100, True)
                SetDefault()
                WriteSpace(16)
                WriteZWL_U_D("连墙件扣件连接示意图")
            ElseIf nLian = 1 Then
                WriteZWL_U_D("连墙件采用双扣件与墙体连接。")
                ' A double fastener has only two outcomes: 1 passes against 12.0 kN, and any other
                ' value fails.
                Input(nFileNum, nStep)
                Input(nFileNum, g_Temp)
                If (nStep = 1) Then
                    WriteW("经过计算得到 N&1&=" + Format(g_Temp, "###0.000") + "kN，小于双扣件的抗滑力12.0kN，", True)
                    WriteW("连墙件双扣件满足要求!", True, True)
                Else
                    WriteW("经过计算得到 N&1&=" + Format(g_Temp, "###0.000") + "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                    WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("")
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_PK_2.bmp", 100, 100, True)
                SetDefault()
                WriteSpace(16)
                WriteZWL_U_D("连墙件双扣件连接示意图")
            ElseIf nLian = 2 Then
                WriteZWL_U_D("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下")
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Han_00.BMP", 100, 100, True)
                SetDefault()
                '读入连墙件轴向拉力 
                Input(nFileNum, lamda) 'n
                Input(nFileNum, fc) 'd
                Input(nFileNum, l) 'l
                Input(nFileNum, t) 't
                Input(nFileNum, d) 'σ
                Input(nFileNum, fw) 'fw
                ' N arrives in newtons and is divided by 1000 for display, so 15000 prints as
                ' "15.000" kN.
                WriteZWL_U_D("其中 N为连墙件的轴向拉力，N=" + Format(lamda / 1000, "###0.000") + "kN；")
                WriteZWL_U_D("     l&w&为连墙件的周长，取3.1416×" + Format(fc, "###0.0") + "=" + Format(l, "###0.00") + "mm；")
                WriteZWL_U_D("     t为连墙件的厚度，t=" + Format(t, "###0.00") + "mm；")
                WriteZWL_U_D("     f&t&或f&c&为对接焊缝的抗拉或抗压强度，取" + Format(fw, "###0.0") + "N/mm#2#；")
                ' The stress is read, not computed; the line shows σ = N/(l×t) with N in newtons,
                ' for example 15000/(150.80×3.00) = 33.16 N/mm².
                WriteZWL_U_D("经过计算焊缝抗拉强度σ = " + Format(lamda, "###0.00") + "/(" + Format(l, "###0.00") + "×" + Format(t, "###0.00") + ") = " + Format(d, "###0.00") + "N/mm#2#。")
                Input(nFileNum, nStep)
                If nStep = 1 Then
                    WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True)
                Else
                    WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("", True)
                SetDefault()
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_1.BMP", 100, 100, True)
                SetDefault()
                WriteSpace(16)
                WriteZWL_U_D("连墙件对接焊缝连接示意图")
            Else
                ' Types 3 and above run the slip check before their own text. With nStep 0 the
                ' text says double fasteners are used, yet gblnOpt is still cleared.
                Input(nFileNum, nStep)
                Input(nFileNum, g_Temp)
                If (nStep = 1) Then
                    WriteW("经过计算得到 N&1&=" + Format(g_Temp, "###0.000") + "kN，小于扣件的抗滑力8.0kN，", True)
                    WriteW("扣件抗滑力验算满足要求!", True, True)
                ElseIf (nStep = 0) Then
                    WriteW("经过计算得到 N&1&=" + Format(g_Temp, "###0.000") + "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                    WriteW("单扣件抗滑不满足要求!设置双扣件，扣件抗滑力验算满足要求！", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("经过计算得到 N&1&=" + Format(g_Temp, "###0.000") + "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                    WriteW("扣件抗滑不满足要求!可以考虑调整连墙件设置！", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("")
                ' Types 3 and 4 write a reference line before their diagram, while 5–7 insert only
                ' the diagram and its caption.
                If nLian = 3 Then
                    WriteZWL_U_D("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。")
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_2.BMP", 100, 100, True)
                    SetDefault()
                    WriteSpace(16)
                    WriteZWL_U_D("连墙件普通螺栓连接示意图")
                ElseIf nLian = 4 Then
                    WriteZWL_U_D("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。")
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_3.BMP", 100, 100, True)
                    SetDefault()
                    WriteSpace(16)
                    WriteZWL_U_D("连墙件膨胀螺栓连接示意图")
                ElseIf nLian = 5 Then
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_4.BMP", 100, 100, True)
                    SetDefault()
                    WriteSpace(16)
                    ' Captions for types 5–7 go straight into the control with InsertString,
                    ' followed by an empty InsertLineString to end the line, instead of going
                    ' through WriteZWL_U_D.
                    mmyRechTxt1.InsertString("连墙件连接示意图")
                    mmyRechTxt1.InsertLineString("")
                ElseIf nLian = 6 Then
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_5.BMP", 100, 100, True)
                    SetDefault()
                    WriteSpace(16)
                    mmyRechTxt1.InsertString("连墙件拉结楼板预埋钢管示意图")
                    mmyRechTxt1.InsertLineString("")
                ElseIf nLian = 7 Then
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_6.BMP", 100, 100, True)
                    SetDefault()
                    WriteSpace(16)
                    mmyRechTxt1.InsertString("连墙件拉结楼板焊接钢管示意图")
                    mmyRechTxt1.InsertLineString("")
                End If
            End If
        End If
        ' Clears only the local reference; the form's control itself is not affected.
        mmyRechTxt1 = Nothing
    End Sub


End Class
