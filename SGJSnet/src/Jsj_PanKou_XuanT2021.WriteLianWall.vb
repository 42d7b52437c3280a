' Turns one wall-tie record, read value by value from an open file with Input, into report text,
' pictures and pass/fail verdicts in the rich-text control frmTestMyControl.MyRechTxt1.
' WriteLianWall_tmp reads the same record but writes nothing. WriteLianWall first branches on a
' flag that chooses the no-wind or the wind case. In the wind case it prints the axial-force
' formulas using stored values, then the strength and stability results, then a section chosen by
' the connection-type code. Every verdict comes from a flag stored in the file rather than from a
' comparison made here, and any failing flag clears the shared gblnOpt. Both routines must read
' values in the same order and count, because each Input moves the one shared file position
' forward.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Partial Public Class Jsj_PanKou_XuanT2021
    Inherits ClsBK

    '检算连墙件，首先检算"连墙件强度类型"再检算"连墙件类似"
    Private Sub WriteLianWall(ByVal nFileNum As Integer, ByVal strPath As String)
        ' u, V, n and N_xu are reused scratch slots: each holds whatever the next Input returns
        ' and is printed straight away, so the same variable stands for different quantities in
        ' different steps.
        Dim u As Single, V As Single, n As Single
        Dim A As Single, i As Single, W As Single, N_xu As Single
        Dim Check_Style As Integer, LianType As Integer

        Dim str As String = ""
        ' The first field is read into str and never used. Reading it is still required so that
        ' the next Input lands on the check-type flag.
        Input(nFileNum, str) '使用荷载分项

        ' The With target is only referenced by the .InsertString calls in the type 5 to 7
        ' branches; all other output goes through the helper writers.
        With frmTestMyControl.MyRechTxt1

            ' Check_Style is reused: here 0 means the no-wind case and any other value means the
            ' wind case; later it holds pass/fail flags.
            Input(nFileNum, Check_Style) '验算类型
            ' In the no-wind case nothing more is read for this record, so the connection-type
            ' section is skipped entirely and w_k is printed as a fixed 0.0.
            If Check_Style = 0 Then
                '不考虑风荷载的连墙件
                WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
                WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
                WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
                ' gfLiveL_XiShu is printed with two decimals in front of w_k × A_w, so a value of
                ' 1.4 appears as "1.40".
                WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
                WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = 0.0kN/m#2#；", True, False)
                WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", True, False)
                WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", True, False)
                WriteZWL_U_D("连墙件轴向力设计值 N&f& = 0.85φA[f]", True, False)

                WriteZWL_U_D("不考虑风荷载连墙件的轴向力计算无需计算!", True, False)
            Else
                '考虑风荷载的连墙件

                WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
                WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
                WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
                WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
                ' The wind case reads seven values in a fixed order: w_k, the two factors of A_w,
                ' A_w itself, N_o, N_lw and N_l. Nothing is recomputed, so each value is printed
                ' exactly as stored.
                Input(nFileNum, N_xu)
                WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " & Format(N_xu, "###0.000") & "kN/m#2#；", True, False)
                Input(nFileNum, u)
                Input(nFileNum, V)
                Input(nFileNum, N_xu)
                WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True, False)

                WriteSpace(21)
                ' Example: u = 3.6, V = 4.5 and a stored area of 16.2 print as "A_w = 3.60×4.50 =
                ' 16.200m#2#". The product shown is not checked against u×V.
                WriteZWL_U_D(" A&w& = " & Format(u, "###0.00") & "×" & Format(V, "###0.00") & " = " & Format(N_xu, "###0.000") & "m#2#；", True, False)
                Input(nFileNum, N_xu)
                WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&o& = " & Format(N_xu, "###0.000"), True, False)
                Input(nFileNum, N_xu)
                WriteZWL_U_D("经计算得到 N&lw& = " & Format(N_xu, "###0.000") & "kN，", True, False)
                Input(nFileNum, N_xu)
                WriteZWL_U_D("连墙件轴向力计算值 N&l& = " & Format(N_xu, "###0.000") & "kN", True, False)


                ' nMark_GuiFan values 0, 2 and 3 print both capacity formulas divided by γ0, and
                ' any other value prints them without it. Only the text changes; the capacities
                ' still come from the file.
                If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                    WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = A&c&[f]/γ&0&", True, False)
                    WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = φA[f]/γ&0&", True, False)
                Else
                    WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = A&c&[f]", True, False)
                    WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = φA[f]", True, False)
                End If

                ' The next three values are the length l, the radius of gyration i and φ, shown as
                ' the slenderness l/i from which φ was looked up.
                Input(nFileNum, u)
                Input(nFileNum, n)
                Input(nFileNum, N_xu)

                WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数,由长细比 l/i=" & _
                Format(u, "###0.00") & "/" & Format(n, "###0.00") & "的结果查表得到φ=" & _
                Format(N_xu, "###0.00") & "；", True, False)
                ' The read order is net area Ac, gross area A, then [f]. Swapping any of these
                ' reads would mislabel the printed figures.
                Input(nFileNum, u)
                Input(nFileNum, N_xu)
                Input(nFileNum, n)
                WriteZWL_U_D("     净截面面积 Ac = " & Format(u, "###0.00") & "cm#2#；毛截面面积 A = " & _
                Format(N_xu, "###0.00") & "cm#2#；[f] = " & Format(n, "###0.00") & "N/mm#2#。", True, False)
                Input(nFileNum, N_xu)
                WriteZWL_U_D("经过计算得到 N&f1& = " & Format(N_xu, "###0.000") & "kN", True, False)

                ' A flag of 1 means N_f1 passed. Any other value prints the failure text and
                ' clears gblnOpt.
                Input(nFileNum, Check_Style)
                If Check_Style = 1 Then
                    WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
                Else
                    WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                    ' This routine only ever clears gblnOpt and never sets it back to True, so one
                    ' failed check anywhere in the record leaves it False.
                    gblnOpt = False
                End If
                WriteZWL_U_D("", True, False)
                ' SetDefault(False) follows each verdict and each inserted picture before ordinary
                ' text resumes.
                SetDefault(False)
                Input(nFileNum, N_xu)
                WriteZWL_U_D("经过计算得到 N&f2& = " & Format(N_xu, "###0.000") & "kN", True, False)

                Input(nFileNum, Check_Style)
                If Check_Style = 1 Then
                    WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
                Else
                    WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("", True, False)
                SetDefault(False)

                '-----------------连墙件类似---------------
                Input(nFileNum, LianType)
                ' The connection-type code selects one branch: 0 is a single fastener, 1 a double
                ' fastener and 2 a butt weld. Every other value shares the fastener check in the
                ' final Else; codes 3 to 7 then add a matching picture, and larger codes get only
                ' the check text.
                If LianType = 0 Then
                    WriteZWL_U_D("连墙件采用扣件与墙体连接。", True, False)
                    Input(nFileNum, Check_Style)
                    Input(nFileNum, N_xu)
                    If Check_Style = 1 Then
                        ' For type 0 the flag has three outcomes: 1 passes, 0 exceeds 8.0 kN but
                        ' stays under 12.0 kN, and any other value exceeds both. The two limits
                        ' appear only in the printed text.
                        WriteW("经过计算得到 N&1&=" & Format(N_xu, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                        WriteW("连墙件单扣件满足要求!", True, True, False)
                    Else
                        If Check_Style = 0 Then
                            WriteW("经过计算得到 N&1&=" & Format(N_xu, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                            WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                        Else
                            WriteW("经过计算得到 N&1&=" & Format(N_xu, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                            WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                        End If
                        ' Both failing outcomes clear gblnOpt, including the one that merely
                        ' suggests a double fastener.
                        gblnOpt = False
                    End If
                    WriteZWL_U_D("", True, False)
                    WriteSpace(16)
                    ' strPath is joined directly to "BMP\...", so it needs a trailing separator
                    ' for the picture path to resolve.
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_PK_1.bmp", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16)
                    WriteZWL_U_D("连墙件扣件连接示意图", True, False)
                ElseIf LianType = 1 Then
                    WriteZWL_U_D("连墙件采用双扣件与墙体连接。", True, False)
                    Input(nFileNum, Check_Style)
                    Input(nFileNum, N_xu)
                    If Check_Style = 1 Then
                        WriteW("经过计算得到 N&1&=" & Format(N_xu, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                        WriteW("连墙件双扣件满足要求!", True, True, False)
                    Else
                        WriteW("经过计算得到 N&1&=" & Format(N_xu, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                        WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                        gblnOpt = False
                    End If

                    WriteZWL_U_D("", True, False)
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_PK_2.bmp", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16)
                    WriteZWL_U_D("连墙件双扣件连接示意图", True, False)
                ElseIf LianType = 2 Then
                    WriteZWL_U_D("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", True, False)
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)
                    SetDefault(False)

                    ' The weld branch reads six values: force A in newtons, tube diameter V,
                    ' perimeter n, thickness i, stress W and strength N_xu. W is read before the
                    ' strength, which is the reverse of the print order.
                    Input(nFileNum, A)
                    Input(nFileNum, V)
                    Input(nFileNum, n)
                    Input(nFileNum, i)
                    Input(nFileNum, W)
                    Input(nFileNum, N_xu)
                    ' A/1000 converts newtons to kN, so 15000 prints as "15.000kN".
                    WriteZWL_U_D("其中 N为连墙件的轴向拉力，N=" & Format(A / 1000, "###0.000") & "kN；", True, False)
                    WriteZWL_U_D("     l&w&为连墙件的周长，取3.1416×" & Format(V, "###0.0") & "=" & Format(n, "###0.00") & "mm；", True, False)
                    WriteZWL_U_D("     t为连墙件的厚度，t=" & Format(i, "###0.00") & "mm；", True, False)
                    WriteZWL_U_D("     f&t&或f&c&为对接焊缝的抗拉或抗压强度，取" & Format(N_xu, "###0.0") & "N/mm#2#；", True, False)

                    ' σ is printed from the stored W, not computed here. With A = 15000, n =
                    ' 150.80 (3.1416×48.0) and i = 3.00, the expression shown evaluates to about
                    ' 33.16, and the printed result matches it only if W holds that value.
                    WriteZWL_U_D("经过计算焊缝抗拉强度σ = " & Format(A, "###0.00") & "/(" & _
                        Format(n, "###0.00") & "×" & Format(i, "###0.00") & ") = " & Format(W, "###0.00") & "N/mm#2#。", True, False)
                    Input(nFileNum, Check_Style)
                    If Check_Style = 1 Then
                        WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                    Else
                        WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                    WriteZWL_U_D("", True, False)
                    SetDefault(False)
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16)
                    WriteZWL_U_D("连墙件对接焊缝连接示意图", True, False)
                Else

                    ' This shared fastener check covers every remaining type code. It reads the
                    ' same two values as types 0 and 1, the flag and then N1, and its messages use
                    ' the same three-way flag.
                    Input(nFileNum, Check_Style)
                    Input(nFileNum, N_xu)
                    If Check_Style = 1 Then
                        WriteW("经过计算得到 N&1&=" & Format(N_xu, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                        WriteW("扣件抗滑力验算满足要求!", True, True, False)
                    Else
                        If Check_Style = 0 Then
                            WriteW("经过计算得到 N&1&=" & Format(N_xu, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                            WriteW("单扣件抗滑不满足要求!设置双扣件，扣件抗滑力验算满足要求！", False, True, True)
                        Else
                            WriteW("经过计算得到 N&1&=" & Format(N_xu, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                            WriteW("扣件抗滑不满足要求!可以考虑调整连墙件设置！", False, True, True)
                        End If
                        gblnOpt = False
                    End If
                    WriteZWL_U_D("", True, False)
                    ' Types 3 and 4 add an explanatory line before a captioned picture. Types 5 to
                    ' 7 write their caption directly through the control instead of through
                    ' WriteZWL_U_D.
                    If LianType = 3 Then
                        WriteZWL_U_D("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", True, False)
                        WriteSpace(16)
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_2.BMP", 100, 100, True, False)
                        SetDefault(False)
                        WriteSpace(16)
                        WriteZWL_U_D("连墙件普通螺栓连接示意图", True, False)

                    ElseIf LianType = 4 Then
                        WriteZWL_U_D("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", True, False)
                        WriteSpace(16)
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_3.BMP", 100, 100, True, False)
                        SetDefault(False)
                        WriteSpace(16)
                        WriteZWL_U_D("连墙件膨胀螺栓连接示意图", True, False)
                    ElseIf LianType = 5 Then
                        ' Types 5 to 7 write no introductory sentence; only the picture and its
                        ' caption follow the check text.
                        WriteSpace(16)
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_4.BMP", 100, 100, True, False)
                        SetDefault(False)
                        WriteSpace(16)
                        .InsertString("连墙件连接示意图", False)
                        .InsertLineString("", False)
                    ElseIf LianType = 6 Then
                        WriteSpace(16)
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_5.BMP", 100, 100, True, False)
                        SetDefault(False)
                        WriteSpace(16)
                        .InsertString("连墙件拉结楼板预埋钢管示意图", False)
                        .InsertLineString("", False)
                    ElseIf LianType = 7 Then
                        WriteSpace(16)
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_6.BMP", 100, 100, True, False)
                        SetDefault(False)
                        WriteSpace(16)
                        .InsertString("连墙件拉结楼板焊接钢管示意图", False)
                        .InsertLineString("", False)
                    End If
                End If
            End If

        End With

    End Sub
    '检算连墙件，首先检算"连墙件强度类型"再检算"连墙件类似"
    Private Sub WriteLianWall_tmp(ByVal nFileNum As Integer, ByVal strPath As String)
        ' WriteLianWall_tmp consumes exactly the values WriteLianWall reads, without writing
        ' anything, and leaves the file positioned after the record. K1, K2 and K only receive
        ' values that are being skipped.
        Dim K1 As Single, K2 As Single, K As Single
        Dim A As Single, i As Single, W As Single, N_xu As Single
        Dim Check_Style As Integer, LianType As Integer

        Dim str As String = ""
        ' Any field added to or removed from WriteLianWall must be mirrored here, or every later
        ' read from the file will be shifted.
        Input(nFileNum, str) '使用荷载分项
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, Check_Style) '验算类型
            If Check_Style = 0 Then
                '不考虑风荷载的连墙件
            Else
                '考虑风荷载的连墙件
                Input(nFileNum, N_xu)
                ' The wind case consumes seventeen values here, the same number WriteLianWall
                ' reads between the check-type flag and the connection-type code. The variable
                ' names differ, but only the count and order matter.
                Input(nFileNum, K1)
                Input(nFileNum, K2)
                Input(nFileNum, N_xu)
                Input(nFileNum, N_xu)
                Input(nFileNum, N_xu)
                Input(nFileNum, N_xu)
                Input(nFileNum, K1)
                Input(nFileNum, K2)
                Input(nFileNum, N_xu)
                Input(nFileNum, K1)
                Input(nFileNum, N_xu)
                Input(nFileNum, K2)
                Input(nFileNum, N_xu)
                Input(nFileNum, Check_Style)
                Input(nFileNum, N_xu)
                Input(nFileNum, Check_Style)

                '-----------------连墙件类似---------------
                Input(nFileNum, LianType)
                ' Types 0 and 1 and every code above 2 read two values (flag, then N1). Type 2
                ' reads seven, matching the weld branch's six values plus its flag.
                If LianType = 0 Then
                    Input(nFileNum, Check_Style)
                    Input(nFileNum, N_xu)
                ElseIf LianType = 1 Then
                    Input(nFileNum, Check_Style)
                    Input(nFileNum, N_xu)
                ElseIf LianType = 2 Then
                    Input(nFileNum, K1)
                    Input(nFileNum, K2)
                    Input(nFileNum, K)
                    Input(nFileNum, A)
                    Input(nFileNum, i)
                    Input(nFileNum, W)
                    Input(nFileNum, Check_Style)
                Else
                    Input(nFileNum, Check_Style)
                    Input(nFileNum, N_xu)
                End If
            End If
        End With
    End Sub


End Class
