''' <summary>
''' The picker the home page (frmDefaultNew) opens for a tile: the calculation items under the
''' tile's menu groups (MenuId, e.g. "0,13"), from MenuTable with the rows the tool box shows.
''' Opening an item goes the way of a double click in the tool box: AddProItemFromTool, then
''' OpenDialog.
''' </summary>
Partial Public Class frmSel
    ''' <summary>Comma list of the menu ids whose items are listed.</summary>
    Public MenuId As String

    Private Class MenuItemRow
        Public Mid As String
        Public Name As String
        Public RootMid As String
        Public RootName As String
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>
    ''' The tool box query of frmMainDev.loadTreeNodNew for the current gVersion.
    ''' </summary>
    Public Shared Function MenuSQL() As String
        Select Case CInt(gVersion)
            Case 0
                Return "Select * From MenuTable Where IsVisible=1 And IsJS=1 And Not(mVersion=3) Order By pMenuid,mOrder"
            Case 1, 2
                Return "Select * From MenuTable Where IsVisible=1 And IsJS=1 Order By pMenuid,mOrder"
            Case 4
                Return "Select * From MenuTable Where IsVisible=1 And IsJS=1 And mVersion=2 Order By pMenuid,mOrder"
            Case 5
                Return "Select * From MenuTable Where IsVisible=1 And IsJS=1 And mVersion=3 Order By pMenuid,mOrder"
        End Select
        Return "Select * From MenuTable Where IsVisible=1 And IsJS=1 And (mVersion=1 or mVersion=2 or mVersion=51) Order By pMenuid,mOrder"
    End Function

    ''' <summary>
    ''' Fills the list. Returns False (and shows nothing) when MenuId is empty or has no items.
    ''' </summary>
    Public Function LoadForm() As Boolean
        ListBox1.Items.Clear()
        If MenuId Is Nothing OrElse MenuId = "" Then Return False
        Dim dt As System.Data.DataTable = Nothing
        Try
            dt = GetSQLiteData(sysConn, MenuSQL(), "Table")
        Catch ex As Exception
            dt = Nothing
        End Try
        If dt Is Nothing Then Return False
        For Each it As MenuItemRow In ItemsUnder(dt, MenuId)
            ListBox1.Items.Add(it)
        Next
        Return ListBox1.Items.Count > 0
    End Function

    ''' <summary>
    ''' The function rows (mtype 2) whose chain of parents reaches one of the ids in strIds, in
    ''' table order, each with its top-level group.
    ''' </summary>
    Private Shared Function ItemsUnder(ByVal dt As System.Data.DataTable, ByVal strIds As String) As System.Collections.Generic.List(Of MenuItemRow)
        Dim parent As New System.Collections.Generic.Dictionary(Of String, String)
        Dim caption As New System.Collections.Generic.Dictionary(Of String, String)
        Dim ids() As String = Split(strIds, ",")
        Dim r As System.Data.DataRow
        For Each r In dt.Rows
            parent(r("mid").ToString()) = r("pmenuid").ToString()
            caption(r("mid").ToString()) = If(IsDBNull(r("mshowtext")), "", r("mshowtext").ToString())
        Next
        Dim list As New System.Collections.Generic.List(Of MenuItemRow)
        For Each r In dt.Rows
            If Val(r("mtype").ToString()) <> 2 Then Continue For
            Dim strMid As String = r("mid").ToString()
            Dim p As String = strMid
            Dim blnIn As Boolean = False
            Dim nGuard As Integer = 0
            ' Walk up to the root; the loop guard stops on a table whose parents form a cycle.
            While parent.ContainsKey(p) AndAlso nGuard < 100
                If Array.IndexOf(ids, p) >= 0 Then blnIn = True
                If parent(p) = "" OrElse Not parent.ContainsKey(parent(p)) Then Exit While
                p = parent(p)
                nGuard += 1
            End While
            If Array.IndexOf(ids, p) >= 0 Then blnIn = True
            If blnIn Then
                Dim it As New MenuItemRow
                it.Mid = strMid
                it.Name = caption(strMid)
                it.RootMid = p
                it.RootName = caption(p)
                list.Add(it)
            End If
        Next
        Return list
    End Function

    Private Sub OpenItem()
        Dim it As MenuItemRow = TryCast(ListBox1.SelectedItem, MenuItemRow)
        If it Is Nothing OrElse frmM Is Nothing Then Exit Sub
        ' Same items as in the tool box open directly without a project entry.
        If (it.RootMid = "9" And Not (it.Mid = "10039" Or it.Mid = "10032" Or it.Mid = "10031")) _
            Or it.Mid = "20028" Or it.Mid = "20029" Or it.Mid = "100043" Or it.Mid = "SH10111" Or it.Mid = "000000" Then
            frmM.OpenNode(it.Mid)
            Exit Sub
        End If
        Dim tarStr As String = Change2Key(it.RootMid, True) & "," & Change2Key(it.Mid, True) & "," & it.RootName & "," & it.Name
        Dim pNode As DevExpress.XtraTreeList.Nodes.TreeListNode = frmM.AddProItemFromTool(tarStr, True, False)
        If pNode IsNot Nothing Then
            frmM.OpenDialog(pNode.Tag)
            gstrCaption = pNode(0).ToString()
        End If
    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListBox1.DoubleClick
        Call OpenItem()
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Call OpenItem()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub
End Class
