' Fills and drives the two menu trees of the main form, LstMenu and LstFangAn. loadTreeNod builds
' nodes by hand from the comma-separated entries in gMenuItem, while loadTreeNodNew instead binds
' each tree to a DataTable read from MenuTable, with mid as key and pmenuid as parent. The bound
' mtype column steers the rest: the image handlers pick icons from it, and the mouse double-click
' handlers act only on mtype 2 items, either opening them through OpenNode or building an item
' with AddProItemFromTool and showing it with OpenDialog. mblnDoubleClick is set by the plain
' DoubleClick events and cleared at the end of the mouse handlers, and SelTreeNode finds and
' focuses a node by its Tag.
Imports DevExpress.XtraBars
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes
Imports System.Drawing

Partial Public Class frmMainDev
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each gMenuItem column holds a caption in row 0 and comma-separated attributes in row 1; up
    ''' to 2001 entries are read, stopping at the first whose field 1 is empty. Entries with field 1
    ''' "a" and field 2 "1" become top-level headers, and later qualifying entries hang under the
    ''' most recent header; entries met before any header are dropped because tNode is still
    ''' Nothing.
    ''' </summary>
    Private Sub loadTreeNod()
        Dim tNode As TreeListNode = Nothing
        Dim bNode As TreeListNode = Nothing
        Dim strCaption As String
        Dim strTarget() As String, strTemp() As String
        Dim intI As Integer

        With LstMenu
            .Nodes.Clear() '清除所有树中原有节点
            For intI = 0 To 2000
                If GetSubStr(gMenuItem(1, intI), 1, ",") = "" Then Exit For
                ' ReDim gives a fresh two-element array on each pass, so every node's Tag keeps
                ' its own array; reusing one array would make all Tags show the values written
                ' last.
                ReDim strTarget(1)
                If GetSubStr(gMenuItem(1, intI), 1, ",") <> "b" Then
                    If GetSubStr(gMenuItem(1, intI), 2, ",") = "1" Then
                        '假如菜单的属性为页面头, 则做tNode
                        If GetSubStr(gMenuItem(1, intI), 1, ",") = "a" Then
                            ' The caption loses its last four characters, so a 10-character
                            ' caption keeps 6; a caption shorter than four characters makes
                            ' Substring throw.
                            strCaption = gMenuItem(0, intI).Substring(0, Len(gMenuItem(0, intI)) - 4)
                            ' Every header except this one gets "工程" appended; the Substring is
                            ' recomputed here and gives the same text as strCaption.
                            If strCaption <> "钢筋支架计算" Then strCaption = gMenuItem(0, intI).Substring(0, Len(gMenuItem(0, intI)) - 4) + "工程"
                            tNode = .AppendNode(New Object() {strCaption}, -1)
                            tNode.ImageIndex = 0
                            ' Headers are tagged {"D", key of field 3}; items below are tagged
                            ' {"I", key of field 1}.
                            strTarget(0) = "D"
                            strTarget(1) = Change2Key(GetSubStr(gMenuItem(1, intI), 3, ","), True)
                            tNode.Tag = strTarget
                        ElseIf GetSubStr(gMenuItem(1, intI), 1, ",").Substring(0, 1) <> "A" Then
                            If Not tNode Is Nothing Then
                                ' Field 2 already equals "1" at this point, so this test holds for
                                ' every entry that reaches it.
                                If CDbl(GetSubStr(gMenuItem(1, intI), 2, ",")) = 1 Then
                                    bNode = .AppendNode(New Object() {gMenuItem(0, intI).Substring(0, Len(gMenuItem(0, intI)) - 4)}, tNode)
                                    bNode.ImageIndex = 2
                                    bNode.SelectImageIndex = 2
                                    strTarget(0) = "I"
                                    strTarget(1) = Change2Key(GetSubStr(gMenuItem(1, intI), 1, ","), True)
                                    bNode.Tag = strTarget
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        End With

        If gblnFangAnVisible = True Then
            ' Cleared so items of the second tree cannot attach to the last header of the first
            ' tree.
            tNode = Nothing

            With LstFangAn
                .Nodes.Clear() '清除所有树中原有节点
                For intI = 0 To 2000
                    If GetSubStr(gMenuItem(1, intI), 1, ",") = "" Then Exit For
                    ReDim strTemp(1)
                    If GetSubStr(gMenuItem(1, intI), 1, ",") <> "b" Then
                        If GetSubStr(gMenuItem(1, intI), 2, ",") = "1" Then
                            '假如菜单的属性为页面头, 则做tNode
                            If GetSubStr(gMenuItem(1, intI), 1, ",") = "a" Then
                                strCaption = gMenuItem(0, intI).Substring(0, Len(gMenuItem(0, intI)) - 4)
                                ' Unlike the first tree, only these five captions gain the "工程"
                                ' suffix.
                                If strCaption = "脚手架" Or strCaption = "模板" Or strCaption = "塔吊基础" Or strCaption = "结构吊装" Or strCaption = "降排水" Then strCaption = strCaption & "工程"
                                ' A header needs field 4 equal to 1. CDbl throws if that field is
                                ' not numeric. When a header is skipped, tNode is cleared so its
                                ' items are dropped.
                                If CDbl(GetSubStr(gMenuItem(1, intI), 4, ",")) = 1 Then
                                    tNode = .AppendNode(New Object() {strCaption}, -1)

                                    tNode.ImageIndex = 0
                                    strTemp(0) = "D"
                                    strTemp(1) = Change2Key(GetSubStr(gMenuItem(1, intI), 3, ","), True)
                                    tNode.Tag = strTemp
                                Else
                                    tNode = Nothing
                                End If
                            ElseIf GetSubStr(gMenuItem(1, intI), 1, ",").Substring(0, 1) = "A" Then
                                If Not tNode Is Nothing Then

                                    bNode = .AppendNode(New Object() {gMenuItem(0, intI).Substring(0, Len(gMenuItem(0, intI)) - 4)}, tNode)
                                    bNode.ImageIndex = 2
                                    bNode.SelectImageIndex = 2
                                    strTemp(0) = "I"
                                    strTemp(1) = Change2Key(GetSubStr(gMenuItem(1, intI), 1, ","), True)
                                    bNode.Tag = strTemp

                                End If
                            End If
                        End If
                    End If
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds dtJS and dtFA from MenuTable and binds them to the trees. The query depends on
    ''' gVersion: 0 excludes mVersion 3, 1 and 2 take every mVersion, 3 and any unlisted value take
    ''' mVersion 1, 2 or 51, 4 takes only mVersion 2 and 5 only mVersion 3. Ordering by pMenuid then
    ''' mOrder sets the order of siblings.
    ''' </summary>
    Private Sub loadTreeNodNew()
        Dim dt As DataTable
        Dim dr As DataRow
        Dim i As Integer
        Dim drFA As DataRow

        Try
            LstMenu.ClearNodes() '清除所有树中原有节点
            LstFangAn.ClearNodes()

            dt = Nothing

            ' mid and pmenuid are held as strings and mtype as Int32; the double-click handlers
            ' test mtype with Equals(2), which is true only for an Int32 value of 2.
            dtJS = New DataTable("JS")
            dtJS.Columns.Add("mid", Type.GetType("System.String"))
            dtJS.Columns.Add("mname", Type.GetType("System.String"))
            dtJS.Columns.Add("pmenuid", Type.GetType("System.String"))
            dtJS.Columns.Add("mtype", Type.GetType("System.Int32"))
            If gVersion = 0 Then
                dt = GetSQLiteData(sysConn, "Select * From MenuTable Where IsVisible=1 And IsJS=1 And Not(mVersion=3) Order By pMenuid,mOrder", "Table")
            ElseIf gVersion = 1 Then
                dt = GetSQLiteData(sysConn, "Select * From MenuTable Where IsVisible=1 And IsJS=1 Order By pMenuid,mOrder", "Table")
            ElseIf gVersion = 2 Then
                dt = GetSQLiteData(sysConn, "Select * From MenuTable Where IsVisible=1 And IsJS=1 Order By pMenuid,mOrder", "Table")
            ElseIf gVersion = 3 Then
                dt = GetSQLiteData(sysConn, "Select * From MenuTable Where IsVisible=1 And IsJS=1 And (mVersion=1 or mVersion=2 or mVersion=51) Order By pMenuid,mOrder", "Table")
            ElseIf gVersion = 4 Then
                dt = GetSQLiteData(sysConn, "Select * From MenuTable Where IsVisible=1 And IsJS=1 And mVersion=2 Order By pMenuid,mOrder", "Table")
            ElseIf gVersion = 5 Then
                dt = GetSQLiteData(sysConn, "Select * From MenuTable Where IsVisible=1 And IsJS=1 And mVersion=3 Order By pMenuid,mOrder", "Table")
            Else
                dt = GetSQLiteData(sysConn, "Select * From MenuTable Where IsVisible=1 And IsJS=1 And (mVersion=1 or mVersion=2 or mVersion=51) Order By pMenuid,mOrder", "Table")
            End If
            ' When the query returns Nothing the tree stays empty, since its nodes were cleared
            ' above.
            If Not dt Is Nothing Then
                For i = 0 To dt.Rows.Count - 1
                    dr = dtJS.NewRow()
                    dr("mid") = dt.Rows(i).Item("mid").ToString()
                    dr("pmenuid") = dt.Rows(i).Item("pmenuid").ToString()
                    ' A null display text becomes an empty caption rather than failing the row.
                    If IsDBNull(dt.Rows(i).Item("mshowtext")) Then
                        dr("mname") = ""
                    Else
                        dr("mname") = dt.Rows(i).Item("mshowtext").ToString()
                    End If
                    dr("mtype") = dt.Rows(i).Item("mtype")
                    dtJS.Rows.Add(dr)
                Next
                ' With KeyFieldName and ParentFieldName set, each row nests under the row whose
                ' mid equals its pmenuid, and column 1 shows mname.
                LstMenu.Columns(1).FieldName = "mname"
                LstMenu.KeyFieldName = "mid"
                LstMenu.ParentFieldName = "pmenuid"
                LstMenu.DataSource = dtJS
            End If

            ' Same build for the scheme tree, taking rows flagged IsAddFangan=1 or with IsJS=0,
            ' with the same gVersion filters as above.
            If gblnFangAnVisible = True Then
                dtFA = New DataTable("FA")
                dtFA.Columns.Add("mid", Type.GetType("System.String"))
                dtFA.Columns.Add("mname", Type.GetType("System.String"))
                dtFA.Columns.Add("pmenuid", Type.GetType("System.String"))
                dtFA.Columns.Add("mtype", Type.GetType("System.Int32"))
                If gVersion = 0 Then
                    dt = GetSQLiteData(sysConn, "Select * From MenuTable Where IsVisible=1 And (IsAddFangan=1 or IsJS=0) And Not(mVersion=3) Order By pMenuid,mOrder", "Table")
                ElseIf gVersion = 1 Then
                    dt = GetSQLiteData(sysConn, "Select * From MenuTable Where IsVisible=1 And (IsAddFangan=1 or IsJS=0) Order By pMenuid,mOrder", "Table")
                ElseIf gVersion = 2 Then
                    dt = GetSQLiteData(sysConn, "Select * From MenuTable Where IsVisible=1 And (IsAddFangan=1 or IsJS=0) Order By pMenuid,mOrder", "Table")
                ElseIf gVersion = 3 Then
                    dt = GetSQLiteData(sysConn, "Select * From MenuTable Where IsVisible=1 And (IsAddFangan=1 or IsJS=0) And (mVersion=1 or mVersion=2 or mVersion=51) Order By pMenuid,mOrder", "Table")
                ElseIf gVersion = 4 Then
                    dt = GetSQLiteData(sysConn, "Select * From MenuTable Where IsVisible=1 And (IsAddFangan=1 or IsJS=0) And mVersion=2 Order By pMenuid,mOrder", "Table")
                ElseIf gVersion = 5 Then
                    dt = GetSQLiteData(sysConn, "Select * From MenuTable Where IsVisible=1 And (IsAddFangan=1 or IsJS=0) And mVersion=3 Order By pMenuid,mOrder", "Table")
                Else
                    dt = GetSQLiteData(sysConn, "Select * From MenuTable Where IsVisible=1 And (IsAddFangan=1 or IsJS=0) And (mVersion=1 or mVersion=2 or mVersion=51) Order By pMenuid,mOrder", "Table")
                End If
                If Not dt Is Nothing Then
                    For i = 0 To dt.Rows.Count - 1
                        drFA = dtFA.NewRow()
                        drFA("mid") = dt.Rows(i).Item("mid").ToString()
                        drFA("pmenuid") = dt.Rows(i).Item("pmenuid").ToString()
                        If IsDBNull(dt.Rows(i).Item("mshowtext")) Then
                            drFA("mname") = ""
                        ElseIf dt.Rows(i).Item("mshowtext").ToString.StartsWith("垂直运输设施") Then
                            drFA("mname") = dt.Rows(i).Item("mshowtext").ToString.Replace("工程", "")
                        Else
                            drFA("mname") = dt.Rows(i).Item("mshowtext").ToString()
                        End If
                        drFA("mtype") = dt.Rows(i).Item("mtype")
                        dtFA.Rows.Add(drFA)
                    Next
                    LstFangAn.Columns(1).FieldName = "mname"
                    LstFangAn.KeyFieldName = "mid"
                    LstFangAn.ParentFieldName = "pmenuid"
                    LstFangAn.DataSource = dtFA
                End If
            End If

        Catch ex As Exception
            ' Any exception is reported to the user. The method then returns with whatever was
            ' bound before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the icon of mtype 1 nodes in step with expansion: image 0 when collapsed, 1 when
    ''' expanded; the selected image changes only while the node is selected.
    ''' </summary>
    Private Sub LstMenu_AfterCollapse(sender As Object, e As NodeEventArgs) Handles LstMenu.AfterCollapse

        '判断是否为1级目录
        If e.Node.GetValue("mtype") = 1 Then
            e.Node.ImageIndex = 0
            If e.Node.Selected = True Then e.Node.SelectImageIndex = 0
        End If

    End Sub

    Private Sub LstMenu_AfterExpand(sender As Object, e As NodeEventArgs) Handles LstMenu.AfterExpand
        '判断是否为1级目录
        If e.Node.GetValue("mtype") = 1 Then
            e.Node.ImageIndex = 1
            If e.Node.Selected = True Then e.Node.SelectImageIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Expands every node after a filter change so matches inside collapsed branches become
    ''' visible.
    ''' </summary>
    Private Sub LstMenu_ColumnFilterChanged(sender As Object, e As EventArgs) Handles LstMenu.ColumnFilterChanged
        LstMenu.ExpandAll()
    End Sub

    ''' <summary>
    ''' Sets images just before drawing, by mtype: 0 uses image 4, 1 uses 1 when expanded and 0 when
    ''' collapsed, 2 uses image 2; any other mtype keeps its current images.
    ''' </summary>
    Private Sub LstMenu_CustomDrawNodeImages(sender As Object, e As CustomDrawNodeImagesEventArgs) Handles LstMenu.CustomDrawNodeImages
        Select Case e.Node.GetValue("mtype")
            Case 0  '分1
                e.Node.ImageIndex = 4
                e.Node.SelectImageIndex = 4
            Case 1  '分2
                If e.Node.Expanded Then
                    e.Node.ImageIndex = 1
                    e.Node.SelectImageIndex = 1
                Else
                    e.Node.ImageIndex = 0
                    e.Node.SelectImageIndex = 0
                End If
            Case 2  '具体功能
                e.Node.ImageIndex = 2
                e.Node.SelectImageIndex = 2
        End Select
    End Sub

    ''' <summary>
    ''' Only sets the flag; it is cleared at the end of LstMenu_MouseDoubleClick after an mtype 2
    ''' item is handled, so a double-click on empty space or a non-item node leaves it set.
    ''' </summary>
    Private Sub LstMenu_DoubleClick(sender As Object, e As EventArgs) Handles LstMenu.DoubleClick
        mblnDoubleClick = True
    End Sub

    Private Sub LstMenu_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles LstMenu.MouseDoubleClick
        Dim hInfo As TreeListHitInfo
        Dim tarStr As String, fileName As String
        Dim pNode As TreeListNode

        With LstMenu
            hInfo = .CalcHitInfo(New Point(e.X, e.Y))
            If hInfo.Node Is Nothing Then Exit Sub
            ' Only mtype 2 items react; group nodes just expand or collapse.
            If Not hInfo.Node.GetValue("mtype").Equals(2) Then Exit Sub

            ' Builds four comma-separated fields: keys of the top-level ancestor and of the item,
            ' then their captions. RootNode is the top-level ancestor, which may lie several
            ' levels above the item.
            tarStr = Change2Key(hInfo.Node.RootNode.GetValue("mid").ToString(), True) & "," &
                      Change2Key(hInfo.Node.GetValue("mid").ToString(), True) & "," &
                      hInfo.Node.RootNode.GetValue("mname").ToString() & "," &
                      hInfo.Node.GetValue("mname").ToString()
            fileName = hInfo.Node.GetValue("mid").ToString()

            ' And binds tighter than Or, so this reads as (root mid "9" and not 10039, 10032 or
            ' 10031) or any of the listed ids. For example item 10040 under root "9" goes to
            ' OpenNode, while 10039 under the same root takes the Else branch.
            If hInfo.Node.RootNode.GetValue("mid") = "9" And Not (fileName = "10039" Or fileName = "10032" Or fileName = "10031") _
            Or (fileName = "20028" Or fileName = "20029") _
            Or fileName = "100043" _
            Or fileName = "SH10111" _
            Or fileName = "000000" Then
                OpenNode(fileName)
            Else
                ' The wait dialog covers both AddProItemFromTool and OpenDialog and is closed
                ' whether or not a node came back.
                Waitdlg = New DevExpress.Utils.WaitDialogForm("请稍候，正在组织数据...", AppTitle)

                ' A Nothing result means nothing is opened and gstrCaption is left unchanged.
                pNode = AddProItemFromTool(tarStr, True, False)

                If pNode Is Nothing = False Then
                    OpenDialog(pNode.Tag)
                    ' The caption is taken from the first column of the returned node, after
                    ' OpenDialog: each tab it closes chooses another, whose item sets the caption.
                    gstrCaption = pNode(0).ToString()
                End If
                Waitdlg.Close()
            End If

            ' The flag is cleared only on this path, after an mtype 2 item has been handled.
            mblnDoubleClick = False

        End With
    End Sub

    Private Sub LstFangAn_AfterCollapse(sender As Object, e As NodeEventArgs) Handles LstFangAn.AfterCollapse

        '判断是否为1级目录
        If e.Node.GetValue("mtype") = 1 Then
            e.Node.ImageIndex = 0
            If e.Node.Selected = True Then e.Node.SelectImageIndex = 0
        End If
    End Sub

    Private Sub LstFangAn_AfterExpand(sender As Object, e As NodeEventArgs) Handles LstFangAn.AfterExpand
        '判断是否为1级目录
        If e.Node.GetValue("mtype") = 1 Then
            e.Node.ImageIndex = 1
            If e.Node.Selected = True Then e.Node.SelectImageIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Same mtype-to-image mapping as LstMenu_CustomDrawNodeImages.
    ''' </summary>
    Private Sub LstFangAn_CustomDrawNodeImages(sender As Object, e As CustomDrawNodeImagesEventArgs) Handles LstFangAn.CustomDrawNodeImages
        Select Case e.Node.GetValue("mtype")
            Case 0  '分1
                e.Node.ImageIndex = 4
                e.Node.SelectImageIndex = 4
            Case 1  '分2
                If e.Node.Expanded Then
                    e.Node.ImageIndex = 1
                    e.Node.SelectImageIndex = 1
                Else
                    e.Node.ImageIndex = 0
                    e.Node.SelectImageIndex = 0
                End If
            Case 2  '具体功能
                e.Node.ImageIndex = 2
                e.Node.SelectImageIndex = 2
        End Select
    End Sub

    Private Sub LstFangAn_DoubleClick(sender As Object, e As EventArgs) Handles LstFangAn.DoubleClick
        mblnDoubleClick = True
    End Sub

    ''' <summary>
    ''' Works like LstMenu_MouseDoubleClick, with other ids opened directly and True as the third
    ''' argument to AddProItemFromTool.
    ''' </summary>
    Private Sub LstFangAn_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles LstFangAn.MouseDoubleClick
        Dim hInfo As TreeListHitInfo
        Dim pNode As TreeListNode
        Dim tarStr As String, fileName As String

        With LstFangAn
            hInfo = .CalcHitInfo(New Point(e.X, e.Y))
            If hInfo.Node Is Nothing Then Exit Sub
            If Not hInfo.Node.GetValue("mtype").Equals(2) Then Exit Sub

            ' Uses ParentNode, the direct parent, where LstMenu uses the top-level ancestor.
            tarStr = Change2Key(hInfo.Node.ParentNode.GetValue("mid").ToString(), True) & "," &
                    Change2Key(hInfo.Node.GetValue("mid").ToString(), True) & "," &
                    hInfo.Node.ParentNode.GetValue("mname").ToString() & "," &
                    hInfo.Node.GetValue("mname").ToString()
            fileName = hInfo.Node.GetValue("mid").ToString()

            ' Only these three ids are opened directly through OpenNode.
            If fileName = "A11701" Or fileName = "A11702" Or fileName = "A11703" Then
                OpenNode(fileName)
            Else
                Waitdlg = New DevExpress.Utils.WaitDialogForm("请稍候，正在组织数据...", AppTitle)

                pNode = AddProItemFromTool(tarStr, True, True)

                If pNode Is Nothing = False Then
                    OpenDialog(pNode.Tag)
                    gstrCaption = pNode(0).ToString()
                End If
                Waitdlg.Close()
            End If

            mblnDoubleClick = False

        End With
    End Sub

    ''' <summary>
    ''' Searches depth-first from the children of pNode, or from the top-level nodes when pNode is
    ''' Nothing, and focuses and shows the first node whose Tag equals SelTag. Returns True on a
    ''' match and False when none is found.
    ''' </summary>
    Private Function SelTreeNode(ByVal tv As TreeList, ByVal pNode As TreeListNode, ByVal SelTag As String) As Boolean
        SelTreeNode = False
        Dim Nodes As TreeListNodes
        If pNode Is Nothing Then
            Nodes = tv.Nodes
        Else
            Nodes = pNode.Nodes
        End If

        For Each aNode As TreeListNode In Nodes
            ' Object.Equals compares string values; a Nothing SelTag matches the first node whose
            ' Tag is also Nothing.
            If Object.Equals(aNode.Tag, SelTag) Then
                tv.SetFocusedNode(aNode)
                aNode.Visible = True
                SelTreeNode = True
                Exit For
            Else
                If aNode.HasChildren Then
                    ' Each node's subtree is searched before its next sibling, so the first match
                    ' in pre-order wins and ends the search at every level.
                    If SelTreeNode(tv, aNode, SelTag) = True Then
                        SelTreeNode = True
                        Exit Function
                    End If
                End If
            End If
        Next
    End Function
End Class
