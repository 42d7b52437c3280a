' Writes the vertical single-line diagram of one low-voltage distribution box, chosen by zpxi, as
' a text drawing file at sDATName. First it counts this box's secondary feeders (FPX) and its
' cabinets without feeders (GX), and derives the drawing height from those counts. It then writes
' a header record, followed by these drawing records: the incoming row with its main switch and
' optional leakage protector, the vertical bus, the PE/N terminals, a dashed box frame, and one
' row per cabinet, with extra rows and a dashed sub-frame for cabinets that feed more than one
' FPX. Each record is a code line (102 for solid segments, 103 for dashed segments, 9 for text, -1
' for end) followed by a parameter line, and text records add a third line with the text. Rows go
' downward from the top y WMFY0, and the -1 record is written on both the normal and the error
' path.
Option Strict Off
Option Explicit On

Partial Module mduDraw


    ''' <summary>
    ''' 竖排低压配电箱 zpxi低压配电箱ID
    ''' </summary>
    ''' <param name="zpxi"></param>
    ''' <param name="sDATName">dat文件名</param>
    ''' <remarks></remarks>
    Private Sub CreateZPXDatNew(ByVal zpxi As Short, ByRef sDATName As String)

        Dim k As Short, L As Short, p As Short
        Dim WMFR As Single '文字倾斜角度
        Dim iIsHaveGXSwitch As Boolean
        Dim bHaveMultiFPX As Boolean
        ' Roles of these variables: j is the running x along the current row, m the running x
        ' along an FPX row, o the y of the current FPX row, p the y of the last FPX row drawn, and
        ' q the height of the FPX rows already placed in the current cabinet. k and L hold the
        ' left and right x of a secondary panel frame.
        Dim j As Short, m As Short, N As Short, o As Short, q As Short
        Dim FPXInfo(,) As String
        ' Holds the vertical space each FPX row takes, indexed by global FPX index. It is added
        ' into cabinet heights and into q, never into x positions.
        Dim FPXWidthValue() As Short
        Dim iAll_FPX_Len As Short
        Dim Num_GXExceptFPX As Short
        Dim iGXHeight As Short, iGXOffset As Short
        Dim ZPXL As Single '文字高度
        Dim i As Short
        Dim nDBGunSum As Short
        Dim m_FileHandle As Short
        Dim iFPXCnt As Short

        '文字宽度高度
        Dim WMFTX(8, 2) As Short '所画元件体线的长度,宽度,高度

        Dim nHighestLevel As Short, nEGGroupNum As Short
        Dim sEGList As String
        Dim ic As Short
        ' nTxtType and nTxtMode never change, so every text record carries 3 and 1 as its first
        ' two fields.
        Dim nTxtType As Short = 3
        Dim nTxtMode As Short = 1
        Dim iCnt As Short
        Dim sngSwiAngle As Single
        Dim nRGAP As Short, nSWI_FRM As Short, DAT_Y As Short
        Dim iCode As Integer, iType As Integer
        Dim iTxtLen As Short, nCreLayHeight As Short, nSWI_THK As Short, PIP_GAP As Short
        Dim sTxt As String
        Dim iSwiHeight As Short, DAT_X As Short
        ' SW_TXTWIDTH is the width field written into every text record; it is never changed.
        Dim SW_TXTWIDTH As Single = 45

        ' lX1/lY1/lX2/lY2 are reused for the endpoints of whichever record is being written next.
        ' The lPE values hold a parallel PE line that runs PIP_GAP below its row.
        Dim lBaseX As Single, lX1 As Single, lPEX1 As Single, lX2 As Single, lPEX2 As Single
        Dim iOrgX As Short, iTotalWidth As Short
        Dim lBaseY As Single, lY1 As Single, lPEY1 As Single, lY2 As Single, lPEY2 As Single, WMFY0 As Single
        Dim iOrgY As Short

        '#############################START################
        q = 0
        bHaveMultiFPX = True

        ' Any run-time error jumps to end_l, which still writes the -1 terminator and closes the
        ' file, then passes the error on to the caller.
        On Error GoTo end_l

        ' The free file number is taken here, but the file is only opened once all counting is
        ' done.
        m_FileHandle = FreeFile()

        ' The picture length is set to the same value of 3000 for every box this routine draws.
        mduData.nPicLen = 3000

        ZPXL = 60 '低压配电箱文字高度
        WMFR = 0
        DAT_X = 400 '低压配电箱长度值
        ' iSwiHeight is the base row height, and a whole row occupies iSwiHeight * 1.25. For
        ' example, 400 gives rows of 500, and 350 gives 437.5, which is stored as 438 in Short
        ' fields.
        If mduData.fDef_PE_Type = 0 Then
            iSwiHeight = 400
        Else
            iSwiHeight = 350
        End If

        ' All spacing derives from DAT_X = 400, and each Single result is rounded into a Short.
        ' This gives DAT_Y 200, nRGAP 13.33→13, nSWI_FRM 66.67→67, nSWI_THK 266.67→267,
        ' nCreLayHeight 67, and PIP_GAP 133 (row 400) or 117 (row 350).
        DAT_Y = DAT_X / 2
        nRGAP = DAT_X / 30
        ' This angle is in radians and is passed unchanged to every DrawSwi call.
        sngSwiAngle = 0.5236 'PI/6
        nSWI_FRM = DAT_Y / 3
        nSWI_THK = DAT_X * 2 / 3
        nCreLayHeight = DAT_Y / 3
        PIP_GAP = iSwiHeight / 3

        '计算总共有多少个二次侧面^^^^^^^^^^^^ FPX^^^^^^^^^^
        mduData.ZPX(zpxi).Num_FPX = 0
        ' A feeder belongs to this box when the cabinet named by its GXID has ZPXID = zpxi. The
        ' stored counter is reset to 0 first, so a repeated call does not add to an earlier count.
        For iCnt = 0 To mduData.FPX.Count - 1
            If mduData.GX(mduData.FPX(iCnt).GXID).ZPXID = zpxi Then
                mduData.ZPX(zpxi).Num_FPX = mduData.ZPX(zpxi).Num_FPX + 1
            End If
        Next

        '计算低压配电箱ZPX下有多少个开关柜Num_GXNoFPX,除去二次侧面<<Num_GXNoFPX> ====================================
        mduData.ZPX(zpxi).Num_GXNoFPX = 0
        ' Counts the cabinets of this box that feed no FPX. Each of these later takes exactly one
        ' row.
        For i = 0 To mduData.GX.Count - 1
            If mduData.GX(i).Num_FPX = 0 And mduData.GX(i).ZPXID = zpxi Then
                mduData.ZPX(zpxi).Num_GXNoFPX = mduData.ZPX(zpxi).Num_GXNoFPX + 1
            End If
        Next
        '计算总共有多少个开关柜(除去二次侧面) ############################################################
        Num_GXExceptFPX = mduData.ZPX(zpxi).Num_FPX + mduData.ZPX(zpxi).Num_GXNoFPX

        '计算低压配电箱下出线所有二次侧面总长度
        iAll_FPX_Len = 0
        ' Both arrays are sized for every FPX in the model, not only this box's. Entries belonging
        ' to other boxes stay empty or 0, and later lookups use the global FPX index.
        ReDim FPXWidthValue(mduData.iCur_Num_FPX - 1)
        ReDim FPXInfo(mduData.iCur_Num_FPX - 1, 3)
        iIsHaveGXSwitch = False

        ' For each FPX of this box, this loop summarizes its EG entries into FPXInfo and gives the
        ' feeder one row height.
        For i = 0 To mduData.iCur_Num_FPX - 1
            If mduData.GX(mduData.FPX(i).GXID).ZPXID = zpxi Then
                'FPX
                nHighestLevel = 1
                nEGGroupNum = 0
                sEGList = "'1'"
                nDBGunSum = 0
                ' EG entries are scanned from last to first. Only entries whose FPXID equals this
                ' FPX index take part.
                For iCnt = mduData.iCur_Num_EG - 1 To 0 Step -1
                    If mduData.EG(iCnt).FPXID = i Then
                        If nHighestLevel < mduData.EG(iCnt).GroupID Then
                            nHighestLevel = mduData.EG(iCnt).GroupID
                        End If
                        ' The first EG seen for a new group only registers that group. Only later
                        ' EGs of an already listed group, including every group-1 EG, reach the
                        ' else branch and add to nDBGunSum.
                        If Not sEGList.Contains("'" & mduData.EG(iCnt).GroupID & "'") Then
                            sEGList = IIf(sEGList.Length = 0, "'" & mduData.EG(iCnt).GroupID & "'", sEGList & ",'" & mduData.EG(iCnt).GroupID & "'")
                            nEGGroupNum = nEGGroupNum + 1
                        Else
                            ' An EG whose device type is 2 adds 1 only once. iIsHaveGXSwitch is
                            ' set before the FPX loop and never reset, so only the first such EG
                            ' across the whole box counts. Other EGs add their Num.
                            If mduData.EG(iCnt).Device.Type = 2 Then
                                If Not iIsHaveGXSwitch Then
                                    nDBGunSum = nDBGunSum + 1
                                    iIsHaveGXSwitch = True
                                End If
                            Else
                                nDBGunSum = nDBGunSum + mduData.EG(iCnt).Num
                            End If
                        End If
                    End If
                Next
                ' The four columns are: highest group id, number of newly listed groups, summed
                ' count, and the group list with quotes removed (for example "1,2").
                FPXInfo(i, 0) = CStr(nHighestLevel)
                FPXInfo(i, 1) = CStr(nEGGroupNum)
                FPXInfo(i, 2) = CStr(nDBGunSum)
                FPXInfo(i, 3) = sEGList.Replace("'", "")
                ' Each feeder row is iSwiHeight * 1.25 tall: 500, or 437.5 rounded to 438.
                ' iAll_FPX_Len is the total height of all feeder rows.
                FPXWidthValue(i) = iSwiHeight + iSwiHeight / 4
                iAll_FPX_Len = iAll_FPX_Len + FPXWidthValue(i)
            End If
        Next

        ' Output mode creates the file or empties an existing one, so every call rewrites the
        ' whole drawing.
        FileOpen(m_FileHandle, sDATName, OpenMode.Output)

        iOrgX = 0
        iOrgY = 0
        ' The base width is 1800 + 600 = 2400. It grows by 1600 or 1200 when any cabinet feeds
        ' more than one FPX (an extra switch column), and then by 1200 more. The result is 3600,
        ' or 5200/4800.
        iTotalWidth = DAT_X * 4.5
        iTotalWidth = iTotalWidth + DAT_X * 1.5
        bHaveMultiFPX = False
        For i = 0 To mduData.iCur_Num_GX - 1
            If mduData.GX(i).ZPXID = zpxi AndAlso mduData.GX(i).Num_FPX > 1 Then
                bHaveMultiFPX = True
                Exit For
            End If
        Next
        If bHaveMultiFPX Then
            ' IIf evaluates both branches, but both are plain products, so that is harmless here.
            iTotalWidth = iTotalWidth + IIf(mduData.fDef_WMF_Type = 0, DAT_X * 4, DAT_X * 3)
        End If
        iTotalWidth = iTotalWidth + DAT_X * 3

        ' Total height equals plain-cabinet rows plus feeder rows. For example, with rows of 400,
        ' two plain cabinets and three FPX give 2*500 + 1500 = 2500. This value is also the top y,
        ' and every row is placed below it.
        WMFY0 = mduData.ZPX(zpxi).Num_GXNoFPX * (iSwiHeight + iSwiHeight / 4) + iAll_FPX_Len
        'PRINT #####################################################################################################
        WriteLine(m_FileHandle, iOrgX, iOrgY, iTotalWidth, WMFY0)

        '进线
        j = 0
        o = 0
        lBaseX = iOrgX
        lBaseY = WMFY0 - iSwiHeight / 2
        iCode = 102
        iType = 2
        lX1 = lBaseX
        lY1 = lBaseY
        lX2 = lBaseX + DAT_X
        lY2 = lBaseY
        WriteLine(m_FileHandle, iCode)
        WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2)
        ' The PE line's start is recorded now, PIP_GAP below the row. It is written later, once
        ' the end of the row's last segment is known.
        lPEX1 = lX1
        lPEY1 = lY1 - PIP_GAP
        lPEY2 = lY2 - PIP_GAP
        iCode = 9
        lX1 = lBaseX
        lY1 = lBaseY
        sTxt = Trim(mduData.ZPX(zpxi).sWire)
        ' The length field is the UTF-16 byte count, two per character. It is taken before the
        ' placeholder substitution, so an empty wire name records 0 while the placeholder text is
        ' printed.
        iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
        WriteLine(m_FileHandle, iCode)
        WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1, lY1, SW_TXTWIDTH, ZPXL * 2 / 3, WMFR, iTxtLen)
        ' An empty text is replaced by a fixed placeholder, so the text line that follows a text
        ' record is never blank.
        If Trim(sTxt) = "" Then
            sTxt = "未选择"
        End If
        PrintLine(m_FileHandle, sTxt)

        '总开关
        j = lX2
        DrawSwi(m_FileHandle, 2, DAT_Y, nRGAP, sngSwiAngle, nSWI_FRM, j, lBaseY, 2)
        iCode = 9
        lX1 = j
        lY1 = lBaseY + DAT_Y / 2
        sTxt = Trim(mduData.ZPX(zpxi).Switch.Name)
        iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
        WriteLine(m_FileHandle, iCode)
        WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1, lY1, SW_TXTWIDTH, ZPXL, WMFR, iTxtLen)
        If Trim(sTxt) = "" Then
            sTxt = "未选择"
        End If
        PrintLine(m_FileHandle, sTxt)
        iCode = 9
        lX1 = j
        lY1 = lBaseY - ZPXL * 2
        sTxt = "Iz=" & mduData.ZPX(zpxi).Switch.Iz & "A"
        ' Here the length is a character count from Len, unlike the byte counts used for the other
        ' text records.
        iTxtLen = Len(sTxt)
        WriteLine(m_FileHandle, iCode)
        WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1, lY1 + 6, SW_TXTWIDTH, ZPXL, WMFR, iTxtLen)
        If Trim(sTxt) = "" Then
            sTxt = "未选择"
        End If
        PrintLine(m_FileHandle, sTxt)
        j = j + DAT_Y

        '漏电保护器
        If mduData.ZPX(zpxi).CrePos = 0 Then
            iCode = 102
            iType = 2
            lX1 = j
            lY1 = lBaseY
            lX2 = j + DAT_X / 2
            lY2 = lBaseY
            WriteLine(m_FileHandle, iCode)
            WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2)
            DrawSwi(m_FileHandle, 3, DAT_Y, nRGAP, sngSwiAngle, nSWI_FRM, lX2, lBaseY, 2)
            iCode = 9
            lX1 = j + DAT_X / 2
            lY1 = lBaseY + DAT_Y / 2
            sTxt = Trim(mduData.ZPX(zpxi).Creep_Prot.Name)
            iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
            WriteLine(m_FileHandle, iCode)
            WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1, lY1, SW_TXTWIDTH, ZPXL, WMFR, iTxtLen)
            If Trim(sTxt) = "" Then
                sTxt = "未选择"
            End If
            PrintLine(m_FileHandle, sTxt)
            j = j + DAT_X / 2 + DAT_Y
        End If

        ' This closing segment reaches the bus. The bus ends up at x 1200 with the incoming
        ' protector, or 800 without it.
        iCode = 102
        iType = 2
        lX1 = j
        lY1 = lBaseY
        lX2 = j + DAT_X / 2
        lY2 = lBaseY
        WriteLine(m_FileHandle, iCode)
        WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2)
        j = j + DAT_X / 2

        'PE线
        If mduData.fDef_PE_Type = 0 Then
            iCode = 102
            iType = 2
            lPEX2 = lX2
            WriteLine(m_FileHandle, iCode)
            WriteLine(m_FileHandle, iType, lPEX1, lPEY1, lPEX2, lPEY2)
            iCode = 9
            lX1 = lPEX1
            lY1 = lPEY1
            sTxt = Trim(mduData.ZPX(zpxi).sWire)
            iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
            WriteLine(m_FileHandle, iCode)
            WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1, lY1 + 6, SW_TXTWIDTH, ZPXL * 2 / 3, WMFR, iTxtLen)
            PrintLine(m_FileHandle, "PE线")
        End If

        '母线
        lBaseX = j
        lBaseY = WMFY0 - iSwiHeight / 2
        iCode = 102
        iType = 10
        lX1 = lBaseX
        lY1 = lBaseY + iSwiHeight / 4
        lX2 = lBaseX
        lY2 = lBaseY - mduData.ZPX(zpxi).Num_GXNoFPX * (iSwiHeight + iSwiHeight / 4) - iAll_FPX_Len + iSwiHeight / 2
        WriteLine(m_FileHandle, iCode)
        WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2)
        iCode = 9
        ' The box name is placed near the bottom, at y = h/4. It moves left by DAT_Y when the
        ' protector sits on the incoming row, so that it stays near the bus.
        If mduData.ZPX(zpxi).CrePos = 0 Then
            lX1 = lBaseX - DAT_Y
            lY1 = iSwiHeight / 4
        Else
            lX1 = lBaseX
            lY1 = iSwiHeight / 4
        End If
        sTxt = mduData.ZPX(zpxi).Name
        iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
        WriteLine(m_FileHandle, iCode)
        WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1 + 20, lY1, SW_TXTWIDTH, ZPXL, WMFR, iTxtLen)
        If Trim(sTxt) = "" Then
            sTxt = "未选择"
        End If
        PrintLine(m_FileHandle, sTxt)

        'PE、N端子
        lBaseX = iOrgX
        lBaseY = WMFY0 - iSwiHeight / 2
        lX1 = lBaseX + DAT_X - DAT_Y / 4 + nSWI_THK / 4
        lY1 = iSwiHeight / 4 + nCreLayHeight
        DrawPE_N(m_FileHandle, 1, nSWI_THK, nCreLayHeight, lX1 - 10, lY1 + 6, 2, "PE", SW_TXTWIDTH, ZPXL, WMFR)
        lY1 = iSwiHeight / 4 + 3 * nCreLayHeight
        DrawPE_N(m_FileHandle, 1, nSWI_THK, nCreLayHeight, lX1 - 10, lY1 + 6, 2, "N", SW_TXTWIDTH, ZPXL, WMFR)
        lX1 = lBaseX + DAT_X - DAT_Y / 4 + nSWI_THK / 4 + 1.5 * nSWI_THK
        lY1 = iSwiHeight / 4 + 3 * nCreLayHeight
        DrawPE_N(m_FileHandle, 2, nSWI_THK, nCreLayHeight, lX1, lY1 + 6, 2, "PE", SW_TXTWIDTH, ZPXL, WMFR)
        lBaseX = iOrgX + DAT_X * 3
        lX1 = lBaseX + 0.5 * nSWI_THK
        lY1 = iSwiHeight / 4 + 2 * nCreLayHeight
        DrawPE_N(m_FileHandle, 3, nSWI_THK / 2, nCreLayHeight * 3, lX1, lY1 + 6, 2, "PE", SW_TXTWIDTH, ZPXL, WMFR)

        '配电箱虚线框
        lBaseX = iOrgX
        lBaseY = WMFY0 - iSwiHeight / 2
        iCode = 103
        iType = 2
        lX1 = lBaseX + DAT_X - DAT_Y
        lY1 = WMFY0
        lX2 = lBaseX + DAT_X * 4 + DAT_Y
        lY2 = lY1
        WriteLine(m_FileHandle, iCode)
        WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2, DAT_X / 4, 0.5)
        lX1 = lBaseX + DAT_X - DAT_Y
        lY1 = lBaseY - mduData.ZPX(zpxi).Num_GXNoFPX * (iSwiHeight + iSwiHeight / 4) - iAll_FPX_Len + iSwiHeight / 2
        lX2 = lBaseX + DAT_X * 4 + DAT_Y
        lY2 = lY1
        WriteLine(m_FileHandle, iCode)
        WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2, DAT_X / 4, 0.5)
        lX1 = lBaseX + DAT_X - DAT_Y
        lY1 = WMFY0
        lX2 = lX1
        lY2 = lBaseY - mduData.ZPX(zpxi).Num_GXNoFPX * (iSwiHeight + iSwiHeight / 4) - iAll_FPX_Len + iSwiHeight / 2
        WriteLine(m_FileHandle, iCode)
        WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2, DAT_X / 4, 0.5)
        lX1 = lBaseX + DAT_X * 4 + DAT_Y
        lY1 = WMFY0
        lX2 = lX1
        lY2 = lBaseY - mduData.ZPX(zpxi).Num_GXNoFPX * (iSwiHeight + iSwiHeight / 4) - iAll_FPX_Len + iSwiHeight / 2
        WriteLine(m_FileHandle, iCode)
        WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2, DAT_X / 4, 0.5)

        '开关柜
        iGXOffset = 0
        iGXHeight = 0
        For i = 0 To mduData.iCur_Num_GX - 1
            If mduData.GX(i).ZPXID = zpxi Then
                ' Every cabinet row starts at x 800, whatever x the bus ended at.
                lBaseX = iOrgX + DAT_X * 2
                lBaseY = WMFY0 - iSwiHeight / 2 - iGXOffset
                ' A plain cabinet is one row tall (500 or 438). A cabinet with feeders is as tall
                ' as all its feeder rows, so two FPX give 1000. This height moves iGXOffset after
                ' the cabinet is drawn.
                iGXHeight = 0
                If mduData.GX(i).Num_FPX = 0 Then
                    iGXHeight = iSwiHeight + iSwiHeight / 4
                Else
                    For ic = 0 To mduData.iCur_Num_FPX - 1
                        If mduData.FPX(ic).GXID = i Then
                            iGXHeight = iGXHeight + FPXWidthValue(ic)
                        End If
                    Next
                End If
                ' This repeats the incoming pattern: a 200-long segment, the switch at 1000 with
                ' name and Iz labels, then j advances to 1200.
                j = lBaseX
                iCode = 102
                iType = 2
                lX1 = j
                lY1 = lBaseY
                lX2 = j + DAT_X / 2
                lY2 = lBaseY
                WriteLine(m_FileHandle, iCode)
                WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2)
                j = j + DAT_X / 2
                lPEX1 = lX1
                lPEY1 = lY1 - PIP_GAP
                lPEY2 = lY2 - PIP_GAP
                DrawSwi(m_FileHandle, 2, DAT_Y, nRGAP, sngSwiAngle, nSWI_FRM, j, lBaseY, 2)
                iCode = 9
                lX1 = j
                lY1 = lBaseY + DAT_Y / 2
                sTxt = Trim(mduData.GX(i).Switch.Name)
                iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
                WriteLine(m_FileHandle, iCode)
                WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1, lY1, SW_TXTWIDTH, ZPXL, WMFR, iTxtLen)
                If Trim(sTxt) = "" Then
                    sTxt = "未选择"
                End If
                PrintLine(m_FileHandle, sTxt)
                iCode = 9
                lX1 = j
                lY1 = lBaseY - ZPXL * 2
                sTxt = "Iz=" & mduData.GX(i).Switch.Iz & "A"
                iTxtLen = Len(sTxt)
                WriteLine(m_FileHandle, iCode)
                WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1, lY1 + 6, SW_TXTWIDTH, ZPXL, WMFR, iTxtLen)
                If Trim(sTxt) = "" Then
                    sTxt = "未选择"
                End If
                PrintLine(m_FileHandle, sTxt)
                j = j + DAT_Y
                ' A per-cabinet protector is added only when CrePos is 1 (segment 1200 to 1400,
                ' switch at 1400, j to 1600). A missing Creep_Prot gives an empty name, which
                ' prints the placeholder.
                If mduData.ZPX(zpxi).CrePos = 1 Then
                    iCode = 102
                    iType = 2
                    lX1 = j
                    lY1 = lBaseY
                    lX2 = j + DAT_X / 2
                    lY2 = lBaseY
                    WriteLine(m_FileHandle, iCode)
                    WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2)
                    DrawSwi(m_FileHandle, 3, DAT_Y, nRGAP, sngSwiAngle, nSWI_FRM, lX2, lBaseY, 2)
                    iCode = 9
                    lX1 = lX2
                    lY1 = lBaseY + DAT_Y / 2
                    If mduData.GX(i).Creep_Prot IsNot Nothing Then
                        sTxt = Trim(mduData.GX(i).Creep_Prot.Name)
                    Else
                        sTxt = ""
                    End If
                    iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
                    WriteLine(m_FileHandle, iCode)
                    WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1, lY1, SW_TXTWIDTH, ZPXL, WMFR, iTxtLen)
                    If Trim(sTxt) = "" Then
                        sTxt = "未选择"
                    End If
                    PrintLine(m_FileHandle, sTxt)
                    j = j + DAT_X / 2 + DAT_Y
                End If
                ' This 800-long segment carries two labels: the wire text 200+20 along it, and the
                ' cabinet name 600+50 along it.
                iCode = 102
                iType = 2
                lX1 = j
                lY1 = lBaseY
                lX2 = j + DAT_X * 2
                lY2 = lBaseY
                WriteLine(m_FileHandle, iCode)
                WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2)
                ' The cabinet's PE line runs from the row start (saved at lPEX1) to the end of
                ' this segment.
                If mduData.fDef_PE_Type = 0 Then
                    lPEX2 = lX2
                    WriteLine(m_FileHandle, iCode)
                    WriteLine(m_FileHandle, iType, lPEX1, lPEY1, lPEX2, lPEY2)
                    iCode = 9
                    lX1 = lPEX1
                    lY1 = lPEY1
                    sTxt = Trim(mduData.GX(i).sWire)
                    iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
                    WriteLine(m_FileHandle, iCode)
                    WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1 + 20, lY1 + 6, SW_TXTWIDTH, ZPXL * 2 / 3, WMFR, iTxtLen)
                    PrintLine(m_FileHandle, "PE线")
                End If
                iCode = 9
                lX1 = j + DAT_X / 2
                lY1 = lBaseY
                sTxt = Trim(mduData.GX(i).sWire)
                iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
                WriteLine(m_FileHandle, iCode)
                WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1 + 20, lY1 + 6, SW_TXTWIDTH, ZPXL * 2 / 3, WMFR, iTxtLen)
                If Trim(sTxt) = "" Then
                    sTxt = "未选择"
                End If
                PrintLine(m_FileHandle, sTxt)
                iCode = 9
                lX1 = j + DAT_X * 1.5 + 50
                lY1 = lBaseY
                sTxt = Trim(mduData.GX(i).Name)
                iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
                WriteLine(m_FileHandle, iCode)
                WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1, lY1 + 6, SW_TXTWIDTH, ZPXL, WMFR, iTxtLen)
                PrintLine(m_FileHandle, sTxt)
                j = j + DAT_X * 2
                o = lBaseY

                ' A cabinet with more than one FPX first gets a secondary panel: a segment, a
                ' switch and its labels. k keeps the panel frame's left x.
                If mduData.GX(i).Num_FPX > 0 Then
                    '二级配电柜
                    If mduData.GX(i).Num_FPX > 1 Then
                        k = j
                        iCode = 102
                        iType = 2
                        lX1 = j
                        lY1 = lBaseY
                        lX2 = j + DAT_X / 2
                        lY2 = lBaseY
                        WriteLine(m_FileHandle, iCode)
                        WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2)
                        j = j + DAT_X / 2
                        lPEX1 = lX1
                        lPEY1 = lY1 - PIP_GAP
                        lPEY2 = lY2 - PIP_GAP
                        DrawSwi(m_FileHandle, 2, DAT_Y, nRGAP, sngSwiAngle, nSWI_FRM, j, lBaseY, 2)
                        iCode = 9
                        lX1 = j
                        lY1 = lBaseY + DAT_Y / 2
                        sTxt = Trim(mduData.GX(i).Switch.Name)
                        iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
                        WriteLine(m_FileHandle, iCode)
                        WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1, lY1, SW_TXTWIDTH, ZPXL, WMFR, iTxtLen)
                        If Trim(sTxt) = "" Then
                            sTxt = "未选择"
                        End If
                        PrintLine(m_FileHandle, sTxt)
                        iCode = 9
                        lX1 = j
                        lY1 = lBaseY - ZPXL * 2
                        sTxt = "Iz=" & mduData.GX(i).Switch.Iz & "A"
                        iTxtLen = Len(sTxt)
                        WriteLine(m_FileHandle, iCode)
                        WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1, lY1 + 6, SW_TXTWIDTH, ZPXL, WMFR, iTxtLen)
                        If Trim(sTxt) = "" Then
                            sTxt = "未选择"
                        End If
                        PrintLine(m_FileHandle, sTxt)
                        j = j + DAT_Y
                        ' The secondary panel's protector needs CreClass 3 with CrePos 0. The
                        ' per-feeder protector needs CreClass 3 with CrePos 1, so a path gets at
                        ' most one of the two.
                        If mduData.ZPX(zpxi).CreClass = 3 And mduData.ZPX(zpxi).CrePos = 0 Then
                            iCode = 102
                            iType = 2
                            lX1 = j
                            lY1 = lBaseY
                            lX2 = j + DAT_X / 2
                            lY2 = lBaseY
                            WriteLine(m_FileHandle, iCode)
                            WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2)
                            DrawSwi(m_FileHandle, 3, DAT_Y, nRGAP, sngSwiAngle, nSWI_FRM, lX2, lBaseY, 2)
                            iCode = 9
                            lX1 = lX2
                            lY1 = lBaseY + DAT_Y / 2
                            If mduData.GX(i).Creep_Prot IsNot Nothing Then
                                sTxt = Trim(mduData.GX(i).Creep_Prot.Name)
                            Else
                                sTxt = ""
                            End If
                            iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
                            WriteLine(m_FileHandle, iCode)
                            WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1, lY1, SW_TXTWIDTH, ZPXL, WMFR, iTxtLen)
                            If Trim(sTxt) = "" Then
                                sTxt = "未选择"
                            End If
                            PrintLine(m_FileHandle, sTxt)
                            j = j + DAT_X / 2 + DAT_Y
                        End If
                        iCode = 102
                        iType = 2
                        lX1 = j
                        lY1 = lBaseY
                        lX2 = j + DAT_X / 2
                        lY2 = lBaseY
                        WriteLine(m_FileHandle, iCode)
                        WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2)
                        j = j + DAT_X / 2
                        ' This PE segment for the panel input uses the start saved in lPEX1 just
                        ' above.
                        If mduData.fDef_PE_Type = 0 Then
                            iCode = 102
                            iType = 2
                            lPEX2 = lX2
                            WriteLine(m_FileHandle, iCode)
                            WriteLine(m_FileHandle, iType, lPEX1, lPEY1, lPEX2, lPEY2)
                        End If
                    End If

                    '二次侧面
                    q = 0
                    iFPXCnt = 0
                    m = j
                    For ic = 0 To mduData.iCur_Num_FPX - 1
                        If mduData.FPX(ic).GXID = i Then
                            ' m restarts at j for every feeder, so all feeder rows of a cabinet
                            ' line up under one another.
                            m = j
                            o = lBaseY - q
                            ' Only multi-feeder cabinets get a per-feeder switch, protector and
                            ' 1.5*DAT_X segment. With a single feeder, the outgoing segment starts
                            ' right at j.
                            If mduData.GX(i).Num_FPX > 1 Then
                                iCode = 102
                                iType = 2
                                lX1 = m
                                lY1 = o
                                lX2 = m + DAT_X / 2
                                lY2 = lY1
                                WriteLine(m_FileHandle, iCode)
                                WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2)
                                m = m + DAT_X / 2
                                lPEY1 = lY1 - PIP_GAP
                                lPEY2 = lPEY1
                                DrawSwi(m_FileHandle, 2, DAT_Y, nRGAP, sngSwiAngle, nSWI_FRM, m, o, 2)
                                iCode = 9
                                lX1 = m
                                lY1 = o + DAT_Y / 2
                                sTxt = Trim(mduData.FPX(ic).Switch.Name)
                                iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
                                WriteLine(m_FileHandle, iCode)
                                WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1, lY1, SW_TXTWIDTH, ZPXL, WMFR, iTxtLen)
                                If Trim(sTxt) = "" Then
                                    sTxt = "未选择"
                                End If
                                PrintLine(m_FileHandle, sTxt)
                                iCode = 9
                                lX1 = m
                                lY1 = o - ZPXL * 2
                                sTxt = "Iz=" & mduData.FPX(ic).Switch.Iz & "A"
                                iTxtLen = Len(sTxt)
                                WriteLine(m_FileHandle, iCode)
                                WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1, lY1 + 6, SW_TXTWIDTH, ZPXL, WMFR, iTxtLen)
                                If Trim(sTxt) = "" Then
                                    sTxt = "未选择"
                                End If
                                PrintLine(m_FileHandle, sTxt)
                                m = m + DAT_Y
                                If mduData.ZPX(zpxi).CreClass = 3 And mduData.ZPX(zpxi).CrePos = 1 Then
                                    iCode = 102
                                    iType = 2
                                    lX1 = m
                                    lY1 = o
                                    lX2 = m + DAT_X / 2
                                    lY2 = o
                                    WriteLine(m_FileHandle, iCode)
                                    WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2)
                                    DrawSwi(m_FileHandle, 3, DAT_Y, nRGAP, sngSwiAngle, nSWI_FRM, lX2, o, 2)
                                    iCode = 9
                                    lX1 = lX2
                                    lY1 = o + DAT_Y / 2
                                    sTxt = Trim(mduData.FPX(ic).Creep_Prot.Name)
                                    iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
                                    WriteLine(m_FileHandle, iCode)
                                    WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1, lY1, SW_TXTWIDTH, ZPXL, WMFR, iTxtLen)
                                    If Trim(sTxt) = "" Then
                                        sTxt = "未选择"
                                    End If
                                    PrintLine(m_FileHandle, sTxt)
                                    m = m + DAT_X / 2 + DAT_Y
                                End If
                                iCode = 102
                                iType = 2
                                lX1 = m
                                lY1 = o
                                lX2 = m + DAT_X * 1.5
                                lY2 = lY1
                                WriteLine(m_FileHandle, iCode)
                                WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2)
                                iCode = 9
                                lX1 = m + DAT_X / 2
                                lY1 = o
                                sTxt = Trim(mduData.FPX(ic).sWire)
                                iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
                                WriteLine(m_FileHandle, iCode)
                                WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1 + 20, lY1 + 6, SW_TXTWIDTH, ZPXL * 2 / 3, WMFR, iTxtLen)
                                If Trim(sTxt) = "" Then
                                    sTxt = "未选择"
                                End If
                                PrintLine(m_FileHandle, sTxt)
                                ' L becomes the sub-frame's right x. Every feeder row follows the
                                ' same x path, so each overwrite stores the same value.
                                L = m + DAT_X / 2
                                m = m + DAT_X * 1.5
                                If mduData.fDef_PE_Type = 0 Then
                                    iCode = 102
                                    iType = 2
                                    lPEX2 = lX2
                                    WriteLine(m_FileHandle, iCode)
                                    ' The feeder's PE line starts at j, the left end of the feeder
                                    ' rows, rather than at the switch.
                                    WriteLine(m_FileHandle, iType, j, lPEY1, lPEX2, lPEY2)
                                    iCode = 9
                                    sTxt = Trim(mduData.FPX(ic).sWire)
                                    iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
                                    WriteLine(m_FileHandle, iCode)
                                    WriteLine(m_FileHandle, nTxtType, nTxtMode, j + 20, lPEY1 + 6, SW_TXTWIDTH, ZPXL * 2 / 3, WMFR, iTxtLen)
                                    If Trim(sTxt) = "" Then
                                        sTxt = "未选择"
                                    End If
                                    PrintLine(m_FileHandle, "PE线")
                                End If
                            End If
                            ' The outgoing segment is DAT_X/2 long and is labelled with a fixed
                            ' prefix followed by the feeder name.
                            N = m
                            iCode = 102
                            iType = 2
                            lX1 = m
                            lY1 = o
                            lX2 = m + DAT_X / 2
                            lY2 = lY1
                            WriteLine(m_FileHandle, iCode)
                            WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2)
                            lPEX1 = lX1
                            lPEY1 = lY1 - PIP_GAP
                            lPEY2 = lPEY1
                            If mduData.fDef_PE_Type = 0 Then
                                iCode = 102
                                iType = 2
                                WriteLine(m_FileHandle, iCode)
                                WriteLine(m_FileHandle, iType, lX1, lPEY1, lX2, lPEY2)
                            End If
                            iCode = 9
                            lX1 = m
                            lY1 = o
                            sTxt = "至" & Trim(mduData.FPX(ic).Name)
                            iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
                            WriteLine(m_FileHandle, iCode)
                            WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1 + 50, lY1 + 6, SW_TXTWIDTH, ZPXL, WMFR, iTxtLen)
                            PrintLine(m_FileHandle, sTxt)
                            m = m + DAT_X / 2
                            ' p keeps the y of the last feeder row drawn. This sets where the
                            ' sub-bus and sub-frame end.
                            p = o
                            q = q + FPXWidthValue(ic)
                        End If
                    Next
                Else
                    ' A cabinet without feeders just extends its row by 800 more, with a parallel
                    ' PE line when PE lines are enabled.
                    iCode = 102
                    iType = 2
                    lX1 = j
                    lY1 = lBaseY
                    lX2 = j + DAT_X * 2
                    lY2 = lY1
                    WriteLine(m_FileHandle, iCode)
                    WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2)
                    If mduData.fDef_PE_Type = 0 Then
                        lPEY1 = lY1 - PIP_GAP
                        lPEY2 = lPEY1
                        WriteLine(m_FileHandle, iCode)
                        WriteLine(m_FileHandle, iType, lX1, lPEY1, lX2, lPEY2)
                    End If
                End If
                ' The offset grows after each cabinet. For example, a plain cabinet followed by a
                ' two-feeder cabinet moves it by 500 and then by 1000.
                iGXOffset = iGXOffset + iGXHeight

                '二级配电柜母线及虚线框
                If mduData.GX(i).Num_FPX > 1 Then
                    iCode = 102
                    iType = 10
                    lX1 = j
                    lY1 = lBaseY + iSwiHeight / 4
                    lX2 = lX1
                    lY2 = p - iSwiHeight + iSwiHeight / 2
                    WriteLine(m_FileHandle, iCode)
                    WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2)
                    iCode = 9
                    lX1 = j - DAT_X
                    lY1 = lY2
                    sTxt = "二级配电柜"
                    iTxtLen = System.Text.Encoding.Unicode.GetByteCount(sTxt)
                    WriteLine(m_FileHandle, iCode)
                    WriteLine(m_FileHandle, nTxtType, nTxtMode, lX1 + 30, lY1, SW_TXTWIDTH, ZPXL, WMFR, iTxtLen)
                    PrintLine(m_FileHandle, sTxt)
                    ' The sub-frame's four dashed segments span k to L and lBaseY + h/2 down to p
                    ' - h/2.
                    iCode = 103
                    iType = 2
                    lX1 = k
                    lY1 = lBaseY + iSwiHeight / 2
                    lX2 = L
                    lY2 = lY1
                    WriteLine(m_FileHandle, iCode)
                    WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2, DAT_X / 4, 0.5)
                    lX1 = k
                    lY1 = p - iSwiHeight + iSwiHeight / 2
                    lX2 = L
                    lY2 = lY1
                    WriteLine(m_FileHandle, iCode)
                    WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2, DAT_X / 4, 0.5)
                    lX1 = k
                    lY1 = lBaseY + iSwiHeight / 2
                    lX2 = lX1
                    lY2 = p - iSwiHeight + iSwiHeight / 2
                    WriteLine(m_FileHandle, iCode)
                    WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2, DAT_X / 4, 0.5)
                    lX1 = L
                    lY1 = lBaseY + iSwiHeight / 2
                    lX2 = L
                    lY2 = p - iSwiHeight + iSwiHeight / 2
                    WriteLine(m_FileHandle, iCode)
                    WriteLine(m_FileHandle, iType, lX1, lY1, lX2, lY2, DAT_X / 4, 0.5)
                End If
            End If
        Next

' Normal completion also falls through to this label, with Err.Number still 0.
end_l:
        Dim exDraw As Exception = Nothing
        ' The error is captured before the terminator and close run, so it can be rethrown
        ' afterwards.
        If Err.Number <> 0 Then exDraw = Err.GetException()
        ' The -1 code marks the end of the records for whatever reads this file.
        iCode = -1
        WriteLine(m_FileHandle, iCode)
        FileClose(m_FileHandle)
        ' The original error is rethrown only after the file has been closed.
        If exDraw IsNot Nothing Then Throw exDraw
    End Sub

End Module
