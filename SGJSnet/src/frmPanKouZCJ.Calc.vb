' Runs a calculation for this input form through an external engine and turns its result into a
' calculation book. On load it sets the shared module flag, then calls loadpic and setControl.
' Calc copies the form into Data, validates and saves it, then runs JS.exe with argument 32 and
' waits for it. It then writes the book only if the engine left CAL_XXXX.DAT in the config folder.
' The DevExpress controls declared here are the form's inputs.
Partial Public Class frmPanKouZCJ
    Inherits SGJSnet.BaseForm

#Region "Windows 窗体设计器生成的代码"

    Public WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit21 As DevExpress.XtraEditors.TextEdit
    Public WithEvents FrmSecondMatterSel1 As SGJSnet.frmSecondMatterSel
    Public WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents TextEdit26 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit27 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit28 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit15 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents BeamKua As DevExpress.XtraEditors.TextEdit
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

#End Region

    Private Sub frmPanKouZCJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before loadpic and setControl, so it already holds 1 if either of them reads it.
        glngModSign = 1
        Call loadpic()
        Call setControl()
    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        ' Called before any check or save, so SlabCheckData and SaveDataToFile see the form's
        ' current values.
        Data.UpdateData(True, Me)
        ' Cleared at the start of every run, so no value is left over from an earlier calculation.
        gstrReturnVal = ""
        Dim strfile As String
        ' If the data fail validation, nothing is saved, deleted or run.
        If Not SlabCheckData() Then Exit Sub
        If SaveDataToFile() = True Then
            ' Deletes any earlier result first, so the existence check after the run can only find
            ' a file written by this run of JS.exe.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            strfile = app.path & "\JS.exe 32"
            ' Passing True as the Wait argument blocks this thread until JS.exe exits.
            Shell(strfile, AppWinStyle.MinimizedFocus, True)
            ' Shell waits for JS.exe to finish, then this fixed 500 ms pause follows. If the engine
            ' wrote no file, the check below finds none and nothing is written, with no message.
            Threading.Thread.Sleep(500)
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' Only calType 1 with gblnTable set shows the warning instead of a book. Every
                ' other case writes the same book.
                If calType = 1 Then
                    If gblnTable Then
                        MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                    Else
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 42, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 42, Me, "")
                End If
                If Dir(getCFGPath() & "CAL_TPANKOUZCJ.dat") <> "" Then
                End If

            End If

        End If
    End Sub
End Class
