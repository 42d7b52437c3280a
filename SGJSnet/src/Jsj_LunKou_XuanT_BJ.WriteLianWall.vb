' Writes the wall-tie (连墙件) section of a scaffold calculation report by reading precomputed values
' from an already-open file with legacy Input calls and turning them into formatted report text,
' pass/fail messages and diagram pictures. The file must supply values in exactly the order this
' method reads them, because each Input takes the next field. Branch flags read from the same file
' choose the formula wording, the verdict text and the connection type. Any failed check clears
' the shared gblnOpt flag.
Imports TXTextControl
Imports Microsoft.VisualBasic.Compatibility
Imports UniteText

Imports MicCore.VBComm.BC_Comm
Imports MicCore.VBCommInterface.BC_CommInterface
Imports ZalvaNo.Core.BusinessInterface.Biz_BluePrint
Partial Public Class Jsj_LunKou_XuanT_BJ
    Inherits ClsBK

    Private Sub WriteLianWall(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim i As Integer
        Dim j As Integer
        Dim FF1 As String
        Dim F1 As Single
        Dim F2 As Single
        Dim F11 As Single
        Dim F12 As Single
        Dim F13 As Single
        Dim F14 As Single
        Dim F15 As Single
        Dim F16 As Single
        Dim TXT1 As MyRechTxt2
        FF1 = ""
        ' The string read here is not used afterwards, but reading it moves the file position past
        ' that field so the later reads line up.
        Input(nFileNum, FF1)
        ' Only the j = 5, 6 and 7 connection branches use this reference, to write their captions
        ' directly.
        TXT1 = frmTestMyControl.MyRechTxt1
        '*** 连墙件
        Input(nFileNum, j)
        ' A flag of 0 means wind load is not considered. The formulas are printed with w_k shown
        ' as 0.0 and the method returns at once, so the file must hold no further values for this
        ' section.
        If j = 0 Then
            WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
            WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
            WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
            WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
            WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = 0.0kN/m#2#；", True, False)
            WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", True, False)
            WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", True, False)
            WriteZWL_U_D("连墙件轴向力设计值 N&f& = 0.85φA[f]", True, False)
            WriteZWL_U_D("不考虑风荷载连墙件的轴向力计算无需计算!", True, False)
            '跳出本处理程序
            Exit Sub
        End If
        WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
        WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
        WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
        WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
        ' F12 is reused for w_k, then A_w, N_o, N_lw and N_l. Each value is printed before the
        ' next Input overwrites it, so moving a print below the following read would show the
        ' wrong number.
        Input(nFileNum, F12)
        WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " & Format(F12, "###0.000") & "kN/m#2#；", True, False)
        Input(nFileNum, F1)
        Input(nFileNum, F2)
        ' The area is read, not computed from F1 and F2. For example, a file holding 3.60, 3.00
        ' and 10.800 prints "A_w = 3.60×3.00 = 10.800m²".
        Input(nFileNum, F12)
        WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True, False)
        WriteSpace(21)
        WriteZWL_U_D(" A&w& = " & Format(F1, "###0.00") & "×" & Format(F2, "###0.00") & " = " & Format(F12, "###0.000") & "m#2#；", True, False)
        Input(nFileNum, F12)
        WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&o& = " & Format(F12, "###0.000"), True, False)
        Input(nFileNum, F12)
        WriteZWL_U_D("经计算得到 N&lw& = " & Format(F12, "###0.000") & "kN，", True, False)
        Input(nFileNum, F12)
        WriteZWL_U_D("连墙件轴向力计算值 N&l& = " & Format(F12, "###0.000") & "kN", True, False)
        ' Code values 0, 2 and 3 print the design formulas divided by γ0, and any other value
        ' prints them without it. Only the wording changes, because N_f1 and N_f2 are read from
        ' the file below.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
            WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]/γ&0&", True, False) '0.85
            WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False) '0.85
        Else
            WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]", True, False) '0.85
            WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]", True, False) '0.85
        End If
        Input(nFileNum, F1)
        Input(nFileNum, F2)
        Input(nFileNum, F12)
        WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数,由长细比 l/i=" & Format(F1, "###0.00") & "/" & Format(F2, "###0.00") & "的结果查表得到φ=" & Format(F12, "###0.00") & "；", True, False)
        ' The read order is net area Ac, then gross area A, then [f]. This does not follow the
        ' variable numbering, and the file must list the values in this order.
        Input(nFileNum, F1)
        Input(nFileNum, F12)
        Input(nFileNum, F2)
        WriteZWL_U_D("     净截面面积 Ac = " & Format(F1, "###0.00") & "cm#2#；毛截面面积 A = " & Format(F12, "###0.00") & "cm#2#；[f] = " & Format(F2, "###0.00") & "N/mm#2#。", True, False)
        Input(nFileNum, F12)
        WriteZWL_U_D("经过计算得到 N&f1& = " & Format(F12, "###0.000") & "kN", True, False)
        ' The same variable j now holds a verdict: 1 means N_f1 exceeds N_l, and any other value
        ' counts as failure. This method only ever sets gblnOpt to False, so a failure stays
        ' recorded even if later checks pass.
        Input(nFileNum, j)
        If j = 1 Then
            WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
        Else
            WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
            gblnOpt = False
        End If
        WriteZWL_U_D("", True, False)
        SetDefault(False)
        Input(nFileNum, F12)
        WriteZWL_U_D("经过计算得到 N&f2& = " & Format(F12, "###0.000") & "kN", True, False)
        ' The stability verdict follows the same rule: only 1 passes.
        Input(nFileNum, j)
        If j = 1 Then
            WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
        Else
            WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
            gblnOpt = False
        End If
        WriteZWL_U_D("", True, False)
        SetDefault(False)
        ' j is reused a third time as the connection type: 0 single fastener, 1 double fastener, 2
        ' butt weld. Every other value, including 3 to 7 and anything outside that range, goes to
        ' the last branch, which always does a fastener slip check first.
        Input(nFileNum, j)
        If j = 0 Then
            WriteZWL_U_D("连墙件采用扣件与墙体连接。", True, False)
            Input(nFileNum, i)
            Input(nFileNum, F12)
            ' The 8.0 and 12.0 kN limits appear only in the text, and the comparison was made when
            ' the file was written. For example, N1 = 9.5 with i = 0 prints that the load exceeds
            ' 8.0 kN but stays below 12.0 kN and marks a failure. Any i other than 0 or 1 takes
            ' the "exceeds 12.0 kN" message.
            If i = 1 Then
                WriteW("经过计算得到 N&1&=" & Format(F12, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                WriteW("连墙件单扣件满足要求!", True, True, False)
            Else
                If i = 0 Then
                    WriteW("经过计算得到 N&1&=" & Format(F12, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                    WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("经过计算得到 N&1&=" & Format(F12, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                    WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False
                End If
            End If
            WriteZWL_U_D("", True, False)
            WriteSpace(16)
            ' The picture path is built by simple concatenation, so strPath must end with a
            ' directory separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_PK_1.bmp", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(16)
            WriteZWL_U_D("连墙件扣件连接示意图", True, False)
        ElseIf j = 1 Then
            WriteZWL_U_D("连墙件采用双扣件与墙体连接。", True, False)
            Input(nFileNum, i)
            Input(nFileNum, F12)
            ' Only i = 1 passes. Every other value prints the over-12.0 kN failure.
            If i = 1 Then
                WriteW("经过计算得到 N&1&=" & Format(F12, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                WriteW("连墙件双扣件满足要求!", True, True, False)
            Else
                WriteW("经过计算得到 N&1&=" & Format(F12, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("", True, False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_PK_2.bmp", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(16)
            WriteZWL_U_D("连墙件双扣件连接示意图", True, False)
        ElseIf j = 2 Then
            WriteZWL_U_D("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", True, False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)
            SetDefault(False)
            ' The file supplies six values in order: axial force in newtons, tie diameter,
            ' perimeter, thickness, stress and weld strength. The stress F15 is read, not
            ' calculated.
            Input(nFileNum, F11)
            Input(nFileNum, F12)
            Input(nFileNum, F13)
            Input(nFileNum, F14)
            Input(nFileNum, F15)
            Input(nFileNum, F16)
            ' F11 is divided by 1000 only for display. The stress line below uses raw F11 in
            ' newtons, so for example 15000/(150.80×3.50) is shown as about 28.42 N/mm² when the
            ' file carries that value.
            WriteZWL_U_D("其中 N为连墙件的轴向拉力，N=" & Format(F11 / 1000, "###0.000") & "kN；", True, False)
            ' The perimeter F13 is printed as given and is not checked against 3.1416 × F12.
            WriteZWL_U_D("     l&w&为连墙件的周长，取3.1416×" & Format(F12, "###0.0") & "=" & Format(F13, "###0.00") & "mm；", True, False)
            WriteZWL_U_D("     t为连墙件的厚度，t=" & Format(F14, "###0.00") & "mm；", True, False)
            WriteZWL_U_D("     f&t&或f&c&为对接焊缝的抗拉或抗压强度，取" & Format(F16, "###0.0") & "N/mm#2#；", True, False)
            WriteZWL_U_D("经过计算焊缝抗拉强度σ = " & Format(F11, "###0.00") & "/(" & Format(F13, "###0.00") & "×" & Format(F14, "###0.00") & ") = " & Format(F15, "###0.00") & "N/mm#2#。", True, False)
            ' Weld verdict: 1 passes, and any other value fails and clears gblnOpt.
            Input(nFileNum, i)
            If i = 1 Then
                WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
            Else
                WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("", True, False)
            SetDefault(False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(16)
            WriteZWL_U_D("连墙件对接焊缝连接示意图", True, False)
        Else
            ' For these types the fastener check reads i and F12 just like the single-fastener
            ' branch. A type above 7 prints this check with no picture or caption.
            Input(nFileNum, i)
            Input(nFileNum, F12)
            If i = 1 Then
                WriteW("经过计算得到 N&1&=" & Format(F12, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                WriteW("扣件抗滑力验算满足要求!", True, True, False)
            Else
                If i = 0 Then
                    WriteW("经过计算得到 N&1&=" & Format(F12, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                    WriteW("单扣件抗滑不满足要求!设置双扣件，扣件抗滑力验算满足要求！", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("经过计算得到 N&1&=" & Format(F12, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                    WriteW("扣件抗滑不满足要求!可以考虑调整连墙件设置！", False, True, True)
                    gblnOpt = False
                End If
            End If
            WriteZWL_U_D("", True, False)
            ' Types 3 and 4 add a reference note and a bolt diagram. Types 5 to 7 add only a
            ' picture and a caption.
            If j = 3 Then
                WriteZWL_U_D("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", True, False)
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_2.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16)
                WriteZWL_U_D("连墙件普通螺栓连接示意图", True, False)
            ElseIf j = 4 Then
                WriteZWL_U_D("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", True, False)
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_3.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16)
                WriteZWL_U_D("连墙件膨胀螺栓连接示意图", True, False)
            ElseIf j = 5 Then
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_4.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16)
                ' The caption goes straight into the rich-text control, followed by an empty line
                ' string.
                TXT1.InsertString("连墙件连接示意图", False)
                TXT1.InsertLineString("", False)
            ElseIf j = 6 Then
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_5.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16)
                TXT1.InsertString("连墙件拉结楼板预埋钢管示意图", False)
                TXT1.InsertLineString("", False)
            ElseIf j = 7 Then
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_6.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16)
                TXT1.InsertString("连墙件拉结楼板焊接钢管示意图", False)
                TXT1.InsertLineString("", False)
            End If
        End If
        ' Only this local reference is released; the form's control itself is untouched.
        TXT1 = Nothing
    End Sub
End Class
