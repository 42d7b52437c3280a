' Writes the calculation-report text for a horizontal steel beam carried by tension ropes or rods
' and compression struts into the shared rich-text control frmTestMyControl.MyRechTxt1. Every
' number comes from a file already opened under nFileNum and is taken with sequential Input reads.
' WriteGan22Lian reports the member axial forces. WriteSengGan decides which member checks to
' print and calls WriteSengLa, WriteGanLa, WriteGanYa, WriteDiaoHuan and WriteHanFeng in a fixed
' order. WriteSlabMaoA reports the beam-to-slab butt weld or hands over to WriteSlabMaoB. Each
' method only consumes the next fields of the file, so call order and read order must match the
' file layout exactly, including values that are read only to be skipped.
Partial Public Class Jsj_LunKou_XuanT_BJ
    Inherits ClsBK

    ''' <summary>
    ''' Reads two flags compared against 1 and 0, which choose rope-only, strut-only or combined
    ''' formulas. For a handled pair it then reads a count followed by two force blocks of that
    ''' length, rope (U) forces first and strut (D) forces second. A result flag is read last in
    ''' every case.
    ''' </summary>
    Private Sub WriteGan22Lian(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim m_RechTxtBox As MyRechTxt2
        Dim fCalForce As Single
        Dim nResultCheck As Integer
        Dim intNumGan, intNumDiAn As Integer
        Dim intGan As Integer
        Dim intStatus As Integer

        ' All Insert calls below append to this one shared control in sequence, so the printed
        ' order is exactly the call order.
        m_RechTxtBox = frmTestMyControl.MyRechTxt1
        Input(nFileNum, intNumGan)
        Input(nFileNum, intNumDiAn)
        ' Only the pairs (1,1), (1,0) and (0,1) are handled. Any other pair, such as (0,0), prints
        ' no text and reads no count or force blocks, so the next value read is nResultCheck.
        If (intNumGan = 1 And intNumDiAn = 1) Then
            m_RechTxtBox.InsertString("水平钢梁的轴力R", False)
            WriteDownNote("AH", False)
            m_RechTxtBox.InsertString("和拉钢绳的轴力R", False)
            WriteDownNote("Ui", False)
            m_RechTxtBox.InsertString("、支杆的轴力R", False)
            WriteDownNote("Di", False)
            m_RechTxtBox.InsertString("按照下面计算", False)
            m_RechTxtBox.InsertLineString("", False)
            WriteSpace(4)

            ' The image path is formed by plain concatenation, so strPath must already end with a
            ' path separator for the result to point under it.
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU51.bmp", 100, 100, True, False)
            ' SetDefault follows each inserted image before text resumes, and the same pattern
            ' repeats throughout the file.
            SetDefault(False)
            m_RechTxtBox.InsertLineString("", False)
            m_RechTxtBox.InsertString("其中R", False)
            WriteDownNote("Ui", False)
            m_RechTxtBox.InsertString("cos", False)
            ' InsertLaDing index 4 sits beside every rope (U) term and index 1 beside every strut
            ' (D) term in the cos and sin lines. Keep this pairing consistent between formulas.
            PowerBmp.InsertLaDing(strPath, 4, False)
            WriteDownNote("i", False)
            m_RechTxtBox.InsertString("为钢绳的拉力对水平杆产生的轴压力；", False)
            m_RechTxtBox.InsertLineString("", False)
            m_RechTxtBox.InsertString("    R", False)
            WriteDownNote("Di", False)
            m_RechTxtBox.InsertString("cos", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("i", False)
            m_RechTxtBox.InsertString("为支杆的顶力对水平杆产生的轴拉力。", False)
            m_RechTxtBox.InsertLineString("", False)

            m_RechTxtBox.InsertString("当R", False)
            WriteDownNote("AH", False)
            m_RechTxtBox.InsertString(">0时，水平钢梁受压；当R", False)
            WriteDownNote("AH", False)
            m_RechTxtBox.InsertString("<0时，水平钢梁受拉；当R", False)
            WriteDownNote("AH", False)
            m_RechTxtBox.InsertString("=0时，水平钢梁不受力。", False)
            m_RechTxtBox.InsertLineString("", False)

            m_RechTxtBox.InsertString("各支点的支撑力  R", False)
            WriteDownNote("Ci", False)
            m_RechTxtBox.InsertString("=R", False)
            WriteDownNote("Ui", False)
            m_RechTxtBox.InsertString("sin", False)
            PowerBmp.InsertLaDing(strPath, 4, False)
            WriteDownNote("i", False)
            m_RechTxtBox.InsertString("+R", False)
            WriteDownNote("Di", False)
            m_RechTxtBox.InsertString("sin", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("i", False)
            m_RechTxtBox.InsertLineString("", False)

            m_RechTxtBox.InsertString("且有            R", False)
            WriteDownNote("Ui", False)
            m_RechTxtBox.InsertString("cos", False)
            PowerBmp.InsertLaDing(strPath, 4, False)
            WriteDownNote("i", False)
            m_RechTxtBox.InsertString("=R", False)
            WriteDownNote("Di", False)
            m_RechTxtBox.InsertString("cos", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("i", False)
            m_RechTxtBox.InsertLineString("", False)

            m_RechTxtBox.InsertString("可以得到", False)
            m_RechTxtBox.InsertLineString("", False)
            WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU52.bmp", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU53.bmp", 100, 100, True, False)

            SetDefault(False)
            m_RechTxtBox.InsertString("按照以上公式计算得到由左至右各杆件力分别为", False)
            m_RechTxtBox.InsertLineString("", False)
            ' Both loops use this single count, so the file must carry U and D lists of equal
            ' length. A count of zero or less skips both loops without reading any force.
            Input(nFileNum, intGan)
            For intStatus = 1 To intGan
                Input(nFileNum, fCalForce)
                WriteSpace(4)
                m_RechTxtBox.InsertString("R", False)
                ' The member number is appended to the label, so the third pass writes "U3".
                WriteDownNote("U" & Format(intStatus, "###0"), False)
                ' With "###0.000" a value of 12.3456 prints as "=12.346kN", and -0.5 prints as
                ' "=-0.500kN".
                m_RechTxtBox.InsertString("=" & Format(fCalForce, "###0.000") & "kN", False)
                m_RechTxtBox.InsertLineString("", False)
            Next

            ' The second block holds the strut forces in the same left-to-right order, labelled D1
            ' to Dn.
            For intStatus = 1 To intGan
                Input(nFileNum, fCalForce)
                WriteSpace(4)
                m_RechTxtBox.InsertString("R", False)
                WriteDownNote("D" & Format(intStatus, "###0"), False)
                m_RechTxtBox.InsertString("=" & Format(fCalForce, "###0.000") & "kN", False)
                m_RechTxtBox.InsertLineString("", False)
            Next

        ElseIf (intNumGan = 1 And intNumDiAn = 0) Then
            m_RechTxtBox.InsertString("水平钢梁的轴力R", False)
            WriteDownNote("AH", False)
            m_RechTxtBox.InsertString("和拉钢绳的轴力R", False)
            WriteDownNote("Ui", False)
            m_RechTxtBox.InsertString("按照下面计算", False)

            m_RechTxtBox.InsertLineString("", False)

            WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU54.bmp", 100, 100, True, False)
            SetDefault(False)
            m_RechTxtBox.InsertLineString("", False)
            m_RechTxtBox.InsertString("其中R", False)
            WriteDownNote("Ui", False)
            m_RechTxtBox.InsertString("cos", False)
            PowerBmp.InsertLaDing(strPath, 4, False)
            WriteDownNote("i", False)
            m_RechTxtBox.InsertString("为钢绳的拉力对水平杆产生的轴压力。", False)

            m_RechTxtBox.InsertLineString("", False)

            m_RechTxtBox.InsertString("各支点的支撑力  R", False)
            WriteDownNote("Ci", False)
            m_RechTxtBox.InsertString("=R", False)
            WriteDownNote("Ui", False)
            m_RechTxtBox.InsertString("sin", False)
            PowerBmp.InsertLaDing(strPath, 4, False)
            WriteDownNote("i", False)
            m_RechTxtBox.InsertLineString("", False)

            m_RechTxtBox.InsertString("按照以上公式计算得到由左至右各钢绳拉力分别为", False)
            m_RechTxtBox.InsertLineString("", False)
            ' The file layout is the same as in the combined branch: a count, then a U block, then
            ' a D block.
            Input(nFileNum, intGan)
            For intStatus = 1 To intGan
                Input(nFileNum, fCalForce)
                WriteSpace(4)
                m_RechTxtBox.InsertString("R", False)
                WriteDownNote("U" & Format(intStatus, "###0"), False)
                m_RechTxtBox.InsertString("=" & Format(fCalForce, "###0.000") & "kN", False)
                m_RechTxtBox.InsertLineString("", False)
            Next

            ' The strut block is still present in the file. It is read and discarded so that the
            ' next read lands on nResultCheck.
            For intStatus = 1 To intGan
                Input(nFileNum, fCalForce)
            Next

        ElseIf (intNumGan = 0 And intNumDiAn = 1) Then
            m_RechTxtBox.InsertString("水平钢梁的轴力R", False)
            WriteDownNote("AH", False)
            m_RechTxtBox.InsertString("和支杆的轴力R", False)
            WriteDownNote("Di", False)
            m_RechTxtBox.InsertString("按照下面计算", False)

            m_RechTxtBox.InsertLineString("", False)

            WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU55.bmp", 100, 100, True, False)
            SetDefault(False)

            m_RechTxtBox.InsertLineString("", False)
            m_RechTxtBox.InsertString("其中R", False)
            WriteDownNote("Di", False)
            m_RechTxtBox.InsertString("cos", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("i", False)
            m_RechTxtBox.InsertString("为支杆的顶力对水平杆产生的轴拉力。", False)

            m_RechTxtBox.InsertLineString("", False)

            m_RechTxtBox.InsertString("各支点的支撑力  R", False)
            WriteDownNote("Ci", False)
            m_RechTxtBox.InsertString("=R", False)
            WriteDownNote("Di", False)
            m_RechTxtBox.InsertString("sin", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("i", False)
            m_RechTxtBox.InsertLineString("", False)

            m_RechTxtBox.InsertString("按照以上公式计算得到由左至右各支杆力分别为", False)
            m_RechTxtBox.InsertLineString("", False)
            Input(nFileNum, intGan)
            ' The rope block is read and thrown away so that the values printed below are the
            ' strut forces that follow it.
            For intStatus = 1 To intGan
                Input(nFileNum, fCalForce)
            Next

            For intStatus = 1 To intGan
                Input(nFileNum, fCalForce)
                WriteSpace(4)
                m_RechTxtBox.InsertString("R", False)
                WriteDownNote("D" & Format(intStatus, "###0"), False)
                m_RechTxtBox.InsertString("=" & Format(fCalForce, "###0.000") & "kN", False)
                m_RechTxtBox.InsertLineString("", False)

            Next

        End If

        ' This value is read whatever branch ran, including when no branch matched.
        Input(nFileNum, nResultCheck)
        Call SetGreen_Color(False)
        ' The warning appears only when intNumGan = 1 and the flag is 1. In the strut-only case
        ' the flag is consumed without output.
        If (intNumGan = 1 And nResultCheck = 1) Then Call WriteW("钢丝绳出现受压力，支点的距离设计不合理!", False, True, False)
        Call SetDefault(False)
        ' This releases only the local reference; the form's control and its text are unaffected.
        m_RechTxtBox = Nothing
    End Sub
    ''' <summary>
    ''' Reads a member-type code, two presence flags, the two maximum forces and two strength
    ''' values, then prints the heading lines. The nested writers it calls read their own following
    ''' fields, so their call order fixes the file layout.
    ''' </summary>
    Private Sub WriteSengGan(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim m_RechTxtBox As MyRechTxt2
        Dim nGanTypeCheck As Integer
        Dim fMaxLaOrGanForce As Single
        Dim fMaxZhiGanForce As Single
        Dim nZaiJiao, nUnderGan As Integer

        m_RechTxtBox = frmTestMyControl.MyRechTxt1

        Input(nFileNum, nGanTypeCheck)
        Input(nFileNum, nZaiJiao)
        Input(nFileNum, nUnderGan)

        Input(nFileNum, fMaxLaOrGanForce)
        Input(nFileNum, fMaxZhiGanForce)
        ' ff1_strength and ff2_strength are class-level fields that this method fills but does not
        ' use; they stay set for the other writers of the class.
        Input(nFileNum, ff1_strength)
        Input(nFileNum, ff2_strength)

        ' (1,1) prints the tension check and then the compression check, (1,0) prints only the
        ' tension check and (0,1) only the compression check. Any other pair reads nothing further
        ' and prints nothing.
        If (nZaiJiao = 1 And nUnderGan = 1) Then
            m_RechTxtBox.InsertString("拉绳或拉杆的轴力R", False)
            WriteDownNote("U", False)
            m_RechTxtBox.InsertString("与支杆的轴力R", False)
            WriteDownNote("D", False)
            m_RechTxtBox.InsertString("我们均取最大值进行计算，分别为R", False)
            WriteDownNote("U", False)
            m_RechTxtBox.InsertString("=" & Format(fMaxLaOrGanForce, "###0.000") & "kN，R", False)
            WriteDownNote("D", False)
            m_RechTxtBox.InsertString("=" & Format(fMaxZhiGanForce, "###0.000") & "kN", False)
            m_RechTxtBox.InsertLineString("", False)

            ' Code 501 selects the rope path (WriteSengLa then WriteDiaoHuan). Any other value
            ' selects the rod path (WriteGanLa then WriteHanFeng).
            If (nGanTypeCheck = 501) Then '拉绳的设计
                m_RechTxtBox.SelBold = True
                m_RechTxtBox.InsertString("拉绳的强度计算：", False)
                m_RechTxtBox.InsertLineString("", False)
                SetDefault(False)
                Call WriteSengLa(nFileNum, strPath)
                Call WriteDiaoHuan(nFileNum, strPath)
            Else
                m_RechTxtBox.SelBold = True
                m_RechTxtBox.InsertString("拉杆的强度计算：", False)
                m_RechTxtBox.InsertLineString("", False)
                SetDefault(False)
                Call WriteGanLa(nFileNum, strPath)
                Call WriteHanFeng(nFileNum, strPath)
            End If

            ' The compression check runs after the tension writers have consumed their fields. In
            ' the rod case WriteHanFeng is called twice here, each call reading its own block.
            Call WriteGanYa(nFileNum, strPath)
            Call WriteHanFeng(nFileNum, strPath)

        ElseIf (nZaiJiao = 1 And nUnderGan = 0) Then '拉绳的计算

            m_RechTxtBox.InsertString("拉绳或拉杆的轴力R", False)
            WriteDownNote("U", False)
            m_RechTxtBox.InsertString("我们均取最大值进行计算，为R", False)
            WriteDownNote("U", False)
            m_RechTxtBox.InsertString("=" & Format(fMaxLaOrGanForce, "###0.000") & "kN   ", False)
            m_RechTxtBox.InsertLineString("", False)

            If (nGanTypeCheck = 501) Then '拉绳的设计
                m_RechTxtBox.SelBold = True
                m_RechTxtBox.InsertString("拉绳的强度计算：", False)
                m_RechTxtBox.InsertLineString("", False)
                SetDefault(False)
                Call WriteSengLa(nFileNum, strPath)
                Call WriteDiaoHuan(nFileNum, strPath)
            Else
                m_RechTxtBox.SelBold = True
                m_RechTxtBox.InsertString("拉杆的强度计算：", False)
                m_RechTxtBox.InsertLineString("", False)
                SetDefault(False)
                Call WriteGanLa(nFileNum, strPath)
                Call WriteHanFeng(nFileNum, strPath)
            End If

        ElseIf (nZaiJiao = 0 And nUnderGan = 1) Then '杆的强度计算

            ' Bold is switched on only for the heading and reset by SetDefault before the body
            ' text.
            m_RechTxtBox.SelBold = True
            m_RechTxtBox.InsertString("斜压支杆的强度计算：", False)
            m_RechTxtBox.InsertLineString("", False)
            SetDefault(False)
            m_RechTxtBox.InsertString("斜压支杆的轴力R", False)
            WriteDownNote("D", False)
            m_RechTxtBox.InsertString("我们均取最大值进行计算，为R", False)
            WriteDownNote("D", False)
            m_RechTxtBox.InsertString("=" & Format(fMaxZhiGanForce, "###0.000") & "kN   ", False)
            m_RechTxtBox.InsertLineString("", False)

            Call WriteGanYa(nFileNum, strPath)
            Call WriteHanFeng(nFileNum, strPath)

        End If

        m_RechTxtBox = Nothing

    End Sub
    ''' <summary>
    ''' Prints the explanation of the rope allowable-force formula, then reads four numbers and a
    ''' message line.
    ''' </summary>
    Private Sub WriteSengLa(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim m_RechTxtBox As MyRechTxt2
        Dim fBreakForce As Single
        Dim fMaxLaOrGanForce As Single
        Dim fGangsiShu As Single
        Dim fKuangjianFor As Single
        Dim strTemp As String = ""

        m_RechTxtBox = frmTestMyControl.MyRechTxt1

        m_RechTxtBox.InsertString("如果上面采用钢丝绳，钢丝绳的容许拉力按照下式计算：", False)
        m_RechTxtBox.InsertLineString("", False)
        WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SENG.bmp", 100, 100, True, False)

        SetDefault(False)
        m_RechTxtBox.InsertLineString("", False)

        m_RechTxtBox.InsertString("其中[F", False)
        WriteDownNote("g", False)
        m_RechTxtBox.InsertString("] —— 钢丝绳的容许拉力(kN)；", False)
        m_RechTxtBox.InsertLineString("", False)

        m_RechTxtBox.InsertString("     F", False)
        WriteDownNote("g", False)
        m_RechTxtBox.InsertString(" —— 钢丝绳的钢丝破断拉力总和(kN)；", False)
        m_RechTxtBox.InsertLineString("", False)

        m_RechTxtBox.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 1, False)
        m_RechTxtBox.InsertString(" —— 钢丝绳之间的荷载不均匀系数，对6×19、6×37、6×61钢丝绳分别取0.85、0.82和0.8；", False)
        m_RechTxtBox.InsertLineString("", False)

        m_RechTxtBox.InsertString("     K", False)
        m_RechTxtBox.InsertString(" —— 钢丝绳使用安全系数。", False)
        m_RechTxtBox.InsertLineString("", False)

        ' The read order differs from the print order. Values are read as force, break force, the
        ' third value and the fourth value, and printed as third × force / fourth = break force.
        ' For example, reads of 30, 300, 8 and 0.8 print "8.000×30.000/0.800=300.000kN". The
        ' result is taken from the file and not computed here.
        Input(nFileNum, fMaxLaOrGanForce)
        Input(nFileNum, fBreakForce)
        Input(nFileNum, fGangsiShu)
        Input(nFileNum, fKuangjianFor)
        m_RechTxtBox.InsertString("选择拉钢丝绳的破断拉力要大于", False)
        m_RechTxtBox.InsertString(Format(fGangsiShu, "###0.000") & "×", False)
        m_RechTxtBox.InsertString(Format(fMaxLaOrGanForce, "###0.000") & "/", False)
        m_RechTxtBox.InsertString(Format(fKuangjianFor, "###0.000") & "=", False)
        m_RechTxtBox.InsertString(Format(fBreakForce, "###0.000") & "kN。", False)
        m_RechTxtBox.InsertLineString("", False)


        ' A free-text line from the file is shown in red and followed by a line break.
        Input(nFileNum, strTemp)
        Call SetRed_Color(False)
        m_RechTxtBox.InsertString(strTemp, False)
        m_RechTxtBox.InsertLineString("", False)
        SetDefault(False)

        m_RechTxtBox = Nothing
    End Sub

    ''' <summary>
    ''' Reads a section description string, then six numbers in this order: axial force N, stability
    ''' coefficient, radius i, length l, area A and computed stress. The pass flag is read last. One
    ''' variable, fForce, is reused for every number.
    ''' </summary>
    Private Sub WriteGanYa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTemp As String = ""
        Dim fForce As Single
        Dim nCheck As Integer
        Dim m_RechTxtBox As MyRechTxt2

        m_RechTxtBox = frmTestMyControl.MyRechTxt1

        Input(nFileNum, strTemp)
        m_RechTxtBox.InsertString("下面压杆以" & strTemp, False)
        m_RechTxtBox.InsertString("计算，斜压杆的容许压力按照下式计算：", False)
        m_RechTxtBox.InsertLineString("", False)

        WriteSpace(4)

        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_YA.BMP", 100, 100, True, False)

        SetDefault(False)

        ' "###0.00" rounds to two decimals, so 12.345 prints as "12.35" (or "12.34" depending on
        ' binary rounding of the Single).
        Input(nFileNum, fForce)

        m_RechTxtBox.InsertString("其中  N —— 受压斜杆的轴心压力设计值，N = ", False)
        m_RechTxtBox.InsertString(Format(fForce, "###0.00") & "kN；", False)
        m_RechTxtBox.InsertLineString("", False)

        Input(nFileNum, fForce)

        m_RechTxtBox.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        m_RechTxtBox.InsertString(" —— 轴心受压斜杆的稳定系数,由长细比l/i", False)
        m_RechTxtBox.InsertString("查表得到", False)
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        m_RechTxtBox.InsertString("= " & Format(fForce, "###0.00") & "；", False)
        m_RechTxtBox.InsertLineString("", False)


        Input(nFileNum, fForce)
        m_RechTxtBox.InsertString("      i —— 计算受压斜杆的截面回转半径，i = ", False)
        m_RechTxtBox.InsertString(Format(fForce, "###0.00") & "cm；", False)

        m_RechTxtBox.InsertLineString("", False)

        Input(nFileNum, fForce)
        m_RechTxtBox.InsertString("      l", False)
        m_RechTxtBox.InsertString(" —— 受最大压力斜杆计算长度，l = ", False)
        m_RechTxtBox.InsertString(Format(fForce, "###0.00") & "m；", False)
        m_RechTxtBox.InsertLineString("", False)

        Input(nFileNum, fForce)
        m_RechTxtBox.InsertString("      A", False)
        m_RechTxtBox.InsertString(" —— 受压斜杆净截面面积，A =", False)
        m_RechTxtBox.InsertString(Format(fForce, "###0.00") & "cm", False)
        Call WriteUpNote("2", False)
        m_RechTxtBox.InsertString("；", False)
        m_RechTxtBox.InsertLineString("", False)

        Input(nFileNum, fForce)
        m_RechTxtBox.InsertString("      ", False)
        Call PowerBmp.InsertLaDing(strPath, 6, False)
        m_RechTxtBox.InsertString(" —— 受压斜杆受压强度计算值，经计算得到结果是 ", False)
        m_RechTxtBox.InsertString(Format(fForce, "###0.00") & " N/mm", False)
        Call WriteUpNote("2", False)
        m_RechTxtBox.InsertString("；", False)

        m_RechTxtBox.InsertLineString("", False)
        SetDefault(False)

        ' The design strength of 215 is fixed text and is not read from the file. Pass or fail
        ' comes only from nCheck.
        m_RechTxtBox.InsertString("     [f] —— 受压斜杆抗压强度设计值，f = 215N/mm", False)
        Call WriteUpNote("2", False)
        m_RechTxtBox.InsertString("；", False)
        m_RechTxtBox.InsertLineString("", False)

        Input(nFileNum, nCheck)
        ' Only the value 1 counts as a pass. Any other value prints the failure message and sets
        ' gblnOpt to False, and nothing in these methods sets it back to True.
        If (nCheck = 1) Then
            Call WriteW("受压斜杆的稳定性计算σ< [f],满足要求! ", True, True, False)
        Else
            Call WriteW("受压斜杆的稳定性计算σ > [f],不满足要求! ", False, True, True)
            gblnOpt = False
        End If

        m_RechTxtBox.InsertLineString("", False)

        SetDefault(False)
        m_RechTxtBox = Nothing
    End Sub
    ''' <summary>
    ''' Same pattern as WriteGanYa but shorter: a section string, then N, net area A and computed
    ''' stress, then the pass flag.
    ''' </summary>
    Private Sub WriteGanLa(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim strTemp As String = ""
        Dim fForce As Single
        Dim nCheck As Integer
        Dim m_RechTxtBox As MyRechTxt2

        m_RechTxtBox = frmTestMyControl.MyRechTxt1

        Input(nFileNum, strTemp)
        m_RechTxtBox.InsertString("上面拉杆以" & strTemp, False)
        m_RechTxtBox.InsertString("计算，斜拉杆的容许压力按照下式计算：", False)
        m_RechTxtBox.InsertLineString("", False)

        WriteSpace(4)

        ' The formula line is built from an InsertLaDing symbol plus literal text instead of a
        ' bitmap.
        Call PowerBmp.InsertLaDing(strPath, 6, False)
        m_RechTxtBox.InsertString("=N/A < [f]", False)
        m_RechTxtBox.InsertLineString("", False)

        SetDefault(False)

        Input(nFileNum, fForce)

        m_RechTxtBox.InsertString("其中  N —— 斜拉杆的轴心压力设计值，N = ", False)
        m_RechTxtBox.InsertString(Format(fForce, "###0.00") & "kN；", False)
        m_RechTxtBox.InsertLineString("", False)

        Input(nFileNum, fForce)

        m_RechTxtBox.InsertString("      A", False)
        m_RechTxtBox.InsertString(" —— 斜拉杆净截面面积，A =", False)
        m_RechTxtBox.InsertString(Format(fForce, "###0.00") & "cm", False)
        Call WriteUpNote("2", False)
        m_RechTxtBox.InsertString("；", False)
        m_RechTxtBox.InsertLineString("", False)

        Input(nFileNum, fForce)
        m_RechTxtBox.InsertString("      ", False)
        Call PowerBmp.InsertLaDing(strPath, 6, False)
        m_RechTxtBox.InsertString(" —— 斜拉杆受拉强度计算值，经计算得到结果是 ", False)
        m_RechTxtBox.InsertString(Format(fForce, "###0.00") & " N/mm", False)
        Call WriteUpNote("2", False)
        m_RechTxtBox.InsertString("；", False)

        m_RechTxtBox.InsertLineString("", False)
        SetDefault(False)

        m_RechTxtBox.InsertString("     [f] —— 斜拉杆抗拉强度设计值，f = 215N/mm", False)
        WriteUpNote("2", False)
        m_RechTxtBox.InsertString("；", False)
        m_RechTxtBox.InsertLineString("", False)

        Input(nFileNum, nCheck)
        ' As in WriteGanYa, any value other than 1 fails and clears gblnOpt.
        If (nCheck = 1) Then
            Call WriteW("受拉斜杆的稳定性计算 σ < [f],满足要求!", True, True, False)
        Else
            Call WriteW("受拉斜杆的稳定性计算 σ > [f],不满足要求!", False, True, True)
            gblnOpt = False
        End If
        m_RechTxtBox.InsertLineString("", False)

        SetDefault(False)
        m_RechTxtBox = Nothing

    End Sub

    ''' <summary>
    ''' Reads a type code first. Codes 1 and 2 print the butt-weld check here; any other code passes
    ''' the still-open file to WriteSlabMaoB, which continues reading right after the code.
    ''' </summary>
    Private Sub WriteSlabMaoA(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim m_RechTxtBox As MyRechTxt2
        Dim fZhiGanForce As Single
        Dim fAreaW As Single
        Dim fN As Single
        Dim f2 As Single
        Dim f3 As Single
        Dim f4 As Single
        Dim fTStrength As Single
        Dim nResult1 As Integer

        Dim nGanType As Integer

        m_RechTxtBox = frmTestMyControl.MyRechTxt1

        Input(nFileNum, nGanType)

        If (nGanType = 1 Or nGanType = 2) Then
            m_RechTxtBox.InsertString("水平钢梁与楼板采用对接焊缝，弯矩和剪力共同作用的对接焊缝计算如下：", False)
            m_RechTxtBox.InsertLineString("", False)
            m_RechTxtBox.InsertString("对接焊缝在正应力与剪应力作用计算公式为", False)
            m_RechTxtBox.InsertLineString("", False)
            WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_01.BMP", 100, 100, True, False)
            SetDefault(False)
            ' This first value is the minimum weld area. With "###0" it prints as a whole number,
            ' for example 1234.6 prints as "1235".
            Input(nFileNum, fAreaW)

            m_RechTxtBox.InsertString("经过计算得到满足上式的最小对接焊缝面积 A =" & Format(fAreaW, "###0") & "mm", False)
            Call WriteUpNote("2", False)
            m_RechTxtBox.InsertString("；", False)
            m_RechTxtBox.InsertLineString("", False)

            ' fAreaW is reused here: the second read is the axial force in newtons. Seven values
            ' follow in a fixed order: axial force, shear force, area, normal stress, shear
            ' stress, total stress and strength.
            Input(nFileNum, fAreaW)
            Input(nFileNum, fZhiGanForce)
            Input(nFileNum, f2)
            Input(nFileNum, fN)
            Input(nFileNum, f3)
            Input(nFileNum, f4)
            Input(nFileNum, fTStrength)

            ' Forces are stored in N and divided by 1000 for display, so 25000 prints as
            ' "N=25.000kN".
            m_RechTxtBox.InsertString("其中 N —— 对接焊缝轴向力，N=" & Format(fAreaW / 1000.0F, "###0.000") & "kN；", False)
            m_RechTxtBox.InsertLineString("", False)

            m_RechTxtBox.InsertString("     F —— 对接焊缝切向力，F=" & Format(fZhiGanForce / 1000.0F, "###0.000") & "kN；", False)
            m_RechTxtBox.InsertLineString("", False)

            m_RechTxtBox.InsertString("     A —— 水平钢梁满焊的截面积，A=" & Format(f2, "###0") & "mm", False)
            Call WriteUpNote("2", False)
            m_RechTxtBox.InsertString("；", False)
            m_RechTxtBox.InsertLineString("", False)

            m_RechTxtBox.InsertString("     f", False)
            Call WriteDownNote("t", False)
            m_RechTxtBox.InsertString(" —— 对接焊缝的抗拉或抗压强度，取" & Format(fTStrength, "###0.0") & "N/mm", False)
            Call WriteUpNote("2", False)
            m_RechTxtBox.InsertString("；", False)
            m_RechTxtBox.InsertLineString("", False)

            m_RechTxtBox.InsertString("经过计算得到焊缝正应力强度", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)
            ' The division shown is only text. fN is read and not computed, so the file must
            ' supply a value consistent with force / area, for example 25000 / 2500 = 10.00.
            m_RechTxtBox.InsertString(" = " & Format(fAreaW, "###0.00"), False)
            m_RechTxtBox.InsertString("/" & Format(f2, "###0.00"), False)
            m_RechTxtBox.InsertString(" = " & Format(fN, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            m_RechTxtBox.InsertString("；", False)
            m_RechTxtBox.InsertLineString("", False)

            m_RechTxtBox.InsertString("            焊缝剪应力强度f", False)
            m_RechTxtBox.InsertString(" = " & Format(fZhiGanForce, "###0.00"), False)
            m_RechTxtBox.InsertString("/" & Format(f2, "###0.00"), False)
            m_RechTxtBox.InsertString(" = " & Format(f3, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            m_RechTxtBox.InsertString("；", False)
            m_RechTxtBox.InsertLineString("", False)

            m_RechTxtBox.InsertString("            焊缝总强度为", False)
            ' The total stress is printed as read; how it combines the normal and shear values is
            ' not calculated here.
            m_RechTxtBox.InsertString(Format(f4, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            m_RechTxtBox.InsertString("；", False)
            m_RechTxtBox.InsertLineString("", False)

            ' A value of 1 is a pass. Any other value prints failure and sets gblnOpt to False.
            Input(nFileNum, nResult1)
            If (nResult1 = 1) Then
                Call WriteW("对接焊缝的强度计算满足要求!", True, True, False)
            Else
                Call WriteW("对接焊缝的强度计算不满足要求!", False, True, True)
                gblnOpt = False
            End If

            m_RechTxtBox.InsertLineString("", False)
            SetDefault(False)
        Else    '用轴力进行计算

            ' Nothing else is printed or read in this method for other codes; everything after
            ' nGanType belongs to WriteSlabMaoB.
            Call WriteSlabMaoB(nFileNum, strPath)

        End If

        m_RechTxtBox = Nothing

    End Sub
End Class
