''' <summary>
''' MdiMain.yMsgBoxYesNo's message box. With nType 1 it asks whether to open the licence
''' settings tool; bln tells the caller which button was pressed. With nType 0 the caller hides
''' SimpleButton0 and names SimpleButton1 "退出".
''' </summary>
Partial Public Class frmMsgBox
    ''' <summary>True when "是" (SimpleButton0) closed the box.</summary>
    Public bln As Boolean

    Private Sub SimpleButton0_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton0.Click
        bln = True
        Me.Close()
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        bln = False
        Me.Close()
    End Sub
End Class
