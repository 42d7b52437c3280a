' Builds parts of a calculation report by reading values in sequence from an open file number with
' Input, formatting them and inserting text, superscripts, tables and an image into the report
' controls. WriteJiSuanShu drives the run: it shows a wait dialog, initializes frmBook, calls
' JSS_Condition, clears PowerBmp, then either shows frmBook modally or opens it in Word, depending
' on blnWordBook. Each section writer reads a fixed sequence of fields, so it must be called with
' the file positioned at its record; reading one field too many or too few shifts every later
' value. y_WriteDiagonalBraceSelect uses no file and picks the brace layout from its arguments
' alone.
Option Strict Off
Option Explicit On

Partial Public Class AppSlabJH
    Inherits SGJSnet.ClsBK


    '支撑架竖向斜杆布置型式选用
    Public Sub y_WriteDiagonalBraceSelect(ByVal fForce As Single, ByVal fHeight As Single, Optional ByVal Type As Integer = 0)

        ' fN1 and fN2 are the axial-force limits in kN that split the three force rows of the
        ' lookup table. They are set from Type below.
        Dim fN1 As Single, fN2 As Single
        Dim nTest As Short

        ' Only Type = 0 is the standard type; any other value, negative ones included, is treated
        ' as heavy both here and when the thresholds are chosen.
        Dim strType As String = "标准型(B型)"

        If Type <> 0 Then
            strType = "重型(Z型)"
        End If

        Dim strN As String = Format(fForce, "###0.00")
        Dim strH As String = Format(fHeight, "###0.00")

        Dim strResult As String

        ' Standard type uses 25/40 kN and heavy type uses 40/65 kN, matching the first-column
        ' labels of the two tables printed below.
        If Type = 0 Then
            fN1 = 25
            fN2 = 40
        Else
            fN1 = 40
            fN2 = 65
        End If

        ' The comparisons are strict, so a force exactly on a limit falls into the lower row, as
        ' the "N≤" labels say. Example, standard type: N=30, H=10 is above 25 but not above 40, so
        ' it takes the middle branch, giving "间隔1跨". With H=8 instead, the result is "间隔2跨".
        If fForce > fN2 Then
            strResult = "间隔1跨"
            ' Top force row: only a height above 24 m needs a brace in every span. All other
            ' heights use every other span.
            If fHeight > 24 Then
                strResult = "每跨"
            End If


        ElseIf fForce > fN1 Then
            strResult = "间隔1跨"
            If fHeight <= 8 Then
                strResult = "间隔2跨"
            End If

        Else
            ' Lowest force row: H≤16 gives every third span, 16<H≤24 gives every second span, and
            ' H>24 gives every other span. Example: N=20, H=20 yields "间隔2跨".
            If fHeight <= 16 Then
                strResult = "间隔3跨"
            Else
                If fHeight > 24 Then
                    strResult = "间隔1跨"
                Else
                    strResult = "间隔2跨"
                End If
            End If
        End If

        ' Both tables are always printed, whatever Type is; only the summary lines below depend on
        ' the inputs.
        WriteZWL("1、依据规范JGJ/T231-2021和JG/T503-2016，竖向斜杆布置型式选用应符合下表的要求：", True, False)

        WriteZWL("          标准型(B型)支撑架竖向斜杆布置型式", True, False)
        setFont(False, Drawing.Color.Black, -1, False, 0, 0, True, False)
        ' The table number is passed to InsertTable and repeated in every WriteCellS call, so the
        ' cell writes land in this 4-row, 5-column table. The heavy-type table below uses 12.
        nTest = 11
        InsertTable(nTest, 4, 5, False)
        WriteCellS(nTest, 1, 1, "立杆轴力设计值N(kN)", False)
        WriteCellS(nTest, 1, 2, "高度(m): H≤8", False)
        WriteCellS(nTest, 1, 3, "8＜H≤16", False)
        WriteCellS(nTest, 1, 4, "16＜H≤24", False)
        WriteCellS(nTest, 1, 5, "H＞24", False)

        ' These cell texts are literals that restate the branching above. If a threshold or a
        ' result in the If chain changes, the matching cells must be edited by hand to stay
        ' consistent.
        WriteCellS(nTest, 2, 1, "N≤25", False)
        WriteCellS(nTest, 2, 2, "间隔3跨", False)
        WriteCellS(nTest, 2, 3, "间隔3跨", False)
        WriteCellS(nTest, 2, 4, "间隔2跨", False)
        WriteCellS(nTest, 2, 5, "间隔1跨", False)

        WriteCellS(nTest, 3, 1, "25＜N≤40", False)
        WriteCellS(nTest, 3, 2, "间隔2跨", False)
        WriteCellS(nTest, 3, 3, "间隔1跨", False)
        WriteCellS(nTest, 3, 4, "间隔1跨", False)
        WriteCellS(nTest, 3, 5, "间隔1跨", False)

        WriteCellS(nTest, 4, 1, "N＞40", False)
        WriteCellS(nTest, 4, 2, "间隔1跨", False)
        WriteCellS(nTest, 4, 3, "间隔1跨", False)
        WriteCellS(nTest, 4, 4, "间隔1跨", False)
        WriteCellS(nTest, 4, 5, "每跨", False)

        WriteZWL("          重型(Z型)支撑架竖向斜杆布置型式", True, False)
        setFont(False, Drawing.Color.Black, -1, False, 0, 0, True, False)
        nTest = 12
        InsertTable(nTest, 4, 5, False)
        WriteCellS(nTest, 1, 1, "立杆轴力设计值N(kN)", False)
        WriteCellS(nTest, 1, 2, "高度(m): H≤8", False)
        WriteCellS(nTest, 1, 3, "8＜H≤16", False)
        WriteCellS(nTest, 1, 4, "16＜H≤24", False)
        WriteCellS(nTest, 1, 5, "H＞24", False)

        ' Heavy-type rows follow the same pattern as the standard table, shifted to the 40/65 kN
        ' limits.
        WriteCellS(nTest, 2, 1, "N≤40", False)
        WriteCellS(nTest, 2, 2, "间隔3跨", False)
        WriteCellS(nTest, 2, 3, "间隔3跨", False)
        WriteCellS(nTest, 2, 4, "间隔2跨", False)
        WriteCellS(nTest, 2, 5, "间隔1跨", False)

        WriteCellS(nTest, 3, 1, "40＜N≤65", False)
        WriteCellS(nTest, 3, 2, "间隔2跨", False)
        WriteCellS(nTest, 3, 3, "间隔1跨", False)
        WriteCellS(nTest, 3, 4, "间隔1跨", False)
        WriteCellS(nTest, 3, 5, "间隔1跨", False)

        WriteCellS(nTest, 4, 1, "N＞65", False)
        WriteCellS(nTest, 4, 2, "间隔1跨", False)
        WriteCellS(nTest, 4, 3, "间隔1跨", False)
        WriteCellS(nTest, 4, 4, "间隔1跨", False)
        WriteCellS(nTest, 4, 5, "每跨", False)

        WriteZWL("", True, False)
        WriteZWL("2、本工程中：", True, False)
        WriteZWL("  支撑架类型为" & strType & "，", True, False)
        WriteZWL("  架体高度为" & strH & "m，", True, False)
        WriteZWL("  计算得立杆最大轴力为" & strN & "kN", True, False)

        ' strResult is assigned on every branch of the If chain, so a value is always available
        ' here.
        WriteZWL("  依据上表数据可查得竖向斜杆布置方式为：" & strResult & "布置。", True, False)
        WriteZWL("", True, False)

    End Sub

    ''' <summary>
    ''' Entry point for producing the report; strPath and strWork are passed through to
    ''' JSS_Condition unchanged.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        ' The wait dialog stays open while JSS_Condition runs, and its caption is updated before
        ' that call.
        Waitdlg = New DevExpress.Utils.WaitDialogForm("请稍候，正在组织数据...", MdiMain.AppTitle)
        '初始化
        frmBook.InitFormat()

        '条件
        Waitdlg.Caption = "正在计算..."
        JSS_Condition(strPath, strWork)

        ' PowerBmp is cleared after the condition pass. WriteSideLoad calls methods on PowerBmp,
        ' so it can only run while PowerBmp is still set.
        PowerBmp = Nothing

        If blnWordBook = True Then
            Waitdlg.Close()
        End If

        ' In the dialog path, the wait dialog is closed before the modal ShowDialog; otherwise it
        ' would stay on screen while the report is shown. The Word path closes it in the block
        ' just above.
        If blnWordBook = False Then
            Waitdlg.Close()
            frmBook.ShowDialog()
        Else
            frmBook.OpenFileByWord()
        End If
    End Sub

    Private Sub JSS_Condition(ByVal strPath As String, ByVal strWork As String)

    End Sub

    '支撑条件
    Public Sub WriteZhiCheng(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        ' Both fields are read only to advance the file past this record. Neither value is used in
        ' the text, but skipping the reads would misalign every later section.
        Dim nBlock As Long
        Dim strTemp As String = ""

        Input(nFileNum, strTemp) '楼板厚度
        Input(nFileNum, nBlock) '支撑类型

        ' The output is a fixed sentence that points the reader to the slab formwork support
        ' calculation.
        With frmTestMyControl.MyRechTxt1
            .InsertString("支撑条件采用钢管脚手架形式,参见楼板模板支架计算内容。", False)
            .InsertLineString("", False)
        End With
    End Sub

    '龙骨--内楞
    Public Sub WriteInLengSect(ByVal nFileNum As Integer, ByVal strWork As String)
        ' Despite the names, fTemp receives section width b, fW receives section height h, and fI
        ' is reused for first W and then I.
        Dim fTemp As Single
        Dim fW As Single
        Dim fI As Single
        Dim nSteelType As Long
        Dim nType As Long
        Dim TypeStr As String = ""
        With frmTestMyControl.MyRechTxt1

            .InsertLineString("", False)

            ' Type 0 means a timber joist, with fields b, h, W, I. Any other value is a steel
            ' joist, with a subtype code, optional dimensions, then W and I.
            Input(nFileNum, nType) '龙骨类型

            If nType = 0 Then
                .InsertString("本算例中，龙骨采用木楞，截面惯性矩I和截面抵抗矩W分别为:", False)
                .InsertLineString("", False)
                SetDefault(False)
                Input(nFileNum, fTemp) '截面宽度b
                Input(nFileNum, fW) '截面高度h
                Input(nFileNum, fI) '截面抵抗矩 W= bh

                WriteSpace(12, False)
                ' Dimensions are divided by 10 and printed with cm results, so the file stores
                ' them in mm. W itself is not recomputed: the stored value is printed. Example:
                ' b=50, h=100 prints "5.00×10.00×10.00/6" followed by the file's W, about 83.33.
                WriteZW_U_D("W = bh#2#/6 = " & Format(fTemp / 10, "###0.00") & "×", False, False)
                .InsertString(Format(fW / 10, "###0.00") & "×", False)
                .InsertString(Format(fW / 10, "###0.00"), False)
                .InsertString("/6 = " & Format(fI, "###0.00") & "cm", False)
                ' WriteUpNote raises the "3" after "cm", giving the cm³ unit.
                WriteUpNote("3", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                ' The fourth timber field is I, read into fI over the W just printed.
                Input(nFileNum, fI) '截面惯性矩 I = bh
                WriteSpace(12, False)
                WriteZW_U_D("I = bh#3#/12 = " & Format(fTemp / 10, "###0.00") & "×", False, False)
                .InsertString(Format(fW / 10, "###0.00") & "×", False)
                .InsertString(Format(fW / 10, "###0.00") & "×", False)
                .InsertString(Format(fW / 10, "###0.00"), False)
                .InsertString("/12 = " & Format(fI, "###0.00") & "cm", False)
                WriteUpNote("4", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                .InsertLineString("式中：b为方木截面宽度，h为方木截面高度。", False)
            Else
                .InsertString("本算例中，内龙骨采用钢楞，截面惯性矩I和截面抵抗矩W分别为:", False)
                .InsertLineString("", False)

                '查询该构件钢材经验库
                Input(nFileNum, nSteelType)
                ' The subtype decides how many dimension fields come before W and I. Rectangular
                ' tube reads three, round tube two, channel one string, and any other code reads
                ' none.
                Select Case nSteelType
                    Case 0 '矩形钢管材质
                        .InsertString("内钢楞的规格: 矩形钢管；", False)
                        .InsertLineString("", False)
                        Input(nFileNum, fI) '边宽度B
                        .InsertString("截面宽度为" & Format(fI, "###0") & "mm；", False)
                        .InsertLineString("", False)
                        Input(nFileNum, fI) '边高度H
                        .InsertString("截面高度为" & Format(fI, "###0") & "mm；", False)
                        .InsertLineString("", False)
                        Input(nFileNum, fI) '壁厚T
                        .InsertString("壁厚为" & Format(fI, "###0.0") & "mm；", False)
                        .InsertLineString("", False)
                    Case 1 '圆管
                        .InsertString("内钢楞的规格: 圆形钢管；", False)
                        .InsertLineString("", False)
                        Input(nFileNum, fI) '直径
                        .InsertString("截面直径为" & Format(fI, "###0") & "mm；", False)
                        .InsertLineString("", False)
                        Input(nFileNum, fI) '壁厚
                        .InsertString("壁厚为" & Format(fI, "###0.0") & "mm；", False)
                        .InsertLineString("", False)
                    Case 2 '槽钢
                        ' For a channel, the size is read as a single string field rather than
                        ' numbers.
                        Input(nFileNum, TypeStr) '规格

                        .InsertString("内钢楞的规格: " & TypeStr & "；", False)
                        .InsertLineString("", False)
                    Case Else
                        GoTo LineZiDingIn

                End Select
LineZiDingIn:
                Input(nFileNum, fI) '截面抵抗矩 W
                .InsertString("内钢楞截面抵抗矩 W = " & Format(fI, "###0.00") & "cm", False)
                WriteUpNote("3", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Input(nFileNum, fI) '截面惯性矩 I
                .InsertString("内钢楞截面惯性矩 I = " & Format(fI, "###0.00") & "cm", False)
                WriteUpNote("4", False)
                .InsertString("；", False)
                .InsertLineString("", False)
            End If

        End With
    End Sub

    '龙骨--外楞
    Public Sub WriteOutLengSect(ByVal nFileNum As Integer, ByVal strWork As String)
        ' The record layout and output are the same as for the inner joist, with "外" wording.
        ' Unlike WriteInLengSect, no blank line is inserted first.
        Dim fTemp As Single
        Dim fW As Single
        Dim fI As Single
        Dim nSteelType As Long
        Dim nType As Long
        Dim TypeStr As String = ""
        With frmTestMyControl.MyRechTxt1

            ' The type field is read first: 0 means timber, any other value means steel.
            Input(nFileNum, nType) '龙骨类型

            If nType = 0 Then
                .InsertString("本算例中，外龙骨采用木楞，截面惯性矩I和截面抵抗矩W分别为:", False)
                .InsertLineString("", False)
                SetDefault(False)
                Input(nFileNum, fTemp) '截面宽度b
                Input(nFileNum, fW) '截面高度h
                Input(nFileNum, fI) '截面抵抗矩 W= bh

                WriteSpace(12, False)
                WriteZW_U_D("W = bh#2#/6 = " & Format(fTemp / 10, "###0.00") & "×", False, False)
                .InsertString(Format(fW / 10, "###0.00") & "×", False)
                .InsertString(Format(fW / 10, "###0.00"), False)
                .InsertString("/6 = " & Format(fI, "###0.00") & "cm", False)
                WriteUpNote("3", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Input(nFileNum, fI) '截面惯性矩 I = bh
                WriteSpace(12, False)
                WriteZW_U_D("I = bh#3#/12 = " & Format(fTemp / 10, "###0.00") & "×", False, False)
                .InsertString(Format(fW / 10, "###0.00") & "×", False)
                .InsertString(Format(fW / 10, "###0.00") & "×", False)
                .InsertString(Format(fW / 10, "###0.00"), False)
                .InsertString("/12 = " & Format(fI, "###0.00") & "cm", False)
                WriteUpNote("4", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                .InsertLineString("式中：b为方木截面宽度，h为方木截面高度。", False)
            Else
                .InsertString("本算例中，外龙骨采用钢楞，截面惯性矩I和截面抵抗矩W分别为:", False)
                .InsertLineString("", False)

                '查询该构件钢材经验库
                Input(nFileNum, nSteelType)
                ' Subtype codes and field counts match WriteInLengSect: 0 reads three dimensions,
                ' 1 reads two, 2 reads one string, others read none.
                Select Case nSteelType
                    Case 0 '矩形钢管材质
                        .InsertString("外钢楞的规格: 矩形钢管；", False)
                        .InsertLineString("", False)
                        Input(nFileNum, fI) '边宽度B
                        .InsertString("截面宽度为" & Format(fI, "###0") & "mm；", False)
                        .InsertLineString("", False)
                        Input(nFileNum, fI) '边高度H
                        .InsertString("截面高度为" & Format(fI, "###0") & "mm；", False)
                        .InsertLineString("", False)
                        Input(nFileNum, fI) '壁厚T
                        .InsertString("壁厚为" & Format(fI, "###0.0") & "mm；", False)
                        .InsertLineString("", False)
                    Case 1 '圆管
                        .InsertString("外钢楞的规格: 圆形钢管；", False)
                        .InsertLineString("", False)
                        Input(nFileNum, fI) '直径
                        .InsertString("截面直径为" & Format(fI, "###0") & "mm；", False)
                        .InsertLineString("", False)
                        Input(nFileNum, fI) '壁厚
                        .InsertString("壁厚为" & Format(fI, "###0.0") & "mm；", False)
                        .InsertLineString("", False)
                    Case 2 '槽钢
                        Input(nFileNum, TypeStr) '规格

                        .InsertString("外钢楞的规格: " & TypeStr & "；", False)
                        .InsertLineString("", False)
                    Case Else
                        GoTo LineZiDingIn

                End Select
LineZiDingIn:
                Input(nFileNum, fI) '截面抵抗矩 W
                .InsertString("外钢楞截面抵抗矩 W = " & Format(fI, "###0.00") & "cm", False)
                WriteUpNote("3", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Input(nFileNum, fI) '截面惯性矩 I
                .InsertString("外钢楞截面惯性矩 I = " & Format(fI, "###0.00") & "cm", False)
                WriteUpNote("4", False)
                .InsertString("；", False)
                .InsertLineString("", False)
            End If
        End With
    End Sub

    '底模板
    Public Sub WritePlateSect(ByVal nFileNum As Integer)
        ' For bottom formwork, type 0 reads only W and I. Any other type reads b and h first,
        ' which are not printed.
        Dim fW As Single
        Dim fI As Single
        Dim nType As Long
        With frmTestMyControl.MyRechTxt1

            Input(nFileNum, nType) '模板类型

            If nType = 0 Then
                Input(nFileNum, fI) '截面抵抗矩 W,只考虑1米宽度
                WriteZW_U_D("截面抵抗矩 W = " & Format(fI, "###0.00") & "cm", False, False)
                WriteUpNote("3", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Input(nFileNum, fI) '截面惯性矩 I,只考虑1米宽度
                WriteZW_U_D("截面惯性矩 I = " & Format(fI, "###0.00") & "cm", False, False)
                WriteUpNote("4", False)
                .InsertString("；", False)
                .InsertLineString("", False)
            Else
                .InsertString("本算例中，截面惯性矩I和截面抵抗矩W分别为:", False)
                .InsertLineString("", False)
                Input(nFileNum, fW) '截面宽度b,只考虑1米宽度
                Input(nFileNum, fW) '截面高度h
                Input(nFileNum, fI) '截面抵抗矩 W= bh,只考虑1米宽度

                WriteZW_U_D("截面抵抗矩 W = " & Format(fI, "###0.00") & "cm", False, False)
                WriteUpNote("3", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Input(nFileNum, fI) '截面惯性矩 I,只考虑1米宽度
                WriteZW_U_D("截面惯性矩 I = " & Format(fI, "###0.00") & "cm", False, False)
                WriteUpNote("4", False)
                .InsertString("；", False)
                .InsertLineString("", False)
            End If
        End With
    End Sub

    '侧压力
    Public Sub WriteSideLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' The fields are read in this order: density, setting time t, temperature T, pour rate V,
        ' height H, an unused sum, β, formula pressure, adopted pressure and pour load.
        Dim fTemp As Single, fImp As Single
        Dim fW As Single

        With frmTestMyControl.MyRechTxt1
            .InsertString("强度验算要考虑新浇混凝土侧压力和倾倒混凝土时产生的荷载设计值；挠度验算只考虑新浇混凝土侧压力产生荷载标准值。", False)
            .InsertLineString("", False)
            .InsertString("当浇筑速度大于10m/h或坍落度大于180mm时，新浇混凝土侧压力按公式2计算；其他情况按两个公式计算，取较小值:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' The formula image is loaded from the BMP folder under strPath. This needs PowerBmp
            ' to be set, so the call must come before WriteJiSuanShu clears it.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WLOAD.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, fTemp) '混凝土的重力密度，混凝土容重系数
            .InsertString("其中 ", False)
            ' InsertLaDing inserts a symbol image ahead of the subscript "c", forming the symbol
            ' of concrete density.
            PowerBmp.InsertLaDing(strPath, 3, False)
            WriteDownNote("c", False)
            .InsertString("—— 混凝土的重力密度，取", False)
            .InsertString(Format(fTemp, "###0.000") & "kN/m", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, fTemp) '新浇混凝土的初凝时间
            .InsertString("　　　t —— 新浇混凝土的初凝时间，为0时(表示无资料)取200/(T+15)，取", False)
            .InsertString(Format(fTemp, "###0.000") & "h；", False)
            .InsertLineString("", False)

            Input(nFileNum, fTemp) '混凝土的入模温度
            .InsertString("      T —— 混凝土的入模温度，取", False)
            .InsertString(Format(fTemp, "###0.000") & "℃；", False)
            .InsertLineString("", False)

            Input(nFileNum, fTemp) '混凝土的浇筑速度
            .InsertString("      V —— 混凝土的浇筑速度，取", False)
            .InsertString(Format(fTemp, "###0.000") & "m/h；", False)
            .InsertLineString("", False)

            Input(nFileNum, fTemp) '混凝土侧压力计算位置处至新浇混凝土顶面总高度
            .InsertString("      H —— 混凝土侧压力计算位置处至新浇混凝土顶面总高度，取", False)
            .InsertString(Format(fTemp, "###0.000") & "m；", False)
            .InsertLineString("", False)

            ' The first read skips the height-sum field; fTemp is overwritten at once by β.
            Input(nFileNum, fTemp) '高度和
            Input(nFileNum, fTemp) '混凝土坍落度影响修正系数
            WriteZW_U_D("     β—— 混凝土坍落度影响修正系数，取", False, False)
            .InsertString(Format(fTemp, "###0.000") & "。", False)
            .InsertLineString("", False)


            ' fW is the pressure from the formulas and is printed as is. fImp is the adopted value
            ' that already includes the importance factor.
            Input(nFileNum, fW) '公式计算的侧压力标准值
            Input(nFileNum, fImp) '实际采用的侧压力标准值

            WriteZWL_U_D("根据公式计算的新浇混凝土侧压力标准值 F1=" & Format(fW, "###0.000") & "kN/m#2#", True, False)
            ' A factor outside the range (0, 10] is reset to 1. This prevents division by zero
            ' below, and the reset is written back to the shared field, so later users see 1 too.
            If gfImp_XiShu <= 0 Or gfImp_XiShu > 10 Then
                gfImp_XiShu = 1
            End If
            ' The factor is divided back out to show the base value. Example: factor 1.1 and fImp
            ' 44 give 40.000 here, then "1.10×40.000=44.000".
            WriteZWL_U_D("实际计算选用的新浇混凝土侧压力标准值 F1=" & Format(fImp / gfImp_XiShu, "###0.000") & "kN/m#2#", True, False)
            WriteZWL_U_D("考虑结构的重要性系数" & Format(gfImp_XiShu, "###0.00") & "，实际计算中采用新浇混凝土侧压力标准值:", True, False)
            WriteZWL_U_D("    F1=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fImp / gfImp_XiShu, "###0.000") & "=" & Format(fImp, "###0.000") & "kN/m#2#", True, False)

            ' The pour load is stored with the factor already applied and is shown as factor ×
            ' base = stored, the same way as F1.
            Input(nFileNum, fTemp) '倾倒混凝土时产生的水平荷载标准值
            WriteZWL_U_D("考虑结构的重要性系数" & Format(gfImp_XiShu, "###0.00") & "，倒混凝土时产生的荷载标准值:", True, False)
            WriteZWL_U_D("    F2=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fTemp / gfImp_XiShu, "###0.000") & "=" & Format(fTemp, "###0.000") & "kN/m#2#.", True, False)

        End With
    End Sub

    '二次梁
    Public Sub WriteWoodBeam(ByVal nFileNum As Integer, ByVal strWork As String)


        ' No fields are read from the file, so the caller's file position is unchanged. Only a
        ' fixed pointer sentence is written.
        With frmTestMyControl.MyRechTxt1

            .InsertString("次龙骨计算参见模板支架计算内容。", False)
            .InsertLineString("", False)

        End With
    End Sub

End Class
