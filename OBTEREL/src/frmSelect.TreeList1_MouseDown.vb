' Fills a drop-down editor with choices when a cell of TreeList1 is left-clicked. The handler
' stores the clicked column and node in form-level state (iCurrentCol, iCurNode, ExCellStr) and
' reads the node's "type", "index" and "wire" cells. For the wire column it looks up the element's
' current conductor settings in the array that "type" selects, then lists the matching wires or
' cables in sorted order. Other columns fill cmbDX, cmbDX2, cmbSwitch, cmbFuse or cmbCrePrt from
' shared index arrays and counts. The fill only happens when the row type in
' iRowDataType(iCurrentRow) falls in the conductor range.
Partial Public Class frmSelect
    Inherits DevExpress.XtraEditors.XtraForm

    '! 记录树形入口所在的节点
    Public iCurNode As DevExpress.XtraTreeList.Nodes.TreeListNode

    '! 记录当前单元格行列、数据类型

    '! 记录对应行的数据类型

    '! 记录材料明细表的单元格内容


    ''' <summary>
    ''' TreeList有关事件定义
    ''' </summary>
    Private Sub TreeList1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeList1.MouseDown
        ' Only the left button opens a choice list; other buttons leave the current state
        ' untouched.
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        ' A hit test turns the mouse position into the tree element under it, giving both the
        ' column and the node.
        Dim hitInfo As DevExpress.XtraTreeList.TreeListHitInfo = Me.TreeList1.CalcHitInfo(New Point(e.X, e.Y))

        ' `Or` does not short-circuit, so both tests always run. The handler exits on an empty
        ' tree or on any click that is not on a cell, which is why the later lines can read
        ' hitInfo.Column and hitInfo.Node.
        If TreeList1.Nodes.Count = 0 Or hitInfo.HitInfoType <> DevExpress.XtraTreeList.HitInfoType.Cell Then Exit Sub

        ' AbsoluteIndex is the column's position in the column collection, not its on-screen
        ' order. The column numbers in the Select Case below compare against this value.
        iCurrentCol = hitInfo.Column.AbsoluteIndex
        iCurNode = hitInfo.Node

        Dim iSFlag, iIndex As Short
        ' "type" selects which array (ZPX, GX, FPX or EG) "index" points into. Both values are
        ' converted to Short, so a DBNull in either cell fails the conversion.
        iSFlag = iCurNode.GetValue("type")
        iIndex = iCurNode.GetValue("index")

        Dim iWireFlag, iWireID, iWireCoreType, iWireFSType, iWireInsuType As Short
        Dim iWireNum, iNodeWireType As Short

        iNodeWireType = iCurNode.GetValue("wireType")

        ' The DBNull test keeps an empty "wire" cell from reaching the string assignment; it
        ' becomes "" instead.
        If IsDBNull(iCurNode.GetValue("wire")) Then
            ExCellStr = ""
        Else
            ExCellStr = iCurNode.GetValue("wire")
        End If

        ' The clicked column chooses the list. Column 4 gets wire or cable names, 5 and 6 get
        ' conductor areas, 7 gets switches, 8 gets fuses and 9 gets creep protection; column 3
        ' gets nothing.
        Select Case iCurrentCol
            Case 3
                '起点
            Case 4
                ' This range test relies on the enum's numeric order: every row type from PDSCZLDX
                ' through GLDX, inclusive, counts as a conductor row.
                If iRowDataType(iCurrentRow) >= enumRowCellType.PDSCZLDX And iRowDataType(iCurrentRow) <= enumRowCellType.GLDX Then
                    '导线、电缆
                    Select Case iSFlag
                        Case enumElecType.ZJPX
                            iWireFlag = ZPX(iIndex).WireType
                            iWireCoreType = ZPX(iIndex).WireCore_Type
                            If iWireFlag = enumWirCabType.Wire Then
                                iWireID = ZPX(iIndex).Wire.ID
                                iWireFSType = ZPX(iIndex).WireFS_Type
                                iWireInsuType = ZPX(iIndex).WireInsuType
                            Else
                                iWireID = ZPX(iIndex).Cable.dID
                                iWireFSType = ZPX(iIndex).CableFS_Type
                                iWireInsuType = ZPX(iIndex).CableInsuType
                            End If
                        Case enumElecType.BYQ
                            iWireFlag = GX(iIndex).WireType
                            iWireCoreType = GX(iIndex).WireCore_Type
                            If iWireFlag = enumWirCabType.Wire Then
                                iWireID = GX(iIndex).Wire.ID
                                iWireFSType = GX(iIndex).WireFS_Type
                                iWireInsuType = GX(iIndex).WireInsuType
                            Else
                                iWireID = GX(iIndex).Cable.dID
                                iWireFSType = GX(iIndex).CableFS_Type
                                iWireInsuType = GX(iIndex).CableInsuType
                            End If
                        Case enumElecType.FPX
                            iWireFlag = FPX(iIndex).WireType
                            iWireCoreType = FPX(iIndex).WireCore_Type
                            If iWireFlag = enumWirCabType.Wire Then
                                iWireID = FPX(iIndex).Wire.ID
                                iWireFSType = FPX(iIndex).WireFS_Type
                                iWireInsuType = FPX(iIndex).WireInsuType
                            Else
                                iWireID = FPX(iIndex).Cable.dID
                                iWireFSType = FPX(iIndex).CableFS_Type
                                iWireInsuType = FPX(iIndex).CableInsuType
                            End If
                        Case enumElecType.FPXSWI
                            ' For FPXSWI, core type, laying type and insulation come from the FPX
                            ' entry that EG(iIndex).FPXID refers to. Only the ID comes from the EG
                            ' entry's own FWire or FCable.
                            iWireFlag = FPX(EG(iIndex).FPXID).WireType
                            iWireCoreType = FPX(EG(iIndex).FPXID).WireCore_Type
                            If iWireFlag = enumWirCabType.Wire Then
                                iWireID = EG(iIndex).FWire.ID
                                iWireFSType = FPX(EG(iIndex).FPXID).WireFS_Type
                                iWireInsuType = FPX(EG(iIndex).FPXID).WireInsuType
                            Else
                                iWireID = EG(iIndex).FCable.dID
                                iWireFSType = FPX(EG(iIndex).FPXID).CableFS_Type
                                iWireInsuType = FPX(EG(iIndex).FPXID).CableInsuType
                            End If
                        Case enumElecType.SWI
                            iWireFlag = EG(iIndex).WireType
                            iWireCoreType = EG(iIndex).WireCore_Type
                            If iWireFlag = enumWirCabType.Wire Then
                                iWireID = EG(iIndex).Wire.ID
                                iWireFSType = EG(iIndex).WireFS_Type
                                iWireInsuType = EG(iIndex).WireInsuType
                            Else
                                iWireID = EG(iIndex).Cable.dID
                                iWireFSType = EG(iIndex).CableFS_Type
                                iWireInsuType = EG(iIndex).CableInsuType
                            End If
                    End Select
                    '可用的导线、电缆集合
                    Dim i, j As Short
                    Dim iDeviceNum As Short = 0
                    j = 0

                    If iWireFlag = enumWirCabType.Wire Then
                        '导线（从小到大）
                        SortWireByI(aWire, iWireFSType)

                        For j = 0 To iCur_Num_Wir - 1
                            ' Both core type and insulation must match. For example, if three
                            ' wires share the core type but one has a different insulation, only
                            ' two names are added.
                            If Wire(aWire(j)).WireType = iWireCoreType And Wire(aWire(j)).InsuType = iWireInsuType Then
                                cmbWire.Items.Add(Wire(aWire(j)).Name)
                            End If
                        Next
                    ElseIf iWireFlag = enumWirCabType.Cable Then
                        '电缆（从小到大）
                        SortCableByI(aCable, iWireFSType)

                        For j = 0 To iCur_Num_Cab - 1
                            If Cable(aCable(j)).WireType = iWireCoreType And Cable(aCable(j)).InsuType = iWireInsuType Then
                                ' A cable entry shows its trimmed name directly followed by its
                                ' section, so "ABC " with section 35 is listed as "ABC35".
                                cmbWire.Items.Add(Trim(Cable(aCable(j)).Name) & Cable(aCable(j)).Section)
                            End If
                        Next
                    End If
                End If
            Case 5
                If iRowDataType(iCurrentRow) >= enumRowCellType.PDSCZLDX And iRowDataType(iCurrentRow) <= enumRowCellType.GLDX Then
                    Dim i, j As Short
                    j = -1
                    i = 0

                    j = 0

                    ' Every area from index 0 to iWireAreaNum - 1 is added as text; a count of
                    ' zero adds nothing.
                    For i = j To iWireAreaNum - 1
                        cmbDX.Items.Add(CStr(fWireArea(i)))
                    Next
                End If
            Case 6
                If iRowDataType(iCurrentRow) >= enumRowCellType.PDSCZLDX And iRowDataType(iCurrentRow) <= enumRowCellType.GLDX Then
                    Dim i, j As Short
                    j = -1
                    i = 0

                    j = 0

                    ' cmbDX2 receives the same area list as cmbDX.
                    For i = j To iWireAreaNum - 1
                        cmbDX2.Items.Add(CStr(fWireArea(i)))
                    Next
                End If
            Case 7
                If iRowDataType(iCurrentRow) >= enumRowCellType.PDSCZLDX And iRowDataType(iCurrentRow) <= enumRowCellType.GLDX Then
                    Dim i, j As Short

                    ' Both branches end with j = 0, so the lists start at the same index. Only the
                    ' non-CLZLDX branch reads the element's current switch ID into iWireNum.
                    Select Case iRowDataType(iCurrentRow)
                        Case enumRowCellType.CLZLDX '车辆主令电器
                            j = 0
                            i = 0

                        Case Else '其它电器
                            Select Case iSFlag
                                Case enumElecType.ZJPX
                                    iWireNum = ZPX(iIndex).Switch.ID
                                Case enumElecType.BYQ
                                    iWireNum = GX(iIndex).Switch.ID
                                Case enumElecType.FPX
                                    iWireNum = FPX(iIndex).Switch.ID
                                Case enumElecType.FPXSWI
                                    iWireNum = EG(iIndex).FSwitch.ID
                                Case enumElecType.SWI
                                    iWireNum = EG(iIndex).Switch.ID
                            End Select

                            j = 0
                            i = 0
                    End Select

                    ' With j = 0 each insert goes to position i. The second loop therefore pushes
                    ' the first loop's names down. With 2 DaoSwi and 3 Switch entries the order
                    ' becomes S0, S1, S2, D0, D1.
                    For i = j To iCur_Num_Dao - 1
                        cmbSwitch.Items.Insert(i - j, DaoSwi(aDaoSwi(i)).Name)
                    Next

                    For i = j To iCur_Num_Swi - 1
                        cmbSwitch.Items.Insert(i - j, Switch(aSwitch(i)).Name)
                    Next

                End If
            Case 8
                If iRowDataType(iCurrentRow) >= enumRowCellType.PDSCZLDX And iRowDataType(iCurrentRow) <= enumRowCellType.GLDX Then
                    Dim i, j As Short
                    j = 0
                    i = 0

                    ' Inserting at position i keeps aFuse order and places the new names ahead of
                    ' any items already in cmbFuse.
                    For i = j To iCur_Num_Fus - 1
                        cmbFuse.Items.Insert(i - j, Fuse(aFuse(i)).Name)
                    Next
                End If

            Case 9
                If iRowDataType(iCurrentRow) >= enumRowCellType.PDSCZLDX And iRowDataType(iCurrentRow) <= enumRowCellType.GLDX Then
                    Dim i, j As Short

                    ' Only ZJPX, FPX and SWI elements have a creep-protection lookup here. For any
                    ' other type, iWireNum keeps its declared value of zero.
                    Select Case iSFlag
                        Case enumElecType.ZJPX
                            iWireNum = ZPX(iIndex).Creep_Prot.ID
                        Case enumElecType.FPX
                            iWireNum = FPX(iIndex).Creep_Prot.ID
                        Case enumElecType.SWI
                            iWireNum = EG(iIndex).Creep_Prot.ID
                    End Select

                    j = 0
                    i = 0

                    ' Creep-protection names are inserted the same way as fuses, in aCrePrt order
                    ' from position 0.
                    For i = j To iCur_Num_Cre - 1
                        cmbCrePrt.Items.Insert(i - j, CrePrt(aCrePrt(i)).Name)
                    Next
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The handler has no body, so e is left as received and the edited value passes validation
    ''' unchanged.
    ''' </summary>
    Private Sub TreeList1_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles TreeList1.ValidatingEditor

    End Sub
End Class
