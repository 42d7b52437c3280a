' Computes steam-curing heat figures from seven text boxes: a steam quantity from the total heat,
' and a reserved-hole count from area, heat transfer coefficient, temperatures and hole diameter.
' A successful calculation writes the inputs and the formatted results to two temp files in the
' application folder, and only then enables the output button. That button tags the form and hands
' it to gclsOutPut.WriteBook. Closing the form calls zKilltmpFile.
Partial Public Class frmDJSG_TQRG

    Private Sub frmDJSG_TQRG_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        zKilltmpFile()
    End Sub

    Private Sub frmDJSG_TQRG_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        qh_c.Text = "76000"
        ap_c.Text = "20"
        th_c.Text = "45"
        tk_c.Text = "70"
        kp_c.Text = "0.17"
        tq_c.Text = "-10"
        r_c.Text = "0.05"
        ' Output stays disabled until a calculation has written both temp files.
        cmdOutPut.Enabled = False
    End Sub
    '计算
    Private Sub cmdCal_Click(sender As System.Object, e As System.EventArgs) Handles cmdCal.Click
        '=============================================================
        '蒸气法热工计算
        '=============================================================
        On Error GoTo err_cmdCal
        Dim qh As Double
        Dim ap As Double
        Dim tk As Double
        Dim th As Double
        Dim kp As Double
        Dim tq As Double
        Dim r As Double
        Dim Qz As Double
        Dim W As Double
        Dim n As Double
        '
        qh = Val(qh_c.Text)     '养护总热量
        ap = Val(ap_c.Text)     '面积
        tk = Val(tk_c.Text)     '蒸汽温度
        th = Val(th_c.Text)     '混凝土等温加热温度
        kp = Val(kp_c.Text)     '传热系数
        tq = Val(tq_c.Text)     '室外大气温度
        r = Val(r_c.Text)       '孔道直径
        ' Both values are divisors below: r = 0 would zero the divisor of n, and tk = th would
        ' zero that of W. Val returns 0 for non-numeric text, so a blank diameter also lands here.
        If r = 0 Or tk = th Then GoTo err_cmdCal
        ' With the defaults: 1.25 * 76000 / 2500 = 38.
        Qz = 1.25 * qh / 2500   '蒸气用量
        ' Defaults: 20 * 0.17 * (45 - (-10)) / (31.39 * (70 - 45)) = 187 / 784.75 ≈ 0.238.
        W = ap * kp * (th - tq) / (31.39 * (tk - th))
        ' Defaults: 0.238 / (3.14159 * 0.05) ≈ 1.52, which "###0" rounds to 2.
        n = W / (3.14159 * r)
        w_c.Text = Format(Qz, "####0") '蒸气用量(kg)
        n_c.Text = Format(n, "###0")   '预留孔数
        '=============================================================
        '存储临时文件供输出使用
        '=============================================================
        Dim tmpFN As String
        Dim tmpF As Integer
        '
        tmpFN = app.path() & "\tmppara.tmp"
        If System.IO.File.Exists(tmpFN) Then System.IO.File.Delete(tmpFN)
        '
        tmpF = FreeFile()
        FileOpen(tmpF, tmpFN, OpenMode.Output, OpenAccess.Default)
        PrintLine(tmpF, qh_c.Text)
        PrintLine(tmpF, ap_c.Text)
        PrintLine(tmpF, th_c.Text)
        PrintLine(tmpF, tk_c.Text)
        PrintLine(tmpF, kp_c.Text)
        PrintLine(tmpF, tq_c.Text)
        PrintLine(tmpF, r_c.Text)
        FileClose(tmpF)
        '
        tmpFN = app.path() & "\tmpresult.tmp"
        If System.IO.File.Exists(tmpFN) Then System.IO.File.Delete(tmpFN)
        '
        tmpF = FreeFile()
        FileOpen(tmpF, tmpFN, OpenMode.Output, OpenAccess.Default)
        ' Stores the formatted, rounded text, not the raw doubles.
        PrintLine(tmpF, w_c.Text)
        PrintLine(tmpF, n_c.Text)
        '
        FileClose(tmpF)
        cmdOutPut.Enabled = True
        Exit Sub
err_cmdCal:
        MsgBox("输入的数据不全或者有错！改正后重来。")
    End Sub

    Private Sub cmdOutPut_Click(sender As System.Object, e As System.EventArgs) Handles cmdOutPut.Click
        '输出
        Tag = "nbtqf"
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 100, Me, "")
    End Sub

    Private Sub cmdExit_Click(sender As System.Object, e As System.EventArgs) Handles cmdExit.Click
        '-----------------------------------------------------
        '退出
        Me.Close()
        '-----------------------------------------------------
    End Sub
End Class
