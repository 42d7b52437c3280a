' Validates the beam support inputs, runs an external calculation engine and then writes the
' calculation book. Calc checks the support geometry and the CheckData rules. It saves the form
' data, deletes the old CAL_XXXX.DAT and runs JS.exe with the PKBEAM argument. It then treats a
' new CAL_XXXX.DAT as the sign that the engine succeeded before calling gclsOutPut.WriteBook. The
' two combo handlers keep the coefficient in PopupContainerEdit8 in step through GetXisu_JSJ.
Partial Public Class frmPanKouBeam2021
    Inherits BaseForm

    Public WithEvents TextEdit32 As DevExpress.XtraEditors.TextEdit
    Public WithEvents BeamKua As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit33 As DevExpress.XtraEditors.TextEdit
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
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit34 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub frmPanKouBeam2021_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        glngModSign = 1
        setControl()
    End Sub

    Public Overrides Sub Calc(calType As Integer)
        On Error GoTo Err_CmdOk_Click
        Dim ggg As Integer
        ' ggg maps ComboBoxEdit2 index 0 to 7 and index 1 to 8; only those two cases take the
        ' spacing Bz from TextEdit23 instead of TextEdit30.
        ggg = ComboBoxEdit2.SelectedIndex + 7
        ' For indexes 1 and 3, ButtonEdit4 is copied from ButtonEdit3, so the index 1 equality
        ' check in CheckData passes.
        If ComboBoxEdit2.SelectedIndex = 1 Or ComboBoxEdit2.SelectedIndex = 3 Then
            ButtonEdit4.Text = ButtonEdit3.Text
        End If
        Dim Bneih, L, MbL, Bzhuh, Bz As Double
        Bneih = Val(TextEdit9.Text)
        L = Val(ButtonEdit5.Text)
        Bzhuh = Val(TextEdit14.Text)
        Bz = Val(TextEdit30.Text) '立杆间距
        If ggg = 7 Or ggg = 8 Then Bz = Val(TextEdit23.Text)
        ' MbL is the overhang on each side of the beam. For example, Bz 0.9 and Bzhuh 0.85 give
        ' (0.9-0.85)/2 = 0.025, which is below 0.05 and is rejected below.
        MbL = (Bz - Bzhuh) / 2
        ' When Bneih is above 4, a step L above 2 is refused and focus moves to ButtonEdit5.
        If Bneih > 4 And L > 2 Then
            MsgBox("建议：高承重架的步距不要大于2.0米!", MsgBoxStyle.Information, "数据错误")
            ButtonEdit5.Focus()
            Exit Sub
        End If
        ' A 0.05 overhang per side matches the 10cm-beyond-width message. ggg 7 and 8 blame the
        ' member set in TextEdit23; every other index blames the post spacing in TextEdit30.
        If MbL < 0.05 Then
            If ggg = 7 Then
                MsgBox("梁底支撑龙骨长度不够，至少应超出梁宽10cm!", MsgBoxStyle.Information, "数据错误")
                TextEdit23.Focus()
                Exit Sub
            ElseIf ggg = 8 Then
                MsgBox("梁底支撑顶托梁长度不够，至少应超出梁宽10cm!", MsgBoxStyle.Information, "数据错误")
                TextEdit23.Focus()
                Exit Sub
            End If
            MsgBox("梁两侧立杆距离太近，至少应超出梁宽10cm!", MsgBoxStyle.Information, "数据错误")
            TextEdit30.Focus()
            Exit Sub
        End If
        ' The form values are pushed into Data before CheckData and the getdata lookup, so both
        ' see the current entries.
        Data.UpdateData(True, Me)
        If CheckData() = False Then Exit Sub
        Dim kkk As Integer = CInt(Val(Data.getdata(Data.FindValue("盘扣式规范选择", ""))))
        ' When the stored code choice is 2 and the version check fails, frmMsg is shown and the
        ' calculation stops.
        If gUpdateCheck("v6.0") = False And kkk = 2 Then
            frmMsg.ShowDialog()
            Exit Sub
        End If
        gstrReturnVal = ""

        Call DrawWMFPic()

        '将计算模块所需数据写入文件
        If Not SaveDataToFile() Then Exit Sub
        ' The old output is deleted first, so its presence after the engine runs can only mean a
        ' fresh result.
        If Len(Dir(getCFGPath() & "CAL_XXXX.DAT")) Then Kill(getCFGPath() & "CAL_XXXX.DAT")  '删除老的输入文件
        Dim CmdFile = app.path & "\JS.exe PKBEAM"
        ' Style 2 starts the engine minimized and waits for it to exit before the 500 ms sleep.
        Shell(CmdFile, AppWinStyle.MinimizedFocus, True)
        Threading.Thread.Sleep(500)
        ' If the engine produced no output file, Calc returns without any message.
        If Len(Dir(getCFGPath() & "CAL_XXXX.DAT")) = 0 Then Exit Sub

        ' Only calType 1 with gblnTable set skips the book and shows a notice; every other
        ' combination writes the book with code 405.
        If calType = 1 Then
            If gblnTable Then
                MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
            Else
                gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 405, Me)
            End If
        Else
            gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 405, Me)
        End If


        If Len(Dir(getCFGPath() & "CAL_TPANKOUBEAMNEW.dat")) Then Kill(getCFGPath() & "CAL_TPANKOUBEAMNEW.dat")

        If Len(Dir(getCFGPath() & "yCAL_BEAM_H.WMF")) Then

        End If
        ' The engine output is removed so the next run's existence check starts from nothing.
        Kill(getCFGPath() & "CAL_XXXX.DAT")
        Exit Sub
' Any runtime error above lands here and only shows its description, so CAL_XXXX.DAT can be left
' behind.
Err_CmdOk_Click:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Every check runs even after one fails, so several message boxes can appear and focus ends on
    ''' the last failing field; the result is False if any check fails.
    ''' </summary>
    Private Function CheckData() As Boolean
        CheckData = True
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
                If c2dbl(ButtonEdit3.Text) <> c2dbl(ButtonEdit4.Text) Then
                    MsgBox("立杆梁跨度方向的间距与梁底支撑顶托梁间距要相等!", MsgBoxStyle.OkOnly, "提示")
                    ButtonEdit4.Focus()
                    CheckData = False
                End If
        End Select


        Return CheckData
    End Function


    Private Sub ComboBoxEdit17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ComboBoxEdit4.Enabled = True
        ' Index 2 forces ComboBoxEdit4 to its first item and locks it. That change can fire
        ' ComboBoxEdit4's handler, so GetXisu_JSJ may run twice.
        If ComboBoxEdit17.SelectedIndex = 2 Then
            ComboBoxEdit4.SelectedIndex = 0
            ComboBoxEdit4.Enabled = False
        End If
        GetXisu_JSJ()
    End Sub
    Private Sub ComboBoxEdit4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        GetXisu_JSJ()
    End Sub
    ''' <summary>
    ''' The coefficient table: ComboBoxEdit17 index 0 gives 0.8 or 0.4 and index 1 gives 0.9 or 0.5,
    ''' depending on whether ComboBoxEdit4 is at index 0. Index 2 gives 1.0 whatever ComboBoxEdit4
    ''' shows, and any other index leaves the text unchanged.
    ''' </summary>
    Private Sub GetXisu_JSJ()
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
