' Writes a plain-text drawing description for one sub-board. The sub-board is the FPX entry at
' iFPXInd inside the ZPX entry zpxi, and the data comes from the shared mduData arrays. The file
' starts with a bounding-box record. After that come pairs of lines, a layer line and then an
' object line: layer 102 lines, layer 9 text (the string follows on its own line), layer 113
' rectangles and layer 103 frames, closed by a layer -1 record. Drawing runs left to right along
' the incoming feed to a vertical bus, then down the page group by group (GroupID 1 to 50), with
' each device row 1.25 × DeviceWidth below the previous one. Switch symbols and PE/N marks come
' from DrawSwi and DrawPE_N, which get the open file number and write into the same stream.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports ADODB

Partial Module mduDraw
    ''' <summary>
    ''' iFPXInd selects the FPX entry and filters EG entries by FPXID. zpxi selects the ZPX entry
    ''' whose CreClass, SwiType and sWire decide the creep and PE parts. sDATName is opened in
    ''' Output mode, so an existing file of that name is overwritten.
    ''' </summary>
    Private Sub CreateFPXDat(ByRef iFPXInd As Short, ByRef sDATName As String, ByVal zpxi As Short)
        Dim Angle As Single
        Dim TmpX, TmpX2, StartX, TmpY, PicIndn As Short
        Dim TextHeight As Single
        Dim i, k1, PicTmp, FID As Short
        ' C(g,1) accumulates the device count (sum of Num) of group g, and C(g,2) ends up holding
        ' the lowest EG index of that group. Only rows 1 to ADxfStyle are read when drawing.
        Dim C(50, 2) As Short
        Dim PicInd, k, j, k2, RowCount, iSwi, AngelTmp As Short
        Dim ArcLen As Single
        Dim Velo, r1, PicWidth, nModulesinGroup As Short
        Dim Layer As Integer
        ' ADxfStyle is both the group-ID cap and the upper bound of C's first dimension.
        Dim ADxfStyle As Short = 50
        ' Any runtime error jumps to L0, which still writes the -1 end record and closes the file,
        ' then raises the error again to the caller.
        On Error GoTo L0
        ' Sets a shared picture length on mduData as a side effect of every call.
        mduData.nPicLen = 3000
        ' iSwi and AngelTmp are written unchanged as the first two fields of every text record.
        iSwi = 3
        AngelTmp = 1
        Dim ObjectType As Integer
        Dim TextWidth, PicUnit, LinePicWidth, SubOffsetY As Short
        Dim TextString As String
        Dim DeviceWidth, PicHalfWidth As Short
        Dim CharWidth As Single = 45
        TextHeight = 60
        Angle = 0.0#

        PicHalfWidth = 400

        ' DeviceWidth sets the vertical pitch: every device row takes 1.25 × DeviceWidth, so the
        ' PE layout (fDef_PE_Type 0) is taller than the 350 one.
        If mduData.fDef_PE_Type = 0 Then
            DeviceWidth = 400
        Else
            DeviceWidth = 350
        End If
        ' Assigning to Short rounds to the nearest integer. With PicHalfWidth 400 this gives
        ' PicWidth 200, Velo 13 (400/30), r1 67, LinePicWidth 267, PicUnit 67, and SubOffsetY 133
        ' for DeviceWidth 400 or 117 for 350.
        PicWidth = PicHalfWidth / 2
        Velo = PicHalfWidth / 30

        ' ArcLen, Velo and r1 are only passed through unchanged to every DrawSwi call.
        ArcLen = 0.5236
        r1 = PicWidth / 3
        LinePicWidth = PicHalfWidth * 2 / 3
        PicUnit = PicWidth / 3
        SubOffsetY = DeviceWidth / 3

        ' FreeFile picks an unused file number. Every record of this drawing goes through FID,
        ' which DrawSwi and DrawPE_N also receive.
        FID = FreeFile()
        FileOpen(FID, sDATName, OpenMode.Output)

        PicIndn = 0
        Dim X0, Y0, X1, Y1, X2, Y2, X3, Y3, X4, Y4 As Single
        Dim PicLeft, PicTop, PicRight, PicBottom As Double
        ' Total device count of this sub-board. Each EG entry with a matching FPXID adds its Num,
        ' so one EG entry can stand for several devices, each drawn in its own row.
        For i = 0 To mduData.iCur_Num_EG - 1 Step 1
            If mduData.EG(i).FPXID = iFPXInd Then
                PicIndn = PicIndn + mduData.EG(i).Num
            End If
        Next i

        PicLeft = 0
        PicTop = 0
        ' A single device is laid out as two rows to keep a minimum height. With no devices
        ' RowCount is 0 and PicBottom becomes -DeviceWidth/4.
        If PicIndn = 1 Then
            RowCount = 2
        Else
            RowCount = PicIndn
        End If
        ' Width is fixed at 9 × 400 + 400 = 4000. Height gives each row 1.25 × DeviceWidth minus
        ' one trailing quarter: 3 devices with DeviceWidth 400 give 3 × 500 − 100 = 1400.
        PicRight = 9 * PicHalfWidth + 400
        PicBottom = RowCount * (DeviceWidth + DeviceWidth / 4) - DeviceWidth / 4

        'Write Picture Width and Picture Height
        WriteLine(FID, PicLeft, PicTop, PicRight, PicBottom)

        ' PicIndn is zeroed before Y0 is computed, so Y0 is always PicBottom − DeviceWidth/2 and
        ' rows step toward smaller Y. In the 1400 example Y0 is 1200.
        PicIndn = 0
        PicInd = 0
        ' Clears the per-group counters for groups 1 to 50 before the scan below fills them.
        For k = 1 To ADxfStyle
            C(k, 1) = 0
            C(k, 2) = 0
        Next k

        X0 = PicLeft
        Y0 = PicBottom - CDbl(DeviceWidth) * PicIndn - DeviceWidth / 2

        For k = 0 To mduData.iCur_Num_EG - 1
            If mduData.EG(k).FPXID = iFPXInd Then
                PicIndn = PicIndn + mduData.EG(k).Num
            End If
        Next k

        ' The incoming feed starts at X0 with a 200-unit line. X3, Y3 and Y4 remember its start
        ' one SubOffsetY lower, so the PE line drawn later runs parallel beneath the feed.
        Layer = 102
        ObjectType = 2
        X1 = X0
        Y1 = Y0
        X2 = X0 + PicHalfWidth / 2
        Y2 = Y0
        ' Each primitive is a layer line followed by its geometry line. ObjectType 2 records carry
        ' two end points.
        WriteLine(FID, Layer)
        WriteLine(FID, ObjectType, X1, Y1, X2, Y2)

        TmpX = X2
        X3 = X1
        Y3 = Y1 - SubOffsetY
        Y4 = Y2 - SubOffsetY

        ' Main incoming switch, variant 2, drawn at TmpX = 200. Its name is placed PicWidth/2
        ' above the feed and its Iz rating two text heights below, both starting at the same X.
        DrawSwi(FID, 2, PicWidth, Velo, ArcLen, r1, TmpX, Y0, 2)

        Layer = 9
        X1 = TmpX
        Y1 = Y0 + PicWidth / 2
        TextString = Trim(mduData.FPX(iFPXInd).Switch.Name)
        ' TextWidth is the byte count under the system default encoding, so double-byte characters
        ' count as two. It is taken before an empty name is replaced by the placeholder, so the
        ' placeholder is written with width 0.
        TextWidth = System.Text.Encoding.Default.GetByteCount(TextString)
        WriteLine(FID, Layer)
        ' Text record layout: iSwi, AngelTmp, insertion X and Y, char width 45, height 60, angle
        ' 0, then TextWidth.
        WriteLine(FID, iSwi, AngelTmp, X1, Y1, CharWidth, TextHeight, Angle, TextWidth)
        If Trim(TextString) = "" Then
            TextString = "未选择"
        End If
        ' PrintLine writes the string unquoted on its own line, whereas WriteLine writes
        ' comma-separated fields with strings quoted.
        PrintLine(FID, TextString)
        '书写文本

        Layer = 9
        X1 = TmpX
        Y1 = Y0 - TextHeight * 2
        TextString = "Iz=" + CStr(mduData.FPX(iFPXInd).Switch.Iz) + "A"
        ' For this label the width is Len, a character count, not a byte count.
        TextWidth = Len(TextString)
        WriteLine(FID, Layer)
        WriteLine(FID, iSwi, AngelTmp, X1, Y1, CharWidth, TextHeight, Angle, TextWidth)
        PrintLine(FID, TextString)

        ' Moves past the switch, which is treated as PicWidth wide. The bus X depends on the creep
        ' case. With CreClass 2 or 3 and CrePos 0, a creep protector is inserted and the bus lands
        ' at 1000. With CreClass 2 or 3 and any other CrePos, nothing is inserted and the bus
        ' lands at 600. Otherwise a plain PicWidth line fills the gap and the bus lands at 800.
        TmpX = TmpX + PicWidth
        If mduData.ZPX(zpxi).CreClass = 2 Or mduData.ZPX(zpxi).CreClass = 3 Then
            If mduData.FPX(iFPXInd).CrePos = 0 Then
                '输出接蠕变
                Layer = 102
                ObjectType = 2
                X1 = TmpX
                Y1 = Y0
                X2 = TmpX + PicHalfWidth / 2
                Y2 = Y0
                WriteLine(FID, Layer)
                WriteLine(FID, ObjectType, X1, Y1, X2, Y2)

                TmpX = TmpX + PicHalfWidth / 2
                ' The creep protector uses DrawSwi variant 3. With CrePos 1 it is drawn on each
                ' group feeder instead.
                DrawSwi(FID, 3, PicWidth, Velo, ArcLen, r1, TmpX, Y0, 2)

                Layer = 9
                X1 = TmpX
                Y1 = Y0 + PicWidth / 2
                TextString = Trim(mduData.FPX(iFPXInd).Creep_Prot.Name)
                TextWidth = System.Text.Encoding.Default.GetByteCount(TextString)
                WriteLine(FID, Layer)
                WriteLine(FID, iSwi, AngelTmp, X1, Y1, CharWidth, TextHeight, Angle, TextWidth)
                If Trim(TextString) = "" Then
                    TextString = "未选择"
                End If
                PrintLine(FID, TextString)
                '书写文本

                TmpX = TmpX + PicWidth
            End If
        Else
            Layer = 102
            ObjectType = 2
            X1 = TmpX
            Y1 = Y0
            X2 = TmpX + PicWidth
            Y2 = Y0
            WriteLine(FID, Layer)
            WriteLine(FID, ObjectType, X1, Y1, X2, Y2)

            TmpX = TmpX + PicWidth    '为中间往上拉接线留下空间
        End If
        ' Final half-width stub up to the bus. Its X2 becomes the end X of the PE line below.
        Layer = 102
        ObjectType = 2
        X1 = TmpX
        Y1 = Y0
        X2 = TmpX + PicHalfWidth / 2
        Y2 = Y0
        WriteLine(FID, Layer)
        WriteLine(FID, ObjectType, X1, Y1, X2, Y2)

        TmpX = TmpX + PicHalfWidth / 2

        ' With fDef_PE_Type 0, a PE line runs from X3,Y3 to the bus X, one SubOffsetY below the
        ' feed. Its text is the fixed PE label at 2/3 height, while TextWidth is measured from ZPX
        ' sWire.
        If mduData.fDef_PE_Type = 0 Then
            '输出PE线
            Layer = 102
            ObjectType = 2
            X4 = X2
            WriteLine(FID, Layer)
            WriteLine(FID, ObjectType, X3, Y3, X4, Y4)

            Layer = 9
            X1 = X3
            Y1 = Y3
            TextString = Trim(mduData.ZPX(zpxi).sWire)
            TextWidth = System.Text.Encoding.Default.GetByteCount(TextString)
            WriteLine(FID, Layer)
            WriteLine(FID, iSwi, AngelTmp, X1, Y1, CharWidth, TextHeight * 2 / 3, Angle, TextWidth)
            PrintLine(FID, "PE线")
            '书写文本
        End If

        ' Scanning EG from the last index down leaves C(g,2) at the lowest index of each group;
        ' that entry's FSwitch and sFWire label the group feeder. A GroupID above 50 is clamped in
        ' the shared EG entry itself, so the call changes mduData.
        PicInd = 0
        For k = mduData.iCur_Num_EG - 1 To 0 Step -1
            If mduData.EG(k).FPXID = iFPXInd Then
                If mduData.EG(k).GroupID > ADxfStyle Then
                    mduData.EG(k).GroupID = ADxfStyle
                End If
                C(mduData.EG(k).GroupID, 1) = C(mduData.EG(k).GroupID, 1) + mduData.EG(k).Num
                C(mduData.EG(k).GroupID, 2) = k
                PicInd = PicInd + mduData.EG(k).Num
            End If
        Next k

        ' Same two-row minimum as RowCount, so the bus length matches the picture height.
        If (PicInd = 1) Then PicInd = 2

        ' Vertical bus (object type 10) runs from a quarter row above Y0 down to below the last
        ' row. For 3 devices with DeviceWidth 400 it ends at Y0 − 800 − 100 − 300 = Y0 − 1200,
        ' which is Y 0 when Y0 is 1200.
        Layer = 102
        ObjectType = 10
        X1 = TmpX
        Y1 = Y0 + DeviceWidth / 4
        X2 = X1
        Y2 = Y0 - CDbl(DeviceWidth) * (PicInd - 1) - DeviceWidth / 4 - CDbl(DeviceWidth) * PicInd / 4
        WriteLine(FID, Layer)
        WriteLine(FID, ObjectType, X1, Y1, X2, Y2)
        '输出总线

        Layer = 9
        ' The sub-board name sits one PicWidth left of the bus, at the bus's lower end.
        X1 = TmpX - PicWidth
        Y1 = Y0 - CDbl(DeviceWidth) * (PicInd - 1) - DeviceWidth / 4 - CDbl(DeviceWidth) * PicInd / 4
        TextString = Trim(mduData.FPX(iFPXInd).Name)
        TextWidth = System.Text.Encoding.Default.GetByteCount(TextString)
        WriteLine(FID, Layer)
        WriteLine(FID, iSwi, AngelTmp, X1, Y1, CharWidth, TextHeight, Angle, TextWidth)
        If Trim(TextString) = "" Then
            TextString = "未选择"
        End If
        PrintLine(FID, TextString)
        '书写文本

        PicInd = 0
        ' Loop state: PicInd counts devices in earlier groups, nModulesinGroup is the ordinal of
        ' the current non-empty group, k1 is the previous group's size, and StartX is the bus X
        ' where every feeder begins.
        PicTmp = 1
        k1 = 1
        nModulesinGroup = 0
        StartX = TmpX

        For k = 1 To ADxfStyle
            '标注出线
            If C(k, 1) > 0 Then
                nModulesinGroup = nModulesinGroup + 1
                ' PicTmp becomes 1 + Σ(earlier group size − 1), so nModulesinGroup − 1 + PicTmp −
                ' 1 equals the number of earlier devices, and TmpY = Y0 − 1.25 × DeviceWidth ×
                ' that count. With groups of 2 and 3 and DeviceWidth 400, the second group gets
                ' TmpY = Y0 − 800 − 400 × 2 / 4 = Y0 − 1000.
                PicTmp = k1 - 1 + PicTmp
                k1 = 0

                ' k1 is recounted as this group's device count. It is used for the branch length
                ' and, at the next non-empty group, for PicTmp.
                For j = 0 To mduData.iCur_Num_EG - 1
                    If mduData.EG(j).FPXID = iFPXInd And mduData.EG(j).GroupID = k Then
                        k1 = k1 + mduData.EG(j).Num
                    End If
                Next j

                ' The group feeder row sits at the height of the group's first device row: a
                ' half-width line from the bus, then switch variant 2 with labels from EG(C(k,2)).
                TmpX = StartX
                TmpY = Y0 - CDbl(DeviceWidth) * PicInd - CDbl(DeviceWidth) * (nModulesinGroup - 1 + PicTmp - 1) / 4
                Layer = 102
                ObjectType = 2
                X1 = TmpX
                Y1 = TmpY
                X2 = TmpX + PicHalfWidth / 2
                Y2 = Y1
                WriteLine(FID, Layer)
                WriteLine(FID, ObjectType, X1, Y1, X2, Y2)
                ' 输出支线
                TmpX = TmpX + PicHalfWidth / 2

                X3 = X1
                Y3 = Y1 - SubOffsetY
                Y4 = Y2 - SubOffsetY

                DrawSwi(FID, 2, PicWidth, Velo, ArcLen, r1, TmpX, TmpY, 2)

                Layer = 9
                X1 = TmpX
                Y1 = TmpY + PicWidth / 2
                TextString = Trim(mduData.EG(C(k, 2)).FSwitch.Name)
                TextWidth = System.Text.Encoding.Default.GetByteCount(TextString)
                WriteLine(FID, Layer)
                WriteLine(FID, iSwi, AngelTmp, X1, Y1, CharWidth, TextHeight, Angle, TextWidth)
                If Trim(TextString) = "" Then
                    TextString = "未选择"
                End If
                PrintLine(FID, TextString)
                '书写文本

                Layer = 9
                X1 = TmpX
                Y1 = TmpY - TextHeight * 2
                TextString = "Iz=" + CStr(mduData.EG(C(k, 2)).FSwitch.Iz) + "A"
                TextWidth = Len(TextString)
                WriteLine(FID, Layer)
                WriteLine(FID, iSwi, AngelTmp, X1, Y1, CharWidth, TextHeight, Angle, TextWidth)
                If Trim(TextString) = "" Then
                    TextString = "未选择"
                End If
                PrintLine(FID, TextString)
                '书写文本

                TmpX = TmpX + PicWidth

                ' The creep protector goes on the feeder only when CreClass is 2 or 3 and CrePos
                ' is 1. With CreClass 2 or 3 and another CrePos, nothing is drawn here and the
                ' next line starts right after the switch.
                If mduData.ZPX(zpxi).CreClass = 2 Or mduData.ZPX(zpxi).CreClass = 3 Then
                    If mduData.FPX(iFPXInd).CrePos = 1 Then
                        '输出接蠕变
                        Layer = 102
                        ObjectType = 2
                        X1 = TmpX
                        Y1 = TmpY
                        X2 = TmpX + PicHalfWidth / 2
                        Y2 = Y1
                        WriteLine(FID, Layer)
                        WriteLine(FID, ObjectType, X1, Y1, X2, Y2)

                        TmpX = TmpX + PicHalfWidth / 2
                        DrawSwi(FID, 3, PicWidth, Velo, ArcLen, r1, TmpX, TmpY, 2)

                        Layer = 9
                        X1 = TmpX
                        Y1 = TmpY + PicWidth / 2
                        TextString = Trim(mduData.FPX(iFPXInd).Creep_Prot.Name)
                        TextWidth = System.Text.Encoding.Default.GetByteCount(TextString)
                        WriteLine(FID, Layer)
                        WriteLine(FID, iSwi, AngelTmp, X1, Y1, CharWidth, TextHeight, Angle, TextWidth)
                        If Trim(TextString) = "" Then
                            TextString = "未选择"
                        End If
                        PrintLine(FID, TextString)
                        '书写文本

                        TmpX = TmpX + PicWidth
                    End If
                Else
                    Layer = 102
                    ObjectType = 2
                    X1 = TmpX
                    Y1 = TmpY
                    X2 = TmpX + PicWidth
                    Y2 = Y1
                    WriteLine(FID, Layer)
                    WriteLine(FID, ObjectType, X1, Y1, X2, Y2)

                    TmpX = TmpX + PicWidth
                End If

                ' Line of PicHalfWidth whose start carries the feeder wire text from sFWire. Its
                ' end is the X of the group's vertical branch.
                Layer = 102
                ObjectType = 2
                X1 = TmpX
                Y1 = TmpY
                X2 = TmpX + PicHalfWidth
                Y2 = TmpY
                WriteLine(FID, Layer)
                WriteLine(FID, ObjectType, X1, Y1, X2, Y2)
                '用于接分支中转线

                Layer = 9
                X1 = TmpX
                Y1 = TmpY
                TextString = Trim(mduData.EG(C(k, 2)).sFWire)
                TextWidth = System.Text.Encoding.Default.GetByteCount(TextString)
                WriteLine(FID, Layer)
                WriteLine(FID, iSwi, AngelTmp, X1, Y1, CharWidth, TextHeight, Angle, TextWidth)
                If Trim(TextString) = "" Then
                    TextString = "未选择"
                End If
                PrintLine(FID, TextString)
                '书写文本
                TmpX = TmpX + PicHalfWidth

                ' The vertical branch drops from the feeder row to the group's last row: C(k,1) −
                ' 1 full rows plus (k1 − 1) quarters. For 3 devices with DeviceWidth 400 it drops
                ' 800 + 200 = 1000, i.e. two 500-unit rows.
                Layer = 102
                ObjectType = 2
                X1 = TmpX
                Y1 = TmpY
                X2 = X1
                Y2 = TmpY - CDbl(DeviceWidth) * (C(k, 1) - 1) - CDbl(DeviceWidth) * (k1 - 1) / 4
                WriteLine(FID, Layer)
                WriteLine(FID, ObjectType, X1, Y1, X2, Y2)

                ' Group PE: a vertical line one SubOffsetY left of and below the branch, then a
                ' horizontal PE line from the feeder start (X3,Y3 set above) to that vertical's X.
                If mduData.fDef_PE_Type = 0 Then
                    '画PE线
                    Layer = 102
                    ObjectType = 2
                    X1 = TmpX - SubOffsetY
                    Y1 = TmpY - SubOffsetY
                    X2 = X1
                    Y2 = TmpY - CDbl(DeviceWidth) * (C(k, 1) - 1) - CDbl(DeviceWidth) * (k1 - 1) / 4 - SubOffsetY
                    WriteLine(FID, Layer)
                    WriteLine(FID, ObjectType, X1, Y1, X2, Y2)
                    X4 = X2

                    WriteLine(FID, Layer)
                    WriteLine(FID, ObjectType, X3, Y3, X4, Y4)

                    Layer = 9
                    X1 = X3
                    Y1 = Y3
                    TextString = Trim(mduData.ZPX(zpxi).sWire)
                    TextWidth = System.Text.Encoding.Default.GetByteCount(TextString)
                    WriteLine(FID, Layer)
                    WriteLine(FID, iSwi, AngelTmp, X1 + 20, Y1, CharWidth, TextHeight * 2 / 3, Angle, TextWidth)
                    PrintLine(FID, "PE线")
                    '书写文本
                End If

                ' TmpX2 keeps the branch X; every device row of the group restarts from it.
                TmpX2 = TmpX

                k1 = 0
                ' k1 now counts devices already drawn in this group, so rows keep numbering PicInd
                ' + k1 + k2 across EG entries that share the GroupID.
                For j = 0 To mduData.iCur_Num_EG - 1 Step 1
                    If mduData.EG(j).FPXID = iFPXInd And mduData.EG(j).GroupID = k Then
                        For k2 = 0 To mduData.EG(j).Num - 1
                            TmpX = TmpX2
                            ' Row r = PicInd + k1 + k2 sits at Y0 − 1.25 × DeviceWidth × r,
                            ' because nModulesinGroup − 1 + PicTmp − 1 equals PicInd.
                            TmpY = Y0 - CDbl(DeviceWidth) * (PicInd + k1 + k2) - DeviceWidth * ((nModulesinGroup - 1 + k1 + k2 + PicTmp - 1) / 4)
                            Layer = 102
                            ObjectType = 2
                            X1 = TmpX
                            Y1 = TmpY
                            X2 = TmpX + PicHalfWidth / 2
                            Y2 = Y1
                            WriteLine(FID, Layer)
                            WriteLine(FID, ObjectType, X1, Y1, X2, Y2)
                            ' 输出支线
                            TmpX = TmpX + PicHalfWidth / 2

                            ' This row's PE line starts under the group's vertical PE line, at
                            ' branch X − SubOffsetY.
                            X3 = X1 - SubOffsetY
                            Y3 = Y1 - SubOffsetY
                            Y4 = Y2 - SubOffsetY

                            ' A device with Pe ≤ 3 under ZPX SwiType 1 gets switch variant 1,
                            ' labelled from DaoSwi, plus an optional fuse. Every other device gets
                            ' variant 2, labelled from Switch with its Iz rating.
                            If mduData.EG(j).Device.Pe <= 3 And mduData.ZPX(zpxi).SwiType = 1 Then
                                DrawSwi(FID, 1, PicWidth, Velo, ArcLen, r1, TmpX, TmpY, 2)

                                Layer = 9
                                X1 = TmpX
                                Y1 = TmpY + PicWidth / 2
                                TextString = Trim(mduData.EG(j).DaoSwi.Name)
                                TextWidth = System.Text.Encoding.Default.GetByteCount(TextString)
                                WriteLine(FID, Layer)
                                WriteLine(FID, iSwi, AngelTmp, X1, Y1, CharWidth, TextHeight, Angle, TextWidth)
                                If Trim(TextString) = "" Then
                                    TextString = "未选择"
                                End If
                                PrintLine(FID, TextString)
                                '书写文本
                                TmpX = TmpX + PicWidth
                                ' Fuse.ID −1 means no fuse. Otherwise a layer 113 record is
                                ' written holding only two corners: a box PicWidth long and
                                ' PicWidth/3 tall, centred on the row one PicWidth past the
                                ' switch, with the fuse name below.
                                If mduData.EG(j).Fuse.ID <> -1 Then
                                    Layer = 113
                                    X1 = TmpX + PicWidth
                                    Y1 = TmpY - PicWidth / 6
                                    X2 = TmpX + PicWidth * 2
                                    Y2 = TmpY + PicWidth / 6
                                    WriteLine(FID, Layer)
                                    WriteLine(FID, X1, Y1, X2, Y2)
                                    Layer = 9
                                    X1 = TmpX + PicWidth
                                    Y1 = TmpY - TextHeight * 2
                                    TextString = Trim(mduData.EG(j).Fuse.Name)
                                    TextWidth = Len(TextString)
                                    WriteLine(FID, Layer)
                                    WriteLine(FID, iSwi, AngelTmp, X1, Y1, CharWidth, TextHeight, Angle, TextWidth)
                                    If Trim(TextString) = "" Then
                                        TextString = "未选择"
                                    End If
                                    PrintLine(FID, TextString)
                                End If
                            Else
                                DrawSwi(FID, 2, PicWidth, Velo, ArcLen, r1, TmpX, TmpY, 2)

                                Layer = 9
                                X1 = TmpX
                                Y1 = TmpY + PicWidth / 2
                                TextString = Trim(mduData.EG(j).Switch.Name)
                                TextWidth = System.Text.Encoding.Default.GetByteCount(TextString)
                                WriteLine(FID, Layer)
                                WriteLine(FID, iSwi, AngelTmp, X1, Y1, CharWidth, TextHeight, Angle, TextWidth)
                                If Trim(TextString) = "" Then
                                    TextString = "未选择"
                                End If
                                PrintLine(FID, TextString)

                                Layer = 9
                                ' With the PE layout the Iz label shifts 75 right, and 20 more is
                                ' added when it is written.
                                If mduData.fDef_PE_Type = 0 Then
                                    X1 = TmpX + 75
                                    Y1 = TmpY - TextHeight * 2
                                Else
                                    X1 = TmpX
                                    Y1 = TmpY - TextHeight * 2
                                End If
                                TextString = "Iz=" + CStr(mduData.EG(j).Switch.Iz) + "A"
                                TextWidth = Len(TextString)
                                WriteLine(FID, Layer)
                                WriteLine(FID, iSwi, AngelTmp, X1 + 20, Y1, CharWidth, TextHeight, Angle, TextWidth)
                                If Trim(TextString) = "" Then
                                    TextString = "未选择"
                                End If
                                PrintLine(FID, TextString)
                                '书写文本
                                TmpX = TmpX + PicWidth
                            End If

                            ' Short object-type-10 mark reaching a quarter row above and below the
                            ' row, PicHalfWidth/4 past the switch.
                            Layer = 102
                            ObjectType = 10
                            X1 = TmpX + PicHalfWidth / 4
                            Y1 = TmpY + DeviceWidth / 4
                            X2 = X1
                            Y2 = TmpY - DeviceWidth / 4
                            WriteLine(FID, Layer)
                            WriteLine(FID, ObjectType, X1, Y1, X2, Y2)

                            Layer = 102
                            ObjectType = 2
                            ' X1 equals TmpX here (−200 + 200), so the line runs 500 units to the
                            ' creep protector, which every device row gets whatever the CreClass.
                            X1 = TmpX - PicWidth + PicHalfWidth / 2
                            Y1 = TmpY
                            X2 = TmpX - PicWidth + PicHalfWidth / 2 + PicHalfWidth * 1.25
                            Y2 = Y1
                            WriteLine(FID, Layer)
                            WriteLine(FID, ObjectType, X1, Y1, X2, Y2)

                            TmpX = TmpX - PicWidth + PicHalfWidth / 2 + PicHalfWidth * 1.25
                            DrawSwi(FID, 3, PicWidth, Velo, ArcLen, r1, TmpX, TmpY, 2)

                            Layer = 9
                            X1 = TmpX
                            Y1 = TmpY + PicWidth / 2
                            TextString = Trim(mduData.EG(j).Creep_Prot.Name)
                            TextWidth = System.Text.Encoding.Default.GetByteCount(TextString)
                            WriteLine(FID, Layer)
                            WriteLine(FID, iSwi, AngelTmp, X1, Y1, CharWidth, TextHeight, Angle, TextWidth)
                            If Trim(TextString) = "" Then
                                TextString = "未选择"
                            End If
                            PrintLine(FID, TextString)
                            TmpX = TmpX + PicWidth

                            ' Layer 103 frame around the row's switch and creep protector. Its
                            ' four sides span TmpX2 + 133.33 to TmpX2 + 1200 and ±DeviceWidth/2
                            ' around the row, each written with two extra fields (PicHalfWidth/4
                            ' and 0.5).
                            Layer = 103
                            ObjectType = 2
                            X1 = TmpX2 + PicHalfWidth / 2 - PicWidth / 3
                            Y1 = TmpY + DeviceWidth / 2
                            X2 = TmpX2 + PicHalfWidth / 2 + PicHalfWidth * 2 + PicWidth
                            Y2 = Y1
                            WriteLine(FID, Layer)
                            WriteLine(FID, ObjectType, X1, Y1, X2, Y2, PicHalfWidth / 4, 0.5)

                            X1 = TmpX2 + PicHalfWidth / 2 - PicWidth / 3
                            Y1 = TmpY - DeviceWidth / 2
                            X2 = TmpX2 + PicHalfWidth / 2 + PicHalfWidth * 2 + PicWidth
                            Y2 = Y1
                            WriteLine(FID, Layer)
                            WriteLine(FID, ObjectType, X1, Y1, X2, Y2, PicHalfWidth / 4, 0.5)

                            X1 = TmpX2 + PicHalfWidth / 2 - PicWidth / 3
                            Y1 = TmpY + DeviceWidth / 2
                            X2 = X1
                            Y2 = TmpY - DeviceWidth / 2
                            WriteLine(FID, Layer)
                            WriteLine(FID, ObjectType, X1, Y1, X2, Y2, PicHalfWidth / 4, 0.5)

                            X1 = TmpX2 + PicHalfWidth / 2 + PicHalfWidth * 2 + PicWidth
                            Y1 = TmpY + DeviceWidth / 2
                            X2 = X1
                            Y2 = TmpY - DeviceWidth / 2
                            WriteLine(FID, Layer)
                            WriteLine(FID, ObjectType, X1, Y1, X2, Y2, PicHalfWidth / 4, 0.5)

                            ' Outgoing line of 1.25 × PicHalfWidth (500) after the creep
                            ' protector. Its end X is also where the row's PE line stops.
                            Layer = 102
                            ObjectType = 2
                            X1 = TmpX
                            Y1 = TmpY
                            X2 = TmpX + PicHalfWidth * 1.25
                            Y2 = Y1
                            TmpX = X2
                            WriteLine(FID, Layer)
                            WriteLine(FID, ObjectType, X1, Y1, X2, Y2)

                            If mduData.fDef_PE_Type = 0 Then
                                '出PE线
                                Layer = 102
                                ObjectType = 2
                                X4 = X2
                                WriteLine(FID, Layer)
                                WriteLine(FID, ObjectType, X3, Y3, X4, Y4)

                                Layer = 9
                                X1 = X3
                                Y1 = Y3
                                TextString = Trim(mduData.ZPX(zpxi).sWire)
                                TextWidth = System.Text.Encoding.Default.GetByteCount(TextString)
                                WriteLine(FID, Layer)
                                ' The PE label is shifted 2 × SubOffsetY right of the PE line's
                                ' start.
                                WriteLine(FID, iSwi, AngelTmp, X1 + 2 * SubOffsetY, Y1, CharWidth, TextHeight * 2 / 3, Angle, TextWidth)
                                PrintLine(FID, "PE线")
                                '书写文本
                            End If

                            ' The device name starts just past the frame at TmpX2 + 1200, with +20
                            ' and +5 added when written. The Pe rating in kW goes at TmpX2 + 1450,
                            ' two text heights below the row.
                            Layer = 9
                            X1 = TmpX2 + PicHalfWidth * 3
                            Y1 = TmpY
                            TextString = Trim(mduData.EG(j).Device.Name)
                            TextWidth = System.Text.Encoding.Default.GetByteCount(TextString)
                            WriteLine(FID, Layer)
                            WriteLine(FID, iSwi, AngelTmp, X1 + 20, Y1 + 5, CharWidth, TextHeight, Angle, TextWidth)
                            If Trim(TextString) = "" Then
                                TextString = "未选择"
                            End If
                            PrintLine(FID, TextString)
                            '书写文本

                            Layer = 9
                            X1 = TmpX2 + PicHalfWidth * 3.5 + 50
                            Y1 = TmpY - TextHeight * 2
                            TextString = CStr(mduData.EG(j).Device.Pe) + "kW"
                            TextWidth = System.Text.Encoding.Default.GetByteCount(TextString)
                            WriteLine(FID, Layer)
                            WriteLine(FID, iSwi, AngelTmp, X1, Y1, CharWidth, TextHeight, Angle, TextWidth)
                            If Trim(TextString) = "" Then
                                TextString = "未选择"
                            End If
                            PrintLine(FID, TextString)
                            '书写文本
                        Next k2
                        ' After all Num copies of one EG entry, k1 advances so the next entry of
                        ' the same group continues below.
                        k1 = k1 + mduData.EG(j).Num
                    End If
                Next j

                ' PicInd grows by the group's size so the next group starts beneath it.
                PicInd = PicInd + C(k, 1)
            End If
        Next k

        ' The two-row minimum applies again, so the marks and frame line up with the bus computed
        ' earlier.
        If PicInd = 1 Then
            PicInd = 2
        End If

        ' PE and N marks sit at X ≈ 200.1 (133.33 + 267/4). For 3 devices with DeviceWidth 400
        ' their Y values are Y0 − 900 + 67 and Y0 − 900 + 201.
        X1 = X0 + PicHalfWidth / 3 + LinePicWidth / 4
        Y1 = Y0 - CDbl(DeviceWidth) * (PicInd - 1) - DeviceWidth / 4 + PicUnit
        DrawPE_N(FID, 1, LinePicWidth, PicUnit, X1, Y1, 2, "PE", CharWidth, TextHeight, Angle)
        Y1 = Y0 - CDbl(DeviceWidth) * (PicInd - 1) - DeviceWidth / 4 + 3 * PicUnit
        DrawPE_N(FID, 1, LinePicWidth, PicUnit, X1, Y1, 2, "N", CharWidth, TextHeight, Angle)

        ' Layer 103 frame around the incoming section. It spans X0 + 133.33 to X0 + 1866.67 (5 ×
        ' 400 − 133.33) horizontally, and from half a row above Y0 down to the bus bottom.
        Layer = 103
        ObjectType = 2
        X1 = X0 + PicHalfWidth / 3
        Y1 = Y0 + DeviceWidth / 2
        X2 = X0 + PicHalfWidth * 5 - PicWidth * 2 / 3
        Y2 = Y1
        WriteLine(FID, Layer)
        WriteLine(FID, ObjectType, X1, Y1, X2, Y2, PicHalfWidth / 4, 0.5)

        X1 = X0 + PicHalfWidth / 3
        Y1 = Y0 - CDbl(DeviceWidth) * (PicInd - 1) - DeviceWidth / 4 - CDbl(DeviceWidth) * PicInd / 4
        X2 = X0 + PicHalfWidth * 5 - PicWidth * 2 / 3
        Y2 = Y1
        WriteLine(FID, Layer)
        WriteLine(FID, ObjectType, X1, Y1, X2, Y2, PicHalfWidth / 4, 0.5)

        X1 = X0 + PicHalfWidth / 3
        Y1 = Y0 + DeviceWidth / 2
        X2 = X1
        Y2 = Y0 - CDbl(DeviceWidth) * (PicInd - 1) - DeviceWidth / 4 - CDbl(DeviceWidth) * PicInd / 4
        WriteLine(FID, Layer)
        WriteLine(FID, ObjectType, X1, Y1, X2, Y2, PicHalfWidth / 4, 0.5)

        X1 = X0 + PicHalfWidth * 5 - PicWidth * 2 / 3
        Y1 = Y0 + DeviceWidth / 2
        X2 = X1
        Y2 = Y0 - CDbl(DeviceWidth) * (PicInd - 1) - DeviceWidth / 4 - CDbl(DeviceWidth) * PicInd / 4
        WriteLine(FID, Layer)
        WriteLine(FID, ObjectType, X1, Y1, X2, Y2, PicHalfWidth / 4, 0.5)

' L0 is also reached by normal fall-through with Err.Number 0. The end record and close therefore
' run on both paths, and only a real error is raised again.
L0:
        ' The error details are copied before WriteLine and FileClose run, and Err.Raise rethrows
        ' them to the caller afterwards.
        Dim iErrNum As Integer = Err.Number
        Dim sErrSrc As String = Err.Source
        Dim sErrDesc As String = Err.Description
        ' Layer −1 closes the record stream.
        Layer = -1
        WriteLine(FID, Layer)
        FileClose(FID)
        If iErrNum <> 0 Then
            Err.Raise(iErrNum, sErrSrc, sErrDesc)
        End If

    End Sub

End Module
