' Event handlers that keep the form's preview picture and parameters in step with user edits. Each
' value change in the listed editors calls DrawWMFPic to redraw. Leaving the step field switches
' the spacing mode in mstrParam back to automatic. Buttons write the output book or open the
' structural safety coefficient form, and the adjustment coefficient is checked on leave.
Imports System.IO
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports Xceed.Words.NET

Partial Public Class frmDbPanKouBeam2021
    Inherits SGJSnet.BaseForm

    Private Sub SpinEdit3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit3.Leave
        ' Compares the typed value with the field that GetSubStr takes from mstrParam for index 2
        ' and separator ",", so only a changed step resets the mode.
        If mdlPublic.GetSubStr(Me.mstrParam, 2, ",") <> SpinEdit3.Text Then '横杆步距
            ' Changing this text also changes ButtonEdit7's value, which raises its
            ' EditValueChanged handler and redraws the picture.
            Me.ButtonEdit7.Text = "软件自动调整"
            ' Replace rewrites every occurrence of the manual-spacing marker in mstrParam, so the
            ' stored mode matches the text shown in ButtonEdit7.
            Me.mstrParam = Replace(Me.mstrParam, "手工设置间距", "软件自动调整") '上盘类型
        End If
    End Sub

    Private Sub TextEdit23_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit23.Leave
    End Sub

    '立杆底部与地面预留空隙
    Private Sub ButtonEdit3_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit3.EditValueChanged
        DrawWMFPic()
    End Sub

    ''' <summary>
    ''' All of these handlers only redraw, so the picture follows each edit as soon as the value
    ''' changes.
    ''' </summary>
    Private Sub TextEdit23_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextEdit23.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit7_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit4_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit5_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit5.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit9_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit9.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit14_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit14.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit15_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit15.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit3_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit3.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit4_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit7_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupContainerEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit5_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupContainerEdit5.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Passes the application's bmp subfolder, the application folder and the current form to
        ' the book writer.
        Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 808, Me, "")
    End Sub

    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub

    Private Sub TextEdit36_Leave(sender As Object, e As EventArgs) Handles TextEdit36.Leave
        With TextEdit36
            ' Val reads only the leading number, so text such as "abc" gives 0 and "0.9" gives
            ' 0.9; both show the message.
            If Val(.Text) < 1 Then
                MsgBox("承载力设计值调整系数，根据脚手架重复使用情况取值，不小于1.0")
                ' Moves focus back to the field so the user can correct the value, but the value
                ' itself is left unchanged.
                .Focus()

            End If
        End With

    End Sub
End Class
