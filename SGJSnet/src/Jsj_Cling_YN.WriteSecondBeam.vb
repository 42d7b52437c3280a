' Reads the secondary-beam results from an open sequential file and writes them as formatted
' calculation text and images into the report control frmTestMyControl.MyRechTxt1. WriteSecondBeam
' consumes fields with Input strictly in the order they sit in the file, so every read, including
' those inside branches, must match the file's layout or all later values shift. Control runs
' through four report sections: section properties and loads, internal forces, bending strength,
' and overall stability. Values are printed as read and never recomputed here, and a failed check
' clears the shared gblnOpt flag.
Option Strict Off
Option Explicit On
Partial Public Class Jsj_Cling_YN
	Inherits ClsBK
    '控制次梁弯矩图计算和撰写报告
    Private Sub WriteSecondBeam(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim msgInf As String
        ' These six Singles are scratch slots reused for successive reads; each block reloads
        ' them, so T1 means the spacing in one place and the area, load or moment in another.
        Dim T1, T2, t3, r1, w1, t4 As Single '次梁和挂钩钢丝绳计算
        Dim K As Integer
        Dim inti As Integer
        msgInf = ""
        '次梁计算
        Input(nFileNum, msgInf) '说明用的文本
        ' All text below goes to this one rich text control, so the report order follows the order
        ' of the Insert and Write calls exactly.
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, msgInf)
            Input(nFileNum, T1)
            .InsertString("次梁选择" & msgInf & "，间距" & Format$(T1, "###0.00") & "m，其截面特性为", False)
            .InsertLineString("", False)
            ' T1 can be reused here because the spacing has already been written into the sentence
            ' above.
            Input(nFileNum, T1) '工字钢截面积
            Input(nFileNum, t2) '工字钢惯性矩
            Input(nFileNum, t3) '工字钢转动惯量
            Input(nFileNum, r1) '工字钢回转半径
            .InsertString("面积A=" & Format$(T1, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            .InsertString(",惯性矩Ix=" & Format$(t2, "###0.00") & "cm", False)
            WriteUpNote("4", False)
            .InsertString(",转动惯量Wx=" & Format$(t3, "###0.00") & "cm", False)
            WriteUpNote("3", False)
            .InsertString(",回转半径ix=" & Format$(r1, "###0.00") & "cm", False)
            .InsertLineString("", False)
            ' These three plate dimensions are shown with one decimal, unlike the section
            ' properties above, which use two.
            Input(nFileNum, T1)
            Input(nFileNum, t2)
            Input(nFileNum, t3)
            .InsertString("截面尺寸 b=" & Format$(T1, "###0.0") & "mm", False)
            .InsertString(",h=" & Format$(t2, "###0.0") & "mm", False)
            .InsertString(",t=" & Format$(t3, "###0.0") & "mm", False)
            .InsertLineString("", False)
            WriteT3("1.荷载计算", False)
            .InsertLineString("", False)
            Input(nFileNum, T1)
            Input(nFileNum, K)
            .InsertString("(1)面板自重标准值：", False)
            .InsertString("标准值为" & Format$(T1, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            ' t2 is the multiplier and t3 the product; the line shows T1×t2=t3 but takes all three
            ' from the file, so 0.30×2.00 prints "=0.60" only if the file stores 0.60.
            Input(nFileNum, t2)
            Input(nFileNum, t3)
            WriteSpace(12, False)
            .InsertString("Q", False)
            WriteDownNote("1", False)
            .InsertString(" = " & Format$(T1, "###0.00") & "×", False)
            .InsertString(Format$(t2, "###0.00"), False)
            .InsertString("=" & Format$(t3, "###0.00") & "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, T1)
            .InsertString("(2)最大容许均布荷载为", False)
            .InsertString(Format$(T1, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, t2)
            Input(nFileNum, t3)
            WriteSpace(12, False)
            .InsertString("Q", False)
            WriteDownNote("2", False)
            .InsertString(" = " & Format$(T1, "###0.00") & "×", False)
            .InsertString(Format$(t2, "###0.00"), False)
            .InsertString("=" & Format$(t3, "###0.00") & "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, T1)
            .InsertString("(3)型钢自重荷载 Q", False)
            WriteDownNote("3", False)
            .InsertString("=" & Format$(T1, "###0.00") & "kN/m", False)
            .InsertLineString("", False)
            ' Four values feed the load combination q = 1.3×(Q1+Q3)+1.5×Q2, printed in the order
            ' T1, t3, t2, t4; for example Q1=1.00, Q3=0.20, Q2=2.00 gives 1.3×1.20+3.00 = 4.56.
            Input(nFileNum, T1)
            Input(nFileNum, t2)
            Input(nFileNum, t3)
            Input(nFileNum, t4)
            .InsertLineString("经计算得到:", False)
            WriteSpace(12, False)
            .InsertString("q = 1.3×(", False)
            .InsertString("Q", False)
            WriteDownNote("1", False)
            .InsertString("+Q", False)
            WriteDownNote("3", False)
            .InsertString(")+1.5×Q", False)
            WriteDownNote("2", False)
            .InsertString(" = 1.3×(" & Format$(T1, "###0.00") & "+", False)
            .InsertString(Format$(t3, "###0.00") & ")+1.5×", False)
            .InsertString(Format$(t2, "###0.00"), False)
            .InsertString(" = " & Format$(t4, "###0.00") & "kN/m", False)
            .InsertLineString("", False)
            ' P is shown as 1.5×T1, so T1=2.00 should come with t4=3.00 in the file.
            Input(nFileNum, T1)
            Input(nFileNum, t4)
            .InsertString("经计算得到，集中荷载计算值 P = 1.5×", False)
            .InsertString(Format$(T1, "###0.00"), False)
            .InsertString("=" & Format$(t4, "###0.00") & "kN", False)
            .InsertLineString("", False)
            WriteT3("2.内力计算", False)
            .InsertLineString("", False)
            .InsertString("内力按照集中荷载P与均布荷载q作用下的简支梁计算，内侧钢丝绳不计算，计算简图如下", False)
            .InsertLineString("", False)
            ' inti selects the internal-force layout: 0 reads five values and prints the
            ' closed-form moment, while any other value inserts diagrams from strWork and reads
            ' only two values, so the flag and the data after it must agree.
            Input(nFileNum, inti)
            If inti = 0 Then

                Input(nFileNum, T1)
                Input(nFileNum, t2)
                Input(nFileNum, t3)
                Input(nFileNum, r1)
                Input(nFileNum, t4)

                WriteSpace(16, False)
                ' The 0.001 threshold treats a tiny r1 as zero; a larger r1 selects the bitmaps
                ' whose formula carries the extra offset term.
                If r1 > 0.001 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIEA.BMP", 100, 100, True, False)
                Else

                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE5.BMP", 100, 100, True, False)

                End If
                SetDefault(False)
                .InsertString("最大弯矩M的计算公式为", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                If r1 > 0.001 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIEB.BMP", 100, 100, True, False)
                Else

                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE6.BMP", 100, 100, True, False)

                End If
                SetDefault(False)
                ' With q=4.56, l=3.00 and r1 treated as zero, the moment is 4.56×9/8 + 3.00×3.00/4
                ' = 5.13 + 2.25 = 7.38.
                .InsertString("经计算得到，最大弯矩计算值 M = ", False)
                .InsertString(Format$(T1, "###0.00"), False)
                .InsertString("×" & Format$(t3, "###0.00"), False)
                WriteUpNote("2", False)
                .InsertString("/8", False)
                ' The bracket term is printed only for a non-negligible r1; r1=0.50 with t3=3.00
                ' gives 1-4×(0.1667)² ≈ 0.889.
                If r1 > 0.001 Then
                    .InsertString("×[1-4×(" & Format$(r1, "###0.00"), False)
                    .InsertString("/" & Format$(t3, "###0.00") & ")", False)
                    WriteUpNote("2", False)
                    .InsertString("]", False)
                End If

                .InsertString("+" & Format$(t2, "###0.00"), False)

                .InsertString("×" & Format$(t3, "###0.00"), False)
                .InsertString("/4=" & Format$(t4, "###0.00") & "kN.m", False)
                .InsertLineString("", False)
            Else
                .InsertLineString("", False)
                WriteSpace(16, False)
                ' These four WMF files come from the working folder, not from strPath, so they
                ' must already exist there when this branch runs.
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_GBEAM.WMF", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(28, False)
                .InsertString("次梁计算简图", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_GBEAM.WMF", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(28, False)
                .InsertString("次梁支撑梁剪力图(kN)", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_GBEAM.WMF", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(28, False)
                .InsertString("次梁支撑梁弯矩图(kN.m)", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strWork & "VV_GBEAM.WMF", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(28, False)
                .InsertString("次梁支撑梁变形图(mm)", False)
                .InsertLineString("", False)

                ' In this branch only the maximum moment and the maximum support force are read.
                Input(nFileNum, T1)
                Input(nFileNum, t2)
                .InsertString("经过计算得到次梁最大弯矩为" & Format$(T1, "###0.00") & "kN.m", False)
                .InsertLineString("", False)
                .InsertString("经过计算得到次梁最大支点力" & Format$(t2, "###0.00") & "kN", False)

                .InsertLineString("", False)
            End If
            ' Both branches join here, and the next field read must be the steel design strength
            ' whichever branch ran.
            WriteT3("3.抗弯强度计算", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE7.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 3, False)
            WriteDownNote("x", False)
            ' The coefficient 1.05 appears as fixed text here and again as a literal in the
            ' strength expression below, so the two must change together.
            .InsertString(" —— 截面塑性发展系数，取1.05；", False)
            .InsertLineString("", False)
            Input(nFileNum, t4)
            .InsertString("     [f] —— 钢材抗压强度设计值，", False)
            .InsertString("[f] = " & Format$(t4, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            ' Strength is shown as M×10⁶/(1.05×W); M=7.38 and W=49000 give 7380000/51450 ≈ 143.44.
            Input(nFileNum, T1)
            Input(nFileNum, t2)
            Input(nFileNum, t4)
            .InsertString("经过计算得到强度 ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=" & Format$(T1, "###0.00"), False)
            .InsertString("×10", False)
            WriteUpNote("6", False)
            .InsertString("/(1.05×" & Format$(t2, "###0.00"), False)
            .InsertString(")=" & Format$(t4, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, K)
            ' Only the value 1 counts as a pass; any other value prints the failure line and
            ' clears gblnOpt.
            If K = 1 Then
                WriteW("次梁的抗弯强度计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("次梁的抗弯强度计算 σ > [f],不满足要求!", False, True, True)
                '不满足要求
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
            WriteT3("4.整体稳定性计算[主次梁焊接成整体时此部分可以不计算]", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE8.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, K)

            ' A value below 200 selects the formula branch, which reads six values; otherwise the
            ' table branch reads one, so the file's layout depends on this number.
            If K < 200 Then
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，按照下式计算：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE9.BMP", 100, 100, True, False)
                SetDefault(False)
                Input(nFileNum, T1)
                Input(nFileNum, t2)
                Input(nFileNum, t3)
                Input(nFileNum, r1)
                Input(nFileNum, w1)
                Input(nFileNum, t4)
                .InsertString("经过计算得到 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                ' The stability coefficient is printed as 570×T1×t2×235/(t3×r1×w1)=t4, with the
                ' first five values shown to one decimal and the result to two.
                .InsertString("=570×" & Format$(T1, "###0.0"), False)
                .InsertString("×" & Format$(t2, "###0.0") & "×235/", False)
                .InsertString("(" & Format$(t3, "###0.0"), False)
                .InsertString("×" & Format$(r1, "###0.0"), False)
                .InsertString("×" & Format$(w1, "###0.0") & ")=", False)
                .InsertString(Format$(t4, "###0.00"), False)
                .InsertLineString("", False)
            Else
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，查表《钢结构设计标准》(GB50017-2017)附录得到：", False)
                .InsertLineString("", False)
                Input(nFileNum, t4)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("=", False)

                .InsertString(Format$(t4, "###0.00"), False)

                .InsertLineString("", False)
            End If
            ' t4 is read even when K is not 1, so the read position stays the same whether or not
            ' the replacement sentence is printed.
            Input(nFileNum, K)
            Input(nFileNum, t4)
            If K = 1 Then
                .InsertString("由于", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("大于0.6，按照《钢结构设计标准》(GB50017-2017)附录其值用", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                ' The prime mark sets the replaced coefficient apart from the φb computed above.
                WriteUpNote("'", False)
                ' The replaced coefficient is shown to three decimals, matching the divisor in the
                ' stability expression below.
                .InsertString("查表得到其值为" & Format$(t4, "###0.000"), False)
                .InsertLineString("", False)
            End If
            ' Stability stress is M×10⁶/(φb×W); M=7.38, φb=0.850 and W=49000 give 7380000/41650 ≈
            ' 177.19.
            Input(nFileNum, T1)
            Input(nFileNum, t2)
            Input(nFileNum, t3)
            Input(nFileNum, t4)
            .InsertString("经过计算得到强度 ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=" & Format$(T1, "###0.00"), False)
            .InsertString("×10", False)
            WriteUpNote("6", False)
            .InsertString("/(" & Format$(t2, "###0.000"), False)
            .InsertString("×" & Format$(t3, "###0.00"), False)
            .InsertString(")=" & Format$(t4, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, K)
            ' This follows the same pass rule as the strength check, and the failure text also
            ' suggests changing the section or the spacing.
            If K = 1 Then
                WriteW("次梁的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("次梁的稳定性计算 σ> [f],不满足要求!建议重新选择次梁型钢或调整次梁间距！", False, True, True)
                '不满足要求
                gblnOpt = False
            End If
            .InsertLineString("", False)
            ' The routine ends with the same SetDefault call used after each image, so any text
            ' written afterwards starts from that state.
            SetDefault(False)
        End With '控制次梁计算的文本

    End Sub
End Class
