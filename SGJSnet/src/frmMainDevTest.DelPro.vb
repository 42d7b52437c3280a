' Handles the main MDI window's project tree, its child-form tabs and docked panels, the
' recent-file list, and the save, open and upload commands. Project data lives in three arrays
' that are scanned from index 1: mProData, mProItemData and mstrdata. In mProItemData, strName is
' the owning project and strValue starts with the item tag. Deleting a project cascades through
' DelPro, DelAllItembyPro, DelItem and DelItemData, and closes any open child form whose Tag
' matches the deleted item. A rename rewrites mProItemData before LoadPro rebuilds the tree, and
' every routine first shows its own name in a message box when MdiMain.blnMsgboxTest is set.
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon

Partial Public Class frmMainDevTest
    Inherits DevExpress.XtraEditors.XtraForm

#Region "工程操作"

    ''' <summary>
    ''' 工程设置
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ProInfo()
        If MdiMain.blnMsgboxTest Then MsgBox("ProInfo")
        ' ListHit is the tree hit that was clicked; when it hit no node there is nothing to
        ' rename.
        If ListHit.Node Is Nothing Then Exit Sub

        Dim OldName As String, NewName As String, ItemType As String, ItemName As String
        Dim i As Integer
        ' The first comma field of the node tag gives the node kind. The project name is field 2
        ' of the project node's tag: the node itself for P, its parent for D and its grandparent
        ' for I. Any other kind leaves gstrCurPro unchanged, so the previous current project is
        ' offered for renaming.
        ItemType = GetSubStr(ListHit.Node.Tag, 1, ",")
        Select Case ItemType
            Case "D"
                gstrCurPro = GetSubStr(ListHit.Node.ParentNode.Tag, 2, ",")
            Case "I"
                gstrCurPro = GetSubStr(ListHit.Node.ParentNode.ParentNode.Tag, 2, ",")
            Case "P"
                gstrCurPro = GetSubStr(ListHit.Node.Tag, 2, ",")
        End Select
        OldName = gstrCurPro
        NewName = frmNewPro.ShowMe(OldName, False, False)
        ' An unchanged or empty result from the dialog ends the rename with nothing changed.
        If OldName = NewName Then Exit Sub
        If NewName = "" Then Exit Sub

        ' Each open child form except the start page FRMDEFAULT has its text after 〗 compared with
        ' the same part of the old name. Only the first form that matches gets its Tag rebuilt
        ' from the text before 〗 followed by the new name.
        If Not Me.ActiveMdiChild Is Nothing Then
            For i = 0 To Me.MdiChildren.Length - 1
                If UCase(Me.MdiChildren(i).Name) = "FRMDEFAULT" Then
                Else
                    If GetSubStr(Me.MdiChildren(i).Tag.ToString(), 2, "〗") = GetSubStr(OldName, 2, "〗") Then
                        Me.MdiChildren(i).Tag = GetSubStr(Me.MdiChildren(i).Tag.ToString(), 1, "〗") & NewName
                        Exit For
                    End If
                End If
            Next
        End If
        ' The data is renamed before LoadPro, so the rebuilt tree shows the new name.
        ReProName(OldName, NewName)
        LoadPro()
    End Sub

    ''' <summary>
    ''' 更新工程名数据
    ''' </summary>
    ''' <param name="OldName"></param>
    ''' <param name="NewName"></param>
    ''' <remarks></remarks>
    Private Sub ReProName(ByVal OldName As String, ByVal NewName As String)
        If MdiMain.blnMsgboxTest Then MsgBox("ReProName")
        Dim i As Integer
        ' Every item owned by OldName is renamed, not just the first one; entries in mProData are
        ' left as they are.
        For i = 1 To UBound(mProItemData)
            If mProItemData(i).strName = OldName Then
                mProItemData(i).strName = NewName
            End If
        Next
    End Sub

    ''' <summary>
    ''' 修改项目名
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EditPro(ByVal strOldName As String)
        If MdiMain.blnMsgboxTest Then MsgBox("EditPro")
        Dim strName As String
        ' This is the same rename as ProInfo, but the old name comes from the caller and the Tags
        ' of open child forms are not updated.
        strName = frmNewPro.ShowMe(strOldName, False, False)
        If strOldName = strName Then Exit Sub
        If strName = "" Then Exit Sub
        ReProName(strOldName, strName)
        LoadPro()
    End Sub

    ''' <summary>
    ''' 删除工程
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub iPopDelProj_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iPopDelProj.ItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("iPopDelProj_ItemClick")
        DelProItem()
    End Sub

    Private Sub DelProItem()
        If MdiMain.blnMsgboxTest Then MsgBox("DelProItem")
    End Sub

    Private Sub DelParent(ByVal ParentKey As String, ByVal pKey As String)
        If MdiMain.blnMsgboxTest Then MsgBox("DelParent")
        '删掉所有
        Dim i As Integer, ItemType As String
        Dim strValue As String
        '取key
        For i = 1 To UBound(mProItemData)
            ' The For bound is fixed when the loop starts, but each removal below shrinks
            ' mProItemData, so this check stops the scan before it reads past the new end.
            If i > UBound(mProItemData) Then Exit For
            ' strValue is the item tag (the text before 〗) that is passed to DelItem. ItemType is
            ' its first comma field, and together with pKey it must equal ParentKey: for example,
            ' type D and project A match ParentKey "D&A".
            strValue = GetSubStr(mProItemData(i).strValue, 1, "〗")
            ItemType = GetSubStr(mProItemData(i).strValue, 1, ",")
            If ParentKey = ItemType & "&" & pKey And mProItemData(i).strName = pKey Then
                '删除内容
                DelItem(strValue, pKey)
                ' A removal shifts the later entries down, so the recursive call rescans from
                ' index 1 to catch the next match. Each removed item adds one level of recursion.
                DelParent(ParentKey, pKey)
            End If
        Next
    End Sub

    Private Sub DelPro(ByVal pKey As String)
        If MdiMain.blnMsgboxTest Then MsgBox("DelPro")
        '删除指定键
        Dim i As Integer, j As Integer
        ' Only the first project named pKey is removed. Its items are deleted first, then the
        ' later entries slide down one slot and the array shrinks. For example, with UBound 3 and
        ' a match at 2, entry 3 moves to 2 and UBound becomes 2.
        For i = 1 To UBound(mProData)
            If mProData(i).strName = pKey Then
                '删除节点的子节点
                DelAllItembyPro(pKey)
                For j = i + 1 To UBound(mProData)
                    mProData(j - 1).strName = mProData(j).strName
                    mProData(j - 1).strValue = mProData(j).strValue
                Next
                ReDim Preserve mProData(UBound(mProData) - 1)
                ' The array bound has just changed, so the loop must stop here.
                Exit For
            End If
        Next
    End Sub

    Private Sub DelAllItembyPro(ByVal pKey As String)
        If MdiMain.blnMsgboxTest Then MsgBox("DelAllItembyPro")
        '1,删除某个工程下的所有基础数据，包括子节点
        Dim i As Integer, strTag As String
        ' Each pass deletes the first item owned by pKey and then starts a fresh pass, because
        ' DelItem shifts the array. The recursion ends when a pass finds no item of that project.
        For i = 1 To UBound(mProItemData)
            If pKey = mProItemData(i).strName Then
                strTag = GetSubStr(mProItemData(i).strValue, 1, "〗")
                DelItem(strTag, pKey)
                DelAllItembyPro(pKey)
                Exit Sub
            End If
        Next
    End Sub


    ''' <summary>
    ''' 删除子窗体
    ''' </summary>
    ''' <param name="strParam">type,pkey,子PID&子PID&...&子PID</param>
    ''' <param name="pKey"></param>
    ''' <remarks></remarks>
    Private Sub DelItem(ByVal strParam As String, ByVal pKey As String)
        If MdiMain.blnMsgboxTest Then MsgBox("DelItem")
        Dim i As Integer, j As Integer, strKey As String
        '子窗体
        If Not Me.ActiveMdiChild Is Nothing Then
            ' Only the first child form, other than the start page, whose Tag equals field 2 of
            ' strParam joined to pKey with & is closed. Exiting right after the Close also avoids
            ' walking MdiChildren once it has changed. The whole scan is skipped when no child is
            ' active.
            For i = 0 To Me.MdiChildren.Length - 1
                If UCase(Me.MdiChildren(i).Name) = "FRMDEFAULT" Then
                Else
                    If Me.MdiChildren(i).Tag.ToString() = GetSubStr(strParam, 2, ",") & "&" & pKey Then
                        Me.MdiChildren(i).Close()
                        Exit For
                    End If
                End If
            Next
        End If

        '1,删除项目数据
        For i = 1 To UBound(mProItemData)
            ' The entry must match both the full tag before 〗 and the owning project. Only the
            ' first such entry is removed, using the same shift-and-shrink as DelPro.
            If GetSubStr(mProItemData(i).strValue, 1, "〗") = strParam And pKey = mProItemData(i).strName Then
                For j = i + 1 To UBound(mProItemData)
                    mProItemData(j - 1).strName = mProItemData(j).strName
                    mProItemData(j - 1).strValue = mProItemData(j).strValue
                Next
                ReDim Preserve mProItemData(UBound(mProItemData) - 1)
                Exit For
            End If
        Next
        ' This is the same key that found the child form: strParam "I,K1,..." with pKey "A" gives
        ' "K1&A", and that key selects the item's rows in mstrdata.
        strKey = GetSubStr(strParam, 2, ",") & "&" & pKey
        '2,删除基础数据
        DelItemData(strKey)
    End Sub

    Private Sub DelItemData(ByVal DelKey As String)
        If MdiMain.blnMsgboxTest Then MsgBox("DelItemData")
        Dim i As Integer, j As Integer
        ' Rows match when their second ^-delimited field equals DelKey. After a row is removed
        ' (the rest shift down and the array shrinks), the recursive call rescans from the start.
        ' So every matching row is removed, with one recursion level per row.
        For i = 1 To UBound(mstrdata)
            If GetSubStr(mstrdata(i).strValue, 2, "^") = DelKey Then
                '删除
                For j = i To UBound(mstrdata) - 1
                    mstrdata(j).strName = mstrdata(j + 1).strName
                    mstrdata(j).strValue = mstrdata(j + 1).strValue
                Next
                ReDim Preserve mstrdata(UBound(mstrdata) - 1)
                '再次查找
                DelItemData(DelKey)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' 添加方案
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub iPopFangAn_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iPopFangAn.ItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("iPopFangAn_ItemClick")
    End Sub
    ''' <summary>
    ''' 上传方案
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub iPopUpload_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iPopUpload.ItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("iPopUpload_ItemClick")
    End Sub
#End Region

#Region "显示窗体"

    ''' <summary>
    ''' 创建或显示窗体
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OpenDialog(ByVal strTag As String)
        If MdiMain.blnMsgboxTest Then MsgBox("OpenDialog")
        Dim ItemType As String, strItemTag As String, strKey As String, CurObj As Object, strName As String
        'tag:D,Prokey,subProkey
        ItemType = GetSubStr(strTag, 1, ",")
        strItemTag = GetSubStr(strTag, 2, ",")
        If Not Me.ActiveMdiChild Is Nothing And ItemType <> "I" Then
            If UCase(Me.ActiveMdiChild.Name) <> "FRMDEFAULT" Then
                '非默认窗体，先关闭
                Me.ActiveMdiChild.Close()
            End If
        End If
        If ItemType = "I" Then
            '1,更新数据
            strName = CurSubPro
            ' The current child's data is saved with UpdateData(True) before the form is closed.
            ' When no child is open, CurSubPro is cleared instead.
            CurObj = Me.ActiveMdiChild
            If Not CurObj Is Nothing Then
                '保存原有子窗体的数据
                UpdateData(True, CurObj)
                If UCase(CurObj.Name) <> "FRMDEFAULT" Then CurObj.Close()
            Else
                CurSubPro = ""
            End If
            ' CurSubPro moves to the new item key before OpenNode runs, and it is set again once a
            ' form is active.
            CurSubPro = strItemTag
            '3,打开 
            strKey = GetSubStr(strItemTag, 1, "&")
            OpenNode(strKey)
            '4,写入数据
            CurObj = Me.ActiveMdiChild
            If Not CurObj Is Nothing Then
                CurObj.Tag = (strItemTag)
                CurSubPro = strItemTag
                UpdateData(False, CurObj)
                RunActiveFormFunc(CurObj)
            End If
            '刷新预算书
            BookFast.ClearText()
        End If
    End Sub

    Private Sub OpenNode(ByVal strKey As String)
        If MdiMain.blnMsgboxTest Then MsgBox("OpenNode")

    End Sub

#End Region

#Region "窗体事件函数"

    ''' <summary>
    ''' 首页Mouse Down
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub XtraTabbedMdiManager1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XtraTabbedMdiManager1.MouseDown
        If MdiMain.blnMsgboxTest Then MsgBox("XtraTabbedMdiManager1_MouseDown")
        ' With only the start page open there is no other tab to act on.
        If Me.MdiChildren.Length <= 1 Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Two left clicks less than 200 ms apart count as a double click. Once one is seen,
            ' m_LastClick is moved a minute back, so a third quick click starts a new pair instead
            ' of forming another double click.
            Dim dTimes As Date = Date.Now
            Dim spTimes As TimeSpan = dTimes.Subtract(m_LastClick)
            If spTimes.TotalMilliseconds < 200 Then
                If Me.MdiChildren.Length > 1 Then
                    If Me.ActiveMdiChild.Name <> frmDefault.Name Then
                        If Me.ActiveMdiChild.Tag = m_CurTab Then
                        End If
                    End If
                End If
                m_LastClick = dTimes.AddMinutes(-1)
            Else
                m_LastClick = dTimes
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            If Me.MdiChildren.Length > 1 Then
                If Me.ActiveMdiChild.Name <> frmDefault.Name Then
                End If
            End If
        End If
        ' The selected tab's child Tag is kept in m_CurTab for comparison on the next click.
        m_CurTab = XtraTabbedMdiManager1.SelectedPage.MdiChild.Tag
    End Sub

    Private Sub XtraTabbedMdiManager1_PageAdded(sender As Object, e As DevExpress.XtraTabbedMdi.MdiTabPageEventArgs) Handles XtraTabbedMdiManager1.PageAdded
        If MdiMain.blnMsgboxTest Then MsgBox("XtraTabbedMdiManager1_PageAdded")
        ' The start page tab gets no close button, so it cannot be closed from its tab. Every
        ' other tab gets image index 32.
        If UCase(e.Page.MdiChild.Name) = "FRMDEFAULT" Then
            e.Page.ShowCloseButton = DevExpress.Utils.DefaultBoolean.False
        Else
            e.Page.ImageIndex = 32
        End If
    End Sub

    Private Sub XtraTabbedMdiManager1_PageRemoved(sender As Object, e As DevExpress.XtraTabbedMdi.MdiTabPageEventArgs) Handles XtraTabbedMdiManager1.PageRemoved
        If MdiMain.blnMsgboxTest Then MsgBox("XtraTabbedMdiManager1_PageRemoved")
    End Sub

    ''' <summary>
    ''' 窗体变化刷新标题
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub XtraTabbedMdiManager1_SelectedPageChanged(sender As Object, e As EventArgs) Handles XtraTabbedMdiManager1.SelectedPageChanged
        If MdiMain.blnMsgboxTest Then MsgBox("XtraTabbedMdiManager1_SelectedPageChanged")
        ' The status bar captions come from the globals gFunName and gFunWinName. curForm follows
        ' the newly active child.
        siPosition.Caption = gFunName
        siDocName.Caption = gFunWinName

        curForm = ActiveMdiChild
        ribbonStatusBar1.Refresh()
    End Sub
#End Region
    
#Region "右边的选项"

    ''' <summary>
    ''' 关闭方案设置
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DockFangAn_ClosingPanel(sender As Object, e As DevExpress.XtraBars.Docking.DockPanelCancelEventArgs)
        If MdiMain.blnMsgboxTest Then MsgBox("DockFangAn_ClosingPanel")
        ' The matching window menu item is unchecked so that it reflects the closed panel.
        iWinFangan.Checked = False
    End Sub

    ''' <summary>
    ''' 关闭工具箱
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DockToolBox_ClosingPanel(sender As Object, e As DevExpress.XtraBars.Docking.DockPanelCancelEventArgs)
        If MdiMain.blnMsgboxTest Then MsgBox("DockToolBox_ClosingPanel")
        ' The toolbox item is unchecked on close, the same way as for the scheme panel.
        iWinTool.Checked = False
    End Sub

    ''' <summary>
    ''' 关闭快速计算
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DockFastCal_ClosingPanel(sender As Object, e As DevExpress.XtraBars.Docking.DockPanelCancelEventArgs) Handles DockFastCal.ClosingPanel
        If MdiMain.blnMsgboxTest Then MsgBox("DockFastCal_ClosingPanel")
        ' The quick-calculation item is unchecked on close, the same way as for the other panels.
        iWinFastcal.Checked = False
    End Sub

    ''' <summary>
    ''' 关闭工程列表
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DockProj_ClosingPanel(sender As Object, e As DevExpress.XtraBars.Docking.DockPanelCancelEventArgs)
        If MdiMain.blnMsgboxTest Then MsgBox("DockProj_ClosingPanel")
        ' The project-list item is unchecked on close, the same way as for the other panels.
        iWinProj.Checked = False
    End Sub

    ''' <summary>
    ''' 初始化最近的文件
    ''' </summary>
    ''' <param name="arList"></param>
    ''' <remarks></remarks>
    Private Sub InitMostRecentFiles(ByVal arList As MRUArrayList)
        If MdiMain.blnMsgboxTest Then MsgBox("InitMostRecentFiles")
        ' load up the file history from the registry

        Dim strFileHistory(,) As String
        Dim i As Integer

        ' get all of the recently used files
        strFileHistory = GetAllSettings(MdiMain.ThisApp, MdiMain.ThisKey)

        If strFileHistory Is Nothing Then
            Exit Sub
        Else
            ' Check to see if there are no elements in the array.
            If UBound(strFileHistory) = -1 Then
                Exit Sub
            Else
                ' initialize the file history stack
                For i = 0 To UBound(strFileHistory)
                    ' first check to see if the file still exists
                    If Not System.IO.File.Exists(strFileHistory(i, 1)) Then
                        ' Entries whose file no longer exists are deleted from the registry by
                        ' setting name, so the list prunes itself on each load. Existing paths are
                        ' inserted in their stored order.
                        Call DeleteSetting(MdiMain.ThisApp, MdiMain.ThisKey, strFileHistory(i, 0))
                    Else
                        ' the file exists, add it to the array
                        AddToMostRecentFiles(strFileHistory(i, 1), arList)
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' 添加最近的文件
    ''' </summary>
    ''' <param name="name"></param>
    ''' <param name="arList"></param>
    ''' <remarks></remarks>
    Private Sub AddToMostRecentFiles(ByVal name As String, ByVal arList As MRUArrayList)
        If MdiMain.blnMsgboxTest Then MsgBox("AddToMostRecentFiles")
        arList.InsertElement(name)
    End Sub

    ''' <summary>
    ''' 点击最近的文件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnLabelClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If MdiMain.blnMsgboxTest Then MsgBox("OnLabelClicked")
        ' The popup is hidden and the form is repainted before the file opens. The label's
        ' ToString text is used as the path.
        pmAppMain.HidePopup()
        Me.Refresh()
        ' Only a successful open goes on to call InitProWindow, SetControl and CloseWindow in that
        ' order, and then put the file name in the title.
        If OpenFile(False, sender.ToString) Then
            'set the title bar to file name is opened
            InitProWindow()
            SetControl()
            CloseWindow()

            Me.Text = MdiMain.AppTitle & "(" & MdiMain.mstrFileName & ")"
        End If
    End Sub

    ''' <summary>
    ''' 新建
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub idNew_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles idNew.ItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("idNew_ItemClick")
        NewPro()
    End Sub

    ''' <summary>
    ''' 打开
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub iOpen_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iOpen.ItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("iOpen_ItemClick")
        Open()
    End Sub

    ''' <summary>
    ''' 保存另存为，上传另存为
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub idSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles idSave.ItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("idSave_ItemClick")

        Dim strMsg As String
        ' The data is uploaded only when IsUpload() is true and gUpMode is 1; because And is not
        ' short-circuit, both sides are always evaluated. The data is serialised with
        ' SaveDataToXMLDoc and sent with CmdArr(1). Otherwise it is saved locally, and the title
        ' shows the file name only when SaveFile reports success.
        If IsUpload() And gUpMode = 1 Then
            strMsg = SaveDataToXMLDoc()
            '增加上传
            If FileUpDown.UploadAQJS(CmdArr(1), strMsg) Then
                MsgBox("上传成功！")
            Else
                MsgBox("上传不成功,请检查网络或服务器!")
            End If
        Else
            If SaveFile(False) Then
                'set the title bar to file name is opened
                Me.Text = MdiMain.AppTitle & "(" & MdiMain.mstrFileName & ")"
            End If
        End If
    End Sub

    ''' <summary>
    ''' 保存
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub iSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iSave.ItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("iSave_ItemClick")
        Dim strMsg As String
        ' This follows the same upload-or-save rule as idSave_ItemClick.
        If IsUpload() And gUpMode = 1 Then
            strMsg = SaveDataToXMLDoc()
            '增加上传
            If FileUpDown.UploadAQJS(CmdArr(1), strMsg) Then
                MsgBox("上传成功！")
            Else
                MsgBox("上传不成功,请检查网络或服务器!")
            End If
        Else
            If SaveFile(False) Then
                'set the title bar to file name is opened
                Me.Text = MdiMain.AppTitle & "(" & MdiMain.mstrFileName & ")"
            End If
        End If
    End Sub

    Private Sub iSaveAs_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iSaveAs.ItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("iSaveAs_ItemClick")
        ' Save As always writes locally with SaveFile(True) and never uploads.
        If SaveFile(True) Then
            'set the title bar to file name is opened
            Me.Text = MdiMain.AppTitle & "(" & MdiMain.mstrFileName & ")"
        End If
    End Sub

#End Region
    
#Region "工程菜单"
    ''' <summary>
    ''' 转换工程
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub iImport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iImport.ItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("iImport_ItemClick")
        frmProM.ShowMe()
        ' LoadPro follows the dialog so that the tree is rebuilt from the current data.
        LoadPro()
    End Sub

    ''' <summary>
    ''' 在线上传
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub iProjUpload_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iProjUpload.ItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("iProjUpload_ItemClick")
        Dim strMsg As String
        ' This uploads unconditionally, without the IsUpload and gUpMode check that the save
        ' commands use.
        strMsg = SaveDataToXMLDoc()
        '增加上传
        If FileUpDown.UploadAQJS(CmdArr(1), strMsg) Then
            MsgBox("上传成功！")
        Else
            MsgBox("上传不成功,请检查网络或服务器!")
        End If
    End Sub

    ''' <summary>
    ''' 工程信息
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub iInfo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iInfo.ItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("iInfo_ItemClick")
    End Sub

    ''' <summary>
    ''' 新建工程
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub iAdd_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iAdd.ItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("iAdd_ItemClick")
        ' This is the same dialog as rename, but with an empty name and the second flag set to
        ' True. The tree is reloaded whether or not a project was added.
        frmNewPro.ShowMe("", True, False)
        LoadPro()
    End Sub
    ''' <summary>
    ''' 更新数据
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub iDanger_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iDanger.ItemClick
        If MdiMain.blnMsgboxTest Then MsgBox("iDanger_ItemClick")
        frmRef.ShowMe("0002")

    End Sub
#End Region
    
End Class
