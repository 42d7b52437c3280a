' Form that reads eleven numeric inputs, derives three coefficients and two temperatures from
' exponential-decay formulas, shows them in labels and writes the inputs and results line by line
' to two temp files in the application folder. cmdOutPut starts disabled and is enabled only after
' a calculation succeeds, so a report is built only after a calculation has succeeded. Closing the
' form calls zKilltmpFile.
Partial Public Class frmDJSG_yWSYR
    Inherits BaseForm
    ''' <summary>
    ''' Runs on every close, whether it comes from cmdExit or the window itself.
    ''' </summary>
    Private Sub frmDJSG_yWSYR_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call zKilltmpFile()
    End Sub
    Private Sub frmDJSG_yWSYR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text1_0.Text = "15"
        Me.Text1_1.Text = "50"
        Me.Text1_2.Text = "-9"
        Me.Text1_3.Text = "0.96"
        Me.Text1_4.Text = "2500"
        Me.Text1_5.Text = "1.3"
        Me.Text1_6.Text = "8.33"
        Me.Text1_7.Text = "10"
        Me.Text1_8.Text = "250"
        Me.Text1_9.Text = "0.017"
        Me.Text1_10.Text = "360"
        cmdOutPut.Enabled = False
    End Sub

    Private Sub cmdCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal.Click
        On Error GoTo errmsg
        Dim t3, t3Hours As Single   '浇注完成时温度 Tc,t
        Dim Ta As Single            '该时间内的平均气温 Tb,a
        Dim w As Single      '透风系数
        Dim Cc As Single            '混凝土比热容
        Dim Pc As Single            '混凝土密度
        Dim Ms As Single            '结构表面系数
        Dim k  As Single     '围护层传热系数
        Dim Qce As Single           ' 水泥水化放热量
        Dim Vce As Single           '水泥水化放热速度
        Dim Ce As Single            ' 每立方米混凝土水泥用量
        Dim fai, seta As Single
        Dim eta As Single
        Dim tmpTm, tmpT4 As Single
        ' Val returns 0 for blank or non-numeric text instead of raising, so missing input appears
        ' as zeros rather than as an error here.
        t3 = Val(Text1_0.Text)
        t3Hours = Val(Text1_1.Text)
        Ta = Val(Text1_2.Text)
        Cc = Val(Text1_3.Text)
        Pc = Val(Text1_4.Text)
        w = Val(Text1_5.Text)
        Ms = Val(Text1_6.Text)
        k = Val(Text1_7.Text)
        Qce = Val(Text1_8.Text)
        Vce = Val(Text1_9.Text)
        Ce = Val(Text1_10.Text)

        seta = w * k * Ms / (Vce * Cc * Pc)
        ' When Vce·Cc·Pc equals w·k·Ms the divisor is zero, and Single division then yields
        ' Infinity or NaN without raising, so such results are sent to errmsg below.
        fai = Vce * Qce * Ce / (Vce * Cc * Pc - w * k * Ms)
        eta = t3 - Ta + fai
        ' Temperature at time t3Hours; with t3Hours = 0 both exponentials are 1 and the result is
        ' eta - fai + Ta = t3.
        tmpTm = eta * Math.Exp(-(seta) * Vce * t3Hours) - fai * Math.Exp(-(Vce) * t3Hours) + Ta
        ' Average of the tmpTm expression over 0..t3Hours: its integral divided by t3Hours, with
        ' Vce factored out. A zero t3Hours or Vce makes this divisor zero.
        tmpT4 = (fai * Math.Exp(-(Vce) * t3Hours) - eta * Math.Exp(-(seta) * Vce * t3Hours) / (seta) + eta / (seta) - fai) / (Vce * t3Hours) + Ta
        ' Checked before any label or file is touched, so a failed run leaves earlier results and
        ' cmdOutPut unchanged. For example, a blank Vce gives seta = w·k·Ms/0 = Infinity and lands
        ' here.
        If Not (zIsFinite(seta) AndAlso zIsFinite(fai) AndAlso zIsFinite(eta) AndAlso zIsFinite(tmpTm) AndAlso zIsFinite(tmpT4)) Then GoTo errmsg

        Label2_0.Text = Format(seta, "####0.000")
        Label2_1.Text = Format(fai, "####0.000")
        Label2_2.Text = Format(eta, "####0.000")
        Label2_3.Text = Format(tmpTm, "####0.00")
        Label2_4.Text = Format(tmpT4, "####0.00")

        ' Each file is deleted and rewritten, one value per line in Text1_0..Text1_10 order.
        ' Results are written as the formatted label text.
        Dim path As String = app.path & "\tmppara.tmp"
        If System.IO.File.Exists(path) = True Then System.IO.File.Delete(path)
        Dim iNum As Integer = FreeFile()
        FileOpen(iNum, path, OpenMode.Output)
        PrintLine(iNum, Text1_0.Text)
        PrintLine(iNum, Text1_1.Text)
        PrintLine(iNum, Text1_2.Text)
        PrintLine(iNum, Text1_3.Text)
        PrintLine(iNum, Text1_4.Text)
        PrintLine(iNum, Text1_5.Text)
        PrintLine(iNum, Text1_6.Text)
        PrintLine(iNum, Text1_7.Text)
        PrintLine(iNum, Text1_8.Text)
        PrintLine(iNum, Text1_9.Text)
        PrintLine(iNum, Text1_10.Text)
        FileClose(iNum)
        path = app.path & "\tmpresult.tmp"
        If System.IO.File.Exists(path) = True Then System.IO.File.Delete(path)
        iNum = FreeFile()
        FileOpen(iNum, path, OpenMode.Output)
        PrintLine(iNum, Label2_0.Text)
        PrintLine(iNum, Label2_1.Text)
        PrintLine(iNum, Label2_2.Text)
        PrintLine(iNum, Label2_3.Text)
        PrintLine(iNum, Label2_4.Text)
        FileClose(iNum)
        cmdOutPut.Enabled = True
        Exit Sub
' Any runtime error, including one from the file writes, also ends here.
errmsg:
        MsgBox("输入的数据不全或者有错！改正后重来。", vbCritical, Me.Text)
    End Sub
    '----------------------------根据计算书模板生成计算书----------------------------
    Private Sub cmdOutPut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOutPut.Click
        ' The Tag is set before WriteBook, which is passed the form itself.
        Me.Tag = "yWSYR"
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 100, Me, "")
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Function zIsFinite(ByVal v As Single) As Boolean
        Return Not (Single.IsNaN(v) OrElse Single.IsInfinity(v))
    End Function
End Class
