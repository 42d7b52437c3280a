' Writes a text drawing file for one distribution line (FPX). The file holds a bounding box, then
' tagged records of segments, dashed rectangles, labels and switch symbols, and ends with a -1
' tag. A first pass over the shared mduData.EG table collects this line's entries by GroupID into
' iArray and counts drawing rows. Those counts size the picture and fix the Y of every row. A
' second pass walks the groups again and emits the incoming switch chain, a vertical bus, each
' group's feeder chain and one row per counted device. DrawSwi and DrawPE_N receive the same open
' file number at the points where their symbols belong, so the order of calls is part of the file
' layout.
Imports System.Text

Partial Module mduDraw
    ''' <summary>
    ''' iFPXInd picks the FPX entry and filters EG entries by FPXID. zpxi indexes ZPX for CreClass,
    ''' SwiType and sWire throughout the body. sDATName is opened for Output. Neither ByRef argument
    ''' is assigned here. The first row sits at the highest Y and each later row at a lower Y. Every
    ''' size derives from iKXWidth and iKXHeight set below.
    ''' </summary>
    Private Sub CreateFPXDatNew(ByRef iFPXInd As Short, ByRef sDATName As String, ByVal zpxi As Short)
        ' Any runtime error jumps to Cleaning. Once the file is open, the -1 tag is still written
        ' and the file is closed, and the error is then raised again to the caller.
        On Error GoTo Cleaning
        '新方法加载dat文件
        '使用组循环优化分配fpxdat的代码
        Dim iPointX_Start As Single '画线起始点横左边
        Dim iPointX_End As Single '画线结束点横坐标
        Dim iPointY_Start As Single '画线起始点纵左边
        Dim iPointY_End As Single '画线结束点纵坐标
        Dim iPointX_Half As Short
        Dim iPointY_Half As Short
        Dim iPointY_Return As Short
        Dim iPointX_End_Last As Short
        Dim iCreGroupID As Short
        Dim iCreGroupNum As Short
        Dim iFontStyle As Short
        Dim iPointX_Return As Short '返回线
        Dim iPointX_Return_Rec As Short
        Dim iPointX_Start_N As Single
        Dim iPointY_Start_N As Single
        Dim iPointX_End_N As Single
        Dim iPointY_End_N As Single
        Dim dPointX_Start As Double
        Dim dPointY_Start As Double
        Dim dPointX_End As Double
        Dim dPointY_End As Double
        Dim fOriginX As Single
        Dim iPointY_Base As Single

        Dim iFile As Integer
        Dim iBlmax As Short
        Dim iCre As Short
        Dim i As Short        '循环用
        Dim k As Short
        Dim iCRowA As Short   '移动X坐标
        Dim iRowA As Short    '移动X坐标保留
        Dim iCRowB As Short   '移动Y坐标
        Dim iSBT As Integer
        Dim iSwiThick As Short
        Dim iRowF As Short
        Dim iHSw As Short
        Dim iObj As Short
        Dim iSubObj As Short
        Dim sGrp As String
        Dim sText As String
        Dim sCapsuleGrp As String
        Dim sCapsuleGrp1 As String
        Dim iGrp As Short
        Dim iRowNum As Short
        Dim iArray(,) As Short
        ' Sets the shared mduData.nPicLen to 3000 on every call, before any input is read and
        ' regardless of the picture size computed below.
        mduData.nPicLen = 3000
        Dim iCreepCBHalf As Short
        Dim iPEOffset As Short
        Dim iKXWidth As Short
        Dim iKXHeight As Short
        Dim fAlpha As Single
        Dim iHalfLength As Short
        Dim zPX_Char_Blockob As Short
        ' These five values go unchanged into every text record; only position and iFontStyle vary
        ' per label. iCharSpace also sets vertical label offsets: current and power labels sit
        ' iCharSpace * 2 = 120 below a row's centerline.
        Dim strPicOrien As Short = 3
        Dim iAngel As Short = 1
        Dim dAngel As Single = 45
        Dim iCharSpace As Single = 60
        Dim iCharBlank As Single = 0

        ' Row height is 400 when fDef_PE_Type is 0 and 350 otherwise. Horizontal steps are
        ' multiples of iKXWidth. The extra PE lines further down are drawn only when fDef_PE_Type
        ' is 0.
        iKXWidth = 400
        If mduData.fDef_PE_Type = 0 Then
            iKXHeight = 400
        Else
            iKXHeight = 350
        End If
        ' These sizes are stored in Short, so the Double result of / is rounded to the nearest
        ' integer (ties to even). That gives iHalfLength = 200, iSwiThick = 13 (from 13.33),
        ' iCreepCBHalf = 67 (from 66.67), iPointX_End_Last = 267, iPointY_Return = 67, and
        ' iPEOffset = 133 for 400-high rows or 117 for 350-high rows.
        iHalfLength = iKXWidth / 2
        iSwiThick = iKXWidth / 30
        fAlpha = 0.5236
        iCreepCBHalf = iHalfLength / 3
        iPointX_End_Last = iKXWidth * 2 / 3
        iPointY_Return = iHalfLength / 3
        iPEOffset = iKXHeight / 3
        '
        iBlmax = FreeFile()
        ' iCre counts drawing rows and iObj counts distinct groups. iCreGroupID is the next free
        ' column of iArray. zPX_Char_Blockob keeps the highest GroupID on this line; it starts at
        ' -1, so it stays -1 when nothing matches.
        iCre = 0
        zPX_Char_Blockob = -1
        iObj = 0
        sGrp = ""
        iCreGroupID = 0
        Dim iNumEGSameGroup As Short

        ' First pass: it only reads EG and builds iArray, and nothing is written yet. Entries
        ' belonging to other lines are skipped by FPXID.
        For i = 0 To mduData.iCur_Num_EG - 1
            If mduData.EG(i).FPXID = iFPXInd Then
                '判断对应配电线下的最大分组ID
                If zPX_Char_Blockob < mduData.EG(i).GroupID Then
                    zPX_Char_Blockob = mduData.EG(i).GroupID
                End If

                ' sGrp holds each seen GroupID wrapped in quotes, e.g. "'1','12'". The quotes make
                ' Contains match whole IDs, so group 1 is not taken as present when only 12 has
                ' been seen.
                If Not sGrp.Contains("'" & CStr(mduData.EG(i).GroupID) & "'") Then
                    sGrp = IIf(sGrp.Length = 0, "'" & CStr(mduData.EG(i).GroupID) & "'", sGrp & ",'" & CStr(mduData.EG(i).GroupID) & "'")

                    ' iArray is indexed (field, group) because ReDim Preserve can only grow the
                    ' last dimension. Per group column: field 1 is its row count, field 2 the EG
                    ' index of its first entry, field 3 its GroupID, and field 4 a flag set once a
                    ' capsule has been counted. Field 0 is never assigned. Columns follow first
                    ' appearance in EG order.
                    ReDim Preserve iArray(4, iCreGroupID)
                    iArray(1, iCreGroupID) = 0
                    iArray(2, iCreGroupID) = i
                    iArray(3, iCreGroupID) = mduData.EG(i).GroupID
                    iArray(4, iCreGroupID) = 0
                    iCreGroupID = iCreGroupID + 1
                    iObj = iObj + 1
                End If

                ' Finds the column for this entry's GroupID, which exists because it was added
                ' above if new. A capsule device adds one row per group, whatever its Num and
                ' however many capsules the group has. Any other device adds Num rows. Example: a
                ' capsule (Num 4), a second capsule and a device with Num 2 in one group count 1 +
                ' 0 + 2 = 3 rows.
                For iGrp = 0 To iArray.GetLength(1) - 1
                    If mduData.EG(i).GroupID = iArray(3, iGrp) Then
                        If mduData.EG(i).Device.Type = enumDeviceType.DT_Capsule Then '熔断器
                            If iArray(4, iGrp) = 0 Then
                                iArray(4, iGrp) = 1
                                iArray(1, iGrp) = iArray(1, iGrp) + 1
                                iCre = iCre + 1
                            End If
                        Else
                            iArray(1, iGrp) = iArray(1, iGrp) + mduData.EG(i).Num
                            iCre = iCre + mduData.EG(i).Num
                        End If
                        Exit For
                    End If
                Next
            End If
        Next

        ' Strips the quotes, leaving e.g. "1,12".
        sGrp = sGrp.Replace("'", "")
        ' Output mode creates or empties sDATName. From here on, every error still ends with the
        ' -1 tag and a close. Example: when no EG entry matched, iArray is still Nothing, so the
        ' GetLength call just below raises and the file ends up holding only the -1 tag.
        FileOpen(iBlmax, sDATName, OpenMode.Output)

        '写组数据开关部分
        dPointX_Start = 0
        dPointY_Start = 0
        ' A single counted row is widened to two, larger counts are kept as they are, and 0 stays
        ' 0. The total-protection symbols and the left dashed box at the end are placed from this
        ' value.
        If iCre = 1 Then iRowNum = 2 Else iRowNum = iCre '保证最少2排
        '算出图片的长宽
        dPointX_End = IIf(mduData.ZPX(zpxi).CreClass = 3, iKXWidth * 5, iKXWidth * 4)
        If iArray.GetLength(1) > 1 Then
            Dim flagarr As Boolean = False
            For i = 0 To iArray.GetLength(1) - 1
                If iArray(1, i) > 1 Then
                    flagarr = True
                    Exit For
                End If
            Next
            If flagarr Then
                If mduData.FPX(iFPXInd).GroupType = enumFPXGroupType.FPXGT_DIS Then
                    dPointX_End += IIf(mduData.ZPX(zpxi).CreClass = 3, iKXWidth * 4.5, iKXWidth * 3.5)
                Else
                    dPointX_End += iKXWidth * 1.5
                End If
            End If
            dPointX_End = dPointX_End + iKXWidth * 5
        Else
            '照顾总保开关
            dPointX_End = dPointX_End + iKXWidth * 4.5
        End If

        ' Each row takes iKXHeight plus a quarter-height gap, minus the gap after the last row.
        ' With H = 400 and 3 rows: 3 * 500 - 100 = 1400.
        dPointY_End = iRowNum * (iKXHeight + iKXHeight / 4) - iKXHeight / 4
        ' The first line of the file is the bounding box (0, 0, width, height). WriteLine
        ' separates values with commas and quotes strings, whereas PrintLine below writes label
        ' text bare on its own line.
        WriteLine(iBlmax, dPointX_Start, dPointY_Start, dPointX_End, dPointY_End)
        '--------------------------------------------开关部分
        ' 上端点
        fOriginX = dPointX_Start
        ' iPointY_Base is the first row's centerline, half a row below the top: 1400 - 200 = 1200
        ' in the example. iCRowA is the running X cursor, and each drawn element advances it.
        iPointY_Base = dPointY_End - iKXHeight / 2
        iCRowA = fOriginX
        ' Each element is a tag line followed by a data line. Tag 102 carries a style (iSBT) and
        ' two endpoints; tag 9 carries the text-layout fields followed by a separate line with the
        ' text; tag 103 carries a style, two endpoints and two extra fields; tag 113 carries only
        ' two corner points.
        iFile = 102
        iSBT = 2
        iPointX_Start = fOriginX
        iPointY_Start = iPointY_Base
        iPointX_End = fOriginX + iKXWidth / 2
        iPointY_End = iPointY_Base
        ' The incoming segment runs from the origin to W/2 along the first row's centerline.
        WriteLine(iBlmax, iFile)
        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
        '
        iPointX_Start_N = iPointX_Start
        iPointY_Start_N = iPointY_Start - iPEOffset
        iPointY_End_N = iPointY_End - iPEOffset

        iCRowA = iCRowA + iKXWidth / 2

        '画开关
        iHSw = 2
        ' DrawSwi receives the file number, the symbol kind in iHSw, the sizes computed at the top
        ' and an anchor on the row's centerline. iHSw is 2 for feeder and device switches, 3 for
        ' protection devices and 1 for the small-device branch.
        DrawSwi(iBlmax, iHSw, iHalfLength, iSwiThick, fAlpha, iCreepCBHalf, iCRowA, iPointY_Base, 2)
        iFile = 9
        iPointX_Start = iCRowA
        iPointY_Start = iPointY_Base + iHalfLength / 2
        ' For names, iFontStyle is the byte count under Encoding.Default, so a double-byte
        ' character counts more than an ASCII one. The count is taken before a blank name is
        ' replaced by the literal placeholder, so a blank name records 0.
        sText = (Trim(mduData.FPX(iFPXInd).Switch.Name))
        iFontStyle = (Encoding.Default.GetByteCount(sText))
        WriteLine(iBlmax, iFile)
        WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)
        If Trim(sText) = "" Then sText = "未选择"
        PrintLine(iBlmax, sText)
        iFile = 9
        iPointX_Start = iCRowA
        ' Names sit iHalfLength / 2 = 100 above the centerline and the "Iz=...A" rating sits 120
        ' below it. For the rating, Len (a character count) is the width field.
        iPointY_Start = iPointY_Base - iCharSpace * 2
        sText = "Iz=" & mduData.FPX(iFPXInd).Switch.Iz & "A"
        iFontStyle = Len(sText)
        WriteLine(iBlmax, iFile)
        WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)
        PrintLine(iBlmax, sText)
        iCRowA = iCRowA + iHalfLength
        '--------------------------------------------------------开关
        '  -- 主保护
        If mduData.ZPX(mduData.GX(mduData.FPX(iFPXInd).GXID).ZPXID).CreClass = 3 And mduData.FPX(iFPXInd).CrePos = 0 Then
            iFile = 102
            iSBT = 2
            iPointX_Start = iCRowA
            iPointY_Start = iPointY_Base
            iPointX_End = iCRowA + iKXWidth / 2
            iPointY_End = iPointY_Start
            WriteLine(iBlmax, iFile)
            WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
            '画主保护开关
            iHSw = 3
            DrawSwi(iBlmax, iHSw, iHalfLength, iSwiThick, fAlpha, iCreepCBHalf, iPointX_End, iPointY_Start, 2)
            iFile = 9
            iPointX_Start = iPointX_End
            iPointY_Start = iPointY_Base + iHalfLength / 2
            sText = (Trim(mduData.FPX(iFPXInd).Creep_Prot.Name))
            iFontStyle = (Encoding.Default.GetByteCount(sText))
            WriteLine(iBlmax, iFile)
            WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)
            If Trim(sText) = "" Then sText = "未选择"
            PrintLine(iBlmax, sText)
            iCRowA = iCRowA + iKXWidth / 2 + iHalfLength
        End If

        ' A closing W/2 wire runs from the last symbol to the bus, so the cursor then lands on the
        ' bus X.
        iFile = 102
        iSBT = 2
        iPointX_Start = iCRowA
        iPointY_Start = iPointY_Base
        iPointX_End = iCRowA + iKXWidth / 2
        iPointY_End = iPointY_Base

        '  上端点
        WriteLine(iBlmax, iFile)
        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)

        iCRowA = iCRowA + iKXWidth / 2
        '开始为排
        If mduData.fDef_PE_Type = 0 Then
            ' PE线下面的横线
            iPointX_End_N = iPointX_End
            WriteLine(iBlmax, iFile)
            WriteLine(iBlmax, iSBT, iPointX_Start_N, iPointY_Start_N, iPointX_End_N, iPointY_End_N)
            iFile = 9
            iPointX_Start = iPointX_Start_N
            iPointY_Start = iPointY_Start_N
            sText = Trim(mduData.ZPX(zpxi).sWire)
            iFontStyle = Encoding.Default.GetByteCount(sText)
            WriteLine(iBlmax, iFile)
            WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start + 20, iPointY_Start + 6, dAngel, iCharSpace * 2 / 3, iCharBlank, iFontStyle)
            PrintLine(iBlmax, "PE线")
        End If
        ' 上端点 横向
        iFile = 102
        iSBT = 10
        iPointX_Start = iCRowA
        iPointY_Start = iPointY_Base + iKXHeight / 4
        iPointX_End = iPointX_Start
        iPointY_End = iPointY_Base - iKXHeight * (iRowNum - 1) - iKXHeight / 4 - iKXHeight * iRowNum / 4
        WriteLine(iBlmax, iFile)
        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
        iFile = 9
        iPointX_Start = iCRowA - iHalfLength
        iPointY_Start = iPointY_Base - iKXHeight * (iRowNum - 1) - iKXHeight / 4 - iKXHeight * iRowNum / 4
        sText = (Trim(mduData.FPX(iFPXInd).Name))
        iFontStyle = (Encoding.Default.GetByteCount(sText))
        WriteLine(iBlmax, iFile)
        WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)
        If Trim(sText) = "" Then sText = "未选择"
        PrintLine(iBlmax, sText)
        '绘制组数据部分 星型 多边形
        iCre = 0
        iObj = 0
        iSubObj = 1
        iRowF = 1
        iNumEGSameGroup = 0
        iRowA = iCRowA
        ' With two or more groups, each group starts with a feeder chain from the bus on its first
        ' row. Its device rows then continue from the chain's end X, the first on the same line
        ' and the rest below. A single group instead repeats the whole chain on every device row.
        If iArray.GetLength(1) > 1 Then
            For iCreGroupID = 0 To iArray.GetLength(1) - 1
                ' A group is skipped when its count is 0, which happens only when all its entries
                ' are non-capsule with Num 0.
                If iArray(1, iCreGroupID) > 0 Then
                    iCRowA = iRowA
                    iNumEGSameGroup = iNumEGSameGroup + 1
                    ' iSubObj adds the previous group's drawn rows, still held in iRowF, before
                    ' iRowF is set to this group's count. Example, H = 400: the first group sits
                    ' at base. After a 2-row group, iObj = 2, iNumEGSameGroup = 2 and iSubObj = 2,
                    ' so the next group sits at base - 800 - 400 * 2 / 4 = base - 1000, two
                    ' 500-unit pitches lower.
                    iSubObj = iRowF - 1 + iSubObj
                    iRowF = iArray(1, iCreGroupID)
                    iCRowB = iPointY_Base - iKXHeight * iObj - iKXHeight * (iNumEGSameGroup - 1 + iSubObj - 1) / 4
                    iFile = 102
                    iSBT = 2
                    iPointX_Start = iCRowA
                    iPointY_Start = iCRowB
                    iPointX_End = iCRowA + iKXWidth / 2
                    iPointY_End = iPointY_Start
                    WriteLine(iBlmax, iFile)
                    WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                    iCRowA = iCRowA + iKXWidth / 2

                    ' PE start for this group's feeder chain, used once the feeder wire's end is
                    ' known.
                    iPointX_Start_N = iPointX_Start
                    iPointY_Start_N = iPointY_Start - iPEOffset
                    iPointY_End_N = iPointY_End - iPEOffset

                    iHSw = 2
                    DrawSwi(iBlmax, iHSw, iHalfLength, iSwiThick, fAlpha, iCreepCBHalf, iCRowA, iCRowB, 2)

                    iFile = 9
                    iPointX_Start = iCRowA
                    iPointY_Start = iCRowB + iHalfLength / 2
                    ' Feeder names come from the group's first EG entry (field 2), so FSwitch or
                    ' FCreep_Prot values that differ on later entries of the group are not shown
                    ' here.
                    sText = (Trim(mduData.EG(iArray(2, iCreGroupID)).FSwitch.Name))
                    iFontStyle = (Encoding.Default.GetByteCount(sText))
                    WriteLine(iBlmax, iFile)
                    WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)

                    If Trim(sText) = "" Then sText = "未选择"
                    PrintLine(iBlmax, sText)

                    iFile = 9
                    iPointX_Start = iCRowA
                    iPointY_Start = iCRowB - iCharSpace * 2
                    sText = "Iz=" & mduData.EG(iArray(2, iCreGroupID)).FSwitch.Iz & "A"
                    iFontStyle = Len(sText)
                    WriteLine(iBlmax, iFile)
                    WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)
                    If Trim(sText) = "" Then sText = "未选择"
                    PrintLine(iBlmax, sText)

                    '熔断器主保护
                    iCRowA = iCRowA + iHalfLength
                    ' Per-group protection needs CreClass (via zpxi) 3 and CrePos 1. It uses the
                    ' same geometry as the incoming chain's protection and shifts the cursor by
                    ' W/2 + iHalfLength.
                    If mduData.ZPX(zpxi).CreClass = 3 And mduData.FPX(iFPXInd).CrePos = 1 Then
                        iFile = 102
                        iSBT = 2
                        iPointX_Start = iCRowA
                        iPointY_Start = iCRowB
                        iPointX_End = iCRowA + iKXWidth / 2
                        iPointY_End = iPointY_Start
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)

                        iHSw = 3
                        DrawSwi(iBlmax, iHSw, iHalfLength, iSwiThick, fAlpha, iCreepCBHalf, iPointX_End, iPointY_Start, 2)
                        iFile = 9
                        iPointX_Start = iPointX_End
                        iPointY_Start = iCRowB + iHalfLength / 2
                        sText = (Trim(mduData.EG(iArray(2, iCreGroupID)).FCreep_Prot.Name))
                        iFontStyle = (Encoding.Default.GetByteCount(sText))
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)

                        If Trim(sText) = "" Then sText = "未选择"
                        PrintLine(iBlmax, sText)
                        iCRowA = iCRowA + iKXWidth / 2 + iHalfLength
                    End If

                    ' A 1.5W feeder wire carries the group's sFWire text 6 units above the
                    ' centerline; the cursor then moves to the wire's end.
                    iFile = 102
                    iSBT = 2
                    iPointX_Start = iCRowA
                    iPointY_Start = iCRowB
                    iPointX_End = iCRowA + iKXWidth * 1.5
                    iPointY_End = iPointY_Start
                    WriteLine(iBlmax, iFile)
                    WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                    iFile = 9
                    iPointX_Start = iCRowA
                    sText = (Trim(mduData.EG(iArray(2, iCreGroupID)).sFWire))
                    iFontStyle = (Encoding.Default.GetByteCount(sText))
                    WriteLine(iBlmax, iFile)
                    WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start + 6, dAngel, iCharSpace, iCharBlank, iFontStyle)

                    If Trim(sText) = "" Then sText = "未选择"
                    PrintLine(iBlmax, sText)

                    iCRowA = iCRowA + iKXWidth * 1.5
                    '开始为排
                    If mduData.fDef_PE_Type = 0 Then
                        ' PE线下面的横线
                        iFile = 102
                        iSBT = 2
                        iPointX_Start = iPointX_Start_N
                        iPointY_Start = iPointY_Start_N
                        iPointX_End = iCRowA
                        iPointY_End = iPointY_Start_N
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                        iFile = 9
                        iPointX_Start = iPointX_Start_N
                        iPointY_Start = iPointY_Start_N
                        sText = Trim(mduData.ZPX(zpxi).sWire)
                        iFontStyle = Encoding.Default.GetByteCount(sText)
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start + 20, iPointY_Start + 6, dAngel, iCharSpace * 2 / 3, iCharBlank, iFontStyle)
                        PrintLine(iBlmax, "PE线")
                    End If

                    ' Remembers the feeder wire's end. The DIS bracket drawn after the group's
                    ' rows starts at this X, and its top edge is half a row above this Y.
                    iPointX_Half = iCRowA
                    iPointY_Half = iCRowB

                    ' Only multi-row groups get extra structure, chosen by the FPX GroupType. DIS
                    ' repeats a feeder switch chain and ends in a style-10 bus labelled with the
                    ' GroupID. Any other type draws a small square and a vertical line down to the
                    ' last row. Single-row groups continue straight from the feeder wire.
                    If iArray(1, iCreGroupID) > 1 Then
                        If mduData.FPX(iFPXInd).GroupType = enumFPXGroupType.FPXGT_DIS Then
                            iFile = 102
                            iSBT = 2
                            iPointX_Start = iCRowA
                            iPointY_Start = iCRowB
                            iPointX_End = iCRowA + iKXWidth / 2
                            iPointY_End = iPointY_Start
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                            iCRowA = iCRowA + iKXWidth / 2

                            ' The PE start moves to this second chain, so the PE line below covers
                            ' only it.
                            iPointX_Start_N = iPointX_Start
                            iPointY_Start_N = iPointY_Start - iPEOffset
                            iPointY_End_N = iPointY_End - iPEOffset

                            iHSw = 2
                            DrawSwi(iBlmax, iHSw, iHalfLength, iSwiThick, fAlpha, iCreepCBHalf, iCRowA, iCRowB, 2)

                            iFile = 9
                            iPointX_Start = iCRowA
                            iPointY_Start = iCRowB + iHalfLength / 2
                            sText = (Trim(mduData.EG(iArray(2, iCreGroupID)).FSwitch.Name))
                            iFontStyle = (Encoding.Default.GetByteCount(sText))
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)

                            If Trim(sText) = "" Then sText = "未选择"
                            PrintLine(iBlmax, sText)

                            iFile = 9
                            iPointX_Start = iCRowA
                            iPointY_Start = iCRowB - iCharSpace * 2
                            sText = "Iz=" & mduData.EG(iArray(2, iCreGroupID)).FSwitch.Iz & "A"
                            iFontStyle = Len(sText)
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)
                            If Trim(sText) = "" Then sText = "未选择"
                            PrintLine(iBlmax, sText)

                            '熔断器主保护
                            iCRowA = iCRowA + iHalfLength
                            ' Drawn when CreClass is 3 and CrePos is 0, with the same geometry as
                            ' the other protection blocks.
                            If mduData.ZPX(zpxi).CreClass = 3 And mduData.FPX(iFPXInd).CrePos = 0 Then
                                iFile = 102
                                iSBT = 2
                                iPointX_Start = iCRowA
                                iPointY_Start = iCRowB
                                iPointX_End = iCRowA + iKXWidth / 2
                                iPointY_End = iPointY_Start
                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)

                                iHSw = 3
                                DrawSwi(iBlmax, iHSw, iHalfLength, iSwiThick, fAlpha, iCreepCBHalf, iPointX_End, iPointY_Start, 2)
                                iFile = 9
                                iPointX_Start = iPointX_End
                                iPointY_Start = iCRowB + iHalfLength / 2
                                sText = (Trim(mduData.EG(iArray(2, iCreGroupID)).FCreep_Prot.Name))
                                iFontStyle = (Encoding.Default.GetByteCount(sText))
                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)

                                If Trim(sText) = "" Then sText = "未选择"
                                PrintLine(iBlmax, sText)
                                iCRowA = iCRowA + iKXWidth / 2 + iHalfLength
                            End If

                            iFile = 102
                            iSBT = 2
                            iPointX_Start = iCRowA
                            iPointY_Start = iCRowB
                            iPointX_End = iCRowA + iKXWidth / 2
                            iPointY_End = iPointY_Start
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                            iCRowA = iCRowA + iKXWidth / 2
                            ' The PE line runs iPEOffset below the second chain, from its saved
                            ' start to this wire's end. Its label is placed at the feeder-end X
                            ' kept in iPointX_Half.
                            If mduData.fDef_PE_Type = 0 Then
                                ' PE线下面的横线
                                iPointX_End_N = iPointX_End
                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, iSBT, iPointX_Start_N, iPointY_Start_N, iPointX_End_N, iPointY_End_N)
                                iFile = 9
                                iPointX_Start = iPointX_Half
                                iPointY_Start = iPointY_Start_N
                                sText = Trim(mduData.ZPX(zpxi).sWire)
                                iFontStyle = Encoding.Default.GetByteCount(sText)
                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start + 6, dAngel, iCharSpace * 2 / 3, iCharBlank, iFontStyle)
                                PrintLine(iBlmax, "PE线")
                            End If

                            ' The bus runs from a quarter row above the first row to below the
                            ' last row. With 3 rows and H = 400 its end is iCRowB - 1500 + 400 -
                            ' 100 = iCRowB - 1200, while the last row's centerline is iCRowB -
                            ' 1000. The group label (prefix plus GroupID) is placed at that end,
                            ' iHalfLength left of the bus.
                            iFile = 102
                            iSBT = 10
                            iPointX_Start = iCRowA
                            iPointY_Start = iCRowB + iKXHeight / 4
                            iPointX_End = iCRowA
                            iPointY_End = iCRowB - iArray(1, iCreGroupID) * (iKXHeight + iKXHeight / 4) + iKXHeight - iKXHeight / 4
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                            iFile = 9
                            sText = "组" & CStr(iArray(3, iCreGroupID))
                            iFontStyle = Encoding.Default.GetByteCount(sText)
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, strPicOrien, iAngel, iCRowA - iHalfLength, iPointY_End, dAngel, iCharSpace, iCharBlank, iFontStyle)

                            If Trim(sText) = "" Then sText = "未选择"
                            PrintLine(iBlmax, sText)
                        Else
                            ' These four segments form a square of side iHalfLength centered on
                            ' the row, from the cursor to cursor + iHalfLength.
                            iFile = 102
                            iSBT = 2
                            iPointX_Start = iCRowA
                            iPointY_Start = iCRowB + iHalfLength / 2
                            iPointX_End = iPointX_Start
                            iPointY_End = iCRowB - iHalfLength / 2
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)

                            iFile = 102
                            iSBT = 2
                            iPointX_Start = iCRowA + iHalfLength
                            iPointY_Start = iCRowB + iHalfLength / 2
                            iPointX_End = iPointX_Start
                            iPointY_End = iCRowB - iHalfLength / 2
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)

                            iFile = 102
                            iSBT = 2
                            iPointX_Start = iCRowA
                            iPointY_Start = iCRowB + iHalfLength / 2
                            iPointX_End = iCRowA + iHalfLength
                            iPointY_End = iPointY_Start
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)

                            iFile = 102
                            iSBT = 2
                            iPointX_Start = iCRowA
                            iPointY_Start = iCRowB - iHalfLength / 2
                            iPointX_End = iCRowA + iHalfLength
                            iPointY_End = iPointY_Start
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)

                            iCRowA = iCRowA + iHalfLength
                            iFile = 102
                            iSBT = 2
                            iPointX_Start = iCRowA
                            iPointY_Start = iCRowB
                            iPointX_End = iCRowA + iKXWidth / 2
                            iPointY_End = iPointY_Start
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                            iCRowA = iCRowA + iKXWidth / 2

                            ' A vertical line runs from this row down to the group's last row,
                            ' using iRowF, which still holds this group's count here. Example, 3
                            ' rows, H = 400: 400 * 2 + 400 * 2 / 4 = 1000 down, exactly to the
                            ' third row's centerline.
                            iFile = 102
                            iSBT = 2
                            iPointX_Start = iCRowA
                            iPointY_Start = iCRowB
                            iPointX_End = iCRowA
                            iPointY_End = iCRowB - iKXHeight * (iArray(1, iCreGroupID) - 1) - iKXHeight * (iRowF - 1) / 4
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)

                            ' The PE copy of that vertical sits iPEOffset left and iPEOffset
                            ' lower. A horizontal iPEOffset below the row joins the saved feeder
                            ' PE start to it, and the _N values are updated to this geometry.
                            If mduData.fDef_PE_Type = 0 Then
                                iFile = 102
                                iSBT = 2
                                iPointX_Start = iCRowA - iPEOffset
                                iPointY_Start = iCRowB - iPEOffset
                                iPointX_End = iCRowA - iPEOffset
                                iPointY_End = iCRowB - iKXHeight * (iArray(1, iCreGroupID) - 1) - iKXHeight * (iRowF - 1) / 4 - iPEOffset
                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                                iPointX_End_N = iPointX_End
                                iPointY_Start_N = iCRowB - iPEOffset
                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, iSBT, iPointX_Start_N, iPointY_Start_N, iPointX_End_N, iPointY_Start_N)
                            End If
                        End If
                    End If
                    ' Every device row of this group starts at this X, the cursor after the feeder
                    ' structure.
                    iPointX_Return = iCRowA
                    iRowF = 0
                    sCapsuleGrp = ""
                    ' A second walk over EG covers just this group, in EG order. sCapsuleGrp lets
                    ' only the first capsule entry produce a row, and exactly one. This must
                    ' mirror the first-pass counting, because the picture height and bus lengths
                    ' came from those counts.
                    For iGrp = 0 To mduData.iCur_Num_EG - 1
                        If mduData.EG(iGrp).FPXID = iFPXInd And mduData.EG(iGrp).GroupID = iArray(3, iCreGroupID) Then
                            If iArray(4, iCreGroupID) = 1 Then
                                If mduData.EG(iGrp).Device.Type = enumDeviceType.DT_Capsule Then
                                    If Not sCapsuleGrp.Contains("'" & CStr(iArray(3, iCreGroupID)) & "'") Then
                                        sCapsuleGrp = sCapsuleGrp & "'" & CStr(iArray(3, iCreGroupID)) & "'"
                                        iCreGroupNum = 1
                                    Else
                                        Continue For
                                    End If
                                Else
                                    iCreGroupNum = mduData.EG(iGrp).Num
                                End If
                            Else
                                iCreGroupNum = mduData.EG(iGrp).Num
                            End If

                            '增加一排分3个EG每个的迭代
                            For k = 0 To iCreGroupNum - 1
                                iCRowA = iPointX_Return
                                ' Row Y steps over every earlier row plus one quarter-row gap per
                                ' row above. Example, H = 400, first group, an entry after one
                                ' drawn row (iRowF = 1, k = 0): base - 400 - 400 * 1 / 4 = base -
                                ' 500, one pitch below the feeder line. The result is rounded when
                                ' stored in the Short iCRowB.
                                iCRowB = iPointY_Base - iKXHeight * (iObj + iRowF + k) - iKXHeight * ((iNumEGSameGroup - 1 + iRowF + k + iSubObj - 1) / 4)
                                ' In DIS multi-row groups every device row repeats the feeder
                                ' chain: switch, rating, optional CrePos 1 protection, then a W
                                ' wire. The _N values are reset to this row so its PE line starts
                                ' here.
                                If iArray(1, iCreGroupID) > 1 And mduData.FPX(iFPXInd).GroupType = enumFPXGroupType.FPXGT_DIS Then
                                    iFile = 102
                                    iSBT = 2
                                    iPointX_Start = iCRowA
                                    iPointY_Start = iCRowB
                                    iPointX_End = iCRowA + iKXWidth / 2
                                    iPointY_End = iPointY_Start
                                    iPointX_Start_N = iCRowA
                                    iPointY_Start_N = iPointY_Start - iPEOffset
                                    iPointY_End_N = iPointY_End - iPEOffset

                                    WriteLine(iBlmax, iFile)
                                    WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                                    iCRowA = iCRowA + iKXWidth / 2

                                    iHSw = 2
                                    DrawSwi(iBlmax, iHSw, iHalfLength, iSwiThick, fAlpha, iCreepCBHalf, iCRowA, iPointY_Start, 2)
                                    iFile = 9
                                    iPointX_Start = iCRowA
                                    iPointY_Start = iCRowB + iHalfLength / 2
                                    sText = (Trim(mduData.EG(iGrp).FSwitch.Name))
                                    iFontStyle = (Encoding.Default.GetByteCount(sText))
                                    WriteLine(iBlmax, iFile)
                                    WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)

                                    If Trim(sText) = "" Then sText = "未选择"
                                    PrintLine(iBlmax, sText)

                                    iFile = 9
                                    iPointX_Start = iCRowA
                                    iPointY_Start = iCRowB - iCharSpace * 2
                                    sText = "Iz=" & mduData.EG(iGrp).FSwitch.Iz & "A"
                                    iFontStyle = Len(sText)
                                    WriteLine(iBlmax, iFile)
                                    WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)
                                    If Trim(sText) = "" Then sText = "未选择"
                                    PrintLine(iBlmax, sText)

                                    '熔断器主保护
                                    iCRowA = iCRowA + iHalfLength
                                    If mduData.ZPX(zpxi).CreClass = 3 And mduData.FPX(iFPXInd).CrePos = 1 Then
                                        iFile = 102
                                        iSBT = 2
                                        iPointX_Start = iCRowA
                                        iPointY_Start = iCRowB
                                        iPointX_End = iCRowA + iKXWidth / 2
                                        iPointY_End = iPointY_Start
                                        WriteLine(iBlmax, iFile)
                                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)

                                        iHSw = 3
                                        DrawSwi(iBlmax, iHSw, iHalfLength, iSwiThick, fAlpha, iCreepCBHalf, iPointX_End, iPointY_Start, 2)
                                        iFile = 9
                                        iPointX_Start = iPointX_End
                                        iPointY_Start = iCRowB + iHalfLength / 2
                                        sText = (Trim(mduData.EG(iGrp).Creep_Prot.Name))
                                        iFontStyle = (Encoding.Default.GetByteCount(sText))
                                        WriteLine(iBlmax, iFile)
                                        WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)

                                        If Trim(sText) = "" Then sText = "未选择"
                                        PrintLine(iBlmax, sText)
                                        iCRowA = iCRowA + iKXWidth / 2 + iHalfLength
                                    End If

                                    iFile = 102
                                    iSBT = 2
                                    iPointX_Start = iCRowA
                                    iPointY_Start = iCRowB
                                    iPointX_End = iCRowA + iKXWidth
                                    iPointY_End = iPointY_Start
                                    WriteLine(iBlmax, iFile)
                                    WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)

                                    iCRowA = iCRowA + iKXWidth
                                End If

                                ' iPointX_Return_Rec marks where the row's device section begins.
                                ' The dashed box, name and power labels, and after the loop the
                                ' DIS bracket, are placed from it.
                                iPointX_Return_Rec = iCRowA

                                iFile = 102
                                iSBT = 2
                                iPointX_Start = iCRowA
                                iPointY_Start = iCRowB
                                iPointX_End = iCRowA + iKXWidth / 2
                                iPointY_End = iCRowB

                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                                iCRowA = iCRowA + iKXWidth / 2

                                ' Devices with Pe <= 3 under ZPX SwiType 1 get switch kind 1 named
                                ' after DaoSwi, and the cursor moves only iHalfLength. When
                                ' Fuse.ID is not -1 they also get a tag-113 rectangle from
                                ' iHalfLength to 2 * iHalfLength past the cursor, iHalfLength / 6
                                ' above and below the centerline. Other devices get kind 2 with
                                ' the Switch name and rating.
                                If mduData.EG(iGrp).Device.Pe <= 3 And mduData.ZPX(zpxi).SwiType = 1 Then
                                    iHSw = 1
                                    DrawSwi(iBlmax, iHSw, iHalfLength, iSwiThick, fAlpha, iCreepCBHalf, iCRowA, iPointY_Start, 2)
                                    iFile = 9
                                    iPointX_Start = iCRowA
                                    iPointY_Start = iCRowB + iHalfLength / 2
                                    sText = (Trim(mduData.EG(iGrp).DaoSwi.Name))
                                    iFontStyle = (Encoding.Default.GetByteCount(sText))
                                    WriteLine(iBlmax, iFile)
                                    WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)
                                    If Trim(sText) = "" Then sText = "未选择"
                                    PrintLine(iBlmax, sText)

                                    iCRowA = iCRowA + iHalfLength
                                    If mduData.EG(iGrp).Fuse.ID <> -1 Then
                                        iFile = 113
                                        iPointX_Start = iCRowA + iHalfLength
                                        iPointY_Start = iCRowB - iHalfLength / 6
                                        iPointX_End = iCRowA + iHalfLength * 2
                                        iPointY_End = iCRowB + iHalfLength / 6
                                        WriteLine(iBlmax, iFile)
                                        WriteLine(iBlmax, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                                        iFile = 9
                                        iPointX_Start = iCRowA + iHalfLength
                                        iPointY_Start = iCRowB - iCharSpace * 2
                                        sText = Trim(mduData.EG(iGrp).Fuse.Name)
                                        iFontStyle = Len(sText)
                                        WriteLine(iBlmax, iFile)
                                        WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)
                                        If Trim(sText) = "" Then sText = "未选择"
                                        PrintLine(iBlmax, sText)
                                    End If
                                Else
                                    iHSw = 2
                                    DrawSwi(iBlmax, iHSw, iHalfLength, iSwiThick, fAlpha, iCreepCBHalf, iCRowA, iCRowB, 2)
                                    iFile = 9
                                    iPointX_Start = iCRowA
                                    iPointY_Start = iCRowB + iHalfLength / 2
                                    sText = (Trim(mduData.EG(iGrp).Switch.Name))
                                    iFontStyle = (Encoding.Default.GetByteCount(sText))
                                    WriteLine(iBlmax, iFile)
                                    WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)

                                    If Trim(sText) = "" Then sText = "未选择"
                                    PrintLine(iBlmax, sText)

                                    iFile = 9
                                    ' When PE lines are drawn, the rating label moves 75 units
                                    ' right.
                                    If mduData.fDef_PE_Type = 0 Then
                                        iPointX_Start = iCRowA + 75
                                        iPointY_Start = iCRowB - iCharSpace * 2
                                    Else
                                        iPointX_Start = iCRowA
                                        iPointY_Start = iCRowB - iCharSpace * 2
                                    End If
                                    sText = "Iz=" & mduData.EG(iGrp).Switch.Iz & "A"
                                    iFontStyle = Len(sText)
                                    WriteLine(iBlmax, iFile)
                                    WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start + 6, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)

                                    If Trim(sText) = "" Then sText = "未选择"
                                    PrintLine(iBlmax, sText)

                                    iCRowA = iCRowA + iHalfLength
                                End If

                                ' A short style-10 vertical a quarter width past the cursor, half
                                ' a row tall, centered on the row.
                                iFile = 102
                                iSBT = 10
                                iPointX_Start = iCRowA + iKXWidth / 4
                                iPointY_Start = iCRowB + iKXHeight / 4
                                iPointX_End = iPointX_Start
                                iPointY_End = iCRowB - iKXHeight / 4
                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)

                                ' A 1.25W wire ends at the device's protection symbol (kind 3).
                                ' After iHalfLength, a 2W wire runs to the row's end.
                                iFile = 102
                                iSBT = 2
                                iPointX_Start = iCRowA
                                iPointY_Start = iCRowB
                                iPointX_End = iCRowA + iKXWidth * 1.25
                                iPointY_End = iPointY_Start
                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)

                                iCRowA = iPointX_End
                                iHSw = 3
                                DrawSwi(iBlmax, iHSw, iHalfLength, iSwiThick, fAlpha, iCreepCBHalf, iCRowA, iCRowB, 2)
                                iFile = 9
                                iPointX_Start = iCRowA
                                iPointY_Start = iCRowB + iHalfLength / 2
                                sText = (Trim(mduData.EG(iGrp).Creep_Prot.Name))
                                iFontStyle = (Encoding.Default.GetByteCount(sText))
                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)
                                If Trim(sText) = "" Then sText = "未选择"
                                PrintLine(iBlmax, sText)

                                iCRowA = iCRowA + iHalfLength

                                iFile = 102
                                iSBT = 2
                                iPointX_Start = iCRowA
                                iPointY_Start = iCRowB
                                iPointX_End = iCRowA + iKXWidth * 2
                                iPointY_End = iCRowB

                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                                iCRowA = iPointX_End
                                '画所有的竖线
                                If mduData.fDef_PE_Type = 0 Then
                                    If mduData.FPX(iFPXInd).GroupType = 1 Then
                                        iFile = 102
                                        iSBT = 2
                                        WriteLine(iBlmax, iFile)
                                        WriteLine(iBlmax, iSBT, iPointX_Return_Rec - iPEOffset, iCRowB - iPEOffset, iCRowA, iCRowB - iPEOffset)
                                        iFile = 9
                                        sText = Trim(mduData.ZPX(zpxi).sWire)
                                        iFontStyle = Encoding.Default.GetByteCount(sText)
                                        WriteLine(iBlmax, iFile)
                                        WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Return_Rec - iPEOffset, iCRowB - iPEOffset, dAngel, iCharSpace * 2 / 3, iCharBlank, iFontStyle)
                                        PrintLine(iBlmax, "PE线")
                                    Else
                                        ' PE线下面的横线
                                        iFile = 102
                                        iSBT = 2
                                        iPointX_End_N = iPointX_End
                                        WriteLine(iBlmax, iFile)
                                        WriteLine(iBlmax, iSBT, iPointX_Start_N, iPointY_Start_N, iPointX_End_N, iPointY_End_N)
                                        iFile = 9
                                        iPointX_Start = iPointX_Start_N
                                        iPointY_Start = iPointY_Start_N
                                        sText = Trim(mduData.ZPX(zpxi).sWire)
                                        iFontStyle = Encoding.Default.GetByteCount(sText)
                                        WriteLine(iBlmax, iFile)
                                        WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Return_Rec, iPointY_Start, dAngel, iCharSpace * 2 / 3, iCharBlank, iFontStyle)
                                        PrintLine(iBlmax, "PE线")
                                    End If
                                End If
                                '字符
                                iFile = 9
                                ' The device name goes 3.5W past the section start (1400 for W =
                                ' 400), and the Pe value with "kW" goes iHalfLength further right
                                ' and 120 below.
                                iPointX_Start = iPointX_Return_Rec + iKXWidth * 3.5
                                iPointY_Start = iCRowB
                                sText = (Trim(mduData.EG(iGrp).Device.Name))
                                iFontStyle = (Encoding.Default.GetByteCount(sText))
                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start + 20, iPointY_Start + 6, dAngel, iCharSpace, iCharBlank, iFontStyle)
                                If Trim(sText) = "" Then sText = "未选择"
                                PrintLine(iBlmax, sText)

                                iFile = 9
                                iPointX_Start = iPointX_Return_Rec + iKXWidth * 3.5 + iHalfLength
                                iPointY_Start = iCRowB - iCharSpace * 2
                                sText = mduData.EG(iGrp).Device.Pe & "kW"

                                iFontStyle = (Encoding.Default.GetByteCount(sText))
                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)
                                If Trim(sText) = "" Then sText = "未选择"
                                PrintLine(iBlmax, sText)

                                '  --横向截断
                                iFile = 103
                                iSBT = 2
                                iPointX_Start = iPointX_Return_Rec + iKXWidth / 2 - iHalfLength * 2 / 3
                                iPointY_Start = iCRowB + iKXHeight / 2
                                iPointX_End = iPointX_Return_Rec + iKXWidth * 3.5
                                iPointY_End = iPointY_Start
                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End, iKXWidth / 4, 0.5)
                                iPointX_Start = iPointX_Return_Rec + iKXWidth / 2 - iHalfLength * 2 / 3
                                iPointY_Start = iCRowB - iKXHeight / 2
                                iPointX_End = iPointX_Return_Rec + iKXWidth * 3.5
                                iPointY_End = iPointY_Start
                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End, iKXWidth / 4, 0.5)

                                '  --竖向
                                iPointX_Start = iPointX_Return_Rec + iKXWidth / 2 - iHalfLength * 2 / 3
                                iPointY_Start = iCRowB + iKXHeight / 2
                                iPointX_End = iPointX_Start
                                iPointY_End = iCRowB - iKXHeight / 2
                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End, iKXWidth / 4, 0.5)
                                iPointX_Start = iPointX_Return_Rec + iKXWidth * 3.5
                                iPointY_Start = iCRowB + iKXHeight / 2
                                iPointX_End = iPointX_Start
                                iPointY_End = iCRowB - iKXHeight / 2

                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End, iKXWidth / 4, 0.5)
                            Next
                            ' The next entry's rows start below this entry's rows.
                            iRowF = iRowF + iCreGroupNum
                        End If
                    Next
                    ' iObj now covers every row of the groups drawn so far, which places the next
                    ' group's feeder.
                    iObj = iObj + iArray(1, iCreGroupID)

                    '画组括号位置
                    If iArray(1, iCreGroupID) > 1 And mduData.FPX(iFPXInd).GroupType = enumFPXGroupType.FPXGT_DIS Then
                        iFile = 103
                        iSBT = 2
                        iPointX_Start = iPointX_Half
                        iPointY_Start = iPointY_Half + iKXHeight / 2
                        iPointX_End = iPointX_Return_Rec - iKXWidth / 2
                        iPointY_End = iPointY_Start
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End, iKXWidth / 4, 0.5)
                        iPointX_Start = iPointX_Half
                        iPointY_Start = iCRowB - iKXHeight / 2
                        iPointX_End = iPointX_Return_Rec - iKXWidth / 2
                        iPointY_End = iPointY_Start
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End, iKXWidth / 4, 0.5)

                        iPointX_Start = iPointX_Half
                        iPointY_Start = iPointY_Half + iKXHeight / 2
                        iPointX_End = iPointX_Start
                        iPointY_End = iCRowB - iKXHeight / 2
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End, iKXWidth / 4, 0.5)
                        iPointX_Start = iPointX_Return_Rec - iKXWidth / 2
                        iPointY_Start = iPointY_Half + iKXHeight / 2
                        iPointX_End = iPointX_Start
                        iPointY_End = iCRowB - iKXHeight / 2
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End, iKXWidth / 4, 0.5)
                    End If
                End If
            Next
        Else
            ' Single-group layout: every device row draws its own feeder chain from the bus X
            ' (iRowA), with no group bus or bracket. iArray(3, 0) is the only GroupID, and iObj is
            ' still 0 here.
            iRowF = 0
            sCapsuleGrp1 = ""
            For iGrp = 0 To mduData.iCur_Num_EG - 1
                If mduData.EG(iGrp).FPXID = iFPXInd And mduData.EG(iGrp).GroupID = iArray(3, 0) Then
                    If iArray(4, 0) = 1 Then
                        If mduData.EG(iGrp).Device.Type = enumDeviceType.DT_Capsule Then
                            If Not sCapsuleGrp1.Contains("'" & CStr(iArray(3, 0)) & "'") Then
                                sCapsuleGrp1 = sCapsuleGrp1 & "'" & CStr(iArray(3, 0)) & "'"
                                iCreGroupNum = 1
                            Else
                                Continue For
                            End If
                        Else
                            iCreGroupNum = mduData.EG(iGrp).Num
                        End If
                    Else
                        iCreGroupNum = mduData.EG(iGrp).Num
                    End If
                    ' With both fixed at 1, the row formula reduces to base - H * (iRowF + k) - H
                    ' * (iRowF + k) / 4. Example: the third row (iRowF + k = 2) with H = 400 is at
                    ' base - 1000.
                    iNumEGSameGroup = 1
                    iSubObj = 1
                    '增加一排分3个EG每个的迭代
                    For k = 0 To iCreGroupNum - 1
                        iCRowA = iRowA
                        iCRowB = iPointY_Base - iKXHeight * (iObj + iRowF + k) - iKXHeight * ((iNumEGSameGroup - 1 + iRowF + k + iSubObj - 1) / 4)
                        iFile = 102
                        iSBT = 2
                        iPointX_Start = iCRowA
                        iPointY_Start = iCRowB
                        iPointX_End = iCRowA + iKXWidth / 2
                        iPointY_End = iPointY_Start
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                        iCRowA = iCRowA + iKXWidth / 2
                        iPointX_Start_N = iPointX_Start
                        iPointY_Start_N = iPointY_Start - iPEOffset
                        iPointY_End_N = iPointY_End - iPEOffset

                        iHSw = 2
                        DrawSwi(iBlmax, iHSw, iHalfLength, iSwiThick, fAlpha, iCreepCBHalf, iCRowA, iCRowB, 2)
                        iFile = 9
                        iPointX_Start = iCRowA
                        iPointY_Start = iCRowB + iHalfLength / 2
                        sText = (Trim(mduData.EG(iGrp).FSwitch.Name))
                        iFontStyle = (Encoding.Default.GetByteCount(sText))
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)

                        If Trim(sText) = "" Then sText = "未选择"
                        PrintLine(iBlmax, sText)

                        iFile = 9
                        iPointX_Start = iCRowA
                        iPointY_Start = iCRowB - iCharSpace * 2
                        sText = "Iz=" & mduData.EG(iGrp).FSwitch.Iz & "A"
                        iFontStyle = Len(sText)
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)
                        If Trim(sText) = "" Then sText = "未选择"
                        PrintLine(iBlmax, sText)

                        iCRowA = iCRowA + iHalfLength

                        If mduData.ZPX(zpxi).CreClass = 3 And mduData.FPX(iFPXInd).CrePos = 1 Then
                            iFile = 102
                            iSBT = 2
                            iPointX_Start = iCRowA
                            iPointY_Start = iCRowB
                            iPointX_End = iCRowA + iKXWidth / 2
                            iPointY_End = iPointY_Start
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)

                            iHSw = 3
                            DrawSwi(iBlmax, iHSw, iHalfLength, iSwiThick, fAlpha, iCreepCBHalf, iPointX_End, iPointY_Start, 2)
                            iFile = 9
                            iPointX_Start = iPointX_End
                            iPointY_Start = iCRowB + iHalfLength / 2
                            sText = (Trim(mduData.EG(iGrp).FCreep_Prot.Name))
                            iFontStyle = (Encoding.Default.GetByteCount(sText))
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)

                            If Trim(sText) = "" Then sText = "未选择"
                            PrintLine(iBlmax, sText)
                            iCRowA = iCRowA + iKXWidth / 2 + iHalfLength
                        End If

                        iFile = 102
                        iSBT = 2
                        iPointX_Start = iCRowA
                        iPointY_Start = iCRowB
                        iPointX_End = iCRowA + iKXWidth * 1.5
                        iPointY_End = iPointY_Start
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                        iFile = 9
                        iPointX_Start = iCRowA
                        sText = (Trim(mduData.EG(iGrp).sFWire))
                        iFontStyle = (Encoding.Default.GetByteCount(sText))
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)

                        If Trim(sText) = "" Then sText = "未选择"
                        PrintLine(iBlmax, sText)

                        iCRowA = iCRowA + iKXWidth * 1.5
                        '开始为排
                        If mduData.fDef_PE_Type = 0 Then
                            '  --PE线下面的横线
                            iFile = 102
                            iSBT = 2
                            iPointX_Start = iPointX_Start_N
                            iPointY_Start = iPointY_Start_N
                            iPointX_End = iCRowA
                            iPointY_End = iPointY_Start_N
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                            iFile = 9
                            iPointX_Start = iPointX_Start_N
                            iPointY_Start = iPointY_Start_N
                            sText = Trim(mduData.ZPX(zpxi).sWire)
                            iFontStyle = Encoding.Default.GetByteCount(sText)
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start + 20, iPointY_Start, dAngel, iCharSpace * 2 / 3, iCharBlank, iFontStyle)
                            PrintLine(iBlmax, "PE线")
                        End If

                        ' The device section starts here, and the PE start is moved iPEOffset left
                        ' and down from this point.
                        iPointX_Return_Rec = iCRowA
                        iFile = 102
                        iSBT = 2
                        iPointX_Start = iCRowA
                        iPointY_Start = iCRowB
                        iPointX_End = iCRowA + iKXWidth / 2
                        iPointY_End = iPointY_Start
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)

                        iPointX_Start_N = iPointX_Start - iPEOffset
                        iPointY_Start_N = iPointY_Start - iPEOffset
                        iPointY_End_N = iPointY_End - iPEOffset
                        iCRowA = iCRowA + iKXWidth / 2

                        If mduData.EG(iGrp).Device.Pe <= 3 And mduData.ZPX(zpxi).SwiType = 1 Then
                            iHSw = 1
                            DrawSwi(iBlmax, iHSw, iHalfLength, iSwiThick, fAlpha, iCreepCBHalf, iCRowA, iPointY_Start, 2)
                            iFile = 9
                            iPointX_Start = iCRowA
                            iPointY_Start = iCRowB + iHalfLength / 2
                            sText = (Trim(mduData.EG(iGrp).DaoSwi.Name))
                            iFontStyle = (Encoding.Default.GetByteCount(sText))
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)
                            If Trim(sText) = "" Then sText = "未选择"
                            PrintLine(iBlmax, sText)

                            iCRowA = iCRowA + iHalfLength
                            If mduData.EG(iGrp).Fuse.ID <> -1 Then
                                iFile = 113
                                iPointX_Start = iCRowA + iHalfLength
                                iPointY_Start = iCRowB - iHalfLength / 6
                                iPointX_End = iCRowA + iHalfLength * 2
                                iPointY_End = iCRowB + iHalfLength / 6
                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                                iFile = 9
                                iPointX_Start = iCRowA + iHalfLength
                                iPointY_Start = iCRowB - iCharSpace * 2
                                sText = Trim(mduData.EG(iGrp).Fuse.Name)
                                iFontStyle = Len(sText)
                                WriteLine(iBlmax, iFile)
                                WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)
                                If Trim(sText) = "" Then sText = "未选择"
                                PrintLine(iBlmax, sText)
                            End If
                        Else
                            iHSw = 2
                            DrawSwi(iBlmax, iHSw, iHalfLength, iSwiThick, fAlpha, iCreepCBHalf, iCRowA, iCRowB, 2)
                            iFile = 9
                            iPointX_Start = iCRowA
                            iPointY_Start = iCRowB + iHalfLength / 2
                            sText = (Trim(mduData.EG(iGrp).Switch.Name))
                            iFontStyle = (Encoding.Default.GetByteCount(sText))
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)

                            If Trim(sText) = "" Then sText = "未选择"
                            PrintLine(iBlmax, sText)

                            iFile = 9
                            If mduData.fDef_PE_Type = 0 Then
                                iPointX_Start = iCRowA + 75
                                iPointY_Start = iCRowB - iCharSpace * 2
                            Else
                                iPointX_Start = iCRowA
                                iPointY_Start = iCRowB - iCharSpace * 2
                            End If

                            sText = "Iz=" & mduData.EG(iGrp).Switch.Iz & "A"
                            iFontStyle = Len(sText)
                            WriteLine(iBlmax, iFile)
                            ' Here the rating label is shifted 20 right, against 6 in the
                            ' multi-group branch.
                            WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start + 20, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)

                            If Trim(sText) = "" Then sText = "未选择"
                            PrintLine(iBlmax, sText)

                            iCRowA = iCRowA + iHalfLength
                        End If

                        iFile = 102
                        iSBT = 10
                        iPointX_Start = iCRowA + iKXWidth / 4
                        iPointY_Start = iCRowB + iKXHeight / 4
                        iPointX_End = iPointX_Start
                        iPointY_End = iCRowB - iKXHeight / 4
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)

                        ' iHalfLength equals iKXWidth / 2, so (iCRowA - iHalfLength) + iKXWidth /
                        ' 2 equals iCRowA and this wire starts at the cursor. If either size
                        ' changes independently, the wire start and the protection symbol move
                        ' with it.
                        iFile = 102
                        iSBT = 2
                        iPointX_Start = (iCRowA - iHalfLength) + iKXWidth / 2
                        iPointY_Start = iCRowB
                        iPointX_End = (iCRowA - iHalfLength) + iKXWidth / 2 + iKXWidth * 1.25
                        iPointY_End = iPointY_Start
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                        iCRowA = (iCRowA - iHalfLength) + iKXWidth / 2 + iKXWidth * 1.25
                        iHSw = 3
                        DrawSwi(iBlmax, iHSw, iHalfLength, iSwiThick, fAlpha, iCreepCBHalf, iCRowA, iCRowB, 2)
                        iFile = 9
                        iPointX_Start = iCRowA
                        iPointY_Start = iCRowB + iHalfLength / 2
                        sText = (Trim(mduData.EG(iGrp).Creep_Prot.Name))
                        iFontStyle = (Encoding.Default.GetByteCount(sText))
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)
                        If Trim(sText) = "" Then sText = "未选择"
                        PrintLine(iBlmax, sText)

                        iCRowA = iCRowA + iHalfLength

                        '  --横向截断
                        iFile = 103
                        iSBT = 2
                        iPointX_Start = iPointX_Return_Rec + iKXWidth / 2 - iHalfLength * 2 / 3
                        iPointY_Start = iCRowB + iKXHeight / 2
                        iPointX_End = iPointX_Return_Rec + iKXWidth / 2 + iKXWidth * 2 + iHalfLength
                        iPointY_End = iPointY_Start
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End, iKXWidth / 4, 0.5)
                        iPointX_Start = iPointX_Return_Rec + iKXWidth / 2 - iHalfLength * 2 / 3
                        iPointY_Start = iCRowB - iKXHeight / 2
                        iPointX_End = iPointX_Return_Rec + iKXWidth / 2 + iKXWidth * 2 + iHalfLength
                        iPointY_End = iPointY_Start
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End, iKXWidth / 4, 0.5)

                        '  --竖向
                        iPointX_Start = iPointX_Return_Rec + iKXWidth / 2 - iHalfLength * 2 / 3
                        iPointY_Start = iCRowB + iKXHeight / 2
                        iPointX_End = iPointX_Start
                        iPointY_End = iCRowB - iKXHeight / 2
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End, iKXWidth / 4, 0.5)
                        iPointX_Start = iPointX_Return_Rec + iKXWidth / 2 + iKXWidth * 2 + iHalfLength
                        iPointY_Start = iCRowB + iKXHeight / 2
                        iPointX_End = iPointX_Start
                        iPointY_End = iCRowB - iKXHeight / 2
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End, iKXWidth / 4, 0.5)

                        ' A closing 1.25W wire follows the protection symbol; its end is also
                        ' where the PE line below ends.
                        iFile = 102
                        iSBT = 2
                        iPointX_Start = iCRowA
                        iPointY_Start = iCRowB
                        iPointX_End = iCRowA + iKXWidth * 1.25
                        iPointY_End = iCRowB
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End)
                        '画所有的竖线
                        If mduData.fDef_PE_Type = 0 Then
                            iFile = 102
                            iSBT = 2
                            iPointX_End_N = iPointX_End
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, iSBT, iPointX_Start_N, iPointY_Start_N, iPointX_End_N, iPointY_End_N)
                            iFile = 9
                            iPointX_Start = iPointX_Start_N
                            iPointY_Start = iPointY_Start_N
                            sText = Trim(mduData.ZPX(zpxi).sWire)
                            iFontStyle = Encoding.Default.GetByteCount(sText)
                            WriteLine(iBlmax, iFile)
                            WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start + 2 * iPEOffset, iPointY_Start, dAngel, iCharSpace * 2 / 3, iCharBlank, iFontStyle)
                            PrintLine(iBlmax, "PE线")
                        End If
                        '字符
                        iFile = 9
                        ' The device name goes 3W past the section start, and the power label 3.5W
                        ' + 50 past it, 120 below the row.
                        iPointX_Start = iPointX_Return_Rec + iKXWidth * 3
                        iPointY_Start = iCRowB
                        sText = (Trim(mduData.EG(iGrp).Device.Name))
                        iFontStyle = (Encoding.Default.GetByteCount(sText))
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start + 20, iPointY_Start + 6, dAngel, iCharSpace, iCharBlank, iFontStyle)

                        If Trim(sText) = "" Then sText = "未选择"
                        PrintLine(iBlmax, sText)

                        iFile = 9
                        iPointX_Start = iPointX_Return_Rec + iKXWidth * 3.5 + 50
                        iPointY_Start = iCRowB - iCharSpace * 2
                        sText = mduData.EG(iGrp).Device.Pe & "kW"

                        iFontStyle = (Encoding.Default.GetByteCount(sText))
                        WriteLine(iBlmax, iFile)
                        WriteLine(iBlmax, strPicOrien, iAngel, iPointX_Start, iPointY_Start, dAngel, iCharSpace, iCharBlank, iFontStyle)
                        If Trim(sText) = "" Then sText = "未选择"
                        PrintLine(iBlmax, sText)
                    Next
                    ' The next entry's rows continue below this entry's rows.
                    iRowF = iRowF + iCreGroupNum
                End If
            Next
        End If

        '修正一个点，才能兼容开关
        If iObj = 1 Then iObj = 2
        iObj = iRowNum

        '画出总保护部分
        '总保护开关
        iPointX_Start = fOriginX + iKXWidth / 3 + iPointX_End_Last / 4
        iPointY_Start = iPointY_Base - iKXHeight * (iObj - 1) - iKXHeight / 4 + iPointY_Return
        iHSw = 1
        '总开关
        DrawPE_N(iBlmax, iHSw, iPointX_End_Last, iPointY_Return, iPointX_Start, iPointY_Start, 2, "PE", dAngel, iCharSpace, iCharBlank)
        iPointY_Start = iPointY_Base - iKXHeight * (iObj - 1) - iKXHeight / 4 + iPointY_Return * 3
        iHSw = 1
        DrawPE_N(iBlmax, iHSw, iPointX_End_Last, iPointY_Return, iPointX_Start, iPointY_Start, 2, "N", dAngel, iCharSpace, iCharBlank)
        ' A dashed rectangle surrounds the incoming section, from W/3 to 5W - iHalfLength (133.33
        ' to 1800 for W = 400). Vertically it spans base + H/2 to the bus's lower end, 1400 down
        ' to 0 in the 3-row example.
        iFile = 103
        iSBT = 2
        iPointX_Start = fOriginX + iKXWidth / 3
        iPointY_Start = iPointY_Base + iKXHeight / 2
        iPointX_End = fOriginX + iKXWidth * 5 - iHalfLength
        iPointY_End = iPointY_Start
        WriteLine(iBlmax, iFile)
        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End, iKXWidth / 4, 0.5)
        iPointX_Start = fOriginX + iKXWidth / 3
        iPointY_Start = iPointY_Base - iKXHeight * (iObj - 1) - iKXHeight / 4 - iKXHeight * iObj / 4
        iPointX_End = fOriginX + iKXWidth * 5 - iHalfLength
        iPointY_End = iPointY_Start
        WriteLine(iBlmax, iFile)
        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End, iKXWidth / 4, 0.5)

        iPointX_Start = fOriginX + iKXWidth / 3
        iPointY_Start = iPointY_Base + iKXHeight / 2
        iPointX_End = iPointX_Start
        iPointY_End = iPointY_Base - iKXHeight * (iObj - 1) - iKXHeight / 4 - iKXHeight * iObj / 4
        WriteLine(iBlmax, iFile)
        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End, iKXWidth / 4, 0.5)
        iPointX_Start = fOriginX + iKXWidth * 5 - iHalfLength
        iPointY_Start = iPointY_Base + iKXHeight / 2
        iPointX_End = iPointX_Start
        iPointY_End = iPointY_Base - iKXHeight * (iObj - 1) - iKXHeight / 4 - iKXHeight * iObj / 4
        WriteLine(iBlmax, iFile)
        WriteLine(iBlmax, iSBT, iPointX_Start, iPointY_Start, iPointX_End, iPointY_End, iKXWidth / 4, 0.5)

Cleaning:
        ' Cleaning is reached by falling through after a successful run as well as by an error.
        ' Err.GetException returns Nothing when no error is pending, so the rethrow happens only
        ' on failure.
        Dim oErr As Exception = Err.GetException()
        '关闭文件
        iFile = -1
        WriteLine(iBlmax, iFile)
        FileClose(iBlmax)
        If oErr IsNot Nothing Then Throw oErr
    End Sub
End Module
