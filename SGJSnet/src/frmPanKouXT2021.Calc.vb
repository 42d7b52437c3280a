' Validates this form's inputs, saves them, runs the external JS.exe calculator and then writes
' output from its result. Calc runs its checks in order and stops at the first one that fails,
' showing a message and usually moving focus to the field involved. m_glngSign 19 or 20 decides
' which group of text fields is checked and which argument JS.exe gets. CAL_XXXX.DAT serves as the
' handshake: it is deleted before the run, output is written only if it exists afterwards, and
' then both result files are removed.
Partial Public Class frmPanKouXT2021
    Inherits BaseForm

    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim bmpName As String = ""
        Dim tableName As String = ""
        Dim bmp_new As Bitmap = Nothing
        ' Any runtime error from here on jumps to ErrHandle, which reports it and ends the call.
        On Error GoTo ErrHandle

        ' These checks run only when the first entry of ComboBoxEdit6 is selected.
        If Me.ComboBoxEdit6.SelectedIndex = 0 Then
            If m_glngSign = 19 Then
                If c2dbl(TextEdit5.Text) = 0 Then
                    MsgBox("选择铰接计算时，锚固长度不能为0!")
                    TextEdit5.Focus()
                    Exit Sub
                End If
                If c2dbl(TextEdit51.Text) < c2dbl(TextEdit6.Text) Then
                    MsgBox("双排架内立杆距离墙必须大于阳台作为锚固长度!")
                    TextEdit6.Focus()
                    Exit Sub
                End If

                ' This is a soft check: OK continues and Cancel stops. For example, TextEdit4 =
                ' 1.2 gives a limit of 1.5, so TextEdit43 = 1.4 brings up the prompt.
                If c2dbl(TextEdit43.Text) < (c2dbl(TextEdit4.Text) * 1.25) Then
                    If MsgBox("JGJ130规范规定悬挑架锚固长度不应小于悬挑长度的1.25倍!是否继续计算？继续计算点击‘确定’，返回修改参数点击‘取消’！", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "规范提示") <> MsgBoxResult.Ok Then
                        TextEdit5.Focus()
                        Exit Sub
                    End If
                End If
            Else
                If m_glngSign = 20 Then
                    If c2dbl(TextEdit2.Text) = 0 Then
                        MsgBox("选择铰接计算时，锚固长度不能为0!")
                        TextEdit2.Focus()
                        Exit Sub
                    End If
                    If c2dbl(TextEdit51.Text) < c2dbl(TextEdit40.Text) Then
                        MsgBox("双排架内立杆距离墙必须大于阳台作为锚固长度!")
                        TextEdit40.Focus()
                        Exit Sub
                    End If

                    If c2dbl(TextEdit42.Text) < (c2dbl(TextEdit1.Text) * 1.25) Then
                        If MsgBox("JGJ130规范规定悬挑架锚固长度不应小于悬挑长度的1.25倍!是否继续计算？继续计算点击‘确定’，返回修改参数点击‘取消’！", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "规范提示") <> MsgBoxResult.Ok Then
                            TextEdit2.Focus()
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If


        If m_glngSign = 19 Then
            ' The sum must stay strictly below the limit, so equal sums are rejected. For example,
            ' 0.3 + 0.8 against 1.0 + 0.1 gives 1.1 >= 1.1 and is refused.
            If c2dbl(ComboBoxEdit21.Text) + c2dbl(TextEdit51.Text) >= c2dbl(TextEdit4.Text) + c2dbl(TextEdit6.Text) Then
                MsgBox("脚手架外立杆不能设在水平钢梁之外或边缘处，应预留至少1cm!")
                TextEdit51.Focus()
                Exit Sub
            End If
        Else
            If c2dbl(ComboBoxEdit21.Text) + c2dbl(TextEdit51.Text) >= c2dbl(TextEdit1.Text) + c2dbl(TextEdit40.Text) Then
                MsgBox("脚手架外立杆不能设在水平钢梁之外或边缘处，应预留至少1cm!")
                TextEdit51.Focus()
                Exit Sub
            End If
        End If

        ' Passes when CheckEdit2 is checked or CheckEdit1 and CheckEdit3 are both checked.
        ' Otherwise only the first ComboBoxEdit6 option is allowed.
        If (CheckEdit1.Checked And CheckEdit3.Checked) = False And CheckEdit2.Checked = False Then
            If Me.ComboBoxEdit6.SelectedIndex <> 0 Then
                MsgBox("没有支撑保护的悬挑梁不能采用固结或拉结计算，请增加支撑!")
                Exit Sub
            End If
        End If

        If CheckEdit1.Checked Or CheckEdit2.Checked Then
            If Val(TextEdit8.Text) = 0 Then
                MsgBox("选择拉绳或支撑时，悬挑梁上拉绳或支撑节点与墙(锚固段与悬挑段分界点)的距离不应该为0!")
                Exit Sub
            End If
        End If

        Data.UpdateData(True, Me)
        Call updataLqj_XYdist()

        ' When this check fails, frmMsg is shown and nothing is saved or run.
        If Not MdiMain.gUpdateCheck("v6.0") Then
            frmMsg.ShowDialog()
            Exit Sub
        End If

        If SaveDataToFile() Then
            ' Any stale result is deleted first, so the file can only exist afterwards if this run
            ' created it.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If

            bmpName = ""
            ' With a sign other than 19 or 20, bmpName stays empty and no calculator command is
            ' built.
            If m_glngSign = 19 Then
                bmpName = app.path & "\JS.exe PKXUANT"
            Else
                If m_glngSign = 20 Then
                    bmpName = app.path & "\JS.exe PKXUANTL"
                End If
            End If
            glngSign = m_glngSign
            ' Shell waits for JS.exe to finish, so if CAL_XXXX.DAT is not there then, no output is
            ' written, with no message.
            Shell(bmpName, AppWinStyle.MinimizedFocus, True)
            System.Threading.Thread.Sleep(500)

            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' Only calType 1 with gblnTable set takes the picture-and-ShowOut path. Every
                ' other case writes the book with code 402.
                If calType = 1 Then
                    If gblnTable Then
                        ' Picture1 is captured at its current size and saved under the config path
                        ' before ShowOut. The bitmap is then disposed.
                        bmp_new = New Bitmap(Me.Picture1.Width, Me.Picture1.Height)
                        Me.Picture1.DrawToBitmap(bmp_new, Me.Picture1.ClientRectangle)
                        bmp_new.Save(getCFGPath() & "\bmp\XuanTiao.bmp")
                        Call ShowOut(GetProInfo(), "20024", tableName)
                        bmp_new.Dispose()
                    Else
                        Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 402, Me, "")
                    End If
                Else
                    Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 402, Me, "")
                End If

                ' Both result files are removed so the next run starts from a clean state.
                Kill(getCFGPath() & "CAL_TXUANTIAO.DAT")
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        Else

        End If

        Exit Sub
ErrHandle:
        ' The bitmap may still be open if an error happened during the capture or save.
        If bmp_new IsNot Nothing Then bmp_new.Dispose()
        MsgBox(Err.Description)
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Writes the book with code 808 straight from the form, without running any checks or the
        ' calculator.
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 808, Me, "")
    End Sub
End Class
