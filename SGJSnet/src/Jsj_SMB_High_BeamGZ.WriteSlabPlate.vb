' Writes formwork calculation report text into frmTestMyControl.MyRechTxt1 by reading precomputed
' numbers from an open sequential file and formatting them into Chinese formula lines; the printed
' results come from the file and are not recomputed here. Each routine reads its values with Input
' in a fixed order, so the order of Input calls must match the order the file was written in, and
' each routine must leave the file positioned for whatever reads next. WriteBeamPlate and
' WriteSlabPlate choose a beam model from a leading code, write the load text (WriteBeamPlate may
' hand this to Write_MB_ProduceA), then pass the file to ComMB_Fun.WriteBookFunction for the check
' sections. Failed checks in WriteSlabGang0 clear the shared gblnOpt flag.
Imports System.Math

Partial Public Class Jsj_SMB_High_BeamGZ
    Inherits ClsBK


    ''' <summary>
    ''' Reports the longitudinal steel tube check in three parts: loads, bending stress and
    ''' deflection. The leading string is read before the section data, and WritePlateSect,
    ''' WriteLianLoad and WriteLianMQ each read their own values from the same file before this
    ''' routine resumes reading.
    ''' </summary>
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strKind As String = ""
        Dim n_nMQ0 As Single, n_nMW0 As Single, i_iMax_MW As Integer, G As Single, n_nMVMax As Single, KWL1 As Single, n_nWmax As Single, KWLYZ As Integer
        Dim nMatNum As Single
        Input(nFileNum, strKind)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为")
            .InsertLineString("")
            ComMB_Fun.WritePlateSect(nFileNum)

            WriteT3("1.荷载的计算")
            .InsertLineString("")
            SetDefault()
            WriteLianLoad(nFileNum, strPath)
        End With
        With frmTestMyControl.MyRechTxt1
            WriteT3("2.抗弯强度计算")
            .InsertLineString("")
            SetDefault()
            WriteLianMQ(nFileNum, strPath)
            ' The moment, the section modulus and the stress are read in that order. The stress is
            ' printed as read and is not derived from the other two values.
            Input(nFileNum, n_nMQ0)
            Input(nFileNum, n_nMW0)
            Input(nFileNum, n_nMVMax)

            ' When bln is set, gfImp_XiShu is shown in front of M/W. This changes only the printed
            ' formula, because the stress value comes from the file in both cases.
            If bln = False Then
                .InsertString("抗弯计算强度 f = M/W = ")
            Else
                WriteZW_U_D("抗弯计算强度 f = γ&0&M/W = " & Format(gfImp_XiShu, "###0.00") & "×", False)
            End If
            ' The moment is printed with three decimals, then "×10", then the digit from
            ' WriteUpNote. For example, 0.45 prints as "0.450×10" followed by "6".
            .InsertString(Format(n_nMQ0, "###0.000") & "×10")
            WriteUpNote("6")
            .InsertString("/" & Format(n_nMW0, "###0.0"))
            .InsertString("=" & Format(n_nMVMax, "###0.00") & "N/mm")
            WriteUpNote("2")
            .InsertLineString("")

            ' Only a flag of exactly 1 counts as passing against fSteelT_Strength. Any other value
            ' prints the failure advice and clears gblnOpt, and nothing in this file sets it back.
            Input(nFileNum, i_iMax_MW)
            If i_iMax_MW = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, , False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, , True)
                gblnOpt = False
            End If
            .InsertLineString("")
            SetDefault()
            .InsertLineString("")
            WriteT3("3.挠度计算")
            .InsertLineString("")
            SetDefault()
            ' n_nMQ0 and n_nMW0 are reused here with new meanings. The values are read in the
            ' order they appear in the printed formula: the terms multiplied by 0.677 and 0.990,
            ' the value followed by WriteUpNote("4"), the two stiffness factors, then the
            ' deflection result.
            Input(nFileNum, n_nMQ0)
            Input(nFileNum, KWL1)
            Input(nFileNum, n_nMW0)
            Input(nFileNum, nMatNum)
            Input(nFileNum, G)
            Input(nFileNum, n_nWmax)
            .InsertLineString("")
            .InsertString("三跨连续梁均布荷载作用下的最大挠度")
            .InsertLineString("")
            .InsertString("V=(0.677×")
            .InsertString(Format(n_nMQ0, "###0.000") & "+0.990×")
            .InsertString(Format(KWL1, "###0.000") & ")×")
            .InsertString(Format(n_nMW0, "###0.0"))
            WriteUpNote("4")
            .InsertString("/(100×" & Format(nMatNum, "###0.00") & "×10")
            WriteUpNote("5")
            .InsertString("×" & Format(G, "###0.0") & ")")
            .InsertString("=" & Format(n_nWmax, "###0.000") & "mm")
            .InsertLineString("")
            ' n_nMW0 is read again and printed as the numerator of the /150 limit, then the pass
            ' flag is read. As with bending, only a flag of 1 passes; any other value clears
            ' gblnOpt.
            Input(nFileNum, n_nMW0)
            Input(nFileNum, KWLYZ)
            If KWLYZ = 1 Then
                WriteW("纵向钢管的最大挠度小于" & Format(n_nMW0, "###0.0") & "/150与10mm,满足要求!", True, , False)
            Else
                WriteW("纵向钢管的最大挠度大于" & Format(n_nMW0, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, , True)
                gblnOpt = False
            End If
            SetDefault()
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Writes the slab face-plate load section. The first value selects the beam model: 0 gives
    ''' three-span continuous text and book function 7, and any other value gives simply supported
    ''' text and function 18. nMark_nTypeYG = 2 uses a nine-value load layout; every other value
    ''' uses a block of five values followed by a block of four.
    ''' </summary>
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim n_nLB As Single, n_nLbq As Single, n_nMbq As Single
        Dim QQ As Single, Qb As Single, Ab As Single, n_iQQ As Single, n_fA As Single
        Dim n_fLhq As Single, n_fAbh As Single
        Dim n_nQDLQ As Single, nFrom As Long

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            Input(nFileNum, nFrom)
            If nFrom = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。")
            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。")
            End If
            .InsertLineString("")
            If nMark_nTypeYG = 2 Then
                ' Nine values are read in fixed order. The third is consumed without being
                ' printed, which keeps the later reads aligned with the file.
                Input(nFileNum, n_nLB)
                Input(nFileNum, n_nLbq)
                Input(nFileNum, n_nMbq)
                Input(nFileNum, n_fLhq)
                Input(nFileNum, QQ)
                Input(nFileNum, n_nQDLQ)
                Input(nFileNum, n_iQQ)
                Input(nFileNum, n_fA)
                Input(nFileNum, n_fAbh)

                ' Prints q1 as n_fLhq × n_nLB, followed by the file's QQ. For example,
                ' 24.000×0.300 is shown with the stored result 7.200.
                .InsertString("静荷载标准值 q1 = " & Format(n_fLhq, "###0.000"))
                .InsertString("×" & Format(n_nLB, "###0.000"))
                .InsertString("=" & Format(QQ, "###0.000") & "kN/m")
                .InsertLineString("")
                .InsertString("活荷载标准值 q2 = (" & Format(n_nLbq, "###0.000") & "+" & Format(n_iQQ, "###0.000"))
                .InsertString("+" & Format(n_fA, "###0.000"))
                .InsertString(")×" & Format(n_nQDLQ, "###0.000"))
                .InsertString("=" & Format(n_fAbh, "###0.000") & "kN/m")
                .InsertLineString("")
            Else
                Input(nFileNum, n_nLB)
                Input(nFileNum, n_nLbq)
                Input(nFileNum, n_nMbq)
                Input(nFileNum, Ab)
                Input(nFileNum, Qb)

                ' Code 3 prints a literal 0.9 and code 5 prints n_fXishu. Both open a parenthesis
                ' that the matching branch further down closes, so the two If blocks must test the
                ' same set of codes.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(n_nLbq, "###0.000"))
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString("考虑结构重要系数，静荷载标准值 q1 =" & Format(n_fXishu, "###0.00") & "×(" & Format(n_nLbq, "###0.000"))
                Else
                    .InsertString("静荷载标准值 q1 = " & Format(n_nLbq, "###0.000"))
                End If
                .InsertString("×" & Format(n_nMbq, "###0.000"))
                .InsertString("×" & Format(n_nLB, "###0.000"))
                .InsertString("+" & Format(Ab, "###0.000"))
                .InsertString("×" & Format(n_nLB, "###0.000"))
                If nMark_GuiFan = 3 Or nMark_GuiFan = 5 Then
                    .InsertString(")=" & Format(Qb, "###0.000") & "kN/m")
                Else
                    .InsertString("=" & Format(Qb, "###0.000") & "kN/m")
                End If
                .InsertLineString("")
                ' The second block is for the live load, and the same names are reused with new
                ' values. Every branch of the following If leaves one parenthesis open, which ")×"
                ' then closes. For example, (2.500+2.000)×0.300 is shown with the stored 1.350.
                Input(nFileNum, n_nLB)
                Input(nFileNum, n_nLbq)
                Input(nFileNum, n_nMbq)
                Input(nFileNum, Qb)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(n_nLbq, "###0.000"))
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString("考虑结构重要系数，活荷载标准值 q2 =" & Format(n_fXishu, "###0.00") & "×(" & Format(n_nLbq, "###0.000"))
                Else
                    .InsertString("活荷载标准值 q2 = (" & Format(n_nLbq, "###0.000"))
                End If

                .InsertString("+" & Format(n_nMbq, "###0.000"))
                .InsertString(")×" & Format(n_nLB, "###0.000"))
                .InsertString("=" & Format(Qb, "###0.000") & "kN/m")
                .InsertLineString("")
            End If

            ' The function number follows the model chosen at the top: 7 for continuous and 18 for
            ' simply supported.
            If nFrom = 0 Then
                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            Else
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If
            ' Code 3 adds one more section, 24 or 25 by the same model choice. It passes 1.0 and
            ' False in place of gfImp_XiShu and bln.
            If nMark_GuiFan = 3 Then
                If nFrom = 0 Then
                    ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1.0F, False)
                Else
                    ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1.0F, False)
                End If
            End If
        End With

    End Sub
    ''' <summary>
    ''' Writes the beam face-plate section from a type code read first. Codes up to 3, plus 6 and 8,
    ''' use the multi-span layout with Write_MB_ProduceA and function 5. Code 5 uses simply
    ''' supported text with function 18. Every other code, such as 4 or 7, uses three-span text with
    ''' function 7.
    ''' </summary>
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim n_Lb As Single, n_nLbq As Single, n_nMbq As Single, n_nLhq As Single, Qb As Single
        Dim nType As Long

        Input(nFileNum, nType)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            If nType <= 3 Or nType = 6 Or nType = 8 Then '双向板 单项板
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。")
                .InsertLineString("")
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            Else
                If nType = 5 Then
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。")
                Else
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。")
                End If
                .InsertLineString("")
                ' Uses the same five-then-four value layout as the non-2 slab case, with n_nLhq as
                ' the multiplier in the second product of q1.
                Input(nFileNum, n_Lb)
                Input(nFileNum, n_nLbq)
                Input(nFileNum, n_nMbq)
                Input(nFileNum, n_nLhq)
                Input(nFileNum, Qb)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(n_nLbq, "###0.000"))
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString("考虑结构重要系数，静荷载标准值 q1 =" & Format(n_fXishu, "###0.00") & "×(" & Format(n_nLbq, "###0.000"))
                Else
                    .InsertString("静荷载标准值 q1 = " & Format(n_nLbq, "###0.000"))
                End If
                .InsertString("×" & Format(n_nMbq, "###0.000"))
                .InsertString("×" & Format(n_Lb, "###0.000"))
                .InsertString("+" & Format(n_nLhq, "###0.000"))
                .InsertString("×" & Format(n_Lb, "###0.000"))
                ' Codes 3 and 5 close the parenthesis opened by the factor prefix. Other codes
                ' open none, so they print a plain "=".
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" & Format(Qb, "###0.000") & "kN/m")
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString(")=" & Format(Qb, "###0.000") & "kN/m")
                Else
                    .InsertString("=" & Format(Qb, "###0.000") & "kN/m")
                End If
                .InsertLineString("")
                Input(nFileNum, n_Lb)
                Input(nFileNum, n_nLbq)
                Input(nFileNum, n_nMbq)
                Input(nFileNum, Qb)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(n_nLbq, "###0.000"))
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString("考虑结构重要系数，活荷载标准值 q2 =" & Format(n_fXishu, "###0.00") & "×(" & Format(n_nLbq, "###0.000"))
                Else
                    .InsertString("活荷载标准值 q2 = (" & Format(n_nLbq, "###0.000"))
                End If
                .InsertString("+" & Format(n_nMbq, "###0.000"))
                .InsertString(")×" & Format(n_Lb, "###0.000"))
                .InsertString("=" & Format(Qb, "###0.000") & "kN/m")
                .InsertLineString("")
                If nType = 5 Then '单向板
                    ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                Else
                    ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                End If
            End If
        End With

    End Sub
    ''' <summary>
    ''' Writes the four load items for the multi-span beam case, reading each group of values just
    ''' before printing it. Code 3 changes the wording to vibration load only and drops the first
    ''' term of item (3).
    ''' </summary>
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim n_Lb As Single, n_nLbq As Single, n_nMbq As Single, n_nLhq As Single, Qb As Single
        With frmTestMyControl.MyRechTxt1
            If nMark_GuiFan <> 3 Then
                .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。")
            Else
                .InsertString("作用荷载包括梁与模板自重荷载，振捣混凝土荷载等。")
            End If

            .InsertLineString("")
            WriteT3("1.荷载的计算：")
            .InsertLineString("")
            Input(nFileNum, n_Lb)
            Input(nFileNum, n_nLbq)
            Input(nFileNum, n_nMbq)
            Input(nFileNum, Qb)
            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("1")
            .InsertString(" = " & Format(n_Lb, "###0.000") & "×")
            .InsertString(Format(n_nLbq, "###0.000") & "×")
            .InsertString(Format(n_nMbq, "###0.000"))
            .InsertString("=" & Format(Qb, "###0.000") & "kN/m")
            .InsertLineString("")
            .InsertLineString("")
            Input(nFileNum, n_Lb)
            Input(nFileNum, n_nLbq)
            Input(nFileNum, n_nMbq)
            Input(nFileNum, n_nLhq)
            Input(nFileNum, Qb)
            .InsertString("(2)模板的自重线荷载(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("2")
            .InsertString(" = " & Format(n_Lb, "###0.000") & "×")
            ' Printed as n_Lb × n_nLbq × (2×n_nMbq + n_nLhq)/n_nLhq, followed by the stored
            ' result. For example, 0.500×0.300×(2×0.800+0.600)/0.600 is shown next to the file's
            ' Qb.
            .InsertString(Format(n_nLbq, "###0.000") & "×(2×")
            .InsertString(Format(n_nMbq, "###0.000") & "+")
            .InsertString(Format(n_nLhq, "###0.000") & ")/")
            .InsertString(Format(n_nLhq, "###0.000"))
            .InsertString("=" & Format(Qb, "###0.000") & "kN/m")
            .InsertLineString("")
            .InsertLineString("")
            If nMark_GuiFan <> 3 Then
                .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：")
            Else
                .InsertString("(3)活荷载为振捣混凝土时产生的荷载(kN/m)：")
            End If

            .InsertLineString("")
            .InsertLineString("")
            Input(nFileNum, n_Lb)
            Input(nFileNum, n_nLbq)
            Input(nFileNum, n_nMbq)
            Input(nFileNum, n_nLhq)
            Input(nFileNum, Qb)
            .InsertString("经计算得到，活荷载标准值 q")
            WriteDownNote("3")
            ' Outside code 3, the live load shows the sum (n_Lb + n_nLbq). Under code 3 only
            ' n_nLbq is printed, but n_Lb is still read, so the value positions stay the same.
            If nMark_GuiFan <> 3 Then
                .InsertString(" = (" & Format(n_Lb, "###0.000") & "+" & Format(n_nLbq + 0, "###0.000") & ")×")
            Else
                .InsertString(" = " & Format(n_nLbq + 0, "###0.000") & "×")
            End If
            .InsertString(Format(n_nMbq, "###0.000") & "×")
            .InsertString(Format(n_nLhq, "###0.000") & "/")
            .InsertString(Format(n_nMbq, "###0.000"))
            .InsertString("=" & Format(Qb, "###0.000") & "kN/m")
            .InsertLineString("")
            .InsertLineString("")
            ' Only three values are read for the design load. Qb is not re-read, so the live term
            ' uses the Qb from item (3), while the dead term sums the first two values read here.
            ' n_nMbq is the design result that WriteZWL_U_D prints.
            Input(nFileNum, n_Lb)
            Input(nFileNum, n_nLbq)
            Input(nFileNum, n_nMbq)
            If nMark_GuiFan = 3 Then
                WriteZW_U_D("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False)
                WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") & "×(" & Format(n_Lb, "###0.000") & "+" & Format(n_nLbq, "###0.00") & ")+", False)
                WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") & "×" & Format(Qb, "###0.000") & ")=", False)
            ElseIf nMark_GuiFan = 5 Then '考虑结构重要性系数  
                WriteZW_U_D("考虑结构重要系数，均布荷载 q =" & Format(n_fXishu, "###0.00") & "×(", False)
                WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") & "×(" & Format(n_Lb, "###0.000") & "+" & Format(n_nLbq, "###0.00") & ")+", False)
                WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") & "×" & Format(Qb, "###0.000") & ")=", False)
            Else
                WriteZW_U_D("均布荷载设计值 q = ", False)
                WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") & "×(" & Format(n_Lb, "###0.000") & "+" & Format(n_nLbq, "###0.00") & ")+", False)
                WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") & "×" & Format(Qb, "###0.000") & "=", False)
            End If
            WriteZWL_U_D(Format(n_nMbq, "###0.000") & "kN/m", True, False)
            ' Two more values are read without being printed, which moves the file past them
            ' before WriteBeamPlate calls WriteBookFunction(5).
            Input(nFileNum, n_Lb)
            Input(nFileNum, n_nLbq)
            .InsertLineString("")
        End With
    End Sub
End Class
