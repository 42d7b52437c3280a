' Runs one beam calculation module. On load it sets the shared module sign, loads its picture and
' prepares its controls. Calc saves the form's data to a file and runs the external JS.exe engine
' with argument 31. When the engine leaves a result file, Calc writes the calculation book and
' then deletes the result files. Choosing an item in ComboBoxEdit1 fills a preset value into
' PopupContainerEdit8.
Partial Public Class frmPanKouBeam
    Inherits BaseForm

    Public WithEvents ButtonEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ButtonEdit4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ButtonEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit21 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit22 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit23 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit26 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit24 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit27 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents FrmSecondMatterSel1 As frmSecondMatterSel

    Private Sub frmPanKouBeam_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The module sign is a shared global, so it is set again on each load, before the picture
        ' and controls are prepared.
        glngModSign = 1
        loadpic()
        setControl()
    End Sub

    Public Overrides Sub Calc(calType As Integer)
        UpdateData(True, Me)
        ' The shared return value is cleared so that nothing from an earlier run carries into this
        ' one.
        gstrReturnVal = ""

        Dim strCmd As String
        Dim blnResult As Boolean
        blnResult = SaveDataToFile()
        If blnResult Then

            ' Any old result file is deleted first, so a file found after the engine runs can only
            ' have come from this run.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            strCmd = app.path() & "\JS.exe 31"
            ' Shell waits for the engine to exit; with no file after the 500 ms pause there is no
            ' report and no message.
            Shell(strCmd, AppWinStyle.MinimizedFocus, True)
            Threading.Thread.Sleep(500)
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' With calType 1 in table mode, only a message is shown; every other case writes
                ' the same book with code 41.
                If calType = 1 Then
                    If gblnTable Then
                        MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                    Else
                        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 41, Me)
                    End If
                Else
                    gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 41, Me)
                End If
                If Dir(getCFGPath() & "CAL_TPANKOU.dat") <> "" Then Kill(getCFGPath() & "CAL_TPANKOU.dat")
                ' This file was found above, so it is deleted without a further check.
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Indexes 0, 1 and 2 give 0.4, 0.5 and 1.0. Any other index leaves the text as it is, but
        ' the popup still closes.
        Select Case ComboBoxEdit1.SelectedIndex
            Case 0
                PopupContainerEdit8.Text = "0.4"
            Case 1
                PopupContainerEdit8.Text = "0.5"
            Case 2
                PopupContainerEdit8.Text = "1.0"
        End Select
        PopupContainerEdit8.ClosePopup()
    End Sub
End Class
