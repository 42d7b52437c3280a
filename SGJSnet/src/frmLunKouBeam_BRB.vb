' A partial class of the beam-support form that gathers its input values, writes them line by line
' to CAL_TPANKOUBEAM.DAT in the configuration folder, runs JS.exe, and produces output when JS.exe
' leaves CAL_XXXX.DAT behind. Calc is the entry point: it calls UpdateData, then SaveDataToFile,
' removes any old result file, runs the program and waits for it, and only then calls WriteBook.
' The shared global gstrReturnVal passes text from the selection dialogs back into popup and
' button editors, and each caller clears it or checks it for empty before use.
Imports System.IO
Imports System.Threading
Imports DevExpress.Utils

Partial Public Class frmLunKouBeam
    Inherits SGJSnet.BaseForm

    Public WithEvents PopupContainerEdit7 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents TextEdit24 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents FrmSecondMatterSel1 As SGJSnet.frmSecondMatterSel
    Public WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit

    ''' <summary>
    ''' Sets the module code before the sketch image is loaded and the wind control is adjusted.
    ''' </summary>
    Private Sub frmLunKouBeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '---//记录当前模块代号
        glngModSign = 103

        loadpic()

        setControl()
    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        Call UpdateData(True, Me)
        ' Cleared so that text left over from an earlier dialog is not read during this
        ' calculation.
        gstrReturnVal = ""

        If SaveDataToFile() Then
            ' A result file left by an earlier run is deleted first, so that finding the file
            ' afterwards means this run of JS.exe wrote it.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
            Dim strCmd As String = app.path & "\JS.exe 33"

            ' Shell waits for JS.exe to finish, so if the program has not written CAL_XXXX.DAT by
            ' then, no report or sketch is produced.
            Shell(strCmd, vbMinimizedFocus, True)
            ' Waits a further half second after JS.exe exits before the result file is checked.
            System.Threading.Thread.Sleep(500)

            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then

                ' With calType 1 and gblnTable True, only a message is shown and WriteBook is not
                ' called, but the data files below are still deleted.
                If calType = 1 Then '计算书
                    If gblnTable Then
                        MsgBox("该模块暂不提供表格式计算书功能。", vbExclamation, "计算书")
                    Else
                        gclsOutPut.WriteBook((app.path & "\bmp\"), (app.path & "\"), 44, Me, "")
                    End If
                Else
                    '导cad草图
                    gclsOutPut.WriteBook((app.path & "\bmp\"), (app.path & "\"), 44, Me, "")
                End If

                ' CAL_TPANKOU.dat is deleted only if it exists, while CAL_XXXX.DAT was confirmed
                ' to exist just above.
                If Dir(getCFGPath() & "CAL_TPANKOU.dat") <> "" Then Kill(getCFGPath() & "CAL_TPANKOU.dat")
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each index maps to a fixed value: 0 gives "0.4", 1 gives "0.5" and 2 gives "1.0". Any other
    ''' index, such as -1, leaves the text unchanged, but the popup is still closed.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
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

    ''' <summary>
    ''' Returns False without creating a file when no configuration path is found. Any runtime error
    ''' is sent to the handler at the end, which shows the error, closes the file and returns False.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo line

        Dim cfgPath As String, i As Integer
        cfgPath = getCFGPath()

        If cfgPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If

        ' Success is set before the writes start, so reaching Exit Function reports True.
        SaveDataToFile = True

        i = FreeFile()

        FileOpen(i, cfgPath & "CAL_TPANKOUBEAM.DAT", OpenMode.Output)

        ' The reader of this file depends on the line order alone, so adding, removing or
        ' reordering a line shifts every value that follows.
        PrintLine(i, getdata(FindValue("钢管强度折减系数1", "")))
        PrintLine(i, getdata(FindValue("盘扣式立杆梁跨度方向间距1", "")))
        PrintLine(i, "1")
        PrintLine(i, getdata(FindValue("盘扣式梁底支撑木方间距1", "")))
        ' Val turns the stored text into a number and 7 is added, so "1" is written as 8 and text
        ' that is not numeric is written as 7.
        PrintLine(i, Val(getdata(FindValue("次龙骨支撑方式", ""))) + 7)
        PrintLine(i, getdata(FindValue("盘扣式脚手架步距1", "")))
        PrintLine(i, getdata(FindValue("盘扣式脚手架搭设高度1", "")))
        PrintLine(i, getdata(FindValue("盘扣式脚手架搭设宽度1", "")))
        PrintLine(i, getdata(FindValue("盘扣式立杆伸出长度1", "")))
        PrintLine(i, "1")
        PrintLine(i, getdata(FindValue("盘扣式模板自重1", "")))
        PrintLine(i, getdata(FindValue("盘扣式混凝土和钢筋自重1", "")))
        PrintLine(i, getdata(FindValue("盘扣式梁载面宽度1", "")))
        PrintLine(i, getdata(FindValue("盘扣式梁载面高度1", "")))
        PrintLine(i, getdata(FindValue("盘扣式倾倒混凝土的荷载标准值1", "")))
        PrintLine(i, getdata(FindValue("盘扣式施工均布荷载标准值1", "")))
        PrintLine(i, getdata(FindValue("盘扣式立杆钢管类型1", "")))
        PrintLine(i, getdata(FindValue("盘扣式横向横杆钢管类型1", "")))
        PrintLine(i, getdata(FindValue("盘扣式纵向横杆钢管类型1", "")))
        PrintLine(i, "1")
        PrintLine(i, "0")
        PrintLine(i, "1")
        PrintLine(i, "1")
        PrintLine(i, "1")
        PrintLine(i, getdata(FindValue("梁底承重立杆根数", "")))
        PrintLine(i, getdata(FindValue("盘扣式梁底支撑木方长度1", "")))
        ' When FindValue returns -1, seven fixed values are written in place of the seven
        ' looked-up ones, so the later lines keep their positions.
        If FindValue("材料选择面板的厚度", "") <> -1 Then
            PrintLine(i, getdata(FindValue("材料选择面板的厚度", "")))
            PrintLine(i, getdata(FindValue("材料选择面板剪切强度设计值", "")))
            PrintLine(i, getdata(FindValue("材料选择面板抗弯强度设计值", "")))
            PrintLine(i, getdata(FindValue("材料选择面板的弹性模量", "")))
            PrintLine(i, getdata(FindValue("材料选择木方抗剪强度设计值", "")))
            PrintLine(i, getdata(FindValue("材料选择木方抗弯强度设计值", "")))
            PrintLine(i, getdata(FindValue("材料选择木方的弹性模量", "")))
        Else
            PrintLine(i, "15.00")
            PrintLine(i, "1.40")
            PrintLine(i, "17.0")
            PrintLine(i, "9000")
            PrintLine(i, "1.70")
            PrintLine(i, "17.0")
            PrintLine(i, "9000")
        End If
        ' MainBeam writes its own lines to the same open file. mstrDis is copied right after that
        ' call and is written out three lines later.
        Call MainBeam(i, False)
        Dim kongghd As String
        kongghd = mstrDis

        ' An exact text match writes 0, and any other text writes 1.
        If getdata(FindValue("梁高梁底增加承重杆间距调整", "")) = "软件自动调整" Then
            PrintLine(i, "0")
        Else
            PrintLine(i, "1")
        End If
        PrintLine(i, getdata(FindValue("梁底次龙骨根数", "")))
        PrintLine(i, kongghd)
        PrintLine(i, getdata(FindValue("梁模板支架楼板荷载计算方式", "")))
        PrintLine(i, getdata(FindValue("梁支撑梁两侧的楼板厚度", "")))
        PrintLine(i, getdata(FindValue("梁支撑梁两侧的楼板计算长度", "")))
        PrintLine(i, "0")
        ' Each -1 branch here and below writes the same number of lines as the branch that looks
        ' values up (1, 3 and 4 lines), which keeps the file layout fixed.
        If FindValue("木方计算方法", "") <> -1 Then
            PrintLine(i, getdata(FindValue("木方计算方法", "")))
        Else
            PrintLine(i, "1")
        End If
        If FindValue("基本风压", "") = -1 Then
            PrintLine(i, "0.2")
            PrintLine(i, "0.24")
            PrintLine(i, "1.2")
        Else
            PrintLine(i, getdata(FindValue("基本风压", "")))
            PrintLine(i, getdata(FindValue("风荷载体型系数", "")))
            PrintLine(i, getdata(FindValue("风荷载高度变化系数", "")))
        End If
        If FindValue("支架是否算地基", "") = -1 Then
            PrintLine(i, "0")
            PrintLine(i, "170")
            PrintLine(i, "0.25")
            PrintLine(i, "0.4")
        Else
            PrintLine(i, getdata(FindValue("支架是否算地基", "")))
            PrintLine(i, getdata(FindValue("支架地基承载力标准值", "")))
            PrintLine(i, getdata(FindValue("支架基础底面面积", "")))
            PrintLine(i, getdata(FindValue("支架脚手架地基承载力调整系数", "")))
        End If
        PrintLine(i, getdata(FindValue("盘扣式脚手架搭设宽度垂直风荷载方向1", "")))
        PrintLine(i, getdata(FindValue("机械和人工操作产生水平荷载", "")))
        ' SecondBeam appends the last part of the file before it is closed.
        Call SecondBeam(i, False)
        FileClose(i)
        Exit Function
line:
        MsgBox(Err.Description, vbExclamation, "错误")
        SaveDataToFile = False
        FileClose(i)
    End Function

    Private Sub ComboBoxEdit1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

        If e.Button.Index = 1 Then '模板种类参数设置
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub SimpleButton4_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton4.Click
        frmMatterSelect.ShowMe()
    End Sub

    ''' <summary>
    ''' Copies the value only when it is not empty, so a dialog that returns nothing leaves the
    ''' current text as it was.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()
        If gstrReturnVal <> "" Then
            PopupContainerEdit7.Text = gstrReturnVal
            PopupContainerEdit7.ClosePopup()
        End If
    End Sub

    ''' <summary>
    ''' Works like TuoLangMatter, but the value goes into PopupContainerEdit5.
    ''' </summary>
    Public Overrides Sub SecondBeamMatter()
        If gstrReturnVal <> "" Then
            PopupContainerEdit5.Text = gstrReturnVal
            PopupContainerEdit5.ClosePopup()
        End If
    End Sub

    ''' <summary>
    ''' Adds "bmp\" when the application path already ends in a backslash and "\bmp\" when it does
    ''' not, so both forms lead to the same folder.
    ''' </summary>
    Private Sub loadpic()
        Dim mpath As String = app.path
        If Microsoft.VisualBasic.Right(mpath, 1) = "\" Then
            mpath = mpath & "bmp\"
        Else
            mpath = mpath & "\bmp\"
        End If
        PictureEdit1.Image = Image.FromFile(mpath & "WK-Beam-1.bmp")
    End Sub

    Private Sub setControl()
        Wind_JSJ2.CheckEdit1.Visible = False
    End Sub

    ''' <summary>
    ''' gstrReturnVal is cleared before the modal table dialog opens, so only a value set during
    ''' this dialog replaces the editor text.
    ''' </summary>
    Private Sub ButtonEdit6_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick
        gstrReturnVal = ""
        frmTable.ShowDialog(frmM)
        If gstrReturnVal <> "" Then ButtonEdit6.Text = gstrReturnVal
    End Sub
End Class
