' Writes the printed calculation report into the rich text control frmTestMyControl.MyRechTxt1 for
' a simply supported beam, tube deflection, fastener forces and embedded plates, taking every
' number from an already-open file read in sequence with Input. Each method consumes values in a
' fixed order, so the Input calls here must match the order in which the file was written; adding,
' removing or reordering one read shifts every later value. Results and pass/fail flags are read
' from the file, not computed here, and any failing flag clears the shared gblnOpt. WriteYuMaiMao
' drives MaoBanCalValue, MaoBanLength and YuMaiRein once for each embedded-plate section it
' prints.
Imports System.Math
Imports System.Data.OleDb
Imports SGJSnet.FileToDoc


Partial Public Class Jsj_XuanT_More : Inherits ClsBK


    '按照集中荷载作用下的简支梁计算
    Private Sub WriteBeamLian(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' The same few variables are reused for successive file values, and each block overwrites
        ' them before printing, so a value is only meaningful inside the block that read it.
        Dim fL As Single, fLz As Single, fg As Single, fGk As Single, fC As Single, fN As Single
        Dim nD As Integer, nJu As Integer

        With frmTestMyControl.MyRechTxt1
            .InsertString("按照集中荷载作用下的简支梁计算", 0)
            .InsertLineString("", 0)
            Input(nFileNum, fL)
            .InsertString("集中荷载P传递力，P=" & Format(fL, "###0.00") & "kN", 0)
            .InsertLineString("", 0)

            .InsertString("计算简图如下", 0)
            .InsertLineString("", 0)
            WriteSpace(16)
            ' Image paths are built as strPath & "BMP\...", so strPath must already end with a
            ' path separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_BZ3.BMP", 100, 100, True, False)
            SetDefault()

            .InsertString("支撑按照简支梁的计算公式", 0)
            .InsertLineString("", 0)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_BZ4.BMP", 100, 100, True, False)
            SetDefault()

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_BZ5.BMP", 100, 100, True, False)
            SetDefault()

            ' fL is read again here and replaces the load P printed above. The "###0.00" format
            ' always shows at least one integer digit and two decimals, so 1.5 prints as "1.50",
            ' while the integer nJu prints with "###0".
            Input(nFileNum, fL)
            Input(nFileNum, fLz)
            Input(nFileNum, nJu)
            .InsertString("其中 n=" & Format(fL, "###0.00") & "/", 0)
            .InsertString(Format(fLz, "###0.00") & "=", 0)
            .InsertString(Format(nJu, "###0"), 0)
            .InsertLineString("", 0)

            .InsertString("经过简支梁的计算得到", 0)
            .InsertLineString("", 0)
            ' The reaction block reads seven values in this order: nJu, fL, fLz, fg, fGk, then the
            ' two results fC and fN, which are printed as given.
            Input(nFileNum, nJu)
            Input(nFileNum, fL)
            Input(nFileNum, fLz)
            Input(nFileNum, fg)
            Input(nFileNum, fGk)
            Input(nFileNum, fC)
            Input(nFileNum, fN)
            .InsertString("支座反力(考虑到支撑的自重) R", 0)
            WriteDownNote("A")
            .InsertString(" = R", 0)
            WriteDownNote("B")
            ' The coefficient is printed literally from nJu, so nJu=3 gives "=(3-1)/2×".
            .InsertString("=(" & Format(nJu, "###0") & "-1)/2×", 0)
            .InsertString(Format(fL, "###0.00") & "+", 0)
            .InsertString(Format(fL, "###0.00") & "+", 0)
            .InsertString(Format(fg, "###0.00") & "×", 0)
            .InsertString(Format(fGk, "###0.00") & "/2=", 0)
            .InsertString(Format(fC, "###0.00") & "kN", 0)
            .InsertLineString("", 0)

            ' The through-force line reuses the values read for the reaction block and reads
            ' nothing new.
            .InsertString("通过传递到支座的最大力为(考虑到支撑的自重) 2×", 0)
            .InsertString(Format(fLz, "###0.00") & "+", 0)
            .InsertString(Format(fL, "###0.00") & "+", 0)
            .InsertString(Format(fg, "###0.00") & "×", 0)
            .InsertString(Format(fGk, "###0.00") & "=", 0)
            .InsertString(Format(fN, "###0.00") & "kN", 0)
            .InsertLineString("", 0)

            ' nD selects the printed moment formula. 1 gives "n/8×P×L", and any other value gives
            ' "(n×n-1)/(8×n)×P×L", so nD=2 with nJu=3 prints "=(3×3-1)/(8×3)×". The self-weight
            ' term g×L×L/8 follows in both cases.
            Input(nFileNum, nD)
            Input(nFileNum, nJu)
            Input(nFileNum, fL)
            Input(nFileNum, fLz)
            Input(nFileNum, fg)
            Input(nFileNum, fN)
            .InsertString("最大弯矩(考虑到支撑的自重) M", 0)
            WriteDownNote("max")
            If nD = 1 Then
                .InsertString("=" & Format(nJu, "###0") & "/8×", 0)
                .InsertString(Format(fL, "###0.00") & "×", 0)
                .InsertString(Format(fLz, "###0.00"), 0)
            Else
                .InsertString("=(" & Format(nJu, "###0") & "×", 0)
                .InsertString(Format(nJu, "###0") & "-1)/(8×", 0)
                .InsertString(Format(nJu, "###0") & ")×", 0)
                .InsertString(Format(fL, "###0.00") & "×", 0)
                .InsertString(Format(fLz, "###0.00"), 0)
            End If
            .InsertString("+" & Format(fg, "###0.00") & "×", 0)
            .InsertString(Format(fLz, "###0.00") & "×", 0)
            .InsertString(Format(fLz, "###0.00") & "/8", 0)
            .InsertString("=" & Format(fN, "###0.00") & "kN.m", 0)
            .InsertLineString("", 0)

            ' Three values are read: the moment, the section value and the resulting stress.
            ' WriteUpNote writes the "6" of the power of ten and the "2" of N/mm. The section
            ' value prints with one decimal and the others with two.
            Input(nFileNum, fL)
            Input(nFileNum, fLz)
            Input(nFileNum, fN)
            .InsertLineString("抗弯计算强度:", 0)
            .InsertString(" f=" & Format(fL, "###0.00") & "×10", 0)
            WriteUpNote("6")
            .InsertString("/" & Format(fLz, "###0.0"), 0)
            .InsertString("=" & Format(fN, "###0.00") & "N/mm", 0)
            WriteUpNote("2")
            .InsertLineString("", 0)

            ' Only a flag of exactly 1 counts as a pass. Any other value prints the failure text
            ' and sets gblnOpt to False, and nothing in this file sets it back to True.
            Input(nFileNum, nD)
            If nD = 1 Then
                WriteW("水平支撑梁的抗弯计算强度小于215.0N/mm#2#,满足要求!", True, True)
            Else
                WriteW("水平支撑梁的抗弯计算强度大于215.0N/mm#2#,不满足要求!建议重新选择梁截面等。", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", 0)
            SetDefault()
        End With

    End Sub

    '挠度与强度
    Private Sub WriteNaoDuGang(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fNQ As Single, fV1 As Single
        Dim nD1 As Integer, nD2 As Integer


        With frmTestMyControl.MyRechTxt1
            ' Reads the maximum deflection, then the value printed before "/150" in the limit text
            ' (shown with one decimal), then its pass flag.
            Input(nFileNum, fV1)
            .InsertString("水平支撑钢管计算最大挠度V=" & Format(fV1, "###0.000") & "mm", 0)
            .InsertLineString("", 0)
            Input(nFileNum, fNQ)
            Input(nFileNum, nD1)
            If nD1 = 1 Then
                WriteW("水平支撑钢管最大挠度小于" & Format(fNQ, "###0.0") & "/150与10mm,满足要求!", True, True)
            Else
                WriteW("水平支撑钢管最大挠度大于" & Format(fNQ, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", 0)
            SetDefault()


            ' fV1 is reused for the axial force N1. Its pass flag follows immediately in the file,
            ' with 1 meaning below 8kN.
            Input(nFileNum, fV1)
            .InsertString("立杆与下面支杆通过扣件与水平支撑钢管连接,要验算连接处的扣件抗滑力。", 0)
            .InsertLineString("", 0)
            .InsertString("立杆传递给水平支撑钢管最大轴向力 N1=" & Format(fV1, "###0.000") & "kN", 0)
            .InsertLineString("", 0)
            Input(nFileNum, nD1)
            If nD1 = 1 Then
                WriteW("立杆传递给水平支撑钢管最大轴向力 N1小于8kN,满足要求!", True, True)
            Else
                WriteW("立杆传递给水平支撑钢管最大轴向力 N1大于8kN,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", 0)
            SetDefault()

            ' nD2 and the N2 value are always read, but N2 is printed and its flag read only when
            ' nD2 is 0. For any other nD2 the file must not hold that flag, or every later read is
            ' offset.
            Input(nFileNum, nD2)
            Input(nFileNum, fV1)
            If nD2 = 0 Then
                .InsertLineString("", 0)
                .InsertString("水平支撑钢管下面支点最大支撑力 N2=" & Format(fV1, "###0.000") & "kN", 0)
                .InsertLineString("", 0)
                Input(nFileNum, nD1)
                If nD1 = 1 Then
                    WriteW("水平支撑钢管下面支点最大支撑力 N2小于8kN,满足要求!", True, True)
                Else
                    WriteW("水平支撑钢管下面支点最大支撑力 N2大于8kN,不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", 0)
                SetDefault()
            End If
        End With

    End Sub


    '预埋件
    Private Sub WriteYuMaiMao(ByVal nMUP_La As Integer, ByVal nMDO_Zhi As Integer, ByVal nFileNum As Integer, ByVal strPath As String)
        ' nDay, fN, fV and fM are reused by every section below, each section overwriting them
        ' before printing.
        Dim fN As Single, fV As Single, fM As Single, nDay As Integer
        Dim nD As Integer

        With frmTestMyControl.MyRechTxt1
            ' The end-weld section is gated by a flag read from the file, while the strut-bottom
            ' and tie-top sections are gated by nMDO_Zhi and nMUP_La. Sections always print in
            ' this order, and the file must hold data only for the sections that run.
            Input(nFileNum, nD)
            If nD = 1 Then
                SetHead_2()
                .InsertLineString("悬挑梁端部焊接处预埋件计算", 0)
                SetDefault()
                ' Each section follows the same read order: MaoBanCalValue's parameters, then N, V
                ' and M, then curing days and fcm, then MaoBanLength and YuMaiRein. The file must
                ' follow that order.
                Call MaoBanCalValue(nFileNum, strPath)

                Input(nFileNum, fN)
                Input(nFileNum, fV)
                Input(nFileNum, fM)
                .InsertString("悬挑梁端部焊接处的内力设计值分别为", 0)
                .InsertLineString("", 0)
                WriteSpace(12)

                .InsertString("轴压力设计值 N=" & Format(fN, "###0.000") & "kN", 0)
                .InsertLineString("", 0)
                WriteSpace(12)

                .InsertString("剪力设计值 V=" & Format(fV, "###0.000") & "kN", 0)
                .InsertLineString("", 0)
                WriteSpace(12)

                .InsertString("弯矩设计值 M=" & Format(fM, "###0.000") & "kN.m", 0)
                .InsertLineString("", 0)

                Input(nFileNum, nDay)
                ' fN is reused for the concrete strength reached after nDay days, so the axial
                ' force printed above is no longer held.
                Input(nFileNum, fN)
                .InsertString("根据楼板混凝土强度和施工温度得到" & Format(nDay, "###0"), 0)
                .InsertString("天后混凝土强度达到 fcm=" & Format(fN, "###0.000") & "N/mm", 0)
                WriteUpNote("2")
                .InsertLineString("", 0)

                Call MaoBanLength(nFileNum, strPath)
                Call YuMaiRein(nFileNum, strPath)


            End If


            ' Same read and print sequence as the end-weld section, differing only in the heading
            ' and the hinged-end wording.
            If nMDO_Zhi = 1 Then
                SetHead_2()
                .InsertLineString("支杆下端处预埋件计算", 0)
                SetDefault()

                Call MaoBanCalValue(nFileNum, strPath)

                Input(nFileNum, fN)
                Input(nFileNum, fV)
                Input(nFileNum, fM)
                .InsertString("支杆下端按照铰接计算，内力设计值分别为", 0)
                .InsertLineString("", 0)
                WriteSpace(12)

                .InsertString("轴压力设计值 N=" & Format(fN, "###0.000") & "kN", 0)
                .InsertLineString("", 0)
                WriteSpace(12)

                .InsertString("剪力设计值 V=" & Format(fV, "###0.000") & "kN", 0)
                .InsertLineString("", 0)
                WriteSpace(12)

                .InsertString("弯矩设计值 M=" & Format(fM, "###0.000") & "kN.m", 0)
                .InsertLineString("", 0)

                Input(nFileNum, nDay)
                Input(nFileNum, fN)
                .InsertString("根据楼板混凝土强度和施工温度得到" & Format(nDay, "###0"), 0)
                .InsertString("天后混凝土强度达到 fcm=" & Format(fN, "###0.000") & "N/mm", 0)
                WriteUpNote("2")
                .InsertLineString("", 0)


                Call MaoBanLength(nFileNum, strPath)
                Call YuMaiRein(nFileNum, strPath)
            End If


            ' Same sequence again, for the tie top. Its data sits last in the file because this
            ' section runs last.
            If nMUP_La = 1 Then
                SetHead_2()
                .InsertLineString("拉杆上端处预埋件计算", 0)
                SetDefault()

                Call MaoBanCalValue(nFileNum, strPath)

                Input(nFileNum, fN)
                Input(nFileNum, fV)
                Input(nFileNum, fM)
                .InsertString("拉杆上端按照铰接计算，内力设计值分别为", 0)
                .InsertLineString("", 0)
                WriteSpace(12)

                .InsertString("轴压力设计值 N=" & Format(fN, "###0.000") & "kN", 0)
                .InsertLineString("", 0)
                WriteSpace(12)

                .InsertString("剪力设计值 V=" & Format(fV, "###0.000") & "kN", 0)
                .InsertLineString("", 0)
                WriteSpace(12)

                .InsertString("弯矩设计值 M=" & Format(fM, "###0.000") & "kN.m", 0)
                .InsertLineString("", 0)

                Input(nFileNum, nDay)
                Input(nFileNum, fN)
                .InsertString("根据楼板混凝土强度和施工温度得到" & Format(nDay, "###0"), 0)
                .InsertString("天后混凝土强度达到 fcm=" & Format(fN, "###0.000") & "N/mm", 0)
                WriteUpNote("2")
                .InsertLineString("", 0)


                Call MaoBanLength(nFileNum, strPath)
                Call YuMaiRein(nFileNum, strPath)
            End If


        End With

    End Sub



    '预埋件的已知条件
    Private Sub MaoBanCalValue(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fValue As Single, fA As Single, fB As Single, fH As Single, nDay As Integer
        Dim nj As Integer, nc As Integer, nS As Integer, nd As Integer, nType As Integer

        With frmTestMyControl.MyRechTxt1
            .InsertString("(1) 预埋件计算参数", 0)
            .InsertLineString("", 0)

            Input(nFileNum, fValue)
            .InsertString("混凝土轴心抗压强度设计值" & Format(fValue, "###0.0") & "N/mm", 0)
            WriteUpNote("2")
            .InsertLineString("", 0)

            Input(nFileNum, nDay)
            .InsertString("混凝土养护天数值" & Format(nDay, "###0") & "天", 0)
            .InsertLineString("", 0)

            ' nType 0 prints grade II rebar and 1 prints grade III. Any other value prints no
            ' grade text, but the diameter is still read and printed, so the file stays aligned.
            Input(nFileNum, nType)
            Input(nFileNum, nd)
            If nType = 0 Then
                .InsertString("预埋件钢筋选用二级钢筋，", 0)
            ElseIf nType = 1 Then
                .InsertString("预埋件钢筋选用三级钢筋，", 0)
            End If
            .InsertString("钢筋直径" & Format(nd, "###0") & "mm", 0)
            .InsertLineString("", 0)

            Input(nFileNum, fA)
            Input(nFileNum, fB)
            Input(nFileNum, fH)
            ' The plate's first two dimensions print as whole numbers and the third with one
            ' decimal, for example "300mm×200mm×10.0mm".
            .InsertString("预埋件锚固板的尺寸为" & Format(fA, "###0") & "mm×", 0)
            .InsertString(Format(fB, "###0") & "mm×", 0)
            .InsertString(Format(fH, "###0.0") & "mm", 0)
            .InsertLineString("", 0)

            ' nd is reused: after the diameter it now receives the layer spacing. Values 2, 100,
            ' 3, 150 print as "2排间距100mm×3层间距150mm".
            Input(nFileNum, nj)
            Input(nFileNum, nc)
            Input(nFileNum, nS)
            Input(nFileNum, nd)
            .InsertString("预埋件锚固钢筋的布置为" & Format(nj, "###0") & "排间距", 0)
            .InsertString(Format(nc, "###0") & "mm×", 0)
            .InsertString(Format(nS, "###0") & "层间距", 0)
            .InsertString(Format(nd, "###0") & "mm", 0)
            .InsertLineString("", 0)

        End With

    End Sub


    '预埋件锚固长度的验算
    Private Sub MaoBanLength(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fL As Single, fLa As Single, fC As Single, fA As Single, fLz As Single

        With frmTestMyControl.MyRechTxt1
            .InsertString("(2) 最小锚固长度计算", 0)
            .InsertLineString("", 0)

            .InsertString("最小锚固长度计算公式如下", 0)
            .InsertLineString("", 0)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_L.BMP", 100, 100, True, False)
            SetDefault()

            ' Reads fy, fc, d, a and the resulting length in that order. The length is printed as
            ' read, not derived from the other four.
            Input(nFileNum, fLa)
            .InsertString("其中 fy —— 锚固钢筋抗拉强度设计值，fy=", 0)
            .InsertString(Format(fLa, "###0.0") & "N/mm", 0)
            WriteUpNote("2")
            .InsertString("；", 0)
            .InsertLineString("", 0)
            Input(nFileNum, fC)
            .InsertString("　　 fc —— 混凝土轴心抗压强度设计值，fc=", 0)
            .InsertString(Format(fC, "###0.000") & "N/mm", 0)
            WriteUpNote("2")
            .InsertString("；", 0)
            .InsertLineString("", 0)
            Input(nFileNum, fL)
            .InsertString("　　 d —— 锚固钢筋的直径，d=", 0)
            .InsertString(Format(fL, "###0") & "mm；", 0)
            .InsertLineString("", 0)
            Input(nFileNum, fA)
            .InsertString("　　 a —— 锚固钢筋的外形系数，取a=", 0)
            .InsertString(Format(fA, "###0.00") & "；", 0)
            .InsertLineString("", 0)
            Input(nFileNum, fLz)
            ' The printed expression is a×fy×d/fc. With a=0.14, fy=300.0, d=20 and fc=14.300 the
            ' line reads "=0.14×300.0×20/14.300=" followed by the file's result with three
            ' decimals.
            .InsertString("经过计算得到最小锚固长度l", 0)
            WriteDownNote("a")
            .InsertString("=" & Format(fA, "###0.00"), 0)
            .InsertString("×" & Format(fLa, "###0.0"), 0)
            .InsertString("×" & Format(fL, "###0"), 0)
            .InsertString("/" & Format(fC, "###0.000"), 0)
            .InsertString("=" & Format(fLz, "###0.000") & "mm", 0)
            .InsertLineString("", 0)

        End With


    End Sub


End Class
