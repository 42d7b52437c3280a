' Writes the wall-tie section of a scaffold calculation report into the shared rich text control.
' Every number comes from a file opened elsewhere and read field by field with Input. The file
' supplies both the values printed and the flags that choose branches. A leading flag picks a
' short no-wind template or the full derivation, later flags give pass or fail verdicts for the
' strength and stability checks, and a final code selects the connection method and its
' illustration. Apart from converting one force to kN, nothing is computed here, and any failed
' check clears gblnOpt.
Option Strict Off
Option Explicit On

Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraLayout.Utils
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports Xceed.Words.NET
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SQLite
Imports SGJSnet.Tools
Imports UniteText
Imports ZalvaNo.Core
Imports ZalvaNo.Platform
Imports SGJS
Imports ZalvaNo.Platform.Utils

Partial Public Class Jsj_XuanT
    Inherits ClsBK
    ''' <summary>
    ''' Together with NumBigPole, chooses which fastener illustration is inserted for connection
    ''' codes 0 and 7: a value of 0 gives the "_1" image, and any other value defers to NumBigPole.
    ''' </summary>
    Private IndexLian As Integer
    ''' <summary>
    ''' Consulted only when IndexLian is not 0: 1 selects the "_3" image, and any other value
    ''' selects the "_2" image.
    ''' </summary>
    Private NumBigPole As Integer

    ''' <summary>
    ''' nFileNum must be an open file positioned at the start of this section. Each Input call
    ''' consumes the next field, so the calls below must match the order in which the fields were
    ''' written; reading one field too many or too few shifts every later value and flag. strPath is
    ''' the base folder, passed to InsertLaDing and used as the prefix for the "BMP\" image files.
    ''' </summary>
    Private Sub WriteLianWall_bak(ByVal nFileNum As Integer, ByVal strPath As String)

        ' These Singles are reused for unrelated fields. dH in particular holds, in turn, the wind
        ' load, the area, N_o, N_lw, N_l, the stability coefficient, the gross area and both
        ' capacities, so its value is meaningful only right after its Input.
        Dim LianB, LianJ, QiangH, QiangD, FLian, DxHan, dH As Single
        ' LianQ is also reused: it holds first the wind flag, then the strength and stability
        ' verdicts, then the connection code.
        Dim LianQ As Integer
        Dim bstr As String = ""
        Dim i As Integer
        ' The first field is read into bstr only to move past it, so that the next Input gets the
        ' wind flag.
        Input(nFileNum, bstr)
        Dim fdtext As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' A value of 0 writes the section without wind load; any other value reads the full set of
        ' fields.
        Input(nFileNum, LianQ)
        ' This branch reads no further field, so the file holds only the two leading fields for
        ' this section. The formula is printed with the wind load fixed at 0.0, followed by a
        ' closing line saying no calculation is needed.
        If LianQ = 0 Then
            fdtext.InsertString("连墙件的轴向力计算值应按照下式计算：", False)
            fdtext.InsertLineString("", False)
            ' Each symbol is built in two calls: the base letter goes through InsertString and the
            ' fragment after it through WriteDownNote, so N_l here is "N" followed by "l".
            fdtext.InsertString("    N", False)
            WriteDownNote("l", False)
            fdtext.InsertString(" = N", False)
            WriteDownNote("lw", False)
            fdtext.InsertString(" + N", False)
            WriteDownNote("o", False)
            fdtext.InsertLineString("", False)
            fdtext.InsertString("其中  N", False)
            WriteDownNote("lw", False)
            fdtext.InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
            fdtext.InsertLineString("", False)
            fdtext.InsertString("    N", False)
            WriteDownNote("lw", False)
            ' The coefficient in front of w_k comes from gfLiveL_XiShu, formatted with "###0.00",
            ' so 1.4 prints as "1.40".
            fdtext.InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & " × w", False)
            WriteDownNote("k", False)
            fdtext.InsertString(" × A", False)
            WriteDownNote("w", False)
            fdtext.InsertLineString("", False)
            fdtext.InsertString("    w", False)
            WriteDownNote("k", False)
            fdtext.InsertString(" —— 风荷载标准值，w", False)
            WriteDownNote("k", False)
            fdtext.InsertString(" = 0.0kN/m", False)
            WriteUpNote("2", False)
            fdtext.InsertString("；", False)
            fdtext.InsertLineString("", False)
            fdtext.InsertString("        A", False)
            WriteDownNote("w", False)
            fdtext.InsertString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", False)
            fdtext.InsertLineString("", False)
            fdtext.InsertString("        N", False)
            WriteDownNote("o", False)
            fdtext.InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", False)
            fdtext.InsertLineString("", False)
            fdtext.InsertString("连墙件轴向力设计值 N", False)
            WriteDownNote("f", False)
            fdtext.InsertString(" = 0.85", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            fdtext.InsertString("A[f]", False)
            fdtext.InsertLineString("", False)
            fdtext.InsertString("不考虑风荷载连墙件的轴向力计算无需计算!", False)
            fdtext.InsertLineString("", False)

        Else
            ' Same opening formula as the no-wind branch; from here on every printed value comes
            ' from the file.
            fdtext.InsertString("连墙件的轴向力计算值应按照下式计算：", False)
            fdtext.InsertLineString("", False)
            fdtext.InsertString("    N", False)
            WriteDownNote("l", False)
            fdtext.InsertString(" = N", False)
            WriteDownNote("lw", False)
            fdtext.InsertString(" + N", False)
            WriteDownNote("o", False)
            fdtext.InsertLineString("", False)
            fdtext.InsertString("其中  N", False)
            WriteDownNote("lw", False)
            fdtext.InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
            fdtext.InsertLineString("", False)
            fdtext.InsertString("               N", False)
            WriteDownNote("lw", False)
            fdtext.InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & " × w", False)
            WriteDownNote("k", False)
            fdtext.InsertString(" × A", False)
            WriteDownNote("w", False)
            fdtext.InsertLineString("", False)
            ' Wind load standard value, printed with three decimals.
            Input(nFileNum, dH)
            fdtext.InsertString("      w", False)
            WriteDownNote("k", False)
            fdtext.InsertString(" —— 风荷载标准值，w", False)
            WriteDownNote("k", False)
            fdtext.InsertString(" = " & Format(dH, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            fdtext.InsertString("；", False)
            fdtext.InsertLineString("", False)
            ' LianB and LianJ are the two sides of the covered area, and the following dH is their
            ' product as stored in the file. The product is printed, not recomputed: 3.6 and 4.5
            ' show "= 16.200" only if the file holds 16.2.
            Input(nFileNum, LianB)
            Input(nFileNum, LianJ)
            Input(nFileNum, dH)
            fdtext.InsertString("      A", False)
            WriteDownNote("w", False)
            fdtext.InsertLineString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", False)
            fdtext.InsertString("              A", False)
            WriteDownNote("w", False)
            fdtext.InsertString(" = " & Format(LianB, "###0.00") & "×", False)
            fdtext.InsertString(Format(LianJ, "###0.00"), False)
            fdtext.InsertString(" = " & Format(dH, "###0.000") & "m", False)
            WriteUpNote("2", False)
            fdtext.InsertString("；", False)
            fdtext.InsertLineString("", False)
            ' N_o is read and printed as given.
            Input(nFileNum, dH)
            fdtext.InsertString("      N", False)
            WriteDownNote("o", False)
            fdtext.InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N", False)
            WriteDownNote("o", False)
            fdtext.InsertString(" = " & Format(dH, "###0.000"), False)
            fdtext.InsertLineString("", False)
            ' N_lw and N_l follow, in that order.
            Input(nFileNum, dH)
            fdtext.InsertString("经计算得到 N", False)
            WriteDownNote("lw", False)
            fdtext.InsertString(" = " & Format(dH, "###0.000") & "kN，", False)
            Input(nFileNum, dH)
            fdtext.InsertString("连墙件轴向力计算值 N", False)
            WriteDownNote("l", False)
            fdtext.InsertString(" = " & Format(dH, "###0.000") & "kN", False)
            fdtext.InsertLineString("", False)
            ' nMark_GuiFan 0, 2 or 3 prints the formulas with net area A_n and division by γ0; any
            ' other value prints them with A_c and no γ0. The choice affects only the text, and
            ' the capacities printed later are still read from the file.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&n&[f]/γ&0&", True, False)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)
            Else
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]", True, False)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]", True, False)
            End If
            ' Three fields feed the stability coefficient line: LianB and LianJ are printed as the
            ' two parts of the slenderness ratio, and dH as the coefficient from the table.
            Input(nFileNum, LianB)
            Input(nFileNum, LianJ)
            Input(nFileNum, dH)
            fdtext.InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            fdtext.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            fdtext.InsertString("/i=" & Format(LianB, "###0.00"), False)
            fdtext.InsertString("/" & Format(LianJ, "###0.00"), False)
            fdtext.InsertString("的结果查表得到", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            fdtext.InsertString("=" & Format(dH, "###0.00") & "；", False)
            fdtext.InsertLineString("", False)
            ' The read order here is net area, gross area, then design strength, which is why dH
            ' sits between LianB and LianJ.
            Input(nFileNum, LianB)
            Input(nFileNum, dH)
            Input(nFileNum, LianJ)
            WriteSpace(8)
            fdtext.InsertString("     净截面面积Ac = " & Format(LianB, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            fdtext.InsertString("；毛截面面积 A = " & Format(dH, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            fdtext.InsertString("；[f] = " & Format(LianJ, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            fdtext.InsertString("。", False)
            fdtext.InsertLineString("", False)
            ' Strength capacity N_f1, followed by a flag where 1 means the check passed.
            Input(nFileNum, dH)
            fdtext.InsertString("经过计算得到 N", False)
            WriteDownNote("f1", False)
            fdtext.InsertString(" = " & Format(dH, "###0.000") & "kN", False)
            fdtext.InsertLineString("", False)
            Input(nFileNum, LianQ)
            ' Any value other than 1 counts as failure and clears gblnOpt; nothing in this method
            ' sets it back to True.
            If LianQ = 1 Then
                WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
            Else
                WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!建议减小步距或纵距，风荷载体形系数!", False, True, True)
                gblnOpt = False
            End If
            fdtext.InsertLineString("", False)
            SetDefault(False)
            ' Stability capacity N_f2 and its flag follow the same pattern as the strength check.
            Input(nFileNum, dH)
            fdtext.InsertString("经过计算得到 N", False)
            WriteDownNote("f2", False)
            fdtext.InsertString(" = " & Format(dH, "###0.000") & "kN", False)
            fdtext.InsertLineString("", False)
            Input(nFileNum, LianQ)

            If LianQ = 1 Then
                WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
            Else
                WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!建议减小步距或纵距，风荷载体形系数!", False, True, True)
                gblnOpt = False
            End If
            fdtext.InsertLineString("", False)
            SetDefault(False)
            ' Connection code: 0 single fastener, 1 butt weld, 2 ordinary bolt, 3 expansion bolt,
            ' 4 to 6 image and caption only, 7 double fastener. Any other value writes nothing
            ' more and reads no further fields.
            Input(nFileNum, LianQ)
            If LianQ = 0 Then
                fdtext.InsertString("连墙件采用扣件与墙体连接。", False)
                fdtext.InsertLineString("", False)
                ' i is a three-way result: 1 means within the 8.0 kN single-fastener limit, 0
                ' means over it but under the 12.0 kN double-fastener limit, and any other value
                ' means over both. dH is the force N_1 printed in each message; the limits appear
                ' only in the text, since the comparison was made before the file was written.
                Input(nFileNum, i)
                Input(nFileNum, dH)
                If i = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(dH, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                    WriteW("连墙件单扣件满足要求!", True, True, False)
                ElseIf i = 0 Then
                    WriteW("经过计算得到 N&1&=" & Format(dH, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN,", False, False, True)
                    WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("经过计算得到 N&1&=" & Format(dH, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN,", False, False, True)
                    WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False
                End If

                fdtext.InsertLineString("", False)
                ' Image choice: IndexLian 0 gives Lian_0_1; otherwise NumBigPole 1 gives Lian_0_3
                ' and any other value gives Lian_0_2. Each path is strPath followed by "BMP\".
                WriteSpace(16)
                If IndexLian = 0 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_1.BMP", 100, 100, True, False)
                Else
                    If NumBigPole = 1 Then
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_3.BMP", 100, 100, True, False)
                    Else
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_2.BMP", 100, 100, True, False)
                    End If
                End If
                SetDefault(False)
                WriteSpace(16)
                fdtext.InsertString("连墙件扣件连接示意图", False)
                fdtext.InsertLineString("", False)
            ElseIf LianQ = 1 Then
                fdtext.InsertString("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", False)
                fdtext.InsertLineString("", False)
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)
                SetDefault(False)
                ' Six fields in order: axial force in N, diameter, perimeter, weld thickness,
                ' resulting stress and design strength.
                Input(nFileNum, LianB)
                Input(nFileNum, LianJ)
                Input(nFileNum, QiangD)
                Input(nFileNum, QiangH)
                Input(nFileNum, FLian)
                Input(nFileNum, DxHan)

                ' Only the force is converted here: LianB in newtons is divided by 1000, so 12500
                ' prints as "12.500kN". Every other figure is printed as read.
                fdtext.InsertString("其中 N为连墙件的轴向拉力，N=" & Format(LianB / 1000, "###0.000") & "kN；", False)
                fdtext.InsertLineString("", False)
                fdtext.InsertString("     l", False)
                WriteDownNote("w", False)
                ' The perimeter line shows "3.1416×diameter", but the result after "=" is QiangD
                ' from the file, not this product.
                fdtext.InsertString("为连墙件的周长，取3.1416×" & Format(LianJ, "###0.0"), False)
                fdtext.InsertString("=" & Format(QiangD, "###0.00") & "mm；", False)
                fdtext.InsertLineString("", False)
                fdtext.InsertString("     t为焊缝厚度，t=" & Format(QiangH, "###0.00") & "mm；", False)
                fdtext.InsertLineString("", False)
                fdtext.InsertString("     f", False)
                WriteDownNote("t", False)
                fdtext.InsertString("或f", False)
                WriteDownNote("c", False)
                fdtext.InsertString("为对接焊缝的抗拉或抗压强度，取" & Format(DxHan, "###0.0") & "N/mm", False)
                WriteUpNote("2", False)
                fdtext.InsertString("；", False)
                fdtext.InsertLineString("", False)
                fdtext.InsertString("经过焊缝抗拉强度", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                ' The stress line prints N/(l_w×t) with N in newtons, giving N/mm². The result is
                ' FLian as read: 12500/(150.80×6.00) appears with 13.82 only if the file carries
                ' that value.
                fdtext.InsertString(" = " & Format(LianB, "###0.00"), False)
                fdtext.InsertString("/(" & Format(QiangD, "###0.00"), False)
                fdtext.InsertString("×" & Format(QiangH, "###0.00"), False)
                fdtext.InsertString(") = " & Format(FLian, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                fdtext.InsertString("。", False)
                fdtext.InsertLineString("", False)
                ' Weld verdict: 1 passes, and any other value fails and clears gblnOpt.
                Input(nFileNum, i)
                If i = 1 Then
                    WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                Else
                    WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If

                SetDefault(False)
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16)
                fdtext.InsertString("连墙件对接焊缝连接示意图", False)
                fdtext.InsertLineString("", False)
            ElseIf LianQ = 2 Then
                ' Codes 2 and 3 print a reference note, an image and a caption, and read no
                ' fields.
                fdtext.InsertString("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", False)
                fdtext.InsertLineString("", False)
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_2.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16)
                fdtext.InsertString("连墙件普通螺栓连接示意图", False)
                fdtext.InsertLineString("", False)
            ElseIf LianQ = 3 Then
                fdtext.InsertString("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", False)
                fdtext.InsertLineString("", False)
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_3.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16)
                fdtext.InsertString("连墙件膨胀螺栓连接示意图", False)
                fdtext.InsertLineString("", False)
            ElseIf LianQ = 4 Then
                ' Codes 4 to 6 print only an image and its caption, and read no fields.
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_4.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16)
                fdtext.InsertString("连墙件连接示意图", False)
                fdtext.InsertLineString("", False)
            ElseIf LianQ = 5 Then
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_5.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16)
                fdtext.InsertString("连墙件拉结楼板预埋钢管示意图", False)
                fdtext.InsertLineString("", False)
            ElseIf LianQ = 6 Then
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_6.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16)
                fdtext.InsertString("连墙件拉结楼板焊接钢管示意图", False)
                fdtext.InsertLineString("", False)
            ElseIf LianQ = 7 Then
                ' Double-fastener case: i is two-way here, 1 within the 12.0 kN limit and anything
                ' else over it, followed by N_1 in dH.
                fdtext.InsertString("连墙件采用双扣件与墙体连接。", False)
                fdtext.InsertLineString("", False)
                Input(nFileNum, i)
                Input(nFileNum, dH)
                If i = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(dH, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                    WriteW("连墙件双扣件满足要求!", True, True, False)
                Else
                    WriteW("经过计算得到 N&1&=" & Format(dH, "###0.000") & "kN，大于双扣件的抗滑力12.0kN,", False, False, True)
                    WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False
                End If
                fdtext.InsertLineString("", False)
                WriteSpace(16)
                ' Same IndexLian and NumBigPole selection as the single-fastener case, using the
                ' Lian_7 images.
                If IndexLian = 0 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_1.BMP", 100, 100, True, False)
                Else
                    If NumBigPole = 1 Then
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_3.BMP", 100, 100, True, False)
                    Else
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_2.BMP", 100, 100, True, False)
                    End If
                End If
                SetDefault(False)
                WriteSpace(16)
                fdtext.InsertString("连墙件双扣件连接示意图", False)
                fdtext.InsertLineString("", False)

            End If
        End If
        ' A blank line closes the section on every path; the local reference to the control is
        ' then dropped.
        fdtext.InsertLineString("", False)
        fdtext = Nothing
    End Sub


End Class
