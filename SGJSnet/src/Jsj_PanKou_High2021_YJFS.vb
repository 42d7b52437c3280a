' Writes the overall stability (anti-overturning) section of the scaffold support calculation
' report. It reads precomputed values one by one from an already open file and formats them into
' formula lines in frmTestMyControl.MyRechTxt1. Both routines reuse a few Single locals as
' positional slots, so every Input call's count, order and type must match whatever wrote the
' file. WriteFrameStability_2021 prints only when blnWind is set, but it reads the same sequence
' either way so later sections of the file stay aligned; WriteFrameStability always prints. A
' failed check in either routine clears the shared gblnOpt flag.
Imports System.Math

Partial Public Class Jsj_PanKou_High2021
    Inherits ClsBK

    '//
    '//整体稳定性验算
    '//

    Sub WriteFrameStability_2021(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim str As String
        ' These names are reused as generic slots. Which physical quantity each one holds changes
        ' from block to block, so read each block's formula string to see its meaning there.
        Dim dPgJiaoBan, lm, lb, H, Vsp, MTw, KJGDB, Mtk As Single
        Dim blnResult As Integer
        str = ""
        ' Consumes the record's leading field so that the numeric values that follow start at the
        ' expected position.
        Input(nFileNum, str)

        ' All output goes through this control, either directly with InsertLineString or through
        ' WriteS_U_D, in the order the lines are emitted.
        With frmTestMyControl.MyRechTxt1
            ' With wind off, the Else branch still consumes the same 48 numeric values as this
            ' branch, so both branches leave the file at the same position.
            If blnWind Then
                .InsertLineString("依据盘扣式规范JGJ/T231-2021 和混凝土施工规范GB 50666-2011：", False)
                .InsertLineString("盘扣式板模板支架应按混凝土浇筑前和混凝土浇筑时两种工况进行抗倾覆验算。", False)
                .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
                WriteS_U_D("        γ&0&M&T&<M&R&", True, False)
                WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
                WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
                .InsertLineString("", False)
                ' Each block reads its formula operands first and then its result. Nothing is
                ' recomputed here, so the printed equation shows exactly what the file holds.
                Input(nFileNum, dPgJiaoBan)
                Input(nFileNum, lm)
                Input(nFileNum, lb)
                Input(nFileNum, H)
                .InsertLineString("支架自重产生抗倾覆力矩：", False)
                ' The ".000" part of "###0.000" fixes three decimals and the final 0 keeps a
                ' leading zero. For example, 0.5 prints as "0.500" and 12.3456 as "12.346".
                WriteS_U_D("     M&G1& = 0.9×" & Format(dPgJiaoBan, "###0.000") & "/" & Format(lm, "###0.000") & "×" & Format(lb, "###0.000") & "×" & Format(lb, "###0.000") & "/2 = " & Format(H, "###0.000") & "kN.m", True, False)
                Input(nFileNum, dPgJiaoBan)
                Input(nFileNum, lm)
                Input(nFileNum, lb)
                Input(nFileNum, H)
                .InsertLineString("模板自重产生抗倾覆力矩：", False)
                WriteS_U_D("     M&G2& = 0.9×" & Format(dPgJiaoBan, "###0.000") & "×" & Format(lm, "###0.000") & "×" & Format(lb, "###0.000") & "×" & Format(lb, "###0.000") & "/2 = " & Format(H, "###0.000") & "kN.m", True, False)
                Input(nFileNum, dPgJiaoBan)
                Input(nFileNum, lm)
                Input(nFileNum, lb)
                Input(nFileNum, H)
                Input(nFileNum, Vsp)
                .InsertLineString("钢筋混凝土自重产生抗倾覆力矩：", False)
                ' H is formatted twice to show a squared term in the formula. The result for this
                ' block goes into Vsp, not H.
                WriteS_U_D("     M&G3& = 0.9×" & Format(dPgJiaoBan, "###0.000") & "×" & Format(lm, "###0.000") & "×" & Format(lb, "###0.000") & "×" & Format(H, "###0.000") & "×" & Format(H, "###0.000") & "/2 = " & Format(Vsp, "###0.000") & "kN.m", True, False)
                Input(nFileNum, dPgJiaoBan)
                Input(nFileNum, lm)
                Input(nFileNum, lb)
                Input(nFileNum, H)
                Input(nFileNum, Vsp)
                ' In this block Vsp and MTw hold operands of the wind moment, and KJGDB holds its
                ' result.
                Input(nFileNum, MTw)
                Input(nFileNum, KJGDB)
                .InsertLineString("风荷载产生的倾覆力矩：", False)
                ' Here lm, lb and H are the three factors of w_k and dPgJiaoBan is their product,
                ' which is the reverse of the earlier blocks, where dPgJiaoBan was the first
                ' operand.
                WriteS_U_D("     w&k& = " & Format(lm, "###0.000") & "×" & Format(lb, "###0.000") & "×" & Format(H, "###0.000") & " = " & Format(dPgJiaoBan, "###0.000") & "kN/m2", True, False)
                ' gfLiveL_XiShu is a shared factor printed with two decimals ("###0.00"), not
                ' three, so a value of 1.4 shows as "1.40".
                WriteS_U_D("     M&w& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(dPgJiaoBan, "###0.000") & "×" & Format(Vsp, "###0.000") & "×" & Format(MTw, "###0.000") & "#2# / 2  = " & Format(KJGDB, "###0.000") & "kN.m", True, False)

                Input(nFileNum, dPgJiaoBan)
                Input(nFileNum, lm)
                Input(nFileNum, lb)
                Input(nFileNum, H)
                Input(nFileNum, Vsp)
                Input(nFileNum, MTw)
                Input(nFileNum, KJGDB)
                ' Five quantities are printed across the three lines below: permanent load, F_sp
                ' and M_sp. The 2% is only text, so a file value of 50 for the permanent load
                ' shows "50.000×2% = " followed by whatever H holds.
                .InsertLineString("附加水平荷载产生倾覆力矩(附加水平荷载取永久荷载的2%)：", False)
                WriteS_U_D("     永久荷载(包括支架、模板、钢筋混凝土自重)为 " & Format(dPgJiaoBan, "###0.000") & "kN", True, False)
                WriteS_U_D("     附加水平荷载：F&sp& = " & Format(dPgJiaoBan, "###0.000") & "×2% = " & Format(H, "###0.000") & "kN", True, False)
                WriteS_U_D("     M&sp& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(H, "###0.000") & "×" & Format(MTw, "###0.000") & " = " & Format(KJGDB, "###0.000") & "kN.m", True, False)


                ' Read here in both branches so the stream position matches, even though the 2021
                ' case lines below print gfImp_XiShu as the γ0 factor.
                Input(nFileNum, Mtk)

                .InsertLineString("工况一：混凝土浇筑前", False)
                Input(nFileNum, dPgJiaoBan)
                Input(nFileNum, lm)
                Input(nFileNum, lb)
                Input(nFileNum, H)
                Input(nFileNum, Vsp)
                ' A value of 1 means the check passed. Any other value, including 0 or a missing
                ' field, takes the failure branch.
                Input(nFileNum, blnResult)

                ' In case one the overturning moment is γ0 times a single moment from dPgJiaoBan,
                ' and lm holds the product.
                WriteS_U_D("　　　　倾覆力矩 γ&0&M&T&=" & Format(gfImp_XiShu, "###0.000") & "×" & Format(dPgJiaoBan, "###0.000") & "=" & Format(lm, "###0.000") & "kN.m", True, False)
                WriteS_U_D("　　　　抗倾覆力矩 M&R&=" & Format(lb, "###0.000") & "+" & Format(H, "###0.000") & "=" & Format(Vsp, "###0.000") & "kN.m", True, False)
                If blnResult = 1 Then
                    SetRed_Color(False)
                    WriteS_U_D(" 浇筑前抗倾覆验算 γ&0&M&T& < M&R&，满足整体稳定性要求！", True, False)
                Else
                    SetGreen_Color(False)
                    WriteS_U_D(" 浇筑前抗倾覆验算 γ&0&M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                    ' Clearing gblnOpt records the failure for code outside this routine. This
                    ' routine never sets it back to True, so one failed case is enough to leave it
                    ' False.
                    gblnOpt = False
                End If
                ' Resets the text style after the coloured verdict so that the case-two heading is
                ' written in default formatting.
                SetDefault(False)

                .InsertLineString("工况二：混凝土浇筑时", False)
                ' Case two reads KJGDB before dPgJiaoBan because the overturning moment here is γ0
                ' × (KJGDB + dPgJiaoBan), so the writer must emit the fields in this order.
                Input(nFileNum, KJGDB)
                Input(nFileNum, dPgJiaoBan)
                Input(nFileNum, lm)
                Input(nFileNum, lb)
                Input(nFileNum, H)
                Input(nFileNum, Vsp)
                Input(nFileNum, MTw)
                Input(nFileNum, blnResult)
                WriteS_U_D("　　　　倾覆力矩 γ&0&M&T&=" & Format(gfImp_XiShu, "###0.000") & "×（" & Format(KJGDB, "###0.000") & "+" & Format(dPgJiaoBan, "###0.000") & "）=" & Format(lm, "###0.000") & "kN.m", True, False)
                ' Case two adds a third term (Vsp) to the resisting moment, and the sum goes into
                ' MTw.
                WriteS_U_D("　　　　抗倾覆力矩   M&R&=" & Format(lb, "###0.000") & "+" & Format(H, "###0.000") & "+" & Format(Vsp, "###0.000") & "=" & Format(MTw, "###0.000") & "kN.m", True, False)
                If blnResult = 1 Then
                    SetRed_Color(False)
                    WriteS_U_D(" 浇筑时抗倾覆验算 γ&0&M&T& < M&R&，满足整体稳定性要求！", True, False)
                Else
                    SetGreen_Color(False)
                    WriteS_U_D(" 浇筑时抗倾覆验算 γ&0&M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    WriteS_U_D(" 建议采取措施减小水平附加荷载或采用拉杆与结构连接等！", True, True)
                    gblnOpt = False
                End If
            Else
                ' The reads below mirror the wind branch group by group (4, 4, 5, 7, 7, 1, 6, 8
                ' values) and discard the results, keeping the file position aligned for later
                ' report sections.
                Input(nFileNum, dPgJiaoBan)
                Input(nFileNum, lm)
                Input(nFileNum, lb)
                Input(nFileNum, H)

                Input(nFileNum, dPgJiaoBan)
                Input(nFileNum, lm)
                Input(nFileNum, lb)
                Input(nFileNum, H)

                Input(nFileNum, dPgJiaoBan)
                Input(nFileNum, lm)
                Input(nFileNum, lb)
                Input(nFileNum, H)
                Input(nFileNum, Vsp)

                Input(nFileNum, dPgJiaoBan)
                Input(nFileNum, lm)
                Input(nFileNum, lb)
                Input(nFileNum, H)
                Input(nFileNum, Vsp)
                Input(nFileNum, MTw)
                Input(nFileNum, KJGDB)

                Input(nFileNum, dPgJiaoBan)
                Input(nFileNum, lm)
                Input(nFileNum, lb)
                Input(nFileNum, H)
                Input(nFileNum, Vsp)
                Input(nFileNum, MTw)
                Input(nFileNum, KJGDB)

                Input(nFileNum, Mtk)

                Input(nFileNum, dPgJiaoBan)
                Input(nFileNum, lm)
                Input(nFileNum, lb)
                Input(nFileNum, H)
                Input(nFileNum, Vsp)
                Input(nFileNum, blnResult)

                Input(nFileNum, KJGDB)
                Input(nFileNum, dPgJiaoBan)
                Input(nFileNum, lm)
                Input(nFileNum, lb)
                Input(nFileNum, H)
                Input(nFileNum, Vsp)
                Input(nFileNum, MTw)
                Input(nFileNum, blnResult)
                ' The only output in the no-wind case is this single explanatory line.
                WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)
            End If
        End With
        ' Resets the style so that a colour set by the last verdict does not carry into the next
        ' report section.
        SetDefault(False)
    End Sub

    '//
    '//整体稳定性验算(原）
    '//
    Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim str As String
        ' KJGDB1 is an extra slot that lets the older layout hold one more value per block than
        ' the 2021 routine uses.
        Dim dPgJiaoBan, lm, lb, H, MTw, KJGDB, KJGDB1, Mtk As Single
        Dim blnResult As Integer
        str = ""
        ' Consumes the record's leading field before the numeric values, as in the 2021 routine.
        Input(nFileNum, str)

        With frmTestMyControl.MyRechTxt1
            ' The older routine prints unconditionally and cites the 2010 standard, with no
            ' blnWind test.
            .InsertLineString("依据盘扣式规范JGJ 231-2010 和混凝土施工规范GB 50666-2011：", False)
            .InsertLineString("盘扣式板模板支架应按混凝土浇筑前和混凝土浇筑时两种工况进行抗倾覆验算。", False)
            .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
            ' The inequality has no γ0 factor here. Instead, the Mtk read later serves as the
            ' multiplier in both case lines.
            WriteS_U_D("        M&T&<M&R&", True, False)
            WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
            WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
            .InsertLineString("", False)
            Input(nFileNum, dPgJiaoBan)
            Input(nFileNum, lm)
            Input(nFileNum, lb)
            Input(nFileNum, H)
            .InsertLineString("支架自重产生抗倾覆力矩：", False)
            WriteS_U_D("     M&G1& = 0.9×" & Format(dPgJiaoBan, "###0.000") & "/" & Format(lm, "###0.000") & "×" & Format(lb, "###0.000") & "×" & Format(lb, "###0.000") & "/2 = " & Format(H, "###0.000") & "kN.m", True, False)
            Input(nFileNum, dPgJiaoBan)
            Input(nFileNum, lm)
            Input(nFileNum, lb)
            Input(nFileNum, H)
            .InsertLineString("模板自重产生抗倾覆力矩：", False)
            WriteS_U_D("     M&G2& = 0.9×" & Format(dPgJiaoBan, "###0.000") & "×" & Format(lm, "###0.000") & "×" & Format(lb, "###0.000") & "×" & Format(lb, "###0.000") & "/2 = " & Format(H, "###0.000") & "kN.m", True, False)
            Input(nFileNum, dPgJiaoBan)
            Input(nFileNum, lm)
            Input(nFileNum, lb)
            Input(nFileNum, H)
            ' Here the concrete moment result goes into MTw, whereas in the 2021 routine it goes
            ' into Vsp. A data file written for one routine therefore cannot be read by the other.
            Input(nFileNum, MTw)
            .InsertLineString("钢筋混凝土自重产生抗倾覆力矩：", False)
            WriteS_U_D("     M&G3& = 0.9×" & Format(dPgJiaoBan, "###0.000") & "×" & Format(lm, "###0.000") & "×" & Format(lb, "###0.000") & "×" & Format(H, "###0.000") & "×" & Format(H, "###0.000") & "/2 = " & Format(MTw, "###0.000") & "kN.m", True, False)
            Input(nFileNum, dPgJiaoBan)
            Input(nFileNum, lm)
            Input(nFileNum, lb)
            Input(nFileNum, H)
            Input(nFileNum, MTw)
            Input(nFileNum, KJGDB)
            ' KJGDB1 takes the wind moment result. KJGDB and MTw are operands, so one more value
            ' is read than in the 2021 block.
            Input(nFileNum, KJGDB1)
            .InsertLineString("风荷载产生的倾覆力矩：", False)
            WriteS_U_D("     w&k& = " & Format(lm, "###0.000") & "×" & Format(lb, "###0.000") & "×" & Format(H, "###0.000") & " = " & Format(dPgJiaoBan, "###0.000") & "kN/m2", True, False)
            WriteS_U_D("     M&w& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(dPgJiaoBan, "###0.000") & "×" & Format(MTw, "###0.000") & "×" & Format(KJGDB, "###0.000") & "#2# / 2  = " & Format(KJGDB1, "###0.000") & "kN.m", True, False)

            Input(nFileNum, dPgJiaoBan)
            Input(nFileNum, lm)
            Input(nFileNum, lb)
            Input(nFileNum, H)
            Input(nFileNum, MTw)
            Input(nFileNum, KJGDB)
            Input(nFileNum, KJGDB1)
            .InsertLineString("附加水平荷载产生倾覆力矩(附加水平荷载取永久荷载的2%)：", False)
            WriteS_U_D("     永久荷载(包括支架、模板、钢筋混凝土自重)为 " & Format(dPgJiaoBan, "###0.000") & "kN", True, False)
            WriteS_U_D("     附加水平荷载：F&sp& = " & Format(dPgJiaoBan, "###0.000") & "×2% = " & Format(H, "###0.000") & "kN", True, False)
            WriteS_U_D("     M&sp& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(H, "###0.000") & "×" & Format(KJGDB, "###0.000") & " = " & Format(KJGDB1, "###0.000") & "kN.m", True, False)


            ' Mtk is read once and then reused as the factor in both cases, so it must come before
            ' the case-one fields.
            Input(nFileNum, Mtk)
            .InsertLineString("工况一：混凝土浇筑前", False)
            Input(nFileNum, dPgJiaoBan)
            Input(nFileNum, lm)
            Input(nFileNum, lb)
            Input(nFileNum, H)
            Input(nFileNum, MTw)
            ' The pass flag is the last field of each case. A value of 1 passes and anything else
            ' fails.
            Input(nFileNum, blnResult)

            ' The result of Mtk × dPgJiaoBan is printed from lm. For example, if the file holds
            ' 1.0, 20.0 and 20.0, the line shows "1.000×20.000=20.000".
            WriteS_U_D("　　　　倾覆力矩   M&T&=" & Format(Mtk, "###0.000") & "×" & Format(dPgJiaoBan, "###0.000") & "=" & Format(lm, "###0.000") & "kN.m", True, False)
            WriteS_U_D("　　　　抗倾覆力矩 M&R&=" & Format(lb, "###0.000") & "+" & Format(H, "###0.000") & "=" & Format(MTw, "###0.000") & "kN.m", True, False)
            If blnResult = 1 Then
                SetRed_Color(False)
                WriteS_U_D(" 浇筑前抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
            Else
                SetGreen_Color(False)
                WriteS_U_D(" 浇筑前抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                gblnOpt = False
            End If
            SetDefault(False)

            .InsertLineString("工况二：混凝土浇筑时", False)
            ' Unlike the 2021 case two, there is no separate second load term: the overturning
            ' line repeats the Mtk × dPgJiaoBan form with fresh values.
            Input(nFileNum, dPgJiaoBan)
            Input(nFileNum, lm)
            Input(nFileNum, lb)
            Input(nFileNum, H)
            Input(nFileNum, MTw)
            Input(nFileNum, KJGDB)
            Input(nFileNum, blnResult)
            WriteS_U_D("　　　　倾覆力矩   M&T&=" & Format(Mtk, "###0.000") & "×" & Format(dPgJiaoBan, "###0.000") & "=" & Format(lm, "###0.000") & "kN.m", True, False)
            ' The case-two resisting moment sums three parts (lb, H and MTw), and the total is
            ' read into KJGDB.
            WriteS_U_D("　　　　抗倾覆力矩   M&R&=" & Format(lb, "###0.000") & "+" & Format(H, "###0.000") & "+" & Format(MTw, "###0.000") & "=" & Format(KJGDB, "###0.000") & "kN.m", True, False)
            If blnResult = 1 Then
                SetRed_Color(False)
                WriteS_U_D(" 浇筑时抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
            Else
                SetGreen_Color(False)
                WriteS_U_D(" 浇筑时抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                WriteS_U_D(" 建议采取措施减小水平附加荷载或采用拉杆与结构连接等！", True, True)
                ' Failure in either case clears gblnOpt, the same shared flag that the 2021
                ' routine clears.
                gblnOpt = False
            End If
        End With
        ' Restores default formatting after the last verdict, whether or not that verdict changed
        ' the colour.
        SetDefault(False)

    End Sub
End Class
