' Turns a fixed sequence of precomputed values into a formatted high-formwork pole check in the
' rich text control MyRechTxt1. The values are read with VB Input from the file opened under
' nFileNum. The report covers vertical forces per pole row, wind, installation-deviation and
' safety loads, induced pole loads, combined forces, effective length and two stability results.
' No load is calculated here apart from unit scaling while printing: each result shown is the
' value read from the file, and the operands are read only to display the formula. Every Input
' call moves the shared file position forward, so the count, types and order of reads must match
' what the file's writer produced exactly.
Imports DevExpress.XtraEditors
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.FileIO
Imports TxTextControl
Imports SGJSnet.mdlPublic

Partial Public Class Jsj_SMB_High_BeamGZ
    Inherits ClsBK



    '高支模法计算连续梁(高规)
    Public Sub WriteShangHaiGuiFan_1(ByVal nFileNum As Integer, ByVal nType_SB As Long, ByVal strPath As String)
        '-----------------------------------
        Dim i As Integer
        ' The same variables are reused for each block that follows. fRx usually receives the
        ' block's result, which is read first, and fV, fLx1 to fLx4 receive the operands that are
        ' printed after it.
        Dim fa, fb As Single, fV, fRx As Single
        Dim fLx1, fLx2, fLx3 As Single, fLx4 As Single
        ' nzs_total is the pole-row count read from the file. It sets the length of every later
        ' per-row loop and of the squared-distance sum. With a value of zero or less, those loops
        ' write nothing.
        Dim nzs_total As Integer, nsafe As Integer
        '-----------------------------------
        frmTestMyControl.MyRechTxt1.InsertLineString("")

        '11 选取六排立杆投影面内作为计算的各排立杆，其竖向力为 
        If nType_SB = 1 Then
            ' nType_SB = 1 reads a single set of row forces. Any other value reads two sets of
            ' nzs_total values each, without and then with pipe self-weight, so the file layout
            ' depends on this argument.
            frmTestMyControl.MyRechTxt1.InsertString("选取六排立杆投影面内作为计算的各排立杆，其竖向力为")
            frmTestMyControl.MyRechTxt1.InsertLineString("")
            ' The count is read inside each branch but comes before all row values in both
            ' layouts.
            Input(nFileNum, nzs_total)
            WriteSpace(16)
            For i = 1 To nzs_total
                ' Each row prints as V, the row index passed to WriteDownNote, then the force with
                ' three decimals. For example, 12.3456 is printed as "12.346".
                Input(nFileNum, fV)
                frmTestMyControl.MyRechTxt1.InsertString("V")
                WriteDownNote(Format(i, "#0"))
                frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV, "###0.000") & "kN  ")
            Next i
            frmTestMyControl.MyRechTxt1.InsertLineString("")
        Else
            '11 按照连续梁的计算可以得到投影面内竖向荷载作用下各排立杆的竖向力[不考虑钢管自重]为
            frmTestMyControl.MyRechTxt1.InsertString("按照连续梁的计算可以得到投影面内竖向荷载作用下各排立杆的竖向力[不考虑钢管自重]为")
            frmTestMyControl.MyRechTxt1.InsertLineString("")
            ' The count is read once here and is used for both force lists in this branch.
            Input(nFileNum, nzs_total)
            WriteSpace(16)
            For i = 1 To nzs_total
                Input(nFileNum, fV)
                frmTestMyControl.MyRechTxt1.InsertString("V")
                WriteDownNote(Format(i, "#0"))
                frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV, "###0.000") & "kN  ")
            Next i
            frmTestMyControl.MyRechTxt1.InsertLineString("")
            '11 考虑钢管自重各排立杆的竖向力为
            frmTestMyControl.MyRechTxt1.InsertString("考虑钢管自重各排立杆的竖向力为")
            frmTestMyControl.MyRechTxt1.InsertLineString("") :        WriteSpace(16)
            For i = 1 To nzs_total
                ' The second list has the same length as the first because it reuses nzs_total.
                Input(nFileNum, fV)
                frmTestMyControl.MyRechTxt1.InsertString("V")
                WriteDownNote(Format(i, "#0"))
                frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV, "###0.000") & "kN  ")
            Next i
            frmTestMyControl.MyRechTxt1.InsertLineString("")
        End If

        '22 竖向力总和为
        Input(nFileNum, fV)
        ' The total is taken from the file, not summed from the row values shown above.
        frmTestMyControl.MyRechTxt1.InsertString("竖向力总和为 V=" & Format(fV, "###0.000") & "kN")
        frmTestMyControl.MyRechTxt1.InsertLineString("")


        '22 取各排立杆的最右侧点计算力偶，立杆相对中心的距离均方和为
        frmTestMyControl.MyRechTxt1.InsertString("取各排立杆的最右侧点计算力偶，立杆相对中心的距离均方和为")
        frmTestMyControl.MyRechTxt1.InsertLineString("")
        ' The total of the squared distances comes before the individual distances in the file,
        ' but it is printed last, after the terms.
        Input(nFileNum, fRx)
        WriteSpace(16)
        frmTestMyControl.MyRechTxt1.InsertString("R=")
        For i = 1 To nzs_total
            Input(nFileNum, fV)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fV, "###0.000"))
            WriteUpNote(Format(2, "#0"))
            ' The "+" goes only between terms. For example, with three rows the output is a² + b²
            ' + c², with no trailing sign.
            If i < nzs_total Then
                frmTestMyControl.MyRechTxt1.InsertString("+")
            End If
        Next i
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fRx, "###0.000") & "m")
        WriteUpNote(Format(2, "#0"))
        frmTestMyControl.MyRechTxt1.InsertLineString("")

        '33 由风荷载产生立杆最大内力
        Input(nFileNum, fRx)
        Input(nFileNum, fV)
        Input(nFileNum, fLx1)
        Input(nFileNum, fLx2)
        WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(fV, "###0.000") & "×", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(fLx1, "###0.000") & "×")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fLx2, "###0.000"))
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fRx, "###0.000") & "kN/m")
        WriteUpNote("2")
        frmTestMyControl.MyRechTxt1.InsertLineString("")
        Input(nFileNum, fRx)
        Input(nFileNum, fV)
        Input(nFileNum, fLx1)
        Input(nFileNum, fLx2)
        frmTestMyControl.MyRechTxt1.InsertString("风荷载产生的弯矩 M")
        WriteDownNote("w")
        ' fLiveL_XiShu is not read from the file; it is printed with two decimals. The product
        ' shown is not checked against fRx, which comes straight from the file.
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(fV, "###0.000") & "×")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fLx1, "###0.000") & "×")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fLx2, "###0.000") & "×")
        ' fLx2 is printed twice, so the length appears squared in the printed formula before the
        ' division by 10.
        frmTestMyControl.MyRechTxt1.InsertString(Format(fLx2, "###0.000") & "/10=")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fRx, "###0.000") & "kN.m")
        frmTestMyControl.MyRechTxt1.InsertLineString("")

        Input(nFileNum, fRx)
        Input(nFileNum, fV)
        frmTestMyControl.MyRechTxt1.InsertString("安装偏差荷载，按1%竖向永久荷载计算，F")
        WriteDownNote("c")
        ' The 0.01 factor is literal text only. The result fRx is read from the file, not derived
        ' from fV here.
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV, "###0.000") & "×0.01=")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fRx, "###0.000") & "kN")
        frmTestMyControl.MyRechTxt1.InsertLineString("")

        Input(nFileNum, fRx)
        Input(nFileNum, fV)
        frmTestMyControl.MyRechTxt1.InsertString("安全水平荷载，按2.5%竖向永久荷载计算，S")
        ' As above, 0.025 is only printed; the result is the value read from the file.
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV, "###0.000") & "×0.025=")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fRx, "###0.000") & "kN")
        frmTestMyControl.MyRechTxt1.InsertLineString("")

        Input(nFileNum, fRx)
        Input(nFileNum, fV)
        Input(nFileNum, fLx1)
        Input(nFileNum, fLx2)
        frmTestMyControl.MyRechTxt1.InsertString("风荷载对模板产生的水平力 F")
        WriteDownNote("m1")
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV, "###0.000") & "×")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fLx1, "###0.000") & "×")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fLx2, "###0.000") & "=")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fRx, "###0.000") & "kN")
        frmTestMyControl.MyRechTxt1.InsertLineString("")

        Input(nFileNum, fRx)
        Input(nFileNum, fV)
        Input(nFileNum, fLx1)
        Input(nFileNum, fLx2)
        Input(nFileNum, fLx3)
        frmTestMyControl.MyRechTxt1.InsertString("风荷载对钢管支架产生的水平力 F")
        WriteDownNote("m2")
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV, "###0.000") & "×(")
        ' The 0.048 factor is literal text in both terms of the bracket and is not a value from
        ' the file.
        frmTestMyControl.MyRechTxt1.InsertString(Format(fLx1, "###0.000") & "×0.048+")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fLx1, "###0.000") & "/")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fLx2, "###0.000") & "×")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fLx3, "###0.000") & "×0.048)=")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fRx, "###0.000") & "kN")
        frmTestMyControl.MyRechTxt1.InsertLineString("")

        Input(nFileNum, fRx)
        Input(nFileNum, fV)
        Input(nFileNum, fLx1)
        frmTestMyControl.MyRechTxt1.InsertString("风荷载对支架产生的水平力 F")
        WriteDownNote("m")
        ' Prints the sum of two forces read for this block, as fV + fLx1 = fRx.
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV, "###0.000") & "+")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fLx1, "###0.000") & "=")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fRx, "###0.000") & "kN")
        frmTestMyControl.MyRechTxt1.InsertLineString("")

        Input(nFileNum, fRx)
        Input(nFileNum, fV)
        Input(nFileNum, fLx1)
        frmTestMyControl.MyRechTxt1.InsertString("安装偏差产生水平力的弯矩 M")
        WriteDownNote("c")
        ' Each moment line in this group reads three values and prints them as fV × fLx1 = fRx in
        ' kN.m.
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV, "###0.000") & "×")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fLx1, "###0.000") & "=")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fRx, "###0.000") & "kN.m")
        frmTestMyControl.MyRechTxt1.InsertLineString("")

        Input(nFileNum, fRx)
        Input(nFileNum, fV)
        Input(nFileNum, fLx1)
        frmTestMyControl.MyRechTxt1.InsertString("安全水平荷载产生水平力的弯矩 M")
        WriteDownNote("s")
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV, "###0.000") & "×")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fLx1, "###0.000") & "=")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fRx, "###0.000") & "kN.m")
        frmTestMyControl.MyRechTxt1.InsertLineString("")

        Input(nFileNum, fRx)
        Input(nFileNum, fV)
        Input(nFileNum, fLx1)
        frmTestMyControl.MyRechTxt1.InsertString("风荷载水平力的弯矩 M")
        WriteDownNote("m")
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV, "###0.000") & "×")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fLx1, "###0.000") & "=")
        frmTestMyControl.MyRechTxt1.InsertString(Format(fRx, "###0.000") & "kN.m")
        frmTestMyControl.MyRechTxt1.InsertLineString("")

        frmTestMyControl.MyRechTxt1.InsertString("安装偏差产生水平力对各立杆的诱发荷载分别为")
        frmTestMyControl.MyRechTxt1.InsertLineString("")
        ' Each of the three induced-load loops reads four values per row: the result, then fV,
        ' fLx1 and fLx2. It prints them as fV × fLx1 / fLx2. For example, 1.2, 0.5 and 2.0 give a
        ' printed result line of 0.300 if the file holds that value.
        For i = 1 To nzs_total
            Input(nFileNum, fRx)
            Input(nFileNum, fV)
            Input(nFileNum, fLx1)
            Input(nFileNum, fLx2)

            WriteSpace(16)
            frmTestMyControl.MyRechTxt1.InsertString("P")
            WriteDownNote(Format(i, "#0"))
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV, "###0.000"))
            frmTestMyControl.MyRechTxt1.InsertString("×" & Format(fLx1, "###0.000"))
            frmTestMyControl.MyRechTxt1.InsertString("/" & Format(fLx2, "###0.000"))
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fRx, "###0.000") & "kN")
            frmTestMyControl.MyRechTxt1.InsertLineString("")
        Next i

        frmTestMyControl.MyRechTxt1.InsertString("安全水平荷载产生水平力对各立杆的诱发荷载分别为")
        frmTestMyControl.MyRechTxt1.InsertLineString("")
        ' This loop has the same four-value row layout and must follow the installation-deviation
        ' rows in the file.
        For i = 1 To nzs_total
            Input(nFileNum, fRx)
            Input(nFileNum, fV)
            Input(nFileNum, fLx1)
            Input(nFileNum, fLx2)

            WriteSpace(16)
            frmTestMyControl.MyRechTxt1.InsertString("P")
            WriteDownNote(Format(i, "#0"))
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV, "###0.000"))
            frmTestMyControl.MyRechTxt1.InsertString("×" & Format(fLx1, "###0.000"))
            frmTestMyControl.MyRechTxt1.InsertString("/" & Format(fLx2, "###0.000"))
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fRx, "###0.000") & "kN")
            frmTestMyControl.MyRechTxt1.InsertLineString("")
        Next i
        frmTestMyControl.MyRechTxt1.InsertString("风荷载对各立杆的诱发荷载分别为")
        frmTestMyControl.MyRechTxt1.InsertLineString("")
        ' This loop has the same four-value row layout and must follow the safety-load rows in the
        ' file.
        For i = 1 To nzs_total
            Input(nFileNum, fRx)
            Input(nFileNum, fV)
            Input(nFileNum, fLx1)
            Input(nFileNum, fLx2)

            WriteSpace(16)
            frmTestMyControl.MyRechTxt1.InsertString("P")
            WriteDownNote(Format(i, "#0"))
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV, "###0.000"))
            frmTestMyControl.MyRechTxt1.InsertString("×" & Format(fLx1, "###0.000"))
            frmTestMyControl.MyRechTxt1.InsertString("/" & Format(fLx2, "###0.000"))
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fRx, "###0.000") & "kN")
            frmTestMyControl.MyRechTxt1.InsertLineString("")
        Next i

        '33 风荷载作用下各立杆的内力

        frmTestMyControl.MyRechTxt1.InsertString("将各排立杆的内力与诱发荷载组合,得到各排立杆的最大内力分别为")
        frmTestMyControl.MyRechTxt1.InsertLineString("")
        ' Each row reads five values and prints N = fV + 0.9 × fLiveL_XiShu × (fLx1 + fLx2 + fLx3)
        ' = fRx. The 0.9 factor is literal and the coefficient comes from the field, not the file.
        For i = 1 To nzs_total
            Input(nFileNum, fRx)
            Input(nFileNum, fV)
            Input(nFileNum, fLx1)
            Input(nFileNum, fLx2)
            Input(nFileNum, fLx3)
            WriteSpace(16)
            frmTestMyControl.MyRechTxt1.InsertString("N")
            WriteDownNote(Format(i, "#0"))
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV, "###0.000"))
            frmTestMyControl.MyRechTxt1.InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.00") & "×(" & Format(fLx1, "###0.000"))
            frmTestMyControl.MyRechTxt1.InsertString("+" & Format(fLx2, "###0.000"))
            frmTestMyControl.MyRechTxt1.InsertString("+" & Format(fLx3, "###0.000"))
            frmTestMyControl.MyRechTxt1.InsertString(")=" & Format(fRx, "###0.000") & "kN")
            frmTestMyControl.MyRechTxt1.InsertLineString("")
        Next i

        ' The maximum is read directly and is not picked from the row values printed above.
        Input(nFileNum, fRx)
        frmTestMyControl.MyRechTxt1.InsertString("立杆的最大内力为 N")
        WriteDownNote("max")
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fRx, "###0.000") & "kN")
        frmTestMyControl.MyRechTxt1.InsertLineString("")

        ' fa and fb are read here but are printed only later, in the effective-length lines. The
        ' two formula images are written in between, so the two values must stay in these
        ' variables until then.
        Input(nFileNum, fa)
        Input(nFileNum, fb)
        frmTestMyControl.MyRechTxt1.InsertString("不考虑风荷载时,立杆的稳定性计算公式为：")
        frmTestMyControl.MyRechTxt1.InsertLineString("")
        WriteSpace(16)
        ' strPath is joined directly to "BMP\…", so it must already end with a path separator for
        ' the image file to be found.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100)
        SetDefault()

        '11 考虑风荷载时,立杆的稳定性计算公式为：
        frmTestMyControl.MyRechTxt1.InsertString("考虑风荷载时,立杆的稳定性计算公式为：")
        frmTestMyControl.MyRechTxt1.InsertLineString("")
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL1.BMP", 100, 100)
        ' SetDefault is called after each inserted image, which resets the formatting before the
        ' next text.
        SetDefault()
        '
        Input(nFileNum, fRx)
        ' From here on, each symbol line reads its own value, in the order the lines are printed.
        WriteZWL_U_D("其中 N —— 立杆的轴心压力最大值，取" & Format(fRx, "###0.000") & "kN；", True)

        Input(nFileNum, fRx)
        frmTestMyControl.MyRechTxt1.InsertString("") : PowerBmp.InsertLaDing(strPath, 5)
        WriteZWL_U_D(" —— 轴心受压立杆的稳定系数,由长细比 l&0&/i 查表得到；", True)
        Input(nFileNum, fRx)
        WriteZWL_U_D("i —— 计算立杆的截面回转半径，取" & Format(fRx, "###0.000") & "cm；", True)
        frmTestMyControl.MyRechTxt1.InsertLineString("")

        Input(nFileNum, fRx)
        WriteZWL_U_D("A —— 立杆净截面面积，取" & Format(fRx, "###0.000") & "cm#2#；", True)

        Input(nFileNum, fRx)
        WriteZWL_U_D("W —— 立杆净截面抵抗矩，取" & Format(fRx, "###0.000") & "cm#3#；", True)

        Input(nFileNum, fRx)
        WriteZWL_U_D("M&W& —— 计算立杆段由风荷载设计值产生的弯矩，取" & Format(fRx, "###0.000") & "kN.m；", True)

        Input(nFileNum, fRx)
        ' [f] is printed with two decimals, unlike most other values, which use three.
        WriteZWL_U_D("[f] —— 钢管立杆抗压强度设计值，[f]" & " = " & Format(fRx, "###0.00") & "N/mm#2#；", True)

        Input(nFileNum, fRx)
        WriteZWL_U_D("a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a" & " = " & Format(fRx, "###0.00") & "m；", True)

        ' The order is fRx, fV, fLx1: the effective length, then the two lengths used in its
        ' formula.
        Input(nFileNum, fRx)
        Input(nFileNum, fV)
        Input(nFileNum, fLx1)
        WriteZWL_U_D("l&0& —— 计算长度，l&0&=k&1&*k&2&(h+2a)", True)

        WriteZWL_U_D("k&1& —— 计算长度附加系数，由规范表3.4.3-1可得，k&1&=" & Format(fa, "###0.000"), True)
        WriteZWL_U_D("k&2& —— 单根立杆计算长度附加系数，查规范表3.4.3-2并做双向线性插值可得，k&2&=" & Format(fb, "###0.000"), True)
        ' Example: with fa = 1.185, fb = 1.007, fV = 1.5 and fLx1 = 0.2, the line shows
        ' 1.185×1.007×(1.500+2×0.200). The value after "=" is whatever fRx holds from the file.
        WriteZWL_U_D("      所以计算长度l&0& =" & Format(fa, "###0.000") & "×" & Format(fb, "###0.000") & "×(" & Format(fV, "###0.000") & "+2×" & Format(fLx1, "###0.000") & ")=" & Format(fRx, "###0.000") & "m；", True)

        ' Four values are read here: the stress result, then the force, the coefficient and the
        ' area that make up the printed fraction.
        Input(nFileNum, fRx)
        Input(nFileNum, fV)
        Input(nFileNum, fLx1)
        Input(nFileNum, fLx2)

        ' The red section starts here and ends at SetDefault after the pass or fail line.
        SetRed_Color()
        '不考虑风荷载的计算立杆稳定性结果：
        frmTestMyControl.MyRechTxt1.InsertString("不考虑风荷载的计算立杆稳定性结果：", True)
        frmTestMyControl.MyRechTxt1.InsertLineString("")
        WriteSpace(16)
        PowerBmp.InsertLaDing(strPath, 6)
        SetRed_Color()
        ' The force is multiplied by 1000 and the area by 100, with no decimals, e.g. 15.2 becomes
        ' 15200 and 4.89 becomes 489. Only the printed figures are scaled; fRx is shown unchanged.
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV * 1000, "###0"))
        frmTestMyControl.MyRechTxt1.InsertString("/(" & Format(fLx1, "###0.000"))
        frmTestMyControl.MyRechTxt1.InsertString("×" & Format(fLx2 * 100, "###0"))
        frmTestMyControl.MyRechTxt1.InsertString(")=" & Format(fRx, "###0.000") & "N/mm")
        WriteUpNote("2")
        frmTestMyControl.MyRechTxt1.InsertString("，")

        ' nsafe equal to 1 prints the pass text. Any other value prints the failure text and
        ' passes False to WriteW.
        Input(nFileNum, nsafe)
        If nsafe = 1 Then
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, True)
        Else
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求!", False, True, True)
        End If
        frmTestMyControl.MyRechTxt1.InsertLineString("")
        SetDefault()

        '11 考虑风荷载时,立杆的稳定性计算
        ' N + M
        '    =  ------- + ----------- = [ f ]
        '       Φ.A.W        W 
        Input(nFileNum, fRx)
        Input(nFileNum, fV)
        Input(nFileNum, fLx1)
        Input(nFileNum, fLx2)
        Input(nFileNum, fLx3)
        Input(nFileNum, fLx4)
        SetRed_Color()
        '考虑风荷载的计算立杆稳定性结果：
        frmTestMyControl.MyRechTxt1.InsertString("考虑风荷载的计算立杆稳定性结果：", True)
        frmTestMyControl.MyRechTxt1.InsertLineString("")
        WriteSpace(16)
        PowerBmp.InsertLaDing(strPath, 6)
        SetRed_Color()
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fV * 1000, "###0"))
        frmTestMyControl.MyRechTxt1.InsertString("/(" & Format(fLx1, "###0.000"))
        frmTestMyControl.MyRechTxt1.InsertString("×" & Format(fLx2 * 100, "###0"))
        ' The moment is scaled by one million and the modulus by 1000 for printing. For example,
        ' 0.05 becomes 50000 and 5.08 becomes 5080. The 0.9 factor is literal text.
        frmTestMyControl.MyRechTxt1.InsertString(")+0.9×" & Format(fLx3 * 1000 * 1000, "###0"))
        frmTestMyControl.MyRechTxt1.InsertString("/" & Format(fLx4 * 1000, "###0"))
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fRx, "###0.000") & "N/mm")
        WriteUpNote("2")
        frmTestMyControl.MyRechTxt1.InsertString("，")

        ' This is the last read of the method, so the file position after the call lies just past
        ' this flag.
        Input(nFileNum, nsafe)
        If nsafe = 1 Then
            WriteW("考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, True)
        Else
            WriteW("考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求!", False, True, True)
        End If
        frmTestMyControl.MyRechTxt1.InsertLineString("")
        ' Resets the formatting so that text written after this method does not keep the red
        ' color.
        SetDefault()
    End Sub

End Class
