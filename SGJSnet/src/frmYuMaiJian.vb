''' <summary>
''' 附着预埋件参数 of frmShiClingCalcu (CheckEdit3 / SimpleButton7): the embedded plate of the
''' attachment, as the book's embedded plate check (clsTowerOutPut.WriteYuMaiJian) reads it:
''' outermost anchor bar spacing, bar diameter, plate thickness (mm), layers (0 two, 1 three,
''' 2 four), bar grade (0 fy=210, 1 fy=300) and whether the plate is kept from bending (0 no, 1 yes).
''' </summary>
Partial Public Class frmYuMaiJian
    Private Shared ReadOnly mKeys() As String = {"预埋件最外层锚筋间距", "预埋件锚筋直径", "预埋件锚板厚度", _
        "预埋件锚筋层数", "预埋件锚筋级别", "预埋件采用防止锚板弯曲变形的措施"}

    Private Sub frmYuMaiJian_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim lngRow As Long
        Dim ed() As DevExpress.XtraEditors.TextEdit = {TextEdit1, TextEdit2, TextEdit3}
        Dim cb() As DevExpress.XtraEditors.ComboBoxEdit = {ComboBoxEdit4, ComboBoxEdit5, ComboBoxEdit6}
        For i As Integer = 0 To 2
            lngRow = Data.FindValue(mKeys(i), "")
            If lngRow <> -1 AndAlso Data.getdata(lngRow) <> "" Then ed(i).Text = Data.getdata(lngRow)
        Next
        For i As Integer = 0 To 2
            lngRow = Data.FindValue(mKeys(i + 3), "")
            Dim n As Integer = 0
            If lngRow <> -1 Then n = CInt(Val(Data.getdata(lngRow)))
            cb(i).SelectedIndex = Math.Max(0, Math.Min(cb(i).Properties.Items.Count - 1, n))
        Next
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Dim ed() As DevExpress.XtraEditors.TextEdit = {TextEdit1, TextEdit2, TextEdit3}
        For i As Integer = 0 To 2
            If Not IsNumeric(ed(i).Text) OrElse Val(ed(i).Text) <= 0 Then
                MsgBox("请输入大于0的数值!", MsgBoxStyle.Exclamation, "错误")
                ed(i).Focus()
                Exit Sub
            End If
        Next
        For i As Integer = 0 To 2
            Data.SetValue(mKeys(i), Trim(ed(i).Text), "")
        Next
        Data.SetValue(mKeys(3), ComboBoxEdit4.SelectedIndex, "")
        Data.SetValue(mKeys(4), ComboBoxEdit5.SelectedIndex, "")
        Data.SetValue(mKeys(5), ComboBoxEdit6.SelectedIndex, "")
        gstrReturnVal1 = "1"
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        gstrReturnVal1 = ""
        Me.Dispose()
    End Sub
End Class
