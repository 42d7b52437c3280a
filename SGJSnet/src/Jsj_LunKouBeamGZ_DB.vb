' Turns a precomputed result file for a ring-lock (轮扣式) steel-tube beam formwork support frame, in
' which beam and slab share the side poles, into a formatted calculation report. WriteJiSuanShu
' writes the title and then calls Write_Jing_Book. Write_Jing_Book opens CAL_XXXX.DAT in the work
' folder and passes the open file number to one section writer after another. Each writer takes
' its numbers with sequential Input calls and writes formulas and pass/fail lines into the
' rich-text box of frmTestMyControl. Every value is positional, so each writer must read exactly
' as many fields, in the same order, as the file holds for its section; otherwise every later
' section misreads. Load factors and the wind flag read by WriteBasicValue are kept in fields for
' the later sections, and any failed check clears gblnOpt, which suppresses the closing success
' line.
Option Strict Off
Option Explicit On

Public Class Jsj_LunKouBeamGZ_DB
    Inherits ClsBK

    Private NGk As Double
    Private NQk As Double
    ''' <summary>
    ''' Image and symbol helper used by every section. WriteJiSuanShu sets it to Nothing when the
    ''' report is finished, so one instance writes one report and a new instance is needed for
    ''' another.
    ''' </summary>
    Dim PowerBmp As New InsertBmp

    Dim yFunc As New Jsj_Function
    Dim IndexLian As Integer
    Dim NumBigPole As Integer

    ''' <summary>
    ''' Shared writer for the standard member checks. The integer passed first to WriteBookFunction
    ''' selects the block it prints. It is handed the open file number, and the Input calls that
    ''' follow each call in this class assume it has consumed exactly its own block of fields.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH
    ''' <summary>
    ''' Dead-load and live-load partial factors, read from the file by WriteBasicValue. Later
    ''' sections print them inside formulas, for example γG×(q1+q2)+γQ×q3, so WriteBasicValue must
    ''' run before any section that uses them.
    ''' </summary>
    Dim fDeadL_XiShu As Single
    Dim fLiveL_XiShu As Single
    ''' <summary>
    ''' Selects the load breakdown in WriteSlabLoad. A value of 1 prints formwork and concrete
    ''' weights; any other value prints railing, plank and stacked loads. The two layouts read
    ''' different numbers of fields.
    ''' </summary>
    Dim nMark_SB As Integer
    ''' <summary>
    ''' Set to True in Write_Jing_Book and passed as the last argument of the WriteBookFunction
    ''' calls made from WriteBeamPlate.
    ''' </summary>
    Dim bln As Boolean
    ''' <summary>
    ''' Wind flag taken from the input data in WriteBasicValue, where 1 means wind is considered. It
    ''' is held as an Integer despite the name. WriteFrameStability branches on it, so it is only
    ''' meaningful after WriteBasicValue has run.
    ''' </summary>
    Dim blnWind As Integer
    ''' <summary>
    ''' Second field of the file. It is copied into gfImp_XiShu, which multiplies N and M in the
    ''' printed stress formulas and is passed to the ComMB_Fun blocks in Write_Jing_Book.
    ''' </summary>
    Dim n_fXishu As Single

    ''' <summary>
    ''' Two steel strengths read after the load factors. Only the first is copied into
    ''' fSteelT_Strength, which the longitudinal tube checks quote as their limit.
    ''' </summary>
    Dim fSteelStrLG As Single
    Dim fSteelStrHG As Single

    Dim nMarkIndex As Integer = 0
    ''' <summary>
    ''' Multiplier n for beam-end reactions on each shared pole, starting at 1. Write_Jing_Book
    ''' estimates it from the pole spacings, and WriteBeamSlabPoleCalculation then overwrites it
    ''' with the value stored in the file before printing N&amp;L&amp; and N&amp;R&amp;.
    ''' </summary>
    Dim nnTimes As Integer = 1

    ''' <summary>
    ''' Public entry point. It writes the title, then all sections, then the overall success line.
    ''' Inside this class gblnOpt is only ever set to False, by failing checks, so if any check
    ''' fails the final "满足要求" line is left out; its starting value comes from outside this class.
    ''' </summary>
    Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)

        JSS_Title()

        Write_Jing_Book(strPath, strWork)

        If gblnOpt = True Then WriteW("轮扣式梁模板钢管支撑架(BJ)计算满足要求！", True, True, True)

        ' Releases the image helper. Any later call on this instance that inserts pictures would
        ' reach a Nothing reference.
        PowerBmp = Nothing
    End Sub

    ''' <summary>
    ''' Writes the report heading and then the version title string in green. The formatting is
    ''' reset to default afterwards so that body text does not inherit the colour.
    ''' </summary>
    Private Sub JSS_Title()

        Dim myResultBox = frmTestMyControl.MyRechTxt1

        WriteT1("轮扣式梁模板钢管支撑架计算书(梁板共用立杆BJ)", False)
        SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False)
        SetDefault(False)

        myResultBox = Nothing
    End Sub


    ''' <summary>
    ''' Reads the result file from top to bottom: two header values, then each section in the order
    ''' shown. Here nFileNum is only the running section counter, which Change2Num turns into the
    ''' Chinese numeral heading. The real file handle is FileNumber, and each section writer
    ''' receives it under the parameter name nFileNum.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim FileNumber, nTP_Zhi, nFileNum As Integer
        Dim str As String = ""
        Dim fTemp As Single

        nFileNum = 1

        ' Estimates n as the slab-bottom longitudinal pole spacing divided by the beam-direction
        ' pole spacing. Val returns 0 for an empty or non-numeric entry. A zero divisor therefore
        ' gives Infinity or NaN, which is mapped to 0 here and lifted to 1 below.
        fTemp = Val(getdata(FindValue("BJLKBZ立杆板底纵向间距数值", ""))) / Val(getdata(FindValue("BJLKBZ立杆梁跨度方向间距数值", "")))
        If Single.IsInfinity(fTemp) Or Single.IsNaN(fTemp) Then fTemp = 0

        ' Adding 0.8 before Int rounds up once the fractional part reaches 0.2. For example,
        ' 0.9/0.6 = 1.5 gives Int(2.3) = 2, 1.0/0.9 ≈ 1.11 gives Int(1.91) = 1, and 1.2/0.6 = 2
        ' gives Int(2.8) = 2.
        nnTimes = Int(fTemp + 0.8)

        ' Keeps at least one reaction per pole, which also covers the zero produced from bad
        ' spacing data.
        If nnTimes < 1 Then nnTimes = 1

        Dim strFile As String
        Dim myResultBox As MyRechTxt2
        ' The work folder is joined to the file name directly, so strWork must already end with a
        ' path separator.
        strFile = strWork & "CAL_XXXX.DAT"

        ' The file is opened for sequential Input. If it is missing, FileOpen raises an exception
        ' after the title has already been written.
        FileNumber = FreeFile()
        FileOpen(FileNumber, strFile, OpenMode.Input)

        myResultBox = frmTestMyControl.MyRechTxt1

        ' Header fields: a mark that is kept in nMarkIndex, and the factor that feeds gfImp_XiShu.
        Input(FileNumber, nMarkIndex)
        Input(FileNumber, n_fXishu)
        gfImp_XiShu = n_fXishu
        bln = True
        ' Set to 1 before any section runs. Branches that test nMark_GuiFan = 3 (the wording with
        ' the 0.9 factor and the extra WriteBookFunction blocks) are therefore skipped unless a
        ' called block changes it.
        nMark_GuiFan = 1

        SetHead_2(False)
        myResultBox.InsertLineString(Change2Num(nFileNum) & "、参数信息和规范依据", False)
        nFileNum = nFileNum + 1
        SetDefault(False)
        ' Must come first: it reads the load factors and steel strength that every later section
        ' prints, and it sets blnWind.
        WriteBasicValue(FileNumber, strPath, strWork)

        SetHead_2(False)
        myResultBox.InsertLineString(Change2Num(nFileNum) & "、模板面板计算", False)
        nFileNum = nFileNum + 1
        SetDefault(False)
        ' Face-plate section. It reads its own tag and type code, and the code decides which
        ' ComMB_Fun block follows.
        WriteBeamPlate(FileNumber, strWork, strPath)

        ' The joist section begins with a type code and a tag string. Code 7 prints the load
        ' breakdown through Write_MB_ProduceA before block 3; every other code goes straight to
        ' block 4.
        Input(FileNumber, nTP_Zhi)
        Input(FileNumber, str)
        SetHead_2(False)
        myResultBox.InsertLineString(Change2Num(nFileNum) & "、梁底次龙骨的计算", False)
        nFileNum = nFileNum + 1
        SetDefault(False)
        If nTP_Zhi = 7 Then
            Write_MB_ProduceA(FileNumber, strWork)
            ComMB_Fun.WriteBookFunction(3, FileNumber, strWork, strPath, gfImp_XiShu, True)
        Else
            ComMB_Fun.WriteBookFunction(4, FileNumber, strWork, strPath, gfImp_XiShu, True)
        End If

        SetHead_2(False)
        myResultBox.InsertLineString(Change2Num(nFileNum) & "、梁底顶托梁计算", False)
        nFileNum = nFileNum + 1
        SetDefault(False)
        ' Top support beam under the beam bottom, printed entirely by ComMB_Fun block 1.
        ComMB_Fun.WriteBookFunction(1, FileNumber, strWork, strPath, gfImp_XiShu, True)

        SetHead_2(False)
        myResultBox.InsertLineString(Change2Num(nFileNum) & "、梁板共用立杆受力计算", False)
        nFileNum = nFileNum + 1
        SetDefault(False)
        ' Prints the shared-pole loads and the clamp slip check; it also replaces nnTimes with the
        ' value in the file.
        WriteBeamSlabPoleCalculation(FileNumber, 2, strPath)

        SetHead_2(False)
        myResultBox.InsertLineString(Change2Num(nFileNum) & "、立杆的稳定性计算", False)
        nFileNum = nFileNum + 1
        SetDefault(False)

        ' When yFuncTestAccount returns True, the stability, foundation and slab sections are not
        ' written, and the file is closed with its remaining fields unread.
        If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then

            WritePoleStability(FileNumber, 2, strPath)

            ' File flag: 1 means the foundation bearing section follows in the file.
            Input(FileNumber, nTP_Zhi)
            If nTP_Zhi = 1 Then
                SetHead_2(False)
                myResultBox.InsertLineString(Change2Num(nFileNum) & "、基础承载力计算", False)
                nFileNum = nFileNum + 1
                SetDefault(False)
                WriteBaseForce(FileNumber, strPath)
            End If

            ' Second file flag: 1 means slab strength follows. It is written by
            ' ComMB_Fun.y_WriteSlabQiangDu rather than by the local WriteSlabQiangDu.
            Input(FileNumber, nTP_Zhi)
            If nTP_Zhi = 1 Then
                SetHead_2(False)
                myResultBox.InsertLineString("", False)
                myResultBox.InsertLineString(Change2Num(nFileNum) & "、楼板强度的计算", False)
                nFileNum = nFileNum + 1
                SetDefault(False)
                ComMB_Fun.y_WriteSlabQiangDu(0, FileNumber, strPath)
            End If

            myResultBox = Nothing
        End If

        ' The file is closed only on this normal path through the method.
        FileClose(FileNumber)
    End Sub

    ''' <summary>
    ''' Reads the factor block from the file (a tag, the dead and live factors, and two steel
    ''' strengths). The geometry, material and load parameters are printed from the project input
    ''' through FindValue and getdata. Only the concentrated slab-load block at the end comes from
    ''' the file again.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)

        Dim str1 As String
        Dim fTemp As String = ""

        str1 = ""


        ' Tag field. It is read into fTemp only to advance past it; fTemp is reused below for the
        ' pole layout text.
        Input(nFileNum, fTemp)


        Input(nFileNum, fDeadL_XiShu)
        Input(nFileNum, fLiveL_XiShu)

        Input(nFileNum, fSteelStrLG)
        Input(nFileNum, fSteelStrHG)

        ' The first steel strength becomes the limit quoted in the longitudinal tube bending
        ' messages.
        fSteelT_Strength = fSteelStrLG

        ' Copies the factors to the shared globals that WriteLianLoad and WriteSlabQiangDu print.
        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu

        Dim myResultBox = frmTestMyControl.MyRechTxt1

        WriteT3("依据规范:", False)
        WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
        WriteZWL_U_D("《建筑工程轮扣式钢管脚手架安全技术规程》DB11/T 1871-2021", True, False)
        WriteZWL_U_D("《建筑结构可靠性设计统一标准》GB50068-2018", True, False)
        WriteZWL_U_D("《建筑施工脚手架安全技术统一标准》GB51210-2016", True, False)
        WriteZWL_U_D("《建筑结构荷载规范》GB50009-2012", True, False)
        WriteZWL_U_D("《钢结构设计标准》GB50017-2017", True, False)
        WriteZWL_U_D("《混凝土结构设计规范》GB50010-2010", True, False)
        WriteZWL_U_D("《建筑地基基础设计规范》GB50007-2011", True, False)

        WriteT3("计算参数:", False)

        str1 = "    "

        WriteZWL("混凝土梁和架体计算参数：", True, False)

        WriteZW_U_D(str1 & "梁截面宽度" & getdata(FindValue("BJLKBZ梁截面宽度", "")) & "m，", False, False)
        WriteZWL_U_D("截面高度" & getdata(FindValue("BJLKBZ梁截面高度", "")) & "m，", True, False)

        WriteZWL_U_D(str1 & "梁两侧楼板厚度" & getdata(FindValue("BJLKBZ梁两侧楼板厚度", "")) & "m。", True, False)

        WriteZWL_U_D(str1 & "梁底承重架支设方式：" & getdata(FindValue("BJLKBZ承重架支设方式数值", "")) & "，", True, False)

        ' fTemp is reused to hold the pole layout text, which is printed only when spacing is not
        ' set to automatic.
        fTemp = gstrLKBeamPole

        ' An exact text match on "软件自动调整" selects the uniform-layout sentence; any other setting
        ' prints the explicit spacing in angle brackets.
        If getdata(FindValue("BJLKBZ梁底增加承重杆间距调整", "")) = "软件自动调整" Then
            WriteZWL_U_D(str1 & "梁底按照均匀布置计算。", True, False)
        Else
            WriteZWL_U_D(str1 & "梁底承重杆按照布置间距<" & fTemp & ">计算。", True, False)
        End If

        WriteZW_U_D(str1 & "支撑架搭设高度" & getdata(FindValue("BJLKBZ脚手架搭设高度", "")) & "m，", False, False)
        WriteZW_U_D("架体纵向宽度" & getdata(FindValue("BJLKBZ脚手架纵向宽度", "")) & "m，", False, False)
        WriteZWL_U_D("横向宽度" & getdata(FindValue("BJLKBZ脚手架横向宽度", "")) & "m，", True, False)

        WriteZW_U_D(str1 & "立杆梁跨度方向间距" & getdata(FindValue("BJLKBZ立杆梁跨度方向间距数值", "")) & "m，", False, False)
        WriteZW_U_D("脚手架步距" & getdata(FindValue("BJLKBZ脚手架步距数值", "")) & "m，", False, False)
        WriteZWL_U_D("脚手架顶层步距" & getdata(FindValue("BJLKBZ脚手架顶层步距数值", "")) & "m。", True, False)

        WriteZW_U_D(str1 & "梁两侧板底立杆横向间距" & getdata(FindValue("BJLKBZ立杆板底横向间距数值", "")) & "m，", False, False)
        WriteZWL_U_D("纵向间距" & getdata(FindValue("BJLKBZ立杆板底纵向间距数值", "")) & "m。", True, False)

        WriteZW_U_D(str1 & "扫地杆高度" & getdata(FindValue("BJLKBZ扫地杆高度", "")) & "m，", False, False)
        WriteZWL_U_D("立杆顶端悬臂长度" & getdata(FindValue("BJLKBZ悬臂长度", "")) & "m。", True, False)

        WriteZWL_U_D(str1 & "顶托梁材料选择为" & getdata(FindValue("BJLKBZ顶托内托梁材料选择", "")) & "，", True, False)
        WriteZWL_U_D(str1 & "次龙骨材料选择为" & getdata(FindValue("BJLKBZ次龙骨材料选择", "")) & "，", True, False)

        WriteZW_U_D(str1 & "立杆钢管选择：" & "φ" & getdata(FindValue("BJLKBZ立杆钢管直径", "")) & "×" & getdata(FindValue("BJLKBZ立杆钢管壁厚", "")) & "mm,", False, False)
        WriteZWL_U_D("立杆钢管材质选用" & getdata(FindValue("BJLKBZ立杆钢管材质数值", "")) & "，", True, False)

        WriteZW_U_D(str1 & "水平杆钢管选择：" & "φ" & getdata(FindValue("BJLKBZ水平杆钢管直径", "")) & "×" & getdata(FindValue("BJLKBZ水平杆钢管壁厚", "")) & "mm,", False, False)
        WriteZWL_U_D("水平杆钢管材质选用" & getdata(FindValue("BJLKBZ水平杆钢管材质数值", "")) & "。", True, False)

        WriteZWL_U_D(str1 & "钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        WriteZWL("荷载计算参数：", True, False)

        WriteZW_U_D(str1 & "模板自重" & getdata(FindValue("BJLKBZ模板自重", "")) & "kN/m#2#，", False, False)
        WriteZW_U_D("混凝土和钢筋自重" & getdata(FindValue("BJLKBZ混凝土和钢筋自重", "")) & "kN/m#3#，", False, False)
        WriteZWL_U_D("施工均布荷载标准值" & getdata(FindValue("BJLKBZ施工均布荷载标准值", "")) & "kN/m#2#。", True, False)

        WriteZW_U_D(str1 & "钢管强度折减系数为" & getdata(FindValue("BJLKBZ钢管强度折减系数", "")) & "，", False, False)
        WriteZWL_U_D("结构重要性系数为" & getdata(FindValue("BJLKBZ结构重要性系数", "")) & "。", True, False)

        WriteZW_U_D(str1 & "面板厚度" & getdata(FindValue("BJLKBZ面板厚度", "")) & "mm，", False, False)
        WriteZW_U_D("剪切强度" & getdata(FindValue("BJLKBZ面板剪切强度", "")) & "N/mm#2#，", False, False)
        WriteZW_U_D("抗弯强度" & getdata(FindValue("BJLKBZ面板抗弯强度", "")) & "N/mm#2#，", False, False)
        WriteZWL_U_D("弹性模量" & getdata(FindValue("BJLKBZ面板弹性模量", "")) & "N/mm#2#。", True, False)

        ' Val of a missing entry gives 0, so wind is off unless the entry is exactly 1. The same
        ' value is stored in blnWind for WriteFrameStability.
        blnWind = Val(getdata(FindValue("BJLKBZ是否计算风载", "")))
        If Val(getdata(FindValue("BJLKBZ是否计算风载", ""))) = 1 Then
            WriteZW_U_D(str1 & "基本风压为" & getdata(FindValue("BJLKBZ基本风压", "")) & "kN/m#2#，", False, False)
            WriteZW_U_D("风荷载体型系数为" & getdata(FindValue("BJLKBZ风荷载体型系数", "")) & "，", False, False)
            WriteZWL_U_D("风荷载高度变化系数为" & getdata(FindValue("BJLKBZ风荷载高度变化系数", "")) & "。", True, False)
        End If

        ' These input flags only control which parameter lines appear here. Whether the foundation
        ' and slab sections themselves are printed is decided by separate flags in the file, which
        ' Write_Jing_Book reads later.
        If Val(getdata(FindValue("BJLKBZ支架是否算地基", ""))) = 1 Then

            WriteZWL("地基参数：", True, False)

            WriteZW_U_D(str1 & "地基承载力特征值为" & getdata(FindValue("BJLKBZ支架地基承载力标准值", "")) & "kN/m#2#，", False, False)
            WriteZW_U_D("基础底面面积为" & getdata(FindValue("BJLKBZ支架基础底面面积", "")) & "m#2#，", False, False)
            WriteZWL_U_D("地基承载力调整系数为" & getdata(FindValue("BJLKBZ支架脚手架地基承载力调整系数", "")) & "。", True, False)
        End If

        If Val(getdata(FindValue("BJLKBZ支架是否算楼板", ""))) = 1 Then

            WriteZWL("楼板强度计算参数：", True, False)

            ' The stored level is printed plus one, so a stored 0 appears as "1级钢筋" and a stored 2
            ' as "3级钢筋".
            WriteZWL_U_D(str1 & "钢筋级别:" & Val(getdata(FindValue("BJLKBZ钢筋级别", ""))) + 1 & "级钢筋", True, False)
            WriteZWL_U_D(str1 & "楼板的混凝土号:" & getdata(FindValue("BJLKBZ楼板的混凝土号", "")), True, False)

            WriteZWL_U_D(str1 & "每标准层施工天数:" & getdata(FindValue("BJLKBZ每标准层施工天数", "")) & "天", True, False)

            WriteZWL_U_D(str1 & "配筋率:" & getdata(FindValue("BJLKBZ每平方米楼板截面的钢筋面积", "")), True, False)
            WriteZWL_U_D(str1 & "楼板短边与长边比值:" & getdata(FindValue("BJLKBZ计算楼板的宽度", "")), True, False)
            WriteZWL_U_D(str1 & "计算楼板的厚度:" & getdata(FindValue("BJLKBZ计算楼板的厚度", "")) & "m", True, False)
            WriteZWL_U_D(str1 & "计算楼板的长边长度:" & getdata(FindValue("BJLKBZ计算楼板的跨度", "")) & "m", True, False)
        End If

        ' Dir returns an empty string when the elevation picture is absent, so the picture and its
        ' caption are skipped without error.
        If Dir(strWork & "yCAL_BEAM_H.WMF", FileAttribute.Normal) <> "" Then
            PowerBmp.Pow_InsertBmpFile(strWork & "yCAL_BEAM_H.WMF", 100, 100, True, False)

            myResultBox.InsertString("图  承插型轮扣式梁模板支撑架立面示意图", False)
            myResultBox.InsertLineString("", False)

            SetDefault(False)
        End If

        Dim nData As Integer
        Dim nData11, nData22, nData33, nData44, nData55 As Single

        ' All six fields are always read, whatever nData is, so the file position stays aligned
        ' for WriteBeamPlate. Only modes 1 (one side) and 2 (both sides) print anything.
        Input(nFileNum, nData)
        Input(nFileNum, nData11)
        Input(nFileNum, nData22)
        Input(nFileNum, nData33)
        Input(nFileNum, nData44)
        Input(nFileNum, nData55)
        If nData = 1 Or nData = 2 Then
            If nData = 1 Then   '等于1的时候为部分布荷载方式
                WriteS_U_D("梁单侧部分楼板混凝土荷载以集中力方式向下传递。", True, False)
            End If

            If nData = 2 Then
                WriteS_U_D("梁两侧部分楼板混凝土荷载以集中力方式向下传递。", True, False)
            End If

            myResultBox.InsertString("集中力大小为 F = ", False)
            ' Prints F = γG×a×b×c×d with the four factors and the result taken from the file. For
            ' example, 1.30×0.120×25.100×0.900×0.600 would show the file's result, 2.114 kN;
            ' nothing is recomputed here.
            WriteS_U_D(Format(fDeadL_XiShu, "###0.00") & "×" & Format(nData11, "###0.000") & "×" & Format(nData22, "###0.000") & "×" & Format(nData33, "###0.000") & "×", False, False)

            WriteS_U_D(Format(nData44, "###0.000") & "=" & Format(nData55, "###0.000") & "kN。", True, False)
        End If

        myResultBox = Nothing

    End Sub

    ''' <summary>
    ''' Prints the static and live standard loads on one pole with their components, then the axial
    ''' design formula N = γG·NG + γQ·NQ. Every number comes from the file; this method only
    ''' arranges them as formulas.
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim str As String = ""

        Dim fS_Length, fS_Width, fS_Height As Single

        Dim fS_Count1, fS_Count2, fS_Equip As Single
        Dim nTP As Integer

        ' Section tag. It is read only to move past it.
        Input(nFileNum, str)

        Dim myResultBox = frmTestMyControl.MyRechTxt1

        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
        myResultBox.InsertLineString("", False)

        SetBlackBold(False)
        myResultBox.InsertString("1.静荷载标准值包括以下内容：", False)
        myResultBox.InsertLineString("", False)

        myResultBox.InsertLineString("", False)

        SetDefault(False)

        ' NG1 block: two factors and their product, three fields in all.
        Input(nFileNum, fS_Length)
        Input(nFileNum, fS_Width)
        Input(nFileNum, fS_Count2)
        myResultBox.InsertString("(1)脚手架钢管的自重(kN)：", False)
        myResultBox.InsertLineString("", False)
        WriteSpace(12, False)
        myResultBox.InsertString("N", False)
        WriteDownNote("G1", False)
        myResultBox.InsertString(" = " & Format(fS_Length, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fS_Width, "###0.000"), False)
        myResultBox.InsertString("=" & Format(fS_Count2, "###0.000") & "kN", False)
        myResultBox.InsertLineString("", False)

        myResultBox.InsertString("钢管的自重根据脚手架组成自动计算。", False)
        myResultBox.InsertLineString("", False)

        ' Branch on nMark_SB. The layout for 1 reads 4+5+1+5 = 15 further fields, and the other
        ' layout reads 16, so the file must have been written for the same setting.
        If nMark_SB = 1 Then
            Input(nFileNum, fS_Length)
            Input(nFileNum, fS_Width)
            Input(nFileNum, fS_Height)
            Input(nFileNum, fS_Count2)
            myResultBox.InsertString("(2)模板的自重(kN)：", False)
            myResultBox.InsertLineString("", False)

            WriteSpace(12, False)
            myResultBox.InsertString("N", False)
            WriteDownNote("G2", False)
            myResultBox.InsertString(" = " & Format(fS_Length, "###0.000") & "×", False)
            myResultBox.InsertString(Format(fS_Width, "###0.000") & "×", False)
            myResultBox.InsertString(Format(fS_Height, "###0.000"), False)

            myResultBox.InsertString("=" & Format(fS_Count2, "###0.000") & "kN", False)
            myResultBox.InsertLineString("", False)

            ' With nMark_nTypeYG = 2, the five slab fields are still read but not printed, which
            ' keeps the file position the same in both branches. The first of them is kept as
            ' fS_Equip, the equipment term added into the live load below.
            If nMark_nTypeYG = 2 Then
                Input(nFileNum, fS_Length)
                Input(nFileNum, fS_Width)
                Input(nFileNum, fS_Height)
                Input(nFileNum, fS_Count1)
                Input(nFileNum, fS_Count2)

                fS_Equip = fS_Length

            Else
                Input(nFileNum, fS_Length)
                Input(nFileNum, fS_Width)
                Input(nFileNum, fS_Height)
                Input(nFileNum, fS_Count1)
                Input(nFileNum, fS_Count2)
                myResultBox.InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
                myResultBox.InsertLineString("", False)

                WriteSpace(12, False)
                myResultBox.InsertString("N", False)
                WriteDownNote("G3", False)
                myResultBox.InsertString(" = " & Format(fS_Length, "###0.000") & "×", False)
                myResultBox.InsertString(Format(fS_Width, "###0.000") & "×", False)
                myResultBox.InsertString(Format(fS_Height, "###0.000") & "×", False)
                myResultBox.InsertString(Format(fS_Count1, "###0.000"), False)
                myResultBox.InsertString("=" & Format(fS_Count2, "###0.000") & "kN", False)
                myResultBox.InsertLineString("", False)
            End If

            myResultBox.InsertLineString("", False)

            ' Total static standard load, taken as written in the file. The factor wording printed
            ' next does not change the number.
            Input(nFileNum, fS_Count2)

            ' Only the wording changes here. Under nMark_GuiFan = 3 the text shows the 0.9 factor
            ' applied to the sum.
            If nMark_GuiFan = 3 Then
                myResultBox.InsertString("考虑0.9的结构重要系数，经计算得到静荷载标准值 N", False)
                WriteDownNote("G", False)
                myResultBox.InsertString(" = 0.9×(N", False)
            Else
                myResultBox.InsertString("经计算得到，静荷载标准值 N", False)
                WriteDownNote("G", False)
                myResultBox.InsertString(" = (N", False)
            End If

            WriteDownNote("G1", False)
            myResultBox.InsertString("+N", False)
            WriteDownNote("G2", False)
            ' NG3 is left out of the printed sum when the slab self-weight line was not printed
            ' above.
            If nMark_nTypeYG <> 2 Then
                myResultBox.InsertString("+N", False)
                WriteDownNote("G3", False)

            End If
            myResultBox.InsertString(") = " & Format(fS_Count2, "###0.000") & "kN。", False)
            myResultBox.InsertLineString("", False)

            SetBlackBold(False)
            If nMark_nTypeYG = 2 Then
                myResultBox.InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。", False)
            Else
                myResultBox.InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
            End If

            myResultBox.InsertLineString("", False)
            SetDefault(False)

            ' Live-load fields: the printed formula is (a + b [+ equipment]) × c × d = result. The
            ' equipment term is inserted only when nMark_nTypeYG = 2.
            Input(nFileNum, fS_Length)
            Input(nFileNum, fS_Width)
            Input(nFileNum, fS_Height)
            Input(nFileNum, fS_Count1)
            Input(nFileNum, fS_Count2)

            If nMark_GuiFan = 3 Then
                myResultBox.InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N", False)
                WriteDownNote("Q", False)
                myResultBox.InsertString(" = 0.9×(" & Format(fS_Length, "###0.000") & "+", False)
            Else
                myResultBox.InsertString("经计算得到，活荷载标准值 N", False)
                WriteDownNote("Q", False)
                myResultBox.InsertString(" = (" & Format(fS_Length, "###0.000") & "+", False)
            End If

            If nMark_nTypeYG = 2 Then
                myResultBox.InsertString(Format(fS_Width, "###0.000") & "+" & Format(fS_Equip, "###0.000") & ")×", False)
            Else
                myResultBox.InsertString(Format(fS_Width, "###0.000") & ")×", False)
            End If

            myResultBox.InsertString(Format(fS_Height, "###0.000") & "×", False)
            myResultBox.InsertString(Format(fS_Count1, "###0.000"), False)
            myResultBox.InsertString("=" & Format(fS_Count2, "###0.000") & "kN", False)
            myResultBox.InsertLineString("", False)
        Else

            ' Layout for scaffold platforms: railing, plank and stacked loads, each printed as a
            ' product followed by the file's result.
            Input(nFileNum, fS_Length)
            Input(nFileNum, fS_Width)
            Input(nFileNum, fS_Count2)
            myResultBox.InsertString("(2)栏杆的自重(kN)：", False)
            myResultBox.InsertLineString("", False)

            WriteSpace(12, False)
            myResultBox.InsertString("N", False)
            WriteDownNote("G2", False)
            myResultBox.InsertString(" = " & Format(fS_Length, "###0.000") & "×", False)
            myResultBox.InsertString(Format(fS_Width, "###0.000"), False)
            myResultBox.InsertString("=" & Format(fS_Count2, "###0.000") & "kN", False)
            myResultBox.InsertLineString("", False)

            Input(nFileNum, fS_Length)
            Input(nFileNum, fS_Width)
            Input(nFileNum, fS_Height)
            Input(nFileNum, fS_Count2)
            myResultBox.InsertString("(3)脚手板自重(kN)：", False)
            myResultBox.InsertLineString("", False)

            WriteSpace(12, False)
            myResultBox.InsertString("N", False)
            WriteDownNote("G3", False)
            myResultBox.InsertString(" = " & Format(fS_Length, "###0.000") & "×", False)
            myResultBox.InsertString(Format(fS_Width, "###0.000") & "×", False)
            myResultBox.InsertString(Format(fS_Height, "###0.000"), False)
            myResultBox.InsertString("=" & Format(fS_Count2, "###0.000") & "kN", False)
            myResultBox.InsertLineString("", False)

            Input(nFileNum, fS_Length)
            Input(nFileNum, fS_Width)
            Input(nFileNum, fS_Height)
            Input(nFileNum, fS_Count2)
            myResultBox.InsertString("(4)堆放荷载(kN)：", False)
            myResultBox.InsertLineString("", False)
            WriteSpace(12, False)
            myResultBox.InsertString("N", False)
            WriteDownNote("G4", False)
            myResultBox.InsertString(" = " & Format(fS_Length, "###0.000") & "×", False)
            myResultBox.InsertString(Format(fS_Width, "###0.000") & "×", False)
            myResultBox.InsertString(Format(fS_Height, "###0.000"), False)
            myResultBox.InsertString("=" & Format(fS_Count2, "###0.000") & "kN", False)
            myResultBox.InsertLineString("", False)

            ' Sum of the four static items as written in the file.
            Input(nFileNum, fS_Count2)

            myResultBox.InsertString("经计算得到，静荷载标准值 N", False)
            WriteDownNote("G", False)
            myResultBox.InsertString(" = N", False)
            WriteDownNote("G1", False)
            myResultBox.InsertString("+N", False)
            WriteDownNote("G2", False)
            myResultBox.InsertString("+N", False)
            WriteDownNote("G3", False)
            myResultBox.InsertString("+N", False)
            WriteDownNote("G4", False)
            myResultBox.InsertString(" = " & Format(fS_Count2, "###0.000") & "kN。", False)
            myResultBox.InsertLineString("", False)

            myResultBox.InsertLineString("", False)

            SetBlackBold(False)
            myResultBox.InsertString("2.活荷载为施工荷载标准值产生的荷载。", False)
            myResultBox.InsertLineString("", False)
            SetDefault(False)

            Input(nFileNum, fS_Length)
            Input(nFileNum, fS_Width)
            Input(nFileNum, fS_Height)
            Input(nFileNum, fS_Count2)


            myResultBox.InsertString("经计算得到，活荷载标准值 N", False)
            WriteDownNote("Q", False)
            myResultBox.InsertString(" = " & Format(fS_Length, "###0.000") & "×", False)
            myResultBox.InsertString(Format(fS_Width, "###0.000") & "×", False)
            myResultBox.InsertString(Format(fS_Height, "###0.000"), False)
            myResultBox.InsertString("=" & Format(fS_Count2, "###0.000") & "kN", False)
            myResultBox.InsertLineString("", False)

        End If

        ' Two trailing fields are read and discarded so that the next section starts at the right
        ' place.
        Input(nFileNum, nTP)
        Input(nFileNum, nTP)

        SetBlackBold(False)
        myResultBox.InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
        myResultBox.InsertLineString("", False)

        SetDefault(False)
        ' Shows the combination only, with the factors read in WriteBasicValue; no value is
        ' computed here.
        myResultBox.InsertString("                 N = ", False)
        myResultBox.InsertString(Format(fDeadL_XiShu, "###0.00") & "N", False)
        WriteDownNote("G", False)
        myResultBox.InsertString(" + ", False)
        myResultBox.InsertString(Format(fLiveL_XiShu, "###0.00") & "N", False)
        WriteDownNote("Q", False)
        myResultBox.InsertLineString("", False)

        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)

        myResultBox = Nothing

    End Sub

    ''' <summary>
    ''' Chooses the joist and top-beam writeup by the support type code. Each branch calls ComMB_Fun
    ''' with a factor of 1 and False as the last argument, unlike the joist path in Write_Jing_Book.
    ''' </summary>
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, ByVal strPath As String)

        Dim str As String = ""

        Input(nFileNum, str)

        Dim myResultBox = frmTestMyControl.MyRechTxt1

        ' Code 7: the local load breakdown, then the joist block (3) and the top-beam block (1).
        If nTP_Zhi = 7 Then

            SetBlackBold(False)

            myResultBox.InsertString("（一）梁底木方计算", False)
            myResultBox.InsertLineString("", False)

            SetDefault(False)

            Write_MB_ProduceA(nFileNum, strWork)


            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)

            SetBlackBold(False)

            myResultBox.InsertString("（二）梁底顶托梁计算", False)
            myResultBox.InsertLineString("", False)

            SetDefault(False)

            ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1, False)


        ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then

            ' Codes up to 3, and code 8: a single joist block (4) with no separate load breakdown.
            SetBlackBold(False)

            myResultBox.InsertString("（一）梁底木方计算", False)
            myResultBox.InsertLineString("", False)

            SetDefault(False)

            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
        ElseIf nTP_Zhi = 9 Then
            SetBlackBold(False)

            myResultBox.InsertString("（一）上层木方计算", False)
            myResultBox.InsertLineString("", False)

            SetDefault(False)

            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)

            SetBlackBold(False)

            myResultBox.InsertString("（二）下层木方计算", False)
            myResultBox.InsertLineString("", False)

            SetDefault(False)

            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
        ElseIf nTP_Zhi = 6 Then
            SetBlackBold(False)

            myResultBox.InsertString("（一）梁底顶托梁计算", False)
            myResultBox.InsertLineString("", False)

            SetDefault(False)

            ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, 1, False)
        End If

        ' Codes 4, 5 and any code above 9 match no branch, so only the tag string is consumed.
        myResultBox = Nothing

    End Sub

    ''' <summary>
    ''' Writes the check of the double channel-steel support beam resting on the connection plates.
    ''' It reads the section name and ten numbers, in the order E, D, B, F, G, C, A, H, I, Z3, and
    ''' then two pass flags. fE, fA and fI are read only to keep the file position.
    ''' </summary>
    Private Sub WriteCaoGangTuoBeam(ByVal nFileNum As Integer, ByVal nType As Integer, ByVal strPath As String)
        Dim fB As Single
        Dim fC As Single
        Dim fD As Single
        Dim fE As Single
        Dim fF As Single
        Dim fA As Single
        Dim fG As Single
        Dim fH As Single
        Dim fI As Single
        Dim fZ3 As Single
        Dim nResult As Integer
        Dim myStr As String = ""

        Dim myResultBox = frmTestMyControl.MyRechTxt1

        Input(nFileNum, myStr)
        Input(nFileNum, fE)
        Input(nFileNum, fD)
        Input(nFileNum, fB)
        Input(nFileNum, fF)
        Input(nFileNum, fG)
        Input(nFileNum, fC)
        Input(nFileNum, fA)
        Input(nFileNum, fH)
        Input(nFileNum, fI)
        Input(nFileNum, fZ3)

        myResultBox.InsertLineString("盘扣式模板支架可采用双槽钢搁置在连接盘上作为支撑模板面板及楞木的托梁。", False)

        myResultBox.InsertLineString("双槽钢型钢类型选择为" & myStr, False)

        WriteT3("1、双槽钢托梁受弯承载力计算", False)

        myResultBox.InsertLineString("双槽钢水平杆上的弯矩按下式计算：", False)

        myResultBox.InsertLineString("    M = F×c", False)
        myResultBox.InsertLineString("式中：M－双槽钢弯矩；", False)
        myResultBox.InsertLineString("　　：F－单根双槽钢托梁承担的竖向荷载一半；", False)
        myResultBox.InsertLineString("　　：c－模板木楞梁至双槽钢托梁端部水平距离。", False)

        myResultBox.InsertLineString("双槽钢托梁的受弯承载力应满足：", False)
        myResultBox.InsertLineString("    M / W < f", False)
        myResultBox.InsertLineString("式中：W－双槽钢的截面模量;", False)
        myResultBox.InsertLineString("     f－钢材强度取215N/mm2。", False)
        myResultBox.InsertLineString("", False)
        ' M = F×c, with F from fD, c from fB and the file's result fF.
        myResultBox.InsertLineString("      M=" & Format(fD, "###0.00") & "×" & Format(fB, "###0.00") & "=" & Format(fF, "###0.00") & " kN.m", False)


        ' The ×1000 turns kN·m over cm³ into N/mm². For example, 2.00 kN·m over W = 20.00 cm³
        ' gives 100.00 N/mm², which is shown as the file's fG.
        myResultBox.InsertLineString("      M / W = " & Format(fF, "###0.00") & "/" & Format(fH, "###0.00") & "×1000 = " & Format(fG, "###0.00") & "N/mm2", False)

        Input(nFileNum, nResult)

        ' A flag of 1 means pass. Any other value prints the failure and clears gblnOpt.
        If nResult = 1 Then
            WriteW("双槽钢托梁受弯强度　M / W <  f，满足要求!", True, True, False)
        Else
            WriteW("双槽钢托梁受弯强度　M / W >  f，不满足要求!", False, True, True)
            gblnOpt = False
        End If

        WriteT3("2、双槽钢托梁挠度计算", False)

        myResultBox.InsertLineString("双槽钢托梁的挠度应符合下式规定：", False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\pk_v.BMP", 100, 100, True, False)

        myResultBox.InsertLineString(" 经计算　Vmax = " & Format(fZ3, "###0.00") & "mm", False)

        Input(nFileNum, nResult)

        If nResult = 1 Then
            ' The deflection limit is printed as the span in mm over 150 and 10 mm. fC is in
            ' metres, so 0.90 shows as "900/150".
            WriteW("双槽钢托梁挠度　Vmax <  [v]=" & Format(fC * 1000, "###0") & "/150和10mm，满足要求!", True, True, False)
        Else
            WriteW("双槽钢托梁挠度　Vmax >  [v]=" & Format(fC * 1000, "###0") & "/150和10mm，不满足要求!", False, True, True)
            gblnOpt = False
        End If

        myResultBox = Nothing
    End Sub

    ''' <summary>
    ''' Prints the loads on the poles shared by beam and slab and the clamp slip check. The left and
    ''' right totals and the slab share come from the file. Only n×N&amp;L0&amp;, n×N&amp;R0&amp;
    ''' and the maxima are computed here.
    ''' </summary>
    Private Sub WriteBeamSlabPoleCalculation(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim myStr As String = ""
        Dim fL1, fB1, fN0, fN1, fN2, fNm As Single

        Dim fP1, fP2, fP3, fP4, fP5, fP6, fP7 As Single
        Dim fs1, fs2, fs3, fs4, fs5 As Single
        Dim nRod_Total, nMark_Buzhu As Integer

        Input(nFileNum, myStr)

        Dim myResultBox = frmTestMyControl.MyRechTxt1

        ' By where they are printed: fL1 is the left per-pole beam reaction, fB1 the right one,
        ' and fN0 the slab share on each side pole.
        Input(nFileNum, fL1)
        Input(nFileNum, fB1)
        Input(nFileNum, fN0)

        Input(nFileNum, fP1)
        Input(nFileNum, fP2)
        Input(nFileNum, fP3)
        Input(nFileNum, fP4)
        Input(nFileNum, fP5)
        Input(nFileNum, fP6)
        Input(nFileNum, fP7)
        Input(nFileNum, fs1)

        Input(nFileNum, fs2)
        Input(nFileNum, fs3)

        ' Replaces the spacing-based estimate with the n stored in the file. This value is the one
        ' used for every product below.
        Input(nFileNum, nnTimes)
        ' fs1 is read a second time. The N0 formula printed below shows this later value.
        Input(nFileNum, fs1)
        Input(nFileNum, fN1)
        Input(nFileNum, fN2)
        Input(nFileNum, fs4)

        ' nRod_Total, fs4 and fs5 are read only so that the file stays aligned; they are not
        ' printed.
        Input(nFileNum, nRod_Total)
        Input(nFileNum, nMark_Buzhu)
        Input(nFileNum, fNm)
        Input(nFileNum, fs5)

        WriteZWL_U_D("(1)梁板共用立杆荷载计算 ", True, False)

        WriteZWL_U_D("梁两侧梁板共用立杆承受楼板荷载计算： ", True, False)

        ' Prints N0 = P1×(P2×(P4+P5×P7)+P3×P6)×(s1+s2/2)×s3 in fixed-point format, ending with the
        ' file's fN0. The &…& pairs wrap subscript text such as N&0&, as elsewhere in this class.
        WriteZWL_U_D(String.Format("N&0& = {0:f}×({1:f}×({2:f}+{3:f}×{4:f})+{5:f}×{6:f})×({7:f}+{8:f}/2)×{9:f} = {10:f} kN", fP1, fP2, fP4, fP5, fP7, fP3, fP6, fs1, fs2, fs3, fN0), True, False)
        ' N&L& is computed here as nnTimes×fL1; for example, 2×3.456 prints 6.91. N1 itself is
        ' printed from the file, not recomputed from this sum.
        WriteZWL_U_D("左侧立杆承受梁端荷载为 N&L& = n×N&L0& = " & Format(nnTimes, "###0") & "×" & Format(fL1, "###0.000") & "=" & Format(nnTimes * fL1, "###0.00") & "kN", True, False)
        WriteZWL_U_D("左侧立杆承受总荷载为 N&1& = N&L&+N&0& = " & Format(nnTimes * fL1, "###0.00") & "+" & Format(fN0, "###0.00") & "=" & Format(fN1, "###0.00") & "kN", True, False)

        WriteZWL_U_D("", True, False)

        WriteZWL_U_D("右侧立杆承受梁端荷载为 N&R& = n×N&R0& = " & Format(nnTimes, "###0") & "×" & Format(fB1, "###0.000") & "=" & Format(nnTimes * fB1, "###0.00") & "kN", True, False)
        WriteZWL_U_D("右侧立杆承受总荷载为 N&2& = N&R&+N&0& = " & Format(nnTimes * fB1, "###0.00") & "+" & Format(fN0, "###0.00") & "=" & Format(fN2, "###0.00") & "kN", True, False)

        Dim fTemp As Single
        ' With more than two beam-bottom poles, the maximum also covers the middle poles' load
        ' fNm. For example, max(11.10, 12.30, 10.50) = 12.30.
        If nMark_Buzhu > 2 Then
            fTemp = Max(Max(fN1, fN2), fNm)
            WriteZWL_U_D("梁底立杆受力最大值为 N&m& = " & Format(fNm, "###0.00") & "kN", True, False)
            WriteZWL_U_D("梁两侧及梁底立杆受力最大值为 N&max& = max(N&1&,N&m&,N&2&) = " & Format(fTemp, "###0.00") & "kN", True, False)
        Else
            fTemp = Max(fN1, fN2)
            WriteZWL_U_D("梁两侧立杆受力最大值为 N&max& = max(N&1&,N&2&) = " & Format(fTemp, "###0.00") & "kN", True, False)
        End If

        WriteZWL_U_D("(2)扣件抗滑力计算 ", True, False)

        myResultBox.InsertLineString("龙骨与梁两侧立杆连接时，扣件的抗滑承载力按照下式计算:", False)
        WriteSpace(32, False)
        WriteZWL_U_D("R ≤ R&c&", True, False)
        WriteZWL_U_D("其中  R&c& —— 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；", True, False)
        WriteZWL_U_D("     R —— 龙骨传给两侧共用立杆的竖向作用力设计值。", True, False)

        ' The slip load R is the larger of the two beam-end loads, recomputed from n and the
        ' reactions.
        fTemp = Max(nnTimes * fL1, nnTimes * fB1)

        WriteZWL_U_D("荷载的计算值  R = max(N&L&,N&R&) = max(" & Format(nnTimes * fL1, "###0.00") & "," & Format(nnTimes * fB1, "###0.00") & ") = " & Format(fTemp, "###0.00") & "kN", True, False)

        ' The bounds are inclusive. Up to 8.0 kN passes with a single clamp, up to 12.0 kN passes
        ' with a double clamp (for example, 9.5 kN), and above 12.0 kN fails and clears gblnOpt.
        If fTemp <= 8.0 Then
            WriteW("采用单扣件，抗滑承载力的设计计算满足要求!", True, True, False)
        Else
            If fTemp <= 12.0 Then
                WriteW("单扣件抗滑承载力的设计计算不满足要求,采用双扣件满足抗滑承载力要求!", True, True, False)
            Else
                WriteW("双扣件抗滑承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
        End If


        WriteZWL_U_D("", True, False)

        SetDefault(False)
        WriteZWL_U_D("当直角扣件的拧紧力矩达40--65N.m时,试验表明:单扣件在12kN的荷载下会滑动,其抗滑承载力可取8.0kN.", True, False)
        myResultBox = Nothing
    End Sub

    ''' <summary>
    ''' Writes the pole slenderness check and the stability checks without and with wind. It reads
    ''' three field groups in a fixed order; the printed stresses and φ come from the file, and only
    ''' the unit conversions shown in the formulas are done here.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim fH, fL0, fL1, fL2, fL3, fS2 As Single
        Dim fT1, fu, fA, fB, fB1, fArea, fA0, fK0, N1T, N2T, N11T, F_Angle, W_Angle As Single
        Dim myStr As String = ""

        Dim fZ1, fZ3, fKZI As Single
        Dim M_w, N_w As Single
        Dim fP5, fP6 As Single
        Dim myTemp As Integer

        Dim fC As Single

        Dim nWi, nZ2, nZCount As Integer
        Dim myResultBox As MyRechTxt2

        Input(nFileNum, myStr)

        If 0 And (Not myStr = "Pole_Result:") Then
            MsgBox("立杆计算结果参数传输出错！")
            Exit Sub
        End If

        myResultBox = frmTestMyControl.MyRechTxt1

        ' The first group is nWi, wind pressure, h, two angles, l0, h again, a0 and k0. The second
        ' read into fB overwrites the first, and that value is the step printed as h.
        Input(nFileNum, nWi)
        Input(nFileNum, fL1)
        Input(nFileNum, fB)
        Input(nFileNum, F_Angle)
        Input(nFileNum, W_Angle)
        Input(nFileNum, fL0)
        Input(nFileNum, fB)
        Input(nFileNum, fA0)
        Input(nFileNum, fK0)

        WriteZWL_U_D("立杆计算长度：  l&0& = k&0&μ(h+2a&0&)", True, False)
        WriteZWL_U_D("      k&0& —— 立杆计算长度附加系数，取 1.155", True, False)
        WriteZWL_U_D("      μ —— 立杆计算长度系数，取 1.1", True, False)
        WriteZWL_U_D("      a&0& —— 立杆伸出顶层水平杆长度，按650mm取值；当a&0&=200mm时，取a&0&=650mm时取值", True, False)
        WriteZWL_U_D("               对应承载力的1.2倍；当 200mm<a0<650mm 时，承载力可按线性插入", True, False)

        ' For example, h = 1.50 gives l0 = 1.155×1.1×(1.50+1.30) = 3.557 m. The printed l0 is the
        ' file's fL0.
        WriteZWL_U_D("经计算得：l&0& = 1.155×1.1×（" & Format(fB, "###0.00") & "+2×0.65）= " & Format(fL0, "###0.000"), True, False)
        WriteZWL_U_D("根据规范规定：", True, False)
        WriteZWL_U_D("立杆计算长度计算时，a可按0.65m取值，再根据实际a值采用承载力线性插值得到。", True, False)
        ' The interpolation gives 1.2 at a0 = 0.2 m and 1.0 at a0 = 0.65 m. For example, a0 = 0.50
        ' gives −0.444×0.30+1.2 = 1.07.
        WriteZWL_U_D("承载力线性插值系数 k0 = (1.0-1.2)/(0.65-0.2) × (" & Format(fA0, "###0.00") & "-0.2) + 1.2 =" & Format(fK0, "###0.00"), True, False)

        ' Second group: the support reaction N1T, the factored self-weight N11T, the total N2T, i,
        ' A, W, [f] and λ.
        Input(nFileNum, N1T)
        Input(nFileNum, N11T)
        Input(nFileNum, N2T)
        Input(nFileNum, fS2)
        Input(nFileNum, fArea)
        Input(nFileNum, fu)
        Input(nFileNum, fC)
        Input(nFileNum, fT1)
        WriteZWL_U_D("验算立杆长细比：l&0& = h = " & Format(fB, "###0.00") & "m；", True, False)
        ' h in m is converted to mm and i in cm to mm. For example, 1500/15.9 = 94.34 is compared
        ' with 180.
        WriteZWL_U_D("     λ=l&0&/i=" & Format(fB * 1000, "###0") & "/" & Format(fS2 * 10, "###0.0") & "=" & Format(fT1, "###0.000"), True, False)

        ' λ ≤ 180 passes, so 180 itself passes.
        If fT1 <= 180 Then
            WriteW("     长细比验算 λ < 180,满足要求!", True, True, False)
        Else
            WriteW("     长细比验算 λ > 180,,不满足要求，建议减小步距或调整立杆钢管类型!", False, True, True)
            gblnOpt = False
        End If

        myResultBox.InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.BMP", 100, 100, True, False)
        SetDefault(False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
        myResultBox.InsertLineString("", False)
        WriteSpace(16, False)
        myResultBox.InsertString("最大支座反力 N", False)
        WriteDownNote("1", False)
        myResultBox.InsertString("=" & Format(N1T, "###0.00") & "kN (已经包括组合系数)", False)
        myResultBox.InsertLineString("", False)
        WriteSpace(16, False)
        myResultBox.InsertString("脚手架钢管的自重 N", False)
        WriteDownNote("2", False)
        myResultBox.InsertString(" = ", False)
        myResultBox.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        ' The unfactored self-weight is recovered by dividing by γG. A zero dead-load factor makes
        ' this quotient non-finite.
        myResultBox.InsertString(Format(N11T / fDeadL_XiShu, "###0.000"), False)
        myResultBox.InsertString("=" & Format(N11T, "###0.000") & "kN", False)
        myResultBox.InsertLineString("", False)
        WriteSpace(16, False)
        myResultBox.InsertString(" N = " & Format(N1T, "###0.000"), False)
        myResultBox.InsertString("+" & Format(N11T, "###0.000"), False)
        myResultBox.InsertString("=" & Format(N2T, "###0.000") & "kN", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        myResultBox.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        myResultBox.InsertString("/i 查表得到；", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fS2, "###0.00"), False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("      A", False)
        myResultBox.InsertString(" —— 立杆净截面面积 (cm", False)
        WriteUpNote("2", False)
        myResultBox.InsertString(")； A", False)
        myResultBox.InsertString(" = " & Format(fArea, "###0.00"), False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("      W —— 立杆净截面抵抗矩(cm", False)
        WriteUpNote("3", False)
        myResultBox.InsertString(")；W = " & Format(fu, "###0.00"), False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        myResultBox.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        myResultBox.InsertString(")；", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        myResultBox.InsertString("[f] = " & Format(fC, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        myResultBox.InsertString("；", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("      l", False)
        WriteDownNote("0", False)
        myResultBox.InsertString(" —— 计算长度 (m)；", False)
        myResultBox.InsertLineString("", False)

        ' λ and φ for the calculated length l0, both taken from the file.
        Input(nFileNum, fT1)
        Input(nFileNum, fB1)
        WriteZWL_U_D("立杆稳定性验算：l&0&=" & Format(fL0, "###0.000") & "m；", True, False)
        WriteZWL_U_D("     λ=l&0&/i=" & Format(fL0 * 1000, "###0") & "/" & Format(fS2 * 10, "###0.0") & "=" & Format(fT1, "###0.000"), True, False)
        WriteZWL_U_D("     查规范附表可得 φ=" & Format(fB1, "###0.000"), True, False)


        Input(nFileNum, fC)
        Input(nFileNum, myTemp)

        WriteZWL_U_D("根据承载力线性插值得到:", True, False)
        ' σ = factor×N/(φA)/k0, with N converted from kN to N (×1000) and A from cm² to mm²
        ' (×100). For example, 1.00×12000/(0.588×424)/1.07 = 44.98 N/mm². A is printed without a
        ' format mask.
        WriteZWL_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(N2T * 1000, "###0") & "/(" & Format(fB1, "###0.000") & "×" & CType(fArea * 100, String) & ")/" & Format(fK0, "###0.00") & " = " & Format(fC, "###0.000") & "N/mm#2#", True, False)

        ' A flag of 1 means pass; otherwise gblnOpt is cleared.
        If myTemp = 1 Then
            WriteW("     不考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("     不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
            gblnOpt = False
        End If


        SetDefault(False)
        myResultBox.InsertLineString("", False)
        WriteZWL_U_D("考虑风荷载时,立杆的稳定性计算公式为：", True, False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteZWL_U_D("其中  N —— 立杆轴力设计值(kN)", True, False)
        WriteZWL_U_D("      φ—— 轴心受压立杆的稳定系数,由长细比 λ=l&0&/i 查表得到；", True, False)
        WriteZWL_U_D("      A—— 立杆净截面面积 (cm#2#)； A = " & Format(fArea, "###0.00"), True, False)
        WriteZWL_U_D("      W—— 立杆净截面抵抗矩(cm#3#)；W = " & Format(fu, "###0.00"), True, False)
        WriteZWL_U_D("      M—— 立杆弯矩设计值；", True, False)
        WriteZWL_U_D("      λ—— 计算长细比，λ = l&0&/i；", True, False)
        WriteZWL_U_D("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fS2, "###0.00"), True, False)

        ' Wind group: Wk first, then w0, μz and μs. The printed order is μz×μs×w0 = Wk.
        Input(nFileNum, fH)
        Input(nFileNum, fL1)
        Input(nFileNum, fL2)
        Input(nFileNum, fL3)

        WriteZW_U_D("风荷载标准值：W&k&=u&z&×u&s&×w&0& = " & Format(fL2, "###0.000") & "×" & Format(fL3, "###0.000") & "×" & Format(fL1, "###0.000"), False, False)
        WriteZWL_U_D("=" & Format(fH, "###0.000") & "kN/m#2#", True, False)

        ' M&w& = γQ×0.6×a×b×c²/10, with the three factors and the result fKZI from the file.
        Input(nFileNum, fKZI)
        Input(nFileNum, fA)
        Input(nFileNum, fB)
        Input(nFileNum, fC)
        myResultBox.InsertString("风荷载产生的弯矩 M", False)
        WriteDownNote("w", False)
        myResultBox.InsertString("=" & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(fA, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fB, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fC, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fC, "###0.000") & "/10=", False)

        myResultBox.InsertString(Format(fKZI, "###0.000") & "kN.m；", False)
        myResultBox.InsertLineString("", False)
        WriteZWL_U_D("风荷载设计值产生的立杆段轴力 N&wk&计算公式", True, False)
        WriteZWL_U_D("                 N&wk& = n&wa&W&k&l&a&H#2#/2B", True, False)
        WriteZWL_U_D("其中  B —— 模板支撑架横向宽度(m)；", True, False)
        WriteZWL_U_D("      n&wa& —— 模板支撑架单元框架纵向跨数；", True, False)
        ' N&wk& = n&wa&×Wk×l&a&×H²/(2B). For example, 5×0.300×0.900×6.000²/(2×10.000) = 2.430 kN.
        ' nZ2 is read but not printed.
        Input(nFileNum, fZ1)
        Input(nFileNum, nZCount)
        Input(nFileNum, fA)
        Input(nFileNum, fB)
        Input(nFileNum, fC)
        Input(nFileNum, nZ2)
        Input(nFileNum, fZ3)

        WriteSpace(16, False)
        WriteZWL_U_D("N&wk& = " & Format(nZCount, "###0") & "×" & Format(fA, "###0.000") & "×" & Format(fB, "###0.000") & "×" & Format(fC, "###0.000") & "#2#/(2×" & Format(fZ3, "###0.000") & ") = " & Format(fZ1, "###0.000") & "kN", True, False)
        WriteZWL_U_D("      N&w& —— 考虑风荷载时，立杆的轴心压力最大值；", True, False)

        WriteSpace(16, False)

        ' The result fP6 comes before fP5 in the file. The printed sum is fP5 + γG×M_w +
        ' γQ×0.6×N_w = fP6, using those variable names as they stand.
        Input(nFileNum, fP6)
        Input(nFileNum, fP5)
        Input(nFileNum, M_w)
        Input(nFileNum, N_w)
        WriteZW_U_D("N&w&=" & Format(fP5, "###0.000") & "+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(M_w, "###0.000"), False, False)
        WriteZWL_U_D("+ " & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(N_w, "###0.000") & "=" & Format(fP6, "###0.000") & "kN", True, False)

        Input(nFileNum, fT1)
        Input(nFileNum, fB1)
        WriteZWL_U_D("立杆稳定性验算：l&0&=" & Format(fL0, "###0.000") & "m；", True, False)
        WriteZWL_U_D("     λ=l&0&/i=" & Format(fL0 * 1000, "###0") & "/" & Format(fS2 * 10, "###0.0") & "=" & Format(fT1, "###0.000"), True, False)

        WriteZWL_U_D("     查相关规范附表可得 φ=" & Format(fB1, "###0.000"), True, False)

        Input(nFileNum, fC)
        Input(nFileNum, myTemp)


        ' The wind stress adds factor×M&w&/W. M&w& goes from kN·m to N·mm (×10⁶) and W from cm³ to
        ' mm³ (×1000), and the sum is divided by k0.
        WriteZWL_U_D("     σ=(" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fP6 * 1000, "###0") & "/(" & Format(fB1, "###0.000") & "×" & CType(fArea * 100, String) & ")+" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fKZI * 1000 * 1000, "###0") & "/" & Format(fu * 1000, "###0") & ")/" & Format(fK0, "###0.00") & " = " & Format(fC, "###0.000") & "N/mm#2#,", True, False)
        If myTemp = 1 Then
            WriteW("     考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("     考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
            gblnOpt = False
        End If


        SetDefault(False)
        myResultBox.InsertLineString("", False)

        myResultBox = Nothing

    End Sub

    ''' <summary>
    ''' Writes the timber-joist section for slab formwork: the line loads through WriteLianLoad, one
    ''' concentrated force computed here, then ComMB_Fun block 4, with block 26 added under
    ''' nMark_GuiFan = 3.
    ''' </summary>
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fBB, fw, L_Cang As Single
        Dim myStr As String = ""

        Input(nFileNum, myStr)

        Dim myResultBox = frmTestMyControl.MyRechTxt1

        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("木方按照均布荷载计算。", False)
        myResultBox.InsertLineString("", False)
        SetBlackBold(False)

        WriteT3("1.荷载的计算", False)

        myResultBox.InsertLineString("", False)
        SetDefault(False)
        WriteLianLoad(nFileNum, strPath)
        Input(nFileNum, fBB)
        Input(nFileNum, fw)
        Input(nFileNum, L_Cang)

        ' Unlike most values in this class, the force is computed here as (fBB+fw)×L_Cang. For
        ' example, (2.500+1.200)×0.900 = 3.330 kN.
        myResultBox.InsertString("计算单元内的木方集中力为(" & Format(fBB, "###0.000") & "+", False)
        myResultBox.InsertString(Format(fw, "###0.000") & ")×", False)
        myResultBox.InsertString(Format(L_Cang, "###0.000"), False)
        myResultBox.InsertString("=" & Format((fBB + fw) * L_Cang, "###0.000") & "kN", False)
        myResultBox.InsertLineString("", False)
        myResultBox = Nothing
        myResultBox = frmTestMyControl.MyRechTxt1

        SetBlackBold(False)

        WriteT3("2.木方的计算", False)
        myResultBox.InsertLineString("", False)
        SetDefault(False)
        ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
        If nMark_GuiFan = 3 Then
            ComMB_Fun.WriteBookFunction(26, nFileNum, strWork, strPath, 1, False)
        End If

        myResultBox = Nothing
    End Sub

    ''' <summary>
    ''' Writes the longitudinal steel tube check as a three-span continuous beam. It prints its own
    ''' load lines, then bending, support force and deflection, with each result and pass flag taken
    ''' from the file.
    ''' </summary>
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fD, fI As Single
        Dim fw, fw1, fT1, fg As Single
        Dim nTotal As Integer
        Dim myStr As String = ""

        Input(nFileNum, myStr)

        Dim myResultBox = frmTestMyControl.MyRechTxt1

        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
        myResultBox.InsertLineString("", False)
        ' Section properties are read and printed by ComMB_Fun.WritePlateSect from the same file,
        ' before the loads.
        ComMB_Fun.WritePlateSect(nFileNum)

        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(28, False)
        myResultBox.InsertString("纵向钢管计算简图", False)
        myResultBox.InsertLineString("", False)
        WriteT3("1.荷载的计算：", False)
        myResultBox.InsertLineString("", False)
        SetDefault(False)

        ' q1 is printed as a + b×c = result, using the file's result.
        Input(nFileNum, fw)
        Input(nFileNum, fw1)
        Input(nFileNum, fD)
        Input(nFileNum, fT1)
        myResultBox.InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：", False)
        myResultBox.InsertLineString("", False)
        WriteSpace(12, False)
        myResultBox.InsertString("q", False)
        WriteDownNote("1", False)
        myResultBox.InsertString(" =" & Format(fw, "###0.000") & "+", False)
        myResultBox.InsertString(Format(fw1, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fD, "###0.000") & "", False)

        myResultBox.InsertString("=" & Format(fT1, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)

        Input(nFileNum, fw)
        Input(nFileNum, fw1)
        Input(nFileNum, fT1)
        myResultBox.InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
        myResultBox.InsertLineString("", False)
        WriteSpace(12, False)
        myResultBox.InsertString("q", False)
        WriteDownNote("21", False)
        myResultBox.InsertString(" = " & Format(fw, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fw1, "###0.000"), False)
        myResultBox.InsertString("=" & Format(fT1, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)

        myResultBox.InsertString("(3)施工荷载标准值(kN/m)：", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)


        Input(nFileNum, fw)
        Input(nFileNum, fw1)
        Input(nFileNum, fT1)
        WriteSpace(12, False)
        myResultBox.InsertString("q", False)
        WriteDownNote("22", False)
        myResultBox.InsertString(" = " & Format(fw, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fw1, "###0.000"), False)
        myResultBox.InsertString("=" & Format(fT1, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)
        Input(nFileNum, fw)
        Input(nFileNum, fw1)
        Input(nFileNum, fT1)

        myResultBox.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("2", False)
        myResultBox.InsertString(" = " & Format(fw, "###0.000") & "+", False)
        myResultBox.InsertString(Format(fw1, "###0.000"), False)
        myResultBox.InsertString("=" & Format(fT1, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)

        WriteT3("2.抗弯强度计算", False)

        myResultBox.InsertLineString("", False)
        SetDefault(False)

        myResultBox.InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)
        myResultBox.InsertLineString("", False)

        myResultBox.InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)

        myResultBox.InsertString("最大弯矩计算公式如下:", False)
        myResultBox.InsertLineString("", False)
        WriteSpace(16, False)

        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)
        SetDefault(False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("最大支座力计算公式如下:", False)
        myResultBox.InsertLineString("", False)
        WriteSpace(16, False)

        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100, 100, True, False)
        SetDefault(False)

        ' Design loads: q1 = γG×q, and q2 = γQ×a + γQ×b.
        Input(nFileNum, fw)
        Input(nFileNum, fw1)
        myResultBox.InsertString("静荷载 q1 = ", False)
        myResultBox.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        myResultBox.InsertString(Format(fw, "###0.000") & "=", False)

        myResultBox.InsertString(Format(fw1, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)

        Input(nFileNum, fw)
        Input(nFileNum, fw1)
        Input(nFileNum, fT1)
        myResultBox.InsertString("活荷载 q2 = ", False)
        myResultBox.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        myResultBox.InsertString(Format(fw, "###0.000") & "+", False)
        myResultBox.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        myResultBox.InsertString(Format(fw1, "###0.000") & "=", False)
        myResultBox.InsertString(Format(fT1, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)

        ' M = (0.10q1 + 0.117q2)l². For example, (0.10×1.200 + 0.117×1.500)×0.900² = 0.239 kN·m.
        Input(nFileNum, fw)
        Input(nFileNum, fT1)
        Input(nFileNum, fw1)
        Input(nFileNum, fg)
        myResultBox.InsertString("最大弯矩 M", False)
        WriteDownNote("max", False)
        myResultBox.InsertString("=(0.10×" & Format(fw, "###0.000") & "+", False)
        myResultBox.InsertString("0.117×" & Format(fT1, "###0.000") & ")×", False)
        myResultBox.InsertString(Format(fw1, "###0.000"), False)
        WriteUpNote("2", False)
        myResultBox.InsertString("=" & Format(fg, "###0.000") & "kN.m", False)
        myResultBox.InsertLineString("", False)

        ' Only the result is new here. The support-force line reuses q1, q2 and l from the moment
        ' line: N = (1.1q1 + 1.2q2)l.
        Input(nFileNum, fg)

        myResultBox.InsertString("最大支座力 N = (1.1×" & Format(fw, "###0.000"), False)
        myResultBox.InsertString("+1.2×" & Format(fT1, "###0.00"), False)
        myResultBox.InsertString(")×" & Format(fw1, "###0.00"), False)
        myResultBox.InsertString("=" & Format(fg, "###0.000") & "kN", False)
        myResultBox.InsertLineString("", False)

        ' Bending stress is M×10⁶/W. For example, 0.239×10⁶/4490.0 = 53.23 N/mm².
        Input(nFileNum, fw)
        Input(nFileNum, fw1)
        Input(nFileNum, fg)
        myResultBox.InsertString("抗弯计算强度 f", False)
        myResultBox.InsertString("=" & Format(fw, "###0.000") & "×10", False)
        WriteUpNote("6", False)
        myResultBox.InsertString("/" & Format(fw1, "###0.0"), False)
        myResultBox.InsertString("=" & Format(fg, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        myResultBox.InsertLineString("", False)

        ' A flag of 1 means pass; the limit quoted is the first steel strength read in
        ' WriteBasicValue.
        Input(nFileNum, nTotal)
        If nTotal = 1 Then
            WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)

        myResultBox.InsertLineString("", False)
        SetBlackBold(False)

        WriteT3("3.挠度计算", False)
        myResultBox.InsertLineString("", False)
        SetDefault(False)

        myResultBox.InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
        myResultBox.InsertLineString("", False)

        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("计算公式如下:", False)
        myResultBox.InsertLineString("", False)

        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100, True, False)
        SetDefault(False)

        Input(nFileNum, fw)
        myResultBox.InsertString("静荷载 q1 = ", False)

        myResultBox.InsertString(Format(fw, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)

        Input(nFileNum, fw)
        Input(nFileNum, fw1)
        Input(nFileNum, fT1)
        myResultBox.InsertString("活荷载 q2 = ", False)
        myResultBox.InsertString(Format(fw, "###0.000") & "+", False)
        myResultBox.InsertString(Format(fw1, "###0.000") & "=", False)
        myResultBox.InsertString(Format(fT1, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)

        Input(nFileNum, fw)
        Input(nFileNum, fD)
        Input(nFileNum, fw1)
        Input(nFileNum, fT1)
        Input(nFileNum, fI)
        Input(nFileNum, fg)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("V=(0.677×", False)
        myResultBox.InsertString(Format(fw, "###0.000") & "+0.990×", False)
        myResultBox.InsertString(Format(fD, "###0.000") & ")×", False)
        myResultBox.InsertString(Format(fw1, "###0.0"), False)
        WriteUpNote("4", False)
        myResultBox.InsertString("/(100×" & Format(fT1, "###0.00") & "×10", False)
        WriteUpNote("5", False)
        myResultBox.InsertString("×" & Format(fI, "###0.0") & ")", False)
        myResultBox.InsertString("=" & Format(fg, "###0.000") & "mm", False)
        myResultBox.InsertLineString("", False)

        ' The span printed in the limit text comes from the file, just before the pass flag.
        Input(nFileNum, fw)
        Input(nFileNum, nTotal)

        If nTotal = 1 Then
            WriteW("纵向钢管的最大挠度小于" & Format(fw, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的最大挠度大于" & Format(fw, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
            gblnOpt = False
        End If

        myResultBox.InsertLineString("", False)

        myResultBox = Nothing
    End Sub

    ''' <summary>
    ''' Runs the same tube bending and deflection checks as WriteSlabGang1. The load lines come from
    ''' WriteLianLoad and the M, Q and N lines from WriteLianMQ, so this method reads fewer fields
    ''' of its own.
    ''' </summary>
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fD, fI As Single
        Dim fw, fw1, fT1, fg As Single
        Dim nTotal As Integer
        Dim myStr As String = ""

        Input(nFileNum, myStr)

        Dim myResultBox = frmTestMyControl.MyRechTxt1

        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
        myResultBox.InsertLineString("", False)
        ComMB_Fun.WritePlateSect(nFileNum)

        WriteT3("1.荷载的计算", False)

        myResultBox.InsertLineString("", False)
        SetDefault(False)

        WriteLianLoad(nFileNum, strPath)

        myResultBox = Nothing
        myResultBox = frmTestMyControl.MyRechTxt1

        WriteT3("2.抗弯强度计算", False)
        myResultBox.InsertLineString("", False)
        SetDefault(False)

        WriteLianMQ(nFileNum, strPath)

        Input(nFileNum, fw)
        Input(nFileNum, fw1)
        Input(nFileNum, fg)
        myResultBox.InsertString("抗弯计算强度 f", False)
        myResultBox.InsertString("=" & Format(fw, "###0.000") & "×10", False)
        WriteUpNote("6", False)
        myResultBox.InsertString("/" & Format(fw1, "###0.0"), False)
        myResultBox.InsertString("=" & Format(fg, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        myResultBox.InsertLineString("", False)

        Input(nFileNum, nTotal)
        If nTotal = 1 Then
            WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If

        myResultBox.InsertLineString("", False)
        SetDefault(False)

        myResultBox.InsertLineString("", False)

        WriteT3("3.挠度计算", False)
        myResultBox.InsertLineString("", False)
        SetDefault(False)


        Input(nFileNum, fw)
        Input(nFileNum, fD)
        Input(nFileNum, fw1)
        Input(nFileNum, fT1)
        Input(nFileNum, fI)
        Input(nFileNum, fg)

        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("V=(0.677×", False)
        myResultBox.InsertString(Format(fw, "###0.000") & "+0.990×", False)
        myResultBox.InsertString(Format(fD, "###0.000") & ")×", False)
        myResultBox.InsertString(Format(fw1, "###0.0"), False)
        WriteUpNote("4", False)
        myResultBox.InsertString("/(100×" & Format(fT1, "###0.00") & "×10", False)
        WriteUpNote("5", False)
        myResultBox.InsertString("×" & Format(fI, "###0.0") & ")", False)
        myResultBox.InsertString("=" & Format(fg, "###0.000") & "mm", False)
        myResultBox.InsertLineString("", False)

        Input(nFileNum, fw)
        Input(nFileNum, nTotal)

        If nTotal = 1 Then
            WriteW("纵向钢管的最大挠度小于" & Format(fw, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的最大挠度大于" & Format(fw, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        myResultBox.InsertLineString("", False)
        myResultBox = Nothing
    End Sub

    ''' <summary>
    ''' Writes the slab face-plate check. nT1 = 0 selects a three-span beam (blocks 7 and 24); any
    ''' other value selects a simple span (blocks 18 and 25). Blocks 24 and 25 run only under
    ''' nMark_GuiFan = 3.
    ''' </summary>
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fC, fN, fL, fs, fu As Single
        Dim fT1, fB, fC1, fD, fI, fa1, L_Cang As Single
        Dim nT1 As Long

        Dim myResultBox = frmTestMyControl.MyRechTxt1

        myResultBox.InsertLineString("", False)
        Input(nFileNum, nT1)
        If nT1 = 0 Then
            myResultBox.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
        Else
            myResultBox.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
        End If

        myResultBox.InsertLineString("", False)

        ' Equipment layout: nine fields are read in an order different from the one printed. q1 =
        ' fs×fN = fu, and q2 = (fL+fD+fI)×fC1 = fB.
        If nMark_nTypeYG = 2 Then
            Input(nFileNum, fN)
            Input(nFileNum, fL)
            Input(nFileNum, fC)
            Input(nFileNum, fs)
            Input(nFileNum, fu)
            Input(nFileNum, fC1)
            Input(nFileNum, fD)
            Input(nFileNum, fI)
            Input(nFileNum, fB)

            myResultBox.InsertString("静荷载标准值 q1 = " & Format(fs, "###0.000"), False)
            myResultBox.InsertString("×" & Format(fN, "###0.000"), False)
            myResultBox.InsertString("=" & Format(fu, "###0.000") & "kN/m", False)
            myResultBox.InsertLineString("", False)

            myResultBox.InsertString("活荷载标准值 q2 = (" & Format(fL, "###0.000") & "+" & Format(fD, "###0.000"), False)
            myResultBox.InsertString("+" & Format(fI, "###0.000"), False)
            myResultBox.InsertString(")×" & Format(fC1, "###0.000"), False)
            myResultBox.InsertString("=" & Format(fB, "###0.000") & "kN/m", False)
            myResultBox.InsertLineString("", False)
        Else
            ' Normal layout: five fields for q1 = a×b×width + c×width, then four for q2 =
            ' (a+b)×width.
            Input(nFileNum, fC1)
            Input(nFileNum, fT1)
            Input(nFileNum, fa1)
            Input(nFileNum, L_Cang)
            Input(nFileNum, fC)
            If nMark_GuiFan = 3 Then
                myResultBox.InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(fT1, "###0.000"), False)
            Else
                myResultBox.InsertString("静荷载标准值 q1 = " & Format(fT1, "###0.000"), False)
            End If
            myResultBox.InsertString("×" & Format(fa1, "###0.000"), False)
            myResultBox.InsertString("×" & Format(fC1, "###0.000"), False)
            myResultBox.InsertString("+" & Format(L_Cang, "###0.000"), False)
            myResultBox.InsertString("×" & Format(fC1, "###0.000"), False)
            If nMark_GuiFan = 3 Then
                myResultBox.InsertString(")=" & Format(fC, "###0.000") & "kN/m", False)
            Else
                myResultBox.InsertString("=" & Format(fC, "###0.000") & "kN/m", False)
            End If
            myResultBox.InsertLineString("", False)

            Input(nFileNum, fC1)
            Input(nFileNum, fT1)
            Input(nFileNum, fa1)
            Input(nFileNum, fC)

            If nMark_GuiFan = 3 Then
                myResultBox.InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(fT1, "###0.000"), False)
            Else
                myResultBox.InsertString("活荷载标准值 q2 = (" & Format(fT1, "###0.000"), False)
            End If

            myResultBox.InsertString("+" & Format(fa1, "###0.000"), False)
            myResultBox.InsertString(")×" & Format(fC1, "###0.000"), False)
            myResultBox.InsertString("=" & Format(fC, "###0.000") & "kN/m", False)
            myResultBox.InsertLineString("", False)

        End If

        If nT1 = 0 Then
            ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)
        Else
            ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
        End If

        If nMark_GuiFan = 3 Then
            If nT1 = 0 Then
                ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1, False)
            Else
                ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1, False)

            End If
        End If

        myResultBox = Nothing
    End Sub

    ''' <summary>
    ''' Writes the beam face-plate check. It reads a tag and a type code, prints the span model, and
    ''' hands the rest to ComMB_Fun with gfImp_XiShu and bln.
    ''' </summary>
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fC, fN, fL, fs, fu As Single
        Dim myStr As String = ""

        Dim nT1 As Long

        Input(nFileNum, myStr)
        Input(nFileNum, nT1)

        Dim myResultBox = frmTestMyControl.MyRechTxt1

        ' Code 8 is a multi-span plate: the load breakdown from Write_MB_ProduceA, then block 5.
        If nT1 = 8 Then
            myResultBox.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
            myResultBox.InsertLineString("", False)
            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        Else
            If nT1 = 5 Then
                myResultBox.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            Else
                myResultBox.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            End If

            myResultBox.InsertLineString("", False)

            ' q1 = a×b×width + c×width. For example, 25.500×0.800×0.300 + 0.500×0.300 = 6.270
            ' kN/m; the printed result comes from the file.
            Input(nFileNum, fN)
            Input(nFileNum, fL)
            Input(nFileNum, fC)
            Input(nFileNum, fs)
            Input(nFileNum, fu)
            myResultBox.InsertString("静荷载标准值 q1 = " & Format(fL, "###0.000"), False)
            myResultBox.InsertString("×" & Format(fC, "###0.000"), False)
            myResultBox.InsertString("×" & Format(fN, "###0.000"), False)
            myResultBox.InsertString("+" & Format(fs, "###0.000"), False)
            myResultBox.InsertString("×" & Format(fN, "###0.000"), False)
            myResultBox.InsertString("=" & Format(fu, "###0.000") & "kN/m", False)
            myResultBox.InsertLineString("", False)

            Input(nFileNum, fN)
            Input(nFileNum, fL)
            Input(nFileNum, fC)
            Input(nFileNum, fu)

            myResultBox.InsertString("活荷载标准值 q2 = (" & Format(fL, "###0.000"), False)
            myResultBox.InsertString("+" & Format(fC, "###0.000"), False)
            myResultBox.InsertString(")×" & Format(fN, "###0.000"), False)
            myResultBox.InsertString("=" & Format(fu, "###0.000") & "kN/m", False)
            myResultBox.InsertLineString("", False)
            ' Codes other than 8, including 5, finish with block 7 after printing their own load
            ' lines.
            ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        End If

        myResultBox = Nothing

    End Sub

    ''' <summary>
    ''' Prints the beam load breakdown like Write_MB_ProduceA, but gives the live load as a
    ''' concentrated force P1 and ends with a design pair q and P. Both methods read 4+5+5+3+2 = 19
    ''' fields, so either one consumes the block identically.
    ''' </summary>
    Private Sub Write_MB_ProduceA_Bak(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim fC, fL, fa1, fc2, fd1 As Single


        Dim myResultBox = frmTestMyControl.MyRechTxt1

        myResultBox.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
        myResultBox.InsertLineString("", False)
        WriteT3("1.荷载的计算：", False)

        Input(nFileNum, fL)
        Input(nFileNum, fa1)
        Input(nFileNum, fC)
        Input(nFileNum, fc2)
        myResultBox.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
        myResultBox.InsertLineString("", False)
        WriteSpace(12, False)
        myResultBox.InsertString("q", False)
        WriteDownNote("1", False)

        myResultBox.InsertString(" = " & Format(fL, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fa1, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fC, "###0.000"), False)
        myResultBox.InsertString("=" & Format(fc2, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)

        Input(nFileNum, fL)
        Input(nFileNum, fa1)
        Input(nFileNum, fC)
        Input(nFileNum, fd1)
        Input(nFileNum, fc2)
        myResultBox.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        myResultBox.InsertLineString("", False)
        WriteSpace(12, False)
        myResultBox.InsertString("q", False)
        WriteDownNote("2", False)
        myResultBox.InsertString(" = " & Format(fL, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fa1, "###0.000") & "×(2×", False)
        myResultBox.InsertString(Format(fC, "###0.000") & "+", False)
        myResultBox.InsertString(Format(fd1, "###0.000") & ")/", False)
        myResultBox.InsertString(Format(fd1, "###0.000"), False)
        myResultBox.InsertString("=" & Format(fc2, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)


        myResultBox.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)


        Input(nFileNum, fL)
        Input(nFileNum, fa1)
        Input(nFileNum, fC)
        Input(nFileNum, fd1)
        Input(nFileNum, fc2)

        myResultBox.InsertString("经计算得到，活荷载标准值 P", False)
        WriteDownNote("1", False)
        myResultBox.InsertString(" = (" & Format(fL, "###0.000") & "+", False)
        myResultBox.InsertString(Format(fa1, "###0.000") & ")×", False)
        myResultBox.InsertString(Format(fC, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fd1, "###0.000"), False)
        myResultBox.InsertString("=" & Format(fc2, "###0.000") & "kN", False)
        myResultBox.InsertLineString("", False)


        Input(nFileNum, fL)
        Input(nFileNum, fa1)
        Input(nFileNum, fC)

        ' q = γG×a + γG×b, and on the next line P = γQ×c, using the factors from WriteBasicValue.
        myResultBox.InsertString("均布荷载 q = ", False)

        myResultBox.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        myResultBox.InsertString(Format(fL, "###0.000") & "+", False)
        myResultBox.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        myResultBox.InsertString(Format(fa1, "###0.000") & "=", False)

        myResultBox.InsertString(Format(fC, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)
        Input(nFileNum, fL)
        Input(nFileNum, fa1)
        myResultBox.InsertString("集中荷载 P = ", False)
        myResultBox.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        myResultBox.InsertString(Format(fL, "###0.000") & "=", False)
        myResultBox.InsertString(Format(fa1, "###0.000") & "kN", False)
        myResultBox.InsertLineString("", False)

        myResultBox.InsertLineString("", False)
        myResultBox = Nothing
    End Sub

    ''' <summary>
    ''' Prints the beam load breakdown used before the joist and plate blocks: the concrete line
    ''' load, the formwork self-weight, the live load, then one design line. It reads 19 fields in
    ''' groups of 4, 5, 5, 3 and 2.
    ''' </summary>
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim fC, fL, fa1, fc2, fd1 As Single

        Dim myResultBox = frmTestMyControl.MyRechTxt1
        myResultBox.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
        myResultBox.InsertLineString("", False)
        WriteT3("1.荷载的计算：", False)
        myResultBox.InsertLineString("", False)
        Input(nFileNum, fL)
        Input(nFileNum, fa1)
        Input(nFileNum, fC)
        Input(nFileNum, fc2)
        myResultBox.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
        myResultBox.InsertLineString("", False)
        WriteSpace(12, False)
        myResultBox.InsertString("q", False)
        WriteDownNote("1", False)

        ' q1 = a×b×c, with the file's result.
        myResultBox.InsertString(" = " & Format(fL, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fa1, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fC, "###0.000"), False)
        myResultBox.InsertString("=" & Format(fc2, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)
        Input(nFileNum, fL)
        Input(nFileNum, fa1)
        Input(nFileNum, fC)
        Input(nFileNum, fd1)
        Input(nFileNum, fc2)
        myResultBox.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        myResultBox.InsertLineString("", False)
        WriteSpace(12, False)
        myResultBox.InsertString("q", False)
        WriteDownNote("2", False)
        ' The formwork line load is printed as a×b×(2c+d)/d.
        myResultBox.InsertString(" = " & Format(fL, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fa1, "###0.000") & "×(2×", False)
        myResultBox.InsertString(Format(fC, "###0.000") & "+", False)
        myResultBox.InsertString(Format(fd1, "###0.000") & ")/", False)
        myResultBox.InsertString(Format(fd1, "###0.000"), False)
        myResultBox.InsertString("=" & Format(fc2, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)


        Input(nFileNum, fL)
        Input(nFileNum, fa1)
        Input(nFileNum, fC)
        Input(nFileNum, fd1)
        Input(nFileNum, fc2)

        myResultBox.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("3", False)

        ' The live load is printed as (a+b)×c×d/c, and fc2 keeps this result for the design line.
        myResultBox.InsertString(" = (" & Format(fL, "###0.000") & "+", False)
        myResultBox.InsertString(Format(fa1, "###0.000") & ")×", False)

        myResultBox.InsertString(Format(fC, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fd1, "###0.000") & "/", False)
        myResultBox.InsertString(Format(fC, "###0.000"), False)
        myResultBox.InsertString("=" & Format(fc2, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)

        myResultBox.InsertLineString("", False)

        ' Only three fields are read here, so fc2 still holds the live load from above. The design
        ' load is γG×(a+b)+γQ×fc2; for example, 1.30×(6.120+0.150)+1.50×0.900 = 9.501 kN/m.
        Input(nFileNum, fL)
        Input(nFileNum, fa1)
        Input(nFileNum, fC)

        WriteZW_U_D("均布荷载设计值 q = ", False, False)

        WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") & "×(" & Format(fL, "###0.000") & "+" & Format(fa1, "###0.00") & ")+", False, False)

        WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") & "×" & Format(fc2, "###0.000") & "=", False, False)

        WriteZWL_U_D(Format(fC, "###0.000") & "kN/m", True, False)

        ' Two trailing fields are read and not printed, keeping the file aligned for the block
        ' that follows.
        Input(nFileNum, fL)
        Input(nFileNum, fa1)

        WriteZWL_U_D("", True, False)

        myResultBox = Nothing
    End Sub
    ''' <summary>
    ''' Prints the line loads on a slab member (self-weight, formwork and live), then the design
    ''' loads q1 and q2, using the shared globals gfDeadL_XiShu and gfLiveL_XiShu set in
    ''' WriteBasicValue.
    ''' </summary>
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fC, fL, fT1, fT2, fa1, fc2 As Single
        Dim myResultBox = frmTestMyControl.MyRechTxt1

        Input(nFileNum, fL)
        Input(nFileNum, fa1)
        Input(nFileNum, fC)
        Input(nFileNum, fc2)
        ' In the equipment layout the first load is computed here as fL×fC and kept in fT1, so it
        ' can be appended to the live-load line below. Otherwise the file's fc2 is printed.
        If nMark_nTypeYG = 2 Then
            myResultBox.InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：", False)
            myResultBox.InsertLineString("", False)
            WriteSpace(12, False)
            myResultBox.InsertString("q", False)
            WriteDownNote("11", False)
            myResultBox.InsertString(" = " & Format(fL, "###0.000") & "×", False)
            myResultBox.InsertString(Format(fC, "###0.000"), False)
            myResultBox.InsertString("=" & Format(fL * fC, "###0.000") & "kN/m", False)
            myResultBox.InsertLineString("", False)

            fT1 = fL * fC
        Else

            myResultBox.InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
            myResultBox.InsertLineString("", False)
            WriteSpace(12, False)
            myResultBox.InsertString("q", False)
            WriteDownNote("11", False)

            myResultBox.InsertString(" = " & Format(fL, "###0.000") & "×", False)
            myResultBox.InsertString(Format(fa1, "###0.000") & "×", False)
            myResultBox.InsertString(Format(fC, "###0.000"), False)
            myResultBox.InsertString("=" & Format(fc2, "###0.000") & "kN/m", False)
            myResultBox.InsertLineString("", False)
        End If

        myResultBox.InsertLineString("", False)


        Input(nFileNum, fL)
        Input(nFileNum, fa1)
        Input(nFileNum, fc2)
        myResultBox.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        myResultBox.InsertLineString("", False)
        WriteSpace(12, False)
        myResultBox.InsertString("q", False)
        WriteDownNote("12", False)
        myResultBox.InsertString(" = " & Format(fL, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fa1, "###0.000"), False)
        myResultBox.InsertString("=" & Format(fc2, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)

        If nMark_nTypeYG = 2 Then
            myResultBox.InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        Else
            myResultBox.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        End If

        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)


        Input(nFileNum, fL)
        Input(nFileNum, fa1)
        Input(nFileNum, fT2)
        Input(nFileNum, fc2)

        myResultBox.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("2", False)

        myResultBox.InsertString(" = (" & Format(fL, "###0.000") & "+", False)
        myResultBox.InsertString(Format(fa1, "###0.000") & ")×", False)

        myResultBox.InsertString(Format(fT2, "###0.000"), False)
        ' fT1 is set only in the equipment layout, and it is only printed there.
        If nMark_nTypeYG = 2 Then
            myResultBox.InsertString("+" & Format(fT1, "###0.000"), False)
        End If
        myResultBox.InsertString("=" & Format(fc2, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)

        Input(nFileNum, fL)
        Input(nFileNum, fa1)
        Input(nFileNum, fC)

        ' Under nMark_GuiFan = 3 the expression is wrapped as 0.9×( … ), and the closing bracket
        ' is added before the result.
        If nMark_GuiFan = 3 Then
            myResultBox.InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(", False)
        Else
            myResultBox.InsertString("静荷载 q1 = ", False)
        End If

        myResultBox.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        myResultBox.InsertString(Format(fL, "###0.000") & "+", False)
        myResultBox.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        If nMark_GuiFan = 3 Then
            myResultBox.InsertString(Format(fa1, "###0.000") & ")=", False)

        Else
            myResultBox.InsertString(Format(fa1, "###0.000") & "=", False)

        End If
        myResultBox.InsertString(Format(fC, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)

        Input(nFileNum, fL)
        Input(nFileNum, fa1)

        If nMark_GuiFan = 3 Then
            myResultBox.InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×", False)
        Else
            myResultBox.InsertString("活荷载 q2 = ", False)
        End If

        myResultBox.InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
        myResultBox.InsertString(Format(fL, "###0.000") & "=", False)

        myResultBox.InsertString(Format(fa1, "###0.000") & "kN/m", False)
        myResultBox.InsertLineString("", False)

        myResultBox = Nothing
    End Sub

    ''' <summary>
    ''' Prints the three-span results M = 0.1ql², Q = 0.6ql and N = 1.1ql, each from three file
    ''' fields. For example, q = 3.00 and l = 0.90 give 0.243 kN·m, 1.62 kN and 2.97 kN.
    ''' </summary>
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fL, fa1, fT1 As Single

        Dim myResultBox = frmTestMyControl.MyRechTxt1

        Input(nFileNum, fL)
        Input(nFileNum, fa1)
        Input(nFileNum, fT1)


        myResultBox.InsertString("最大弯矩 M = 0.1ql", False)
        WriteUpNote("2", False)
        myResultBox.InsertString("=0.1×" & Format(fa1, "###0.00"), False)
        myResultBox.InsertString("×" & Format(fL, "###0.00"), False)
        myResultBox.InsertString("×" & Format(fL, "###0.00"), False)
        myResultBox.InsertString("=" & Format(fT1, "###0.000") & "kN.m", False)
        myResultBox.InsertLineString("", False)

        Input(nFileNum, fL)
        Input(nFileNum, fa1)
        Input(nFileNum, fT1)
        myResultBox.InsertString("最大剪力 Q=0.6×", False)
        myResultBox.InsertString(Format(fL, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fa1, "###0.000") & "=", False)
        myResultBox.InsertString(Format(fT1, "###0.000") & "kN", False)
        myResultBox.InsertLineString("", False)

        Input(nFileNum, fL)
        Input(nFileNum, fa1)
        Input(nFileNum, fT1)
        myResultBox.InsertString("最大支座力 N=1.1×", False)
        myResultBox.InsertString(Format(fL, "###0.000") & "×", False)
        myResultBox.InsertString(Format(fa1, "###0.000") & "=", False)
        myResultBox.InsertString(Format(fT1, "###0.000") & "kN", False)
        myResultBox.InsertLineString("", False)

        myResultBox = Nothing
    End Sub

    ''' <summary>
    ''' Writes the overall overturning check, M&amp;T&amp; &lt; M&amp;R&amp;. It depends on blnWind,
    ''' so it must run after WriteBasicValue. Both branches consume ten fields, which keeps the file
    ''' position the same whether or not wind is considered.
    ''' </summary>
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim L_N, L_P, L_VN, L_KG As Single
        Dim L_MN, L_MP, L_Agi, L_G, L_WK As Single
        Dim L_Mk1 As Single
        Dim L_Mk2 As Single
        Dim nLW As Integer
        Dim L_Check As String = ""

        Input(nFileNum, L_Check)

        Dim myResultBox = frmTestMyControl.MyRechTxt1

        myResultBox.InsertLineString("依据规范模板支架应进行整体抗倾覆验算。", False)
        myResultBox.InsertLineString("支架的抗倾覆验算应满足下式要求：", False)

        WriteS_U_D("        M&T&<M&R&", True, False)
        WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
        WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)

        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-Stability.bmp", 100, 100, True, False)
        SetDefault(False)
        myResultBox.InsertLineString("", False)

        If blnWind = 1 Then
            Input(nFileNum, L_N)
            Input(nFileNum, L_P)
            Input(nFileNum, L_VN)
            Input(nFileNum, L_MP)
            Input(nFileNum, L_MN)
            Input(nFileNum, L_Agi)
            Input(nFileNum, L_G)

            WriteZWL_U_D("抗倾覆力矩:", True, False)
            ' The middle term of M&R& is computed in the text as L_VN/L_P/L_MP. A zero L_P or L_MP
            ' makes it non-finite; the result L_G comes from the file.
            WriteZWL_U_D("M&R&=" & Format(L_N, "###0.000") & "#2#×" & Format(L_P, "###0.000") & "×(" & Format(L_VN / L_P / L_MP, "###0.000") & "+" & Format(L_MN, "###0.000") & ")+2×(" & Format(L_Agi, "###0.000") & "×" & Format(L_N, "###0.000") & "×" & Format(L_P, "###0.000") & ")×" & Format(L_N, "###0.000") & "/2=" & Format(L_G, "###0.000") & "kN.m", True, False)

            Input(nFileNum, L_KG)
            Input(nFileNum, L_WK)
            WriteZWL_U_D("倾覆力矩:", True, False)
            ' M&T& is printed as 3×factor×L_KG, with the result L_WK from the file.
            WriteZWL_U_D("M&T&=3×" & Format(gfImp_XiShu, "###0.000") & "×" & Format(L_KG, "###0.000") & " = " & Format(L_WK, "###0.000") & "kN.m", True, False)

            Input(nFileNum, nLW)
            ' A flag of 1 means the frame resists overturning. Any other value prints the failure
            ' and advice, and clears gblnOpt.
            If nLW = 1 Then
                SetRed_Color(False)
                WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
            Else
                SetGreen_Color(False)
                WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                gblnOpt = False
            End If
            SetDefault(False)
        Else
            ' Without wind, all ten fields are still read, and only the explanatory sentence is
            ' printed.
            Input(nFileNum, L_N)
            Input(nFileNum, L_P)
            Input(nFileNum, L_VN)
            Input(nFileNum, L_MP)
            Input(nFileNum, L_MN)
            Input(nFileNum, L_Agi)
            Input(nFileNum, L_G)
            Input(nFileNum, L_Mk1)
            Input(nFileNum, L_Mk2)
            Input(nFileNum, nLW)

            WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)
            SetDefault(False)

        End If

        myResultBox = Nothing
    End Sub

    ''' <summary>
    ''' Writes the foundation bearing check, p ≤ fa. It reads p, N, Ag, fa, kc and fak, in that
    ''' order, then a pass flag. For example, N = 12.00 kN on Ag = 0.25 m² gives p = 48.00, against
    ''' fa = kc×fak = 1.00×140.00.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fA As Single
        Dim nData As Integer
        Dim str As String = ""
        Dim myResultBox As MyRechTxt2

        Input(nFileNum, str)
        If 0 And Not str = "Base_Result:" Then
            MsgBox("地基基础计算结果参数传输出错！")
            Exit Sub
        End If

        myResultBox = frmTestMyControl.MyRechTxt1

        myResultBox.InsertString("立杆基础底面的平均压力应满足下式的要求", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("                   p ≤ f", False)
        WriteDownNote("a", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)
        Input(nFileNum, fA)
        myResultBox.InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False)
        WriteUpNote("2", False)
        myResultBox.InsertString(")，p = N/Ag；p = " & Format(fA, "###0.00"), False)
        myResultBox.InsertLineString("", False)
        Input(nFileNum, fA)
        myResultBox.InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(fA, "###0.00"), False)
        myResultBox.InsertLineString("", False)
        Input(nFileNum, fA)
        myResultBox.InsertString("      Ag", False)
        myResultBox.InsertString(" —— 立杆基础底面面积 (m", False)
        WriteUpNote("2", False)
        myResultBox.InsertString(")；Ag", False)
        myResultBox.InsertString(" = " & Format(fA, "###0.00"), False)
        myResultBox.InsertLineString("", False)

        Input(nFileNum, fA)
        myResultBox.InsertString("     f", False)
        WriteDownNote("a", False)
        myResultBox.InsertString(" —— 地基承载力设计值 (kN/m", False)
        WriteUpNote("2", False)
        myResultBox.InsertString(")；f", False)
        WriteDownNote("a", False)
        myResultBox.InsertString(" = " & Format(fA, "###0.00"), False)
        myResultBox.InsertLineString("", False)

        myResultBox.InsertLineString("", False)

        myResultBox.InsertString("地基承载力设计值应按下式计算", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertString("                   f", False)
        WriteDownNote("a", False)
        myResultBox.InsertString(" = k", False)
        WriteDownNote("c", False)
        myResultBox.InsertString(" × f", False)
        WriteDownNote("ak", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)
        Input(nFileNum, fA)
        myResultBox.InsertString("其中  k", False)
        WriteDownNote("c", False)
        myResultBox.InsertString(" —— 脚手架地基承载力调整系数；k", False)
        WriteDownNote("c", False)
        myResultBox.InsertString(" = " & Format(fA, "###0.00"), False)
        myResultBox.InsertLineString("", False)
        Input(nFileNum, fA)
        myResultBox.InsertString("     f", False)
        WriteDownNote("ak", False)
        myResultBox.InsertString(" —— 地基承载力特征值；f", False)
        WriteDownNote("ak", False)
        myResultBox.InsertString(" = " & Format(fA, "###0.00"), False)
        myResultBox.InsertLineString("", False)

        ' A flag of 1 means pass; otherwise the advice line is printed and gblnOpt is cleared.
        Input(nFileNum, nData)

        If nData = 1 Then
            WriteW("地基承载力的计算满足要求!", True, True, False)
        Else
            WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
            gblnOpt = False
        End If


        myResultBox.InsertLineString("", False)
        SetDefault(False)

        myResultBox = Nothing
    End Sub

    ''' <summary>
    ''' Writes a slab strength check for the floors below. For each of i pours it prints the
    ''' accumulated load, the required moment, the concrete strength at j×nT1 days, and the moment
    ''' capacity. It then compares the running sum of capacities with the demand.
    ''' </summary>
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fA, fB, fC, fD, fM, fL As Single
        Dim nT1, nT3, nT4, nT5, nT6 As Integer
        Dim i, j, k As Integer
        Dim str As String = ""

        Input(nFileNum, str)
        Dim myResultBox = frmTestMyControl.MyRechTxt1

        myResultBox.InsertLineString("", False)

        SetBlackBold(False)
        myResultBox.InsertString("1.计算楼板强度说明", False)
        myResultBox.InsertLineString("", False)
        SetDefault(False)

        myResultBox.InsertLineString("", False)

        ' Span of the slab strip, followed by the rebar grade, As and fy.
        Input(nFileNum, fL)
        myResultBox.InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取", False)
        myResultBox.InsertString(Format(fL, "###0.00") & "m，楼板承受的荷载按照线均布考虑。", False)
        myResultBox.InsertLineString("", False)

        Input(nFileNum, nT5)
        Input(nFileNum, fB)
        Input(nFileNum, fC)
        myResultBox.InsertString("宽度范围内配筋" & Format(nT5, "###0") & "级钢筋，", False)
        myResultBox.InsertString("配筋面积A", False)
        WriteDownNote("s", False)
        myResultBox.InsertString("=" & Format(fB, "###0.0") & "mm", False)
        WriteUpNote("2", False)
        myResultBox.InsertString("，f", False)
        WriteDownNote("y", False)
        myResultBox.InsertString("=" & Format(fC, "###0.0") & "N/mm", False)
        WriteUpNote("2", False)
        myResultBox.InsertString("。", False)
        myResultBox.InsertLineString("", False)


        Input(nFileNum, fB)
        Input(nFileNum, fC)
        Input(nFileNum, fD)
        myResultBox.InsertString("板的截面尺寸为 b×h=", False)
        myResultBox.InsertString(Format(fB, "###0") & "mm×", False)
        myResultBox.InsertString(Format(fC, "###0") & "mm，截面有效高度 h", False)
        WriteDownNote("0", False)
        myResultBox.InsertString("=" & Format(fD, "###0") & "mm。", False)
        myResultBox.InsertLineString("", False)


        myResultBox.InsertLineString("", False)
        ' Days per floor cycle. The checks fall at nT1, 2nT1, 3nT1 and so on; for example, 7 gives
        ' 7, 14 and 21 days.
        Input(nFileNum, nT1)

        myResultBox.InsertString("按照楼板每" & Format(nT1, "###0") & "天浇筑一层，所以需要验算", False)
        myResultBox.InsertString(Format(nT1, "###0") & "天、", False)
        myResultBox.InsertString(Format(2 * nT1, "###0") & "天、", False)
        myResultBox.InsertString(Format(3 * nT1, "###0") & "天...的", False)
        myResultBox.InsertLineString("", False)

        myResultBox.InsertString("承载能力是否满足荷载要求，其计算简图如下：", False)
        myResultBox.InsertLineString("", False)
        myResultBox.InsertLineString("", False)

        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SLAB.BMP", 100, 100, True, False)
        SetDefault(False)

        ' Number of floors to check. With 0 the loop does not run and only the introduction is
        ' printed.
        Input(nFileNum, i)

        For j = 1 To i
            SetBlackBold(False)
            myResultBox.InsertString(Format(j + 1, "###0") & ".计算楼板混凝土", False)
            myResultBox.InsertString(Format(j * nT1, "###0") & "天的强度是否满足承载力要求", False)
            myResultBox.InsertLineString("", False)

            SetDefault(False)
            myResultBox.InsertLineString("", False)
            Input(nFileNum, fB)
            Input(nFileNum, fC)
            Input(nFileNum, fD)

            ' The short side is printed as the long side times the side ratio. For example,
            ' 6.00×0.50 = 3.00 m.
            myResultBox.InsertString("楼板计算长边" & Format(fB, "###0.00") & "m，", False)
            myResultBox.InsertString("短边" & Format(fB, "###0.00"), False)
            myResultBox.InsertString("×" & Format(fC, "###0.00"), False)
            myResultBox.InsertString("=" & Format(fD, "###0.00") & "m，", False)
            myResultBox.InsertLineString("", False)

            Input(nFileNum, nT3)
            Input(nFileNum, nT4)

            myResultBox.InsertString("楼板计算范围内摆放" & Format(nT3, "#0"), False)
            myResultBox.InsertString("×" & Format(nT4, "#0") & "排脚手架，", False)
            myResultBox.InsertString("将其荷载转换为计算宽度内均布荷载。", False)
            myResultBox.InsertLineString("", False)

            myResultBox.InsertString("第" & Format(j + 1, "###0") & "层楼板所需承受的荷载为", False)

            myResultBox.InsertLineString("", False)

            Input(nFileNum, fL)
            Input(nFileNum, fB)
            Input(nFileNum, fC)
            Input(nFileNum, fD)
            Input(nFileNum, fM)
            WriteSpace(12, False)
            ' First load line: self-weight plus one floor of formwork and concrete. The "1" is a
            ' literal, not a field.
            myResultBox.InsertString("q=" & Format(fL, "###0.00") & "+" & Format(1, "###0") & "×", False)

            myResultBox.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
            myResultBox.InsertString(Format(fB, "###0.00") & "+", False)
            myResultBox.InsertString(Format(fC, "###0.00") & "×", False)
            myResultBox.InsertString(Format(fD, "###0.00") & ")+", False)
            myResultBox.InsertLineString("", False)
            ' From the second floor onward, the j−1 earlier slabs are added with their own
            ' thickness term fM.
            If j > 1 Then
                WriteSpace(12, False)
                myResultBox.InsertString("  " & Format(j - 1, "###0") & "×", False)
                myResultBox.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                myResultBox.InsertString(Format(fB, "###0.00") & "+", False)
                myResultBox.InsertString(Format(fC, "###0.00") & "×", False)
                myResultBox.InsertString(Format(fM, "###0.00") & ")+", False)

                myResultBox.InsertLineString("", False)
            End If

            ' Scaffold weight spread over the strip: weight×rows×columns/width/length.
            Input(nFileNum, fB)
            Input(nFileNum, fC)
            Input(nFileNum, fD)
            WriteSpace(12, False)


            myResultBox.InsertString("  " & Format(j, "###0") & "×", False)
            myResultBox.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
            myResultBox.InsertString(Format(fB, "###0.00") & "×", False)
            myResultBox.InsertString(Format(nT3, "###0") & "×", False)
            myResultBox.InsertString(Format(nT4, "###0") & "/", False)
            myResultBox.InsertString(Format(fC, "###0.00") & "/", False)
            myResultBox.InsertString(Format(fD, "###0.00") & ")+", False)
            myResultBox.InsertLineString("", False)

            Input(nFileNum, fB)
            Input(nFileNum, fC)
            Input(nFileNum, fL)

            WriteSpace(12, False)
            myResultBox.InsertString("  ", False)
            myResultBox.InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
            myResultBox.InsertString(Format(fC, "###0.00") & " = ", False)
            myResultBox.InsertString(Format(fL, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            myResultBox.InsertString("", False)
            myResultBox.InsertLineString("", False)

            ' The strip load is computed here as width×q; for example, 1.00×8.40 = 8.40 kN/m.
            Input(nFileNum, fB)
            myResultBox.InsertString("计算单元板带所承受均布荷载q=", False)
            myResultBox.InsertString(Format(fB, "###0.00") & "×", False)
            myResultBox.InsertString(Format(fL, "###0.00") & "=", False)
            myResultBox.InsertString(Format(fL * fB, "###0.00") & "kN/m", False)
            myResultBox.InsertLineString("", False)

            Input(nFileNum, fA)

            ' A ratio below 0.5 uses a one-way slab fixed at two edges, ql²/12. Otherwise a
            ' two-way coefficient times ql² is used, which reads one more field.
            If fA < 0.5 Then
                myResultBox.InsertString("板带所需承担的最大弯矩按照两边固接单向板计算", False)
                myResultBox.InsertLineString("", False)

                Input(nFileNum, fB)
                Input(nFileNum, fC)
                Input(nFileNum, fL)
                WriteSpace(12, False)

                myResultBox.InsertString("M", False)
                WriteDownNote("max", False)
                myResultBox.InsertString("=ql", False)
                WriteUpNote("2", False)

                myResultBox.InsertString("/12=" & Format(fB, "###0.00") & "×", False)
                myResultBox.InsertString(Format(fC, "###0.00"), False)
                WriteUpNote("2", False)
                myResultBox.InsertString("/12=" & Format(fL, "###0.00") & "kN.m", False)

                myResultBox.InsertLineString("", False)
            Else
                myResultBox.InsertString("板带所需承担的最大弯矩按照四边固接双向板计算", False)
                myResultBox.InsertLineString("", False)

                Input(nFileNum, fB)
                Input(nFileNum, fC)
                Input(nFileNum, fD)
                Input(nFileNum, fL)
                WriteSpace(12, False)

                myResultBox.InsertString("M", False)
                WriteDownNote("max", False)
                myResultBox.InsertString("=" & Format(fB, "###0.0000") & "×ql", False)
                WriteUpNote("2", False)

                myResultBox.InsertString("=" & Format(fB, "###0.0000") & "×", False)
                myResultBox.InsertString(Format(fC, "###0.00") & "×", False)
                myResultBox.InsertString(Format(fD, "###0.00"), False)
                WriteUpNote("2", False)

                myResultBox.InsertString("=" & Format(fL, "###0.00") & "kN.m", False)

                myResultBox.InsertLineString("", False)
            End If

            myResultBox.InsertLineString("", False)
            ' Strength reached after j×nT1 days, as a percentage, and the equivalent concrete
            ' grade, all from the file.
            Input(nFileNum, fB)
            Input(nFileNum, fC)
            WriteSpace(12, False)
            myResultBox.InsertString("按照混凝土的强度换算", False)
            myResultBox.InsertLineString("", False)

            myResultBox.InsertString("得到" & Format(j * nT1, "###0"), False)
            myResultBox.InsertString("天后混凝土强度达到", False)
            myResultBox.InsertString(Format(fC, "###0.00") & "%，C", False)
            Input(nFileNum, fB)
            Input(nFileNum, fC)
            myResultBox.InsertString(Format(fB, "###0.0") & "混凝土强度近似等效为C", False)
            myResultBox.InsertString(Format(fC, "###0.0") & "。", False)

            myResultBox.InsertLineString("", False)

            Input(nFileNum, fB)
            myResultBox.InsertString("混凝土轴心抗压强度设计值为f", False)
            WriteDownNote("c", False)
            myResultBox.InsertString("=" & Format(fB, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            myResultBox.InsertLineString("", False)
            myResultBox.InsertLineString("", False)

            myResultBox.InsertString("则可以得到矩形截面相对受压区高度：", False)

            myResultBox.InsertLineString("", False)
            WriteSpace(12, False)

            PowerBmp.InsertLaDing(strPath, 10, False)

            myResultBox.InsertString("= A", False)
            WriteDownNote("s", False)
            myResultBox.InsertString("f", False)
            WriteDownNote("y", False)
            myResultBox.InsertString("/bh", False)
            WriteDownNote("0", False)

            myResultBox.InsertString("f", False)
            WriteDownNote("c", False)

            myResultBox.InsertString(" = ", False)
            ' ξ = As·fy/(b·h0·fc). The file supplies two numerator fields, three denominator
            ' fields and the result.
            Input(nFileNum, fB)
            Input(nFileNum, fC)

            myResultBox.InsertString(Format(fB, "###0.00") & "×", False)
            myResultBox.InsertString(Format(fC, "###0.00") & "/(", False)


            Input(nFileNum, fB)
            Input(nFileNum, fC)
            Input(nFileNum, fD)
            Input(nFileNum, fL)

            myResultBox.InsertString(Format(fB, "###0.00") & "×", False)
            myResultBox.InsertString(Format(fC, "###0.00") & "×", False)
            myResultBox.InsertString(Format(fD, "###0.00") & ")=", False)

            myResultBox.InsertString(Format(fL, "###0.00"), False)
            myResultBox.InsertLineString("", False)
            myResultBox.InsertLineString("", False)

            ' αs = ξ(1−0.5ξ). For example, ξ = 0.20 gives 0.180.
            Input(nFileNum, fB)
            WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)
            myResultBox.InsertLineString("", False)
            WriteSpace(12, False)
            myResultBox.InsertString("", False)

            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("s", False)
            myResultBox.InsertString("=" & Format(fB, "###0.000"), False)
            myResultBox.InsertLineString("", False)
            Input(nFileNum, fB)
            Input(nFileNum, fC)
            Input(nFileNum, fD)

            myResultBox.InsertLineString("", False)
            myResultBox.InsertString("此层楼板所能承受的最大弯矩为：", False)
            myResultBox.InsertLineString("", False)

            WriteSpace(12, False)
            myResultBox.InsertString("M", False)
            WriteDownNote(Format(j, "###0"), False)
            myResultBox.InsertString("=", False)
            PowerBmp.InsertLaDing(strPath, 1, False)

            WriteDownNote("s", False)
            myResultBox.InsertString("bh", False)
            WriteDownNote("0", False)
            WriteUpNote("2", False)
            myResultBox.InsertString("f", False)
            WriteDownNote("c", False)

            myResultBox.InsertString(" = " & Format(fB, "###0.000") & "×", False)
            myResultBox.InsertString(Format(fC, "###0.000") & "×", False)
            myResultBox.InsertString(Format(fD, "###0.000"), False)
            WriteUpNote("2", False)
            ' The ×10⁻⁶ converts N·mm to kN·m in M = αs·b·h0²·fc.
            Input(nFileNum, fB)
            Input(nFileNum, fL)
            myResultBox.InsertString("×" & Format(fB, "###0.0") & "×10", False)
            WriteUpNote("-6", False)
            myResultBox.InsertString("=" & Format(fL, "###0.0") & "kN.m", False)
            myResultBox.InsertLineString("", False)
            myResultBox.InsertLineString("", False)

            myResultBox.InsertString("结论：由于", False)
            PowerBmp.InsertLaDing(strPath, 9, False)

            myResultBox.InsertString("M", False)
            WriteDownNote("i", False)
            myResultBox.InsertString(" = ", False)
            ' Reads j capacity values for floor j, so i floors consume i(i+1)/2 of them in total;
            ' for example, 3 floors read 1+2+3 = 6.
            For k = 1 To j
                Input(nFileNum, fB)
                If Not k = 1 Then myResultBox.InsertString("+", False)
                myResultBox.InsertString(Format(fB, "###0.00"), False)
            Next
            Input(nFileNum, fL)
            myResultBox.InsertString("=" & Format(fL, "###0.00"), False)
            Input(nFileNum, fB)
            Input(nFileNum, nT6)

            ' A flag of 0 means the summed capacity is less than the demand, so supports below
            ' must stay. Any other value allows them to be removed.
            If nT6 = 0 Then
                myResultBox.InsertString(" < M", False)
                WriteDownNote("max", False)
                myResultBox.InsertString("=" & Format(fB, "###0.00"), False)
                myResultBox.InsertLineString("", False)

                myResultBox.InsertString("所以第" & Format(j * nT1, "###0"), False)
                myResultBox.InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。", False)
                myResultBox.InsertLineString("", False)

                myResultBox.InsertString("第" & Format(j + 1, "###0"), False)
                myResultBox.InsertString("层以下的模板支撑必须保存。", False)
                myResultBox.InsertLineString("", False)
            Else
                myResultBox.InsertString(" > M", False)
                WriteDownNote("max", False)
                myResultBox.InsertString("=" & Format(fB, "###0.00"), False)
                myResultBox.InsertLineString("", False)

                myResultBox.InsertString("所以第" & Format(j * nT1, "###0"), False)
                myResultBox.InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。", False)
                myResultBox.InsertLineString("", False)

                myResultBox.InsertString("第" & Format(j + 1, "###0"), False)
                myResultBox.InsertString("层以下的模板支撑可以拆除。", False)
                myResultBox.InsertLineString("", False)
            End If

            myResultBox.InsertLineString("", False)
        Next

        myResultBox.InsertLineString("", False)

        myResultBox = Nothing
    End Sub


End Class
