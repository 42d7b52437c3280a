' Produces the calculation report for a wheel-buckle steel-tube support frame under beam formwork.
' It reads precomputed values in strict sequence from CAL_XXXX.DAT in the work folder and writes
' headings, formulas with substituted numbers, and verdicts into the rich-text control on
' frmTestMyControl. WriteJiSuanShu drives the run: it writes the title, then Write_Jing_Book opens
' the file and calls the section writers in turn. Each writer consumes a fixed run of fields, so
' every Input call must mirror the order the file was written in. Any result flag other than 1
' clears gblnOpt, which suppresses the closing pass sentence.
Imports System.Security.Permissions
Imports TxTextControl
Imports VDraw


''' <summary>
''' Report writer for the beam case. It keeps the load factors and the calculation-type mark that
''' several section writers share, and it holds helper objects for pictures, tube names and the
''' common formwork formulas.
''' </summary>
Public Class Jsj_LunKouBeam

    Inherits ClsBK


    Private NGk As Double
    Private NQk As Double
    ''' <summary>
    ''' Inserts bitmap files and the special symbol images (the InsertLaDing codes 5, 6 and 7) that
    ''' appear next to the stability formulas.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    ''' <summary>
    ''' Turns the tube-type indices read from the file into printable tube descriptions.
    ''' </summary>
    Private yFunc As New Jsj_Function
    Private IndexLian As Integer
    Private NumBigPole As Integer
    ''' <summary>
    ''' Shared formwork writer: WriteBookFunction prints a whole calculation block chosen by its
    ''' first argument and reads that block's own fields from the same open file, so its position in
    ''' the call sequence matters.
    ''' </summary>
    Private ComMB_Fun As New AppSlabJH

    ''' <summary>
    ''' Filled by WriteBasicValue from the file and copied to gfDeadL_XiShu and gfLiveL_XiShu. Later
    ''' methods print these factors inside formulas, so WriteBasicValue must run before any of them.
    ''' </summary>
    Private fDeadL_XiShu As Single '静荷载折减系数
    Private fLiveL_XiShu As Single '活荷载折减系数
    ''' <summary>
    ''' First field of the data file. A value of 1 makes Write_Jing_Book read one extra field into
    ''' nMark_nTypeYG. WriteSlabLoad uses it to choose between the formwork-load layout and the
    ''' railing/board/stacking-load layout.
    ''' </summary>
    Private nMark_SB As Integer '梁承载力与挠度计算

    ''' <summary>
    ''' Entry point: title first, then the body that reads the data file, then a single overall pass
    ''' sentence. That sentence is written only when gblnOpt is still True after every check has
    ''' run. This method does not reset gblnOpt, so the result reflects its prior value plus any
    ''' failure recorded during this run.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)

        Call JSS_Title()

        Call Write_Jing_Book(strPath, strWork)

        If gblnOpt Then
            WriteW("轮扣式梁模板钢管支撑架计算满足要求！", True, True, True)
        End If
        ' PowerBmp is released once the report is finished, so the picture helper is not reused by
        ' a later call on this instance.
        PowerBmp = Nothing

    End Sub

    ''' <summary>
    ''' Writes the report heading and, in a different colour, the version line held in
    ''' strTestVersionBookTitle, then restores the default text style for the body.
    ''' </summary>
    Private Sub JSS_Title()

        With frmTestMyControl.MyRechTxt1

            Call WriteT1("轮扣式梁模板钢管支架计算书", False)
            Call SetGreen_Color(False)
            Call WriteS_U_D(strTestVersionBookTitle, True, False)
            Call SetDefault(False)
        End With

    End Sub

    ''' <summary>
    ''' Opens strWork + "CAL_XXXX.DAT" and walks it section by section: basic parameters, face
    ''' panel, beam-bottom timber or support beams, pole stability, overall stability, and
    ''' foundation. Integer marks read between sections choose the layout of the next section and
    ''' whether it appears at all. Every read must line up with the file's writer, because VB Input
    ''' has no field names and a single extra or missing read shifts every later value.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)

        Dim xMsg As String
        Dim xIndex As Integer
        Dim nMark_BasicAndSlab As Integer

        ' strWork is concatenated directly, so it must already end with a path separator.
        xMsg = strWork + "CAL_XXXX.DAT"

        ' FreeFile supplies an unused file number. It stays open until the FileClose at the end,
        ' and every section writer receives it as nFileNum.
        xIndex = FreeFile()
        FileOpen(xIndex, xMsg, OpenMode.Input)


        ' nMark_nTypeYG is only read from the file when nMark_SB is 1. Zeroing it first keeps a
        ' value left from an earlier report from steering the load layouts in WriteSlabPlate,
        ' WriteLianLoad and WriteSlabLoad.
        nMark_nTypeYG = 0

        With frmTestMyControl.MyRechTxt1

            ' The first two fields are the calculation mark and the design-code mark. nMark_GuiFan
            ' = 3 switches many formula lines to the 0.9 importance-factor form, and 4 selects a
            ' separate read path further down.
            Input(xIndex, nMark_SB)
            Input(xIndex, nMark_GuiFan)

            If nMark_SB = 1 Then
                Input(xIndex, nMark_nTypeYG)
            ElseIf nMark_SB = 2 Then
            End If

            Call SetDefault(False)
            ' Must run first after the marks: besides printing parameters, it loads fDeadL_XiShu,
            ' fLiveL_XiShu and fSteelT_Strength, which the later sections print.
            Call WriteBasicValue(xIndex, strPath, strWork)

            Call SetHead_2(False)
            .InsertLineString("一、模板面板计算", False)
            Call SetDefault(False)
            ' Section one, the face panel. The panel writer reads its own layout mark and picks
            ' the span model.
            Call WriteBeamPlate(xIndex, strWork, strPath)

            ' Layout mark for the beam-bottom members. It is passed as nTP_Zhi and decides which
            ' timber and support-beam blocks are written, and therefore how many fields they
            ' consume.
            Input(xIndex, nMark_BasicAndSlab)

            Call SetHead_2(False)
            .InsertLineString("二、梁底支撑木方的计算", False)
            Call SetDefault(False)
            Call Cal_Beam_Down_WoodTuo(xIndex, nMark_BasicAndSlab, strWork, strPath)
            Call SetHead_2(False)


            ' Both branches read two integers and discard them. These reads only advance the file
            ' past fields this report does not print. The else branch also restores the default
            ' style.
            Dim nTemp As Integer
            If nMark_GuiFan = 4 Then
                Input(xIndex, nTemp)
                Input(xIndex, nTemp)
            Else
                Input(xIndex, nTemp)
                Input(xIndex, nTemp)
                Call SetDefault(False)
            End If


            Call SetHead_2(False)
            .InsertLineString("三、立杆的稳定性计算", False)
            Call SetDefault(False)
            ' When the test-account check returns True, sections three to five are skipped
            ' entirely and their fields are left unread. The file is still closed below.
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
            Else

                ' nType 2 makes WritePoleStability read the support-beam reaction and self-weight
                ' breakdown of N rather than a single N value.
                Call WritePoleStability(xIndex, 2, strPath)


                Call SetHead_2(False)
                .InsertLineString("四、梁模板支架整体稳定性计算", False)
                Call SetDefault(False)
                ' The variable is reused as a yes/no flag: 1 writes the overturning check, and any
                ' other value writes only the sentence that the check is not required for frames
                ' under 8 m.
                Input(xIndex, nMark_BasicAndSlab)
                If nMark_BasicAndSlab = 1 Then
                    Call WriteFrameStability(xIndex, 2, strPath)
                Else
                    .InsertLineString("轮扣式模板支架架体高度小于8m，依据规范不需要进行整体抗倾覆验算。", False)
                    .InsertLineString("", False)
                End If

                ' A further flag: only 1 adds section five, the foundation bearing check.
                ' Otherwise no foundation fields are read.
                Input(xIndex, nMark_BasicAndSlab)
                If nMark_BasicAndSlab = 1 Then
                    Call SetHead_2(False)
                    .InsertLineString("五、基础承载力计算", False)
                    Call SetDefault(False)
                    Call WriteBaseForce(xIndex, strPath)
                End If

            End If
        End With

        ' Closes the number obtained from FreeFile. All section writers share this one handle and
        ' none of them closes it.
        FileClose(xIndex)
    End Sub

    ''' <summary>
    ''' Prints the design basis and input parameters in the order the file stores them. Several
    ''' local variables are reused for unrelated quantities, so the meaning of a variable at any
    ''' point is fixed by the Input just before it, not by its name. Some fields are read only to
    ''' skip them, and some groups are read even when their flag says they are not printed, so the
    ''' field count stays fixed for a given nYG_Type.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)

        Dim fSteelT_XiShu As Single
        Dim fBeamWide As Single
        Dim fBeamHeight As Single
        Dim fModleH_Beam As Single
        Dim fLianJu As Single
        Dim nTiDaoNum As Integer
        Dim fPlateThick As Single
        Dim fPlateT_Qiangdu As Single
        Dim fPlateT_Wandu As Single
        Dim ELTC_Plate As Single

        Dim fMBThick As Single
        Dim fMBWide As Single
        Dim fMBT_Wandu As Single

        Dim fMB_DeadL As Single
        Dim fSlab_DeadL As Single
        Dim fLive1_Load As Single
        Dim fLive2_Load As Single
        Dim fSlab_GTmaxPL As Single
        Dim fPD_MaxPLong As Single
        Dim fKouJian_XiShu As Single
        Dim nTemp As Integer
        Dim nMF_Wide As Integer
        Dim nMF_High As Integer

        Dim strT As String = ""

        ' Leading text field, read and then overwritten before use. It only moves the file
        ' position past a label.
        Call Input(nFileNum, strT)

        With frmTestMyControl.MyRechTxt1

            Call .InsertLineString("", False)

            ' The dead and live load factors and the steel strength are read here, then copied to
            ' the globals that WriteLianLoad, WritePoleStability and WriteFrameStability print.
            Call Input(nFileNum, fDeadL_XiShu)
            Call Input(nFileNum, fLiveL_XiShu)

            Call Input(nFileNum, fSteelT_Strength)

            gfDeadL_XiShu = fDeadL_XiShu
            gfLiveL_XiShu = fLiveL_XiShu
            Call SetHead_2(False)
            Call .InsertLineString("依据规范:", False)
            Call SetDefault(False)
            Call .InsertLineString("《建筑施工轮扣式钢管支架安全技术规程》", False)
            Call .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            Call WriteZWL(yGuifan("GB55023", False), True, False)
            Call WriteZWL(yGuifan("GB55006", False), True, False)
            Call WriteZWL(yGuifan("GB55005", False), True, False)


            Call .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            Call .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            Call .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            Call .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            Call .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)

            Call SetHead_2(False)
            Call .InsertLineString("计算参数:", False)
            Call SetDefault(False)

            ' Strength reduction factor for the tubes. The 205 N/mm² strengths beside it are fixed
            ' text, not file values.
            Call Input(nFileNum, fSteelT_XiShu)

            Call .InsertString("轮扣式支架立杆钢管强度为205N/mm", False)
            Call WriteUpNote("2", False)

            Call .InsertString("，水平杆钢管强度为205.0 N/mm", False)
            Call WriteUpNote("2", False)

            Call .InsertString("，钢管强度折减系数取" + Format(fSteelT_XiShu, "###0.00") + "。", False)
            Call .InsertLineString("", False)


            Call Input(nFileNum, fModleH_Beam)
            Call .InsertString("模板支架搭设高度为" + Format(fModleH_Beam, "###0.0") + "m，", False)
            Call .InsertLineString("", False)

            ' Beam width and depth, printed to whole millimetres with "###0".
            Call Input(nFileNum, fBeamWide)
            Call Input(nFileNum, fBeamHeight)
            Call .InsertString("梁截面 B×D=" + Format(fBeamWide, "###0") + "mm×", False)
            Call .InsertString(Format(fBeamHeight, "###0") + "mm，", False)


            ' fBeamWide is reused: these two reads are the longitudinal pole spacing and the step
            ' height in metres, printed to two decimals.
            Call Input(nFileNum, fBeamWide)
            Call .InsertString("立杆的纵距(跨度方向) l=" + Format(fBeamWide, "###0.00") + "m，", False)
            Call Input(nFileNum, fBeamWide)
            Call .InsertString("脚手架步距 h=" + Format(fBeamWide, "###0.00") + "m，", False)
            Call .InsertLineString("", False)

            Dim nZP_Ind_Bar As Integer
            Dim nYG_Type As Integer
            Dim pZCD_Num As Integer


            ' Four tube-type indices in a fixed order: vertical pole, transverse bar, longitudinal
            ' bar, transverse in-span bar. Only the pole uses second argument 0 in
            ' GetSteelTubeTypeLK, and the three horizontal members use 1.
            Call Input(nFileNum, nZP_Ind_Bar)
            strT = yFunc.GetSteelTubeTypeLK(nZP_Ind_Bar, 0)
            Call .InsertLineString("立杆钢管类型选择：" + strT + ";", False)

            Call Input(nFileNum, nZP_Ind_Bar)
            strT = yFunc.GetSteelTubeTypeLK(nZP_Ind_Bar, 1)
            Call .InsertLineString("横向水平杆钢管类型选择：" + strT + ";", False)

            Call Input(nFileNum, nZP_Ind_Bar)
            strT = yFunc.GetSteelTubeTypeLK(nZP_Ind_Bar, 1)
            Call .InsertLineString("纵向水平杆钢管类型选择：" + strT + ";", False)

            Call Input(nFileNum, nZP_Ind_Bar)
            strT = yFunc.GetSteelTubeTypeLK(nZP_Ind_Bar, 1)
            Call .InsertLineString("横向跨间水平杆钢管类型选择：" + strT + ";", False)


            ' Count of added load-bearing poles and the support type nYG_Type. The count is always
            ' read but printed only for types up to 4 and for 6, 7 and 8. For example, type 5 or 9
            ' reads the count and writes nothing.
            Call Input(nFileNum, pZCD_Num)
            Call Input(nFileNum, nYG_Type)

            If nYG_Type <= 4 Or nYG_Type = 6 Or nYG_Type = 7 Or nYG_Type = 8 Then
                Call .InsertString("梁底增加" + Format(pZCD_Num, "#0") + "道承重立杆。", False)
                Call .InsertLineString("", False)
            End If

            ' Face panel thickness, shear strength, bending strength and elastic modulus, in that
            ' order.
            Call Input(nFileNum, fPlateThick)
            Call Input(nFileNum, fPlateT_Qiangdu)
            Call Input(nFileNum, fPlateT_Wandu)
            Call Input(nFileNum, ELTC_Plate)

            Call .InsertString("面板厚度" + Format(fPlateThick, "###0.00") + "mm，剪切强度", False)
            Call .InsertString(Format(fPlateT_Qiangdu, "###0.00") + "N/mm", False)
            Call WriteUpNote("2", False)
            Call .InsertString("，抗弯强度" + Format(fPlateT_Wandu, "###0.00") + "N/mm", False)
            Call WriteUpNote("2", False)
            Call .InsertString("，弹性模量" + Format(ELTC_Plate, "###0.00") + "N/mm", False)
            Call WriteUpNote("2", False)
            Call .InsertString("。", False)
            Call .InsertLineString("", False)

            ' Timber data is present only when nYG_Type is not 5. The five values are the section
            ' width and height (integers, shown with two decimals) and then shear strength,
            ' bending strength and modulus, stored in the reused panel variables.
            If nYG_Type <> 5 Then
                Call Input(nFileNum, nMF_Wide)
                Call Input(nFileNum, nMF_High)
                Call Input(nFileNum, fPlateThick)
                Call Input(nFileNum, fPlateT_Qiangdu)
                Call Input(nFileNum, fPlateT_Wandu)
                Call .InsertString("木方" + Format(nMF_Wide, "###0.00") + "×", False)
                Call .InsertString(Format(nMF_High, "###0.00") + "mm，剪切强度", False)
                Call .InsertString(Format(fPlateThick, "###0.00") + "N/mm", False)
                Call WriteUpNote("2", False)
                Call .InsertString("，抗弯强度" + Format(fPlateT_Qiangdu, "###0.00") + "N/mm", False)
                Call WriteUpNote("2", False)
                Call .InsertString("，弹性模量" + Format(fPlateT_Wandu, "###0.00") + "N/mm", False)
                Call WriteUpNote("2", False)
                Call .InsertString("。", False)
                Call .InsertLineString("", False)
            End If


            ' A free-text line from the file is printed as is. Types 6 to 9 carry one more text
            ' field, which gets a closing full stop.
            Call Input(nFileNum, strT)
            Call .InsertString(strT, False)
            Call .InsertLineString("", False)

            If nYG_Type = 6 Or nYG_Type = 7 Or nYG_Type = 8 Or nYG_Type = 9 Then
                Call Input(nFileNum, strT)
                Call .InsertString(strT + "。", False)
                Call .InsertLineString("", False)
            End If

            ' LineInput takes the rest of the line whole, unlike Input, which would split this
            ' text at commas.
            strT = LineInput(nFileNum)
            Call .InsertString(strT, False)
            Call .InsertLineString("", False)

            ' Four load values in file order: formwork self-weight, concrete and rebar weight
            ' (kN/m³), vibration load, and construction load. They are printed under reused
            ' variable names.
            Call Input(nFileNum, fMB_DeadL)
            Call Input(nFileNum, fMBT_Wandu)
            Call Input(nFileNum, fSlab_DeadL)
            Call Input(nFileNum, ELTC_Plate)

            Call .InsertString("模板自重" + Format(fMB_DeadL, "###0.00") + "kN/m", False)
            Call WriteUpNote("2", False)
            Call .InsertString("，混凝土钢筋自重" + Format(fMBT_Wandu, "###0.00") + "kN/m", False)
            Call WriteUpNote("3", False)
            Call .InsertLineString("。", False)
            Call .InsertString("振捣混凝土荷载标准值" + Format(fSlab_DeadL, "###0.00") + "kN/m", False)
            Call WriteUpNote("2", False)
            Call .InsertString("，施工均布荷载标准值" + Format(ELTC_Plate, "###0.00") + "kN/m", False)
            Call WriteUpNote("2", False)
            Call .InsertLineString("。", False)

            ' Slab-beside-beam group: a flag and two values are always read, and the slab
            ' thickness and length are printed only when the flag is 1.
            Dim nTemp1 As Integer
            Call Input(nFileNum, nTemp1)
            Call Input(nFileNum, fModleH_Beam)
            Call Input(nFileNum, fSlab_DeadL)
            If nTemp1 = 1 Then
                Call .InsertString("梁两侧的楼板厚度" + Format(fModleH_Beam, "###0.00") + "m", False)
                Call .InsertString("，梁两侧的楼板计算长度" + Format(fSlab_DeadL, "###0.00") + "m。", False)
                Call .InsertLineString("", False)
            End If

            ' Foundation group: flag, characteristic bearing value, base area and adjustment
            ' factor are always read, and printed only when the flag is 1. This keeps the field
            ' count independent of the flag.
            Call Input(nFileNum, nTemp)
            Call Input(nFileNum, fModleH_Beam)
            Call Input(nFileNum, fSlab_DeadL)
            Call Input(nFileNum, ELTC_Plate)
            If nTemp = 1 Then
                Call .InsertString("地基承载力特征值" + Format(fModleH_Beam, "###0") + "kN/m", False)
                Call WriteUpNote("2", False)
                Call .InsertString("，基础底面扩展面积" + Format(fSlab_DeadL, "###0.000") + "m", False)
                Call WriteUpNote("2", False)
                Call .InsertString("，地基承载力调整系数" + Format(ELTC_Plate, "###0.00") + "。", False)
                Call .InsertLineString("", False)
            End If

            ' Fastener reduction factor. The indent before the picture is written directly after
            ' it.
            Call Input(nFileNum, fKouJian_XiShu)
            Call .InsertString("扣件计算折减系数取" + Format(fKouJian_XiShu, "###0.00") + "。", False)
            Call .InsertLineString("", False)
            Call WriteSpace(32, False)
            ' nYG_Type 7 gets its own elevation bitmap, and every other type shares a second one.
            If nYG_Type = 7 Then
                Call PowerBmp.Pow_InsertBmpFile(strWork + "bmp\2016.12.lun.L.bmp", 100, 100, True, False)
            Else
                Call PowerBmp.Pow_InsertBmpFile(strWork + "bmp\2016.12.lun.L2.bmp", 100, 100, True, False)
            End If

            Call SetDefault(False)
            Call .InsertString("         图  轮扣式梁模板支撑架立面示意图", False)
            Call .InsertLineString("", False)
            Call SetDefault(False)

            ' Six further fields (an integer, five numbers and then another integer) are read and
            ' not printed. They only advance the file to the next section.
            Call Input(nFileNum, nTemp1)
            Call Input(nFileNum, fPlateThick)
            Call Input(nFileNum, fPlateT_Qiangdu)
            Call Input(nFileNum, fPlateT_Wandu)
            Call Input(nFileNum, ELTC_Plate)
            Call Input(nFileNum, fSlab_DeadL)
            Call .InsertLineString("", False)


            Call Input(nFileNum, nTemp)
            ' Inside WriteZWL_U_D text, #...# marks the exponent that other lines produce with
            ' WriteUpNote, so "D#4#" renders as D to the fourth power.
            Call WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        End With


    End Sub


    ''' <summary>
    ''' Writes the standard load values for a support frame: tube self-weight, then one of two
    ''' layouts chosen by nMark_SB. Value 1 gives formwork plus slab weights, or equipment load when
    ''' nMark_nTypeYG is 2. Any other value gives railing, board and stacking loads. It ends with
    ''' the pole axial design formula built from the two stored factors.
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim fD_SteelTube As Single
        Dim fL_SteelTube As Single
        Dim fSteelTube_Load As Single
        Dim fKou_DXJ_Num As Single

        Dim f_LanGan_Load As Single
        Dim f_PengDi_ML As Single
        Dim fSlab_DeadLoad As Single
        Dim fBeam_DeadLoad As Single
        Dim fCBTD_SlabThick As Single
        Dim fCBTD_SlabL_Load As Single

        Dim fLive1_Load As Single
        Dim fLive2_Load As Single
        Dim fLive3_Load As Single
        Dim fSlab_GTmaxPL As Single
        Dim fPD_MaxPLong As Single
        Dim fKouJian_XiShu As Single
        Dim nTemp As Integer

        Dim strT As String = ""

        ' Leading label field, skipped.
        Call Input(nFileNum, strT)

        With frmTestMyControl.MyRechTxt1

            Call .InsertLineString("", False)
            Call .InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
            Call .InsertLineString("", False)
            Call SetBlackBold(False)
            Call .InsertString("1.静荷载标准值包括以下内容：", False)
            Call .InsertLineString("", False)

            Call .InsertLineString("", False)

            Call SetDefault(False)

            ' Self-weight line: two factors and their product, all read from the file and none
            ' computed here.
            Call Input(nFileNum, fD_SteelTube)
            Call Input(nFileNum, fL_SteelTube)
            Call Input(nFileNum, fSteelTube_Load)

            Call .InsertString("(1)脚手架钢管的自重(kN)：", False)
            Call .InsertLineString("", False)
            Call WriteSpace(12, False)
            Call .InsertString("N", False)
            Call WriteDownNote("G1", False)
            Call .InsertString(" = " + Format(fD_SteelTube, "###0.000") + "×", False)

            Call .InsertString(Format(fL_SteelTube, "###0.000"), False)
            Call .InsertString("=" + Format(fSteelTube_Load, "###0.000") + "kN", False)
            Call .InsertLineString("", False)
            Call .InsertString("钢管的自重根据脚手架组成自动计算。", False)
            Call .InsertLineString("", False)


            ' With nMark_SB = 1, item (2) is the formwork weight, a product of three values.
            If nMark_SB = 1 Then
                Call Input(nFileNum, fD_SteelTube)
                Call Input(nFileNum, fL_SteelTube)
                Call Input(nFileNum, f_PengDi_ML)
                Call Input(nFileNum, fSteelTube_Load)

                Call .InsertString("(2)模板的自重(kN)：", False)
                Call .InsertLineString("", False)
                Call WriteSpace(12, False)
                Call .InsertString("N", False)
                Call WriteDownNote("G2", False)
                Call .InsertString(" = " + Format(fD_SteelTube, "###0.000") + "×", False)
                Call .InsertString(Format(fL_SteelTube, "###0.000") + "×", False)
                Call .InsertString(Format(f_PengDi_ML, "###0.000"), False)
                Call .InsertString("=" + Format(fSteelTube_Load, "###0.000") + "kN", False)
                Call .InsertLineString("", False)

                ' For nMark_nTypeYG = 2, five values are read without printing a slab-weight line.
                ' The first is kept in f_LanGan_Load, because the live-load line below adds it as
                ' the equipment load term.
                If nMark_nTypeYG = 2 Then
                    Call Input(nFileNum, fD_SteelTube)
                    Call Input(nFileNum, fL_SteelTube)
                    Call Input(nFileNum, f_PengDi_ML)
                    Call Input(nFileNum, fSlab_DeadLoad)
                    Call Input(nFileNum, fSteelTube_Load)
                    f_LanGan_Load = fD_SteelTube
                Else

                    Call Input(nFileNum, fD_SteelTube)
                    Call Input(nFileNum, fL_SteelTube)
                    Call Input(nFileNum, f_PengDi_ML)
                    Call Input(nFileNum, fSlab_DeadLoad)

                    Call Input(nFileNum, fSteelTube_Load)

                    Call .InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
                    Call .InsertLineString("", False)
                    Call WriteSpace(12, False)
                    Call .InsertString("N", False)
                    Call WriteDownNote("G3", False)
                    Call .InsertString(" = " + Format(fD_SteelTube, "###0.000") + "×", False)
                    Call .InsertString(Format(fL_SteelTube, "###0.000") + "×", False)
                    Call .InsertString(Format(f_PengDi_ML, "###0.000") + "×", False)
                    Call .InsertString(Format(fSlab_DeadLoad, "###0.000"), False)
                    Call .InsertString("=" + Format(fSteelTube_Load, "###0.000") + "kN", False)
                    Call .InsertLineString("", False)
                End If
                Call .InsertLineString("", False)
                ' Total dead load N_G, read rather than summed here. Under nMark_GuiFan 3, the
                ' printed expression is wrapped as 0.9×(...).
                Call Input(nFileNum, fSteelTube_Load)

                If nMark_GuiFan = 3 Then
                    Call .InsertString("考虑0.9的结构重要系数，经计算得到静荷载标准值 N", False)
                    Call WriteDownNote("G", False)
                    Call .InsertString(" = 0.9×(N", False)

                Else
                    Call .InsertString("经计算得到，静荷载标准值 N", False)
                    Call WriteDownNote("G", False)
                    Call .InsertString(" = (N", False)
                End If
                Call WriteDownNote("G1", False)
                Call .InsertString("+N", False)
                Call WriteDownNote("G2", False)

                ' N_G3 appears in the printed sum only when item (3), the slab weight, was
                ' printed, that is when nMark_nTypeYG is not 2.
                If nMark_nTypeYG <> 2 Then
                    Call .InsertString("+N", False)
                    Call WriteDownNote("G3", False)
                End If
                Call .InsertString(") = " + Format(fSteelTube_Load, "###0.000") + "kN。", False)
                Call .InsertLineString("", False)

                Call SetBlackBold(False)
                If nMark_nTypeYG = 2 Then
                    Call .InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。", False)

                Else
                    Call .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
                End If

                Call .InsertLineString("", False)

                Call SetDefault(False)

                ' Live-load inputs: two load intensities, two multipliers, and then the result
                ' N_Q.
                Call Input(nFileNum, fCBTD_SlabThick)
                Call Input(nFileNum, fCBTD_SlabL_Load)
                Call Input(nFileNum, f_PengDi_ML)
                Call Input(nFileNum, fLive3_Load)

                Call Input(nFileNum, fSteelTube_Load)
                If nMark_GuiFan = 3 Then
                    Call .InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N", False)
                    Call WriteDownNote("Q", False)
                    Call .InsertString(" = 0.9×(" + Format(fCBTD_SlabThick, "###0.000") + "+", False)
                Else

                    Call .InsertString("经计算得到，活荷载标准值 N", False)
                    Call WriteDownNote("Q", False)
                    Call .InsertString(" = (" + Format(fCBTD_SlabThick, "###0.000") + "+", False)
                End If
                ' For the equipment case, the value saved from the dead-load block is added inside
                ' the brackets. For example, (1.000 + 2.000 + 1.500) × a × b. Otherwise only the
                ' two standard live loads appear.
                If nMark_nTypeYG = 2 Then
                    Call .InsertString(Format(fCBTD_SlabL_Load, "###0.000") + "+" + Format(f_LanGan_Load, "###0.000") + ")×", False)
                Else
                    Call .InsertString(Format(fCBTD_SlabL_Load, "###0.000") + ")×", False)

                End If
                Call .InsertString(Format(f_PengDi_ML, "###0.000") + "×", False)
                Call .InsertString(Format(fLive3_Load, "###0.000"), False)
                Call .InsertString("=" + Format(fSteelTube_Load, "###0.000") + "kN", False)
                Call .InsertLineString("", False)


            Else
                ' Other calculation marks: items (2) to (4) are railing, board and stacked
                ' material. Each is printed with its file values and result, followed by the total
                ' N_G = G1+G2+G3+G4 read from the file.
                Call Input(nFileNum, fD_SteelTube)
                Call Input(nFileNum, fL_SteelTube)
                Call Input(nFileNum, fSteelTube_Load)

                Call .InsertString("(2)栏杆的自重(kN)：", False)
                Call .InsertLineString("", False)
                Call WriteSpace(12, False)
                Call .InsertString("N", False)
                Call WriteDownNote("G2", False)
                Call .InsertString(" = " + Format(fD_SteelTube, "###0.000") + "×", False)
                Call .InsertString(Format(fL_SteelTube, "###0.000"), False)
                Call .InsertString("=" + Format(fSteelTube_Load, "###0.000") + "kN", False)
                Call .InsertLineString("", False)

                Call Input(nFileNum, fD_SteelTube)
                Call Input(nFileNum, fL_SteelTube)
                Call Input(nFileNum, f_PengDi_ML)
                Call Input(nFileNum, fSteelTube_Load)
                Call .InsertString("(3)脚手板自重(kN)：", False)
                Call .InsertLineString("", False)
                Call WriteSpace(12, False)
                Call .InsertString("N", False)
                Call WriteDownNote("G3", False)
                Call .InsertString(" = " + Format(fD_SteelTube, "###0.000") + "×", False)
                Call .InsertString(Format(fL_SteelTube, "###0.000") + "×", False)
                Call .InsertString(Format(f_PengDi_ML, "###0.000"), False)
                Call .InsertString("=" + Format(fSteelTube_Load, "###0.000") + "kN", False)
                Call .InsertLineString("", False)

                Call Input(nFileNum, fD_SteelTube)
                Call Input(nFileNum, fL_SteelTube)
                Call Input(nFileNum, f_PengDi_ML)
                Call Input(nFileNum, fSteelTube_Load)
                Call .InsertString("(4)堆放荷载(kN)：", False)
                Call .InsertLineString("", False)
                Call WriteSpace(12, False)
                Call .InsertString("N", False)
                Call WriteDownNote("G4", False)
                Call .InsertString(" = " + Format(fD_SteelTube, "###0.000") + "×", False)
                Call .InsertString(Format(fL_SteelTube, "###0.000") + "×", False)
                Call .InsertString(Format(f_PengDi_ML, "###0.000"), False)
                Call .InsertString("=" + Format(fSteelTube_Load, "###0.000") + "kN", False)
                Call .InsertLineString("", False)

                ' Sum read from the file, not recomputed from the three values just shown.
                Call Input(nFileNum, fSteelTube_Load)

                Call .InsertString("经计算得到，静荷载标准值 N", False)
                Call WriteDownNote("G", False)
                Call .InsertString(" = N", False)
                Call WriteDownNote("G1", False)
                Call .InsertString("+N", False)
                Call WriteDownNote("G2", False)

                Call .InsertString("+N", False)
                Call WriteDownNote("G3", False)

                Call .InsertString("+N", False)
                Call WriteDownNote("G4", False)
                Call .InsertString(" = " + Format(fSteelTube_Load, "###0.000") + "kN。", False)

                Call .InsertLineString("", False)
                Call .InsertLineString("", False)


                Call SetBlackBold(False)
                Call .InsertString("2.活荷载为施工荷载标准值产生的荷载。", False)

                Call .InsertLineString("", False)


                Call SetDefault(False)


                ' Live load here is a single product of three file values.
                Call Input(nFileNum, fD_SteelTube)
                Call Input(nFileNum, fL_SteelTube)
                Call Input(nFileNum, f_PengDi_ML)
                Call Input(nFileNum, fSteelTube_Load)
                Call .InsertString("经计算得到，活荷载标准值 N", False)
                Call WriteDownNote("Q", False)
                Call .InsertString(" = " + Format(fD_SteelTube, "###0.000") + "×", False)
                Call .InsertString(Format(fL_SteelTube, "###0.000") + "×", False)
                Call .InsertString(Format(f_PengDi_ML, "###0.000"), False)
                Call .InsertString("=" + Format(fSteelTube_Load, "###0.000") + "kN", False)
                Call .InsertLineString("", False)

            End If
            ' Two integers are skipped before the axial-force formula.
            Call Input(nFileNum, nTemp)
            Call Input(nFileNum, nTemp)
            Call SetBlackBold(False)
            Call .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            Call .InsertLineString("", False)

            Call SetDefault(False)

            ' The formula shows symbols only, N = γG·N_G + γQ·N_Q, using the factors stored by
            ' WriteBasicValue. No numeric N is printed at this point.
            Call .InsertString("                 N = ", False)
            Call .InsertString(Format(fDeadL_XiShu, "###0.00") + "N", False)
            Call WriteDownNote("G", False)
            Call .InsertString(" + ", False)
            Call .InsertString(Format(fLiveL_XiShu, "###0.00") + "N", False)
            Call WriteDownNote("Q", False)
            Call .InsertLineString("", False)

            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

        End With

    End Sub
    ''' <summary>
    ''' Writes section two according to the layout mark nTP_Zhi: 7 gives timber then top support
    ''' beam; 3 or less, or 8, gives timber only; 9 gives upper and lower timber; 6 gives the
    ''' support beam alone. Any other value consumes only the leading label field and writes
    ''' nothing.
    ''' </summary>
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, ByVal strPath As String)

        Dim strT As String = ""

        ' The label field is consumed for every layout, including those that print nothing.
        Call Input(nFileNum, strT)

        With frmTestMyControl.MyRechTxt1
            ' Timber on a top support beam: Write_MB_ProduceA prints the load derivation and reads
            ' its fields, then block 3 prints the timber check and block 1 the support-beam check.
            ' All of these read from the same stream in that order.
            If nTP_Zhi = 7 Then

                Call SetBlackBold(False)
                Call .InsertString("（一）梁底木方计算", False)
                Call .InsertLineString("", False)
                Call SetDefault(False)
                Call Write_MB_ProduceA(nFileNum, strWork)
                Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1.0!, False)

                Call SetBlackBold(False)
                Call .InsertString("（二）梁底顶托梁计算", False)
                Call .InsertLineString("", False)
                Call SetDefault(False)
                Call ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1.0!, False)


            ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then


                ' Block 4 carries its own load data, so no Write_MB_ProduceA call precedes it.
                Call SetBlackBold(False)
                Call .InsertString("（一）梁底木方计算", False)
                Call .InsertLineString("", False)
                Call SetDefault(False)
                Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1.0!, False)


            ElseIf nTP_Zhi = 9 Then


                ' Two timber layers: the upper layer repeats the layout-7 sequence (loads plus
                ' block 3), and the lower layer uses block 4 like the single-timber case.
                Call SetBlackBold(False)
                Call .InsertString("（一）上层木方计算", False)
                Call .InsertLineString("", False)
                Call SetDefault(False)
                Call Write_MB_ProduceA(nFileNum, strWork)
                Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1.0!, False)

                Call SetBlackBold(False)
                Call .InsertString("（二）下层木方计算", False)
                Call .InsertLineString("", False)
                Call SetDefault(False)
                Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1.0!, False)

            ElseIf nTP_Zhi = 6 Then


                ' Support beam only, written by block 13.
                Call SetBlackBold(False)
                Call .InsertString("（一）梁底顶托梁计算", False)
                Call .InsertLineString("", False)
                Call SetDefault(False)
                Call ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, 1.0!, False)

            End If

        End With

    End Sub


    ''' <summary>
    ''' Writes the double-channel support beam check. Eleven fields are read first: type name, a
    ''' first value not printed, reaction F, distance c, moment, stress, span, two values not
    ''' printed, section modulus and deflection. Then one pass flag follows each of the two checks.
    ''' A flag other than 1 clears gblnOpt.
    ''' </summary>
    Private Sub WriteCaoGangTuoBeam(ByVal nFileNum As Integer, ByVal nType As Integer, ByVal strPath As String)

        Dim fCGT_F As Single ' 盘扣托梁承载力
        Dim fCGT_M As Single
        Dim fTL_Gang As Single
        Dim fTL_W As Single
        Dim fTL_V As Single
        Dim fWMax_V As Single
        Dim strT As String = ""
        Dim mDLoad As Single
        Dim fReact_Load As Single
        Dim nResult As Integer

        Dim fSteelT_LF As Single
        Dim fSteelT_NF As Single

        With frmTestMyControl.MyRechTxt1

            Call Input(nFileNum, strT)
            Call Input(nFileNum, fTL_Gang)
            Call Input(nFileNum, fReact_Load)
            Call Input(nFileNum, mDLoad)
            Call Input(nFileNum, fCGT_F)
            Call Input(nFileNum, fCGT_M)
            Call Input(nFileNum, fWMax_V)
            Call Input(nFileNum, fSteelT_LF)
            Call Input(nFileNum, fTL_W)
            Call Input(nFileNum, fSteelT_NF)
            Call Input(nFileNum, fTL_V)

            Call .InsertLineString("盘扣式模板支架可采用双槽钢搁置在连接盘上作为支撑模板面板及楞木的托梁。", False)
            Call .InsertLineString("双槽钢型钢类型选择为" + strT, False)


            Call WriteT3("1、双槽钢托梁受弯承载力计算", False)
            Call .InsertLineString("双槽钢水平杆上的弯矩按下式计算：", False)
            Call .InsertLineString("    M = F×c", False)
            Call .InsertLineString("式中：M－双槽钢弯矩；", False)
            Call .InsertLineString("　　：F－单根双槽钢托梁承担的竖向荷载一半；", False)
            Call .InsertLineString("　　：c－模板木楞梁至双槽钢托梁端部水平距离。", False)
            Call .InsertLineString("双槽钢托梁的受弯承载力应满足：", False)
            Call .InsertLineString("    M / W < f", False)
            Call .InsertLineString("式中：W－双槽钢的截面模量;", False)
            Call .InsertLineString("     f－钢材强度取215N/mm2。", False)
            Call .InsertLineString("", False)

            ' M = F×c. For example, 5.00 kN × 0.30 m = 1.50 kN·m. The product itself comes from
            ' the file.
            Call .InsertLineString("      M=" + Format(fReact_Load, "###0.00") + "×" + Format(mDLoad, "###0.00") + "=" + Format(fCGT_F, "###0.00") + " kN.m", False)

            ' Stress in N/mm² = M(kN·m) / W(cm³) × 1000. For example, 1.50 / 10.00 × 1000 =
            ' 150.00. The printed result is the file value.
            Call .InsertLineString("      M / W = " + Format(fCGT_F, "###0.00") + "/" + Format(fTL_W, "###0.00") + "×1000 = " + Format(fCGT_M, "###0.00") + "N/mm2", False)

            ' The flag is read after the formulas are printed, so it must directly follow the
            ' eleven-value block in the file.
            Call Input(nFileNum, nResult)
            If nResult = 1 Then
                Call WriteW("双槽钢托梁受弯强度　M / W <  f，满足要求!", True, True, False)
            Else

                WriteW("双槽钢托梁受弯强度　M / W >  f，不满足要求!", False, True, True)
                gblnOpt = False
            End If

            Call WriteT3("2、双槽钢托梁挠度计算", False)
            Call .InsertLineString("双槽钢托梁的挠度应符合下式规定：", False)

            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\pk_v.BMP", 100, 100, True, False)

            Call .InsertLineString(" 经计算　Vmax = " + Format(fTL_V, "###0.00") + "mm", False)

            Call Input(nFileNum, nResult)
            If nResult = 1 Then
                ' The span is stored in metres, and ×1000 shows it in mm inside "span/150". For
                ' example, 0.9 m prints as "900/150".
                Call WriteW("双槽钢托梁挠度　Vmax <  [v]=" + Format(fWMax_V * 1000, "###0") + "/150和10mm，满足要求!", True, True, False)
            Else
                WriteW("双槽钢托梁挠度　Vmax >  [v]=" + Format(fWMax_V * 1000, "###0") + "/150和10mm，不满足要求!", False, True, True)
                gblnOpt = False

            End If

        End With


    End Sub

    ''' <summary>
    ''' Writes the pole stability checks without and with wind. The N breakdown depends on nType,
    ''' then slenderness, stability factor and stress are printed with unit conversions done only
    ''' for display. Each check ends with its own pass flag. Variables are reused heavily: L_a is
    ''' first the extension length a, later the effective length l0, and later still the wind
    ''' pressure.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)


        Dim fDSteelT_Wande As Single ' 钢管截面抵抗矩
        Dim fDSteelT_K1 As Single   '钢管回转半径
        Dim fDSteelT_FL As Single   '钢管截面积
        Dim fDSteelT_Load As Single '静荷载N&G&
        Dim fDSteelT_F As Single      '钢管抗压强度  f
        Dim fSteelT_XG As Single      '考虑脚手架整体稳定因素的单杆轴心受压稳定系数
        Dim fSteelT_LF As Single    '轴向受压杆件
        Dim fSteelT_NF As Single
        Dim L_a As Single
        Dim fN_Load As Single
        Dim fWMax_V As Single
        Dim fMarkValue As Single

        Dim nMarkValue As Integer
        Dim strT As String = ""


        Dim fD_Steel As Single
        Dim fLa_LF As Single
        Dim fLong_LF As Single
        Dim fN_Load1 As Single
        Dim fN_Load3 As Single

        ' Leading integer and label, read and discarded.
        Call Input(nFileNum, nMarkValue)
        Call Input(nFileNum, strT)

        With frmTestMyControl.MyRechTxt1

            Call .InsertLineString("", False)
            Call .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            Call .InsertLineString("", False)

            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL2.BMP", 100, 100, True, False)
            Call SetDefault(False)

            Call .InsertLineString("", False)

            ' nType 1 expects a single design N. nType 2, the only value Write_Jing_Book passes,
            ' expects a skipped integer, the support-beam reaction N1, the tube self-weight
            ' (factor and result), and then the two addends of N with their total.
            If nType = 1 Then

                Call Input(nFileNum, fN_Load)
                Call .InsertString("其中 N —— 立杆的轴心压力设计值，N = " + Format(fN_Load, "###0.00") + "kN", False)
                Call .InsertLineString("", False)
            ElseIf nType = 2 Then
                Call .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
                Call .InsertLineString("", False)

                Call Input(nFileNum, nMarkValue)
                Call Input(nFileNum, fN_Load3)

                Call WriteSpace(16, False)
                Call .InsertString("双槽钢托梁的最大支座反力 N", False)
                Call WriteDownNote("1", False)
                Call .InsertString("=" + Format(fN_Load3, "###0.00") + "kN (已经包括组合系数)", False)
                Call .InsertLineString("", False)

                Call Input(nFileNum, fD_Steel)
                Call Input(nFileNum, fN_Load3)
                Call WriteSpace(16, False)
                Call .InsertString("脚手架钢管的自重 N", False)
                Call WriteDownNote("2", False)
                Call .InsertString(" = ", False)
                ' The printed self-weight factor is the stored dead load factor, not a file field.
                Call .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
                Call .InsertString(Format(fD_Steel, "###0.000"), False)
                Call .InsertString("=" + Format(fN_Load3, "###0.000") + "kN", False)
                Call .InsertLineString("", False)

                Call Input(nFileNum, fD_Steel)
                Call Input(nFileNum, fN_Load1)
                Call Input(nFileNum, fN_Load)
                Call WriteSpace(16, False)
                Call .InsertString(" N = " + Format(fD_Steel, "###0.000"), False)

                Call .InsertString("+" + Format(fN_Load1, "###0.000"), False)
                Call .InsertString("=" + Format(fN_Load, "###0.000") + "kN", False)
                Call .InsertLineString("", False)

            End If

            Call .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            Call .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            Call WriteDownNote("0", False)
            Call .InsertString("/i 查表得到；", False)

            Call .InsertLineString("", False)

            ' i is stored in cm, A in cm² and W in cm³, and each is printed as stored. The
            ' conversions appear only in the substituted formulas below.
            Call Input(nFileNum, fDSteelT_K1)
            Call .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " + Format(fDSteelT_K1, "###0.00"), False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, fDSteelT_FL)
            Call .InsertString("      A", False)
            Call .InsertString(" —— 立杆净截面面积 (cm", False)
            Call WriteUpNote("2", False)
            Call .InsertString(")； A", False)
            Call .InsertString(" = " + Format(fDSteelT_FL, "###0.00"), False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, fDSteelT_Wande)
            Call .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            Call WriteUpNote("3", False)
            Call .InsertString(")；W = " + Format(fDSteelT_Wande, "###0.00"), False)
            Call .InsertLineString("", False)


            Call .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)
            Call .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            Call WriteUpNote("2", False)
            Call .InsertString(")；", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, fD_Steel)
            Call .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)

            Call .InsertString("[f] = " + Format(fD_Steel, "###0.00") + "N/mm", False)
            Call WriteUpNote("2", False)
            Call .InsertString("；", False)
            Call .InsertLineString("", False)


            Call .InsertString("      l", False)
            Call WriteDownNote("0", False)
            Call .InsertString(" —— 计算长度 (m)；", False)
            Call .InsertLineString("", False)
            Call .InsertString("参照《轮扣式规范》，由公式计算 ", False)
            Call .InsertLineString("", False)


            Call WriteSpace(16, False)
            Call .InsertString("立杆计算长度：l", False)
            Call WriteDownNote("0", False)
            Call .InsertString(" = h", False)

            Call .InsertString("+2a ", False)
            Call .InsertLineString("", False)

            ' A skipped value precedes the extension length a.
            Call Input(nFileNum, fMarkValue)
            Call Input(nFileNum, L_a)
            Call .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " + Format(L_a, "###0.00") + "m；", False)
            Call .InsertLineString("", False)

            ' Five values for the no-wind check: N (kN), l0 (m), slenderness, stability factor φ
            ' and stress σ.
            Call Input(nFileNum, fN_Load)
            Call Input(nFileNum, L_a)
            Call Input(nFileNum, fLa_LF)
            Call Input(nFileNum, fSteelT_XG)
            Call Input(nFileNum, fD_Steel)

            Call WriteS_U_D("  l&0&=" + Format(L_a, "###0.000") + "m；", False, False)


            Call PowerBmp.InsertLaDing(strPath, 7, False)
            ' Slenderness shows l0 in mm over i in mm, so ×1000 and ×10. For example, 1.800 m and
            ' 1.59 cm print as 1800/15.9. The quotient after "=" is the file value.
            Call WriteS_U_D("=" + Format(L_a * 1000, "###0") + "/" + Format(fDSteelT_K1 * 10, "###0.0") + "=" + Format(fLa_LF, "###0.000") + ",    ", False, False)

            Call PowerBmp.InsertLaDing(strPath, 5, False)
            Call .InsertString("=" + Format(fSteelT_XG, "###0.000"), False)
            Call .InsertLineString("", False)
            Call .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)
            ' σ = N×1000 / (φ × A×100) converts kN to N and cm² to mm². The area goes through
            ' CStr, so it is shown unformatted, unlike the other numbers.
            Call WriteS_U_D("=" + Format(fN_Load * 1000, "###0") + "/(" + Format(fSteelT_XG, "###0.000") + "×" + CStr(fDSteelT_FL * 100) + ")=" + Format(fD_Steel, "###0.000") + "N/mm#2#,", False, False)

            ' Pass flag for the no-wind check. Any value other than 1 clears gblnOpt.
            Call Input(nFileNum, nMarkValue)
            If nMarkValue = 1 Then
                Call WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If


            Call SetDefault(False)

            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)

            Call .InsertLineString("", False)

            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL3.BMP", 100, 100, True, False)

            Call SetDefault(False)


            Call .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            Call WriteDownNote("W", False)
            Call .InsertString("计算公式", False)

            Call .InsertLineString("", False)

            Call .InsertString("                 M", False)
            Call WriteDownNote("W", False)

            ' Formula only: Mw = 0.9 × live factor × Wk × la × h² / 10. The factor comes from the
            ' global set in WriteBasicValue.
            Call .InsertString("=0.9×" + Format(gfLiveL_XiShu, "###0.00") + "W", False)
            Call WriteDownNote("k", False)
            Call .InsertString("l", False)
            Call WriteDownNote("a", False)
            Call .InsertString("h", False)
            Call WriteUpNote("2", False)
            Call .InsertString("/10", False)

            Call .InsertLineString("", False)

            Call .InsertString("其中  W", False)
            Call WriteDownNote("k", False)
            Call .InsertString(" ——  风荷载标准值(kN/m", False)
            Call WriteUpNote("2", False)
            Call .InsertString(")；", False)
            Call .InsertLineString("", False)

            ' Wind pressure result first, then its three multipliers, so the line prints
            ' multipliers × ... = result in a different order from the reads.
            Call Input(nFileNum, L_a)
            Call Input(nFileNum, fLa_LF)
            Call Input(nFileNum, fLong_LF)
            Call Input(nFileNum, fSteelT_XG)


            Call WriteSpace(16, False)
            Call .InsertString("W", False)
            Call WriteDownNote("k", False)
            Call .InsertString("=" + Format(fLa_LF, "###0.000") + "×", False)

            Call .InsertString(Format(fLong_LF, "###0.000") + "×", False)
            Call .InsertString(Format(fSteelT_XG, "###0.000"), False)
            Call .InsertString("=" + Format(L_a, "###0.000") + "kN/m", False)
            Call WriteUpNote("2", False)
            Call .InsertLineString("", False)


            Call Input(nFileNum, fLa_LF)
            Call Input(nFileNum, fLong_LF)
            Call Input(nFileNum, fSteelT_XG)

            Call .InsertString("      h —— 立杆的步距，" + Format(fLa_LF, "###0.00") + "m；", False)

            Call .InsertLineString("", False)

            Call .InsertString("      l", False)
            Call WriteDownNote("a", False)
            Call .InsertString(" —— 立杆迎风面的间距，" + Format(fLong_LF, "###0.00") + "m；", False)
            Call .InsertLineString("", False)

            Call .InsertString("      l", False)
            Call WriteDownNote("b", False)
            Call .InsertString(" —— 与迎风面垂直方向的立杆间距，" + Format(fSteelT_XG, "###0.00") + "m；", False)
            Call .InsertLineString("", False)

            ' Mw result, then la, lb and h. h is printed twice to form h². For example,
            ' 0.9×1.50×0.300×0.900×1.500×1.500/10 is printed with the file's result.
            Call Input(nFileNum, fWMax_V)
            Call Input(nFileNum, fLa_LF)
            Call Input(nFileNum, fLong_LF)
            Call Input(nFileNum, fSteelT_XG)
            Call .InsertString("风荷载产生的弯矩 M", False)
            Call WriteDownNote("w", False)
            Call .InsertString("=0.9×" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(fLa_LF, "###0.000") + "×", False)
            Call .InsertString(Format(fLong_LF, "###0.000") + "×", False)
            Call .InsertString(Format(fSteelT_XG, "###0.000") + "×", False)
            Call .InsertString(Format(fSteelT_XG, "###0.000") + "/10=", False)
            Call .InsertString(Format(fWMax_V, "###0.000") + "kN.m；", False)
            Call .InsertLineString("", False)

            Call .InsertString("      N", False)
            Call WriteDownNote("w", False)
            Call .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)


            Call .InsertLineString("", False)

            Call WriteSpace(16, False)

            ' The first two values are the N terms. With nType 2, the first term is printed
            ' without a factor because the support-beam reaction already includes the combination
            ' factors, and the dead factor multiplies only the self-weight. Otherwise both terms
            ' carry the dead and live factors.
            Call Input(nFileNum, L_a)
            Call Input(nFileNum, fD_Steel)
            Call Input(nFileNum, fLa_LF)
            Call Input(nFileNum, fWMax_V)
            Call Input(nFileNum, fLong_LF)
            Call .InsertString("立杆N", False)
            Call WriteDownNote("w", False)
            If nType = 2 Then
                Call .InsertString("=" + Format(L_a, "###0.000"), False)
                Call .InsertString("+" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(fD_Steel, "###0.000"), False)

            Else
                Call .InsertString("=" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(L_a, "###0.000"), False)
                Call .InsertString("+" + Format(fLiveL_XiShu, "###0.000") + "×" + Format(fD_Steel, "###0.000"), False)

            End If

            ' Wind term: 0.9 × live factor × Mw divided by the spacing value read just before it.
            ' The sum after "=" is the file value Nw.
            Call .InsertString("+0.9×" + Format(fLiveL_XiShu, "###0.000") + "×" + Format(fWMax_V, "###0.000"), False)
            Call .InsertString("/" + Format(fLa_LF, "###0.000"), False)

            Call .InsertString("=" + Format(fLong_LF, "###0.000") + "kN", False)

            Call .InsertLineString("", False)

            ' Seven values for the wind check in file order: Nw, l0, slenderness, φ, Mw, W and σ.
            Call Input(nFileNum, fSteelT_LF)
            Call Input(nFileNum, L_a)
            Call Input(nFileNum, fLa_LF)
            Call Input(nFileNum, fLong_LF)
            Call Input(nFileNum, fD_Steel)
            Call Input(nFileNum, fN_Load)
            Call Input(nFileNum, fN_Load1)
            Call WriteS_U_D("l&0&=" + CStr(L_a) + "m；", False, False)

            Call PowerBmp.InsertLaDing(strPath, 7, False)
            Call WriteS_U_D("=" + Format(L_a * 1000, "###0") + "/" + Format(fDSteelT_K1 * 10, "###0.0") + "=" + Format(fLa_LF, "###0.000") + ",    ", False, False)


            Call PowerBmp.InsertLaDing(strPath, 5, False)
            Call .InsertString("=" + Format(fLong_LF, "###0.000"), False)

            Call .InsertLineString("", False)

            Call .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)

            ' σ = Nw×1000/(φ×A×100) + Mw×10⁶/(W×1000), converting kN·m to N·mm and cm³ to mm³. For
            ' example, Mw 0.100 kN·m and W 4.49 cm³ give 100000/4490 ≈ 22.27 N/mm² for the bending
            ' term.
            Call WriteS_U_D("=" + Format(fSteelT_LF * 1000, "###0") + "/(" + Format(fLong_LF, "###0.000") + "×" + CStr(fDSteelT_FL * 100) + ")+" + Format(fD_Steel * 1000 * 1000, "###0") + "/" + Format(fN_Load * 1000, "###0") + "=" + Format(fN_Load1, "###0.000") + "N/mm#2#,", False, False)

            ' Pass flag for the wind case. Any value other than 1 clears gblnOpt.
            Call Input(nFileNum, nMarkValue)
            If nMarkValue = 1 Then
                Call WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                gblnOpt = False
            End If

            Call SetDefault(False)

            Call .InsertLineString("", False)


            Call SetDefault(False)
            Call WriteSpace(8, False)
            Call .InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

        End With

    End Sub

    ''' <summary>
    ''' Writes the fastener slip check. The first integer picks the printed inequality (2 adds the
    ''' 1.05 factor). After the capacity, a value of 0 for that same integer means no load reaches
    ''' the poles and ends the section. Otherwise the reaction and a result code are read.
    ''' </summary>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fR As Single    '扣件承载力
        Dim Num As Integer

        With frmTestMyControl.MyRechTxt1

            Call Input(nFileNum, Num)
            Call .InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)
            Call WriteSpace(32, False)
            If Num = 2 Then
                Call .InsertString("1.05R ≤ R", False)
            Else
                Call .InsertString("R ≤ R", False)
            End If
            Call WriteDownNote("c", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, fR)

            Call .InsertString("其中 R", False)
            Call WriteDownNote("c", False)
            ' Double-fastener capacity is printed as the single value × 12/8. For example, 8.00 kN
            ' becomes 12.00 kN.
            Call .InsertString(" —— 扣件抗滑承载力设计值,单扣件取" + Format(fR, "###0.00") + "kN,双扣件取" + Format(fR * 12.0 / 8.0, "###0.00") + "kN；", False)
            Call .InsertLineString("", False)
            Call .InsertString("　　 R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
            Call .InsertLineString("", False)

            ' When the first integer is 0, the reaction and result code are not read, so the file
            ' must not contain them for that case.
            If Num = 0 Then
                Call .InsertLineString("上部荷载没有通过纵向或横向水平杆传给立杆，无需计算。", False)
            Else
                Call Input(nFileNum, fR)
                Call .InsertString("计算中R取最大支座反力，R=" + Format(fR, "###0.00") + "kN", False)
                Call .InsertLineString("", False)

                '扣件的抗滑承载力
                Call Input(nFileNum, Num)

                ' Result code: 1 means a single fastener passes, 2 means a single fails but a
                ' double passes (still a pass), and anything else is a failure that clears
                ' gblnOpt.
                If Num = 1 Then
                    Call WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
                Else
                    If Num = 2 Then
                        Call WriteW("单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
                    Else
                        WriteW("双扣件抗滑承载力的设计计算不满足要求,建议可以考虑调整立杆纵距或排距!", False, True, True)
                        gblnOpt = False
                    End If
                End If
                Call .InsertLineString("", False)
                Call SetDefault(False)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Writes a fixed sentence that the longitudinal tube is only structural. Nothing is read, so
    ''' the file position is unchanged.
    ''' </summary>
    Private Sub WriteBeamSmallGan2(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("", False)
            Call .InsertString("纵向钢管只起构造作用，通过扣件连接到立杆。", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Writes the timber calculation for a slab layout. WriteLianLoad prints the load lines, the
    ''' point load is then computed here, and the shared block 4 prints the checks, followed by
    ''' block 26 under nMark_GuiFan 3.
    ''' </summary>
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        Dim fLian_1 As Single
        Dim fLian_2 As Single
        Dim nDianNum As Single
        Dim strT As String = ""

        ' Leading label field, skipped.
        Call Input(nFileNum, strT)

        With frmTestMyControl.MyRechTxt1

            Call .InsertLineString("", False)
            Call .InsertString("木方按照均布荷载计算。", False)
            Call .InsertLineString("", False)
            Call SetBlackBold(False)
            Call WriteT3("1.荷载的计算", False)
            Call .InsertLineString("", False)


            Call SetDefault(False)
            ' WriteLianLoad reads its own group of fields, so the three reads below must come
            ' after it.
            Call WriteLianLoad(nFileNum, strPath)

            Call Input(nFileNum, fLian_1)
            Call Input(nFileNum, fLian_2)
            Call Input(nFileNum, nDianNum)

            Call .InsertString("计算单元内的木方集中力为(" + Format(fLian_1, "###0.000") + "+", False)
            Call .InsertString(Format(fLian_2, "###0.000") + ")×", False)
            Call .InsertString(Format(nDianNum, "###0.000"), False)
            ' This is the one total computed locally rather than read: (q1 + q2) × spacing. For
            ' example, (2.000 + 3.000) × 1.200 = 6.000 kN.
            Call .InsertString("=" + Format((fLian_1 + fLian_2) * nDianNum, "###0.000") + "kN", False)
            Call .InsertLineString("", False)
        End With

        With frmTestMyControl.MyRechTxt1
            Call SetBlackBold(False)
            Call WriteT3("2.木方的计算", False)
            Call .InsertLineString("", False)
            Call SetDefault(False)
            Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1.0!, False)
            ' The extra block for nMark_GuiFan 3 follows block 4 and reads its own fields.
            If nMark_GuiFan = 3 Then
                Call ComMB_Fun.WriteBookFunction(26, nFileNum, strWork, strPath, 1.0!, False)

            End If
        End With

    End Sub
    ''' <summary>
    ''' Writes a longitudinal tube check as a three-span continuous beam under uniform load.
    ''' WritePlateSect reads the section data, then the method prints loads, bending (moment,
    ''' support force, stress) and deflection. Every numeric result is read from the file. The two
    ''' verdict flags clear gblnOpt on failure.
    ''' </summary>
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fL As Single   '跨度，梁的宽度
        Dim strT As String = ""
        Dim fD_SteelT As Single   '与脚手管类型有关
        Dim fL_SteelT As Single  '与脚手管类型有关
        Dim fSrteelTube_Load As Single  '钢管的自重荷载
        Dim f_LanGan_Load As Single
        Dim f_PengDi_ML As Single
        Dim SlabT_DeadL As Single
        Dim fLive1_Load As Single
        Dim fLive2_Load As Single
        Dim fLive3_Load As Single
        Dim fL_Live As Single
        Dim fE_MuLiang As Single
        Dim nMark_Value As Integer

        ' Leading label field, skipped.
        Call Input(nFileNum, strT)

        With frmTestMyControl.MyRechTxt1

            Call .InsertLineString("", False)
            Call .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            Call .InsertLineString("", False)
            '读入相应的钢管数据
            Call ComMB_Fun.WritePlateSect(nFileNum)

            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_4.BMP", 100, 100, True, False)

            Call SetDefault(False)


            Call WriteSpace(28, False)
            Call .InsertString("纵向钢管计算简图", False)
            Call .InsertLineString("", False)

            Call WriteT3("1.荷载的计算：", False)
            Call .InsertLineString("", False)
            Call SetDefault(False)

            ' q1 = a + b × c (board plus railing), with the result read from the file.
            Call Input(nFileNum, fD_SteelT)
            Call Input(nFileNum, fL_SteelT)
            Call Input(nFileNum, f_LanGan_Load)
            Call Input(nFileNum, fSrteelTube_Load)
            Call .InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：", False)
            Call .InsertLineString("", False)
            Call WriteSpace(12, False)
            Call .InsertString("q", False)
            Call WriteDownNote("1", False)

            Call .InsertString(" =" + Format(fD_SteelT, "###0.000") + "+", False)

            Call .InsertString(Format(fL_SteelT, "###0.000") + "×", False)
            Call .InsertString(Format(f_LanGan_Load, "###0.000") + "", False)

            Call .InsertString("=" + Format(fSrteelTube_Load, "###0.000") + "kN/m", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, fD_SteelT)
            Call Input(nFileNum, fL_SteelT)
            Call Input(nFileNum, fSrteelTube_Load)

            Call .InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
            Call .InsertLineString("", False)
            Call WriteSpace(12, False)
            Call .InsertString("q", False)
            Call WriteDownNote("21", False)

            Call .InsertString(" = " + Format(fD_SteelT, "###0.000") + "×", False)
            Call .InsertString(Format(fL_SteelT, "###0.000"), False)
            Call .InsertString("=" + Format(fSrteelTube_Load, "###0.000") + "kN/m", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call .InsertString("(3)施工荷载标准值(kN/m)：", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, fLive1_Load)
            Call Input(nFileNum, fLive2_Load)
            Call Input(nFileNum, fSrteelTube_Load)
            Call WriteSpace(12, False)
            Call .InsertString("q", False)
            Call WriteDownNote("22", False)

            Call .InsertString(" = " + Format(fLive1_Load, "###0.000") + "×", False)
            Call .InsertString(Format(fLive2_Load, "###0.000"), False)
            Call .InsertString("=" + Format(fSrteelTube_Load, "###0.000") + "kN/m", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, fLive1_Load)
            Call Input(nFileNum, fLive2_Load)
            Call Input(nFileNum, fSrteelTube_Load)

            Call .InsertString("经计算得到，活荷载标准值 q", False)
            Call WriteDownNote("2", False)

            Call .InsertString(" = " + Format(fLive1_Load, "###0.000") + "+", False)

            Call .InsertString(Format(fLive2_Load, "###0.000"), False)
            Call .InsertString("=" + Format(fSrteelTube_Load, "###0.000") + "kN/m", False)
            Call .InsertLineString("", False)
            Call WriteT3("2.抗弯强度计算", False)
            Call .InsertLineString("", False)
            Call SetDefault(False)


            Call .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)
            Call .InsertLineString("", False)

            Call .InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
            Call .InsertString("最大弯矩计算公式如下:", False)
            Call .InsertLineString("", False)

            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_3.BMP", 100, 100, True, False)
            Call SetDefault(False)

            Call .InsertLineString("", False)
            Call .InsertString("最大支座力计算公式如下:", False)
            Call .InsertLineString("", False)

            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_5.BMP", 100, 100, True, False)
            Call SetDefault(False)

            ' Factored loads: the dead line is the dead factor × one value, and the live line
            ' applies the live factor to each of two values and prints their sum.
            Call Input(nFileNum, fD_SteelT)
            Call Input(nFileNum, fL_SteelT)

            Call .InsertString("静荷载 q1 = ", False)
            Call .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
            Call .InsertString(Format(fD_SteelT, "###0.000") + "=", False)
            Call .InsertString(Format(fL_SteelT, "###0.000") + "kN/m", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, fD_SteelT)
            Call Input(nFileNum, fL_SteelT)
            Call Input(nFileNum, f_LanGan_Load)
            Call .InsertString("活荷载 q2 = ", False)
            Call .InsertString(Format(fLiveL_XiShu, "###0.00") + "×", False)
            Call .InsertString(Format(fD_SteelT, "###0.000") + "+", False)
            Call .InsertString(Format(fLiveL_XiShu, "###0.00") + "×", False)

            Call .InsertString(Format(fL_SteelT, "###0.000") + "=", False)
            Call .InsertString(Format(f_LanGan_Load, "###0.000") + "kN/m", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, fD_SteelT)
            Call Input(nFileNum, f_LanGan_Load)
            Call Input(nFileNum, fL_SteelT)
            Call Input(nFileNum, fSrteelTube_Load)
            Call .InsertString("最大弯矩 M", False)
            Call WriteDownNote("max", False)
            ' M = (0.10·q1 + 0.117·q2)·l². For example, q1 2.000, q2 1.000 and l 1.200 give (0.2 +
            ' 0.117) × 1.44 ≈ 0.456 kN·m. The printed result is the file value.
            Call .InsertString("=(0.10×" + Format(fD_SteelT, "###0.000") + "+", False)
            Call .InsertString("0.117×" + Format(f_LanGan_Load, "###0.000") + ")×", False)
            Call .InsertString(Format(fL_SteelT, "###0.000"), False)
            Call WriteUpNote("2", False)

            Call .InsertString("=" + Format(fSrteelTube_Load, "###0.000") + "kN.m", False)
            Call .InsertLineString("", False)
            Call Input(nFileNum, fSrteelTube_Load)

            ' Support force N = (1.1·q1 + 1.2·q2)·l, reusing the q1, q2 and l just read.
            Call .InsertString("最大支座力 N = (1.1×" + Format(fD_SteelT, "###0.000"), False)

            Call .InsertString("+1.2×" + Format(f_LanGan_Load, "###0.00"), False)


            Call .InsertString(")×" + Format(fL_SteelT, "###0.00"), False)
            Call .InsertString("=" + Format(fSrteelTube_Load, "###0.000") + "kN", False)
            Call .InsertLineString("", False)
            Call Input(nFileNum, fD_SteelT)
            Call Input(nFileNum, fL_SteelT)
            Call Input(nFileNum, fSrteelTube_Load)
            ' f = M × 10⁶ / W converts kN·m to N·mm over W in mm³. The pass text quotes
            ' fSteelT_Strength, which WriteBasicValue loaded.
            Call .InsertString("抗弯计算强度 f", False)
            Call .InsertString("=" + Format(fD_SteelT, "###0.000") + "×10", False)
            Call WriteUpNote("6", False)

            Call .InsertString("/" + Format(fL_SteelT, "###0.0"), False)
            Call .InsertString("=" + Format(fSrteelTube_Load, "###0.00") + "N/mm", False)
            Call WriteUpNote("2", False)
            Call .InsertLineString("", False)
            ' Flag 1 passes, and any other value clears gblnOpt.
            Call Input(nFileNum, nMark_Value)
            If nMark_Value = 1 Then
                Call WriteW("纵向钢管的抗弯计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)

            Call .InsertLineString("", False)
            Call SetBlackBold(False)
            Call WriteT3("3.挠度计算", False)
            Call .InsertLineString("", False)
            Call SetDefault(False)
            Call .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
            Call .InsertString("计算公式如下:", False)
            Call .InsertLineString("", False)

            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_2.BMP", 100, 100, True, False)
            Call SetDefault(False)

            ' The deflection loads are the unfactored q1 and the two live parts with their sum.
            Call Input(nFileNum, fD_SteelT)
            Call .InsertString("静荷载 q1 = ", False)
            Call .InsertString(Format(fD_SteelT, "###0.000") + "kN/m", False)
            Call .InsertLineString("", False)
            Call Input(nFileNum, fD_SteelT)
            Call Input(nFileNum, fL_SteelT)
            Call Input(nFileNum, f_LanGan_Load)
            Call .InsertString("活荷载 q2 = ", False)
            Call .InsertString(Format(fD_SteelT, "###0.000") + "+", False)
            Call .InsertString(Format(fL_SteelT, "###0.000") + "=", False)
            Call .InsertString(Format(f_LanGan_Load, "###0.000") + "kN/m", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, fD_SteelT)
            Call Input(nFileNum, fL_Live)

            Call Input(nFileNum, fL_SteelT)
            Call Input(nFileNum, f_LanGan_Load)
            Call Input(nFileNum, fE_MuLiang)
            Call Input(nFileNum, fSrteelTube_Load)
            Call .InsertLineString("", False)
            Call .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            Call .InsertLineString("", False)
            ' V = (0.677·q1 + 0.990·q2)·l⁴ / (100 × E × 10⁵ × I), in the order that the reads fill
            ' E and I. The result in mm comes from the file.
            Call .InsertString("V=(0.677×", False)
            Call .InsertString(Format(fD_SteelT, "###0.000") + "+0.990×", False)
            Call .InsertString(Format(fL_Live, "###0.000") + ")×", False)
            Call .InsertString(Format(fL_SteelT, "###0.0"), False)
            Call WriteUpNote("4", False)

            Call .InsertString("/(100×" + Format(f_LanGan_Load, "###0.00") + "×10", False)
            Call WriteUpNote("5", False)
            Call .InsertString("×" + Format(fE_MuLiang, "###0.0") + ")", False)
            Call .InsertString("=" + Format(fSrteelTube_Load, "###0.000") + "mm", False)
            Call .InsertLineString("", False)

            ' Span for the limit text, then the flag. The limit is printed as span/150 together
            ' with 10 mm.
            Call Input(nFileNum, fD_SteelT)
            Call Input(nFileNum, nMark_Value)
            If nMark_Value = 1 Then
                Call WriteW("纵向钢管的最大挠度小于" + Format(fD_SteelT, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" + Format(fD_SteelT, "###0.0") + "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If

            Call .InsertLineString("", False)
        End With

    End Sub
    ''' <summary>
    ''' Longitudinal tube check built from shared pieces: WritePlateSect for the section,
    ''' WriteLianLoad for the loads, and WriteLianMQ for moment, shear and support force. Stress and
    ''' deflection follow, read and printed in the same form as WriteSlabGang1.
    ''' </summary>
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim fL_Tube As Single  '跨度，梁的宽度
        Dim strT As String = ""
        Dim fD_SteelT As Single   '与脚手管类型有关
        Dim fL_SteelT As Single  '与脚手管类型有关
        Dim fSrteelTube_Load As Single  '钢管的自重荷载
        Dim fConc_DeadLoad As Single
        Dim f_PengDi_ML As Single
        Dim SlabT_DeadL As Single
        Dim fLive1_Load As Single
        Dim fLive2_Load As Single
        Dim fLive3_Load As Single
        Dim f_LanGan_Load As Single
        Dim fL_Live As Single
        Dim fE_MuLiang As Single
        Dim nMark_Value As Integer

        Call Input(nFileNum, strT)

        With frmTestMyControl.MyRechTxt1

            Call .InsertLineString("", False)
            Call .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            Call .InsertLineString("", False)
            '读入相应的钢管数据
            Call ComMB_Fun.WritePlateSect(nFileNum)
            Call WriteT3("1.荷载的计算", False)
            Call .InsertLineString("", False)
            Call SetDefault(False)
            ' WriteLianLoad consumes its own fields, which must precede the WriteLianMQ fields in
            ' the file.
            Call WriteLianLoad(nFileNum, strPath)
        End With

        With frmTestMyControl.MyRechTxt1

            Call WriteT3("2.抗弯强度计算", False)
            Call .InsertLineString("", False)
            Call SetDefault(False)
            ' WriteLianMQ reads three groups of three values, after which the stress fields
            ' follow.
            Call WriteLianMQ(nFileNum, strPath)


            ' Stress = M × 10⁶ / W, with all three values read from the file.
            Call Input(nFileNum, fD_SteelT)
            Call Input(nFileNum, fL_SteelT)
            Call Input(nFileNum, fSrteelTube_Load)
            Call .InsertString("抗弯计算强度 f", False)

            Call .InsertString("=" + Format(fD_SteelT, "###0.000") + "×10", False)
            Call WriteUpNote("6", False)

            Call .InsertString("/" + Format(fL_SteelT, "###0.0"), False)
            Call .InsertString("=" + Format(fSrteelTube_Load, "###0.00") + "N/mm", False)
            Call WriteUpNote("2", False)
            Call .InsertLineString("", False)
            Call Input(nFileNum, nMark_Value)
            If nMark_Value = 1 Then
                Call WriteW("纵向钢管的抗弯计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else

                WriteW("纵向钢管的抗弯计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If

            Call .InsertLineString("", False)
            Call SetDefault(False)
            Call .InsertLineString("", False)
            Call WriteT3("3.挠度计算", False)
            Call .InsertLineString("", False)
            Call SetDefault(False)
            Call Input(nFileNum, fD_SteelT)
            Call Input(nFileNum, fL_Live)
            Call Input(nFileNum, fL_SteelT)
            Call Input(nFileNum, f_LanGan_Load)
            Call Input(nFileNum, fE_MuLiang)
            Call Input(nFileNum, fSrteelTube_Load)
            Call .InsertLineString("", False)
            Call .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            Call .InsertLineString("", False)
            Call .InsertString("V=(0.677×", False)
            Call .InsertString(Format(fD_SteelT, "###0.000") + "+0.990×", False)
            Call .InsertString(Format(fL_Live, "###0.000") + ")×", False)
            Call .InsertString(Format(fL_SteelT, "###0.0"), False)
            Call WriteUpNote("4", False)

            Call .InsertString("/(100×" + Format(f_LanGan_Load, "###0.00") + "×10", False)
            Call WriteUpNote("5", False)
            Call .InsertString("×" + Format(fE_MuLiang, "###0.0") + ")", False)
            Call .InsertString("=" + Format(fSrteelTube_Load, "###0.000") + "mm", False)
            Call .InsertLineString("", False)
            ' Span used in the span/150 limit text, then the pass flag.
            Call Input(nFileNum, fD_SteelT)
            Call Input(nFileNum, nMark_Value)
            If nMark_Value = 1 Then
                Call WriteW("纵向钢管的最大挠度小于" + Format(fD_SteelT, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" + Format(fD_SteelT, "###0.0") + "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If

            Call SetDefault(False)
            Call .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Writes a slab face-panel check. The first integer chooses the span model: 0 gives three
    ''' spans and any other value gives simply supported. It also chooses the shared block (7 or 18)
    ''' and, for nMark_GuiFan 3, the extra block (24 or 25).
    ''' </summary>
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        Dim fL As Single   '跨度，梁的宽度
        Dim strT As String = ""
        Dim fD_SteelT As Single   '与脚手管类型有关
        Dim fL_SteelT As Single  '与脚手管类型有关
        Dim fSrteelTube_Load As Single  '钢管的自重荷载
        Dim f_LanGan_Load As Single
        Dim f_PengDi_ML As Single
        Dim SlabT_DeadL As Single
        Dim fLive1_Load As Single
        Dim fLive2_Load As Single
        Dim fLive3_Load As Single
        Dim nMark_nLian As Long

        With frmTestMyControl.MyRechTxt1

            Call .InsertLineString("", False)

            ' Span-model mark, read as Long.
            Call Input(nFileNum, nMark_nLian)
            If nMark_nLian = 0 Then
                Call .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)

            Else
                Call .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            End If

            Call .InsertLineString("", False)

            ' Equipment case: nine values are read together. Dead load is a × b, and live load is
            ' (three summed loads) × width. Neither uses the 0.9 prefix.
            If nMark_nTypeYG = 2 Then
                Call Input(nFileNum, fD_SteelT)
                Call Input(nFileNum, fL_SteelT)
                Call Input(nFileNum, f_PengDi_ML)
                Call Input(nFileNum, SlabT_DeadL)
                Call Input(nFileNum, f_LanGan_Load)
                Call Input(nFileNum, fSrteelTube_Load)
                Call Input(nFileNum, fLive2_Load)
                Call Input(nFileNum, fLive3_Load)
                Call Input(nFileNum, fLive1_Load)

                Call .InsertString("静荷载标准值 q1 = " + Format(SlabT_DeadL, "###0.000"), False)

                Call .InsertString("×" + Format(fD_SteelT, "###0.000"), False)

                Call .InsertString("=" + Format(f_LanGan_Load, "###0.000") + "kN/m", False)
                Call .InsertLineString("", False)

                Call .InsertString("活荷载标准值 q2 = (" + Format(fL_SteelT, "###0.000") + "+" + Format(fLive2_Load, "###0.000"), False)
                Call .InsertString("+" + Format(fLive3_Load, "###0.000"), False)
                Call .InsertString(")×" + Format(fSrteelTube_Load, "###0.000"), False)
                Call .InsertString("=" + Format(fLive1_Load, "###0.000") + "kN/m", False)
                Call .InsertLineString("", False)
            Else

                ' Standard case: q1 = a × b × width + c × width, with width the first field read,
                ' so the field order differs from the printing order.
                Call Input(nFileNum, SlabT_DeadL)
                Call Input(nFileNum, fL_SteelT)
                Call Input(nFileNum, fD_SteelT)
                Call Input(nFileNum, f_LanGan_Load)
                Call Input(nFileNum, fSrteelTube_Load)

                ' Under nMark_GuiFan 3, the whole expression is wrapped as 0.9×(...). The closing
                ' bracket is added only in the matching branch below.
                If nMark_GuiFan = 3 Then
                    Call .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" + Format(fL_SteelT, "###0.000"), False)

                Else
                    Call .InsertString("静荷载标准值 q1 = " + Format(fL_SteelT, "###0.000"), False)
                End If


                Call .InsertString("×" + Format(fD_SteelT, "###0.000"), False)

                Call .InsertString("×" + Format(SlabT_DeadL, "###0.000"), False)
                Call .InsertString("+" + Format(f_LanGan_Load, "###0.000"), False)
                Call .InsertString("×" + Format(SlabT_DeadL, "###0.000"), False)
                If nMark_GuiFan = 3 Then
                    Call .InsertString(")=" + Format(fSrteelTube_Load, "###0.000") + "kN/m", False)
                Else
                    Call .InsertString("=" + Format(fSrteelTube_Load, "###0.000") + "kN/m", False)
                End If
                Call .InsertLineString("", False)

                ' q2 = (a + b) × width, with the same 0.9 wrapping rule.
                Call Input(nFileNum, SlabT_DeadL)
                Call Input(nFileNum, fL_SteelT)
                Call Input(nFileNum, fD_SteelT)
                Call Input(nFileNum, fSrteelTube_Load)
                If nMark_GuiFan = 3 Then
                    Call .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" + Format(fL_SteelT, "###0.000"), False)
                Else
                    Call .InsertString("活荷载标准值 q2 = (" + Format(fL_SteelT, "###0.000"), False)
                End If

                Call .InsertString("+" + Format(fD_SteelT, "###0.000"), False)

                Call .InsertString(")" + "×" + Format(SlabT_DeadL, "###0.000"), False)

                Call .InsertString("=" + Format(fSrteelTube_Load, "###0.000") + "kN/m", False)
                Call .InsertLineString("", False)
            End If

            ' The span model chosen at the start also picks the shared calculation block, which
            ' reads its own fields.
            If nMark_nLian = 0 Then
                Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1.0!, False)
            Else
                Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1.0!, False)
            End If
            ' The extra blocks exist only for nMark_GuiFan 3, so their fields are present in the
            ' file only in that case.
            If nMark_GuiFan = 3 Then
                If nMark_nLian = 0 Then
                    Call ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1.0!, False)
                Else
                    Call ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1.0!, False)
                End If
            End If
        End With

    End Sub
    ''' <summary>
    ''' Writes the beam face-panel check. The first integer selects the method: 3 or less, 6 or 8
    ''' use the multi-span block 5 after Write_MB_ProduceA; 5 gives simply supported (block 18);
    ''' other values give three spans (block 7). Values 5 and above (other than 6 and 8) print q1
    ''' and q2 locally first.
    ''' </summary>
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        Dim fL As Single   '跨度，梁的宽度
        Dim strT As String = ""
        Dim fD_SteelT As Single   '与脚手管类型有关
        Dim fL_SteelT As Single  '与脚手管类型有关
        Dim fSrteelTube_Load As Single  '钢管的自重荷载
        Dim f_LanGan_Load As Single
        Dim f_PengDi_ML As Single
        Dim SlabT_DeadL As Single
        Dim fLive1_Load As Single
        Dim fLive2_Load As Single
        Dim fLive3_Load As Single
        Dim nMark_nLian As Long

        With frmTestMyControl.MyRechTxt1

            Call .InsertLineString("", False)

            ' Layout mark, shared with how the file was written for this panel.
            Call Input(nFileNum, nMark_nLian)
            ' Multi-span path: the load derivation and the shared block read all the fields for
            ' this case, so no local reads follow.
            If nMark_nLian <= 3 Or nMark_nLian = 6 Or nMark_nLian = 8 Then
                Call .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
                Call .InsertLineString("", False)
                Call Write_MB_ProduceA(nFileNum, strWork)
                Call ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, 1.0!, False)
            Else
                ' Only 5 is treated as simply supported, and every other remaining value prints
                ' the three-span sentence.
                If nMark_nLian = 5 Then
                    Call .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
                Else
                    Call .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
                End If
                Call .InsertLineString("", False)

                ' Same reading pattern as WriteSlabPlate: the width comes first and is printed
                ' last. For example, 25.000 × 0.800 × 0.300 + 0.500 × 0.300 prints with the file's
                ' result.
                Call Input(nFileNum, SlabT_DeadL)
                Call Input(nFileNum, fL_SteelT)
                Call Input(nFileNum, fD_SteelT)
                Call Input(nFileNum, f_LanGan_Load)
                Call Input(nFileNum, fSrteelTube_Load)
                ' 0.9×( ... ) wrapping applies under nMark_GuiFan 3, with the matching ")" written
                ' before the result.
                If nMark_GuiFan = 3 Then
                    Call .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" + Format(fL_SteelT, "###0.000"), False)
                Else
                    Call .InsertString("静荷载标准值 q1 = " + Format(fL_SteelT, "###0.000"), False)
                End If


                Call .InsertString("×" + Format(fD_SteelT, "###0.000"), False)

                Call .InsertString("×" + Format(SlabT_DeadL, "###0.000"), False)
                Call .InsertString("+" + Format(f_LanGan_Load, "###0.000"), False)
                Call .InsertString("×" + Format(SlabT_DeadL, "###0.000"), False)
                If nMark_GuiFan = 3 Then
                    Call .InsertString(")=" + Format(fSrteelTube_Load, "###0.000") + "kN/m", False)
                Else
                    Call .InsertString("=" + Format(fSrteelTube_Load, "###0.000") + "kN/m", False)
                End If
                Call .InsertLineString("", False)

                Call Input(nFileNum, SlabT_DeadL)
                Call Input(nFileNum, fL_SteelT)
                Call Input(nFileNum, fD_SteelT)
                Call Input(nFileNum, fSrteelTube_Load)
                If nMark_GuiFan = 3 Then
                    Call .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" + Format(fL_SteelT, "###0.000"), False)
                Else
                    Call .InsertString("活荷载标准值 q2 = (" + Format(fL_SteelT, "###0.000"), False)
                End If

                Call .InsertString("+" + Format(fD_SteelT, "###0.000"), False)

                Call .InsertString(")" + "×" + Format(SlabT_DeadL, "###0.000"), False)

                Call .InsertString("=" + Format(fSrteelTube_Load, "###0.000") + "kN/m", False)
                Call .InsertLineString("", False)

                ' The shared block must match the sentence printed above: 18 for simply supported,
                ' 7 for three spans.
                If nMark_nLian = 5 Then
                    Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1.0!, False)
                Else
                    Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1.0!, False)
                End If
            End If
        End With

    End Sub
    ''' <summary>
    ''' Prints the load derivation used before the shared panel and timber blocks: concrete line
    ''' load, formwork line load, live point load, and then the factored uniform load q and point
    ''' load P. All results are read from the file. This method only arranges them, and it is always
    ''' followed by a WriteBookFunction call that reads the next fields.
    ''' </summary>
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)


        Dim fMB_DeadL As Single

        Dim fConc_DeadL As Single
        Dim fZD_DCJ_ML As Single
        Dim fCD_SteelT As Single
        Dim fSteelT_Load As Single
        Dim fLive1_Load As Single
        Dim fLive2_Load As Single
        Dim fLLi As Single

        With frmTestMyControl.MyRechTxt1

            Call .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
            Call .InsertLineString("", False)
            Call WriteT3("1.荷载的计算：", False)
            Call .InsertLineString("", False)

            ' q1 = a × b × c: three inputs and the result.
            Call Input(nFileNum, fMB_DeadL)
            Call Input(nFileNum, fConc_DeadL)
            Call Input(nFileNum, fZD_DCJ_ML)
            Call Input(nFileNum, fSteelT_Load)

            Call .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
            Call .InsertLineString("", False)
            Call WriteSpace(12, False)

            Call .InsertString("q", False)
            Call WriteDownNote("1", False)
            Call .InsertString(" = " + Format(fMB_DeadL, "###0.000") + "×", False)
            Call .InsertString(Format(fConc_DeadL, "###0.000") + "×", False)
            Call .InsertString(Format(fZD_DCJ_ML, "###0.000"), False)
            Call .InsertString("=" + Format(fSteelT_Load, "###0.000") + "kN/m", False)
            Call .InsertLineString("", False)

            Call .InsertLineString("", False)

            ' q2 = a × b × (2 × c + d) / d, with d printed twice because it appears in both
            ' places.
            Call Input(nFileNum, fMB_DeadL)
            Call Input(nFileNum, fConc_DeadL)
            Call Input(nFileNum, fZD_DCJ_ML)
            Call Input(nFileNum, fCD_SteelT)
            Call Input(nFileNum, fSteelT_Load)

            Call .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            Call .InsertLineString("", False)
            Call WriteSpace(12, False)
            Call .InsertString("q", False)
            Call WriteDownNote("2", False)

            ' The "(2×" opens a bracket around c + d so that the two side faces and the bottom are
            ' combined before dividing by d.
            Call .InsertString(" = " + Format(fMB_DeadL, "###0.000") + "×", False)
            Call .InsertString(Format(fConc_DeadL, "###0.000") + "×(2×", False)
            Call .InsertString(Format(fZD_DCJ_ML, "###0.000") + "+", False)
            Call .InsertString(Format(fCD_SteelT, "###0.000") + ")/", False)
            Call .InsertString(Format(fCD_SteelT, "###0.000"), False)

            Call .InsertString("=" + Format(fSteelT_Load, "###0.000") + "kN/m", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            ' P1 = (a + b) × c × d in kN, the point live load.
            Call Input(nFileNum, fLive1_Load)
            Call Input(nFileNum, fLive2_Load)
            Call Input(nFileNum, fZD_DCJ_ML)
            Call Input(nFileNum, fCD_SteelT)
            Call Input(nFileNum, fSteelT_Load)
            Call .InsertString("经计算得到，活荷载标准值 P", False)
            Call WriteDownNote("1", False)
            Call .InsertString(" = (" + Format(fLive1_Load, "###0.000") + "+", False)
            Call .InsertString(Format(fLive2_Load, "###0.000") + ")×", False)
            Call .InsertString(Format(fZD_DCJ_ML, "###0.000") + "×", False)
            Call .InsertString(Format(fCD_SteelT, "###0.000"), False)
            Call .InsertString("=" + Format(fSteelT_Load, "###0.000") + "kN", False)
            Call .InsertLineString("", False)

            Call .InsertLineString("", False)

            ' The factored uniform load uses fDeadL_XiShu on both terms. Under nMark_GuiFan 3, the
            ' expression is wrapped in 0.9×(...).
            Call Input(nFileNum, fLive1_Load)
            Call Input(nFileNum, fLive2_Load)
            Call Input(nFileNum, fZD_DCJ_ML)
            If nMark_GuiFan = 3 Then
                Call .InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False)
            Else
                Call .InsertString("均布荷载 q = ", False)
            End If

            ' For example, with a factor of 1.30: 1.30×2.000 + 1.30×0.500 prints followed by the
            ' file's result.
            Call .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
            Call .InsertString(Format(fLive1_Load, "###0.000") + "+", False)
            Call .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
            If nMark_GuiFan = 3 Then
                Call .InsertString(Format(fLive2_Load, "###0.000") + ")=", False)
            Else
                Call .InsertString(Format(fLive2_Load, "###0.000") + "=", False)
            End If
            Call .InsertString(Format(fZD_DCJ_ML, "###0.000") + "kN/m", False)

            Call .InsertLineString("", False)

            ' The point load P = live factor × P1, prefixed by 0.9× under nMark_GuiFan 3 without
            ' brackets.
            Call Input(nFileNum, fLive1_Load)
            Call Input(nFileNum, fLive2_Load)
            If nMark_GuiFan = 3 Then
                Call .InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×", False)
            Else
                Call .InsertString("集中荷载 P = ", False)
            End If

            Call .InsertString(Format(fLiveL_XiShu, "###0.00") + "×", False)
            Call .InsertString(Format(fLive1_Load, "###0.000") + "=", False)
            Call .InsertString(Format(fLive2_Load, "###0.000") + "kN", False)

            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
        End With

    End Sub

    ''' <summary>
    ''' Prints the three line loads on a support member and their factored forms. Under
    ''' nMark_nTypeYG 2, the first load is the equipment load, computed here and added to the live
    ''' load. Otherwise it is the slab self-weight read from the file. The factors come from the
    ''' globals set by WriteBasicValue.
    ''' </summary>
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fD_Plate As Single
        Dim fL_Plate As Single
        Dim f_PengDi_ML As Single
        Dim fCongzi_Load As Single
        Dim fLive_Load As Single
        Dim fZD_DCJ_ML As Single
        Dim fL_Live As Single
        Dim fQFD_cishu As Single

        With frmTestMyControl.MyRechTxt1

            ' Four values are always read, even in the equipment case, which prints only two of
            ' them and computes the product itself.
            Call Input(nFileNum, fD_Plate)
            Call Input(nFileNum, fL_Plate)
            Call Input(nFileNum, f_PengDi_ML)
            Call Input(nFileNum, fCongzi_Load)

            ' Equipment load q11 = a × c is computed here, not read. For example, 4.000 × 0.900 =
            ' 3.600 kN/m. It is kept in fQFD_cishu for the live-load line.
            If nMark_nTypeYG = 2 Then
                Call .InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：", False)
                Call .InsertLineString("", False)
                Call WriteSpace(12, False)
                Call .InsertString("q", False)
                Call WriteDownNote("11", False)
                Call .InsertString(" = " + Format(fD_Plate, "###0.000") + "×", False)
                Call .InsertString(Format(f_PengDi_ML, "###0.000"), False)
                Call .InsertString("=" + Format(fD_Plate * f_PengDi_ML, "###0.000") + "kN/m", False)
                Call .InsertLineString("", False)

                ' Stored so that the live-load total below can show it as an added term.
                fQFD_cishu = fD_Plate * f_PengDi_ML
            Else
                Call .InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
                Call .InsertLineString("", False)
                Call WriteSpace(12, False)
                Call .InsertString("q", False)
                Call WriteDownNote("11", False)
                Call .InsertString(" = " + Format(fD_Plate, "###0.000") + "×", False)
                Call .InsertString(Format(fL_Plate, "###0.000") + "×", False)
                Call .InsertString(Format(f_PengDi_ML, "###0.000"), False)
                Call .InsertString("=" + Format(fCongzi_Load, "###0.000") + "kN/m", False)
                Call .InsertLineString("", False)

            End If

            Call .InsertLineString("", False)


            ' Formwork line load: two factors and their product read from the file.
            Call Input(nFileNum, fD_Plate)
            Call Input(nFileNum, fL_Plate)
            Call Input(nFileNum, fCongzi_Load)
            Call .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            Call .InsertLineString("", False)
            Call WriteSpace(12, False)
            Call .InsertString("q", False)
            Call WriteDownNote("12", False)
            Call .InsertString(" = " + Format(fD_Plate, "###0.000") + "×", False)
            Call .InsertString(Format(fL_Plate, "###0.000"), False)
            Call .InsertString("=" + Format(fCongzi_Load, "###0.000") + "kN/m", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            If nMark_nTypeYG = 2 Then
                Call .InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            Else
                Call .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            End If
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            ' q2 = (a + b) × c, with the saved equipment load appended in the nMark_nTypeYG 2
            ' case. The total after "=" is the file value.
            Call Input(nFileNum, fLive_Load)
            Call Input(nFileNum, fZD_DCJ_ML)
            Call Input(nFileNum, fL_Live)
            Call Input(nFileNum, fCongzi_Load)
            Call .InsertString("经计算得到，活荷载标准值 q", False)
            Call WriteDownNote("2", False)
            Call .InsertString(" = (" + Format(fLive_Load, "###0.000") + "+", False)
            Call .InsertString(Format(fZD_DCJ_ML, "###0.000") + ")×", False)
            Call .InsertString(Format(fL_Live, "###0.000"), False)
            ' fQFD_cishu is set only in the equipment branch, and this test uses the same
            ' condition.
            If nMark_nTypeYG = 2 Then
                Call .InsertString("+" + Format(fQFD_cishu, "###0.000"), False)
            End If
            Call .InsertString("=" + Format(fCongzi_Load, "###0.000") + "kN/m", False)
            Call .InsertLineString("", False)

            ' Factored dead load: both terms use gfDeadL_XiShu. Under nMark_GuiFan 3, the sum is
            ' wrapped in 0.9×(...).
            Call Input(nFileNum, fLive_Load)
            Call Input(nFileNum, fZD_DCJ_ML)
            Call Input(nFileNum, fL_Live)

            If nMark_GuiFan = 3 Then
                Call .InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(", False)
            Else
                Call .InsertString("静荷载 q1 = ", False)
            End If
            Call .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×", False)
            Call .InsertString(Format(fLive_Load, "###0.000") + "+", False)
            Call .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×", False)
            If nMark_GuiFan = 3 Then
                Call .InsertString(Format(fZD_DCJ_ML, "###0.000") + ")=", False)
            Else
                Call .InsertString(Format(fZD_DCJ_ML, "###0.000") + "=", False)
            End If
            Call .InsertString(Format(fL_Live, "###0.000") + "kN/m", False)
            Call .InsertLineString("", False)

            ' Factored live load: live factor × one value, prefixed by 0.9× under nMark_GuiFan 3.
            Call Input(nFileNum, fLive_Load)
            Call Input(nFileNum, fZD_DCJ_ML)
            If nMark_GuiFan = 3 Then
                Call .InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×", False)
            Else
                Call .InsertString("活荷载 q2 = ", False)
            End If
            Call .InsertString(Format(gfLiveL_XiShu, "###0.00") + "×", False)
            Call .InsertString(Format(fLive_Load, "###0.000") + "=", False)
            Call .InsertString(Format(fZD_DCJ_ML, "###0.000") + "kN/m", False)

            Call .InsertLineString("", False)

        End With

    End Sub

    ''' <summary>
    ''' Prints three-span results in three groups of (span, load, result): M = 0.1·q·l², Q = 0.6·l·q
    ''' and N = 1.1·l·q. For example, q 5.00 and l 1.20 give 0.720 kN·m, 3.600 kN and 6.600 kN. The
    ''' results themselves come from the file.
    ''' </summary>
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim fL As Single
        Dim f_LanGan_Load As Single
        Dim fMax_M As Single
        Dim fMax_V As Single
        Dim fWMax_V As Single


        With frmTestMyControl.MyRechTxt1

            ' The span is printed twice to show l², and the product is not recomputed.
            Call Input(nFileNum, fL)
            Call Input(nFileNum, f_LanGan_Load)
            Call Input(nFileNum, fMax_M)

            Call .InsertString("最大弯矩 M = 0.1ql", False)
            Call WriteUpNote("2", False)
            Call .InsertString("=0.1×" + Format(f_LanGan_Load, "###0.00"), False)
            Call .InsertString("×" + Format(fL, "###0.00"), False)
            Call .InsertString("×" + Format(fL, "###0.00"), False)
            Call .InsertString("=" + Format(fMax_M, "###0.000") + "kN.m", False)
            Call .InsertLineString("", False)
            Call Input(nFileNum, fL)
            Call Input(nFileNum, f_LanGan_Load)
            Call Input(nFileNum, fMax_V)
            ' Shear is printed as 0.6 × span × load. The same two values are read again rather
            ' than reused.
            Call .InsertString("最大剪力 Q=0.6×", False)
            Call .InsertString(Format(fL, "###0.000") + "×", False)
            Call .InsertString(Format(f_LanGan_Load, "###0.000") + "=", False)
            Call .InsertString(Format(fMax_V, "###0.000") + "kN", False)
            Call .InsertLineString("", False)
            Call Input(nFileNum, fL)
            Call Input(nFileNum, f_LanGan_Load)
            Call Input(nFileNum, fWMax_V)
            ' The support reaction printed here is the value later sections describe as the
            ' reaction transferred to the pole.
            Call .InsertString("最大支座力 N=1.1×", False)
            Call .InsertString(Format(fL, "###0.000") + "×", False)
            Call .InsertString(Format(f_LanGan_Load, "###0.000") + "=", False)
            Call .InsertString(Format(fWMax_V, "###0.000") + "kN", False)
            Call .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Writes the overall overturning check: wind pressure, resisting moment M_R and overturning
    ''' moment M_T. Every number comes from the file in fixed groups, and a final flag gives the
    ''' verdict. A flag other than 1 clears gblnOpt and prints two warning lines.
    ''' </summary>
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim fL As Single
        Dim fD_Steel As Single
        Dim L_a As Single
        Dim fLa_LF As Single
        Dim fWMax_V As Single
        Dim strT As String = ""
        Dim nMark_Kou As Integer

        ' Leading label field, skipped.
        Call Input(nFileNum, strT)
        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("依据云南省轮扣式规范和混凝土施工规范GB 50666-2011：", False)
            Call .InsertLineString("轮扣式板模板支架应进行整体抗倾覆验算。", False)
            Call .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
            Call WriteS_U_D("        M&T&<M&R&", True, False)
            Call WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
            Call WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)

            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\2016.12.lun.Stab.bmp", 100, 100, True, False)
            Call SetDefault(False)
            Call .InsertLineString("", False)
            ' The result is read first and its three multipliers after it, so wk prints as a × b ×
            ' c = result.
            Call Input(nFileNum, fL)
            Call Input(nFileNum, fD_Steel)
            Call Input(nFileNum, fWMax_V)

            Call Input(nFileNum, fLa_LF)
            Call .InsertLineString("风荷载产生的倾覆力矩：", False)
            WriteS_U_D("     w&k& = " + Format(fD_Steel, "###0.000") + "×" + Format(fWMax_V, "###0.000") + "×" + Format(fLa_LF, "###0.000") + " = " + Format(fL, "###0.000") + "kN/m2", True, False)

            ' M_R = 0.9 × (a + b) × c² × d. The fifth value read is the result.
            Call Input(nFileNum, fL)
            Call Input(nFileNum, fD_Steel)
            Call Input(nFileNum, fWMax_V)
            Call Input(nFileNum, fLa_LF)
            Call Input(nFileNum, L_a)
            WriteS_U_D("抗倾覆力矩 M&R& = 0.9×(" + Format(fL, "###0.000") + "+" + Format(fD_Steel, "###0.000") + ")×" + Format(fWMax_V, "###0.000") + "#2#×" + Format(fLa_LF, "###0.000") + "=" + Format(L_a, "###0.000") + "kN.m", True, False)


            Call Input(nFileNum, fL)
            Call Input(nFileNum, fD_Steel)
            Call Input(nFileNum, fWMax_V)
            Call Input(nFileNum, fLa_LF)
            Call Input(nFileNum, L_a)
            ' M_T = live factor × a × b² × c + 2.6 × (2.0 + d) × b. b is printed in both terms,
            ' and the result is the last value read.
            WriteS_U_D("倾覆力矩 M&T& = " + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(fL, "###0.000") + "×" + Format(fD_Steel, "###0.000") + "#2#×" + Format(fWMax_V, "###0.000") + "＋2.6×" + "(2.0+" + Format(fLa_LF, "###0.000") + ")×" + Format(fD_Steel, "###0.000") + "=" + Format(L_a, "###0.000") + "kN.m", True, False)

            ' Pass flag: 1 means M_T < M_R.
            Call Input(nFileNum, nMark_Kou)
            If nMark_Kou = 1 Then
                Call SetRed_Color(False)
                Call WriteS_U_D(" 轮扣支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
            Else
                Call SetGreen_Color(False)
                WriteS_U_D(" 轮扣支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
        End With
    End Sub


    ''' <summary>
    ''' Writes the foundation bearing check p ≤ fg in file order: p, N, A, fg, kc, fgk, and then the
    ''' result flag. The printed relations p = N/A and fg = kc × fgk are not evaluated here, so the
    ''' file must already hold consistent values. For example, N 10.00 and A 0.25 correspond to p
    ''' 40.00.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim fData As Single
        Dim nResult As Integer
        Dim strT As String = ""

        ' Leading label field, skipped.
        Call Input(nFileNum, strT)
        With frmTestMyControl.MyRechTxt1

            Call .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            Call .InsertLineString("", False)
            Call .InsertString("                   p ≤ f", False)
            Call WriteDownNote("g", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, fData)
            Call .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False)
            Call WriteUpNote("2", False)
            Call .InsertString(")，p = N/A；p = " + Format(fData, "###0.00"), False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, fData)
            Call .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " + Format(fData, "###0.00"), False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, fData)

            Call .InsertString("      A", False)
            Call .InsertString(" —— 基础底面面积 (m", False)
            Call WriteUpNote("2", False)
            Call .InsertString(")；A", False)
            Call .InsertString(" = " + Format(fData, "###0.00"), False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, fData)
            Call .InsertString("     f", False)
            Call WriteDownNote("g", False)
            Call .InsertString(" —— 地基承载力设计值 (kN/m", False)
            Call WriteUpNote("2", False)
            Call .InsertString(")；f", False)
            Call WriteDownNote("g", False)
            Call .InsertString(" = " + Format(fData, "###0.00"), False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
            Call .InsertString("地基承载力设计值应按下式计算", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
            ' fg is printed above as a value and here only as a symbolic formula. Its factors kc
            ' and fgk follow.
            Call .InsertString("                   f", False)
            Call WriteDownNote("g", False)
            Call .InsertString(" = k", False)
            Call WriteDownNote("c", False)
            Call .InsertString(" × f", False)
            Call WriteDownNote("gk", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, fData)
            Call .InsertString("其中  k", False)
            Call WriteDownNote("c", False)
            Call .InsertString(" —— 脚手架地基承载力调整系数；k", False)
            Call WriteDownNote("c", False)
            Call .InsertString(" = " + Format(fData, "###0.00"), False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, fData)
            Call .InsertString("     f", False)
            Call WriteDownNote("gk", False)
            Call .InsertString(" —— 地基承载力特征值；f", False)
            Call WriteDownNote("gk", False)

            Call .InsertString(" = " + Format(fData, "###0.00"), False)
            Call .InsertLineString("", False)

            ' Flag 1 passes. Any other value prints the failure text and clears gblnOpt.
            Call Input(nFileNum, nResult)

            If nResult = 1 Then
                Call WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
                gblnOpt = False
            End If
            Call .InsertLineString("", False)
            Call SetDefault(False)

        End With
    End Sub


End Class
