' Writes one member's multi-span continuous-beam calculation section into the shared rich text
' control frmTestMyControl.MyRechTxt1. Every number comes from a sequential data file that is
' already open under nFileNum and is read with the compatibility Input call. The reads are
' interleaved with the text they feed, so the code that writes the file and this method must agree
' field by field: one extra or missing read shifts every later value. nMark_Txt (1–5) picks the
' member label and which LBEAM or GBEAM diagram files are embedded. A failed check clears the
' shared gblnOpt flag, which this method never sets back to True.
Option Strict Off
Option Explicit On

Imports System.Object
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Jsj_SMB_High_SP
    Inherits ClsBK

#Region "顶托连接强度计算"
    ''' <param name="nMark_Txt">1顶托梁,2外龙骨,3内龙骨,4上横杆,5下横杆</param>
    Private Sub WriteTuoL_DuoKua_SH(ByVal nMark_Txt As Long, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' The first field is read into strDWName and never used again. The read still has to stay,
        ' because it moves the stream past that field so the load values below line up.
        Dim strDWName As String = ""
        Input(nFileNum, strDWName)
        ' Inside this block, each bare .InsertString or .InsertLineString call writes to the rich
        ' text control. The Me.Write* and PowerBmp calls go through class helpers that are assumed
        ' to target the same document.
        With frmTestMyControl.MyRechTxt1
            '--------------------------------------------------------------------------------
            Dim sngMatNum1 As Single, sngMatNum2 As Single, sngFlag As Single, sngCal As Single
            ' intRe1 has two jobs. First it holds the section class derived from nSec. Later it is
            ' overwritten by each check's pass flag read from the file, so when it is read
            ' matters.
            Dim intRe1 As Integer, nSec As Integer, nMark_Type As Integer
            '--------------------------------------------------------------------------------3.2 顶托
            Me.WriteT2(strNo & ".1 顶托支撑计算简图及内力图", False)

            ' With a nMark_Txt outside 1–5, no member text or diagrams are written. Every Input
            ' call still runs, so the file stream stays aligned even though the report has gaps.
            If nMark_Txt = 1 Then
                .InsertString("托梁按照集中与均布荷载下多跨连续梁计算。", False)
            ElseIf nMark_Txt = 2 Then
                .InsertString("外龙骨按照集中多跨连续梁计算。", False)
            ElseIf nMark_Txt = 3 Then
                .InsertString("内龙骨按照均布荷载下多跨连续梁计算。", False)
            ElseIf nMark_Txt = 4 Then
                .InsertString("B 柱箍按照集中荷载下多跨连续梁计算。", False)
            ElseIf nMark_Txt = 5 Then
                .InsertString("H 柱箍按照集中荷载下多跨连续梁计算。", False)
            End If
            .InsertLineString("", False)

            ' Reads the load-type code, then the concentrated load P in kN, then the distributed
            ' load q in kN/m, in that fixed order.
            Input(nFileNum, nMark_Type)
            Input(nFileNum, sngMatNum1)
            Input(nFileNum, sngMatNum2)

            '如果有集中荷载
            If sngMatNum1 > 0.001 Then
                ' A load of 0.001 or less is treated as absent and skipped. With load type 1, the
                ' single value P is printed. Any other type only points the reader to the diagram.
                ' Codes 3–5 print nothing in this branch but still get the line break below.
                If nMark_Type = 1 Then
                    If nMark_Txt = 1 Then
                        .InsertString("集中荷载取木方的支座力 P= ", False)
                        .InsertString(Format(sngMatNum1, "###0.000") & "kN", False)
                    ElseIf nMark_Txt = 2 Then
                        .InsertString("集中荷载面板的支座力 P= ", False)
                        .InsertString(Format(sngMatNum1, "###0.000") & "kN", False)
                    ElseIf nMark_Txt = 3 Then

                    ElseIf nMark_Txt = 4 Then

                    ElseIf nMark_Txt = 5 Then

                    End If
                Else
                    If nMark_Txt = 1 Then
                        .InsertString("木方的支座力，如图所示。", False)
                    ElseIf nMark_Txt = 2 Then
                        .InsertString("面板的支座力，如图所示。", False)
                    ElseIf nMark_Txt = 3 Then

                    ElseIf nMark_Txt = 4 Then

                    ElseIf nMark_Txt = 5 Then

                    End If
                End If
                ' The line break is written whenever a concentrated load exists, so codes 3–5
                ' leave an empty paragraph here.
                .InsertLineString("", False)
            End If
            '如果有均布荷载
            If sngMatNum2 > 0.001 Then
                ' Uses the same 0.001 threshold as the concentrated load. Code 2 prints no q text
                ' but still gets the trailing line break.
                If nMark_Txt = 1 Then
                    .InsertString("均布荷载取托梁的自重 q= ", False)
                    .InsertString(Format(sngMatNum2, "###0.000") & "kN/m。", False)
                ElseIf nMark_Txt = 2 Then
                ElseIf nMark_Txt = 3 Then
                    .InsertString("均布荷载取面板的侧压力 q= ", False)
                    .InsertString(Format(sngMatNum2, "###0.000") & "kN/m。", False)
                ElseIf nMark_Txt = 4 Then
                    .InsertString("均布荷载取面板的侧压力 q= ", False)
                    .InsertString(Format(sngMatNum2, "###0.000") & "kN/m。", False)
                ElseIf nMark_Txt = 5 Then
                    .InsertString("均布荷载取面板的侧压力 q= ", False)
                    .InsertString(Format(sngMatNum2, "###0.000") & "kN/m。", False)

                End If

                .InsertLineString("", False)
            End If
            '---------------------------------------------------------------------------------
            Me.WriteSpace(16, False)
            ' Codes 1, 2 and 5 use the LBEAM diagram files, while codes 3 and 4 use GBEAM. The
            ' prefix picks the diagram kind: CA for the calculation sketch, MM for moment, QQ for
            ' shear, and CV/VV for deflection. strWork is joined to the file name with no
            ' separator, so it must already end in one.
            If nMark_Txt = 1 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100.0#, 100.0#, True, False)
            ElseIf nMark_Txt = 2 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100.0#, 100.0#, True, False)
            ElseIf nMark_Txt = 3 Then
                '主梁
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_GBEAM.WMF", 100.0#, 100.0#, True, False)
            ElseIf nMark_Txt = 4 Then
                '主梁
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_GBEAM.WMF", 100.0#, 100.0#, True, False)
            ElseIf nMark_Txt = 5 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100.0#, 100.0#, True, False)

            End If
            ' Each embedded picture follows the same pattern: SetDefault(False), a 28-space
            ' indent, then the member label and caption. This keeps the caption in default
            ' formatting beneath the image.
            SetDefault(False)
            Me.WriteSpace(28, False)
            '---------------------------------------------------------------------------------
            If nMark_Txt = 1 Then
                .InsertString("托梁", False)
            ElseIf nMark_Txt = 2 Then
                .InsertString("外龙骨", False)
            ElseIf nMark_Txt = 3 Then
                .InsertString("内龙骨", False)
            ElseIf nMark_Txt = 4 Then
                .InsertString("B 柱箍", False)
            ElseIf nMark_Txt = 5 Then
                .InsertString("H 柱箍", False)
            End If

            .InsertString("计算简图", False)
            .InsertLineString("", False)
            Me.WriteSpace(16, False)
            '-----------
            If nMark_Txt = 1 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100.0#, 100.0#, True, False)
            ElseIf nMark_Txt = 2 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100.0#, 100.0#, True, False)
            ElseIf nMark_Txt = 3 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_GBEAM.WMF", 100.0#, 100.0#, True, False)
            ElseIf nMark_Txt = 4 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_GBEAM.WMF", 100.0#, 100.0#, True, False)
            ElseIf nMark_Txt = 5 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100.0#, 100.0#, True, False)

            End If
            SetDefault(False)
            Me.WriteSpace(28, False)
            If nMark_Txt = 1 Then
                .InsertString("托梁", False)
            ElseIf nMark_Txt = 2 Then
                .InsertString("外龙骨", False)
            ElseIf nMark_Txt = 3 Then
                .InsertString("内龙骨", False)
            ElseIf nMark_Txt = 4 Then
                .InsertString("B 柱箍", False)
            ElseIf nMark_Txt = 5 Then
                .InsertString("H 柱箍", False)
            End If

            .InsertString("弯矩图(kN.m)", False)
            .InsertLineString("", False)
            Me.WriteSpace(16, False)
            '---------------------------------------------------------------
            If nMark_Txt = 1 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100.0#, 100.0#, True, False)
            ElseIf nMark_Txt = 2 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100.0#, 100.0#, True, False)
            ElseIf nMark_Txt = 3 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_GBEAM.WMF", 100.0#, 100.0#, True, False)
            ElseIf nMark_Txt = 4 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_GBEAM.WMF", 100.0#, 100.0#, True, False)
            ElseIf nMark_Txt = 5 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100.0#, 100.0#, True, False)

            End If
            SetDefault(False)
            Me.WriteSpace(28, False)
            If nMark_Txt = 1 Then
                .InsertString("托梁", False)
            ElseIf nMark_Txt = 2 Then
                .InsertString("外龙骨", False)
            ElseIf nMark_Txt = 3 Then
                .InsertString("内龙骨", False)
            ElseIf nMark_Txt = 4 Then
                .InsertString("B 柱箍", False)
            ElseIf nMark_Txt = 5 Then
                .InsertString("H 柱箍", False)
            End If

            .InsertString("剪力图(kN)", False)
            .InsertLineString("", False)
            '---------------------------------------------------------------------------------
            Input(nFileNum, sngMatNum1)
            Input(nFileNum, sngMatNum2)
            Input(nFileNum, sngFlag)

            .InsertString("最大弯矩 Mt= ", False)
            .InsertString(Format(sngMatNum1, "###0.000") & "kN.m", False)
            .InsertLineString("", False)

            .InsertString("最大支座 Ft= ", False)
            .InsertString(Format(sngMatNum2, "###0.000") & "kN", False)
            .InsertLineString("", False)
            '--------------------------------------------------------------------------------
            Input(nFileNum, nSec) '导入界面数据
            ' And binds tighter than Or, so this reads as (400 ≤ nSec < 499) or (600 ≤ nSec <
            ' 699). For example, 450 gives 1, 500 gives 0, and 499 and 699 also give 0 because the
            ' upper bounds are exclusive. Only the second branch uses this class, at its bending
            ' formula.
            If nSec >= 400 And nSec < 499 Or nSec >= 600 And nSec < 699 Then
                intRe1 = 1
            Else
                intRe1 = 0
            End If

            ' Section code 100 gets a shear check and an L/250 deflection message. Every other
            ' code skips shear, may show a 1.05 divisor, and uses L/400.
            If nSec = 100 Then
                If nMark_Txt = 1 Then
                    .InsertString("顶托梁", False)
                ElseIf nMark_Txt = 2 Then
                    .InsertString("外龙骨", False)
                ElseIf nMark_Txt = 3 Then
                    .InsertString("内龙骨", False)
                ElseIf nMark_Txt = 4 Then
                    .InsertString("B 柱箍", False)
                ElseIf nMark_Txt = 5 Then
                    .InsertString("H 柱箍", False)
                End If
                .InsertString("的截面力学参数为", False)
                .InsertLineString("", False)
                ' WritePlateSect is given the file number, so any fields it consumes sit between
                ' nSec and the bending moment read next.
                Me.WritePlateSect(nFileNum)
                '--------------------------------------------------------------------------------
                '强度验算
                Me.WriteT2(strNo & ".2 强度验算", False)
                '--------------------------------------------------------------------------------
                Dim strFFF As String
                strFFF = ""
                If nMark_Txt = 1 Then
                    strFFF = "顶托梁"
                ElseIf nMark_Txt = 2 Then
                    strFFF = "外龙骨"
                ElseIf nMark_Txt = 3 Then
                    strFFF = "内龙骨"
                ElseIf nMark_Txt = 4 Then
                    strFFF = "B柱箍"
                ElseIf nMark_Txt = 5 Then
                    strFFF = "H柱箍"
                End If
                '--------------------------------------------------------------------------------
                Me.WriteT3("(1)" & strFFF & "抗弯强度", False)
                ' Reads four fields: M, W, the already computed stress f, and the allowable
                ' stress. The ×10^6 in the printed formula turns kN·m into N·mm so that f reads in
                ' N/mm². The text only reports f and does not recompute it, so a mismatch between
                ' M/W and f comes from the file.
                Input(nFileNum, sngMatNum1)
                Input(nFileNum, sngMatNum2)
                Input(nFileNum, sngCal)
                Input(nFileNum, sngFlag)

                ' The #6# and #2# markers are passed through to WriteZWL_U_D to form the exponents
                ' in the printed formula.
                WriteZWL_U_D("抗弯计算强度 f = Mt/W = " & Format(sngMatNum1, "###0.000") & "×10#6#/" & Format(sngMatNum2, "###0.0") & "=" & Format(sngCal, "###0.00") & "N/mm#2#", True, False)

                ' The pass flag comes from the file and replaces the section class held in intRe1.
                ' Only 1 counts as a pass; any other value prints the failure text with a
                ' suggestion to add members or change the spacing.
                Input(nFileNum, intRe1)
                If intRe1 = 1 Then '符合条件
                    WriteW(strFFF & "的抗弯计算强度小于" & Format(sngFlag, "###0.0") & _
                           "N/mm#2#,满足要求!", True, True, False)
                Else '不符合条件
                    WriteW(strFFF & "的抗弯计算强度大于" & Format(sngFlag, "###0.0") & _
                           "N/mm#2#,不满足要求!" & _
                           "建议增加" & strFFF & "数量或调整间距！", False, True, True)
                    ' Clearing gblnOpt is how a failed check is reported back beyond this method,
                    ' since nothing else is returned.
                    gblnOpt = False
                End If
                '--------------------------------------------------------------------------------
                Me.WriteT3("(2)" & strFFF & "抗剪强度", False)
                ' The shear formula T = 3Q/2bh is printed as fixed text. The numbers that follow
                ' are filled in from the file, not calculated here.
                .InsertString("截面抗剪强度必须满足:", False)
                .InsertLineString("", False)
                Me.WriteSpace(32, False)
                .InsertString("T = 3Q/2bh < [T]", False)
                .InsertLineString("", False)
                ' Reads Q, b, h and the computed T, then the design value [T] at the next read.
                ' The "###0" format rounds Q, b and h to whole numbers, so 12.6 prints as 13 while
                ' T keeps three decimals.
                Input(nFileNum, sngMatNum1)
                Input(nFileNum, sngMatNum2)
                Input(nFileNum, sngFlag)
                Input(nFileNum, sngCal)
                WriteZWL_U_D("截面抗剪强度计算值 T=3×" & Format(sngMatNum1, "###0") & _
              "/(2×" & Format(sngMatNum2, "###0") & "×" & Format(sngFlag, "###0") & _
              ")=" & Format(sngCal, "###0.000") & "N/mm#2#", True, False)
                Input(nFileNum, sngMatNum1)
                WriteZWL_U_D("截面抗剪强度设计值 [T]=" & _
                Format(sngMatNum1, "###0.00") & _
                "N/mm#2#", True, False)
                '--------------------------------------------------------------------------------
                Input(nFileNum, intRe1)
                ' This is the same pass/fail pattern as bending: a flag of 1 passes, and any other
                ' value fails and clears gblnOpt.
                If intRe1 = 1 Then '符合条件
                    WriteW(strFFF & "的抗剪强度计算满足要求!", True, True, False)
                Else '不符合条件
                    WriteW(strFFF & "的抗剪强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                '-----------------------------------------------------------------------------
                '3.3顶托验算
                Me.WriteT2(strNo & ".3 刚度验算", False)
                '--------------------------------------------------------------------------------
                Me.WriteT3(strNo & ".3.1 受力简图和挠度图", False)
                ' The stiffness part embeds the CV (force) and VV (deflection) diagrams, using the
                ' same LBEAM/GBEAM split by member code as above.
                Me.WriteSpace(16, False)
                If nMark_Txt = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "CV_LBEAM.WMF", 100.0#, 100.0#, True, False)
                ElseIf nMark_Txt = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "CV_LBEAM.WMF", 100.0#, 100.0#, True, False)
                ElseIf nMark_Txt = 3 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "CV_GBEAM.WMF", 100.0#, 100.0#, True, False)
                ElseIf nMark_Txt = 4 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "CV_GBEAM.WMF", 100.0#, 100.0#, True, False)
                ElseIf nMark_Txt = 5 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "CV_LBEAM.WMF", 100.0#, 100.0#, True, False)

                End If
                SetDefault(False)
                Me.WriteSpace(28, False)
                If nMark_Txt = 1 Then
                    .InsertString("托梁", False)
                ElseIf nMark_Txt = 2 Then
                    .InsertString("外龙骨", False)
                ElseIf nMark_Txt = 3 Then
                    .InsertString("内龙骨", False)
                ElseIf nMark_Txt = 4 Then
                    .InsertString("B 柱箍", False)
                ElseIf nMark_Txt = 5 Then
                    .InsertString("H 柱箍", False)
                End If

                .InsertString("变形计算受力图", False)
                .InsertLineString("", False)

                Me.WriteSpace(16, False)
                If nMark_Txt = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100.0#, 100.0#, True, False)
                ElseIf nMark_Txt = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100.0#, 100.0#, True, False)
                ElseIf nMark_Txt = 3 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "VV_GBEAM.WMF", 100.0#, 100.0#, True, False)
                ElseIf nMark_Txt = 4 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "VV_GBEAM.WMF", 100.0#, 100.0#, True, False)
                ElseIf nMark_Txt = 5 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100.0#, 100.0#, True, False)
                End If
                SetDefault(False)
                Me.WriteSpace(28, False)
                If nMark_Txt = 1 Then
                    .InsertString("托梁", False)
                ElseIf nMark_Txt = 2 Then
                    .InsertString("外龙骨", False)
                ElseIf nMark_Txt = 3 Then
                    .InsertString("内龙骨", False)
                ElseIf nMark_Txt = 4 Then
                    .InsertString("B 柱箍", False)
                ElseIf nMark_Txt = 5 Then
                    .InsertString("H 柱箍", False)
                End If
                .InsertString("变形图(mm)", False)
                .InsertLineString("", False)

                Me.WriteT3(strNo & ".3.2 " & strFFF & "刚度验算", False)
                ' Reads the maximum deflection v in mm, then a value printed before "/250", then
                ' the pass flag. The limit and the verdict both come from the file; the "/250"
                ' text itself is fixed and does not check anything.
                Input(nFileNum, sngCal)
                .InsertString("最大变形 v =", False)
                .InsertString(Format(sngCal, "###0.000") & "mm", False)
                .InsertLineString("", False)
                Input(nFileNum, sngCal)
                Input(nFileNum, intRe1)
                Dim strFFL As String
                strFFL = ""
                ' strFFL repeats strFFF's mapping. Codes 1 and 4/5 use the names without the space
                ' that the diagram captions put before 柱箍 and with the 顶 prefix for code 1.
                If nMark_Txt = 1 Then
                    strFFL = "顶托梁"
                ElseIf nMark_Txt = 2 Then
                    strFFL = "外龙骨"
                ElseIf nMark_Txt = 3 Then
                    strFFL = "内龙骨"
                ElseIf nMark_Txt = 4 Then
                    strFFL = "B柱箍"
                ElseIf nMark_Txt = 5 Then
                    strFFL = "H柱箍"
                End If
                If intRe1 = 1 Then '符合条件
                    WriteW(strFFL & "的最大挠度小于" & Format(sngCal, "###0.0") & _
                    "/250,满足要求!", True, True, False)
                Else '不符合条件
                    WriteW(strFFL & "的最大挠度大于" & Format(sngCal, "###0.0") & _
                    "/250,不满足要求!" & _
                    "建议增加" & strFFL & "数量或调整间距！", False, True, True)
                    ' A deflection failure clears gblnOpt just as the strength checks do.
                    gblnOpt = False
                End If
            Else
                ' This branch handles every section code except 100. It reads the section data,
                ' the bending values and the deflection values, but no shear fields, so the file
                ' must not contain them for these sections.
                Dim strFFF1 As String
                strFFF1 = ""
                If nMark_Txt = 1 Then
                    strFFF1 = "顶托梁"
                ElseIf nMark_Txt = 2 Then
                    strFFF1 = "外龙骨"
                ElseIf nMark_Txt = 3 Then
                    strFFF1 = "内龙骨"
                ElseIf nMark_Txt = 4 Then
                    strFFF1 = "B柱箍"
                ElseIf nMark_Txt = 5 Then
                    strFFF1 = "H柱箍"
                End If
                .InsertString(strFFF1 & "的截面力学参数为", False)
                .InsertLineString("", False)
                Me.WritePlateSect(nFileNum)
                '--------------------------------------------------------------------------------
                '强度验算
                Me.WriteT2(strNo & ".2 强度验算", False)
                '--------------------------------------------------------------------------------
                Me.WriteT3("(1)" & strFFF1 & "抗弯强度计算", False)
                .InsertLineString("", False)
                ' Reads the same four fields as the code-100 branch: M, W, computed f, and the
                ' allowable stress.
                Input(nFileNum, sngMatNum1)
                Input(nFileNum, sngMatNum2)
                Input(nFileNum, sngCal)
                Input(nFileNum, sngFlag)
                .InsertString("抗弯计算强度 f = M/W ", False)
                .InsertString("=" & Format(sngMatNum1, "###0.000") & "×10", False)
                ' The formula is built piece by piece here, and the exponents 6 and later 2 are
                ' written with WriteUpNote rather than #…# markup.
                WriteUpNote("6", False)
                ' At this point intRe1 still holds the nSec class, because the pass flag is only
                ' read at the next Input. Sections outside the 400s/600s ranges show an extra
                ' /1.05 divisor. Since f is read from the file, this changes only the printed
                ' text. Moving the later Input above this line would make the choice follow the
                ' pass flag instead.
                If intRe1 = 0 Then
                    .InsertString("/1.05/" & Format(sngMatNum2, "###0.0"), False)
                Else
                    .InsertString("/" & Format(sngMatNum2, "###0.0"), False)
                End If
                .InsertString("=" & Format(sngCal, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                ' From here on, intRe1 is the bending pass flag, where 1 means pass.
                Input(nFileNum, intRe1)
                If intRe1 = 1 Then '符合条件
                    WriteW(strFFF1 & "的抗弯计算强度小于" & Format(sngFlag, "###0.0") & _
                           "N/mm#2#,满足要求!", True, True, False)
                Else '不符合条件
                    WriteW(strFFF1 & "的抗弯计算强度大于" & Format(sngFlag, "###0.0") & _
                           "N/mm#2#,不满足要求!" & _
                           "建议增加" & strFFF1 & "数量或调整间距！", False, True, True)
                    gblnOpt = False
                End If
                ' Resets formatting after the verdict so the following heading starts from
                ' defaults.
                SetDefault(False)
                '-----------------------------------------------------------------------------
                'B3.3顶托验算
                Me.WriteT2(strNo & ".3 刚度验算", False)
                Me.WriteT3(strNo & ".3.1 内力图和挠度图", False)
                Me.WriteSpace(16, False)
                ' The same CV/VV diagram pair as in the code-100 branch, with the same member-code
                ' mapping.
                If nMark_Txt = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "CV_LBEAM.WMF", 100.0#, 100.0#, True, False)
                ElseIf nMark_Txt = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "CV_LBEAM.WMF", 100.0#, 100.0#, True, False)
                ElseIf nMark_Txt = 3 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "CV_GBEAM.WMF", 100.0#, 100.0#, True, False)
                ElseIf nMark_Txt = 4 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "CV_GBEAM.WMF", 100.0#, 100.0#, True, False)
                ElseIf nMark_Txt = 5 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "CV_LBEAM.WMF", 100.0#, 100.0#, True, False)

                End If
                SetDefault(False)
                Me.WriteSpace(28, False)
                If nMark_Txt = 1 Then
                    .InsertString("托梁", False)
                ElseIf nMark_Txt = 2 Then
                    .InsertString("外龙骨", False)
                ElseIf nMark_Txt = 3 Then
                    .InsertString("内龙骨", False)
                ElseIf nMark_Txt = 4 Then
                    .InsertString("B 柱箍", False)
                ElseIf nMark_Txt = 5 Then
                    .InsertString("H 柱箍", False)
                End If

                .InsertString("变形计算受力图", False)
                .InsertLineString("", False)
                Me.WriteSpace(16, False)
                If nMark_Txt = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100.0#, 100.0#, True, False)
                ElseIf nMark_Txt = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100.0#, 100.0#, True, False)
                ElseIf nMark_Txt = 3 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "VV_GBEAM.WMF", 100.0#, 100.0#, True, False)
                ElseIf nMark_Txt = 4 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "VV_GBEAM.WMF", 100.0#, 100.0#, True, False)
                ElseIf nMark_Txt = 5 Then
                    PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100.0#, 100.0#, True, False)

                End If
                SetDefault(False)
                Me.WriteSpace(28, False)
                If nMark_Txt = 1 Then
                    .InsertString("托梁", False)
                ElseIf nMark_Txt = 2 Then
                    .InsertString("外龙骨", False)
                ElseIf nMark_Txt = 3 Then
                    .InsertString("内龙骨", False)
                ElseIf nMark_Txt = 4 Then
                    .InsertString("B 柱箍", False)
                ElseIf nMark_Txt = 5 Then
                    .InsertString("H 柱箍", False)
                End If
                .InsertString("变形图(mm)", False)
                .InsertLineString("", False)
                Me.WriteT3(strNo & ".3.2 " & strFFF1 & "刚度验算", False)
                ' Reads the maximum deflection, then a value shown before "/400", then the pass
                ' flag. This is the same three-field order as the code-100 branch; only the
                ' printed divisor differs.
                Input(nFileNum, sngCal)
                .InsertString("最大变形 v = ", False)
                .InsertString(Format(sngCal, "###0.000") & "mm", False)
                .InsertLineString("", False)

                Input(nFileNum, sngCal)
                Input(nFileNum, intRe1)
                If intRe1 = 1 Then '符合条件
                    WriteW(strFFF1 & "的最大挠度小于" & Format(sngCal, "###0.0") & _
                    "/400,满足要求!", True, True, False)
                Else '不符合条件
                    WriteW(strFFF1 & "的最大挠度大于" & Format(sngCal, "###0.0") & _
                    "/400,不满足要求!" & _
                    "建议增加" & strFFF1 & "数量或调整间距！", False, True, True)
                    gblnOpt = False
                End If
                ' Resets formatting before returning, so whatever the caller writes next does not
                ' inherit the warning style WriteW may have applied.
                SetDefault(False)
            End If
        End With
    End Sub
#End Region
End Class
