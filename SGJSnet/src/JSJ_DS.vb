' The form keeps its input controls in step with two selection lists, and rebuilds the shared
' string gstrJSJdata from three text fields and one list index whenever any of those four changes.
' A change to either ComboBoxEdit2 or ComboBoxEdit5 runs SetContorl, which reads both lists, so
' the lists can be changed in any order. The help button on ComboBoxEdit5 shows a note on regional
' bar layout.
Imports DevExpress.Utils
Partial Public Class JSJ_DS

    Private Sub JSJ_DS_ControlAdded(sender As Object, e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlAdded

    End Sub

    Private Sub JSJ_DS_CursorChanged(sender As Object, e As System.EventArgs) Handles Me.CursorChanged

    End Sub

    Private Sub JSJ_DS_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
    End Sub


    Private Sub ComboBoxEdit5_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ComboBoxEdit5.ButtonClick
        ' Only buttons other than the dropdown arrow (Kind "Combo") show the note, so opening the
        ' list is unaffected.
        If e.Button.Kind.ToString <> "Combo" Then
            MsgBox("南方地区通常采用小横杆上铺设大横杆的方式(脚手板垂直于墙面铺设)；" & Chr(13) & Chr(10) & "北方相反，传力方式各不同，具体根据当地情况选择进行计算。", MsgBoxStyle.OkOnly, "提示")
        End If
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        SetContorl()
    End Sub

    ''' <summary>
    ''' Reads both lists on every call, so the result depends only on their current state, not on
    ''' which one changed. Index 0 on ComboBoxEdit2 also sets ComboBoxEdit4 to index 5, which may
    ''' raise that control's own change events.
    ''' </summary>
    Private Sub SetContorl()
        If ComboBoxEdit2.SelectedIndex = 0 Then  '单排
            '连接方式默认单排脚手架连墙件
            ComboBoxEdit4.SelectedIndex = 5
            '内排架距离墙体长度
            Label11.Enabled = False
            ' The field is disabled but its value is not cleared.
            TextEdit5.Enabled = False
            Label3.Text = "立杆到墙的距离(m)"
        Else
            '内排架距离墙体长度
            Label11.Enabled = True
            TextEdit5.Enabled = True
            Label3.Text = "立杆横距或排距(m)"
        End If
        If ComboBoxEdit5.SelectedIndex = 0 Then '小横杆在上
            '大横杆上主节点间小横杆根数
            Label10.Text = "大横杆上主节点间小横杆根数"
        Else
            '大横杆在上
            '小横杆上主节点间大横杆根数
            Label10.Text = "小横杆上主节点间大横杆根数"
        End If
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        SetContorl()
    End Sub

    Private Sub TextEdit4_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit4.EditValueChanged
        ' Builds fields in the order TextEdit4, TextEdit1, TextEdit3, list index. For example,
        ' "1.8", "1.5", "0.3" and index 2 give "1.8,1.5,0.3,2", and an unselected list gives -1.
        ' The same expression appears in four handlers, so a format change must be made in all of
        ' them.
        gstrJSJdata = TextEdit4.Text & "," & TextEdit1.Text & "," & TextEdit3.Text & "," & Me.ComboBoxEdit1.SelectedIndex
    End Sub

    Private Sub TextEdit5_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit5.EditValueChanged

    End Sub

    Private Sub TextEdit1_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit1.EditValueChanged
        gstrJSJdata = TextEdit4.Text & "," & TextEdit1.Text & "," & TextEdit3.Text & "," & Me.ComboBoxEdit1.SelectedIndex
    End Sub

    Private Sub TextEdit3_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit3.EditValueChanged
        gstrJSJdata = TextEdit4.Text & "," & TextEdit1.Text & "," & TextEdit3.Text & "," & Me.ComboBoxEdit1.SelectedIndex
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        gstrJSJdata = TextEdit4.Text & "," & TextEdit1.Text & "," & TextEdit3.Text & "," & Me.ComboBoxEdit1.SelectedIndex
    End Sub
    Private Sub SetTips(ByVal strT As String)
        ' Passes the text unchanged to WriteTip.
        WriteTip(strT)
    End Sub

    Private Sub TextEdit1_GotFocus(sender As System.Object, e As System.EventArgs) Handles TextEdit1.GotFocus
    End Sub

    Private Sub TextEdit2_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit2.EditValueChanged

    End Sub

End Class
