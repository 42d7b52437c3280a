' Writes the calculation report for a disk-lock beam-bottom formwork support whose poles are
' shared by the beam and the slab. The report goes into the shared rich-text control on
' frmTestMyControl. Write_Jing_Book opens CAL_XXXX.DAT in the work folder and reads it strictly in
' sequence. It passes the same file number to WriteBasicValue and then to each section writer, so
' every writer must consume exactly the values that precede the next one. The standards code
' nMark_GuiFan chooses between the national-standard writers and the others. It also chooses which
' flags are read for the overall-stability and foundation sections.
Imports TXTextControl.DocumentServer.PDF
Imports System.Math

Imports System.Drawing.Color

Partial Public Class Jsj_PanKouBeamGZNew2018
    Inherits ClsBK
    Dim NGk As Double  '永久荷载的标准值
    Dim NQk As Double '可变荷载标准值
    Dim PowerBmp As New InsertBmp
    Dim yFunc As New Jsj_Function
    Dim IndexLian As Integer
    ''' <summary>
    ''' Comment aside, this field is not set or read anywhere in this class.
    ''' </summary>
    Dim NumBigPole As Integer '一个立杆下面的立杆数量，用于桥梁盘扣模板中的立杆
    Dim ComMB_Fun As New AppSlabJH
    Dim fDeadL_XiShu As Single '永久荷载分项系数1.2
    Dim fLiveL_XiShu As Single '可变荷载分项系数1.4
    ''' <summary>
    ''' First value in the data file. When it equals 1, the file carries an extra top-tube type flag
    ''' that must be read before the basic data.
    ''' </summary>
    Dim nMark_SB As Integer
    ''' <summary>
    ''' Set True for standards codes 0 and 2 and False otherwise, after the basic data has been
    ''' read.
    ''' </summary>
    Dim bln As Boolean '仅仅是判断
    ''' <summary>
    ''' Taken from the wind-load setting through Val, so a blank setting gives 0.
    ''' </summary>
    Dim blnWind As Integer '是否需要考虑风载影响
    Dim fShiGong As Single
    Dim fDuifang As Single
    ''' <summary>
    ''' Rounded ratio of the slab-side longitudinal spacing to the pole spacing along the span,
    ''' recomputed on each report and never below 1.
    ''' </summary>
    Dim nTimes As Integer = 1 '盘扣式立杆单边布置超过2排时，需要进行在计算中修正

    ''' <summary>
    ''' Writes the title, then the whole report body, then the overall pass line when gblnOpt is
    ''' True. The picture helper is released once the report is finished.
    ''' </summary>
    Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        JSS_Title()
        Write_Jing_Book(strPath, strWork)
        If gblnOpt = True Then
            WriteW("盘扣式梁底模板支架计算(梁板共用立杆)满足要求！", True, True, True)
        End If
        PowerBmp = Nothing
    End Sub
    ''' <summary>
    ''' Writes the main heading, then the version subtitle in green, and restores the default style
    ''' for the body text.
    ''' </summary>
    Private Sub JSS_Title()
        With frmTestMyControl.MyRechTxt1
            WriteT1("盘扣式梁底模板支架(梁板共用立杆)计算书", False)
            SetGreen_Color(False)
            WriteS_U_D(strTestVersionBookTitle, True, False)
            SetDefault(False)
        End With
    End Sub

    ''' <summary>
    ''' Drives the report. It computes nTimes and the two load settings, opens the data file and
    ''' reads the leading flags. It then writes the basic data and sections one to six in the file's
    ''' order, and finally closes the file.
    ''' </summary>
    Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim nFileNum As Integer
        Dim strPoint As String
        Dim nNum As Integer
        Dim MyRTF As MyRechTxt2
        ' Worked example: a slab-side spacing of 1.2 over a span-direction spacing of 0.9 gives
        ' 1.333, and Int(1.333 + 0.8) = 2.
        Dim fRate As Single = Val(getdata(FindValue("盘扣式梁两侧板底纵距", ""))) / Val(getdata(FindValue("盘扣式立杆梁跨度方向间距1", "")))
        ' A zero or blank spacing makes the division infinite or NaN. Forcing 0 here lets the
        ' clamp below turn it into 1.
        If Single.IsInfinity(fRate) Or Single.IsNaN(fRate) Then fRate = 0
        nTimes = Int(fRate + 0.8)
        If nTimes < 1 Then nTimes = 1
        ' These two settings must be loaded before WriteBasicValue, which prints them instead of
        ' reading them from the file.
        fDuifang = Val(getdata(FindValue("盘扣式堆放荷载", "")))
        fShiGong = Val(getdata(FindValue("盘扣式施工均布荷载标准值1", "")))
        strPoint = strWork + "CAL_XXXX.DAT"
        nFileNum = FreeFile()
        ' OpenMode.Input allows only sequential reads, so the order of every Input call below has
        ' to follow the file layout exactly.
        FileOpen(nFileNum, strPoint, OpenMode.Input)
        '定义一个标志，顶端为1钢管表示类型
        nMark_nTypeYG = 0
        MyRTF = frmTestMyControl.MyRechTxt1
        Input(nFileNum, nMark_SB)
        ' WriteBasicValue reads the standards code again from the file, and that later value is
        ' the one the branches below test.
        Input(nFileNum, nMark_GuiFan)
        If nMark_SB = 1 Then
            Input(nFileNum, nMark_nTypeYG)
        ElseIf nMark_SB = 2 Then

        End If

        SetDefault(False)
        '基本数据
        WriteBasicValue(nFileNum, strPath, strWork)
        ' Codes 0 and 2 select the national-standard sections. Any other code forces the
        ' importance coefficient to 1. This assignment must come after WriteBasicValue, because
        ' that method loads the coefficient from the file.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            bln = True
        Else
            gfImp_XiShu = 1.0!
            bln = False
        End If

        '1、面板的计算
        SetHead_2(False)
        MyRTF.InsertLineString("一、模板面板计算", False)
        SetDefault(False)
        WriteBeamPlate(nFileNum, strWork, strPath)

        '2、底模下支撑梁计算
        Dim nVerEdityStr As Integer
        ' A value of 8 here means the section is followed by a support-beam calculation that reads
        ' from the same file.
        Input(nFileNum, nVerEdityStr) '编辑宏中添加的立杆选择下拉框中的数字编号
        SetHead_2(False)
        MyRTF.InsertLineString("二、梁底支撑龙骨的计算", False)
        SetDefault(False)
        Cal_Beam_Down_WoodTuo(nFileNum, nVerEdityStr, strWork, strPath)   '生成计算书
        If nVerEdityStr = 8 Then '有托梁
            SetHead_2(False)
            MyRTF.InsertLineString("托梁的计算", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, False)
        End If

        SetHead_2(False)
        ' Both branches consume the same two integers to keep the read position aligned. They
        ' differ only in whether the default style is restored.
        If nMark_GuiFan = 4 Then

            Input(nFileNum, nNum)
            Input(nFileNum, nNum)
        Else
            Input(nFileNum, nNum)
            Input(nFileNum, nNum)
            SetDefault(False)
        End If


        ' A value of 9 adds the double-channel beam calculation, which reads its own block from
        ' the file.
        Input(nFileNum, nVerEdityStr) '存在双槽钢时，不计算中间龙骨的挠度；但是双槽钢的挠度必须满足
        If nVerEdityStr = 9 Then  '有双槽钢
            SetHead_2(False)
            MyRTF.InsertLineString("双槽钢托梁计算", False)
            SetDefault(False)
            WriteCaoGangTuoBeam(nFileNum, 2, strPath)
        End If

        '三、梁模板支架立杆受力计算
        SetHead_2(False)
        MyRTF.InsertLineString("三、梁板共用立杆受力计算", False)
        SetDefault(False)
        WriteBeamSlabPoleCalculation(nFileNum, 2, strPath)
        SetHead_2(False)
        MyRTF.InsertLineString("四、立杆的稳定性计算", False)
        ' Read at this point so that the stability writers start at the right place in the file.
        ' The value is replaced by the next read before any test.
        Input(nFileNum, nVerEdityStr) '选择计算的立杆的类型
        SetDefault(False)
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            WritePoleStability_National(nFileNum, 2, strPath)
        Else
            WritePoleStability(nFileNum, 2, strPath)
        End If
        SetHead_2(False)
        MyRTF.InsertLineString("五、梁模板支架整体稳定性计算", False)
        SetDefault(False)
        ' The national path reads only the foundation flag. The other path first reads an
        ' overturning flag, where 1 runs the check and anything else prints the note that it is
        ' not required, and then reads the foundation flag.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            WriteFrameStability_National(nFileNum, 1, strPath)
            Input(nFileNum, nVerEdityStr)
            If nVerEdityStr = 1 Then
                SetHead_2(False)
                MyRTF.InsertLineString("六、基础承载力计算", False)
                SetDefault(False)
                WriteBaseForce_National(nFileNum, strPath)
            End If
        Else
            Input(nFileNum, nVerEdityStr)
            If nVerEdityStr = 1 Then
                WriteFrameStability(nFileNum, 1, strPath)
            Else
                MyRTF.InsertLineString("盘扣式模板支架架体高度小于8m，依据规范不需要进行整体抗倾覆验算。", False)
                MyRTF.InsertLineString("", False)
            End If
            Input(nFileNum, nVerEdityStr)
            If nVerEdityStr = 1 Then
                SetHead_2(False)
                MyRTF.InsertLineString("六、基础承载力计算", False)
                SetDefault(False)
                WriteBaseForce(nFileNum, strPath)
            End If
        End If


        MyRTF = Nothing
        ' The file is closed only at the very end, because every section writer above reads
        ' through this same handle.
        FileClose(nFileNum)
    End Sub
    ''' <summary>
    ''' Reads the design basis, material data, loads and combination factors from the data file. It
    ''' prints them as the report's opening data block and mixes in a few values taken directly from
    ''' the settings. Scratch variables such as fFFJZ, fDuifangBZ and fHLen are reused for unrelated
    ''' values once their printed text has been written.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim f, fHei, fThick As Single
        Dim fFrameW As Single, fHLen As Single
        Dim fHGJS, fFrameL As Single
        Dim fJQiangDu, fWQiangDu, fDeliangMoL As Single
        Dim fMoBan, fJTong, fFFJZ, fDuifangBZ, fC30Huo50 As Single
        Dim fDuLen, fDuWidth, fMaDia, fMadiaThick, fJSteelT_Stren, fBeamG, fBeamQ, fBeamQ1 As Single
        Dim Width, Thick As Integer
        Dim nTypeSteel As Integer
        Dim strTmp As String, nBanDu As Integer = 0
        strTmp = "" : f = 0.0!
        Dim v As Single
        Dim uc, ud As Single
        Dim nDuoHu, nNum As Integer
        Dim fMa_Thick As Single
        Dim nGYangGan As Integer '盘扣式梁底是否有腹杆
        Dim nPKT As Integer '盘扣式的类型1：首加横杆、  2：次加横杆 3、可调托树 4、可上托梁双槽钢类型

        ' Codes 0 and 1 print the added bearing-pole count and the elevation drawing. Code 2
        ' prints the double-channel sketch instead.
        nGYangGan = Val(getdata(FindValue("梁底是否增加承重立杆2", "")))
        nTypeSteel = Val(getdata(FindValue("盘扣式立杆钢管材质", "")))
        fHei = Val(getdata(FindValue("盘扣式立杆钢管外径", "")))
        fThick = Val(getdata(FindValue("盘扣式立杆钢管壁厚", "")))
        fHLen = Val(getdata(FindValue("盘扣式横杆钢管外径", "")))
        fMa_Thick = Val(getdata(FindValue("盘扣式横杆钢管壁厚", "")))
        Dim strWoodType As String = getdata(FindValue("盘扣式次龙骨选择", ""))
        Dim strDuoDi As String = getdata(FindValue("盘扣式托梁选择", ""))  '梁底多道横杆的顶托

        uc = Val(getdata(FindValue("盘扣式梁两侧板底横距", "")))
        ud = Val(getdata(FindValue("盘扣式梁两侧板底纵距", "")))
        blnWind = Val(getdata(FindValue("盘扣式是否计算风载", "")))
        ' The first string in this block is read only to advance the file.
        Input(nFileNum, strTmp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            ''设计依据
            Input(nFileNum, nMark_GuiFan)
            ' Importance coefficient and the dead and live partial factors. They are copied to the
            ' globals below so that the other section writers use the same factors.
            Input(nFileNum, gfImp_XiShu)
            Input(nFileNum, fDeadL_XiShu)    '永久荷载分项系数1.2
            Input(nFileNum, fLiveL_XiShu)    '可变荷载分项系数1.4
            Input(nFileNum, fSteelT_Strength)
            gfDeadL_XiShu = fDeadL_XiShu
            gfLiveL_XiShu = fLiveL_XiShu
            SetHead_2(False)
            .InsertLineString("依据规范:", False)
            SetDefault(False)
            ' Code 0 lists the scaffold unified standard, code 2 adds the structural reliability
            ' standard, and any other code lists only the disk-lock rule. The standards after this
            ' branch are printed in every case.
            If nMark_GuiFan = 0 Then
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            ElseIf nMark_GuiFan = 2 Then
                .InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            Else
                .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            End If
            .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            SetHead_2(False)
            .InsertLineString("计算参数:", False)
            SetDefault(False)
            Input(nFileNum, v)
            ' Material index 0 prints 205 N/mm² for the pole steel. Any other index prints 300.
            If nTypeSteel = 0 Then
                .InsertString("盘扣式脚手架立杆钢管强度为205N/mm", False)
            Else
                .InsertString("盘扣式脚手架立杆钢管强度为300N/mm", False)
            End If
            WriteUpNote("2", False)
            .InsertString("，水平杆钢管强度为205.0 N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，钢管强度折减系数取" & Format(v, "###0.00") & "。", False)
            .InsertLineString("", False)
            Input(nFileNum, fHGJS)
            .InsertString("模板支架搭设高度为" & Format(fHGJS, "###0.0") & "m，", False)
            .InsertLineString("", False)
            Dim fLen As Single
            Input(nFileNum, fFrameW)
            Input(nFileNum, fFrameL)
            .InsertString("梁截面 B×D=" & Format(fFrameW, "###0") & "mm×", False)
            .InsertString(Format(fFrameL, "###0") & "mm，", False)
            Input(nFileNum, fLen)
            .InsertString("梁底立杆的纵距(跨度方向) l=" & Format(fLen, "###0.00") & "m，", False)
            Input(nFileNum, fLen)
            .InsertString("脚手架步距 h=" & Format(fLen, "###0.00") & "m，", False)
            Input(nFileNum, fLen)
            .InsertString("脚手架顶层水平杆步距 h'=" & Format(fLen, "###0.00") & "m，", False)
            .InsertLineString("", False)
            '新增，补充梁立杆跨度方向横距以及纵距
            .InsertString("梁板共用立杆的横距为" & Format(uc, "###0.00") & "m，", False)
            .InsertString("纵距为" & Format(ud, "###0.00") & "m", False)
            .InsertLineString("", False)
            '增加立杆选择号，主要保存立杆的类型号，并不在此保存，在辅助立杆信息中保存 2018年7月2日20:19:27
            .InsertLineString("立杆钢管选择：φ" & Format(fHei, "###0.00") & "×" & _
                         Format(fThick, "###0.00") & "mm", False)
            .InsertLineString("横杆钢管选择：φ" & Format(fHLen, "###0.00") & "×" & _
                              Format(fMa_Thick, "###0.00") & "mm", False)
            ' Four integers are consumed here without being printed.
            Input(nFileNum, nNum)
            Input(nFileNum, nNum)
            Input(nFileNum, nNum)
            Input(nFileNum, nNum)
            Input(nFileNum, nDuoHu)  '横杆种数
            Input(nFileNum, nPKT)
            ' In this branch, nDuoHu is the number of added bearing poles printed in the report.
            If nGYangGan = 0 Or nGYangGan = 1 Then '梁底增加承重立杆
                .InsertString("梁底增加" & Format(nDuoHu, "#0") & "道承重立杆。", False)
                .InsertLineString("", False)
            End If
            '二、底模板支撑梁计算时的荷载数据
            Input(nFileNum, f)   '面板厚度
            Input(nFileNum, fJQiangDu)      '面板剪切强度
            Input(nFileNum, fWQiangDu)      '面板抗弯强度
            Input(nFileNum, fDeliangMoL)   '面板弹性模量
            .InsertString("面板厚度" & Format(f, "###0.00") & "mm，剪切强度", False)
            .InsertString(Format(fJQiangDu, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，抗弯强度" & Format(fWQiangDu, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，弹性模量" & Format(fDeliangMoL, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            Input(nFileNum, Width)
            Input(nFileNum, Thick)
            Input(nFileNum, fJQiangDu)      '木方剪切强度
            Input(nFileNum, fWQiangDu)      '木方抗弯强度
            Input(nFileNum, fDeliangMoL)  '木方弹性模量
            '一、木方强度指标验算
            If Val(getdata(FindValue("次龙骨材料类型", ""))) = 3 Or Val(getdata(FindValue("顶托内托梁材料类型", ""))) = 3 Then
                .InsertString("木方" & Format(Width, "###0.00") & "×", False)
                .InsertString(Format(Thick, "###0.00") & "mm，剪切强度", False)
                .InsertString(Format(fJQiangDu, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("，抗弯强度" & Format(fWQiangDu, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("，弹性模量" & Format(fDeliangMoL, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)
            End If
            ' A blank joist selection simply omits this line.
            If Not (strWoodType = "") Then .InsertLineString("梁底次龙骨选用" + strWoodType, False)
            ''钢管规格
            Input(nFileNum, strTmp)
            .InsertString(strTmp, False)
            .InsertLineString("", False)
            ''楼板厚度
            If nPKT = 6 Or nPKT = 7 Or nPKT = 8 Or nPKT = 9 Then
                Input(nFileNum, strTmp)
                .InsertString(strTmp & "。", False)
                .InsertLineString("", False)
            End If
            ''裂缝宽度
            strTmp = LineInput(nFileNum)
            .InsertString(strTmp, False)
            .InsertLineString("", False)
            Input(nFileNum, fMoBan) '模板自重
            Input(nFileNum, fJTong) '混凝土

            Input(nFileNum, fFFJZ) '振捣混凝土均布荷载标准值
            Input(nFileNum, fDuifangBZ)      '振捣混凝土堆放
            .InsertString("模板自重" & Format(fMoBan, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，混凝土钢筋自重" & Format(fJTong, "###0.00") & "kN/m", False)
            WriteUpNote("3", False)
            .InsertLineString("。", False)
            ' Construction and stacking loads come from the fields set in Write_Jing_Book, not
            ' from the file.
            .InsertString("施工均布荷载标准值" & Format(fShiGong, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString(",振捣混凝土均布荷载标准值" & Format(fFFJZ, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，堆放荷载标准值" & Format(fDuifang, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("。", False)
            ' Block of a flag and two values. Flag 1 prints the slab thickness beside the beam,
            ' and the values are read whether or not they are printed.
            Input(nFileNum, nBanDu)
            Input(nFileNum, fFFJZ)
            Input(nFileNum, fDuifangBZ)
            If nBanDu = 1 Then
                .InsertString("梁两侧的楼板厚度" & Format(fFFJZ, "###0.00") & "m.", False)
                .InsertLineString("", False)
            End If
            ' Foundation block of a flag and three values. Flag 1 prints the bearing value, the
            ' base area and the adjustment factor.
            Input(nFileNum, nBanDu)
            Input(nFileNum, fFFJZ)
            Input(nFileNum, fDuifangBZ)
            Input(nFileNum, fC30Huo50)
            If nBanDu = 1 Then
                .InsertString("地基承载力特征值" & Format(fFFJZ, "###0") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("，基础底面扩展面积" & Format(fDuifangBZ, "###0.000") & "m", False)
                WriteUpNote("2", False)
                .InsertString("，地基承载力调整系数" & Format(fC30Huo50, "###0.00") & "。", False)
                .InsertLineString("", False)
            End If
            Input(nFileNum, fC30Huo50)
            .InsertString("扣件计算折减系数取" & Format(fC30Huo50, "###0.00") & "。", False)
            .InsertLineString("", False)

            ' Each picture is inserted only if Dir finds the file. Otherwise the drawing and its
            ' caption are both skipped.
            If nGYangGan = 0 Or nGYangGan = 1 Then
                ' The file is checked and inserted from strWork.
                If Not (Dir(strWork & "yCAL_BEAM_H.WMF") = "") Then
                    Call WriteSpace(16, False)
                    Call PowerBmp.Pow_InsertBmpFile(strWork + "yCAL_BEAM_H.WMF", 100, 100, True, False)
                    .InsertLineString("           盘扣式梁模板支撑架立面简图", False)
                End If
            ElseIf nGYangGan = 2 Then
                If Not (Dir(strPath + "BMP\pk_bmp.bmp") = "") Then
                    Call WriteSpace(16, False)
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\pk_bmp.bmp", 90, 90, True, False)
                    .InsertLineString("           盘扣式梁模板支撑架简图(双槽钢类型)", False)
                End If
            End If
            ' Six load-combination values are always read, but they are printed only for standards
            ' code 0.
            Input(nFileNum, fDuLen)
            Input(nFileNum, fDuWidth)
            Input(nFileNum, fMaDia)
            Input(nFileNum, fMadiaThick)
            Input(nFileNum, fJSteelT_Stren)
            Input(nFileNum, fBeamG)

            Input(nFileNum, fBeamQ1)
            Input(nFileNum, fBeamQ)
            If nMark_GuiFan = 0 Then  '建筑施工脚手架安全技术统一标准 GB51210-2016
                .InsertString("按照GB51210规范6.1.11条规定确定荷载组合分项系数如下：", False)
                .InsertLineString("", False)
                .InsertString("由可变荷载效应控制的组合S=", False)
                .InsertString("1.2×(" & Format(fDuLen, "###0.00") & "×", False)
                .InsertString(Format(fDuWidth, "###0.00") & "+", False)
                .InsertString(Format(fMaDia, "###0.00") & ")+", False)
                .InsertString(Format(fMadiaThick, "###0.00") & "×", False)
                .InsertString(Format(fJSteelT_Stren, "###0.00") & "=", False)
                .InsertString(Format(fBeamQ1, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                .InsertString("由永久荷载效应控制的组合S=", False)
                .InsertString("1.35×" & Format(fBeamG, "###0.00") & "×", False)
                .InsertString(Format(fDuWidth, "###0.00") & "+", False)
                .InsertString("0.7×" & Format(fMadiaThick, "###0.00") & "×", False)
                .InsertString(Format(fJSteelT_Stren, "###0.00") & "=", False)
                .InsertString(Format(fBeamQ, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                ' The larger of the two combination results decides which factor set is stated.
                ' When both are equal, the permanent-load wording is printed.
                If fBeamQ1 > fBeamQ Then
                    .InsertLineString("由于可变荷载效应控制的组合S最大，", False)
                    .InsertString("永久荷载分项系数取1.2，可变荷载分项系数取" & Format(fMadiaThick, "###0.00"), False)
                    .InsertLineString("", False)
                Else
                    .InsertLineString("由于永久荷载效应控制的组合S最大，", False)
                    .InsertString("永久荷载分项系数取1.35，可变荷载分项系数取0.7×" & Format(fMadiaThick, "###0.00"), False)
                    .InsertString("=" & Format(0.7 * fMadiaThick, "###0.00"), False)
                    .InsertLineString("", False)
                End If
            End If
            ' nNum equal to 1 or 2 means slab concrete on one side or on both sides is passed down
            ' as a point load. The file supplies the factors and the product F that are printed.
            Input(nFileNum, nNum)
            Input(nFileNum, fMoBan)      '2018年7月6日20:07:49
            Input(nFileNum, fJTong)
            Input(nFileNum, fFFJZ)
            Input(nFileNum, fDuifangBZ)
            Input(nFileNum, fHLen)
            If nNum = 1 Or nNum = 2 Then
                If nNum = 1 Then
                    WriteS_U_D("计算中考虑梁单侧部分楼板混凝土荷载以集中力方式向下传递。", True, False)
                End If
                If nNum = 2 Then
                    WriteS_U_D("计算中考虑梁两侧部分楼板混凝土荷载以集中力方式向下传递。", True, False)
                End If
                .InsertString("集中力大小为 F = ", False)
                ' The printed formula starts with the dead-load partial factor read earlier in
                ' this method.
                WriteS_U_D(Format(fDeadL_XiShu, "###0.00") & "×" & Format(fMoBan, "###0.000") & "×" & Format(fJTong, "###0.000") & "×" & _
                        Format(fFFJZ, "###0.000") & "×", False, False)
                WriteS_U_D(Format(fDuifangBZ, "###0.000") & "=" & _
                        Format(fHLen, "###0.000") & "kN。", True, False)
            End If
            .InsertLineString("", False)
            ' The last integer of the block is read only so that the next section begins at the
            ' right value.
            Input(nFileNum, nNum)
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        End With
        MdiMain.gPublicDog = 1
    End Sub


End Class
