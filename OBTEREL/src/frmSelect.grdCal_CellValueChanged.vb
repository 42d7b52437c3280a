' Copies edits made on the selection form into the program's circuit arrays. Four combo boxes
' write their chosen item into the focused TreeList node and then call UpdateTreeListToArr, while
' grdCal_CellValueChanged picks a branch from the edited column and the row's type and updates a
' ZPX, GX, FPX or EG record. Rows of type 2 to 5 reach their root ZPX record through the GXID,
' FPXID and ZPXID links, and a new wire or cable is refused when IsWiderThanZPX reports it against
' that root. Choosing a wire or a cable also rewrites the row's wireType and area cells, and
' wireType later decides whether the area columns take edits.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Partial Public Class frmSelect
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' A SelectedIndex of -1 means nothing is selected, so the node is left untouched. Otherwise
    ''' the chosen item goes into the focused node's fWireArea2 cell, EndCurrentEdit commits it, and
    ''' only then is UpdateTreeListToArr called, after the commit. sender is used late-bound, which
    ''' needs Option Strict to be off.
    ''' </summary>
    Private Sub cmbDX2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDX2.SelectedIndexChanged
        If sender.SelectedIndex = -1 Then
            Exit Sub
        End If
        TreeList1.FocusedNode.SetValue("fWireArea2", cmbDX2.Items(sender.SelectedIndex))
        TreeList1.EndCurrentEdit()
        UpdateTreeListToArr()
    End Sub
    ''' <summary>
    ''' Same sequence as the cmbDX2 handler, writing to the switch_Renamed column.
    ''' </summary>
    Private Sub cmbSwitch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSwitch.SelectedIndexChanged
        If sender.SelectedIndex = -1 Then
            Exit Sub
        End If
        TreeList1.FocusedNode.SetValue("switch_Renamed", cmbSwitch.Items(sender.SelectedIndex))
        TreeList1.EndCurrentEdit()
        UpdateTreeListToArr()
    End Sub
    ''' <summary>
    ''' Same sequence, writing the chosen item to the fuse column.
    ''' </summary>
    Private Sub cmbFuse_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFuse.SelectedIndexChanged
        If sender.SelectedIndex = -1 Then
            Exit Sub
        End If
        TreeList1.FocusedNode.SetValue("fuse", cmbFuse.Items(sender.SelectedIndex))
        TreeList1.EndCurrentEdit()
        UpdateTreeListToArr()
    End Sub
    ''' <summary>
    ''' Same sequence, writing the chosen item to the crePrt column.
    ''' </summary>
    Private Sub cmbCrePrt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCrePrt.SelectedIndexChanged
        If sender.SelectedIndex = -1 Then
            Exit Sub
        End If
        TreeList1.FocusedNode.SetValue("crePrt", cmbCrePrt.Items(sender.SelectedIndex))
        TreeList1.EndCurrentEdit()
        UpdateTreeListToArr()
    End Sub
    ''' <summary>
    ''' Maps each grid edit back to the record behind the row. The row's type column picks the array
    ''' (1 ZPX, 2 GX, 3 FPX, 4 and 5 EG), index is the position in that array, and the column's
    ''' AbsoluteIndex picks the field. Any column, or any pairing of type and column, that has no
    ''' case here leaves every record unchanged.
    ''' </summary>
    Private Sub grdCal_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grdCal.CellValueChanged
        ' e.Value is converted implicitly to String, and this same text is the lookup key for
        ' every Find call below.
        Dim strAuto As String = e.Value
        ' These three values are read before this handler changes any cell. Columns 5 and 6
        ' therefore see the wireType left by an earlier column 4 edit.
        Dim lType, lindex, lWireType As Short
        With grdCal
            lType = .GetRowCellValue(e.RowHandle, "type")
            lindex = .GetRowCellValue(e.RowHandle, "index")
            lWireType = .GetRowCellValue(e.RowHandle, "wireType")
            ' tempA1 and tempA2 start at 0. ChooseNPE fills them only for records whose WireType
            ' is WIRETYPE_LOW; for any other record they stay 0, and the minimum-area checks
            ' cannot warn.
            Dim tempA1 As Single
            Dim tempA2 As Single
            Dim sName As String
            Dim IDv As Integer

            Select Case e.Column.AbsoluteIndex
                ' Only type 1 rows carry a Trans; an edit to this column on any other row type is
                ' ignored.
                Case 3
                    If lType = 1 Then
                        ZPX(lindex).Trans = TransFind(strAuto)
                    End If

                Case 4
                    ' Set when a choice is refused, so the wireType and area cells are not
                    ' overwritten afterwards.
                    Dim keepOld As Boolean = False
                    ' Text that begins with "B" is treated as a wire and looked up with WireFind.
                    ' Any other text is treated as a cable and looked up with CableFind.
                    If strAuto.StartsWith("B") Then
                        Select Case lType
                            Case 1
                                ZPX(lindex).Wire = WireFind(strAuto)
                                ' A ZPX row has no parent limit, so the wire is always accepted.
                                ' ChooseNPE is given the new wire's area together with the
                                ' record's NArea and PEArea, and those two fields are then copied
                                ' into the fWireArea1 and fWireArea2 cells.
                                Call ChooseNPE(1, 1, ZPX(lindex).Wire.Area, ZPX(lindex).NArea, ZPX(lindex).PEArea)
                                .SetRowCellValue(e.RowHandle, "fWireArea1", ZPX(lindex).NArea)
                                .SetRowCellValue(e.RowHandle, "fWireArea2", ZPX(lindex).PEArea)
                            Case 2
                                ' Builds the name of the root ZPX's conductor: its wire name when
                                ' it uses WIRETYPE_LOW, otherwise its trimmed cable name followed
                                ' by the section. For example, a name of "ABC  " and a section of
                                ' "95" give "ABC95".
                                IDv = GX(lindex).ZPXID
                                If ZPX(IDv).WireType = WIRETYPE_LOW Then
                                    sName = ZPX(IDv).Wire.Name
                                Else
                                    sName = Trim(ZPX(IDv).Cable.Name) & ZPX(IDv).Cable.Section
                                End If
                                ' When IsWiderThanZPX returns False, the new wire is accepted.
                                ' When it returns True, ExCellStr is written back into the tbl
                                ' row's cell in place of the typed text, and keepOld is set.
                                If IsWiderThanZPX(ZPX(IDv).WireType, sName, strAuto) = False Then
                                    GX(lindex).Wire = WireFind(strAuto)
                                Else
                                    tbl.Rows(e.RowHandle).Item(e.Column.AbsoluteIndex) = ExCellStr
                                    keepOld = True
                                End If
                                ' ChooseNPE runs even when the wire was refused, so the area cells
                                ' are recomputed from the record's unchanged wire.
                                Call ChooseNPE(GX(lindex).VType, GX(lindex).VType, GX(lindex).Wire.Area, GX(lindex).NArea, GX(lindex).PEArea)
                                .SetRowCellValue(e.RowHandle, "fWireArea1", GX(lindex).NArea)
                                .SetRowCellValue(e.RowHandle, "fWireArea2", GX(lindex).PEArea)
                            Case 3
                                ' An FPX row reaches its root through its GX: first FPX.GXID, then
                                ' that GX's ZPXID.
                                IDv = GX(FPX(lindex).GXID).ZPXID
                                If ZPX(IDv).WireType = WIRETYPE_LOW Then
                                    sName = ZPX(IDv).Wire.Name
                                Else
                                    sName = Trim(ZPX(IDv).Cable.Name) & ZPX(IDv).Cable.Section
                                End If
                                If IsWiderThanZPX(ZPX(IDv).WireType, sName, strAuto) = False Then
                                    FPX(lindex).Wire = WireFind(strAuto)
                                Else
                                    tbl.Rows(e.RowHandle).Item(e.Column.AbsoluteIndex) = ExCellStr
                                    keepOld = True
                                End If
                                Call ChooseNPE(FPX(lindex).VType, FPX(lindex).VType, FPX(lindex).Wire.Area, FPX(lindex).NArea, FPX(lindex).PEArea)
                                .SetRowCellValue(e.RowHandle, "fWireArea1", FPX(lindex).NArea)
                                .SetRowCellValue(e.RowHandle, "fWireArea2", FPX(lindex).PEArea)
                            Case 4
                                ' An EG row goes up three levels: EG.FPXID, then FPX.GXID, then
                                ' GX.ZPXID. Type 4 edits the EG record's F-prefixed fields, and
                                ' type 5 edits the record's own fields.
                                IDv = GX(FPX(EG(lindex).FPXID).GXID).ZPXID
                                If ZPX(IDv).WireType = WIRETYPE_LOW Then
                                    sName = ZPX(IDv).Wire.Name
                                Else
                                    sName = Trim(ZPX(IDv).Cable.Name) & ZPX(IDv).Cable.Section
                                End If
                                If IsWiderThanZPX(ZPX(IDv).WireType, sName, strAuto) = False Then
                                    EG(lindex).FWire = WireFind(strAuto)
                                    '如果修改了系统主回路中的某回路的导线，将同组导线同时修改
                                    For i As Short = 0 To EG.Count - 1
                                        ' The loop scans the whole EG list, including the edited
                                        ' record, and calls WireFind once for each match. The loop
                                        ' counter is a Short, so the list is assumed to hold no
                                        ' more than 32767 entries.
                                        If EG(i).GroupID = EG(lindex).GroupID And EG(i).FPXID = EG(lindex).FPXID Then
                                            EG(i).FWire = WireFind(strAuto)
                                        End If
                                    Next
                                Else
                                    tbl.Rows(e.RowHandle).Item(e.Column.AbsoluteIndex) = ExCellStr
                                    keepOld = True
                                End If
                                ' Type 4 rows always pass 2 for both type arguments of ChooseNPE
                                ' instead of taking them from the record.
                                Call ChooseNPE(2, 2, EG(lindex).FWire.Area, EG(lindex).FNArea, EG(lindex).FPEArea)
                                .SetRowCellValue(e.RowHandle, "fWireArea1", EG(lindex).FNArea)
                                .SetRowCellValue(e.RowHandle, "fWireArea2", EG(lindex).FPEArea)
                            Case 5
                                IDv = GX(FPX(EG(lindex).FPXID).GXID).ZPXID
                                If ZPX(IDv).WireType = WIRETYPE_LOW Then
                                    sName = ZPX(IDv).Wire.Name
                                Else
                                    sName = Trim(ZPX(IDv).Cable.Name) & ZPX(IDv).Cable.Section
                                End If
                                If IsWiderThanZPX(ZPX(IDv).WireType, sName, strAuto) = False Then
                                    EG(lindex).Wire = WireFind(strAuto)
                                Else
                                    tbl.Rows(e.RowHandle).Item(e.Column.AbsoluteIndex) = ExCellStr
                                    keepOld = True
                                End If
                                ' Type 5 rows take both type arguments from the attached Device.
                                Call ChooseNPE(EG(lindex).Device.Type, EG(lindex).Device.VType, EG(lindex).Wire.Area, EG(lindex).NArea, EG(lindex).PEArea)
                                .SetRowCellValue(e.RowHandle, "fWireArea1", EG(lindex).NArea)
                                .SetRowCellValue(e.RowHandle, "fWireArea2", EG(lindex).PEArea)
                        End Select
                        ' wireType 1 marks the row as a wire, which is the only state in which
                        ' columns 5 and 6 act on an edit.
                        If Not keepOld Then .SetRowCellValue(e.RowHandle, "wireType", 1)
                    Else
                        Select Case lType
                            Case 1
                                ' A cable chosen for a ZPX row is not checked against any parent.
                                ZPX(lindex).Cable = CableFind(strAuto)
                            Case 2
                                IDv = GX(lindex).ZPXID
                                If ZPX(IDv).WireType = WIRETYPE_LOW Then
                                    sName = ZPX(IDv).Wire.Name
                                Else
                                    sName = Trim(ZPX(IDv).Cable.Name) & ZPX(IDv).Cable.Section
                                End If
                                If IsWiderThanZPX(ZPX(IDv).WireType, sName, strAuto) = False Then
                                    GX(lindex).Cable = CableFind(strAuto)
                                Else
                                    tbl.Rows(e.RowHandle).Item(e.Column.AbsoluteIndex) = ExCellStr
                                    keepOld = True
                                End If

                            Case 3
                                IDv = GX(FPX(lindex).GXID).ZPXID
                                If ZPX(IDv).WireType = WIRETYPE_LOW Then
                                    sName = ZPX(IDv).Wire.Name
                                Else
                                    sName = Trim(ZPX(IDv).Cable.Name) & ZPX(IDv).Cable.Section
                                End If
                                If IsWiderThanZPX(ZPX(IDv).WireType, sName, strAuto) = False Then
                                    FPX(lindex).Cable = CableFind(strAuto)
                                Else
                                    tbl.Rows(e.RowHandle).Item(e.Column.AbsoluteIndex) = ExCellStr
                                    keepOld = True
                                End If

                            Case 4
                                IDv = GX(FPX(EG(lindex).FPXID).GXID).ZPXID
                                If ZPX(IDv).WireType = WIRETYPE_LOW Then
                                    sName = ZPX(IDv).Wire.Name
                                Else
                                    sName = Trim(ZPX(IDv).Cable.Name) & ZPX(IDv).Cable.Section
                                End If
                                If IsWiderThanZPX(ZPX(IDv).WireType, sName, strAuto) = False Then
                                    EG(lindex).FCable = CableFind(strAuto)
                                    '如果修改了系统主回路中的某回路的导线，将同组导线同时修改
                                    For i As Short = 0 To EG.Count - 1
                                        If EG(i).GroupID = EG(lindex).GroupID And EG(i).FPXID = EG(lindex).FPXID Then
                                            ' Same group update as for wires, applied to FCable.
                                            EG(i).FCable = CableFind(strAuto)
                                        End If
                                    Next
                                Else
                                    tbl.Rows(e.RowHandle).Item(e.Column.AbsoluteIndex) = ExCellStr
                                    keepOld = True
                                End If
                            Case 5
                                IDv = GX(FPX(EG(lindex).FPXID).GXID).ZPXID
                                If ZPX(IDv).WireType = WIRETYPE_LOW Then
                                    sName = ZPX(IDv).Wire.Name
                                Else
                                    sName = Trim(ZPX(IDv).Cable.Name) & ZPX(IDv).Cable.Section
                                End If
                                If IsWiderThanZPX(ZPX(IDv).WireType, sName, strAuto) = False Then
                                    EG(lindex).Cable = CableFind(strAuto)
                                Else
                                    tbl.Rows(e.RowHandle).Item(e.Column.AbsoluteIndex) = ExCellStr
                                    keepOld = True
                                End If
                        End Select
                        ' For an accepted cable, wireType becomes 2 and both area cells are
                        ' blanked. Columns 5 and 6 then ignore edits on this row until a wire is
                        ' chosen again.
                        If Not keepOld Then
                            .SetRowCellValue(e.RowHandle, "wireType", 2)
                            .SetRowCellValue(e.RowHandle, "fWireArea1", "")
                            .SetRowCellValue(e.RowHandle, "fWireArea2", "")
                        End If
                    End If

                ' Neutral area column, acted on only for wire rows. Val reads the leading number,
                ' so both "16" and "16mm" give 16, and WireAreaFindID maps that number to an index
                ' into fWireArea.
                Case 5
                    If lWireType = 1 Then
                        Dim dblArea As Single = Val(strAuto)
                        Dim areaID As Short = WireAreaFindID(dblArea)
                        Select Case lType
                            Case 1
                                If ZPX(lindex).WireType = WIRETYPE_LOW Then
                                    Call ChooseNPE(1, 1, ZPX(lindex).Wire.Area, tempA1, tempA2)
                                End If
                            Case 2
                                If GX(lindex).WireType = WIRETYPE_LOW Then
                                    Call ChooseNPE(GX(lindex).VType, GX(lindex).VType, GX(lindex).Wire.Area, tempA1, tempA2)
                                End If
                            Case 3
                                If FPX(lindex).WireType = WIRETYPE_LOW Then
                                    Call ChooseNPE(FPX(lindex).VType, FPX(lindex).VType, FPX(lindex).Wire.Area, tempA1, tempA2)
                                End If
                            Case 4
                                ' Type 4 tests the WireType of the parent FPX record, not of the
                                ' EG record.
                                If FPX(EG(lindex).FPXID).WireType = WIRETYPE_LOW Then
                                    Call ChooseNPE(2, 2, EG(lindex).FWire.Area, tempA1, tempA2)
                                End If
                            Case 5
                                If EG(lindex).WireType = WIRETYPE_LOW Then
                                    Call ChooseNPE(EG(lindex).Device.Type, EG(lindex).Device.VType, EG(lindex).Wire.Area, tempA1, tempA2)
                                End If
                        End Select
                        ' Worked case: if ChooseNPE sets tempA1 to 25 and the user picks 16, the
                        ' message shows 25. The block below still stores 16, because the warning
                        ' does not cancel the edit.
                        If fWireArea(areaID) < tempA1 Then
                            MsgBox("所选零线截面面积应不小于 " & tempA1 & "！", vbOKOnly + vbInformation, "零线")
                        End If

                        ' The stored value is the fWireArea entry found for the text, not the raw
                        ' number returned by Val.
                        Select Case lType
                            Case 1
                                ZPX(lindex).NArea = fWireArea(areaID)
                            Case 2
                                GX(lindex).NArea = fWireArea(areaID)
                            Case 3
                                FPX(lindex).NArea = fWireArea(areaID)
                            Case 4
                                EG(lindex).FNArea = fWireArea(areaID)
                            Case 5
                                EG(lindex).NArea = fWireArea(areaID)
                        End Select
                    End If
                ' Earth area column: it works like column 5 but checks against tempA2 and writes
                ' PEArea, or FPEArea for type 4 rows.
                Case 6
                    If lWireType = 1 Then
                        Dim dblArea As Single = Val(strAuto)
                        Dim areaID As Short = WireAreaFindID(dblArea)
                        Select Case lType
                            Case 1
                                If ZPX(lindex).WireType = WIRETYPE_LOW Then
                                    Call ChooseNPE(1, 1, ZPX(lindex).Wire.Area, tempA1, tempA2)
                                End If
                            Case 2
                                If GX(lindex).WireType = WIRETYPE_LOW Then
                                    Call ChooseNPE(GX(lindex).VType, GX(lindex).VType, GX(lindex).Wire.Area, tempA1, tempA2)
                                End If
                            Case 3
                                If FPX(lindex).WireType = WIRETYPE_LOW Then
                                    Call ChooseNPE(FPX(lindex).VType, FPX(lindex).VType, FPX(lindex).Wire.Area, tempA1, tempA2)
                                End If
                            Case 4
                                If FPX(EG(lindex).FPXID).WireType = WIRETYPE_LOW Then
                                    Call ChooseNPE(2, 2, EG(lindex).FWire.Area, tempA1, tempA2)
                                End If
                            Case 5
                                If EG(lindex).WireType = WIRETYPE_LOW Then
                                    Call ChooseNPE(EG(lindex).Device.Type, EG(lindex).Device.VType, EG(lindex).Wire.Area, tempA1, tempA2)
                                End If
                        End Select
                        ' The same non-blocking check as for the neutral area: the warning is
                        ' shown and the value is still stored.
                        If fWireArea(areaID) < tempA2 Then
                            MsgBox("所选地线截面面积应不小于 " & tempA2 & "！", vbOKOnly + vbInformation, "地线")
                        End If

                        Select Case lType
                            Case 1
                                ZPX(lindex).PEArea = fWireArea(areaID)
                            Case 2
                                GX(lindex).PEArea = fWireArea(areaID)
                            Case 3
                                FPX(lindex).PEArea = fWireArea(areaID)
                            Case 4
                                EG(lindex).FPEArea = fWireArea(areaID)
                            Case 5
                                EG(lindex).PEArea = fWireArea(areaID)
                        End Select
                    End If
                ' Switch column. For type 4 rows the switch is also copied to every EG record in
                ' the same GroupID and FPXID group.
                Case 7
                    Select Case lType
                        Case 1
                            ZPX(lindex).Switch = SwitchFind(strAuto)
                        Case 2
                            GX(lindex).Switch = SwitchFind(strAuto)
                        Case 3
                            FPX(lindex).Switch = SwitchFind(strAuto)
                        Case 4
                            EG(lindex).FSwitch = SwitchFind(strAuto)
                            '如果修改了系统主回路中的某回路的开关，将同组开关同时修改
                            For i As Short = 0 To EG.Count - 1
                                If EG(i).GroupID = EG(lindex).GroupID And EG(i).FPXID = EG(lindex).FPXID Then
                                    EG(i).FSwitch = SwitchFind(strAuto)
                                End If
                            Next
                        Case 5
                            ' Type 5 rows hold two kinds of switch. An iRowDataType of 2 for the
                            ' grid row sets DaoSwi, 3 sets Switch, and any other value changes
                            ' neither.
                            If iRowDataType(e.RowHandle) = 2 Then
                                EG(lindex).DaoSwi = DaoSwiFind(strAuto)
                            ElseIf iRowDataType(e.RowHandle) = 3 Then
                                EG(lindex).Switch = SwitchFind(strAuto)
                            End If
                    End Select
                ' The fuse column applies only to type 5 rows.
                Case 8
                    Select Case lType
                        Case 5
                            EG(lindex).Fuse = FuseFind(strAuto)
                    End Select
                ' Creep_Prot column, handled for type 1, 3 and 5 rows; type 2 and 4 rows are
                ' ignored.
                Case 9
                    Select Case lType
                        Case 1
                            ZPX(lindex).Creep_Prot = Creep_ProtFind(strAuto)
                        Case 3
                            ' An FPX row takes the value only when its root ZPX has CreClass 2 or
                            ' 3. Otherwise the grid cell changes, but the record keeps its old
                            ' Creep_Prot.
                            If ZPX(GX(FPX(lindex).GXID).ZPXID).CreClass = 2 Or ZPX(GX(FPX(lindex).GXID).ZPXID).CreClass = 3 Then
                                FPX(lindex).Creep_Prot = Creep_ProtFind(strAuto)
                            End If
                        Case 5
                            EG(lindex).Creep_Prot = Creep_ProtFind(strAuto)
                    End Select
            End Select
        End With
    End Sub
End Class
