' Runs a falsework beam calculation for this form by handing its inputs to an external engine and
' turning the engine's output into a report. Calc validates the fields, builds a comma-separated
' spacing list in mstrDisSave, saves the data and launches JS.exe. It produces the report only if
' the engine leaves CAL_XXXX.DAT behind. The two combo handlers share GetXisu_JSJ, which puts a
' coefficient into PopupContainerEdit8 from the pair of selected indexes.
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Partial Public Class frmPanKouBeamGZ2021
    Inherits BaseForm

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below bind; only ComboBoxEdit17 and
    ''' ComboBoxEdit4 have handlers here.
    ''' </summary>
    Public WithEvents BeamKua As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit23 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents TextEdit35 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit36 As DevExpress.XtraEditors.TextEdit
    Public WithEvents CheckFloor As DevExpress.XtraEditors.CheckEdit
    Public WithEvents FLLength As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLThickness As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLWidthRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLSteelRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLDays As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLConLevel As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents FLSteelLevel As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Mat As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit30 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub frmPanKouBeamGZ2021_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' glngModSign is set before the picture is drawn and controls are set up.
        glngModSign = 1
        DrawWMFPic()
        setControl()
    End Sub
    Public Overrides Sub Calc(calType As Integer)
        ' With a count of zero in SpinEdit3, ButtonEdit3 takes its value from TextEdit33.
        If CInt(SpinEdit3.Text) = 0 Then ButtonEdit3.Text = TextEdit33.Text
        ' When ComboBoxEdit2 is 1, this copy is made after ButtonEdit3 is set and before UpdateData,
        ' so the saved data carries the same spacing in both fields.
        If ComboBoxEdit2.SelectedIndex = 1 Then ButtonEdit4.Text = ButtonEdit3.Text
        UpdateData(True, Me)
        ' The return value is cleared before validation, so an early exit leaves it empty.
        gstrReturnVal = ""
        If CheckData() = False Then Exit Sub
        Dim strGuifan As Integer
        ' Val turns a missing or non-numeric stored value into 0, so only an exact 2 triggers the
        ' check below.
        strGuifan = Val(getdata(FindValue("盘扣式规范选择", "")))
        If MdiMain.gUpdateCheck("v6.0") = False And strGuifan = 2 Then
            Call frmMsg.ShowDialog()
            Exit Sub
        End If
        DrawWMFPic()
        mstrDisSave = ""

        ' The first entry is half of what TextEdit23 exceeds TextEdit14 by, in thousandths. For
        ' example, 6 and 4 with a count of 3 give "1000", and the loop then appends Int(4000/2)
        ' twice, for "1000,2000,2000".
        mstrDisSave = CStr((c2dbl(TextEdit23.Text) - c2dbl(TextEdit14.Text)) * 1000 / 2)
        If CInt(SpinEdit3.Text) = 1 Then
            ' With a count of 1, the first entry is half of TextEdit23 instead, and the loop adds
            ' nothing.
            mstrDisSave = c2dbl(TextEdit23.Text) * 1000 / 2
        End If
        For i = 1 To CInt(SpinEdit3.Text) - 1
            mstrDisSave = mstrDisSave & "," & Int((c2dbl(TextEdit14.Text) * 1000) / (CInt(SpinEdit3.Text) - 1))
        Next
        If SaveDataToFile() = False Then Exit Sub
        ' A stale output file is deleted first, so finding it afterwards means this run produced
        ' it.
        If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")

        Dim ffile As String
        ffile = app.path & "\JS.exe PKBEAMGZ"
        ' Wait is True, so the engine has exited before the 500 ms pause; if the file is not
        ' there then, no report is written and no message is shown.
        Shell(ffile, AppWinStyle.MinimizedFocus, True)

        System.Threading.Thread.Sleep(500)
        If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
            ' For calType 1 with gblnTable set, the table-style report is refused with a message;
            ' every other case writes report 406.
            If calType = 1 Then
                If gblnTable Then
                    MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 406, Me, "")
                End If
            Else
                gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 406, Me, "")
            End If
            If Dir(getCFGPath() & "CAL_TPANKOUBEAMNEW.dat") <> "" Then
                Kill(getCFGPath() & "CAL_TPANKOUBEAMNEW.dat")
            End If
            ' The output file is removed after use, so the next Calc starts without it.
            Kill(getCFGPath() & "CAL_XXXX.DAT")
        End If
    End Sub
    Private Function CheckData() As Boolean
        CheckData = True
        ' All three checks run even after one fails, so several messages can appear, and focus
        ' ends on the last failing field.
        If Val(TextEdit3.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit3.Focus()
            CheckData = False
        End If
        If Val(TextEdit4.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit4.Focus()
            CheckData = False
        End If
        If Val(TextEdit25.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit25.Focus()
            CheckData = False
        End If
        Select Case ComboBoxEdit2.SelectedIndex
            Case 1
                ' In this mode the two spacings must match numerically, not just as text.
                If c2dbl(ButtonEdit3.Text) <> c2dbl(ButtonEdit4.Text) Then
                    MsgBox("立杆梁跨度方向的间距与梁底支撑顶托梁间距要相等!", MsgBoxStyle.OkOnly, "提示")
                    ButtonEdit4.Focus()
                    CheckData = False
                End If
        End Select
    End Function
    Private Sub ComboBoxEdit17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ComboBoxEdit4.Enabled = True
        ' Index 2 forces ComboBoxEdit4 back to its first entry and locks it.
        If ComboBoxEdit17.SelectedIndex = 2 Then
            ComboBoxEdit4.SelectedIndex = 0
            ComboBoxEdit4.Enabled = False
        End If
        GetXisu_JSJ()
    End Sub
    Private Sub ComboBoxEdit4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        GetXisu_JSJ()
    End Sub
    Private Sub GetXisu_JSJ()
        ' Indexes 0 and 1 of ComboBoxEdit17 give 0.8/0.4 and 0.9/0.5, chosen by whether
        ' ComboBoxEdit4 is at index 0. Index 2 gives 1.0, and any other index leaves the text
        ' unchanged.
        Select Case ComboBoxEdit17.SelectedIndex
            Case 0
                If ComboBoxEdit4.SelectedIndex = 0 Then
                    PopupContainerEdit8.Text = "0.8"
                Else
                    PopupContainerEdit8.Text = "0.4"
                End If
            Case 1
                If ComboBoxEdit4.SelectedIndex = 0 Then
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
