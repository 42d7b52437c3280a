' Keeps the project tree lstPro and the arrays behind it, Data.mProItemData (one row per item) and
' Data.mstrdata (value rows keyed by item), in step. Copy remembers a node. Paste clones that
' node's item under another project with a fresh key. DelItem removes an item's window, row and
' values. Node tags hold a type letter (P, D or I) before a comma and an '&'-joined key chain
' after it. MDI child Tags hold that same chain, which is how windows, tree nodes and data rows
' are matched.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports System.Windows.Forms
Imports DevExpress.Utils

Partial Public Class frmMainDev
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Removes one item in three places: its open window, its first matching mProItemData row, and
    ''' all its mstrdata rows. strParam is the row's text before "〗", and pKey is the row's strName.
    ''' Any exception ends the work silently, wherever it happened.
    ''' </summary>
    Private Sub DelItem(ByVal strParam As String, ByVal pKey As String)
        Dim NodeMid As String
        Try
            Dim i, k As Integer
            Dim strKey As String
            ' The window named FRMDEFAULTNEW is never closed. Only the first child whose Tag
            ' equals the item's key chain is closed.
            If Me.ActiveMdiChild IsNot Nothing Then
                For i = 0 To Me.MdiChildren.Length - 1
                    If UCase(Me.MdiChildren(i).Name) = "FRMDEFAULTNEW" Then
                        GoTo aaa
                    End If
                    If Me.MdiChildren(i).Tag.ToString = GetSubStr(strParam, 2, ",") + "&" + pKey Then
                        Me.MdiChildren(i).Close()
                        Exit For
                    End If
aaa:
                Next
            End If

            ' Index 0 of these arrays is not used by the loops here, so scans start at 1.
            For i = 1 To UBound(Data.mProItemData)
                strKey = GetSubStr(Data.mProItemData(i).strValue, 1, "〗")
                ' Rows stored with ",脚手架," are compared as if they held ",脚手架工程,", so both
                ' spellings match strParam.
                strKey = strKey.Replace(",脚手架,", ",脚手架工程,")
                If strKey = strParam And pKey = Data.mProItemData(i).strName Then
                    ' Shifts every later row down by one, then trims the last slot. Order is kept,
                    ' and only this one row is removed.
                    For k = i + 1 To UBound(Data.mProItemData)
                        Data.mProItemData(k - 1).strName = Data.mProItemData(k).strName
                        Data.mProItemData(k - 1).strValue = Data.mProItemData(k).strValue
                    Next
                    ReDim Preserve Data.mProItemData(UBound(Data.mProItemData) - 1)
                    Exit For
                End If
            Next
            strKey = GetSubStr(strParam, 2, ",") + "&" + pKey
            DelItemData(strKey)
        Catch ex As Exception
            NodeMid = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Each call removes one row whose second "^" field equals DelKey, then starts the scan again
    ''' from the top. Example: matches at rows 2 and 4. The first pass removes 2, so 4 becomes 3.
    ''' The next pass removes 3. A pass that finds nothing ends the recursion.
    ''' </summary>
    Private Sub DelItemData(ByVal DelKey As String)
        For i As Integer = 1 To UBound(Data.mstrdata)
            If GetSubStr(Data.mstrdata(i).strValue, 2, "^") = DelKey Then
                For k As Integer = i To UBound(Data.mstrdata) - 1
                    Data.mstrdata(k).strName = Data.mstrdata(k + 1).strName
                    Data.mstrdata(k).strValue = Data.mstrdata(k + 1).strValue
                Next
                ReDim Preserve Data.mstrdata(UBound(Data.mstrdata) - 1)
                DelItemData(DelKey)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Stores only a reference to the right-clicked node. Paste reads that node's tag and caption
    ''' at paste time, not at copy time.
    ''' </summary>
    Private Sub iPopCopyProj_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iPopCopyProj.ItemClick
        Try
            m_CopyNode = Nothing
            m_CopyNode = ListHit.Node
        Catch ex As Exception

        End Try
    End Sub

    Private Sub iPopPasteProj_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iPopPasteProj.ItemClick
        Try
            If m_CopyNode Is Nothing Then Exit Sub

            Dim strParent As String = ""
            Dim oldParent As TreeListNode = Nothing
            Dim pNode As TreeListNode
            ' Picks the target: the right-clicked node if there is one. Otherwise it walks up from
            ' the focused node to the nearest P node. With no focus, it uses the first root.
            If ListHit.Node Is Nothing Then
                If Me.lstPro.FocusedNode Is Nothing Then
                    If Me.lstPro.Nodes.Count = 0 Then
                        Exit Sub
                    End If
                    pNode = Me.lstPro.Nodes(0)
                Else
                    pNode = Me.lstPro.FocusedNode
                    While Not GetSubStr(CStr(pNode.Tag), 1, ",").Equals("P")
                        pNode = pNode.ParentNode
                        If pNode Is Nothing Then
                            Exit While
                        End If
                    End While
                End If
            Else
                pNode = ListHit.Node
            End If
            If pNode Is Nothing Then Exit Sub
            If MessageBox.Show("是否在[" & pNode(0).ToString & "]下粘贴" + vbCr + "[" & m_CopyNode(0).ToString & "]？", "粘贴", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            Dim strType As String = GetSubStr(CStr(pNode.Tag), 1, ",")
            If strType = "P" Then
                strParent = GetSubStr(CStr(pNode.Tag), 2, ",")
            ElseIf strType = "D" Then
                strParent = GetSubStr(CStr(pNode.ParentNode.Tag), 2, ",")
            ElseIf strType = "I" Then
                strParent = GetSubStr(CStr(pNode.RootNode.Tag), 2, ",")
            End If

            ' Example: the copied tag "I,X&2&ID&Par" gives strID "ID", strNewKey "X&1" and
            ' strCurKey "2". A caption "Name2" loses its trailing "2".
            Dim strID As String = GetSubStr(CStr(m_CopyNode.Tag), 3, "&")
            Dim strNewKey As String = GetSubStr(GetSubStr(CStr(m_CopyNode.Tag), 2, ","), 1, "&") + "&1"
            Dim oldFunNode As TreeListNode = GetFunNode(m_CopyNode)
            Dim strName As String = oldFunNode(0).ToString
            Dim strCurKey As String = GetSubStr(GetSubStr(CStr(m_CopyNode.Tag), 2, ","), 2, "&")
            Dim strCaption As String = m_CopyNode(0).ToString
            strCaption = strCaption.Substring(0, strCaption.Length - strCurKey.Length)

            ' Whatever number GetItemKey returns for this function under the target project, say
            ' 3, becomes the new key "X&3" and the caption "Name3".
            strCurKey = GetItemKey(strNewKey, strID + "&" + strParent)
            strNewKey = GetSubStr(strNewKey, 1, "&") + "&" + strCurKey
            strCaption = strCaption + strCurKey

            ' As used here, Change2Key(..., False) turns a tag key into a menu "mid" value, and
            ' True does the reverse. So the copied function is searched for in LstMenu first, then
            ' in LstFangAn.
            Dim PerNode As TreeListNode = GetPerentNode(strID + "&" + strParent)
            Dim fNode As TreeListNode = LstMenu.FindNodeByFieldValue("mid", Change2Key(GetSubStr(strNewKey, 1, "&"), False))
            If fNode Is Nothing Then
                fNode = LstFangAn.FindNodeByFieldValue("mid", Change2Key(GetSubStr(strNewKey, 1, "&"), False))
            End If
            ' When the function is in neither list, the item goes under its group node for this
            ' project. That group node is created with the copied function's name if it is
            ' missing.
            If fNode Is Nothing Then
                If PerNode Is Nothing Then
                    oldParent = GetPerentNode(strParent)
                    Dim strNewSubPro As String = "D," + strID + "&" + strParent
                    PerNode = Me.lstPro.AppendNode(New Object() {strName, strNewSubPro}, oldParent)
                    PerNode.Tag = "D," + strID + "&" + strParent
                    PerNode.ImageIndex = 4
                End If
            Else
                ' Collects the menu ancestors of the function, nearest first, as (mid, mname)
                ' pairs.
                Dim aData() As Data.c = Nothing
                oldParent = fNode.ParentNode
                Dim i As Integer = 0
                While Not oldParent Is Nothing
                    ReDim Preserve aData(i)
                    aData(i).strValue = oldParent.GetValue("mid")
                    aData(i).strName = oldParent.GetValue("mname")
                    i += 1
                    oldParent = oldParent.ParentNode
                End While
                oldParent = GetPerentNode(strParent)
                ' Replays those ancestors from the root down. Each one is found or created as a D
                ' node under the previous one, so the new item sits under the same folder path as
                ' in the menu. Mids starting with "F" get image 1, others get image 4.
                For i = (aData.Length - 1) To 0 Step -1
                    PerNode = GetPerentNode(Change2Key(aData(i).strValue, True) + "&" + strParent)
                    If PerNode Is Nothing Then
                        Dim strNewSubPro As String = "D," + Change2Key(aData(i).strValue, True) + "&" + strParent
                        PerNode = Me.lstPro.AppendNode(New Object() {aData(i).strName, strNewSubPro}, oldParent)
                        PerNode.Tag = strNewSubPro
                        If aData(i).strValue.StartsWith("F") Then
                            PerNode.ImageIndex = 1
                        Else
                            PerNode.ImageIndex = 4
                        End If
                    End If
                    oldParent = PerNode
                Next
            End If
            Dim fatherNode2 As TreeListNode = Me.lstPro.AppendNode(New Object() {strCaption}, PerNode)
            fatherNode2.ImageIndex = 2
            fatherNode2.SelectImageIndex = 2

            ' The new row is named by the target project's key. Its value uses the same layout
            ' DelItem later splits at "〗".
            ReDim Preserve Data.mProItemData(UBound(Data.mProItemData) + 1)
            Data.mProItemData(UBound(Data.mProItemData)).strName = strParent

            Dim strNewSubvalue As String = strID + "," + strNewKey + "&" + strID + "," + strName + "," + strCaption
            Data.mProItemData(UBound(Data.mProItemData)).strValue = strNewSubvalue + "〗@@@@@"

            ' Copies every value row of the source item, with its key chain swapped for the new
            ' item's chain. The loop's bounds are fixed when it starts, so the rows appended here
            ' are not scanned again. They are appended in reverse of their original order.
            For i As Integer = UBound(Data.mstrdata) - 1 To 1 Step -1
                If GetSubStr(Data.mstrdata(i).strValue, 2, "^") = GetSubStr(CStr(m_CopyNode.Tag), 2, ",") Then
                    ReDim Preserve Data.mstrdata(UBound(Data.mstrdata) + 1)
                    Data.mstrdata(UBound(Data.mstrdata)).strName = Data.mstrdata(i).strName
                    Data.mstrdata(UBound(Data.mstrdata)).strValue = GetSubStr(Data.mstrdata(i).strValue, 1, "^") + "^" + strNewKey + "&" + strID + "&" + strParent
                End If
            Next
            ' This tag chain, "X&3&ID&Par", is what DelItem, OpenDialog and the window Tag below
            ' use to find this item.
            fatherNode2.Tag = "I," + strNewKey + "&" + strID + "&" + strParent
            Me.lstPro.SetFocusedNode(fatherNode2)
            Me.lstPro.ExpandAll()
            Me.lstPro.BestFitColumns()
            SetControl()
            If Me.lstPro.FocusedNode IsNot Nothing Then

                ' Sets gstrCurPro from the focused node's type by the same P/D/I rule used for
                ' strParent above.
                Dim itemtype As String = GetSubStr(CStr(Me.lstPro.FocusedNode.Tag), 1, ",")
                If itemtype = "D" Then
                    gstrCurPro = GetSubStr(CStr(Me.lstPro.FocusedNode.ParentNode.Tag), 2, ",")
                ElseIf itemtype = "I" Then
                    gstrCurPro = GetSubStr(CStr(Me.lstPro.FocusedNode.RootNode.Tag), 2, ",")
                ElseIf itemtype = "P" Then
                    gstrCurPro = GetSubStr(CStr(Me.lstPro.FocusedNode.Tag), 2, ",")
                End If
                gstrCaption = Me.lstPro.FocusedNode(0).ToString
            End If
            ' Opens the function window for the first key of the new chain, "X". It then tags the
            ' window with the full chain so its data rows match.
            OpenNode(GetSubStr(GetSubStr(CStr(fatherNode2.Tag), 2, ","), 1, "&"))
            If Me.ActiveMdiChild IsNot Nothing Then
                If UCase(Me.ActiveMdiChild.Name) <> "FRMDEFAULTNEW" Then
                    Me.ActiveMdiChild.Tag = GetSubStr(CStr(Me.lstPro.FocusedNode.Tag), 2, ",")
                    Data.CurSubPro = Me.ActiveMdiChild.Tag
                End If
            End If
            ' Loads the new item's values into the window, which is the direction OpenDialog uses
            ' after opening.
            Data.UpdateData(False, Me.ActiveMdiChild)
            Data.RunActiveFormFunc(Me.ActiveMdiChild)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds a scheme document for the focused item. Each known function key maps to a fixed
    ''' NodeMid descriptor. When the matching calculation form is active, its values are stored
    ''' first so the scheme uses current inputs. This needs a focused node, and there is no Try
    ''' block here.
    ''' </summary>
    Private Sub iPopFangAn_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iPopFangAn.ItemClick
        Dim NodeName As String = ""
        Dim NodeMid As String = ""
        gstrToFangAnData = ""
        NodeName = GetSubStr(GetSubStr(CStr(Me.lstPro.FocusedNode.Tag), 2, ","), 1, "&")
        ' Keys not listed leave NodeMid empty, which is still passed to AddProItemFromTool.
        Select Case Change2Key(NodeName, False)
            Case "20023", "202108004", "201706001"
                If Me.ActiveMdiChild IsNot Nothing Then
                    If Me.ActiveMdiChild.Name = "frmKouJianJSJ" Then
                        Data.UpdateData(True, Me.ActiveMdiChild)
                    End If
                End If
                If (Change2Key(NodeName, False) = "202108004") Then
                    NodeMid = "a,Abbcah,脚手架工程,落地式盘扣脚手架方案"
                ElseIf (Change2Key(NodeName, False) = "201706001") Then
                    NodeMid = "a,Abbcag,脚手架工程,落地式碗扣脚手架方案"
                Else
                    NodeMid = "a,Abbcac,脚手架工程,落地式扣件脚手架方案"
                End If

            Case "20024", "20025"
                If Me.ActiveMdiChild IsNot Nothing Then
                    If Me.ActiveMdiChild.Name = "frmXuanTiaoJSJ" Then
                        Data.UpdateData(True, Me.ActiveMdiChild)
                    End If
                End If
                If (Change2Key(NodeName, False) = "20024") Then
                    NodeMid = "a,Abbcad,脚手架工程,悬挑式脚手架方案"
                ElseIf (Change2Key(NodeName, False) = "20025") Then
                    NodeMid = "a,Abbcaf,脚手架工程,悬挑式带联梁脚手架"
                End If
            Case "20021"
                If Me.ActiveMdiChild IsNot Nothing Then
                    If Me.ActiveMdiChild.Name = "frmUnloadMatter" Then
                        Data.UpdateData(True, Me.ActiveMdiChild)
                    End If
                End If
                NodeMid = "a,Abbcae,脚手架工程,悬挑式卸料平台"
            ' In this group, keys 202108007, 202108008 and 202108009 pick the "盘扣" descriptor, and
            ' all other keys pick the "扣件" one.
            Case "10034", "10021", "10019", "10020", "202006004", "202108007", "202108008", "202108009"
                If Me.ActiveMdiChild IsNot Nothing Then
                    If Me.ActiveMdiChild.Name = "frmBigBeamCM" Or Me.ActiveMdiChild.Name = "frmSupportBeam" Or Me.ActiveMdiChild.Name = "frmSupportBan" Or Me.ActiveMdiChild.Name = "frmSuportTemplate" Then
                        Data.UpdateData(True, Me.ActiveMdiChild)
                    End If
                End If
                If (Change2Key(NodeName, False) = "202108007" Or Change2Key(NodeName, False) = "202108008" Or Change2Key(NodeName, False) = "202108009") Then
                    NodeMid = "a,Abbacc,模板工程,盘扣式模板支架方案"
                Else
                    NodeMid = "a,Abbacb,模板工程,扣件式模板支架方案"
                End If
            Case "30205"
                If Me.ActiveMdiChild IsNot Nothing Then
                    If Me.ActiveMdiChild.Name = "frmBeamBanTower" Then
                        Data.UpdateData(True, Me.ActiveMdiChild)
                    End If
                End If
                NodeMid = "c,Abbfab,塔吊基础工程,梁板式基础"
            Case "10000"
                If Me.ActiveMdiChild IsNot Nothing Then
                    If Me.ActiveMdiChild.Name = "frmSavageBase" Then
                        Data.UpdateData(True, Me.ActiveMdiChild)
                    End If
                End If
                NodeMid = "c,Abbfac,塔吊基础工程,天然基础"
            Case "30203"
                If Me.ActiveMdiChild IsNot Nothing Then
                    If Me.ActiveMdiChild.Name = "frmShiBeamBase" Then
                        Data.UpdateData(True, Me.ActiveMdiChild)
                    End If
                End If
                NodeMid = "c,Abbfad,塔吊基础工程,桩与十字梁基础"
            Case "10001"
                If Me.ActiveMdiChild IsNot Nothing Then
                    If Me.ActiveMdiChild.Name = "frmPegBase" Then
                        Data.UpdateData(True, Me.ActiveMdiChild)
                    End If
                End If
                NodeMid = "c,Abbfae,塔吊基础工程,四桩与承台基础"
            ' Key 30201 uses the same descriptor as 30205.
            Case "30201"
                If Me.ActiveMdiChild IsNot Nothing Then
                    If Me.ActiveMdiChild.Name = "frmThreePegBase" Then
                        Data.UpdateData(True, Me.ActiveMdiChild)
                    End If
                End If
                NodeMid = "c,Abbfab,塔吊基础工程,梁板式基础"
            Case "30202"
                If Me.ActiveMdiChild IsNot Nothing Then
                    If Me.ActiveMdiChild.Name = "frmOnePegBase" Then
                        Data.UpdateData(True, Me.ActiveMdiChild)
                    End If
                End If
                NodeMid = "c,Abbfag,塔吊基础工程,单桩与承台基础"
        End Select
        ' The focused item becomes the current data context before the scheme node is added. Then
        ' the double-click handler opens the new node.
        Data.CurSubPro = GetSubStr(CStr(Me.lstPro.FocusedNode.Tag), 2, ",")
        Data.setCurProData(Change2Key(NodeName, False))
        Dim fatherNode As TreeListNode = AddProItemFromTool(NodeMid, True, True)
        lstPro_DoubleClick(sender, e)
    End Sub

    ''' <summary>
    ''' Hands the focused node to the upload routine. The Boolean it returns is not used here.
    ''' </summary>
    Private Sub iPopUpload_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iPopUpload.ItemClick
        Dim bl As Boolean = FileUpDown.UploadWebFangan(Me.lstPro.FocusedNode)
    End Sub

    Public Sub OpenDialog(ByVal strTag As String)

        Dim strType As String = GetSubStr(strTag, 1, ",")
        Dim constr As String = GetSubStr(strTag, 2, ",")
        Dim frm As Form
        ' The item left keeps its form's values: they are stored before its window closes below, as
        ' lstPro_DoubleClick does (once closed, it is no longer the active child).
        If strType = "I" AndAlso Me.ActiveMdiChild IsNot Nothing AndAlso Me.ActiveMdiChild.Tag IsNot Nothing Then
            Data.CurSubPro = CStr(Me.ActiveMdiChild.Tag) : Data.UpdateData(True, Me.ActiveMdiChild)
        End If
        For Each frm In Me.MdiChildren
            If Not UCase(frm.Name).Equals("FRMDEFAULTNEW") Then
                frm.Close()
            End If
        Next

        If strType = "I" Then
            ' Each tab closed above chose another, whose item the tree went to: it goes back to this item.
            SelTreeNode(lstPro, Nothing, strTag)

            Dim strBack As String = Data.CurSubPro
            Dim frms As Object = Me.ActiveMdiChild
            ' If closing left no active window, CurSubPro is cleared. Otherwise the remaining
            ' window's values are stored under whatever CurSubPro it currently holds.
            If frms Is Nothing Then
                Data.CurSubPro = ""
            Else
                Data.UpdateData(True, frms)
            End If

            ' CurSubPro is set before OpenNode so the window being opened starts in this item's
            ' context.
            Data.CurSubPro = constr
            Dim strValue As String = GetSubStr(constr, 1, "&")
            OpenNode(strValue)
            frms = Me.ActiveMdiChild
            If Not frms Is Nothing Then
                ' The window Tag gets the full key chain, which DelItem and paste compare against
                ' to find this item's window.
                frms.Tag = constr
                Data.CurSubPro = constr
                Data.UpdateData(False, frms)
                Data.RunActiveFormFunc(frms)
            End If
            BookFast.ClearText()
        End If
    End Sub
    ''' <summary>
    ''' Opens the function window for strKey through MenuInterface and shows its function and window
    ''' names in the status bar. The focused node's caption is recorded as the current file name
    ''' first.
    ''' </summary>
    Public Sub OpenNode(ByVal strKey As String)
        If Not Me.lstPro.FocusedNode Is Nothing Then
            gCurFileName = Me.lstPro.FocusedNode(0).ToString
        End If
        MenuInterface.mnuInterface(Change2Key(strKey, False))
        Me.siPosition.Caption = MdiMain.gFunName
        Me.siDocName.Caption = MdiMain.gFunWinName
        ribbonStatusBar1.Refresh()
    End Sub

End Class
