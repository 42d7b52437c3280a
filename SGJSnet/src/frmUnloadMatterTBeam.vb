Imports UniteText
Imports Xceed.Words.NET
Imports GarlaVik
Imports System.Math

Partial Public Class frmUnloadMatterTBeam
    Inherits BaseForm

    Public WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit21 As DevExpress.XtraEditors.TextEdit
    Public WithEvents FrmSecondMatterSel1 As frmSecondMatterSel
    Public WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents TextEdit27 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit28 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit15 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents CheckFloor As DevExpress.XtraEditors.CheckEdit
    Public WithEvents FLLength As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLThickness As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLWidthRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLSteelRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLDays As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLConLevel As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents FLSteelLevel As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_t As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Fai As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Mat As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_t As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_Fai As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_Mat As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit18 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Public WithEvents g_dynamicCoeff As DevExpress.XtraEditors.TextEdit
    Public WithEvents g_dynamicLoad As DevExpress.XtraEditors.TextEdit

    Private Sub frmUnloadMatterTBeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' glngModSign is set before loadpic and setControl run, so both of those calls see the
        ' value 1.
        glngModSign = 1

        loadpic()
        Call setControl()
    End Sub

    ' ## 函数名称: Calc
    ' ## 函数功能: 计算函数
    Public Overrides Sub Calc(ByVal calType As Integer)
        ' Copies the control values into Data before anything reads them; the qinfo lookup below
        ' reads Data, not the controls.
        Call Data.UpdateData(True, Me) '更新数据
        gstrReturnVal = "" ' 运行计算时，该值设置为"",当运行命令遇到计算命令时使用该变量
        If SlabCheckData() = False Then Exit Sub

        Dim CommandLine As String

        Dim qinfo = CInt(Val(Data.getdata(Data.FindValue("盘扣式规范选择", ""))))
        ' When qinfo is 2 and gUpdateCheck returns False, frmMsg is shown and nothing is saved or
        ' run.
        If gUpdateCheck("v6.0") = False And qinfo = 2 Then
            frmMsg.ShowDialog()
            Exit Sub
        End If

        If SaveDataToFile() = True Then
            ' The old result file is deleted first, so its presence after the engine runs shows
            ' that this run produced it.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Call Kill(getCFGPath() & "CAL_XXXX.DAT") '删除
            CommandLine = app.path & "\" & "JS.exe PKZCJ"
            ' Wait is True, so Shell returns only after JS.exe has finished.
            Call Shell(CommandLine, AppWinStyle.MinimizedFocus, True, -1)

            ' The result file is checked once the engine has finished, after a further half second.
            Threading.Thread.Sleep(500)  '暂停0.5秒
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' Only calType 1 combined with gblnTable gives the message and no book; every
                ' other case writes the same book with code 404.
                If calType = 1 Then
                    If gblnTable Then
                        MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                    Else
                        Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 404, Me, "")
                    End If
                Else
                    Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 404, Me, "")
                End If

                If Dir(getCFGPath() & "CAL_TPANKOUZCJ.dat") <> "" Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both checks always run, with no early exit, so both messages can appear and focus ends on
    ''' the last failing field. Val turns empty or non-numeric text into 0, so a blank FLDays fails
    ''' the first check. If FLWidthRatio is 6 and FLLength is 4, the second check fails.
    ''' </summary>
    Private Function SlabCheckData() As Boolean
        SlabCheckData = True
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
    End Function

    Private Sub ComboBoxEdit17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ' The second combo is re-enabled first, so moving away from index 2 makes it usable again.
        ComboBoxEdit18.Enabled = True
        If ComboBoxEdit17.SelectedIndex = 2 Then
            ' Setting SelectedIndex can raise ComboBoxEdit18's own handler, so GetXisu_JSJ may run
            ' twice. Both runs give the same text.
            ComboBoxEdit18.SelectedIndex = 0
            ComboBoxEdit18.Enabled = False
        End If
        GetXisu_JSJ()
    End Sub


    Private Sub ComboBoxEdit18_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit18.SelectedIndexChanged
        GetXisu_JSJ()
    End Sub

    ''' <summary>
    ''' Maps the two selections to a coefficient. Index 0 of ComboBoxEdit17 gives 0.8, or 0.4 when
    ''' ComboBoxEdit18 is not at index 0. Index 1 gives 0.9 or 0.5 in the same way, and index 2
    ''' gives 1.0 whatever ComboBoxEdit18 holds. For example, indexes 1 and 1 give "0.5".
    ''' </summary>
    Private Sub GetXisu_JSJ()
        Select Case ComboBoxEdit17.SelectedIndex
            Case 0
                If ComboBoxEdit18.SelectedIndex = 0 Then
                    PopupContainerEdit3.Text = "0.8"
                Else
                    PopupContainerEdit3.Text = "0.4"
                End If
            Case 1
                If ComboBoxEdit18.SelectedIndex = 0 Then
                    PopupContainerEdit3.Text = "0.9"
                Else
                    PopupContainerEdit3.Text = "0.5"
                End If
            Case 2
                PopupContainerEdit3.Text = "1.0"
        End Select
        ' Any other index, such as -1 for no selection, leaves the text as it was, but the popup
        ' is still closed.
        PopupContainerEdit3.ClosePopup()
    End Sub


End Class
