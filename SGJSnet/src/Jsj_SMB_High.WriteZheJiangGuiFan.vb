' Writes a report section on wind load and pole stability, under the cited code clauses, into the
' rich text control frmTestMyControl.MyRechTxt1. Every number comes from a sequential file that
' the caller has already opened, read with Input in a fixed order. nType_SB chooses whether one or
' two lists of pole forces are printed. A later flag, nLx, picks one of two sets of formula images
' and decides whether the stress lines get a 1.05× prefix. The few Single locals are reused as
' scratch for unrelated quantities in each section.
Imports VBA
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraTreeList.Nodes
Imports TXTextControl
Imports Xceed.Document.NET
Imports Xceed.Words.NET
Imports System.Math
Imports System.Web.Script.Serialization

Partial Public Class Jsj_SMB_High
    Inherits ClsBK

    ''' <summary>
    ''' nFileNum must be a file already open for sequential input and positioned at this section's
    ''' data, because each Input advances the file. strPath is joined directly to "BMP\...", so it
    ''' must end with a path separator. Apart from the two effective-length lines, every result
    ''' printed here is a value read from the file, not one computed here.
    ''' </summary>
    Sub WriteZheJiangGuiFan(ByVal nFileNum As Int32, ByVal nType_SB As Int64, ByVal strPath As String)
        Dim wi As Int32
        Dim fW0 As Single, ff As Single

        Dim fuk As Single, fGk As Single
        Dim fLg As Single
        Dim f0 As Single
        Dim fQ As Single
        Dim mc As Single
        Dim nLx As Int32, nLa As Int32
        ' All unqualified InsertString and InsertLineString calls go to this one control, in
        ' order, so text appears exactly in call order.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)

            ' nType_SB = 1 reads and prints one list of nLa forces. Any other value reads two
            ' lists of the same length: forces without pole self-weight, then forces with it.
            If nType_SB = 1 Then
                .InsertString("选取六排立杆投影面内作为计算的各排立杆，其竖向力为", False)
                .InsertLineString("", False)

                ' nLa is the count of values that follow. If it is zero or negative, the loop body
                ' never runs and only the indent and a blank line are written.
                Input(nFileNum, nLa)
                WriteSpace(16, False)

                For wi = 1 To nLa

                    ' Each force is printed as V with a subscript index and three decimals, so
                    ' 12.5 becomes "V1=12.500kN".
                    Input(nFileNum, ff)
                    .InsertString("V", False)
                    WriteDownNote(Format(wi, "#0"), False)
                    .InsertString("=" & Format(ff, "###0.000") & "kN  ", False)
                Next
                .InsertLineString("", False)
            Else

                .InsertString("按照连续梁的计算可以得到投影面内竖向荷载作用下各排立杆的竖向力[不考虑钢管自重]为", False)
                .InsertLineString("", False)

                Input(nFileNum, nLa)
                WriteSpace(16, False)

                For wi = 1 To nLa

                    Input(nFileNum, ff)
                    .InsertString("V", False)
                    WriteDownNote(Format(wi, "#0"), False)
                    .InsertString("=" & Format(ff, "###0.000") & "kN  ", False)
                Next
                .InsertLineString("", False)

                .InsertString("考虑钢管自重各排立杆的竖向力为", False)
                .InsertLineString("", False)

                WriteSpace(16, False)

                ' This second pass reuses nLa from the first list, so in this branch the file must
                ' hold 2×nLa values after the count.
                For wi = 1 To nLa

                    Input(nFileNum, ff)
                    .InsertString("V", False)
                    WriteDownNote(Format(wi, "#0"), False)
                    .InsertString("=" & Format(ff, "###0.000") & "kN  ", False)
                Next
                .InsertLineString("", False)
            End If

            ' The result is stored before its factors: first the Wk value, then three factors.
            ' They are printed as "Wk=uz×us×w0 = a×b×c=result", where the result is the first
            ' number read.
            Input(nFileNum, fGk)

            Input(nFileNum, fuk)
            Input(nFileNum, fLg)
            Input(nFileNum, f0)

            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(fuk, "###0.000") & "×", False, False)
            .InsertString(Format(fLg, "###0.000") & "×", False)
            .InsertString(Format(f0, "###0.000"), False)
            .InsertString("=" & Format(fGk, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)

            .InsertLineString("", False)

            ' The same four locals now hold the wind moment and its three inputs. f0 is printed
            ' twice below, so the line shows it squared over 10.
            Input(nFileNum, fGk)
            Input(nFileNum, fuk)
            Input(nFileNum, fLg)
            Input(nFileNum, f0)

            .InsertString("风荷载产生的弯矩 M" ,   False)
            WriteDownNote("w",False)
            ' fLiveL_XiShu is not read from this file, so it must already hold its value when this
            ' method runs. It is printed with two decimals, unlike the three used elsewhere.
            .InsertString("=0.9×" & Format(fLiveL_XiShu, "###0.00") & _
            "×" & Format(fuk, "###0.000") & _
            "×", False)
            .InsertString(Format(fLg, "###0.000") & _
            "×", False)
            .InsertString(Format(f0, "###0.000") & _
            "×", False)
            .InsertString(Format(f0, "###0.000") & "/10=", False)
            .InsertString(Format(fGk, "###0.000") & "kN.m", False)


            .InsertLineString("", False)

            .InsertString("风荷载计算示意图如下", False)
            .InsertLineString("", False)
            WriteSpace(16, False)

            ' The image is inserted at 100 by 100 with flags True and False. SetDefault(False)
            ' follows each image before text resumes.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_ZheW.BMP", 100, 100, True, False)
            SetDefault(False)

            .InsertString("按照规范4.2.9取整体架体的一排横向支架作为计算单元，计算作用在顶部模板上的水平力F，计算公式为：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe1.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertString("其中 A" ,   False)
            WriteDownNote("F",False)
            .InsertString(" —— 结构模板纵向挡风面积；", False)
            .InsertLineString("", False)

            ' Each parameter is read just before its own line. The resulting F is read after all
            ' three and shown as 0.85×Wk×(AF/La)×la.
            Input(nFileNum, fuk)
            .InsertString("     W" ,   False)
            WriteDownNote("k",False)
            .InsertString(" —— 风荷载标准值，取" & Format(fuk, "###0.000") & "kN/m",   False)
            WriteUpNote("2",False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, fLg)
            .InsertString("     L" ,   False)
            WriteDownNote("a",False)
            .InsertString(" —— 架体的纵向长度，A" ,   False)
            WriteDownNote("F",False)
            .InsertString("/L" ,   False)
            WriteDownNote("a",False)
            .InsertString("=截面高度，取" & Format(fLg, "###0.000") & "m；", False)
            .InsertLineString("", False)

            Input(nFileNum, f0)
            .InsertString("     l" ,   False)
            WriteDownNote("a",False)
            .InsertString(" —— 立杆纵距，取" & Format(f0, "###0.000") & "m；", False)
            .InsertLineString("", False)

            Input(nFileNum, fGk)
            .InsertString("经过计算得到作用在单元顶部模板上的水平力F=", False)
            .InsertString("0.85×" & Format(fuk, "###0.000"), False)
            .InsertString("×" & Format(fLg, "###0.000"), False)
            .InsertString("×" & Format(f0, "###0.000"), False)
            .InsertString("=" & Format(fGk, "###0.000") & "kN", False)
            .InsertLineString("", False)

            .InsertString("按照规范4.2.10风荷载引起的计算单元立杆附加轴力最大计算公式为", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe2.BMP", 100, 100, True, False)
            SetDefault(False)

            ' Here too the result (the maximum extra axial force N1) comes first, followed by F,
            ' H, m and Lb.
            Input(nFileNum, fGk)
            Input(nFileNum, fuk)
            .InsertString("其中 F —— 作用在计算单元顶部模板上的水平力,取" & Format(fuk, "###0.000") & "kN；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLg)
            .InsertString("     H —— 架体高度，取" & Format(fLg, "###0.000") & "m；", False)
            .InsertLineString("", False)
            Input(nFileNum, f0)
            ' m is a count of poles, so it is formatted with no decimals. It also appears that way
            ' in the N1 line, for example "/[(4+1)×…".
            .InsertString("     m —— 计算单元中附加轴力为压力的立杆数，取" & Format(f0, "###0") & "；", False)
            .InsertLineString("", False)
            Input(nFileNum, fQ)
            .InsertString("     L" ,   False)
            WriteDownNote("b",False)
            .InsertString(" —— 架体的横向长度，取" & Format(fQ, "###0.000") & "m；", False)
            .InsertLineString("", False)

            .InsertString("经过计算得到立杆附加轴力最大值为 N" ,   False)
            WriteDownNote("1",False)
            .InsertString("=3×" & Format(fuk, "###0.000"), False)
            .InsertString("×" & Format(fLg, "###0.000"), False)
            .InsertString("/[(" & Format(f0, "###0") , False)
            .InsertString("+1)×" & Format(fQ, "###0.000"), False)
            .InsertString("]=" & Format(fGk, "###0.000") & "kN", False)

            .InsertLineString("", False)
            ' nLx is read once here and controls three later places: which formula images are
            ' shown (CAL_Zhe3–5 when zero, CAL_Zhe6–8 otherwise) and whether each of the three
            ' stress lines starts with "1.05×".
            Input(nFileNum, nLx)


            If nLx = 0 Then
                .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe3.BMP", 100, 100, True, False)
                SetDefault(False)

                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe4.BMP", 100, 100, True, False)

                SetDefault(False)
                .InsertString("考虑风荷载作用在模板上，对立杆产生的附加轴力时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe5.BMP", 100, 100, True, False)

                SetDefault(False)

            Else
                .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe6.BMP", 100, 100, True, False)
                SetDefault(False)

                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe7.BMP", 100, 100, True, False)

                SetDefault(False)
                .InsertString("考虑风荷载作用在模板上，对立杆产生的附加轴力时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe8.BMP", 100, 100, True, False)
                SetDefault(False)


            End If

            Input(nFileNum, fGk)
            .InsertString("其中 N" ,   False)
            WriteDownNote("ut",False)
            .InsertString(" —— 立杆的轴心压力最大值，取" & Format(fGk, "###0.000") & "kN；", False)
            .InsertLineString("", False)
            ' This value is read but not printed, because the stability-factor symbol is drawn as
            ' an image. The read still has to stay, so the following inputs line up.
            Input(nFileNum, fGk)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l" ,   False)
            WriteDownNote("0",False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            Input(nFileNum, fGk)
            .InsertString("      i —— 计算立杆的截面回转半径，取" & Format(fGk, "###0.000") & "cm；", False)
            .InsertLineString("", False)
            Input(nFileNum, fGk)
            .InsertString("      A —— 立杆净截面面积，取" & Format(fGk, "###0.000") & "cm",   False)
            WriteUpNote("2",False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, fGk)
            .InsertString("      W —— 立杆净截面抵抗矩，取" & Format(fGk, "###0.000") & "cm",   False)
            WriteUpNote("3",False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, fGk)
            .InsertString("      M" ,   False)
            WriteDownNote("W",False)
            .InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，取" & Format(fGk, "###0.000") & "kN.m；", False)
            .InsertLineString("", False)

            Input(nFileNum, fGk)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            ' [f] is printed with two decimals, unlike most other parameters in this section.
            .InsertString("[f] = " & Format(fGk, "###0.00") & "N/mm",   False)
            WriteUpNote("2",False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, fGk)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & _
             Format(fGk, "###0.00") & "m；", False)
            .InsertLineString("", False)

            ' These are the five effective-length inputs, in order: the chosen l0, h, a, k and u.
            ' The l0 shown on the first line is the file's value, not the larger of the two
            ' results computed below.
            Input(nFileNum, fGk)
            Input(nFileNum, fuk)
            Input(nFileNum, fLg)
            Input(nFileNum, f0)
            Input(nFileNum, ff)
            .InsertString("      l" ,   False)
            WriteDownNote("0",False)
            .InsertString(" —— 计算长度，按照表达式计算的结果取最大值，取" & Format(fGk, "###0.000") & "m；", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("      l",   False)
            WriteDownNote("0",False)
            .InsertString(" = h + 2×a=" & Format(fuk, "###0.000"), False)
            .InsertString("+2×" & Format(fLg, "###0.000"), False)
            ' h+2a is computed here rather than read. With h=1.5 and a=0.2 the line shows
            ' 1.500+2×0.200=1.900m.
            .InsertString("=" & Format(fuk + 2 * fLg, "###0.000") & "m；", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("      l",   False)
            WriteDownNote("0",False)
            .InsertString(" = kuh =" & Format(f0, "###0.000"), False)
            .InsertString("×" & Format(ff, "###0.000"), False)
            .InsertString("×" & Format(fuk, "###0.000"), False)
            ' k·u·h is computed as fuk*f0*ff. With k=1.155, u=1.3 and h=1.5 it prints 2.252m.
            .InsertString("=" & Format(fuk * f0 * ff, "###0.000") & "m；", False)
            .InsertLineString("", False)
            .InsertString("     k —— 计算长度附加系数，按规范附录D采用，k=" & Format(f0, "###0.000") & "；", False)
            .InsertLineString("", False)

            .InsertString("     u —— 考虑支架整体稳定因素的单杆等效计算长度系数，按规范附录D采用，u=" & Format(ff, "###0.000") & "；", False)
            .InsertLineString("", False)

            .InsertLineString("", False)


            ' These five values are the stress, N, φ, A and a final denominator factor. The stress
            ' printed after "=" is the file's value, not a quotient computed from the others.
            Input(nFileNum, fGk)
            Input(nFileNum, fuk)
            Input(nFileNum, fLg)
            Input(nFileNum, f0)
            Input(nFileNum, ff)

            .InsertString("不考虑风荷载的计算立杆稳定性结果：", True)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            If nLx = 0 Then
                ' Converting to newtons and square millimetres: N in kN is multiplied by 1000
                ' (10.5 becomes 10500). A in cm² is multiplied by 100 (4.24 becomes 424), so the
                ' result comes out in N/mm².
                .InsertString("=" & Format(fuk * 1000, "###0"), False)
            Else
                .InsertString("=1.05×" & Format(fuk * 1000, "###0"), False)
            End If
            .InsertString("/(" & Format(fLg, "###0.000") , False)
            .InsertString("×" & Format(f0 * 100, "###0") , False)
            .InsertString("×" & Format(ff, "###0.000"), False)
            .InsertString(")=" & Format(fGk, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)

            .InsertString("，", False)

            ' wi, the loop counter earlier, now holds a pass flag. Exactly 1 prints the
            ' "satisfied" verdict, and any other value prints the "not satisfied" one. The first
            ' argument to WriteW follows the same flag.
            Input(nFileNum, wi)
            If wi = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, True)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求!", False, True, True)
            End If
            .InsertLineString("", False)
            SetDefault(False)

            ' There are seven values here. mc is read last but printed inside the axial term's
            ' denominator, before the moment term, so the read order and the print order differ.
            Input(nFileNum, fGk)
            Input(nFileNum, fuk)
            Input(nFileNum, fLg)
            Input(nFileNum, f0)
            Input(nFileNum, ff)
            Input(nFileNum, fW0)
            Input(nFileNum, mc)

            .InsertString("考虑风荷载的计算立杆稳定性结果：", True)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            If nLx = 0 Then
                .InsertString("=" & Format(fuk * 1000, "###0"), False)
            Else
                .InsertString("=1.05×" & Format(fuk * 1000, "###0"), False)
            End If


            .InsertString("/(" & Format(fLg, "###0.000"), False)
            .InsertString("×" & Format(f0 * 100, "###0"), False)
            .InsertString("×" & Format(mc, "###0.000"), False)
            ' The moment is converted from kN·m to N·mm by multiplying by 10⁶ (0.12 becomes
            ' 120000). W in cm³ is multiplied by 1000 (4.49 becomes 4490), so the quotient is in
            ' N/mm².
            .InsertString(")+" & Format(ff * 1000 * 1000, "###0"), False)

            .InsertString("/" & Format(fW0 * 1000, "###0"), False)
            .InsertString("=" & Format(fGk, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)

            .InsertString("，", False)

            Input(nFileNum, wi)

            If wi = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, True)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求!", False, True, True)
            End If
            .InsertLineString("", False)
            SetDefault(False)


            ' This section reads six values: the stress, N, the extra axial force N1, φ, A and a
            ' last factor. Both forces are multiplied by 1000 and summed inside parentheses in the
            ' numerator.
            Input(nFileNum, fGk)
            Input(nFileNum, fuk)
            Input(nFileNum, fLg)
            Input(nFileNum, f0)
            Input(nFileNum, ff)
            Input(nFileNum, fW0)
            .InsertString("考虑风荷载作用在模板上，对立杆产生的附加轴力时，立杆稳定性结果：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            If nLx = 0 Then
                ' When nLx is nonzero, 1.05× multiplies the whole bracketed sum (N+N1), not just
                ' N.
                .InsertString("=(" & Format(fuk * 1000, "###0"), False)
            Else
                .InsertString("=1.05×(" & Format(fuk * 1000, "###0"), False)
            End If

            .InsertString("+" & Format(fLg * 1000, "###0"), False)
            .InsertString(")/(" & Format(f0, "###0.000"), False)
            .InsertString("×" & Format(ff * 100, "###0"), False)
            .InsertString("×" & Format(fW0, "###0.000"), False)
            .InsertString(")=" & Format(fGk, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)

            .InsertString("，", False)

            ' This is the third pass/fail flag, read the same way as the earlier two. Its text is
            ' identical to the second check's, so the two wind verdicts can be told apart only by
            ' their heading lines.
            Input(nFileNum, wi)

            If wi = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, True)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求!", False, True, True)
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub

End Class
