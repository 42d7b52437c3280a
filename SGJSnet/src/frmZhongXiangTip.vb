''' <summary>
''' Asked before the elevation drawing of a scheme (JSJ_LiMian, JSJ_LiMian_XuanT) is made: the
''' length and height of each scaffold unit and whether the wall ties of the units are staggered.
''' The values go to the keys the scheme's WriteProFile reads ("扣件式…" for frmDKouJianJSJ,
''' "悬挑式…" for frmXuanTiaoJSJ_FA). gstrReturnVal1 is "1" after OK and "" after cancel.
''' </summary>
Partial Public Class frmZhongXiangTip
    Private mPrefix As String

    Public Sub ShowMe(ByVal strBii As String, ByVal strHii As String, ByVal nJiaoCuo As Integer)
        mPrefix = GetPrefix(If(frmM Is Nothing, Nothing, frmM.ActiveMdiChild))
        gstrReturnVal1 = ""
        ' Stored values come first; the caller's values stand when nothing is stored.
        TextEdit1.Text = StoredOr(mPrefix & "各脚手架单元的跨数", strBii)
        TextEdit2.Text = StoredOr(mPrefix & "各脚手架单元的步数", strHii)
        If TextEdit2.Text = "" Then TextEdit2.Text = StoredOr(mPrefix & "脚手架搭设高度", "")
        ComboBoxEdit3.SelectedIndex = IIf(Val(StoredOr(mPrefix & "各脚手架连墙件的分布", CStr(nJiaoCuo))) = 1, 1, 0)
        ShowDialog(frmM)
    End Sub

    Public Shared Function GetPrefix(ByVal frm As System.Windows.Forms.Form) As String
        If frm IsNot Nothing AndAlso InStr(UCase(frm.Name), "XUANTIAO") > 0 Then Return "悬挑式"
        Return "扣件式"
    End Function

    Private Function StoredOr(ByVal strKey As String, ByVal strDefault As String) As String
        Dim lngRow As Long = Data.FindValue(strKey, "")
        If lngRow <> -1 AndAlso Data.getdata(lngRow) <> "" Then Return Data.getdata(lngRow)
        Return strDefault
    End Function

    ''' <summary>
    ''' True when every comma field is a positive number.
    ''' </summary>
    Public Shared Function CheckList(ByVal s As String) As Boolean
        Dim i As Integer
        If Trim(s) = "" Then Return False
        For i = 1 To getNumStr(s, ",")
            If Not IsNumeric(GetSubStr(s, i, ",")) OrElse Val(GetSubStr(s, i, ",")) <= 0 Then Return False
        Next
        Return True
    End Function

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        If Not CheckList(TextEdit1.Text) Then
            MsgBox("请输入各单元的长度，以逗号分隔!", MsgBoxStyle.Exclamation, "错误")
            TextEdit1.Focus()
            Exit Sub
        End If
        If Not CheckList(TextEdit2.Text) Then
            MsgBox("请输入各单元的高度，以逗号分隔!", MsgBoxStyle.Exclamation, "错误")
            TextEdit2.Focus()
            Exit Sub
        End If
        Data.SetValue(mPrefix & "各脚手架单元的跨数", Trim(TextEdit1.Text), "")
        Data.SetValue(mPrefix & "各脚手架单元的步数", Trim(TextEdit2.Text), "")
        Data.SetValue(mPrefix & "各脚手架连墙件的分布", ComboBoxEdit3.SelectedIndex, "")
        gstrReturnVal1 = "1"
        Me.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        gstrReturnVal1 = ""
        Me.Dispose()
    End Sub
End Class
