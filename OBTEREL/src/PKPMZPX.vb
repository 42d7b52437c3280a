' Edits one main distribution box record in mduData.ZPX and shows two read-only reports for it.
' The first is a power-usage tree of the box, its trunks, sub-boxes, motor groups and motors; the
' second is a purchase list of switches, protectors, wires and cables counted over that same tree.
' LoadZPX fills the controls from the record, or from defaults when m_ZPXID is -1, then builds the
' tree table and then the purchase table. SaveZPX validates the input, writes the controls back
' (adding a record and a navigation-tree node for a new box), reruns mduCaculate.InitCal and
' rebuilds both tables. IsChange tracks unsaved edits, and the header button exports the visible
' page through a late-bound Excel template.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.ComponentModel
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList

Public Class PKPMZPX
   ''' <summary>
   ''' Row buffers shared by InputTreeList for every usage row it adds; InitVariable resets them
   ''' before each row so values from the previous trunk, sub-box or motor do not carry over.
   ''' </summary>
   Private projectNameTemp As String          ' 项目名称
   Private powerTemp As String                ' 功率
   Private electricTemp As String             ' 电流
   Private transformerTemp As String          ' 变压器
   Private wireTemp As String                 ' 导线线径
   Private fwireArea1Temp As String           ' 零线截面
   Private fwireArea2Temp As String           ' 地线截面
   Private switch_RenamedTemp As String             ' 开关
   Private fuseTemp As String                 ' 熔断器
   Private crePrtTemp As String               ' 漏电保护器
   Private wireTypeTemp As String             ' 导线类型

   ''' <summary>
   ''' Both InputTreeList and InputGrid replace this with a new table, so after LoadZPX or SaveZPX
   ''' it holds the purchase table built last, not the usage table.
   ''' </summary>
   Public tbl As DataTable                ' 存放用电量表中的信息
   ''' <summary>
   ''' Set by the change handlers and cleared at the end of LoadZPX and on a successful save; other
   ''' code can read it to know whether unsaved edits exist.
   ''' </summary>
   Public IsChange As Boolean             ' 数据是否有变动


#Region "过程 - PKPMZPX_Resize"
   ''' <summary>
   ''' Refits the usage tree's columns whenever the form size changes.
   ''' </summary>
   Private Sub PKPMZPX_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
      TreeList1.BestFitColumns()
   End Sub
#End Region

   ''' <summary>
   ''' bnInit is True only while InitializeComponent runs, so change events raised by
   ''' designer-assigned values do not mark the form as changed.
   ''' </summary>
   Public Sub New()
      ' 此调用是设计器所必需的。
      bnInit = True
      InitializeComponent()

      ' 在 InitializeComponent() 调用之后添加任何初始化。
      bnInit = False
   End Sub

#Region "变量 - m_ZPXID"
   ''' <summary>
   ''' -1 means a box that is not yet saved; any other value is an index into mduData.ZPX and is set
   ''' by LoadZPX or by SaveZPX after adding a new box.
   ''' </summary>
   Public m_ZPXID As Short = -1
#End Region

#Region "变量 - bnInit"
   ''' <summary>
   ''' Guards the change handlers; it is only True inside the constructor, so events raised by
   ''' LoadZPX still set IsChange, and LoadZPX clears it again at its end.
   ''' </summary>
   Dim bnInit As Boolean
#End Region

#Region "过程 - LoadZPX"
   ''' <summary>
   ''' Entry point for showing a box: mZPXID below 0 prepares a new box with defaults, otherwise the
   ''' stored record is copied into the controls. The order matters: controls first, then SetControl
   ''' for visibility, then tooltips, then the two reports, and IsChange is cleared last.
   ''' </summary>
   Public Sub LoadZPX(mZPXID As Short)
      m_ZPXID = mZPXID

      '------------------------------------------------------------------------
      ' 显示总配箱信息
      '------------------------------------------------------------------------
      If m_ZPXID < 0 Then
         ' A new box gets a blue label shifted left; SaveZPX restores the normal label once the
         ' box exists.
         _lblGX_0.Text = "新建总配箱名称:"
         _lblGX_0.Left = 5
         _lblGX_0.ForeColor = Color.Blue

         ' The default name counts existing boxes, e.g. with two boxes already in mduData.ZPX the
         ' new one is offered as 总配箱3.
         txtZPXName.Text = "总配箱" & (mduData.ZPX.Count + 1)
         txtZPXLen.Text = MyFloatToStr(mduData.fDef_ZPX_Len)
         txtKx.Text = MyFloatToStr(mduData.fDef_ZPX_Kx)
         ' Index 1 is not the ordinary-wire entry (SetControl treats index 0 as ordinary wire), so
         ' a new box starts with the cable combos visible and the sleeve diameter disabled.
         cmbZXWireType.SelectedIndex = 1
         cmbCoreType.SelectedIndex = 0
         cmbCableFSType.SelectedIndex = 0
         cmbWireFSType.SelectedIndex = 0
         cmbCableInsuType.SelectedIndex = 0
         cmbInsuType.SelectedIndex = 0
         cmbSwiType.SelectedIndex = 1
         cbeCreClass.SelectedIndex = 0   '默认开关箱+总配箱
         cmbCrePos.SelectedIndex = 1     '漏电开关放在配电箱出线端


      Else
         _lblGX_0.Text = "总配箱名称:"  ' (Label) 
         _lblGX_0.Left = 26
         _lblGX_0.ForeColor = System.Drawing.SystemColors.ControlText

         ' SaveZPX relies on the box's node being selected when it renames.
         txtZPXName.Text = mduData.ZPX.Item(m_ZPXID).Name
         ' Stored codes are 1-based while combo indexes are 0-based, hence the -1 here, mirrored
         ' by +1 in SaveZPX; e.g. a stored WireType of 1 selects index 0.
         txtZPXLen.Text = MyFloatToStr(mduData.ZPX.Item(m_ZPXID).Len_Renamed)
         txtKx.Text = MyFloatToStr(mduData.ZPX.Item(m_ZPXID).Kx)
         cmbZXWireType.SelectedIndex = MyFloatToStr(mduData.ZPX.Item(m_ZPXID).WireType) - 1
         cmbCoreType.SelectedIndex = MyFloatToStr(mduData.ZPX.Item(m_ZPXID).WireCore_Type) - 1
         cmbCableFSType.SelectedIndex = MyFloatToStr(mduData.ZPX.Item(m_ZPXID).CableFS_Type) - 1
         cmbWireFSType.SelectedIndex = MyFloatToStr(mduData.ZPX.Item(m_ZPXID).WireFS_Type) - 1
         cmbCableInsuType.SelectedIndex = MyFloatToStr(mduData.ZPX.Item(m_ZPXID).CableInsuType) - 1
         cmbInsuType.SelectedIndex = MyFloatToStr(mduData.ZPX.Item(m_ZPXID).WireInsuType) - 1

         ' txtTaoDia is only filled for an existing box, so for a new box it keeps whatever text
         ' it already had.
         txtTaoDia.Text = CDbl(MyFloatToStr(mduData.ZPX.Item(m_ZPXID).TaoDia))
         cmbSwiType.SelectedIndex = mduData.ZPX.Item(m_ZPXID).SwiType - 1
         ' Only CreClass 1 maps to the first entry; any other stored value shows the second entry,
         ' and SaveZPX writes that entry back as 3.
         If mduData.ZPX.Item(m_ZPXID).CreClass = 1 Then
            cbeCreClass.SelectedIndex = 0
         Else
            cbeCreClass.SelectedIndex = 1
         End If
         ' CrePos is stored as the raw combo index with no offset, unlike the other codes, and
         ' SaveZPX writes it back the same way.
         cmbCrePos.SelectedIndex = mduData.ZPX.Item(m_ZPXID).CrePos
      End If

      '设置编辑状态
      SetControl()

      '设置提示
      SetToolTips()

      '载入用电统计表
      InputTreeList()

      '在GRID中显示出总配箱所采购的设备及材料
      InputGrid()

      ' Assigning control values above fires the change handlers, and bnInit is False here, so the
      ' flag has to be cleared after all loading is done.
      IsChange = False
      TreeList1.BestFitColumns()
   End Sub
#End Region

#Region "过程 - FitCols"
   ''' <summary>
   ''' Public helper that refits both the usage tree and the purchase grid columns.
   ''' </summary>
   Public Sub FitCols()
      TreeList1.BestFitColumns()
      grdCal.BestFitColumns()
   End Sub
#End Region

#Region "过程 - cmdOK_Click"
   ''' <summary>
   ''' 保存修改
   ''' </summary>
   Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
      ' The button passes bnCmd = True, so a failed save keeps IsChange set, and bnMsg = True, so
      ' the failure is reported.
      SaveZPX(True, True)
   End Sub
#End Region

#Region "过程 - cmbZXWireType_SelectedIndexChanged"
   ''' <summary>
   ''' Changing the wire type switches which wire or cable combos are visible, then marks the form
   ''' changed unless construction is in progress.
   ''' </summary>
   Private Sub cmbZXWireType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbZXWireType.SelectedIndexChanged
      SetControl()
      If Not bnInit Then IsChange = True
   End Sub
#End Region

   ''' <summary>
   ''' Exports whichever tab is active into a copy of the EXCELTEMP.xls template. Page 0 writes the
   ''' usage tree; any other page writes the purchase grid. Row 1 holds captions and data starts in
   ''' row 2. On a building error Excel is closed and the method returns before the save dialog; on
   ''' cancel the workbook is closed unsaved.
   ''' </summary>
   Private Sub XtraTabControl1_CustomHeaderButtonClick(sender As Object, e As DevExpress.XtraTab.ViewInfo.CustomHeaderButtonEventArgs) Handles XtraTabControl1.CustomHeaderButtonClick
      Dim j As Short
      Dim k As Short
      Dim strVar As String
      Dim strFileName As String                                       ' Excel文件名
      Dim strMessage As String                                        ' 调用Excel出错信息
      Dim objExcel As Object                                          ' EXCEL对象
      Dim objBook As Object                                           ' EXCEL工作表对象
      Dim fName As String                                             ' 存储文件名
      Dim intVar As Integer
      Dim fileDialog As New SaveFileDialog

      '鼠标指针为漏斗形
      Cursor.Current = Cursors.WaitCursor
      ' Lets the wait cursor appear before the slow Excel start-up.
      Application.DoEvents()

      '创建工作簿
      Try
      ' Late binding through CreateObject, so every objExcel/objBook member call is resolved at
      ' run time and fails as an exception caught below.
      objExcel = CreateObject("Excel.Application")    ' 创建EXCEL工作簿
      objExcel.Workbooks.Open(FileName:=My.Application.Info.DirectoryPath + "\Doc\EXCELTEMP.xls")   ' 调入EXCEL数据表模板
      ' Val reads the leading number of the version string; versions 8 and above write into the
      ' active sheet of the opened template, older ones write through the application object.
      If Val(objExcel.Application.Version) >= 8 Then    ' 对于Excel 97 2000 XP以上版本
         objBook = objExcel.ActiveSheet
      Else                                            ' 对于Excel97以下版本
         objBook = objExcel
      End If

      '用电量统计表 - 当前激活选项页
      If XtraTabControl1.SelectedTabPageIndex = 0 Then
         '将标题写入工作表
         For j = 0 To TreeList1.Columns.Count - 1
            ' Cells keep the column's own position j + 1, so a hidden column leaves an empty
            ' spreadsheet column rather than shifting later ones left.
            If TreeList1.Columns(j).Visible Then objBook.Cells(1, j + 1) = TreeList1.Columns(j).Caption
         Next

         '将当前用电统计表内容写入工作表
         For k = 0 To TreeList1.AllNodesCount - 1
            For j = 0 To TreeList1.Columns.Count - 1
               If TreeList1.Columns(j).Visible Then
                  ' Rows are fetched by visible index, so the sheet follows the on-screen node
                  ' order; Trim turns the cell value into a string, and data rows start at row 2
                  ' under the captions.
                  strVar = Trim(TreeList1.GetNodeByVisibleIndex(k).GetValue(TreeList1.Columns(j)))
                  objBook.Cells(k + 2, j + 1) = strVar
               End If
            Next
         Next
         ' The file name uses ZPX.Item(m_ZPXID), or the typed name while the box is not yet saved.
         fName = IO.Path.GetFileNameWithoutExtension(mduData.sCur_DB_Name) & " " & If(m_ZPXID < 0, Trim(txtZPXName.Text), mduData.ZPX.Item(m_ZPXID).Name) & " 用电统计表.xls"

         '采购统计表 - 当前激活选项页
      Else

         '将标题写入工作表
         For j = 0 To grdCal.Columns.Count - 1
            If grdCal.Columns(j).Visible Then objBook.Cells(1, j + 1) = grdCal.Columns(j).Caption
         Next

         '将当前采购统计表内容写入工作表
         For k = 0 To grdCal.RowCount - 1
            For j = 0 To grdCal.Columns.Count - 1
               If grdCal.Columns(j).Visible Then
                  ' k is used as the grid row handle, so rows come out in the grid's current
                  ' order.
                  strVar = Trim(grdCal.GetRowCellValue(k, grdCal.Columns(j)))
                  objBook.Cells(k + 2, j + 1) = strVar
               End If
            Next
         Next
         fName = IO.Path.GetFileNameWithoutExtension(mduData.sCur_DB_Name) & " " & If(m_ZPXID < 0, Trim(txtZPXName.Text), mduData.ZPX.Item(m_ZPXID).Name) & " 采购统计表.xls"
      End If
      Catch ex As Exception
         ' objExcel may still be Nothing if CreateObject failed; QuitExcel handles that case.
         QuitExcel(objExcel)
         Cursor.Current = Cursors.Default
         System.Windows.Forms.MessageBox.Show("导出失败：" & ex.Message)
         Exit Sub
      End Try

      ' The dialog opens in the database's folder with the suggested name already filled in.
      fileDialog.Filter = "Excel文件|*.xls"
      fileDialog.InitialDirectory = IO.Path.GetDirectoryName(mduData.sCur_DB_Name)
      fileDialog.FileName = fName
      fileDialog.RestoreDirectory = True
      If fileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
         Try
            strFileName = fileDialog.FileName

            ' 保存EXCEL文件并退出
            objExcel.ActiveWorkbook.SaveAs(strFileName, FileFormat:=1, Password:="", WriteResPassword:="", ReadOnlyRecommended:=False, CreateBackup:=False)
            objExcel.ActiveWorkbook.Close(False)
            objExcel.Quit()
            objBook = Nothing
            objExcel = Nothing

            ' 调用EXCEL阅读表单
            Cursor.Current = Cursors.Default
            System.Windows.Forms.MessageBox.Show("导出成功！")

            ' Opens the saved file with the shell's "Open" verb, using the main MDI window as
            ' owner.
            intVar = ShellExecute(MDIMain.Handle.ToInt32, "Open", strFileName, 0, 0, 1)
         Catch ex As Exception
            strMessage = ex.Message
            QuitExcel(objExcel)
            Cursor.Current = Cursors.Default
            System.Windows.Forms.MessageBox.Show("导出失败：" & strMessage)
         End Try
      Else
         ' 取消保存时关闭EXCEL
         objExcel.ActiveWorkbook.Close(False)
         objExcel.Quit()
      End If

   End Sub

   ''' <summary>
   ''' Closes a late-bound Excel instance without prompting for unsaved workbooks.
   ''' </summary>
   Private Sub QuitExcel(ByVal objExcel As Object)
      ' Returns at once when Excel never started, and skips closing when no workbook was opened,
      ' so it works at every failure point of the export.
      If objExcel Is Nothing Then Exit Sub
      If Not objExcel.ActiveWorkbook Is Nothing Then objExcel.ActiveWorkbook.Close(False)
      objExcel.Quit()
   End Sub

#Region "函数 - txtTaoDia_KeyPress - 检验输入是否数字"
   ''' <summary>
   ''' Shared filter for the three numeric boxes: digits, backspace (Chr(8)) and a single decimal
   ''' point pass, everything else is swallowed. With "1.5" already typed, a second "." is rejected;
   ''' pasted text is not filtered here.
   ''' </summary>
   Private Sub txtZPX_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKx.KeyPress, txtTaoDia.KeyPress, txtZPXLen.KeyPress
      If Char.IsDigit(e.KeyChar) Or e.KeyChar = Chr(8) Or e.KeyChar = "." Then
         If e.KeyChar = "." And DirectCast(sender, TextBox).Text.Contains(".") Then
            e.Handled = True
         Else
            e.Handled = False
         End If
      Else
         e.Handled = True
      End If
   End Sub
#End Region

#Region "设置控件状态"
   ''' <summary>
   ''' All four detail combos are hidden first, then exactly one pair is shown: ordinary wire (index
   ''' 0) shows its laying and insulation combos and enables the sleeve diameter, any other index
   ''' shows the cable pair and disables the diameter.
   ''' </summary>
   Private Sub SetControl()
      cmbCableFSType.Visible = False
      cmbCableInsuType.Visible = False
      cmbWireFSType.Visible = False
      cmbInsuType.Visible = False

      If cmbZXWireType.SelectedIndex = 0 Then '普通导线
         cmbWireFSType.Visible = True
         cmbInsuType.Visible = True
         txtTaoDia.Enabled = True
      Else
         cmbCableFSType.Visible = True
         cmbCableInsuType.Visible = True
         txtTaoDia.Enabled = False
      End If
   End Sub
#End Region

#Region "私函数 - CheckData - 检查数据输入是否正确"
   ''' <summary>
   ''' Returns False after the first failing check, with a message box; Val reads only the leading
   ''' number, so empty or non-numeric text counts as 0 and fails every numeric check.
   ''' </summary>
   Private Function CheckData() As Boolean
      If Len(txtZPXName.Text) <= 0 Then
         MsgBox("请给总配箱命名！", 0 + 0, mduCommon.AppTitle)
         Return False
      End If
      ' Kx must lie in (0, 1]: 1 passes, 0 and 1.2 fail.
      If Val(txtKx.Text) <= 0 Or Val(txtKx.Text) > 1 Then
         MsgBox("需要系数Kx在0到1之间！", 0 + 0, mduCommon.AppTitle)
         Return False
      End If
      If Val(txtZPXLen.Text) <= 0 Then
         MsgBox("总配箱总线长度不可小于0！", 0 + 0, mduCommon.AppTitle)
         Return False
      End If
      ' Checked whatever the wire type, so the diameter still needs a positive value even while
      ' the field is disabled for cable.
      If Val(txtTaoDia.Text) <= 0 Then
         MsgBox("套管直径必须为大于0的整数!", 0 + 0, mduCommon.AppTitle)
         Return False
      End If
      Return True
   End Function
#End Region

#Region "私函数 - IniToolTips - 初始化工具栏提示信息"
   ''' <summary>
   ''' Looks up each control's hint by numeric code through SetTipText and attaches it to ToolTip1;
   ''' the codes match the Select cases there.
   ''' </summary>
   Private Sub SetToolTips()
      Dim IType As Short
      Dim sRes As String

      IType = 5
      sRes = SetTipText(IType)
      ToolTip1.SetToolTip(txtZPXLen, sRes)

      IType = 6
      sRes = SetTipText(IType)
      ToolTip1.SetToolTip(txtKx, sRes)

      IType = 7
      sRes = SetTipText(IType)
      ToolTip1.SetToolTip(cbeCreClass, sRes)

      IType = 8
      sRes = SetTipText(IType)
      ToolTip1.SetToolTip(cmbSwiType, sRes)

      IType = 13
      sRes = SetTipText(IType)
      ToolTip1.SetToolTip(cmbZXWireType, sRes)

      IType = 16
      sRes = SetTipText(IType)
      ToolTip1.SetToolTip(cmbWireFSType, sRes)

      IType = 17
      sRes = SetTipText(IType)
      ToolTip1.SetToolTip(cmbCoreType, sRes)

      IType = 18
      sRes = SetTipText(IType)
      ToolTip1.SetToolTip(cmbInsuType, sRes)

      IType = 19
      sRes = SetTipText(IType)
      ToolTip1.SetToolTip(txtTaoDia, sRes)

      IType = 20
      sRes = SetTipText(IType)
      ToolTip1.SetToolTip(cmbCableFSType, sRes)

      IType = 21
      sRes = SetTipText(IType)

      IType = 22
      sRes = SetTipText(IType)
      ToolTip1.SetToolTip(cmbCableInsuType, sRes)
   End Sub
#End Region

#Region "私函数 - SetTipText - 设置提示信息文本"
   ''' <summary>
   ''' Maps a hint code to fixed multi-line text (CR LF between lines). A code outside 1 to 22
   ''' matches no case, and the function then returns Nothing as its Object result.
   ''' </summary>
   Private Function SetTipText(ByRef IType As Short)
      Select Case IType
         Case 1
            Return ("输入场外电压,供选择变压器")
         Case 2
            Return ("输入电缆允许持续载流量调整系数")
         Case 3
            Return ("输入允许电压降(百分比)" & Chr(13) & Chr(10) & "按允许电压降校核导线截面大小")
         Case 4
            Return ("输入变压器增容系数" & Chr(13) & Chr(10) & "变压器容量按增容系数选取")
         Case 5
            Return ("设置变压器至总配电箱的导线长度" & Chr(13) & Chr(10) & "计算该段线路上的电压降")
         Case 6
            Return ("设置总配电箱的同期系数")
         Case 7
            Return ("设置哪几级电路须设置漏电保护" & Chr(13) & Chr(10) & _
            "如:开关箱+总配箱,指开关箱和总配箱内设置漏电保护开关" & Chr(13) & Chr(10) & _
            "注:开关箱一定有漏电保护开关")
         Case 8
            Return ("设置功率小于3.0kW的电机使用哪种开关" & Chr(13) & Chr(10) & _
            "注:功率不小于3.0kW的电机只能使用自动空气开关")
         Case 9
            Return ("设置干线需要系数kx的默认值" & Chr(13) & Chr(10) & _
            "可以在各个干线中修改")
         Case 10
            Return ("设置干线功率因数Cosφ的默认值" & Chr(13) & Chr(10) & _
            "可以在各个干线中修改")
         Case 11
            Return ("设置分配箱需要系数kx的默认值" & Chr(13) & Chr(10) & _
            "可以在各个分配箱中修改")
         Case 12
            Return ("设置分配箱功率因数Cosφ的默认值" & Chr(13) & Chr(10) & _
            "可以在各个分配箱中修改")
         Case 13
            Return ("设置总线(变压器至总配电箱)使用导线的类别")
         Case 14
            Return ("设置干线(总配电箱至分配电箱)使用导线的类别")
         Case 15
            Return ("设置电机线(分配电箱至电机)使用导线的类别")
         Case 16
            Return ("指定使用普通导线时,选用的敷设方式" & Chr(13) & Chr(10) & _
            "计算时根据敷设方式选取对应的安全截流量")
         Case 17
            Return ("指定使用普通导线时,选用的线芯材料" & Chr(13) & Chr(10) & _
            "计算时从所有采用该种线芯材料的普通导线中自动选择")
         Case 18
            Return ("指定使用普通导线时,选用的绝缘层材料" & Chr(13) & Chr(10) & _
            "计算时从所有采用该种绝缘层材料的普通导线中自动选择")
         Case 19
            Return ("指定使用普通导线时,选用套管的直径")
         Case 20
            Return ("指定使用成套电缆线时,选用的敷设方式" & Chr(13) & Chr(10) & _
            "计算时根据敷设方式选取对应的安全截流量")
         Case 21
            Return ("指定使用成套电缆线时,选用的线芯材料" & Chr(13) & Chr(10) & _
            "计算时从所有采用该种线芯材料的成套电缆线中自动选择")
         Case 22
            Return ("指定使用成套电缆线时,选用的绝缘层材料" & Chr(13) & Chr(10) & _
            "计算时从所有采用该种绝缘层材料的成套电缆线中自动选择")
      End Select
   End Function
#End Region


   ''' <summary>
   ''' Puts the row buffers back to the "未选择" placeholder, except the neutral and earth areas, which
   ''' become empty strings.
   ''' </summary>
   Private Sub InitVariable()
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

#Region "过程 - 将用电信息写入TreeList中"
   ''' <summary>
   ''' Rebuilds the usage table from mduData and binds it to TreeList1. Rows are typed 1 to 5 (box,
   ''' trunk, sub-box, motor group, motor). Each row carries its own key in sn and its parent's key
   ''' in psn: "zpx"+box, "gx"+trunk, "fpx"+sub-box, "gg"+trunk-sub-box-group, "eg"+motor. For
   ''' example trunk 2, sub-box 5, group 3 gives "gg2-5-3", whose parent is "fpx5". Any exception is
   ''' shown in a message box and leaves the tree bound to its previous source.
   ''' </summary>
   Private Sub InputTreeList()
      '将用电信息写入tbl中
      Dim arySN() As String
      Dim i As Single
      Dim k As Short
      Dim j As Short
      Dim n As Short
      Dim m As Short
      Dim iGXIndex As Short
      Dim sGroupID As String
      Dim bnChk(999) As Boolean

      Try
         tbl = New DataTable

         '指定简单值在内存中的存储类型
         tbl.Columns.Add("projectName", GetType(System.String))   ' 输出项目名称
         tbl.Columns.Add("power", GetType(System.String))         ' 输出计算工率
         tbl.Columns.Add("electric", GetType(System.String))      ' 输出计算电流
         tbl.Columns.Add("transformer", GetType(System.String))   ' 输出变压器
         tbl.Columns.Add("wire", GetType(System.String))          ' 输出导线型号规格
         tbl.Columns.Add("fWireArea1", GetType(System.String))    ' 输出零线截面单位:mm2
         tbl.Columns.Add("fWireArea2", GetType(System.String))    ' 输出地线截面单位:mm2
         tbl.Columns.Add("switch_Renamed", GetType(System.String))      ' 输出开关型号规格
         tbl.Columns.Add("fuse", GetType(System.String))          ' 输出熔断器型号规格
         tbl.Columns.Add("crePrt", GetType(System.String))        ' 输出选择漏电保护
         tbl.Columns.Add("wireType", GetType(System.Int16))       ' 输出导线类型
         tbl.Columns.Add("type", GetType(System.Int16))           ' 输出数据类型
         tbl.Columns.Add("index", GetType(System.Int16))          ' 输出下标
         tbl.Columns.Add("sn", GetType(System.String))            ' 输出节点编号
         tbl.Columns.Add("psn", GetType(System.String))           ' 输出父节点编号

         ' A box that is not yet saved has no children, so an empty table with the full column set
         ' is bound.
         If m_ZPXID = -1 Then
            TreeList1.DataSource = tbl
            Exit Sub
         End If

         '---------------------------------------------------------------------
         '填充总配箱
         '---------------------------------------------------------------------

         '显示所选择的配电箱
         '---------------------------------------------------------------------
         InitVariable()
         transformerTemp = mduData.ZPX(m_ZPXID).Trans.Name
         ' The WireType code decides whether wire (with neutral and earth areas) or cable (name
         ' plus section) fills the wire column; the same choice repeats for trunks, sub-boxes,
         ' groups and motors.
         If mduData.ZPX.Item(m_ZPXID).WireType = WIRETYPE_LOW Then
            wireTemp = mduData.ZPX.Item(m_ZPXID).Wire.Name
            fwireArea1Temp = mduData.ZPX.Item(m_ZPXID).NArea
            fwireArea2Temp = mduData.ZPX.Item(m_ZPXID).PEArea
         Else
            wireTemp = Trim(mduData.ZPX.Item(m_ZPXID).Cable.Name) & mduData.ZPX.Item(m_ZPXID).Cable.Section
         End If
         switch_RenamedTemp = mduData.ZPX.Item(m_ZPXID).Switch.Name
         ' The box row shows its leakage protector only for CreClass 1 or 3.
         If mduData.ZPX.Item(m_ZPXID).CreClass = 1 Or mduData.ZPX.Item(m_ZPXID).CreClass = 3 Then
            crePrtTemp = mduData.ZPX.Item(m_ZPXID).Creep_Prot.Name
         End If

         tbl.Rows.Add(mduData.ZPX.Item(m_ZPXID).Name, _
                     MyFloatToStr(CInt(mduData.ZPX(m_ZPXID).Sjs * 100) / 100), _
                     MyFloatToStr(CInt(mduData.ZPX(m_ZPXID).Ijs * 100) / 100), _
                     transformerTemp, wireTemp, fwireArea1Temp, _
                     fwireArea2Temp, switch_RenamedTemp, "", _
                     crePrtTemp, mduData.ZPX(m_ZPXID).WireType, 1, _
                     m_ZPXID, "zpx" & m_ZPXID, "")

         '遍历所有干线
         '----------------------------------------------------------------------
         For iGXIndex = 0 To mduData.iCur_Num_GX - 1
            ' Only trunks whose ZPXID points at this box are listed; their sub-boxes are then
            ' found by GXID.
            If mduData.GX(iGXIndex).ZPXID = m_ZPXID Then
               InitVariable()
               projectNameTemp = mduData.GX.Item(iGXIndex).Name
               electricTemp = MyFloatToStr(CInt(mduData.GX.Item(iGXIndex).Ijs * 100) / 100)
               If mduData.GX.Item(iGXIndex).WireType = WIRETYPE_LOW Then
                  wireTemp = mduData.GX.Item(iGXIndex).Wire.Name
                  fwireArea1Temp = mduData.GX.Item(iGXIndex).NArea
                  fwireArea2Temp = mduData.GX.Item(iGXIndex).PEArea
               Else
                  wireTemp = Trim(mduData.GX.Item(iGXIndex).Cable.Name) & mduData.GX.Item(iGXIndex).Cable.Section
               End If
               switch_RenamedTemp = mduData.GX.Item(iGXIndex).Switch.Name
               tbl.Rows.Add(projectNameTemp, "", _
                           electricTemp, "", wireTemp, fwireArea1Temp, _
                           fwireArea2Temp, switch_RenamedTemp, "", _
                           "", mduData.GX.Item(iGXIndex).WireType, 2, _
                           iGXIndex, "gx" & iGXIndex, "zpx" & m_ZPXID)

               For j = 0 To mduData.iCur_Num_FPX - 1
                  InitVariable()
                  If mduData.FPX.Item(j).GXID = iGXIndex Then
                     projectNameTemp = mduData.FPX.Item(j).Name
                     electricTemp = MyFloatToStr(CInt(mduData.FPX.Item(j).Ijs * 100) / 100)
                     If mduData.FPX.Item(j).WireType = WIRETYPE_LOW Then
                        wireTemp = mduData.FPX.Item(j).Wire.Name
                        fwireArea1Temp = mduData.FPX.Item(j).NArea
                        fwireArea2Temp = mduData.FPX.Item(j).PEArea
                     Else
                        wireTemp = Trim(mduData.FPX.Item(j).Cable.Name) & mduData.FPX.Item(j).Cable.Section
                     End If
                     switch_RenamedTemp = mduData.FPX.Item(j).Switch.Name
                     ' Sub-box rows show their own leakage protector only for CreClass 2 or 3;
                     ' otherwise the column is blank.
                     If mduData.ZPX.Item(m_ZPXID).CreClass = 2 Or mduData.ZPX.Item(m_ZPXID).CreClass = 3 Then
                        crePrtTemp = mduData.FPX.Item(j).Creep_Prot.Name
                     Else
                        crePrtTemp = ""
                     End If
                     tbl.Rows.Add(projectNameTemp, "", _
                                 electricTemp, "", wireTemp, fwireArea1Temp, _
                                 fwireArea2Temp, switch_RenamedTemp, "", _
                                 crePrtTemp, mduData.FPX.Item(j).WireType, 3, _
                                 j, "fpx" & j, "gx" & iGXIndex)

                     ' Collects this sub-box's distinct motor group IDs. Each ID is wrapped in
                     ' quotes while searching so "1" cannot match inside "'11'". Groups 1, 3, 1
                     ' give "'1','3'", then "1,3", then the array {"1","3"}, in first-seen order.
                     sGroupID = ""
                     For n = 0 To mduData.iCur_Num_EG - 1
                        If mduData.EG.Item(n).FPXID = j Then
                           If sGroupID.Contains("'" & mduData.EG.Item(n).GroupID & "'") = False Then
                              sGroupID = IIf(sGroupID.Length = 0, _
                                             "'" & mduData.EG.Item(n).GroupID & "'", _
                                             sGroupID & ",'" & mduData.EG.Item(n).GroupID & "'")
                           End If
                        End If
                     Next
                     sGroupID = sGroupID.Replace("'", "")
                     arySN = Split(sGroupID, ",")

                     ' With no motors under the sub-box the string is empty; Split would still
                     ' return one empty element, so the length test is the one that stops it.
                     ' Continue For moves on to the next sub-box.
                     If arySN Is Nothing OrElse sGroupID.Length = 0 Then Continue For
                     For k = 0 To arySN.Length - 1
                        InitVariable()
                        i = 0
                        ' The first matching motor supplies the group row's current, feeder
                        ' wire/cable and feeder switch, and its index n becomes the group row's
                        ' index. i stays 0 until a motor adds a non-zero Kx·Ijs·Num product, so it
                        ' acts as the first-hit flag.
                        For m = 0 To mduData.iCur_Num_EG - 1
                           If mduData.FPX.Item(mduData.EG.Item(m).FPXID).GXID = iGXIndex And _
                              mduData.EG.Item(m).FPXID = j And _
                              mduData.EG.Item(m).GroupID = Convert.ToInt16(arySN(k)) Then
                              If i = 0 Then
                                 n = m
                                 electricTemp = MyFloatToStr(CInt(mduData.EG.Item(m).Ijs_Group * 100) / 100)
                                 If mduData.FPX.Item(j).WireType = WIRETYPE_LOW Then
                                    wireTemp = mduData.EG.Item(m).FWire.Name
                                    fwireArea1Temp = mduData.EG.Item(m).FNArea
                                    fwireArea2Temp = mduData.EG.Item(m).FPEArea
                                 Else
                                    wireTemp = Trim(mduData.EG.Item(m).FCable.Name) & mduData.EG.Item(m).FCable.Section
                                 End If
                                 switch_RenamedTemp = mduData.EG.Item(m).FSwitch.Name
                              End If
                              i = i + mduData.EG.Item(m).Device.Kx * mduData.EG.Item(m).Ijs * mduData.EG.Item(m).Num
                           End If
                        Next
                        ' The group row is named after the sub-box and the group number, e.g.
                        ' sub-box "分配箱1" and group 2 give "分配箱1至第2组电机".
                        projectNameTemp = mduData.FPX.Item(j).Name & "至第" & arySN(k) & "组电机"
                        wireTypeTemp = mduData.FPX.Item(j).WireType
                        tbl.Rows.Add(projectNameTemp, "", _
                                    electricTemp, "", wireTemp, fwireArea1Temp, _
                                    fwireArea2Temp, switch_RenamedTemp, "", _
                                    "", wireTypeTemp, 4, _
                                    n, "gg" & iGXIndex & "-" & j & "-" & arySN(k), "fpx" & j)
                        ' Second pass over the same motors adds one row per motor under its group
                        ' row; the match test is identical to the first pass.
                        For m = 0 To mduData.iCur_Num_EG - 1
                           InitVariable()
                           If mduData.FPX.Item(mduData.EG.Item(m).FPXID).GXID = iGXIndex And _
                              mduData.EG.Item(m).FPXID = j And _
                              mduData.EG.Item(m).GroupID = Convert.ToInt16(arySN(k)) Then
                              projectNameTemp = mduData.EG.Item(m).Device.Name
                              electricTemp = MyFloatToStr(CInt(mduData.EG.Item(m).Ijs * 100) / 100)
                              wireTypeTemp = mduData.EG.Item(m).WireType
                              If mduData.EG.Item(m).WireType = WIRETYPE_LOW Then
                                 wireTemp = mduData.EG.Item(m).Wire.Name
                                 fwireArea1Temp = mduData.EG.Item(m).NArea
                                 fwireArea2Temp = mduData.EG.Item(m).PEArea
                              Else
                                 wireTemp = Trim(mduData.EG.Item(m).Cable.Name) & mduData.EG.Item(m).Cable.Section
                              End If
                              crePrtTemp = mduData.EG.Item(m).Creep_Prot.Name


                              ' Choice of motor switch: above 3 kW, or when the box's SwiType is
                              ' 2, the motor's own Switch with no fuse; at 3 kW or less with
                              ' SwiType 1, the knife switch plus fuse; any other SwiType leaves
                              ' both blank. E.g. Pe 2.2 with SwiType 1 lists DaoSwi and Fuse.
                              If mduData.EG.Item(m).Device.Pe > 3 Or (mduData.EG.Item(m).Device.Pe <= 3 And mduData.ZPX.Item(m_ZPXID).SwiType = 2) Then
                                 switch_RenamedTemp = mduData.EG.Item(m).Switch.Name
                                 fuseTemp = ""
                              ElseIf mduData.EG.Item(m).Device.Pe <= 3 And mduData.ZPX.Item(m_ZPXID).SwiType = 1 Then
                                 switch_RenamedTemp = mduData.EG.Item(m).DaoSwi.Name
                                 fuseTemp = mduData.EG.Item(m).Fuse.Name
                              Else
                                 switch_RenamedTemp = ""
                                 fuseTemp = ""
                              End If
                              tbl.Rows.Add(projectNameTemp, "", _
                                          electricTemp, "", wireTemp, fwireArea1Temp, _
                                          fwireArea2Temp, switch_RenamedTemp, fuseTemp, _
                                          crePrtTemp, wireTypeTemp, 5, _
                                          m, "eg" & m, "gg" & iGXIndex & "-" & j & "-" & arySN(k))
                           End If
                        Next
                     Next
                  End If
               Next


            End If
         Next
         ' Bound only after all rows exist, then expanded and fitted so every level is visible.
         TreeList1.DataSource = tbl
         TreeList1.ExpandAll()
         TreeList1.BestFitColumns()
         Exit Sub
      Catch ex As Exception
         Dim f As String
         f = ex.Message
         System.Windows.Forms.MessageBox.Show("用电统计表载入失败：" & f)
      End Try
   End Sub
#End Region

#Region "过程 - 设置采购统计表"
   ''' <summary>
   ''' Counts purchasable items for this box into per-catalogue arrays indexed by item ID
   ''' (Switch.ID, DaoSwi.ID, Creep_Prot.ID, Wire.ID, Cable.dID), then emits one grid row per
   ''' non-zero count. Switches and protectors add one per piece, or Num per motor. Wire and cable
   ''' add run length, multiplied by Num for motors. Items named "未选择" are skipped where the code
   ''' checks for them.
   ''' </summary>
   Private Sub InputGrid()
      '将采购的设备及材料写入tbl中
      Dim INoGroupFpxIndex(,) As Short
      Dim sID As String
      Dim i As Short
      Dim k As Short
      Dim j As Short
      Dim l As Short

      '声明变量
      Dim iSwitch(mduData.iCur_Num_Swi) As Short
      Dim iDaoSwi(mduData.iCur_Num_Dao) As Short
      Dim iCrePrt(mduData.iCur_Num_Cre) As Short
      Dim iCable(mduData.iCur_Num_Cab) As Short
      Dim iWire(mduData.iCur_Num_Wir) As Short

      tbl = New DataTable

      tbl.Columns.Add("index", GetType(System.Int16))
      tbl.Columns.Add("name", GetType(System.String))
      tbl.Columns.Add("num", GetType(System.String))
      tbl.Columns.Add("type", GetType(System.String))

      ' An unsaved box binds an empty table with the four report columns.
      If m_ZPXID = -1 Then
         GridControl1.DataSource = tbl
         Exit Sub
      End If


      '统计总配电箱的开关、漏电保护器及导线
      If Not mduData.ZPX.Item(m_ZPXID).Switch Is Nothing Then
         If Not mduData.ZPX.Item(m_ZPXID).Switch.Name.Equals("未选择") Then
            iSwitch(mduData.ZPX.Item(m_ZPXID).Switch.ID) = iSwitch(mduData.ZPX.Item(m_ZPXID).Switch.ID) + 1
         End If
      End If
      ' CrePos 0 counts the box's own leakage protector; CrePos 1 instead counts one per trunk
      ' below.
      If mduData.ZPX.Item(m_ZPXID).CrePos = 0 Then
         If Not mduData.ZPX.Item(m_ZPXID).Creep_Prot Is Nothing Then
            If Not mduData.ZPX.Item(m_ZPXID).Creep_Prot.Name.Equals("未选择") Then
               iCrePrt(mduData.ZPX.Item(m_ZPXID).Creep_Prot.ID) = iCrePrt(mduData.ZPX.Item(m_ZPXID).Creep_Prot.ID) + 1
            End If
         End If
      End If
      If Not mduData.ZPX.Item(m_ZPXID).Wire Is Nothing Then
         If Not mduData.ZPX.Item(m_ZPXID).Wire.Name.Equals("未选择") Then
            iWire(mduData.ZPX.Item(m_ZPXID).Wire.ID) = iWire(mduData.ZPX.Item(m_ZPXID).Wire.ID) + mduData.ZPX.Item(m_ZPXID).Len_Renamed
         End If
      End If
      If Not mduData.ZPX.Item(m_ZPXID).Cable Is Nothing Then
         If Not mduData.ZPX.Item(m_ZPXID).Cable.Name.Equals("未选择") Then
            iCable(mduData.ZPX.Item(m_ZPXID).Cable.dID) = iCable(mduData.ZPX.Item(m_ZPXID).Cable.dID) + mduData.ZPX.Item(m_ZPXID).Len_Renamed
         End If
      End If

      '加载干线信息
      For i = 0 To mduData.iCur_Num_GX - 1
         If mduData.GX.Item(i).ZPXID = m_ZPXID Then
            If Not mduData.GX.Item(i).Switch Is Nothing Then
               If Not mduData.GX.Item(i).Switch.Name.Equals("未选择") Then
                  iSwitch(mduData.GX.Item(i).Switch.ID) = iSwitch(mduData.GX.Item(i).Switch.ID) + 1
               End If
            End If
            If mduData.ZPX.Item(m_ZPXID).CrePos = 1 Then
               If Not mduData.GX.Item(i).Creep_Prot Is Nothing Then
                  If Not mduData.GX.Item(i).Creep_Prot.Name.Equals("未选择") Then
                     iCrePrt(mduData.GX.Item(i).Creep_Prot.ID) = iCrePrt(mduData.GX.Item(i).Creep_Prot.ID) + 1
                  End If
               End If
            End If
            If Not mduData.GX.Item(i).Wire Is Nothing Then
               If Not mduData.GX.Item(i).Wire.Name.Equals("未选择") Then
                  iWire(mduData.GX.Item(i).Wire.ID) = iWire(mduData.GX.Item(i).Wire.ID) + mduData.GX.Item(i).Len_Renamed
               End If
            End If
            If Not mduData.GX.Item(i).Cable Is Nothing Then
               If Not mduData.GX.Item(i).Cable.Name.Equals("未选择") Then
                  iCable(mduData.GX.Item(i).Cable.dID) = iCable(mduData.GX.Item(i).Cable.dID) + mduData.GX.Item(i).Len_Renamed
               End If
            End If

            If mduData.GX.Item(i).Num_FPX > 0 Then

               ' 满足以下三种条件之一，显示分配箱开关, 其它状态下不设置分配箱中的开关
               '       设置：按多个容量的电机组
               '       设置：同规格设备台数,不同规格设备台数
               '       设置：同型设备台数
               If mduData.GX.Item(i).Num_FPX > 1 And mduData.fDef_WMF_Type = 0 Then
                  If (Not mduData.GX.Item(i).Switch Is Nothing) Then
                     If Not mduData.GX.Item(i).Switch.Name.Equals("未选择") Then
                        iSwitch(mduData.GX.Item(i).Switch.ID) = iSwitch(mduData.GX.Item(i).Switch.ID) + 1
                     End If
                  End If
                  If mduData.ZPX.Item(m_ZPXID).CreClass = 3 And mduData.ZPX.Item(m_ZPXID).CrePos = 0 Then
                     If Not mduData.GX.Item(i).Creep_Prot Is Nothing Then
                        If Not mduData.GX.Item(i).Creep_Prot.Name.Equals("未选择") Then
                           iCrePrt(mduData.GX.Item(i).Creep_Prot.ID) = iCrePrt(mduData.GX.Item(i).Creep_Prot.ID) + 1
                        End If
                     End If
                  End If


               End If


               '有分配箱时的处理．
               For j = 0 To mduData.iCur_Num_FPX - 1
                  If mduData.FPX.Item(j).GXID = i Then

                     If mduData.GX.Item(i).Num_FPX > 1 And mduData.fDef_WMF_Type = 0 Then
                        If (Not mduData.FPX.Item(j).Switch Is Nothing) Then
                           If Not mduData.FPX.Item(j).Switch.Name.Equals("未选择") Then
                              iSwitch(mduData.FPX.Item(j).Switch.ID) = iSwitch(mduData.FPX.Item(j).Switch.ID) + 1
                           End If
                        End If

                        If mduData.ZPX.Item(m_ZPXID).CreClass = 3 And mduData.ZPX.Item(m_ZPXID).CrePos = 1 Then
                           If Not mduData.FPX.Item(j).Creep_Prot Is Nothing Then
                              If Not mduData.FPX.Item(j).Creep_Prot.Name.Equals("未选择") Then
                                 iCrePrt(mduData.FPX.Item(j).Creep_Prot.ID) = iCrePrt(mduData.FPX.Item(j).Creep_Prot.ID) + 1
                              End If
                           End If
                        End If
                     End If

                     If (Not mduData.FPX.Item(j).Switch Is Nothing) Then
                        If Not mduData.FPX.Item(j).Switch.Name.Equals("未选择") Then
                           iSwitch(mduData.FPX.Item(j).Switch.ID) = iSwitch(mduData.FPX.Item(j).Switch.ID) + 1
                        End If
                     End If

                     ' The sub-box's own leakage protector is counted only when the box's CreClass
                     ' is 3 and the sub-box's CrePos is 0.
                     If mduData.ZPX.Item(m_ZPXID).CreClass = 3 And mduData.FPX.Item(j).CrePos = 0 Then
                        If Not mduData.FPX.Item(j).Creep_Prot Is Nothing Then
                           If Not mduData.FPX.Item(j).Creep_Prot.Name.Equals("未选择") Then
                              iCrePrt(mduData.FPX.Item(j).Creep_Prot.ID) = iCrePrt(mduData.FPX.Item(j).Creep_Prot.ID) + 1
                           End If
                        End If
                     End If

                     If Not mduData.FPX.Item(j).Wire Is Nothing Then
                        If Not mduData.FPX.Item(j).Wire.Name.Equals("未选择") Then
                           iWire(mduData.FPX.Item(j).Wire.ID) = iWire(mduData.FPX.Item(j).Wire.ID) + mduData.FPX.Item(j).Len_Renamed
                        End If

                     End If
                     If Not mduData.FPX.Item(j).Cable Is Nothing Then
                        If Not mduData.FPX.Item(j).Cable.Name.Equals("未选择") Then
                           iCable(mduData.FPX.Item(j).Cable.dID) = iCable(mduData.FPX.Item(j).Cable.dID) + mduData.FPX.Item(j).Len_Renamed
                        End If

                     End If


                     ' Builds a 2 × l table of this sub-box's distinct groups: row 0 holds the
                     ' group ID, row 1 the index of the first motor seen in it. Motors 4 (group
                     ' 1), 6 (group 2) and 7 (group 1) give columns (1, 4) and (2, 6). ReDim
                     ' Preserve may only grow the last dimension, which is why groups run along
                     ' the second index.
                     sID = ""
                     l = 0
                     INoGroupFpxIndex = Nothing
                     For k = 0 To mduData.iCur_Num_EG - 1
                        If mduData.EG.Item(k).FPXID = j Then
                           If sID.Contains("'" & mduData.EG.Item(k).GroupID & "'") = False Then
                              sID = sID & ("'" & mduData.EG.Item(k).GroupID & "'")
                              ReDim Preserve INoGroupFpxIndex(1, l)
                              INoGroupFpxIndex(0, l) = mduData.EG.Item(k).GroupID
                              INoGroupFpxIndex(1, l) = k
                              l = l + 1
                           End If
                        End If
                     Next

                     ' No motors under the sub-box means nothing more to count for it. One group
                     ' goes straight to per-motor counting; several groups go to per-group
                     ' counting.
                     If INoGroupFpxIndex Is Nothing Then
                        Continue For
                     ElseIf INoGroupFpxIndex.GetLength(1) = 1 Then
' Also reached by GoTo when there are several groups but fDef_WMF_Type or the sub-box's GroupType
' is not 0, so those cases are counted as if all motors formed one group.
ccccc:
                        '循环统计分配箱下面的所有设备信息
                        For k = 0 To mduData.iCur_Num_EG - 1
                           If mduData.EG.Item(k).FPXID = j Then
                              ' At 3 kW or less with SwiType 1 the knife switch is counted,
                              ' otherwise the motor's switch, Num pieces each; this matches the
                              ' switch choice shown in the usage tree.
                              If mduData.EG.Item(k).Device.Pe <= 3 And mduData.ZPX.Item(m_ZPXID).SwiType = 1 Then
                                 If Not mduData.EG.Item(k).DaoSwi Is Nothing Then
                                    iDaoSwi(mduData.EG.Item(k).DaoSwi.ID) = iDaoSwi(mduData.EG.Item(k).DaoSwi.ID) + mduData.EG.Item(k).Num
                                 End If
                              Else
                                 If Not mduData.EG.Item(k).Switch Is Nothing Then
                                    iSwitch(mduData.EG.Item(k).Switch.ID) = iSwitch(mduData.EG.Item(k).Switch.ID) + mduData.EG.Item(k).Num
                                 End If
                              End If

                              If mduData.ZPX.Item(m_ZPXID).CreClass = 3 And mduData.FPX.Item(j).CrePos = 1 Then
                                 If Not mduData.EG.Item(k).Creep_Prot Is Nothing Then
                                    iCrePrt(mduData.EG.Item(k).Creep_Prot.ID) = iCrePrt(mduData.EG.Item(k).Creep_Prot.ID) + mduData.EG.Item(k).Num
                                 End If
                              End If

                              If mduData.EG.Item(k).Device.Pe <= 3 And mduData.ZPX.Item(m_ZPXID).SwiType = 1 Then
                                 If Not mduData.EG.Item(k).DaoSwi Is Nothing Then
                                    iDaoSwi(mduData.EG.Item(k).DaoSwi.ID) = iDaoSwi(mduData.EG.Item(k).DaoSwi.ID) + mduData.EG.Item(k).Num
                                 End If
                              Else
                                 If Not mduData.EG.Item(k).Switch Is Nothing Then
                                    iSwitch(mduData.EG.Item(k).Switch.ID) = iSwitch(mduData.EG.Item(k).Switch.ID) + mduData.EG.Item(k).Num
                                 End If
                              End If

                              If Not mduData.EG.Item(k).Creep_Prot Is Nothing Then
                                 iCrePrt(mduData.EG.Item(k).Creep_Prot.ID) = iCrePrt(mduData.EG.Item(k).Creep_Prot.ID) + mduData.EG.Item(k).Num
                              End If

                              If Not mduData.EG.Item(k).Wire Is Nothing Then
                                 If Not mduData.EG.Item(k).Wire.Name.Equals("未选择") Then
                                    iWire(mduData.EG.Item(k).Wire.ID) = iWire(mduData.EG.Item(k).Wire.ID) + _
                                                       mduData.EG.Item(k).Len_Renamed * mduData.EG.Item(k).Num
                                 End If
                              End If
                              If Not mduData.EG.Item(k).Cable Is Nothing Then
                                 If Not mduData.EG.Item(k).Cable.Name.Equals("未选择") Then
                                    iCable(mduData.EG.Item(k).Cable.dID) = iCable(mduData.EG.Item(k).Cable.dID) + _
                                                       mduData.EG.Item(k).Len_Renamed * mduData.EG.Item(k).Num
                                 End If
                              End If

                           End If
                        Next k
                     ElseIf INoGroupFpxIndex.GetLength(1) > 1 Then
                        ' Per-group counting applies only with fDef_WMF_Type 0 and the sub-box's
                        ' GroupType 0. Each group adds its feeder switch and feeder protector
                        ' (taken from the group's first motor), then the motors of that group are
                        ' counted like in the single-group branch.
                        If mduData.fDef_WMF_Type = 0 Then

                           If mduData.FPX.Item(j).GroupType = 0 Then
                              For k = 0 To INoGroupFpxIndex.GetLength(1) - 1
                                 If Not mduData.EG.Item(INoGroupFpxIndex(1, k)).FSwitch Is Nothing Then
                                    iSwitch(mduData.EG.Item(INoGroupFpxIndex(1, k)).FSwitch.ID) = iSwitch(mduData.EG.Item(INoGroupFpxIndex(1, k)).FSwitch.ID) + 1
                                 End If
                                 If mduData.ZPX.Item(m_ZPXID).CreClass = 3 And mduData.FPX.Item(j).CrePos = 1 Then
                                    If Not mduData.EG.Item(INoGroupFpxIndex(1, k)).FCreep_Prot Is Nothing Then
                                       iCrePrt(mduData.EG.Item(INoGroupFpxIndex(1, k)).FCreep_Prot.ID) = iCrePrt(mduData.EG.Item(INoGroupFpxIndex(1, k)).FCreep_Prot.ID) + 1
                                    End If
                                 End If
                                 If Not mduData.EG.Item(INoGroupFpxIndex(1, k)).FSwitch Is Nothing Then
                                    iSwitch(mduData.EG.Item(INoGroupFpxIndex(1, k)).FSwitch.ID) = iSwitch(mduData.EG.Item(INoGroupFpxIndex(1, k)).FSwitch.ID) + 1
                                 End If
                                 If mduData.ZPX.Item(m_ZPXID).CreClass = 3 And mduData.FPX.Item(j).CrePos = 0 Then
                                    If Not mduData.EG.Item(INoGroupFpxIndex(1, k)).FCreep_Prot Is Nothing Then
                                       iCrePrt(mduData.EG.Item(INoGroupFpxIndex(1, k)).FCreep_Prot.ID) = iCrePrt(mduData.EG.Item(INoGroupFpxIndex(1, k)).FCreep_Prot.ID) + 1
                                    End If
                                 End If
                                 For l = 0 To mduData.iCur_Num_EG - 1
                                    ' Selects motors of this sub-box whose GroupID equals the
                                    ' group ID in row 0 of column k.
                                    If mduData.EG.Item(l).FPXID = j And mduData.EG.Item(l).GroupID = INoGroupFpxIndex(0, k) Then
                                       If mduData.EG.Item(l).Device.Pe <= 3 And mduData.ZPX.Item(m_ZPXID).SwiType = 1 Then
                                          If Not mduData.EG.Item(l).DaoSwi Is Nothing Then
                                             iDaoSwi(mduData.EG.Item(l).DaoSwi.ID) = iDaoSwi(mduData.EG.Item(l).DaoSwi.ID) + mduData.EG.Item(l).Num
                                          End If
                                       Else
                                          If Not mduData.EG.Item(l).Switch Is Nothing Then
                                             iSwitch(mduData.EG.Item(l).Switch.ID) = iSwitch(mduData.EG.Item(l).Switch.ID) + mduData.EG.Item(l).Num
                                          End If
                                       End If

                                       If mduData.ZPX.Item(m_ZPXID).CreClass = 3 And mduData.FPX.Item(j).CrePos = 1 Then
                                          If Not mduData.EG.Item(l).Creep_Prot Is Nothing Then
                                             iCrePrt(mduData.EG.Item(l).Creep_Prot.ID) = iCrePrt(mduData.EG.Item(l).Creep_Prot.ID) + mduData.EG.Item(l).Num
                                          End If
                                       End If

                                       If mduData.EG.Item(l).Device.Pe <= 3 And mduData.ZPX.Item(m_ZPXID).SwiType = 1 Then
                                          If Not mduData.EG.Item(l).DaoSwi Is Nothing Then
                                             iDaoSwi(mduData.EG.Item(l).DaoSwi.ID) = iDaoSwi(mduData.EG.Item(l).DaoSwi.ID) + mduData.EG.Item(l).Num
                                          End If
                                       Else
                                          If Not mduData.EG.Item(l).Switch Is Nothing Then
                                             iSwitch(mduData.EG.Item(l).Switch.ID) = iSwitch(mduData.EG.Item(l).Switch.ID) + mduData.EG.Item(l).Num
                                          End If
                                       End If

                                       If Not mduData.EG.Item(l).Creep_Prot Is Nothing Then
                                          iCrePrt(mduData.EG.Item(l).Creep_Prot.ID) = iCrePrt(mduData.EG.Item(l).Creep_Prot.ID) + mduData.EG.Item(l).Num
                                       End If

                                       If Not mduData.EG.Item(l).Wire Is Nothing Then
                                          If Not mduData.EG.Item(l).Wire.Name.Equals("未选择") Then
                                             iWire(mduData.EG.Item(l).Wire.ID) = iWire(mduData.EG.Item(l).Wire.ID) + _
                                                                        mduData.EG.Item(l).Len_Renamed * mduData.EG.Item(l).Num

                                          End If

                                       End If
                                       If Not mduData.EG.Item(l).Cable Is Nothing Then
                                          If Not mduData.EG.Item(l).Cable.Name.Equals("未选择") Then
                                             iCable(mduData.EG.Item(l).Cable.dID) = iCable(mduData.EG.Item(l).Cable.dID) + _
                                                                        mduData.EG.Item(l).Len_Renamed * mduData.EG.Item(l).Num

                                          End If

                                       End If
                                    End If
                                 Next l
                              Next k
                           Else
                              GoTo ccccc
                           End If
                        Else
                           GoTo ccccc
                        End If
                     End If
                  End If
               Next j
            End If
         End If
      Next i

      ' 将开关装入表中
      For i = 0 To iSwitch.Length - 1
         If iSwitch(i) > 0 Then tbl.Rows.Add(i, mduData.Switch(i).Name, iSwitch(i), "开关")
      Next

      ' 将刀型开关装入表中
      For i = 0 To iDaoSwi.Length - 1
         If iDaoSwi(i) > 0 Then tbl.Rows.Add(i, mduData.DaoSwi(i).Name, iDaoSwi(i), "刀开关")
      Next

      ' 将漏电保护器装入表中
      For i = 0 To iCrePrt.Length - 1
         If iCrePrt(i) > 0 Then tbl.Rows.Add(i, mduData.CrePrt(i).Name, iCrePrt(i), "漏电保护器")
      Next

      ' 将电线装入表中
      For i = 0 To iWire.Length - 1
         If iWire(i) > 0 Then tbl.Rows.Add(i, mduData.Wire(i).Name, iWire(i), "普通导线")
      Next

      ' 将电缆装入表中
      For i = 0 To iCable.Length - 1
         ' Cable rows are named by name plus section, matching the usage tree's cable text.
         If iCable(i) > 0 Then tbl.Rows.Add(i, mduData.Cable(i).Name & mduData.Cable(i).Section, iCable(i), "成套电缆")
      Next

      GridControl1.DataSource = tbl
      ' Groups are expanded and the grouping panel is hidden, so any grouping set on the view is
      ' fixed rather than user-driven.
      grdCal.ExpandAllGroups()
      grdCal.OptionsView.ShowGroupPanel = False
      grdCal.BestFitColumns()
   End Sub
#End Region

#Region "函数 - 保存总配信息"
   ''' <summary>
   ''' Validates, writes the controls into the record and refreshes the reports; returns True on
   ''' success. bnMsg controls the failure message. bnCmd False means a failed save still clears
   ''' IsChange. Any exception, including from recalculation or the rebuilds, is caught and returns
   ''' False.
   ''' </summary>
   Public Function SaveZPX(Optional bnCmd As Boolean = False, Optional ByVal bnMsg As Boolean = True) As Boolean
      Try
         Dim bnEdit As Boolean
         Dim tZPX As mduData.dZPX
         Dim tNode As TreeNode

         ' Validation runs before anything is written, so a rejected input leaves the record, the
         ' tree and IsChange untouched.
         If Not CheckData() Then Return False

         '设置当前状态(是编辑状态,还是新建状态)
         bnEdit = m_ZPXID > -1


         ' A new box is built from the controls, appended to mduData.ZPX, then given a navigation
         ' node; its index is the last list position.
         If m_ZPXID < 0 Then
            ' 新建总配箱
            tZPX = New mduData.dZPX

            tZPX.Name = Trim(txtZPXName.Text)
            tZPX.Kx = Val(txtKx.Text)
            tZPX.Len_Renamed = Val(txtZPXLen.Text)

            ' Combo indexes are stored as 1-based codes (+1), except CrePos, which is stored as
            ' the index.
            tZPX.WireType = cmbZXWireType.SelectedIndex + 1
            tZPX.WireCore_Type = cmbCoreType.SelectedIndex + 1
            tZPX.CableFS_Type = cmbCableFSType.SelectedIndex + 1
            tZPX.WireFS_Type = cmbWireFSType.SelectedIndex + 1
            tZPX.CableInsuType = cmbCableInsuType.SelectedIndex + 1
            tZPX.WireInsuType = cmbInsuType.SelectedIndex + 1
            tZPX.TaoDia = Val(txtTaoDia.Text)
            tZPX.SwiType = cmbSwiType.SelectedIndex + 1
            If cbeCreClass.SelectedIndex = 0 Then '开关箱＋总配箱
               tZPX.CreClass = 1
            Else
               tZPX.CreClass = 3
            End If

            tZPX.CrePos = cmbCrePos.SelectedIndex

            mduData.ZPX.Add(tZPX)

            '创建树图
            With MDIMain.trnNode
               ' Find searches every level for the node keyed "BYQ" and the new node goes under
               ' the first match. Its key is "ZPX" plus the list index, e.g. the third box gets
               ' "ZPX2".
               tNode = .Nodes.Find("BYQ", True)(0).Nodes.Add("ZPX" & (mduData.ZPX.Count - 1), mduData.ZPX.Item(mduData.ZPX.Count - 1).Name)
               tNode.ImageIndex = 1
               tNode.SelectedImageIndex = 1

               ' Selecting the new node keeps later renames of this box, which change the selected
               ' node's text, pointed at the right node.
               .SelectedNode = tNode
            End With

            '设置m_ZPXID
            mduData.iCur_Ind_ZPX = mduData.ZPX.Count - 1
            ' From here on the form edits the stored record instead of creating another one on the
            ' next save.
            m_ZPXID = mduData.iCur_Ind_ZPX

         Else

            ' StrComp is case-sensitive here, so only a real change of the trimmed name renames
            ' the record and the selected node.
            If StrComp(mduData.ZPX.Item(m_ZPXID).Name, Trim(txtZPXName.Text)) <> 0 Then
               mduData.ZPX.Item(m_ZPXID).Name = Trim(txtZPXName.Text)
               MDIMain.trnNode.SelectedNode.Text = Trim(txtZPXName.Text)
            End If
            mduData.ZPX.Item(m_ZPXID).Kx = Val(txtKx.Text)
            mduData.ZPX.Item(m_ZPXID).Len_Renamed = Val(txtZPXLen.Text)
            mduData.ZPX.Item(m_ZPXID).WireType = cmbZXWireType.SelectedIndex + 1
            mduData.ZPX.Item(m_ZPXID).WireCore_Type = cmbCoreType.SelectedIndex + 1
            mduData.ZPX.Item(m_ZPXID).CableFS_Type = cmbCableFSType.SelectedIndex + 1
            mduData.ZPX.Item(m_ZPXID).WireFS_Type = cmbWireFSType.SelectedIndex + 1
            mduData.ZPX.Item(m_ZPXID).CableInsuType = cmbCableInsuType.SelectedIndex + 1
            mduData.ZPX.Item(m_ZPXID).WireInsuType = cmbInsuType.SelectedIndex + 1
            mduData.ZPX.Item(m_ZPXID).TaoDia = Val(txtTaoDia.Text)
            mduData.ZPX.Item(m_ZPXID).SwiType = cmbSwiType.SelectedIndex + 1
            If cbeCreClass.SelectedIndex = 0 Then '开关箱＋总配箱
               mduData.ZPX.Item(m_ZPXID).CreClass = 1
            Else
               mduData.ZPX.Item(m_ZPXID).CreClass = 3
            End If

            mduData.ZPX.Item(m_ZPXID).CrePos = cmbCrePos.SelectedIndex
         End If

         IsChange = False   ' 数据是否有改变(设置保存、关闭按钮状态)
         ' After the first save of a new box the label returns to the normal wording, position and
         ' colour used for existing boxes.
         If Not bnEdit Then  ' 如是新建总配箱
            _lblGX_0.Text = "总配箱名称:"  ' (Label) 
            _lblGX_0.Left = 26
            _lblGX_0.ForeColor = System.Drawing.SystemColors.ControlText

            m_ZPXID = mduData.iCur_Ind_ZPX
         End If

         ' The calculation rerun must come before the rebuilds, because both reports read the
         ' computed currents and the selected wires, switches and protectors from mduData.
         MDIMain.setDirty(True)   ' 设置为已修改状态

         '重新获取统计值
         mduCaculate.InitCal()

         '显示用电量统计表信息
         InputTreeList()

         '再GRID中显示出总配箱所采购的设备及材料
         InputGrid()

         Return True

      Catch ex As Exception
         Dim f As String
         f = ex.Message
         If bnMsg Then
            System.Windows.Forms.MessageBox.Show("【" & Trim(txtZPXName.Text) & "】保存失败！")
         End If
         ' Only the button call (bnCmd True) keeps IsChange set after a failure; other callers get
         ' a clean flag even though nothing was saved.
         If Not bnCmd Then IsChange = False
         Return False
      Finally
      End Try
   End Function
#End Region

#Region "过程 - 注册控件，设置文字改变时修改状态为已修改"
   ''' <summary>
   ''' Any text edit in the four text boxes marks the form changed unless construction is running.
   ''' </summary>
   Private Sub txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKx.TextChanged, txtZPXLen.TextChanged, txtTaoDia.TextChanged, txtZPXName.TextChanged
      If Not bnInit Then IsChange = True
   End Sub
#End Region

#Region "过程 - 数据驗證"
   ''' <summary>
   ''' An emptied numeric box is refilled with "0" when it loses focus and the form is marked
   ''' changed; CheckData then rejects that 0 on save.
   ''' </summary>
   Private Sub txtZPX_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTaoDia.Validating, txtZPXLen.Validating, txtKx.Validating
      If DirectCast(sender, TextBox).Text = "" Then
         DirectCast(sender, TextBox).Text = "0"
         IsChange = True
      End If
   End Sub
#End Region

#Region "过程 - cmb_SelectedIndexChanged"
   ''' <summary>
   ''' One handler for the remaining combos, so each selection change marks the form changed outside
   ''' construction.
   ''' </summary>
   Private Sub cmb_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCrePos.SelectedIndexChanged, cmbCoreType.SelectedIndexChanged, cmbCableFSType.SelectedIndexChanged, cmbWireFSType.SelectedIndexChanged, cmbInsuType.SelectedIndexChanged, cmbCableInsuType.SelectedIndexChanged, cmbSwiType.SelectedIndexChanged
      If Not bnInit Then IsChange = True
   End Sub
#End Region

#Region "过程 - cbeCreClass_SelectedIndexChanged"
   ''' <summary>
   ''' Changing the leakage protection level marks the form changed; the level itself is read only
   ''' in SaveZPX.
   ''' </summary>
   Private Sub cbeCreClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbeCreClass.SelectedIndexChanged
      If Not bnInit Then IsChange = True
   End Sub
#End Region


End Class
