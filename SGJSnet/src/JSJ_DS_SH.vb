' Form for a scaffold calculation that keeps its input controls consistent with two layout choices
' and publishes the key inputs to a shared string. Changing either ComboBoxEdit2 or ComboBoxEdit5
' runs SetContorl, which resets ComboBoxEdit4, enables or disables the TextEdit5 input, and
' relabels the spacing and bar-count fields. Editing TextEdit4, TextEdit1 or TextEdit3, or
' changing ComboBoxEdit1, rebuilds gstrJSJdata in full, so that string tracks the latest value of
' all four.
Partial Public Class JSJ_DS_SH

    Private Sub JSJ_DS_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlAdded

    End Sub

    Private Sub JSJ_DS_CursorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.CursorChanged

    End Sub

    Private Sub JSJ_DS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ComboBoxEdit5_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ComboBoxEdit5.ButtonClick
        ' ButtonClick fires for every button on the editor, so the dropdown arrow (Kind "Combo")
        ' is excluded and only the extra button shows the note on how bar-laying order differs
        ' between southern and northern regions.
        If e.Button.Kind.ToString() <> "Combo" Then
            MsgBox("南方地区通常采用小横杆上铺设大横杆的方式；北方相反，" & vbCrLf & "传力方式各不同，具体根据当地情况选择进行计算。", , "提示")
        End If
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        SetContorl()
    End Sub

    ''' <summary>
    ''' Reads both combos on each call, so it gives the same layout whichever of the two changed; it
    ''' also overwrites any ComboBoxEdit4 choice the user made earlier.
    ''' </summary>
    Private Sub SetContorl()
        If ComboBoxEdit2.SelectedIndex = 0 Then '单排
            ComboBoxEdit4.SelectedIndex = 4
            Me.Label11.Enabled = False
            Me.TextEdit5.Enabled = False
            Me.Label3.Text = "立杆到墙的距离(m)"
        Else
            ComboBoxEdit4.SelectedIndex = 0
            Me.Label11.Enabled = True
            Me.TextEdit5.Enabled = True
            Me.Label3.Text = "立杆横距或排距(m)"
        End If
        If ComboBoxEdit5.SelectedIndex = 0 Then
            Me.Label10.Text = "大横杆上主节点间小横杆根数"
        Else
            Me.Label10.Text = "小横杆上主节点间大横杆根数"
        End If

    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        SetContorl()
    End Sub

    Private Sub TextEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.EditValueChanged
        ' Fields keep their order and the combo adds its index, so texts "1.5", "1.8", "0.9" with
        ' index 2 give "1.5,1.8,0.9,2".
        gstrJSJdata = Me.TextEdit4.Text & "," & Me.TextEdit1.Text & "," & Me.TextEdit3.Text & "," & Me.ComboBoxEdit1.SelectedIndex
    End Sub

    Private Sub TextEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit5.EditValueChanged

    End Sub
    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
        gstrJSJdata = Me.TextEdit4.Text & "," & Me.TextEdit1.Text & "," & Me.TextEdit3.Text & "," & Me.ComboBoxEdit1.SelectedIndex
    End Sub

    Private Sub TextEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.EditValueChanged
        gstrJSJdata = Me.TextEdit4.Text & "," & Me.TextEdit1.Text & "," & Me.TextEdit3.Text & "," & Me.ComboBoxEdit1.SelectedIndex
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        gstrJSJdata = Me.TextEdit4.Text & "," & Me.TextEdit1.Text & "," & Me.TextEdit3.Text & "," & Me.ComboBoxEdit1.SelectedIndex
    End Sub
    ''' <summary>
    ''' Hands the tip text unchanged to the shared mdlPublic.WriteTip.
    ''' </summary>
    Private Sub SetTips(ByVal strT As String)
        mdlPublic.WriteTip(strT)
    End Sub
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus

    End Sub
    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged

    End Sub
End Class
