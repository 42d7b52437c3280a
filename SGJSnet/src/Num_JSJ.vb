''' <summary>
''' 杆件用量计算 of the double-row scaffold forms: for a scaffold of the length entered here and
''' the form's own spacings and height, an estimate of the poles and horizontal tubes (one
''' longitudinal tube per row and step, one transverse tube per node and step, 0.3 m overhang).
''' The values of the form are taken from its stored data ("扣件式…", or "悬挑式…" for the
''' cantilever forms) after the form has been stored.
''' </summary>
Partial Public Class Num_JSJ

    ' The form the control was placed on. A popup shows the control in a drop-down window of its
    ' own, where FindForm finds no form, so the form is kept from when the control was placed, and
    ' the main window's active child stands in when it was never seen.
    Private mHost As System.Windows.Forms.Form

    Protected Overrides Sub OnParentChanged(ByVal e As System.EventArgs)
        MyBase.OnParentChanged(e)
        Dim frm As System.Windows.Forms.Form = Me.FindForm()
        If frm IsNot Nothing Then mHost = frm
    End Sub

    Protected Overrides Sub OnHandleCreated(ByVal e As System.EventArgs)
        MyBase.OnHandleCreated(e)
        Dim frm As System.Windows.Forms.Form = Me.FindForm()
        If frm IsNot Nothing Then mHost = frm
    End Sub

    Private Function HostForm() As System.Windows.Forms.Form
        Dim frm As System.Windows.Forms.Form = Me.FindForm()
        If frm IsNot Nothing Then mHost = frm
        If mHost Is Nothing AndAlso frmM IsNot Nothing Then Return frmM.ActiveMdiChild
        Return mHost
    End Function


    Public Structure QtyResult
        Dim PoleCount As Integer
        Dim PoleLength As Double
        Dim LongLength As Double
        Dim CrossLength As Double
    End Structure

    ''' <param name="L">scaffold length (m)</param>
    ''' <param name="la">pole spacing along the scaffold (m)</param>
    ''' <param name="lb">row spacing (m)</param>
    ''' <param name="dStep">step (m)</param>
    ''' <param name="dHeight">height (m)</param>
    Public Shared Function Estimate(ByVal L As Double, ByVal la As Double, ByVal lb As Double, ByVal dStep As Double, ByVal dHeight As Double) As QtyResult
        Dim r As New QtyResult
        If L <= 0 Or la <= 0 Or dStep <= 0 Or dHeight <= 0 Then Return r
        Dim nNode As Integer = CInt(Math.Ceiling(L / la - 0.000001)) + 1
        Dim nStep As Integer = CInt(Math.Ceiling(dHeight / dStep - 0.000001)) + 1
        r.PoleCount = nNode * 2
        r.PoleLength = r.PoleCount * dHeight
        r.LongLength = 2 * L * nStep
        r.CrossLength = nNode * nStep * (lb + 0.3)
        Return r
    End Function

    Private Function Prefix() As String
        Dim frm As System.Windows.Forms.Form = HostForm()
        If frm IsNot Nothing Then
            Dim s As String = UCase(frm.Name)
            If InStr(s, "XUANTIAO") > 0 Or InStr(s, "XT") > 0 Then Return "悬挑式"
        End If
        Return "扣件式"
    End Function

    Private Function Stored(ByVal strKey As String) As Double
        Dim lngRow As Long = Data.FindValue(Prefix() & strKey, "")
        If lngRow = -1 Then Return 0
        Return Val(Data.getdata(lngRow))
    End Function

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        If Not IsNumeric(TextEdit1.Text) OrElse Val(TextEdit1.Text) <= 0 Then
            MsgBox("请输入脚手架总长度!", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If
        Dim frm As System.Windows.Forms.Form = HostForm()
        If frm IsNot Nothing Then Data.UpdateData(True, frm)
        Dim r As QtyResult = Estimate(Val(TextEdit1.Text), Stored("立杆的纵距"), Stored("立杆的横距"), Stored("步距"), Stored("脚手架搭设高度"))
        If r.PoleCount = 0 Then
            Label2.Text = "立杆间距、步距或搭设高度未输入。"
            Exit Sub
        End If
        Label2.Text = "立杆" & r.PoleCount & "根，长" & Format(r.PoleLength, "0.0") & "m；纵向水平杆" & Format(r.LongLength, "0.0") & "m；" & vbCrLf & _
                      "横向水平杆" & Format(r.CrossLength, "0.0") & "m；钢管合计" & Format(r.PoleLength + r.LongLength + r.CrossLength, "0.0") & "m。"
    End Sub
End Class
