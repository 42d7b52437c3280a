' Validates the cantilever scaffold beam inputs, runs the external JS.exe calculator and writes
' the report. The mode in m_glngSign picks which text boxes hold the beam's lengths. Calc rejects
' bad geometry or support settings before anything is saved. It then saves the data, deletes any
' old CAL_XXXX.DAT and runs JS.exe with a mode argument. A report is produced only if JS.exe
' leaves that file behind. Any runtime error jumps to the handler, which shows Err.Description.
Partial Class frmPanKouXT
    Inherits BaseForm

    ''' <summary>
    ''' Mode 19 reads TextEdit4/5/6/43 and mode 20 reads TextEdit1/2/40/42. Any value other than 19
    ''' skips the index-0 checks but is checked against the mode-20 fields, and leaves the JS.exe
    ''' command empty.
    ''' </summary>
    Private m_glngSign As Integer

    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents CheckEdit2 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents CheckEdit3 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents TextEdit40 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit42 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit43 As DevExpress.XtraEditors.TextEdit

    Public Overrides Sub Calc(calType As Integer)
        Dim sError As String = ""
        Dim objBmp As Bitmap = Nothing
        On Error GoTo err_Renamed
        ' Index 0 is the hinged calculation, per the messages, and is the only choice allowed
        ' later when no support is ticked.
        If ComboBoxEdit6.SelectedIndex = 0 Then
            If m_glngSign = 19 Then
                If c2dbl(TextEdit5.Text) = 0 Then
                    MsgBox("选择铰接计算时，锚固长度不能为0!")
                    TextEdit5.Focus()
                    Exit Sub
                End If
                ' Index 0 compares the pole-to-wall distance in TextEdit1, and otherwise the inner
                ' pole distance of a double-row frame in TextEdit5.
                If JsJ_DS1.ComboBoxEdit2.SelectedIndex = 0 Then
                    If c2dbl(JsJ_DS1.TextEdit1.Text) < c2dbl(TextEdit6.Text) Then
                        MsgBox("立杆到墙的距离必须大于阳台作为锚固长度!")
                        TextEdit6.Focus()
                        Exit Sub
                    End If
                Else
                    If c2dbl(JsJ_DS1.TextEdit5.Text) < c2dbl(TextEdit6.Text) Then
                        MsgBox("双排架内立杆距离墙必须大于阳台作为锚固长度!")
                        TextEdit6.Focus()
                        Exit Sub
                    End If
                End If
                ' This is only a warning, and OK continues. For example, TextEdit4 = 1.2 gives a
                ' threshold of 1.5, so TextEdit43 = 1.4 prompts.
                If c2dbl(TextEdit43.Text) < c2dbl(TextEdit4.Text) * 1.25 Then
                    If Not (MsgBox("JGJ130规范规定悬挑架锚固长度不应小于悬挑长度的1.25倍!是否继续计算？继续计算点击‘确定’，返回修改参数点击‘取消’！", vbOKCancel, "规范提示") = vbOK) Then
                        TextEdit5.Focus()
                        Exit Sub
                    End If
                End If
            End If
            If m_glngSign = 20 Then
                If c2dbl(TextEdit2.Text) = 0 Then
                    MsgBox("选择铰接计算时，锚固长度不能为0!")
                    TextEdit2.Focus()
                    Exit Sub
                End If
                If c2dbl(TextEdit42.Text) < c2dbl(TextEdit1.Text) * 1.25 Then
                    If Not (MsgBox("JGJ130规范规定悬挑架锚固长度不应小于悬挑长度的1.25倍!是否继续计算？继续计算点击‘确定’，返回修改参数点击‘取消’！", vbOKCancel, "规范提示") = vbOK) Then
                        TextEdit2.Focus()
                        Exit Sub
                    End If
                End If
            End If
        End If
        If m_glngSign = 19 Then
            If JsJ_DS1.ComboBoxEdit2.SelectedIndex = 1 Then
                ' With index 1, the outer pole sits at TextEdit1 + TextEdit5 and must be strictly
                ' less than the beam end, TextEdit4 + TextEdit6. An equal value is also rejected:
                ' 0.3 + 0.9 against 1.0 + 0.2 fails.
                If c2dbl(JsJ_DS1.TextEdit1.Text) + c2dbl(JsJ_DS1.TextEdit5.Text) >= c2dbl(TextEdit4.Text) + c2dbl(TextEdit6.Text) Then
                    MsgBox("脚手架外立杆不能设在水平钢梁之外或边缘处，应预留至少1cm!")
                    JsJ_DS1.TextEdit1.Focus()
                    Exit Sub
                End If
            Else
                If c2dbl(JsJ_DS1.TextEdit1.Text) >= c2dbl(TextEdit4.Text) + c2dbl(TextEdit6.Text) Then
                    MsgBox("脚手架外立杆不能设在水平钢梁之外或边缘处，应预留至少1cm!")
                    JsJ_DS1.TextEdit1.Focus()
                    Exit Sub
                End If
            End If
        Else
            If JsJ_DS1.ComboBoxEdit2.SelectedIndex = 1 Then
                If c2dbl(JsJ_DS1.TextEdit1.Text) + c2dbl(JsJ_DS1.TextEdit5.Text) >= c2dbl(TextEdit1.Text) + c2dbl(TextEdit40.Text) Then
                    MsgBox("脚手架外立杆不能设在水平钢梁之外或边缘处，应预留至少1cm!")
                    JsJ_DS1.TextEdit1.Focus()
                    Exit Sub
                End If
            Else
                If c2dbl(JsJ_DS1.TextEdit1.Text) >= c2dbl(TextEdit1.Text) + c2dbl(TextEdit40.Text) Then
                    MsgBox("脚手架外立杆不能设在水平钢梁之外或边缘处，应预留至少1cm!")
                    JsJ_DS1.TextEdit1.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' And binds tighter than Or, so support means (CheckEdit1 And CheckEdit3) Or CheckEdit2.
        If Not (CheckEdit1.Checked And CheckEdit3.Checked Or CheckEdit2.Checked) Then
            If ComboBoxEdit6.SelectedIndex <> 0 Then
                MsgBox("没有支撑保护的悬挑梁不能采用固结或拉结计算，请增加支撑!")
                Exit Sub
            End If
        End If

        If CheckEdit1.Checked Or CheckEdit2.Checked Then
            ' Val reads only a leading number, so text such as "abc" counts as 0 and is rejected.
            If Val(TextEdit8.Text) = 0 Then
                MsgBox("选择拉绳或支撑时，悬挑梁上拉绳或支撑节点与墙(锚固段与悬挑段分界点)的距离不应该为0!")
                Exit Sub
            End If
        End If
        ' Reached only after every check passes, so rejected input is never saved.
        UpdateData(True, Me)

        If SaveDataToFile() = True Then
            ' The old result file is removed so that the check after Shell reflects this run only.
            If Dir$(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            Dim app_Renamed As String = ""
            If m_glngSign = 19 Then
                app_Renamed = app.path() & "\JS.exe 13"
            Else
                If m_glngSign = 20 Then
                    app_Renamed = app.path() & "\JS.exe 15"
                End If

            End If
            ' The global copy is set before JS.exe runs.
            glngSign = m_glngSign
            ' Shell waits for JS.exe to finish. If CAL_XXXX.DAT is not there by then, no report is
            ' produced and no message is shown.
            Shell(app_Renamed, AppWinStyle.MinimizedFocus, True)
            ' Waits half a second more before looking for the result file.
            System.Threading.Thread.Sleep(500)
            If Dir$(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' A calType of 1 with gblnTable set renders Picture1 to a bitmap under the config
                ' bmp folder and calls ShowOut with "20024". Every other case calls WriteBook with
                ' 19.
                If calType = 1 Then
                    If gblnTable Then
                        objBmp = New Bitmap(Picture1.Width, Picture1.Height)
                        Me.Picture1.DrawToBitmap(objBmp, Me.Picture1.ClientRectangle)
                        objBmp.Save(getCFGPath() & "\bmp\XuanTiao.bmp")
                        ShowOut(GetProInfo(), "20024", sError)
                        objBmp.Dispose()
                    Else
                        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 19, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 19, Me, "")
                End If
                ' Kill raises an error if CAL_TXUANTIAO.DAT is missing, which sends control to the
                ' handler.
                Kill(getCFGPath() & "CAL_TXUANTIAO.DAT")
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        Else

        End If


        Exit Sub
err_Renamed:
        ' Frees the bitmap when the error came after it was created.
        If objBmp IsNot Nothing Then objBmp.Dispose()
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Writes report 808 directly, without Calc's checks or JS.exe.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs)
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 808, Me, "")
    End Sub

End Class
