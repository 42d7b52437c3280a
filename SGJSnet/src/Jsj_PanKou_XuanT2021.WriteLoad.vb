' Reads a fixed sequence of load-calculation values from an open sequential file and writes them
' into the shared rich-text report as formulas with their numbers. The report covers four
' dead-load components and their total, then the live load, then an optional wind-pressure
' section. Next come the axial design force with and without wind, and an optional wind-moment
' section. The file order must match the Input calls exactly, because two flags (GW) read from the
' file decide whether whole groups of values are read at all. Only NGk and NQk are kept on the
' instance; everything else goes straight into the report text.
Partial Public Class Jsj_PanKou_XuanT2021
    Inherits ClsBK

    ''' <summary>
    ''' nFileNum must be a file already opened for sequential input. strPath is used as a folder
    ''' prefix for the wind formula image, so it needs a trailing separator, e.g. "C:\App\" gives
    ''' "C:\App\BMP\CAL_WIND_JSJ.BMP".
    ''' </summary>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)

        ' These are generic holders reused in every section, so at any step their names do not
        ' describe what they hold; follow the Input order instead.
        Dim Tmp_WindK1 As Single, L_t1 As Single, L_t2 As Single, G_Gk1 As Single, G_Jj1 As Single ' 读入的计算参数及结果
        Dim Gjj2 As Integer, Len_Lg2 As Integer
        Dim GW As Integer ' 通过GW 判断风变量赋值
        Dim strHead As String = ""
        ' The header record is read first so that every later Input call starts at the first load
        ' value.
        Input(nFileNum, strHead)
        Dim MyRech As MyRechTxt2

        Dim bErr As Boolean = 0 And strHead <> "LOAD:"
        If bErr Then MsgBox("荷载计算结果参数传输出错！") : Exit Sub

        ' All output is appended to the form's shared rich-text control; nothing is built locally
        ' and returned.
        MyRech = frmTestMyControl.MyRechTxt1
        MyRech.InsertLineString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", False)

        ' **********************************  作用于脚手架上的荷载的计算  ************************************
        ' Gjj1 每米立杆承受的结构自重标准值(kN/m)
        Input(nFileNum, Tmp_WindK1)
        Input(nFileNum, L_t1)
        Input(nFileNum, L_t2)
        Input(nFileNum, G_Gk1)
        Input(nFileNum, G_Jj1)

        ' The same value is shown with four decimals in the sentence and three in the equation
        ' below it.
        MyRech.InsertString("(1)每米立杆承受的结构自重标准值(kN/m)；本例为" & Format(Tmp_WindK1, "###0.0000"), False)
        MyRech.InsertLineString("", False)
        WriteSpace(12)
        MyRech.InsertString("N", False)
        WriteDownNote("G1", False)
        MyRech.InsertString(" = " & Format(Tmp_WindK1, "###0.000") & "×", False)
        MyRech.InsertString(Format(L_t1, "###0.000"), False)
        ' The second product is printed only when L_t2 exceeds 0.01, so a zero there gives a
        ' one-term line such as "N G1 = 0.120×18.000=2.160kN". The total after "=" is always the
        ' value read from the file, not recomputed here.
        If L_t2 > 0.01 Then
            MyRech.InsertString("+" & Format(L_t2, "###0.000") & "×", False)
            MyRech.InsertString(Format(G_Gk1, "###0.000"), False)
        End If
        MyRech.InsertString("=" & Format(G_Jj1, "###0.000") & "kN", False)
        MyRech.InsertLineString("", False)


        ' Gk1 脚手板的自重标准值(kN/m2)
        Input(nFileNum, Tmp_WindK1)
        Input(nFileNum, Gjj2)

        MyRech.InsertString("(2)脚手板的自重标准值(kN/m", False)
        WriteUpNote("2", False)
        MyRech.InsertString(")；", False)
        If Gjj2 = 0 Then
            MyRech.InsertString("本例采用冲压钢脚手板，标准值为" & Format(Tmp_WindK1, "###0.00"), False)
        ElseIf Gjj2 = 1 Then
            MyRech.InsertString("本例采用竹串片脚手板，标准值为" & Format(Tmp_WindK1, "###0.00"), False)
        ElseIf Gjj2 = 2 Then
            MyRech.InsertString("本例采用木脚手板，标准值为" & Format(Tmp_WindK1, "###0.00"), False) ' 增加木脚手
        ElseIf Gjj2 = 3 Then
            MyRech.InsertString("本例采用竹笆片脚手板，标准值为" & Format(Tmp_WindK1, "###0.00"), False)
        End If

        MyRech.InsertLineString("", False)

        ' Five more values follow for the second formula, printed as a×n×b×(c+d)/2. Len_Lg2 is an
        ' integer count, hence the "###0" format.
        Input(nFileNum, Len_Lg2)
        Input(nFileNum, L_t1)
        Input(nFileNum, L_t2)
        Input(nFileNum, G_Gk1)
        Input(nFileNum, G_Jj1)
        WriteSpace(12)
        MyRech.InsertString("N", False)
        WriteDownNote("G2", False)
        MyRech.InsertString(" = " & Format(Tmp_WindK1, "###0.000") & "×", False)
        MyRech.InsertString(Format(Len_Lg2, "###0") & "×", False)
        MyRech.InsertString(Format(L_t1, "###0.000") & "×(", False)
        MyRech.InsertString(Format(L_t2, "###0.000") & "+", False)
        MyRech.InsertString(Format(G_Gk1, "###0.000") & ")/2", False)
        MyRech.InsertString("=" & Format(G_Jj1, "###0.000") & "kN", False)
        MyRech.InsertLineString("", False)


        ' Gk3 栏杆与挡脚手板自重标准值(kN/m)
        ' Nd3 铺设脚手板层数方向的立杆道数
        Input(nFileNum, Tmp_WindK1)
        ' The same 0 to 3 code scheme chooses the railing and toe-board wording. Gjj2 is then
        ' overwritten by the next read.
        Input(nFileNum, Gjj2)
        MyRech.InsertString("(3)栏杆与挡脚手板自重标准值(kN/m)；", False)
        If Gjj2 = 0 Then
            MyRech.InsertString("本例采用栏杆、冲压钢脚手板挡板，标准值为" & Format(Tmp_WindK1, "###0.00"), False)
        ElseIf Gjj2 = 1 Then
            MyRech.InsertString("本例采用栏杆、竹串片脚手板挡板，标准值为" & Format(Tmp_WindK1, "###0.00"), False)
        ElseIf Gjj2 = 2 Then
            MyRech.InsertString("本例采用栏杆、木脚手板挡板，标准值为" & Format(Tmp_WindK1, "###0.00"), False) ' 增加木脚手
        ElseIf Gjj2 = 3 Then
            MyRech.InsertString("本例采用栏杆、竹笆片脚手板挡板，标准值为" & Format(Tmp_WindK1, "###0.00"), False)
        End If
        MyRech.InsertLineString("", False)

        ' Gjj2 now holds an integer multiplier, printed without decimals as the last factor of the
        ' third formula.
        Input(nFileNum, Gjj2)
        Input(nFileNum, L_t1)
        Input(nFileNum, G_Jj1)
        WriteSpace(12)
        MyRech.InsertString("N", False)
        WriteDownNote("G3", False)
        MyRech.InsertString(" = " & Format(Tmp_WindK1, "###0.000") & "×", False)
        MyRech.InsertString(Format(L_t1, "###0.000") & "×", False)
        MyRech.InsertString(Format(Gjj2, "###0") & "", False)
        MyRech.InsertString("=" & Format(G_Jj1, "###0.000") & "kN", False)
        MyRech.InsertLineString("", False)
        ' Gk4 吊挂的安全设施荷载,包括安全网(kN/m2)
        Input(nFileNum, Tmp_WindK1)
        MyRech.InsertString("(4)吊挂的安全设施荷载，包括安全网(kN/m", False)
        WriteUpNote("2", False)
        MyRech.InsertString(")；", False)
        MyRech.InsertString(Format(Tmp_WindK1, "###0.000"), False)
        MyRech.InsertLineString("", False)
        Input(nFileNum, L_t1)
        Input(nFileNum, L_t2)
        Input(nFileNum, G_Jj1)
        WriteSpace(12)
        MyRech.InsertString("N", False)
        WriteDownNote("G4", False)
        MyRech.InsertString(" = " & Format(Tmp_WindK1, "###0.000") & "×", False)
        MyRech.InsertString(Format(L_t1, "###0.000") & "×", False)
        MyRech.InsertString(Format(L_t2, "###0.000"), False)
        MyRech.InsertString("=" & Format(G_Jj1, "###0.000") & "kN", False)
        MyRech.InsertLineString("", False)

        ' NG1+NG2+NG3+NG4 静荷载标准值总和
        Input(nFileNum, G_Jj1)
        MyRech.InsertString("经计算得到，静荷载标准值 N", False)
        WriteDownNote("G", False)
        MyRech.InsertString(" = N", False)
        WriteDownNote("G1", False)
        MyRech.InsertString("+N", False)
        WriteDownNote("G2", False)
        MyRech.InsertString("+N", False)
        WriteDownNote("G3", False)
        MyRech.InsertString("+N", False)
        WriteDownNote("G4", False)
        MyRech.InsertString(" = " & Format(G_Jj1, "###0.000") & "kN。", False)
        MyRech.InsertLineString("", False)
        ' The total dead load is kept on the instance, not just printed.
        NGk = G_Jj1

        ' Qk 活荷载标准值
        ' Lq 施工均布荷载标准值(kN/m2)
        MyRech.InsertString("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", False)
        MyRech.InsertLineString("", False)
        ' Five values are read for the live load, shown as a×n×b×c/2 with the file's result after
        ' "=".
        Input(nFileNum, Tmp_WindK1)
        Input(nFileNum, Len_Lg2)
        Input(nFileNum, L_t1)
        Input(nFileNum, L_t2)
        Input(nFileNum, G_Jj1)
        MyRech.InsertString("经计算得到，活荷载标准值 N", False)
        WriteDownNote("Q", False)
        MyRech.InsertString(" = " & Format(Tmp_WindK1, "###0.000") & "×", False)
        MyRech.InsertString(Format(Len_Lg2, "###0") & "×", False)
        MyRech.InsertString(Format(L_t1, "###0.000") & "×", False)
        MyRech.InsertString(Format(L_t2, "###0.000") & "/2", False)
        MyRech.InsertString("=" & Format(G_Jj1, "###0.000") & "kN", False)
        MyRech.InsertLineString("", False)
        ' The live-load total is kept on the instance alongside NGk.
        NQk = G_Jj1

        ' 计算风荷载标准值
        ' Wk 风荷载标准值 (kN/m2)
        ' W0 基本风压      (kN/m2)
        ' Uz 风荷载高度变化系数
        ' Us 风荷载体型系数

        Input(nFileNum, GW)
        If GW = 1 Then
            MyRech.InsertString("风荷载标准值应按照以下公式计算", False)
            MyRech.InsertLineString("", False)
            WriteSpace(4)
            ' The formula picture is inserted from the BMP subfolder of strPath at 100 by 100.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100.0, 100.0, True, False)
            SetDefault(False)
            Input(nFileNum, Tmp_WindK1)
            MyRech.InsertString("其中  W", False)
            WriteDownNote("0", False)
            MyRech.InsertString(" —— 基本风压(kN/m", False)
            WriteUpNote("2", False)
            MyRech.InsertString(")，    W", False)
            WriteDownNote("0", False)
            MyRech.InsertString(" = " & Format(Tmp_WindK1, "###0.000"), False)
            MyRech.InsertLineString("", False)

            Input(nFileNum, L_t1)
            MyRech.InsertString("      U", False)
            WriteDownNote("z", False)
            MyRech.InsertString(" —— 风荷载高度变化系数，U", False)
            WriteDownNote("z", False)
            MyRech.InsertString(" = " & Format(L_t1, "###0.000"), False)
            MyRech.InsertLineString("", False)

            Input(nFileNum, L_t2)
            MyRech.InsertString("     U", False)
            WriteDownNote("s", False)
            MyRech.InsertString(" —— 风荷载体型系数：    U", False)
            WriteDownNote("s", False)
            MyRech.InsertString(" = " & Format(L_t2, "###0.000"), False)
            MyRech.InsertLineString("", False)

            ' Wk is printed as the file's value, not computed from the three factors shown.
            Input(nFileNum, G_Jj1)
            MyRech.InsertString("经计算得到：W", False)
            WriteDownNote("k", False)
            MyRech.InsertString(" = " & Format(Tmp_WindK1, "###0.000") & "×", False)
            MyRech.InsertString(Format(L_t1, "###0.000") & "×", False)
            MyRech.InsertString(Format(L_t2, "###0.000"), False)
            MyRech.InsertString(" = " & Format(G_Jj1, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            MyRech.InsertString("。", False)
            MyRech.InsertLineString("", False)
        End If

        ' 考虑风荷载的组合
        ' 计算立杆的轴向压力设计值N
        ' N       立杆的轴向压力设计值 (kN)
        ' NG      静荷载标准值产生的轴向力总和 (kN)
        ' NQ      活荷载在计算工作面上产生的轴向力总和，内立杆按一纵距内施工荷载总和的1/2取值，外立杆按一纵距内施工荷载总和的1/2取值(kN)
        ' GW   Wk取值
        Dim NQK_Lun_ As Double
        If GW = 1 Then
            MyRech.InsertString("考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            MyRech.InsertLineString("", False)
            ' Code 0 selects the first formula form and shows a factor of 1, printed "1.0". Any
            ' other code shows "0.9". For example, with gfLiveL_XiShu = 1.4 the live term reads
            ' "0.9×1.40×".
            If nMark_GuiFan = 0 Then '建筑施工扣件式脚手架安全技术规范(JGJ130-2011)
                ' The formula string carries markup that WriteZWL_U_D turns into formatted text.
                WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)
                NQK_Lun_ = 1
            Else
                WriteZWL_U_D("    N = λ&G&N&G& + 0.9×λ&Q&N&Q&", True, False)
                NQK_Lun_ = 0.9
            End If

            ' The wind case reads three values: dead-load sum, live-load sum and resulting N. It
            ' reads them only when GW was 1.
            Input(nFileNum, Tmp_WindK1)
            Input(nFileNum, L_t1)
            Input(nFileNum, G_Jj1)

            MyRech.InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
            ' The load factors come from instance fields and are only printed here.
            MyRech.InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            MyRech.InsertString(Format(Tmp_WindK1, "###0.000") & "+" & Format(NQK_Lun_, "###0.0") & "×" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
            MyRech.InsertString(Format(L_t1, "###0.000") & "=", False)
            MyRech.InsertString(Format(G_Jj1, "###0.000") & "kN", False)
            MyRech.InsertLineString("", False)
        End If

        MyRech.InsertLineString("不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
        WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)

        ' The no-wind design force is always read and printed, whatever GW was. Its three values
        ' therefore sit in the file after the optional wind group.
        Input(nFileNum, Tmp_WindK1)
        Input(nFileNum, L_t1)
        Input(nFileNum, G_Jj1)
        MyRech.InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
        MyRech.InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
        MyRech.InsertString(Format(Tmp_WindK1, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
        MyRech.InsertString(Format(L_t1, "###0.000") & "=", False)
        MyRech.InsertString(Format(G_Jj1, "###0.000") & "kN", False)
        MyRech.InsertLineString("", False)

        ' Mw     计算立杆段由风荷载设计值产生的弯矩 (kN·m)
        ' 用公式（9）计算，或按《建筑施工脚手架安全技术统一标准》GB51210-2016表4.2.2
        Input(nFileNum, GW)
        If GW = 1 Then
            ' nMark_GuiFan picks the moment formula; both branches read six values so the file
            ' layout is the same either way.
            If nMark_GuiFan = 0 Then


                MyRech.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                MyRech.InsertLineString("计算公式", False)
                MyRech.InsertString("    M", False)
                WriteDownNote("W", False)
                MyRech.InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & "×0.6×0.05ξW", False)
                WriteDownNote("k", False)
                MyRech.InsertString("l", False)
                WriteDownNote("a", False)
                MyRech.InsertString("H", False)
                WriteDownNote("c", False)
                WriteUpNote("2", False)
                MyRech.InsertLineString("", False)
                MyRech.InsertString("其中  W", False)
                WriteDownNote("k", False)
                MyRech.InsertString(" ——  风荷载标准值(kN/m", False)
                WriteUpNote("2", False)
                MyRech.InsertString(")；", False)
                MyRech.InsertLineString("", False)
                MyRech.InsertString("      l", False)
                WriteDownNote("a", False)
                MyRech.InsertString(" —— 立杆的纵距 (m)；", False)
                MyRech.InsertLineString("", False)
                MyRech.InsertString("      ξ —— 弯矩折减系数；", False)
                MyRech.InsertLineString("", False)
                MyRech.InsertString("      Hc —— 连墙件间竖向垂直距离 (m)。", False)
                MyRech.InsertLineString("", False)
                ' The first value read is the resulting moment, printed last.
                Input(nFileNum, G_Jj1)
                Input(nFileNum, Tmp_WindK1)
                Input(nFileNum, L_t1)
                ' G_Gk1 is read here and again two reads later. Only the later value survives, and
                ' that one is printed as the reduction factor ξ.
                Input(nFileNum, G_Gk1)
                Input(nFileNum, L_t2)
                Input(nFileNum, G_Gk1)
                MyRech.InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                MyRech.InsertString("    M", False)
                WriteDownNote("w", False)
                ' The printed order is load factor × 0.6 × 0.05 × ξ × Wk × la. L_t2 follows twice
                ' to show Hc squared.
                MyRech.InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×0.05×" & Format(G_Gk1, "###0.00") & "×" & Format(Tmp_WindK1, "###0.000") & "×", False)
                MyRech.InsertString(Format(L_t1, "###0.000") & "×", False)
                MyRech.InsertString(Format(L_t2, "###0.000") & "×", False)
                MyRech.InsertString(Format(L_t2, "###0.000") & "=", False)
                MyRech.InsertString(Format(G_Jj1, "###0.000") & "kN.m", False)
                MyRech.InsertLineString("", False)
            Else
                MyRech.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                MyRech.InsertLineString("计算公式", False)
                ' The formula line formats the load factor with one decimal; the numeric line
                ' below uses two.
                WriteZWL_U_D("    M&W& = 0.9×" & Format(gfLiveL_XiShu, "###0.0") & "W&k&l&a&h#2#/10", True, False)
                MyRech.InsertString("其中  W", False)
                WriteDownNote("k", False)
                MyRech.InsertString(" ——  风荷载标准值(kN/m", False)
                WriteUpNote("2", False)
                MyRech.InsertString(")；", False)
                MyRech.InsertLineString("", False)
                MyRech.InsertString("      l", False)
                WriteDownNote("a", False)
                MyRech.InsertString(" —— 立杆的纵距 (m)；", False)
                MyRech.InsertLineString("", False)
                MyRech.InsertString("      h —— 立杆的步距 (m)。", False)
                MyRech.InsertLineString("", False)
                ' As in the other branch, the moment comes first and is printed after "=".
                Input(nFileNum, G_Jj1)
                Input(nFileNum, Tmp_WindK1)
                Input(nFileNum, L_t1)
                Input(nFileNum, L_t2)
                ' Both of these reads go into G_Gk1, which this branch never prints. They only
                ' move the reader past the fifth and sixth values.
                Input(nFileNum, G_Gk1)
                Input(nFileNum, G_Gk1)
                MyRech.InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                MyRech.InsertString("    M", False)
                WriteDownNote("w", False)
                MyRech.InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(Tmp_WindK1, "###0.000") & "×", False)
                MyRech.InsertString(Format(L_t1, "###0.000") & "×", False)
                MyRech.InsertString(Format(L_t2, "###0.000") & "×", False)
                ' The step L_t2 is printed twice before "/10", showing h squared as in the formula
                ' above.
                MyRech.InsertString(Format(L_t2, "###0.000") & "/10=", False)
                MyRech.InsertString(Format(G_Jj1, "###0.000") & "kN.m", False)
                MyRech.InsertLineString("", False)
            End If
        End If
        ' Only the local reference is cleared; the form's control keeps the text written above.
        MyRech = Nothing
    End Sub

End Class
