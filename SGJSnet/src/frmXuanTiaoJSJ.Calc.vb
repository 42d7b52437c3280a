' Validates the cantilever scaffold inputs, saves them, runs the external JS.exe engine and turns
' its result into output. Calc calls CheckData first, then Data.UpdateData, updataLqj_XYdist and
' SaveDataToFile, so rejected input never reaches the data object or the files. It deletes any old
' CAL_XXXX.DAT before launching the engine, so finding that file afterwards means this run
' produced it. Output comes from ShowOut with a snapshot of Picture1 or from gclsOutPut.WriteBook,
' and then both intermediate DAT files are deleted. SimpleButton2 calls WriteBook directly, with
' no validation or engine run.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraEditors
Imports System.Threading
Imports VDxlsLib
Imports System.Drawing.Imaging

Partial Public Class frmXuanTiaoJSJ
    Inherits BaseForm

    ''' <summary>
    ''' Only calType 1 checks gblnTable and can take the picture path; any other value goes straight
    ''' to WriteBook without rptName.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)

        Dim endFileName As String

        Dim mMsg As String = ""
        Dim rptName As String = ""
        Dim bmp As Bitmap = Nothing

        ' Any runtime error below jumps to err_py, so a failed Shell, Save or Kill ends the run
        ' with a message box instead of an exception.
        On Error GoTo err_py

        ' Test2023 always returns True and its result is ignored, so this call does not change the
        ' flow.
        Call Test2023()

        If Not CheckData() Then
            Exit Sub
        End If
        Data.UpdateData(True, Me)

        Call updataLqj_XYdist()

        If SaveDataToFile() Then

            Call deletefile()

            ' Clearing a leftover result file here is what makes the existence check after Shell
            ' meaningful.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If

            endFileName = "" '返回的主要计算书文件名称

            mMsg = ""

            ' If m_glngSign is neither 19 nor 20, mMsg stays empty when it reaches Shell.
            If m_glngSign = 19 Then   '悬挑梁 
                mMsg = app.path & "\JS.exe 13"
            ElseIf m_glngSign = 20 Then '单杆悬挑
                mMsg = app.path & "\JS.exe 15"
            End If

            ' The global is set from this form's m_glngSign before the engine and the output steps
            ' run.
            glngSign = m_glngSign
            ' Shell waits for the engine to finish, and if CAL_XXXX.DAT is not there by then, no
            ' output is written.
            Shell(mMsg, AppWinStyle.MinimizedFocus, True)
            System.Threading.Thread.Sleep(500) '休眠0.5秒 释放资源

            ' If the engine left no CAL_XXXX.DAT, Calc ends with no message and no output.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then

                If calType = 1 Then
                    If gblnTable Then
                        '添加pic
                        bmp = New Bitmap(Picture1.Width, Picture1.Height)
                        Picture1.DrawToBitmap(bmp, Picture1.ClientRectangle)
                        bmp.Save(getCFGPath() & "\bmp\XuanTiao.bmp")

                        Call ShowOut(GetProInfo, "20024", endFileName)

                        ' On the normal path the bitmap is released here; if an error occurs
                        ' first, err_py disposes it instead.
                        bmp.Dispose()
                    Else
                        With gclsOutPut
                            Call .WriteBook(app.path & "\bmp\", app.path & "\", 19, Me, rptName)
                        End With
                    End If
                Else
                    With gclsOutPut
                        Call .WriteBook(app.path & "\bmp\", app.path & "\", 19, Me)
                    End With
                End If

                ' Kill raises an error if CAL_TXUANTIAO.DAT is absent, which sends control to
                ' err_py before CAL_XXXX.DAT is removed.
                Kill(getCFGPath() & "CAL_TXUANTIAO.DAT")
                Kill(getCFGPath() & "CAL_XXXX.DAT")

            End If
        Else

        End If

        Exit Sub
err_py:
        If bmp IsNot Nothing Then bmp.Dispose()
        MsgBox(Err.Description)
    End Sub

    Private Function Test2023() As Boolean
        Return True
    End Function


    ''' <summary>
    ''' Each failed check shows a message, usually focuses the offending field and leaves the result
    ''' False; only reaching the last assignment returns True.
    ''' </summary>
    Private Function CheckData() As Boolean
        CheckData = False

        Dim blocation_yt As Boolean = True

        If ComboBoxEdit6.SelectedIndex = 0 Then '铰接计算

            If m_glngSign = 19 Then  '悬挑梁
                If c2dbl(TextEdit5.Text) = 0 Then
                    MsgBox("选择铰接计算时，锚固长度不能为0!")
                    TextEdit5.Focus()
                    Exit Function
                End If

                If Combo_JSJ.SelectedIndex = 0 Then '立杆
                    ' The test is strict, so equal values pass.
                    If c2dbl(Txt_Lb.Text) < c2dbl(TextEdit6.Text) Then
                        MsgBox("立杆到墙的距离必须大于阳台作为锚固长度!")
                        TextEdit6.Focus()
                        Exit Function
                    End If
                Else
                    If c2dbl(Txt_WallDist.Text) < c2dbl(TextEdit6.Text) Then
                        MsgBox("双排架内立杆距离墙必须大于阳台作为锚固长度!")
                        TextEdit6.Focus()
                        Exit Function
                    End If
                End If

                ' Example: TextEdit4 = 1.2 gives a threshold of 1.5. TextEdit43 = 1.4 triggers the
                ' prompt; OK continues and Cancel returns False.
                If c2dbl(TextEdit43.Text) < c2dbl(TextEdit4.Text) * 1.25 Then
                    If MsgBox("JGJ130规范规定悬挑架锚固长度不应小于悬挑长度的1.25倍!是否继续计算？继续计算点击‘确定’，返回修改参数点击‘取消’！", MsgBoxStyle.OkCancel, "规范提示") = MsgBoxResult.Ok Then
                    Else
                        TextEdit5.Focus()
                        Exit Function
                    End If
                End If
            ElseIf m_glngSign = 20 Then '单杆
                If c2dbl(TextEdit2.Text) = 0 Then
                    MsgBox("选择铰接计算时，锚固长度不能为0!")
                    TextEdit2.Focus()
                    Exit Function
                End If

                If c2dbl(Txt_WallDist.Text) < c2dbl(TextEdit40.Text) Then
                    MsgBox("双排架内立杆距离墙必须大于阳台作为锚固长度!")
                    TextEdit40.Focus()
                    Exit Function
                End If

                If c2dbl(TextEdit42.Text) < c2dbl(TextEdit1.Text) * 1.25 Then
                    If MsgBox("JGJ130规范规定悬挑架锚固长度不应小于悬挑长度的1.25倍!是否继续计算？继续计算点击‘确定’，返回修改参数点击‘取消’！", MsgBoxStyle.OkCancel, "规范提示") = MsgBoxResult.Ok Then
                    Else
                        TextEdit2.Focus()
                        Exit Function
                    End If
                End If
            End If
        End If

        ' Example: TextEdit4 = 1.2 and TextEdit6 = 0.2 give 1.4. Txt_Lb = 1.4 is rejected and 1.39
        ' passes; with Combo_JSJ index 1, Txt_WallDist is added to Txt_Lb first.
        If m_glngSign = 19 Then  '悬挑梁
            If Combo_JSJ.SelectedIndex = 1 Then '双排架内立杆距离墙
                blocation_yt = (c2dbl(Txt_Lb.Text) + c2dbl(Txt_WallDist.Text) >= c2dbl(TextEdit4.Text) + c2dbl(TextEdit6.Text))
                If blocation_yt Then
                    MsgBox("脚手架外立杆不能设在水平钢梁之外或边缘处，应预留至少1cm!")
                    Txt_Lb.Focus()
                    Exit Function
                End If
            Else
                If c2dbl(Txt_Lb.Text) >= c2dbl(TextEdit4.Text) + c2dbl(TextEdit6.Text) Then
                    MsgBox("脚手架外立杆不能设在水平钢梁之外或边缘处，应预留至少1cm!")
                    Txt_Lb.Focus()
                    Exit Function
                End If
            End If
        Else  '单杆悬挑
            If Combo_JSJ.SelectedIndex = 1 Then '双排架内立杆距离墙
                blocation_yt = (c2dbl(Txt_Lb.Text) + c2dbl(Txt_WallDist.Text) >= c2dbl(TextEdit1.Text) + (c2dbl(TextEdit40.Text)))
                If blocation_yt Then
                    MsgBox("脚手架外立杆不能设在水平钢梁之外或边缘处，应预留至少1cm!")
                    Txt_Lb.Focus()
                    Exit Function
                End If
            Else
                If c2dbl(Txt_Lb.Text) >= c2dbl(TextEdit1.Text) + (c2dbl(TextEdit40.Text)) Then
                    MsgBox("脚手架外立杆不能设在水平钢梁之外或边缘处，应预留至少1cm!")
                    Txt_Lb.Focus()
                    Exit Function
                End If
            End If
        End If

        ' This failure has no Exit, but skipping the Else still leaves the result False.
        If c2dbl(TextEdit13.Text) >= c2dbl(TextEdit12.Text) Then
            MsgBox("保护层厚度应小于楼板厚度!")
            TextEdit13.Focus()
        Else
            ' And binds tighter than Or, so this reads (CheckEdit1 And CheckEdit3) Or CheckEdit2.
            ' Without that, only ComboBoxEdit6 index 0 is accepted.
            If Not (CheckEdit1.Checked And CheckEdit3.Checked Or CheckEdit2.Checked) Then
                If ComboBoxEdit6.SelectedIndex <> 0 Then
                    MsgBox("没有支撑保护的悬挑梁不能采用固结或拉结计算，请增加支撑!")
                    Exit Function
                End If
            End If

            If CheckEdit1.Checked Or CheckEdit2.Checked Then
                ' Val returns 0 for text that does not start with a number, so such input is
                ' rejected here too.
                If Val(TextEdit8.Text) = 0 Then
                    MsgBox("选择拉绳或支撑时，悬挑梁上拉绳或支撑节点与墙(锚固段与悬挑段分界点)的距离不应该为0!")
                    Exit Function
                End If
            End If
            CheckData = True
        End If

    End Function

    ''' <summary>
    ''' The code 808 is passed to WriteBook without running CheckData or the engine.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click

        With gclsOutPut
            Call .WriteBook(app.path & "\bmp\", app.path & "\", 808, Me)
        End With

    End Sub
End Class
