' Runs one calculation for this form, wires its input checks, and keeps a derived coefficient in
' step with two combo boxes. Calc moves control values into data, validates them, saves them, and
' runs the external JS.exe with code 707. It writes a report only if the engine leaves
' CAL_XXXX.DAT behind, then deletes the working files. The combo handlers share GetXisu_JSJ, which
' writes the coefficient into PopupContainerEdit8.
Imports System.Threading

Partial Public Class frmLunKouBeamA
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
    Public WithEvents BeamKua As DevExpress.XtraEditors.TextEdit
    Public WithEvents NKuaHX As DevExpress.XtraEditors.TextEdit
    Public WithEvents NKuaZX As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' glngModSign is set to 1 before the sketch is drawn and the controls are set up.
    ''' </summary>
    Private Sub frmLunKouBeam_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        glngModSign = 1        '输入模块标志 1-单层输入模块
        DrawWMFPic()
        setControl()
    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        ' Any runtime error, such as a failed delete or launch, stops the calculation and is shown
        ' to the user.
        On Error GoTo CalcErr
        ' The copy happens before CheckData, so its index-1 spacing comparison sees equal values
        ' when Calc runs.
        If ComboBoxEdit2.SelectedIndex = 1 Then ButtonEdit4.Text = ComboBoxEdit7.Text                                       '当梁底支撑为独立钢管支撑的时候，立杆梁跨度方向的间距与梁底支撑顶托梁间距保持一致

        UpdateData(True, Me)
        ' If either check fails, Calc ends before anything is saved or launched. SlabCheckData is
        ' not reached when CheckData fails, so its messages are not shown then.
        If Not CheckData() Then Exit Sub                          '检查数据
        If Not SlabCheckData() Then Exit Sub

        gstrReturnVal = ""                  '计算返回代码
        DrawWMFPic()                        '计算简图
        '将数据存盘
        If SaveDataToFile() Then
            ' Removing the old result file first means the later Dir$ test can only find a file
            ' written by this run.
            If Dir$(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            Dim strFileName As String = app.path & "\JS.exe 707"
            ' Shell waits for JS.exe to finish before the result file is checked. If the engine
            ' has not written CAL_XXXX.DAT, no report is written.
            Shell(strFileName, vbMinimizedFocus, True)
            Thread.Sleep(500)

            If Dir$(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' For calType 1 with gblnTable set, the user is told tables are unavailable and no
                ' report is written. Every other case writes the same report.
                If calType = 1 Then                   '含表格的计算书
                    If gblnTable Then
                        MsgBox("该模块暂不提供表格式计算书功能。", vbOKOnly Or vbExclamation, "计算书")
                    Else
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 50, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 50, Me, "")
                End If

                '删除数据文件
                If Dir$(getCFGPath() & "CAL_TLKBEAMA.dat") <> "" Then Kill(getCFGPath() & "CAL_TLKBEAMA.dat")
                If Dir$(getCFGPath() & "yCAL_BEAM_H.WMF") <> "" Then
                End If
                ' The result file is deleted only after the report is written.
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If
        Exit Sub
CalcErr:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "计算书")
    End Sub

    ''' <summary>
    ''' Every rule is checked even after one fails, so several messages can appear and focus ends on
    ''' the last failing control. Val turns blank or non-numeric text into 0, so "abc" fails the
    ''' greater-than-zero test.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim myReturn As Boolean
        myReturn = True

        If Val(TextEdit1.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit1.Focus()
            myReturn = False
        End If
        If Val(TextEdit10.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit10.Focus()
            myReturn = False
        End If
        If Val(TextEdit16.Text) <= 0 Then
            MsgBox("该参数需填入大于0的数值！")
            TextEdit16.Focus()
            myReturn = False
        End If
        ' Only support type 1 requires the two spacings to match; other indices skip this rule.
        Select Case ComboBoxEdit2.SelectedIndex
            Case 1
                If c2dbl(ComboBoxEdit7.Text) <> c2dbl(ButtonEdit4.Text) Then
                    MsgBox("立杆梁跨度方向的间距与梁底支撑顶托梁间距要相等!", MsgBoxStyle.OkOnly, "提示")
                    ButtonEdit4.Focus()
                    myReturn = False
                End If
        End Select


        Return myReturn
    End Function
    ''' <summary>
    ''' Val("1.5") gives 1.5, which is below 2 and fails. A short side of 6 with a long side of 4
    ''' fails, while equal sides pass.
    ''' </summary>
    Private Function SlabCheckData() As Boolean
        Dim myReturn As Boolean
        myReturn = True

        If Val(FLDays.Text) < 2 Then
            MsgBox("每标准层施工天数至少为2天！")
            FLDays.Focus()
            myReturn = False
        End If


        If Val(FLWidthRatio.Text) > Val(FLLength.Text) Then
            MsgBox("计算楼板的短边长度不应大于长边长度！")
            FLWidthRatio.Focus()
            myReturn = False
        End If


        Return myReturn
    End Function

    ''' <summary>
    ''' ComboBoxEdit3 is re-enabled on each change, so leaving index 2 unlocks it again. Index 2
    ''' pins it to its first entry before the coefficient is recomputed.
    ''' </summary>
    Private Sub ComboBoxEdit17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ComboBoxEdit3.Enabled = True
        If ComboBoxEdit17.SelectedIndex = 2 Then
            ComboBoxEdit3.SelectedIndex = 0
            ComboBoxEdit3.Enabled = False
        End If
        GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        GetXisu_JSJ()
    End Sub
    ''' <summary>
    ''' Index 0 of ComboBoxEdit17 gives 0.8 or 0.4, and index 1 gives 0.9 or 0.5, depending on
    ''' whether ComboBoxEdit3 is at index 0. For example, 1 and 1 give "0.5". Index 2 gives 1.0
    ''' whatever ComboBoxEdit3 holds. Any other index, such as -1, leaves the text unchanged, but
    ''' the popup is still closed.
    ''' </summary>
    Private Sub GetXisu_JSJ()
        Select Case ComboBoxEdit17.SelectedIndex
            Case 0
                If ComboBoxEdit3.SelectedIndex = 0 Then
                    PopupContainerEdit8.Text = "0.8"
                Else
                    PopupContainerEdit8.Text = "0.4"
                End If
            Case 1
                If ComboBoxEdit3.SelectedIndex = 0 Then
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
