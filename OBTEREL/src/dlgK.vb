' Gets a coefficient from the user and returns it as a string from ShowMe once the modal dialog
' closes. The value is either computed from three numeric fields or taken from the dlgK0 dialog.
' Cancel leaves mK at its previous value, which starts at 0.
Imports System.Windows.Forms
Friend Class dlgK
	Inherits DevExpress.XtraEditors.XtraForm
	Private mK As Double    '载流量调整系数
	
    Public Function ShowMe() As String
        Me.ShowDialog()
        '返回
        Return CStr(mK)
    End Function
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        On Error GoTo L0
        ' For example, fields 90, 30 and 40 give sqrt((90-40)/(90-30)) ≈ 0.913.
        Dim k As Double = Math.Sqrt((CDbl(tText0.Text) - CDbl(tText2.Text)) / (CDbl(tText0.Text) - CDbl(tText1.Text)))
        ' A negative ratio gives NaN, and equal first and second fields give Infinity; both show
        ' the same message as a failed conversion.
        If Double.IsNaN(k) OrElse Double.IsInfinity(k) Then GoTo L0
        mK = k
        Me.Close()
        Exit Sub
L0:
        MsgBox("输入数据不合理，请重新输入!", MsgBoxStyle.OkOnly, gstrCapi)
    End Sub
	
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        gstrReturnVal = ""
        Call dlgK0.ShowDialog()
        ' Empty means dlgK0 set no value, so this dialog stays open and mK is unchanged.
        If gstrReturnVal = "" Then Exit Sub
        mK = CDbl(gstrReturnVal)
        Me.Close()
    End Sub
    Private Sub tText_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tText2.KeyPress, tText1.KeyPress, tText0.KeyPress
        ' Only digits, backspace and a single decimal point are accepted while typing.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = Chr(8) Or e.KeyChar = "." Then
            If e.KeyChar = "." And DirectCast(sender, TextBox).Text.Contains(".") Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

End Class
