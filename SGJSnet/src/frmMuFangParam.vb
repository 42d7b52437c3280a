''' <summary>
''' 木方计算方法 popup of the beam and slab support forms (PopupContainerEdit2). The choice is kept
''' under the key the host form writes to JS.exe: 1 three-span continuous beam, 2 simply supported.
''' The forms write 1 when nothing is stored.
''' </summary>
Partial Public Class frmMuFangParam

    ''' <summary>
    ''' The key read by each form's SaveDataToFile.
    ''' </summary>
    Public Shared Function GetKey(ByVal strFormName As String) As String
        Select Case UCase(strFormName)
            Case "FRMBJLUNKOUBEAMA" : Return "BJLKB次龙骨计算方法"
            Case "FRMBJLUNKOUBEAMGZ" : Return "BJLKBZ次龙骨计算方法"
            Case "FRMBJLUNKOUZCJA" : Return "BJLKZ次龙骨计算方法"
            Case "FRMLUNKOUBEAMA", "FRMBEAMA" : Return "LKB次龙骨计算方法"
            Case "FRMLUNKOUBEAMGZ" : Return "LKBZ次龙骨计算方法"
            Case "FRMLUNKOUZCJA" : Return "LKZ次龙骨计算方法"
            Case "FRMPANKOUBEAM", "FRMSUPORTTEMPLATE", "FRMSUPORTTEMPLATE_SH", "FRMSUPPORTBAN", "FRMSUPPORTBAN_SH", _
                 "FRMSUPPORTBEAMGZ", "FRMLUNKOUBEAM"
                Return "木方计算方法"
        End Select
        If InStr(UCase(strFormName), "WANKOU") > 0 Then Return "碗扣式木方计算方法2"
        Return "盘扣式木方计算方法2"
    End Function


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

    Friend Function HostName() As String
        Dim frm As System.Windows.Forms.Form = HostForm()
        If frm Is Nothing Then Return ""
        Return frm.Name
    End Function

    Private Sub frmMuFangParam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call LoadValue()
    End Sub

    ''' <summary>
    ''' Shows the stored choice; the popup calls it again each time it opens.
    ''' </summary>
    Public Sub LoadValue()
        Dim lngRow As Long
        If HostName() = "" Then Exit Sub
        lngRow = Data.FindValue(GetKey(HostName()), "")
        If lngRow <> -1 AndAlso Val(Data.getdata(lngRow)) = 2 Then
            RadioGroup1.SelectedIndex = 1
        Else
            RadioGroup1.SelectedIndex = 0
        End If
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If HostName() = "" Then Exit Sub
        Data.SetValue(GetKey(HostName()), IIf(RadioGroup1.SelectedIndex = 1, "2", "1"), "")
        ' The host closes its popup.
        Dim frm As BaseForm = TryCast(HostForm(), BaseForm)
        If frm IsNot Nothing Then frm.MuFangSel()
    End Sub
End Class
