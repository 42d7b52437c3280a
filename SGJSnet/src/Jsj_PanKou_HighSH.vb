''' <summary>
''' Builds the calculation report for a disk-lock (盘扣式) slab formwork support frame. It reads
''' precomputed results from the file CAL_XXXX.DAT in the work folder and writes formatted text,
''' formulas and pictures into frmTestMyControl.MyRechTxt1. WriteJiSuanShu writes the title, then
''' Write_Jing_Book opens the file and calls the section writers in a fixed order. Each writer pulls
''' its values with sequential Input calls, so it must read exactly the fields, in exactly the
''' order, that the file holds for it. Flags read from the file choose which sections appear, and
''' each check prints the pass or fail flag stored in the file, clearing the shared gblnOpt on
''' failure. WriteBasicValue runs first and stores the dead and live load factors that later
''' sections print.
''' </summary>
Public Class Jsj_PanKou_HighSH
    Inherits ClsBK
    ''' <summary>
    ''' Inserts the bitmap figures taken from strPath &amp; "BMP\" and the inline symbol images
    ''' drawn with InsertLaDing. It is released at the end of WriteJiSuanShu, so one instance serves
    ''' one report.
    ''' </summary>
    Private PowerBmp As New InsertBmp()
    ''' <summary>
    ''' Used only to turn the tube-type codes read in WriteBasicValue into display text through
    ''' GetSteelTubeType.
    ''' </summary>
    Private yFunc As New Jsj_Function
    ''' <summary>
    ''' Writes the shared sub-calculations chosen by a numeric code through WriteBookFunction, and
    ''' section properties through WritePlateSect. These calls read their own fields from the same
    ''' open file number, so they move the read position forward between this class's own Input
    ''' calls.
    ''' </summary>
    Private ComMB_Fun As New AppSlabJH  '注意引用构件命名空间

    ''' <summary>
    ''' Dead-load factor read by WriteBasicValue. WriteSlabLoad, WritePoleStability, WriteSlabGang1
    ''' and Write_MB_ProduceA print it, so they must run after WriteBasicValue or they show zero.
    ''' </summary>
    Private fDeadL_XiShu As Single
    ''' <summary>
    ''' Live-load factor read right after the dead-load factor. It is printed in the same
    ''' load-combination lines, e.g. 1.4 shows as "1.40" in WriteSlabLoad and as "1.400" in
    ''' WritePoleStability.
    ''' </summary>
    Private fLiveL_XiShu As Single
    Private nMark_SB As Integer   '记录施工模式的顺序码
    ''' <summary>
    ''' Factor printed in front of the load expressions when nMark_GuiFan is 5 (WriteBeamPlate,
    ''' Write_MB_ProduceA), with two decimals, e.g. 1.1 prints as "1.10".
    ''' </summary>
    Dim n_fXishu As Single '荷载影响系数
    ''' <summary>
    ''' Entry point. strPath is the folder whose BMP subfolder holds the figures, and strWork is the
    ''' folder holding the data file. The closing success line is written only if no check inside
    ''' Write_Jing_Book cleared gblnOpt. This class never sets gblnOpt to True, so its starting
    ''' value must come from outside.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        ' The title goes first so the report starts with the heading and the version line before
        ' any data is read.
        Call JSS_Title()
        Call Write_Jing_Book(strPath, strWork)

        If gblnOpt = True Then
            Call WriteW("盘扣式模板支撑架计算满足要求！", True, True, True)
        End If

        ' PowerBmp and ComMB_Fun are set to Nothing here, so a second call on the same instance
        ' would reach them as Nothing; use a new instance for each report.
        PowerBmp = Nothing
        ComMB_Fun = Nothing
    End Sub
    ''' <summary>
    ''' Writes the heading in the title style, then the version line in green. SetDefault afterwards
    ''' keeps the green from spilling into the body text.
    ''' </summary>
    Private Sub JSS_Title()
        Dim Temp_RTB1 As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        Call WriteT1("承插型盘扣式楼板模板支架计算书", False)
        Call SetGreen_Color(False)
        Call WriteS_U_D(strTestVersionBookTitle, True, False)
        Call SetDefault(False)
        Temp_RTB1 = Nothing
    End Sub

    '******************************************************************
    '将计算结果写入计算书文件中(盘扣式模板支架)
    '******************************************************************
    Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim nFileNum As Integer
        Dim nTP_Zhi As Integer
        Dim nMark As Integer

        Dim strFilePath As String
        ' The file name is joined by plain concatenation, so strWork must already end with a path
        ' separator, e.g. "D:\work\" gives "D:\work\CAL_XXXX.DAT".
        strFilePath = strWork & "CAL_XXXX.DAT"
        ' FreeFile picks an unused file number. Every section writer receives this number and
        ' reads from the current position, so the order of calls below must mirror the order of
        ' fields in the file.
        nFileNum = FreeFile()
        ' OpenMode.Input opens the file for sequential reading. Each Input call takes the next
        ' comma- or line-separated field and converts it to the type of the target variable.
        FileOpen(nFileNum, strFilePath, OpenMode.Input)

        ' All report text goes to this one rich-text control. The section writers reach the same
        ' control directly through frmTestMyControl, so their output simply appends in call order.
        Dim Temp_RTB1 As MyRechTxt2 = frmTestMyControl.MyRechTxt1


        '写入基本数据
        Call WriteBasicValue(nFileNum, strPath, strWork)
        '*********************************************************
        '写入模板面板的结算结果
        '*********************************************************
        Call SetHead_2(False)
        ' Section one is the panel check. WriteBasicValue, called just before, must come first
        ' because it consumes the leading fields and sets the load factors the later sections
        ' print.
        Temp_RTB1.InsertLineString("一、模板面板计算", False)
        Call SetDefault(False)
        ' WriteSlabPlate reads its own span-type flag and two load lines, then hands over to
        ' ComMB_Fun, which reads the remaining panel fields.
        Call WriteSlabPlate(nFileNum, strWork, strPath)

        '*************************************************************
        '写入内外楞的计算数值结果 
        '*************************************************************
        Input(nFileNum, nMark)
        ' The layout flag read just above picks sections two and three. 0 gives timber joists plus
        ' a transverse tube (code 10), 1 gives longitudinal tubes plus a transverse tube (code 9),
        ' and 2 gives timber joists plus a support beam (code 1). Any other value writes neither
        ' section and reads nothing for them, so the file must then continue directly with the
        ' load fields.
        If nMark = 0 Then   '水平内楞的方式
            '写入木方的计算结果 
            Call SetHead_2(False)
            Temp_RTB1.InsertLineString("二、支撑木方的计算", False)
            Call SetDefault(False)
            Call WriteSlabWood(nFileNum, strWork, strPath)
            '写入竖向外楞的计算结果
            Call SetHead_2(False)
            Temp_RTB1.InsertLineString("三、横向支撑钢管计算", False)
            Call SetDefault(False)
            ' Code 10 selects the transverse tube calculation inside ComMB_Fun. It reads all of
            ' its fields before control returns here for the next flag.
            Call ComMB_Fun.WriteBookFunction(10, nFileNum, strWork, strPath, 1, False)

            '写入纵向水平钢管的计算结果
            Input(nFileNum, nTP_Zhi)
            ' This second flag exists in the file only in the 0 branch. A value of 1 adds the
            ' longitudinal tube check (code 11); any other value reads nothing further here.
            If nTP_Zhi = 1 Then
                Call SetHead_2(False)
                Temp_RTB1.InsertLineString("　　纵向支撑钢管计算", False)
                Call SetDefault(False)
                Call ComMB_Fun.WriteBookFunction(11, nFileNum, strWork, strPath, 1, False)
            End If

        Else
            '竖直内楞的方式

            If nMark = 1 Then

                '写入纵向钢管的计算结果
                Call SetHead_2(False)
                Temp_RTB1.InsertLineString("二、纵向支撑钢管的计算", False)
                Call SetDefault(False)

                ' WriteSlabGang0 reads, in order, section properties, loads, moment results,
                ' stress, flag and deflection for the longitudinal tubes before the transverse
                ' tube code runs.
                Call WriteSlabGang0(nFileNum, strPath)

                Call SetHead_2(False)
                Temp_RTB1.InsertLineString("三、横向支撑钢管计算", False)
                Call SetDefault(False)
                ' Code 9 is the transverse tube variant used when longitudinal tubes carry the
                ' panel; it follows the tube fields just consumed.
                Call ComMB_Fun.WriteBookFunction(9, nFileNum, strWork, strPath, 1, False)

            Else
                ' Same timber block as the 0 branch, but section three is the support beam (code
                ' 1), and no extra flag is read afterwards.
                If nMark = 2 Then
                    '写入木方的计算结果 
                    Call SetHead_2(False)
                    Temp_RTB1.InsertLineString("二、支撑木方的计算", False)
                    Call SetDefault(False)
                    Call WriteSlabWood(nFileNum, strWork, strPath)
                    '写入横向外楞的计算结果
                    Call SetHead_2(False)
                    Temp_RTB1.InsertLineString("三、托梁的计算", False)
                    Call SetDefault(False)
                    Call ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1, False)
                End If

            End If


        End If

        '*************************************************************
        '写入作用于立杆的荷载值 
        '*************************************************************
        Call SetHead_2(False)
        ' Sections four and five are written for every layout. Their fields follow directly after
        ' whatever the layout branch consumed.
        Temp_RTB1.InsertLineString("四、立杆的稳定性计算荷载标准值", False)
        Call SetDefault(False)
        ' WriteSlabLoad reads the standard dead and live loads on one upright and prints the
        ' design-force formula built from the stored factors.
        Call WriteSlabLoad(nFileNum, strPath)

        '*************************************************************
        '写入立杆的稳定性计算
        '*************************************************************
        Call SetHead_2(False)
        Temp_RTB1.InsertLineString("五、立杆的稳定性计算", False)
        Call SetDefault(False)
        ' Writes the upright stability checks without and with wind; each failing check clears
        ' gblnOpt.
        Call WritePoleStability(nFileNum, 1, strPath)

        '*************************************************************
        '写入模板支架整体稳定性计算
        '*************************************************************
        Call SetHead_2(False)
        Temp_RTB1.InsertLineString("六、盘扣式模板支架整体稳定性计算", False)
        Call SetDefault(False)
        Input(nFileNum, nMark)
        ' The flag read just above decides section six. Flag 1 writes the overturning check and
        ' reads its fields. Any other value prints a fixed note and reads nothing for it.
        If nMark = 1 Then
            Call WriteFrameStability(nFileNum, 1, strPath)
        Else
            ' The height threshold appears only as text; the decision itself is the stored flag.
            Temp_RTB1.InsertLineString("盘扣式模板支架架体高度小于8m，依据规范不需要进行整体抗倾覆验算。", False)
            Temp_RTB1.InsertLineString("", False)
        End If
        '*************************************************************
        '写入基础承载力的计算
        '*************************************************************
        Input(nFileNum, nMark)
        ' Flag 1 writes the foundation bearing check. For any other value, section seven is left
        ' out entirely, heading included.
        If nMark = 1 Then
            Call SetHead_2(False)
            Temp_RTB1.InsertLineString("七、基础承载力计算", False)
            Call SetDefault(False)
            Call WriteBaseForce(nFileNum, strPath)
        End If

        Temp_RTB1 = Nothing

        ' FileClose takes a ParamArray of file numbers, so the single number is passed in a
        ' one-element array.
        Dim temp_FileNum(0) As Integer
        temp_FileNum(0) = nFileNum

        FileClose(temp_FileNum)
    End Sub


    '=================================================================================
    ' subroutine name:  WriteBasicValue(nFileNum, strPath)
    ' description:      写入基本数据
    ' parameter list:
    '   input:          nFileNum  Integer FileNumber
    '                   strPath   String  BMP Direct
    ' 修改时间：2015-3-24
    '=================================================================================
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim fJG_Xishu As Single
        Dim nChi_Gang As Integer  '材料类型
        Dim a As Single
        Dim b As Single
        Dim Wood_W As Single, Wood_M As Single, Wood_E As Single
        Dim Temp_Str As String  '钢管类型
        Dim Temp_RTB1 As MyRechTxt2

        ' The first field of the file is read into gui_fan_info but never printed. It still has to
        ' be consumed so that the load factors which follow line up.
        Dim gui_fan_info As String = ""

        Input(nFileNum, gui_fan_info)
        Temp_RTB1 = frmTestMyControl.MyRechTxt1
        Temp_RTB1.InsertLineString("", False)

        ' Dead factor, live factor, then steel strength, in this order. fSteelT_Strength is not
        ' declared in this class; the longitudinal tube pass and fail messages later print it.
        Input(nFileNum, fDeadL_XiShu)
        Input(nFileNum, fLiveL_XiShu)

        Input(nFileNum, fSteelT_Strength)  '钢材强度

        ' Copied to the global fields because WriteLianLoad prints gfDeadL_XiShu and gfLiveL_XiShu
        ' rather than this class's fields.
        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu


        Call SetHead_2(False)
        ' The list of governing standards is fixed text and does not depend on the file.
        Temp_RTB1.InsertLineString("依据规范:", False)
        Call SetDefault(False)
        Temp_RTB1.InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
        Temp_RTB1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
        Temp_RTB1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
        Temp_RTB1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
        Temp_RTB1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
        Temp_RTB1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
        Temp_RTB1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)

        Call SetHead_2(False)
        Temp_RTB1.InsertLineString("计算参数:", False)
        Call SetDefault(False)

        '******************************************
        '写入钢管的强度信息
        '******************************************
        Input(nFileNum, fJG_Xishu)
        ' Only the reduction factor comes from the file; both strength figures in this sentence
        ' are fixed text. Each WriteUpNote("2") places the superscript after "mm".
        Temp_RTB1.InsertString("盘扣式脚手架立杆钢管强度为300N/mm", False)
        Call WriteUpNote("2", False)
        Temp_RTB1.InsertString("，水平杆钢管强度为205.0 N/mm", False)
        Call WriteUpNote("2", False)
        ' Format "###0.00" keeps at least one integer digit and two decimals, e.g. 0.9 prints as
        ' "0.90" and 1 as "1.00".
        Temp_RTB1.InsertString("，钢管强度折减系数取" & Format(fJG_Xishu, "###0.00") & "。", False)

        Temp_RTB1.InsertLineString("", False)

        Dim Temp_H As Single
        Dim Jian_Ju As Single, H_Ju As Single, H_G As Single
        Dim nPD As Integer
        Input(nFileNum, Temp_H)
        ' The frame height is in metres with one decimal, e.g. 8 prints as "8.0m".
        Temp_RTB1.InsertLineString("模板支架搭设高度为" & Format(Temp_H, "###0.0") & "m，", False)
        ' nPD is a frame-type flag. Any value other than 1 prints the timber line further down. A
        ' value of 2 means the file also holds an extra text field after the timber values.
        Input(nFileNum, nPD)
        Input(nFileNum, Jian_Ju)
        ' Spacing and step are each printed with two decimals, e.g. 0.9 as "0.90m".
        Temp_RTB1.InsertString("立杆的纵距 b=" & Format(Jian_Ju, "###0.00") & "m，", False)

        Input(nFileNum, H_Ju)
        Temp_RTB1.InsertString("立杆的横距 l=" & Format(H_Ju, "###0.00") & "m，", False)

        Input(nFileNum, H_G)
        Temp_RTB1.InsertLineString("脚手架步距 h=" & Format(H_G, "###0.00") & "m。", False)

        Input(nFileNum, nChi_Gang)

        ' The same code variable is reused for four tubes. The second argument to GetSteelTubeType
        ' is 0 for the upright and 1 for the three horizontal members. The file order is upright,
        ' transverse, longitudinal, then inter-span transverse.
        Temp_Str = yFunc.GetSteelTubeType(nChi_Gang, 0)
        Temp_RTB1.InsertLineString("立杆钢管类型选择：" & Temp_Str & ";", False)

        Input(nFileNum, nChi_Gang)

        Temp_Str = yFunc.GetSteelTubeType(nChi_Gang, 1)
        Temp_RTB1.InsertLineString("横向水平杆钢管类型选择：" & Temp_Str & ";", False)

        Input(nFileNum, nChi_Gang)

        Temp_Str = yFunc.GetSteelTubeType(nChi_Gang, 1)
        Temp_RTB1.InsertLineString("纵向水平杆钢管类型选择：" & Temp_Str & ";", False)

        Input(nFileNum, nChi_Gang)

        Temp_Str = yFunc.GetSteelTubeType(nChi_Gang, 1)
        Temp_RTB1.InsertLineString("横向跨间水平杆钢管类型选择：" & Temp_Str & ";", False)

        '********************************************************
        '材料性质和模板支架用途，计算长度，连接方式设置
        '********************************************************
        Input(nFileNum, a)
        Input(nFileNum, b)
        Input(nFileNum, Wood_W)
        Input(nFileNum, Wood_M)

        ' a, b, Wood_W and Wood_M are scratch variables. Here they hold panel thickness, shear
        ' strength, bending strength and modulus. They are refilled below for the timber and load
        ' values, so each must be printed before its next Input.
        Temp_RTB1.InsertString("面板厚度" & Format(a, "###0.00") & "mm，剪切强度", False)
        Temp_RTB1.InsertString(Format(b, "###0.00") & "N/mm", False)
        Call WriteUpNote("2", False)
        Temp_RTB1.InsertString("，抗弯强度" & Format(Wood_W, "###0.00") & "N/mm", False)
        Call WriteUpNote("2", False)
        Temp_RTB1.InsertString("，弹性模量" & Format(Wood_M, "###0.00") & "N/mm", False)
        Call WriteUpNote("2", False)
        Temp_RTB1.InsertString("。", False)

        Temp_RTB1.InsertLineString("", False)

        ' Timber width, height and spacing are read as Integers, so "###0.00" pads them, e.g. 50
        ' prints as "50.00".
        Dim intMufang_B As Integer
        Dim intMufang_H As Integer
        Dim intMufang_Jianju As Integer
        Input(nFileNum, intMufang_B)

        Input(nFileNum, intMufang_H)
        Input(nFileNum, intMufang_Jianju)

        ' The timber strengths are read whatever nPD is, so the file always holds them. Only the
        ' printing is skipped when nPD is 1.
        Input(nFileNum, a)
        Input(nFileNum, b)
        Input(nFileNum, Wood_E)

        If nPD <> 1 Then
            Temp_RTB1.InsertString("木方" & Format(intMufang_B, "###0.00") & "×" & Format(intMufang_H, "###0.00") & "mm", False)
            Temp_RTB1.InsertString("，间距" & Format(intMufang_Jianju, "###0.00") & "mm，", False)
            Temp_RTB1.InsertLineString("", False)
            Temp_RTB1.InsertString("木方剪切强度", False)
            Temp_RTB1.InsertString(Format(a, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            Temp_RTB1.InsertString("，抗弯强度" & Format(b, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            Temp_RTB1.InsertString("，弹性模量" & Format(Wood_E, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            Temp_RTB1.InsertString("。", False)
            Temp_RTB1.InsertLineString("", False)
        End If

        '******************************************************
        '依据盘扣式模板支架结构特点的不同，计算长度的确定方式
        '******************************************************
        If nPD = 2 Then
            ' This text field is present only when nPD is 2. Reading it for any other value would
            ' shift every later field by one.
            Input(nFileNum, Temp_Str)

            Temp_RTB1.InsertString(Temp_Str & "。", False)
            Temp_RTB1.InsertLineString("", False)
        End If

        '*********静荷载参数的计算*************************************
        Input(nFileNum, a)
        Input(nFileNum, b)
        Input(nFileNum, Wood_W)
        Input(nFileNum, Wood_M)

        ' Two dead loads (formwork, then concrete with reinforcement) and two live loads
        ' (vibration, then construction) were read into the scratch variables before any is
        ' printed.
        Temp_RTB1.InsertString("模板自重" & Format(a, "###0.00") & "kN/m", False)
        Call WriteUpNote("2", False)
        Temp_RTB1.InsertString("，混凝土钢筋自重" & Format(b, "###0.00") & "kN/m", False)
        ' The concrete load's unit takes superscript 3; the other load units take 2.
        Call WriteUpNote("3", False)
        Temp_RTB1.InsertLineString("。", False)
        '******************************************************
        '***********活荷载参数的计算***********
        Temp_RTB1.InsertString("振捣混凝土荷载标准值" & Format(Wood_W, "###0.00") & "kN/m", False)
        Call WriteUpNote("2", False)
        Temp_RTB1.InsertString("，施工均布荷载标准值" & Format(Wood_M, "###0.00") & "kN/m", False)
        Call WriteUpNote("2", False)
        Temp_RTB1.InsertLineString("。", False)


        Dim ff, fn, ft As Single
        Dim nftmark As Integer
        ' The flag and the three bearing values are always read. nftmark = 1 only controls whether
        ' they are printed.
        Input(nFileNum, nftmark)
        Input(nFileNum, ff)
        Input(nFileNum, fn)
        Input(nFileNum, ft)

        If nftmark = 1 Then

            ' The characteristic value uses "###0", so it has no decimals, while the area keeps
            ' three, e.g. 120.4 prints "120" and 0.25 prints "0.250".
            Temp_RTB1.InsertString("地基承载力特征值" & Format(ff, "###0") & "kN/m", False)
            Call WriteUpNote("2", False)
            Temp_RTB1.InsertString("，基础底面扩展面积" & Format(fn, "###0.000") & "m", False)
            Call WriteUpNote("2", False)
            Temp_RTB1.InsertString("，地基承载力调整系数" & Format(ft, "###0.00") & "。", False)
            Temp_RTB1.InsertLineString("", False)
        End If


        '***********************************************************************
        '插入构件截图
        Call WriteSpace(32, False)
        ' WriteSpace indents each figure, and SetDefault after it resets the style for the caption
        ' line that follows.
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabPK.BMP", 100, 100, True, False)

        Call SetDefault(False)
        Temp_RTB1.InsertLineString("                  图  盘扣式楼板支撑架立面简图", False)
        Call WriteSpace(32, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh2.BMP", 100, 100, True, False)
        Call SetDefault(False)
        Temp_RTB1.InsertString("                  图  楼板支撑架立杆稳定性荷载计算单元", False)
        Temp_RTB1.InsertLineString("", False)

        Call SetDefault(False)
        ' The #4# markers inside the string are left for WriteZWL_U_D to render. Both section
        ' formulas are fixed text with no file values.
        Call WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        Temp_RTB1 = Nothing
    End Sub

    ' subroutine name:  WriteSlabLoad(nFileNum, strPath)
    ' description:      写入作用于立杆的荷载的计算过程
    ' parameter list:
    '   input:          nFileNum  Integer FileNumber
    '                   strPath   String  BMP Direct
    ' 修改时间：2017-11-14
    '=================================================================================
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim y1, x1, A_Value, BHD, B_Value As Single
        Dim Gang_Leixing As String = ""

        ' The leading text field of this section is read and not printed.
        Input(nFileNum, Gang_Leixing)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
            .InsertLineString("", False)
            Call SetBlackBold(False)
            .InsertString("1.静荷载标准值包括以下内容：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Call SetDefault(False)


            ' Each load term follows the same pattern: the factors are read first, then the
            ' result. The result is never recomputed here, so the printed total is whatever the
            ' file holds, even where the shown factors are rounded to three decimals.
            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, A_Value)
            .InsertString("(1)脚手架钢管的自重(kN)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("N", False)
            ' "N" followed by WriteDownNote("G1") renders the symbol N with subscript G1; the same
            ' pairing builds every subscripted symbol in this class.
            Call WriteDownNote("G1", False)
            .InsertString(" = " & Format(x1, "###0.000") & "×", False)
            .InsertString(Format(y1, "###0.000"), False)
            .InsertString("=" & Format(A_Value, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString("钢管的自重计算参照《盘扣式规范》附录A 。", False)
            .InsertLineString("", False)

            ' Formwork self-weight: three factors and a result, printed as x1×y1×BHD.
            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, BHD)
            Input(nFileNum, A_Value)
            .InsertString("(2)模板的自重(kN)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("N", False)
            Call WriteDownNote("G2", False)
            .InsertString(" = " & Format(x1, "###0.000") & "×", False)
            .InsertString(Format(y1, "###0.000") & "×", False)
            .InsertString(Format(BHD, "###0.000"), False)
            .InsertString("=" & Format(A_Value, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' Slab self-weight: four factors and a result, printed as x1×y1×BHD×B_Value.
            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, BHD)
            Input(nFileNum, B_Value)
            Input(nFileNum, A_Value)
            .InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("N", False)
            Call WriteDownNote("G3", False)
            .InsertString(" = " & Format(x1, "###0.000") & "×", False)

            .InsertString(Format(y1, "###0.000") & "×", False)
            .InsertString(Format(BHD, "###0.000") & "×", False)
            .InsertString(Format(B_Value, "###0.000"), False)

            .InsertString("=" & Format(A_Value, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' The total dead load is a single stored value. The expression beside it shows only
            ' the symbols N_G1+N_G2+N_G3, not their numbers.
            Input(nFileNum, A_Value)
            .InsertString("经计算得到，静荷载标准值 N", False)
            Call WriteDownNote("G", False)
            .InsertString(" = (N", False)
            Call WriteDownNote("G1", False)
            .InsertString("+N", False)
            Call WriteDownNote("G2", False)
            .InsertString("+N", False)
            Call WriteDownNote("G3", False)
            .InsertString(") = " & Format(A_Value, "###0.000") & "kN。", False)
            .InsertLineString("", False)
            Call SetBlackBold(False)
            .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
            .InsertLineString("", False)
            Call SetDefault(False)

            ' Live load, printed as (x1+y1)×BHD×B_Value, e.g. 2.5, 2, 1.2 and 0.9 show as
            ' "(2.500+2.000)×1.200×0.900=" followed by the stored result.
            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, BHD)
            Input(nFileNum, B_Value)
            Input(nFileNum, A_Value)
            .InsertString("经计算得到，活荷载标准值 N", False)
            Call WriteDownNote("Q", False)
            .InsertString(" = (" & Format(x1, "###0.000") & "+", False)
            .InsertString(Format(y1, "###0.000") & ")×", False)
            .InsertString(Format(BHD, "###0.000") & "×", False)
            .InsertString(Format(B_Value, "###0.000"), False)

            .InsertString("=" & Format(A_Value, "###0.000") & "kN", False)
            .InsertLineString("", False)
            Call SetBlackBold(False)
            .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            ' The design axial force appears only as a formula using the factors from
            ' WriteBasicValue, e.g. "1.20N_G + 1.40N_Q"; no numeric N is written here.
            .InsertString("                 N = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "N", False)
            Call WriteDownNote("G", False)
            .InsertString(" + ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "N", False)
            Call WriteDownNote("Q", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            .InsertLineString("", False)
        End With

    End Sub

    ' subroutine name:  Cal_Beam_Down_WoodTuo(nFileNum, nTP_Zhi, strWork, strPath)
    ' description:      计算区域1的顶梁的计算过程
    ' parameter list:
    '   input:          nFileNum  Integer FileNumber
    '                   nTP_Zhi=9 上下木方分层布置
    '                   nTP_Zhi=3 木方水平间距均匀布置
    '                   nTP_Zhi=6 双托梁顶托梁为木方代替
    '                   nTP_Zhi=7 双托梁木方为钢材代替
    '                   nTP_Zhi=8 双托梁木方布置在两托梁之间一片木方
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, _
                                      ByVal strPath As String)
        Dim Temp_Kind As String = ""
        ' The leading text field is consumed before any branch. nTP_Zhi comes from the caller, not
        ' from the file.
        Input(nFileNum, Temp_Kind)
        With frmTestMyControl.MyRechTxt1

            ' nTP_Zhi 7 and 9 both print the load derivation through Write_MB_ProduceA and then
            ' code 3; 7 follows with code 1 and 9 with code 4. Values up to 3, and 8, use code 4
            ' alone. 6 uses code 13. 4 and 5 write nothing after the text field.
            If nTP_Zhi = 7 Then
                Call SetBlackBold(False)
                .InsertString("（一）梁底木方计算", False)
                .InsertLineString("", False)
                Call SetDefault(False)
                Call Write_MB_ProduceA(nFileNum, strWork)
                Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)
                Call SetBlackBold(False)
                .InsertString("（二）梁底顶托梁计算", False)
                .InsertLineString("", False)
                Call SetDefault(False)
                Call ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1, False)
            Else
                If nTP_Zhi <= 3 Or nTP_Zhi = 8 Then
                    '木方的计算 
                    Call SetBlackBold(False)
                    .InsertString("  梁底木方计算", False)
                    .InsertLineString("", False)
                    Call SetDefault(False)
                    Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
                Else
                    If nTP_Zhi = 9 Then   '上层木方 + 下层木方的布置
                        Call SetBlackBold(False)
                        .InsertString("（一）上层木方计算", False)
                        .InsertLineString("", False)
                        Call SetDefault(False)
                        Call Write_MB_ProduceA(nFileNum, strWork)
                        Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)

                        Call SetBlackBold(False)
                        .InsertString("（二）下层木方计算", False)
                        .InsertLineString("", False)
                        Call SetDefault(False)
                        Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)

                    Else
                        If nTP_Zhi = 6 Then  '双托梁 顶托梁用木方代替  
                            Call SetBlackBold(False)
                            .InsertString(" 梁底顶托梁计算", False)
                            .InsertLineString("", False)
                            Call SetDefault(False)
                            Call ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, 1, False)
                        End If
                    End If
                End If
            End If

        End With

    End Sub

    ' subroutine name:  WritePoleStability(nFileNum)
    ' description:      计算立杆的稳定性
    ' parameter list:
    '   input:          nFileNum  Integer FileNumber
    '                   strPath   String  BMP Direct
    ' 修改时间：2015-3-24
    '=================================================================================
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim Fvalue As Single
        Dim Ax_W As Single, N_Value As Single, M_W As Single, L_W As Single
        Dim nMark As Integer
        Dim XSQ As Single, R_Wind As Single
        Dim fa_value As Single, WKValue As Single
        Dim ByJ_Value As Single
        Dim y1 As Single, x1 As Single, B_Value As Single

        Dim Temp_Str As String = "", Temp_Value As Single, Temp_Value1 As Single, Temp_Value2 As Single
        ' A leading text field is read and not printed.
        Input(nFileNum, Temp_Str)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Call WriteSpace(16, False)
            ' The no-wind formula is a bitmap. InsertLaDing with 5, 6 and 7 inserts the small
            ' symbol images written before the stability coefficient, stress and slenderness terms
            ' in this method.
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
            Call SetDefault(False)

            .InsertLineString("", False)

            ' N is read twice in this method: here for the parameter list, and again below for the
            ' no-wind stress line.
            Input(nFileNum, N_Value)
            .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(N_Value, "###0.00") & "kN", False)

            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            Call WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)

            ' The radius of gyration i is in cm. It stays in L_W and is reused in both slenderness
            ' lines.
            Input(nFileNum, L_W)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(L_W, "###0.00"), False)
            .InsertLineString("", False)

            ' The net area A is in cm². Both stress lines multiply it by 100 to show mm², e.g. 4.5
            ' becomes 450.
            Input(nFileNum, Ax_W)
            .InsertString("      A", False)

            .InsertString(" —— 立杆净截面面积 (cm", False)
            Call WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(Ax_W, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, M_W)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            Call WriteUpNote("3", False)
            .InsertString(")；W = " & Format(M_W, "###0.00"), False)
            .InsertLineString("", False)

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            ' Fvalue first holds the design strength [f]. It is overwritten below by the computed
            ' no-wind stress.
            Input(nFileNum, Fvalue)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(Fvalue, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            Call WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)

            .InsertLineString("", False)
            .InsertString("参照《盘扣式规范》2010，由公式计算 ", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            .InsertString("顶部立杆段：l", False)
            Call WriteDownNote("0", False)
            .InsertString(" = h", False)
            Call WriteUpNote("'", False)
            .InsertString("+2ka                    (1)", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            .InsertString("非顶部立杆段：l", False)
            Call WriteDownNote("0", False)
            .InsertString(" = ηh                        (2) ", False)
            .InsertLineString("", False)

            ' ByJ_Value is the correction factor η of formula (2). k is printed as the fixed text
            ' 0.7.
            Input(nFileNum, ByJ_Value)
            .InsertString("     η—— 计算长度修正系数，取值为" & Format(ByJ_Value, "###0.000") & "；", False)
            .InsertLineString("", False)
            .InsertString("     k —— 计算长度折减系数，可取0.7；", False)
            .InsertLineString("", False)

            ' fa_value first holds the extension length a in metres. The next block reuses it for
            ' l0.
            Input(nFileNum, fa_value)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(fa_value, "###0.00") & "m；", False)
            .InsertLineString("", False)


            ' No-wind block, read in this order: N, l0, slenderness, stability coefficient,
            ' stress. The pass flag follows after the lines are printed.
            Input(nFileNum, N_Value)
            Input(nFileNum, fa_value)
            Input(nFileNum, Temp_Value)
            Input(nFileNum, Temp_Value1)
            Input(nFileNum, Fvalue)

            Call WriteS_U_D("l&0&=" & Format(fa_value, "###0.000") & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)

            ' l0 and i are both shown in mm so the ratio is dimensionless, e.g. l0 = 1.5 m and i =
            ' 1.59 cm print "1500/15.9=" followed by the stored slenderness, not a recomputed
            ' quotient.
            Call WriteS_U_D("=" & Format(fa_value * 1000, "###0") & "/" & _
                            Format(L_W * 10, "###0.0") & "=" & Format(Temp_Value, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & Format(Temp_Value1, "###0.000"), False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)

            ' The stress is shown as N in newtons over φ×A in mm², e.g. N = 20 kN, φ = 0.5 and A =
            ' 4.5 cm² print "20000/(0.500×450)". Ax_W*100 is concatenated without Format, so it
            ' appears in default number form.
            Call WriteS_U_D("=" & Format(N_Value * 1000, "###0") & "/(" & Format(Temp_Value1, "###0.000") & "×" & _
                               Ax_W * 100 & ")=" & Format(Fvalue, "###0.000") & "N/mm#2#,", False, False)
            ' Flag 1 prints the pass line. Any other value prints the fail line and clears
            ' gblnOpt, which suppresses the closing success line in WriteJiSuanShu.
            Input(nFileNum, nMark)

            If nMark = 1 Then
                Call WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)

            Else
                Call WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If


            Call SetDefault(False)
            .InsertLineString("", False)


            .InsertLineString("", False)

            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            ' The wind-case formula is a bitmap. The moment formula below is fixed text; only its
            ' numbers come from the file.
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False)
            Call SetDefault(False)
            .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            Call WriteDownNote("W", False)
            .InsertString("依据扣件脚手架规范计算公式5.2.9", False)
            .InsertLineString("", False)
            .InsertString("                 M", False)
            Call WriteDownNote("W", False)
            .InsertString("=0.9×1.4W", False)
            Call WriteDownNote("k", False)
            .InsertString("l", False)
            Call WriteDownNote("a", False)
            .InsertString("h", False)
            Call WriteUpNote("2", False)
            .InsertString("/10", False)
            .InsertLineString("", False)
            .InsertString("其中  W", False)
            Call WriteDownNote("k", False)
            .InsertString(" ——  风荷载标准值(kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            ' Wind pressure block: the result W_k is read first, then the three factors in the
            ' order they are printed, μz, μs, w0.
            Input(nFileNum, WKValue)
            Input(nFileNum, y1)
            Input(nFileNum, x1)
            Input(nFileNum, B_Value)

            Call WriteSpace(16, False)
            Call WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(y1, "###0.000") & "×", False, False)
            .InsertString(Format(x1, "###0.000") & "×", False)
            .InsertString(Format(B_Value, "###0.000"), False)
            .InsertString("=" & Format(WKValue, "###0.000") & "kN/m", False)
            Call WriteUpNote("2", False)

            .InsertLineString("", False)

            ' Step h, the windward spacing la and the perpendicular spacing lb, all in metres with
            ' two decimals.
            Input(nFileNum, y1)
            Input(nFileNum, x1)
            Input(nFileNum, B_Value)
            .InsertString("      h —— 立杆的步距，" & Format(y1, "###0.00") & "m；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            Call WriteDownNote("a", False)
            .InsertString(" —— 立杆迎风面的间距，" & Format(x1, "###0.00") & "m；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            Call WriteDownNote("b", False)
            .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(B_Value, "###0.00") & "m；", False)
            .InsertLineString("", False)

            ' Moment block: the result is read first, then three values. The third value is
            ' printed twice to form the squared term of 0.9×1.4×W_k×la×h²/10.
            Input(nFileNum, Temp_Value2)
            Input(nFileNum, y1)
            Input(nFileNum, x1)
            Input(nFileNum, B_Value)

            .InsertString("风荷载产生的弯矩 M", False)
            Call WriteDownNote("w", False)
            .InsertString("=0.9×1.4×" & Format(y1, "###0.000") & "×", False)
            .InsertString(Format(x1, "###0.000") & "×", False)
            .InsertString(Format(B_Value, "###0.000") & "×", False)
            .InsertString(Format(B_Value, "###0.000") & "/10=", False)
            .InsertString(Format(Temp_Value2, "###0.000") & "kN.m；", False)
            .InsertLineString("", False)
            .InsertString("      N", False)
            Call WriteDownNote("w", False)
            .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            .InsertLineString("", False)

            Call WriteSpace(16, False)

            ' Axial force with wind: y1 and x1 are the standard dead and live loads, Temp_Value2
            ' and B_Value form the wind term, and Temp_Value is the result. They are read as y1,
            ' x1, B_Value, Temp_Value2, Temp_Value, which differs from the print order.
            Input(nFileNum, y1)
            Input(nFileNum, x1)
            Input(nFileNum, B_Value)

            Input(nFileNum, Temp_Value2)
            Input(nFileNum, Temp_Value)

            .InsertString("立杆N", False)
            Call WriteDownNote("w", False)
            ' Printed as dead factor×y1 + live factor×x1 + 0.9×live factor×Temp_Value2/B_Value =
            ' result, using the fields set in WriteBasicValue.
            .InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(y1, "###0.000"), False)
            .InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(x1, "###0.000"), False)
            .InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(Temp_Value2, "###0.000"), False)
            .InsertString("/" & Format(B_Value, "###0.000"), False)
            .InsertString("=" & Format(Temp_Value, "###0.000") & "kN", False)

            .InsertLineString("", False)

            ' Wind-case stability block, read in this order: N, l0, slenderness, φ, wind moment,
            ' section modulus, stress.
            Input(nFileNum, N_Value)
            Input(nFileNum, y1)
            Input(nFileNum, x1)
            Input(nFileNum, B_Value)
            Input(nFileNum, XSQ)
            Input(nFileNum, R_Wind)

            Input(nFileNum, Temp_Value)

            ' l0 is concatenated here without Format, so it prints in default number form, unlike
            ' the formatted l0 in the no-wind line.
            Call WriteS_U_D("l&0&=" & y1 & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)

            Call WriteS_U_D("=" & Format(y1 * 1000, "###0") & "/" & _
                            Format(L_W * 10, "###0.0") & "=" & Format(x1, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & Format(B_Value, "###0.000"), False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)

            ' The bending term converts kN·m to N·mm (×10⁶) and the modulus by ×1000, the
            ' cm³-to-mm³ factor, e.g. M = 0.1 kN·m and W = 4.73 cm³ print "+100000/4730".
            Call WriteS_U_D("=" & Format(N_Value * 1000, "###0") & "/(" & Format(B_Value, "###0.000") & "×" & _
                              Ax_W * 100 & ")+" & Format(XSQ * 1000 * 1000, "###0") & "/" & Format(R_Wind * 1000, "###0") & _
                                                "=" & Format(Temp_Value, "###0.000") & "N/mm#2#,", False, False)

            ' Same flag rule as the no-wind check: any value other than 1 clears gblnOpt.
            Input(nFileNum, nMark)
            If nMark = 1 Then
                Call WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                Call WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                gblnOpt = False
            End If


            Call SetDefault(False)
            .InsertLineString("", False)

            Call SetDefault(False)
            Call WriteSpace(8, False)
            ' A fixed advisory sentence that closes section five whatever the flags were.
            .InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

        End With

    End Sub

    ' subroutine name:  WriteSlabWood()
    ' description:      计算木方
    ' 修改时间：2015-3-24
    '=================================================================================
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, _
                                ByVal strPath As String)
        Dim fW_Value As Single
        Dim Sig_Value As Single
        Dim Temp_Kind As String = ""
        Dim fMianJi_Lr As Single


        ' The leading text field is consumed unprinted before the load lines.
        Input(nFileNum, Temp_Kind)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("木方按照均布荷载计算。", False)
            .InsertLineString("", False)

            Call SetBlackBold(False)
            Call WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)

            ' WriteLianLoad reads and prints the line loads and their factored values before this
            ' method reads its own three fields.
            Call WriteLianLoad(nFileNum, strPath)

            ' Unlike the other blocks, the total here is computed in place as (fW_Value +
            ' fMianJi_Lr) × Sig_Value, e.g. (1.2 + 0.8) × 0.9 = 1.800 kN. No separate result field
            ' is read for it.
            Input(nFileNum, fW_Value)
            Input(nFileNum, fMianJi_Lr)
            Input(nFileNum, Sig_Value)
            .InsertString("计算单元内的木方集中力为(" & Format(fW_Value, "###0.000") & "+", False)
            .InsertString(Format(fMianJi_Lr, "###0.000") & ")×", False)
            .InsertString(Format(Sig_Value, "###0.000"), False)
            .InsertString("=" & Format((fW_Value + fMianJi_Lr) * Sig_Value, "###0.000") & "kN", False)
            .InsertLineString("", False)
        End With

        With frmTestMyControl.MyRechTxt1
            Call SetBlackBold(False)
            Call WriteT3("2.木方的计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)

            ' Code 4 writes the timber member checks and reads their fields from the same file.
            Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
        End With
    End Sub

    ''' <summary>
    ''' Writes a longitudinal tube as a three-span continuous beam. Instead of calling
    ''' WriteLianLoad, it derives its own loads (board and railing, stacked material, construction
    ''' load). Every number comes from the file, and the pass flags clear gblnOpt as elsewhere.
    ''' </summary>
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim T_Value As Single
        Dim x1 As Single, y1 As Single, A_Value As Single, B_Value As Single
        Dim XSQ As Single, E_In As Single
        Dim Temp_Kind As String = ""
        Dim nMark As Integer
        Input(nFileNum, Temp_Kind)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)


            ' WritePlateSect reads and prints the section properties before any load field.
            Call ComMB_Fun.WritePlateSect(nFileNum)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
            Call SetDefault(False)
            Call WriteSpace(28, False)
            .InsertString("纵向钢管计算简图", False)

            .InsertLineString("", False)
            Call WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)
            Call SetDefault(False)

            ' Board and railing load, printed as x1 + y1×B_Value = A_Value.
            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, B_Value)
            Input(nFileNum, A_Value)
            .InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("1", False)
            .InsertString(" =" & Format(x1, "###0.000") & "+", False)
            .InsertString(Format(y1, "###0.000") & "×", False)
            .InsertString(Format(B_Value, "###0.000") & "", False)
            .InsertString("=" & Format(A_Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, A_Value)
            .InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("21", False)
            .InsertString(" = " & Format(x1, "###0.000") & "×", False)
            .InsertString(Format(y1, "###0.000"), False)
            .InsertString("=" & Format(A_Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("(3)施工荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, A_Value)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("22", False)
            .InsertString(" = " & Format(x1, "###0.000") & "×", False)
            .InsertString(Format(y1, "###0.000"), False)
            .InsertString("=" & Format(A_Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, A_Value)
            .InsertString("经计算得到，活荷载标准值 q", False)
            Call WriteDownNote("2", False)
            .InsertString(" = " & Format(x1, "###0.000") & "+", False)
            .InsertString(Format(y1, "###0.000"), False)
            .InsertString("=" & Format(A_Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            Call WriteT3("2.抗弯强度计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)
            .InsertLineString("", False)

            .InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("最大弯矩计算公式如下:", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)
            Call SetDefault(False)

            .InsertLineString("", False)
            .InsertString("最大支座力计算公式如下:", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100, 100, True, False)
            Call SetDefault(False)
            ' Factored dead load: the raw value, then the stored result, with the dead factor
            ' taken from WriteBasicValue.
            Input(nFileNum, x1)
            Input(nFileNum, y1)
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(x1, "###0.000") & "=", False)
            .InsertString(Format(y1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)


            ' Factored live load, printed as live factor×x1 + live factor×y1 = B_Value.
            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, B_Value)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(x1, "###0.000") & "+", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(y1, "###0.000") & "=", False)
            .InsertString(Format(B_Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' The moment block reads q1, q2, span and M. q1, q2 and span stay in x1, B_Value and
            ' y1 for the support-force line, which reads only its own result.
            Input(nFileNum, x1)
            Input(nFileNum, B_Value)
            Input(nFileNum, y1)
            Input(nFileNum, T_Value)
            .InsertString("最大弯矩 M", False)
            Call WriteDownNote("max", False)
            ' Printed as (0.10q1 + 0.117q2)l², e.g. 5, 3 and 1.2 show
            ' "(0.10×5.000+0.117×3.000)×1.200²=" followed by the stored moment.
            .InsertString("=(0.10×" & Format(x1, "###0.000") & "+", False)
            .InsertString("0.117×" & Format(B_Value, "###0.000") & ")×", False)
            .InsertString(Format(y1, "###0.000"), False)
            Call WriteUpNote("2", False)
            .InsertString("=" & Format(T_Value, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            Input(nFileNum, T_Value)
            .InsertString("最大支座力 N = (1.1×" & Format(x1, "###0.000"), False)
            ' B_Value and y1 have two decimals here but three in the moment line, so the same
            ' value can appear with different precision.
            .InsertString("+1.2×" & Format(B_Value, "###0.00"), False)
            .InsertString(")×" & Format(y1, "###0.00"), False)
            .InsertString("=" & Format(T_Value, "###0.000") & "kN", False)
            .InsertLineString("", False)
            ' Bending stress shown as M×10⁶/W, with M in x1, W in y1 and the stored stress in
            ' T_Value.
            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, T_Value)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" & Format(x1, "###0.000") & "×10", False)
            Call WriteUpNote("6", False)
            .InsertString("/" & Format(y1, "###0.0"), False)
            .InsertString("=" & Format(T_Value, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, nMark)
            ' The verdict comes from the stored flag. The limit in the message is the steel
            ' strength read in WriteBasicValue, printed with one decimal.
            If nMark = 1 Then
                Call WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            .InsertLineString("", False)
            Call SetBlackBold(False)
            Call WriteT3("3.挠度计算", False)

            .InsertLineString("", False)
            Call SetDefault(False)
            .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("计算公式如下:", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100, True, False)
            Call SetDefault(False)
            Input(nFileNum, x1)
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(x1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, x1)
            Input(nFileNum, B_Value)
            Input(nFileNum, y1)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(x1, "###0.000") & "+", False)
            .InsertString(Format(B_Value, "###0.000") & "=", False)
            .InsertString(Format(y1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' Deflection block, read in this order: q1, q2, span, the two stiffness terms, then
            ' the result. It is printed as (0.677q1 + 0.990q2)l⁴/(100×y1×10⁵×E_In).
            Input(nFileNum, x1)
            Input(nFileNum, XSQ)
            Input(nFileNum, B_Value)
            Input(nFileNum, y1)
            Input(nFileNum, E_In)
            Input(nFileNum, T_Value)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(Format(x1, "###0.000") & "+0.990×", False)
            .InsertString(Format(XSQ, "###0.000") & ")×", False)
            .InsertString(Format(B_Value, "###0.0"), False)
            Call WriteUpNote("4", False)
            .InsertString("/(100×" & Format(y1, "###0.00") & "×10", False)
            Call WriteUpNote("5", False)
            .InsertString("×" & Format(E_In, "###0.0") & ")", False)
            .InsertString("=" & Format(T_Value, "###0.000") & "mm", False)
            .InsertLineString("", False)

            ' The limit text uses the span read here, e.g. 1200 prints "1200.0/150与10mm". The
            ' comparison itself is the stored flag.
            Input(nFileNum, x1)
            Input(nFileNum, nMark)

            If nMark = 1 Then
                Call WriteW("纵向钢管的最大挠度小于" & Format(x1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("纵向钢管的最大挠度大于" & Format(x1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)

        End With

    End Sub

    ''*************************************************************************
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim x1 As Single, y1 As Single, A_Value As Single, B_Value As Single
        Dim XSQ As Single, E_In As Single
        Dim Temp_Kind As String = ""
        Dim nMark As Integer
        ' The leading text field is consumed unprinted.
        Input(nFileNum, Temp_Kind)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            '写入钢管的截面参数
            Call ComMB_Fun.WritePlateSect(nFileNum)
            ' Section properties from WritePlateSect come before the loads from WriteLianLoad;
            ' both read from the file in this order.
            Call WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            Call WriteLianLoad(nFileNum, strPath)

        End With

        With frmTestMyControl.MyRechTxt1
            Call WriteT3("2.抗弯强度计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            ' WriteLianMQ prints moment, shear and support force. The stress fields and the flag
            ' come directly after them in the file.
            Call WriteLianMQ(nFileNum, strPath)
            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, A_Value)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" & Format(x1, "###0.000") & "×10", False)
            Call WriteUpNote("6", False)
            .InsertString("/" & Format(y1, "###0.0"), False)
            .InsertString("=" & Format(A_Value, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, nMark)
            If nMark = 1 Then
                Call WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            Call SetDefault(False)
            .InsertLineString("", False)
            Call WriteT3("3.挠度计算", False)

            .InsertLineString("", False)
            Call SetDefault(False)
            ' Deflection fields follow the same order as in WriteSlabGang1: q1, q2, span, the two
            ' stiffness terms, result.
            Input(nFileNum, x1)
            Input(nFileNum, XSQ)
            Input(nFileNum, B_Value)
            Input(nFileNum, y1)
            Input(nFileNum, E_In)
            Input(nFileNum, A_Value)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(Format(x1, "###0.000") & "+0.990×", False)
            .InsertString(Format(XSQ, "###0.000") & ")×", False)
            .InsertString(Format(B_Value, "###0.0"), False)
            Call WriteUpNote("4", False)
            .InsertString("/(100×" & Format(y1, "###0.00") & "×10", False)
            Call WriteUpNote("5", False)
            .InsertString("×" & Format(E_In, "###0.0") & ")", False)
            .InsertString("=" & Format(A_Value, "###0.000") & "mm", False)
            .InsertLineString("", False)

            ' The span drives only the printed limit text; pass or fail is the stored flag.
            Input(nFileNum, x1)
            Input(nFileNum, nMark)

            If nMark = 1 Then
                Call WriteW("纵向钢管的最大挠度小于" & Format(x1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("纵向钢管的最大挠度大于" & Format(x1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            .InsertLineString("", False)

        End With

    End Sub

    ''***************************************************
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim x1, Y1, A_Value, B_Value, q1 As Single
        Dim nTmp As Long
        With frmTestMyControl.MyRechTxt1

            .InsertLineString("", False)
            ' nTmp 0 writes the panel as a three-span continuous beam and finishes with code 7.
            ' Any other value writes it as simply supported and uses code 18, so the text matches
            ' the calculation that follows.
            Input(nFileNum, nTmp)
            If nTmp = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            End If

            .InsertLineString("", False)

            ' Dead load: the width x1 is printed twice, so the line reads Y1×A_Value×x1 +
            ' B_Value×x1 = q1, e.g. 25×0.12×1 + 0.3×1 prints with a stored 3.300.
            Input(nFileNum, x1)
            Input(nFileNum, Y1)
            Input(nFileNum, A_Value)
            Input(nFileNum, B_Value)
            Input(nFileNum, q1)
            .InsertString("静荷载标准值 q1 = " & Format(Y1, "###0.000"), False)
            .InsertString("×" & Format(A_Value, "###0.000"), False)
            .InsertString("×" & Format(x1, "###0.000"), False)
            .InsertString("+" & Format(B_Value, "###0.000"), False)
            .InsertString("×" & Format(x1, "###0.000"), False)
            .InsertString("=" & Format(q1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            ' Live load, printed as (Y1 + A_Value)×x1 = q1.
            Input(nFileNum, x1)
            Input(nFileNum, Y1)
            Input(nFileNum, A_Value)
            Input(nFileNum, q1)
            .InsertString("活荷载标准值 q2 = (" & Format(Y1, "###0.000"), False)
            .InsertString("+" & Format(A_Value, "###0.000"), False)
            .InsertString(")×" & Format(x1, "###0.000"), False)
            .InsertString("=" & Format(q1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            If nTmp = 0 Then
                Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)
            Else
                Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
            End If

        End With
    End Sub

    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim x1, Y1, A_Value, B_Value, q1 As Single
        Dim nTmp As Long
        ' nTmp is read before anything is printed. Values up to 3, and 6 and 8, use the multi-span
        ' derivation in Write_MB_ProduceA with code 5. 5 means simply supported with code 18. Any
        ' other value is written as three-span with code 7.
        Input(nFileNum, nTmp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)

            '**************************************************
            If nTmp <= 3 Or nTmp = 6 Or nTmp = 8 Then '多跨连续梁情形
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
                .InsertLineString("", False)
                Call Write_MB_ProduceA(nFileNum, strWork)
                Call ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, 1, False)

            Else '单跨简支梁或者三跨连续梁

                If nTmp = 5 Then
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
                Else
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
                End If
                .InsertLineString("", False)

                Input(nFileNum, x1)
                Input(nFileNum, Y1)
                Input(nFileNum, A_Value)
                Input(nFileNum, B_Value)
                Input(nFileNum, q1)
                ' nMark_GuiFan 3 prefixes "0.9×(", 5 prefixes n_fXishu and "(", and anything else
                ' adds no factor. The closing bracket below is added for the same two values, so
                ' the brackets balance.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(Y1, "###0.000"), False)
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString("考虑结构重要系数，静荷载标准值 q1 =" & Format(n_fXishu, "###0.00") & "×(" & Format(Y1, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " & Format(Y1, "###0.000"), False)
                End If

                .InsertString("×" & Format(A_Value, "###0.000"), False)
                .InsertString("×" & Format(x1, "###0.000"), False)
                .InsertString("+" & Format(B_Value, "###0.000"), False)
                .InsertString("×" & Format(x1, "###0.000"), False)
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" & Format(q1, "###0.000") & "kN/m", False)
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString(")=" & Format(q1, "###0.000") & "kN/m", False)
                Else
                    .InsertString("=" & Format(q1, "###0.000") & "kN/m", False)
                End If
                .InsertLineString("", False)

                Input(nFileNum, x1)
                Input(nFileNum, Y1)
                Input(nFileNum, A_Value)
                Input(nFileNum, q1)
                ' For q2 an opening bracket is written for every nMark_GuiFan value, so the single
                ' ")" before "×x1" balances in all cases.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(Y1, "###0.000"), False)
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString("考虑结构重要系数，活荷载标准值 q2 =" & Format(n_fXishu, "###0.00") & "×(" & Format(Y1, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" & Format(Y1, "###0.000"), False)
                End If

                .InsertString("+" & Format(A_Value, "###0.000"), False)
                .InsertString(")×" & Format(x1, "###0.000"), False)
                .InsertString("=" & Format(q1, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                ' The follow-up code matches the span text written above: 18 for simple support, 7
                ' otherwise.
                If nTmp = 5 Then    '单跨简支梁
                    Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
                Else

                    Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)

                End If
            End If

        End With


    End Sub

    ''''================================================================
    '连续梁体系 面板按照均布荷载作用下的抗弯强度 可变跨度
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        ' Derives the beam load in three terms, then the factored uniform load q and the factored
        ' point load P. Cal_Beam_Down_WoodTuo and WriteBeamPlate call it right before a ComMB_Fun
        ' code, which reads the fields that follow.
        Dim x1 As Single, y1 As Single
        Dim B_Value As Single, A_Value As Single, D_Value As Single

        With frmTestMyControl.MyRechTxt1
            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
            .InsertLineString("", False)
            Call WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)

            ' Concrete line load, printed as x1×y1×A_Value = B_Value.
            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, A_Value)
            Input(nFileNum, B_Value)
            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("1", False)
            .InsertString(" = " & Format(x1, "###0.000") & "×", False)
            .InsertString(Format(y1, "###0.000") & "×", False)
            .InsertString(Format(A_Value, "###0.000"), False)
            .InsertString("=" & Format(B_Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' Formwork line load, printed as x1×y1×(2×A_Value+D_Value)/D_Value. D_Value appears
            ' both inside the bracket and as the divisor, e.g. 0.5×1.0×(2×0.8+0.4)/0.4 = 2.5.
            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, A_Value)
            Input(nFileNum, D_Value)
            Input(nFileNum, B_Value)
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("2", False)
            .InsertString(" = " & Format(x1, "###0.000") & "×", False)
            .InsertString(Format(y1, "###0.000") & "×(2×", False)
            .InsertString(Format(A_Value, "###0.000") & "+", False)
            .InsertString(Format(D_Value, "###0.000") & ")/", False)
            .InsertString(Format(D_Value, "###0.000"), False)
            .InsertString("=" & Format(B_Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' Point live load, printed as (x1+y1)×A_Value×D_Value in kN.
            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, A_Value)
            Input(nFileNum, D_Value)
            Input(nFileNum, B_Value)
            .InsertString("经计算得到，活荷载标准值 P", False)
            Call WriteDownNote("1", False)
            .InsertString(" = (" & Format(x1, "###0.000") & "+", False)
            .InsertString(Format(y1, "###0.000") & ")×", False)
            .InsertString(Format(A_Value, "###0.000") & "×", False)
            .InsertString(Format(D_Value, "###0.000"), False)
            .InsertString("=" & Format(B_Value, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            '****************************************
            '模板支架所在区域的施工荷载不同，连续梁单元数量的多少不同等
            '****************************************
            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, A_Value)
            ' Same bracket rule as in WriteBeamPlate: values 3 and 5 open a bracket and close it
            ' before "="; other values use none.
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False)
            ElseIf nMark_GuiFan = 5 Then
                .InsertString("考虑结构重要系数，均布荷载 q =" & Format(n_fXishu, "###0.00") & "×(", False)
            Else
                .InsertString("均布荷载 q = ", False)
            End If

            ' Both terms of q use the dead factor; the live part enters only through P below.
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(x1, "###0.000") & "+", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            If nMark_GuiFan = 3 Or nMark_GuiFan = 5 Then
                .InsertString(Format(y1, "###0.000") & ")=", False)
            Else
                .InsertString(Format(y1, "###0.000") & "=", False)
            End If

            .InsertString(Format(A_Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            Input(nFileNum, x1)
            Input(nFileNum, y1)
            ' P never gets a bracket, since its expression is a single product.
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×", False)
            ElseIf nMark_GuiFan = 5 Then
                .InsertString("考虑结构重要系数，集中荷载 P =" & Format(n_fXishu, "###0.00") & "×", False)
            Else
                .InsertString("集中荷载 P = ", False)
            End If

            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(x1, "###0.000") & "=", False)
            .InsertString(Format(y1, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub

    ''''============================================================
    '连续梁体系木方承受的荷载值  宽长相同 间距 1尺
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim x1 As Single, y1 As Single, A_Value As Single, B_Value As Single
        Dim XSQ As Single, fMianJi_Lr As Single
        With frmTestMyControl.MyRechTxt1

            ' Reads 16 fields in a fixed order: slab weight (4), formwork weight (3), live load
            ' (4), factored dead load (3), factored live load (2).
            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, A_Value)
            Input(nFileNum, B_Value)
            .InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("11", False)
            .InsertString(" = " & Format(x1, "###0.000") & "×", False)
            .InsertString(Format(y1, "###0.000") & "×", False)
            .InsertString(Format(A_Value, "###0.000"), False)
            .InsertString("=" & Format(B_Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, B_Value)
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("12", False)
            .InsertString(" = " & Format(x1, "###0.000") & "×", False)
            .InsertString(Format(y1, "###0.000"), False)
            .InsertString("=" & Format(B_Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            .InsertLineString("", False)

            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, XSQ)
            Input(nFileNum, B_Value)
            .InsertString("经计算得到，活荷载标准值 q", False)
            Call WriteDownNote("2", False)
            .InsertString(" = (" & Format(x1, "###0.000") & "+", False)
            .InsertString(Format(y1, "###0.000") & ")×", False)
            .InsertString(Format(XSQ, "###0.000"), False)
            .InsertString("=" & Format(B_Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)


            Input(nFileNum, x1)
            Input(nFileNum, y1)
            Input(nFileNum, fMianJi_Lr)

            .InsertString("静荷载 q1 = ", False)
            ' The factors printed here are the globals copied in WriteBasicValue, which equal
            ' fDeadL_XiShu and fLiveL_XiShu.
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(x1, "###0.000") & "+", False)
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(y1, "###0.000") & "=", False)
            .InsertString(Format(fMianJi_Lr, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            Input(nFileNum, x1)
            Input(nFileNum, y1)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(x1, "###0.000") & "=", False)
            .InsertString(Format(y1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

        End With


    End Sub

    ''' <summary>
    ''' Writes three continuous-beam results. Each is read as two values plus a result.
    ''' </summary>
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fQL_Value As Single
        Dim QL_Value As Single
        Dim D_Value As Single
        With frmTestMyControl.MyRechTxt1

            Input(nFileNum, fQL_Value)
            Input(nFileNum, QL_Value)
            Input(nFileNum, D_Value)
            ' In M = 0.1ql², QL_Value is printed as q and fQL_Value twice as l, e.g.
            ' 0.1×5.00×1.20×1.20 followed by the stored 0.720.
            .InsertString("最大弯矩 M = 0.1ql", False)
            Call WriteUpNote("2", False)
            .InsertString("=0.1×" & Format(QL_Value, "###0.00"), False)
            .InsertString("×" & Format(fQL_Value, "###0.00"), False)
            .InsertString("×" & Format(fQL_Value, "###0.00"), False)
            .InsertString("=" & Format(D_Value, "###0.000") & "kN.m", False)
            .InsertLineString("", False)

            Input(nFileNum, fQL_Value)
            Input(nFileNum, QL_Value)
            Input(nFileNum, D_Value)
            ' Shear and support force are shown as 0.6 and 1.1 times the product of their two
            ' values; each result is read, not computed.
            .InsertString("最大剪力 Q=0.6×", False)
            .InsertString(Format(fQL_Value, "###0.000") & "×", False)
            .InsertString(Format(QL_Value, "###0.000") & "=", False)
            .InsertString(Format(D_Value, "###0.000") & "kN", False)
            .InsertLineString("", False)

            Input(nFileNum, fQL_Value)
            Input(nFileNum, QL_Value)
            Input(nFileNum, D_Value)
            .InsertString("最大支座力 N=1.1×", False)
            .InsertString(Format(fQL_Value, "###0.000") & "×", False)
            .InsertString(Format(QL_Value, "###0.000") & "=", False)
            .InsertString(Format(D_Value, "###0.000") & "kN", False)
            .InsertLineString("", False)

        End With

    End Sub

    ''* subroutine name:  WriteFrameStability(nFileNum,nType)
    '* description:      整体稳定性
    '* parameter list:
    '*   input:          nFileNum  Integer FileNumber
    '*   output:         N/A
    '*
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim nMark As Integer
        Dim WKValue As Single, YiKang_W As Single, M1_W As Single
        Dim Temp_Str As String = ""
        Dim fG1_Value As Single
        Dim x1 As Single, y1 As Single, A_Value As Single, B_Value As Single

        ' The leading text field is consumed unprinted; the opening lines and the M_T < M_R
        ' condition are fixed text.
        Input(nFileNum, Temp_Str)
        With frmTestMyControl.MyRechTxt1

            .InsertLineString("依据盘扣式规范JGJ 231-2010 和混凝土施工规范GB 50666-2011：", False)
            .InsertLineString("盘扣式板模板支架应按混凝土浇筑前和混凝土浇筑时两种工况进行抗倾覆验算。", False)
            .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
            Call WriteS_U_D("        M&T&<M&R&", True, False)
            Call WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
            Call WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
            .InsertLineString("", False)

            ' Frame weight moment, printed as 0.9×G/y1×x1×x1/2, so the width term x1 is squared by
            ' repeating it.
            Input(nFileNum, fG1_Value)    '支架自重
            Input(nFileNum, y1)
            Input(nFileNum, x1)
            Input(nFileNum, A_Value)
            .InsertLineString("支架自重产生抗倾覆力矩：", False)
            Call WriteS_U_D("     M&G1& = 0.9×" & Format(fG1_Value, "###0.000") & _
                            "/" & Format(y1, "###0.000") & "×" & _
                            Format(x1, "###0.000") & "×" & _
                            Format(x1, "###0.000") & "/2 = " & _
                            Format(A_Value, "###0.000") & "kN.m", True, False)


            ' The formwork weight line multiplies by y1 where the frame line divides by it; both
            ' just print the stored values.
            Input(nFileNum, fG1_Value)    '模板自重
            Input(nFileNum, y1)
            Input(nFileNum, x1)
            Input(nFileNum, A_Value)
            .InsertLineString("模板自重产生抗倾覆力矩：", False)
            Call WriteS_U_D("     M&G2& = 0.9×" & Format(fG1_Value, "###0.000") & _
                            "×" & Format(y1, "###0.000") & "×" & _
                            Format(x1, "###0.000") & "×" & _
                            Format(x1, "###0.000") & "/2 = " & _
                            Format(A_Value, "###0.000") & "kN.m", True, False)

            ' The concrete weight line reads five values: A_Value is the squared term and B_Value
            ' the stored moment.
            Input(nFileNum, fG1_Value)    '钢筋混凝土自重
            Input(nFileNum, y1)
            Input(nFileNum, x1)
            Input(nFileNum, A_Value)
            Input(nFileNum, B_Value)
            .InsertLineString("钢筋混凝土自重产生抗倾覆力矩：", False)
            Call WriteS_U_D("     M&G3& = 0.9×" & Format(fG1_Value, "###0.000") & _
                            "×" & Format(y1, "###0.000") & "×" & Format(x1, "###0.000") & _
                            "×" & Format(A_Value, "###0.000") & _
                            "×" & Format(A_Value, "###0.000") & _
                            "/2 = " & Format(B_Value, "###0.000") & "kN.m", True, False)

            ' Wind block reads seven values: the w_k result first, then its three factors, then
            ' the two moment terms and M_w. YiKang_W is printed with #2#, so it appears squared.
            Input(nFileNum, y1)           '风荷载标准值
            Input(nFileNum, x1)
            Input(nFileNum, A_Value)
            Input(nFileNum, B_Value)
            Input(nFileNum, WKValue)
            Input(nFileNum, YiKang_W)
            Input(nFileNum, M1_W)

            .InsertLineString("风荷载产生的倾覆力矩：", False)
            Call WriteS_U_D("     w&k& = " & Format(x1, "###0.000") & "×" & Format(A_Value, "###0.000") & _
                            "×" & Format(B_Value, "###0.000") & " = " & Format(y1, "###0.000") & "kN/m2", True, False)
            Call WriteS_U_D("     M&w& = 1.4×" & Format(y1, "###0.000") & "×" & Format(WKValue, "###0.000") & _
                            "×" & Format(YiKang_W, "###0.000") & "#2# / 2  = " & Format(M1_W, "###0.000") & "kN.m", True, False)


            ' y1 is the total permanent load, B_Value the force shown as y1×2%, and fG1_Value the
            ' moment 1.4×B_Value×YiKang_W. x1, A_Value and WKValue are read only to keep the
            ' sequence, e.g. 250 prints "250.000×2% = 5.000".
            Input(nFileNum, y1)                '永久荷载
            Input(nFileNum, x1)
            Input(nFileNum, A_Value)
            Input(nFileNum, B_Value)           '附加水平荷载
            Input(nFileNum, WKValue)
            Input(nFileNum, YiKang_W)
            Input(nFileNum, fG1_Value)
            .InsertLineString("附加水平荷载产生倾覆力矩(附加水平荷载取永久荷载的2%)：", False)
            Call WriteS_U_D("     永久荷载(包括支架、模板、钢筋混凝土自重)为 " & Format(y1, "###0.000") & "kN", True, False)
            Call WriteS_U_D("     附加水平荷载：F&sp& = " & Format(y1, "###0.000") & "×2% = " & Format(B_Value, "###0.000") & "kN", True, False)
            Call WriteS_U_D("     M&sp& = 1.4×" & Format(B_Value, "###0.000") & "×" & Format(YiKang_W, "###0.000") & " = " & Format(fG1_Value, "###0.000") & "kN.m", True, False)

            ' This value is the multiplier shared by both load cases' overturning lines, M_T =
            ' fG1_Value × y1.
            Input(nFileNum, fG1_Value)

            .InsertLineString("工况一：混凝土浇筑前", False)
            Input(nFileNum, y1)
            Input(nFileNum, x1)
            Input(nFileNum, A_Value)
            Input(nFileNum, B_Value)
            Input(nFileNum, WKValue)
            ' Case one reads y1, M_T, two resisting moments, their sum and the pass flag.
            Input(nFileNum, nMark)

            Call WriteS_U_D("　　　　倾覆力矩   M&T&=" & Format(fG1_Value, "###0.000") & "×" & Format(y1, "###0.000") & "=" & Format(x1, "###0.000") & "kN.m", True, False)
            Call WriteS_U_D("　　　　抗倾覆力矩 M&R&=" & Format(A_Value, "###0.000") & "+" & Format(B_Value, "###0.000") & "=" & Format(WKValue, "###0.000") & "kN.m", True, False)
            ' The text colour is chosen by the flag for the verdict lines. SetDefault resets it
            ' before the next case.
            If nMark = 1 Then
                Call SetRed_Color(False)
                Call WriteS_U_D(" 浇筑前抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
            Else
                Call SetGreen_Color(False)
                Call WriteS_U_D(" 浇筑前抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                Call WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                gblnOpt = False
            End If

            Call SetDefault(False)
            .InsertLineString("工况二：混凝土浇筑时", False)
            ' Case two has a third resisting term, so it reads one more value than case one before
            ' its flag.
            Input(nFileNum, y1)
            Input(nFileNum, x1)
            Input(nFileNum, A_Value)
            Input(nFileNum, B_Value)
            Input(nFileNum, WKValue)
            Input(nFileNum, YiKang_W)
            Input(nFileNum, nMark)
            Call WriteS_U_D("　　　　倾覆力矩   M&T&=" & Format(fG1_Value, "###0.000") & "×" & Format(y1, "###0.000") & "=" & Format(x1, "###0.000") & "kN.m", True, False)
            Call WriteS_U_D("　　　　抗倾覆力矩   M&R&=" & Format(A_Value, "###0.000") & "+" & Format(B_Value, "###0.000") & "+" & _
                                               Format(WKValue, "###0.000") & "=" & Format(YiKang_W, "###0.000") & "kN.m", True, False)
            If nMark = 1 Then
                Call SetRed_Color(False)
                Call WriteS_U_D(" 浇筑时抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
            Else
                Call SetGreen_Color(False)
                Call WriteS_U_D(" 浇筑时抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                Call WriteS_U_D(" 建议采取措施减小水平附加荷载或采用拉杆与结构连接等！", True, True)
                gblnOpt = False
            End If

            Call SetDefault(False)
        End With

    End Sub

    '********************************************
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim Fazhi_W As Single, nMark2 As Integer
        Dim strTemp As String = ""

        ' The leading text field is consumed unprinted.
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            .InsertLineString("", False)
            .InsertString("                   p ≤ f", False)
            Call WriteDownNote("g", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' Fazhi_W is reused for every printed value: p, N, A, f_g, k_c, then f_gk, with the
            ' flag after them. The file must hold them in this order.
            Input(nFileNum, Fazhi_W)
            .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString(")，p = N/A；p = " & Format(Fazhi_W, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, Fazhi_W)
            .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(Fazhi_W, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, Fazhi_W)
            .InsertString("      A", False)
            .InsertString(" —— 基础底面面积 (m", False)
            Call WriteUpNote("2", False)
            .InsertString(")；A", False)
            .InsertString(" = " & Format(Fazhi_W, "###0.00"), False)
            .InsertLineString("", False)


            Input(nFileNum, Fazhi_W)
            .InsertString("     f", False)
            Call WriteDownNote("g", False)
            .InsertString(" —— 地基承载力设计值 (kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString(")；f", False)
            Call WriteDownNote("g", False)
            .InsertString(" = " & Format(Fazhi_W, "###0.00"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("地基承载力设计值应按下式计算", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("                   f", False)
            Call WriteDownNote("g", False)
            .InsertString(" = k", False)
            Call WriteDownNote("c", False)
            .InsertString(" × f", False)
            Call WriteDownNote("gk", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' f_g = k_c × f_gk is stated as a formula, but f_g was read earlier as a stored value
            ' rather than computed from these two factors.
            Input(nFileNum, Fazhi_W)
            .InsertString("其中  k", False)
            Call WriteDownNote("c", False)
            .InsertString(" —— 脚手架地基承载力调整系数；k", False)
            Call WriteDownNote("c", False)
            .InsertString(" = " & Format(Fazhi_W, "###0.00"), False)
            .InsertLineString("", False)


            Input(nFileNum, Fazhi_W)
            .InsertString("     f", False)
            Call WriteDownNote("gk", False)
            .InsertString(" —— 地基承载力特征值；f", False)
            Call WriteDownNote("gk", False)
            .InsertString(" = " & Format(Fazhi_W, "###0.00"), False)
            .InsertLineString("", False)

            ' Flag 1 prints the pass line. Any other value prints the fail line and clears
            ' gblnOpt.
            Input(nFileNum, nMark2)
            If nMark2 = 1 Then
                Call WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                Call WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            Call SetDefault(False)
        End With
    End Sub
End Class
