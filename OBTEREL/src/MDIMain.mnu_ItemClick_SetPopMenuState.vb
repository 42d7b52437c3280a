' Handles the main window's ribbon and menu commands for a temporary power-supply design project.
' These cover importing an old project file, opening the settings and device dialogs, running the
' load calculation and its report, and opening help documents. The calculation command saves
' whichever of the three editor tabs is active, runs the sorting and calculation steps in a fixed
' order, and shows a selection dialog. It then draws the system diagram, writes the report as Word
' or RTF, and reloads the active tab. SetPopMenuState sets the node commands from the selected
' tree node and mirrors them onto the right-click menu, while a timer logs the user out after an
' idle period.
Partial Public Class MDIMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm




#Region "菜单事件"

    ''' <summary>
    ''' Imports an old project into the current one: the chosen old file is copied over the current
    ''' project's path, and everything is then reloaded from that path, so the current data is lost.
    ''' </summary>
    Private Sub mnuOpenOld3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuOpenOld3.ItemClick
        ' A project must already be open, because its path is the copy target.
        If sCur_DB_Name = "" Then
            MsgBox("导入旧版本工程之前，请先新建或打开一个工程!", 0 + 0, AppTitle)
            Exit Sub
        End If
        If MsgBox("警告：导入旧本版工程数据之后，当前工程数据将不再保留!是否继续?", MsgBoxStyle.OkCancel, "警告") = MsgBoxResult.Cancel Then Exit Sub
        Dim sDBName As String
        Dim lOldExt As String, lOldFilter As String
        ' The dialog filter and extension are saved here and restored on every exit below, so the
        ' temporary filter does not leak into later Open dialogs.
        lOldExt = FileExt
        lOldFilter = DialogFilter
        sDBName = sCur_DB_Name
        DialogFilter = "临时用电数据库(*.mdb;*.LDJS)|*.mdb;*.LDJS"
        ' If OpenProject leaves sCur_DB_Name at the chosen file, the copy overwrites the old path
        ' sDBName, and the name is then switched back to that path.
        If OpenProject() = True Then
            '拷贝当前文件
            System.IO.File.Copy(sCur_DB_Name, sDBName, True)
            sCur_DB_Name = sDBName
            ' If the connection fails, the settings are restored and the rest of the load is
            ' skipped, but the copied file stays in place.
            If ConnectDatabase() <> True Then
                FileExt = lOldExt
                DialogFilter = lOldFilter
                Exit Sub
            End If
            Me.Text = AppTitle & " " & sCur_DB_Name '显示工程名
            setItemEnable(True) '菜单有效
            '工程参数初始化
            CommonData_Init()
            IsProjCreated = True '工程已创建
            '将已有数据读入内存
            ReadDatabase()
            '显示节点
            TreeNode_Refresh()
            SetNode()
            SetPromptTxt("已成功打开已有文件", "点击节点,编辑各级干线及分配箱")
            AddToMostRecentFiles(sCur_DB_Name, arMRUList)
        End If
        FileExt = lOldExt
        DialogFilter = lOldFilter
    End Sub
    Private Sub mnuFileExit_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFileExit.ItemClick
        Me.Close()
    End Sub

    Private Sub mnuPrjInfo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuPrjInfo.ItemClick
        SetPromptTxt("编辑工程信息", "在对应项中填选合适的值")
        dlgPrjInfo.ShowDialog()
    End Sub

    Private Sub mnuProjOpt_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuProjOpt.ItemClick
        SetPromptTxt("编辑工程设置", "在对应项中填选合适的值")
        dlgProjOpt.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens the device library with insert, delete and grid editing enabled, so it can be edited
    ''' from this menu.
    ''' </summary>
    Private Sub mnuEG_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuEG.ItemClick
        iCur_Ind_Dev = -1
        frmDevDB.cmdInsert.Visible = True
        frmDevDB.cmdDelete.Visible = True
        frmDevDB.grdDev.OptionsBehavior.Editable = True
        frmDevDB.ShowDialog()
    End Sub
    Private Sub mnuDevPara_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuDevPara.ItemClick
        SetPromptTxt("编辑各电器件参数", "在表格中输入或增删各电器件")
        frmDevice.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs the full load calculation and produces the report, so any unsaved edits on the visible
    ''' tab must be written first.
    ''' </summary>
    Private Sub mnuDes_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuDes.ItemClick
        SetPromptTxt("用电计算", "正在保存,请耐心等待")
        If trnNode.SelectedNode Is Nothing Then
            '未选择节点
        Else '保存对应的干线
            ' Tab indexes 0, 1 and 2 match the main box, trunk line and distribution box editors;
            ' a save happens only when that editor reports a change.
            Select Case XtraTabMain.SelectedTabPageIndex
                Case 0 '正在编辑的是总配箱表
                    If Pkpmzpx1.IsChange Then Pkpmzpx1.SaveZPX(False, False)
                Case 1 '正在编辑的是干线表
                    If Pkpmgx1.IsChange Then Pkpmgx1.SaveGX(False, False)
                Case 2 '正在编辑的是分配箱表
                    If Pkpmfpx1.IsChange Then Pkpmfpx1.SaveFPX(False, False)
                Case Else

            End Select
        End If

        ' Every calculation starts from the main boxes, so an empty list stops here before
        ' anything is changed.
        If ZPX.Count = 0 Then
            MessageBox.Show("请先添加总配箱！", "用电计算", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        SetPromptTxt("用电计算", "正在进行计算,请耐心等待")

        ' The switch, breaker and fuse tables are sorted by current and the transformer table by
        ' its own key before any calculation, presumably so that later selection can scan them in
        ' order.
        SortSwitchByI(aSwitch)
        SortDaoSwiByI(aDaoSwi)
        SortCreByI(aCrePrt)
        SortFuseByI(aFuse)
        SortTransBySjs(aTransformer)
        ' 记录各回路的编号
        Call IDArrayInit()
        ' 计算各一级负荷箱
        CalEG()
        ' 计算各分配箱
        CalFPX()
        ' 计算各干线负荷
        CalGX()
        ' This value is reset immediately before CalZPX, so each run starts the main box
        ' calculation from zero instead of a previous run's value.
        fDef_ZTrans_Sjs = 0
        ' 计算总配箱的用电量，总进线电流等
        CalZPX()
        ' The flag is cleared just before the selection dialog opens, so the report branch below
        ' runs only if something sets it True while the dialog is open.
        IsCalContinue = False

        SetPromptTxt("用电计算", "根据计算结果,选择电器件")
        frmSelect.ShowDialog()
        '检查文件名的后缀，RTF与DOCX一致,默认是DOCX
        If IsWord Then
            ' Makes the report name's extension match the output mode, for example "calc.docx"
            ' with IsWord True becomes "calc.rtf"; Replace changes every occurrence of the old
            ' extension in the path.
            If sCur_RTF_Name.EndsWith(".rtf") Then

            Else
                sCur_RTF_Name = sCur_RTF_Name.Replace(".docx", ".rtf")
            End If

        Else
            If sCur_RTF_Name.EndsWith(".docx") Then

            Else
                sCur_RTF_Name = sCur_RTF_Name.Replace(".rtf", ".docx")
            End If
        End If


        ' The report file is overwritten, so the run stops if another program still has it open.
        If mduCommon.FileIsUsed(sCur_RTF_Name) Then
            MessageBox.Show(sCur_RTF_Name & vbCrLf & "文件打开中，请关闭！", "生成计算书", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The diagram is drawn before the report is written because the report takes its scale
        ' from that drawing.
        If IsCalContinue = True Then
            '生成计算书前先绘图，取得比例
            WaitForm1.Show(Me)
            ' DoEvents lets the wait form and prompt text repaint between the long steps.
            Application.DoEvents()
            mduCommon.CombineWire()
            Application.DoEvents()
            SetPromptTxt("用电计算", "正在绘制配电系统图,请耐心等待")
            DrawWmf()
            Application.DoEvents()
            SetPromptTxt("用电计算", "正在写计算书,请耐心等待")
            WaitForm1.pg.Visible = True
            If IsWord Then
                WriteBook()
            Else
                OBTEREL.WriteBookNew()
            End If

            WaitForm1.pg.Visible = False
            WaitForm1.Close()
            Application.DoEvents()
            SetPromptTxt("用电计算", "计算书已生成,请用Word等字处理软件编缉或打印")
            If IsWord Then
                Try
                    Dim ps As System.Diagnostics.Process()
                    ' In Word mode, the report is brought to the front by finding a Word process
                    ' whose main window title begins with the report's file name.
                    ps = System.Diagnostics.Process.GetProcessesByName("WinWord")
                    If ps.Length > 0 Then

                        Dim sFileName As String
                        Dim i As Int32
                        sFileName = System.IO.Path.GetFileName(sCur_RTF_Name)
                        For i = 0 To ps.Length - 1
                            ' Only the first matching window is activated; if no window matches,
                            ' nothing happens.
                            If ps(i).MainWindowTitle.StartsWith(sFileName) Then
                                AppActivate(ps(i).Id)
                                Exit For
                            End If
                        Next
                    Else
                    End If
                Catch ex As Exception
                    MsgBox("激活WORD" & ex.Message)
                End Try

            Else
                ' In DOCX mode, the report opens in the program's own viewer instead of Word.
                frmTestMyControl.ShowMe(sCur_RTF_Name)
            End If

            ' The active editor is reloaded from the recalculated data and marked unchanged, so
            ' the freshly loaded values are not saved back as edits.
            If trnNode.SelectedNode Is Nothing Then
                '未选择节点
            Else '显示对应的干线
                Select Case XtraTabMain.SelectedTabPageIndex
                    Case 0 '正在编辑的是总配箱表
                        Pkpmzpx1.LoadZPX(iCur_Ind_ZPX)
                        Pkpmzpx1.IsChange = False
                        Pkpmzpx1.FitCols()
                    Case 1 '正在编辑的是干线表
                        Pkpmgx1.LoadGX(iCur_Ind_GX)
                        Pkpmgx1.IsChange = False
                        Pkpmgx1.FitCols()
                    Case 2 '正在编辑的是分配箱表
                        Pkpmfpx1.LoadFPX(iCur_Ind_FPX)
                        Pkpmfpx1.IsChange = False
                        Pkpmfpx1.FitCols()
                    Case Else

                End Select
            End If

        End If


    End Sub
#End Region

#Region "帮助菜单" '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub codeAll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuCodeAll.ItemClick
        Dim s As String = My.Application.Info.DirectoryPath
        frmTestMyControl.ShowMe(s & "\Doc\CodePart0.rtf")
    End Sub

    ''' <summary>
    ''' One handler serves ten items, and the item's Name becomes the file name, for example
    ''' CodePart3 opens Doc\CodePart3.rtf.
    ''' </summary>
    Private Sub mnuCodePart1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles CodePart1.ItemClick, CodePart2.ItemClick, CodePart3.ItemClick, CodePart4.ItemClick, CodePart5.ItemClick, CodePart6.ItemClick, CodePart7.ItemClick, CodePart8.ItemClick, CodePart9.ItemClick, CodePart10.ItemClick
        Dim sName, sFileName As String
        sName = e.Item.Name
        sFileName = My.Application.Info.DirectoryPath & "\Doc\" & sName & ".rtf"
        frmTestMyControl.ShowMe(sFileName)
    End Sub
    ''' <summary>
    ''' Like the handler above, the item name picks the file, for example tab4 loads doc\tab4.cll,
    ''' and the item's caption is passed along with it.
    ''' </summary>
    Private Sub tab1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tab1.ItemClick, tab2.ItemClick, tab3.ItemClick, tab4.ItemClick, tab5.ItemClick, tab6.ItemClick, tab7.ItemClick, tab8.ItemClick, tab9.ItemClick
        Dim sname As String
        sname = e.Item.Name
        frmCell.Show()
        frmCell.LoadFile(My.Application.Info.DirectoryPath & "\doc\" & sname & ".cll", e.Item.Caption)
    End Sub

    Private Sub mnuContent_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuContent.ItemClick
        Dim AAA As Integer
        ' The return value of ShellExecute is stored but never checked, so a missing help file
        ' fails silently.
        AAA = ShellExecute(Me.Handle.ToInt32, "Open", My.Application.Info.DirectoryPath & "\Doc\Help_v5.0.doc", CStr(0), CStr(0), 1) '0-2或4-9都行
    End Sub

    Private Sub mnuUpdateInfo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuUpdateInfo.ItemClick
        dlgUpdateInfo.Show()
    End Sub

    Private Sub mnuAbout_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAbout.ItemClick
        frmAbout.ShowDialog()
    End Sub
    Private Sub sbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbExit.Click
        Me.Close()
    End Sub
    Private Sub BarButtonPKPM_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonPKPM.ItemClick
        '打开官网
        System.Diagnostics.Process.Start("http://www.vendor.example/")
    End Sub

    Private Sub BarButtonShop_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonShop.ItemClick
        '打开网店
        System.Diagnostics.Process.Start("https://shop.vendor.example/item.html")
    End Sub
#End Region

#Region "带动菜单和右键菜单的一些操作" ''''''''''''''''''''''''''''''''''''''
    ''' <summary>
    ''' Enables and labels the node commands from the selected node's type, which is the first
    ''' letter of its name, and from the first letter of sCopyKey, the key of the last copied node.
    ''' </summary>
    Public Sub SetPopMenuState(ByVal Node As TreeNode)
        '设置菜单的属性，可以使用与否及菜单名
        '节点鼠标的右键,节点的命名是以具体节点的类型加流水号组成的.
        mnuAddNode.Caption = "增加节点"
        mnuCopyNode.Caption = "复制节点"
        mnuPasteNode.Caption = "粘贴节点"
        mnuDelNode.Caption = "删除节点"
        mnuProperty.Caption = "节点属性"
        ' Both a Nothing name and an empty name mean no project is open, and every node command is
        ' disabled in that case.
        If sCur_DB_Name Is Nothing Then
            mnuAddNode.Enabled = False
            mnuCopyNode.Enabled = False
            mnuPasteNode.Enabled = False
            mnuDelNode.Enabled = False
            mnuProperty.Enabled = False

        Else
            If sCur_DB_Name.Length = 0 Then
                mnuAddNode.Enabled = False
                mnuCopyNode.Enabled = False
                mnuPasteNode.Enabled = False
                mnuDelNode.Enabled = False
                mnuProperty.Enabled = False
            Else
                mnuAddNode.Enabled = True
                ' With a project open, adding is allowed even when no node is selected.
                If IsNothing(Node) Then
                    '未选择节点
                    mnuCopyNode.Enabled = False
                    mnuPasteNode.Enabled = False
                    mnuDelNode.Enabled = False
                    mnuProperty.Enabled = False
                Else
                    '若是备用电源自投节点，则粘贴无效
                    Dim sKey As String = Node.Name
                    ' Example: node "G3" with sCopyKey "f12" gives case "G", and paste is enabled
                    ' because the upper-cased key starts with "F".
                    Select Case sKey.Substring(0, 1).ToUpper
                        Case "B"
                            mnuAddNode.Enabled = True
                            mnuCopyNode.Enabled = False
                            ' A main box can be pasted under this root node, which itself cannot
                            ' be copied or deleted.
                            mnuPasteNode.Enabled = sCopyKey.ToUpper.StartsWith("Z")
                            mnuDelNode.Enabled = False
                            mnuProperty.Enabled = True
                            mnuAddNode.Caption = "增加总配箱"
                            ContextProperty.Visible = True
                            mnuProperty.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                            ToolStripSeparator5.Visible = True
                        Case "Z" '总配箱
                            '增加一级配箱或自投电源
                            mnuAddNode.Enabled = True
                            mnuCopyNode.Enabled = True
                            mnuPasteNode.Enabled = sCopyKey.ToUpper.StartsWith("Z") Or sCopyKey.ToUpper.StartsWith("G")
                            ' When only one main box exists, it cannot be deleted, so the project
                            ' always keeps at least one.
                            If ZPX.Count = 1 Then
                                mnuDelNode.Enabled = False
                            Else

                                mnuDelNode.Enabled = True
                            End If

                            mnuProperty.Enabled = True
                            mnuAddNode.Caption = "增加干线"
                            ContextProperty.Visible = False
                            mnuProperty.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                            ToolStripSeparator5.Visible = False
                        Case "G" '一级配箱，干线
                            mnuAddNode.Enabled = True
                            mnuCopyNode.Enabled = True
                            mnuPasteNode.Enabled = sCopyKey.ToUpper.StartsWith("G") Or sCopyKey.ToUpper.StartsWith("F")
                            mnuDelNode.Enabled = True
                            mnuProperty.Enabled = True
                            mnuAddNode.Caption = "增加分配箱"
                            ContextProperty.Visible = False
                            mnuProperty.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                            ToolStripSeparator5.Visible = False
                        Case "F" '分配箱
                            ' A distribution box cannot take child nodes, so Add is disabled here.
                            mnuAddNode.Enabled = False
                            mnuCopyNode.Enabled = True
                            mnuPasteNode.Enabled = sCopyKey.ToUpper.StartsWith("F")
                            mnuDelNode.Enabled = True
                            mnuProperty.Enabled = True
                            ContextProperty.Visible = False
                            mnuProperty.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                            ToolStripSeparator5.Visible = False
                        ' Equipment nodes get every command disabled.
                        Case "E" '设备节点
                            mnuAddNode.Enabled = False
                            mnuCopyNode.Enabled = False
                            mnuPasteNode.Enabled = False
                            mnuDelNode.Enabled = False
                            mnuProperty.Enabled = False
                    End Select
                    '以下是设置节点名称
                    mnuCopyNode.Caption = "复制【" & Node.Text & "】"
                    mnuPasteNode.Caption = "粘贴"
                    mnuDelNode.Caption = "删除【" & Node.Text & "】"
                    mnuProperty.Caption = "【" & Node.Text & "】属性"
                End If
            End If
        End If
        '根据上面设置的菜单属性，来设置右键菜单的可用性与名称
        ContextAddNode.Enabled = mnuAddNode.Enabled
        ContextAddNode.Text = mnuAddNode.Caption
        ContextCopyNode.Enabled = mnuCopyNode.Enabled
        ContextCopyNode.Text = mnuCopyNode.Caption
        ContextPasteNode.Enabled = mnuPasteNode.Enabled
        ContextPasteNode.Text = mnuPasteNode.Caption
        ContextDelNode.Enabled = mnuDelNode.Enabled
        ContextDelNode.Text = mnuDelNode.Caption
        ContextProperty.Enabled = mnuProperty.Enabled
        ContextProperty.Text = mnuProperty.Caption
    End Sub
#End Region

#Region "软件锁-------------------------------------------------------------"
    ''' <summary>
    ''' Sets blnTestAccount from the signed-in identity: a missing user or identity, or any
    ''' exception, is treated as a trial account, and a warning is shown.
    ''' </summary>
    Public Function GetTestAccount() As Boolean
        Try
            Dim b As Integer
            If WCFNet.ApplicationContext.User Is Nothing Then
                b = -1 '没有登陆
            ElseIf WCFNet.ApplicationContext.User.Identity Is Nothing Then
                b = -1 '没有登陆
            ElseIf CType(WCFNet.ApplicationContext.User.Identity, ZalvaNo.Platform.Security.CIdentity).TestAccount Then
                b = 1 '试用账户
            Else
                b = 0 '标准账户
            End If
            Select Case b
                Case 0
                    blnTestAccount = False
                Case 1
                    blnTestAccount = True
                Case -1
                    blnTestAccount = True
                    MsgBox("没有登陆!", 48, "读锁")
            End Select
        Catch ex As Exception
            blnTestAccount = True
            MsgBox("读取测试账户失败!", 48, "读锁")
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Returns the ratio of physical to logical vertical desktop resolution, for example 1440 / 960
    ''' = 1.5 under 150% display scaling; the device context is released after both reads.
    ''' </summary>
    Private Function ScaleY() As Double
        Dim h As IntPtr = GetDC(IntPtr.Zero)
        Dim scale As Double
        scale = GetDeviceCaps(h, DESKTOPVERTRES) / CDbl(GetDeviceCaps(h, VERTRES))
        ReleaseDC(IntPtr.Zero, h)
        ScaleY = scale
    End Function

    Private Sub tsStatusLabelpkpm_Click(sender As Object, e As EventArgs) Handles tsStatusLabelpkpm.Click
        '打开官网
        System.Diagnostics.Process.Start("http://www.vendor.example/")
    End Sub

    ''' <summary>
    ''' These two handlers keep BlnPointActive in step with focus, so the idle timer counts mouse
    ''' movement only while this window is active.
    ''' </summary>
    Private Sub Form1_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        BlnPointActive = False
    End Sub

    Private Sub Form1_Activate(sender As Object, e As EventArgs) Handles Me.Activated
        BlnPointActive = True
    End Sub

    ''' <summary>
    ''' Runs an idle check while cfgDestInterrupt is 100; the values 126 and 255 leave the tick with
    ''' nothing to do.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick


        If cfgDestInterrupt = 126 Then  '关闭任务

        ElseIf cfgDestInterrupt = 255 Then '允许干扰
        ElseIf cfgDestInterrupt = 100 Then
            '间隔时间到，弹出窗体
            Dim currPoint As Point = New Point()
            ' Screen cursor coordinates are compared with the last sample; only a change of
            ' position counts as activity.
            GetCursorPos(currPoint)
            '判断当前窗体是否是最小化状态
            '且需要是激活状态

            If Not Me.WindowState = FormWindowState.Minimized And BlnPointActive Then
                '当鼠标位置和上次鼠标位置不同的时候，更新鼠标的坐标
                If Not (currPoint.X = lastPoint.X AndAlso currPoint.Y = lastPoint.Y) Then
                    lastMoveTime = Microsoft.VisualBasic.Now
                    lastPoint = currPoint
                End If
            End If
            ' Example: with idleMinute set to 30, a last move at 10:00 and a tick at 10:30, the
            ' difference is 30 and logout happens.
            If DateDiff(Microsoft.VisualBasic.DateInterval.Minute, lastMoveTime, Microsoft.VisualBasic.Now) >= idleMinute Then
                ' The timer is stopped first, so ticks during logout and the modal prompt cannot
                ' fire the logout again.
                Timer1.Enabled = False
                Logout()
                Dim idor As DialogResult
                ' OK asks for a new login, and the process ends if that login fails; Cancel ends
                ' the process straight away.
                idor = MessageBox.Show(strYun, "提示", MessageBoxButtons.OKCancel)
                If idor = DialogResult.OK Then
                    '重新登录

                    If Not LoginWebUser() Then
                        '退出程序
                        End
                    End If
                    ' After a successful login, the idle clock restarts from now, so the next
                    ' check does not fire at once.
                    Timer1.Enabled = True
                    lastMoveTime = Microsoft.VisualBasic.Now
                ElseIf idor = DialogResult.Cancel Then
                    End
                End If

            End If
        End If
    End Sub


End Class
