' Responds to left clicks in the grdCal grid view by reading the clicked row's type, index and
' wire-type values and then filling one combo box, chosen by the clicked column, from the global
' catalog arrays. The row's type code (1–5) picks which global record array (ZPX, GX, FPX or EG)
' supplies the current wire, switch or creep-protection settings used to filter those lists.
' InitComboBoxes fills the transformer list once. IsWiderThanZPX compares a chosen wire size
' against the ZPX wire and lets the user veto the change. SetToolTips and ConditionsAdjustment set
' up button hints and red highlighting of unselected cells.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Partial Public Class frmSelect
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Set on every qualifying left click and left holding the last clicked cell after the handler
    ''' returns.
    ''' </summary>
    Public iCurrentRow As Short
    Public iCurrentCol As Short
    ''' <summary>
    ''' Reads the hit cell, looks up that row's record through its type and index, and adds choices
    ''' to the editor that matches the clicked column.
    ''' </summary>
    Private Sub grdCal_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdCal.MouseDown

        Dim iCalType As Short, iCalIndex As Short, iCalCableWireType As Short, iTemp As Short
        Dim iWireType As Short, iWireCoreType As Short, iWireNum As Short, iFS_type As Short, InsuType As Short, iSwitchID As Short
        Dim ZPX_FCabinetNo As Short, iCreep_ProtID As Short
        Dim Index As Short, j As Short
        With grdCal
            If e.Button <> MouseButtons.Left Then
                Exit Sub
            End If
            Dim hi As GridHitInfo
            hi = .CalcHitInfo(e.X, e.Y)
            ' VB's Or evaluates both sides, so hi is read even on an empty grid. The handler exits
            ' on an empty grid or on a click on headers, blank space or anything other than a data
            ' cell.
            If .RowCount = 0 Or Not hi.InRowCell Then
                Exit Sub
            End If
            ' AbsoluteIndex is the column's position in the Columns collection, so the case
            ' numbers below follow column definition order rather than on-screen order.
            iCurrentCol = hi.Column.AbsoluteIndex
            ' The row handle is later used directly as an index into iRowDataType, so this relies
            ' on handles matching array positions.
            iCurrentRow = hi.RowHandle
            iCalType = CShort(.GetRowCellValue(iCurrentRow, "type"))
            iCalIndex = CShort(.GetRowCellValue(iCurrentRow, "index"))
            iCalCableWireType = CShort(.GetRowCellValue(iCurrentRow, "wireType"))
            ' Caches the clicked row's wire text in ExCellStr before any list is built.
            ExCellStr = CStr(.GetRowCellValue(iCurrentRow, "wire"))
            ' Column 3 returns at once, 4 fills wires, 5 and 6 fill cross-sections, 7 switches, 8
            ' fuses and 9 creep protection; any other column does nothing.
            Select Case iCurrentCol
                Case 3 '系统
                    Exit Sub
                Case 4 '导线
                    ' Only rows whose iRowDataType is 1 through 4 get a list; other rows leave
                    ' every combo untouched.
                    If iRowDataType(iCurrentRow) >= 1 And iRowDataType(iCurrentRow) <= 4 Then

                        ' For a type code outside 1–5 the locals stay 0, so neither wire branch
                        ' below runs and no list is filled.
                        Select Case iCalType
                            Case 1
                                iWireType = ZPX(iCalIndex).WireType : iWireCoreType = ZPX(iCalIndex).WireCore_Type
                                If iWireType = 1 Then
                                    iWireNum = ZPX(iCalIndex).Wire.ID : iFS_type = ZPX(iCalIndex).WireFS_Type : InsuType = ZPX(iCalIndex).WireInsuType
                                Else
                                    iWireNum = ZPX(iCalIndex).Cable.dID
                                    iFS_type = ZPX(iCalIndex).CableFS_Type : InsuType = ZPX(iCalIndex).CableInsuType
                                End If
                            Case 2
                                iWireType = GX(iCalIndex).WireType : iWireCoreType = GX(iCalIndex).WireCore_Type
                                If iWireType = 1 Then
                                    iWireNum = GX(iCalIndex).Wire.ID : iFS_type = GX(iCalIndex).WireFS_Type : InsuType = GX(iCalIndex).WireInsuType
                                Else
                                    iWireNum = GX(iCalIndex).Cable.dID
                                    iFS_type = GX(iCalIndex).CableFS_Type : InsuType = GX(iCalIndex).CableInsuType
                                End If
                            Case 3
                                iWireType = FPX(iCalIndex).WireType : iWireCoreType = FPX(iCalIndex).WireCore_Type
                                If iWireType = 1 Then
                                    iWireNum = FPX(iCalIndex).Wire.ID : iFS_type = FPX(iCalIndex).WireFS_Type : InsuType = FPX(iCalIndex).WireInsuType
                                Else
                                    iWireNum = FPX(iCalIndex).Cable.dID
                                    iFS_type = FPX(iCalIndex).CableFS_Type : InsuType = FPX(iCalIndex).CableInsuType
                                End If
                            Case 4
                                ' Type 4 takes wire type, core, FS and insulation settings from
                                ' the parent FPX record named by EG(iCalIndex).FPXID, but the wire
                                ' or cable ID from the EG record's own FWire or FCable.
                                iWireType = FPX(EG(iCalIndex).FPXID).WireType : iWireCoreType = FPX(EG(iCalIndex).FPXID).WireCore_Type
                                If iWireType = 1 Then
                                    iWireNum = EG(iCalIndex).FWire.ID : iFS_type = FPX(EG(iCalIndex).FPXID).WireFS_Type : InsuType = FPX(EG(iCalIndex).FPXID).WireInsuType
                                Else
                                    iWireNum = EG(iCalIndex).FCable.dID
                                    iFS_type = FPX(EG(iCalIndex).FPXID).CableFS_Type : InsuType = FPX(EG(iCalIndex).FPXID).CableInsuType
                                End If
                            Case 5
                                iWireType = EG(iCalIndex).WireType : iWireCoreType = EG(iCalIndex).WireCore_Type
                                If iWireType = 1 Then
                                    iWireNum = EG(iCalIndex).Wire.ID : iFS_type = EG(iCalIndex).WireFS_Type : InsuType = EG(iCalIndex).WireInsuType
                                Else
                                    iWireNum = EG(iCalIndex).Cable.dID
                                    iFS_type = EG(iCalIndex).CableFS_Type : InsuType = EG(iCalIndex).CableInsuType
                                End If
                        End Select
                        Index = 0

                        j = 0
                        ' Wire type 1 draws from the Wire catalog and type 2 from the Cable
                        ' catalog; only entries whose core type and insulation type both match the
                        ' row's settings are added.
                        If iWireType = 1 Then
                            ' aWire is sorted using iFS_type before the loop reads it, so the list
                            ' follows the order it leaves in aWire.
                            SortWireByI(aWire, iFS_type)
                            For j = 0 To iCur_Num_Wir - 1
                                If Wire(aWire(j)).WireType = iWireCoreType And Wire(aWire(j)).InsuType = InsuType Then
                                    cmbWire.Items.Add((Wire(aWire(j)).Name))
                                End If
                            Next
                        ElseIf iWireType = 2 Then
                            SortCableByI(aCable, iFS_type)
                            For j = 0 To iCur_Num_Cab - 1
                                If Cable(aCable(j)).WireType = iWireCoreType And Cable(aCable(j)).InsuType = InsuType Then
                                    ' The trimmed cable name is joined to its Section with no
                                    ' separator.
                                    cmbWire.Items.Add((Trim(Cable(aCable(j)).Name) & Cable(aCable(j)).Section))
                                End If
                            Next
                        End If

                    End If

                Case 5
                    If iRowDataType(iCurrentRow) >= 1 And iRowDataType(iCurrentRow) <= 4 Then
                        Index = -1
                        j = 0
                        Index = 0
                        ' Index is reset to 0, so every one of the iWireAreaNum entries in
                        ' fWireArea is added as text.
                        For j = Index To iWireAreaNum - 1
                            cmbDX.Items.Add(CStr(fWireArea(j)))
                        Next
                    End If
                Case 6
                    If iRowDataType(iCurrentRow) >= 1 And iRowDataType(iCurrentRow) <= 4 Then
                        Index = -1
                        j = 0
                        Index = 0
                        For j = Index To iWireAreaNum - 1
                            cmbDX2.Items.Add(CStr(fWireArea(j)))
                        Next
                    End If

                Case 7
                    If iRowDataType(iCurrentRow) >= 1 And iRowDataType(iCurrentRow) <= 4 Then
                        ' Data type 2 skips the switch lookup; other types read the current switch
                        ' ID from the record selected by iCalType, with type 4 using the EG
                        ' record's FSwitch.
                        Select Case iRowDataType(iCurrentRow)
                            Case 2
                                Index = 0
                                j = 0

                            Case Else
                                Select Case iCalType
                                    Case 1
                                        iSwitchID = ZPX(iCalIndex).Switch.ID
                                    Case 2
                                        iSwitchID = GX(iCalIndex).Switch.ID
                                    Case 3
                                        iSwitchID = FPX(iCalIndex).Switch.ID
                                    Case 4
                                        iSwitchID = EG(iCalIndex).FSwitch.ID
                                    Case 5
                                        iSwitchID = EG(iCalIndex).Switch.ID
                                End Select
                                Index = 0
                                j = 0
                        End Select
                        ' With Index 0, DaoSwi names go in at positions 0, 1, …; the Switch loop
                        ' then inserts at 0, 1, … again, ahead of them. For DaoSwi A, B and Switch
                        ' X, Y the list becomes X, Y, A, B.
                        For j = Index To iCur_Num_Dao - 1
                            cmbSwitch.Items.Insert(j - Index, DaoSwi(aDaoSwi(j)).Name)
                        Next
                        For j = Index To iCur_Num_Swi - 1
                            cmbSwitch.Items.Insert(j - Index, Switch(aSwitch(j)).Name)
                        Next
                    End If
                Case 8
                    If iRowDataType(iCurrentRow) >= 1 And iRowDataType(iCurrentRow) <= 4 Then
                        Index = 0
                        j = 0
                        ' Fuse names are added in aFuse order, starting at position 0.
                        For j = Index To iCur_Num_Fus - 1
                            cmbFuse.Items.Insert(j - Index, Fuse(aFuse(j)).Name)
                        Next
                    End If
                Case 9
                    If iRowDataType(iCurrentRow) >= 1 And iRowDataType(iCurrentRow) <= 4 Then

                        ' Only type codes 1, 3 and 5 carry a creep-protection record; for types 2
                        ' and 4 iCreep_ProtID stays 0.
                        Select Case iCalType
                            Case 1
                                iCreep_ProtID = ZPX(iCalIndex).Creep_Prot.ID
                            Case 3
                                iCreep_ProtID = FPX(iCalIndex).Creep_Prot.ID
                            Case 5
                                iCreep_ProtID = EG(iCalIndex).Creep_Prot.ID
                        End Select
                        Index = 0
                        j = 0
                        For j = Index To iCur_Num_Cre - 1
                            cmbCrePrt.Items.Insert(j - Index, CrePrt(aCrePrt(j)).Name)
                        Next
                    End If

                Case Else
            End Select

        End With
    End Sub
    ''' <summary>
    ''' Returns without assigning e.RepositoryItem, so every cell keeps the editor set on its
    ''' column.
    ''' </summary>
    Private Sub grdCal_CustomRowCellEdit(ByVal sender As Object, ByVal e As CustomRowCellEditEventArgs) Handles grdCal.CustomRowCellEdit

        Dim iDataType As Short, iSwitchIndex As Short
        Dim iCalType As Short, iCalIndex As Short

    End Sub
    ''' <summary>
    ''' Fills cmbTransaction only while it is empty, so later calls leave an existing list alone.
    ''' </summary>
    Private Sub InitComboBoxes()
        Dim i As Short, j As Short
        With cmbTransaction
            If .Items.Count = 0 Then 'Transformer 变压器配置
                j = -1
                i = 0
                ' Finds the first position in aTransformer whose Sjs reaches the Sjs of
                ' ZPX(0).Trans. Entries before it are skipped, and if none qualifies the scan
                ' starts again from 0.
                Do While j < 0 And i < iCur_Num_Tra
                    If Transformer(aTransformer(i)).Sjs >= ZPX(0).Trans.Sjs Then j = i
                    i = i + 1
                Loop
                If j < 0 Then j = 0
                For i = j To iCur_Num_Tra - 1
                    ' Keeps transformers whose Vh is within 5% of fDef_OutV; with fDef_OutV = 400,
                    ' Vh from 380 to 420 passes. If fDef_OutV is 0 the ratio is infinite or NaN,
                    ' so nothing is added.
                    If Math.Abs(Transformer(aTransformer(i)).Vh - fDef_OutV) / fDef_OutV <= 0.05 Then
                        .Items.Add(Transformer(aTransformer(i)).Name)
                    End If
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Returns True only when the chosen wire is numerically larger than the ZPX wire and the user
    ''' presses Cancel. OK, a size that is not larger, or a ZPXWireType other than 1 or 2 all return
    ''' False.
    ''' </summary>
    Public Function IsWiderThanZPX(ByVal ZPXWireType As Short, ByVal ZPXWireName As String, ByVal wireName As String) As Boolean
        Dim zpxwire As String, SingleWireName As String, DoubleWireName As String
        If ZPXWireType = 1 Then
            zpxwire = GetSubStr(ZPXWireName, 2, "×")
            SingleWireName = GetSubStr(wireName, 2, "×")
            ' c2dbl turns both parts into numbers, so the sizes compare by value rather than as
            ' text, for example 16 < 25.
            If c2dbl(zpxwire) < c2dbl(SingleWireName) Then
                If MsgBox("您选择的导线比总配箱的导线更粗，建议重新修改，是否继续保留本次修改", MsgBoxStyle.OkCancel, "是否继续") = MsgBoxResult.Ok Then
                    Return False
                Else
                    Return True
                End If
            End If
        ElseIf ZPXWireType = 2 Then
            ' For type 2 the name is first cut at "+", and the "×" part is then taken from that
            ' first segment for both names.
            zpxwire = GetSubStr(ZPXWireName, 1, "+")
            zpxwire = GetSubStr(zpxwire, 2, "×")
            DoubleWireName = GetSubStr(wireName, 1, "+")
            DoubleWireName = GetSubStr(DoubleWireName, 2, "×")
            If c2dbl(zpxwire) < c2dbl(DoubleWireName) Then
                If MsgBox("您选择的导线比总配箱的导线更粗，建议重新修改，是否继续保留本次修改", MsgBoxStyle.OkCancel, "是否继续") = MsgBoxResult.Ok Then
                    Return False
                Else
                    Return True
                End If
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Attaches hint texts to the Excel, OK and Cancel buttons through ToolTip1.
    ''' </summary>
    Private Sub SetToolTips()
        Dim msg As String
        msg = "根据此表生成EXXCEL表格" & vbCrLf & "表格与工程文件同名,并与工程文件放在同一目录下"
        ToolTip1.SetToolTip(Me.cmdExcel, msg)

        msg = "生成临时用电施组设计"
        ToolTip1.SetToolTip(Me.cmdOk, msg)

        msg = "点击取消生成临时用电方案,重新调整参数后再计算"
        ToolTip1.SetToolTip(Me.cmdCancel, msg)
    End Sub
    ''' <summary>
    ''' Adds two format conditions that paint red any cell in the wire or switch_RenamedTemp column
    ''' whose value equals exactly "未选择", then fits column widths to their content.
    ''' </summary>
    Private Sub ConditionsAdjustment()

        Dim StFor As New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, _
                                                                 Me.grdCal.Columns("wire"), Nothing, "未选择")
        StFor.Appearance.BackColor = Color.Red
        Me.grdCal.FormatConditions.Add(StFor)

        StFor = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, _
                                                                Me.grdCal.Columns("switch_RenamedTemp"), Nothing, "未选择")
        StFor.Appearance.BackColor = Color.Red
        Me.grdCal.FormatConditions.Add(StFor)
        Me.grdCal.BestFitColumns()
    End Sub
End Class
