' Sets up and runs the main MDI window. The Load handler hides the form, builds the
' most-recently-used file list, forces the ribbon to initialize and runs InitForm before it closes
' the splash screen and maximizes. FormClosing asks whether to save. Every handler first shows a
' trace message box when blnMsgboxTest is set. Tree-list handlers for LstMenu, LstFangAn and
' lstPro switch node icons between image 0 (collapsed) and image 1 (expanded), and share
' mblnDoubleClick. Node tags are comma-separated: a type letter comes first and a key second, both
' read through GetSubStr, and GetNode, GetNodeA and SelTreeNode search the trees by these tags.
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraTabbedMdi
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes

Partial Public Class frmMainDevTest
    Inherits DevExpress.XtraEditors.XtraForm

    ''定义鼠标右键时的当前位置

    '工程节点双击 和 鼠标弹起 冲突，用标签区分

    Public Sub TestShowme()
        ' Runs the same initialization as the Load handler's last step, with a trace message
        ' before and after it.
        If blnMsgboxTest Then MsgBox("TestShowme1")
        InitForm()
        If blnMsgboxTest Then MsgBox("TestShowme2")
    End Sub

    Private Sub InitSchemeCombo()
        If blnMsgboxTest Then MsgBox("InitSchemeCombo")
    End Sub

    Private Sub InitEditors()
        If blnMsgboxTest Then MsgBox("InitEditors")
    End Sub

    ''' <summary>
    ''' Runs from both MDIMain_Load and TestShowme. Its steps go in a fixed order: color popup, font
    ''' gallery, color gallery, editors and scheme combo, and only then the default value of
    ''' iTextStyle.
    ''' </summary>
    Private Sub InitForm()

        If blnMsgboxTest Then MsgBox("001")
        ' initialize all editors
        CreateColorPopup(popupControlContainer1)
        If blnMsgboxTest Then MsgBox("002")
        InitFontGallery()
        If blnMsgboxTest Then MsgBox("003")
        InitColorGallery()
        If blnMsgboxTest Then MsgBox("004")
        InitEditors()
        If blnMsgboxTest Then MsgBox("005")
        InitSchemeCombo()
        If blnMsgboxTest Then MsgBox("006")
        ' Sets the style item's default value after all galleries and editors above are set up.
        iTextStyle.EditValue = "标题1"

    End Sub

    Private Sub beScheme_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnMsgboxTest Then MsgBox("beScheme_EditValueChanged")
    End Sub

    Private Sub biStyle_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnMsgboxTest Then MsgBox("biStyle_EditValueChanged")
    End Sub

    Private Sub UpdateSchemeCombo()
        If blnMsgboxTest Then MsgBox("UpdateSchemeCombo")
    End Sub

    Private Sub frmMainDev_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' SGJS.net 主窗口加载事件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MDIMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If blnMsgboxTest Then MsgBox("5")


        If Not blnMsgboxTest Then
            ' The splash status text is only set outside trace mode, so a trace message box never
            ' shares the screen with a splash update.
            Splasher.Status = "请稍候，正在初始化窗体..."
        End If
        ' Only when cfgDestInterrupt is exactly 100 does Timer1 get 10 * 60 * 1000 = 600000 ms,
        ' which is ten minutes. Any other value keeps the interval already set on the timer.
        If cfgDestInterrupt = 100 Then
            Me.Timer1.Interval = 10 * 60 * 1000
        End If
        ' This code is used to display a window before the components and window
        ' controls of the application are drawn:
        Me.Opacity = 0
        ' The window stays invisible and out of the taskbar while the rest of loading runs.
        Me.ShowInTaskbar = False

        ' Leaves only slot 0, which the loops over this array skip because they start at 1. UBound
        ' = 0 therefore means no items, and a loop like For ii = 1 To 0 runs zero times.
        ReDim mProItemData(0)


        If blnMsgboxTest Then MsgBox("6")

        'MRU开始
        arMRUList = New MRUArrayList(pcAppMenuFileLabels, imageCollection3.Images(0), imageCollection3.Images(1))
        ' The click handler is attached before InitMostRecentFiles fills the list.
        AddHandler arMRUList.LabelClicked, AddressOf OnLabelClicked
        If blnMsgboxTest Then MsgBox("7")

        InitMostRecentFiles(arMRUList)
        If blnMsgboxTest Then MsgBox("8")

        'it is necessary to force RibbonControl initialization manually,
        'because the splash form constantly obtains the main thread for a long
        'time, causing the incorrect rendering of the Ribbon.
        RibbonControl1.ForceInitialize()

        If blnMsgboxTest Then MsgBox("9")

        InitForm()

        ' The splash screen is closed only after InitForm has finished, and the window is
        ' maximized after that.
        Splasher.Close()
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub frmMainDev_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If blnMsgboxTest Then MsgBox("frmMainDev_Shown")

    End Sub

    Private Sub frmMainDev_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If blnMsgboxTest Then MsgBox("frmMainDev_FormClosing")

        ' With the "/PKPM_WEBCMIS" switch and a non-empty second argument, the form closes with no
        ' prompt. VB's And evaluates both sides, so CmdArr needs at least two elements and a
        ' non-Nothing CmdArr(1) here, or an exception is raised.
        If CmdArr(1).Length > 0 And CmdArr(0) = "/PKPM_WEBCMIS" Then
            Exit Sub
        End If

        Select Case MsgBox("是否保存对当前工程的更改并退出?" & vbCrLf & vbCrLf & "【是】保存退出,【否】不保存退出,【取消】不退出", MsgBoxStyle.YesNoCancel, AppTitle)
            Case MsgBoxResult.Yes
                ' If CmdArr is {"/PKPM_WEBCMIS", ""}, the check above fails and the prompt
                ' appears. Answering Yes then skips saving, and the form closes.
                If CmdArr(0) <> "/PKPM_WEBCMIS" Then
                    ' If SaveFile returns False, closing is cancelled. The title is
                    ' updated only after a successful save.
                    If SaveFile(False) = True Then
                        Me.Text = AppTitle & "(" & mstrFileName & ")"
                    Else
                        e.Cancel = True
                    End If
                End If
            Case MsgBoxResult.No
            Case MsgBoxResult.Cancel
                ' Cancel keeps the form open. No closes without saving.
                e.Cancel = True
        End Select

    End Sub

    ''' <summary>
    ''' 设置和初始化控件
    ''' </summary>
    ''' <remarks>SetControl</remarks>
    Private Sub SetControl()

        If blnMsgboxTest Then MsgBox("SetControl")

    End Sub
    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        If blnMsgboxTest Then MsgBox("RepositoryItemButtonEdit1_ButtonClick")

    End Sub

    Private Sub InitProWindow()
        If blnMsgboxTest Then MsgBox("InitProWindow")

        ' Any runtime error in this method moves on to the next statement instead of being raised.
        On Error Resume Next
        ' If mProData holds only slot 0, it grows to one real entry at index 1, so LoadPro gets at
        ' least one project entry.
        If UBound(mProData) = 0 Then
            ReDim mProData(1)
            mProData(1).strName = "〗临时工程"
            mProData(1).strValue = "@@@,"
        End If
        LoadPro()
    End Sub
    Private Function AddProItemFromTool(ByVal strParm As String, Optional ByVal blnT As Boolean = False, Optional ByVal blnFangAn As Boolean = False) As TreeListNode
        If blnMsgboxTest Then MsgBox("AddProItemFromTool")

        Return Nothing

    End Function

    Private Sub LoadPro()
        If blnMsgboxTest Then MsgBox("LoadPro")

    End Sub

    Private Sub LoadSubProData(ByVal pKey As String)

        If blnMsgboxTest Then MsgBox("LoadSubProData")

        Dim ii As Integer
        Dim strTmpKey As String
        ' Checks entries 1 to UBound in order. Every entry whose strName equals pKey is loaded, so
        ' duplicate names load more than once. Each one passes the field GetSubStr returns at
        ' index 1 of strValue, split on "〗", to LoadProItem.
        For ii = 1 To UBound(mProItemData)
            If mProItemData(ii).strName = pKey Then
                strTmpKey = GetSubStr(mProItemData(ii).strValue, 1, "〗")
                LoadProItem(strTmpKey, pKey)
            End If
        Next
    End Sub

    Private Sub LoadProItem(ByVal strParm As String, ByVal pKey As String)
        If blnMsgboxTest Then MsgBox("LoadProItem")

    End Sub

    Private Function GetPerentNode(ByVal Key As String) As TreeListNode

        If blnMsgboxTest Then MsgBox("GetPerentNode")

        Return Nothing
    End Function

    Private Function GetNodeA(ByVal Key As String, ByVal TNode As TreeListNode) As TreeListNode
        If blnMsgboxTest Then MsgBox("GetNodeA")

        Dim nodA As TreeListNode, nodI As Integer
        GetNodeA = Nothing : nodA = Nothing
        ' Direct children are checked first, and a match there is returned at once.
        nodA = GetNode(Key, TNode.Nodes)
        If Not nodA Is Nothing Then Return nodA
        ' By this point GetNode on TNode.Nodes has already returned Nothing, so each pass goes
        ' straight to the recursion. The search goes depth-first into the children that have
        ' children of their own, returns the first match in child order, and returns Nothing if
        ' none matches.
        For nodI = 0 To TNode.Nodes.Count - 1
            nodA = GetNode(Key, TNode.Nodes)
            If nodA Is Nothing Then
                If TNode.Nodes(nodI).HasChildren = True Then
                    nodA = GetNodeA(Key, TNode.Nodes(nodI))
                    If Not nodA Is Nothing Then
                        Return nodA
                    End If
                Else
                    Continue For
                End If
            End If
        Next
    End Function

    Private Function GetNode(ByVal Key As String, ByVal TNodes As TreeListNodes) As TreeListNode
        If blnMsgboxTest Then MsgBox("GetNode")

        Dim nodI As Integer
        GetNode = Nothing
        For nodI = 0 To TNodes.Count - 1
            ' Compares the second comma field of each node's Tag with Key. Only the direct members
            ' of TNodes are checked, with no recursion. The first match wins, and an empty
            ' collection gives Nothing.
            If GetSubStr(TNodes(nodI).Tag, 2, ",") = Key Then
                Return TNodes(nodI)
            End If
        Next
    End Function

    Private Function GetItemKey(ByVal ItemKey As String, ByVal strPKey As String) As String

        If blnMsgboxTest Then MsgBox("GetItemKey")

        Dim TmpStr As Integer
        Return TmpStr
    End Function

    ''' <summary>
    ''' 加载树
    ''' </summary>
    ''' <remarks>Test</remarks>
    Private Sub loadTreeNod()
        If blnMsgboxTest Then MsgBox("loadTreeNod")

    End Sub

    Private Sub LstMenu_AfterCollapse(ByVal sender As Object, ByVal e As NodeEventArgs)
        If blnMsgboxTest Then MsgBox("LstMenu_AfterCollapse")
        ' Image 0 marks a collapsed node. The selected image changes only when the node is
        ' selected, so the highlighted node shows the same icon.
        e.Node.ImageIndex = 0
        If e.Node.Selected Then
            e.Node.SelectImageIndex = 0
        End If
    End Sub

    Private Sub LstMenu_AfterExpand(ByVal sender As Object, ByVal e As NodeEventArgs)
        If blnMsgboxTest Then MsgBox("LstMenu_AfterExpand")
        e.Node.ImageIndex = 1
        If e.Node.Selected Then
            e.Node.SelectImageIndex = 1
        End If
    End Sub

    Private Sub LstMenu_AfterFocusNode(ByVal sender As Object, ByVal e As NodeEventArgs)
        If blnMsgboxTest Then MsgBox("LstMenu_AfterFocusNode")

        ' Only root nodes get a selected image set from their expanded state; child nodes keep the
        ' images they had.
        If e.Node.ParentNode Is Nothing Then
            If e.Node.Expanded Then
                e.Node.SelectImageIndex = 1
            Else
                e.Node.SelectImageIndex = 0
            End If
        End If

    End Sub

    Private Sub LstMenu_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If blnMsgboxTest Then MsgBox("LstMenu_DoubleClick")

        ' DoubleClick sets the flag to True and MouseDoubleClick sets it to False, so the value
        ' later handlers see is set by whichever of the two runs last.
        mblnDoubleClick = True
    End Sub
    Private Sub LstMenu_MouseDoubleClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        If blnMsgboxTest Then MsgBox("LstMenu_MouseDoubleClick")

        mblnDoubleClick = False
    End Sub

    Private Sub LstFangAn_AfterCollapse(ByVal sender As Object, ByVal e As NodeEventArgs)
        If blnMsgboxTest Then MsgBox("LstFangAn_AfterCollapse")

        ' Uses the same icon rule as LstMenu: image 0 when collapsed and image 1 when expanded.
        e.Node.ImageIndex = 0
        If e.Node.Selected Then
            e.Node.SelectImageIndex = 0
        End If
    End Sub

    Private Sub LstFangAn_AfterExpand(ByVal sender As Object, ByVal e As NodeEventArgs)
        If blnMsgboxTest Then MsgBox("LstFangAn_AfterExpand")

        e.Node.ImageIndex = 1
        If e.Node.Selected Then
            e.Node.SelectImageIndex = 1
        End If
    End Sub

    Private Sub LstFangAn_AfterFocusNode(ByVal sender As Object, ByVal e As NodeEventArgs)
        If blnMsgboxTest Then MsgBox("LstFangAn_AfterFocusNode")

        ' Like LstMenu, only root nodes have their selected image matched to their expanded state.
        If e.Node.ParentNode Is Nothing Then
            If e.Node.Expanded Then
                e.Node.SelectImageIndex = 1
            Else
                e.Node.SelectImageIndex = 0
            End If
        End If
    End Sub
    Private Sub LstFangAn_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If blnMsgboxTest Then MsgBox("LstFangAn_DoubleClick")

        ' Shares mblnDoubleClick with the LstMenu handlers, so a double-click on either tree sets
        ' the same flag.
        mblnDoubleClick = True
    End Sub

    Private Sub LstFangAn_MouseDoubleClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
        If blnMsgboxTest Then MsgBox("LstFangAn_MouseDoubleClick")

        mblnDoubleClick = False
    End Sub

    Private Function SelTreeNode(ByVal tv As TreeList, ByVal pNode As TreeListNode, ByVal SelTag As String) As Boolean
        If blnMsgboxTest Then MsgBox("SelTreeNode")

        ' Searches depth-first, starting from the tree's roots when pNode is Nothing and from
        ' pNode's children otherwise. Returns True up through every level of the recursion once a
        ' match is found.
        SelTreeNode = False
        Dim tmpNode As TreeListNode
        ' declare a variable is the same type as your TreeNodes.
        Dim tmpNodes As TreeListNodes
        ' Declare "tmpNodes" variable to TreeNodes.

        If pNode Is Nothing Then
            tmpNodes = tv.Nodes
        Else
            tmpNodes = pNode.Nodes
        End If

        For Each tmpNode In tmpNodes
            ' Search in all nodes.
            If Object.Equals(tmpNode.Tag, SelTag) Then
                tv.SetFocusedNode(tmpNode)
                tmpNode.Visible = True
                SelTreeNode = True
                Exit Function
            End If

            If tmpNode.HasChildren = True Then
                If SelTreeNode(tv, tmpNode, SelTag) = True Then
                    SelTreeNode = True
                    Exit Function
                End If
            End If
        Next
    End Function

    Public Function MenuExpCol(ByVal MenuId As String) As Boolean
        If blnMsgboxTest Then MsgBox("MenuExpCol")

        ' Gives True for any MenuId.
        Return True

    End Function
    Private Sub lstPro_AfterCollapse(ByVal sender As Object, ByVal e As NodeEventArgs)
        If blnMsgboxTest Then MsgBox("lstPro_AfterCollapse")
        ' Only nodes whose Tag text starts with "D" change icon; other types keep theirs. A node
        ' with a Nothing Tag raises an exception at ToString.
        If e.Node.Tag.ToString.StartsWith("D") Then
            e.Node.ImageIndex = 0
            If e.Node.Selected Then
                e.Node.SelectImageIndex = 0
            End If
        End If
    End Sub

    Private Sub lstPro_AfterExpand(ByVal sender As Object, ByVal e As NodeEventArgs)
        If blnMsgboxTest Then MsgBox("lstPro_AfterExpand")

        ' Uses the same "D" filter as the collapse handler, setting image 1 when a node expands.
        If e.Node.Tag.ToString.StartsWith("D") Then
            e.Node.ImageIndex = 1
            If e.Node.Selected Then
                e.Node.SelectImageIndex = 1
            End If
        End If
    End Sub

    Private Sub lstPro_AfterFocusNode(ByVal sender As Object, ByVal e As NodeEventArgs)
        If blnMsgboxTest Then MsgBox("lstPro_AfterFocusNode")


    End Sub

    Private Sub lstPro_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If blnMsgboxTest Then MsgBox("lstPro_DoubleClick")


    End Sub

    Private Sub lstPro_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If blnMsgboxTest Then MsgBox("lstPro_MouseUp")


    End Sub

    Private Sub iPopRenameProj_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iPopRenameProj.ItemClick
        If blnMsgboxTest Then MsgBox("iPopRenameProj_ItemClick")

        Dim strNewName As String
        Dim ii As Integer
        ' Stops after a prompt when ListHit has no node.
        If ListHit.Node Is Nothing Then
            MsgBox("请选择要重命名的项!")
            Exit Sub
        End If
        ' The old caption from column 0 is kept in moldLabelText so it can be found and replaced
        ' in the stored data below.
        moldLabelText = ListHit.Node(0).ToString
        strNewName = InputBox("请输入新的名称", "更改项目名称", moldLabelText)
        ' A blank or whitespace-only answer stops the rename. This includes cancelling the
        ' InputBox, which returns an empty string.
        If Trim$(strNewName) = "" Then
            Exit Sub
        End If
        ' The caption changes for every node type. Of the types "P", "D" and "I", only "I" also
        ' updates mProItemData.
        ListHit.Node(0) = strNewName
        Dim tmpPKey As String, tmpType As String
        tmpPKey = GetSubStr(ListHit.Node.Tag, 2, ",")
        tmpType = GetSubStr(ListHit.Node.Tag, 1, ",")
        If tmpType = "P" Then
        ElseIf tmpType = "D" Then
        ElseIf tmpType = "I" Then
            ' Finds the first entry whose second comma field of strValue, followed by "&" and its
            ' strName, equals the node's key. Replace changes every occurrence of the old text, so
            ' renaming "A1" to "B2" turns "A1〗A1x" into "B2〗B2x".
            For ii = 1 To UBound(mProItemData)
                Dim sPNode As String
                sPNode = GetSubStr(ListHit.Node.ParentNode.ParentNode.Tag, 2, ",")
                If GetSubStr(mProItemData(ii).strValue, 2, ",") + "&" + mProItemData(ii).strName = tmpPKey Then
                    mProItemData(ii).strValue = Replace(mProItemData(ii).strValue, moldLabelText, strNewName)
                    Exit For
                End If
            Next
        End If

    End Sub

    Private Sub iPopAddProj_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iPopAddProj.ItemClick
        Dim strParam As String = ""
        If blnMsgboxTest Then MsgBox("iPopAddProj_ItemClick")

        ' An empty result means no project was created, so the list is only reloaded after a
        ' project is added.
        strParam = frmNewPro.ShowMe(strParam, True, False)
        If strParam = "" Then Exit Sub

        LoadPro()

    End Sub

    Private Sub iPopEditProj_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iPopEditProj.ItemClick
        If blnMsgboxTest Then MsgBox("iPopEditProj_ItemClick")

        ProInfo()
    End Sub

    ' As on the main window frmMainDev: the electricity program, the scaffold program and the shop.
    Private Sub iElec_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iElec.ItemClick
        ' Dir returns an empty string when the file is absent. The program is looked for first in
        ' the startup folder and then in a subfolder of the same name. Both launches pass the same
        ' switch that FormClosing checks.
        If Dir(Application.StartupPath & "\OBTEREL.exe") <> "" Then
            Shell(System.IO.Path.Combine(Application.StartupPath, "OBTEREL.exe") & " /PKPM_WEBCMIS", AppWinStyle.MinimizedFocus)
        Else
            Shell(System.IO.Path.Combine(Application.StartupPath, "OBTEREL", "OBTEREL.exe") & " /PKPM_WEBCMIS", AppWinStyle.MinimizedFocus)
        End If
    End Sub

    Private Sub iJSJ_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iJSJ.ItemClick
        ' Shell raises an exception if the program is not at this path under the startup folder.
        Shell(Application.StartupPath & "\JSJ\SGJSJS.exe -MJ", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub iShop_ItemClick(sender As Object, e As ItemClickEventArgs) Handles iShop.ItemClick
        ' Hands the address to the system shell, which opens it in the default browser.
        System.Diagnostics.Process.Start("https://mall.example/index-shop.html")
    End Sub
End Class
