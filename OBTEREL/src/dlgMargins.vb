''' <summary>
''' 页面设置：左右页边距(cm)与纸张(iPageType = 纸张序号 + 8)。
''' </summary>
Public Class dlgMargins
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This holds the margin in centimetres as parsed from the box. No range is checked, so 0 or a
    ''' negative value can come back.
    ''' </summary>
    Public sglLeftMargins As Single
    Public sglRightMargins As Single
    ''' <summary>
    ''' This keeps whatever value the caller set unless a paper size is picked. The combo starts
    ''' with no selection.
    ''' </summary>
    Public iPageType As Integer
    Friend txtLeft, txtRight As TextBox
    Friend cmbPageSize As ComboBox
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button

    Public Sub New()
        Controls.Add(New Label With {.Text = "左边距(cm)", .Location = New Point(12, 15), .AutoSize = True})
        txtLeft = New TextBox With {.Location = New Point(110, 12), .Width = 80}
        Controls.Add(New Label With {.Text = "右边距(cm)", .Location = New Point(12, 45), .AutoSize = True})
        txtRight = New TextBox With {.Location = New Point(110, 42), .Width = 80}
        Controls.Add(New Label With {.Text = "纸张", .Location = New Point(12, 75), .AutoSize = True})
        cmbPageSize = New ComboBox With {.Location = New Point(110, 72), .Width = 120, .DropDownStyle = ComboBoxStyle.DropDownList}
        cmbPageSize.Items.AddRange(New Object() {"A3", "A4", "A5"})
        OK_Button = New Button With {.Text = "确定", .Location = New Point(70, 110)}
        Cancel_Button = New Button With {.Text = "取消", .Location = New Point(160, 110), .DialogResult = DialogResult.Cancel}
        Controls.AddRange(New Control() {txtLeft, txtRight, cmbPageSize, OK_Button, Cancel_Button})
        AcceptButton = OK_Button
        CancelButton = Cancel_Button
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(250, 146)
        Text = "页面设置"
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        ' Val reads the leading number and ignores the rest. For example, "2.5cm" gives 2.5, while
        ' "" or "abc" give 0.
        sglLeftMargins = Val(txtLeft.Text)
        sglRightMargins = Val(txtRight.Text)
        ' The list position is offset by 8: A3 gives 8, A4 gives 9 and A5 gives 10. The offset
        ' only holds while the items keep this order.
        If cmbPageSize.SelectedIndex >= 0 Then iPageType = cmbPageSize.SelectedIndex + 8
        ' Empty boxes still return OK, with margins of 0.
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
