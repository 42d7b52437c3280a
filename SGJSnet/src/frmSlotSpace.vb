Partial Public Class frmSlotSpace

    ''' <summary>
    ''' Stores 6 in the shared glngSign as the form opens, then shows the diagram.
    ''' </summary>
    Private Sub frmSlotSpace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngSign = 6
        loadpic()
    End Sub

    Private Sub loadpic()
        Dim bmppath As String
        bmppath = app.path
        ' Picks the separator from the application path's last character: a path ending in a
        ' backslash gets "bmp\" appended and any other path gets "/bmp/", so the folder always
        ' ends in a separator before the file name is added.
        If Strings.Right(bmppath, 1) = "\" Then bmppath = bmppath & "bmp\" Else bmppath = bmppath & "/bmp/"
        ' Image.FromFile throws if the bitmap cannot be found or read, and nothing here catches
        ' it.
        Me.PictureEdit1.Image = Image.FromFile(bmppath & "7.0.0.BMP")
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' Each helper dialog sits between UpdateData(True, Me) and UpdateData(False, Me), so the
        ' form and its data are synchronised before the modal dialog opens and again after it
        ' closes.
        UpdateData(True, Me)
        frmWater2Hot.ShowDialog()
        UpdateData(False, Me)
    End Sub

    Private Sub ButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        UpdateData(True, Me)
        frmShrinkTem.ShowDialog()
        UpdateData(False, Me)
    End Sub

    Private Sub ButtonEdit3_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

    End Sub

    Private Sub ButtonEdit5_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit5.ButtonClick
        UpdateData(True, Me)
        frmLimiteElongate.ShowDialog()
        UpdateData(False, Me)
    End Sub

    Private Sub ButtonEdit4_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit4.ButtonClick
        ' Cleared first, so an empty value afterwards means nothing was picked and the current
        ' text stays.
        gstrReturnVal = ""
        ' The value picked for key "1004" comes back only through the shared gstrReturnVal.
        frmParamShow.ShowMe2("1004", True)

        If gstrReturnVal <> "" Then
            ButtonEdit4.Text = gstrReturnVal
        End If
    End Sub
    ''' <summary>
    ''' Reads the inputs by their labels, derives the elastic modulus and the spacing, and writes
    ''' both back. A zero or invalid input shows a message and exits before any SetValue call, so
    ''' earlier outputs stay untouched.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)

        Dim yeru As Double, yesu As String, yezuhe As Double, ye2 As Double, Ec As Double
        Dim jinghuliuliang As Double, gaoduhoudu As Double, escu As Double, escu0 As Double, ets As Double, eptu As Double
        ' Runs first so that getdata reads the values currently on the form.
        UpdateData(True, Me)
        '得到数据
        yeru = c2dbl(getdata(FindValue("龄期2", "")))
        yesu = getdata(FindValue("混凝土标号2", ""))
        ye2 = GetEc(yesu)

        ' Example: t = 28 days gives 2.718^(−2.52) ≈ 0.08, so Ec ≈ 0.92 × the value from GetEc.
        Ec = ye2 * (1 - Math.Pow(2.718, -0.09 * yeru))
        gaoduhoudu = c2dbl(getdata(FindValue("高度或厚度", "")))

        ' A zero height would make the square-root term, and so the spacing, zero.
        If gaoduhoudu = 0 Then
            MsgBox("计算高度或厚度H'为0，请重新输入!", 0 + 0, "错误")
            Exit Sub
        End If

        '# 地基水平阻力系数 #
        jinghuliuliang = c2dbl(getdata(FindValue("地基水平阻力系数", "")))
        ' Cx is a divisor in the spacing formula.
        If jinghuliuliang = 0 Then
            MsgBox("地基水平阻力系数为0，请重新输入!", 0 + 0, "错误")
            Exit Sub
        End If

        ' The α in |αT|, 1×10⁻⁵ per degree, multiplied by the summed temperature difference below.
        eptu = 0.000009999999999999999

        '复合变量 求值
        escu0 = c2dbl(getdata(FindValue("收缩当量温差", "")))
        escu = c2dbl(getdata(FindValue("水化热温差", "")))
        ets = c2dbl(getdata(FindValue("气温差", "")))
        yezuhe = c2dbl(getdata(FindValue("混凝土的极限变形值", "")))

        '求应力
        escu = escu0 + escu + ets
        ' yeru is reused from here for the creep ratio, since the age has already gone into Ec.
        yeru = c2dbl(getdata(FindValue("抗拉徐变是抗压徐变的倍数", "")))
        Dim yglPN As Double
        ' Both branches compute |αT| / (|αT| − ratio·εpa). The sign of the summed temperature
        ' difference only picks which form is used.
        If eptu * escu < 0 Then
            If -eptu * escu - yeru * yezuhe = 0 Then
                If escu = 0 Then
                    MsgBox("Ty+T2+T3=0，请重新输入!", 0 + 0, "错误")
                Else

                    MsgBox("徐变倍数或混凝土极限变形值为0，请重新输入!", 0 + 0, "错误")
                End If
                Exit Sub
            Else
                yglPN = (-eptu * escu) / (-eptu * escu - yeru * yezuhe)
            End If
        Else
            If eptu * escu - yeru * yezuhe = 0 Then
                If escu = 0 Then
                    MsgBox("Ty+T2+T3=0，请重新输入!", 0 + 0, "错误")
                Else
                    MsgBox("徐变倍数或混凝土极限变形值为0，请重新输入!", 0 + 0, "错误")
                End If
                Exit Sub
            Else
                ' Example: T = 30 gives αT = 3×10⁻⁴; with ratio 0.5 and εpa = 1×10⁻⁴, yglPN =
                ' 3×10⁻⁴ / 2.5×10⁻⁴ = 1.2.
                yglPN = (eptu * escu) / (eptu * escu - yeru * yezuhe)
            End If
        End If

        ' The arccosh form below is real only for yglPN ≥ 1. A negative yglPN, which occurs when
        ' ratio·εpa exceeds |αT|, is also stopped here.
        If yglPN < 1 Then
            MsgBox("温差应变不大于徐变倍数与极限变形值之积，无法计算伸缩缝间距，请重新输入!", 0 + 0, "错误")
            Exit Sub
        End If

        Dim result As Double
        ' Log(x + √(x² − 1)) is arccosh(x), and dividing by Log(2.718) ≈ 0.99998 leaves it nearly
        ' unchanged. For yglPN = 1.2 this gives ln(1.863) ≈ 0.622, multiplied by
        ' 1.5·√(H·1000·Ec/Cx).
        result = 1.5 * (gaoduhoudu * 1000 * Ec / jinghuliuliang) ^ (1 / 2) * Math.Log(yglPN + (yglPN ^ 2 - 1) ^ (1 / 2)) / Math.Log(2.718)

        '数据写回窗体
        SetValue("混凝土弹性模量2", Format(Ec, "0.00"), "")
        ' The spacing is shown divided by 1000, and both outputs are rounded to two decimals.
        SetValue("伸缩缝间距", Format(result / 1000, "0.00"), "")
        ' The report is written only when IsTableJSS is False.
        If IsTableJSS(calType) = False Then
            gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 2, Me, "")
        End If
    End Sub
End Class
