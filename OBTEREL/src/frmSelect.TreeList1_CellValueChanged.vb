' Handles drawing and editing for the frmSelect tree list. Each node carries sn, type, index and
' wireType columns that link its row to an entry in the ZPX, GX, FPX or EG collections. Node
' images come from the sn prefix. Editors for power, electric and the two wire-area columns accept
' only decimal text. Each committed cell edit is written back into the matching collection entry
' through the mduCommon lookups. For types 2 to 5, a wire or cable edit is first compared with the
' owning ZPX entry, reached through the GXID, FPXID and ZPXID links, and is reverted when it is
' wider. Wire edits recompute the N and PE areas with ChooseNPE, and area edits are checked
' against those minimums.
Imports DevExpress.XtraTreeList

Partial Public Class frmSelect
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Picks the node image from the prefix of the node's sn value. A DBNull sn becomes an empty
    ''' string, which matches no prefix and so falls through to index 6. The prefixes are tested in
    ''' the order zpx, gx, fpx, gg. For example, a value such as "gxa1" gets image 2, and anything
    ''' unrecognised gets 6.
    ''' </summary>
    Private Sub TreeList1_CustomDrawNodeImages(ByVal sender As Object, ByVal e As CustomDrawNodeImagesEventArgs) Handles TreeList1.CustomDrawNodeImages
        Dim sn$
        If IsDBNull(e.Node.GetValue("sn")) Then
            sn = ""
        Else
            sn = CStr(e.Node.GetValue("sn"))
        End If
        If sn.StartsWith("zpx") Then
            '负荷
            e.SelectImageIndex = 1
        ElseIf sn.StartsWith("gx") Then
            '供线
            e.SelectImageIndex = 2
        ElseIf sn.StartsWith("fpx") Then
            '分配线
            e.SelectImageIndex = 4
        ElseIf sn.StartsWith("gg") Then
            '搁装点
            e.SelectImageIndex = 5
        Else
            '设备
            e.SelectImageIndex = 6
        End If
    End Sub


#Region "设置文本框里面只能输入数字"


    '设置只能输入浮点数
    '--------------------------开始
    '只允许 数字、小数点、回退字符键
    Private Sub TreeList1_EditorKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TreeList1.EditorKeyPress


        ' Only the power, electric, fWireArea1 and fWireArea2 columns are filtered. Keystrokes in
        ' any other column's editor leave the method before e.Handled is touched.
        Dim fldName$ = TreeList1.FocusedColumn.FieldName

        If fldName = "power" OrElse fldName = "electric" Then

        ElseIf fldName = "fWireArea1" Then
        ElseIf fldName = "fWireArea2" Then
        Else
            Exit Sub
        End If

        '为数字、小数点、DeleteBack
        If Char.IsDigit(e.KeyChar) = True Or e.KeyChar = ControlChars.Back Or e.KeyChar = "." Then
            '只允许 一个小数点
            If e.KeyChar = "." And TreeList1.ActiveEditor.Text.Contains(".") = True Then
                ' A second decimal point is swallowed. With "12.5" already in the editor, typing
                ' "." sets Handled and the text stays "12.5". The check looks at the whole editor
                ' text, not at the caret position.
                e.Handled = True
            Else
                ' Digits, backspace and the first decimal point pass through to the editor.
                e.Handled = False
            End If
        Else
            ' Every other character, including a minus sign or a space, is suppressed, so only
            ' non-negative decimal text can be typed into these columns.
            e.Handled = True
        End If
    End Sub
    '--------------------------结束






#End Region

    ''' <summary>
    ''' Runs after a cell edit is committed and writes the new value into the collection entry the
    ''' node points to. AbsoluteIndex picks the edited column: 3 transformer, 4 wire or cable, 5 N
    ''' area, 6 PE area, 7 switch, 8 fuse, 9 Creep_Prot. Columns without a Case are ignored. Within
    ''' each column, the node's type selects the collection and field, and types with no Case arm
    ''' change only the cell.
    ''' </summary>
    Private Sub TreeList1_CellValueChanged(ByVal sender As Object, ByVal e As CellValueChangedEventArgs) Handles TreeList1.CellValueChanged
        ' A cleared cell arrives as DBNull and is treated as an empty string, so the Find lookups
        ' and Val always receive text.
        Dim eVal$
        If IsDBNull(e.Value) Then
            eVal = ""
        Else
            eVal = CStr(e.Value)
        End If
        Dim type, index, wireType As Int16
        Dim vp, ve As Single
        ' type, index and wireType are read from the node before this handler changes anything.
        ' They are converted implicitly to Int16, so every node must hold numbers in these
        ' columns, because DBNull cannot convert.
        type = e.Node.GetValue("type")
        index = e.Node.GetValue("index")
        wireType = e.Node.GetValue("wireType")

        Select Case e.Column.AbsoluteIndex
            ' Only type 1 rows store a transformer. On other rows this edit changes the cell but
            ' nothing in the collections.
            Case 3  '变压器编号 可用
                If type = 1 Then
                    '开始判断变压器
                    ZPX(index).Trans = mduCommon. _
                    TransFind(eVal)
                End If


            Case 4 '线型或电缆型 可用
                ' keepOld records that the edit was rejected and the cell reverted. When it is
                ' set, the wireType and area columns below are left alone.
                Dim keepOld As Boolean = False
                ' A value starting with "B" is taken as a wire name and looked up with WireFind.
                ' Any other value, including an empty one, is taken as a cable and looked up with
                ' CableFind.
                If eVal.StartsWith("B") Then
                    '线 -------------------------------
                    Select Case type
                        Case 1 '供线
                            ' Type 1 entries are the reference the other types are checked
                            ' against, so their wire is accepted without a width comparison.
                            ZPX(index).Wire = mduCommon.WireFind(eVal)

                            ' Here ChooseNPE receives the fixed type codes 1 and 1. It fills
                            ' ZPX(index).NArea and PEArea from the wire area, and the results are
                            ' copied into the two area columns.
                            Dim vType1 As Int16 = 1, vType2 As Int16 = 1
                            mduCaculate.ChooseNPE(vType1, vType2, ZPX(index).Wire.Area, ZPX(index).NArea,
                                                  ZPX(index).PEArea)
                            e.Node.SetValue("fWireArea1", ZPX(index).NArea)
                            e.Node.SetValue("fWireArea2", ZPX(index).PEArea)


                        Case 2 '供电分段线路

                            ' The owning ZPX entry is found through GX(index).ZPXID. Its current
                            ' wire or cable is the upper limit for this edit.
                            Dim zpxID0%

                            '当前选择的接口设备的 ZPX 索引


                            zpxID0% = GX(index).ZPXID


                            '判断之前的导线/电缆和当前编辑的的导线/电缆
                            Dim oldWire$
                            '之前的
                            If ZPX(zpxID0%).WireType = WIRETYPE_LOW Then

                                ' The reference string is the wire name for WIRETYPE_LOW entries.
                                ' Otherwise it is the trimmed cable name followed by its section,
                                ' so IsWiderThanZPX gets one string form for either kind.
                                oldWire = ZPX(zpxID0%).Wire.Name
                            Else
                                oldWire = Trim(ZPX(zpxID0%).Cable.Name) & ZPX(zpxID0%).Cable.Section

                            End If

                            '掉头的线/电缆时, 判断当前所选导线电缆是否大于基准, 大于, 则还原
                            If IsWiderThanZPX(ZPX(zpxID0%).WireType, oldWire, eVal) Then
                                ' On rejection, ExCellStr is written back into the tbl row whose
                                ' position equals the node Id, restoring the cell text, and
                                ' GX(index).Wire keeps its value. This relies on node Ids matching
                                ' tbl row positions.
                                Me.tbl.Rows(e.Node.Id).Item(e.Column.AbsoluteIndex) = Me.ExCellStr
                                keepOld = True

                            Else '不大于, 继续执行

                                GX(index).Wire = mduCommon.WireFind(eVal)

                            End If


                            ' ChooseNPE runs whether or not the edit was accepted. On a rejected
                            ' edit, the area columns are refreshed from the unchanged wire.
                            ' GX(index).VType is passed for both type arguments.
                            mduCaculate.ChooseNPE(GX(index).VType, GX(index).VType, GX(index).Wire.Area, GX(index).NArea,
                                                  GX(index).PEArea)
                            e.Node.SetValue("fWireArea1", GX(index).NArea)
                            e.Node.SetValue("fWireArea2", GX(index).PEArea)

                        Case 3 '分配线


                            ' For type 3, the owning ZPX entry is two links away: FPX(index).GXID
                            ' gives the GX entry, whose ZPXID gives the reference.
                            Dim zpxID0%

                            '当前选择的接口设备的 ZPX 索引


                            zpxID0% = GX(FPX(index).GXID).ZPXID


                            '判断之前的导线/电缆和当前编辑的的导线/电缆
                            Dim oldWire$
                            '之前的
                            If ZPX(zpxID0%).WireType = WIRETYPE_LOW Then

                                oldWire = ZPX(zpxID0%).Wire.Name
                            Else
                                oldWire = Trim(ZPX(zpxID0%).Cable.Name) & ZPX(zpxID0%).Cable.Section

                            End If

                            '掉头的线/电缆时, 判断当前所选导线电缆是否大于基准, 大于, 则还原
                            If IsWiderThanZPX(ZPX(zpxID0%).WireType, oldWire, eVal) Then
                                ' Rejected the same way as type 2: the cell is restored from
                                ' ExCellStr and FPX(index).Wire is kept.
                                Me.tbl.Rows(e.Node.Id).Item(e.Column.AbsoluteIndex) = Me.ExCellStr
                                keepOld = True

                            Else '不大于, 继续执行


                                FPX(index).Wire = WireFind(eVal)

                            End If


                            ' FPX(index).VType is used for both type arguments. The areas are
                            ' recomputed from whichever wire FPX(index) now holds.
                            ChooseNPE(FPX(index).VType, FPX(index).VType, FPX(index).Wire.Area, FPX(index).NArea,
                                      FPX(index).PEArea)
                            e.Node.SetValue("fWireArea1", FPX(index).NArea)
                            e.Node.SetValue("fWireArea2", FPX(index).PEArea)

                        Case 4 '工作零线


                            ' Type 4 and type 5 rows index EG. The reference ZPX entry is reached
                            ' through the EG FPXID, then the FPX GXID, then the GX ZPXID.
                            Dim zpxID0%

                            '当前选择的接口设备的 ZPX 索引


                            zpxID0% = GX(FPX(EG(index).FPXID).GXID).ZPXID


                            '判断之前的导线/电缆和当前编辑的的导线/电缆
                            Dim oldWire$
                            '之前的
                            If ZPX(zpxID0%).WireType = WIRETYPE_LOW Then

                                oldWire = ZPX(zpxID0%).Wire.Name
                            Else
                                oldWire = Trim(ZPX(zpxID0%).Cable.Name) & ZPX(zpxID0%).Cable.Section

                            End If

                            '掉头的线/电缆时, 判断当前所选导线电缆是否大于基准, 大于, 则还原
                            If IsWiderThanZPX(ZPX(zpxID0%).WireType, oldWire, eVal) Then
                                Me.tbl.Rows(e.Node.Id).Item(e.Column.AbsoluteIndex) = Me.ExCellStr
                                keepOld = True

                            Else '不大于, 继续执行
                                ' Type 4 edits write FWire, not Wire.
                                EG(index).FWire = mduCommon.WireFind(eVal)

                                'FWire 是工作 PE线, 调一下值, 因为在CHooseNPE不判断大小类型, 所有进了这个判断
                                Dim j0 As Int16

                                '有没有一致的, 一起改掉
                                For j0 = 0 To CType(EG.Count - 1, Int16)
                                    ' The wire is copied to every EG entry that shares both
                                    ' GroupID and FPXID with the edited one, including the edited
                                    ' entry itself. For example, if EG(3) and EG(7) are both in
                                    ' group 2 under FPXID 5, editing the row for index 3 also
                                    ' changes EG(7).
                                    If EG(j0).GroupID = EG(index).GroupID And EG(j0).FPXID = EG(index).FPXID Then
                                        '因为没有gg.type, 所以按端接点对应的gx是gg设备的话, 用 fpx.type判断
                                        EG(j0).FWire = mduCommon.WireFind(eVal)

                                    End If
                                Next
                            End If
                            ' The fixed codes 2 and 2 are passed, and only EG(index) gets new
                            ' FNArea and FPEArea values. The other entries updated in the loop
                            ' keep their previous areas.
                            Dim vtype1 As Int16 = 2, vtype2 As Int16 = 2
                            ChooseNPE(vtype1, vtype2, EG(index).FWire.Area, EG(index).FNArea, EG(index).FPEArea)
                            e.Node.SetValue("fWireArea1", EG(index).FNArea)
                            e.Node.SetValue("fWireArea2", EG(index).FPEArea)

                        Case 5 '设备连接线


                            Dim zpxID0%

                            '当前选择的接口设备的 ZPX 索引


                            zpxID0% = GX(FPX(EG(index).FPXID).GXID).ZPXID


                            '判断之前的导线/电缆和当前编辑的的导线/电缆
                            Dim oldWire$
                            '之前的
                            If ZPX(zpxID0%).WireType = WIRETYPE_LOW Then

                                oldWire = ZPX(zpxID0%).Wire.Name
                            Else
                                oldWire = Trim(ZPX(zpxID0%).Cable.Name) & ZPX(zpxID0%).Cable.Section

                            End If

                            '掉头的线/电缆时, 判断当前所选导线电缆是否大于基准, 大于, 则还原
                            If IsWiderThanZPX(ZPX(zpxID0%).WireType, oldWire, eVal) Then
                                ' Rejected: the cell is restored and EG(index).Wire is unchanged.
                                Me.tbl.Rows(e.Node.Id).Item(e.Column.AbsoluteIndex) = Me.ExCellStr
                                keepOld = True

                            Else '不大于, 继续执行


                                EG(index).Wire = mduCommon.WireFind(eVal)

                            End If
                            ' Type 5 takes its type arguments from EG(index).Device.Type and
                            ' Device.VType instead of fixed codes.
                            ChooseNPE(EG(index).Device.Type, EG(index).Device.VType, EG(index).Wire.Area,
                                      EG(index).NArea, EG(index).PEArea)
                            e.Node.SetValue("fWireArea1", EG(index).NArea)
                            e.Node.SetValue("fWireArea2", EG(index).PEArea)

                    End Select
                    ' wireType becomes 1 (wire) unless the edit was reverted. A type 1 row never
                    ' sets keepOld, so it always switches to 1. The same happens when type matched
                    ' no Case above.
                    If Not keepOld Then e.Node.SetValue("wireType", 1)
                Else
                    '电缆型号 -------------------------------
                    Select Case type
                        Case 1 '供线
                            ' A cable on a type 1 row is stored without any comparison, and no
                            ' areas are computed for cables.
                            ZPX(index).Cable = CableFind(eVal)
                        Case 2 '供电分段线路


                            Dim zpxID0%

                            '当前选择的接口设备的 ZPX 索引


                            zpxID0% = GX(index).ZPXID


                            '判断之前的导线/电缆和当前编辑的的导线/电缆
                            Dim oldWire$
                            '之前的
                            If ZPX(zpxID0%).WireType = WIRETYPE_LOW Then

                                oldWire = ZPX(zpxID0%).Wire.Name
                            Else
                                oldWire = Trim(ZPX(zpxID0%).Cable.Name) & ZPX(zpxID0%).Cable.Section

                            End If

                            '掉头的线/电缆时, 判断当前所选导线电缆是否大于基准, 大于, 则还原
                            If IsWiderThanZPX(ZPX(zpxID0%).WireType, oldWire, eVal) Then
                                ' On rejection, GX(index).Cable keeps its value.
                                Me.tbl.Rows(e.Node.Id).Item(e.Column.AbsoluteIndex) = Me.ExCellStr
                                keepOld = True

                            Else '不大于, 继续执行


                                GX(index).Cable = mduCommon.CableFind(eVal)

                            End If

                        Case 3 '分配线


                            Dim zpxID0%

                            '当前选择的接口设备的 ZPX 索引


                            zpxID0% = GX(FPX(index).GXID).ZPXID


                            '判断之前的导线/电缆和当前编辑的的导线/电缆
                            Dim oldWire$
                            '之前的
                            If ZPX(zpxID0%).WireType = WIRETYPE_LOW Then

                                oldWire = ZPX(zpxID0%).Wire.Name
                            Else
                                oldWire = Trim(ZPX(zpxID0%).Cable.Name) & ZPX(zpxID0%).Cable.Section

                            End If

                            '掉头的线/电缆时, 判断当前所选导线电缆是否大于基准, 大于, 则还原
                            If IsWiderThanZPX(ZPX(zpxID0%).WireType, oldWire, eVal) Then
                                Me.tbl.Rows(e.Node.Id).Item(e.Column.AbsoluteIndex) = Me.ExCellStr
                                keepOld = True

                            Else '不大于, 继续执行


                                ' On acceptance, FPX(index).Cable is replaced; on rejection it is
                                ' unchanged.
                                FPX(index).Cable = CableFind(eVal)

                            End If

                        Case 4 '工作零线


                            Dim zpxID0%

                            '当前选择的接口设备的 ZPX 索引


                            zpxID0% = GX(FPX(EG(index).FPXID).GXID).ZPXID


                            '判断之前的导线/电缆和当前编辑的的导线/电缆
                            Dim oldWire$
                            '之前的
                            If ZPX(zpxID0%).WireType = WIRETYPE_LOW Then

                                oldWire = ZPX(zpxID0%).Wire.Name
                            Else
                                oldWire = Trim(ZPX(zpxID0%).Cable.Name) & ZPX(zpxID0%).Cable.Section

                            End If

                            '掉头的线/电缆时, 判断当前所选导线电缆是否大于基准, 大于, 则还原
                            If IsWiderThanZPX(ZPX(zpxID0%).WireType, oldWire, eVal) Then
                                Me.tbl.Rows(e.Node.Id).Item(e.Column.AbsoluteIndex) = Me.ExCellStr
                                keepOld = True

                            Else '不大于, 继续执行

                                ' Type 4 stores FCable and, as with FWire, copies it to every EG
                                ' entry with the same GroupID and FPXID.
                                EG(index).FCable = mduCommon.CableFind(eVal)

                                '因为电缆没有FCable, FWire, 所有页面上的数据都是Wire, Cable的,  复制到所有的搁装点
                                'FCable 是工作 PE线,
                                Dim j0 As Int16

                                '有没有一致的, 一起改掉
                                For j0 = 0 To CType(EG.Count - 1, Int16)
                                    If EG(j0).GroupID = EG(index).GroupID And EG(j0).FPXID = EG(index).FPXID Then
                                        '因为没有gg.type, 所以按端接点对应的gx是gg设备的话, 用 fpx.type判断
                                        EG(j0).FCable = mduCommon.CableFind(eVal)

                                    End If
                                Next

                            End If

                        Case 5 '设备连接线


                            Dim zpxID0%

                            '当前选择的接口设备的 ZPX 索引


                            zpxID0% = GX(FPX(EG(index).FPXID).GXID).ZPXID


                            '判断之前的导线/电缆和当前编辑的的导线/电缆
                            Dim oldWire$
                            '之前的
                            If ZPX(zpxID0%).WireType = WIRETYPE_LOW Then

                                oldWire = ZPX(zpxID0%).Wire.Name
                            Else
                                oldWire = Trim(ZPX(zpxID0%).Cable.Name) & ZPX(zpxID0%).Cable.Section

                            End If

                            '掉头的线/电缆时, 判断当前所选导线电缆是否大于基准, 大于, 则还原
                            If IsWiderThanZPX(ZPX(zpxID0%).WireType, oldWire, eVal) Then
                                ' Rejected: the cell is restored and EG(index).Cable keeps its
                                ' value.
                                Me.tbl.Rows(e.Node.Id).Item(e.Column.AbsoluteIndex) = Me.ExCellStr
                                keepOld = True

                            Else '不大于, 继续执行


                                EG(index).Cable = mduCommon.CableFind(eVal)

                            End If
                    End Select
                    ' An accepted cable edit marks the row as wireType 2 and blanks both area
                    ' columns, because areas are only kept for wires. A rejected edit leaves the
                    ' row's previous wire type and areas in place.
                    If Not keepOld Then
                        e.Node.SetValue("wireType", 2)

                        e.Node.SetValue("fWireArea1", "")
                        e.Node.SetValue("fWireArea2", "")
                    End If
                End If


            ' N area edits are acted on only when the row was a wire (wireType 1) before the edit.
            ' For cable rows the typed text stays in the cell, but no field is updated.
            Case 5 'idNArea
                If wireType = 1 Then
                    ' Val turns the text into a number, giving 0 for empty or non-numeric text.
                    ' WireAreaFindID maps that number to a position in fWireArea. The value stored
                    ' below is the fWireArea entry at that position, not the typed number.
                    Dim selectArea! = Val(eVal), selId As Int16
                    selId = WireAreaFindID(selectArea)
                    ' The minimum vp is computed only when the entry's own WireType is
                    ' WIRETYPE_LOW; for type 4, the WireType of its FPX entry is checked instead.
                    ' When no branch runs, vp stays 0 and the warning below cannot appear.
                    Select Case type
                        Case 1 '供线
                            If ZPX(index).WireType = WIRETYPE_LOW Then
                                ChooseNPE(1, 1, ZPX(index).Wire.Area, vp, ve)
                            End If
                        Case 2 '供电分段线路
                            If GX(index).WireType = WIRETYPE_LOW Then
                                ChooseNPE(GX(index).VType, GX(index).VType, GX(index).Wire.Area, vp, ve)
                            End If
                        Case 3 '分配线
                            If FPX(index).WireType = WIRETYPE_LOW Then
                                ChooseNPE(FPX(index).VType, FPX(index).VType, FPX(index).Wire.Area, vp, ve)
                            End If
                        Case 4 '工作零线
                            If FPX(EG(index).FPXID).WireType = WIRETYPE_LOW Then
                                ChooseNPE(2, 2, EG(index).FWire.Area, vp, ve)
                            End If
                        Case 5 '设备连接线
                            If EG(index).WireType = WIRETYPE_LOW Then
                                ChooseNPE(EG(index).Device.Type, EG(index).Device.VType, EG(index).Wire.Area, vp, ve)
                            End If
                    End Select
                    ' The warning is informational only, and the chosen area is stored even when
                    ' it is below vp. For example, with vp at 16 and a selected area of 10, the
                    ' message reports 16 and 10 is still saved.
                    If fWireArea(selId) < vp Then
                        MsgBox("所选零线截面面积应不小于 " & vp & "！", MsgBoxStyle.Information, "零线")
                    End If
                    ' Type 4 writes FNArea and type 5 writes NArea, although both index EG.
                    Select Case type
                        Case 1 '供线
                            ZPX(index).NArea = fWireArea(selId)
                        Case 2 '供电分段线路
                            GX(index).NArea = fWireArea(selId)
                        Case 3 '分配线
                            FPX(index).NArea = fWireArea(selId)
                        Case 4 '工作零线
                            EG(index).FNArea = fWireArea(selId)
                        Case 5 '设备连接线
                            EG(index).NArea = fWireArea(selId)
                    End Select
                End If

            ' Follows the same flow as the N area column. The minimum compared is ve, the PE value
            ' that ChooseNPE fills, and the result goes to PEArea, or to FPEArea for type 4.
            Case 6 'idPEArea
                If wireType = 1 Then
                    Dim selectArea! = Val(eVal), selId As Int16
                    selId = WireAreaFindID(selectArea)
                    Select Case type
                        Case 1 '供线
                            If ZPX(index).WireType = WIRETYPE_LOW Then
                                ChooseNPE(1, 1, ZPX(index).Wire.Area, vp, ve)
                            End If
                        Case 2 '供电分段线路
                            If GX(index).WireType = WIRETYPE_LOW Then
                                ChooseNPE(GX(index).VType, GX(index).VType, GX(index).Wire.Area, vp, ve)
                            End If
                        Case 3 '分配线
                            If FPX(index).WireType = WIRETYPE_LOW Then
                                ChooseNPE(FPX(index).VType, FPX(index).VType, FPX(index).Wire.Area, vp, ve)
                            End If
                        Case 4 '工作零线
                            If FPX(EG(index).FPXID).WireType = WIRETYPE_LOW Then
                                ChooseNPE(2, 2, EG(index).FWire.Area, vp, ve)
                            End If
                        Case 5 '设备连接线
                            If EG(index).WireType = WIRETYPE_LOW Then
                                ChooseNPE(EG(index).Device.Type, EG(index).Device.VType, EG(index).Wire.Area, vp, ve)
                            End If
                    End Select
                    ' As above, a PE area below ve only shows a message; the selected fWireArea
                    ' entry is saved regardless.
                    If fWireArea(selId) < ve Then
                        MsgBox("所选地线截面面积应不小于 " & ve & "！", MsgBoxStyle.Information, "地线")
                    End If
                    Select Case type
                        Case 1 '供线
                            ZPX(index).PEArea = fWireArea(selId)
                        Case 2 '供电分段线路
                            GX(index).PEArea = fWireArea(selId)
                        Case 3 '分配线
                            FPX(index).PEArea = fWireArea(selId)
                        Case 4 '工作零线
                            EG(index).FPEArea = fWireArea(selId)
                        Case 5 '设备连接线
                            EG(index).PEArea = fWireArea(selId)
                    End Select
                End If

            ' Switch edits go to Switch for types 1 to 3. Type 4 sets FSwitch and copies it to
            ' every EG entry with the same GroupID and FPXID.
            Case 7 '"Switch"
                Select Case type
                    Case 1 '供线
                        ZPX(index).Switch = mduCommon.SwitchFind(eVal)
                    Case 2 '供电分段线路
                        GX(index).Switch = mduCommon.SwitchFind(eVal)
                    Case 3 '分配线
                        FPX(index).Switch = mduCommon.SwitchFind(eVal)
                    Case 4 '工作零线
                        EG(index).FSwitch = mduCommon.SwitchFind(eVal)
                        For j As Int16 = 0 To CType(EG.Count - 1, Int16)
                            If EG(j).GroupID = EG(index).GroupID And EG(j).FPXID = EG(index).FPXID Then
                                '因为没有gg.type, 所以按端接点对应的gx是gg设备的话, 用 fpx.type判断
                                EG(j).FSwitch = mduCommon.SwitchFind(eVal)
                            End If
                        Next
                    ' For type 5, the row kind stored in iRowDataType under the node Id decides
                    ' the field. A value of 2 stores the DaoSwiFind result in DaoSwi, 3 stores the
                    ' SwitchFind result in Switch, and any other value stores nothing.
                    Case 5 '设备连接线
                        '该行是刀闸还是开关
                        '判断编辑的是开关还是刀闸.
                        If (iRowDataType.Item(e.Node.Id)) = 2 Then

                            EG(index).DaoSwi = mduCommon.DaoSwiFind(eVal)

                        ElseIf iRowDataType.Item(e.Node.Id) = 3 Then

                            EG(index).Switch = mduCommon.SwitchFind(eVal)

                        End If
                End Select


            ' Only type 5 rows store a fuse; the edit is ignored for other types.
            Case 8   '  "Fuse"
                Select Case type
                    Case 5 '设备连接线


                        EG(index).Fuse = mduCommon.FuseFind(eVal)

                End Select


            ' Types 2 and 4 have no Case here, so their Creep_Prot edits change only the cell.
            Case 9 '"Creep_Prot"
                Select Case type
                    Case 1 '供线


                        ZPX(index).Creep_Prot = mduCommon.Creep_ProtFind(eVal)

                    Case 3 '分配线
                        Dim zpxId%

                        ' A type 3 row takes the value only when the owning ZPX entry, reached
                        ' through the FPX GXID and GX ZPXID, has CreClass 2 or 3. Otherwise
                        ' FPX(index).Creep_Prot keeps its old value while the cell shows the new
                        ' text.
                        zpxId = GX(FPX(index).GXID).ZPXID

                        '判断 是否为蠕变保护措施数据的接口
                        If ZPX(zpxId).CreClass = 2 Or ZPX(zpxId).CreClass = 3 Then


                            FPX(index).Creep_Prot = mduCommon.Creep_ProtFind(eVal)

                        End If

                    Case 5 '设备连接线

                        EG(index).Creep_Prot = mduCommon.Creep_ProtFind(eVal)

                End Select


        End Select

    End Sub


End Class
