' Reads a beam formwork support calculation's input values one field at a time from an already
' opened sequential file and writes them into the rich text control `frmTestMyControl.MyRechTxt1`
' as the "basis" and "parameters" section of a report. `nMark_GuiFan` picks which list of cited
' codes is printed and whether the petrochemical load combination block and type picture appear.
' The order of `Input` calls must match the file layout exactly, because each call consumes the
' next field. Several reads depend on flags read earlier in the same file (`nRegular`,
' `nMark_GuiFan`), so the writer of the file must apply the same conditions. The dead and live
' load factors read here are kept in fields and also copied to the globals `gfDeadL_XiShu` and
' `gfLiveL_XiShu`.
Option Strict Off
Option Explicit On


Partial Public Class Jsj_SMB_High_SP
    Inherits ClsBK

    ''' <summary>
    ''' Dead load partial factor, read from the file in WriteBasicValue and used as the first factor
    ''' of the printed concentrated force formula.
    ''' </summary>
    Private fDeadL_XiShu As Single      '模板的荷载分项系数
    ''' <summary>
    ''' Live load partial factor, read from the file and copied to `gfLiveL_XiShu`; this file only
    ''' stores it.
    ''' </summary>
    Private fLiveL_XiShu As Single      '模板的荷载分项系数
    ''' <summary>
    ''' Printed as a leading multiplier of the concentrated force only when `nMark_GuiFan` = 1; its
    ''' value is set outside this method.
    ''' </summary>
    Private n_fXishu As Single  '集中力计算系数


    '/**************************************************************************
    'Description : 将梁模板的信息保存到WORD文档中
    'Inputs      : 文件号，程序路径，工作路径
    '**************************************************************************/
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim str1 As String
        Dim vWeight, vConScant, vDensity As Single
        Dim vWkueT, vWkueB, vShuaT, vShuaB, vRati As Single
        Dim vPGangG, vPGangH As Single
        Dim nNH, nBxiNum, nBlength, nRegular, nBzhuoPole As Integer

        Dim pNumber As String = ""

        ' The first field is read only to move the reader forward; `pNumber` is overwritten by a
        ' later read before anything prints it.
        Input(nFileNum, pNumber)

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("")

            Input(nFileNum, fDeadL_XiShu)
            Input(nFileNum, fLiveL_XiShu)
            ' Steel tube design strength is kept in `fSteelT_Strength` and printed at the start of
            ' the parameters paragraph.
            Input(nFileNum, fSteelT_Strength)   '得到钢管的抗压强度设计值

            gfDeadL_XiShu = fDeadL_XiShu
            gfLiveL_XiShu = fLiveL_XiShu

            ' Value 0 prints the general code list, 1 the petrochemical list and 2 the Zhejiang
            ' provincial list plus a note. Any other value prints no basis heading at all.
            If nMark_GuiFan = 0 Then
                SetHead_2()

                .InsertLineString("依据规范:")

                SetDefault()

                .InsertLineString("《石油化工设备混凝土基础工程施工技术规程》SH/T 3608-2011")
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011")
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008")

                .InsertLineString("《建筑结构荷载规范》GB50009-2012")

                .InsertLineString("《钢结构设计标准》GB50017-2017")

                .InsertLineString("《混凝土结构设计规范》GB50010-2010")

                .InsertLineString("《建筑地基基础设计规范》GB50007-2011")

                .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008")

                .InsertLineString("《混凝土结构工程施工规范》GB 50666-2011")

            ElseIf nMark_GuiFan = 1 Then
                SetHead_2()
                .InsertLineString("依据规范:")

                SetDefault()

                .InsertLineString("《石油化工设备混凝土基础工程施工技术规程》SH/T 3608-2011")

                .InsertLineString("《建筑结构荷载规范》GB50009-2012")

                .InsertLineString("《混凝土结构工程施工规范》GB 50666-2011")

                .InsertLineString("《钢结构设计标准》GB50017-2017")

                .InsertLineString("《建筑地基基础设计规范》GB50007-2011")

                .InsertLineString("《混凝土结构设计规范》GB50010-2010")

                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011")
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008")

            ElseIf nMark_GuiFan = 2 Then
                SetHead_2()
                .InsertLineString("依据规范:")

                SetDefault()

                .InsertLineString("浙江省工程建设标准《建筑施工扣件式钢管模板支架技术规程》DB33/1035-2018")

                .InsertLineString("《建筑结构荷载规范》GB50009-2012")

                .InsertLineString("《混凝土结构工程施工规范》GB 50666-2011")

                .InsertLineString("《钢结构设计标准》GB50017-2017")

                .InsertLineString("《建筑地基基础设计规范》GB50007-2011")

                .InsertLineString("《混凝土结构设计规范》GB50010-2010")

                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011")
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008")
                .InsertLineString("特别说明：浙江省标不符合最新国标的部分暂按国标编制。")

            End If

            SetHead_2()
            .InsertLineString("计算参数:")

            SetDefault()

            ' Each unit base such as N/mm or kN/m is followed by a WriteUpNote call with the
            ' exponent digit, "2" for areas and "3" for the concrete weight per volume.
            Input(nFileNum, vPGangG)
            .InsertString("钢管强度为" + Format(fSteelT_Strength, "###0.0") + " N/mm")
            WriteUpNote("2")
            .InsertString("，钢管强度折减系数取" + Format(vPGangG, "###0.00") + "。")

            .InsertLineString("")

            Input(nFileNum, vPGangH)
            .InsertString("架体搭设高度为" + Format(vPGangH, "###0.00") + "m，")

            .InsertLineString("")

            ' Width and depth are read first, then `vWkueT` is reused for spacing and step. Each
            ' value is printed before the next read overwrites it.
            Input(nFileNum, vWkueT)
            Input(nFileNum, vWkueB)
            .InsertString("梁截面 B×D=" + Format(vWkueT, "###0") + "mm×")
            .InsertString(Format(vWkueB, "###0") + "mm，")

            Input(nFileNum, vWkueT)
            .InsertString("立杆的纵距(跨度方向) l=" + Format(vWkueT, "###0.00") + "m，")

            Input(nFileNum, vWkueT)
            .InsertString("立杆的步距 h=" + Format(vWkueT, "###0.00") + "m，")
            .InsertLineString("")

            ' Both values are always read. The extra pole count is printed only for `nRegular` 0–4
            ' or 6–8, so 5 or 9 reads but skips it.
            Input(nFileNum, nBzhuoPole)
            Input(nFileNum, nRegular)
            If nRegular <= 4 Or nRegular = 6 Or nRegular = 7 Or nRegular = 8 Then
                .InsertString("梁底增加" + Format(nBzhuoPole, "#0") + "道承重立杆。")
                .InsertLineString("")
            End If

            ' Panel thickness, shear strength, bending strength and modulus, read in that order.
            Input(nFileNum, vShuaT)
            Input(nFileNum, vShuaB)
            Input(nFileNum, vConScant)
            Input(nFileNum, vDensity)


            .InsertString("面板厚度" + Format(vShuaT, "###0.00") + "mm，剪切强度")
            .InsertString(Format(vShuaB, "###0.00") + "N/mm")
            WriteUpNote("2")
            .InsertString("，抗弯强度" + Format(vConScant, "###0.00") + "N/mm")
            WriteUpNote("2")
            .InsertString("，弹性模量" + Format(vDensity, "###0.00") + "N/mm")
            WriteUpNote("2")
            .InsertString("。")
            .InsertLineString("")

            '当为胶合面板时才有，当时木模板时没有下面的输入参数

            If nRegular <> 5 Then
                ' Skipping these five reads when `nRegular` is 5 keeps every later field aligned.
                ' The integer sizes are formatted with two decimals, so 50 prints as "50.00".
                Input(nFileNum, nBxiNum)
                Input(nFileNum, nBlength)
                Input(nFileNum, vShuaT)
                Input(nFileNum, vShuaB)
                Input(nFileNum, vConScant)
                .InsertString("木方" + Format(nBxiNum, "###0.00") + "×")
                .InsertString(Format(nBlength, "###0.00") + "mm，剪切强度")
                .InsertString(Format(vShuaT, "###0.00") + "N/mm")
                WriteUpNote("2")
                .InsertString("，抗弯强度" + Format(vShuaB, "###0.00") + "N/mm")
                WriteUpNote("2")
                .InsertString("，弹性模量" + Format(vConScant, "###0.00") + "N/mm")
                WriteUpNote("2")
                .InsertString("。")

                .InsertLineString("")
            End If

            ' `Input` stops at the next delimiter, so this descriptive text must not contain a
            ' comma.
            Input(nFileNum, pNumber)
            .InsertString(pNumber)
            .InsertLineString("")

            ' An extra description line exists in the file only for `nRegular` 6–9.
            If nRegular = 6 Or nRegular = 7 Or nRegular = 8 Or nRegular = 9 Then
                Input(nFileNum, pNumber)
                .InsertString(pNumber + "。")
                .InsertLineString("")
            End If

            ' `LineInput` reads to the end of the line, so this text may contain commas that
            ' `Input` would split.
            pNumber = LineInput(nFileNum)
            .InsertString(pNumber)
            .InsertLineString("")

            ' Formwork weight, concrete and rebar weight, vibration load and construction load, in
            ' that order.
            Input(nFileNum, vShuaT)
            Input(nFileNum, vShuaB)
            Input(nFileNum, vWeight)
            Input(nFileNum, vConScant)

            .InsertString("模板自重" + Format(vShuaT, "###0.00") + "kN/m")
            WriteUpNote("2")
            .InsertString("，混凝土钢筋自重" + Format(vShuaB, "###0.00") + "kN/m")
            WriteUpNote("3")
            .InsertLineString("。")
            .InsertString("振捣混凝土荷载标准值" + Format(vWeight, "###0.00") + "kN/m")
            WriteUpNote("2")
            .InsertString("，施工均布荷载标准值" + Format(vConScant, "###0.00") + "kN/m")
            WriteUpNote("2")
            .InsertLineString("。")

            ' Slab thickness and length are always read but printed only when the flag is 1.
            Input(nFileNum, nNH)
            Input(nFileNum, vShuaT)
            Input(nFileNum, vShuaB)
            If nNH = 1 Then
                .InsertString("梁两侧的楼板厚度" + Format(vShuaT, "###0.00") + "m")
                .InsertString("，梁两侧的楼板计算长度" + Format(vShuaB, "###0.00") + "m。")
                .InsertLineString("")
            End If

            ' Bearing capacity, base area and adjustment factor are printed only when the flag is
            ' 1. All four fields are consumed either way.
            Input(nFileNum, nNH)
            Input(nFileNum, vShuaT)
            Input(nFileNum, vShuaB)
            Input(nFileNum, vRati)

            If nNH = 1 Then
                .InsertString("地基承载力特征值" + Format(vShuaT, "###0") + "kN/m")
                WriteUpNote("2")
                .InsertString("，基础底面扩展面积" + Format(vShuaB, "###0.000") + "m")
                WriteUpNote("2")
                .InsertString("，地基承载力调整系数" + Format(vRati, "###0.00") + "。")
                .InsertLineString("")
            End If

            ' Fastener reduction factor; read unconditionally.
            Input(nFileNum, vShuaT)
            .InsertString("扣件计算折减系数取" + Format(vShuaT, "###0.00") + "。")
            .InsertLineString("")

            If nMark_GuiFan = 1 Then
                str1 = CStr(nRegular)

                WriteSpace(12)
                ' The picture is chosen by `nRegular` under the program path; for example, 3
                ' inserts `bmp\SH_Type3.bmp`.
                PowerBmp.Pow_InsertBmpFile(strPath + "bmp\SH_Type" + str1 + ".bmp", 100, 100, True)
            End If


            WriteSpace(12)
            ' The elevation drawing must already exist in the work folder. It is inserted first
            ' and then deleted, so each report run needs it generated again.
            PowerBmp.Pow_InsertBmpFile((strWork + "CA_BEAM_H.WMF"), 100, 100)
            Kill(strWork + "CA_BEAM_H.WMF")  '调用完成之后就去掉
            SetDefault()

            .InsertString("图1  梁模板支撑架立面简图")

            .InsertLineString("")

            SetDefault()

            If nMark_GuiFan = 1 Then

                ' These eight values exist in the file only under the petrochemical code. S1 and
                ' S2 arrive already computed and are printed, not recalculated.
                Input(nFileNum, vShuaT)
                Input(nFileNum, vShuaB)
                Input(nFileNum, vWeight)
                Input(nFileNum, vConScant)

                Input(nFileNum, vWkueT)
                Input(nFileNum, vWkueB)

                Input(nFileNum, vRati)
                Input(nFileNum, vDensity)

                .InsertString("按照石化规范5.2.9条规定确定荷载组合分项系数如下：")
                .InsertLineString("")

                .InsertString("永久荷载效应S1=")
                .InsertString("1.35×(" + Format(vShuaT, "###0.00") + "×")
                .InsertString(Format(vShuaB, "###0.00") + "+")
                .InsertString(Format(vWeight, "###0.00") + ") = ")
                .InsertString(Format(vRati, "###0.000") + "kN/m")
                WriteUpNote("2")
                .InsertLineString("")

                .InsertString("可变荷载效应S2=")
                .InsertString(Format(vConScant, "###0.00") + "×")
                .InsertString(Format(vWkueT, "###0.00") + "=")
                .InsertString(Format(vDensity, "###0.000") + "kN/m")
                WriteUpNote("2")
                .InsertLineString("")

                ' The larger of S1 (`vRati`) and S2 (`vDensity`) picks the sentence. For example,
                ' S1 = 12.5 and S2 = 8.0 prints the dead-load-controlled text with 1.35; a tie
                ' takes the live-load branch with 1.2.
                If vRati > vDensity Then
                    .InsertString("由于永久荷载效应控制的组合S最大，永久荷载分项系数取1.35，")
                    .InsertString("可变荷载分项系数取" + Format(vConScant, "###0.00"))
                    .InsertLineString("")
                Else
                    .InsertString("由于可变荷载效应控制的组合S最大，永久荷载分项系数取1.2，")
                    .InsertString("可变荷载分项系数取" + Format(vConScant, "###0.00"))
                    .InsertLineString("")
                End If

            End If


            '是否考虑梁的楼板的荷载
            Input(nFileNum, nNH)
            ' All five values are always read. They are the factors and the result of the printed
            ' force formula, with the result taken from the file rather than computed.
            Input(nFileNum, vShuaT)
            Input(nFileNum, vShuaB)
            Input(nFileNum, vWeight)
            Input(nFileNum, vConScant)
            Input(nFileNum, vWkueT)
            ' Flag 1 means the slab on one side and 2 means both sides. Any other value prints no
            ' force text, but the five values above are still consumed.
            If nNH = 1 Or nNH = 2 Then

                '计算中考虑梁两侧部分楼板荷载以集中力的方式传递

                If nNH = 1 Then

                    WriteS_U_D("计算中考虑梁单侧部分楼板混凝土荷载以集中力方式向下传递。")

                End If

                If nNH = 2 Then

                    WriteS_U_D("计算中考虑梁两侧部分楼板混凝土荷载以集中力方式向下传递。")

                End If

                .InsertString("集中力大小为 F = ")

                If nMark_GuiFan = 1 Then
                    .InsertString(Format(n_fXishu, "###0.00") + "×")
                End If

                ' The force line is printed as dead factor × thickness × width × density × the
                ' fifth factor = result. Under code set 1, `n_fXishu` is prepended.
                WriteS_U_D(Format(fDeadL_XiShu, "###0.00") + "×" + Format(vShuaT, "###0.000") + "×" + Format(vShuaB, "###0.000") + "×" + Format(vWeight, "###0.000") + "×", False)

                WriteS_U_D(Format(vConScant, "###0.000") + "=" + Format(vWkueT, "###0.000") + "kN。")
            End If

            .InsertLineString("")




            ' `nRegular` is reused here as the tube size index 0–19. An index outside that range
            ' prints only the label.
            Input(nFileNum, nRegular)

            '在输入钢管的直径和壁厚所采用的标准中最好在原始数据库的那个地方保存直径和壁厚的值，
            '这样就不用从下面这个选择中返回对应的值了

            .InsertString("采用的钢管类型为")
            Call PowerBmp.InsertLaDing(strPath, 5)

            If nRegular = 0 Then
                .InsertString("48×3.5。")
            ElseIf nRegular = 1 Then
                .InsertString("48×3.25。")
            ElseIf nRegular = 2 Then
                .InsertString("48×3.2。")
            ElseIf nRegular = 3 Then
                .InsertString("48×3.0。")
            ElseIf nRegular = 4 Then
                .InsertString("51×3.0。")
            ElseIf nRegular = 5 Then
                .InsertString("48×2.9。")
            ElseIf nRegular = 6 Then
                .InsertString("48×2.8。")
            ElseIf nRegular = 7 Then
                .InsertString("48.3×3.6。")
            ElseIf nRegular = 8 Then
                .InsertString("48×2.7，")
            ElseIf nRegular = 9 Then
                .InsertString("48×2.6，")
            ElseIf nRegular = 10 Then
                .InsertString("48×2.5，")
            ElseIf nRegular = 11 Then
                .InsertString("48.3×3.5，")
            ElseIf nRegular = 12 Then
                .InsertString("48.3×3.25，")
            ElseIf nRegular = 13 Then
                .InsertString("48.3×3.2，")
            ElseIf nRegular = 14 Then
                .InsertString("48.3×3.0，")
            ElseIf nRegular = 15 Then
                .InsertString("48.3×2.9，")
            ElseIf nRegular = 16 Then
                .InsertString("48.3×2.8，")
            ElseIf nRegular = 17 Then
                .InsertString("48.3×2.7，")
            ElseIf nRegular = 18 Then
                .InsertString("48.3×2.6，")
            ElseIf nRegular = 19 Then
                .InsertString("48.3×2.5，")
            End If

            .InsertLineString("")

            ' Ends the section with the moment of inertia and section modulus formulas for the
            ' tube; this is the last text written from this file read.
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。")

        End With

    End Sub




End Class
