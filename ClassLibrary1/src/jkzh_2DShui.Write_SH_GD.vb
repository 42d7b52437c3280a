' Writes report sections on a cement-soil retaining wall: section stress at the pit bottom, the
' estimated wall-top displacement, heave stability, sliding and overturning. Each private method
' reads a fixed sequence of Single values from the open sequential file nFileNum with Input. It
' then writes Chinese text, formulas with subscripts and superscripts, and bitmaps from strPath &
' "bmp\" through the inherited Write* and PowerBmp helpers. The values arrive already computed;
' the code here only recomputes a few products, sums and unit conversions for display and makes
' the pass/fail comparisons. Each method consumes a fixed count of values, so callers must run the
' methods in the order the file was written, or every later section prints shifted numbers. Result
' and verdict lines are written in red between SetRed_Color and SetDefault.
Imports System.Math
Imports TXTextControl
Imports DevExpress.XtraEditors

Partial Public Class jkzh_2DShui
    Inherits ReportWriterBase
    ''' <summary>
    ''' Consumes 23 values in total: 1 for h0, then 5, 6, 5 and 6 for the four computed rows. Each
    ''' Input must stay in step with the file layout.
    ''' </summary>
    Private Sub Write_JieForce_SH(ByRef nFileNum As Integer, ByRef strPath As String)
        ' The buffer is reused row by row, with each row refilling it from index 0. Only indices 0
        ' to 5 are ever used, so a value survives only until the next row's Input overwrites it.
        Dim Dbl(0 To 13) As Single
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("水泥土加固体坑底截面处的应力计算应符合", False)
        WriteZWL("", True)
        WriteSpace(16)
        ' The formula bitmap follows a 16-space indent. SetDefault afterwards restores the normal
        ' text formatting before the legend starts.
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\" & "E_1_16.bmp", 100, 100, True, False)
        SetDefault()
        '行1
        Input(nFileNum, Dbl(0)) 'h0
        WriteSpace(8)
        WriteZW("其中 h", False)
        WriteDownNote("0")
        ' "###0.00" always gives two decimals and at least one integer digit, e.g. 3.456 prints as
        ' "3.46" and 0.5 as "0.50".
        WriteZW(" —— 开挖深度，取" & Format(Dbl(0), "###0.00") & "m；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 n —— 墙体截面水泥土置换率，为水泥加固体和墙体截面积比；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 q", False)
        WriteDownNote("u")
        WriteZW(" —— 水泥土的单轴抗压强度(kPa)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 K", False)
        WriteDownNote("j")
        WriteZW(" —— 安全系数，考虑水泥加固体不均性取2.0，当墙体插毛竹时取1.5。", False)
        WriteZWL("", True)
        '行2
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("经过计算得到", False)
        WriteZWL("", True)
        '行3
        Input(nFileNum, Dbl(0))
        Input(nFileNum, Dbl(1))
        Input(nFileNum, Dbl(2))
        Input(nFileNum, Dbl(3))
        Input(nFileNum, Dbl(4)) 'Fa0
        WriteSpace(8)
        WriteZW("F", False)
        WriteDownNote("a0")
        WriteZW("=" & Format(Dbl(0), "###0.00") & "×(", False)
        WriteZW(Format(Dbl(1), "###0.00") & "-", False)
        WriteZW(Format(Dbl(2), "###0.00") & ")", False)
        WriteUpNote("2")
        WriteZW("×" & Format(Dbl(3), "###0.00"), False)
        WriteZW("/2=" & Format(Dbl(4), "###0.00") & "kN", False)
        WriteZWL("", True)
        '行4
        Input(nFileNum, Dbl(0))
        Input(nFileNum, Dbl(1))
        Input(nFileNum, Dbl(2))
        Input(nFileNum, Dbl(3))
        Input(nFileNum, Dbl(4))
        Input(nFileNum, Dbl(5)) 'Mm
        WriteSpace(8)
        WriteZW("M=(" & Format(Dbl(0), "###0.00") & "-", False)
        WriteZW(Format(Dbl(1), "###0.00") & ")×", False)
        WriteZW(Format(Dbl(2), "###0.00") & "/3+", False)
        WriteZW(Format(Dbl(3), "###0.00") & "×", False)
        WriteZW(Format(Dbl(0), "###0.00") & "×", False)
        WriteZW(Format(Dbl(0), "###0.00") & "×", False)
        WriteZW(Format(Dbl(4), "###0.00"), False)
        WriteZW("/2=" & Format(Dbl(5), "###0.00") & "kN.m", False)
        WriteZWL("", True)
        '行5
        Input(nFileNum, Dbl(0))
        Input(nFileNum, Dbl(1))
        Input(nFileNum, Dbl(2))
        Input(nFileNum, Dbl(3))
        Input(nFileNum, Dbl(4))
        WriteSpace(8)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("1")
        WriteZW("=" & Format(Dbl(0), "###0.00") & "×", False)
        WriteZW(Format(Dbl(1), "###0.00") & "-6×", False)
        WriteZW(Format(Dbl(2), "###0.00") & "/", False)
        WriteZW(Format(Dbl(3), "###0.00") & "/", False)
        WriteZW(Format(Dbl(3), "###0.00") & "=", False)
        WriteZW(Format(Dbl(4), "###0.00") & "kN/m", False)
        WriteUpNote("2")
        ' Dividing by 1000 turns kN/m² into N/mm², e.g. 250 kN/m² prints as "0.25".
        WriteZW("=" & Format(Dbl(4) / 1000, "###0.00") & "N/mm", False)
        WriteUpNote("2")
        WriteZW("", False)
        '行6
        WriteZWL("", True)
        WriteZWL("", True)
        SetRed_Color()
        WriteSpace(8)
        WriteZW("墙体截面应力满足", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("1")
        ' Tests the row 5 result still in Dbl(4), because no Input runs between here and row 5. A
        ' value of exactly 0 falls into the "< 0" (not satisfied) branch.
        If Dbl(4) > 0 Then
            WriteZW(" > 0，满足要求!", False)
        Else
            WriteZW(" < 0，不满足要求!", False)
        End If
        WriteZW("", False)
        WriteZWL("", True)
        SetDefault()
        WriteZWL("", True)
        '行7
        Input(nFileNum, Dbl(0))
        Input(nFileNum, Dbl(1))
        Input(nFileNum, Dbl(2))
        Input(nFileNum, Dbl(3))
        Input(nFileNum, Dbl(4))
        Input(nFileNum, Dbl(5))
        WriteSpace(8)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("2")
        WriteZW("=" & Format(Dbl(0), "###0.00") & "×", False)
        WriteZW(Format(Dbl(1), "###0.00") & "+", False)
        WriteZW(Format(Dbl(5), "###0.00") & "+6×", False)
        WriteZW(Format(Dbl(2), "###0.00") & "/", False)
        WriteZW(Format(Dbl(3), "###0.00") & "/", False)
        WriteZW(Format(Dbl(3), "###0.00") & "=", False)
        WriteZW(Format(Dbl(4), "###0.00") & "kN/m", False)
        WriteUpNote("2")
        WriteZW("=" & Format(Dbl(4) / 1000, "###0.00") & "N/mm", False)
        WriteUpNote("2")
        WriteZW("", False)
        WriteZWL("", True)
        '行8
        SetRed_Color()
        WriteSpace(8)
        WriteZW("墙体截面应力要满足", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("2")
        WriteZW(" ≤ q", False)
        WriteDownNote("u")
        WriteZW("/2K", False)
        WriteDownNote("j")
        WriteZW("", False)
        WriteZWL("", True)
        SetDefault()
    End Sub
    ''' <summary>
    ''' Reads all 5 values before writing anything. Only h, D and b appear in the legend, and the
    ''' last two give the result range.
    ''' </summary>
    Private Sub Write_MoveXY_SH(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim Dbl(0 To 13) As Single
        '行1
        Input(nFileNum, Dbl(0)) 'h
        Input(nFileNum, Dbl(1)) 'D
        Input(nFileNum, Dbl(2)) 'b
        Input(nFileNum, Dbl(3)) 'y1
        Input(nFileNum, Dbl(4)) 'y2
        WriteSpace(8)
        ' The ranges for D and B are fixed text describing when the estimate applies. Neither is
        ' checked against the values read.
        WriteZW("当水泥土围护结构符合D=(0.8~1.2)h", False)
        WriteDownNote("0")
        WriteZW("，B=(0.8~1.0)h", False)
        WriteDownNote("0")
        WriteZW("时，墙顶最大位移的估算公式", False)
        WriteZWL("", True)
        '行2
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("           s = 0.18K", False)
        WriteDownNote("a")
        WriteZW("h", False)
        WriteDownNote("0")
        WriteUpNote("2")
        WriteZW("L", False)
        WriteDownNote("max")
        WriteZW("k/Bt", False)
        WriteZWL("", True)
        '行3
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("其中 s ——  墙顶最大位移估算值(cm)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 L", False)
        WriteDownNote("max")
        WriteZW(" —— 基坑的最大边长(m)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 k —— 施工质量系数，取0.8~1.5；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 h —— 基坑开挖深度，取", False)
        WriteZW(Format(Dbl(0), "###0.00") & "m；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 D —— 墙体嵌入基坑底面以下深度，取", False)
        WriteZW(Format(Dbl(1), "###0.00") & "m；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 B —— 深层搅拌桩墙体宽度，取", False)
        WriteZW(Format(Dbl(2), "###0.00") & "m。", False)
        WriteZWL("", True)
        '行4
        WriteZWL("", True)
        SetRed_Color()
        WriteSpace(8)
        ' The result is a coefficient range Dbl(3)~Dbl(4) printed in front of L_max. For example,
        ' 0.10 and 0.15 print as "s = 0.10~0.15L_max (cm)".
        WriteZW("经过计算得到 s = " & Format(Dbl(3), "###0.00"), False)
        WriteZW("~" & Format(Dbl(4), "###0.00") & "L", False)
        WriteDownNote("max")
        WriteZW(" (cm)。", False)
        WriteZWL("", True)
        SetDefault()
        '行5
        WriteZWL("", True)
    End Sub
    ''' <summary>
    ''' Consumes 10 values: nine in one block, then Dbl(9). The printed formulas then draw on these
    ''' indices in a different order from how they were read.
    ''' </summary>
    Private Sub Write_LongQi_GD(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim Dbl(0 To 16) As Single
        WriteZWL("", True)
        '行1
        Input(nFileNum, Dbl(0))
        Input(nFileNum, Dbl(1)) 'Nq
        Input(nFileNum, Dbl(2)) 'Nc
        Input(nFileNum, Dbl(3))
        Input(nFileNum, Dbl(4)) 'D
        Input(nFileNum, Dbl(5)) 'H
        Input(nFileNum, Dbl(6))
        Input(nFileNum, Dbl(7)) 'q
        Input(nFileNum, Dbl(8)) 'KL
        '行2
        Input(nFileNum, Dbl(9))
        WriteSpace(8)
        WriteZW("抗隆起稳定性验算，以求得墙体的插入深度：", False)
        WriteZWL("", True)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\" & "E_4_1.bmp", 100, 100, True, False)
        SetDefault()
        '行3
        WriteSpace(8)
        WriteZW("其中 D —— 墙体插入深度，取" & Format(Dbl(4), "###0.00") & "m；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 H —— 基坑开挖深度，取" & Format(Dbl(5), "###0.00") & "m；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 q —— 地面超载，取" & Format(Dbl(7), "###0.00") & "kN/m", False)
        ' Receives an integer here, while other calls pass strings such as "2". Both place the
        ' same superscript digit.
        WriteUpNote(2)
        WriteZW("；", False)
        WriteZWL("", True)
        '行4
        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote(1)
        WriteZW(" —— 坑外地表至墙底各土层天然重度的加权平均值，取", False)
        WriteZW(Format(Dbl(3), "###0.00") & "kN/m", False)
        WriteUpNote(3)
        WriteZW("；", False)
        WriteZWL("", True)
        '行5
        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote(2)
        WriteZW(" —— 坑内开挖面至墙底各土层天然重度的加权平均值，取", False)
        WriteZW(Format(Dbl(9), "###0.00") & "kN/m", False)
        WriteUpNote(3)
        WriteZW("；", False)
        WriteZWL("", True)
        '行6
        WriteSpace(8)
        WriteZW("　　 N", False)
        WriteDownNote("q")
        WriteZW("、N", False)
        WriteDownNote("c")
        WriteZW(" —— 地基极限承载力的计算系数。", False)
        WriteZWL("", True)
        '行7
        WriteSpace(8)
        WriteZW("用普朗特公式，", False)
        WriteZW("N", False)
        WriteDownNote("q")
        WriteZW("、N", False)
        WriteDownNote("c")
        WriteZW("分别为：", False)
        WriteZWL("", True)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\" & "E_4_2.bmp", 100, 100, True, False)
        SetDefault()
        '行8
        WriteSpace(8)
        WriteZW("经过计算得到：", False)
        WriteZWL("", True)
        '行9
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("N", False)
        WriteDownNote("q")
        WriteZW("=tg", False)
        WriteUpNote("2")
        WriteZW("(45", False)
        WriteUpNote("o")
        ' Dbl(0) is printed as the angle inside both the tg² term and the exponent. Nq itself
        ' comes from the file as Dbl(1), and Nc in row 10 likewise uses the stored Dbl(1) and
        ' Dbl(2).
        WriteZW("+" & Format(Dbl(0), "###0.00") & "/2)e", False)
        WriteUpNote("πtg" & Format(Dbl(0), "###0.00"))
        WriteZW("=" & Format(Dbl(1), "###0.00"), False)
        WriteZWL("", True)
        '行10
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("N", False)
        WriteDownNote("c")
        WriteZW("=(" & Format(Dbl(1), "###0.00") & "-1)/", False)
        WriteZW("tg" & Format(Dbl(0), "###0.00"), False)
        WriteZW("=" & Format(Dbl(2), "###0.00"), False)
        WriteZWL("", True)
        '行11
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("抗隆起安全系数K", False)
        WriteDownNote("L")
        WriteZW("的计算为：", False)
        WriteZWL("", True)
        '行12
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("K", False)
        WriteDownNote("L")
        ' Prints (Dbl9×Dbl4×Dbl1+Dbl6×Dbl2)/(Dbl3×(Dbl4+Dbl5)+Dbl7)=Dbl8, with Dbl(8) being the
        ' stored K_L. No pass/fail verdict is written for heave.
        WriteZW("=(" & Format(Dbl(9), "###0.00") & "×", False)
        WriteZW(Format(Dbl(4), "###0.00") & "×", False)
        WriteZW(Format(Dbl(1), "###0.00") & "+", False)
        WriteZW(Format(Dbl(6), "###0.00") & "×", False)
        WriteZW(Format(Dbl(2), "###0.00") & ")/(", False)
        WriteZW(Format(Dbl(3), "###0.00") & "×", False)
        ' The depth sum is computed only for display, e.g. D=6.00 and H=5.00 print as "11.00".
        WriteZW(Format(Dbl(4) + Dbl(5), "###0.00") & "+", False)
        WriteZW(Format(Dbl(7), "###0.00") & ")", False)
        WriteZW("=" & Format(Dbl(8), "###0.00"), False)
        WriteZWL("", True)
        '行13
        WriteZWL("", True)
    End Sub
    ''' <summary>
    ''' Consumes 7 values and compares the stored sliding factor against 1.2 times the importance
    ''' coefficient.
    ''' </summary>
    Private Sub Write_HuaDong_GD(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim Dbl(0 To 15) As Single
        WriteZWL("", True)
        '行1
        Input(nFileNum, Dbl(0)) 'Gz
        Input(nFileNum, Dbl(1)) 'Hz
        Input(nFileNum, Dbl(2)) 'NF
        ' Read order differs from index order. The fourth value lands in Dbl(5) and is labelled as
        ' passive pressure; the fifth lands in Dbl(4) and is labelled as active pressure. The
        ' sixth (the factor) goes to Dbl(3) and the seventh to Dbl(14).
        Input(nFileNum, Dbl(5)) 'Egf
        Input(nFileNum, Dbl(4)) 'Evf
        Input(nFileNum, Dbl(3)) 'Kf
        Input(nFileNum, Dbl(14)) 'ng
        WriteSpace(8)
        WriteZW("计算公式:   ", False)
        WriteZW("K", False)
        WriteDownNote("h")
        WriteZW("=(E", False)
        WriteDownNote("pw")
        WriteZW("+Wu)/", False)
        WriteZW("E", False)
        WriteDownNote("aw")
        WriteZW(">1.2", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("0")
        WriteZWL("", True)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("其中 W —— 墙体自重(kN/m)，W=", False)
        WriteZW(Format(Dbl(0), "###0.00") & "×", False)
        WriteZW(Format(Dbl(1), "###0.00") & "=", False)
        ' Wall weight is the product of the first two values, e.g. 20×5 prints "100.00kN/m". Row 5
        ' recomputes it the same way.
        WriteZW(Format(Dbl(0) * Dbl(1), "###0.00") & "kN/m；", False)
        WriteZWL("", True)
        '行2
        WriteSpace(8)
        WriteZW("　　 E", False)
        WriteDownNote("aw")
        WriteZW(" —— 主动土压力合力(kN/m)，取", False)
        WriteZW(Format(Dbl(4), "###0.00") & "kN/m；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 E", False)
        WriteDownNote("pw")
        WriteZW(" —— 被动土压力合力(kN/m)，取", False)
        WriteZW(Format(Dbl(5), "###0.00") & "kN/m；", False)
        WriteZWL("", True)
        '行3
        WriteSpace(8)
        WriteZW("　　 u —— 墙体基底与土的摩擦系数，取", False)
        WriteZW(Format(Dbl(2), "###0.00") & "；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("0")
        WriteZW(" —— 工程重要性系数，取", False)
        WriteZW(Format(Dbl(14), "###0.00") & "。", False)
        WriteZWL("", True)
        '行4
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("经过计算得到墙体的抗滑力安全系数", False)
        WriteZWL("", True)
        '行5
        WriteSpace(8)
        WriteZW("K", False)
        WriteDownNote("h")
        WriteZW("=(", False)
        WriteZW(Format(Dbl(5), "###0.00") & "+", False)
        WriteZW(Format(Dbl(0) * Dbl(1), "###0.00") & "×", False)
        WriteZW(Format(Dbl(2), "###0.00") & ")/", False)
        WriteZW(Format(Dbl(4), "###0.00") & "=", False)
        WriteZW(Format(Dbl(3), "###0.00"), False)
        WriteZWL("", True)
        SetRed_Color()
        WriteSpace(8)
        ' The threshold scales with Dbl(14): a coefficient of 1.1 needs more than 1.32. Because
        ' the test is strict, a factor exactly equal to the threshold is reported as not
        ' satisfied.
        If Dbl(3) > 1.2 * Dbl(14) Then
            WriteZW("抗滑安全系数大于1.2×", False)
            WriteZW(Format(Dbl(14), "###0.00") & "，满足要求！", False)
        Else
            WriteZW("抗滑安全系数小于1.2×", False)
            WriteZW(Format(Dbl(14), "###0.00") & "，不满足要求！", False)
        End If
        WriteZWL("", True)
        SetDefault()
    End Sub
    ''' <summary>
    ''' Consumes 8 values and compares the stored overturning factor against 1.3 times the
    ''' coefficient in Dbl(9).
    ''' </summary>
    Private Sub Write_QingFu_GD(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim Dbl(0 To 15) As Single
        WriteZWL("", True)
        ' The indices are filled out of order. The printed formula uses W=Dbl2, b=Dbl1, Epw=Dbl4,
        ' hp=Dbl6, Eaw=Dbl5 and ha=Dbl7, and the result Dbl(3) is displayed, not recomputed.
        Input(nFileNum, Dbl(2)) 'W
        Input(nFileNum, Dbl(1)) 'bz
        Input(nFileNum, Dbl(4)) 'Epw
        Input(nFileNum, Dbl(6)) 'hp
        Input(nFileNum, Dbl(5)) 'Eaw
        Input(nFileNum, Dbl(7)) 'ha
        Input(nFileNum, Dbl(3)) 'Ka
        Input(nFileNum, Dbl(9)) 'nM
        '行2
        WriteSpace(8)
        WriteZW("计算公式:   ", False)
        WriteZW("K", False)
        WriteDownNote("a")
        WriteZW("=(E", False)
        WriteDownNote("pw")
        WriteZW("h", False)
        WriteDownNote("p")
        WriteZW("+Wb/2)/", False)
        WriteZW("E", False)
        WriteDownNote("aw")
        WriteZW("h", False)
        WriteDownNote("a")
        WriteZW(">1.3", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteDownNote("0")
        WriteZWL("", True)
        WriteZWL("", True)
        '行4
        WriteSpace(8)
        WriteZW("其中 h", False)
        WriteDownNote("p ")
        WriteZW(" —— 被动土压力合力点至墙底的距离，取", False)
        WriteZW(Format(Dbl(6), "###0.00") & "m；", False)
        WriteZWL("", True)
        '行5
        WriteSpace(8)
        WriteZW("　　 h", False)
        WriteDownNote("a ")
        WriteZW(" —— 主动土压力合力点至墙底的距离，取", False)
        WriteZW(Format(Dbl(7), "###0.00") & "m；", False)
        WriteZWL("", True)
        '行6
        WriteSpace(8)
        WriteZW("　　 b", False)
        WriteZW(" —— 墙体厚度，取", False)
        WriteZW(Format(Dbl(1), "###0.00") & "m。", False)
        WriteZWL("", True)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("经过计算得到墙体的抗倾覆安全系数", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("K", False)
        WriteDownNote("a")
        WriteZW("=(", False)
        ' Prints (W×b/2.0+Epw×hp)/(Eaw×ha)=Ka, putting the wall-weight term first, unlike the
        ' heading formula.
        WriteZW(Format(Dbl(2), "###0.00") & "×", False)
        WriteZW(Format(Dbl(1), "###0.00") & "/2.0+", False)
        WriteZW(Format(Dbl(4), "###0.00") & "×", False)
        WriteZW(Format(Dbl(6), "###0.00") & ")/(", False)
        WriteZW(Format(Dbl(5), "###0.00") & "×", False)
        WriteZW(Format(Dbl(7), "###0.00") & ")=", False)
        WriteZW(Format(Dbl(3), "###0.00"), False)
        WriteZWL("", True)
        WriteZWL("", True)
        SetRed_Color()
        WriteSpace(8)
        ' With Dbl(9)=1.0 the bound is 1.3, so Ka=1.30 goes to the "less than" branch and only
        ' 1.31 or more passes.
        If Dbl(3) > 1.3 * Dbl(9) Then
            WriteZW("抗倾覆安全系数大于1.3×", False)
            WriteZW(Format(Dbl(9), "###0.00") & "，满足要求！", False)
        Else
            WriteZW("抗倾覆安全系数小于1.3×", False)
            WriteZW(Format(Dbl(9), "###0.00") & "，不满足要求！", False)
        End If
        WriteZWL("", True)
        SetDefault()
    End Sub


End Class
