' Writes the wall-tie (连墙件) section of a scaffold calculation report into the form's rich-text
' control. It takes precomputed results from an already open sequential file and places them
' between formula text, subscript and superscript notes, and diagrams. Every Input call consumes
' the next value, so the file must hold the values in exactly the order they are read here; one
' missing or extra read shifts every later value. A first flag chooses between a formula-only
' layout and the full strength, stability and connection checks. Any failed check clears the
' shared gblnOpt flag.
Imports stdole
Imports System.Math
Imports TxTextControl

Imports System.Runtime.InteropServices.Marshal

Partial Public Class Jsj_PanKou_XuanT2021
    Inherits ClsBK

    ''' <summary>
    ''' nFileNum must be open for sequential input and positioned at the wall-tie header. strPath is
    ''' used as a direct prefix for "BMP\..." file names, so it has to end with a path separator.
    ''' </summary>
    Private Sub WriteLianWall_bak(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTmp As String = ""
        Dim nTmp As Integer
        Dim gfAngle_Lian_rx As Single, gfAngle_Lian_ry As Single
        Dim gfAngle_Lian_A As Single, gfAngle_Lian_An As Single
        Dim gfAngle_Lian_N As Single, gfAngle_Lian_t As Single, gfSingle As Single
        Dim gfAngle_Lian_N2 As Single
        Dim MyRich As MyRechTxt2
        Dim nJudge As Integer

        strTmp = ""
        ' Reads the header token. After the guard, only the numeric fields that follow it are
        ' consumed.
        Input(nFileNum, strTmp)
        If Len(strTmp) < 0 And Not (strTmp = "Lian_Result:") Then
            MsgBox("连墙件计算结果参数传输出错！")
        Else
            ' All text goes into the single control on frmTestMyControl, at its current insertion
            ' point, so this output follows whatever was written before the call.
            MyRich = frmTestMyControl.MyRechTxt1
            ' With 0, only the formula layout is printed and wind load is shown as a fixed 0.0,
            ' with no further reads from the file. Any other value makes the method read the full
            ' result set in the Else branch.
            Input(nFileNum, nTmp)
            If nTmp = 0 Then
                MyRich.InsertString("连墙件的轴向力计算值应按照下式计算：", False)
                MyRich.InsertLineString("", False)
                MyRich.InsertString("    N", False)
                WriteDownNote("l", False)
                MyRich.InsertString(" = N", False)
                WriteDownNote("lw", False)
                MyRich.InsertString(" + N", False)
                WriteDownNote("o", False)
                MyRich.InsertLineString("", False)
                MyRich.InsertString("其中  N", False)
                WriteDownNote("lw", False)
                MyRich.InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
                MyRich.InsertLineString("", False)
                MyRich.InsertString("    N", False)
                WriteDownNote("lw", False)
                ' gfLiveL_XiShu is a class-level coefficient and is not read from the file.
                ' "###0.00" always shows two decimals, so 1.4 prints as "1.40".
                MyRich.InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & " × w", False)
                WriteDownNote("k", False)
                MyRich.InsertString(" × A", False)
                WriteDownNote("w", False)
                MyRich.InsertLineString("", False)
                MyRich.InsertString("    w", False)
                WriteDownNote("k", False)
                MyRich.InsertString(" —— 风荷载标准值，w", False)
                WriteDownNote("k", False)
                MyRich.InsertString(" = 0.0kN/m", False)
                WriteUpNote("2", False)
                MyRich.InsertString("；", False)
                MyRich.InsertLineString("", False)
                MyRich.InsertString("        A", False)
                WriteDownNote("w", False)
                MyRich.InsertString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", False)
                MyRich.InsertLineString("", False)
                MyRich.InsertString("        N", False)
                WriteDownNote("o", False)
                MyRich.InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", False)
                MyRich.InsertLineString("", False)
                MyRich.InsertString("连墙件轴向力设计值 N", False)
                WriteDownNote("f", False)
                MyRich.InsertString(" = 0.85", False)
                ' Index 5 sits where the formula strings further down write φ, so "0.85", the
                ' inserted symbol and "A[f]" together read as 0.85φA[f].
                PowerBmp.InsertLaDing(strPath, 5, False)
                MyRich.InsertString("A[f]", False)
                MyRich.InsertLineString("", False)
                MyRich.InsertString("不考虑风荷载连墙件的轴向力计算无需计算!", False)
                MyRich.InsertLineString("", False)
            Else
                MyRich.InsertString("连墙件的轴向力计算值应按照下式计算：", False)
                MyRich.InsertLineString("", False)
                MyRich.InsertString("    N", False)
                WriteDownNote("l", False)
                MyRich.InsertString(" = N", False)
                WriteDownNote("lw", False)
                MyRich.InsertString(" + N", False)
                WriteDownNote("o", False)
                MyRich.InsertLineString("", False)
                MyRich.InsertString("其中  N", False)
                WriteDownNote("lw", False)
                MyRich.InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
                MyRich.InsertLineString("", False)
                MyRich.InsertString("               N", False)
                WriteDownNote("lw", False)
                MyRich.InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & " × w", False)
                WriteDownNote("k", False)
                MyRich.InsertString(" × A", False)
                WriteDownNote("w", False)
                MyRich.InsertLineString("", False)
                ' The first file value in the full branch is the wind standard value w_k, printed
                ' with three decimals.
                Input(nFileNum, gfSingle)
                MyRich.InsertString("      w", False)
                WriteDownNote("k", False)
                MyRich.InsertString(" —— 风荷载标准值，w", False)
                WriteDownNote("k", False)
                MyRich.InsertString(" = " & Format(gfSingle, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                MyRich.InsertString("；", False)
                MyRich.InsertLineString("", False)
                ' Three values are read in order: the two spacing dimensions, then the windward
                ' area. The area is printed as read and not recomputed here, so 1.80, 3.00 and
                ' 5.400 give "1.80×3.00 = 5.400m²".
                Input(nFileNum, gfAngle_Lian_rx)
                Input(nFileNum, gfAngle_Lian_ry)
                Input(nFileNum, gfSingle)
                MyRich.InsertString("      A", False)
                WriteDownNote("w", False)
                MyRich.InsertLineString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", False)
                MyRich.InsertString("              A", False)
                WriteDownNote("w", False)
                MyRich.InsertString(" = " & Format(gfAngle_Lian_rx, "###0.00") & "×", False)
                MyRich.InsertString(Format(gfAngle_Lian_ry, "###0.00"), False)
                MyRich.InsertString(" = " & Format(gfSingle, "###0.000") & "m", False)
                WriteUpNote("2", False)
                MyRich.InsertString("；", False)
                MyRich.InsertLineString("", False)
                ' The next value is N_o. After it come N_lw and then N_l, each printed with three
                ' decimals.
                Input(nFileNum, gfSingle)
                MyRich.InsertString("      N", False)
                WriteDownNote("o", False)
                MyRich.InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N", False)
                WriteDownNote("o", False)
                MyRich.InsertString(" = " & Format(gfSingle, "###0.000"), False)
                MyRich.InsertLineString("", False)
                Input(nFileNum, gfSingle)
                MyRich.InsertString("经计算得到 N", False)
                WriteDownNote("lw", False)
                MyRich.InsertString(" = " & Format(gfSingle, "###0.000") & "kN，", False)
                Input(nFileNum, gfSingle)
                MyRich.InsertString("连墙件轴向力计算值 N", False)
                WriteDownNote("l", False)
                MyRich.InsertString(" = " & Format(gfSingle, "###0.000") & "kN", False)
                MyRich.InsertLineString("", False)
                ' nMark_GuiFan values 0, 2 and 3 choose formulas that use the net area and divide
                ' by γ0. Every other value chooses the Ac form without γ0. Only the printed text
                ' changes; the numbers still come from the file.
                If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                    WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&n&[f]/γ&0&", True, False)
                    WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)
                Else
                    WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]", True, False)
                    WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]", True, False)
                End If
                ' The rx and ry variables are reused here for the two slenderness figures, and
                ' gfSingle holds the stability coefficient. The names do not describe these
                ' contents.
                Input(nFileNum, gfAngle_Lian_rx)
                Input(nFileNum, gfAngle_Lian_ry)
                Input(nFileNum, gfSingle)
                MyRich.InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                MyRich.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
                MyRich.InsertString("/i=" & Format(gfAngle_Lian_rx, "###0.00"), False)
                MyRich.InsertString("/" & Format(gfAngle_Lian_ry, "###0.00"), False)
                MyRich.InsertString("的结果查表得到", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                MyRich.InsertString("=" & Format(gfSingle, "###0.00") & "；", False)
                MyRich.InsertLineString("", False)
                ' The order is net area, gross area, then design strength. The gross area lands in
                ' gfSingle, between the two reused variables.
                Input(nFileNum, gfAngle_Lian_rx)
                Input(nFileNum, gfSingle)
                Input(nFileNum, gfAngle_Lian_ry)
                WriteSpace(8)
                MyRich.InsertString("     净截面面积Ac = " & Format(gfAngle_Lian_rx, "###0.00") & "cm", False)
                WriteUpNote("2", False)
                MyRich.InsertString("；毛截面面积 A = " & Format(gfSingle, "###0.00") & "cm", False)
                WriteUpNote("2", False)
                MyRich.InsertString("；[f] = " & Format(gfAngle_Lian_ry, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                MyRich.InsertString("。", False)
                MyRich.InsertLineString("", False)
                ' N_f1 is followed by a pass flag. Only 1 counts as passing; any other value
                ' prints the failure text and clears gblnOpt.
                Input(nFileNum, gfSingle)
                MyRich.InsertString("经过计算得到 N", False)
                WriteDownNote("f1", False)
                MyRich.InsertString(" = " & Format(gfSingle, "###0.000") & "kN", False)
                MyRich.InsertLineString("", False)
                Input(nFileNum, nTmp)
                If nTmp = 1 Then
                    WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
                Else
                    WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!建议减小步距或纵距，风荷载体形系数!", False, True, True)
                    gblnOpt = False
                End If
                MyRich.InsertLineString("", False)
                ' SetDefault runs after each verdict, and later after each picture, before any
                ' more text is inserted.
                SetDefault(False)
                ' The stability result follows the same pattern as the strength result: the value
                ' N_f2 first, then its pass flag.
                Input(nFileNum, gfSingle)
                MyRich.InsertString("经过计算得到 N", False)
                WriteDownNote("f2", False)
                MyRich.InsertString(" = " & Format(gfSingle, "###0.000") & "kN", False)
                MyRich.InsertLineString("", False)
                Input(nFileNum, nTmp)
                If nTmp = 1 Then
                    WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
                Else
                    WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!建议减小步距或纵距，风荷载体形系数!", False, True, True)
                    gblnOpt = False
                End If
                MyRich.InsertLineString("", False)
                SetDefault(False)
                ' The connection type is read here: 0 is a single fastener, 1 a double fastener, 2
                ' a butt weld. Any other value ends the section and reads nothing more from the
                ' file.
                Input(nFileNum, nTmp)
                If nTmp = 0 Then
                    MyRich.InsertString("连墙件采用扣件与墙体连接。", False)
                    MyRich.InsertLineString("", False)
                    ' The verdict code is read before the force value. Code 1 means under 8.0 kN,
                    ' code 0 means between 8.0 and 12.0 kN, and anything else means above 12.0 kN.
                    ' These limits appear only in the printed text; the comparison was made by
                    ' whatever wrote the file.
                    Input(nFileNum, nJudge)
                    Input(nFileNum, gfSingle)
                    If nJudge = 1 Then
                        WriteW("经过计算得到 N&1&=" & Format(gfSingle, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                        WriteW("连墙件单扣件满足要求!", True, True, False)
                    ElseIf nJudge = 0 Then
                        WriteW("经过计算得到 N&1&=" & Format(gfSingle, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN,", False, False, True)
                        WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                        gblnOpt = False
                    Else
                        WriteW("经过计算得到 N&1&=" & Format(gfSingle, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN,", False, False, True)
                        WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                        gblnOpt = False
                    End If
                    MyRich.InsertLineString("", False)
                    WriteSpace(16)
                    ' The picture is loaded from the BMP folder under strPath. The inserted spaces
                    ' before it and before its caption indent both lines.
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_PK_1.bmp", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16)
                    MyRich.InsertString("连墙件扣件连接示意图", False)
                    MyRich.InsertLineString("", False)
                ElseIf nTmp = 1 Then
                    MyRich.InsertString("连墙件采用双扣件与墙体连接。", False)
                    MyRich.InsertLineString("", False)
                    Input(nFileNum, nJudge)
                    Input(nFileNum, gfSingle)
                    ' In a single-line If, the statement after the colon belongs to the Else
                    ' branch. So gblnOpt is cleared only when the flag is not 1.
                    If nJudge = 1 Then WriteW("经过计算得到 N&1&=" & Format(gfSingle, "###0.000") & "kN 小于扣件的抗滑力12.0kN，满足要求！", True, True, False) Else WriteW("经过计算得到 N&1&=" & Format(gfSingle, "###0.000") & "kN 大于扣件的抗滑力12.0kN，不满足要求", False, True, True) : gblnOpt = False
                    MyRich.InsertLineString("", False)
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_PK_2.bmp", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16)
                    MyRich.InsertString("连墙件双扣件连接示意图", False)
                    MyRich.InsertLineString("", False)
                ElseIf nTmp = 2 Then
                    MyRich.InsertString("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", False)
                    MyRich.InsertLineString("", False)
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)
                    SetDefault(False)
                    ' Six values are read in this order: axial force in newtons, diameter,
                    ' perimeter, weld thickness, computed stress and weld strength. The force is
                    ' divided by 1000 for the kN line, so 12500 prints as "12.500kN". In the
                    ' stress expression it is shown unscaled.
                    Input(nFileNum, gfAngle_Lian_N)
                    Input(nFileNum, gfAngle_Lian_An)
                    Input(nFileNum, gfAngle_Lian_A)
                    Input(nFileNum, gfAngle_Lian_t)
                    Input(nFileNum, gfAngle_Lian_N2)
                    Input(nFileNum, gfSingle)
                    MyRich.InsertString("其中 N为连墙件的轴向拉力，N=" & Format(gfAngle_Lian_N / 1000, "###0.000") & "kN；", False)
                    MyRich.InsertLineString("", False)
                    MyRich.InsertString("     l", False)
                    WriteDownNote("w", False)
                    ' The diameter is printed with one decimal after 3.1416×. The perimeter after
                    ' "=" is the value read from the file, not this product.
                    MyRich.InsertString("为连墙件的周长，取3.1416×" & Format(gfAngle_Lian_An, "###0.0"), False)
                    MyRich.InsertString("=" & Format(gfAngle_Lian_A, "###0.00") & "mm；", False)
                    MyRich.InsertLineString("", False)
                    MyRich.InsertString("     t为焊缝厚度，t=" & Format(gfAngle_Lian_t, "###0.00") & "mm；", False)
                    MyRich.InsertLineString("", False)
                    MyRich.InsertString("     f", False)
                    WriteDownNote("t", False)
                    MyRich.InsertString("或f", False)
                    WriteDownNote("c", False)
                    MyRich.InsertString("为对接焊缝的抗拉或抗压强度，取" & Format(gfSingle, "###0.0") & "N/mm", False)
                    WriteUpNote("2", False)
                    MyRich.InsertString("；", False)
                    MyRich.InsertLineString("", False)
                    MyRich.InsertString("经过焊缝抗拉强度", False)
                    PowerBmp.InsertLaDing(strPath, 6, False)
                    MyRich.InsertString(" = " & Format(gfAngle_Lian_N, "###0.00"), False)
                    MyRich.InsertString("/(" & Format(gfAngle_Lian_A, "###0.00"), False)
                    MyRich.InsertString("×" & Format(gfAngle_Lian_t, "###0.00"), False)
                    ' The stress shown after N/(l_w×t) is the file's value. For N 12500, perimeter
                    ' 150.80 and t 4.00, the line shows those three numbers followed by whatever
                    ' stress the file supplies.
                    MyRich.InsertString(") = " & Format(gfAngle_Lian_N2, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    MyRich.InsertString("。", False)
                    MyRich.InsertLineString("", False)
                    Input(nFileNum, nJudge)
                    ' This is the same single-line If form as for the double fastener, so gblnOpt
                    ' is cleared only on the failure path.
                    If nJudge = 1 Then WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False) Else WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True) : gblnOpt = False
                    SetDefault(False)
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16)
                    MyRich.InsertString("连墙件对接焊缝连接示意图", False)
                    MyRich.InsertLineString("", False)
                End If
            End If
            ' Only the local reference is dropped. The control and its text stay on the form.
            MyRich = Nothing
        End If
    End Sub
End Class
