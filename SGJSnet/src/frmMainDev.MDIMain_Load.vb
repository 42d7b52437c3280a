' Sets up the main MDI window. Load builds the ribbon, skin editors, recent-file list, project
' tree and home child form while the window is transparent, then hides or shows ribbon items by
' upload mode, release type and command-line arguments. Later settings in Load override earlier
' ones. Shown makes the window visible and picks the project: one downloaded or passed on the
' command line in upload mode, else the project manager dialog or the current file name, falling
' back to a temporary project. FormClosing offers to save, FormClosed closes the shared system
' connection, and a skin change decides whether the colour-scheme picker stays visible.
Imports System.IO
Imports System.Runtime.InteropServices
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Docking2010.Views
Imports DevExpress.XtraGrid.Views.Layout

Partial Public Class frmMainDev
    Inherits DevExpress.XtraEditors.XtraForm



    ''' <summary>
    ''' Every RibbonControlColorScheme enum value becomes an item, so whatever the user picks casts
    ''' back to that enum in beScheme_EditValueChanged.
    ''' </summary>
    Private Sub InitSchemeCombo()
        For Each objScheme As Object In System.Enum.GetValues(GetType(RibbonControlColorScheme))
            repositoryItemComboBox3.Items.Add(objScheme)
        Next

        ' Setting the value after the items exist raises beScheme_EditValueChanged, so the ribbon
        ' starts with the blue scheme.
        beScheme.EditValue = RibbonControlColorScheme.Blue
    End Sub

    ''' <summary>
    ''' Each item's value is the exact text handed to SetSkinStyle by biStyle_EditValueChanged, so a
    ''' value that isn't a registered skin name would not select that skin.
    ''' </summary>
    Private Sub InitEditors()
        riicStyle.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Office 2007 Blue", "Office 2007 Blue", -1))
        riicStyle.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Office 2010 Blue", "Office 2010 Blue", -1))
        riicStyle.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Office 2010 Silver", "Office 2010 Silver", -1))
        riicStyle.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Office 2010 Black", "Office 2010 Black", -1))
        riicStyle.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Office 2013", "Office 2013", -1))
        riicStyle.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Office 2016 Colorful", "Office 2016 Colorful", -1))
        riicStyle.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Office 2016 Dark", "Office 2016 Dark", -1))
        riicStyle.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Office 2016 Black", "Office 2016 Black", -1))
        ' The starting selection mirrors the skin DefaultLookAndFeel1 already uses, so the change
        ' handler reapplies the current skin instead of switching.
        biStyle.EditValue = DefaultLookAndFeel1.LookAndFeel.SkinName
    End Sub

    ''' <summary>
    ''' Runs once from Load after ForceInitialize, so the ribbon's galleries, popups and editors
    ''' exist before they are filled.
    ''' </summary>
    Private Sub InitForm()
        CreateColorPopup(popupControlContainer1)
        InitFontGallery()
        InitColorGallery()
        InitEditors()
        InitSchemeCombo()
        Me.iTextStyle.EditValue = "标题1"
    End Sub

    Private Sub beScheme_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles beScheme.EditValueChanged
        ' The cast holds because InitSchemeCombo fills the list only with RibbonControlColorScheme
        ' values.
        RibbonControl1.ColorScheme = CType(beScheme.EditValue, RibbonControlColorScheme)
    End Sub

    Private Sub biStyle_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles biStyle.EditValueChanged
        Dim strValue As String = CStr(biStyle.EditValue)
        DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(strValue)
        ' The application menu is attached again on every skin change, including in web-launch
        ' mode, where Load set it to Nothing.
        RibbonControl1.ApplicationButtonDropDownControl = pmAppMain
        UpdateSchemeCombo()
    End Sub
    ''' <summary>
    ''' The picker shows only when the ribbon style is Office2013 or Office2010 and the active skin
    ''' name contains "Office 2010". For example, any of the three 2010 entries keeps it visible,
    ''' while a 2016 entry hides it.
    ''' </summary>
    Private Sub UpdateSchemeCombo()
        If RibbonControl1.RibbonStyle <> RibbonControlStyle.Office2013 AndAlso RibbonControl1.RibbonStyle <> RibbonControlStyle.Office2010 Then
            beScheme.Visibility = BarItemVisibility.Never
            Exit Sub
        End If

        If DevExpress.LookAndFeel.UserLookAndFeel.Default.ActiveSkinName.Contains("Office 2010") Then
            beScheme.Visibility = BarItemVisibility.Always
        Else
            beScheme.Visibility = BarItemVisibility.Never
        End If
    End Sub

    Private Sub frmMainDev_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing only an open connection keeps a second close request from reaching a connection
        ' already closed.
        If MdiMain.sysConn.State = ConnectionState.Open Then
            MdiMain.sysConn.Close()
        End If
    End Sub

    Private Sub MDIMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim objUpMode As Object
        ' When cfgDestInterrupt is 100, Timer1 ticks every second, and lastPoint starts from the
        ' cursor position captured here.
        If MdiMain.cfgDestInterrupt = 100 Then
            Timer1.Interval = 1000
            Timer1.Start()
            GetCursorPos(lastPoint)
        End If
        ' Splash status text is skipped when blnMsgboxTest is True; the same guard is used again
        ' before data loading.
        If MdiMain.blnMsgboxTest = False Then
            Splasher.Status = "请稍候，正在初始化窗体..."
        End If
        If MdiMain.cfgDestInterrupt = 100 Then
            Timer1.Interval = 1000
        End If

        ' The form stays invisible while it is built; frmMainDev_Shown restores it. It is not
        ' taken off the taskbar here: changing ShowInTaskbar once the handle exists recreates the
        ' handle, and under Mono the old windows (with the MDI children) stay over the new ones.
        Me.Opacity = 0
        bColor1 = Color.White
        bColor2 = Color.LightSkyBlue

        ' Resets the item array to a single empty slot before any project is loaded.
        ReDim Data.mProItemData(0)
        ' Recent files are shown as labels in pcAppMenuFileLabels using the two images, and each
        ' label click is routed to OnLabelClicked.
        arMRUList = New MRUArrayList(pcAppMenuFileLabels, imageCollection3.Images(0), imageCollection3.Images(1))
        AddHandler arMRUList.LabelClicked, AddressOf OnLabelClicked

        InitMostRecentFiles(arMRUList)
        ' Forcing the ribbon to initialize here lets InitForm and the visibility settings below
        ' work on fully created bar items.
        RibbonControl1.ForceInitialize()

        InitForm()
        BarEditItem1.EditValue = My.Resources.pkpmcn
        hyperLinkFENBEVO.EditValue = My.Resources.tel
        ' gblnTable follows the check item. The enable test reads gblnInstWord before
        ' IsWordInstall runs further down this method.
        gblnTable = CBool(iCheckTab.EditValue)
        If gblnInstWord = False Then
            iCheckTab.Enabled = False
        End If
        ' These five items start hidden; the upload-mode and version checks below may show some of
        ' them again.
        iProjUpload.Visibility = BarItemVisibility.Never	'上传下载，暂时不显示 20190705
        iPopUpload.Visibility = BarItemVisibility.Never	'展开上传下载，暂时不显示	20190728
        biLogin.Visibility = BarItemVisibility.Never	'暂时隐藏登陆平台按钮	20190729
        iElec.Visibility = BarItemVisibility.Never	'暂时隐藏登陆平台按钮	20200312
        iImport.Visibility = BarItemVisibility.Never	'暂时隐藏导入PKPM建模数据	20200327

        ' Mode 1 shows only single-project upload. Mode 2 shows the upload popup, login and iElec
        ' and starts the login setup. Any other mode leaves all five hidden.
        objUpMode = gUpMode
        Select Case objUpMode
            Case 1
                iProjUpload.Visibility = BarItemVisibility.Always
            Case 2
                iPopUpload.Visibility = BarItemVisibility.Always
                biLogin.Visibility = BarItemVisibility.Always
                iElec.Visibility = BarItemVisibility.Always
                MdiMain.InitLogin()
            Case Else
        End Select

        ' The release-type switch below runs later and can hide iElec again. For example, gVersion
        ' 1 with gPublicType 19 ends with iElec hidden.
        If gVersion = 1 Then
            iElec.Visibility = BarItemVisibility.Always
        End If

        '根据软件版本类型，对工具栏按钮进行控制
        Select Case gPublicType
            ' Cases 4 and any unlisted type leave the ribbon as it is; types 1 and 99 get further
            ' changes near the end of Load.
            Case 0, 13
                iJSJ.Visibility = BarItemVisibility.Never
                iElec.Visibility = BarItemVisibility.Never
            Case 1
                iJSJ.Visibility = BarItemVisibility.Never
                iElec.Visibility = BarItemVisibility.Never
            Case 4
            Case 19
                iElec.Visibility = BarItemVisibility.Never
            Case 55
                DockMessg.Visibility = DockVisibility.Hidden
                DockFangAn.Visibility = DockVisibility.Hidden
                RibbonPageGroup9.Visible = False	'先不发	20190805
                RibbonPageGroup2.Visible = False
                iJSJ.Visibility = BarItemVisibility.Never
                iCell.Visibility = BarItemVisibility.Never
                iWinFangan.Visibility = BarItemVisibility.Never
                RP4.Visible = False
            Case 90
                DockMessg.Visibility = DockVisibility.Hidden
                DockFangAn.Visibility = DockVisibility.Hidden
                iJSJ.Visibility = BarItemVisibility.Never
                iCell.Visibility = BarItemVisibility.Never
                iGraph.Visibility = BarItemVisibility.Never

                RibbonPageGroup9.Visible = False	'先不发,info管理也不需要	20190805
            Case 99
                iElec.Visibility = BarItemVisibility.Always
            Case 103
                DockMessg.Visibility = DockVisibility.Hidden
                DockFangAn.Visibility = DockVisibility.Hidden
                RibbonPageGroup9.Visible = False	'先不发	20190805
                iJSJ.Visibility = BarItemVisibility.Never
                iCell.Visibility = BarItemVisibility.Never
                iWinFangan.Visibility = BarItemVisibility.Never
            Case 909
                iJSJ.Visibility = BarItemVisibility.Never
                iElec.Visibility = BarItemVisibility.Never
            Case Else
        End Select
        ' In web-launch mode (the switch as first argument and a non-empty second argument), the
        ' application menu, page headers, login, all four pages and two dock panels are removed.
        ' FormClosing skips its save prompt under the same test.
        If CmdArr(1).Length > 0 And CmdArr(0) = "/PKPM_WEBCMIS" Then
            Me.RibbonControl1.ApplicationButtonDropDownControl = Nothing
            Me.RibbonControl1.ShowPageHeadersMode = ShowPageHeadersMode.Hide    '隐藏Ribbon标签
            Me.biLogin.Visibility = BarItemVisibility.Never
            Me.RP1.Visible = False
            Me.RP2.Visible = False
            Me.RP3.Visible = False
            Me.RP4.Visible = False
            Me.DockToolBox.Visibility = DockVisibility.Hidden
            Me.DockFangAn.Visibility = DockVisibility.Hidden
        End If

        If MdiMain.blnMsgboxTest = False Then
            Splasher.Status = "请稍候，正在加载数据..."
        End If

        blnFisrtWordBook = True
        ' IsWordInstall runs after the table check was set up, so that check's enabled state does
        ' not reflect this call.
        IsWordInstall()

        gblnFangAnVisible = True

        ' Menu, project tree and book list are loaded before lstPro is sorted and styled, so
        ' sorting and SetControl act on the loaded nodes.
        MdiMenu.setMenu()
        loadTreeNodNew()
        gclsOutPut.loadBookFromXML()

        lstPro.Columns(0).SortOrder = SortOrder.Ascending
        SetControl()
        BookFast.InitFormat()
        If True = True Then
            FileUpDown.ShowNews()
        End If
        If gPublicType = 99 Then
            hyperLinkFENBEVO.Caption = "24小时销售服务电话：010-00000000 13000000000"
        Else
            hyperLinkFENBEVO.Caption = "技术服务专线：13000000001  QQ技术交流群：100000001(1群) / 100000002(2群)              PKPM官网:"
        End If
        ' After an earlier login, the button caption is switched so
        ' RepositoryItemButtonEdit1_ButtonClick takes its logout path.
        If BlnLogin Then
            GetLoginInfo()
            biLogin.Caption = "管理平台: " + gLogin.UserName + " 已登陆"
            RepositoryItemButtonEdit1.Buttons(0).Caption = "登出"
        End If
        ' mstrFileName is kept only when Dir finds it as a normal file; otherwise it is cleared
        ' and the title marks the project as unsaved.
        If Dir(mstrFileName, FileAttribute.Normal) <> "" And mstrFileName <> "" Then
            Me.Text = AppTitle & "(" & mstrFileName & ")"
        Else
            mstrFileName = ""
            Me.Text = AppTitle & "(未保存)"
        End If

        ' SetControl is applied again after the data loads so the tree keeps its bare layout.
        SetControl()

        ' Made a child before Show: set in its own Load, MdiParent recreates the shown handle and
        ' under Mono the new, empty window covers the home page's controls.
        frmDefaultNew.MdiParent = Me
        frmDefaultNew.Show()

        ' The four dock panel sizes are recorded after all visibility changes, so the Style fields
        ' hold the sizes as first laid out.
        FastCalStyle = DockFastCal.Size
        FangAnStyle = DockFangAn.Size
        ToolBoxStyle = DockToolBox.Size
        ProjStyle = DockProj.Size

        iWinFastcal.Checked = False
        ' The single news column is stretched to the list's full width.
        lvNews.Columns(0).Width = Me.lvNews.Width
        ' iDSRef is shown only for types 1 and 99; type 1 also strips calculation, graph and table
        ' items on top of what the switch above did.
        If gPublicType = 1 Then
            iCell.Visibility = BarItemVisibility.Never
            iCheckTab.Visibility = BarItemVisibility.Never
            RibbonPageGroup9.Visible = False	'先不发	20190805
            iGraph.Visibility = BarItemVisibility.Never
            iDSRef.Visibility = BarItemVisibility.Always
            DockFangAn.Visibility = DockVisibility.Hidden
            iWinFangan.Visibility = BarItemVisibility.Never
            iWinFastcal.Visibility = BarItemVisibility.Never
            iJSJ.Visibility = BarItemVisibility.Never
        ElseIf gPublicType = 99 Then

            iDSRef.Visibility = BarItemVisibility.Always
        Else
            iDSRef.Visibility = BarItemVisibility.Never
        End If
        ' The splash closes before maximizing, but the window stays transparent until Shown runs.
        Splasher.Close()
        Me.WindowState = FormWindowState.Maximized

    End Sub
    Private Sub frmMainDev_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim bLoad As Boolean
        Dim strValue As String
        Dim strToolTipTitle As String = ""

        Me.Opacity = 100
        Me.ShowInTaskbar = True

        ' In upload mode 1, CmdArr(1) identifies a project to download, and the returned local
        ' path is loaded. An empty result or a failed load clears strToolTipTitle, which sends
        ' control to the project dialog below.
        If IsUpload() Then
            If gUpMode = 1 Then
                '	单工程上传
                If CmdArr(1) <> "" Then
                    strToolTipTitle = FileUpDown.DownloadXML(CmdArr(1))
                    If strToolTipTitle <> "" Then
                        If Not Loadata(strToolTipTitle, False) Then
                            strToolTipTitle = ""
                        End If
                    Else
                        MsgBox("不能从服务器下载工程数据,请检查网络！")
                    End If
                End If
            ElseIf gUpMode = 2 Then
                '	弹出登陆上传
                If CmdArr(1) <> "" Then
                    strToolTipTitle = CmdArr(1)
                    If strToolTipTitle <> "" Then
                        If Not Loadata(strToolTipTitle, True) Then
                            strToolTipTitle = ""
                            mstrFileName = ""
                            MsgBox("不能从服务器打开工程数据,请检查网络！")
                        Else
                            mstrFileName = Path.GetFileName(strToolTipTitle)
                        End If
                        LoadPro()
                        ' The tree key is composed from the first project item's value and name.
                        ' Below, the focused node's Tag is split by "," and then "&" to recover
                        ' the key handed to OpenNode.
                        strValue = "I," + GetSubStr(mProItemData(1).strValue, 2, ",") + "&" + mProItemData(1).strName
                        SelTreeNode(lstPro, Nothing, strValue)
                        If Not lstPro.FocusedNode Is Nothing Then
                            strValue = GetSubStr(CStr(lstPro.FocusedNode.Tag), 2, ",")
                            strValue = GetSubStr(strValue, 1, "&")

                            OpenNode(strValue)

                            ' The home form frmDefaultNew keeps its own Tag; any other active
                            ' child is tagged with the node's sub-project, which also becomes
                            ' CurSubPro.
                            If UCase(Me.ActiveMdiChild.Name) <> "FRMDEFAULTNEW" Then
                                Me.ActiveMdiChild.Tag = GetSubStr(CStr(lstPro.FocusedNode.Tag), 2, ",")
                                CurSubPro = CStr(Me.ActiveMdiChild.Tag)
                            End If
                            m_CurTab = CStr(XtraTabbedMdiManager1.SelectedPage.MdiChild.Tag)
                            UpdateData(False, Me.ActiveMdiChild)
                        End If
                        Me.Text = AppTitle & "(" & mstrFileName & ")"
                    End If
                End If
            End If
        End If

        ' An empty title here means nothing was loaded above, either because the app is not in
        ' upload mode or because the download or load failed.
        If strToolTipTitle = "" Then
            '	选择工程
            Dim strResult As String = frmProManiger.ShowMe

            ' A dialog result starting with "〗" leads to loading mstrFileName as it now stands; a
            ' missing or failed file falls back to the unsaved title.
            If strResult Like "〗*" Then
                LoadPro()
                If Dir(mstrFileName, FileAttribute.Normal) <> "" And mstrFileName <> "" Then
                    bLoad = Loadata(mstrFileName, True)
                    If bLoad Then
                        Me.Text = AppTitle & "(" & mstrFileName & ")"
                    Else
                        mstrFileName = ""
                        Me.Text = AppTitle & "(未保存)"
                    End If
                Else
                    mstrFileName = ""
                    Me.Text = AppTitle & "(未保存)"
                End If
            Else
                If Dir(mstrFileName, FileAttribute.Normal) <> "" And mstrFileName <> "" Then
                    bLoad = Loadata(mstrFileName, True)
                    If bLoad Then
                        WriteRecentFiles(mstrFileName)
                    End If
                End If
                If Dir(mstrFileName, FileAttribute.Normal) <> "" And mstrFileName <> "" Then
                    Me.Text = AppTitle & "(" & mstrFileName & ")"
                Else
                    ReDim mProData(1)
                    mProData(1).strName = "〗临时工程"
                    mProData(1).strValue = "@@@,"
                    mProTreeExpaned = ""
                    LoadPro()
                    mstrFileName = ""
                    Me.Text = AppTitle & "(未保存)"
                End If
                LoadPro()
            End If
        End If

    End Sub


    Private Sub frmMainDev_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim iResult As MsgBoxResult

        ' The save prompt is skipped only in full web-launch mode. If the switch is present but
        ' the second argument is empty, the prompt still shows, yet Yes closes without saving
        ' because of the inner test.
        If CmdArr(1).Length > 0 And CmdArr(0) = "/PKPM_WEBCMIS" Then
            Exit Sub
        End If
        iResult = MsgBox("是否保存对当前工程的更改并退出?" & vbCrLf & vbCrLf & _
                        "【是】保存退出,【否】不保存退出,【取消】不退出", _
                        MsgBoxStyle.YesNoCancel, AppTitle)
        Select Case iResult
            Case vbYes
                If CmdArr(0) <> "/PKPM_WEBCMIS" Then
                    ' A False result from SaveFile keeps the form open, as Cancel does.
                    If SaveFile(False) Then
                        Me.Text = AppTitle & "(" & mstrFileName & ")"
                    Else
                        e.Cancel = True
                    End If
                End If
            ' No lets the close go ahead without saving.
            Case vbNo

            Case vbCancel
                e.Cancel = True
                Exit Sub

        End Select

    End Sub
    ''' <summary>
    ''' Hides the column headers, root lines and row indicator of the project tree, leaving only
    ''' node text.
    ''' </summary>
    Private Sub SetControl()
        lstPro.OptionsView.ShowColumns = False
        lstPro.OptionsView.ShowRoot = False
        lstPro.OptionsView.ShowIndicator = False
    End Sub
    ''' <summary>
    ''' The button's current caption picks the action, so captions set elsewhere (Load, login) must
    ''' use exactly these two texts.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        Dim caption As String = Me.RepositoryItemButtonEdit1.Buttons(0).Caption

        If caption = "登陆" Then
            FileUpDown.LoginWebUser()
        ElseIf caption = "登出" Then
            Dim iResult As MsgBoxResult
            ' When cfgDestInterrupt is 100, logging out ends the program, so the user confirms
            ' first; No returns before any logout happens.
            If MdiMain.cfgDestInterrupt = 100 Then
                iResult = MsgBox("退出管理平台登录将关闭当前应用程序，是否继续？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, MdiMain.AppTitle)
                If iResult = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            FileUpDown.Logout()
            BlnLogin = False
            Me.biLogin.Caption = "管理平台: 未登陆"
            Me.RepositoryItemButtonEdit1.Buttons(0).Caption = "登陆"
            ' End stops the process at once without raising FormClosing or FormClosed, so there is
            ' no save prompt and sysConn is not closed by those handlers.
            If MdiMain.cfgDestInterrupt = 100 Then
                End
            End If
        End If
    End Sub
    Private Sub InitProWindow()
        ' Errors are ignored so that LoadPro still runs whatever state mProData is in.
        On Error Resume Next
        ' An upper bound of 0 means only the unused slot 0 exists, so a single temporary project
        ' is placed at index 1 with an empty expansion state.
        If UBound(mProData) = 0 Then
            ReDim mProData(1)
            mProData(1).strName = "〗临时工程"
            mProData(1).strValue = "@@@,"
            mProTreeExpaned = ""

        End If
        LoadPro()

    End Sub
End Class
