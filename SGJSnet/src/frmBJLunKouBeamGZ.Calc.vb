' Drives a beam calculation form. On load it draws the picture and sets up the controls. Calc
' validates the inputs, builds a comma-separated list of distances, saves the data and runs
' JS.exe; if that run leaves CAL_XXXX.DAT behind, it writes the report through gclsOutPut and then
' deletes the work files. CheckData and SlabCheckData must both pass before anything is saved or
' run. Changing ComboBoxEdit17 or ComboBoxEdit18 refills PopupContainerEdit8 with a factor chosen
' from the two selections.
Imports TXTLib
Imports DevExpress.Tutorials
Imports DevExpress.XtraEditors
Partial Public Class frmBJLunKouBeamGZ
    Inherits BaseForm

    Public WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents IfSheer As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents BeamKua As DevExpress.XtraEditors.TextEdit
    Public WithEvents NKuaHX As DevExpress.XtraEditors.TextEdit
    Public WithEvents NKuaZX As DevExpress.XtraEditors.TextEdit
    Public WithEvents X_t As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Fai As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_t As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_Fai As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Mat As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_Mat As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can attach their SelectedIndexChanged
    ''' handlers.
    ''' </summary>
    Public WithEvents ComboBoxEdit18 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub frmLunKouBeam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngModSign = 1

        Call DrawWMFPic()
        Call setControl()

    End Sub
    ''' <summary>
    ''' 计算方法
    ''' </summary>
    ''' <param name="calType"></param>
    ''' <remarks></remarks>
    Public Overrides Sub Calc(ByVal calType As Integer)
        ' Any runtime error stops the calculation and its description is shown to the user.
        On Error GoTo ErrHandler

        ' The copy happens before validation, so with index 1 the equality check in CheckData
        ' compares ButtonEdit4 against the value just copied from ComboBoxEdit7.
        If Me.ComboBoxEdit2.SelectedIndex = 1 Then '如果是"按梁跨度方向间距"
            ButtonEdit4.Text = Me.ComboBoxEdit7.Text  '将"立杆梁跨度方向间距"赋值到"梁底支撑顶托梁长度方向间距"
        End If

        UpdateData(True, Me)
        If Not CheckData() Then Exit Sub
        If Not SlabCheckData() Then Exit Sub
        ' If this check fails, frmMsg is shown and nothing is drawn, saved or run.
        If Not MdiMain.gUpdateCheck("v6.0") Then
            frmMsg.ShowDialog()
            Exit Sub
        End If
        gstrReturnVal = ""

        '产生三维线(wmf文件)
        Call DrawWMFPic()
        Dim K As Integer
        mstrDisSave = ""
        ' The first distance in mm is half of the amount by which TextEdit23 exceeds TextEdit14;
        ' when the SpinEdit3 count is 1, it is half of TextEdit23 instead. Example: values 1.5 and
        ' 0.5 with a count of 3 give 500, and the loop then adds two gaps of Int(0.5*1000/2) =
        ' 250, giving "500,250,250".
        mstrDisSave = (c2dbl(TextEdit23.Text) - c2dbl(TextEdit14.Text)) * 1000 / 2  '计算跨内距梁边距离mm
        If CInt(SpinEdit3.Text) = 1 Then
            mstrDisSave = c2dbl(TextEdit23.Text) * 1000 / 2
        End If

        ' Runs count minus one times and appends one equal gap each time; Int drops any fraction,
        ' so uneven gaps are rounded down. With a count of 1 the loop is skipped.
        For K = 1 To CInt(SpinEdit3.Text) - 1

            mstrDisSave = mstrDisSave & "," & Int(c2dbl(TextEdit14.Text) * 1000 / (CInt(SpinEdit3.Text) - 1))  '杆件的位置
        Next

        '把输入的参数信息存到文件CAL_XXXX.DAT中
        If SaveDataToFile() Then
            ' Removing any old CAL_XXXX.DAT first means that a file found after JS.exe returns was
            ' produced by this run.
            If Dir(getCFGPath & "CAL_XXXX.DAT", 0) <> "" Then
                Kill(getCFGPath & "CAL_XXXX.DAT")
            End If

            Dim strExeName As String
            strExeName = app.path & "\JS.exe 709"
            ' Shell waits for JS.exe to finish. If the file is not there after that, no report
            ' is written and nothing is shown.
            Call Shell(strExeName, AppWinStyle.MinimizedFocus, True)
            ' Pauses half a second after JS.exe returns, before checking for its output.
            System.Threading.Thread.Sleep(500)

            If Dir(getCFGPath & "CAL_XXXX.DAT", 0) <> "" Then

                '调用计算结果处理

                If calType = 1 Then
                    If gblnTable Then
                        MsgBox("该模块暂不提供表格式计算书功能。", vbExclamation, "计算书")
                    Else
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 61, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 61, Me, "")

                End If

                If Dir(getCFGPath & "CAL_TLKBEAMA.dat", 0) <> "" Then
                    Kill(getCFGPath & "CAL_TLKBEAMA.dat")
                End If


                If Dir(getCFGPath & "yCAL_BEAM_H.WMF", 0) <> "" Then
                End If



                ' Deleted after the report so the next Calc starts without this run's output.
                Kill(getCFGPath & "CAL_XXXX.DAT")
            End If

        End If
        ' Keeps the normal path from running into the error handler.
        Exit Sub
ErrHandler:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "提示")

    End Sub
    ''' <summary>
    ''' 校验数据
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CheckData() As Boolean
        ' Every check runs even after one fails, so several messages can appear and the last
        ' failing control keeps the focus. Val reads text that does not start with a number as 0,
        ' so empty or non-numeric fields fail the greater-than-zero checks.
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
            Case 1    '按梁跨度方向间距布置
                If c2dbl(ComboBoxEdit7.Text) <> c2dbl(ButtonEdit4.Text) Then
                    MsgBox("立杆梁跨度方向的间距与梁底支撑顶托梁间距要相等!", MsgBoxStyle.OkOnly, "提示")
                    ButtonEdit4.Focus()
                    CheckData = False
                End If
        End Select
        Return CheckData
    End Function
    ''' <summary>
    ''' 校验楼板数据
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SlabCheckData() As Boolean
        SlabCheckData = True
        ' Both checks always run, as in CheckData. The second compares FLWidthRatio with FLLength
        ' as numbers, and equal values pass.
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
        Return SlabCheckData

    End Function


    Private Sub ComboBoxEdit17_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ComboBoxEdit18.Enabled = True
        ' Choosing index 2 fixes ComboBoxEdit18 at its first entry and locks it; any other choice
        ' unlocks it.
        If ComboBoxEdit17.SelectedIndex = 2 Then ComboBoxEdit18.SelectedIndex = 0 : ComboBoxEdit18.Enabled = False
        Call GetXisu_JSJ()

    End Sub

    Private Sub ComboBoxEdit18_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit18.SelectedIndexChanged
        Call GetXisu_JSJ()
    End Sub

    Private Sub GetXisu_JSJ()
        ' Index 0 of ComboBoxEdit18 picks the higher factor of each pair. Index 2 of
        ' ComboBoxEdit17 gives 1.0 whatever ComboBoxEdit18 holds, and a selection outside 0 to 2
        ' leaves the text unchanged.
        Select Case ComboBoxEdit17.SelectedIndex
            Case 0  '单独使用租赁扣件式脚手架  0.8或0.4
                If ComboBoxEdit18.SelectedIndex = 0 Then PopupContainerEdit8.Text = "0.8" Else PopupContainerEdit8.Text = "0.4"
            Case 1  '单独使用承插型钢管脚手架  0.9或0.5
                If ComboBoxEdit18.SelectedIndex = 0 Then PopupContainerEdit8.Text = "0.9" Else PopupContainerEdit8.Text = "0.5"
            Case 2  '自定义
                PopupContainerEdit8.Text = "1.0"
        End Select
        PopupContainerEdit8.ClosePopup()

    End Sub
End Class
