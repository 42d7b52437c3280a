' These routines write the timber joist part of a calculation report into the shared rich-text
' control frmTestMyControl.MyRechTxt1, taking every number from a file that is already open as
' nFileNum. WriteWood_DuoKua inserts five diagrams, then prints support reactions and strength
' checks. WriteWood_SanKua prints the closed-form formulas for a three-span, simple or two-span
' beam. WriteWood_JZ_SanKua adds the bending check under a concentrated load. Each Input call
' consumes the next value in the file, so the read order must match the order the file was written
' in. A failed check clears gblnOpt, and nothing here sets it back to True.
Imports DevExpress.XtraEditors
Partial Public Class AppSlabJH
    Inherits ClsBK



    '-----------------------------------------------------------------------------------------------
    '@描述：
    '本函数用于输出木龙骨部分计算书
    '-----------------------------------------------------------------------------------------------
    Private Sub WriteWood_DuoKua(ByVal nMM_WMF As Integer, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        Dim i As Integer

        Dim fTemp1 As Single
        Dim fTemp2 As Single
        Dim fTemp3 As Single
        Dim fTemp4 As Single
        ' rtf is only a local alias for the shared control; each insert appends in sequence, so
        ' the order of the calls below fixes the layout of the report.
        Dim rtf As MyRechTxt2 = frmTestMyControl.MyRechTxt1


        '输入龙骨计算的结果
        '输出图片
        WriteSpace(16, False)
        ' When nMM_WMF is 1 the *_LBEAM images are used, otherwise the *_CBEAM ones; the path is
        ' plain concatenation, so strWork must already end with a directory separator.
        If nMM_WMF = 1 Then
            PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strWork & "CA_CBEAM.WMF", 100, 100, True, False)
        End If
        SetDefault(False)
        ' Each diagram block follows one pattern: indent 16 spaces, insert the image, reset the
        ' format, indent 28 spaces, then write the caption line.
        WriteSpace(28, False)
        rtf.InsertString("龙骨计算简图", False)
        rtf.InsertLineString("", False)

        WriteSpace(16, False)
        If nMM_WMF = 1 Then
            PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strWork & "MM_CBEAM.WMF", 100, 100, True, False)
        End If
        SetDefault(False)
        WriteSpace(28, False)
        rtf.InsertString("龙骨弯矩图(kN.m)", False)
        rtf.InsertLineString("", False)

        WriteSpace(16, False)
        If nMM_WMF = 1 Then
            PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strWork & "QQ_CBEAM.WMF", 100, 100, True, False)
        End If
        SetDefault(False)
        WriteSpace(28, False)
        rtf.InsertString("龙骨剪力图(kN)", False)
        rtf.InsertLineString("", False)


        ' This sentence introduces the two deflection diagrams that follow, which are drawn under
        ' the standard static loads.
        rtf.InsertString("变形的计算按照规范要求采用静荷载标准值，受力图与计算结果如下：", False)
        rtf.InsertLineString("", False)

        WriteSpace(16, False)
        If nMM_WMF = 1 Then
            PowerBmp.Pow_InsertBmpFile(strWork & "CV_LBEAM.WMF", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strWork & "CV_CBEAM.WMF", 100, 100, True, False)
        End If
        SetDefault(False)
        WriteSpace(28, False)
        rtf.InsertString("变形计算受力图", False)
        rtf.InsertLineString("", False)

        WriteSpace(16, False)
        If nMM_WMF = 1 Then
            PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strWork & "VV_CBEAM.WMF", 100, 100, True, False)
        End If
        SetDefault(False)
        WriteSpace(28, False)
        rtf.InsertString("龙骨变形图(mm)", False)
        rtf.InsertLineString("", False)

        rtf.InsertString("经过计算得到从左到右各支座力分别为", False)
        rtf.InsertLineString("", False)

        i = 0
        Dim N As Integer = 0
        Dim fTemp As Single
        Dim j As Integer

        ' The count comes first, then exactly N reactions are read; if N is 0 or negative the loop
        ' is skipped and no reactions are printed. For example, N=3 gives lines N1, N2 and N3 with
        ' the index written by WriteDownNote, and a value of 12.3456 is printed as 12.346kN.
        Input(nFileNum, N)
        For j = 1 To N
            Input(nFileNum, fTemp)
            WriteSpace(16, False)
            rtf.InsertString("N", False)
            WriteDownNote(Format(j, "###0"), False)
            rtf.InsertString("=" & Format(fTemp, "###0.000") + "kN", False)
            rtf.InsertLineString("", False)
            If fTemp < 0 Then
                i = 1
            End If

        Next

        rtf.InsertLineString("", False)

        ' The next three values are, in order, the maximum moment, the maximum support force and
        ' the maximum deflection.
        Input(nFileNum, fTemp1)
        Input(nFileNum, fTemp2)
        Input(nFileNum, fTemp3)

        rtf.InsertString("经过计算得到最大弯矩 M= ", False)
        rtf.InsertString(Format(fTemp1, "###0.000") + "kN.m", False)
        rtf.InsertLineString("", False)

        rtf.InsertString("经过计算得到最大支座 F= ", False)
        rtf.InsertString(Format(fTemp2, "###0.000") + "kN", False)
        rtf.InsertLineString("", False)

        rtf.InsertString("经过计算得到最大变形 V= ", False)
        rtf.InsertString(Format(fTemp3, "###0.000") + "mm", False)
        rtf.InsertLineString("", False)
        '输入截面验算部分的内容

        rtf.InsertString("龙骨的截面力学参数为", False)
        rtf.InsertLineString("", False)
        ' WritePlateSect reads from the same file number, so it must stay at this exact point in
        ' the read sequence; moving it would shift every value read after it.
        WritePlateSect(nFileNum)
        rtf.InsertLineString("", False)

        rtf.InsertLineString("(1)龙骨抗弯强度计算", False)

        ' The file order is M, W, computed stress, allowable stress; that is why fTemp4 is printed
        ' as the result and fTemp3 as the limit.
        Input(nFileNum, fTemp1)
        Input(nFileNum, fTemp2)
        Input(nFileNum, fTemp4)
        Input(nFileNum, fTemp3)

        ' When Bln is True, the formula carries the coefficient fXisu to two decimals, so 0.9
        ' appears as "0.90×"; when it is False, the plain M/W form is shown.
        If Bln = False Then
            rtf.InsertString("抗弯计算强度 f = M/W = ", False)
        Else
            WriteZW_U_D("抗弯计算强度 f = γ&0&M/W = " + Format(fXisu, "###0.00") + "×", False, False)
        End If
        ' M is read in kN.m and is displayed multiplied by 10 to the 6th so that, divided by W
        ' (one decimal), the result reads in N/mm².
        rtf.InsertString(Format(fTemp1, "###0.000") & "×10", False)
        WriteUpNote("6", False)
        rtf.InsertString("/" & Format(fTemp2, "###0.0") & "", False)
        rtf.InsertString("=" & Format(fTemp4, "###0.00") + "N/mm", False)
        WriteUpNote("2", False)
        rtf.InsertLineString("", False)
        ' The pass flag is read into i and overwrites its earlier value. Only 1 counts as a pass;
        ' any other value prints the failure text and clears gblnOpt.
        Input(nFileNum, i)
        If i = 1 Then
            WriteW("龙骨的抗弯计算强度小于" + Format(fTemp3, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("龙骨的抗弯计算强度大于" + Format(fTemp3, "###0.0") + "N/mm#2#,不满足要求!建议增加龙骨根数或减小立杆纵距！", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)

        rtf.InsertLineString("(2)龙骨抗剪计算", False)
        rtf.InsertLineString("", False)
        rtf.InsertString("截面抗剪强度必须满足:", False)
        rtf.InsertLineString("", False)
        WriteSpace(32, False)

        ' The shear values arrive as Q, b, h and the computed T, and they fill the 3Q/(2bh)
        ' expression in that order.
        Input(nFileNum, fTemp1)
        Input(nFileNum, fTemp2)
        Input(nFileNum, fTemp3)
        Input(nFileNum, fTemp4)

        If Bln = False Then
            rtf.InsertString("T = 3Q/2bh < [T]", False)
            rtf.InsertLineString("", False)
            rtf.InsertString("截面抗剪强度计算值 T=3×", False)
        Else
            WriteZW_U_D("T = 3γ&0&Q/2bh < [T]", False, False)

            rtf.InsertLineString("", False)
            rtf.InsertString("截面抗剪强度计算值 T=3×" + Format(fXisu, "###0.00") + "×", False)
        End If
        rtf.InsertString(Format(fTemp1, "###0.000") & "/(2×", False)
        rtf.InsertString(Format(fTemp2, "###0.00") & "×", False)
        rtf.InsertString(Format(fTemp3, "###0.00") & ")=", False)
        rtf.InsertString(Format(fTemp4, "###0.000") + "N/mm", False)
        WriteUpNote("2", False)
        rtf.InsertLineString("", False)

        ' The allowable shear stress is read first and the pass flag second.
        Input(nFileNum, fTemp1)
        rtf.InsertString("截面抗剪强度设计值 [T]=", False)
        rtf.InsertString(Format(fTemp1, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtf.InsertLineString("", False)
        Input(nFileNum, i)
        If i = 1 Then
            WriteW("龙骨的抗剪强度计算满足要求!", True, True, False)
        Else
            WriteW("龙骨的抗剪强度计算不满足要求!", False, True, True)
            gblnOpt = False
        End If
        rtf.InsertLineString("", False)

        SetDefault(False)
        rtf.InsertLineString("(3)龙骨挠度计算", False)
        ' The first read is the maximum deflection; the second is the value printed in front of
        ' "/400" in the limit message.
        Input(nFileNum, fTemp1)
        rtf.InsertString("最大变形 v =", False)
        rtf.InsertString(Format(fTemp1, "###0.000") & "mm", False)
        rtf.InsertLineString("", False)
        Input(nFileNum, fTemp1)

        Input(nFileNum, i)
        If i = 1 Then
            WriteW("龙骨的最大挠度小于" + Format(fTemp1, "###0.0") + "/400(木方时取250),满足要求!", True, True, False)
        Else
            WriteW("龙骨的最大挠度大于" + Format(fTemp1, "###0.0") + "/400(木方时取250),不满足要求!建议增加龙骨根数或减小立杆纵距！", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        ' Setting rtf to Nothing only drops this local reference; the form's control itself is
        ' untouched.
        rtf = Nothing
    End Sub
    '-----------------------------------------------------------------------------------------------
    '@描述：
    '本函数用于输出木龙骨部分计算书
    '-----------------------------------------------------------------------------------------------
    Private Sub WriteWood_SanKua(ByVal nMM_WMF As Integer, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        Dim j As Integer, fTemp1 As Single
        Dim Fmax As Integer, fTemp2 As Single, fT3 As Single
        Dim fBuff As Single, fM_DY1 As Single
        Dim rtf As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        Dim fV As Single


        '输入龙骨计算的结果

        '------------------------------------- QUOTE
        '最大正弯矩、最大负弯矩或者最大弯矩计算公式
        '------------------------------------- QUOTE 

        Input(nFileNum, j)
        ' The span code j is read once and drives every formula choice below. A value of 1 means
        ' three-span continuous, 2 means simply supported, and any other value falls to two-span
        ' continuous.
        If j = 1 Then
            rtf.InsertString("按照三跨连续梁计算，", False)
        ElseIf j = 2 Then
            rtf.InsertString("按照简支梁计算，", False)
        Else
            rtf.InsertString("按照两跨连续梁计算，", False)
        End If

        rtf.InsertString("计算公式如下:", False)
        rtf.InsertLineString("", False)

        ' Each formula line consumes three values; here they are P, l and the resulting q, all
        ' printed as read.
        Input(nFileNum, fTemp1)
        Input(nFileNum, fBuff)
        Input(nFileNum, fTemp2)
        rtf.InsertString("均布荷载 q = P/l = ", False)
        rtf.InsertString(Format(fTemp1, "###0.000") & "/", False)
        rtf.InsertString(Format(fBuff, "###0.000") & "=", False)
        rtf.InsertString(Format(fTemp2, "###0.000") & "kN/m", False)
        rtf.InsertLineString("", False)

        ' The order is l, q, M, and l is printed twice to form l². For example, j=1 with q=2.00
        ' and l=0.90 prints "0.1×2.00×0.90×0.90=" followed by M from the file; nothing is
        ' recomputed.
        Input(nFileNum, fTemp1)
        Input(nFileNum, fBuff)
        Input(nFileNum, fTemp2)
        If j = 1 Then
            rtf.InsertString("最大弯矩 M = 0.1ql", False)
        ElseIf j = 2 Then
            ' The simple beam and the two-span beam share the 0.125 moment coefficient, so these
            ' two branches print the same text.
            rtf.InsertString("最大弯矩 M = 0.125ql", False)
        Else
            rtf.InsertString("最大弯矩 M = 0.125ql", False)
        End If

        WriteUpNote("2", False)

        If j = 1 Then
            rtf.InsertString("=0.1×" & Format(fBuff, "###0.00"), False)
        ElseIf j = 2 Then
            rtf.InsertString("=0.125×" & Format(fBuff, "###0.00"), False)
        Else
            rtf.InsertString("=0.125×" & Format(fBuff, "###0.00"), False)
        End If

        rtf.InsertString("×" & Format(fTemp1, "###0.00"), False)
        rtf.InsertString("×" & Format(fTemp1, "###0.00"), False)
        rtf.InsertString("=" & Format(fTemp2, "###0.000") + "kN.m", False)
        rtf.InsertLineString("", False)

        ' The shear coefficients are 0.6, 0.5 and 0.625 for the three span codes; q is printed
        ' before l.
        Input(nFileNum, fTemp1)
        Input(nFileNum, fBuff)
        Input(nFileNum, fTemp2)
        If j = 1 Then
            rtf.InsertString("最大剪力 Q=0.6ql = 0.6×", False)
        ElseIf j = 2 Then
            rtf.InsertString("最大剪力 Q=0.5ql = 0.5×", False)
        Else
            rtf.InsertString("最大剪力 Q=0.625ql = 0.625×", False)
        End If
        rtf.InsertString(Format(fBuff, "###0.000") & "×", False)
        rtf.InsertString(Format(fTemp1, "###0.000") & "=", False)
        rtf.InsertString(Format(fTemp2, "###0.000") & "kN", False)
        rtf.InsertLineString("", False)

        ' The support force coefficients follow the same span code, giving 1.1, 1.0 or 1.25 times
        ' ql.
        Input(nFileNum, fTemp1)
        Input(nFileNum, fBuff)
        Input(nFileNum, fTemp2)
        If j = 1 Then
            rtf.InsertString("最大支座力 N=1.1ql = 1.1×", False)
        ElseIf j = 2 Then
            rtf.InsertString("最大支座力 N=1.0ql = 1.0×", False)
        Else
            rtf.InsertString("最大支座力 N=1.25ql = 1.25×", False)
        End If

        rtf.InsertString(Format(fBuff, "###0.000") & "×", False)
        rtf.InsertString(Format(fTemp1, "###0.000") & "=", False)
        rtf.InsertString(Format(fTemp2, "###0.000") & "kN", False)
        rtf.InsertLineString("", False)

        rtf.InsertString("龙骨的截面力学参数为", False)
        rtf.InsertLineString("", False)
        ' This call must also stay at this point in the read sequence, because the section data
        ' sits here in the file.
        WritePlateSect(nFileNum)

        rtf.InsertLineString("", False)
        WriteT3("(1)龙骨抗弯强度计算", False)
        rtf.InsertLineString("", False)

        ' As in the multi-span routine, the values are M, W, computed stress and limit; fM_DY1 is
        ' the printed result and fT3 is the limit.
        Input(nFileNum, fTemp1)
        Input(nFileNum, fBuff)
        Input(nFileNum, fM_DY1)
        Input(nFileNum, fT3)
        If Bln = False Then
            rtf.InsertString("抗弯计算强度 f = M/W = ", False)
        Else
            WriteZW_U_D("抗弯计算强度 f = γ&0&M/W = " + Format(fXisu, "###0.00") + "×", False, False)
        End If

        rtf.InsertString(Format(fTemp1, "###0.000") & "×10", False)
        WriteUpNote("6", False)
        rtf.InsertString("/" & Format(fBuff, "###0.0") & "", False)
        rtf.InsertString("=" & Format(fM_DY1, "###0.00") + "N/mm", False)
        WriteUpNote("2", False)
        rtf.InsertLineString("", False)

        ' Despite its name, Fmax holds the integer pass flag, where 1 means the check is
        ' satisfied.
        Input(nFileNum, Fmax)
        If Fmax = 1 Then
            WriteW("龙骨的抗弯计算强度小于" + Format(fT3, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("龙骨的抗弯计算强度大于" + Format(fT3, "###0.0") + "N/mm#2#,不满足要求!建议增加龙骨根数或减小立杆纵距！", False, True, True)

            gblnOpt = False
        End If
        rtf.InsertLineString("", False)

        SetDefault(False)
        WriteT3("(2)龙骨抗剪计算", False)
        rtf.InsertLineString("", False)
        rtf.InsertString("最大剪力的计算公式如下:", False)
        rtf.InsertLineString("", False)
        WriteSpace(32, False)

        If j = 1 Then
            rtf.InsertString("Q = 0.6ql", False)
        ElseIf j = 2 Then
            rtf.InsertString("Q = 0.5ql", False)
        Else
            rtf.InsertString("Q = 0.625ql", False)
        End If
        rtf.InsertLineString("", False)
        rtf.InsertString("截面抗剪强度必须满足:", False)
        rtf.InsertLineString("", False)

        ' The values are Q, b, h and the computed shear stress, shown with two decimals for the
        ' inputs and three for the result.
        Input(nFileNum, fTemp1)
        Input(nFileNum, fBuff)
        Input(nFileNum, fTemp2)
        Input(nFileNum, fM_DY1)

        WriteSpace(32, False) '由于WriteZW_U_D 函数有自动回车功能，应将光标向后移动OutTextSpace宽空格
        If Bln = False Then
            rtf.InsertString("T = 3Q/2bh < [T]", False)
            rtf.InsertLineString("", False)
            rtf.InsertString("截面抗剪强度计算值 T=3×", False)
        Else
            WriteZW_U_D("T = 3γ&0&Q/2bh < [T]", False, False)

            rtf.InsertLineString("", False)
            rtf.InsertString("截面抗剪强度计算值 T=3×" + Format(fXisu, "###0.00") + "×", False)

        End If

        rtf.InsertString(Format(fTemp1, "###0.00") & "/(2×", False)
        rtf.InsertString(Format(fBuff, "###0.00") & "×", False)
        rtf.InsertString(Format(fTemp2, "###0.00") & ")=", False)
        rtf.InsertString(Format(fM_DY1, "###0.000") + "N/mm", False)
        WriteUpNote("2", False)
        rtf.InsertLineString("", False)

        Input(nFileNum, fTemp1)
        rtf.InsertString("截面抗剪强度设计值 [T]=", False)
        rtf.InsertString(Format(fTemp1, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtf.InsertLineString("", False)
        Input(nFileNum, Fmax)
        If Fmax = 1 Then
            WriteW("龙骨的抗剪强度计算满足要求!", True, True, False)
        Else
            WriteW("龙骨的抗剪强度计算不满足要求!", False, True, True)
            gblnOpt = False
        End If
        rtf.InsertLineString("", False)

        SetDefault(False)
        WriteT3("(3)龙骨挠度计算", False)
        rtf.InsertLineString("", False)
        ' Five values are read: q, l, the two denominator factors and the final deflection fV.
        Input(nFileNum, fTemp1)
        Input(nFileNum, fBuff)
        Input(nFileNum, fTemp2)
        Input(nFileNum, fM_DY1)

        Input(nFileNum, fV)
        rtf.InsertString("挠度计算按照规范要求采用静荷载标准值，", False)

        rtf.InsertLineString("", False)
        rtf.InsertLineString("均布荷载通过变形受力计算的最大支座力除以龙骨计算跨度(即龙骨下小横杆间距)", False)

        rtf.InsertString("得到q=", False)
        rtf.InsertString(Format(fTemp1, "###0.000") & "kN/m", False)
        rtf.InsertLineString("", False)

        If j = 1 Then
            WriteZW_U_D("最大变形v=0.677ql#4#/100EI=0.677×", False, False)
        ElseIf j = 2 Then
            ' Writing 5/3.84 keeps the shared "/(100×" denominator valid, because (5/3.84)/100
            ' equals 5/384.
            WriteZW_U_D("最大变形v=5ql#4#/384EI=5/3.84×", False, False)
        Else
            WriteZW_U_D("最大变形v=0.521ql#4#/100EI=0.521×", False, False)
        End If
        rtf.InsertString(Format(fTemp1, "###0.000") & "×", False)
        rtf.InsertString(Format(fBuff, "###0.0") & "", False)
        WriteUpNote("4", False)
        rtf.InsertString("/(100×" & Format(fTemp2, "###0.00"), False)

        rtf.InsertString("×" & Format(fM_DY1, "###0.0") + ")", False)
        rtf.InsertString("=" & Format(fV, "###0.000") + "mm", False)
        rtf.InsertLineString("", False)
        ' This value is the base printed before "/400" in the limit text, and the pass flag
        ' follows it.
        Input(nFileNum, fTemp1)

        Input(nFileNum, Fmax)
        If Fmax = 1 Then
            WriteW("龙骨的最大挠度小于" + Format(fTemp1, "###0.0") + "/400(木方时取250),满足要求!", True, True, False)
        Else
            WriteW("龙骨的最大挠度大于" + Format(fTemp1, "###0.0") + "/400(木方时取250),不满足要求!建议增加龙骨根数或减小立杆纵距！", False, True, True)
            gblnOpt = False
            '输出不满足的信息,建议更换断面或加密龙骨
        End If
        rtf.InsertLineString("", False)
        SetDefault(False)

        rtf = Nothing
    End Sub
    '-----------------------------------------------------------------------------------------------
    '@描述：
    '本函数用于输出木龙骨部分计算书
    '-----------------------------------------------------------------------------------------------
    Private Sub WriteWood_JZ_SanKua(ByVal nMM_WMF As Integer, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        Dim fTemp2 As Single, fTemp1 As Single, fTemp3 As Single, fM_DY1 As Single, N As Integer
        Dim fBuff As Single, fTemp4 As Single, fTemp5 As Single, nTypeNum As Integer
        Dim rtf As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        ' nTypeNum uses the same span coding as j in WriteWood_SanKua: 1, 2 or any other value.
        Input(nFileNum, nTypeNum)

        WriteT3("(4)2.5kN集中荷载作用下抗弯强度计算", False)

        rtf.InsertLineString("", False)
        ' N selects the governing location. For type 1, N=0 means the midspan formula; for the
        ' two-span case, N=0 means the support formula; type 2 ignores N.
        Input(nFileNum, N)
        If nTypeNum = 1 Then
            If N = 0 Then
                rtf.InsertString("经过计算得到跨中最大弯矩计算公式为 M = ", False)
                rtf.InsertString("0.2Pl+0.08ql", False)
            Else
                rtf.InsertString("经过计算得到中间跨支座最大弯矩计算公式为 M = ", False)
                rtf.InsertString("0.1Pl+0.1ql", False)
            End If
        ElseIf nTypeNum = 2 Then
            rtf.InsertString("最大弯矩计算公式为 M = ", False)
            rtf.InsertString("0.25Pl+0.125ql", False)
        Else
            If N = 0 Then
                rtf.InsertString("经过计算得到中间跨支座最大弯矩计算公式为 M = ", False)
                rtf.InsertString("0.094Pl+0.125ql", False)
            Else
                rtf.InsertString("经过计算得到跨中最大弯矩计算公式为 M = ", False)
                rtf.InsertString("0.203Pl+0.07ql", False)
            End If

        End If
        WriteUpNote("2", False)
        rtf.InsertString("", False)
        rtf.InsertLineString("", False)

        ' This line is fixed text; the 0.9 and 2.5kN are not taken from the file.
        rtf.InsertString("考虑荷载重要性系数0.9，集中荷载 P = 0.9×2.5kN", False)
        rtf.InsertLineString("", False)

        ' The seven values fill M = coefficient×factor×0.9×2.5×l + coefficient×(product)×l×l;
        ' fTemp5 is printed as l in all three places, and fM_DY1 is the total.
        Input(nFileNum, fTemp1)
        Input(nFileNum, fBuff)
        Input(nFileNum, fTemp2)
        Input(nFileNum, fTemp4)
        Input(nFileNum, fTemp3)
        Input(nFileNum, fTemp5)
        Input(nFileNum, fM_DY1)
        rtf.InsertLineString("经计算得到: ", False)
        rtf.InsertString("M=" & Format(fTemp2, "###0.000"), False)
        rtf.InsertString("×"c & Format(fBuff, "###0.00") & "×0.9×2.5", False)

        rtf.InsertString("×"c & Format(fTemp5, "###0.000") & "+"c, False)
        rtf.InsertString("" & Format(fTemp4, "###0.000"), False)
        ' This product is the only arithmetic done locally. For example, fTemp1=1.2 and fTemp3=1.5
        ' print as 1.800; every other number, including the total, is shown exactly as read.
        rtf.InsertString("×"c & Format(fTemp1 * fTemp3, "###0.000"), False)
        rtf.InsertString("×"c & Format(fTemp5, "###0.000"), False)
        rtf.InsertString("×"c & Format(fTemp5, "###0.000"), False)
        rtf.InsertString("=" + Format(fM_DY1, "###0.000") + "kN.m", False)
        rtf.InsertLineString("", False)

        ' The same variables are reused for M, W, computed stress and limit. This check has no Bln
        ' branch, so it always shows the plain M/W form.
        Input(nFileNum, fTemp3)
        Input(nFileNum, fTemp5)
        Input(nFileNum, fM_DY1)
        Input(nFileNum, fTemp2)
        rtf.InsertString("抗弯计算强度 f = M/W = ", False)
        rtf.InsertString("" & Format(fTemp3, "###0.000") + "×10", False)
        WriteUpNote("6", False)
        rtf.InsertString("/" & Format(fTemp5, "###0.0") & "", False)
        rtf.InsertString("=" + Format(fM_DY1, "###0.00") + "N/mm", False)
        WriteUpNote("2", False)
        rtf.InsertLineString("", False)
        ' N is overwritten here with the pass flag, so its earlier role as the location selector
        ' ends at this point.
        Input(nFileNum, N)
        If N = 1 Then
            WriteW("龙骨的抗弯计算强度小于" & Format(fTemp2, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("龙骨的抗弯计算强度大于" + Format(fTemp2, "###0.0") + "N/mm#2#,不满足要求!建议增加龙骨根数!", False, True, True)
            gblnOpt = False
        End If
        rtf.InsertLineString("", False)

        SetDefault(False)
        rtf = Nothing
    End Sub
End Class
