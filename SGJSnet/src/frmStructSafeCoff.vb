''' <summary>
''' The "《" button beside 结构重要性系数 on the scaffold and support forms. It shows how the
''' safety grade, and from it the factor, is judged; the factor itself stays in the form's own box.
''' The grade rules are the ones the safety sheet (Jsj_Safety_All) prints.
''' </summary>
Partial Public Class frmStructSafeCoff

    ''' <param name="nType">0 for the forms of the older standards, 1 for the 2021 disc-lock forms.</param>
    Public Sub ShowMe(ByVal nType As Integer)
        TextBox1.Text = GetTipText(nType)
        ShowDialog(frmM)
    End Sub

    Public Shared Function GetTipText(ByVal nType As Integer) As String
        Dim s As String
        s = "结构重要性系数按脚手架或支撑架的安全等级取值：" & vbCrLf & _
            "    安全等级为Ⅰ级时，结构重要性系数应取值1.1；" & vbCrLf & _
            "    安全等级为Ⅱ级时，结构重要性系数可取值1.0。" & vbCrLf & vbCrLf & _
            "安全等级判定：" & vbCrLf & _
            "  1.落地作业脚手架搭设高度 H＞40m（按24m限值的规范为H＞24m），悬挑脚手架高度 H＞20m，为Ⅰ级；" & vbCrLf & _
            "  2.支撑架搭设高度 H＞8m，或荷载标准值（设计值）楼板 S＞15kN/m2、梁 S＞20kN/m，为Ⅰ级；" & vbCrLf & _
            "  3.其余为Ⅱ级。" & vbCrLf
        If nType = 1 Then
            s = s & vbCrLf & "本模块按2021版盘扣式脚手架规范计算，结构重要性系数取值同上，一般为0.9～1.1。"
        Else
            s = s & vbCrLf & "结构重要性系数，参照选择的规范取值，一般为0.9～1.1。"
        End If
        Return s
    End Function

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Me.Dispose()
    End Sub
End Class
