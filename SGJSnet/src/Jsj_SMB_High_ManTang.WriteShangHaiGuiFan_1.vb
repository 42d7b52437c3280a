' Writes the stability-check section of a calculation report for a tall formwork steel-tube
' support into a shared rich-text control. All numbers come from an already-open sequential file
' read with Input in one fixed order, interleaved with fixed Chinese wording, two formula bitmaps
' and subscript or superscript helpers. Nothing is calculated here except unit scaling for
' display, so each printed result is the stored one. The writer of the file and this reader must
' agree value for value: adding, dropping or reordering any Input shifts every later number into
' the wrong place.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Jsj_SMB_High_ManTang
    Inherits ClsBK

    '高大模板扣件式钢管支架设计计算

    Public Sub WriteShangHaiGuiFan_1(ByVal nFileNum As Integer, ByVal nType_SB As Long, ByVal strPath As String)
        ' The caller must already have opened nFileNum for sequential input, positioned at this
        ' section's first value. strPath must end with a path separator because the bitmap names
        ' are appended to it directly.
        Dim sK1 As Single
        Dim sK2 As Single
        Dim sV As Single
        Dim sW0 As Single
        Dim siw As Single
        Dim sUW As Single
        Dim sUS As Single
        Dim sL As Single
        Dim IsYes As Integer
        Dim n As Integer
        Dim j As Integer
        ' Output goes to the text control held by frmTestMyControl, and every Insert call appends
        ' to it, so the report text appears in call order.
        Dim Mytxt As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        Mytxt.InsertLineString("")
        ' nType_SB equal to 1 reads one list of n vertical forces. Any other value reads two lists
        ' of n each, without and then with tube self-weight, so the file layout differs by branch.
        If nType_SB = 1 Then
            '当选取单槽钢作为立杆连续梁/密布式支撑杆件计算时单肢受力计算时：
            Mytxt.InsertString("选取六排立杆投影面内作为计算的各排立杆，其竖向力为")
            Mytxt.InsertLineString("") '换行
            ' n is read once and reused as the count for the distance terms and for all four
            ' per-row loops below, so the file must hold exactly n entries in each of those
            ' blocks.
            Input(nFileNum, n)
            WriteSpace(16)
            For j = 1 To n
                Input(nFileNum, sV)
                Mytxt.InsertString("V")
                WriteDownNote(VB.Format(j, "#0"))
                Mytxt.InsertString("=" + VB.Format(sV, "###0.000") + "kN  ")
            Next
            Mytxt.InsertLineString("")
        Else

            Mytxt.InsertString("按照连续梁的计算可以得到投影面内竖向荷载作用下各排立杆的竖向力[不考虑钢管自重]为")
            Mytxt.InsertLineString("") '换行
            Input(nFileNum, n)
            WriteSpace(16)
            For j = 1 To n
                Input(nFileNum, sV)
                Mytxt.InsertString("V")
                WriteDownNote(VB.Format(j, "#0"))
                Mytxt.InsertString("=" + VB.Format(sV, "###0.000") + "kN  ")
            Next
            Mytxt.InsertLineString("")

            Mytxt.InsertString("考虑钢管自重各排立杆的竖向力为")
            Mytxt.InsertLineString("") '换行
            WriteSpace(16)
            ' This second list reuses the n read above and reads no new count.
            For j = 1 To n

                Input(nFileNum, sV)
                Mytxt.InsertString("V")
                WriteDownNote(VB.Format(j, "#0"))
                Mytxt.InsertString("=" + VB.Format(sV, "###0.000") + "kN  ")
            Next
            Mytxt.InsertLineString("")
        End If

        '竖向力总和为

        Input(nFileNum, sV)
        Mytxt.InsertString("竖向力总和为 V=" + VB.Format(sV, "###0.000") + "kN")
        Mytxt.InsertLineString("") '换行

        Mytxt.InsertString("取各排立杆的最右侧点计算力偶，立杆相对中心的距离均方和为")
        Mytxt.InsertLineString("") '换行

        ' The total is read before its terms. The file stores the sum first and then n distances,
        ' yet the sum is printed last, after each distance has been followed by a raised 2.
        Input(nFileNum, sL)
        WriteSpace(16)
        Mytxt.InsertString("R=")
        For j = 1 To n
            Input(nFileNum, sV)
            Mytxt.InsertString(VB.Format(sV, "###0.000"))
            WriteUpNote(VB.Format(2, "#0"))
            ' The guard places a plus sign only between terms. With n = 3 the line reads R=a 2+b
            ' 2+c 2=sum.
            If j < n Then
                Mytxt.InsertString("+")
            End If
        Next


        Mytxt.InsertString("=" + VB.Format(sL, "###0.000") + "m")
        WriteUpNote(VB.Format(2, "#0"))
        Mytxt.InsertLineString("") '换行

        ' From here on, each block reads its result into sL first and its operands after, although
        ' the result is printed last. sL, sV, sW0 and siw are scratch slots whose meaning changes
        ' from block to block.
        Input(nFileNum, sL)
        Input(nFileNum, sV)
        Input(nFileNum, sW0)
        Input(nFileNum, siw)
        WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " + VB.Format(sV, "###0.000") + "×")
        Mytxt.InsertString(VB.Format(sW0, "###0.000") + "×")
        Mytxt.InsertString(VB.Format(siw, "###0.000"))
        Mytxt.InsertString("=" + VB.Format(sL, "###0.000") + "kN/m")
        WriteUpNote("2")
        Mytxt.InsertLineString("") '换行

        Input(nFileNum, sL)
        Input(nFileNum, sV)
        Input(nFileNum, sW0)
        Input(nFileNum, siw)
        Mytxt.InsertString("风荷载产生的弯矩 M")
        WriteDownNote("w")
        ' The third operand is printed twice, giving 1.4 × a × b × c × c / 10. Only the stored sL
        ' is shown as the answer.
        Mytxt.InsertString("=1.4×" + VB.Format(sV, "###0.000") + "×")
        Mytxt.InsertString(VB.Format(sW0, "###0.000") + "×")
        Mytxt.InsertString(VB.Format(siw, "###0.000") + "×")
        Mytxt.InsertString(VB.Format(siw, "###0.000") + "/10=")
        Mytxt.InsertString(VB.Format(sL, "###0.000") + "kN.m")
        Mytxt.InsertLineString("") '换行

        Input(nFileNum, sL)
        Input(nFileNum, sV)
        Mytxt.InsertString("安装偏差荷载，按1%竖向永久荷载计算，F")
        WriteDownNote("c")
        ' The 0.01 factor is literal text, and the product shown is the stored sL. For example, sV
        ' = 200.000 would appear beside a stored 2.000.
        Mytxt.InsertString("=" + VB.Format(sV, "###0.000") + "×0.01=")
        Mytxt.InsertString(VB.Format(sL, "###0.000") + "kN")
        Mytxt.InsertLineString("") '换行

        Input(nFileNum, sL)
        Input(nFileNum, sV)
        Mytxt.InsertString("安全水平荷载，按2.5%竖向永久荷载计算，S")
        ' The 2.5% factor is also literal, so a stored sV of 200.000 would pair with a stored
        ' result of 5.000.
        Mytxt.InsertString("=" + VB.Format(sV, "###0.000") + "×0.025=")
        Mytxt.InsertString(VB.Format(sL, "###0.000") + "kN")
        Mytxt.InsertLineString("") '换行

        Input(nFileNum, sL)
        Input(nFileNum, sV)
        Input(nFileNum, sW0)
        Input(nFileNum, siw)
        Mytxt.InsertString("风荷载对模板产生的水平力 F")
        WriteDownNote("m1")
        Mytxt.InsertString("=" + VB.Format(sV, "###0.000") + "×")
        Mytxt.InsertString(VB.Format(sW0, "###0.000") + "×")
        Mytxt.InsertString(VB.Format(siw, "###0.000") + "=")
        Mytxt.InsertString(VB.Format(sL, "###0.000") + "kN")
        Mytxt.InsertLineString("") '换行

        Input(nFileNum, sL)
        Input(nFileNum, sV)
        Input(nFileNum, sW0)
        Input(nFileNum, siw)
        Input(nFileNum, sUW)
        Mytxt.InsertString("风荷载对钢管支架产生的水平力 F")
        WriteDownNote("m2")
        ' Four operands are shown as a × (b × 0.048 + b / c × d × 0.048). b appears twice and the
        ' 0.048 constants are fixed text.
        Mytxt.InsertString("=" + VB.Format(sV, "###0.000") + "×(")
        Mytxt.InsertString(VB.Format(sW0, "###0.000") + "×0.048+")
        Mytxt.InsertString(VB.Format(sW0, "###0.000") + "/")
        Mytxt.InsertString(VB.Format(siw, "###0.000") + "×")
        Mytxt.InsertString(VB.Format(sUW, "###0.000") + "×0.048)=")
        Mytxt.InsertString(VB.Format(sL, "###0.000") + "kN")
        Mytxt.InsertLineString("") '换行

        Input(nFileNum, sL)
        Input(nFileNum, sV)
        Input(nFileNum, sW0)
        Mytxt.InsertString("风荷载对支架产生的水平力 F")
        WriteDownNote("m")
        Mytxt.InsertString("=" + VB.Format(sV, "###0.000") + "+")
        Mytxt.InsertString(VB.Format(sW0, "###0.000") + "=")
        Mytxt.InsertString(VB.Format(sL, "###0.000") + "kN")
        Mytxt.InsertLineString("") '换行

        Input(nFileNum, sL)
        Input(nFileNum, sV)
        Input(nFileNum, sW0)
        Mytxt.InsertString("安装偏差产生水平力的弯矩 M")
        WriteDownNote("c")
        Mytxt.InsertString("=" + VB.Format(sV, "###0.000") + "×")
        Mytxt.InsertString(VB.Format(sW0, "###0.000") + "=")
        Mytxt.InsertString(VB.Format(sL, "###0.000") + "kN.m")
        Mytxt.InsertLineString("") '换行

        Input(nFileNum, sL)
        Input(nFileNum, sV)
        Input(nFileNum, sW0)
        Mytxt.InsertString("安全水平荷载产生水平力的弯矩 M")
        WriteDownNote("s")
        Mytxt.InsertString("=" + VB.Format(sV, "###0.000") + "×")
        Mytxt.InsertString(VB.Format(sW0, "###0.000") + "=")
        Mytxt.InsertString(VB.Format(sL, "###0.000") + "kN.m")
        Mytxt.InsertLineString("") '换行

        Input(nFileNum, sL)
        Input(nFileNum, sV)
        Input(nFileNum, sW0)
        Mytxt.InsertString("风荷载水平力的弯矩 M")
        WriteDownNote("m")
        Mytxt.InsertString("=" + VB.Format(sV, "###0.000") + "×")
        Mytxt.InsertString(VB.Format(sW0, "###0.000") + "=")
        Mytxt.InsertString(VB.Format(sL, "###0.000") + "kN.m")
        Mytxt.InsertLineString("") '换行

        Mytxt.InsertString("安装偏差产生水平力对各立杆的诱发荷载分别为")
        Mytxt.InsertLineString("") '换行

        ' Three loops of n rows follow. Each row reads the result and then three operands, and
        ' prints them as P = a × b / c.
        For j = 1 To n
            Input(nFileNum, sL)
            Input(nFileNum, sV)
            Input(nFileNum, sW0)
            Input(nFileNum, siw)
            WriteSpace(16)
            Mytxt.InsertString("P")
            WriteDownNote(VB.Format(j, "#0"))
            Mytxt.InsertString("=" + VB.Format(sV, "###0.000"))
            Mytxt.InsertString("×" + VB.Format(sW0, "###0.000"))
            Mytxt.InsertString("/" + VB.Format(siw, "###0.000"))
            Mytxt.InsertString("=" + VB.Format(sL, "###0.000") + "kN")
            Mytxt.InsertLineString("") '换行
        Next

        Mytxt.InsertString("安全水平荷载产生水平力对各立杆的诱发荷载分别为")
        Mytxt.InsertLineString("") '换行
        For j = 1 To n
            Input(nFileNum, sL)
            Input(nFileNum, sV)
            Input(nFileNum, sW0)
            Input(nFileNum, siw)
            WriteSpace(16)
            Mytxt.InsertString("P")
            WriteDownNote(VB.Format(j, "#0"))
            Mytxt.InsertString("=" + VB.Format(sV, "###0.000"))
            Mytxt.InsertString("×" + VB.Format(sW0, "###0.000"))
            Mytxt.InsertString("/" + VB.Format(siw, "###0.000"))
            Mytxt.InsertString("=" + VB.Format(sL, "###0.000") + "kN")
            Mytxt.InsertLineString("") '换行
        Next

        Mytxt.InsertString("风荷载对各立杆的诱发荷载分别为")
        Mytxt.InsertLineString("") '换行
        For j = 1 To n
            Input(nFileNum, sL)
            Input(nFileNum, sV)
            Input(nFileNum, sW0)
            Input(nFileNum, siw)
            WriteSpace(16)
            Mytxt.InsertString("P")
            WriteDownNote(VB.Format(j, "#0"))
            Mytxt.InsertString("=" + VB.Format(sV, "###0.000"))
            Mytxt.InsertString("×" + VB.Format(sW0, "###0.000"))
            Mytxt.InsertString("/" + VB.Format(siw, "###0.000"))
            Mytxt.InsertString("=" + VB.Format(sL, "###0.000") + "kN")
            Mytxt.InsertLineString("") '换行
        Next

        Mytxt.InsertString("将各排立杆的内力与诱发荷载组合,得到各排立杆的最大内力分别为")
        Mytxt.InsertLineString("") '换行
        ' Each row reads five values, the result first, then the base force and three induced
        ' loads, shown as base + 0.9 × 1.4 × (x + y + z).
        For j = 1 To n
            Input(nFileNum, sL)
            Input(nFileNum, sV)
            Input(nFileNum, sW0)
            Input(nFileNum, siw)
            Input(nFileNum, sUW)
            WriteSpace(16)
            Mytxt.InsertString("N")
            WriteDownNote(VB.Format(j, "#0"))
            Mytxt.InsertString("=" + VB.Format(sV, "###0.000"))
            Mytxt.InsertString("+0.9×1.4×(" + VB.Format(sW0, "###0.000"))
            Mytxt.InsertString("+" + VB.Format(siw, "###0.000"))
            Mytxt.InsertString("+" + VB.Format(sUW, "###0.000"))
            Mytxt.InsertString(")=" + VB.Format(sL, "###0.000") + "kN")
            Mytxt.InsertLineString("") '换行
        Next

        Input(nFileNum, sL)
        Mytxt.InsertString("立杆的最大内力为 N")
        WriteDownNote("max")
        Mytxt.InsertString("=" + VB.Format(sL, "###0.000") + "kN")
        Mytxt.InsertLineString("") '换行

        ' k1 and k2 sit at this point in the file even though they are printed only in the
        ' calculation-length lines further down, so the reads must stay here.
        Input(nFileNum, sK1)
        Input(nFileNum, sK2)
        Mytxt.InsertString("不考虑风荷载时,立杆的稳定性计算公式为：")
        Mytxt.InsertLineString("") '换行
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL2.BMP", 100, 100, True)
        SetDefault(False)


        Mytxt.InsertString("考虑风荷载时,立杆的稳定性计算公式为：")
        Mytxt.InsertLineString("") '换行
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL1.BMP", 100, 100, True)
        SetDefault(False)

        Input(nFileNum, sL)
        WriteZWL_U_D("其中 N —— 立杆的轴心压力最大值，取" + VB.Format(sL, "###0.000") + "kN；", True)
        Input(nFileNum, sL)
        Mytxt.InsertString("")
        PowerBmp.InsertLaDing(strPath, 5) ' 插入拉丁字母
        WriteZWL_U_D(" —— 轴心受压立杆的稳定系数,由长细比 l&0&/i 查表得到；", True)
        ' i is shown in cm, while A and W below are in cm² and cm³. The stress lines later rescale
        ' these to mm-based units.
        Input(nFileNum, sL)
        WriteZWL_U_D("i —— 计算立杆的截面回转半径，取" + VB.Format(sL, "###0.000") + "cm；", True)
        Mytxt.InsertLineString("") '换行
        Input(nFileNum, sL)
        WriteZWL_U_D("A —— 立杆净截面面积，取" + VB.Format(sL, "###0.000") + "cm#2#；", True)
        Input(nFileNum, sL)
        WriteZWL_U_D("W —— 立杆净截面抵抗矩，取" + VB.Format(sL, "###0.000") + "cm#3#；", True)
        Input(nFileNum, sL)
        WriteZWL_U_D("M&W& —— 计算立杆段由风荷载设计值产生的弯矩，取" + VB.Format(sL, "###0.000") + "kN.m；", True)
        Input(nFileNum, sL)
        WriteZWL_U_D("[f] —— 钢管立杆抗压强度设计值，[f] = " + VB.Format(sL, "###0.00") + "N/mm#2#；", True)
        Input(nFileNum, sL)
        WriteZWL_U_D("a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " + VB.Format(sL, "###0.00") + "m；", True)
        ' Three reads feed the calculation-length line: the result first, then h in sV and a in
        ' sW0. They are printed as k1 × k2 × (h + 2 × a).
        Input(nFileNum, sL)
        Input(nFileNum, sV)
        Input(nFileNum, sW0)
        WriteZWL_U_D("l&0& —— 计算长度，l&0&=k&1&*k&2&(h+2a)", True)
        WriteZWL_U_D("k&1& —— 计算长度附加系数，由规范表3.4.3-1可得，k&1&=" + VB.Format(sK1, "###0.000"), True)
        WriteZWL_U_D("k&2& —— 单根立杆计算长度附加系数，查规范表3.4.3-2并做双向线性插值可得，k&2&=" + VB.Format(sK2, "###0.000"), True)
        WriteZWL_U_D("      所以计算长度l&0& =" + VB.Format(sK1, "###0.000") + "×" + VB.Format(sK2, "###0.000") + "×(" + VB.Format(sV, "###0.000") + "+2×" + VB.Format(sW0, "###0.000") + ")=" + VB.Format(sL, "###0.000") + "m；", True)
        Input(nFileNum, sL)
        ' The values for the check without wind arrive in this order: result, axial force in kN,
        ' stability coefficient, and area in cm².
        Input(nFileNum, sV)
        Input(nFileNum, sW0)
        Input(nFileNum, siw)

        ' The heading and the stress expression are written in red, and SetDefault after the
        ' verdict restores normal styling before the next block.
        SetRed_Color() '加红显示
        Mytxt.InsertString("不考虑风荷载的计算立杆稳定性结果：", True)
        Mytxt.InsertLineString("") '换行
        WriteSpace(16)
        PowerBmp.InsertLaDing(strPath, 6) ' 插入拉丁字母
        ' Red is set again after the symbol insertion so that the stress expression which follows
        ' is also highlighted.
        SetRed_Color() '加红显示
        ' Units are scaled only for display: kN × 1000 gives N and cm² × 100 gives mm². The format
        ' "###0" drops decimals, so 12.3456 kN prints as 12346 and 4.24 cm² as 424, and the shown
        ' operands may not reproduce sL exactly.
        Mytxt.InsertString("=" + VB.Format(sV * 1000, "###0"))
        Mytxt.InsertString("/(" + VB.Format(sW0, "###0.000"))
        Mytxt.InsertString("×" + VB.Format(siw * 100, "###0"))
        Mytxt.InsertString(")=" + VB.Format(sL, "###0.000") + "N/mm")
        WriteUpNote("2")
        Mytxt.InsertString("，")
        ' Only a stored flag of 1 selects the pass message and any other value prints the fail
        ' message. The verdict therefore comes from the file, not from comparing sL with [f] here.
        Input(nFileNum, IsYes)
        If IsYes = 1 Then
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, True)
        Else
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求!")
        End If
        Mytxt.InsertLineString("") '换行
        SetDefault() '恢复
        ' Six values feed the check with wind: result, axial force, stability coefficient, area,
        ' wind moment in kN.m, and section modulus in cm³.
        Input(nFileNum, sL)
        Input(nFileNum, sV)
        Input(nFileNum, sW0)
        Input(nFileNum, siw)
        Input(nFileNum, sUW)
        Input(nFileNum, sUS)

        SetRed_Color() '加红显示'每次显示后清除

        Mytxt.InsertString("考虑风荷载的计算立杆稳定性结果：", True)
        Mytxt.InsertLineString("") '换行
        WriteSpace(16)
        PowerBmp.InsertLaDing(strPath, 6) ' 插入拉丁字母
        SetRed_Color() '加红显示'每次显示后清除
        Mytxt.InsertString("=" + VB.Format(sV * 1000, "###0"))
        Mytxt.InsertString("/(" + VB.Format(sW0, "###0.000"))
        Mytxt.InsertString("×" + VB.Format(siw * 100, "###0"))
        ' The wind moment is scaled from kN.m to N.mm by 1000 × 1000 and the modulus from cm³ to
        ' mm³ by 1000. For example, 0.12 kN.m prints as 120000 and 4.49 cm³ as 4490.
        Mytxt.InsertString(")+0.9×" + VB.Format(sUW * 1000 * 1000, "###0"))
        Mytxt.InsertString("/" + VB.Format(sUS * 1000, "###0"))
        Mytxt.InsertString("=" + VB.Format(sL, "###0.000") + "N/mm")
        WriteUpNote("2")
        Mytxt.InsertString("，")
        Input(nFileNum, IsYes)
        ' The same flag rule applies: 1 passes and anything else fails.
        If IsYes = 1 Then
            WriteW("考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, True)
        Else
            WriteW("考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求!")
        End If
        Mytxt.InsertLineString("") '换行

        SetDefault() '恢复

        ' This clears only the local reference. The control stays with frmTestMyControl and keeps
        ' the text written above.
        Mytxt = Nothing
    End Sub
End Class
