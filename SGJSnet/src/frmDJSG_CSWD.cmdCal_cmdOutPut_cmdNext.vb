' Runs one step of a chain of concrete-temperature calculations. Each cmdCal handler reads text
' boxes into form-level fields with Val, then solves a formula for the unknown chosen in a combo
' box and writes the result back. It also rewrites two files in app.path: tmpresult.tmp gets
' labelled result lines, and tmppara.tmp gets the inputs one per line. The handler stores a
' picture name in strExpName and enables only its own cmdOutPut button, which then passes that
' name and a Me.Tag key to gclsOutPut.WriteBook. Results are copied into the next step's input
' box, and the combo handlers clear whichever box is about to be recomputed.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Public Class frmDJSG_CSWD
    Inherits BaseForm

#Region "   K_Tb"
    ''' <summary>
    ''' Covers the loss from mixer temperature t1 to placement temperature t2 against air
    ''' temperature tt. The transport-loss factor K_Ty and the pump-loss factor K_Tb are combined
    ''' according to sg; xz3 picks whether t2, t1 or alf is solved.
    ''' </summary>
    Private Sub cmdCal_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_2.Click
        Dim ytstr As String = ""
        Dim sgstr As String = ""

        ' Val returns 0 for blank or non-numeric text rather than raising, so an empty box is not
        ' caught here. Only runtime errors such as a failed file open reach L0.
        On Error GoTo L0

        t = Val(t_c.Text)
        n = Val(n_c.Text)
        tt = Val(tt_c.Text)
        t1 = Val(t1_c2.Text)
        t2 = Val(t2_c1.Text)
        alf = Val(alf_c.Text)
        sg = sg_c.SelectedIndex
        Cc = Val(cc_c.Text)
        cg = Val(cg_c.Text)
        cw = Val(cw_c.Text)
        ct2 = Val(ct2_c.Text)
        clamd = Val(clamd_c.Text)
        ct = Val(ct_c.Text)
        cdin = Val(cdin_c.Text)
        cdout = Val(cdout_c.Text)
        strExpName = ""

        ' The result file is deleted and recreated on each run, so it only ever holds the latest
        ' step's lines.
        strTmpTxtNm = app.path & "\tmpresult.tmp"
        If System.IO.File.Exists(strTmpTxtNm) = True Then System.IO.File.Delete(strTmpTxtNm)
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)

        ' K_Tb is computed before the branch because cases 1 and 2 reuse it. Example: cw=1,
        ' ct=0.02, clamd=0.5 gives 4*3.6/0.08=180; with ct2=0.5, cdout=0.1, Cc=1, cg=2400,
        ' cdin=0.1 this is 180*0.05/24 = 0.375.
        K_Tb = 4 * cw * 3.6 / (0.04 + ct / clamd) * ct2 * cdout / (Cc * cg * cdin * cdin)

        Select Case xz3.SelectedIndex
            Case 0
                ' Example: alf=0.25, t=0.5, n=2 gives K_Ty = 0.125+0.064 = 0.189.
                K_Ty = alf * t + 0.032 * n
                ' With t1=20 and tt=5 the transport drop is 0.189*15 = 2.835.
                detTy = K_Ty * (t1 - tt)
                Select Case sg
                    Case 0
                        ' The example gives t2 = 20-2.835 = 17.165, shown as "17.17".
                        t2 = t1 - detTy
                    Case 1
                        detTb = K_Tb * (t1 - tt)
                        t2 = t1 - detTb
                    Case 2
                        ' In case 2 the pump loss acts on the temperature left after transport,
                        ' (t1-detTy-tt), not on the full t1-tt. This makes t2-tt =
                        ' (t1-tt)(1-K_Ty)(1-K_Tb).
                        detTb = K_Tb * (t1 - detTy - tt)
                        t2 = t1 - detTy - detTb
                End Select
                t2_c1.Text = Format(t2, "###0.00")
                ' This copy feeds the next step, which reads t2_c2.
                t2_c2.Text = t2_c1.Text
                strExpName = "d1.3.1.bmp"
                PrintLine(intFileNum, "混凝土入模温度 = " & t2_c1.Text)
            Case 1
                K_Ty = alf * t + 0.032 * n
                Select Case sg
                    Case 0
                        ' Inverts t2 = t1-K(t1-tt). Example: (17.165-0.189*5)/0.811 = 20.0. A
                        ' factor of exactly 1 leaves the denominator zero.
                        t1 = (t2 - K_Ty * tt) / (1 - K_Ty)
                    Case 1
                        t1 = (t2 - K_Tb * tt) / (1 - K_Tb)
                    Case 2
                        ' The denominator equals (1-K_Ty)(1-K_Tb), and the numerator's factor
                        ' equals one minus that product, so this inverts the case-2 forward
                        ' formula.
                        t1 = (t2 - (K_Ty + K_Tb - K_Ty * K_Tb) * tt) / (1 - K_Ty - K_Tb + K_Ty * K_Tb)
                End Select
                t1_c2.Text = Format(t1, "###0.00")
                strExpName = "d1.3.2.bmp"
                PrintLine(intFileNum, "混凝土出机温度 = " & t1_c2.Text)
            Case 2
                Select Case sg
                    Case 0
                        ' Rearranges K_Ty = (t1-t2)/(t1-tt). Example: 2.835/15 = 0.189;
                        ' (0.189-0.064)/0.5 = 0.25, which recovers the input above.
                        alf = ((t1 - t2) / (t1 - tt) - 0.032 * n) / t
                    Case 1
                        ' With pumping only, alf does not enter the formula, so it is reported as
                        ' 0.
                        alf = 0
                    Case 2
                        ' Solves (1-K_Ty) = (t2-tt)/((t1-tt)(1-K_Tb)) from the combined relation,
                        ' then unpicks alf as in case 0.
                        K_Ty = (t1 - t2 - K_Tb * (t1 - tt)) / (t1 - tt) / (1 - K_Tb)
                        alf = (K_Ty - 0.032 * n) / t
                End Select
                alf_c.Text = Format(alf, "###0.00")
                strExpName = "d1.3.3.bmp"
                PrintLine(intFileNum, "混凝土温度损失系数 = " & alf_c.Text)
        End Select

        FileClose(intFileNum)
        ' Unlocks tab page 4, the page cmdNext_2 jumps to.
        XtraTabControl1.TabPages.Item(4).PageEnabled = True
        ' Chinese label for the transport tool (mixer truck, large open, small open, closed dump
        ' truck, handcart or skip). An index outside 0 to 4 leaves ytstr empty.
        Select Case gj_c.SelectedIndex
            Case 0
                ytstr = "混凝土搅拌车"
            Case 1
                ytstr = "开敞式大型车"
            Case 2
                ytstr = "开敞式小型车"
            Case 3
                ytstr = "封闭式自卸车"
            Case 4
                ytstr = "手推车或吊斗"
        End Select
        ' Label for the mixing and delivery mode. The same index drives sg above.
        Select Case sg_c.SelectedIndex
            Case 0
                sgstr = "现场拌制运输"
            Case 1
                sgstr = "现场拌制泵送"
            Case 2
                sgstr = "商品混凝土泵送"
        End Select
        ' The parameter file has no labels, so line position is its only key; keep this order
        ' fixed.
        strTmpTxtNm = app.path & "\tmppara.tmp"
        If System.IO.File.Exists(strTmpTxtNm) = True Then System.IO.File.Delete(strTmpTxtNm)
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)

        PrintLine(intFileNum, alf_c.Text)
        PrintLine(intFileNum, t1_c2.Text)
        PrintLine(intFileNum, tt_c.Text)
        PrintLine(intFileNum, ytstr)
        PrintLine(intFileNum, n_c.Text)
        PrintLine(intFileNum, t_c.Text)
        PrintLine(intFileNum, sgstr)
        PrintLine(intFileNum, cc_c.Text)

        PrintLine(intFileNum, cg_c.Text)
        PrintLine(intFileNum, cw_c.Text)
        PrintLine(intFileNum, ct2_c.Text)
        PrintLine(intFileNum, clamd_c.Text)
        PrintLine(intFileNum, ct_c.Text)
        PrintLine(intFileNum, cdin_c.Text)
        PrintLine(intFileNum, cdout_c.Text)
        PrintLine(intFileNum, t2_c1.Text)

        FileClose(intFileNum)

        ' Only this step's output button is enabled because strExpName and both temp files are
        ' overwritten by every calculation.
        cmdOutPut_2.Enabled = True
        cmdOutPut_0.Enabled = False
        cmdOutPut_1.Enabled = False
        cmdOutPut_3.Enabled = False
        cmdOutPut_4.Enabled = False
        cmdOutPut_5.Enabled = False
        Exit Sub
L0:
        ' Message: input is incomplete or wrong; correct it and retry.
        MsgBox("输入的数据不全或者有错！改正后重来。", MsgBoxStyle.Critical, Me.Text)
        Exit Sub

    End Sub
#End Region

#Region "   t3"
    ''' <summary>
    ''' Heat balance between fresh concrete and formwork: t3 is the mean of t2 and the formwork
    ''' temperature tm, weighted by gn*cn and gm*cm. xz4 picks whether t3 or t2 is solved.
    ''' </summary>
    Private Sub cmdCal_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_3.Click

        On Error GoTo L0
        gn = Val(gn_c.Text)
        gm = Val(gm_c.Text)
        cn = Val(cn_c.Text)
        cm = Val(cm_c.Text)
        tm = Val(tm_c.Text)
        t3 = Val(t3_c1.Text)
        t2 = Val(t2_c2.Text)
        strExpName = ""

        strTmpTxtNm = app.path & "\tmpresult.tmp"
        If System.IO.File.Exists(strTmpTxtNm) = True Then System.IO.File.Delete(strTmpTxtNm)
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)

        Select Case xz4.SelectedIndex
            Case 0
                ' Example: gn*cn=2000, gm*cm=500, t2=17, tm=5 gives (34000+2500)/2500 = 14.6.
                t3 = (gn * cn * t2 + gm * cm * tm) / (gn * cn + gm * cm)
                t3_c1.Text = Format(t3, "###0.00")
                ' This copy feeds cmdCal_4, which reads t3_c2.
                t3_c2.Text = t3_c1.Text
                strExpName = "d1.4.1.bmp"
                PrintLine(intFileNum, "混凝土入模被模板吸热后温度 = " & t3_c1.Text)
            Case 1
                ' Inverse of the balance. The example gives (2500*14.6-500*5)/2000 = 17. Zero gn
                ' or cn divides by zero.
                t2 = ((gn * cn + gm * cm) * t3 - gm * cm * tm) / (gn * cn)
                t2_c2.Text = Format(t2, "###0.00")
                strExpName = "d1.4.2.bmp"
                PrintLine(intFileNum, "混凝土入模温度 = " & t2_c2.Text)
        End Select

        FileClose(intFileNum)
        ' Unlocks tab page 5, the target of cmdNext_3.
        XtraTabControl1.TabPages.Item(5).PageEnabled = True
        strTmpTxtNm = app.path & "\tmppara.tmp"
        If System.IO.File.Exists(strTmpTxtNm) = True Then System.IO.File.Delete(strTmpTxtNm)
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)

        PrintLine(intFileNum, t2_c2.Text)
        PrintLine(intFileNum, gn_c.Text)
        PrintLine(intFileNum, gm_c.Text)
        PrintLine(intFileNum, cn_c.Text)
        PrintLine(intFileNum, cm_c.Text)
        PrintLine(intFileNum, tm_c.Text)
        PrintLine(intFileNum, t3_c1.Text)

        FileClose(intFileNum)
        cmdOutPut_3.Enabled = True
        cmdOutPut_0.Enabled = False
        cmdOutPut_1.Enabled = False
        cmdOutPut_2.Enabled = False
        cmdOutPut_4.Enabled = False
        cmdOutPut_5.Enabled = False
        Exit Sub
L0:
        MsgBox("输入的数据不全或者有错！改正后重来。", MsgBoxStyle.Critical, Me.Text)
        Exit Sub

    End Sub
#End Region

#Region "   t4"
    ''' <summary>
    ''' Gives the starting curing temperature t4 from t3 and tsc, weighted by cs and cps. xz5
    ''' chooses whether t4 or t3 is solved.
    ''' </summary>
    Private Sub cmdCal_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_4.Click
        On Error GoTo L0
        cs = Val(cs_c.Text)
        cps = Val(cps_c.Text)
        tsc = Val(tsc_c.Text)
        t3 = Val(t3_c2.Text)
        t4 = Val(t4_c.Text)
        strExpName = ""

        strTmpTxtNm = app.path & "\tmpresult.tmp"
        If System.IO.File.Exists(strTmpTxtNm) = True Then System.IO.File.Delete(strTmpTxtNm)
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)

        Select Case xz5.SelectedIndex
            Case 0
                ' Example: cs=1, cps=0.5, t3=14.6, tsc=5 gives (14.6+0.75)/1.35 ≈ 11.37. With
                ' cps=0, t4 equals t3.
                t4 = (cs * t3 + 0.3 * cps * tsc) / (cs + 0.7 * cps)
                t4_c.Text = Format(t4, "###0.00")
                strExpName = "d1.5.1.bmp"
                PrintLine(intFileNum, "混凝土养护初始温度 = " & t4_c.Text)
            Case 1
                ' Inverse of the formula above: (1.35*11.37-0.75)/1 ≈ 14.6. A zero cs divides by
                ' zero.
                t3 = ((cs + 0.7 * cps) * t4 - 0.3 * cps * tsc) / (cs)
                t3_c2.Text = Format(t3, "###0.00")
                strExpName = "d1.5.2.bmp"
                PrintLine(intFileNum, "混凝土入模被钢模吸热后温度 = " & t3_c2.Text)
        End Select

        FileClose(intFileNum)

        ' As the last step in the chain, this re-enables tab pages 0 to 5.
        XtraTabControl1.TabPages.Item(0).PageEnabled = True
        XtraTabControl1.TabPages.Item(5).PageEnabled = True
        XtraTabControl1.TabPages.Item(1).PageEnabled = True
        XtraTabControl1.TabPages.Item(2).PageEnabled = True
        XtraTabControl1.TabPages.Item(3).PageEnabled = True
        XtraTabControl1.TabPages.Item(4).PageEnabled = True

        strTmpTxtNm = app.path & "\tmppara.tmp"
        If System.IO.File.Exists(strTmpTxtNm) = True Then System.IO.File.Delete(strTmpTxtNm)
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)

        PrintLine(intFileNum, t3_c2.Text)
        PrintLine(intFileNum, tsc_c.Text)
        PrintLine(intFileNum, cs_c.Text)
        PrintLine(intFileNum, cps_c.Text)
        PrintLine(intFileNum, t4_c.Text)

        FileClose(intFileNum)
        cmdOutPut_4.Enabled = True
        cmdOutPut_0.Enabled = False
        cmdOutPut_1.Enabled = False
        cmdOutPut_2.Enabled = False
        cmdOutPut_3.Enabled = False
        cmdOutPut_5.Enabled = False
        Exit Sub
L0:
        MsgBox("输入的数据不全或者有错！改正后重来。", MsgBoxStyle.Critical, Me.Text)
        Exit Sub

    End Sub
#End Region

#Region "   K"
    ''' <summary>
    ''' Computes the surface factor M=F/V, the overall coefficient K of the layer table dt, and the
    ''' loss coefficient alf. The alf result goes to alf_c0, where option1 can pick it up.
    ''' </summary>
    Private Sub cmdCal_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_5.Click
        Dim ii As Integer
        Dim dlvst As String = ""
        Dim lmdstr As String = ""
        Dim dltstr As String = ""
        Dim aaa As Double
        On Error GoTo L0
        F = Val(f_c.Text)
        V = Val(v_c.Text)
        lmdd = Val(lmdd_c.Text)
        M = F / V

        dlvst = ""
        lmdstr = ""
        ' Rows map to 1-based slots in dlt and lmd, so slot 0 is unused. Each row grows both
        ' arrays by one, and each column's text is joined into a full-width-semicolon list for the
        ' parameter file.
        For iii As Integer = 0 To dt.Rows.Count - 1
            If CheckData(iii) = False Then
                ' Message: row N of the layer table is empty. The handler exits before either file
                ' is touched.
                MsgBox("围护层参数表第" & iii + 1 & "行的记录为空!", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            ReDim Preserve dlt(iii + 1)
            ReDim Preserve lmd(iii + 1)

            dltstr = dltstr & dt.Rows(iii)(1).ToString & "； "
            dlt(iii + 1) = Val(dt.Rows(iii)(2).ToString)
            dlvst = dlvst & dt.Rows(iii)(2).ToString & "； "
            lmd(iii + 1) = Val(dt.Rows(iii)(3).ToString)
            lmdstr = lmdstr & dt.Rows(iii)(3).ToString & "； "
        Next
        aaa = 0
        ' Sums dlt/lmd over all rows, adds 0.04, then K = 3.6/sum. Example: rows 0.02/0.04 and
        ' 0.01/0.05 sum to 0.7; 0.74 gives K ≈ 4.86. An empty table leaves the sum at 0.04, so K =
        ' 90.
        For ii = 1 To dt.Rows.Count

            aaa = aaa + dlt(ii) / lmd(ii)
        Next
        aaa = aaa + 0.04
        K = 3.6 / aaa
        ' Example: F=20 and V=4 give M=5; lmdd=0.5 gives alf = 2.5/4.865 ≈ 0.51.
        alf = lmdd * M / K

        m_c.Text = Format(M, "#0.00")
        k_c.Text = Format(K, "#0.00")
        alf_c0.Text = Format(alf, "#0.00")

        strTmpTxtNm = app.path & "\tmppara.tmp"
        If System.IO.File.Exists(strTmpTxtNm) = True Then System.IO.File.Delete(strTmpTxtNm)
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)

        PrintLine(intFileNum, f_c.Text)
        PrintLine(intFileNum, v_c.Text)
        PrintLine(intFileNum, lmdd_c.Text)
        PrintLine(intFileNum, dltstr)
        PrintLine(intFileNum, dlvst)
        PrintLine(intFileNum, lmdstr)
        FileClose(intFileNum)


        strTmpTxtNm = app.path & "\tmpresult.tmp"
        If System.IO.File.Exists(strTmpTxtNm) = True Then System.IO.File.Delete(strTmpTxtNm)
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)

        PrintLine(intFileNum, "结构表面系数 = " & m_c.Text)
        PrintLine(intFileNum, "围护层总传热系数 = " & k_c.Text)
        PrintLine(intFileNum, "温度损失系数 = " & alf_c0.Text)

        FileClose(intFileNum)


        ' The layer step has its own output button and sets no strExpName.
        cmdOutPut_5.Enabled = True
        cmdOutPut_0.Enabled = False
        cmdOutPut_1.Enabled = False
        cmdOutPut_2.Enabled = False
        cmdOutPut_3.Enabled = False
        cmdOutPut_4.Enabled = False
        Exit Sub
L0:
        MsgBox("输入的数据不全或者有错！改正后重来。", MsgBoxStyle.Critical, Me.Text)
        Exit Sub
    End Sub

#End Region

#Region "   下一步"
    ''' <summary>
    ''' Each output button tags the form with a step key (yhcw1 to yhcw6) and hands WriteBook the
    ''' bmp folder, the app folder, 100, the form and the picture name from the last calculation.
    ''' </summary>
    Private Sub cmdOutPut_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutPut_0.Click
        Me.Tag = "yhcw1"
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 100, Me, strExpName)
    End Sub
    Private Sub cmdOutPut_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutPut_1.Click
        Me.Tag = "yhcw2"
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 100, Me, strExpName)
    End Sub
    Private Sub cmdOutPut_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutPut_2.Click
        Me.Tag = "yhcw3"
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 100, Me, strExpName)
    End Sub
    Private Sub cmdOutPut_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutPut_3.Click
        Me.Tag = "yhcw4"
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 100, Me, strExpName)
    End Sub
    Private Sub cmdOutPut_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutPut_4.Click
        Me.Tag = "yhcw5"
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 100, Me, strExpName)
    End Sub
    Private Sub cmdOutPut_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutPut_5.Click
        Me.Tag = "yhcw6"
        ' Passes an empty picture name, matching cmdCal_5, which chooses none.
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 100, Me, "")
    End Sub
    Private Sub cmdNext_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext_0.Click
        XtraTabControl1.SelectedTabPageIndex = 1
    End Sub
    Private Sub cmdNext_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext_1.Click
        XtraTabControl1.SelectedTabPageIndex = 2
    End Sub

    Private Sub cmdNext_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext_2.Click
        ' Jumps from page 2 to page 4, skipping page 3.
        XtraTabControl1.SelectedTabPageIndex = 4
    End Sub

    Private Sub cmdNext_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext_3.Click
        XtraTabControl1.SelectedTabPageIndex = 5
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only when some other code attaches it to an event.
    ''' </summary>
    Private Sub cmdNext_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        XtraTabControl1.SelectedTabPageIndex = 3
    End Sub
#End Region

#Region "   下拉框改变时，结果删除"


    ''' <summary>
    ''' Each combo handler clears the box that holds the chosen unknown, so a stale result is not
    ''' read as input.
    ''' </summary>
    Private Sub xz1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xz1.SelectedIndexChanged
        Select Case xz1.SelectedIndex
            Case 0
                t0_c1.Text = ""
            Case 1
                tw_c.Text = ""
            Case 2
                ts_c.Text = ""
        End Select

    End Sub

    Private Sub xz2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xz2.SelectedIndexChanged
        Select Case xz2.SelectedIndex
            Case 0
                t1_c1.Text = ""
            Case 1
                t0_c2.Text = ""
        End Select

    End Sub

    ''' <summary>
    ''' Chooses the source of alf. Case 0 takes a fixed value for the transport tool in gj_c; case 1
    ''' takes the value computed into alf_c0 and locks gj_c, since the tool no longer matters.
    ''' </summary>
    Private Sub option1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles option1.SelectedIndexChanged

        Select Case option1.SelectedIndex
            Case 0

                Select Case gj_c.SelectedIndex
                    Case 0
                        alf = 0.25
                    Case 1
                        alf = 0.2
                    Case 2
                        alf = 0.3
                    Case 3
                        alf = 0.1
                    Case 4
                        alf = 0.5
                    Case Else
                        ' Reached when gj_c has no selection or an unlisted index. The message
                        ' says the tool is unsupported, and alf_c is left unchanged.
                        MsgBox("选择的运输工具系统不支持!!更正后重算。", MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                End Select
                alf_c.Text = Format(alf, "###0.00")
                gj_c.Enabled = True
            Case 1
                alf_c.Text = alf_c0.Text
                ' If cmdCal_5 has not run, alf_c0 is blank and Val yields 0.
                alf = Val(alf_c.Text)
                gj_c.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' The cleared boxes match cmdCal_2's three cases: t2_c1, t1_c2 and alf_c.
    ''' </summary>
    Private Sub xz3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xz3.SelectedIndexChanged
        Select Case xz3.SelectedIndex
            Case 0
                t2_c1.Text = ""
            Case 1
                t1_c2.Text = ""
            Case 2
                alf_c.Text = ""
        End Select

    End Sub

    Private Sub xz4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xz4.SelectedIndexChanged
        Select Case xz4.SelectedIndex
            Case 0
                t3_c1.Text = ""
            Case 1
                t2_c2.Text = ""
        End Select

    End Sub



    ''' <summary>
    ''' Clears t4_c or t3_c2 to match cmdCal_4's two cases.
    ''' </summary>
    Private Sub xz5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xz5.SelectedIndexChanged
        Select Case xz5.SelectedIndex
            Case 0
                t4_c.Text = ""
            Case 1
                t3_c2.Text = ""
        End Select
    End Sub

#End Region


End Class
