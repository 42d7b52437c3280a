' Drives the project tree on the main form: it keeps folder icons in step with expanding and
' collapsing, opens or activates a document window when an item node is double-clicked, and builds
' the right-click menu whose commands add, rename, edit and delete entries. Each node's Tag is a
' comma-separated string: the first field gives the node kind (P, D or I), and the second holds an
' "&"-joined key. The mouse-up handler saves its hit test in ListHit, and the menu commands later
' act on that node, so a click must come before them. Renames and deletions update the mProData,
' mProItemData and mstrdata arrays, and edits and additions then rebuild the tree with LoadPro.
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTabbedMdi
Imports DevExpress.XtraBars

Partial Public Class frmMainDev
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Takes a comma-separated list of "mid" values and returns False only for an empty string.
    ''' Otherwise it collapses both menu trees and then expands each matching node in either tree.
    ''' For example, "12,40" collapses LstMenu and LstFangAn and then expands the nodes whose mid is
    ''' 12 or 40 wherever they are found; ids that match nothing are skipped.
    ''' </summary>
    Public Function MenuExpCol(MenuId As String) As Boolean
        If Len(MenuId) = 0 Then
            Return False
        End If

        Dim aryNodeId() As String = Split(MenuId, ",")
        Dim i As Integer

        ' Split on a non-empty string always yields at least one element, so this branch is always
        ' taken once the empty case has returned.
        If UBound(aryNodeId) > -1 Then
            LstMenu.CollapseAll()
            LstFangAn.CollapseAll()
            For i = 0 To UBound(aryNodeId)
                Dim subNode As TreeListNode
                subNode = LstMenu.FindNodeByFieldValue("mid", aryNodeId(i))
                If subNode IsNot Nothing Then
                    subNode.Expanded = True
                End If
                subNode = LstFangAn.FindNodeByFieldValue("mid", aryNodeId(i))
                If subNode IsNot Nothing Then
                    subNode.Expanded = True
                End If
            Next i
        End If

        Return True

    End Function

    Private Sub lstPro_AfterCollapse(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.NodeEventArgs) Handles lstPro.AfterCollapse
        ' Only D nodes change icon. Tags starting "D,F" are folders and get the closed-folder
        ' image; other D nodes keep image 4 whether open or closed.
        If e.Node.Tag.ToString.StartsWith("D") Then
            If e.Node.Tag.ToString.StartsWith("D,F") Then
                e.Node.ImageIndex = 0 ' "业务图标(文件夹)-已关闭"
                ' The selected image is updated only for the selected node, so its highlight
                ' matches the new state right away.
                If e.Node.Selected Then
                    e.Node.SelectImageIndex = 0
                End If
            Else
                e.Node.ImageIndex = 4 '"业务图标(文件打开关闭)-已关闭"
                If e.Node.Selected Then
                    e.Node.SelectImageIndex = 4
                End If
            End If
        End If
    End Sub

    Private Sub lstPro_AfterExpand(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.NodeEventArgs) Handles lstPro.AfterExpand
        If e.Node.Tag.ToString.StartsWith("D") Then
            ' Expanding mirrors the collapse handler. Folders switch to the open image 1, and
            ' non-folder D nodes stay at 4.
            If e.Node.Tag.ToString.StartsWith("D,F") Then
                e.Node.ImageIndex = 1 '"业务图标(文件夹)-已打开"
                If e.Node.Selected Then
                    e.Node.SelectImageIndex = 1
                End If
            Else
                e.Node.ImageIndex = 4 '"业务图标(文件打开关闭)-已关闭"
                If e.Node.Selected Then
                    e.Node.SelectImageIndex = 4
                End If
            End If
        End If
    End Sub

    Private Sub lstPro_AfterFocusNode(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.NodeEventArgs) Handles lstPro.AfterFocusNode
        ' Focus can change while the tree is being cleared or refilled, so an empty tree is
        ' ignored.
        If lstPro.Nodes.Count = 0 Then
            Exit Sub
        End If
        ' The designer's blank node has no tag until LoadPro fills the tree.
        If e.Node Is Nothing OrElse e.Node.Tag Is Nothing Then Exit Sub
        If e.Node.Tag.ToString.StartsWith("D") Then
            If e.Node.Tag.ToString.StartsWith("D,F") Then
                ' Focus changes don't expand anything, so the folder icon is worked out again from
                ' the node's current expanded state.
                If e.Node.Expanded Then
                    e.Node.ImageIndex = 1
                    If e.Node.Selected Then
                        e.Node.SelectImageIndex = 1
                    End If
                Else
                    e.Node.ImageIndex = 0
                    If e.Node.Selected Then
                        e.Node.SelectImageIndex = 0
                    End If
                End If
            Else
                ' Only the selected image is set here. The normal image of non-folder D nodes is
                ' left to the expand and collapse handlers.
                e.Node.SelectImageIndex = 4
            End If
        End If
    End Sub

    Private Sub lstPro_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPro.DoubleClick
        If lstPro.FocusedNode Is Nothing Then
            Exit Sub
        End If
        ' The second comma field is the node's full key, and the first is its kind.
        Dim strProKey As String = GetSubStr(lstPro.FocusedNode.Tag, 2, ",")
        Dim strNodeName As String = GetSubStr(lstPro.FocusedNode.Tag, 1, ",")
        Dim i As Integer
        ' gstrCurPro always names the project. For a D node it comes from the parent, for an item
        ' from the tree root, and for a P node from the node itself.
        Select Case strNodeName
            Case "D"
                gstrCurPro = GetSubStr(lstPro.FocusedNode.ParentNode.Tag, 2, ",")
            Case "I"
                gstrCurPro = GetSubStr(lstPro.FocusedNode.RootNode.Tag, 2, ",")
            Case "P"
                gstrCurPro = GetSubStr(lstPro.FocusedNode.Tag, 2, ",")
        End Select

        If strNodeName = "I" Then
            ' The book window takes its title from the item opened, as when an item is added.
            gstrCaption = Me.lstPro.FocusedNode(0).ToString
            If Me.ActiveMdiChild IsNot Nothing Then
                ' If a window already shows this item, its tab is brought forward and nothing is
                ' reloaded. Pages(i) is taken to be in the same order as MdiChildren, and the
                ' default window is never matched.
                For i = 0 To Me.MdiChildren.Length - 1
                    If UCase(Me.MdiChildren(i).Name) <> "FRMDEFAULTNEW" Then
                        If Me.MdiChildren(i).Tag.ToString = strProKey Then
                            XtraTabbedMdiManager1.SelectedPage = XtraTabbedMdiManager1.Pages(i)
                            Exit Sub
                        End If
                    End If
                Next i
                If UCase(Me.ActiveMdiChild.Name) <> "FRMDEFAULTNEW" Then
                    ' Records which item the currently active window holds before it is replaced.
                    CurSubPro = Me.ActiveMdiChild.Tag
                End If
            End If
            ' UpdateData runs with True on the current window before OpenNode switches content,
            ' and with False on the newly active window after its Tag and CurSubPro are set. That
            ' order keeps each call tied to the right item.
            UpdateData(True, Me.ActiveMdiChild)
            ' Only the part of the key before the first "&" is passed to OpenNode.
            OpenNode(GetSubStr(GetSubStr(lstPro.FocusedNode.Tag, 2, ","), 1, "&"))

            If Me.ActiveMdiChild IsNot Nothing Then
                If UCase(Me.ActiveMdiChild.Name) <> "FRMDEFAULTNEW" Then
                    Me.ActiveMdiChild.Tag = GetSubStr(lstPro.FocusedNode.Tag, 2, ",")
                    CurSubPro = Me.ActiveMdiChild.Tag
                End If
            End If
            UpdateData(False, Me.ActiveMdiChild)
            RunActiveFormFunc(Me.ActiveMdiChild)
        ElseIf strNodeName = "P" Then
            ' Double-clicking a project opens its property editor. A D node only updates
            ' gstrCurPro.
            EditPro(strProKey)
        End If

    End Sub

    '编辑项目,包括修改项目名称、设置项目属性的显示形式
    Private Sub lstPro_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstPro.MouseUp
        Dim strNodeId As String, strNodeName As String, CurType As String
        ' Every command starts disabled and copy/paste start hidden, so each click rebuilds the
        ' menu state from scratch.
        iPopAddProj.Enabled = False
        iPopRenameProj.Enabled = False
        iPopDelProj.Enabled = False
        iPopEditProj.Enabled = False
        iPopFangAn.Enabled = False
        iPopUpload.Enabled = False
        iPopCopyProj.Visibility = BarItemVisibility.Never
        iPopPasteProj.Visibility = BarItemVisibility.Never

        ' ListHit is kept in a field because the rename, edit and delete commands act on this node
        ' rather than on the focused node.
        ListHit = Me.lstPro.CalcHitInfo(New System.Drawing.Point(e.X, e.Y))

        ' Clicking empty space allows only adding a project and pasting, and pasting is allowed
        ' only when something has been copied.
        If ListHit.Node Is Nothing Then
            iPopAddProj.Enabled = True
            iPopCopyProj.Visibility = BarItemVisibility.Always
            iPopCopyProj.Enabled = False
            iPopPasteProj.Visibility = BarItemVisibility.Always
            If m_CopyNode Is Nothing Then
                iPopPasteProj.Enabled = False
            Else
                iPopPasteProj.Enabled = True
            End If
        Else
            ' For a folder the handler returns with everything still disabled, so a right-click on
            ' a folder shows no menu.
            If ListHit.Node.Tag.ToString.StartsWith("D,F") Then
                '文件夹
                Exit Sub
            End If
            strNodeName = GetSubStr(ListHit.Node.Tag, 1, ",")
            strNodeId = GetSubStr(GetSubStr(ListHit.Node.Tag, 2, ","), 1, "&")
            ' The node's type code is derived from the first "&" part of its key. It decides below
            ' whether iPopFangAn applies.
            CurType = Change2Key(strNodeId, False)

            iPopAddProj.Enabled = True
            iPopRenameProj.Enabled = IIf(strNodeName = "I", True, False)
            iPopDelProj.Enabled = True
            iPopEditProj.Enabled = True

            If CurType = "20023" Or CurType = "20024" Or CurType = "20025" Or CurType = "20021" Or CurType = "10034" Or CurType = "10021" Or CurType = "10019" Or CurType = "30205" Or CurType = "10000" Or CurType = "30203" Or CurType = "10001" Or CurType = "30201" Or CurType = "30202" Or CurType = "10020" Or CurType = "202108004" Or CurType = "201706001" Or CurType = "202006004" Or CurType = "202108007" Or CurType = "202108008" Or CurType = "202108009" Then
                iPopFangAn.Enabled = True
            End If
            iPopUpload.Enabled = IIf(strNodeName = "I", True, False)

            '复制-粘贴
            iPopCopyProj.Visibility = BarItemVisibility.Always
            If strNodeName.Equals("I") Then
                iPopCopyProj.Enabled = True
            Else
                iPopCopyProj.Enabled = False
            End If
            iPopPasteProj.Visibility = BarItemVisibility.Always
            If m_CopyNode Is Nothing Then
                iPopPasteProj.Enabled = False
            Else
                Dim strCopyProjKey As String
                ' The third "&" part of a key is taken as its project key. Pasting is enabled only
                ' when the target belongs to the same project as the copied node.
                strCopyProjKey = GetSubStr(GetSubStr(m_CopyNode.Tag, 2, ","), 3, "&")
                Dim strPasteProjKey As String
                Select Case strNodeName
                    Case "P"
                        ' Over a P node the keys are made equal, so pasting onto a project node is
                        ' always enabled. A D node compares its first key part, and an item
                        ' compares its third.
                        strPasteProjKey = strCopyProjKey
                    Case "D"
                        strPasteProjKey = GetSubStr(GetSubStr(ListHit.Node.Tag, 2, ","), 1, "&")
                    Case Else
                        strPasteProjKey = GetSubStr(GetSubStr(ListHit.Node.Tag, 2, ","), 3, "&")
                End Select

                If strPasteProjKey.Equals(strCopyProjKey) Then
                    iPopPasteProj.Enabled = True
                Else
                    iPopPasteProj.Enabled = False
                End If
            End If
        End If

        ' The popup opens only for the right button, but a left click still updates ListHit and
        ' the command states.
        If Not (e.Button And System.Windows.Forms.MouseButtons.Right) = 0 Then
            ' Select the node under the mouse pointer.
            If ListHit.Node IsNot Nothing Then
                Me.lstPro.SetFocusedNode(ListHit.Node)
            End If
            PopupMenu1.ShowPopup(System.Windows.Forms.Control.MousePosition)
        End If

    End Sub

    Private Sub iPopRenameProj_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iPopRenameProj.ItemClick
        If ListHit.Node Is Nothing Then
            MsgBox("请选择要重命名的项!")
            Exit Sub
        End If
        ' The old text is kept in moldLabelText so it can be swapped out of the stored value
        ' below. A blank or cancelled InputBox returns an empty string and leaves everything
        ' unchanged.
        moldLabelText = ListHit.Node.Item(0).ToString
        Dim strNewName As String = InputBox("请输入新的名称", "更改项目名称", moldLabelText)
        If Trim(strNewName) = "" Then Exit Sub

        ListHit.Node.Item(0) = strNewName
        Dim strNodeId As String
        Dim strProjId As String
        strNodeId = GetSubStr(ListHit.Node.Tag, 2, ",")
        strProjId = GetSubStr(ListHit.Node.Tag, 1, ",")
        ' For P and D nodes only the tree text changes, and nothing is saved.
        Select Case strProjId
            Case "P"
            Case "D"
            Case "I"
                Dim i As Integer
                Dim pKey As String
                ' mProItemData is scanned from index 1. The entry matches when its value's second
                ' comma field, joined with "&" and its strName, equals the node's key, and only
                ' the first match is changed.
                For i = 1 To UBound(mProItemData)
                    pKey = GetSubStr(ListHit.Node.RootNode.Tag, 2, ",")
                    If GetSubStr(mProItemData(i).strValue, 2, ",") & "&" & mProItemData(i).strName = strNodeId Then
                        mProItemData(i).strValue = Replace(mProItemData(i).strValue, moldLabelText, strNewName)
                        Exit For
                    End If
                Next i

        End Select
    End Sub

    Private Sub iPopAddProj_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iPopAddProj.ItemClick
        Dim strKey As String = ""
        ' ShowMe returns an empty key when nothing was created. In that case the tree is not
        ' reloaded.
        strKey = frmNewPro.ShowMe(strKey, True, False)
        If strKey = "" Then
            Exit Sub
        End If
        LoadPro()
    End Sub


    Private Sub iPopEditProj_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iPopEditProj.ItemClick
        ProInfo()
    End Sub
    Private Sub ProInfo()
        Dim oldPro As String, newPro As String
        Dim strNodeName As String
        If ListHit.Node Is Nothing Then Exit Sub
        strNodeName = GetSubStr(ListHit.Node.Tag, 1, ",")
        Select Case strNodeName
            Case "D"
                ' The project is resolved from the node the menu was opened on, in the same way as
                ' on a double-click.
                gstrCurPro = GetSubStr(ListHit.Node.ParentNode.Tag, 2, ",")
            Case "I"
                gstrCurPro = GetSubStr(ListHit.Node.RootNode.Tag, 2, ",")
            Case "P"
                gstrCurPro = GetSubStr(ListHit.Node.Tag, 2, ",")
        End Select

        oldPro = gstrCurPro
        newPro = frmNewPro.ShowMe(oldPro, False, False)
        ' An unchanged name or an empty result means there is nothing to rename.
        If oldPro = newPro Then
            Exit Sub
        End If
        If newPro = "" Then
            Exit Sub
        End If

        If Me.ActiveMdiChild IsNot Nothing Then
            Dim i As Integer
            For i = 0 To Me.MdiChildren.Length - 1
                If UCase(Me.MdiChildren(i).Name) <> "FRMDEFAULTNEW" Then
                    ' Open windows whose tag ends, after "〗", with the old project's suffix are
                    ' retagged. They keep the prefix and take the new name, so later tag lookups
                    ' still find them.
                    If GetSubStr(Me.MdiChildren(i).Tag.ToString, 2, "〗") = GetSubStr(oldPro, 2, "〗") Then
                        Me.MdiChildren(i).Tag = GetSubStr(Me.MdiChildren(i).Tag.ToString, 1, "〗") & newPro
                    End If
                End If
            Next i
        End If

        ReProName(oldPro, newPro)
        ' The expansion state is captured before LoadPro rebuilds the tree.
        mProTreeExpaned = GetNodeExpand()
        Call LoadPro()

    End Sub
    '重新设置项目的名称,供下面函数调用
    Private Sub ReProName(ByVal OldName As String, ByVal NewName As String)
        Dim i As Integer
        ' Renames the project in three places: in item ownership, in stored item keys ending "&"
        ' plus the old name, and in the current item. For example, renaming Alpha to Beta turns
        ' "K&2&7&Alpha" into "K&2&7&Beta".
        For i = 1 To UBound(mProItemData)
            If mProItemData(i).strName = OldName Then
                mProItemData(i).strName = NewName
            End If
        Next i
        ' The items' stored values and the current item are keyed "funKey&num&id&project" too.
        For i = 1 To UBound(mstrdata)
            If mstrdata(i).strValue.EndsWith("&" & OldName) Then mstrdata(i).strValue = mstrdata(i).strValue.Substring(0, mstrdata(i).strValue.Length - OldName.Length) & NewName
        Next i
        If CurSubPro IsNot Nothing AndAlso CurSubPro.EndsWith("&" & OldName) Then CurSubPro = CurSubPro.Substring(0, CurSubPro.Length - OldName.Length) & NewName
    End Sub
    '编辑属性
    Private Sub EditPro(ByVal strOldName As String)
        Dim strNewName As String
        ' Works like ProInfo, but takes the project name directly and leaves open window tags
        ' alone.
        strNewName = frmNewPro.ShowMe(strOldName, False, False)
        If strOldName = strNewName Then
            Exit Sub
        End If
        If strNewName = "" Then
            Exit Sub
        End If

        ReProName(strOldName, strNewName)
        mProTreeExpaned = GetNodeExpand()
        Call LoadPro()

    End Sub

    Private Sub iPopDelProj_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iPopDelProj.ItemClick
        DelProItem()
    End Sub
    Private Sub DelProItem()
        If ListHit.Node Is Nothing Then Exit Sub
        ' Cancel aborts. Any other answer deletes.
        If MsgBox("你确定要删除【" + ListHit.Node.Item(0) + "】吗?", vbOKCancel + MsgBoxStyle.Question) = MsgBoxResult.Cancel Then Exit Sub

        Dim strStyle As String
        Dim strKey As String
        Dim strValue As String
        Dim pKey As String
        Dim i As Integer
        strStyle = GetSubStr(ListHit.Node.Tag, 1, ",")
        strKey = GetSubStr(ListHit.Node.Tag, 2, ",")

        If strStyle = "P" Then
            lstPro.Nodes.Remove(ListHit.Node)
            Call DelPro(strKey)
        ElseIf strStyle = "D" Then
            ' The parent's key is read before the node is removed from the tree.
            pKey = GetSubStr(ListHit.Node.ParentNode.Tag, 2, ",")
            lstPro.Nodes.Remove(ListHit.Node)
            Call DelParent(strKey, pKey)
        ElseIf strStyle = "I" Then
            Dim pNode As DevExpress.XtraTreeList.Nodes.TreeListNode
            ' The delete key is made from the GetFunNode ancestor's key and text plus the item's
            ' key and text, with every "&" plus project key part stripped out.
            pNode = GetFunNode(ListHit.Node)
            strValue = GetSubStr(pNode.Tag, 2, ",") + "," + strKey + "," + pNode(0) + "," + ListHit.Node(0)
            pKey = GetSubStr(ListHit.Node.RootNode.Tag, 2, ",")
            strValue = Replace(strValue, "&" & pKey, "")
            Dim aryParents() As c = Nothing
            Dim ii As Integer = 0
            pNode = ListHit.Node.ParentNode
            ' Ancestor tags are collected nearest-first before removal, because the detached node
            ' no longer leads back to them.
            Do While Not pNode Is Nothing
                ReDim Preserve aryParents(ii)
                aryParents(ii).strValue = pNode.Tag
                ii += 1
                pNode = pNode.ParentNode
            Loop

            lstPro.Nodes.Remove(ListHit.Node)
            '删除 数据 
            Call DelItem(strValue, pKey)

            '连同空父节点一起删除掉
            If Not aryParents Is Nothing Then
                ' Nearest-first order lets empty branches collapse upward. If a folder's only
                ' child was the deleted item, the folder is removed, and then its own parent is
                ' checked and removed in turn if it is now empty.
                For i = 0 To aryParents.Length - 1
                    pNode = lstPro.FindNodeByFieldValue("key", aryParents(i).strValue)
                    If Not pNode Is Nothing Then
                        If pNode.HasChildren = False Then
                            lstPro.Nodes.Remove(pNode)
                        End If
                    End If
                Next
            End If

        End If

    End Sub
    ''删除 父  先深度遍历 再广度遍历
    Private Sub DelParent(ByVal ParentKey As String, ByVal pKey As String)
        Dim i As Integer
        Dim uProKey As String, strKey As String
        ' A For loop reads UBound only once, so the check inside ends the loop if entries
        ' disappear while it runs.
        For i = 1 To UBound(mProItemData)
            If i > UBound(mProItemData) Then Exit Sub
            '若果删除的项  包含   子   则  删除父的同时  删除项
            uProKey = GetSubStr(mProItemData(i).strValue, 1, "〗")
            strKey = GetSubStr(mProItemData(i).strValue, 1, ",")

            ' An entry matches when its first comma field joined with "&" and pKey equals
            ' ParentKey and it belongs to project pKey. After each deletion the scan starts again
            ' from the beginning.
            If (ParentKey = strKey & "&" & pKey) And (mProItemData(i).strName = pKey) Then
                DelItem(uProKey, pKey)
                Call DelParent(ParentKey, pKey)
            End If

        Next
    End Sub
    Private Sub DelPro(ByVal pKey As String)
        Dim i As Integer
        Dim ii As Integer
        ' Only the first project named pKey is deleted. Its items go first, then the later entries
        ' shift down one place and the array shrinks by one. For example, deleting index 2 of 1..4
        ' moves 3 to 2 and 4 to 3 and leaves UBound at 3.
        For i = 1 To UBound(mProData)
            If mProData(i).strName = pKey Then
                DelAllItembyPro(pKey)
                For ii = i + 1 To UBound(mProData)
                    mProData(ii - 1).strName = mProData(ii).strName
                    mProData(ii - 1).strValue = mProData(ii).strValue
                Next
                ReDim Preserve mProData(UBound(mProData) - 1)
                Exit For
            End If
        Next
    End Sub

    Private Sub DelAllItembyPro(ByVal pKey As String)
        Dim i As Integer, strKey As String
        ' Deletes the first item owned by pKey and then rescans from the start by recursion. It
        ' stops when no item of that project remains.
        For i = 1 To UBound(mProItemData)
            If pKey = mProItemData(i).strName Then
                strKey = GetSubStr(mProItemData(i).strValue, 1, "〗")
                DelItem(strKey, pKey)
                DelAllItembyPro(pKey)
                Exit Sub
            End If
        Next
    End Sub
End Class
