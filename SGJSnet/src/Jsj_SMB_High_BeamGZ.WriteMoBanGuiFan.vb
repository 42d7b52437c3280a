' Writes the formwork-code check of pole stability into the rich text control, reading every
' number it shows from an already-open sequential file. The figures are never recalculated here;
' the file supplies both the inputs and the results, and the text only lays them out as formulas.
' The order of Input calls must match the order in which the file was written. nType picks between
' two record layouts for the axial force and the wind-case force, and nMark_wind decides whether
' the wind section, and its records, follow. Any failed check clears the shared gblnOpt flag.
Option Strict Off
Option Explicit On
Partial Public Class Jsj_SMB_High_BeamGZ
    Inherits ClsBK

    ''' <summary>
    ''' nFileNum must already be open for sequential input and positioned at this block. nType = 1
    ''' reads one axial-force record, while any other value reads seven. strPath is the folder that
    ''' holds the BMP subfolder of formula images and symbols.
    ''' </summary>
    Public Sub WriteMoBanGuiFan (ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim fN1_L As Single, fN2_zLeft As Single, lcjx As Single
        Dim fa_RodAddSnadH As Single, fA_JuZhenWgt As Single, fmyStayRodA As Single, fmyStayRodW As Single
        Dim fFace_Danger_CalL As Single, fh_RodStep As Single
        Dim fl_Rod As Single, fi_LJhx As Single, flam As Single, fN_lRodLenBeta As Single
        Dim stanN_Face As Single
        Dim nAns As Integer
        Dim fmyW_Up As Single
        Dim fmyW_Beat As Single, fmyW_fanS As Single
        ' All text goes into the shared rich text control at its current insertion point, so this
        ' section lands wherever the caller left off.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：")
            .InsertLineString("")
            WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100) '规范中的插入图片,长宽

                ' Resets the text formatting after the image insert so that the lines below use
                ' the normal style.
                SetDefault() '设置文本默认

            ' With nType = 1 the file holds only the design value of N. Otherwise it holds the
            ' support reaction, the self-weight line (two factors and its result) and the two
            ' addends with their total. Either way fN1_L ends up holding the N that the σ line
            ' uses later.
            If nType = 1 Then
                Input(nFileNum, fN1_L)
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fN1_L, "###0.00") & "kN")
                .InsertLineString("")
            Else
                .InsertString("其中 N —— 立杆的轴心压力最大值，它包括：")
                .InsertLineString("")

                Input(nFileNum, fN2_zLeft)
                WriteSpace(16)
                .InsertString("横杆的最大支座反力 N")
                WriteDownNote("1")
                .InsertString("=" & Format(fN2_zLeft, "###0.000") & "kN (已经包括组合系数)")

                .InsertLineString("")

                ' fa_RodAddSnadH and fA_JuZhenWgt are reused as plain factor slots. The 0.9 and
                ' fDeadL_XiShu shown in front of them are class state, not file values. With
                ' factors 3.000 and 0.150 and a coefficient of 1.20, the line reads
                ' "0.9×1.20×3.000×0.150=" followed by the result read at 43.
                Input(nFileNum, fa_RodAddSnadH)
                Input(nFileNum, fA_JuZhenWgt)
                Input(nFileNum, fN2_zLeft)
                WriteSpace(16)
                .InsertString("脚手架钢管的自重 N")
                WriteDownNote("2")
                .InsertString(" = 0.9×")
                .InsertString(Format(fDeadL_XiShu, "###0.00") & "×")
                .InsertString(Format(fa_RodAddSnadH, "###0.000") & "×")
                .InsertString(Format(fA_JuZhenWgt, "###0.000"))
                .InsertString("=" & Format(fN2_zLeft, "###0.000") & "kN")
                .InsertLineString("")

                ' These three reads overwrite the earlier factors. fN1_L now takes the summed N.
                Input(nFileNum, fa_RodAddSnadH)
                Input(nFileNum, fA_JuZhenWgt)
                Input(nFileNum, fN1_L)

                WriteSpace(16)
                .InsertString("N = " & Format(fa_RodAddSnadH, "###0.000"))
                .InsertString("+" & Format(fA_JuZhenWgt, "###0.000"))
                .InsertString("=" & Format(fN1_L, "###0.000") & "kN")

                .InsertLineString("")
            End If

            Input(nFileNum, fi_LJhx)
            .InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(fi_LJhx, "###0.00") & "cm；")
            .InsertLineString("")

            Input(nFileNum, fmyStayRodA)
            .InsertString("　　 A")
            .InsertString(" —— 立杆净截面面积，A")
            .InsertString("=" & Format(fmyStayRodA, "###0.000") & "cm")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")

            '立杆净截面抵抗矩（立杆净截面模量） W(厘米3)。 查附录B
            Input(nFileNum, fmyStayRodW)
            .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W")
            .InsertString("=" & Format(fmyStayRodW, "###0.000") & "cm")
            WriteUpNote("3")
            .InsertString("；")
            .InsertLineString("")

            '【F】	脚手架钢管强度设计值    f=N/mm2 6.2.13
            Input(nFileNum, fN2_zLeft)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，")
            .InsertString("[f] = " & Format(fN2_zLeft, "###0.00") & "N/mm")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")

            '立杆上端伸出顶层横杆长度（即立杆上部纵向水平杆轴线距离横杆中线距离）
            Input(nFileNum, fFace_Danger_CalL)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度，a=" & Format(fFace_Danger_CalL, "###0.00") & "m；") ' 类似 500mm
            .InsertLineString("")

            '本架最大步距
            Input(nFileNum, fh_RodStep) ' 一般为 1500mm
            .InsertString("     h —— 最大步距，h=" & Format(fh_RodStep, "###0.00") & "m；")
            .InsertLineString("")

            '模板架(排架)计算长度（由模板规范得到）
            Input(nFileNum, fl_Rod)
            ' The text shows l0 as h+2a built from the two values just read, but the total after
            ' "=" is the separate file value fl_Rod. With h = 1.5 and a = 0.5 it prints
            ' "1.500+2×0.500=" and then that value.
            .InsertString("      l")
            WriteDownNote("0")
            .InsertString(" —— 计算长度，取" & Format(fh_RodStep, "###0.000"))
            .InsertString("+2×" & Format(fFace_Danger_CalL, "###0.000"))
            .InsertString("=" & Format(fl_Rod, "###0.000") & "m；")

            .InsertLineString("")

            '参照规范中的"附录C"
            Input(nFileNum, flam)
            .InsertString("     ")
            PowerBmp.InsertLaDing( strPath ,7) '  λ
            .InsertString(" —— 长细比，为")
            ' Both terms are shown in millimetres. l0 goes from m ×1000 and i from cm ×10, so l0 =
            ' 2.5 m and i = 1.58 cm print "2500/15.8=".
            .InsertString(Format(fl_Rod * 1000, "###0") & "/")
            .InsertString(Format(fi_LJhx * 10, "###0.0") & "=")
            .InsertString(Format(flam, "###0"))

            ' λ comes from the file, not from the printed ratio. A value of exactly 150 takes the
            ' passing branch.
            If flam <= 150 Then
                .InsertString(" ≤150")
                WriteW("     长细比验算满足要求!", True, True)
            Else
                .InsertString(" >150")
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                ' gblnOpt is only ever cleared in this method, never set back to True. It
                ' therefore records whether any check in the report has failed.
                gblnOpt = False
            End If
            ' Resets the style after WriteW, which prints the verdict in its own pass or fail
            ' formatting.
            SetDefault() '设置文本默认

            '轴心受压立杆的稳定系数（查附录D）
            Input(nFileNum, fN_lRodLenBeta)
            .InsertString("     ")
            PowerBmp.InsertLaDing( strPath ,5) '  φ
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l")
            WriteDownNote("0")
            .InsertString("/i 查表得到")
            .InsertString(Format(fN_lRodLenBeta, "###0.000") & "；")
            .InsertLineString("")

            Input(nFileNum, fN2_zLeft)
            .InsertString("经计算得到")
            PowerBmp.InsertLaDing( strPath ,6) '  σ
            ' N is converted from kN to N by ×1000 and A from cm² to mm² by ×100, so the ratio is
            ' in N/mm². With N = 10 kN, φ = 0.500 and A = 4.89 cm² it prints "10000/(0.500×489)="
            ' and then the σ read from the file.
            .InsertString("=" & Format(fN1_L * 1000, "###0"))
            .InsertString("/(" & Format(fN_lRodLenBeta, "###0.000"))
            .InsertString("×" & Format(fmyStayRodA * 100, "###0"))
            .InsertString(")=" & Format(fN2_zLeft, "###0.000") & "N/mm")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")

            ' The verdict comes from a flag in the file: 1 means pass and anything else means
            ' fail. The method does not compare σ with [f] itself.
            Input(nFileNum, nAns)
            If nAns = 1 Then
                WriteW("不考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True)
            Else
                WriteW("不考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("")

            SetDefault() '设置文本默认

            ' nMark_wind is class state. It has to agree with the file, because the wind section
            ' consumes many further records and skipping or adding it would shift every later
            ' read.
            If nMark_wind = 1 Then
                .InsertLineString("")
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：")
                .InsertLineString("")
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100) '规范中的插入图片,长宽

                SetDefault() '设置文本默认


                '风荷载设计值产生的立杆段弯矩 M w (牛.米)
                .InsertString("风荷载设计值产生的立杆段弯矩 M")
                WriteDownNote("W")
                .InsertString("依据模板规范计算公式5.2.5-15:")
                .InsertLineString("")
                .InsertString("                 M")
                WriteDownNote("W")
                .InsertString("=0.9×0.9×" & Format(fLiveL_XiShu, "###0.00") & "W")
                WriteDownNote("k")
                .InsertString("l")
                WriteDownNote("a")
                .InsertString("h")
                WriteUpNote("2")
                .InsertString("/10")
                .InsertLineString("")

                .InsertString("其中  W")
                WriteDownNote("k")
                .InsertString(" ——  风荷载标准值(kN/m")
                WriteUpNote("2")
                .InsertString(")；")
                .InsertLineString("")

                ' The result Wk is read before its three factors, which are printed as uz×us×w0.
                ' WriteZW_U_D receives text in which "&" marks the subscript parts.
                Input(nFileNum, fN2_zLeft)
                Input(nFileNum, fmyW_Beat)
                Input(nFileNum, fmyW_fanS)
                Input(nFileNum, fmyW_Up)
                WriteSpace(16)
                WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(fmyW_Beat, "###0.000") & "×")
                .InsertString(Format(fmyW_fanS, "###0.000") & "×")
                .InsertString(Format(fmyW_Up, "###0.000"))
                .InsertString("=" & Format(fN2_zLeft, "###0.000") & "kN/m")
                WriteUpNote("2")
                .InsertLineString("")

                ' The same three variables are reused for h, la and lb, in that order.
                Input(nFileNum, fmyW_Beat)
                Input(nFileNum, fmyW_fanS)
                Input(nFileNum, fmyW_Up)

                .InsertString("      h —— 立杆的步距，" & Format(fmyW_Beat, "###0.00") & "m；")
                .InsertLineString("")

                .InsertString("      l")
                WriteDownNote("a")
                .InsertString(" —— 立杆迎风面的间距，" & Format(fmyW_fanS, "###0.00") & "m；")
                .InsertLineString("")

                .InsertString("      l")
                WriteDownNote("b")
                .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(fmyW_Up, "###0.00") & "m；")
                .InsertLineString("")

                '风荷载产生的弯矩
                Input(nFileNum, lcjx) ' 弯矩
                Input(nFileNum, fmyW_Beat)
                Input(nFileNum, fmyW_fanS)
                Input(nFileNum, fmyW_Up)
                .InsertString("风荷载产生的弯矩 M")
                WriteDownNote("w")
                .InsertString("=0.9×0.9×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(fmyW_Beat, "###0.000") & "×")
                .InsertString(Format(fmyW_fanS, "###0.000") & "×")
                .InsertString(Format(fmyW_Up, "###0.000") & "×")
                ' The third value is printed twice to spell out the h² of the Mw formula shown
                ' above, e.g. "×1.500×1.500/10=".
                .InsertString(Format(fmyW_Up, "###0.000") & "/10=")
                .InsertString(Format(lcjx, "###0.000") & "kN.m；")
                .InsertLineString("")

                .InsertString("      N")
                WriteDownNote("w")
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值，参照模板规范公式5.2.5-14；")
                .InsertLineString("")

                WriteSpace(16)
                ' Both layouts read four values: two load terms, the divisor for Mw and the
                ' resulting Nw. They differ only in where the 1.2 and the fLiveL_XiShu coefficient
                ' appear in the printed sum.
                If nType = 1 Then
                    Input(nFileNum, fmyW_Beat)
                    Input(nFileNum, fmyW_fanS)
                    Input(nFileNum, fmyW_Up)
                    Input(nFileNum, stanN_Face)
                    .InsertString("N")
                    WriteDownNote("w")
                    .InsertString("=1.2×" & Format(fmyW_Beat, "###0.000"))
                    .InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(fmyW_fanS, "###0.000"))
                    .InsertString("+0.9×0.9×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(lcjx, "###0.000"))
                    .InsertString("/" & Format(fmyW_Up, "###0.000"))
                    .InsertString("=" & Format(stanN_Face, "###0.000") & "kN")
                Else
                    Input(nFileNum, fmyW_Beat)
                    Input(nFileNum, fmyW_fanS)
                    Input(nFileNum, fmyW_Up)
                    Input(nFileNum, stanN_Face)
                    .InsertString("N")
                    WriteDownNote("w")
                    .InsertString("=" & Format(fmyW_Beat, "###0.000"))
                    .InsertString("+0.9×1.2×" & Format(fmyW_fanS, "###0.000"))
                    .InsertString("+0.9×0.9×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(lcjx, "###0.000"))
                    .InsertString("/" & Format(fmyW_Up, "###0.000"))
                    .InsertString("=" & Format(stanN_Face, "###0.000") & "kN")
                End If
                .InsertLineString("")

                Input(nFileNum, fN2_zLeft)
                .InsertString("经计算得到")
                PowerBmp.InsertLaDing( strPath ,6) ' σ
                ' σ = Nw/(φA) + Mw/W, all in N and mm. Nw goes from kN to N by ×1000, A from cm²
                ' to mm² by ×100, Mw from kN·m to N·mm by ×10⁶ and W from cm³ to mm³ by ×1000. φ
                ' and A are the values read in the section without wind.
                .InsertString("=" & Format(stanN_Face * 1000, "###0"))
                .InsertString("/(" & Format(fN_lRodLenBeta, "###0.000"))
                .InsertString("×" & Format(fmyStayRodA * 100, "###0"))
                .InsertString(")+" & Format(lcjx * 1000 * 1000, "###0"))
                .InsertString("/" & Format(fmyStayRodW * 1000, "###0"))
                .InsertString("=" & Format(fN2_zLeft, "###0.000") & "N/mm")
                WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")

                ' As in the section without wind, a file flag of 1 means pass and anything else
                ' means fail. A failure clears gblnOpt.
                Input(nFileNum, nAns)
                If nAns = 1 Then
                    WriteW("考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True)
                Else
                    WriteW("考虑风荷载时立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("")

                SetDefault() '设置文本默认
            End If


        End With
    End Sub

End Class
