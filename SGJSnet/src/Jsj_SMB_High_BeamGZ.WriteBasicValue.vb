' Writes the basic-parameter section of a formwork support calculation report. It reads values in
' a fixed order from the open file nFileNum with Input and LineInput, and writes formatted text
' and pictures into frmTestMyControl.MyRechTxt1. Shared flags choose the path: nMark_GuiFan picks
' the list of cited standards and the load-combination text, nMark_SB picks the slab support, full
' scaffold or beam formwork branch, and flags read from the file (k, nBandQType, nJD_BeamL) pick
' sub-blocks. Because reads are positional, each branch must consume exactly the fields the file
' holds at that point, in the same order, even when a value is never printed.
Imports BaseUI
Imports DevExpress.Utils.Paint
Imports DevExpress.Utils
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraTreeList
Imports DevExpress.Tutorials
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTreeList.Nodes.Operations
Imports Tx.Windows
Imports Tx.Windows.TXTextControl
Imports TXTextControl
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.SQLite

Imports SGJSnet.Basic


Partial Public Class Jsj_SMB_High_BeamGZ
    Inherits ClsBK


    ''' <summary>
    ''' nFileNum must already be open for sequential input and positioned at the start of this
    ''' block. strPath and strWork are joined directly to names such as "BMP\SlabHigh1.BMP" and
    ''' "yCAL_BEAM_H.WMF", so each must end with a path separator. On return the file sits just
    ''' after the pipe type index, which is the last field read on every path.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String,
                                ByVal strWork As String)
        '****************************************************************************
        '功能描述:完成基本参数的输入
        'nFileNum:表示要打开的文件I.D.
        '****************************************************************************
        Dim h1 As Single, s1 As Single
        ' Holds the steel strength reduction factor. It is only printed, never stored in a shared
        ' field.
        Dim fYanShen As Single
        ' Scratch string reused for several reads. Its first read exists only to advance the file.
        Dim strNote As String = ""

        '如果同时是梁板公用立杆
        h1 = Val(getdata(FindValue("扣式板底横距", "")))     '模板支架梁板公用立杆横向计算间距(m)
        ' h1 and s1 come from the stored parameter set by label, not from nFileNum. Val turns
        ' non-numeric text into 0, so a missing entry prints as "0.00" in the beam branch, the
        ' only place these two are used.
        s1 = Val(getdata(FindValue("扣式板底纵距", "")))     '模板支架梁板公用立杆纵向计算间距(m)


        '============================================================================
        Input(nFileNum, strNote)
        ' The order of the insert calls below is the order of the text in the report, so moving an
        ' output call moves that text. Moving an Input call instead changes which field each
        ' variable receives.
        With frmTestMyControl.MyRechTxt1

            '----------------------------------------------------------------------------
            .InsertLineString("", False)
            '输出计算荷载效应控制的永久荷载系数和可变荷载
            Input(nFileNum, fDeadL_XiShu)
            Input(nFileNum, fLiveL_XiShu)

            '---输入钢材强度----
            Input(nFileNum, fSteelT_Strength)
            '=========================================
            gfDeadL_XiShu = fDeadL_XiShu
            gfLiveL_XiShu = fLiveL_XiShu

            ' Values 0 to 9 each have a branch; any other value writes no standards heading or
            ' list at all. Every branch writes the heading through SetHead_2 and then calls
            ' SetDefault before the entries.
            If nMark_GuiFan = 0 Then
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                '--------------
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
                ' The GB55023 entry goes through WriteZWL with True rather than through
                ' InsertLineString like its neighbours. Keep the same call when adding this entry
                ' to a new branch so it is written the same way everywhere.
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
            ElseIf nMark_GuiFan = 1 Then  '--主规范: 上海市工程建设规范 DG/TJ08-16-2011
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                '--------------
                .InsertLineString("上海市工程建设规范《钢管扣件式模板垂直支撑系统安全技术规程》(DG/TJ08-16-2011)。", False)
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
            ElseIf nMark_GuiFan = 2 Then  '--主规范: 浙江省工程建设标准 DB33/1035-2018
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                '--------------
                .InsertLineString("浙江省工程建设标准《建筑施工扣件式钢管模板支架技术规程》DB33/1035-2018", False)
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《混凝土结构工程施工规范》GB 50666-2011", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
                ' Branch 2 is the only one that ends its list with an explanatory note line.
                .InsertLineString("特别说明：浙江省标不符合最新国标的部分暂按国标编制。", False)
            ElseIf nMark_GuiFan = 3 Then  '--主规范: 《建筑施工模板安全技术规范》JGJ 162-2008
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                '--------------
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                '--------------
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
            ElseIf nMark_GuiFan = 4 Then  '--主规范: 《建筑施工碗扣式钢管脚手架安全技术规范》

                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                '--------------
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2008", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)

            ElseIf nMark_GuiFan = 5 Then
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                '--------------
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《混凝土结构工程施工规范》GB 50666-2011", False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ 130-2011", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
            ElseIf nMark_GuiFan = 6 Then  '--主规范: <<建筑施工临时支撑结构技术规范>>(JGJ300-2013)
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                '--------------
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《建筑施工临时支撑结构技术规范》JGJ 300-2013", False)
                .InsertLineString("《混凝土结构工程施工规范》GB 50666-2011", False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ 130-2011", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
            ElseIf nMark_GuiFan = 7 Then  '--主规范: 《建筑施工脚手架安全技术统一标准》(GB51210-2016)

                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                '--------------
                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ 130-2011", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ164-2008", False)
            ElseIf nMark_GuiFan = 8 Then
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                ' Branch 8 builds its first three entries from codes through yGuifan instead of
                ' literal titles, so their text depends on that lookup.
                WriteZWL(yGuifan("GB55023", False), True, False)
                WriteZWL(yGuifan("GB55006", False), True, False)
                WriteZWL(yGuifan("GB55005", False), True, False)
                .InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ164-2008", False)
            ElseIf nMark_GuiFan = 9 Then
                SetHead_2(False)
                .InsertLineString("依据规范:", False)
                SetDefault(False)
                ' In branches 0, 1, 2 and 9 one title precedes the GB55023 entry; in branches 3 to
                ' 8 GB55023 comes first.
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术标准》T/CECS699-2020", False)

                WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ164-2008", False)
            End If


            ' The parameter paragraph starts the same way for every standard, including values
            ' that wrote no standards list.
            SetHead_2(False)
            .InsertLineString("计算参数:", False)
            SetDefault(False)

            '--输入折减系数----
            Input(nFileNum, fYanShen)
            ' "###0.0" keeps one decimal, so 205 prints as "205.0". The "2" passed to WriteUpNote
            ' follows the unit text here, as it does after each N/mm and kN/m below.
            .InsertString("钢管强度为" & Format(fSteelT_Strength, "###0.0") & " N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，钢管强度折减系数取" & Format(fYanShen, "###0.00") & "。", False)
            .InsertLineString("", False)

            '输入架体搭设高度
            Dim nJiaTiH As Single
            ' Printed with two decimals, so 8.5 becomes "8.50m，". The value is not kept after this
            ' point.
            Input(nFileNum, nJiaTiH)
            .InsertString("架体搭设高度为" & Format(nJiaTiH, "###0.00") & "m，", False)
            .InsertLineString("", False)

            ' nMark_SB 1 and 2 share the spacing, foundation, fastener and picture blocks. Any
            ' other value takes the beam formwork branch at Else.
            If nMark_SB = 1 Or nMark_SB = 2 Then


                Dim k As Integer
                Dim f As Single
                ' k is read before the three spacings and is never printed. Later it decides
                ' whether the inner keel text and an extra note are written and which picture is
                ' inserted.
                Input(nFileNum, k)
                ' f is reused for longitudinal spacing, transverse spacing and step, in that
                ' order. Each value is printed before the next read overwrites it.
                Input(nFileNum, f)
                .InsertString("立杆的纵距 b=" & Format(f, "###0.00") & "m，", False)


                Input(nFileNum, f)
                .InsertString("立杆的横距 l=" & Format(f, "###0.00") & "m，", False)


                Input(nFileNum, f)
                .InsertString("立杆的步距 h=" & Format(f, "###0.00") & "m。", False)

                .InsertLineString("", False)

                ' Only nMark_SB = 1 reads panel, keel and load data here. nMark_SB = 2 reads one
                ' extra spacing value and then a different set of four loads.
                If nMark_SB = 1 Then

                    '输入相关材料信息
                    '板底模板<p42>:
                    Dim sh As Single
                    Dim sf1 As Single
                    Dim sf2 As Single
                    Dim se As Single
                    ' sh, sf1, sf2 and se are reused three times. Here they hold panel thickness,
                    ' shear strength, bending strength and modulus. At the keel reads sh, sf1 and
                    ' sf2 hold keel shear, bending and modulus, and at the load reads all four
                    ' hold loads.
                    Input(nFileNum, sh)     '板底模板厚度
                    Input(nFileNum, sf1)
                    Input(nFileNum, sf2)
                    Input(nFileNum, se)
                    .InsertString("面板厚度" & Format(sh, "###0.00") & "mm，剪切强度",
                                     False)
                    .InsertString(Format(sf1, "###0.00") & "N/mm",
                                     False)
                    WriteUpNote("2", False)

                    .InsertString("，抗弯强度" & Format(sf2, "###0.00") & "N/mm",
                                     False)
                    WriteUpNote("2", False)

                    .InsertString("，弹性模量" & Format(se, "###0.00") & "N/mm",
                                     False)
                    WriteUpNote("2", False)

                    .InsertString("。", False)

                    .InsertLineString("", False)


                    Dim strZhu_FLiang As String = Nothing
                    Dim n_Zhu_ZhuLiang As Integer
                    Dim nZhuJianJu As Integer
                    Dim nDouFJ_H As Integer                '该工况使用

                    ' These seven reads run for every k, even k = 1 when the keel text is skipped,
                    ' so the file position afterwards does not depend on k. n_Zhu_ZhuLiang is read
                    ' only to move past its field.
                    Input(nFileNum, n_Zhu_ZhuLiang)
                    Input(nFileNum, strZhu_FLiang)
                    Input(nFileNum, nDouFJ_H)
                    Input(nFileNum, nZhuJianJu)
                    Input(nFileNum, sh)    '内龙骨
                    Input(nFileNum, sf1)
                    Input(nFileNum, sf2)

                    '---------------->>>>>>>>>> 2012-01-31
                    If k <> 1 Then
                        ' nZhuJianJu is an Integer formatted with "###0.00", so 300 appears as
                        ' "300.00mm".
                        .InsertLineString("内龙骨采用" & strZhu_FLiang & "，间距" & Format(nZhuJianJu, "###0.00") & "mm，", False)
                        If nDouFJ_H = 100 Then

                            .InsertString("木方剪切强度", False)
                            .InsertString(Format(sh, "###0.00") & "N/mm",
                                             False)
                            WriteUpNote("2", False)


                            .InsertString("，抗弯强度" & Format(sf1, "###0.00") & "N/mm",
                                             False)
                            WriteUpNote("2", False)

                            .InsertString("，弹性模量" & Format(sf2, "###0.00") & "N/mm",
                                             False)
                            WriteUpNote("2", False)

                            .InsertString("。", False)
                            .InsertLineString("", False)

                        End If
                        '----------------------------------------------


                        .InsertLineString("", False)

                    End If
                    '<<<<<<<<<<---------------2012-01-31

                    '-----------------2012-02-03---->>>>>>>>
                    If k = 2 Then
                        ' For k = 2 only, one extra field is read and printed with a full stop. A
                        ' file written for k = 2 therefore carries one more field here than one
                        ' for k = 0 or 1.
                        Input(nFileNum, strNote)
                        .InsertString(strNote & "。", False)
                        .InsertLineString("", False)
                    End If
                    '<<<<<<<<<------------------------


                    '输入其它荷载
                    Input(nFileNum, sh)    '模板自重
                    Input(nFileNum, sf1)    '钢筋混凝土自重
                    Input(nFileNum, sf2)    '振捣混凝土荷载标准值
                    Input(nFileNum, se)    '施工均布荷载标准值


                    .InsertString("模板自重" & Format(sh, "###0.00") & "kN/m",
                                     False)
                    WriteUpNote("2", False)


                    ' The concrete weight is the only load here followed by "3" instead of "2",
                    ' matching a weight per unit volume.
                    .InsertString("，混凝土钢筋自重" & Format(sf1, "###0.00") & "kN/m",
                                     False)
                    WriteUpNote("3", False)
                    .InsertLineString("。", False)


                    ' Under nMark_GuiFan = 6 the vibration entry and its trailing comma are left
                    ' out, although sf2 was still read above. A zero or negative value prints a
                    ' sentence saying the load is not considered instead of the number.
                    If nMark_GuiFan <> 6 Then
                        If sf2 > 0 Then
                            .InsertString("振捣混凝土荷载标准值" & Format(sf2, "###0.00") & "kN/m",
                                             False)
                            WriteUpNote("2", False)
                        Else
                            .InsertString("此计算不考虑振捣混凝土荷载", False)
                        End If
                        .InsertString("，", False)
                    End If

                    ' The construction load follows the same rule regardless of standard. A value
                    ' of 2.5 prints as "2.50kN/m", while 0 prints the not-considered sentence.
                    If se > 0 Then
                        .InsertString("施工均布荷载标准值" & Format(se, "###0.00") & "kN/m",
                                         False)
                        WriteUpNote("2", False)
                    Else
                        .InsertString("此计算不考虑施工均布荷载", False)

                    End If
                    .InsertLineString("。", False)

                ElseIf nMark_SB = 2 Then    '当为模板支撑架时


                    Dim q As Single
                    Dim s7 As Single
                    Dim se As Single
                    Dim sLive As Single

                    ' In this branch f is read once more and not printed. The read keeps the four
                    ' load fields that follow in step with the file.
                    Input(nFileNum, f)        '纵距
                    '输入其它荷载
                    Input(nFileNum, q)         '脚手板自重
                    Input(nFileNum, s7)        '栏杆自重
                    Input(nFileNum, se)      '材料最大堆放荷载
                    Input(nFileNum, sLive)    '施工活荷载


                    .InsertString("脚手板自重" & Format(q, "###0.00") & "kN/m",
                                     False)
                    WriteUpNote("2", False)

                    .InsertString("，栏杆自重" & Format(s7, "###0.00") & "kN/m",
                                     False)

                    .InsertString("，材料最大堆放荷载" & Format(se, "###0.00") & "kN/m",
                                     False)
                    WriteUpNote("2", False)

                    .InsertString("，施工活荷载" & Format(sLive, "###0.00") & "kN/m",
                                     False)
                    WriteUpNote("2", False)

                    .InsertString("。",
                                     False)

                    .InsertLineString("", False)
                End If
                '地基承载力特征值
                Dim nDiJi_Type As Integer
                Dim fDiJi_ChengZai As Single
                Dim fDiJi_MianJi As Single
                Dim fDiJi_XiShu As Single

                ' The four foundation fields are always read, but only nDiJi_Type = 1 prints them.
                ' Bearing capacity uses "###0", so 120.6 prints as "121", and the area uses three
                ' decimals.
                Input(nFileNum, nDiJi_Type)
                Input(nFileNum, fDiJi_ChengZai)
                Input(nFileNum, fDiJi_MianJi)
                Input(nFileNum, fDiJi_XiShu)

                If nDiJi_Type = 1 Then

                    .InsertString("地基承载力特征值" & Format(fDiJi_ChengZai, "###0") & "kN/m",
                                     False)
                    WriteUpNote("2", False)

                    .InsertString("，基础底面扩展面积" & Format(fDiJi_MianJi, "###0.000") & "m",
                                     False)
                    WriteUpNote("2", False)

                    .InsertString("，地基承载力调整系数" & Format(fDiJi_XiShu, "###0.00") & "。",
                                     False)
                    .InsertLineString("", False)

                End If


                Dim nInput As Single
                ' Read for both nMark_SB values but printed only for 1, so the field must exist in
                ' the file either way.
                Input(nFileNum, nInput)

                If nMark_SB = 1 Then
                    .InsertString("扣件计算折减系数取" & Format(nInput, "###0.00") & "。", False)
                    .InsertLineString("", False)
                End If


                '图像
                .InsertLineString("", False)
                SetDefault(False)


                ' Each picture in this section is preceded by WriteSpace(32, False) and followed
                ' by SetDefault and a caption line.
                WriteSpace(32, False)

                ' For nMark_SB = 1, k values 0, 1 and 2 choose SlabHigh1, SlabHgh5 or SlabHgh6.
                ' Each uses its "_ZJ" variant when nMark_GuiFan = 2, and k = 2 uses SlabWK1 when
                ' nMark_GuiFan = 4. Any other k inserts no picture, and nMark_SB = 2 always uses
                ' SlabHigh3. For example, k = 2 with nMark_GuiFan = 4 gives SlabWK1.BMP.
                If nMark_SB = 1 Then
                    If k = 0 Then

                        If nMark_GuiFan = 2 Then
                            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh1_ZJ.BMP", 100, 100, True, False)
                        Else
                            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh1.BMP", 100, 100, True, False)
                        End If
                    ElseIf k = 1 Then
                        If nMark_GuiFan = 2 Then
                            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHgh5_ZJ.BMP", 100, 100, True, False)
                        Else
                            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHgh5.BMP", 100, 100, True, False)
                        End If
                    ElseIf k = 2 Then
                        If nMark_GuiFan = 4 Then
                            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabWK1.BMP", 100, 100, True, False)
                        ElseIf nMark_GuiFan = 2 Then
                            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHgh6_ZJ.BMP", 100, 100, True, False)
                        Else
                            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHgh6.BMP", 100, 100, True, False)
                        End If

                    End If
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\SlabHigh3.BMP", 100, 100, True, False)
                End If


                SetDefault(False)

                If nMark_SB = 1 Then
                    ' Captions depend only on nMark_SB, not on k or on the standard.
                    .InsertString("                  图  楼板支撑架立面简图", False)
                Else
                    .InsertString("                  图  满堂架立面简图", False)
                End If

                .InsertLineString("", False)


                SetDefault(False)
                .InsertLineString("", False)
                SetDefault(False)

                WriteSpace(32, False)

                ' The second picture is the same file for both nMark_SB values; only the caption
                ' below differs.
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\SlabHigh2.BMP", 100, 100, True, False)


                SetDefault(False)

                If nMark_SB = 1 Then
                    .InsertString("                  图  楼板支撑架立杆稳定性荷载计算单元",
                                  False)
                Else
                    .InsertString("                  图  满堂架立杆稳定性荷载计算单元",
                                  False)

                End If
                .InsertLineString("", False)

                SetDefault(False)
                ' These eight fields exist in the file only under this exact test: nMark_GuiFan =
                ' 3, or nMark_GuiFan = 0 with nMark_nTypeYG = 1 and nMark_SB = 1. nMark_GuiFan = 6
                ' reads its own eight fields below, and every other case reads none here.
                If nMark_GuiFan = 3 Or (nMark_GuiFan = 0 And nMark_nTypeYG = 1 And nMark_SB = 1) Then
                    '输入荷载效应组合分项系数
                    Dim sB1 As Single, sB2 As Single, sB3 As Single, sB4 As Single, sB5 As Single, sB6 As Single, sB7 As Single, sB8 As Single

                    ' sB7 and sB8 are the two combination results as stored in the file. Nothing
                    ' is computed from them here; the lines below print the operands and the
                    ' results side by side.
                    Input(nFileNum, sB1)
                    Input(nFileNum, sB2)
                    Input(nFileNum, sB3)    '计算系数
                    Input(nFileNum, sB4)    '计算系数
                    Input(nFileNum, sB5)    '计算系数
                    Input(nFileNum, sB6)    '计算系数
                    Input(nFileNum, sB7)    '计算系数
                    Input(nFileNum, sB8)    '计算组合值

                    If nMark_GuiFan = 0 Then
                        .InsertString("按照扣件新规范中规定并参照模板规范，确定荷载组合分项系数如下：", False)
                    Else
                        .InsertString("按照模板规范4.3.1条规定确定荷载组合分项系数如下：", False)
                    End If

                    .InsertLineString("", False)
                    ' Printed form is "1.2×(sB1×sB2+sB3)+sB4×sB5=sB7". With sB1 = 1, sB2 = 0.5,
                    ' sB3 = 3, sB4 = 1.4 and sB5 = 2 it reads "1.2×(1.00×0.50+3.00)+1.40×2.00=",
                    ' followed by sB7 to three decimals.
                    .InsertString("由可变荷载效应控制的组合S=", False)
                    .InsertString("1.2×(" & Format(sB1, "###0.00") & "×", False)
                    .InsertString(Format(sB2, "###0.00") & "+", False)
                    .InsertString(Format(sB3, "###0.00") & ")+", False)
                    .InsertString(Format(sB4, "###0.00") & "×", False)
                    .InsertString(Format(sB5, "###0.00") & "=", False)
                    .InsertString(Format(sB7, "###0.000") & "kN/m", False)
                    WriteUpNote("2", False)

                    .InsertLineString("", False)
                    ' Second form is "1.35×sB6×sB2+0.7×sB4×sB5=sB8". sB1 and sB3 do not appear in
                    ' it.
                    .InsertString("由永久荷载效应控制的组合S=", False)
                    .InsertString("1.35×" & Format(sB6, "###0.00") & "×", False)
                    .InsertString(Format(sB2, "###0.00") & "+", False)
                    .InsertString("0.7×" & Format(sB4, "###0.00") & "×", False)
                    .InsertString(Format(sB5, "###0.00") & "=", False)
                    .InsertString(Format(sB8, "###0.000") & "kN/m", False)
                    WriteUpNote("2", False)
                    .InsertLineString("", False)
                    ' The larger stored result picks the text, and a tie goes to Else. Only the
                    ' Else text computes a value here: with sB4 = 1.4 it prints "0.7×1.40=0.98".
                    If sB7 > sB8 Then
                        .InsertString("由于可变荷载效应控制的组合S最大，永久荷载分项系数取1.2，", False)
                        .InsertString("可变荷载分项系数取" & Format(sB4, "###0.00"), False)
                        .InsertLineString("", False)
                    Else
                        .InsertString("由于永久荷载效应控制的组合S最大，永久荷载分项系数取1.35，", False)
                        .InsertString("可变荷载分项系数取0.7×" & Format(sB4, "###0.00"), False)
                        .InsertString("=" & Format(0.7 * sB4, "###0.00"), False)
                        .InsertLineString("", False)
                    End If
                ElseIf nMark_GuiFan = 6 Then
                    '输入荷载效应组合分项系数
                    Dim sB1 As Single, sB2 As Single, sB3 As Single, sB4 As Single, sB5 As Single, sB6 As Single, sB7 As Single, sB8 As Single

                    Input(nFileNum, sB1)
                    Input(nFileNum, sB2)
                    Input(nFileNum, sB3)    '计算系数
                    Input(nFileNum, sB4)    '计算系数
                    Input(nFileNum, sB5)    '计算系数
                    Input(nFileNum, sB6)    '计算系数
                    Input(nFileNum, sB7)    '计算系数
                    Input(nFileNum, sB8)    '计算组合值
                    ' Under this standard the two lines are S1 = 1.35×(sB1×sB2+sB3) = sB7 and S2 =
                    ' sB4×sB5 = sB8. sB6 is read but not printed.
                    .InsertString("按照临时支撑结构规范规定确定荷载组合分项系数如下：", False)

                    .InsertLineString("", False)
                    .InsertString("永久荷载效应S1=", False)
                    .InsertString("1.35×(" & Format(sB1, "###0.00") & "×", False)
                    .InsertString(Format(sB2, "###0.00") & "+", False)
                    .InsertString(Format(sB3, "###0.00") & ") = ", False)
                    .InsertString(Format(sB7, "###0.000") & "kN/m", False)
                    WriteUpNote("2", False)

                    .InsertLineString("", False)
                    .InsertString("可变荷载效应S2=", False)
                    .InsertString(Format(sB4, "###0.00") & "×", False)
                    .InsertString(Format(sB5, "###0.00") & "=", False)
                    .InsertString(Format(sB8, "###0.000") & "kN/m", False)
                    WriteUpNote("2", False)

                    .InsertLineString("", False)

                    ' Here sB7 > sB8 picks the permanent-load text with 1.35, and the other case
                    ' picks 1.2. Both print sB4 unchanged without a 0.7 factor, and a tie goes to
                    ' Else.
                    If sB7 > sB8 Then
                        .InsertString("由于永久荷载效应控制的组合S最大，永久荷载分项系数取1.35，", False)
                        .InsertString("可变荷载分项系数取" & Format(sB4, "###0.00"), False)
                        .InsertLineString("", False)
                    Else
                        .InsertString("由于可变荷载效应控制的组合S最大，永久荷载分项系数取1.2，", False)
                        .InsertString("可变荷载分项系数取" & Format(sB4, "###0.00"), False)
                        .InsertLineString("", False)
                    End If
                End If

            Else  '当为梁模板扣件式支撑架时

                ' sB is reused for beam width, then span-direction spacing, then step; sD holds
                ' the depth. Width and depth use "###0", so 250.4 prints as "250".
                Dim sB As Single, sD As Single
                Input(nFileNum, sB)
                Input(nFileNum, sD)
                .InsertString("梁截面 B×D=" & Format(sB, "###0") & "mm×", False)
                .InsertString(Format(sD, "###0") & "mm，", False)

                Input(nFileNum, sB)
                .InsertString("梁底立杆的纵距(跨度方向) l=" & Format(sB, "###0.00") & "m，", False)
                Input(nFileNum, sB)
                .InsertString("立杆的步距 h=" & Format(sB, "###0.00") & "m，", False)
                .InsertLineString("", False)


                ' h1 and s1 were read at the top of the method from the shared parameter set, not
                ' from this file.
                .InsertString("梁板共用立杆的横距为" & Format(h1, "###0.00") & "m，", False)
                .InsertString("纵距为" & Format(s1, "###0.00") & "m",
                                 False)
                .InsertLineString("", False)

                Dim nLiGan As Integer
                Dim nBandQType As Integer

                Input(nFileNum, nLiGan)
                Input(nFileNum, nBandQType)
                ' The number of added poles is printed for nBandQType up to 4 and for 6, 7 and 8.
                ' For 5, and for 9 or more, it is read but not printed.
                If nBandQType <= 4 Or nBandQType = 6 Or nBandQType = 7 Or nBandQType = 8 Then
                    .InsertString("梁底增加" & Format(nLiGan, "#0") & "道承重立杆。", False)
                    .InsertLineString("", False)
                End If

                '输入相关材料信息
                '板底模板<p42>:
                Dim fmBeiheHoudu As Single
                Dim fmJianQieQiangDu As Single
                Dim fmWanQuQiangDu As Single
                Dim fmTanXingLiang As Single

                ' Panel data is read and printed for every nBandQType. The three strength
                ' variables are reused for the keel block below.
                Input(nFileNum, fmBeiheHoudu)     '板底模板厚度
                Input(nFileNum, fmJianQieQiangDu)
                Input(nFileNum, fmWanQuQiangDu)
                Input(nFileNum, fmTanXingLiang)
                .InsertString("面板厚度" & Format(fmBeiheHoudu, "###0.00") & "mm，剪切强度",
                                 False)
                .InsertString(Format(fmJianQieQiangDu, "###0.00") & "N/mm",
                                 False)
                WriteUpNote("2", False)

                .InsertString("，抗弯强度" & Format(fmWanQuQiangDu, "###0.00") & "N/mm",
                                 False)
                WriteUpNote("2", False)

                .InsertString("，弹性模量" & Format(fmTanXingLiang, "###0.00") & "N/mm",
                                 False)
                WriteUpNote("2", False)

                .InsertString("。", False)
                .InsertLineString("", False)

                Dim strSecBeam As String
                strSecBeam = ""
                ' The five keel fields exist in the file only when nBandQType is not 5. Reading
                ' into strSecBeam moves past the name field, but the printed name comes from the
                ' shared gstrSecondBeaamType.
                If nBandQType <> 5 Then
                    Dim nDouFJ_H As Integer                '该工况使用

                    Input(nFileNum, strSecBeam)    '输入内龙骨
                    Input(nFileNum, nDouFJ_H)
                    Input(nFileNum, fmJianQieQiangDu)
                    Input(nFileNum, fmWanQuQiangDu)
                    Input(nFileNum, fmTanXingLiang)

                    .InsertLineString("内龙骨采用" & gstrSecondBeaamType & "。", False)
                    ' Timber properties are always read in this block but printed only when
                    ' nDouFJ_H is exactly 100.
                    If nDouFJ_H = 100 Then
                        .InsertString("木方剪切强度", False)
                        .InsertString(Format(fmJianQieQiangDu, "###0.00") & "N/mm",
                                         False)
                        WriteUpNote("2", False)

                        .InsertString("，抗弯强度" & Format(fmWanQuQiangDu, "###0.00") & "N/mm",
                                         False)
                        WriteUpNote("2", False)

                        .InsertString("，弹性模量" & Format(fmTanXingLiang, "###0.00") & "N/mm",
                                         False)
                        WriteUpNote("2", False)
                        .InsertString("。", False)
                        .InsertLineString("", False)
                    End If
                End If

                ' This note is read and printed for every beam case, with no punctuation added
                ' after it.
                Input(nFileNum, strNote)

                .InsertString(strNote, False)
                .InsertLineString("", False)

                If nBandQType = 6 Or nBandQType = 7 Or nBandQType = 8 Or nBandQType = 9 Then
                    ' For nBandQType 6 to 9 one more field is read. As with the keel, the printed
                    ' name comes from gstrTuoLiangType rather than from the field just read.
                    Input(nFileNum, strNote) '托梁
                    .InsertString("顶托梁采用" & gstrTuoLiangType & "。", False)
                    .InsertLineString("", False)

                End If


                ' LineInput takes the rest of the line as one string, so a requirement containing
                ' commas stays whole; Input would stop at the first comma.
                strNote = LineInput(nFileNum)     '结构表面要求
                '输出结构表面要求
                .InsertString(strNote, False)

                .InsertLineString("", False)

                Dim fmZiZhong As Single
                Dim fmGangJinHNT As Single
                Dim fmZhenDao As Single
                Dim fmShiGong As Single

                Input(nFileNum, fmZiZhong)    '模板自重
                Input(nFileNum, fmGangJinHNT)    '钢筋混凝土自重
                Input(nFileNum, fmZhenDao)    '振捣混凝土荷载标准值
                Input(nFileNum, fmShiGong)    '施工均布荷载标准值


                .InsertString("模板自重" & Format(fmZiZhong, "###0.00") & "kN/m",
                                 False)
                WriteUpNote("2", False)


                .InsertString("，混凝土钢筋自重" & Format(fmGangJinHNT, "###0.00") & "kN/m",
                                 False)
                WriteUpNote("3", False)
                .InsertLineString("。", False)
                ' Printed for every standard except nMark_GuiFan = 6. Unlike the slab branch, a
                ' value of 0 is still printed as a number.
                If nMark_GuiFan <> 6 Then
                    .InsertString("振捣混凝土荷载标准值" & Format(fmZhenDao, "###0.00") & "kN/m",
                                     False)
                    WriteUpNote("2", False)
                End If

                ' Under nMark_GuiFan = 3 the construction load is not printed. Otherwise the
                ' printed value is fmShiGong minus the shared field fDuifang: 3.00 and 1.00 print
                ' "2.00kN/m", while 2.00 and 2.00 give 0 and print the not-considered text.
                If nMark_GuiFan <> 3 Then

                    '输出施工均布荷载标准值
                    If fmShiGong - fDuifang > 0 Then
                        .InsertString(",施工均布荷载标准值" & Format(fmShiGong - fDuifang, "###0.00") & "kN/m",
                                         False)
                        WriteUpNote("2", False)
                    Else
                        .InsertString(",此计算不考虑施工均布荷载", False)
                    End If
                End If

                ' When fDuifang is positive it gets its own entry for every standard, including 3
                ' where the construction load above is skipped.
                If fDuifang > 0 Then
                    .InsertString("，堆放荷载标准值" & Format(fDuifang, "###0.00") & "kN/m",
                                     False)
                    WriteUpNote("2", False)

                End If
                .InsertLineString("。", False)

                Dim nJD_BeamL As Integer
                Dim fmBanHoudu As Single
                Dim fmTemp As Single

                ' nJD_BeamL is reused for three flags read at different points. The first value is
                ' overwritten unused, the second switches the foundation text, and the third sets
                ' the load transfer mode. fmTemp is read only to move past its field.
                Input(nFileNum, nJD_BeamL)
                Input(nFileNum, fmBanHoudu)
                Input(nFileNum, fmTemp)
                ' Slab thickness is printed with two decimals through WriteS_U_D.
                WriteS_U_D("梁两侧的楼板厚度" & Format(fmBanHoudu, "###0.00") & "m。",
                                    True, False)

                Dim fDiJi_ChengZai As Single
                Dim fDiJi_MianJi As Single
                Dim fDiJi_XiShu As Single

                ' The same four foundation fields as in the slab branch, printed only when this
                ' flag is 1.
                Input(nFileNum, nJD_BeamL)
                Input(nFileNum, fDiJi_ChengZai)
                Input(nFileNum, fDiJi_MianJi)
                Input(nFileNum, fDiJi_XiShu)

                '输入内容：地基承载力，基础底面扩展面积，地基承载力调整系数。
                If nJD_BeamL = 1 Then
                    .InsertString("地基承载力特征值" & Format(fDiJi_ChengZai, "###0") & "kN/m",
                                     False)
                    WriteUpNote("2", False)

                    .InsertString("，基础底面扩展面积" & Format(fDiJi_MianJi, "###0.000") & "m",
                                     False)
                    WriteUpNote("2", False)

                    .InsertString("，地基承载力调整系数" & Format(fDiJi_XiShu, "###0.00") & "。",
                                     False)
                    .InsertLineString("", False)

                End If

                Dim nInput As Single
                ' In the beam branch the fastener factor is always printed.
                Input(nFileNum, nInput)    '输入扣件计算折减系数
                .InsertString("扣件计算折减系数取" & Format(nInput, "###0.00") & "。",
                                 False)
                .InsertLineString("", False)
                '====================================

                '图像


                '=========================================
                If Dir(strWork & "yCAL_BEAM_H.WMF") <> "" Then    '图片是否存在

                    WriteSpace(32, False)
                    PowerBmp.Pow_InsertBmpFile(strWork & "yCAL_BEAM_H.WMF", 100, 100, True, False)

                End If

                SetDefault(False)
                .InsertString("图1  梁模板支撑架立面简图", False)
                .InsertLineString("", False)

                '==================================================================
                SetDefault(False)

                ' Here nMark_GuiFan = 0 reads the combination block without the nMark_nTypeYG and
                ' nMark_SB test used in the slab branch. Standards 0, 3, 6 and 7 each read eight
                ' fields, while 8 and 9 read none.
                If nMark_GuiFan = 3 Or nMark_GuiFan = 0 Then
                    '输入荷载效应组合分项系数
                    Dim sB1 As Single, sB2 As Single, sB3 As Single, sB4 As Single, sB5 As Single, sB6 As Single, sB7 As Single, sB8 As Single

                    Input(nFileNum, sB1)
                    Input(nFileNum, sB2)
                    Input(nFileNum, sB3)    '计算系数
                    Input(nFileNum, sB4)    '计算系数
                    Input(nFileNum, sB5)    '计算系数
                    Input(nFileNum, sB6)    '计算系数
                    Input(nFileNum, sB7)    '计算系数
                    Input(nFileNum, sB8)    '计算组合值

                    .InsertString("按照模板规范4.3.1条规定确定荷载组合分项系数如下：", False)

                    .InsertLineString("", False)
                    .InsertString("由可变荷载效应控制的组合S=", False)
                    .InsertString("1.2×(" & Format(sB1, "###0.00") & "×", False)
                    .InsertString(Format(sB2, "###0.00") & "+", False)
                    .InsertString(Format(sB3, "###0.00") & ")+", False)
                    .InsertString(Format(sB4, "###0.00") & "×", False)
                    ' Adding 0.0F leaves sB5 unchanged, so the printed text matches the slab
                    ' branch layout.
                    .InsertString(Format(sB5 + 0.0F, "###0.00") & "=", False)
                    .InsertString(Format(sB7, "###0.000") & "kN/m", False)
                    WriteUpNote("2", False)

                    .InsertLineString("", False)
                    .InsertString("由永久荷载效应控制的组合S=", False)
                    .InsertString("1.35×" & Format(sB6, "###0.00") & "×", False)
                    .InsertString(Format(sB2, "###0.00") & "+", False)
                    .InsertString("0.7×" & Format(sB4, "###0.00") & "×", False)
                    .InsertString(Format(sB5 + 0.0F, "###0.00") & "=", False)
                    .InsertString(Format(sB8, "###0.000") & "kN/m", False)
                    WriteUpNote("2", False)
                    .InsertLineString("", False)
                    If sB7 > sB8 Then
                        .InsertString("由于可变荷载效应控制的组合S最大，永久荷载分项系数取1.2，", False)
                        .InsertString("可变荷载分项系数取" & Format(sB4, "###0.00"), False)
                        .InsertLineString("", False)
                    Else
                        .InsertString("由于永久荷载效应控制的组合S最大，永久荷载分项系数取1.35，", False)
                        .InsertString("可变荷载分项系数取0.7×" & Format(sB4, "###0.00"), False)
                        .InsertString("=" & Format(0.7 * sB4, "###0.00"), False)
                        .InsertLineString("", False)
                    End If

                ElseIf nMark_GuiFan = 6 Then
                    Dim sB1 As Single, sB2 As Single, sB3 As Single, sB4 As Single, sB5 As Single, sB6 As Single, sB7 As Single, sB8 As Single

                    Input(nFileNum, sB1)
                    Input(nFileNum, sB2)
                    Input(nFileNum, sB3)    '计算系数
                    Input(nFileNum, sB4)    '计算系数
                    Input(nFileNum, sB5)    '计算系数
                    Input(nFileNum, sB6)    '计算系数
                    Input(nFileNum, sB7)    '计算系数
                    Input(nFileNum, sB8)    '计算组合值

                    .InsertString("按照临时支撑结构规范规定确定荷载组合分项系数如下：", False)

                    .InsertLineString("", False)
                    .InsertString("永久荷载效应S1=", False)
                    .InsertString("1.35×(" & Format(sB1, "###0.00") & "×", False)
                    .InsertString(Format(sB2, "###0.00") & "+", False)
                    .InsertString(Format(sB3, "###0.00") & ") = ", False)
                    .InsertString(Format(sB7, "###0.000") & "kN/m", False)
                    WriteUpNote("2", False)

                    .InsertLineString("", False)
                    .InsertString("可变荷载效应S2=", False)
                    .InsertString(Format(sB4, "###0.00") & "×", False)
                    .InsertString(Format(sB5, "###0.00") & "=", False)
                    .InsertString(Format(sB8, "###0.000") & "kN/m", False)
                    WriteUpNote("2", False)

                    .InsertLineString("", False)

                    If sB7 > sB8 Then
                        .InsertString("由于永久荷载效应控制的组合S最大，永久荷载分项系数取1.35，", False)
                        .InsertString("可变荷载分项系数取" & Format(sB4, "###0.00"), False)
                        .InsertLineString("", False)
                    Else
                        .InsertString("由于可变荷载效应控制的组合S最大，永久荷载分项系数取1.2，", False)
                        .InsertString("可变荷载分项系数取" & Format(sB4, "###0.00"), False)
                        .InsertLineString("", False)
                    End If
                ElseIf nMark_GuiFan = 7 Then
                    '输入荷载效应组合分项系数
                    Dim sB1 As Single, sB2 As Single, sB3 As Single, sB4 As Single, sB5 As Single, sB6 As Single, sB7 As Single, sB8 As Single

                    Input(nFileNum, sB1)
                    Input(nFileNum, sB2)
                    Input(nFileNum, sB3)    '计算系数
                    Input(nFileNum, sB4)    '计算系数
                    Input(nFileNum, sB5)    '计算系数
                    Input(nFileNum, sB6)    '计算系数
                    Input(nFileNum, sB7)    '计算系数
                    Input(nFileNum, sB8)    '计算组合值

                    ' Branch 7 prints the same two forms as branches 0 and 3 under a different
                    ' heading. It also puts the deciding reason on its own line before the
                    ' coefficients.
                    .InsertString("按照GB51210规范6.1.11条规定确定荷载组合分项系数如下：", False)

                    .InsertLineString("", False)
                    .InsertString("由可变荷载效应控制的组合S=", False)
                    .InsertString("1.2×(" & Format(sB1, "###0.00") & "×", False)
                    .InsertString(Format(sB2, "###0.00") & "+", False)
                    .InsertString(Format(sB3, "###0.00") & ")+", False)
                    .InsertString(Format(sB4, "###0.00") & "×", False)
                    .InsertString(Format(sB5, "###0.00") & "=", False)
                    .InsertString(Format(sB7, "###0.000") & "kN/m", False)
                    WriteUpNote("2", False)

                    .InsertLineString("", False)
                    .InsertString("由永久荷载效应控制的组合S=", False)
                    .InsertString("1.35×" & Format(sB6, "###0.00") & "×", False)
                    .InsertString(Format(sB2, "###0.00") & "+", False)
                    .InsertString("0.7×" & Format(sB4, "###0.00") & "×", False)
                    .InsertString(Format(sB5, "###0.00") & "=", False)
                    .InsertString(Format(sB8, "###0.000") & "kN/m", False)
                    WriteUpNote("2", False)

                    .InsertLineString("", False)

                    If sB7 > sB8 Then
                        .InsertLineString("由于可变荷载效应控制的组合S最大，", False)
                        .InsertString("永久荷载分项系数取1.2，可变荷载分项系数取" & Format(sB4, "###0.00"), False)
                        .InsertLineString("", False)
                    Else
                        .InsertLineString("由于永久荷载效应控制的组合S最大，", False)
                        .InsertString("永久荷载分项系数取1.35，可变荷载分项系数取0.7×" & Format(sB4, "###0.00"), False)
                        .InsertString("=" & Format(0.7 * sB4, "###0.00"), False)
                        .InsertLineString("", False)
                    End If
                ElseIf nMark_GuiFan = 8 Then
                    ' Branches 8 and 9 print fixed coefficients of 1.3 and 1.5 and read nothing
                    ' from the file. Branches 1, 2, 4 and 5 print no combination text in the beam
                    ' branch.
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


                '输入楼板荷载传递方式及集中力
                Dim fTmpNeedDataNum_1 As Single
                Dim fTmpNeedDataNum_2 As Single
                Dim fTmpNeedDataNum_3 As Single
                Dim fTmpNeedDataNum_4 As Single
                Dim fJiZhongLi As Single

                ' These six fields are read for every standard. The force lines below are written
                ' only when nJD_BeamL is 1 (one side) or 2 (both sides).
                Input(nFileNum, nJD_BeamL)
                Input(nFileNum, fTmpNeedDataNum_1)
                Input(nFileNum, fTmpNeedDataNum_2)
                Input(nFileNum, fTmpNeedDataNum_3)
                Input(nFileNum, fTmpNeedDataNum_4)
                Input(nFileNum, fJiZhongLi)


                If nJD_BeamL = 1 Or nJD_BeamL = 2 Then
                    If nJD_BeamL = 1 Then
                        WriteS_U_D("计算中考虑梁单侧部分楼板混凝土荷载以集中力方式向下传递。",
                                            True, False)
                    End If
                    If nJD_BeamL = 2 Then
                        WriteS_U_D("计算中考虑梁两侧部分楼板混凝土荷载以集中力方式向下传递。",
                                            True, False)
                    End If
                    .InsertString("集中力大小为 F = ", False)
                    ' The formula gets a leading factor: "0.9×" under nMark_GuiFan = 3, n_fXishu
                    ' with two decimals under 5, and none otherwise. Under 3 with fDeadL_XiShu =
                    ' 1.35 the line begins "F = 0.9×1.35×".
                    If nMark_GuiFan = 3 Then
                        .InsertString("0.9×", False)
                    ElseIf nMark_GuiFan = 5 Then
                        .InsertString(Format(n_fXishu, "###0.00") & "×", False)
                    End If

                    ' The four stored values are multiplied only in the printed text. The result
                    ' shown after "=" is fJiZhongLi as read, not recomputed here.
                    WriteS_U_D(Format(fDeadL_XiShu, "###0.00") & "×" &
                                        Format(fTmpNeedDataNum_1, "###0.000") & "×" &
                                        Format(fTmpNeedDataNum_2, "###0.000") & "×" &
                                        Format(fTmpNeedDataNum_3, "###0.000") & "×", False, False)

                    WriteS_U_D(Format(fTmpNeedDataNum_4, "###0.000") & "=" &
                                        Format(fJiZhongLi, "###0.000") & "kN。", True, False)

                End If
            End If

            '============================================================================
            '输入钢管型号
            Dim nGangGuanXingHao As Integer

            .InsertLineString("", False)
            ' This is the last field read on every path, after all branch output.
            Input(nFileNum, nGangGuanXingHao)

            .InsertString("采用的钢管类型为", False)
            ' InsertLaDing is called with strPath and 5 between the lead text and the size, so
            ' whatever it inserts sits directly before the size text.
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            ' Indices 0 to 19 map to diameter × wall thickness text, for example 3 to "48×3.0。"
            ' and 14 to "48.3×3.0，". Indices 0 to 7 end with a full stop and 8 to 19 with a comma.
            ' Any other index writes nothing after the lead text.
            If nGangGuanXingHao = 0 Then
                .InsertString("48×3.5。", False)
            ElseIf nGangGuanXingHao = 1 Then
                .InsertString("48×3.25。", False)
            ElseIf nGangGuanXingHao = 2 Then
                .InsertString("48×3.2。", False)
            ElseIf nGangGuanXingHao = 3 Then
                .InsertString("48×3.0。", False)
            ElseIf nGangGuanXingHao = 4 Then
                .InsertString("51×3.0。", False)
            ElseIf nGangGuanXingHao = 5 Then
                .InsertString("48×2.9。", False)
            ElseIf nGangGuanXingHao = 6 Then
                .InsertString("48×2.8。", False)
            ElseIf nGangGuanXingHao = 7 Then
                .InsertString("48.3×3.6。", False)
            ElseIf nGangGuanXingHao = 8 Then
                .InsertString("48×2.7，", False)
            ElseIf nGangGuanXingHao = 9 Then
                .InsertString("48×2.6，", False)
            ElseIf nGangGuanXingHao = 10 Then
                .InsertString("48×2.5，", False)
            ElseIf nGangGuanXingHao = 11 Then
                .InsertString("48.3×3.5，", False)
            ElseIf nGangGuanXingHao = 12 Then
                .InsertString("48.3×3.25，", False)
            ElseIf nGangGuanXingHao = 13 Then
                .InsertString("48.3×3.2，", False)
            ElseIf nGangGuanXingHao = 14 Then
                .InsertString("48.3×3.0，", False)
            ElseIf nGangGuanXingHao = 15 Then
                .InsertString("48.3×2.9，", False)
            ElseIf nGangGuanXingHao = 16 Then
                .InsertString("48.3×2.8，", False)
            ElseIf nGangGuanXingHao = 17 Then
                .InsertString("48.3×2.7，", False)
            ElseIf nGangGuanXingHao = 18 Then
                .InsertString("48.3×2.6，", False)
            ElseIf nGangGuanXingHao = 19 Then
                .InsertString("48.3×2.5，", False)
            End If

            .InsertLineString("", False)


            ' The exponent 4 is wrapped in # marks in the text handed to WriteZWL_U_D. These
            ' formulas are only printed here, not evaluated.
            Call WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64" _
                                 & "，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。",
                                 True, False)

        End With

    End Sub

End Class
