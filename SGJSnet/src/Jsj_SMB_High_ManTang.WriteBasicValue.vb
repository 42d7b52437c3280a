' Reads the saved input parameters of a support-frame calculation from a sequential text file and
' writes them into frmTestMyControl.MyRechTxt1 as the opening parameter section of the calculation
' report. Shared flags steer the path: nMark_GuiFan picks the list of cited standards and the
' load-combination block, and nMark_SB picks either the operating-platform branch (1 or 2) or the
' beam-formwork branch (any other value). Integer codes read from the file, such as nCheckBC and
' nMuBanHD_shu, turn optional fields on or off. Input consumes comma-delimited fields strictly in
' sequence, so the reads here must match, in count and order, what the writer stored under the
' same flag values; one missing or extra read shifts every later value.
Partial Public Class Jsj_SMB_High_ManTang : Inherits ClsBK

#Region "传统模板支撑架2016算法开始"

    ''' <summary>
    ''' nFileNum must be a file already opened for sequential input and positioned at this block.
    ''' strPath is passed on to PowerBmp.InsertLaDing. strWork is joined directly to
    ''' "CA_BEAM_H.WMF", so it must end with a path separator. Apart from the figure file, the only
    ''' state changed outside the report is the fDeadL_XiShu, fLiveL_XiShu and fSteelT_Strength
    ''' fields and the two global factors.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        ' The locals below are general-purpose slots whose names do not describe their contents:
        ' fSteelBanT, fSteelBanT_Strength, fMuBanT_Strength and fMuBanHD_shu each hold a different
        ' quantity in each group of reads. The value of each one is whatever the most recent Input
        ' stored in it.
        Dim fSteelBanT As Single, fMuBanT_Strength As Single, fSteelBanT_Strength As Single
        Dim fMuBanZ As Single, fHunNingT_Z As Single, fZhenDong_S1 As Single, fShiGong_S As Single
        Dim fLiangKuan As Single, fMuBanHD_H As Single, fMuBanHD_shu As Single
        Dim nICI As Integer, nCheckBC As Integer, strMuBanType As String
        Dim fMuBanHD_L As Single, nMuBanHD_shu As Integer, nLiangGao As Integer
        Dim strStr As String, nULeiXing As Integer, strULeiXing As String

        strStr = ""
        ' The first field is read into strStr and never used. The read still has to happen so that
        ' the next Input lands on the dead-load factor.
        Input(nFileNum, strStr)
        Call frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' fDeadL_XiShu is used again near the end of the beam branch as the first factor of the
        ' concentrated-force expression.
        Input(nFileNum, fDeadL_XiShu)
        Input(nFileNum, fLiveL_XiShu)
        Input(nFileNum, fSteelT_Strength)
        ' The two factors are copied into globals, so code that runs after this report section can
        ' use them without rereading the file.
        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu
        ' Each value from 0 to 6 prints a heading followed by its own list of cited standards. For
        ' any other value no list is printed and the report goes straight to the parameter
        ' heading. No branch of this block reads from the file, so it cannot misalign later reads.
        If nMark_GuiFan = 0 Then '扣件规范
            ' Each branch switches to the heading style for the label and back to the default
            ' style with SetDefault before the standard names. The body lines would otherwise keep
            ' the heading format.
            Call SetHead_2(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
        ElseIf nMark_GuiFan = 1 Then '模板规范
            Call SetHead_2(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("上海市工程建设规范《钢管扣件式模板垂直支撑系统安全技术规程》(DG/TJ08-16-2011)。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
        ElseIf nMark_GuiFan = 2 Then '浙江规范
            Call SetHead_2(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("浙江省工程建设标准《建筑施工扣件式钢管模板支架技术规程》DB33/1035-2018", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《混凝土结构工程施工规范》GB 50666-2011", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("特别说明：浙江省标不符合最新国标的部分暂按国标编制。", False)
        ElseIf nMark_GuiFan = 3 Then '模板规范2008
            Call SetHead_2(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
        ElseIf nMark_GuiFan = 4 Then  '碗扣规范
            Call SetHead_2(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2008", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
        ElseIf nMark_GuiFan = 5 Then  '混凝土37号令 JGJ130-2011规范
            Call SetHead_2(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《混凝土结构工程施工规范》GB 50666-2011", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ 130-2011", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
        ElseIf nMark_GuiFan = 6 Then  '混凝土08号令 临时支撑结构规范
            Call SetHead_2(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工临时支撑结构技术规范》JGJ 300-2013", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《混凝土结构工程施工规范》GB 50666-2011", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ 130-2011", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
        End If

        ' The parameter section heading is always written, whatever nMark_GuiFan is.
        Call SetHead_2(False)
        frmTestMyControl.MyRechTxt1.InsertLineString("一、计算参数:", False)
        SetDefault(False)

        ' The strength is the value read at the start; the reduction factor shown after it is
        ' read here.
        Input(nFileNum, fSteelBanT_Strength)
        ' The format "###0.0" always shows one decimal place; for example, a strength of 205
        ' prints as "205.0". WriteUpNote("2") then writes the exponent after the unit text.
        frmTestMyControl.MyRechTxt1.InsertString("钢管强度为" & Format(fSteelT_Strength, "###0.0") & " N/mm", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString("，钢管强度折减系数取" & Format(fSteelBanT_Strength, "###0.00") & "。", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)


        ' The height is read and printed in both branches. The reads after it split on nMark_SB.
        Input(nFileNum, fMuBanHD_H)
        frmTestMyControl.MyRechTxt1.InsertString("满堂操作架搭设高度为" & Format(fMuBanHD_H, "###0.0") & "m，", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' Values 1 and 2 share the grid reads that follow. Each then reads its own load fields and
        ' then the common foundation and reduction-factor fields.
        If nMark_SB = 1 Or nMark_SB = 2 Then
            ' nCheckBC is read here, before the grid spacings, but it is only tested inside the
            ' nMark_SB = 1 branch. In the nMark_SB = 2 branch it is read and then ignored.
            Input(nFileNum, nCheckBC)
            ' fMuBanHD_L is reused three times, and each value is printed before the next read
            ' overwrites it. The file must therefore store the spacings in the order longitudinal,
            ' transverse, step.
            Input(nFileNum, fMuBanHD_L)
            frmTestMyControl.MyRechTxt1.InsertString("立杆的纵距 b=" & Format(fMuBanHD_L, "###0.00") & "m，", False)
            Input(nFileNum, fMuBanHD_L)
            frmTestMyControl.MyRechTxt1.InsertString("立杆的横距 l=" & Format(fMuBanHD_L, "###0.00") & "m，", False)
            Input(nFileNum, fMuBanHD_L)
            frmTestMyControl.MyRechTxt1.InsertString("立杆的步距 h=" & Format(fMuBanHD_L, "###0.00") & "m。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            If nMark_SB = 1 Then
                ' These four values are the panel thickness, shear strength, bending strength and
                ' elastic modulus, in that order. Each strength is printed with two decimals and
                ' followed by the exponent note.
                Input(nFileNum, fSteelBanT)
                Input(nFileNum, fSteelBanT_Strength)
                Input(nFileNum, fMuBanT_Strength)
                Input(nFileNum, fMuBanHD_shu)
                frmTestMyControl.MyRechTxt1.InsertString("面板厚度" & Format(fSteelBanT, "###0.00") & "mm，剪切强度", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fSteelBanT_Strength, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertString("，抗弯强度" & Format(fMuBanT_Strength, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertString("，弹性模量" & Format(fMuBanHD_shu, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertString("。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                ' strULeiXing is cleared before Input, so it holds a defined string even while the
                ' read is in progress. The six fields that follow are always read, even when
                ' nCheckBC = 1 means none of them is printed.
                strULeiXing = ""
                Input(nFileNum, strULeiXing)
                Input(nFileNum, nULeiXing)
                Input(nFileNum, nICI)
                Input(nFileNum, fSteelBanT)
                Input(nFileNum, fSteelBanT_Strength)
                Input(nFileNum, fMuBanT_Strength)
                ' Any nCheckBC other than 1, including 2, prints the inner-keel type and spacing.
                ' nICI is an Integer but is formatted with two decimals, so a spacing of 300
                ' prints as "300.00".
                If Not (nCheckBC = 1) Then '没选立杆
                    Call frmTestMyControl.MyRechTxt1.InsertLineString("内龙骨采用" & strULeiXing & "，间距" & Format(nICI, "###0.00") & "mm，", False)
                    ' Only type code 100 prints the three timber properties. For other codes the
                    ' three values are still consumed but only the keel name and spacing appear.
                    If nULeiXing = 100 Then '10*10木型
                        frmTestMyControl.MyRechTxt1.InsertString("木方剪切强度", False)
                        frmTestMyControl.MyRechTxt1.InsertString(Format(fSteelBanT, "###0.00") & "N/mm", False)
                        WriteUpNote("2", False)
                        frmTestMyControl.MyRechTxt1.InsertString("，抗弯强度" & Format(fSteelBanT_Strength, "###0.00") & "N/mm", False)
                        WriteUpNote("2", False)
                        frmTestMyControl.MyRechTxt1.InsertString("，弹性模量" & Format(fMuBanT_Strength, "###0.00") & "N/mm", False)
                        WriteUpNote("2", False)
                        frmTestMyControl.MyRechTxt1.InsertString("。", False)
                        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                    End If
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                End If
                ' When nCheckBC = 2, one extra free-text field is read and printed after the keel
                ' line. Writer and reader must agree on this conditional field, or the load values
                ' below will be misread.
                If nCheckBC = 2 Then '选了立杆
                    Input(nFileNum, strMuBanType)
                    Call frmTestMyControl.MyRechTxt1.InsertString(strMuBanType & "。", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                End If

                ' Four load values are always read in this order. WriteUpNote("3") after the
                ' concrete weight marks that unit as per cubic metre, while the others use "2".
                Input(nFileNum, fSteelBanT)
                Input(nFileNum, fSteelBanT_Strength)
                Input(nFileNum, fMuBanT_Strength)
                Input(nFileNum, fMuBanHD_shu)
                frmTestMyControl.MyRechTxt1.InsertString("模板自重" & Format(fSteelBanT, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertString("，混凝土钢筋自重" & Format(fSteelBanT_Strength, "###0.00") & "kN/m", False)
                WriteUpNote("3", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("。", False)
                ' Under nMark_GuiFan = 6 the vibration load is still read into fMuBanT_Strength
                ' but is not printed. This keeps the field count the same for every standard.
                If Not (nMark_GuiFan = 6) Then '临时支撑没有振捣荷载
                    frmTestMyControl.MyRechTxt1.InsertString("振捣混凝土荷载标准值" & Format(fMuBanT_Strength, "###0.00") & "kN/m", False)
                    WriteUpNote("2", False)
                    frmTestMyControl.MyRechTxt1.InsertString("，", False)
                End If
                frmTestMyControl.MyRechTxt1.InsertString("施工均布荷载标准值" & Format(fMuBanHD_shu, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("。", False)
            ElseIf nMark_SB = 2 Then '栏杆
                Input(nFileNum, fMuBanHD_L)
                Input(nFileNum, fSteelBanT)
                Input(nFileNum, fSteelBanT_Strength)
                Input(nFileNum, fMuBanT_Strength)
                Input(nFileNum, fMuBanHD_shu)
                frmTestMyControl.MyRechTxt1.InsertString("脚手板自重" & Format(fSteelBanT, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
                ' InsertLineString ends the report line in the middle of the sentence, so the
                ' storage-load text starts on a new line after the railing weight.
                frmTestMyControl.MyRechTxt1.InsertLineString("，栏杆自重" & Format(fSteelBanT_Strength, "###0.00") & "kN/m，", False)
                frmTestMyControl.MyRechTxt1.InsertString("材料最大堆放荷载" & Format(fMuBanT_Strength, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertString("，施工活荷载" & Format(fMuBanHD_shu, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertString("。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            End If

            ' A flag and three foundation values are always read. The text is written only when
            ' the flag is 1; for any other flag value the three numbers are skipped silently.
            Input(nFileNum, nULeiXing)
            Input(nFileNum, fSteelBanT)
            Input(nFileNum, fSteelBanT_Strength)
            Input(nFileNum, fMuBanT_Strength)
            If nULeiXing = 1 Then '考虑地基承载力
                ' The bearing value uses "###0", so it is rounded to a whole number. The area uses
                ' three decimals: 0.25 prints as "0.250".
                frmTestMyControl.MyRechTxt1.InsertString("地基承载力特征值" & Format(fSteelBanT, "###0") & "kN/m", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertString("，基础底面扩展面积" & Format(fSteelBanT_Strength, "###0.000") & "m", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertString("，地基承载力调整系数" & Format(fMuBanT_Strength, "###0.00") & "。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            End If

            ' The fastener reduction factor is read for both platform types, but only nMark_SB = 1
            ' prints it.
            Input(nFileNum, fSteelBanT)
            If nMark_SB = 1 Then
                frmTestMyControl.MyRechTxt1.InsertString("扣件计算折减系数取" & Format(fSteelBanT, "###0.00") & "。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            End If
            ' Eight combination fields are present only for nMark_GuiFan = 3, or for nMark_GuiFan
            ' = 0 when nMark_nTypeYG = 1 and nMark_SB = 1. For example, standard 0 with nMark_SB =
            ' 2 reads none of them. The ElseIf below covers standard 6, and every other case reads
            ' nothing more in this branch.
            If nMark_GuiFan = 3 Or (nMark_GuiFan = 0 And nMark_nTypeYG = 1 And nMark_SB = 1) Then '只有模板2008规范【建筑部】或者扣件【建筑部】
                Input(nFileNum, fSteelBanT)
                Input(nFileNum, fSteelBanT_Strength)
                Input(nFileNum, fMuBanT_Strength)
                Input(nFileNum, fMuBanHD_shu)
                Input(nFileNum, fMuBanZ)
                Input(nFileNum, fHunNingT_Z)
                Input(nFileNum, fShiGong_S)
                Input(nFileNum, fZhenDong_S1)
                If nMark_GuiFan = 0 Then '扣件规范
                    frmTestMyControl.MyRechTxt1.InsertString("按照扣件新规范中规定并参照模板规范，确定荷载组合分项系数如下：", False)
                Else '模板规范
                    frmTestMyControl.MyRechTxt1.InsertString("按照模板规范4.3.1条规定确定荷载组合分项系数如下：", False)
                End If

                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                ' The expression printed is 1.2×(a×b+c)+d×e, built from the first five values read
                ' above. The result is fShiGong_S as stored in the file and is not recomputed
                ' here. The printed terms and the total match only if the writer used the same
                ' inputs.
                frmTestMyControl.MyRechTxt1.InsertString("由可变荷载效应控制的组合S=", False)
                frmTestMyControl.MyRechTxt1.InsertString("1.2×(" & Format(fSteelBanT, "###0.00") & "×", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fSteelBanT_Strength, "###0.00") & "+", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fMuBanT_Strength, "###0.00") & ")+", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fMuBanHD_shu, "###0.00") & "×", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fMuBanZ, "###0.00") & "=", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fShiGong_S, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                ' This second expression reuses b and e and swaps in fHunNingT_Z as the first
                ' factor. The 0.7 reduction on the live factor d is written as text; its result is
                ' again the stored fZhenDong_S1.
                frmTestMyControl.MyRechTxt1.InsertString("由永久荷载效应控制的组合S=", False)
                frmTestMyControl.MyRechTxt1.InsertString("1.35×" & Format(fHunNingT_Z, "###0.00") & "×", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fSteelBanT_Strength, "###0.00") & "+", False)
                frmTestMyControl.MyRechTxt1.InsertString("0.7×" & Format(fMuBanHD_shu, "###0.00") & "×", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fMuBanZ, "###0.00") & "=", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fZhenDong_S1, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                ' The comparison is strict, so equal values fall to the Else and report the
                ' permanent-load case. For example, 10.200 against 9.800 picks the variable-load
                ' wording, with the live factor printed as it was read.
                If fShiGong_S > fZhenDong_S1 Then
                    frmTestMyControl.MyRechTxt1.InsertString("由于可变荷载效应控制的组合S最大，永久荷载分项系数取1.2，", False)
                    frmTestMyControl.MyRechTxt1.InsertString("可变荷载分项系数取" & Format(fMuBanHD_shu, "###0.00"), False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                Else
                    frmTestMyControl.MyRechTxt1.InsertString("由于永久荷载效应控制的组合S最大，永久荷载分项系数取1.35，", False)
                    frmTestMyControl.MyRechTxt1.InsertString("可变荷载分项系数取0.7×" & Format(fMuBanHD_shu, "###0.00"), False)
                    ' This is the only arithmetic in the method. For a live factor of 1.40 it
                    ' prints "0.7×1.40=0.98", with the product taken in Double because 0.7 is a
                    ' Double literal.
                    frmTestMyControl.MyRechTxt1.InsertString("=" & Format(0.7 * fMuBanHD_shu, "###0.00"), False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                End If
            ElseIf nMark_GuiFan = 6 Then '临时支撑结构规范
                Input(nFileNum, fSteelBanT)
                Input(nFileNum, fSteelBanT_Strength)
                Input(nFileNum, fMuBanT_Strength)
                Input(nFileNum, fMuBanHD_shu)
                Input(nFileNum, fMuBanZ)
                Input(nFileNum, fHunNingT_Z)
                Input(nFileNum, fShiGong_S)
                Input(nFileNum, fZhenDong_S1)
                frmTestMyControl.MyRechTxt1.InsertString("按照临时支撑结构规范规定确定荷载组合分项系数如下：", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                frmTestMyControl.MyRechTxt1.InsertString("永久荷载效应S1=", False)
                frmTestMyControl.MyRechTxt1.InsertString("1.35×(" & Format(fSteelBanT, "###0.00") & "×", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fSteelBanT_Strength, "###0.00") & "+", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fMuBanT_Strength, "###0.00") & ") = ", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fShiGong_S, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                frmTestMyControl.MyRechTxt1.InsertString("可变荷载效应S2=", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fMuBanHD_shu, "###0.00") & "×", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fMuBanZ, "###0.00") & "=", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fZhenDong_S1, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                If fShiGong_S > fZhenDong_S1 Then
                    frmTestMyControl.MyRechTxt1.InsertString("由于永久荷载效应控制的组合S最大，永久荷载分项系数取1.35，", False)
                    frmTestMyControl.MyRechTxt1.InsertString("可变荷载分项系数取" & Format(fMuBanHD_shu, "###0.00"), False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                Else
                    frmTestMyControl.MyRechTxt1.InsertString("由于可变荷载效应控制的组合S最大，永久荷载分项系数取1.2，", False)
                    frmTestMyControl.MyRechTxt1.InsertString("可变荷载分项系数取" & Format(fMuBanHD_shu, "###0.00"), False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                End If
            End If '目前只有扣件规范，模板2008规范【建筑部】 以及临时支撑结构规范才有此参数
        Else '梁模板
            ' The beam branch reads the section width and depth first. Then the span-direction
            ' spacing and the step each overwrite fMuBanHD_L after it has been printed.
            Input(nFileNum, fMuBanHD_L)
            Input(nFileNum, fLiangKuan)
            frmTestMyControl.MyRechTxt1.InsertString("梁截面 B×D=" & Format(fMuBanHD_L, "###0.00") & "mm×", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fLiangKuan, "###0.00") & "mm，", False)
            Input(nFileNum, fMuBanHD_L)
            frmTestMyControl.MyRechTxt1.InsertString("立杆的纵距(跨度方向) l=" & Format(fMuBanHD_L, "###0.00") & "m，", False)
            Input(nFileNum, fMuBanHD_L)
            frmTestMyControl.MyRechTxt1.InsertString("立杆的步距 h=" & Format(fMuBanHD_L, "###0.00") & "m，", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Input(nFileNum, nLiangGao)
            ' nMuBanHD_shu holds an integer layout code in this branch. Codes up to 4 and codes 6
            ' to 8 print the number of added posts. Codes 5 and 9 or higher only consume
            ' nLiangGao.
            Input(nFileNum, nMuBanHD_shu)
            If nMuBanHD_shu <= 4 Or nMuBanHD_shu = 6 Or nMuBanHD_shu = 7 Or nMuBanHD_shu = 8 Then
                frmTestMyControl.MyRechTxt1.InsertString("梁底增加" & Format(nLiangGao, "#0") & "道承重立杆。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            End If
            ' The four panel properties are read here, which overwrites fMuBanHD_shu as a Single.
            ' From this point the layout code read above is tested through this variable rather
            ' than through nMuBanHD_shu.
            Input(nFileNum, fSteelBanT)
            Input(nFileNum, fSteelBanT_Strength)
            Input(nFileNum, fMuBanT_Strength)
            Input(nFileNum, fMuBanHD_shu)
            frmTestMyControl.MyRechTxt1.InsertString("面板厚度" & Format(fSteelBanT, "###0.00") & "mm，剪切强度", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fSteelBanT_Strength, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertString("，抗弯强度" & Format(fMuBanT_Strength, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertString("，弹性模量" & Format(fMuBanHD_shu, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertString("。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            strULeiXing = ""
            ' When the value is 5, the keel name, its type code and three strength values are
            ' neither read nor printed. The writer must leave out the same five fields in that
            ' case.
            If Not (nMuBanHD_shu = 5) Then '没选对拉

                Input(nFileNum, strULeiXing)
                Input(nFileNum, nULeiXing)
                Input(nFileNum, fSteelBanT)
                Input(nFileNum, fSteelBanT_Strength)
                Input(nFileNum, fMuBanT_Strength)
                Call frmTestMyControl.MyRechTxt1.InsertLineString("内龙骨采用" & strULeiXing & "。", False)
                If nULeiXing = 100 Then '10*10木型
                    frmTestMyControl.MyRechTxt1.InsertString("木方剪切强度", False)
                    frmTestMyControl.MyRechTxt1.InsertString(Format(fSteelBanT, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    frmTestMyControl.MyRechTxt1.InsertString("，抗弯强度" & Format(fSteelBanT_Strength, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    frmTestMyControl.MyRechTxt1.InsertString("，弹性模量" & Format(fMuBanT_Strength, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    frmTestMyControl.MyRechTxt1.InsertString("。", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                End If
            End If

            ' One text field is always read and printed as it stands, with no label added by this
            ' method.
            Input(nFileNum, strMuBanType)
            Call frmTestMyControl.MyRechTxt1.InsertString(strMuBanType, False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' For values 6 to 9 one more field is consumed into strMuBanType. The line printed
            ' uses the global gstrTuoLiangType rather than that field.
            If nMuBanHD_shu = 6 Or nMuBanHD_shu = 7 Or nMuBanHD_shu = 8 Or nMuBanHD_shu = 9 Then
                Input(nFileNum, strMuBanType)
                frmTestMyControl.MyRechTxt1.InsertString("顶托采用" & gstrTuoLiangType & "。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            End If

            ' LineInput reads up to the end of the current line instead of stopping at the next
            ' comma. This lets the stored description contain commas, but the writer has to put it
            ' on a line of its own.
            strMuBanType = LineInput(nFileNum)
            Call frmTestMyControl.MyRechTxt1.InsertString(strMuBanType, False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Input(nFileNum, fSteelBanT)
            Input(nFileNum, fSteelBanT_Strength)
            Input(nFileNum, fMuBanT_Strength)
            Input(nFileNum, fMuBanHD_shu)
            frmTestMyControl.MyRechTxt1.InsertString("模板自重" & Format(fSteelBanT, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertString("，混凝土钢筋自重" & Format(fSteelBanT_Strength, "###0.00") & "kN/m", False)
            WriteUpNote("3", False)

            frmTestMyControl.MyRechTxt1.InsertLineString("。", False)
            ' As in the platform branch, standard 6 consumes the vibration load without printing
            ' it. Standard 3 below drops the construction-load phrase in the same way.
            If Not (nMark_GuiFan = 6) Then '不是临时支撑规范
                frmTestMyControl.MyRechTxt1.InsertString("振捣混凝土荷载标准值" & Format(fMuBanT_Strength, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
            End If

            If Not (nMark_GuiFan = 3) Then '不是模板2008规范【建筑部】
                frmTestMyControl.MyRechTxt1.InsertString("，施工均布荷载标准值" & Format(fMuBanHD_shu, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
            End If
            frmTestMyControl.MyRechTxt1.InsertLineString("。", False)

            ' The slab-beside-beam option is read as a code and two values. Code 1 prints a
            ' one-side line and code 2 a both-sides line; any other code prints nothing, but the
            ' two values are still consumed.
            Input(nFileNum, nULeiXing)
            Input(nFileNum, fSteelBanT)
            Input(nFileNum, fSteelBanT_Strength)
            If nULeiXing = 1 Or nULeiXing = 2 Then
                If nULeiXing = 1 Then
                    WriteS_U_D("梁单侧的楼板厚度" & Format(fSteelBanT, "###0.00") & "m，梁单侧的楼板计算长度" & Format(fSteelBanT_Strength, "###0.00") & "m。", True, False)
                End If
                If nULeiXing = 2 Then
                    WriteS_U_D("梁两侧的楼板厚度" & Format(fSteelBanT, "###0.00") & "m，梁两侧的楼板计算长度" & Format(fSteelBanT_Strength, "###0.00") & "m。", True, False)
                End If
            End If

            ' The foundation block uses the same four-field layout as the platform branch, with
            ' the same formats and the same rule that only flag 1 prints it.
            Input(nFileNum, nULeiXing)
            Input(nFileNum, fSteelBanT)
            Input(nFileNum, fSteelBanT_Strength)
            Input(nFileNum, fMuBanT_Strength)

            If nULeiXing = 1 Then '考虑地基承载力
                frmTestMyControl.MyRechTxt1.InsertString("地基承载力特征值" & Format(fSteelBanT, "###0") & "kN/m", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertString("，基础底面扩展面积" & Format(fSteelBanT_Strength, "###0.000") & "m", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertString("，地基承载力调整系数" & Format(fMuBanT_Strength, "###0.00") & "。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            End If

            ' In the beam branch the fastener reduction factor is printed unconditionally, unlike
            ' the platform branch.
            Input(nFileNum, fSteelBanT)
            frmTestMyControl.MyRechTxt1.InsertString("扣件计算折减系数取" & Format(fSteelBanT, "###0.00") & "。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            ' The spacing indents the elevation figure. The WMF file in strWork must already
            ' exist, and it is deleted straight after insertion, so running this again needs a
            ' freshly generated file.
            WriteSpace(32, False)
            PowerBmp.Pow_InsertBmpFile(strWork & "CA_BEAM_H.WMF", 100, 100, True, False)
            Kill(strWork & "CA_BEAM_H.WMF")

            ' The figure is followed by a caption in the default style.
            SetDefault(False)
            frmTestMyControl.MyRechTxt1.InsertString("图1  梁模板支撑架立面简图", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            SetDefault(False)
            ' Here standard 0 reads the eight combination fields regardless of nMark_nTypeYG,
            ' unlike the platform branch. The printed formulas and the choice of wording follow
            ' the same pattern as in that branch.
            If nMark_GuiFan = 3 Or nMark_GuiFan = 0 Then
                Input(nFileNum, fSteelBanT) '模板自重
                Input(nFileNum, fSteelBanT_Strength) '混凝土钢筋自重
                Input(nFileNum, fMuBanT_Strength) '振捣混凝土荷载标准值
                Input(nFileNum, fMuBanHD_shu) '施工均布荷载标准值
                Input(nFileNum, fMuBanZ)
                Input(nFileNum, fHunNingT_Z)
                Input(nFileNum, fShiGong_S)
                Input(nFileNum, fZhenDong_S1)
                frmTestMyControl.MyRechTxt1.InsertString("按照模板规范4.3.1条规定确定荷载组合分项系数如下：", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                frmTestMyControl.MyRechTxt1.InsertString("由可变荷载效应控制的组合S=", False)
                frmTestMyControl.MyRechTxt1.InsertString("1.2×(" & Format(fSteelBanT, "###0.00") & "×", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fSteelBanT_Strength, "###0.00") & "+", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fMuBanT_Strength, "###0.00") & ")+", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fMuBanHD_shu, "###0.00") & "×", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fMuBanZ, "###0.00") & "=", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fShiGong_S, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                frmTestMyControl.MyRechTxt1.InsertString("由永久荷载效应控制的组合S=", False)
                frmTestMyControl.MyRechTxt1.InsertString("1.35×" & Format(fHunNingT_Z, "###0.00") & "×", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fSteelBanT_Strength, "###0.00") & "+", False)
                frmTestMyControl.MyRechTxt1.InsertString("0.7×" & Format(fMuBanHD_shu, "###0.00") & "×", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fMuBanZ, "###0.00") & "=", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fZhenDong_S1, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                ' As above, a tie goes to the Else, and the permanent-load text with the computed
                ' 0.7 product is printed.
                If fShiGong_S > fZhenDong_S1 Then

                    frmTestMyControl.MyRechTxt1.InsertString("由于可变荷载效应控制的组合S最大，永久荷载分项系数取1.2，", False)
                    frmTestMyControl.MyRechTxt1.InsertString("可变荷载分项系数取" & Format(fMuBanHD_shu, "###0.00"), False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                Else
                    frmTestMyControl.MyRechTxt1.InsertString("由于永久荷载效应控制的组合S最大，永久荷载分项系数取1.35，", False)
                    frmTestMyControl.MyRechTxt1.InsertString("可变荷载分项系数取0.7×" & Format(fMuBanHD_shu, "###0.00"), False)
                    frmTestMyControl.MyRechTxt1.InsertString("=" & Format(0.7 * fMuBanHD_shu, "###0.00"), False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                End If
            ElseIf nMark_GuiFan = 6 Then '临时支撑结构规范
                Input(nFileNum, fSteelBanT) '模板自重
                Input(nFileNum, fSteelBanT_Strength) '混凝土钢筋自重
                Input(nFileNum, fMuBanT_Strength) '振捣混凝土荷载标准值
                Input(nFileNum, fMuBanHD_shu) '施工均布荷载标准值
                Input(nFileNum, fMuBanZ)
                Input(nFileNum, fHunNingT_Z)
                Input(nFileNum, fShiGong_S)
                Input(nFileNum, fZhenDong_S1)
                frmTestMyControl.MyRechTxt1.InsertString("按照临时支撑结构规范规定确定荷载组合分项系数如下：", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                frmTestMyControl.MyRechTxt1.InsertString("永久荷载效应S1=", False)
                frmTestMyControl.MyRechTxt1.InsertString("1.35×(" & Format(fSteelBanT, "###0.00") & "×", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fSteelBanT_Strength, "###0.00") & "+", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fMuBanT_Strength, "###0.00") & ") = ", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fShiGong_S, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                frmTestMyControl.MyRechTxt1.InsertString("可变荷载效应S2=", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fMuBanHD_shu, "###0.00") & "×", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fMuBanZ, "###0.00") & "=", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fZhenDong_S1, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                ' For the temporary-support standard, a larger S1 again selects the 1.35 wording,
                ' matching the platform branch's handling of standard 6.
                If fShiGong_S > fZhenDong_S1 Then
                    frmTestMyControl.MyRechTxt1.InsertString("由于永久荷载效应控制的组合S最大，永久荷载分项系数取1.35，", False)
                    frmTestMyControl.MyRechTxt1.InsertString("可变荷载分项系数取" & Format(fMuBanHD_shu, "###0.00"), False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                Else
                    frmTestMyControl.MyRechTxt1.InsertString("由于可变荷载效应控制的组合S最大，永久荷载分项系数取1.2，", False)
                    frmTestMyControl.MyRechTxt1.InsertString("可变荷载分项系数取" & Format(fMuBanHD_shu, "###0.00"), False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                End If
            End If

            ' A code and five values are always read. The concentrated-force text appears only for
            ' code 1 (one side) or code 2 (both sides); any other code leaves all six fields
            ' unused.
            Input(nFileNum, nULeiXing)
            Input(nFileNum, fSteelBanT)
            Input(nFileNum, fSteelBanT_Strength)
            Input(nFileNum, fMuBanT_Strength)
            Input(nFileNum, fMuBanHD_shu)
            Input(nFileNum, fMuBanHD_L)
            If nULeiXing = 1 Or nULeiXing = 2 Then
                If nULeiXing = 1 Then '考虑单侧楼板荷载作用为集中力
                    WriteS_U_D("计算中考虑梁单侧部分楼板混凝土荷载以集中力方式向下传递。", True, False)
                End If
                If nULeiXing = 2 Then '考虑两侧楼板荷载作用为集中力
                    WriteS_U_D("计算中考虑梁两侧部分楼板混凝土荷载以集中力方式向下传递。", True, False)
                End If

                frmTestMyControl.MyRechTxt1.InsertString("集中力大小为 F = ", False)
                ' The leading factor depends on the standard. Standard 3 prints the literal 0.9,
                ' standard 5 prints n_fXishu with two decimals, and every other standard prints no
                ' prefix.
                If nMark_GuiFan = 3 Then '2016.3.7 增加模板2008规范
                    frmTestMyControl.MyRechTxt1.InsertString("0.9×", False)
                ElseIf nMark_GuiFan = 5 Then '混凝土任务单补充说明
                    frmTestMyControl.MyRechTxt1.InsertString(Format(n_fXishu, "###0.00") & "×", False)
                End If
                ' The force is shown as the dead-load factor times four stored values, with the
                ' stored result fMuBanHD_L after the equals sign. For example,
                ' 1.35×0.120×0.500×25.000×0.900 would need a stored total of 1.823 to read
                ' consistently, because nothing is multiplied here.
                WriteS_U_D(Format(fDeadL_XiShu, "###0.00") & "×" _
                          & Format(fSteelBanT, "###0.000") & "×" _
                          & Format(fSteelBanT_Strength, "###0.000") & "×" _
                          & Format(fMuBanT_Strength, "###0.000") & "×", False, False)
                WriteS_U_D(Format(fMuBanHD_shu, "###0.000") & "=" _
                          & Format(fMuBanHD_L, "###0.000") & "kN。", True, False)

            End If
        End If

        ' The pipe-size code is read after both branches, so it is the last field of this block in
        ' either case.
        Input(nFileNum, nULeiXing)
        frmTestMyControl.MyRechTxt1.InsertString("采用的钢管类型为", False)
        ' InsertLaDing is given strPath and places its insertion between the label text and the
        ' size string.
        PowerBmp.InsertLaDing(strPath, 5, False)
        ' Codes 0 to 19 each map to one fixed size string. Any other code prints only the label,
        ' followed by the line break.
        If nULeiXing = 0 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×3.5。", False)
        ElseIf nULeiXing = 1 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×3.25。", False)
        ElseIf nULeiXing = 2 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×3.2。", False)
        ElseIf nULeiXing = 3 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×3.0。", False)
        ElseIf nULeiXing = 4 Then
            frmTestMyControl.MyRechTxt1.InsertString("51×3.0。", False)
        ElseIf nULeiXing = 5 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×2.9。", False)
        ElseIf nULeiXing = 6 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×2.8。", False)
        ElseIf nULeiXing = 7 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×3.6。", False)
        ElseIf nULeiXing = 8 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×2.7，", False)
        ElseIf nULeiXing = 9 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×2.6，", False)
        ElseIf nULeiXing = 10 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×2.5，", False)
        ElseIf nULeiXing = 11 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×3.5，", False)
        ElseIf nULeiXing = 12 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×3.25，", False)
        ElseIf nULeiXing = 13 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×3.2，", False)
        ElseIf nULeiXing = 14 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×3.0，", False)
        ElseIf nULeiXing = 15 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×2.9，", False)
        ElseIf nULeiXing = 16 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×2.8，", False)
        ElseIf nULeiXing = 17 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×2.7，", False)
        ElseIf nULeiXing = 18 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×2.6，", False)
        ElseIf nULeiXing = 19 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×2.5，", False)
        End If
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' The "#4#" markers inside the formula text are passed to WriteZWL_U_D exactly as written,
        ' and the final True argument matches the line-ending calls elsewhere in this method.
        WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
    End Sub


#End Region

End Class
