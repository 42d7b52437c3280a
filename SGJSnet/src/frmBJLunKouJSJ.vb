' Collects the inputs for a calculation and keeps several coefficient boxes in step with their
' drop-down lists. Calc passes the form's values to an external program through files in the
' config folder and then writes the report. It first writes CAL_BJLKJsj.DAT and removes any old
' CAL_XXXX.DAT. It then runs JS.exe with the argument BJLKJSJ and waits for it to finish. Only if
' JS.exe leaves CAL_XXXX.DAT behind does gclsOutPut.WriteBook run, after which both files are
' deleted. The global gstrReturnVal is shared: Calc clears it, and the ButtonEdit1 handler reads
' it back after a dialog closes.
Imports DevExpress.XtraEditors.Controls
Imports SGJSnet.Data
Imports DevExpress.XtraEditors

Partial Public Class frmBJLunKouJSJ
    Inherits BaseForm

    ''' <summary>
    ''' These controls are declared WithEvents so that the Handles clauses below can bind to
    ''' CheckEdit1, ComboBoxEdit17 and ComboBoxEdit18.
    ''' </summary>
    Public WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit41 As DevExpress.XtraEditors.TextEdit
    Public WithEvents X_t As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Fai As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Mat As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_t As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_Fai As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_Mat As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit18 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit

#Region "窗体载入"


    ''' <summary>
    ''' 窗体载入
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Private Sub frmLunKouJSJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '模数：单杆\扣件是否改造\型钢
        glngModSign = 1

        ' Runs after glngModSign is set, so any exception from loadpic happens after the flag is
        ' already set.
        Call loadpic()

    End Sub

#End Region

#Region "计算书"


    ''' <summary>
    ''' 输出计算书
    ''' </summary>
    ''' <param name="calType">输出方式 1表格,2图形</param>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Public Overrides Sub Calc(ByVal calType As Integer)
        ' Runs before the update check and before any file work, so UpdateData is called even when
        ' Calc stops early.
        UpdateData(True, Me)

        Dim strcmd As String


        ' When the check fails, frmMsg is shown modally and nothing else happens: no files are
        ' written and JS.exe is not started.
        If MdiMain.gUpdateCheck("v6.0") = False Then
            frmMsg.ShowDialog()
            Exit Sub
        End If

        ' Cleared here because the ButtonEdit1 handler also uses this global for its dialog
        ' result.
        gstrReturnVal = ""

        ' On failure SaveDataToFile has already shown its own message, so Calc just stops.
        If SaveDataToFile() = False Then
            Exit Sub
        End If

        ' Removes any CAL_XXXX.DAT left by an earlier run, so the existence check after JS.exe
        ' only succeeds if this run created the file.
        If Dir(getCFGPath() & "CAL_XXXX.DAT", vbNormal) <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")

        strcmd = app.path() & "\JS.exe BJLKJSJ"

        Call Shell(strcmd, vbMinimizedFocus, True)

        ' Shell waits for JS.exe to exit before this fixed 500 ms pause.
        ' If CAL_XXXX.DAT is not there afterwards, the method returns with no report and no
        ' message.
        System.Threading.Thread.Sleep(500)

        If Dir(getCFGPath() & "CAL_XXXX.DAT", vbNormal) = "" Then
            Exit Sub
        End If

        ' For example, with calType 1 and gblnTable True, only the message box appears and no
        ' report is written. With calType 1 and gblnTable False, or any other calType, WriteBook
        ' is called with the same arguments.
        If calType = 1 Then
            '表格
            If gblnTable = True Then
                MsgBox("该模块暂不提供表格式计算书功能。", vbExclamation, "计算书")
            Else
                gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 56, Me, "")
            End If
        Else
            gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 56, Me, "")
        End If

        ' The input file is deleted whichever branch ran above.
        If Dir(getCFGPath() & "CAL_BJLKJsj.DAT", vbNormal) <> "" Then Kill(getCFGPath() & "CAL_BJLKJsj.DAT")

        ' There is no existence check because the check after the shell call already showed this
        ' file exists.
        Kill((getCFGPath() & "CAL_XXXX.DAT"))
    End Sub

#End Region

#Region "载入图片"

    ''' <summary>
    ''' 载入图片
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>

    Private Sub loadpic()

        Dim strPath As String

        strPath = app.path()
        ' If app.path ends in a backslash, "bmp\" is appended. Otherwise "/bmp/" is used, which
        ' gives a path such as the app folder followed by "/bmp/Lun.J.bmp".
        If (Microsoft.VisualBasic.Right(strPath, 1) = "\") Then
            strPath = strPath + "bmp\"
        Else
            strPath = strPath + "/bmp/"
        End If

        ' Image.FromFile throws if the file is missing, so both bitmaps must be in that folder
        ' when the form loads.
        PictureEdit1.Image = Image.FromFile(strPath & "Lun.J.bmp")

        PictureEdit2.Image = Image.FromFile(strPath & "Lun.J2.bmp")

    End Sub


#End Region

#Region "事件"

    ''' <summary>
    ''' 立杆的横向间距自动调整控件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Private Sub ComboBoxEdit17_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged

        ' The control is enabled first, so leaving index 2 always turns ComboBoxEdit18 back on.
        ComboBoxEdit18.Enabled = True

        If ComboBoxEdit17.SelectedIndex = 2 Then
            ' Setting the index to 0 can raise ComboBoxEdit18's own handler, which also calls
            ' GetXisu_JSJ. The call that follows gives the same value.
            ComboBoxEdit18.SelectedIndex = 0
            ComboBoxEdit18.Enabled = False
        End If
        Call GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit18_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit18.SelectedIndexChanged
        Call GetXisu_JSJ()
    End Sub

    Private Sub GetXisu_JSJ()

        ' The text depends on both selections. For example, 17 at index 0 with 18 at index 0 gives
        ' "0.8", and 17 at index 1 with 18 at index 1 gives "0.5". Index 2 gives "1.0" whatever 18
        ' shows. Any other index, including -1, leaves the text unchanged.
        Select Case ComboBoxEdit17.SelectedIndex
            Case 0  '20151113  碗扣式架子规范修改
                If ComboBoxEdit18.SelectedIndex = 0 Then
                    PopupContainerEdit1.Text = "0.8"
                Else
                    PopupContainerEdit1.Text = "0.4"
                End If
            Case 1  '20151113  碗扣式架子规范修改
                If ComboBoxEdit18.SelectedIndex = 0 Then
                    PopupContainerEdit1.Text = "0.9"
                Else
                    PopupContainerEdit1.Text = "0.5"
                End If
            Case 2
                PopupContainerEdit1.Text = "1.0"
        End Select

        ' The popup is closed so the new value shows in the edit box right after a selection.
        PopupContainerEdit1.ClosePopup()
    End Sub

    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        ' A Double is assigned to Text, so VB converts it using the current culture's decimal
        ' separator. Indexes outside 0 to 3 leave the previous text.
        Select Case ComboBoxEdit4.SelectedIndex
            Case 0
                PopupContainerEdit4.Text = 0.3

            Case 1, 2
                PopupContainerEdit4.Text = 0.35

            Case 3
                PopupContainerEdit4.Text = 0.1

        End Select

        PopupContainerEdit4.ClosePopup()
    End Sub

    Private Sub ComboBoxEdit14_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit14.SelectedIndexChanged
        ' Only indexes 0, 1 and 2 set a value: 0 gives 0.16, and 1 or 2 gives 0.17. Any other
        ' index keeps the old text.
        Select Case ComboBoxEdit14.SelectedIndex
            Case 0
                PopupContainerEdit2.Text = 0.16

            Case 1, 2
                PopupContainerEdit2.Text = 0.17


        End Select

        PopupContainerEdit2.ClosePopup()
    End Sub

    Private Sub ComboBoxEdit15_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit15.SelectedIndexChanged
        ' Indexes 0 and 2 both give "2.0" and index 1 gives "3.0". Every other index, including -1
        ' for no selection, falls through to "1.0".
        If ComboBoxEdit15.SelectedIndex = 0 Then
            PopupContainerEdit3.Text = "2.0"
        ElseIf ComboBoxEdit15.SelectedIndex = 1 Then
            PopupContainerEdit3.Text = "3.0"
        ElseIf ComboBoxEdit15.SelectedIndex = 2 Then  '20151113  碗扣式架子规范修改
            PopupContainerEdit3.Text = "2.0"          '20151113  碗扣式架子规范修改
        Else
            PopupContainerEdit3.Text = "1.0"
        End If

        PopupContainerEdit3.ClosePopup()

    End Sub

#End Region

#Region "保存数据到文件"


    ''' <summary>
    ''' 保存数据到文件
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Private Function SaveDataToFile() As Boolean


        ' Any runtime error while opening or writing jumps to Out, which shows the error text and
        ' returns False.
        On Error GoTo Out

        Dim filename As String
        Dim fmsg As Integer

        filename = getCFGPath()

        ' When no config path is found, the function returns without ever setting its result, so
        ' it returns the Boolean default False and Calc stops.
        If filename = "" Then
            MsgBox("計算錯誤，請先安裝CFG!", vbExclamation, "錯誤")
            Exit Function
        End If


        ' The result is set to True before writing. Only the Out handler can change it back.
        SaveDataToFile = True


        fmsg = FreeFile()

        ' OpenMode.Output creates the file or overwrites an existing one.
        FileOpen(fmsg, (filename & "CAL_BJLKJsj.DAT"), OpenMode.Output)

        ' The file has no field names, so each value is known only by its position. The first line
        ' is always "0", followed by 33 looked-up values, 34 lines in all. Adding, removing or
        ' reordering a line shifts every later value.
        PrintLine(fmsg, formatStr("0", len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ结构重要性系数", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ钢管强度折减系数", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ立杆的横距数值", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ立杆的纵距数值", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ步距数值", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ立杆钢管直径", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ立杆钢管壁厚", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ水平杆钢管直径", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ水平杆钢管壁厚", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ立杆钢管材质", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ水平杆钢管材质", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ自定义架体自重选择", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ立杆每米结构自重标准值", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ连墙件布置", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ连墙件类型", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ脚手架搭设高度", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ是否计算风载", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ基本风压", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ地面粗糙度类别", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ风荷载高度变化系数", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ风荷载体型系数", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ脚手板类型", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ脚手板自重标准值", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ栏杆档板类型", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ栏杆脚手板标准值", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ安全网自重标准值", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ脚手板的铺设层数", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ均布荷载标准值", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ同时施工层数", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ脚手架地基承载力调整系数", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ基础底面面积", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ地基承载力标准值", "")), len:=15))
        PrintLine(fmsg, formatStr(Data.getdata(Data.FindValue("BJLKJ内排架距离墙体长度", "")), len:=15))

        FileClose(fmsg)

        Exit Function

Out:
        ' This handler also closes the handle, so a failed write does not leave the file number
        ' open.
        MsgBox(Err.Description, vbExclamation, "錯誤")
        SaveDataToFile = False

        FileClose(fmsg)

    End Function

#End Region


    ''' <summary>
    ''' Only the button at index 1 opens frmHeZaiParam. The other buttons do nothing in this
    ''' handler.
    ''' </summary>
    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)


        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()

        End If

    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick

        ' Clearing the global first means a value left by an earlier dialog cannot end up in
        ' ButtonEdit1. If the dialog returns an empty string, the current text stays.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)

        If gstrReturnVal <> "" Then ButtonEdit1.Text = gstrReturnVal

    End Sub

    Private Sub SetTips(ByVal strT As String)
        Call WriteTip(strT)
    End Sub

#Region "自选控件事件"

    Private Sub CheckEdit1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        SetConTrol()
    End Sub

#End Region

    ''' <summary>
    ''' 自选控件
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Private Sub SetConTrol()

        ' TextEdit3 is enabled exactly when CheckEdit1 is checked. Its value can still be read
        ' while it is disabled.
        If CheckEdit1.Checked = True Then
            TextEdit3.Enabled = True
        Else
            TextEdit3.Enabled = False
        End If

    End Sub

End Class
