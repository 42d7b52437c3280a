''' <summary>
''' 面板和木方承载力参数 (button SimpleButton4 of the formwork forms). The seven values are stored
''' under the key family that the calling form writes to JS.exe, in this order: panel thickness,
''' panel shear, panel bending, panel modulus, batten shear, batten bending, batten modulus.
''' </summary>
Partial Public Class frmMatterSelect
    ' Written by the formwork forms when nothing has been chosen yet.
    Private Shared ReadOnly mDefault() As String = {"15", "1.4", "17", "9000", "1.7", "17", "9000"}
    Private mKeys() As String

    Public Sub ShowMe()
        mKeys = GetKeys(If(frmM Is Nothing, Nothing, frmM.ActiveMdiChild))
        Call LoadParam()
        ShowDialog(frmM)
    End Sub

    ''' <summary>
    ''' Key names by form: bowl-buckle (WanKou), disc-lock (PanKou, DbPanKou and the unloading
    ''' platform on disc-lock supports), the fastener supports frmSuportTemplate/frmSupportBan and
    ''' frmAlumWall ("扣式"), and the "材料选择" keys for every other form.
    ''' </summary>
    Public Shared Function GetKeys(ByVal frm As System.Windows.Forms.Form) As String()
        Dim strName As String = ""
        If frm IsNot Nothing Then strName = UCase(frm.Name)
        Dim p As String
        If InStr(strName, "WANKOU") > 0 Then
            p = "碗扣式"
        ElseIf InStr(strName, "PANKOU") > 0 Or strName = "FRMUNLOADMATTERTBEAM" Then
            p = "盘扣式"
        ElseIf strName = "FRMSUPORTTEMPLATE" Or strName = "FRMSUPPORTBAN" Or strName = "FRMALUMWALL" Then
            p = "扣式"
        Else
            Return New String() {"材料选择面板的厚度", "材料选择面板剪切强度设计值", "材料选择面板抗弯强度设计值", _
                                 "材料选择面板的弹性模量", "材料选择木方抗剪强度设计值", "材料选择木方抗弯强度设计值", _
                                 "材料选择木方的弹性模量"}
        End If
        Return New String() {p & "面板厚度", p & "面板剪切强度", p & "面板抗弯强度", p & "面板弹性模量", _
                             p & "木方剪切强度", p & "木方抗弯强度", p & "木方弹性模量"}
    End Function

    Private Function Edits() As DevExpress.XtraEditors.TextEdit()
        Return New DevExpress.XtraEditors.TextEdit() {TextEdit1, TextEdit2, TextEdit3, TextEdit4, TextEdit5, TextEdit6, TextEdit7}
    End Function

    Private Sub LoadParam()
        Dim i As Integer
        Dim lngRow As Long
        Dim ed() As DevExpress.XtraEditors.TextEdit = Edits()
        For i = 0 To mKeys.Length - 1
            lngRow = Data.FindValue(mKeys(i), "")
            If lngRow <> -1 AndAlso Data.getdata(lngRow) <> "" Then
                ed(i).Text = Data.getdata(lngRow)
            Else
                ed(i).Text = mDefault(i)
            End If
        Next
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Dim i As Integer
        Dim ed() As DevExpress.XtraEditors.TextEdit = Edits()
        For i = 0 To ed.Length - 1
            If Not IsNumeric(ed(i).Text) OrElse Val(ed(i).Text) <= 0 Then
                MsgBox("请输入大于0的数值!", MsgBoxStyle.Exclamation, "错误")
                ed(i).Focus()
                Exit Sub
            End If
        Next
        ' All seven are written together, so a form never reads a half-set group.
        For i = 0 To ed.Length - 1
            Data.SetValue(mKeys(i), Trim(ed(i).Text), "")
        Next
        gstrReturnVal1 = "1"
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        gstrReturnVal1 = ""
        Me.Dispose()
    End Sub
End Class
