' Validates the form's beam-support inputs, builds a spacing list, runs the external JS.exe with
' argument 709, and writes the calculation report if that run leaves a result file. Calc drives
' this sequence. It syncs one spacing field, pulls control values through UpdateData, runs
' CheckData and SlabCheckData, builds mstrDisSave, and calls SaveDataToFile before launching the
' executable. ComboBoxEdit17 and ComboBoxEdit11 together choose the factor shown in
' PopupContainerEdit8, through GetXisu_JSJ, which both change handlers call.
Imports System.Threading
Imports DevExpress.XtraEditors
Partial Public Class frmLunKouBeamGZ
    Inherits BaseForm

    Public WithEvents PopupContainerEdit8 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit
    Public WithEvents Combo_Load As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TDeadLoad As DevExpress.XtraEditors.TextEdit
    Public WithEvents TLiveLoad As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents IfSheer As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents BeamKua As DevExpress.XtraEditors.TextEdit
    Public WithEvents NKuaHX As DevExpress.XtraEditors.TextEdit
    Public WithEvents NKuaZX As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit11 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub frmLunKouBeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngModSign = 1
        DrawWMFPic()
        setControl()
    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        '计算
        On Error GoTo CalcErr
        '立杆纵横纵距立杆和顶托一致
        If ComboBoxEdit2.SelectedIndex = 1 Then
            ' Copying the value here makes the equality check in CheckData pass whenever
            ' ComboBoxEdit2 index 1 is selected.
            ButtonEdit4.Text = ComboBoxEdit7.Text
        End If
        UpdateData(True, Me)
        If CheckData() = False Then
            Exit Sub
        End If
        If Me.SlabCheckData() = False Then Exit Sub
        gstrReturnVal = ""
        DrawWMFPic()
        mstrDisSave = ""
        ' For example, TextEdit23 = 1.2, TextEdit14 = 0.6 and SpinEdit3 = 3 give a first value of
        ' 300; the loop then appends 600/2 twice, giving "300,300,300".
        mstrDisSave = (c2dbl(Me.TextEdit23.Text) - c2dbl(Me.TextEdit14.Text)) * 1000 / 2
        If CInt(Me.SpinEdit3.Text) = 1 Then
            mstrDisSave = (c2dbl(Me.TextEdit23.Text)) * 1000 / 2
        End If
        ' With SpinEdit3 = 1 the first value is TextEdit23*1000/2, and this loop runs zero times,
        ' so its divisor of zero is never evaluated.
        For i As Integer = 1 To (CInt(Me.SpinEdit3.Text)) - 1
            mstrDisSave = mstrDisSave & "," & Int(c2dbl(TextEdit14.Text) * 1000 / (CInt(Me.SpinEdit3.Text) - 1))
        Next


        If SaveDataToFile() = True Then

            ' Deleting any old result file first means its presence after the run can only come
            ' from this run.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            Dim strCmd As String = app.path() & "\JS.exe 709"
            Shell(strCmd, AppWinStyle.MinimizedFocus, True)
            ' Shell waits for JS.exe; the report is written only if the result file exists after
            ' that.
            Thread.Sleep(500)
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                If calType = 1 Then
                    If gblnTable Then
                        MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                    Else
                        ' Report type 52 is written both when calType is 1 and table mode is off
                        ' and for every other calType.
                        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 52, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 52, Me, "")
                End If
                If Dir(getCFGPath() & "CAL_TLKBEAMA.dat") <> "" Then Kill(getCFGPath() & "CAL_TLKBEAMA.dat")
                If Dir(getCFGPath() & "yCAL_BEAM_H.WMF") <> "" Then
                End If
                ' Removing the result file keeps it from satisfying the existence check on a later
                ' run.
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If
        Exit Sub
CalcErr:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "计算书")
    End Sub
    Private Function CheckData() As Boolean
        '数据检查
        CheckData = True
        ' Val returns 0 for non-numeric text, so such text also fails. Each check runs even after
        ' an earlier one fails, so several messages can appear, and focus ends on the last failing
        ' field.
        If Val(Me.TextEdit1.Text) <= 0 Then MsgBox("该参数需填入大于0的数值！") : Me.TextEdit1.Focus() : CheckData = False
        If Val(Me.TextEdit10.Text) <= 0 Then MsgBox("该参数需填入大于0的数值！") : Me.TextEdit10.Focus() : CheckData = False
        If Val(Me.TextEdit16.Text) <= 0 Then MsgBox("该参数需填入大于0的数值！") : Me.TextEdit16.Focus() : CheckData = False


        Select Case Me.ComboBoxEdit2.SelectedIndex
            Case 1
                If c2dbl(Me.ComboBoxEdit7.Text) <> c2dbl(Me.ButtonEdit4.Text) Then MsgBox("立杆梁跨度方向的间距与梁底支撑顶托梁间距要相等!", , "提示") : Me.ButtonEdit4.Focus() : CheckData = False    '要求一致
        End Select
        Return CheckData
    End Function
    Private Function SlabCheckData() As Boolean
        Dim blnReturn As Boolean
        blnReturn = True
        ' Unlike CheckData, this builds its result in a local variable, with the same rule that
        ' every failing check shows its message.
        If Val(Me.FLDays.Text) < 2 Then MsgBox("每标准层施工天数至少为2天！") : Me.FLDays.Focus() : blnReturn = False
        If Val(Me.FLWidthRatio.Text) > Val(Me.FLLength.Text) Then MsgBox("计算楼板的短边长度不应大于长边长度！") : Me.FLWidthRatio.Focus() : blnReturn = False
        Return blnReturn
    End Function

    Private Sub ComboBoxEdit17_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        Me.ComboBoxEdit11.Enabled = True
        ' Index 2 forces ComboBoxEdit11 to index 0 and locks it, because the factor for that case
        ' ignores ComboBoxEdit11.
        If Me.ComboBoxEdit17.SelectedIndex = 2 Then
            Me.ComboBoxEdit11.SelectedIndex = 0
            Me.ComboBoxEdit11.Enabled = False
        End If
        Call GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.SelectedIndexChanged
        Call GetXisu_JSJ()
    End Sub

    Private Sub GetXisu_JSJ()
        ' The factor is 0.8 or 0.4 for index 0, 0.9 or 0.5 for index 1 (ComboBoxEdit11 index 0 or
        ' any other index), and 1.0 for index 2. Any other index leaves the text unchanged.
        Select Case Me.ComboBoxEdit17.SelectedIndex
            Case 0
                If Me.ComboBoxEdit11.SelectedIndex = 0 Then
                    PopupContainerEdit8.Text = "0.8"
                Else
                    PopupContainerEdit8.Text = "0.4"
                End If
            Case 1
                If Me.ComboBoxEdit11.SelectedIndex = 0 Then
                    PopupContainerEdit8.Text = "0.9"
                Else
                    PopupContainerEdit8.Text = "0.5"
                End If
            Case 2
                PopupContainerEdit8.Text = "1.0"
        End Select
        PopupContainerEdit8.ClosePopup()
    End Sub


End Class
