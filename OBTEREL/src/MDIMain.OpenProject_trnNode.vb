' Runs the main window's project file handling and its project tree: creating, opening, saving
' under a new name and importing project databases, and driving the ZPX, GX and FPX editor tabs
' from clicks in trnNode. The dialog routines only choose a path and set the shared sCur_* names,
' deriving the .rtf, .dat, .wmf and .xls companion names from the same directory and base name.
' OpenFile and the import handler then connect, read the database and rebuild the tree in a fixed
' order. Tree node Name keys carry the node kind in their first letter (B, Z, G, F, E) followed by
' an index, which NodeMouseClick parses into iCur_Ind_* before loading the matching editor.
' MouseDown offers to save unsaved editor changes before the selection moves, and records the
' click count so double clicks do not expand or collapse nodes.
Imports Microsoft.Office.Interop
Imports System.Environment
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Text
Imports DevExpress.XtraBars
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevExpress.XtraGrid

Imports System.IO
Imports Xceed.Words.NET
Partial Public Class MDIMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm


    ''' <summary>
    ''' Hides the popup and repaints before opening, so the menu is gone while the file loads; the
    ''' file path is taken from sender.ToString, so the clicked label must render as the full path.
    ''' </summary>
    Private Sub OnMRUFileLabelClicked(ByVal sender As Object, ByVal e As EventArgs)

        pmAppMain.HidePopup()
        Me.Refresh()

        OpenFile(sender.ToString)
    End Sub
    Private Sub AddToMostRecentFiles(ByVal name As String, ByVal arMRUList As MRUArrayList)
        arMRUList.InsertElement(name)
    End Sub
    ''' <summary>
    ''' Queries the hardware key through ck_netsg with fixed arguments and cfgDestInterrupt; a zero
    ''' result counts as failure, and the "insert key" message is shown only when bnTip is True.
    ''' </summary>
    Private Function CheckDog(Optional ByVal bnTip As Boolean = False) As Boolean
        Dim test4 As Integer
        Dim p1 As Short
        Dim p2 As Short
        Dim p3 As Short
        Dim p4 As Short
        p1 = &H152A
        p2 = &H6620
        p3 = &H2116
        p4 = &H6230
        test4 = ck_netsg(100, p1, p2, p3, p4, cfgDestInterrupt)
        If test4 = 0 Then
            If bnTip Then MsgBox("请插入加密狗!", , AppTitle)
            CheckDog = False
        Else
            CheckDog = True
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Returns True only when cknetkey_Cert succeeds and one of two Login_SubMod calls returns 1;
    ''' any exception leaves t at its last value.
    ''' </summary>
    Private Function CheckCert() As Boolean
        Dim t As Boolean
        Dim temp(0 To 320) As Integer
        Dim CM_TUD As Integer
        Dim klr As Boolean
        Dim h, k As Integer
        Dim m As Integer

        ' klr is never assigned, so it stays False and CM_TUD becomes 7, which is the second
        ' argument of the fallback Login_SubMod call.
        CM_TUD = IIf(klr, 2, 7)
        Try
            t = 0
            If cknetkey_Cert(143, 126) = 1 Then
                h = 143
                k = 6
                m = Login_SubMod(h, k)

                If m = 1 Then
                    t = 1
                Else
                    k = 143
                    m = Login_SubMod(k, CM_TUD)
                    If m = 1 Then
                        t = 1
                    Else
                        t = 0
                    End If
                End If
            End If

        Catch
        End Try
        CheckCert = t

    End Function


    ''' <summary>
    ''' Resolves the DestInterrupt setting: first from the ini file beside the executable, then from
    ''' the ini in the directory named by the registry "cfg" value, and 126 when that value is
    ''' blank; only the value 100 gives True.
    ''' </summary>
    Private Function IsNet() As Boolean
        Dim NetFrom As Integer
        Dim tmpNumber As Integer, ff As WINIF

        ff = New WINIF
        If Dir(My.Application.Info.DirectoryPath + "\pkpm.ini") <> "" Then
            ff.Fname = My.Application.Info.DirectoryPath + "\pkpm.ini"
            ff.Lpname = "CFG_DEVICE"
            ' Val of an empty or non-numeric string is 0, so a missing key falls through to the
            ' registry lookup below.
            NetFrom = Val(ff.GetString("DestInterrupt", ""))
        End If
        If NetFrom = 0 Then
            Dim RegPath As String, StrPath As String
            StrPath = "HKEY_LOCAL_MACHINE\software\pkpm\main\path"
            RegPath = Trim(getRegEntry(StrPath, "cfg"))
            If RegPath = "" Then
                NetFrom = 126
            Else
                StrPath = RegPath
                ff.Fname = StrPath + "\pkpm.ini"
                ff.Lpname = "CFG_DEVICE"
                NetFrom = Val(ff.GetString("DestInterrupt", ""))
            End If
        End If
        If NetFrom = 100 Then IsNet = True Else IsNet = False
    End Function


    ''' <summary>
    ''' Asks for a new project path through the save dialog and creates an empty project data file
    ''' there from the Database\WDW_DB.mdb template; returns False on cancel, on a declined
    ''' overwrite or when the path is the open project.
    ''' </summary>
    Private Function BuildNewProject() As Boolean
        Dim RetalutType As Short
        Dim sPath As String
        Dim sName As String
        Dim FileName As String
        Dim sProjPath As String
        Dim sCFGPath As String

        sCFGPath = getCFGPath()

        If sCFGPath <> "" Then
            CommonDialog1Open.InitialDirectory = sCFGPath
            CommonDialog1Save.InitialDirectory = sCFGPath
        End If

        CommonDialog1Open.Filter = DialogFilter
        CommonDialog1Save.Filter = DialogFilter
        CommonDialog1Open.Title = "新建临时用电工程"
        CommonDialog1Save.Title = "新建临时用电工程"
        CommonDialog1Open.FileName = ""
        CommonDialog1Save.FileName = ""
        CommonDialog1Save.ShowDialog()
        ' The chosen name is copied into the open dialog as well, so both dialogs start from the
        ' same file next time.
        CommonDialog1Open.FileName = CommonDialog1Save.FileName

        sProjPath = CommonDialog1Open.FileName


        If sProjPath.Trim.Length = 0 Then
            BuildNewProject = False
            Exit Function
        End If

        sName = GetFileName(sProjPath, sPath)
        ' For "C:\p\a.ext" these give sName "a" and sPath "C:\p\", so the assignments below yield
        ' "C:\p\a.rtf", "C:\p\a1.dat", "C:\p\a1.wmf" and "C:\p\a.xls".
        sName = System.IO.Path.GetFileNameWithoutExtension(sProjPath)
        sPath = System.IO.Path.GetDirectoryName(sProjPath) & "\"

        FileName = sProjPath

        If System.IO.File.Exists(sProjPath) Then
            RetalutType = MsgBox("该工程已经存在，是否覆盖该工程？", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle)
            If RetalutType <> vbYes Then
                ' Exit Function without an assignment returns the default False, which callers
                ' treat as "nothing created".
                Exit Function
            End If
        End If

        If sProjPath = sCur_DB_Name Then
            MsgBox("该工程已经打开，不能覆盖 !", MsgBoxStyle.OkOnly, AppTitle)
            Exit Function
        End If
        ' The data file is created before the shared names change, so sCur_DB_Name still holds the
        ' previous project during the copy.
        CreatProjectDataFile(sPath, sName, My.Application.Info.DirectoryPath & "\Database\WDW_DB.mdb")

        sCur_DB_Name = FileName
        sCur_RTF_Name = sPath & sName & ".rtf"
        sCur_DAT_Name1 = sPath & sName & "1.dat"
        sCur_WMF_Name1 = sPath & sName & "1.wmf"
        sCur_EXCEL_Name = sPath & sName & ".xls"
        sCur_File_Name = sPath & sName
        sCur_PRJ_Name = ""

        BuildNewProject = True

    End Function

    ''' <summary>
    ''' Only picks an existing project through the open dialog and sets FileExt and the shared file
    ''' names; it does not connect to the database, so the caller must follow with the loading
    ''' steps.
    ''' </summary>
    Private Function OpenProject() As Boolean
        Dim SInputName As String
        Dim sPath As String
        Dim Filename As String
        Dim sCFGPath As String

        sCFGPath = getCFGPath()

        If sCFGPath <> "" Then
            CommonDialog1Open.InitialDirectory = sCFGPath
            CommonDialog1Save.InitialDirectory = sCFGPath
        End If

        CommonDialog1Open.Filter = DialogFilter
        CommonDialog1Save.Filter = DialogFilter
        CommonDialog1Open.Title = "打开临时用电工程"
        CommonDialog1Save.Title = "保存临时用电工程"
        CommonDialog1Open.FileName = ""
        CommonDialog1Save.FileName = ""
        CommonDialog1Open.ShowDialog()
        CommonDialog1Save.FileName = CommonDialog1Open.FileName

        SInputName = CommonDialog1Open.FileName

        If SInputName.Trim.Length = 0 Then
            OpenProject = False
            Exit Function
        End If

        ' FileExt is shared state; OpenFile and SaveAsProject later rely on it to swap or append
        ' the extension.
        FileExt = System.IO.Path.GetExtension(SInputName)

        Filename = System.IO.Path.GetFileNameWithoutExtension(SInputName)
        sPath = System.IO.Path.GetDirectoryName(SInputName) & "\"

        sCur_DB_Name = SInputName

        sCur_RTF_Name = sPath & Filename & ".rtf"
        sCur_DAT_Name1 = sPath & Filename & "1.dat"
        sCur_WMF_Name1 = sPath & Filename & "1.wmf"
        sCur_EXCEL_Name = sPath & Filename & ".xls"
        sCur_File_Name = sPath & Filename

        OpenProject = True

    End Function


    ''' <summary>
    ''' Writes the current project under a new name: a project with no pending changes is copied
    ''' file-for-file, while a changed one gets a fresh data file from the template; the shared
    ''' names then point to the new file.
    ''' </summary>
    Private Function SaveAsProject() As Boolean
        Dim fs As New Scripting.FileSystemObject
        Dim test As Short
        Dim sName As String
        Dim Filename As String
        Dim sPath As String
        Dim sCFGPath As String


        sCFGPath = getCFGPath()

        If sCFGPath <> "" Then
            CommonDialog1Open.InitialDirectory = sCFGPath
            CommonDialog1Save.InitialDirectory = sCFGPath
        End If

        CommonDialog1Open.Filter = DialogFilter
        CommonDialog1Save.Filter = DialogFilter
        CommonDialog1Open.FileName = ""
        CommonDialog1Save.FileName = ""
        CommonDialog1Save.ShowDialog()

        CommonDialog1Open.FileName = CommonDialog1Save.FileName
        Filename = CommonDialog1Save.FileName

        If Trim(Filename) = "" Then
            SaveAsProject = False
            Exit Function
        End If

        ' sPath is used below as a directory prefix that ends in a separator, concatenated
        ' directly with sName.
        sName = GetFileName(Filename, sPath)

        If (fs.FileExists(Filename)) Then
            test = MsgBox("该工程已经存在，是否覆盖该工程 !", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle)
            If test <> vbYes Then
                Exit Function
            End If
        End If

        ' The project that is open cannot be copied onto itself.
        If Not (IsProjDirty) AndAlso String.Equals(Filename, sCur_DB_Name, StringComparison.OrdinalIgnoreCase) Then
            MsgBox("该工程已经打开，不能覆盖 !", MsgBoxStyle.OkOnly, AppTitle)
            Exit Function
        End If


        If Not (IsProjDirty) Then
            ' The copy target is built with FileExt, the extension of the project last opened, and
            ' the final True overwrites an existing file.
            fs.CopyFile(sCur_DB_Name, sPath & sName & FileExt, True)
        Else
            CreatProjectDataFile(sPath, sName, My.Application.Info.DirectoryPath & "\Database\WDW_DB.mdb")
        End If

        sCur_DB_Name = Filename
        sCur_RTF_Name = sPath & sName & ".rtf"
        sCur_DAT_Name1 = sPath & sName & "1.dat"
        sCur_WMF_Name1 = sPath & sName & "1.wmf"
        sCur_EXCEL_Name = sPath & sName & ".xls"
        sCur_File_Name = sPath & sName

        SaveAsProject = True

    End Function

    ''' <summary>
    ''' Sets the shared file names from strFileName and loads that project into the window; the
    ''' companion names come from replacing FileExt in the full path, so "D:\w\x.mdb" with FileExt
    ''' ".mdb" gives "D:\w\x.rtf" and "D:\w\x1.dat".
    ''' </summary>
    Public Sub OpenFile(ByRef strFileName As String)
        Dim tmpstr As String
        tmpstr = strFileName
        Dim strvalue As String
        sCur_DB_Name = strFileName
        sCur_RTF_Name = Replace(tmpstr, FileExt, ".rtf")
        sCur_DAT_Name1 = Replace(tmpstr, FileExt, "1.dat")
        sCur_WMF_Name1 = Replace(tmpstr, FileExt, "1.wmf")
        sCur_EXCEL_Name = Replace(tmpstr, FileExt, ".xls")
        ' Unlike the other routines, sCur_File_Name keeps the extension here.
        sCur_File_Name = tmpstr


        ' Nothing else is touched when the connection fails, so the window keeps its previous
        ' title and menu state.
        If Not (ConnectDatabase()) Then
            Exit Sub
        End If
        'set status bar text
        strvalue = AppTitle
        Me.Text = strvalue & " " & sCur_DB_Name
        setItemEnable(True)
        ' Order matters: common data is reset before ReadDatabase fills it, and the tree is
        ' rebuilt from that data before SetNode and InitCal run.
        CommonData_Init()
        IsProjCreated = True

        ReadDatabase()
        TreeNode_Refresh()
        SetNode()
        SetPromptTxt("已成功打开已有文件", "点击节点,编辑各级干线及分配箱")
        InitCal()

    End Sub

    ''' <summary>
    ''' Imports an older project database into the currently open project, replacing its data, and
    ''' then reloads the window the same way OpenFile does.
    ''' </summary>
    Private Sub mnuOpenOld_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim fs As OpenFileDialog
        Dim test, strDBName, str, strvalue As String
        Dim sCFGPath As String

        If sCur_DB_Name = "" Then
            MsgBox("导入旧版本工程之前，请先新建或打开一个工程!", MsgBoxStyle.OkOnly, AppTitle)
            Exit Sub
        Else
            If (MsgBox("警告：导入旧本版工程数据之后，当前工程数据将不再保留!是否继续?", MsgBoxStyle.OkCancel, "警告") = MsgBoxResult.Cancel) Then
                Exit Sub
            End If
        End If

        ' FileExt is saved and forced to ".mdb" for the import, then restored on every exit path
        ' below.
        test = FileExt
        FileExt = ".mdb"

        sCFGPath = getCFGPath()

        If sCFGPath <> "" Then
            CommonDialog1Open.InitialDirectory = sCFGPath
            CommonDialog1Save.InitialDirectory = sCFGPath
        End If

        CommonDialog1Open.Filter = DialogFilter
        CommonDialog1Save.Filter = DialogFilter
        CommonDialog1Open.FileName = ""
        CommonDialog1Save.FileName = ""
        CommonDialog1Open.ShowDialog()
        CommonDialog1Save.FileName = CommonDialog1Open.FileName

        strDBName = CommonDialog1Open.FileName

        If Trim(strDBName) = "" Then
            FileExt = test
            Exit Sub
        End If

        ' UpDataBase does the actual conversion; if it fails, the open project's window state is
        ' left as it was.
        If Not (UpDataBase(strDBName)) Then
            FileExt = test
            Exit Sub
        End If

        'set status bar text
        strvalue = AppTitle
        Me.Text = strvalue & " " & sCur_DB_Name

        setItemEnable(True)

        CommonData_Init()
        IsProjCreated = True

        ConnectDatabase()
        ReadDatabase()
        TreeNode_Refresh()
        SetNode()
        SetPromptTxt("已成功打开已有文件", "点击节点,编辑各级干线及分配箱")

        MsgBox("数据已成功导入，由于新老板本的兼容问题，用户需要对工程设置以及干线，分配箱对话框中的导线选择重新设置!", MsgBoxStyle.OkOnly, AppTitle)
        FileExt = test
    End Sub


    ''' <summary>
    ''' Rebuilds gstrFileOpen as a three-field comma list: the current project, then entries 1 and 2
    ''' of the old list, each replaced by an empty field when it equals the current project.
    ''' </summary>
    Private Sub SaveOpenFile()
        Dim str, strtmp As String
        If sCur_DB_Name = "" Then Exit Sub
        str = gstrFileOpen
        strtmp = GetSubStr(str, 1, ",")
        If sCur_DB_Name <> strtmp Then
            gstrFileOpen = sCur_DB_Name & "," & GetSubStr(str, 1, ",")
        Else
            gstrFileOpen = sCur_DB_Name & ","
        End If
        strtmp = GetSubStr(str, 2, ",")
        If sCur_DB_Name <> strtmp Then
            gstrFileOpen = gstrFileOpen & "," & GetSubStr(str, 2, ",")
        Else
            gstrFileOpen = gstrFileOpen & ","
        End If
    End Sub

    Private Sub Toolbar2_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles Toolbar2.ItemClicked
        Dim Button As System.Windows.Forms.ToolStripButton = CType(e.ClickedItem, System.Windows.Forms.ToolStripButton)
        ' Errors raised inside frmCell.Button_Click are suppressed and execution continues.
        On Error Resume Next
        frmCell.Button_Click(Button)
    End Sub

    Private Sub cmdBack1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack1.Click
        frmCell.Close()
        WaitForm1.Close()
    End Sub

    ''' <summary>
    ''' Marks the selected node with a bold font and highlight colour and restores the previously
    ''' marked node held in mnod.
    ''' </summary>
    Private Sub trnNode_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trnNode.AfterSelect
        Dim NewFont As New System.Drawing.Font(trnNode.Font, System.Drawing.FontStyle.Bold)
        'restore last node selection
        If Not (mnod Is Nothing) Then
            Dim OldFont As System.Drawing.Font = mnod.NodeFont
            mnod.NodeFont = trnNode.Font
            mnod.BackColor = trnNode.BackColor
            ' Each selection creates a new bold font; the previous one is disposed here, except
            ' when the node was using the tree's own font, which must stay alive.
            If OldFont IsNot Nothing AndAlso OldFont IsNot trnNode.Font Then OldFont.Dispose()
        End If
        'show current selection
        e.Node.NodeFont = NewFont
        e.Node.BackColor = System.Drawing.SystemColors.Highlight

        mnod = e.Node
    End Sub

    ''' <summary>
    ''' Before the selection moves to a clicked node, offers to save unsaved changes in the visible
    ''' editor tab, then selects the node and replays the click so the editor shows it.
    ''' </summary>
    Private Sub trnNode_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trnNode.MouseDown
        Dim ptHit As System.Drawing.Point, hti As System.Windows.Forms.TreeViewHitTestInfo, hitNode As System.Windows.Forms.TreeNode
        Dim s As String
        Dim blnSave As Boolean = False
        ' The click count is read by BeforeExpand and BeforeCollapse, which cancel on double
        ' clicks so the DoubleClick handler can open properties without toggling the node.
        m_MouseClicks = e.Clicks

        ptHit = New System.Drawing.Point(e.X, e.Y)

        hti = trnNode.HitTest(ptHit)

        If hti.Location = TreeViewHitTestLocations.Image Or hti.Location = TreeViewHitTestLocations.Label Then
            hitNode = trnNode.GetNodeAt(ptHit)
            s = ""
            If Not trnNode.SelectedNode Is Nothing And XtraTabMain.Visible = True Then
                ' Tab index 0, 1 and 2 hold the ZPX, GX and FPX editors, matching the indices set
                ' in NodeMouseClick.
                Select Case XtraTabMain.SelectedTabPageIndex
                    Case 0
                        ' An id of -1 marks an item not yet saved, so the prompt uses the typed
                        ' name instead of the stored one.
                        If Pkpmzpx1.m_ZPXID = -1 Then
                            s = "是否保存新建【" & Pkpmzpx1.txtZPXName.Text & "】？"
                        Else
                            s = "是否保存【" & ZPX(Pkpmzpx1.m_ZPXID).Name & "】的修改？"
                        End If

                        If Pkpmzpx1.IsChange Then
                            If MessageBox.Show(s, "总配箱", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                                '保存总配箱数据
                                Pkpmzpx1.SaveZPX(False, True)
                            Else
                                ' Answering No discards the edit by clearing the flag, so the
                                ' prompt is not shown again.
                                Pkpmzpx1.IsChange = False
                            End If
                            blnSave = True

                        End If
                    Case 1
                        If Pkpmgx1.m_GXID = -1 Then
                            s = "是否保存新建【" & Pkpmgx1.txtName.Text & "】？"
                        Else
                            s = "是否保存【" & GX(Pkpmgx1.m_GXID).Name & "】的修改？"
                        End If

                        '保存干线数据
                        If Pkpmgx1.IsChange Then
                            If MessageBox.Show(s, "干线", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                                '保存干线数据
                                Pkpmgx1.SaveGX(False, True)
                            Else
                                Pkpmgx1.IsChange = False
                            End If
                            blnSave = True
                        End If

                    Case 2
                        If Pkpmfpx1.m_FPXID = -1 Then
                            s = "是否保存新建【" & Pkpmfpx1.txtName.Text & "】？"
                        Else
                            s = "是否保存【" & FPX(Pkpmfpx1.m_FPXID).Name & "】的修改？"
                        End If

                        '保存分配箱数据
                        If Pkpmfpx1.IsChange Then
                            If MessageBox.Show(s, "分配箱", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                                Pkpmfpx1.SaveFPX(False, True)
                            Else
                                Pkpmfpx1.IsChange = False
                            End If
                            blnSave = True
                        End If

                End Select

            End If

            ' The popup menu state is updated even when no node was hit, before the Nothing check.
            SetPopMenuState(hitNode)

            If IsNothing(hitNode) Then Exit Sub
            trnNode.SelectedNode = hitNode

            ' blnSave records that a prompt was shown; the synthetic left click then loads the hit
            ' node into its editor and resets IsChange.
            If blnSave Then
                Dim ev As TreeNodeMouseClickEventArgs
                ev = New System.Windows.Forms.TreeNodeMouseClickEventArgs(hitNode, MouseButtons.Left, 1, e.X, e.Y)
                trnNode_NodeMouseClick(sender, ev)

            End If
        End If

    End Sub


    ''' <summary>
    ''' Cancels collapsing during a double click; see MouseDown.
    ''' </summary>
    Private Sub trnNode_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles trnNode.BeforeCollapse
        e.Cancel = m_MouseClicks > 1
    End Sub


    Private Sub trnNode_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles trnNode.BeforeExpand
        e.Cancel = m_MouseClicks > 1
    End Sub


    ''' <summary>
    ''' Sets the tooltip from the first letter of the node key; nodes with other prefixes keep their
    ''' current tooltip.
    ''' </summary>
    Private Sub trnNode_NodeMouseHover(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseHoverEventArgs) Handles trnNode.NodeMouseHover
        Dim nodePrefix As String
        nodePrefix = e.Node.Name.Substring(0, 1)

        If nodePrefix = "Z" Then
            e.Node.ToolTipText = "点击鼠标显示总配箱属性,单击鼠标右键打开总配箱的快捷命令菜单"
        ElseIf nodePrefix = "G" Then
            e.Node.ToolTipText = "点击鼠标显示干线属性,单击鼠标右键打开干线的快捷命令菜单"
        ElseIf nodePrefix = "F" Then
            e.Node.ToolTipText = "点击鼠标显示分配箱属性,单击鼠标右键打开分配箱的快捷命令菜单"
        End If
    End Sub


    Private Sub trnNode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles trnNode.DoubleClick
        ContextProperty_Click(ContextProperty, New System.EventArgs)
    End Sub
    ''' <summary>
    ''' Loads the clicked node into its editor: the first letter of the key picks the kind and the
    ''' rest gives the index, stored in iCur_Ind_* with the other two set to -1.
    ''' </summary>
    Private Sub trnNode_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles trnNode.NodeMouseClick
        With trnNode
            Dim ptHit As System.Drawing.Point = New System.Drawing.Point(e.X, e.Y), hti As System.Windows.Forms.TreeViewHitTestInfo, hitNode As System.Windows.Forms.TreeNode
            hti = .HitTest(ptHit)
            If hti.Location = TreeViewHitTestLocations.Image Or hti.Location = TreeViewHitTestLocations.Label Then
                hitNode = e.Node
                sCurrentNodeText = hitNode.Text
                sCurrentNodeKey = hitNode.Name
                curNode = hitNode
                Select Case sCurrentNodeKey.Substring(0, 1).ToUpper
                    Case "B"
                        iCur_Ind_ZPX = -1
                        iCur_Ind_GX = -1
                        iCur_Ind_FPX = -1
                        XtraTabMain.Visible = False
                    Case "Z"
                        ' Z and F keys drop their first three characters and G keys their first
                        ' two, so a five-character Z key keeps its last two characters as the
                        ' index; the string is converted implicitly to an integer.
                        iCur_Ind_ZPX = Microsoft.VisualBasic.Right(sCurrentNodeKey, Len(sCurrentNodeKey) - 3)
                        iCur_Ind_GX = -1
                        iCur_Ind_FPX = -1
                        Pkpmzpx1.LoadZPX(iCur_Ind_ZPX)
                        ' Editors are loaded with IsChange False so that selecting a node alone
                        ' does not trigger the save prompt in MouseDown.
                        Pkpmzpx1.IsChange = False
                        XtraTabMain.SelectedTabPageIndex = 0
                        Pkpmzpx1.FitCols()
                        XtraTabMain.Visible = True
                    Case "G"
                        iCur_Ind_GX = Microsoft.VisualBasic.Right(sCurrentNodeKey, Len(sCurrentNodeKey) - 2)
                        iCur_Ind_FPX = -1
                        iCur_Ind_ZPX = -1
                        Pkpmgx1.LoadGX(iCur_Ind_GX)
                        Pkpmgx1.IsChange = False
                        XtraTabMain.SelectedTabPageIndex = 1
                        Pkpmgx1.FitCols()
                        XtraTabMain.Visible = True
                    Case "F"
                        iCur_Ind_GX = -1
                        iCur_Ind_FPX = Microsoft.VisualBasic.Right(sCurrentNodeKey, Len(sCurrentNodeKey) - 3)
                        iCur_Ind_ZPX = -1
                        Pkpmfpx1.LoadFPX(iCur_Ind_FPX)
                        Pkpmfpx1.IsChange = False
                        XtraTabMain.SelectedTabPageIndex = 2
                        Pkpmfpx1.FitCols()
                        XtraTabMain.Visible = True
                    ' E nodes only hide the editor and leave the iCur_Ind_* values unchanged.
                    Case "E"
                        XtraTabMain.Visible = False
                End Select

                If Not hitNode.Name.Substring(0, 1).Equals("B") Then
                    ' Only the B root lacks a parent, so every other node records its parent key
                    ' for later commands.
                    sCurrentParentNodeKey = hitNode.Parent.Name
                End If

                SetPopMenuState(hitNode)

            End If
        End With

    End Sub


    ''' <summary>
    ''' Opens an empty editor for a child of the selected node: a ZPX under the root, a GX under a
    ''' ZPX and an FPX under a GX; F nodes get no child.
    ''' </summary>
    Private Sub ContextAddNode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextAddNode.Click, mnuAddNode.ItemClick
        Dim nodePrefix As String

        nodePrefix = sCurrentNodeKey.ToUpper.Substring(0, 1)

        Select Case nodePrefix

            Case "B"
                SetPromptTxt("增加总配电箱", "在对应项中填合适的值")
                Pkpmzpx1.LoadZPX(-1)
                ' IsChange is set True at once, so leaving the new item triggers the save prompt
                ' even without edits.
                Pkpmzpx1.IsChange = True
                XtraTabMain.SelectedTabPageIndex = 0
                Pkpmzpx1.FitCols()
                XtraTabMain.Visible = True
            Case "Z"
                ' Refuses a new GX once iCur_Num_GX has reached 50, before the parent index is
                ' taken.
                If iCur_Num_GX >= 50 Then
                    MsgBox("最多只能设10条干线,已达到干线数目的最大值!", MsgBoxStyle.OkOnly, AppTitle)
                    Exit Sub
                End If
                iCur_Ind_ZPX = Microsoft.VisualBasic.Right(sCurrentNodeKey, Len(sCurrentNodeKey) - 3)
                SetPromptTxt("增加干线", "在对应项中填合适的值")
                Pkpmgx1.LoadGX(-1)
                Pkpmgx1.IsChange = True
                XtraTabMain.SelectedTabPageIndex = 1
                Pkpmgx1.FitCols()
                XtraTabMain.Visible = True

            Case "G"
                ' Refuses a new FPX once iCur_Num_FPX has reached 300.
                If iCur_Num_FPX >= 300 Then
                    MsgBox("最多只能设100个分配箱,已达到分配箱数目的最大值!", MsgBoxStyle.OkOnly, AppTitle)
                    Exit Sub
                End If
                iCur_Ind_GX = Microsoft.VisualBasic.Right(sCurrentNodeKey, Len(sCurrentNodeKey) - 2)
                SetPromptTxt("增加分配箱", "在对应项中填合适的值")
                Pkpmfpx1.LoadFPX(-1)
                Pkpmfpx1.IsChange = True
                XtraTabMain.SelectedTabPageIndex = 2
                Pkpmfpx1.FitCols()
                XtraTabMain.Visible = True

            Case "F"
                iCur_Ind_FPX = -1
        End Select


    End Sub

    Private Sub ContextCopyNode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextCopyNode.Click, mnuCopyNode.ItemClick
        ' Only the key of the selected node is remembered in sCopyKey; nothing is copied yet.
        sCopyKey = trnNode.SelectedNode.Name.ToString
    End Sub
End Class
