' Shows a tree of reference entries from the SQLite table 资料表 whose keys start with a catalogue
' code, and loads the selected entry's stored rich-text bytes into a text control. ShowMe stores
' the code in cataCode, builds the tree through loadtvRef, shows the form owned by frmM and
' displays the first top-level node. Node clicks call ShowRef, which looks up Matter by the node's
' key. SaveRef writes the editor content back under the selected node's key. BlnChange is reset to
' False after each load or save.
Imports System.Data.SQLite
Partial Public Class frmRef
    Dim BlnChange As Boolean
    Dim cataCode As String
    Public Sub ShowMe(ByVal pcataCode As String)

        ' Both conditions are the constant True, so the editor is always read-only and the save
        ' button always hidden.
        refBook.frmBookOut.EditMode = IIf(True, TXTextControl.EditMode.ReadOnly, TXTextControl.EditMode.ReadAndSelect)
        btSave.Visible = IIf(True, False, True)
        cataCode = pcataCode
        refBook.frmBookOut.Text = ""
        loadtvRef()
        If Me.Visible = False Then
            Me.Show(frmM)
        End If
        If tvRef.Nodes.Count > 0 Then
            tvRef.SelectedNode = tvRef.Nodes(0)
            ShowRef(tvRef.Nodes(0))
        End If

    End Sub
    Private Sub loadtvRef()


        Dim dt As DataTable
        Dim K As String, txt As String

        Dim tvNode As New TreeNode, tvSubNode As New TreeNode

        If sysConn Is Nothing Then
            Exit Sub
        End If
        ' Quotes are doubled so the code can sit inside the SQL string literal.
        Dim safeCode As String = Replace(cataCode, "'", "''")
        ' Type 1 prefers rows flagged 1 and falls back to all matching rows if there are none.
        ' Type 99 takes every row, and any other type takes rows not flagged 1.
        If gPublicType = 1 Then
            dt = GetSQLiteData(sysConn, "select * from 资料表 where gPublicType=1 and Key Like '" & safeCode & "%' order by key", "Table")
            If dt.Rows.Count = 0 Then
                dt = GetSQLiteData(sysConn, "select * from 资料表 where  Key Like '" & safeCode & "%' order by key", "Table")
            End If
        ElseIf gPublicType = 99 Then
            dt = GetSQLiteData(sysConn, "select * from 资料表 where  Key Like '" & safeCode & "%' order by key", "Table")

        Else
            dt = GetSQLiteData(sysConn, "select * from 资料表 where gPublicType<>1 and Key Like '" & safeCode & "%' order by key", "Table")
        End If

        tvRef.Nodes.Clear()
        ' Rows come sorted by key, so a top-level node is added before the deeper keys that follow
        ' it.
        For iRow As Integer = 0 To dt.Rows.Count - 1
            Try


                K = dt.Rows(iRow).Item("Key").ToString

                txt = dt.Rows(iRow).Item("NodeName").ToString
                ' The key's dot count sets its place: "01" becomes the form title, "01.02" a top
                ' node, and "01.02.03" or deeper a child of the last top node. Each node's name is
                ' "A" plus its key.
                If K.Split(".").Length = 1 Then
                    Me.Text = txt
                ElseIf K.Split(".").Length = 2 Then
                    tvNode = tvRef.Nodes.Add("A" & K, txt, 0, 1)

                    tvSubNode = tvNode
                Else
                    tvNode = tvSubNode.Nodes.Add("A" & K, txt, 0, 1)
                End If
            Catch ex As Exception

            End Try
        Next
        dt.Dispose()

    End Sub
    Public Sub ShowRef(ByVal mNode As TreeNode)
        Dim dt As DataTable

        refBook.ClearText()

        ' Mid drops the leading "A" from the node name to get back the key.
        dt = GetSQLiteData(sysConn, "select MatType,Matter from 资料表 where Key='" & Replace(Mid(mNode.Name, 2), "'", "''") & "'", "Table")
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt.Rows(0).Item("Matter")) Then
                Dim p() As Byte
                p = dt.Rows(0).Item("Matter")
                If p Is Nothing Then
                    refBook.ClearText()

                Else
                    ' The bytes are read in the same stream format that SaveRef writes.
                    refBook.frmBookOut.Load(p, TXTextControl.BinaryStreamType.InternalUnicodeFormat)


                End If
            End If
        End If
        dt.Dispose()

        BlnChange = False
    End Sub
    Private Function SaveRef() As Boolean
        Dim str1 As String
        Dim iRow As Integer
        Dim p() As Byte

        p = Nothing
        Try
            Dim selNode As TreeNode
            selNode = tvRef.SelectedNode
            If selNode Is Nothing Then
                MsgBox("请选定相应的树型目录中的节点！", , "提示！")
                Exit Function
            End If
            str1 = Mid(selNode.Name, 2)
            Dim sqlCmd As New SQLiteCommand
            sqlCmd.Connection = sysConn
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.CommandText = "Update 资料表 Set MatType=@mattype,Matter=@matter where Key=@key"
            sqlCmd.Parameters.Add("@key", DbType.String).Value = str1
            sqlCmd.Parameters.Add("@mattype", DbType.Int32).Value = 0

            ' Save fills p with the editor content in the internal Unicode binary format.
            refBook.frmBookOut.Save(p, TXTextControl.BinaryStreamType.InternalUnicodeFormat)

            sqlCmd.Parameters.Add("@matter", DbType.Binary).Value = p
            ' iRow gets the number of rows changed. A key that matches no row gives 0, but the
            ' success message is still shown.
            iRow = sqlCmd.ExecuteNonQuery()
            sqlCmd.Dispose()
            MessageBox.Show("成功完成保存操作！", "提示！")

            BlnChange = False
            Return True
        Catch ex As Exception
            MessageBox.Show("没有完成保存操作！", "提示！")
            Return False
        End Try

    End Function

    Private Sub tvRef_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles tvRef.MouseDoubleClick
        Dim nodeSpread As TreeViewHitTestInfo
        nodeSpread = tvRef.HitTest(e.X, e.Y)
        ' A double-click on empty space hits no node and is ignored.
        If nodeSpread.Node Is Nothing Then Exit Sub
        ShowRef(nodeSpread.Node)
    End Sub

    Private Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        If False Then SaveRef()
    End Sub

    Private Sub tvRef_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvRef.NodeMouseClick
        ShowRef(e.Node)
        ' The clicked node is selected so that SaveRef saves under its key.
        tvRef.SelectedNode = e.Node
    End Sub
End Class
