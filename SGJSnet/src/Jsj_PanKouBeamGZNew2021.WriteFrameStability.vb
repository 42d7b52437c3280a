' Writes the overall anti-overturning (stability) check for the beam formwork support into the
' rich-text report, using values read one by one from an already-open sequential file.
' WriteFrameStability does no arithmetic: every moment, load and pass/fail flag is computed
' earlier and only formatted here, while gfLiveL_XiShu is the one displayed value taken from
' shared state instead of the file. The check is written only when blnWind is 1; otherwise the
' same number of records is read and discarded, so the file stays in step for whatever reads it
' next. A failed check clears the shared gblnOpt flag.
Imports System.Windows
Imports TxTextControl
Imports DevExpress.XtraEditors.Controls
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Jsj_PanKouBeamGZNew2021
    Inherits ClsBK
    ''' <summary>
    ''' 梁模板稳定性
    ''' </summary>
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim StrTest As String = ""
        ' The first record is read into StrTest and never displayed; it must still be consumed,
        ' because FileSystem.Input reads fields strictly in file order and every later read
        ' depends on that position.
        FileSystem.Input(nFileNum, StrTest)
        With frmTestMyControl.MyRechTxt1
            ' Both branches read exactly 43 numeric fields after StrTest, in the same order and
            ' with the same types, so that either path leaves the file at the same position.
            If blnWind = 1 Then
                .InsertLineString("依据盘扣式规范JGJ 231-2010 和混凝土施工规范GB 50666-2011：", False)
                .InsertLineString("盘扣式梁模板支架应按混凝土浇筑前和混凝土浇筑时两种工况进行抗倾覆验算。", False)
                .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
                WriteS_U_D("        M&T&<M&R&", True)
                WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True)
                WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True)
                .InsertLineString("", False)
                ' These locals are reused across groups with changing meanings: HorizLab is a
                ' divisor in the first formula but the overturning moment result in the two load
                ' cases. Go by read position, not by name.
                Dim SingleZZL As Single
                Dim HorizLab As Single
                Dim nMHeight As Single
                Dim kZai As Single
                Dim nLMZZL As Single

                Dim nNum2 As Integer
                Dim nNumllwWall As Single
                Dim SingleWkSafe As Single
                Dim MthW As Single
                Dim DLHL As Single


                FileSystem.Input(nFileNum, SingleZZL)
                FileSystem.Input(nFileNum, HorizLab)
                FileSystem.Input(nFileNum, nMHeight)
                FileSystem.Input(nFileNum, kZai)
                .InsertLineString("支架自重产生抗倾覆力矩：", False)
                ' Format "###0.000" gives at least one integer digit and three decimals, so 12.5
                ' prints as 12.500 and 0.25 as 0.250. Here nMHeight is printed twice as the two
                ' height factors.
                WriteS_U_D("     M&G1& = 0.9×" & Format(SingleZZL, "###0.000") & "/" & Format(HorizLab, "###0.000") & "×" & Format(nMHeight, "###0.000") & "×" & Format(nMHeight, "###0.000") & "/2 = " & Format(kZai, "###0.000") & "kN.m", True)

                FileSystem.Input(nFileNum, SingleZZL)
                FileSystem.Input(nFileNum, HorizLab)
                FileSystem.Input(nFileNum, nMHeight)
                FileSystem.Input(nFileNum, kZai)
                FileSystem.Input(nFileNum, nLMZZL)
                .InsertLineString("模板自重产生抗倾覆力矩：", False)
                ' Five fields: four factors and the result nLMZZL. The 0.9 factor is fixed text,
                ' not applied to the values.
                WriteS_U_D("     M&G2& = 0.9×" & Format(SingleZZL, "###0.000") & "×" & Format(HorizLab, "###0.000") & "×" & Format(nMHeight, "###0.000") & "×" & Format(kZai, "###0.000") & "/2 = " & Format(nLMZZL, "###0.000") & "kN.m", True)

                FileSystem.Input(nFileNum, SingleZZL)
                FileSystem.Input(nFileNum, HorizLab)
                FileSystem.Input(nFileNum, nMHeight)
                FileSystem.Input(nFileNum, kZai)
                FileSystem.Input(nFileNum, nLMZZL)
                FileSystem.Input(nFileNum, nNumllwWall)
                .InsertLineString("钢筋混凝土自重产生抗倾覆力矩：", False)
                ' Six fields: five factors and the result in nNumllwWall.
                WriteS_U_D("     M&G3& = 0.9×" & Format(SingleZZL, "###0.000") & "×" & Format(HorizLab, "###0.000") & "×" & Format(nMHeight, "###0.000") & "×" & Format(kZai, "###0.000") & "×" & Format(nLMZZL, "###0.000") & "/2 = " & Format(nNumllwWall, "###0.000") & "kN.m", True)

                ' Seven fields for the wind moment: wk and its three factors, then two further
                ' factors and the moment MthW.
                FileSystem.Input(nFileNum, SingleWkSafe)
                FileSystem.Input(nFileNum, HorizLab)
                FileSystem.Input(nFileNum, nMHeight)
                FileSystem.Input(nFileNum, kZai)
                FileSystem.Input(nFileNum, nLMZZL)
                FileSystem.Input(nFileNum, nNumllwWall)
                FileSystem.Input(nFileNum, MthW)
                .InsertLineString("风荷载产生的倾覆力矩：", False)
                WriteS_U_D("     w&k& = " & Format(HorizLab, "###0.000") & "×" & Format(nMHeight, "###0.000") & "×" & Format(kZai, "###0.000") & " = " & Format(SingleWkSafe, "###0.000") & "kN/m2", True)
                ' The coefficient comes from gfLiveL_XiShu with two decimals, not from the file.
                ' SingleWkSafe appears here as the wk value printed on the line above.
                WriteS_U_D("     M&w& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(SingleWkSafe, "###0.000") & "×" & Format(nLMZZL, "###0.000") & "×" & Format(nNumllwWall, "###0.000") & "#2# / 2  = " & Format(MthW, "###0.000") & "kN.m", True)

                FileSystem.Input(nFileNum, SingleWkSafe)
                FileSystem.Input(nFileNum, HorizLab)
                FileSystem.Input(nFileNum, nMHeight)
                FileSystem.Input(nFileNum, kZai)
                FileSystem.Input(nFileNum, nLMZZL)
                FileSystem.Input(nFileNum, nNumllwWall)
                FileSystem.Input(nFileNum, MthW)
                ' The percentage is text only. If the file holds 50 and 1, the output reads
                ' "50.000×2% = 1.000kN"; nothing checks that kZai really equals 2% of
                ' SingleWkSafe.
                .InsertLineString("附加水平荷载产生倾覆力矩(附加水平荷载取永久荷载的2%)：", False)
                WriteS_U_D("     永久荷载(包括支架、梁模板、钢筋混凝土自重)为 " & Format(SingleWkSafe, "###0.000") & "kN", True)
                WriteS_U_D("     附加水平荷载：F&sp& = " & Format(SingleWkSafe, "###0.000") & "×2% = " & Format(kZai, "###0.000") & "kN", True)
                WriteS_U_D("     M&sp& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(kZai, "###0.000") & "×" & Format(nNumllwWall, "###0.000") & " = " & Format(MthW, "###0.000") & "kN.m", True)
                ' DLHL is read once, between the load terms and the two load cases, and serves as
                ' the multiplier of the overturning moment in both cases.
                FileSystem.Input(nFileNum, DLHL)
                .InsertLineString("工况一：混凝土浇筑前", False)

                ' Load case one has six fields: two factors and the product for M_T, two terms and
                ' the sum for M_R, then the integer verdict nNum2.
                FileSystem.Input(nFileNum, SingleZZL)
                FileSystem.Input(nFileNum, HorizLab)
                FileSystem.Input(nFileNum, nMHeight)
                FileSystem.Input(nFileNum, kZai)
                FileSystem.Input(nFileNum, nLMZZL)
                FileSystem.Input(nFileNum, nNum2)

                WriteS_U_D("　　　　倾覆力矩   M&T&=" & Format(DLHL, "###0.000") & "×" & Format(SingleZZL, "###0.000") & "=" & Format(HorizLab, "###0.000") & "kN.m", True)
                WriteS_U_D("　　　　抗倾覆力矩 M&R&=" & Format(nMHeight, "###0.000") & "+" & Format(kZai, "###0.000") & "=" & Format(nLMZZL, "###0.000") & "kN.m", True)
                ' The verdict is taken only from the flag in the file; the displayed M_T and M_R
                ' are not compared here. Only the value 1 passes, and any other value, including
                ' 0, is reported as a failure.
                If nNum2 = 1 Then
                    SetRed_Color()
                    WriteS_U_D(" 浇筑前抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True)
                Else
                    SetGreen_Color()
                    WriteS_U_D(" 浇筑前抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    WriteS_U_D(" 建议增加梁模板支架宽度或采取其他措施增加抗倾覆力！", True, True)
                    ' This method never sets gblnOpt back to True, so a failure in either load
                    ' case leaves it False for later readers.
                    gblnOpt = False
                End If
                ' SetDefault is called after each verdict, whichever color helper was used, before
                ' more text is written.
                SetDefault()
                .InsertLineString("工况二：混凝土浇筑时", False)

                ' Load case two has one more field than case one, because M_R sums three terms;
                ' the verdict flag is still read last.
                FileSystem.Input(nFileNum, SingleZZL)
                FileSystem.Input(nFileNum, HorizLab)
                FileSystem.Input(nFileNum, nMHeight)
                FileSystem.Input(nFileNum, kZai)
                FileSystem.Input(nFileNum, nLMZZL)
                FileSystem.Input(nFileNum, nNumllwWall)
                FileSystem.Input(nFileNum, nNum2)
                WriteS_U_D("　　　　倾覆力矩   M&T&=" & Format(DLHL, "###0.000") & "×" & Format(SingleZZL, "###0.000") & "=" & Format(HorizLab, "###0.000") & "kN.m", True)
                WriteS_U_D("　　　　抗倾覆力矩   M&R&=" & Format(nMHeight, "###0.000") & "+" & Format(kZai, "###0.000") & "+" & Format(nLMZZL, "###0.000") & "=" & Format(nNumllwWall, "###0.000") & "kN.m", True)
                ' Same rule as load case one: nNum2 = 1 is the only passing value.
                If nNum2 = 1 Then
                    SetRed_Color()
                    WriteS_U_D(" 浇筑时抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True)
                Else
                    SetGreen_Color()
                    WriteS_U_D(" 浇筑时抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    WriteS_U_D(" 建议采取措施减小水平附加荷载或采用拉杆与结构连接等！", True, True)
                    ' Case two clears the same shared flag, so a report where either case fails
                    ' ends with gblnOpt False.
                    gblnOpt = False
                End If
                SetDefault()
            Else
                Dim SingleZZL As Single
                Dim HorizLab As Single
                Dim nMHeight As Single
                Dim kZai As Single
                Dim nLMZZL As Single
                Dim nNum2 As Integer
                Dim nNumllwWall As Single
                Dim MthW As Single
                Dim DLHL As Single

                ''把不用的数据读取出来
                FileSystem.Input(nFileNum, SingleZZL)
                ' The reads follow the branch above group by group (4, 5, 6, 7, 7, one for DLHL,
                ' then 6 and 7); a field added there must be added here at the same position.
                FileSystem.Input(nFileNum, HorizLab)
                FileSystem.Input(nFileNum, nMHeight)
                FileSystem.Input(nFileNum, kZai)
                FileSystem.Input(nFileNum, SingleZZL)
                FileSystem.Input(nFileNum, HorizLab)
                FileSystem.Input(nFileNum, nMHeight)
                FileSystem.Input(nFileNum, kZai)
                FileSystem.Input(nFileNum, nLMZZL)
                FileSystem.Input(nFileNum, SingleZZL)
                FileSystem.Input(nFileNum, HorizLab)
                FileSystem.Input(nFileNum, nMHeight)
                FileSystem.Input(nFileNum, kZai)
                FileSystem.Input(nFileNum, nLMZZL)
                FileSystem.Input(nFileNum, nNumllwWall)
                FileSystem.Input(nFileNum, SingleZZL)
                FileSystem.Input(nFileNum, HorizLab)
                FileSystem.Input(nFileNum, nMHeight)
                FileSystem.Input(nFileNum, kZai)
                FileSystem.Input(nFileNum, nLMZZL)
                FileSystem.Input(nFileNum, nNumllwWall)
                FileSystem.Input(nFileNum, MthW)
                FileSystem.Input(nFileNum, SingleZZL)
                FileSystem.Input(nFileNum, HorizLab)
                FileSystem.Input(nFileNum, nMHeight)
                FileSystem.Input(nFileNum, kZai)
                FileSystem.Input(nFileNum, nLMZZL)
                FileSystem.Input(nFileNum, nNumllwWall)
                FileSystem.Input(nFileNum, MthW)
                FileSystem.Input(nFileNum, DLHL)
                FileSystem.Input(nFileNum, SingleZZL)
                FileSystem.Input(nFileNum, HorizLab)
                FileSystem.Input(nFileNum, nMHeight)
                FileSystem.Input(nFileNum, kZai)
                FileSystem.Input(nFileNum, nLMZZL)
                ' nNum2 is declared Integer in both branches, so this field is read with the same
                ' type as in the wind branch.
                FileSystem.Input(nFileNum, nNum2)
                FileSystem.Input(nFileNum, SingleZZL)
                FileSystem.Input(nFileNum, HorizLab)
                FileSystem.Input(nFileNum, nMHeight)
                FileSystem.Input(nFileNum, kZai)
                FileSystem.Input(nFileNum, nLMZZL)
                FileSystem.Input(nFileNum, nNumllwWall)
                FileSystem.Input(nFileNum, nNum2)
                ' Only this notice is written when wind is not considered; no verdict is shown and
                ' gblnOpt is left unchanged.
                WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True)
                SetDefault()
            End If
        End With


    End Sub

End Class
