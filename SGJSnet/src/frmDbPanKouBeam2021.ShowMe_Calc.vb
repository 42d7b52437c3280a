' Sets up and shows a formwork support calculation form in one of four variants, then runs its
' calculation through an external engine. ShowMe picks the window title, the cited standard label
' and the global gIndex before showing the form as an MDI child. Calc validates the input, saves
' it to a file and runs JS.exe, waiting for it to finish. It writes the report only if the engine
' left CAL_XXXX.DAT in the config folder. Two combo boxes set a coefficient that GetXisu_JSJ
' writes into PopupContainerEdit8.
Option Explicit On

Partial Public Class frmDbPanKouBeam2021
    Inherits SGJSnet.BaseForm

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
    Private Property TextEdit30

    Public Function ShowMe(Optional ByVal lngSign As Long = 1) As Boolean
        Dim bRet As Boolean

        glngModSign = 1
        DrawWMFPic()
        Call setControl()
        ' lngSign values 1 to 4 map to gIndex 101 to 104; any other value falls back to the same
        ' setup as 1.
        If lngSign = 1 Then
            Me.Text = "插卡型楼板模板支架计算(T/CCES 37-2022)"
            Me.Label_GuiFan.Text = "依据：建筑施工插卡型钢管脚手架安全技术规程T/CCES 37-2022 "
            gIndex = 101
        ElseIf lngSign = 2 Then
            Me.Text = "轮扣式楼板模板支架计算(山东版)"
            Me.Label_GuiFan.Text = "依据：建筑施工承插型轮扣式模板支架安全技术标准DB37/T 5008-2022 "
            gIndex = 102
        ElseIf lngSign = 3 Then
            Me.Text = "盘扣式楼板模板支架计算(江苏版)"
            Me.Label_GuiFan.Text = "依据：建筑施工承插型盘扣式钢管支架安全技术规程DB32T 4073-2021 "
            gIndex = 103
        ElseIf lngSign = 4 Then
            Me.Text = "轮扣式楼板模板支架计算(浙江版)"
            Me.Label_GuiFan.Text = "依据：建筑施工承插型轮扣式钢管模板支架技术规程DB33T 1221-2020 "
            gIndex = 104
        Else
            Me.Text = "插卡型楼板模板支架计算(T/CCES 37-2022)"
            Me.Label_GuiFan.Text = "依据：建筑施工插卡型钢管脚手架安全技术规程T/CCES 37-2022 "
            gIndex = 101
        End If
        Me.MdiParent = frmM
        Me.Show()
        Return bRet
    End Function

    Public Overrides Sub Calc(ByVal calType As Integer)
        ' Any runtime error in the steps below ends Calc, with the error description shown in a
        ' message box.
        On Error GoTo ErrM
        ' For index 1, copying ButtonEdit3 into ButtonEdit4 here means the spacing equality check
        ' in CheckData compares equal text.
        If Me.ComboBoxEdit2.SelectedIndex = 1 Or Me.ComboBoxEdit2.SelectedIndex = 3 Then
            Me.ButtonEdit4.Text = Me.ButtonEdit3.Text
        End If

        UpdateData(True, Me)

        If CheckData() = False Then Exit Sub

        ' A stored choice of 2 needs the update check to pass, or a dialog is shown and nothing is
        ' calculated.
        Dim CalType_PK As Integer = Val(getdata(FindValue("盘扣式规范选择", "")))
        If gUpdateCheck("v6.0") = False And CalType_PK = 2 Then
            frmMsg.ShowDialog()
            Exit Sub
        End If

        gstrReturnVal = ""
        DrawWMFPic()

        If (SaveDataToFile()) Then
            ' Deleting the old result file first means that if the file exists after the engine
            ' runs, it came from this run.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")

            ' Input goes to the engine through the file SaveDataToFile writes, and results come
            ' back as CAL_XXXX.DAT in the config folder.
            Dim strCmd As String = app.path & "\JS.exe PKBEAM"
            Call Shell(strCmd, AppWinStyle.MinimizedFocus, True)
            ' The engine is awaited; if CAL_XXXX.DAT is not there once it ends, no report is
            ' written and no message is shown.
            System.Threading.Thread.Sleep(500)
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' When calType is 1 and gblnTable is set, only a message is shown, but the cleanup
                ' below still runs.
                If calType = 1 Then
                    If gblnTable Then
                        MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                    Else
                        Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 405, Me, "")
                    End If
                Else
                    Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 405, Me, "")
                End If
                If Dir(getCFGPath() & "CAL_TPANKOUBEAMNEW.dat") <> "" Then Kill(getCFGPath() & "CAL_TPANKOUBEAMNEW.dat")
                If Dir(getCFGPath() & "yCAL_BEAM_H.WMF") <> "" Then
                End If
                ' Removing the result file leaves the folder ready for the next run's existence
                ' check.
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If
        Exit Sub
ErrM:
        MsgBox(Err.Description)
    End Sub

    Private Function CheckData() As Boolean
        ' Every check runs and none returns early, so several messages can appear and focus ends
        ' on the last failing control. Val of empty text is 0, so a blank field fails.
        CheckData = True
        Dim v As Integer
        If Val(Me.TextEdit3.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            Me.TextEdit3.Focus()
            CheckData = False
        End If
        If Val(Me.TextEdit4.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            Me.TextEdit4.Focus()
            CheckData = False
        End If
        If Val(Me.TextEdit25.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            Me.TextEdit25.Focus()
            CheckData = False
        End If

        v = Me.ComboBoxEdit2.SelectedIndex

        If v = 1 Then
            '梁跨度方向立杆间距
            If c2dbl(Me.ButtonEdit3.Text) <> c2dbl(Me.ButtonEdit4.Text) Then
                MsgBox("立杆梁跨度方向的间距与梁底支撑顶托梁间距要相等!", , "提示")
                Me.ButtonEdit4.Focus()
                CheckData = False
            End If
        End If

        Return CheckData
    End Function

    Private Sub ComboBoxEdit17_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ' The control is re-enabled on each change, so it stays locked only while index 2 is
        ' selected.
        Me.ComboBoxEdit4.Enabled = True

        If Me.ComboBoxEdit17.SelectedIndex = 2 Then
            Me.ComboBoxEdit4.SelectedIndex = 0
            Me.ComboBoxEdit4.Enabled = False
        End If

        GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        GetXisu_JSJ()
    End Sub

    ''' <summary>
    ''' The result depends on both selections. For example, ComboBoxEdit17 index 1 with
    ''' ComboBoxEdit4 index 0 gives "0.9". Index 2 gives "1.0" whatever the other box holds, and
    ''' with no selection (-1) the text is left unchanged.
    ''' </summary>
    Private Sub GetXisu_JSJ()
        Select Case Me.ComboBoxEdit17.SelectedIndex
            Case 0
                If ComboBoxEdit4.SelectedIndex = 0 Then
                    Me.PopupContainerEdit8.Text = "0.8"
                Else
                    Me.PopupContainerEdit8.Text = "0.4"
                End If
            Case 1
                If ComboBoxEdit4.SelectedIndex = 0 Then
                    Me.PopupContainerEdit8.Text = "0.9"
                Else
                    Me.PopupContainerEdit8.Text = "0.5"
                End If
            Case 2
                Me.PopupContainerEdit8.Text = "1.0"
        End Select
        ' Closing the popup makes the new value show straight away in the editor.
        Me.PopupContainerEdit8.ClosePopup()
    End Sub

End Class
