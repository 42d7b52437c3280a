' Reads the wall-tie (连墙件) results that another step wrote to an open sequential file and turns
' them into report text in the shared rich-text control on mdlPublic.frmTestMyControl. Reads and
' writes are interleaved, so the order of the Input calls is the file format: each value must be
' read in exactly the order it was written, or every later number lands in the wrong place. A
' first flag chooses between a short "wind not considered" text and the full strength, stability
' and connection checks. Any failed check clears the shared mdlPublic.gblnOpt flag; nothing here
' sets it back to True.
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports SGJSnet.MyTextControl

Partial Public Class Jsj_LunKou_XuanT_BJ
    Inherits ClsBK

    ''' <summary>
    ''' nFileNum must be a file already opened for sequential input and positioned at this block;
    ''' strPath is the base folder used for the inserted pictures and for the PowerBmp.InsertLaDing
    ''' items.
    ''' </summary>
    Private Sub WriteLianWall_bak(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim sngA, sngB, sngD, sngE, sngF, sngG, sngH As Single
        Dim nCheck, nMark As Integer
        Dim strLine As String = ""
        ' Reading the header line moves the file position past it, so the Input calls that follow
        ' start at the first real value.
        Input(nFileNum, strLine)
        If False And strLine <> "Lian_Result:" Then
            MsgBox("连墙件计算结果参数传输出错！", MsgBoxStyle.OkOnly, Nothing)
        Else
            ' Every InsertString and InsertLineString in the block targets this one control, and
            ' text is appended in call order. A symbol is built from pieces: for example "N"
            ' followed by WriteDownNote("lw") gives the label of the wind axial force, and a unit
            ' such as "kN/m" followed by WriteUpNote("2") gives the squared unit.
            With mdlPublic.frmTestMyControl.MyRechTxt1
                ' The first flag after the header decides the layout. 0 prints only the formula
                ' text and reads nothing more from the file; any other value reads the full result
                ' set below.
                Input(nFileNum, nMark)
                If nMark = 0 Then
                    .InsertString("连墙件的轴向力计算值应按照下式计算：", False)
                    .InsertLineString("", False)
                    .InsertString("    N", False)
                    WriteDownNote("l", False)
                    .InsertString(" = N", False)
                    WriteDownNote("lw", False)
                    .InsertString(" + N", False)
                    WriteDownNote("o", False)
                    .InsertLineString("", False)
                    .InsertString("其中  N", False)
                    WriteDownNote("lw", False)
                    .InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
                    .InsertLineString("", False)
                    .InsertString("    N", False)
                    WriteDownNote("lw", False)
                    ' The coefficient comes from a shared module value, not from the file, so it
                    ' must be set before this runs. It prints with two decimals: 1.4 shows as
                    ' "1.40".
                    .InsertString(" = " & Format(mdlPublic.gfLiveL_XiShu, "###0.00") & " × w", False)
                    WriteDownNote("k", False)
                    .InsertString(" × A", False)
                    WriteDownNote("w", False)
                    .InsertLineString("", False)
                    .InsertString("    w", False)
                    WriteDownNote("k", False)
                    .InsertString(" —— 风荷载标准值，w", False)
                    WriteDownNote("k", False)
                    ' With wind not considered, w_k is written as the fixed text 0.0 rather than a
                    ' value from the file.
                    .InsertString(" = 0.0kN/m", False)
                    WriteUpNote("2", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                    .InsertString("        A", False)
                    WriteDownNote("w", False)
                    .InsertString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", False)
                    .InsertLineString("", False)
                    .InsertString("        N", False)
                    WriteDownNote("o", False)
                    .InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", False)
                    .InsertLineString("", False)
                    .InsertString("连墙件轴向力设计值 N", False)
                    WriteDownNote("f", False)
                    .InsertString(" = 0.85", False)
                    ' The same InsertLaDing(strPath, 5) call is used in the stability text below,
                    ' so the same inserted item stands in the formula in both places.
                    PowerBmp.InsertLaDing(strPath, 5, False)
                    .InsertString("A[f]", False)
                    .InsertLineString("", False)
                    .InsertString("不考虑风荷载连墙件的轴向力计算无需计算!", False)
                    .InsertLineString("", False)
                Else
                    .InsertString("连墙件的轴向力计算值应按照下式计算：", False)
                    .InsertLineString("", False)
                    .InsertString("    N", False)
                    WriteDownNote("l", False)
                    .InsertString(" = N", False)
                    WriteDownNote("lw", False)
                    .InsertString(" + N", False)
                    WriteDownNote("o", False)
                    .InsertLineString("", False)
                    .InsertString("其中  N", False)
                    WriteDownNote("lw", False)
                    .InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
                    .InsertLineString("", False)
                    .InsertString("               N", False)
                    WriteDownNote("lw", False)
                    .InsertString(" = " & Format(mdlPublic.gfLiveL_XiShu, "###0.00") & " × w", False)
                    WriteDownNote("k", False)
                    .InsertString(" × A", False)
                    WriteDownNote("w", False)
                    .InsertLineString("", False)
                    ' From here on, sngH is reused as a scratch holder for each single value. Each
                    ' value is printed before the next Input overwrites it.
                    Input(nFileNum, sngH)
                    .InsertString("      w", False)
                    WriteDownNote("k", False)
                    .InsertString(" —— 风荷载标准值，w", False)
                    WriteDownNote("k", False)
                    .InsertString(" = " & Format(sngH, "###0.000") & "kN/m", False)
                    WriteUpNote("2", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                    ' Three values are read in a row: the two factors of the windward area (sngA,
                    ' sngB) and their product (sngH). The product is printed as read, not
                    ' multiplied here. For example, 1.80, 3.00 and 5.400 give "1.80×3.00 =
                    ' 5.400m²".
                    Input(nFileNum, sngA)
                    Input(nFileNum, sngB)
                    Input(nFileNum, sngH)
                    .InsertString("      A", False)
                    WriteDownNote("w", False)
                    .InsertLineString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", False)
                    .InsertString("              A", False)
                    WriteDownNote("w", False)
                    .InsertString(" = " & Format(sngA, "###0.00") & "×", False)
                    .InsertString(Format(sngB, "###0.00"), False)
                    .InsertString(" = " & Format(sngH, "###0.000") & "m", False)
                    WriteUpNote("2", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                    ' N_o, then N_lw, then N_l follow in that fixed order. The "###0.000" format
                    ' shows three decimals, so 2.5 prints as "2.500".
                    Input(nFileNum, sngH)
                    .InsertString("      N", False)
                    WriteDownNote("o", False)
                    .InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N", False)
                    WriteDownNote("o", False)
                    .InsertString(" = " & Format(sngH, "###0.000"), False)
                    .InsertLineString("", False)
                    Input(nFileNum, sngH)
                    .InsertString("经计算得到 N", False)
                    WriteDownNote("lw", False)
                    .InsertString(" = " & Format(sngH, "###0.000") & "kN，", False)
                    Input(nFileNum, sngH)
                    .InsertString("连墙件轴向力计算值 N", False)
                    WriteDownNote("l", False)
                    .InsertString(" = " & Format(sngH, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                    ' Design codes 0, 2 and 3 get the formulas with the net area and the γ0
                    ' divisor; every other value gets the net-area-c form without γ0. Only the
                    ' printed text changes, and the numbers read later are the same either way.
                    ' The &…& pairs are markers handed to WriteZWL_U_D inside the string.
                    If mdlPublic.nMark_GuiFan = 0 Or mdlPublic.nMark_GuiFan = 2 Or mdlPublic.nMark_GuiFan = 3 Then
                        WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&n&[f]/γ&0&", True, False)
                        WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)
                    Else
                        WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]", True, False)
                        WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]", True, False)
                    End If
                    ' These three values are the slenderness numerator, the radius of gyration and
                    ' the looked-up stability coefficient, printed as l/i and the coefficient. All
                    ' three use two decimals.
                    Input(nFileNum, sngA)
                    Input(nFileNum, sngB)
                    Input(nFileNum, sngH)
                    .InsertString("其中 ", False)
                    PowerBmp.InsertLaDing(strPath, 5, False)
                    .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
                    .InsertString("/i=" & Format(sngA, "###0.00"), False)
                    .InsertString("/" & Format(sngB, "###0.00"), False)
                    .InsertString("的结果查表得到", False)
                    PowerBmp.InsertLaDing(strPath, 5, False)
                    .InsertString("=" & Format(sngH, "###0.00") & "；", False)
                    .InsertLineString("", False)
                    ' The read order here is net area, gross area, then [f], held in sngA, sngH
                    ' and sngB. Keep this order if the writer changes.
                    Input(nFileNum, sngA)
                    Input(nFileNum, sngH)
                    Input(nFileNum, sngB)
                    WriteSpace(8)
                    .InsertString("     净截面面积Ac = " & Format(sngA, "###0.00") & "cm", False)
                    WriteUpNote("2", False)
                    .InsertString("；毛截面面积 A = " & Format(sngH, "###0.00") & "cm", False)
                    WriteUpNote("2", False)
                    .InsertString("；[f] = " & Format(sngB, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("。", False)
                    .InsertLineString("", False)
                    ' Each check has the same shape: a computed design value, then a flag in which
                    ' 1 means pass. Any other flag value prints the failure text and clears
                    ' gblnOpt.
                    Input(nFileNum, sngH)
                    .InsertString("经过计算得到 N", False)
                    WriteDownNote("f1", False)
                    .InsertString(" = " & Format(sngH, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                    Input(nFileNum, nMark)
                    If nMark = 1 Then
                        WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
                    Else
                        WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!建议减小步距或纵距，风荷载体形系数!", False, True, True)
                        ' gblnOpt is shared and is only ever cleared here. A report with several
                        ' failures leaves it False, and one passing check cannot restore it.
                        mdlPublic.gblnOpt = False
                    End If
                    .InsertLineString("", False)
                    ' SetDefault is called after each verdict and each picture, so the next text
                    ' starts from the default settings rather than those left by WriteW or the
                    ' bitmap insert.
                    SetDefault(False)
                    Input(nFileNum, sngH)
                    .InsertString("经过计算得到 N", False)
                    WriteDownNote("f2", False)
                    .InsertString(" = " & Format(sngH, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                    Input(nFileNum, nMark)
                    If nMark = 1 Then
                        WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
                    Else
                        WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!建议减小步距或纵距，风荷载体形系数!", False, True, True)
                        mdlPublic.gblnOpt = False
                    End If
                    .InsertLineString("", False)
                    SetDefault(False)
                    ' nMark is reused as the connection type: 0 for a single fastener, 1 for a
                    ' double fastener, 2 for a weld. Any other value prints nothing more and reads
                    ' nothing further from the file.
                    Input(nFileNum, nMark)
                    If nMark = 0 Then
                        .InsertString("连墙件采用扣件与墙体连接。", False)
                        .InsertLineString("", False)
                        ' The check flag comes before the force value. For a single fastener, flag
                        ' 1 means below 8.0 kN, flag 0 means between 8.0 and 12.0 kN, and any
                        ' other value means above 12.0 kN. Only flag 1 leaves gblnOpt untouched.
                        Input(nFileNum, nCheck)
                        Input(nFileNum, sngH)
                        If nCheck = 1 Then
                            WriteW("经过计算得到 N&1&=" & Format(sngH, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                            WriteW("连墙件单扣件满足要求!", True, True, False)
                        ElseIf nCheck = 0 Then
                            WriteW("经过计算得到 N&1&=" & Format(sngH, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN,", False, False, True)
                            WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                            mdlPublic.gblnOpt = False
                        Else
                            WriteW("经过计算得到 N&1&=" & Format(sngH, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN,", False, False, True)
                            WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                            mdlPublic.gblnOpt = False
                        End If
                        .InsertLineString("", False)
                        WriteSpace(16)
                        ' The picture path is strPath joined directly to "BMP\…", so strPath has
                        ' to end with a path separator.
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_PK_1.bmp", 100.0, 100.0, True, False)
                        SetDefault(False)
                        WriteSpace(16)
                        .InsertString("连墙件扣件连接示意图", False)
                        .InsertLineString("", False)
                    ElseIf nMark = 1 Then
                        .InsertString("连墙件采用双扣件与墙体连接。", False)
                        .InsertLineString("", False)
                        ' A double fastener has only two outcomes against 12.0 kN. Flag 1 passes,
                        ' and every other value fails and clears gblnOpt.
                        Input(nFileNum, nCheck)
                        Input(nFileNum, sngH)
                        If nCheck = 1 Then
                            WriteW("经过计算得到 N&1&=" & Format(sngH, "###0.000") & "kN 小于扣件的抗滑力12.0kN，满足要求！", True, True, False)
                        Else
                            WriteW("经过计算得到 N&1&=" & Format(sngH, "###0.000") & "kN 大于扣件的抗滑力12.0kN，不满足要求", False, True, True)
                            mdlPublic.gblnOpt = False
                        End If
                        .InsertLineString("", False)
                        WriteSpace(16)
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_PK_2.bmp", 100.0, 100.0, True, False)
                        SetDefault(False)
                        WriteSpace(16)
                        .InsertString("连墙件双扣件连接示意图", False)
                        .InsertLineString("", False)
                    ElseIf nMark = 2 Then
                        .InsertString("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", False)
                        .InsertLineString("", False)
                        WriteSpace(16)
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100.0, 100.0, True, False)
                        SetDefault(False)
                        ' Six values are read for the weld: force in N, diameter, perimeter, weld
                        ' thickness, computed stress and allowed strength, held in sngA, sngB,
                        ' sngD, sngE, sngF and sngG. sngC is skipped in the naming, not in the
                        ' file.
                        Input(nFileNum, sngA)
                        Input(nFileNum, sngB)
                        Input(nFileNum, sngD)
                        Input(nFileNum, sngE)
                        Input(nFileNum, sngF)
                        Input(nFileNum, sngG)
                        ' The force is stored in newtons and divided by 1000 only for display. For
                        ' example, 12345 prints as "12.345kN", while the stress line below shows
                        ' the raw 12345.00.
                        .InsertString("其中 N为连墙件的轴向拉力，N=" & Format(sngA / 1000.0F, "###0.000") & "kN；", False)
                        .InsertLineString("", False)
                        .InsertString("     l", False)
                        WriteDownNote("w", False)
                        ' Both the diameter and the perimeter are printed as read. The text claims
                        ' 3.1416×diameter, for example 48.0 giving 150.80, but nothing here checks
                        ' that sngD matches.
                        .InsertString("为连墙件的周长，取3.1416×" & Format(sngB, "###0.0"), False)
                        .InsertString("=" & Format(sngD, "###0.00") & "mm；", False)
                        .InsertLineString("", False)
                        .InsertString("     t为焊缝厚度，t=" & Format(sngE, "###0.00") & "mm；", False)
                        .InsertLineString("", False)
                        .InsertString("     f", False)
                        WriteDownNote("t", False)
                        .InsertString("或f", False)
                        WriteDownNote("c", False)
                        .InsertString("为对接焊缝的抗拉或抗压强度，取" & Format(sngG, "###0.0") & "N/mm", False)
                        WriteUpNote("2", False)
                        .InsertString("；", False)
                        .InsertLineString("", False)
                        .InsertString("经过焊缝抗拉强度", False)
                        PowerBmp.InsertLaDing(strPath, 6, False)
                        ' The stress line shows force/(perimeter×thickness) and then the value
                        ' read into sngF, which is not computed here. For example,
                        ' 12345/(150.80×4.00) is about 20.47 N/mm².
                        .InsertString(" = " & Format(sngA, "###0.00"), False)
                        .InsertString("/(" & Format(sngD, "###0.00"), False)
                        .InsertString("×" & Format(sngE, "###0.00"), False)
                        .InsertString(") = " & Format(sngF, "###0.00") & "N/mm", False)
                        WriteUpNote("2", False)
                        .InsertString("。", False)
                        .InsertLineString("", False)
                        ' The weld check flag follows the six values. 1 passes, and any other
                        ' value fails and clears gblnOpt.
                        Input(nFileNum, nCheck)
                        If nCheck = 1 Then
                            WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                        Else
                            WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                            mdlPublic.gblnOpt = False
                        End If
                        SetDefault(False)
                        WriteSpace(16)
                        ' The closing picture and caption appear whether or not the weld check
                        ' passed.
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100.0, 100.0, True, False)
                        SetDefault(False)
                        WriteSpace(16)
                        .InsertString("连墙件对接焊缝连接示意图", False)
                        .InsertLineString("", False)
                    End If
                End If
            End With
        End If
    End Sub
End Class
