' Builds the table shown by the selection form from the global ZPX, GX, FPX and EG arrays, in two
' shapes: a flat grid and a tree linked by parent keys. Both methods walk the same hierarchy: each
' ZPX, then the GX entries whose ZPXID points to it, then the FPX entries whose GXID points to
' each GX, then motor groups and motors reached through EG.FPXID. Each row carries a level code in
' "type" and its source array index in "index", so a row can be mapped back to its object. Both
' methods reset and refill the shared fields tbl, ItemNum and iRowDataType, so whichever ran last
' defines their contents.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraBars

Partial Public Class frmSelect
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' One code per appended row: 1 for a ZPX row, 4 for GX, FPX and motor group rows, and 3 or 2
    ''' for a motor row, depending on which switch branch was taken.
    ''' </summary>
    Public iRowDataType As New List(Of Short)
    ''' <summary>
    ''' Counts the GX, FPX, group and motor rows, plus one extra per ZPX, but not the ZPX rows
    ''' themselves. For example, one ZPX holding one GX, one FPX and one group of two motors ends at
    ''' 1+1+1+2+1 = 6.
    ''' </summary>
    Public ItemNum As Short

    ''' <summary>
    ''' Scratch values for the row being built. InitVariable is called before each row so that
    ''' values from the previous row are not carried over.
    ''' </summary>
    Private projectNameTemp As String, electricTemp As String, transformerTemp As String, wireTemp As String, fwireArea1Temp As String, fwireArea2Temp As String, switch_RenamedTemp As String, fuseTemp As String, crePrtTemp As String, wireTypeTemp As String

    ''' <summary>
    ''' Replaced with a new table by each builder method, so it only ever holds the last build.
    ''' </summary>
    Public tbl As DataTable


    ''' <summary>
    ''' Flat layout: each GX is followed by all of its FPX rows, then all of its group rows, then
    ''' all of its motors, each in array index order. The last two columns hold the owning ZPX and
    ''' GX names, not indices.
    ''' </summary>
    Private Sub InputGrid()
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

        tbl.Columns.Add("zpxid", GetType(String))
        tbl.Columns.Add("gxid", GetType(String))


        Dim i As Short, j As Short, k As Short
        Dim ifa As Single
        ' One flag per EG index from 0 to 999, shared by every ZPX and GX iteration of this call,
        ' so each (FPX, group) pair gets only one group row.
        Dim haved As Boolean() = New Boolean(999) {}

        ' Assumes ZPX has at least one entry; the selector is set from the first ZPX's
        ' transformer.
        cmbTransaction.Text = ZPX(0).Trans.Name  '第一个总配线架的指派配变给每一个列表所在项目的选择控件

        ItemNum = 0
        iRowDataType.Clear()

        For i = 0 To ZPX.Count - 1
            Call InitVariable()

            transformerTemp = ZPX(i).Trans.Name

            ' Low-voltage wire fills the wire name and the two area columns; otherwise the cable
            ' name is trimmed and its section appended directly, with no separator, and the area
            ' columns keep their reset values.
            If ZPX(i).WireType = WIRETYPE_LOW Then
                wireTemp = ZPX(i).Wire.Name
                fwireArea1Temp = ZPX(i).NArea
                fwireArea2Temp = ZPX(i).PEArea
            Else
                wireTemp = Trim(ZPX(i).Cable.Name) & ZPX(i).Cable.Section
            End If

            switch_RenamedTemp = ZPX(i).Switch.Name

            ' With CreClass 1 or 3 the root row shows the ZPX's creep protection; with 2 or 3 the
            ' FPX rows show their own (see the FPX step), so class 3 shows it at both levels.
            If ZPX(i).CreClass = 1 Or ZPX(i).CreClass = 3 Then crePrtTemp = ZPX(i).Creep_Prot.Name


            ' Values are rounded to two decimals before formatting. For example, Ijs 12.3456 gives
            ' 1234.56, CInt turns that into 1235, and dividing by 100 gives 12.35. CInt rounds
            ' halves to even.
            tbl.Rows.Add(ZPX(i).Name, MyFloatToStr(CInt(ZPX(i).Sjs * 100) / 100), _
                         MyFloatToStr(CInt(ZPX(i).Ijs * 100) / 100), transformerTemp, wireTemp, fwireArea1Temp, fwireArea2Temp, switch_RenamedTemp, "", crePrtTemp, ZPX(i).WireType, 1, i, ZPX(i).Name, "")
            iRowDataType.Add(1)


            For j = 0 To iCur_Num_GX - 1
                ' GX rows are linked to their ZPX by array position i, not by name.
                If GX(j).ZPXID = i Then
                    Call InitVariable()
                    '配电箱

                    ItemNum = ItemNum + 1

                    projectNameTemp = GX(j).Name

                    electricTemp = MyFloatToStr(CInt(GX(j).Ijs * 100) / 100)
                    If GX(j).WireType = WIRETYPE_LOW Then
                        wireTemp = GX(j).Wire.Name

                        fwireArea1Temp = GX(j).NArea
                        fwireArea2Temp = GX(j).PEArea
                    Else
                        wireTemp = Trim(GX(j).Cable.Name) & GX(j).Cable.Section
                    End If


                    switch_RenamedTemp = GX(j).Switch.Name


                    iRowDataType.Add(4)
                    tbl.Rows.Add(projectNameTemp, "", electricTemp, "", wireTemp, fwireArea1Temp, fwireArea2Temp, switch_RenamedTemp, "", "", GX(j).WireType, 2, j, ZPX(i).Name, GX(j).Name)

                    ' InitVariable runs on every k, including FPX entries that belong to other GX,
                    ' so the scratch fields are always reset before a matching row is filled.
                    For k = 0 To iCur_Num_FPX - 1
                        Call InitVariable()
                        '分配线箱
                        If FPX(k).GXID = j Then

                            ItemNum = ItemNum + 1

                            projectNameTemp = FPX(k).Name
                            electricTemp = MyFloatToStr(CInt(FPX(k).Ijs * 100) / 100)
                            If FPX(k).WireType = WIRETYPE_LOW Then
                                wireTemp = FPX(k).Wire.Name

                                fwireArea1Temp = FPX(k).NArea
                                fwireArea2Temp = FPX(k).PEArea
                            Else
                                wireTemp = Trim(FPX(k).Cable.Name) & FPX(k).Cable.Section
                            End If


                            switch_RenamedTemp = FPX(k).Switch.Name

                            ' The FPX-level protection depends on the owning ZPX's CreClass, not
                            ' the FPX's. For example, class 1 blanks it here, while class 2 or 3
                            ' shows FPX(k).Creep_Prot.
                            If ZPX(i).CreClass = 2 Or ZPX(i).CreClass = 3 Then crePrtTemp = FPX(k).Creep_Prot.Name Else crePrtTemp = ""


                            iRowDataType.Add(4)
                            tbl.Rows.Add(projectNameTemp, "", electricTemp, "", wireTemp, fwireArea1Temp, fwireArea2Temp, switch_RenamedTemp, "", crePrtTemp, FPX(k).WireType, 3, k, ZPX(i).Name, GX(j).Name)
                        End If
                    Next

                    For k = 0 To iCur_Num_EG - 1
                        Call InitVariable()

                        ' Selects the first not-yet-used motor of each group under this GX. For
                        ' example, if EG 2, 5 and 7 share FPXID 1 and GroupID 3, the row is made
                        ' at k=2, and 5 and 7 are flagged so they add no further group rows.
                        If FPX(EG(k).FPXID).GXID = j And haved(k) = False Then
                            '若是电机组



                            ifa = EG(k).Device.Kx * EG(k).Ijs * EG(k).Num
                            haved(k) = True

                            For ii As Short = k + 1 To iCur_Num_EG - 1
                                ' Only later indices need flagging, because earlier members of the
                                ' same group would already have triggered the row themselves.
                                If EG(ii).FPXID = EG(k).FPXID And EG(k).GroupID = EG(ii).GroupID Then
                                    haved(ii) = True
                                End If
                            Next

                            ItemNum = ItemNum + 1

                            ' The label joins the FPX name and group number. For example, FPX "F1"
                            ' with group 3 gives "F1至第3组电机".
                            projectNameTemp = FPX(EG(k).FPXID).Name & "至第" & EG(k).GroupID & "组电机"

                            ' The current, feeder wire and feeder switch shown for the group all
                            ' come from the first member found, so group-level fields are expected
                            ' to be equal across members.
                            electricTemp = MyFloatToStr(CInt(EG(k).Ijs_Group * 100) / 100)

                            ' The group's feeder uses the wire or cable form according to the
                            ' FPX's wire type, not the motor's own type.
                            If FPX(EG(k).FPXID).WireType = WIRETYPE_LOW Then
                                wireTemp = EG(k).FWire.Name

                                fwireArea1Temp = EG(k).FNArea
                                fwireArea2Temp = EG(k).FPEArea
                            Else
                                wireTemp = Trim(EG(k).FCable.Name) & EG(k).FCable.Section
                            End If


                            switch_RenamedTemp = EG(k).FSwitch.Name


                            wireTypeTemp = CStr(FPX(EG(k).FPXID).WireType)

                            iRowDataType.Add(4)
                            tbl.Rows.Add(projectNameTemp, "", electricTemp, "", wireTemp, fwireArea1Temp, fwireArea2Temp, switch_RenamedTemp, "", "", wireTypeTemp, 4, k, ZPX(i).Name, GX(j).Name)

                        End If

                    Next


                    '电机
                    For k = 0 To iCur_Num_EG - 1
                        Call InitVariable()
                        ' Motors are listed per GX in EG index order, after all group rows, rather
                        ' than under their own group.
                        If FPX(EG(k).FPXID).GXID = j Then
                            ItemNum = ItemNum + 1
                            projectNameTemp = EG(k).Device.Name


                            electricTemp = MyFloatToStr(CInt(EG(k).Ijs * 100) / 100)

                            wireTypeTemp = CStr(EG(k).WireType)

                            If EG(k).WireType = WIRETYPE_LOW Then
                                wireTemp = EG(k).Wire.Name

                                fwireArea1Temp = EG(k).NArea
                                fwireArea2Temp = EG(k).PEArea
                            Else
                                wireTemp = Trim(EG(k).Cable.Name) & EG(k).Cable.Section
                            End If

                            crePrtTemp = EG(k).Creep_Prot.Name


                            ' Motors above 3 (Pe), or at or below 3 when the ZPX's SwiType is 2,
                            ' get code 3 and their Switch. At or below 3 with SwiType 1, they get
                            ' code 2, the DaoSwi and a Fuse. Only these two branches append to
                            ' iRowDataType.
                            If EG(k).Device.Pe > 3 Or (EG(k).Device.Pe <= 3 And ZPX(i).SwiType = 2) Then
                                iRowDataType.Add(3)
                                switch_RenamedTemp = EG(k).Switch.Name
                                fuseTemp = ""
                            ElseIf EG(k).Device.Pe <= 3 And ZPX(i).SwiType = 1 Then
                                iRowDataType.Add(2)
                                switch_RenamedTemp = EG(k).DaoSwi.Name
                                fuseTemp = EG(k).Fuse.Name
                            Else
                                switch_RenamedTemp = ""
                                fuseTemp = ""
                            End If

                            tbl.Rows.Add(projectNameTemp, "", electricTemp, "", wireTemp, fwireArea1Temp, fwireArea2Temp, switch_RenamedTemp, fuseTemp, crePrtTemp, wireTypeTemp, 5, k, ZPX(i).Name, GX(j).Name)
                        End If

                    Next k
                End If
            Next j

            ' Adds one to ItemNum per ZPX, after all of its children.
            ItemNum = ItemNum + 1

        Next i

        GridControl1.DataSource = tbl


    End Sub

    ''' <summary>
    ''' Tree layout: "sn" is a row key and "psn" is its parent's key, built as "zpx"&amp;i,
    ''' "gx"&amp;j, "fpx"&amp;k, "gg"&amp;j-k-group and "eg"&amp;tt. Motor groups sit under their
    ''' FPX and motors under their group.
    ''' </summary>
    Private Sub InputTreeList()
        tbl = New DataTable("tree")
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

        Dim zpxStrArr() As String
        Dim i As Short, s As String, j As Short, k As Short, m As Short
        Dim egIndex As Short
        Dim ifa As Single
        Dim haved As Boolean() = New Boolean(999) {}

        cmbTransaction.Text = ZPX(0).Trans.Name  '第一个总配线架的指派配变给每一个列表所在项目的选择控件

        ItemNum = 0
        iRowDataType.Clear()

        For i = 0 To ZPX.Count - 1
            Call InitVariable()

            transformerTemp = ZPX(i).Trans.Name

            If ZPX(i).WireType = WIRETYPE_LOW Then
                wireTemp = ZPX(i).Wire.Name
                fwireArea1Temp = ZPX(i).NArea
                fwireArea2Temp = ZPX(i).PEArea
            Else
                wireTemp = Trim(ZPX(i).Cable.Name) & ZPX(i).Cable.Section
            End If

            switch_RenamedTemp = ZPX(i).Switch.Name

            If ZPX(i).CreClass = 1 Or ZPX(i).CreClass = 3 Then crePrtTemp = ZPX(i).Creep_Prot.Name


            tbl.Rows.Add(ZPX(i).Name, MyFloatToStr(CInt(ZPX(i).Sjs * 100) / 100), _
                         MyFloatToStr(CInt(ZPX(i).Ijs * 100) / 100), transformerTemp, wireTemp, fwireArea1Temp, fwireArea2Temp, switch_RenamedTemp, "", crePrtTemp, ZPX(i).WireType, 1, i, "zpx" & CStr(i), "")     '根节点的psn长度与psn在treelist中反向对应
            iRowDataType.Add(1)


            For j = 0 To iCur_Num_GX - 1

                If GX(j).ZPXID = i Then
                    Call InitVariable()
                    '配电箱

                    ItemNum = ItemNum + 1

                    projectNameTemp = GX(j).Name

                    electricTemp = MyFloatToStr(CInt(GX(j).Ijs * 100) / 100)
                    If GX(j).WireType = WIRETYPE_LOW Then
                        wireTemp = GX(j).Wire.Name

                        fwireArea1Temp = GX(j).NArea
                        fwireArea2Temp = GX(j).PEArea
                    Else
                        wireTemp = Trim(GX(j).Cable.Name) & GX(j).Cable.Section
                    End If


                    switch_RenamedTemp = GX(j).Switch.Name


                    iRowDataType.Add(4)
                    ' The GX row's psn repeats the ZPX row's sn, "zpx" & i, which links it as a
                    ' child.
                    tbl.Rows.Add(projectNameTemp, "", electricTemp, "", wireTemp, fwireArea1Temp, fwireArea2Temp, switch_RenamedTemp, "", "", GX(j).WireType, 2, j, "gx" & CStr(j), "zpx" & CStr(i))



                    For k = 0 To iCur_Num_FPX - 1
                        Call InitVariable()
                        '分配线箱

                        If FPX(k).GXID = j Then

                            ItemNum = ItemNum + 1

                            projectNameTemp = FPX(k).Name

                            electricTemp = MyFloatToStr(CInt(FPX(k).Ijs * 100) / 100)
                            If FPX(k).WireType = WIRETYPE_LOW Then
                                wireTemp = FPX(k).Wire.Name

                                fwireArea1Temp = FPX(k).NArea
                                fwireArea2Temp = FPX(k).PEArea
                            Else
                                wireTemp = Trim(FPX(k).Cable.Name) & FPX(k).Cable.Section
                            End If


                            switch_RenamedTemp = FPX(k).Switch.Name

                            If ZPX(i).CreClass = 2 Or ZPX(i).CreClass = 3 Then crePrtTemp = FPX(k).Creep_Prot.Name Else crePrtTemp = ""


                            iRowDataType.Add(4)
                            tbl.Rows.Add(projectNameTemp, "", electricTemp, "", wireTemp, fwireArea1Temp, fwireArea2Temp, switch_RenamedTemp, "", crePrtTemp, FPX(k).WireType, 3, k, "fpx" & CStr(k), "gx" & CStr(j))


                            ' Collects the distinct group IDs on FPX k in order of first
                            ' appearance. The quotes make "'1'" not match inside "'12'". For
                            ' example, groups 2, 2, 5 give "'2','5'", then "2,5", then {"2","5"}.
                            s = ""
                            '		先将data中的所有不同电机组组号放在s中
                            For m = 0 To iCur_Num_EG - 1
                                If EG(m).FPXID = k Then
                                    If Not s.Contains("'" & EG(m).GroupID & "'") Then s = IIf(s.Length = 0, "'" & EG(m).GroupID & "'", s & ",'" & EG(m).GroupID & "'")
                                End If
                            Next

                            s = s.Replace("'", "")  '去除单引号
                            '		判断是否有电机组，输出电机组


                            zpxStrArr = Split(s, ",")  '含有不同电机组组号的数组

                            ' Split on an empty string yields one empty element, which
                            ' Convert.ToInt16 would reject, so the length check skips FPX entries
                            ' that have no motors.
                            If Not zpxStrArr Is Nothing AndAlso s.Length > 0 Then
                                '	传入的数据源不为空,遍历输出需要的内容到列表
                                For m = 0 To zpxStrArr.Length - 1
                                    Call InitVariable()

                                    ifa = 0

                                    For ii As Short = 0 To iCur_Num_EG - 1
                                        ' EG.FPXID = k with FPX(k).GXID = j already places the
                                        ' motor under this GX. The GroupID match restricts it to
                                        ' the current group.
                                        If FPX(EG(ii).FPXID).GXID = j And EG(ii).FPXID = k And EG(ii).GroupID = Convert.ToInt16(zpxStrArr(m)) Then '找到电机组，输出


                                            ' ifa starts at 0 for each group, so the first
                                            ' matching motor supplies egIndex, the group current,
                                            ' the feeder wire and the feeder switch. Later members
                                            ' only add Kx*Ijs*Num to ifa.
                                            If ifa = 0 Then
                                                egIndex = ii

                                                electricTemp = MyFloatToStr(CInt(EG(ii).Ijs_Group * 100) / 100)
                                                If FPX(k).WireType = WIRETYPE_LOW Then
                                                    wireTemp = EG(ii).FWire.Name

                                                    fwireArea1Temp = EG(ii).FNArea
                                                    fwireArea2Temp = EG(ii).FPEArea
                                                Else
                                                    wireTemp = Trim(EG(ii).FCable.Name) & EG(ii).FCable.Section
                                                End If


                                                switch_RenamedTemp = EG(ii).FSwitch.Name
                                            End If
                                            ifa += EG(ii).Device.Kx * EG(ii).Ijs * EG(ii).Num
                                        End If

                                    Next
                                    ItemNum = ItemNum + 1

                                    projectNameTemp = FPX(k).Name & "至第" & zpxStrArr(m) & "组电机"


                                    wireTypeTemp = CStr(FPX(k).WireType)

                                    iRowDataType.Add(4)
                                    ' The group row's "index" is the EG index of its first member.
                                    ' Its key, such as "gg0-1-3", is unique per GX, FPX and group.
                                    tbl.Rows.Add(projectNameTemp, "", electricTemp, "", wireTemp, fwireArea1Temp, fwireArea2Temp, switch_RenamedTemp, "", "", wireTypeTemp, 4, egIndex, "gg" & CStr(j) & "-" & CStr(k) & "-" & zpxStrArr(m), "fpx" & CStr(k))

                                    '电机组中的各个电机
                                    For tt As Short = 0 To iCur_Num_EG - 1
                                        Call InitVariable()
                                        ' Lists this group's motors in EG index order, each keyed
                                        ' "eg"&tt and parented to the group key built above.
                                        If FPX(EG(tt).FPXID).GXID = j And EG(tt).FPXID = k And EG(tt).GroupID = Convert.ToInt16(zpxStrArr(m)) Then

                                            ItemNum = ItemNum + 1
                                            projectNameTemp = EG(tt).Device.Name


                                            electricTemp = MyFloatToStr(CInt(EG(tt).Ijs * 100) / 100)

                                            wireTypeTemp = CStr(EG(tt).WireType)

                                            If EG(tt).WireType = WIRETYPE_LOW Then
                                                wireTemp = EG(tt).Wire.Name

                                                fwireArea1Temp = EG(tt).NArea
                                                fwireArea2Temp = EG(tt).PEArea
                                            Else
                                                wireTemp = Trim(EG(tt).Cable.Name) & EG(tt).Cable.Section
                                            End If

                                            crePrtTemp = EG(tt).Creep_Prot.Name


                                            ' Same switch rule as the grid: Pe above 3, or SwiType
                                            ' 2, gives code 3 and Switch. Pe at or below 3 with
                                            ' SwiType 1 gives code 2, DaoSwi and Fuse.
                                            If EG(tt).Device.Pe > 3 Or (EG(tt).Device.Pe <= 3 And ZPX(i).SwiType = 2) Then
                                                iRowDataType.Add(3)
                                                switch_RenamedTemp = EG(tt).Switch.Name
                                                fuseTemp = ""
                                            ElseIf EG(tt).Device.Pe <= 3 And ZPX(i).SwiType = 1 Then
                                                iRowDataType.Add(2)
                                                switch_RenamedTemp = EG(tt).DaoSwi.Name
                                                fuseTemp = EG(tt).Fuse.Name
                                            Else
                                                switch_RenamedTemp = ""
                                                fuseTemp = ""
                                            End If

                                            tbl.Rows.Add(projectNameTemp, "", electricTemp, "", wireTemp, fwireArea1Temp, fwireArea2Temp, switch_RenamedTemp, fuseTemp, crePrtTemp, wireTypeTemp, 5, tt, "eg" & CStr(tt), "gg" & CStr(j) & "-" & CStr(k) & "-" & zpxStrArr(m))

                                        End If
                                    Next tt

                                Next m
                            End If

                        End If
                    Next
                End If

            Next j
            ' Adds one to ItemNum per ZPX, as in the grid version.
            ItemNum = ItemNum + 1
        Next i

        TreeList1.DataSource = tbl

        ' Expanding and fitting columns come after binding, so every level is visible and the
        ' widths match the loaded text.
        TreeList1.ExpandAll()
        TreeList1.BestFitColumns()
    End Sub


End Class
