' Main-form handlers that connect ribbon and menu commands, tabbed MDI events and dock-panel
' toggles to project-file and window actions. Switching tabs selects the matching item in the
' project tree and copies its names and project key into shared globals and the status bar. The
' file commands go through NewPro, Open/OpenFile and SaveFile. These move form values into the
' global data with UpdateData around loading or saving, and record the file in the recent lists.
' When IsUpload is true and gUpMode is 1, the save commands upload the document as XML instead of
' writing a file. The dock-panel check items and ClosingPanel handlers keep menu checks, panel
' visibility and the remembered panel sizes in step.
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes
Imports System.IO

Imports DevExpress.XtraBars

Partial Public Class frmMainDev
    Inherits DevExpress.XtraEditors.XtraForm

#Region "系统信息定义"
#End Region
#Region "窗体事件"

    ''' <summary>
    ''' Tells a double click on a tab header from a single one by comparing with the time in
    ''' m_LastClick, and records the selected page's Tag in m_CurTab; nothing is done while there is
    ''' at most one MDI child.
    ''' </summary>
    Private Sub XtraTabbedMdiManager1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XtraTabbedMdiManager1.MouseDown
        If Me.MdiChildren.Length <= 1 Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim DeltaTime As Date = Date.Now
            Dim ts = DeltaTime.Subtract(m_LastClick)
            ' Two left clicks under 200 ms apart count as a double click, e.g. a stamp of
            ' 10:00:00.100 and a click at 10:00:00.250 give 150 ms.
            If ts.TotalMilliseconds < 200 Then
                '一般弹出子窗体的代码执行到此处就可以了，不用因为切换为子窗体的关闭而影响到该代码
                If Me.MdiChildren.Length > 1 Then
                    If ActiveMdiChild.Name <> frmDefaultNew.Name Then
                        If ActiveMdiChild.Tag = m_CurTab Then
                        End If
                    End If

                End If
                ' Setting the stamp a minute back stops a third quick click from pairing with the
                ' second as another double click.
                m_LastClick = DeltaTime.AddMinutes(-1)
            Else
                ' A slow click becomes the reference time for the next one.
                m_LastClick = DeltaTime
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            If Me.MdiChildren.Length > 1 Then
                If ActiveMdiChild.Name <> frmDefaultNew.Name Then
                End If

            End If
        End If
        '程序到此处,按不同的滑鼠对应不同的事件

        m_CurTab = XtraTabbedMdiManager1.SelectedPage.MdiChild.Tag

    End Sub

    ''' <summary>
    ''' The default page, whose name is compared case-insensitively, gets no close button, so it
    ''' cannot be closed from its tab; every other page shows image 32 of the manager's image list.
    ''' </summary>
    Private Sub XtraTabbedMdiManager1_PageAdded(ByVal sender As Object, ByVal e As DevExpress.XtraTabbedMdi.MdiTabPageEventArgs) Handles XtraTabbedMdiManager1.PageAdded
        If UCase(e.Page.MdiChild.Name) = "FRMDEFAULTNEW" Then
            e.Page.ShowCloseButton = DevExpress.Utils.DefaultBoolean.False
        Else
            e.Page.ImageIndex = 32
        End If

    End Sub

    Private Sub XtraTabbedMdiManager1_PageRemoved(ByVal sender As Object, ByVal e As DevExpress.XtraTabbedMdi.MdiTabPageEventArgs) Handles XtraTabbedMdiManager1.PageRemoved
    End Sub

    ''' <summary>
    ''' Runs on every tab switch so that the tree focus, the current-item globals, the status bar
    ''' captions and curForm follow the page now shown.
    ''' </summary>
    Private Sub XtraTabbedMdiManager1_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles XtraTabbedMdiManager1.SelectedPageChanged
        ' With only the default page open there is nothing to sync.
        If Me.MdiChildren.Length <= 1 Then
            Exit Sub
        End If
        If XtraTabbedMdiManager1.SelectedPage Is Nothing Then
            Exit Sub
        End If

        If XtraTabbedMdiManager1.SelectedPage.MdiChild.Tag IsNot Nothing Then
            ' The key is the page Tag prefixed with "I,", the prefix that item-node tags carry, as
            ' the "I" check on the focused node's tag below relies on.
            SelTreeNode(lstPro, Nothing, "I," + XtraTabbedMdiManager1.SelectedPage.MdiChild.Tag.ToString())
            m_CurTab = XtraTabbedMdiManager1.SelectedPage.MdiChild.Tag.ToString()
            ' The item shown is the current one: Save and the next opening store its form's values.
            CurSubPro = m_CurTab
            ' Its books are filed under its id, as opening it sets it.
            gstrModType = "," & Change2Key(GetSubStr(m_CurTab, 1, "&"), False)
        End If
        ' With no focused node both names are cleared, so the status bar shows blank captions.
        If lstPro.FocusedNode Is Nothing Then
            gFunName = ""
            gFunWinName = ""
        Else
            ' The first character of a node tag gives its kind: for an item node, the function
            ' name comes from the node GetFunNode finds; for any other node, its own caption is
            ' the function name and there is no window name.
            If lstPro.FocusedNode.Tag.ToString.Substring(0, 1) = "I" Then
                Dim fNode As TreeListNode
                fNode = GetFunNode(lstPro.FocusedNode)
                If fNode Is Nothing Then
                    gFunName = ""
                Else
                    gFunName = fNode(0).ToString
                End If
                gFunWinName = lstPro.FocusedNode(0).ToString
                ' The book window takes its title from the item, and its books are filed under the
                ' item's 工程, as when the item is opened.
                gstrCaption = gFunWinName
                ' The project key is the second comma field of the root node's tag, the first
                ' field being the node kind as iInfo reads it, e.g. "P,abc" gives "abc".
                gstrCurPro = GetSubStr(lstPro.FocusedNode.RootNode.Tag, 2, ",")
            Else
                gFunName = lstPro.FocusedNode(0).ToString
                gFunWinName = ""
            End If
        End If
        siPosition.Caption = gFunName
        siDocName.Caption = gFunWinName
        ' curForm is kept pointing at the child now active, after the switch has finished.
        curForm = Me.ActiveMdiChild
        ' Repaints at once so the new captions are visible without waiting for the next paint.
        Me.ribbonStatusBar1.Refresh()
    End Sub

    ''' <summary>
    ''' Closing a panel with its own button unchecks the matching Window menu item, so the menu
    ''' check matches the panel's visibility.
    ''' </summary>
    Private Sub DockFangAn_ClosingPanel(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking.DockPanelCancelEventArgs) Handles DockFangAn.ClosingPanel
        Me.iWinFangan.Checked = False
    End Sub

    Private Sub DockToolBox_ClosingPanel(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking.DockPanelCancelEventArgs) Handles DockToolBox.ClosingPanel
        Me.iWinTool.Checked = False
    End Sub

    Private Sub DockFastCal_ClosingPanel(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking.DockPanelCancelEventArgs) Handles DockFastCal.ClosingPanel
        Me.iWinFastcal.Checked = False
    End Sub

    Private Sub DockProj_ClosingPanel(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Docking.DockPanelCancelEventArgs) Handles DockProj.ClosingPanel
        Me.iWinProj.Checked = False

    End Sub

#End Region
#Region "常用文件命令" '打开常用文件

    ''' <summary>
    ''' Fills the recent-file list from the registry section ThisApp/ThisKey, where column 0 of each
    ''' row is the setting key and column 1 the file path. Rows whose file no longer exists are
    ''' deleted from the registry instead of listed.
    ''' </summary>
    Private Sub InitMostRecentFiles(ByVal arList As MRUArrayList)

        Dim i As Integer
        Dim MRUData(,) As String
        'Initialize the MostRecentFiles List from the registry
        MRUData = GetAllSettings(ThisApp, ThisKey)
        '如没有数据,则返回
        If MRUData Is Nothing Then
            ' GetAllSettings returns Nothing when the section has no settings.
            Exit Sub
        End If
        ' An empty array also means there is nothing to load.
        If UBound(MRUData, 1) = -1 Then
            Exit Sub
        End If

        For i = 0 To UBound(MRUData)
            If System.IO.File.Exists(MRUData(i, 1)) = False Then
                DeleteSetting(ThisApp, ThisKey, MRUData(i, 0))
            Else
                AddToMostRecentFiles(MRUData(i, 1), arList)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Adds the name through the list's own InsertElement; ordering and duplicate handling are left
    ''' to MRUArrayList.
    ''' </summary>
    Public Sub AddToMostRecentFiles(ByVal name As String, ByVal arList As MRUArrayList)

        arList.InsertElement(name)
    End Sub

    '菜单点击
    Private Sub OnLabelClicked(ByVal sender As Object, ByVal e As EventArgs)
        ' Closes the popup and repaints before the file loads, so the menu is not left drawn over
        ' the form during a slow load.
        Me.pmAppMain.HidePopup()
        Me.Refresh()

        ' The clicked label's text is used as the path, and False skips both the open dialog and
        ' the file-type check; unlike Open, this path does not call WriteRecentFiles.
        If OpenFile(False, sender.ToString()) Then
            InitProWindow()
            SetControl()
            CloseWindow()
            Text = AppTitle & "(" & mstrFileName & ")"
        End If

    End Sub

#End Region
#Region "【文件】菜单命令"

    Private Sub idNew_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles idNew.ItemClick
        NewPro()
    End Sub

    Private Sub iOpen_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iOpen.ItemClick
        Open()

    End Sub

    ''' <summary>
    ''' In upload mode, saving turns the document into XML and sends it with CmdArr(1) instead of
    ''' writing a file. Otherwise it is a normal save, and the title shows the name only when the
    ''' save succeeds.
    ''' </summary>
    Private Sub idSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles idSave.ItemClick
        Dim strBuffer As String
        If IsUpload() = True And gUpMode = 1 Then
            strBuffer = SaveDataToXMLDoc()
            If UploadAQJS(CmdArr(1), strBuffer) Then
                MsgBox("上传成功！")
            Else
                MsgBox("上传不成功,请检查网络或服务器!")
            End If
        Else
            If SaveFile(False) Then
                Text = AppTitle & "(" & mstrFileName & ")"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Behaves exactly like idSave, so both buttons save the same way.
    ''' </summary>
    Private Sub iSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iSave.ItemClick
        Dim strBuffer As String
        If IsUpload() = True And gUpMode = 1 Then
            strBuffer = SaveDataToXMLDoc()
            If UploadAQJS(CmdArr(1), strBuffer) Then
                MsgBox("上传成功！")
            Else
                MsgBox("上传不成功,请检查网络或服务器!")
            End If
        Else
            If SaveFile(False) Then
                Text = AppTitle & "(" & mstrFileName & ")"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Save As always shows the dialog, whatever the current file's extension.
    ''' </summary>
    Private Sub iSaveAs_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iSaveAs.ItemClick
        If SaveFile(True) Then
            Text = AppTitle & "(" & mstrFileName & ")"
        End If

    End Sub

    ''' <summary>
    ''' Captures the tree's expansion state after the import dialog and before LoadPro reloads the
    ''' tree; NewPro clears it instead.
    ''' </summary>
    Private Sub iImport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iImport.ItemClick
        frmProM.ShowMe()
        mProTreeExpaned = GetNodeExpand()
        LoadPro()
    End Sub

    ''' <summary>
    ''' Uploads whether or not IsUpload or gUpMode allow it, unlike the save commands.
    ''' </summary>
    Private Sub iProjUpload_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iProjUpload.ItemClick
        Dim strBuffer As String
        strBuffer = SaveDataToXMLDoc()
        If UploadAQJS(CmdArr(1), strBuffer) Then
            MsgBox("上传成功！")
        Else
            MsgBox("上传不成功,请检查网络或服务器!")
        End If
    End Sub


#End Region
#Region "【工具条】命令"


    ''' <summary>
    ''' The project to edit comes from the focused node's kind, the first comma field of its tag.
    ''' "D" uses its parent's tag, "I" the root's and "P" its own, each taking field 2. Any other
    ''' kind leaves gstrCurPro as it was.
    ''' </summary>
    Private Sub iInfo_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iInfo.ItemClick
        If lstPro.FocusedNode Is Nothing Then
            Exit Sub
        End If
        Dim strType As String
        If lstPro.FocusedNode IsNot Nothing Then
            strType = GetSubStr(lstPro.FocusedNode.Tag, 1, ",")
            Select Case strType
                Case "D"
                    gstrCurPro = GetSubStr(lstPro.FocusedNode.ParentNode.Tag, 2, ",")
                Case "I"
                    gstrCurPro = GetSubStr(lstPro.FocusedNode.RootNode.Tag, 2, ",")
                Case "P"
                    gstrCurPro = GetSubStr(lstPro.FocusedNode.Tag, 2, ",")
            End Select
        End If
        EditPro(gstrCurPro)
    End Sub


    ''' <summary>
    ''' After the new-project dialog, the tree is reloaded and keeps its expansion state, as on
    ''' import.
    ''' </summary>
    Private Sub iAdd_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iAdd.ItemClick
        frmNewPro.ShowMe("", True, False)
        mProTreeExpaned = GetNodeExpand()
        LoadPro()
    End Sub

    Private Sub iDanger_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iDanger.ItemClick

        ' The reference buttons share frmRef and differ only in the code passed to ShowMe.
        frmRef.ShowMe("0002")


    End Sub

    ''' <summary>
    ''' Starts vdconv.exe from the program folder if it is there, then kills every other process
    ''' named vdconv, so at most the one just started keeps running. If the file is missing,
    ''' lngConvId stays 0, which matches no vdconv, so all of them are killed.
    ''' </summary>
    Private Sub iGraph_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iGraph.ItemClick

        Dim lngConvId As Integer = 0
        If Dir$(Application.StartupPath + "\vdconv.exe") <> "" Then
            lngConvId = Shell(Application.StartupPath + "\vdconv.exe", AppWinStyle.MinimizedFocus)
        End If
        Dim p As System.Diagnostics.Process
        Dim objProcess = System.Diagnostics.Process.GetProcesses
        '遍历所有进程
        For Each p In objProcess
            If p.ProcessName = "vdconv" AndAlso p.Id <> lngConvId Then
                p.Kill()
            End If
        Next
        ' The first time, the viewer is shown with this form as owner; later it is made visible
        ' again and restored from minimized.
        If frmViewDWG.Visible = False Then
            frmViewDWG.Show(Me)
        Else
            frmViewDWG.Visible = True
            If frmViewDWG.WindowState = FormWindowState.Minimized Then
                frmViewDWG.WindowState = FormWindowState.Normal
            End If
        End If
    End Sub

    Private Sub iEmerg_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iEmerg.ItemClick
        frmRef.ShowMe("0003")
    End Sub

    Private Sub iRef_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iRef.ItemClick

        frmRef.ShowMe("0001")

    End Sub

    ''' <summary>
    ''' The safety-table viewer needs the project file to exist on disk, but this is only checked
    ''' when the viewer is not already shown.
    ''' </summary>
    Private Sub iCell_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iCell.ItemClick
        If frmViewSafe.Visible = False Then
            If Not System.IO.File.Exists(mstrFileName) Then
                MsgBox("请先保存工程文件！", MsgBoxStyle.Information, "安全表格")
                Exit Sub
            End If

            frmViewSafe.Show(Me)

        Else
            frmViewSafe.Visible = True
            If frmViewSafe.WindowState = FormWindowState.Minimized Then
                frmViewSafe.WindowState = FormWindowState.Normal
            End If
        End If

    End Sub


    Private Sub iDSRef_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iDSRef.ItemClick

        frmRef.ShowMe("0004")


    End Sub

    Private Sub RepositoryItemCheckEdit2_EditValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles RepositoryItemCheckEdit2.EditValueChanging
        ' gblnTable takes the new value while the change is still pending, before the editor
        ' commits it.
        gblnTable = e.NewValue
    End Sub

    Private Sub iExit_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iExit.ItemClick
        Close()
    End Sub

    Private Sub BarEditItem1_ItemPress(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarEditItem1.ItemPress
        System.Diagnostics.Process.Start("https://www.vendor.example")
    End Sub

    Private Sub iCal_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iCal.ItemClick

        ' The calculator is started from the Windows system folder; Mono has none, and then calc.exe
        ' is looked up by name in the working folder and the search path.
        Dim strCalcPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.System)
        Shell(System.IO.Path.Combine(strCalcPath, "calc.exe"), AppWinStyle.MinimizedFocus)

    End Sub

#End Region
#Region "【窗口】命令"

    Private Sub iAppendTab_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iAppendTab.ItemClick
        frmAddendaTable.ShowDialog()

    End Sub

    Private Sub iRefs_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iRefs.ItemClick
        ' The reference manual is opened through the shell, so the viewer registered for .CHM
        ' files handles it.
        Dim objRefFile As Object = app.path() + "/施工常用数据.CHM"
        System.Diagnostics.Process.Start(objRefFile)
    End Sub

#End Region
#Region "【帮助】命令"

    Private Sub iUpload_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iUpload.ItemClick
        Call CheckLatest_Link(cfgDestInterrupt)

    End Sub

    Private Sub iNote_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iNote.ItemClick
        frmAboutUpdate.ShowDialog()

    End Sub

    Private Sub iHelp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iHelp.ItemClick

        ' The help path is quoted so that a program folder with spaces still reaches hh.exe as one
        ' argument.
        Call Shell("hh.exe """ & app.path() & "\TowerHelp.chm""", AppWinStyle.NormalFocus)

    End Sub

    Private Sub iAbout_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iAbout.ItemClick
        frmAbout.ShowDialog()

    End Sub

    '在线学习
    Private Sub iBookSelect_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iBookSelect.ItemClick
        Dim i As Integer
        i = Now.Second
    End Sub

    Private Sub RepositoryItemCheckEdit3_EditValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles RepositoryItemCheckEdit3.EditValueChanging

        Dim i As Integer
        i = RepositoryItemCheckEdit3.ValueChecked
    End Sub


#End Region
    ''' <summary>
    ''' Showing the panel restores its remembered size; hiding it stores the current size first.
    ''' While no size has been stored yet, ProjStyle being empty, the toggle does nothing.
    ''' </summary>
    Private Sub iWinProj_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iWinProj.CheckedChanged

        If ProjStyle.IsEmpty Then Exit Sub
        If iWinProj.Checked Then
            DockProj.Show()
            DockProj.Size = ProjStyle
        Else
            ProjStyle = DockProj.Size
            DockProj.Hide()
        End If
    End Sub
    ''' <summary>
    ''' Same show/restore and store/hide pattern as the project panel, using ToolBoxStyle.
    ''' </summary>
    Private Sub iWinTool_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iWinTool.CheckedChanged
        If ToolBoxStyle.IsEmpty Then Exit Sub
        If iWinTool.Checked Then
            DockToolBox.Show()
            DockToolBox.Size = ToolBoxStyle
        Else
            ToolBoxStyle = DockToolBox.Size
            DockToolBox.Hide()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for the plan panel, using FangAnStyle.
    ''' </summary>
    Private Sub iWinFangan_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iWinFangan.CheckedChanged
        If FangAnStyle.IsEmpty Then Exit Sub
        If iWinFangan.Checked Then
            DockFangAn.Show()
            DockFangAn.Size = FangAnStyle
        Else
            FangAnStyle = DockFangAn.Size
            DockFangAn.Hide()

        End If

    End Sub
    ''' <summary>
    ''' Same pattern for the quick-calculation panel, using FastCalStyle.
    ''' </summary>
    Private Sub iWinFastcal_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iWinFastcal.CheckedChanged
        If FastCalStyle.IsEmpty Then Exit Sub
        If iWinFastcal.Checked Then
            DockFastCal.Show()
            DockFastCal.Size = FastCalStyle
        Else
            FastCalStyle = DockFastCal.Size
            DockFastCal.Hide()
        End If
    End Sub

#Region "Form文件操作模块"
    ''' <summary>
    ''' 新建管理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub NewPro()

        Dim strProName As String

        ' If a file is open, the user may save it before the new-project dialog replaces the data.
        If mstrFileName.Length > 0 Then
            If (Windows.Forms.MessageBox.Show("是否保存已打开工程文件？", "新建工程文件", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes) Then
                SaveFile(False)
            End If
        End If
        strProName = frmNewPro.ShowMe("", True, True)
        ' Clearing the stored expansion state means the rebuilt tree starts collapsed.
        mProTreeExpaned = ""
        LoadPro()
        ' The file is loaded only if the dialog left mstrFileName naming an existing file; Dir$
        ' returns "" for a missing file, and And evaluates both tests. Otherwise the name is
        ' cleared and the title marks the project unsaved.
        If Dir$(mstrFileName) <> "" And mstrFileName <> "" Then
            Loadata(mstrFileName, True)
            '刷新
            WriteRecentFiles(mstrFileName)
            Text = AppTitle & "(" & mstrFileName & ")"
        Else
            mstrFileName = ""
            Text = AppTitle & "(未保存)"
        End If

        CloseWindow()
    End Sub
    Public Sub Open()
        ' On a successful open the file goes into both recent lists, the project windows are
        ' rebuilt and the title shows the path; on failure nothing changes.
        If OpenFile() Then
            WriteRecentFiles(mstrFileName)
            AddToMostRecentFiles(mstrFileName, arMRUList)
            InitProWindow()
            SetControl()
            CloseWindow()
            Text = AppTitle & "(" & mstrFileName & ")"
        End If
    End Sub

    ''' <summary>
    ''' 打开文件
    ''' </summary>
    ''' <param name="blnDlg"></param>
    ''' <returns></returns>
    Public Function OpenFile(Optional ByVal blnDlg As Boolean = True, Optional ByVal strTemp As String = "") As Boolean
        Dim blnOpen As Boolean
        Dim dlg As New OpenFileDialog

        ' Every early exit below returns False.
        OpenFile = False
        If blnDlg = True Then
            dlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            dlg.Filter = "Contoso安全计算新版 (*.XAJS)|*.XAJS|Contoso安全计算旧版 (*.xml)|*.xml"
            ' A cancelled dialog leaves FileName empty, which the Trim test then catches.
            dlg.ShowDialog()
            strTemp = dlg.FileName
            If Trim(strTemp) = "" Then Exit Function
            If CheckFileType(strTemp) = False Then
                Exit Function
            End If
        End If
        ' The data is loaded before mstrFileName changes, so a failed load keeps the previous file
        ' name.
        blnOpen = Loadata(strTemp, True)
        If blnOpen = False Then Exit Function
        '更新当前窗口的数据到全局数据结构
        If Not ActiveMdiChild Is Nothing Then
            ' After a load the active child is passed with False, whereas SaveFile passes True
            ' before saving.
            UpdateData(False, ActiveMdiChild)
        End If

        mstrFileName = strTemp

        OpenFile = True
    End Function
    ''' <summary>
    ''' 保存文件  更新
    ''' </summary>
    ''' <param name="blnSaveAs"></param>
    ''' <returns></returns>
    Public Function SaveFile(ByVal blnSaveAs As Boolean) As Boolean
        Dim blnTypeError As Boolean = False
        Dim blnIsXAJX As Boolean = False

        Dim InitialDir As String
        Dim blnSave As Boolean
        Dim strFileName As String
        '更新所有窗口的Form数据到全局数据结构
        If Not ActiveMdiChild Is Nothing Then
            ' Form values must reach the global data before SaveData writes it, or unsaved edits
            ' in the active window would be lost.
            UpdateData(True, ActiveMdiChild)
        End If

        ' Falls back to the program folder when the My Documents path is empty.
        InitialDir = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If InitialDir = "" Then
            InitialDir = app.path()
        End If
        '判断扩展名类型
        If mstrFileName.Length > 0 Then
            ' A current file that does not end in ".XAJS" (case-insensitive), such as an older
            ' .xml, forces the dialog, as does having no file yet. This way a plain Save always
            ' writes .XAJS.
            If UCase(mstrFileName.Substring(Len(mstrFileName) - 5)) <> ".XAJS" Then
                blnIsXAJX = True
            End If
        Else
            blnIsXAJX = True
        End If
        If blnSaveAs Or blnIsXAJX Then
            If InitialDir <> "" Then
                SaveFileDialog1.InitialDirectory = InitialDir
            End If
            SaveFileDialog1.Filter = "Contoso安全计算新版 (*.XAJS)|*.XAJS"
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Function '保存取消
            strFileName = SaveFileDialog1.FileName
            If Trim(strFileName) = "" Then Exit Function '保存取消
            If InStr(1, strFileName, ".") = 0 Then strFileName = strFileName + "."
            ' The extension is added when missing, e.g. "plan.xml" becomes "plan.xml.XAJS", while
            ' "plan.xajs" is kept unchanged.
            If UCase(strFileName.Substring(Len(strFileName) - 5)) <> ".XAJS" Then
                strFileName = strFileName + ".XAJS"
            Else
                blnTypeError = True
            End If
        Else
            strFileName = mstrFileName
        End If

        ' Only a successful save adopts the new name and records it in the recent lists; a failed
        ' one leaves mstrFileName unchanged.
        blnSave = SaveData(strFileName)
        If blnSave = True Then
            mstrFileName = strFileName
            WriteRecentFiles(mstrFileName)
            AddToMostRecentFiles(mstrFileName, arMRUList)
            SaveFile = True
        Else
            SaveFile = False
        End If

    End Function
    ''' <summary>
    ''' 默认文本风格
    ''' </summary>
    ''' <param name="StyleName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetTextStyleIndex(ByVal StyleName As String) As Integer
        ' Maps the five style names to column indexes 0 to 4; any other name gives -1.
        Dim lngIndex As Integer = -1

        Select Case StyleName
            Case "标题1"
                lngIndex = 0
            Case "标题2"
                lngIndex = 1
            Case "标题3"
                lngIndex = 2
            Case "正文"
                lngIndex = 3
            Case "结论"
                lngIndex = 4
        End Select
        GetTextStyleIndex = lngIndex
    End Function
    ''' <summary>
    ''' Returns the style string for a name, taken from the first row of BKSet.xml in the program
    ''' folder if that file exists, or else from built-in defaults. An unknown name gives "".
    ''' </summary>
    Private Function GetTextStyleString(ByVal StyleName As String) As String
        Dim dtBK As DataTable = Nothing
        Dim strTemp As String
        Dim lngIndex As Integer = -1

        GetTextStyleString = ""
        '颜色
        '字体大小，是否粗体，字体名称，是否斜体
        '段前距，段后距，对齐方式,...
        lngIndex = GetTextStyleIndex(StyleName)
        If lngIndex < 0 Then Exit Function

        strTemp = ""
        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath + "\BKSet.xml") Then
            dtBK = New DataTable("BK")
            dtBK.Columns.Add("标题1", Type.GetType("System.String"))
            dtBK.Columns.Add("标题2", Type.GetType("System.String"))
            dtBK.Columns.Add("标题3", Type.GetType("System.String"))
            dtBK.Columns.Add("正文", Type.GetType("System.String"))
            ' Index 4, the conclusion style, reads this fifth column, which is named differently
            ' from the style itself.
            dtBK.Columns.Add("其他", Type.GetType("System.String"))
            dtBK.ReadXml(System.Windows.Forms.Application.StartupPath + "\BKSet.xml")
            ' Only the first row of the file is used.
            strTemp = dtBK.Rows(0).Item(lngIndex)
        Else
            Select Case lngIndex
                Case 0 '标题1
                    ' The defaults follow the groups described above, separated by ";", e.g. a
                    ' heading-1 size of 21.75, bold and not italic.
                    strTemp = "0,0,0;21.75,True,宋体,False;0"
                Case 1 '标题2
                    strTemp = "0,0,0;14.25,True,宋体,False;0"
                Case 2 '标题3
                    strTemp = "0,0,0;14.25,True,宋体,False;0"
                Case 3 '正文
                    strTemp = "0,0,0;12,False,宋体,False;0"
                Case 4 '结论
                    strTemp = "0,100,0;255,0,0"
            End Select
        End If

        GetTextStyleString = strTemp
        ' dtBK is only created when the file exists, so it is disposed only then.
        If dtBK IsNot Nothing Then dtBK.Dispose()

        Return GetTextStyleString

    End Function
#End Region

End Class
