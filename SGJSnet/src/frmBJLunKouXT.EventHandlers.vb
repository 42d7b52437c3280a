' Event handlers for the form's inputs, most of which end by calling Picture1.Refresh so the
' preview is redrawn from the current field values. The two combo boxes switch a support between
' distance and angle input, swapping the caption and the default value together. Check-box and
' combo handlers call setControl, setControl2 or SetConTrol3 before any repaint, so enabled states
' are settled before drawing. FinishSelDraw and FinishSelJM override base hooks and copy the
' shared gstrReturnVal into the matching popup editor.
Partial Public Class frmBJLunKouXT
    Inherits BaseForm

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmXuanTiaoMap.ShowDialog()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmXuanTiaoMap1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Text and spin edits here only trigger a repaint, so the preview follows each value change
    ''' without storing anything on the form.
    ''' </summary>
    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.SelectedIndexChanged
        ' Index 0 places the upper rope by its distance from the wall support in metres, and any
        ' other index uses its angle to the horizontal steel beam in degrees. The default is reset
        ' at each switch so the field never keeps a number in the other unit, e.g. 5.00 m becomes
        ' 30 degrees.
        If ComboBoxEdit11.SelectedIndex = 0 Then
            Label19.Text = "上部拉绳点与墙支点的距离(m)"
            TextEdit10.Text = "5.00"
        Else
            Label19.Text = "拉绳与水平钢梁的夹角(度)"
            TextEdit10.Text = "30"
        End If
        Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        ' Same switch for the lower brace: index 0 takes its distance from the wall support in
        ' metres, and other indexes take its angle in degrees, defaulting to 5.00 or 30.
        If ComboBoxEdit12.SelectedIndex = 0 Then
            Label20.Text = "下部支点与墙支点的距离(m)"
            TextEdit11.Text = "5.00"
        Else
            Label20.Text = "斜撑与水平钢梁的夹角(度)"
            TextEdit11.Text = "30"
        End If
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit10_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit10.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit11_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit11.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit9_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit9.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        ' setControl2 runs before Refresh so the redraw sees the updated controls.
        setControl2()
        Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        setControl2()
        Picture1.Refresh()
    End Sub

    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowWord("2002")
    End Sub

    Public Overrides Sub FinishSelDraw()
        ' An empty gstrReturnVal counts as no choice, so the text is kept and the popup stays
        ' open.
        If gstrReturnVal <> "" Then
            Me.PopupContainerEdit1.Text = gstrReturnVal
            Me.PopupContainerEdit1.ClosePopup()
        End If
    End Sub

    Public Overrides Sub FinishSelJM()
        If gstrReturnVal <> "" Then
            Me.PopupContainerEdit2.Text = gstrReturnVal
            Me.PopupContainerEdit2.ClosePopup()
        End If
    End Sub

    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        ' setControl runs before the repaint, as with the combo handlers.
        setControl()
        Picture1.Refresh()
    End Sub

    Private Sub CheckEdit2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit2.CheckedChanged
        setControl()
        Picture1.Refresh()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Tells the user that the scaffold code excludes wire ropes and steel tie rods from the
        ' beam calculation, so a rope is set only in special cases.
        MsgBox("根据脚手架规范规定：" & vbCrLf & "钢丝绳和钢拉杆不参与悬挑梁计算。" & vbCrLf & "计算时不需设置钢丝绳；如特殊情况参与计算时选择设置钢丝绳。")
    End Sub

    Private Sub loadpic_Shanghai()
        Dim str1 As String
        str1 = app.path
        ' Adds the bmp folder with a separator that depends on whether the path already ends in a
        ' backslash.
        If Strings.Right(str1, 1) = "\" Then
            str1 = str1 & "bmp\"
        Else
            str1 = str1 & "/" & "bmp/"
        End If
        Me.PictureEdit1.Image = Image.FromFile(str1 & "Z4.0.1.bmp")

    End Sub

    Private Sub SetCombo()
        ' Replaces the list with four work types and selects the first, setting the shared
        ' glngJSJSign to 5 along with it.
        With HeZhai_JSJ1.ComboBoxEdit3.Properties.Items
            .Clear()
            .Add("主体结构作业")
            .Add("砌筑工程作业")
            .Add("装饰装修作业")
            .Add("防护作业")
            HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
            glngJSJSign = 5
        End With
    End Sub

    Private Sub CheckEdit4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit4.CheckedChanged
        SetConTrol3()
    End Sub

    Private Sub SetConTrol3()
        ' TextEdit45 is editable only while CheckEdit4 is checked, and it is called from that
        ' box's handler on each toggle.
        If Me.CheckEdit4.Checked = True Then
            Me.TextEdit45.Enabled = True
        Else
            Me.TextEdit45.Enabled = False
        End If
    End Sub
End Class
