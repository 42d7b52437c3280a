' Writes a text DAT file for the single-line drawing of one busbar: the incoming feeder with its
' main switch and optional fault protector, the vertical busbar, PE/N marks and a frame, then a
' block per cabinet on that busbar and a row per outgoing line of each cabinet. Each element is
' written as a type code line (102 and 103 lines, 9 text, -1 end) followed by a parameter line,
' and text elements add a third line holding the string. The layout is a grid of iColW-wide
' columns and iRowH-high rows. The row count computed first fixes the header height, and the
' cabinet loop then uses up those rows from top to bottom. DrawSwi and DrawPE_N write their
' symbols into the same open file number.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.OleDb
Imports ADODB
Partial Module mduDraw
#Region "制作ZPX.DAT图形数据文件"

    ''-------------------------------------------------------
    ''   创建DAT文件
    ''   Input   : ZPXI  - 母排序号
    ''   Referece: sDATName    - 各种型号所用数据文件名
    ''-------------------------------------------------------
    Private Sub CreateZPXDat(ByVal zpxi As Short, ByRef sDATName As String)
        ' Any runtime error jumps to err_Handle, which is also reached after normal completion, so
        ' the end marker is written and the file closed in both cases.
        On Error GoTo err_Handle

        Dim nZero As Single
        ' All four names are Short, so Single coordinates assigned to sTemp1 are rounded to whole
        ' units.
        Dim sTemp1, iFPXStartX, iGXStartX, iFPXNum As Short
        Dim sh As Single
        Dim I As Short
        Dim n_DAT As Short
        ' Every write below, including those inside DrawSwi and DrawPE_N, goes through this file
        ' number.
        n_DAT = CShort(FreeFile())
        nPicLen = 3000  '总长度,显示用
        Dim iFPXRow, K As Short
        Dim i_Style As Short = 3     'i_Style作为DrawText控件的参数，3为Center Horizontal
        Dim mCT As Short = 1         'Text Alignment
        Dim js As Short
        Dim nAnJing As Single
        Dim iPECL, iSwiW, a_W, L As Short
        Dim m_rect, i_LineType As Integer
        Dim sa, iPEH, iPEW, iPEOff As Short
        Dim sZPXWireName As String
        Dim iRowH, iColW As Short
        Dim a_Font_Size As Single = 45
        sh = 60
        nZero = 0

        ' The row is 400 high, or 350 when fDef_PE_Type is nonzero; every PE element below is
        ' drawn only when it is 0.
        iColW = 400
        If fDef_PE_Type = 0 Then
            iRowH = 400
        Else
            iRowH = 350
        End If

        ' Short targets round the quotients: with iColW 400 this gives a_W 200, iPECL 13, iSwiW
        ' 67, iPEW 267, iPEH 67 and iPEOff 133 (117 when iRowH is 350).
        a_W = iColW / 2
        iPECL = iColW / 30   '画进线柜的PE线
        nAnJing = 0.5236     '弧度，30度
        iSwiW = a_W / 3      '画刀开关的延长线的长
        iPEW = iColW * 2 / 3
        iPEH = a_W / 3
        iPEOff = iRowH / 3

        ' Counts outgoing lines whose cabinet hangs on this busbar; each FPX(js).GXID must be a
        ' valid GX index.
        ZPX(zpxi).Num_FPX = 0
        Dim x0, x1, pe_x1, x2, pe_x2 As Single
        Dim iTotalW, kw As Short
        Dim y0, y1, pe_y1, y2, pe_y2, nTotalH As Single
        Dim gr As Short
        For js = 0 To FPX.Count - 1
            If GX(FPX(js).GXID).ZPXID = zpxi Then
                ZPX(zpxi).Num_FPX = ZPX(zpxi).Num_FPX + 1
            End If
        Next

        ' A cabinet with no outgoing lines still takes one row, so it is counted separately.
        ZPX(zpxi).Num_GXNoFPX = 0
        For I = 0 To GX.Count - 1
            If GX(I).Num_FPX = 0 And GX(I).ZPXID = zpxi Then
                ZPX(zpxi).Num_GXNoFPX = ZPX(zpxi).Num_GXNoFPX + 1
            End If
        Next

        ' Total rows: for example, 3 outgoing lines plus 1 empty cabinet gives 4.
        iFPXNum = ZPX(zpxi).Num_FPX + ZPX(zpxi).Num_GXNoFPX
        ' Output mode creates or overwrites the file.
        FileOpen(n_DAT, sDATName, OpenMode.Output)
        '每个母排的左下角点坐标
        kw = 0
        gr = 0
        ' A single row is widened to two so the busbar, PE/N marks and frame fit. With 4 rows and
        ' iRowH 400 the header height is 1600, and the width is always 9 columns (3600). With no
        ' rows the height is 0.
        If iFPXNum = 1 Then
            L = 2
        Else
            L = iFPXNum
        End If
        iTotalW = 9 * iColW
        nTotalH = CDbl(L) * iRowH
        ' Header record: origin (0,0), then the total width and height of the drawing.
        WriteLine(n_DAT, kw, gr, iTotalW, nTotalH)

        '画进线
        x0 = kw
        ' The incoming line is centred in the top row, at y0 = 1600 - 200 = 1400 in the 4-row
        ' example, and spans the first column from x 0 to 400.
        y0 = nTotalH - iRowH / 2
        sTemp1 = x0
        m_rect = 102    '横线
        i_LineType = 2
        x1 = sTemp1 : y1 = y0 : x2 = sTemp1 + iColW : y2 = y0
        WriteLine(n_DAT, m_rect)
        WriteLine(n_DAT, i_LineType, x1, y1, x2, y2)
        ' The PE start point is stored iPEOff below the incoming line. That PE line is only drawn
        ' later, once the end x2 of the busbar stub is known.
        pe_x1 = x1 : pe_y1 = y1 - iPEOff : pe_y2 = y2 - iPEOff

        '写文字 进线 - Start
        m_rect = 9       '9 表示文字类型
        x1 = x0 : y1 = y0
        sZPXWireName = Trim(ZPX(zpxi).sWire)
        ' The count written before the text is the UTF-16 byte length of the trimmed string. It is
        ' taken before the 未选择 placeholder is substituted, so an empty name records 0.
        sa = System.Text.Encoding.Unicode.GetByteCount(sZPXWireName)
        WriteLine(n_DAT, m_rect)
        WriteLine(n_DAT, i_Style, mCT, x1, y1, a_Font_Size, sh * 2 / 3, nZero, sa)
        If Trim(sZPXWireName) = "" Then sZPXWireName = "未选择"
        PrintLine(n_DAT, sZPXWireName)
        '写文字 进线 - End

        sTemp1 = sTemp1 + iColW  '向右移动一个柜宽

        '总开关
        DrawSwi(n_DAT, 2, a_W, iPECL, nAnJing, iSwiW, sTemp1, y0, 2)
        ' DrawSwi has just drawn the main switch at x 400. Its name goes a_W/2 above the line and
        ' its Iz rating below it.
        m_rect = 9
        x1 = sTemp1 : y1 = y0 + a_W / 2
        sZPXWireName = Trim(ZPX(zpxi).Switch.Name)
        sa = System.Text.Encoding.Unicode.GetByteCount(sZPXWireName)
        WriteLine(n_DAT, m_rect)
        WriteLine(n_DAT, i_Style, mCT, x1, y1, a_Font_Size, sh, nZero, sa)
        If Trim(sZPXWireName) = "" Then sZPXWireName = "未选择"
        PrintLine(n_DAT, sZPXWireName)

        '写Iz值
        m_rect = 9
        x1 = sTemp1 : y1 = y0 - sh * 2
        sZPXWireName = "Iz=" & CStr(ZPX(zpxi).Switch.Iz) & "A"
        ' Here the count is Len, the character count, rather than the UTF-16 byte count used by
        ' the other labels.
        sa = Len(sZPXWireName)
        WriteLine(n_DAT, m_rect)
        WriteLine(n_DAT, i_Style, mCT, x1, y1 + 10, a_Font_Size, sh, nZero, sa)
        If Trim(sZPXWireName) = "" Then sZPXWireName = "未选择"
        PrintLine(n_DAT, sZPXWireName)

        ' The cursor moves past the switch symbol, to x 600.
        sTemp1 = sTemp1 + a_W

        ' The incoming-side protector is drawn only when CreClass is 1 or 3 and CrePos is 0: a
        ' link to 800, the protector at 800, and the cursor moves to 1000. CreClass 1 or 3 with
        ' another CrePos draws nothing here and leaves the cursor at 600. Any other CreClass
        ' bridges a full column to 1000.
        If ZPX(zpxi).CreClass = 1 Or ZPX(zpxi).CreClass = 3 Then
            If ZPX(zpxi).CrePos = 0 Then
                m_rect = 102
                i_LineType = 2
                x1 = sTemp1 : y1 = y0 : x2 = sTemp1 + iColW / 2 : y2 = y0
                WriteLine(n_DAT, m_rect)
                WriteLine(n_DAT, i_LineType, x1, y1, x2, y2)
                sTemp1 = sTemp1 + iColW / 2

                '写故障保护器的DAT - Start
                DrawSwi(n_DAT, 3, a_W, iPECL, nAnJing, iSwiW, sTemp1, y0, 2)
                m_rect = 9   '9 表示文字类型
                x1 = sTemp1 : y1 = y0 + a_W / 2
                sZPXWireName = Trim(ZPX(zpxi).Creep_Prot.Name)
                sa = System.Text.Encoding.Unicode.GetByteCount(sZPXWireName)
                WriteLine(n_DAT, m_rect)
                WriteLine(n_DAT, i_Style, mCT, x1, y1, a_Font_Size, sh, nZero, sa)
                If Trim(sZPXWireName) = "" Then sZPXWireName = "未选择"
                PrintLine(n_DAT, sZPXWireName)
                '写故障保护器的DAT - End

                sTemp1 = sTemp1 + a_W
            End If
        Else
            m_rect = 102
            i_LineType = 2
            x1 = sTemp1 : y1 = y0 : x2 = sTemp1 + iColW : y2 = y0
            WriteLine(n_DAT, m_rect)
            WriteLine(n_DAT, i_LineType, x1, y1, x2, y2)
            sTemp1 = sTemp1 + iColW
        End If

        '画去母线的线
        m_rect = 102
        ' A half-column stub leads to the busbar, which therefore lands at x 1200, or at 800 when
        ' the protector is placed on the cabinet side.
        i_LineType = 2
        x1 = sTemp1 : y1 = y0 : x2 = sTemp1 + iColW / 2 : y2 = y0
        WriteLine(n_DAT, m_rect)
        WriteLine(n_DAT, i_LineType, x1, y1, x2, y2)
        sTemp1 = sTemp1 + iColW / 2

        '绘制进线下面的PE线 -- begin
        If fDef_PE_Type = 0 Then
            m_rect = 102
            i_LineType = 2
            ' The PE line runs from the start of the incoming line to the end of the stub just
            ' drawn, parallel to it and iPEOff lower.
            pe_x2 = x2
            WriteLine(n_DAT, m_rect)
            WriteLine(n_DAT, i_LineType, pe_x1, pe_y1, pe_x2, pe_y2)

            '写文字 PE - Start
            m_rect = 9
            x1 = pe_x1 : y1 = pe_y1
            sZPXWireName = Trim(ZPX(zpxi).sWire)
            sa = System.Text.Encoding.Unicode.GetByteCount(sZPXWireName)
            WriteLine(n_DAT, m_rect)
            WriteLine(n_DAT, i_Style, mCT, x1, y1, a_Font_Size, sh * 2 / 3, nZero, sa)
            PrintLine(n_DAT, "PE线")
            '写文字 PE - End
        End If
        '画PE -- end

        '绘制主母线
        x0 = sTemp1
        y0 = nTotalH - iRowH / 2
        ' With n = rows - 1 (raised to at least 1), the busbar runs from iRowH/4 above the top row
        ' centre down to y0 - n*iRowH - iRowH/2. That is 1500 down to 0 for 4 rows, and 700 down
        ' to 0 in the widened single-row case.
        iFPXNum = iFPXNum - 1
        If iFPXNum = 0 Then iFPXNum = 1
        m_rect = 102
        i_LineType = 10
        x1 = x0 : y1 = y0 + iRowH / 4
        x2 = x0 : y2 = y0 - CDbl(iRowH) * iFPXNum - iRowH / 2
        WriteLine(n_DAT, m_rect)
        WriteLine(n_DAT, i_LineType, x1, y1, x2, y2)

        '写母排名称 - Start
        m_rect = 9     '9 表示文字类型
        ' The name sits a quarter row above the bottom. It goes left of the busbar when the
        ' protector is on the incoming side, otherwise just to its right.
        If ZPX(zpxi).CrePos = 0 Then
            x1 = x0 - a_W - 20
            y1 = y0 - CDbl(iRowH) * iFPXNum - iRowH / 4
        Else
            x1 = x0 + 20
            y1 = y0 - CDbl(iRowH) * iFPXNum - iRowH / 4
        End If

        sZPXWireName = ZPX(zpxi).Name
        sa = System.Text.Encoding.Unicode.GetByteCount(sZPXWireName)
        WriteLine(n_DAT, m_rect)
        WriteLine(n_DAT, i_Style, mCT, x1, y1, a_Font_Size, sh, nZero, sa)
        If Trim(sZPXWireName) = "" Then sZPXWireName = "未选择"
        PrintLine(n_DAT, sZPXWireName)
        '写母排名称 - End

        '画PE、N线
        x0 = kw
        y0 = nTotalH - iRowH / 2
        x1 = x0 + iColW - a_W / 4 + iPEW / 4
        y1 = y0 - CDbl(iRowH) * iFPXNum - iRowH / 4 + iPEH
        DrawPE_N(n_DAT, 1, iPEW, iPEH, x1, y1, 2, "PE", a_Font_Size, sh, nZero)
        y1 = y0 - CDbl(iRowH) * iFPXNum - iRowH / 4 + 3 * iPEH
        DrawPE_N(n_DAT, 1, iPEW, iPEH, x1, y1, 2, "N", a_Font_Size, sh, nZero)

        x1 = x0 + iColW - a_W / 4 + iPEW / 4 + 1.5 * iPEW
        y1 = y0 - CDbl(iRowH) * iFPXNum - iRowH / 4 + 3 * iPEH
        DrawPE_N(n_DAT, 2, iPEW, iPEH, x1, y1, 2, "PE", a_Font_Size, sh, nZero)

        x0 = kw + iColW * 3
        x1 = x0 + 0.5 * iPEW
        y1 = y0 - CDbl(iRowH) * iFPXNum - iRowH / 4 + 2 * iPEH
        DrawPE_N(n_DAT, 3, iPEW / 2, iPEH * 3, x1, y1, 2, "PE", a_Font_Size, sh, nZero)

        '************************************************画外框-- Start
        x0 = kw
        ' The frame is drawn as four 103 records, each carrying two extra values after the
        ' coordinates. It spans x from iColW - a_W/4 = 350 to 7*iColW + a_W/4 = 2850, and y from
        ' the header height down to 0, e.g. 1600 to 0.
        y0 = nTotalH - iRowH / 2
        m_rect = 103
        i_LineType = 2
        x1 = x0 + iColW - a_W / 4
        y1 = y0 + iRowH / 2
        x2 = x0 + iColW * 7 + a_W / 4
        y2 = y1
        WriteLine(n_DAT, m_rect)          '上横线
        WriteLine(n_DAT, i_LineType, x1, y1, x2, y2, iColW / 4, 0.5)

        x1 = x0 + iColW - a_W / 4
        y1 = y0 - CDbl(iRowH) * iFPXNum - iRowH / 2
        x2 = x0 + iColW * 7 + a_W / 4
        y2 = y1
        WriteLine(n_DAT, m_rect)          '下横线
        WriteLine(n_DAT, i_LineType, x1, y1, x2, y2, iColW / 4, 0.5)

        x1 = x0 + iColW - a_W / 4
        y1 = y0 + iRowH / 2
        x2 = x1
        y2 = y0 - CDbl(iRowH) * iFPXNum - iRowH / 2
        WriteLine(n_DAT, m_rect)          '左侧竖线
        WriteLine(n_DAT, i_LineType, x1, y1, x2, y2, iColW / 4, 0.5)

        x1 = x0 + iColW * 7 + a_W / 4
        y1 = y0 + iRowH / 2
        x2 = x1
        y2 = y0 - CDbl(iRowH) * iFPXNum - iRowH / 2
        WriteLine(n_DAT, m_rect)          '右侧竖线
        WriteLine(n_DAT, i_LineType, x1, y1, x2, y2, iColW / 4, 0.5)
        '************************************************画外框-- End

        iGXStartX = sTemp1
        ' iFPXNum is reused as the running count of rows used by earlier cabinets. Each cabinet
        ' therefore starts below the previous one, and all cabinets start at the busbar x.
        iFPXNum = 0
        ' The loop runs to iCur_Num_GX, and the rows each cabinet reserves come from
        ' GX(I).Num_FPX. These must agree with the FPX entries counted above for the cabinets to
        ' stay inside the frame.
        For I = 0 To iCur_Num_GX - 1
            If GX(I).ZPXID = zpxi Then  '读出母排下面的所有柜子
                x0 = iGXStartX
                ' Each cabinet's row centre is y0 minus the rows already used. For example, a
                ' cabinet after one with 3 outgoing lines gets 1400 - 3*400 = 200.
                y0 = nTotalH - iRowH / 2 - CDbl(iRowH) * iFPXNum

                '如果柜里还有组件，柜对应几行，高度就是几
                If GX(I).Num_FPX = 0 Then
                    iFPXNum = iFPXNum + 1
                Else
                    iFPXNum = iFPXNum + GX(I).Num_FPX
                End If

                '连接母排的进线
                m_rect = 102
                i_LineType = 2
                x1 = x0 : y1 = y0 : x2 = x0 + iColW / 2 : y2 = y0
                WriteLine(n_DAT, m_rect)
                WriteLine(n_DAT, i_LineType, x1, y1, x2, y2)
                ' The cabinet switch sits after a half-column stub, at busbar x + 200.
                sTemp1 = x2
                pe_x1 = x1 : pe_y1 = y1 - iPEOff : pe_y2 = y2 - iPEOff

                '柜的开关
                DrawSwi(n_DAT, 2, a_W, iPECL, nAnJing, iSwiW, sTemp1, y0, 2)
                m_rect = 9   '9 表示文字类型
                x1 = sTemp1 : y1 = y0 + a_W / 2
                sZPXWireName = Trim(GX(I).Switch.Name)
                sa = System.Text.Encoding.Unicode.GetByteCount(sZPXWireName)
                WriteLine(n_DAT, m_rect)
                WriteLine(n_DAT, i_Style, mCT, x1, y1, a_Font_Size, sh, nZero, sa)
                If Trim(sZPXWireName) = "" Then sZPXWireName = "未选择"
                PrintLine(n_DAT, sZPXWireName)

                m_rect = 9   '9 表示文字类型
                x1 = sTemp1 : y1 = y0 - sh * 2
                sZPXWireName = "Iz=" & CStr(GX(I).Switch.Iz) & "A"
                sa = Len(sZPXWireName)
                WriteLine(n_DAT, m_rect)
                WriteLine(n_DAT, i_Style, mCT, x1, y1 + 5, a_Font_Size, sh, nZero, sa)
                If Trim(sZPXWireName) = "" Then sZPXWireName = "未选择"
                PrintLine(n_DAT, sZPXWireName)

                sTemp1 = sTemp1 + a_W

                ' A cabinet-side protector is drawn only when CrePos is 1. Creep_Prot is checked
                ' because a cabinet may have none. Other CreClass values bridge a full column
                ' instead.
                If ZPX(zpxi).CreClass = 1 Or ZPX(zpxi).CreClass = 3 Then
                    If ZPX(zpxi).CrePos = 1 Then
                        m_rect = 102
                        i_LineType = 2
                        x1 = sTemp1 : y1 = y0 : x2 = sTemp1 + iColW / 2 : y2 = y0
                        WriteLine(n_DAT, m_rect)
                        WriteLine(n_DAT, i_LineType, x1, y1, x2, y2)
                        sTemp1 = sTemp1 + iColW / 2
                        DrawSwi(n_DAT, 3, a_W, iPECL, nAnJing, iSwiW, sTemp1, y0, 2)
                        m_rect = 9   '9 表示文字类型
                        x1 = sTemp1 : y1 = y0 + a_W / 2

                        If GX(I).Creep_Prot IsNot Nothing Then
                            sZPXWireName = Trim(GX(I).Creep_Prot.Name)
                        Else
                            sZPXWireName = ""
                        End If

                        sa = System.Text.Encoding.Unicode.GetByteCount(sZPXWireName)
                        WriteLine(n_DAT, m_rect)
                        WriteLine(n_DAT, i_Style, mCT, x1, y1, a_Font_Size, sh, nZero, sa)
                        If Trim(sZPXWireName) = "" Then sZPXWireName = "未选择"
                        PrintLine(n_DAT, sZPXWireName)

                        sTemp1 = sTemp1 + a_W
                    End If
                Else
                    m_rect = 102
                    i_LineType = 2
                    x1 = sTemp1 : y1 = y0 : x2 = sTemp1 + iColW : y2 = y0
                    WriteLine(n_DAT, m_rect)
                    WriteLine(n_DAT, i_LineType, x1, y1, x2, y2)
                    sTemp1 = sTemp1 + iColW
                End If

                '写配电柜的导线型号
                m_rect = 9   '9 表示文字类型
                ' The wire type goes a quarter column past the cursor and the cabinet name 1.5
                ' columns past it, both above the two-column line drawn next.
                x1 = sTemp1 + iColW / 4
                y1 = y0
                sZPXWireName = Trim(GX(I).sWire)
                sa = System.Text.Encoding.Unicode.GetByteCount(sZPXWireName)
                WriteLine(n_DAT, m_rect)
                WriteLine(n_DAT, i_Style, mCT, x1, y1, a_Font_Size, sh, nZero, sa)
                If Trim(sZPXWireName) = "" Then sZPXWireName = "未选择"
                PrintLine(n_DAT, sZPXWireName)

                '写配电柜的名称
                m_rect = 9    '9 表示文字类型
                x1 = sTemp1 + iColW * 3 / 2
                y1 = y0
                sZPXWireName = Trim(GX(I).Name)
                sa = System.Text.Encoding.Unicode.GetByteCount(sZPXWireName)
                WriteLine(n_DAT, m_rect)
                WriteLine(n_DAT, i_Style, mCT, x1, y1, a_Font_Size, sh, nZero, sa)
                ' The cabinet name is printed even when empty, without the 未选择 placeholder.
                PrintLine(n_DAT, sZPXWireName)

                '画横线
                m_rect = 102
                i_LineType = 2
                x1 = sTemp1 : y1 = y0 : x2 = sTemp1 + iColW * 2 : y2 = y0
                WriteLine(n_DAT, m_rect)
                WriteLine(n_DAT, i_LineType, x1, y1, x2, y2)
                sTemp1 = sTemp1 + iColW * 2

                '画竖线
                m_rect = 102
                i_LineType = 2
                x1 = sTemp1 : y1 = y0
                ' The riser joins the rows of this cabinet's outgoing lines. Its length is
                ' (Num_FPX - 1)*iRowH, e.g. 800 for 3 lines, and it is zero-length for 0 or 1.
                x2 = x1 : y2 = y0 - CDbl(Math.Max(GX(I).Num_FPX - 1, 0)) * iRowH
                WriteLine(n_DAT, m_rect)
                WriteLine(n_DAT, i_LineType, x1, y1, x2, y2)

                If fDef_PE_Type = 0 Then
                    'PE竖线
                    m_rect = 102
                    i_LineType = 2
                    ' The PE riser is shifted iPEOff left and down, running parallel to the phase
                    ' riser. The PE horizontal then joins it from the cabinet's entry point.
                    x1 = sTemp1 - iPEOff
                    y1 = y0 - iPEOff
                    x2 = x1
                    y2 = y0 - CDbl(Math.Max(GX(I).Num_FPX - 1, 0)) * iRowH - iPEOff
                    WriteLine(n_DAT, m_rect)
                    WriteLine(n_DAT, i_LineType, x1, y1, x2, y2)

                    'PE横线
                    pe_x2 = x2
                    WriteLine(n_DAT, m_rect)
                    WriteLine(n_DAT, i_LineType, pe_x1, pe_y1, pe_x2, pe_y2)

                    m_rect = 9
                    x1 = pe_x1 : y1 = pe_y1
                    sZPXWireName = Trim(ZPX(zpxi).sWire)
                    sa = System.Text.Encoding.Unicode.GetByteCount(sZPXWireName)
                    WriteLine(n_DAT, m_rect)
                    WriteLine(n_DAT, i_Style, mCT, x1 + 20, y1 + 5, a_Font_Size, sh * 2 / 3, nZero, sa)
                    PrintLine(n_DAT, "PE线")
                End If

                '画柜下面的各条出线
                iFPXRow = 0
                iFPXStartX = sTemp1
                For K = 0 To iCur_Num_FPX - 1
                    If FPX(K).GXID = I Then
                        x0 = iFPXStartX
                        m_rect = 102
                        i_LineType = 2
                        x1 = x0
                        y1 = y0 - CDbl(iFPXRow) * iRowH
                        ' The first segment is iColW + a_W = 600 long and carries the wire type.
                        ' The second adds 1.5 columns (600), so the line ends 1200 past the riser.
                        x2 = x0 + iColW + a_W
                        y2 = y0 - CDbl(iFPXRow) * iRowH
                        WriteLine(n_DAT, m_rect)
                        WriteLine(n_DAT, i_LineType, x1, y1, x2, y2)
                        sTemp1 = x2
                        ' The PE start is iPEOff left of the riser, which matches the x of the PE
                        ' riser.
                        pe_x1 = x1 - iPEOff : pe_y1 = y1 - iPEOff : pe_y2 = y2 - iPEOff

                        '出线的导线型号
                        m_rect = 9
                        x1 = x0
                        y1 = y0 - CDbl(iFPXRow) * iRowH
                        sZPXWireName = Trim(FPX(K).sWire)
                        sa = System.Text.Encoding.Unicode.GetByteCount(sZPXWireName)
                        WriteLine(n_DAT, m_rect)
                        WriteLine(n_DAT, i_Style, mCT, x1 + 20, y1 + 6, a_Font_Size, sh, nZero, sa)
                        If Trim(sZPXWireName) = "" Then sZPXWireName = "未选择"
                        PrintLine(n_DAT, sZPXWireName)

                        m_rect = 102
                        i_LineType = 2
                        x1 = sTemp1
                        y1 = y0 - CDbl(iFPXRow) * iRowH
                        x2 = sTemp1 + iColW * 3 / 2
                        y2 = y0 - CDbl(iFPXRow) * iRowH
                        WriteLine(n_DAT, m_rect)
                        WriteLine(n_DAT, i_LineType, x1, y1, x2, y2)
                        sTemp1 = sTemp1 + iColW * 3 / 2

                        If fDef_PE_Type = 0 Then
                            m_rect = 102
                            i_LineType = 2
                            pe_x2 = x2
                            WriteLine(n_DAT, m_rect)
                            WriteLine(n_DAT, i_LineType, pe_x1, pe_y1, pe_x2, pe_y2)

                            m_rect = 9
                            x1 = pe_x1 : y1 = pe_y1
                            sZPXWireName = Trim(ZPX(zpxi).sWire)
                            sa = System.Text.Encoding.Unicode.GetByteCount(sZPXWireName)
                            WriteLine(n_DAT, m_rect)
                            WriteLine(n_DAT, i_Style, mCT, x1 + 2 * iPEOff, y1 + 6, a_Font_Size, sh * 2 / 3, nZero, sa)
                            PrintLine(n_DAT, " PE线")
                        End If

                        '出线的去向
                        m_rect = 9
                        ' The destination label sits two columns past the riser. The 至 prefix
                        ' keeps the string non-empty, so the placeholder check never applies here.
                        x1 = x0 + iColW * 2
                        y1 = y0 - CDbl(iFPXRow) * iRowH
                        sZPXWireName = "至" + FPX(K).Name
                        sa = System.Text.Encoding.Unicode.GetByteCount(sZPXWireName)
                        WriteLine(n_DAT, m_rect)
                        WriteLine(n_DAT, i_Style, mCT, x1, y1 + 6, a_Font_Size, sh, nZero, sa)
                        If Trim(sZPXWireName) = "" Then sZPXWireName = "未选择"
                        PrintLine(n_DAT, sZPXWireName)

                        ' The next outgoing line of this cabinet goes one row lower.
                        iFPXRow = iFPXRow + 1
                    End If
                Next
            End If
        Next

err_Handle:
        ' The reader of the file stops at -1. FileClose releases the number obtained from
        ' FreeFile.
        m_rect = -1   '结束标志
        WriteLine(n_DAT, m_rect)
        FileClose(n_DAT)
    End Sub

#End Region


End Module
