' Takes edits made in the TreeList and writes them back into the in-memory arrays ZPX, GX, FPX and
' EG, and also handles the form's other buttons. The combo-box change handlers put the chosen item
' into the focused node, end the edit, then call UpdateTreeListToArr. That method reads the node's
' type, index and wireType fields and the focused column to decide which array entry and property
' to update. For branch rows it walks up to the owning ZPX entry, so a wire or cable wider than
' the trunk's can be rejected. The OK, Word and Cancel buttons set shared flags before closing,
' and the Excel button exports the grid through Excel automation.
Imports VB = Microsoft.VisualBasic

Partial Public Class frmSelect
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Written back into the edited tbl cell when a branch's new wire or cable is rejected, so it
    ''' should hold the text to restore before UpdateTreeListToArr runs.
    ''' </summary>
    Public ExCellStr As String

    '更新TreeList的值到数组值
    Private Sub UpdateTreeListToArr()
        ' The node's "type" picks the array: 1 ZPX, 2 GX, 3 FPX, and 4 and 5 both EG. "index" is
        ' the array slot, and the focused column's AbsoluteIndex picks the property. The new value
        ' is read back from the node, so callers must set it there first.
        Dim tmpID As Int16, lBeTransID As Int16, lBeWire As Int16
        Dim tmptxt As String, ID As Int16, lFZPX As Int16
        Dim x As Single, X1 As Single, x2 As Single
        ' A DBNull cell becomes the empty string, so StartsWith and Val below always get a string;
        ' empty text then falls into the cable path of column 4.
        If IsDBNull(Me.TreeList1.FocusedNode.GetValue(Me.TreeList1.FocusedColumn.FieldName)) Then
            tmptxt = ""
        Else
            tmptxt = Me.TreeList1.FocusedNode.GetValue(Me.TreeList1.FocusedColumn.FieldName)
        End If

        ID = CInt(Me.TreeList1.FocusedNode.GetValue("type"))
        lBeTransID = CInt(Me.TreeList1.FocusedNode.GetValue("index"))
        ' lBeWire is the wireType from before this edit, so columns 5 and 6 act only on rows that
        ' were already marked as wire.
        lBeWire = CInt(Me.TreeList1.FocusedNode.GetValue("wireType"))  '0都不是 1线 2缆
        Select Case Me.TreeList1.FocusedColumn.AbsoluteIndex
            ' The transformer column only affects trunk rows; edits on any other row type change
            ' nothing.
            Case 3
                If ID = 1 Then
                    ZPX(lBeTransID).Trans = TransFind(tmptxt)
                End If
            Case 4
                Dim keepOld As Boolean = False
                ' Text starting with "B" is looked up as a wire with WireFind; anything else,
                ' including empty text, is looked up as a cable with CableFind.
                If tmptxt.StartsWith("B") Then
                    Select Case ID
                        Case 1
                            ZPX(lBeTransID).Wire = WireFind(tmptxt)
                            ' Trunk rows skip the width check. ChooseNPE derives the N and PE
                            ' areas from the wire's area into the entry, and the two SetValue
                            ' calls mirror them into the grid.
                            Call ChooseNPE(1, 1, ZPX(lBeTransID).Wire.Area, ZPX(lBeTransID).NArea, ZPX(lBeTransID).PEArea)
                            Me.TreeList1.FocusedNode.SetValue("fWireArea1", ZPX(lBeTransID).NArea)
                            Me.TreeList1.FocusedNode.SetValue("fWireArea2", ZPX(lBeTransID).PEArea)
                        Case 2
                            ' A GX row finds its trunk through GX.ZPXID.
                            lFZPX = GX(lBeTransID).ZPXID
                            Dim strWireName As String
                            ' The trunk's size is named by its wire name for a low wire type,
                            ' otherwise by its trimmed cable name followed by its section;
                            ' IsWiderThanZPX compares the new text against that.
                            If ZPX(lFZPX).WireType = WIRETYPE_LOW Then
                                strWireName = ZPX(lFZPX).Wire.Name
                            Else
                                strWireName = Trim(ZPX(lFZPX).Cable.Name) & ZPX(lFZPX).Cable.Section
                            End If
                            ' A branch may not use a wire or cable wider than its trunk (ZPX).
                            ' When it does, the model keeps its old value and the tbl cell is
                            ' reset to ExCellStr. The N/PE cells below are still rewritten.
                            If Not IsWiderThanZPX(ZPX(lFZPX).WireType, strWireName, tmptxt) Then
                                GX(lBeTransID).Wire = WireFind(tmptxt)
                            Else
                                ' Writing through tbl by FocusedNode.Id relies on the node Id
                                ' being the row index in tbl.
                                tbl.Rows(Me.TreeList1.FocusedNode.Id).Item(Me.TreeList1.FocusedColumn.AbsoluteIndex) = ExCellStr
                                keepOld = True
                            End If
                            Call ChooseNPE(GX(lBeTransID).VType, GX(lBeTransID).VType, GX(lBeTransID).Wire.Area, GX(lBeTransID).NArea, GX(lBeTransID).PEArea)
                            Me.TreeList1.FocusedNode.SetValue("fWireArea1", GX(lBeTransID).NArea)
                            Me.TreeList1.FocusedNode.SetValue("fWireArea2", GX(lBeTransID).PEArea)
                        Case 3
                            ' An FPX row reaches its trunk in two steps: FPX.GXID, then GX.ZPXID.
                            lFZPX = GX(FPX(lBeTransID).GXID).ZPXID
                            Dim strWireName As String
                            If ZPX(lFZPX).WireType = WIRETYPE_LOW Then
                                strWireName = ZPX(lFZPX).Wire.Name
                            Else
                                strWireName = Trim(ZPX(lFZPX).Cable.Name) & ZPX(lFZPX).Cable.Section
                            End If
                            If Not IsWiderThanZPX(ZPX(lFZPX).WireType, strWireName, tmptxt) Then
                                FPX(lBeTransID).Wire = WireFind(tmptxt)
                            Else
                                tbl.Rows(Me.TreeList1.FocusedNode.Id).Item(Me.TreeList1.FocusedColumn.AbsoluteIndex) = ExCellStr
                                keepOld = True
                            End If

                            Call ChooseNPE(FPX(lBeTransID).VType, FPX(lBeTransID).VType, FPX(lBeTransID).Wire.Area, FPX(lBeTransID).NArea, FPX(lBeTransID).PEArea)
                            Me.TreeList1.FocusedNode.SetValue("fWireArea1", FPX(lBeTransID).NArea)
                            Me.TreeList1.FocusedNode.SetValue("fWireArea2", FPX(lBeTransID).PEArea)
                        Case 4
                            ' A group row (type 4) reaches its trunk in three steps: EG.FPXID,
                            ' then FPX.GXID, then GX.ZPXID.
                            lFZPX = GX(FPX(EG(lBeTransID).FPXID).GXID).ZPXID
                            Dim strWireName As String
                            If ZPX(lFZPX).WireType = WIRETYPE_LOW Then
                                strWireName = ZPX(lFZPX).Wire.Name
                            Else
                                strWireName = Trim(ZPX(lFZPX).Cable.Name) & ZPX(lFZPX).Cable.Section
                            End If
                            If Not IsWiderThanZPX(ZPX(lFZPX).WireType, strWireName, tmptxt) Then
                                EG(lBeTransID).FWire = WireFind(tmptxt)
                                Dim i As Int16
                                ' Copies the wire to every EG entry with the same GroupID and
                                ' FPXID, so a whole group under one FPX shares its feeder wire.
                                ' The loop also matches the focused entry itself and calls
                                ' WireFind once per match.
                                For i = 0 To EG.Count - 1
                                    If EG(i).GroupID = EG(lBeTransID).GroupID And EG(i).FPXID = EG(lBeTransID).FPXID Then
                                        EG(i).FWire = WireFind(tmptxt)
                                    End If
                                Next
                            Else
                                tbl.Rows(Me.TreeList1.FocusedNode.Id).Item(Me.TreeList1.FocusedColumn.AbsoluteIndex) = ExCellStr
                                keepOld = True
                            End If
                            ' Group rows pass fixed 2, 2 to ChooseNPE and keep the results in
                            ' FNArea and FPEArea, not NArea and PEArea.
                            Call ChooseNPE(2, 2, EG(lBeTransID).FWire.Area, EG(lBeTransID).FNArea, EG(lBeTransID).FPEArea)
                            Me.TreeList1.FocusedNode.SetValue("fWireArea1", EG(lBeTransID).FNArea)
                            Me.TreeList1.FocusedNode.SetValue("fWireArea2", EG(lBeTransID).FPEArea)
                        Case 5

                            lFZPX = GX(FPX(EG(lBeTransID).FPXID).GXID).ZPXID
                            Dim strWireName As String
                            If ZPX(lFZPX).WireType = WIRETYPE_LOW Then
                                strWireName = ZPX(lFZPX).Wire.Name
                            Else
                                strWireName = Trim(ZPX(lFZPX).Cable.Name) & ZPX(lFZPX).Cable.Section
                            End If
                            If Not IsWiderThanZPX(ZPX(lFZPX).WireType, strWireName, tmptxt) Then
                                EG(lBeTransID).Wire = WireFind(tmptxt)
                            Else
                                tbl.Rows(Me.TreeList1.FocusedNode.Id).Item(Me.TreeList1.FocusedColumn.AbsoluteIndex) = ExCellStr
                                keepOld = True
                            End If
                            ' Device rows pass the device's Type and VType to ChooseNPE instead of
                            ' a level-wide value.
                            Call ChooseNPE(EG(lBeTransID).Device.Type, EG(lBeTransID).Device.VType, EG(lBeTransID).Wire.Area, EG(lBeTransID).NArea, EG(lBeTransID).PEArea)
                            Me.TreeList1.FocusedNode.SetValue("fWireArea1", EG(lBeTransID).NArea)
                            Me.TreeList1.FocusedNode.SetValue("fWireArea2", EG(lBeTransID).PEArea)
                    End Select
                    ' wireType becomes 1 only when the wire was accepted; after a rejection the
                    ' node keeps its old wireType to match the restored cell.
                    If Not keepOld Then Me.TreeList1.FocusedNode.SetValue("wireType", 1)
                Else
                    ' The cable path makes the same trunk checks but computes no N or PE areas.
                    Select Case ID
                        Case 1
                            ' As with wires, a trunk's cable is taken without a width check.
                            ZPX(lBeTransID).Cable = CableFind(tmptxt)
                        Case 2
                            lFZPX = GX(lBeTransID).ZPXID
                            Dim strWireName As String
                            If ZPX(lFZPX).WireType = WIRETYPE_LOW Then
                                strWireName = ZPX(lFZPX).Wire.Name
                            Else
                                strWireName = Trim(ZPX(lFZPX).Cable.Name) & ZPX(lFZPX).Cable.Section
                            End If
                            If Not IsWiderThanZPX(ZPX(lFZPX).WireType, strWireName, tmptxt) Then
                                GX(lBeTransID).Cable = CableFind(tmptxt)
                            Else
                                tbl.Rows(Me.TreeList1.FocusedNode.Id).Item(Me.TreeList1.FocusedColumn.AbsoluteIndex) = ExCellStr
                                keepOld = True
                            End If
                        Case 3

                            lFZPX = GX(FPX(lBeTransID).GXID).ZPXID
                            Dim strWireName As String
                            If ZPX(lFZPX).WireType = WIRETYPE_LOW Then
                                strWireName = ZPX(lFZPX).Wire.Name
                            Else
                                strWireName = Trim(ZPX(lFZPX).Cable.Name) & ZPX(lFZPX).Cable.Section
                            End If
                            If Not IsWiderThanZPX(ZPX(lFZPX).WireType, strWireName, tmptxt) Then
                                FPX(lBeTransID).Cable = CableFind(tmptxt)
                            Else
                                tbl.Rows(Me.TreeList1.FocusedNode.Id).Item(Me.TreeList1.FocusedColumn.AbsoluteIndex) = ExCellStr
                                keepOld = True
                            End If
                        Case 4
                            lFZPX = GX(FPX(EG(lBeTransID).FPXID).GXID).ZPXID
                            Dim strWireName As String
                            If ZPX(lFZPX).WireType = WIRETYPE_LOW Then
                                strWireName = ZPX(lFZPX).Wire.Name
                            Else
                                strWireName = Trim(ZPX(lFZPX).Cable.Name) & ZPX(lFZPX).Cable.Section
                            End If
                            If Not IsWiderThanZPX(ZPX(lFZPX).WireType, strWireName, tmptxt) Then
                                EG(lBeTransID).FCable = CableFind(tmptxt)
                                Dim i As Int16
                                ' Same group propagation as the wire path, applied to FCable.
                                For i = 0 To EG.Count - 1
                                    If EG(i).GroupID = EG(lBeTransID).GroupID And EG(i).FPXID = EG(lBeTransID).FPXID Then
                                        EG(i).FCable = CableFind(tmptxt)
                                    End If
                                Next
                            Else
                                tbl.Rows(Me.TreeList1.FocusedNode.Id).Item(Me.TreeList1.FocusedColumn.AbsoluteIndex) = ExCellStr
                                keepOld = True
                            End If
                        Case 5
                            lFZPX = GX(FPX(EG(lBeTransID).FPXID).GXID).ZPXID
                            Dim strWireName As String
                            If ZPX(lFZPX).WireType = WIRETYPE_LOW Then
                                strWireName = ZPX(lFZPX).Wire.Name
                            Else
                                strWireName = Trim(ZPX(lFZPX).Cable.Name) & ZPX(lFZPX).Cable.Section
                            End If
                            If Not IsWiderThanZPX(ZPX(lFZPX).WireType, strWireName, tmptxt) Then
                                EG(lBeTransID).Cable = CableFind(tmptxt)
                            Else
                                tbl.Rows(Me.TreeList1.FocusedNode.Id).Item(Me.TreeList1.FocusedColumn.AbsoluteIndex) = ExCellStr
                                keepOld = True
                            End If
                    End Select
                    ' An accepted cable marks the row as type 2 and blanks both area cells;
                    ' columns 5 and 6 then ignore this row because lBeWire is no longer 1.
                    If Not keepOld Then
                        Me.TreeList1.FocusedNode.SetValue("wireType", 2)
                        Me.TreeList1.FocusedNode.SetValue("fWireArea1", "")
                        Me.TreeList1.FocusedNode.SetValue("fWireArea2", "")
                    End If
                End If
            Case 5
                If lBeWire = 1 Then
                    x = Val(tmptxt)
                    ' WireAreaFindID maps the typed area to an index into fWireArea; the value
                    ' stored below is fWireArea(tmpID), not the raw number typed.
                    tmpID = WireAreaFindID(x) '判断输入的截面是否规范
                    ' ChooseNPE puts the minimum N area into X1 only for a low wire type.
                    ' Otherwise X1 keeps its starting value of 0, and no warning can appear.
                    Select Case ID
                        Case 1
                            If ZPX(lBeTransID).WireType = WIRETYPE_LOW Then
                                Call ChooseNPE(1, 1, ZPX(lBeTransID).Wire.Area, X1, x2)
                            End If
                        Case 2
                            If GX(lBeTransID).WireType = WIRETYPE_LOW Then
                                Call ChooseNPE(GX(lBeTransID).VType, GX(lBeTransID).VType, GX(lBeTransID).Wire.Area, X1, x2)
                            End If
                        Case 3
                            If FPX(lBeTransID).WireType = WIRETYPE_LOW Then
                                Call ChooseNPE(FPX(lBeTransID).VType, FPX(lBeTransID).VType, FPX(lBeTransID).Wire.Area, X1, x2)
                            End If
                        Case 4

                            ' Group rows test the WireType of their owning FPX, not of the EG
                            ' entry.
                            If FPX(EG(lBeTransID).FPXID).WireType = WIRETYPE_LOW Then
                                Call ChooseNPE(2, 2, EG(lBeTransID).FWire.Area, X1, x2)
                            End If
                        Case 5
                            If EG(lBeTransID).WireType = WIRETYPE_LOW Then
                                Call ChooseNPE(EG(lBeTransID).Device.Type, EG(lBeTransID).Device.VType, EG(lBeTransID).Wire.Area, X1, x2)
                            End If
                    End Select
                    ' Only a warning; the area is still saved below. For example, if ChooseNPE
                    ' gives X1 = 16 and the chosen area maps to 10, the message shows 16 and NArea
                    ' still becomes 10.
                    If fWireArea(tmpID) < X1 Then
                        MsgBox("所选零线截面面积应不小于 " & X1 & "！", MsgBoxStyle.Information, "零线")
                    End If
                    Select Case ID
                        Case 1
                            ZPX(lBeTransID).NArea = fWireArea(tmpID)
                        Case 2
                            GX(lBeTransID).NArea = fWireArea(tmpID)
                        Case 3
                            FPX(lBeTransID).NArea = fWireArea(tmpID)
                        Case 4
                            EG(lBeTransID).FNArea = fWireArea(tmpID)
                        Case 5
                            EG(lBeTransID).NArea = fWireArea(tmpID)
                    End Select
                End If
            Case 6
                If lBeWire = 1 Then
                    ' Here the roles swap: X1 holds the typed PE area, and ChooseNPE fills x with
                    ' the N minimum and x2 with the PE minimum.
                    X1 = Val(tmptxt)
                    tmpID = WireAreaFindID(X1)
                    Select Case ID
                        Case 1
                            If ZPX(lBeTransID).WireType = WIRETYPE_LOW Then
                                Call ChooseNPE(1, 1, ZPX(lBeTransID).Wire.Area, x, x2)
                            End If
                        Case 2
                            If GX(lBeTransID).WireType = WIRETYPE_LOW Then
                                Call ChooseNPE(GX(lBeTransID).VType, GX(lBeTransID).VType, GX(lBeTransID).Wire.Area, x, x2)
                            End If
                        Case 3
                            If FPX(lBeTransID).WireType = WIRETYPE_LOW Then
                                Call ChooseNPE(FPX(lBeTransID).VType, FPX(lBeTransID).VType, FPX(lBeTransID).Wire.Area, x, x2)
                            End If
                        Case 4
                            If FPX(EG(lBeTransID).FPXID).WireType = WIRETYPE_LOW Then
                                Call ChooseNPE(2, 2, EG(lBeTransID).FWire.Area, x, x2)
                            End If
                        Case 5
                            If EG(lBeTransID).WireType = WIRETYPE_LOW Then
                                Call ChooseNPE(EG(lBeTransID).Device.Type, EG(lBeTransID).Device.VType, EG(lBeTransID).Wire.Area, x, x2)
                            End If
                    End Select
                    ' As for N, a PE area below the minimum only triggers a message and is still
                    ' stored.
                    If fWireArea(tmpID) < x2 Then
                        MsgBox("所选地线截面面积应不小于 " & x2 & "！", MsgBoxStyle.Information, "地线")
                    End If
                    Select Case ID
                        Case 1
                            ZPX(lBeTransID).PEArea = fWireArea(tmpID)
                        Case 2
                            GX(lBeTransID).PEArea = fWireArea(tmpID)
                        Case 3
                            FPX(lBeTransID).PEArea = fWireArea(tmpID)
                        Case 4
                            EG(lBeTransID).FPEArea = fWireArea(tmpID)
                        Case 5
                            EG(lBeTransID).PEArea = fWireArea(tmpID)
                    End Select
                End If
            Case 7
                Select Case ID
                    Case 1
                        ZPX(lBeTransID).Switch = SwitchFind(tmptxt)
                    Case 2
                        GX(lBeTransID).Switch = SwitchFind(tmptxt)
                    Case 3
                        FPX(lBeTransID).Switch = SwitchFind(tmptxt)
                    Case 4
                        ' The feeder switch spreads to every EG entry sharing GroupID and FPXID,
                        ' like the group wire and cable.
                        EG(lBeTransID).FSwitch = SwitchFind(tmptxt)
                        Dim i As Int16
                        For i = 0 To EG.Count - 1
                            If EG(i).GroupID = EG(lBeTransID).GroupID And EG(i).FPXID = EG(lBeTransID).FPXID Then
                                EG(i).FSwitch = SwitchFind(tmptxt)
                            End If
                        Next
                    Case 5
                        ' For device rows, iRowDataType for the node Id picks the target: 2 sets
                        ' DaoSwi, 3 sets Switch, and any other value changes nothing.
                        If iRowDataType(Me.TreeList1.FocusedNode.Id) = 2 Then
                            EG(lBeTransID).DaoSwi = DaoSwiFind(tmptxt)
                        ElseIf iRowDataType(Me.TreeList1.FocusedNode.Id) = 3 Then
                            EG(lBeTransID).Switch = SwitchFind(tmptxt)
                        End If
                End Select
            ' The fuse column is used only on device rows.
            Case 8
                Select Case ID
                    Case 5
                        EG(lBeTransID).Fuse = FuseFind(tmptxt)
                End Select
            Case 9
                Select Case ID
                    Case 1
                        ZPX(lBeTransID).Creep_Prot = Creep_ProtFind(tmptxt)
                    Case 3
                        ' An FPX takes the protection device only when its trunk's CreClass is 2
                        ' or 3; otherwise the choice is dropped without a message. GX and group
                        ' rows have no case here.
                        If (ZPX(GX(FPX(lBeTransID).GXID).ZPXID).CreClass = 2 Or ZPX(GX(FPX(lBeTransID).GXID).ZPXID).CreClass = 3) Then
                            FPX(lBeTransID).Creep_Prot = Creep_ProtFind(tmptxt)
                        End If
                    Case 5
                        EG(lBeTransID).Creep_Prot = Creep_ProtFind(tmptxt)
                End Select
        End Select
    End Sub
    Private Sub Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check1.CheckStateChanged
        ' Text1 and its label can be edited only while Check1 is checked.
        If Check1.CheckState = CheckState.Checked Then
            Text1.Enabled = True
            Label1.Enabled = True
        Else
            Text1.Enabled = False
            Label1.Enabled = False
        End If
    End Sub

    Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click

        ' Leaves the text and checkbox state in shared globals, marks the run as not Word and to
        ' be continued, then closes.
        gstrXinHao = Text1.Text
        gblnDrawXinHao = (Check1.CheckState <> 0)
        IsWord = False
        IsCalContinue = True
        Me.Close()
    End Sub
    Private Sub cmdOk_Word_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk_Word.Click
        ' Same as cmdOk_Click except that IsWord is set to True.
        gstrXinHao = Text1.Text
        gblnDrawXinHao = (Check1.CheckState <> 0)
        IsWord = True
        IsCalContinue = True
        Me.Close()
    End Sub

    Private Sub cmdExcel_Click(sender As Object, e As EventArgs) Handles cmdExcel.Click

        ' Shows the wait cursor and lets the form repaint before the slow automation calls block
        ' the UI thread.
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        With TreeList1
            Dim i As Int16
            Dim j As Int16
            Dim tmptxt As String

            Dim MasApp As Object
            ' Late-bound Excel automation, so Excel must be installed. The template opens from the
            ' Doc folder beside the application and is later saved under another name.
            MasApp = CreateObject("Excel.Application")
            MasApp.Workbooks.Open(FileName:=My.Application.Info.DirectoryPath & "\Doc\EXCELTEMP.xls")

            Dim ObjSheet As Object
            ' For Excel versions of 8 and above, cells are written through the active sheet; below
            ' that, through the application object itself.
            If Val(MasApp.Application.Version) >= 8 Then
                ObjSheet = MasApp.ActiveSheet
            Else
                ObjSheet = MasApp
            End If
            ' Captions go in row 1 at column i + 1, so a hidden column leaves an empty sheet
            ' column instead of shifting the rest left.
            For i = 0 To TreeList1.Columns.Count - 1
                If TreeList1.Columns.Item(i).Visible Then
                    ObjSheet.Cells(1, i + 1) = TreeList1.Columns.Item(i).Caption
                End If
            Next i
            ' Data starts at row 2, and row j + 2 comes from the node at visible index j.
            For j = 0 To TreeList1.AllNodesCount - 1
                For i = 0 To TreeList1.Columns.Count - 1
                    If TreeList1.Columns.Item(i).Visible Then
                        If IsDBNull(TreeList1.GetNodeByVisibleIndex(j).GetValue(TreeList1.Columns.Item(i))) Then
                            tmptxt = ""
                        Else
                            ' Cell text is trimmed, and DBNull becomes empty, as in
                            ' UpdateTreeListToArr.
                            tmptxt = Trim(TreeList1.GetNodeByVisibleIndex(j).GetValue(TreeList1.Columns.Item(i)))
                        End If
                        ObjSheet.Cells(j + 2, i + 1) = tmptxt
                    End If
                Next i
            Next j

            ' SaveAs writes to sCur_EXCEL_Name, so the template file keeps its content;
            ' Close(False) then skips a second save prompt.
            MasApp.ActiveWorkbook.SaveAs(sCur_EXCEL_Name, FileFormat:=1, Password:="", WriteResPassword:="", ReadOnlyRecommended:=False, CreateBackup:=False)
            MasApp.ActiveWorkbook.Close(False)

            ' Quitting Excel and dropping both references ends the automation session before the
            ' file is opened.
            MasApp.Quit()
            ObjSheet = Nothing
            MasApp = Nothing
            Cursor.Current = Cursors.Default
            MessageBox.Show("生成成功！")

            ' Opens the saved file with its default handler through the shell, using MDIMain's
            ' window as parent.
            ShellExecute(MDIMain.Handle.ToInt32, "Open", sCur_EXCEL_Name, 0, 0, 1)

        End With
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Marks the run as not to be continued; nothing else is stored.
        IsCalContinue = False
        Me.Close()
    End Sub

    Private Sub cmbWire_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbWire.Leave
        ' Each combo loses its items when focus leaves it, so no old list stays behind for the
        ' next edit.
        cmbWire.Items.Clear()
    End Sub
    Private Sub cmbDX_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDX.Leave
        cmbDX.Items.Clear()
    End Sub
    Private Sub cmbDX2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDX2.Leave
        cmbDX2.Items.Clear()
    End Sub
    Private Sub cmbSwitch_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSwitch.Leave
        cmbSwitch.Items.Clear()
    End Sub
    Private Sub cmbFuse_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFuse.Leave
        cmbFuse.Items.Clear()
    End Sub
    Private Sub cmbCrePrt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbCrePrt.Leave
        cmbCrePrt.Items.Clear()
    End Sub

    Private Sub cmbTransaction_SelectedValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTransaction.SelectedValueChanged
        ' Always sets the transformer of ZPX(0), whatever row is focused.
        ZPX(0).Trans = TransFind(cmbTransaction.Text)
    End Sub

    '更改变压器后的事件
    Private Sub cmbTrans_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTrans.SelectedIndexChanged
        ' A SelectedIndex of -1, as when the list is emptied, is ignored so nothing is written.
        If eventSender.SelectedIndex = -1 Then
            Exit Sub
        Else
            ' The value goes into the node and the edit is ended before UpdateTreeListToArr,
            ' because that method reads the value back from the focused node and column.
            Me.TreeList1.FocusedNode.SetValue("transformer", Me.cmbTrans.Items.Item(eventSender.SelectedIndex))
            Me.TreeList1.EndCurrentEdit()
            UpdateTreeListToArr()
        End If
    End Sub
    '更改导线后的事件
    Private Sub cmbWire_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbWire.SelectedIndexChanged
        If eventSender.SelectedIndex = -1 Then Exit Sub
        ' Writes into whatever column has focus, so the column-4 wire and cable path runs only
        ' when that column is focused.
        Me.TreeList1.FocusedNode.SetValue(Me.TreeList1.FocusedColumn.ColumnHandle, Me.cmbWire.Items.Item(eventSender.SelectedIndex))
        Me.TreeList1.EndCurrentEdit()
        Call UpdateTreeListToArr()
    End Sub

    Private Sub cmbDX_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDX.SelectedIndexChanged
        If eventSender.SelectedIndex = -1 Then Exit Sub
        ' Always writes fWireArea1, but UpdateTreeListToArr acts on the focused column, so the
        ' N-area check and store run only when column 5 has focus.
        Me.TreeList1.FocusedNode.SetValue("fWireArea1", Me.cmbDX.Items.Item(eventSender.SelectedIndex))
        Me.TreeList1.EndCurrentEdit()
        Call UpdateTreeListToArr()
    End Sub
End Class
