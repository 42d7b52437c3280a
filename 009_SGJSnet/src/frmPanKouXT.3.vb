Imports System.Math
Imports System.Data.SqlClient

Imports TX.TXSharedFuncs
Imports TX.TXCommandSets
Imports TX.TXStringBuilder


Imports GarlaVik.PK
Imports LibCommClass.CommClass

Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmPanKouXT
    Inherits BaseForm

    Public WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Public WithEvents ComboBoxEdit15 As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmXuanTiaoMap.ShowDialog()
    End Sub

    '计算简图二
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmXuanTiaoMap1.ShowDialog()
    End Sub

    Private Sub ComboBoxEdit5_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ComboBoxEdit5.ButtonClick
        ' Index 1 is the button that is visible only while the custom-load entry is selected. It
        ' reopens the same dialog that selecting that entry opens.
        If e.Button.Index = 1 Then '查看规范要点
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        ' Button 1 is hidden on every selection change and shown again only for the custom-load
        ' entry, so it is visible only while index 2 is selected.
        CType(ComboBoxEdit5.Properties, RepositoryItemButtonEdit).Buttons(1).Visible = False

        If ComboBoxEdit5.SelectedIndex = 2 Then '自定义单块脚手板上作用的活荷载标准值及脚手板上的荷载组合
            frmHeZaiParam.ShowMe()

            CType(ComboBoxEdit5.Properties, RepositoryItemButtonEdit).Buttons(1).Visible = True
        End If
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.SelectedIndexChanged
        ' Index 0 means the field holds a distance in metres (default 5.00). Any other index means
        ' an angle in degrees (default 30). Switching always overwrites whatever value was typed.
        If ComboBoxEdit11.SelectedIndex = 0 Then
            Label19.Text = "上部拉绳点与墙支点的距离(m)"
            TextEdit10.Text = "5.00"
        Else
            Label19.Text = "拉绳与水平钢梁的夹角(度)"
            TextEdit10.Text = "30"
        End If
        ' Setting the text only raises EditValueChanged if the value changes, so this redraw
        ' covers a switch where the default was already present.
        Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        ' Same rule as the support-cable field: index 0 is a distance in metres, otherwise an
        ' angle in degrees.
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
        ' setControl2 runs before the redraw, so the diagram reflects the control state it sets.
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

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ShowWord("2002")
    End Sub

    Public Overrides Sub FinishSelDraw()
        ' An empty return value leaves the popup open and the text unchanged.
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

    '钢丝绳
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        setControl()
        Picture1.Refresh()

    End Sub
    '钢拉杆
    Private Sub CheckEdit2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        setControl()
        Picture1.Refresh()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("根据扣件脚手架2011新规范6.10条规定：" & Chr(13) + Chr(10) & "钢丝绳和钢拉杆不参与悬挑梁计算。" & Chr(13) + Chr(10) & "计算时不需设置钢丝绳；如特殊情况参与计算时选择设置钢丝绳。")
    End Sub

    Private Sub loadpic_Shanghai()
        Dim strPath As String
        strPath = app.path
        ' The path may or may not end in a separator, so appending is done either way without
        ' doubling it. For example, "C:\app" becomes "C:\app\bmp\".
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "\bmp\"
        End If


        ' Image.FromFile throws if the bitmap is absent.
        PictureEdit1.Image = System.Drawing.Image.FromFile(strPath & "Z4.0.1.bmp")


    End Sub


    Private Sub ComboBoxEdit15_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim items As ComboBoxItemCollection = HeZhai_JSJ1.ComboBoxEdit3.Properties.Items
        items.Clear()

        ' Indices 0 and 2 share the first scaffold-use list; every other index gets the second
        ' list.
        If Me.ComboBoxEdit15.SelectedIndex = 0 Or Me.ComboBoxEdit15.SelectedIndex = 2 Then
            items.Add("砌筑工程作业脚手架")
            items.Add("其他主体结构工程作业脚手架")
            items.Add("装饰装修作业脚手架")
            items.Add("防护作业脚手架")
            items.Add("其他作业脚手架")

            ' Clear leaves no selection, so the first item is selected after refilling and
            ' glngJSJSign is reset to match.
            HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
            glngJSJSign = 0

        Else
            items.Add("装修脚手架")
            items.Add("混凝土、砌筑结构脚手架")
            items.Add("轻型钢结构及空间网格结构脚手架")
            items.Add("普通钢结构脚手架")
            items.Add("其他用途脚手架")

            HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
            glngJSJSign = 0

        End If

        ' This drops only the local reference; the refilled items stay in the combo box.
        items = Nothing

    End Sub

    '选择规范时调用此函数,重置荷载计算下拉列表框
    Private Sub SetCombo()
        ' This always loads the same list that ComboBoxEdit15 indices 0 and 2 load.
        Dim items As ComboBoxItemCollection = HeZhai_JSJ1.ComboBoxEdit3.Properties.Items
        items.Clear()

        items.Add("砌筑工程作业脚手架")
        items.Add("其他主体结构工程作业脚手架")
        items.Add("装饰装修作业脚手架")
        items.Add("防护作业脚手架")
        items.Add("其他作业脚手架")

        HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
        glngJSJSign = 0

        items = Nothing
    End Sub

    Private Sub BtnStructCoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        frmStructSafeCoff.ShowMe(0)

    End Sub

End Class
