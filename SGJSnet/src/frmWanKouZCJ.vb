' Collects the form's input, checks it, saves it to file and runs the external JS.exe engine with
' argument 703, then builds the report when the engine leaves CAL_XXXX.DAT behind. Calc runs the
' steps in order: field checks, slab checks, Data.UpdateData, SaveDataToFile, engine, output. The
' two combo-box handlers keep ComboBoxEdit1 consistent with ComboBoxEdit4 and call GetXisu_JSJ
' after either changes. Results reach WriteBook through shared globals such as gblnTable and
' gclsOutPut.
Option Strict Off
Imports SGJS.Calculate
Imports DevExpress.XtraEditors
Imports SGJSnet.mdlPublic
Partial Public Class frmWanKouZCJ
    Inherits BaseForm

    Public WithEvents ButtonEdit8 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents TextEdit17 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit21 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit18 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit22 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit26 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit20 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents BeamKua As DevExpress.XtraEditors.TextEdit
    Public WithEvents CheckFloor As DevExpress.XtraEditors.CheckEdit
    Public WithEvents FLLength As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLThickness As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLWidthRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLSteelRatio As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLDays As DevExpress.XtraEditors.TextEdit
    Public WithEvents FLConLevel As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents FLSteelLevel As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub frmPanKouZCJ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The global glngModSign is set to 1 before loadpic and setControl run.
        glngModSign = 1
        loadpic()

        setControl()
    End Sub
    ''' <summary>
    ''' Each check or save step that fails ends the routine before the engine starts, so JS.exe only
    ''' runs on input that passed both checks and was saved.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)

        ' Any runtime error below jumps to CalcError, which shows the error message and stops the
        ' routine.
        On Error GoTo CalcError
        Dim file As String

        If Not CheckData() Then Exit Sub
        If Not SlabCheckData() Then Exit Sub

        ' The form's values are pushed into Data before SaveDataToFile writes them out, so the
        ' saved file reflects what is on screen.
        Data.UpdateData(True, Me)
        gstrReturnVal = ""

        If (SaveDataToFile() = False) Then
            Exit Sub
        End If

        Dim cmd As String
        file = "CAL_XXXX.DAT"
        ' Any CAL_XXXX.DAT left over from an earlier run is deleted first, so finding it
        ' afterwards means this engine run produced it.
        If Dir(getCFGPath() & file, FileAttribute.Normal) <> "" Then Kill(getCFGPath() & file)
        cmd = app.Path & "\JS.exe 703"
        ' Shell with Wait set to True returns only after the engine has exited.
        Call Shell(cmd, AppWinStyle.MinimizedFocus, True)
        ' A short pause follows the engine's exit before CAL_XXXX.DAT is checked.
        System.Threading.Thread.Sleep(500)
        If Dir(getCFGPath() & file, FileAttribute.Normal) <> "" Then
            ' With calType 1 and gblnTable set, only a message is shown and no report is written.
            ' Every other case calls WriteBook with the same arguments.
            If calType = 1 Then
                If gblnTable = True Then
                    MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                Else
                    Call gclsOutPut.WriteBook(app.Path & "\bmp\", app.Path & "\", 48, Me, "")
                End If
            Else
                Call gclsOutPut.WriteBook(app.Path & "\bmp\", app.Path & "\", 48, Me, "")
            End If
            If Dir(getCFGPath() & "CAL_TWANKOUZCJ.dat", FileAttribute.Normal) <> "" Then

            End If
        End If
        Exit Sub
CalcError:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "计算书")
    End Sub
    ''' <summary>
    ''' Stops at the first failing field, shows a message and moves focus there. Val returns 0 for
    ''' non-numeric text, so an empty TextEdit5 fails the 0.001 minimum.
    ''' </summary>
    Private Function CheckData() As Boolean
        CheckData = False
        If Val(TextEdit5.Text) < 0.001 Then
            MsgBox("面板计算长度应大于0!", vbOKOnly, "提示")
            TextEdit5.Focus()
            Exit Function
        End If

        ' Both bounds are inclusive: 0.2 and 0.65 pass, while 0.7 or 0.1 fail.
        If Val(TextEdit10.Text) < 0.2 Or Val(TextEdit10.Text) > 0.65 Then
            MsgBox("依据规范，立杆伸出至模板支撑点长度a应满足：0.2≤a≤0.65，请重新输入！", vbOKOnly, "提示")
            TextEdit10.Focus()
            Exit Function
        End If

        CheckData = True
    End Function
    ''' <summary>
    ''' Unlike CheckData, both tests always run, so two messages can appear. Focus then ends on
    ''' FLWidthRatio.
    ''' </summary>
    Private Function SlabCheckData() As Boolean
        SlabCheckData = True
        ' "1" fails and "2" passes. Blank text reads as 0 and fails.
        If Val(FLDays.Text) < 2 Then
            MsgBox("每标准层施工天数至少为2天！", )
            FLDays.Focus()
            SlabCheckData = False
        End If
        ' FLWidthRatio 6 against FLLength 4 fails. Equal values pass.
        If Val(FLWidthRatio.Text) > Val(FLLength.Text) Then
            MsgBox("计算楼板的短边长度不应大于长边长度！", )
            FLWidthRatio.Focus()
            SlabCheckData = False
        End If
        SlabCheckData = SlabCheckData
    End Function

    ''' <summary>
    ''' Index 2 locks ComboBoxEdit1 at its first entry. Any other index unlocks it, and the
    ''' coefficients are then recomputed.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        ComboBoxEdit1.Enabled = True
        If ComboBoxEdit4.SelectedIndex = 2 Then
            ComboBoxEdit1.SelectedIndex = 0
            ComboBoxEdit1.Enabled = False
        End If

        Call GetXisu_JSJ()

    End Sub

    ''' <summary>
    ''' A change to ComboBoxEdit1 alone also triggers a recomputation through GetXisu_JSJ.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Call GetXisu_JSJ()

    End Sub

End Class
