' Computes electrode-heating figures for concrete curing from eight text fields: the required
' power p1, the per-cubic-metre value p2 and the per-electrode value p3. The calculate handler
' shows the results to two decimals and writes inputs and results to two temp files in the
' application folder. Only after those files are written does it enable the output button, which
' tags the form and passes it to gclsOutPut.WriteBook. Load fills in sample inputs and disables
' output, and closing calls zKilltmpFile.
Imports System.IO

Partial Public Class frmDJSG_DJJR

    Private Sub cmdCal_Click(sender As Object, e As EventArgs) Handles cmdCal.Click
        ' Val turns empty or non-numeric text into 0, and Double division by zero gives Infinity
        ' or NaN without raising an error, so the results are checked and sent to this handler
        ' when they are not finite.
        On Error GoTo ErrorHandle
        Dim qz As Double               '     qz――――混凝土加热养护所需热量(kJ)
        Dim t As Double                '      t――――混凝土加热养护所需时间(h)
        Dim v As Double                '      v――――加热混凝土体积(m3)
        Dim u As Double                '      U――――电源电压(V)
        Dim b As Double                '      b――――各电极组的极间距(m)
        Dim h As Double                '      h――――电极组中同极间距(m)
        Dim d As Double                '      d――――电极直径(m)
        Dim re As Double               '     re――――比电阻(r/cm)


        Dim p1 As Double   '      p1――――所需电功率(W)
        Dim p2 As Double   '      p2――――加热每立方米混凝土所需的功率(W)
        Dim p3 As Double   '      p3――――电极组中每根电极的电阻(r)
        qz = Val(qz_c.Text)
        t = Val(t_c.Text)
        v = Val(v_c.Text)
        u = Val(u_c.Text)
        b = Val(b_c.Text)
        h = Val(h_c.Text)
        d = Val(d_c.Text)
        re = Val(r_c.Text)
        ' With the default inputs, 1.25*15700/(3.617*5) = 19625/18.085 ≈ 1085.15.
        p1 = 1.25 * qz / (3.617 * t)
        ' p2 is the power without the 1.25 factor, spread over the volume v.
        p2 = qz / (3.617 * t * v)
        ' Defaults give 0.314159*65^2 = 1327.32 over 0.36*0.075*500*(ln(3.979)+15.08) ≈ 222.2, so
        ' about 5.97. A ratio h/(πd) of zero or less makes the log NaN or -Infinity.
        p3 = 0.314159 * u ^ 2 / (b * h * re * (Math.Log(h / 3.14159 / d) + 3.14159 * b / h))
        ' A NaN or infinite value in any of the three terms makes the sum NaN or infinite, so one
        ' test covers all three.
        If Double.IsNaN(p1 + p2 + p3) OrElse Double.IsInfinity(p1 + p2 + p3) Then GoTo ErrorHandle
        p1_c.Text = Format(p1, "###0.00")
        p2_c.Text = Format(p2, "###0.00")
        p3_c.Text = Format(p3, "###0.00")
        Dim strFile As String
        Dim intFFile As Integer

        strFile = app.path() & "\tmppara.tmp"
        If System.IO.File.Exists(strFile) Then
            System.IO.File.Delete(strFile)
        End If
        intFFile = FreeFile()

        ' The line order here (d and r before b and h) is the file's layout, not the order the
        ' fields are read above.
        FileOpen(intFFile, strFile, OpenMode.Output)
        PrintLine(intFFile, qz_c.Text)
        PrintLine(intFFile, t_c.Text)
        PrintLine(intFFile, v_c.Text)
        PrintLine(intFFile, u_c.Text)
        PrintLine(intFFile, d_c.Text)
        PrintLine(intFFile, r_c.Text)
        PrintLine(intFFile, b_c.Text)
        PrintLine(intFFile, h_c.Text)
        FileClose(intFFile)

        strFile = app.path() & "\tmpresult.tmp"
        If System.IO.File.Exists(strFile) Then
            System.IO.File.Delete(strFile)
        End If
        intFFile = FreeFile()

        FileOpen(intFFile, strFile, OpenMode.Output)
        ' The formatted text is stored, so the results keep two decimals.
        PrintLine(intFFile, p1_c.Text)
        PrintLine(intFFile, p2_c.Text)
        PrintLine(intFFile, p3_c.Text)
        FileClose(intFFile)
        ' Output stays unavailable until a calculation has got this far.
        cmdOutPut.Enabled = True
        Exit Sub

ErrorHandle:
        MsgBox("输入的数据不全或者有错！改正后重来。", MsgBoxStyle.Critical, Me.Text)

    End Sub

    Private Sub cmdOutPut_Click(sender As Object, e As EventArgs) Handles cmdOutPut.Click
        ' The tag is set before the form itself is handed to WriteBook.
        Me.Tag = "djjrf"
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 100L, Me, "")
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub frmDJSG_DJJR_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        zKilltmpFile()
    End Sub

    Private Sub frmDJSG_DJJR_Load(sender As Object, e As EventArgs) Handles Me.Load
        qz_c.Text = "15700"
        t_c.Text = "5"
        v_c.Text = "40"
        u_c.Text = "65"
        d_c.Text = "0.006"
        r_c.Text = "500"
        b_c.Text = "0.36"
        h_c.Text = "0.075"

        ' These match the default inputs for p1 and p3.
        p1_c.Text = "1085.15"
        p2_c.Text = "1.81"
        p3_c.Text = "5.97"
        cmdOutPut.Enabled = False
    End Sub
End Class
