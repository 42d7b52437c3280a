' Checks the form's input, runs the external JS.exe calculator on the saved data and turns its
' result file into a calculation book. Calc copies a spacing value, collects the form data, runs
' CheckData and SlabCheckData, redraws the picture and saves the data before it launches the
' calculator. Output is written only when the result file appears again. Two combo boxes set the
' coefficient shown in PopupContainerEdit8 through GetXisu_JSJ.
Imports DevExpress.XtraEditors
Partial Public Class frmBJLunKouBeamA
    Inherits BaseForm

    Public WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents IfSheer As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents BeamKua As DevExpress.XtraEditors.TextEdit
    Public WithEvents NKuaHX As DevExpress.XtraEditors.TextEdit
    Public WithEvents NKuaZX As DevExpress.XtraEditors.TextEdit
    Public WithEvents Y_Mat As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Mat As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_t As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_Fai As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_t As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Fai As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach the SelectedIndexChanged handlers of
    ''' ComboBoxEdit17 and ComboBoxEdit18.
    ''' </summary>
    Public WithEvents ComboBoxEdit18 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub frmLunKouBeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngModSign = 1
        DrawWMFPic()
        setControl()
    End Sub
    ' <param name="calType">0-计算书 1-表格式计算书 2-计算报告书</param>
    Public Overrides Sub Calc(ByVal calType As Integer)
        ' Any runtime error, such as a failed Kill, stops the calculation and is shown to the user.
        On Error GoTo CalcErr
        ' Copying the spacing into ButtonEdit4 before the form is read keeps the two values equal,
        ' so the index-1 spacing check in CheckData does not reject this path.
        If ComboBoxEdit2.SelectedIndex = 1 Then ButtonEdit4.Text = ComboBoxEdit7.Text
        Data.UpdateData(True, Me)
        If CheckData() = False Then Exit Sub
        If SlabCheckData() = False Then Exit Sub
        If MdiMain.gUpdateCheck("v6.0") = False Then
            frmMsg.ShowDialog()
            Exit Sub
        End If
        gstrReturnVal = "" '-- 生成条件信息

        DrawWMFPic()

        If SaveDataToFile() = True Then
            ' Removing any old result first means that, once JS.exe returns, the file is there
            ' only if this run wrote it.
            If Len(Dir(getCFGPath() & "CAL_XXXX.DAT")) <> 0 Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            Dim strPath As String = app.path & "\JS.exe 707"
            ' Shell waits for JS.exe to finish before the result file is checked.
            Shell(strPath, AppWinStyle.MinimizedFocus, True)
            System.Threading.Thread.Sleep(500)

            ' If JS.exe left no result file, the method ends with no output and no message.
            If Len(Dir(getCFGPath() & "CAL_XXXX.DAT")) <> 0 Then
                ' Only calType 1 with gblnTable set skips output and warns. calType 0 or 2, or 1
                ' with gblnTable False, all write the same book.
                If calType = 1 Then '表格式计算书
                    If gblnTable Then
                        MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                    Else
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 60, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 60, Me, "")
                End If
                If Len(Dir(getCFGPath() & "CAL_TLKBEAMA.dat")) <> 0 Then Kill(getCFGPath() & "CAL_TLKBEAMA.dat")
                If Len(Dir(getCFGPath() & "yCAL_BEAM_H.WMF")) <> 0 Then

                End If
                ' Deleting the result after output leaves no stale file for the next run's
                ' existence check.
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If
        Exit Sub
CalcErr:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "计算书")
    End Sub
    ''' <summary>
    ''' Every check runs even after one fails, so several messages can appear and focus ends on the
    ''' last bad field. Val turns blank or non-numeric text into 0, which fails the
    ''' greater-than-zero tests.
    ''' </summary>
    Private Function CheckData() As Boolean
        CheckData = True
        If Val(TextEdit1.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit1.Focus()
            CheckData = False
        End If
        If Val(TextEdit10.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit10.Focus()
            CheckData = False
        End If
        If Val(TextEdit16.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit16.Focus()
            CheckData = False
        End If
        Select Case ComboBoxEdit2.SelectedIndex
            Case 1 ''立杆设置方式—设置立杆纵横向间距,否则密排，计算跨度
                If c2dbl(ComboBoxEdit7.Text) <> c2dbl(ButtonEdit4.Text) Then
                    MsgBox("立杆梁跨度方向的间距与梁底支撑顶托梁间距要相等!", , "提示")
                    ButtonEdit4.Focus()
                    CheckData = False
                End If
        End Select
        Return CheckData

    End Function
    Private Function SlabCheckData() As Boolean
        SlabCheckData = True
        ' Val("1.5") gives 1.5, which is below 2 and is rejected. A value of 2 passes.
        If Val(FLDays.Text) < 2 Then
            MsgBox("每标准层施工天数至少为2天！")
            FLDays.Focus()
            SlabCheckData = False
        End If
        ' Equal sides pass. A width of 6 against a length of 4 is rejected.
        If Val(FLWidthRatio.Text) > Val(FLLength.Text) Then
            MsgBox("计算楼板的短边长度不应大于长边长度！")
            FLWidthRatio.Focus()
            SlabCheckData = False
        End If
        Return SlabCheckData
    End Function
    Private Sub ComboBoxEdit17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ' Re-enabling first frees ComboBoxEdit18 whenever the selection moves away from index 2.
        ComboBoxEdit18.Enabled = True
        If ComboBoxEdit17.SelectedIndex = 2 Then '模板条件下，强制耐久

            ' Changing the index here can also raise ComboBoxEdit18's handler, which works out the
            ' same coefficient again.
            ComboBoxEdit18.SelectedIndex = 0
            ComboBoxEdit18.Enabled = False
        End If
        GetXisu_JSJ() '取水泥净浆系数
    End Sub

    Private Sub ComboBoxEdit18_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit18.SelectedIndexChanged
        GetXisu_JSJ() '取水泥净浆系数
    End Sub
    ''' <summary>
    ''' Index 0 gives 0.8 or 0.4 and index 1 gives 0.9 or 0.5, the first value when ComboBoxEdit18
    ''' is at 0. Index 2 gives 1.0 whatever ComboBoxEdit18 holds. Any other index, such as -1 with
    ''' nothing chosen, leaves the text unchanged.
    ''' </summary>
    Private Sub GetXisu_JSJ()
        Select Case ComboBoxEdit17.SelectedIndex
            Case 0
                If ComboBoxEdit18.SelectedIndex = 0 Then ''养护条件
                    PopupContainerEdit8.Text = "0.8"
                Else
                    PopupContainerEdit8.Text = "0.4"
                End If
            Case 1
                If ComboBoxEdit18.SelectedIndex = 0 Then ''养护条件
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
