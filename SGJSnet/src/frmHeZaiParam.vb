''' <summary>
''' 钢丝绳卸荷计算参数. The scaffold forms open it from their unloading list (item 2 and the extra
''' button). The ten values are kept as one comma list under "扣件式荷载计算相关参数" or, for the
''' cantilever forms, "悬挑式荷载计算相关参数"; the forms write the fields in this order to JS.exe.
''' </summary>
Partial Public Class frmHeZaiParam
    ' Used by the forms when nothing is stored yet; the dialog starts from the same list.
    Public Const DefaultParam As String = "1,1,6,2,3,5,0.82,10,78900,5"
    Private mstrKey As String

    Public Sub ShowMe()
        mstrKey = GetKey(If(frmM Is Nothing, Nothing, frmM.ActiveMdiChild))
        Call LoadParam()
        ShowDialog(frmM)
    End Sub

    ''' <summary>
    ''' The cantilever forms (names with XT or XuanTiao) read the 悬挑式 key, all others the 扣件式 key.
    ''' </summary>
    Public Shared Function GetKey(ByVal frm As System.Windows.Forms.Form) As String
        Dim strName As String = ""
        If frm IsNot Nothing Then strName = UCase(frm.Name)
        If InStr(strName, "XUANTIAO") > 0 Or InStr(strName, "XT") > 0 Then
            Return "悬挑式荷载计算相关参数"
        End If
        Return "扣件式荷载计算相关参数"
    End Function

    Private Function Edits() As DevExpress.XtraEditors.TextEdit()
        Return New DevExpress.XtraEditors.TextEdit() {TextEdit1, TextEdit2, TextEdit3, TextEdit4, TextEdit5, _
                                                       TextEdit6, TextEdit7, TextEdit8, TextEdit9, TextEdit10}
    End Function

    Private Sub LoadParam()
        Dim s As String = ""
        Dim lngRow As Long = Data.FindValue(mstrKey, "")
        If lngRow <> -1 Then s = Data.getdata(lngRow)
        If s = "" Then s = DefaultParam
        Dim i As Integer
        Dim ed() As DevExpress.XtraEditors.TextEdit = Edits()
        For i = 0 To ed.Length - 1
            ' A shorter stored list keeps the default for the missing fields.
            If GetSubStr(s, i + 1, ",") <> "" Then
                ed(i).Text = GetSubStr(s, i + 1, ",")
            Else
                ed(i).Text = GetSubStr(DefaultParam, i + 1, ",")
            End If
        Next
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Dim s As String = ""
        For Each ed As DevExpress.XtraEditors.TextEdit In Edits()
            If Not IsNumeric(ed.Text) Then
                MsgBox("请输入数值!", MsgBoxStyle.Exclamation, "错误")
                ed.Focus()
                Exit Sub
            End If
            If s <> "" Then s = s & ","
            s = s & Trim(ed.Text)
        Next
        Data.SetValue(mstrKey, s, "")
        gstrReturnVal = s
        gstrReturnVal1 = "1"
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        gstrReturnVal1 = ""
        Me.Dispose()
    End Sub
End Class
