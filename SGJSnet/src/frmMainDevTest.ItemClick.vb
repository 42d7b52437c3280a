' Ribbon and menu handlers for the main form, plus the project open/save routines and the
' text-style setup they share. Handlers mostly show child forms, start external programs or toggle
' dock panels; when blnMsgboxTest is set, each first shows a message box with its own name.
' NewPro, Open and SaveFile all keep mstrFileName, the form title and the recent-file lists in
' step, and Open depends on OpenFile having loaded the data and set mstrFileName first.
' InitTextStyle turns a style name into font, size and colour settings on the ribbon, reading them
' through GetTextStyleString and GetTextStyleIndex.
Imports DevExpress.XtraBars
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTreeList
Imports System.IO
Imports System.Xml

Partial Public Class frmMainDevTest
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub iGraph_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iGraph.ItemClick
        If blnMsgboxTest Then MsgBox("iGraph_ItemClick")

        ' Every running process named vdconv is killed first, so only the copy started below runs.
        Dim p As Process
        For Each p In Process.GetProcesses
            If p.ProcessName = "vdconv" Then p.Kill()
        Next

        ' vdconv is started only if vdconv.exe sits in the startup folder; otherwise the viewer
        ' still opens without it.
        If Dir$(Application.StartupPath & "\vdconv.exe", vbNormal) <> "" Then Shell(Application.StartupPath & "\vdconv.exe", AppWinStyle.MinimizedFocus)

        ' The first Show(Me) makes the viewer owned by this form and returns; later clicks only
        ' make it visible again and restore it from minimized.
        If frmViewDWG.Visible = False Then frmViewDWG.Show(Me) : Exit Sub
        frmViewDWG.Visible = True
        If frmViewDWG.WindowState = FormWindowState.Minimized Then frmViewDWG.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' iEmerg, iRef and iDSRef all open the same frmRef and differ only in the code string they
    ''' pass to ShowMe.
    ''' </summary>
    Private Sub iEmerg_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iEmerg.ItemClick
        frmRef.ShowMe("0003")
    End Sub
    Private Sub iRef_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iRef.ItemClick
        frmRef.ShowMe("0001")
    End Sub
    Private Sub iCell_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iCell.ItemClick
        If blnMsgboxTest Then MsgBox("iCell_ItemClick")
        If frmViewSafe.Visible = False Then
            ' The safety table view opens for the first time only when mstrFileName names a file
            ' that exists on disk, so an unsaved project is stopped here with a prompt.
            If System.IO.File.Exists(mstrFileName) = False Then MsgBox("请先保存工程文件！", MsgBoxStyle.Information, "安全表格") : Exit Sub
            frmViewSafe.Show(Me)
        Else
            frmViewSafe.Visible = True
            If frmViewSafe.WindowState = FormWindowState.Minimized Then frmViewSafe.WindowState = FormWindowState.Normal
        End If
    End Sub
    Private Sub iDSRef_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iDSRef.ItemClick
        frmRef.ShowMe("0004")
    End Sub
    Private Sub RepositoryItemCheckEdit2_EditValueChanging(sender As Object, e As ChangingEventArgs) Handles RepositoryItemCheckEdit2.EditValueChanging
        If blnMsgboxTest Then MsgBox("RepositoryItemCheckEdit2_EditValueChanging")
        ' The global flag follows the check box while it is changing, taking the new value before
        ' the edit is committed.
        gblnTable = CBool(e.NewValue)
    End Sub
    Private Sub iExit_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iExit.ItemClick
        Close()
    End Sub
    Private Sub BarEditItem1_ItemPress(sender As Object, e As ItemClickEventArgs) Handles BarEditItem1.ItemPress
        If blnMsgboxTest Then MsgBox("BarEditItem1_ItemPress")
        Process.Start("https://www.softwarevendor.example")
    End Sub
    Private Sub iCal_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iCal.ItemClick
        If blnMsgboxTest Then MsgBox("iCal_ItemClick")
        ' calc.exe is looked up in the Windows system folder; Mono has none, and then it is looked up by
        ' name in the working folder and the search path.
        Shell(System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.System), "calc.exe"), AppWinStyle.MinimizedFocus)
    End Sub
    Private Sub iAppendTab_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iAppendTab.ItemClick

        If blnMsgboxTest Then MsgBox("iAppendTab_ItemClick")
        frmAddendaTable.ShowDialog()

    End Sub
    Private Sub iRefs_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iRefs.ItemClick

        If blnMsgboxTest Then MsgBox("iRefs_ItemClick")

        ' The CHM beside the application is opened through Process.Start, so whatever program the
        ' system associates with .CHM files shows it.
        Dim strHelpFile As Object = app.path & "/施工常用数据.CHM"
        Process.Start(strHelpFile)

    End Sub
    Private Sub iUpload_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iUpload.ItemClick

        If blnMsgboxTest Then MsgBox("iUpload_ItemClick")
        CheckLatest_Link(cfgDestInterrupt)

    End Sub
    Private Sub iNote_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iNote.ItemClick
        frmAboutUpdate.ShowDialog()
    End Sub
    Private Sub iHelp_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iHelp.ItemClick
        ' The help path is wrapped in quotes so that hh.exe still receives it as one argument when
        ' the folder name has spaces.
        Shell("hh.exe """ & app.path & "\TowerHelp.chm""", AppWinStyle.NormalFocus)
    End Sub
    Private Sub iAbout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iAbout.ItemClick
        frmAbout.ShowDialog()
    End Sub
    ''' <summary>
    ''' This handler and the next two only show their debug message and change nothing else.
    ''' </summary>
    Private Sub iWinProj_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles iWinProj.CheckedChanged
        If blnMsgboxTest Then MsgBox("4-2")
    End Sub
    Private Sub iWinTool_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles iWinTool.CheckedChanged
        If blnMsgboxTest Then MsgBox("4-3")
    End Sub
    Private Sub iWinFangan_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles iWinFangan.CheckedChanged
        If blnMsgboxTest Then MsgBox("4-4")
    End Sub
    Private Sub iWinFastcal_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles iWinFastcal.CheckedChanged
        If blnMsgboxTest Then MsgBox("4-5")
        ' An empty FastCalStyle makes this handler do nothing, so the panel is neither shown nor
        ' hidden until a size has been stored.
        If FastCalStyle.IsEmpty Then Exit Sub
        ' The panel's size is stored in FastCalStyle when it is hidden and applied again after
        ' Show, so it reopens at the size it had.
        If Me.iWinFastcal.Checked = True Then
            DockFastCal.Show()
            DockFastCal.Size = FastCalStyle
        Else
            FastCalStyle = DockFastCal.Size
            DockFastCal.Hide()
        End If
    End Sub
    Private Sub NewPro()
        If blnMsgboxTest Then MsgBox("NewPro")
        Dim strCheckedViewName As String
        ' frmNewPro is shown for a new project; LoadPro then runs whatever it returned.
        strCheckedViewName = frmNewPro.ShowMe("", True, True)

        LoadPro()
        ' The project is loaded only when mstrFileName is non-empty and the file exists; otherwise
        ' the name is cleared and the title marks the project as unsaved.
        If Dir$(mstrFileName, vbNormal) <> "" And mstrFileName <> "" Then
            Loadata(mstrFileName, True)
            Text = AppTitle & "(" & mstrFileName & ")"
        Else
            mstrFileName = ""
            Text = AppTitle & "(未保存)"
        End If
        CloseWindow()
    End Sub

    Public Sub Open()
        If blnMsgboxTest Then MsgBox("Open")
        If OpenFile() Then
            WriteRecentFiles(mstrFileName)
            AddToMostRecentFiles(mstrFileName, arMRUList)
            Call InitProWindow()
            SetControl()
            CloseWindow()
            Text = AppTitle & "(" & mstrFileName & ")"
        End If
    End Sub

    ''' <summary>
    ''' With blnDlg False the dialog is skipped and strTemp is loaded as given; with True an empty
    ''' choice or a failed CheckFileType returns False before anything is loaded.
    ''' </summary>
    Public Function OpenFile(Optional blnDlg As Boolean = True, Optional strTemp As String = "") As Boolean
        If blnMsgboxTest Then MsgBox("OpenFile")

        Dim dlg As OpenFileDialog, XTemp As Boolean
        dlg = New OpenFileDialog
        OpenFile = False
        If blnDlg Then
            dlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            dlg.Filter = "PKPM安全计算新版 (*.XAJS)|*.XAJS" &
                "|PKPM安全计算旧版 (*.xml)|*.xml"
            dlg.ShowDialog()
            strTemp = dlg.FileName
            If Trim(strTemp) = "" Then Exit Function
            If CheckFileType(strTemp) = False Then Exit Function
        End If
        ' Loadata's result is kept in XTemp but not checked, so mstrFileName is set and True
        ' returned after any load attempt.
        XTemp = Loadata(strTemp, True)
        ' The active MDI child is updated with False after the load, while SaveFile calls
        ' UpdateData with True before writing.
        If Not (Me.ActiveMdiChild Is Nothing) Then UpdateData(False, Me.ActiveMdiChild)                '更新数据
        mstrFileName = strTemp
        OpenFile = True

    End Function

    Public Function SaveFile(blnSaveAs As Boolean) As Boolean

        If blnMsgboxTest Then MsgBox("SaveFile")
        Dim blnTemp As Boolean = False
        Dim blnExt As Boolean = False
        Dim strPath As String, bSaveAs As Boolean, strTemp As String, XTemp
        SaveFile = False
        ' Pending edits in the active MDI child are passed to UpdateData before saving, so they
        ' reach SaveData.
        If Not (Me.ActiveMdiChild Is Nothing) Then UpdateData(True, Me.ActiveMdiChild)                  '更新数据' 
        strPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If strPath = "" Then strPath = app.path()

        If mstrFileName.Length > 0 Then
            ' The last five characters are compared case-insensitively; "C:\p\old.xml" ends in
            ' "d.xml", not ".XAJS", so a save dialog is forced even without Save As.
            If Not UCase(mstrFileName.Substring(Len(mstrFileName) - 5)) = ".XAJS" Then
                bSaveAs = True
            End If
        Else
            bSaveAs = True
        End If

        If bSaveAs Or blnSaveAs Then
            If Not strPath = "" Then SaveFileDialog1.InitialDirectory = strPath
            SaveFileDialog1.Filter = "PKPM安全计算新版 (*.XAJS)|*.XAJS"


            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Function
            strTemp = SaveFileDialog1.FileName
            If Trim(strTemp) = "" Then Exit Function
            If InStr(1, strTemp, ".", 0) = 0 Then
                strTemp = strTemp & "."
            End If
            ' ".XAJS" is appended unless the name already ends in it in any case: "plan.txt"
            ' becomes "plan.txt.XAJS", while "plan.xajs" stays as it is.
            If Not UCase(strTemp.Substring(Len(strTemp) - 5)) = ".XAJS" Then
                strTemp = strTemp & ".XAJS"
            Else
                blnExt = True
            End If
        Else
            strTemp = mstrFileName
        End If

        ' mstrFileName and the recent-file lists change only after SaveData succeeds, so a failed
        ' save keeps the previous file name.
        blnTemp = SaveData(strTemp)
        If blnTemp Then
            mstrFileName = strTemp
            WriteRecentFiles(mstrFileName)
            AddToMostRecentFiles(mstrFileName, arMRUList)
            SaveFile = True
        Else
            Return False
        End If

    End Function

    '获取正文标准 的索引 用于索引中读取 样式
    Private Function GetTextStyleIndex(ByVal StyleName As String) As Integer
        If blnMsgboxTest Then MsgBox("GetTextStyleIndex")
        ' Returns 0 to 4 for the five known style names and -1 for any other name.
        GetTextStyleIndex = -1

        Select Case StyleName
            Case "标题1"
                GetTextStyleIndex = 0
            Case "标题2"
                GetTextStyleIndex = 1
            Case "标题3"
                GetTextStyleIndex = 2
            Case "正文"
                GetTextStyleIndex = 3
            Case "结论"
                GetTextStyleIndex = 4
        End Select
    End Function

    '获取正文标准样式
    Private Function GetTextStyleString(ByVal StyleName As String) As String
        If blnMsgboxTest Then MsgBox("GetTextStyleString")

        Dim j As Integer = -1
        GetTextStyleString = ""
        j = GetTextStyleIndex(StyleName)
        ' Unknown style names yield an empty string without reading BKSet.xml.
        If j < 0 Then
            Return ""
        End If


        If System.IO.File.Exists(Application.StartupPath & "\BKSet.xml") Then
            Dim tb As DataTable = New DataTable("BK")
            tb.Columns.Add("标题1", Type.GetType("System.String"))
            tb.Columns.Add("标题2", Type.GetType("System.String"))
            tb.Columns.Add("标题3", Type.GetType("System.String"))
            tb.Columns.Add("正文", Type.GetType("System.String"))
            tb.Columns.Add("其他", Type.GetType("System.String"))

            tb.ReadXml(Application.StartupPath & "\BKSet.xml")
            ' The value is taken from row 0 by position j, not by column name, so "结论" (index 4)
            ' reads the column named "其他".
            GetTextStyleString = tb.Rows(0).Item(j)
            tb.Dispose()
        Else
            ' These built-in strings are used only when BKSet.xml is missing from the startup
            ' folder.
            Select Case j
                Case 0
                    GetTextStyleString = "0,0,0;21.75,True,宋体,False;0"
                Case 1
                    GetTextStyleString = "0,0,0;14.25,True,宋体,False;0"
                Case 2
                    GetTextStyleString = "0,0,0;14.25,True,宋体,False;0"
                Case 3
                    GetTextStyleString = "0,0,0;12,False,宋体,False;0"
                Case 4
                    GetTextStyleString = "0,100,0;255,0,0"
            End Select
        End If
    End Function

    '根据传入的样式名称初始化
    Private Sub InitTextStyle(ByVal StyleName As String)

        If blnMsgboxTest Then MsgBox("InitTextStyle")

        Dim Tstyle As New System.Drawing.FontStyle, B As Boolean, i As Boolean, Cf As System.Drawing.Color, T As Single, s As String

        ' The style string is read by position: ';' piece 1 gives R,G,B and piece 2 gives size,
        ' bold, font name and italic. For "正文" with no BKSet.xml, "0,0,0;12,False,宋体,False;0"
        ' gives black, 12 point, not bold, font 宋体, not italic.
        Dim ss As String = GetTextStyleString(StyleName)
        s = GetSubStr(GetSubStr(ss, 2, ";"), 3, ",")
        Cf = Color.FromArgb(GetSubStr(GetSubStr(ss, 1, ";"), 1, ","), _
                            GetSubStr(GetSubStr(ss, 1, ";"), 2, ","), _
                            GetSubStr(GetSubStr(ss, 1, ";"), 3, ","))
        T = GetSubStr(GetSubStr(ss, 2, ";"), 1, ",")
        B = GetSubStr(GetSubStr(ss, 2, ";"), 2, ",")
        i = GetSubStr(GetSubStr(ss, 2, ";"), 4, ",")
        Dim g As Double = GetSubStr(ss, 3, ";")

        Dim f As DevExpress.XtraBars.Ribbon.GalleryItem
        ' Only group 0 of the font gallery is searched, and only an exact caption match is checked
        ' and scrolled into view.
        For Each f In Me.gddFont.Gallery.Groups(0).Items
            If f.Caption.Equals(s) Then
                f.Checked = True
                gddFont.Gallery.MakeVisible(f)
                Exit For
            End If
        Next
        ' Bold and italic are OR-ed onto a style that starts with no flags, so both can apply
        ' together.
        If B Then Tstyle = Tstyle Or Drawing.FontStyle.Bold
        If i Then Tstyle = Tstyle Or Drawing.FontStyle.Italic
        SelectFont = New System.Drawing.Font(s, T, Tstyle)
        beiFontSize.EditValue = T
        cp.ResultColor = Cf '选中的颜色
        ' The caption shows the style name with the font name and size as they are on the new
        ' font, for example "正文 [宋体 12]".
        iFont.Caption = StyleName & " [" & SelectFont.Name & " " & SelectFont.Size & "]"
        iFontColor.Caption = StyleName & " 颜色"

    End Sub

End Class
