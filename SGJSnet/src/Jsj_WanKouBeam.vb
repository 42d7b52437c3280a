Imports System.Math

''' <summary>
''' Writes the bowl-buckle beam formwork support report by reading a sequential data file one field
''' at a time and emitting rich text. Every reader here must consume exactly the fields that the
''' file holds for its section, in the same order, or every later section prints shifted values.
''' </summary>
Public Class Jsj_WanKouBeam
    Inherits ClsBK

    Dim NGk As Double
    Dim NQk As Double

    ''' <summary>
    ''' The figure writer for the whole report. Every bitmap, metafile and symbol glyph in every
    ''' section goes through it, and WriteJiSuanShu releases it only after the last section has been
    ''' written.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Turns the integer tube codes read in WriteBasicValue into the description text that is
    ''' printed. The second argument passed with each code differs between the pole line and the
    ''' horizontal tube lines.
    ''' </summary>
    Dim yFunc As New Jsj_Function
    Dim IndexLian As Integer
    Dim NumBigPole As Integer
    ''' <summary>
    ''' Writes the beam layouts, the section properties and the safety factor block. It is handed
    ''' the same open file number, so every record it reads is part of this class's fixed record
    ''' order.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH
    ''' <summary>
    ''' Dead-load factor read in WriteBasicValue. Later sections print it as the multiplier of the
    ''' dead-load terms in the design load lines.
    ''' </summary>
    Dim fDeadL_XiShu As Single
    ''' <summary>
    ''' Live-load factor read in WriteBasicValue. It is printed as the multiplier of the live-load
    ''' terms, for example in the no-wind axial force formula.
    ''' </summary>
    Dim fLiveL_XiShu As Single


    Dim nMark_SB As Integer
    ''' <summary>
    ''' Wind flag set by WritePoleStability. A value of 1 turns on both the wind stability check
    ''' there and the overturning check in WriteFrameStability. Any other value skips the wind
    ''' records in the first and prints the no-wind note in the second.
    ''' </summary>
    Dim nMark_wind As Integer
    Dim fShiGong As Single
    ''' <summary>
    ''' Stacking load taken from the stored settings at the start of WriteBasicValue. It is printed
    ''' on its own line and subtracted from the total construction load read from the file.
    ''' </summary>
    Dim fDuifang As Single

    ''' <summary>
    ''' Entry point that writes the title and then all sections. This class never sets gblnOpt back
    ''' to True, so the closing pass sentence appears only if it was True on entry and no check
    ''' cleared it.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)

        ' The title is written before the data file is opened, so it consumes no records.
        JSS_Title()
        ' Opens, reads and closes the data file. Every section between the title and the closing
        ' sentence comes from this one call.
        Write_Jing_Book(strPath, strWork)

        ' Failing checks in this class set gblnOpt to False, so a single failure anywhere in the
        ' report leaves this sentence out.
        If gblnOpt Then WriteW("碗扣式梁模板钢管支撑架计算满足要求！", True, True, True)

        ' Every section that inserts a figure has already run by this point, so the figure writer
        ' is no longer needed for this report.
        PowerBmp = Nothing
    End Sub

    Private Sub JSS_Title()
        Dim rtf_2 As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' The title is written as the top-level heading, before the green version line.
        WriteT1("碗扣式梁模板钢管支架计算书", False)

        ' The version text is written in green. SetDefault right after it resets the style, so the
        ' first section heading does not take the colour.
        SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False)
        SetDefault(False)

        rtf_2 = Nothing
    End Sub

    '输出计算书
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        ' Sections are read in file order: basic values, panel, loop code, keel, optional support
        ' beam, pole stability, frame stability, foundation flag, optional foundation, then the
        ' safety factor check. Reordering these calls misreads everything after the moved one.
        Dim nFileNum As Integer
        Dim nLoop As Integer

        Dim strDatFileName As String
        ' strWork is joined straight to the file name, so it must already end with a path
        ' separator. The same folder also holds the drawings inserted later in the report.
        strDatFileName = strWork & "CAL_XXXX.DAT"

        ' FreeFile gives an unused file number. The file is opened for sequential input, so every
        ' read below advances through it.
        nFileNum = FreeFile()
        ' OpenMode.Input allows only sequential reads from the start of the file, and a record
        ' length of -1 keeps the default. If the file cannot be opened, FileOpen raises an error
        ' and no section is written.
        FileOpen(nFileNum, strDatFileName, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        ' Every section writes into this same control, so the report is built by appending in call
        ' order.
        Dim rtf_2 As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' WriteBasicValue must run first because it sets nMark_GuiFan, gfImp_XiShu and the dead
        ' and live load factors that all later sections print.
        WriteBasicValue(nFileNum, strPath, strWork)


        ' Each heading is written with SetHead_2, and SetDefault then restores body style before
        ' the section writes. Without the reset the section text would keep the heading format.
        SetHead_2(False)
        rtf_2.InsertLineString("一、模板面板计算", False)

        SetDefault(False)
        ' The panel section reads its own leading code first. That code chooses between the
        ' multi-span layout and the simple or three-span layouts.
        WriteBeamPlate(nFileNum, strWork, strPath)

        ' This code is read after the panel section. It drives the keel layout and, when it is 8,
        ' the extra support-beam section.
        Input(nFileNum, nLoop)

        SetHead_2(False)
        rtf_2.InsertLineString("二、梁底支撑龙骨的计算", False)

        SetDefault(False)
        ' The loop code is passed on rather than read again, because the file holds it only once,
        ' before the keel records.
        Cal_Beam_Down_WoodTuo(nFileNum, nLoop, strWork, strPath)

        ' For code 8 the keel section has already written one layer with layout 4. The
        ' support-beam records follow it in the file and are read here with layout 1.
        If nLoop = 8 Then
            SetHead_2(False)
            rtf_2.InsertLineString("托梁的计算", False)

            SetDefault(False)
            ' gfImp_XiShu is passed so the helper prints the same importance factor as the rest of
            ' the report.
            ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, True)

        End If

        SetHead_2(False)
        rtf_2.InsertLineString("三、立杆的稳定性计算", False)

        SetDefault(False)
        ' WritePoleStability reads nMark_wind and WriteFrameStability relies on it, so these two
        ' calls must stay in this order.
        WritePoleStability(nFileNum, 2, strPath)

        SetHead_2(False)
        rtf_2.InsertLineString("四、梁模板支架整体稳定性计算", False)

        SetDefault(False)
        ' The overturning check prints only when the wind flag read in the previous section is 1,
        ' but it reads the same number of records either way.
        WriteFrameStability(nFileNum, 2, strPath)

        ' A value of 1 means foundation records follow. Any other value means the next record
        ' belongs to the safety factor check.
        Input(nFileNum, nLoop)
        If nLoop = 1 Then
            SetHead_2(False)
            rtf_2.InsertLineString("五、基础承载力计算", False)

            SetDefault(False)
            ' WriteBaseForce reads its own leading string and values. When the flag is not 1 none
            ' of those records are in the file, so the method must not be called.
            WriteBaseForce(nFileNum, strPath)
        End If
        SetHead_2(False)
        rtf_2.InsertLineString("综合安全系数指标验算", False)

        SetDefault(False)
        ' The safety factor block is written for every file and is the last section read. Any
        ' records left after it are never read.
        ComMB_Fun.y_WriteBetaTest(nFileNum, strPath, gfImp_XiShu, 1)

        rtf_2 = Nothing

        Dim nFileNos() As Integer = {nFileNum}
        ' FileClose takes an array of file numbers. Closing frees nFileNum, so a later FreeFile
        ' may return the same number.
        FileClose(nFileNos)

    End Sub

    '1、梁的基本物理量，计算依据
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim nValue As Integer
        Dim nCheck As Single
        Dim nValue_2 As Integer
        Dim nValue_3 As Integer
        Dim nValue_4 As Integer

        Dim strTemp As String
        Dim strTemp_2 As String
        Dim nYes As Single
        Dim nThickness1 As Single, nThickness2 As Single
        Dim fB As Single, fD As Single, ff As Single, nLoad As Single, nSpace As Single, nH As Single

        ' strTemp starts empty so that it is assigned before it is passed to Input.
        strTemp = ""

        ' The stacking load comes from the stored settings, not the data file, and is subtracted
        ' from the file's total construction load further down.
        fDuifang = CSng(Val(Data.getdata(Data.FindValue("碗扣式堆放荷载", "")))) '堆放荷载

        ' The leading string is read only to move past it. strTemp is reassigned at the first tube
        ' type lookup, before anything prints it.
        Input(nFileNum, strTemp)
        ' nMark_GuiFan and gfImp_XiShu are shared fields used by every later section. Here the
        ' code picks the list of standards for 0, for 2 and for any other value.
        Input(nFileNum, nMark_GuiFan)
        ' gfImp_XiShu is the importance factor. It is printed in the parameters and used as γ0 in
        ' the strength lines of later sections.
        Input(nFileNum, gfImp_XiShu)

        Dim rtf_2 As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        rtf_2.InsertLineString("", False)

        ' Four records follow in fixed order: the dead-load factor, the live-load factor, the pole
        ' tube strength and the horizontal tube strength.
        Input(nFileNum, fDeadL_XiShu)
        Input(nFileNum, fLiveL_XiShu)
        Input(nFileNum, fSteelT_Str300)
        ' fSteelT_Strength is also the limit printed in the longitudinal tube bending checks of
        ' WriteSlabGang1 and WriteSlabGang0.
        Input(nFileNum, fSteelT_Strength)

        ' The shared copies give other sections the same factors; WriteLianLoad and the wind lines
        ' print the g-prefixed ones.
        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu

        SetHead_2(False)
        rtf_2.InsertLineString("依据规范:", False)

        SetDefault(False)
        ' Code 0 lists the two scaffold standards. Code 2 lists the general codes through yGuifan
        ' plus the reliability standard. Any other value lists only the bowl-buckle standard.
        If nMark_GuiFan = 0 Then
            rtf_2.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            rtf_2.InsertLineString("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2016", False)
        ElseIf nMark_GuiFan = 2 Then
            WriteZWL(yGuifan("GB55023", False), True, False)
            WriteZWL(yGuifan("GB55006", False), True, False)
            WriteZWL(yGuifan("GB55005", False), True, False)
            rtf_2.InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
            rtf_2.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            rtf_2.InsertLineString("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2016", False)

        Else
            rtf_2.InsertLineString("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2016", False)

        End If
        ' For code 2 the GB55023 entry is written by the yGuifan call above, so this line adds it
        ' only for the other codes.
        If nMark_GuiFan <> 2 Then WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)

        ' These five standards are listed for every code.
        rtf_2.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
        rtf_2.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
        rtf_2.InsertLineString("《钢结构设计标准》GB50017-2017", False)
        rtf_2.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
        rtf_2.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)


        SetHead_2(False)
        rtf_2.InsertLineString("计算参数:", False)

        SetDefault(False)
        '钢管强度折减系数
        Input(nFileNum, fB)
        ' fB holds the reduction factor here, and the strengths shown are the stored values
        ' divided by it. For example, 300 with a factor of 1.50 prints 200.00. fB is reused for
        ' other quantities below.
        rtf_2.InsertString("碗扣式支架立杆钢管强度为" & Format(fSteelT_Str300 / fB, "###0.00") & "N/mm", False)
        ' WriteUpNote raises the text that follows, so this call prints the 2 of N/mm² as a
        ' superscript after the unit text.
        WriteUpNote("2", False)
        rtf_2.InsertString("，水平杆钢管强度为" & Format(fSteelT_Strength / fB, "###0.00") & " N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertLineString(",", False)
        rtf_2.InsertLineString("钢管强度折减系数取" & Format(fB, "###0.00") & "。", False)
        rtf_2.InsertLineString("架体结构重要性系数取" & Format(gfImp_XiShu, "###0.00") & "。", False)
        '模板支架搭设高度
        Input(nFileNum, nH)

        ' nH is printed once with one decimal and is not used after this line.
        rtf_2.InsertString("模板支架搭设高度为" & Format(nH, "###0.0") & "m，", False)
        rtf_2.InsertLineString("", False)

        '        梁截面 B*D
        Input(nFileNum, fB)
        Input(nFileNum, fD)

        rtf_2.InsertString("梁截面 B×D=" & Format(fB, "###0") & "mm×", False)
        rtf_2.InsertString(Format(fD, "###0") & "mm，", False)

        '立杆的纵距 
        Input(nFileNum, fB)
        ' From here fB holds the pole spacing and then the step, and each is printed as soon as it
        ' is read.
        rtf_2.InsertString("立杆的纵距(跨度方向) l=" & Format(fB, "###0.00") & "m，", False)

        '立杆的步距
        Input(nFileNum, fB)
        rtf_2.InsertString("脚手架步距 h=" & Format(fB, "###0.00") & "m，", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, nValue_2)
        ' The second argument passed to GetSteelTubeTypeWK differs per line (3, 0, 1, 1). Each
        ' call turns the stored integer into the description that is printed.
        strTemp = yFunc.GetSteelTubeTypeWK(nValue_2, 3)
        rtf_2.InsertLineString("钢管规格：" & strTemp & ";", False)

        Input(nFileNum, nValue_2)
        strTemp = yFunc.GetSteelTubeTypeWK(nValue_2, 0)

        rtf_2.InsertLineString("立杆钢管类型选择：" & strTemp & ";", False)

        Input(nFileNum, nValue_2)
        strTemp = yFunc.GetSteelTubeTypeWK(nValue_2, 1)

        rtf_2.InsertLineString("横向水平杆钢管类型选择：" & strTemp & ";", False)

        Input(nFileNum, nValue_2)
        strTemp = yFunc.GetSteelTubeTypeWK(nValue_2, 1)

        rtf_2.InsertLineString("纵向水平杆钢管类型选择：" & strTemp & ";", False)

        ' This record is read to keep the file position; strTemp is overwritten at the next string
        ' read before anything prints it.
        Input(nFileNum, nValue_2)
        strTemp = yFunc.GetSteelTubeTypeLK(nValue_2, 1)

        '增加承重立杆的道数
        Input(nFileNum, nValue_3)
        ' nValue_4 decides how many keel records follow. Any value but 5 adds a five-field inner
        ' keel block, and 6 to 9 add one outer keel line.
        Input(nFileNum, nValue_4)
        ' nValue_3 is printed with the #0 format, so a count of 0 prints as 0 rather than as an
        ' empty field.
        rtf_2.InsertLineString("梁底增加" & Format(nValue_3, "#0") & "道承重立杆。", False)

        '面板厚度
        Input(nFileNum, fB)
        '面板剪切强度 N/MM2 
        Input(nFileNum, fD)
        '面板抗弯强度 N/MM2 
        Input(nFileNum, ff)
        '面板弹性模量 N/MM2 
        Input(nFileNum, nLoad)
        ' The four panel properties are read as thickness, shear strength, bending strength and
        ' modulus, and printed in that same order.
        rtf_2.InsertString("面板厚度" & Format(fB, "###0.00") & "mm，剪切强度", False)
        rtf_2.InsertString(Format(fD, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertString("，抗弯强度" & Format(ff, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertString("，弹性模量" & Format(nLoad, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertString("。", False)

        rtf_2.InsertLineString("", False)
        strTemp_2 = ""
        If nValue_4 <> 5 Then
            Input(nFileNum, strTemp_2)
            Input(nFileNum, nValue)
            Input(nFileNum, fB)
            Input(nFileNum, fD)
            Input(nFileNum, ff)

            ' The description string is printed as read, whatever the material code is.
            rtf_2.InsertLineString("内龙骨采用" & strTemp_2 & "。", False)
            ' Only a code of 100 prints the timber strengths, but the three values are read for
            ' every code.
            If nValue = 100 Then
                rtf_2.InsertString("木方剪切强度", False)
                rtf_2.InsertString(Format(fB, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                rtf_2.InsertString("，抗弯强度" & Format(fD, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                rtf_2.InsertString("，弹性模量" & Format(ff, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                rtf_2.InsertString("。", False)

                rtf_2.InsertLineString("", False)
            End If
        End If

        ' This string is printed as it stands on its own line, with no prefix added here.
        Input(nFileNum, strTemp)

        rtf_2.InsertString(strTemp, False)
        rtf_2.InsertLineString("", False)
        '外龙骨类型

        If nValue_4 = 6 Or nValue_4 = 7 Or nValue_4 = 8 Or nValue_4 = 9 Then
            Input(nFileNum, strTemp)
            rtf_2.InsertString(strTemp & "。", False)
            rtf_2.InsertLineString("", False)
        End If
        '板类型
        strTemp = LineInput(nFileNum)

        rtf_2.InsertString(strTemp, False)
        rtf_2.InsertLineString("", False)
        '模板自重
        Input(nFileNum, fB) '模板自重
        Input(nFileNum, fD)   '混凝土自重
        ' The third value is consumed and not printed. fB, fD and nLoad are the values shown.
        Input(nFileNum, ff)
        Input(nFileNum, nLoad)
        rtf_2.InsertString("模板自重" & Format(fB, "###0.00") & "kN/m", False)
        WriteUpNote("2", False)
        rtf_2.InsertString("，混凝土钢筋自重" & Format(fD, "###0.00") & "kN/m", False)
        WriteUpNote("3", False)
        rtf_2.InsertLineString("。", False)

        ' The file's value includes the stacking load. For example, a total of 3.00 with fDuifang
        ' 1.00 prints a construction load of 2.00 and a stacking load of 1.00.
        rtf_2.InsertString("施工均布荷载标准值" & Format(nLoad - fDuifang, "###0.00") & "kN/m", False)
        WriteUpNote("2", False)
        rtf_2.InsertString("，堆放荷载标准值" & Format(fDuifang, "###0.00") & "kN/m", False)
        WriteUpNote("2", False)
        rtf_2.InsertLineString("。", False)
        ' Each 0/1 flag below is followed by its values whether or not the flag is 1, so the
        ' values are always read.
        Input(nFileNum, nValue)
        Input(nFileNum, fB) '楼板厚度 M 
        Input(nFileNum, fD) '楼板计算长度 M 

        ' The slab thickness and length print only when the flag is 1, but both have already been
        ' read above either way.
        If nValue = 1 Then
            rtf_2.InsertString("梁两侧的楼板厚度" & Format(fB, "###0.00") & "m", False)
            rtf_2.InsertString("，梁两侧的楼板计算长度" & Format(fD, "###0.00") & "m。", False)
            rtf_2.InsertLineString("", False)
        End If
        ' The foundation flag is always followed by three values: bearing capacity, spread area
        ' and adjustment factor.
        Input(nFileNum, nValue)
        Input(nFileNum, fB)
        Input(nFileNum, fD)
        Input(nFileNum, ff)
        If nValue = 1 Then '地基承载力特征值
            rtf_2.InsertString("地基承载力特征值" & Format(fB, "###0") & "kN/m", False)
            WriteUpNote("2", False)
            rtf_2.InsertString("，基础底面扩展面积" & Format(fD, "###0.000") & "m", False)
            WriteUpNote("2", False)
            rtf_2.InsertString("，地基承载力调整系数" & Format(ff, "###0.00") & "。", False)
            rtf_2.InsertLineString("", False)
        End If
        '扣件计算
        Input(nFileNum, fB)  '折减系数

        ' fB now holds the fastener reduction factor, read from its own record.
        rtf_2.InsertString("扣件计算折减系数取" & Format(fB, "###0.00") & "。", False)
        rtf_2.InsertLineString("", False)

        ' The indent is written before the drawing check, so it is output even when the drawing is
        ' absent.
        WriteSpace(32, False)

        ' Dir returns an empty string when the elevation drawing is absent, and the figure and
        ' caption are then left out.
        If Dir(strWork & "yCAL_BEAM_H.WMF") <> "" Then
            PowerBmp.Pow_InsertBmpFile(strWork & "yCAL_BEAM_H.WMF", 100, 100, True, False)
            rtf_2.InsertString("         图  碗扣式梁模板支撑架立面示意图", False)

            rtf_2.InsertLineString("", False)

            SetDefault(False)
        End If
        ' These eight values are read for every code so the file stays aligned, but they are
        ' printed only when nMark_GuiFan is not 2.
        Input(nFileNum, fB)
        Input(nFileNum, fD)
        Input(nFileNum, ff)
        Input(nFileNum, nLoad)
        Input(nFileNum, nCheck)
        Input(nFileNum, nYes)
        Input(nFileNum, nThickness1)
        Input(nFileNum, nThickness2)
        ' Code 2 prints the fixed factors 1.3 and 1.5 and shows none of the eight values just
        ' read.
        If nMark_GuiFan = 2 Then
            rtf_2.InsertLineString("依据《建筑结构可靠性设计统一标准》GB50068-2018规定：", False)
            rtf_2.InsertLineString("永久荷载分项系数取1.3，可变荷载分项系数取1.5", False)

        Else
            rtf_2.InsertString("按照碗扣新规范4.3条规定确定荷载组合分项系数如下：", False)
            rtf_2.InsertLineString("", False)
            rtf_2.InsertString("由可变荷载效应控制的组合S=", False)
            ' The variable-load combination prints as 1.2×(a×b+c)+d×e, using the values in read
            ' order. nThickness1 is the file's result and is not recomputed here.
            rtf_2.InsertString("1.2×(" & Format(fB, "###0.00") & "×", False)
            rtf_2.InsertString(Format(fD, "###0.00") & "+", False)
            rtf_2.InsertString(Format(ff, "###0.00") & ")+", False)
            rtf_2.InsertString(Format(nLoad, "###0.00") & "×", False)
            rtf_2.InsertString(Format(nCheck, "###0.00") & "=", False)
            rtf_2.InsertString(Format(nThickness1, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            rtf_2.InsertLineString("", False)
            rtf_2.InsertString("由永久荷载效应控制的组合S=", False)
            ' The permanent-load line reuses fD, nLoad and nCheck from the same eight records, so
            ' both combinations draw on one set of reads.
            rtf_2.InsertString("1.35×" & Format(nYes, "###0.00") & "×", False)
            rtf_2.InsertString(Format(fD, "###0.00") & "+", False)
            rtf_2.InsertString("0.7×" & Format(nLoad, "###0.00") & "×", False)
            rtf_2.InsertString(Format((nCheck + 0), "###0.00") & "=", False)
            rtf_2.InsertString(Format(nThickness2, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            rtf_2.InsertLineString("", False)
            ' Whichever combination is larger governs. On a tie the permanent-load-controlled
            ' wording is printed.
            If nThickness1 > nThickness2 Then
                rtf_2.InsertLineString("由于可变荷载效应控制的组合S最大，", False)
                rtf_2.InsertString("永久荷载分项系数取1.2，可变荷载分项系数取" & Format(nLoad, "###0.00"), False)
                rtf_2.InsertLineString("", False)
            Else
                rtf_2.InsertLineString("由于永久荷载效应控制的组合S最大，", False)
                rtf_2.InsertString("永久荷载分项系数取1.35，可变荷载分项系数取0.7×" & Format(nLoad, "###0.00"), False)
                ' The governing live factor is printed already multiplied, so a factor of 1.40
                ' prints 0.98.
                rtf_2.InsertString("=" & Format(0.7 * nLoad, "###0.00"), False)
                rtf_2.InsertLineString("", False)
            End If
        End If

        ' These records are consumed without printing so that the next section starts at its own
        ' first field.
        Input(nFileNum, nValue)

        Input(nFileNum, fB)
        Input(nFileNum, fD)
        Input(nFileNum, ff)
        Input(nFileNum, nLoad)
        Input(nFileNum, nSpace)

        rtf_2.InsertLineString("", False)
        Input(nFileNum, nValue)
        ' In these strings, text between # marks is raised and text between & marks is lowered,
        ' matching the WriteUpNote and WriteDownNote calls used elsewhere.
        WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        rtf_2 = Nothing
    End Sub

    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim xu As Single
        Dim yu As Single
        Dim l As Single
        Dim x As Single
        Dim ss As Single
        Dim dd As Single
        Dim FFf As Single
        Dim nValue As Integer
        Dim strTemp As String

        ' The leading string is read and not printed. The section text starts with fixed wording.
        strTemp = ""
        Input(nFileNum, strTemp)

        Dim rtf_2 = frmTestMyControl.MyRechTxt1

        rtf_2.InsertLineString("", False)

        rtf_2.InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
        rtf_2.InsertLineString("", False)

        ' Numbered subheadings are set bold, and SetDefault returns to body style before the
        ' values are printed.
        SetBlackBold(False)

        rtf_2.InsertString("1.静荷载标准值包括以下内容：", False)
        rtf_2.InsertLineString("", False)

        rtf_2.InsertLineString("", False)

        SetDefault(False)

        '计算钢管自重

        Input(nFileNum, xu)
        Input(nFileNum, yu)
        Input(nFileNum, l)

        ' The line prints xu×yu=l, with l taken from the file rather than multiplied here. For
        ' example, 0.150×10.000 is printed together with the file's 1.500.
        rtf_2.InsertString("(1)脚手架钢管的自重(kN)：", False)
        rtf_2.InsertLineString("", False)
        WriteSpace(12, False)

        rtf_2.InsertString("N", False)
        WriteDownNote("G1", False)
        rtf_2.InsertString(" = " & Format(xu, "###0.000") & "×", False)
        rtf_2.InsertString(Format(yu, "###0.000"), False)
        rtf_2.InsertString("=" & Format(l, "###0.000") & "kN", False)
        rtf_2.InsertLineString("", False)

        rtf_2.InsertString("钢管的自重根据脚手架组成自动计算。", False)
        rtf_2.InsertLineString("", False)

        ' nMark_SB chooses between two record layouts of different length. A value of 1 reads
        ' formwork and slab self-weight; any other value reads railing, scaffold board and
        ' stacking loads.
        If nMark_SB = 1 Then
            Input(nFileNum, xu)
            Input(nFileNum, yu)
            Input(nFileNum, x)
            Input(nFileNum, l)

            rtf_2.InsertString("(2)模板的自重(kN)：", False)
            rtf_2.InsertLineString("", False)
            WriteSpace(12, False)
            rtf_2.InsertString("N", False)
            WriteDownNote("G2", False)
            rtf_2.InsertString(" = " & Format(xu, "###0.000") & "×", False)
            rtf_2.InsertString(Format(yu, "###0.000") & "×", False)
            rtf_2.InsertString(Format(x, "###0.000"), False)
            rtf_2.InsertString("=" & Format(l, "###0.000") & "kN", False)
            rtf_2.InsertLineString("", False)
            ' Both branches read the same five values, so the record layout does not depend on
            ' nMark_nTypeYG. Only the slab weight line and ss differ.
            If nMark_nTypeYG = 2 Then
                Input(nFileNum, xu)
                Input(nFileNum, yu)
                Input(nFileNum, x)
                Input(nFileNum, dd)
                Input(nFileNum, l)
                ' ss keeps the first value of this block so it can be added into the live load
                ' line below. It is set only, and used only, when nMark_nTypeYG is 2.
                ss = xu
            Else
                Input(nFileNum, xu)
                Input(nFileNum, yu)
                Input(nFileNum, x)
                Input(nFileNum, dd)
                Input(nFileNum, l)

                rtf_2.InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
                rtf_2.InsertLineString("", False)
                WriteSpace(12, False)

                rtf_2.InsertString("N", False)
                WriteDownNote("G3", False)
                rtf_2.InsertString(" = " & Format(xu, "###0.000") & "×", False)
                rtf_2.InsertString(Format(yu, "###0.000") & "×", False)
                rtf_2.InsertString(Format(x, "###0.000") & "×", False)
                rtf_2.InsertString(Format(dd, "###0.000"), False)
                rtf_2.InsertString("=" & Format(l, "###0.000") & "kN", False)
                rtf_2.InsertLineString("", False)
            End If
            rtf_2.InsertLineString("", False)
            ' l now holds the total static load. It is printed after the sum of the listed terms.
            Input(nFileNum, l)

            ' With code 3 the text opens "0.9×(" here and closes the parenthesis after the last
            ' term, so both branches must stay paired.
            If nMark_GuiFan = 3 Then
                rtf_2.InsertString("考虑0.9的结构重要系数，经计算得到静荷载标准值 N", False)
                WriteDownNote("G", False)
                rtf_2.InsertString(" = 0.9×(N", False)
            Else

                rtf_2.InsertString("经计算得到，静荷载标准值 N", False)
                WriteDownNote("G", False)
                rtf_2.InsertString(" = (N", False)
            End If
            WriteDownNote("G1", False)
            rtf_2.InsertString("+N", False)
            WriteDownNote("G2", False)
            ' The NG3 term is added only when its line was printed above, so the sum matches the
            ' items listed.
            If nMark_nTypeYG <> 2 Then
                rtf_2.InsertString("+N", False)
                WriteDownNote("G3", False)

            End If
            rtf_2.InsertString(") = " & Format(l, "###0.000") & "kN。", False)
            rtf_2.InsertLineString("", False)
            SetBlackBold(False)
            ' The live load heading names equipment loads only when the equipment value is also
            ' added into the sum below.
            If nMark_nTypeYG = 2 Then
                rtf_2.InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。", False)
            Else
                rtf_2.InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)

            End If
            rtf_2.InsertLineString("", False)
            SetDefault(False)

            ' The five live-load values print as (xu+yu)×x×dd=l, with ss added inside the
            ' parentheses for nMark_nTypeYG 2.
            Input(nFileNum, xu)
            Input(nFileNum, yu)
            Input(nFileNum, x)
            Input(nFileNum, dd)
            Input(nFileNum, l)

            If nMark_GuiFan = 3 Then
                rtf_2.InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N", False)
                WriteDownNote("Q", False)
                rtf_2.InsertString(" = 0.9×(" & Format(xu, "###0.000") & "+", False)
            Else

                rtf_2.InsertString("经计算得到，活荷载标准值 N", False)
                WriteDownNote("Q", False)
                rtf_2.InsertString(" = (" & Format(xu, "###0.000") & "+", False)
            End If
            ' ss comes from the static block above. With nMark_nTypeYG other than 2 it is never
            ' assigned and is not printed.
            If nMark_nTypeYG = 2 Then
                rtf_2.InsertString(Format(yu, "###0.000") & "+" & Format(ss, "###0.000") & ")×", False)
            Else
                rtf_2.InsertString(Format(yu, "###0.000") & ")×", False)
            End If
            rtf_2.InsertString(Format(x, "###0.000") & "×", False)
            rtf_2.InsertString(Format(dd, "###0.000"), False)
            rtf_2.InsertString("=" & Format(l, "###0.000") & "kN", False)
            rtf_2.InsertLineString("", False)

        Else

            ' This layout has three further static items after the tube weight: railing, scaffold
            ' board and stacking loads, read as 3, 4 and 4 values.
            Input(nFileNum, xu)
            Input(nFileNum, yu)
            Input(nFileNum, l)

            rtf_2.InsertString("(2)栏杆的自重(kN)：", False)
            rtf_2.InsertLineString("", False)
            WriteSpace(12, False)

            rtf_2.InsertString("N", False)
            WriteDownNote("G2", False)
            rtf_2.InsertString(" = " & Format(xu, "###0.000") & "×", False)
            rtf_2.InsertString(Format(yu, "###0.000"), False)
            rtf_2.InsertString("=" & Format(l, "###0.000") & "kN", False)
            rtf_2.InsertLineString("", False)

            Input(nFileNum, xu)
            Input(nFileNum, yu)
            Input(nFileNum, x)
            Input(nFileNum, l)

            rtf_2.InsertString("(3)脚手板自重(kN)：", False)
            rtf_2.InsertLineString("", False)
            WriteSpace(12, False)

            rtf_2.InsertString("N", False)
            WriteDownNote("G3", False)
            rtf_2.InsertString(" = " & Format(xu, "###0.000") & "×", False)
            rtf_2.InsertString(Format(yu, "###0.000") & "×", False)
            rtf_2.InsertString(Format(x, "###0.000"), False)
            rtf_2.InsertString("=" & Format(l, "###0.000") & "kN", False)
            rtf_2.InsertLineString("", False)

            Input(nFileNum, xu)
            Input(nFileNum, yu)
            Input(nFileNum, x)
            Input(nFileNum, l)

            rtf_2.InsertString("(4)堆放荷载(kN)：", False)
            rtf_2.InsertLineString("", False)
            WriteSpace(12, False)
            rtf_2.InsertString("N", False)
            WriteDownNote("G4", False)
            rtf_2.InsertString(" = " & Format(xu, "###0.000") & "×", False)
            rtf_2.InsertString(Format(yu, "###0.000") & "×", False)
            rtf_2.InsertString(Format(x, "###0.000"), False)
            rtf_2.InsertString("=" & Format(l, "###0.000") & "kN", False)
            rtf_2.InsertLineString("", False)


            ' FFf is the total static load for this layout. No 0.9 factor wraps the sum here,
            ' whatever nMark_GuiFan is.
            Input(nFileNum, FFf)

            rtf_2.InsertString("经计算得到，静荷载标准值 N", False)
            WriteDownNote("G", False)
            rtf_2.InsertString(" = N", False)
            WriteDownNote("G1", False)
            rtf_2.InsertString("+N", False)
            WriteDownNote("G2", False)
            rtf_2.InsertString("+N", False)
            WriteDownNote("G3", False)
            rtf_2.InsertString("+N", False)
            WriteDownNote("G4", False)
            rtf_2.InsertString(" = " & Format(FFf, "###0.000") & "kN。", False)
            rtf_2.InsertLineString("", False)
            rtf_2.InsertLineString("", False)
            SetBlackBold(False)
            rtf_2.InsertString("2.活荷载为施工荷载标准值产生的荷载。", False)
            rtf_2.InsertLineString("", False)
            SetDefault(False)

            ' The live load prints as the plain product xu×yu×x=l, with no importance factor.
            Input(nFileNum, xu)
            Input(nFileNum, yu)
            Input(nFileNum, x)
            Input(nFileNum, l)

            rtf_2.InsertString("经计算得到，活荷载标准值 N", False)
            WriteDownNote("Q", False)
            rtf_2.InsertString(" = " & Format(xu, "###0.000") & "×", False)
            rtf_2.InsertString(Format(yu, "###0.000") & "×", False)
            rtf_2.InsertString(Format(x, "###0.000"), False)
            rtf_2.InsertString("=" & Format(l, "###0.000") & "kN", False)
            rtf_2.InsertLineString("", False)
        End If
        ' Two trailing integers are read without printing to keep the file aligned.
        Input(nFileNum, nValue)
        Input(nFileNum, nValue)


        SetBlackBold(False)
        rtf_2.InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
        rtf_2.InsertLineString("", False)
        SetDefault(False)

        ' The formula prints the class's own factors. WriteBasicValue copies the same values into
        ' the shared g-prefixed fields used by the wind lines.
        rtf_2.InsertString("                 N = ", False)
        rtf_2.InsertString(Format(fDeadL_XiShu, "###0.00") & "N", False)
        WriteDownNote("G", False)
        rtf_2.InsertString(" + ", False)
        rtf_2.InsertString(Format(fLiveL_XiShu, "###0.00") & "N", False)
        WriteDownNote("Q", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)

        rtf_2 = Nothing

    End Sub

    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, ByVal strPath As String)
        ' nTP_Zhi is the loop code read by Write_Jing_Book. Codes 7 and 9 write two layers; codes
        ' up to 3, and 8, write one layer through layout 4; code 6 writes one through layout 13.
        ' Any other code reads only the leading string.
        Dim strTemp As String

        strTemp = ""


        ' The leading string is read and not printed in any branch.
        Input(nFileNum, strTemp)

        Dim rtf_2 As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        ' Code 7 is tested before the branch for codes up to 3 and 8, so it always takes the
        ' two-layer path.
        If nTP_Zhi = 7 Then  '双龙骨

            SetBlackBold(False)
            rtf_2.InsertString("（一）梁底次龙骨计算", False)
            rtf_2.InsertLineString("", False)

            SetDefault(False)
            ' Write_MB_ProduceA must read its load records before the helper reads the layer
            ' results that follow them in the file.
            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, True)


            SetBlackBold(False)
            rtf_2.InsertString("（二）梁底顶托梁计算", False)
            rtf_2.InsertLineString("", False)

            SetDefault(False)
            ' The second layer uses layout 1, the same layout Write_Jing_Book uses for the extra
            ' support beam with code 8.
            ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, True)

        ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then

            SetBlackBold(False)
            rtf_2.InsertString("（一）梁底次龙骨计算", False)
            rtf_2.InsertLineString("", False)

            SetDefault(False)
            ' The comparison in this branch also takes 0 and negative codes, all written with
            ' layout 4.
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, True)

        ElseIf nTP_Zhi = 9 Then '交叉木

            SetBlackBold(False)
            rtf_2.InsertString("（一）上层木方计算", False)
            rtf_2.InsertLineString("", False)

            SetDefault(False)

            ' Code 9 reads the same sequence as code 7 for the upper layer but uses layout 4 for
            ' the lower layer.
            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, True)


            SetBlackBold(False)
            rtf_2.InsertString("（二）下层木方计算", False)
            rtf_2.InsertLineString("", False)

            SetDefault(False)
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, True)


        ElseIf nTP_Zhi = 6 Then

            SetBlackBold(False)
            rtf_2.InsertString("（一）梁底顶托梁计算", False)
            rtf_2.InsertLineString("", False)

            SetDefault(False)
            ' Code 6 writes only the top support beam with layout 13, with no secondary keel
            ' section.
            ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, gfImp_XiShu, True)
        End If
        rtf_2 = Nothing
    End Sub

    Private Sub WriteCaoGangTuoBeam(ByVal nFileNum As Integer, ByVal nType As Integer, ByVal strPath As String)
        ' Ten values are read in fixed order. As the printed lines use them, fQ1 is the moment, fL
        ' the stress, f3 the span in metres and f4 the deflection.
        Dim strTemp As String, fTemp As Single
        Dim fC As Single, fQ1 As Single, fL As Single, f0 As Single, f1 As Single, f2 As Single, f3 As Single, f4 As Single
        Dim fWx As Single, nValue As Integer


        strTemp = ""

        Dim rtf_2 As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        ' strTemp is the steel section name printed after the introductory line.
        Input(nFileNum, strTemp)

        ' fTemp, f0 and f1 are read only to keep the file position; none of them is printed.
        Input(nFileNum, fTemp)
        Input(nFileNum, f2)
        Input(nFileNum, fC)
        Input(nFileNum, fQ1)  '弯矩 kN.m
        Input(nFileNum, fL)   'M/W N/mm2
        Input(nFileNum, f3)
        Input(nFileNum, f0)
        Input(nFileNum, fWx)
        Input(nFileNum, f1)
        Input(nFileNum, f4)   '挠度 mm

        rtf_2.InsertLineString("盘扣式模板支架可采用双槽钢搁置在连接盘上作为支撑模板面板及楞木的托梁。", False)

        rtf_2.InsertLineString("双槽钢型钢类型选择为" & strTemp, False)

        WriteT3("1、双槽钢托梁受弯承载力计算", False)

        rtf_2.InsertLineString("双槽钢水平杆上的弯矩按下式计算：", False)
        rtf_2.InsertLineString("    M = F×c", False)
        rtf_2.InsertLineString("式中：M－双槽钢弯矩；", False)
        rtf_2.InsertLineString("　　：F－单根双槽钢托梁承担的竖向荷载一半；", False)
        rtf_2.InsertLineString("　　：c－模板木楞梁至双槽钢托梁端部水平距离。", False)
        rtf_2.InsertLineString("双槽钢托梁的受弯承载力应满足：", False)
        rtf_2.InsertLineString("    M / W < f", False)
        rtf_2.InsertLineString("式中：W－双槽钢的截面模量;", False)
        rtf_2.InsertLineString("     f－钢材强度取215N/mm2。", False)

        rtf_2.InsertLineString("", False)
        ' M prints as F×c, with f2 as the force and fC as the distance. fQ1 is the file's product,
        ' for example 10.00×0.30=3.00.
        rtf_2.InsertLineString("      M=" & Format(f2, "###0.00") & "×" & Format(fC, "###0.00") & "=" & Format(fQ1, "###0.00") & " kN.m", False)


        ' With M in kN.m, the ×1000 gives N/mm² when W is in cm³. For example, 3.00/20.00×1000
        ' prints beside the file's 150.00.
        rtf_2.InsertLineString("      M / W = " & Format(fQ1, "###0.00") & "/" & Format(fWx, "###0.00") & "×1000 = " & Format(fL, "###0.00") & "N/mm2", False)

        ' The pass flag is read after the bending line. A value of 1 passes; anything else fails
        ' and clears gblnOpt.
        Input(nFileNum, nValue)
        If nValue = 1 Then
            WriteW("双槽钢托梁受弯强度　M / W <  f，满足要求!", True, True, False)
        Else
            WriteW("双槽钢托梁受弯强度　M / W >  f，不满足要求!", False, True, True)
            mdlPublic.gblnOpt = False
        End If

        WriteT3("2、双槽钢托梁挠度计算", False)

        rtf_2.InsertLineString("双槽钢托梁的挠度应符合下式规定：", False)

        ' The deflection rule is shown as a figure from the program folder, not as text.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\pk_v.BMP", 100, 100, True, False)

        rtf_2.InsertLineString(" 经计算　Vmax = " & Format(f4, "###0.00") & "mm", False)

        Input(nFileNum, nValue)
        If nValue = 1 Then
            ' The limit shows the span in millimetres, so an f3 of 0.90 prints 900/150, which is 6
            ' mm.
            WriteW("双槽钢托梁挠度　Vmax <  [v]=" & Format(f3 * 1000, "###0") & "/150和10mm，满足要求!", True, True, False)
        Else
            WriteW("双槽钢托梁挠度　Vmax >  [v]=" & Format(f3 * 1000, "###0") & "/150和10mm，不满足要求!", False, True, True)
            mdlPublic.gblnOpt = False
        End If
        rtf_2 = Nothing

    End Sub

    '梁立杆的稳定性
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' The stability block holds the wind flag, a heading, the no-wind check and, only when the
        ' wind flag is 1, the wind check records.
        Dim nA As Single
        Dim ll0 As Single
        Dim nN As Single
        Dim ff As Single
        Dim lr As Single
        Dim nArea_A As Single
        Dim llb As Single
        Dim aa As Single
        Dim fI As Single
        Dim fzxData As Single
        Dim fKK As Single
        Dim fK0 As Single
        Dim fB As Single
        Dim fHeight As Single
        Dim nThickness1 As Single
        Dim nThickness2 As Single
        Dim nyB As Integer
        Dim nValue As Integer
        Dim strTemp As String

        strTemp = ""


        ' nMark_wind keeps its value after this method and decides whether WriteFrameStability
        ' prints the overturning check.
        Input(nFileNum, nMark_wind)

        ' The heading string is read and not printed.
        Input(nFileNum, strTemp)

        Dim rtf_2 = frmTestMyControl.MyRechTxt1
        rtf_2.InsertLineString("", False)

        rtf_2.InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)
        WriteSpace(16, False)
        ' The no-wind formula figure comes from the BMP folder under strPath.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
        SetDefault(False)

        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
        rtf_2.InsertLineString("", False)

        ' N1 already includes the combination factors, so no factor is printed with it.
        Input(nFileNum, ff)
        WriteSpace(16, False)
        rtf_2.InsertString("横杆的最大支座反力 N", False)
        WriteDownNote("1", False)
        rtf_2.InsertString("=" & Format(ff, "###0.00") & "kN (已经包括组合系数)", False)
        rtf_2.InsertLineString("", False)

        ' nA is the unfactored tube weight and ff the factored result. The line prints γG×nA=ff
        ' using the class's dead-load factor.
        Input(nFileNum, nA)
        Input(nFileNum, ff)
        WriteSpace(16, False)
        rtf_2.InsertString("脚手架钢管的自重 N", False)
        WriteDownNote("2", False)
        rtf_2.InsertString(" = ", False)
        rtf_2.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        rtf_2.InsertString(Format(nA, "###0.000"), False)
        rtf_2.InsertString("=" & Format(ff, "###0.000") & "kN", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, nA)
        Input(nFileNum, nN)
        Input(nFileNum, llb)
        WriteSpace(16, False)
        ' The axial force prints as nA+nN=llb. llb is reused later, first for a and then for l0.
        rtf_2.InsertString(" N = " & Format(nA, "###0.000"), False)
        rtf_2.InsertString("+" & Format(nN, "###0.000"), False)
        rtf_2.InsertString("=" & Format(llb, "###0.000") & "kN", False)
        rtf_2.InsertLineString("", False)

        rtf_2.InsertString("     ", False)
        ' InsertLaDing draws a symbol image chosen by its second argument. Index 5 comes before
        ' the stability coefficient, 6 before the stress and 7 before the slenderness.
        PowerBmp.InsertLaDing(strPath, 5, False)

        rtf_2.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        rtf_2.InsertString("/i 查表得到；", False)
        rtf_2.InsertLineString("", False)


        ' aa is the radius of gyration in cm. It is kept for the slenderness line further down,
        ' where it is printed ×10.
        Input(nFileNum, aa)

        rtf_2.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(aa, "###0.00"), False)

        rtf_2.InsertLineString("", False)


        ' nArea_A, in cm², is kept for the stress lines, where it is printed ×100 as mm².
        Input(nFileNum, nArea_A)

        rtf_2.InsertString("      A", False)
        rtf_2.InsertString(" —— 立杆净截面面积 (cm", False)
        WriteUpNote("2", False)
        rtf_2.InsertString(")； A", False)
        rtf_2.InsertString(" = " & Format(nArea_A, "###0.00"), False)
        rtf_2.InsertLineString("", False)


        Input(nFileNum, fzxData)

        rtf_2.InsertString("      W —— 立杆净截面抵抗矩(cm", False)
        WriteUpNote("3", False)
        rtf_2.InsertString(")；W = " & Format(fzxData, "###0.00"), False)
        rtf_2.InsertLineString("", False)


        rtf_2.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        rtf_2.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertString(")；", False)
        rtf_2.InsertLineString("", False)

        ' ff holds the design strength only for this line. It is reused below for the stability
        ' coefficient.
        Input(nFileNum, ff)
        rtf_2.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        rtf_2.InsertString("[f] = " & Format(ff, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertString("；", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("      l", False)
        WriteDownNote("0", False)
        rtf_2.InsertString(" —— 计算长度 (m)；", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("参照《碗扣式规范》，由公式计算 ", False)
        rtf_2.InsertLineString("", False)
        WriteSpace(16, False)
        rtf_2.InsertString("立杆计算长度：l", False)
        WriteDownNote("0", False)
        rtf_2.InsertString(" = ku(h+2a)", False)

        rtf_2.InsertLineString("", False)

        ' fKK is the height-dependent factor k and lr the factor u in l0 = ku(h+2a).
        Input(nFileNum, fKK)
        Input(nFileNum, lr)

        rtf_2.InsertString("     k—— 立杆计算长度附加系数，依据规范根据架体高度取值为" & Format(fKK, "###0.000") & "；", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("     u —— 立杆计算长度系数，依据规范根据架体步距可取值为" & Format(lr, "###0.000") & "；", False)
        rtf_2.InsertLineString("", False)


        ' llb now holds a, the top extension in metres. It also feeds the interpolation line
        ' below.
        Input(nFileNum, llb)
        rtf_2.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(llb, "###0.00") & "m；", False)
        rtf_2.InsertLineString("", False)

        ' fK0 is read before the wind branch because the wind stress below divides by the same
        ' factor.
        Input(nFileNum, fK0)
        rtf_2.InsertLineString("根据规范规定：立杆计算长度计算时，a可按0.65m取值，再根据实际a值采用承载力线性插值得到。", False)

        ' At a = 0.20 m the factor is 1.20 and at 0.65 m it is 1.00. A value of a = 0.50 m gives
        ' 1.2 - 0.2×0.30/0.45 ≈ 1.07.
        rtf_2.InsertLineString("承载力线性插值系数 k0 = (1.0-1.2)/(0.65-0.2) × (" & Format(llb, "###0.00") & "-0.2) + 1.2 =" & Format(fK0, "###0.00"), False)

        ' ll0 is the axial design force in kN. It is printed ×1000 in the stress numerator.
        Input(nFileNum, ll0)
        ' From here llb holds the effective length l0 in metres, no longer a.
        Input(nFileNum, llb)
        ' nN is the slenderness, ff the stability coefficient and fI the stress result from the
        ' file.
        Input(nFileNum, nN)
        Input(nFileNum, ff)
        Input(nFileNum, fI)

        WriteS_U_D("  l&0&=" & Format(llb, "###0.000") & "m；", False, False)

        PowerBmp.InsertLaDing(strPath, 7, False)

        ' l0 is shown in millimetres and i converted from cm to mm. For example, 1.800 m and 1.59
        ' cm print 1800/15.9.
        WriteS_U_D("=" & Format(llb * 1000, "###0") & "/" & Format(aa * 10, "###0.0") & "=" & Format(nN, "###0.000") & ",    ", False, False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        rtf_2.InsertString("=" & Format(ff, "###0.000"), False)

        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("根据承载力线性插值得到:", False)

        ' N in kN is shown ×1000 as newtons and A in cm² ×100 as mm², so the stress reads in
        ' N/mm². The result shown is the file's fI, not recomputed.
        WriteS_U_D("     σ=(" & Format(gfImp_XiShu, "###0.00") & "×" & Format(ll0 * 1000, "###0") & ")/(" & Format(ff, "###0.000") & "×" & (nArea_A * 100) & ")/" & Format(fK0, "###0.00") & "=" & Format(fI, "###0.000") & "N/mm#2#", True, False)

        ' The flag carries the file's own comparison; σ is not compared with [f] here.
        Input(nFileNum, nValue)
        If nValue = 1 Then
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
            mdlPublic.gblnOpt = False
        End If
        SetDefault(False)

        rtf_2.InsertLineString("", False)

        If nMark_wind = 1 Then

            rtf_2.InsertLineString("", False)
            rtf_2.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            rtf_2.InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
            SetDefault(False)
            rtf_2.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            rtf_2.InsertString("计算公式", False)

            rtf_2.InsertLineString("", False)
            rtf_2.InsertString("                 M", False)
            WriteDownNote("W", False)
            ' The wind moment factor printed here is the shared live-load copy gfLiveL_XiShu.
            rtf_2.InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6W", False)
            WriteDownNote("k", False)
            rtf_2.InsertString("l", False)
            WriteDownNote("a", False)
            rtf_2.InsertString("h", False)
            WriteUpNote("2", False)
            rtf_2.InsertString("/10", False)

            rtf_2.InsertLineString("", False)
            rtf_2.InsertString("其中  W", False)
            WriteDownNote("k", False)
            rtf_2.InsertString(" ——  风荷载标准值(kN/m", False)
            WriteUpNote("2", False)
            rtf_2.InsertString(")；", False)
            rtf_2.InsertLineString("", False)

            ' Wk prints as the product of the next three values, equal to ff, which is read first.
            Input(nFileNum, ff)
            Input(nFileNum, nA)
            Input(nFileNum, llb)
            Input(nFileNum, nThickness1)
            WriteSpace(16, False)
            rtf_2.InsertString("W", False)
            WriteDownNote("k", False)
            rtf_2.InsertString("=" & Format(nA, "###0.000") & "×", False)
            rtf_2.InsertString(Format(llb, "###0.000") & "×", False)
            rtf_2.InsertString(Format(nThickness1, "###0.000"), False)
            rtf_2.InsertString("=" & Format(ff, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            rtf_2.InsertLineString("", False)

            ' nA, llb and nThickness1 now hold h, la and lb, printed in that order.
            Input(nFileNum, nA)
            Input(nFileNum, llb)
            Input(nFileNum, nThickness1)

            rtf_2.InsertString("      h —— 立杆的步距，" & Format(nA, "###0.00") & "m；", False)
            rtf_2.InsertLineString("", False)
            rtf_2.InsertString("      l", False)
            WriteDownNote("a", False)
            rtf_2.InsertString(" —— 立杆纵向(跨度方向)间距，" & Format(llb, "###0.00") & "m；", False)
            rtf_2.InsertLineString("", False)
            rtf_2.InsertString("      l", False)
            WriteDownNote("b", False)
            rtf_2.InsertString(" —— 立杆横向间距，" & Format(nThickness1, "###0.00") & "m；", False)
            rtf_2.InsertLineString("", False)
            rtf_2.InsertString("      N", False)
            WriteDownNote("w", False)


            rtf_2.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            rtf_2.InsertLineString("", False)


            ' The moment prints as γQ×0.6×Wk×la×h×h/10, with h shown twice. For example,
            ' 1.40×0.6×0.300×1.200×1.500×1.500/10 gives 0.068; fB is still taken from the file.
            Input(nFileNum, fB)
            Input(nFileNum, nA)
            Input(nFileNum, llb)
            Input(nFileNum, nThickness1)

            rtf_2.InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            rtf_2.InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(nA, "###0.000") & "×", False)
            rtf_2.InsertString(Format(llb, "###0.000") & "×", False)
            rtf_2.InsertString(Format(nThickness1, "###0.000") & "×", False)
            rtf_2.InsertString(Format(nThickness1, "###0.000") & "/10=", False)
            rtf_2.InsertString(Format(fB, "###0.000") & "kN.m；", False)
            rtf_2.InsertLineString("", False)

            rtf_2.InsertString("风荷载设计值产生的立杆段轴力 N", False)
            WriteDownNote("wk", False)
            rtf_2.InsertString("计算公式", False)
            rtf_2.InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-Nwk.bmp", 100, 100, True, False)
            SetDefault(False)
            rtf_2.InsertString("其中  M", False)
            WriteDownNote("Tk", False)
            rtf_2.InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", False)
            WriteZWL_U_D("M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)

            rtf_2.InsertString("      B —— 模板支撑架横向宽度(m)；", False)
            rtf_2.InsertLineString("", False)
            rtf_2.InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False)
            rtf_2.InsertLineString("", False)
            rtf_2.InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False)
            rtf_2.InsertLineString("", False)

            ' MTk prints as la×H×w×(0.5×H+Hm), with fHeight used twice. For example,
            ' 1.200×10.0×0.30×(0.5×10.0+1.00) = 21.600.
            Input(nFileNum, nA)
            Input(nFileNum, llb)
            Input(nFileNum, fHeight)
            Input(nFileNum, nThickness1)
            Input(nFileNum, nThickness2)

            WriteSpace(16, False)
            WriteZWL_U_D("M&Tk& = " & Format(llb, "###0.000") & "×" & Format(fHeight, "###0.0") & "×" & Format(nThickness1, "###0.00") & "×(0.5×" & Format(fHeight, "###0.0") & "+" & Format(nThickness2, "###0.00") & ")=" & Format(nA, "###0.000") & "kN.m", True, False)

            Input(nFileNum, nA)
            Input(nFileNum, nThickness1)
            ' nyB is read as an integer span count because it appears as n in the factor printed
            ' below.
            Input(nFileNum, nyB)   '跨数
            Input(nFileNum, fB)
            WriteSpace(16, False)
            ' The factor 6n/((n+1)(n+2)) gives 0.8 for n = 4 spans, and MTk/B is scaled by it.
            WriteZWL_U_D("N&wk& = 6×" & Format(nyB, "###0") & "/(" & Format(nyB, "###0") & "+1)/(" & Format(nyB, "###0") & "+2)×(" & Format(fB, "###0.000") & "/" & Format(nThickness1, "###0.00") & ")=" & Format(nA, "###0.000") & "kN", True, False)

            WriteSpace(16, False)

            ' The four values are the first term, the term multiplied by the dead-load factor, the
            ' term multiplied by γQ×0.6, and the result, in that order.
            Input(nFileNum, llb)
            Input(nFileNum, nThickness1)
            Input(nFileNum, fB)
            Input(nFileNum, nA)
            WriteZWL_U_D("立杆N&w& = " & Format(llb, "###0.000") & "+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(nThickness1, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(fB, "###0.000") & "=" & Format(nA, "###0.000") & "kN", True, False)

            ' Six values feed the wind stress line: axial force, stability coefficient, area,
            ' moment, section modulus and the stress result.
            Input(nFileNum, llb)   '底部支撑在立杆的的轴向压力设计值
            Input(nFileNum, nThickness1)
            Input(nFileNum, nArea_A)
            Input(nFileNum, fB)       '弯矩
            Input(nFileNum, nA)
            Input(nFileNum, fI)

            rtf_2.InsertLineString("根据承载力线性插值得到:", False)
            ' The moment in kN.m is shown ×10^6 as N.mm and W in cm³ ×1000 as mm³. For example,
            ' 0.12 kN.m over 4.49 cm³ prints 120000/4490.
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(llb * 1000, "###0") & "/(" & Format(nThickness1, "###0.000") & "×" & (nArea_A * 100) & ")+" & Format(fB * 1000 * 1000, "###0") & "/" & Format(nA * 1000, "###0") & ")/" & Format(fK0, "###0.00") & "=" & Format(fI, "###0.000") & "N/mm#2#,", False, False)

            ' As in the no-wind case, 1 passes and any other value fails and clears gblnOpt.
            Input(nFileNum, nValue)
            If nValue = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                mdlPublic.gblnOpt = False
            End If
            SetDefault(False)
            rtf_2.InsertLineString("", False)
        End If
        rtf_2 = Nothing
    End Sub

    '扣件抗滑承载力计算
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        ' A first code of 0 means no reaction is transferred and no further records are read. A
        ' code of 2 prints the 1.05R form.
        Dim nValue As Integer
        Dim nKouJianROfG As Single
        Dim nArea_A As Single
        Dim rtf_2 = frmTestMyControl.MyRechTxt1

        ' The first code sets both the form of the inequality and whether a reaction and result
        ' follow.
        Input(nFileNum, nValue)
        rtf_2.InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)

        WriteSpace(32, False)
        If nValue = 2 Then
            rtf_2.InsertString("1.05R ≤ R", False)
        Else
            rtf_2.InsertString("R ≤ R", False)
        End If
        WriteDownNote("c", False)
        rtf_2.InsertLineString("", False)

        rtf_2.InsertLineString("", False)
        ' The single-fastener capacity is read for every code, including 0.
        Input(nFileNum, nKouJianROfG)

        rtf_2.InsertString("其中 R", False)
        WriteDownNote("c", False)
        ' The double-fastener capacity is shown as 1.5 times the single value, so 8.00 kN gives
        ' 12.00 kN.
        rtf_2.InsertString(" —— 扣件抗滑承载力设计值,单扣件取" & Format(nKouJianROfG, "###0.00") & "kN,双扣件取" & Format(nKouJianROfG * 12 / 8, "###0.00") & "kN；", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("　　 R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
        rtf_2.InsertLineString("", False)
        If nValue = 0 Then
            rtf_2.InsertLineString("上部荷载没有通过纵向或横向水平杆传给立杆，无需计算。", False)
        Else
            ' R is the largest support reaction and is printed as read.
            Input(nFileNum, nArea_A)

            rtf_2.InsertString("计算中R取最大支座反力，R=" & Format(nArea_A, "###0.00") & "kN", False)
            rtf_2.InsertLineString("", False)
            ' nValue is reused for the result flag, since the first code is no longer needed.
            Input(nFileNum, nValue)
            ' Result 1 passes with one fastener and 2 passes only with a second fastener. Anything
            ' else fails and clears gblnOpt.
            If nValue = 1 Then
                WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
            ElseIf nValue = 2 Then
                WriteW("单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
            Else
                WriteW("双扣件抗滑承载力的设计计算不满足要求,建议可以考虑调整立杆纵距或排距!", False, True, True)
                mdlPublic.gblnOpt = False

            End If
            rtf_2.InsertLineString("", False)
            SetDefault(False)
        End If

        rtf_2 = Nothing
    End Sub

    Private Sub WriteBeamSmallGan2(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim rtf_2 = frmTestMyControl.MyRechTxt1
        rtf_2.InsertLineString("", False)

        ' Reads nothing from the file, so calling it leaves the file position unchanged.
        rtf_2.InsertString("纵向钢管只起构造作用，通过扣件连接到立杆。", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)
        rtf_2 = Nothing
    End Sub

    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        ' nZJ, read below, picks the coefficients: 1 for three spans, 2 for a simple beam, any
        ' other value for two spans. The same choice is repeated for moment, shear, reaction and
        ' deflection and must stay consistent.
        Dim blf As Single
        Dim bdlf As Single
        Dim bzlf As Single
        Dim jpf As Single
        Dim ggzh3 As Integer

        Dim strTemp As String
        Dim fiui As Single
        Dim nZJ As Integer

        strTemp = ""

        ' The leading string is read and not printed.
        Input(nFileNum, strTemp)

        Dim rtf_2 As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        rtf_2.InsertLineString("", False)

        rtf_2.InsertString("龙骨按照均布荷载计算。", False)
        rtf_2.InsertLineString("", False)

        SetBlackBold(False)
        WriteT3("1.荷载的计算", False)
        rtf_2.InsertLineString("", False)
        SetDefault(False)


        ' WriteLianLoad reads its own load records first. The concentrated force line below reads
        ' the records that follow them.
        WriteLianLoad(nFileNum, strPath)

        Input(nFileNum, bdlf)
        Input(nFileNum, bzlf)
        Input(nFileNum, jpf)

        rtf_2.InsertString("计算单元内的龙骨集中力为(" & Format(bdlf, "###0.000") & "+", False)
        rtf_2.InsertString(Format(bzlf, "###0.000") & ")×", False)
        rtf_2.InsertString(Format(jpf, "###0.000"), False)
        ' Unlike most lines, this result is computed here as (a+b)×c. For example, 1.200 and 0.800
        ' with 0.900 print 1.800.
        rtf_2.InsertString("=" & Format((bdlf + bzlf) * jpf, "###0.000") & "kN", False)
        rtf_2.InsertLineString("", False)

        SetBlackBold(False)
        WriteT3("2.龙骨的计算", False)
        rtf_2.InsertLineString("", False)
        SetDefault(False)

        ' nZJ is read once and reused for every coefficient choice in this method.
        Input(nFileNum, nZJ)
        rtf_2.InsertLineString("", False)

        If nZJ = 1 Then
            rtf_2.InsertString("按照三跨连续梁计算，", False)
        ElseIf nZJ = 2 Then
            rtf_2.InsertString("按照简支梁计算，", False)
        Else
            rtf_2.InsertString("按照两跨连续梁计算，", False)
        End If

        rtf_2.InsertString("计算公式如下:", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, bdlf)
        Input(nFileNum, bzlf)
        Input(nFileNum, jpf)

        ' q = P/l prints three file values; the quotient itself is not computed here.
        rtf_2.InsertString("均布荷载 q = P/l = ", False)
        rtf_2.InsertString(Format(bdlf, "###0.000") & "/", False)
        rtf_2.InsertString(Format(bzlf, "###0.000") & "=", False)
        rtf_2.InsertString(Format(jpf, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, bdlf)
        Input(nFileNum, bzlf)
        Input(nFileNum, jpf)

        ' A simple beam and two spans print the same 0.125 moment coefficient.
        If nZJ = 1 Then
            rtf_2.InsertString("最大弯矩 M = 0.1ql", False)
        ElseIf nZJ = 2 Then
            rtf_2.InsertString("最大弯矩 M = 0.125ql", False)
        Else
            rtf_2.InsertString("最大弯矩 M = 0.125ql", False)
        End If
        WriteUpNote("2", False)
        If nZJ = 1 Then
            rtf_2.InsertString("=0.1×" & Format(bzlf, "###0.00"), False)
        ElseIf nZJ = 2 Then
            rtf_2.InsertString("=0.125×" & Format(bzlf, "###0.00"), False)
        Else
            rtf_2.InsertString("=0.125×" & Format(bzlf, "###0.00"), False)
        End If
        ' The printed product is coefficient×q×l×l, with q in bzlf and l in bdlf. For example,
        ' three spans give 0.1×10.00×0.90×0.90 = 0.81 kN.m.
        rtf_2.InsertString("×" & Format(bdlf, "###0.00"), False)
        rtf_2.InsertString("×" & Format(bdlf, "###0.00"), False)
        rtf_2.InsertString("=" & Format(jpf, "###0.000") & "kN.m", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, bdlf)
        Input(nFileNum, bzlf)
        Input(nFileNum, jpf)

        ' Shear coefficients are 0.6 for three spans, 0.5 for a simple beam and 0.625 for two
        ' spans.
        If nZJ = 1 Then
            rtf_2.InsertString("最大剪力 Q=0.6ql = 0.6×", False)
        ElseIf nZJ = 2 Then
            rtf_2.InsertString("最大剪力 Q=0.5ql = 0.5×", False)
        Else
            rtf_2.InsertString("最大剪力 Q=0.625ql = 0.625×", False)
        End If
        rtf_2.InsertString(Format(bdlf, "###0.000") & "×", False)
        rtf_2.InsertString(Format(bzlf, "###0.000") & "=", False)
        rtf_2.InsertString(Format(jpf, "###0.000") & "kN", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, bdlf)
        Input(nFileNum, bzlf)
        Input(nFileNum, jpf)

        ' Support force coefficients are 1.1, 1.0 and 1.25, chosen in the same order.
        If nZJ = 1 Then
            rtf_2.InsertString("最大支座力 N=1.1ql = 1.1×", False)
        ElseIf nZJ = 2 Then
            rtf_2.InsertString("最大支座力 N=1.0ql = 1.0×", False)
        Else
            rtf_2.InsertString("最大支座力 N=1.25ql = 1.25×", False)
        End If
        rtf_2.InsertString(Format(bdlf, "###0.000") & "×", False)
        rtf_2.InsertString(Format(bzlf, "###0.000") & "=", False)
        rtf_2.InsertString(Format(jpf, "###0.000") & "kN", False)
        rtf_2.InsertLineString("", False)

        rtf_2.InsertString("龙骨的截面力学参数为", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, ggzh3)

        If ggzh3 = 0 Then
            Input(nFileNum, bzlf)

            WriteZW_U_D("截面抵抗矩 W = " & Format(bzlf, "###0.00") & "cm", False, False)
            WriteUpNote("3", False)
            rtf_2.InsertString("；", False)
            rtf_2.InsertLineString("", False)

            Input(nFileNum, bzlf)

            WriteZW_U_D("截面惯性矩 I = " & Format(bzlf, "###0.00") & "cm", False, False)
            WriteUpNote("4", False)
            rtf_2.InsertString("；", False)
            rtf_2.InsertLineString("", False)
        Else
            rtf_2.InsertString("本算例中，截面惯性矩I和截面抵抗矩W分别为:", False)

            rtf_2.InsertLineString("", False)

            ' Three records are read here but only the third is shown; the first two are consumed
            ' to keep alignment.
            Input(nFileNum, bdlf)
            Input(nFileNum, bzlf)
            Input(nFileNum, bzlf)

            WriteZW_U_D("截面抵抗矩 W = " & Format(bzlf, "###0.00") & "cm", False, False)
            WriteUpNote("3", False)
            rtf_2.InsertString("；", False)
            rtf_2.InsertLineString("", False)

            Input(nFileNum, bzlf)
            WriteZW_U_D("截面惯性矩 I = " & Format(bzlf, "###0.00") & "cm", False, False)
            WriteUpNote("4", False)
            rtf_2.InsertString("；", False)
            rtf_2.InsertLineString("", False)

        End If

        rtf_2.InsertLineString("", False)
        WriteT3("(1)龙骨抗弯强度计算", False)
        rtf_2.InsertLineString("", False)
        ' bdlf is M, bzlf is W, fiui is the stress, and jpf is the allowed value used in the check
        ' message.
        Input(nFileNum, bdlf)
        Input(nFileNum, bzlf)
        Input(nFileNum, fiui)
        Input(nFileNum, jpf)

        WriteZW_U_D("抗弯计算强度 f = γ&0&M/W =" & Format(gfImp_XiShu, "###0.0"), False, False)
        ' M in kN.m times 10^6 over W in mm³ gives N/mm².
        rtf_2.InsertString("×" & Format(bdlf, "###0.000") & "×10", False)
        WriteUpNote("6", False)
        rtf_2.InsertString("/" & Format(bzlf, "###0.0"), False)
        rtf_2.InsertString("=" & Format(fiui, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertLineString("", False)

        ' ggzh3 is reused here as the pass flag; 1 passes.
        Input(nFileNum, ggzh3)
        If ggzh3 = 1 Then
            WriteW("龙骨的抗弯计算强度小于" & Format(jpf, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("龙骨的抗弯计算强度大于" & Format(jpf, "###0.0") & "N/mm#2#,不满足要求!建议增加龙骨根数或减小立杆纵距！", False, True, True)
            mdlPublic.gblnOpt = False
        End If
        rtf_2.InsertLineString("", False)
        SetDefault(False)

        WriteT3("(2)龙骨抗剪计算", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("最大剪力的计算公式如下:", False)
        rtf_2.InsertLineString("", False)
        WriteSpace(32, False)
        If nZJ = 1 Then
            rtf_2.InsertString("Q = 0.6ql", False)

        ElseIf nZJ = 2 Then
            rtf_2.InsertString("Q = 0.5ql", False)

        Else
            rtf_2.InsertString("Q = 0.625ql", False)

        End If
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("截面抗剪强度必须满足:", False)
        rtf_2.InsertLineString("", False)
        WriteSpace(32, False)
        WriteZW_U_D("T = 3γ&0&Q/2bh < [T]", False, False)

        rtf_2.InsertLineString("", False)

        ' T prints as 3×γ0×Q/(2×b×h), with Q, b, h and the result read in that order.
        Input(nFileNum, bdlf)
        Input(nFileNum, bzlf)
        Input(nFileNum, jpf)
        Input(nFileNum, fiui)

        rtf_2.InsertString("截面抗剪强度计算值 T=3×" & Format(gfImp_XiShu, "###0.00") & "×", False)
        rtf_2.InsertString(Format(bdlf, "###0.00") & "/(2×", False)
        rtf_2.InsertString(Format(bzlf, "###0.00") & "×", False)
        rtf_2.InsertString(Format(jpf, "###0.00") & ")=", False)
        rtf_2.InsertString(Format(fiui, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertLineString("", False)

        ' The design shear strength is read separately, after the computed value.
        Input(nFileNum, bdlf)
        rtf_2.InsertString("截面抗剪强度设计值 [T]=", False)
        rtf_2.InsertString(Format(bdlf, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, ggzh3)

        If ggzh3 = 1 Then
            WriteW("龙骨的抗剪强度计算满足要求!", True, True, False)
        Else
            WriteW("龙骨的抗剪强度计算不满足要求!", False, True, True)
            mdlPublic.gblnOpt = False
        End If
        rtf_2.InsertLineString("", False)
        SetDefault(False)

        WriteT3("(3)龙骨挠度计算", False)
        rtf_2.InsertLineString("", False)

        rtf_2.InsertString("挠度计算按照规范要求采用静荷载标准值，", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("均布荷载通过变形受力计算的最大支座力除以龙骨计算跨度(即龙骨下小横杆间距)", False)
        Input(nFileNum, bdlf)
        Input(nFileNum, bzlf)
        Input(nFileNum, jpf)
        Input(nFileNum, fiui)
        Input(nFileNum, blf)

        rtf_2.InsertString("得到q=", False)
        rtf_2.InsertString(Format(bdlf, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)

        If nZJ = 1 Then
            WriteZW_U_D("最大变形v=0.677ql#4#/100EI=0.677×", False, False)
        ElseIf nZJ = 2 Then
            ' The "/3.84" is paired with the "/(100×" printed below, so the expression reads as
            ' 5ql^4/384EI.
            WriteZW_U_D("最大变形v=5ql#4#/384EI=5/3.84×", False, False)

        Else
            WriteZW_U_D("最大变形v=0.521ql#4#/100EI=0.521×", False, False)

        End If
        rtf_2.InsertString(Format(bdlf, "###0.000") & "×", False)
        rtf_2.InsertString(Format(bzlf, "###0.0"), False)
        WriteUpNote("4", False)
        rtf_2.InsertString("/(100×" & Format(jpf, "###0.00"), False)
        rtf_2.InsertString("×" & Format(fiui, "###0.0") & ")", False)
        rtf_2.InsertString("=" & Format(blf, "###0.000") & "mm", False)
        rtf_2.InsertLineString("", False)

        ' bdlf now holds the span used in the limit text, printed with one decimal.
        Input(nFileNum, bdlf)
        Input(nFileNum, ggzh3)

        If ggzh3 = 1 Then
            WriteW("龙骨的最大挠度小于" & Format(bdlf, "###0.0") & "/400(木方时取250),满足要求!", True, True, False)
        Else
            WriteW("龙骨的最大挠度大于" & Format(bdlf, "###0.0") & "/400(木方时取250),不满足要求!建议增加龙骨根数或减小立杆纵距！", False, True, True)
            mdlPublic.gblnOpt = False

        End If
        rtf_2.InsertLineString("", False)

        SetDefault(False)
        rtf_2 = Nothing

    End Sub

    '4. 纵向钢管下的梁  强度、刚度计算
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)

        ' Prints the longitudinal tube check as a three-span continuous beam. Dead and live loads
        ' take separate coefficients.
        Dim nWXi1 As Single

        Dim nWXi2 As Single

        Dim qq As Single
        Dim z As Single
        Dim zw As Single
        Dim lg As Single
        Dim LS As Integer
        Dim strTemp As String

        strTemp = ""

        ' The leading string is read and not printed.
        Input(nFileNum, strTemp)
        Dim rtf_2 As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)

        rtf_2.InsertLineString("", False)

        ' The section properties are written by ComMB_Fun's WritePlateSect, which reads its own
        ' records from the same file.
        ComMB_Fun.WritePlateSect(nFileNum)

        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(28, False)
        rtf_2.InsertString("纵向钢管计算简图", False)
        rtf_2.InsertLineString("", False)

        WriteT3("1.荷载的计算：", False)
        rtf_2.InsertLineString("", False)
        SetDefault(False)

        ' q1 prints as a+b×c=zw.
        Input(nFileNum, nWXi1)
        Input(nFileNum, qq)
        Input(nFileNum, z)
        Input(nFileNum, zw)

        rtf_2.InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：", False)
        rtf_2.InsertLineString("", False)
        WriteSpace(12, False)

        rtf_2.InsertString("q", False)
        WriteDownNote("1", False)
        rtf_2.InsertString(" =" & Format(nWXi1, "###0.000") & "+", False)
        rtf_2.InsertString(Format(qq, "###0.000") & "×", False)
        rtf_2.InsertString(Format(z, "###0.000") & "", False)
        rtf_2.InsertString("=" & Format(zw, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)

        ' The stacking load line prints as a×b=zw, reading three values.
        Input(nFileNum, nWXi1)
        Input(nFileNum, qq)
        Input(nFileNum, zw)

        rtf_2.InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
        rtf_2.InsertLineString("", False)
        WriteSpace(12, False)

        rtf_2.InsertString("q", False)
        WriteDownNote("21", False)
        rtf_2.InsertString(" = " & Format(nWXi1, "###0.000") & "×", False)
        rtf_2.InsertString(Format(qq, "###0.000"), False)
        rtf_2.InsertString("=" & Format(zw, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)

        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("(3)施工荷载标准值(kN/m)：", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)
        ' The construction load reads the same three-value pattern as the stacking load.
        Input(nFileNum, nWXi1)

        Input(nFileNum, qq)
        Input(nFileNum, zw)
        WriteSpace(12, False)
        rtf_2.InsertString("q", False)
        WriteDownNote("22", False)
        rtf_2.InsertString(" = " & Format(nWXi1, "###0.000") & "×", False)
        rtf_2.InsertString(Format(qq, "###0.000"), False)
        rtf_2.InsertString("=" & Format(zw, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)

        rtf_2.InsertLineString("", False)
        ' The live load sums the two previous lines as a+b=zw.
        Input(nFileNum, nWXi1)
        Input(nFileNum, qq)
        Input(nFileNum, zw)

        rtf_2.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("2", False)
        rtf_2.InsertString(" = " & Format(nWXi1, "###0.000") & "+", False)
        rtf_2.InsertString(Format(qq, "###0.000"), False)
        rtf_2.InsertString("=" & Format(zw, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)
        WriteT3("2.抗弯强度计算", False)
        rtf_2.InsertLineString("", False)
        SetDefault(False)
        rtf_2.InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)

        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
        rtf_2.InsertLineString("", False)

        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("最大弯矩计算公式如下:", False)
        rtf_2.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)
        SetDefault(False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("最大支座力计算公式如下:", False)
        rtf_2.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100, 100, True, False)
        SetDefault(False)
        ' The factored static load prints as γG×nWXi1=qq.
        Input(nFileNum, nWXi1)
        Input(nFileNum, qq)

        rtf_2.InsertString("静荷载 q1 = ", False)
        rtf_2.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        rtf_2.InsertString(Format(nWXi1, "###0.000") & "=", False)
        rtf_2.InsertString(Format(qq, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)

        ' Both live terms are multiplied by γQ, and z holds the result.
        Input(nFileNum, nWXi1)
        Input(nFileNum, qq)
        Input(nFileNum, z)


        rtf_2.InsertString("活荷载 q2 = ", False)
        rtf_2.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        rtf_2.InsertString(Format(nWXi1, "###0.000") & "+", False)
        rtf_2.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        rtf_2.InsertString(Format(qq, "###0.000") & "=", False)
        rtf_2.InsertString(Format(z, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)
        ' The read order is dead load, live load, span and moment. The line prints the span last.
        Input(nFileNum, nWXi1)
        Input(nFileNum, z)
        Input(nFileNum, qq)
        Input(nFileNum, zw)

        rtf_2.InsertString("最大弯矩 M", False)
        WriteDownNote("max", False)
        ' 0.10 applies to the dead load and 0.117 to the live load. For example,
        ' (0.10×2.0+0.117×1.5)×1.2² = 0.541 kN.m.
        rtf_2.InsertString("=(0.10×" & Format(nWXi1, "###0.000") & "+", False)
        rtf_2.InsertString("0.117×" & Format(z, "###0.000") & ")×", False)
        rtf_2.InsertString(Format(qq, "###0.000"), False)
        WriteUpNote("2", False)
        rtf_2.InsertString("=" & Format(zw, "###0.000") & "kN.m", False)
        rtf_2.InsertLineString("", False)

        ' Only zw is read again. The reaction line reuses the dead load, live load and span read
        ' for the moment, so (1.1×2.000+1.2×1.50)×1.20 prints beside 4.800.
        Input(nFileNum, zw)

        rtf_2.InsertString("最大支座力 N = (1.1×" & Format(nWXi1, "###0.000"), False)
        rtf_2.InsertString("+1.2×" & Format(z, "###0.00"), False)
        rtf_2.InsertString(")×" & Format(qq, "###0.00"), False)
        rtf_2.InsertString("=" & Format(zw, "###0.000") & "kN", False)

        rtf_2.InsertLineString("", False)
        ' The stress prints as M×10^6/W. M in kN.m and W in mm³ give N/mm².
        Input(nFileNum, nWXi1)
        Input(nFileNum, qq)
        Input(nFileNum, zw)

        rtf_2.InsertString("抗弯计算强度 f", False)
        rtf_2.InsertString("=" & Format(nWXi1, "###0.000") & "×10", False)
        WriteUpNote("6", False)
        rtf_2.InsertString("/" & Format(qq, "###0.0"), False)
        rtf_2.InsertString("=" & Format(zw, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertLineString("", False)

        ' LS is the pass flag. The limit printed is the horizontal tube strength read in
        ' WriteBasicValue.
        Input(nFileNum, LS)
        If LS = 1 Then
            WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
            mdlPublic.gblnOpt = False
        End If
        SetDefault(False)
        rtf_2.InsertLineString("", False)
        SetBlackBold(False)
        WriteT3("3.挠度计算", False)
        rtf_2.InsertLineString("", False)
        SetDefault(False)

        rtf_2.InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("计算公式如下:", False)
        rtf_2.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100, True, False)
        SetDefault(False)

        ' The deflection uses the unfactored static load.
        Input(nFileNum, nWXi1)
        rtf_2.InsertString("静荷载 q1 = ", False)
        rtf_2.InsertString(Format(nWXi1, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, nWXi1)
        Input(nFileNum, qq)
        Input(nFileNum, z)


        rtf_2.InsertString("活荷载 q2 = ", False)
        rtf_2.InsertString(Format(nWXi1, "###0.000") & "+", False)
        rtf_2.InsertString(Format(qq, "###0.000") & "=", False)
        rtf_2.InsertString(Format(z, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)

        ' Six values are read: the dead and live loads, the span, E as a number times 10^5, I, and
        ' the deflection result.
        Input(nFileNum, nWXi1)
        Input(nFileNum, nWXi2)
        Input(nFileNum, qq)
        Input(nFileNum, z)
        Input(nFileNum, lg)
        Input(nFileNum, zw)

        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
        rtf_2.InsertLineString("", False)
        ' 0.677 applies to the dead load and 0.990 to the live load. l is printed in mm and E as a
        ' number times 10^5 N/mm².
        rtf_2.InsertString("V=(0.677×", False)
        rtf_2.InsertString(Format(nWXi1, "###0.000") & "+0.990×", False)
        rtf_2.InsertString(Format(nWXi2, "###0.000") & ")×", False)
        rtf_2.InsertString(Format(qq, "###0.0"), False)
        WriteUpNote("4", False)
        rtf_2.InsertString("/(100×" & Format(z, "###0.00") & "×10", False)
        WriteUpNote("5", False)
        rtf_2.InsertString("×" & Format(lg, "###0.0") & ")", False)
        rtf_2.InsertString("=" & Format(zw, "###0.000") & "mm", False)
        rtf_2.InsertLineString("", False)

        ' nWXi1 now holds the span for the limit message.
        Input(nFileNum, nWXi1)
        Input(nFileNum, LS)
        If LS = 1 Then
            WriteW("纵向钢管的最大挠度小于" & Format(nWXi1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的最大挠度大于" & Format(nWXi1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
            mdlPublic.gblnOpt = False

        End If
        rtf_2.InsertLineString("", False)
        rtf_2 = Nothing
    End Sub

    '        验算
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)

        ' Same layout as WriteSlabGang1, but the loads come through WriteLianLoad and the moment,
        ' shear and reaction through WriteLianMQ, each reading its own records.
        Dim LS As Integer


        Dim pj As Single
        Dim pyc As Single
        Dim PYS As Single
        Dim Zrz As Single
        Dim jcmqds As Single
        Dim ZW2 As Single

        Dim lg As Single
        Dim strTemp As String

        strTemp = ""

        ' The leading string is read and not printed.
        Input(nFileNum, strTemp)
        Dim rtf_2 As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)

        rtf_2.InsertLineString("", False)
        ' Same section writer as in WriteSlabGang1, reading the same flag-driven records.
        ComMB_Fun.WritePlateSect(nFileNum)
        WriteT3("1.荷载的计算", False)
        rtf_2.InsertLineString("", False)
        SetDefault(False)


        WriteLianLoad(nFileNum, strPath)

        ' Releasing and retaking the reference points at the same control, so the text continues
        ' where WriteLianLoad stopped.
        rtf_2 = Nothing

        rtf_2 = frmTestMyControl.MyRechTxt1

        WriteT3("2.抗弯强度计算", False)
        rtf_2.InsertLineString("", False)
        SetDefault(False)
        ' WriteLianMQ reads nine values for moment, shear and reaction before the stress line.
        WriteLianMQ(nFileNum, strPath)
        '抗弯计算强度
        Input(nFileNum, pj)
        Input(nFileNum, pyc)
        Input(nFileNum, jcmqds)
        rtf_2.InsertString("抗弯计算强度 f", False)
        rtf_2.InsertString("=" & Format(pj, "###0.000") & "×10", False)
        WriteUpNote("6", False)
        rtf_2.InsertString("/" & Format(pyc, "###0.0"), False)
        rtf_2.InsertString("=" & Format(jcmqds, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, LS)
        If LS = 1 Then
            ' The limit printed is mdlPublic.fSteelT_Strength, the same value WriteBasicValue
            ' reads.
            WriteW("纵向钢管的抗弯计算强度小于" & Format(mdlPublic.fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的抗弯计算强度大于" & Format(mdlPublic.fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
            mdlPublic.gblnOpt = False
        End If
        rtf_2.InsertLineString("", False)
        SetDefault(False)
        rtf_2.InsertLineString("", False)

        WriteT3("3.挠度计算", False)
        rtf_2.InsertLineString("", False)
        SetDefault(False)

        Input(nFileNum, pj)
        Input(nFileNum, ZW2)

        Input(nFileNum, pyc)
        Input(nFileNum, PYS)
        Input(nFileNum, Zrz)
        Input(nFileNum, lg)

        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("V=(0.677×", False)
        rtf_2.InsertString(Format(pj, "###0.000") & "+0.990×", False)
        rtf_2.InsertString(Format(ZW2, "###0.000") & ")×", False)
        rtf_2.InsertString(Format(pyc, "###0.0"), False)
        WriteUpNote("4", False)
        rtf_2.InsertString("/(100×" & Format(PYS, "###0.00") & "×10", False)
        WriteUpNote("5", False)
        rtf_2.InsertString("×" & Format(Zrz, "###0.0") & ")", False)
        rtf_2.InsertString("=" & Format(lg, "###0.000") & "mm", False)
        rtf_2.InsertLineString("", False)

        ' pj now holds the span for the limit text.
        Input(nFileNum, pj)
        Input(nFileNum, LS)
        If LS = 1 Then
            WriteW("纵向钢管的最大挠度小于" & Format(pj, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的最大挠度大于" & Format(pj, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
            mdlPublic.gblnOpt = False
        End If
        SetDefault(False)
        rtf_2.InsertLineString("", False)
        rtf_2 = Nothing
    End Sub

    '2.  模板面板  的计算
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' nFillNum 0 means a three-span panel and uses layout 7; any other value means a simple
        ' beam and uses layout 18. Code 3 adds layout 24 or 25, so the records the file holds
        ' depend on both values.
        Dim nFillNum As Long


        Dim cx As Single
        Dim xx As Single
        Dim lc As Single
        Dim bz As Single
        Dim q1 As Single
        Dim kg As Single
        Dim c As Single
        Dim p As Single
        Dim q2 As Single


        Dim rtf_2 = frmTestMyControl.MyRechTxt1

        rtf_2.InsertLineString("", False)

        ' nFillNum is read as Long and decides both the beam model text and which layout follows.
        Input(nFileNum, nFillNum)

        If nFillNum = 0 Then
            rtf_2.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
        Else
            rtf_2.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
        End If

        rtf_2.InsertLineString("", False)
        ' Layout 2 reads nine load values in one block. Other layouts read five values for the
        ' dead load and four for the live load.
        If nMark_nTypeYG = 2 Then
            Input(nFileNum, cx)
            Input(nFileNum, xx)
            Input(nFileNum, lc)
            Input(nFileNum, bz)
            Input(nFileNum, q1)
            Input(nFileNum, kg)
            Input(nFileNum, c)
            Input(nFileNum, p)
            Input(nFileNum, q2)

            ' In this branch q1 prints as bz×cx, and q2 uses xx, c, p and kg. lc and the variable
            ' q1 are read but are not part of the static line.
            rtf_2.InsertString("静荷载标准值 q1 = " & Format(bz, "###0.000"), False)
            rtf_2.InsertString("×" & Format(cx, "###0.000"), False)
            rtf_2.InsertString("=" & Format(q1, "###0.000") & "kN/m", False)
            rtf_2.InsertLineString("", False)

            rtf_2.InsertString("活荷载标准值 q2 = (" & Format(xx, "###0.000") & "+" & Format(c, "###0.000"), False)
            rtf_2.InsertString("+" & Format(p, "###0.000"), False)
            rtf_2.InsertString(")×" & Format(kg, "###0.000"), False)
            rtf_2.InsertString("=" & Format(q2, "###0.000") & "kN/m", False)
            rtf_2.InsertLineString("", False)

        Else
            ' Here the variable q1 is read as a term and q2 as the result. The static load prints
            ' as xx×lc×cx+q1×cx=q2.
            Input(nFileNum, cx)
            Input(nFileNum, xx)
            Input(nFileNum, lc)
            Input(nFileNum, q1)
            Input(nFileNum, q2)

            If nMark_GuiFan = 3 Then
                rtf_2.InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(xx, "###0.000"), False)
            Else

                rtf_2.InsertString("静荷载标准值 q1 = " & Format(xx, "###0.000"), False)
            End If
            rtf_2.InsertString("×" & Format(lc, "###0.000"), False)
            rtf_2.InsertString("×" & Format(cx, "###0.000"), False)
            rtf_2.InsertString("+" & Format(q1, "###0.000"), False)
            rtf_2.InsertString("×" & Format(cx, "###0.000"), False)
            If nMark_GuiFan = 3 Then
                rtf_2.InsertString(")=" & Format(q2, "###0.000") & "kN/m", False)
            Else

                rtf_2.InsertString("=" & Format(q2, "###0.000") & "kN/m", False)
            End If
            rtf_2.InsertLineString("", False)

            ' The same four variables are reused. The live load prints as (xx+lc)×cx=q2.
            Input(nFileNum, cx)
            Input(nFileNum, xx)
            Input(nFileNum, lc)
            Input(nFileNum, q2)
            If nMark_GuiFan = 3 Then
                rtf_2.InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(xx, "###0.000"), False)
            Else

                rtf_2.InsertString("活荷载标准值 q2 = (" & Format(xx, "###0.000"), False)
            End If
            rtf_2.InsertString("+" & Format(lc, "###0.000"), False)
            rtf_2.InsertString(")×" & Format(cx, "###0.000"), False)
            rtf_2.InsertString("=" & Format(q2, "###0.000") & "kN/m", False)
            rtf_2.InsertLineString("", False)
        End If
        If nFillNum = 0 Then
            ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)
        Else
            ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
        End If
        ' Code 3 adds a second layout after the first, so for that code the file holds one extra
        ' block.
        If nMark_GuiFan = 3 Then
            If nFillNum = 0 Then
                ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1, False)

            Else
                ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1, False)
            End If
        End If

        rtf_2 = Nothing

    End Sub

    '2. 梁模板的计算
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' lFile of 3 or less, 6 or 8 uses the multi-span analysis with drawn diagrams. A value of
        ' 5 is a simple beam and any other value three spans, both using the load lines read here.
        Dim nLoad As Single
        Dim dd As Single
        Dim ff As Single
        Dim xu As Single
        Dim yu As Single
        Dim strTemp As String, lFile As Long


        strTemp = ""

        ' lFile is read as Long and picks the model before any load record is read.
        Input(nFileNum, lFile)

        Dim rtf_2 = frmTestMyControl.MyRechTxt1

        rtf_2.InsertLineString("", False)
        If lFile <= 3 Or lFile = 6 Or lFile = 8 Then

            rtf_2.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
            rtf_2.InsertLineString("", False)

            ' The multi-span path reads loads through Write_MB_ProduceA, then the drawing-based
            ' results through WriteMian_DuoKua with code 1.
            Write_MB_ProduceA(nFileNum, strWork)


            WriteMian_DuoKua(1, nFileNum, strWork, strPath)
        Else
            If lFile = 5 Then
                rtf_2.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)

            Else
                rtf_2.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)

            End If
            rtf_2.InsertLineString("", False)
            ' q1 prints as yu×dd×xu+ff×xu. For example, 25.500×0.600×0.500+0.500×0.500 = 7.900,
            ' though nLoad is the file's value.
            Input(nFileNum, xu)
            Input(nFileNum, yu)
            Input(nFileNum, dd)
            Input(nFileNum, ff)
            Input(nFileNum, nLoad)

            ' With code 3 the opening "0.9×(" is closed only in the matching branch below, so the
            ' two checks must agree.
            If nMark_GuiFan = 3 Then
                rtf_2.InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(yu, "###0.000"), False)
            Else
                rtf_2.InsertString("静荷载标准值 q1 = " & Format(yu, "###0.000"), False)
            End If
            rtf_2.InsertString("×" & Format(dd, "###0.000"), False)
            rtf_2.InsertString("×" & Format(xu, "###0.000"), False)
            rtf_2.InsertString("+" & Format(ff, "###0.000"), False)
            rtf_2.InsertString("×" & Format(xu, "###0.000"), False)
            If nMark_GuiFan = 3 Then
                rtf_2.InsertString(")=" & Format(nLoad, "###0.000") & "kN/m", False)
            Else
                rtf_2.InsertString("=" & Format(nLoad, "###0.000") & "kN/m", False)
            End If
            rtf_2.InsertLineString("", False)
            ' The live load prints as (yu+dd)×xu=nLoad, with xu read again.
            Input(nFileNum, xu)
            Input(nFileNum, yu)
            Input(nFileNum, dd)
            Input(nFileNum, nLoad)
            If nMark_GuiFan = 3 Then
                rtf_2.InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(yu, "###0.000"), False)
            Else
                rtf_2.InsertString("活荷载标准值 q2 = (" & Format(yu, "###0.000"), False)
            End If
            rtf_2.InsertString("+" & Format(dd, "###0.000"), False)
            rtf_2.InsertString(")×" & Format(xu, "###0.000"), False)
            rtf_2.InsertString("=" & Format(nLoad, "###0.000") & "kN/m", False)
            rtf_2.InsertLineString("", False)

            ' A simple beam uses layout 18, the same one WriteSlabPlate uses when nFillNum is not
            ' 0.
            If lFile = 5 Then
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
            Else
                WriteMian_SanKua(1, nFileNum, strWork, strPath)
            End If

        End If
        rtf_2 = Nothing

    End Sub

    ''' <summary>
    ''' Reads the same record counts as Write_MB_ProduceA (4, 5, 5, 3 and 2) but prints the third
    ''' block as a point load in kN and the last two values as a factored point load.
    ''' </summary>
    Private Sub Write_MB_ProduceA_Bak(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim nLoad As Single
        Dim dd As Single
        Dim ff As Single
        Dim xu As Single
        Dim yu As Single

        Dim rtf_2 = frmTestMyControl.MyRechTxt1

        rtf_2.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
        rtf_2.InsertLineString("", False)
        WriteT3("1.荷载的计算：", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, xu)
        Input(nFileNum, yu)
        Input(nFileNum, dd)
        Input(nFileNum, nLoad)

        rtf_2.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
        rtf_2.InsertLineString("", False)
        WriteSpace(12, False)

        rtf_2.InsertString("q", False)
        WriteDownNote("1", False)
        ' q1 prints as the product of three values, with the fourth as the result.
        rtf_2.InsertString(" = " & Format(xu, "###0.000") & "×", False)
        rtf_2.InsertString(Format(yu, "###0.000") & "×", False)
        rtf_2.InsertString(Format(dd, "###0.000"), False)
        rtf_2.InsertString("=" & Format(nLoad, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)

        rtf_2.InsertLineString("", False)

        Input(nFileNum, xu)
        Input(nFileNum, yu)
        Input(nFileNum, dd)
        Input(nFileNum, ff)
        Input(nFileNum, nLoad)

        rtf_2.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        rtf_2.InsertLineString("", False)

        WriteSpace(12, False)
        rtf_2.InsertString("q", False)
        WriteDownNote("2", False)
        rtf_2.InsertString(" = " & Format(xu, "###0.000") & "×", False)
        ' The side formwork weight prints as xu×yu×(2×dd+ff)/ff. For example,
        ' 0.500×0.500×(2×0.800+0.300)/0.300 = 1.583.
        rtf_2.InsertString(Format(yu, "###0.000") & "×(2×", False)
        rtf_2.InsertString(Format(dd, "###0.000") & "+", False)

        rtf_2.InsertString(Format(ff, "###0.000") & ")/", False)
        rtf_2.InsertString(Format(ff, "###0.000"), False)

        rtf_2.InsertString("=" & Format(nLoad, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("(3)活荷载为施工荷载标准值与堆放产生的荷载(kN)：", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)
        Input(nFileNum, xu)
        Input(nFileNum, yu)
        Input(nFileNum, dd)
        Input(nFileNum, ff)
        Input(nFileNum, nLoad)

        rtf_2.InsertString("经计算得到，活荷载标准值 P", False)
        WriteDownNote("1", False)
        ' P1 prints as (xu+yu)×dd×ff in kN, with nLoad as the result.
        rtf_2.InsertString(" = (" & Format(xu, "###0.000") & "+", False)
        rtf_2.InsertString(Format(yu, "###0.000") & ")×", False)
        rtf_2.InsertString(Format(dd, "###0.000") & "×", False)
        rtf_2.InsertString(Format(ff, "###0.000"), False)
        rtf_2.InsertString("=" & Format(nLoad, "###0.000") & "kN", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)
        Input(nFileNum, xu)
        Input(nFileNum, yu)
        Input(nFileNum, dd)
        If nMark_GuiFan = 3 Then
            rtf_2.InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False)
        Else

            rtf_2.InsertString("均布荷载 q = ", False)
        End If
        ' q prints as γG×xu+γG×yu=dd. For code 3 it is wrapped in 0.9×( ).
        rtf_2.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        rtf_2.InsertString(Format(xu, "###0.000") & "+", False)
        rtf_2.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        If nMark_GuiFan = 3 Then
            rtf_2.InsertString(Format(yu, "###0.000") & ")=", False)
        Else

            rtf_2.InsertString(Format(yu, "###0.000") & "=", False)
        End If
        rtf_2.InsertString(Format(dd, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, xu)
        Input(nFileNum, yu)
        If nMark_GuiFan = 3 Then
            rtf_2.InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×", False)
        Else

            rtf_2.InsertString("集中荷载 P = ", False)
        End If
        ' P prints as γQ×xu=yu, with the 0.9 prefix for code 3.
        rtf_2.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        rtf_2.InsertString(Format(xu, "###0.000") & "=", False)
        rtf_2.InsertString(Format(yu, "###0.000") & "kN", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)

        rtf_2 = Nothing


    End Sub

    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        ' Reads the load blocks in fixed order. The last two values are consumed without printing,
        ' and the empty WriteZWL_U_D closes the line.
        Dim xu As Single
        Dim yu As Single
        Dim dd As Single
        Dim ff As Single
        Dim nLoad As Single

        Dim rtf_2 = frmTestMyControl.MyRechTxt1

        rtf_2.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
        rtf_2.InsertLineString("", False)
        WriteT3("1.荷载的计算：", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, xu)
        Input(nFileNum, yu)
        Input(nFileNum, dd)
        Input(nFileNum, nLoad)

        rtf_2.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
        rtf_2.InsertLineString("", False)
        WriteSpace(12, False)

        rtf_2.InsertString("q", False)
        WriteDownNote("1", False)
        ' The concrete line load prints as the product of three values, with nLoad as the result.
        rtf_2.InsertString(" = " & Format(xu, "###0.000") & "×", False)
        rtf_2.InsertString(Format(yu, "###0.000") & "×", False)
        rtf_2.InsertString(Format(dd, "###0.000"), False)
        rtf_2.InsertString("=" & Format(nLoad, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)

        rtf_2.InsertLineString("", False)

        Input(nFileNum, xu)
        Input(nFileNum, yu)
        Input(nFileNum, dd)
        Input(nFileNum, ff)
        Input(nFileNum, nLoad)

        rtf_2.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        rtf_2.InsertLineString("", False)

        WriteSpace(12, False)
        rtf_2.InsertString("q", False)
        WriteDownNote("2", False)
        rtf_2.InsertString(" = " & Format(xu, "###0.000") & "×", False)
        rtf_2.InsertString(Format(yu, "###0.000") & "×(2×", False)
        rtf_2.InsertString(Format(dd, "###0.000") & "+", False)

        rtf_2.InsertString(Format(ff, "###0.000") & ")/", False)
        rtf_2.InsertString(Format(ff, "###0.000"), False)

        rtf_2.InsertString("=" & Format(nLoad, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)


        rtf_2.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)
        Input(nFileNum, xu)
        Input(nFileNum, yu)
        Input(nFileNum, dd)
        Input(nFileNum, ff)
        Input(nFileNum, nLoad)

        rtf_2.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("3", False)
        ' q3 prints as (xu+yu)×dd×ff/dd, with dd in both numerator and denominator. For example,
        ' (2.000+2.000)×0.900×0.500/0.900 = 2.000.
        rtf_2.InsertString(" = (" & Format(xu, "###0.000") & "+", False)
        rtf_2.InsertString(Format(yu, "###0.000") & ")×", False)
        rtf_2.InsertString(Format(dd, "###0.000") & "×", False)
        rtf_2.InsertString(Format(ff, "###0.000") & "/", False)
        rtf_2.InsertString(Format(dd, "###0.000"), False)
        rtf_2.InsertString("=" & Format(nLoad, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)
        Input(nFileNum, xu)
        Input(nFileNum, yu)
        Input(nFileNum, dd)
        ' nLoad still holds the live load from the third block and is printed here as the live
        ' term. A read into nLoad in between would change this line.
        If nMark_GuiFan = 3 Then
            WriteZW_U_D("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False, False)
            WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") & "×(" & Format(xu, "###0.000") & "+" & Format(yu, "###0.00") & ")+", False, False)
            WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") & "×" & Format(nLoad, "###0.000") & ")=", False, False)
        Else

            WriteZW_U_D("均布荷载设计值 q = ", False, False)
            WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") & "×(" & Format(xu, "###0.000") & "+" & Format(yu, "###0.00") & ")+", False, False)
            WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") & "×" & Format(nLoad, "###0.000") & "=", False, False)
        End If

        ' dd is the combined design load, and WriteZWL_U_D ends the line after it.
        WriteZWL_U_D(Format(dd, "###0.000") & "kN/m", True, False)

        Input(nFileNum, xu)
        Input(nFileNum, yu)
        WriteZWL_U_D("", True, False)

        rtf_2 = Nothing

    End Sub

    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' With nMark_nTypeYG 2 the first block is an equipment load computed here as xu×dd and
        ' kept in nn, which is added into the live load line below.
        Dim xu As Single
        Dim yu As Single
        Dim dd As Single
        Dim ff As Single
        Dim mm As Single
        Dim nn As Single

        Dim rtf_2 = frmTestMyControl.MyRechTxt1

        ' Four values are read. With nMark_nTypeYG 2 only xu and dd are printed.
        Input(nFileNum, xu)
        Input(nFileNum, yu)
        Input(nFileNum, dd)
        Input(nFileNum, ff)

        If nMark_nTypeYG = 2 Then
            rtf_2.InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：", False)
            rtf_2.InsertLineString("", False)
            WriteSpace(12, False)

            rtf_2.InsertString("q", False)
            WriteDownNote("11", False)
            rtf_2.InsertString(" = " & Format(xu, "###0.000") & "×", False)
            rtf_2.InsertString(Format(dd, "###0.000"), False)
            ' For example, 1.500×0.900 prints 1.350.
            rtf_2.InsertString("=" & Format(xu * dd, "###0.000") & "kN/m", False)
            rtf_2.InsertLineString("", False)
            nn = xu * dd

        Else
            rtf_2.InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
            rtf_2.InsertLineString("", False)
            WriteSpace(12, False)
            rtf_2.InsertString("q", False)
            WriteDownNote("11", False)
            rtf_2.InsertString(" = " & Format(xu, "###0.000") & "×", False)
            rtf_2.InsertString(Format(yu, "###0.000") & "×", False)
            rtf_2.InsertString(Format(dd, "###0.000"), False)
            rtf_2.InsertString("=" & Format(ff, "###0.000") & "kN/m", False)
            rtf_2.InsertLineString("", False)

        End If

        rtf_2.InsertLineString("", False)


        ' The formwork weight prints as xu×yu=ff.
        Input(nFileNum, xu)
        Input(nFileNum, yu)
        Input(nFileNum, ff)
        rtf_2.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        rtf_2.InsertLineString("", False)
        WriteSpace(12, False)
        rtf_2.InsertString("q", False)
        WriteDownNote("12", False)
        rtf_2.InsertString(" = " & Format(xu, "###0.000") & "×", False)
        rtf_2.InsertString(Format(yu, "###0.000"), False)
        rtf_2.InsertString("=" & Format(ff, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)
        If nMark_nTypeYG = 2 Then
            rtf_2.InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        Else
            rtf_2.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)

        End If
        rtf_2.InsertLineString("", False)
        rtf_2.InsertLineString("", False)
        ' The live load prints as (xu+yu)×mm=ff, plus nn when nMark_nTypeYG is 2. ff is the file's
        ' total.
        Input(nFileNum, xu)
        Input(nFileNum, yu)
        Input(nFileNum, mm)
        Input(nFileNum, ff)

        rtf_2.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("2", False)
        rtf_2.InsertString(" = (" & Format(xu, "###0.000") & "+", False)
        rtf_2.InsertString(Format(yu, "###0.000") & ")×", False)
        rtf_2.InsertString(Format(mm, "###0.000"), False)
        If nMark_nTypeYG = 2 Then
            rtf_2.InsertString("+" & Format(nn, "###0.000"), False)

        End If

        rtf_2.InsertString("=" & Format(ff, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)
        Input(nFileNum, xu)
        Input(nFileNum, yu)
        Input(nFileNum, dd)
        If nMark_GuiFan = 3 Then
            rtf_2.InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(", False)
        Else
            rtf_2.InsertString("静荷载 q1 = ", False)
        End If
        ' These lines use the shared factors gfDeadL_XiShu and gfLiveL_XiShu, which
        ' WriteBasicValue sets from the class fields.
        rtf_2.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        rtf_2.InsertString(Format(xu, "###0.000") & "+", False)
        rtf_2.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        If nMark_GuiFan = 3 Then
            rtf_2.InsertString(Format(yu, "###0.000") & ")=", False)
        Else
            rtf_2.InsertString(Format(yu, "###0.000") & "=", False)

        End If
        rtf_2.InsertString(Format(dd, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)

        ' q2 prints as γQ×xu=yu.
        Input(nFileNum, xu)
        Input(nFileNum, yu)
        If nMark_GuiFan = 3 Then
            rtf_2.InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×", False)
        Else

            rtf_2.InsertString("活荷载 q2 = ", False)
        End If
        rtf_2.InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
        rtf_2.InsertString(Format(xu, "###0.000") & "=", False)
        rtf_2.InsertString(Format(yu, "###0.000") & "kN/m", False)
        rtf_2.InsertLineString("", False)
        rtf_2 = Nothing

    End Sub

    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Prints the three-span coefficients 0.1, 0.6 and 1.1 for moment, shear and reaction. Each
        ' line reads three records; for the moment the order is l, q, M.
        Dim zz1 As Single
        Dim zz2 As Single
        Dim zz3 As Single

        Dim rtf_2 = frmTestMyControl.MyRechTxt1

        '抗弯计算强度
        Input(nFileNum, zz1)
        Input(nFileNum, zz2)
        Input(nFileNum, zz3)

        rtf_2.InsertString("最大弯矩 M = 0.1ql", False)
        WriteUpNote("2", False)
        rtf_2.InsertString("=0.1×" & Format(zz2, "###0.00"), False)
        ' l is printed twice to show l². For example, 0.1×10.00×0.90×0.90 prints beside the file's
        ' 0.810.
        rtf_2.InsertString("×" & Format(zz1, "###0.00"), False)
        rtf_2.InsertString("×" & Format(zz1, "###0.00"), False)
        rtf_2.InsertString("=" & Format(zz3, "###0.000") & "kN.m", False)
        rtf_2.InsertLineString("", False)

        ' The shear and support lines print the first two values as a product and the third as the
        ' result.
        Input(nFileNum, zz1)
        Input(nFileNum, zz2)
        Input(nFileNum, zz3)
        rtf_2.InsertString("最大剪力 Q=0.6×", False)
        rtf_2.InsertString(Format(zz1, "###0.000") & "×", False)
        rtf_2.InsertString(Format(zz2, "###0.000") & "=", False)
        rtf_2.InsertString(Format(zz3, "###0.000") & "kN", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, zz1)
        Input(nFileNum, zz2)
        Input(nFileNum, zz3)
        rtf_2.InsertString("最大支座力 N=1.1×", False)
        rtf_2.InsertString(Format(zz1, "###0.000") & "×", False)
        rtf_2.InsertString(Format(zz2, "###0.000") & "=", False)
        rtf_2.InsertString(Format(zz3, "###0.000") & "kN", False)
        rtf_2.InsertLineString("", False)

        rtf_2 = Nothing

    End Sub

    '7.------------------------------------------------------梁立杆整体稳定性
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Reads the same nine values and result flag whether or not wind applies, so the file
        ' layout is the same in both cases and only the printing differs.
        Dim fI2 As Single
        Dim le As Single
        Dim nX As Single
        Dim lx1 As Single
        Dim nW As Single
        Dim nw2 As Single
        Dim ff As Single
        Dim strTemp As String

        strTemp = ""

        ' The leading string is read and not printed in either case.
        Input(nFileNum, strTemp)

        Dim rtf_2 = frmTestMyControl.MyRechTxt1
        Dim nTemp As Integer

        If nMark_wind = 1 Then

            rtf_2.InsertLineString("依据规范JGJ166-2016,碗扣式模板支架应进行整体抗倾覆验算。", False)
            rtf_2.InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
            WriteS_U_D("        M&T&<M&R&", True, False)
            WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
            WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-Stability.bmp", 100, 100, True, False)
            SetDefault(False)
            rtf_2.InsertLineString("", False)

            ' Seven values are read, and ff is the resisting moment from the file.
            Input(nFileNum, fI2)
            Input(nFileNum, le)
            Input(nFileNum, nX)
            Input(nFileNum, lx1)
            Input(nFileNum, nW)
            Input(nFileNum, nw2)
            Input(nFileNum, ff)

            WriteZWL_U_D("抗倾覆力矩:", True, False)
            ' The middle term is computed here from three records, with le and lx1 as divisors,
            ' rather than read as one value.
            WriteZWL_U_D("M&R&=" & Format(fI2, "###0.000") & "#2#×" & Format(le, "###0.000") & "×(" & Format(nX / le / lx1, "###0.000") & "+" & Format(nW, "###0.000") & ")+2×(" & Format(nw2, "###0.000") & "×" & Format(fI2, "###0.000") & "×" & Format(le, "###0.000") & ")×" & Format(fI2, "###0.000") & "/2=" & Format(ff, "###0.000") & "kN.m", True, False)

            ' fI2 and le are reused. MT prints as 3×γ0×fI2 = le, for example 3×1.000×2.500 =
            ' 7.500.
            Input(nFileNum, fI2)
            Input(nFileNum, le)

            WriteZWL_U_D("倾覆力矩:", True, False)
            WriteZWL_U_D("M&T&=3×" & Format(gfImp_XiShu, "###0.000") & "×" & Format(fI2, "###0.000") & " = " & Format(le, "###0.000") & "kN.m", True, False)

            ' nTemp 1 prints in red as passing. Any other value prints in green, adds the advice
            ' line and clears gblnOpt.
            Input(nFileNum, nTemp)

            If nTemp = 1 Then

                SetRed_Color(False)
                WriteS_U_D(" 碗扣支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
            Else

                SetGreen_Color(False)
                WriteS_U_D(" 碗扣支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                mdlPublic.gblnOpt = False
            End If
            SetDefault(False)

        Else
            ' Read without printing so the file layout matches the wind case.
            Input(nFileNum, fI2)
            Input(nFileNum, le)
            Input(nFileNum, nX)
            Input(nFileNum, lx1)
            Input(nFileNum, nW)
            Input(nFileNum, nw2)
            Input(nFileNum, ff)

            Input(nFileNum, fI2)
            Input(nFileNum, le)

            Input(nFileNum, nTemp)
            ' Only this note is printed when wind is not considered, after the same ten records
            ' have been consumed.
            WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)
            SetDefault(False)

        End If

        rtf_2 = Nothing

    End Sub

    '基础承载力计算
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Pass or fail is decided here from pk against the file's capacity value. The flag read at
        ' the end is consumed only to keep the file position.
        Dim FullS As Double
        Dim nX As Double
        Dim pk As Double
        Dim XiShu As Double
        Dim nCheck As Integer

        Dim nValue As Single
        Dim strTemp As String

        strTemp = ""

        ' The leading string is read and not printed.
        Input(nFileNum, strTemp)


        Dim rtf_2 = frmTestMyControl.MyRechTxt1

        rtf_2.InsertString("立杆基础底面的平均压力应满足下式的要求", False)
        rtf_2.InsertLineString("", False)
        WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)

        ' Read order: γu, pk, N and the base area.
        Input(nFileNum, nX)
        Input(nFileNum, pk)
        Input(nFileNum, nValue)
        Input(nFileNum, XiShu)

        WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(pk, "###0.00") & " (kPa)", True, False)
        WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(nValue, "###0.00") & "kN", True, False)

        rtf_2.InsertString("      Ag", False)
        rtf_2.InsertString(" —— 基础底面面积 (m", False)
        WriteUpNote("2", False)
        rtf_2.InsertString(")；Ag", False)
        rtf_2.InsertString(" = " & Format(XiShu, "###0.00"), False)
        rtf_2.InsertLineString("", False)

        WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，γ&u& = " & Format(nX, "###0.000"), True, False)

        Input(nFileNum, nValue)
        rtf_2.InsertString("     f", False)
        WriteDownNote("a", False)
        rtf_2.InsertString(" —— 地基承载力设计值 (kN/m", False)
        WriteUpNote("2", False)
        rtf_2.InsertString(")；f", False)
        WriteDownNote("a", False)
        ' The record holds γu×fa, so fa is shown divided by γu. For example, 180 with γu 1.20
        ' prints 150.00, while pk is still compared against 180.
        rtf_2.InsertString(" = " & Format(nValue / nX, "###0.00"), False)
        rtf_2.InsertLineString("", False)

        ' FullS keeps γu×fa before nValue is reused for mf and fak. The comparison below uses this
        ' kept value.
        FullS = nValue
        rtf_2.InsertString("地基承载力设计值应按下式计算", False)
        rtf_2.InsertLineString("", False)

        rtf_2.InsertString("                   f", False)
        WriteDownNote("a", False)
        rtf_2.InsertString(" = m", False)
        WriteDownNote("f", False)
        rtf_2.InsertString(" × f", False)
        WriteDownNote("ak", False)
        rtf_2.InsertLineString("", False)

        ' nValue now holds mf, printed with two decimals.
        Input(nFileNum, nValue)

        rtf_2.InsertString("其中  m", False)
        WriteDownNote("f", False)
        rtf_2.InsertString(" —— 脚手架地基承载力调整系数；m", False)
        WriteDownNote("f", False)
        rtf_2.InsertString(" = " & Format(nValue, "###0.00"), False)
        rtf_2.InsertLineString("", False)

        ' nValue now holds fak. It is printed only and plays no part in the comparison.
        Input(nFileNum, nValue)

        rtf_2.InsertString("     f", False)
        WriteDownNote("ak", False)
        rtf_2.InsertString(" —— 地基承载力特征值；f", False)
        WriteDownNote("ak", False)
        rtf_2.InsertString(" = " & Format(nValue, "###0.00"), False)
        rtf_2.InsertLineString("", False)

        ' nCheck is consumed so the next section starts at its own first record.
        Input(nFileNum, nCheck)

        ' Equality passes. On failure gblnOpt is cleared before the failure text is written.
        If pk <= FullS Then
            WriteW("地基承载力的计算满足要求!", True, True, False)
        Else
            gblnOpt = False
            WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)

        End If
        SetDefault(False)

        rtf_2 = Nothing


    End Sub

    '板的跨度信息-----面板计算方法总结-----
    Private Sub WriteMian_DuoKua(ByVal nMM_WMF As Integer, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        ' Writes the multi-span panel result using drawings generated into strWork. nMM_WMF 1 or 2
        ' reads the section through WritePlateSect, 3 reads five values, and any other value reads
        ' no section records.
        Dim qWmf3 As Long
        Dim Pmk As Single
        Dim Jmk As Single
        Dim Pzk As Single
        Dim mdlBeam_Ewai As Single
        Dim dDeflection_inde As Single
        Dim MField5 As Single
        Dim MField6 As Single
        Dim MField7 As Single
        Dim MField8 As Single
        Dim llscc As Long
        Dim lFucui As Long


        Dim rtf_2 = frmTestMyControl.MyRechTxt1

        rtf_2.InsertString("面板的截面惯性矩I和截面抵抗矩W分别为:", False)
        rtf_2.InsertLineString("", False)

        ' Codes 1 and 2 use this class's own WritePlateSect.
        If nMM_WMF = 1 Or nMM_WMF = 2 Then
            WritePlateSect(nFileNum)

        ElseIf nMM_WMF = 3 Then '特殊面板是400×400×18木方板的情况
            ' Five values are read for code 3, and only the last two, W and I, are printed.
            Input(nFileNum, llscc)
            Input(nFileNum, MField5)
            Input(nFileNum, MField6)
            Input(nFileNum, MField7)
            Input(nFileNum, MField8)
            rtf_2.InsertString("W=" & Format(MField7, "###0.000") & "cm", False)
            WriteUpNote("3", False)
            rtf_2.InsertString("     I=" & Format(MField8, "###0.000") & "cm", False)
            WriteUpNote("4", False)
            rtf_2.InsertString("", False)

            rtf_2.InsertLineString("", False)

        End If
        WriteSpace(16, False)
        ' The five metafiles come from the working folder and are inserted with their captions in
        ' a fixed order.
        PowerBmp.Pow_InsertBmpFile(strWork & "CA_CBEAM.WMF", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(32, False)
        rtf_2.InsertString("计算简图", False)
        rtf_2.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strWork & "MM_CBEAM.WMF", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(32, False)
        rtf_2.InsertString("弯矩图(kN.m)", False)
        rtf_2.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strWork & "QQ_CBEAM.WMF", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(32, False)
        rtf_2.InsertString("剪力图(kN)", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("变形的计算按照规范要求采用静荷载标准值，受力图与计算结果如下：", False)
        rtf_2.InsertLineString("", False)

        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strWork & "CV_CBEAM.WMF", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(32, False)
        rtf_2.InsertString("变形计算受力图", False)
        rtf_2.InsertLineString("", False)
        WriteSpace(16, False)

        PowerBmp.Pow_InsertBmpFile(strWork & "VV_CBEAM.WMF", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(32, False)
        rtf_2.InsertString("变形图(mm)", False)

        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("经过计算得到从左到右各支座力分别为", False)
        rtf_2.InsertLineString("", False)

        lFucui = 0

        ' The support count is read first and then that many reactions; a count of 0 prints none.
        Input(nFileNum, llscc)
        For qWmf3 = 1 To llscc
            ' Reactions are numbered from 1, with the loop counter as the subscript.
            Input(nFileNum, Pmk)
            WriteSpace(16, False)
            rtf_2.InsertString("N", False)
            WriteDownNote(Format(qWmf3, "###0"), False)
            rtf_2.InsertString("=" & Format(Pmk, "###0.000") & "kN", False)
            rtf_2.InsertLineString("", False)
            If Pmk < 0 Then lFucui = 1
        Next qWmf3

        ' After the reactions come the maximum moment and the maximum deflection, one value each.
        Input(nFileNum, Pmk)
        rtf_2.InsertString("最大弯矩 M = ", False)
        rtf_2.InsertString(Format(Pmk, "###0.000") & "kN.m", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, Pmk)
        rtf_2.InsertString("最大变形 V = ", False)
        rtf_2.InsertString(Format(Pmk, "###0.000") & "mm", False)
        rtf_2.InsertLineString("", False)

        rtf_2.InsertString("(1)抗弯强度计算", False)
        rtf_2.InsertLineString("", False)
        ' Pmk is M, Jmk is W and Pzk is the stress result, printed as γ0×M×1000×1000/W.
        Input(nFileNum, Pmk)
        Input(nFileNum, Jmk)
        Input(nFileNum, Pzk)
        WriteZW_U_D("经计算得到面板抗弯强度计算值 f = γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×", False, False)
        ' M in kN.m ×1000×1000 over W in mm³ gives N/mm².
        rtf_2.InsertString(Format(Pmk, "###0.000") & "×1000×1000/", False)
        rtf_2.InsertString(Format(Jmk, "###0") & "=", False)
        rtf_2.InsertString(Format(Pzk, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertString("", False)
        rtf_2.InsertLineString("", False)

        ' mdlBeam_Ewai now holds the allowed bending strength.
        Input(nFileNum, mdlBeam_Ewai)
        rtf_2.InsertString("面板的抗弯强度设计值 [f]，取", False)
        rtf_2.InsertString(Format(mdlBeam_Ewai, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertString("；", False)
        rtf_2.InsertLineString("", False)

        ' llscc is reused here as the pass flag.
        Input(nFileNum, llscc)
        If llscc = 1 Then
            WriteW("面板的抗弯强度验算 f < [f],满足要求!", True, True, False)
        Else
            WriteW("面板的抗弯强度验算 f > [f],不满足要求!建议增加面板下龙骨（次龙骨）根数！", False, True, True)
            mdlPublic.gblnOpt = False
        End If

        rtf_2.InsertLineString("", False)
        SetDefault(False)
        rtf_2.InsertString("(2)抗剪计算", False)
        rtf_2.InsertLineString("", False)
        ' Q, b, h and T are read in that order. For example, 3×2000.0/(2×1000.000×18.000) prints
        ' beside a result of 0.167.
        Input(nFileNum, Pmk)
        Input(nFileNum, Jmk)
        Input(nFileNum, Pzk)
        Input(nFileNum, MField5)
        rtf_2.InsertString("截面抗剪强度计算值 T=3Q/2bh=3×", False)
        ' Q in kN is shown ×1000 as newtons.
        rtf_2.InsertString(Format(Pmk * 1000, "###0.0") & "/(2×", False)
        rtf_2.InsertString(Format(Jmk, "###0.000") & "×", False)
        rtf_2.InsertString(Format(Pzk, "###0.000") & ")=", False)
        rtf_2.InsertString(Format(MField5, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertLineString("", False)
        Input(nFileNum, mdlBeam_Ewai)
        rtf_2.InsertString("截面抗剪强度设计值 [T]=", False)
        rtf_2.InsertString(Format(mdlBeam_Ewai, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, llscc)
        If llscc = 1 Then
            WriteW("面板抗剪强度验算 T < [T]，满足要求!", True, True, False)
        Else
            WriteW("面板抗剪强度验算 T > [T]，不满足要求!", False, True, True)
            mdlPublic.gblnOpt = False
        End If

        rtf_2.InsertLineString("", False)
        SetDefault(False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("(3)挠度计算", False)
        rtf_2.InsertLineString("", False)
        ' The first value is the deflection and the second the span used in the limit text.
        Input(nFileNum, dDeflection_inde)
        rtf_2.InsertString("面板最大挠度计算值 v = ", False)
        rtf_2.InsertString(Format(dDeflection_inde, "###0.000") & "mm", False)
        rtf_2.InsertLineString("", False)
        Input(nFileNum, dDeflection_inde)

        Input(nFileNum, llscc)
        If llscc = 1 Then
            WriteW("面板的最大挠度小于" & Format(dDeflection_inde, "###0.0") & "/250,满足要求!", True, True, False)
        Else
            WriteW("面板的最大挠度大于" & Format(dDeflection_inde, "###0.0") & "/250,不满足要求，建议增加面板下木方（次龙骨）根数!", False, True, True)
            mdlPublic.gblnOpt = False
        End If

        rtf_2.InsertLineString("", False)
        SetDefault(False)

        rtf_2 = Nothing

    End Sub

    '板的跨度信息-----面板计算方法总结-----
    Public Sub WritePlateSect(ByVal nFileNum As Integer)
        ' A flag of 0 is followed by W and I. Any other flag has two extra values before them.
        Dim nCx1 As Single
        Dim nCx2 As Single
        Dim nValue As Single
        Dim lFucui As Long

        Dim rtf_2 = frmTestMyControl.MyRechTxt1

        ' lFucui is read as a Long flag that picks one of two record layouts.
        Input(nFileNum, lFucui)
        If lFucui = 0 Then
            Input(nFileNum, nValue)

            WriteZW_U_D("截面抵抗矩 W = " & Format(nValue, "###0.00") & "cm", False, False)
            WriteUpNote("3", False)
            rtf_2.InsertString("；", False)
            rtf_2.InsertLineString("", False)

            Input(nFileNum, nValue)


            WriteZW_U_D("截面惯性矩 I = " & Format(nValue, "###0.00") & "cm", False, False)
            WriteUpNote("4", False)
            rtf_2.InsertString("；", False)
            rtf_2.InsertLineString("", False)
        Else

            rtf_2.InsertString("本算例中，截面惯性矩I和截面抵抗矩W分别为:", False)
            rtf_2.InsertLineString("", False)

            ' nCx1 and nCx2 are consumed before W and I; neither is printed.
            Input(nFileNum, nCx1)
            Input(nFileNum, nCx2)
            Input(nFileNum, nValue)

            WriteZW_U_D("截面抵抗矩 W = " & Format(nValue, "###0.00") & "cm", False, False)
            WriteUpNote("3", False)
            rtf_2.InsertString("；", False)
            rtf_2.InsertLineString("", False)

            Input(nFileNum, nValue)
            WriteZW_U_D("截面惯性矩 I = " & Format(nValue, "###0.00") & "cm", False, False)
            WriteUpNote("4", False)
            rtf_2.InsertString("；", False)
            rtf_2.InsertLineString("", False)

        End If

        rtf_2 = Nothing

    End Sub

    '3. 梁侧模板的计算
    Private Sub WriteMian_SanKua(ByVal nMM_WMF As Integer, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' MField8 and MField7 hold the shear and deflection coefficients read near the start and
        ' are reused in later lines, so the reads in between must not go into them. fGam1 and
        ' qWmf3 likewise carry the load factors into the shear line.
        Dim Pmk As Single
        Dim fGam1 As Single
        Dim qWmf3 As Single
        Dim Jmk As Single
        Dim Pzk As Single
        Dim mdlBeam_Ewai As Single
        Dim MField5 As Single
        Dim MField6 As Single
        Dim MField7 As Single
        Dim MField8 As Single
        Dim llscc As Long


        Dim rtf_2 = frmTestMyControl.MyRechTxt1

        rtf_2.InsertString("面板的截面惯性矩I和截面抵抗矩W分别为:", False)
        rtf_2.InsertLineString("", False)

        WritePlateSect(nFileNum)
        rtf_2.InsertLineString("", False)

        WriteT3("(1)抗弯强度计算", False)
        rtf_2.InsertLineString("", False)

        WriteZW_U_D("             f = γ&0&M / W < [f]", False, False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("其中 f —— 面板的抗弯强度计算值(N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertString(")；", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("　　 M —— 面板的最大弯矩(N.mm)；", False)
        rtf_2.InsertLineString("", False)
        rtf_2.InsertString("　　 W —— 面板的净截面抵抗矩；", False)
        rtf_2.InsertLineString("", False)
        ' mdlBeam_Ewai first holds [f]. It is reused for M, then [T], then v.
        Input(nFileNum, mdlBeam_Ewai)
        rtf_2.InsertString("   [f] —— 面板的抗弯强度设计值，取", False)
        rtf_2.InsertString(Format(mdlBeam_Ewai, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertString("；", False)
        rtf_2.InsertLineString("", False)
        ' Pmk is the moment coefficient printed before ql².
        Input(nFileNum, Pmk)
        Input(nFileNum, MField8)
        Input(nFileNum, MField7)
        rtf_2.InsertString("            M = " & Format(Pmk, "###0.000") & "ql", False)
        WriteUpNote("2", False)
        rtf_2.InsertLineString("", False)
        Input(nFileNum, fGam1)
        Input(nFileNum, qWmf3)
        rtf_2.InsertString("其中 q —— 荷载设计值(kN/m)；", False)
        rtf_2.InsertLineString("", False)

        ' M prints as coefficient×(γ1×q1+γ2×q2)×l×l. For example,
        ' 0.100×(1.20×10.000+1.40×2.000)×0.300×0.300 = 0.133.
        Input(nFileNum, Jmk)
        Input(nFileNum, Pzk)
        Input(nFileNum, MField5)
        Input(nFileNum, mdlBeam_Ewai)

        rtf_2.InsertString("经计算得到 M = " & Format(Pmk, "###0.000"), False)
        rtf_2.InsertString("×(" & Format(fGam1, "###0.00"), False)
        rtf_2.InsertString("×" & Format(Jmk, "###0.000"), False)
        rtf_2.InsertString("+" & Format(qWmf3, "###0.00"), False)
        rtf_2.InsertString("×" & Format(Pzk, "###0.000"), False)
        rtf_2.InsertString(")×" & Format(MField5, "###0.000"), False)
        rtf_2.InsertString("×" & Format(MField5, "###0.000"), False)
        rtf_2.InsertString("=" & Format(mdlBeam_Ewai, "###0.000") & "kN.m", False)
        rtf_2.InsertLineString("", False)

        ' The stress prints as γ0×M×1000×1000/W.
        Input(nFileNum, Jmk)
        Input(nFileNum, Pzk)
        Input(nFileNum, MField5)
        rtf_2.InsertString("经计算得到面板抗弯强度计算值 f = " & Format(gfImp_XiShu, "###0.000") & "×", False)
        rtf_2.InsertString(Format(Jmk, "###0.000") & "×1000×1000/", False)
        rtf_2.InsertString(Format(Pzk, "###0") & "=", False)
        rtf_2.InsertString(Format(MField5, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertString("", False)
        rtf_2.InsertLineString("", False)

        Input(nFileNum, llscc)

        If llscc = 1 Then
            WriteW("面板的抗弯强度验算 f < [f],满足要求!", True, True, False)
        Else
            WriteW("面板的抗弯强度验算 f > [f],不满足要求，建议增加面板下木方（次龙骨）根数!", False, True, True)
            mdlPublic.gblnOpt = False
        End If
        rtf_2.InsertLineString("", False)
        SetDefault(False)

        WriteT3("(2)抗剪计算 ", False)
        rtf_2.InsertLineString("", False)

        WriteSpace(32, False)
        WriteZW_U_D("T = 3γ&0&Q/2bh < [T]", False, False)

        rtf_2.InsertLineString("", False)

        ' Q uses MField8, fGam1 and qWmf3 with the newly read q1, q2 and l.
        Input(nFileNum, Jmk)
        Input(nFileNum, Pzk)
        Input(nFileNum, MField5)
        Input(nFileNum, MField6)
        rtf_2.InsertString("其中最大剪力 Q=" & Format(MField8, "###0.000"), False)
        rtf_2.InsertString("×(" & Format(fGam1, "###0.00"), False)
        rtf_2.InsertString("×" & Format(Jmk, "###0.000"), False)
        rtf_2.InsertString("+" & Format(qWmf3, "###0.00"), False)
        rtf_2.InsertString("×" & Format(Pzk, "###0.000"), False)
        rtf_2.InsertString(")×" & Format(MField5, "###0.000") & "=", False)

        rtf_2.InsertString(Format(MField6, "###0.000") & "kN", False)
        rtf_2.InsertLineString("", False)

        ' [T], Q, b, h and T are read in that order. [T] is read first but printed last.
        Input(nFileNum, mdlBeam_Ewai)
        Input(nFileNum, Jmk)
        Input(nFileNum, Pzk)
        Input(nFileNum, MField5)
        Input(nFileNum, MField6)
        rtf_2.InsertString("　　截面抗剪强度计算值 T=3×" & Format(gfImp_XiShu, "###0.000") & "×", False)
        rtf_2.InsertString(Format(Jmk * 1000, "###0.0") & "/(2×", False)
        rtf_2.InsertString(Format(Pzk, "###0.000") & "×", False)
        rtf_2.InsertString(Format(MField5, "###0.000") & ")=", False)
        rtf_2.InsertString(Format(MField6, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertLineString("", False)

        rtf_2.InsertString("　　截面抗剪强度设计值 [T]=", False)
        rtf_2.InsertString(Format(mdlBeam_Ewai, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtf_2.InsertLineString("", False)
        Input(nFileNum, llscc)
        If llscc = 1 Then
            WriteW("面板抗剪强度验算 T < [T]，满足要求!", True, True, False)
        Else
            WriteW("面板抗剪强度验算 T > [T]，不满足要求!", False, True, True)
            mdlPublic.gblnOpt = False
        End If
        rtf_2.InsertLineString("", False)
        SetDefault(False)

        WriteT3("(3)挠度计算", False)
        rtf_2.InsertLineString("", False)
        ' MField7, read near the start, is the deflection coefficient shown here.
        rtf_2.InsertString("             v = " & Format(MField7, "###0.000") & "ql", False)
        WriteUpNote("4", False)
        rtf_2.InsertString(" / 100EI", False)
        rtf_2.InsertString(" < [v] = l / 250", False)
        rtf_2.InsertLineString("", False)
        Input(nFileNum, Jmk)
        Input(nFileNum, Pzk)
        Input(nFileNum, MField5)
        Input(nFileNum, MField6)
        Input(nFileNum, mdlBeam_Ewai)

        rtf_2.InsertString("面板最大挠度计算值 v = " & Format(MField7, "###0.000"), False)
        rtf_2.InsertString("×" & Format(Jmk, "###0.000"), False)
        rtf_2.InsertString("×" & Format(Pzk, "###0"), False)
        WriteUpNote("4", False)
        rtf_2.InsertString("/(100×" & Format(MField5, "###0"), False)
        rtf_2.InsertString("×" & Format(MField6, "###0"), False)
        rtf_2.InsertString(")=" & Format(mdlBeam_Ewai, "###0.000") & "mm", False)
        rtf_2.InsertLineString("", False)

        ' Jmk now holds the span for the limit text.
        Input(nFileNum, Jmk)

        Input(nFileNum, llscc)
        If llscc = 1 Then
            WriteW("面板的最大挠度小于" & Format(Jmk, "###0.0") & "/250,满足要求!", True, True, False)
        Else
            WriteW("面板的最大挠度大于" & Format(Jmk, "###0.0") & "/250,不满足要求，建议增加面板下木方（次龙骨）根数!", False, True, True)
            mdlPublic.gblnOpt = False

        End If
        rtf_2.InsertLineString("", False)
        SetDefault(False)

        rtf_2 = Nothing

    End Sub

End Class
