' Generates the temporary site power-supply calculation book as a Word document from a template.
' It fills the cover bookmarks, then appends the project overview, the references, the
' distribution-system design chapter and two chapters copied from template files, and finishes
' with a table of contents. All data come from shared globals: the ZPX list of main boxes, the GX
' trunk lines, the FPX distribution boxes and the EG equipment groups, linked upward through
' FPXID, GXID and ZPXID. Most calculated values are read from those objects and only formatted
' here. A few displayed values, such as duty-cycle conversions and some currents, are recomputed.
' WriteBook is the entry point: it runs the generator and then either opens the preview form or
' leaves the finished document showing in Word.
Imports Microsoft.VisualBasic.Compatibility

Module mduWriteBook

    ''' <summary>
    ''' Runs the generator and then, when IsWord is false, opens the preview form on sCur_RTF_Name
    ''' and clears the form's strFileName. There is no Try here, so an exception from the generator
    ''' passes straight to the caller and neither later step runs.
    ''' </summary>
    Public Sub WriteBook()
        Call WriteOBTERELBook()
        If Not IsWord Then
            frmTestMyControl.ShowMe(sCur_RTF_Name)
            frmTestMyControl.strFileName = ""
        End If
        ' The book is marked dirty on every successful run, whichever output path was taken.
        IsBookDirty = True
    End Sub

    ''' <summary>
    ''' Writes the whole book through one clsWordApp instance in a fixed order, and later sections
    ''' depend on values that earlier ones store. For example, ZPX(i).Num_EG is recounted while the
    ''' structure tables are built and is later read to number the load-total items. The table
    ''' numbers passed to WritCellText and MergeCell count tables in insertion order, so adding or
    ''' removing a table ahead of the structure tables shifts every hard-coded index that follows.
    ''' </summary>
    Private Sub WriteOBTERELBook()
        Dim IsSame As Boolean
        Dim i As Short
        Dim i1 As Integer
        Dim iRet As Boolean
        Dim GX_Num As Short
        Dim FPX_Num As Short
        Dim EG_Num As Short
        Dim Num As Short
        Dim j As Short
        Dim j1 As Short
        Dim j2 As Short
        Dim k As Short
        Dim kGX As Short
        Dim kFPX As Short
        Dim Kxi As Single
        Dim Ik As Double
        Dim fIk As Single
        ' Holds one flag per equipment-group index. A flag marks a group whose feed from its
        ' distribution box was already written together with an earlier group that has the same
        ' FPXID and GroupID. The array is sized for indices 0 to 999 and is never cleared during a
        ' run.
        Dim IsWrited() As Boolean
        Dim EG_Num_Sum As Short
        Dim iGroup As Short
        Dim sTS As Single
        Dim MyPe As Single
        Dim WMF1 As String
        Dim WMF2 As String
        Dim sMsg As String
        Dim sDeltaU As String
        Dim Err_Dev As String 'error
        Dim key_num As Short
        Dim man_num As Short
        Dim all_man_power As Single
        Dim per_power As Single
        Dim all_power As Double
        Dim tanf As Single
        Dim yingaq As Single
        Dim fKt As Single
        Dim fWordApp As clsWordApp
        Dim fdevice As dDevice
        Dim fdevice_num As Short
        Dim imax As Short
        ' iNum_Array and fdev are parallel lists for the main box being tabulated: entry n of
        ' iNum_Array holds the summed count of the device stored at fdev(n).
        Dim iNum_Array As List(Of Short)
        Dim fdev As List(Of dDevice)
        Dim GX_LX As Double
        Dim FPX_LX As Double
        Dim EG_LX As Double
        Dim MySw As String
        Dim MyCre As String
        ' The template is read from the Doc folder under the application directory, which also
        ' supplies the layout picture. The object is created before the Try block, so the Catch
        ' block can always reach its WordApp.
        fWordApp = New clsWordApp(My.Application.Info.DirectoryPath & "\Doc\TmpBook.dot")
        Try
        ReDim IsWrited(999)
        fdev = New List(Of dDevice)
        iNum_Array = New List(Of Short)
        ' fKt is the multiple of a group's current used as the threshold for the fuse note in the
        ' switch-box items. It is 1.5 for laying type 1 and 2.5 otherwise, so a 10 A load flags
        ' fuse elements above 15 A or 25 A respectively.
        If iDef_EGFS_Type = 1 Then
            fKt = 1.5
        Else
            fKt = 2.5
        End If
        fWordApp.WordInit()

        '*******************************************************************************
        'Write 工程概况

        fWordApp.InsertBookMark("ProjName", sCur_PRJ_Name)
        ' The cover bookmarks are filled first. GotoTheEnd then moves the insertion point so that
        ' every chapter is appended after the template's existing content.
        fWordApp.InsertBookMark("PrepareCompany", sCur_PrepareCompany)
        fWordApp.InsertBookMark("Preparer", sCur_Preparer)

        fWordApp.GotoTheEnd()

        ' The progress form is touched only while it is visible, so generation works without it.
        ' Chapter one sets an absolute position of 5, and later chapters advance from there.
        If WaitForm1.Visible Then
            WaitForm1.SetDescription("正在生成《第一章 工程概况》")
            WaitForm1.pg.Position = 5
        End If

        fWordApp.SetTitle1(False)
        fWordApp.InsertLineString("第一章 工程概况")
        fWordApp.SetTitle2()
        fWordApp.InsertLineString("1.1 工程信息")
        fWordApp.SetDefault()
        fWordApp.InsertLineString("工程名称：" & sCur_PRJ_Name)
        fWordApp.InsertLineString("工程地址：" & sCur_PRJ_Address)
        fWordApp.InsertLineString("结构类型：" & sCur_StructType)
        fWordApp.InsertLineString("计划工期：" & sCur_PlanTimeLimit)
        fWordApp.InsertLineString("施工面积：" & sCur_Area)
        fWordApp.InsertLineString("总高度：" & sCur_TotalHeight)
        fWordApp.InsertLineString("层数：" & sCur_Layers)
        fWordApp.InsertLineString("标准层高：" & sCur_NormalHeight)
        fWordApp.SetTitle2()
        fWordApp.InsertLineString("1.2 临电概况")
        fWordApp.SetDefault()
        Dim s As String
        ' The transformer capacity named in this paragraph is fDef_ZTrans_Sjs, the same value that
        ' the transformer check in section 3.5 compares against. The trunk-line count in the
        ' sentence comes from iCur_Num_GX.
        s = MyFloatToStr(fDef_ZTrans_Sjs)
        fWordApp.InsertLineString("    本工程施工现场临时用电总电源由建设单位提供，一台" & s & " KVA的变压器，从变压器引入施工现场的总配箱，再从总配箱引出共" & iCur_Num_GX & "条干线到各个分配电箱，最后由各分配电箱引出分线到各开关箱，为整个施工现场供电。施工现场临时用电配电线路按照国家相关规范要求以及现场场地的实际情况进行敷设。")


        '*******************************************************************************
        'Write 编制依据
        If WaitForm1.Visible Then
            WaitForm1.SetDescription("正在生成《第二章 编制依据》")
            WaitForm1.pg.Position = WaitForm1.pg.Position + 1
        End If
        fWordApp.SetTitle1(False)
        fWordApp.InsertLineString("第二章 编制依据")
        fWordApp.SetDefault()
        fWordApp.InsertLineString("1、《建筑与市政工程施工现场临时用电安全技术标准》JGJ46-2024")
        fWordApp.InsertLineString("2、《建筑工程施工现场供电安全规范》GB50194-2014")
        fWordApp.InsertLineString("3、《低压配电设计规范》GB50054-2011")
        fWordApp.InsertLineString("4、《通用用电设备配电设计规范》GB50055-2011")
        fWordApp.InsertLineString("5、《供配电系统设计规范》GB50052-2009")
        fWordApp.InsertLineString("6、《建筑施工安全检查标准》JGJ59-2011")
        fWordApp.InsertLineString("7、《建筑施工计算手册》")

        '*******************************************************************************
        'Write 设计配电系统及装置
        If WaitForm1.Visible Then
            WaitForm1.SetDescription("正在生成《第三章 设计配电系统和装置》")
            WaitForm1.pg.Position = WaitForm1.pg.Position + 1
        End If

        fWordApp.SetTitle1(False)
        fWordApp.InsertLineString("第三章 设计配电系统和装置")
        fWordApp.SetTitle2()
        fWordApp.InsertLineString("3.1 现场勘探及初步设计")
        fWordApp.SetDefault()
        fWordApp.InsertLineString("(1) 本工程所在施工现场范围内无各种埋地管线。")
        ' The box count comes from ZPX.Count, while the loops over trunk lines, distribution boxes
        ' and equipment groups are bounded by the iCur_Num_* counters instead.
        fWordApp.InsertLineString("(2) 现场采用380V低压供电，设" & ZPX.Count & "个配电总箱，内有计量设备，采用TN-S系统供电。")
        ' Item (3) is built in pieces. Each main-box clause ends with a full-width comma, the
        ' first trunk line has no leading separator, and every later trunk line and every
        ' distribution box starts with one. The closing sentence then ends the paragraph.
        fWordApp.InsertString("(3) 根据施工现场用电设备布置情况，")

        ' When a box's WireType is neither the wire nor the cable constant, only its name and the
        ' connecting word are written, with no laying method.
        For i = 0 To ZPX.Count - 1
            fWordApp.InsertString(ZPX(i).Name & "进线采用")
            If ZPX(i).WireType = WIRETYPE_LOW Then '1, -- 导线
                If ZPX(i).WireFS_Type = WIRE_FS_AIR Then '架空敷设
                    fWordApp.InsertString("导线架空敷设，")
                ElseIf ZPX(i).WireFS_Type = WIRE_FS_PIPE_STEEL Then '2 --穿钢管埋地敷设
                    fWordApp.InsertString("导线穿钢管埋地敷设，")
                Else '3, --穿硬塑料管埋地敷设
                    fWordApp.InsertString("导线穿硬塑料管埋地敷设，")
                End If
            ElseIf ZPX(i).WireType = WIRETYPE_CABLE Then '2, --电缆线
                If ZPX(i).CableFS_Type = CABLE_FS_AIR Then '1, --空气明敷
                    fWordApp.InsertString("电缆线空气明敷，")
                Else ' 2, --埋地敷设
                    fWordApp.InsertString("电缆线埋地敷设，")
                End If
            End If
        Next
        ' The i <> 0 test is what keeps the first trunk line from starting with a comma, because
        ' the main-box clauses already end with one.
        For i = 0 To iCur_Num_GX - 1
            If i <> 0 Then
                fWordApp.InsertString("，" & GX(i).Name & "采用")
            Else
                fWordApp.InsertString("" & GX(i).Name & "采用")
            End If
            If GX(i).WireType = WIRETYPE_LOW Then '1, -- 导线
                If GX(i).WireFS_Type = WIRE_FS_AIR Then '架空敷设
                    fWordApp.InsertString("导线架空敷设")
                ElseIf GX(i).WireFS_Type = WIRE_FS_PIPE_STEEL Then '2 --穿钢管埋地敷设
                    fWordApp.InsertString("导线穿钢管埋地敷设")
                Else '3, --穿硬塑料管埋地敷设
                    fWordApp.InsertString("导线穿硬塑料管埋地敷设")
                End If
            ElseIf GX(i).WireType = WIRETYPE_CABLE Then '2, --电缆线
                If GX(i).CableFS_Type = CABLE_FS_AIR Then '1, --空气明敷
                    fWordApp.InsertString("电缆线空气明敷")
                Else ' 2, --埋地敷设
                    fWordApp.InsertString("电缆线埋地敷设")
                End If
            End If
        Next
        For i = 0 To iCur_Num_FPX - 1
            fWordApp.InsertString("，" & FPX(i).Name & "采用")
            If FPX(i).WireType = WIRETYPE_LOW Then '1, -- 导线
                If FPX(i).WireFS_Type = WIRE_FS_AIR Then '架空敷设
                    fWordApp.InsertString("导线架空敷设")
                ElseIf FPX(i).WireFS_Type = WIRE_FS_PIPE_STEEL Then '2 --穿钢管埋地敷设
                    fWordApp.InsertString("导线穿钢管埋地敷设")
                Else '3, --穿硬塑料管埋地敷设
                    fWordApp.InsertString("导线穿硬塑料管埋地敷设")
                End If
            ElseIf FPX(i).WireType = WIRETYPE_CABLE Then '2, --电缆线
                If FPX(i).CableFS_Type = CABLE_FS_AIR Then '1, --空气明敷
                    fWordApp.InsertString("电缆线空气明敷")
                Else ' 2, --埋地敷设
                    fWordApp.InsertString("电缆线埋地敷设")
                End If
            End If
        Next

        fWordApp.InsertLineString(",布置位置及线路走向参见临时配电系统图及现场平面图，采用三级或多级配电系统、TN-S接零保护及二级或多级漏电保护系统，确保施工现场临时用电安全。")

        ' A step is performed only while more than five positions remain below the maximum, which
        ' keeps the bar from filling before the closing chapters set it directly. DoEvents lets
        ' the wait form repaint while the document is being built.
        If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
            WaitForm1.pg.PerformStep()
            Application.DoEvents()
        End If

        fWordApp.SetTitle2()
        fWordApp.InsertLineString("3.2 施工现场用电量统计表")

        ' For each main box, the equipment groups that belong to it are merged into one table row
        ' per distinct device, and a totals row is added at the end.
        For i = 0 To ZPX.Count - 1
            fWordApp.SetTitle3()
            fWordApp.InsertLineString("3.2." & i + 1 & " " & ZPX(i).Name & "统计表")
            EG_Num = 0
            MyPe = 0
            iNum_Array.Clear()
            fdev.Clear()
            For j = 0 To iCur_Num_EG - 1
                ' A group belongs to box i when the chain EG(j).FPXID → FPX.GXID → GX.ZPXID ends
                ' at i. Every FPXID and GXID must therefore be a valid index into FPX and GX.
                If GX(FPX(EG(j).FPXID).GXID).ZPXID = i Then
                    iRet = False
                    If EG_Num > 0 Then
                        For j1 = 0 To EG_Num - 1
                            ' Two groups count as the same device only when both Name and Pe
                            ' match. For example, two groups of one device at Pe 5.5 with Num 2
                            ' and Num 3 give a single row with quantity 5, while the same name at
                            ' Pe 7.5 gets its own row. Because fdev never holds two matching
                            ' entries, at most one j1 can match.
                            If fdev(j1).Name = EG(j).Device.Name And fdev(j1).Pe = EG(j).Device.Pe Then
                                iRet = True
                                iNum_Array(j1) = iNum_Array(j1) + EG(j).Num
                            End If
                        Next
                    End If

                    If iRet = False Then
                        ' A new dDevice is filled with only the fields the table prints. The
                        ' group's count is stored at the same position in iNum_Array, which keeps
                        ' the two lists aligned.
                        fdevice = New dDevice
                        fdevice_num = 0
                        fdevice.Name = EG(j).Device.Name
                        fdevice.Pe = EG(j).Device.Pe
                        fdevice.sPe = EG(j).Device.sPe
                        fdevice.Cosin_Fai = EG(j).Device.Cosin_Fai
                        fdevice.Jc = EG(j).Device.Jc
                        fdevice.Jc1 = EG(j).Device.Jc1
                        fdev.Add(fdevice)
                        fdevice_num = EG(j).Num
                        iNum_Array.Add(fdevice_num)
                        EG_Num = EG_Num + 1
                    End If
                End If
            Next

            ' The table has a header row, one row per distinct device and a totals row, so three
            ' distinct devices give 5 rows. The table number i + 1 relies on these being the first
            ' tables in the document, in box order.
            fWordApp.InsertTable(EG_Num + 2, 6)
            fWordApp.WritCellText(i + 1, 1, 1, "序号")
            fWordApp.WritCellText(i + 1, 1, 2, "设备名称")
            fWordApp.WritCellText(i + 1, 1, 3, "铭牌功率(kW)")
            fWordApp.WritCellText(i + 1, 1, 4, "安装功率Pe(kW)")
            fWordApp.WritCellText(i + 1, 1, 5, "数量")
            fWordApp.WritCellText(i + 1, 1, 6, "合计功率(kW)")

            ' Rows 2 to EG_Num + 1 map to fdev index j - 2, and column 1 shows the sequence number
            ' j - 1.
            For j = 2 To EG_Num + 1
                fWordApp.WritCellText(i + 1, j, 1, j - 1)
                fWordApp.WritCellText(i + 1, j, 2, fdev(j - 2).Name)
                ' A nameplate given in kVA is shown as Pe divided by the power factor. With Pe 24
                ' and Cosin_Fai 0.6 the column reads 40.00kVA; any other unit shows Pe itself with
                ' two decimals.
                If fdev(j - 2).sPe = "kVA" Then '设备铭牌功率单位是kVA
                    fWordApp.WritCellText(i + 1, j, 3, VB6.Format(fdev(j - 2).Pe / fdev(j - 2).Cosin_Fai, "0.00") & "kVA")
                Else
                    fWordApp.WritCellText(i + 1, j, 3, VB6.Format(fdev(j - 2).Pe, "0.00"))
                End If

                ' When the duty cycle Jc differs from the reference Jc1, the installed power is
                ' converted as Pe × √(Jc/Jc1) and cut to two decimals. For example, Pe 20, Jc 0.25
                ' and Jc1 1 give 20 × 0.5 = 10. CInt rounds halves to even, so 12.5 hundredths
                ' becomes 12.
                If fdev(j - 2).Jc <> fdev(j - 2).Jc1 Then
                    sTS = fdev(j - 2).Pe * System.Math.Sqrt(fdev(j - 2).Jc / fdev(j - 2).Jc1)
                    sTS = CInt(sTS * 100) / 100
                Else
                    sTS = fdev(j - 2).Pe
                End If
                fWordApp.WritCellText(i + 1, j, 4, MyFloatToStr(sTS))
                fWordApp.WritCellText(i + 1, j, 5, iNum_Array(j - 2))
                fWordApp.WritCellText(i + 1, j, 6, MyFloatToStr(sTS * iNum_Array(j - 2)))
                ' Each row total goes through Math.Round to two decimals, which rounds to even by
                ' default, before it is added. The box total is therefore a sum of rounded row
                ' values rather than a rounding of the raw sum.
                MyPe = MyPe + Math.Round(CDbl(sTS * iNum_Array(j - 2)), 2)
            Next
            fWordApp.WritCellText(i + 1, EG_Num + 2, 1, EG_Num + 1)
            fWordApp.WritCellText(i + 1, EG_Num + 2, 2, "合计")
            ' The totals row takes the next sequence number in column 1, leaves columns 3 to 5
            ' empty and writes only the summed power in column 6.
            fWordApp.WritCellText(i + 1, EG_Num + 2, 6, MyPe)
        Next

        If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
            WaitForm1.pg.PerformStep()
            Application.DoEvents()
        End If

        fWordApp.SetTitle2()
        fWordApp.InsertLineString("3.3 供电系统结构表")

        ' Each structure table lists main box, trunk line, distribution box, switch box and device
        ' in five columns. There is one row per equipment group, and each parent's cell is merged
        ' across all of its children's rows.
        For i = 0 To ZPX.Count - 1
            fWordApp.SetTitle3()
            fWordApp.InsertLineString("3.3." & i + 1 & " " & ZPX(i).Name & "结构表")
            kGX = 1
            kFPX = 1
            k = 1
            ' Structure tables come after all the section 3.2 tables, so box i uses table number
            ' ZPX.Count + i + 1. With two boxes, the 3.2 tables are numbers 1 and 2 and these are
            ' numbers 3 and 4.
            i1 = ZPX.Count + i + 1
            ' Num_EG is recounted here and stored on the box. Section 3.4 reads it to number the
            ' load-total item, so this loop must run before that section.
            ZPX(i).Num_EG = 0
            For j = 0 To iCur_Num_EG - 1
                If GX(FPX(EG(j).FPXID).GXID).ZPXID = i Then
                    ZPX(i).Num_EG = ZPX(i).Num_EG + 1
                End If
            Next

            ' Each group takes one row, and each trunk line without distribution boxes takes a row
            ' of its own, so Num is the sum of the two. Num is raised to 1 when the box has
            ' neither, so the table still has a row for the box name.
            Num = ZPX(i).Num_EG
            Num = Num + ZPX(i).Num_GXNoFPX
            If Num = 0 Then Num = 1
            fWordApp.InsertStructTable(Num, 5)
            fWordApp.WritCellText(i1, 1, 1, ZPX(i).Name)
            For j = 0 To iCur_Num_GX - 1
                If GX(j).ZPXID = i Then
                    ' k is the next free row, and kGX records the row where the current trunk line
                    ' started so that its cell can be merged once its children are written.
                    fWordApp.WritCellText(i1, k, 2, GX(j).Name)
                    kGX = k
                    ' A trunk line with no distribution boxes uses exactly one row, which matches
                    ' the Num_GXNoFPX rows counted above.
                    If GX(j).Num_FPX = 0 Then
                        k = k + 1
                    Else
                        For j1 = 0 To iCur_Num_FPX - 1
                            If FPX(j1).GXID = j Then
                                fWordApp.WritCellText(i1, k, 3, FPX(j1).Name)
                                kFPX = k
                                For j2 = 0 To iCur_Num_EG - 1
                                    If EG(j2).FPXID = j1 Then
                                        fWordApp.WritCellText(i1, k, 4, EG(j2).Device.Name & "开关箱")
                                        fWordApp.WritCellText(i1, k, 5, EG(j2).Device.Name)
                                        k = k + 1
                                    End If
                                Next
                                ' After a distribution box's groups are written, rows kFPX to k -
                                ' 1 belong to it. MergeCell receives the number of rows beyond the
                                ' first. For example, a box starting at row 3 with three groups
                                ' leaves k at 6, so 2 further rows are merged in column 3. A box
                                ' with only one row is not merged.
                                If k - kFPX > 1 Then
                                    fWordApp.MergeCell(i1, kFPX, 3, CShort(k - kFPX - 1))
                                End If
                            End If
                        Next
                    End If
                    ' The same rule applies to column 2: the trunk-line cell spans every row that
                    ' its distribution boxes used.
                    If k - kGX > 1 Then
                        fWordApp.MergeCell(i1, kGX, 2, CShort(k - kGX - 1))
                    End If
                End If
            Next
            ' The box name in column 1 spans all Num rows, so Num - 1 further rows are merged. A
            ' one-row table needs no merge.
            If Num > 1 Then
                fWordApp.MergeCell(i1, 1, 1, Num - 1)
            End If
        Next
        If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
            WaitForm1.pg.PerformStep()
            Application.DoEvents()
        End If

        'Write 确定用电负荷
        fWordApp.SetTitle2()
        fWordApp.InsertLineString("3.4 确定用电负荷")
        For i = 0 To ZPX.Count - 1
            fWordApp.SetTitle3()
            fWordApp.InsertLineString("3.4." & i + 1 & " " & ZPX(i).Name & "用电负荷")
            fWordApp.SetDefault()
            iGroup = 1
            ' This loop runs from 1 and indexes EG(j - 1). iGroup numbers only the groups of the
            ' current box, starting at 1.
            For j = 1 To iCur_Num_EG
                If GX(FPX(EG(j - 1).FPXID).GXID).ZPXID = i Then
                    fWordApp.InsertLineString("(" & iGroup & ")" & EG(j - 1).Device.Name & "组")
                    iGroup = iGroup + 1
                    ' tgφ is derived from the power factor as √(1/cos²φ − 1) and cut to two
                    ' decimals. For example, Cosin_Fai 0.8 gives √(1.5625 − 1) = 0.75.
                    tanf = Math.Sqrt(1 / EG(j - 1).Device.Cosin_Fai / EG(j - 1).Device.Cosin_Fai - 1)
                    tanf = CInt(tanf * 100) / 100
                    fWordApp.InsertString("K")
                    ' Formula symbols follow one pattern throughout. SetDownNoteFont comes before
                    ' a subscript and SetUpNoteFont before a superscript such as the 1/2 exponent,
                    ' and SetDefault must follow each one, or the next inserted text stays raised
                    ' or lowered.
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("x")
                    fWordApp.SetDefault()
                    fWordApp.InsertLineString(" = " & MyFloatToStr(EG(j - 1).Device.Kx) & "，Cosφ = " & MyFloatToStr(EG(j - 1).Device.Cosin_Fai) & "，tgφ = " & tanf)

                    ' Unlike the 3.2 table, sTS here includes the group count. For example, Num 2,
                    ' Pe 20, Jc 0.25 and Jc1 1 give 2 × 20 × 0.5 = 20. When the duty cycles match,
                    ' the square root is 1 and sTS is Num × Pe, and the conversion text below is
                    ' skipped.
                    sTS = EG(j - 1).Num * EG(j - 1).Device.Pe * Math.Sqrt(EG(j - 1).Device.Jc / EG(j - 1).Device.Jc1)
                    sTS = CInt(sTS * 100) / 100
                    If EG(j - 1).Device.Jc <> EG(j - 1).Device.Jc1 Then
                        fWordApp.InsertString("将J")
                        fWordApp.SetDownNoteFont()
                        fWordApp.InsertString("c")
                        fWordApp.SetDefault()
                        ' Duty cycles are stored as fractions and printed as percentages, so Jc
                        ' 0.25 appears as 25%.
                        fWordApp.InsertString(" = " & EG(j - 1).Device.Jc * 100 & "%统一换算到J")
                        fWordApp.SetDownNoteFont()
                        fWordApp.InsertString("c")
                        fWordApp.SetDefault()
                        fWordApp.InsertLineString(" = " & EG(j - 1).Device.Jc1 * 100 & "%的额定容量")

                        fWordApp.InsertString("P")
                        fWordApp.SetDownNoteFont()
                        fWordApp.InsertString("e")
                        fWordApp.SetDefault()
                        fWordApp.InsertString(" = n×(J")
                        fWordApp.SetDownNoteFont()
                        fWordApp.InsertString("c")
                        fWordApp.SetDefault()
                        fWordApp.InsertString("/J")
                        fWordApp.SetDownNoteFont()
                        fWordApp.InsertString("c1")
                        fWordApp.SetDefault()
                        fWordApp.InsertString(")")
                        fWordApp.SetUpNoteFont()
                        fWordApp.InsertString("1/2")
                        fWordApp.SetDefault()
                        fWordApp.InsertString("×P")
                        fWordApp.SetDownNoteFont()
                        fWordApp.InsertString("n")
                        fWordApp.SetDefault()
                        fWordApp.InsertString(" = " & EG(j - 1).Num & "×(" & MyFloatToStr(EG(j - 1).Device.Jc) & "/" & MyFloatToStr(EG(j - 1).Device.Jc1) & ")")
                        fWordApp.SetUpNoteFont()
                        fWordApp.InsertString("1/2")
                        fWordApp.SetDefault()
                        fWordApp.InsertLineString("×" & MyFloatToStr(EG(j - 1).Device.Pe) & " = " & MyFloatToStr(sTS) & "kW")
                    End If
                    'P js
                    fWordApp.InsertString("P")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("js")
                    fWordApp.SetDefault()
                    fWordApp.InsertString(" = K")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("x")
                    fWordApp.SetDefault()
                    fWordApp.InsertString("×P")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("e")
                    fWordApp.SetDefault()
                    ' Pjs and Qjs are taken from the group as already computed, and only their
                    ' display is cut to two decimals. The Kx and sTS in the expression are shown
                    ' for explanation.
                    fWordApp.InsertLineString(" = " & MyFloatToStr(EG(j - 1).Device.Kx) & "× " & MyFloatToStr(sTS) & " = " & MyFloatToStr(CInt(EG(j - 1).Pjs * 100) / 100) & "kW")

                    'Q js
                    fWordApp.InsertString("Q")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("js")
                    fWordApp.SetDefault()
                    fWordApp.InsertString(" = P")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("js")
                    fWordApp.SetDefault()
                    fWordApp.InsertString("×tgφ")
                    fWordApp.SetDownNoteFont()
                    fWordApp.SetDefault()
                    fWordApp.InsertLineString(" = " & MyFloatToStr((CInt((EG(j - 1).Pjs) * 100) / 100)) & "× " & tanf & " = " & MyFloatToStr((CInt((EG(j - 1).Qjs) * 100) / 100)) & "kVar")

                    fWordApp.InsertLineString("")
                End If
            Next
            ' The totals item is numbered one past the box's group count. For example, a box with
            ' 4 groups gets item (5), which relies on Num_EG having been set in section 3.3.
            fWordApp.InsertString("(" & ZPX(i).Num_EG + 1 & ")总的计算负荷计算，干线同期系数取 K")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("x")
            fWordApp.SetDefault()
            fWordApp.InsertLineString(" = " & MyFloatToStr(ZPX(i).Kx))
            '总的有功功率
            fWordApp.InsertLineString("总的有功功率")
            fWordApp.InsertString("P")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("js")
            fWordApp.SetDefault()
            fWordApp.InsertString(" = " & 1.1 & "×K")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("x")
            fWordApp.SetDefault()
            fWordApp.InsertString("×ΣP")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("js")
            fWordApp.SetDefault()
            ' ΣPjs is written term by term, using the same ownership filter as the group items.
            ' iRet records that the first term has been written, so every later term is preceded
            ' by a plus sign.
            fWordApp.InsertLineString(" = " & 1.1 & "×" & MyFloatToStr(ZPX(i).Kx) & "×(")
            iRet = False
            For j = 0 To iCur_Num_EG - 1
                If GX(FPX(EG(j).FPXID).GXID).ZPXID = i Then
                    If iRet Then fWordApp.InsertString("+")
                    fWordApp.InsertString(MyFloatToStr(CInt((EG(j).Pjs) * 100) / 100))
                    iRet = True
                End If
            Next
            ' The result printed is the box's stored Pjs, not a sum of the rounded terms shown
            ' before it. The reactive and apparent totals below follow the same rule with Qjs and
            ' Sjs.
            fWordApp.InsertLineString(") = " & MyFloatToStr(CInt((ZPX(i).Pjs) * 100) / 100) & "kW")
            '总的无功功率
            fWordApp.InsertLineString("总的无功功率")
            fWordApp.InsertString("Q")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("js")
            fWordApp.SetDefault()
            fWordApp.InsertString(" =" & 1.1 & "×K")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("x")
            fWordApp.SetDefault()
            fWordApp.InsertString("×ΣQ")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("js")
            fWordApp.SetDefault()
            fWordApp.InsertLineString(" = " & 1.1 & "×" & MyFloatToStr(ZPX(i).Kx) & "×(")
            iRet = False
            For j = 0 To iCur_Num_EG - 1
                If GX(FPX(EG(j).FPXID).GXID).ZPXID = i Then
                    If iRet Then fWordApp.InsertString("+")
                    fWordApp.InsertString(MyFloatToStr(CInt((EG(j).Qjs) * 100) / 100))
                    iRet = True
                End If
            Next
            fWordApp.InsertLineString(") = " & MyFloatToStr(CInt((ZPX(i).Qjs) * 100) / 100) & "kVar")
            '总的视在功率 （Ptotal^2 + Qtotal^2）^1/2
            fWordApp.InsertLineString("总的视在功率")
            fWordApp.InsertString("S")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("js")
            fWordApp.SetDefault()
            fWordApp.InsertString(" = (P")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("js")
            fWordApp.SetUpNoteFont()
            fWordApp.InsertString("2")
            fWordApp.SetDefault()
            fWordApp.InsertString("+Q")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("js")
            fWordApp.SetUpNoteFont()
            fWordApp.InsertString("2")
            fWordApp.SetDefault()
            fWordApp.InsertString(")")
            fWordApp.SetUpNoteFont()
            fWordApp.InsertString("1/2")
            fWordApp.SetDefault()
            fWordApp.InsertString(" = (" & MyFloatToStr(CInt((ZPX(i).Pjs) * 100) / 100))
            fWordApp.SetUpNoteFont()
            fWordApp.InsertString("2")
            fWordApp.SetDefault()
            fWordApp.InsertString("+" & MyFloatToStr(CInt((ZPX(i).Qjs) * 100) / 100))
            fWordApp.SetUpNoteFont()
            fWordApp.InsertString("2")
            fWordApp.SetDefault()
            fWordApp.InsertString(")")
            fWordApp.SetUpNoteFont()
            fWordApp.InsertString("1/2")
            fWordApp.SetDefault()
            fWordApp.InsertLineString(" = " & MyFloatToStr(CInt((ZPX(i).Sjs) * 100) / 100) & "kVA")
            '总的计算电流 Scaltotal / (U*3^1/2)
            fWordApp.InsertLineString("总的计算电流计算")
            fWordApp.InsertString("I")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("js")
            fWordApp.SetDefault()
            fWordApp.InsertString(" = S")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("js")
            fWordApp.SetDefault()
            fWordApp.InsertString("/(1.732×U")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("e")
            fWordApp.SetDefault()
            fWordApp.InsertString(") = ")
            ' The voltage in the current formula is Uxi. Ijs_T is the value this formula produces,
            ' while Ijs is the current used later for conductor and switch sizing.
            fWordApp.InsertLineString(MyFloatToStr(CInt((ZPX(i).Sjs) * 100) / 100) & "/(1.732×" & MyFloatToStr(Uxi) & ") = " & MyFloatToStr(CInt((ZPX(i).Ijs_T) * 100) / 100) & "A")
            ' When the two currents differ, the text explains that the trunk-line maximum was
            ' adopted and prints Ijs.
            If ZPX(i).Ijs_T <> ZPX(i).Ijs Then
                fWordApp.InsertLineString("由于总配线计算电流小于其干线电流值，所以取干线最大电流值：" & MyFloatToStr(CInt((ZPX(i).Ijs) * 100) / 100) & "A")
            End If
        Next

        '*******************************************************************************
        'Write 选择变压器
        If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
            WaitForm1.pg.PerformStep()
            Application.DoEvents()
        End If

        fWordApp.SetTitle2()
        fWordApp.InsertLineString("3.5 选择变压器")
        fWordApp.SetDefault()
        ' Only the first main box's transformer is checked, so ZPX must hold at least one box. The
        ' threshold is fDef_ZTrans_Sjs cut to two decimals times the capacity increase factor
        ' fDef_TransZR. For example, 200 and 1.2 give 240 kVA, and the sentence says the
        ' requirement is met only when Trans.Sjs is at least that.
        If ZPX(0).Trans.Sjs >= CInt(fDef_ZTrans_Sjs * 100) / 100 * MyFloatToStr(fDef_TransZR) Then
            fWordApp.InsertLineString("    根据计算的总的视在功率选择" & ZPX(0).Trans.Name & "型三相电力变压器，它的容量为" & MyFloatToStr(ZPX(0).Trans.Sjs) & "kVA≥" & MyFloatToStr(CInt(fDef_ZTrans_Sjs * 100) / 100) & "kVA×" & MyFloatToStr(fDef_TransZR) & "(增容系数)能够满足使用要求，其高压侧电压为" & MyFloatToStr(ZPX(0).Trans.Vh) & "kV同施工现场外的高压架空线路的电压级别一致。")
        Else
            fWordApp.InsertLineString("    根据计算的总的视在功率选择" & ZPX(0).Trans.Name & "型三相电力变压器，它的容量为" & MyFloatToStr(ZPX(0).Trans.Sjs) & "kVA<" & MyFloatToStr(CInt(fDef_ZTrans_Sjs * 100) / 100) & "kVA×" & MyFloatToStr(fDef_TransZR) & "(增容系数)不能够满足使用要求，其高压侧电压为" & MyFloatToStr(ZPX(0).Trans.Vh) & "kV同施工现场外的高压架空线路的电压级别一致。")
        End If

        'Write 选择导线截面及开关
        If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
            WaitForm1.pg.PerformStep()
            Application.DoEvents()
        End If

        fWordApp.SetTitle2()
        fWordApp.InsertLineString("3.6 选择总箱的进线截面及进线开关")
        For i = 0 To ZPX.Count - 1
            fWordApp.SetTitle3()
            fWordApp.InsertLineString("3.6." & i + 1 & " " & ZPX(i).Name & "进线")
            fWordApp.SetDefault()
            '导线截面
            fWordApp.InsertLineString("(1)选择导线截面：")
            '按安全载流量
            fWordApp.InsertLineString("    i) 按安全载流量：")
            fWordApp.InsertString("        上面已经计算出总计算电流I")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("js")
            fWordApp.SetDefault()
            ' This prints the adopted current Ijs, which may already replace the formula value as
            ' explained in section 3.4.
            fWordApp.InsertLineString(" = " & MyFloatToStr(CInt((ZPX(i).Ijs) * 100) / 100) & "A")
            '按允许电压降
            fWordApp.InsertLineString("    ii) 按允许电压降：")
            fWordApp.InsertString("        S")
            fWordApp.InsertString(" = " & 1.1 & "×K")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("x")
            fWordApp.SetDefault()
            fWordApp.InsertString("×Σ(PL)")
            fWordApp.InsertString("/C△U = ")
            fWordApp.InsertString(1.1 & " ×" & MyFloatToStr(ZPX(i).Kx) & "×" & MyFloatToStr(ZPX(i).PL) & "/(")
            ' Copper, whether wire or cable, uses Ct3 as the conductor constant C, and every other
            ' case uses Cl3. The allowed drop fDef_GX_deltaU is printed times 100, and S1 is the
            ' stored cross-section that the drop requires.
            If (ZPX(i).WireType = WIRETYPE_LOW And ZPX(i).WireCore_Type = WIRE_CORE_COPPER) Or (ZPX(i).WireType = WIRETYPE_CABLE And ZPX(i).WireCore_Type = WIRE_CORE_COPPER) Then
                fWordApp.InsertString(MyFloatToStr(Ct3))
            Else
                fWordApp.InsertString(MyFloatToStr(Cl3))
            End If

            fWordApp.InsertString("×" & MyFloatToStr(fDef_GX_deltaU * 100) & ") = " & MyFloatToStr(CInt((ZPX(i).S1) * 100) / 100) & "mm")
            fWordApp.SetUpNoteFont()
            fWordApp.InsertString("2")
            fWordApp.SetDefault()
            fWordApp.InsertLineString("")
            fWordApp.InsertLineString("    iii) 根据前面两条：")
            fWordApp.InsertString("       ")
            ' The laying method is written first, then the core material and insulation. For
            ' wires, an insulation code other than rubber or plastic adds no insulation text. For
            ' cables, any code other than the first three prints the armoured XLPE text.
            If ZPX(i).WireType = WIRETYPE_LOW Then '1, -- 导线
                If ZPX(i).WireFS_Type = WIRE_FS_AIR Then '架空敷设
                    fWordApp.InsertString("导线架空敷设，")
                ElseIf ZPX(i).WireFS_Type = WIRE_FS_PIPE_STEEL Then '2 --穿钢管埋地敷设
                    fWordApp.InsertString("导线穿钢管埋地敷设，")
                Else '3, --穿硬塑料管埋地敷设
                    fWordApp.InsertString("导线穿硬塑料管埋地敷设，")
                End If
            ElseIf ZPX(i).WireType = WIRETYPE_CABLE Then '2, --电缆线
                If ZPX(i).CableFS_Type = CABLE_FS_AIR Then '1, --空气明敷
                    fWordApp.InsertString("电缆线空气明敷，")
                Else ' 2, --埋地敷设
                    fWordApp.InsertString("电缆线埋地敷设，")
                End If
            End If

            If ZPX(i).WireType = WIRETYPE_LOW Then '1, -- 导线
                If ZPX(i).WireCore_Type = WIRE_CORE_COPPER Then '铜芯
                    fWordApp.InsertString("铜芯")
                Else
                    fWordApp.InsertString("铝芯")
                End If
                If ZPX(i).WireInsuType = WIRE_INSU_RUBBER Then 'WIRE_INSU_RUBBER '1 橡皮绝缘
                    fWordApp.InsertString("橡皮绝缘导线")
                ElseIf ZPX(i).WireInsuType = WIRE_INSU_PLASTIC Then 'WIRE_INSU_PLASTIC '2 -- 塑料绝缘
                    fWordApp.InsertString("塑料绝缘导线")
                End If
            ElseIf ZPX(i).WireType = WIRETYPE_CABLE Then '2, --电缆线
                If ZPX(i).WireCore_Type = WIRE_CORE_COPPER Then '铜芯
                    fWordApp.InsertString("铜芯")
                Else
                    fWordApp.InsertString("铝芯")
                End If
                If ZPX(i).CableInsuType = CABLE_INSU_PVC Then '1, --聚氯乙烯
                    fWordApp.InsertString("聚氯乙烯绝缘电缆线")
                ElseIf ZPX(i).CableInsuType = CABLE_INSU_ARMORED_PVC Then '2, --聚氯乙烯(铠装)
                    fWordApp.InsertString("聚氯乙烯(铠装)绝缘电缆线")
                ElseIf ZPX(i).CableInsuType = CABLE_INSU_XLPE Then '3, --交联聚乙烯
                    fWordApp.InsertString("交联聚乙烯绝缘电缆线")
                Else 'CABLE_INSU_ARMORED_XLPE
                    fWordApp.InsertString("交联聚乙烯(铠装)绝缘电缆线")
                End If
            End If

            ' The value "未选择" marks a box with no selected conductor, and in that case only the
            ' marker is printed. Otherwise the ampacity shown is fWireI / Kt cut to two decimals,
            ' and the cross-section comes from gCableAreaX.
            If ZPX(i).sWire <> "未选择" Then
                fWordApp.InsertString(ZPX(i).sWire & "，其安全载流量为" & CInt(ZPX(i).fWireI / Kt * 100) / 100 & "A")
                fWordApp.InsertString("，截面面积" & gCableAreaX & "mm")
                fWordApp.SetUpNoteFont()
                fWordApp.InsertString("2")
                fWordApp.SetDefault()
            Else
                fWordApp.InsertString(ZPX(i).sWire)
            End If

            ' A conclusion is written only when Ijs does not exceed fWireI / Kt and gCableAreaX
            ' reaches S1. An overhead wire or open-air cable must also meet the mechanical
            ' minimum, which is fmin_Wire_Ac for copper and fmin_Wire_Aa for aluminium.
            If ZPX(i).Ijs <= ZPX(i).fWireI / Kt And gCableAreaX >= ZPX(i).S1 Then
                If (ZPX(i).WireType = WIRETYPE_LOW And ZPX(i).WireFS_Type = WIRE_FS_AIR) Or (ZPX(i).WireType = WIRETYPE_CABLE And ZPX(i).CableFS_Type = CABLE_FS_AIR) Then
                    IsSame = True
                    If ZPX(i).WireCore_Type = WIRE_CORE_COPPER Then
                        fWordApp.InsertString("。室外架空铜芯导线按机械强度的最小截面为" & fmin_Wire_Ac & "mm")
                        If gCableAreaX >= fmin_Wire_Ac Then
                            IsSame = True
                        Else
                            IsSame = False
                        End If
                    Else
                        fWordApp.InsertString("。室外架空铝芯导线按机械强度的最小截面为" & fmin_Wire_Aa & "mm")
                        If gCableAreaX >= fmin_Wire_Aa Then
                            IsSame = True
                        Else
                            IsSame = False
                        End If
                    End If
                    fWordApp.SetUpNoteFont()
                    fWordApp.InsertString("2")
                    fWordApp.SetDefault()
                    If IsSame Then
                        fWordApp.InsertLineString("，能够满足使用要求。")
                    Else
                        fWordApp.InsertLineString("，不能够满足使用要求。")
                    End If
                Else
                    fWordApp.InsertLineString("，能够满足使用要求。")
                End If
            End If

            fWordApp.InsertString("(2)选择总进线开关：" & ZPX(i).Switch.Name & "，其额定电流值为I = " & ZPX(i).Switch.I & "A，整定电流值为I")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("r")
            fWordApp.SetDefault()
            fWordApp.InsertString(" = " & ZPX(i).Switch.Iz & "A")
            fWordApp.InsertString("，I")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("r")
            fWordApp.SetDefault()
            If ZPX(i).Switch.Iz > ZPX(i).Ijs Then
                fWordApp.InsertString(" = " & ZPX(i).Switch.Iz & "A > " & MyFloatToStr(ZPX(i).Ijs) & "A")
            ElseIf ZPX(i).Switch.Iz < ZPX(i).Ijs Then
                fWordApp.InsertString(" = " & ZPX(i).Switch.Iz & "A < " & MyFloatToStr(ZPX(i).Ijs) & "A")
            Else
                fWordApp.InsertString(" = " & ZPX(i).Switch.Iz & "A = " & MyFloatToStr(ZPX(i).Ijs) & "A")
            End If

            If ZPX(i).Switch.I >= ZPX(i).Ijs And ZPX(i).Switch.Iz >= ZPX(i).Ijs Then
                fWordApp.InsertLineString("，能够满足使用要求。")
            Else
                fWordApp.InsertLineString("，不能够满足使用要求。")
            End If

            ' The main-box leakage protector line is written only when CreClass is 1 or 3.
            If ZPX(i).CreClass = 1 Or ZPX(i).CreClass = 3 Then
                sMsg = "未选择"

                sMsg = ZPX(i).Creep_Prot.Name
                fWordApp.InsertLineString("(3)选择总箱中漏电保护器：" & sMsg & "。")
            End If
        Next

        '3.7 选择线路上的导线截面及分配箱、开关箱内电气设备
        If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
            WaitForm1.pg.PerformStep()
            Application.DoEvents()
        End If

        ' Each trunk line gets its own section numbered 3.(i + 7), so the first one is 3.7, after
        ' the six fixed sections. Its items come in four passes: switch boxes, distribution-box
        ' outlets per group, distribution-box inlets, and finally the trunk line itself.
        For i = 0 To iCur_Num_GX - 1
            fWordApp.SetTitle2()
            fWordApp.InsertLineString("3." & i + 7 & " " & GX(i).Name & "线路上导线截面及分配箱、开关箱内电气设备选择")
            fWordApp.SetDefault()
            fWordApp.InsertString("    在选择前应对照平面图和系统图先由用电设备至开关箱计算，再由开关箱至分配箱计算，选择导线及开关设备。")
            ' The opening paragraph describes the conductor of every distribution box on this
            ' trunk line in one run of text.
            For j = 0 To iCur_Num_FPX - 1
                If FPX(j).GXID = i Then
                    fWordApp.InsertString(FPX(j).Name & "至开关箱，开关箱至用电设备采用")

                    If FPX(j).WireType = WIRETYPE_LOW Then '1, -- 导线
                        If FPX(j).WireCore_Type = WIRE_CORE_COPPER Then '铜芯
                            fWordApp.InsertString("铜芯")
                        Else
                            fWordApp.InsertString("铝芯")
                        End If
                        If FPX(j).WireInsuType = WIRE_INSU_RUBBER Then 'WIRE_INSU_RUBBER '1 橡皮绝缘
                            fWordApp.InsertString("橡皮绝缘导线")
                        ElseIf FPX(j).WireInsuType = WIRE_INSU_PLASTIC Then 'WIRE_INSU_PLASTIC '2 -- 塑料绝缘
                            fWordApp.InsertString("塑料绝缘导线")
                        End If
                        If FPX(j).WireFS_Type = WIRE_FS_AIR Then '架空敷设
                            fWordApp.InsertString("架空敷设。")
                        ElseIf FPX(j).WireFS_Type = WIRE_FS_PIPE_STEEL Then '2 --穿钢管埋地敷设
                            fWordApp.InsertString("穿钢管埋地敷设。")
                        Else '3, --穿硬塑料管埋地敷设
                            fWordApp.InsertString("穿硬塑料管埋地敷设。")
                        End If
                    ElseIf FPX(j).WireType = WIRETYPE_CABLE Then '2, --电缆线
                        If FPX(j).WireCore_Type = WIRE_CORE_COPPER Then '铜芯
                            fWordApp.InsertString("铜芯")
                        Else
                            fWordApp.InsertString("铝芯")
                        End If
                        If FPX(j).CableInsuType = CABLE_INSU_PVC Then '1, --聚氯乙烯
                            fWordApp.InsertString("聚氯乙烯绝缘电缆线")
                        ElseIf FPX(j).CableInsuType = CABLE_INSU_ARMORED_PVC Then '2, --聚氯乙烯(铠装)
                            fWordApp.InsertString("聚氯乙烯(铠装)绝缘电缆线")
                        ElseIf FPX(j).CableInsuType = CABLE_INSU_XLPE Then '3, --交联聚乙烯
                            fWordApp.InsertString("交联聚乙烯绝缘电缆线")
                        Else 'CABLE_INSU_ARMORED_XLPE
                            fWordApp.InsertString("交联聚乙烯(铠装)绝缘电缆线")
                        End If
                        If FPX(j).CableFS_Type = CABLE_FS_AIR Then '1, --空气明敷
                            fWordApp.InsertString("空气明敷。")
                        Else ' 2, --埋地敷设
                            fWordApp.InsertString("埋地敷设。")
                        End If
                    End If
                End If
            Next
            fWordApp.InsertLineString("")

            ' j1 restarts at 1 for each trunk line and keeps counting through all four passes, so
            ' item numbers stay continuous within the section.
            j1 = 1
            For j = 0 To iCur_Num_EG - 1
                ' Groups are selected by their distribution box's GXID, and each group gets one
                ' item regardless of its GroupID.
                If FPX(EG(j).FPXID).GXID = i Then
                    fWordApp.InsertLineString("(" & j1 & ")" & EG(j).Device.Name & "开关箱至" & EG(j).Device.Name & "导线截面及开关箱内电气设备选择")
                    fWordApp.InsertLineString("i)计算电流")
                    fWordApp.InsertString("K")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("x")
                    fWordApp.SetDefault()
                    ' A switch box feeds a single device, so the demand factor is printed as 1.0
                    ' here rather than the device's Kx.
                    fWordApp.InsertLineString(" 取 1.0，Cosφ = " & MyFloatToStr(EG(j).Device.Cosin_Fai))
                    fWordApp.InsertString("I")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("js")
                    fWordApp.SetDefault()
                    fWordApp.InsertString(" = K")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("x")
                    fWordApp.SetDefault()
                    fWordApp.InsertString("×P")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("e")
                    fWordApp.SetDefault()
                    fWordApp.InsertString("/(1.732×U")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("e")
                    fWordApp.SetDefault()
                    fWordApp.InsertString("×Cosφ) = ")
                    ' When the duty cycles differ, the current is recomputed from the converted
                    ' power. For example, sTS 10, Uxi 0.38 and Cosφ 0.6 give 10 / 1.732 / 0.38 /
                    ' 0.6 ≈ 25.32 A. Otherwise the nameplate Pe is shown and the stored EG(j).Ijs
                    ' is printed.
                    If EG(j).Device.Jc <> EG(j).Device.Jc1 Then
                        sTS = EG(j).Device.Pe * System.Math.Sqrt(EG(j).Device.Jc / EG(j).Device.Jc1)
                        sTS = CInt(sTS * 100) / 100
                        Ik = 1 * sTS / 1.732 / Uxi / EG(j).Device.Cosin_Fai
                        fWordApp.InsertLineString("1.0×" & sTS & "/(1.732×" & MyFloatToStr(Uxi) & "×" & MyFloatToStr(EG(j).Device.Cosin_Fai) & ") = " & MyFloatToStr(CInt(Ik * 100) / 100) & "A")
                    Else
                        fWordApp.InsertLineString("1.0×" & MyFloatToStr(EG(j).Device.Pe) & "/(1.732×" & MyFloatToStr(Uxi) & "×" & MyFloatToStr(EG(j).Device.Cosin_Fai) & ") = " & MyFloatToStr(CInt(EG(j).Ijs * 100) / 100) & "A")
                    End If

                    fWordApp.InsertLineString("ii)选择导线")
                    fWordApp.InsertLineString("按允许电压降：")
                    fWordApp.InsertString("S")
                    fWordApp.InsertString(" = K")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("x")
                    fWordApp.SetDefault()
                    fWordApp.InsertString("×Σ(PL)")
                    fWordApp.InsertString("/C△U = ")
                    fWordApp.InsertString("1.0×" & MyFloatToStr(EG(j).PL) & "/(")
                    If EG(j).WireCore_Type = WIRE_CORE_COPPER Then
                        fWordApp.InsertString(MyFloatToStr(Ct3)) '铜线
                    Else
                        fWordApp.InsertString(MyFloatToStr(Cl3)) '铝线
                    End If
                    fWordApp.InsertString("×" & MyFloatToStr(fDef_GX_deltaU * 100) & ") = " & MyFloatToStr(CInt((EG(j).S1) * 100) / 100) & "mm")
                    fWordApp.SetUpNoteFont()
                    fWordApp.InsertString("2")
                    fWordApp.SetDefault()
                    fWordApp.InsertLineString("")
                    fWordApp.InsertString("选择" & EG(j).sWire)
                    ' The ampacity printed for the switch-box conductor is fWireI / Kt, cut to two
                    ' decimals.
                    fWordApp.InsertString("，空气明敷时其安全载流量为" & CInt(EG(j).fWireI / Kt * 100) / 100 & "A。")
                    fWordApp.InsertLineString("")
                    fWordApp.InsertLineString("iii)选择电气设备")
                    ' A circuit breaker with its trip setting is described when Pe exceeds 3, or
                    ' at any power when the owning main box's SwiType is 2. Otherwise the item
                    ' describes a knife switch and a fuse.
                    If EG(j).Device.Pe > 3 Or ((EG(j).Device.Pe <= 3) And (ZPX(GX(i).ZPXID).SwiType = 2)) Then
                        fWordApp.InsertString("选择开关箱内开关为" & EG(j).Switch.Name & "，其脱扣器整定电流值为I")
                        fWordApp.SetDownNoteFont()
                        fWordApp.InsertString("r")
                        fWordApp.SetDefault()
                        fWordApp.InsertLineString(" = " & EG(j).Switch.Iz & "A。")
                    Else
                        fWordApp.InsertString("选择开关箱内开关为" & EG(j).DaoSwi.Name & "，熔断器" & EG(j).Fuse.Name & "其最大熔体电流为I")
                        fWordApp.SetDownNoteFont()
                        fWordApp.InsertString("RD")
                        fWordApp.SetDefault()
                        fWordApp.InsertString(" = " & EG(j).Fuse.Ird & "A，")
                        ' The fuse note is added when the element's maximum current exceeds fKt
                        ' times the group current. For example, Ijs 10 A with fKt 2.5 gives a 25 A
                        ' threshold, so a 32 A element triggers the note.
                        If EG(j).Fuse.Ird > (fKt * EG(j).Ijs) Then
                            fWordApp.InsertString("可根据实际电流的" & fKt & "倍选择额定电流较小的熔丝，")
                        End If
                    End If

                    ' Every switch-box item ends with its leakage protector, whichever switch was
                    ' chosen.
                    fWordApp.InsertLineString("漏电保护器为" & EG(j).Creep_Prot.Name & "。")
                    fWordApp.InsertLineString("")
                    j1 = j1 + 1
                End If
            Next

            If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
                WaitForm1.pg.PerformStep()
                Application.DoEvents()
            End If

            ' This pass writes each distinct pair of distribution box and GroupID once. The first
            ' group of a pair, in EG order, writes the item and flags every later group of the
            ' same pair in IsWrited. The outer loop then skips those flagged groups.
            For j = 0 To iCur_Num_EG - 1
                If FPX(EG(j).FPXID).GXID = i And IsWrited(j) = False Then
                    For j2 = j + 1 To iCur_Num_EG - 1
                        If EG(j2).FPXID = EG(j).FPXID And EG(j).GroupID = EG(j2).GroupID Then
                            IsWrited(j2) = True
                        End If
                    Next
                    fWordApp.InsertLineString("(" & j1 & ")" & FPX(EG(j).FPXID).Name & "至第" & EG(j).GroupID & "组电机的开关箱的导线截面及分配箱内开关的选择")

                    fWordApp.InsertString("i)I")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("js")
                    fWordApp.SetDefault()
                    fWordApp.InsertString(" = ")
                    iRet = False
                    fIk = 0
                    ' The group current is the sum of Kx × Ijs × Num over every group in the pair,
                    ' written as bracketed products. For example, 0.7 × 10 × 2 plus 0.7 × 5 × 1
                    ' gives 14 + 3.5 = 17.5 A.
                    For k = 0 To iCur_Num_EG - 1
                        If EG(k).FPXID = EG(j).FPXID And EG(k).GroupID = EG(j).GroupID Then
                            If iRet = False Then
                                fWordApp.InsertString("(" & EG(k).Device.Kx & "×" & EG(k).Ijs & "×" & EG(k).Num & ")")
                                fIk = EG(k).Device.Kx * EG(k).Ijs * EG(k).Num
                                iRet = True
                            Else
                                fWordApp.InsertString(" + (" & EG(k).Device.Kx & "×" & EG(k).Ijs & "×" & EG(k).Num & ")")
                                fIk = fIk + EG(k).Device.Kx * EG(k).Ijs * EG(k).Num
                            End If
                        End If
                    Next

                    ' If the sum differs from the stored Ijs_Group, both values are shown and
                    ' Ijs_Group is stated as the adopted one. The comparison uses the unrounded
                    ' numbers.
                    If fIk <> EG(j).Ijs_Group Then
                        fWordApp.InsertString(" = " & MyFloatToStr(CInt((fIk) * 100) / 100) & "A")
                        fWordApp.InsertString("，最大计算电流为" & MyFloatToStr(CInt((EG(j).Ijs_Group) * 100) / 100) & "A，取最大值，I")
                        fWordApp.SetDownNoteFont()
                        fWordApp.InsertString("js")
                        fWordApp.SetDefault()
                        fWordApp.InsertLineString(" = " & MyFloatToStr(CInt((EG(j).Ijs_Group) * 100) / 100) & "A")
                    Else
                        fWordApp.InsertLineString(" = " & MyFloatToStr(CInt((fIk) * 100) / 100) & "A")
                    End If

                    fWordApp.InsertLineString("ii)选择导线")
                    ' The feeder text uses the distribution box's laying and core settings
                    ' together with the group's FWire or FCable size. fFWireI is converted with
                    ' c2dbl before it is divided by Kt.
                    fWordApp.InsertString("选择" & EG(j).sFWire)

                    If FPX(EG(j).FPXID).WireType = WIRETYPE_LOW Then '1, -- 导线
                        If FPX(EG(j).FPXID).WireFS_Type = WIRE_FS_AIR Then '架空敷设
                            fWordApp.InsertString("，空气明敷时其安全载流量为" & CInt(c2dbl(EG(j).fFWireI) / Kt * 100) / 100 & "A。")
                            fWordApp.InsertString("室外架空")
                            IsSame = True
                            If FPX(EG(j).FPXID).WireCore_Type = WIRE_CORE_COPPER Then '铜芯
                                fWordApp.InsertString("铜芯导线按机械强度的最小截面为" & fmin_Wire_Ac & "mm")
                                ' Overhead feeders check the selected area against the copper or
                                ' aluminium minimum. IsSame carries the verdict that decides how
                                ' the sentence ends.
                                If EG(j).FWire.Area >= fmin_Wire_Ac Then
                                    IsSame = True
                                Else
                                    IsSame = False
                                End If
                            Else
                                fWordApp.InsertString("铝芯导线按机械强度的最小截面为" & fmin_Wire_Aa & "mm")
                                If EG(j).FWire.Area >= fmin_Wire_Aa Then
                                    IsSame = True
                                Else
                                    IsSame = False
                                End If
                            End If
                            fWordApp.SetUpNoteFont()
                            fWordApp.InsertString("2")
                            fWordApp.SetDefault()
                            If IsSame Then
                                fWordApp.InsertLineString("，能够满足使用要求。")
                            Else
                                fWordApp.InsertLineString("，不能够满足使用要求。")
                            End If
                        ElseIf FPX(EG(j).FPXID).WireFS_Type = WIRE_FS_PIPE_STEEL Then '2 --穿钢管埋地敷设
                            ' Wires buried in conduit show the distribution box's conduit diameter
                            ' TaoDia and the ampacity for that conduit type, and get no
                            ' mechanical-strength check.
                            fWordApp.InsertString("，穿管直径为" & FPX(EG(j).FPXID).TaoDia & "mm")
                            fWordApp.InsertLineString("，穿焊接钢管时其安全载流量为" & CInt(c2dbl(EG(j).fFWireI) / Kt * 100) / 100 & "A。")
                        Else '3, --穿硬塑料管埋地敷设
                            fWordApp.InsertString("，穿管直径为" & FPX(EG(j).FPXID).TaoDia & "mm")
                            fWordApp.InsertLineString("，穿硬塑料管时其安全载流量为" & CInt(c2dbl(EG(j).fFWireI) / Kt * 100) / 100 & "A。")
                        End If
                    ElseIf FPX(EG(j).FPXID).WireType = WIRETYPE_CABLE Then '2, --电缆线
                        If FPX(EG(j).FPXID).CableFS_Type = CABLE_FS_AIR Then '1, --空气明敷
                            fWordApp.InsertString("，空气明敷时其安全载流量为" & CInt(c2dbl(EG(j).fFWireI) / Kt * 100) / 100 & "A。")
                            fWordApp.InsertString("室外架空")
                            IsSame = True
                            If FPX(EG(j).FPXID).WireCore_Type = WIRE_CORE_COPPER Then '铜芯
                                fWordApp.InsertString("铜芯电缆线按机械强度的最小截面为" & fmin_Wire_Ac & "mm")
                                If EG(j).FCable.AreaX >= fmin_Wire_Ac Then
                                    IsSame = True
                                Else
                                    IsSame = False
                                End If
                            Else
                                fWordApp.InsertString("铝芯电缆线按机械强度的最小截面为" & fmin_Wire_Aa & "mm")
                                If EG(j).FCable.AreaX >= fmin_Wire_Aa Then
                                    IsSame = True
                                Else
                                    IsSame = False
                                End If
                            End If
                            fWordApp.SetUpNoteFont()
                            fWordApp.InsertString("2")
                            fWordApp.SetDefault()
                            If IsSame Then
                                fWordApp.InsertLineString("，能够满足使用要求。")
                            Else
                                fWordApp.InsertLineString("，不能够满足使用要求。")
                            End If
                        Else ' 2, --埋地敷设
                            fWordApp.InsertLineString("，埋地敷设时其安全载流量为" & CInt(c2dbl(EG(j).fFWireI) / Kt * 100) / 100 & "A。")
                        End If
                    End If

                    '// 分配箱开关选择
                    MySw = "未选择"
                    MyCre = "未选择"
                    ' The switch name and trip setting come from the group's FSwitch, and MyCre
                    ' holds Iz as text for printing.
                    MySw = EG(j).FSwitch.Name
                    MyCre = EG(j).FSwitch.Iz
                    fWordApp.InsertLineString("iii)选择电气设备")

                    fWordApp.InsertString("选择分配箱内开关为 " & MySw & " ，其脱扣器整定电流值为I")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("r")
                    fWordApp.SetDefault()
                    fWordApp.InsertLineString(" = " & MyCre & "A。")

                    fWordApp.InsertLineString("")
                    j1 = j1 + 1
                End If
            Next

            If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
                WaitForm1.pg.PerformStep()
                Application.DoEvents()
            End If

            ' In the third pass, each distribution box on this trunk line gets one item covering
            ' its inlet current, conductor, switch and, depending on the main box, its leakage
            ' protector.
            For j = 0 To iCur_Num_FPX - 1
                If FPX(j).GXID = i Then
                    fWordApp.InsertLineString("(" & j1 & ")" & FPX(j).Name & "进线及进线开关的选择")
                    fWordApp.InsertLineString("i)计算电流")
                    fWordApp.InsertString("K")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("x")
                    fWordApp.SetDefault()
                    fWordApp.InsertLineString(" = " & MyFloatToStr(FPX(j).Kx) & "，Cosφ = " & MyFloatToStr(FPX(j).Cosin_Fai))
                    fWordApp.InsertString("I")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("js")
                    fWordApp.SetDefault()
                    fWordApp.InsertString(" =" & 1.1 & "× K")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("x")
                    fWordApp.SetDefault()
                    fWordApp.InsertString("×ΣP")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("e")
                    fWordApp.SetDefault()
                    fWordApp.InsertString("/(1.732×U")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("e")
                    fWordApp.SetDefault()
                    fWordApp.InsertString("×Cosφ) = ")
                    fWordApp.InsertString(1.1 & "×" & MyFloatToStr(FPX(j).Kx) & "×(")

                    ' ΣPe is written as converted power × count for each group of this box, with
                    ' the √(Jc/Jc1) conversion applied only when the duty cycles differ, each
                    ' formatted as 0.00. The final value printed is FPX(j).Ijs_T.
                    iRet = False
                    For k = 0 To iCur_Num_EG - 1
                        If EG(k).FPXID = j Then
                            If EG(k).Device.Jc <> EG(k).Device.Jc1 Then
                                sTS = EG(k).Device.Pe * System.Math.Sqrt(EG(k).Device.Jc / EG(k).Device.Jc1)
                            Else
                                sTS = EG(k).Device.Pe
                            End If
                            If iRet = False Then
                                fWordApp.InsertString(VB6.Format(sTS, "0.00") & "×" & EG(k).Num)
                                iRet = True
                            Else
                                fWordApp.InsertString("+" & VB6.Format(sTS, "0.00") & "×" & EG(k).Num)
                            End If
                        End If
                    Next
                    fWordApp.InsertLineString(")/(1.732×" & MyFloatToStr(Uxi) & "×" & MyFloatToStr(FPX(j).Cosin_Fai) & ") = " & MyFloatToStr(CInt((FPX(j).Ijs_T) * 100) / 100) & "A")
                    ' When Ijs differs from Ijs_T, the text states that the largest branch current
                    ' was adopted and prints Ijs.
                    If FPX(j).Ijs_T <> FPX(j).Ijs Then
                        fWordApp.InsertLineString("由于计算电流小于该分配箱下支线电流，所以取最大支线电流值：" & MyFloatToStr(CInt((FPX(j).Ijs) * 100) / 100) & "A")
                    End If
                    fWordApp.InsertLineString("ii)选择导线")
                    fWordApp.InsertLineString("按允许电压降：")
                    fWordApp.InsertString("S")
                    fWordApp.InsertString(" =" & 1.1 & "× K")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("x")
                    fWordApp.SetDefault()
                    fWordApp.InsertString("×Σ(PL)")
                    fWordApp.InsertString("/C△U = ")
                    fWordApp.InsertString(1.1 & "×" & MyFloatToStr(FPX(j).Kx) & "×" & MyFloatToStr(FPX(j).PL) & "/(")
                    If FPX(j).WireCore_Type = WIRE_CORE_COPPER Then
                        fWordApp.InsertString(MyFloatToStr(Ct3)) '铜线
                    Else
                        fWordApp.InsertString(MyFloatToStr(Cl3)) '铝线
                    End If
                    fWordApp.InsertString("×" & MyFloatToStr(fDef_GX_deltaU * 100) & ") = " & MyFloatToStr(CInt((FPX(j).S1) * 100) / 100) & "mm")
                    fWordApp.SetUpNoteFont()
                    fWordApp.InsertString("2")
                    fWordApp.SetDefault()
                    fWordApp.InsertLineString("")
                    fWordApp.InsertString("选择" & FPX(j).sWire)
                    If FPX(j).WireType = WIRETYPE_LOW Then '1, -- 导线
                        If FPX(j).WireFS_Type = WIRE_FS_AIR Then '架空敷设
                            fWordApp.InsertString("，空气明敷时其安全载流量为" & CInt(FPX(j).fWireI / Kt * 100) / 100 & "A。")
                            fWordApp.InsertString("室外架空")
                            IsSame = True
                            If FPX(j).WireCore_Type = WIRE_CORE_COPPER Then '铜芯
                                fWordApp.InsertString("铜芯导线按机械强度的最小截面为" & fmin_Wire_Ac & "mm")
                                If FPX(j).Wire.Area >= fmin_Wire_Ac Then
                                    IsSame = True
                                Else
                                    IsSame = False
                                End If
                            Else
                                fWordApp.InsertString("铝芯导线按机械强度的最小截面为" & fmin_Wire_Aa & "mm")
                                If FPX(j).Wire.Area >= fmin_Wire_Aa Then
                                    IsSame = True
                                Else
                                    IsSame = False
                                End If
                            End If
                            fWordApp.SetUpNoteFont()
                            fWordApp.InsertString("2")
                            fWordApp.SetDefault()
                            If IsSame Then
                                fWordApp.InsertLineString("，能够满足使用要求。")
                            Else
                                fWordApp.InsertLineString("，不能够满足使用要求。")
                            End If
                        ElseIf FPX(j).WireFS_Type = WIRE_FS_PIPE_STEEL Then '2 --穿钢管埋地敷设
                            fWordApp.InsertString("，穿管直径为" & FPX(j).TaoDia & "mm")
                            fWordApp.InsertLineString("，穿焊接钢管时其安全载流量为" & CInt(FPX(j).fWireI / Kt * 100) / 100 & "A。")
                        Else '3, --穿硬塑料管埋地敷设
                            fWordApp.InsertString("，穿管直径为" & FPX(j).TaoDia & "mm")
                            fWordApp.InsertLineString("，穿硬塑料管时其安全载流量为" & CInt(FPX(j).fWireI / Kt * 100) / 100 & "A。")
                        End If
                    ElseIf FPX(j).WireType = WIRETYPE_CABLE Then '2, --电缆线
                        If FPX(j).CableFS_Type = CABLE_FS_AIR Then '1, --空气明敷
                            fWordApp.InsertString("，空气明敷时其安全载流量为" & CInt(FPX(j).fWireI / Kt * 100) / 100 & "A。")
                            fWordApp.InsertString("室外架空")
                            IsSame = True
                            If FPX(j).WireCore_Type = WIRE_CORE_COPPER Then '铜芯
                                fWordApp.InsertString("铜芯电缆线按机械强度的最小截面为" & fmin_Wire_Ac & "mm")
                                If FPX(j).Cable.AreaX >= fmin_Wire_Ac Then
                                    IsSame = True
                                Else
                                    IsSame = False
                                End If
                            Else
                                fWordApp.InsertString("铝芯电缆线按机械强度的最小截面为" & fmin_Wire_Aa & "mm")
                                If FPX(j).Cable.AreaX >= fmin_Wire_Aa Then
                                    IsSame = True
                                Else
                                    IsSame = False
                                End If
                            End If
                            fWordApp.SetUpNoteFont()
                            fWordApp.InsertString("2")
                            fWordApp.SetDefault()
                            If IsSame Then
                                fWordApp.InsertLineString("，能够满足使用要求。")
                            Else
                                fWordApp.InsertLineString("，不能够满足使用要求。")
                            End If
                        Else ' 2, --埋地敷设
                            fWordApp.InsertLineString("，埋地敷设时其安全载流量为" & CInt(FPX(j).fWireI / Kt * 100) / 100 & "A。")
                        End If
                    End If

                    '// 分配箱开关选择

                    MySw = "未选择"
                    MyCre = "未选择"
                    MySw = FPX(j).Switch.Name
                    MyCre = FPX(j).Switch.Iz
                    fWordApp.InsertLineString("iii)选择电气设备")
                    fWordApp.InsertString("选择分配箱进线开关为" & MySw & "，其脱扣器整定电流值为I")
                    fWordApp.SetDownNoteFont()
                    fWordApp.InsertString("r")
                    fWordApp.SetDefault()
                    fWordApp.InsertLineString(" = " & MyCre & "A。")
                    ' The inlet leakage protector is named only when the owning main box's
                    ' CreClass is CRE_2 or CRE_3.
                    If ZPX(GX(FPX(j).GXID).ZPXID).CreClass = CRE_2 Or ZPX(GX(FPX(j).GXID).ZPXID).CreClass = CRE_3 Then
                        fWordApp.InsertLineString("漏电保护器为" & FPX(j).Creep_Prot.Name & "。")
                    End If

                    fWordApp.InsertLineString("")
                    j1 = j1 + 1
                End If
            Next

            If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
                WaitForm1.pg.PerformStep()
                Application.DoEvents()
            End If

            ' The last item of the section covers the trunk line's own conductor and outgoing
            ' switch, and j1 still carries on from the distribution-box items.
            fWordApp.InsertLineString("(" & j1 & ")" & GX(i).Name & "导线截面及出线开关的选择")

            '导线截面
            fWordApp.InsertLineString("i)选择导线截面")
            '按安全载流量
            fWordApp.InsertLineString("按导线安全载流量：")
            fWordApp.InsertString("K")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("x")
            fWordApp.SetDefault()
            fWordApp.InsertLineString(" = " & MyFloatToStr(GX(i).Kx) & "，Cosφ = " & MyFloatToStr(GX(i).Cosin_Fai))
            fWordApp.InsertString("I")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("js")
            fWordApp.SetDefault()
            fWordApp.InsertString(" =" & 1.1 & "× K")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("x")
            fWordApp.SetDefault()
            fWordApp.InsertString("×ΣP")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("e")
            fWordApp.SetDefault()
            fWordApp.InsertString("/(1.732×U")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("e")
            fWordApp.SetDefault()
            fWordApp.InsertString("×Cosφ) = ")
            ' GX(i).Pe is printed directly as ΣPe, with no per-group terms. The result shown is
            ' Ijs_T, and Ijs, when it differs, is explained on the next line.
            fWordApp.InsertLineString(1.1 & "×" & MyFloatToStr(GX(i).Kx) & "×" & MyFloatToStr(GX(i).Pe) & "/(1.732×" & MyFloatToStr(Uxi) & "×" & MyFloatToStr(GX(i).Cosin_Fai) & ") = " & MyFloatToStr(CInt((GX(i).Ijs_T) * 100) / 100) & "A")
            If GX(i).Ijs_T <> GX(i).Ijs Then
                fWordApp.InsertLineString("由于计算电流小于该干线下支线电流，所以取最大支线电流值：" & MyFloatToStr(CInt((GX(i).Ijs) * 100) / 100) & "A")
            End If

            '按允许电压降
            fWordApp.InsertLineString("按允许电压降：")
            fWordApp.InsertString("S")
            fWordApp.InsertString(" =" & 1.1 & "× K")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("x")
            fWordApp.SetDefault()
            fWordApp.InsertString("×Σ(PL)")
            fWordApp.InsertString("/C△U = ")
            fWordApp.InsertString(1.1 & "×" & MyFloatToStr(GX(i).Kx) & "×" & MyFloatToStr(GX(i).PL) & "/(")

            If GX(i).WireCore_Type = WIRE_CORE_COPPER Then
                fWordApp.InsertString(MyFloatToStr(Ct3)) '铜线
            Else
                fWordApp.InsertString(MyFloatToStr(Cl3)) '铝线
            End If
            fWordApp.InsertString("×" & MyFloatToStr(fDef_GX_deltaU * 100) & ") = " & MyFloatToStr(CInt((GX(i).S1) * 100) / 100) & "mm")
            fWordApp.SetUpNoteFont()
            fWordApp.InsertString("2")
            fWordApp.SetDefault()
            fWordApp.InsertLineString("")
            ' An empty sWire prints the not-selected marker in place of a conductor name.
            If GX(i).sWire = "" Then
                fWordApp.InsertString("选择未选择")
            Else
                fWordApp.InsertString("选择" & GX(i).sWire)
            End If

            ' Only an overhead wire or an open-air cable gets the mechanical minimum check, while
            ' buried options print their ampacity alone. IsSame is set on every path before it is
            ' read.
            If GX(i).WireType = WIRETYPE_LOW Then '1, -- 导线
                If GX(i).WireFS_Type = WIRE_FS_AIR Then '架空敷设
                    fWordApp.InsertString("，空气明敷时其安全载流量为" & CInt(GX(i).fWireI / Kt * 100) / 100 & "A。")
                    fWordApp.InsertString("室外架空")
                    If GX(i).WireCore_Type = WIRE_CORE_COPPER Then '铜芯
                        fWordApp.InsertString("铜芯导线按机械强度的最小截面为" & fmin_Wire_Ac & "mm")
                        If GX(i).Wire.Area >= fmin_Wire_Ac Then
                            IsSame = True
                        Else
                            IsSame = False
                        End If
                    Else
                        fWordApp.InsertString("铝芯导线按机械强度的最小截面为" & fmin_Wire_Aa & "mm")
                        If GX(i).Wire.Area >= fmin_Wire_Aa Then
                            IsSame = True
                        Else
                            IsSame = False
                        End If
                    End If
                    fWordApp.SetUpNoteFont()
                    fWordApp.InsertString("2")
                    fWordApp.SetDefault()
                    If IsSame Then
                        fWordApp.InsertLineString("，能够满足使用要求。")
                    Else
                        fWordApp.InsertLineString("，不能够满足使用要求。")
                    End If
                ElseIf GX(i).WireFS_Type = WIRE_FS_PIPE_STEEL Then '2 --穿钢管埋地敷设
                    fWordApp.InsertLineString("，穿焊接钢管时其安全载流量为" & CInt(GX(i).fWireI / Kt * 100) / 100 & "A。")
                Else '3, --穿硬塑料管埋地敷设
                    fWordApp.InsertLineString("，穿硬塑料管时其安全载流量为" & CInt(GX(i).fWireI / Kt * 100) / 100 & "A。")
                End If
            ElseIf GX(i).WireType = WIRETYPE_CABLE Then '2, --电缆线
                If GX(i).CableFS_Type = CABLE_FS_AIR Then '1, --空气明敷
                    fWordApp.InsertString("，空气明敷时其安全载流量为" & CInt(GX(i).fWireI / Kt * 100) / 100 & "A。")
                    fWordApp.InsertString("室外架空")
                    If GX(i).WireCore_Type = WIRE_CORE_COPPER Then '铜芯
                        fWordApp.InsertString("铜芯电缆线按机械强度的最小截面为" & fmin_Wire_Ac & "mm")
                        If GX(i).Cable.AreaX >= fmin_Wire_Ac Then
                            IsSame = True
                        Else
                            IsSame = False
                        End If
                    Else
                        fWordApp.InsertString("铝芯电缆线按机械强度的最小截面为" & fmin_Wire_Aa & "mm")
                        If GX(i).Cable.AreaX >= fmin_Wire_Aa Then
                            IsSame = True
                        Else
                            IsSame = False
                        End If
                    End If
                    fWordApp.SetUpNoteFont()
                    fWordApp.InsertString("2")
                    fWordApp.SetDefault()
                    If IsSame Then
                        fWordApp.InsertLineString("，能够满足使用要求。")
                    Else
                        fWordApp.InsertLineString("，不能够满足使用要求。")
                    End If
                Else ' 2, --埋地敷设
                    fWordApp.InsertLineString("，埋地敷设时其安全载流量为" & CInt(GX(i).fWireI / Kt * 100) / 100 & "A。")
                End If
            End If

            fWordApp.InsertLineString("ii)选择出线开关")
            fWordApp.InsertString(GX(i).Name & "出线开关选择" & GX(i).Switch.Name & "，其脱扣器整定电流值为I")
            fWordApp.SetDownNoteFont()
            fWordApp.InsertString("r")
            fWordApp.SetDefault()
            fWordApp.InsertLineString(" = " & GX(i).Switch.Iz & "A。")

        Next

        'Write 制图

        If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
            WaitForm1.pg.PerformStep()
            Application.DoEvents()
        End If

        fWordApp.SetTitle2()
        ' After the trunk-line loop, i equals iCur_Num_GX, so this heading continues the
        ' numbering. For example, three trunk lines use 3.7 to 3.9, and this heading becomes 3.10.
        fWordApp.InsertLineString("3." & i + 7 & " 绘制临时供电施工图")

        ' Num keeps that section number because i is reused by the next loop, so the layout
        ' section becomes 3.(Num + 1), for example 3.11.
        Num = i + 7

        For i = 0 To ZPX.Count - 1
            fWordApp.SetTitle3()
            fWordApp.InsertLineString(ZPX(i).Name & " - 供电系统图")
            ' The main-box diagram file is named from sCur_File_Name plus the box number counted
            ' from 1. The distribution-box files use the zero-based box and FPX indices, as in
            ' sCur_File_Name & "0-2.wmf". Each file that exists is inserted and then deleted, and
            ' a missing file leaves only the heading.
            sCur_WMF_Name1 = sCur_File_Name & (i + 1) & ".wmf"
            If Dir(sCur_WMF_Name1) <> "" Then
                fWordApp.InsertBmpFile(sCur_WMF_Name1)
                Kill(sCur_WMF_Name1)
            End If

            For j = 0 To iCur_Num_FPX - 1
                ' Only distribution boxes fed by trunk lines of box i are listed under that box's
                ' diagram.
                If GX(FPX(j).GXID).ZPXID = i Then
                    fWordApp.InsertLineString(FPX(j).Name & " - 供电系统图：")
                    sCur_WMF_Name2 = sCur_File_Name & i & "-" & j & ".wmf"
                    If Dir(sCur_WMF_Name2) <> "" Then
                        fWordApp.InsertBmpFile(sCur_WMF_Name2)
                        Kill(sCur_WMF_Name2)
                    End If
                End If
            Next
        Next

        '画布置图

        fWordApp.SetTitle2()
        fWordApp.InsertLineString("3." & Num + 1 & " 施工现场临时用电平面布置图")
        ' The layout picture is a fixed image from the Doc folder, followed by a note that it is
        ' only a schematic example.
        fWordApp.InsertBmpFile(My.Application.Info.DirectoryPath & "\Doc\布置图.jpg")
        fWordApp.InsertLineString("    (此图仅作施工现场临时用电布置示意，用户应根据实际工程自行编制)")
        '----------------------------------------------------------------
        '4 安全用电技术措施

        If WaitForm1.Visible Then
            WaitForm1.SetDescription("正在生成《第四章 安全用电技术措施》")
            ' Chapter four jumps the progress display to its final value of 100.
            WaitForm1.ProcessCommand(Nothing, 100)
        End If

        fWordApp.SetTitle1(False)
        fWordApp.InsertLineString("第四章 安全用电技术措施")
        ' Chapter four's body is copied whole from the template file yongdian.doc, and chapter
        ' five's body from fanghuo.doc.
        fWordApp.InsertTemplateFile("yongdian.doc")

        ' ----------------------------------------------------------------
        '5 安全用电防火措施
        If WaitForm1.Visible Then
            WaitForm1.SetDescription("正在生成《第五章 安全用电防火措施》")
            WaitForm1.pg.Position = 100
        End If

        fWordApp.SetTitle1(False)
        fWordApp.InsertLineString("第五章 安全用电防火措施")
        fWordApp.InsertTemplateFile("fanghuo.doc")
        '----------------------------------------------------------------
        '最后部分
        '
        If WaitForm1.Visible Then
            WaitForm1.SetDescription("正在生成《目录》")
            WaitForm1.ProcessCommand(Nothing, 100)
        End If
        ' The contents are inserted last so they cover every heading written above. GotoTheBegin
        ' then leaves the view at the start of the document.
        fWordApp.InsertContents()
        fWordApp.GotoTheBegin()
        Catch
            ' Terminate keeps Word open while IsWord is set, so the hidden Word is quit here (0 =
            ' wdDoNotSaveChanges).
            fWordApp.WordApp.Quit(0)
            ' Rethrowing passes the original exception on through WriteBook, so the preview and
            ' dirty-flag steps are skipped.
            Throw
        End Try
        ' Terminate is reached only when generation succeeded.
        fWordApp.Terminate()

        ' When IsWord is set, the finished document is shown in Word itself. Otherwise WriteBook
        ' opens the preview form instead.
        If IsWord Then
            fWordApp.WordApp.visible = True
        End If
    End Sub

End Module
