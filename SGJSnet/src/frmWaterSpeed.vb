''' <summary>
''' 管网中水流速度 of frmPoleDicCalcu (ButtonEdit1): the economic flow speeds of temporary water
''' pipes to pick from, or a value typed in. OK puts the speed into the form's box and its stored
''' value "供水管径管网中水流速度".
''' </summary>
Partial Public Class frmWaterSpeed
    ''' <summary>
    ''' Each row pairs a label with its speed in m/s. The list box adds rows in this order, so a
    ''' list index is also the row index read on selection.
    ''' </summary>
    Private Shared ReadOnly mRows()() As String = { _
        New String() {"管径D＜0.1m，正常时间", "2.0"}, _
        New String() {"管径D=0.1～0.3m，正常时间", "1.3"}, _
        New String() {"管径D=0.1～0.3m，消防时间", "3.0"}, _
        New String() {"管径D＞0.3m，正常时间", "1.5"}, _
        New String() {"管径D＞0.3m，消防时间", "2.5"}}

    Private Sub frmWaterSpeed_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ListBox1.Items.Clear()
        For Each r() As String In mRows
            ListBox1.Items.Add(r(0) & "：" & r(1) & "m/s")
        Next
        ' The box is copied in only when frmM's active MDI child is a frmPoleDicCalcu and its
        ' value is numeric.
        Dim frm As frmPoleDicCalcu = TryCast(If(frmM Is Nothing, Nothing, frmM.ActiveMdiChild), frmPoleDicCalcu)
        If frm IsNot Nothing AndAlso IsNumeric(frm.ButtonEdit1.Text) Then TextEdit1.Text = frm.ButtonEdit1.Text
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Picking a row replaces any typed value with that row's speed. For example, index 1 gives
        ' "1.3".
        If ListBox1.SelectedIndex >= 0 Then TextEdit1.Text = mRows(ListBox1.SelectedIndex)(1)
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        ' Text that is not numeric, or is zero or below, keeps the dialog open.
        If Not IsNumeric(TextEdit1.Text) OrElse Val(TextEdit1.Text) <= 0 Then
            MsgBox("管网中水流速度应为大于0的数值!", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If
        gstrReturnVal = Trim(TextEdit1.Text)
        Data.SetValue("供水管径管网中水流速度", gstrReturnVal, "")
        Dim frm As frmPoleDicCalcu = TryCast(If(frmM Is Nothing, Nothing, frmM.ActiveMdiChild), frmPoleDicCalcu)
        If frm IsNot Nothing Then frm.ButtonEdit1.Text = gstrReturnVal
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        ' Cancel leaves gstrReturnVal empty, while OK sets it to the trimmed speed.
        gstrReturnVal = ""
        Me.Dispose()
    End Sub
End Class
