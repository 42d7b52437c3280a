' Writes the panel checks of a calculation report into frmTestMyControl.MyRechTxt1 as formula
' lines. Each procedure reads its values in a fixed order from an already-open sequential file
' (nFileNum) with VB Input and formats them into the text. It computes nothing itself: results and
' the pass/fail flags all come from the file, so the order of Input calls must match the order in
' which the file was written. Each check ends by reading a flag; 1 writes the pass text through
' WriteW(..., True), and any other value writes the failure text and clears gblnOpt. When Bln is
' True the formulas are written with the γ0 factor and the fXisu value.
Partial Public Class AppSlabJH
    Inherits ClsBK

    '写多跨抗弯计算的分布, 多跨连续,三跨.当大马凳两端直接落地，且小马凳数量大于2个时各抗弯计算
    Private Sub WriteMian_DuoKua(ByVal nMM_WMF As Integer, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim F As Single, Q As Single, W As Single, I As Single, R As Single
        Dim nWrite As Long, nC As Long, fFp As Long
        Dim nSupport As Long
        ' All text is appended to MyRechTxt1 in call order, so moving a call moves its text in the
        ' report.
        With frmTestMyControl.MyRechTxt1
            .InsertString("面板的截面惯性矩I和截面抵抗矩W分别为:") : .InsertLineString()
            ' Values 1 and 2 hand reading and writing of the section data to WritePlateSect, and 3
            ' reads five values here. With any other value nothing is read at this point, so the
            ' next Input takes the support count.
            If nMM_WMF = 1 Or nMM_WMF = 2 Then '1,2两种写法
                Call WritePlateSect(nFileNum)
            ElseIf nMM_WMF = 3 Then '第三种写法
                Input(nFileNum, fFp) : Input(nFileNum, F) : Input(nFileNum, R) : Input(nFileNum, W) : Input(nFileNum, I)
                .InsertString("W=" & Format$(W, "###0.000") & "cm")
                Call WriteUpNote("3")
                .InsertString("     I=" & Format$(I, "###0.000") & "cm")
                Call WriteUpNote("4")
                .InsertString("") : .InsertLineString()
            End If
            '计算简图
            Call WriteSpace(16)
            ' Each diagram is inserted from a fixed WMF name under strWork at 100×100, then
            ' SetDefault runs before the indented caption is written.
            Call PowerBmp.Pow_InsertBmpFile(strWork & "CA_CBEAM.WMF", 100, 100)
            Call SetDefault()

            Call WriteSpace(32)
            .InsertString("计算简图") : .InsertLineString()

            '弯矩图
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strWork & "MM_CBEAM.WMF", 100, 100)
            Call SetDefault()
            Call WriteSpace(32)
            .InsertString("弯矩图(kN.m)") : .InsertLineString()

            '剪力图
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strWork & "QQ_CBEAM.WMF", 100, 100)
            Call SetDefault()
            Call WriteSpace(32)
            .InsertString("剪力图(kN)") : .InsertLineString()

            .InsertString("变形的计算按照规范要求采用静荷载标准值，受力图与计算结果如下：") : .InsertLineString()
            '变形计算图
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strWork & "CV_CBEAM.WMF", 100, 100)
            Call SetDefault()
            Call WriteSpace(32)
            .InsertString("变形计算受力图") : .InsertLineString()

            '变形图
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strWork & "VV_CBEAM.WMF", 100, 100)
            Call SetDefault()
            Call WriteSpace(32)
            .InsertString("变形图(mm)") : .InsertLineString()


            .InsertString("经过计算得到从左到右各支座力分别为") : .InsertLineString()
            ' The file gives the support count first, then that many forces, numbered N1, N2, …
            ' through WriteDownNote. With a count of 0 no force lines are written and no forces
            ' are read.
            nWrite = 0 : Input(nFileNum, nC)
            For nSupport = 1 To nC
                Input(nFileNum, F) : Call WriteSpace(16) : .InsertString("N") : Call WriteDownNote(Format$(nSupport, "###0")) : .InsertString("=" & Format$(F, "###0.000") & "kN") : .InsertLineString()
                If F < 0 Then nWrite = 1
            Next

            ' The maximum moment (kN.m) and the maximum deflection (mm) follow the support forces
            ' in the file.
            Input(nFileNum, F) : .InsertString("最大弯矩 M = ") : .InsertString(Format$(F, "###0.000") & "kN.m") : .InsertLineString()

            Input(nFileNum, F) : .InsertString("最大变形 V = ") : .InsertString(Format$(F, "###0.000") & "mm") : .InsertLineString()


            .InsertString("(1)抗弯强度计算") : .InsertLineString()
            ' Reads M in kN.m, W, and the stress f. The text shows M×1000×1000/W, where 10^6 turns
            ' kN.m into N.mm so f is in N/mm². For example, 0.5 with W=37500 reads as 13.333; the
            ' printed f is the file value and is not recomputed.
            Input(nFileNum, F) : Input(nFileNum, W) : Input(nFileNum, Q) : .InsertString("经计算得到面板")
            ' With Bln True the line goes through WriteZW_U_D with the γ&0& marker, and fXisu is
            ' printed before M.
            If Bln = False Then .InsertString("抗弯计算强度 f = M/W = ") Else Call WriteZW_U_D("抗弯计算强度 f = γ&0&M/W = " & Format$(fXisu, "###0.00") & "×")
            .InsertString(Format$(F, "###0.000") & "×1000×1000/") : .InsertString(Format$(W, "###0") & "=") : .InsertString(Format$(Q, "###0.000") & "N/mm") : Call WriteUpNote("2") : .InsertString("") : .InsertLineString()
            Input(nFileNum, R) : .InsertString("面板的抗弯强度设计值 [f]，取") : .InsertString(Format$(R, "###0.00") & "N/mm") : Call WriteUpNote("2") : .InsertString("；") : .InsertLineString()
            ' Pass/fail flag for the bending check, applied as described for all checks.
            Input(nFileNum, nWrite)
            If nWrite = 1 Then
                Call WriteW("面板的抗弯强度验算 f < [f],满足要求!", True)
            Else
                Call WriteW("面板的抗弯强度验算 f > [f],不满足要求!建议增加面板下龙骨（次龙骨）根数！", False)
                gblnOpt = False '用以标识 本窗口 有不足之处，term
            End If

            .InsertLineString("")
            Call SetDefault()
            .InsertString("(2)抗剪计算") : .InsertLineString()
            ' Reads the shear force in kN, the two section terms that fill b and h in 3Q/2bh, and
            ' the resulting T. F*1000 shows the force in N, so 1.2 prints as 1200.0.
            Input(nFileNum, F) : Input(nFileNum, W) : Input(nFileNum, Q) : Input(nFileNum, I)
            If Bln = False Then .InsertString("截面抗剪强度计算值 T = 3Q/2bh = 3×") Else Call WriteZW_U_D("截面抗剪强度计算值 T = 3γ&0&Q/2bh = 3×" & Format$(fXisu, "###0.00") & "×")
            .InsertString(Format$(F * 1000, "###0.0") & "/(2×") : .InsertString(Format$(W, "###0.000") & "×") : .InsertString(Format$(Q, "###0.000") & ")=")
            .InsertString(Format$(I, "###0.000") & "N/mm") : Call WriteUpNote("2") : .InsertLineString()
            Input(nFileNum, R) : .InsertString("截面抗剪强度设计值 [T]=") : .InsertString(Format$(R, "###0.00") & "N/mm") : Call WriteUpNote("2") : .InsertLineString()
            ' Same flag rule as the bending check.
            Input(nFileNum, nWrite)
            If nWrite = 1 Then
                Call WriteW("面板抗剪强度验算 T < [T]，满足要求!", True)
            Else
                Call WriteW("面板抗剪强度验算 T > [T]，不满足要求!", False)
                gblnOpt = False '用以标识 本窗口 有不足之处，term
            End If

            .InsertLineString("")
            Call SetDefault()
            .InsertLineString("")
            .InsertString("(3)挠度计算") : .InsertLineString()

            ' After v comes the span value, which is printed as the numerator of the "/250" limit,
            ' e.g. 300.0/250.
            Input(nFileNum, F) : .InsertString("面板最大挠度计算值 v = ") : .InsertString(Format$(F, "###0.000") & "mm") : .InsertLineString()
            Input(nFileNum, F) : Input(nFileNum, nWrite)
            If nWrite = 1 Then
                Call WriteW("面板的最大挠度小于" & Format$(F, "###0.0") & "/250,满足要求!", True)
            Else
                Call WriteW("面板的最大挠度大于" & Format$(F, "###0.0") & "/250,不满足要求，建议增加面板下木方（次龙骨）根数!", False)
                gblnOpt = False '用以标识 本窗口 有不足之处，term
            End If

            .InsertLineString("") : Call SetDefault()
        End With '全都写完了.
    End Sub


    Private Sub WriteMian_SanKua(ByVal nMM_WMF As Integer, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' V and ql2 are read early and kept to the end: V is the shear coefficient used at the
        ' shear line, and ql2 is the deflection coefficient. F and Q from the moment block are
        ' also reused in the shear line, so none of these four may be reassigned in between.
        Dim F As Single, Q As Single, W As Single, I As Single, R As Single, qL As Single, A2 As Single, V As Single
        Dim ql2 As Single
        Dim nWrite As Long
        With frmTestMyControl.MyRechTxt1
            .InsertString("面板的截面惯性矩I和截面抵抗矩W分别为:") : .InsertLineString()
            ' Section data always comes through WritePlateSect here, whatever nMM_WMF is.
            Call WritePlateSect(nFileNum)
            .InsertLineString()
            Call WriteT3("(1)抗弯强度计算") : .InsertLineString()
            ' Bln selects the legend; the True branch adds the line explaining γ0.
            If Bln = False Then
                .InsertString("             f = M / W < [f]") : .InsertLineString()
                .InsertString("其中 f —— 面板的抗弯强度计算值(N/mm") : Call WriteUpNote("2") : .InsertString(")；") : .InsertLineString()
            Else
                Call WriteZW_U_D("             f = γ&0&M / W < [f]") : .InsertLineString()
                .InsertString("其中 f —— 面板的抗弯强度计算值(N/mm") : Call WriteUpNote("2") : .InsertString(")；") : .InsertLineString()
                Call WriteZW_U_D("　　 γ&0& —— 结构重要性系数；") : .InsertLineString()
            End If
            .InsertString("　　 M —— 面板的最大弯矩(N.mm)；") : .InsertLineString()
            .InsertString("　　 W —— 面板的净截面抵抗矩；") : .InsertLineString()
            Input(nFileNum, R) : .InsertString("   [f] —— 面板的抗弯强度设计值，取") : .InsertString(Format$(R, "###0.00") & "N/mm") : Call WriteUpNote("2") : .InsertString("；") : .InsertLineString()

            ' Three coefficients in order: moment (A2), shear (V), deflection (ql2).
            Input(nFileNum, A2) : Input(nFileNum, V) : Input(nFileNum, ql2)
            .InsertString("            M = " & Format$(A2, "###0.000") & "ql") : Call WriteUpNote("2") : .InsertLineString()
            Input(nFileNum, F) : Input(nFileNum, Q) : .InsertString("其中 q —— 荷载设计值(kN/m)；") : .InsertLineString()
            Input(nFileNum, W) : Input(nFileNum, I) : Input(nFileNum, R) : Input(nFileNum, qL)
            ' Prints M = A2×(F×W + Q×I)×R×R = qL, with R written twice as l². For example, A2=0.1,
            ' F=1.2, W=0.5, Q=1.4, I=2.0 and R=0.3 give 0.1×3.4×0.09 = 0.0306, shown as 0.031. qL
            ' itself is read, not calculated.
            .InsertString("经计算得到 M = " & Format$(A2, "###0.000")) : .InsertString("×(" & Format$(F, "###0.00")) : .InsertString("×" & Format$(W, "###0.000")) : .InsertString("+" & Format$(Q, "###0.00")) : .InsertString("×" & Format$(I, "###0.000")) : .InsertString(")×" & Format$(R, "###0.000")) : .InsertString("×" & Format$(R, "###0.000")) : .InsertString("=" & Format$(qL, "###0.000") & "kN.m") : .InsertLineString()
            Input(nFileNum, W) : Input(nFileNum, I) : Input(nFileNum, R)
            .InsertString("经计算得到面板") : If Bln = False Then .InsertString("抗弯计算强度 f = M/W = ") Else Call WriteZW_U_D("抗弯计算强度 f = γ&0&M/W = " & Format$(fXisu, "###0.00") & "×")
            .InsertString(Format$(W, "###0.000") & "×1000×1000/") : .InsertString(Format$(I, "###0") & "=") : .InsertString(Format$(R, "###0.000") & "N/mm") : Call WriteUpNote("2") : .InsertString("") : .InsertLineString()
            Input(nFileNum, nWrite)
            If nWrite = 1 Then
                Call WriteW("面板的抗弯强度验算 f < [f],满足要求!", True)
            Else
                Call WriteW("面板的抗弯强度验算 f > [f],不满足要求，建议增加面板下木方（次龙骨）根数!", False)
                gblnOpt = False '用以标识 本窗口 有不足之处，term
            End If

            .InsertLineString("") : Call SetDefault()

            Call WriteT3("(2)抗剪计算 ") : .InsertLineString()
            ' In this single-line If, each branch carries its own InsertLineString after the
            ' colon, so the line ends in both cases.
            Call WriteSpace(32) : If Bln = False Then .InsertString("T = 3Q/2bh < [T]") : .InsertLineString() Else Call WriteZW_U_D("T = 3γ&0&Q/2bh < [T]") : .InsertLineString()
            ' Prints Q = V×(F×W + Q×I)×R = A2, reusing F and Q from the moment block with three
            ' new values.
            Input(nFileNum, W) : Input(nFileNum, I) : Input(nFileNum, R) : Input(nFileNum, A2)
            .InsertString("其中最大剪力 Q=" & Format$(V, "###0.000")) : .InsertString("×(" & Format$(F, "###0.00")) : .InsertString("×" & Format$(W, "###0.000")) : .InsertString("+" & Format$(Q, "###0.00")) : .InsertString("×" & Format$(I, "###0.000")) : .InsertString(")×" & Format$(R, "###0.000") & "=") : .InsertString(Format$(A2, "###0.000") & "kN") : .InsertLineString()
            ' qL now holds [T], which is printed after the computed T.
            Input(nFileNum, qL) : Input(nFileNum, W) : Input(nFileNum, I) : Input(nFileNum, R) : Input(nFileNum, A2)
            ' With Bln True only the fXisu value is added as plain text; this line does not go
            ' through WriteZW_U_D.
            If Bln = False Then .InsertString("　　截面抗剪强度计算值 T=3×") Else .InsertString("    截面抗剪强度计算值 T=3×" & Format$(fXisu, "###0.00") & "×")
            .InsertString(Format$(W * 1000, "###0.0") & "/(2×") : .InsertString(Format$(I, "###0.000") & "×") : .InsertString(Format$(R, "###0.000") & ")=")
            .InsertString(Format$(A2, "###0.000") & "N/mm") : Call WriteUpNote("2") : .InsertLineString()
            .InsertString("　　截面抗剪强度设计值 [T]=") : .InsertString(Format$(qL, "###0.00") & "N/mm") : Call WriteUpNote("2") : .InsertLineString()
            Input(nFileNum, nWrite)
            If nWrite = 1 Then
                Call WriteW("面板抗剪强度验算小于 [T]，满足要求!", True)
            Else
                Call WriteW("面板抗剪强度验算大于 [T]，不满足要求!", False)
                gblnOpt = False '用以标识 本窗口 有不足之处，term
            End If
            .InsertLineString() : Call SetDefault()
            Call WriteT3("(3)挠度计算") : .InsertLineString()
            ' The deflection formula uses the coefficient ql2 read at the start of the procedure.
            .InsertString("             v = " & Format$(ql2, "###0.000") & "ql") : Call WriteUpNote("4") : .InsertString(" / 100EI") : .InsertString(" < [v] = l / 250") : .InsertLineString()
            Input(nFileNum, W) : Input(nFileNum, I) : Input(nFileNum, R) : Input(nFileNum, A2) : Input(nFileNum, F)
            ' Prints ql2×W×I, then the "4" note, then /(100×R×A2) = F, using five fresh values.
            .InsertString("面板最大挠度计算值 v = " & Format$(ql2, "###0.000")) : .InsertString("×" & Format$(W, "###0.000")) : .InsertString("×" & Format$(I, "###0")) : Call WriteUpNote("4")
            .InsertString("/(100×" & Format$(R, "###0")) : .InsertString("×" & Format$(A2, "###0")) : .InsertString(")=" & Format$(F, "###0.000") & "mm") : .InsertLineString()
            ' W is reused for the span printed in the "/250" limit.
            Input(nFileNum, W)
            Input(nFileNum, nWrite)
            If nWrite = 1 Then
                Call WriteW("面板的最大挠度小于" & Format$(W, "###0.0") & "/250,满足要求!", True)
            Else
                Call WriteW("面板的最大挠度大于" & Format$(W, "###0.0") & "/250,不满足要求，建议增加面板下木方（次龙骨）根数!", False)
                gblnOpt = False '用以标识 本窗口 有不足之处，term
            End If
            .InsertLineString("") : Call SetDefault()
        End With
    End Sub

    Private Sub WriteMian_JZ_SanKua(ByVal nMM_WMF As Integer, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim a3 As Single, Q As Single, A2 As Single
        Dim R1 As Single, nR1 As Single, ql1 As Single, A1 As Single, ql2 As Single
        Dim nWrite As Long, fFp As Long
        With frmTestMyControl.MyRechTxt1
            '面板正在集中荷载作用下的抗弯强度
            Call WriteT3("(4) 2.5kN集中荷载作用下抗弯强度计算") : .InsertLineString()
            ' fFp only chooses the formula text: 0 gives midspan 0.2Pl+0.08ql², and any nonzero
            ' value gives the intermediate-support form 0.1Pl+0.1ql².
            Input(nFileNum, fFp)
            If fFp = 0 Then '跨中
                .InsertString("经过计算得到面板跨中最大弯矩计算公式为 M = ") : .InsertString("0.2Pl+0.08ql")
            Else 'Number <> 0
                .InsertString("经过计算得到面板中间跨支座最大弯矩计算公式为 M = ") : .InsertString("0.1Pl+0.1ql")
            End If
            Call WriteUpNote("2") : .InsertString("") : .InsertLineString()

            ' The width is read in metres and printed ×1000 in mm, so 0.5 shows as 500.000mm.
            Input(nFileNum, nR1)
            .InsertString("面板的计算宽度为" & Format$(nR1 * 1000, "###0.000") & "mm")
            .InsertLineString()

            .InsertString("集中荷载 P = 2.5kN") : .InsertLineString()
            ' nR1 is reused for a new value, the multiplier used in both terms of q.
            Input(nFileNum, nR1) : Input(nFileNum, A1) : Input(nFileNum, A2) : Input(nFileNum, ql1) : Input(nFileNum, ql2)
            .InsertLineString("考虑0.9的结构重要系数，静荷载标准值:")
            ' Prints q = 0.9×(A1×A2×nR1 + ql1×nR1) = ql2. For example, A1=25, A2=0.02, nR1=1 and
            ' ql1=0.5 give 0.9×1.0 = 0.9; ql2 is the value read from the file.
            .InsertString("q=0.9×(" & Format$(A1, "###0.000")) : .InsertString("×" & Format$(A2, "###0.000")) : .InsertString("×" & Format$(nR1, "###0.000")) : .InsertString("+" & Format$(ql1, "###0.000")) : .InsertString("×" & Format$(nR1, "###0.000")) : .InsertString(")=" & Format$(ql2, "###0.000") & "kN/m")
            .InsertLineString()


            ' The span is also read in metres and printed in mm.
            Input(nFileNum, nR1) : .InsertString("面板的计算跨度 l = " & Format$(nR1 * 1000, "###0.000") & "mm") : .InsertLineString()
            ' Seven values in this order: a3, Q, R1, ql1, nR1, A1, ql2.
            Input(nFileNum, a3) : Input(nFileNum, Q) : Input(nFileNum, R1) : Input(nFileNum, ql1) : Input(nFileNum, nR1) : Input(nFileNum, A1) : Input(nFileNum, ql2)
            .InsertLineString("经计算得到: ")

            ' Prints M = R1×0.9×Q×2.5×A1 + ql1×a3×nR1×A1×A1 = ql2. A1 is the span, written once in
            ' the P term and twice in the q term.
            .InsertString("M=" & Format$(R1, "###0.000")) : .InsertString("×0.9×" & Format$(Q, "###0.00") & "×2.5") : .InsertString("×" & Format$(A1, "###0.000") & "+") : .InsertString(Format$(ql1, "###0.000")) : .InsertString("×" & Format$(a3, "###0.00")) : .InsertString("×" & Format$(nR1, "###0.000")) : .InsertString("×" & Format$(A1, "###0.000")) : .InsertString("×" & Format$(A1, "###0.000")) : .InsertString("=" & Format$(ql2, "###0.000") & "kN.m") : .InsertLineString()
            ' The stress line reads M, the section modulus and f, and shows M×1000×1000/W as in
            ' the other checks.
            Input(nFileNum, nR1) : Input(nFileNum, A1) : Input(nFileNum, ql2)
            .InsertString("经计算得到面板") : .InsertString("抗弯计算强度 f = M/W = ") : .InsertString(Format$(nR1, "###0.000") & "×1000×1000/") : .InsertString(Format$(A1, "###0") & "=") : .InsertString(Format$(ql2, "###0.000") & "N/mm") : Call WriteUpNote("2") : .InsertString("") : .InsertLineString()
            ' Flag for the concentrated-load bending check; a value other than 1 clears gblnOpt.
            Input(nFileNum, nWrite)
            If nWrite = 1 Then
                Call WriteW("面板的抗弯强度验算 f < [f],满足要求!", True)
            Else
                Call WriteW("面板的抗弯强度验算 f > [f],不满足要求，建议增加面板下木方（次龙骨）根数!", False)
                gblnOpt = False '用以标识 本窗口 有不足之处，term
            End If
            .InsertLineString() : Call SetDefault()
        End With
    End Sub
End Class
