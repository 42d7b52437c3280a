' Writes the upright-pole stability section of a scaffold calculation report into a shared rich
' text control. Every number comes from a sequential data file already opened under nFileNum. The
' values are calculated elsewhere, and pass or fail verdicts are read from flags stored in the
' file. The code formats those values, inserts formula images and symbol pictures, and prints the
' verdicts. An optional unloading section for hanging wire ropes comes first, chosen by a mode
' read from the file; then the check without wind; then, only when a file flag allows it, the
' check with wind. Reads must match the order in which the file was written, because adding,
' removing or reordering any Input call shifts every later value. Any failed check clears the
' shared gblnOpt flag.
Imports TXTextControl
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports AxVDPRO5
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports ZalvaNo.Platform

Partial Public Class Jsj_XuanT
    Inherits ClsBK

    '3．4 立杆的稳定性计算  单立杆稳定性计算
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)
        ' strPath is joined directly to relative names such as "BMP\CAL_XiH1.BMP", so it must
        ' already end with a path separator.
        Dim strTmp As String = ""
        Dim i As Integer
        ' These locals are reused for unrelated quantities from one block to the next, so a name
        ' says nothing about what it holds at a given point; follow the Input calls instead.
        Dim sngRx As Single, sngLKx As Single, sngPi As Single, sngLd As Single
        Dim sngF1 As Single, sngF2 As Single, sngZ1 As Single, sngT1 As Single, sngN1 As Single, sngT2 As Single, sngN2 As Single, sngN3 As Single
        Dim sngL0 As Single, sngA As Single, sngI As Single, nPox As Integer, j As Integer
        Dim sngLYz As Single
        Dim sngMaxBWgq As Single
        Dim dblSigma As Double

        ' gs_GJR_Hn holds the number of hanging points used in the unloading text and loop, and
        ' nGJX_Hn decides whether the with-wind block runs.
        Dim nGJX_Hn As Integer, gs_GJR_Hn As Integer

        ' The leading record is read into strTmp first so that the following reads line up with
        ' the file layout.
        Input(nFileNum, strTmp)
        Dim TxtCon As MyRechTxt2
        ' TxtCon is only a local alias of the form's control. All text is inserted wherever that
        ' control's insertion point is, so the output follows whatever was written before this
        ' call.
        TxtCon = frmTestMyControl.MyRechTxt1
        ' nPox selects the unloading layout: 1 prints only a note, 2 the elastic-support method,
        ' and 3 the full-unloading method. For any other value this section writes nothing and
        ' reads nothing more.
        Input(nFileNum, nPox)
        ' This count is read in every mode, even mode 1 where it is unused, so the file must
        ' always carry it at this position.
        Input(nFileNum, gs_GJR_Hn)
        If nPox = 1 Then
            TxtCon.InsertString("卸荷吊点按照构造考虑，不进行计算。", False)
            TxtCon.InsertLineString("", False)
        ElseIf nPox = 2 Then
            TxtCon.InsertString("0.卸荷计算[规范外内容，供参考]", False)
            TxtCon.InsertLineString("", False)

            TxtCon.InsertString("卸荷吊点按照处按照弹性支点计算，计算如下图所示。", False)
            TxtCon.InsertLineString("", False)

            TxtCon.InsertString("在脚手架全高范围内增加" & Format(gs_GJR_Hn, "###0") & "吊点；", False)
            TxtCon.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
            TxtCon.InsertLineString("", False)
            WriteSpace(16)

            ' The image is loaded from the BMP folder under strPath, and SetDefault then restores
            ' the normal style before text resumes.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XiH1.BMP", 100, 100, True, False)
            SetDefault(False)
            TxtCon.InsertLineString("", False)

            TxtCon.InsertString("经过计算得到", False)
            TxtCon.InsertLineString("", False)

            ' Four values form the first angle line, arctg[F1/(F2+Z1)] = T1. The result T1 is
            ' printed as read from the file, not computed here.
            Input(nFileNum, sngF1)
            Input(nFileNum, sngF2)
            Input(nFileNum, sngZ1)
            Input(nFileNum, sngT1)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("1", False)
            TxtCon.InsertString("=arctg[" & Format(sngF1, "###0.00"), False)
            TxtCon.InsertString("/(" & Format(sngF2, "###0.00"), False)
            TxtCon.InsertString("+" & Format(sngZ1, "###0.00"), False)
            TxtCon.InsertString(")]=" & Format(sngT1, "###0.000"), False)
            TxtCon.InsertLineString("", False)

            ' Three values form the second angle, arctg[F1/F2] = Z1, again with the result taken
            ' from the file.
            Input(nFileNum, sngF1)
            Input(nFileNum, sngF2)
            Input(nFileNum, sngZ1)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("2", False)
            TxtCon.InsertString("=arctg[" & Format(sngF1, "###0.00"), False)
            TxtCon.InsertString("/" & Format(sngF2, "###0.00"), False)
            TxtCon.InsertString("]=" & Format(sngZ1, "###0.000"), False)
            TxtCon.InsertLineString("", False)

            TxtCon.InsertString("考虑荷载组合，由上到下各吊点位置处内力计算为(kN)", False)
            TxtCon.InsertLineString("", False)
            ' Eight values are read for each hanging point. With a count of zero or less the loop
            ' body never runs and nothing is read, so the file must hold exactly gs_GJR_Hn groups
            ' of eight.
            For i = 1 To gs_GJR_Hn
                Input(nFileNum, sngF1)
                Input(nFileNum, sngF2)
                Input(nFileNum, sngZ1)
                Input(nFileNum, sngT1)
                Input(nFileNum, sngT2)
                Input(nFileNum, sngN1)
                Input(nFileNum, sngN2)
                Input(nFileNum, sngN3)
                WriteSpace(4)
                ' The eight values are printed in the order they were read, under the labels P1,
                ' P2, Z1, Z2, T1, T2, N1, N2.
                TxtCon.InsertString("P1=" & Format(sngF1, "###0.00") & "  ", False)
                TxtCon.InsertString("P2=" & Format(sngF2, "###0.00") & "  ", False)
                TxtCon.InsertString("Z1=" & Format(sngZ1, "###0.00") & "  ", False)
                TxtCon.InsertString("Z2=" & Format(sngT1, "###0.00") & "  ", False)
                TxtCon.InsertString("T1=" & Format(sngT2, "###0.00") & "  ", False)
                TxtCon.InsertString("T2=" & Format(sngN1, "###0.00") & "  ", False)
                TxtCon.InsertString("N1=" & Format(sngN2, "###0.00") & "  ", False)
                TxtCon.InsertString("N2=" & Format(sngN3, "###0.00") & "  ", False)
                TxtCon.InsertLineString("", False)
            Next
            TxtCon.InsertString("其中P为集中荷载，Z弹性支点力，T钢丝绳拉力，N钢丝绳水平分力。", False)
            TxtCon.InsertLineString("", False)
            ' Two pairs of bottom-pole axial forces follow, first with wind and then without, each
            ' printed in kN with three decimals.
            Input(nFileNum, sngF1)
            Input(nFileNum, sngF2)
            TxtCon.InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
            TxtCon.InsertString(Format(sngF1, "###0.000") & "kN和", False)
            TxtCon.InsertString(Format(sngF2, "###0.000") & "kN。", False)
            TxtCon.InsertLineString("", False)
            Input(nFileNum, sngF1)
            Input(nFileNum, sngF2)
            TxtCon.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
            TxtCon.InsertString(Format(sngF1, "###0.000") & "kN和", False)
            TxtCon.InsertString(Format(sngF2, "###0.000") & "kN。", False)
            TxtCon.InsertLineString("", False)
            ' F1 is the largest rope tension and F2 the required breaking force, printed as Z1 ×
            ' F1 / T1 = F2. For example, 6 × 10 / 0.85 prints as 70.588; the code does no
            ' arithmetic and only shows values from the file.
            Input(nFileNum, sngF1)
            Input(nFileNum, sngF2)
            Input(nFileNum, sngZ1)
            Input(nFileNum, sngT1)
            TxtCon.InsertString("所有卸荷钢丝绳的最大拉力为", False)
            TxtCon.InsertString(Format(sngF1, "###0.000") & "kN。", False)
            TxtCon.InsertLineString("", False)
            TxtCon.InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
            TxtCon.InsertString(Format(sngZ1, "###0.000") & "×", False)
            TxtCon.InsertString(Format(sngF1, "###0.000") & "/", False)
            TxtCon.InsertString(Format(sngT1, "###0.000") & "=", False)
            TxtCon.InsertString(Format(sngF2, "###0.000") & "kN。", False)
            TxtCon.InsertLineString("", False)

            ' The required diameter arrives as ready-made text. The loop counter i is reused as
            ' the pass flag, where 1 means the chosen rope passes and anything else fails.
            Input(nFileNum, strTmp)
            Input(nFileNum, i)
            Input(nFileNum, sngF1)
            TxtCon.InsertString("经计算所需钢丝绳直径：" & strTmp, False)
            TxtCon.InsertLineString("", False)

            TxtCon.InsertString("实际选择钢丝绳直径" & Format(sngF1, "###0.0") & "mm", False)
            TxtCon.InsertLineString("", False)
            If i = 1 Then
                WriteW("实际选择钢丝绳满足要求!", True, True, False)
            Else
                WriteW("实际选择钢丝绳不满足要求！", False, True, True)
                ' gblnOpt is only ever cleared here, never set to True, so it must be initialised
                ' before this method runs.
                gblnOpt = False
            End If
            SetDefault(False)
            TxtCon.InsertLineString("", False)
            TxtCon.InsertString("吊环强度计算公式为    ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            TxtCon.InsertString(" = N / A < [f]", False)
            TxtCon.InsertLineString("", False)

            ' The allowable ring stress is fixed in the text at 65 N/mm; the note written next
            ' supplies the exponent 2.
            TxtCon.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
            WriteUpNote("2", False)
            TxtCon.InsertString("；", False)
            TxtCon.InsertLineString("", False)

            TxtCon.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
            TxtCon.InsertLineString("", False)
            ' Red styling covers the ring-diameter result until SetDefault at the end of the
            ' branch.
            SetRed_Color(False)
            Input(nFileNum, sngF1)
            Input(nFileNum, j)
            TxtCon.InsertString("经过计算得到，选择吊环的直径要至少", False)
            ' The printed bracket is raised to the power 1/2 by the following note and equals the
            ' diameter j read from the file. For example, F1 = 20000 gives 20000×4/3.1416/65/2 ≈
            ' 195.9, whose square root is about 14, shown as 14mm.
            TxtCon.InsertString("(" & Format(sngF1, "###0.000") & "×4/3.1416/65/2)", False)
            WriteUpNote("1/2", False)
            TxtCon.InsertString("=" & Format(j, "###0") & "mm。", False)
            TxtCon.InsertLineString("", False)
            SetDefault(False)
        ElseIf nPox = 3 Then
            ' Mode 3 mirrors mode 2, using a different image and description of the method, with
            ' no per-point loop.
            TxtCon.InsertString("0.卸荷计算[规范外内容，供参考]", False)
            TxtCon.InsertLineString("", False)

            TxtCon.InsertString("卸荷吊点按照完全卸荷计算方法。", False)
            TxtCon.InsertLineString("", False)

            TxtCon.InsertString("在脚手架全高范围内增加" & Format(gs_GJR_Hn, "###0") & "吊点；", False)
            TxtCon.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
            TxtCon.InsertLineString("", False)

            TxtCon.InsertString("计算中脚手架的竖向荷载按照吊点数平均分配。", False)
            TxtCon.InsertLineString("", False)
            ' WriteSpace(16) indents the image line before the picture is inserted, as in mode 2.
            WriteSpace(16)

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XiH2.BMP", 100, 100, True, False)
            SetDefault(False)
            TxtCon.InsertLineString("", False)

            TxtCon.InsertString("经过计算得到", False)
            TxtCon.InsertLineString("", False)

            Input(nFileNum, sngF1)
            Input(nFileNum, sngF2)
            Input(nFileNum, sngZ1)
            Input(nFileNum, sngT1)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("1", False)
            TxtCon.InsertString("=arctg[" & Format(sngF1, "###0.00"), False)
            TxtCon.InsertString("/(" & Format(sngF2, "###0.00"), False)
            TxtCon.InsertString("+" & Format(sngZ1, "###0.00"), False)
            TxtCon.InsertString(")]=" & Format(sngT1, "###0.000"), False)
            TxtCon.InsertLineString("", False)

            Input(nFileNum, sngF1)
            Input(nFileNum, sngF2)
            Input(nFileNum, sngZ1)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("2", False)
            TxtCon.InsertString("=arctg[" & Format(sngF1, "###0.00"), False)
            TxtCon.InsertString("/" & Format(sngF2, "###0.00"), False)
            TxtCon.InsertString("]=" & Format(sngZ1, "###0.000"), False)
            TxtCon.InsertLineString("", False)

            TxtCon.InsertLineString("", False)

            Input(nFileNum, sngF1)
            Input(nFileNum, sngF2)
            TxtCon.InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
            TxtCon.InsertString(Format(sngF1, "###0.000") & "kN和", False)
            TxtCon.InsertString(Format(sngF2, "###0.000") & "kN。", False)
            TxtCon.InsertLineString("", False)

            Input(nFileNum, sngF1)
            Input(nFileNum, sngF2)
            TxtCon.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
            TxtCon.InsertString(Format(sngF1, "###0.000") & "kN和", False)
            TxtCon.InsertString(Format(sngF2, "###0.000") & "kN。", False)
            TxtCon.InsertLineString("", False)
            TxtCon.InsertString("考虑荷载组合，各吊点位置处内力计算为(kN)", False)
            TxtCon.InsertLineString("", False)

            ' Mode 3 reads a single set of four forces, T1, T2, F1 and F2, instead of one group
            ' per hanging point, so its file layout differs from mode 2 at this point.
            Input(nFileNum, sngF1)
            Input(nFileNum, sngF2)
            Input(nFileNum, sngZ1)
            Input(nFileNum, sngT1)

            TxtCon.InsertString("T1=" & Format(sngF1, "###0.00") & "  ", False)
            TxtCon.InsertString("T2=" & Format(sngF2, "###0.00") & "  ", False)
            TxtCon.InsertString("F1=" & Format(sngZ1, "###0.00") & "  ", False)
            TxtCon.InsertString("F2=" & Format(sngT1, "###0.00") & "  ", False)
            TxtCon.InsertLineString("", False)
            TxtCon.InsertString("其中T钢丝绳拉力，F钢丝绳水平分力。", False)
            TxtCon.InsertLineString("", False)


            Input(nFileNum, sngF1)
            Input(nFileNum, sngF2)
            Input(nFileNum, sngZ1)
            Input(nFileNum, sngT1)

            TxtCon.InsertString("所有卸荷钢丝绳的最大拉力为", False)
            TxtCon.InsertString(Format(sngF1, "###0.000") & "kN。", False)
            TxtCon.InsertLineString("", False)
            TxtCon.InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
            TxtCon.InsertString(Format(sngZ1, "###0.000") & "×", False)
            TxtCon.InsertString(Format(sngF1, "###0.000") & "/", False)
            TxtCon.InsertString(Format(sngT1, "###0.000") & "=", False)
            TxtCon.InsertString(Format(sngF2, "###0.000") & "kN。", False)
            TxtCon.InsertLineString("", False)

            ' nRet plays the same pass-flag role that i plays in mode 2: a value of 1 means the
            ' rope passes.
            Dim nRet As Integer

            Input(nFileNum, strTmp)
            Input(nFileNum, nRet)
            Input(nFileNum, sngF1)
            TxtCon.InsertString("经计算所需钢丝绳直径：" & strTmp, False)
            TxtCon.InsertLineString("", False)

            TxtCon.InsertString("实际选择钢丝绳直径" & Format(sngF1, "###0.0") & "mm", False)
            TxtCon.InsertLineString("", False)
            If nRet = 1 Then
                WriteW("实际选择钢丝绳满足要求!", True, True, False)
            Else
                WriteW("实际选择钢丝绳不满足要求！", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            TxtCon.InsertLineString("", False)
            TxtCon.InsertString("吊环强度计算公式为     ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            TxtCon.InsertString(" = T / A < [f]", False)
            TxtCon.InsertLineString("", False)
            TxtCon.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
            WriteUpNote("2", False)
            TxtCon.InsertString("；", False)
            TxtCon.InsertLineString("", False)
            TxtCon.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
            TxtCon.InsertLineString("", False)
            SetRed_Color(False)
            Input(nFileNum, sngF1)
            ' As in mode 2, the minimum ring diameter j is read ready-rounded from the file and
            ' printed under the same square-root formula.
            Input(nFileNum, j)

            TxtCon.InsertString("经过计算得到，选择吊环的直径要至少", False)
            TxtCon.InsertString("(" & Format(sngF1, "###0.000") & "×4/3.1416/65/2)", False)
            WriteUpNote("1/2", False)
            TxtCon.InsertString("=" & Format(j, "###0") & "mm。", False)
            TxtCon.InsertLineString("", False)
            SetDefault(False)
        End If

        ' 不考虑风荷载时,立杆的稳定性计算
        WriteT3("1.不考虑风荷载时,立杆的稳定性计算", False)
        WriteSpace(4)
        ' The code-standard marker picks the formula image. Values 0, 2 and 3 use one image and,
        ' later, print the gfImp_XiShu factor in the stress line; any other value uses the
        ' alternative image and omits that factor.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
        End If

        SetDefault(False)

        ' N arrives in kN and is multiplied by 1000 further down to print it in N.
        Input(nFileNum, sngPi)
        TxtCon.InsertString("其中 N —— 立杆的轴心压力设计值，N=" & Format(sngPi, "###0.000") & "kN；", False)
        TxtCon.InsertLineString("", False)

        Input(nFileNum, sngI)
        TxtCon.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(sngI, "###0.00") & "cm；", False)
        TxtCon.InsertLineString("", False)
        TxtCon.InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
        TxtCon.InsertLineString("", False)

        Input(nFileNum, sngLKx)
        TxtCon.InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" & Format(sngLKx, "###0.000") & "；", False)
        TxtCon.InsertLineString("", False)

        ' sngRx is the step height h and sngLd the computed length. For example, u = 1.5 and h =
        ' 1.8 give 1.155 × 1.5 × 1.8 = 3.119 m.
        Input(nFileNum, sngRx)
        Input(nFileNum, sngLd)
        TxtCon.InsertString("　　 l", False)
        WriteDownNote("0", False)
        TxtCon.InsertString(" —— 计算长度 (m),由公式 l", False)
        WriteDownNote("0", False)
        TxtCon.InsertString(" = kuh 确定，l", False)
        WriteDownNote("0", False)
        TxtCon.InsertString("=1.155×" & Format(sngLKx, "###0.000"), False)
        TxtCon.InsertString("×" & Format(sngRx, "###0.000"), False)
        TxtCon.InsertString("=" & Format(sngLd, "###0.000") & "m；", False)
        TxtCon.InsertLineString("", False)

        Input(nFileNum, sngA)
        TxtCon.InsertString("　　 A", False)
        TxtCon.InsertString(" —— 立杆净截面面积，A", False)
        TxtCon.InsertString("=" & Format(sngA, "###0.000") & "cm", False)
        WriteUpNote("2", False)
        TxtCon.InsertString("；", False)
        TxtCon.InsertLineString("", False)

        Input(nFileNum, sngZ1)
        TxtCon.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
        TxtCon.InsertString("=" & Format(sngZ1, "###0.000") & "cm", False)
        WriteUpNote("3", False)
        TxtCon.InsertString("；", False)
        TxtCon.InsertLineString("", False)

        ' The slenderness sngL0 comes from the file. The line prints l0 converted from m to mm
        ' over i converted from cm to mm, followed by the stored value rather than one computed
        ' here.
        Input(nFileNum, sngL0)
        TxtCon.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 7, False)

        TxtCon.InsertString(" —— 长细比，为", False)
        TxtCon.InsertString(Format(sngLd * 1000, "###0") & "/", False)
        TxtCon.InsertString(Format(sngI * 10, "###0") & "=", False)
        TxtCon.InsertLineString(Format(sngL0, "###0"), False)

        ' Dividing by 1.155 removes the factor k, giving slenderness with k = 1, while the factors
        ' 1000 and 10 bring both lengths to mm. For example, 3.119 m over 1.58 cm gives 2700 /
        ' 15.8 ≈ 171.
        sngMaxBWgq = CType(sngLd / 1.155 * 1000.0 / (sngI * 10), Single)

        TxtCon.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 7, False)
        WriteDownNote("0", False)
        TxtCon.InsertString(" —— 允许长细比(k取1)，为", False)
        TxtCon.InsertString(Format(sngLd / 1.155 * 1000.0, "###0") & "/", False)
        TxtCon.InsertString(Format(sngI * 10, "###0") & "=", False)
        TxtCon.InsertString(Format(sngMaxBWgq, "###0"), False)
        ' The limit is strict: a value of exactly 210 falls into the failing branch and prints
        ' ">210".
        If sngMaxBWgq < 210 Then
            TxtCon.InsertString(" <210", False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            TxtCon.InsertString(" >210", False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If

        Input(nFileNum, sngLYz)
        TxtCon.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        TxtCon.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        TxtCon.InsertString("/i 的结果查表得到", False)
        TxtCon.InsertString(Format(sngLYz, "###0.000") & "；", False)
        TxtCon.InsertLineString("", False)

        ' σ is read from the file and kept in dblSigma, because sngT2 is overwritten by [f] a few
        ' lines later.
        Input(nFileNum, sngT2)
        dblSigma = sngT2

        TxtCon.InsertString("     σ—— 钢管立杆受压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        TxtCon.InsertLineString(")； ", False)

        SetDefault(False)

        Input(nFileNum, sngT2)
        TxtCon.InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)
        TxtCon.InsertString("[f]=" & Format(sngT2, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        TxtCon.InsertString("；", False)
        TxtCon.InsertLineString("", False)
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
            TxtCon.InsertLineString("经计算得到: ", False)
            ' The printed stress line reads σ = (factor ×) N / (φ × A), with N in N and A
            ' converted from cm² to mm² by ×100. For example, 10.5 kN, φ = 0.30 and 4.24 cm² print
            ' as 10500/(0.30×424).
            TxtCon.InsertString("    σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(sngPi * 1000, "###0"), False)
        Else
            TxtCon.InsertLineString("经计算得到: ", False)
            TxtCon.InsertString("    σ=" & Format(sngPi * 1000, "###0"), False)
        End If

        TxtCon.InsertString("/(" & Format(sngLYz, "###0.00"), False)
        TxtCon.InsertString("×" & Format(sngA * 100, "###0"), False)
        TxtCon.InsertString(")=" & Format(dblSigma, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        TxtCon.InsertString("；", False)
        TxtCon.InsertLineString("", False)
        ' nPox is reused as the verdict flag; 1 means σ is within [f], and anything else fails and
        ' clears gblnOpt.
        Input(nFileNum, nPox)
        If nPox = 1 Then
            WriteW("不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求! ", True, True, False)
        Else
            WriteW("不考虑风荷载时，立杆的稳定性计算 σ > [f],不满足要求!建议调整立杆间距或步距 ", False, True, True)
            gblnOpt = False
        End If
        TxtCon.InsertLineString("", False)

        SetDefault(False)

        ' 考虑风荷载时,立杆的稳定性计算
        Input(nFileNum, nGJX_Hn)
        ' The with-wind block runs only when the flag equals exactly 1. Otherwise nothing more is
        ' read, so the file must end this section here.
        If nGJX_Hn = 1 Then
            WriteT3("2.考虑风荷载时,立杆的稳定性计算", False)
            WriteSpace(16)

            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL1.BMP", 100, 100, True, False)
            End If

            SetDefault(False)

            ' The with-wind block re-reads its own copies of N, i, u, h, l0, A, W, slenderness and
            ' φ, so the file stores these values a second time rather than sharing them with the
            ' first block.
            Input(nFileNum, sngPi)
            TxtCon.InsertString("其中 N —— 立杆的轴心压力设计值，N=" & Format(sngPi, "###0.000") & "kN；", False)
            TxtCon.InsertLineString("", False)

            Input(nFileNum, sngI)
            TxtCon.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(sngI, "###0.00") & "cm；", False)
            TxtCon.InsertLineString("", False)
            TxtCon.InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
            TxtCon.InsertLineString("", False)

            Input(nFileNum, sngLKx)
            TxtCon.InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" & Format(sngLKx, "###0.000") & "；", False)
            TxtCon.InsertLineString("", False)

            Input(nFileNum, sngRx)
            Input(nFileNum, sngLd)
            TxtCon.InsertString("　　 l", False)
            WriteDownNote("0", False)
            TxtCon.InsertString(" —— 计算长度 (m),由公式 l", False)
            WriteDownNote("0", False)
            TxtCon.InsertString(" = kuh 确定，l", False)
            WriteDownNote("0", False)
            TxtCon.InsertString("=1.155×" & Format(sngLKx, "###0.000"), False)
            TxtCon.InsertString("×" & Format(sngRx, "###0.000"), False)
            TxtCon.InsertString("=" & Format(sngLd, "###0.000") & "m；", False)
            TxtCon.InsertLineString("", False)

            Input(nFileNum, sngA)
            TxtCon.InsertString("　　 A", False)
            TxtCon.InsertString(" —— 立杆净截面面积，A", False)
            TxtCon.InsertString("=" & Format(sngA, "###0.000") & "cm", False)
            WriteUpNote("2", False)
            TxtCon.InsertString("；", False)
            TxtCon.InsertLineString("", False)

            Input(nFileNum, sngZ1)
            TxtCon.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            TxtCon.InsertString("=" & Format(sngZ1, "###0.000") & "cm", False)
            WriteUpNote("3", False)
            TxtCon.InsertString("；", False)
            TxtCon.InsertLineString("", False)

            Input(nFileNum, sngL0)
            TxtCon.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)

            TxtCon.InsertString(" —— 长细比，为", False)
            TxtCon.InsertString(Format(sngLd * 1000, "###0") & "/", False)
            TxtCon.InsertString(Format(sngI * 10, "###0") & "=", False)
            TxtCon.InsertLineString(Format(sngL0, "###0"), False)

            ' The k = 1 slenderness check is repeated with the values just re-read, using the same
            ' strict limit of 210.
            sngMaxBWgq = CType(sngLd / 1.155 * 1000.0 / (sngI * 10), Single)

            TxtCon.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteDownNote("0", False)
            TxtCon.InsertString(" —— 允许长细比(k取1)，为", False)
            TxtCon.InsertString(Format(sngLd / 1.155 * 1000.0, "###0") & "/", False)
            TxtCon.InsertString(Format(sngI * 10, "###0") & "=", False)
            TxtCon.InsertString(Format(sngMaxBWgq, "###0"), False)
            If sngMaxBWgq < 210 Then
                TxtCon.InsertString(" <210", False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                TxtCon.InsertString(" >210", False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If

            Input(nFileNum, sngLYz)
            TxtCon.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            TxtCon.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            TxtCon.InsertString("/i 的结果查表得到", False)
            TxtCon.InsertString(Format(sngLYz, "###0.000") & "；", False)
            TxtCon.InsertLineString("", False)

            ' sngMaxBWgq is overwritten here with the wind bending moment in kN·m, once the
            ' slenderness check no longer needs it.
            Input(nFileNum, sngMaxBWgq)

            TxtCon.InsertString("　　 M", False)
            WriteDownNote("W", False)
            TxtCon.InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，M", False)
            WriteDownNote("W", False)
            TxtCon.InsertString("=" & Format(sngMaxBWgq, "###0.000") & "kN.m；", False)
            TxtCon.InsertLineString("", False)

            ' As in the first block, σ is held in dblSigma because sngT2 is reused for [f]
            ' immediately after.
            Input(nFileNum, sngT2)
            dblSigma = sngT2

            TxtCon.InsertString("     σ—— 钢管立杆受压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            TxtCon.InsertLineString(")；", False)

            SetDefault(False)

            Input(nFileNum, sngT2)
            TxtCon.InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)
            TxtCon.InsertString("[f]=" & Format(sngT2, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            TxtCon.InsertString("；", False)
            TxtCon.InsertLineString("", False)

            TxtCon.InsertLineString("经计算得到 ", False)
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                TxtCon.InsertString("    σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(sngPi * 1000, "###0"), False)
                TxtCon.InsertString("/(" & Format(sngLYz, "###0.00"), False)
                TxtCon.InsertString("×" & Format(sngA * 100, "###0"), False)
                ' M is converted from kN·m to N·mm by ×1000×1000, and W from cm³ to mm³ by ×1000.
                ' For example, 0.1 kN·m over 4.49 cm³ prints as 100000/4490, a bending term of
                ' about 22.3.
                TxtCon.InsertString(")+" & Format(gfImp_XiShu, "###0.0") & "×" & Format(sngMaxBWgq * 1000 * 1000, "###0"), False)
                TxtCon.InsertString("/" & Format(sngZ1 * 1000, "###0"), False)
                TxtCon.InsertString("=" & Format(dblSigma, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                TxtCon.InsertString("；", False)
            Else
                TxtCon.InsertString("    σ=" & Format(sngPi * 1000, "###0"), False)
                TxtCon.InsertString("/(" & Format(sngLYz, "###0.00"), False)
                TxtCon.InsertString("×" & Format(sngA * 100, "###0"), False)
                TxtCon.InsertString(")+" & Format(sngMaxBWgq * 1000 * 1000, "###0"), False)
                TxtCon.InsertString("/" & Format(sngZ1 * 1000, "###0"), False)
                TxtCon.InsertString("=" & Format(dblSigma, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                TxtCon.InsertString("；", False)
            End If
            TxtCon.InsertLineString("", False)
            ' The final flag decides the with-wind verdict. As before, the computed σ and the pass
            ' result both come from the file rather than from a comparison made here.
            Input(nFileNum, nPox)
            If nPox = 1 Then
                WriteW("考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时，立杆的稳定性计算 σ > [f],不满足要求!建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If

            TxtCon.InsertLineString("", False)
            SetDefault(False)
        End If
        ' Only the local reference is cleared; the control on the form keeps everything written to
        ' it.
        TxtCon = Nothing
    End Sub

End Class
