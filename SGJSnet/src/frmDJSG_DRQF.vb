' Steps through a four-stage calculation, one tab page per stage, with each stage reading values
' left by the previous one. Stage one gives q1. Stage two adds q2 to get qh. Stage three adds qs
' to qh and divides by 0.7758 to get p. Stage four rounds p/1000/yita/pe up to a whole count. Each
' stage enables the next tab and rewrites tmppara.tmp (inputs) and tmpresult.tmp (results) under
' app.path. It then enables an output button that sets Me.Tag and calls gclsOutPut.WriteBook, so
' the stages must run in tab order.
Imports DevExpress.XtraEditors

Partial Public Class frmDJSG_DRQF
    ''' <summary>
    ''' t and tw are set only in stage one and reused by stages two and three; q1, qh and qs carry
    ''' results forward. Being Single, they narrow the Double results computed in the handlers.
    ''' </summary>
    Dim t, tw, q1, q2, qh, qs As Single
    Dim strTmpTxtNm As String
    Dim intFileNum As Integer
    Dim strResiType As String
    Private Sub cmdCal_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_0.Click
        On Error GoTo cmdCal_0_Click_Error
        Dim f1, lmd, alf, s, xf As Double

        ' Val returns 0 for blank or non-numeric text instead of raising, so bad input usually
        ' yields odd numbers rather than reaching the error handler.
        f1 = Val(f1_c.Text)
        lmd = Val(lmd_c.Text)
        alf = Val(alf_c.Text)
        s = Val(s_c.Text)
        xf = Val(xf_c.Text)
        t = Val(t_c.Text)
        tw = Val(tw_c.Text)

        ' With the Load defaults: lmd/xf = 0.17/1500, alf*s = 10.8, and the square root is about
        ' 308.70. That gives q1 = 1500*0.17*15*308.70, roughly 1,180,770.
        q1 = f1 * lmd * (t - tw) * Math.Sqrt(alf * s / (lmd / xf))

        q1_c.Text = Format(q1, "###0.00")

        ' Rerunning stage one invalidates any later stage, so later tabs and the output buttons of
        ' the other stages are switched off until those stages are recalculated.
        XtraTabControl1.TabPages(1).PageEnabled = True
        XtraTabControl1.TabPages(2).PageEnabled = False
        XtraTabControl1.TabPages(3).PageEnabled = False
        cmdOutPut_0.Enabled = False
        cmdOutPut_1.Enabled = False
        cmdOutPut_3.Enabled = False
        ' Each stage deletes and recreates both temp files, so they only hold the data of the most
        ' recently run stage, one text box value per line in the order written.
        strTmpTxtNm = app.path & "\tmppara.tmp"
        If System.IO.File.Exists(strTmpTxtNm) Then
            System.IO.File.Delete(strTmpTxtNm)
        End If
        ' FreeFile supplies an unused file number; each file is closed before intFileNum is taken
        ' again for the next file.
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        PrintLine(intFileNum, (f1_c.Text))
        PrintLine(intFileNum, (lmd_c.Text))
        PrintLine(intFileNum, (alf_c.Text))
        PrintLine(intFileNum, (s_c.Text))
        PrintLine(intFileNum, (xf_c.Text))
        PrintLine(intFileNum, (t_c.Text))
        PrintLine(intFileNum, (tw_c.Text))
        FileClose(intFileNum)

        strTmpTxtNm = app.path & "\tmpresult.tmp"
        If System.IO.File.Exists(strTmpTxtNm) Then
            System.IO.File.Delete(strTmpTxtNm)
        End If
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        PrintLine(intFileNum, (q1_c.Text))
        FileClose(intFileNum)

        ' Stage one's output button sets Tag "drqf1". The button numbers are offset from the tag
        ' names: cmdOutPut_0 gives drqf2, cmdOutPut_1 gives drqf3 and cmdOutPut_3 gives drqf4.
        cmdOutPut_2.Enabled = True

        Exit Sub

cmdCal_0_Click_Error:
        MsgBox("输入的数据不全或者有错！改正后重来。", MsgBoxStyle.Critical, Me.Text)

    End Sub

    Private Sub cmdCal_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_1.Click
        On Error GoTo cmdCal_1_Click_Error
        ' This local q2 shadows the class field q2, so the field stays unchanged and qh is built
        ' from the local.
        Dim f2, r, q2 As Double
        f2 = Val(f2_c.Text)
        r = Val(r_c.Text)
        ' Defaults give 300*15/23 = 195.65.
        q2 = f2 * (t - tw) / r
        q2_c.Text = Format(q2, "###0.00")

        ' Uses the q1 field stored by stage one. If stage one has not run, q1, t and tw are still
        ' 0.
        qh = q1 + q2
        qh_c.Text = Format(qh, "###0.00")

        XtraTabControl1.TabPages(2).PageEnabled = True
        XtraTabControl1.TabPages(3).PageEnabled = False
        strTmpTxtNm = app.path & "\tmppara.tmp"
        If System.IO.File.Exists(strTmpTxtNm) Then
            System.IO.File.Delete(strTmpTxtNm)
        End If
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        PrintLine(intFileNum, (f2_c.Text))
        PrintLine(intFileNum, (r_c.Text))
        FileClose(intFileNum)

        strTmpTxtNm = app.path & "\tmpresult.tmp"
        If System.IO.File.Exists(strTmpTxtNm) Then
            System.IO.File.Delete(strTmpTxtNm)
        End If
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        PrintLine(intFileNum, (q2_c.Text))
        PrintLine(intFileNum, (qh_c.Text))
        FileClose(intFileNum)

        cmdOutPut_0.Enabled = True

        Exit Sub

cmdCal_1_Click_Error:
        MsgBox("输入的数据不全或者有错！改正后重来。", MsgBoxStyle.Critical, Me.Text)

    End Sub

    Private Sub cmdCal_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_2.Click
        On Error GoTo cmdCal_2_Click_Error
        Dim c, g, v, t0, z As Double
        Dim v0, p As Double

        c = Val(c_c.Text)
        g = Val(gm_c.Text)
        v = Val(v_c.Text)
        t0 = Val(t0_c.Text)
        z = Val(z_c.Text)

        ' Defaults give 1*2400*(5-20)*50/2 = -900,000. qs is negative whenever t0 exceeds t.
        qs = c * g * (t - t0) * v / z
        qs_c.Text = Format(qs, "###0.00")

        v0 = qh + qs
        ' With the defaults, v0 is about 1,180,964 - 900,000 = 280,964, so p is about 362,160.
        p = v0 / 0.7758
        p_c.Text = Format(p, "###0.00")

        XtraTabControl1.TabPages(3).PageEnabled = True

        strTmpTxtNm = app.path & "\tmppara.tmp"
        If System.IO.File.Exists(strTmpTxtNm) Then
            System.IO.File.Delete(strTmpTxtNm)
        End If
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        PrintLine(intFileNum, (c_c.Text))
        PrintLine(intFileNum, (gm_c.Text))
        PrintLine(intFileNum, (v_c.Text))
        PrintLine(intFileNum, (t0_c.Text))
        PrintLine(intFileNum, (z_c.Text))
        FileClose(intFileNum)

        strTmpTxtNm = app.path & "\tmpresult.tmp"
        If System.IO.File.Exists(strTmpTxtNm) Then
            System.IO.File.Delete(strTmpTxtNm)
        End If
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        PrintLine(intFileNum, (qs_c.Text))
        PrintLine(intFileNum, (p_c.Text))
        FileClose(intFileNum)

        cmdOutPut_1.Enabled = True

        Exit Sub

cmdCal_2_Click_Error:
        MsgBox("输入的数据不全或者有错！改正后重来。", MsgBoxStyle.Critical, Me.Text)

    End Sub

    Private Sub cmdCal_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_3.Click
        On Error GoTo cmdCal_3_Click_Error
        Dim p, pe, yita As Double
        Dim n As Integer
        Dim temp As Double
        p = Val(p_c.Text)
        yita = Val(yita_c.Text)
        pe = Val(Pe_c.Text)

        ' A zero or negative pe would divide by zero or give a negative count, so it is replaced
        ' by 0.0001.
        If pe <= 0 Then
            pe = 0.0001
        End If
        ' A zero yita makes temp infinite. Converting it to the Integer n then raises an error,
        ' which lands in the handler.
        temp = p / 1000 / yita / pe

        n = 0
        ' Rounds up to the next whole number: defaults give 362.16/1.0/50 = 7.24, so n = 8, while
        ' an exact 7.0 stays 7.
        If temp > Int(temp) Then
            n = Int(temp) + 1
        Else
            n = Int(temp)
        End If

        ' A negative temp, such as -0.5, already yields 0 above, because Int(-0.5) = -1 and -0.5 >
        ' -1 adds one. Larger negatives are clamped here.
        If n < 0 Then
            n = 0
        End If
        num_c.Text = Format(n, "##0")


        strTmpTxtNm = app.path & "\tmppara.tmp"
        If System.IO.File.Exists(strTmpTxtNm) Then
            System.IO.File.Delete(strTmpTxtNm)
        End If
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        ' Stage four also writes the text of name_c ahead of its three numeric inputs.
        PrintLine(intFileNum, (name_c.Text))
        PrintLine(intFileNum, (p_c.Text))
        PrintLine(intFileNum, (yita_c.Text))
        PrintLine(intFileNum, (Pe_c.Text))
        FileClose(intFileNum)

        strTmpTxtNm = app.path & "\tmpresult.tmp"
        If System.IO.File.Exists(strTmpTxtNm) Then
            System.IO.File.Delete(strTmpTxtNm)
        End If
        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        PrintLine(intFileNum, (num_c.Text))
        FileClose(intFileNum)

        cmdOutPut_3.Enabled = True

        Exit Sub

cmdCal_3_Click_Error:
        MsgBox("输入的数据不全或者有错！改正后重来。", MsgBoxStyle.Critical, Me.Text)
    End Sub

    Private Sub cmdOutPut_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutPut_0.Click

        Me.Tag = "drqf2"
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 100, Me, "")
    End Sub

    Private Sub cmdOutPut_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutPut_1.Click

        Me.Tag = "drqf3"
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 100, Me, "")
    End Sub

    Private Sub cmdOutPut_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutPut_2.Click

        Me.Tag = "drqf1"
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 100, Me, "")
    End Sub

    Private Sub cmdOutPut_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutPut_3.Click

        Me.Tag = "drqf4"
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 100, Me, "")
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub frmDJSG_DRQF_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        zKilltmpFile()
    End Sub

    ''' <summary>
    ''' Loads sample inputs for every stage, disables all output buttons and leaves only the first
    ''' tab usable, which forces the stages to run in order.
    ''' </summary>
    Private Sub frmDJSG_DRQF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        f1_c.Text = "1500"
        lmd_c.Text = "0.17"
        alf_c.Text = "0.18"
        s_c.Text = "60"
        xf_c.Text = "1500"
        t_c.Text = "5"
        tw_c.Text = "-10"

        f2_c.Text = "300"
        r_c.Text = "23"

        c_c.Text = "1.0"
        gm_c.Text = "2400"
        v_c.Text = "50"
        t0_c.Text = "20"
        z_c.Text = "2"

        name_c.Text = "电热器"
        yita_c.Text = "1.0"

        Pe_c.Text = "50.0"

        cmdOutPut_0.Enabled = False
        cmdOutPut_1.Enabled = False
        cmdOutPut_2.Enabled = False
        cmdOutPut_3.Enabled = False

        XtraTabControl1.TabPages(0).PageEnabled = True
        XtraTabControl1.TabPages(1).PageEnabled = False
        XtraTabControl1.TabPages(2).PageEnabled = False
        XtraTabControl1.TabPages(3).PageEnabled = False

    End Sub
End Class
