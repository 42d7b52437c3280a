' Renders the wall-tie section of a scaffold calculation report. It reads precomputed values from
' a sequential file opened elsewhere, then writes formatted formula text, pass/fail lines and
' diagrams into the report. Nothing is calculated here: every number printed, including products
' and verdict flags, comes from the file, so the read order must match the layout that file was
' written with. WriteLianWall reads and prints, while WriteLianWall_tmp walks the same record
' layout without output, so the file position ends up past the section. Any failed check clears
' the shared gblnOpt flag, and diagrams are loaded from the BMP folder under strPath.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Jsj_XuanT
    Inherits ClsBK

    ''' <summary>
    ''' Reads the section from nFileNum record by record and writes it through WriteZWL_U_D and
    ''' WriteW. Image paths are built as strPath &amp; "BMP\...", so strPath must already end with a
    ''' separator. When the tie flag is 0, only explanatory text is written and no further values
    ''' are read, so the caller's next read starts right after that flag.
    ''' </summary>
    Private Sub WriteLianWall(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTemp As String, nIndex As Integer, nLianType As Integer, nNum As Integer
        Dim fAw As Single, WK As Single, N_o As Single, Nlw As Single, Nl As Single
        Dim L0 As Single, A As Single, Ac As Single, f As Single
        Dim fAlll As Single, Nf1 As Single, Nf2 As Single, N01 As Single, N02 As Single
        Dim fAlw As Single, Lw As Single, H As Single, Deta As Single
        Dim fSgma As Single, Temp As Single
        strTemp = ""
        '读入"(1) 连墙件的计算"
        Input(nFileNum, strTemp)
        Dim RT As MyRechTxt2
        ' RT is used only for the diagram captions of connection types 5 to 7.
        RT = frmTestMyControl.MyRechTxt1
        '读入是否计算连墙件
        Input(nFileNum, nLianType)
        ' A flag of 0 means wind load is not considered. Any nonzero value takes the full branch.
        If nLianType = 0 Then
            WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
            WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
            WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
            ' The coefficient in the printed formula comes from the shared gfLiveL_XiShu (for
            ' example, 1.4 prints as "1.40"). It is not applied to any number in this method.
            WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
            ' No wk value is read in this branch, so the text shows a literal zero.
            WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = 0.0kN/m#2#；", True, False)
            WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", True, False)
            WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", True, False)
            WriteZWL_U_D("连墙件轴向力设计值 N&f& = 0.85φA[f]", True, False)
            WriteZWL_U_D("不考虑风荷载连墙件的轴向力计算无需计算!", True, False)
        Else
            WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
            WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
            WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
            WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
            '读入wk
            Input(nFileNum, WK)
            WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " & Format(WK, "###0.000") & "kN/m#2#；", True, False)
            '读入Aw,lw
            Input(nFileNum, fAw)
            Input(nFileNum, fAlw)
            ' Temp is the already multiplied area. The printed "Aw × lw = Temp" is not recomputed,
            ' so whatever the file holds is shown as-is.
            Input(nFileNum, Temp)
            WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True, False)
            Call WriteSpace(21)
            WriteZWL_U_D(" A&w& = " & Format(fAw, "###0.00") & "×" & Format(fAlw, "###0.00") & " = " & Format(Temp, "###0.000") & "m#2#；", True, False)
            '读入No
            Input(nFileNum, N_o)
            WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&o& = " & Format(N_o, "###0.000"), True, False)
            '读入Nlw
            Input(nFileNum, Nlw)
            WriteZWL_U_D("经计算得到 N&lw& = " & Format(Nlw, "###0.000") & "kN，", True, False)
            '读入Nl
            Input(nFileNum, Nl)
            WriteZWL_U_D("连墙件轴向力计算值 N&l& = " & Format(Nl, "###0.000") & "kN", True, False)
            ' Values 0, 2 or 3 of nMark_GuiFan select formula text divided by γ0, and any other
            ' value prints it without. Only the wording changes; Nf1 and Nf2 still come from the
            ' file.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]/γ&0&", True, False)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)
            Else
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]", True, False)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]", True, False)
            End If
            '读入l,i,φ
            Input(nFileNum, L0)
            Input(nFileNum, f)
            Input(nFileNum, Deta)
            WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数,由长细比 l/i=" & Format(L0, "###0.00") & "/" & Format(f, "###0.00") & "的结果查表得到φ=" & Format(Deta, "###0.00") & "；", True, False)
            '读入Ac,A,f
            Input(nFileNum, Ac)
            Input(nFileNum, A)
            Input(nFileNum, f)
            WriteZWL_U_D("     净截面面积 Ac = " & Format(Ac, "###0.00") & "cm#2#；毛截面面积 A = " & Format(A, "###0.00") & "cm#2#；[f] = " & Format(f, "###0.00") & "N/mm#2#。", True, False)
            '读入Nf1
            Input(nFileNum, Nf1)
            WriteZWL_U_D("经过计算得到 N&f1& = " & Format(Nf1, "###0.000") & "kN", True, False)
            '读入满足与否
            Input(nFileNum, nIndex)
            If (nIndex = 1) Then
                WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
            Else
                WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("", True, False)
            Call SetDefault(False)
            '读入Nf2
            Input(nFileNum, Nf2)
            WriteZWL_U_D("经过计算得到 N&f2& = " & Format(Nf2, "###0.000") & "kN", True, False)
            '读入满足与否
            Input(nFileNum, nIndex)
            If (nIndex = 1) Then
                WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
            Else
                WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("", True, False)
            Call SetDefault(False)
            '读入连墙件的连接形式
            Input(nFileNum, nIndex)
            If nIndex = 0 Then
                WriteZWL_U_D("连墙件采用扣件与墙体连接。", True, False)
                '读入扣件个数,N1
                Input(nFileNum, nNum)
                Input(nFileNum, N01)
                If nNum = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(N01, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                    WriteW("连墙件单扣件满足要求!", True, True, False)
                Else
                    If (nNum = 0) Then
                        WriteW("经过计算得到 N&1&=" & Format(N01, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                        WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                        gblnOpt = False
                    Else
                        WriteW("经过计算得到 N&1&=" & Format(N01, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                        WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                        gblnOpt = False
                    End If
                End If
                WriteZWL_U_D("", True, False)
                Call WriteSpace(16)
                ' The diagram depends on IndexLian and NumBigPole. IndexLian 0 gives the _1 image;
                ' otherwise NumBigPole 1 gives _3 and any other value gives _2. The double-coupler
                ' branch uses the same scheme with Lian_7.
                If IndexLian = 0 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_1.BMP", 100, 100, True, False)
                Else
                    If NumBigPole = 1 Then
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_3.BMP", 100, 100, True, False)
                    Else
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_2.BMP", 100, 100, True, False)
                    End If
                End If
                Call SetDefault(False)
                Call WriteSpace(16)
                WriteZWL_U_D("连墙件扣件连接示意图", True, False)
            ElseIf nIndex = 1 Then
                WriteZWL_U_D("连墙件采用双扣件与墙体连接。", True, False)
                '读入扣件个数,N1
                Input(nFileNum, nNum)
                Input(nFileNum, N02)
                ' The double-coupler check has only two outcomes: 1 passes and any other value
                ' fails.
                If nNum = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(N02, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                    WriteW("连墙件双扣件满足要求!", True, True, False)
                Else
                    WriteW("经过计算得到 N&1&=" & Format(N02, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                    WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("", True, False)
                Call WriteSpace(16)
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
                Call WriteSpace(16)
                WriteZWL_U_D("连墙件双扣件连接示意图", True, False)
            ElseIf nIndex = 2 Then
                WriteZWL_U_D("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", True, False)
                Call WriteSpace(16)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)
                Call SetDefault(False)
                ' Nl is overwritten with the weld force, which is held in newtons. It is divided
                ' by 1000 for the kN line but printed raw in the σ formula; for example, 10000
                ' prints "N=10.000kN" and "10000.00/(...)".
                Input(nFileNum, Nl)
                Input(nFileNum, Lw)
                ' H is the perimeter as already multiplied by the file's writer, and Lw is the
                ' factor printed after 3.1416. For example, Lw 48.0 shows H 150.80.
                Input(nFileNum, H)
                ' Ac is reused here for the wall thickness t in mm, not the net section area read
                ' earlier.
                Input(nFileNum, Ac)
                ' fSgma is the σ result taken from the file, and the formula is only printed. For
                ' example, 10000/(150.80×3.5) gives 18.95 N/mm². fAlll is the strength limit and
                ' is likewise only printed.
                Input(nFileNum, fSgma)
                Input(nFileNum, fAlll)
                WriteZWL_U_D("其中 N为连墙件的轴向拉力，N=" & Format(Nl / 1000, "###0.000") & "kN；", True, False)
                WriteZWL_U_D("     l&w&为连墙件的周长，取3.1416×" & Format(Lw, "###0.0") & "=" & Format(H, "###0.00") & "mm；", True, False)
                WriteZWL_U_D("     t为连墙件的厚度，t=" & Format(Ac, "###0.00") & "mm；", True, False)
                WriteZWL_U_D("     f&t&或f&c&为对接焊缝的抗拉或抗压强度，取" & Format(fAlll, "###0.0") & "N/mm#2#；", True, False)
                WriteZWL_U_D("经过计算焊缝抗拉强度σ = " & Format(Nl, "###0.00") & "/(" & Format(H, "###0.00") & "×" & Format(Ac, "###0.00") & ") = " & Format(fSgma, "###0.00") & "N/mm#2#。", True, False)
                '读入满足与否
                Input(nFileNum, nNum)
                If (nNum = 1) Then
                    WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                Else
                    WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("", True, False)
                Call SetDefault(False)
                Call WriteSpace(16)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100, 100, True, False)
                Call SetDefault(False)
                Call WriteSpace(16)
                WriteZWL_U_D("连墙件对接焊缝连接示意图", True, False)
            Else
                '读入扣件个数,N1
                Input(nFileNum, nNum)
                Input(nFileNum, N02)
                If nNum = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(N02, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                    WriteW("扣件抗滑力验算满足要求!", True, True, False)
                Else
                    If nNum = 0 Then
                        WriteW("经过计算得到 N&1&=" & Format(N02, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                        WriteW("单扣件抗滑不满足要求!设置双扣件，扣件抗滑力验算满足要求！", False, True, True)
                        gblnOpt = False
                    Else
                        WriteW("经过计算得到 N&1&=" & Format(N02, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                        WriteW("扣件抗滑不满足要求!可以考虑调整连墙件设置！", False, True, True)
                        gblnOpt = False
                    End If
                End If
                WriteZWL_U_D("", True, False)
                ' After the slip check, only types 3 to 7 add text and a diagram. Types 5 to 7
                ' write their caption directly through RT.InsertString and InsertLineString
                ' instead of WriteZWL_U_D.
                If nIndex = 3 Then
                    WriteZWL_U_D("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", True, False)
                    Call WriteSpace(16)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_2.BMP", 100, 100, True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16)
                    WriteZWL_U_D("连墙件普通螺栓连接示意图", True, False)
                ElseIf nIndex = 4 Then
                    WriteZWL_U_D("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", True, False)
                    Call WriteSpace(16)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_3.BMP", 100, 100, True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16)
                    WriteZWL_U_D("连墙件膨胀螺栓连接示意图", True, False)
                ElseIf nIndex = 5 Then
                    Call WriteSpace(16)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_4.BMP", 100, 100, True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16)
                    RT.InsertString("连墙件连接示意图", False)
                    RT.InsertLineString("", False)
                ElseIf nIndex = 6 Then
                    Call WriteSpace(16)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_5.BMP", 100, 100, True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16)
                    RT.InsertString("连墙件拉结楼板预埋钢管示意图", False)
                    RT.InsertLineString("", False)
                ElseIf nIndex = 7 Then
                    Call WriteSpace(16)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_6.BMP", 100, 100, True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16)
                    RT.InsertString("连墙件拉结楼板焊接钢管示意图", False)
                    RT.InsertLineString("", False)
                End If
            End If
        End If
        ' Only the local reference is released; the control on frmTestMyControl keeps existing.
        RT = Nothing
    End Sub
    ''' <summary>
    ''' Reads the same sequence as WriteLianWall for both flag values and every connection type but
    ''' writes nothing. Calling it therefore moves the file past the section. Values land in
    ''' throwaway locals, and nIndex and Nt are overwritten repeatedly because only the file
    ''' position matters.
    ''' </summary>
    Private Sub WriteLianWall_tmp(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTemp As String, Lw As Single, Nt As Single, Nl As Single
        Dim Ac As Single, f As Single, Wk As Single, H As Single, i As Integer
        Dim Deta As Single, A As Single, A1 As Single, nIndex As Integer
        Dim fAw As Single, fAlw As Single, Aw As Single, Nlw As Single, RL0 As Single, N_o As Single

        strTemp = ""
        '读入"(1) 连墙件的计算"
        Input(nFileNum, strTemp)

        Dim RT As MyRechTxt2
        RT = frmTestMyControl.MyRechTxt1

        '读入是否计算连墙件
        Input(nFileNum, nIndex)
        ' A flag of 0 means nothing more follows, matching the text-only branch of WriteLianWall.
        If nIndex = 0 Then
        Else
            '读入wk
            Input(nFileNum, Wk)
            '读入Aw,lw
            Input(nFileNum, fAw)
            Input(nFileNum, fAlw)
            Input(nFileNum, Aw)
            '读入No,Nlw,Nl
            Input(nFileNum, N_o)
            Input(nFileNum, Nlw)
            Input(nFileNum, Nl)
            '读入l,i,φ
            Input(nFileNum, RL0)
            Input(nFileNum, A1)
            Input(nFileNum, Deta)
            '读入Ac,A,f
            Input(nFileNum, Ac)
            Input(nFileNum, A)
            Input(nFileNum, f)
            '读入Nf1
            Input(nFileNum, Nt)
            '读入满足与否
            Input(nFileNum, nIndex)
            '读入Nf2
            Input(nFileNum, Nt)
            '读入满足与否
            Input(nFileNum, nIndex)
            '读入连墙件的连接形式
            Input(nFileNum, nIndex)
            '根据不同的形式输入不同的内容
            If nIndex = 0 Then
                '读入扣件个数,Nt
                Input(nFileNum, i)
                Input(nFileNum, Nt)
            Else
                If nIndex = 1 Then
                    '读入扣件个数,Nt
                    Input(nFileNum, i)
                    Input(nFileNum, Nt)
                Else
                    If nIndex = 2 Then
                        '采用焊缝时
                        Input(nFileNum, Lw)
                        Input(nFileNum, H)
                        Input(nFileNum, Ac)
                        Input(nFileNum, f)
                        Input(nFileNum, fAw)
                        Input(nFileNum, Wk)
                        '焊缝满足否
                        Input(nFileNum, i)
                    Else
                        '读入扣件个数,Nt
                        Input(nFileNum, i)
                        Input(nFileNum, Nt)
                    End If
                End If
            End If
        End If


        RT = Nothing

    End Sub


End Class
