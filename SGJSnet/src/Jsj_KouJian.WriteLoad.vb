' Reads a precomputed scaffold load calculation from an open sequential file and writes it as a
' formatted report into the rich text control on frmTestMyControl. WriteLoad takes values strictly
' in file order with Input and reuses a few local variables, so the read sequence here must match
' exactly the order in which the file was written. Flags read from the file pick which branches
' run, and so how many more values are taken. Printed results are the values read, not recomputed;
' only ff_Xiehe and ffW_Xiehe are worked out here. The layout also depends on nMark_GuiFan,
' gfDeadL_XiShu and gfLiveL_XiShu.
Option Strict Off
Option Explicit On

Imports TX.Words
Imports TX.SQLite
Imports TX.Framework.WCF.Transfer.Web
Imports SPWordNet

Partial Public Class Jsj_KouJian
    Inherits ClsBK


    ''' <summary>
    ''' nFileNum must be a file already opened for sequential input and positioned at the start of
    ''' the load block. strPath is joined directly to "BMP\...", so it must end with a path
    ''' separator.
    ''' </summary>
    Private Sub WriteLoad(nFileNum As Integer, strPath As String)

        Dim strLine As String = ""
        ' The first item in the block is a string that is read and discarded; skipping this read
        ' would shift every later value by one.
        Input(nFileNum, strLine)

        ' Only the local reference is taken here; all InsertString and InsertLineString output
        ' goes to the shared control on frmTestMyControl.
        Dim WT As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        Call WriteZWL_U_D("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", True, False)

        ' These few locals are overwritten by each section's reads, so a value is valid only until
        ' the next Input into the same variable.
        Dim gk1, gk2, gk3, gk31, gk4 As Single
        Dim n1, n2, n3, n4 As Integer

        'N&G1& = 参考规范可得每米立杆承受结构自重标准值为0.1249kN/m；
        '     N&G1& = 0.1249×5 = 0.625 kN

        Input(nFileNum, gk1)
        ' Five values in order: unit self-weight per metre, first length, optional second factor,
        ' its multiplier, and the printed total.
        Input(nFileNum, gk2)
        Input(nFileNum, gk3)
        Input(nFileNum, gk31)
        Input(nFileNum, gk4)
        Call WriteZWL_U_D("(1)立杆承受结构自重N&G1&:", True, False)
        ' Format "###0.0000" keeps four decimals, e.g. 0.1249 prints as 0.1249, while "###0.000"
        ' turns 5 into 5.000.
        Call WriteZWL_U_D("   参考规范可得每米立杆承受结构自重标准值为" & Format(gk1, "###0.0000") & "kN/m；", True, False)

        WriteSpace(12, False)
        Call WriteZW_U_D("N&G1& = " & Format(gk1, "###0.0000") & "×" & Format(gk2, "###0.000"), False, False)
        ' The second product term is printed only when gk3 exceeds 0.01, so a zero gk3 gives just
        ' "N&G1& = 0.1249×5.000=...".
        If gk3 > 0.01 Then Call WriteZW_U_D("+" & Format(gk3, "###0.000") & "×" & Format(gk31, "###0.000"), False, False)
        Call WriteZWL_U_D("=" & Format(gk4, "###0.000") & "kN", True, False)


        'N&G2& = 本例采用冲压钢脚手板，单位面积标准值为0.15kN/m#2#；
        Input(nFileNum, gk1)
        ' n2 selects the plank type text: 0 to 3 each print a different material with the same
        ' unit weight gk1; any other value prints no description line but still takes the same
        ' reads afterwards.
        Input(nFileNum, n2)


        Call WriteZWL_U_D("(2)脚手板自重N&G2&：", True, False)

        If n2 = 0 Then
            Call WriteZWL_U_D("   本例采用冲压钢脚手板，单位面积标准值为" & Format(gk1, "###0.00") & "kN/m#2#", True, False)
        ElseIf n2 = 1 Then
            Call WriteZWL_U_D("   本例采用竹串片脚手板，单位面积标准值为" & Format(gk1, "###0.00") & "kN/m#2#", True, False)
        ElseIf n2 = 2 Then
            Call WriteZWL_U_D("   本例采用木脚手板，单位面积标准值为" & Format(gk1, "###0.00") & "kN/m#2#", True, False)
        ElseIf n2 = 3 Then
            Call WriteZWL_U_D("   本例采用竹笆片脚手板，单位面积标准值为" & Format(gk1, "###0.00") & "kN/m#2#", True, False)

        End If

        'N&G2& = 0.25×0.4×(5+2)/2 = 0.35 kN

        Dim nRow As Integer
        ' n2 is read again here and now means something else: 1 appends "/2" to the printed
        ' expression.
        Input(nFileNum, nRow)
        Input(nFileNum, gk2)
        Input(nFileNum, gk3)
        Input(nFileNum, gk31)
        Input(nFileNum, n2)
        Input(nFileNum, gk4)

        WriteSpace(12, False)
        ' gk1 still holds the plank unit weight read above, so the equation begins with it, e.g.
        ' 0.350×2×0.400×(5.000+2.000)/2.
        Call WriteZW_U_D("N&G2& = " & Format(gk1, "###0.000") & "×" & Format(nRow, "###0") & "×", False, False)
        Call WriteZW_U_D(Format(gk2, "###0.000") & "×(" & Format(gk3, "###0.000") & "+" & Format(gk31, "###0.000") & ")", False, False)
        If n2 = 1 Then
            Call WriteZW_U_D("/2", False, False)
        End If
        Call WriteZWL_U_D(" = " & Format(gk4, "###0.000") & "kN", True, False)

        'N&G3& = 本例采用栏杆、冲压钢脚手板挡板，单位长度标准值为0.14kN/m#2#；
        'N&G3& = 0.14×2×5 = 1.4 kN
        Input(nFileNum, gk1)
        ' As with the planks, n3 first selects one of four descriptions, and values outside 0 to 3
        ' print nothing.
        Input(nFileNum, n3)
        Call WriteZWL_U_D("(3)栏杆与挡脚手板自重N&G3&:；", True, False)

        If n3 = 0 Then
            Call WriteZWL_U_D("   本例采用栏杆、冲压钢脚手板挡板，单位长度标准值为" & Format(gk1, "###0.00") & "kN/m", True, False)
        ElseIf n3 = 1 Then
            Call WriteZWL_U_D("   本例采用栏杆、竹串片脚手板挡板，单位长度标准值为" & Format(gk1, "###0.00") & "kN/m", True, False)
        ElseIf n3 = 2 Then
            Call WriteZWL_U_D("   本例采用栏杆、木脚手板标挡板，单位长度准值为" & Format(gk1, "###0.00") & "kN/m", True, False)
        ElseIf n3 = 3 Then
            Call WriteZWL_U_D("   本例采用栏杆、竹笆片脚手板挡板，单位长度标准值为" & Format(gk1, "###0.00") & "kN/m", True, False)
        End If

        ' n3 is reused as the integer multiplier printed at the end of the N&G3& product.
        Input(nFileNum, n3)
        Input(nFileNum, gk2)
        Input(nFileNum, gk4)


        WriteSpace(12, False)
        Call WriteZW_U_D("N&G3& = " & Format(gk1, "###0.000") & "×", False, False)
        Call WriteZW_U_D(Format(gk2, "###0.000") & "×", False, False)
        Call WriteZW_U_D(Format(n3, "###0") & "", False, False)
        Call WriteZWL_U_D("=" & Format(gk4, "###0.000") & "kN", True, False)


        'N&G4& = 吊挂的安全设施荷载0.005kN/m#2#；
        Input(nFileNum, gk1)
        Call WriteZWL_U_D("(4)吊挂的安全设施荷载(包括安全网)N&G4&:", True, False)
        Call WriteZWL_U_D("   单位面积安全设施荷载标准值为" & Format(gk1, "###0.000") & "kN/m#2#；", True, False)

        ' Two factors and the product follow; gk1 keeps the unit load, giving for example
        ' 0.005×5.000×20.000=0.500kN.
        Input(nFileNum, gk2)
        Input(nFileNum, gk3)
        Input(nFileNum, gk4)

        '    N&G4& = 0.005×5×20 = 0.5 kN
        WriteSpace(12, False)
        Call WriteZW_U_D("N&G4& = " & Format(gk1, "###0.000") & "×", False, False)
        Call WriteZW_U_D(Format(gk2, "###0.000") & "×", False, False)
        Call WriteZW_U_D(Format(gk3, "###0.000"), False, False)
        Call WriteZWL_U_D("=" & Format(gk4, "###0.000") & "kN", True, False)


        ' The total dead load is read, not summed here, and kept in NGk so it outlives this call.
        Input(nFileNum, gk4)
        ' This line builds the subscripts through WriteDownNote calls on WT instead of the
        ' marked-up strings passed to WriteZWL_U_D.
        WT.InsertString("经计算得到，静荷载标准值 N", False)
        WriteDownNote("G", False)
        WT.InsertString(" = N", False)
        WriteDownNote("G1", False)
        WT.InsertString("+N", False)
        WriteDownNote("G2", False)
        WT.InsertString("+N", False)
        WriteDownNote("G3", False)
        WT.InsertString("+N", False)
        WriteDownNote("G4", False)
        WT.InsertString(" = " & Format(gk4, "###0.000") & "kN。", False)
        WT.InsertLineString("", False)
        NGk = gk4

        WT.InsertString("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", False)
        WT.InsertLineString("", False)

        ' Live load values in order: unit load, nRow count, two dimensions, then the total, which
        ' is stored in NQk.
        Input(nFileNum, gk1)
        Input(nFileNum, nRow)
        Input(nFileNum, gk2)
        Input(nFileNum, gk3)
        Input(nFileNum, gk4)

        WT.InsertString("经计算得到，活荷载标准值 N", False)
        WriteDownNote("Q", False)
        WT.InsertString(" = " & Format(gk1, "###0.000") & "×", False)
        WT.InsertString(Format(nRow, "###0") & "×", False)
        WT.InsertString(Format(gk2, "###0.000") & "×", False)
        WT.InsertString(Format(gk3, "###0.000") & "/2", False)
        WT.InsertString("=" & Format(gk4, "###0.000") & "kN", False)
        WT.InsertLineString("", False)
        NQk = gk4
        '        N&Q&  = 2×5×1/2 = 5(kN)

        Input(nFileNum, n1)


        If n1 = 1 Then '风荷载产生的弯矩作用，此时需要调整风荷载效应组合系数
            WT.InsertString("风荷载标准值应按照以下公式计算", False)
            WT.InsertLineString("", False)
            WriteSpace(4, False)
            ' The formula picture is loaded from the BMP folder under strPath at 100 by 100.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)
            SetDefault(False)

            Input(nFileNum, gk1)
            WT.InsertString("其中  W", False)
            WriteDownNote("0", False)
            WT.InsertString(" —— 基本风压(kN/m", False)
            WriteUpNote("2", False)
            WT.InsertString(")，    W", False)
            WriteDownNote("0", False)
            WT.InsertString(" = " & Format(gk1, "###0.000"), False)
            WT.InsertLineString("", False)

            Input(nFileNum, gk2)
            WT.InsertString("      U", False)
            WriteDownNote("z", False)
            WT.InsertString(" —— 风荷载高度变化系数，U", False)
            WriteDownNote("z", False)
            WT.InsertString(" = " & Format(gk2, "###0.000"), False)
            WT.InsertLineString("", False)

            Input(nFileNum, gk3)
            WT.InsertString("     U", False)
            WriteDownNote("s", False)
            WT.InsertString(" —— 风荷载体型系数：    U", False)
            WriteDownNote("s", False)
            WT.InsertString(" = " & Format(gk3, "###0.000"), False)
            WT.InsertLineString("", False)

            ' The wind standard value is read as gk4, not multiplied here, e.g. 0.300×1.000×0.800
            ' printed with the stored product.
            Input(nFileNum, gk4)
            WT.InsertString("经计算得到：W", False)
            WriteDownNote("k", False)
            WT.InsertString(" = " & Format(gk1, "###0.000") & "×", False)
            WT.InsertString(Format(gk2, "###0.000") & "×", False)
            WT.InsertString(Format(gk3, "###0.000"), False)
            WT.InsertString(" = " & Format(gk4, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            WT.InsertString("。", False)
            WT.InsertLineString("", False)

        End If

        Dim XiShu As Double
        Dim nn1, nn2 As Integer

        '根据风荷载组合系数，分别计算立杆荷载
        If n1 = 1 Then '风荷载产生的弯矩作用，此时需要调整风荷载效应组合系数
            WT.InsertString("考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            WT.InsertLineString("", False)
            ' nMark_GuiFan 0, 2 or 3 give XiShu 1; any other value gives 0.9 and the 0.9×1.4
            ' wording. The text is fixed, but the numeric lines below use gfDeadL_XiShu and
            ' gfLiveL_XiShu.
            If nMark_GuiFan = 0 Then
                Call WriteZWL_U_D("    N = 1.2N&G& + 1.4N&Q&", True, False)
                XiShu = 1
            ElseIf nMark_GuiFan = 2 Then
                Call WriteZWL_U_D("    N = 1.3N&G& + 1.5N&Q&", True, False)
                XiShu = 1
            ElseIf nMark_GuiFan = 3 Then
                Call WriteZWL_U_D("    N = 1.3N&G& + 1.5N&Q&", True, False)
                XiShu = 1
            Else
                Call WriteZWL_U_D("    N = 1.2N&G& + 0.9×1.4N&Q&", True, False)
                XiShu = 0.9
            End If

            ' nn1 chooses the layout: 0 or 1 is the plain bottom force, and 2 or 3 is the
            ' segmented unloading form divided by n4 and multiplied by gk31. nn2 1 or 2 adds the
            ' junction force, but only under nn1 0 or 1.
            Input(nFileNum, nn1)
            Input(nFileNum, nn2)


            ' If nn1 is none of 0 to 3, no values are read here, and gk1, gk2 and gk4 keep what
            ' the wind section left in them.
            If nn1 = 0 Or nn1 = 1 Then
                Input(nFileNum, gk1)
                Input(nFileNum, gk2)
                Input(nFileNum, gk4)
                WT.InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
                WT.InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
                WT.InsertString(Format(gk1, "###0.000") & "+" & Format(XiShu, "###0.0") & "×" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
                WT.InsertString(Format(gk2, "###0.000") & "=", False)
                WT.InsertString(Format(gk4, "###0.000") & "kN", False)
                WT.InsertLineString("", False)

                If nn2 = 1 Or nn2 = 2 Then


                    ' These reads overwrite the bottom force values, so ffW_Xiehe below is worked
                    ' from the junction values when this branch runs.
                    Input(nFileNum, gk1)
                    Input(nFileNum, gk2)
                    Input(nFileNum, gk4)
                    WT.InsertLineString("单双立杆交接位置的最大轴向压力：", False)
                    WT.InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
                    WT.InsertString(Format(gk1, "###0.000") & "+" & Format(XiShu, "###0.0") & "×" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
                    WT.InsertString(Format(gk2, "###0.000") & "=", False)
                    WT.InsertString(Format(gk4, "###0.000") & "kN", False)
                    WT.InsertLineString("", False)

                End If
            ElseIf nn1 = 2 Or nn1 = 3 Then

                Input(nFileNum, gk1)
                Input(nFileNum, gk2)
                Input(nFileNum, n4)
                Input(nFileNum, gk31)
                Input(nFileNum, gk4)


                WT.InsertLineString("考虑到分段卸荷作用，经过计算得到，底部立杆的最大轴向压力：", False)
                WT.InsertString("    N=(" & Format(gfDeadL_XiShu, "###0.00") & "×", False)

                WT.InsertString(Format(gk1, "###0.000") & "+" & Format(XiShu, "###0.0") & "×" & Format(gfLiveL_XiShu, "###0.00") & "×", False)

                WT.InsertString(Format(gk2, "###0.000") & ")/", False)
                WT.InsertString(Format(n4, "###0") & "×", False)
                WT.InsertString(Format(gk31, "###0.00") & "=", False)
                WT.InsertString(Format(gk4, "###0.000") & "kN", False)

                WT.InsertLineString("", False)

            End If

            ' This is the unrounded design force minus the read result. For example, 1.2×5 +
            ' 0.9×1.4×2 = 8.52, so gk4 = 8.52 gives 0. Under nn1 2 or 3, gk4 holds the value after
            ' division, so the difference is not zero.
            ffW_Xiehe = gfDeadL_XiShu * gk1 + XiShu * gfLiveL_XiShu * gk2 - gk4

        End If

        ' The no-wind section always runs, whatever n1 was, and reads its own nn1 and nn2 pair
        ' from the file.
        WT.InsertLineString("不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
        Call WriteZWL_U_D("    N = " & Format(gfDeadL_XiShu, "###0.00") & "N&G& + " & Format(gfLiveL_XiShu, "###0.00") & "N&Q&", True, False)
        Input(nFileNum, nn1)
        Input(nFileNum, nn2)
        If nn1 = 0 Or nn1 = 1 Then
            Input(nFileNum, gk1)
            Input(nFileNum, gk2)
            Input(nFileNum, gk4)

            WT.InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
            WT.InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            WT.InsertString(Format(gk1, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
            WT.InsertString(Format(gk2, "###0.000") & "=", False)
            WT.InsertString(Format(gk4, "###0.000") & "kN", False)
            WT.InsertLineString("", False)

            If nn2 = 1 Or nn2 = 2 Then


                Input(nFileNum, gk1)
                Input(nFileNum, gk2)
                Input(nFileNum, gk4)

                WT.InsertLineString("单双立杆交接位置的最大轴向压力：", False)
                WT.InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
                WT.InsertString(Format(gk1, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
                WT.InsertString(Format(gk2, "###0.000") & "=", False)
                WT.InsertString(Format(gk4, "###0.000") & "kN", False)
                WT.InsertLineString("", False)

            End If
        ElseIf nn1 = 2 Or nn1 = 3 Then

            Input(nFileNum, gk1)
            Input(nFileNum, gk2)
            Input(nFileNum, n4)
            Input(nFileNum, gk31)
            Input(nFileNum, gk4)


            WT.InsertLineString("考虑到分段卸荷作用，经过计算得到，底部立杆的最大轴向压力：", False)
            WT.InsertString("    N=(" & Format(gfDeadL_XiShu, "###0.00") & "×", False)

            WT.InsertString(Format(gk1, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×", False)

            WT.InsertString(Format(gk2, "###0.000") & ")/", False)
            WT.InsertString(Format(n4, "###0") & "×", False)
            WT.InsertString(Format(gk31, "###0.00") & "=", False)
            WT.InsertString(Format(gk4, "###0.000") & "kN", False)

            WT.InsertLineString("", False)

        End If

        ' This mirrors ffW_Xiehe without XiShu, using whichever gk1, gk2 and gk4 the branch above
        ' left in place.
        ff_Xiehe = gfDeadL_XiShu * gk1 + gfLiveL_XiShu * gk2 - gk4

        Dim gk5 As Single
        ' n1 is read afresh as the flag for the wind bending moment section; it does not depend on
        ' the earlier wind flag.
        Input(nFileNum, n1)

        If n1 = 1 Then



            ' For nMark_GuiFan 0, 2 or 3, the result gk4 comes first in the file, then Wk, la, an
            ' unprinted value, Hc and ξ. Hc is printed twice to show its square, e.g.
            ' 1.40×0.6×0.05×ξ×Wk×la×Hc×Hc.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                Call WriteZWL_U_D("风荷载设计值产生的立杆段弯矩 M&W& 计算公式", True, False)
                Call WriteZWL_U_D("    M&w& = " & Format(gfLiveL_XiShu, "###0.00") & "×0.6M&wk&", True, False)
                Call WriteZWL_U_D("    M&wk& = 0.05ξW&k&l&a&H&c&#2#", True, False)
                Call WriteZWL_U_D("所以  M&w& = " & Format(gfLiveL_XiShu, "###0.00") & "×0.6×0.05ξW&k&l&a&H&c&#2#", True, False)
                Call WriteZWL_U_D("其中  W&k& ——  风荷载标准值(kN/m#2#)；", True, False)
                Call WriteZWL_U_D("      l&a& —— 立杆的纵距 (m)；", True, False)
                Call WriteZWL_U_D("      ξ —— 弯矩折减系数；", True, False)
                Call WriteZWL_U_D("      Hc —— 连墙件间竖向垂直距离 (m)。", True, False)
                Input(nFileNum, gk4)

                Input(nFileNum, gk1)
                Input(nFileNum, gk2)
                Input(nFileNum, gk3)
                Input(nFileNum, gk31)
                Input(nFileNum, gk5)

                Call WriteZWL_U_D("经过计算得到风荷载产生的弯矩：", True, False)
                Call WriteZW_U_D("    M&w&", False, False)
                Call WriteZW_U_D("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×0.05×" & Format(gk5, "###0.00") & "×" & Format(gk1, "###0.000") & "×", False, False)
                Call WriteZW_U_D(Format(gk2, "###0.000") & "×", False, False)
                Call WriteZW_U_D(Format(gk31, "###0.000") & "×", False, False)
                Call WriteZW_U_D(Format(gk31, "###0.000") & "=", False, False)
                Call WriteZWL_U_D(Format(gk4, "###0.000") & "kN.m", True, False)


            Else

                Call WriteZWL_U_D("风荷载设计值产生的立杆段弯矩 M&w& 计算公式", True, False)
                Call WriteZWL_U_D("    M&w& = 0.9×" & Format(gfLiveL_XiShu, "###0.00") & "W&k&l&a&h#2#/10", True, False)
                Call WriteZWL_U_D("其中  W&k& ——  风荷载标准值(kN/m#2#)；", True, False)
                Call WriteZWL_U_D("      l&a& —— 立杆的纵距 (m)；", True, False)
                Call WriteZWL_U_D("      h —— 立杆的步距 (m)。", True, False)
                '1.0.9*1.4*1.8*1.8/10=0.41 
                '2.0.9*1.4*0.25*1.8*1.8/10=0.1021
                Input(nFileNum, gk4)

                ' Five values follow: Wk, la and step h, then two reads into gk31. Only the later
                ' one survives and neither is printed; gk3 is printed twice as h squared.
                Input(nFileNum, gk1)
                Input(nFileNum, gk2)
                Input(nFileNum, gk3)
                Input(nFileNum, gk31)
                Input(nFileNum, gk31)
                Call WriteZWL_U_D("经过计算得到风荷载产生的弯矩：", True, False)
                Call WriteZW_U_D("    M&w&", False, False)
                Call WriteZW_U_D("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(gk1, "###0.000") & "×", False, False)

                Call WriteZW_U_D(Format(gk2, "###0.000") & "×" & Format(gk3, "###0.000") & "×", False, False)

                Call WriteZW_U_D(Format(gk3, "###0.000") & "/10=", False, False)

                Call WriteZWL_U_D(Format(gk4, "###0.000") & "kN.m", True, False)

            End If


        End If

        ' Only the local reference is cleared; the control on the form keeps its content.
        WT = Nothing

    End Sub


End Class
