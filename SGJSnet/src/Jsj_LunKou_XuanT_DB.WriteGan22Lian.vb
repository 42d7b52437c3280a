' Renders part of a design calculation report for a horizontal steel beam held by tie ropes or
' rods and by compression struts. It reads precomputed results in sequence from an open text file
' and writes formatted text, formula bitmaps and sub- or superscripted symbols into the rich text
' control held by frmTestMyControl. Every method consumes records with VB Input in a fixed order,
' so the file layout must match the call order exactly. WriteSengGan reads the member header and
' then calls the rope, rod or strut writers in turn, and branches read and discard values they do
' not print so the file position stays aligned. Pass or fail flags read from the file pick the
' verdict line, and each failure clears the shared gblnOpt flag.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class Jsj_LunKou_XuanT_DB
    Inherits ClsBK


    ''' <summary>
    ''' Writes the force derivation for the tie-and-strut members, choosing one of three layouts
    ''' from two presence flags read first. After the layout it prints the per-member forces from
    ''' the file and ends with a rope-compression warning check.
    ''' </summary>
    Private Sub WriteGan22Lian(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim tR1 As MyRechTxt2
        Dim i As Integer
        Dim dblTemp As Single
        Dim i5Temp As Integer
        tR1 = frmTestMyControl.MyRechTxt1
        Dim nUCount As Integer
        Dim nDCount As Integer
        Dim nOpt As Integer
        Dim nLaiC As Integer
        Dim nZhiC As Integer

        ' nLaiC marks ties present and nZhiC marks struts present. Only the combinations 1/1, 1/0
        ' and 0/1 are handled. For any other pair, such as 0 and 0, no count or force values are
        ' read, and the next record consumed is nOpt.
        Input(nFileNum, nLaiC)
        Input(nFileNum, nZhiC)

        If nLaiC = 1 And nZhiC = 1 Then

            tR1.InsertString("水平钢梁的轴力R", False)
            WriteDownNote("AH", False)
            tR1.InsertString("和拉钢绳的轴力R", False)
            WriteDownNote("Ui", False)
            tR1.InsertString("、支杆的轴力R", False)
            WriteDownNote("Di", False)
            tR1.InsertString("按照下面计算", False)
            tR1.InsertLineString("", False)

            ' Formula images are loaded from strPath & "BMP\name", so strPath must end with a path
            ' separator for the file to be found.
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU51.bmp", 100, 100, True, False)
            SetDefault(False)
            tR1.InsertLineString("", False)

            tR1.InsertString("其中R", False)
            WriteDownNote("Ui", False)
            tR1.InsertString("cos", False)
            ' The symbol image picked by this index follows "cos" and is then given the subscript
            ' i, forming the angle term of the tie force.
            PowerBmp.InsertLaDing(strPath, 4, False)
            WriteDownNote("i", False)
            tR1.InsertString("为钢绳的拉力对水平杆产生的轴压力；", False)
            tR1.InsertLineString("", False)
            tR1.InsertString("    R", False)
            WriteDownNote("Di", False)
            tR1.InsertString("cos", False)
            ' Uses a different symbol index than the tie term, so the strut angle is shown with
            ' its own symbol.
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("i", False)
            tR1.InsertString("为支杆的顶力对水平杆产生的轴拉力。", False)
            tR1.InsertLineString("", False)
            tR1.InsertString("当R", False)
            WriteDownNote("AH", False)
            tR1.InsertString(">0时，水平钢梁受压；当R", False)
            WriteDownNote("AH", False)
            tR1.InsertString("<0时，水平钢梁受拉；当R", False)
            WriteDownNote("AH", False)
            tR1.InsertString("=0时，水平钢梁不受力。", False)
            tR1.InsertLineString("", False)

            tR1.InsertString("各支点的支撑力  R", False)
            WriteDownNote("Ci", False)
            tR1.InsertString("=R", False)
            WriteDownNote("Ui", False)
            tR1.InsertString("sin", False)
            PowerBmp.InsertLaDing(strPath, 4, False)
            WriteDownNote("i", False)
            tR1.InsertString("+R", False)
            WriteDownNote("Di", False)
            tR1.InsertString("sin", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("i", False)
            tR1.InsertLineString("", False)
            tR1.InsertString("且有            R", False)
            WriteDownNote("Ui", False)
            tR1.InsertString("cos", False)
            PowerBmp.InsertLaDing(strPath, 4, False)
            WriteDownNote("i", False)
            tR1.InsertString("=R", False)
            WriteDownNote("Di", False)
            tR1.InsertString("cos", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("i", False)
            tR1.InsertLineString("", False)
            tR1.InsertString("可以得到", False)
            tR1.InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU52.bmp", 100, 100, True, False)
            SetDefault(False)

            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU53.bmp", 100, 100, True, False)
            SetDefault(False)

            tR1.InsertString("按照以上公式计算得到由左至右各杆件力分别为", False)
            tR1.InsertLineString("", False)
            ' A single count nUCount governs both loops below, so in this layout the file must
            ' hold exactly as many strut values as tie values, tie values first.
            Input(nFileNum, nUCount)
            For i = 1 To nUCount
                Input(nFileNum, dblTemp)
                WriteSpace(4)
                tR1.InsertString("R", False)
                ' Builds the subscript label from the loop index, e.g. i = 3 gives R with
                ' subscript "U3".
                WriteDownNote("U" & Format(i, "###0"), False)
                ' Single values are printed with three decimals, e.g. 12.3456 becomes "=12.346kN"
                ' and 5 becomes "=5.000kN".
                tR1.InsertString("=" & Format(dblTemp, "###0.000") & "kN", False)
                tR1.InsertLineString("", False)
            Next i

            ' Second pass over the same count reads the strut forces that follow the tie forces in
            ' the file, labelled D1, D2 and so on.
            For i5Temp = 1 To nUCount
                Input(nFileNum, dblTemp)
                WriteSpace(4)
                tR1.InsertString("R", False)
                WriteDownNote("D" & Format(i5Temp, "###0"), False)
                tR1.InsertString("=" & Format(dblTemp, "###0.000") & "kN", False)
                tR1.InsertLineString("", False)
            Next i5Temp


        ElseIf nLaiC = 1 And nZhiC = 0 Then

            tR1.InsertString("水平钢梁的轴力R", False)
            WriteDownNote("AH", False)
            tR1.InsertString("和拉钢绳的轴力R", False)
            WriteDownNote("Ui", False)
            tR1.InsertString("按照下面计算", False)
            tR1.InsertLineString("", False)

            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU54.bmp", 100, 100, True, False)
            SetDefault(False)
            tR1.InsertLineString("", False)


            tR1.InsertString("其中R", False)
            WriteDownNote("Ui", False)
            tR1.InsertString("cos", False)
            PowerBmp.InsertLaDing(strPath, 4, False)
            WriteDownNote("i", False)
            tR1.InsertString("为钢绳的拉力对水平杆产生的轴压力。", False)
            tR1.InsertLineString("", False)
            tR1.InsertString("各支点的支撑力  R", False)
            WriteDownNote("Ci", False)
            tR1.InsertString("=R", False)
            WriteDownNote("Ui", False)
            tR1.InsertString("sin", False)
            PowerBmp.InsertLaDing(strPath, 4, False)
            WriteDownNote("i", False)
            tR1.InsertLineString("", False)
            tR1.InsertString("按照以上公式计算得到由左至右各钢绳拉力分别为", False)
            tR1.InsertLineString("", False)
            ' The file still carries both the tie list and the strut list even when only ties are
            ' drawn.
            Input(nFileNum, nUCount)
            For i = 1 To nUCount
                Input(nFileNum, dblTemp)
                WriteSpace(4)
                tR1.InsertString("R", False)
                WriteDownNote("U" & Format(i, "###0"), False)
                tR1.InsertString("=" & Format(dblTemp, "###0.000") & "kN", False)
                tR1.InsertLineString("", False)
            Next i

            ' Reads and discards the strut values so that nOpt, read after the If block, is taken
            ' from the right position.
            For i5Temp = 1 To nUCount
                Input(nFileNum, dblTemp)
            Next i5Temp

        ElseIf nLaiC = 0 And nZhiC = 1 Then

            tR1.InsertString("水平钢梁的轴力R", False)
            WriteDownNote("AH", False)
            tR1.InsertString("和支杆的轴力R", False)
            WriteDownNote("Di", False)
            tR1.InsertString("按照下面计算", False)
            tR1.InsertLineString("", False)

            ' Wider indent than the other layouts before this formula image.
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU55.bmp", 100, 100, True, False)
            SetDefault(False)
            tR1.InsertLineString("", False)

            tR1.InsertString("其中R", False)
            WriteDownNote("Di", False)
            tR1.InsertString("cos", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("i", False)
            tR1.InsertString("为支杆的顶力对水平杆产生的轴拉力。", False)
            tR1.InsertLineString("", False)
            tR1.InsertString("各支点的支撑力  R", False)
            WriteDownNote("Ci", False)
            tR1.InsertString("=R", False)
            WriteDownNote("Di", False)
            tR1.InsertString("sin", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("i", False)
            tR1.InsertLineString("", False)
            tR1.InsertString("按照以上公式计算得到由左至右各支杆力分别为", False)
            tR1.InsertLineString("", False)
            ' The count is stored under nDCount here, but the record sits in the same slot as
            ' nUCount in the other layouts.
            Input(nFileNum, nDCount)
            ' Skips the tie values, which precede the strut values in the file, without printing
            ' them.
            For i = 1 To nDCount
                Input(nFileNum, dblTemp)
            Next i

            For i5Temp = 1 To nDCount
                Input(nFileNum, dblTemp)
                WriteSpace(4)
                tR1.InsertString("R", False)
                WriteDownNote("D" & Format(i5Temp, "###0"), False)
                tR1.InsertString("=" & Format(dblTemp, "###0.000") & "kN", False)
                tR1.InsertLineString("", False)
            Next i5Temp

        End If

        ' nOpt is read in every case. The warning that the wire rope is under compression is
        ' printed only when ties are present and nOpt is 1.
        Input(nFileNum, nOpt)
        ' Green colour is set before the optional warning and reset by SetDefault afterwards,
        ' whether or not the warning was written.
        SetGreen_Color(False)
        If nLaiC = 1 And nOpt = 1 Then
            WriteW("钢丝绳出现受压力，支点的距离设计不合理!", False, True, False)
        End If
        SetDefault(False)
        ' Only clears the local reference. The control itself stays owned by the form.
        tR1 = Nothing
    End Sub

    ''' <summary>
    ''' Writes the strength check section. It reads a member header of seven values, prints the
    ''' governing maximum forces, then calls the detailed writers in the same order their records
    ''' appear in the file.
    ''' </summary>
    Private Sub WriteSengGan(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim tR1 As MyRechTxt2
        Dim nMaxNY2 As Single
        Dim nMaxND2 As Single
        Dim nD2 As Integer
        Dim nU2 As Integer
        Dim nType As Integer

        tR1 = frmTestMyControl.MyRechTxt1
        ' nType chooses between rope (501) and rod for the tie. Any other value, including 0,
        ' takes the rod path.
        Input(nFileNum, nType)

        Input(nFileNum, nU2)
        Input(nFileNum, nD2)
        Input(nFileNum, nMaxNY2)
        Input(nFileNum, nMaxND2)
        ' The two strength values go into class-level fields ff1_strength and ff2_strength rather
        ' than locals. They are read even when no branch below uses them, keeping the header a
        ' fixed length.
        Input(nFileNum, ff1_strength)
        Input(nFileNum, ff2_strength)

        ' nU2 and nD2 are presence flags for tie and strut. If both are 0, or hold any other pair,
        ' nothing past the header is read or written.
        If nU2 = 1 And nD2 = 1 Then
            tR1.InsertString("拉绳或拉杆的轴力R", False)
            WriteDownNote("U", False)
            tR1.InsertString("与支杆的轴力R", False)
            WriteDownNote("D", False)
            tR1.InsertString("我们均取最大值进行计算，分别为R", False)
            WriteDownNote("U", False)
            tR1.InsertString("=" & Format(nMaxNY2, "###0.000") & "kN，R", False)
            WriteDownNote("D", False)
            tR1.InsertString("=" & Format(nMaxND2, "###0.000") & "kN", False)
            tR1.InsertLineString("", False)
            If nType = 501 Then
                ' Bold is switched on only for the heading line. SetDefault follows the heading
                ' before the body text.
                tR1.SelBold = True
                tR1.InsertString("拉绳的强度计算：", False)
                tR1.InsertLineString("", False)
                SetDefault(False)

                ' For a rope the record order is the rope check, then the lifting ring check. For
                ' a rod it is the tension check followed by a weld check.
                WriteSengLa(nFileNum, strPath)
                WriteDiaoHuan(nFileNum, strPath)
            Else
                tR1.SelBold = True
                tR1.InsertString("拉杆的强度计算：", False)
                tR1.InsertLineString("", False)
                SetDefault(False)

                WriteGanLa(nFileNum, strPath)
                WriteHanFeng(nFileNum, strPath)
            End If
            ' The strut check and its weld check always come after the tie records. When ties are
            ' rods, WriteHanFeng therefore runs twice and consumes two separate weld records.
            WriteGanYa(nFileNum, strPath)
            WriteHanFeng(nFileNum, strPath)
        ElseIf nU2 = 1 And nD2 = 0 Then
            tR1.InsertString("拉绳或拉杆的轴力R", False)
            WriteDownNote("U", False)
            tR1.InsertString("我们均取最大值进行计算，为R", False)
            WriteDownNote("U", False)
            tR1.InsertString("=" & Format(nMaxNY2, "###0.000") & "kN   ", False)
            tR1.InsertLineString("", False)
            If nType = 501 Then
                tR1.SelBold = True
                tR1.InsertString("拉绳的强度计算：", False)
                tR1.InsertLineString("", False)
                SetDefault(False)
                WriteSengLa(nFileNum, strPath)
                WriteDiaoHuan(nFileNum, strPath)
            Else
                tR1.SelBold = True
                tR1.InsertString("拉杆的强度计算：", False)
                tR1.InsertLineString("", False)
                SetDefault(False)
                WriteGanLa(nFileNum, strPath)
                WriteHanFeng(nFileNum, strPath)
            End If
        ElseIf nU2 = 0 And nD2 = 1 Then
            ' Strut-only case prints the heading before the force line, the reverse of the tie
            ' cases.
            tR1.SelBold = True
            tR1.InsertString("斜压支杆的强度计算：", False)
            tR1.InsertLineString("", False)
            SetDefault(False)
            tR1.InsertString("斜压支杆的轴力R", False)
            WriteDownNote("D", False)
            tR1.InsertString("我们均取最大值进行计算，为R", False)
            WriteDownNote("D", False)
            tR1.InsertString("=" & Format(nMaxND2, "###0.000") & "kN   ", False)
            tR1.InsertLineString("", False)
            WriteGanYa(nFileNum, strPath)
            WriteHanFeng(nFileNum, strPath)
        End If

        tR1 = Nothing
    End Sub


    ''' <summary>
    ''' Writes the wire rope allowable tension explanation, then one numeric line and a free-text
    ''' verdict, all taken from the file without recomputation.
    ''' </summary>
    Private Sub WriteSengLa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim tR1 As MyRechTxt2
        Dim str1 As String
        Dim dblTemp As Single
        Dim f1 As Single, dblJiSuan As Single, dblTextJuli As Single

        tR1 = frmTestMyControl.MyRechTxt1
        str1 = ""

        tR1.InsertString("如果上面采用钢丝绳，钢丝绳的容许拉力按照下式计算：", False)
        tR1.InsertLineString("", False)

        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SENG.bmp", 100, 100, True, False)
        SetDefault(False)
        tR1.InsertLineString("", False)

        tR1.InsertString("其中[F", False)
        WriteDownNote("g", False)
        tR1.InsertString("] —— 钢丝绳的容许拉力(kN)；", False)
        tR1.InsertLineString("", False)
        tR1.InsertString("     F", False)
        WriteDownNote("g", False)
        tR1.InsertString(" —— 钢丝绳的钢丝破断拉力总和(kN)；", False)
        tR1.InsertLineString("", False)
        tR1.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 1, False)
        tR1.InsertString(" —— 钢丝绳之间的荷载不均匀系数，对6×19、6×37、6×61钢丝绳分别取0.85、0.82和0.8；", False)
        tR1.InsertLineString("", False)
        tR1.InsertString("     K", False)
        tR1.InsertString(" —— 钢丝绳使用安全系数。", False)
        tR1.InsertLineString("", False)

        ' Read order differs from print order. f1 is read first, the printed result dblJiSuan
        ' second, dblTextJuli third and the divisor dblTemp fourth.
        Input(nFileNum, f1)
        Input(nFileNum, dblJiSuan)
        Input(nFileNum, dblTextJuli)
        Input(nFileNum, dblTemp)

        ' The line reads as "dblTextJuli × f1 / dblTemp = dblJiSuan". For file values 8, 20 and
        ' 0.85 it shows "8.000×20.000/0.850=" followed by whatever result the file supplied, e.g.
        ' 188.235.
        tR1.InsertString("选择拉钢丝绳的破断拉力要大于", False)
        tR1.InsertString(Format(dblTextJuli, "###0.000") & "×", False)
        tR1.InsertString(Format(f1, "###0.000") & "/", False)
        tR1.InsertString(Format(dblTemp, "###0.000") & "=", False)
        tR1.InsertString(Format(dblJiSuan, "###0.000") & "kN。", False)
        tR1.InsertLineString("", False)

        ' The conclusion is a whole text record printed in red. Its wording comes entirely from
        ' the file.
        Input(nFileNum, str1)
        SetRed_Color(False)
        tR1.InsertString(str1, False)
        tR1.InsertLineString("", False)
        SetDefault(False)
        tR1 = Nothing
    End Sub

    ''' <summary>
    ''' Writes the compression strut stability check. It reads a section name, six numbers and a
    ''' pass flag, in that order.
    ''' </summary>
    Private Sub WriteGanYa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim tR1 As MyRechTxt2
        Dim strN As String
        Dim dblTemp As Single, i6Temp As Integer

        strN = ""
        tR1 = frmTestMyControl.MyRechTxt1
        ' strN is spliced into the sentence as the section description, so it is read as a whole
        ' string record.
        Input(nFileNum, strN)
        tR1.InsertString("下面压杆以" & strN, False)
        tR1.InsertString("计算，斜压杆的容许压力按照下式计算：", False)
        tR1.InsertLineString("", False)

        WriteSpace(4)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_YA.BMP", 100, 100, True, False)
        SetDefault(False)

        ' The six numbers are read in print order: axial force N (kN), stability coefficient,
        ' radius of gyration i (cm), length l (m), net area A (cm²) and computed stress σ (N/mm²).
        Input(nFileNum, dblTemp)
        tR1.InsertString("其中  N —— 受压斜杆的轴心压力设计值，N = ", False)
        ' Two-decimal format, e.g. 153.456 is shown as "153.46kN".
        tR1.InsertString(Format(dblTemp, "###0.00") + "kN；", False)
        tR1.InsertLineString("", False)

        Input(nFileNum, dblTemp)
        tR1.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        tR1.InsertString(" —— 轴心受压斜杆的稳定系数,由长细比l/i", False)
        tR1.InsertString("查表得到", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        tR1.InsertString("= " + Format(dblTemp, "###0.00") + "；", False)
        tR1.InsertLineString("", False)

        Input(nFileNum, dblTemp)
        tR1.InsertString("      i —— 计算受压斜杆的截面回转半径，i = ", False)
        tR1.InsertString(Format(dblTemp, "###0.00") + "cm；", False)
        tR1.InsertLineString("", False)

        Input(nFileNum, dblTemp)
        tR1.InsertString("      l", False)
        tR1.InsertString(" —— 受最大压力斜杆计算长度，l = ", False)
        tR1.InsertString(Format(dblTemp, "###0.00") + "m；", False)
        tR1.InsertLineString("", False)

        Input(nFileNum, dblTemp)
        tR1.InsertString("      A", False)
        tR1.InsertString(" —— 受压斜杆净截面面积，A =", False)
        tR1.InsertString(Format(dblTemp, "###0.00") + "cm", False)
        WriteUpNote("2", False)
        tR1.InsertString("；", False)
        tR1.InsertLineString("", False)

        Input(nFileNum, dblTemp)
        tR1.InsertString("      ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        tR1.InsertString(" —— 受压斜杆受压强度计算值，经计算得到结果是 ", False)
        tR1.InsertString(Format(dblTemp, "###0.00") + " N/mm", False)
        WriteUpNote("2", False)
        tR1.InsertString("；", False)
        tR1.InsertLineString("", False)

        SetDefault(False)
        ' The design strength 215 N/mm² is fixed text and does not come from the file, so the
        ' stress printed above is compared against it only on paper.
        tR1.InsertString("     [f] —— 受压斜杆抗压强度设计值，f = 215N/mm", False)
        WriteUpNote("2", False)
        tR1.InsertString("；", False)
        tR1.InsertLineString("", False)

        ' Pass is flag value 1. Any other value, including 0, prints the failure line and clears
        ' gblnOpt. A pass never sets gblnOpt back to True.
        Input(nFileNum, i6Temp)
        If i6Temp = 1 Then
            WriteW("受压斜杆的稳定性计算σ< [f],满足要求! ", True, True, False)

        Else
            WriteW("受压斜杆的稳定性计算σ > [f],不满足要求! ", False, True, True)
            gblnOpt = False
        End If

        tR1.InsertLineString("", False)
        SetDefault(False)
        tR1 = Nothing
    End Sub

    ''' <summary>
    ''' Writes the tension rod strength check. It reads a section name, force N, net area A,
    ''' computed stress and a pass flag, in that order.
    ''' </summary>
    Private Sub WriteGanLa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim tR1 As MyRechTxt2
        Dim strN As String
        Dim dblTemp As Single, i7Temp As Integer
        strN = ""

        tR1 = frmTestMyControl.MyRechTxt1

        Input(nFileNum, strN)
        tR1.InsertString("上面拉杆以" & strN, False)
        tR1.InsertString("计算，斜拉杆的容许压力按照下式计算：", False)
        tR1.InsertLineString("", False)

        WriteSpace(4)
        ' The formula σ = N/A < [f] is built from a symbol image plus plain text instead of a
        ' bitmap formula.
        PowerBmp.InsertLaDing(strPath, 6, False)
        tR1.InsertString("=N/A < [f]", False)
        tR1.InsertLineString("", False)


        SetDefault(False)

        Input(nFileNum, dblTemp)
        tR1.InsertString("其中  N —— 斜拉杆的轴心压力设计值，N = ", False)
        tR1.InsertString(Format(dblTemp, "###0.00") + "kN；", False)
        tR1.InsertLineString("", False)

        Input(nFileNum, dblTemp)
        tR1.InsertString("      A", False)
        tR1.InsertString(" —— 斜拉杆净截面面积，A =", False)
        tR1.InsertString(Format(dblTemp, "###0.00") + "cm", False)
        WriteUpNote("2", False)
        tR1.InsertString("；", False)
        tR1.InsertLineString("", False)

        Input(nFileNum, dblTemp)
        tR1.InsertString("      ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        tR1.InsertString(" —— 斜拉杆受拉强度计算值，经计算得到结果是 ", False)
        tR1.InsertString(Format(dblTemp, "###0.00") + " N/mm", False)
        WriteUpNote("2", False)
        tR1.InsertString("；", False)
        tR1.InsertLineString("", False)

        ' As in the strut check, 215 N/mm² is fixed text, independent of the file data.
        SetDefault(False)
        tR1.InsertString("     [f] —— 斜拉杆抗拉强度设计值，f = 215N/mm", False)
        WriteUpNote("2", False)
        tR1.InsertString("；", False)
        tR1.InsertLineString("", False)

        ' Flag 1 means pass. Any other value prints the failure and clears gblnOpt.
        Input(nFileNum, i7Temp)
        If i7Temp = 1 Then
            WriteW("受拉斜杆的稳定性计算 σ < [f],满足要求!", True, True, False)
        Else
            WriteW("受拉斜杆的稳定性计算 σ > [f],不满足要求!", False, True, True)
            gblnOpt = False
        End If
        tR1.InsertLineString("", False)
        SetDefault(False)

        tR1 = Nothing
    End Sub

    ''' <summary>
    ''' Writes the butt weld check between the horizontal beam and the slab for weld type 1 or 2.
    ''' For any other type it hands the same file position to WriteSlabMaoB, which reads its own
    ''' records.
    ''' </summary>
    Private Sub WriteSlabMaoA(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim tR1 As MyRechTxt2
        Dim dblTemp As Single, dblN As Single, dblF As Single, dblAny As Single
        Dim dblZhengStr As Single, dblQieStr As Single, dblAll As Single, ftStrength As Single
        Dim i As Integer

        tR1 = frmTestMyControl.MyRechTxt1

        Dim hanfengORduijie As Integer
        ' The weld type code must be read before the branch, because WriteSlabMaoB continues from
        ' the record after it.
        Input(nFileNum, hanfengORduijie)

        If hanfengORduijie = 1 Or hanfengORduijie = 2 Then


            tR1.InsertString("水平钢梁与楼板采用对接焊缝，弯矩和剪力共同作用的对接焊缝计算如下：", False)
            tR1.InsertLineString("", False)
            tR1.InsertString("对接焊缝在正应力与剪应力作用计算公式为", False)
            tR1.InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_01.BMP", 100, 100, True, False)
            SetDefault(False)

            ' Minimum required weld area, printed with no decimals, e.g. 1234.6 becomes "1235"
            ' mm².
            Input(nFileNum, dblTemp)

            tR1.InsertString("经过计算得到满足上式的最小对接焊缝面积 A =" + Format(dblTemp, "###0") + "mm", False)
            WriteUpNote("2", False)
            tR1.InsertString("；", False)
            tR1.InsertLineString("", False)

            ' Seven values follow in this fixed order: axial force N in newtons, shear force F in
            ' newtons, full weld area, normal stress, shear stress, combined stress and design
            ' strength.
            Input(nFileNum, dblN)
            Input(nFileNum, dblF)
            Input(nFileNum, dblAny)
            Input(nFileNum, dblZhengStr)
            Input(nFileNum, dblQieStr)
            Input(nFileNum, dblAll)
            Input(nFileNum, ftStrength)

            ' Forces arrive in newtons and are divided by 1000 for display. For example, 25000 is
            ' shown as "25.000kN".
            tR1.InsertString("其中 N —— 对接焊缝轴向力，N=" + Format(dblN / 1000, "###0.000") + "kN；", False)
            tR1.InsertLineString("", False)
            tR1.InsertString("     F —— 对接焊缝切向力，F=" + Format(dblF / 1000, "###0.000") + "kN；", False)
            tR1.InsertLineString("", False)
            tR1.InsertString("     A —— 水平钢梁满焊的截面积，A=" + Format(dblAny, "###0") + "mm", False)
            WriteUpNote("2", False)
            tR1.InsertString("；", False)
            tR1.InsertLineString("", False)
            tR1.InsertString("     f", False)
            WriteDownNote("t", False)
            tR1.InsertString(" —— 对接焊缝的抗拉或抗压强度，取" + Format(ftStrength, "###0.0") + "N/mm", False)
            WriteUpNote("2", False)
            tR1.InsertString("；", False)
            tR1.InsertLineString("", False)

            tR1.InsertString("经过计算得到焊缝正应力强度", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' The stress line shows the raw newton value over the area in mm², e.g.
            ' 25000.00/500.00. The result after "=" is the value read from the file, not computed
            ' here.
            tR1.InsertString(" = " + Format(dblN, "###0.00"), False)
            tR1.InsertString("/" + Format(dblAny, "###0.00"), False)
            tR1.InsertString(" = " + Format(dblZhengStr, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            tR1.InsertString("；", False)
            tR1.InsertLineString("", False)
            tR1.InsertString("            焊缝剪应力强度f", False)
            tR1.InsertString(" = " + Format(dblF, "###0.00"), False)
            tR1.InsertString("/" + Format(dblAny, "###0.00"), False)
            tR1.InsertString(" = " + Format(dblQieStr, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            tR1.InsertString("；", False)
            tR1.InsertLineString("", False)
            tR1.InsertString("            焊缝总强度为", False)
            tR1.InsertString(Format(dblAll, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            tR1.InsertString("；", False)
            tR1.InsertLineString("", False)

            ' The verdict flag is read into the loop variable i. Value 1 passes, and anything else
            ' fails and clears gblnOpt.
            Input(nFileNum, i)
            If i = 1 Then
                WriteW("对接焊缝的强度计算满足要求!", True, True, False)
            Else
                WriteW("对接焊缝的强度计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            tR1.InsertLineString("", False)

            SetDefault(False)
        Else
            ' The delegated writer takes over at the record right after the weld type code, so the
            ' file must hold that writer's layout for this case.
            WriteSlabMaoB(nFileNum, strPath)
        End If


        tR1 = Nothing
    End Sub

End Class
