Partial Public Class frmDJSG_CSWD
    Inherits SGJSnet.BaseForm

    Public WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit


    Private Sub gj_c_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gj_c.SelectedIndexChanged
        ' Maps the chosen transport to the coefficient alf. For example, index 2 gives alf = 0.3,
        ' which shows as "0.30". Load sets index 0, so alf starts at 0.25 once this handler runs.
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
            ' Any other index, including -1 when nothing is selected, keeps the previous alf and
            ' label.
            Case Else
                MsgBox("选择的运输工具系统不支持!!更正后重算。", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
        End Select
        alf_c.Text = Format(alf, "###0.00")
    End Sub

    Private Sub SpinEdit1_EditValueChanged(sender As System.Object, e As System.EventArgs)
        ' Skipped until blnLoad is set; Val turns non-numeric text into 0.
        If blnLoad Then SetGridRows(Val(SpinEdit1.Text))
    End Sub

    Private Sub frmDJSG_CSWD_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        zKilltmpFile()
    End Sub

    ''' <summary>
    ''' Fills every input with a default and leaves the result boxes blank. The table must be
    ''' created before SetGridRows(1), which adds rows to it. blnLoad is set last, so
    ''' SpinEdit1_EditValueChanged does nothing while the form loads.
    ''' </summary>
    Private Sub frmDJSG_CSWD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gw_c.Text = "150"
        gc_c.Text = "300"
        gs_c.Text = "700"
        gg_c.Text = "1200"
        gMix_c.Text = "0"
        tc_c.Text = "5"
        tg_c.Text = "-5"
        tMix_c.Text = "5"
        ps_c.Text = "5"
        pg_c.Text = "2"
        tw_c.Text = "60"
        ts_c.Text = "20"
        ' t0_c1 starts blank because mode 0 of cmdCal_0 fills it. Modes 1 and 2 read it as the
        ' known mixture temperature instead.
        t0_c1.Text = ""

        td_c.Text = "10"
        t0_c2.Text = ""
        t1_c1.Text = ""

        f_c.Text = "20"
        v_c.Text = "6"
        lmdd_c.Text = "1.0"

        tt_c.Text = "-10"
        n_c.Text = "2"
        t_c.Text = "0.5"
        cc_c.Text = "0.97"
        cg_c.Text = "2400"
        cw_c.Text = "2.0"
        ct2_c.Text = "0.2"
        clamd_c.Text = "0.04"
        ct_c.Text = "0.05"
        cdin_c.Text = "0.125"
        cdout_c.Text = "0.225"
        t1_c2.Text = ""
        t2_c1.Text = ""

        gn_c.Text = "2400"
        gm_c.Text = "200"
        cn_c.Text = "0.97"
        cm_c.Text = "0.48"
        tm_c.Text = "-10"
        t2_c2.Text = ""
        t3_c1.Text = ""

        cs_c.Text = "2400"
        cps_c.Text = "50"
        tsc_c.Text = "-10"
        t3_c2.Text = ""
        t4_c.Text = ""

        xz1.SelectedIndex = 0
        xz2.SelectedIndex = 0
        xz3.SelectedIndex = 0
        xz4.SelectedIndex = 0
        xz5.SelectedIndex = 0
        sg_c.SelectedIndex = 0
        gj_c.SelectedIndex = 0
        option1.SelectedIndex = 0

        ' The enclosure-layer table: serial number, material, thickness δ (m), conductivity λ.
        dt = New DataTable
        dt.Columns.Add("序号")
        dt.Columns.Add("围护层材料")
        dt.Columns.Add("厚度(m)")
        dt.Columns.Add("导热系数")
        SetGridRows(1)
        ' The default layer's thickness and conductivity match the defaults of ct_c (0.05) and
        ' clamd_c (0.04).
        dt.Rows(0)(1) = "聚苯板"
        dt.Rows(0)(2) = "0.05"
        dt.Rows(0)(3) = "0.04"

        ' An output button stays disabled until its own calculation has written the temp files.
        cmdOutPut_0.Enabled = False
        cmdOutPut_1.Enabled = False
        cmdOutPut_2.Enabled = False
        cmdOutPut_3.Enabled = False
        cmdOutPut_4.Enabled = False
        cmdOutPut_5.Enabled = False

        ' Only the first page starts enabled. Each calculation unlocks the page after it.
        XtraTabControl1.TabPages.Item(0).PageEnabled = True
        For i As Integer = 1 To 5
            XtraTabControl1.TabPages.Item(i).PageEnabled = False
        Next
        XtraTabControl1.SelectedTabPageIndex = 0
        blnLoad = True
    End Sub

    ' Grows or shrinks the enclosure-layer table from the end, keeping the rows that remain.
    Public Overrides Sub SetGridRows(Optional ByVal Rows As Integer = 1)
        ' New rows carry only the serial number i + 1; their other cells are empty. Removal goes
        ' from the last index down to Rows: with 3 rows and Rows = 1, indices 2 and 1 go. Rows = 0
        ' empties the table.
        Dim i As Integer
        If Rows > dt.Rows.Count Then
            For i = dt.Rows.Count To Rows - 1
                dt.Rows.Add(New Object() {i + 1})
            Next
        Else
            For i = dt.Rows.Count - 1 To Rows Step -1
                dt.Rows.RemoveAt(i)
            Next
        End If
        ' AcceptChanges marks the kept and added rows as unchanged before the table is bound to
        ' the grid again.
        dt.AcceptChanges()
        whc_c.DataSource = dt
    End Sub

#Region "   t0"
    ' The mixture temperature (JGJ/T 104): each material brings its mass times specific heat times
    ' temperature. The water held in the sand and stone brings c1 (water 4.2, or ice 2.1 below
    ' 0 ℃) and, frozen, takes up c2 (335 kJ/kg) to melt.
    Private Sub cmdCal_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_0.Click
        Dim num, den As Double
        ' Val never throws on bad text; it returns 0. A Double division by zero gives Infinity or
        ' NaN rather than an error, so it does not reach L0.
        On Error GoTo L0
        gW = Val(gw_c.Text)
        gc = Val(gc_c.Text)
        gs = Val(gs_c.Text)
        gg = Val(gg_c.Text)
        gMix = Val(gMix_c.Text)
        tc = Val(tc_c.Text)
        tg = Val(tg_c.Text)
        tMix = Val(tMix_c.Text)
        ' Moisture is entered as a percentage: "5" becomes 0.05.
        ps = Val(ps_c.Text) / 100
        pg = Val(pg_c.Text) / 100
        tw = Val(tw_c.Text)
        ts = Val(ts_c.Text)
        t0 = Val(t0_c1.Text)
        strExpName = ""

        ' tmpresult.tmp is deleted and rewritten on every calculation, so it holds only the latest
        ' result line.
        strTmpTxtNm = app.path & "\tmpresult.tmp"
        If System.IO.File.Exists(strTmpTxtNm) = True Then System.IO.File.Delete(strTmpTxtNm)
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)

        ' In a one-line If, both colon-joined assignments belong to their branch. Stone at or
        ' below 0 ℃ gets ice heat 2.1 and melting heat 335; above 0 ℃ it gets water heat 4.2 and
        ' no melting heat.
        If tg > 0 Then xb1 = 4.2 : db1 = 0 Else xb1 = 2.1 : db1 = 335
        ' The sand temperature is the unknown in mode 2: it is solved as above 0 ℃ first.
        If ts > 0 Or xz1.SelectedIndex = 2 Then xb = 4.2 : db = 0 Else xb = 2.1 : db = 335
        ' den is the total heat capacity: water at 4.2 plus cement, admixture, sand and stone at
        ' 0.92. With the defaults, 630 + 0.92 × 2200 = 2654.
        den = 4.2 * gW + 0.92 * (gc + gMix + gs + gg)
        ' num holds the terms all three modes share. The sand's dry and moisture terms and the
        ' water term stay out, because modes 1 and 2 solve for those. With the defaults (stone −5
        ' ℃), num = −4140 − 252 − 8040 = −12432.
        num = 0.92 * (gc * tc + gMix * tMix + gg * tg) + xb1 * pg * gg * tg - db * ps * gs - db1 * pg * gg
        Select Case xz1.SelectedIndex
            Case 0
                ' Free water is gW minus the water carried by sand and stone: 150 − 35 − 24 = 91.
                ' With the defaults, t0 = (−12432 + 12880 + 2940 + 22932) / 2654 ≈ 9.92.
                t0 = (num + 0.92 * gs * ts + xb * ps * gs * ts + 4.2 * tw * (gW - ps * gs - pg * gg)) / den
                t0_c1.Text = Format(t0, "###0.00")
                ' t0_c2 is the input box that cmdCal_1 reads.
                t0_c2.Text = t0_c1.Text
                strExpName = "d1.1.1.bmp"
                PrintLine(intFileNum, "混凝土拌合物温度 = " & t0_c1.Text)
            Case 1
                ' This rearranges the mode 0 formula for tw. The divisor is 4.2 times the free
                ' water, so zero free water leaves no finite result.
                tw = (t0 * den - num - 0.92 * gs * ts - xb * ps * gs * ts) / (4.2 * (gW - ps * gs - pg * gg))
                tw_c.Text = Format(tw, "###0.00")
                strExpName = "d1.1.2.bmp"
                PrintLine(intFileNum, "水温度 = " & tw_c.Text)
            Case 2
                ts = (t0 * den - num - 4.2 * tw * (gW - ps * gs - pg * gg)) / (0.92 * gs + xb * ps * gs)
                If ts <= 0 Then
                    xb = 2.1 : db = 335
                    ' db was 0 when num was built, so the sand-ice melting term is subtracted
                    ' here, exactly once.
                    num = num - db * ps * gs
                    ts = (t0 * den - num - 4.2 * tw * (gW - ps * gs - pg * gg)) / (0.92 * gs + xb * ps * gs)
                End If
                ts_c.Text = Format(ts, "###0.00")
                strExpName = "d1.1.3.bmp"
                PrintLine(intFileNum, "砂温度 = " & ts_c.Text)
        End Select
        FileClose(intFileNum)
        ' Only a completed calculation unlocks the next page; a jump to L0 skips this.
        XtraTabControl1.TabPages.Item(1).PageEnabled = True

        strTmpTxtNm = app.path & "\tmppara.tmp"
        If System.IO.File.Exists(strTmpTxtNm) = True Then System.IO.File.Delete(strTmpTxtNm)
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        ' The book reads these in this order (clsDJSGOutPut, yhcw1).
        PrintLine(intFileNum, gw_c.Text)
        PrintLine(intFileNum, gc_c.Text)
        PrintLine(intFileNum, gs_c.Text)
        PrintLine(intFileNum, gg_c.Text)
        PrintLine(intFileNum, gMix_c.Text)
        PrintLine(intFileNum, tc_c.Text)
        PrintLine(intFileNum, tg_c.Text)
        ' tw_c, ts_c and t0_c1 are written after the Select Case, so the solved value of whichever
        ' mode ran goes into the file.
        PrintLine(intFileNum, tw_c.Text)
        PrintLine(intFileNum, ts_c.Text)
        PrintLine(intFileNum, tMix_c.Text)
        PrintLine(intFileNum, ps_c.Text)
        PrintLine(intFileNum, pg_c.Text)
        PrintLine(intFileNum, t0_c1.Text)
        FileClose(intFileNum)

        ' Both temp files now hold this page's data, so only this page's output button is left
        ' enabled.
        cmdOutPut_0.Enabled = True
        cmdOutPut_1.Enabled = False
        cmdOutPut_2.Enabled = False
        cmdOutPut_3.Enabled = False
        cmdOutPut_4.Enabled = False
        cmdOutPut_5.Enabled = False
        Exit Sub
L0:
        MsgBox("输入的数据不全或者有错！改正后重来。", MsgBoxStyle.Critical, Me.Text)
    End Sub
#End Region

#Region "   t1"
    ' The temperature leaving the mixer: T1 = T0 - 0.16 (T0 - Ti), Ti the mixing-shed temperature.
    Private Sub cmdCal_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_1.Click
        On Error GoTo L0
        td = Val(td_c.Text)
        ' t0_c2 is normally filled by mode 0 of cmdCal_0, but it stays editable.
        t0 = Val(t0_c2.Text)
        T1 = Val(t1_c1.Text)
        strExpName = ""

        strTmpTxtNm = app.path & "\tmpresult.tmp"
        If System.IO.File.Exists(strTmpTxtNm) = True Then System.IO.File.Delete(strTmpTxtNm)
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        Select Case xz2.SelectedIndex
            Case 0
                ' With the defaults, t0 = 9.92 and td = 10 give 9.92 − 0.16 × (−0.08) ≈ 9.93.
                T1 = t0 - 0.16 * (t0 - td)
                t1_c1.Text = Format(T1, "###0.00")
                ' t1_c2 is the input box that cmdCal_2 reads.
                t1_c2.Text = t1_c1.Text
                strExpName = "d1.2.1.bmp"
                PrintLine(intFileNum, "混凝土出机温度 = " & t1_c1.Text)
            Case 1
                ' This is the inverse of mode 0, since T1 = 0.84·t0 + 0.16·td. For example, T1 =
                ' 9.93 and td = 10 give (9.93 − 1.6) / 0.84 ≈ 9.92.
                t0 = (T1 - 0.16 * td) / 0.84
                ' Mode 1 does not touch t1_c2, so the next page keeps whatever that box held
                ' before.
                t0_c2.Text = Format(t0, "###0.00")
                strExpName = "d1.2.2.bmp"
                PrintLine(intFileNum, "混凝土拌合物温度 = " & t0_c2.Text)
        End Select
        FileClose(intFileNum)
        ' Next come the loss coefficient (optional) and the placing temperature.
        XtraTabControl1.TabPages.Item(2).PageEnabled = True
        XtraTabControl1.TabPages.Item(3).PageEnabled = True

        strTmpTxtNm = app.path & "\tmppara.tmp"
        If System.IO.File.Exists(strTmpTxtNm) = True Then System.IO.File.Delete(strTmpTxtNm)
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        ' The file holds three lines in this order: shed temperature, mixture temperature, outlet
        ' temperature.
        PrintLine(intFileNum, td_c.Text)
        PrintLine(intFileNum, t0_c2.Text)
        PrintLine(intFileNum, t1_c1.Text)
        FileClose(intFileNum)

        ' As on page 0, only this page's output button is enabled, because the shared temp files
        ' were just overwritten.
        cmdOutPut_1.Enabled = True
        cmdOutPut_0.Enabled = False
        cmdOutPut_2.Enabled = False
        cmdOutPut_3.Enabled = False
        cmdOutPut_4.Enabled = False
        cmdOutPut_5.Enabled = False
        Exit Sub
L0:
        MsgBox("输入的数据不全或者有错！改正后重来。", MsgBoxStyle.Critical, Me.Text)
    End Sub
#End Region

End Class
