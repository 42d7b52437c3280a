' Edits one trunk line record in the shared GX array and shows what hangs from it. The record is
' either new (m_GXID below zero) or an existing one chosen by index. LoadGX fills the form from
' defaults or from GX, then builds two views. InputTreeList builds a parent-linked table of the
' line, its distribution boxes (FPX), their motor groups and the EG records in them. InputGrid
' tallies switches, knife switches, leakage protectors and wire and cable lengths into a purchase
' list. SaveGX validates with CheckData, writes the fields back (appending to GX and the main tree
' for a new line) and rebuilds both views, while IsChange tracks unsaved edits, bnInit keeps
' designer initialisation from setting it, and the tab header button exports the selected view to
' Excel.
Imports GarlaVik.mduCommon
Imports GarlaVik.mduData

Public Class PKPMGX
    '单元处理的TreeList的类型变量
    Private projectNameTemp As String
    Private powerTemp As String
    Private electricTemp As String
    Private transformerTemp As String
    Private wireTemp As String
    Private fwireArea1Temp As String
    Private fwireArea2Temp As String
    Private switch_RenamedTemp As String
    Private fuseTemp As String
    Private crePrtTemp As String
    Private wireTypeTemp As String

    '存放DataTable
    Public tbl As DataTable
    ''' <summary>
    ''' Set by the text and combo change handlers once bnInit is False. LoadGX clears it after
    ''' filling the controls, and SaveGX clears it after a successful save.
    ''' </summary>
    Public IsChange As Boolean
    '窗体是否是在初始化中
    Private bnInit As Boolean

    ''' <summary>
    ''' Index into GX of the line on show; -1 marks a line not yet saved. LoadGX sets it, SaveGX
    ''' moves it to the new index after appending, and InputTreeList and InputGrid bind an empty
    ''' table while it is -1.
    ''' </summary>
    Public m_GXID As Short = -1

    ''' <summary>
    ''' bnInit is raised around InitializeComponent so the change handlers, which fire while the
    ''' designer assigns initial text and selections, do not set IsChange.
    ''' </summary>
    Public Sub New()
        MyBase.New

        Me.bnInit = True
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        bnInit = False
    End Sub

    ''' <summary>
    ''' Refits the tree columns on every resize; the purchase grid is refitted only by FitCols and
    ''' at the end of InputGrid.
    ''' </summary>
    Private Sub PKPMGX_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        '如果窗体改变大小,设置TreeList的列宽度自适应
        Me.TreeList1.BestFitColumns()

    End Sub

    ''' <summary>
    ''' Fills the form for line mGXID and rebuilds both views. SaveGX, the export file name and both
    ''' views all depend on the m_GXID set here.
    ''' </summary>
    Public Sub LoadGX(ByVal mGXID As Short)
        m_GXID = mGXID
        With Me
            ' Creation mode: the label is shifted and turned blue, and defaults come from the
            ' shared fDef_ values. The suggested name adds before concatenating because + binds
            ' tighter than &, so with iCur_Num_GX = 4 it reads 干线5.
            If m_GXID < 0 Then
                ._lblGX_0.Text = "新建干线名称:"
                ._lblGX_0.Left = 13
                ._lblGX_0.ForeColor = Color.Blue
                .txtName.Text = "干线" & iCur_Num_GX + 1

                .txtGXLen.Text = fDef_GX_Len
                .txtCOS.Text = MyFloatToStr(fDef_GX_Cosin_Fai)
                .txtKX.Text = MyFloatToStr(fDef_GX_Kx)
                ' Index 1 takes the cable branch in SetControl, so a new line starts as a cable
                ' with the tube diameter box disabled; the other combos start at their first
                ' entry.
                .cmbGXWireType.SelectedIndex = 1
                .cmbCableFSType.SelectedIndex = 0
                .cmbWireFSType.SelectedIndex = 0
                .cmbCoreType.SelectedIndex = 0
                .cmbCableInsuType.SelectedIndex = 0
                .cmbInsuType.SelectedIndex = 0
                .optGroup.SelectedIndex = 0
                .optGroup.Enabled = True
            Else
                ._lblGX_0.Text = "干线名称:"
                ._lblGX_0.Left = 39
                ._lblGX_0.ForeColor = System.Drawing.SystemColors.ControlText
                .txtName.Text = GX(m_GXID).Name
                .txtGXLen.Text = MyFloatToStr(GX(m_GXID).Len_Renamed)
                .txtCOS.Text = MyFloatToStr(GX(m_GXID).Cosin_Fai)
                .txtKX.Text = MyFloatToStr(GX(m_GXID).Kx)
                ' Stored codes are 1-based because SaveGX writes SelectedIndex + 1, so subtracting
                ' 1 restores the index: WireType 2 becomes index 1.
                .cmbGXWireType.SelectedIndex = CInt(MyFloatToStr(GX(m_GXID).WireType) - 1)
                .cmbCableFSType.SelectedIndex = CInt(MyFloatToStr(GX(m_GXID).CableFS_Type) - 1)
                .cmbWireFSType.SelectedIndex = CInt(MyFloatToStr(GX(m_GXID).WireFS_Type) - 1)
                .cmbCoreType.SelectedIndex = CInt(MyFloatToStr(GX(m_GXID).WireCore_Type) - 1)
                .cmbCableInsuType.SelectedIndex = CInt(MyFloatToStr(GX(m_GXID).CableInsuType) - 1)
                .cmbInsuType.SelectedIndex = CInt(MyFloatToStr(GX(m_GXID).WireInsuType) - 1)
                .txtTaoDia.Text = GX(m_GXID).TaoDia
                ' If any box attached to this line has VType 1, the line group is locked at index
                ' 0, which SaveGX stores as VType 1; otherwise the stored VType is shown and stays
                ' editable.
                Dim bnLight As Boolean = True '是否是照明干线
                For i As Integer = 0 To iCur_Num_FPX - 1
                    If FPX(i).GXID = m_GXID AndAlso FPX(i).VType = 1 Then
                        bnLight = False
                        Exit For
                    End If
                Next

                If bnLight = False Then
                    .optGroup.SelectedIndex = 0
                    .optGroup.Enabled = False
                Else
                    .optGroup.SelectedIndex = GX(m_GXID).VType - 1
                    .optGroup.Enabled = True
                End If

            End If

            ' SetControl runs after the wire type is selected so the matching combo pair is
            ' visible. IsChange is cleared only after the views are built, because assigning the
            ' controls above fires the change handlers once bnInit is False.
            SetControl()
            SetToolTips()
            InputTreeList()
            InputGrid()
            .IsChange = False
            '设置TreeList的列宽度自适应
            .TreeList1.BestFitColumns()
        End With
    End Sub

    ''' <summary>
    ''' Refits both the tree and the purchase grid, unlike the Resize handler, which only covers the
    ''' tree.
    ''' </summary>
    Public Sub FitCols()
        With Me
            '设置TreeList的列宽度自适应
            .TreeList1.BestFitColumns()
            .grdCal.BestFitColumns()
        End With
    End Sub

    ''' <summary>
    ''' Re-runs SetControl so the laying-method and insulation combos follow the wire type, then
    ''' flags a pending change unless the constructor is still running.
    ''' </summary>
    Private Sub cmbGXWireType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        SetControl()
        If bnInit = False Then Me.IsChange = True
    End Sub

    ''' <summary>
    ''' Any key other than Enter in these boxes marks the whole document dirty through MDIMain. This
    ''' is separate from this form's own IsChange flag.
    ''' </summary>
    Private Sub txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCOS.KeyDown, txtKX.KeyDown, txtTaoDia.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        If KeyCode <> Keys.Enter Then
            MDIMain.setDirty(True)
        End If
    End Sub

    ''' <summary>
    ''' Limits typing to digits, Backspace and one decimal point: a second '.' is swallowed when the
    ''' box already holds one, so 0.85 can be typed but 0.8.5 cannot. Accepted keys also mark the
    ''' document dirty, minus signs are rejected, and pasted text is not filtered by this handler.
    ''' </summary>
    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCOS.KeyPress, txtKX.KeyPress, txtTaoDia.KeyPress
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = Chr(Keys.Back) Or e.KeyChar = "." Then
            If e.KeyChar = "." And CType(sender, TextBox).Text.Contains(".") Then
                e.Handled = True
                Exit Sub
            Else
                e.Handled = False
                MDIMain.setDirty(True)
                Exit Sub
            End If
        Else
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Saves with bnCmd = True, so if the save throws, IsChange stays set and the edits remain
    ''' marked as pending.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        SaveGX(True)
    End Sub

    ''' <summary>
    ''' Exports the selected tab: tab 0 writes the tree rows, any other tab the purchase grid. A
    ''' template workbook from the Doc folder beside the executable is filled, saved under a name
    ''' picked in a dialog, then opened with the shell. Excel is driven late-bound, so member names
    ''' resolve at run time and a missing Excel surfaces as an exception in the first Try.
    ''' </summary>
    Private Sub XtraTabControl1_CustomHeaderButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraTab.ViewInfo.CustomHeaderButtonEventArgs) Handles XtraTabControl1.CustomHeaderButtonClick
        Dim SaveDialog1 As New SaveFileDialog
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        Dim xls As Object = Nothing
        Dim xlBook As Object
        Dim FileName As String, FileNames As String, iCount As Integer
        Dim i As Short, j As Short
        Try
        xls = CreateObject("Excel.Application")
        Dim xlBooks As Object = xls.Workbooks
        ' Opening the template instead of a blank book carries its layout into the export;
        ' ActiveWorkbook below refers to this book.
        xlBooks.Open(FileName:=My.Application.Info.DirectoryPath & "\Doc\EXCELTEMP.xls")
        ' From version 8.0 on, cells go to the active sheet; for older versions Cells is called on
        ' the application object itself.
        If Val(xls.Application.Version) >= 8.0 Then
            xlBook = xls.ActiveSheet
        Else
            xlBook = xls
        End If
        ' Row 1 gets captions and data start at row 2. The Excel column is the TreeList column
        ' index plus 1, hidden columns included, so a hidden column leaves its Excel column empty
        ' instead of shifting the rest left.
        If Me.XtraTabControl1.SelectedTabPageIndex = 0 Then
            For i = 0 To Me.TreeList1.Columns.Count - 1
                If Me.TreeList1.Columns(i).Visible = True Then
                    xlBook.Cells(1, i + 1) = Me.TreeList1.Columns(i).Caption
                End If
            Next i

            ' Nodes are fetched by visible index up to AllNodesCount, so the walk follows the
            ' on-screen order of the tree that InputTreeList expanded.
            For j = 0 To Me.TreeList1.AllNodesCount - 1
                For i = 0 To Me.TreeList1.Columns.Count - 1
                    If Me.TreeList1.Columns(i).Visible = True Then
                        ' FileName here holds the trimmed text of one cell, reused for every cell,
                        ' and is not a file name.
                        FileName = Trim(CType(Me.TreeList1.GetNodeByVisibleIndex(j).GetValue(Me.TreeList1.Columns(i)), String))
                        xlBook.Cells(j + 2, i + 1) = FileName
                    End If
                Next
            Next
            ' Suggested name: the database name without extension, the line name (taken from the
            ' text box while unsaved) and the usage-table suffix; a database project.mdb with line
            ' 干线1 gives 'project 干线1 用电统计表.xls'.
            FileNames = System.IO.Path.GetFileNameWithoutExtension(sCur_DB_Name) & " " & If(m_GXID < 0, Trim(txtName.Text), GX(m_GXID).Name) & " 用电统计表.xls"
        Else
            For i = 0 To Me.grdCal.Columns.Count - 1
                If Me.grdCal.Columns(i).Visible = True Then
                    xlBook.Cells(1, i + 1) = Me.grdCal.Columns(i).Caption
                End If
            Next i

            ' The grid uses the same layout, reading each cell with GetRowCellValue by row index.
            For j = 0 To Me.grdCal.RowCount - 1
                For i = 0 To Me.grdCal.Columns.Count - 1
                    If Me.grdCal.Columns(i).Visible = True Then
                        FileName = Trim(Me.grdCal.GetRowCellValue(j, Me.grdCal.Columns(i)))
                        xlBook.Cells(j + 2, i + 1) = FileName
                    End If
                Next
            Next
            FileNames = System.IO.Path.GetFileNameWithoutExtension(sCur_DB_Name) & " " & If(m_GXID < 0, Trim(txtName.Text), GX(m_GXID).Name) & " 采购统计表.xls"
        End If
        Catch ex As Exception
            If Not xls Is Nothing Then
                If Not xls.ActiveWorkbook Is Nothing Then xls.ActiveWorkbook.Close(False)
                xls.Quit()
            End If
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show("导出失败！" & ex.Message)
            Exit Sub
        End Try

        ' The dialog starts in the database's folder, and RestoreDirectory puts the process's
        ' working directory back after it closes.
        SaveDialog1.Filter = "Excel文件|*.xls"
        SaveDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(sCur_DB_Name)
        SaveDialog1.FileName = FileNames
        SaveDialog1.RestoreDirectory = True
        Dim DR As DialogResult = SaveDialog1.ShowDialog
        If DR = System.Windows.Forms.DialogResult.OK Then
            Try
                Dim FName As String = SaveDialog1.FileName
                ' Saves the filled template at the chosen path without password or backup, then
                ' closes the book and quits Excel before reporting success.
                xls.ActiveWorkbook.SaveAs(FName, FileFormat:=1, Password:="", WriteResPassword:="", ReadOnlyRecommended:=False, CreateBackup:=False)
                xls.ActiveWorkbook.Close(False)
                xls.Quit()
                xlBook = Nothing
                xls = Nothing
                System.Windows.Forms.Cursor.Current = Cursors.Default
                MessageBox.Show("导出成功！")
                ' Opens the saved file with its associated program through ShellExecute; iCount
                ' receives the return value and nothing reads it.
                iCount = ShellExecute(MDIMain.Handle.ToInt32, "Open", FName, 0, 0, 1)
            Catch ex As Exception
                If Not xls Is Nothing Then
                    If Not xls.ActiveWorkbook Is Nothing Then xls.ActiveWorkbook.Close(False)
                    xls.Quit()
                    xls = Nothing
                End If
                System.Windows.Forms.Cursor.Current = Cursors.Default
                MessageBox.Show("导出失败！" & ex.Message)
            End Try
        Else
            ' Cancelled dialog: the filled workbook is discarded and Excel quits without saving.
            xls.ActiveWorkbook.Close(False)
            xls.Quit()
            xls = Nothing
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    '检查输入是否有效
    Private Function CheckData() As Boolean

        ' The checks run in order and stop at the first failure with a message box, so one problem
        ' is reported per attempt. Val reads a leading number, so '12abc' gives 12 and text
        ' without a number gives 0, which the <= 0 tests reject.
        If Len(Me.txtName.Text) <= 0 Then
            MsgBox("请给干线命名!", , AppTitle)
            CheckData = False
            Exit Function
        End If
        '检查干线长度是否有效
        If Val(Me.txtGXLen.Text) <= 0 Then
            MsgBox("干线长度必须为大于0的整数!", , AppTitle)
            CheckData = False
            Exit Function
        End If
        '检查需要系数是否有效
        If Val(Me.txtKX.Text) <= 0 Or Val(Me.txtKX.Text) > 1 Then
            MsgBox("需要系数Kx在0到1之间!", , AppTitle)
            CheckData = False
            Exit Function
        End If

        '检查功率因数是否有效
        If Val(Me.txtCOS.Text) <= 0 Or Val(Me.txtCOS.Text) > 1 Then
            MsgBox("功率因数Cosφ在0到1之间!", , AppTitle)
            CheckData = False
            Exit Function
        End If

        '检查套管直径是否有效
        If Val(Me.txtTaoDia.Text) <= 0 Then
            MsgBox("套管直径必须为大于0的整数!", , AppTitle)
            CheckData = False
            Exit Function
        End If

        CheckData = True
    End Function


    Private Sub SetControl()
        '----------------------------------------------------------------------'
        '   功能：按导线类型设置敷设方式和绝缘材料下拉框的可见性
        '----------------------------------------------------------------------'
        With Me
            ' All four combos are hidden first and then the pair for the selected type is shown,
            ' leaving one laying-method and one insulation combo visible. Index 0 is the wire
            ' branch, which also enables the tube diameter; every other index takes the cable
            ' branch.
            .cmbCableFSType.Visible = False
            .cmbWireFSType.Visible = False
            .cmbCableInsuType.Visible = False
            .cmbInsuType.Visible = False
            If .cmbGXWireType.SelectedIndex = 0 Then
                .cmbWireFSType.Visible = True
                .cmbInsuType.Visible = True
                .txtTaoDia.Enabled = True
            Else
                .cmbCableFSType.Visible = True
                .cmbCableInsuType.Visible = True
                .txtTaoDia.Enabled = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Attaches hints to four boxes by number from SetTipText: 1 to the name, 3 to cosφ, 2 to Kx
    ''' and 6 to the length. Texts 4 and 5 are defined in SetTipText but not attached here.
    ''' </summary>
    Private Sub SetToolTips()
        Dim Index As Short, ToolText As String
        With Me
            Index = 1
            ToolText = CStr(.SetTipText(Index))
            ToolTip1.SetToolTip(.txtName, ToolText)
            Index = 3
            ToolText = CStr(.SetTipText(Index))
            ToolTip1.SetToolTip(.txtCOS, ToolText)
            Index = 2
            ToolText = CStr(.SetTipText(Index))
            ToolTip1.SetToolTip(.txtKX, ToolText)
            Index = 6
            ToolText = CStr(.SetTipText(Index))
            ToolTip1.SetToolTip(.txtGXLen, ToolText)
        End With
    End Sub

    '功能：给控件设置ToolTips属性
    Private Function SetTipText(ByRef IType As Short) As Object
        ' Maps a hint number to its text. A number outside 1 to 6 matches no Case, so the function
        ' returns Nothing.
        Select Case IType
            Case 1
                SetTipText = "输入干线名" & vbCrLf & "可以取代软件自动生成的干线名"
            Case 2
                SetTipText = "输入干线需要系数" & vbCrLf & "可以取代干线需要系数的默认值"
            Case 3
                SetTipText = "输入干线功率因数" & vbCrLf & "可以取代干线功率因数的默认值"
            Case 4
                SetTipText = "选择干线类别" & vbCrLf & "若设置成动力线路,则该条线路中可以设置动力分配箱备,也可以设置照明分配箱"
            Case 5
                SetTipText = "选择干线类别" & vbCrLf & "若设置成照明线路,则该条线路中只能设置照明分配箱"
            Case 6
                SetTipText = "设置总配电箱至分配电箱的导线长度" & vbCrLf & "计算该段线路上的电压降"
        End Select

    End Function

    ''' <summary>
    ''' Called before every row InputTreeList adds, so each row starts from the same baseline; rows
    ''' that take the cable branch never assign the area buffers and therefore show them empty.
    ''' </summary>
    Private Sub InitVariable()
        '初始化变量
        projectNameTemp = "未选择"
        powerTemp = "未选择"
        electricTemp = "未选择"
        transformerTemp = "未选择"
        wireTemp = "未选择"
        fwireArea1Temp = ""
        fwireArea2Temp = ""
        switch_RenamedTemp = "未选择"
        fuseTemp = "未选择"
        crePrtTemp = "未选择"
        wireTypeTemp = "未选择"

    End Sub

    ''' <summary>
    ''' Builds the tree table in four levels linked by sn and psn: the line (type 2, sn
    ''' 'gx&lt;id&gt;'), each of its boxes (type 3, 'fpx&lt;i&gt;' under the line), each motor group
    ''' of a box (type 4, 'gg&lt;gx&gt;-&lt;i&gt;-&lt;group&gt;' under the box), and each EG record
    ''' in the group (type 5, 'eg&lt;n&gt;' under the group). The index column keeps the array index
    ''' behind each row. With m_GXID = -1 the empty table is bound and nothing else runs.
    ''' </summary>
    Private Sub InputTreeList()
        Try
            ' 构造表格
            tbl = New DataTable
            tbl.Columns.Add("projectName", GetType(String))
            tbl.Columns.Add("power", GetType(String))
            tbl.Columns.Add("electric", GetType(String))
            tbl.Columns.Add("transformer", GetType(String))
            tbl.Columns.Add("wire", GetType(String))
            tbl.Columns.Add("fWireArea1", GetType(String))
            tbl.Columns.Add("fWireArea2", GetType(String))
            tbl.Columns.Add("switch_Renamed", GetType(String))
            tbl.Columns.Add("fuse", GetType(String))
            tbl.Columns.Add("crePrt", GetType(String))
            tbl.Columns.Add("wireType", GetType(Short))
            tbl.Columns.Add("type", GetType(Short))
            tbl.Columns.Add("index", GetType(Short))
            tbl.Columns.Add("sn", GetType(String))
            tbl.Columns.Add("psn", GetType(String))
            If m_GXID = -1 Then
                Me.TreeList1.DataSource = tbl
                Exit Sub
            End If
            Dim bnFPXLine(999) As Boolean   '分配箱是否选择了干线
            Dim Str_Result As String    '保存每条分配箱的EG表id            
            Dim SubItem() As String, i As Short, j As Short
            Dim sum As Single, k As Short, l As Short, m As Short, n As Short
            '初始化变量
            InitVariable()
            '提取变量的值
            projectNameTemp = GX(m_GXID).Name
            ' Currents are shown to two decimals by scaling, rounding with CInt and scaling back:
            ' Ijs 12.3456 gives 1234.56, CInt gives 1235, the result is 12.35. CInt rounds halves
            ' to even, so 0.125 shows as 0.12.
            electricTemp = MyFloatToStr(CInt(GX(m_GXID).Ijs * 100) / 100)
            ' Low-voltage wire rows show the wire name with its neutral and PE areas; cable rows
            ' show name plus section with the area columns left empty.
            If GX(m_GXID).WireType = WIRETYPE_LOW Then
                wireTemp = GX(m_GXID).Wire.Name
                fwireArea1Temp = GX(m_GXID).NArea
                fwireArea2Temp = GX(m_GXID).PEArea
            Else
                wireTemp = Trim(GX(m_GXID).Cable.Name) & GX(m_GXID).Cable.Section
            End If

            switch_RenamedTemp = GX(m_GXID).Switch.Name

            '通过GXID访问GX得到该控件的节点
            tbl.Rows.Add(projectNameTemp, _
                       "", _
                       electricTemp, _
                       "", _
                       wireTemp, _
                       fwireArea1Temp, _
                       fwireArea2Temp, _
                       switch_RenamedTemp, _
                       "", _
                       "", _
                       GX(m_GXID).WireType, _
                       2, m_GXID, "gx" & m_GXID, "" _
                       )
            ' Boxes are matched by GXID and appear in FPX array order, with the index column
            ' holding i.
            For i = 0 To iCur_Num_FPX - 1
                '初始化变量
                InitVariable()
                If FPX(i).GXID = m_GXID Then
                    projectNameTemp = FPX(i).Name
                    electricTemp = MyFloatToStr(CInt(FPX(i).Ijs * 100) / 100)
                    If FPX(i).WireType = WIRETYPE_LOW Then
                        wireTemp = FPX(i).Wire.Name
                        fwireArea1Temp = FPX(i).NArea
                        fwireArea2Temp = FPX(i).PEArea
                    Else
                        wireTemp = Trim(FPX(i).Cable.Name) & FPX(i).Cable.Section
                    End If
                    switch_RenamedTemp = FPX(i).Switch.Name
                    ' For box rows the leakage protector column is filled only when the main box's
                    ' CreClass is 2 or 3.
                    If ZPX(GX(m_GXID).ZPXID).CreClass = 2 Or ZPX(GX(m_GXID).ZPXID).CreClass = 3 Then
                        crePrtTemp = FPX(i).Creep_Prot.Name
                    Else
                        crePrtTemp = ""
                    End If
                    '通过i访问FPX的分配控制, 得到的分配箱节点
                    tbl.Rows.Add(projectNameTemp, _
                              "", _
                              electricTemp, _
                              "", _
                              wireTemp, _
                              fwireArea1Temp, _
                              fwireArea2Temp, _
                              switch_RenamedTemp, _
                              "", _
                              crePrtTemp, _
                              FPX(i).WireType, _
                              3, i, "fpx" & i, "gx" & m_GXID _
                             )
                    ' Collects this box's distinct group IDs in first-seen order as a quoted list
                    ' such as '1','3'. The quotes make Contains match whole IDs, so group 1 is not
                    ' taken for part of 11.
                    Str_Result = ""
                    For j = 0 To iCur_Num_EG - 1
                        If EG(j).FPXID = i _
                            AndAlso Not Str_Result.Contains("'" & EG(j).GroupID & "'") _
                            Then
                            Str_Result = IIf(Str_Result.Length = 0, "'" & EG(j).GroupID & "'", Str_Result & ",'" & EG(j).GroupID & "'")
                        End If
                    Next

                    ' Stripping the quotes and splitting gives {"1","3"}. With no EG records the
                    ' string is empty, and Split still returns one empty element, so the Length >
                    ' 0 test is what keeps Convert.ToInt16 from receiving an empty string.
                    Str_Result = Str_Result.Replace("'", "")
                    SubItem = Split(Str_Result, ",")
                    If Not (SubItem Is Nothing) AndAlso Str_Result.Length > 0 Then
                        For k = 0 To SubItem.Length - 1
                            '初始化变量
                            InitVariable()
                            sum = 0
                            ' For the group row, the first matching EG record, found while sum is
                            ' still 0, supplies the feeder wire, areas, switch and the index m;
                            ' after that, sum accumulates Kx × Ijs × Num over the group. And
                            ' evaluates every operand, so FPX(EG(l).FPXID) is read for each EG
                            ' record, including those of other boxes.
                            For l = 0 To iCur_Num_EG - 1
                                If FPX(EG(l).FPXID).GXID = m_GXID _
                                        And EG(l).FPXID = i _
                                        And EG(l).GroupID = Convert.ToInt16(SubItem(k)) Then
                                    If sum = 0 Then
                                        m = l
                                        electricTemp = MyFloatToStr((CInt(EG(l).Ijs_Group * 100) / 100))
                                        If FPX(i).WireType = WIRETYPE_LOW Then
                                            wireTemp = EG(l).FWire.Name
                                            fwireArea1Temp = EG(l).FNArea
                                            fwireArea2Temp = EG(l).FPEArea
                                        Else
                                            wireTemp = Trim(EG(l).FCable.Name) & EG(l).FCable.Section
                                        End If
                                        switch_RenamedTemp = EG(l).FSwitch.Name
                                    End If
                                    sum = sum + EG(l).Device.Kx * EG(l).Ijs * EG(l).Num
                                End If
                            Next
                            ' Group rows are named '<box>至第<id>组电机' and take the box's wire type;
                            ' the Short column converts the string buffer back to a number.
                            projectNameTemp = FPX(i).Name & "至第" & SubItem(k) & "组电机"
                            '得到电机组的分配控制节点
                            wireTypeTemp = FPX(i).WireType
                            tbl.Rows.Add(projectNameTemp, _
                                      "", _
                                      electricTemp, _
                                      "", _
                                      wireTemp, _
                                      fwireArea1Temp, _
                                      fwireArea2Temp, _
                                      switch_RenamedTemp, _
                                      "", _
                                      "", _
                                      wireTypeTemp, _
                                      4, m, "gg" & m_GXID & "-" & i & "-" & SubItem(k), "fpx" & i _
                                     )
                            '通过循环EG表, 得到EG类型的节点
                            For n = 0 To iCur_Num_EG - 1
                                '初始化变量
                                InitVariable()
                                ' A second pass over EG adds one row per record of this group, in
                                ' EG array order, under the group's sn.
                                If FPX(EG(n).FPXID).GXID = m_GXID _
                                        And EG(n).FPXID = i _
                                        And EG(n).GroupID = Convert.ToInt16(SubItem(k)) Then
                                    projectNameTemp = EG(n).Device.Name
                                    electricTemp = MyFloatToStr((CInt(EG(n).Ijs * 100) / 100))
                                    wireTypeTemp = EG(n).WireType

                                    If EG(n).WireType = WIRETYPE_LOW Then
                                        wireTemp = EG(n).Wire.Name
                                        fwireArea1Temp = EG(n).NArea
                                        fwireArea2Temp = EG(n).PEArea
                                    Else
                                        wireTemp = Trim(EG(n).Cable.Name) & EG(n).Cable.Section
                                    End If

                                    crePrtTemp = EG(n).Creep_Prot.Name

                                    ' Switch choice by device power Pe: above 3, or with SwiType 2
                                    ' at any power, the Switch is listed and no fuse; at 3 or
                                    ' below with SwiType 1 the knife switch and fuse are listed;
                                    ' any other SwiType leaves both empty. Pe 2.2 with SwiType 1
                                    ' shows DaoSwi and Fuse.
                                    If EG(n).Device.Pe > 3 Or (EG(n).Device.Pe <= 3 And ZPX(GX(m_GXID).ZPXID).SwiType = 2) Then
                                        switch_RenamedTemp = EG(n).Switch.Name
                                        fuseTemp = ""
                                    ElseIf EG(n).Device.Pe <= 3 And ZPX(GX(m_GXID).ZPXID).SwiType = 1 Then
                                        switch_RenamedTemp = EG(n).DaoSwi.Name
                                        fuseTemp = EG(n).Fuse.Name
                                    Else
                                        switch_RenamedTemp = ""
                                        fuseTemp = ""
                                    End If
                                    tbl.Rows.Add(projectNameTemp, _
                                              "", _
                                              electricTemp, _
                                              "", _
                                              wireTemp, _
                                              fwireArea1Temp, _
                                              fwireArea2Temp, _
                                              switch_RenamedTemp, _
                                              fuseTemp, _
                                              crePrtTemp, _
                                              wireTypeTemp, _
                                              5, _
                                              n, "eg" & n, _
                                              "gg" & m_GXID & "-" & i & "-" & SubItem(k) _
                                             )
                                End If
                            Next
                        Next
                    End If
                End If
            Next

            '设置好结构后，传给控件
            Me.TreeList1.DataSource = tbl
            '展开所有节点
            Me.TreeList1.ExpandAll()
            '设置列宽度自适应
            Me.TreeList1.BestFitColumns()

        Catch ex As Exception
            ' A failure shows the message, and the tree stays bound to its previous table because
            ' DataSource is only assigned at the end of the Try.
            Dim err As String
            err = ex.Message
            MsgBox(err, , AppTitle)
        End Try

    End Sub

    ''' <summary>
    ''' Tallies materials for the line into counters indexed by material ID, then adds one row per
    ''' non-zero counter in the order switches, knife switches, leakage protectors, wires, cables.
    ''' Switch-type counters count pieces; wire and cable counters sum lengths (Len_Renamed, times
    ''' Num for EG records). It replaces tbl, so after LoadGX or SaveGX the public tbl holds this
    ''' grid table rather than the tree table, and having no Try, any error here reaches the caller.
    ''' </summary>
    Private Sub InputGrid()
        ' Row 0 holds a group ID and row 1 the first EG index seen for it. Groups run along the
        ' second dimension because ReDim Preserve can only grow the last one.
        Dim ergx(,) As Short ' 保存Item(0)为FGroupID,Item(1)为EGID
        Dim i As Short, Str_Result As String, j As Short, k As Short, l As Short
        ' A VB upper bound of iCur_Num_Swi gives iCur_Num_Swi + 1 slots. The counters are Short,
        ' so each added length is rounded to a whole number and a total above 32767 raises an
        ' overflow.
        Dim swi(iCur_Num_Swi), Dao(iCur_Num_Dao) As Short
        Dim crepr(iCur_Num_Cre), cab(iCur_Num_Cab) As Short
        Dim wir(iCur_Num_Wir) As Short

        ' 构造表格
        tbl = New DataTable
        tbl.Columns.Add("index", GetType(Short))
        tbl.Columns.Add("name", GetType(String))
        tbl.Columns.Add("num", GetType(String))
        tbl.Columns.Add("type", GetType(String))

        If m_GXID = -1 Then
            Me.GridControl1.DataSource = tbl
            Exit Sub
        End If

        ' Placeholder 未选择 entries are skipped; cable counters are indexed by dID, all others by
        ' ID.
        If Not GX(m_GXID).Wire Is Nothing Then
            If Not GX(m_GXID).Wire.Name.Equals("未选择") Then
                wir(GX(m_GXID).Wire.ID) = wir(GX(m_GXID).Wire.ID) + GX(m_GXID).Len_Renamed
            End If
        End If
        If Not GX(m_GXID).Cable Is Nothing Then
            If Not GX(m_GXID).Cable.Name.Equals("未选择") Then
                cab(GX(m_GXID).Cable.dID) = cab(GX(m_GXID).Cable.dID) + GX(m_GXID).Len_Renamed
            End If
        End If

        ' Boxes are walked only when the line's Num_FPX reports at least one.
        If GX(m_GXID).Num_FPX > 0 Then
            ' With more than one box and fDef_WMF_Type 0, the line's own switch is counted once.
            ' Its leakage protector is counted when CreClass is 3 and the main box's CrePos is 0.
            If GX(m_GXID).Num_FPX > 1 And fDef_WMF_Type = 0 Then
                If Not GX(m_GXID).Switch Is Nothing Then
                    If Not GX(m_GXID).Switch.Name.Equals("未选择") Then
                        swi(GX(m_GXID).Switch.ID) = swi(GX(m_GXID).Switch.ID) + 1
                    End If
                End If
                If ZPX(GX(m_GXID).ZPXID).CreClass = 3 And ZPX(GX(m_GXID).ZPXID).CrePos = 0 Then
                    If Not GX(m_GXID).Creep_Prot Is Nothing Then
                        If Not GX(m_GXID).Creep_Prot.Name.Equals("未选择") Then
                            crepr(GX(m_GXID).Creep_Prot.ID) = crepr(GX(m_GXID).Creep_Prot.ID) + 1
                        End If
                    End If
                End If
            End If
            For i = 0 To iCur_Num_FPX - 1
                If FPX(i).GXID = m_GXID Then
                    '分配线加入控件添加的开关、热保护
                    If GX(m_GXID).Num_FPX > 1 And fDef_WMF_Type = 0 Then
                        If Not FPX(i).Switch Is Nothing Then
                            If Not FPX(i).Switch.Name.Equals("未选择") Then
                                swi(FPX(i).Switch.ID) = swi(FPX(i).Switch.ID) + 1
                            End If
                        End If
                        If ZPX(GX(m_GXID).ZPXID).CreClass = 3 And ZPX(GX(m_GXID).ZPXID).CrePos = 1 Then
                            If Not FPX(i).Creep_Prot Is Nothing Then
                                If Not FPX(i).Creep_Prot.Name.Equals("未选择") Then
                                    crepr(FPX(i).Creep_Prot.ID) = crepr(FPX(i).Creep_Prot.ID) + 1
                                End If
                            End If
                        End If
                    End If
                    If Not FPX(i).Switch Is Nothing Then
                        If Not FPX(i).Switch.Name.Equals("未选择") Then
                            swi(FPX(i).Switch.ID) = swi(FPX(i).Switch.ID) + 1
                        End If
                    End If
                    ' This protector test uses the box's own CrePos, not the main box's.
                    If ZPX(GX(m_GXID).ZPXID).CreClass = 3 And FPX(i).CrePos = 0 Then
                        If Not FPX(i).Creep_Prot Is Nothing Then
                            If Not FPX(i).Creep_Prot.Name.Equals("未选择") Then
                                crepr(FPX(i).Creep_Prot.ID) = crepr(FPX(i).Creep_Prot.ID) + 1
                            End If
                        End If
                    End If
                    If Not FPX(i).Wire Is Nothing Then
                        If Not FPX(i).Wire.Name.Equals("未选择") Then
                            wir(FPX(i).Wire.ID) = wir(FPX(i).Wire.ID) + FPX(i).Len_Renamed
                        End If
                    End If
                    If Not FPX(i).Cable Is Nothing Then
                        If Not FPX(i).Cable.Name.Equals("未选择") Then
                            cab(FPX(i).Cable.dID) = cab(FPX(i).Cable.dID) + FPX(i).Len_Renamed
                        End If
                    End If

                    ' Group discovery as in InputTreeList; here the quoted IDs are joined without
                    ' commas because the string only serves the Contains test. Resetting ergx per
                    ' box keeps an earlier box's groups from carrying over.
                    Str_Result = ""
                    k = 0
                    ergx = Nothing
                    For j = 0 To iCur_Num_EG - 1
                        If EG(j).FPXID = i _
                            AndAlso Not Str_Result.Contains("'" & EG(j).GroupID & "'") _
                            Then
                            Str_Result = Str_Result & "'" & EG(j).GroupID & "'"
                            ReDim Preserve ergx(1, k)
                            ergx(0, k) = EG(j).GroupID
                            ergx(1, k) = j
                            k = k + 1
                        End If
                    Next
                    If Not (ergx Is Nothing) Then
                        ' One group: each EG record of the box is counted. The
                        ' switch-or-knife-switch block runs twice, and the protector is added
                        ' under the CrePos 1 test and again unconditionally; with Pe 2.2, SwiType
                        ' 1, Num 3 and DaoSwi ID 4, Dao(4) grows by 6. Wire and cable add Len ×
                        ' Num, so 15 × 3 = 45.
                        If ergx.GetLength(1) = 1 Then
                            For j = 0 To iCur_Num_EG - 1
                                If EG(j).FPXID = i Then
                                    If EG(j).Device.Pe <= 3 And ZPX(GX(m_GXID).ZPXID).SwiType = 1 Then
                                        If Not EG(j).DaoSwi Is Nothing Then
                                            Dao(EG(j).DaoSwi.ID) = Dao(EG(j).DaoSwi.ID) + EG(j).Num
                                        End If
                                    Else
                                        If Not EG(j).Switch Is Nothing Then
                                            swi(EG(j).Switch.ID) = swi(EG(j).Switch.ID) + EG(j).Num
                                        End If
                                    End If

                                    If ZPX(GX(m_GXID).ZPXID).CreClass = 3 And FPX(i).CrePos = 1 Then
                                        If Not EG(j).Creep_Prot Is Nothing Then
                                            crepr(EG(j).Creep_Prot.ID) = crepr(EG(j).Creep_Prot.ID) + EG(j).Num
                                        End If
                                    End If

                                    If EG(j).Device.Pe <= 3 And ZPX(GX(m_GXID).ZPXID).SwiType = 1 Then
                                        If Not EG(j).DaoSwi Is Nothing Then
                                            Dao(EG(j).DaoSwi.ID) = Dao(EG(j).DaoSwi.ID) + EG(j).Num
                                        End If
                                    Else
                                        If Not EG(j).Switch Is Nothing Then
                                            swi(EG(j).Switch.ID) = swi(EG(j).Switch.ID) + EG(j).Num
                                        End If
                                    End If
                                    '无论是哪种分配线，只要有热保护都加到总数中
                                    If Not EG(j).Creep_Prot Is Nothing Then
                                        crepr(EG(j).Creep_Prot.ID) = crepr(EG(j).Creep_Prot.ID) + EG(j).Num
                                    End If

                                    If Not EG(j).Wire Is Nothing Then
                                        If Not EG(j).Wire.Name.Equals("未选择") Then
                                            wir(EG(j).Wire.ID) = wir(EG(j).Wire.ID) + EG(j).Len_Renamed * EG(j).Num
                                        End If
                                    End If
                                    If Not EG(j).Cable Is Nothing Then
                                        If Not EG(j).Cable.Name.Equals("未选择") Then
                                            cab(EG(j).Cable.dID) = cab(EG(j).Cable.dID) + EG(j).Len_Renamed * EG(j).Num
                                        End If
                                    End If

                                End If
                            Next
                        ElseIf ergx.GetLength(1) > 1 Then
                            If fDef_WMF_Type = 0 Then
                                ' Several groups with fDef_WMF_Type 0 and GroupType 0: each
                                ' group's feeder switch is added twice, and when CreClass is 3 its
                                ' feeder protector once, under whichever of CrePos 1 or 0 applies.
                                ' The group's EG records are then counted as in the single-group
                                ' case.
                                If FPX(i).GroupType = 0 Then
                                    For k = 0 To ergx.GetLength(1) - 1
                                        If Not EG(ergx(1, k)).FSwitch Is Nothing Then
                                            swi(EG(ergx(1, k)).FSwitch.ID) = swi(EG(ergx(1, k)).FSwitch.ID) + 1
                                        End If
                                        If ZPX(GX(m_GXID).ZPXID).CreClass = 3 And FPX(i).CrePos = 1 Then
                                            If Not EG(ergx(1, k)).FCreep_Prot Is Nothing Then
                                                crepr(EG(ergx(1, k)).FCreep_Prot.ID) = crepr(EG(ergx(1, k)).FCreep_Prot.ID) + 1
                                            End If
                                        End If
                                        If Not EG(ergx(1, k)).FSwitch Is Nothing Then
                                            swi(EG(ergx(1, k)).FSwitch.ID) = swi(EG(ergx(1, k)).FSwitch.ID) + 1
                                        End If
                                        If ZPX(GX(m_GXID).ZPXID).CreClass = 3 And FPX(i).CrePos = 0 Then
                                            If Not EG(ergx(1, k)).FCreep_Prot Is Nothing Then
                                                crepr(EG(ergx(1, k)).FCreep_Prot.ID) = crepr(EG(ergx(1, k)).FCreep_Prot.ID) + 1
                                            End If
                                        End If
                                        For l = 0 To iCur_Num_EG - 1
                                            If EG(l).FPXID = i And EG(l).GroupID = ergx(0, k) Then
                                                If EG(l).Device.Pe <= 3 And ZPX(GX(m_GXID).ZPXID).SwiType = 1 Then
                                                    If Not EG(l).DaoSwi Is Nothing Then
                                                        Dao(EG(l).DaoSwi.ID) = Dao(EG(l).DaoSwi.ID) + EG(l).Num
                                                    End If
                                                Else
                                                    If Not EG(l).Switch Is Nothing Then
                                                        swi(EG(l).Switch.ID) = swi(EG(l).Switch.ID) + EG(l).Num
                                                    End If
                                                End If

                                                If ZPX(GX(m_GXID).ZPXID).CreClass = 3 And FPX(i).CrePos = 1 Then
                                                    If Not EG(l).Creep_Prot Is Nothing Then
                                                        crepr(EG(l).Creep_Prot.ID) = crepr(EG(l).Creep_Prot.ID) + EG(l).Num
                                                    End If
                                                End If

                                                If EG(l).Device.Pe <= 3 And ZPX(GX(m_GXID).ZPXID).SwiType = 1 Then
                                                    If Not EG(l).DaoSwi Is Nothing Then
                                                        Dao(EG(l).DaoSwi.ID) = Dao(EG(l).DaoSwi.ID) + EG(l).Num
                                                    End If
                                                Else
                                                    If Not EG(l).Switch Is Nothing Then
                                                        swi(EG(l).Switch.ID) = swi(EG(l).Switch.ID) + EG(l).Num
                                                    End If
                                                End If

                                                If Not EG(l).Creep_Prot Is Nothing Then
                                                    crepr(EG(l).Creep_Prot.ID) = crepr(EG(l).Creep_Prot.ID) + EG(l).Num
                                                End If

                                                If Not EG(l).Wire Is Nothing Then
                                                    If Not EG(l).Wire.Name.Equals("未选择") Then
                                                        wir(EG(l).Wire.ID) = wir(EG(l).Wire.ID) + EG(l).Len_Renamed * EG(l).Num
                                                    End If
                                                End If

                                                If Not EG(l).Cable Is Nothing Then
                                                    If Not EG(l).Cable.Name.Equals("未选择") Then
                                                        cab(EG(l).Cable.dID) = cab(EG(l).Cable.dID) + EG(l).Len_Renamed * EG(l).Num
                                                    End If
                                                End If
                                            End If
                                        Next
                                    Next
                                Else
                                    '电机组是混接
                                    For j = 0 To iCur_Num_EG - 1
                                        ' Mixed groups: the box's EG records are counted one by
                                        ' one as in the single-group path, with no feeder items.
                                        If EG(j).FPXID = i Then
                                            If EG(j).Device.Pe <= 3 And ZPX(GX(m_GXID).ZPXID).SwiType = 1 Then
                                                If Not EG(j).DaoSwi Is Nothing Then
                                                    Dao(EG(j).DaoSwi.ID) = Dao(EG(j).DaoSwi.ID) + EG(j).Num
                                                End If
                                            Else
                                                If Not EG(j).Switch Is Nothing Then
                                                    swi(EG(j).Switch.ID) = swi(EG(j).Switch.ID) + EG(j).Num
                                                End If
                                            End If

                                            If ZPX(GX(m_GXID).ZPXID).CreClass = 3 And FPX(i).CrePos = 1 Then
                                                If Not EG(j).Creep_Prot Is Nothing Then
                                                    crepr(EG(j).Creep_Prot.ID) = crepr(EG(j).Creep_Prot.ID) + EG(j).Num
                                                End If
                                            End If

                                            If EG(j).Device.Pe <= 3 And ZPX(GX(m_GXID).ZPXID).SwiType = 1 Then
                                                If Not EG(j).DaoSwi Is Nothing Then
                                                    Dao(EG(j).DaoSwi.ID) = Dao(EG(j).DaoSwi.ID) + EG(j).Num
                                                End If
                                            Else
                                                If Not EG(j).Switch Is Nothing Then
                                                    swi(EG(j).Switch.ID) = swi(EG(j).Switch.ID) + EG(j).Num
                                                End If
                                            End If

                                            If Not EG(j).Creep_Prot Is Nothing Then
                                                crepr(EG(j).Creep_Prot.ID) = crepr(EG(j).Creep_Prot.ID) + EG(j).Num
                                            End If

                                            If Not EG(j).Wire Is Nothing Then
                                                If Not EG(j).Wire.Name.Equals("未选择") Then
                                                    wir(EG(j).Wire.ID) = wir(EG(j).Wire.ID) + EG(j).Len_Renamed * EG(j).Num
                                                End If
                                            End If
                                            If Not EG(j).Cable Is Nothing Then
                                                If Not EG(j).Cable.Name.Equals("未选择") Then
                                                    cab(EG(j).Cable.dID) = cab(EG(j).Cable.dID) + EG(j).Len_Renamed * EG(j).Num
                                                End If
                                            End If
                                        End If
                                    Next
                                End If
                            Else
                                '电机组是混接
                                For j = 0 To iCur_Num_EG - 1
                                    ' When fDef_WMF_Type is not 0, several groups are counted the
                                    ' same way as mixed groups.
                                    If EG(j).FPXID = i Then
                                        If EG(j).Device.Pe <= 3 And ZPX(GX(m_GXID).ZPXID).SwiType = 1 Then
                                            If Not EG(j).DaoSwi Is Nothing Then
                                                Dao(EG(j).DaoSwi.ID) = Dao(EG(j).DaoSwi.ID) + EG(j).Num
                                            End If
                                        Else
                                            If Not EG(j).Switch Is Nothing Then
                                                swi(EG(j).Switch.ID) = swi(EG(j).Switch.ID) + EG(j).Num
                                            End If
                                        End If

                                        If ZPX(GX(m_GXID).ZPXID).CreClass = 3 And FPX(i).CrePos = 1 Then
                                            If Not EG(j).Creep_Prot Is Nothing Then
                                                crepr(EG(j).Creep_Prot.ID) = crepr(EG(j).Creep_Prot.ID) + EG(j).Num
                                            End If
                                        End If

                                        If EG(j).Device.Pe <= 3 And ZPX(GX(m_GXID).ZPXID).SwiType = 1 Then
                                            If Not EG(j).DaoSwi Is Nothing Then
                                                Dao(EG(j).DaoSwi.ID) = Dao(EG(j).DaoSwi.ID) + EG(j).Num
                                            End If
                                        Else
                                            If Not EG(j).Switch Is Nothing Then
                                                swi(EG(j).Switch.ID) = swi(EG(j).Switch.ID) + EG(j).Num
                                            End If
                                        End If

                                        If Not EG(j).Creep_Prot Is Nothing Then
                                            crepr(EG(j).Creep_Prot.ID) = crepr(EG(j).Creep_Prot.ID) + EG(j).Num
                                        End If

                                        If Not EG(j).Wire Is Nothing Then
                                            If Not EG(j).Wire.Name.Equals("未选择") Then
                                                wir(EG(j).Wire.ID) = wir(EG(j).Wire.ID) + EG(j).Len_Renamed * EG(j).Num
                                            End If
                                        End If
                                        If Not EG(j).Cable Is Nothing Then
                                            If Not EG(j).Cable.Name.Equals("未选择") Then
                                                cab(EG(j).Cable.dID) = cab(EG(j).Cable.dID) + EG(j).Len_Renamed * EG(j).Num
                                            End If
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    End If
                End If
            Next
        End If
        ' Names come from the global catalogue arrays at the same index as the counter. The count
        ' column is a string column, so the Short value is converted when the row is added.
        For j = 0 To swi.Length - 1
            If swi(j) > 0 Then tbl.Rows.Add(j, Switch(j).Name, swi(j), "开关")
        Next
        For j = 0 To Dao.Length - 1
            If Dao(j) > 0 Then tbl.Rows.Add(j, DaoSwi(j).Name, Dao(j), "刀开关")
        Next
        For j = 0 To crepr.Length - 1
            If crepr(j) > 0 Then tbl.Rows.Add(j, CrePrt(j).Name, crepr(j), "漏电保护器")
        Next
        For j = 0 To wir.Length - 1
            If wir(j) > 0 Then tbl.Rows.Add(j, Wire(j).Name, wir(j), "普通导线")
        Next
        For j = 0 To cab.Length - 1
            If cab(j) > 0 Then tbl.Rows.Add(j, Cable(j).Name & Cable(j).Section, cab(j), "成套电缆")
        Next
        '设置好结构后，传给控件
        Me.GridControl1.DataSource = tbl
        '设置列宽度自适应
        Me.grdCal.ExpandAllGroups()
        Me.grdCal.OptionsView.ShowGroupPanel = False
        Me.grdCal.BestFitColumns()

    End Sub

    ''' <summary>
    ''' Validates, writes the form into GX and rebuilds both views, returning False when CheckData
    ''' rejects the input or anything throws. bnCmd marks a call from the OK button, and bnMSG
    ''' decides whether a failure shows a message box.
    ''' </summary>
    Public Function SaveGX(Optional ByVal bnCmd As Boolean = False, Optional ByVal bnMSG As Boolean = True) As Boolean

        Try
            Dim isUpdate As Boolean, curNode As TreeNode
            ' A rejected input returns before any state changes and leaves IsChange as it was.
            If CheckData() = False Then Return False

            isUpdate = (m_GXID > -1)
            If m_GXID < 0 Then
                ' New line: fields are copied from the controls, with combo indices stored as
                ' 1-based codes to match LoadGX. Val turns text into numbers, so '12.5m' is stored
                ' as 12.5.
                Dim JS As New dGX
                JS.ZPXID = iCur_Ind_ZPX
                JS.Name = Trim(txtName.Text)
                JS.Len_Renamed = Val(txtGXLen.Text)
                JS.Cosin_Fai = Val(txtCOS.Text)
                JS.Kx = Val(txtKX.Text)
                JS.WireType = cmbGXWireType.SelectedIndex + 1
                JS.CableFS_Type = cmbCableFSType.SelectedIndex + 1
                JS.WireFS_Type = cmbWireFSType.SelectedIndex + 1
                JS.WireCore_Type = cmbCoreType.SelectedIndex + 1
                JS.CableInsuType = cmbCableInsuType.SelectedIndex + 1
                JS.WireInsuType = cmbInsuType.SelectedIndex + 1
                JS.TaoDia = Val(txtTaoDia.Text)
                JS.VType = optGroup.SelectedIndex + 1
                ' The new entry is then read back as GX(iCur_Num_GX), so GX must hold exactly
                ' iCur_Num_GX items before Add; the counters advance only afterwards.
                GX.Add(JS)
                ' The parent node is looked up by key 'ZPX' & iCur_Ind_ZPX anywhere in the main
                ' tree. If none exists, indexing (0) throws and the Catch reports a failed save,
                ' with GX already grown.
                With MDIMain.trnNode
                    '在当前总配箱节点下添加干线节点
                    curNode = .Nodes.Find("ZPX" & iCur_Ind_ZPX, True)(0).Nodes.Add("GX" & iCur_Num_GX, GX(iCur_Num_GX).Name)
                    curNode.ImageIndex = 2
                    curNode.SelectedImageIndex = 2

                    '设置选择节点（继续选中的节点）
                    .SelectedNode = curNode
                End With
                ' The new line becomes current, so a second save updates it instead of appending
                ' another.
                iCur_Ind_GX = iCur_Num_GX
                m_GXID = iCur_Ind_GX
                ZPX(iCur_Ind_ZPX).Num_GX = ZPX(iCur_Ind_ZPX).Num_GX + 1
                iCur_Num_GX = iCur_Num_GX + 1
            Else
                ' On a name change, whichever node is selected in the main tree gets the new text;
                ' StrComp compares case-sensitively here.
                If StrComp(GX(m_GXID).Name, Trim(txtName.Text)) <> 0 Then
                    GX(m_GXID).Name = Trim(txtName.Text)
                    MDIMain.trnNode.SelectedNode.Text = Trim(txtName.Text)
                End If

                GX(m_GXID).Len_Renamed = Val(txtGXLen.Text)
                GX(m_GXID).Cosin_Fai = Val(txtCOS.Text)
                GX(m_GXID).Kx = Val(txtKX.Text)
                GX(m_GXID).WireType = cmbGXWireType.SelectedIndex + 1
                GX(m_GXID).CableFS_Type = cmbCableFSType.SelectedIndex + 1
                GX(m_GXID).WireFS_Type = cmbWireFSType.SelectedIndex + 1
                GX(m_GXID).WireCore_Type = cmbCoreType.SelectedIndex + 1
                GX(m_GXID).CableInsuType = cmbCableInsuType.SelectedIndex + 1
                GX(m_GXID).WireInsuType = cmbInsuType.SelectedIndex + 1
                GX(m_GXID).TaoDia = Val(txtTaoDia.Text)
                GX(m_GXID).VType = optGroup.SelectedIndex + 1
            End If
            Me.IsChange = False
            ' After a first save the label leaves creation mode for the edit layout LoadGX uses.
            If isUpdate = True Then
            Else
                Me._lblGX_0.Text = "干线名称:"
                Me._lblGX_0.Left = 39
                Me._lblGX_0.ForeColor = System.Drawing.SystemColors.ControlText
                m_GXID = iCur_Ind_GX
            End If


            ' InitCal is called before the two views are rebuilt, so they show the shared arrays
            ' as InitCal leaves them.
            MDIMain.setDirty(True)
            InitCal()
            InputTreeList()
            InputGrid()

            Return True
        Catch ex As Exception
            ' The message names the line. When not called from OK (bnCmd False), IsChange is
            ' cleared so the failed edit is no longer reported as pending. Changes made before the
            ' exception are not undone.
            Dim err As String
            err = ex.Message
            If bnMSG Then MessageBox.Show("【" & Trim(txtName.Text) & "】保存失败！")
            If bnCmd = False Then
                Me.IsChange = False
            End If
            Return False
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Text edits flag a pending change once construction is over. txtGXLen is not listed here,
    ''' though its Validating handler can still set IsChange.
    ''' </summary>
    Private Sub txtGX_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged, txtKX.TextChanged, txtCOS.TextChanged, txtTaoDia.TextChanged
        If bnInit = False Then Me.IsChange = True
    End Sub

    ''' <summary>
    ''' An emptied box is refilled with 0 and flagged as changed. The 0 then fails the matching
    ''' CheckData test on save, so a blank field blocks saving.
    ''' </summary>
    Private Sub txtGX_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtGXLen.Validating, txtCOS.Validating, txtKX.Validating, txtTaoDia.Validating
        If CType(sender, TextBox).Text = "" Then
            CType(sender, TextBox).Text = "0"
            Me.IsChange = True
        End If
    End Sub

    ''' <summary>
    ''' cmbCableInsuType, cmbInsuType and cmbGXWireType are not listed here, so their changes do not
    ''' set IsChange through this handler.
    ''' </summary>
    Private Sub cmb_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbWireFSType.SelectedIndexChanged, cmbCoreType.SelectedIndexChanged, cmbCableFSType.SelectedIndexChanged
        If bnInit = False Then Me.IsChange = True
    End Sub

End Class
