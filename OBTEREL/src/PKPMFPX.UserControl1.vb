' Edits one FPX record and its list of devices, using header controls plus a DevExpress grid
' (grdEG) bound to the DataTable tblEG. LoadFPX fills the header either with defaults (m_FPXID <
' 0, a new box) or from FPX(m_FPXID). It then has InputGrid rebuild tblEG from the EG entries
' whose FPXID matches. SaveFPX runs CheckData, then either appends a new FPX, its EG entries and a
' tree node, or overwrites FPX(m_FPXID) and appends its rows again after DelEG. Change handlers
' set IsChange, and most of them skip this while bnInit is True. The laying and insulation grid
' columns share one editor, which is switched between the ordinary-wire and cable lists according
' to each row's wire type.
Imports System.Data
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Public Class PKPMFPX
#Region "窗体变量"

    ''' <summary>
    ''' Backs the grid. Its 17 String columns are created once in InputGrid, and their order is a
    ''' contract: AddEG, CheckData, SaveFPX and paste address cells by position (0 = device name, 1
    ''' = group, 2 = count, 3 = power unit, 4 = power, 8 = power factor, 9 = length, 10 = voltage,
    ''' and so on).
    ''' </summary>
    Dim tblEG As New DataTable
    ''' <summary>
    ''' Edit flag. Cleared by LoadFPX and by a successful SaveFPX, and set by the edit, delete,
    ''' insert and paste handlers below.
    ''' </summary>
    Public IsChange As Boolean = False
    ''' <summary>
    ''' True only while the constructor runs InitializeComponent, so that designer-set values do not
    ''' raise IsChange through the change handlers.
    ''' </summary>
    Dim bnInit As Boolean
    ''' <summary>
    ''' Grid row handle remembered by the Copy menu item, with -1 meaning nothing is copied. It is
    ''' reset on load, on delete and after each paste, so one copy allows one paste.
    ''' </summary>
    Private copyRow As Int16 = -1

    ''' <summary>
    ''' Column and row of the last left-clicked data cell, recorded by grdEG_MouseDown and reset to
    ''' 0 by LoadFPX.
    ''' </summary>
    Public iCurrentCol As Int16
    Public iCurrentRow As Int16
    ''' <summary>
    ''' Index into FPX of the box being edited, with -1 meaning a new box not yet saved. After the
    ''' first successful save of a new box, SaveFPX sets it to the new index, so later saves take
    ''' the edit branch.
    ''' </summary>
    Public m_FPXID As Int16 = -1
#End Region

    Sub New()

        ' The flag is raised before InitializeComponent and lowered after it, so any
        ' SelectedIndexChanged or TextChanged fired by designer settings leaves IsChange
        ' untouched.
        bnInit = True
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        bnInit = False

    End Sub
#Region "数据装载"


    ''' <summary>
    ''' 加载分配箱数据
    ''' </summary>
    ''' <param name="mFPXID"></param>
    ''' <remarks></remarks>
    Public Sub LoadFPX(ByVal mFPXID As Int16)

        ' Per-load state is reset first so a previously shown box leaves no cursor position,
        ' copied row or grid rows behind.
        iCurrentCol = 0
        iCurrentRow = 0
        IsChange = False
        copyRow = -1
        tblEG.Clear()
        m_FPXID = mFPXID

        ''加载分配箱表单数据
        If m_FPXID < 0 Then
            ' New box: the label is moved and coloured to mark creation, and the name is built
            ' from the current count, so with iCur_Num_FPX = 3 the name becomes 分配箱4.
            Label3.Text = "新建分配箱名称:"
            Label3.Left = 5
            Label3.ForeColor = Color.Blue
            txtName.Text = "分配箱" & (iCur_Num_FPX + 1)
            txtKX.Text = MyFloatToStr(fDef_FPX_Kx)
            txtCOS.Text = MyFloatToStr(fDef_FPX_Cosin_Fai)
            ' Index 1 selects the second wire-type entry. SetControl treats any index other than 0
            ' as cable, so a new box starts with the cable laying and insulation lists shown and
            ' txtTaoDia disabled.
            cmbEGWireType.SelectedIndex = 1
            cmbCableFSType.SelectedIndex = 0
            cmbWireFSType.SelectedIndex = 0
            cmbCoreType.SelectedIndex = 0
            cmbCableInsuType.SelectedIndex = 0
            cmbInsuType.SelectedIndex = 0
            txtTaoDia.Text = 50
            txtGXlen.Text = 20
            ' When the parent GX(iCur_Ind_GX) has VType 2, the option group is forced to index 1
            ' and locked. SaveFPX stores SelectedIndex + 1, so the box is saved with VType 2, and
            ' the cmbVType handlers then refuse 380 in the grid.
            If GX(iCur_Ind_GX).VType = 2 Then
                optGroup.SelectedIndex = 1
                optGroup.Enabled = False
            Else
                optGroup.SelectedIndex = 0
                optGroup.Enabled = True
            End If

            ' CrePos and GroupType are stored as zero-based indices (SaveFPX writes SelectedIndex
            ' unchanged), unlike the other combos.
            cmbCrePos.SelectedIndex = 1
            cmbGroupType.SelectedIndex = 0

        Else
            Label3.Text = "分配箱名称:"
            Label3.Left = 26
            Label3.ForeColor = SystemColors.ControlText
            txtName.Text = FPX(m_FPXID).Name
            txtKX.Text = MyFloatToStr(FPX(m_FPXID).Kx)
            txtCOS.Text = MyFloatToStr(FPX(m_FPXID).Cosin_Fai)
            txtGXlen.Text = MyFloatToStr(FPX(m_FPXID).Len_Renamed)

            ' Stored type codes are 1-based and SaveFPX writes SelectedIndex + 1, so 1 is
            ' subtracted here. For example, WireType 2 selects index 1, the cable entry.
            cmbEGWireType.SelectedIndex = FPX(m_FPXID).WireType - 1
            cmbCableFSType.SelectedIndex = FPX(m_FPXID).CableFS_Type - 1
            cmbWireFSType.SelectedIndex = FPX(m_FPXID).WireFS_Type - 1
            cmbCoreType.SelectedIndex = FPX(m_FPXID).WireCore_Type - 1
            cmbCableInsuType.SelectedIndex = FPX(m_FPXID).CableInsuType - 1
            cmbInsuType.SelectedIndex = FPX(m_FPXID).WireInsuType - 1
            txtTaoDia.Text = FPX(m_FPXID).TaoDia

            ' The parent GX is reached through the box's own GXID. A VType 2 parent forces the
            ' same locked choice as for a new box; otherwise the stored VType is turned back into
            ' an index.
            If GX(FPX(m_FPXID).GXID).VType = 2 Then
                optGroup.SelectedIndex = 1
                optGroup.Enabled = False
            Else
                optGroup.SelectedIndex = FPX(m_FPXID).VType - 1
                optGroup.Enabled = True
            End If
            cmbCrePos.SelectedIndex = FPX(m_FPXID).CrePos
            cmbGroupType.SelectedIndex = FPX(m_FPXID).GroupType
        End If

        ' InputGrid rebuilds and binds tblEG, InitComboBoxes fills the grid's repository lists
        ' (only on the first call), and SetControl shows the laying and insulation combos that
        ' match cmbEGWireType.
        InputGrid()
        InitComboBoxes()
        SetControl()
        SetToolTips()

    End Sub
    ''' <summary>
    ''' 重新适应列宽
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub FitCols()
        grdEG.BestFitColumns()
    End Sub
#End Region


    ''' <summary>
    ''' 保存分配箱名单、添加分配箱名单或保存一个分配箱上的设备列表
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Passes bnCmd = True, so if SaveFPX fails, its catch block leaves IsChange as it was.
        SaveFPX(True)
    End Sub


    ''' <summary>
    '''  增加一个设备
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInsert.Click, tsMenuItemAdd.Click
        AddEG(grdEG.RowCount - 1)
        IsChange = True
    End Sub

    ''' <summary>
    ''' 删除选定的设备
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click, tsMenuItemDel.Click
        ' Removes the selected rows through the bound view. copyRow is cleared because row handles
        ' shift after a deletion and the remembered handle could then point at a different device.
        Me.grdEG.DeleteSelectedRows()
        copyRow = -1
        MDIMain.setDirty(True)
        IsChange = True
    End Sub


    ''' <summary>
    ''' 下拉菜单选择后设置分配箱属性列显示状态
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    ''' <remarks></remarks>
    Private Sub cmbEGWireType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEGWireType.SelectedIndexChanged

        ' Swaps the header's laying and insulation combos between the ordinary-wire and cable
        ' pairs.
        SetControl()
        If bnInit = False Then IsChange = True
    End Sub

    ''' <summary>
    ''' 编辑框值将改变
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbVType_EditValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles cmbVType.EditValueChanging
        ' With option index 1 (the 220-only choice, forced when the parent's VType is 2), choosing
        ' 380 in the grid voltage editor is cancelled.
        If optGroup.SelectedIndex = 1 AndAlso e.NewValue = "380" Then
            e.Cancel = True
        End If
      
    End Sub

    ''' <summary>
    ''' 当在选择电压等级时控制显示列表选择
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbVType_QueryPopUp(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbVType.QueryPopUp
        ' In the same mode the voltage list is not allowed to drop down at all.
        If optGroup.SelectedIndex = 1 Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' 编辑框值已发生变化的事件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbRepositoryItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVType.SelectedIndexChanged, cmbCableFSTypeEG.SelectedIndexChanged, cmbGroup.SelectedIndexChanged, cmbInsuTypeEG.SelectedIndexChanged, cmbU.SelectedIndexChanged, cmbWireFSTypeEG.SelectedIndexChanged, cmbWireType.SelectedIndexChanged, cmbCoreTypeEG.SelectedIndexChanged, cmbCableInsuTypeEG.SelectedIndexChanged
        ' Shared by all grid repository editors: any selection made after construction marks the
        ' box as changed.
        If bnInit = False Then IsChange = True
    End Sub

    ''' <summary>
    ''' 单元格值已发生变化
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grdEG_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grdEG.CellValueChanged

        '单元格的值已经改变
        If grdEG.FocusedColumn.Caption = "导线类型" Then

            ' The laying and insulation lists differ between ordinary wire and cable, so changing
            ' the wire type swaps both column editors. It also resets the laying and insulation cells to the
            ' first item of the new list, because the old values belong to the other list.
            If grdEG.GetFocusedValue = "普通导线" Then
                grdEG.Columns("FSTypeEG").ColumnEdit = cmbWireFSTypeEG
                grdEG.Columns("InsuTypeEG").ColumnEdit = cmbInsuTypeEG
                tblEG.Rows.Item(grdEG.FocusedRowHandle).Item("InsuTypeEG") = cmbInsuTypeEG.Items.Item(0).ToString
                tblEG.Rows.Item(grdEG.FocusedRowHandle).Item("FSTypeEG") = cmbWireFSTypeEG.Items.Item(0).ToString
            Else
                grdEG.Columns("FSTypeEG").ColumnEdit = cmbCableFSTypeEG
                grdEG.Columns("InsuTypeEG").ColumnEdit = cmbCableInsuTypeEG
                tblEG.Rows.Item(grdEG.FocusedRowHandle).Item("InsuTypeEG") = cmbCableInsuTypeEG.Items.Item(0).ToString
                tblEG.Rows.Item(grdEG.FocusedRowHandle).Item("FSTypeEG") = cmbCableFSTypeEG.Items.Item(0).ToString

            End If
        End If
        ' The writes above go to tblEG.Rows by FocusedRowHandle, which names the same row only
        ' while the view shows rows in table order. UpdateCurrentRow then pushes the focused row's
        ' edit into the data source.
        grdEG.UpdateCurrentRow()
    End Sub
    ''' <summary>
    ''' 单元格处于编辑状态
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grdEG_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdEG.MouseDown

        ' Only left clicks swap editors; right clicks are handled in grdEG_MouseUp.
        If e.Button <> MouseButtons.Left Then Exit Sub

        Dim hitInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = grdEG.CalcHitInfo(e.X, e.Y)
        Dim colCaption As String
        ' Stops when the grid is empty or the click is not on a data cell, where hitInfo has no
        ' column to read.
        If grdEG.RowCount = 0 Or Not hitInfo.InRowCell Then Exit Sub
        iCurrentCol = hitInfo.Column.AbsoluteIndex
        iCurrentRow = hitInfo.RowHandle

        colCaption = hitInfo.Column.Caption
        '当前单元格
        If iCurrentCol = 0 Then Exit Sub
        ' The laying and insulation columns each share one editor across all rows. The editor is
        ' therefore chosen on each click from the clicked row's WireType, before the cell opens;
        ' clicking the laying cell of a cable row, for example, gives the two-item cable list.
        If colCaption = "敷设方式" Then

            If grdEG.GetRowCellValue(iCurrentRow, "WireType").ToString = "普通导线" Then
                grdEG.Columns(iCurrentCol).ColumnEdit = cmbWireFSTypeEG
            Else
                grdEG.Columns(iCurrentCol).ColumnEdit = cmbCableFSTypeEG
            End If
            Exit Sub
        ElseIf colCaption = "绝缘层材料" Then
            If grdEG.GetRowCellValue(iCurrentRow, "WireType").ToString = "普通导线" Then
                grdEG.Columns(iCurrentCol).ColumnEdit = cmbInsuTypeEG
            Else
                grdEG.Columns(iCurrentCol).ColumnEdit = cmbCableInsuTypeEG
            End If
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' 鼠标点击右键显示上下文菜单
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grdEG_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdEG.MouseUp
        ' Add is always offered. Delete and Copy need a focused data row (handle above -1), and
        ' Paste needs a row remembered by Copy.
        If e.Button = MouseButtons.Right Then

            tsMenuItemAdd.Enabled = True
            If grdEG.FocusedRowHandle > -1 Then
                tsMenuItemDel.Enabled = True
                tsMenuItemCopy.Enabled = True
            Else
                tsMenuItemDel.Enabled = False
                tsMenuItemCopy.Enabled = False
            End If

            If copyRow < 0 Then
                tsMenuItemPaste.Enabled = False
            Else
                tsMenuItemPaste.Enabled = True
            End If
            ContextMenuStrip1.Show()
        End If
    End Sub

    ''' <summary>
    ''' 控制输入类型为数字或小数点
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtFPX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGXlen.KeyPress, txtTaoDia.KeyPress, txtKX.KeyPress, txtCOS.KeyPress
        ' Accepts digits, backspace (ChrW(8)) and at most one decimal point. With "1.5" in the
        ' box, for example, a second "." is swallowed and a digit is accepted.
        If (Char.IsDigit(e.KeyChar())) Or e.KeyChar = ChrW(8) Or e.KeyChar = "." Then
            If e.KeyChar = "." And CType(sender, TextBox).Text.Contains(".") Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' 编辑器中单元格已按键按下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridControl1_EditorKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GridControl1.EditorKeyPress

        ' In-cell keystrokes are filtered by the field name of the focused column.
        Dim cellField As String = grdEG.FocusedColumn.FieldName
        Select Case cellField
            Case "GroupNum"
                ' Group numbers take digits only, with no decimal point. Once the editor text
                ' parses to 0, further digits are refused, so "0" cannot become "05"; backspace is
                ' always allowed.
                If Char.IsDigit(e.KeyChar()) Then
                    If grdEG.ActiveEditor.Text <> "" AndAlso Convert.ToInt16(grdEG.ActiveEditor.Text) = 0 Then
                        e.Handled = True
                    Else
                        e.Handled = False
                        IsChange = True
                    End If
                ElseIf e.KeyChar = ChrW(8) Then
                    e.Handled = False
                    IsChange = True
                Else
                    e.Handled = True

                End If

            Case "DevVol"
                ' In the 220-only mode, keys are refused while the voltage editor already shows
                ' "220". Otherwise control jumps to label 1 and uses the shared numeric filter.
                If optGroup.SelectedIndex = 1 And grdEG.ActiveEditor.Text = "220" Then
                    e.Handled = True
                Else
                    GoTo 1
                End If

            Case "Count", "Power", "Kx", "Jc", "Jc1", "Cosin_Fai", "WireLength", "DevVol", "TaoDiaoEG"
1:
                ' Same digit, backspace and single-point rule as txtFPX_KeyPress, applied to the
                ' active grid editor; accepted keys mark the box changed.
                If (Char.IsDigit(e.KeyChar())) Or e.KeyChar = ChrW(8) Or e.KeyChar = "." Then
                    If e.KeyChar = "." And grdEG.ActiveEditor.Text.Contains(".") Then
                        e.Handled = True
                    Else
                        e.Handled = False
                        IsChange = True
                    End If
                Else
                    e.Handled = True

                End If

        End Select
    End Sub

    ''' <summary>
    ''' 检查数据的有效性
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CheckData() As Int16
        ' Returns -1 (or 0 for the sleeve check) after showing a message and, for header fields,
        ' focusing the offending box. On success it returns the row count, which SaveFPX both
        ' tests (<= 0 fails) and uses as the number of rows to save.
        Dim j As Int16


        If txtName.Text.Length <= 0 Then
            MsgBox("请给分配箱命名!", , AppTitle)
            CheckData = -1
            txtName.Focus()

            Exit Function
        End If
        ' Val reads the leading number and gives 0 for text such as "abc", so non-numbers fail the
        ' > 0 tests. The range is (0, 1]: "1" passes, while "0" and "1.2" fail.
        If Val(txtKX.Text) <= 0 Or Val(txtKX.Text) > 1 Then
            MsgBox("需要系数Kx在0到1之间!", , AppTitle)
            CheckData = -1
            txtKX.Focus()

            Exit Function
        End If
        If Val(txtCOS.Text) <= 0 Or Val(txtCOS.Text) > 1 Then
            MsgBox("功率因数Cosφ在0到1之间!", , AppTitle)
            CheckData = -1
            txtCOS.Focus()

            Exit Function
        End If

        If Val(txtGXlen.Text) <= 0 Then
            MsgBox("分配箱干线长必须为大于0的数字!", , AppTitle)
            CheckData = -1
            txtGXlen.Focus()

            Exit Function
        End If

        If optGroup.SelectedIndex = -1 Then
            MsgBox("请选择干线用途!", , AppTitle)
            CheckData = -1
            optGroup.Focus()

            Exit Function
        End If

        If Val(txtTaoDia.Text) <= 0 Then
            MsgBox("套管直径必须为大于0的整数!", , AppTitle)
            ' This check returns 0 rather than -1; SaveFPX's <= 0 test rejects both.
            CheckData = 0
            txtTaoDia.Focus()

            Exit Function
        End If

        With grdEG
            ' Grid cells are checked by column position: name must be non-empty; count, power and
            ' length must be above 0; demand factor, both duty ratios and power factor must lie in
            ' (0, 1]. Messages number rows from 1, so j = 0 is reported as item 1.
            For j = 0 To .RowCount - 1
                If Len(.GetRowCellValue(j, .Columns(0)).ToString) <= 0 Then
                    MsgBox("第" & (j + 1) & "项设备名不能为空!", , AppTitle)
                    CheckData = -1
                    Exit Function
                End If


                If Val(.GetRowCellValue(j, .Columns(2)).ToString) <= 0 Then
                    MsgBox("第" & (j + 1) & "项数量必须为大于0的数字!", , AppTitle)
                    CheckData = -1
                    Exit Function
                End If

                If Val(.GetRowCellValue(j, .Columns(4)).ToString) <= 0 Then
                    MsgBox("第" & (j + 1) & "项安装功率必须为大于0的数字!", , AppTitle)
                    CheckData = -1
                    Exit Function
                End If
                If Val(.GetRowCellValue(j, .Columns(5)).ToString) <= 0 Or Val(.GetRowCellValue(j, .Columns(5)).ToString) > 1 Then
                    MsgBox("第" & (j + 1) & "项需要系数必须为大于0小于等于1的数字!", , AppTitle)
                    CheckData = -1
                    Exit Function
                End If

                If Val(.GetRowCellValue(j, .Columns(6)).ToString) <= 0 Or Val(.GetRowCellValue(j, .Columns(6)).ToString) > 1 Then
                    MsgBox("第" & (j + 1) & "项铭牌暂载率必须为大于0小于等于1的数字!", , AppTitle)
                    CheckData = -1
                    Exit Function
                End If

                If Val(.GetRowCellValue(j, .Columns(7)).ToString) <= 0 Or Val(.GetRowCellValue(j, .Columns(7)).ToString) > 1 Then
                    MsgBox("第" & (j + 1) & "项实际暂载率必须为大于0小于等于1的数字!", , AppTitle)
                    CheckData = -1
                    Exit Function
                End If
                If Val(.GetRowCellValue(j, .Columns(8)).ToString) <= 0 Or Val(.GetRowCellValue(j, .Columns(8)).ToString) > 1 Then
                    MsgBox("第" & (j + 1) & "项功率因数必须为大于0小于等于1的数字!", , AppTitle)
                    CheckData = -1
                    Exit Function
                End If

                If Val(.GetRowCellValue(j, .Columns(9)).ToString) <= 0 Then
                    MsgBox("第" & (j + 1) & "项与分配箱距离必须为大于0!", , AppTitle)
                    CheckData = -1
                    Exit Function
                End If
            Next
            CheckData = .RowCount
        End With
    End Function

    ''' <summary>
    ''' 设置控件的可见性
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetControl()

        ' All four header combos are hidden first, then the pair for the chosen wire type is
        ' shown. Sleeve diameter can be edited only for index 0, ordinary wire.
        cmbCableFSType.Visible = False
        cmbWireFSType.Visible = False
        cmbCableInsuType.Visible = False
        cmbInsuType.Visible = False
        If cmbEGWireType.SelectedIndex = 0 Then

            cmbWireFSType.Visible = True
            cmbInsuType.Visible = True
            txtTaoDia.Enabled = True
        Else

            cmbCableFSType.Visible = True
            cmbCableInsuType.Visible = True
            txtTaoDia.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' 设置提示信息
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetToolTips()
        Dim tTipText As String
        ' Each control's tooltip text is looked up by its code in SetTipText.
        tTipText = SetTipText(1)
        ToolTip1.SetToolTip(txtName, tTipText)
        tTipText = SetTipText(2)
        ToolTip1.SetToolTip(txtKX, tTipText)
        tTipText = SetTipText(3)
        ToolTip1.SetToolTip(txtCOS, tTipText)
        tTipText = SetTipText(11)
        ToolTip1.SetToolTip(txtGXlen, tTipText)
        tTipText = SetTipText(9)
        ToolTip1.SetToolTip(cmdDelete, tTipText)
    End Sub

    ''' <summary>
    ''' 定义工具条提示信息
    ''' </summary>
    ''' <param name="IType"></param>
    ''' <remarks></remarks>
    Private Function SetTipText(ByRef IType As Int16)
        ' Picks the tooltip text by code. A code outside 1 to 11 matches no case, so the function
        ' returns Nothing.
        Select Case IType
            Case 1
                SetTipText = "输入分配箱名" & vbNewLine & "可以取代软件自动生成的分配箱名"
            Case 2
                SetTipText = "输入分配箱需要系数" & vbNewLine & "可以取代分配箱需要系数的默认值"
            Case 3
                SetTipText = "输入分配箱功率因数" & vbNewLine & "可以取代分配箱功率因数的默认值"
            Case 4
                SetTipText = "设置总配电箱至该分配箱的导线长度" & vbNewLine & "计算该段线路上的电压降"
            Case 5
                SetTipText = "选择分配箱类别" & vbNewLine & "若设置成动力分配箱,则该分配箱中可以设置动力设备,也可以设置照明设备"
            Case 6
                SetTipText = "选择分配箱类别" & vbNewLine & "若设置成照明分配箱,则该分配箱中只能设置照明设备"
            Case 7
                SetTipText = "选择电机的组别" & vbNewLine & "同一组号的表示它们使用同一条分配箱引出线以及同一个引出开关" & vbNewLine & "但它们仍有各自的开关箱"
            Case 8
                SetTipText = "选择电机的电压类别" & vbNewLine & "380V表示动力设备,220V表示照明设备"
            Case 9
                SetTipText = "点击某一电机的设备名" & vbNewLine & "待输入框出现后,点此删除键可删除该电机"
            Case 10
                SetTipText = "选择分配箱类别" & vbNewLine & "若设置成动力分配箱,则该分配箱中可以设置动力设备,也可以设置照明设备" & vbNewLine & "选择分配箱类别" & vbNewLine & "若设置成照明分配箱,则该分配箱中只能设置照明设备"
            Case 11
                SetTipText = "设置分配电箱至开关箱的导线长度" & vbNewLine & "计算该段线路上的电压降"
        End Select

    End Function


    ''' <summary>
    ''' 将数据导入GIRD控件表中
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InputGrid()
        Dim i As Int16
        With grdEG
            ' Columns are added only on the first call, because LoadFPX reuses the same table.
            ' Every column is String, so numbers are held as text and SaveFPX parses them back
            ' with Val.
            If tblEG.Columns.Count = 0 Then

                tblEG.Columns.Add("DevName", GetType(String))
                tblEG.Columns.Add("GroupNum", GetType(String))
                tblEG.Columns.Add("Count", GetType(String))
                tblEG.Columns.Add("PowerUnit", GetType(String))
                tblEG.Columns.Add("Power", GetType(String))
                tblEG.Columns.Add("Kx", GetType(String))
                tblEG.Columns.Add("Jc", GetType(String))
                tblEG.Columns.Add("Jc1", GetType(String))
                tblEG.Columns.Add("Cosin_Fai", GetType(String))
                tblEG.Columns.Add("WireLength", GetType(String))
                tblEG.Columns.Add("DevVol", GetType(String))
                tblEG.Columns.Add("Type", GetType(String))
                tblEG.Columns.Add("WireType", GetType(String))
                tblEG.Columns.Add("CoreType", GetType(String))
                tblEG.Columns.Add("FSTypeEG", GetType(String))
                tblEG.Columns.Add("InsuTypeEG", GetType(String))
                tblEG.Columns.Add("TaoDiaoEG", GetType(String))
            End If

            tblEG.Rows.Clear()

            ' A new box starts with an empty grid.
            If Me.m_FPXID < 0 Then '新建的分配箱

            Else
                '  Grid列表单上的序号   
                For i = 0 To iCur_Num_EG - 1
                    ' Entries are scanned in EG order up to iCur_Num_EG, and those belonging to
                    ' this box become rows. Rows.Add fills the first 11 columns, with PowerUnit
                    ' and DevVol left blank and filled just below.
                    If EG(i).FPXID = m_FPXID Then
                        '添加新行
                        tblEG.Rows.Add( _
                        EG(i).Device.Name, _
                        EG(i).GroupID, _
                        EG(i).Num, _
                        "", _
                        MyFloatToStr(EG(i).Device.Pe), _
                        MyFloatToStr(EG(i).Device.Kx), _
                        MyFloatToStr(EG(i).Device.Jc), _
                        MyFloatToStr(EG(i).Device.Jc1), _
                        MyFloatToStr(EG(i).Device.Cosin_Fai), _
                        EG(i).Len_Renamed, _
                        "")
                        ' A device with no unit is shown in kW.
                        If EG(i).Device.sPe = "" Then
                            tblEG.Rows(tblEG.Rows.Count - 1).Item("PowerUnit") = "kW"
                        Else
                            tblEG.Rows(tblEG.Rows.Count - 1).Item("PowerUnit") = EG(i).Device.sPe
                        End If
                        ' SaveFPX stores kVA entries as kW (value times power factor), so the
                        ' shown value is divided back. For example, 10 kVA at 0.8 is saved as 8
                        ' and shown again as 8 / 0.8 = 10. UCase makes "kva" and "KVA" match
                        ' alike.
                        If UCase(EG(i).Device.sPe) = "KVA" Then
                            tblEG.Rows(tblEG.Rows.Count - 1).Item("Power") = MyFloatToStr(EG(i).Device.Pe / EG(i).Device.Cosin_Fai)
                        End If

                        ' VType 1 shows 380 and VType 2 shows 220; any other value leaves the cell
                        ' blank.
                        If EG(i).Device.VType = 1 Then
                            tblEG.Rows(tblEG.Rows.Count - 1).Item("DevVol") = "380"
                        ElseIf EG(i).Device.VType = 2 Then
                            tblEG.Rows(tblEG.Rows.Count - 1).Item("DevVol") = "220"
                        End If
                        tblEG.Rows(tblEG.Rows.Count - 1).Item("Type") = EG(i).Device.Type
                        ' The wire type decides which pair of stored codes (wire or cable laying
                        ' and insulation) is turned into list names. A wire type matching neither
                        ' constant leaves the three cells empty.
                        If EG(i).WireType = WIRETYPE_LOW Then
                            tblEG.Rows(tblEG.Rows.Count - 1).Item("WireType") = "普通导线"
                            tblEG.Rows(tblEG.Rows.Count - 1).Item("FSTypeEG") = GetFSTypeName(EG(i).WireType, EG(i).WireFS_Type)
                            tblEG.Rows(tblEG.Rows.Count - 1).Item("InsuTypeEG") = GetInsuTypeName(EG(i).WireType, EG(i).WireInsuType)
                        ElseIf EG(i).WireType = WIRETYPE_CABLE Then
                            tblEG.Rows(tblEG.Rows.Count - 1).Item("WireType") = "成套电缆"
                            tblEG.Rows(tblEG.Rows.Count - 1).Item("FSTypeEG") = GetFSTypeName(EG(i).WireType, EG(i).CableFS_Type)
                            tblEG.Rows(tblEG.Rows.Count - 1).Item("InsuTypeEG") = GetInsuTypeName(EG(i).WireType, EG(i).CableInsuType)
                        End If

                        If EG(i).WireCore_Type = WIRE_CORE_COPPER Then
                            tblEG.Rows(tblEG.Rows.Count - 1).Item("CoreType") = "铜"
                        ElseIf EG(i).WireCore_Type = WIRE_CORE_ALUMINIUM Then
                            tblEG.Rows(tblEG.Rows.Count - 1).Item("CoreType") = "铝"
                        End If
                        '套管直径
                        tblEG.Rows(tblEG.Rows.Count - 1).Item("TaoDiaoEG") = EG(i).TaoDia.ToString
                    End If
                Next
            End If
            ' Rebinding the same table refreshes the grid, and column widths are refitted to the
            ' new contents.
            GridControl1.DataSource = tblEG
            grdEG.BestFitColumns()
        End With

    End Sub

    ''' <summary>
    ''' 初始化下拉框中的内容
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitComboBoxes()
        ' LoadFPX calls this on every load, so the cmbVType item count guards the fill and the
        ' lists are added once. Item order mirrors the codes in GetFSTypeID and GetInsuTypeID; for
        ' example, 穿焊接钢管 is code 2 in the wire list and 埋地敷设 is code 2 in the cable list.
        If cmbVType.Items.Count = 0 Then
            cmbU.Items.AddRange(New Object() {"kW", "kVA"})
            cmbVType.Items.AddRange(New Object() {"380", "220"})
            cmbWireFSTypeEG.Items.AddRange(New Object() {"空气明敷", "穿焊接钢管", "穿硬塑料管"})
            cmbCableFSTypeEG.Items.AddRange(New Object() {"空气明敷", "埋地敷设"})
            cmbInsuTypeEG.Items.AddRange(New Object() {"橡皮", "塑料"})
            cmbCableInsuTypeEG.Items.AddRange(New Object() {"聚氯乙烯", "聚氯乙烯(铠装)", "交联聚乙烯", "交联聚乙烯(铠装)"})

        End If
    End Sub


    ''' <summary>
    ''' 根据敷设方式名称获取代码
    ''' </summary>
    ''' <param name="FSName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetFSTypeID(ByVal FSName As String) As Int16
        ' Unknown names give 1. Codes overlap across the two lists (2 is steel pipe for wire but
        ' buried for cable), so SaveFPX stores the code only in the field that matches the row's
        ' wire type.
        GetFSTypeID = 1
        Select Case FSName
            Case "空气明敷"
                GetFSTypeID = 1
            Case "穿焊接钢管"
                GetFSTypeID = 2
            Case "穿硬塑料管"
                GetFSTypeID = 3
            Case "埋地敷设"
                GetFSTypeID = 2
        End Select

    End Function

    ''' <summary>
    ''' 根据敷设方式代码获取名称
    ''' </summary>
    ''' <param name="WireTypeID"></param>
    ''' <param name="FSTypeID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetFSTypeName(ByVal WireTypeID As Int16, ByVal FSTypeID As Int16) As String
        GetFSTypeName = "空气明敷"
        ' WireTypeID 1 reads the three-item wire list and any other value reads the two-item cable
        ' list. A code with no case keeps the 空气明敷 default.
        If WireTypeID = 1 Then
            Select Case FSTypeID
                Case 1
                    GetFSTypeName = "空气明敷"
                Case 2
                    GetFSTypeName = "穿焊接钢管"
                Case 3
                    GetFSTypeName = "穿硬塑料管"
            End Select
        Else
            Select Case FSTypeID
                Case 1
                    GetFSTypeName = "空气明敷"
                Case 2
                    GetFSTypeName = "埋地敷设"
            End Select
        End If
    End Function

    ''' <summary>
    ''' 根据绝缘层材料名称获取代码
    ''' </summary>
    ''' <param name="InsuName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetInsuTypeID(ByVal InsuName As String) As Int16
        ' As with laying, the codes overlap: 塑料 and 聚氯乙烯(铠装) both give 2. Unknown names give 1.
        Dim InsuTypeID As Int16 = 1
        Select Case InsuName
            Case "橡皮"
                InsuTypeID = 1
            Case "塑料"
                InsuTypeID = 2
            Case "聚氯乙烯"
                InsuTypeID = 1
            Case "聚氯乙烯(铠装)"
                InsuTypeID = 2
            Case "交联聚乙烯"
                InsuTypeID = 3
            Case "交联聚乙烯(铠装)"
                InsuTypeID = 4
        End Select
        GetInsuTypeID = InsuTypeID
    End Function

    ''' <summary>
    ''' 根据绝缘层材料代码获取名称
    ''' </summary>
    ''' <param name="WireTypeID"></param>
    ''' <param name="InsuTypeID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetInsuTypeName(ByVal WireTypeID As Int16, ByVal InsuTypeID As Int16) As String
        ' For wire, any code other than 2 gives 橡皮. For cable, codes 1 to 4 pick their names and
        ' any other code keeps the 聚氯乙烯 default.
        Dim InsuTypeName As String = "聚氯乙烯"
        If WireTypeID = 1 Then
            Select Case InsuTypeID
                Case 1
                    InsuTypeName = "橡皮"
                Case 2
                    InsuTypeName = "塑料"
                Case Else
                    InsuTypeName = "橡皮"
            End Select
        Else

            Select Case InsuTypeID
                Case 1
                    InsuTypeName = "聚氯乙烯"
                Case 2
                    InsuTypeName = "聚氯乙烯(铠装)"
                Case 3
                    InsuTypeName = "交联聚乙烯"
                Case 4
                    InsuTypeName = "交联聚乙烯(铠装)"
            End Select
        End If
        GetInsuTypeName = InsuTypeName
    End Function
    ''' <summary>
    ''' 增加一个设备
    ''' </summary>
    ''' <param name="row"></param>
    ''' <remarks></remarks>
    Private Sub AddEG(ByRef row As Int16)
        Dim G, k As Integer


        With grdEG
            ' The index is cleared before the picker opens, so a device chosen in an earlier
            ' session cannot be added when nothing is chosen now. The picker is shown read-only,
            ' with its insert and delete buttons hidden, and its argument is True in the 220-only
            ' mode.
            iCur_Ind_Dev = -1
            frmDevDB.cmdInsert.Visible = False
            frmDevDB.cmdDelete.Visible = False
            frmDevDB.grdDev.OptionsBehavior.Editable = False
            frmDevDB.ShowMe(optGroup.SelectedIndex = 1)

            If frmDevDB.bnOK = False Then Exit Sub


            If iCur_Ind_Dev < 0 Then Exit Sub


            ' The new row goes at the end of tblEG and becomes the focused row, and the cells
            ' below are filled by column position through the view.
            tblEG.Rows.InsertAt(tblEG.NewRow, grdEG.RowCount)
            .FocusedRowHandle = grdEG.RowCount - 1
            .FocusedColumn = .Columns(0)
            .SetFocusedRowCellValue(.Columns(0), Device(iCur_Ind_Dev).Name)
            ' G becomes the highest group number already used, skipping the new row's DBNull cell,
            ' and the new device gets G + 1. For example, groups 1, 3 and 2 give 4.
            G = 0
            For k = 0 To grdEG.RowCount - 1
                If Not IsDBNull(grdEG.GetRowCellValue(k, .Columns(1))) Then
                    If G < CInt(grdEG.GetRowCellValue(k, .Columns(1))) Then
                        G = CInt(grdEG.GetRowCellValue(k, .Columns(1)))
                    End If
                End If
            Next

            .SetFocusedRowCellValue(.Columns(1), (G + 1)) '组号
            .SetFocusedRowCellValue(.Columns(2), "1") '数量
            If Device(iCur_Ind_Dev).sPe = "" Then
                .SetFocusedRowCellValue(.Columns(3), "kW") '功率单位
            Else
                .SetFocusedRowCellValue(.Columns(3), Device(iCur_Ind_Dev).sPe) '功率单位
            End If


            ' Power is the device's Pe times its M, so Pe 7.5 with M 2 gives 15.
            .SetFocusedRowCellValue(.Columns(4), MyFloatToStr(c2dbl(Device(iCur_Ind_Dev).Pe) * c2dbl(Device(iCur_Ind_Dev).M))) '功率
            .SetFocusedRowCellValue(.Columns(5), MyFloatToStr(Device(iCur_Ind_Dev).Kx)) '需要系数
            .SetFocusedRowCellValue(.Columns(6), MyFloatToStr(Device(iCur_Ind_Dev).Jc)) '铭牌暂载率
            .SetFocusedRowCellValue(.Columns(7), MyFloatToStr(Device(iCur_Ind_Dev).Jc1)) '实际暂载率
            .SetFocusedRowCellValue(.Columns(8), MyFloatToStr(Device(iCur_Ind_Dev).Cosin_Fai)) '功率因数
            ' Default length is 3. The wire defaults are cable, copper, 空气明敷 and 聚氯乙烯, which are
            ' the first items of the cable lists, so the row's value matches the editor the grid
            ' shows for it.
            .SetFocusedRowCellValue(.Columns(9), "3") '导线长
            ' SaveFPX reads this cell back with Val and maps 380 to VType 1 and 220 to VType 2.
            If Device(iCur_Ind_Dev).VType = 1 Then
                .SetFocusedRowCellValue(.Columns(10), 380) '电压
            ElseIf Device(iCur_Ind_Dev).VType = 2 Then
                .SetFocusedRowCellValue(.Columns(10), 220) '电压
            End If

            .SetFocusedRowCellValue(.Columns(11), MyFloatToStr(Device(iCur_Ind_Dev).Type)) '设备类型

            .SetFocusedRowCellValue(.Columns(12), "成套电缆") '导线类型
            .SetFocusedRowCellValue(.Columns(13), "铜") '线芯材料
            .SetFocusedRowCellValue(.Columns(14), "空气明敷") '敷设方式

            .SetFocusedRowCellValue(.Columns(15), "聚氯乙烯") '绝缘层材料
            .SetFocusedRowCellValue(.Columns(16), "50") '套管直径
            MDIMain.setDirty(True)

        End With


    End Sub

    ''' <summary>
    ''' 保存一个分配箱上的所有设备
    ''' </summary>
    ''' <remarks></remarks>
    Public Function SaveFPX(Optional ByVal bnCmd As Boolean = False, Optional ByVal bnMsg As Boolean = True) As Boolean
        Try
            Dim bnEdit As Boolean, iNum As Int16, j As Int16, tNode As TreeNode
            Dim tFPX As dFPX
            Dim tEG As dElect_Group
            With tblEG
                '检查数据的有效性
                If grdEG.RowCount = 0 Then
                    MessageBox.Show("无法保存，请先添加设备！")
                    Return False
                End If
                iNum = CheckData()
                If iNum <= 0 Then
                    Return False
                End If

                ' Commits a value still held by an open cell editor into tblEG before the rows are
                ' read.
                grdEG.CloseEditor()

                bnEdit = m_FPXID > -1

                If m_FPXID < 0 Then

                    tFPX = New dFPX
                    tFPX.Name = Trim(txtName.Text)

                    ' New box: the header fields are copied into a fresh dFPX, and combo indices
                    ' are turned back into 1-based codes.
                    tFPX.GXID = iCur_Ind_GX
                    tFPX.Kx = Val(txtKX.Text)
                    tFPX.Cosin_Fai = Val(txtCOS.Text)
                    tFPX.Len_Renamed = Val(txtGXlen.Text)
                    tFPX.WireType = cmbEGWireType.SelectedIndex + 1
                    tFPX.CableFS_Type = cmbCableFSType.SelectedIndex + 1
                    tFPX.WireFS_Type = cmbWireFSType.SelectedIndex + 1
                    tFPX.WireCore_Type = cmbCoreType.SelectedIndex + 1
                    tFPX.CableInsuType = cmbCableInsuType.SelectedIndex + 1
                    tFPX.WireInsuType = cmbInsuType.SelectedIndex + 1
                    tFPX.TaoDia = Val(txtTaoDia.Text)

                    ' Rows are read from tblEG by index 0 to iNum - 1, in table order, by position
                    ' or by column name.
                    For j = 0 To iNum - 1
                        tEG = New dElect_Group
                        tEG.Device.Name = .Rows(j).Item("DevName").ToString
                        tEG.GroupID = .Rows(j).Item(1).ToString
                        tEG.Num = Val(.Rows(j).Item(2).ToString)

                        tEG.Device.sPe = .Rows(j).Item(3).ToString
                        tEG.Device.Pe = Val(.Rows(j).Item(4).ToString)
                        ' A power entered in kVA is stored as kW by multiplying it by the row's
                        ' power factor, so 10 kVA at 0.8 is stored as 8.
                        If UCase(.Rows(j).Item(3).ToString) = "KVA" Then
                            tEG.Device.Pe = Val(.Rows(j).Item(4).ToString) * Val(.Rows(j).Item(8).ToString)
                        End If
                        tEG.Device.Kx = Val(.Rows(j).Item(5).ToString)
                        tEG.Device.Jc = Val(.Rows(j).Item(6).ToString)
                        tEG.Device.Jc1 = Val(.Rows(j).Item(7).ToString)
                        tEG.Device.Cosin_Fai = Val(.Rows(j).Item(8).ToString)
                        tEG.Len_Renamed = Val(.Rows(j).Item(9).ToString)
                        If Val(.Rows(j).Item(10).ToString) = 380 Then
                            tEG.Device.VType = 1
                        ElseIf Val(.Rows(j).Item(10).ToString) = 220 Then
                            tEG.Device.VType = 2
                        End If
                        tEG.Device.Type = Val(.Rows(j).Item("Type").ToString)
                        ' Only the fields of the row's wire type are set; the other pair keeps the
                        ' defaults of the new dElect_Group.
                        If .Rows(j).Item("WireType").ToString = "普通导线" Then
                            tEG.WireType = WIRETYPE_LOW
                            tEG.WireFS_Type = Val(GetFSTypeID(.Rows(j).Item("FSTypeEG").ToString))
                            tEG.WireInsuType = Val(GetInsuTypeID(.Rows(j).Item("InsuTypeEG").ToString))
                        ElseIf .Rows(j).Item("WireType").ToString = "成套电缆" Then
                            tEG.WireType = WIRETYPE_CABLE
                            tEG.CableFS_Type = Val(GetFSTypeID(.Rows(j).Item("FSTypeEG").ToString))
                            tEG.CableInsuType = Val(GetInsuTypeID(.Rows(j).Item("InsuTypeEG").ToString))
                        End If
                        If .Rows(j).Item("CoreType").ToString = "铜" Then
                            tEG.WireCore_Type = WIRE_CORE_COPPER
                        ElseIf .Rows(j).Item("CoreType").ToString = "铝" Then
                            tEG.WireCore_Type = WIRE_CORE_ALUMINIUM
                        End If
                        '套管直径（电缆）
                        tEG.TaoDia = Val(.Rows(j).Item("TaoDiaoEG").ToString)
                        ' Rows are tagged with iCur_Num_FPX, the index FPX.Add below gives the new
                        ' box while FPX holds exactly iCur_Num_FPX entries.
                        tEG.FPXID = iCur_Num_FPX
                        EG.Add(tEG)
                        ' The counter moves with each EG.Add, because InputGrid scans EG only up
                        ' to iCur_Num_EG.
                        iCur_Num_EG += 1
                    Next
                    tFPX.Num_EG = iNum
                    tFPX.VType = optGroup.SelectedIndex + 1
                    tFPX.CrePos = cmbCrePos.SelectedIndex
                    tFPX.GroupType = cmbGroupType.SelectedIndex
                    FPX.Add(tFPX)

                    With MDIMain.trnNode
                        ' The first tree node keyed "GX" plus the parent index, searched at all
                        ' depths, gets a child keyed "FPX" plus the new index. That child is given
                        ' image 4 and selected.
                        tNode = .Nodes.Find("GX" & iCur_Ind_GX, True)(0).Nodes.Add("FPX" & iCur_Num_FPX, FPX(iCur_Num_FPX).Name)
                        tNode.ImageIndex = 4
                        tNode.SelectedImageIndex = 4
                        .SelectedNode = tNode
                    End With
                    iCur_Ind_FPX = iCur_Num_FPX
                    GX(iCur_Ind_GX).Num_FPX += 1
                    gstrSelNode = FPX(iCur_Num_FPX).Name
                    iCur_Num_FPX = iCur_Num_FPX + 1

                Else
                    ' The box is renamed, and the selected tree node's text is updated, only when
                    ' the trimmed name differs.
                    If StrComp(FPX(m_FPXID).Name, Trim(txtName.Text)) <> 0 Then
                        FPX(m_FPXID).Name = Trim(txtName.Text)
                        MDIMain.trnNode.SelectedNode.Text = Trim(txtName.Text)
                    End If
                    FPX(m_FPXID).Kx = Val(txtKX.Text)
                    FPX(m_FPXID).Cosin_Fai = Val(txtCOS.Text)
                    FPX(m_FPXID).Len_Renamed = Val(txtGXlen.Text)
                    FPX(m_FPXID).WireType = cmbEGWireType.SelectedIndex + 1
                    FPX(m_FPXID).CableFS_Type = cmbCableFSType.SelectedIndex + 1
                    FPX(m_FPXID).WireFS_Type = cmbWireFSType.SelectedIndex + 1
                    FPX(m_FPXID).WireCore_Type = cmbCoreType.SelectedIndex + 1
                    FPX(m_FPXID).CableInsuType = cmbCableInsuType.SelectedIndex + 1
                    FPX(m_FPXID).WireInsuType = cmbInsuType.SelectedIndex + 1
                    FPX(m_FPXID).TaoDia = Val(txtTaoDia.Text)

                    ' DelEG runs before this box's grid rows are appended to EG again under
                    ' m_FPXID.
                    DelEG(m_FPXID)

                    For j = 0 To iNum - 1
                        tEG = New dElect_Group
                        tEG.Device.Name = .Rows(j).Item(0).ToString
                        tEG.GroupID = .Rows(j).Item(1).ToString
                        tEG.Num = Val(.Rows(j).Item(2).ToString)

                        tEG.Device.sPe = .Rows(j).Item(3).ToString
                        tEG.Device.Pe = Val(.Rows(j).Item(4).ToString)
                        If UCase(.Rows(j).Item(3).ToString) = "KVA" Then
                            tEG.Device.Pe = Val(.Rows(j).Item(4).ToString) * Val(.Rows(j).Item(8).ToString)
                        End If
                        tEG.Device.Kx = Val(.Rows(j).Item(5).ToString)
                        tEG.Device.Jc = Val(.Rows(j).Item(6).ToString)
                        tEG.Device.Jc1 = Val(.Rows(j).Item(7).ToString)
                        tEG.Device.Cosin_Fai = Val(.Rows(j).Item(8).ToString)
                        tEG.Len_Renamed = Val(.Rows(j).Item(9).ToString)
                        If Val(.Rows(j).Item(10).ToString) = 380 Then
                            tEG.Device.VType = 1
                        ElseIf Val(.Rows(j).Item(10).ToString) = 220 Then
                            tEG.Device.VType = 2
                        End If
                        tEG.Device.Type = Val(.Rows(j).Item("Type").ToString)
                        If .Rows(j).Item("WireType").ToString = "普通导线" Then
                            tEG.WireType = WIRETYPE_LOW
                            tEG.WireFS_Type = Val(GetFSTypeID(.Rows(j).Item("FSTypeEG").ToString))
                            tEG.WireInsuType = Val(GetInsuTypeID(.Rows(j).Item("InsuTypeEG").ToString))
                        ElseIf .Rows(j).Item("WireType").ToString = "成套电缆" Then
                            tEG.WireType = WIRETYPE_CABLE
                            tEG.CableFS_Type = Val(GetFSTypeID(.Rows(j).Item("FSTypeEG").ToString))
                            tEG.CableInsuType = Val(GetInsuTypeID(.Rows(j).Item("InsuTypeEG").ToString))
                        End If
                        If .Rows(j).Item("CoreType").ToString = "铜" Then
                            tEG.WireCore_Type = WIRE_CORE_COPPER
                        ElseIf .Rows(j).Item("CoreType").ToString = "铝" Then
                            tEG.WireCore_Type = WIRE_CORE_ALUMINIUM
                        End If
                        '套管直径（电缆）
                        tEG.TaoDia = Val(.Rows(j).Item("TaoDiaoEG").ToString)
                        tEG.FPXID = m_FPXID
                        EG.Add(tEG)
                        iCur_Num_EG = iCur_Num_EG + 1
                    Next

                    FPX(m_FPXID).Num_EG = iNum
                    FPX(m_FPXID).VType = optGroup.SelectedIndex + 1
                    FPX(m_FPXID).CrePos = cmbCrePos.SelectedIndex
                    FPX(m_FPXID).GroupType = cmbGroupType.SelectedIndex
                End If

            End With
            ' IsChange is cleared only once the save has gone through.
            IsChange = False
            ' A box that was new switches to edit mode: the label returns to normal, and m_FPXID
            ' takes the index assigned during the save.
            If bnEdit = False Then
                Label3.Text = "分配箱名称:"
                Label3.Left = 26
                Label3.ForeColor = SystemColors.ControlText
                m_FPXID = iCur_Ind_FPX
            End If
            ' Every successful save marks the main form dirty and then runs InitCal.
            MDIMain.setDirty(True)
            InitCal()
            Return True
        Catch ex As Exception
            ' The message is shown only when bnMsg is True. IsChange is cleared on failure only
            ' when bnCmd is False, so a failed save from the OK button keeps the flag set.
            Dim msg As String = ex.Message
            If bnMsg Then
                MessageBox.Show("【" & Trim(txtName.Text) & "】保存失败！")
            End If
            If bnCmd = False Then IsChange = False
            Return False
        Finally
          
        End Try
    End Function

    ''' <summary>
    ''' 数据是否发生改变
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtFPX_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged, txtTaoDia.TextChanged, txtCOS.TextChanged, txtKX.TextChanged, txtGXlen.TextChanged
        If bnInit = False Then IsChange = True
    End Sub

    ''' <summary>
    ''' 检查数据是否为空，若为空则设置为初始值0
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtFPX_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtGXlen.Validating, txtTaoDia.Validating, txtKX.Validating, txtCOS.Validating
        ' An emptied numeric box becomes "0". All four fields it covers must be above 0 in
        ' CheckData, so the next save reports them.
        If CType(sender, TextBox).Text = "" Then
            CType(sender, TextBox).Text = "0"
            IsChange = True
        End If

    End Sub
    ''' <summary>
    ''' 分配箱属性是否发生改变
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub optGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optGroup.SelectedIndexChanged
        If bnInit = False Then IsChange = True
    End Sub

    ''' <summary>
    ''' 分配箱属性是否发生改变
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCoreType.SelectedIndexChanged, cmbGroupType.SelectedIndexChanged, cmbInsuType.SelectedIndexChanged, cmbCableFSType.SelectedIndexChanged, cmbCableInsuType.SelectedIndexChanged, cmbWireFSType.SelectedIndexChanged, cmbCrePos.SelectedIndexChanged
        If bnInit = False Then IsChange = True
    End Sub


    ''' <summary>
    ''' 设备是否发生改变
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridControl1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GridControl1.KeyPress
        If bnInit = False Then IsChange = True

    End Sub

    Private Sub tsMenuItemCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsMenuItemCopy.Click
        ' Only the row handle is kept, so Paste copies the row's values as they are at paste time.
        copyRow = grdEG.FocusedRowHandle
    End Sub

    Private Sub tsMenuItemPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsMenuItemPaste.Click

        Try
            If copyRow >= 0 Then
                With grdEG
                    Dim j As Integer


                    ' Paste appends a blank row, focuses it, and copies every column from copyRow
                    ' by index. Afterwards copyRow is cleared, and any exception is swallowed
                    ' without a message.
                    tblEG.Rows.InsertAt(tblEG.NewRow, grdEG.RowCount)
                    .FocusedRowHandle = grdEG.RowCount - 1
                    For j = 0 To .Columns.Count - 1
                        .SetFocusedRowCellValue(.Columns(j), grdEG.GetRowCellValue(copyRow, .Columns(j)))
                    Next

                    MDIMain.setDirty(True)

                    copyRow = -1
                    IsChange = True
                End With
            End If
        Catch ex As Exception

        End Try


    End Sub

    Private Sub GridControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
