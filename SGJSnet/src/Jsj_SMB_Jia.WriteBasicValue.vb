' Writes the standards-and-parameters section of a slab support-frame calculation report into the
' rich-text control frmTestMyControl.MyRechTxt1. It reads values one at a time, in a fixed order,
' from a sequential file the caller has already opened. The selected standard (nMark_GuiFan), the
' load type (nMark_nTypeYG) and the joist layout read from the file (nMuFangSide) decide which
' lines are printed, which diagrams are inserted and how many values are read. The code that
' writes the file must therefore emit the same fields, in the same order, under the same
' conditions. Three of the values read are stored in the shared fields gfDeadL_XiShu,
' gfLiveL_XiShu and fSteelT_Strength; fDuifang is read from shared state that is set elsewhere.
Partial Public Class Jsj_SMB_Jia
    Inherits ClsBK
    ''' <summary>
    ''' nFileNum must be a file opened for sequential Input. strPath is joined straight onto
    ''' "BMP\..." with no separator added, so it has to end with one already. Each Input call moves
    ''' the file position on by one field, so deleting, adding or reordering any Input call shifts
    ''' every value read after it.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fMianBanThinck As Single, fMianBanJianQiang As Single, fMianBanKangWan As Single, fMianBanE As Single
        Dim nMuFangSide As Integer, nMuFangType As Integer
        Dim nFangNeiJuDist As Integer, fWakouJianQiang As Single, fWakouKangWan As Single, fWakouE As Single
        Dim nWakouType As Integer
        Dim strWakouType As String
        Dim nSteelType As Integer
        Dim fSteelJianQiang As Single
        Dim fSlabThinckRead As Single, strInput As String = ""

        fSlabThinckRead = Val(getdata(FindValue("楼板现浇厚度", "")))
        Input(nFileNum, strInput)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            ' These three reads fill shared fields rather than locals, so code that runs after
            ' this method depends on them having been read here, before any output.
            Input(nFileNum, gfDeadL_XiShu)
            Input(nFileNum, gfLiveL_XiShu)
            Input(nFileNum, fSteelT_Strength)

            ' Each standards list is chosen by nMark_GuiFan from 0 to 9. Any other value prints no
            ' standards heading at all, but the "计算参数" section below is still written and the file
            ' reads that follow are unchanged.
            If nMark_GuiFan = 0 Then
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
            ElseIf nMark_GuiFan = 1 Then
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                .InsertLineString("上海市工程建设规范《钢管扣件式模板垂直支撑系统安全技术规程》(DG/TJ08-16-2011)。", False)
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)

            ElseIf nMark_GuiFan = 2 Then
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                .InsertLineString("浙江省工程建设标准《建筑施工扣件式钢管模板支架技术规程》DB33/1035-2018", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《混凝土结构工程施工规范》GB 50666-2011", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
                .InsertLineString("特别说明：浙江省标不符合最新国标的部分暂按国标编制。", False)
            ElseIf nMark_GuiFan = 3 Then
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ164-2008", False)

            ElseIf nMark_GuiFan = 4 Then
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2008", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ164-2008", False)

            ElseIf nMark_GuiFan = 5 Then
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《混凝土结构工程施工规范》GB 50666-2011", False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ164-2008", False)

            ElseIf nMark_GuiFan = 6 Then
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《建筑施工临时支撑结构技术规范》JGJ 300-2013", False)
                .InsertLineString("《混凝土结构工程施工规范》GB 50666-2011", False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)

                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ164-2008", False)
            ElseIf nMark_GuiFan = 7 Then
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)

                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ164-2008", False)
            ElseIf nMark_GuiFan = 8 Then
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                ' Under standard 8 the general-code titles come from yGuifan lookups instead of
                ' literal strings, so their wording depends on that function and not on this
                ' method.
                WriteZWL(yGuifan("GB55023", False), True, False)
                WriteZWL(yGuifan("GB55006", False), True, False)
                WriteZWL(yGuifan("GB55005", False), True, False)

                .InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)

                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ164-2008", False)
            ElseIf nMark_GuiFan = 9 Then
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术标准》T/CECS699-2020", False)
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)

                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ164-2008", False)
            End If

            ' From here to the end, output and file reads are interleaved. Every branch below that
            ' skips printing a value must still read it, or the later fields will be misread.
            .InsertLineString("", False)
            SetHead_2(False)
            .InsertLineString("计算参数:", False)
            SetDefault(False)
            ' The strength is the value read at the start; the reduction factor is read here.
            ' "###0.00" always prints two decimals, so 0.5 prints as 0.50.
            Input(nFileNum, fMianBanKangWan)
            .InsertString("钢管强度为" & Format(fSteelT_Strength, "###0.0") & " N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，钢管强度折减系数取" & Format(fMianBanKangWan, "###0.00") & "。", False)
            .InsertLineString("", False)

            Input(nFileNum, fMianBanE)
            .InsertString("模板支架搭设高度为" & Format(fMianBanE, "###0.0") & "m，", False)
            .InsertLineString("", False)

            ' The joist-layout code is read before the three spacings. It is kept for the rest of
            ' the method, and its value 0, 1 or 2 later selects the text printed for the inner
            ' joists and the bitmap used for figure 1.
            Input(nFileNum, nMuFangSide)
            Input(nFileNum, fMianBanE)
            .InsertString("立杆的纵距 b=" & Format(fMianBanE, "###0.00") & "m，", False)
            Input(nFileNum, fMianBanE)
            .InsertString("立杆的横距 l=" & Format(fMianBanE, "###0.00") & "m，", False)
            Input(nFileNum, fMianBanE)
            .InsertString("立杆的步距 h=" & Format(fMianBanE, "###0.00") & "m。", False)
            .InsertLineString("", False)

            Input(nFileNum, fMianBanThinck)
            Input(nFileNum, fMianBanKangWan)
            Input(nFileNum, fMianBanE)
            Input(nFileNum, fMianBanJianQiang)
            .InsertString("面板厚度" & Format(fMianBanThinck, "###0.00") & "mm，剪切强度", False)
            .InsertString(Format(fMianBanKangWan, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，抗弯强度" & Format(fMianBanE, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，弹性模量" & Format(fMianBanJianQiang, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            strWakouType = ""
            ' All seven joist fields are read whatever the layout. When nMuFangSide is 1 they are
            ' simply not printed, which keeps the file position the same for every layout.
            ' nMuFangType is read here but never printed by this method.
            Input(nFileNum, nMuFangType)
            Input(nFileNum, strWakouType)
            Input(nFileNum, nWakouType)
            Input(nFileNum, nFangNeiJuDist)
            Input(nFileNum, fMianBanThinck)
            Input(nFileNum, fMianBanKangWan)
            Input(nFileNum, fMianBanE)
            ' Layouts 0 and 2 print the joist description. The spacing is an Integer, but it still
            ' goes through "###0.00", so 300 prints as 300.00mm.
            If nMuFangSide <> 1 Then

                .InsertLineString("内龙骨采用" & strWakouType & "，间距" & Format(nFangNeiJuDist, "###0.00") & "mm，", False)

                If nWakouType = 100 Then
                    .InsertString("木方剪切强度", False)
                    .InsertString(Format(fMianBanThinck, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("，抗弯强度" & Format(fMianBanKangWan, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("，弹性模量" & Format(fMianBanE, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("。", False)
                    .InsertLineString("", False)

                End If
            End If
            ' Only layout 2 stores one extra text field in the file here. For layouts 0 and 1
            ' there must be no field at this point.
            If nMuFangSide = 2 Then
                Input(nFileNum, strInput)
                .InsertString(strInput & "。", False)
                .InsertLineString("", False)
            End If
            ' The four load values arrive as self-weight, second load, a third value that is not
            ' printed, and the live-load total. The second value is labelled as equipment load
            ' when nMark_nTypeYG is 2, and as concrete-plus-rebar weight with the slab thickness
            ' otherwise.
            Input(nFileNum, fMianBanThinck)
            Input(nFileNum, fMianBanKangWan)
            Input(nFileNum, fMianBanE)
            Input(nFileNum, fMianBanJianQiang)
            .InsertString("模板自重" & Format(fMianBanThinck, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            If nMark_nTypeYG = 2 Then
                .InsertString("，大型设备、结构构件荷载" & Format(fMianBanKangWan, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
            Else
                WriteZW_U_D("，混凝土钢筋自重" & Format(fMianBanKangWan, "###0.00") & "kN/m#3#,", False, False)
                WriteZW_U_D("楼板厚度为" & Format(fSlabThinckRead * 1000, "###0") & "mm,", False, False)
            End If
            .InsertLineString("。", False)
            Const nMuBanLiveZeroByChange As Integer = 0

            ' The construction live load is not stored on its own: it is the total read into
            ' fMianBanJianQiang minus the shared fDuifang. For example, a total of 3.50 with
            ' fDuifang at 1.00 prints the construction load as 2.50 and the stacking load as 1.00.
            .InsertString("施工均布荷载标准值" & Format(fMianBanJianQiang - fDuifang, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString(",堆放荷载标准值" & Format(fDuifang, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("。", False)

            ' The coupler reduction factor is always read, but it is printed only when
            ' nMark_GuiFan is not 4. The read has to happen in every case so that the load-factor
            ' fields below stay aligned.
            Input(nFileNum, fMianBanThinck)
            If nMark_GuiFan = 4 Then
            Else
                .InsertString("扣件计算折减系数取" & Format(fMianBanThinck, "###0.00") & "。", False)
            End If
            .InsertLineString("", False)

            .InsertLineString("", False)

            SetDefault(False)
            WriteSpace(32, False)
            ' The figure-1 bitmap is chosen by layout first and then by standard. Standard 2 uses
            ' the _ZJ variants, and under layout 2 standard 4 uses SlabWK1. If nMuFangSide is
            ' outside 0–2, no image is inserted, but the figure-1 caption is still written.
            If nMuFangSide = 0 Then
                If nMark_GuiFan = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh1_ZJ.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh1.BMP", 100, 100, True, False)
                End If

            ElseIf nMuFangSide = 1 Then
                If nMark_GuiFan = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHgh5_ZJ.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHgh5.BMP", 100, 100, True, False)
                End If

            ElseIf nMuFangSide = 2 Then
                If nMark_GuiFan = 4 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabWK1.BMP", 100, 100, True, False)  ' WK
                ElseIf nMark_GuiFan = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHgh6_ZJ.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHgh6.BMP", 100, 100, True, False)
                End If
            End If

            SetDefault(False)
            .InsertString("图1  楼板支撑架立面简图", False)
            .InsertLineString("", False)

            SetDefault(False)
            .InsertLineString("", False)

            SetDefault(False)
            WriteSpace(32, False)
            ' Figure 2 is the same bitmap for every standard and layout.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh2.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertString("图2  楼板支撑架荷载计算单元", False)
            .InsertLineString("", False)


            SetDefault(False)
            ' This branch runs for standard 3, or for any standard whenever nMark_nTypeYG is 1. It
            ' is tested before the standard-6 and standard-7 branches, so a file produced with
            ' nMark_nTypeYG = 1 under standard 6 or 7 must carry the layout this branch expects.
            ' Standards 0, 1, 2, 4 and 5 with any other nMark_nTypeYG, and standards 8 and 9, read
            ' nothing here.
            If nMark_GuiFan = 3 Or nMark_nTypeYG = 1 Then
                Input(nFileNum, fMianBanThinck)
                Input(nFileNum, fMianBanKangWan)
                Input(nFileNum, fMianBanE)
                Input(nFileNum, fMianBanJianQiang)
                Input(nFileNum, fWakouJianQiang)
                Input(nFileNum, fWakouKangWan)
                Input(nFileNum, fWakouE)
                Input(nFileNum, fSteelJianQiang)
                ' Inside this branch only standard 0 cites the coupler code together with the
                ' formwork code. Every other standard that reaches this branch, including 6 or 7
                ' when nMark_nTypeYG is 1, prints the formwork-code clause instead.
                If nMark_GuiFan = 0 Then
                    .InsertString("按照扣件新规范中规定并参照模板规范，确定荷载组合分项系数如下：", False)
                Else
                    .InsertString("按照模板规范4.3.1条规定确定荷载组合分项系数如下：", False)
                End If
                .InsertLineString("", False)
                .InsertString("由可变荷载效应控制的组合S=", False)
                ' Both combination lines are built from file values, and their results (fWakouE
                ' and fSteelJianQiang) are read, not calculated here. The printed equation is only
                ' as consistent as the arithmetic done by whatever wrote the file. The layout is
                ' 1.2×(a×b+c)+d×e = fWakouE, then 1.35×g×b+0.7×d×e = fSteelJianQiang.
                .InsertString("1.2×(" & Format(fMianBanThinck, "###0.00") & "×", False)
                .InsertString(Format(fMianBanKangWan, "###0.00") & "+", False)
                .InsertString(Format(fMianBanE, "###0.00") & ")+", False)
                .InsertString(Format(fMianBanJianQiang, "###0.00") & "×", False)
                .InsertString(Format(fWakouJianQiang + nMuBanLiveZeroByChange, "###0.00") & "=", False)
                .InsertString(Format(fWakouE, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                .InsertString("由永久荷载效应控制的组合S=", False)
                .InsertString("1.35×" & Format(fWakouKangWan, "###0.00") & "×", False)
                .InsertString(Format(fMianBanKangWan, "###0.00") & "+", False)
                .InsertString("0.7×" & Format(fMianBanJianQiang, "###0.00") & "×", False)
                .InsertString(Format(fWakouJianQiang + nMuBanLiveZeroByChange, "###0.00") & "=", False)
                .InsertString(Format(fSteelJianQiang, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                ' The larger combination decides which factors are stated, and a tie goes to the
                ' permanent-load case. For example, with fWakouE 10.200 and fSteelJianQiang 9.800
                ' the text gives factors 1.2 and d. With the values reversed it gives 1.35 and
                ' 0.7×d, and for d = 1.40 the product prints as 0.98.
                If fWakouE > fSteelJianQiang Then
                    .InsertString("由于可变荷载效应控制的组合S最大，永久荷载分项系数取1.2，", False)
                    .InsertString("可变荷载分项系数取" & Format(fMianBanJianQiang, "###0.00") & "", False)
                    .InsertLineString("", False)
                Else
                    .InsertString("由于永久荷载效应控制的组合S最大，永久荷载分项系数取1.35，", False)
                    .InsertString("可变荷载分项系数取0.7×" & Format(fMianBanJianQiang, "###0.00") & "", False)
                    .InsertString("=" & Format(0.7 * fMianBanJianQiang, "###0.00") & "", False)
                    .InsertLineString("", False)
                End If

            ElseIf nMark_GuiFan = 6 Then
                ' Standard 6 reads the same eight fields as the branch above but prints only two
                ' effects: S1 = 1.35×(a×b+c) and S2 = d×e. The seventh field, fWakouKangWan, is
                ' read and not shown.
                Input(nFileNum, fMianBanThinck)
                Input(nFileNum, fMianBanKangWan)
                Input(nFileNum, fMianBanE)
                Input(nFileNum, fMianBanJianQiang)
                Input(nFileNum, fWakouJianQiang)
                Input(nFileNum, fWakouKangWan)
                Input(nFileNum, fWakouE)
                Input(nFileNum, fSteelJianQiang)

                .InsertString("按照临时支撑结构规范规定确定荷载组合分项系数如下：", False)
                .InsertLineString("", False)

                .InsertString("永久荷载效应S1=", False)
                .InsertString("1.35×(" & Format(fMianBanThinck, "###0.00") & "×", False)
                .InsertString(Format(fMianBanKangWan, "###0.00") & "+", False)
                .InsertString(Format(fMianBanE, "###0.00") & ") = ", False)
                .InsertString(Format(fWakouE, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                .InsertString("可变荷载效应S2=", False)
                .InsertString(Format(fMianBanJianQiang, "###0.00") & "×", False)
                .InsertString(Format(fWakouJianQiang, "###0.00") & "=", False)
                .InsertString(Format(fSteelJianQiang, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                If fWakouE > fSteelJianQiang Then
                    .InsertString("由于永久荷载效应控制的组合S最大，永久荷载分项系数取1.35，", False)
                    .InsertString("可变荷载分项系数取" & Format(fMianBanJianQiang, "###0.00") & "", False)
                    .InsertLineString("", False)
                Else
                    .InsertString("由于可变荷载效应控制的组合S最大，永久荷载分项系数取1.2，", False)
                    .InsertString("可变荷载分项系数取" & Format(fMianBanJianQiang, "###0.00") & "", False)
                    .InsertLineString("", False)
                End If
            ElseIf nMark_GuiFan = 7 Then
                ' Standard 7 repeats the layout and comparison of the standard-3 branch. It
                ' differs only in the clause it cites and in breaking the conclusion sentence
                ' after its first phrase.
                Input(nFileNum, fMianBanThinck)
                Input(nFileNum, fMianBanKangWan)
                Input(nFileNum, fMianBanE)
                Input(nFileNum, fMianBanJianQiang)
                Input(nFileNum, fWakouJianQiang)
                Input(nFileNum, fWakouKangWan)
                Input(nFileNum, fWakouE)
                Input(nFileNum, fSteelJianQiang)

                .InsertString("按照GB51210规范6.1.11条规定确定荷载组合分项系数如下：", False)
                .InsertLineString("", False)
                .InsertString("由可变荷载效应控制的组合S=", False)
                .InsertString("1.2×(" & Format(fMianBanThinck, "###0.00") & "×", False)
                .InsertString(Format(fMianBanKangWan, "###0.00") & "+", False)
                .InsertString(Format(fMianBanE, "###0.00") & ")+", False)
                .InsertString(Format(fMianBanJianQiang, "###0.00") & "×", False)
                .InsertString(Format(fWakouJianQiang, "###0.00") & "=", False)
                .InsertString(Format(fWakouE, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                .InsertString("由永久荷载效应控制的组合S=", False)
                .InsertString("1.35×" & Format(fWakouKangWan, "###0.00") & "×", False)
                .InsertString(Format(fMianBanKangWan, "###0.00") & "+", False)
                .InsertString("0.7×" & Format(fMianBanJianQiang, "###0.00") & "×", False)
                .InsertString(Format(fWakouJianQiang, "###0.00") & "=", False)
                .InsertString(Format(fSteelJianQiang, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                If fWakouE > fSteelJianQiang Then
                    .InsertLineString("由于可变荷载效应控制的组合S最大，", False)
                    .InsertString("永久荷载分项系数取1.2，可变荷载分项系数取" & Format(fMianBanJianQiang, "###0.00") & "", False)
                    .InsertLineString("", False)
                Else
                    .InsertLineString("由于永久荷载效应控制的组合S最大，", False)
                    .InsertString("永久荷载分项系数取1.35，可变荷载分项系数取0.7×" & Format(fMianBanJianQiang, "###0.00") & "", False)
                    .InsertString("=" & Format(0.7 * fMianBanJianQiang, "###0.00") & "", False)
                    .InsertLineString("", False)
                End If
            ElseIf nMark_GuiFan = 8 Then
                ' Standards 8 and 9 state fixed factors of 1.3 and 1.5, and no factor fields are
                ' stored in the file for them.
                .InsertString("按照GB50068规范规定，荷载分项系数如下：", False)
                .InsertLineString("", False)
                .InsertString("永久荷载分项系数取1.3，可变荷载分项系数取1.5", False)
                .InsertLineString("", False)
            ElseIf nMark_GuiFan = 9 Then
                .InsertString("按照T/CECS699规范规定，荷载分项系数如下：", False)
                .InsertLineString("", False)
                .InsertString("永久荷载分项系数取1.3，可变荷载分项系数取1.5", False)
                .InsertLineString("", False)
            End If


            ' The steel tube type is the last field this method reads. Anything after it in the
            ' file is left for the next reader.
            Input(nFileNum, nSteelType)
            .InsertString("采用的钢管类型为", False)
            ' InsertLaDing is placed between the label and the size text, so whatever it inserts
            ' appears directly in front of the dimensions.
            PowerBmp.InsertLaDing(strPath, 5, False)

            ' Codes 0–19 map to outer diameter × wall thickness in mm. Codes 0–7 end the sentence
            ' with "。" and codes 8–19 end it with "，". Any other code prints no size, and the
            ' label is left followed only by the InsertLaDing content.
            If nSteelType = 0 Then
                .InsertString("48×3.5。", False)
            ElseIf nSteelType = 1 Then
                .InsertString("48×3.25。", False)
            ElseIf nSteelType = 2 Then
                .InsertString("48×3.2。", False)
            ElseIf nSteelType = 3 Then
                .InsertString("48×3.0。", False)
            ElseIf nSteelType = 4 Then
                .InsertString("51×3.0。", False)
            ElseIf nSteelType = 5 Then
                .InsertString("48×2.9。", False)
            ElseIf nSteelType = 6 Then
                .InsertString("48×2.8。", False)
            ElseIf nSteelType = 7 Then
                .InsertString("48.3×3.6。", False)
            ElseIf nSteelType = 8 Then
                .InsertString("48×2.7，", False)
            ElseIf nSteelType = 9 Then
                .InsertString("48×2.6，", False)
            ElseIf nSteelType = 10 Then
                .InsertString("48×2.5，", False)
            ElseIf nSteelType = 11 Then
                .InsertString("48.3×3.5，", False)
            ElseIf nSteelType = 12 Then
                .InsertString("48.3×3.25，", False)
            ElseIf nSteelType = 13 Then
                .InsertString("48.3×3.2，", False)
            ElseIf nSteelType = 14 Then
                .InsertString("48.3×3.0，", False)
            ElseIf nSteelType = 15 Then
                .InsertString("48.3×2.9，", False)
            ElseIf nSteelType = 16 Then
                .InsertString("48.3×2.8，", False)
            ElseIf nSteelType = 17 Then
                .InsertString("48.3×2.7，", False)
            ElseIf nSteelType = 18 Then
                .InsertString("48.3×2.6，", False)
            ElseIf nSteelType = 19 Then
                .InsertString("48.3×2.5，", False)
            End If
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' The section-property formulas are printed as text for every tube type; no moment of
            ' inertia or section modulus is calculated in this method.
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        End With
    End Sub

End Class
