' Reads the wall-tie results section of a sequential data file and writes it as formatted report
' text into the shared rich-text control, with subscripts, superscripts, symbol images and diagram
' bitmaps. One read flag picks between a short template with no wind load and a full check. The
' full check reads values in a fixed order, prints each next to its formula, and then reads a pass
' flag for each check. Every failed check clears the global gblnOpt. The exact order of Input
' calls must match the order the producer wrote the values, or later values land in the wrong
' fields.
Option Explicit On

Imports TXTextControl
Imports System
Imports System.Windows
Imports System.Windows.Forms
Imports System.String
Imports System.Math

Partial Public Class Jsj_LunKou_XuanT_DB
    Inherits ClsBK
#Region "字段定义"

#End Region

#Region "输出 连墙件计算 函数  "
   ''' <summary>
   ''' nFileNum must be an open file number positioned at the wall-tie section, and strPath is the
   ''' folder prefix used both for symbol images and for the BMP subfolder of diagrams.
   ''' </summary>
   Private Sub WriteLianWall_bak(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim i As Integer
        Dim strInput As String
        Dim AA As MyRechTxt2

        ' A1 to A7 are reused scratch slots; each block below gives them new meanings, so a value
        ' is only valid until the next Input into the same slot.
        Dim A1 As Single
        Dim A2 As Single
        Dim A3 As Single
        Dim A4 As Single
        Dim A5 As Single
        Dim A6 As Single
        Dim A7 As Single

        strInput = ""
        ' The section header token is consumed first so that the numeric reads that follow start
        ' at the first value of this section.
        FileSystem.Input(nFileNum, strInput)
        If 0 And strInput <> "Lian_Result:" Then
            MsgBox("连墙件计算结果参数传输出错！")
            Return
        End If

        ' All text goes into the single rich-text control on frmTestMyControl, so output is
        ' appended wherever its caret currently stands.
        AA = frmTestMyControl.MyRechTxt1
        ' The first flag selects the layout. A value of 0 writes the no-wind template and reads
        ' nothing more from the file. Any other value runs the full calculation.
        FileSystem.Input(nFileNum, i)
        If i = 0 Then
            AA.InsertString("连墙件的轴向力计算值应按照下式计算：", False)
            AA.InsertLineString("", False)
            AA.InsertString("    N", False)
            WriteDownNote("l", False)
            AA.InsertString(" = N", False)
            WriteDownNote("lw", False)
            AA.InsertString(" + N", False)
            WriteDownNote("o", False)
            AA.InsertLineString("", False)
            AA.InsertString("其中  N", False)
            WriteDownNote("lw", False)
            AA.InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
            AA.InsertLineString("", False)
            AA.InsertString("    N", False)
            WriteDownNote("lw", False)
            ' gfLiveL_XiShu is printed as the load factor in the N_lw formula with two decimals,
            ' so 1.4 appears as "1.40".
            AA.InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & " × w", False)
            WriteDownNote("k", False)
            AA.InsertString(" × A", False)
            WriteDownNote("w", False)
            AA.InsertLineString("", False)
            AA.InsertString("    w", False)
            WriteDownNote("k", False)
            AA.InsertString(" —— 风荷载标准值，w", False)
            WriteDownNote("k", False)
            ' In the no-wind branch w_k is written as a literal zero rather than read, which keeps
            ' the file cursor untouched.
            AA.InsertString(" = 0.0kN/m", False)
            WriteUpNote("2", False)
            AA.InsertString("；", False)
            AA.InsertLineString("", False)
            AA.InsertString("        A", False)
            WriteDownNote("w", False)
            AA.InsertString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", False)
            AA.InsertLineString("", False)
            AA.InsertString("        N", False)
            WriteDownNote("o", False)
            AA.InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", False)
            AA.InsertLineString("", False)
            AA.InsertString("连墙件轴向力设计值 N", False)
            WriteDownNote("f", False)
            AA.InsertString(" = 0.85", False)
            ' Index 5 inserts a symbol image from strPath between the coefficient and "A[f]"; the
            ' same index is used later before the stability coefficient text.
            PowerBmp.InsertLaDing(strPath, 5, False)
            AA.InsertString("A[f]", False)
            AA.InsertLineString("", False)
            AA.InsertString("不考虑风荷载连墙件的轴向力计算无需计算!", False)
            AA.InsertLineString("", False)
        Else
            AA.InsertString("连墙件的轴向力计算值应按照下式计算：", False)
            AA.InsertLineString("", False)
            AA.InsertString("    N", False)
            WriteDownNote("l", False)
            AA.InsertString(" = N", False)
            WriteDownNote("lw", False)
            AA.InsertString(" + N", False)
            WriteDownNote("o", False)
            AA.InsertLineString("", False)
            AA.InsertString("其中  N", False)
            WriteDownNote("lw", False)
            AA.InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
            AA.InsertLineString("", False)
            AA.InsertString("               N", False)
            WriteDownNote("lw", False)
            AA.InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & " × w", False)
            WriteDownNote("k", False)
            AA.InsertString(" × A", False)
            WriteDownNote("w", False)
            AA.InsertLineString("", False)
            ' A7 here is the wind load standard value w_k, printed with three decimals.
            FileSystem.Input(nFileNum, A7)
            AA.InsertString("      w", False)
            WriteDownNote("k", False)
            AA.InsertString(" —— 风荷载标准值，w", False)
            WriteDownNote("k", False)
            AA.InsertString(" = " & Format(A7, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            AA.InsertString("；", False)
            AA.InsertLineString("", False)
            ' Three values follow: two factors and their product. The line then reads "A_w = A1×A2
            ' = A7", for example "A_w = 1.80×3.00 = 5.400". The product is printed as read, not
            ' recomputed.
            FileSystem.Input(nFileNum, A1)
            FileSystem.Input(nFileNum, A2)
            FileSystem.Input(nFileNum, A7)
            AA.InsertString("      A", False)
            WriteDownNote("w", False)
            AA.InsertLineString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", False)

            AA.InsertString("              A", False)
            WriteDownNote("w", False)
            AA.InsertString(" = " & Format(A1, "###0.00") & "×", False)
            AA.InsertString(Format(A2, "###0.00"), False)
            AA.InsertString(" = " & Format(A7, "###0.000") & "m", False)
            WriteUpNote("2", False)
            AA.InsertString("；", False)
            AA.InsertLineString("", False)
            ' The next two reads are N_o and then N_lw. The N_l read after them is the sum shown
            ' in the opening formula, again taken from the file.
            FileSystem.Input(nFileNum, A7)
            AA.InsertString("      N", False)
            WriteDownNote("o", False)
            AA.InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N", False)
            WriteDownNote("o", False)
            AA.InsertString(" = " & Format(A7, "###0.000"), False)
            AA.InsertLineString("", False)
            FileSystem.Input(nFileNum, A7)
            AA.InsertString("经计算得到 N", False)
            WriteDownNote("lw", False)
            AA.InsertString(" = " & Format(A7, "###0.000") & "kN，", False)

            FileSystem.Input(nFileNum, A7)
            AA.InsertString("连墙件轴向力计算值 N", False)
            WriteDownNote("l", False)
            AA.InsertString(" = " & Format(A7, "###0.000") & "kN", False)
            AA.InsertLineString("", False)

            ' The code variant flag chooses which strength formula text is printed. Values 0, 2
            ' and 3 show the net area and γ0, and any other value shows A_c without γ0. Only text
            ' differs; the number of later reads is the same.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&n&[f]/γ&0&", True, False)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)
            Else
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]", True, False)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]", True, False)
            End If
            ' These three are the two slenderness terms printed as "l/i=A1/A2" and the table
            ' coefficient shown after the symbol image.
            FileSystem.Input(nFileNum, A1)
            FileSystem.Input(nFileNum, A2)
            FileSystem.Input(nFileNum, A7)

            AA.InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            AA.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            AA.InsertString("/i=" & Format(A1, "###0.00"), False)
            AA.InsertString("/" & Format(A2, "###0.00"), False)
            AA.InsertString("的结果查表得到", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            AA.InsertString("=" & Format(A7, "###0.00") & "；", False)
            AA.InsertLineString("", False)

            ' The read order is net area, gross area, then design strength, which is why A7 sits
            ' between A1 and A2 here.
            FileSystem.Input(nFileNum, A1)
            FileSystem.Input(nFileNum, A7)
            FileSystem.Input(nFileNum, A2)
            WriteSpace(8)
            AA.InsertString("     净截面面积Ac = " & Format(A1, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            AA.InsertString("；毛截面面积 A = " & Format(A7, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            AA.InsertString("；[f] = " & Format(A2, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            AA.InsertString("。", False)
            AA.InsertLineString("", False)

            ' Each capacity value is followed by its own pass flag, where 1 means the check
            ' passed. Any other value prints the failure line and clears gblnOpt, which is never
            ' set back to True in this routine.
            FileSystem.Input(nFileNum, A7)
            AA.InsertString("经过计算得到 N", False)
            WriteDownNote("f1", False)
            AA.InsertString(" = " & Format(A7, "###0.000") & "kN", False)

            AA.InsertLineString("", False)
            FileSystem.Input(nFileNum, i)
            If i = 1 Then
                WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
            Else
                WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!建议减小步距或纵距，风荷载体形系数!", False, True, True)
                gblnOpt = False
            End If

            AA.InsertLineString("", False)
            ' SetDefault restores the default text style after WriteW, so the next line is not
            ' written in the highlighted style.
            SetDefault(False)
            FileSystem.Input(nFileNum, A7)
            AA.InsertString("经过计算得到 N", False)
            WriteDownNote("f2", False)
            AA.InsertString(" = " & Format(A7, "###0.000") & "kN", False)

            AA.InsertLineString("", False)
            FileSystem.Input(nFileNum, i)
            If i = 1 Then
                WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
            Else
                WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!建议减小步距或纵距，风荷载体形系数!", False, True, True)

                gblnOpt = False
            End If

            AA.InsertLineString("", False)
            SetDefault(False)

            '继续
            FileSystem.Input(nFileNum, i)
            ' This flag selects the connection type: 0 for a single fastener, 1 for a double
            ' fastener and 2 for a weld. Any other value writes no connection section and reads
            ' nothing more.
            If i = 0 Then
                AA.InsertString("连墙件采用扣件与墙体连接。", False)
                AA.InsertLineString("", False)
                ' For fasteners the result flag is read before the force value. For a single
                ' fastener, 1 means below 8.0 kN, 0 means between 8.0 and 12.0 kN, and anything
                ' else means above 12.0 kN.
                FileSystem.Input(nFileNum, i)
                FileSystem.Input(nFileNum, A7)
                If i = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(A7, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                    WriteW("连墙件单扣件满足要求!", True, True, False)
                Else
                    If i = 0 Then
                        WriteW("经过计算得到 N&1&=" & Format(A7, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN,", False, False, True)
                        WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                        gblnOpt = False
                    Else
                        WriteW("经过计算得到 N&1&=" & Format(A7, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN,", False, False, True)
                        WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                        gblnOpt = False
                    End If
                End If
                AA.InsertLineString("", False)
                WriteSpace(16)
                ' Diagrams are loaded from the BMP subfolder under strPath, so strPath must end
                ' with a path separator for the file name to resolve.
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_PK_1.bmp", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16)
                AA.InsertString("连墙件扣件连接示意图", False)
                AA.InsertLineString("", False)
            Else
                If i = 1 Then
                    AA.InsertString("连墙件采用双扣件与墙体连接。", False)
                    AA.InsertLineString("", False)
                    ' The double-fastener case has only pass or fail against 12.0 kN. Its flag and
                    ' force are read in the same order as in the single-fastener case.
                    FileSystem.Input(nFileNum, i)
                    FileSystem.Input(nFileNum, A7)
                    If i = 1 Then
                        WriteW("经过计算得到 N&1&=" & Format(A7, "###0.000") & "kN 小于扣件的抗滑力12.0kN，满足要求！", True, True, False)
                    Else
                        WriteW("经过计算得到 N&1&=" & Format(A7, "###0.000") & "kN 大于扣件的抗滑力12.0kN，不满足要求", False, True, True)
                        gblnOpt = False
                    End If
                    AA.InsertLineString("", False)
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_PK_2.bmp", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16)
                    AA.InsertString("连墙件双扣件连接示意图", False)
                    AA.InsertLineString("", False)
                Else
                    '焊接
                    If i = 2 Then
                        AA.InsertString("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", False)
                        AA.InsertLineString("", False)
                        WriteSpace(16)
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Han_00.BMP", 100, 100, True, False)
                        SetDefault(False)
                        ' The six weld values are read in this order: axial force in N, the
                        ' dimension multiplied by 3.1416, the resulting perimeter, weld thickness,
                        ' computed stress and allowed strength.
                        FileSystem.Input(nFileNum, A1)
                        FileSystem.Input(nFileNum, A2)
                        FileSystem.Input(nFileNum, A3)
                        FileSystem.Input(nFileNum, A4)
                        FileSystem.Input(nFileNum, A5)
                        FileSystem.Input(nFileNum, A6)
                        ' The force is stored in newtons and divided by 1000 for display, so 5000
                        ' prints as "5.000kN". The stress line below shows it undivided, in N.
                        AA.InsertString("其中 N为连墙件的轴向拉力，N=" & Format(A1 / 1000, "###0.000") & "kN；", False)
                        AA.InsertLineString("", False)
                        AA.InsertString("     l", False)
                        WriteDownNote("w", False)
                        AA.InsertString("为连墙件的周长，取3.1416×" & Format(A2, "###0.0"), False)
                        AA.InsertString("=" & Format(A3, "###0.00") & "mm；", False)
                        AA.InsertLineString("", False)
                        AA.InsertString("     t为焊缝厚度，t=" & Format(A4, "###0.00") & "mm；", False)
                        AA.InsertLineString("", False)
                        AA.InsertString("     f", False)
                        WriteDownNote("t", False)
                        AA.InsertString("或f", False)
                        WriteDownNote("c", False)
                        AA.InsertString("为对接焊缝的抗拉或抗压强度，取" & Format(A6, "###0.0") & "N/mm", False)
                        WriteUpNote("2", False)
                        AA.InsertString("；", False)
                        AA.InsertLineString("", False)

                        AA.InsertString("经过焊缝抗拉强度", False)
                        PowerBmp.InsertLaDing(strPath, 6, False)
                        ' The stress line prints force/(perimeter×thickness) using the stored A5
                        ' as the result, so the displayed quotient comes from the file rather than
                        ' from this arithmetic.
                        AA.InsertString(" = " & Format(A1, "###0.00"), False)
                        AA.InsertString("/(" & Format(A3, "###0.00"), False)
                        AA.InsertString("×" & Format(A4, "###0.00"), False)
                        AA.InsertString(") = " & Format(A5, "###0.00") & "N/mm", False)
                        WriteUpNote("2", False)
                        AA.InsertString("。", False)
                        AA.InsertLineString("", False)

                        ' The last flag of the weld section decides pass or fail in the same way
                        ' as the other checks; failure also clears gblnOpt.
                        FileSystem.Input(nFileNum, i)
                        If i = 1 Then
                            WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                        Else
                            WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                            gblnOpt = False
                        End If
                        SetDefault(False)
                        WriteSpace(16)
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_1.BMP", 100, 100, True, False)
                        SetDefault(False)
                        WriteSpace(16)
                        AA.InsertString("连墙件对接焊缝连接示意图", False)
                        AA.InsertLineString("", False)
                    End If
                End If
            End If
        End If
        ' Only the local reference is released here. The control on the form keeps all text
        ' written above.
        AA = Nothing
    End Sub
#End Region


End Class
