' Code for a climbing-scaffold calculation form that loads its inputs, validates them and passes
' them on. Load pushes stored values into the controls with Data.UpdateData(False, Me). Calc and
' CalSPFrame call Data.UpdateData(True, Me) before any value is read back through Data.FindValue
' and getdata. The save routines write those values, one per line, to .DAT files under the CFG
' path. CalSPFrame then starts JS.exe to read the frame file. Three section-type combo boxes each
' refill a matching member-size combo box through SetComboFlat.
Imports SGJSnet.mdlPublic
Imports System.IO
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmClingJSJ_YN
    Inherits BaseForm

    ''' <summary>
    ''' The extra editors are public and declared WithEvents, so other code can reach them and
    ''' handlers can attach to them with Handles clauses.
    ''' </summary>
    Public WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit28 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit47 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit51 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit52 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit53 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit54 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit55 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit

    ''' <summary>
    ''' Sets the caption and makes the form an MDI child of MdiMain.frmM. MdiParent is assigned
    ''' before Show so the form opens inside the main window instead of as a separate top-level
    ''' window.
    ''' </summary>
    Public Function ShowMe(Optional ByVal lngSign As Long = 1) As Boolean

        Me.Text = "智能爬升平台升降脚手架计算"

        Me.MdiParent = MdiMain.frmM
        Me.Show()

    End Function

    Private Sub frmClingJSJ_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub frmClingJSJ_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The shared module flag glngModSign is set to 1 on every load, before any data is pushed
        ' into the controls.
        glngModSign = 1

        ' The wind-load checkbox on the Wind_JSJ2 control is forced on and then locked, so the
        ' user cannot turn wind off on this form.
        Wind_JSJ2.CheckEdit1.Enabled = False
        Wind_JSJ2.CheckEdit1.Checked = True


        ' Pictures load before the data binding, so an exception from a missing image file stops
        ' Load before UpdateData runs.
        LoadPic()

        Call Data.UpdateData(False, Me)
    End Sub


    ''' <summary>
    ''' Checks that TextEdit38 is not less than TextEdit42 before anything is saved. For example, 3
    ''' and 3.5 fail: the message is shown, the cursor moves to TextEdit42 and nothing is written.
    ''' Equal values pass.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)

        If c2dbl(TextEdit38.Text) < c2dbl(TextEdit42.Text) Then
            MsgBox("拉杆节点与架体节点距离不应大于卸料平台长度，请调整参数!", , "提示")
            TextEdit42.Focus()
            Exit Sub
        End If

        ' Runs only after the check passes, so a rejected input never reaches Data.
        Call Data.UpdateData(True, Me)
        ' 如果不出平面图的话才计算并生成word

        If (IsTableJSS(calType) = False) Then
            ' The bmp folder and the application folder are both passed with a trailing backslash
            ' added; 391 is passed through as given.
            gclsOutPut.WriteBook(app.path() + "\bmp\", app.path() + "\", 391, Me, "")
        End If
    End Sub

    ''' <summary>
    ''' The three selectors map in pairs: ComboBoxEdit18 to 19, 16 to 17 and 14 to 15. If
    ''' SelectedIndex is -1, it matches no Case in SetComboFlat and the target list is left empty.
    ''' </summary>
    Private Sub ComboBoxEdit18_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit18.SelectedIndexChanged
        SetComboFlat(0, CShort(ComboBoxEdit18.SelectedIndex))
    End Sub

    Private Sub ComboBoxEdit16_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit16.SelectedIndexChanged
        SetComboFlat(1, CShort(ComboBoxEdit16.SelectedIndex))
    End Sub

    Private Sub ComboBoxEdit14_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit14.SelectedIndexChanged
        SetComboFlat(2, CShort(ComboBoxEdit14.SelectedIndex))
    End Sub

    Private Sub LoadPic()
        Dim Path As String = app.path()
        ' Ensures exactly one separator before "bmp\". For example, "D:\Tool" becomes "D:\Tool\"
        ' and "D:\Tool\" is left as it is.
        If Strings.Right(Path, 1) <> "\" Then
            Path = Path + "\"
        Else
            Path = Path
        End If

        ' Image.FromFile throws if a file is missing or cannot be read as an image. There is no
        ' handler here, so the exception surfaces in the Load event.
        PictureEdit3.Image = System.Drawing.Image.FromFile(Path + "bmp\爬架平面图01.wmf")
        PictureEdit1.Image = System.Drawing.Image.FromFile(Path + "bmp\爬架平面图02.wmf")
        PictureEdit2.Image = System.Drawing.Image.FromFile(Path + "bmp\yn2014fuqiang.bmp")
        PictureEdit6.Image = System.Drawing.Image.FromFile(Path + "bmp\卸料平台图01.wmf")
        PictureEdit7.Image = System.Drawing.Image.FromFile(Path + "bmp\卸料平台图03.wmf")
        PictureEdit4.Image = System.Drawing.Image.FromFile(Path + "bmp\yn2014001.JPG")
        PictureEdit5.Image = System.Drawing.Image.FromFile(Path + "bmp\yn2014002.JPG")
        PictureEdit8.Image = System.Drawing.Image.FromFile(Path + "bmp\yn2014003.JPG")
        PictureEdit9.Image = System.Drawing.Image.FromFile(Path + "bmp\ynPiaoban.bmp")
    End Sub

    ' 0-主框架,1-横梁,2-平台架
    Private Sub SetComboFlat(ByVal intT As Int16, ByVal SelIndex As Int16)
        Dim objL As DevExpress.XtraEditors.ComboBoxEdit
        ' Any intT other than 0 or 1 falls through to ComboBoxEdit15.
        If intT = 0 Then
            objL = ComboBoxEdit19
        ElseIf intT = 1 Then
            objL = ComboBoxEdit17
        Else
            objL = ComboBoxEdit15
        End If

        ' Clearing first makes each change replace the size list rather than append to it.
        objL.Properties.Items.Clear()
        ' Index 0 or 1 loads the 30 channel-steel sizes and index 2 loads the 34 I-beam sizes. Any
        ' other index leaves the list empty and sets no selection.
        Select Case SelIndex
            Case 0, 1
                With objL.Properties.Items
                    .Add("[5槽钢")
                    .Add("[6.3槽钢")
                    .Add("[8槽钢")
                    .Add("[10槽钢")
                    .Add("[12.6槽钢")
                    .Add("[14a槽钢")
                    .Add("[14b槽钢")
                    .Add("[16a槽钢")
                    .Add("[16b槽钢")
                    .Add("[18a槽钢")
                    .Add("[18b槽钢")
                    .Add("[20a槽钢")
                    .Add("[20b槽钢")
                    .Add("[22a槽钢")
                    .Add("[22b槽钢")
                    .Add("[25a槽钢")
                    .Add("[25b槽钢")
                    .Add("[25c槽钢")
                    .Add("[28a槽钢")
                    .Add("[28b槽钢")
                    .Add("[28c槽钢")
                    .Add("[32a槽钢")
                    .Add("[32b槽钢")
                    .Add("[32c槽钢")
                    .Add("[36a槽钢")
                    .Add("[36b槽钢")
                    .Add("[36c槽钢")
                    .Add("[40a槽钢")
                    .Add("[40b槽钢")
                    .Add("[40c槽钢")
                End With
                ' The target defaults to the first entry, which is the smallest channel listed.
                objL.SelectedIndex = 0
            Case 2
                With objL.Properties.Items
                    .Clear()
                    .Add("10号工字钢")
                    .Add("12.6号工字钢")
                    .Add("14号工字钢")
                    .Add("16号工字钢")
                    .Add("18号工字钢")
                    .Add("20a号工字钢")
                    .Add("20b号工字钢")
                    .Add("22a号工字钢")
                    .Add("22b号工字钢")
                    .Add("25a号工字钢")
                    .Add("25b号工字钢")
                    .Add("28a号工字钢")
                    .Add("28b号工字钢")
                    .Add("32a号工字钢")
                    .Add("32b号工字钢")
                    .Add("32c号工字钢")
                    .Add("36a号工字钢")
                    .Add("36b号工字钢")
                    .Add("36c号工字钢")
                    .Add("40a号工字钢")
                    .Add("40b号工字钢")
                    .Add("40c号工字钢")
                    .Add("45a号工字钢")
                    .Add("45b号工字钢")
                    .Add("45c号工字钢")
                    .Add("50a号工字钢")
                    .Add("50b号工字钢")
                    .Add("50c号工字钢")
                    .Add("56a号工字钢")
                    .Add("56b号工字钢")
                    .Add("56c号工字钢")
                    .Add("63a号工字钢")
                    .Add("63b号工字钢")
                    .Add("63c号工字钢")
                End With
                ' As with channels, the first and smallest I-beam becomes the default.
                objL.SelectedIndex = 0
        End Select
    End Sub

    ''' <summary>
    ''' Writes the scaffold inputs to CAL_ToolCling.DAT as 41 lines, each formatted by formatStr
    ''' with width 15. There are no keys, so a field is known only by its line position. Inserting
    ''' or reordering a PrintLine shifts every later field.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        ' Any failure in a lookup, the open or a write jumps to Err_Handle, which reports the
        ' error and returns False.
        On Error GoTo Err_Handle
        Dim iFileNoCLING As Integer
        Dim sPath As String
        ' Success is assumed up front and turned to False only on the empty-path or error
        ' branches.
        SaveDataToFile = True

        sPath = getCFGPath()

        ' With no CFG path, the function returns False before any file is opened.
        If sPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If

        '创建绑定文件
        iFileNoCLING = FreeFile() ' 取得空闲的文件号
        ' OpenMode.Output creates the file or overwrites an existing one, so stale values from a
        ' previous run never remain.
        FileOpen(iFileNoCLING, sPath & "CAL_ToolCling.DAT", OpenMode.Output)

        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式钢管类型", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式立杆的纵距", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式立杆的横距", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式步距", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式脚手架布置", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式连墙件布置", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式脚手架搭设高度", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式双管的高度", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式小横杆上大横杆根数", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式是否计算风载", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式基本风压", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式地面粗糙度类别", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式脚手架类型", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式风荷载高度变化系数", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式风荷载体型系数", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式脚手板类型", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式脚手板自重标准值", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式栏杆档板类型", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式栏杆脚手板标准值", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式安全网自重标准值", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式脚手板的铺设层数", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式均布荷载标准值", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式同时施工层数", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr("1", 15, ""))
        PrintLine(iFileNoCLING, formatStr("0.4", 15, ""))
        PrintLine(iFileNoCLING, formatStr("0.25", 15, ""))
        PrintLine(iFileNoCLING, formatStr("170", 15, ""))

        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式横杆布置", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式连墙件类型", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式内排架距离墙体长度", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr("0", 15, ""))
        PrintLine(iFileNoCLING, formatStr("0", 15, ""))

        Dim sStr As String
        sStr = ""
        PrintLine(iFileNoCLING, formatStr(GetSubStr(sStr, 1, ","), 15, ""))
        PrintLine(iFileNoCLING, formatStr(GetSubStr(sStr, 2, ","), 15, ""))
        PrintLine(iFileNoCLING, formatStr(GetSubStr(sStr, 3, ","), 15, ""))
        PrintLine(iFileNoCLING, formatStr(GetSubStr(sStr, 4, ","), 15, ""))
        PrintLine(iFileNoCLING, formatStr(GetSubStr(sStr, 5, ","), 15, ""))
        PrintLine(iFileNoCLING, formatStr(GetSubStr(sStr, 6, ","), 15, ""))
        PrintLine(iFileNoCLING, formatStr(GetSubStr(sStr, 7, ","), 15, ""))
        PrintLine(iFileNoCLING, formatStr(GetSubStr(sStr, 8, ","), 15, ""))
        PrintLine(iFileNoCLING, formatStr(GetSubStr(sStr, 9, ","), 15, ""))

        ' The close and the Exit Function must come before the label; otherwise a successful run
        ' would fall into the error handler and report failure.
        FileClose(iFileNoCLING)
        Exit Function
Err_Handle:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(iFileNoCLING)
    End Function

    ''' <summary>
    ''' Runs only when gblnFilishData is True. It refreshes Data, writes the frame file, and starts
    ''' the external calculator only if that write succeeded.
    ''' </summary>
    Public Overrides Sub CalSPFrame()
        If gblnFilishData = False Then Exit Sub
        Dim sPath As String
        Call Data.UpdateData(True, Me)
        If SaveDataToFile_M() = False Then Exit Sub
        ' The executable is started with the argument 101 from the application folder.
        sPath = app.path() & "\JS.exe 101"
        ' Shell returns without waiting for JS.exe to finish.
        Call Shell(sPath, AppWinStyle.MinimizedFocus)

        ' This gives the external program half a second before loadMainPic runs.
        Threading.Thread.Sleep(500)
        loadMainPic()
    End Sub

    Private Sub loadMainPic()
    End Sub

    '创建数据文件，保存界面上的数据，供计算主程序使用
    Private Function SaveDataToFile_M() As Boolean
        On Error GoTo Err_Handle
        Dim iFileNoCLING As Integer
        Dim sPath As String

        Dim iMiHeng As Integer
        Dim dblHTotal As Single
        Dim dblHigh1 As Single

        sPath = getCFGPath()

        If sPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            SaveDataToFile_M = False
            Exit Function
        End If

        ' Unlike SaveDataToFile, success is set only after the CFG path check passes.
        SaveDataToFile_M = True

        iMiHeng = Data.getdata(Data.FindValue("附着式主框架跨数", ""))

        dblHigh1 = Data.getdata(Data.FindValue("附着式建筑物层高", ""))
        dblHTotal = Data.getdata(Data.FindValue("附着式主框架跨度", ""))

        iFileNoCLING = FreeFile() ' 取得空闲的文件号
        ' Writes CAL_ToolJSJ_SP_Frame.DAT, the file read after CalSPFrame launches JS.exe. It has
        ' seven fixed-position lines: the literal "2", then span count, span and width for the
        ' horizontal frame and then for the main frame.
        FileOpen(iFileNoCLING, sPath & "CAL_ToolJSJ_SP_Frame.DAT", OpenMode.Output)
        PrintLine(iFileNoCLING, formatStr("2", 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式水平架跨数", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式水平架跨度", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式水平架宽度", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式主框架跨数", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式主框架跨度", "")), 15, ""))
        PrintLine(iFileNoCLING, formatStr(Data.getdata(Data.FindValue("附着式主框架宽度", "")), 15, ""))

        ' The file is closed before returning, so its contents are complete on disk before
        ' CalSPFrame starts JS.exe.
        FileClose(iFileNoCLING)
        Exit Function
' As in SaveDataToFile, the error message is shown here before False is returned and the caller
' skips the calculation.
Err_Handle:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile_M = False
        FileClose(iFileNoCLING)
    End Function


End Class
