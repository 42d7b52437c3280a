' Writes the formwork panel, load, bending and shear, and foundation bearing sections of a
' calculation report into the shared rich-text control frmTestMyControl.MyRechTxt1. It reads
' precomputed values from an open file and prints them inside formula text. Each method pulls its
' values with Input in a fixed order, so the reads must follow the order the writer used, and the
' methods must be called in the same sequence. No arithmetic is done here: every printed result is
' read from the file. nMark_GuiFan only chooses which label text is printed; every read comes
' before the branch, so it never changes how many values are consumed.
Imports System.Math
Imports ConstValue
Imports SysConst
Imports CommFunction
Imports NetUI.UnitManage
Imports NetUI.SysManage
Imports WordProSimp
Imports VDprint
Partial Public Class Jsj_SMB_High_SP
    Inherits ClsBK
    ''' <summary>
    ''' The first value read is the layer code nLayerNum, which picks the beam model. Values up to
    ''' 3, and 6 and 8, take the five-span continuous-beam path; 5 takes the simply supported path;
    ''' any other value, such as 4 or 7, takes the three-span path. Each path consumes a different
    ''' number of later values, so the file must hold the block that matches this code.
    ''' </summary>
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fLBX As Single
        Dim fG1K As Single
        Dim fQ1K As Single
        Dim fL As Single
        Dim fqk1 As Single

        Dim nLayerNum As Long
        ' Input reads the next delimited value from the open file into the typed variable, so this
        ' read must come first.
        Input(nFileNum, nLayerNum)

        Dim frmall As MyRechTxt2
        frmall = frmTestMyControl.MyRechTxt1
        frmall.InsertLineString("", False)
        If nLayerNum <= 3 Or nLayerNum = 6 Or nLayerNum = 8 Then
            frmall.InsertString("面板直接承受混凝土和模板自重荷载，应按多跨连续梁验算其抗弯强度和高度。", False)
            frmall.InsertLineString("", False)
            ' Write_MB_ProduceA consumes its own block of values before WriteBookFunction reads
            ' the rest through the same file number. Swapping these two calls would misalign every
            ' later read.
            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, 1, False) '五跨连读梁
        Else
            If nLayerNum = 5 Then
                frmall.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            Else
                frmall.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            End If
            frmall.InsertLineString("", False)
            ' The static-load block is read as five values: width, line load, span, self-weight
            ' and result. All are printed as read, so the result matches the shown terms only if
            ' the writer computed it that way.
            Input(nFileNum, fLBX)
            Input(nFileNum, fqk1)
            Input(nFileNum, fL)
            Input(nFileNum, fG1K)
            Input(nFileNum, fQ1K)
            If mdlPublic.nMark_GuiFan = 1 Then
                ' With nMark_GuiFan = 1 the symbolic formula is printed before the numbers. The
                ' file layout is the same in either branch.
                frmall.InsertString("静荷载标准值 q1 =  G&2k&+G&3k&)×D× B + G&1k&×B = " & Format(fqk1, "###0.000"), False)
            Else
                frmall.InsertString("静荷载标准值 q1 =  " & Format(fqk1, "###0.000"), False)
            End If
            frmall.InsertString("×" & Format(fL, "###0.000"), False)
            frmall.InsertString("×" & Format(fLBX, "###0.000"), False)
            frmall.InsertString("+" & Format(fG1K, "###0.000"), False)
            frmall.InsertString("×" & Format(fLBX, "###0.000"), False)
            frmall.InsertString("=" & Format(fQ1K, "###0.000") + "kN/m", False)
            frmall.InsertLineString("", False)
            ' The live-load block reuses the same variables for four new values: width, first
            ' term, second term and result.
            Input(nFileNum, fLBX)
            Input(nFileNum, fqk1)
            Input(nFileNum, fL)
            Input(nFileNum, fQ1K)
            If mdlPublic.nMark_GuiFan = 1 Then
                frmall.InsertString("活荷载标准值 q2 =  (Q&1k&+Q&3k1&+Q&4k&)×B = " & Format(fqk1, "###0.000"), False)
            Else
                frmall.InsertString("活荷载标准值 q2 =  " & Format(fqk1, "###0.000"), False)
            End If

            frmall.InsertString("+" & Format(fL, "###0.000"), False)
            frmall.InsertString(")×" & Format(fLBX, "###0.000"), False)
            frmall.InsertString("=" & Format(fQ1K, "###0.000") + "kN/m", False)
            frmall.InsertLineString("", False)
            ' Layer 5 selects case 18 (simply supported), and every other non-five-span layer
            ' selects case 7 (three-span). The trailing arguments are the same as in the five-span
            ' call.
            If nLayerNum = 5 Then
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False) '简支梁
            Else
                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False) '三跨连读梁
            End If

        End If

        ' Clearing the local only drops this reference; the shared control keeps its content for
        ' the next writer.
        frmall = Nothing
    End Sub
    ''' <summary>
    ''' Prints the five-span load section: concrete line load q1, formwork self-weight q2, live
    ''' point load P1, and then the factored uniform and concentrated loads. It reads 4, 5, 5, 3 and
    ''' 2 values in that order, 19 in all. The variable names are reused slots whose meaning is set
    ''' only by read position.
    ''' </summary>
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim frmall As MyRechTxt2
        frmall = frmTestMyControl.MyRechTxt1
        Dim fLBX As Single
        Dim fG1K As Single
        Dim fqk1 As Single
        Dim fL As Single
        Dim fqk As Single
        frmall.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
        frmall.InsertLineString("", False)
        WriteT2("1.荷载的计算：", False)
        frmall.InsertLineString("", False)
        Input(nFileNum, fG1K)
        Input(nFileNum, fqk)
        Input(nFileNum, fL)
        Input(nFileNum, fqk1)
        frmall.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
        frmall.InsertLineString("", False)
        WriteSpace(12, False)
        If mdlPublic.nMark_GuiFan = 1 Then
            ' The three terms and the result are printed in read order. For example, 24, 0.5, 1.2
            ' and 14.4 appear as "24.000×0.500×1.200=14.400kN/m".
            Me.WriteZWL_U_D("q&1& = (G&2k&+G&3k&)×D× L&a&= " & Format(fG1K, "###0.000") & "×" & _
                             Format(fqk, "###0.000") & "×" & Format(fL, "###0.000") & "=" & _
                             Format(fqk1, "###0.000") & "kN/m", True, False)
        Else
            Me.WriteZWL_U_D("q&1& = " & Format(fG1K, "###0.000") & "×" & _
                            Format(fqk, "###0.000") & "×" & Format(fL, "###0.000") & "=" & _
                            Format(fqk1, "###0.000") & "kN/m", True, False)
        End If

        frmall.InsertLineString("", False)
        Input(nFileNum, fG1K)
        Input(nFileNum, fqk)
        Input(nFileNum, fL)
        Input(nFileNum, fLBX)
        Input(nFileNum, fqk1)
        frmall.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        frmall.InsertLineString("", False)
        WriteSpace(12, False)
        If mdlPublic.nMark_GuiFan = 1 Then
            ' fLBX is printed twice, as the added width inside the brackets and as the divisor.
            ' For example, 0.5, 1.2, 0.8 and 0.4 show as "0.500×1.200×(2×0.800+0.400)/0.400="
            ' followed by the stored result.
            Me.WriteZWL_U_D("q&2& = G&1k&×L&a&×(2D+B)/B= " & Format(fG1K, "###0.000") & _
                            "×" & Format(fqk, "###0.000") & "×(2×" & Format(fL, "###0.000") & _
                            "+" & Format(fLBX, "###0.000") & ")/" & Format(fLBX, "###0.000") & _
                            "=" & Format(fqk1, "###0.000") & "kN/m", True, False)
        Else
            Me.WriteZWL_U_D("q&2& = " & Format(fG1K, "###0.000") & _
                             "×" & Format(fqk, "###0.000") & "×(2×" & Format(fL, "###0.000") & _
                             "+" & Format(fLBX, "###0.000") & ")/" & Format(fLBX, "###0.000") & _
                             "=" & Format(fqk1, "###0.000") & "kN/m", True, False)
        End If
        frmall.InsertLineString("", False)
        frmall.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：", False)
        frmall.InsertLineString("", False)
        frmall.InsertLineString("", False)
        Input(nFileNum, fG1K)
        Input(nFileNum, fqk)
        Input(nFileNum, fL)
        Input(nFileNum, fLBX)
        Input(nFileNum, fqk1)
        ' Only the label differs between the branches; the numeric tail printed by the next call
        ' is shared.
        If mdlPublic.nMark_GuiFan = 1 Then
            Me.WriteZW_U_D("活荷载标准值 P&1&=(Q&1k&+Q&3k1&+Q&4k&)×B×L&a&", False, False)
        Else
            Me.WriteZW_U_D("活荷载标准值 P&1&", False, False)
        End If

        ' The tail is printed as (first + second) × third × fourth = fifth, with the result in kN
        ' as a point load rather than a line load.
        Me.WriteZWL_U_D(" = (" & Format(fG1K, "###0.000") & "+" & Format(fqk, "###0.000") & ")×" & Format(fL, "###0.000") & "×" & _
                        Format(fLBX, "###0.000") & "=" & Format(fqk1, "###0.000") & "kN", True, False)

        Input(nFileNum, fG1K)
        Input(nFileNum, fqk)
        Input(nFileNum, fL)
        ' fDeadL_XiShu is applied to both q1 and q2 and shown with two decimals. fG1K, fqk and fL
        ' now hold q1, q2 and the factored result.
        Me.WriteZW_U_D("均布荷载 q = γ&G&q&1&+γ&G&q&2& = ", False, False)
        frmall.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        frmall.InsertString(Format(fG1K, "###0.000") & "+", False)
        frmall.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        frmall.InsertString(Format(fqk, "###0.000") & "=", False)
        frmall.InsertString(Format(fL, "###0.000") & "kN/m", False)
        frmall.InsertLineString("", False)
        Input(nFileNum, fG1K)
        Input(nFileNum, fqk)

        ' P is the live-load factor fLiveL_XiShu times P1 (fG1K), with fqk holding the result;
        ' this is the last read of the block.
        Me.WriteZW_U_D("集中荷载 P = γ&Q&P&1& = ", False, False)
        frmall.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        frmall.InsertString(Format(fG1K, "###0.000") & "=", False)
        frmall.InsertString(Format(fqk, "###0.000") & "kN", False)
        frmall.InsertLineString("", False)
        frmall.InsertLineString("", False)
        frmall = Nothing
    End Sub
    ''' <summary>
    ''' Prints a slab load section: slab self-weight, formwork self-weight, live load, and then the
    ''' factored static and live loads. It reads 4, 3, 4, 3 and 2 values in that order. Unlike
    ''' Write_MB_ProduceA it uses the gfDeadL_XiShu and gfLiveL_XiShu factors and prints no symbolic
    ''' formula.
    ''' </summary>
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fLBX As Single, fG1K As Single, fQ1K As Single, fL As Single, fqk1 As Single

        Dim frmall As MyRechTxt2
        frmall = frmTestMyControl.MyRechTxt1

        Input(nFileNum, fG1K)
        Input(nFileNum, fQ1K)
        Input(nFileNum, fL)
        Input(nFileNum, fLBX)
        frmall.InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
        frmall.InsertLineString("", False)
        WriteSpace(12, False)
        frmall.InsertString("q", False)
        ' The text after the q label is added by a separate WriteDownNote call, so the label is
        ' built from two calls.
        WriteDownNote("11", False)
        frmall.InsertString(" = " & Format(fG1K, "###0.000") & "×", False)
        frmall.InsertString(Format(fQ1K, "###0.000") & "×", False)
        frmall.InsertString(Format(fL, "###0.000"), False)
        frmall.InsertString("=" & Format(fLBX, "###0.000") + "kN/m", False)
        frmall.InsertLineString("", False)

        Input(nFileNum, fG1K)
        Input(nFileNum, fQ1K)
        Input(nFileNum, fLBX)

        frmall.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        frmall.InsertLineString("", False)
        WriteSpace(12, False)
        frmall.InsertString("q", False)
        WriteDownNote("12", False)
        frmall.InsertString(" = " & Format(fG1K, "###0.000") & "×", False)
        frmall.InsertString(Format(fQ1K, "###0.000"), False)
        frmall.InsertString("=" & Format(fLBX, "###0.000") + "kN/m", False)
        frmall.InsertLineString("", False)

        '活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：
        frmall.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        frmall.InsertLineString("", False)
        Input(nFileNum, fG1K)
        Input(nFileNum, fQ1K)
        Input(nFileNum, fqk1)
        Input(nFileNum, fLBX)

        ' Printed as (fG1K + fQ1K) × fqk1 = fLBX. The fourth value read is the result, even though
        ' it lands in fLBX.
        frmall.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("2", False)
        frmall.InsertString(" = (" & Format(fG1K, "###0.000") + "+", False)
        frmall.InsertString(Format(fQ1K, "###0.000") + ")×", False)
        frmall.InsertString(Format(fqk1, "###0.000"), False)
        frmall.InsertString("=" & Format(fLBX, "###0.000") + "kN/m", False)
        frmall.InsertLineString("", False)

        '静荷载为施工荷载当计算支架立柱及其他支承结构构件时
        Input(nFileNum, fG1K)
        Input(nFileNum, fQ1K)
        Input(nFileNum, fL)
        Call frmall.InsertString("静荷载 q1 = ", False)
        Call frmall.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        Call frmall.InsertString(Format(fG1K, "###0.000") & "+", False)
        Call frmall.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        ' Codes 3 and 5 of nMark_GuiFan append ")" after the second term, and every other code
        ' prints the term alone. The numbers printed are the same in all branches.
        If nMark_GuiFan = 3 Then
            Call frmall.InsertString(Format(fQ1K, "###0.000") & ")" & "=", False)
        ElseIf nMark_GuiFan = 5 Then
            Call frmall.InsertString(Format(fQ1K, "###0.000") & ")" & "=", False)
        Else
            Call frmall.InsertString(Format(fQ1K, "###0.000") & "=", False)
        End If

        frmall.InsertString(Format(fL, "###0.000") & "kN/m", False)
        frmall.InsertLineString("", False)

        '活荷载为施工荷载当计算框架、梁时
        Input(nFileNum, fG1K)
        Input(nFileNum, fQ1K)

        ' q2 is printed as gfLiveL_XiShu × fG1K, with fQ1K holding the result.
        frmall.InsertString("活荷载 q2 = ", False)
        frmall.InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
        frmall.InsertString(Format(fG1K, "###0.000") & "=", False)
        frmall.InsertString(Format(fQ1K, "###0.000") & "kN/m", False)
        frmall.InsertLineString("", False)
        frmall = Nothing
    End Sub
    ''' <summary>
    ''' Prints the bending moment, maximum shear and maximum support force, each from a triple read
    ''' as span, line load and result. The coefficients 0.1, 0.6 and 1.1 are fixed text. With span
    ''' 1.2 and load 10 the moment line reads "0.1×10.00×1.20×1.20=" followed by the stored moment,
    ''' which is 1.440 if the writer used the same formula.
    ''' </summary>
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fL As Single '立杆纵向距离
        Dim fLBX As Single
        Dim fM As Single

        Dim frmall As MyRechTxt2
        frmall = frmTestMyControl.MyRechTxt1

        '最大弯矩
        Input(nFileNum, fL) '立杆纵向距离
        Input(nFileNum, fLBX)

        Input(nFileNum, fM) '弯矩
        frmall.InsertString("最大弯矩 M = 0.1ql", False)
        WriteUpNote("2", False)
        ' The span is printed twice to show its square. The moment terms use two decimals, while
        ' the shear and support lines use three.
        frmall.InsertString("=0.1×" & Format(fLBX, "###0.00"), False)
        frmall.InsertString("×" & Format(fL, "###0.00"), False)
        frmall.InsertString("×" & Format(fL, "###0.00"), False)
        frmall.InsertString("=" & Format(fM, "###0.000") + "kN.m", False)
        frmall.InsertLineString("", False)

        '剪力以及支座力
        Input(nFileNum, fL)
        Input(nFileNum, fLBX)
        Input(nFileNum, fM)
        ' The shear line prints the span before the load, which is the reverse of the moment
        ' line's printed order. The read order of span, load and result is unchanged.
        frmall.InsertString("最大剪力 Q=0.6×", False)
        frmall.InsertString(Format(fL, "###0.000") + "×", False)
        frmall.InsertString(Format(fLBX, "###0.000") + "=", False)
        frmall.InsertString(Format(fM, "###0.000") + "kN", False)
        frmall.InsertLineString("", False)

        Input(nFileNum, fL)
        Input(nFileNum, fLBX)
        Input(nFileNum, fM)
        frmall.InsertString("最大支座力 N=1.1×", False)
        frmall.InsertString(Format(fL, "###0.000") + "×", False)
        frmall.InsertString(Format(fLBX, "###0.000") + "=", False)
        frmall.InsertString(Format(fM, "###0.000") + "kN", False)
        frmall.InsertLineString("", False)

        frmall = Nothing
    End Sub

    ''' <summary>
    ''' Prints the foundation bearing check. After a leading string it reads six numbers in the
    ''' order p, N, A, fg, kc and fgk, printing each right after it is read, and then reads an
    ''' integer verdict.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fLBX As Single
        Dim nJiSuan As Integer  '计算选择
        Dim strTmp As String = ""
        Input(nFileNum, strTmp)

        Dim frmall As MyRechTxt2
        frmall = frmTestMyControl.MyRechTxt1

        Call WriteZWL("立杆基础底面的平均压力应满足下式的要求", True, False)
        Call WriteZWL_U_D("                   p ≤ f&g&", True, False)
        Input(nFileNum, fLBX)
        Call WriteZWL_U_D("其中  p —— 立杆基础底面的平均压力 (kN/m#2#)，p = N/A；p = " & Format(fLBX, "###0.00"), True, False)
        Input(nFileNum, fLBX)
        Call WriteZWL_U_D("      N&ut& —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(fLBX, "###0.00"), True, False)
        Input(nFileNum, fLBX)
        Call WriteZWL_U_D("      A —— 基础底面面积 (m#2#)；A = " & Format(fLBX, "###0.00"), True, False)
        Input(nFileNum, fLBX)
        Call WriteZWL_U_D("     f&g& —— 地基承载力设计值 (kN/m#2#)；f&g& = " & Format(fLBX, "###0.00"), True, False)
        Call WriteZWL_U_D("地基承载力设计值应按下式计算", True, False)
        Call WriteZWL_U_D("                   f&g& = k&c& × f&gk&", True, False)
        Input(nFileNum, fLBX)
        Call WriteZWL_U_D("其中  k&c& —— 模板支架地基承载力调整系数，应按下表取值，本例取k&c& = " & Format(fLBX, "###0.00"), True, False)
        ' The kc table image is loaded from the BMP subfolder of strPath. strPath is concatenated
        ' directly, so it must end with a path separator.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Base.BMP", 100, 100, True, False)
        Input(nFileNum, fLBX)
        Call WriteZWL_U_D("     f&gk& —— 地基承载力特征值；f&gk& = " & Format(fLBX, "###0.00"), True, False)
        ' The verdict is read from the file, not derived from p and fg. A value of 1 prints the
        ' pass message. Any other value, such as 0 or 2, prints the failure advice and sets
        ' gblnOpt to False, which nothing here sets back to True.
        Input(nFileNum, nJiSuan) '计算选择
        If nJiSuan = 1 Then '计算
            WriteW("验算结论：P < fg，地基承载力的计算满足要求!", True, True, False)
        Else
            WriteW("验算结论：P > fg，地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
            gblnOpt = False
        End If
        frmall = Nothing
    End Sub

End Class
