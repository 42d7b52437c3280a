' Form event logic for a cantilevered steel-beam input form, where most input edits and option
' changes end by calling Picture1.Refresh() so the drawing repaints from the current values.
' ComboBoxEdit11 and ComboBoxEdit12 each switch their value field between a distance in metres and
' an angle in degrees, and load a default for the chosen mode. The check boxes and ComboBoxEdit6/9
' call setControl or setControl2 before the repaint, so control states are updated before
' redrawing. ComboBoxEdit15 and SetCombo rebuild the item list of HeZhai_JSJ1.ComboBoxEdit3 and
' set the shared glngJSJSign to match. FinishSelDraw and FinishSelJM receive a picked value
' through gstrReturnVal.
Partial Public Class frmDbPanKouXT2021
    Inherits BaseForm

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs)
        frmXuanTiaoMap.ShowDialog()
    End Sub

    Private Sub SimpleButton3_Click(sender As System.Object, e As System.EventArgs)
        frmXuanTiaoMap1.ShowDialog()
    End Sub

    Private Sub TextEdit1_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit1.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit2_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit2.EditValueChanged
        Picture1.Refresh()
    End Sub

    ''' <summary>
    ''' Index 0 makes TextEdit10 the distance from the upper rope point to the wall support, with a
    ''' default of 5.00 m. Any other index makes it the rope-to-beam angle, with a default of 30
    ''' degrees. The value is replaced so a metre figure is never read as an angle. Setting the text
    ''' fires TextEdit10's own repaint, and this handler repaints once more.
    ''' </summary>
    Private Sub ComboBoxEdit11_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit11.SelectedIndexChanged
        If ComboBoxEdit11.SelectedIndex = 0 Then
            Label19.Text = "上部拉绳点与墙支点的距离(m)"
            TextEdit10.Text = "5.00"
        Else
            Label19.Text = "拉绳与水平钢梁的夹角(度)"
            TextEdit10.Text = "30"
        End If
        Picture1.Refresh()
    End Sub

    ''' <summary>
    ''' This mirrors ComboBoxEdit11 for the lower brace. TextEdit11 holds either the distance from
    ''' the lower support to the wall support (default 5.00 m) or the brace-to-beam angle (default
    ''' 30 degrees).
    ''' </summary>
    Private Sub ComboBoxEdit12_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        If ComboBoxEdit12.SelectedIndex = 0 Then
            Label20.Text = "下部支点与墙支点的距离(m)"
            TextEdit11.Text = "5.00"
        Else
            Label20.Text = "斜撑与水平钢梁的夹角(度)"
            TextEdit11.Text = "30"
        End If
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit10_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit10.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit11_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit11.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit9_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit9.EditValueChanged
        Picture1.Refresh()
    End Sub

    ''' <summary>
    ''' setControl2 runs before Refresh so the drawing reflects the updated control state.
    ''' </summary>
    Private Sub ComboBoxEdit6_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        setControl2()
        Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit9_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        setControl2()
        Picture1.Refresh()
    End Sub

    Private Sub SpinEdit1_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        ShowWord("2002")
    End Sub

    ''' <summary>
    ''' An empty gstrReturnVal means nothing was chosen, so the popup stays open and the text is
    ''' kept.
    ''' </summary>
    Public Overrides Sub FinishSelDraw()
        If gstrReturnVal <> "" Then
            PopupContainerEdit1.Text = gstrReturnVal
            PopupContainerEdit1.ClosePopup()
        End If
    End Sub

    Public Overrides Sub FinishSelJM()
        If gstrReturnVal <> "" Then
            PopupContainerEdit2.Text = gstrReturnVal
            PopupContainerEdit2.ClosePopup()
        End If
    End Sub

    ''' <summary>
    ''' Both check boxes share setControl, so their effects on other controls are recomputed
    ''' together.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        setControl()
        Picture1.Refresh()
    End Sub

    Private Sub CheckEdit2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit2.CheckedChanged
        setControl()
        Picture1.Refresh()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        MsgBox("根据脚手架规范规定：" & vbCrLf & "钢丝绳和钢拉杆不参与悬挑梁计算。" & vbCrLf & "计算时不需设置钢丝绳；如特殊情况参与计算时选择设置钢丝绳。")
    End Sub

    ''' <summary>
    ''' This builds the bmp subfolder path under the application folder and loads Z4.0.1.bmp into
    ''' PictureEdit1. Image.FromFile throws if the file is missing.
    ''' </summary>
    Private Sub loadpic_Shanghai()
        Dim sPath As String
        sPath = app.path
        ' This avoids a doubled separator. For example, "C:\app" and "C:\app\" both become
        ' "C:\app\bmp\".
        If Strings.Right(sPath, 1) = "\" Then
            sPath = sPath + "bmp\"
        Else
            sPath = sPath + "\bmp\"
        End If
        PictureEdit1.Image = Image.FromFile(sPath + "Z4.0.1.bmp")
    End Sub
    ''' <summary>
    ''' Each index of ComboBoxEdit15 gives its own list, a default selection and a glngJSJSign
    ''' value. Indexes 0 and 3+ get five items, select item 0 and set glngJSJSign to 0. Indexes 1
    ''' and 2 select item 2 and set it to 4.
    ''' </summary>
    Private Sub ComboBoxEdit15_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit15.SelectedIndexChanged
        With HeZhai_JSJ1.ComboBoxEdit3.Properties.Items
            ' The list is cleared first so lists from earlier selections do not pile up. Each
            ' SelectedIndex below must stay within the number of items just added.
            .Clear()
            If ComboBoxEdit15.SelectedIndex = 0 Then
                .Add("砌筑工程作业脚手架")
                .Add("其他主体结构工程作业脚手架")
                .Add("装饰装修作业脚手架")
                .Add("防护作业脚手架")
                .Add("其他作业脚手架")
                HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
                glngJSJSign = 0
            ElseIf ComboBoxEdit15.SelectedIndex = 1 Then
                .Add("防护脚手架")
                .Add("装修脚手架")
                .Add("结构脚手架")
                ' With index 1 there are three items, so index 2 is the last one, 结构脚手架.
                HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 2
                glngJSJSign = 4
            ElseIf ComboBoxEdit15.SelectedIndex = 2 Then
                .Add("防护脚手架")
                .Add("装修脚手架")
                .Add("砌筑作业脚手架")
                .Add("结构脚手架")
                HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 2
                glngJSJSign = 4
            Else
                .Add("装修脚手架")
                .Add("混凝土、砌筑结构脚手架")
                .Add("轻型钢结构及空间网格结构脚手架")
                .Add("普通钢结构脚手架")
                .Add("其他用途脚手架")
                HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
                glngJSJSign = 0
            End If
        End With

    End Sub
    ''' <summary>
    ''' This fills the same four items as ComboBoxEdit15 index 2 and also sets glngJSJSign to 4.
    ''' Unlike that branch, it selects item 0.
    ''' </summary>
    Private Sub SetCombo()
        With HeZhai_JSJ1.ComboBoxEdit3.Properties.Items

            .Clear()


            .Add("防护脚手架")
            .Add("装修脚手架")
            .Add("砌筑作业脚手架")
            .Add("结构脚手架")
            HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
            glngJSJSign = 4

        End With
    End Sub

    Private Sub BtnStructCoff_Click(sender As System.Object, e As System.EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub

    Private Sub CheckEdit4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit4.CheckedChanged
        SetConTrol3()
    End Sub

    ''' <summary>
    ''' TextEdit45 can be edited only while CheckEdit4 is checked.
    ''' </summary>
    Private Sub SetConTrol3()
        If CheckEdit4.Checked = True Then
            TextEdit45.Enabled = True
        Else
            TextEdit45.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The factor must be at least 1.0. When it is lower, focus is sent back, and the user keeps
    ''' being returned to the field until the value passes.
    ''' </summary>
    Private Sub TextEdit44_Leave(sender As Object, e As EventArgs) Handles TextEdit44.Leave
        ' Val reads only a leading number, so empty or non-numeric text gives 0 and triggers the
        ' message.
        If Val(TextEdit44.Text) < 1 Then
            MsgBox("承载力设计值调整系数，根据脚手架重复使用情况取值，不小于1.0")
            TextEdit44.Focus()
        End If
    End Sub
End Class
