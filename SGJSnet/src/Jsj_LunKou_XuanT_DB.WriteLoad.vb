' Writes the load and pole-stability sections of a scaffold calculation report. It reads results
' one at a time from an open file number and inserts formatted text, formula lines and images into
' the MyRechTxt1 control of frmTestMyControl. Every value is taken with Input in a fixed sequence,
' so the producer must write the same values in the same order. That includes the integer flags
' that decide whether the optional wind blocks are read at all. WriteLoad keeps the static and
' live totals in NGk and NQk, and WritePoleStability clears gblnOpt when a check fails.
Imports System.Data.SQLite
Imports DevExpress.XtraEditors
Imports TXTextControl
Imports Xceed.Words.NET
Imports System.Math

Partial Public Class Jsj_LunKou_XuanT_DB
    Inherits ClsBK

#Region "压入荷载计算结果参数,并输出书签内容"


    ''' <summary>
    ''' Reads the load section and writes the four static load components, their total, the live
    ''' load, and the optional wind and bending blocks. After the tag it reads five values for NG1,
    ''' then a rate and type code, then five values for NG2. Next come a rate, type code, count and
    ''' two values for NG3, then four values for NG4, the static total, and five values for NQ. It
    ''' ends with the wind flag and its values, three design-force values, and a second flag with
    ''' its values.
    ''' </summary>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim aa1 As Single, aa2 As Single, aa3 As Single, aa4 As Single, aa5 As Single
        Dim M As Integer, nA As Integer
        Dim S As String = ""
        ' The first item is a section tag string; it must be consumed so that the numeric reads
        ' that follow line up with the file.
        Input(nFileNum, S)
        If False And S <> "LOAD:" Then
            MsgBox("荷载计算结果参数传输出错！")
            Exit Sub
        End If
        ' Local alias to the form's rich-text control, used for direct inserts alongside the
        ' WriteZW* helpers.
        Dim MyRechTxt2 As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        MyRechTxt2.InsertLineString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", False)
        ' Five values are read: the per-metre self-weight, its multiplier, an optional second
        ' factor pair, and the result. The result is read, not computed here.
        Input(nFileNum, aa1)
        Input(nFileNum, aa2)
        Input(nFileNum, aa3)
        Input(nFileNum, aa4)
        Input(nFileNum, aa5)
        WriteZWL_U_D("(1)立杆承受结构自重N&G1&:", True, False)
        WriteZWL_U_D("   参考规范可得每米立杆承受结构自重标准值为" & Format(aa1, "###0.0000") & "kN/m；", True, False)
        WriteSpace(12)
        WriteZW_U_D("N&G1& = " & Format(aa1, "###0.0000") & "×" & Format(aa2, "###0.000"), False, False)
        ' The second product is printed only when aa3 exceeds 0.01, but aa3 and aa4 were already
        ' read, so the sequence stays aligned. For example, aa1 = 0.1248, aa2 = 20, aa3 = 0 and
        ' aa5 = 2.496 give "N&G1& = 0.1248×20.000=2.496kN".
        If aa3 > 0.01 Then
            WriteZW_U_D("+" & Format(aa3, "###0.000") & "×" & Format(aa4, "###0.000"), False, False)
        End If
        WriteZWL_U_D("=" & Format(aa5, "###0.000") & "kN", True, False)
        Input(nFileNum, aa1)
        Input(nFileNum, M)
        WriteZWL_U_D("(2)脚手板自重N&G2&：", True, False)
        ' Codes 0 to 3 choose the plank description. Any other code prints no description line,
        ' yet aa1 is still used in the formula below.
        If M = 0 Then
            WriteZWL_U_D("   本例采用冲压钢脚手板，单位面积标准值为" & Format(aa1, "###0.00") & "kN/m#2#", True, False)
        ElseIf M = 1 Then
            WriteZWL_U_D("   本例采用竹串片脚手板，单位面积标准值为" & Format(aa1, "###0.00") & "kN/m#2#", True, False)
        ElseIf M = 2 Then
            WriteZWL_U_D("   本例采用木脚手板，单位面积标准值为" & Format(aa1, "###0.00") & "kN/m#2#", True, False)
        ElseIf M = 3 Then
            WriteZWL_U_D("   本例采用竹笆片脚手板，单位面积标准值为" & Format(aa1, "###0.00") & "kN/m#2#", True, False)
        End If
        ' nA is an integer count printed with "###0". The printed form is aa1×nA×aa2×(aa3+aa4)/2 =
        ' aa5, and aa5 comes from the file.
        Input(nFileNum, nA)
        Input(nFileNum, aa2)
        Input(nFileNum, aa3)
        Input(nFileNum, aa4)
        Input(nFileNum, aa5)
        WriteSpace(12)
        MyRechTxt2.InsertString("N", False)
        WriteDownNote("G2", False)
        MyRechTxt2.InsertString(" = " & Format(aa1, "###0.000") & "×", False)
        MyRechTxt2.InsertString(Format(nA, "###0") & "×", False)
        MyRechTxt2.InsertString(Format(aa2, "###0.000") & "×(", False)
        MyRechTxt2.InsertString(Format(aa3, "###0.000") & "+", False)
        MyRechTxt2.InsertString(Format(aa4, "###0.000") & ")/2", False)
        MyRechTxt2.InsertString("=" & Format(aa5, "###0.000") & "kN", False)
        MyRechTxt2.InsertLineString("", False)
        Input(nFileNum, aa1)
        Input(nFileNum, M)
        WriteZWL_U_D("(3)栏杆与挡脚手板自重N&G3&:；", True, False)
        If M = 0 Then
            WriteZWL_U_D("   本例采用栏杆、冲压钢脚手板挡板，单位长度标准值为" & Format(aa1, "###0.00") & "kN/m", True, False)
        ElseIf M = 1 Then
            WriteZWL_U_D("   本例采用栏杆、竹串片脚手板挡板，单位长度标准值为" & Format(aa1, "###0.00") & "kN/m", True, False)
        ElseIf M = 2 Then
            WriteZWL_U_D("   本例采用栏杆、木脚手板标挡板，单位长度准值为" & Format(aa1, "###0.00") & "kN/m", True, False)
        ElseIf M = 3 Then
            WriteZWL_U_D("   本例采用栏杆、竹笆片脚手板挡板，单位长度标准值为" & Format(aa1, "###0.00") & "kN/m", True, False)
        End If
        ' M is reused here. After the type code, the next integer is a count that is printed as
        ' the last multiplier of the NG3 line.
        Input(nFileNum, M)
        Input(nFileNum, aa2)
        Input(nFileNum, aa5)
        WriteSpace(12)
        MyRechTxt2.InsertString("N", False)
        WriteDownNote("G3", False)
        MyRechTxt2.InsertString(" = " & Format(aa1, "###0.000") & "×", False)
        MyRechTxt2.InsertString(Format(aa2, "###0.000") & "×", False)
        MyRechTxt2.InsertString(Format(M, "###0") & "", False)
        MyRechTxt2.InsertString("=" & Format(aa5, "###0.000") & "kN", False)
        MyRechTxt2.InsertLineString("", False)
        Input(nFileNum, aa1)
        WriteZWL_U_D("(4)吊挂的安全设施荷载(包括安全网)N&G4&:", True, False)
        WriteZWL_U_D("   单位面积安全设施荷载标准值为" & Format(aa1, "###0.000") & "kN/m#2#；", True, False)
        Input(nFileNum, aa2)
        Input(nFileNum, aa3)
        Input(nFileNum, aa5)
        WriteSpace(12)
        MyRechTxt2.InsertString("N", False)
        WriteDownNote("G4", False)
        MyRechTxt2.InsertString(" = " & Format(aa1, "###0.000") & "×", False)
        MyRechTxt2.InsertString(Format(aa2, "###0.000") & "×", False)
        MyRechTxt2.InsertString(Format(aa3, "###0.000"), False)
        MyRechTxt2.InsertString("=" & Format(aa5, "###0.000") & "kN", False)
        MyRechTxt2.InsertLineString("", False)
        ' The static total is read from the file rather than summed from the four printed results;
        ' it is then kept in NGk.
        Input(nFileNum, aa5)
        MyRechTxt2.InsertString("经计算得到，静荷载标准值 N", False)
        WriteDownNote("G", False)
        MyRechTxt2.InsertString(" = N", False)
        WriteDownNote("G1", False)
        MyRechTxt2.InsertString("+N", False)
        WriteDownNote("G2", False)
        MyRechTxt2.InsertString("+N", False)
        WriteDownNote("G3", False)
        MyRechTxt2.InsertString("+N", False)
        WriteDownNote("G4", False)
        MyRechTxt2.InsertString(" = " & Format(aa5, "###0.000") & "kN。", False)
        MyRechTxt2.InsertLineString("", False)
        ' NGk and NQk are class fields, so later report sections can use these totals without
        ' re-reading the file.
        NGk = aa5
        MyRechTxt2.InsertString("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", False)
        MyRechTxt2.InsertLineString("", False)
        Input(nFileNum, aa1)
        Input(nFileNum, nA)
        Input(nFileNum, aa2)
        Input(nFileNum, aa3)
        Input(nFileNum, aa5)
        MyRechTxt2.InsertString("经计算得到，活荷载标准值 N", False)
        WriteDownNote("Q", False)
        MyRechTxt2.InsertString(" = " & Format(aa1, "###0.000") & "×", False)
        MyRechTxt2.InsertString(Format(nA, "###0") & "×", False)
        MyRechTxt2.InsertString(Format(aa2, "###0.000") & "×", False)
        MyRechTxt2.InsertString(Format(aa3, "###0.000") & "/2", False)
        MyRechTxt2.InsertString("=" & Format(aa5, "###0.000") & "kN", False)
        MyRechTxt2.InsertLineString("", False)
        NQk = aa5
        ' Wind flag. Only when it equals 1 are four wind values and three axial-force values read,
        ' so the file must omit them otherwise or every later read shifts.
        Input(nFileNum, M)
        If M = 1 Then
            WriteZWL_U_D("考虑风荷载时:", True, False)
            WriteZWL_U_D("风荷载标准值应按照以下公式计算", True, False)
            WriteSpace(4)
            ' strPath is concatenated with no separator, so it must already end with one: "X\"
            ' yields "X\BMP\CAL_WIND_JSJ.BMP".
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, aa1)
            Input(nFileNum, aa2)
            Input(nFileNum, aa3)
            Input(nFileNum, aa5)
            WriteZWL_U_D("其中  W&0& —— 基本风压(kN/m#2#)，W#0# = " & Format(aa1, "###0.000"), True, False)
            WriteZWL_U_D("      U&z& —— 风荷载高度变化系数，U&z& = " & Format(aa2, "###0.000"), True, False)
            WriteZWL_U_D("      U&s& —— 风荷载体型系数，U&s& = " & Format(aa3, "###0.000"), True, False)
            WriteZW_U_D("经计算得到：W&k& = " & Format(aa1, "###0.000") & "×" & Format(aa2, "###0.000") & "×", False, False)
            WriteZWL_U_D(Format(aa3, "###0.000") & " = " & Format(aa5, "###0.000") & "kN/m#2#。", True, False)
            WriteZW_U_D("考虑风荷载时,立杆的轴向压力设计值计算公式", False, False)
            WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)
            ' aa1 and aa2 are printed as multiplied by the class factors gfDeadL_XiShu and
            ' gfLiveL_XiShu, and aa5 is the result taken from the file.
            Input(nFileNum, aa1)
            Input(nFileNum, aa2)
            Input(nFileNum, aa5)
            WriteZWL_U_D("经过计算得到，底部立杆的最大轴向压力：", True, False)
            WriteZW_U_D("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False, False)
            WriteZW_U_D(Format(aa1, "###0.000") & " + " & Format(gfLiveL_XiShu, "###0.00") & "×", False, False)
            WriteZWL_U_D(Format(aa2, "###0.000") & "=" & Format(aa5, "###0.000") & "kN", True, False)
        End If
        WriteZWL_U_D("不考虑风荷载时:", True, False)
        WriteZWL_U_D("立杆轴向压力设计值计算公式", True, False)
        WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)
        ' This no-wind design force is always read and printed, whatever the wind flag was.
        Input(nFileNum, aa1)
        Input(nFileNum, aa2)
        Input(nFileNum, aa5)
        WriteZWL_U_D("经过计算得到，底部立杆的最大轴向压力：", True, False)
        WriteZW_U_D("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False, False)
        WriteZW_U_D(Format(aa1, "###0.000") & " + " & Format(gfLiveL_XiShu, "###0.00") & "×", False, False)
        WriteZWL_U_D(Format(aa2, "###0.000") & "=" & Format(aa5, "###0.000") & "kN", True, False)
        ' The second flag controls the bending-moment block and is independent of the first wind
        ' flag.
        Input(nFileNum, M)
        If M = 1 Then
            WriteZWL_U_D("风荷载设计值产生的立杆段弯矩 M&w&计算公式", True, False)
            WriteZWL_U_D("    M&w& = 0.6×" & Format(gfLiveL_XiShu, "###0.00") & "M&wk&", True, False)
            WriteZWL_U_D("    M&wk& = 0.05ξW&k&l&a&H&c&#2#", True, False)
            WriteZWL_U_D("其中  W&k& ——  风荷载标准值(kN/m#2#)；", True, False)
            WriteZWL_U_D("      ξ —— 弯矩折减系数,当连墙件设置为二步距时取0.6,三步距时取0.4；", True, False)
            WriteZWL_U_D("      l&a& —— 立杆的纵距 (m)；", True, False)
            WriteZWL_U_D("      Hc —— 连墙件间竖向垂直距离 (m)。", True, False)
            ' The result is read first, then aa1 to aa4. The printed formula places aa4 in the ξ
            ' slot, aa1 as W&k&, aa2 as l&a&, and aa3 twice for the squared H&c& term.
            Input(nFileNum, aa5)
            Input(nFileNum, aa1)
            Input(nFileNum, aa2)
            Input(nFileNum, aa3)
            Input(nFileNum, aa4)
            WriteZWL_U_D("经过计算得到风荷载产生的弯矩：", True, False)
            WriteZW_U_D("    M&w&=0.6×" & Format(gfLiveL_XiShu, "###0.00") & "×0.05×" & Format(aa4, "###0.00") & "×" & Format(aa1, "###0.000") & "×", False, False)
            WriteZW_U_D(Format(aa2, "###0.000") & "×" & Format(aa3, "###0.000") & "×" & Format(aa3, "###0.000"), False, False)
            WriteZWL_U_D("=" & Format(aa5, "###0.000") & "kN.m", True, False)
        End If
        ' This only clears the local variable; the form's control itself is not affected.
        MyRechTxt2 = Nothing
    End Sub

#End Region

#Region "计算压入立杆计算结果参数,并输出书签内容"

    ''' <summary>
    ''' Reads the pole section: a tag, nine section values, σ, [f] and a pass flag. Then it reads a
    ''' wind flag, and if that flag is 1, the same nine values again plus M&amp;w&amp;, σ, [f] and a
    ''' second pass flag.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim aa1 As Single, aa2 As Single, aa3 As Single, aa4 As Single, aa5 As Single, aa6 As Single, aa7 As Single, aa8 As Single, aa9 As Single, aa10 As Single, aa11 As Single
        Dim M As Integer, nA As Integer
        Dim S As String = ""
        Input(nFileNum, S)
        Dim dSigma As Double
        Dim MyRechTxt2 As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        If False And S <> "Pole_Result:" Then
            MsgBox("立杆计算结果参数传输出错！")
            Exit Sub
        End If
        WriteT3("1.不考虑风荷载时,立杆的稳定性计算", False)
        WriteSpace(4)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
        SetDefault(False)
        ' The nine reads come in the order N (kN), i (cm), u, h, l&0& (m), A (cm²), W (cm³), λ and
        ' φ. The variable numbering follows the print lines, not the read order.
        Input(nFileNum, aa8)
        Input(nFileNum, aa3)
        Input(nFileNum, aa9)
        Input(nFileNum, aa5)
        Input(nFileNum, aa6)
        Input(nFileNum, aa2)
        Input(nFileNum, aa10)
        Input(nFileNum, aa7)
        Input(nFileNum, aa4)
        WriteZWL_U_D("其中 N —— 立杆的轴心压力设计值，N=" & Format(aa8, "###0.000") & "kN；", True, False)
        WriteZWL_U_D("　　 i —— 计算立杆的截面回转半径，i=" & Format(aa3, "###0.00") & "cm；", True, False)
        WriteZWL_U_D("　　 k&0& —— 计算长度附加系数，取1.155；", True, False)
        WriteZWL_U_D("　　 u —— 立杆计算长度附加系数，由脚手架的构造参数确定，u=" & Format(aa9, "###0.000") & "；", True, False)
        WriteZW_U_D("　　 l&0& —— 计算长度 (m),由公式 l&0& = k&0&uh 确定，l&0&=", False, False)
        WriteZWL_U_D("1.155×" & Format(aa9, "###0.000") & "×" & Format(aa5, "###0.000") & "=" & Format(aa6, "###0.000") & "m；", True, False)
        WriteZWL_U_D("　　 A —— 立杆净截面面积，A=" & Format(aa2, "###0.000") & "cm#2#；", True, False)
        WriteZWL_U_D("　　 W —— 立杆净截面模量(抵抗矩),W=" & Format(aa10, "###0.000") & "cm#3#；", True, False)
        ' l&0& is converted from m to mm and i from cm to mm. For example, l&0& = 2.000 m and i =
        ' 1.58 cm print "2000/16", since "###0" rounds 15.8. λ itself is read from the file, not
        ' recomputed.
        WriteZWL_U_D("     λ —— 长细比，为" & Format(aa6 * 1000, "###0") & "/" & Format(aa3 * 10, "###0") & "=" & Format(aa7, "###0") & "；", True, False)
        WriteZWL_U_D("     φ —— 轴心受压立杆的稳定系数,由长细比 λ 的结果查表得到" & Format(aa4, "###0.000") & "；", True, False)
        ' aa11 is read twice. The first value, σ, must be copied to dSigma before the second read
        ' overwrites aa11 with [f].
        Input(nFileNum, aa11)
        dSigma = aa11
        WriteZWL_U_D("　　 σ —— 钢管立杆受压强度计算值 (N/mm#2#)；", True, False)
        Input(nFileNum, aa11)
        WriteZWL_U_D("　　[f] —— 钢管立杆抗压强度设计值，[f]=" & Format(aa11, "###0.00") & "N/mm#2#；", True, False)
        WriteZWL_U_D("经计算得到: ", True, False)
        ' N is converted from kN to N (×1000) and A from cm² to mm² (×100). For example, N = 10.5
        ' and A = 4.89 print "10500" and "489", with gfImp_XiShu as the leading factor.
        WriteZW_U_D("    σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(aa8 * 1000, "###0"), False, False)
        WriteZWL_U_D("/(" & Format(aa4, "###0.00") & "×" & Format(aa2 * 100, "###0") & ")=" & Format(dSigma, "###0.000") & "N/mm#2#；", True, False)
        ' A flag of 1 prints the passing line. Any other value prints the failing line and clears
        ' gblnOpt, which this method never sets back to True.
        Input(nFileNum, nA)
        If nA = 1 Then
            WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
        Else
            WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        ' nA is reused as the flag for the wind stability block; the pass flag above is no longer
        ' needed.
        Input(nFileNum, nA)
        If nA = 1 Then
            WriteT3("2.考虑风荷载时,立杆的稳定性计算", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
            ' The same nine values are read again in the same order, as a separate set from the
            ' file.
            Input(nFileNum, aa8)
            Input(nFileNum, aa3)
            Input(nFileNum, aa9)
            Input(nFileNum, aa5)
            Input(nFileNum, aa6)
            Input(nFileNum, aa2)
            Input(nFileNum, aa10)
            Input(nFileNum, aa7)
            Input(nFileNum, aa4)
            WriteZWL_U_D("其中 N —— 立杆的轴心压力设计值，N=" & Format(aa8, "###0.000") & "kN；", True, False)
            WriteZWL_U_D("　　 i —— 计算立杆的截面回转半径，i=" & Format(aa3, "###0.00") & "cm；", True, False)
            WriteZWL_U_D("　　 k&0& —— 计算长度附加系数，取1.155；", True, False)
            WriteZWL_U_D("　　 u —— 立杆计算长度附加系数，由脚手架的构造参数确定，u=" & Format(aa9, "###0.000") & "；", True, False)
            WriteZW_U_D("　　 l&0& —— 计算长度 (m),由公式 l&0& = k&0&uh 确定，l&0&=", False, False)
            WriteZWL_U_D("1.155×" & Format(aa9, "###0.000") & "×" & Format(aa5, "###0.000") & "=" & Format(aa6, "###0.000") & "m；", True, False)
            WriteZWL_U_D("　　 A —— 立杆净截面面积，A=" & Format(aa2, "###0.000") & "cm#2#；", True, False)
            WriteZWL_U_D("　　 W —— 立杆净截面模量(抵抗矩),W=" & Format(aa10, "###0.000") & "cm#3#；", True, False)
            WriteZWL_U_D("     λ —— 长细比，为" & Format(aa6 * 1000, "###0") & "/" & Format(aa3 * 10, "###0") & "=" & Format(aa7, "###0") & "；", True, False)
            WriteZWL_U_D("     φ —— 轴心受压立杆的稳定系数,由长细比 λ 的结果查表得到" & Format(aa4, "###0.000") & "；", True, False)
            Input(nFileNum, aa1)
            WriteZWL_U_D("　　 M&w& —— 计算立杆段由风荷载设计值产生的弯矩，M&W&=" & Format(aa1, "###0.000") & "kN.m；", True, False)
            Input(nFileNum, aa11)
            dSigma = aa11
            WriteZWL_U_D("　　 σ —— 钢管立杆受压强度计算值 (N/mm#2#)；", True, False)
            Input(nFileNum, aa11)
            WriteZWL_U_D("　　[f] —— 钢管立杆抗压强度设计值，[f]=" & Format(aa11, "###0.00") & "N/mm#2#；", True, False)
            WriteZWL_U_D("经计算得到 ", True, False)
            WriteZW_U_D("    σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(aa8 * 1000, "###0") & "/(" & Format(aa4, "###0.00"), False, False)
            ' The bending term converts M&w& from kN·m to N·mm (×1,000,000) and W from cm³ to mm³
            ' (×1000). For example, W = 5.08 prints "5080". The σ shown afterwards is the value
            ' read from the file.
            WriteZW_U_D("×" & Format(aa2 * 100, "###0") & ")+" & Format(gfImp_XiShu, "###0.0") & "×" & Format(aa1 * 1000 * 1000, "###0") & "/" & Format(aa10 * 1000, "###0"), False, False)
            WriteZWL_U_D(" = " & Format(dSigma, "###0.000") & "N/mm#2#；", True, False)
            ' This second pass flag follows the same rule as the first: any value other than 1
            ' clears gblnOpt.
            Input(nFileNum, nA)
            If nA = 1 Then
                WriteW(" 考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW(" 考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
        End If
        MyRechTxt2 = Nothing
    End Sub
#End Region


End Class
