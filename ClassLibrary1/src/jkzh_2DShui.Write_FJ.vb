' Writes three calculation sections of a retaining-wall report: wall-section and base stress
' checks, a heave stability check, and a wall-top displacement result. Each routine takes
' pre-computed Single values from an already open file with sequential Input calls. It prints them
' as text lines mixed with formula bitmaps and sub- or superscript notes. Besides formatting, the
' code only adds t+h for display and makes one pass/fail comparison. Every Input advances the
' shared file position, so the file's value order must match the order of the Input calls below
' exactly.
Imports System.IO.Directory

Imports System.Math

Partial Public Class jkzh_2DShui
    Inherits ReportWriterBase

    ''' <summary>
    ''' Consumes 22 values in three groups: 7 for the wall-section stress check, 7 for the base
    ''' bearing check and 8 for the shear check. The formula bitmaps are located by appending
    ''' "bmp\..." directly to strPath, so strPath must already end with a path separator.
    ''' </summary>
    Private Sub Write_Force_FJ(ByRef nFileNum As Integer, ByRef strPath As String)
        WriteZWL("", True)

        Dim sgm_max As Single
        Dim sgm_min As Single
        Dim e As Single
        Dim Ncu As Single
        Dim Ntcu As Single
        Dim B As Single
        Dim Ni As Single

        ' Read order fixes the positions: v1 sgm_max, v2 sgm_min, v3 Ncu, v4 Ntcu, v5 e, v6 Ni, v7
        ' B. The printed equations below refer to these positions, not to the variable names.
        Input(nFileNum, sgm_max)
        Input(nFileNum, sgm_min)
        Input(nFileNum, Ncu)
        Input(nFileNum, Ntcu)
        Input(nFileNum, e)
        Input(nFileNum, Ni)
        Input(nFileNum, B)

        WriteSpace(8)
        WriteZW("偏心受压截面正应力计算", False)
        WriteZWL("", True)

        WriteSpace(8 * 2)
        ' SetDefault follows every bitmap insertion, which restores the default text settings
        ' before more text is written.
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_26.bmp", 100, 100, True, False)
        SetDefault()
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("要求满足：", False)
        WriteZWL("", True)

        WriteSpace(8 * 2)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_22.bmp", 100, 100, True, False)
        SetDefault()
        WriteZWL("", True)
        WriteSpace(8 * 2)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_23.bmp", 100, 100, True, False)
        SetDefault()

        WriteSpace(8)
        WriteZW("其中 ", False)
        ' The legend symbols for σmax, σmin and the tensile strength are drawn as glyph 6 from
        ' InsertLaDing plus a subscript note. The other symbols are plain text.
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("max")
        WriteZW("—— 基底边缘的最大压力(kPa)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("min")
        WriteZW("—— 基底边缘的最小压力(kPa)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 e —— 荷载在墙基底面上的偏心距(m)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 f", False)
        WriteDownNote("cs")
        WriteZW("—— 墙体无侧限抗压强度(kPa)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("cs")
        WriteZW("—— 墙体抗拉强度(kPa)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 N —— 墙体自重与锚杆力竖向合力(kN/m)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 B —— 墙体宽度(m)。", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("1.基坑底部位墙身应力验算：", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("边缘最大应力", False)
        WriteZWL("", True)
        WriteSpace(8)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("max")
        WriteZW("=(", False)

        ' Printed by position as (v1×v2+v7)/v4+6×v3/v4/v4 = v5. The "###0.00" format always shows
        ' two decimals, so 3.14159 prints as 3.14 and 0.5 as 0.50.
        WriteZW(Format(sgm_max, "###0.00") & "×", False)
        WriteZW(Format(sgm_min, "###0.00") & "+", False)
        WriteZW(Format(B, "###0.00") & ")/", False)
        WriteZW(Format(Ntcu, "###0.00") & "+6×", False)
        WriteZW(Format(Ncu, "###0.00") & "/", False)
        WriteZW(Format(Ntcu, "###0.00") & "/", False)
        WriteZW(Format(Ntcu, "###0.00") & "=", False)
        WriteZW(Format(e, "###0.00") & "kPa", False)

        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("边缘最小应力", False)
        WriteZWL("", True)
        WriteSpace(8)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("min")
        WriteZW("=(", False)

        ' The minimum-stress line uses the same terms as the maximum line but with -6×, and it
        ' shows v6 as its result instead of v5.
        WriteZW(Format(sgm_max, "###0.00") & "×", False)
        WriteZW(Format(sgm_min, "###0.00") & "+", False)
        WriteZW(Format(B, "###0.00") & ")/", False)
        WriteZW(Format(Ntcu, "###0.00") & "-6×", False)
        WriteZW(Format(Ncu, "###0.00") & "/", False)
        WriteZW(Format(Ntcu, "###0.00") & "/", False)
        WriteZW(Format(Ntcu, "###0.00") & "=", False)
        WriteZW(Format(Ni, "###0.00") & "kPa", False)
        WriteZWL("", True)

        ' Overwrites all seven variables with the next seven values in the file, so the base
        ' bearing check reuses the same print layout with new numbers.
        Input(nFileNum, sgm_max)
        Input(nFileNum, sgm_min)
        Input(nFileNum, Ncu)
        Input(nFileNum, Ntcu)
        Input(nFileNum, e)
        Input(nFileNum, Ni)
        Input(nFileNum, B)

        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("2.挡墙基底地基承载力验算：", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("边缘最大应力", False)
        WriteZWL("", True)
        WriteSpace(8)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("max")
        WriteZW("=(", False)

        WriteZW(Format(sgm_max, "###0.00") & "×", False)
        WriteZW(Format(sgm_min, "###0.00") & "+", False)
        WriteZW(Format(B, "###0.00") & ")/", False)
        WriteZW(Format(Ntcu, "###0.00") & "+6×", False)
        WriteZW(Format(Ncu, "###0.00") & "/", False)
        WriteZW(Format(Ntcu, "###0.00") & "/", False)
        WriteZW(Format(Ntcu, "###0.00") & "=", False)
        WriteZW(Format(e, "###0.00") & "kPa", False)

        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("边缘最小应力", False)
        WriteZWL("", True)
        WriteSpace(8)
        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteDownNote("min")
        WriteZW("=(", False)
        ' This second block prints the same position-based layout as the first block, with -6× and
        ' v6 as the result.
        WriteZW(Format(sgm_max, "###0.00") & "×", False)
        WriteZW(Format(sgm_min, "###0.00") & "+", False)
        WriteZW(Format(B, "###0.00") & ")/", False)
        WriteZW(Format(Ntcu, "###0.00") & "-6×", False)
        WriteZW(Format(Ncu, "###0.00") & "/", False)
        WriteZW(Format(Ntcu, "###0.00") & "/", False)
        WriteZW(Format(Ntcu, "###0.00") & "=", False)
        WriteZW(Format(Ni, "###0.00") & "kPa", False)

        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("3.基坑底部截面剪应力计算", False)
        WriteZWL("", True)


        WriteSpace(8 * 2)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_27.bmp", 100, 100, True, False)
        SetDefault()

        WriteSpace(8)
        WriteZW("其中 T —— 基底边缘的剪应力(kPa)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 N —— 基底截面以上的竖向荷载(kN/m)；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 u —— 水泥墙体结构材料抗剪系数，取0.4~0.5；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 T", False)
        WriteDownNote("cs")
        WriteZW(" —— 水泥墙体抗剪强度。", False)
        WriteZWL("", True)
        ' The shear group reads the usual seven values plus an eighth value, Tcs. A file that
        ' holds only seven values here would make the Input for Tcs fail or take data meant for
        ' the next section.
        Input(nFileNum, sgm_max)
        Input(nFileNum, sgm_min)
        Input(nFileNum, Ncu)
        Input(nFileNum, Ntcu)
        Input(nFileNum, e)
        Input(nFileNum, Ni)
        Input(nFileNum, B)
        Dim Tcs As Single
        Input(nFileNum, Tcs)

        WriteSpace(8)
        WriteZW("经过计算得到基坑底部水土压力 P=", False)
        ' The earth and water pressure P is shown as v1. The horizontal shear Q is printed as
        ' v1-v2=v3.
        WriteZW(Format(sgm_max, "###0.00") & "kN/m", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("经过计算得到基坑底部截面水平剪力 Q=", False)
        WriteZW(Format(sgm_max, "###0.00") & "-", False)
        WriteZW(Format(sgm_min, "###0.00") & "=", False)
        WriteZW(Format(Ncu, "###0.00") & "kN/m", False)
        WriteZWL("", True)
        WriteSpace(8)
        ' Printed as T=(v3-(v4×v5+v6)×0.4)/v7=v8, with the shear coefficient written as the fixed
        ' text 0.4. The result is the read-in v8 and is not calculated here.
        WriteZW("经过计算得到基坑底部截面剪应力 T=(", False)
        WriteZW(Format(Ncu, "###0.00") & "-(", False)
        WriteZW(Format(Ntcu, "###0.00") & "×", False)
        WriteZW(Format(e, "###0.00") & "+", False)
        WriteZW(Format(Ni, "###0.00") & ")×0.4)/", False)
        WriteZW(Format(B, "###0.00") & "=", False)
        WriteZW(Format(Tcs, "###0.00") & "kPa", False)

        WriteZWL("", True)

    End Sub

    ''' <summary>
    ''' Consumes 11 values in this order: fai, Xa2, Nc, Yc1, t, h, Ck, q_0, Ks, Yc2, Xa1. The
    ''' coefficients and the heave factor Ks are all read as finished values and only echoed. The
    ''' one decision made here is the red pass/fail line.
    ''' </summary>
    Private Sub Write_Stability_FJ(ByRef nFileNum As Integer, ByRef strPath As String)
        WriteZWL("", True)

        Dim Yc1 As Single
        Dim Yc2 As Single
        Dim Xa1 As Single
        Dim Xa2 As Single
        Dim Nc As Single
        Dim Ck As Single
        Dim fai As Single
        Dim h As Single
        Dim t As Single
        Dim q_0 As Single
        Dim Ks As Single

        Input(nFileNum, fai)

        Input(nFileNum, Xa2)
        Input(nFileNum, Nc)
        Input(nFileNum, Yc1)
        Input(nFileNum, t)
        Input(nFileNum, h)
        Input(nFileNum, Ck)
        Input(nFileNum, q_0)
        Input(nFileNum, Ks)
        Input(nFileNum, Yc2)
        Input(nFileNum, Xa1)

        WriteSpace(8)
        WriteZW("坑底土的抗隆起稳定性计算公式：", False)
        WriteZWL("", True)
        WriteSpace(8 * 2)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_11.bmp", 100, 100, True, False)
        SetDefault()

        WriteSpace(8)
        WriteZW("其中 N", False)
        WriteDownNote("q")
        WriteZW(" —— 地基土的承载力系数；", False)
        WriteZWL("", True)
        WriteSpace(16)
        WriteZW("按照Prandtl公式 N", False)
        WriteDownNote("q")
        ' The Prandtl expression is shown symbolically with fai in place of the friction angle.
        ' Xa2 is printed as its value and is not derived from fai.
        WriteZW("=tg", False)
        WriteUpNote("2")
        WriteZW("(45", False)
        WriteUpNote("o")
        WriteZW("+" & Format(fai, "###0.00") & "/2)e", False)
        WriteUpNote("πtg" & Format(fai, "###0.00"))
        WriteZW("=" & Format(Xa2, "###0.00"), False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 N", False)
        WriteDownNote("c")
        WriteZW(" —— 地基土的承载力系数；", False)
        WriteZWL("", True)
        WriteSpace(16)
        WriteZW("N", False)
        WriteDownNote("c")
        ' Nc is shown as (Xa2-1)/tg(fai) and then as the read-in Nc, so the shown equation holds
        ' only if the file values agree with each other.
        WriteZW("=(" & Format(Xa2, "###0.00") & "-1)/", False)
        WriteZW("tg" & Format(fai, "###0.00"), False)
        WriteZW("=" & Format(Nc, "###0.00"), False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　", False)
        ' Glyph 3 from InsertLaDing, followed by a subscript, forms the unit-weight symbols and
        ' the two γ factors below.
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("1")
        WriteZW(" —— 坑外地表至围护墙底各层土的重度加劝平均值，取", False)
        WriteZW(Format(Yc1, "###0.00") & "kN/m", False)
        WriteUpNote("3")
        WriteZW("；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("2")
        WriteZW(" —— 坑内地表至围护墙底各层土的重度加劝平均值，取", False)
        WriteZW(Format(Yc2, "###0.00") & "kN/m", False)
        WriteUpNote("3")
        WriteZW("；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 h —— 基坑开挖深度，取", False)
        WriteZW(Format(h, "###0.00") & "m；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 t —— 围护墙在基坑开挖面以下的深度，取", False)
        WriteZW(Format(t, "###0.00") & "m；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("　　 q —— 坑外地面超载，取", False)
        WriteZW(Format(q_0, "###0.00") & "kPa；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("0")
        WriteZW(" —— 侧壁重要性系数，取", False)
        WriteZW(Format(Xa1, "###0.00") & "；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteDownNote("z")
        ' The resistance factor 2.0 is fixed text here and is matched by the literal 2 in the
        ' pass/fail comparison further down.
        WriteZW(" —— 围护墙底段土体隆起抗力分项系数，取2.0。", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("经过计算得到", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("K", False)
        WriteDownNote("L")
        WriteZW("=(" & Format(Yc2, "###0.00") & "×", False)
        WriteZW(Format(t, "###0.00") & "×", False)
        WriteZW(Format(Xa2, "###0.00") & "+", False)
        WriteZW(Format(Ck, "###0.00") & "×", False)
        WriteZW(Format(Nc, "###0.00") & ")/(", False)
        WriteZW(Format(Yc1, "###0.00") & "×", False)
        ' t+h is the only sum computed in this file. For t=5 and h=8 the denominator shows 13.00.
        WriteZW(Format(t + h, "###0.00") & "+", False)
        WriteZW(Format(q_0, "###0.00") & ")=", False)
        WriteZW(Format(Ks, "###0.00"), False)
        WriteZWL("", True)
        WriteZWL("", True)


        ' Only the verdict line is switched to red, and SetDefault afterwards resets the color for
        ' the text that follows.
        SetRed_Color()
        WriteSpace(8)
        ' Passes only when Ks is strictly greater than 2 times Xa1. For example, with Xa1=1.10 the
        ' threshold is 2.20, so Ks=2.20 fails and Ks=2.21 passes.
        If Ks > (2 * Xa1) Then
            WriteZW("抗隆起稳定性计算满足要求！", False)
        Else
            WriteZW("抗隆起稳定性计算不满足要求！", False)
        End If
        WriteZWL("", True)
        SetDefault()


        WriteZWL("", True)

    End Sub


    ''' <summary>
    ''' Consumes 12 values: m, mv, then A1/B1/C1, A2/B2/C2, then Y0, the rotation value, a
    ''' multiplier and the top displacement. The variables Q, B1 and C1 are reused for each group,
    ''' so each value only needs to live until it is printed.
    ''' </summary>
    Private Sub Write_BianXing_FJ(ByRef nFileNum As Integer, ByRef strPath As String)
        WriteZWL("", True)

        Dim Q As Single

        Input(nFileNum, Q)
        WriteSpace(8)
        WriteZW("被动土的水平抗力系数加权平均 m=", False)
        WriteZW(Format(Q, "###0.00") & "kN/m", False)
        ' A superscript 4 after "kN/m" renders the unit as kN/m⁴.
        WriteUpNote("4")
        WriteZW("；", False)
        WriteZWL("", True)

        Input(nFileNum, Q)
        WriteSpace(8)
        WriteZW("墙底被动土的水平抗力系数 m", False)
        WriteDownNote("v")
        WriteZW("=" & Format(Q, "###0.00") & "kN/m", False)
        WriteUpNote("4")
        WriteZW("；", False)
        WriteZWL("", True)

        Input(nFileNum, Q)
        Dim B1 As Single
        Input(nFileNum, B1)
        Dim C1 As Single
        Input(nFileNum, C1)

        WriteSpace(8)
        WriteZW("A", False)
        WriteDownNote("1")
        WriteZW("=" & Format(Q, "###0.00") & "；", False)
        WriteZW("B", False)
        WriteDownNote("1")
        WriteZW("=" & Format(B1, "###0.00") & "；", False)
        WriteZW("C", False)
        WriteDownNote("1")
        WriteZW("=" & Format(C1, "###0.00") & "；", False)
        WriteZWL("", True)

        ' The second triple overwrites the first triple's variables, which were already printed on
        ' the line above.
        Input(nFileNum, Q)
        Input(nFileNum, B1)
        Input(nFileNum, C1)

        WriteSpace(8)
        WriteZW("A", False)
        WriteDownNote("2")
        WriteZW("=" & Format(Q, "###0.00") & "；", False)
        WriteZW("B", False)
        WriteDownNote("2")
        WriteZW("=" & Format(B1, "###0.00") & "；", False)
        WriteZW("C", False)
        WriteDownNote("2")
        WriteZW("=" & Format(C1, "###0.00") & "；", False)
        WriteZWL("", True)

        ' The displacement formula bitmap sits between the coefficient lines and the computed
        ' results.
        WriteSpace(8)
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\Shui_1.bmp", 100, 100, True, False)
        SetDefault()

        ' In this last group Q is Y0 in mm, B1 is the rotation value and C1 is the multiplier, and
        ' E2 is the stated top displacement.
        Input(nFileNum, Q)
        Input(nFileNum, B1)
        Input(nFileNum, C1)
        Dim E2 As Single
        Input(nFileNum, E2)

        WriteSpace(8)
        WriteZW("经过计算得到Y", False)
        WriteDownNote("0")
        WriteZW("=" & Format(Q, "###0.00") & "mm；", False)
        PowerBmp.InsertLaDing(strPath, 4, False)
        WriteDownNote("0")
        ' The rotation value is printed with five decimals because it is small compared with the
        ' mm values. For example, 0.001234 prints as 0.00123.
        WriteZW("=" & Format(B1, "###0.00000") & "；", False)

        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("墙顶位移Y", False)
        WriteDownNote("top")
        WriteZW("=" & Format(Q, "###0.00"), False)
        ' A plus sign is written only for positive B1. A negative B1 brings its own minus sign
        ' from Format, so Q=12.5, B1=-0.00123 and C1=6 print as 12.50-0.00123×6.00=.
        If B1 > 0 Then
            WriteZW("+", False)
        End If
        WriteZW(Format(B1, "###0.00000") & "×", False)
        WriteZW(Format(C1, "###0.00") & "=", False)
        ' E2 is read from the file and not recomputed as Q+B1×C1, so the printed equation relies
        ' on the file's values agreeing.
        WriteZW(Format(E2, "###0.00") & "mm", False)
        WriteZWL("", True)
    End Sub

End Class
