' Writes the rope, rod and weld strength sections of a calculation report into a rich text
' control, reading every figure from an already opened sequential file through VB's Input
' function. WriteSengGan reads the member flags and axial forces. It then calls WriteSengLa or
' WriteGanLa for the tension member and WriteGanYa for the compression member, with hook or weld
' sections in between. WriteSlabMaoA writes a butt weld check or hands off to WriteSlabMaoB. All
' routines share one file number, so each must read its values in exactly the order the file holds
' them; one missing or extra Input shifts every later value. A failed check clears the shared
' gblnOpt flag.
Imports System.Math
Imports DevExpress.Utils.Drawing
Imports DevExpress.Tutorials.GridSummariesTutorial


Partial Public Class Jsj_XuanT_More
    Inherits ClsBK


    ''' <summary>
    ''' Reads the header of one member record and chooses which sub-sections to write. nNum1 marks a
    ''' tension member and nNum2 a compression member. Each sub-writer keeps reading from nFileNum,
    ''' so the order of calls below must follow the record layout in the file.
    ''' </summary>
    Private Sub WriteSengGan(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fRForce, fDForce As Single
        Dim nNum As Integer
        Dim nNum1, nNum2 As Integer
        With frmTestMyControl.MyRechTxt1
            ' Seven values are always read here, whichever branch follows, so the file position is
            ' the same in every case before branching.
            Input(nFileNum, nNum)
            Input(nFileNum, nNum1)
            Input(nFileNum, nNum2)
            Input(nFileNum, fRForce)
            Input(nFileNum, fDForce)
            ' These two go into class-level fields rather than locals, so they stay set after this
            ' method returns.
            Input(nFileNum, ff1_strength)
            Input(nFileNum, ff2_strength)
            ' Only the combinations 1/1, 1/0 and 0/1 write anything. With both flags 0, or any
            ' other values, the seven header values are consumed but no text is written and no
            ' sub-writer reads further.
            If nNum1 = 1 And nNum2 = 1 Then '都有拉杆和压杆
                .InsertString("拉绳或拉杆的轴力R", False)
                WriteDownNote("U", False)
                .InsertString("与支杆的轴力R", False)
                WriteDownNote("D", False)
                .InsertString("我们均取最大值进行计算，分别为R", False)
                WriteDownNote("U", False)
                ' "###0.000" always gives three decimals, e.g. 12.3456 prints as "12.346" and 0.5
                ' as "0.500".
                .InsertString("=" & Format(fRForce, "###0.000") & "kN，R", False)
                WriteDownNote("D", False)
                .InsertString("=" & Format(fDForce, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' 501 selects the wire rope path, which is followed by a hook section. Any other
                ' value is treated as a rod, which is followed by a weld section instead.
                If nNum = 501 Then '拉绳
                    ' SelBold is switched on only for the heading; SetDefault is called before the
                    ' body text that follows it.
                    .SelBold = True
                    .InsertString("拉绳的强度计算：", False)
                    .InsertLineString("", False)
                    SetDefault(False)
                    WriteSengLa(nFileNum, strPath)
                    WriteDiaoHuan(nFileNum, strPath)
                Else                '拉杆
                    .SelBold = True
                    .InsertString("拉杆的强度计算：", False)
                    .InsertLineString("", False)
                    SetDefault(False)
                    WriteGanLa(nFileNum, strPath)
                    WriteHanFeng(nFileNum, strPath)
                End If
                ' The compression part is written after the tension part, so its values must come
                ' after the tension values in the file.
                WriteGanYa(nFileNum, strPath)
                WriteHanFeng(nFileNum, strPath)
            ElseIf nNum1 = 1 And nNum2 = 0 Then     '只有拉杆
                .InsertString("拉绳或拉杆的轴力R", False)
                WriteDownNote("U", False)
                .InsertString("我们均取最大值进行计算，为R", False)
                WriteDownNote("U", False)
                .InsertString("=" & Format(fRForce, "###0.000") & "kN   ", False)
                .InsertLineString("", False)
                If nNum = 501 Then '拉绳
                    .SelBold = True
                    .InsertString("拉绳的强度计算：", False)
                    .InsertLineString("", False)
                    SetDefault(False)
                    WriteSengLa(nFileNum, strPath)
                    WriteDiaoHuan(nFileNum, strPath)
                Else                '拉杆
                    .SelBold = True
                    .InsertString("拉杆的强度计算：", False)
                    .InsertLineString("", False)
                    SetDefault(False)
                    WriteGanLa(nFileNum, strPath)
                    WriteHanFeng(nFileNum, strPath)
                End If
            ElseIf nNum1 = 0 And nNum2 = 1 Then
                .SelBold = True
                .InsertString("斜压支杆的强度计算：", False)
                .InsertLineString("", False)
                SetDefault(False)
                .InsertString("斜压支杆的轴力R", False)
                WriteDownNote("D", False)
                .InsertString("我们均取最大值进行计算，为R", False)
                WriteDownNote("D", False)
                .InsertString("=" & Format(fDForce, "###0.000") & "kN   ", False)
                .InsertLineString("", False)
                WriteGanYa(nFileNum, strPath)
                WriteHanFeng(nFileNum, strPath)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Explains the allowable-tension formula for wire rope, then prints the required breaking
    ''' force from four values read from the file, then one extra line in red.
    ''' </summary>
    Private Sub WriteSengLa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim sContinue As String = ""
        Dim TemForce, fDestroyForce, fK, fllAmend As Single
        With frmTestMyControl.MyRechTxt1
            .InsertString("如果上面采用钢丝绳，钢丝绳的容许拉力按照下式计算：", False)
            .InsertLineString("", False)
            WriteSpace(16)
            ' The image path is built by plain concatenation, so strPath must already end with a
            ' directory separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SENG.bmp", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)

            .InsertString("其中[F", False)
            WriteDownNote("g", False)
            .InsertString("] —— 钢丝绳的容许拉力(kN)；", False)
            .InsertLineString("", False)
            .InsertString("     F", False)
            WriteDownNote("g", False)
            .InsertString(" —— 钢丝绳的钢丝破断拉力总和(kN)；", False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            .InsertString(" —— 钢丝绳之间的荷载不均匀系数，对6×19、6×37、6×61钢丝绳分别取0.85、0.82和0.8；", False)
            .InsertLineString("", False)
            .InsertString("     K", False)
            .InsertString(" —— 钢丝绳使用安全系数。", False)
            .InsertLineString("", False)
            ' The order here is force, breaking force, safety factor, unevenness factor, which
            ' differs from the order they are printed in.
            Input(nFileNum, TemForce)
            Input(nFileNum, fDestroyForce)
            Input(nFileNum, fK)
            Input(nFileNum, fllAmend)

            ' The breaking force is printed as read, not computed here. For example, fK = 6,
            ' TemForce = 10 and fllAmend = 0.82 would print "6.000×10.000/0.820=" followed by
            ' whatever fDestroyForce holds, e.g. 73.171.
            .InsertString("选择拉钢丝绳的破断拉力要大于", False)
            .InsertString(Format(fK, "###0.000") & "×", False)
            .InsertString(Format(TemForce, "###0.000") & "/", False)
            .InsertString(Format(fllAmend, "###0.000") & "=", False)
            .InsertString(Format(fDestroyForce, "###0.000") & "kN。", False)
            .InsertLineString("", False)

            ' One line of text from the file is shown in red; SetDefault afterwards keeps the red
            ' from carrying into later text.
            Input(nFileNum, sContinue)
            SetRed_Color(False)
            .InsertString(sContinue, False)
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub

    ''' <summary>
    ''' Writes the compression-member stability check: a section name, six figures and a pass flag,
    ''' all read in sequence from the file.
    ''' </summary>
    Private Sub WriteGanYa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim sContinue As String = ""
        Dim fTemp As Single
        Dim nNum As Integer
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, sContinue)
            ' The string read from the file is spliced into the sentence, so it is expected to
            ' name a section.
            .InsertString("下面压杆以" & sContinue, False)
            .InsertString("计算，斜压杆的容许压力按照下式计算：", False)
            .InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_YA.BMP", 100, 100, True, False)
            SetDefault(False)

            ' fTemp is reused for each figure in turn: axial force N, stability coefficient,
            ' radius of gyration i, length l, area A and computed stress. Each value is printed
            ' right after it is read.
            Input(nFileNum, fTemp)
            .InsertString("其中  N —— 受压斜杆的轴心压力设计值，N = ", False)
            .InsertString(Format(fTemp, "###0.00") & "kN；", False)
            .InsertLineString("", False)
            Input(nFileNum, fTemp)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压斜杆的稳定系数,由长细比l/i", False)
            .InsertString("查表得到", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("= " & Format(fTemp, "###0.00") & "；", False)
            .InsertLineString("", False)

            Input(nFileNum, fTemp)
            .InsertString("      i —— 计算受压斜杆的截面回转半径，i = ", False)
            .InsertString(Format(fTemp, "###0.00") & "cm；", False)
            .InsertLineString("", False)

            Input(nFileNum, fTemp)
            .InsertString("      l", False)
            .InsertString(" —— 受最大压力斜杆计算长度，l = ", False)
            .InsertString(Format(fTemp, "###0.00") & "m；", False)
            .InsertLineString("", False)

            Input(nFileNum, fTemp)
            .InsertString("      A", False)
            .InsertString(" —— 受压斜杆净截面面积，A =", False)
            .InsertString(Format(fTemp, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, fTemp)
            .InsertString("      ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 受压斜杆受压强度计算值，经计算得到结果是 ", False)
            .InsertString(Format(fTemp, "###0.00") & " N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            SetDefault(False)
            ' The design strength 215 N/mm² is fixed text; it is not read from the file.
            .InsertString("     [f] —— 受压斜杆抗压强度设计值，f = 215N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            ' Only a flag of 1 counts as a pass. Any other value prints the failure line and sets
            ' gblnOpt to False. Nothing in this code sets gblnOpt back to True, so one failure
            ' stays recorded.
            Input(nFileNum, nNum)
            If nNum = 1 Then
                WriteW("受压斜杆的稳定性计算σ<" & " [f],满足要求! ", True, True, False)
            Else
                WriteW("受压斜杆的稳定性计算σ >" & " [f],不满足要求! ", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as WriteGanYa for a tension rod, but it reads only a name, N, A, the stress and
    ''' the flag. The heading formula is written as text rather than inserted as an image.
    ''' </summary>
    Private Sub WriteGanLa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim sContinue As String = ""
        Dim fTemp As Single
        Dim nNum As Integer
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, sContinue)
            .InsertString("上面拉杆以" & sContinue, False)
            .InsertString("计算，斜拉杆的容许压力按照下式计算：", False)
            .InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=N/A < [f]", False)
            .InsertLineString("", False)
            SetDefault(False)

            Input(nFileNum, fTemp)
            .InsertString("其中  N —— 斜拉杆的轴心压力设计值，N = ", False)
            .InsertString(Format(fTemp, "###0.00") & "kN；", False)
            .InsertLineString("", False)

            Input(nFileNum, fTemp)
            .InsertString("      A", False)
            .InsertString(" —— 斜拉杆净截面面积，A =", False)
            .InsertString(Format(fTemp, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, fTemp)
            .InsertString("      ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 斜拉杆受拉强度计算值，经计算得到结果是 ", False)
            .InsertString(Format(fTemp, "###0.00") & " N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            SetDefault(False)
            .InsertString("     [f] —— 斜拉杆抗拉强度设计值，f = 215N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, nNum)
            If nNum = 1 Then
                WriteW("受拉斜杆的稳定性计算 σ <" & " [f],满足要求!", True, True, False)
            Else
                WriteW("受拉斜杆的稳定性计算 σ >" & " [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub

    ''' <summary>
    ''' Writes the butt weld check between the horizontal steel beam and the floor slab, or
    ''' delegates to WriteSlabMaoB. The first value read selects which.
    ''' </summary>
    Private Sub WriteSlabMaoA(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim TemForce, fTForce, fTW, fTemp, fRightTW, fAllTW, fRTemp, fJTW As Single
        Dim nNum, nTemp As Integer
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nTemp)
            ' Types 1 and 2 are both handled here. Any other value passes the same file position
            ' to WriteSlabMaoB, which goes on reading from it.
            If nTemp = 1 Or nTemp = 2 Then '对接焊缝
                .InsertString("水平钢梁与楼板采用对接焊缝，弯矩和剪力共同作用的对接焊缝计算如下：", False)
                .InsertLineString("", False)
                .InsertString("对接焊缝在正应力与剪应力作用计算公式为", False)
                .InsertLineString("", False)
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_01.BMP", 100, 100, True, False)
                SetDefault(False)
                Input(nFileNum, fTW)
                .InsertString("经过计算得到满足上式的最小对接焊缝面积 A =" & Format(fTW, "###0") & "mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                ' The read order is N, F, full area, normal stress, shear stress, total stress,
                ' design strength. This order differs from the print order below, so a change to
                ' the file layout must follow this sequence.
                Input(nFileNum, TemForce)
                Input(nFileNum, fTemp)
                Input(nFileNum, fAllTW)
                Input(nFileNum, fJTW)
                Input(nFileNum, fRightTW)
                Input(nFileNum, fTForce)
                Input(nFileNum, fRTemp)
                ' Forces are stored in N and divided by 1000 for display, e.g. 20000 prints as
                ' "20.000kN".
                .InsertString("其中 N —— 对接焊缝轴向力，N=" & Format(TemForce / 1000, "###0.000") & "kN；", False)
                .InsertLineString("", False)
                .InsertString("     F —— 对接焊缝切向力，F=" & Format(fTemp / 1000, "###0.000") & "kN；", False)
                .InsertLineString("", False)
                .InsertString("     A —— 水平钢梁满焊的截面积，A=" & Format(fAllTW, "###0") & "mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("     f", False)
                WriteDownNote("t", False)
                .InsertString(" —— 对接焊缝的抗拉或抗压强度，取" & Format(fRTemp, "###0.0") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("经过计算得到焊缝正应力强度", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                ' The quotient is printed from the file, not recomputed. With N = 20000 and A =
                ' 400 mm² the line reads "20000.00/400.00 = " followed by fJTW, which would be
                ' 50.00 if it matches.
                .InsertString(" = " & Format(TemForce, "###0.00"), False)
                .InsertString("/" & Format(fAllTW, "###0.00"), False)
                .InsertString(" = " & Format(fJTW, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("            焊缝剪应力强度f", False)
                .InsertString(" = " & Format(fTemp, "###0.00"), False)
                .InsertString("/" & Format(fAllTW, "###0.00"), False)
                .InsertString(" = " & Format(fRightTW, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("            焊缝总强度为", False)
                .InsertString(Format(fTForce, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                ' As in the other checks, 1 passes; any other value fails and clears gblnOpt.
                Input(nFileNum, nNum)
                If nNum = 1 Then
                    WriteW("对接焊缝的强度计算满足要求!", True, True, False)
                Else
                    WriteW("对接焊缝的强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
            Else
                WriteSlabMaoB(nFileNum, strPath)
            End If
        End With
    End Sub

End Class
