' Lets the user browse a tree of table templates, list the filled-in copies saved for the chosen
' template, and view, create, edit, format, preview, print and delete those copies in a
' spreadsheet control. Template definitions come from a password-protected SQLite database in the
' startup folder, while filled-in copies are stored as binary workbook blobs in a per-project
' SQLite database placed next to the project file. Focusing a table node calls LoadTVCell, which
' fills the list through LoadCellList and shows the blank template through LoadCELL; clicking a
' list item loads that saved blob instead. WorkState moves through ShowDir, ShowTab, ShowDoc,
' NewDoc and EditDoc, and SetWorkState turns each value into enabled toolbar buttons and a
' read-only or writable AxCell1. AxCell2 receives a buffer copy of AxCell1 before preview or
' print, so print-only colour and hide changes never reach the displayed workbook.
Imports AxCELL50Lib
Imports System.IO
Imports System.Data.SQLite

Partial Public Class frmViewSafe
    ''' <summary>
    ''' Connection to the template definition database (cell实体表, cell对应表), opened once in
    ''' loadAQSYSDB and closed in the Disposed handler.
    ''' </summary>
    Dim aqSysConn As SQLiteConnection
    ''' <summary>
    ''' Connection to the per-project database holding AQData rows; Nothing while no project file
    ''' exists, and several handlers call loadAQDB again to retry.
    ''' </summary>
    Dim aqConn As SQLiteConnection
    ''' <summary>
    ''' Shared scratch table reused by loadAQSYSDB, biSave, LoadCellList, LoadCELL and CellBoxType,
    ''' so its contents belong to whichever of them ran last.
    ''' </summary>
    Dim dt As DataTable
    ''' <summary>
    ''' Full path of the project database, or an empty string when the project file is missing.
    ''' </summary>
    Dim aqDBPath As String
    ''' <summary>
    ''' Filled by loadAQSYSDB from the mfield column of the first matching cell对应表 row; empty when
    ''' no row matches.
    ''' </summary>
    Dim sysState As String      '代码状态
    ''' <summary>
    ''' When True, LoadCELL passes each loaded blob through EncPage before handing it to AxCell1.
    ''' </summary>
    Dim gEncCell As Boolean     '加密状态
    ''' <summary>
    ''' Index into g_iZoomFactor for the current zoom; kept within 0 to 14 by the zoom handlers.
    ''' </summary>
    Dim m_iCurZoomIndex As Integer
    ''' <summary>
    ''' Fifteen zoom percentages, indices 0 to 14, filled in ascending order by the Load handler.
    ''' </summary>
    Dim g_iZoomFactor(14) As Integer    '记录各页缩放比例
    ''' <summary>
    ''' Current zoom as a fraction (1 = 100%), reapplied whenever a workbook is loaded or a sheet
    ''' becomes current.
    ''' </summary>
    Dim dblScale As Double

    ''' <summary>
    ''' Current mode of the form; every change is followed by SetWorkState so buttons and the grid's
    ''' read-only flag match it.
    ''' </summary>
    Dim WorkState As WorkStateConstant                      '工作状态
    ''' <summary>
    ''' Zero-based current sheet, updated by SheetChanged and CellReadOnly and used as the sheet
    ''' argument by most cell calls.
    ''' </summary>
    Dim curSheet As Long
    ''' <summary>
    ''' Column and row of the current cell, updated by SelChanged and CellReadOnly; DelCellPic and
    ''' CellBoxType act on this cell.
    ''' </summary>
    Dim mcol As Long, mrow As Long
    ''' <summary>
    ''' Selection rectangle corners filled by GetSelectRange in biFont and biAutoFill; they hold
    ''' whatever the last such call returned.
    ''' </summary>
    Dim startRow As Long
    Dim endRow As Long
    Dim startCol As Long
    Dim endCol As Long

    ''' <summary>
    ''' sn of the template shown; it is the key linking AQData rows to their template and is empty
    ''' when a branch node is shown.
    ''' </summary>
    Dim CellSN As String
    ''' <summary>
    ''' Display text of the chosen table node, shown in the caption bar.
    ''' </summary>
    Dim CellName As String
    ''' <summary>
    ''' True while the tree is being built, so focus events raised by node creation neither load
    ''' tables nor prompt to save.
    ''' </summary>
    Dim blnLoad As Boolean
    ''' <summary>
    ''' Appears only in the sheet-limit warning texts; the limit checks in AxCell1_MenuCommand
    ''' compare with 20 directly, so changing this value changes only the message.
    ''' </summary>
    Dim MaxSheetNum As Short

    ''' <summary>
    ''' Initialises zoom steps and grid settings, opens both databases, builds the tree and shows
    ''' the first focused node; the databases must be open before loadCellTree runs, because it
    ''' returns early without a system connection.
    ''' </summary>
    Private Sub frmViewSafe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '设置屏幕缩放值（用于自适应折算表格宽度用）
        g_iZoomFactor(0) = 10
        g_iZoomFactor(1) = 20
        g_iZoomFactor(2) = 30
        g_iZoomFactor(3) = 50
        g_iZoomFactor(4) = 60
        g_iZoomFactor(5) = 70
        g_iZoomFactor(6) = 75
        g_iZoomFactor(7) = 80
        g_iZoomFactor(8) = 85
        g_iZoomFactor(9) = 90
        g_iZoomFactor(10) = 95
        g_iZoomFactor(11) = 100         '默认
        g_iZoomFactor(12) = 120
        g_iZoomFactor(13) = 150
        g_iZoomFactor(14) = 200
        ' Index 11 holds 100, so the grid starts at normal size and each zoom click moves one
        ' entry up or down from here.
        m_iCurZoomIndex = 11
        dblScale = 1         '默认100%
        MaxSheetNum = 20        '默认20页

        ' Each grid control is logged in separately before other calls are made on it.
        AxCell1.Login("示例单位", "<CELL_LICENSE_ID>", "<CELL_LICENSE_KEY>")
        AxCell2.Login("示例单位", "<CELL_LICENSE_ID>", "<CELL_LICENSE_KEY>")
        ' 2052 is the Windows locale identifier for Simplified Chinese, used for the controls'
        ' built-in texts.
        AxCell1.LocalizeControl(2052)
        AxCell2.LocalizeControl(2052)
        ' AxCell1 starts read-only with dragging and range extension off; SetWorkState later
        ' switches read-only off only in the NewDoc and EditDoc states.
        With AxCell1
            .EnableUndo(1)
            .AllowDragdrop = False
            .AllowExtend = False    '不允许鼠标选择单元格（解决加密文件打印问题）
            .AllowSizeColInGrid = False
            .AllowSizeRowInGrid = False
            .SetShowFormula(0)
            .ShowSheetLabel(0, 0)                     '不显示页标签
            ' Sheet index 0 only; other sheets get the scale when AxCell1_SheetChanged makes them
            ' current.
            .SetScreenScale(0, dblScale)
            .WorkbookReadonly = True
        End With
        '加载手册定义库
        loadAQSYSDB()
        '加载手册填写数据库
        loadAQDB()

        ' blnLoad is held True around the recursive build so AfterFocusNode and BeforeFocusNode
        ' ignore the focus changes node creation raises.
        tvCell.Nodes.Clear()
        blnLoad = True
        loadCellTree("", True)
        blnLoad = False
        ' Explicit load after the build, because the focus handler skipped loading while blnLoad
        ' was True.
        LoadTVCell(tvCell.FocusedNode)
        tvCell.SetFocusedNode(tvCell.Nodes.FirstNode)
        tvCell.ExpandAll()
    End Sub

    ''' <summary>
    ''' Opens the project database that sits beside the current project file, creating it first from
    ''' a template file when missing; on a missing project file it leaves aqConn as Nothing, which
    ''' callers test to bail out.
    ''' </summary>
    Private Sub loadAQDB()
        aqConn = New SQLiteConnection

        ' Without a project file there is nowhere to store filled-in tables, so the else branch
        ' clears the path and connection.
        If IO.File.Exists(MdiMain.mstrFileName) Then
            Dim FN As String = IO.Path.GetFileNameWithoutExtension(MdiMain.mstrFileName)       '提取文件名
            ' This keeps the folder up to and including the last folder separator ("\" or "/"):
            ' "C:\x\demo.prj" gives "C:\x\", so the database is "C:\x\demo.aqxcgx".
            Dim mpath As String = MdiMain.mstrFileName.Substring(0, (MdiMain.mstrFileName.LastIndexOfAny({"\"c, "/"c}) + 1))       ' 提取模型所在目录
            aqDBPath = mpath & FN & ".aqxcgx"
            ' A first visit to a project copies the bundled template database so AQData already
            ' exists when later queries run.
            If Not IO.File.Exists(aqDBPath) Then IO.File.Copy(app.path & "\SGJSAQ.dll", aqDBPath)

            aqConn.ConnectionString = "Data Source=" & aqDBPath
            ' The password is set before Open, since the connection needs it to read the file.
            aqConn.SetPassword("<DB_PASSWORD>")
            aqConn.Open()
        Else
            aqDBPath = ""
            aqConn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Opens the template definition database in the startup folder and reads two global flags from
    ''' cell对应表.
    ''' </summary>
    Private Sub loadAQSYSDB()
        aqSysConn = New SQLiteConnection
        aqSysConn.ConnectionString = "Data Source=" & Application.StartupPath & "\SYSDATAAQ.dll"
        aqSysConn.SetPassword("<DB_PASSWORD>")
        aqSysConn.Open()
        ' Both flags are reset first, so they stay at their defaults when the query finds no row
        ' or the remark is null.
        sysState = ""
        gEncCell = False
        If aqSysConn.State = ConnectionState.Open Then
            ' Only the first row returned is used for both flags.
            dt = GetSQLiteData(aqSysConn, "select mfield,remark from cell对应表 where cellsn like '00*'", "Table")
            If dt.Rows.Count > 0 Then
                sysState = dt.Rows(0).Item("mfield").ToString
                If Not IsDBNull(dt.Rows(0).Item("remark")) Then
                    ' Only a remark of exactly "2010" turns on the decoding of stored blobs in
                    ' LoadCELL.
                    If dt.Rows(0).Item("remark").ToString.Equals("2010") Then gEncCell = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recursively adds cell实体表 rows to tvCell: an empty strType reads top-level rows, otherwise
    ''' the children of that sn; bnAll False adds the celltype=1 filter. Each node's Tag is a
    ''' two-string array, element 0 a kind letter ("R" branch, "K" table, "M" for rows whose parent
    ''' is "90") and element 1 the row's sn.
    ''' </summary>
    Private Sub loadCellTree(ByVal strType As String, ByVal bnAll As Boolean, Optional ByVal pNode As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing)
        Dim tlNode As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing
        Dim blnHasChild As Boolean
        Dim dt As DataTable
        Dim strNode As String
        Dim strState As String
        ' Without an open system connection the tree stays empty and the method returns silently.
        If aqSysConn Is Nothing Then
            Exit Sub
        End If

        If Not aqSysConn.State = ConnectionState.Open Then
            Exit Sub
        End If

        With tvCell
            ' Four query variants: with or without the celltype filter, for top-level rows (null
            ' or empty parent) or for children of strType; quotes are doubled before embedding the
            ' sn.
            If bnAll Then
                If strType = "" Then
                    dt = GetSQLiteData(aqSysConn, "select id,sn,name,text,haschild,parent,hastab from cell实体表 where parent is null or parent='' order by id", "Table")
                Else
                    dt = GetSQLiteData(aqSysConn, "select id,sn,name,text,haschild,parent,hastab from cell实体表 where parent='" & Replace(strType, "'", "''") & "' order by id", "Table")
                End If
            Else
                If strType = "" Then
                    dt = GetSQLiteData(aqSysConn, "select id,sn,name,text,haschild,parent,hastab from cell实体表 where celltype=1 and parent is null or parent='' order by id", "Table")
                Else
                    dt = GetSQLiteData(aqSysConn, "select id,sn,name,text,haschild,parent,hastab from cell实体表 where celltype=1 and parent='" & Replace(strType, "'", "''") & "' order by id", "Table")
                End If
            End If

            ' Rows come in id order, so nodes appear in that order under each parent.
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim TTTT(1) As String
                ' A row flagged as having children is shown only if HasChildCell finds at least
                ' one table somewhere below it; otherwise it is skipped so no empty folders
                ' appear.
                If dt.Rows(i).Item("haschild") = True Then
                    blnHasChild = HasChildCell(dt.Rows(i).Item("sn").ToString, bnAll)
                    If blnHasChild = False Then     '如果是有孩子节点，但集中实体表中无孩子节点
                        GoTo next_i
                    Else
                        TTTT(0) = "R"
                        strNode = "close"
                        strState = "open"
                    End If
                Else
                    ' A leaf row is shown only when it carries a table (hastab); plain leaves are
                    ' skipped.
                    If dt.Rows(i).Item("hastab") = True Then
                        TTTT(0) = "K"
                        strNode = "tab"
                        strState = "tab"
                    Else
                        GoTo next_i
                    End If
                End If

                ' The text column is the caption, falling back to name when text is null or empty.
                Dim CellText As String
                If IsDBNull(dt.Rows(i).Item("text")) Then
                    CellText = dt.Rows(i).Item("name")
                Else
                    CellText = IIf(dt.Rows(i).Item("text") = "", dt.Rows(i).Item("name"), dt.Rows(i).Item("text"))
                End If

                ' Rows with a null, empty or "90" parent are appended at root level with image 0;
                ' any other parent attaches the node under pNode with image 2.
                If IsDBNull(dt.Rows(i).Item("Parent")) Then
                    tlNode = .AppendNode(New Object() {CellText}, -1)
                    tlNode.ImageIndex = 0
                    TTTT(1) = dt.Rows(i).Item("sn")
                    tlNode.Tag = TTTT
                Else
                    If dt.Rows(i).Item("Parent") = "" Then
                        tlNode = .AppendNode(New Object() {CellText}, -1)
                        tlNode.ImageIndex = 0
                        TTTT(1) = dt.Rows(i).Item("sn")
                        tlNode.Tag = TTTT
                    ElseIf dt.Rows(i).Item("Parent") = "90" Then
                        tlNode = .AppendNode(New Object() {CellText}, -1)
                        tlNode.ImageIndex = 0
                        TTTT(0) = "M"
                        TTTT(1) = dt.Rows(i).Item("sn")
                        tlNode.Tag = TTTT
                    Else
                        ' pNode is the node created for the parent row by the calling level of
                        ' this recursion.
                        tlNode = .AppendNode(New Object() {CellText}, pNode)
                        tlNode.ImageIndex = 2
                        tlNode.SelectImageIndex = 2
                        TTTT(1) = dt.Rows(i).Item("sn")
                        tlNode.Tag = TTTT
                    End If
                End If
                ' Recursion passes this row's sn as the new parent filter and the just-created
                ' node as the attach point.
                If dt.Rows(i).Item("haschild") = True Then
                    loadCellTree(dt.Rows(i).Item("sn"), bnAll, tlNode)
                End If
next_i:
            Next
        End With
    End Sub

    ''' <summary>
    ''' Reports whether the node with this sn has a table (hasTab=1) anywhere below it, checking
    ''' direct children first and then descending depth-first through children that have their own
    ''' children; it stops at the first hit. With bnAll False only celltype=1 rows count.
    ''' </summary>
    Private Function HasChildCell(ByVal SN As String, ByVal bnAll As Boolean) As Boolean
        If aqSysConn Is Nothing Then
            Return False
        End If

        If Not aqSysConn.State = ConnectionState.Open Then
            Return False
        End If

        HasChildCell = False
        Dim strSQL As String = " from [cell实体表] where parent='" & Replace(SN, "'", "''") & "' "
        Dim strBnAll As String
        If bnAll Then
            strBnAll = ""
        Else
            strBnAll = " and celltype=1 "
        End If
        ' Counts direct children carrying a table; Val turns the returned text into a number, so
        ' an empty result counts as 0.
        Dim sSQL As String = GetSQLiteString(aqSysConn, "select count(*) as cNum " & strSQL & " and hasTab=1 " & strBnAll)
        If Val(sSQL) > 0 Then
            HasChildCell = True
        Else
            ' No direct table child, so each child that has children is searched recursively; the
            ' function returns True as soon as one branch finds a table.
            Dim dt As DataTable = GetSQLiteData(aqSysConn, "select sn,haschild " & strSQL & " and haschild=1", "Table")
            Dim i As Integer
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    If HasChildCell(dt.Rows(i).Item("sn").ToString, bnAll) Then
                        HasChildCell = True
                        Exit Function
                    End If
                Next
            End If
        End If
    End Function

    ''' <summary>
    ''' Closes and releases both connections when the form goes away; aqConn is tested for Nothing
    ''' because no project database may have been opened.
    ''' </summary>
    Private Sub frmViewSafe_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If aqSysConn.State = ConnectionState.Open Then aqSysConn.Close()
        aqSysConn.Dispose()
        If aqConn IsNot Nothing Then
            If aqConn.State = ConnectionState.Open Then aqConn.Close()
            aqConn.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Starts a new filled-in copy: the blank template is reloaded into the grid and the NewDoc
    ''' state makes it writable.
    ''' </summary>
    Private Sub biAdd_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biAdd.ItemClick
        WorkState = WorkStateConstant.WS_NewDoc     '状态-新建
        LoadCELL(0)
        SetWorkState(WorkState)
    End Sub

    ''' <summary>
    ''' Switches the currently shown saved copy to editable; SaveData later updates the row whose id
    ''' is in the selected list item.
    ''' </summary>
    Private Sub biEdit_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biEdit.ItemClick
        WorkState = WorkStateConstant.WS_EditDoc     '状态-编辑
        SetWorkState(WorkState)
    End Sub

    ''' <summary>
    ''' Deletes the selected saved copy after confirmation; the first list column holds the AQData
    ''' id and the second the name shown in the prompt.
    ''' </summary>
    Private Sub biDel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biDel.ItemClick
        If lvCell.SelectedItems.Count = 0 Then Exit Sub
        If MsgBox("是否删除 " & lvCell.SelectedItems(0).SubItems(1).Text & " 表格吗?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "删除") = MsgBoxResult.Yes Then
            ' The id text goes through Val so only a number reaches the SQL text.
            Dim i As Integer = DoSQLiteCommand(aqConn, "Delete From AQData Where id=" & Val(lvCell.SelectedItems(0).Text))
            lvCell.Items.Remove(lvCell.SelectedItems(0))
            ' With the list emptied nothing is left to delete or edit, so both buttons are
            ' disabled.
            If lvCell.Items.Count = 0 Then
                biDel.Enabled = False
                biEdit.Enabled = False
            Else
                biDel.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the grid to the project database through SaveData, then updates the list to match and
    ''' returns to the ShowDoc state.
    ''' </summary>
    Private Sub biSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biSave.ItemClick
        ' Retries opening the project database, since it may have been missing when the form
        ' loaded.
        If aqConn Is Nothing Then
            Call loadAQDB()
            If aqConn Is Nothing Then
                Exit Sub
            End If
        End If

        If Not aqConn.State = ConnectionState.Open Then
            Exit Sub
        End If

        Try
            If SaveData() Then
                If WorkState = WorkStateConstant.WS_NewDoc Then
                    ' After an insert the newest row (highest id) is read back so the list shows
                    ' the id the database assigned.
                    dt = GetSQLiteData(aqConn, "Select * From AQData Order by id desc limit 1", "Table")
                    If dt.Rows.Count > 0 Then
                        Dim itm As ListViewItem = lvCell.Items.Add(dt.Rows(0).Item("id"))
                        If IsDBNull(dt.Rows(0).Item("fname")) Then
                            itm.SubItems.Add("")
                        Else
                            itm.SubItems.Add(dt.Rows(0).Item("fname").ToString)
                        End If
                        itm.SubItems.Add(dt.Rows(0).Item("fdate").ToString)
                        itm.Selected = True
                        itm.Focused = True
                    End If
                ElseIf WorkState = WorkStateConstant.WS_EditDoc Then
                    ' After an update only the date column changes, so just fdate is read back for
                    ' the selected row.
                    Dim iDate As String = GetSQLiteString(aqConn, "Select fdate from AQData where id=" & Val(lvCell.SelectedItems(0).SubItems.Item(0).Text))
                    If lvCell.SelectedItems.Count > 0 Then
                        lvCell.SelectedItems(0).SubItems.Item(2).Text = iDate
                    End If
                End If
                ' A successful save in either mode ends in the read-only ShowDoc state with delete
                ' enabled.
                WorkState = WorkStateConstant.WS_ShowDoc       '状态-查看
                SetWorkState(WorkState)
                biDel.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the grid workbook as a blob: an UPDATE of the selected row in EditDoc, an INSERT of a
    ''' new named row for CellSN in NewDoc, and False in any other state. It returns False when the
    ''' user cancels the name prompt or any step throws, after showing the error.
    ''' </summary>
    Private Function SaveData() As Boolean
        '行：短整数型 0-65536，Integer
        '列：Integer 0-256
        Dim strSQL As String = ""
        Dim mfname As String = ""
        Dim dB() As Byte = Nothing
        Try
            ' SaveEdit commits any cell still being typed in, so its text is part of the saved
            ' buffer.
            AxCell1.SaveEdit()
            ' The saved workbook is reset to the first sheet, cell (1,1) and scroll origin, so it
            ' opens at the top-left when loaded again.
            AxCell1.MoveToCell(1, 1)
            AxCell1.SetCurSheet(0)
            AxCell1.SetLeftCol(0)
            AxCell1.SetTopRow(0)
            Dim cmd As New SQLiteCommand()
            cmd.Connection = aqConn
            cmd.CommandType = CommandType.Text
            If WorkState = WorkStateConstant.WS_EditDoc Then
                cmd.CommandText = "Update [AQData] Set [file]=@ffile,fdate=@fdate Where id=" & Val(lvCell.SelectedItems(0).Text)
            ElseIf WorkState = WorkStateConstant.WS_NewDoc Then
                ' Suggests the next name by taking the trailing digits of each listed name and
                ' adding 1 to the largest; e.g. names "表1" and "A007" give digits "1" and "007",
                ' the maximum 7, and the suggestion Format(8,"00#") = "008".
                Dim ff As Integer = 0
                For i As Integer = 0 To lvCell.Items.Count - 1
                    strSQL = lvCell.Items(i).SubItems.Item(1).Text
                    Dim tns As String = ""
                    Dim la As Integer = strSQL.Length
                    If la > 0 Then
                        For j As Integer = la To 1 Step -1
                            If IsNumeric(strSQL.Chars(j - 1)) Then
                                tns = strSQL.Chars(j - 1) & tns
                            Else
                                Exit For
                            End If
                        Next
                    End If
                    If Val(ff) < Val(tns) Then ff = Val(tns)
                Next
                ff = ff + 1

                ' The user may replace the suggestion; any non-empty text is accepted as the name.
                mfname = InputBox("请输入新表的名称", "安全表格", Format(ff, "00#"))
                ' InputBox returns an empty string on cancel, so nothing is written in that case.
                If mfname = "" Then
                    SaveData = False
                    Exit Function
                End If
                ' Square brackets quote the column named file in SQL.
                cmd.CommandText = "Insert Into [AQData] (sn,fname,[file],fdate) Values (@sn,@fname,@ffile,@fdate)"
                cmd.Parameters.Add("@sn", System.Data.DbType.String).Value = CellSN
                cmd.Parameters.Add("@fname", System.Data.DbType.String).Value = mfname
            Else
                Return False
            End If

            ' SaveToBuffer fills dB with the whole workbook, which is stored in the file column
            ' and later read back by LoadCELL.
            AxCell1.SaveToBuffer(dB)
            cmd.Parameters.Add("@ffile", System.Data.DbType.Binary).Value = dB
            cmd.Parameters.Add("@fdate", System.Data.DbType.DateTime).Value = Date.Now
            ' The two shared parameters are added after the branch, so both the UPDATE and INSERT
            ' texts rely on @ffile and @fdate being present.
            Dim iRows As Integer = cmd.ExecuteNonQuery()
            cmd.Dispose()
            SaveData = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            SaveData = False
        End Try
    End Function

    '获取可见单元格的内容
    Private Function GetCellData(ByVal Col As Long, ByVal Row As Long, ByVal sheet As Long) As Object
        Dim vRet
        ' Type 1 reads text and type 2 a number; for any other type vRet is never assigned and the
        ' function returns Nothing.
        Select Case AxCell1.GetCellDataType(Col, Row, sheet)
            Case 1
                vRet = AxCell1.GetCellString(Col, Row, sheet)
            Case 2
                vRet = AxCell1.GetCellDouble(Col, Row, sheet)
        End Select
        Return vRet
    End Function

    ''' <summary>
    ''' Renames the selected saved copy in AQData and stamps fdate with the current time as text;
    ''' the list name changes only when at least one row was updated.
    ''' </summary>
    Private Sub biRename_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biRename.ItemClick
        Try
            Dim oldName As String = lvCell.SelectedItems(0).SubItems.Item(1).Text
            Dim newName As String = InputBox("请输入新表的名称", "安全表格", oldName)
            If newName = "" Then Exit Sub
            ' Quotes in the new name are doubled before being embedded in the SQL text.
            Dim Ii = DoSQLiteCommand(aqConn, "Update AQData Set fname='" & Replace(newName, "'", "''") & "',fdate='" & CStr(Date.Now) & "' Where ID=" & Val(lvCell.SelectedItems(0).Text))
            If Ii > 0 Then
                lvCell.SelectedItems(0).SubItems.Item(1).Text = newName
            End If
        Catch ex As Exception
            ' Any error, such as having no selected item, is caught and dropped without a message.
            Dim msg As String = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Previews the current sheet from a copy of the workbook in AxCell2 so the print preparation
    ''' leaves AxCell1 unchanged.
    ''' </summary>
    Private Sub biPreview_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biPreview.ItemClick
        '先复制一份
        Dim buf As Object
        buf = Nothing
        With AxCell2
            ' The buffer round trip copies the full workbook from AxCell1 into AxCell2.
            AxCell1.SaveToBuffer(buf)
            .ReadFromBuffer(buf)
            setTaoDa()
            Dim lSheet As Integer
            Dim l As Integer, h As Integer
            ' Every cell of every sheet gets the white palette entry as background, removing
            ' on-screen fills from the printout.
            For lSheet = 0 To .GetTotalSheets() - 1
                For h = 1 To .GetRows(lSheet)
                    For l = 1 To .GetCols(lSheet)
                        .SetCellBackColor(l, h, lSheet, .FindColorIndex(&HFFFFFF, 0))
                    Next
                Next
            Next
            .RdonlyCellColor = &HFFFFFF         '只读单元格为白色，不显示撤消色
            .WorkbookReadonly = False
            ' The comments give the option meanings; curSheet chooses which sheet the preview
            ' opens on.
            .PrintSetSheetOpt(2)        '设置 PRINT_CUR_SHEET，只预览当前表页
            .PrintSetPrintRange(0, 0)   '当前行列,lngLeft, lngTop
            .PrintPreview(1, curSheet)
        End With
    End Sub

    ''' <summary>
    ''' Prepares AxCell2 for printing according to the biTaoda toggle: when checked, cells whose
    ''' input mode is 5 are marked print-hidden and every other cell print-visible, and the first
    ''' PrintPara argument is 0; when unchecked the argument is 1 and hide flags are left as they
    ''' came from the copy.
    ''' </summary>
    Private Sub setTaoDa()
        With AxCell2
            If biTaoda.Checked = True Then
                Dim lSheet As Long, lRow As Long, lCol As Long
                For lSheet = 0 To .GetTotalSheets() - 1
                    For lRow = 1 To .GetRows(lSheet)
                        For lCol = 1 To .GetCols(lSheet)
                            ' IIf maps input mode 5 to hide flag 1 and any other mode to 0.
                            .SetCellPrintHide(lCol, lRow, lSheet, IIf(.GetCellInput(lCol, lRow, lSheet) = 5, 1, 0))
                        Next
                    Next
                Next
                .PrintPara(0, 0, 0, 0)
            Else
                .PrintPara(1, 0, 0, 0)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Prints from a buffer copy in AxCell2 with the printer dialog shown, for the same reason as
    ''' the preview.
    ''' </summary>
    Private Sub biPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biPrint.ItemClick
        '先复制一份
        Dim buf As Object
        buf = Nothing
        AxCell1.SaveToBuffer(buf)
        AxCell2.ReadFromBuffer(buf)
        Call printCell(1)
    End Sub

    ''' <summary>
    ''' Applies the biTaoda setting, whitens every cell background and prints AxCell2; withDlg 1
    ''' prints curSheet through the dialog, any other value prints only the current sheet straight
    ''' to the default printer.
    ''' </summary>
    Private Sub printCell(ByVal withDlg As Long)
        With AxCell2
            Call setTaoDa()
            Dim lSheet As Integer
            Dim l As Integer, h As Integer
            For lSheet = 0 To .GetTotalSheets() - 1
                For h = 1 To .GetRows(lSheet)
                    For l = 1 To .GetCols(lSheet)
                        .SetCellBackColor(l, h, lSheet, .FindColorIndex(&HFFFFFF, 0))
                    Next
                Next
            Next
            .RdonlyCellColor = &HFFFFFF         '只读单元格为白色，不显示撤消色
            .WorkbookReadonly = False           '只读状态设置
            .PrintSetDefaultPrinter()
            ' Only the value 1 selects the dialog path; biPrint always passes 1.
            If withDlg = 1 Then
                .PrintSheet(1, curSheet)        'DLG
            Else
                .PrintSetPrintRange(0, 0)
                .PrintSetSheetOpt(2)            'PRINT_CUR_SHEET,print current sheet only
                .PrintSheet(0, 0)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Steps one entry down the zoom table, stopping at index 0; e.g. from index 11 (100) to 10,
    ''' giving dblScale 95/100 = 0.95.
    ''' </summary>
    Private Sub miZoomout_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miZoomout.ItemClick
        ' REMARK: 缩小
        Dim iPrevZoomIndex As Integer
        iPrevZoomIndex = m_iCurZoomIndex - 1
        If iPrevZoomIndex < 0 Then
            iPrevZoomIndex = 0
        End If
        m_iCurZoomIndex = iPrevZoomIndex
        dblScale = g_iZoomFactor(m_iCurZoomIndex) / 100
        ' The new scale is applied to the current sheet only; other sheets pick it up in
        ' SheetChanged.
        AxCell1.SetScreenScale(AxCell1.GetCurSheet(), dblScale)
        SaveScreenScale(dblScale)
    End Sub

    ''' <summary>
    ''' Steps one entry up the zoom table, stopping at the last index; e.g. from 11 to 12 gives
    ''' 120/100 = 1.2, and at 14 (200) further clicks change nothing.
    ''' </summary>
    Private Sub miZoomin_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miZoomin.ItemClick
        Dim iAftZoomIndex As Integer
        iAftZoomIndex = m_iCurZoomIndex + 1
        If iAftZoomIndex > UBound(g_iZoomFactor) Then
            iAftZoomIndex = UBound(g_iZoomFactor)
        End If
        m_iCurZoomIndex = iAftZoomIndex
        dblScale = g_iZoomFactor(m_iCurZoomIndex) / 100
        AxCell1.SetScreenScale(AxCell1.GetCurSheet(), dblScale)
        SaveScreenScale(dblScale)
    End Sub

    ''' <summary>
    ''' Records the scale and resets scroll bars and column labels on the current sheet; the top
    ''' label is shown and then hidden, so it ends up hidden.
    ''' </summary>
    Private Sub SaveScreenScale(ByVal mScale As Double)
        dblScale = mScale
        With AxCell1
            .ShowHScroll(1, .GetCurSheet())     '水平滚动条
            .ShowVScroll(1, .GetCurSheet())     '垂直滚动条
            .ShowTopLabel(1, .GetCurSheet())
            .ShowTopLabel(0, .GetCurSheet())
        End With
    End Sub

    ''' <summary>
    ''' Opens a font dialog seeded from the first selected cell and applies the chosen font, size,
    ''' style and colour to every selected cell whose input mode is not 5.
    ''' </summary>
    Private Sub biFont_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biFont.ItemClick
        With AxCell1
            If .WorkbookReadonly Then
                MsgBox("只读状态，不能修改", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' Only the top-left cell of the selection seeds the dialog.
            Call .GetSelectRange(startCol, startRow, endCol, endRow)
            Dim mFont As Long = .GetCellFont(startCol, startRow, curSheet)
            Dim mFontSize As Long = .GetCellFontSize(startCol, startRow, .GetCurSheet())
            Dim mStyle As Long = .GetCellFontStyle(startCol, startRow, .GetCurSheet())
            Dim tmpFontStyle As FontStyle = FontStyle.Regular      '使用缺省字形, 可选择下列样式
            ' The grid's style value is a bit set: 2 bold, 4 italic, 8 underline, 16 strikeout;
            ' e.g. 10 becomes Bold plus Underline.
            If (mStyle And 2) = 2 Then
                tmpFontStyle = tmpFontStyle + FontStyle.Bold        '粗黑
            End If
            If (mStyle And 4) = 4 Then
                tmpFontStyle = tmpFontStyle + FontStyle.Italic      '斜体
            End If
            If (mStyle And 8) = 8 Then
                tmpFontStyle = tmpFontStyle + FontStyle.Underline       '下划线
            End If
            If (mStyle And 16) = 16 Then
                tmpFontStyle = tmpFontStyle + FontStyle.Strikeout       '删除线
            End If
            Dim sFontName As String = .GetFontName(mFont)
            Dim m_Font As New Font(sFontName, mFontSize, tmpFontStyle, GraphicsUnit.Point)

            '接下来我们构造字体对话框
            With FontDialog1
                '显示"效果"控件组
                .ShowEffects = True
                '显示"颜色"控件
                .ShowColor = True
                ' Text colour is a palette index with -1 treated as index 0; GetColor turns the
                ' index into a Win32 RGB value the dialog can show.
                Dim txtColor As Integer = AxCell1.GetCellTextColor(startCol, startRow, curSheet)
                If txtColor = -1 Then txtColor = 0
                .Color = ColorTranslator.FromWin32(AxCell1.GetColor(txtColor))
                .Font = m_Font
                Dim result As DialogResult
                result = .ShowDialog
                If result = DialogResult.Cancel Then Exit Sub
                Dim curColor As Long = ColorTranslator.ToWin32(.Color)
                Dim mFontStyle As System.Drawing.FontStyle
                mFontStyle = .Font.Style        '取得字体类型
                '设置字型
                mStyle = IIf((mFontStyle And System.Drawing.FontStyle.Strikeout) = System.Drawing.FontStyle.Strikeout, 16, 0) + IIf((mFontStyle And System.Drawing.FontStyle.Underline) = System.Drawing.FontStyle.Underline, 8, 0) + IIf((mFontStyle And System.Drawing.FontStyle.Italic) = System.Drawing.FontStyle.Italic, 4, 0) + IIf((mFontStyle And System.Drawing.FontStyle.Bold) = System.Drawing.FontStyle.Bold, 2, 0)
                ' mStyle has just been rebuilt from the dialog using the same bit values read
                ' earlier, e.g. bold italic gives 2 + 4 = 6.
                sFontName = .Font.Name      '字体名
                mFontSize = .Font.Size      '字体大小

                Dim lRow As Long
                Dim lCol As Long
                Dim oCell As Long = 0       '记录修改个数
                '遍历所有选中的单元格，并设置字体
                With AxCell1
                    ' Walks the selection cell by cell; GetNextSelectedCell returns 1 once no
                    ' cells remain, which ends the loop after the last cell is handled.
                    Call .GetFirstSelectedCell(lCol, lRow)
                    Do
                        ' Cells with input mode 5 are the ones CellReadOnly treats as not
                        ' editable, so they keep their formatting.
                        If .GetCellInput(lCol, lRow, curSheet) <> 5 Then
                            .SetCellTextColor(lCol, lRow, curSheet, .FindColorIndex(curColor, 1))       '设置字体颜色
                            .SetCellFont(lCol, lRow, curSheet, .FindFontIndex(sFontName, 1))            '设置字体名称
                            .SetCellFontSize(lCol, lRow, curSheet, mFontSize)                           '设置字体大小
                            .SetCellFontStyle(lCol, lRow, curSheet, mStyle)                             '设置字体类型
                            oCell = oCell + 1
                        End If
                    Loop While .GetNextSelectedCell(lCol, lRow) <> 1
                    .ReDraw()
                End With
            End With
        End With
    End Sub

    ''' <summary>
    ''' Applies a chosen text colour to each editable selected cell; CellReadOnly also refreshes
    ''' mcol, mrow and curSheet, which seed the dialog here.
    ''' </summary>
    Private Sub biFontColor_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biFontColor.ItemClick
        If CellReadOnly() Then Exit Sub
        With AxCell1
            ' A palette index of -1 is treated as 0 before being converted to RGB for the dialog.
            Dim curColor As Integer = .GetCellTextColor(mcol, mrow, curSheet)
            If curColor = -1 Then curColor = 0
            Dim rgbColor As Integer = .GetColor(curColor)
            ColorDialog1.Color = ColorTranslator.FromWin32(rgbColor)    '转换颜色值
            ColorDialog1.AllowFullOpen = True
            Dim result As DialogResult = ColorDialog1.ShowDialog
            If result = DialogResult.Cancel Then Exit Sub
            ' The RGB choice is turned back into a palette entry per cell through FindColorIndex.
            curColor = ColorTranslator.ToWin32(ColorDialog1.Color)
            Dim lRow As Long
            Dim lCol As Long
            '遍历所有选中的单元格，并设置字体颜色
            Call .GetFirstSelectedCell(lCol, lRow)
            Do
                If .GetCellInput(lCol, lRow, curSheet) <> 5 Then
                    .SetCellTextColor(lCol, lRow, curSheet, .FindColorIndex(curColor, 1))
                End If
            Loop While .GetNextSelectedCell(lCol, lRow) <> 1
            .ReDraw()
        End With
    End Sub

    ''' <summary>
    ''' Toggles automatic font shrinking over the whole selection rectangle, choosing on or off from
    ''' the current state of its top-left cell so all cells end up the same.
    ''' </summary>
    Private Sub biAutoFill_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biAutoFill.ItemClick
        If CellReadOnly() Then Exit Sub
        With AxCell1
            Call .GetSelectRange(startCol, startRow, endCol, endRow)
            Dim bnCheck As Long
            Dim lCol As Long, lRow As Long
            ' If the first cell already shrinks, the whole range is switched off; otherwise it is
            ' switched on, and the toolbar check follows.
            If .IsCellFontAutoZoom(startCol, startRow, curSheet) Then       '取消自动缩小
                bnCheck = 0
                biAutoFill.Checked = False
            Else                                                            '设置自动缩小
                bnCheck = 1
                biAutoFill.Checked = True
            End If
            For lCol = startCol To endCol
                For lRow = startRow To endRow
                    Call .SetCellFontAutoZoom(lCol, lRow, curSheet, bnCheck)
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Inserts a picture into the current cell unless the grid is read-only or the cell's input
    ''' mode is 5; On Error sends any failure to the end of the method.
    ''' </summary>
    Private Sub biInsertPic_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biInsertPic.ItemClick
        On Error GoTo EndSub
        If CellReadOnly() Then Exit Sub
        If AxCell1.GetCellInput(mcol, mrow, curSheet) = 5 Then
            MsgBox("请选择要插入的单元格！", MsgBoxStyle.Information, "插入图片")
            Exit Sub
        End If
        AxCell1.SetCellImageDlg()        '根据设置的图片个数（默认为3个）弹出对话框供选择
        ' The cell is set back to a normal cell after the image dialog.
        AxCell1.SetNormalCell(AxCell1.GetCurrentCol(), AxCell1.GetCurrentRow(), AxCell1.GetCurSheet())
EndSub:
    End Sub

    ''' <summary>
    ''' Toggles wrapping on the whole selection based on the first selected cell: if its text style
    ''' is not 2 every selected cell becomes 2 (wrap), otherwise every one becomes 1.
    ''' </summary>
    Private Sub biWrap_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biWrap.ItemClick
        Dim tmpCol As Long, tmpRow As Long, mType As Long

        On Error GoTo EndSub
        If CellReadOnly() Then Exit Sub
        If biWrap.Checked = True Then
            mType = 2    '自动换行
        Else
            mType = 1      '禁止换行
        End If
        AxCell1.GetFirstSelectedCell(tmpCol, tmpRow)
        Dim oResult As Integer
        ' The style is read only once, so a mixed selection is made uniform rather than each cell
        ' being flipped.
        oResult = AxCell1.GetCellTextStyle(tmpCol, tmpRow, curSheet)
        Do
            AxCell1.SetCellTextStyle(tmpCol, tmpRow, curSheet, IIf(oResult <> 2, 2, 1))
        Loop While AxCell1.GetNextSelectedCell(tmpCol, tmpRow) <> 1
        AxCell1.ReDraw()
EndSub:
    End Sub

    ''' <summary>
    ''' The three horizontal buttons share mnuAli_Click with indices 0 left, 1 centre, 2 right.
    ''' </summary>
    Private Sub biHL_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biHL.ItemClick
        mnuAli_Click(0)
    End Sub

    Private Sub biHC_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biHC.ItemClick
        mnuAli_Click(1)
    End Sub

    Private Sub biHR_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biHR.ItemClick
        mnuAli_Click(2)
    End Sub

    '对齐方式：1左 2右 4水平居中
    Private Sub mnuAli_Click(ByVal Index As Integer)
        On Error GoTo EndSub
        Dim mstyle As Long
        Dim tmpCol As Long, tmpRow As Long
        If CellReadOnly() Then MsgBox("只读状态，不能修改", MsgBoxStyle.Critical) : Exit Sub
        With AxCell1
            ' Each branch adds the wanted horizontal bit if missing and subtracts the other two if
            ' set, re-reading the value before each change; e.g. 10 (right 2 + top 8) asked for
            ' left becomes 11, then 9, keeping the vertical bit.
            Select Case Index
                Case 0'水平左对齐
                    .GetFirstSelectedCell(tmpCol, tmpRow)
                    Do
                        mstyle = .GetCellAlign(tmpCol, tmpRow, curSheet)
                        If Not ((mstyle And 1) = 1) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) + 1)
                        If ((mstyle And 4) = 4) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) - 4)
                        If ((mstyle And 2) = 2) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) - 2)
                    Loop While .GetNextSelectedCell(tmpCol, tmpRow) <> 1

                Case 1'水平居中
                    .GetFirstSelectedCell(tmpCol, tmpRow)
                    Do
                        mstyle = .GetCellAlign(tmpCol, tmpRow, curSheet)
                        If Not ((mstyle And 4) = 4) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) + 4)
                        If ((mstyle And 1) = 1) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) - 1)
                        If ((mstyle And 2) = 2) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) - 2)
                    Loop While .GetNextSelectedCell(tmpCol, tmpRow) <> 1

                Case 2'水平右对齐
                    .GetFirstSelectedCell(tmpCol, tmpRow)
                    Do
                        mstyle = .GetCellAlign(tmpCol, tmpRow, curSheet)
                        If Not ((mstyle And 2) = 2) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) + 2)
                        If ((mstyle And 1) = 1) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) - 1)
                        If ((mstyle And 4) = 4) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) - 4)
                    Loop While .GetNextSelectedCell(tmpCol, tmpRow) <> 1
            End Select
            .ReDraw()
        End With
EndSub:
    End Sub

    Private Sub biVT_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biVT.ItemClick
        ' The three vertical buttons share mnuV_Click with indices 0 top, 1 centre, 2 bottom.
        mnuV_Click(0)
    End Sub

    Private Sub biVM_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biVM.ItemClick
        mnuV_Click(1)
    End Sub

    Private Sub biVB_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles biVB.ItemClick
        mnuV_Click(2)
    End Sub

    '对齐方式：8顶端 16底端 32垂直居中
    Private Sub mnuV_Click(ByVal Index As Integer)
        On Error GoTo EndSub
        Dim mstyle As Long
        Dim tmpCol As Long, tmpRow As Long
        If CellReadOnly() Then MsgBox("只读状态，不能修改", MsgBoxStyle.Critical) : Exit Sub
        With AxCell1
            ' Same add-and-subtract pattern on the vertical bits 8, 16 and 32; e.g. 17 (left 1 +
            ' bottom 16) asked for top becomes 25, then 9, keeping the horizontal bit.
            Select Case Index
                Case 0'垂直顶端对齐
                    .GetFirstSelectedCell(tmpCol, tmpRow)
                    Do
                        mstyle = .GetCellAlign(tmpCol, tmpRow, curSheet)
                        If Not ((mstyle And 8) = 8) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) + 8)
                        If ((mstyle And 16) = 16) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) - 16)
                        If ((mstyle And 32) = 32) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) - 32)
                    Loop While .GetNextSelectedCell(tmpCol, tmpRow) <> 1

                Case 1'垂直居中
                    .GetFirstSelectedCell(tmpCol, tmpRow)
                    Do
                        mstyle = .GetCellAlign(tmpCol, tmpRow, curSheet)
                        If Not ((mstyle And 32) = 32) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) + 32)
                        If ((mstyle And 8) = 8) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) - 8)
                        If ((mstyle And 16) = 16) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) - 16)
                    Loop While .GetNextSelectedCell(tmpCol, tmpRow) <> 1

                Case 2'底端对齐
                    .GetFirstSelectedCell(tmpCol, tmpRow)
                    Do
                        mstyle = .GetCellAlign(tmpCol, tmpRow, curSheet)
                        If Not ((mstyle And 16) = 16) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) + 16)
                        If ((mstyle And 8) = 8) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) - 8)
                        If ((mstyle And 32) = 32) Then .SetCellAlign(tmpCol, tmpRow, curSheet, .GetCellAlign(tmpCol, tmpRow, curSheet) - 32)
                    Loop While .GetNextSelectedCell(tmpCol, tmpRow) <> 1
            End Select
            .ReDraw()
        End With
EndSub:
    End Sub

    ''' <summary>
    ''' Collapsed nodes use image 0 and expanded ones image 1, for both the normal and the selected
    ''' icon.
    ''' </summary>
    Private Sub tvCell_AfterCollapse(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.NodeEventArgs) Handles tvCell.AfterCollapse
        e.Node.ImageIndex = 0
        If e.Node.Selected Then
            e.Node.SelectImageIndex = 0
        End If
    End Sub

    Private Sub tvCell_AfterExpand(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.NodeEventArgs) Handles tvCell.AfterExpand
        e.Node.ImageIndex = 1
        If e.Node.Selected Then
            e.Node.SelectImageIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Branch nodes only refresh their selected icon here; table ("K") nodes reload the grid and
    ''' list unless the tree is still being built, so focusing a branch leaves the last table shown.
    ''' </summary>
    Private Sub tvCell_AfterFocusNode(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.NodeEventArgs) Handles tvCell.AfterFocusNode
        If e.Node.Tag(0) <> "K" Then
            If e.Node.Expanded Then
                e.Node.SelectImageIndex = 1
            Else
                e.Node.SelectImageIndex = 0
            End If
        ElseIf e.Node.Tag(0) = "K" Then
            If blnLoad Then Exit Sub
            LoadTVCell(e.Node)
        End If
    End Sub

    ''' <summary>
    ''' Before focus leaves a table node while Save is enabled (the NewDoc or EditDoc state), offers
    ''' to save the grid; answering No discards the edits when the next node loads.
    ''' </summary>
    Private Sub tvCell_BeforeFocusNode(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.BeforeFocusNodeEventArgs) Handles tvCell.BeforeFocusNode
        If tvCell.Nodes.Count = 0 Then Exit Sub
        If blnLoad Then Exit Sub
        ' And evaluates both sides in VB, so the Tag of the old node is read even when Save is
        ' disabled.
        If e.OldNode.Tag(0) = "K" And biSave.Enabled Then
            If MsgBox("是否保存当前安全表？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "保存") = MsgBoxResult.Yes Then
                biSave_ItemClick(sender, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows what a tree node stands for: a non-table node hides the grid and empties the list,
    ''' while a table node fills the list with its saved copies and shows the blank template.
    ''' </summary>
    Private Sub LoadTVCell(ByVal nd As DevExpress.XtraTreeList.Nodes.TreeListNode)
        ' Tag element 0 is the kind letter set in loadCellTree; only "K" marks a table.
        If nd.Tag(0) <> "K" Then
            AxCell1.Visible = False
            CellName = ""
            CellSN = ""
            WorkState = WorkStateConstant.WS_ShowDir     '状态-缺省
            SetWorkState(WorkState)
            ClearCell()
            lvCell.Items.Clear()
            biCellName.Caption = "节点：" & nd(0).ToString
        Else
            AxCell1.Visible = True
            ' Node column 0 is the caption and Tag element 1 is the sn that later queries use as
            ' the template key.
            CellName = nd(0).ToString
            CellSN = nd.Tag(1)
            WorkState = WorkStateConstant.WS_ShowTab     '状态-缺省
            Call LoadCellList(CellName)
            LoadCELL(0)
            ' Delete stays disabled until a saved copy is picked in the list.
            biDel.Enabled = False
            SetWorkState(WorkState)
        End If
        ' Clearing the modified flag means a later IsModified check reflects only user edits made
        ' after loading.
        AxCell1.SetModified(0)
        AxCell1.ReDraw()
    End Sub

    '初始化表格
    Private Sub ClearCell()
        ' Hides the grid; the workbook contents stay in the control.
        AxCell1.Visible = False
        AxCell1.ReDraw()
    End Sub

    '设置工具栏的可靠性
    Private Sub SetBar(ByVal blnS As Boolean)
        ' Enables or disables the record buttons and all formatting buttons together.
        biAdd.Enabled = blnS
        biEdit.Enabled = blnS
        biSave.Enabled = blnS
        biDel.Enabled = blnS
        biRename.Enabled = blnS
        SetFormatTool(blnS)
    End Sub

    Private Sub SetFormatTool(ByVal blnS As Boolean)
        biFont.Enabled = blnS
        biFontColor.Enabled = blnS
        biAutoFill.Enabled = blnS
        biInsertPic.Enabled = blnS
        biWrap.Enabled = blnS
        biHL.Enabled = blnS
        biHC.Enabled = blnS
        biHR.Enabled = blnS
        biVT.Enabled = blnS
        biVM.Enabled = blnS
        biVB.Enabled = blnS
    End Sub

    ''' <summary>
    ''' Turns a WorkState into button states and the grid's read-only flag; everything is disabled
    ''' first, so if the project database still cannot be opened all buttons stay off.
    ''' </summary>
    Private Sub SetWorkState(ByVal ws As WorkStateConstant)
        SetBar(False)
        If aqConn Is Nothing Then
            Call loadAQDB()
            If aqConn Is Nothing Then
                Exit Sub
            End If
            ' This check runs only on the retry path; when aqConn was already set the method
            ' proceeds straight to the state table.
            If Not aqSysConn.State = ConnectionState.Open Then
                Exit Sub
            End If
        End If

        ' ShowDir allows nothing, ShowTab only Add, ShowDoc Add, Edit, Delete and Rename, and
        ' NewDoc or EditDoc only Save plus formatting with a writable grid.
        Select Case ws
            Case WorkStateConstant.WS_ShowDir
                biAdd.Enabled = False
                biEdit.Enabled = False
                biSave.Enabled = False
                biDel.Enabled = False
                biRename.Enabled = False
                AxCell1.WorkbookReadonly = True
                SetFormatTool(False)
            Case WorkStateConstant.WS_ShowTab
                biAdd.Enabled = True
                biEdit.Enabled = False
                biSave.Enabled = False
                biDel.Enabled = False
                biRename.Enabled = False
                AxCell1.WorkbookReadonly = True
                SetFormatTool(False)
            Case WorkStateConstant.WS_ShowDoc
                biAdd.Enabled = True
                biEdit.Enabled = True
                biSave.Enabled = False
                biDel.Enabled = True
                biRename.Enabled = True
                AxCell1.WorkbookReadonly = True
                SetFormatTool(False)
            ' Delete is not re-enabled in these states, since SetBar(False) at the top already
            ' turned it off.
            Case WorkStateConstant.WS_NewDoc, WorkStateConstant.WS_EditDoc
                biAdd.Enabled = False
                biEdit.Enabled = False
                biSave.Enabled = True
                biRename.Enabled = False
                AxCell1.WorkbookReadonly = False
                SetFormatTool(True)
        End Select
    End Sub

    ''' <summary>
    ''' Fills lvCell with every saved copy of the current CellSN in id order; the columns are id,
    ''' name (empty when null) and date, the sub-item positions other handlers read.
    ''' </summary>
    Private Sub LoadCellList(ByVal TabName As String)
        If aqConn Is Nothing Then
            Call loadAQDB()
            If aqConn Is Nothing Then
                Exit Sub
            End If
            If Not aqConn.State = ConnectionState.Open Then
                Exit Sub
            End If
        End If

        lvCell.Items.Clear()
        ' The filter uses CellSN, not TabName; TabName is not used in the query.
        dt = GetSQLiteData(aqConn, "Select id,file,fname,forder,fdate from AQData Where sn='" & Replace(CellSN, "'", "''") & "' Order by id", "Table")
        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then
                Dim mSerial As Integer
                For mSerial = 0 To dt.Rows.Count - 1
                    Dim itm As ListViewItem = lvCell.Items.Add(dt.Rows(mSerial).Item("id"))
                    If IsDBNull(dt.Rows(mSerial).Item("fname")) Then
                        itm.SubItems.Add("")
                    Else
                        itm.SubItems.Add(dt.Rows(mSerial).Item("fname").ToString)
                    End If
                    itm.SubItems.Add(dt.Rows(mSerial).Item("fdate").ToString)
                Next
            End If
        End If
        biCellName.Caption = "表：" & CellName
    End Sub

    '显示字头表格：0一条SQL 1各文件 
    Private Sub LoadCELL(ByVal lType As Short, Optional ByVal id As String = "")
        ' lType 0 reads the blank template from cell实体表 by CellSN; any other value reads the saved
        ' copy whose AQData id is given. A missing row, a template without hastab, or an empty
        ' CellSN only hides the grid.
        If lType = 0 Then       '0一条SQL 1各文件 
            If CellSN = "" Then
                ClearCell()
                Exit Sub
            End If
            ' The template's own workbook blob lives in the file column of cell实体表.
            dt = GetSQLiteData(aqSysConn, "Select id,file,hastab From [cell实体表] Where sn='" & Replace(CellSN, "'", "''") & "'", "Table")
            biCellName.Caption = "表：" & CellName      '检查用表
            If dt.Rows.Count = 0 Then
                ClearCell()
                Exit Sub
            Else
                If dt.Rows(0).Item("hastab") = False Then
                    ClearCell()
                    Exit Sub
                End If
            End If
        Else
            ' Val keeps the id numeric inside the SQL text.
            dt = GetSQLiteData(aqConn, "Select id, file From AQData Where id=" & Val(id), "Table")
            biCellName.Caption = "表：" & CellName & " [" & id & "]"
            If dt.Rows.Count = 0 Then
                ClearCell()
                Exit Sub
            End If
        End If
        ' Both queries return the blob in a column named file, so the same code reads either
        ' source.
        Dim dB() As Byte = dt.Rows(0).Item("File")       'CellBuffer
        If IsDBNull(dB) Then
            ClearCell()
        Else
            ' With the encoding flag set, EncPage rewrites the array in place before the grid
            ' reads it.
            If gEncCell = True Then
                Dim tmpsb() As Byte = dB
                EncPage(tmpsb, UBound(tmpsb))
                dB = tmpsb
            End If
            ' After loading, the grid is reset to sheet 0, cell (1,1), the current zoom and
            ' read-only, with the modified flag cleared so a view does not count as an edit.
            Dim lSuccess As Integer = AxCell1.ReadFromBuffer(dB)
            AxCell1.SetCurSheet(0)                       '设置当前页为第一页
            AxCell1.MoveToCell(1, 1)                     '移动到第一行第一列
            AxCell1.AllowDragdrop = False               '不允许拖放
            AxCell1.AllowExtend = True                  '允许单元格扩展
            AxCell1.SetScreenScale(0, dblScale)
            AxCell1.EnableUndo(1)              '只读后此处调用，可不指定手工替代
            AxCell1.WorkbookReadonly = True            '设置单元格为只读
            AxCell1.SetModified(0)
            AxCell1.ReDraw()
        End If
    End Sub

    ''' <summary>
    ''' XORs bytes 0 to lngLen of the array with a pseudo-random mask sequence; arrays are reference
    ''' types, so ByVal still lets the caller see the changed bytes. Applying it twice with the same
    ''' length restores the original bytes.
    ''' </summary>
    Public Sub EncPage(ByVal p() As Byte, ByVal lngLen As Long)
        On Error GoTo EndSub
        Dim i As Long, lMask As Byte
        '用一个随机数掩蔽二进制信息，依次除256取得A正整数数据
        Rnd(-1973)  '每调用一次后连续调用Rnd函数可产生一个随机数列，Rnd函数产生的随机数在0和1之间；
        ' lngLen is the last index, not the count; LoadCELL passes UBound, so every byte is
        ' covered.
        For i = 0 To lngLen
            lMask = Int(256 * Rnd())
            p(i) = p(i) Xor lMask
        Next i
EndSub:
    End Sub

    ''' <summary>
    ''' Returns True when the grid is read-only or the current cell's input mode is 5; as a side
    ''' effect it refreshes mcol, mrow and curSheet, which callers then use. On Error Resume Next
    ''' with the True default means any failed call reports read-only.
    ''' </summary>
    Private Function CellReadOnly() As Boolean
        On Error Resume Next
        CellReadOnly = True
        With AxCell1
            If .WorkbookReadonly Then
                CellReadOnly = True
            Else
                mcol = .GetCurrentCol()
                mrow = .GetCurrentRow()
                curSheet = .GetCurSheet()
                CellReadOnly = (.GetCellInput(mcol, mrow, curSheet) = 5)
            End If
        End With
    End Function

    ''' <summary>
    ''' Delete on a cell holding a picture removes it through DelCellPic; any other key in a viewing
    ''' state switches to NewDoc (from the template) or EditDoc (from a saved copy) and starts
    ''' editing the current cell.
    ''' </summary>
    Private Sub AxCell1_KeyDownEvent(ByVal sender As Object, ByVal e As AxCELL50Lib._DCell2000Events_KeyDownEvent) Handles AxCell1.KeyDownEvent
        If e.keycode = &H2E Then        'VK_DELETE=&H2E
            If AxCell1.GetCellImageIndex(mcol, mrow, curSheet) >= 0 Then DelCellPic()
        Else
            If WorkState = WorkStateConstant.WS_ShowTab Then
                WorkState = WorkStateConstant.WS_NewDoc
                SetWorkState(WorkState)     '置新建安全表的屏蔽状态
                AxCell1.StartEdit(AxCell1.GetCurrentCol(), AxCell1.GetCurrentRow())
            ElseIf WorkState = WorkStateConstant.WS_ShowDoc Then
                WorkState = WorkStateConstant.WS_EditDoc
                SetWorkState(WorkState)     '置编辑安全表的屏蔽状态
                AxCell1.StartEdit(AxCell1.GetCurrentCol(), AxCell1.GetCurrentRow())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the picture from the current cell and, if no other cell still uses the same image
    ''' index, deletes the image from the workbook and shifts every higher index down by one so
    ''' cells keep pointing at their own pictures.
    ''' </summary>
    Private Sub DelCellPic(Optional ByVal bnDelIndex As Boolean = True)
        With AxCell1
            Dim iIndex As Integer = .GetCellImageIndex(mcol, mrow, curSheet)
            Dim lmode As Integer
            Dim lscale As Integer
            Dim lalign As Integer
            ' Index -1 clears the cell's picture before the search, so the current cell does not
            ' count as another user.
            .SetCellImage(mcol, mrow, curSheet, -1, 1, 1, 1)    '删除需要删除的图片

            Dim lSheet As Integer
            Dim iCol As Integer, iRow As Integer, ipInd As Integer
            ' Any other cell with the same index sets bnDelIndex False and jumps past the
            ' deletion.
            For lSheet = 0 To .GetTotalSheets() - 1
                For iCol = 1 To .GetCols(lSheet) - 1
                    For iRow = 1 To .GetRows(lSheet) - 1
                        ipInd = .GetCellImageIndex(iCol, iRow, lSheet)
                        If ipInd = iIndex Then      '判断是否还有其他单元格也有此图片，如果有则不删除
                            bnDelIndex = False
                            GoTo CheckDelPic
                        End If
                    Next
                Next
            Next
CheckDelPic:
            ' After DeleteImage, later images move down one slot, so cells are renumbered to
            ' match; e.g. with image 3 deleted, a cell using 5 is set to 4 with its mode, scale
            ' and alignment kept.
            If bnDelIndex Then      '删除图片
                .DeleteImage(iIndex)                                                '将需删除图片后面的图片index号全部提前一个
                For lSheet = 0 To .GetTotalSheets() - 1
                    For iCol = 1 To .GetCols(lSheet) - 1
                        For iRow = 1 To .GetRows(lSheet) - 1
                            ipInd = .GetCellImageIndex(iCol, iRow, lSheet)
                            If ipInd > iIndex Then
                                Call .GetCellImage(iCol, iRow, lSheet, ipInd, lmode, lscale, lalign)
                                Call .SetCellImage(iCol, iRow, lSheet, ipInd - 1, lmode, lscale, lalign)
                            End If
                        Next
                    Next
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs the context-menu items that AxCell1_MenuStart adds, keyed by the same numbers.
    ''' </summary>
    Private Sub AxCell1_MenuCommand(ByVal sender As Object, ByVal e As AxCELL50Lib._DCell2000Events_MenuCommandEvent) Handles AxCell1.MenuCommand
        With AxCell1
            Dim di As String
            Dim firstRow As Long, firstCol As Long, lastRow As Long, lastCol As Long
            Dim pageCount As Long
            Dim iShIndex As Long
            Dim iCurSheet As Long
            Select Case e.itemid
                Case 1000       '剪切
                    Call .GetSelectRange(firstCol, firstRow, lastCol, lastRow)
                    Call .CutRange(firstCol, firstRow, lastCol, lastRow)
                Case 1001       '复制
                    Call .GetSelectRange(firstCol, firstRow, lastCol, lastRow)
                    Call .CopyRange(firstCol, firstRow, lastCol, lastRow)
                Case 1002       '粘贴
                    Call .Paste(.GetCurrentCol(), .GetCurrentRow(), 0, 0, 0)
                Case 1005       '输入公式
                    Call .FormulaWizard(.GetCurrentCol(), .GetCurrentRow())
                Case 1006       '格式刷
                    Call .FormatPainter()
                Case 1008       '清除内容
                    Call .Clear(1)
                Case 1009       '清除公式
                    Call .Clear(2)
                Case 1010       '清除图片
                    Call .Clear(32)
                Case 1012       '单元格格式
                    Call .CellPropertyDlg()
                Case 1040       '插入表页
                    ' The limit check compares the last sheet index with 20: 21 sheets (last index
                    ' 20) still allow another, 22 do not.
                    pageCount = .GetTotalSheets() - 1
                    If (pageCount > 20) Then
                        MsgBox("不能增加超过" & MaxSheetNum & "页！", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    di = .GetSheetLabel(curSheet)
                    ' One sheet is inserted at curSheet, the sheet that was current moves to
                    ' curSheet + 1, and the copy and label calls then work between these two
                    ' positions.
                    Call .InsertSheet(curSheet, 1)
                    Call .CopySheet(curSheet, curSheet + 1)
                    Call .SetSheetLabel(curSheet, "第" & (curSheet + 1) & "页")
                Case 1041       '删除表页
                    Call .DeleteSheet(.GetCurSheet(), 1)

                Case 1042       '追加表页
                    pageCount = .GetTotalSheets() - 1
                    If (pageCount > 20) Then
                        MsgBox("不能增加超过" & MaxSheetNum & "页！", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    di = .GetSheetLabel(curSheet)
                    Call .InsertSheet(curSheet + 1, 1)
                    Call .CopySheet(curSheet + 1, curSheet)
                    Call .ReDraw()
                    Call .SetSheetLabel(curSheet + 1, "第" & (curSheet + 2) & "页")
                Case 1044       '重命名表页
                    di = InputBox("请输入页签名称", "页签", .GetSheetLabel(curSheet))
                    If di <> "" Then
                        Call .SetSheetLabel(curSheet, di)
                    End If
                Case 1045       '表页复制
                    ' The user types a 1-based sheet number, converted to the zero-based index the
                    ' grid uses.
                    iShIndex = Val(InputBox("请输入要复制的表页的序号（从1开始）"))
                    Call .CopySheet(curSheet, iShIndex - 1)
                Case 1046       '复制到
                    pageCount = .GetTotalSheets() - 1
                    If (pageCount > 20) Then
                        MsgBox("不能增加超过" & MaxSheetNum & "页！", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    ' The inserted sheet shifts the current one when the target is at or before
                    ' it; e.g. curSheet 2 with target 1 inserts at index 0, the source moves to 3,
                    ' and CopySheet gets (0, 3).
                    iShIndex = Val(InputBox("请输入要复制的目标位置（从1开始）"))
                    iCurSheet = curSheet
                    di = .GetSheetLabel(curSheet)
                    .InsertSheet(iShIndex - 1, 1)
                    If iShIndex <= (iCurSheet + 1) Then
                        .CopySheet(iShIndex - 1, iCurSheet + 1)
                    Else
                        .CopySheet(iShIndex - 1, iCurSheet)
                    End If
                    .SetSheetLabel(curSheet, di & "_1")

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Builds the right-click menu: section 1 (cells) gets edit and format items, section 5 (sheet
    ''' tabs) gets sheet items, and other sections get none; the numbers are the ids
    ''' AxCell1_MenuCommand handles.
    ''' </summary>
    Private Sub AxCell1_MenuStart(ByVal sender As Object, ByVal e As AxCELL50Lib._DCell2000Events_MenuStartEvent) Handles AxCell1.MenuStart
        With AxCell1
            If e.section = 1 Then          '单元格
                Call .AddPopMenu(1000, "剪切(&T)", False)
                Call .AddPopMenu(1001, "复制(&C)", False)
                Call .AddPopMenu(1002, "粘贴(&P)", False)
                Call .AddPopMenu(1004, "", False)
                Call .AddPopMenu(1005, "输入公式(&I)", False)
                Call .AddPopMenu(1006, "格式刷(&M)", False)
                Call .AddPopMenu(1007, "", False)
                Call .AddPopMenu(1008, "清除内容(&C)     Del", False)
                Call .AddPopMenu(1009, "清除公式(&L)", False)
                Call .AddPopMenu(1011, "", False)
                Call .AddPopMenu(1012, "单元格格式(&C)...", False)

            ElseIf e.section = 2 Then
            ElseIf e.section = 3 Then
            ElseIf e.section = 5 Then      '页签
                Call .AddPopMenu(1040, "插入表页(&I)...", False)
                Call .AddPopMenu(1041, "删除表页(&D)...", False)
                Call .AddPopMenu(1042, "追加表页(&A)...", False)
                Call .AddPopMenu(1046, "复制到...", False)
                Call .AddPopMenu(1043, "", False)
                Call .AddPopMenu(1044, "重命名(&R)...", False)
                Call .AddPopMenu(1045, "表页复制(&C)...", False)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Double-clicking follows the same transitions as typing a key: ShowTab goes to NewDoc and
    ''' ShowDoc to EditDoc, then editing starts at the current cell.
    ''' </summary>
    Private Sub AxCell1_MouseDClick(ByVal sender As Object, ByVal e As AxCELL50Lib._DCell2000Events_MouseDClickEvent) Handles AxCell1.MouseDClick
        If WorkState = WorkStateConstant.WS_ShowTab Then
            WorkState = WorkStateConstant.WS_NewDoc
            SetWorkState(WorkState)     '置新建安全表的屏蔽状态
            AxCell1.StartEdit(AxCell1.GetCurrentCol(), AxCell1.GetCurrentRow())
        ElseIf WorkState = WorkStateConstant.WS_ShowDoc Then
            WorkState = WorkStateConstant.WS_EditDoc
            SetWorkState(WorkState)     '置编辑安全表的屏蔽状态
            AxCell1.StartEdit(AxCell1.GetCurrentCol(), AxCell1.GetCurrentRow())
        End If
    End Sub

    ''' <summary>
    ''' Ignores events where the cell did not change; otherwise records the new cell, syncs the
    ''' toolbar checks and input setup to it, and shows its row and column.
    ''' </summary>
    Private Sub AxCell1_SelChanged(ByVal sender As Object, ByVal e As AxCELL50Lib._DCell2000Events_SelChangedEvent) Handles AxCell1.SelChanged
        If e.newrow = e.oldrow And e.newcol = e.oldcol Then Exit Sub
        mrow = e.newrow
        mcol = e.newcol
        showCellState(mcol, mrow)
        CellBoxType()
        biCellRow.Caption = "行：" & mrow
        biCellCol.Caption = "列：" & mcol
    End Sub

    ''' <summary>
    ''' Reflects the cell's wrap, auto-shrink and alignment in the toolbar; for each alignment axis
    ''' the first matching bit in the order tested decides which button gets checked.
    ''' </summary>
    Private Sub showCellState(ByVal Col As Long, ByVal Row As Long)
        biWrap.Checked = IIf(2 = AxCell1.GetCellTextStyle(Col, Row, curSheet), 1, 0)
        biAutoFill.Checked = IIf(AxCell1.IsCellFontAutoZoom(Col, Row, curSheet), True, False)
        Dim mstyle As Long
        mstyle = AxCell1.GetCellAlign(Col, Row, AxCell1.GetCurSheet())
        If (mstyle And 1) = 1 Then '水平左对齐
            biHL.Checked = True
        ElseIf (mstyle And 4) = 4 Then '水平居中
            biHC.Checked = True
        ElseIf (mstyle And 2) = 2 Then '水平右对齐
            biHR.Checked = True
        End If

        If (mstyle And 8) = 8 Then '垂直顶端对齐
            biVT.Checked = True
        ElseIf (mstyle And 16) = 16 Then '底端对齐
            biVB.Checked = True
        ElseIf (mstyle And 32) = 32 Then '垂直居中
            biVM.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Sets up input for the current cell in NewDoc or EditDoc when it is not already being edited:
    ''' the type comes from a "CLLTYPE" cell note if present, otherwise from the cell对应表 row
    ''' covering this cell, and choice cells get a drop list while date cells receive today's date.
    ''' Any error is caught and ignored.
    ''' </summary>
    Private Sub CellBoxType()
        If WorkState <> WorkStateConstant.WS_NewDoc And WorkState <> WorkStateConstant.WS_EditDoc Then Exit Sub
        If AxCell1.IsCellEditing(mcol, mrow) Then Exit Sub

        Dim seq As Integer
        Dim ctlType As Integer
        Dim fltType As Integer
        Dim TT As String
        Try
            TT = UCase(AxCell1.GetCellNote(mcol, mrow, curSheet))
            ' Mid starts 8 characters after the match, skipping "CLLTYPE" and one separator; e.g.
            ' a note "CLLTYPE:10,50" leaves "10,50", giving data type 10 and control type 50.
            ' Full-width commas count as separators.
            If InStr(TT, "CLLTYPE") > 0 Then
                TT = Mid(TT, InStr(TT, "CLLTYPE") + 8)
                TT = Replace(TT, "，", ",")
                If Len(Trim(TT)) > 0 Then
                    Dim ss() As String = Split(TT, ",")
                    ' Only a note with exactly two values is used; a data type of 0 or less falls
                    ' through to the database lookup.
                    If UBound(ss) = 1 Then
                        fltType = CInt(ss(0))
                        ctlType = CInt(ss(1))
                    End If
                    If fltType > 0 Then GoTo GetCellRang
                End If
            End If
            ' Matches either a single-cell row (col2 = 0 with the same col and row) or a range row
            ' whose col..col2 and row..row2 contain the current cell; only the first match is
            ' used.
            TT = "SELECT * FROM cell对应表 WHERE cellSN='" & Replace(CellSN, "'", "''") & "' AND ((col2=0 and Col=" & mcol & " AND Row=" & mrow & ") OR (Col<=" & mcol & " AND col2>=" & mcol & " AND Row<=" & mrow & " AND row2>=" & mrow & "))"

            dt = GetSQLiteData(aqSysConn, TT, "Table")
            If dt.Rows.Count = 0 Then seq = 0 : fltType = 0 : Exit Sub
            seq = dt.Rows(0).Item("id")
            ctlType = dt.Rows(0).Item("tpid")       '控件风格
            fltType = dt.Rows(0).Item("fdType")     '数据类型
GetCellRang:
            ' In a read-only grid a choice cell with control type 1 to 9 is turned back into a
            ' normal cell while keeping its text style.
            If AxCell1.WorkbookReadonly Then            '查看状态
                If fltType = 10 And (ctlType > 0 And ctlType < 10) Then
                    Dim itmType As Long
                    itmType = AxCell1.GetCellTextStyle(mcol, mrow, curSheet)
                    AxCell1.SetNormalCell(mcol, mrow, curSheet)
                    AxCell1.SetCellTextStyle(mcol, mrow, curSheet, itmType)
                    AxCell1.ReDraw()
                End If
            Else
                ' Data type 10 with control types 50 to 53 gets a fixed newline-separated drop
                ' list; control types 1 to 9 are left unchanged in an editable grid.
                Select Case fltType
                    Case 10         '选择型
                        If (ctlType > 0 And ctlType <= 9) Then
                        ElseIf ctlType = 50 Then
                            AxCell1.SetDroplistCell(mcol, mrow, curSheet, "√" & Chr(10) & "×" & Chr(10) & "／" & Chr(10), 6)
                        ElseIf ctlType = 51 Then
                            AxCell1.SetDroplistCell(mcol, mrow, curSheet, "符合要求" & Chr(10) & "合格" & Chr(10) & "不合格" & Chr(10), 6)
                        ElseIf ctlType = 52 Then
                            AxCell1.SetDroplistCell(mcol, mrow, curSheet, "同意验收" & Chr(10) & "不同意验收" & Chr(10), 6)
                        ElseIf ctlType = 53 Then
                            AxCell1.SetDroplistCell(mcol, mrow, curSheet, "主控项目全部合格，一般项目满足规范规定要求" & Chr(10) & "合格" & Chr(10) & "不合格" & Chr(10), 6)
                        End If

                    ' Each time such a cell is selected in an edit state its value is replaced by
                    ' the current date, stored as an OLE date number and shown in year-month-day
                    ' format.
                    Case 8          '日期型
                        AxCell1.SetCellDouble(mcol, mrow, curSheet, Date.Now.ToOADate)
                        AxCell1.SetCellNumType(mcol, mrow, curSheet, 3)      '设置日期单元格样式为 年-月-日 （2009-03-15）
                        AxCell1.SetCellDateStyle(mcol, mrow, curSheet, 1)   '改变单元格的日期格式，对应年-月-日 （2009-03-15）
                End Select
            End If

        Catch ex As Exception
            Dim msg As String = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Tracks the new current sheet and applies the current zoom and display settings to it, since
    ''' scale and labels are kept per sheet.
    ''' </summary>
    Private Sub AxCell1_SheetChanged(ByVal sender As Object, ByVal e As AxCELL50Lib._DCell2000Events_SheetChangedEvent) Handles AxCell1.SheetChanged
        curSheet = e.newsheet
        With AxCell1
            .ShowSheetLabel(1, curSheet)
            .SetScreenScale(curSheet, dblScale)
            .ShowSheetLabel(1, 0)
            .ShowSideLabel(0, curSheet)       '不显示行标头
            .ShowTopLabel(0, curSheet)        '不显示列标头
            .ShowGridLine(0, curSheet)        '不显示网格线
        End With
    End Sub

    ''' <summary>
    ''' Column headers use the standard drawing; only the rows are drawn by hand.
    ''' </summary>
    Private Sub lvCell_DrawColumnHeader(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles lvCell.DrawColumnHeader
        e.DrawDefault = True
    End Sub

    ''' <summary>
    ''' The list item last clicked, kept so DrawItem can re-select and highlight it when the list
    ''' clears the selection.
    ''' </summary>
    Dim selListitem As ListViewItem
    ''' <summary>
    ''' Owner-draws list rows: an unselected row other than selListitem is drawn normally in black,
    ''' while the selected row or selListitem gets a light-blue background with the name and date
    ''' columns written in blue.
    ''' </summary>
    Private Sub lvCell_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewItemEventArgs) Handles lvCell.DrawItem
        If Not e.Item.Selected Then
            If e.Item Is selListitem Then
                e.Item.Selected = True
            Else
                ' The colour is set only when it changes: under Mono every set repaints the item,
                ' which would raise DrawItem again without end.
                If e.Item.ForeColor <> Color.Black Then e.Item.ForeColor = Color.Black
                e.DrawDefault = True
                Exit Sub
            End If
        End If
        ' The name is drawn at the row's left edge and the date one column-1 width further right,
        ' 3 pixels in and 2 down.
        Using br As New SolidBrush(Color.LightSkyBlue), fnt As New Font(lvCell.Font, FontStyle.Regular)
            e.Graphics.FillRectangle(br, e.Bounds)
            TextRenderer.DrawText(e.Graphics, e.Item.SubItems.Item(1).Text, fnt, New Point(e.Bounds.Left + 3, e.Bounds.Top + 2), Color.Blue)
            TextRenderer.DrawText(e.Graphics, e.Item.SubItems.Item(2).Text, fnt, New Point(e.Bounds.Left + lvCell.Columns(1).Width + 3, e.Bounds.Top + 2), Color.Blue)
        End Using
        If e.Item.ForeColor <> Color.Blue Then e.Item.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' A left click on a list item first offers to save pending edits when in NewDoc or EditDoc,
    ''' then loads that saved copy into the grid read-only and marks it as the highlighted item.
    ''' </summary>
    Private Sub lvCell_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvCell.MouseDown
        If e.Button <> MouseButtons.Left Then Exit Sub
        Dim tmpHit As System.Windows.Forms.ListViewHitTestInfo = lvCell.HitTest(e.X, e.Y)
        If Not tmpHit.Item Is Nothing Then


            Dim blnSave As Boolean = False
            If WorkState = WorkStateConstant.WS_EditDoc Then
                blnSave = True
            ElseIf WorkState = WorkStateConstant.WS_NewDoc Then
                blnSave = True
            End If
            ' SaveEdit commits text still being typed so IsModified also sees that change before
            ' the save prompt.
            If blnSave Then
                If AxCell1.IsCellEditing(AxCell1.GetCurrentCol(), AxCell1.GetCurrentRow()) Then
                    AxCell1.SaveEdit()        '存盘 

                End If
                If AxCell1.IsModified = 1 Then
                    If MsgBox("是否保存当前安全表？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "保存") = MsgBoxResult.Yes Then
                        biSave_ItemClick(sender, Nothing)
                    End If
                End If
            End If

            ' The state is set before LoadCELL so the loaded copy is shown in ShowDoc even if the
            ' user declined to save.
            WorkState = WorkStateConstant.WS_ShowDoc
            LoadCELL(1, tmpHit.Item.Text)
            SetWorkState(WorkState)     '置查看安全表的屏蔽状态
            tmpHit.Item.Selected = True
            For Each itm As ListViewItem In lvCell.Items
                itm.BackColor = Color.White
                itm.ForeColor = Color.Black
            Next
            tmpHit.Item.BackColor = Color.LightSkyBlue
            tmpHit.Item.ForeColor = Color.Blue
            biDel.Enabled = True
            selListitem = tmpHit.Item
        End If
    End Sub

    Private Sub lvCell_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvCell.MouseUp
    End Sub

End Class
