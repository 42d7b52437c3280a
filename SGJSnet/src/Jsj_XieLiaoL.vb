' Builds a scaffold calculation report, either for a floor-standing unloading platform or for a
' full-height fastener scaffold, by reading precomputed results from CAL_XXXX.DAT in the working
' folder and writing text, formulas and images into the shared rich text control
' frmTestMyControl.MyRechTxt1. WriteJiSuanShu is the entry point; Write_Jing_Book opens the file
' and calls the section writers one after another. Each writer, and every ComMB_Fun routine it
' calls, consumes its fields with Input from the same file number, so the call order and the count
' of Input calls must match the file layout exactly. Load factors read early are kept in fields
' and globals for later sections. Any failed check clears the global gblnOpt, which decides
' whether the closing pass sentence is written.
Imports SGJSnet.mdlPublic
Public Class Jsj_XieLiaoL
    Inherits ClsBK
    ''' <summary>
    ''' Inserts picture files and special symbols into the report at the current position;
    ''' WriteJiSuanShu sets it to Nothing once the report is written.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Writes shared report sections chosen by the numeric code given to WriteBookFunction; these
    ''' routines read from the same open file number, so each call advances the input position just
    ''' as the local writers do.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH
    ''' <summary>
    ''' Dead and live load partial factors, read from the file in WriteBasicValue and printed again
    ''' in the load and wind formulas of later sections, so WriteBasicValue must run before those
    ''' sections.
    ''' </summary>
    Dim fDeadL_XiShu, fLiveL_XiShu As Single
    ''' <summary>
    ''' First integer of the file; reading it moves the position past the leading field so the
    ''' code-edition flag is read next.
    ''' </summary>
    Dim nMark_SB As Integer
    ''' <summary>
    ''' Structural importance factor; it starts at 1.0, but Write_Jing_Book replaces it from
    ''' settings, and Val gives 0 when the setting text has no leading number.
    ''' </summary>
    Dim n_fXishu As Single = 1.0!
    ''' <summary>
    ''' Passed as the last argument to most WriteBookFunction calls and tested in WriteSlabGang0; no
    ''' statement in this class assigns it, so it keeps its initial False.
    ''' </summary>
    Dim bln As Boolean
    Dim nMark_wind As Integer
    Dim fShiGong As Single
    Dim fDuifang As Single
    ''' <summary>
    ''' Setting value 1 means double uprights: it adds a sentence to the basic parameters and puts
    ''' the reduction factor into both stress formulas; any other value gives the single-upright
    ''' text.
    ''' </summary>
    Dim nSingleDouble_Pole As Integer
    ''' <summary>
    ''' Uneven-sharing reduction factor for double uprights; it appears only in the printed stress
    ''' formulas, while the stress results themselves come from the file.
    ''' </summary>
    Dim fDoublePole_fxisu As Single

    ''' <summary>
    ''' Writes the whole report, then adds the overall pass sentence only if no check cleared
    ''' gblnOpt. Both helper objects are released afterwards, so an instance serves one report: a
    ''' second call would use Nothing helpers. If Write_Jing_Book throws, the release lines are not
    ''' reached.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        Write_Jing_Book(strPath, strWork)
        '结束
        If gblnOpt = True Then WriteW("架体计算满足要求！", True, True, True)
        PowerBmp = Nothing
        ComMB_Fun = Nothing
    End Sub
    ''' <summary>
    ''' Reads four settings, opens the result file for sequential input and writes the numbered
    ''' sections in file order. The Try/Finally closes the file even when a section throws, for
    ''' example when Input runs past the end because a writer read more fields than the file holds.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim nFileNum As Integer
        Dim nTP_Zhi, nTp_Zhi1 As Integer
        Dim strFile As String
        Dim MyTxt As MyRechTxt2
        ' Settings are read before the file is opened; gfImp_XiShu mirrors the importance factor
        ' for the shared routines and for the stress formulas printed later.
        n_fXishu = Val(getdata(FindValue("落地式平台结构重要性系数", "")))
        gfImp_XiShu = n_fXishu
        fDuifang = Val(getdata(FindValue("堆放荷载标准值", "")))
        ' Val turns the setting text into a number; only 1 is treated as double uprights by the
        ' code below.
        nSingleDouble_Pole = Val(getdata(FindValue("落地式平台单双立杆选择1", "")))
        fDoublePole_fxisu = Val(getdata(FindValue("双立杆不均匀折减系数", "")))
        strFile = strWork & "CAL_XXXX.DAT"
        ' FreeFile supplies an unused file number; every section writer receives it and continues
        ' from wherever the previous one stopped.
        nFileNum = FreeFile()
        FileOpen(nFileNum, strFile, OpenMode.Input)
        Try
        ' Resets the shared type flag; WriteSlabPlate and WriteLianLoad take their alternate
        ' branch only when it equals 2.
        nMark_nTypeYG = 0
        MyTxt = frmTestMyControl.MyRechTxt1
        Input(nFileNum, nMark_SB)
        ' Besides the meanings in the trailing comment, the plate and load helpers also test this
        ' value for 3 and 5 to choose the importance-factor prefix of their formulas.
        Input(nFileNum, nMark_GuiFan) '1-表示94版，2-表示11版的扣件钢管规范
        ' glngSign 31 selects the unloading-platform title; any other value gives the full-height
        ' scaffold title.
        If glngSign = 31 Then
            WriteT1("落地式卸料平台扣件钢管支撑架计算书", False)
        Else
            WriteT1("满堂扣件式钢管脚手架计算书", False)
        End If
        SetDefault(False)

        ' WriteGuiFan reads nothing from the file, so it does not shift the input position before
        ' WriteBasicValue.
        WriteGuiFan(nFileNum, strPath, strWork) '规范
        SetHead_2(False)
        MyTxt.InsertLineString("一、基本计算参数", False)
        SetDefault(False)
        ' Must precede the load and stability sections because it fills fDeadL_XiShu, fLiveL_XiShu
        ' and their global copies.
        WriteBasicValue(nFileNum, strPath, strWork)

        SetHead_2(False)
        MyTxt.InsertLineString("二、纵向支撑钢管的计算", False)
        SetDefault(False)
        ' Section two consumes the longitudinal tube block: section properties, loads, bending and
        ' deflection.
        WriteSlabGang1(nFileNum, strPath)

        SetHead_2(False)
        MyTxt.InsertLineString("三、横向支撑钢管计算", False)
        SetDefault(False)
        ' Section three is written entirely by the shared routine with code 9, passing n_fXishu
        ' and True; it consumes the next block of the file.
        ComMB_Fun.WriteBookFunction(9, nFileNum, strWork, strPath, n_fXishu, True)
        SetHead_2(False)
        MyTxt.InsertLineString("四、扣件抗滑移的计算", False)
        SetDefault(False)
        ' The fastener check reads the support reaction produced by the preceding tube
        ' calculations.
        WriteKouJian_FF(nFileNum, strPath)
        SetHead_2(False)
        MyTxt.InsertLineString("五、立杆的稳定性计算荷载标准值", False)
        SetDefault(False)
        ' Prints the load values; the axial design force it shows is read again by
        ' WritePoleStability as that section's first number.
        WriteSlabLoad(nFileNum, strPath)

        SetHead_2(False)
        MyTxt.InsertLineString("六、立杆的稳定性计算", False)
        SetDefault(False)

        ' When yFuncTestAccount returns True for a test or cloud-test account, sections six onward
        ' are not written and the remaining file data is left unread; Finally still closes the
        ' file.
        If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = True Then
        Else
            ' Read only to move past the frame-system field; the value is not tested afterwards.
            Input(nFileNum, nTp_Zhi1) '架体系 1-承接架体 2-盘扣  3-碗扣
            ' Pole stability consumes its full block, including all wind fields, whatever the wind
            ' setting is.
            WritePoleStability(nFileNum, 1, strPath)

            ' A value of 1 adds the foundation bearing section; with any other value the
            ' foundation block is not read, so the next field must already be the first one the
            ' safety-index routine expects.
            Input(nFileNum, nTP_Zhi)
            If nTP_Zhi = 1 Then
                SetHead_2(False)
                MyTxt.InsertLineString("七、基础承载力计算", False)
                SetDefault(False)
                WriteBaseForce_National(nFileNum, strPath)
            End If
            MyTxt.InsertLineString("", False)
            SetHead_2(False)
            MyTxt.InsertLineString("综合安全系数指标验算", False)
            SetDefault(False)
            ' The closing safety-index check reads its own fields and receives the importance
            ' factor and 0.
            ComMB_Fun.y_WriteBetaTest(nFileNum, strPath, gfImp_XiShu, 0)  '20200911
            MyTxt = Nothing
        End If
        Finally
            ' Runs on normal completion, on the test-account path and on any exception, so the
            ' file number is always freed.
            FileClose(nFileNum)
        End Try

    End Sub
    ''' <summary>
    ''' Writes the list of design standards: three entries produced by yGuifan followed by fixed
    ''' titles. It receives the file number but reads nothing from it.
    ''' </summary>
    Private Sub WriteGuiFan(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim st1 As String = ""
        Dim MyTxt As MyRechTxt2
        MyTxt = frmTestMyControl.MyRechTxt1
        SetHead_2(False)
        MyTxt.InsertLineString("依据规范:", False)
        SetDefault(False)
        WriteZWL(yGuifan("GB55023", False), True, False)
        WriteZWL(yGuifan("GB55006", False), True, False)
        WriteZWL(yGuifan("GB55005", False), True, False)
        MyTxt.InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
        MyTxt.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
        MyTxt.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ 130-2011", False)
        MyTxt.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
        MyTxt.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
        MyTxt.InsertLineString("《钢结构设计标准》GB50017-2017", False)
        MyTxt.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
        MyTxt.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
        MyTxt.InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)

        MyTxt = Nothing
    End Sub
    ''' <summary>
    ''' Reads the basic parameter block and prints it with two diagram images. It reads every field
    ''' even where nothing is printed for it, because skipping one Input would misalign all later
    ''' sections; the foundation values, for instance, are read whether or not the foundation flag
    ''' is 1.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim i99 As Integer
        Dim st1 As String = ""
        Dim MyTxt As MyRechTxt2
        Dim fValue1, fValue2, fValue3, fValue4, fValue7 As Single
        Dim nMark_1 As Integer
        Dim strab1, strab2 As String

        strab1 = ""
        strab2 = ""

        ' Each block starts with a text label that is read only to advance the file.
        Input(nFileNum, st1)
        MyTxt = frmTestMyControl.MyRechTxt1

        MyTxt.InsertLineString("", False)
        Input(nFileNum, fDeadL_XiShu) '永久荷载分项系数 2016-3-8
        Input(nFileNum, fLiveL_XiShu) '可变荷载分项系数 2016-3-8

        ' fSteelT_Strength is shared; the bending checks later print it as the limit stress.
        Input(nFileNum, fSteelT_Strength)
        ' Global copies let WriteLianLoad and the shared routines print the same factors without
        ' access to this class's fields.
        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu

        Input(nFileNum, fValue3)
        ' The following WriteUpNote adds a raised 2 after the unit so the text reads N/mm².
        MyTxt.InsertString("钢管强度为" & Format(fSteelT_Strength, "###0.0") & " N/mm", False)
        WriteUpNote("2", False)
        MyTxt.InsertString("，钢管强度折减系数取" & Format(fValue3, "###0.00") & "。", False)
        MyTxt.InsertLineString("", False)
        Input(nFileNum, fValue7)
        MyTxt.InsertString("架体搭设高度为" & Format(fValue7, "###0.00") & "m，", False)
        MyTxt.InsertLineString("", False)
        ' Read and then replaced by later reads without being printed, purely to keep the
        ' position.
        Input(nFileNum, nMark_1)
        ' The same variable receives the longitudinal spacing, transverse spacing and step in
        ' turn; each is printed before the next read overwrites it.
        Input(nFileNum, fValue1)
        MyTxt.InsertString("立杆的纵距 b=" & Format(fValue1, "###0.00") & "m，", False)
        Input(nFileNum, fValue1)
        MyTxt.InsertString("立杆的横距 l=" & Format(fValue1, "###0.00") & "m，", False)
        Input(nFileNum, fValue1)
        MyTxt.InsertString("立杆的步距 h=" & Format(fValue1, "###0.00") & "m。", False)
        MyTxt.InsertLineString("", False)
        ' The sentence about double uprights comes from settings, not from the file, so it does
        ' not change what is read.
        If nSingleDouble_Pole = 1 Then
            WriteZWL_U_D("架体采用双立杆布置。", True, False)
        End If

        ' One value is read and not printed so that the four load values that follow line up.
        Input(nFileNum, fValue1)

        Input(nFileNum, fValue1)
        Input(nFileNum, fValue2)
        Input(nFileNum, fValue3)
        Input(nFileNum, fValue4)
        ' In the WriteZWL_U_D and WriteZW_U_D strings, text between # marks is raised and text
        ' between & marks is lowered, as in kN/m#2# and γ&0&.
        WriteZWL_U_D("脚手板自重" & Format(fValue1, "###0.00") & "kN/m#2#，栏杆自重" & Format(fValue2, "###0.00") & "kN/m，", True, False)
        WriteZWL_U_D("材料最大堆放荷载" & Format(fValue3, "###0.00") & "kN/m#2#，施工活荷载" & Format(fValue4, "###0.00") & "kN/m#2#。", True, False)

        ' All three foundation values follow the flag in the file regardless of its value, so they
        ' are read before the flag is tested.
        Input(nFileNum, nMark_1) '是否考虑基础承载力的验算
        Input(nFileNum, fValue1)
        Input(nFileNum, fValue2)
        Input(nFileNum, fValue3)

        ' Only the printing depends on the flag; for example with flag 0 the three values are
        ' still consumed but no sentence appears.
        If nMark_1 = 1 Then
            MyTxt.InsertString("地基承载力特征值" & Format(fValue1, "###0") & "kN/m", False)
            WriteUpNote("2", False)
            MyTxt.InsertString("，基础底面扩展面积" & Format(fValue2, "###0.000") & "m", False)
            WriteUpNote("2", False)
            MyTxt.InsertString("，地基承载力调整系数" & Format(fValue3, "###0.00") & "。", False)
            MyTxt.InsertLineString("", False)
        End If

        ' Read to advance; the three factors printed below come straight from settings, not from
        ' the factors read from the file, so the two sources are expected to agree.
        Input(nFileNum, fValue1)
        WriteZWL_U_D("结构重要性系数为 γ&0&=" & getdata(FindValue("落地式平台结构重要性系数", "")) & "。", True, False)
        WriteZW_U_D("永久荷载分项系数为 γ&G&=" & getdata(FindValue("落地式平台永久荷载分项系数", "")) & "，", False, False)
        WriteZWL_U_D("可变荷载分项系数为 γ&Q&=" & getdata(FindValue("落地式平台可变荷载分项系数", "")) & "。", True, False)
        MyTxt.InsertLineString("", False)
        SetDefault(False)

        ' Only the two figure captions differ between the platform and the full-height scaffold;
        ' both use the same two pictures.
        If glngSign = 31 Then
            strab1 = "                  图  卸料平台架体立面简图"
            strab2 = "                  图  卸料平台架体立杆稳定性荷载计算单元"
        Else
            strab1 = "                      图  满堂架立面简图"
            strab2 = "                    图  满堂架立杆稳定性荷载计算单元"

        End If
        ' WriteSpace indents the picture; both image paths are fixed names under the BMP folder of
        ' strPath.
        WriteSpace(32, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabManT2.png", 80, 80, True, False)
        SetDefault(False)
        MyTxt.InsertLineString(strab1, False)
        SetDefault(False)
        MyTxt.InsertLineString("", False)

        SetDefault(False)

        WriteSpace(32, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh2.BMP", 100, 100, True, False)
        SetDefault(False)
        MyTxt.InsertLineString(strab2, False)
        SetDefault(False)
        MyTxt.InsertLineString("", False)
        ' Pipe type index from 0 to 19 selects a diameter×thickness label; any other value leaves
        ' the sentence without a size.
        Input(nFileNum, i99)
        MyTxt.InsertString("采用的钢管类型为", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        If i99 = 0 Then
            MyTxt.InsertString("48×3.5。", False)
        ElseIf i99 = 1 Then
            MyTxt.InsertString("48×3.25。", False)
        ElseIf i99 = 2 Then
            MyTxt.InsertString("48×3.2。", False)
        ElseIf i99 = 3 Then
            MyTxt.InsertString("48×3.0。", False)
        ElseIf i99 = 4 Then
            MyTxt.InsertString("51×3.0。", False)
        ElseIf i99 = 5 Then
            MyTxt.InsertString("48×2.9。", False)
        ElseIf i99 = 6 Then
            MyTxt.InsertString("48×2.8。", False)
        ElseIf i99 = 7 Then
            MyTxt.InsertString("48.3×3.6。", False)
        ElseIf i99 = 8 Then
            MyTxt.InsertString("48×2.7，", False)
        ElseIf i99 = 9 Then
            MyTxt.InsertString("48×2.6，", False)
        ElseIf i99 = 10 Then
            MyTxt.InsertString("48×2.5，", False)
        ElseIf i99 = 11 Then
            MyTxt.InsertString("48.3×3.5，", False)
        ElseIf i99 = 12 Then
            MyTxt.InsertString("48.3×3.25，", False)
        ElseIf i99 = 13 Then
            MyTxt.InsertString("48.3×3.2，", False)
        ElseIf i99 = 14 Then
            MyTxt.InsertString("48.3×3.0，", False)
        ElseIf i99 = 15 Then
            MyTxt.InsertString("48.3×2.9，", False)
        ElseIf i99 = 16 Then
            MyTxt.InsertString("48.3×2.8，", False)
        ElseIf i99 = 17 Then
            MyTxt.InsertString("48.3×2.7，", False)
        ElseIf i99 = 18 Then
            MyTxt.InsertString("48.3×2.6，", False)
        ElseIf i99 = 19 Then
            MyTxt.InsertString("48.3×2.5，", False)
        End If
        MyTxt.InsertLineString("", False)

        ' Fixed formula text for the tube's moment of inertia and section modulus; no values are
        ' calculated here.
        WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        MyTxt = Nothing
    End Sub
    ''' <summary>
    ''' Prints the load standard values used for upright stability: dead-load items NG1 to NG4,
    ''' their sum, the live load NQ and the axial design force. Each item is read as its factors
    ''' followed by the product already worked out in the file; the code prints these and does not
    ''' recompute them.
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim st1 As String = ""
        Dim MyTxt As MyRechTxt2
        Dim fValue1 As Single
        Dim fValue2, fValue3, fValue4, fValue5, fValue6, fDYa_Value As Single
        Dim nMark_1 As Integer

        Input(nFileNum, st1)
        MyTxt = frmTestMyControl.MyRechTxt1

        MyTxt.InsertLineString("", False)
        MyTxt.InsertString("作用于架体的荷载包括静荷载、活荷载和风荷载。", False)

        MyTxt.InsertLineString("", False)

        SetBlackBold(False)
        MyTxt.InsertString("1.静荷载标准值包括以下内容：", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertLineString("", False)
        SetDefault(False)
        ' NG1 uses two factors and their product, three reads in all; NG2 follows the same
        ' pattern.
        Input(nFileNum, fValue1)
        Input(nFileNum, fValue2)
        Input(nFileNum, fDYa_Value)

        MyTxt.InsertString("(1)脚手架钢管的自重(kN)：", False)
        MyTxt.InsertLineString("", False)
        WriteSpace(12, False)
        MyTxt.InsertString("N", False)
        WriteDownNote("G1", False)
        MyTxt.InsertString(" = " & Format(fValue1, "###0.000") & "×", False)
        MyTxt.InsertString(Format(fValue2, "###0.000"), False)
        MyTxt.InsertString("=" & Format(fDYa_Value, "###0.000") & "kN", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertString("钢管自重计算参照《扣件式规范》附录A满堂架自重标准值，双立杆时增加了立杆自重，设计人员可根据情况修改。", False)
        MyTxt.InsertLineString("", False)
        Input(nFileNum, fValue1)
        Input(nFileNum, fValue2)
        Input(nFileNum, fDYa_Value)

        MyTxt.InsertString("(2)栏杆的自重(kN)：", False)
        MyTxt.InsertLineString("", False)
        WriteSpace(12, False)
        MyTxt.InsertString("N", False)
        WriteDownNote("G2", False)
        MyTxt.InsertString(" = " & Format(fValue1, "###0.000") & "×", False)
        MyTxt.InsertString(Format(fValue2, "###0.000"), False)
        MyTxt.InsertString("=" & Format(fDYa_Value, "###0.000") & "kN", False)
        MyTxt.InsertLineString("", False)

        '3
        Input(nFileNum, fValue1)
        ' NG3 and NG4 each carry three factors plus the product, so four reads per item.
        Input(nFileNum, fValue2)
        Input(nFileNum, fValue3)
        Input(nFileNum, fDYa_Value)

        MyTxt.InsertString("(3)脚手板自重(kN)：", False)
        MyTxt.InsertLineString("", False)
        WriteSpace(12, False)
        MyTxt.InsertString("N", False)
        WriteDownNote("G3", False)
        MyTxt.InsertString(" = " & Format(fValue1, "###0.000") & "×", False)
        MyTxt.InsertString(Format(fValue2, "###0.000") & "×", False)
        MyTxt.InsertString(Format(fValue3, "###0.000"), False)
        MyTxt.InsertString("=" & Format(fDYa_Value, "###0.000") & "kN", False)
        MyTxt.InsertLineString("", False)


        Input(nFileNum, fValue1)
        Input(nFileNum, fValue2)
        Input(nFileNum, fValue3)
        Input(nFileNum, fDYa_Value)
        MyTxt.InsertString("(4)堆放荷载(kN)：", False)
        MyTxt.InsertLineString("", False)

        WriteSpace(12, False)
        MyTxt.InsertString("N", False)
        WriteDownNote("G4", False)
        MyTxt.InsertString(" = " & Format(fValue1, "###0.000") & "×", False)
        MyTxt.InsertString(Format(fValue2, "###0.000") & "×", False)
        MyTxt.InsertString(Format(fValue3, "###0.000"), False)
        MyTxt.InsertString("=" & Format(fDYa_Value, "###0.000") & "kN", False)
        MyTxt.InsertLineString("", False)


        ' fValue1 now holds the dead-load total NG and is left untouched until the axial force
        ' formula at the end.
        Input(nFileNum, fValue1)
        MyTxt.InsertString("经计算得到，静荷载标准值 N", False)
        WriteDownNote("G", False)
        MyTxt.InsertString(" = N", False)
        WriteDownNote("G1", False)
        MyTxt.InsertString("+N", False)
        WriteDownNote("G2", False)
        MyTxt.InsertString("+N", False)
        WriteDownNote("G3", False)
        MyTxt.InsertString("+N", False)
        WriteDownNote("G4", False)
        MyTxt.InsertString(" = " & Format(fValue1, "###0.000") & "kN。", False)
        MyTxt.InsertLineString("", False)

        MyTxt.InsertLineString("", False)
        SetBlackBold(False)
        MyTxt.InsertString("2.活荷载为施工荷载标准值产生的荷载。", False)

        MyTxt.InsertLineString("", False)
        SetDefault(False)
        ' fValue2 to fValue4 are the three live-load factors and fValue5 is NQ, which the axial
        ' force formula reuses.
        Input(nFileNum, fValue2)
        Input(nFileNum, fValue3)
        Input(nFileNum, fValue4)
        Input(nFileNum, fValue5)

        MyTxt.InsertString("经计算得到，活荷载标准值 N", False)
        WriteDownNote("Q", False)

        MyTxt.InsertString(" = " & Format(fValue2, "###0.000") & "×", False)
        MyTxt.InsertString(Format(fValue3, "###0.000") & "×", False)
        MyTxt.InsertString(Format(fValue4, "###0.000"), False)
        MyTxt.InsertString("=" & Format(fValue5, "###0.000") & "kN", False)
        MyTxt.InsertLineString("", False)

        ' fValue6 is the axial design force from the file; nMark_1 is read only to advance.
        Input(nFileNum, fValue6)
        Input(nFileNum, nMark_1)
        SetBlackBold(False)
        WriteZWL_U_D("3.立杆的轴向压力设计值", True, False)

        SetDefault(False)
        ' Printed as γG×NG+γQ×NQ = N. With γG 1.30, NG 10.00, γQ 1.50 and NQ 4.00 the terms are
        ' 13.00 and 6.00, and the file's N should read 19.00; the code prints the file value, not
        ' this sum.
        WriteZWL_U_D("    N = " & Format(fDeadL_XiShu, "###0.00") & "×" & Format(fValue1, "###0.00") & "+" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(fValue5, "###0.00") & " = " & Format(fValue6, "###0.00") & "kN", True, False)

        MyTxt = Nothing
    End Sub

    ''' <summary>
    ''' Writes the beam-bottom support part by delegating to shared routines chosen by nTP_Zhi: 7
    ''' gives two subsections (codes 3 then 1, after Write_MB_ProduceA), values up to 3 or 8 give
    ''' code 4, 9 gives codes 3 then 4 after Write_MB_ProduceA, and 6 gives code 13. Any other
    ''' value, such as 4 or 5, writes nothing after the label read.
    ''' </summary>
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim str1 As String = ""
        Dim myTxt As MyRechTxt2
        Input(nFileNum, str1)
        myTxt = frmTestMyControl.MyRechTxt1

        If nTP_Zhi = 7 Then
            SetBlackBold(False)
            myTxt.InsertString("（一）梁底龙骨计算", False)
            myTxt.InsertLineString("", False)
            SetDefault(False)

            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            SetBlackBold(False)
            myTxt.InsertString("（二）梁底顶托梁计算", False)
            myTxt.InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then
            SetBlackBold(False)
            myTxt.InsertString("  梁底龙骨计算", False)
            myTxt.InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        ElseIf nTP_Zhi = 9 Then
            SetBlackBold(False)
            myTxt.InsertString("（一）上层龙骨计算", False)
            myTxt.InsertLineString("", False)
            SetDefault(False)

            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            SetBlackBold(False)
            myTxt.InsertString("（二）下层龙骨计算", False)
            myTxt.InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        ElseIf nTP_Zhi = 6 Then
            SetBlackBold(False)
            myTxt.InsertString(" 梁底顶托梁计算", False)
            myTxt.InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        End If

        myTxt = Nothing
    End Sub
    ''' <summary>
    ''' Prints the upright stability check without wind and, when the wind setting is not 0, with
    ''' wind. The only value computed here is the allowable slenderness λ/k compared with 250;
    ''' stresses, φ values and pass flags all come from the file.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim st1 As String = ""
        Dim MyTxt As MyRechTxt2
        Dim fValue1, fValue2, fValue3, fValue4, fValue5, fValue6, fValue7 As Single
        Dim fValue_UW, fValue_AW, fValue_BW, fValue_CW, fValue_DW, fValue_EW, fValue_FW, fValue_HW, fValue_w As Single
        Dim nMark_1 As Integer

        Input(nFileNum, st1)


        MyTxt = frmTestMyControl.MyRechTxt1

        MyTxt.InsertLineString("", False)
        MyTxt.InsertString("不考虑风荷载时，立杆的稳定性计算公式" & "", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
        SetDefault(False)

        MyTxt.InsertLineString("", False)
        ' N in kN; later formulas multiply it by 1000 to print newtons.
        Input(nFileNum, fValue_w)
        MyTxt.InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fValue_w, "###0.00") & "kN", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        MyTxt.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        MyTxt.InsertString("/i 查表得到；", False)
        MyTxt.InsertLineString("", False)
        ' Radius of gyration i in cm, kept in fValue_UW because both slenderness lines reuse it.
        Input(nFileNum, fValue_UW)
        MyTxt.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fValue_UW, "###0.00"), False)
        MyTxt.InsertLineString("", False)
        ' Net area A in cm², kept in fValue7 for both stress formulas, which multiply it by 100 to
        ' print mm².
        Input(nFileNum, fValue7)

        MyTxt.InsertString("      A", False)
        MyTxt.InsertString(" —— 立杆净截面面积 (cm", False)
        WriteUpNote("2", False)
        MyTxt.InsertString(")； A", False)
        MyTxt.InsertString(" = " & Format(fValue7, "###0.00"), False)
        MyTxt.InsertLineString("", False)
        Input(nFileNum, fValue6)
        MyTxt.InsertString("      W —— 立杆净截面抵抗矩(cm", False)
        WriteUpNote("3", False)
        MyTxt.InsertString(")；W = " & Format(fValue6, "###0.00"), False)
        MyTxt.InsertLineString("", False)

        MyTxt.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        MyTxt.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        MyTxt.InsertString(")；", False)

        MyTxt.InsertLineString("", False)
        ' [f] is read into fValue4, which is later overwritten by the calculated stress σ.
        Input(nFileNum, fValue4)
        MyTxt.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        MyTxt.InsertString("[f] = " & Format(fValue4, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        MyTxt.InsertString("；", False)
        MyTxt.InsertLineString("", False)

        MyTxt.InsertString("      l", False)
        WriteDownNote("0", False)
        MyTxt.InsertString(" —— 计算长度 (m)；", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertString("参照规范，由公式计算 ", False)
        MyTxt.InsertLineString("", False)
        WriteSpace(16, False)
        MyTxt.InsertString("l", False)
        WriteDownNote("0", False)
        MyTxt.InsertString(" = kuh", False)
        MyTxt.InsertLineString("", False)


        ' k stays in fValue3 because the allowable-slenderness division below uses it.
        Input(nFileNum, fValue3)
        MyTxt.InsertString("     k", False)
        MyTxt.InsertString(" —— 计算长度附加系数，按照表5.3.4取值为" & Format(fValue3, "###0.000") & "；", False)
        MyTxt.InsertLineString("", False)
        Input(nFileNum, fValue1)
        MyTxt.InsertString("     u —— 计算长度系数，参照《扣件式规范》附录C表；", False)
        MyTxt.InsertString("u = " & Format(fValue1, "###0.000"), False)
        MyTxt.InsertLineString("", False)

        Input(nFileNum, fValue5)
        MyTxt.InsertString("     a —— 立杆上端伸出顶层横杆中心线部分长度；a = " & Format(fValue5, "###0.00") & "m；", False)
        MyTxt.InsertLineString("", False)

        ' The step h is printed, then the same variable is overwritten by the slenderness λ in the
        ' very next read.
        Input(nFileNum, fValue_FW)
        MyTxt.InsertString("     h —— 脚手架步距；h = " & Format(fValue_FW, "###0.00") & "m；", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertLineString("", False)

        Input(nFileNum, fValue_FW)

        Input(nFileNum, fValue_EW)
        Input(nFileNum, fValue_DW)

        ' λ is printed as l0×1000 over i×10, turning metres and centimetres into millimetres: l0
        ' 2.500 m and i 1.59 cm show 2500/15.9 = 157.233, where the result itself is the file's λ.
        WriteZWL_U_D("计算结果：计算长度l&0&=" & Format(fValue_EW, "###0.000") & "m，长细比λ=" & Format(fValue_EW * 1000.0!, "###0") & "/" & Format(fValue_UW * 10.0!, "###0.0") & "=" & Format(fValue_FW, "###0.000"), True, False)
        ' Allowable slenderness divides the file's λ by k: λ 157.233 with k 1.155 gives 136.133,
        ' under 250. If k were 0 the Single division would give infinity, or NaN when λ is also 0,
        ' and neither passes the < 250 test, so the failing branch runs.
        fValue_CW = fValue_FW / fValue3
        If fValue_CW < 250 Then
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fValue_FW, "###0.000") & "/" & Format(fValue3, "###0.000") & "=" & Format(fValue_CW, "###0.000") & " <250", False, False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(fValue_FW, "###0.000") & "/" & Format(fValue3, "###0.000") & "=" & Format(fValue_CW, "###0.000") & " >250", False, False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            ' Clearing the global flag suppresses the final pass sentence written by
            ' WriteJiSuanShu.
            gblnOpt = False
        End If
        MyTxt.InsertString("根据长细比查表可得稳定系数为 φ=" & Format(fValue_DW, "###0.000"), False)
        MyTxt.InsertLineString("", False)

        ' σ is read into fValue4; the formula text around it shows the terms but the shown result
        ' is the file value.
        Input(nFileNum, fValue4)
        If nSingleDouble_Pole = 0 Then
            ' Unit scaling in the text: N 19.00 kN prints as 19000 and A 4.24 cm² as 424, so with
            ' φ 0.300 the expression reads 1.00×19000/(0.300×424), about 149.371 N/mm².
            WriteZWL_U_D("σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fValue_w * 1000.0!, "###0") & "/(" & Format(fValue_DW, "###0.000") & "×" & Format(fValue7 * 100.0!, "###0") & ")=" & Format(fValue4, "###0.000") & "N/mm#2#", True, False)
        Else
            WriteZWL_U_D("考虑设置双立杆，受力不均匀情况，则有", True, False)
            WriteZWL_U_D("σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fDoublePole_fxisu, "###0.00") & "×" & Format(fValue_w * 1000.0!, "###0") & "/(" & Format(fValue_DW, "###0.000") & "×" & Format(fValue7 * 100.0!, "###0") & ")=" & Format(fValue4, "###0.000") & "N/mm#2#", True, False)
        End If
        ' 1 means the file found σ within [f]; any other value is treated as failing.
        Input(nFileNum, nMark_1)

        If nMark_1 = 1 Then
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        Dim fcf As Integer
        ' The wind choice comes from settings; Val gives 0 when the text has no leading number,
        ' which selects the no-wind path.
        fcf = Val(getdata(FindValue("是否计算风载", "")))
        If fcf = 0 Then
            ' With wind off, the wind block is still read and discarded: 21 values, the same count
            ' the wind branch reads, so the file position is identical on both paths.
            Input(nFileNum, fValue4)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            Input(nFileNum, fValue_AW)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            Input(nFileNum, fValue_AW)
            Input(nFileNum, fValue_w)
            Input(nFileNum, fValue_CW)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            Input(nFileNum, fValue5)
            Input(nFileNum, fValue6)
            Input(nFileNum, fValue4)
            Input(nFileNum, nMark_1)
        Else
            MyTxt.InsertLineString("", False)
            WriteSpace(8, False)
            MyTxt.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            MyTxt.InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.BMP", 100, 100, True, False)
            SetDefault(False)

            WriteSpace(8, False)
            MyTxt.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            MyTxt.InsertString("计算公式", False)
            MyTxt.InsertLineString("", False)
            WriteSpace(8, False)
            ' Printed formula: M&W& = 0.6×γQ×Wk×la×h²/10, with γQ taken from the live-load factor
            ' read earlier.
            WriteZWL_U_D("                 M&W&=0.6×" & Format(fLiveL_XiShu, "###0.00") & "W&k&l&a&h#2#/10", True, False)

            WriteSpace(8, False)
            WriteZWL_U_D("其中  W&k& ——  风荷载标准值(kN/m#2#)；", True, False)
            ' Wk is read first, then its three factors, and printed as factor×factor×factor = Wk.
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            Input(nFileNum, fValue4)
            WriteSpace(16, False)
            WriteZWL_U_D("W&k& = " & Format(fValue2, "###0.000") & "×" & Format(fValue3, "###0.000") & "×" & Format(fValue4, "###0.000") & "=" & Format(fValue1, "###0.000") & "kN/m#2#", True, False)
            ' h, la and lb in that order; only h and la enter the moment line below.
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            Input(nFileNum, fValue4)
            WriteSpace(8, False)
            WriteZWL_U_D("      h —— 立杆的步距，" & Format(fValue2, "###0.00") & "m；", True, False)
            WriteSpace(8, False)
            WriteZWL_U_D("      l&a& —— 架体迎风面的立杆间距，" & Format(fValue3, "###0.00") & "m；", True, False)
            WriteSpace(8, False)
            WriteZWL_U_D("      l&b& —— 与迎风面垂直方向的立杆间距，" & Format(fValue4, "###0.00") & "m；", True, False)
            ' Mw comes from the file; fValue2 is la and fValue3 is h, printed twice for h². With
            ' γQ 1.50, Wk 0.300, la 1.000 and h 1.500 the text reads
            ' 0.6×1.50×0.300×1.000×1.500×1.500/10, which is 0.061 kN.m.
            Input(nFileNum, fValue_AW)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            WriteSpace(8, False)
            WriteZW_U_D("风荷载产生的弯矩 M&W&=0.6×" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(fValue1, "###0.000") & "×", False, False)
            WriteZWL_U_D(Format(fValue2, "###0.000") & "×" & Format(fValue3, "###0.000") & "×" & Format(fValue3, "###0.000") & "/10=" & Format(fValue_AW, "###0.000") & "kN.m；", True, False)
            Input(nFileNum, fValue_HW)
            WriteSpace(8, False)
            WriteZWL_U_D("      N&w& —— 考虑风荷载时，立杆的轴心压力最大值； N&w& = " & Format(fValue_HW, "###0.000") & "kN", True, False)

            ' After Nw and u the reads are l0, λ, φ, M, W and σ, all printed as given.
            Input(nFileNum, fValue_BW) 'NW
            Input(nFileNum, fValue_CW) 'u
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            Input(nFileNum, fValue4)
            Input(nFileNum, fValue5)
            Input(nFileNum, fValue6)
            WriteSpace(8, False)
            ' u and l0 are concatenated without Format, so they appear in the default string form
            ' of a Single rather than with fixed decimals.
            WriteS_U_D("立杆：u=" & fValue_CW & ",l&0&=" & fValue1 & "m；", False, False)
            WriteS_U_D("λ=" & Format(fValue1 * 1000.0!, "###0") & "/" & Format(fValue_UW * 10.0!, "###0.0") & "=" & Format(fValue2, "###0.000") & ", ", False, False)
            MyTxt.InsertString("查表得 φ=" & Format(fValue3, "###0.000"), False)
            MyTxt.InsertLineString("", False)

            WriteSpace(8, False)
            If nSingleDouble_Pole = 0 Then
                ' Both terms scale units: Nw×1000 gives N, A×100 gives mm², M×10⁶ gives N·mm and
                ' W×1000 gives mm³; A×100 is concatenated unformatted.
                WriteZWL_U_D("σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fValue_BW * 1000.0!, "###0") & "/(" & Format(fValue3, "###0.000") & "×" & fValue7 * 100.0! & ")+" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fValue4 * 1000.0! * 1000.0!, "###0") & "/" & Format(fValue5 * 1000.0!, "###0") & "=" & Format(fValue6, "###0.000") & "N/mm#2#,", True, False)
            Else
                WriteZWL_U_D("考虑设置双立杆，受力不均匀情况，则有", True, False)
                WriteZWL_U_D("σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fDoublePole_fxisu, "###0.00") & "×" & Format(fValue_BW * 1000.0!, "###0") & "/(" & Format(fValue3, "###0.000") & "×" & fValue7 * 100.0! & ")+" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fDoublePole_fxisu, "###0.00") & "×" & Format(fValue4 * 1000.0! * 1000.0!, "###0") & "/" & Format(fValue5 * 1000.0!, "###0") & "=" & Format(fValue6, "###0.000") & "N/mm#2#,", True, False)
            End If
            Input(nFileNum, nMark_1)
            If nMark_1 = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
        End If

        SetDefault(False)
        WriteSpace(8, False)
        ' A fixed advisory sentence ends the section whatever the check results.
        MyTxt.InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
        MyTxt.InsertLineString("", False)

        MyTxt = Nothing
    End Sub
    ''' <summary>
    ''' Prints the fastener anti-slip check and decides pass or fail itself by comparing γ0R, times
    ''' 1.05 when the first flag is 2, with the single or double fastener capacity chosen in
    ''' settings.
    ''' </summary>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fValue1 As Single
        Dim MyTxt As MyRechTxt2
        Dim nType, nKouJian_Type As Integer
        MyTxt = frmTestMyControl.MyRechTxt1
        ' nType 2 selects the 1.05γ0R form, both in the printed inequality and in the value
        ' compared below.
        Input(nFileNum, nType)
        MyTxt.InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)
        WriteSpace(32, False)
        If nType = 2 Then
            WriteZW_U_D("1.05γ&0&R ≤ R&c&", False, False)
        Else
            WriteZW_U_D("γ&0&R ≤ R&c&", False, False)
        End If
        MyTxt.InsertLineString("", False)
        Input(nFileNum, fValue1)
        MyTxt.InsertString("其中 R", False)
        WriteDownNote("c", False)
        ' Double-fastener capacity is printed as the single value ×12/8, so a single 8.00 kN shows
        ' 12.00 kN.
        MyTxt.InsertString(" —— 扣件抗滑承载力设计值,单扣件取" & Format(fValue1, "###0.00") & "kN,双扣件取" & Format(fValue1 * 12.0 / 8.0, "###0.00") & "kN；", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertString("　　 R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)

        MyTxt.InsertLineString("", False)
        Dim fxy As Single
        ' fxy keeps the single capacity before fValue1 is reused for the reaction R.
        fxy = fValue1
        Dim f12 As Single
        f12 = fValue1 * 12.0 / 8.0
        ' R is the maximum support reaction from the file; fNr is γ0R, the value actually
        ' compared.
        Input(nFileNum, fValue1)
        Dim fNr As Single
        fNr = gfImp_XiShu * fValue1
        WriteZW_U_D("计算中R取最大支座反力，γ&0&R= " & Format(gfImp_XiShu, "###0.00") & "×" & Format(fValue1, "###0.00") & "=" & Format(gfImp_XiShu * fValue1, "###0.00") & "kN", False, False)

        MyTxt.InsertLineString("", False)
        ' Example: γ0 1.00, R 7.50 and nType 2 give fNr 7.875.
        If nType = 2 Then fNr = 1.05 * fNr
        ' The second flag read only advances the file; the 1.05 decision has already been made.
        Input(nFileNum, nType)

        ' Setting value 0 means single fastener; any other value, including a non-numeric one that
        ' Val reads as something other than 0, means double.
        nKouJian_Type = Val(getdata(FindValue("落地式平台扣件选择1", "")))
        If nKouJian_Type = 0 Then
            ' Comparison is strict: fNr equal to the capacity fails. fNr 7.875 against a single
            ' 8.00 passes.
            If fNr < fxy Then
                WriteW("选用单扣件，抗滑承载力的设计计算满足要求!", True, True, False)
            Else
                WriteW("选用单扣件，抗滑承载力的设计计算不满足要求，建议可以考虑双扣件或调整立杆纵距或排距!!", False, True, True)
                gblnOpt = False
            End If
        Else
            If fNr < f12 Then
                WriteW("选用双扣件,抗滑承载力的设计计算满足要求!", True, True, False)
            Else
                WriteW("选用双扣件,抗滑承载力的设计计算不满足要求，建议可以考虑调整立杆纵距或排距!!", False, True, True)
                gblnOpt = False
            End If
        End If

        MyTxt.InsertLineString("", False)
        SetDefault(False)
        MyTxt = Nothing
    End Sub
    '2016-3-21 修改

    Private Sub WriteBeamSmallGan2(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Writes a fixed note that the longitudinal tube is only constructional; it reads nothing
        ' from the file, so calling it does not move the input position.
        Dim MyTxt As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        MyTxt.InsertLineString("", False)
        MyTxt.InsertString("纵向钢管只起构造作用，通过扣件连接到立杆。", False)

        MyTxt.InsertLineString("", False)
        MyTxt.InsertLineString("", False) '添加空行


        MyTxt = Nothing
    End Sub


    ''' <summary>
    ''' Writes a joist section: after the label it prints loads via WriteLianLoad, then a
    ''' concentrated force worked out here from three file values, then the joist check through
    ''' shared routine code 4, plus code 26 when the edition flag is 3.
    ''' </summary>
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim QLeft, qRight, L1 As Single
        Dim st1 As String = ""
        Input(nFileNum, st1)
        Dim MyTxt As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        MyTxt.InsertLineString("", False) '添加空行
        MyTxt.InsertString("龙骨按照均布荷载计算。", False)
        MyTxt.InsertLineString("", False)

        SetBlackBold(False)
        WriteT3("1.荷载的计算", False)
        MyTxt.InsertLineString("", False)
        SetDefault(False)
        WriteLianLoad(nFileNum, strPath)

        ' Left and right line loads and length; unlike most lines the product is calculated here.
        Input(nFileNum, QLeft)
        Input(nFileNum, qRight)
        Input(nFileNum, L1)

        ' (QLeft+qRight)×L1 is evaluated locally: (2.000+3.000)×1.200 prints 6.000 kN.
        MyTxt.InsertString("计算单元内的龙骨集中力为(" & Format(QLeft, "###0.000") & "+", False)
        MyTxt.InsertString(Format(qRight, "###0.000") & ")×", False)
        MyTxt.InsertString(Format(L1, "###0.000"), False)
        MyTxt.InsertString("=" & Format(((QLeft + qRight) * L1), "###0.000") & "kN", False)
        MyTxt.InsertLineString("", False)
        MyTxt = Nothing

        ' MyTxt1 refers to the same control as MyTxt; the second local only restarts the reference
        ' after the first was set to Nothing.
        Dim MyTxt1 As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        SetBlackBold(False)
        WriteT3("2.龙骨的计算", False)
        MyTxt1.InsertLineString("", False)
        SetDefault(False)
        ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)


        ' Extra check with factor 1.0 and False only for edition flag 3; it reads further fields,
        ' so the file must hold that block only in that case.
        If nMark_GuiFan = 3 Then
            ComMB_Fun.WriteBookFunction(26, nFileNum, strWork, strPath, 1.0!, False)
        End If

        MyTxt1 = Nothing
    End Sub

    ''' <summary>
    ''' Writes the longitudinal tube section: section properties, load lines, bending strength and
    ''' deflection for a three-span continuous beam. Almost every number is read ready-made from the
    ''' file; the code only formats them and turns the two pass flags into messages.
    ''' </summary>
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim QLeft, qRight, p1, Sum11 As Single
        Dim LiDu1, LiDu2, LiDu3, LiDu4, LiDu5 As Single
        Dim nMaxY1 As Integer
        Dim st1 As String = ""
        Input(nFileNum, st1)
        Dim MyTxt As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        MyTxt.InsertLineString("", False) '添加空行
        MyTxt.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
        MyTxt.InsertLineString("", False)
        ' WritePlateSect reads and prints the section properties from the same file, so it must
        ' run before the load reads.
        ComMB_Fun.WritePlateSect(nFileNum)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(28, False)
        MyTxt.InsertString("纵向钢管计算简图", False)


        MyTxt.InsertLineString("", False) '添加空行
        WriteT3("1.荷载的计算：", False)
        MyTxt.InsertLineString("", False)
        SetDefault(False)

        ' Four values are read; QLeft is not printed, and q1 is shown as p1×qRight with the file's
        ' product Sum11.
        Input(nFileNum, QLeft)
        Input(nFileNum, p1)
        Input(nFileNum, qRight)
        Input(nFileNum, Sum11)

        MyTxt.InsertString("(1)脚手板自重线荷载(kN/m)：", False)
        MyTxt.InsertLineString("", False)
        WriteSpace(12, False)
        MyTxt.InsertString("q", False)
        WriteDownNote("1", False)
        MyTxt.InsertString(" = ", False)
        MyTxt.InsertString(Format(p1, "###0.000") & "×", False)
        MyTxt.InsertString(Format(qRight, "###0.000") & "", False)
        MyTxt.InsertString("=" & Format(Sum11, "###0.000") & "kN/m", False)
        MyTxt.InsertLineString("", False)


        MyTxt.InsertLineString("", False) '添加空行
        ' Stacked-material load: two factors and the product, three reads; the construction load
        ' that follows uses the same pattern.
        Input(nFileNum, QLeft)
        Input(nFileNum, p1)
        Input(nFileNum, Sum11)
        MyTxt.InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
        MyTxt.InsertLineString("", False)
        WriteSpace(12, False)
        MyTxt.InsertString("q", False)
        WriteDownNote("21", False)
        MyTxt.InsertString(" = " & Format(QLeft, "###0.000") & "×", False)
        MyTxt.InsertString(Format(p1, "###0.000"), False)
        MyTxt.InsertString("=" & Format(Sum11, "###0.000") & "kN/m", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertLineString("", False) '添加空行

        MyTxt.InsertString("(3)施工荷载标准值(kN/m)：", False)


        MyTxt.InsertLineString("", False)
        MyTxt.InsertLineString("", False) '添加空行
        Input(nFileNum, QLeft)
        Input(nFileNum, p1)
        Input(nFileNum, Sum11)
        WriteSpace(12, False)
        MyTxt.InsertString("q", False)
        WriteDownNote("22", False)
        MyTxt.InsertString(" = " & Format(QLeft, "###0.000") & "×", False)
        MyTxt.InsertString(Format(p1, "###0.000"), False)

        MyTxt.InsertString("=" & Format(Sum11, "###0.000") & "kN/m", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertLineString("", False) '添加空行
        ' Live load q2 is printed as the sum of the two previous line loads, again with the file's
        ' result.
        Input(nFileNum, QLeft)
        Input(nFileNum, p1)
        Input(nFileNum, Sum11)
        MyTxt.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("2", False)
        MyTxt.InsertString(" = " & Format(QLeft, "###0.000") & "+", False)
        MyTxt.InsertString(Format(p1, "###0.000"), False)
        MyTxt.InsertString("=" & Format(Sum11, "###0.000") & "kN/m", False)
        MyTxt.InsertLineString("", False)

        WriteT3("2.抗弯强度计算", False)
        MyTxt.InsertLineString("", False)
        SetDefault(False)
        MyTxt.InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
        MyTxt.InsertLineString("", False)

        MyTxt.InsertLineString("", False)
        MyTxt.InsertString("最大弯矩计算公式如下:", False)

        MyTxt.InsertLineString("", False)

        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)
        SetDefault(False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertString("最大支座力计算公式如下:", False)
        MyTxt.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100, 100, True, False)
        SetDefault(False)
        ' Static design load: γG times the standard value equals the design value, both values
        ' from the file.
        Input(nFileNum, LiDu1)
        Input(nFileNum, LiDu2)
        MyTxt.InsertString("静荷载 q1 = ", False)
        MyTxt.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        MyTxt.InsertString(Format(LiDu1, "###0.000") & "=", False)
        MyTxt.InsertString(Format(LiDu2, "###0.000") & "kN/m", False)

        MyTxt.InsertLineString("", False)
        ' Live design load shows two γQ-weighted parts and their sum, three reads.
        Input(nFileNum, LiDu1)
        Input(nFileNum, LiDu2)
        Input(nFileNum, LiDu3)

        MyTxt.InsertString("活荷载 q2 = ", False)
        MyTxt.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        MyTxt.InsertString(Format(LiDu1, "###0.000") & "+", False)
        MyTxt.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        MyTxt.InsertString(Format(LiDu2, "###0.000") & "=", False)
        MyTxt.InsertString(Format(LiDu3, "###0.000") & "kN/m", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertLineString("", False)
        ' Read order is q1, q2, span and moment, so LiDu3 holds q2 and LiDu2 the span despite the
        ' names.
        Input(nFileNum, LiDu1)
        Input(nFileNum, LiDu3)
        Input(nFileNum, LiDu2)
        Input(nFileNum, LiDu4)
        MyTxt.InsertString("最大弯矩 M", False)
        WriteDownNote("max", False)
        ' Printed as (0.10×q1+0.117×q2)×l²: q1 2.000, q2 3.000 and l 1.200 read
        ' (0.200+0.351)×1.44, about 0.793 kN.m.
        MyTxt.InsertString("=(0.10×" + Format(LiDu1, "###0.000") + "+", False)
        MyTxt.InsertString("0.117×" + Format(LiDu3, "###0.000") + ")×", False)
        MyTxt.InsertString(Format(LiDu2, "###0.000"), False)
        WriteUpNote("2", False)
        MyTxt.InsertString("=" & Format(LiDu4, "###0.000") & "kN.m", False)
        MyTxt.InsertLineString("", False)

        ' Support force reuses the same q1, q2 and span and prints (1.1×q1+1.2×q2)×l: with those
        ' numbers (2.2+3.6)×1.2 = 6.96 kN.
        Input(nFileNum, LiDu4)

        MyTxt.InsertString("最大支座力 N = (1.1×" & Format(LiDu1, "###0.000"), False)
        MyTxt.InsertString("+1.2×" & Format(LiDu3, "###0.00") & ")×", False)
        MyTxt.InsertString(Format(LiDu2, "###0.00") & "=", False)
        MyTxt.InsertString(Format(LiDu4, "###0.000") & "kN", False)
        MyTxt.InsertLineString("", False)
        ' Moment, section modulus and bending stress, as the trailing comments hint by position.
        Input(nFileNum, LiDu1) '2
        Input(nFileNum, LiDu2) '5
        Input(nFileNum, LiDu3) '4

        ' The ×10⁶ converts kN·m to N·mm, so W is printed in mm³; M 0.793 and W 4490 give about
        ' 176.6 N/mm². n_fXishu is shown with one decimal.
        WriteZW_U_D("抗弯计算强度 f = γ&0&M/W = " & Format(n_fXishu, "###0.0") & "", False, False)
        WriteZW_U_D("×" & Format(LiDu1, "###0.000") & "×10#6#/" & Format(LiDu2, "###0.0"), False, False)
        WriteZWL_U_D("=" & Format(LiDu3, "###0.00") & "N/mm#2#", True, False)

        ' A flag of 1 means the file found the stress within fSteelT_Strength; anything else
        ' prints the failure and clears gblnOpt.
        Input(nFileNum, nMaxY1)
        If nMaxY1 = 1 Then
            WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        MyTxt.InsertLineString("", False)

        SetBlackBold(False)
        WriteT3("3.挠度计算", False)
        MyTxt.InsertLineString("", False)
        SetDefault(False)

        MyTxt.InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertString("计算公式如下:", False)
        MyTxt.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100, True, False)  '显示14x14的公式
        SetDefault(False)
        ' Deflection uses standard (unfactored) loads: q1 first, then q2 as two parts and their
        ' sum.
        Input(nFileNum, LiDu1)
        MyTxt.InsertString("静荷载 q1 = ", False)
        MyTxt.InsertString(Format(LiDu1, "###0.000") & "kN/m", False)
        MyTxt.InsertLineString("", False)
        Input(nFileNum, LiDu1)
        Input(nFileNum, LiDu2)
        Input(nFileNum, LiDu3)
        MyTxt.InsertString("活荷载 q2 = ", False)
        MyTxt.InsertString(Format(LiDu1, "###0.000") & "+", False)
        MyTxt.InsertString(Format(LiDu2, "###0.000") & "=", False)
        MyTxt.InsertString(Format(LiDu3, "###0.000") & "kN/m", False)
        MyTxt.InsertLineString("", False)

        Input(nFileNum, LiDu1)
        Input(nFileNum, LiDu4)
        Input(nFileNum, LiDu2)
        Input(nFileNum, LiDu3)
        Input(nFileNum, LiDu5)
        Input(nFileNum, Sum11)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertString("三跨连续梁均布荷载作用下的最大挠度", False)

        MyTxt.InsertLineString("", False)
        MyTxt.InsertString("V=(0.677×", False)
        MyTxt.InsertString(Format(LiDu1, "###0.000") & "+0.990×", False)
        MyTxt.InsertString(Format(LiDu4, "###0.000") & ")×", False)
        MyTxt.InsertString(Format(LiDu2, "###0.0"), False)
        WriteUpNote("4", False)
        MyTxt.InsertString("/(100×" & Format(LiDu3, "###0.00") & "×10", False)
        WriteUpNote("5", False)
        MyTxt.InsertString("×" + Format(LiDu5, "###0.0") & ")", False)
        MyTxt.InsertString("=" & Format(Sum11, "###0.000") & "mm", False)
        MyTxt.InsertLineString("", False)


        ' Span read for the limit text l/150 and 10 mm; the pass decision comes from the next
        ' flag, not from this value.
        Input(nFileNum, LiDu3)

        Input(nFileNum, nMaxY1)
        If nMaxY1 = 1 Then
            WriteW("纵向钢管的最大挠度小于" & Format(LiDu3, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的最大挠度大于" & Format(LiDu3, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
            gblnOpt = False
        End If

        MyTxt.InsertLineString("", False)

        MyTxt = Nothing
    End Sub
    ''' <summary>
    ''' Writes a longitudinal tube section that takes its loads from WriteLianLoad and its moment,
    ''' shear and support force from WriteLianMQ, then prints bending strength and deflection from
    ''' file values.
    ''' </summary>
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim LiDu1, LiDu2, LiDu3, LiDu4, LiDu5, Sum11 As Single
        Dim i20 As Integer
        Dim st1 As String = ""
        Input(nFileNum, st1)
        Dim MyTxt As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        MyTxt.InsertLineString("", False)
        MyTxt.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
        MyTxt.InsertLineString("", False)
        ComMB_Fun.WritePlateSect(nFileNum)
        WriteT3("1.荷载的计算", False)
        MyTxt.InsertLineString("", False)
        SetDefault(False)
        WriteLianLoad(nFileNum, strPath)

        MyTxt = Nothing

        Dim MyTxt1 As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        WriteT3("2.抗弯强度计算", False)
        MyTxt1.InsertLineString("", False)
        SetDefault(False)
        ' WriteLianMQ consumes nine values, so the strength values read next follow them directly.
        WriteLianMQ(nFileNum, strPath)

        ' Read order is moment, section modulus, stress.
        Input(nFileNum, Sum11)
        Input(nFileNum, LiDu2)
        Input(nFileNum, LiDu1)
        ' With bln False the formula is printed without the γ0 factor; the stress value itself is
        ' from the file in either case.
        If bln = False Then
            MyTxt1.InsertString("抗弯计算强度 f = M/W = ", False)
        Else
            WriteZW_U_D("抗弯计算强度 f = γ&0&M/W = " & Format(gfImp_XiShu, "###0.00") & "×", False, False)
        End If
        MyTxt1.InsertString(Format(Sum11, "###0.000") & "×10" + "", False)
        WriteUpNote("6", False)
        MyTxt1.InsertString("/" & Format(LiDu2, "###0.0"), False)
        MyTxt1.InsertString("=" & Format(LiDu1, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        MyTxt1.InsertLineString("", False)
        Input(nFileNum, i20)
        If i20 = 1 Then
            WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If
        MyTxt1.InsertLineString("", False)
        SetDefault(False)
        MyTxt1.InsertLineString("", False)

        WriteT3("3.挠度计算", False)
        MyTxt1.InsertLineString("", False)
        SetDefault(False)
        Input(nFileNum, LiDu1)
        Input(nFileNum, LiDu3)
        Input(nFileNum, LiDu2)
        Input(nFileNum, LiDu4)
        Input(nFileNum, LiDu5)
        Input(nFileNum, Sum11)
        MyTxt1.InsertLineString("", False)
        MyTxt1.InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
        MyTxt1.InsertLineString("", False)
        MyTxt1.InsertString("V=(0.677×", False)
        MyTxt1.InsertString(Format(LiDu1, "###0.000") & "+0.990×", False)
        MyTxt1.InsertString(Format(LiDu3, "###0.000") & ")×", False)
        MyTxt1.InsertString(Format(LiDu2, "###0.0"), False)
        WriteUpNote("4", False)
        MyTxt1.InsertString("/(100×" & Format(LiDu4, "###0.00") & "×10", False)
        WriteUpNote("5", False)
        MyTxt1.InsertString("×" + Format(LiDu5, "###0.0") & ")", False)
        MyTxt1.InsertString("=" & Format(Sum11, "###0.000") & "mm", False)
        MyTxt1.InsertLineString("", False)
        ' Span for the l/150 text; the decision comes from the flag read next.
        Input(nFileNum, LiDu1)

        Input(nFileNum, i20)
        If i20 = 1 Then
            WriteW("纵向钢管的最大挠度小于" & Format(LiDu1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的最大挠度大于" & Format(LiDu1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        MyTxt1.InsertLineString("", False)
        MyTxt1 = Nothing
    End Sub
    ''' <summary>
    ''' Writes the plate check: a sentence on the beam model, the two line loads in one of two
    ''' layouts, then the shared routine that does the check. The edition flag only changes the
    ''' printed factor prefix and whether an extra check block is added.
    ''' </summary>
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fValue1, fValue2, fValue3, fValue4, fValue5, fValue6, fValue7 As Single
        Dim fValue_1, fValue_2 As Single
        Dim MyTxt As MyRechTxt2
        Dim nMark_18 As Long
        '输入计算参数
        MyTxt = frmTestMyControl.MyRechTxt1
        MyTxt.InsertLineString("", False)

        ' 0 gives the three-span continuous model and shared code 7; any other value gives the
        ' simply supported model and code 18.
        Input(nFileNum, nMark_18)
        If nMark_18 = 0 Then
            MyTxt.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
        Else
            MyTxt.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
        End If
        '计算过程
        MyTxt.InsertLineString("", False)

        ' Type 2 reads nine values for the large-equipment layout; other types read five and then
        ' four.
        If nMark_nTypeYG = 2 Then
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            Input(nFileNum, fValue4)

            Input(nFileNum, fValue5)
            Input(nFileNum, fValue6)
            Input(nFileNum, fValue7)
            Input(nFileNum, fValue_1)
            Input(nFileNum, fValue_2)

            MyTxt.InsertString("静荷载标准值 q1 = " & Format(fValue4, "###0.000"), False)
            MyTxt.InsertString("×" & Format(fValue1, "###0.000"), False)
            MyTxt.InsertString("=" & Format(fValue5, "###0.000") & "kN/m", False)
            MyTxt.InsertLineString("", False)
            MyTxt.InsertString("活荷载标准值 q2 = (" & Format(fValue2, "###0.000") & "+" & Format(fValue7, "###0.000"), False)
            MyTxt.InsertString("+" & Format(fValue_1, "###0.000"), False) '修改2017-12-17
            MyTxt.InsertString(")×" & Format(fValue6, "###0.000"), False)
            MyTxt.InsertString("=" & Format(fValue_2, "###0.000") & "kN/m", False)
            MyTxt.InsertLineString("", False)
        Else
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            Input(nFileNum, fValue4)
            Input(nFileNum, fValue5)
            ' Edition 3 prints a fixed 0.9 prefix, edition 5 prints n_fXishu; both open a
            ' parenthesis that the closing line must match.
            If nMark_GuiFan = 3 Then
                MyTxt.InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(fValue2, "###0.000"), False)
            ElseIf nMark_GuiFan = 5 Then
                MyTxt.InsertString("考虑结构重要系数，静荷载标准值 q1 =" & Format(n_fXishu, "###0.00") & "×(" & Format(fValue2, "###0.000"), False)
            Else
                MyTxt.InsertString("静荷载标准值 q1 = " & Format(fValue2, "###0.000"), False)
            End If

            MyTxt.InsertString("×" & Format(fValue3, "###0.000"), False)
            MyTxt.InsertString("×" & Format(fValue1, "###0.000"), False)
            MyTxt.InsertString("+" & Format(fValue4, "###0.000"), False)
            MyTxt.InsertString("×" & Format(fValue1, "###0.000"), False)
            ' Closes the parenthesis only for editions 3 and 5, matching the opening chosen above.
            If nMark_GuiFan = 3 Or nMark_GuiFan = 5 Then
                MyTxt.InsertString(")=" & Format(fValue5, "###0.000") & "kN/m", False)
            Else
                MyTxt.InsertString("=" & Format(fValue5, "###0.000") & "kN/m", False)
            End If
            MyTxt.InsertLineString("", False)

            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            Input(nFileNum, fValue5)
            If nMark_GuiFan = 3 Then
                MyTxt.InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(fValue2, "###0.000"), False)
            ElseIf nMark_GuiFan = 5 Then
                MyTxt.InsertString("考虑结构重要系数，活荷载标准值 q2 =" & Format(n_fXishu, "###0.00") & "×(" & Format(fValue2, "###0.000"), False)
            Else
                MyTxt.InsertString("活荷载标准值 q2 = (" & Format(fValue2, "###0.000"), False)
            End If

            MyTxt.InsertString("+" & Format(fValue3, "###0.000"), False)
            MyTxt.InsertString(")×" & Format(fValue1, "###0.000"), False)
            MyTxt.InsertString("=" & Format(fValue5, "###0.000") & "kN/m", False)
            MyTxt.InsertLineString("", False)
        End If



        ' The check routine must match the model sentence written earlier, so it uses the same
        ' nMark_18 test.
        If nMark_18 = 0 Then
            ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        Else
            ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln)

        End If
        ' Edition 3 adds a further check with factor 1.0 and False, again chosen by nMark_18.
        If nMark_GuiFan = 3 Then
            If nMark_18 = 0 Then
                ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1.0!, False)
            Else
                ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1.0!, False)

            End If
        End If

        MyTxt = Nothing
    End Sub
    ''' <summary>
    ''' Writes the beam plate check; nFileDown selects the model text and where the load lines come
    ''' from. For values up to 3, 6 or 8 the loads and check are left entirely to Write_MB_ProduceA
    ''' and shared code 5, otherwise this method reads and prints the two load lines itself.
    ''' </summary>
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fValue1, fValue2, fValue3, fValue4, fValue5 As Single
        Dim nFileDown As Long
        Dim MyTxt As MyRechTxt2
        '输入计算参数
        Input(nFileNum, nFileDown)
        MyTxt = frmTestMyControl.MyRechTxt1
        MyTxt.InsertLineString("", False)

        ' Values 4, 7 and above 8 except 5 fall to the three-span sentence and later to shared
        ' code 7.
        If nFileDown <= 3 Or nFileDown = 6 Or nFileDown = 8 Then
            MyTxt.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
            MyTxt.InsertLineString("", False)
            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        ElseIf nFileDown = 5 Then
            MyTxt.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
        Else
            MyTxt.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
        End If
        '计算过程
        If nFileDown <= 3 Or nFileDown = 6 Or nFileDown = 8 Then
        Else
            ' Nine load values are read here only on the non-multi-span paths; on the multi-span
            ' path Write_MB_ProduceA has already consumed its own block.
            MyTxt.InsertLineString("", False)
            Input(nFileNum, fValue1) '2018-2-27
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            Input(nFileNum, fValue4)
            Input(nFileNum, fValue5)
            If nMark_GuiFan = 3 Then
                MyTxt.InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(fValue2, "###0.000"), False)
            ElseIf nMark_GuiFan = 5 Then
                MyTxt.InsertString("考虑结构重要系数，静荷载标准值 q1 =" & Format(n_fXishu, "###0.00") & "×(" & Format(fValue2, "###0.000"), False)
            Else
                MyTxt.InsertString("静荷载标准值 q1 = " & Format(fValue2, "###0.000"), False)
            End If

            MyTxt.InsertString("×" & Format(fValue3, "###0.000"), False)
            MyTxt.InsertString("×" & Format(fValue1, "###0.000"), False)
            MyTxt.InsertString("+" & Format(fValue4, "###0.000"), False)
            MyTxt.InsertString("×" & Format(fValue1, "###0.000"), False)
            If nMark_GuiFan = 3 Then
                MyTxt.InsertString(")=" & Format(fValue5, "###0.000") & "kN/m", False)
            ElseIf nMark_GuiFan = 5 Then
                MyTxt.InsertString(")=" & Format(fValue5, "###0.000") & "kN/m", False)
            Else
                MyTxt.InsertString("=" & Format(fValue5, "###0.000") & "kN/m", False)
            End If

            MyTxt.InsertLineString("", False)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            Input(nFileNum, fValue5)
            If nMark_GuiFan = 3 Then
                MyTxt.InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(fValue2, "###0.000"), False)
            ElseIf nMark_GuiFan = 5 Then
                MyTxt.InsertString("考虑结构重要系数，活荷载标准值 q2 =" & Format(n_fXishu, "###0.00") & "×(" & Format(fValue2, "###0.000"), False)
            Else
                MyTxt.InsertString("活荷载标准值 q2 = (" & Format(fValue2, "###0.000"), False)
            End If

            MyTxt.InsertString("+" & Format(fValue3, "###0.000"), False)
            MyTxt.InsertString(")×" & Format(fValue1, "###0.000"), False)
            MyTxt.InsertString("=" & Format(fValue5, "###0.000") & "kN/m", False)
            MyTxt.InsertLineString("", False)
            ' Value 5 matches the simply supported sentence with code 18; all remaining values use
            ' code 7.
            If nFileDown = 5 Then
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            Else
                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If

        End If

        MyTxt = Nothing
    End Sub
    ''' <summary>
    ''' Prints the beam-form load breakdown: concrete and formwork self weight, live load, then the
    ''' design distributed load and design concentrated load. It reads nineteen values in five
    ''' groups; edition 3 changes only the wording and prefixes, not how many values are read.
    ''' </summary>
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim fDeadLoadValue, fThickness_Value, fBmWidth, fBmHeight, fSpace_Value As Single
        Dim MyTxt As MyRechTxt2
        MyTxt = frmTestMyControl.MyRechTxt1
        If nMark_GuiFan <> 3 Then
            MyTxt.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
        Else
            MyTxt.InsertString("作用荷载包括梁与模板自重荷载，振捣混凝土荷载等。", False)
        End If
        MyTxt.InsertLineString("", False)
        WriteT3("1.荷载的计算：", False)
        MyTxt.InsertLineString("", False)
        ' Four reads: three factors and the resulting line load, printed as a×b×c = result.
        Input(nFileNum, fDeadLoadValue)
        Input(nFileNum, fThickness_Value)
        Input(nFileNum, fSpace_Value)
        Input(nFileNum, fBmHeight)


        MyTxt.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
        MyTxt.InsertLineString("", False)
        WriteSpace(12, False)
        MyTxt.InsertString("q", False)
        WriteDownNote("1", False)
        MyTxt.InsertString(" = " & Format(fDeadLoadValue, "###0.000") & "×", False)
        MyTxt.InsertString(Format(fThickness_Value, "###0.000") & "×", False)
        MyTxt.InsertString(Format(fSpace_Value, "###0.000"), False)

        MyTxt.InsertString("=" & Format(fBmHeight, "###0.000") & "kN/m", False)
        MyTxt.InsertLineString("", False)

        MyTxt.InsertLineString("", False)
        ' Five reads printed as a×b×(2×c+d)/d = result, with the result taken from the file.
        Input(nFileNum, fDeadLoadValue)
        Input(nFileNum, fThickness_Value)
        Input(nFileNum, fSpace_Value)
        Input(nFileNum, fBmWidth)
        Input(nFileNum, fBmHeight)


        MyTxt.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        MyTxt.InsertLineString("", False)
        WriteSpace(12, False)
        MyTxt.InsertString("q", False)
        WriteDownNote("2", False)
        MyTxt.InsertString(" = " & Format(fDeadLoadValue, "###0.000") & "×", False)
        MyTxt.InsertString(Format(fThickness_Value, "###0.000") & "×(2×", False)
        MyTxt.InsertString(Format(fSpace_Value, "###0.000") & "+", False)
        MyTxt.InsertString(Format(fBmWidth, "###0.000") & ")/", False)

        MyTxt.InsertString(Format(fBmWidth, "###0.000"), False)

        MyTxt.InsertString("=" & Format(fBmHeight, "###0.000") & "kN/m", False)
        MyTxt.InsertLineString("", False)

        MyTxt.InsertLineString("", False)
        If nMark_GuiFan <> 3 Then
            MyTxt.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：", False)
        Else
            MyTxt.InsertString("(3)活荷载为振捣混凝土时产生的荷载(kN)：", False)
        End If

        MyTxt.InsertLineString("", False)
        MyTxt.InsertLineString("", False)
        ' Five reads; both live-load parts are always read even when edition 3 prints only the
        ' second.
        Input(nFileNum, fDeadLoadValue)
        Input(nFileNum, fThickness_Value)
        Input(nFileNum, fSpace_Value)
        Input(nFileNum, fBmWidth)
        Input(nFileNum, fBmHeight)
        MyTxt.InsertString("经计算得到，活荷载标准值 P", False)
        WriteDownNote("1", False)
        ' Outside edition 3 the live load is printed as (a+b)×c×d; in edition 3 the first part is
        ' left out of the text.
        If nMark_GuiFan <> 3 Then
            MyTxt.InsertString(" = (" & Format(fDeadLoadValue, "###0.000") & "+" & Format(fThickness_Value + 0.0!, "###0.000") & ")×", False)
        Else
            MyTxt.InsertString(" = " & Format(fThickness_Value + 0.0!, "###0.000") & "×", False)
        End If

        MyTxt.InsertString(Format(fSpace_Value, "###0.000") & "×", False)
        MyTxt.InsertString(Format(fBmWidth, "###0.000"), False)
        MyTxt.InsertString("=" & Format(fBmHeight, "###0.000") & "kN", False)

        MyTxt.InsertLineString("", False)
        MyTxt.InsertLineString("", False)
        ' Three reads: dead standard value, live standard value and the design line load.
        Input(nFileNum, fDeadLoadValue)
        Input(nFileNum, fThickness_Value) '确定以那种规范为要求
        Input(nFileNum, fSpace_Value)
        ' Editions 3 and 5 wrap the expression in an importance-factor prefix and parenthesis;
        ' other editions print it plainly.
        If nMark_GuiFan = 3 Then
            MyTxt.InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False)
        ElseIf nMark_GuiFan = 5 Then
            MyTxt.InsertString("考虑结构重要系数，均布荷载 q =" & Format(n_fXishu, "###0.00") & "×(", False)
        Else
            MyTxt.InsertString("均布荷载设计值 q = ", False)
        End If

        ' Both terms are printed with the dead-load factor, the second being the value read
        ' second.
        MyTxt.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        MyTxt.InsertString(Format(fDeadLoadValue, "###0.000") & "+", False)
        MyTxt.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        If nMark_GuiFan = 3 Or nMark_GuiFan = 5 Then
            MyTxt.InsertString(Format(fThickness_Value, "###0.000") & ")=", False)
        Else
            MyTxt.InsertString(Format(fThickness_Value, "###0.000") & "=", False)
        End If

        MyTxt.InsertString(Format(fSpace_Value, "###0.000") & "kN/m", False)
        MyTxt.InsertLineString("", False)
        ' Design concentrated force: the standard value times γQ equals the file's result.
        Input(nFileNum, fDeadLoadValue)
        Input(nFileNum, fThickness_Value)
        If nMark_GuiFan = 3 Then
            MyTxt.InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×", False)
        ElseIf nMark_GuiFan = 5 Then
            MyTxt.InsertString("考虑结构重要系数，集中荷载 P =" & Format(n_fXishu, "###0.00") & "×", False)
        Else
            MyTxt.InsertString("集中荷载设计值 P = ", False)
        End If

        MyTxt.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        MyTxt.InsertString(Format(fDeadLoadValue, "###0.000") & "=", False)
        MyTxt.InsertString(Format(fThickness_Value, "###0.000") & "kN", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertLineString("", False)
        MyTxt = Nothing
    End Sub

    ''' <summary>
    ''' Prints slab line loads q11, q12 and q2, then design values q1 and q2, reading sixteen
    ''' values. For type 2 the first item is a large-equipment load that is multiplied here and
    ''' added into the printed q2 expression.
    ''' </summary>
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fDeadLoadValue, fThickness_Value, fBmWidth, fBmHeight As Single
        Dim nq_DaXing As Single
        Dim MyTxt As MyRechTxt2
        MyTxt = frmTestMyControl.MyRechTxt1

        Input(nFileNum, fDeadLoadValue)
        Input(nFileNum, fThickness_Value)
        Input(nFileNum, fBmWidth)
        Input(nFileNum, fBmHeight)

        ' Type 2 prints load×width; other types print the file's slab self weight as unit
        ' weight×thickness×width.
        If nMark_nTypeYG = 2 Then
            MyTxt.InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：", False)
            MyTxt.InsertLineString("", False)
            WriteSpace(12, False)
            MyTxt.InsertString("q", False)
            WriteDownNote("11", False)
            MyTxt.InsertString(" = " & Format(fDeadLoadValue, "###0.000") & "×", False)
            MyTxt.InsertString(Format(fBmWidth, "###0.000"), False)
            MyTxt.InsertString("=" & Format(fDeadLoadValue * fBmWidth, "###0.000") & "kN/m", False)
            MyTxt.InsertLineString("", False)
            ' Saved for the q2 line: 10.000×0.300 gives 3.000, which is appended as +3.000.
            nq_DaXing = fDeadLoadValue * fBmWidth
        Else
            MyTxt.InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
            MyTxt.InsertLineString("", False)
            WriteSpace(12, False)
            MyTxt.InsertString("q", False)
            WriteDownNote("11", False)
            MyTxt.InsertString(" = " & Format(fDeadLoadValue, "###0.000") & "×", False)
            MyTxt.InsertString(Format(fThickness_Value, "###0.000") & "×", False)
            MyTxt.InsertString(Format(fBmWidth, "###0.000"), False)
            MyTxt.InsertString("=" & Format(fBmHeight, "###0.000") & "kN/m", False)
            MyTxt.InsertLineString("", False)
        End If

        MyTxt.InsertLineString("", False)
        ' Three reads: unit weight, width and the file's product.
        Input(nFileNum, fDeadLoadValue)
        Input(nFileNum, fThickness_Value)
        Input(nFileNum, fBmHeight)

        MyTxt.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        MyTxt.InsertLineString("", False)
        WriteSpace(12, False)
        MyTxt.InsertString("q", False)
        WriteDownNote("12", False)
        MyTxt.InsertString(" = " & Format(fDeadLoadValue, "###0.000") & "×", False)
        MyTxt.InsertString(Format(fThickness_Value, "###0.000"), False)

        MyTxt.InsertString("=" & Format(fBmHeight, "###0.000") & "kN/m", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertLineString("", False)
        If nMark_nTypeYG = 2 Then
            MyTxt.InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        Else
            MyTxt.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        End If

        MyTxt.InsertLineString("", False)
        MyTxt.InsertLineString("", False)
        ' Four reads printed as (a+b)×c = result, with the type-2 term inserted before the equals
        ' sign.
        Input(nFileNum, fDeadLoadValue)
        Input(nFileNum, fThickness_Value)
        Input(nFileNum, fBmWidth)
        Input(nFileNum, fBmHeight)
        MyTxt.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("2", False)
        MyTxt.InsertString(" = (" & Format(fDeadLoadValue, "###0.000") & "+", False)
        MyTxt.InsertString(Format(fThickness_Value, "###0.000") & ")×", False)
        MyTxt.InsertString(Format(fBmWidth, "###0.000"), False)
        ' nq_DaXing is set only in the type-2 branch, so this is the only place it is printed.
        If nMark_nTypeYG = 2 Then
            MyTxt.InsertString("+" & Format(nq_DaXing, "###0.000"), False)
        End If

        MyTxt.InsertString("=" & Format(fBmHeight, "###0.000") & "kN/m", False)
        MyTxt.InsertLineString("", False)

        ' Design q1 uses the global dead-load factor copied in WriteBasicValue, so that method
        ' must have run first.
        Input(nFileNum, fDeadLoadValue)
        Input(nFileNum, fThickness_Value)
        Input(nFileNum, fBmHeight)
        If nMark_GuiFan = 3 Then
            MyTxt.InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(", False)
        ElseIf nMark_GuiFan = 5 Then
            MyTxt.InsertString("考虑结构重要系数，静荷载 q1 =" & Format(n_fXishu, "###0.00") & "×(", False)
        Else
            MyTxt.InsertString("静荷载 q1 = ", False)
        End If

        ' Both terms use the dead-load factor; the result printed is the file value.
        MyTxt.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        MyTxt.InsertString(Format(fDeadLoadValue, "###0.000") & "+", False)
        MyTxt.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        If nMark_GuiFan = 3 Then
            MyTxt.InsertString(Format(fThickness_Value, "###0.000") & ")=", False)
        ElseIf nMark_GuiFan = 5 Then
            MyTxt.InsertString(Format(fThickness_Value, "###0.000") & ")=", False)
        Else
            MyTxt.InsertString(Format(fThickness_Value, "###0.000") & "=", False)
        End If


        MyTxt.InsertString(Format(fBmHeight, "###0.000") & "kN/m", False)
        MyTxt.InsertLineString("", False)
        ' Design q2 is the live standard value times the global live-load factor.
        Input(nFileNum, fDeadLoadValue)
        Input(nFileNum, fThickness_Value)
        If nMark_GuiFan = 3 Then
            MyTxt.InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×", False)
        ElseIf nMark_GuiFan = 5 Then
            MyTxt.InsertString("考虑结构重要系数，活荷载 q2 =" & Format(n_fXishu, "###0.00") & "×", False)
        Else
            MyTxt.InsertString("活荷载 q2 = ", False)
        End If

        MyTxt.InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
        MyTxt.InsertString(Format(fDeadLoadValue, "###0.000") & "=", False)
        MyTxt.InsertString(Format(fThickness_Value, "###0.000") & "kN/m", False)
        MyTxt.InsertLineString("", False)

        MyTxt = Nothing
    End Sub

    ''' <summary>
    ''' Prints the maximum moment, shear and support force of the tube from nine file values, three
    ''' per result.
    ''' </summary>
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fDeadLoadValue, fThickness_Value, fBmHeight As Single
        Dim MyTxt As MyRechTxt2
        MyTxt = frmTestMyControl.MyRechTxt1


        ' Read order is span, load, moment, so the variable names do not describe the values.
        Input(nFileNum, fDeadLoadValue)
        Input(nFileNum, fThickness_Value)
        Input(nFileNum, fBmHeight)
        ' Printed as 0.1×q×l×l: q 5.00 and l 1.20 read 0.1×5.00×1.20×1.20 = 0.720 kN.m.
        MyTxt.InsertString("最大弯矩 M = 0.1ql", False)
        WriteUpNote("2", False)
        MyTxt.InsertString("=0.1×" + Format(fThickness_Value, "###0.00"), False)
        MyTxt.InsertString("×" + Format(fDeadLoadValue, "###0.00"), False)
        MyTxt.InsertString("×" + Format(fDeadLoadValue, "###0.00"), False)
        MyTxt.InsertString("=" & Format(fBmHeight, "###0.000") & "kN.m", False)
        MyTxt.InsertLineString("", False)

        ' Shear line shows 0.6×a×b with the result from the file.
        Input(nFileNum, fDeadLoadValue) '2
        Input(nFileNum, fThickness_Value) '5
        Input(nFileNum, fBmHeight)
        MyTxt.InsertString("最大剪力 Q=0.6×", False)
        MyTxt.InsertString(Format(fDeadLoadValue, "###0.000") & "×", False)
        MyTxt.InsertString(Format(fThickness_Value, "###0.000") & "=", False)
        MyTxt.InsertString(Format(fBmHeight, "###0.000") & "kN", False)
        MyTxt.InsertLineString("", False)
        ' Support force line shows 1.1×a×b, same pattern as the shear line.
        Input(nFileNum, fDeadLoadValue) '2
        Input(nFileNum, fThickness_Value) '5
        Input(nFileNum, fBmHeight)
        MyTxt.InsertString("最大支座力 N=1.1×", False)
        MyTxt.InsertString(Format(fDeadLoadValue, "###0.000") & "×", False)
        MyTxt.InsertString(Format(fThickness_Value, "###0.000") & "=", False)
        MyTxt.InsertString(Format(fBmHeight, "###0.000") & "kN", False)
        MyTxt.InsertLineString("", False)
        MyTxt = Nothing
    End Sub
    ''' <summary>
    ''' Prints the foundation bearing check and decides pass or fail here by comparing the average
    ''' base pressure with the bearing value read from the file.
    ''' </summary>
    Private Sub WriteBaseForce_National(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fBasic_jichuZhili As Single
        Dim fValue1 As Double
        Dim fBJvalue As Single
        Dim instance2, fSpace_wid As Double
        Dim n_fxishu1 As Integer
        '输入计算
        Dim st1 As String = ""
        Input(nFileNum, st1)
        Dim MyTxt As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        MyTxt.InsertString("立杆基础底面的平均压力应满足下式的要求", False)
        MyTxt.InsertLineString("", False)
        WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)
        ' Same value as the γu printed in the fixed text below; it is used only to scale the
        ' displayed fa.
        instance2 = 1.254
        ' Pressure pk, axial force N and base area Ag, printed as given.
        Input(nFileNum, fValue1)
        Input(nFileNum, fBJvalue)
        Input(nFileNum, fSpace_wid)
        WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(fValue1, "###0.00") & " (kPa)", True, False)
        WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(fBJvalue, "###0.00") & "kN", True, False)
        MyTxt.InsertString("      Ag", False)
        MyTxt.InsertString(" —— 基础底面面积 (m", False)
        WriteUpNote("2", False)
        MyTxt.InsertString(")；Ag", False)
        MyTxt.InsertString(" = " & Format(fSpace_wid, "###0.00"), False)
        MyTxt.InsertLineString("", False)
        WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，γ&u& = 1.254", True, False)
        ' This value is stored as the comparison limit and printed divided by instance2.
        Input(nFileNum, fBJvalue)

        MyTxt.InsertString("     f", False)
        WriteDownNote("a", False)
        MyTxt.InsertString(" —— 地基承载力设计值 (kN/m", False)
        WriteUpNote("2", False)
        MyTxt.InsertString(")；f", False)
        WriteDownNote("a", False)
        ' A limit of 150.00 shows fa 119.62; the comparison below still uses 150.00.
        MyTxt.InsertString(" = " & Format(fBJvalue / instance2, "###0.00"), False)
        MyTxt.InsertLineString("", False)
        fBasic_jichuZhili = fBJvalue

        MyTxt.InsertString("地基承载力设计值应按下式计算", False)
        MyTxt.InsertLineString("", False)
        MyTxt.InsertString("                   f", False)
        WriteDownNote("a", False)
        MyTxt.InsertString(" = m", False)
        WriteDownNote("f", False)
        MyTxt.InsertString(" × f", False)
        WriteDownNote("ak", False)
        MyTxt.InsertLineString("", False)
        ' Adjustment factor mf, printed only.
        Input(nFileNum, fBJvalue)
        MyTxt.InsertString("其中  m", False)
        WriteDownNote("f", False)
        MyTxt.InsertString(" —— 脚手架地基承载力调整系数；m", False)
        WriteDownNote("f", False)
        MyTxt.InsertString(" = " & Format(fBJvalue, "###0.00"), False)
        MyTxt.InsertLineString("", False)

        ' Characteristic value fak, printed only.
        Input(nFileNum, fBJvalue)
        MyTxt.InsertString("     f", False)
        WriteDownNote("ak", False)
        MyTxt.InsertString(" —— 地基承载力特征值；f", False)
        WriteDownNote("ak", False)
        MyTxt.InsertString(" = " & Format(fBJvalue, "###0.00"), False)
        MyTxt.InsertLineString("", False)
        ' Read only to advance past the last field of the foundation block.
        Input(nFileNum, n_fxishu1)
        ' Passes when pk is equal to or below the stored limit: pk 100.00 against 150.00 passes,
        ' and equality also passes here, unlike the strict fastener test.
        If fValue1 <= fBasic_jichuZhili Then
            WriteW("地基承载力的计算满足要求!", True, True, False)
        Else
            gblnOpt = False
            WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
        End If
        SetDefault(False)
        MyTxt = Nothing
    End Sub
End Class
