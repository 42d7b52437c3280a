' Computes steam-curing stage times for concrete across four tab pages that unlock in order:
' heating time from initial and isothermal temperature and heating rate, isothermal time from a
' total and two factors, cooling time, and the total of heating and isothermal time. Each
' calculate button reads its page's text boxes with Val and solves for the quantity picked in that
' page's selector, if it has one. It writes the results back into text boxes on its own and later
' pages. It then rewrites tmppara.tmp with the page's values and tmpresult.tmp with a labelled
' result line. The output buttons pass the form, a Tag naming the page and an image name to
' gclsOutPut.WriteBook, so they use whatever the last calculation left in those files and fields.
Partial Public Class frmDJSG_JRYH
    ''' <summary>
    ''' Path of the temporary file being written; each calculation reuses it for tmpresult.tmp and
    ''' tmppara.tmp in turn.
    ''' </summary>
    Dim strTmpTxtNm As String
    ''' <summary>
    ''' File number from FreeFile, only meaningful between its FileOpen and FileClose.
    ''' </summary>
    Dim intFileNum As Integer
    Dim strResiType As String
    ''' <summary>
    ''' Image name set by the page-1 or page-2 selector case; every calculation clears it first, and
    ''' only the first two output buttons pass it on.
    ''' </summary>
    Dim strExpName As String
    ''' <summary>
    ''' zKilltmpFile runs on every close, whether or not any calculation was made.
    ''' </summary>
    Private Sub frmDJSG_JRYH_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        zKilltmpFile()
    End Sub
    Private Sub frmDJSG_JRYH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults give the sample result traced in the first calculation: (20 - 10) / 5 = 2.00.
        t4_c.Text = "10"
        th_c.Text = "20"
        v1_c.Text = "5"
        t1_c.Text = ""

        t1_cc.Text = ""
        ts_c.Text = "10"
        p1_c.Text = "1.0"
        p2_c.Text = "1.0"
        t2_c.Text = ""

        th_cc.Text = "10"
        tce_c.Text = "5"
        v2_c.Text = "5"
        t3_c.Text = ""

        ' No output is allowed until its page's calculation has written both temporary files.
        cmdOutPut_0.Enabled = False
        cmdOutPut_1.Enabled = False
        cmdOutPut_2.Enabled = False
        cmdOutPut_3.Enabled = False

        ' Later pages are enabled only by the preceding page's calculate handler, so the user must
        ' work through the pages in order.
        XtraTabControl1.TabPages(0).PageEnabled = True
        XtraTabControl1.TabPages(1).PageEnabled = False
        XtraTabControl1.TabPages(2).PageEnabled = False
        XtraTabControl1.TabPages(3).PageEnabled = False
        XtraTabControl1.SelectedTabPageIndex = 0

    End Sub

    Private Sub cmdCal_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_0.Click
        ' Val turns empty or non-numeric text into 0 without raising an error, so this handler
        ' mainly catches failures in the file calls.
        On Error GoTo mndErr
        Dim i, j, m As Double
        Dim n As Double
        i = Val(th_c.Text)
        j = Val(t1_c.Text)
        m = Val(t4_c.Text)
        n = Val(v1_c.Text)

        strExpName = ""        '定义输出图片名
        '给临时文件tmpresult赋值
        strTmpTxtNm = app.path() & "\tmpresult.tmp"

        ' The file is deleted and recreated in Output mode, so it only ever holds this
        ' calculation's lines.
        If System.IO.File.Exists(strTmpTxtNm) = True Then
            System.IO.File.Delete(strTmpTxtNm)
        End If

        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        Select Case xz1.SelectedIndex
            Case 0
                ' With the defaults, heating time = (20 - 10) / 5 = 2.00.
                j = (i - m) / n        '计算升温养护时间
                ' The result is copied to pages 2 and 4 here. After the Select the heating time is
                ' copied again, so the back-calculations below pass on the entered value as well.
                t1_c.Text = Format(j, "###0.00")
                t1_cc.Text = Format(j, "###0.00")
                t1_ccc.Text = Format(j, "###0.00")

                strExpName = "d2.1.1.bmp"
                PrintLine(intFileNum, "升温养护时间 = " & t1_ccc.Text)
            Case 1
                ' Back-solves the same relation, so with time 2 and rate 5 and isothermal
                ' temperature 20 it gives 20 - 2 * 5 = 10.
                m = i - j * n        '反算混凝土养护初始温度
                t4_c.Text = Format(m, "###0.00")

                strExpName = "d2.1.2.bmp"
                PrintLine(intFileNum, "砼养护初始温度 = " & t4_c.Text)
            Case 2
                i = j * n + m        '反算等温养护温度
                th_c.Text = Format(i, "###0.00")

                strExpName = "d2.1.3.bmp"
                PrintLine(intFileNum, "等温养护温度 = " & th_c.Text)
            Case 3
                n = (i - m) / j        '反算升温速度
                v1_c.Text = Format(n, "###0.00")

                strExpName = "d2.1.4.bmp"
                PrintLine(intFileNum, "升温养护速度 = " & v1_c.Text)
        End Select
        t1_cc.Text = t1_c.Text
        t1_ccc.Text = t1_c.Text
        '结果
        tz_c.Text = ""
        FileClose(intFileNum)

        XtraTabControl1.TabPages(1).PageEnabled = True        '确定第二页有效

        '给临时文件tmppara赋值
        strTmpTxtNm = app.path() & "\tmppara.tmp"

        If System.IO.File.Exists(strTmpTxtNm) = True Then
            System.IO.File.Delete(strTmpTxtNm)
        End If

        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        ' Values are written one per line in a fixed order.
        PrintLine(intFileNum, t4_c.Text)
        PrintLine(intFileNum, th_c.Text)
        PrintLine(intFileNum, v1_c.Text)
        PrintLine(intFileNum, t1_c.Text)
        FileClose(intFileNum)

        cmdOutPut_0.Enabled = True

        Exit Sub
mndErr:
        MsgBox("输入的数据不全或者有错！改正后重来。", MsgBoxStyle.Critical, Text)
    End Sub

    ''' <summary>
    ''' Solves the relation ts_c = p1 * heating time + p2 * isothermal time for whichever time xz2
    ''' selects.
    ''' </summary>
    Private Sub cmdCal_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_1.Click
        On Error GoTo mndErr
        Dim i, j As Double
        Dim p1, p2 As Double
        Dim k As Double
        ' Heating time comes from t1_cc, which the first page filled.
        i = Val(t1_cc.Text)
        j = Val(t2_c.Text)
        k = Val(ts_c.Text)
        p1 = Val(p1_c.Text)
        p2 = Val(p2_c.Text)
        cmdOutPut_0.Enabled = False

        strExpName = ""        '定义输出图片名
        '给临时文件tmpresult赋值
        strTmpTxtNm = app.path() & "\tmpresult.tmp"

        If System.IO.File.Exists(strTmpTxtNm) = True Then
            System.IO.File.Delete(strTmpTxtNm)
        End If

        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)

        Select Case xz2.SelectedIndex
            Case 0
                ' With ts 10, p1 1.0, p2 1.0 and heating time 2, isothermal time = (10 - 1.0 * 2)
                ' / 1.0 = 8.00.
                i = (k - p1 * i) / p2        '计算等温养护时间
                t2_c.Text = Format(i, "###0.00")
                t2_ccc.Text = Format(i, "###0.00")

                strExpName = "d2.2.1.bmp"
                PrintLine(intFileNum, "等温养护时间 = " & t2_ccc.Text)
            Case 1
                ' This case updates t1_cc only, not t1_ccc or t2_ccc, which the total page reads.
                i = (k - p2 * j) / p1        '反算升温养护时间
                t1_cc.Text = Format(i, "###0.00")

                strExpName = "d2.2.2.bmp"
                PrintLine(intFileNum, "升温养护时间 = " & t1_cc.Text)
        End Select
        '结果
        tz_c.Text = ""
        FileClose(intFileNum)

        XtraTabControl1.TabPages(2).PageEnabled = True

        '给临时文件tmppara赋值
        strTmpTxtNm = app.path() & "\tmppara.tmp"

        If System.IO.File.Exists(strTmpTxtNm) = True Then
            System.IO.File.Delete(strTmpTxtNm)
        End If

        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        ' Line order here is heating time, ts, p1, p2, isothermal time.
        PrintLine(intFileNum, t1_cc.Text)
        PrintLine(intFileNum, ts_c.Text)
        PrintLine(intFileNum, p1_c.Text)
        PrintLine(intFileNum, p2_c.Text)
        PrintLine(intFileNum, t2_c.Text)
        FileClose(intFileNum)

        cmdOutPut_1.Enabled = True

        Exit Sub
mndErr:
        MsgBox("输入的数据不全或者有错！改正后重来。", MsgBoxStyle.Critical, Text)
    End Sub

    Private Sub cmdCal_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_2.Click
        On Error GoTo mndErr
        Dim i, j As Double
        Dim u As Double
        Dim m As Double
        i = Val(th_cc.Text)
        j = Val(tce_c.Text)
        m = Val(v2_c.Text)
        ' With the defaults, cooling time = (10 - 5) / 5 = 1.00.
        u = (i - j) / m        '计算降温养护时间
        t3_c.Text = Format(u, "###0.00")
        t3_ccc.Text = Format(u, "###0.00")
        cmdOutPut_0.Enabled = False
        tz_c.Text = ""
        XtraTabControl1.TabPages(3).PageEnabled = True

        ' Cleared for consistency, though this page's output button passes an empty image name
        ' anyway.
        strExpName = ""        '定义输出图片名
        '给临时文件tmppara赋值
        strTmpTxtNm = app.path() & "\tmppara.tmp"

        If System.IO.File.Exists(strTmpTxtNm) = True Then
            System.IO.File.Delete(strTmpTxtNm)
        End If

        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        PrintLine(intFileNum, th_cc.Text)
        PrintLine(intFileNum, tce_c.Text)
        PrintLine(intFileNum, v2_c.Text)
        PrintLine(intFileNum, t3_c.Text)
        FileClose(intFileNum)

        '给临时文件tmpresult赋值
        strTmpTxtNm = app.path() & "\tmpresult.tmp"

        If System.IO.File.Exists(strTmpTxtNm) = True Then
            System.IO.File.Delete(strTmpTxtNm)
        End If

        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        PrintLine(intFileNum, "降温养护时间 = " & t3_c.Text)
        FileClose(intFileNum)
        cmdOutPut_2.Enabled = True

        Exit Sub
mndErr:
        MsgBox("输入的数据不全或者有错！改正后重来。", MsgBoxStyle.Critical, Text)
    End Sub

    Private Sub cmdCal_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_3.Click
        ' Unlike the other calculate handlers this one has no On Error handler, so a failing file
        ' call raises an exception instead of showing the message box.
        Dim i, j, m As Double

        i = Val(t1_ccc.Text)
        j = Val(t2_ccc.Text)
        m = Val(t3_ccc.Text)
        Dim u As Double
        ' With heating 2.00 and isothermal 8.00 the total is 10.
        u = i + j '计算了总加热时间，并减去了降温时间
        ' Str gives a leading space for non-negative values, so the box and both files get " 10"
        ' rather than "10".
        tz_c.Text = Str(u)
        cmdOutPut_0.Enabled = False

        strExpName = ""        '定义输出图片名
        '给临时文件tmppara赋值
        strTmpTxtNm = app.path() & "\tmppara.tmp"

        If System.IO.File.Exists(strTmpTxtNm) = True Then
            System.IO.File.Delete(strTmpTxtNm)
        End If

        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        ' Writes the three stage times and the total, in that order.
        PrintLine(intFileNum, t1_ccc.Text)
        PrintLine(intFileNum, t2_ccc.Text)
        PrintLine(intFileNum, t3_ccc.Text)
        PrintLine(intFileNum, tz_c.Text)
        FileClose(intFileNum)

        '给临时文件tmpresult赋值
        strTmpTxtNm = app.path() & "\tmpresult.tmp"

        If System.IO.File.Exists(strTmpTxtNm) = True Then
            System.IO.File.Delete(strTmpTxtNm)
        End If

        intFileNum = FreeFile()
        FileOpen(intFileNum, strTmpTxtNm, OpenMode.Output)
        PrintLine(intFileNum, "总加热养护时间 = " & tz_c.Text)
        FileClose(intFileNum)
        cmdOutPut_3.Enabled = True

    End Sub

    Private Sub cmdOutPut_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutPut_0.Click
        Tag = "yhsj1"
        ' strExpName and both temporary files are shared by every page. They hold whatever the
        ' most recent calculation wrote, so this button is disabled whenever another page calculates.
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 100, Me, strExpName)
    End Sub
    ''' <summary>
    ''' Uses strExpName as the second page's calculation left it, since later calculations clear it
    ''' and disable this button only if they are on this page.
    ''' </summary>
    Private Sub cmdOutPut_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutPut_1.Click
        Tag = "yhsj2"
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 100, Me, strExpName)
    End Sub

    ''' <summary>
    ''' Tag tells the output routine which page is being exported; no image name is passed for this
    ''' page.
    ''' </summary>
    Private Sub cmdOutPut_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutPut_2.Click
        Tag = "yhsj3"
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 100, Me, "")
    End Sub
    Private Sub cmdOutPut_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutPut_3.Click
        Tag = "yhsj4"
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 100, Me, "")
    End Sub

    ''' <summary>
    ''' Only moves the selection; whether the page can be used depends on the enabling done by the
    ''' calculate handlers.
    ''' </summary>
    Private Sub cmdNext_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext_0.Click
        XtraTabControl1.SelectedTabPageIndex = 1
    End Sub
    Private Sub cmdNext_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext_1.Click
        XtraTabControl1.SelectedTabPageIndex = 2
    End Sub
    Private Sub cmdNext_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext_2.Click
        XtraTabControl1.SelectedTabPageIndex = 3
    End Sub


    ''' <summary>
    ''' Clears the box for the quantity about to be solved, using the same index order as the cases
    ''' in the first calculate handler.
    ''' </summary>
    Private Sub xz1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles xz1.SelectedIndexChanged
        Select Case xz1.SelectedIndex
            Case 0
                t1_c.Text = ""
            Case 1
                t4_c.Text = ""
            Case 2
                th_c.Text = ""
            Case 3
                v1_c.Text = ""
        End Select

    End Sub

    ''' <summary>
    ''' Index 0 clears the isothermal time and index 1 clears the heating time, matching the second
    ''' calculate handler.
    ''' </summary>
    Private Sub xz2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles xz2.SelectedIndexChanged

        Select Case xz2.SelectedIndex
            Case 0
                t2_c.Text = ""
            Case 1
                t1_cc.Text = ""
        End Select
    End Sub
End Class
