' Writes the load section of a scaffold calculation report. It reads values one at a time from a
' sequential file that is already open, and inserts formatted Chinese text, subscripts,
' superscripts and one formula image into frmTestMyControl.MyRechTxt1. No load is computed here:
' every result shown after "=" is read from the file. The order, count and type of the Input calls
' therefore define the file layout, and a change to any read shifts every later value. Flags read
' from the file, plus the class fields nMark_GuiFan, gfDeadL_XiShu and gfLiveL_XiShu, decide which
' texts appear and how many more values are read.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.common
Imports FENBEVO.Win32


Partial Public Class Jsj_XuanT : Inherits ClsBK
    ''' <summary>
    ''' The attribute keeps the JIT from inlining or optimizing this method, so it runs as a
    ''' separate, unoptimized frame.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining Or System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' The integer and single locals are reused across sections with different meanings. nFlag,
        ' for example, is in turn a board type, a halving switch, a count and a wind switch, so
        ' each value is valid only until its next Input.
        Dim nFlag As Integer, nGuiFan As Integer, nLive_Num As Integer
        Dim f_name As String, tmp As String, f As String, tmpA As String, tmpB As String, tmpC As String
        Dim f_FullName As String, f_Str_Name As String, f_ext As String
        Dim tmp1 As Single, tmp2 As Single, tmp3 As Single, tmp4 As Single, tmp5 As Single
        Dim MyTem As MyRechTxt2
        Dim ParamLive As Double
        tmp = ""
        ' The first field is read into tmp and never used again. The read only moves the file
        ' position to the first number.
        Input(nFileNum, tmp)

        '----------静荷载------------
        MyTem = frmTestMyControl.MyRechTxt1
        MyTem.InsertString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。", False)
        MyTem.InsertLineString("", False)

        MyTem.InsertString("静荷载标准值包括以下内容：", False)
        MyTem.InsertLineString("", False)

        ' These five values are the weight per metre, its multiplier, an optional second term
        ' pair, and the result N_G1.
        Input(nFileNum, tmp1)
        Input(nFileNum, tmp2)
        Input(nFileNum, tmp3)
        Input(nFileNum, tmp4)
        Input(nFileNum, tmp5)
        ' The same tmp1 is shown with four decimals here and three in the formula below. For
        ' example, 0.1248 prints as "0.1248" and then "0.125".
        MyTem.InsertString("(1)每米立杆承受的结构自重标准值(kN/m)；本例为" & Format(tmp1, "###0.0000"), False)
        MyTem.InsertLineString("", False)

        WriteSpace(4)
        MyTem.InsertString("N", False)
        WriteDownNote("G1", False)
        MyTem.InsertString(" = " & Format(tmp1, "###0.000") & "×", False)
        MyTem.InsertString(Format(tmp2, "###0.000"), False)
        ' The second product is printed only when its first factor exceeds 0.01. With tmp3 = 0 the
        ' line reads "N_G1 = a×b=c kN". tmp4 is still read from the file either way, so the layout
        ' does not change.
        If tmp3 > 0.01 Then
            MyTem.InsertString("+" & Format(tmp3, "###0.000") & "×", False)
            MyTem.InsertString(Format(tmp4, "###0.000"), False)
        End If
        MyTem.InsertString("=" & Format(tmp5, "###0.000") & "kN", False)
        MyTem.InsertLineString("", False)

        Input(nFileNum, tmp1)
        ' Board type code: 0 to 3 select one of four board descriptions. Any other value prints
        ' only the heading, and the unit value tmp1 is not shown on this line.
        Input(nFileNum, nFlag)

        MyTem.InsertString("(2)脚手板的自重标准值(kN/m", False)
        WriteUpNote("2", False)
        MyTem.InsertString(")；", False)

        If nFlag = 0 Then
            MyTem.InsertString("本例采用冲压钢脚手板，标准值为" & Format(tmp1, "###0.00"), False)
        ElseIf nFlag = 1 Then
            MyTem.InsertString("本例采用竹串片脚手板，标准值为" & Format(tmp1, "###0.00"), False)
        ElseIf nFlag = 2 Then
            MyTem.InsertString("本例采用木脚手板，标准值为" & Format(tmp1, "###0.00"), False)
        ElseIf nFlag = 3 Then
            MyTem.InsertString("本例采用竹笆片脚手板，标准值为" & Format(tmp1, "###0.00"), False)
        End If
        MyTem.InsertLineString("", False)

        ' nLive_Num is printed as an integer factor of N_G2. This nFlag decides only whether "/2"
        ' is appended to the bracketed sum.
        Input(nFileNum, nLive_Num)
        Input(nFileNum, tmp2)
        Input(nFileNum, tmp3)
        Input(nFileNum, tmp4)
        Input(nFileNum, nFlag)
        Input(nFileNum, tmp5)
        WriteSpace(4)
        MyTem.InsertString("N", False)
        WriteDownNote("G2", False)
        MyTem.InsertString(" = " & Format(tmp1, "###0.000") & "×", False)
        MyTem.InsertString(Format(nLive_Num, "###0") & "×", False)
        MyTem.InsertString(Format(tmp2, "###0.000") & "×(", False)
        MyTem.InsertString(Format(tmp3, "###0.000") & "+", False)
        MyTem.InsertString(Format(tmp4, "###0.000") & ")", False)
        If nFlag = 1 Then MyTem.InsertString("/2", False)
        MyTem.InsertString("=" & Format(tmp5, "###0.000") & "kN", False)
        MyTem.InsertLineString("", False)

        Input(nFileNum, tmp1)
        ' Same 0 to 3 code as the boards above, here choosing the railing and toe-board
        ' description. Other values print no description.
        Input(nFileNum, nFlag)
        MyTem.InsertString("(3)栏杆与挡脚手板自重标准值(kN/m)；", False)
        If nFlag = 0 Then
            MyTem.InsertString("本例采用栏杆、冲压钢脚手板挡板，标准值为" & Format(tmp1, "###0.00"), False)
        ElseIf nFlag = 1 Then
            MyTem.InsertString("本例采用栏杆、竹串片脚手板挡板，标准值为" & Format(tmp1, "###0.00"), False)
        ElseIf nFlag = 2 Then
            MyTem.InsertString("本例采用栏杆、木脚手板标挡板，准值为" & Format(tmp1, "###0.00"), False)
        ElseIf nFlag = 3 Then
            MyTem.InsertString("本例采用栏杆、竹笆片脚手板挡板，标准值为" & Format(tmp1, "###0.00"), False)
        End If
        MyTem.InsertLineString("", False)

        Input(nFileNum, nFlag)
        Input(nFileNum, tmp2)
        Input(nFileNum, tmp5)
        WriteSpace(4)
        MyTem.InsertString("N", False)
        WriteDownNote("G3", False)
        MyTem.InsertString(" = " & Format(tmp1, "###0.000") & "×", False)
        MyTem.InsertString(Format(tmp2, "###0.000") & "×", False)
        MyTem.InsertString(Format(nFlag, "###0") & "", False)
        MyTem.InsertString("=" & Format(tmp5, "###0.000") & "kN", False)
        MyTem.InsertLineString("", False)

        ' The safety-net load is printed after the heading and then reused as the first factor of
        ' N_G4.
        Input(nFileNum, tmp1)
        MyTem.InsertString("(4)吊挂的安全设施荷载，包括安全网(kN/m", False)
        WriteUpNote("2", False)
        MyTem.InsertString(")；", False)
        MyTem.InsertString(Format(tmp1, "###0.000"), False)
        MyTem.InsertLineString("", False)

        Input(nFileNum, tmp2)
        Input(nFileNum, tmp3)
        Input(nFileNum, tmp5)
        WriteSpace(4)
        MyTem.InsertString("N", False)
        WriteDownNote("G4", False)
        MyTem.InsertString(" = " & Format(tmp1, "###0.000") & "×", False)
        MyTem.InsertString(Format(tmp2, "###0.000") & "×", False)
        MyTem.InsertString(Format(tmp3, "###0.000"), False)
        MyTem.InsertString("=" & Format(tmp5, "###0.000") & "kN", False)
        MyTem.InsertLineString("", False)

        ' The total N_G is read from the file rather than summed from the four values above, so
        ' the printed parts and total only agree if the file was written that way.
        Input(nFileNum, tmp5)

        MyTem.InsertString("经计算得到，静荷载标准值 N", False)
        WriteDownNote("G", False)
        MyTem.InsertString(" = N", False)
        WriteDownNote("G1", False)
        MyTem.InsertString("+N", False)
        WriteDownNote("G2", False)
        MyTem.InsertString("+N", False)
        WriteDownNote("G3", False)
        MyTem.InsertString("+N", False)
        WriteDownNote("G4", False)
        MyTem.InsertString(" = " & Format(tmp5, "###0.000") & "kN。", False)
        MyTem.InsertLineString("", False)

        MyTem.InsertString("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", False)
        MyTem.InsertLineString("", False)

        ' The live-load formula always shows "/2", matching the sentence above that inner and
        ' outer poles each take half of one bay's load.
        Input(nFileNum, tmp1)
        Input(nFileNum, nLive_Num)
        Input(nFileNum, tmp2)
        Input(nFileNum, tmp3)
        Input(nFileNum, tmp5)
        MyTem.InsertString("经计算得到，活荷载标准值 N", False)
        WriteDownNote("Q", False)
        MyTem.InsertString(" = " & Format(tmp1, "###0.000") & "×", False)
        MyTem.InsertString(Format(nLive_Num, "###0") & "×", False)
        MyTem.InsertString(Format(tmp2, "###0.000") & "×", False)
        MyTem.InsertString(Format(tmp3, "###0.000") & "/2", False)
        MyTem.InsertString("=" & Format(tmp5, "###0.000") & "kN", False)
        MyTem.InsertLineString("", False)

        ' Wind switch. The same unchanged nFlag guards both blocks below, so with 1 both run and
        ' with any other value neither runs. The file must contain the wind fields and the second
        ' nGuiFan only when this flag is 1.
        Input(nFileNum, nFlag)

        If nFlag = 1 Then
            MyTem.InsertLineString("", False)

            MyTem.InsertString("风荷载标准值应按照以下公式计算", False)
            MyTem.InsertLineString("", False)

            WriteSpace(4)
            ' strPath is joined directly to "BMP\", so it must already end with a path separator.
            Me.PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100.0#, 100.0#, True, False)
            SetDefault(False)
            Input(nFileNum, tmp1)
            MyTem.InsertString("其中  W", False)
            WriteDownNote("0", False)
            MyTem.InsertString(" —— 基本风压(kN/m", False)
            WriteUpNote("2", False)
            MyTem.InsertString(")，W", False)
            WriteDownNote("0", False)
            MyTem.InsertString(" = " & Format(tmp1, "###0.000"), False)
            MyTem.InsertLineString("", False)

            Input(nFileNum, tmp2)
            MyTem.InsertString("     U", False)
            WriteDownNote("z", False)
            MyTem.InsertString(" —— 风荷载高度变化系数，U", False)
            WriteDownNote("z", False)
            MyTem.InsertString(" = " & Format(tmp2, "###0.000"), False)
            MyTem.InsertLineString("", False)

            Input(nFileNum, tmp3)
            MyTem.InsertString("     U", False)
            WriteDownNote("s", False)
            MyTem.InsertString(" —— 风荷载体型系数：U", False)
            WriteDownNote("s", False)
            MyTem.InsertString(" = " & Format(tmp3, "###0.000"), False)
            MyTem.InsertLineString("", False)

            Input(nFileNum, tmp5)
            MyTem.InsertString("经计算得到，风荷载标准值 W", False)
            WriteDownNote("k", False)
            ' Displays W_k as the product W0×Uz×Us using the three values just read, followed by
            ' the result read from the file.
            MyTem.InsertString(" = " & Format(tmp1, "###0.000") & "×", False)
            MyTem.InsertString(Format(tmp2, "###0.000") & "×", False)
            MyTem.InsertString(Format(tmp3, "###0.000"), False)
            MyTem.InsertString(" = " & Format(tmp5, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            MyTem.InsertString("。", False)
            MyTem.InsertLineString("", False)
        End If

        If nFlag = 1 Then
            MyTem.InsertLineString("", False)
            MyTem.InsertString("考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            MyTem.InsertLineString("", False)
            ' nMark_GuiFan values 0, 2 and 3 print the plain combination and set ParamLive to 1.
            ' Any other value prints the 0.9 factor and sets ParamLive to 0.9. The "&…&" and "#…#"
            ' pairs in these strings appear where other lines call WriteDownNote and WriteUpNote.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZWL_U_D("    N = " & Format(gfDeadL_XiShu, "###0.00") & "N&G& + " & Format(gfLiveL_XiShu, "###0.00") & "N&Q&", True, False)
                ParamLive = 1
            Else
                WriteZWL_U_D("    N = " & Format(gfDeadL_XiShu, "###0.00") & "N&G& + 0.9×" & Format(gfLiveL_XiShu, "###0.00") & "N&Q&", True, False)
                ParamLive = 0.9
            End If

            ' nGuiFan 0 or 1 reads three values. 2 or 3 reads five and shows the result divided by
            ' a segment count. Any other value reads and prints nothing, so the file must follow
            ' the same rule.
            Input(nFileNum, nGuiFan)

            If nGuiFan = 0 Or nGuiFan = 1 Then
                Input(nFileNum, tmp1)
                Input(nFileNum, tmp2)
                Input(nFileNum, tmp5)
                MyTem.InsertString("经过计算得到，底部立杆的最大轴向压力N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
                ' ParamLive is formatted with one decimal, so in the 0/2/3 case "1.0×" still
                ' appears in the worked line even though the general formula above omits it.
                MyTem.InsertString(Format(tmp1, "###0.000") & "+" & Format(ParamLive, "###0.0") & "×" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
                MyTem.InsertString(Format(tmp2, "###0.000") & "=", False)
                MyTem.InsertString(Format(tmp5, "###0.000") & "kN", False)
                MyTem.InsertLineString("", False)
            ElseIf nGuiFan = 2 Or nGuiFan = 3 Then
                Input(nFileNum, tmp1)
                Input(nFileNum, tmp2)
                Input(nFileNum, nLive_Num)
                Input(nFileNum, tmp3)
                Input(nFileNum, tmp5)
                MyTem.InsertString("考虑到分段卸荷作用，经过计算得到，底部立杆的最大轴向压力N=(" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
                MyTem.InsertString(Format(tmp1, "###0.000") & "+" & Format(ParamLive, "###0.0") & "×" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
                MyTem.InsertString(Format(tmp2, "###0.000") & ")/", False)
                MyTem.InsertString(Format(nLive_Num, "###0") & "×", False)
                MyTem.InsertString(Format(tmp3, "###0.00") & "=", False)
                MyTem.InsertString(Format(tmp5, "###0.000") & "kN", False)
                MyTem.InsertLineString("", False)
            End If
        End If
        MyTem.InsertLineString("", False)
        MyTem.InsertString("不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
        MyTem.InsertLineString("", False)

        WriteZWL_U_D("    N = " & Format(gfDeadL_XiShu, "###0.00") & "N&G& + " & Format(gfLiveL_XiShu, "###0.00") & "N&Q&", True, False)

        Input(nFileNum, nGuiFan)


        If nGuiFan = 0 Or nGuiFan = 1 Then
            Input(nFileNum, tmp1)
            Input(nFileNum, tmp2)
            Input(nFileNum, tmp5)
            MyTem.InsertString("经过计算得到，底部立杆的最大轴向压力N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            MyTem.InsertString(Format(tmp1, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
            MyTem.InsertString(Format(tmp2, "###0.000") & "=", False)
            MyTem.InsertString(Format(tmp5, "###0.000") & "kN", False)
            MyTem.InsertLineString("", False)
        ElseIf nGuiFan = 2 Or nGuiFan = 3 Then
            Input(nFileNum, tmp1)
            Input(nFileNum, tmp2)
            Input(nFileNum, nLive_Num)
            Input(nFileNum, tmp3)
            Input(nFileNum, tmp5)
            MyTem.InsertString("考虑到分段卸荷作用，经过计算得到，底部立杆的最大轴向压力N=(" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            MyTem.InsertString(Format(tmp1, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
            MyTem.InsertString(Format(tmp2, "###0.000") & ")/", False)
            MyTem.InsertString(Format(nLive_Num, "###0") & "×", False)
            MyTem.InsertString(Format(tmp3, "###0.00") & "=", False)
            MyTem.InsertString(Format(tmp5, "###0.000") & "kN", False)
            MyTem.InsertLineString("", False)
        End If

        Input(nFileNum, nFlag)


        If nFlag = 1 Then
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZWL_U_D("风荷载设计值产生的立杆段弯矩 M&W& 计算公式", True, False)
                WriteZWL_U_D("    M&w& = " & Format(gfLiveL_XiShu, "###0.00") & "×0.6M&wk&", True, False)
                WriteZWL_U_D("    M&wk& = 0.05ξW&k&l&a&H&c&#2#", True, False)
                WriteZWL_U_D("所以  M&w& = " & Format(gfLiveL_XiShu, "###0.00") & "×0.6×0.05ξW&k&l&a&H&c&#2#", True, False)
                WriteZWL_U_D("其中  W&k& ——  风荷载标准值(kN/m#2#)；", True, False)
                WriteZWL_U_D("      l&a& —— 立杆的纵距 (m)；", True, False)
                WriteZWL_U_D("      ξ —— 弯矩折减系数；", True, False)
                WriteZWL_U_D("      Hc —— 连墙件间竖向垂直距离 (m)。", True, False)

                Input(nFileNum, tmp5)
                Input(nFileNum, tmp1)
                Input(nFileNum, tmp2)
                Input(nFileNum, tmp4)

                Input(nFileNum, tmp3)
                Input(nFileNum, tmp4)

                MyTem.InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                MyTem.InsertString("    M", False)
                WriteDownNote("w", False)
                MyTem.InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×0.05×" & Format(tmp4, "###0.00") & "×" & Format(tmp1, "###0.000") & "×", False)
                MyTem.InsertString(Format(tmp2, "###0.000") & "×", False)
                MyTem.InsertString(Format(tmp3, "###0.000") & "×", False)
                ' tmp3 is printed twice to show Hc squared. For example, with Hc = 3.6 the text
                ' reads "…×3.600×3.600=…".
                MyTem.InsertString(Format(tmp3, "###0.000") & "=", False)
                MyTem.InsertString(Format(tmp5, "###0.000") & "kN.m", False)
                MyTem.InsertLineString("", False)
            Else
                WriteZWL_U_D("风荷载设计值产生的立杆段弯矩 M&w& 计算公式", True, False)
                WriteZWL_U_D("    M&w& = 0.9×" & Format(gfLiveL_XiShu, "###0.00") & "W&k&l&a&h#2#/10", True, False)

                WriteZWL_U_D("其中  W&k& ——  风荷载标准值(kN/m#2#)；", True, False)
                WriteZWL_U_D("      l&a& —— 立杆的纵距 (m)；", True, False)
                WriteZWL_U_D("      h —— 立杆的步距 (m)。", True, False)

                ' This branch also reads six values. The two tmp4 reads are never printed and only
                ' skip their fields, so both branches consume the same number of values.
                Input(nFileNum, tmp5)
                Input(nFileNum, tmp1)
                Input(nFileNum, tmp2)
                Input(nFileNum, tmp3)

                Input(nFileNum, tmp4)
                Input(nFileNum, tmp4)

                MyTem.InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                MyTem.InsertString("    M", False)
                WriteDownNote("w", False)
                MyTem.InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(tmp1, "###0.000") & "×", False)
                MyTem.InsertString(Format(tmp2, "###0.000") & "×", False)
                MyTem.InsertString(Format(tmp3, "###0.000") & "×", False)
                ' The step h is printed twice to show h squared before the division by 10.
                MyTem.InsertString(Format(tmp3, "###0.000") & "/10=", False)
                MyTem.InsertString(Format(tmp5, "###0.000") & "kN.m", False)
                MyTem.InsertLineString("", False)
            End If
        End If
        ' This clears only the local reference. The control still belongs to the form and keeps
        ' the inserted text.
        MyTem = Nothing

    End Sub

End Class
