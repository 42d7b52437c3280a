' Computes the heat balance for steam heating of concrete from twelve text-box inputs, shows six
' heat quantities, and saves the inputs and results to two temporary files in the application
' folder. Load fills in default inputs and disables output, and a completed calculation enables
' it, so output can only run after both files have been written at least once. Output sets the
' form's Tag and passes the form to gclsOutPut.WriteBook, and closing the form calls zKilltmpFile.
Partial Public Class frmDJSG_MGMB

    Private Sub frmDJSG_MGMB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        zKilltmpFile()
    End Sub
    Private Sub frmDJSG_MGMB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        n_c.Text = "8"
        tk_c.Text = "100"
        tcp_c.Text = "59"
        k1_c.Text = "4.07"
        k2_c.Text = "5.3"
        a2_c.Text = "1.28"
        v_c.Text = "0.64"
        t0_c.Text = "5"
        td_c.Text = "-20"
        t_c.Text = "30"
        z1_c.Text = "10"
        z2_c.Text = "10"
        ' Output stays disabled until a calculation has written both temporary files.
        cmdOutPut.Enabled = False
    End Sub

    Private Sub cmdCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal.Click
        Dim a, t0, v, n As Double
        Dim q1, q2, q3, q4, q5, q6, z1, z2, t_k, t_cp, k1, k2, td, t As Double
        Dim strFileName As String, intFileNum As Integer

        ' Val reads the leading number and yields 0 for empty or non-numeric text, so bad input
        ' produces zeros rather than an error.
        n = Val(n_c.Text)
        t_k = Val(tk_c.Text) '毛管中蒸汽的平均温度
        t_cp = Val(tcp_c.Text) '混凝土加热的平均温度
        k1 = Val(k1_c.Text) '毛孔对混凝土的传热系数
        k2 = Val(k2_c.Text) '模板的传热系数
        a = Val(a2_c.Text) '模板表面积 平方米
        v = Val(v_c.Text) '混凝土体积 立方米
        t0 = Val(t0_c.Text)    '混凝土的初始温度,℃
        t = Val(t_c.Text)  '所养护的等效混凝土龄期时的温度,℃
        td = Val(td_c.Text)    '加热结束时刻的外壳表面上空气温度,℃
        z1 = Val(z1_c.Text)    '混凝土等效升温加热时间
        z2 = Val(z2_c.Text)    '混凝土等效等温加热时间

        ' With the defaults this is 8 * 0.4 * 41 * 4.07 = 533.984.
        q1 = n * 0.4 * (t_k - t_cp) * k1    '在稳定加热期间，从毛孔传给混凝土的热量
        ' With the defaults this is 1.28 * 79 * 5.3 = 535.936; a negative air temperature widens
        ' the temperature difference.
        q2 = a * (t_cp - td) * k2        '在稳定加热末期，混凝土外壳表面与周围介质之间的传热量
        ' With the defaults this is 2510 * 0.64 * 25 = 40160.
        q3 = 2510 * v * (t - t0)       '在稳定加热末期，混凝土外壳内所储存的热量
        ' Both steady-rate terms are multiplied by the rise time z1, while the stored heat q3 is
        ' added only once.
        q4 = (q1 * z1) + (q2 * z1) + q3   '升温期所需减少的热量
        q5 = q2  '等温期经模板散失的热量
        ' With the defaults, q4 = 5339.84 + 5359.36 + 40160 = 50859.20, so q6 = 50859.20 +
        ' 535.936 * 10 = 56218.56.
        q6 = q4 + (q5 * z2)    '混凝土加热的总热量

        '把计算结果输出到窗口
        q1_c.Text = Format(q1, "###0.00")
        ' The results file receives these formatted strings rather than the doubles, so it carries
        ' the same two-decimal rounding.
        q2_c.Text = Format(q2, "###0.00")
        q3_c.Text = Format(q3, "###0.00")
        q4_c.Text = Format(q4, "###0.00")
        q5_c.Text = Format(q5, "###0.00")
        q6_c.Text = Format(q6, "###0.00")

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '把参数写入输出文件
        strFileName = app.path() & "\tmppara.tmp"
        ' The parameter file stores the raw text of each box, not the parsed value, one per line
        ' in the order listed below, with td written before t.
        If System.IO.File.Exists(strFileName) Then
            System.IO.File.Delete(strFileName) '文件存在就删除它
        End If

        ' FreeFile gives an unused file number, which FileClose releases before the next file is
        ' opened.
        intFileNum = FreeFile()
        FileOpen(intFileNum, strFileName, OpenMode.Output)
        PrintLine(intFileNum, n_c.Text)
        PrintLine(intFileNum, tk_c.Text)
        PrintLine(intFileNum, tcp_c.Text)
        PrintLine(intFileNum, k1_c.Text)
        PrintLine(intFileNum, k2_c.Text)
        PrintLine(intFileNum, a2_c.Text)
        PrintLine(intFileNum, v_c.Text)
        PrintLine(intFileNum, t0_c.Text)
        PrintLine(intFileNum, td_c.Text)
        PrintLine(intFileNum, t_c.Text)
        PrintLine(intFileNum, z1_c.Text)
        PrintLine(intFileNum, z2_c.Text)
        FileClose(intFileNum)
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '把结果写入输出文件
        strFileName = app.path() & "\tmpresult.tmp"
        If System.IO.File.Exists(strFileName) Then
            System.IO.File.Delete(strFileName) '文件存在就删除它
        End If

        intFileNum = FreeFile()
        FileOpen(intFileNum, strFileName, OpenMode.Output)
        PrintLine(intFileNum, q1_c.Text)
        PrintLine(intFileNum, q2_c.Text)
        PrintLine(intFileNum, q3_c.Text)
        PrintLine(intFileNum, q4_c.Text)
        PrintLine(intFileNum, q5_c.Text)
        PrintLine(intFileNum, q6_c.Text)
        FileClose(intFileNum)
        ' Output becomes available only if both files were written without an exception.
        cmdOutPut.Enabled = True

    End Sub

    Private Sub cmdOutPut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutPut.Click
        ' Tag is set before the form itself is passed to WriteBook, along with the bmp subfolder
        ' and the application folder as paths.
        Tag = "mgmbf"
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 100, Me, "")
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' Closing raises FormClosing, which runs zKilltmpFile.
        Me.Close()
    End Sub

End Class
