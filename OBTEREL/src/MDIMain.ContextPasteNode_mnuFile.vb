' Handles the project tree's paste, delete and property commands, and the create, open and save
' menu items, on the main ribbon form. Paste reads a type letter and source index from sCopyKey.
' CopyZPX, CopyGX and CopyFPX each duplicate one record into the shared mduData lists, add a tree
' node named by prefix plus list index, and copy the source's children; CopyZPX calls CopyGX,
' which calls CopyFPX, and CopyFPX copies electrical groups itself. Tree node names and mduData
' indices must stay in step, because the handlers recover an index by stripping a name's prefix.
' After a change the handlers mark the project dirty, rerun mduCaculate.InitCal and replay a left
' click on the selected node through trnNode_NodeMouseClick.
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon


Partial Public Class MDIMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Pastes the record named by sCopyKey beside or under curNode after a Yes/No confirmation. The
    ''' key's first letter picks the level. The target must be a node of the same level (a sibling)
    ''' or of the level above (the parent); any other target returns without change. Example:
    ''' sCopyKey "GX4" with curNode "ZPX1" gives parent 1, appends a copy of GX 4 at index
    ''' iCur_Num_GX and selects the node named "GX" plus that index.
    ''' </summary>
    Private Sub ContextPasteNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ContextPasteNode.Click, mnuPasteNode.ItemClick
        Dim iTmpInd, iParentInd As Integer
        Dim iTmp As Integer
        Dim sType As String
        ' -1 means no copy yet; each Copy function also returns -1 after a caught exception, which
        ' skips the reselection step.
        iTmpInd = -1
        If curNode Is Nothing Then
            Return
        End If
        If MsgBox("是否粘贴复制节点内容？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "粘贴节点") = MsgBoxResult.No Then
            Return
        End If
        sType = sCopyKey.Substring(0, 1)
        Select Case sType
            Case "Z"
                ' "Z" keys carry the three-letter prefix "ZPX", so the index starts at character
                ' 3; Val reads the leading digits, e.g. "ZPX2" gives 2.
                iTmpInd = Val(sCopyKey.Substring(3))
                If curNode.Name.StartsWith("ZPX") Then
                    ' Both accepted targets for a ZPX copy use parent index 0.
                    iParentInd = 0
                ElseIf curNode.Name.StartsWith("BYQ") Then
                    iParentInd = 0
                Else
                    Return
                End If
                ' The ZPX list count is the next free index, so an appended copy lands at
                ' mduData.ZPX.Count; GX and FPX use the tracked counters iCur_Num_GX and
                ' iCur_Num_FPX instead.
                iTmp = mduData.ZPX.Count
                iTmpInd = CopyZPX(iTmpInd, iTmp, iParentInd, curNode)
                ' Find searches the whole tree by node name, and the first match becomes the
                ' selection.
                If iTmpInd >= 0 Then trnNode.SelectedNode = trnNode.Nodes.Find("ZPX" & iTmpInd, True)(0)
            Case "G"
                ' "G" keys have the two-letter prefix "GX", so the index starts at character 2.
                iTmpInd = Val(sCopyKey.Substring(2))
                If curNode.Name.StartsWith("GX") Then
                    ' Pasting onto a GX node makes the copy its sibling, so the parent is that
                    ' GX's own ZPXID; pasting onto a ZPX node uses the ZPX index directly.
                    iParentInd = mduData.GX(Val(curNode.Name.Substring(2))).ZPXID
                ElseIf curNode.Name.StartsWith("ZPX") Then
                    iParentInd = Val(curNode.Name.Substring(3))
                Else
                    Return
                End If
                iTmp = mduData.iCur_Num_GX
                iTmpInd = CopyGX(iTmpInd, iTmp, iParentInd, curNode)
                If iTmpInd >= 0 Then trnNode.SelectedNode = trnNode.Nodes.Find("GX" & iTmpInd, True)(0)
            Case "F"
                iTmpInd = Val(sCopyKey.Substring(3))
                If curNode.Name.StartsWith("FPX") Then
                    ' Same rule one level down: an FPX target gives its GXID as the parent, a GX
                    ' target gives its own index.
                    iParentInd = mduData.FPX(Val(curNode.Name.Substring(3))).GXID
                ElseIf curNode.Name.StartsWith("GX") Then
                    iParentInd = Val(curNode.Name.Substring(2))
                Else
                    Return
                End If
                iTmp = mduData.iCur_Num_FPX
                iTmpInd = CopyFPX(iTmpInd, iTmp, iParentInd, curNode)
                If iTmpInd >= 0 Then trnNode.SelectedNode = trnNode.Nodes.Find("FPX" & iTmpInd, True)(0)
            Case "E"
                ' Electrical group keys are parsed, but the branch returns before anything is
                ' copied or marked dirty.
                iTmpInd = Val(sCopyKey.Substring(2))

                Return
        End Select

        ' Clearing the key means the copied node can be pasted only once.
        sCopyKey = ""

        trnNode.SelectedNode.ExpandAll()
        setDirty(True)
        SetPopMenuState(trnNode.SelectedNode)
        mduCaculate.InitCal()
        ' A synthetic single left click at the node's bounds runs the same handler as a user click
        ' on the new selection.
        trnNode_NodeMouseClick(trnNode, New TreeNodeMouseClickEventArgs(trnNode.SelectedNode, MouseButtons.Left, 1, trnNode.SelectedNode.Bounds.X, trnNode.SelectedNode.Bounds.Y))
    End Sub

    ''' <summary>
    ''' Copies ZPX sID and its GX subtree, returning the new ZPX index or -1 after showing an
    ''' exception's message. nID is the index used when the copy is appended.
    ''' </summary>
    Private Function CopyZPX(ByVal sID As Integer, ByVal nID As Integer, ByVal BYQID As Integer, ByVal ccNod As TreeNode) As Integer
        Dim tmpZPX As mduData.dZPX
        Dim tmp1 As Integer
        Dim tmp2 As Integer
        Dim tmpNum As Integer
        Dim tmpNod As TreeNode
        Dim tmpArr As Integer()
        Dim iCopyID As Integer

        Try
            tmpZPX = New mduData.dZPX
            ' The name counts existing boxes, e.g. with 3 boxes the copy is named "总配箱4".
            tmpZPX.Name = "总配箱" & mduData.ZPX.Count + 1
            ' Starts at 0 because CopyGX adds one to the new parent's Num_GX for each child it
            ' copies.
            tmpZPX.Num_GX = 0
            tmpZPX.Kx = mduData.ZPX(sID).Kx
            tmpZPX.Len_Renamed = mduData.ZPX(sID).Len_Renamed
            tmpZPX.WireType = mduData.ZPX(sID).WireType
            tmpZPX.WireCore_Type = mduData.ZPX(sID).WireCore_Type
            tmpZPX.CableFS_Type = mduData.ZPX(sID).CableFS_Type
            tmpZPX.WireFS_Type = mduData.ZPX(sID).WireFS_Type
            tmpZPX.WireInsuType = mduData.ZPX(sID).WireInsuType
            tmpZPX.CableInsuType = mduData.ZPX(sID).CableInsuType
            tmpZPX.TaoDia = mduData.ZPX(sID).TaoDia
            tmpZPX.SwiType = mduData.ZPX(sID).SwiType
            tmpZPX.CreClass = mduData.ZPX(sID).CreClass
            tmpZPX.CrePos = mduData.ZPX(sID).CrePos


            If ccNod.Name.StartsWith("ZPX") Then


                ' The copy goes directly after the target: it takes the index of the target's next
                ' sibling and is inserted before it, so list order and tree order agree. When the
                ' target is the last child, the copy is appended at nID under the node named
                ' "BYQ".
                tmpNod = ccNod.NextNode
                If tmpNod Is Nothing Then
                    mduData.ZPX.Add(tmpZPX)
                    tmpNod = trnNode.Nodes.Find("BYQ", True)(0).Nodes.Add("ZPX" & nID, mduData.ZPX(nID).Name)
                    iCopyID = nID
                Else
                    ' The next sibling's name without "ZPX" is the insert position, converted
                    ' implicitly to Integer.
                    iCopyID = tmpNod.Name.Substring(3)

                    mduData.ZPX.Insert(iCopyID, tmpZPX)
                    Call mduCommon.MoveDownZPXID(iCopyID)
                    ' Inserting shifts the entry at iCopyID and all after it up by one, so a
                    ' source at or past that position moves too. Example: target ZPX1, next
                    ' sibling ZPX2, source 3: the copy goes to 2 and the source becomes 4, keeping
                    ' the child scan below on the original box.
                    If sID >= iCopyID Then sID += 1
                    ' The tree node takes the old sibling's position, so it appears directly below
                    ' the target.
                    tmpNod = ccNod.Parent.Nodes.Insert(tmpNod.Index, "ZPX" & iCopyID, tmpZPX.Name)
                End If

            ElseIf ccNod.Name.StartsWith("BYQ") Then
                mduData.ZPX.Add(tmpZPX)
                tmpNod = trnNode.Nodes.Find("BYQ", True)(0).Nodes.Add("ZPX" & nID, mduData.ZPX(nID).Name)
                iCopyID = nID
            End If
            ' Image 1 marks ZPX nodes; GX use 2 and FPX use 4.
            tmpNod.ImageIndex = 1
            tmpNod.SelectedImageIndex = 1

            ' Gathers the indices of the source's GX children before copying any, so the set is
            ' fixed before CopyGX appends records and raises iCur_Num_GX.
            tmpNum = 0
            For tmp1 = 0 To mduData.iCur_Num_GX - 1
                If mduData.GX(tmp1).ZPXID = sID Then
                    ' The array grows by one per match and stays Nothing when the source has no
                    ' GX, which the check below relies on.
                    ReDim Preserve tmpArr(tmpNum)
                    tmpArr(tmpNum) = tmp1
                    tmpNum = tmpNum + 1
                End If
            Next
            If tmpArr IsNot Nothing Then
                For tmp2 = 0 To tmpArr.GetLength(0) - 1
                    ' Each child is appended at the current iCur_Num_GX; passing the new ZPX node
                    ' as ccNod sends CopyGX down its ZPX branch.
                    Call CopyGX(tmpArr(tmp2), mduData.iCur_Num_GX, iCopyID, tmpNod)
                Next
            End If


            Return iCopyID
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return -1
        End Try


    End Function

    ''' <summary>
    ''' Copies GX sID under ZPX ZPXID together with its FPX children, placing it like CopyZPX does.
    ''' Returns the new GX index or -1 on an exception.
    ''' </summary>
    Private Function CopyGX(ByVal sID As Integer, ByVal nID As Integer, ByVal ZPXID As Integer, ByVal ccNod As TreeNode) As Integer
        Dim tmpGX As mduData.dGX
        Dim tmp1 As Integer
        Dim tmp2 As Integer
        Dim tmpNum As Integer
        Dim tmpNod As TreeNode
        Dim tmpArr As Integer()
        Dim iCopyID As Integer

        Try
            tmpGX = New mduData.dGX
            tmpGX.Name = "干线" & mduData.iCur_Num_GX + 1
            tmpGX.Num_FPX = 0
            tmpGX.Kx = mduData.GX(sID).Kx
            tmpGX.Cosin_Fai = mduData.GX(sID).Cosin_Fai
            tmpGX.VType = mduData.GX(sID).VType
            tmpGX.WireType = mduData.GX(sID).WireType
            tmpGX.CableFS_Type = mduData.GX(sID).CableFS_Type
            tmpGX.WireFS_Type = mduData.GX(sID).WireFS_Type
            tmpGX.WireCore_Type = mduData.GX(sID).WireCore_Type
            tmpGX.TaoDia = mduData.GX(sID).TaoDia
            tmpGX.WireInsuType = mduData.GX(sID).WireInsuType
            tmpGX.CableInsuType = mduData.GX(sID).CableInsuType
            ' The parent comes from the argument, not the source, so a GX pasted under another box
            ' is re-parented.
            tmpGX.ZPXID = ZPXID
            tmpGX.Len_Renamed = mduData.GX(sID).Len_Renamed
            tmpGX.Creep_Prot = mduData.GX(sID).Creep_Prot
            If ccNod.Name.StartsWith("GX") Then

                tmpNod = ccNod.NextNode
                If tmpNod Is Nothing Then
                    mduData.GX.Add(tmpGX)
                    ' Each branch raises both iCur_Num_GX and the parent's Num_GX by one.
                    mduData.iCur_Num_GX += 1
                    mduData.ZPX(ZPXID).Num_GX += 1
                    tmpNod = trnNode.Nodes.Find("ZPX" & ZPXID, True)(0).Nodes.Add("GX" & nID, mduData.GX(nID).Name)
                    iCopyID = nID
                Else
                    ' The next sibling's name without "GX" gives the insert position.
                    iCopyID = tmpNod.Name.Substring(2)

                    mduData.GX.Insert(iCopyID, tmpGX)
                    Call mduCommon.MoveDownGXID(iCopyID)
                    ' Keeps sID on the source after the insert shifts later entries up by one.
                    If sID >= iCopyID Then sID += 1
                    mduData.iCur_Num_GX += 1
                    mduData.ZPX(ZPXID).Num_GX += 1
                    tmpNod = ccNod.Parent.Nodes.Insert(tmpNod.Index, "GX" & iCopyID, tmpGX.Name)
                End If

            ElseIf ccNod.Name.StartsWith("ZPX") Then
                mduData.GX.Add(tmpGX)
                mduData.iCur_Num_GX += 1
                mduData.ZPX(ZPXID).Num_GX += 1
                tmpNod = trnNode.Nodes.Find("ZPX" & ZPXID, True)(0).Nodes.Add("GX" & nID, mduData.GX(nID).Name)
                iCopyID = nID
            End If
            tmpNod.ImageIndex = 2
            tmpNod.SelectedImageIndex = 2
            tmpNum = 0
            ' Collects the source's FPX children first, for the same reason as in CopyZPX.
            For tmp1 = 0 To mduData.iCur_Num_FPX - 1
                If mduData.FPX(tmp1).GXID = sID Then
                    ReDim Preserve tmpArr(tmpNum)
                    tmpArr(tmpNum) = tmp1
                    tmpNum = tmpNum + 1
                End If
            Next
            If tmpArr IsNot Nothing Then
                For tmp2 = 0 To tmpArr.GetLength(0) - 1
                    ' Each FPX is appended at the current iCur_Num_FPX under the new GX node.
                    Call CopyFPX(tmpArr(tmp2), mduData.iCur_Num_FPX, iCopyID, tmpNod)
                Next
            End If

            Return iCopyID
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return -1
        End Try


    End Function

    ''' <summary>
    ''' Copies FPX sID under GX GXID along with its electrical groups, returning the new FPX index
    ''' or -1 on an exception. Groups get no tree nodes here; they are appended to mduData.EG
    ''' directly.
    ''' </summary>
    Private Function CopyFPX(ByVal sID As Integer, ByVal nID As Integer, ByVal GXID As Integer, ByVal ccNod As TreeNode) As Integer
        Dim tmpt_Elec_G As mduData.dElect_Group
        Dim tmp1 As Integer
        Dim tmp2 As Integer
        Dim tmpNum As Integer
        Dim tmpFPX As mduData.dFPX
        Dim tmpNod As TreeNode
        Dim tmpArr As Integer()
        Dim iCopyID As Integer

        Try

            tmpFPX = New mduData.dFPX
            tmpFPX.Name = "分配箱" & mduData.iCur_Num_FPX + 1
            tmpFPX.Num_EG = 0
            tmpFPX.Kx = mduData.FPX(sID).Kx
            tmpFPX.Cosin_Fai = mduData.FPX(sID).Cosin_Fai
            tmpFPX.Len_Renamed = mduData.FPX(sID).Len_Renamed
            ' Taking the parent from the argument re-parents the copy when it is pasted under
            ' another GX.
            tmpFPX.GXID = GXID
            tmpFPX.VType = mduData.FPX(sID).VType
            tmpFPX.WireType = mduData.FPX(sID).WireType
            tmpFPX.CableFS_Type = mduData.FPX(sID).CableFS_Type
            tmpFPX.WireFS_Type = mduData.FPX(sID).WireFS_Type
            tmpFPX.WireCore_Type = mduData.FPX(sID).WireCore_Type
            tmpFPX.TaoDia = mduData.FPX(sID).TaoDia
            tmpFPX.WireInsuType = mduData.FPX(sID).WireInsuType
            tmpFPX.CableInsuType = mduData.FPX(sID).CableInsuType
            tmpFPX.CrePos = mduData.FPX(sID).CrePos
            tmpFPX.GroupType = mduData.FPX(sID).GroupType
            If ccNod.Name.StartsWith("FPX") Then


                tmpNod = ccNod.NextNode
                If tmpNod Is Nothing Then
                    mduData.FPX.Add(tmpFPX)
                    mduData.iCur_Num_FPX += 1
                    mduData.GX(GXID).Num_FPX += 1
                    tmpNod = trnNode.Nodes.Find("GX" & GXID, True)(0).Nodes.Add("FPX" & nID, mduData.FPX(nID).Name)
                    iCopyID = nID
                Else
                    ' The next sibling's name without "FPX" gives the insert position.
                    iCopyID = tmpNod.Name.Substring(3)

                    mduData.FPX.Insert(iCopyID, tmpFPX)
                    Call mduCommon.MoveDownFPXID(iCopyID)
                    ' Keeps sID on the source after the insert shifts later entries up by one.
                    If sID >= iCopyID Then sID += 1
                    mduData.iCur_Num_FPX += 1
                    mduData.GX(GXID).Num_FPX += 1
                    tmpNod = ccNod.Parent.Nodes.Insert(tmpNod.Index, "FPX" & iCopyID, tmpFPX.Name)
                End If

            ElseIf ccNod.Name.StartsWith("GX") Then

                mduData.FPX.Add(tmpFPX)
                mduData.iCur_Num_FPX += 1
                mduData.GX(GXID).Num_FPX += 1
                tmpNod = trnNode.Nodes.Find("GX" & GXID, True)(0).Nodes.Add("FPX" & nID, mduData.FPX(nID).Name)
                iCopyID = nID
            End If
            tmpNod.ImageIndex = 4
            tmpNod.SelectedImageIndex = 4

            tmpNum = 0
            ' Collects the source box's groups first, so groups appended in the loop below are not
            ' scanned again.
            For tmp1 = 0 To mduData.iCur_Num_EG - 1
                If mduData.EG(tmp1).FPXID = sID Then
                    ReDim Preserve tmpArr(tmpNum)
                    tmpArr(tmpNum) = tmp1
                    tmpNum = tmpNum + 1
                End If
            Next
            If tmpArr IsNot Nothing Then
                For tmp2 = 0 To tmpArr.GetLength(0) - 1
                    ' Each group is rebuilt field by field with a fresh record, and iCur_Num_EG
                    ' and the new box's Num_EG each rise by one per group.
                    tmpt_Elec_G = New mduData.dElect_Group
                    tmpt_Elec_G.Device.Name = mduData.EG(tmpArr(tmp2)).Device.Name
                    tmpt_Elec_G.GroupID = mduData.EG(tmpArr(tmp2)).GroupID
                    tmpt_Elec_G.Device.sPe = mduData.EG(tmpArr(tmp2)).Device.sPe
                    tmpt_Elec_G.Device.Pe = mduData.EG(tmpArr(tmp2)).Device.Pe
                    tmpt_Elec_G.Device.Kx = mduData.EG(tmpArr(tmp2)).Device.Kx
                    tmpt_Elec_G.Device.Jc = mduData.EG(tmpArr(tmp2)).Device.Jc
                    tmpt_Elec_G.Device.Jc1 = mduData.EG(tmpArr(tmp2)).Device.Jc1
                    tmpt_Elec_G.Device.Cosin_Fai = mduData.EG(tmpArr(tmp2)).Device.Cosin_Fai
                    tmpt_Elec_G.Num = mduData.EG(tmpArr(tmp2)).Num
                    ' Pointing FPXID at iCopyID attaches the group to the new box rather than the
                    ' source.
                    tmpt_Elec_G.FPXID = iCopyID
                    tmpt_Elec_G.Device.VType = mduData.EG(tmpArr(tmp2)).Device.VType
                    tmpt_Elec_G.Len_Renamed = mduData.EG(tmpArr(tmp2)).Len_Renamed
                    tmpt_Elec_G.Device.Type = mduData.EG(tmpArr(tmp2)).Device.Type
                    tmpt_Elec_G.WireType = mduData.EG(tmpArr(tmp2)).WireType
                    tmpt_Elec_G.WireCore_Type = mduData.EG(tmpArr(tmp2)).WireCore_Type
                    tmpt_Elec_G.TaoDia = mduData.EG(tmpArr(tmp2)).TaoDia
                    tmpt_Elec_G.WireInsuType = mduData.EG(tmpArr(tmp2)).WireInsuType
                    tmpt_Elec_G.CableInsuType = mduData.EG(tmpArr(tmp2)).CableInsuType
                    tmpt_Elec_G.CableFS_Type = mduData.EG(tmpArr(tmp2)).CableFS_Type
                    tmpt_Elec_G.WireFS_Type = mduData.EG(tmpArr(tmp2)).WireFS_Type
                    mduData.EG.Add(tmpt_Elec_G)
                    mduData.iCur_Num_EG += 1
                    mduData.FPX(iCopyID).Num_EG += 1
                Next

            End If

            Return iCopyID
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return -1
        End Try

    End Function


    ''' <summary>
    ''' Deletes the node whose key is in mduData.sCurrentNodeKey; the text after the prefix is its
    ''' index. GX and FPX deletions also take the parent's index from sCurrentParentNodeKey, e.g.
    ''' key "FPX12" with parent "GX3" calls DelFPX(12, 3, True).
    ''' </summary>
    Private Sub ContextDelNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextDelNode.Click, mnuDelNode.ItemClick
        Dim sType As String
        Dim ex As System.Windows.Forms.TreeNodeMouseClickEventArgs
        sType = mduData.sCurrentNodeKey.ToUpper.Substring(0, 1)
        Select Case sType
            Case "Z"

                ' Strings.Right with the length minus 3 keeps everything after the "ZPX" prefix,
                ' converted implicitly to Integer.
                mduData.iCur_Ind_ZPX = Strings.Right(mduData.sCurrentNodeKey, Len(mduData.sCurrentNodeKey) - 3)

                Call mduCommon.DelZPX(mduData.iCur_Ind_ZPX)

                setDirty(True)
            Case "G"
                ' Gan Xian
                mduData.iCur_Ind_ZPX = Strings.Right(mduData.sCurrentParentNodeKey, Len(mduData.sCurrentParentNodeKey) - 3)
                mduData.iCur_Ind_GX = Strings.Right(mduData.sCurrentNodeKey, Len(mduData.sCurrentNodeKey) - 2)
                Call mduCommon.DelGX(mduData.iCur_Ind_GX, mduData.iCur_Ind_ZPX)

                setDirty(True)
            Case "F"
                ' Fen Pei Xiang
                mduData.iCur_Ind_GX = Strings.Right(mduData.sCurrentParentNodeKey, Len(mduData.sCurrentParentNodeKey) - 2)
                mduData.iCur_Ind_FPX = Strings.Right(mduData.sCurrentNodeKey, Len(mduData.sCurrentNodeKey) - 3)
                Call mduCommon.DelFPX(mduData.iCur_Ind_FPX, mduData.iCur_Ind_GX, True)

                setDirty(True)
            Case "E"
                ' Eletrical group

        End Select
        Call mduCaculate.InitCal()
        ' Lets pending window messages run before the tree is rebuilt.
        System.Windows.Forms.Application.DoEvents()
        Call mduCommon.TreeNode_Refresh()
        Dim seleNod As TreeNode
        If Me.trnNode.SelectedNode IsNot Nothing Then
            seleNod = Me.trnNode.SelectedNode
        Else
            ' When the rebuild leaves no selection, the last root node is selected so the click
            ' replay below has a target.
            seleNod = Me.trnNode.Nodes(trnNode.Nodes.Count - 1)
            Me.trnNode.SelectedNode = seleNod
        End If

        If seleNod IsNot Nothing Then
            ex = New TreeNodeMouseClickEventArgs(seleNod, Windows.Forms.MouseButtons.Left, 1, seleNod.Bounds.Location.X, seleNod.Bounds.Location.Y)
            trnNode_NodeMouseClick(sender, ex)
        End If

    End Sub

    ''' <summary>
    ''' Puts the selected node's name into sCurrentNodeKey; only keys starting with "B" open the
    ''' project options dialog, modally, after the prompt text is set.
    ''' </summary>
    Private Sub ContextProperty_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextProperty.Click, mnuProperty.ItemClick
        mduData.sCurrentNodeKey = trnNode.SelectedNode.Name
        Dim sType As String
        sType = mduData.sCurrentNodeKey.ToUpper.Substring(0, 1)
        Select Case sType
            Case "B"
                'Project setting

                Call mduCommon.SetPromptTxt("编辑工程设置", "在对应项中填选合适的值")
                dlgProjOpt.ShowDialog()

        End Select
    End Sub

    ''' <summary>
    ''' Keeps the save menu item enabled exactly while there are unsaved changes; the edit handlers
    ''' pass True and the save paths pass False.
    ''' </summary>
    Sub setDirty(ByVal dirty As Boolean)
        mduData.IsProjDirty = dirty
        mnuFileSave.Enabled = dirty
    End Sub

    ''' <summary>
    ''' Stores the selected node's text and key, derives the index for its level and sets the other
    ''' two levels to -1. A selected node is required; "E" keys leave the indices unchanged.
    ''' </summary>
    Private Sub SetNode()
        mduData.sCurrentNodeText = trnNode.SelectedNode.Text
        mduData.sCurrentNodeKey = trnNode.SelectedNode.Name

        Dim sKey As String
        sKey = Strings.Left(mduData.sCurrentNodeKey, 1)
        Select Case sKey
            Case "Z"
                mduData.iCur_Ind_ZPX = Strings.Right(mduData.sCurrentNodeKey, Len(mduData.sCurrentNodeKey) - 3)
                mduData.iCur_Ind_GX = -1
                mduData.iCur_Ind_FPX = -1
            Case "G"
                ' Gan Xian
                mduData.iCur_Ind_GX = Strings.Right(mduData.sCurrentNodeKey, Len(mduData.sCurrentNodeKey) - 2)
                mduData.iCur_Ind_ZPX = -1
                mduData.iCur_Ind_FPX = -1
            Case "F"
                ' Fen Pei Xiang
                mduData.iCur_Ind_GX = -1
                mduData.iCur_Ind_ZPX = -1
                mduData.iCur_Ind_FPX = Strings.Right(mduData.sCurrentNodeKey, Len(mduData.sCurrentNodeKey) - 3)
            Case "E"
                ' Eletrical group

        End Select
        SetPopMenuState(trnNode.SelectedNode)


    End Sub

    ''' <summary>
    ''' Enables or disables the project menus together; the new and open handlers pass True once a
    ''' database is connected.
    ''' </summary>
    Sub setItemEnable(ByVal enable As Boolean)
        mnuFileSave.Enabled = enable
        mnuFileSaveAs.Enabled = enable
        mnuEdit.Enabled = enable
        mnuDes.Enabled = enable
        mnuPrjInfo.Enabled = enable
        mnuProjOpt.Enabled = enable
    End Sub

    Private Sub mnuFileNew_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFileNew.ItemClick
        Dim ans As Short
        Dim ex As System.Windows.Forms.TreeNodeMouseClickEventArgs
        If mduData.IsProjCreated And mduData.IsProjDirty Then
            ' Answering No drops the unsaved changes, since the new project replaces them.
            ans = MsgBox("是否保存对工程的修改?", MsgBoxStyle.Information Or MsgBoxStyle.YesNo, AppTitle)
            If ans = MsgBoxResult.Yes Then
                mduFileRW.SaveDatabase()
                setDirty(False)
            End If
        End If


        If BuildNewProject() Then
            ' Clears the copy key because its index refers to the previous project's lists.
            sCopyKey = ""
            ' A failed connection stops here, after the copy key is cleared but before the menus
            ' are enabled.
            If mduFileRW.ConnectDatabase() = False Then Exit Sub
            Me.Text = AppTitle & " " & sCur_DB_Name
            setItemEnable(True)
            mduCommon.CommonData_Init()
            mduData.IsProjCreated = True
            ' A new project reads only its settings, where the open path reads the whole database.
            Call mduFileRW.ReadProjSetting()
            Call mduCommon.TreeNode_Refresh()
            ' SetNode is called only after TreeNode_Refresh, because it reads
            ' trnNode.SelectedNode.
            Call SetNode()
            Call mduCommon.SetPromptTxt("已成功生成新文件", "增加节点,编辑各级干线及分配箱")
            Dim seleNod As TreeNode
            If Me.trnNode.SelectedNode IsNot Nothing Then
                seleNod = Me.trnNode.SelectedNode
            Else
                seleNod = Me.trnNode.Nodes(trnNode.Nodes.Count - 1)
            End If
            ex = New TreeNodeMouseClickEventArgs(seleNod, Windows.Forms.MouseButtons.Left, 1, seleNod.Bounds.Location.X, seleNod.Bounds.Location.Y)
            trnNode_NodeMouseClick(sender, ex)
            ' The project info dialog opens last, after the tree and selection are ready.
            dlgPrjInfo.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Opens an existing project after the same save prompt, loads the full database, adds the file
    ''' to the recent list and recalculates before replaying a click on the selected node.
    ''' </summary>
    Private Sub mnuFileOpen_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFileOpen.ItemClick

        Dim ans As Short
        If mduData.IsProjCreated And mduData.IsProjDirty Then
            ans = MsgBox("是否保存对工程的修改?", MsgBoxStyle.Information Or MsgBoxStyle.YesNo, AppTitle)
            If ans = MsgBoxResult.Yes Then
                mduFileRW.SaveDatabase()
                setDirty(False)
            End If
        End If

        If OpenProject() Then
            sCopyKey = ""
            If mduFileRW.ConnectDatabase() = False Then Exit Sub
            Me.Text = AppTitle & " " & sCur_DB_Name
            setItemEnable(True)
            mduCommon.CommonData_Init()
            mduData.IsProjCreated = True
            mduFileRW.ReadDatabase()
            Call mduCommon.TreeNode_Refresh()
            Call SetNode()
            Call mduCommon.SetPromptTxt("已成功打开已有文件", "点击节点,编辑各级干线及分配箱")
            AddToMostRecentFiles(mduData.sCur_DB_Name, arMRUList)
            Call mduCaculate.InitCal()


            Dim seleNod As TreeNode
            If Me.trnNode.SelectedNode IsNot Nothing Then
                seleNod = Me.trnNode.SelectedNode
            Else
                seleNod = Me.trnNode.Nodes(trnNode.Nodes.Count - 1)
            End If

            Dim e1 As System.Windows.Forms.TreeNodeMouseClickEventArgs
            e1 = New TreeNodeMouseClickEventArgs(seleNod, Windows.Forms.MouseButtons.Left, 1, seleNod.Bounds.Location.X, seleNod.Bounds.Location.Y)

            trnNode_NodeMouseClick(sender, e1)
        End If
    End Sub

    Private Sub mnuFileSave_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFileSave.ItemClick

        ' Nothing is written when there are no unsaved changes.
        If mduData.IsProjDirty = False Then Exit Sub
        mduFileRW.SaveDatabase()
        Call mduCommon.SetPromptTxt("已成功保存文件", "点击节点,编辑各级干线及分配箱")
        setDirty(False)
    End Sub

    Private Sub mnuFileSaveAs_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFileSaveAs.ItemClick
        ' After SaveAsProject picks the new file, the title and database connection switch to it.
        If SaveAsProject() = False Then Exit Sub
        Me.Text = AppTitle & " " & sCur_DB_Name
        mduFileRW.ConnectDatabase()
        ' Saving, clearing the dirty flag, the prompt text and the recent-file entry are done only
        ' when there were unsaved changes.
        If mduData.IsProjDirty = False Then Exit Sub
        mduFileRW.SaveDatabase()
        setDirty(False)
        Call mduCommon.SetPromptTxt("已成功另存为另一文件", "点击节点,编辑各级干线及分配箱")
        AddToMostRecentFiles(mduData.sCur_DB_Name, arMRUList)
    End Sub

End Class
