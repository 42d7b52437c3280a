' Computes, for the chosen resistance-wire type, a heater's F value, power P and wire length l
' from the heat, surface temperature, wavelength, wire diameter and voltage entered on the form.
' cmdCal_Click writes the formatted results back to the form. It then saves the inputs and results
' as text lines to tmppara.tmp and tmpresult.tmp under the application path. Output stays disabled
' from Load until a calculation has finished both file writes. Closing the form calls
' zKilltmpFile.
Partial Public Class frmDJSG_HWXF

    Private Sub cmdCal_Click(sender As Object, e As EventArgs) Handles cmdCal.Click
        Dim lx As String = ""
        Dim ld As Double

        On Error GoTo err_handle

        ' The local lx holds the wire-type name written to the parameter file, while the combo box
        ' is reached as Me.lx.
        Select Case Me.lx.SelectedIndex
            Case 0
                ld = 0.00014
                lx = "铁铬铝电阻丝"
            Case 1
                ld = 0.00011
                lx = "镍铬电阻丝"
        End Select

        '输入数据赋值
        Dim q, t_s, d, v, lmd, F, lmd_m, P, l As Double
        ' Val returns 0 for text with no leading number, so bad input raises no error there;
        ' CDbl raises an error for the heat and wavelength fields.
        q = CDbl(q_c.Text)
        t_s = Val(ts_c.Text)
        d = Val(d_c.Text)
        v = Val(v_c.Text)
        lmd = CDbl(lmd_c.Text)

        '计算
        lmd_m = 2897 / lmd
        ' With the Load defaults, lmd=7 gives lmd_m≈413.86, and (4.1386)^4−(0.8)^4≈292.96, so
        ' F=5024/(16.7×292.96)≈1.027.
        F = q / (16.7 * ((lmd_m / 100) ^ 4 - (t_s / 100) ^ 4))
        P = q / 3.06
        ' The defaults give P=5024/3.06≈1641.8 and l=3.14159×0.0064×48400/(4×1641.8×0.00014)≈1058.
        l = 3.14159 * d ^ 2 * v ^ 2 / (4 * P * ld)

        '赋值
        f_c.Text = Format(F, "####0.000")
        p_c.Text = Format(P, "####0")
        l_c.Text = Format(l, "####0")

        '保存数据到临时文件
        Dim tmppraFile As String
        tmppraFile = app.path() & "\tmppara.tmp"
        ' Any existing file is deleted first, so the file holds only this run's values.
        If Dir$(tmppraFile, vbNormal) <> "" Then
            Kill(tmppraFile)
        End If
        Dim k As Integer
        k = FreeFile()
        FileOpen(k, tmppraFile, OpenMode.Output)
        PrintLine(k, q_c.Text)
        PrintLine(k, ts_c.Text)
        PrintLine(k, lmd_c.Text)
        PrintLine(k, d_c.Text)
        PrintLine(k, lx)
        PrintLine(k, v_c.Text)
        FileClose(k)
        '保存计算结果
        tmppraFile = app.path() & "\tmpresult.tmp"
        If Dir$(tmppraFile, vbNormal) <> "" Then
            Kill(tmppraFile)
        End If
        k = FreeFile()
        FileOpen(k, tmppraFile, OpenMode.Output)
        PrintLine(k, p_c.Text)
        PrintLine(k, f_c.Text)
        PrintLine(k, l_c.Text)
        FileClose(k)
        ' This is reached only when every step above succeeded. An error jumps to err_handle and
        ' leaves the button as it was.
        cmdOutPut.Enabled = True
        Exit Sub
err_handle:
        MsgBox("输入的数据不全或者有错！改正后重来。", vbCritical + vbOKOnly, Text)
    End Sub


    Private Sub cmdOutPut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOutPut.Click
        Tag = "hwxjr"
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 100, Me, "")
    End Sub


    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub


    Private Sub frmDJSG_HWXF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        zKilltmpFile()
    End Sub

    Private Sub frmDJSG_HWXF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These results match what the calculation gives for these inputs.
        q_c.Text = "5024"
        ts_c.Text = "80"
        lmd_c.Text = "7"
        d_c.Text = "0.08"
        v_c.Text = "220"
        p_c.Text = "1642"
        f_c.Text = "1.027"
        l_c.Text = "1058"
        lx.SelectedIndex = 0
        cmdOutPut.Enabled = False
    End Sub

End Class
