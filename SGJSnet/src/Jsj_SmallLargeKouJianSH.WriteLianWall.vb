' Writes the wall-tie and pole-foundation sections of a scaffold calculation report. It reads
' values one at a time from an open file with Input and emits formatted Chinese text and pictures
' into the rich-text control on frmTestMyControl. Both methods read the file strictly in sequence,
' so the count, type and order of every Input must match whatever wrote the file, and a flag read
' early decides which later values are present. Each failed check prints a failure line and sets
' the shared gblnOpt to False; nothing here sets it back to True. Pictures are loaded from the BMP
' folder under strPath.
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Columns
Imports SGJSnet.ClsSGJS
Imports System.Data.SQLite
Imports UniteText.TXDKString

Partial Public Class Jsj_SmallLargeKouJianSH
    Inherits ClsBK

    ''' <summary>
    ''' Reads a header record and then the flag nIndex. Zero prints a fixed text with w_k = 0 and
    ''' reads nothing more. Any other value reads, in this order: wind load, two area factors, the
    ''' area, N_o, N_lw, N_l, then l, i, φ, then Ac, A, [f], then N_f1 and its pass flag, N_f2 and
    ''' its pass flag, and finally the connection type with that type's own values.
    ''' </summary>
    Private Sub WriteLianWall(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim ArrAs As Single
        Dim ArrIy As Single
        Dim Jsjgz1 As Single
        Dim Jsjgz2 As Single
        Dim Jsjgz4 As Single
        Dim gw As Single
        Dim Nj1 As Integer
        Dim nFlag As Integer
        Dim SL As Single


        ' The first record goes into strPub and is never printed, so its only effect is to move
        ' the file position past it.
        Dim strPub As String = ""
        Input(nFileNum, strPub)

        Dim rtx As MyRechTxt2
        ' Text that WriteZWL_U_D and WriteW cannot produce is inserted directly into this control,
        ' which belongs to the form's default instance.
        rtx = frmTestMyControl.MyRechTxt1


        Dim nIndex As Int32
        Dim nType As Int32

        Input(nFileNum, nIndex)

        ' In both branches the strings wrap subscripts in &…& and superscripts in #…#, the same
        ' marks that WriteBaseForce produces by hand with WriteDownNote and WriteUpNote.
        If nIndex = 0 Then
            WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True)
            WriteZWL_U_D("     N&l& = N&lw& + N&o&", True)
            WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True)
            ' gfLiveL_XiShu is shown only as the printed coefficient; for example, 1.4 appears as
            ' "1.40" in the formula.
            WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True)
            WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = 0.0kN/m#2#；", True)
            WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", True)
            WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", True)
            WriteZWL_U_D("连墙件轴向力设计值 N&f& = 0.85φA[f]", True)
            WriteZWL_U_D("不考虑风荷载连墙件的轴向力计算无需计算!", True)
        Else
            WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True)
            WriteZWL_U_D("     N&l& = N&lw& + N&o&", True)
            WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True)
            WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True)


            ' SL is reused for one scalar after another, and each Input overwrites it just before
            ' it is printed.
            Input(nFileNum, SL)

            WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " & Format(SL, "###0.000") & "kN/m#2#；", True)

            Input(nFileNum, Jsjgz1)
            Input(nFileNum, Jsjgz2)

            ' The area is read from the file rather than computed from Jsjgz1 and Jsjgz2, so the
            ' printed product and its result both come from the writer.
            Input(nFileNum, SL)
            WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True)
            WriteSpace(21)
            WriteZWL_U_D(" A&w& = " & _
                         Format(Jsjgz1, "###0.00") & "×" & _
                         Format(Jsjgz2, "###0.00") & _
                         " = " & Format(SL, "###0.000") & _
                         "m#2#；", True)


            Input(nFileNum, SL)
            WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；" & _
                         "N&o& = " & _
                        Format(SL, "###0.000"), True)

            Input(nFileNum, SL)
            WriteZWL_U_D("经计算得到 N&lw& = " & Format(SL, "###0.000") & "kN，", True)

            Input(nFileNum, SL)
            WriteZWL_U_D("连墙件轴向力计算值 N&l& = " & Format(SL, "###0.000") & _
                         "kN", True)

            ' nMark_GuiFan values 0, 2 and 3 print formulas divided by γ0, and any other value
            ' prints them without it. This changes only the text, because the N_f1 and N_f2 values
            ' are read later.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]/γ&0&", True)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True)
            Else
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]", True)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]", True)
            End If

            ' Reads three values: the length l, the radius i and the table-lookup result φ.
            Input(nFileNum, Jsjgz1)
            Input(nFileNum, Jsjgz2)
            Input(nFileNum, SL)

            WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数,由长细比 l/i=" & _
                         Format(Jsjgz1, "###0.00") & "/" & _
                         Format(Jsjgz2, "###0.00") & _
                         "的结果查表得到φ=" & _
                         Format(SL, "###0.00") & "；", True)

            ' The read order is Ac, then A into SL, then [f], which matches the order the line
            ' below prints them in.
            Input(nFileNum, Jsjgz1)
            Input(nFileNum, SL)
            Input(nFileNum, Jsjgz2)

            WriteZWL_U_D("     净截面面积 Ac = " & _
                         Format(Jsjgz1, "###0.00") & "cm#2#；毛截面面积 A = " & _
                         Format(SL, "###0.00") & "cm#2#；[f] = " & _
                         Format(Jsjgz2, "###0.00") & "N/mm#2#。", True)

            Input(nFileNum, SL)
            WriteZWL_U_D("经过计算得到 N&f1& = " & Format(SL, "###0.000") & "kN", True)

            ' A flag of 1 means the strength check passed. Any other value prints the failure line
            ' with False as WriteW's first argument and sets gblnOpt to False.
            Input(nFileNum, nType)
            If nType = 1 Then
                WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True)
            Else
                WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                gblnOpt = False
            End If

            WriteZWL_U_D("", True)
            SetDefault()


            Input(nFileNum, SL)
            WriteZWL_U_D("经过计算得到 N&f2& = " & Format(SL, "###0.000") & "kN", True)

            ' Same pass-flag rule as the strength check, applied to the stability value N_f2.
            Input(nFileNum, nType)
            If nType = 1 Then
                WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True)
            Else
                WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("", True)
            SetDefault()

            ' nType is reused as the connection type: 0 is a single fastener, 1 a double fastener
            ' and 2 a butt weld, and every other value goes to the final branch.
            Input(nFileNum, nType)

            If nType = 0 Then
                WriteZWL_U_D("连墙件采用扣件与墙体连接。", True)

                ' Nj1 of 1 means below the 8.0 kN single-fastener limit, 0 means between 8.0 and
                ' 12.0 kN, and any other value means above 12.0 kN. The thresholds appear only in
                ' the text, because the comparison was made by whatever wrote the file.
                Input(nFileNum, Nj1)
                Input(nFileNum, SL)
                If Nj1 = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(SL, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True)
                    WriteW("连墙件单扣件满足要求!", True, True)
                ElseIf Nj1 = 0 Then
                    WriteW("经过计算得到 N&1&=" & Format(SL, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, , True)
                    WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("经过计算得到 N&1&=" & Format(SL, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, , True)
                    WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False

                End If
                WriteZWL_U_D("", True)
                WriteSpace(16)

                ' The picture is chosen by IndexLian and NumBigPole: IndexLian 0 gives variant _1,
                ' otherwise NumBigPole 1 gives _3 and anything else gives _2. The double-fastener
                ' branch uses the same scheme with Lian_7.
                If IndexLian = 0 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_1.BMP", 100, 100, True)
                Else

                    If NumBigPole = 1 Then
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_3.BMP", 100, 100, True)
                    Else
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_2.BMP", 100, 100, True)
                    End If
                End If
                SetDefault()

                WriteSpace(16)
                WriteZWL_U_D("连墙件扣件连接示意图", True)

            ElseIf nType = 1 Then
                WriteZWL_U_D("连墙件采用双扣件与墙体连接。", True)
                Input(nFileNum, Nj1)
                Input(nFileNum, SL)
                ' With a double fastener there is no middle case: 1 passes and any other value
                ' fails.
                If Nj1 = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(SL, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True)
                    WriteW("连墙件双扣件满足要求!", True, True)
                Else
                    WriteW("经过计算得到 N&1&=" & Format(SL, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, , True)
                    WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False

                End If
                WriteZWL_U_D("", True)
                WriteSpace(16)

                If IndexLian = 0 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_1.BMP", 100, 100, True)
                Else

                    If NumBigPole = 1 Then
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_3.BMP", 100, 100, True)
                    Else
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_2.BMP", 100, 100, True)
                    End If
                End If
                SetDefault()
                WriteSpace(16)
                WriteZWL_U_D("连墙件双扣件连接示意图", True)


            ElseIf nType = 2 Then


                WriteZWL_U_D("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", True)

                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True)
                SetDefault()


                ' Reads six values in order: ArrAs, ArrIy, the perimeter, the thickness, the
                ' resulting stress and the weld strength gw. None of them is computed here.
                Input(nFileNum, ArrAs)
                Input(nFileNum, ArrIy)
                Input(nFileNum, Jsjgz1)
                Input(nFileNum, Jsjgz2)
                Input(nFileNum, Jsjgz4)
                Input(nFileNum, gw)


                ' ArrAs is shown divided by 1000 as kN here but raw in the stress expression
                ' below. For example, 5000 prints N = 5.000kN and σ = 5000.00/(…).
                WriteZWL_U_D("其中 N为连墙件的轴向拉力，N=" & Format(ArrAs / 1000, "###0.000") & "kN；", True)
                WriteZWL_U_D("     l&w&为连墙件的周长，取3.1416×" & _
                             Format(ArrIy, "###0.0") & "=" & _
                             Format(Jsjgz1, "###0.00") & "mm；", True)
                WriteZWL_U_D("     t为连墙件的厚度，t=" & Format(Jsjgz2, "###0.00") & "mm；", True)
                WriteZWL_U_D("     f&t&或f&c&为对接焊缝的抗拉或抗压强度，取" & Format(gw, "###0.0") & "N/mm#2#；", True)

                WriteZWL_U_D("经过计算焊缝抗拉强度σ = " & _
                             Format(ArrAs, "###0.00") & "/(" & _
                             Format(Jsjgz1, "###0.00") & "×" & _
                             Format(Jsjgz2, "###0.00") & ") = " & _
                             Format(Jsjgz4, "###0.00") & _
                             "N/mm#2#。", True)
                ' This reuse overwrites the connection type, which the ElseIf chain no longer
                ' needs once this branch is running.
                Input(nFileNum, nType)
                If nType = 1 Then
                    WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True)
                Else
                    WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If

                WriteZWL_U_D("", True)
                SetDefault()
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100, 100, True)
                SetDefault()
                WriteSpace(16)
                WriteZWL_U_D("连墙件对接焊缝连接示意图", True)

            Else

                ' For every type other than 0, 1 and 2, the fastener slip check runs first. nFlag
                ' uses the same three-way meaning as Nj1 in the single-fastener branch.
                Input(nFileNum, nFlag)
                Input(nFileNum, SL)
                If nFlag = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(SL, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True)
                    WriteW("扣件抗滑力验算满足要求!", True, True)
                ElseIf nFlag = 0 Then
                    WriteW("经过计算得到 N&1&=" & Format(SL, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, , True)
                    WriteW("单扣件抗滑不满足要求!设置双扣件，扣件抗滑力验算满足要求！", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("经过计算得到 N&1&=" & Format(SL, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, , True)
                    WriteW("扣件抗滑不满足要求!可以考虑调整连墙件设置！", False, True, True)
                    gblnOpt = False
                End If

                WriteZWL_U_D("", True)

                ' Types 3 and 4 print a description, a picture and a caption through WriteZWL_U_D.
                ' Types 5 to 7 print only a picture and a caption through rtx. Any other type
                ' writes no picture.
                If nType = 3 Then
                    WriteZWL_U_D("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", True)
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_2.BMP", 100, 100, True)
                    SetDefault()
                    WriteSpace(16)
                    WriteZWL_U_D("连墙件普通螺栓连接示意图", True)

                ElseIf nType = 4 Then
                    WriteZWL_U_D("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", True)
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_3.BMP", 100, 100, True)
                    SetDefault()
                    WriteSpace(16)
                    WriteZWL_U_D("连墙件膨胀螺栓连接示意图", True)
                ElseIf nType = 5 Then
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_4.BMP", 100, 100, True)
                    SetDefault()
                    WriteSpace(16)
                    rtx.InsertString("连墙件连接示意图", False)
                    rtx.InsertLineString("", False)
                ElseIf nType = 6 Then
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_5.BMP", 100, 100, True)
                    SetDefault()
                    WriteSpace(16)
                    rtx.InsertString("连墙件拉结楼板预埋钢管示意图", False)
                    rtx.InsertLineString("", False)
                ElseIf nType = 7 Then
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_6.BMP", 100, 100, True)
                    SetDefault()
                    WriteSpace(16)
                    rtx.InsertString("连墙件拉结楼板焊接钢管示意图", False)
                    rtx.InsertLineString("", False)

                End If
            End If
        End If
        ' This clears only the local reference, and the control on the form remains in use.
        rtx = Nothing

    End Sub


    ''' <summary>
    ''' Checks the average pressure under a pole base against the foundation bearing value. The load
    ''' comes from the class fields NGk and NQk, while the area and every other figure come from the
    ''' file. The verdict is decided here by comparing pK with fG, not by a flag from the file.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim JsjgzDi As Single = 0
        Dim L As Double
        Dim SXL As Single
        Dim S As Single

        Dim strPub As String = ""
        Input(nFileNum, strPub)

        Dim nType As Int32
        Dim rtx As MyRechTxt2
        rtx = frmTestMyControl.MyRechTxt1

        rtx.InsertString("立杆基础底面的平均压力应满足下式的要求", False)
        rtx.InsertLineString("", False)

        WriteZW_U_D("    p&k& ≤ f&g&", True)


        ' Of these three reads, only S, the base area, is used in the calculation. JsjgzDi is
        ' overwritten by later reads.
        Input(nFileNum, JsjgzDi)
        Input(nFileNum, SXL)
        Input(nFileNum, S)

        L = S
        ' Computes pK = (NQk + NGk) / A. For example, NGk 10, NQk 5 and A 0.25 give 60.00. An area
        ' of 0 makes pK infinite or NaN, and either way the comparison at the end fails.
        Dim pK As Double = (NQk + NGk) / L

        WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力标准值，p&k& =N&k&/A=" & Format(pK, "###0.00") & " (kPa)", True)


        WriteZW_U_D("      N&k& —— 上部结构传至基础顶面的轴向力标准值 N&k& = " & Format(NGk, "###0.00") & "+" & Format(NQk, "###0.00") & "=" & Format(NQk + NGk, "###0.00") & "kN", True)

        rtx.InsertString("      A", False)
        rtx.InsertString(" —— 基础底面面积 (m", False)
        WriteUpNote("2", False)
        rtx.InsertString(")；A", False)
        rtx.InsertString(" = " & Format(L, "###0.00"), False)
        rtx.InsertLineString("", False)

        ' This value, f_g, is kept in fG and is the one the verdict compares against.
        Input(nFileNum, JsjgzDi)

        rtx.InsertString("     f", False)
        WriteDownNote("g", False)
        rtx.InsertString(" —— 地基承载力设计值 (kN/m", False)
        WriteUpNote("2", False)
        rtx.InsertString(")；f", False)
        WriteDownNote("g", False)
        rtx.InsertString(" = " & Format(JsjgzDi, "###0.00"), False)
        rtx.InsertLineString("", False)

        Dim fG As Double = JsjgzDi

        rtx.InsertString("地基承载力设计值应按下式计算", False)
        rtx.InsertLineString("", False)

        rtx.InsertString("                   f", False)
        WriteDownNote("g", False)
        rtx.InsertString(" = k", False)
        WriteDownNote("c", False)
        rtx.InsertString(" × f", False)
        WriteDownNote("gk", False)
        rtx.InsertLineString("", False)

        ' k_c and f_gk are read and printed only; their product is not computed or checked here.
        Input(nFileNum, JsjgzDi)

        rtx.InsertString("其中  k", False)
        WriteDownNote("c", False)
        rtx.InsertString(" —— 脚手架地基承载力调整系数；k", False)
        WriteDownNote("c", False)
        rtx.InsertString(" = " & Format(JsjgzDi, "###0.00"), False)
        rtx.InsertLineString("", False)

        Input(nFileNum, JsjgzDi)
        rtx.InsertString("     f", False)
        WriteDownNote("gk", False)
        rtx.InsertString(" —— 地基承载力特征值；f", False)
        WriteDownNote("gk", False)
        rtx.InsertString(" = " & Format(JsjgzDi, "###0.00"), False)
        rtx.InsertLineString("", False)
        ' This flag is read to keep the file position in step, but the pass or fail choice comes
        ' from pK <= fG, so an exact tie passes.
        Input(nFileNum, nType)
        If pK <= fG Then
            WriteW("地基承载力的计算满足要求!", True, True)
        Else
            WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
            ' As in WriteLianWall, a failed check sets gblnOpt to False and never back to True.
            gblnOpt = False
        End If
        SetDefault()
        rtx = Nothing


    End Sub

End Class
