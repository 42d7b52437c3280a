' Writes the cantilever-beam part of a calculation report into the shared rich-text control on
' frmTestMyControl. Every number, flag and string comes from an already-open file, read in a fixed
' sequence with VB Input. WriteGan22Lian reports member forces for rope and strut layouts.
' WriteSengGan chooses among rope, rod and strut checks and calls WriteSengLa, WriteGanLa,
' WriteGanYa and others in turn, while WriteSlabMaoA reports a butt weld or hands over to
' WriteSlabMaoB. Because reads are positional, each method must consume exactly the values its
' section holds, even unprinted ones, and a failed check sets gblnOpt to False.
Imports SGJSnet.clsGangJS_XY
Imports SGJSnet.clsGangJS_XT


Imports TXTextControl
Imports SGJSnet.mdlPublic

Partial Public Class Jsj_PanKou_XuanT2021 : Inherits ClsBK

    ''' <summary>
    ''' Writes the axial-force section for a horizontal beam held by ropes, struts or both. Two
    ''' flags choose the formula image and symbol lines, then per-member forces read from the file
    ''' are printed, followed by an optional warning.
    ''' </summary>
    Private Sub WriteGan22Lian(ByVal nFileNum As Integer, ByVal strPath As String)
        ' rtb is the form's shared control, so every section written by this file lands in one
        ' document in call order.
        Dim rtb As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        ' nparaNum is Single so force values with fractions can be read; j holds the member count
        ' and i walks the lists.
        Dim i As Integer, nparaNum As Single
        Dim nStrut As Integer
        Dim nTmp As Integer
        Dim nCheck As Integer
        Dim j As Integer

        ' The first flag (nTmp) turns on the rope terms and the second (nStrut) turns on the strut
        ' terms. If both are 0, no branch runs and no count or force list is read before nCheck.
        Input(nFileNum, nTmp)
        Input(nFileNum, nStrut)


        ' Ropes and struts together: the beam force combines rope compression and strut tension
        ' terms, so both symbol sets are explained.
        If nTmp = 1 And nStrut = 1 Then
            rtb.InsertString("水平钢梁的轴力R", False)
            WriteDownNote("AH", False)
            rtb.InsertString("和拉钢绳的轴力R", False)
            WriteDownNote("Ui", False)
            rtb.InsertString("、支杆的轴力R", False)
            WriteDownNote("Di", False)
            rtb.InsertString("按照下面计算", False)
            rtb.InsertLineString("", False)

            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU51.bmp", 100, 100, True, False)

            SetDefault(False)
            rtb.InsertLineString("", False)


            rtb.InsertString("其中R", False)
            WriteDownNote("Ui", False)
            rtb.InsertString("cos", False)

            ' The item inserted by InsertLaDing sits between "cos" and the subscript i; this
            ' method uses index 4 beside rope terms and index 1 beside strut terms.
            PowerBmp.InsertLaDing(strPath, 4, False)
            WriteDownNote("i", False)
            rtb.InsertString("为钢绳的拉力对水平杆产生的轴压力；", False)
            rtb.InsertLineString("", False)
            rtb.InsertString("    R", False)
            WriteDownNote("Di", False)
            rtb.InsertString("cos", False)


            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("i", False)

            rtb.InsertString("为支杆的顶力对水平杆产生的轴拉力。", False)
            rtb.InsertLineString("", False)
            rtb.InsertString("当R", False)
            WriteDownNote("AH", False)
            ' Sign rule printed in the report: positive R_AH means compression, negative means
            ' tension, zero means no force.
            rtb.InsertString(">0时，水平钢梁受压；当R", False)
            WriteDownNote("AH", False)
            rtb.InsertString("<0时，水平钢梁受拉；当R", False)
            WriteDownNote("AH", False)
            rtb.InsertString("=0时，水平钢梁不受力。", False)
            rtb.InsertLineString("", False)
            rtb.InsertString("各支点的支撑力  R", False)
            WriteDownNote("Ci", False)
            rtb.InsertString("=R", False)
            WriteDownNote("Ui", False)
            rtb.InsertString("sin", False)

            PowerBmp.InsertLaDing(strPath, 4, False)
            WriteDownNote("i", False)
            rtb.InsertString("+R", False)
            WriteDownNote("Di", False)
            rtb.InsertString("sin", False)


            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("i", False)

            rtb.InsertLineString("", False)

            ' Equilibrium line stating that the horizontal components of rope and strut forces are
            ' equal.
            rtb.InsertString("且有            R", False)
            WriteDownNote("Ui", False)
            rtb.InsertString("cos", False)
            PowerBmp.InsertLaDing(strPath, 4, False)

            WriteDownNote("i", False)
            rtb.InsertString("=R", False)
            WriteDownNote("Di", False)
            rtb.InsertString("cos", False)

            PowerBmp.InsertLaDing(strPath, 1, False)

            WriteDownNote("i", False)

            rtb.InsertLineString("", False)
            rtb.InsertString("可以得到", False)
            rtb.InsertLineString("", False)


            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU52.bmp", 100, 100, True, False)

            SetDefault(False)


            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU53.bmp", 100, 100, True, False)

            SetDefault(False)
            rtb.InsertString("按照以上公式计算得到由左至右各杆件力分别为", False)
            rtb.InsertLineString("", False)

            ' One count j serves both lists: the file holds j rope forces followed by j strut
            ' forces, left to right.
            Input(nFileNum, j)
            For i = 1 To j
                Input(nFileNum, nparaNum)

                WriteSpace(4)

                rtb.InsertString("R", False)
                ' The subscript is built from the loop index, so i = 3 gives "U3"; "###0" prints
                ' at least one digit with no padding.
                WriteDownNote("U" & Format(i, "###0"), False)

                ' "###0.000" rounds to three decimals and keeps a leading zero, e.g. 12.3456
                ' prints as "=12.346kN" and 0.5 as "=0.500kN".
                rtb.InsertString("=" & Format(nparaNum, "###0.000") & "kN", False)
                rtb.InsertLineString("", False)
            Next
            For i = 1 To j
                Input(nFileNum, nparaNum)

                WriteSpace(4)

                rtb.InsertString("R", False)
                WriteDownNote("D" & Format(i, "###0"), False)

                rtb.InsertString("=" & Format(nparaNum, "###0.000") & "kN", False)
                rtb.InsertLineString("", False)
            Next

        ElseIf nTmp = 1 And nStrut = 0 Then

            ' Ropes only: only the rope list is printed.
            rtb.InsertString("水平钢梁的轴力R", False)
            WriteDownNote("AH", False)
            rtb.InsertString("和拉钢绳的轴力R", False)
            WriteDownNote("Ui", False)
            rtb.InsertString("按照下面计算", False)
            rtb.InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU54.bmp", 100, 100, True, False)


            SetDefault(False)
            rtb.InsertLineString("", False)
            rtb.InsertString("其中R", False)
            WriteDownNote("Ui", False)
            rtb.InsertString("cos", False)

            PowerBmp.InsertLaDing(strPath, 4, False)
            WriteDownNote("i", False)
            rtb.InsertString("为钢绳的拉力对水平杆产生的轴压力。", False)
            rtb.InsertLineString("", False)
            rtb.InsertString("各支点的支撑力  R", False)
            WriteDownNote("Ci", False)
            rtb.InsertString("=R", False)
            WriteDownNote("Ui", False)
            rtb.InsertString("sin", False)
            PowerBmp.InsertLaDing(strPath, 4, False)
            WriteDownNote("i", False)
            rtb.InsertLineString("", False)
            rtb.InsertString("按照以上公式计算得到由左至右各钢绳拉力分别为", False)
            rtb.InsertLineString("", False)

            Input(nFileNum, j)
            For i = 1 To j

                Input(nFileNum, nparaNum)

                WriteSpace(4)

                rtb.InsertString("R", False)
                WriteDownNote("U" & Format(i, "###0"), False)

                rtb.InsertString("=" & Format(nparaNum, "###0.000") & "kN", False)

                rtb.InsertLineString("", False)
            Next

            ' The j strut entries are still in the file; reading and discarding them keeps the
            ' later read of nCheck aligned.
            For i = 1 To j
                Input(nFileNum, nparaNum)
            Next


        ElseIf nTmp = 0 And nStrut = 1 Then

            ' Struts only: this mirrors the rope-only case.
            rtb.InsertString("水平钢梁的轴力R", False)
            WriteDownNote("AH", False)
            rtb.InsertString("和支杆的轴力R", False)
            WriteDownNote("Di", False)
            rtb.InsertString("按照下面计算", False)
            rtb.InsertLineString("", False)
            WriteSpace(16)

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU55.bmp", 100, 100, True, False)


            SetDefault(False)
            rtb.InsertLineString("", False)
            rtb.InsertString("其中R", False)
            WriteDownNote("Di", False)
            rtb.InsertString("cos", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("i", False)
            rtb.InsertString("为支杆的顶力对水平杆产生的轴拉力。", False)
            rtb.InsertLineString("", False)
            rtb.InsertString("各支点的支撑力  R", False)
            WriteDownNote("Ci", False)
            rtb.InsertString("=R", False)
            WriteDownNote("Di", False)
            rtb.InsertString("sin", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("i", False)
            rtb.InsertLineString("", False)
            rtb.InsertString("按照以上公式计算得到由左至右各支杆力分别为", False)
            rtb.InsertLineString("", False)
            Input(nFileNum, j)
            ' The j rope entries come first in the file, so they are skipped before the strut
            ' forces are read and printed.
            For i = 1 To j
                Input(nFileNum, nparaNum)
            Next

            For i = 1 To j
                Input(nFileNum, nparaNum)
                WriteSpace(4)

                rtb.InsertString("R", False)
                WriteDownNote("D" & Format(i, "###0"), False)

                rtb.InsertString("=" & Format(nparaNum, "###0.000") & "kN", False)
                rtb.InsertLineString("", False)
            Next


        End If


        ' nCheck is read in every case, even when no branch ran, because it follows the force
        ' lists in the file.
        Input(nFileNum, nCheck)


        SetGreen_Color(False)

        ' The warning about a rope under compression appears only when ropes are present and the
        ' flag is 1; the colour is reset right after.
        If nTmp = 1 And nCheck = 1 Then
            WriteW("钢丝绳出现受压力，支点的距离设计不合理!", False, True, False)
        End If

        SetDefault(False)

        ' Clears only the local reference; the control itself stays with the form.
        rtb = Nothing
    End Sub

    ''' <summary>
    ''' Reads the member-type flags and the governing forces, then writes the strength checks in a
    ''' fixed order. Each called writer reads the items that follow in the file, so the call order
    ''' here must match the file.
    ''' </summary>
    Private Sub WriteSengGan(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim rtb As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        Dim sUpPow As Single, sDownPow As Single
        Dim nTmp As Integer
        Dim nCheck As Integer, nCheck2 As Integer

        ' nCheck picks rope (501) or rod for the tension member; nCheck2 = 1 means a tension
        ' member exists and nTmp = 1 means a strut exists.
        Input(nFileNum, nCheck)

        Input(nFileNum, nCheck2)

        Input(nFileNum, nTmp)
        Input(nFileNum, sUpPow)
        Input(nFileNum, sDownPow)


        ' The strengths go into class fields, not locals, so later writers can use them;
        ' WriteGanYa prints ff2_strength. They are read even when no branch below runs.
        Input(nFileNum, ff1_strength)
        Input(nFileNum, ff2_strength)


        ' Tension member and strut: both maximum forces are printed on one line, then the tension
        ' check, then the strut check.
        If nCheck2 = 1 And nTmp = 1 Then
            rtb.InsertString("拉绳或拉杆的轴力R", False)
            WriteDownNote("U", False)
            rtb.InsertString("与支杆的轴力R", False)
            WriteDownNote("D", False)
            rtb.InsertString("我们均取最大值进行计算，分别为R", False)
            WriteDownNote("U", False)
            rtb.InsertString("=" & Format(sUpPow, "###0.000") & "kN，R", False)
            WriteDownNote("D", False)
            rtb.InsertString("=" & Format(sDownPow, "###0.000") & "kN", False)
            rtb.InsertLineString("", False)

            ' Any value other than 501, including 0, is treated as a rod.
            If nCheck = 501 Then
                rtb.SelBold = True
                rtb.InsertString("拉绳的强度计算：", False)
                rtb.InsertLineString("", False)
                SetDefault(False)

                '如果选择拉绳，即套用拉绳的计算书
                WriteSengLa(nFileNum, strPath)

                WriteDiaoHuan(nFileNum, strPath)
            Else
                rtb.SelBold = True
                rtb.InsertString("拉杆的强度计算：", False)
                rtb.InsertLineString("", False)
                SetDefault(False)
                '如果选择拉杆，即套用拉杆的计算书
                WriteGanLa(nFileNum, strPath)
                WriteHanFeng(nFileNum, strPath)
            End If

            '套用压杆的计算书
            WriteGanYa(nFileNum, strPath)

            ' The strut check is followed by its own weld check whichever tension type was chosen,
            ' so WriteHanFeng can run twice in this branch.
            WriteHanFeng(nFileNum, strPath)

        ElseIf nCheck2 = 1 And nTmp = 0 Then

            ' Tension member only: only sUpPow is printed, although sDownPow was still read above
            ' so the file stays aligned.
            rtb.InsertString("拉绳或拉杆的轴力R", False)
            WriteDownNote("U", False)
            rtb.InsertString("我们均取最大值进行计算，为R", False)
            WriteDownNote("U", False)
            rtb.InsertString("=" & Format(sUpPow, "###0.000") & "kN   ", False)
            rtb.InsertLineString("", False)

            If nCheck = 501 Then
                rtb.SelBold = True
                rtb.InsertString("拉绳的强度计算：", False)
                rtb.InsertLineString("", False)
                SetDefault(False)

                '如果选择拉绳，即套用拉绳的计算书
                WriteSengLa(nFileNum, strPath)

                WriteDiaoHuan(nFileNum, strPath)
            Else
                rtb.SelBold = True
                rtb.InsertString("拉杆的强度计算：", False)
                rtb.InsertLineString("", False)
                SetDefault(False)
                '如果选择拉杆，即套用拉杆的计算书
                WriteGanLa(nFileNum, strPath)
                WriteHanFeng(nFileNum, strPath)
            End If

        ElseIf nCheck2 = 0 And nTmp = 1 Then

            ' Strut only: nCheck was read but is not used in this branch.
            rtb.SelBold = True
            rtb.InsertString("斜压支杆的强度计算：", False)
            rtb.InsertLineString("", False)
            SetDefault(False)

            rtb.InsertString("斜压支杆的轴力R", False)
            WriteDownNote("D", False)
            rtb.InsertString("我们均取最大值进行计算，为R", False)
            WriteDownNote("D", False)
            rtb.InsertString("=" & Format(sDownPow, "###0.000") & "kN   ", False)
            rtb.InsertLineString("", False)

            WriteGanYa(nFileNum, strPath)

            WriteHanFeng(nFileNum, strPath)

        End If


        rtb = Nothing

    End Sub

    ''' <summary>
    ''' Writes the wire-rope allowable-tension formula and its symbol list. It then prints the
    ''' required breaking force and a result message read from the file, shown in red.
    ''' </summary>
    Private Sub WriteSengLa(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim sSSi As Single, sFSS As Single
        Dim sBeiShu As Single, sKK As Single
        Dim myString As String

        myString = ""

        Dim rtb As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        rtb.InsertString("如果上面采用钢丝绳，钢丝绳的容许拉力按照下式计算：", False)
        rtb.InsertLineString("", False)

        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SENG.bmp", 100, 100, True, False)

        SetDefault(False)
        rtb.InsertLineString("", False)

        rtb.InsertString("其中[F", False)
        WriteDownNote("g", False)
        rtb.InsertString("] —— 钢丝绳的容许拉力(kN)；", False)

        rtb.InsertLineString("", False)
        rtb.InsertString("     F", False)
        WriteDownNote("g", False)
        rtb.InsertString(" —— 钢丝绳的钢丝破断拉力总和(kN)；", False)
        rtb.InsertLineString("", False)

        rtb.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 1, False)

        ' The unevenness factors 0.85, 0.82 and 0.8 for 6×19, 6×37 and 6×61 ropes are fixed report
        ' text; nothing here selects among them.
        rtb.InsertString(" —— 钢丝绳之间的荷载不均匀系数，对6" & "×" & "19、6" & "×" & "37、6" & "×" & "61钢丝绳分别取0.85、0.82和0.8；", False)
        rtb.InsertLineString("", False)

        rtb.InsertString("     K", False)
        rtb.InsertString(" —— 钢丝绳使用安全系数。", False)
        rtb.InsertLineString("", False)


        ' Values are read as sSSi, sFSS, sBeiShu, sKK but printed in another order; sFSS is the
        ' result taken from the file, not computed here.
        Input(nFileNum, sSSi)
        Input(nFileNum, sFSS)
        Input(nFileNum, sBeiShu)


        Input(nFileNum, sKK)

        ' Example: file values 10, 70.588, 6, 0.85 print as "6.000×10.000/0.850=70.588kN。".
        rtb.InsertString("选择拉钢丝绳的破断拉力要大于", False)
        rtb.InsertString(Format(sBeiShu, "###0.000") & "×", False)

        rtb.InsertString(Format(sSSi, "###0.000") & "/", False)

        rtb.InsertString(Format(sKK, "###0.000") & "=", False)

        rtb.InsertString(Format(sFSS, "###0.000") & "kN。", False)

        rtb.InsertLineString("", False)


        ' The result line is a free string from the file, printed in red exactly as read.
        Input(nFileNum, myString)
        SetRed_Color(False)
        rtb.InsertString(myString, False)
        rtb.InsertLineString("", False)

        '恢复默认设置
        SetDefault(False)

        rtb = Nothing

    End Sub

    '套用压杆的计算书
    Private Sub WriteGanYa(ByVal nFileNum As Integer, ByVal strPath As String)

        ' Writes the strut stability check. It reads, in this order, a member description, N, the
        ' stability coefficient, radius of gyration, length, area and computed stress, then a
        ' pass/fail flag.
        Dim myString As String
        Dim sPowerValue1 As Single
        Dim nTmp As Integer
        myString = ""

        Dim rtb As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        Input(nFileNum, myString)

        rtb.InsertString("下面压杆以" & myString, False)
        rtb.InsertString("计算，斜压杆的容许压力按照下式计算：", False)
        rtb.InsertLineString("", False)

        WriteSpace(4)

        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_YA.BMP", 100, 100, True, False)

        SetDefault(False)

        ' sPowerValue1 is reused for every value, so each print must come straight after its own
        ' Input.
        Input(nFileNum, sPowerValue1)
        rtb.InsertString("其中  N —— 受压斜杆的轴心压力设计值，N = ", False)
        rtb.InsertString(Format(sPowerValue1, "###0.00") & "kN；", False)
        rtb.InsertLineString("", False)

        Input(nFileNum, sPowerValue1)
        rtb.InsertString("     ", False)

        PowerBmp.InsertLaDing(strPath, 5, False)
        ' The stability-coefficient symbol is inserted twice, once in the description and once
        ' before its value.
        rtb.InsertString(" —— 轴心受压斜杆的稳定系数,由长细比" & "l/i", False)
        rtb.InsertString("查表得到", False)

        PowerBmp.InsertLaDing(strPath, 5, False)

        rtb.InsertString("= " & Format(sPowerValue1, "###0.00") & "；", False)
        rtb.InsertLineString("", False)

        Input(nFileNum, sPowerValue1)
        rtb.InsertString("      i —— 计算受压斜杆的截面回转半径，i = ", False)
        rtb.InsertString(Format(sPowerValue1, "###0.00") & "cm；", False)
        rtb.InsertLineString("", False)
        Input(nFileNum, sPowerValue1)
        rtb.InsertString("      l", False)
        rtb.InsertString(" —— 受最大压力斜杆计算长度，l = ", False)
        rtb.InsertString(Format(sPowerValue1, "###0.00") & "m；", False)
        rtb.InsertLineString("", False)

        Input(nFileNum, sPowerValue1)
        rtb.InsertString("      A", False)
        rtb.InsertString(" —— 受压斜杆净截面面积，A =", False)
        rtb.InsertString(Format(sPowerValue1, "###0.00") & "cm", False)


        ' Writes the unit's exponent 2 through WriteUpNote.
        WriteUpNote("2", False)

        rtb.InsertString("；", False)
        rtb.InsertLineString("", False)
        Input(nFileNum, sPowerValue1)
        rtb.InsertString("      ", False)

        PowerBmp.InsertLaDing(strPath, 6, False)
        rtb.InsertString(" —— 受压斜杆受压强度计算值，经计算得到结果是 ", False)
        rtb.InsertString(Format(sPowerValue1, "###0.00") & " N/mm", False)

        WriteUpNote("2", False)

        rtb.InsertString("；", False)

        rtb.InsertLineString("", False)
        SetDefault(False)
        ' The design strength comes from ff2_strength, which WriteSengGan reads before calling
        ' this method; "###0.0" prints 215 as "215.0".
        rtb.InsertString("     [f] —— 受压斜杆抗压强度设计值，f = " & Format(ff2_strength, "###0.0") & "N/mm", False)

        WriteUpNote("2", False)

        rtb.InsertString("；", False)

        rtb.InsertLineString("", False)

        ' Flag 1 means the file reports σ below [f]. Any other value is a failure and sets gblnOpt
        ' to False, and nothing in this file sets it back to True.
        Input(nFileNum, nTmp)
        If nTmp = 1 Then

            WriteW("受压斜杆的稳定性计算σ< [f],满足要求! ", True, True, False)

        Else

            WriteW("受压斜杆的稳定性计算σ > [f],不满足要求! ", False, True, True)
            gblnOpt = False
        End If

        rtb.InsertLineString("", False)
        '恢复默认设置
        SetDefault(False)

        rtb = Nothing

    End Sub

    ''' <summary>
    ''' Writes the tension-rod check in the same pattern as WriteGanYa, without a stability
    ''' coefficient: description, N, area, stress, then a pass/fail flag.
    ''' </summary>
    Private Sub WriteGanLa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim myString As String
        Dim sPowerValue2 As Single
        Dim nTmp As Integer

        myString = ""


        Dim rtb As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        Input(nFileNum, myString)
        rtb.InsertString("上面拉杆以" & myString, False)
        rtb.InsertString("计算，斜拉杆的容许压力按照下式计算：", False)
        rtb.InsertLineString("", False)
        WriteSpace(4)
        PowerBmp.InsertLaDing(strPath, 6, False)

        ' The formula is written as text, σ = N/A < [f], instead of as an image.
        rtb.InsertString("=N/A < [f]", False)
        rtb.InsertLineString("", False)

        SetDefault(False)

        Input(nFileNum, sPowerValue2)
        rtb.InsertString("其中  N —— 斜拉杆的轴心压力设计值，N = ", False)
        rtb.InsertString(Format(sPowerValue2, "###0.00") & "kN；", False)
        rtb.InsertLineString("", False)

        Input(nFileNum, sPowerValue2)
        rtb.InsertString("      A", False)
        rtb.InsertString(" —— 斜拉杆净截面面积，A =", False)
        rtb.InsertString(Format(sPowerValue2, "###0.00") & "cm", False)

        WriteUpNote("2", False)
        rtb.InsertString("；", False)
        rtb.InsertLineString("", False)
        Input(nFileNum, sPowerValue2)
        rtb.InsertString("      ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)

        rtb.InsertString(" —— 斜拉杆受拉强度计算值，经计算得到结果是 ", False)
        rtb.InsertString(Format(sPowerValue2, "###0.00") & " N/mm", False)

        WriteUpNote("2", False)
        rtb.InsertString("；", False)
        rtb.InsertLineString("", False)
        SetDefault(False)
        ' The design strength here is fixed text at 215 N/mm², not read from the file or a field.
        rtb.InsertString("     [f] —— 斜拉杆抗拉强度设计值，f = 215N/mm", False)

        WriteUpNote("2", False)
        rtb.InsertString("；", False)
        rtb.InsertLineString("", False)

        ' Same flag rule as WriteGanYa: 1 passes, and anything else fails and sets gblnOpt to
        ' False.
        Input(nFileNum, nTmp)

        If nTmp = 1 Then

            WriteW("受拉斜杆的稳定性计算 σ < [f],满足要求!", True, True, False)

        Else

            WriteW("受拉斜杆的稳定性计算 σ > [f],不满足要求!", False, True, True)
            gblnOpt = False
        End If

        rtb.InsertLineString("", False)
        SetDefault(False)

        rtb = Nothing

    End Sub

    ''' <summary>
    ''' Writes the beam-to-slab weld check. Flag 1 or 2 gives the butt-weld section here, and any
    ''' other value hands the same file position to WriteSlabMaoB.
    ''' </summary>
    Private Sub WriteSlabMaoA(ByVal nFileNum As Integer, ByVal strPath As String)


        Dim L1 As Single, L2 As Single, t As Single, [Is] As Single, Mi As Single
        Dim nHand As Integer
        Dim sTmp1 As Single, strTmp As Single
        Dim rtb As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        Input(nFileNum, nHand)
        If nHand = 1 Or nHand = 2 Then


            rtb.InsertString("水平钢梁与楼板采用对接焊缝，弯矩和剪力共同作用的对接焊缝计算如下：", False)
            rtb.InsertLineString("", False)
            rtb.InsertString("对接焊缝在正应力与剪应力作用计算公式为", False)
            rtb.InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_01.BMP", 100, 100, True, False)  '这个就是公式

            SetDefault(False)


            ' The first value is the minimum weld area; L1 is then reused for the axial force.
            Input(nFileNum, L1)
            rtb.InsertString("经过计算得到满足上式的最小对接焊缝面积 A =" & Format(L1, "###0") & "mm", False)

            WriteUpNote("2", False)
            rtb.InsertString("；", False)
            rtb.InsertLineString("", False)
            ' Seven more values follow in this order: N and F in newtons, weld area t in mm²,
            ' normal stress, shear stress, total stress, then weld strength.
            Input(nFileNum, L1)
            Input(nFileNum, L2)
            Input(nFileNum, t)

            Input(nFileNum, [Is])
            Input(nFileNum, Mi)
            Input(nFileNum, strTmp)
            Input(nFileNum, sTmp1)

            ' Forces are divided by 1000 for display in kN, e.g. L1 = 25000 prints as "25.000kN".
            rtb.InsertString("其中 N —— 对接焊缝轴向力，N=" & Format(L1 / 1000, "###0.000") & "kN；", False)
            rtb.InsertLineString("", False)

            rtb.InsertString("     F —— 对接焊缝切向力，F=" & Format(L2 / 1000, "###0.000") & "kN；", False)
            rtb.InsertLineString("", False)
            rtb.InsertString("     A —— 水平钢梁满焊的截面积，A=" & Format(t, "###0") & "mm", False)
            WriteUpNote("2", False)
            rtb.InsertString("；", False)
            rtb.InsertLineString("", False)

            rtb.InsertString("     f", False)
            WriteDownNote("t", False)
            rtb.InsertString(" —— 对接焊缝的抗拉或抗压强度，取" & Format(sTmp1, "###0.0") & "N/mm", False)
            WriteUpNote("2", False)
            rtb.InsertString("；", False)
            rtb.InsertLineString("", False)

            rtb.InsertString("经过计算得到焊缝正应力强度", False)

            PowerBmp.InsertLaDing(strPath, 6, False)


            ' The stress line shows the raw force over the area, e.g. 25000.00/500.00 = 50.00
            ' N/mm²; the result [Is] is read from the file, not recomputed.
            rtb.InsertString(" = " & Format(L1, "###0.00"), False)
            rtb.InsertString("/" & Format(t, "###0.00"), False)
            rtb.InsertString(" = " & Format([Is], "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            rtb.InsertString("；", False)
            rtb.InsertLineString("", False)
            rtb.InsertString("            焊缝剪应力强度f", False)
            rtb.InsertString(" = " & Format(L2, "###0.00"), False)
            rtb.InsertString("/" & Format(t, "###0.00"), False)
            rtb.InsertString(" = " & Format(Mi, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            rtb.InsertString("；", False)
            rtb.InsertLineString("", False)
            rtb.InsertString("            焊缝总强度为", False)
            rtb.InsertString(Format(strTmp, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            rtb.InsertString("；", False)
            rtb.InsertLineString("", False)
            ' nHand is reused for the pass flag: 1 passes, and anything else fails and sets
            ' gblnOpt to False.
            Input(nFileNum, nHand)
            If nHand = 1 Then
                WriteW("对接焊缝的强度计算满足要求!", True, True, False)
            Else
                WriteW("对接焊缝的强度计算不满足要求!", False, True, True)
                gblnOpt = False
            End If

            rtb.InsertLineString("", False)
            SetDefault(False)


        Else


            ' WriteSlabMaoB continues reading from the item right after nHand.
            WriteSlabMaoB(nFileNum, strPath)


        End If

        rtb = Nothing

    End Sub
End Class
