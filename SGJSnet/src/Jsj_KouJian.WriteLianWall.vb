' Reads one section of a sequential results file, opened elsewhere as nFileNum, and writes it as
' report text into frmTestMyControl.MyRechTxt1. The sections cover wall ties (连墙件) and the bearing
' pressure under the pole foundation. Each routine pulls values with Input in exactly the order
' the file stores them, so the sequence of reads is the file format. Every branch must consume
' exactly the fields written for it, or all later reads go out of step. Results and pass flags
' arrive ready-made and are only formatted here; the one value computed locally is the base
' pressure in the non-02 branch. A failed check clears the shared gblnOpt flag, and nMark_GuiFan
' picks which formula text and which branch are used.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Convert


Partial Public Class Jsj_KouJian
    Inherits ClsBK

    ''' <summary>
    ''' Prints the wall-tie section. It reads a marker string and a wind flag, then, when wind is
    ''' considered, the tie force results, the strength and stability checks, and a connection-type
    ''' code. That code selects a fastening check and the matching diagram bitmap under strPath.
    ''' </summary>
    Private Sub WriteLianWall(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim bMark As Integer
        Dim lString As String
        Dim xString As String
        Dim Af As Single
        Dim fra As Single
        Dim figama As Single

        Dim lTag As Integer

        Dim lf As Single

        Dim Mw As Single

        Dim No As Single
        Dim Nl As Single
        Dim Nf As Single
        Dim Nf1 As Single
        Dim Nf2 As Single
        Dim nMark2 As Integer

        Dim wk As Single

        Dim Aw As Single

        Dim Af1 As Single

        ' The leading string is a section marker. Its value is discarded, but reading it keeps the
        ' following numeric reads aligned.
        lString = ""  '标记文件未尾
        Input(nFileNum, lString)

        With frmTestMyControl.MyRechTxt1
            '标记

            '============================================================
            '连墙件计算
            '============================================================

            Input(nFileNum, bMark)
            ' A flag of 0 means wind load is not considered. The formula template is printed with
            ' a fixed w_k of 0.0, and no further fields of this section are read.
            If bMark = 0 Then
                Call WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
                Call WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
                Call WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
                Call WriteZWL_U_D("               N&lw& = " + Format(gfLiveL_XiShu, "###0.00") + " × w&k& × A&w&", True, False)
                Call WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = 0.0kN/m#2#；", True, False)
                Call WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", True, False)
                Call WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", True, False)
                Call WriteZWL_U_D("连墙件轴向力设计值 N&f& = 0.85φA[f]", True, False)
                Call WriteZWL_U_D("不考虑风荷载连墙件的轴向力计算无需计算!", True, False)

            Else
                Call WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
                Call WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
                Call WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
                Call WriteZWL_U_D("               N&lw& = " + Format(gfLiveL_XiShu, "###0.00") + " × w&k& × A&w&", True, False)

                ' wk is a scratch variable that each later Input overwrites. Its printed value
                ' always belongs to the read just above the print.
                Input(nFileNum, wk)
                Call WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " + Format(wk, "###0.000") + "kN/m#2#；", True, False)

                ' Two factors and then their product are read. The product comes from the file,
                ' not from multiplying here, so the printed "Aw×Af1 = wk" is only as consistent as
                ' the values the file holds.
                Input(nFileNum, Aw)
                Input(nFileNum, Af1)
                Input(nFileNum, wk)
                Call WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True, False)
                '2007年7月8日加
                Call WriteSpace(21, False)
                Call WriteZWL_U_D(" A&w& = " + Format(Aw, "###0.00") + "×" + Format(Af1, "###0.00") + " = " + Format(wk, "###0.000") + "m#2#；", True, False)
                ' Three successive wk reads supply, in order, N_o, then N_lw, then N_l.
                Input(nFileNum, wk)
                Call WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&o& = " + Format(wk, "###0.000"), True, False)
                Input(nFileNum, wk)
                Call WriteZWL_U_D("经计算得到 N&lw& = " + Format(wk, "###0.000") + "kN，", True, False)
                Input(nFileNum, wk)
                Call WriteZWL_U_D("连墙件轴向力计算值 N&l& = " + Format(wk, "###0.000") + "kN", True, False)

                ' The regulation code changes only the printed formula text. Codes 0, 2 and 3 show
                ' the extra division by γ0, and any other code omits it. No value is computed
                ' differently.
                If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                    Call WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]/γ&0&", True, False)
                    Call WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)
                Else
                    Call WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]", True, False)
                    Call WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]", True, False)
                End If

                ' lf and fra are first read as the slenderness numerator and denominator. The next
                ' reads reuse them for net area Ac and strength [f].
                Input(nFileNum, lf)
                Input(nFileNum, fra)
                Input(nFileNum, wk)
                ' Format "###0.00" always keeps at least one integer digit and two decimals. For
                ' example, lf = 150 and fra = 1.58 print as "150.00/1.58".
                Call WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数,由长细比 l/i=" + Format(lf, "###0.00") + "/" + Format(fra, "###0.00") + "的结果查表得到φ=" + Format(wk, "###0.00") + "；", True, False)
                Input(nFileNum, lf)
                Input(nFileNum, wk)
                Input(nFileNum, fra)
                Call WriteZWL_U_D("     净截面面积 Ac = " + Format(lf, "###0.00") + "cm#2#；毛截面面积 A = " + Format(wk, "###0.00") + "cm#2#；[f] = " + Format(fra, "###0.00") + "N/mm#2#。", True, False)
                Input(nFileNum, wk)
                Call WriteZWL_U_D("经过计算得到 N&f1& = " + Format(wk, "###0.000") + "kN", True, False)
                ' Pass flags in this file use 1 for pass. Any other value takes the failing
                ' message.
                Input(nFileNum, bMark)
                If bMark = 1 Then
                    Call WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
                Else
                    Call WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                    ' gblnOpt is only ever cleared in this routine, never set back to True, so a
                    ' single failed check marks the whole run as failed.
                    gblnOpt = False
                End If
                Call WriteZWL_U_D("", True, False)
                Call SetDefault(False)

                Input(nFileNum, wk)
                Call WriteZWL_U_D("经过计算得到 N&f2& = " + Format(wk, "###0.000") + "kN", True, False)
                Input(nFileNum, bMark)
                If bMark = 1 Then
                    Call WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
                Else
                    Call WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                    gblnOpt = False
                End If
                Call WriteZWL_U_D("", True, False)
                Call SetDefault(False)

                ' nMark2 is the connection type. 0 is a single fastener, 1 a double fastener, 2 a
                ' butt weld, and 3 to 7 other fastenings that share the fastener slip check below.
                Input(nFileNum, nMark2)
                If nMark2 = 0 Then

                    Call WriteZWL_U_D("连墙件采用扣件与墙体连接。", True, False)

                    ' The flag has three outcomes. 1 means a single fastener suffices, 0 means
                    ' only a double fastener suffices, and any other value means both are
                    ' exceeded. Both non-1 outcomes clear gblnOpt, even when the message says a
                    ' double fastener would pass.
                    Input(nFileNum, bMark)
                    Input(nFileNum, Nf)

                    If bMark = 1 Then
                        Call WriteW("经过计算得到 N&1&=" + Format(Nf, "###0.000") + "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                        Call WriteW("连墙件单扣件满足要求!", True, True, False)
                    Else
                        If bMark = 0 Then
                            Call WriteW("经过计算得到 N&1&=" + Format(Nf, "###0.000") + "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                            Call WriteW("连墙件单扣件不满足要求!设置双扣件，满足要求！", False, True, True)
                            gblnOpt = False
                        Else
                            Call WriteW("经过计算得到 N&1&=" + Format(Nf, "###0.000") + "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                            Call WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                            gblnOpt = False
                        End If
                    End If

                    Call WriteZWL_U_D("", True, False)   ' 加回车
                    Call WriteSpace(16, False)    ' 加8个空格
                    ' The diagram variant follows IndexLian and NumBigPole. IndexLian 0 gives _1;
                    ' otherwise NumBigPole 1 gives _3 and any other count gives _2. The same
                    ' scheme repeats for the double-fastener pictures.
                    If IndexLian = 0 Then
                        ' strPath is joined without a separator, so it must already end with one
                        ' for "BMP\..." to resolve.
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_1.BMP", 100, 100, True, False)
                    Else
                        If NumBigPole = 1 Then
                            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_3.BMP", 100, 100, True, False)
                        Else
                            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_2.BMP", 100, 100, True, False)
                        End If
                    End If
                    Call SetDefault(False)
                    Call WriteSpace(16, False)    ' 加8个空格
                    Call WriteZWL_U_D("连墙件扣件连接示意图", True, False)

                ElseIf nMark2 = 1 Then

                    Call WriteZWL_U_D("连墙件采用双扣件与墙体连接。", True, False)

                    Input(nFileNum, bMark)
                    Input(nFileNum, Nf)
                    ' The double-fastener check has only two outcomes, so every flag other than 1
                    ' is reported as exceeding 12.0kN.
                    If bMark = 1 Then
                        Call WriteW("经过计算得到 N&1&=" + Format(Nf, "###0.000") + "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                        Call WriteW("连墙件双扣件满足要求!", True, True, False)
                    Else
                        Call WriteW("经过计算得到 N&1&=" + Format(Nf, "###0.000") + "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                        Call WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                        gblnOpt = False
                    End If
                    Call WriteZWL_U_D("", True, False)   ' 加回车
                    Call WriteSpace(16, False)    ' 加8个空格
                    If IndexLian = 0 Then
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_1.BMP", 100, 100, True, False)
                    Else
                        If NumBigPole = 1 Then
                            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_3.BMP", 100, 100, True, False)
                        Else
                            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_2.BMP", 100, 100, True, False)
                        End If
                    End If

                    Call SetDefault(False)
                    Call WriteSpace(16, False)    ' 加8个空格
                    Call WriteZWL_U_D("连墙件双扣件连接示意图", True, False)

                ElseIf nMark2 = 2 Then

                    Call WriteZWL_U_D("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", True, False)
                    Call WriteSpace(16, False)    ' 加8个空格
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)  '更换图片
                    Call SetDefault(False)

                    ' The weld branch reads six values in this order: the force in newtons, the
                    ' diameter, the perimeter, the thickness, the computed stress and the weld
                    ' strength. The pass flag follows after the printing.
                    Input(nFileNum, No)
                    Input(nFileNum, Nl)
                    Input(nFileNum, Af)
                    Input(nFileNum, lf)
                    Input(nFileNum, fra)
                    Input(nFileNum, figama)

                    ' The force is stored in newtons and shown in kN. For example, No = 20000
                    ' prints as 20.000kN, while the stress expression below shows the raw
                    ' 20000.00.
                    Call WriteZWL_U_D("其中 N为连墙件的轴向拉力，N=" + Format(No / 1000, "###0.000") + "kN；", True, False)
                    ' The perimeter printed after "3.1416×diameter =" is the value read into Af,
                    ' not a product computed here.
                    Call WriteZWL_U_D("     l&w&为连墙件的周长，取3.1416×" + Format(Nl, "###0.0") + "=" + Format(Af, "###0.00") + "mm；", True, False)
                    Call WriteZWL_U_D("     t为连墙件的厚度，t=" + Format(lf, "###0.00") + "mm；", True, False)
                    Call WriteZWL_U_D("     f&t&或f&c&为对接焊缝的抗拉或抗压强度，取" + Format(figama, "###0.0") + "N/mm#2#；", True, False)
                    ' The σ shown after "=" is fra as read from the file. The expression before it
                    ' is only echoed from No, Af and lf.
                    Call WriteZWL_U_D("经过计算焊缝抗拉强度σ = " + Format(No, "###0.00") + "/(" + Format(Af, "###0.00") + "×" + Format(lf, "###0.00") + ") = " + Format(fra, "###0.00") + "N/mm#2#。", True, False)
                    Input(nFileNum, bMark)
                    If bMark = 1 Then
                        Call WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                    Else
                        Call WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                    Call WriteZWL_U_D("", True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16, False)    ' 加8个空格
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100, 100, True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16, False)    ' 加8个空格
                    Call WriteZWL_U_D("连墙件对接焊缝连接示意图", True, False)

                Else

                    ' Types 3 and above share the same three-way fastener slip check as type 0.
                    ' The type only decides the note and the picture that follow.
                    Input(nFileNum, bMark)
                    Input(nFileNum, Nf)
                    If bMark = 1 Then
                        Call WriteW("经过计算得到 N&1&=" + Format(Nf, "###0.000") + "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                        Call WriteW("扣件抗滑力验算满足要求!", True, True, False)
                    Else
                        If bMark = 0 Then
                            Call WriteW("经过计算得到 N&1&=" + Format(Nf, "###0.000") + "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                            Call WriteW("单扣件抗滑不满足要求!设置双扣件，扣件抗滑力验算满足要求！", False, True, True)
                            gblnOpt = False
                        Else
                            Call WriteW("经过计算得到 N&1&=" + Format(Nf, "###0.000") + "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                            Call WriteW("扣件抗滑不满足要求!可以考虑调整连墙件设置！", False, True, True)
                            gblnOpt = False
                        End If
                    End If
                    Call WriteZWL_U_D("", True, False)   ' 加回车
                    ' Any code outside 3 to 7 prints the slip check and no diagram.
                    If nMark2 = 3 Then
                        Call WriteZWL_U_D("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", True, False)
                        Call WriteSpace(16, False)    ' 加8个空格
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_2.BMP", 100, 100, True, False)
                        Call SetDefault(False)

                        Call WriteSpace(16, False)    ' 加8个空格
                        Call WriteZWL_U_D("连墙件普通螺栓连接示意图", True, False)

                    ElseIf nMark2 = 4 Then
                        Call WriteZWL_U_D("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", True, False)
                        Call WriteSpace(16, False)    ' 加8个空格
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_3.BMP", 100, 100, True, False)
                        Call SetDefault(False)
                        Call WriteSpace(16, False)    ' 加8个空格
                        Call WriteZWL_U_D("连墙件膨胀螺栓连接示意图", True, False)

                    ElseIf nMark2 = 5 Then
                        Call WriteSpace(16, False)    ' 加8个空格
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_4.BMP", 100, 100, True, False)
                        Call SetDefault(False)
                        Call WriteSpace(16, False)    ' 加8个空格
                        ' These captions are written straight to the control with InsertString
                        ' plus an empty InsertLineString to end the line, rather than through
                        ' WriteZWL_U_D.
                        .InsertString("连墙件连接示意图", False)
                        .InsertLineString("", False)
                    ElseIf nMark2 = 6 Then
                        Call WriteSpace(16, False)    ' 加8个空格
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_5.BMP", 100, 100, True, False)
                        Call SetDefault(False)
                        Call WriteSpace(16, False)    ' 加8个空格
                        .InsertString("连墙件拉结楼板预埋钢管示意图", False)
                        .InsertLineString("", False)
                    ElseIf nMark2 = 7 Then
                        Call WriteSpace(16, False)    ' 加8个空格
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_6.BMP", 100, 100, True, False)
                        Call SetDefault(False)
                        Call WriteSpace(16, False)    ' 加8个空格
                        .InsertString("连墙件拉结楼板焊接钢管示意图", False)
                        .InsertLineString("", False)
                    End If

                End If
            End If
        End With

    End Sub
    ''' <summary>
    ''' Reads the same wall-tie section field for field as WriteLianWall without writing anything.
    ''' This leaves the file positioned at the next section. Its read count must stay in step with
    ''' WriteLianWall whenever that routine's reads change.
    ''' </summary>
    Private Sub WriteLianWall_tmp(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim bMark As Integer
        Dim lString As String
        Dim xString As String
        Dim Af As Single
        Dim fra As Single
        Dim figama As Single

        Dim lTag As Integer

        Dim lf As Single

        Dim Mw As Single

        Dim No As Single
        Dim Nl As Single
        Dim Nf As Single
        Dim nMark2 As Integer

        Dim wk As Single

        Dim Aw As Single

        Dim Af1 As Single

        lString = ""  '标记文件未尾
        Input(nFileNum, lString)

        With frmTestMyControl.MyRechTxt1
            '标记

            '============================================================
            '连墙件计算
            '============================================================

            Input(nFileNum, bMark)
            ' A flag of 0 here, as in WriteLianWall, means the section carries no further fields.
            If bMark = 0 Then

            Else
                ' These eighteen reads match WriteLianWall's reads from w_k up to the connection
                ' type. The variable names differ because every value is discarded.
                Input(nFileNum, wk)

                Input(nFileNum, Aw)
                Input(nFileNum, Af1)
                Input(nFileNum, wk)

                '2007年7月8日加

                Input(nFileNum, wk)
                Input(nFileNum, wk)
                Input(nFileNum, wk)

                Input(nFileNum, Aw)
                Input(nFileNum, Af1)
                Input(nFileNum, wk)

                Input(nFileNum, Aw)

                Input(nFileNum, wk)
                Input(nFileNum, Af1)

                Input(nFileNum, wk)
                Input(nFileNum, bMark)

                Input(nFileNum, wk)
                Input(nFileNum, bMark)

                ' This third flag read occupies the position of the connection-type code. The
                ' branch below uses it the way WriteLianWall uses nMark2.
                Input(nFileNum, bMark)

                ' Types 0 and 1, and anything other than 2, consume two fields. Type 2 consumes
                ' seven, matching the weld branch's six values plus its flag.
                If bMark = 0 Then
                    Input(nFileNum, nMark2)

                    Input(nFileNum, wk)

                ElseIf bMark = 1 Then

                    Input(nFileNum, nMark2)
                    Input(nFileNum, wk)

                ElseIf bMark = 2 Then

                    Input(nFileNum, Aw)
                    Input(nFileNum, Af1)
                    Input(nFileNum, Af)
                    Input(nFileNum, lf)
                    Input(nFileNum, fra)
                    Input(nFileNum, figama)
                    Input(nFileNum, nMark2)
                Else

                    Input(nFileNum, nMark2)
                    Input(nFileNum, wk)

                End If


            End If
        End With

    End Sub

    ''' <summary>
    ''' Prints the check of average pressure under the pole base against the ground bearing
    ''' capacity. Codes 0 and 2 take the first layout and compare two values read from the file.
    ''' Every other code computes the pressure from NGk and NQk and compares it with the design
    ''' value from the file.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim lString As String
        Dim xString As String

        Dim fra As Single
        Dim lf As Single
        Dim wk As Single
        Dim nMark2 As Integer
        Dim sarea As Double
        Dim frak As Single
        Dim DK As Double
        Dim nMark1 As Double
        Dim MyO As Double
        Dim Na, Nb As Double
        Dim DA, Ma, Mb As Double

        lString = ""  '标记文件未尾
        Input(nFileNum, lString)

        With frmTestMyControl.MyRechTxt1
            '******标记  基础底面的抗力计算

            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then '02规范

                ' This branch prints the formula p_k = N/A_g ≤ γ_u·f_a, with γ_u taken as 1.254.
                .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
                .InsertLineString("", False)

                Call WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)

                ' Na is the finished average pressure p_k, read rather than computed. It is
                ' followed by the axial force and the base area, both used for display only.
                Input(nFileNum, Na)

                Input(nFileNum, lf)
                Input(nFileNum, sarea)

                Call WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" + Format(Na, "###0.00") + " (kPa)", True, False)

                Call WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " + Format(lf, "###0.00") + "kN", True, False)

                .InsertString("      Ag", False)
                .InsertString(" —— 基础底面面积 (m", False)
                Call WriteUpNote("2", False)
                .InsertString(")；Ag", False)

                .InsertString(" = " & Format(sarea, "###0.00"), False)
                .InsertLineString("", False)

                Call WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，双排脚手架取1.254", True, False)


                ' This value is the already factored capacity γ_u·f_a. It is printed divided by
                ' 1.254 to show f_a, but compared undivided: lf = 150.48 prints f_a = 120.00 and
                ' passes any Na up to 150.48.
                Input(nFileNum, lf)
                .InsertString("     f", False)
                Call WriteDownNote("a", False)
                .InsertString(" —— 地基承载力设计值 (kN/m", False)
                Call WriteUpNote("2", False)


                .InsertString(")；f", False)
                Call WriteDownNote("a", False)
                .InsertString(" = " + Format(lf / 1.254, "###0.00"), False)
                .InsertLineString("", False)
                Nb = lf
                .InsertString("地基承载力设计值应按下式计算", False)
                .InsertLineString("", False)
                .InsertString("                   f", False)
                Call WriteDownNote("a", False)
                .InsertString(" = m", False)
                Call WriteDownNote("f", False)
                .InsertString(" × f", False)
                Call WriteDownNote("ak", False)
                .InsertLineString("", False)
                ' m_f and f_ak are only displayed. The comparison uses Na and Nb already read.
                Input(nFileNum, lf)
                .InsertString("其中  m", False)
                Call WriteDownNote("f", False)
                .InsertString(" —— 脚手架地基承载力调整系数；m", False)
                Call WriteDownNote("f", False)

                .InsertString(" = " + Format(lf, "###0.00"), False)
                .InsertLineString("", False)

                Input(nFileNum, lf)
                .InsertString("     f", False)
                Call WriteDownNote("ak", False)
                .InsertString(" —— 地基承载力特征值；f", False)
                Call WriteDownNote("ak", False)
                .InsertString(" = " + Format(lf, "###0.00"), False)
                .InsertLineString("", False)

                ' The trailing flag is consumed so the next section starts at the right field. The
                ' verdict in this branch comes from comparing Na with Nb instead.
                Input(nFileNum, nMark2)
                If Na <= Nb Then
                    Call WriteW("地基承载力的计算满足要求!", True, True, False)
                Else
                    gblnOpt = False
                    Call WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
                End If

                Call SetDefault(False)

            Else

                .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
                .InsertLineString("", False)

                Call WriteZWL_U_D("    p&k& ≤ f&g&", True, False)

                ' Three values are read into lf, and only the last is kept as the base area A.
                Input(nFileNum, lf)

                Input(nFileNum, lf)
                Input(nFileNum, lf)

                sarea = lf

                ' The pressure is computed from the class-level standard loads NGk and NQk. For
                ' example, NGk = 10, NQk = 5 and A = 0.25 give 60.00 kPa. Division here is
                ' floating point, so A = 0 yields Infinity or NaN, and the check below then fails.
                Ma = (NQk + NGk) / sarea

                Call WriteZWL_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力标准值，p&k& =N&k&/A=" + Format(Ma, "###0.00") + " (kPa)", True, False)
                Call WriteZWL_U_D("      N&k& —— 上部结构传至基础顶面的轴向力标准值 N&k& = " + Format(NGk, "###0.00") + "+" + Format(NQk, "###0.00") + "=" + Format(NQk + NGk, "###0.00") + "kN", True, False)

                Call WriteZWL_U_D("      A —— 基础底面面积 (m#2#)；A = " + Format(sarea, "###0.00"), True, False)

                ' This read is the design bearing value f_g, used as Nb in the comparison. The k_c
                ' and f_gk values after it are display only.
                Input(nFileNum, lf)

                Call WriteZWL_U_D("     f&g& —— 地基承载力设计值 (kN/m#2#)；f&g& = " + Format(lf, "###0.00"), True, False)

                Nb = lf

                Call WriteZWL_U_D("地基承载力设计值应按下式计算", True, False)
                Call WriteZWL_U_D("                   f&g& = k&c& × f&gk&", True, False)

                Input(nFileNum, lf)

                Call WriteZWL_U_D("其中  k&c& —— 脚手架地基承载力调整系数；k&c& = " + Format(lf, "###0.00"), True, False)

                Input(nFileNum, lf)

                Call WriteZWL_U_D("     f&gk& —— 地基承载力特征值；f&gk& = " + Format(lf, "###0.00"), True, False)

                ' The flag is read only to stay aligned with the file. The verdict is decided by
                ' comparing Ma with Nb.
                Input(nFileNum, nMark2)
                If Ma <= Nb Then
                    Call WriteW("地基承载力的计算满足要求!", True, True, False)
                Else
                    Call WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
                    gblnOpt = False
                End If
                Call SetDefault(False)

            End If

        End With

    End Sub

End Class
