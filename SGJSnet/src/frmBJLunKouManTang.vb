Imports DevExpress.LookAndFeel
Partial Public Class frmBJLunKouManTang
    Inherits BaseForm

    Public WithEvents FLThickness As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLWidthRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLSteelRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLDays As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLConLevel As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents FLSteelLevel As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents CheckEdit4 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents X_t As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Fai As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Mat As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_t As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_Fai As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_Mat As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit18 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' glngModSign is set to 1 before the picture and controls are prepared.
    ''' </summary>
    Private Sub frmBJLunKouManTang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngModSign = 1
        Call loadpic()

        setControl()
    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        '前处理文件和ATS文件 赋值保存
        Call UpdateData(True, Me)
        Dim sys As Integer = Val(getdata(FindValue("盘扣式规范选择", "")))

        ' When sys is not 2, a failed version check is not caught here. SlabCheckData then runs
        ' first, and the second check at the next gate shows frmMsg.
        If MdiMain.gUpdateCheck("v6.0") = False And sys = 2 Then
            frmMsg.ShowDialog()
            Exit Sub
        Else
            gstrReturnVal = ""
            If SlabCheckData() = False Then
                Exit Sub
            End If

            If MdiMain.gUpdateCheck("v6.0") = False Then
                frmMsg.ShowDialog()
                Exit Sub
            Else
                If SaveDataToFile() Then
                    Dim CalculateFilePath As String
                    ' The old result file is deleted before the run, so the existence test after
                    ' JS.exe reflects only this run.
                    If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
                    CalculateFilePath = app.path & "\JS.exe " & "BJLKManTang"
                    ' Passing True as the wait argument blocks until JS.exe exits. "BJLKManTang"
                    ' is its only command-line argument.
                    Call Shell(CalculateFilePath, AppWinStyle.MinimizedFocus, True)

                    ' Shell waits for JS.exe to finish. The report is written
                    ' only if CAL_XXXX.DAT exists after this fixed 500 ms pause.
                    Call Threading.Thread.Sleep(500)
                    '不能注释：通过生成的ATS文件是否存在判断输入数据是否合法
                    If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                        ' With calType 1 and gblnTable set, only a message appears and no report
                        ' is written. Every other calType writes the report directly.
                        If calType = 1 Then
                            If gblnTable = True Then
                                MsgBox("该模块暂不提供表格式计算书功能。", vbOKOnly + vbExclamation, "计算书")
                            Else
                                gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 58, Me, "")
                            End If
                        Else
                            gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 58, Me, "")
                        End If


                        If Dir(getCFGPath() & "CAL_BJLKManTang.dat") <> "" Then Kill(getCFGPath() & "CAL_BJLKManTang.dat")
                    End If

                End If
            End If

        End If
    End Sub
    Private Function SlabCheckData() As Boolean
        '数据有效性检查，如果有无效数据，返回False
        SlabCheckData = True
        ' Val gives 0 for empty or non-numeric text, so a blank day count fails this check. Both
        ' checks always run, so two bad fields show two messages, and focus ends on FLWidthRatio.
        If Val(FLDays.Text) < 2 Then
            MsgBox("每标准层施工天数至少为2天！")
            FLDays.Focus()
            SlabCheckData = False
        End If

        If Val(FLWidthRatio.Text) > Val(FLLength.Text) Then
            MsgBox("计算楼板的短边长度不应大于长边长度！")
            FLWidthRatio.Focus()
            SlabCheckData = False
        End If
        SlabCheckData = SlabCheckData
    End Function

    Private Sub ComboBoxEdit15_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit15.SelectedIndexChanged
        ' Index 0 gives 0.3, indexes 1 and 2 give 0.35, and index 3 gives 0.1. Any other index,
        ' including -1, leaves the text unchanged, but the popup is still closed.
        Select Case ComboBoxEdit15.SelectedIndex
            Case 0
                PopupContainerEdit5.Text = 0.3
            Case 1, 2
                PopupContainerEdit5.Text = 0.35
            Case 3
                PopupContainerEdit5.Text = 0.1
        End Select
        PopupContainerEdit5.ClosePopup()
    End Sub

    Private Sub ComboBoxEdit16_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit16.SelectedIndexChanged
        Select Case ComboBoxEdit16.SelectedIndex
            Case 0
                PopupContainerEdit1.Text = 0.16
            ' Only indexes 0 to 2 set a value. Other indexes leave PopupContainerEdit1 unchanged.
            Case 1, 2
                PopupContainerEdit1.Text = 0.17
        End Select
        PopupContainerEdit1.ClosePopup()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' The value depends on both combos. For example, ComboBoxEdit2 at index 1 with
        ' ComboBoxEdit15 at index 1 gives 2, while ComboBoxEdit15 at index 3 gives 3. The value is
        ' recomputed only when ComboBoxEdit2 changes, not when ComboBoxEdit15 does.
        If ComboBoxEdit2.SelectedIndex = 0 Then
            PopupContainerEdit4.Text = 1
        Else
            If ComboBoxEdit15.SelectedIndex = 1 Then
                PopupContainerEdit4.Text = 2
            Else
                PopupContainerEdit4.Text = 3
            End If
        End If
        PopupContainerEdit4.ClosePopup()
    End Sub

    Private Sub ComboBoxEdit9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        ' Only index 0 enables the four text boxes. Index 1, any other index and no selection all
        ' disable them.
        Select Case ComboBoxEdit9.SelectedIndex
            Case 0
                TextEdit25.Enabled = True
                TextEdit26.Enabled = True
                TextEdit27.Enabled = True
                TextEdit28.Enabled = True
            Case 1
                TextEdit25.Enabled = False
                TextEdit26.Enabled = False
                TextEdit27.Enabled = False
                TextEdit28.Enabled = False
            Case Else
                TextEdit25.Enabled = False
                TextEdit26.Enabled = False
                TextEdit27.Enabled = False
                TextEdit28.Enabled = False
        End Select
    End Sub


End Class
