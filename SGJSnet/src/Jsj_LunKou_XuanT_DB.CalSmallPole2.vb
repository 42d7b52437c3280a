' Writes two sections of a scaffold calculation report into the rich-text editor on
' frmTestMyControl: the cross bar's load, bending and deflection checks, and the disk-lock joint's
' shear check. Neither routine computes a result itself. Each reads pre-computed numbers from an
' already open file with Input, in a fixed order, and lays them out as formulas, bitmaps and
' pass/fail lines. The caller must leave the file positioned at the matching header token before
' each call, because every Input simply takes the next field. A failed check writes a failure line
' and sets the shared flag gblnOpt to False, and nothing here sets it back to True.
Option Explicit On

Partial Public Class Jsj_LunKou_XuanT_DB
    Inherits ClsBK

    ''' <summary>
    ''' Consumes 30 fields in order: the header, the self-weight, two load triples, the combination
    ''' quadruple, two bending triples, the strength flag, a characteristic-load quadruple, a
    ''' deflection quintuple, and then the limit and its flag. Adding, dropping or reordering any
    ''' read shifts every later value.
    ''' </summary>
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTmp As String = ""
        Dim nCheck As Integer
        Dim p As Single, b As Single, a As Single
        Dim ByL As Single
        Dim ByL2 As Single
        Dim XX0 As Single
        Dim M As Single
        Dim W As Single

        ' The header token is read so that the following reads land on the value fields.
        Input(nFileNum, strTmp)
        '读入小横杆计算参数
        If strTmp <> "SmallPole:" And (0) Then 'False
            MsgBox("小横杆计算结果参数传输出错！")
            Exit Sub
        End If

        ' All text goes into this one editor, whether it is inserted directly or through the
        ' WriteZW_U_D, WriteW and WriteUpNote helpers, so the order of calls is the order of the
        ' report.
        Dim myTxtEdit As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        myTxtEdit.InsertLineString("横向水平杆按照简支梁进行强度和挠度计算，", False)

        myTxtEdit.InsertLineString("按照水平杆上面的脚手板和活荷载作为均布荷载计算水平杆的最大弯矩和变形。", False)

        '----------------均布荷载值计算

        WriteT3("1.均布荷载值计算", False)

        ' ByL, b and ByL2 are reused as scratch, and each group of reads overwrites the previous
        ' group's values.
        Input(nFileNum, ByL2)

        WriteZW_U_D("横向水平杆的自重标准值  ", False, False)

        WriteZWL_U_D("P&1&=" & Format(ByL2, "###0.000") & "kN/m", True, False)

        Input(nFileNum, ByL)
        Input(nFileNum, b)
        Input(nFileNum, ByL2)

        WriteZW_U_D("脚手板的荷载标准值  ", False, False)

        WriteZWL_U_D("P&2&=" & Format(ByL, "###0.000") & "×" & Format(b, "###0.000") & "=" & Format(ByL2, "###0.000") & "kN/m", True, False)

        '活荷载标准值q
        Input(nFileNum, ByL)
        Input(nFileNum, b)
        Input(nFileNum, ByL2)
        WriteZWL_U_D("      活荷载标准值  Q=" & Format(ByL, "###0.000") & "×" & Format(b, "###0.000") & _
            "=" & Format(ByL2, "###0.000") & "kN/m", True, False)

        ' The printed factors come from gfDeadL_XiShu and gfLiveL_XiShu, while the total q is
        ' taken from the file as read, not recomputed from them.
        Input(nFileNum, ByL)
        Input(nFileNum, b)
        Input(nFileNum, p)
        Input(nFileNum, ByL2)

        myTxtEdit.InsertString("      荷载的计算值  ", False)

        myTxtEdit.InsertString("q", False)

        myTxtEdit.InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(ByL, "###0.000") & "+", False)

        myTxtEdit.InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(b, "###0.000") & "+", False)

        myTxtEdit.InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(p, "###0.000"), False)

        myTxtEdit.InsertLineString("=" & Format(ByL2, "###0.000") & "kN/m", False)

        WriteSpace(16)

        ' strPath is concatenated directly with "BMP\", so it must already end with a directory
        ' separator.
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_A.BMP", 100, 100, True, False)

        SetDefault(False)

        WriteSpace(24)
        myTxtEdit.InsertLineString("横向水平杆计算简图", False)

        '----------------强度计算
        WriteT3("2.抗弯强度计算", False)

        myTxtEdit.InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)

        myTxtEdit.InsertLineString("计算公式如下:", False)

        WriteSpace(4)

        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_1.BMP", 100, 100, True, False)
        SetDefault(False)

        ' Here M holds the load q and W holds the span, printed as q×l, then the note "2", then
        ' "/8". For example, 1.2 and 1.05 print as "M=1.200×1.050", then "2/8=", then the moment
        ' read into ByL2.
        Input(nFileNum, M)
        Input(nFileNum, W)
        Input(nFileNum, ByL2)

        myTxtEdit.InsertString("    M=" & Format(M, "###0.000") & "×", False)

        myTxtEdit.InsertString(Format(W, "###0.000"), False)

        WriteUpNote("2", False)

        myTxtEdit.InsertString("/8", False)

        myTxtEdit.InsertLineString("=" & Format(ByL2, "###0.000") & "kN.m", False)

        ' The same variables now carry the moment, the section modulus and the resulting stress.
        Input(nFileNum, M)
        Input(nFileNum, W)
        Input(nFileNum, ByL2)

        ' Codes 0 and 2 print the γ0 importance factor gfImp_XiShu in front of M; any other code
        ' prints plain M/W.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(M, "###0.000") & "×10#6#", False, False)
        Else
            WriteZW_U_D("    σ=M/W = " & Format(M, "###0.000") & "×10#6#", False, False)
        End If

        ' The section modulus is printed with one decimal, unlike the three used elsewhere.
        myTxtEdit.InsertString("/" & Format(W, "###0.0"), False)

        myTxtEdit.InsertString("=" & Format(ByL2, "###0.000") & "N/mm", False)

        WriteUpNote("2", False)

        myTxtEdit.InsertLineString("", False)

        ' Only the value 1 counts as a pass; 0 or any other value takes the failure branch.
        Input(nFileNum, nCheck)

        If nCheck = 1 Then
            WriteW("横向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("横向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        End If

        myTxtEdit.InsertLineString("", False)

        WriteT3("3.挠度计算", False)

        myTxtEdit.InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)

        myTxtEdit.InsertLineString("计算公式如下:", False)

        WriteSpace(4)

        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_2.BMP", 100, 100, True, False)
        SetDefault(False)

        ' These are the characteristic (unfactored) components, printed as a plain sum with no
        ' load factors, followed by the total from the file.
        Input(nFileNum, ByL)
        Input(nFileNum, b)
        Input(nFileNum, a)
        Input(nFileNum, ByL2)

        myTxtEdit.InsertString("荷载标准值", False)

        myTxtEdit.InsertString(" q", False)

        myTxtEdit.InsertString("=" & Format(ByL, "###0.000") & "+", False)

        myTxtEdit.InsertString(Format(b, "###0.000") & "+", False)

        myTxtEdit.InsertString(Format(a, "###0.000"), False)

        myTxtEdit.InsertLineString("=" & Format(ByL2, "###0.000") & "kN/m", False)

        '变形验算
        Input(nFileNum, ByL)
        Input(nFileNum, b)
        Input(nFileNum, a)
        Input(nFileNum, XX0)
        Input(nFileNum, ByL2)

        myTxtEdit.InsertLineString("简支梁均布荷载作用下的最大挠度", False)

        myTxtEdit.InsertString("    V=5.0×", False)

        myTxtEdit.InsertString(Format(ByL, "###0.000") & "×", False)

        myTxtEdit.InsertString(Format(b, "###0.0"), False)

        WriteUpNote("4", False)

        myTxtEdit.InsertString("/(384×" & Format(a, "###0.00") & "×10", False)

        WriteUpNote("5", False)

        myTxtEdit.InsertString("×" & Format(XX0, "###0.0") & ")", False)

        myTxtEdit.InsertLineString("=" & Format(ByL2, "###0.000") & "mm", False)

        ' ByL is the span the message divides by 150; the flag alone decides pass or fail.
        Input(nFileNum, ByL)
        Input(nFileNum, nCheck)

        If nCheck = 1 Then
            WriteW("横向水平杆的最大挠度小于" & Format(ByL, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("横向水平杆的最大挠度大于" & Format(ByL, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)

    End Sub

    ''' <summary>
    ''' Consumes 17 fields: the header, the self-weight triple, the panel and live load quadruples,
    ''' the design combination quadruple, and the pass flag.
    ''' </summary>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTmp As String = ""
        Dim ByL As Single
        Dim ByL2 As Single
        Dim b As Single, a As Single
        Dim nCheck As Integer

        '2.5Kj_PanKou

        Input(nFileNum, strTmp)
        If strTmp <> "PanKou_Result:" And (0) Then 'False
            MsgBox("盘扣节点计算结果参数传输出错！")
            Exit Sub
        End If

        Dim myTxtEdit As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        ' Codes 0 and 2 write the check with γ0 and explain it; other codes omit γ0 from both the
        ' formula and the legend.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            myTxtEdit.InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算:", False)
            WriteSpace(32)
            WriteZWL_U_D("γ&0&F&R& ≤ Q&b&", True, False)
            myTxtEdit.InsertString("其中  Q", False)
            WriteDownNote("b", False)
            ' The 25.0 kN capacity is fixed text, not a value read from the file.
            myTxtEdit.InsertLineString(" —— 连接盘抗剪承载力设计值,取25.0kN；", False)
            myTxtEdit.InsertString("      F", False)
            WriteDownNote("R", False)
            myTxtEdit.InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；", False)
            myTxtEdit.InsertString("     γ", False)
            WriteDownNote("0", False)
            myTxtEdit.InsertLineString(" —— 结构重要性系数；", False)
        Else

            myTxtEdit.InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算:", False)
            WriteSpace(32)
            WriteZWL_U_D("F&R& ≤ Q&b&", True, False)
            myTxtEdit.InsertString("其中  Q", False)
            WriteDownNote("b", False)
            myTxtEdit.InsertLineString(" —— 连接盘抗剪承载力设计值,取25.0kN；", False)
            myTxtEdit.InsertString("      F", False)
            WriteDownNote("R", False)
            myTxtEdit.InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；", False)
        End If

        WriteT3("荷载值计算", False)

        Input(nFileNum, ByL)
        Input(nFileNum, b)
        Input(nFileNum, ByL2)

        myTxtEdit.InsertString("横杆的自重标准值    ", False)

        myTxtEdit.InsertString("P", False)
        WriteDownNote("1", False)
        myTxtEdit.InsertString("=" & Format(ByL, "###0.000") & "×", False)

        myTxtEdit.InsertString(Format(b, "###0.000"), False)

        myTxtEdit.InsertLineString("=" & Format(ByL2, "###0.000") & "kN", False)

        ' The panel load is shown as ByL×b×a/2, but the printed result is ByL2 from the file.
        Input(nFileNum, ByL)
        Input(nFileNum, b)
        Input(nFileNum, a)
        Input(nFileNum, ByL2)

        myTxtEdit.InsertString("脚手板的荷载标准值  ", False)

        myTxtEdit.InsertString("P", False)
        WriteDownNote("2", False)
        myTxtEdit.InsertString("=" & Format(ByL, "###0.000") & "×", False)

        myTxtEdit.InsertString(Format(b, "###0.000") & "×", False)

        myTxtEdit.InsertString(Format(a, "###0.000") & "/2", False)

        myTxtEdit.InsertLineString("=" & Format(ByL2, "###0.000") & "kN", False)

        Input(nFileNum, ByL)
        Input(nFileNum, b)
        Input(nFileNum, a)
        Input(nFileNum, ByL2)

        myTxtEdit.InsertString("      活荷载标准值  ", False)

        myTxtEdit.InsertString("Q", False)
        myTxtEdit.InsertString("=" & Format(ByL, "###0.000") & "×", False)

        myTxtEdit.InsertString(Format(b, "###0.000") & "×", False)

        myTxtEdit.InsertString(Format(a, "###0.000") & "/2", False)

        myTxtEdit.InsertLineString("=" & Format(ByL2, "###0.000") & "kN", False)

        Input(nFileNum, ByL)
        Input(nFileNum, b)
        Input(nFileNum, a)
        Input(nFileNum, ByL2)

        ' With γ0, the whole dead-plus-live combination is bracketed and multiplied by
        ' gfImp_XiShu. Without it, the same terms print unbracketed.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            WriteZW_U_D("      荷载的计算值  γ&0&R = " & Format(gfImp_XiShu, "###0.000") & "×(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(ByL, "###0.000"), False, False)

            myTxtEdit.InsertString("+" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(b, "###0.000") & "+", False)

            myTxtEdit.InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(a, "###0.000"), False)

            myTxtEdit.InsertLineString(") = " & Format(ByL2, "###0.000") & "kN", False)

        Else
            myTxtEdit.InsertString("      荷载的计算值  R", False)
            myTxtEdit.InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(ByL, "###0.000") & "+", False)

            myTxtEdit.InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(b, "###0.000") & "+", False)

            myTxtEdit.InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(a, "###0.000"), False)

            myTxtEdit.InsertLineString("=" & Format(ByL2, "###0.000") & "kN", False)
        End If

        ' This flag follows the same convention as the cross-bar checks: 1 passes, and anything
        ' else writes the failure line and sets gblnOpt to False.
        Input(nFileNum, nCheck)

        If nCheck = 1 Then
            WriteW("盘扣节点抗剪承载力的设计计算满足要求!", True, True, False)
        Else
            WriteW("盘扣节点抗剪承载力的设计计算不满足要求!", False, True, True)
            gblnOpt = False
        End If

        myTxtEdit.InsertLineString("", False)

        SetDefault(False)

    End Sub


End Class
