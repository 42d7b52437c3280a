' Writes the beam-bottom and frame anti-overturning sections of a calculation report into the
' rich-text control frmTestMyControl.MyRechTxt1. The numbers shown are read from an open
' sequential input file rather than computed here. Cal_Beam_Down_WoodTuo uses a layout code to
' choose which sub-reports to emit, and passes the same file number to each writer it calls, so
' each writer consumes its own run of records. WriteFrameStability reads and formats the
' self-weight, wind and horizontal-load moments and the results of two load cases. Both methods
' depend on the file cursor, so the file must hold its values in exactly the order they are read
' here.
Imports TXTextControl

Imports UniteText
Imports CT = UniteText.CommandType
Imports Xceed.Document.NET
Imports Xceed.Words.NET


Partial Public Class Jsj_SMB_High_SP
    Inherits ClsBK

    '主要适应于梁板一体的顶托梁选择的类型判断
    Private Sub Cal_Beam_Down_WoodTuo(nFileNum As Integer, nTP_Zhi As Integer, strWork As String, strPath As String)
        '梁底木方及钢管
        '画梁板一体梁下部木方或钢管计算书、大样或施工布置示意图

        Dim strL As String

        ' Consumes one record before any output. Its content is not used, but reading it moves the
        ' cursor past it before the writers below read their records.
        Input(nFileNum, strL)

        With frmTestMyControl.MyRechTxt1

            ' Cases are tested in order. Codes 4, 5 and anything above 9 match no branch, so only
            ' the leading record is consumed and nothing is written.
            Select Case nTP_Zhi

                Case 7 '布置木方和顶托梁
                    Call SetBlackBold(False)
                    .InsertString("（一）梁底木方计算", False)
                    .InsertLineString("", False)
                    Call SetDefault(False)


                    ' Write_MB_ProduceA runs before WriteBookFunction(3), so its records must come
                    ' before the joist records in the file; case 9 uses the same pair in the same
                    ' order.
                    Call Write_MB_ProduceA(nFileNum, strWork)

                    Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1.0, False)

                    Call SetBlackBold(False)
                    .InsertString("（二）梁底顶托梁计算", False)
                    .InsertLineString("", False)
                    Call SetDefault(False)
                    ' The support-beam section reads after the joist section, so swapping these
                    ' two calls would hand each writer the other's records.
                    Call ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1.0, False)




                    '*******************************************
                Case Is <= 3, 8 '只布置木方

                    Call SetBlackBold(False)
                    .InsertString("  梁底木方计算", False)
                    .InsertLineString("", False)
                    Call SetDefault(False)
                    ' Codes 3 and below and code 8 write only the joist part, using mode 4, the
                    ' same mode case 9 uses for its second layer.
                    Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1.0, False)

                    '*******************************************
                Case 9 '上木方下钢管
                    Call SetBlackBold(False)
                    .InsertString("（一）上层木方计算", False)
                    .InsertLineString("", False)
                    Call SetDefault(False)


                    Call Write_MB_ProduceA(nFileNum, strWork)

                    Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1.0, False)

                    Call SetBlackBold(False)
                    .InsertString("（二）下层木方计算", False)
                    .InsertLineString("", False)
                    Call SetDefault(False)

                    Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1.0, False)

                    '*******************************************
                Case Is = 6 '只布置顶托梁
                    Call SetBlackBold(False)
                    .InsertString(" 梁底顶托梁计算", False)
                    .InsertLineString("", False)
                    Call SetDefault(False)
                    ' The support-beam-only layout runs mode 13 alone, with no Write_MB_ProduceA
                    ' step before it.
                    Call ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, 1.0, False)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' 支架的抗倾覆验算：1、浇筑前检查（只有模板、混凝土板和钢筋的重量、支架自重、施工人员和设备的重量、风荷载），2、浇筑时工况
    ''' </summary>
    ''' <param name="nFileNum"></param>
    ''' <param name="nType"></param>
    ''' <param name="strPath"></param>
    ''' <remarks>这个应该算为整体稳定性验算里面</remarks>
    Public Sub WriteFrameStability(nFileNum As Integer, nType As Long, strPath As String)

        ' These Single variables are reused from section to section with different meanings. Each
        ' holds whatever the most recent Input put in it, so a name does not describe its value at
        ' a given step.
        Dim L As Single, ST_Zcd As Single, ST_Zkd As Single, ST_Zmuban As Single, ST_Zgz As Single
        Dim M_Zjz As Single
        Dim M_Mb As Single
        Dim M_Hn As Single
        Dim M_Feng As Single
        ' Km is the pass flag read at the end of each load case: 1 means the check passed, and any
        ' other value means it failed.
        Dim Km As Integer
        Dim strL As String

        '***************************************
        Input(nFileNum, strL)
        With frmTestMyControl.MyRechTxt1
            '************************************************
            .InsertLineString("依据《石油化工设备混凝土基础工程施工技术规程》SH/T 3608-2011：模板支架应按混凝土浇筑前和混凝土浇筑时两种工况进行抗倾覆验算。", False)

            .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
            WriteS_U_D("        k&q&M&sk&<M&RK&", True, False)
            WriteS_U_D("式中： M&sk&－支架的倾覆力矩设计值；", True, False)
            WriteS_U_D("　　　 M&RK&－支架的抗倾覆力矩设计值。", True, False)
            WriteS_U_D("　　　 k&q&－抗倾覆安全系数，不应小于1.4。", True, False)
            .InsertLineString("", False)

            ' The first block reads four values. L is printed twice, once in the weight term and
            ' once as the lever arm. The resulting moment is read from the file rather than
            ' computed.
            Input(nFileNum, L)
            Input(nFileNum, ST_Zcd)
            Input(nFileNum, ST_Zkd)
            Input(nFileNum, ST_Zmuban)
            .InsertLineString("支架自重产生抗倾覆力矩：", False)

            ' The format ###0.000 always prints three decimals and at least one integer digit,
            ' e.g. 2.5 prints as 2.500, 0.5 as 0.500 and 1234.5678 as 1234.568.
            WriteS_U_D("     M&G1& = γ&0&G&支&B&支&/2 = 1.0×(" + Format(ST_Zcd, "###0.000") + "×" + Format(L, "###0.000") + "/" + Format(ST_Zkd, "###0.000") + ")×" + Format(L, "###0.000") + "/2 = " + Format(ST_Zmuban, "###0.000") + "kN.m", True, False)


            ' Five values: the four factors in formula order, then the moment.
            Input(nFileNum, ST_Zcd)
            Input(nFileNum, ST_Zkd)
            Input(nFileNum, ST_Zmuban)
            Input(nFileNum, ST_Zgz)
            Input(nFileNum, M_Zjz)
            .InsertLineString("模板自重产生抗倾覆力矩：", False)

            WriteS_U_D("     M&G2& = γ&0&qB&模&L&a&B&支&/2 = 1.0×" + Format(ST_Zcd, "###0.000") + "×" + Format(ST_Zkd, "###0.000") + "×" + Format(ST_Zmuban, "###0.000") + "×" + Format(ST_Zgz, "###0.000") + "/2 = " + Format(M_Zjz, "###0.000") + "kN.m", True, False)

            ' Six values: the five factors in formula order, then the moment.
            Input(nFileNum, ST_Zcd)
            Input(nFileNum, ST_Zkd)
            Input(nFileNum, ST_Zmuban)
            Input(nFileNum, ST_Zgz)
            Input(nFileNum, M_Zjz)
            Input(nFileNum, M_Mb)
            .InsertLineString("钢筋混凝土自重产生抗倾覆力矩：", False)

            WriteS_U_D("     M&G3& =γ&0&GB&模&hL&a&B&支&/2 = 1.0×" + Format(ST_Zcd, "###0.000") + "×" + Format(ST_Zkd, "###0.000") + "×" + Format(ST_Zmuban, "###0.000") + "×" + Format(ST_Zgz, "###0.000") + "×" + Format(M_Zjz, "###0.000") + "/2 = " + Format(M_Mb, "###0.000") + "kN.m", True, False)


            '计算模板高位时，需要计算风荷载的倾覆力矩
            Input(nFileNum, ST_Zcd)
            ' Seven values. The wind pressure wk comes first, although it is printed at the end of
            ' its line. Next come w0, μz and μs, then La, H and the wind moment, which feed the
            ' second line.
            Input(nFileNum, ST_Zkd)
            Input(nFileNum, ST_Zmuban)
            Input(nFileNum, ST_Zgz)
            Input(nFileNum, M_Zjz)
            Input(nFileNum, M_Mb)
            Input(nFileNum, M_Hn)

            .InsertLineString("风荷载产生的倾覆力矩：", False)

            WriteS_U_D("     w&k& =w&0&u&z&u&s&= " + Format(ST_Zkd, "###0.000") + "×" + Format(ST_Zmuban, "###0.000") + "×" + Format(ST_Zgz, "###0.000") + " = " + Format(ST_Zcd, "###0.000") + "kN/m2", True, False)

            WriteS_U_D("     M&w& = w&k&L&a&H#2#/2 = " + Format(ST_Zcd, "###0.000") + "×" + Format(M_Zjz, "###0.000") + "×" + Format(M_Mb, "###0.000") + "#2# / 2  = " + Format(M_Hn, "###0.000") + "kN.m", True, False)

            ' Five values. The moment line prints the first, second and fourth as Fs, La and H,
            ' and the fifth as the result.
            Input(nFileNum, ST_Zcd)
            Input(nFileNum, ST_Zkd)
            Input(nFileNum, ST_Zmuban)
            Input(nFileNum, ST_Zgz)
            Input(nFileNum, M_Zjz)

            .InsertLineString("附加水平荷载产生倾覆力矩(附加水平荷载取钢筋混凝土重量的2%)：", False)

            WriteS_U_D("     M&sp& = F&s&L&a&H = " + Format(ST_Zcd, "###0.000") + "×" + Format(ST_Zkd, "###0.000") + "×" + Format(ST_Zgz, "###0.000") + " = " + Format(M_Zjz, "###0.000") + "kN.m", True, False)

            .InsertLineString("计算中考虑结构重要性系数的影响。", False)
            .InsertLineString("", False)


            '混凝土浇筑前
            Input(nFileNum, M_Feng)

            .InsertLineString("工况一：混凝土浇筑前", False)
            ' M_Feng, read just before this heading, is the safety factor kq. It is reused
            ' unchanged as the multiplier in both load cases.
            Input(nFileNum, ST_Zcd)
            Input(nFileNum, ST_Zkd)
            Input(nFileNum, ST_Zmuban)
            Input(nFileNum, ST_Zgz)
            Input(nFileNum, M_Zjz)
            ' Km comes last in each case, after the moment values.
            Input(nFileNum, Km)

            WriteS_U_D("　　　　倾覆力矩  k&q&M&sk&=" + Format(M_Feng, "###0.000") + "×" + Format(ST_Zcd, "###0.000") + "=" + Format(ST_Zkd, "###0.000") + "kN.m", True, False)

            ' Before pouring, the resisting moment is shown as the sum of two components.
            WriteS_U_D("　　　　抗倾覆力矩   M&RK&=" + Format(ST_Zmuban, "###0.000") + "+" + Format(ST_Zgz, "###0.000") + "=" + Format(M_Zjz, "###0.000") + "kN.m", True, False)

            ' A pass is printed in red and a failure in green. A failure also clears gblnOpt,
            ' while a pass leaves it as it was, so an earlier failure stays recorded.
            If Km = 1 Then
                SetRed_Color(False)
                Call WriteS_U_D(" 浇筑前抗倾覆验算  k&q&M&sk& <M&RK&，满足整体稳定性要求！", True, False)
            Else
                SetGreen_Color(False)
                Call WriteS_U_D(" 浇筑前抗倾覆验算  k&q&M&sk& > M&RK&，不满足整体稳定性要求！建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                gblnOpt = False
            End If
            ' Restores the default style after either branch so that the next heading is not
            ' coloured.
            SetDefault(False)

            '混凝土浇筑时
            .InsertLineString("工况二：混凝土浇筑时", False)
            ' Seven values. The second case adds a third resisting component, so the sum moves to
            ' M_Mb and Km is read one position later than in the first case.
            Input(nFileNum, ST_Zcd)
            Input(nFileNum, ST_Zkd)
            Input(nFileNum, ST_Zmuban)
            Input(nFileNum, ST_Zgz)
            Input(nFileNum, M_Zjz)
            Input(nFileNum, M_Mb)
            Input(nFileNum, Km)

            WriteS_U_D("　　　　倾覆力矩  k&q&M&sk&=" + Format(M_Feng, "###0.000") + "×" + Format(ST_Zcd, "###0.000") + "=" + Format(ST_Zkd, "###0.000") + "kN.m", True, False)

            WriteS_U_D("　　　　抗倾覆力矩   M&RK&=" + Format(ST_Zmuban, "###0.000") + "+" + Format(ST_Zgz, "###0.000") + "+" + Format(M_Zjz, "###0.000") + "=" + Format(M_Mb, "###0.000") + "kN.m", True, False)

            ' Same decision as the first case. A failure in either case on its own is enough to
            ' leave gblnOpt False.
            If Km = 1 Then
                SetRed_Color(False)
                Call WriteS_U_D(" 浇筑时抗倾覆验算  k&q&M&sk& < M&RK&，满足整体稳定性要求！", True, False)
            Else
                SetGreen_Color(False)
                Call WriteS_U_D(" 浇筑时抗倾覆验算  k&q&M&sk& > M&RK&，不满足整体稳定性要求！建议采取措施减小水平附加荷载或采用拉杆与结构连接等！", True, True)
                gblnOpt = False
            End If
            SetDefault(False)

        End With
        '**************************************
    End Sub


End Class
