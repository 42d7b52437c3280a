' Writes the overall anti-overturning check and the foundation bearing-capacity check for a
' disk-lock beam formwork support into the rich-text report control frmTestMyControl.MyRechTxt1.
' The values come from an already open sequential file through Input, in a fixed order that must
' match the order in which they were stored. Every branch reads the same number of fields whether
' it prints or not, so the file position stays aligned for the next section. Pass or fail comes
' from flags read from the file. A flag of 1 prints the passing text; any other value prints
' failure advice and sets the shared gblnOpt to False.
Partial Public Class Jsj_PanKouBeamNew2021
Inherits ClsBK
    '第一部分  整体稳定性    风荷载  抗倾覆
    '抗倾覆计算
    Public Sub WriteFrameStability_2021(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim sName As String = ""            '保存语句前的判断变量
        Dim windLoad As Single              '风荷载

        ' These locals are positional slots, not fixed quantities: each group of reads refills
        ' them with whatever value sits at that place in the record, so a variable's name says
        ' nothing about what it holds in later groups.
        Dim Ln1 As Single                   '横向间距
        Dim Ln2 As Single                   '纵向间距
        Dim ggPanKouBeamBs As Single       '盘扣式梁支架部署宽度
        Dim ggPanKouBeamTotalHeavy As Single    '盘扣式支架的总重量
        Dim slabsT0 As Single               '模板自重  单位：kN/m^2
        Dim slabsH0 As Single               '混凝土板厚  单位：m
        ' Read once in each branch and never printed in this method; the read only keeps the file
        ' position in step.
        Dim PanKouBeamSlabNerFun As Single   ' 盘扣式支架整体受力标志
        Dim blnResult As Integer            '验算结论

        Input(nFileNum, sName)
        ' The test begins with False And, so it is always False: the message never shows and the
        ' Else branch always runs, while the header read just above still moves the file past that
        ' field.
        If False And sName <> "Stability_Frame:" Then         '在写入文件时是把sName写入的
            MsgBox("整体抗倾覆2计算结果参数传输出错！")
        Else
            With frmTestMyControl.MyRechTxt1
                ' When blnWind is not 1, the Else branch reads the same 44 fields in the same
                ' order without printing any of them.
                If blnWind = 1 Then
                    .InsertLineString("依据盘扣式规范JGJ/T231-2021 和混凝土施工规范GB 50666-2011：", False)
                    .InsertLineString("盘扣式梁模板支架应按混凝土浇筑前和混凝土浇筑时两种工况进行抗倾覆验算。", False)
                    .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
                    WriteS_U_D("        γ&0&M&T&<M&R&", True, False)
                    WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
                    WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
                    .InsertLineString("", False)

                    ' The first group has four fields, and the fourth is the moment printed after
                    ' the equals sign; for example, 1.5 formatted with "###0.000" prints as
                    ' "1.500".
                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, ggPanKouBeamBs)
                    Input(nFileNum, ggPanKouBeamTotalHeavy)
                    .InsertLineString("支架自重产生抗倾覆力矩：", False)
                    ' The expression is only text built from the values as read; nothing is
                    ' recomputed here, so the result shown is whatever the file holds in that
                    ' position.
                    WriteS_U_D("     M&G1& = 0.9×" + Format(Ln1, "###0.000") + "/" + Format(Ln2, "###0.000") + "×" + Format(ggPanKouBeamBs, "###0.000") + "×" + Format(ggPanKouBeamBs, "###0.000") + "/2 = " + Format(ggPanKouBeamTotalHeavy, "###0.000") + "kN.m", True, False)

                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, ggPanKouBeamBs)
                    Input(nFileNum, ggPanKouBeamTotalHeavy)
                    Input(nFileNum, slabsT0)
                    .InsertLineString("模板自重产生抗倾覆力矩：", False)
                    WriteS_U_D("     M&G2& = 0.9×" + Format(Ln1, "###0.000") + "×" + Format(Ln2, "###0.000") + "×" + Format(ggPanKouBeamBs, "###0.000") + "×" + Format(ggPanKouBeamTotalHeavy, "###0.000") + "/2 = " + Format(slabsT0, "###0.000") + "kN.m", True, False)

                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, ggPanKouBeamBs)
                    Input(nFileNum, ggPanKouBeamTotalHeavy)
                    Input(nFileNum, slabsT0)
                    Input(nFileNum, slabsH0)
                    .InsertLineString("钢筋混凝土自重产生抗倾覆力矩：", False)
                    WriteS_U_D("     M&G3& = 0.9×" + Format(Ln1, "###0.000") + "×" + Format(Ln2, "###0.000") + "×" + Format(ggPanKouBeamBs, "###0.000") + "×" + Format(ggPanKouBeamTotalHeavy, "###0.000") + "×" + Format(slabsT0, "###0.000") + "/2 = " + Format(slabsH0, "###0.000") + "kN.m", True, False)

                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, ggPanKouBeamBs)
                    Input(nFileNum, ggPanKouBeamTotalHeavy)
                    Input(nFileNum, slabsT0)
                    Input(nFileNum, slabsH0)
                    ' This group has seven fields; the first value becomes w_k, and the last
                    ' becomes the moment that ends the M_w line.
                    Input(nFileNum, windLoad)              '风荷载产生倾覆力矩
                    .InsertLineString("风荷载产生的倾覆力矩：", False)
                    WriteS_U_D("     w&k& = " + Format(Ln2, "###0.000") + "×" + Format(ggPanKouBeamBs, "###0.000") + "×" + Format(ggPanKouBeamTotalHeavy, "###0.000") + " = " + Format(Ln1, "###0.000") + "kN/m2", True, False)
                    ' gfLiveL_XiShu is not read from the file but taken from shared state at call
                    ' time, and it is printed with two decimals.
                    WriteS_U_D("     M&w& = " + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(Ln1, "###0.000") + "×" + Format(slabsT0, "###0.000") + "×" + Format(slabsH0, "###0.000") + "#2# / 2  = " + Format(windLoad, "###0.000") + "kN.m", True, False)

                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, ggPanKouBeamBs)
                    Input(nFileNum, ggPanKouBeamTotalHeavy)
                    Input(nFileNum, slabsT0)
                    Input(nFileNum, slabsH0)
                    Input(nFileNum, windLoad)              '风荷载产生倾覆力矩
                    ' The 2% appears only in the text; both the permanent load and the additional
                    ' horizontal force are read as fields, not computed from each other.
                    .InsertLineString("附加水平荷载产生倾覆力矩(附加水平荷载取永久荷载的2%)：", False)
                    WriteS_U_D("     永久荷载(包括支架、梁模板、钢筋混凝土自重)为 " + Format(Ln1, "###0.000") + "kN", True, False)
                    WriteS_U_D("     附加水平荷载：F&sp& = " + Format(Ln1, "###0.000") + "×2% = " + Format(ggPanKouBeamTotalHeavy, "###0.000") + "kN", True, False)
                    WriteS_U_D("     M&sp& = " + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(ggPanKouBeamTotalHeavy, "###0.000") + "×" + Format(slabsH0, "###0.000") + " = " + Format(windLoad, "###0.000") + "kN.m", True, False)

                    Input(nFileNum, PanKouBeamSlabNerFun)

                    ' Each case group ends with its pass flag, read into blnResult after the
                    ' moment values it prints.
                    .InsertLineString("工况一：混凝土浇筑前", False)
                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, ggPanKouBeamBs)
                    Input(nFileNum, ggPanKouBeamTotalHeavy)
                    Input(nFileNum, slabsT0)
                    Input(nFileNum, blnResult)
                    ' gfImp_XiShu comes from shared state, not from this group of fields.
                    WriteS_U_D("　　　　倾覆力矩 γ&0&M&T&=" + Format(gfImp_XiShu, "###0.000") + "×" + Format(Ln1, "###0.000") + "=" + Format(Ln2, "###0.000") + "kN.m", True, False)
                    WriteS_U_D("　　　　抗倾覆力矩 M&R&=" + Format(ggPanKouBeamBs, "###0.000") + "+" + Format(ggPanKouBeamTotalHeavy, "###0.000") + "=" + Format(slabsT0, "###0.000") + "kN.m", True, False)
                    ' Only a value of exactly 1 counts as passing; 0 or any other value takes the
                    ' failure path.
                    If blnResult = 1 Then           ' 表示架体受力是否安全
                        SetRed_Color(False)
                        WriteS_U_D(" 浇筑前抗倾覆验算 γ&0&M&T& < M&R&，满足整体稳定性要求！", True, False)
                    Else
                        SetGreen_Color(False)
                        WriteS_U_D(" 浇筑前抗倾覆验算 γ&0&M&T& > M&R&，不满足整体稳定性要求！", True, True)
                        WriteS_U_D(" 建议增加梁模板支架宽度或采取其他措施增加抗倾覆力！", True, True)
                        ' This method only ever sets gblnOpt to False, never back to True, so one
                        ' failed check here leaves it False for later sections.
                        gblnOpt = False
                    End If
                    ' Resets the text colour chosen in either branch before the next case heading
                    ' is written.
                    SetDefault(False)
                    .InsertLineString("工况二：混凝土浇筑时", False)
                    ' Unlike the first case, the wind moment comes first in this group of eight,
                    ' so reading in any other order would shift every value.
                    Input(nFileNum, windLoad)              '风荷载产生倾覆力矩
                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, ggPanKouBeamBs)
                    Input(nFileNum, ggPanKouBeamTotalHeavy)
                    Input(nFileNum, slabsT0)
                    Input(nFileNum, slabsH0)
                    Input(nFileNum, blnResult)
                    WriteS_U_D("　　　　倾覆力矩 γ&0&M&T&=" + Format(gfImp_XiShu, "###0.000") + "×(" + Format(windLoad, "###0.000") + "+" + Format(Ln1, "###0.000") + ")=" + Format(Ln2, "###0.000") + "kN.m", True, False)
                    WriteS_U_D("　　　　抗倾覆力矩   M&R&=" + Format(ggPanKouBeamBs, "###0.000") + "+" + Format(ggPanKouBeamTotalHeavy, "###0.000") + "+" + Format(slabsT0, "###0.000") + "=" + Format(slabsH0, "###0.000") + "kN.m", True, False)
                    If blnResult = 1 Then           ' 表示架体受力是否安全
                        SetRed_Color(False)
                        WriteS_U_D(" 浇筑时抗倾覆验算 γ&0&M&T& < M&R&，满足整体稳定性要求！", True, False)
                    Else
                        SetGreen_Color(False)
                        WriteS_U_D(" 浇筑时抗倾覆验算 γ&0&M&T& > M&R&，不满足整体稳定性要求！", True, True)
                        WriteS_U_D(" 建议采取措施减小水平附加荷载或采用拉杆与结构连接等！", True, True)
                        gblnOpt = False
                    End If
                    SetDefault(False)
                Else
                    ' These silent reads mirror the printed branch group for group (4, 5, 6, 7, 7,
                    ' 1, 6, 8 fields), so the next section starts at the right field.
                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, ggPanKouBeamBs)
                    Input(nFileNum, ggPanKouBeamTotalHeavy)

                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, ggPanKouBeamBs)
                    Input(nFileNum, ggPanKouBeamTotalHeavy)
                    Input(nFileNum, slabsT0)

                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, ggPanKouBeamBs)
                    Input(nFileNum, ggPanKouBeamTotalHeavy)
                    Input(nFileNum, slabsT0)
                    Input(nFileNum, slabsH0)

                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, ggPanKouBeamBs)
                    Input(nFileNum, ggPanKouBeamTotalHeavy)
                    Input(nFileNum, slabsT0)
                    Input(nFileNum, slabsH0)
                    Input(nFileNum, windLoad)

                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, ggPanKouBeamBs)
                    Input(nFileNum, ggPanKouBeamTotalHeavy)
                    Input(nFileNum, slabsT0)
                    Input(nFileNum, slabsH0)
                    Input(nFileNum, windLoad)

                    Input(nFileNum, PanKouBeamSlabNerFun)

                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, ggPanKouBeamBs)
                    Input(nFileNum, ggPanKouBeamTotalHeavy)
                    Input(nFileNum, slabsT0)
                    Input(nFileNum, blnResult)

                    Input(nFileNum, windLoad)
                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, ggPanKouBeamBs)
                    Input(nFileNum, ggPanKouBeamTotalHeavy)
                    Input(nFileNum, slabsT0)
                    Input(nFileNum, slabsH0)
                    Input(nFileNum, blnResult)

                    ' Only this notice appears when wind is not considered; all the values read
                    ' above are discarded.
                    WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)
                    SetDefault(False)
                End If
            End With
        End If
    End Sub
    '抗倾覆计算
    Public Sub WriteFrameStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim sName As String = ""            '保存语句前的判断变量
        Dim windLoad As Single              '风荷载

        Dim Ln1 As Single                   '横向间距
        Dim Ln2 As Single                   '纵向间距
        Dim ggPanKouBeamBs As Single       '盘扣式梁支架部署宽度
        Dim ggPanKouBeamTotalHeavy As Single    '盘扣式支架的总重量
        Dim slabsT0 As Single               '模板自重  单位：kN/m^2
        Dim slabsH0 As Single               '混凝土板厚  单位：m
        Dim PanKouBeamSlabNerFun As Integer   ' 盘扣式支架整体受力标志

        Input(nFileNum, sName)
        ' As in the 2021 method, the always-False test means the Else branch always runs after the
        ' header is read.
        If False And sName <> "Stability_Frame:" Then         '在写入文件时是把sName写入的
            MsgBox("整体抗倾覆0计算结果参数传输出错！")
        Else
            With frmTestMyControl.MyRechTxt1
                ' The wind branch consumes ten fields (seven, then two, then the flag), and the
                ' Else branch reads the same ten.
                If blnWind = 1 Then
                    .InsertLineString("依据规范GB51210,盘扣式模板支架应进行整体抗倾覆验算。", False)
                    .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
                    WriteS_U_D("        M&T&<M&R&", True, False)
                    WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
                    WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
                    WriteSpace(16, False)
                    ' strPath is joined directly to the relative image path, so it has to end with
                    ' a path separator.
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-Stability.bmp", 100, 100, True, False)
                    SetDefault(False)
                    .InsertLineString("", False)

                    ' The first of seven fields fills windLoad, and that one value appears three
                    ' times in the printed M_R expression.
                    Input(nFileNum, windLoad)              '风荷载产生倾覆力矩
                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, ggPanKouBeamBs)
                    Input(nFileNum, ggPanKouBeamTotalHeavy)
                    Input(nFileNum, slabsT0)
                    Input(nFileNum, slabsH0)
                    ' Only this line computes anything: Ln2 / Ln1 / ggPanKouBeamBs. For example,
                    ' 12 / 2 / 3 = 2 prints as "2.000". Single division by zero gives Infinity or
                    ' NaN rather than an exception, and that result is what would be formatted.
                    WriteS_U_D("抗倾覆力矩 M&R&=" + Format(windLoad, "###0.000") + "#2#×" + Format(Ln1, "###0.000") + "×(" + Format(Ln2 / Ln1 / ggPanKouBeamBs, "###0.000") + "+" + Format(ggPanKouBeamTotalHeavy, "###0.000") + ")+2×(" + Format(slabsT0, "###0.000") + "×" + Format(windLoad, "###0.000") + "×" + Format(Ln1, "###0.000") + ")×" + Format(windLoad, "###0.000") + "/2=" + Format(slabsH0, "###0.000") + "kN.m", True, False)

                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    ' The factor 3 is literal text, while gfImp_XiShu comes from shared state; the
                    ' two fields read just above fill the remaining slots.
                    WriteS_U_D("倾覆力矩 M&T&=3×" + Format(gfImp_XiShu, "###0.000") + "×" + Format(Ln1, "###0.000") + " = " + Format(Ln2, "###0.000") + "kN.m", True, False)

                    ' Read as an Integer here, whereas the 2021 method reads its flag of the same
                    ' name into a Single.
                    Input(nFileNum, PanKouBeamSlabNerFun)              '盘扣式支架架海受力是否安全的标志
                    ' A value of 1 prints the passing line; any other value prints failure advice
                    ' and clears gblnOpt.
                    If PanKouBeamSlabNerFun = 1 Then           ' 表示架体受力是否安全
                        SetRed_Color(False)
                        WriteS_U_D(" 盘扣支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
                    Else
                        SetGreen_Color(False)
                        WriteS_U_D(" 盘扣支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                        WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                        gblnOpt = False
                    End If
                    SetDefault(False)
                Else
                    ' Reads the same ten fields in the same order as the wind branch, only to stay
                    ' aligned with the file.
                    Input(nFileNum, windLoad)              '风荷载产生倾覆力矩
                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, ggPanKouBeamBs)
                    Input(nFileNum, ggPanKouBeamTotalHeavy)
                    Input(nFileNum, slabsT0)
                    Input(nFileNum, slabsH0)
                    Input(nFileNum, Ln1)
                    Input(nFileNum, Ln2)
                    Input(nFileNum, PanKouBeamSlabNerFun)
                    WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)
                    SetDefault(False)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Prints the foundation pressure check from nine fields read in order: a header, P0 twice, N1,
    ''' A0, Fj, kc, Fk and the pass flag.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        '盘扣式支架基础承载力验算
        Dim sName As String = ""             '保存语句前的判断变量
        Dim P0 As Single                    '基础底面的平均压力
        Dim N1 As Single                    '上部结构传至基础顶面的轴向力设计值
        Dim A0 As Single                    '基础底面面积
        Dim Fj As Single                    '地基承载力设计值
        Dim kc As Single                    '脚手架地基承载力调整系数
        Dim Fk As Single                    '地基承载力特征值
        Dim blnResult As Integer            '验算结论

        ' The header is read without any check, only to move past it.
        Input(nFileNum, sName)
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, P0)
            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            .InsertLineString("", False)
            .InsertString("                   p ≤ f", False)
            WriteDownNote("g", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' The record holds p twice: this second read replaces the first, and only this value
            ' is printed.
            Input(nFileNum, P0)
            .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False)
            WriteUpNote("2", False)
            ' The relation p = N/A is text only; p, N and A are each printed as read, with two
            ' decimals, so the method does not check that they agree.
            .InsertString(")，p = N/A；p = " & Format(P0, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, N1)
            .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " + Format(N1, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, A0)                 '基础底面面积
            .InsertString("      A", False)
            .InsertString(" —— 基础底面面积 (m", False)
            WriteUpNote("2", False)
            .InsertString(")；A", False)
            .InsertString(" = " + Format(A0, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, Fj)                     '地基承载力设计值
            .InsertString("     f", False)
            WriteDownNote("g", False)
            .InsertString(" —— 地基承载力设计值 (kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；f", False)
            WriteDownNote("g", False)
            .InsertString(" = " + Format(Fj, "###0.00"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' Likewise f_g = k_c × f_gk is shown but not evaluated; Fj, kc and Fk are independent
            ' fields from the file.
            .InsertString("地基承载力设计值应按下式计算", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("                   f", False)
            WriteDownNote("g", False)
            .InsertString(" = k", False)
            WriteDownNote("c", False)
            .InsertString(" × f", False)
            WriteDownNote("gk", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, kc)                     '脚手架地基承载力调整系数
            .InsertString("其中  k", False)
            WriteDownNote("c", False)
            .InsertString(" —— 脚手架地基承载力调整系数；k", False)
            WriteDownNote("c", False)
            .InsertString(" = " & Format(kc, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, Fk)                     '地基承载力特征值
            .InsertString("     f", False)
            WriteDownNote("gk", False)
            .InsertString(" —— 地基承载力特征值；f", False)
            WriteDownNote("gk", False)
            .InsertString(" = " & Format(Fk, "###0.00"), False)
            .InsertLineString("", False)

            ' The last field is the verdict: 1 writes the passing sentence, and any other value
            ' writes the advice and clears gblnOpt.
            Input(nFileNum, blnResult)
            If blnResult = 1 Then
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            ' Restores default formatting so later report text does not inherit styling from the
            ' verdict line.
            SetDefault(False)
        End With
    End Sub
End Class
