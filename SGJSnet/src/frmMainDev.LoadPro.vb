' Keeps the project tree lstPro in step with two module arrays: mProData, where each entry from
' index 1 becomes a root project node ("P"), and mProItemData, where each entry becomes an item
' node ("I") under the project named in its strName. LoadPro rebuilds the whole tree from these
' arrays through LoadSubProData and LoadProItem, while AddProItemFromTool appends one item to the
' live tree and can also record it in mProItemData. Both paths place items under directory nodes
' ("D") that copy the ancestry of the matching entry in LstMenu or LstFangAn. Every node's Tag is
' "flag,key", and all lookups compare the text after the first comma. Expansion state is saved to
' the string mProTreeExpaned before a rebuild and restored after it.
Partial Public Class frmMainDev
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' 工具栏添加 ['P',无父目录时'P,名称']['D',有父目录时'D,名称','工程内容']['I',有父目录时'I,子目录名称']
    ''' </summary>
    ''' <param name="strParm">“功能,功能名称,功能参数(父目录,名称,下标)”</param>
    Public Function AddProItemFromTool(ByVal strParm As String, Optional ByVal blnT As Boolean = False, Optional ByVal blnFangAn As Boolean = False) As DevExpress.XtraTreeList.Nodes.TreeListNode
        ' Returns the new item node; the result stays Nothing if nothing is appended. Errors are
        ' suppressed, so a failed step lets the following lines run with whatever values are
        ' already set.
        Dim oNode As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing
        On Error Resume Next
        With lstPro
            ' An empty tree must be built first so that a focused node exists to name the target
            ' project. With no project data at all, a single temporary project is created so there
            ' is something to load.
            If .Nodes.Count = 0 Then
                If UBound(mProData) = 0 Then
                    ReDim mProData(1)
                    mProData(1).strName = "〗临时工程"
                    mProData(1).strValue = "@@@,"
                    mProTreeExpaned = ""
                End If
                mProTreeExpaned = GetNodeExpand()
                Call LoadPro()
                .SetFocusedNode(.Nodes(0))
            Else
                mProTreeExpaned = GetNodeExpand()
            End If
            Dim oItemNode As DevExpress.XtraTreeList.Nodes.TreeListNode
            Dim oPNode As DevExpress.XtraTreeList.Nodes.TreeListNode
            Dim strPNodeName, strJoin, strPKey, strIKey, strName, strKey, strItemKey As String
            Dim intC As Integer
            Dim [oN] As DevExpress.XtraTreeList.Nodes.TreeListNode, strValueArray() As TypeValue

            ' The target project is the focused root node itself, or the root of whatever node is
            ' focused.
            If GetSubStr(.FocusedNode.Tag, 1, ",") = "P" Then
                strPNodeName = GetSubStr(.FocusedNode.Tag, 2, ",")
            Else
                strPNodeName = GetSubStr(.FocusedNode.RootNode.Tag, 2, ",")
            End If
            ' strParm is split on commas: item kind, join key, display name and caption. The join
            ' key gets "&1" appended, giving it the "prefix&number" shape that GetItemKey expects.
            strIKey = GetSubStr(strParm, 1, ",")
            strJoin = GetSubStr(strParm, 2, ",") & "&1"
            strName = GetSubStr(strParm, 3, ",")
            strPKey = GetSubStr(strParm, 4, ",")
            ' The join key and the caption both take the first free sequence number for this kind
            ' and project. For example, if items numbered 1 and 2 already exist, both end with 3.
            strItemKey = GetItemKey(strJoin, strIKey & "&" & strPNodeName)
            strJoin = GetSubStr(strJoin, 1, "&") & "&" & strItemKey
            strPKey &= strItemKey
            ' This looks up the directory node for this item kind inside the current project. Its
            ' Tag key is "kind&project".
            oPNode = GetPerentNode(strIKey & "&" & strPNodeName)
            ' The menu entry is found by its "mid" field, in LstFangAn when blnFangAn is set and
            ' in LstMenu otherwise.
            If Not blnFangAn Then
                [oN] = LstMenu.FindNodeByFieldValue("mid", Change2Key(GetSubStr(strJoin, 1, "&"), False))
            Else
                [oN] = LstFangAn.FindNodeByFieldValue("mid", Change2Key(GetSubStr(strJoin, 1, "&"), False))
            End If
            ' With no matching menu entry, the item goes under a single "kind&project" directory,
            ' which is created directly under the project node only if it is missing.
            If [oN] Is Nothing Then
                If oPNode Is Nothing Then
                    '获取上级--无目录
                    oNode = GetPerentNode(strPNodeName)
                    strKey = "D" & "," & strIKey & "&" & strPNodeName
                    oPNode = .AppendNode(New Object() {strName, strKey}, oNode)
                    oPNode.Tag = "D" & "," & strIKey & "&" & strPNodeName
                    oPNode.ImageIndex = 4
                End If
            Else
                ' The parent chain of the menu entry is collected from the nearest parent up to
                ' the top.
                Erase strValueArray
                oNode = [oN].ParentNode
                intC = 0
                Do While Not oNode Is Nothing
                    ReDim Preserve strValueArray(intC)
                    strValueArray(intC).strValue = oNode.GetValue("mid")
                    strValueArray(intC).strName = oNode.GetValue("mname")
                    intC = intC + 1
                    oNode = oNode.ParentNode
                Loop
                '获取上级--无目录
                oNode = GetPerentNode(strPNodeName)
                '创建上级
                For intC = strValueArray.Length - 1 To 0 Step -1
                    ' The chain is walked from the top down, so each directory is created under
                    ' the one made or found just before it. Any existing "mid&project" directory
                    ' is reused, so adding a second item creates no duplicates.
                    oPNode = GetPerentNode(Change2Key(strValueArray(intC).strValue, True) & "&" & strPNodeName)
                    If oPNode Is Nothing Then
                        strKey = "D" & "," & Change2Key(strValueArray(intC).strValue, True) & "&" & strPNodeName
                        oPNode = .AppendNode(New Object() {strValueArray(intC).strName, strKey}, oNode)
                        oPNode.Tag = strKey
                        ' Directories whose mid starts with "F" get image 1, and all others get
                        ' image 4.
                        If strValueArray(intC).strValue.StartsWith("F") Then
                            oPNode.ImageIndex = 1
                        Else
                            oPNode.ImageIndex = 4
                        End If
                    End If
                    oNode = oPNode
                Next
            End If

            '创建子节点
            strKey = "I" & "," & strJoin & "&" & strIKey & "&" & strPNodeName
            If blnFangAn Then
                oItemNode = .AppendNode(New Object() {strPKey, strKey}, oPNode)
            Else
                oItemNode = .AppendNode(New Object() {strPKey, strKey}, oPNode)
            End If
            oItemNode.ImageIndex = 2
            oItemNode.SelectImageIndex = 2
            '子节点数据
            If blnT Then
                ' The record keeps the project name in strName. Its value reads
                ' "kind,prefix&n&kind,name,caption〗@@@@@", and LoadSubProData later passes only
                ' the part before "〗" to LoadProItem. Because of this, the Tag rebuilt at load
                ' time matches the one set below.
                ReDim Preserve mProItemData(UBound(mProItemData) + 1)
                mProItemData(UBound(mProItemData)).strName = strPNodeName
                strParm = strIKey & "," & strJoin & "&" & strIKey & "," & strName & "," & strPKey
                mProItemData(UBound(mProItemData)).strValue = strParm & "〗@@@@@"
            End If

            ' The Tag key "prefix&n&kind&project" is what GetItemKey probes when it picks the next
            ' free number.
            oItemNode.Tag = "I" & "," & strJoin & "&" & strIKey & "&" & strPNodeName
            AddProItemFromTool = oItemNode
            .SetFocusedNode(oItemNode)
            .BestFitColumns()
            Call SetControl()
        End With
        Dim strFlag As String
        ' gstrCurPro is set to the project the focused node belongs to. For a "D" node, that is
        ' read from its parent's Tag.
        If Not lstPro.FocusedNode Is Nothing Then
            strFlag = GetSubStr(lstPro.FocusedNode.Tag, 1, ",")
            Select Case strFlag
                Case "D"
                    gstrCurPro = GetSubStr(lstPro.FocusedNode.ParentNode.Tag, 2, ",")
                Case "I"
                    gstrCurPro = GetSubStr(lstPro.FocusedNode.RootNode.Tag, 2, ",")
                Case "P"
                    gstrCurPro = GetSubStr(lstPro.FocusedNode.Tag, 2, ",")
            End Select
        End If
    End Function
    ''' <summary>
    ''' 工程
    ''' </summary>
    Private Sub LoadPro()
        ' Rebuilds the whole tree from mProData. Index 0 is skipped, so an upper bound of 0 yields
        ' an empty tree.
        Dim oRootNode As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing
        Dim oNode As DevExpress.XtraTreeList.Nodes.TreeListNode
        Dim oItemNode As DevExpress.XtraTreeList.Nodes.TreeListNode
        Dim strName, strValue, strPName As String
        Dim blnFind As Boolean
        Dim strFlag As String
        With lstPro
            .Nodes.Clear()
            For I As Integer = 1 To UBound(mProData)
                ' The text after "〗" is shown as the node caption, while the full stored name
                ' serves as the project key.
                strName = GetSubStr(mProData(I).strName, 2, "〗")
                strPName = mProData(I).strName
                '查找目录
                blnFind = False
                ' Only root nodes are checked, so two entries with the same full name produce a
                ' single project node.
                For Each oItemNode In .Nodes
                    If GetSubStr(oItemNode.Tag, 2, ",") = strPName Then
                        blnFind = True
                        Exit For
                    End If
                Next
                '创建目录
                If blnFind = False Then
                    strValue = "P" & "," & strPName
                    oNode = .AppendNode(New Object() {strName, strValue}, oRootNode)
                    oNode.ImageIndex = 3
                    oNode.SelectImageIndex = 3
                    oNode.Tag = "P" & "," & strPName
                    ' Each new project takes focus before its items load. After the loop, the last
                    ' project created is therefore the focused one, and gstrCurPro below follows
                    ' it.
                    lstPro.SetFocusedNode(oNode)
                    Call LoadSubProData(strPName)
                End If
            Next
        End With
        ' Every node is expanded first, and the saved mProTreeExpaned state is then reapplied to
        ' the nodes it lists.
        lstPro.ExpandAll()
        Call SetNodeExpand()
        If Not Me.lstPro.FocusedNode Is Nothing Then
            strFlag = GetSubStr(Me.lstPro.FocusedNode.Tag, 1, ",")
            Select Case strFlag
                Case "D"
                    gstrCurPro = GetSubStr(Me.lstPro.FocusedNode.ParentNode.Tag, 2, ",")
                Case "I"
                    gstrCurPro = GetSubStr(Me.lstPro.FocusedNode.RootNode.Tag, 2, ",")
                Case "P"
                    gstrCurPro = GetSubStr(Me.lstPro.FocusedNode.Tag, 2, ",")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Loads every stored item of the project pKey, in the order the items appear in mProItemData.
    ''' </summary>
    Private Sub LoadSubProData(ByVal pKey As String)
        Dim strItemProKey As String
        For I As Integer = 1 To UBound(mProItemData)
            If mProItemData(I).strName = pKey Then
                strItemProKey = GetSubStr(mProItemData(I).strValue, 1, "〗")
                Call LoadProItem(strItemProKey, pKey)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds one saved item under project pKey. It follows the same directory logic as
    ''' AddProItemFromTool, but takes the join key as it was stored, without choosing a new number.
    ''' LstMenu is searched first and LstFangAn only if LstMenu has no match. Errors are suppressed.
    ''' </summary>
    Private Sub LoadProItem(ByVal strParm As String, ByVal pKey As String)
        Dim oNode As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing
        On Error Resume Next
        With lstPro
            Dim oItemNode, oPNode As DevExpress.XtraTreeList.Nodes.TreeListNode
            Dim strJoin, strPKey, strIKey, strName, strJoinKey, strKey As String
            Dim intC As Integer
            Dim [oN] As DevExpress.XtraTreeList.Nodes.TreeListNode, strValueArray() As TypeValue
            strIKey = GetSubStr(strParm, 1, ",")
            strJoin = GetSubStr(strParm, 2, ",")
            strName = GetSubStr(strParm, 3, ",")
            strPKey = GetSubStr(strParm, 4, ",")

            oPNode = GetPerentNode(strIKey & "&" & pKey)
            [oN] = LstMenu.FindNodeByFieldValue("mid", Change2Key(GetSubStr(strJoin, 1, "&"), False))
            If [oN] Is Nothing Then
                [oN] = LstFangAn.FindNodeByFieldValue("mid", Change2Key(GetSubStr(strJoin, 1, "&"), False))
            End If
            If [oN] Is Nothing Then
                If oPNode Is Nothing Then
                    '获取上级--无目录
                    oNode = GetPerentNode(pKey)
                    strKey = "D" & "," & strIKey & "&" & pKey
                    oPNode = .AppendNode(New Object() {strName, strKey}, oNode)
                    oPNode.Tag = "D" & "," & strIKey & "&" & pKey
                    oPNode.ImageIndex = 4
                End If
            Else
                Erase strValueArray
                oNode = [oN].ParentNode
                intC = 0
                Do While Not oNode Is Nothing
                    ReDim Preserve strValueArray(intC)
                    strValueArray(intC).strValue = oNode.GetValue("mid")
                    strValueArray(intC).strName = oNode.GetValue("mname")
                    intC = intC + 1
                    oNode = oNode.ParentNode
                Loop

                '获取上级--无目录
                oNode = GetPerentNode(pKey)
                '创建上级
                For intC = strValueArray.Length - 1 To 0 Step -1
                    oPNode = GetPerentNode(Change2Key(strValueArray(intC).strValue, True) & "&" & pKey)
                    If oPNode Is Nothing Then
                        strKey = "D" & "," & Change2Key(strValueArray(intC).strValue, True) & "&" & pKey
                        oPNode = .AppendNode(New Object() {strValueArray(intC).strName, strKey}, oNode)
                        oPNode.Tag = strKey
                        If strValueArray(intC).strValue.StartsWith("F") Then
                            oPNode.ImageIndex = 1
                        Else
                            oPNode.ImageIndex = 4
                        End If
                    End If
                    oNode = oPNode
                Next
            End If

            strJoinKey = Change2Key(strJoin, False)
            ' strJoin already ends in "&kind" from the saved record, so this Tag equals the one
            ' AddProItemFromTool gave the item.
            strKey = "I" & "," & strJoin & "&" & pKey
            If strJoinKey.Substring(0, 1) = "A" Then
                oItemNode = .AppendNode(New Object() {strPKey, strKey}, oPNode)
            Else
                oItemNode = .AppendNode(New Object() {strPKey, strKey}, oPNode)
            End If

            oItemNode.ImageIndex = 2
            oItemNode.SelectImageIndex = 2
            oItemNode.Tag = "I" & "," & strJoin & "&" & pKey
        End With
        Dim strFlag As String
        If Not Me.lstPro.FocusedNode Is Nothing Then
            strFlag = GetSubStr(lstPro.FocusedNode.Tag, 1, ",")
            Select Case strFlag
                Case "D"
                    gstrCurPro = GetSubStr(lstPro.FocusedNode.ParentNode.Tag, 2, ",")
                Case "I"
                    gstrCurPro = GetSubStr(lstPro.FocusedNode.RootNode.Tag, 2, ",")
                Case "P"
                    gstrCurPro = GetSubStr(lstPro.FocusedNode.Tag, 2, ",")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Returns the first node anywhere in lstPro whose Tag key equals Key, or Nothing if none does.
    ''' Root nodes are checked first, and then each root's subtree in order.
    ''' </summary>
    Private Function GetPerentNode(ByVal Key As String) As DevExpress.XtraTreeList.Nodes.TreeListNode
        Dim oNode As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing
        Dim oT As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing
        For I As Integer = 0 To Me.lstPro.Nodes.Count - 1
            oT = GetNode(Key, Me.lstPro.Nodes)
            If Not oT Is Nothing Then
                oNode = oT
                Exit For
            End If
            If Me.lstPro.Nodes(I).HasChildren Then
                oT = GetNodeA(Key, Me.lstPro.Nodes(I))
                If Not oT Is Nothing Then
                    oNode = oT
                    Exit For
                End If
            End If
        Next
        Return oNode
    End Function

    ''' <summary>
    ''' Depth-first search below TNode. Its direct children are checked first, and then each child
    ''' that has children is searched recursively. The first match found is returned.
    ''' </summary>
    Private Function GetNodeA(ByVal Key As String, ByVal TNode As DevExpress.XtraTreeList.Nodes.TreeListNode) As DevExpress.XtraTreeList.Nodes.TreeListNode
        Dim oNode As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing
        Dim oT As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing
        oT = GetNode(Key, TNode.Nodes)
        If Not oT Is Nothing Then
            oNode = oT
        Else
            For I As Integer = 0 To TNode.Nodes.Count - 1
                oT = GetNode(Key, TNode.Nodes)
                If oT Is Nothing Then
                    '判断有否子子节点
                    If TNode.Nodes(I).HasChildren Then
                        oT = GetNodeA(Key, TNode.Nodes(I))
                        If Not oT Is Nothing Then
                            oNode = oT
                            Exit For
                        End If
                    Else
                        oNode = oT
                        Continue For
                    End If
                End If
            Next
        End If
        Return oNode
    End Function

    ''' <summary>
    ''' Linear scan of a single level that compares each Tag's text after the first comma, so Tags
    ''' without a comma never match a non-empty Key.
    ''' </summary>
    Private Function GetNode(ByVal Key As String, ByVal TNodes As DevExpress.XtraTreeList.Nodes.TreeListNodes) As DevExpress.XtraTreeList.Nodes.TreeListNode
        Dim oNode As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing
        For I As Integer = 0 To TNodes.Count - 1
            If GetSubStr(TNodes(I).Tag, 2, ",") = Key Then
                oNode = TNodes(I)
                Exit For
            End If
        Next
        Return oNode
    End Function

    ''' <summary>
    ''' Serialises the expansion of root nodes and their direct children as "tag:=1" or "tag:=0"
    ''' entries joined by "&amp;&amp;". Deeper levels are not recorded. Any exception yields an
    ''' empty string, which SetNodeExpand treats as "nothing to restore".
    ''' </summary>
    Public Function GetNodeExpand() As String
        Dim strNodeExpand As String = ""
        Try
            For Each oNode As DevExpress.XtraTreeList.Nodes.TreeListNode In Me.lstPro.Nodes
                If strNodeExpand.Length > 0 Then
                    strNodeExpand = strNodeExpand + "&&" + oNode.Tag + ":=" + IIf(oNode.Expanded, 1, 0).ToString
                Else
                    strNodeExpand = oNode.Tag + ":=" + IIf(oNode.Expanded, 1, 0).ToString
                End If
                For Each cNode As DevExpress.XtraTreeList.Nodes.TreeListNode In oNode.Nodes
                    If strNodeExpand.Length > 0 Then
                        strNodeExpand = strNodeExpand + "&&" + cNode.Tag + ":=" + IIf(cNode.Expanded, 1, 0).ToString
                    Else
                        strNodeExpand = cNode.Tag + ":=" + IIf(cNode.Expanded, 1, 0).ToString
                    End If
                Next
            Next
            GetNodeExpand = strNodeExpand
        Catch ex As Exception
            Dim strErrInf As String = ex.Message
            GetNodeExpand = ""
        End Try
    End Function

    ''' <summary>
    ''' Reapplies the string from GetNodeExpand. Each Tag is looked up in the "key" field, which
    ''' works because every AppendNode call in this class passes the Tag string as the node's second
    ''' value.
    ''' </summary>
    Private Sub SetNodeExpand()
        Try
            If mProTreeExpaned.Trim().Length > 0 Then
                Dim strNodeExpand() As String = Split(mProTreeExpaned, "&&")
                For I As Integer = 0 To strNodeExpand.Length - 1
                    If strNodeExpand(I).Length > 0 Then
                        Dim oNode As DevExpress.XtraTreeList.Nodes.TreeListNode = Me.lstPro.FindNodeByFieldValue("key", GetSubStr(strNodeExpand(I), 1, ":="))
                        If Not oNode Is Nothing Then
                            ' The flag after ":=" is "1" or "0". A malformed entry throws, and the
                            ' exception is swallowed, which ends the restore at that point.
                            If CBool(GetSubStr(strNodeExpand(I), 2, ":=")) Then
                                oNode.Expanded = True
                            Else
                                oNode.Expanded = False
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Dim strErrInf As String = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Probes sequence numbers upward from the numeric value of the second comma field until no
    ''' node has the key "prefix&amp;number&amp;strPKey". For example, with a base of 0 and nodes
    ''' numbered 1 and 2 already present, it tries 1, then 2, then returns 3.
    ''' </summary>
    Private Function GetItemKey(ByVal ItemKey As String, ByVal strPKey As String) As String
        On Error Resume Next
        Dim intJ As Integer = 0
        Dim intT As Integer
        Dim strKey As String
        With Me.lstPro
            Do
                intJ = intJ + 1
                intT = c2dbl(GetSubStr(ItemKey, 2, ",")) + intJ
                strKey = GetSubStr(ItemKey, 1, "&") & "&" & intT
            Loop Until GetPerentNode(strKey & "&" & strPKey) Is Nothing
        End With
        Return intT
    End Function

End Class
