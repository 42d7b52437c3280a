' Shows a modal dialog owned by frmM, preselects the combo box from a stored value and returns the
' choice through globals. Confirming sets gstrReturnVal to the selected index and gstrReturnVal1
' to "1", while cancelling sets gstrReturnVal1 to "".
Partial Public Class frmParamTip
    Public Sub ShowMe()
        Me.ShowDialog(frmM)
    End Sub
  
    Private Sub frmParamTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lngRow As Long
        lngRow = FindValue("脚手架高度绘制方式", "")
        ''读取记录并加载
        If lngRow <> -1 Then
            ' Applied only when FindValue returns a row other than -1; the stored text is
            ' converted with CInt and used directly as the item index.
            ComboBoxEdit1.SelectedIndex = CInt(getdata(lngRow))
        End If
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ''没有实际作用，但要赋值
        gstrReturnVal = CStr(ComboBoxEdit1.SelectedIndex)
        ' "1" marks a confirmed choice, so callers can tell it apart from the cancel path, which
        ' leaves this empty.
        gstrReturnVal1 = "1"
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        gstrReturnVal1 = ""
        Me.Dispose()
    End Sub
End Class
