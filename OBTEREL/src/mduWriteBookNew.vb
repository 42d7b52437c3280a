' Builds the temporary-power design calculation report as a Word document with the Xceed DocX
' library. The content comes from the module-level ZPX, GX, FPX and EG data and the sCur_/fDef_
' settings. WriteOBTERELBookNew writes the chapters in order, and the small helpers below all
' write into the shared mDOC, always appending to whatever paragraph is currently last (mPara).
' Call order therefore matters: SetTitle1-3 or SetDefault picks the style, InsertString and script
' runs extend the open paragraph, and InsertLineString closes it by adding an empty body
' paragraph. Tables are later addressed by their position in mDOC.Tables, so they must be added in
' the order they are written. The document is saved only when every chapter completes, and is
' disposed whether or not writing succeeded.
Imports Xceed.Words.NET
Imports Xceed.Document.NET
Imports Microsoft.VisualBasic.Compatibility

Module mduWriteBookNew

    ''' <summary>
    ''' Document being built. WriteOBTERELBookNew creates it and every helper reads it, so the
    ''' helpers only work between the DocX.Create call and the Dispose in the Finally block.
    ''' </summary>
    Dim mDOC As DocX
    ''' <summary>
    ''' Current style choice, overwritten by SetDefault and SetTitle1-3; InsertString and
    ''' InsertLineString copy only its StyleName onto the paragraph they append to.
    ''' </summary>
    Dim mFormat As New Formatting()
    ''' <summary>
    ''' Public entry point that delegates to the private report writer.
    ''' </summary>
    Public Sub WriteBookNew()
        Call WriteOBTERELBookNew()
    End Sub
    ''' <summary>
    ''' 输出临时用电设计计算书
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WriteOBTERELBookNew()

        Dim bikaihe As Boolean
        Dim barrangeshu As Boolean
        Dim i, j, m, n, p As Short
        ' One flag per EG index. The per-group section uses it to mark EG entries already covered
        ' by an earlier entry of the same FPX and GroupID; it covers EG indices 0 to 999.
        Dim bSelect(0 To 999) As Boolean
        Dim q As Short
        Dim uuSum, nextmk As Single
        Dim kua As Short
        Dim caa As Single
        Dim EGCount, kzfh As Integer
        Dim dd As Double
        Dim uu As Single

        ' Distinct devices per ZPX for the 3.2 statistics table; NumList holds the summed unit
        ' count at the same index.
        Dim DList As New List(Of mduData.dDevice)
        Dim NumList As New List(Of Short)

        '创建新的DOC文档
        mDOC = DocX.Create(sCur_RTF_Name, DocumentTypes.Document)

        ' The template is read from the Doc folder beside the executable and supplies the
        ' bookmarks that are filled next.
        mDOC.ApplyTemplate(My.Application.Info.DirectoryPath & "\Doc\TmpBook.dotx")

        Dim anxishu As Single
        ' Multiplier for the fuse remark in each EG item: 1.5 when iDef_EGFS_Type is 1, otherwise
        ' 2.5. A fuse rated above this multiple of the EG's Ijs gets an extra remark.
        If iDef_EGFS_Type = 1 Then
            anxishu = 1.5
        Else
            anxishu = 2.5
        End If

        ' All content writing is inside this Try. Any exception stops the report, shows its
        ' message and skips the Save at the end.
        Try
            Dim Num_EG As Short  '干线下每层用电设备的台数
            Dim iD As Boolean
            Dim giS As Single
            Dim upss As String
            Dim dvc As dDevice

            Dim r_NumList As Short
            Dim nStart_Row As Short
            Dim nEnd_Row As Short
            Dim Num_Row As Short
            Dim nEndCol, nEndRow As Short

            Dim nFile_Name, sFile_Name As String


            ' Cover fields are filled by bookmark name at the given font size; InsertBookMark
            ' skips a name the template lacks without an error.
            Call InsertBookMark("ProjName", sCur_PRJ_Name, 22)
            Call InsertBookMark("PrepareCompany", sCur_PrepareCompany, 16)
            Call InsertBookMark("Preparer", sCur_Preparer, 16)

            ' Progress reporting is only touched while the wait form is shown, so the report can
            ' also be produced without it.
            If WaitForm1.Visible Then
                WaitForm1.SetDescription("正在生成《第一章 工程概况》")
                WaitForm1.pg.Position = 5
                WaitForm1.Refresh()
            End If

            ' The heading style must be chosen before the text is inserted, because the insert
            ' helpers apply whatever style is current at the time of the call.
            Call SetTitle1()

            Call InsertLineString("第一章 工程概况")

            Call SetTitle2()

            Call InsertLineString("1.1 工程信息")
            Call SetDefault()

            Call InsertLineString("工程名称：" & sCur_PRJ_Name)
            Call InsertLineString("工程地址：" & sCur_PRJ_Address)
            Call InsertLineString("结构类型：" & sCur_StructType)
            Call InsertLineString("计划工期：" & sCur_PlanTimeLimit)
            Call InsertLineString("施工面积：" & sCur_Area)
            Call InsertLineString("总高度：" & sCur_TotalHeight)
            Call InsertLineString("层数：" & sCur_Layers)
            Call InsertLineString("标准层高：" & sCur_NormalHeight)

            Call SetTitle2()
            Call InsertLineString("1.2 临电概况")
            Call SetDefault()

            Dim ZTS As String
            ' Transformer rating text for the overview sentence below, which also prints
            ' iCur_Num_GX as the number of lines.
            ZTS = MyFloatToStr(fDef_ZTrans_Sjs)

            Call InsertLineString("    本工程施工现场临时用电总电源由建设单位提供，一台" & ZTS & " KVA的变压器，从变压器引入施工现场的总配箱，再从总配箱引出共" & iCur_Num_GX & "条干线到各个分配电箱，最后由各分配电箱引出分线到各开关箱，为整个施工现场供电。施工现场临时用电配电线路按照国家相关规范要求以及现场场地的实际情况进行敷设。")

            If WaitForm1.Visible Then
                WaitForm1.SetDescription("正在生成《第二章 编制依据》")
                WaitForm1.pg.Position += 1
                WaitForm1.Refresh()
            End If

            Call SetTitle1()
            Call InsertLineString("第二章 编制依据")
            Call SetDefault()
            Call InsertLineString("1、《建筑与市政工程施工现场临时用电安全技术标准》JGJ46-2024")
            Call InsertLineString("2、《建筑工程施工现场供电安全规范》GB50194-2014")
            Call InsertLineString("3、《低压配电设计规范》GB50054-2011")
            Call InsertLineString("4、《通用用电设备配电设计规范》GB50055-2011")
            Call InsertLineString("5、《供配电系统设计规范》GB50052-2009")
            Call InsertLineString("6、《建筑施工安全检查标准》JGJ59-2011")
            Call InsertLineString("7、《建筑施工计算手册》")

            If WaitForm1.Visible Then
                WaitForm1.SetDescription("正在生成《第三章 设计配电系统和装置》")
                WaitForm1.pg.Position += 1
                WaitForm1.Refresh()
            End If

            Call SetTitle1()
            Call InsertLineString("第三章 设计配电系统和装置")

            Call SetTitle2()
            Call InsertLineString("3.1 现场勘探及初步设计")
            Call SetDefault()
            Call InsertLineString("(1) 本工程所在施工现场范围内无各种埋地管线。")
            ' The count of ZPX entries is printed as the number of main boxes.
            Call InsertLineString("(2) 现场采用380V低压供电，设" & ZPX.Count & "个配电总箱，内有计量设备，采用TN-S系统供电。")
            ' Item (3) is one long paragraph built from many InsertString pieces: each ZPX's
            ' incoming line, then each GX, then each FPX, and finally a closing clause.
            Call InsertString("(3) 根据施工现场用电设备布置情况，")
            For i = 0 To ZPX.Count - 1
                Call InsertString(ZPX(i).Name & "进线采用")
                ' Wording depends first on WireType (wire or cable) and then on the laying method;
                ' a WireType that is neither adds no laying text.
                If ZPX(i).WireType = WIRETYPE_LOW Then  '当前所选的是导线
                    If ZPX(i).WireFS_Type = WIRE_FS_AIR Then
                        '导线架空敷设
                        Call InsertString("导线架空敷设，")
                    ElseIf ZPX(i).WireFS_Type = WIRE_FS_PIPE_STEEL Then
                        '导线埋地敷设
                        Call InsertString("导线穿钢管埋地敷设，")
                    Else
                        '导线穿硬塑料管埋地敷设
                        Call InsertString("导线穿硬塑料管埋地敷设，")
                    End If

                ElseIf ZPX(i).WireType = WIRETYPE_CABLE Then  '当前所选的是电缆
                    If ZPX(i).CableFS_Type = CABLE_FS_AIR Then
                        '电缆线空气明敷
                        Call InsertString("电缆线空气明敷，")
                    Else
                        '电缆线埋地敷设
                        Call InsertString("电缆线埋地敷设，")
                    End If

                End If
            Next

            ' Each GX piece except the first starts with a full-width comma; the first follows the
            ' ZPX text, which already ends with one.
            For i = 0 To iCur_Num_GX - 1

                If i <> 0 Then
                    Call InsertString("，" & GX(i).Name & "采用")
                Else
                    Call InsertString("" & GX(i).Name & "采用")
                End If
                If GX(i).WireType = WIRETYPE_LOW Then  '当前所选的是导线
                    If GX(i).WireFS_Type = WIRE_FS_AIR Then
                        '导线架空敷设
                        Call InsertString("导线架空敷设")
                    ElseIf GX(i).WireFS_Type = WIRE_FS_PIPE_STEEL Then
                        '导线埋地敷设
                        Call InsertString("导线穿钢管埋地敷设")
                    Else
                        '导线穿硬塑料管埋地敷设
                        Call InsertString("导线穿硬塑料管埋地敷设")
                    End If
                ElseIf GX(i).WireType = WIRETYPE_CABLE Then  '当前所选的是电缆
                    If GX(i).CableFS_Type = CABLE_FS_AIR Then
                        '电缆线空气明敷
                        Call InsertString("电缆线空气明敷")
                    Else
                        '电缆线埋地敷设
                        Call InsertString("电缆线埋地敷设")
                    End If
                End If
            Next

            '干线下分配箱

            For i = 0 To iCur_Num_FPX - 1
                ' FPX pieces always start with a comma because they follow the GX text.
                Call InsertString("，" & FPX(i).Name & "采用")
                If FPX(i).WireType = WIRETYPE_LOW Then
                    '当前所选的是导线
                    If FPX(i).WireFS_Type = WIRE_FS_AIR Then
                        '导线架空敷设
                        Call InsertString("导线架空敷设")
                    ElseIf FPX(i).WireFS_Type = WIRE_FS_PIPE_STEEL Then
                        '导线穿管敷设
                        Call InsertString("导线穿钢管埋地敷设")
                    Else
                        '导线穿硬塑料管敷设
                        Call InsertString("导线穿硬塑料管埋地敷设")
                    End If

                ElseIf FPX(i).WireType = WIRETYPE_CABLE Then
                    '当前所选的是电缆
                    If FPX(i).CableFS_Type = CABLE_FS_AIR Then
                        '电缆线空气明敷
                        Call InsertString("电缆线空气明敷")
                    Else
                        '电缆线埋地敷设
                        Call InsertString("电缆线埋地敷设")
                    End If
                End If
            Next

            Call InsertString(",布置位置及线路走向参见临时配电系统图及现场平面图，采用三级或多级配电系统、TN-S接零保护及二级或多级漏电保护系统，确保施工现场临时用电安全。")

            ' Empty text just closes the item (3) paragraph.
            Call InsertLineString("")

            ' PerformStep is skipped once Position is within five of Maximum, so these steps never
            ' fill the bar before the last chapters set it to 100. DoEvents lets the form repaint
            ' during the long run.
            If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
                WaitForm1.SetDescription("正在生成《第四章 临时用电设计》 4.2")
                WaitForm1.pg.PerformStep()
                Application.DoEvents()
            End If

            Call SetTitle2()
            Call InsertLineString("3.2 施工现场用电量统计表")

            ' One statistics table per ZPX. An EG entry belongs to ZPX i when its chain leads
            ' there: EG.FPXID into FPX, FPX.GXID into GX, then GX.ZPXID.
            For i = 0 To ZPX.Count - 1
                '计算每个配电箱下每个组下的统计表
                '先求每个配电箱下有多少行
                Call SetTitle3()
                Call InsertString("3.2." & i + 1 & " " & ZPX(i).Name & "统计表")

                q = 0
                uuSum = 0
                ' The lists are rebuilt for every ZPX, and q counts their entries.
                NumList.Clear()
                DList.Clear()
                For j = 0 To iCur_Num_EG - 1
                    If GX(FPX(EG(j).FPXID).GXID).ZPXID = i Then
                        bikaihe = False
                        If q > 0 Then
                            For m = 0 To q - 1
                                ' An EG entry that matches an existing row on both Name and Pe
                                ' only adds its Num; the same name with a different Pe makes a new
                                ' row. For example, two entries for one device at 5.5 with Num 2
                                ' and 3 give a single row with count 5.
                                If DList(m).Name = EG(j).Device.Name And DList(m).Pe = EG(j).Device.Pe Then

                                    bikaihe = True
                                    NumList(m) += EG(j).Num
                                End If
                            Next
                        End If

                        If bikaihe = False Then
                            ' A new row takes Name, Pe, sPe, Cosin_Fai, Jc and Jc1 from the EG's
                            ' device, and its Num goes into NumList at the same index.
                            dvc = New dDevice
                            Dim num0 As Short
                            num0 = 0
                            dvc.Name = EG(j).Device.Name
                            dvc.Pe = EG(j).Device.Pe
                            dvc.sPe = EG(j).Device.sPe
                            dvc.Cosin_Fai = EG(j).Device.Cosin_Fai
                            dvc.Jc = EG(j).Device.Jc
                            dvc.Jc1 = EG(j).Device.Jc1

                            DList.Add(dvc)
                            num0 = EG(j).Num
                            NumList.Add(num0)
                            q += 1
                        End If
                    End If
                Next
                ' The table has a header row, q device rows and a total row. Its six columns match
                ' the six widths set in InsertTable.
                EGCount = q + 2
                kzfh = 6
                Call InsertTable(EGCount, kzfh)

                '表头
                Call WritCellText(i, 0, 0, "序号")
                ' Table index i is valid because these are the first tables added to mDOC, so the
                ' i-th ZPX's table is mDOC.Tables(i). Any table already in the document would
                ' shift every index.
                Call WritCellText(i, 0, 1, "设备名称")
                Call WritCellText(i, 0, 2, "铭牌功率(kW)")
                Call WritCellText(i, 0, 3, "安装功率(kW)")
                Call WritCellText(i, 0, 4, "数量")
                Call WritCellText(i, 0, 5, "合计功率(kW)")
                ' Device rows occupy table rows 1 to q. j starts at 2 so that j - 1 is both the
                ' row and the printed number, and j - 2 is the list index.
                For j = 2 To q + 1
                    Call WritCellText(i, j - 1, 0, j - 1)
                    Call WritCellText(i, j - 1, 1, DList(j - 2).Name)
                    ' For devices rated in kVA, the nameplate column shows Pe / Cosin_Fai with a
                    ' kVA suffix; for example, Pe 8 with Cosin_Fai 0.8 prints 10.00kVA.
                    If DList(j - 2).sPe = "kVA" Then
                        Call WritCellText(i, j - 1, 2, VB6.Format(DList(j - 2).Pe / DList(j - 2).Cosin_Fai, "0.00") & "kVA")
                    Else
                        Call WritCellText(i, j - 1, 2, VB6.Format(DList(j - 2).Pe, "0.00"))
                    End If
                    ' Installed power converts Pe from duty ratio Jc to Jc1 by the square root of
                    ' their ratio, then rounds to two decimals with CInt(x*100)/100. For example,
                    ' Pe 10, Jc 0.25 and Jc1 1 give 10 × 0.5 = 5.00.
                    If DList(j - 2).Jc <> DList(j - 2).Jc1 Then
                        uu = DList(j - 2).Pe * System.Math.Sqrt(DList(j - 2).Jc / DList(j - 2).Jc1)
                        uu = CInt(uu * 100) / 100
                    Else
                        uu = DList(j - 2).Pe
                    End If
                    Call WritCellText(i, j - 1, 3, MyFloatToStr(uu))
                    Call WritCellText(i, j - 1, 4, NumList(j - 2))
                    Call WritCellText(i, j - 1, 5, MyFloatToStr(uu * NumList(j - 2)))
                    ' The total adds each row's product rounded to two decimals with Math.Round,
                    ' not the unrounded products.
                    uuSum = uuSum + Math.Round(uu * CSng(NumList(j - 2)), 2)
                Next
                ' The last row holds its sequence number, the label and the sum in column 5 only.
                Call WritCellText(i, q + 1, 0, q + 1)
                Call WritCellText(i, q + 1, 1, "合计")
                Call WritCellText(i, q + 1, 5, uuSum)

            Next

            If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
                WaitForm1.SetDescription("正在生成《第四章 临时用电设计》 4.3")
                WaitForm1.pg.PerformStep()
                Application.DoEvents()
            End If

            Call SetTitle2()
            Call InsertLineString("3.3 供电系统结构表")

            ' One structure table per ZPX. Column 0 holds the ZPX name; columns 1 to 4 hold its
            ' GX, FPX, switch boxes and devices.
            For i = 0 To ZPX.Count - 1
                Call SetTitle3()
                Call InsertString("3.3." & i + 1 & " " & ZPX(i).Name & "结构表")

                nStart_Row = 1
                nEnd_Row = 1
                Num_Row = 1
                ' Despite its name, nEndRow is a table index. The ZPX.Count statistics tables come
                ' first, so this ZPX's structure table sits at ZPX.Count + i.
                nEndRow = ZPX.Count + i
                ' Num_EG of this ZPX is recounted here. The 3.4 summary later uses it for its item
                ' number.
                ZPX(i).Num_EG = 0

                For j = 0 To iCur_Num_EG - 1
                    If GX(FPX(EG(j).FPXID).GXID).ZPXID = i Then
                        ZPX(i).Num_EG += 1
                    End If
                Next

                ' There is one row per EG under this ZPX plus one per GX without an FPX
                ' (Num_GXNoFPX). The count is at least 1, so the table is never empty.
                nEndCol = ZPX(i).Num_EG
                nEndCol += ZPX(i).Num_GXNoFPX

                If nEndCol = 0 Then nEndCol = 1
                Call InsertStructTable(nEndCol, 5)
                '总配箱名
                Call WritCellText(nEndRow, 0, 0, ZPX(i).Name)

                '将属于同一个总箱的干线填入
                For j = 0 To iCur_Num_GX - 1
                    ' Num_Row is a 1-based cursor for the next free row, and rows are written at
                    ' Num_Row - 1. nStart_Row remembers where this GX began, so its cell can be
                    ' merged down afterwards.
                    If GX(j).ZPXID = i Then
                        Call WritCellText(nEndRow, Num_Row - 1, 1, GX(j).Name)
                        nStart_Row = Num_Row
                        '没有分配箱
                        If GX(j).Num_FPX = 0 Then
                            ' A GX with no FPX still takes one row for its name.
                            Num_Row = Num_Row + 1


                        Else

                            For p = 0 To iCur_Num_FPX - 1
                                If FPX(p).GXID = j Then
                                    Call WritCellText(nEndRow, Num_Row - 1, 2, FPX(p).Name)
                                    nEnd_Row = Num_Row

                                    ' Each EG of FPX p fills columns 3 and 4 of one row and
                                    ' advances the cursor.
                                    For r_NumList = 0 To iCur_Num_EG - 1
                                        If EG(r_NumList).FPXID = p Then
                                            Call WritCellText(nEndRow, Num_Row - 1, 3, EG(r_NumList).Device.Name & "开关箱")
                                            Call WritCellText(nEndRow, Num_Row - 1, 4, EG(r_NumList).Device.Name)
                                            Num_Row = Num_Row + 1

                                        End If
                                    Next
                                    ' An FPX cell that spans several rows is merged down. For
                                    ' example, starting at Num_Row 2 with three EG entries,
                                    ' Num_Row ends at 5 and rows 1 to 3 of column 2 are merged.
                                    If Num_Row - nEnd_Row > 1 Then
                                        Call MergeCell(nEndRow, nEnd_Row - 1, 2, Num_Row - nEnd_Row - 1)
                                    End If

                                End If
                            Next


                        End If

                        ' The same merge is applied to the GX cell, covering every row its FPX
                        ' entries used.
                        If Num_Row - nStart_Row > 1 Then
                            Call MergeCell(nEndRow, nStart_Row - 1, 1, Num_Row - nStart_Row - 1)
                        End If


                    End If


                Next
                ' The ZPX name cell in column 0 is merged across the whole table.
                If nEndCol > 1 Then
                    Call MergeCell(nEndRow, 0, 0, nEndCol - 1)
                End If

            Next

            If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
                WaitForm1.SetDescription("正在生成《第四章 临时用电设计》 4.4")
                WaitForm1.pg.PerformStep()
                Application.DoEvents()
            End If

            Call SetTitle2()
            Call InsertLineString("3.4 确定用电负荷")

            ' Load section per ZPX: for each EG, Kx, Cosφ and tgφ, an optional duty-ratio
            ' conversion, then Pjs and Qjs, followed by the totals. Pjs, Qjs, Sjs and the currents
            ' are read from the data; this code only formats them.
            For i = 0 To ZPX.Count - 1
                Call SetTitle3()
                Call InsertLineString("3.4." & i + 1 & " " & ZPX(i).Name & "用电负荷")
                Call SetDefault()

                ' EG items are numbered from 1 regardless of the EG index. The summary item after
                ' them uses ZPX(i).Num_EG + 1, which relies on the count made in the 3.3 loop.
                Num_EG = 1
                For j = 1 To iCur_Num_EG
                    If GX(FPX(EG(j - 1).FPXID).GXID).ZPXID = i Then
                        Call InsertLineString("(" & Num_EG & ")" & EG(j - 1).Device.Name & "组")
                        Num_EG += 1

                        ' tgφ comes from Cosφ as sqrt(1/cos² - 1), rounded to two decimals; for
                        ' example, Cosφ 0.6 gives sqrt(1.778) = 1.33.
                        nextmk = Math.Sqrt(1 / EG(j - 1).Device.Cosin_Fai / EG(j - 1).Device.Cosin_Fai - 1)
                        nextmk = CInt(nextmk * 100) / 100

                        Call InsertString("K")
                        ' A subscript is appended as a separate run on the last paragraph between
                        ' InsertString calls, so each formula is assembled piece by piece in
                        ' exactly this order.
                        mPara.Append("x").Script(Script.subscript)
                        Call InsertLineString(" = " & MyFloatToStr(EG(j - 1).Device.Kx) & "，Cosφ = " & MyFloatToStr(EG(j - 1).Device.Cosin_Fai) & "，tgφ = " & nextmk)

                        ' Effective power for Num units. When Jc equals Jc1 the root is 1, so this
                        ' is Num × Pe. For example, 2 units of Pe 10 converted from Jc 0.25 to Jc1
                        ' 1 give 10.00.
                        uu = EG(j - 1).Num * EG(j - 1).Device.Pe * Math.Sqrt(EG(j - 1).Device.Jc / EG(j - 1).Device.Jc1)
                        uu = CInt(uu * 100) / 100

                        ' The conversion lines are printed only when the duty ratios differ. Jc
                        ' and Jc1 are printed multiplied by 100 as percentages.
                        If EG(j - 1).Device.Jc <> EG(j - 1).Device.Jc1 Then
                            Call InsertString("将J")
                            mPara.Append("c").Script(Script.subscript)
                            Call InsertString(" = " & EG(j - 1).Device.Jc * 100 & "%统一换算到J")
                            mPara.Append("c1").Script(Script.subscript)
                            Call InsertLineString(" = " & EG(j - 1).Device.Jc1 * 100 & "%的额定容量")
                            Call InsertString("P")
                            mPara.Append("e").Script(Script.subscript)
                            Call InsertString(" = n×(J")
                            mPara.Append("c").Script(Script.subscript)
                            Call InsertString("/J")
                            mPara.Append("c1").Script(Script.subscript)
                            Call InsertString(")")
                            mPara.Append("1/2").Script(Script.superscript)
                            Call InsertString("×P")
                            mPara.Append("n").Script(Script.subscript)
                            Call InsertString(" = " & EG(j - 1).Num & "×(" & MyFloatToStr(EG(j - 1).Device.Jc) & "/" & MyFloatToStr(EG(j - 1).Device.Jc1) & ")")
                            mPara.Append("1/2").Script(Script.superscript)
                            Call InsertLineString("×" & MyFloatToStr(EG(j - 1).Device.Pe) & " = " & MyFloatToStr(uu) & "kW")
                        End If


                        Call InsertString("P")
                        mPara.Append("js").Script(Script.subscript)
                        Call InsertString(" = K")
                        mPara.Append("x").Script(Script.subscript)
                        Call InsertString("×P")
                        mPara.Append("e").Script(Script.subscript)
                        ' Each value in the formula is rounded to two decimals on its own, so the
                        ' printed product and the printed result can differ in the last digit.
                        Call InsertLineString(" = " & MyFloatToStr(EG(j - 1).Device.Kx) & "× " & MyFloatToStr(uu) & " = " & MyFloatToStr(CInt(EG(j - 1).Pjs * 100) / 100) & "kW")


                        Call InsertString("Q")
                        mPara.Append("js").Script(Script.subscript)
                        Call InsertString(" = P")
                        mPara.Append("js").Script(Script.subscript)
                        Call InsertString("×tgφ")
                        Call InsertLineString(" = " & MyFloatToStr(CInt(EG(j - 1).Pjs * 100) / 100) & "× " & nextmk & " = " & MyFloatToStr(CInt(EG(j - 1).Qjs * 100) / 100) & "kVar")


                    End If
                Next

                '总结
                Call InsertString("(" & ZPX(i).Num_EG + 1 & ")总的计算负荷计算，干线同期系数取 K")
                mPara.Append("x").Script(Script.subscript)
                Call InsertLineString(" = " & MyFloatToStr(ZPX(i).Kx))

                Call InsertLineString("总的有功功率")
                Call InsertString("P")
                mPara.Append("js").Script(Script.subscript)
                Call InsertString(" = " & 1.1 & "×K")
                mPara.Append("x").Script(Script.subscript)
                Call InsertString("×ΣP")
                mPara.Append("js").Script(Script.subscript)
                Call InsertLineString(" = " & 1.1 & "×" & MyFloatToStr(ZPX(i).Kx) & "×(")


                ' iD stays false until the first matching EG is written, so only the later terms
                ' get a leading plus sign. The sum lists Pjs for every EG under this ZPX.
                iD = False
                For j = 0 To iCur_Num_EG - 1
                    If GX(FPX(EG(j).FPXID).GXID).ZPXID = i Then
                        If iD Then
                            Call InsertString("+" & MyFloatToStr(CInt(EG(j).Pjs * 100) / 100))
                        Else
                            Call InsertString(MyFloatToStr(CInt(EG(j).Pjs * 100) / 100))
                            iD = True
                        End If
                    End If
                Next

                Call InsertLineString(") = " & MyFloatToStr(CInt(ZPX(i).Pjs * 100) / 100) & "kW")

                '无功功率
                Call InsertLineString("总的无功功率")
                Call InsertString("Q")
                mPara.Append("js").Script(Script.subscript)
                Call InsertString(" =" & 1.1 & "×K")
                mPara.Append("x").Script(Script.subscript)
                Call InsertString("×ΣQ")
                mPara.Append("js").Script(Script.subscript)
                Call InsertLineString(" = " & 1.1 & "×" & MyFloatToStr(ZPX(i).Kx) & "×(")

                ' The same term listing is repeated for Qjs.
                iD = False
                For j = 0 To iCur_Num_EG - 1
                    If GX(FPX(EG(j).FPXID).GXID).ZPXID = i Then
                        If iD Then
                            Call InsertString("+" & MyFloatToStr(CInt(EG(j).Qjs * 100) / 100))
                        Else
                            Call InsertString(MyFloatToStr(CInt(EG(j).Qjs * 100) / 100))
                            iD = True
                        End If
                    End If
                Next

                Call InsertLineString(") = " & MyFloatToStr(CInt(ZPX(i).Qjs * 100) / 100) & "kVar")

                Call InsertLineString("总的视在功率")
                ' Apparent power is shown as (Pjs² + Qjs²) raised to 1/2 with superscripts; the
                ' result printed is ZPX.Sjs.
                Call InsertString("S")
                mPara.Append("js").Script(Script.subscript)
                Call InsertString(" = (P")
                mPara.Append("js").Script(Script.subscript)
                mPara.Append("2").Script(Script.superscript)
                Call InsertString("+Q")
                mPara.Append("js").Script(Script.subscript)
                mPara.Append("2").Script(Script.superscript)
                Call InsertString(")")
                mPara.Append("1/2").Script(Script.superscript)
                Call InsertString(" = (" & MyFloatToStr(CInt(ZPX(i).Pjs * 100) / 100))
                mPara.Append("2").Script(Script.superscript)
                Call InsertString("+" & MyFloatToStr(CInt(ZPX(i).Qjs * 100) / 100))
                mPara.Append("2").Script(Script.superscript)
                Call InsertString(")")
                mPara.Append("1/2").Script(Script.superscript)
                Call InsertLineString(" = " & MyFloatToStr(CInt(ZPX(i).Sjs * 100) / 100) & "kVA")

                Call InsertLineString("总的计算电流计算")
                Call InsertString("I")
                mPara.Append("js").Script(Script.subscript)
                Call InsertString(" = S")
                mPara.Append("js").Script(Script.subscript)
                Call InsertString("/(1.732×U")
                mPara.Append("e").Script(Script.subscript)
                Call InsertString(") = ")
                ' The current is shown as Sjs / (1.732 × Uxi), with Uxi in the Ue position; the
                ' printed result is the stored Ijs_T.
                Call InsertLineString(MyFloatToStr(CInt(ZPX(i).Sjs * 100) / 100) & "/(1.732×" & MyFloatToStr(Uxi) & ") = " & MyFloatToStr(CInt(ZPX(i).Ijs_T * 100) / 100) & "A")

                ' Ijs is the value carried into section 3.6. When it differs from Ijs_T, a
                ' sentence states that the largest GX current is used instead.
                If ZPX(i).Ijs_T <> ZPX(i).Ijs Then
                    Call InsertLineString("由于总配线计算电流小于其干线电流值，所以取干线最大电流值：" & MyFloatToStr(CInt(ZPX(i).Ijs * 100) / 100) & "A")
                End If

            Next

            If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
                WaitForm1.SetDescription("正在生成《第四章 临时用电设计》 4.5")
                WaitForm1.pg.PerformStep()
                Application.DoEvents()
            End If

            Call SetTitle2()
            Call InsertLineString("3.5 选择变压器")
            Call SetDefault()
            ' Only ZPX(0).Trans is checked. It passes when Trans.Sjs is at least the rounded
            ' fDef_ZTrans_Sjs times fDef_TransZR; the text from MyFloatToStr is turned back into a
            ' number by the multiplication. For example, 400 against 315 × 1.2 = 378 passes.
            If ZPX(0).Trans.Sjs >= CInt(fDef_ZTrans_Sjs * 100) / 100 * MyFloatToStr(fDef_TransZR) Then
                Call InsertLineString("    根据计算的总的视在功率选择" & ZPX(0).Trans.Name & "型三相电力变压器，它的容量为" & MyFloatToStr(ZPX(0).Trans.Sjs) & "kVA≥" & MyFloatToStr(CInt(fDef_ZTrans_Sjs * 100) / 100) & "kVA×" & MyFloatToStr(fDef_TransZR) & "(增容系数)能够满足使用要求，其高压侧电压为" & MyFloatToStr(ZPX(0).Trans.Vh) & "kV同施工现场外的高压架空线路的电压级别一致。")
            Else
                Call InsertLineString("    根据计算的总的视在功率选择" & ZPX(0).Trans.Name & "型三相电力变压器，它的容量为" & MyFloatToStr(ZPX(0).Trans.Sjs) & "kVA<" & MyFloatToStr(CInt(fDef_ZTrans_Sjs * 100) / 100) & "kVA×" & MyFloatToStr(fDef_TransZR) & "(增容系数)不能够满足使用要求，其高压侧电压为" & MyFloatToStr(ZPX(0).Trans.Vh) & "kV同施工现场外的高压架空线路的电压级别一致。")
            End If

            If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
                WaitForm1.SetDescription("正在生成《第四章 临时用电设计》 4.6")
                WaitForm1.pg.PerformStep()
                Application.DoEvents()
            End If

            Call SetTitle2()
            Call InsertLineString("3.6 选择总箱的进线截面及进线开关")

            ' Incoming line of each ZPX: the current from 3.4, the section by voltage drop, the
            ' chosen conductor, the main switch and, depending on CreClass, the residual-current
            ' device.
            For i = 0 To ZPX.Count - 1
                '总配箱的进线
                Call SetTitle3()
                Call InsertLineString("3.6." & i + 1 & " " & ZPX(i).Name & "进线")
                Call SetDefault()
                Call InsertLineString("(1)选择导线截面：")

                Call InsertLineString("    i) 按安全载流量：")
                Call InsertString("        " & "上面已经计算出总计算电流I")
                mPara.Append("js").Script(Script.subscript)
                Call InsertLineString(" = " & MyFloatToStr(CInt(ZPX(i).Ijs * 100) / 100) & "A")

                Call InsertLineString("    ii) 按允许电压降：")
                Call InsertString("        S")
                Call InsertString(" = " & 1.1 & "×K")
                mPara.Append("x").Script(Script.subscript)
                Call InsertString("×Σ(PL)")
                Call InsertString("/C△U = ")
                ' The voltage-drop section is S = 1.1 × Kx × Σ(PL) / (C × ΔU). C is Ct3 for copper
                ' cores and Cl3 otherwise, ΔU is printed as fDef_GX_deltaU × 100, and the result
                ' shown is ZPX.S1.
                Call InsertString(1.1 & " ×" & MyFloatToStr(ZPX(i).Kx) & "×" & MyFloatToStr(ZPX(i).PL) & "/(")
                ' Both halves test for a copper core, so for either a wire or a cable this comes
                ' down to WireCore_Type = WIRE_CORE_COPPER.
                If (ZPX(i).WireType = WIRETYPE_LOW And ZPX(i).WireCore_Type = WIRE_CORE_COPPER) Or (ZPX(i).WireType = WIRETYPE_CABLE And ZPX(i).WireCore_Type = WIRE_CORE_COPPER) Then
                    Call InsertString(MyFloatToStr(Ct3))
                Else
                    Call InsertString(MyFloatToStr(Cl3))
                End If
                Call InsertString("×" & MyFloatToStr(fDef_GX_deltaU * 100) & ") = " & MyFloatToStr(CInt(ZPX(i).S1 * 100) / 100) & "mm")
                mPara.Append("2").Script(Script.superscript)
                Call InsertLineString("")

                Call InsertLineString("    iii) 根据前面两条：")
                Call InsertString("       ")
                If ZPX(i).WireType = WIRETYPE_LOW Then
                    If ZPX(i).WireFS_Type = WIRE_FS_AIR Then
                        Call InsertString("导线架空敷设，")
                    ElseIf ZPX(i).WireFS_Type = WIRE_FS_PIPE_STEEL Then
                        Call InsertString("导线穿钢管埋地敷设，")
                    Else
                        Call InsertString("导线穿硬塑料管埋地敷设，")
                    End If

                ElseIf ZPX(i).WireType = WIRETYPE_CABLE Then
                    If ZPX(i).CableFS_Type = CABLE_FS_AIR Then
                        Call InsertString("电缆线空气明敷，")
                    Else
                        Call InsertString("电缆线埋地敷设，")
                    End If
                End If
                If ZPX(i).WireType = WIRETYPE_LOW Then
                    If ZPX(i).WireCore_Type = WIRE_CORE_COPPER Then
                        Call InsertString("铜芯")
                    Else
                        Call InsertString("铝芯")
                    End If

                    If ZPX(i).WireInsuType = WIRE_INSU_RUBBER Then
                        '绝缘导线
                        Call InsertString("橡皮绝缘导线")


                    ElseIf ZPX(i).WireInsuType = WIRE_INSU_PLASTIC Then
                        Call InsertString("塑料绝缘导线")

                    End If
                ElseIf ZPX(i).WireType = WIRETYPE_CABLE Then
                    If ZPX(i).WireCore_Type = WIRE_CORE_COPPER Then
                        Call InsertString("铜芯")
                    Else
                        Call InsertString("铝芯")
                    End If
                    If ZPX(i).CableInsuType = CABLE_INSU_PVC Then
                        Call InsertString("聚氯乙烯绝缘电缆线")
                    ElseIf ZPX(i).CableInsuType = CABLE_INSU_ARMORED_PVC Then
                        Call InsertString("聚氯乙烯(铠装)绝缘电缆线")
                    ElseIf ZPX(i).CableInsuType = CABLE_INSU_XLPE Then
                        Call InsertString("交联聚乙烯绝缘电缆线")
                    Else
                        Call InsertString("交联聚乙烯(铠装)绝缘电缆线")
                    End If
                End If
                ' The 未选择 text means no conductor was chosen. In that case only this text is
                ' printed, without a current or an area.
                If ZPX(i).sWire <> "未选择" Then
                    ' Safe current is fWireI divided by Kt and rounded to two decimals; the area
                    ' printed is gCableAreaX.
                    Call InsertString(ZPX(i).sWire & "，其安全载流量为" & CInt(ZPX(i).fWireI / Kt * 100) / 100 & "A")
                    Call InsertString("，截面面积" & gCableAreaX & "mm")
                    mPara.Append("2").Script(Script.superscript)
                Else
                    Call InsertString(ZPX(i).sWire)
                End If

                ' Adequacy is stated only when Ijs fits the derated capacity and gCableAreaX
                ' covers S1. For air laying, the area must also reach the mechanical minimum:
                ' fmin_Wire_Ac for copper, fmin_Wire_Aa otherwise.
                If ZPX(i).Ijs <= ZPX(i).fWireI / Kt And gCableAreaX >= ZPX(i).S1 Then


                    If (ZPX(i).WireType = WIRETYPE_LOW And ZPX(i).WireFS_Type = WIRE_FS_AIR) Or (ZPX(i).WireType = WIRETYPE_CABLE And ZPX(i).CableFS_Type = CABLE_FS_AIR) Then
                        barrangeshu = True
                        If ZPX(i).WireCore_Type = WIRE_CORE_COPPER Then
                            '铜芯
                            Call InsertString("。室外架空铜芯导线按机械强度的最小截面为" & fmin_Wire_Ac & "mm")
                            barrangeshu = gCableAreaX >= fmin_Wire_Ac
                        Else
                            Call InsertString("。室外架空铝芯导线按机械强度的最小截面为" & fmin_Wire_Aa & "mm")
                            barrangeshu = gCableAreaX >= fmin_Wire_Aa
                        End If

                        mPara.Append("2").Script(Script.superscript)
                        If barrangeshu Then
                            Call InsertLineString("，能够满足使用要求。")
                        Else
                            Call InsertLineString("，不能够满足使用要求。")
                        End If
                    Else
                        Call InsertLineString("，能够满足使用要求。")
                    End If

                End If

                Call InsertString("(2)选择总进线开关：" & ZPX(i).Switch.Name & "，其额定电流值为I = " & ZPX(i).Switch.I & "A，整定电流值为I")
                mPara.Append("r").Script(Script.subscript)
                Call InsertString(" = " & ZPX(i).Switch.Iz & "A")
                Call InsertString("，I")
                mPara.Append("r").Script(Script.subscript)
                caa = ZPX(i).Switch.Iz
                ' The sign between Iz and Ijs is chosen by comparison; for example, Iz 250 and Ijs
                ' 231.5 print 250A > 231.5A.
                If caa > ZPX(i).Ijs Then
                    Call InsertString(" = " & ZPX(i).Switch.Iz & "A > " & MyFloatToStr(ZPX(i).Ijs) & "A")
                ElseIf caa < ZPX(i).Ijs Then
                    Call InsertString(" = " & ZPX(i).Switch.Iz & "A < " & MyFloatToStr(ZPX(i).Ijs) & "A")
                Else
                    Call InsertString(" = " & ZPX(i).Switch.Iz & "A = " & MyFloatToStr(ZPX(i).Ijs) & "A")
                End If
                ' The switch passes only when both its rated current and its setting are at least
                ' Ijs.
                If ZPX(i).Switch.I >= ZPX(i).Ijs And ZPX(i).Switch.Iz >= ZPX(i).Ijs Then
                    Call InsertLineString("，能够满足使用要求。")
                Else
                    Call InsertLineString("，不能够满足使用要求。")
                End If

                ' CreClass 1 or 3 lists a residual-current device in the ZPX, and CreClass 2 or 3
                ' lists one in each FPX item, so CreClass 3 gives both levels.
                If ZPX(i).CreClass = 1 Or ZPX(i).CreClass = 3 Then
                    upss = "未选择"
                    upss = ZPX(i).Creep_Prot.Name
                    Call InsertLineString("(3)选择总箱中漏电保护器：" & upss & "。")
                End If

            Next

            If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
                WaitForm1.pg.PerformStep()
                Application.DoEvents()
            End If

            ' One section per GX, numbered 3.7 onward (3.(i+7)). The items inside share the
            ' counter j: first each EG item, then each group item, then each FPX item, and last
            ' the GX itself.
            For i = 0 To iCur_Num_GX - 1
                Call SetTitle2()
                Call InsertLineString("3." & i + 7 & " " & GX(i).Name & "线路上导线截面及分配箱、开关箱内电气设备选择")
                Call SetDefault()
                Call InsertString("    在选择前应对照平面图和系统图先由用电设备至开关箱计算，再由开关箱至分配箱计算，选择导线及开关设备。")

                ' The intro sentence lists the core, insulation and laying of each FPX on this GX.
                For p = 0 To iCur_Num_FPX - 1
                    If FPX(p).GXID = i Then
                        Call InsertString(FPX(p).Name & "至开关箱，开关箱至用电设备采用")
                        If FPX(p).WireType = WIRETYPE_LOW Then
                            If FPX(p).WireCore_Type = WIRE_CORE_COPPER Then
                                Call InsertString("铜芯")
                            Else
                                Call InsertString("铝芯")
                            End If
                            If FPX(p).WireInsuType = WIRE_INSU_RUBBER Then
                                '绝缘导线
                                Call InsertString("橡皮绝缘导线")
                            ElseIf FPX(p).WireInsuType = WIRE_INSU_PLASTIC Then
                                Call InsertString("塑料绝缘导线")
                            End If
                            If FPX(p).WireFS_Type = WIRE_FS_AIR Then
                                Call InsertString("架空敷设。")
                            ElseIf FPX(p).WireFS_Type = WIRE_FS_PIPE_STEEL Then
                                Call InsertString("穿钢管埋地敷设。")
                            Else
                                Call InsertString("穿硬塑料管埋地敷设。")
                            End If

                        ElseIf FPX(p).WireType = WIRETYPE_CABLE Then
                            If FPX(p).WireCore_Type = WIRE_CORE_COPPER Then
                                Call InsertString("铜芯")
                            Else
                                Call InsertString("铝芯")
                            End If
                            If FPX(p).CableInsuType = CABLE_INSU_PVC Then
                                Call InsertString("聚氯乙烯绝缘电缆线")
                            ElseIf FPX(p).CableInsuType = CABLE_INSU_ARMORED_PVC Then
                                Call InsertString("聚氯乙烯(铠装)绝缘电缆线")
                            ElseIf FPX(p).CableInsuType = CABLE_INSU_XLPE Then
                                Call InsertString("交联聚乙烯绝缘电缆线")
                            Else
                                Call InsertString("交联聚乙烯(铠装)绝缘电缆线")
                            End If
                            If FPX(p).CableFS_Type = CABLE_FS_AIR Then
                                Call InsertString("空气明敷。")
                            Else
                                Call InsertString("埋地敷设。")
                            End If

                        End If

                    End If
                Next
                Call InsertLineString("")

                '按分配箱下的开关箱的设备测算
                j = 1
                ' j restarts at 1 for each GX section and keeps counting through all four kinds of
                ' item.
                For m = 0 To iCur_Num_EG - 1
                    ' An EG item belongs to GX i through FPX(EG.FPXID).GXID.
                    If FPX(EG(m).FPXID).GXID = i Then
                        Call InsertLineString("(" & j & ")" & EG(m).Device.Name & "开关箱至" & EG(m).Device.Name & "导线截面及开关箱内电气设备选择")
                        Call InsertLineString("i)计算电流")
                        Call InsertString("K")
                        mPara.Append("x").Script(Script.subscript)
                        ' SetDefault switches mFormat to the body style, so the following
                        ' InsertLineString restyles this paragraph as body text.
                        Call SetDefault()
                        Call InsertLineString(" 取 1.0，Cosφ = " & MyFloatToStr(EG(m).Device.Cosin_Fai))

                        Call InsertString("I")
                        mPara.Append("js").Script(Script.subscript)
                        Call InsertString(" = K")
                        mPara.Append("x").Script(Script.subscript)
                        Call InsertString("×P")
                        mPara.Append("e").Script(Script.subscript)
                        Call InsertString("/(1.732×U")
                        mPara.Append("e").Script(Script.subscript)
                        Call InsertString("×Cosφ) = ")


                        ' When the duty ratios differ, the current is recomputed from the
                        ' converted power as uu / (1.732 × Uxi × Cosφ). For example, uu 5, Uxi
                        ' 0.38 and Cosφ 0.6 give 5 / 0.3949 = 12.66. Otherwise the stored EG.Ijs
                        ' is printed.
                        If EG(m).Device.Jc <> EG(m).Device.Jc1 Then
                            uu = EG(m).Device.Pe * System.Math.Sqrt(EG(m).Device.Jc / EG(m).Device.Jc1)
                            uu = CInt(uu * 100) / 100
                            dd = 1 * uu / 1.732 / Uxi / EG(m).Device.Cosin_Fai
                            Call InsertLineString("1.0×" & uu & "/(1.732×" & MyFloatToStr(Uxi) & "×" & MyFloatToStr(EG(m).Device.Cosin_Fai) & ") = " & MyFloatToStr(CInt(dd * 100) / 100) & "A")
                        Else
                            Call InsertLineString("1.0×" & MyFloatToStr(EG(m).Device.Pe) & "/(1.732×" & MyFloatToStr(Uxi) & "×" & MyFloatToStr(EG(m).Device.Cosin_Fai) & ") = " & MyFloatToStr(CInt(EG(m).Ijs * 100) / 100) & "A")
                        End If

                        Call InsertLineString("ii)选择导线")
                        Call InsertLineString("按允许电压降：")
                        Call InsertString("S")
                        Call InsertString(" = K")
                        mPara.Append("x").Script(Script.subscript)
                        Call InsertString("×Σ(PL)")
                        Call InsertString("/C△U = ")

                        Call InsertString("1.0×" & MyFloatToStr(EG(m).PL) & "/(")


                        If EG(m).WireCore_Type = WIRE_CORE_COPPER Then
                            Call InsertString(MyFloatToStr(Ct3))
                        Else
                            Call InsertString(MyFloatToStr(Cl3))
                        End If
                        Call InsertString("×" & MyFloatToStr(fDef_GX_deltaU * 100) & ") = " & MyFloatToStr(CInt(EG(m).S1 * 100) / 100) & "mm")
                        mPara.Append("2").Script(Script.superscript)
                        Call InsertLineString("")

                        ' The conductor text and its derated safe current come from EG.sWire and
                        ' EG.fWireI / Kt.
                        Call InsertString("选择" & EG(m).sWire)

                        Call InsertString("，空气明敷时其安全载流量为" & CInt(EG(m).fWireI / Kt * 100) / 100 & "A。")

                        Call InsertLineString("")
                        Call InsertLineString("iii)选择电气设备")

                        ' A circuit breaker is described when Pe is above 3 or the owning ZPX has
                        ' SwiType 2; otherwise a knife switch with a fuse is described. For
                        ' example, Pe 2.2 under SwiType 1 takes the fuse branch.
                        If EG(m).Device.Pe > 3 Or (EG(m).Device.Pe <= 3 And ZPX(GX(i).ZPXID).SwiType = 2) Then
                            Call InsertString("选择开关箱内开关为" & EG(m).Switch.Name & "，其脱扣器整定电流值为I")
                            mPara.Append("r").Script(Script.subscript)
                            Call InsertLineString(" = " & EG(m).Switch.Iz & "A。")
                        Else
                            Call InsertString("选择开关箱内开关为" & EG(m).DaoSwi.Name & "，熔断器" & EG(m).Fuse.Name & "其最大熔体电流为I")
                            mPara.Append("RD").Script(Script.subscript)
                            Call InsertString(" = " & EG(m).Fuse.Ird & "A，")
                            ' The fuse remark appears when Ird exceeds anxishu × Ijs; for example,
                            ' Ijs 10 with anxishu 1.5 triggers it above 15A.
                            If EG(m).Fuse.Ird > anxishu * EG(m).Ijs Then
                                Call InsertString("可根据实际电流的" & anxishu & "倍选择额定电流较小的熔丝，")
                            End If

                        End If
                        ' A residual-current device is listed for every EG item, whatever the
                        ' CreClass.
                        Call InsertLineString("漏电保护器为" & EG(m).Creep_Prot.Name & "。")
                        Call InsertLineString("")
                        j += 1
                    End If
                Next

                If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then

                    WaitForm1.SetDescription("正在生成《第四章 临时用电设计》 4." & i + 7)
                    WaitForm1.pg.PerformStep()
                    Application.DoEvents()
                End If
                '按分配箱的组进行计算
                For m = 0 To iCur_Num_EG - 1
                    ' The first EG of each (FPXID, GroupID) pair on this GX represents the group.
                    ' Later members are flagged in bSelect so they do not produce items of their
                    ' own.
                    If FPX(EG(m).FPXID).GXID = i And bSelect(m) = False Then
                        For n = m + 1 To iCur_Num_EG - 1
                            If EG(n).FPXID = EG(m).FPXID And EG(m).GroupID = EG(n).GroupID Then
                                bSelect(n) = True
                            End If
                        Next
                        Call InsertLineString("(" & j & ")" & FPX(EG(m).FPXID).Name & "至第" & EG(m).GroupID & "组电机的开关箱的导线截面及分配箱内开关的选择")

                        Call InsertString("i)I")
                        mPara.Append("js").Script(Script.subscript)
                        Call InsertString(" = ")

                        iD = False
                        giS = 0
                        ' The group current is the sum of Kx × Ijs × Num over all members, printed
                        ' term by term with unrounded values.
                        For n = 0 To iCur_Num_EG - 1
                            If EG(n).FPXID = EG(m).FPXID And EG(n).GroupID = EG(m).GroupID Then
                                If iD = False Then
                                    Call InsertString("(" & EG(n).Device.Kx & "×" & EG(n).Ijs & "×" & EG(n).Num & ")")
                                    giS = EG(n).Device.Kx * EG(n).Ijs * EG(n).Num
                                    iD = True
                                Else
                                    Call InsertString(" + (" & EG(n).Device.Kx & "×" & EG(n).Ijs & "×" & EG(n).Num & ")")
                                    giS = giS + EG(n).Device.Kx * EG(n).Ijs * EG(n).Num
                                End If
                            End If

                        Next


                        ' When the sum differs from Ijs_Group, the text shows both and takes
                        ' Ijs_Group; otherwise only the sum is shown.
                        If giS <> EG(m).Ijs_Group Then
                            Call InsertString(" = " & MyFloatToStr(CInt(giS * 100) / 100) & "A")
                            Call InsertString("，最大计算电流为" & MyFloatToStr(CInt(EG(m).Ijs_Group * 100) / 100) & "A，取最大值，I")
                            mPara.Append("js").Script(Script.subscript)
                            Call InsertLineString(" = " & MyFloatToStr(CInt(EG(m).Ijs_Group * 100) / 100) & "A")
                        Else
                            Call InsertLineString(" = " & MyFloatToStr(CInt(giS * 100) / 100) & "A")
                        End If

                        Call InsertLineString("ii)选择导线")
                        Call InsertString("选择" & EG(m).sFWire)


                        ' The group feeder text follows the FPX's wire type and laying. Its
                        ' derated current is fFWireI converted by c2dbl and divided by Kt.
                        If FPX(EG(m).FPXID).WireType = WIRETYPE_LOW Then

                            If FPX(EG(m).FPXID).WireFS_Type = WIRE_FS_AIR Then
                                Call InsertString("，空气明敷时其安全载流量为" & CInt(c2dbl(EG(m).fFWireI) / Kt * 100) / 100 & "A。")
                                Call InsertString("室外架空")
                                barrangeshu = True
                                If FPX(EG(m).FPXID).WireCore_Type = WIRE_CORE_COPPER Then
                                    '铜芯导线
                                    Call InsertString("铜芯导线按机械强度的最小截面为" & fmin_Wire_Ac & "mm")
                                    ' The mechanical check for air laying compares the chosen
                                    ' FWire.Area (FCable.AreaX for cables) with the minimum for
                                    ' the core material.
                                    barrangeshu = EG(m).FWire.Area >= fmin_Wire_Ac
                                Else
                                    Call InsertString("铝芯导线按机械强度的最小截面为" & fmin_Wire_Aa & "mm")
                                    barrangeshu = EG(m).FWire.Area >= fmin_Wire_Aa
                                End If

                                mPara.Append("2").Script(Script.superscript)
                                If barrangeshu Then
                                    Call InsertLineString("，能够满足使用要求。")
                                Else
                                    Call InsertLineString("，不能够满足使用要求。")
                                End If
                            ElseIf FPX(EG(m).FPXID).WireFS_Type = WIRE_FS_PIPE_STEEL Then
                                Call InsertString("，穿管直径为" & FPX(EG(m).FPXID).TaoDia & "mm")
                                Call InsertLineString("，穿焊接钢管时其安全载流量为" & CInt(c2dbl(EG(m).fFWireI) / Kt * 100) / 100 & "A。")

                            Else
                                Call InsertString("，穿管直径为" & FPX(EG(m).FPXID).TaoDia & "mm")
                                Call InsertLineString("，穿硬塑料管时其安全载流量为" & CInt(c2dbl(EG(m).fFWireI) / Kt * 100) / 100 & "A。")


                            End If
                        ElseIf FPX(EG(m).FPXID).WireType = WIRETYPE_CABLE Then

                            If FPX(EG(m).FPXID).CableFS_Type = CABLE_FS_AIR Then
                                Call InsertString("，空气明敷时其安全载流量为" & CInt(c2dbl(EG(m).fFWireI) / Kt * 100) / 100 & "A。")
                                Call InsertString("室外架空")
                                barrangeshu = True
                                If FPX(EG(m).FPXID).WireCore_Type = WIRE_CORE_COPPER Then
                                    '铜芯导线
                                    Call InsertString("铜芯电缆线按机械强度的最小截面为" & fmin_Wire_Ac & "mm")
                                    barrangeshu = EG(m).FCable.AreaX >= fmin_Wire_Ac
                                Else
                                    Call InsertString("铝芯电缆线按机械强度的最小截面为" & fmin_Wire_Aa & "mm")
                                    barrangeshu = EG(m).FCable.AreaX >= fmin_Wire_Aa
                                End If

                                mPara.Append("2").Script(Script.superscript)
                                If barrangeshu Then
                                    Call InsertLineString("，能够满足使用要求。")
                                Else
                                    Call InsertLineString("，不能够满足使用要求。")
                                End If
                            Else

                                Call InsertLineString("，埋地敷设时其安全载流量为" & CInt(c2dbl(EG(m).fFWireI) / Kt * 100) / 100 & "A。")
                            End If

                        End If

                        sFile_Name = "未选择"
                        nFile_Name = "未选择"



                        ' The group switch is FSwitch of the representative EG, and its Iz is
                        ' printed as the setting.
                        sFile_Name = EG(m).FSwitch.Name
                        nFile_Name = EG(m).FSwitch.Iz


                        Call InsertLineString("iii)选择电气设备")
                        Call InsertString("选择分配箱内开关为 " & sFile_Name & " ，其脱扣器整定电流值为I")
                        mPara.Append("r").Script(Script.subscript)
                        Call InsertLineString(" = " & nFile_Name & "A。")
                        Call InsertLineString("")
                        j += 1
                    End If
                Next
                If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
                    WaitForm1.pg.PerformStep()
                    Application.DoEvents()
                End If
                '计算分配箱进线导线截面和进线开关的选择
                For m = 0 To iCur_Num_FPX - 1
                    If FPX(m).GXID = i Then
                        Call InsertLineString("(" & j & ")" & FPX(m).Name & "进线及进线开关的选择")
                        Call InsertLineString("i)计算电流")
                        Call InsertString("K")
                        mPara.Append("x").Script(Script.subscript)
                        Call InsertLineString(" = " & MyFloatToStr(FPX(m).Kx) & "，Cosφ = " & MyFloatToStr(FPX(m).Cosin_Fai))


                        Call InsertString("I")
                        mPara.Append("js").Script(Script.subscript)
                        Call InsertString(" =" & 1.1 & "× K")
                        mPara.Append("x").Script(Script.subscript)
                        Call InsertString("×ΣP")
                        mPara.Append("e").Script(Script.subscript)
                        Call InsertString("/(1.732×U")
                        mPara.Append("e").Script(Script.subscript)
                        Call InsertLineString("×Cosφ) ")


                        Call InsertString("= " & 1.1 & "×" & MyFloatToStr(FPX(m).Kx) & "×(")


                        ' The ΣPe term lists each EG of this FPX as converted power × Num with two
                        ' decimals. When the duty ratios differ, the power is Pe × √(Jc/Jc1), left
                        ' unrounded here.
                        iD = False
                        For n = 0 To iCur_Num_EG - 1
                            If EG(n).FPXID = m Then
                                If EG(n).Device.Jc <> EG(n).Device.Jc1 Then
                                    uu = EG(n).Device.Pe * System.Math.Sqrt(EG(n).Device.Jc / EG(n).Device.Jc1)
                                Else
                                    uu = EG(n).Device.Pe
                                End If
                                If iD = False Then
                                    Call InsertString(VB6.Format(uu, "0.00") & "×" & EG(n).Num)
                                    iD = True
                                Else
                                    Call InsertString("+" & VB6.Format(uu, "0.00") & "×" & EG(n).Num)
                                End If
                            End If
                        Next
                        ' The printed result is the stored Ijs_T, not a value computed from the
                        ' listed terms.
                        Call InsertLineString(")/(1.732×" & MyFloatToStr(Uxi) & "×" & MyFloatToStr(FPX(m).Cosin_Fai) & ") = " & MyFloatToStr(CInt(FPX(m).Ijs_T * 100) / 100) & "A")

                        ' When the carried Ijs differs from Ijs_T, the text says the largest
                        ' branch current is used.
                        If FPX(m).Ijs_T <> FPX(m).Ijs Then
                            Call InsertLineString("由于计算电流小于该分配箱下支线电流，所以取最大支线电流值：" & MyFloatToStr(CInt(FPX(m).Ijs * 100) / 100) & "A")
                        End If

                        Call InsertLineString("ii)选择导线")
                        Call InsertLineString("按允许电压降：")
                        Call InsertString("S")
                        Call InsertString(" =" & 1.1 & "× K")
                        mPara.Append("x").Script(Script.subscript)
                        Call InsertString("×Σ(PL)")
                        Call InsertString("/C△U = ")
                        Call InsertString(1.1 & "×" & MyFloatToStr(FPX(m).Kx) & "×" & MyFloatToStr(FPX(m).PL) & "/(")
                        If FPX(m).WireCore_Type = WIRE_CORE_COPPER Then
                            Call InsertString(MyFloatToStr(Ct3))
                        Else
                            Call InsertString(MyFloatToStr(Cl3))
                        End If

                        Call InsertString("×" & MyFloatToStr(fDef_GX_deltaU * 100) & ") = " & MyFloatToStr(CInt(FPX(m).S1 * 100) / 100) & "mm")
                        mPara.Append("2").Script(Script.superscript)
                        Call InsertLineString("")

                        Call InsertString("选择" & FPX(m).sWire)
                        If FPX(m).WireType = WIRETYPE_LOW Then

                            If FPX(m).WireFS_Type = WIRE_FS_AIR Then
                                Call InsertString("，空气明敷时其安全载流量为" & CInt(FPX(m).fWireI / Kt * 100) / 100 & "A。")
                                Call InsertString("室外架空")
                                barrangeshu = True
                                If FPX(m).WireCore_Type = WIRE_CORE_COPPER Then
                                    '铜芯导线
                                    Call InsertString("铜芯导线按机械强度的最小截面为" & fmin_Wire_Ac & "mm")
                                    barrangeshu = FPX(m).Wire.Area >= fmin_Wire_Ac
                                Else
                                    Call InsertString("铝芯导线按机械强度的最小截面为" & fmin_Wire_Aa & "mm")
                                    barrangeshu = FPX(m).Wire.Area >= fmin_Wire_Aa
                                End If
                                mPara.Append("2").Script(Script.superscript)
                                If barrangeshu Then
                                    Call InsertLineString("，能够满足使用要求。")
                                Else
                                    Call InsertLineString("，不能够满足使用要求。")
                                End If
                            ElseIf FPX(m).WireFS_Type = WIRE_FS_PIPE_STEEL Then
                                Call InsertString("，穿管直径为" & FPX(m).TaoDia & "mm")
                                Call InsertLineString("，穿焊接钢管时其安全载流量为" & CInt(FPX(m).fWireI / Kt * 100) / 100 & "A。")
                            Else
                                Call InsertString("，穿管直径为" & FPX(m).TaoDia & "mm")
                                Call InsertLineString("，穿硬塑料管时其安全载流量为" & CInt(FPX(m).fWireI / Kt * 100) / 100 & "A。")
                            End If
                        ElseIf FPX(m).WireType = WIRETYPE_CABLE Then
                            If FPX(m).CableFS_Type = CABLE_FS_AIR Then
                                Call InsertString("，空气明敷时其安全载流量为" & CInt(FPX(m).fWireI / Kt * 100) / 100 & "A。")
                                Call InsertString("室外架空")
                                barrangeshu = True
                                If FPX(m).WireCore_Type = WIRE_CORE_COPPER Then
                                    '铜芯导线
                                    Call InsertString("铜芯电缆线按机械强度的最小截面为" & fmin_Wire_Ac & "mm")
                                    barrangeshu = FPX(m).Cable.AreaX >= fmin_Wire_Ac
                                Else
                                    Call InsertString("铝芯电缆线按机械强度的最小截面为" & fmin_Wire_Aa & "mm")
                                    barrangeshu = FPX(m).Cable.AreaX >= fmin_Wire_Aa
                                End If
                                mPara.Append("2").Script(Script.superscript)
                                If barrangeshu Then
                                    Call InsertLineString("，能够满足使用要求。")
                                Else
                                    Call InsertLineString("，不能够满足使用要求。")
                                End If
                            Else
                                Call InsertLineString("，埋地敷设时其安全载流量为" & CInt(FPX(m).fWireI / Kt * 100) / 100 & "A。")
                            End If
                        End If

                        sFile_Name = "未选择"
                        nFile_Name = "未选择"
                        ' The incoming switch name and Iz come from FPX.Switch.
                        sFile_Name = FPX(m).Switch.Name
                        nFile_Name = FPX(m).Switch.Iz
                        Call InsertLineString("iii)选择电气设备")
                        Call InsertString("选择分配箱进线开关为" & sFile_Name & "，其脱扣器整定电流值为I")
                        mPara.Append("r").Script(Script.subscript)
                        Call InsertLineString(" = " & nFile_Name & "A。")


                        ' The CreClass of the owning ZPX is reached through GX(FPX.GXID).ZPXID.
                        If ZPX(GX(FPX(m).GXID).ZPXID).CreClass = 2 Or ZPX(GX(FPX(m).GXID).ZPXID).CreClass = 3 Then
                            Call InsertLineString("漏电保护器为" & FPX(m).Creep_Prot.Name & "。")

                        End If
                        Call InsertLineString("")
                        j += 1
                    End If
                Next
                If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
                    WaitForm1.pg.PerformStep()
                    Application.DoEvents()
                End If

                ' Final item of the GX section: its own current from GX.Pe, the voltage-drop
                ' section, the conductor and the outgoing switch.
                Call InsertLineString("(" & j & ")" & GX(i).Name & "导线截面及出线开关的选择")
                Call InsertLineString("i)选择导线截面")
                Call InsertLineString("按导线安全载流量：")
                Call InsertString("K")
                mPara.Append("x").Script(Script.subscript)
                Call InsertLineString(" = " & MyFloatToStr(GX(i).Kx) & "，Cosφ = " & MyFloatToStr(GX(i).Cosin_Fai))


                Call InsertString("I")
                mPara.Append("js").Script(Script.subscript)
                Call InsertString(" =" & 1.1 & "× K")
                mPara.Append("x").Script(Script.subscript)
                Call InsertString("×ΣP")
                mPara.Append("e").Script(Script.subscript)
                Call InsertString("/(1.732×U")
                mPara.Append("e").Script(Script.subscript)


                Call InsertString("×Cosφ) = ")
                ' The printed result is the stored Ijs_T. The line below states that Ijs is used
                ' instead when the two differ.
                Call InsertLineString(1.1 & "×" & MyFloatToStr(GX(i).Kx) & "×" & MyFloatToStr(GX(i).Pe) & "/(1.732×" & MyFloatToStr(Uxi) & "×" & MyFloatToStr(GX(i).Cosin_Fai) & ") = " & MyFloatToStr(CInt(GX(i).Ijs_T * 100) / 100) & "A")

                If GX(i).Ijs_T <> GX(i).Ijs Then
                    Call InsertLineString("由于计算电流小于该干线下支线电流，所以取最大支线电流值：" & MyFloatToStr(CInt(GX(i).Ijs * 100) / 100) & "A")
                End If
                Call InsertLineString("按允许电压降：")
                Call InsertString("S")
                Call InsertString(" =" & 1.1 & "× K")
                mPara.Append("x").Script(Script.subscript)
                Call InsertString("×Σ(PL)")
                Call InsertString("/C△U = ")
                Call InsertString(1.1 & "×" & MyFloatToStr(GX(i).Kx) & "×" & MyFloatToStr(GX(i).PL) & "/(")

                If GX(i).WireCore_Type = WIRE_CORE_COPPER Then
                    Call InsertString(MyFloatToStr(Ct3))
                Else
                    Call InsertString(MyFloatToStr(Cl3))
                End If
                Call InsertString("×" & MyFloatToStr(fDef_GX_deltaU * 100) & ") = " & MyFloatToStr(CInt(GX(i).S1 * 100) / 100) & "mm")
                mPara.Append("2").Script(Script.superscript)
                Call InsertLineString("")

                ' An empty sWire prints the 未选择 text after 选择.
                If GX(i).sWire = "" Then
                    Call InsertString("选择未选择")
                Else
                    Call InsertString("选择" & GX(i).sWire)
                End If
                If GX(i).WireType = WIRETYPE_LOW Then

                    ' Both core branches below assign barrangeshu before it is read, so no reset
                    ' is needed here.
                    If GX(i).WireFS_Type = WIRE_FS_AIR Then
                        Call InsertString("，空气明敷时其安全载流量为" & CInt(GX(i).fWireI / Kt * 100) / 100 & "A。")
                        Call InsertString("室外架空")

                        If GX(i).WireCore_Type = WIRE_CORE_COPPER Then
                            '铜芯导线
                            Call InsertString("铜芯导线按机械强度的最小截面为" & fmin_Wire_Ac & "mm")
                            barrangeshu = GX(i).Wire.Area >= fmin_Wire_Ac
                        Else
                            Call InsertString("铝芯导线按机械强度的最小截面为" & fmin_Wire_Aa & "mm")
                            barrangeshu = GX(i).Wire.Area >= fmin_Wire_Aa
                        End If
                        mPara.Append("2").Script(Script.superscript)
                        If barrangeshu Then
                            Call InsertLineString("，能够满足使用要求。")
                        Else
                            Call InsertLineString("，不能够满足使用要求。")
                        End If

                    ElseIf GX(i).WireFS_Type = WIRE_FS_PIPE_STEEL Then
                        Call InsertLineString("，穿焊接钢管时其安全载流量为" & CInt(GX(i).fWireI / Kt * 100) / 100 & "A。")
                    Else
                        Call InsertLineString("，穿硬塑料管时其安全载流量为" & CInt(GX(i).fWireI / Kt * 100) / 100 & "A。")
                    End If

                ElseIf GX(i).WireType = WIRETYPE_CABLE Then

                    If GX(i).CableFS_Type = CABLE_FS_AIR Then
                        Call InsertString("，空气明敷时其安全载流量为" & CInt(GX(i).fWireI / Kt * 100) / 100 & "A。")
                        Call InsertString("室外架空")
                        If GX(i).WireCore_Type = WIRE_CORE_COPPER Then
                            '铜芯导线
                            Call InsertString("铜芯电缆线按机械强度的最小截面为" & fmin_Wire_Ac & "mm")
                            barrangeshu = GX(i).Cable.AreaX >= fmin_Wire_Ac
                        Else
                            Call InsertString("铝芯电缆线按机械强度的最小截面为" & fmin_Wire_Aa & "mm")
                            barrangeshu = GX(i).Cable.AreaX >= fmin_Wire_Aa
                        End If
                        mPara.Append("2").Script(Script.superscript)
                        If barrangeshu Then
                            Call InsertLineString("，能够满足使用要求。")
                        Else
                            Call InsertLineString("，不能够满足使用要求。")
                        End If
                    Else
                        Call InsertLineString("，埋地敷设时其安全载流量为" & CInt(GX(i).fWireI / Kt * 100) / 100 & "A。")
                    End If
                End If
                Call InsertLineString("ii)选择出线开关")
                Call InsertString(GX(i).Name & "出线开关选择" & GX(i).Switch.Name & "，其脱扣器整定电流值为I")
                mPara.Append("r").Script(Script.subscript)
                Call InsertLineString(" = " & GX(i).Switch.Iz & "A。")
            Next
            ' After the loop, i equals iCur_Num_GX, so the next section number follows the last GX
            ' section. With two GX, the sections are 3.7 and 3.8 and this one is 3.9.
            If WaitForm1.Visible And WaitForm1.pg.Position + 5 < WaitForm1.pg.Properties.Maximum Then
                WaitForm1.SetDescription("正在生成《第四章 临时用电设计》 4." & i + 7)
                WaitForm1.pg.PerformStep()
                Application.DoEvents()
            End If
            Call SetTitle2()
            Call InsertLineString("3." & i + 7 & " " & "绘制临时供电施工图")
            ' The section number is kept in kua because i is reused as the FPX index in the
            ' drawing loop below.
            kua = i + 7
            For m = 0 To ZPX.Count - 1
                Call SetTitle3()
                Call InsertLineString(ZPX(m).Name & " - 供电系统图")
                Call SetDefault()
                ' ZPX drawings are named with the 1-based ZPX number (base & "1.wmf" for the first
                ' ZPX). FPX drawings use the 0-based ZPX index and the FPX index (base & "0-3.wmf"
                ' for FPX 3 under the first ZPX).
                sCur_WMF_Name1 = sCur_File_Name & m + 1 & ".wmf"
                ' Dir returns an empty string when the file is missing, so absent drawings are
                ' skipped. After insertion, both the wmf and the png made by InsertBmpFile are
                ' deleted.
                If Dir(sCur_WMF_Name1) <> "" Then
                    Call InsertBmpFile(sCur_WMF_Name1)
                    If System.IO.File.Exists(sCur_WMF_Name1) Then
                        System.IO.File.Delete(sCur_WMF_Name1)
                    End If
                    Dim s As String = sCur_WMF_Name1.Replace(".wmf", ".png")
                    If System.IO.File.Exists(s) Then
                        System.IO.File.Delete(s)
                    End If

                End If

                ' i is reused here as the FPX index; kua already holds the section number.
                For i = 0 To iCur_Num_FPX - 1
                    If GX(FPX(i).GXID).ZPXID = m Then
                        Call InsertLineString(FPX(i).Name & " - 供电系统图：")
                        sCur_WMF_Name2 = sCur_File_Name & m & "-" & i & ".wmf"
                        If Dir(sCur_WMF_Name2) <> "" Then
                            Call InsertBmpFile(sCur_WMF_Name2)
                            If System.IO.File.Exists(sCur_WMF_Name2) Then
                                System.IO.File.Delete(sCur_WMF_Name2)
                            End If
                            Dim s As String = sCur_WMF_Name2.Replace(".wmf", ".png")
                            If System.IO.File.Exists(s) Then
                                System.IO.File.Delete(s)
                            End If

                        End If
                    End If
                Next
            Next
            Call SetTitle2()
            Call InsertLineString("3." & kua + 1 & " " & "施工现场临时用电平面布置图")
            Call SetDefault()
            ' The layout plan is a fixed image from the Doc folder.
            Call InsertBmpFile(My.Application.Info.DirectoryPath & "\Doc\布置图.jpg")
            Call InsertLineString("    (此图仅作施工现场临时用电布置示意，用户应根据实际工程自行编制)")

            If WaitForm1.Visible Then
                WaitForm1.SetDescription("正在生成《第四章 安全用电技术措施》")
                WaitForm1.pg.Position = 100
                WaitForm1.Refresh()
            End If

            ' Chapters four and five are body text copied from docx files in the Doc folder,
            ' placed after their heading.
            Call SetTitle1()
            Call InsertString("第四章 安全用电技术措施")
            Call InsertTemplateFile("yongdian.docx")

            If WaitForm1.Visible Then
                WaitForm1.SetDescription("正在生成《第五章 安全用电防火措施》")
                WaitForm1.pg.Position = 100
                WaitForm1.Refresh()
            End If

            Call SetTitle1()
            Call InsertString("第五章 安全用电防火措施")
            Call InsertTemplateFile("fanghuo.docx")

            If WaitForm1.Visible Then
                WaitForm1.SetDescription("正在生成《目录》")
                WaitForm1.pg.Position = 100
                WaitForm1.Refresh()
            End If
            ' Save is reached only when every section succeeded. The Finally disposes mDOC either
            ' way, so a failed run saves nothing.
            mDOC.Save()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            mDOC.Dispose()


        End Try

    End Sub

    ''' <summary>
    ''' Returns the last paragraph of the document. Every append in this module goes here, so
    ''' writing is strictly sequential at the end. A chained call such as
    ''' mPara.Append(...).Script(...) formats only the run just appended.
    ''' </summary>
    Function mPara() As Xceed.Document.NET.Paragraph
        Return mDOC.Paragraphs(mDOC.Paragraphs.Count - 1)
    End Function

    ''' <summary>
    ''' Body text: style a, size 12, not bold, no script.
    ''' </summary>
    Sub SetDefault()
        With mFormat
            .StyleName = "a"
            .Size = 12
            .Bold = False
            .Script = Script.none
        End With
    End Sub

    ''' <summary>
    ''' Heading level 1 (style 1, size 16, bold); bnTip only decides whether an exception here is
    ''' shown.
    ''' </summary>
    Sub SetTitle1(Optional ByVal bnTip As Boolean = False)
        Try
            With mFormat
                .StyleName = "1"
                .Size = 16
                .Bold = True
                .Script = Xceed.Document.NET.Script.none
            End With
        Catch ex As Exception
            If bnTip = True Then
                MsgBox(ex.Message)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Heading level 2: style 2, size 15, bold.
    ''' </summary>
    Sub SetTitle2()
        Try
            With mFormat
                .StyleName = "2"
                .Size = 15
                .Bold = True
                .Script = Xceed.Document.NET.Script.none
            End With
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Heading level 3: style 3, size 14, bold.
    ''' </summary>
    Sub SetTitle3()
        Try
            With mFormat
                .StyleName = "3"
                .Size = 14
                .Bold = True
                .Script = Xceed.Document.NET.Script.none
            End With
        Catch ex As Exception

        End Try
    End Sub

    '插入普通字符串
    Sub InsertString(ByVal strT As String)
        ' Leaves the paragraph open, so the next string, subscript or superscript continues the
        ' same line. It also sets the whole paragraph to the current style name.
        mPara.Append(strT).StyleName = mFormat.StyleName

    End Sub

    '插入普通字符串并换行
    Sub InsertLineString(ByVal strT As String)
        ' Appends the text, then starts a new empty paragraph in style a, so the next text begins
        ' a fresh body line. Empty text only ends the current line. Errors are shown in a message
        ' box and writing continues.
        Try
            mPara.Append(strT).StyleName = mFormat.StyleName
            mPara.InsertParagraphAfterSelf("").StyleName = "a"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Writes into paragraph index col of the row, which is the cell in that column when each cell
    ''' holds one paragraph; the text is appended at size 9. Any failure, such as an index past the
    ''' table, is ignored.
    ''' </summary>
    Sub WritCellText(ByVal TableIndex As Short, ByVal row As Short, ByVal col As Short, ByVal Text As String)
        Try
            mDOC.Tables(TableIndex).Rows(row).Paragraphs(col).Append(Text).FontSize(9)
        Catch ex As Exception

        End Try
    End Sub

    '插入位图文件
    Sub InsertBmpFile(ByRef strFileName As String)
        Try
            Dim pngFile As String
            ' A metafile is first drawn onto a white bitmap of width/DpiX × 100 by height/DpiY ×
            ' 100 pixels and saved as a PNG beside it; other files are inserted as they are. For
            ' example, a width of 960 at DpiX 96 gives a 1000-pixel-wide bitmap.
            If strFileName.EndsWith(".wmf") Then
                Dim mf = New System.Drawing.Imaging.Metafile(strFileName)
                Dim hdr = mf.GetMetafileHeader()
                Dim dpr = hdr.DpiX / 96
                dpr = 1

                Dim npng As New System.Drawing.Bitmap(Convert.ToInt32(dpr * mf.Width / hdr.DpiX * 100), Convert.ToInt32(dpr * mf.Height / hdr.DpiY * 100))
                Dim g = System.Drawing.Graphics.FromImage(npng)
                g.Clear(System.Drawing.Color.White)
                g.ScaleTransform(dpr, dpr)
                g.DrawImage(mf, 0, 0)
                ' The PNG takes the wmf name with its extension swapped, which is the name the
                ' report loop deletes afterwards.
                pngFile = strFileName.Replace(".wmf", ".png")
                npng.Save(pngFile, System.Drawing.Imaging.ImageFormat.Png)
                g.Dispose()
                npng.Dispose()
                mf.Dispose()
            Else
                pngFile = strFileName
            End If

            Dim oImage As Xceed.Document.NET.Image = mDOC.AddImage(pngFile)
            '生成Picture
            Dim p As Xceed.Document.NET.Picture = oImage.CreatePicture()
            '获取打印页面除开页边距后的有效宽度
            Dim pageW = mDOC.PageWidth - mDOC.MarginLeft - mDOC.MarginRight
            Dim pageH = mDOC.PageHeight - mDOC.MarginTop - mDOC.MarginBottom
            ' The picture is scaled to fit inside the margins while keeping its aspect ratio:
            ' width first, otherwise height. For example, 800×400 with 600 available becomes
            ' 600×300; the height is computed before the width is overwritten.
            If p.Width > pageW Then
                '如果超出宽度，则按比例缩小
                p.Height = CInt(p.Height / p.Width * pageW)
                p.Width = CInt(pageW)
            ElseIf p.Height > pageH Then
                p.Width = CInt(p.Width / p.Height * pageH)
                p.Height = CInt(pageH)
            End If
            ' The picture goes into the current last paragraph, followed by an empty paragraph for
            ' further text. The newest picture in mDOC then gets top-and-bottom wrapping.
            mPara.AppendPicture(p).InsertParagraphAfterSelf("")

            mDOC.Pictures(mDOC.Pictures.Count - 1).WrappingStyle = Xceed.Document.NET.PictureWrappingStyle.WrapTopAndBottom
        Catch ex As Exception
        Finally
        End Try
    End Sub

    '插入模板
    '在输入章节名称后的一行，若存在leadDocx中，
    '先将文档输入后，插入leadDocx，设置为模板，后续将继续输入
    Sub InsertTemplateFile(ByRef strFileName As String)
        Dim leadDoc As DocX = Nothing
        Try
            ' Files are read from the DOC folder beside the executable; a missing file inserts
            ' nothing.
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\DOC\" & strFileName) Then
                leadDoc = DocX.Load(My.Application.Info.DirectoryPath & "\DOC\" & strFileName)
                mDOC.InsertDocument(leadDoc)
                ' The inserted document brings its own section breaks. The last two sections are
                ' set to continuous so the text runs on from the heading without a page break.
                mDOC.Sections(mDOC.Sections.Count - 2).SectionBreakType = SectionBreakType.continuous
                mDOC.Sections(mDOC.Sections.Count - 1).SectionBreakType = SectionBreakType.continuous
                leadDoc.Dispose()
            End If
        Catch ex As Exception
        Finally
            If leadDoc IsNot Nothing Then
                leadDoc.Dispose()
            End If
        End Try
    End Sub

    '合并表格某一列
    Sub MergeCell(ByVal table As Integer, ByVal row As Integer, ByVal col As Integer, ByVal mergeRow As Integer)
        ' Merges column col from row through row + mergeRow, so mergeRow counts the extra rows;
        ' row 1 with mergeRow 2 merges rows 1 to 3.
        mDOC.Tables(table).MergeCellsInColumn(col, row, row + mergeRow)
    End Sub

    '插入统计表格
    Sub InsertTable(ByRef Rows As Integer, ByRef Cols As Integer)
        Try
            ' The six fixed widths match the six-column statistics table. Every cell is vertically
            ' centred and preset to size 9.
            Dim table As Xceed.Document.NET.Table = mDOC.AddTable(Rows, Cols)
            With table
                .Alignment = Alignment.left
                .AutoFit = Xceed.Document.NET.AutoFit.Fixed
                .SetWidths(New Single() {40.5262, 137.7324, 69.1496, 69.1496, 40.5262, 68.8662})


                For r = 0 To .Rows.Count - 1
                    For c = 0 To .ColumnCount - 1
                        .Rows(r).Cells(c).VerticalAlignment = Xceed.Document.NET.VerticalAlignment.Center
                        .Rows(r).Paragraphs(c).FontSize(9)
                    Next
                Next
            End With

            ' The empty paragraph after the table gives the following text a paragraph below the
            ' table to append to. Errors during creation are ignored.
            mDOC.InsertTable(table).InsertParagraphAfterSelf("")
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Five-column variant used for the structure tables, with AutoFit set to contents; Rows is the
    ''' row count computed by the caller.
    ''' </summary>
    Sub InsertStructTable(ByRef Rows As Short, ByRef Cols As Short)
        Try
            Dim table As Xceed.Document.NET.Table = mDOC.AddTable(Rows, Cols)
            With table
                .Alignment = Alignment.left
                .AutoFit = Xceed.Document.NET.AutoFit.Contents
                .SetWidths(New Single() {55.263, 40.5262, 40.5262, 151.619, 138.0158})

                For r = 0 To .Rows.Count - 1
                    For c = 0 To .ColumnCount - 1
                        .Rows(r).Cells(c).VerticalAlignment = Xceed.Document.NET.VerticalAlignment.Center
                        .Rows(r).Paragraphs(c).FontSize(9)
                    Next
                Next
            End With

            mDOC.InsertTable(table).InsertParagraphAfterSelf("")
        Catch ex As Exception
        End Try

    End Sub

    '设置书签内容
    Sub InsertBookMark(ByRef bkmName As String, ByRef bkmValue As String, ByVal fontsize As Double)
        ' Linear search by exact name. Only the first match gets the value appended at the given
        ' font size, and an unknown name changes nothing.
        For i = 0 To mDOC.Bookmarks.Count - 1
            If mDOC.Bookmarks(i).Name.Equals(bkmName) Then
                mDOC.Bookmarks(bkmName).Paragraph.Append(bkmValue).FontSize(fontsize)
                Exit For
            End If
        Next

    End Sub

    '插入目录
    Sub InsertContents()
        ' Inserts a table of contents at the List bookmark when the template has one. It also
        ' calls InsertTableOfContents at the current last paragraph, and any error is shown with a
        ' 生成目录 prefix.
        Try
            Dim i As Integer
            For i = 0 To mDOC.Bookmarks.Count - 1
                If mDOC.Bookmarks(i).Name.Equals("List") Then
                    mDOC.Bookmarks("List").Paragraph.StyleName = "a"
                    mDOC.InsertTableOfContents(mDOC.Bookmarks("List").Paragraph, "", TableOfContentsSwitches.A Or TableOfContentsSwitches.H Or TableOfContentsSwitches.O Or TableOfContentsSwitches.U Or TableOfContentsSwitches.Z, "a", 2, Nothing)
                    Exit For
                End If
            Next
            mDOC.InsertTableOfContents(mPara, "", TableOfContentsSwitches.A Or TableOfContentsSwitches.H Or TableOfContentsSwitches.O Or TableOfContentsSwitches.U Or TableOfContentsSwitches.Z, "a", 2, Nothing)

        Catch ex As Exception
            MsgBox("生成目录" & ex.Message)
        End Try
    End Sub

End Module
