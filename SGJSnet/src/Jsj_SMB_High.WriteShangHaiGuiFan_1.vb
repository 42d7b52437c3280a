' Turns a sequential data file of scaffold-pole load results into a formatted calculation report
' in the rich text control frmTestMyControl.MyRechTxt1. WriteShangHaiGuiFan_1 reads each number
' with Input in a fixed order and prints it inside a worded formula, using subscripts,
' superscripts, inserted bitmaps and red result lines. The file's layout and this read order must
' match exactly, because every Input just takes the next value and nothing checks it. A row count
' read near the start sets the length of every later per-row loop, and the k1/k2 factors are read
' well before they are printed.
Imports System.Math

Partial Public Class Jsj_SMB_High
    Inherits ClsBK

    ''' <summary>
    ''' nFileNum must be a file already opened for sequential input and positioned at this section's
    ''' first value. strPath is prefixed to "BMP\..." and passed to InsertLaDing, so it must end
    ''' with a path separator.
    ''' </summary>
    Public Sub WriteShangHaiGuiFan_1(ByVal nFileNum As Integer, ByVal nType_SB As Long, ByVal strPath As String)
        ' fMax_Wd and the fMax/fTemp scratch variables are reused for unrelated quantities in each
        ' block. Within a block, fMax_Wd usually holds the result, which the file stores before
        ' its operands.
        Dim fK1 As Single, fK2 As Single, i As Integer, fTemp As Single, nNum As Integer, nCount As Integer, fMax1 As Single, fMax2 As Single, fMax3 As Single, fMax4 As Single, fMax_Wd As Single
        ' Every .InsertString / .InsertLineString call inside this block writes into the same rich
        ' text control, so the report grows strictly in code order.
        With frmTestMyControl.MyRechTxt1
            '选取六排立杆投影面内作为计算的各排立杆，其竖向力为                   kN
            .InsertLineString("", False)
            ' nType_SB = 1 reads one list of per-row vertical forces. Any other value reads two
            ' lists of the same length: first without, then with the steel tubes' self-weight.
            If nType_SB = 1 Then
                ' The False passed to each InsertString call is kept the same for all plain body
                ' text here; only the red result headings pass True.
                .InsertString("选取六排立杆投影面内作为计算的各排立杆，其竖向力为", False)
                .InsertLineString("", False)
                ' nCount is read once here and then bounds every later per-row loop (squared
                ' distances, three induced-load lists, combined forces). With nCount = 0 all those
                ' loops are skipped, but the fixed reads after them still run.
                Input(nFileNum, nCount) : WriteSpace(16, False)
                For i = 1 To nCount
                    ' Prints one force per row as V with the row number as a subscript. For
                    ' example, row 2 holding 12.3456 becomes "V2=12.346kN" with two trailing
                    ' spaces, so all rows stay on one indented line.
                    Input(nFileNum, fTemp) : .InsertString("V", False) : WriteDownNote(Format(i, "#0"), False) : .InsertString("=" & Format(fTemp, "###0.000") & "kN  ", False)
                Next : .InsertLineString("", False)
            Else
                '按照连续梁的计算可以得到投影面内竖向荷载作用下各排立杆的竖向力[不考虑钢管自重]为
                .InsertString("按照连续梁的计算可以得到投影面内竖向荷载作用下各排立杆的竖向力[不考虑钢管自重]为", False)
                ' The line break ends the heading before the indented value line below.
                .InsertLineString("", False)
                ' The count comes before the first list only; the second list in this branch
                ' reuses it.
                Input(nFileNum, nCount) : WriteSpace(16, False)
                ' Reads the nCount forces without tube self-weight.
                For i = 1 To nCount
                    ' Same V-subscript layout as the single-list branch, keeping both report
                    ' variants alike.
                    Input(nFileNum, fTemp) : .InsertString("V", False) : WriteDownNote(Format(i, "#0"), False) : .InsertString("=" & Format(fTemp, "###0.000") & "kN  ", False)
                Next : .InsertLineString("", False)
                '考虑钢管自重各排立杆的竖向力为
                .InsertString("考虑钢管自重各排立杆的竖向力为", False)
                ' Starts the second, self-weight-inclusive list on its own line.
                .InsertLineString("", False)
                ' Indents the second list the same 16 units as the first.
                WriteSpace(16, False)
                ' The file must hold a second block of exactly nCount values here, with no count
                ' before it.
                For i = 1 To nCount
                    ' These values overwrite fTemp one by one; only the printed text keeps them.
                    Input(nFileNum, fTemp) : .InsertString("V", False) : WriteDownNote(Format(i, "#0"), False) : .InsertString("=" & Format(fTemp, "###0.000") & "kN  ", False)
                Next : .InsertLineString("", False)
            End If
            '竖向力总和为 V=  **.***  kN
            Input(nFileNum, fTemp) : .InsertString("竖向力总和为 V=" & Format(fTemp, "###0.000") & "kN", False) : .InsertLineString("", False)
            '取各排立杆的最右侧点计算力偶，立杆相对中心的距离均方和为
            .InsertString("取各排立杆的最右侧点计算力偶，立杆相对中心的距离均方和为", False) : .InsertLineString("", False)
            ' The total R is read before its terms but printed after them, so the file stores the
            ' sum first.
            Input(nFileNum, fMax_Wd) : WriteSpace(16, False) : .InsertString("R=", False)
            ' Builds the sum of squares as one expression line.
            For i = 1 To nCount
                ' Each term gets a superscript 2, and a "+" is added only between terms. For
                ' example, nCount = 3 with 1.2, 0.4 and 0.4 prints "R=1.200²+0.400²+0.400²=total
                ' m²".
                Input(nFileNum, fTemp) : .InsertString(Format(fTemp, "###0.000"), False) : WriteUpNote(Format(2, "#0"), False) : If i < nCount Then .InsertString("+", False)
            Next : .InsertString("=" & Format(fMax_Wd, "###0.000") & "m", False) : WriteUpNote(Format(2, "#0"), False) : .InsertLineString("", False)
            'Wk=u0*uz*us*w0= ** .*** ×*** .*** ×*** .*** =*** .*** kN/m#2#
            Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : Input(nFileNum, fMax1) : Input(nFileNum, fMax2) : WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(fTemp, "###0.000") & "×", False, False) : .InsertString(Format(fMax1, "###0.000") & "×", False) : .InsertString(Format(fMax2, "###0.000"), False) : .InsertString("=" & Format(fMax_Wd, "###0.000") & "kN/m", False) : WriteUpNote("2", False) : .InsertLineString("", False)
            '风荷载产生的弯矩 Mw= **.*× .*** ×*** .*** ×*** .*** ×*** .*** /10= **   .*** kN.m
            Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : Input(nFileNum, fMax1) : Input(nFileNum, fMax2) : .InsertString("风荷载产生的弯矩 M", False) : WriteDownNote("w", False) : .InsertString("=" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(fTemp, "###0.000") & "×", False) : .InsertString(Format(fMax1, "###0.000") & "×", False) : .InsertString(Format(fMax2, "###0.000") & "×", False) : .InsertString(Format(fMax2, "###0.000") & "/10=", False) : .InsertString(Format(fMax_Wd, "###0.000") & "kN.m", False) : .InsertLineString("", False)
            '安装偏差荷载，按1%竖向永久荷载计算，Fc= **.*** × 0.01= ** .*** kN
            Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : .InsertString("安装偏差荷载，按1%竖向永久荷载计算，F", False) : WriteDownNote("c", False) : .InsertString("=" & Format(fTemp, "###0.000") & "×0.01=", False) : .InsertString(Format(fMax_Wd, "###0.000") & "kN", False) : .InsertLineString("", False)
            '安全水平荷载，按2.5%竖向永久荷载计算，S= **.*** × 0.025= ** .*** kN
            Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : .InsertString("安全水平荷载，按2.5%竖向永久荷载计算，S", False) : .InsertString("=" & Format(fTemp, "###0.000") & "×0.025=", False) : .InsertString(Format(fMax_Wd, "###0.000") & "kN", False) : .InsertLineString("", False)
            '风荷载对模板产生的水平力 Fm1= **.*** × .*** ×*** .*** ×*** .*** = ** .*** kN
            Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : Input(nFileNum, fMax1) : Input(nFileNum, fMax2) : .InsertString("风荷载对模板产生的水平力 F", False) : WriteDownNote("m1", False) : .InsertString("=" & Format(fTemp, "###0.000") & "×", False) : .InsertString(Format(fMax1, "###0.000") & "×", False) : .InsertString(Format(fMax2, "###0.000") & "=", False) : .InsertString(Format(fMax_Wd, "###0.000") & "kN", False) : .InsertLineString("", False)
            '风荷载对钢管支架产生的水平力  Fm2= **.*× (** .*** × 0.048+ **.*** /  **.*** ×  **.*** × 0.048)= ** .*** kN
            Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : Input(nFileNum, fMax1) : Input(nFileNum, fMax2) : Input(nFileNum, fMax3) : .InsertString("风荷载对钢管支架产生的水平力 F", False) : WriteDownNote("m2", False) : .InsertString("=" & Format(fTemp, "###0.000") & "×(", False) : .InsertString(Format(fMax1, "###0.000") & "×0.048+", False) : .InsertString(Format(fMax1, "###0.000") & "/", False) : .InsertString(Format(fMax2, "###0.000") & "×", False) : .InsertString(Format(fMax3, "###0.000") & "×0.048)=", False) : .InsertString(Format(fMax_Wd, "###0.000") & "kN", False) : .InsertLineString("", False)
            '风荷载对支架产生的水平力  Fm=  **.*** + **.*** =  ** .*** kN
            Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : Input(nFileNum, fMax1) : .InsertString("风荷载对支架产生的水平力 F", False) : WriteDownNote("m", False) : .InsertString("=" & Format(fTemp, "###0.000") & "+", False) : .InsertString(Format(fMax1, "###0.000") & "=", False) : .InsertString(Format(fMax_Wd, "###0.000") & "kN", False) : .InsertLineString("", False)
            '安装偏差产生水平力的弯矩 Mc= **.*** × **.*** =   ** .*** kN.m
            Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : Input(nFileNum, fMax1) : .InsertString("安装偏差产生水平力的弯矩 M", False) : WriteDownNote("c", False) : .InsertString("=" & Format(fTemp, "###0.000") & "×", False) : .InsertString(Format(fMax1, "###0.000") & "=", False) : .InsertString(Format(fMax_Wd, "###0.000") & "kN.m", False) : .InsertLineString("", False)
            '安全水平荷载产生水平力的弯矩 Ms= **.*** × **.*** =  ** .*** kN.m
            Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : Input(nFileNum, fMax1) : .InsertString("安全水平荷载产生水平力的弯矩 M", False) : WriteDownNote("s", False) : .InsertString("=" & Format(fTemp, "###0.000") & "×", False) : .InsertString(Format(fMax1, "###0.000") & "=", False) : .InsertString(Format(fMax_Wd, "###0.000") & "kN.m", False) : .InsertLineString("", False)
            '风荷载水平力的弯矩 Mm= **.*** × **.*** =    ** .*** kN.m
            Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : Input(nFileNum, fMax1) : .InsertString("风荷载水平力的弯矩 M", False) : WriteDownNote("m", False) : .InsertString("=" & Format(fTemp, "###0.000") & "×", False) : .InsertString(Format(fMax1, "###0.000") & "=", False) : .InsertString(Format(fMax_Wd, "###0.000") & "kN.m", False) : .InsertLineString("", False)
            '安装偏差产生水平力对各立杆的诱发荷载分别为
            .InsertString("安装偏差产生水平力对各立杆的诱发荷载分别为", False) : .InsertLineString("", False)
            ' Lists one induced load per row for the installation-deviation force.
            For i = 1 To nCount
                ' Reads four values per row: result, then three operands, printed as
                ' "Pi=a×b/c=result kN".
                Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : Input(nFileNum, fMax1) : Input(nFileNum, fMax2) : WriteSpace(16, False) : .InsertString("P", False) : WriteDownNote(Format(i, "#0"), False) : .InsertString("=" & Format(fTemp, "###0.000"), False) : .InsertString("×" & Format(fMax1, "###0.000"), False) : .InsertString("/" & Format(fMax2, "###0.000"), False) : .InsertString("=" & Format(fMax_Wd, "###0.000") & "kN", False) : .InsertLineString("", False)
            Next
            '安全水平荷载产生水平力对各立杆的诱发荷载分别为
            .InsertString("安全水平荷载产生水平力对各立杆的诱发荷载分别为", False) : .InsertLineString("", False)
            ' Same per-row layout and read pattern, for the safety horizontal load.
            For i = 1 To nCount
                ' Reads four values per row, result first, like the block above.
                Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : Input(nFileNum, fMax1) : Input(nFileNum, fMax2) : WriteSpace(16, False) : .InsertString("P", False) : WriteDownNote(Format(i, "#0"), False) : .InsertString("=" & Format(fTemp, "###0.000"), False) : .InsertString("×" & Format(fMax1, "###0.000"), False) : .InsertString("/" & Format(fMax2, "###0.000"), False) : .InsertString("=" & Format(fMax_Wd, "###0.000") & "kN", False) : .InsertLineString("", False)
            Next
            '风荷载对各立杆的诱发荷载分别为
            .InsertString("风荷载对各立杆的诱发荷载分别为", False) : .InsertLineString("", False)
            ' Same per-row layout and read pattern, for the wind force.
            For i = 1 To nCount
                ' Reads four values per row, result first. Together the three loops consume
                ' 12×nCount values.
                Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : Input(nFileNum, fMax1) : Input(nFileNum, fMax2) : WriteSpace(16, False) : .InsertString("P", False) : WriteDownNote(Format(i, "#0"), False) : .InsertString("=" & Format(fTemp, "###0.000"), False) : .InsertString("×" & Format(fMax1, "###0.000"), False) : .InsertString("/" & Format(fMax2, "###0.000"), False) : .InsertString("=" & Format(fMax_Wd, "###0.000") & "kN", False) : .InsertLineString("", False)
            Next
            '将各排立杆的内力与诱发荷载组合,得到各排立杆的最大内力分别为
            .InsertString("将各排立杆的内力与诱发荷载组合,得到各排立杆的最大内力分别为", False) : .InsertLineString("", False)
            ' Combines each row's own force with the three induced loads listed above.
            For i = 1 To nCount
                ' Reads five values per row (result, base force, three induced loads) and prints
                ' "Ni=base+0.9×coef×(a+b+c)=result". The coefficient fLiveL_XiShu is not read from
                ' the file; it comes from the object's state and must already be set.
                Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : Input(nFileNum, fMax1) : Input(nFileNum, fMax2) : Input(nFileNum, fMax3) : WriteSpace(16, False) : .InsertString("N", False) : WriteDownNote(Format(i, "#0"), False) : .InsertString("=" & Format(fTemp, "###0.000"), False) : .InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.00") & "×(" & Format(fMax1, "###0.000"), False) : .InsertString("+" & Format(fMax2, "###0.000"), False) : .InsertString("+" & Format(fMax3, "###0.000"), False) : .InsertString(")=" & Format(fMax_Wd, "###0.000") & "kN", False) : .InsertLineString("", False)
            Next
            '立杆的最大内力为 Nmax= **.*** kN
            Input(nFileNum, fMax_Wd) : .InsertString("立杆的最大内力为 N", False) : WriteDownNote("max", False) : .InsertString("=" & Format(fMax_Wd, "###0.000") & "kN", False) : .InsertLineString("", False)
            ' k1 and k2 are read here but only printed much later in the effective-length lines.
            ' Their position in the file is therefore right after Nmax.
            Input(nFileNum, fK1) : Input(nFileNum, fK2)
            '不考虑风荷载时,立杆的稳定性计算公式为：
            .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False) : .InsertLineString("", False) : WriteSpace(16, False) : PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False) : SetDefault(False)
            '考虑风荷载时,立杆的稳定性计算公式为：
            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False) : .InsertLineString("", False) : WriteSpace(16, False) : PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL1.BMP", 100, 100, True, False) : SetDefault(False)
            '其中 N —— 立杆的轴心压力最大值，取 ** .*** kN；
            Input(nFileNum, fMax_Wd) : WriteZWL_U_D("其中 N —— 立杆的轴心压力最大值，取" & Format(fMax_Wd, "###0.000") & "kN；", True, False) : Input(nFileNum, fMax_Wd) : .InsertString("", False) : PowerBmp.InsertLaDing(strPath, 5, False)
            ' —— 轴心受压立杆的稳定系数,由长细比 l&0&/i 查表得到；
            WriteZWL_U_D(" —— 轴心受压立杆的稳定系数,由长细比 l&0&/i 查表得到；", True, False)
            'i —— 计算立杆的截面回转半径，取 ** .*** cm；
            Input(nFileNum, fMax_Wd) : WriteZWL_U_D("i —— 计算立杆的截面回转半径，取" & Format(fMax_Wd, "###0.000") & "cm；", True, False) : .InsertLineString("", False)
            'A —— 立杆净截面面积，取 ** .*** cm#2#；
            Input(nFileNum, fMax_Wd) : WriteZWL_U_D("A —— 立杆净截面面积，取" & Format(fMax_Wd, "###0.000") & "cm#2#；", True, False)
            'W —— 立杆净截面抵抗矩，取 ** .*** cm#3#；
            Input(nFileNum, fMax_Wd) : WriteZWL_U_D("W —— 立杆净截面抵抗矩，取" & Format(fMax_Wd, "###0.000") & "cm#3#；", True, False)
            'M&W& —— 计算立杆段由风荷载设计值产生的弯矩，取 ** .*** kN.m；
            Input(nFileNum, fMax_Wd) : WriteZWL_U_D("M&W& —— 计算立杆段由风荷载设计值产生的弯矩，取" & Format(fMax_Wd, "###0.000") & "kN.m；", True, False)
            '[f] —— 钢管立杆抗压强度设计值，[f] = **.*** N/mm#2#；
            Input(nFileNum, fMax_Wd) : WriteZWL_U_D("[f] —— 钢管立杆抗压强度设计值，[f] = " & Format(fMax_Wd, "###0.00") & "N/mm#2#；", True, False)
            'a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = **.*** m；
            Input(nFileNum, fMax_Wd) : WriteZWL_U_D("a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(fMax_Wd, "###0.00") & "m；", True, False)
            'l&0& —— 计算长度，l&0&=k&1&*k&2&(h+2a)
            Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : Input(nFileNum, fMax1) : WriteZWL_U_D("l&0& —— 计算长度，l&0&=k&1&*k&2&(h+2a)", True, False)
            'k&1& —— 计算长度附加系数，由规范表3.4.3-1可得，k&1&=  **.*** 
            WriteZWL_U_D("k&1& —— 计算长度附加系数，由规范表3.4.3-1可得，k&1&=" & Format(fK1, "###0.000"), True, False)
            'k&2& —— 单根立杆计算长度附加系数，查规范表3.4.3-2并做双向线性插值可得，k&2&= **.*** 
            WriteZWL_U_D("k&2& —— 单根立杆计算长度附加系数，查规范表3.4.3-2并做双向线性插值可得，k&2&=" & Format(fK2, "###0.000"), True, False)
            '      所以计算长度l&0& = **.*** × **.*** × (**.*** +2×**.*** )=**.*** m；
            WriteZWL_U_D("      所以计算长度l&0& =" & Format(fK1, "###0.000") & "×" & Format(fK2, "###0.000") & "×(" & Format(fTemp, "###0.000") & "+2×" & Format(fMax1, "###0.000") & ")=" & Format(fMax_Wd, "###0.000") & "m；", True, False)
            'l&0& / i = **.*  查表得稳定系数 φ= **.***  
            Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : Input(nFileNum, fMax1) : Input(nFileNum, fMax2)
            '不考虑风荷载的计算立杆稳定性结果：
            SetRed_Color(False) : .InsertString("不考虑风荷载的计算立杆稳定性结果：", True) : .InsertLineString("", False)
            ' Draws formula picture 6 after indenting, then switches the colour again so the
            ' numbers that follow share the result style.
            WriteSpace(16, False) : PowerBmp.InsertLaDing(strPath, 6, False) : SetRed_Color(False)
            ' Converts units for display: kN × 1000 gives N, and cm² × 100 gives mm². For example,
            ' fTemp = 12.345 prints 12345 and fMax2 = 4.89 prints 489. The expression reads
            ' "=N/(φ×A)=σ N/mm²".
            .InsertString("=" & Format(fTemp * 1000, "###0"), False) : .InsertString("/(" & Format(fMax1, "###0.000"), False) : .InsertString("×" & Format(fMax2 * 100, "###0"), False) : .InsertString(")=" & Format(fMax_Wd, "###0.000") & "N/mm", False) : WriteUpNote("2", False) : .InsertString("，", False)
            ' A flag value of 1 prints the passing sentence; any other value, including 0 or 2,
            ' prints the failing one. The two WriteW calls differ only in their message and second
            ' argument.
            Input(nFileNum, nNum) : If nNum = 1 Then WriteW("不考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, True) Else WriteW("不考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求!", False, True, True)
            ' SetDefault closes the red-styled result block, so later text does not keep its
            ' colour.
            .InsertLineString("", False) : SetDefault(False)
            ' Six values are read at once before the heading prints: σ, N, φ, A, the wind moment
            ' and W.
            Input(nFileNum, fMax_Wd) : Input(nFileNum, fTemp) : Input(nFileNum, fMax1) : Input(nFileNum, fMax2) : Input(nFileNum, fMax3) : Input(nFileNum, fMax4)
            '考虑风荷载的计算立杆稳定性结果：
            SetRed_Color(False) : .InsertString("考虑风荷载的计算立杆稳定性结果：", True) : .InsertLineString("", False)
            ' Uses the same picture 6 as the no-wind result block before the extended expression.
            WriteSpace(16, False) : PowerBmp.InsertLaDing(strPath, 6, False) : SetRed_Color(False)
            ' Adds the wind term with its own conversions: kN·m × 10⁶ gives N·mm, and cm³ × 1000
            ' gives mm³. For example, fMax3 = 0.123 prints 123000 and fMax4 = 5.08 prints 5080,
            ' giving "=N/(φ×A)+0.9×M/W=σ N/mm²".
            .InsertString("=" & Format(fTemp * 1000, "###0"), False) : .InsertString("/(" & Format(fMax1, "###0.000"), False) : .InsertString("×" & Format(fMax2 * 100, "###0"), False) : .InsertString(")+0.9×" & Format(fMax3 * 1000 * 1000, "###0"), False) : .InsertString("/" & Format(fMax4 * 1000, "###0"), False) : .InsertString("=" & Format(fMax_Wd, "###0.000") & "N/mm", False) : WriteUpNote("2", False) : .InsertString("，", False)
            ' The same flag rule applies: only 1 means the check passes.
            Input(nFileNum, nNum) : If nNum = 1 Then WriteW("考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, True) Else WriteW("考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求!", False, True, True)
            ' Last read of the section. After it, the file is positioned at whatever the caller
            ' reads next.
            .InsertLineString("", False) : SetDefault(False)
        End With
    End Sub

End Class
