' Writes the calculation report for a wheel-buckle full-hall steel-pipe scaffold into the
' rich-text control frmTestMyControl.MyRechTxt1. The checks are not computed here: every number is
' read from the precomputed sequential data file CAL_XXXX.DAT. WriteJiSuanShu writes the title,
' then Write_Jing_Book opens the file and calls the section writers in a fixed order. Each writer
' consumes its own block with Input, so the order and count of reads must match the file exactly,
' or every later section prints shifted values. WriteBasicValue sets nMark_GuiFan and the partial
' factors that later sections print, WriteLoad leaves NGk and NQk for WriteBaseForce, and any
' failed check clears gblnOpt.
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Bitmap
Imports System.Security.Permissions
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient

''' <summary>
''' Each instance writes one report. WriteJiSuanShu sets PowerBmp to Nothing at the end, so every
''' image-inserting section would fail if the same object were asked to write again.
''' </summary>
Public Class Jsj_LunKou_ManTang_BJ : Inherits ClsBK

    ''' <summary>
    ''' Both totals are assigned in WriteLoad from the file's summed values. WriteBaseForce uses
    ''' them for codes other than 0. If that branch ran without WriteLoad having run first in the
    ''' same object, both would still be 0.
    ''' </summary>
    Private NGk As Double '静荷载标准值
    Private NQk As Double '活荷载标准值
    ''' <summary>
    ''' Inserts formula bitmaps from strPath's BMP folder, and the special symbols drawn by
    ''' InsertLaDing with a symbol index, at the current caret position of the report control.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    Private yFunc As New Jsj_Function
    ''' <summary>
    ''' Writes the optional slab-strength section. It receives the same open file number, so it
    ''' continues reading exactly where this class stopped.
    ''' </summary>
    Private ComMB_Fun As New SGJSnet.AppSlabJH
    '-----------------------------
    Private IndexLian As Integer '选择的连墙件是查卡式还是爬模式,0 查卡,1 爬模
    Private NumBigPole As Integer '选择的连墙件是两连墙中间的数目，1、2、3等标准，0其他。
    ''' <summary>
    ''' Set in WriteBasicValue as reduction factor × grade strength / adjustment factor and printed
    ''' in the basis section. The pass/fail lines of the bar sections quote fSteelT_Strength, which
    ''' comes from the data file.
    ''' </summary>
    Private fStrengthPole As Single '钢管设计强度    
    Private fStrengthPoleH As Single '水平钢管设计强度
    '-----------------------------    
    '******************************************************************
    '******************************************************************
    '  写计算书的主程序
    '****************************************************************** 
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        ' The title goes first, then all data sections. The closing overall pass line appears only
        ' if no section cleared gblnOpt. This class only ever sets gblnOpt to False, so the caller
        ' must set it True beforehand for the closing line to be possible.
        JSS_Title()
        Write_Jing_Book(strPath, strWork)
        If gblnOpt = True Then WriteW("轮扣满堂钢管脚手架计算满足要求！", True, True, True)

        ' Releasing the image helper here makes the object single-use. A second WriteJiSuanShu
        ' call would raise a null reference at its first bitmap insert.
        PowerBmp = Nothing

    End Sub
    '******************************************************************
    '******************************************************************
    '  写计算书的数据
    '****************************************************************** 
    Private Sub JSS_Title()
        ' Writes the main heading, then the version title string in green. SetDefault restores the
        ' normal style so that the following section text is not coloured.
        With frmTestMyControl.MyRechTxt1
            WriteT1("轮扣满堂钢管脚手架计算书", False)
            SetGreen_Color(False)
            WriteS_U_D(strTestVersionBookTitle, True)
            SetDefault()
        End With
    End Sub
    '  写计算书的数据
    '****************************************************************** 
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)

        Dim nFileNum As Integer
        Dim nDataSet As Integer
        Dim strData As String

        ' The data file name is fixed and appended directly to strWork, so strWork must already
        ' end with a path separator. strPath is used by this class only to locate the BMP folder
        ' and the symbol images.
        strData = strWork & "CAL_XXXX.DAT"
        ' FreeFile supplies an unused file number. Opening in Input mode requires the file to
        ' exist; if it is missing, FileOpen raises an error before any section is written.
        nFileNum = FreeFile()
        FileOpen(nFileNum, strData, OpenMode.Input)

        With frmTestMyControl.MyRechTxt1
            ' Every section follows the same pattern: heading style via SetHead_2, the heading
            ' text, SetDefault, and then the writer that reads that section's block of values.
            SetHead_2()

            .InsertLineString("一、规范依据及计算参数:", False)

            SetDefault()

            ' The calls below must keep this order: basis, transverse bar, longitudinal bar, node
            ' shear, loads, pole stability, then the optional foundation and slab sections. This
            ' is the order of the blocks in the file. WriteBasicValue must also come first because
            ' it sets nMark_GuiFan and gfDeadL_XiShu/gfLiveL_XiShu, which every later section
            ' prints.
            WriteBasicValue(nFileNum, strPath) '写计算依据

            SetHead_2()
            .InsertLineString("二、横向水平杆的计算:", False)
            SetDefault()
            CalSmallPole2(nFileNum, strPath)

            SetHead_2()
            .InsertLineString("三、纵向水平杆的计算:", False)
            SetDefault()
            CalBigPole2(nFileNum, strPath)

            SetHead_2()
            .InsertLineString("四、盘扣节点连接盘抗剪承载力的计算:", False)
            SetDefault()
            WriteKouJian_FF(nFileNum, strPath)

            SetHead_2()
            .InsertLineString("五、脚手架荷载标准值:", False)
            SetDefault()
            WriteLoad(nFileNum, strPath)

            SetHead_2()
            .InsertLineString("六、立杆的稳定性计算:", False)
            SetDefault()
            ' When the account check returns True, the stability, foundation and slab sections are
            ' neither written nor read. The file is then closed with its remaining blocks unread.
            If (yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd)) Then
            Else
                ' Code selection 0 and 2 each have their own stability writer; every other value
                ' uses WritePoleStability. The 2021 writer reads one more value than the other two
                ' (the height adjustment factor), so the branch must match the code the data file
                ' was produced for.
                If (nMark_GuiFan = 0) Then
                    WritePoleStability_National(nFileNum, 1, strPath)
                ElseIf (nMark_GuiFan = 2) Then
                    WritePoleStability_2021(nFileNum, 1, strPath)
                Else
                    WritePoleStability(nFileNum, 1, strPath)
                End If

                ' Two integer flags follow the stability block, and each one equal to 1 switches
                ' on the next optional section. The second flag is read only after the foundation
                ' block has been consumed, so its position in the file depends on the first flag.
                Input(nFileNum, nDataSet)
                If (nDataSet = 1) Then
                    SetHead_2()
                    .InsertLineString("七、立杆的地基承载力计算", False)
                    SetDefault()
                    WriteBaseForce(nFileNum, strPath)
                End If

                Input(nFileNum, nDataSet)
                If (nDataSet = 1) Then
                    SetHead_2()
                    .InsertLineString("", False)
                    .InsertLineString("楼板强度的计算", False)
                    SetDefault()
                    ' The slab check is handed to AppSlabJH with mode 2. It receives the shared
                    ' file number, so it reads its block from the current position.
                    Call ComMB_Fun.y_WriteSlabQiangDu(2, nFileNum, strPath)
                End If
            End If

        End With

        ' FileClose accepts a parameter array of file numbers. The one-element array closes just
        ' the file opened above.
        Dim D(0) As Integer
        D(0) = nFileNum
        FileClose(D)


    End Sub
    '******************************************************************
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, _
                                ByVal strPath As String)
        '******************************************************************
        ' 显示基本参数
        '******************************************************************
        Dim nTemp As Single
        Dim nTemp1 As Single
        Dim nTemp2 As Single    '==========
        Dim fLoad2 As Single    '静荷载-结构自重
        Dim fLoad3 As Single    '栏杆荷载
        Dim fLoad4 As Single
        Dim fLoad5 As Single    '风压
        Dim fLoad6 As Single
        Dim fLoad7 As Single

        Dim k1 As Integer
        Dim k2 As Integer
        Dim fCo As Single

        Dim nR As Integer
        Dim nS As Integer
        Dim nMark As Integer
        Dim fTemp As Single
        Dim fPole_Dia As Single
        Dim fPole_Thick As Single      '立杆钢管的壁厚
        Dim fPoleDia_H As Single       '水平杆钢管的直径
        Dim fThickness_H As Single     '水平杆钢管的壁厚
        Dim n_BanNum As Integer        '脚手板铺设层数
        Dim strSel As String = ""

        ''-------------------------------
        k1 = Val(getdata(FindValue("盘扣式立杆钢管材质", "")))
        ' Steel grades and pipe sizes come from the project parameter store through
        ' FindValue/getdata, not from the data file. Val returns 0 for text it cannot parse, so a
        ' missing grade entry falls into the Q235 branch below.
        k2 = Val(getdata(FindValue("盘扣式水平杆钢管材质", "")))
        fPole_Dia = Val(getdata(FindValue("盘扣式立杆钢管直径", "")))
        fPole_Thick = Val(getdata(FindValue("盘扣式立杆钢管壁厚", "")))

        fPoleDia_H = CSng(Val(getdata(FindValue("盘扣式水平杆钢管直径", "")))) '水平钢管直径
        fThickness_H = CSng(Val(getdata(FindValue("盘扣式水平杆钢管壁厚", "")))) '壁厚

        ' This factor divides both pole strengths below. Clamping it to at least 1.0 means it can
        ' only lower them. A missing entry, which Val turns into 0, becomes 1.0 instead of causing
        ' a division by zero.
        fCo = Val(getdata(FindValue("盘扣式承载力设计值调整系数", "")))
        If fCo < 1.0 Then fCo = 1.0
        ''-------------------------------

        Input(nFileNum, strSel) '抬头 
        ' The read order is fixed by the file: header text (discarded), code selection, importance
        ' factor, dead and live partial factors, a legacy strength, then the strength that the bar
        ' sections quote in their verdicts.
        Input(nFileNum, nMark_GuiFan)    '规范选择
        Input(nFileNum, gfImp_XiShu) '重要性系数 。旧的规范必须是 1.0.  新的可以是0.9
        Input(nFileNum, gfDeadL_XiShu) '永久荷载分项系数
        Input(nFileNum, gfLiveL_XiShu) '可变荷载分项系数
        Input(nFileNum, fSteelT_Str300) '旧钢材强度 没用
        Input(nFileNum, fSteelT_Strength) '钢材强度，真正的计算用值。已知：可能考虑钢管折减 已知

        ' The partial factors just read are overwritten by fixed pairs chosen by the code
        ' selection. The reads above are still needed so that the file position moves past those
        ' values. For example, nMark_GuiFan = 2 gives 1.3 and 1.5; any other value gives 1.2 and
        ' 1.4.
        If nMark_GuiFan = 2 Then
            gfDeadL_XiShu = 1.3
            gfLiveL_XiShu = 1.5
        Else
            gfDeadL_XiShu = 1.2
            gfLiveL_XiShu = 1.4
        End If

        With frmTestMyControl.MyRechTxt1
            WriteT3("依据规范:")
            WriteZWL("《施工脚手架通用规范》GB55023-2022", True)
            WriteZWL_U_D("《建筑工程轮扣式钢管脚手架安全技术规程》DB11/T 1871-2021", True)
            WriteZWL("《施工脚手架通用规范》GB55023-2022", True)
            WriteZWL_U_D("《建筑结构可靠性设计统一标准》GB50068-2018", True)
            WriteZWL_U_D("《建筑施工脚手架安全技术统一标准》GB51210-2016", True)
            WriteZWL_U_D("《建筑结构荷载规范》GB50009-2012", True)
            WriteZWL_U_D("《钢结构设计标准》GB50017-2017", True)
            WriteZWL_U_D("《混凝土结构设计规范》GB50010-2010", True)
            WriteZWL_U_D("《建筑地基基础设计规范》GB50007-2011", True)
            WriteT3("计算参数:")
            ' A single reduction factor read here scales both the vertical and the horizontal pole
            ' strength. Example: factor 0.9, Q235 and adjustment 1.0 give 0.9 × 205 / 1.0 = 184.5
            ' N/mm²; Q355 with adjustment 1.1 gives 0.9 × 300 / 1.1 ≈ 245.5 N/mm².
            Input(nFileNum, fTemp) '钢管强度折减系数
            If k1 = 0 Then
                WriteZWL_U_D("立杆钢管选择Q235,强度为205N/mm#2#", True) : fStrengthPole = fTemp * 205 / fCo
            Else
                WriteZWL_U_D("立杆钢管选择Q355,强度为300N/mm#2#", True) : fStrengthPole = fTemp * 300 / fCo
            End If

            If k2 = 0 Then
                WriteZWL_U_D("水平杆钢管选择Q235,强度为205N/mm#2#,", True) : fStrengthPoleH = fTemp * 205 / fCo
            Else
                WriteZWL_U_D("水平杆钢管选择Q355,强度为300N/mm#2#,", True) : fStrengthPoleH = fTemp * 300 / fCo
            End If

            WriteZWL_U_D("，钢管强度折减系数取" & Format(fTemp, "###0.00") & "。", True)
            ' The importance and adjustment factors are printed only for code selection 2. They
            ' are printed as the raw text stored in the parameter store, not as the clamped fCo
            ' used in the arithmetic above.
            If nMark_GuiFan = 2 Then
                WriteZWL_U_D("结构重要性系数取" & getdata(FindValue("盘扣式结构重要性系数", "")) & "；", True)
                WriteZWL_U_D("承载力设计值调整系数取" & getdata(FindValue("盘扣式承载力设计值调整系数", "")) & "；", True)
            End If

            WriteZWL_U_D("考虑脚手架重复使用和折旧情况：", True)
            WriteZW_U_D("立杆钢管强度设计值取" & Format(fStrengthPole, "###0.0") & "N/mm#2#，", False)
            WriteZWL_U_D("水平钢管强度设计值取" & Format(fStrengthPoleH, "###0.0") & "N/mm#2#。", True)
            ' Height comes first, then longitudinal spacing, transverse spacing and step. The
            ' three spacing values all pass through the reused fTemp, so only their printed text
            ' survives this method.
            Input(nFileNum, nTemp)    '脚手架结构高度
            .InsertString("满堂脚手架搭设高度" & Format(nTemp, "###0.0") & "米，")
            .InsertLineString("")

            Input(nFileNum, fTemp)    'NChangJu
            .InsertString("立杆的纵距" & Format(fTemp, "###0.00") & "米，")
            Input(nFileNum, fTemp)    'NKuanJu
            .InsertString("立杆的横距" & Format(fTemp, "###0.00") & "米，")
            Input(nFileNum, fTemp)    'NBuJuan
            .InsertLineString("脚手架步距" & Format(fTemp, "###0.00") & "米。")
            WriteZWL_U_D("立杆钢管选择：φ" & Format(fPole_Dia, "###0.00") & "×" & Format(fPole_Thick, "###0.00") & "mm", True)
            WriteZWL_U_D("横杆钢管选择：φ" & Format(fPoleDia_H, "###0.00") & "×" & Format(fThickness_H, "###0.00") & "mm", True)

            ' The live load is followed by the number of levels worked at the same time. Format
            ' with "#" prints an empty string for 0, so a count of zero leaves a gap before "层".
            Input(nFileNum, fTemp)        '活载
            Input(nFileNum, nR)    '================同时。施工层数。
            .InsertString("施工活荷载为" & Format(fTemp, "###0.0") & "kN/m")
            WriteUpNote("2")
            .InsertLineString("，同时考虑" & Format(nR, "#") & "层施工。")

            '***********************************************************************
            Input(nFileNum, fTemp)        '脚手板荷载
            ' The plank load is followed by the number of plank layers. The same "#" format rule
            ' applies, so 0 layers prints nothing.
            Input(nFileNum, n_BanNum) '================铺设。与铺设层数
            .InsertString("脚手板荷载为" & Format(fTemp, "###0.00") & "kN/m")
            WriteUpNote("2")
            .InsertLineString("，按照铺设" & Format(n_BanNum, "#") & "层计算。")
            '***********************************************************************
            '栏杆荷载与安全网荷载
            Input(nFileNum, fLoad3)
            ' Railing load is read first, then safety-net load into fTemp. The net load is printed
            ' with four decimals because its values are small.
            Input(nFileNum, fTemp)
            .InsertString("栏杆荷载为" & Format(fLoad3, "###0.00") & "kN/m")
            .InsertString("，安全网荷载取" & Format(fTemp, "###0.0000") & "kN/m")
            WriteUpNote("2")
            .InsertLineString("。")
            '***********************************************************************
            Input(nFileNum, fLoad5)    '风压
            ' Basic wind pressure, height coefficient and shape coefficient are read into the load
            ' variables, which are reused in the foundation block below.
            Input(nFileNum, fLoad6)
            Input(nFileNum, fLoad7)
            .InsertString("基本风压" & Format(fLoad5, "###0.00") & "kN/m")
            WriteUpNote("2")
            .InsertString("，高度变化系数" & Format(fLoad6, "###0.0000"))
            .InsertLineString("，体型系数" & Format(fLoad7, "###0.0000") & "。")
            '***********************************************************************
            Input(nFileNum, nMark)            '地基承载力
            ' The foundation flag and its three values are always read so that the file stays
            ' aligned. They are printed only when the flag is 1: characteristic bearing value,
            ' base area and adjustment factor.
            Input(nFileNum, fLoad5)
            Input(nFileNum, fLoad6)
            Input(nFileNum, fLoad7)
            If nMark = 1 Then
                .InsertString("地基承载力特征值" & Format(fLoad5, "###0") & "kN/m")
                WriteUpNote("2")
                .InsertString("，基础底面扩展面积" & Format(fLoad6, "###0.000") & "m")
                WriteUpNote("2")
                .InsertLineString("，地基承载力调整系数" & Format(fLoad7, "###0.00") & "。")
            End If
            '***********************************************************************

            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True)
        End With
    End Sub
    ''' <summary>
    ''' Writes the longitudinal bar as a simply supported beam under uniform load. The block layout
    ''' is: self-weight, plank load, live load, factored load, moment, stress with verdict flag,
    ''' standard load, deflection, and span with verdict flag. The same layout is read by
    ''' CalSmallPole2.
    ''' </summary>
    Private Sub CalBigPole2(ByVal nFileNum As Integer, _
                           ByVal strPath As String)
        '***********************************************************************
        ' 纵向水平杆的强度  计算书
        '***********************************************************************
        Dim nTemp As Single
        Dim nTemp1 As Single
        Dim nTemp2 As Single
        Dim nTemp3 As Single
        Dim nLiang As Single
        Dim nDataSet As Integer
        Dim strSel As String = ""

        ' The block's header text is read and discarded, so that the first value read below is the
        ' self-weight.
        Input(nFileNum, strSel)

        With frmTestMyControl.MyRechTxt1
            '对内层水平杆进行简支梁计算 
            .InsertLineString("纵向水平杆按照简支梁进行强度和挠度计算，")
            .InsertLineString("参照横向水平杆，按水平杆上面的脚手板和活荷作为均布荷载计算纵向水平杆的最大弯矩和变形。")

            WriteT3("1.荷载值计算")

            ' The self-weight per metre arrives ready-made; this method computes no value of its
            ' own and only formats what the file holds.
            Input(nFileNum, nTemp)                        '纵向水平杆的自重
            .InsertString("纵向水平杆的自重标准值  ")
            .InsertString("P")
            WriteDownNote("1")
            .InsertLineString("=" & Format(nTemp, "###0.000") & "kN/m")

            ' Three values: plank load per area, the tributary width and their product. The
            ' product is printed as read, not recomputed, so all three must come from one
            ' consistent calculation.
            Input(nFileNum, nTemp1)        '脚手板的荷载
            Input(nFileNum, nTemp2)
            Input(nFileNum, nTemp)
            .InsertString("脚手板的荷载标准值  ")
            .InsertString("P")
            WriteDownNote("2")
            .InsertString("=" & Format(nTemp1, "###0.000") & "×")
            .InsertString(Format(nTemp2, "###0.000"))
            .InsertLineString("=" & Format(nTemp, "###0.000") & "kN/m")

            Input(nFileNum, nTemp1)   '纵向水平杆上的活荷载
            Input(nFileNum, nTemp2)   '宽度
            Input(nFileNum, nTemp)
            .InsertString("      活荷载标准值  ")
            .InsertString("Q")
            .InsertString("=" & Format(nTemp1, "###0.000") & "×")
            .InsertString(Format(nTemp2, "###0.000"))
            .InsertLineString("=" & Format(nTemp, "###0.000") & "kN/m")

            ' Three load components, then their total. The two dead parts are printed with the
            ' dead partial factor and the live part with the live factor. Example with factors
            ' 1.2/1.4: 1.2×0.040 + 1.2×0.105 + 1.4×1.5 = 0.048 + 0.126 + 2.1 = 2.274 kN/m.
            Input(nFileNum, nTemp1)
            Input(nFileNum, nTemp2)
            Input(nFileNum, nTemp3)
            Input(nFileNum, nTemp)
            .InsertString("      荷载的计算值  ")
            .InsertString("q")
            .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp1, "###0.000") & "+")
            .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp2, "###0.000") & "+")
            .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(nTemp3, "###0.000"))
            .InsertLineString("=" & Format(nTemp, "###0.000") & "kN/m")

            WriteSpace(16)
            ' Bitmap paths are built as strPath & "BMP\…", so strPath needs a trailing separator.
            ' The spaces written before the image indent it within the line.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100.0, 100.0)
            SetDefault()
            WriteSpace(24)
            .InsertLineString("纵向水平杆计算简图")

            WriteT3("2.抗弯强度计算")

            .InsertLineString("最大弯矩考虑为大横杆自重均布荷载与荷载的计算值的弯矩和")
            .InsertLineString("均布荷载最大弯矩计算公式如下:")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100.0, 100.0)
            SetDefault()

            ' Reads q, span and moment for M = ql²/8. Example: q = 2.274 kN/m over 1.2 m gives
            ' 2.274 × 1.44 / 8 ≈ 0.409 kN·m.
            Input(nFileNum, nTemp1)
            Input(nFileNum, nTemp2)
            Input(nFileNum, nTemp)
            .InsertString("    M=" & Format(nTemp1, "###0.000") & "×")
            .InsertString(Format(nTemp2, "###0.000"))
            WriteUpNote("2")
            .InsertString("/8")
            .InsertLineString("=" & Format(nTemp, "###0.000") & "kN.m")

            ' Reads moment, section modulus in mm³ and stress; the printed ×10⁶ converts kN·m to
            ' N·mm. Codes 0 and 2 show the importance factor in front. Example: 1.0 × 0.409×10⁶ /
            ' 4490 ≈ 91.1 N/mm².
            Input(nFileNum, nTemp1)
            Input(nFileNum, nTemp2)
            Input(nFileNum, nTemp)
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(nTemp1, "###0.000") & "×10#6#", False)
            Else
                WriteZW_U_D("    σ=M/W = " & Format(nTemp1, "###0.000") & "×10#6#", False)
            End If
            .InsertString("/" & Format(nTemp2, "###0.0"))
            .InsertString("=" & Format(nTemp, "###0.000") & "N/mm")
            WriteUpNote("2")
            .InsertLineString("")
            ' The verdict comes from the file flag. A value of 1 prints the pass line; any other
            ' value prints the failure line and clears gblnOpt, which removes the report's closing
            ' pass line.
            Input(nFileNum, nDataSet)
            If nDataSet = 1 Then
                WriteW("纵向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True)
            Else
                WriteW("纵向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("")

            SetDefault()
            WriteT3("3.挠度计算")

            .InsertLineString("最大挠度考虑为大横杆自重均布荷载与荷载的计算值的挠度和")
            .InsertLineString("计算公式如下:")
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100.0, 100.0)
            SetDefault()
            ' Three unfactored components and their sum give the standard load used for
            ' deflection. No partial factors apply, which is why none are printed here.
            Input(nFileNum, nTemp1)
            Input(nFileNum, nTemp2)
            Input(nFileNum, nTemp3)
            Input(nFileNum, nTemp)
            .InsertString("荷载标准值")
            .InsertString(" q")
            .InsertString("=" & Format(nTemp1, "###0.000") & "+")
            .InsertString(Format(nTemp2, "###0.000") & "+")
            .InsertString(Format(nTemp3, "###0.000"))
            .InsertLineString("=" & Format(nTemp, "###0.000") & "kN/m")

            ' Reads q, span, the modulus mantissa, moment of inertia and deflection for V =
            ' 5ql⁴/(384EI). The span gets a superscript 4 and the modulus an attached ×10⁵.
            ' Example: 5 × 2.0 × 1200⁴ / (384 × 2.06×10⁵ × 107800) ≈ 2.43 mm.
            Input(nFileNum, nTemp1)
            Input(nFileNum, nTemp2)
            Input(nFileNum, nTemp3)
            Input(nFileNum, nLiang)

            Input(nFileNum, nTemp)    '最后挠度计算

            .InsertLineString("简支梁均布荷载作用下的最大挠度")
            .InsertString("    V=5.0×")
            .InsertString(Format(nTemp1, "###0.000") & "×")
            .InsertString(Format(nTemp2, "###0.0"))
            WriteUpNote("4")
            .InsertString("/(384×" & Format(nTemp3, "###0.00") & "×10")
            WriteUpNote("5")
            .InsertString("×" & Format(nLiang, "###0.0") & ")")
            .InsertLineString("=" & Format(nTemp, "###0.000") & "mm")

            ' The span is read only so that the limit text can quote span/150 and 10 mm. The
            ' decision itself is the flag that follows.
            Input(nFileNum, nTemp1)
            Input(nFileNum, nDataSet)
            If nDataSet = 1 Then
                WriteW("横向水平杆的最大挠度小于" & Format(nTemp1, "###0.0") & "/150与10mm,满足要求!", True, True)
            Else
                WriteW("横向水平杆的最大挠度大于" & Format(nTemp1, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            SetDefault()

        End With

    End Sub

    ''' <summary>
    ''' Writes the transverse bar check. It comes before the longitudinal one because that is the
    ''' order of the blocks in the file. Its reads mirror CalBigPole2 item for item, so a change to
    ''' the block layout on the producing side usually has to be made in both methods.
    ''' </summary>
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, _
                            ByVal strPath As String)
        '***********************************************************************
        ' 横向水平杆的强度  计算书
        '***********************************************************************


        Dim nTemp As Single
        Dim nTemp1 As Single
        Dim nTemp2 As Single
        Dim nTemp3 As Single
        Dim nLiang As Single
        Dim nDataSet As Integer
        Dim strSel As String = ""

        Input(nFileNum, strSel)

        With frmTestMyControl.MyRechTxt1
            '对内层水平杆进行简支梁计算 
            .InsertLineString("横向水平杆按照简支梁进行强度和挠度计算，")
            .InsertLineString("按照水平杆上面的脚手板和活荷载作为均布荷载计算水平杆的最大弯矩和变形。")

            WriteT3("1.均布荷载值计算")

            ' Self-weight per metre of the transverse bar, printed as P₁ with three decimals.
            Input(nFileNum, nTemp)                        '横向水平杆的自重'
            .InsertString("横向水平杆的自重标准值  ")
            .InsertString("P")
            WriteDownNote("1")
            .InsertLineString("=" & Format(nTemp, "###0.000") & "kN/m")

            Input(nFileNum, nTemp1)        '脚手板的荷载 
            Input(nFileNum, nTemp2)
            Input(nFileNum, nTemp)
            .InsertString("脚手板的荷载标准值  ")
            .InsertString("P")
            WriteDownNote("2")
            .InsertString("=" & Format(nTemp1, "###0.000") & "×")
            .InsertString(Format(nTemp2, "###0.000"))
            .InsertLineString("=" & Format(nTemp, "###0.000") & "kN/m")

            ' Live load per area, the width it acts over, and their product as line load.
            Input(nFileNum, nTemp1)   '横向水平杆上的活荷载
            Input(nFileNum, nTemp2)  '宽度
            Input(nFileNum, nTemp)
            .InsertString("      活荷载标准值  ")
            .InsertString("Q")
            .InsertString("=" & Format(nTemp1, "###0.000") & "×")
            .InsertString(Format(nTemp2, "###0.000"))
            .InsertLineString("=" & Format(nTemp, "###0.000") & "kN/m")

            ' The factored total is q = γG·P₁ + γG·P₂ + γQ·Q. The file provides the total, so the
            ' printed sum may differ from a hand recomputation only by rounding.
            Input(nFileNum, nTemp1)
            Input(nFileNum, nTemp2)
            Input(nFileNum, nTemp3)
            Input(nFileNum, nTemp)
            .InsertString("      荷载的计算值  ")
            .InsertString("q")
            .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp1, "###0.000") & "+")
            .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp2, "###0.000") & "+")
            .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(nTemp3, "###0.000"))
            .InsertLineString("=" & Format(nTemp, "###0.000") & "kN/m")

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100.0, 100.0)
            SetDefault()
            WriteSpace(24)
            .InsertLineString("横向水平杆计算简图")

            WriteT3("2.抗弯强度计算")

            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩")
            .InsertLineString("计算公式如下:")
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100.0, 100.0)

            SetDefault()

            ' Moment on the simple span, M = ql²/8. Example: 1.8 kN/m on 0.9 m gives 1.8 × 0.81 /
            ' 8 ≈ 0.182 kN·m.
            Input(nFileNum, nTemp1)
            Input(nFileNum, nTemp2)
            Input(nFileNum, nTemp)
            .InsertString("    M=" & Format(nTemp1, "###0.000") & "×")

            .InsertString(Format(nTemp2, "###0.000"))
            WriteUpNote("2")
            .InsertString("/8")
            .InsertLineString("=" & Format(nTemp, "###0.000") & "kN.m")

            ' The stress line shows γ₀ only for codes 0 and 2. The ×10⁶ and the division by W in
            ' mm³ give N/mm².
            Input(nFileNum, nTemp1)
            Input(nFileNum, nTemp2)
            Input(nFileNum, nTemp)

            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(nTemp1, "###0.000") & "×10#6#", False)
            Else
                WriteZW_U_D("    σ=M/W = " & Format(nTemp1, "###0.000") & "×10#6#", False)
            End If

            .InsertString("/" & Format(nTemp2, "###0.0"))
            .InsertString("=" & Format(nTemp, "###0.000") & "N/mm")
            WriteUpNote("2")
            .InsertLineString("")

            ' A flag other than 1 marks the bending check as failed for the whole report.
            Input(nFileNum, nDataSet)
            If nDataSet = 1 Then
                WriteW("横向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True)
            Else
                WriteW("横向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("")

            WriteT3("3.挠度计算")


            .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度")
            .InsertLineString("计算公式如下:")
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100.0, 100.0)
            SetDefault()

            ' Standard load components and their sum for the deflection check. They are read in
            ' the same order as in the longitudinal section.
            Input(nFileNum, nTemp1)
            Input(nFileNum, nTemp2)
            Input(nFileNum, nTemp3)

            Input(nFileNum, nTemp)

            .InsertString("荷载标准值")
            .InsertString(" q")
            .InsertString("=" & Format(nTemp1, "###0.000") & "+")
            .InsertString(Format(nTemp2, "###0.000") & "+")
            .InsertString(Format(nTemp3, "###0.000"))
            .InsertLineString("=" & Format(nTemp, "###0.000") & "kN/m")


            ' Reads q, span, modulus mantissa, inertia and deflection; the formula image above
            ' shows the symbols these numbers fill in.
            Input(nFileNum, nTemp1)
            Input(nFileNum, nTemp2)
            Input(nFileNum, nTemp3)
            Input(nFileNum, nLiang)
            Input(nFileNum, nTemp)    '最后挠度计算

            .InsertLineString("简支梁均布荷载作用下的最大挠度")
            .InsertString("    V=5.0×")
            .InsertString(Format(nTemp1, "###0.000") & "×")
            .InsertString(Format(nTemp2, "###0.0"))
            WriteUpNote("4")
            .InsertString("/(384×" & Format(nTemp3, "###0.00") & "×10")
            WriteUpNote("5")
            .InsertString("×" & Format(nLiang, "###0.0") & ")")
            .InsertLineString("=" & Format(nTemp, "###0.000") & "mm")

            ' The span for the span/150 limit is read, then the verdict flag. Clearing gblnOpt
            ' here works the same way as in the bending check.
            Input(nFileNum, nTemp1)    '最后变形计算结束
            Input(nFileNum, nDataSet)
            If nDataSet = 1 Then
                WriteW("横向水平杆的最大挠度小于" & Format(nTemp1, "###0.0") & "/150与10mm,满足要求!", True, True)
            Else
                WriteW("横向水平杆的最大挠度大于" & Format(nTemp1, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            SetDefault()

        End With

    End Sub
    ''' <summary>
    ''' Shear check of the node connection plate. Codes 0 and 2 print γ₀F_R ≤ Q_b, other codes F_R ≤
    ''' Q_b, and Q_b is stated in the text as 40.0 kN. The comparison result is taken from the file
    ''' flag.
    ''' </summary>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, _
                       ByVal strPath As String)
        '**********************************************************************
        '连接盘 的 抗剪计算
        '***********************************************************************
        Dim nTemp As Single
        Dim nTemp1 As Single
        Dim nTemp2 As Single
        Dim nTemp3 As Single '==========
        Dim strSel As String = ""
        Dim nDataSet As Integer

        ' A header and an early flag are read first. The flag variable is overwritten by the
        ' verdict read at the end of the block, so this first read only advances the file.
        Input(nFileNum, strSel)
        Input(nFileNum, nDataSet)

        With frmTestMyControl.MyRechTxt1
            If (nMark_GuiFan = 0 Or nMark_GuiFan = 2) Then
                .InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算:")
                WriteSpace(32)
                .InsertString("γ")
                WriteDownNote("0")
                .InsertString("F")
                WriteDownNote("R")
                .InsertString(" ≤ Q")
                WriteDownNote("b")
                .InsertLineString("")
                .InsertString("其中  Q")
                WriteDownNote("b")
                .InsertLineString(" —— 连接盘抗剪承载力设计值,取40.0kN；")
                .InsertString("      F")
                WriteDownNote("R")
                .InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；")
                .InsertString("     γ")
                WriteDownNote("0")
                .InsertLineString(" —— 结构重要性系数；")
            Else
                .InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算(规范5.3.4):")
                WriteSpace(32)
                .InsertString("F")
                WriteDownNote("R")
                .InsertString(" ≤ Q")
                WriteDownNote("b")
                .InsertLineString("")
                .InsertString("其中  Q")
                WriteDownNote("b")
                .InsertLineString(" —— 连接盘抗剪承载力设计值,取40.0kN；")
                .InsertString("      F")
                WriteDownNote("R")
                .InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；")
            End If

            WriteT3("荷载值计算")

            ' Bar weight per metre, bar length and the resulting node force in kN.
            Input(nFileNum, nTemp)
            Input(nFileNum, nTemp1)
            Input(nFileNum, nTemp3)
            .InsertString("横杆的自重标准值    ")
            .InsertString("P")
            WriteDownNote("1")
            .InsertString("=" & Format(nTemp, "###0.000") & "×")
            .InsertString(Format(nTemp1, "###0.000"))
            .InsertLineString("=" & Format(nTemp3, "###0.000") & "kN")

            ' Plank load per area, two plan dimensions and the resulting node force, each printed
            ' with three decimals.
            Input(nFileNum, nTemp)
            Input(nFileNum, nTemp1)
            Input(nFileNum, nTemp2)
            Input(nFileNum, nTemp3)
            .InsertString("脚手板的荷载标准值  ")
            .InsertString("P")
            WriteDownNote("2")
            .InsertString("=" & Format(nTemp, "###0.000") & "×")
            .InsertString(Format(nTemp1, "###0.000") & "×")
            .InsertString(Format(nTemp2, "###0.000"))
            .InsertLineString("=" & Format(nTemp3, "###0.000") & "kN")

            Input(nFileNum, nTemp)
            Input(nFileNum, nTemp1)
            Input(nFileNum, nTemp2)
            Input(nFileNum, nTemp3)
            .InsertString("      活荷载标准值  ")
            .InsertString("Q")
            .InsertString("=" & Format(nTemp, "###0.000") & "×")
            .InsertString(Format(nTemp1, "###0.000") & "×")
            .InsertString(Format(nTemp2, "###0.000"))
            .InsertLineString("=" & Format(nTemp3, "###0.000") & "kN")

            ' Three load parts and the design force. Codes 0 and 2 wrap the factored sum in the
            ' importance factor. Example: 1.0 × (1.2×0.05 + 1.2×0.40 + 1.4×2.20) = 0.06 + 0.48 +
            ' 3.08 = 3.62 kN.
            Input(nFileNum, nTemp)
            Input(nFileNum, nTemp1)
            Input(nFileNum, nTemp2)
            Input(nFileNum, nTemp3)

            If (nMark_GuiFan = 0 Or nMark_GuiFan = 2) Then
                WriteZW_U_D("      荷载的计算值  γ&0&R = " & Format(gfImp_XiShu, "###0.000") & "×(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp, "###0.000"), False)
                .InsertString("+" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp1, "###0.000") & "+")
                .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(nTemp2, "###0.000"))
                .InsertLineString(") = " & Format(nTemp3, "###0.000") & "kN")
            Else
                .InsertString("      荷载的计算值  R")
                .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp, "###0.000") & "+")
                .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp1, "###0.000") & "+")
                .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(nTemp2, "###0.000"))
                .InsertLineString("=" & Format(nTemp3, "###0.000") & "kN")
            End If

            '-------------------------------------
            Input(nFileNum, nDataSet)

            ' A value of 1 means the node force is within the plate capacity. Any other value
            ' records the failure in gblnOpt.
            If nDataSet = 1 Then
                WriteW("盘扣节点抗剪承载力的设计计算满足要求!", True, True)
            Else
                WriteW("盘扣节点抗剪承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("")
            SetDefault()
        End With

    End Sub

    '***********************************************************************
    ' 写荷载 
    '***********************************************************************
    Private Sub WriteLoad(ByVal nFileNum As Integer, _
                         ByVal strPath As String)
        ' The local variables are reused heavily. fChangJu and fKuanJu hold spacings in the
        ' dead-load part, and N_G and N_Q in the axial-force parts. fTemp3 holds each intermediate
        ' result.
        Dim fStaticLoad_Gk1 As Single   ' 脚手架结构自重的标准值 (kN)
        Dim fStaticLoad_Gk2 As Single   ' 每米立杆承受的结构自重标准值 (kN/m)
        Dim fStaticLoad_Gk3 As Single   ' 脚手板的自重标准值 (kN/m2)
        Dim fStaticLoad_Gk4 As Single   ' 栏杆与挡脚手板自重标准值 (kN/m)
        Dim fStaticLoad_Gk5 As Single   ' 吊挂的安全设施荷载,包括安全网(kN/m2)
        Dim nNum_BanCeng As Integer    '铺设脚手板的层数
        Dim nWindL As Integer
        Dim fTemp, fTemp1, fTemp2, fTemp3 As Single
        Dim fChangJu As Single
        Dim fKuanJu As Single
        Dim nTemp As Integer
        Dim strSel As String = ""
        Dim gF_N As Integer

        ' The block order is: N_G1 (weight per metre, length, result), N_G2 (plank load, layers,
        ' two spacings, result), N_G3 (railing load, layers, length, result), N_G4 (net load, two
        ' spacings, result), then N_G, then the live-load items, then two wind sections, each
        ' behind its own flag.
        Input(nFileNum, strSel)
        '脚手架的静荷载

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：")
            ' Weight per metre of pole times the pole length gives N_G1. Example: 0.1200 × 6.000 =
            ' 0.720 kN.
            Input(nFileNum, fStaticLoad_Gk2)
            Input(nFileNum, fChangJu)
            Input(nFileNum, fTemp3)

            WriteZWL_U_D("(1)立杆承受结构自重N&G1&:", True)
            WriteZWL_U_D("   参考规范可得每米立杆承受结构自重标准值为" & Format(fStaticLoad_Gk2, "###0.0000") & "kN/m；", True)

            WriteSpace(12)
            WriteZW_U_D("N&G1& = " & Format(fStaticLoad_Gk2, "###0.0000") & "×" & Format(fChangJu, "###0.000"), False)
            WriteZWL_U_D("=" & Format(fTemp3, "###0.000") & "kN", True)

            ' N_G2 = plank load × layers × spacing × spacing. Example: 0.35 × 2 × 1.2 × 0.9 =
            ' 0.756 kN.
            Input(nFileNum, fStaticLoad_Gk3)
            .InsertString("(2)脚手板的自重标准值(kN/m")
            WriteUpNote("2")
            .InsertString(")；")
            .InsertString("脚手板标准值为" & Format(fStaticLoad_Gk3, "###0.00"))
            .InsertLineString("")

            Input(nFileNum, nNum_BanCeng)
            Input(nFileNum, fChangJu)
            Input(nFileNum, fKuanJu)
            Input(nFileNum, fTemp3) '结果

            WriteSpace(12)
            .InsertString("N")
            WriteDownNote("G2")
            .InsertString(" = " & Format(fStaticLoad_Gk3, "###0.000") & "×")
            .InsertString(Format(nNum_BanCeng, "###0") & "×")
            .InsertString(Format(fChangJu, "###0.000") & "×")
            .InsertString(Format(fKuanJu, "###0.000"))
            .InsertString("=" & Format(fTemp3, "###0.000") & "kN")
            .InsertLineString("")

            ' N_G3 is printed as load × length × layers. The layers value is read before the
            ' length, which is the order the file stores them in.
            Input(nFileNum, fStaticLoad_Gk4)
            .InsertString("(3)栏杆与挡脚手板自重标准值(kN/m)；")
            .InsertString("本例栏杆脚手板挡板，自重标准值为" & Format(fStaticLoad_Gk4, "###0.00"))
            .InsertLineString("")

            Input(nFileNum, nNum_BanCeng)
            Input(nFileNum, fChangJu)
            Input(nFileNum, fTemp3) '结果

            WriteSpace(12)
            .InsertString("N")
            WriteDownNote("G3")
            .InsertString(" = " & Format(fStaticLoad_Gk4, "###0.000") & "×")
            .InsertString(Format(fChangJu, "###0.000") & "×")
            .InsertString(Format(nNum_BanCeng, "###0") & "")
            .InsertString("=" & Format(fTemp3, "###0.000") & "kN")
            .InsertLineString("")

            ' N_G4 = net load × two spacings. The load is printed without a "kN/m²" value label;
            ' only the unit in the heading carries it.
            Input(nFileNum, fStaticLoad_Gk5)
            .InsertString("(4)吊挂的安全设施荷载，包括安全网(kN/m")
            WriteUpNote("2")
            .InsertString(")；")
            .InsertString(Format(fStaticLoad_Gk5, "###0.000"))
            .InsertLineString("")

            Input(nFileNum, fChangJu)
            Input(nFileNum, fKuanJu)
            Input(nFileNum, fTemp3)

            WriteSpace(12)
            .InsertString("N")
            WriteDownNote("G4")
            .InsertString(" = " & Format(fStaticLoad_Gk5, "###0.000") & "×")
            .InsertString(Format(fChangJu, "###0.000") & "×")
            .InsertString(Format(fKuanJu, "###0.000"))
            .InsertString("=" & Format(fTemp3, "###0.000") & "kN")
            .InsertLineString("")

            ' The total dead load is the file's sum of N_G1 to N_G4.
            Input(nFileNum, fTemp3)
            .InsertString("经计算得到，静荷载标准值 N")
            WriteDownNote("G")
            .InsertString(" = N")
            WriteDownNote("G1")
            .InsertString("+N")
            WriteDownNote("G2")
            .InsertString("+N")
            WriteDownNote("G3")
            .InsertString("+N")
            WriteDownNote("G4")
            .InsertString(" = " & Format(fTemp3, "###0.000") & "kN。")
            .InsertLineString("")

            ' This value is stored before fTemp3 is reused. The code-other-than-0 branch of
            ' WriteBaseForce divides NGk + NQk by the base area.
            NGk = fTemp3
            '脚手架的活荷载
            .InsertString("活荷载为施工荷载标准值产生的轴向力总和。")
            .InsertLineString("")

            ' Reads live load per area, number of working levels, two spacings and N_Q. The
            ' printed formula halves the product. Example: 2.0 × 1 × 1.2 × 0.9 / 2 = 1.08 kN.
            Input(nFileNum, fStaticLoad_Gk2)
            Input(nFileNum, gF_N)
            Input(nFileNum, fStaticLoad_Gk3)
            Input(nFileNum, fStaticLoad_Gk4)
            Input(nFileNum, fTemp3)

            .InsertString("经计算得到，活荷载标准值 N")
            WriteDownNote("Q")
            .InsertString(" = " & Format(fStaticLoad_Gk2, "###0.000") & "×")
            .InsertString(Format(gF_N, "###0") & "×")
            .InsertString(Format(fStaticLoad_Gk3, "###0.000") & "×")
            .InsertString(Format(fStaticLoad_Gk4, "###0.000") & "/2")
            .InsertString("=" & Format(fTemp3, "###0.000") & "kN")
            .InsertLineString("")

            ' Kept for the foundation pressure in WriteBaseForce, like NGk.
            NQk = fTemp3

            ' The first wind flag decides whether the block with W_k and the axial force including
            ' wind follows. When the flag is 0 those values are not read, so the file must not
            ' contain them either.
            Input(nFileNum, nWindL)
            '风荷载标准值按照下式计算。
            If nWindL = 1 Then
                .InsertString("风荷载标准值应按照以下公式计算")
                .InsertLineString("")
                WriteSpace(4)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100.0, 100.0)
                SetDefault()
                Input(nFileNum, fTemp)
                .InsertString("其中  W")
                WriteDownNote("0")
                .InsertString(" —— 基本风压(kN/m")
                WriteUpNote("2")
                .InsertString(")，    W")
                WriteDownNote("0")
                .InsertString(" = " & Format(fTemp, "###0.000"))
                .InsertLineString("") '
                Input(nFileNum, fTemp1)
                .InsertString("      U")
                WriteDownNote("z")
                .InsertString(" —— 风荷载高度变化系数，U")
                WriteDownNote("z")
                .InsertString(" = " & Format(fTemp1, "###0.000"))
                .InsertLineString("")
                Input(nFileNum, fTemp2)
                .InsertString("     U")
                WriteDownNote("s")
                .InsertString(" —— 风荷载体型系数：    U")
                WriteDownNote("s")
                .InsertString(" = " & Format(fTemp2, "###0.000"))
                .InsertLineString("")
                Input(nFileNum, fTemp3)
                .InsertString("经计算得到：W")
                WriteDownNote("k")
                .InsertString(" = " & Format(fTemp, "###0.000") & "×")
                .InsertString(Format(fTemp1, "###0.000") & "×")
                .InsertString(Format(fTemp2, "###0.000"))
                .InsertString(" = " & Format(fTemp3, "###0.000") & "kN/m")
                WriteUpNote("2")
                .InsertString("。")
                .InsertLineString("") '

                .InsertString("考虑风荷载时,立杆的轴向压力设计值计算公式")
                .InsertLineString("")
                ' Combination factor on the live term: 1.0 for codes 0 and 2, 0.9 otherwise. It is
                ' only printed; the axial force itself is the file's value.
                Dim C_rL As Double
                If nMark_GuiFan = 0 Then
                    WriteZWL_U_D("    N = 1.2N&G& + 1.4N&Q&", True)
                    C_rL = 1.0
                ElseIf nMark_GuiFan = 2 Then
                    WriteZWL_U_D("    N = 1.3N&G& + 1.5N&Q&", True)
                    C_rL = 1
                Else
                    WriteZWL_U_D("    N = 1.2N&G& + 0.9×1.4N&Q&", True)
                    C_rL = 0.9
                End If

                ' fChangJu and fKuanJu now hold N_G and N_Q. Example with 1.2/1.4 and C = 0.9: 1.2
                ' × 4.000 + 0.9 × 1.4 × 1.080 = 4.800 + 1.361 = 6.161 kN.
                Input(nFileNum, fChangJu)
                Input(nFileNum, fKuanJu)
                Input(nFileNum, fTemp3) '结果

                .InsertLineString("经过计算得到，底部立杆的最大轴向压力：")
                .InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×")
                .InsertString("" & Format(fChangJu, "###0.000") & "+" & Format(C_rL, "###0.0") & "×" & Format(gfLiveL_XiShu, "###0.00") & "×")
                .InsertString("" & Format(fKuanJu, "###0.000") & "=")
                .InsertString("" & Format(fTemp3, "###0.000") & "kN")
                .InsertLineString("")
            End If

            '不考虑风荷载
            .InsertLineString("不考虑风荷载时,立杆的轴向压力设计值计算公式")
            ' The case without wind is always written. The formula uses symbolic factors, while
            ' the line below fills in gfDeadL_XiShu and gfLiveL_XiShu. Example: 1.2 × 4.000 + 1.4
            ' × 1.080 = 6.312 kN.
            WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True)

            Input(nFileNum, fChangJu)
            Input(nFileNum, fKuanJu)
            Input(nFileNum, fTemp3) '结果

            .InsertLineString("经过计算得到，底部立杆的最大轴向压力：")
            .InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×")
            .InsertString("" & Format(fChangJu, "###0.000") & "" & "+" & Format(gfLiveL_XiShu, "###0.00") & "×")
            .InsertString("" & Format(fKuanJu, "###0.000") & "=")
            .InsertString("" & Format(fTemp3, "###0.000") & "kN")
            .InsertLineString("")

            ' The second wind flag is independent of the first. When it is 1, every branch reads
            ' the same four values in the same order: moment, W_k, l_a and h.
            Input(nFileNum, nWindL)
            '风荷载产生的弯矩
            If nWindL = 1 Then
                ' Code 0 prints M_w = γQ × 0.6 × ξ × W_k × l_a × h² / 10 with ξ fixed at 1.0.
                ' Example: 1.4 × 0.6 × 1.0 × 0.30 × 1.2 × 1.5² / 10 ≈ 0.068 kN·m; h is printed
                ' twice to form h².
                If nMark_GuiFan = 0 Then
                    .InsertString("风荷载设计值产生的立杆段弯矩 M")
                    WriteDownNote("W")
                    .InsertLineString("计算公式")
                    .InsertString("    M")
                    WriteDownNote("W")
                    .InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & "×0.6×ξW")
                    WriteDownNote("k")
                    .InsertString("l")
                    WriteDownNote("a")
                    .InsertString("h")
                    WriteUpNote("2")
                    .InsertLineString("/10")
                    .InsertString("其中  W")
                    WriteDownNote("k")
                    .InsertString(" ——  风荷载标准值(kN/m")
                    WriteUpNote("2")
                    .InsertString(")；")
                    .InsertLineString("")
                    .InsertString("      l")
                    WriteDownNote("a")
                    .InsertString(" —— 立杆的纵距 (m)；")
                    .InsertLineString("")
                    .InsertString("      ξ —— 弯矩折减系数；取1.0")
                    .InsertLineString("")
                    .InsertString("      h —— 架体步距 (m)。")
                    .InsertLineString("")
                    Input(nFileNum, fTemp3)
                    Input(nFileNum, fTemp)
                    Input(nFileNum, fTemp1)
                    Input(nFileNum, fTemp2)
                    .InsertLineString("经过计算得到风荷载产生的弯矩：")
                    .InsertString("    M")
                    WriteDownNote("w")
                    .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×1.0×" & Format(fTemp, "###0.00") & "×" & Format(fTemp1, "###0.000") & "×")
                    .InsertString(Format(fTemp2, "###0.000") & "×")
                    .InsertString(Format(fTemp2, "###0.000") & "/10 = ")
                    .InsertString(Format(fTemp3, "###0.000") & "kN.m")
                    .InsertLineString("")
                ElseIf nMark_GuiFan = 2 Then
                    ' Code 2 prints M_w = 0.9 × γQ × W_k × l_a × h² / 10. With γQ = 1.5, W_k =
                    ' 0.30, l_a = 1.2 and h = 1.5 this is 1.35 × 0.30 × 1.2 × 2.25 / 10 ≈ 0.109
                    ' kN·m.
                    .InsertString("风荷载设计值产生的立杆段弯矩 M")
                    WriteDownNote("W")
                    .InsertLineString("计算公式")
                    WriteZWL_U_D("    M&W& = 0.9×λ&Q&W&k&l&a&h#2#/10", True)
                    .InsertString("其中  W")
                    WriteDownNote("k")
                    .InsertString(" ——  风荷载标准值(kN/m")
                    WriteUpNote("2")
                    .InsertString(")；")
                    .InsertLineString("")
                    .InsertString("      l")
                    WriteDownNote("a")
                    .InsertString(" —— 立杆的纵距 (m)；")
                    .InsertLineString("")
                    .InsertString("      h —— 立杆的步距 (m)。")
                    .InsertLineString("")
                    Input(nFileNum, fTemp3)
                    Input(nFileNum, fTemp)
                    Input(nFileNum, fTemp1)
                    Input(nFileNum, fTemp2)
                    .InsertLineString("经过计算得到风荷载产生的弯矩：")
                    .InsertString("    M")
                    WriteDownNote("w")
                    .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fTemp, "###0.000") & "×")
                    .InsertString(Format(fTemp1, "###0.000") & "×")
                    .InsertString(Format(fTemp2, "###0.000") & "×")
                    .InsertString(Format(fTemp2, "###0.000") & "/10 = ")
                    .InsertString(Format(fTemp3, "###0.000") & "kN.m")
                    .InsertLineString("")
                Else
                    ' Other codes use the same text as code 2. Because gfLiveL_XiShu is 1.4 for
                    ' them, the same inputs give 0.9 × 1.4 × 0.30 × 1.2 × 2.25 / 10 ≈ 0.102 kN·m.
                    .InsertString("风荷载设计值产生的立杆段弯矩 M")
                    WriteDownNote("W")
                    .InsertLineString("计算公式")
                    WriteZWL_U_D("    M&W& = 0.9×λ&Q&W&k&l&a&h#2#/10", True)
                    .InsertString("其中  W")
                    WriteDownNote("k")
                    .InsertString(" ——  风荷载标准值(kN/m")
                    WriteUpNote("2")
                    .InsertString(")；")
                    .InsertLineString("")
                    .InsertString("      l")
                    WriteDownNote("a")
                    .InsertString(" —— 立杆的纵距 (m)；")
                    .InsertLineString("")
                    .InsertString("      h —— 立杆的步距 (m)。")
                    .InsertLineString("")
                    Input(nFileNum, fTemp3)
                    Input(nFileNum, fTemp)
                    Input(nFileNum, fTemp1)
                    Input(nFileNum, fTemp2)
                    .InsertLineString("经过计算得到风荷载产生的弯矩：")
                    .InsertString("    M")
                    WriteDownNote("w")
                    .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fTemp, "###0.000") & "×")
                    .InsertString(Format(fTemp1, "###0.000") & "×")
                    .InsertString(Format(fTemp2, "###0.000") & "×")
                    .InsertString(Format(fTemp2, "###0.000") & "/10 = ")
                    .InsertString(Format(fTemp3, "###0.000") & "kN.m")
                    .InsertLineString("")
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Pole stability for code selection 0. A check without wind, σ = γ₀N/(φA), is followed by a
    ''' check with wind that adds M_w/W. Each check ends with a verdict flag from the file. Section
    ''' values arrive in cm, cm² and cm³ and are converted inside the printed arithmetic.
    ''' </summary>
    Private Sub WritePoleStability_National(ByVal nFileNum As Integer, _
                                  ByVal nType As Long, ByVal strPath As String)
        '***********************************************************************
        ' 写立杆的稳定性
        '***********************************************************************
        Dim fTemp1 As Single
        Dim fTemp2 As Single
        Dim fTemp3 As Single
        Dim fTemp4 As Single
        Dim fTemp5 As Single
        Dim fTemp6 As Single
        Dim fTemp7 As Single
        Dim fTemp8 As Single
        Dim fTemp9 As Single
        Dim fTemp10 As Single
        Dim fTemp11 As Single
        Dim nTemp As Integer
        Dim nTemp1 As Integer
        Dim strSel As String = ""

        ' The header text of the stability block is discarded. The nType parameter is not read by
        ' this method.
        Input(nFileNum, strSel)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式")
            .InsertLineString("")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100.0, 100.0)
            SetDefault()
            .InsertLineString("")
            ' N appears here only for the legend. It is read again with the check values further
            ' down, so the two reads must both be present in the file.
            Input(nFileNum, fTemp3)
            .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fTemp3, "###0.00") & "kN")
            .InsertLineString("")

            .InsertString("     ")
            PowerBmp.InsertLaDing(strPath, 5)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l")
            WriteDownNote("0")
            .InsertString("/i 查表得到；")
            .InsertLineString("")
            ' The radius of gyration i in cm stays in fTemp6 because the slenderness line divides
            ' by i × 10 to work in mm.
            Input(nFileNum, fTemp6)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fTemp6, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, fTemp4)   '
            .InsertString("      A")
            .InsertString(" —— 立杆净截面面积 (cm")
            WriteUpNote("2")
            .InsertString(")； A")
            .InsertString(" = " & Format(fTemp4, "###0.00"))
            .InsertLineString("")

            Input(nFileNum, fTemp11)     '
            .InsertString("      W —— 立杆净截面抵抗矩(cm")
            WriteUpNote("3")
            .InsertString(")；W = " & Format(fTemp11, "###0.00"))
            .InsertLineString("")

            .InsertString("     ")
            PowerBmp.InsertLaDing(strPath, 6)

            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm")
            WriteUpNote("2")
            .InsertString(")；")
            .InsertLineString("")
            ' Design compressive strength [f] is read from the file, not from fStrengthPole.
            Input(nFileNum, fTemp1) '=====================更改
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，")
            .InsertString("[f] = " & Format(fTemp1, "###0.00") & "N/mm")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")
            .InsertString("      l")
            WriteDownNote("0")
            .InsertString(" —— 计算长度 (m)；")
            .InsertLineString("")

            .InsertString("参照《盘扣式规范》，由公式计算 ")
            .InsertLineString("")

            WriteSpace(16)
            .InsertString("立杆计算长度：l")
            WriteDownNote("0")
            .InsertString(" = ηh                        (2) ")
            .InsertLineString("")
            ' The length factor η is read, then the step h; both are printed as inputs of l₀ = ηh.
            Input(nFileNum, fTemp9)        'η取值
            .InsertString("     η—— 计算长度修正系数，取值为" & Format(fTemp9, "###0.000") & "；")
            .InsertLineString("")
            Input(nFileNum, fTemp7)
            .InsertString("     h —— 立杆步距；h = " & Format(fTemp7, "###0.00") & "m；")
            .InsertLineString("")

            ' Reads N, l₀, slenderness, φ and σ. Slenderness is printed as l₀×1000/(i×10), both in
            ' mm. Example: l₀ = 1.8 m and i = 1.59 cm give 1800/15.9 ≈ 113.2. φ is the file's
            ' value and is not looked up here.
            Input(nFileNum, fTemp3)        '
            Input(nFileNum, fTemp2)        '
            Input(nFileNum, fTemp5)        '
            Input(nFileNum, fTemp8)        '
            Input(nFileNum, fTemp1)        '
            WriteS_U_D("l&0&=" & Format(fTemp2, "###0.000") & "m；", False)
            PowerBmp.InsertLaDing(strPath, 7)
            WriteS_U_D("=" & Format(fTemp2 * 1000, "###0") & "/" & Format(fTemp6 * 10, "###0.0") & "=" & Format(fTemp5, "###0.000") & ",    ", False)
            PowerBmp.InsertLaDing(strPath, 5)
            .InsertString("=" & Format(fTemp8, "###0.000"))
            .InsertLineString("")
            .InsertLineString("立杆稳定性验算:")
            ' σ = γ₀ × N × 1000 / (φ × A × 100), converting kN to N and cm² to mm². Example: 1.0 ×
            ' 6312 / (0.500 × 424) ≈ 29.8 N/mm².
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fTemp3 * 1000, "###0") & "/(" & Format(fTemp8, "###0.000") & "×" & fTemp4 * 100 & ")=" & Format(fTemp1, "###0.000") & "N/mm#2#,", False)

            ' A flag of 1 passes the check without wind. Otherwise the suggestion text is printed
            ' and gblnOpt is cleared.
            Input(nFileNum, nTemp)        '
            If nTemp = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True) '
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If

            SetDefault()

            '***********************************************************************
            ' 写立杆的稳定性
            .InsertLineString("")
            .InsertLineString("")
            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：")
            .InsertLineString("")
            WriteSpace(16)
            ' The second half repeats the check with wind, using its own formula bitmap.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100.0, 100.0)
            SetDefault()
            .InsertString("风荷载设计值产生的立杆段弯矩 M")
            WriteDownNote("W")
            .InsertString("计算公式")
            .InsertLineString("")

            .InsertString("                 M")
            WriteDownNote("W")
            ' The legend uses γQ × 0.6, the same factor form as the code-0 moment in WriteLoad.
            .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6W")
            WriteDownNote("k")
            .InsertString("l")
            WriteDownNote("a")
            .InsertString("h")
            WriteUpNote("2")
            .InsertString("/10")
            .InsertLineString("")
            .InsertString("其中  W")
            WriteDownNote("k")
            .InsertString(" ——  风荷载标准值(kN/m")
            WriteUpNote("2")
            .InsertString(")；")
            .InsertLineString("")
            Dim fW1 As Single
            Dim fW2 As Single
            Dim fW3 As Single
            ' W_k is read first, then three factors printed as u_z × u_s × w_0 in read order.
            ' Example: 1.000 × 0.800 × 0.300 = 0.240 kN/m².
            Input(nFileNum, fTemp1)
            Input(nFileNum, fW1)
            Input(nFileNum, fW2)
            Input(nFileNum, fW3)
            WriteSpace(16)

            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(fW1, "###0.000") & "×", False)
            .InsertString("" & Format(fW2, "###0.000") & "×")
            .InsertString("" & Format(fW3, "###0.000"))
            .InsertString("=" & Format(fTemp1, "###0.000") & "kN/m")
            WriteUpNote("2")
            .InsertLineString("")

            ' Step, longitudinal spacing and transverse spacing, printed with their meanings. Only
            ' the legend uses these three values.
            Input(nFileNum, fW1)
            Input(nFileNum, fW2)
            Input(nFileNum, fW3)
            .InsertString("      h —— 立杆的步距，" & Format(fW1, "###0.00") & "m；")
            .InsertLineString("")

            .InsertString("      l")
            WriteDownNote("a")
            .InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" & Format(fW2, "###0.00") & "m；")
            .InsertLineString("")
            .InsertString("      l")
            WriteDownNote("b")
            .InsertString(" —— 立杆横向间距，" & Format(fW3, "###0.00") & "m；")
            .InsertLineString("")

            .InsertString("      N")
            WriteDownNote("w")
            .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；")
            .InsertLineString("")

            ' Reads M_w and its factors W_k, l_a and h; h is printed twice to show h². The moment
            ' printed is the file's value, not a product computed here.
            Input(nFileNum, fTemp4)
            Input(nFileNum, fW1)
            Input(nFileNum, fW2)
            Input(nFileNum, fW3)
            .InsertString("风荷载产生的弯矩 M")
            WriteDownNote("w")
            .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(fW1, "###0.000") & "×")
            .InsertString(Format(fW2, "###0.000") & "×")
            .InsertString(Format(fW3, "###0.000") & "×")
            .InsertString(Format(fW3, "###0.000") & "/10=")
            .InsertString("" & Format(fTemp4, "###0.000") & "kN.m；")
            .InsertLineString("")

            ' Reads N, φ, A, M_w, W and σ for σ = γ₀(N·1000/(φ·A·100) + M_w·10⁶/(W·1000)); W goes
            ' from cm³ to mm³. Example: 1.0 × (6161/(0.5×424) + 68000/4490) ≈ 29.1 + 15.1 = 44.2
            ' N/mm².
            Input(nFileNum, fW1)
            Input(nFileNum, fW2)
            Input(nFileNum, fTemp10)
            Input(nFileNum, fTemp4)
            Input(nFileNum, fW3)
            Input(nFileNum, fTemp1)
            .InsertLineString("立杆稳定性验算:")
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(fW1 * 1000, "###0") & "/(" & Format(fW2, "###0.000") & "×" & fTemp10 * 100 & ")+" & Format(fTemp4 * 1000 * 1000, "###0") & "/" & Format(fW3 * 1000, "###0") & ")=" & Format(fTemp1, "###0.000") & "N/mm#2#,", False)

            Input(nFileNum, nTemp)        '

            If nTemp = 1 Then '=========================判断
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True) '
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If

            SetDefault()
            .InsertLineString("")

            SetDefault()

        End With
    End Sub

    ''' <summary>
    ''' Same flow as the code-0 writer, with two differences. The calculation length is l₀ =
    ''' β_H·η·h, with β_H read before η, so the block holds one extra value. The wind-moment legend
    ''' and arithmetic use 0.9 × γQ instead of γQ × 0.6.
    ''' </summary>
    Private Sub WritePoleStability_2021(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        '***********************************************************************
        ' 写立杆的稳定性
        '***********************************************************************
        Dim fTemp1 As Single
        Dim fTemp2 As Single
        Dim fTemp3 As Single
        Dim fTemp4 As Single
        Dim fTemp5 As Single
        Dim fTemp6 As Single
        Dim fTemp7 As Single
        Dim fTemp8 As Single
        Dim fTemp9 As Single
        Dim fTemp10 As Single
        Dim fTemp11 As Single
        Dim fTemp12 As Single
        Dim nTemp As Integer
        Dim nTemp1 As Integer
        Dim strSel As String = ""

        Input(nFileNum, strSel)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式")
            .InsertLineString("")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100.0, 100.0)
            SetDefault()
            .InsertLineString("")
            Input(nFileNum, fTemp3)
            .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fTemp3, "###0.00") & "kN")
            .InsertLineString("")

            .InsertString("     ")
            PowerBmp.InsertLaDing(strPath, 5)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l")
            WriteDownNote("0")
            .InsertString("/i 查表得到；")
            .InsertLineString("")
            Input(nFileNum, fTemp6)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fTemp6, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, fTemp4)   '
            .InsertString("      A")
            .InsertString(" —— 立杆净截面面积 (cm")
            WriteUpNote("2")
            .InsertString(")； A")
            .InsertString(" = " & Format(fTemp4, "###0.00"))
            .InsertLineString("")

            Input(nFileNum, fTemp11)     '
            .InsertString("      W —— 立杆净截面抵抗矩(cm")
            WriteUpNote("3")
            .InsertString(")；W = " & Format(fTemp11, "###0.00"))
            .InsertLineString("")

            .InsertString("     ")
            PowerBmp.InsertLaDing(strPath, 6)

            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm")
            WriteUpNote("2")
            .InsertString(")；")
            .InsertLineString("")
            Input(nFileNum, fTemp1) '=====================更改
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，")
            .InsertString("[f] = " & Format(fTemp1, "###0.00") & "N/mm")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")
            .InsertString("      l")
            WriteDownNote("0")
            .InsertString(" —— 计算长度 (m)；")
            .InsertLineString("")

            .InsertString("参照《盘扣式规范》2021，由公式计算 ")
            .InsertLineString("")

            WriteSpace(16)
            WriteZWL_U_D("立杆计算长度：l&0& = β&H&ηh  ", True)
            ' The height adjustment factor β_H is the extra value this block carries. Example: β_H
            ' = 1.0, η = 1.2 and h = 1.5 m give l₀ = 1.8 m.
            Input(nFileNum, fTemp10)        '引入支撑架
            WriteZWL_U_D("     β&H&—— 支撑架搭设高度调整系数，取值为" & Format(fTemp10, "###0.000") & "；", True)
            Input(nFileNum, fTemp9)        'η取值
            WriteZWL_U_D("     η—— 计算长度修正系数，取值为" & Format(fTemp9, "###0.000") & "；", True)

            .InsertLineString("")
            Input(nFileNum, fTemp7)
            WriteZWL_U_D("     h —— 立杆步距；h = " & Format(fTemp7, "###0.00") & "m；", True)

            .InsertLineString("")

            ' Reads N, l₀, slenderness, φ and σ in the same order as the other two stability
            ' writers, so the stress line below has the same form.
            Input(nFileNum, fTemp3)        '
            Input(nFileNum, fTemp2)        '
            Input(nFileNum, fTemp5)        '
            Input(nFileNum, fTemp8)        '
            Input(nFileNum, fTemp1)        '
            WriteS_U_D("l&0&=" & Format(fTemp2, "###0.000") & "m；", False)
            PowerBmp.InsertLaDing(strPath, 7)
            WriteS_U_D("=" & Format(fTemp2 * 1000, "###0") & "/" & Format(fTemp6 * 10, "###0.0") & "=" & Format(fTemp5, "###0.000") & ",    ", False)
            PowerBmp.InsertLaDing(strPath, 5)
            .InsertString("=" & Format(fTemp8, "###0.000"))
            .InsertLineString("")
            .InsertLineString("立杆稳定性验算:")
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fTemp3 * 1000, "###0") & "/(" & Format(fTemp8, "###0.000") & "×" & fTemp4 * 100 & ")=" & Format(fTemp1, "###0.000") & "N/mm#2#,", False)

            Input(nFileNum, nTemp)        '
            If nTemp = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True) '
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If

            SetDefault()

            '***********************************************************************
            ' 写立杆的稳定性
            .InsertLineString("")
            .InsertLineString("")
            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100.0, 100.0)
            SetDefault()
            WriteZWL_U_D("风荷载设计值产生的立杆段弯矩 M&W&计算公式", True)
            ' The printed legend uses 0.9 times the live partial factor, which is 1.5 under this
            ' code selection.
            WriteZWL_U_D("      M&W&=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "W&k&l&a&h#2#/10", True)

            WriteZWL_U_D("其中  W&k& ——  风荷载标准值(kN/m#2#)；", True)
            Dim fW1 As Single
            Dim fW2 As Single
            Dim fW3 As Single
            Input(nFileNum, fTemp1)
            Input(nFileNum, fW1)
            Input(nFileNum, fW2)
            Input(nFileNum, fW3)
            WriteSpace(16)

            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(fW1, "###0.000") & "×", False)
            .InsertString("" & Format(fW2, "###0.000") & "×")
            .InsertString("" & Format(fW3, "###0.000"))
            .InsertString("=" & Format(fTemp1, "###0.000") & "kN/m")
            WriteUpNote("2")
            .InsertLineString("")

            Input(nFileNum, fW1)
            Input(nFileNum, fW2)
            Input(nFileNum, fW3)
            .InsertString("      h —— 立杆的步距，" & Format(fW1, "###0.00") & "m；")
            .InsertLineString("")

            .InsertString("      l")
            WriteDownNote("a")
            .InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" & Format(fW2, "###0.00") & "m；")
            .InsertLineString("")
            .InsertString("      l")
            WriteDownNote("b")
            .InsertString(" —— 立杆横向间距，" & Format(fW3, "###0.00") & "m；")
            .InsertLineString("")

            .InsertString("      N")
            WriteDownNote("w")
            .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；")
            .InsertLineString("")

            Input(nFileNum, fTemp4)
            Input(nFileNum, fW1)
            Input(nFileNum, fW2)
            Input(nFileNum, fW3)
            .InsertString("风荷载产生的弯矩 M")
            WriteDownNote("w")
            .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fW1, "###0.000") & "×")
            .InsertString(Format(fW2, "###0.000") & "×")
            .InsertString(Format(fW3, "###0.000") & "×")
            .InsertString(Format(fW3, "###0.000") & "/10=")
            .InsertString("" & Format(fTemp4, "###0.000") & "kN.m；")
            .InsertLineString("")

            ' In this version the cross-section area is read into fTemp12. Otherwise the order
            ' matches the code-0 writer: N, φ, A, M_w, W, σ.
            Input(nFileNum, fW1)
            Input(nFileNum, fW2)
            Input(nFileNum, fTemp12)
            Input(nFileNum, fTemp4)
            Input(nFileNum, fW3)
            Input(nFileNum, fTemp1)
            .InsertLineString("立杆稳定性验算:")
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(fW1 * 1000, "###0") & "/(" & Format(fW2, "###0.000") & "×" & fTemp12 * 100 & ")+" & Format(fTemp4 * 1000 * 1000, "###0") & "/" & Format(fW3 * 1000, "###0") & ")=" & Format(fTemp1, "###0.000") & "N/mm#2#,", False)

            Input(nFileNum, nTemp)        '

            If nTemp = 1 Then '=========================判断
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True) '
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If

            SetDefault()
            .InsertLineString("")

            SetDefault()

        End With
    End Sub


    ''' <summary>
    ''' Fallback for code selections other than 0 and 2. It uses its own bitmaps and prints the
    ''' stress without wind as N/(φA), with no importance factor. The stress with wind still shows
    ''' γ₀.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, _
                                   ByVal nType As Long, ByVal strPath As String)
        '***********************************************************************
        ' 写立杆的稳定性
        '***********************************************************************
        Dim fTemp1 As Single
        Dim fTemp2 As Single
        Dim fTemp3 As Single
        Dim fTemp4 As Single
        Dim fTemp5 As Single
        Dim fTemp6 As Single
        Dim fTemp7 As Single
        Dim fTemp8 As Single
        Dim fTemp9 As Single
        Dim fTemp10 As Single
        Dim fTemp11 As Single
        Dim nTemp As Integer
        Dim nTemp1 As Integer
        Dim strSel As String = ""

        Input(nFileNum, strSel)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式")
            .InsertLineString("")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100.0, 100.0)
            SetDefault()
            .InsertLineString("")
            Input(nFileNum, fTemp3)
            .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fTemp3, "###0.00") & "kN")
            .InsertLineString("")

            .InsertString("     ")
            PowerBmp.InsertLaDing(strPath, 5)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l")
            WriteDownNote("0")
            .InsertString("/i 查表得到；")
            .InsertLineString("")
            Input(nFileNum, fTemp6)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fTemp6, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, fTemp4)   '
            .InsertString("      A")
            .InsertString(" —— 立杆净截面面积 (cm")
            WriteUpNote("2")
            .InsertString(")； A")
            .InsertString(" = " & Format(fTemp4, "###0.00"))
            .InsertLineString("")

            Input(nFileNum, fTemp11)     '
            .InsertString("      W —— 立杆净截面抵抗矩(cm")
            WriteUpNote("3")
            .InsertString(")；W = " & Format(fTemp11, "###0.00"))
            .InsertLineString("")

            .InsertString("     ")
            PowerBmp.InsertLaDing(strPath, 6)

            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm")
            WriteUpNote("2")
            .InsertString(")；")
            .InsertLineString("")
            Input(nFileNum, fTemp1) '=====================更改
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，")
            .InsertString("[f] = " & Format(fTemp1, "###0.00") & "N/mm")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")
            .InsertString("      l")
            WriteDownNote("0")
            .InsertString(" —— 计算长度 (m)；")
            .InsertLineString("")

            .InsertString("参照《盘扣式规范》2010，由公式计算 ")
            .InsertLineString("")

            WriteSpace(16)
            .InsertString("立杆计算长度：l")
            WriteDownNote("0")
            .InsertString(" = ηh                        (2) ")
            .InsertLineString("")
            Input(nFileNum, fTemp9)        'η取值
            .InsertString("     η—— 计算长度修正系数，取值为" & Format(fTemp9, "###0.000") & "；")
            .InsertLineString("")
            ' The step h is read but not printed in this version. The read is still needed to keep
            ' the following values aligned.
            Input(nFileNum, fTemp7)
            .InsertString("     h —— 立杆步距；")
            .InsertLineString("")

            Input(nFileNum, fTemp3)        '
            Input(nFileNum, fTemp2)        '
            Input(nFileNum, fTemp5)        '
            Input(nFileNum, fTemp8)        '
            Input(nFileNum, fTemp1)        '
            WriteS_U_D("l&0&=" & Format(fTemp2, "###0.000") & "m；", False)
            PowerBmp.InsertLaDing(strPath, 7)
            WriteS_U_D("=" & Format(fTemp2 * 1000, "###0") & "/" & Format(fTemp6 * 10, "###0.0") & "=" & Format(fTemp5, "###0.000") & ",    ", False)
            PowerBmp.InsertLaDing(strPath, 5)
            .InsertString("=" & Format(fTemp8, "###0.000"))
            .InsertLineString("")
            .InsertString("     ")
            PowerBmp.InsertLaDing(strPath, 6)
            ' The stress without wind is N × 1000 / (φ × A × 100), with no γ₀ in front.
            WriteS_U_D("=" & Format(fTemp3 * 1000, "###0") & "/(" & Format(fTemp8, "###0.000") & "×" & fTemp4 * 100 & ")=" & Format(fTemp1, "###0.000") & "N/mm#2#,", False)

            Input(nFileNum, nTemp)        '
            If nTemp = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True) '
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If

            SetDefault()

            '***********************************************************************
            ' 写立杆的稳定性
            .InsertLineString("")
            .InsertLineString("")
            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100.0, 100.0)
            SetDefault()
            .InsertString("风荷载设计值产生的立杆段弯矩 M")
            WriteDownNote("W")
            .InsertLineString("")

            .InsertString("                 M")
            WriteDownNote("W")
            ' The live factor is formatted here with one decimal ("##0.0"), so 1.4 prints as 1.4,
            ' not 1.40.
            .InsertString("=0.9×" & Format(gfLiveL_XiShu, "##0.0") & "W")
            WriteDownNote("k")
            .InsertString("l")
            WriteDownNote("a")
            .InsertString("h")
            WriteUpNote("2")
            .InsertString("/10")
            .InsertLineString("")
            .InsertString("其中  W")
            WriteDownNote("k")
            .InsertString(" ——  风荷载标准值(kN/m")
            WriteUpNote("2")
            .InsertString(")；")
            .InsertLineString("")
            Dim fW1 As Single
            Dim fW2 As Single
            Dim fW3 As Single
            Input(nFileNum, fTemp1)
            Input(nFileNum, fW1)
            Input(nFileNum, fW2)
            Input(nFileNum, fW3)
            WriteSpace(16)

            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(fW1, "###0.000") & "×", False)
            .InsertString("" & Format(fW2, "###0.000") & "×")
            .InsertString("" & Format(fW3, "###0.000"))
            .InsertString("=" & Format(fTemp1, "###0.000") & "kN/m")
            WriteUpNote("2")
            .InsertLineString("")

            Input(nFileNum, fW1)
            Input(nFileNum, fW2)
            Input(nFileNum, fW3)
            .InsertString("      h —— 立杆的步距，" & Format(fW1, "###0.00") & "m；")
            .InsertLineString("")

            .InsertString("      l")
            WriteDownNote("a")
            .InsertString(" —— 立杆迎风面的间距，" & Format(fW2, "###0.00") & "m；")
            .InsertLineString("")
            .InsertString("      l")
            WriteDownNote("b")
            .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(fW3, "###0.00") & "m；")
            .InsertLineString("")

            Input(nFileNum, fTemp4)
            Input(nFileNum, fW1)
            Input(nFileNum, fW2)
            Input(nFileNum, fW3)
            .InsertString("风荷载产生的弯矩 M")
            WriteDownNote("w")
            .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fW1, "###0.000") & "×")
            .InsertString(Format(fW2, "###0.000") & "×")
            .InsertString(Format(fW3, "###0.000") & "×")
            .InsertString(Format(fW3, "###0.000") & "/10=")
            .InsertString("" & Format(fTemp4, "###0.000") & "kN.m；")
            .InsertLineString("")

            ' The final values are N, φ, A, M_w, W and σ, then the verdict flag, in the same
            ' layout as the other stability writers.
            Input(nFileNum, fW1)
            Input(nFileNum, fW2)
            Input(nFileNum, fTemp10)
            Input(nFileNum, fTemp4)
            Input(nFileNum, fW3)
            Input(nFileNum, fTemp1)
            .InsertLineString("立杆稳定性验算:")
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(fW1 * 1000, "###0") & "/(" & Format(fW2, "###0.000") & "×" & fTemp10 * 100 & ")+" & Format(fTemp4 * 1000 * 1000, "###0") & "/" & Format(fW3 * 1000, "###0") & ")=" & Format(fTemp1, "###0.000") & "N/mm#2#,", False)

            Input(nFileNum, nTemp)        '

            If nTemp = 1 Then '=========================判断
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True) '
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If

            SetDefault()
            .InsertLineString("")

            SetDefault()

        End With
    End Sub


    ''' <summary>
    ''' Foundation bearing check. For code 0, pressure, force and area come from the file. Other
    ''' codes compute the pressure here from NGk and NQk, so WriteLoad must already have run. Both
    ''' branches decide pass or fail by comparing values locally; the flag read at the end only
    ''' advances the file.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, _
                               ByVal strPath As String)
        '***********************************************************************
        ' 立杆基础承载力计算
        '***********************************************************************
        Dim fTemp_Area As Double
        Dim fTemp_FTcValue As Double
        Dim fLoad As Single
        Dim fK_c As Single
        Dim nTemp As Integer
        Dim strSel As String = ""

        Input(nFileNum, strSel)
        Input(nFileNum, fK_c)

        With frmTestMyControl.MyRechTxt1
            ' Code 0 compares the design pressure with the bearing value read from the file. Every
            ' other code uses standard loads and f_g.
            If (nMark_GuiFan = 0) Then
                .InsertString("立杆基础底面的平均压力应满足下式的要求")
                .InsertLineString("")
                WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True)
                ' Reads the average base pressure, the axial force and the base area. The pressure
                ' is printed as given, not recomputed from N/A_g.
                Input(nFileNum, fTemp_FTcValue) '基础底面处的平均压力设计值
                Input(nFileNum, fLoad) '可承受荷载设计值

                Input(nFileNum, fTemp_Area)

                WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(fTemp_FTcValue, "###0.00") & " (kPa)", True)
                WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(fLoad, "###0.00") & "kN", True)
                .InsertString("      Ag")
                .InsertString(" —— 基础底面面积 (m")
                WriteUpNote("2")
                .InsertString(")；Ag")
                .InsertString(" = " & Format(fTemp_Area, "###0.00"))
                .InsertLineString("")

                WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，双排脚手架取1.254", True)

                ' The file's value is kept as the comparison limit, while the printed f_a is that
                ' value divided by 1.254, the weighted factor named in the text. Example: a limit
                ' of 200 kPa prints f_a = 159.49.
                Input(nFileNum, fLoad)
                .InsertString("     f")
                WriteDownNote("a")
                .InsertString(" —— 地基承载力设计值 (kN/m")
                WriteUpNote("2")
                .InsertString(")；f")
                WriteDownNote("a")
                .InsertString(" = " & Format(fLoad / 1.254, "###0.00"))
                .InsertLineString("")

                Dim fFF_jiedu As Double
                Dim fTemp_Area2 As Single
                fFF_jiedu = fLoad

                .InsertString("地基承载力设计值应按下式计算")
                .InsertLineString("")
                WriteZWL_U_D("                   f&a& = r&u& × m&f& × f&ak&", True)

                Input(nFileNum, fLoad)
                .InsertString("其中  m")
                WriteDownNote("f")
                .InsertString(" —— 脚手架地基承载力调整系数；m")
                WriteDownNote("f")
                .InsertString(" = " & Format(fLoad, "###0.00"))
                .InsertLineString("")

                .InsertString("     r")
                WriteDownNote("u")
                .InsertString(" —— 永久荷载和可变荷载分项系数加权平均值；r")
                WriteDownNote("u")
                .InsertString(" = 1.254")
                .InsertLineString("")

                Input(nFileNum, fLoad)
                .InsertString("     f")
                WriteDownNote("ak")
                .InsertString(" —— 地基承载力特征值；f")
                WriteDownNote("ak")
                .InsertString(" = " & Format(fLoad, "###0.00"))
                .InsertLineString("")

                Input(nFileNum, nTemp)
                ' The check passes when the pressure is at most the undivided limit, so equality
                ' passes. The flag read just before is not consulted.
                If fTemp_FTcValue <= fFF_jiedu Then
                    WriteW("地基承载力的计算满足要求!", True, True)
                Else
                    gblnOpt = False
                    WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
                End If
                SetDefault()
            Else
                .InsertString("立杆基础底面的平均压力应满足下式的要求")
                .InsertLineString("")
                WriteZW_U_D("    p&k& ≤ f&g&", True)

                ' Three values are read into fLoad and only the third, the base area, is kept.
                Input(nFileNum, fLoad) '
                Input(nFileNum, fLoad)
                Input(nFileNum, fLoad)

                fTemp_Area = fLoad '创建的临时过渡的值

                ' The pressure is computed from the standard loads. Example: (3.0 + 5.2) / 0.25 =
                ' 32.8 kPa. With Double division, an area of 0 gives an infinite or NaN pressure,
                ' and the ≤ test below then fails.
                fTemp_FTcValue = (NQk + NGk) / fTemp_Area '获得的最终结果

                WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力标准值，p&k& =N&k&/A=" & Format(fTemp_FTcValue, "###0.00") & " (kPa)", True)

                WriteZW_U_D("      N&k& —— 上部结构传至基础顶面的轴向力标准值 N&k& = " & Format(NGk, "###0.00") & "+" & Format(NQk, "###0.00") & "=" & Format(NQk + NGk, "###0.00") & "kN", True)
                .InsertString("      A")
                .InsertString(" —— 基础底面面积 (m")
                WriteUpNote("2")
                .InsertString(")；A")
                .InsertString(" = " & Format(fTemp_Area, "###0.00"))
                .InsertLineString("")

                Input(nFileNum, fLoad) '
                .InsertString("     f")
                WriteDownNote("g")
                .InsertString(" —— 地基承载力设计值 (kN/m")
                WriteUpNote("2")
                .InsertString(")；f")
                WriteDownNote("g")
                .InsertString(" = " & Format(fLoad, "###0.00"))
                .InsertLineString("")

                Dim fFF_jiedu As Double
                Dim fTemp_Area2 As Single
                ' The design value f_g read from the file becomes the limit. The k_c and f_gk
                ' values read afterwards are only printed.
                fFF_jiedu = fLoad

                .InsertString("地基承载力设计值应按下式计算")
                .InsertLineString("")

                .InsertString("                   f")
                WriteDownNote("g")
                .InsertString(" = k")
                WriteDownNote("c")
                .InsertString(" × f")
                WriteDownNote("gk")
                .InsertLineString("")

                Input(nFileNum, fLoad)
                .InsertString("其中  k")
                WriteDownNote("c")
                .InsertString(" —— 脚手架地基承载力调整系数；k")
                WriteDownNote("c")
                .InsertString(" = " & Format(fLoad, "###0.00"))
                .InsertLineString("")

                Input(nFileNum, fLoad)
                .InsertString("     f")
                WriteDownNote("gk")
                .InsertString(" —— 地基承载力特征值；f")
                WriteDownNote("gk")
                .InsertString(" = " & Format(fLoad, "###0.00"))
                .InsertLineString("")

                Input(nFileNum, nTemp)
                ' The test uses the pressure computed above, so its result depends on NGk and NQk,
                ' not on the file's verdict flag.
                If fTemp_FTcValue <= fFF_jiedu Then
                    WriteW("地基承载力的计算满足要求!", True, True)
                Else
                    WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
                    gblnOpt = False
                End If
                SetDefault()
            End If

            SetDefault()
        End With

    End Sub

    ''' <summary>
    ''' Slab strength over successive pours. After the general slab data, a loop over n stages
    ''' writes for each stage m: the floor load, the moment on a strip, the capacity of concrete
    ''' aged m × LoadTime days, and whether the shores below floor m + 1 can be removed.
    ''' </summary>
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, _
                                 ByVal strPath As String)
        '***********************************************************************
        ' 楼板的强度验算
        '***********************************************************************
        Dim fA, fW, fTemp1, fTemp2, fTemp3, fTemp4 As Single
        Dim LoadTime As Integer '=====================

        Dim nNum As Integer
        Dim nTemp1, nTemp2 As Integer
        Dim m, n As Integer
        Dim nPingJun As Integer
        Dim strSel As String = ""
        Input(nFileNum, strSel)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")

            SetBlackBold()
            .InsertString("1.计算楼板强度说明")
            .InsertLineString("")

            SetDefault()
            .InsertLineString("")
            ' The slab span is printed once as the basis for the line load.
            Input(nFileNum, fTemp3)
            .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取")
            .InsertString(Format(fTemp3, "###0.00") & "m，楼板承受的荷载按照线均布考虑。")
            .InsertLineString("")
            ' Reads the rebar grade number, rebar area A_s in mm² and yield strength f_y.
            Input(nFileNum, nPingJun)
            Input(nFileNum, fA)
            Input(nFileNum, fW)
            .InsertString("宽度范围内配筋" & Format(nPingJun, "###0") & "级钢筋，")
            .InsertString("配筋面积A")
            WriteDownNote("s")
            .InsertString("=" & Format(fA, "###0.0") & "mm")
            WriteUpNote("2")
            .InsertString("，f")
            WriteDownNote("y")
            .InsertString("=" & Format(fW, "###0.0") & "N/mm")
            WriteUpNote("2")
            .InsertString("。")
            .InsertLineString("")

            ' Reads strip width b, slab thickness h and effective depth h₀, all in mm.
            Input(nFileNum, fA)
            Input(nFileNum, fW)
            Input(nFileNum, fTemp1)
            .InsertString("板的截面尺寸为 b×h=")
            .InsertString(Format(fA, "###0") & "mm×")
            .InsertString(Format(fW, "###0") & "mm，截面有效高度 h")
            WriteDownNote("0")
            .InsertString("=" & Format(fTemp1, "###0") & "mm。")
            .InsertLineString("")

            .InsertLineString("")
            '====================================
            Input(nFileNum, LoadTime)   '=====================更改
            .InsertString("按照楼板每" & Format(LoadTime, "###0") & "天浇筑一层，所以需要验算")
            .InsertString(Format(LoadTime, "###0") & "天、")
            .InsertString(Format(2 * LoadTime, "###0") & "天、")
            .InsertString(Format(3 * LoadTime, "###0") & "天...的")
            .InsertLineString("")
            .InsertString("承载能力是否满足荷载要求，其计算简图如下：")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SLAB.BMP", 100.0, 100.0)
            SetDefault()

            ' Reads the stage count n. A value of 0 or less skips the loop and leaves the section
            ' with only the description.
            Input(nFileNum, n)
            For m = 1 To n

                SetBlackBold()
                ' Headings start at m + 1 because item 1 is the description above.
                .InsertString(Format(m + 1, "###0") & ".计算楼板混凝土")
                .InsertString(Format(m * LoadTime, "###0") & "天的强度是否满足承载力要求")
                .InsertLineString("")
                SetDefault()
                .InsertLineString("")
                '============================================================
                Input(nFileNum, fA) '板的计算长边
                Input(nFileNum, fW) '板的计算短边
                Input(nFileNum, fTemp1) '面积
                .InsertString("楼板计算长边" & Format(fA, "###0.00") & "m，")
                .InsertString("短边" & Format(fA, "###0.00"))
                .InsertString("×" & Format(fW, "###0.00"))
                .InsertString("=" & Format(fTemp1, "###0.00") & "m，")
                .InsertLineString("")

                ' Reads the scaffold rows and columns on the panel. nTemp1 is later reused as the
                ' counter of the capacity sum, which is why it is read again at the start of each
                ' stage.
                Input(nFileNum, nTemp1)
                Input(nFileNum, nTemp2)
                .InsertString("楼板计算范围内摆放" & Format(nTemp1, "#0"))
                .InsertString("×" & Format(nTemp2, "#0") & "排脚手架，")
                .InsertString("将其荷载转换为计算宽度内均布荷载。")
                .InsertLineString("")
                '==================求均布荷载=============================================================

                .InsertString("第" & Format(m + 1, "###0") & "层楼板所需承受的荷载为")
                .InsertLineString("")

                Input(nFileNum, fW)
                ' fA and fTemp1 are zeroed before the first load term, so the two bracketed values
                ' of that line always print as 0.00.
                fA = 0.0
                fTemp1 = 0.0

                Input(nFileNum, fTemp2)

                WriteSpace(12)
                .InsertString("q=" & Format(1, "###0") & "×")
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(")
                .InsertString(Format(fA, "###0.00") & "+")
                .InsertString(Format(fW, "###0.00") & "×")
                .InsertString(Format(fTemp1, "###0.00") & ")+")
                .InsertLineString("")

                ' From stage 2 onwards, a line for the m − 1 lower floors is added, using the
                ' value kept in fTemp2.
                If m > 1 Then
                    WriteSpace(12)
                    .InsertString("  " & Format(m - 1, "###0") & "×")
                    .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(")
                    .InsertString(Format(fA, "###0.00") & "+")
                    .InsertString(Format(fW, "###0.00") & "×")
                    .InsertString(Format(fTemp2, "###0.00") & ")+")
                    .InsertLineString("")
                End If
                '**************************************************
                Input(nFileNum, fA)
                Input(nFileNum, fW)
                Input(nFileNum, fTemp1)

                WriteSpace(12)
                .InsertString("  " & Format(m, "###0") & "×")
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(")
                .InsertString(Format(fA, "###0.00") & "×")
                .InsertString(Format(nTemp1, "###0") & "×")
                .InsertString(Format(nTemp2, "###0") & "/")
                .InsertString(Format(fW, "###0.00") & "/")
                .InsertString(Format(fTemp1, "###0.00") & ")+")
                .InsertLineString("")

                '**************************************************
                fA = 0
                ' The live term and the total q per m² are read. The total comes from the file and
                ' is not summed here.
                Input(nFileNum, fW)
                Input(nFileNum, fTemp3)
                WriteSpace(12)
                .InsertString("  ")
                .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×")
                .InsertString(Format(fW, "###0.00") & " = ")
                .InsertString(Format(fTemp3, "###0.00") & "kN/m")
                WriteUpNote("2")
                .InsertString("")
                .InsertLineString("")
                '**************************************************
                Input(nFileNum, fA)
                .InsertString("计算单元板带所承受均布荷载q=")
                .InsertString(Format(fA, "###0.00") & "×")
                .InsertString(Format(fTemp3, "###0.00") & "=")
                .InsertString(Format(fTemp3 * fA, "###0.00") & "kN/m")

                .InsertLineString("")

                ' A value below 0.5 selects a one-way strip with M = ql²/12 and three reads;
                ' otherwise a two-way coefficient is used with four reads. Example one-way: 12.5 ×
                ' 4.0² / 12 ≈ 16.67 kN·m.
                Input(nFileNum, fTemp4)
                If fTemp4 < 0.5 Then

                    .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算")
                    .InsertLineString("")
                    Input(nFileNum, fA)
                    Input(nFileNum, fW)
                    Input(nFileNum, fTemp3)
                    WriteSpace(12)
                    .InsertString("M")
                    WriteDownNote("max")
                    .InsertString("=ql")
                    WriteUpNote("2")
                    .InsertString("/12=" & Format(fA, "###0.00") & "×")
                    .InsertString(Format(fW, "###0.00"))
                    WriteUpNote("2")
                    .InsertString("/12=" & Format(fTemp3, "###0.00") & "kN.m")
                    .InsertLineString("")
                Else
                    .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算")
                    .InsertLineString("")
                    Input(nFileNum, fA)
                    Input(nFileNum, fW)
                    Input(nFileNum, fTemp1)
                    Input(nFileNum, fTemp3)
                    WriteSpace(12)
                    .InsertString("M")
                    WriteDownNote("max")
                    .InsertString("=" & Format(fA, "###0.0000") & "×ql")
                    WriteUpNote("2")
                    .InsertString("=" & Format(fA, "###0.0000") & "×")
                    .InsertString(Format(fW, "###0.00") & "×")
                    .InsertString(Format(fTemp1, "###0.00"))
                    WriteUpNote("2")
                    .InsertString("=" & Format(fTemp3, "###0.00") & "kN.m")
                    .InsertLineString("")
                End If
                .InsertLineString("")
                ' Reads the concrete strength percentage reached at m × LoadTime days, then the
                ' nominal and equivalent strength grades.
                Input(nFileNum, fA)
                Input(nFileNum, fW)
                WriteSpace(12)
                .InsertString("按照混凝土的强度换算")
                .InsertLineString("")
                .InsertString("得到" & Format(m * LoadTime, "###0"))
                .InsertString("天后混凝土强度达到")
                .InsertString(Format(fW, "###0.00") & "%，C")
                Input(nFileNum, fA)
                Input(nFileNum, fW)
                .InsertString(Format(fA, "###0.0") & "混凝土强度近似等效为C")
                .InsertString(Format(fW, "###0.0") & "。")
                .InsertLineString("")
                Input(nFileNum, fA)
                .InsertString("混凝土轴心抗压强度设计值为f")
                WriteDownNote("c")
                .InsertString("=" & Format(fA, "###0.00") & "N/mm")
                WriteUpNote("2")
                .InsertLineString("")
                .InsertLineString("")
                .InsertString("则可以得到矩形截面相对受压区高度：")
                .InsertLineString("")
                WriteSpace(12)
                PowerBmp.InsertLaDing(strPath, 10)
                .InsertString("= A")
                WriteDownNote("s")
                .InsertString("f")
                WriteDownNote("y")
                .InsertString("/bh")
                WriteDownNote("0")
                .InsertString("f")
                WriteDownNote("c")
                .InsertString(" = ")
                ' Relative compression depth ξ = A_s·f_y / (b·h₀·f_c). Example: 1000 × 300 / (1000
                ' × 100 × 9.6) ≈ 0.3125.
                Input(nFileNum, fA)
                Input(nFileNum, fW)
                .InsertString(Format(fA, "###0.00") & "×")
                .InsertString(Format(fW, "###0.00") & "/(")


                '*************************
                Input(nFileNum, fA)
                Input(nFileNum, fW)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp3)
                .InsertString(Format(fA, "###0.00") & "×")
                .InsertString(Format(fW, "###0.00") & "×")
                .InsertString(Format(fTemp1, "###0.00") & ")=")
                .InsertString(Format(fTemp3, "###0.00"))
                .InsertLineString("")

                .InsertLineString("")
                Input(nFileNum, fA)
                ' α_s = ξ(1 − 0.5ξ). Continuing the example: 0.3125 × 0.84375 ≈ 0.264.
                WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True)
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("")
                PowerBmp.InsertLaDing(strPath, 1)
                WriteDownNote("s")
                .InsertString("=" & Format(fA, "###0.000"))
                .InsertLineString("")

                ' Capacity M_m = α_s·b·h₀²·f_c × 10⁻⁶. Example: 0.264 × 1000 × 100² × 9.6 × 10⁻⁶ ≈
                ' 25.3 kN·m.
                Input(nFileNum, fA)
                Input(nFileNum, fW)
                Input(nFileNum, fTemp1)
                .InsertLineString("")
                .InsertString("此层楼板所能承受的最大弯矩为：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("M")
                WriteDownNote(Format(m, "###0"))
                .InsertString("=")
                PowerBmp.InsertLaDing(strPath, 1)
                WriteDownNote("s")
                .InsertString("bh")
                WriteDownNote("0")
                WriteUpNote("2")
                .InsertString("f")
                WriteDownNote("c")
                .InsertString(" = " & Format(fA, "###0.000") & "×")
                .InsertString(Format(fW, "###0.000") & "×")
                .InsertString(Format(fTemp1, "###0.000"))
                WriteUpNote("2")
                Input(nFileNum, fA)
                Input(nFileNum, fTemp3)
                .InsertString("×" & Format(fA, "###0.0") & "×10")
                WriteUpNote("-6")
                .InsertString("=" & Format(fTemp3, "###0.0") & "kN.m")
                .InsertLineString("")

                '****************************************
                .InsertLineString("")
                .InsertString("结论：由于")
                PowerBmp.InsertLaDing(strPath, 9)
                .InsertString("M")
                WriteDownNote("i")
                .InsertString(" = ")
                ' Reads m capacities, one for each floor sharing the load, so the block for stage
                ' m holds m values here. Their total is printed after them.
                For nTemp1 = 1 To m
                    Input(nFileNum, fA)
                    If nTemp1 = 1 Then
                    Else
                        .InsertString("+")
                    End If
                    .InsertString(Format(fA, "###0.00"))
                Next nTemp1
                Input(nFileNum, fTemp3)
                .InsertString("=" & Format(fTemp3, "###0.00"))

                Input(nFileNum, fA)
                ' nNum = 0 means the summed capacity is below M_max and the shores under floor m +
                ' 1 must stay; any other value means they can be removed. Example: m = 2 with
                ' LoadTime = 7 refers to day 14 and floor 3.
                Input(nFileNum, nNum)
                If nNum = 0 Then
                    .InsertString(" < M")
                    WriteDownNote("max")
                    .InsertString("=" & Format(fA, "###0.00"))
                    .InsertLineString("")
                    .InsertString("所以第" & Format(m * LoadTime, "###0"))
                    .InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。")
                    .InsertLineString("")
                    .InsertString("第" & Format(m + 1, "###0"))
                    .InsertString("层以下的模板支撑必须保存。")
                    .InsertLineString("")
                Else
                    .InsertString(" > M")
                    WriteDownNote("max")
                    .InsertString("=" & Format(fA, "###0.00"))
                    .InsertLineString("")
                    .InsertString("所以第" & Format(m * LoadTime, "###0"))
                    .InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。")
                    .InsertLineString("")
                    .InsertString("第" & Format(m + 1, "###0"))
                    .InsertString("层以下的模板支撑可以拆除。")
                    .InsertLineString("")

                End If

                .InsertLineString("")
            Next m

            .InsertLineString("")
        End With
    End Sub


End Class
