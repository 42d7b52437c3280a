' Turns numbers read in sequence from an open data file into a printed calculation report, written
' into the rich-text control frmTestMyControl.MyRechTxt1. WriteLianLoad prints the continuous line
' loads and the factored dead and live loads. WriteLianMQ prints the maximum moment, shear and
' support force. WriteBaseForce prints the foundation bearing-pressure check. Each routine reads
' its values with Input in a fixed order, so the file records must follow exactly the order in
' which these routines are called and read. The text branches on nMark_nTypeYG and nMark_GuiFan,
' and a failed bearing check clears the shared flag gblnOpt.
Partial Public Class Jsj_SMB_High_ManTang
    Inherits ClsBK

    '连续荷载形式
    Private Sub WriteLianLoad(nFileNum As Integer, strPath As String)
        ' fWF1 stays 0 unless nMark_nTypeYG is 2; it carries the equipment load from the first
        ' block into the live-load line further down.
        Dim fWF1 As Single, fwF2 As Single, fWF3 As Single
        Dim fBL As Single, fBB As Single, fBH As Single
        Dim fUyWL As Single
        Dim fUyGL As Single, fTY As Single
        Dim fTK As Single, fTQ As Single
        Dim frich As MyRechTxt2

        ' All output goes to this shared control, in insertion order, so the calls below build the
        ' report line by line.
        frich = frmTestMyControl.MyRechTxt1

        ' The first record group holds four values. The later groups reuse these same variables,
        ' so each value must be printed before the next Input overwrites it.
        Input(nFileNum, fBL)
        Input(nFileNum, fBB)
        Input(nFileNum, fBH)
        Input(nFileNum, fUyGL)

        ' In type 2 the shown result is computed here as fBL*fBH, for example
        ' 2.000×1.500=3.000kN/m. In the other case the result printed is fUyGL, read from the
        ' file, not a product of the printed factors.
        If nMark_nTypeYG = 2 Then
            frich.InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：", False)
            frich.InsertLineString("", False)
            WriteSpace(12, False)
            frich.InsertString("q", False)
            WriteDownNote("11", False)
            frich.InsertString(" = " & Format(fBL, "###0.000") & "×", False)
            frich.InsertString(Format(fBH, "###0.000"), False)
            frich.InsertString("=" & Format(fBL * fBH, "###0.000") & "kN/m", False)
            frich.InsertLineString("", False)

            ' Kept so the live-load total can add this term when it prints.
            fWF1 = fBL * fBH
        Else
            frich.InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
            frich.InsertLineString("", False)
            WriteSpace(12, False)
            frich.InsertString("q", False)
            WriteDownNote("11", False)
            frich.InsertString(" = " & Format(fBL, "###0.000") & "×", False)
            frich.InsertString(Format(fBB, "###0.000") & "×", False)
            frich.InsertString(Format(fBH, "###0.000"), False)
            frich.InsertString("=" & Format(fUyGL, "###0.000") & "kN/m", False)
            frich.InsertLineString("", False)
        End If
        frich.InsertLineString("", False)
        ' Three values for the formwork line; the result fUyWL comes from the file rather than
        ' from fBL×fBB.
        Input(nFileNum, fBL)
        Input(nFileNum, fBB)
        Input(nFileNum, fUyWL)

        frich.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        frich.InsertLineString("", False)
        WriteSpace(12, False)
        frich.InsertString("q", False)
        WriteDownNote("12", False)
        frich.InsertString(" = " & Format(fBL, "###0.000") & "×", False)
        frich.InsertString(Format(fBB, "###0.000"), False)
        frich.InsertString("=" & Format(fUyWL, "###0.000") & "kN/m", False)
        frich.InsertLineString("", False)
        frich.InsertLineString("", False)
        ' Only the heading text depends on the type; the values read next are the same four in
        ' both cases.
        If nMark_nTypeYG = 2 Then
            frich.InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        Else
            frich.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        End If

        frich.InsertLineString("", False)
        frich.InsertLineString("", False)
        Input(nFileNum, fBL)
        Input(nFileNum, fBB)
        Input(nFileNum, fBH)
        ' fUyWL is overwritten here with the live-load total, replacing the formwork result
        ' printed above.
        Input(nFileNum, fUyWL)

        frich.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("2", False)
        frich.InsertString(" = (" & Format(fBL, "###0.000") & "+", False)
        frich.InsertString(Format(fBB, "###0.000") & ")×", False)
        frich.InsertString(Format(fBH, "###0.000"), False)
        ' The equipment term is appended only in type 2, matching the branch where fWF1 was set.
        ' For example, (1.000+2.000)×1.500+3.000 is printed, followed by the file's total.
        If nMark_nTypeYG = 2 Then
            frich.InsertString("+" & Format(fWF1, "###0.000"), False)
        End If
        frich.InsertString("=" & Format(fUyWL, "###0.000") & "kN/m", False)
        frich.InsertLineString("", False)

        Input(nFileNum, fBL)
        Input(nFileNum, fBB)
        Input(nFileNum, fBH)

        ' Code 3 prefixes a fixed 0.9 factor, code 5 uses the factor n_fXishu, and any other code
        ' prints no prefix. Only codes 3 and 5 open a parenthesis, which the matching branch below
        ' closes.
        If nMark_GuiFan = 3 Then
            frich.InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(", False)

        ElseIf nMark_GuiFan = 5 Then
            frich.InsertString("考虑结构重要系数，静荷载 q1 =" & Format(n_fXishu, "###0.00") & "×(", False)

        Else
            frich.InsertString("静荷载 q1 = ", False)

        End If
        ' The dead-load partial factor is printed before both terms; fBH, read from the file, is
        ' shown as the result.
        frich.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        frich.InsertString(Format(fBL, "###0.000") & "+", False)
        frich.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        If nMark_GuiFan = 3 Then
            frich.InsertString(Format(fBB, "###0.000") & ")=", False)
        ElseIf nMark_GuiFan = 5 Then
            frich.InsertString(Format(fBB, "###0.000") & ")=", False)
        Else
            frich.InsertString(Format(fBB, "###0.000") & "=", False)
        End If
        frich.InsertString(Format(fBH, "###0.000") & "kN/m", False)
        frich.InsertLineString("", False)
        Input(nFileNum, fBL)
        Input(nFileNum, fBB)

        ' Same three-way choice of prefix as for q1, but no parenthesis is needed because there is
        ' a single term.
        If nMark_GuiFan = 3 Then
            frich.InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×", False)
        ElseIf nMark_GuiFan = 5 Then
            frich.InsertString("考虑结构重要系数，活荷载 q2 =" & Format(n_fXishu, "###0.00") & "×", False)
        Else
            frich.InsertString("活荷载 q2 = ", False)
        End If

        frich.InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
        frich.InsertString(Format(fBL, "###0.000") & "=", False)
        frich.InsertString(Format(fBB, "###0.000") & "kN/m", False)
        frich.InsertLineString("", False)


        ' Only the local reference is dropped; the form's control keeps its text.
        frich = Nothing
    End Sub

    '计算简图
    Private Sub WriteLianMQ(nFileNum As Integer, strPath As String)

        Dim fWF1 As Single, fwF2 As Single, fWF3 As Single

        Dim frich As MyRechTxt2

        frich = frmTestMyControl.MyRechTxt1

        ' Each of the three groups reads span, load and result, in that order. The result is taken
        ' from the file, so the printed product is not recomputed here.
        Input(nFileNum, fWF1)
        Input(nFileNum, fwF2)
        Input(nFileNum, fWF3)

        frich.InsertString("最大弯矩 M = 0.1ql", False)
        WriteUpNote("2", False)
        ' The span is printed twice to spell out l squared; for q=5.00 and l=1.20 the line reads
        ' 0.1×5.00×1.20×1.20=0.720kN.m.
        frich.InsertString("=0.1×" & Format(fwF2, "###0.00"), False)
        frich.InsertString("×" & Format(fWF1, "###0.00"), False)
        frich.InsertString("×" & Format(fWF1, "###0.00"), False)
        frich.InsertString("=" & Format(fWF3, "###0.000") & "kN.m", False)
        frich.InsertLineString("", False)

        Input(nFileNum, fWF1)
        Input(nFileNum, fwF2)
        Input(nFileNum, fWF3)
        ' The shear uses the 0.6 coefficient on the first two values of this group.
        frich.InsertString("最大剪力 Q=0.6×", False)
        frich.InsertString(Format(fWF1, "###0.000") & "×", False)
        frich.InsertString(Format(fwF2, "###0.000") & "=", False)
        frich.InsertString(Format(fWF3, "###0.000") & "kN", False)
        frich.InsertLineString("", False)

        Input(nFileNum, fWF1)
        Input(nFileNum, fwF2)
        Input(nFileNum, fWF3)

        ' The support force uses the 1.1 coefficient on its own group of three values.
        frich.InsertString("最大支座力 N=1.1×", False)
        frich.InsertString(Format(fWF1, "###0.000") & "×", False)
        frich.InsertString(Format(fwF2, "###0.000") & "=", False)
        frich.InsertString(Format(fWF3, "###0.000") & "kN", False)
        frich.InsertLineString("", False)


        frich = Nothing

    End Sub

    '地基承载力计算
    Private Sub WriteBaseForce(nFileNum As Integer, strPath As String)
        Dim fWF1 As Single
        Dim ni As Integer
        Dim strTmp As String

        strTmp = ""
        ' This text field is read to move the file position, so the numeric reads that follow line
        ' up with their records.
        Input(nFileNum, strTmp)

        Dim frich As MyRechTxt2

        frich = frmTestMyControl.MyRechTxt1

        frich.InsertLineString("立杆基础底面的平均压力应满足下式的要求", False)
        frich.InsertString("                   p ≤ f", False)
        WriteDownNote("g", False)
        frich.InsertLineString("", False)
        frich.InsertLineString("", False)
        ' p, N, A and fg are read one after another, each printed with two decimals as soon as it
        ' is read.
        Input(nFileNum, fWF1)
        frich.InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False) : WriteUpNote(("2"), False) : frich.InsertString(")，p = N/A；p = " &
            Format(fWF1, "###0.00"), False)
        frich.InsertLineString("", False)
        Input(nFileNum, fWF1)
        frich.InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(fWF1, "###0.00"), False)
        frich.InsertLineString("", False)
        Input(nFileNum, fWF1)
        frich.InsertString("      A", False) : frich.InsertString(" —— 基础底面面积 (m", False) : WriteUpNote(("2"), False) : frich.InsertString(")；A", False) : frich.InsertString(" = " & Format(fWF1, "###0.00"), False)
        frich.InsertLineString("", False)
        Input(nFileNum, fWF1)
        frich.InsertString("     f", False) : WriteDownNote(("g"), False) : frich.InsertString(" —— 地基承载力设计值 (kN/m", False) : WriteUpNote(("2"), False) : frich.InsertString(")；f", False) : WriteDownNote(("g"), False) : frich.InsertString(" = " &
            Format(fWF1, "###0.00"), False)
        frich.InsertLineString("", False)
        frich.InsertLineString("", False)
        frich.InsertString("地基承载力设计值应按下式计算", False)
        frich.InsertLineString("", False)
        frich.InsertLineString("", False)
        frich.InsertString("                   f", False) : WriteDownNote(("g"), False) : frich.InsertString(" = k", False) : WriteDownNote(("c"), False) : frich.InsertString(" × f", False) : WriteDownNote(("gk"), False)
        frich.InsertLineString("", False)
        frich.InsertLineString("", False)
        ' kc and fgk follow the formula line and are read in that order.
        Input(nFileNum, fWF1)
        frich.InsertString("其中  k", False) : WriteDownNote(("c"), False) : frich.InsertString(" —— 脚手架地基承载力调整系数；k", False) : WriteDownNote(("c"), False) : frich.InsertString(" = " & Format(fWF1, "###0.00"), False)
        frich.InsertLineString("", False)
        Input(nFileNum, fWF1)
        frich.InsertString("     f", False) : WriteDownNote(("gk"), False) : frich.InsertString(" —— 地基承载力特征值；f", False) : WriteDownNote(("gk"), False) : frich.InsertString(" = " & Format(fWF1, "###0.00"), False)
        frich.InsertLineString("", False)

        ' The file stores the pass or fail result as a flag. A flag of 1 means the check passed;
        ' any other value prints the failure advice.
        Input(nFileNum, ni)
        If ni = 1 Then
            WriteW("地基承载力的计算满足要求!", True, True, False)
        Else
            WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
            ' Clearing this shared flag records the failed check for code outside this routine.
            gblnOpt = False
        End If

        frich.InsertLineString("", False)
        SetDefault(False)
        frich = Nothing

    End Sub

End Class
