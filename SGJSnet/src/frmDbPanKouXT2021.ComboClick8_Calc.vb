' Fills the steel-section list for the chosen beam type, checks the cantilever-beam inputs, and
' runs an external calculator whose output is turned into a report. Calc runs its checks in order,
' and any failure stops it before data is saved. If all checks pass, it saves the form data,
' deletes any old CAL_XXXX.DAT and runs JS.exe with an argument chosen by m_glngSign. It writes a
' report only if that file exists afterwards. SimpleButton2 writes the workbook directly without
' calculating.
Imports DevExpress.Utils

Partial Public Class frmDbPanKouXT2021
    Inherits SGJSnet.BaseForm

    ''' <summary>
    ''' Index 0 sets the I-beam label and list; every other index sets the channel label, but only
    ''' indices 1 and 2 refill the list, so any other index keeps the old items. Clear runs before
    ''' the Adds so that switching types does not pile up duplicates.
    ''' </summary>
    Private Sub ComboClick8()
        If Me.ComboBoxEdit8.SelectedIndex = 0 Then
            Label10.Text = "工字钢型号"
        Else
            Label10.Text = "槽钢型号"
        End If
        Select Case ComboBoxEdit8.SelectedIndex
            Case 0
                With ComboBoxEdit7.Properties.Items
                    .Clear()
                    .Add("10号工字钢")
                    .Add("12.6号工字钢")
                    .Add("14号工字钢")
                    .Add("16号工字钢")
                    .Add("18号工字钢")
                    .Add("20a号工字钢")
                    .Add("20b号工字钢")
                    .Add("22a号工字钢")
                    .Add("22b号工字钢")
                    .Add("25a号工字钢")
                    .Add("25b号工字钢")
                    .Add("28a号工字钢")
                    .Add("28b号工字钢")
                    .Add("32a号工字钢")
                    .Add("32b号工字钢")
                    .Add("32c号工字钢")
                    .Add("36a号工字钢")
                    .Add("36b号工字钢")
                    .Add("36c号工字钢")
                    .Add("40a号工字钢")
                    .Add("40b号工字钢")
                    .Add("40c号工字钢")
                    .Add("45a号工字钢")
                    .Add("45b号工字钢")
                    .Add("45c号工字钢")
                    .Add("50a号工字钢")
                    .Add("50b号工字钢")
                    .Add("50c号工字钢")
                    .Add("56a号工字钢")
                    .Add("56b号工字钢")
                    .Add("56c号工字钢")
                    .Add("63a号工字钢")
                    .Add("63b号工字钢")
                    .Add("63c号工字钢")
                    ' Index 3 is the fourth item added, "16号工字钢", so this is the default I-beam
                    ' section.
                    Me.ComboBoxEdit7.SelectedIndex = 3
                End With
            Case 1, 2
                With ComboBoxEdit7.Properties.Items
                    .Clear()
                    .Add("[5槽钢")
                    .Add("[6.3槽钢")
                    .Add("[8槽钢")
                    .Add("[10槽钢")
                    .Add("[12.6槽钢")
                    .Add("[14a槽钢")
                    .Add("[14b槽钢")
                    .Add("[16a槽钢")
                    .Add("[16b槽钢")
                    .Add("[18a槽钢")
                    .Add("[18b槽钢")
                    .Add("[20a槽钢")
                    .Add("[20b槽钢")
                    .Add("[22a槽钢")
                    .Add("[22b槽钢")
                    .Add("[25a槽钢")
                    .Add("[25b槽钢")
                    .Add("[25c槽钢")
                    .Add("[28a槽钢")
                    .Add("[28b槽钢")
                    .Add("[28c槽钢")
                    .Add("[32a槽钢")
                    .Add("[32b槽钢")
                    .Add("[32c槽钢")
                    .Add("[36a槽钢")
                    .Add("[36b槽钢")
                    .Add("[36c槽钢")
                    .Add("[40a槽钢")
                    .Add("[40b槽钢")
                    .Add("[40c槽钢")
                    ' Index 7 counts from "[5槽钢" at 0 and lands on "[16a槽钢".
                    Me.ComboBoxEdit7.SelectedIndex = 7

                End With
        End Select
    End Sub

    ''' <summary>
    ''' calType 1 selects the picture-based report when gblnTable is set; any other value writes the
    ''' workbook.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim a As String

        Dim s As String = ""
        Dim sMsg As String = ""

        ' Any runtime error below, including a failed Kill, jumps to errH, which shows
        ' Err.Description and ends Calc.
        On Error GoTo errH

        ' These checks run only when ComboBoxEdit6 is at index 0, which the messages call hinged
        ' calculation.
        If ComboBoxEdit6.SelectedIndex = 0 Then
            If m_glngSign = 19 Then
                If c2dbl(TextEdit5.Text) = 0 Then
                    MsgBox("选择铰接计算时，锚固长度不能为0!", MsgBoxStyle.OkOnly)
                    TextEdit5.Focus()
                    Exit Sub
                ElseIf c2dbl(TextEdit51.Text) < c2dbl(TextEdit6.Text) Then
                    MsgBox("双排架内立杆距离墙必须大于阳台作为锚固长度!", MsgBoxStyle.OkOnly)
                    TextEdit6.Focus()
                    Exit Sub
                ElseIf c2dbl(TextEdit43.Text) < c2dbl(TextEdit4.Text) * 1.25 Then
                    If MsgBox("JGJ130规范规定悬挑架锚固长度不应小于悬挑长度的1.25倍!是否继续计算？继续计算点击‘确定’，返回修改参数点击‘取消’！", MsgBoxStyle.OkCancel, "规范提示") = MsgBoxResult.Ok Then
                    Else
                        TextEdit5.Focus()
                        Exit Sub
                    End If
                End If
            End If
            ' Same checks for m_glngSign 20, using TextEdit2, TextEdit42 and TextEdit1.
            If m_glngSign = 20 Then
                If c2dbl(TextEdit2.Text) = 0 Then
                    MsgBox("选择铰接计算时，锚固长度不能为0!", MsgBoxStyle.OkOnly)
                    TextEdit2.Focus()
                    Exit Sub
                ElseIf c2dbl(TextEdit42.Text) < c2dbl(TextEdit1.Text) * 1.25 Then
                    If MsgBox("JGJ130规范规定悬挑架锚固长度不应小于悬挑长度的1.25倍!是否继续计算？继续计算点击‘确定’，返回修改参数点击‘取消’！", MsgBoxStyle.OkCancel, "规范提示") = MsgBoxResult.Ok Then
                    Else
                        TextEdit2.Focus()
                        Exit Sub
                    End If
                End If
            End If
        End If

        If m_glngSign = 19 Then
            ' The sum must be strictly smaller. Example: 0.8 + 0.3 = 1.1 against 1.0 + 0.1 = 1.1
            ' is rejected because of >=.
            If c2dbl(ComboBoxEdit21.Text) + c2dbl(TextEdit51.Text) >= c2dbl(TextEdit4.Text) + c2dbl(TextEdit6.Text) Then
                MsgBox("脚手架外立杆不能设在水平钢梁之外或边缘处，应预留至少1cm!", MsgBoxStyle.OkOnly)
                TextEdit51.Focus()
                Exit Sub
            End If
        Else
            ' Any m_glngSign other than 19 takes this branch, using TextEdit1 + TextEdit40 as the
            ' beam length.
            If c2dbl(ComboBoxEdit21.Text) + c2dbl(TextEdit51.Text) >= c2dbl(TextEdit1.Text) + c2dbl(TextEdit40.Text) Then
                MsgBox("脚手架外立杆不能设在水平钢梁之外或边缘处，应预留至少1cm!", MsgBoxStyle.OkOnly)
                TextEdit51.Focus()
                Exit Sub
            End If
        End If
        ' And binds tighter than Or, so supported means (CheckEdit1 And CheckEdit3) Or CheckEdit2.
        ' Without support, only index 0 of ComboBoxEdit6 may go on.
        If Not (CheckEdit1.Checked And CheckEdit3.Checked Or CheckEdit2.Checked) Then
            If Not ComboBoxEdit6.SelectedIndex = 0 Then
                MsgBox("没有支撑保护的悬挑梁不能采用固结或拉结计算，请增加支撑!", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        If CheckEdit1.Checked Or CheckEdit2.Checked Then
            ' Val reads the leading number, so "abc" gives 0 and is rejected, and "1.5m" gives 1.5
            ' and passes.
            If Val(TextEdit8.Text) = 0 Then
                MsgBox("选择拉绳或支撑时，悬挑梁上拉绳或支撑节点与墙(锚固段与悬挑段分界点)的距离不应该为0!", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        ' Reached only after every check above has passed.
        UpdateData(True, Me)


        If gUpdateCheck("v6.0") Then

            ' If saving fails, Calc returns with no message.
            If SaveDataToFile() Then
                ' The old result file is deleted first, so its presence after the run can only
                ' come from this run.
                If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
                s = ""
                ' If m_glngSign is neither 19 nor 20, s stays empty.
                If m_glngSign = 19 Then
                    s = app.path() & "\JS.exe PKXUANT"
                ElseIf m_glngSign = 20 Then
                    s = app.path() & "\JS.exe PKXUANTL"
                End If
                glngSign = m_glngSign
                ' Shell waits for JS.exe to exit. After a further 500 ms pause, the report is
                ' written only if CAL_XXXX.DAT exists; otherwise Calc returns with no
                ' message.
                Shell(s, AppWinStyle.MinimizedFocus, True)
                Call Sleep(500)
                If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                    If calType = 1 Then
                        If gblnTable = True Then
                            ' Picture1 is drawn into a bitmap and saved as bmp\XuanTiao.bmp before
                            ' ShowOut runs, and the bitmap is disposed only after ShowOut returns.
                            Dim picDraw As New Bitmap(Picture1.Width, Picture1.Height)
                            Picture1.DrawToBitmap(picDraw, Picture1.ClientRectangle)
                            picDraw.Save(getCFGPath() & "\bmp\XuanTiao.bmp")
                            Call ShowOut(GetProInfo(), "20024", a)
                            picDraw.Dispose()
                        Else
                            gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", gnSheet, Me, "")
                        End If
                    Else
                        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", gnSheet, Me, "")
                    End If
                    ' Both data files are deleted after the report, so a later Calc starts without
                    ' them.
                    Kill(getCFGPath() & "CAL_TXUANTIAO.DAT")
                    Kill(getCFGPath() & "CAL_XXXX.DAT")
                End If
            Else
                Exit Sub
            End If
        Else
            ' Reached when gUpdateCheck fails; no data is saved and nothing is calculated.
            frmMsg.ShowDialog()
        End If

        ' Keeps the normal path from falling into errH.
        Exit Sub

errH:
        MsgBox(Err.Description)
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Writes the workbook with the fixed sheet number 808 instead of gnSheet and does not run
        ' Calc first.
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 808, Me, "")
    End Sub

End Class
