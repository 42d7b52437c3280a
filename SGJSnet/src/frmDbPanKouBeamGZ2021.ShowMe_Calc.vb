' Runs a formwork support calculation from this form, for one of four standards picked by the
' caller. ShowMe sets the title, the standard label and glngSign, and then shows the form inside
' the main MDI window. Calc validates the inputs, builds a comma-separated distance list in
' mstrDisSave and saves the data. It then runs JS.exe with the PKBEAMGZ argument and writes a
' report only if the result file CAL_XXXX.DAT appears. The two combo handlers share GetXisu_JSJ,
' which fills a coefficient into PopupContainerEdit8.
Imports DevExpress.XtraEditors
Imports System.Threading
Imports Microsoft.VisualBasic.FileIO
Imports System.IO

Partial Public Class frmDbPanKouBeamGZ2021
    Inherits BaseForm

    ''' <summary>
    ''' These controls are declared WithEvents so that handlers in this class, such as the two
    ''' SelectedIndexChanged handlers, can bind to them through Handles clauses.
    ''' </summary>
    Public WithEvents BeamKua As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit23 As DevExpress.XtraEditors.ButtonEdit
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
    Public WithEvents TextEdit30 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub frmPanKouBeamGZ2021_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        glngModSign = 1
        DrawWMFPic()

        setControl()

    End Sub

    ''' <summary>
    ''' A lngSign of 1 to 4 maps to glngSign 101 to 104. Any other value falls back to the same
    ''' settings as 1.
    ''' </summary>
    Public Function ShowMe(Optional lngSign As Long = 1) As Boolean
        glngModSign = 1
        DrawWMFPic()

        setControl()
        If lngSign = 1 Then
            Me.Text = "插卡型楼板模板支架计算(T/CCES 37-2022)"
            Me.Label58.Text = "建筑施工插卡型钢管脚手架安全技术规程T/CCES 37-2022 "
            glngSign = 101
        ElseIf lngSign = 2 Then
            Me.Text = "轮扣式楼板模板支架计算(山东版)"
            Me.Label58.Text = "建筑施工承插型轮扣式模板支架安全技术标准DB37/T 5008-2022 "
            glngSign = 102
        ElseIf lngSign = 3 Then
            Me.Text = "盘扣式楼板模板支架计算(江苏版)"
            Me.Label58.Text = "建筑施工承插型盘扣式钢管支架安全技术规程DB32T 4073-2021 "
            glngSign = 103
        ElseIf lngSign = 4 Then
            Me.Text = "轮扣式楼板模板支架计算(浙江版)"
            Me.Label58.Text = "建筑施工承插型轮扣式钢管模板支架技术规程DB33T 1221-2020 "
            glngSign = 104
        Else
            Me.Text = "插卡型楼板模板支架计算(T/CCES 37-2022)"
            Me.Label58.Text = "建筑施工插卡型钢管脚手架安全技术规程T/CCES 37-2022 "
            glngSign = 101
        End If
        Me.MdiParent = SGJSnet.MdiMain.frmM
        Me.Show()
    End Function

    Public Overrides Sub Calc(calType As Integer)
        ' Copying ButtonEdit3 into ButtonEdit4 here, before validation, means the equality check
        ' that CheckData applies for index 1 will pass.
        If Me.ComboBoxEdit2.SelectedIndex = 1 Then
            Me.ButtonEdit4.Text = Me.ButtonEdit3.Text
        End If

        Data.UpdateData(True, Me)
        gstrReturnVal = ""
        If Not CheckData() Then Exit Sub
        Dim intGuiFan As Integer = CInt(Val(Data.getdata(Data.FindValue("盘扣式规范选择", ""))))
        ' Choosing standard option 2 is blocked while gUpdateCheck returns False. In that case
        ' only frmMsg is shown.
        If (MdiMain.gUpdateCheck("v6.0") = False) And (intGuiFan = 2) Then
            frmMsg.ShowDialog()
            Exit Sub
        End If
        '重新绘制CAD图
        DrawWMFPic()
        mstrDisSave = ""

        ' Example: TextEdit23 = 3.0, TextEdit14 = 2.4 and SpinEdit3 = 4 give 300 first. The loop
        ' then appends three values of Int(2400/3) = 800, giving "300,800,800,800". With SpinEdit3
        ' = 1 the first value becomes 1500 and the loop does not run.
        mstrDisSave = (c2dbl(Me.TextEdit23.Text) - c2dbl(Me.TextEdit14.Text)) * 1000 / 2
        If CInt(Me.SpinEdit3.Text) = 1 Then mstrDisSave = c2dbl(Me.TextEdit23.Text) * 1000 / 2

        For i As Integer = 1 To CInt(Me.SpinEdit3.Text) - 1
            mstrDisSave = mstrDisSave & "," & Int(c2dbl(Me.TextEdit14.Text) * 1000 / (CInt(Me.SpinEdit3.Text) - 1))

        Next

        If Not SaveDataToFile() Then Exit Sub
        ' Deleting any old result before the run means that, afterwards, the file's existence
        ' shows that this run produced it.
        If Not (Dir(getCFGPath() + "CAL_XXXX.DAT") = "") Then Kill(getCFGPath() + "CAL_XXXX.DAT")
        Dim strFileNameTemp As String = app.path() + "\JS.exe PKBEAMGZ"
        ' The engine is run and waited on until it exits. A report follows only if the result file
        ' exists after the 500 ms pause that follows.
        Shell(strFileNameTemp, AppWinStyle.MinimizedFocus, True)
        System.Threading.Thread.Sleep(500)

        If Not (Dir(getCFGPath() + "CAL_XXXX.DAT") = "") Then

            ' For calType 1 in table mode, a message is shown instead of a report. Every other
            ' case writes report 406.
            If calType = 1 Then
                If gblnTable = True Then
                    MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                Else
                    gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 406, Me, "")
                End If
            Else
                gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 406, Me, "")
            End If


            ' Both result files are removed after reporting, so that a later run cannot pick up
            ' this run's output.
            If Not (Dir(getCFGPath() + "CAL_TPANKOUBEAMNEW.dat") = "") Then Kill(getCFGPath() + "CAL_TPANKOUBEAMNEW.dat")
            Kill(getCFGPath() + "CAL_XXXX.DAT")
        End If


    End Sub
    ''' <summary>
    ''' Every check runs, even after one has failed. Each failing field shows a message and takes
    ''' focus, so the last failure keeps the focus. Text that Val cannot parse counts as 0 and
    ''' fails.
    ''' </summary>
    Private Function CheckData() As Boolean
        CheckData = True

        If Val(TextEdit3.Text) <= 0 Then : MsgBox("该参数需填入大于0的数值！") : TextEdit3.Focus() : CheckData = False : End If
        If Val(TextEdit4.Text) <= 0 Then : MsgBox("该参数需填入大于0的数值！") : TextEdit4.Focus() : CheckData = False : End If
        If Val(TextEdit25.Text) <= 0 Then : MsgBox("该参数需填入大于0的数值！") : TextEdit25.Focus() : CheckData = False : End If

        Select Case ComboBoxEdit2.SelectedIndex
            Case 1
                If c2dbl(ButtonEdit3.Text) <> c2dbl(ButtonEdit4.Text) Then : MsgBox("立杆梁跨度方向的间距与梁底支撑顶托梁间距要相等!", , "提示") : ButtonEdit4.Focus() : CheckData = False : End If
        End Select

        Return CheckData
    End Function


    Private Sub ComboBoxEdit17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ComboBoxEdit4.Enabled = True
        ' Index 2 forces ComboBoxEdit4 to its first entry and locks it, because GetXisu_JSJ
        ' ignores ComboBoxEdit4 for that index.
        If ComboBoxEdit17.SelectedIndex = 2 Then ComboBoxEdit4.SelectedIndex = 0 : ComboBoxEdit4.Enabled = False
        Call GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        Call GetXisu_JSJ()
    End Sub

    ''' <summary>
    ''' ComboBoxEdit17 index 0 gives 0.8 or 0.4, and index 1 gives 0.9 or 0.5, depending on whether
    ''' ComboBoxEdit4 is at index 0. Index 2 always gives 1.0. Any other index leaves the text
    ''' unchanged, but the popup is still closed.
    ''' </summary>
    Private Sub GetXisu_JSJ()
        Select Case ComboBoxEdit17.SelectedIndex '2021新规范和老规范不一样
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
