' Builds the opening sections of a formwork-support calculation report for a beam: project header,
' cited standards, beam, formwork, support, material, foundation, load and wind parameters, and
' optionally a rebar self-weight breakdown for heavy beams. Input comes from three sources: named
' settings looked up with FindValue/GetData, a sequential data file read field by field through
' nFileNum, and the Steel/NumSteel arrays that supply the heavy-beam tables. Report output is
' produced by the Write*, PowerBmp and table helpers, and appears in the order the calls are made.
' The file reads are spread between the writes, so their count and order must match the file
' layout exactly, including the branches on nTongChang and nMark_GuiFan. Otherwise every later
' value shifts onto the wrong field.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraEditors
Imports System.Math

Partial Public Class Jsj_SMB_High_SP
    Inherits ClsBK

#Region "工程设计模板----石化工艺设备...."
    ''' <summary>
    ''' Writes the report sections from the file's current position and leaves the file positioned
    ''' past this block. strPath is joined directly with "bmp\..." to find the images, so it must
    ''' end with a path separator.
    ''' </summary>
    Private Sub WriteBasicValue_SH(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim fBar_D_L, fGBar_D_Pitch As Single, nJiaBar_Num, nYCBar_Num As Integer
        Dim sTemp As String = ""
        Dim sTemp_ As String, nMark_SteelType, nMark_Jia As Integer
        Dim nBar_D, i As Integer
        Dim fLf_GBar, fLf, fBar_D As Single, fM_Bing, fT_Bing, fBar_Zhonglv, fPi, fB_Bing As Single
        Dim nBasic_Load2, nMark_TT, nG1_Max_KZC As Integer
        Dim sSteel As String
        Dim nVal, nMark_Base As Integer
        Dim nMark_Supp2, nSuppNum1, nTongChang, nCG_G3 As Integer
        Dim fHB, fWind_us, fWind_uz As Single
        Dim fH, fB, fHz, fBw, fJ1_Min, fJ2_Min, fXs_M, fAmp_Max, fH0, fBan_L, fBan_T, fDTL_Pitch, fG2k, fG3k As Single
        Dim fH1_M, fH2_M, fH_Bar_D_L, fH_GBar_D_Pitch, fH_Bar_Zhonglv As Single
        Dim fSteelD_out, fSteelD_Thick, fSteelD_in As Single
        Dim fHC_Bar_D_L, fHC_GBar_D_Pitch, fHC_Bar_Zhonglv, fHC_E, fHC_K1, fHC_K2, fHC_K3, fHC_K4, fHC_Temp1, fHC_Temp2, fHC_Temp3 As Single
        Dim nMark_JiaBar, nMark_HD_Load As Integer
        Dim sPrj, sPart As String
        Dim nMark_GuiFan_XZhong As Integer
        Dim fBi_Gang, fBi_Pi, fSteel1_Bar_Zhonglv As Single

        'A.基本数据
        nMark_JiaBar = Val(GetData(FindValue("梁底是否增加承重立杆2", "")))
        nSuppNum1 = Val(GetData(FindValue("梁底增加承重立杆根数", "")))
        nMark_Supp2 = Val(GetData(FindValue("梁底木方根数", "")))
        nMark_Jia = Val(GetData(FindValue("木方计算方法", "")))
        Dim sBh As String = GetData(FindValue("梁高承重杆间距调整调整间距", ""))
        Dim sJzhjzgz As String = GetData(FindValue("梁高承重杆间距调整调整参数", ""))
        Dim sBldjzgz As String = GetData(FindValue("梁高梁底增加承重杆间距调整", ""))
        fJ1_Min = Val(GetData(FindValue("梁两侧立杆间距", "")))
        fXs_M = Val(GetData(FindValue("立柱梁跨度方向间距2", "")))
        fJ2_Min = Val(GetData(FindValue("梁底支撑小横杆间距2", "")))
        fH1_M = Val(GetData(FindValue("脚手架步距2", "")))
        fH2_M = Val(GetData(FindValue("脚手架顶层或底层步距较大者", "")))
        fHz = Val(GetData(FindValue("脚手架搭设高度2", "")))
        fBw = Val(GetData(FindValue("梁模板支架宽度", "")))
        fLf_GBar = Val(GetData(FindValue("立杆上端伸出至模板支撑点的长度2", "")))
        fLf = Val(GetData(FindValue("梁模板支架底座至扫地杆间距", "")))
        nBar_D = Val(GetData(FindValue("钢管外径2", "")))
        fT_Bing = Val(GetData(FindValue("钢管强度折减系数", "")))
        nG1_Max_KZC = Val(GetData(FindValue("落地梁支架单层模板支架", "")))
        nMark_SteelType = Val(GetData(FindValue("梁截面类型是否单梁", "")))
        fB = Val(GetData(FindValue("梁载面宽度2", "")))
        fH = Val(GetData(FindValue("梁载面高度2", "")))
        fAmp_Max = Val(GetData(FindValue("梁跨度", "")))
        fH0 = Val(GetData(FindValue("梁底标高", "")))
        sSteel = GetData(FindValue("顶托内托梁材料选择", ""))
        fBar_D_L = Val(GetData(FindValue("梁底木方宽度", "")))
        fGBar_D_Pitch = Val(GetData(FindValue("梁底木方高度", "")))
        nBasic_Load2 = Val(GetData(FindValue("梁模板支架楼板荷载计算方式", "")))
        fBan_L = Val(GetData(FindValue("梁支撑梁两侧的楼板计算长度", "")))
        fBan_T = Val(GetData(FindValue("梁支撑梁两侧的楼板厚度", "")))
        fDTL_Pitch = Val(GetData(FindValue("梁底顶托梁间距", "")))
        fBar_D = Val(GetData(FindValue("模板自重2", "")))
        fG2k = Val(GetData(FindValue("混凝土和钢筋自重2", "")))
        fG3k = Val(GetData(FindValue("钢筋自重", "")))
        fBar_Zhonglv = Val(GetData(FindValue("施工均布荷载标准值2", "")))
        fPi = Val(GetData(FindValue("倾倒混凝土的荷载标准值", "")))
        fM_Bing = Val(GetData(FindValue("振捣混凝土的荷载标准值2", "")))
        fB_Bing = Val(GetData(FindValue("承载力设计值调整系数", "")))
        nMark_HD_Load = Val(GetData(FindValue("是否计算风载", "")))
        fHB = Val(GetData(FindValue("基本风压", "")))
        fWind_us = Val(GetData(FindValue("风荷载体型系数", "")))
        fWind_uz = Val(GetData(FindValue("风荷载高度变化系数", "")))
        nMark_Base = Val(GetData(FindValue("支架是否算地基", "")))
        fH_Bar_D_L = Val(GetData(FindValue("支架地基承载力标准值", "")))
        fH_GBar_D_Pitch = Val(GetData(FindValue("支架基础底面面积", "")))
        fH_Bar_Zhonglv = Val(GetData(FindValue("支架脚手架地基承载力调整系数", "")))
        sPrj = GetData(FindValue("工程名称", ""))
        Dim sBw As String = GetData(FindValue("验算部位", ""))
        sPart = GetData(FindValue("验算单元", ""))
        fSteelD_out = Val(GetData(FindValue("石化钢管直径", "")))
        fSteelD_Thick = Val(GetData(FindValue("石化钢管壁厚", "")))
        ' Inner diameter is the outer diameter minus both walls, e.g. 48 outer and 3.0 thick gives
        ' 42. The section properties in 2.4 are derived from this value.
        fSteelD_in = fSteelD_out - fSteelD_Thick * 2
        ' Consumes the first field of the file. The project name shown in the report comes from
        ' the sPrj setting, not from this field.
        Input(nFileNum, sTemp)
        '读入项目名称
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            ' These three coefficients are not locals, so reading them here updates state that
            ' outlives this call. The next two lines copy them into the gf-prefixed variables as
            ' well.
            Input(nFileNum, fDeadL_XiShu)
            Input(nFileNum, fLiveL_XiShu)
            Input(nFileNum, fSteelT_Strength)
            gfDeadL_XiShu = fDeadL_XiShu
            gfLiveL_XiShu = fLiveL_XiShu
            ' The header uses only setting values; no file field is involved.
            WriteT2("工程名称：" + sPrj, False)
            WriteZWL("验算部位：" + sBw, True, False)
            WriteZWL("验算单元：" + sPart, True, False)
            ' The standards list is fixed text and does not depend on any input.
            WriteT2("一、标准依据", False)
            WriteT2("1.1、依据标准:", False)
            WriteZWL("《石油化工设备混凝土基础工程施工质量验收规范》SH/T 3510", True, False)
            WriteZWL("《石油化工设备混凝土基础工程施工技术规程》SH/T 3608", True, False)
            WriteT2("1.2、符合标准:", False)
            WriteZWL("《建筑结构荷载规范》GB50009-2012", True, False)
            WriteZWL("《混凝土结构工程施工规范》GB 50666-2011", True, False)
            WriteZWL("《钢结构设计标准》GB50017-2017", True, False)
            WriteZWL("《建筑地基基础设计规范》GB50007-2011", True, False)
            WriteZWL("《混凝土结构设计规范》GB50010-2010", True, False)
            WriteT2("1.3、参考标准:", False)
            WriteZWL("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", True, False)
            WriteZWL("《建筑施工模板安全技术规范》JGJ 162-2008", True, False)
            WriteZWL("《建筑施工扣件式钢管模板支架技术规程》J10905-2006", True, False)
            ' These reads only advance through the file so that the following reads land on the
            ' right fields. The same variables are reloaded later before anything prints them.
            Input(nFileNum, fHC_GBar_D_Pitch)
            Input(nFileNum, fHC_Temp3)
            Input(nFileNum, fHC_Temp2)
            Input(nFileNum, fHC_Temp1)
            Input(nFileNum, fHC_Temp2)
            Input(nFileNum, fHC_Temp2)
            Input(nFileNum, nCG_G3)
            Input(nFileNum, nTongChang)
            WriteT2("二、计算参数:", False)
            ' The integer selects the diagram file by implicit string conversion, e.g.
            ' nMark_JiaBar = 3 loads "bmp\SH_Type3.WMF". A value with no matching image file fails
            ' inside the image helper.
            sTemp = nMark_JiaBar
            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\SH_Type" + sTemp + ".WMF", 60, 60, True, False)
            WriteT2("2.1梁参数:", False)
            ' The format "###0.00" always prints two decimals, e.g. 0.4 prints as "0.40".
            WriteZWL_U_D("　梁截面宽度 B = " + VB.Format(fB, "###0.00") + "m,", True, False)
            WriteZWL_U_D("　梁截面高度 D = " + VB.Format(fH, "###0.00") + "m,", True, False)
            WriteZWL_U_D("　梁跨度 L = " + VB.Format(fAmp_Max, "###0.00") + "m,", True, False)
            WriteZWL_U_D("　梁底标高 H0 = " + VB.Format(fH0, "###0.00") + "m,", True, False)
            ' Only 0 selects the independent-single-beam text with the overturning-check note; any
            ' other value selects the non-independent text.
            If nMark_SteelType = 0 Then
                WriteZWL_U_D("　本例模板支架支撑的梁为独立单梁，计算中需验算整体抗倾覆。 ", True, False)
            Else
                WriteZWL_U_D("　模板支架支撑的梁为非独立单梁，无需验算整体抗倾覆。 ", True, False)
            End If
            ' 0 means no slab load, 1 means a slab on one side, and any other value falls to the
            ' two-sided slab text. Both slab cases also print the slab width and thickness.
            If nBasic_Load2 = 0 Then
                WriteZWL_U_D("　不考虑梁两侧楼板荷载，支架两侧应分别增加一排操作架。 ", True, False)
            ElseIf nBasic_Load2 = 1 Then
                WriteZWL_U_D("　且梁单侧带有楼板，并计入楼板荷载，支架两侧应分别增加一排操作架。 ", True, False)
                WriteZWL_U_D("　梁单侧楼板计算宽度 Lf = " + VB.Format(fBan_L, "###0.00") + "m,厚度 Tt = " + VB.Format(fBan_T, "###0.00") + "m.", True, False)
            Else
                WriteZWL_U_D("　且梁两侧带有楼板，并计入楼板荷载，支架两侧应分别增加一排操作架。", True, False)
                WriteZWL_U_D("　梁两侧楼板计算宽度 Lf = " + VB.Format(fBan_L, "###0.00") + "m,厚度 Tt = " + VB.Format(fBan_T, "###0.00") + "m.", True, False)
            End If
            WriteT2("2.2梁模板参数:", False)
            ' The fHC_* variables are scratch slots reused for successive groups of file fields.
            ' Each value must be printed before the next Input overwrites it.
            Input(nFileNum, fHC_Bar_D_L)
            Input(nFileNum, fHC_GBar_D_Pitch)
            Input(nFileNum, fHC_Bar_Zhonglv)
            Input(nFileNum, fHC_E)
            WriteZW_U_D("　面板材质：木胶合板，厚度h&b&=" + VB.Format(fHC_Bar_D_L, "###0") + "mm，剪切强度T&b&=" + VB.Format(fHC_GBar_D_Pitch, "###0.0") + "N/mm#2#，抗弯强度f&b&=" + VB.Format(fHC_Bar_Zhonglv, "###0.0") + "N/mm#2#", False, False)
            WriteZWL_U_D("，弹性模量E&b&=" + VB.Format(fHC_E, "###0.0") + "N/mm#2#。", True, False)
            ' When nTongChang is 5 the file holds no timber-section group, so both the reads and
            ' the timber sentence are skipped. nJiaBar_Num and nYCBar_Num then stay 0 and section
            ' 2.4 prints zero properties.
            If nTongChang <> 5 Then
                Input(nFileNum, nJiaBar_Num)
                Input(nFileNum, nYCBar_Num)
                Input(nFileNum, fHC_Bar_D_L)
                Input(nFileNum, fHC_GBar_D_Pitch)
                Input(nFileNum, fHC_Bar_Zhonglv)
                WriteZW_U_D("　木方选用" + VB.Format(nJiaBar_Num, "###0") + "×" + VB.Format(nYCBar_Num, "###0") + "mm，剪切强度T&m&=" + VB.Format(fHC_Bar_D_L, "###0.0") + "N/mm#2#", False, False)
                WriteZWL_U_D("，抗弯强度f&m&=" + VB.Format(fHC_GBar_D_Pitch, "###0.0") + "N/mm#2#，弹性模量E&m&=" + VB.Format(fHC_Bar_Zhonglv, "###0.0") + "N/mm#2#。", True, False)
            End If
            WriteZWL_U_D("　顶托梁材料选择" & sSteel & ",", True, False)
            WriteZWL_U_D("　梁底次龙骨木方宽度 b&m& = " + VB.Format(fBar_D_L, "###0.00") + "mm,高度 h&m& = " + VB.Format(fGBar_D_Pitch, "###0.00") + "mm,", True, False)
            ' The ranges are checked in order: below 5, then 5–8, then 9–11, then 12 and above.
            ' Each range picks which direction the secondary and top-support members run relative
            ' to the beam section.
            If nMark_JiaBar < 5 Then
                WriteZWL_U_D("　梁底模板支撑方式：由垂直于梁截面次龙骨木方支撑，再由平行于梁截面顶托梁木方(或钢管)支撑并传力给支架；", True, False)
                WriteZWL_U_D("　梁两侧模板加固方式：胶合板模板，水平钢管，竖向钢管，穿墙螺丝拉杆。", True, False)
            ElseIf nMark_JiaBar < 9 Then
                WriteZWL_U_D("　梁底模板支撑方式：由平行于梁截面次龙骨木方支撑，再由垂直于梁截面顶托梁木方(或钢管)支撑并传力给支架；", True, False)
                WriteZWL_U_D("　梁两侧模板加固方式：胶合板模板，水平钢管，竖向钢管，穿墙螺丝拉杆。", True, False)
            ElseIf nMark_JiaBar < 12 Then
                WriteZWL_U_D("　梁底模板由平行于梁截面次龙骨木方支撑，再由垂直梁截面顶托梁木方(或钢管)支撑并传力给模架；", True, False)
                WriteZWL_U_D("　梁两侧模板加固方式：胶合板模板，水平钢管，竖向钢管，穿墙螺丝拉杆。", True, False)
            Else
                WriteZWL_U_D("　梁底模板由垂直于梁截面次龙骨木方支撑，再由平行梁截面顶托梁木方(或钢管)支撑并传力给模架；", True, False)
                WriteZWL_U_D("　梁两侧模板加固方式：胶合板模板，水平钢管，竖向钢管，穿墙螺丝拉杆。", True, False)
            End If
            WriteT2("2.3梁底支架参数:", False)
            ' The upright count is printed only for nTongChang up to 4 or equal to 6, 7 or 8. The
            ' values 5 and 9 or more skip this block.
            If nTongChang <= 4 Or nTongChang = 6 Or nTongChang = 7 Or nTongChang = 8 Then
                WriteZWL_U_D("　梁底承重立杆根数 n&L& = " + VB.Format(nSuppNum1, "###0") + ",", True, False)
                ' The transverse row total adds four to the under-beam uprights, e.g. 3 under the
                ' beam gives 7 in the row.
                WriteZWL_U_D("　平行梁截面一排横向支架立杆总根数 n&zj& = " + VB.Format(nSuppNum1 + 4, "###0") + "。", True, False)
                ' Fewer than 2 uprights gives Lc = 0, exactly 2 gives half the beam width (B = 0.6
                ' gives 0.3 m), and 3 or more gives the full width.
                If nSuppNum1 < 2 Then
                    WriteZWL_U_D("　梁底两最外排承重立杆间距 Lc=0", True, False)
                ElseIf nSuppNum1 = 2 Then
                    WriteZWL_U_D("　梁底两最外排承重立杆间距 Lc=B/2=" & fB / 2 & "m", True, False)
                Else
                    WriteZWL_U_D("　梁底两最外排承重立杆间距 Lc=B=" & fB & "m", True, False)
                End If
            End If
            WriteZWL_U_D("　梁底次龙骨木方根数 n&MF& = " + VB.Format(nMark_Supp2, "###0") + ",", True, False)
            WriteZWL_U_D("　梁两侧立杆间距 Lb = " + VB.Format(fJ1_Min, "###0.00") + "m,", True, False)
            WriteZWL_U_D("　立杆沿梁跨度方向间距 La = " + VB.Format(fXs_M, "###0.00") + "m,", True, False)
            WriteZWL_U_D("　梁底支撑小横杆间距 Lh = " + VB.Format(fJ2_Min, "###0.00") + "m,", True, False)
            WriteZWL_U_D("　模板支架步距 h = " + VB.Format(fH1_M, "###0.00") + "m,", True, False)
            WriteZWL_U_D("　模板支架顶层或底层步距较大者 h' = " + VB.Format(fH2_M, "###0.00") + "m,", True, False)
            WriteZWL_U_D("　模板支架搭设高度 H = " + VB.Format(fHz, "###0.00") + "m,", True, False)
            WriteZWL_U_D("", True, False)
            WriteZWL_U_D("　梁模板支架总宽度 B&w& = " + VB.Format(fBw, "###0.00") + "m,", True, False)
            WriteZWL_U_D("　提醒：总宽度指模架包括梁外两侧各设一排操作架的宽度，建议设计者令Bw≥Lb＋2×0.6m，以使梁两侧立杆Bw~Lb之间可作为操作架铺两块架板使用;", True, False)
            WriteZWL_U_D("", True, False)
            WriteZWL_U_D("　立杆上端伸出至模板支撑点的长度 a = " + VB.Format(fLf_GBar, "###0.00") + "m,", True, False)
            WriteZWL_U_D("　提醒：对扣件抗滑传力模式该值不应超过梁底木方的高度，否则模板无法安装", True, False)
            WriteZWL_U_D("", True, False)
            WriteZWL_U_D("　支架底座底部至上层扫地杆的间距 b = " + VB.Format(fLf, "###0.00") + "m,", True, False)
            WriteZWL_U_D("　提醒：该间距不应超过0.2m，，当遇有障碍扫地杆不能拉通时，b应取上层拉通扫地杆至底座底部的最大间距，并进行构造加固，支架高度亦应取最大值。因本软件依据的标准可在立杆顶层顶步设置搭接调整立杆长度，故立杆底部不应设置底托支撑。", True, False)
            WriteZWL_U_D("", True, False)
            ' The tube size is concatenated unformatted, so it prints with the default numeric
            ' text of the values.
            WriteZW_U_D("　采用的钢管类型为 φ" & fSteelD_out & "×" & fSteelD_Thick, False, False)
            WriteZWL_U_D("　钢管强度为" + VB.Format(fSteelT_Strength, "###0.0") + " N/mm#2#,", True, False)
            If nG1_Max_KZC = 0 Then
                WriteZWL_U_D("　模板支架计算考虑单层模板支架。 ", True, False)
            Else
                WriteZWL_U_D("　模板支架计算考虑两层及多层模板支架。 ", True, False)
            End If
            WriteT2("2.4实际采用材料力学几何特性:", False)
            WriteZWL_U_D("　A、梁底木方： ", True, False)
            ' Rectangular timber section from the file-read width and height. For 50×100: I =
            ' 50×100³/12 = 4,166,667 mm⁴, W = 50×100²/6 = 83,333 mm³, i = 0.289×100 = 28.9 mm.
            WriteZWL_U_D("　惯性矩：I = b&M&h&M&#3#/12 = " & VB.Format(nJiaBar_Num, "###0") & "×" & VB.Format(nYCBar_Num, "###0") & "#3#/12 = " & VB.Format(nJiaBar_Num * nYCBar_Num ^ 3 / 12, "###0") & "mm#4#", True, False)
            WriteZWL_U_D("　抵抗矩：W = b&M&h&M&#2#/6 = " & VB.Format(nJiaBar_Num, "###0") & "×" & VB.Format(nYCBar_Num, "###0") & "#2#/6 = " & VB.Format(nJiaBar_Num * nYCBar_Num ^ 2 / 6, "###0") & "mm#3#", True, False)
            WriteZWL_U_D("　回转半径：i = 0.289h&M& = 0.289×" & VB.Format(nYCBar_Num, "###0") & " = " & VB.Format(0.289 * nYCBar_Num, "###0.0") & "mm", True, False)
            WriteZWL_U_D("　B、支架钢管： ", True, False)
            ' Hollow circular tube formulas using outer and inner diameters. For 48 and 42:
            ' 48⁴−42⁴ = 2,196,720, so I ≈ 107,859 mm⁴, W ≈ 4,494 mm³ and i = √(2304+1764)/4 ≈ 15.9
            ' mm.
            WriteZWL_U_D("　惯性矩：I = 0.0491(" & fSteelD_out & "#4# - " & fSteelD_in & "#4#) = " & VB.Format(0.0491 * (fSteelD_out ^ 4 - fSteelD_in ^ 4), "###0") & "mm#4#", True, False)
            WriteZWL_U_D("　抵抗矩：W = 0.0982(" & fSteelD_out & "#4# - " & fSteelD_in & "#4#)/" & fSteelD_out & " = " & VB.Format(0.0982 * (fSteelD_out ^ 4 - fSteelD_in ^ 4) / fSteelD_out, "###0") & "mm#3#", True, False)
            WriteZWL_U_D("　回转半径：i = (" & fSteelD_out & "#2# + " & fSteelD_in & "#2#)#0.5#/4 = " & VB.Format(((fSteelD_out ^ 2 + fSteelD_in ^ 2) ^ 0.5) / 4, "###0.0") & "mm", True, False)
            WriteT2("2.5地基参数:", False)
            ' Only the value 1 prints the foundation data and table image; any other value states
            ' that no bearing check is needed.
            If nMark_Base = 1 Then
                WriteZWL_U_D("　地基承载力特征值 g&k& = " + VB.Format(fH_Bar_D_L, "###0.00") + "kN/m#2#,", True, False)
                WriteZWL_U_D("　基础底面扩展面积 A = " + VB.Format(fH_GBar_D_Pitch, "###0.00") + "m#2#,", True, False)
                WriteZWL_U_D("　地基承载力调整系数按下表取值，本例取 K&c& = " + VB.Format(fH_Bar_Zhonglv, "###0.00") + "", True, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "bmp\SH_Base.bmp", 100, 100, True, False)
            Else
                WriteZWL_U_D("　无需验算地基承载力。", True, False)
            End If
            ' This field holds the support self-weight G6k that is printed below with four
            ' decimals. No other read may come between this one and that line.
            Input(nFileNum, fHC_Bar_D_L)
            WriteT2("2.6荷载参数:", False)
            WriteT3("A、永久荷载", False)
            WriteZWL_U_D("a、模板自重可按下表取值，本例取 G&1k& = " + VB.Format(fBar_D, "###0.00") + "kN/m#2#,", True, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\SH_MB_G.bmp", 90, 90, True, False)
            WriteZWL_U_D("b、新浇筑混凝土自重 G&2k& = " + VB.Format(fG2k, "###0.00") + "kN/m#3#,", True, False)
            ' Converts the rebar line load into a weight per unit volume of beam, e.g. 1.2 kN/m
            ' over 0.4×0.75 m gives 1.2/0.3 = 4.000 kN/m³.
            WriteZWL_U_D("c、梁钢筋自重合计 G&3k& = " + VB.Format(fG3k, "###0.000") + "/(" & VB.Format(fB, "###0.000") + "×" + VB.Format(fH, "###0.000") & ")=" & VB.Format(fG3k / fB / fH, "###0.000") & "kN/m#3#，若为重型梁应单独计算，见2.7详细计算过程。", True, False)
            WriteZWL_U_D("提醒：对梁上无板的一般梁可取G3k =1.5kN/m3，对梁上有板的一般梁可取G3k =1.5＋1.1＝2.6kN/m3, 对重大型梁板可按本软件提示计算确定，亦可自行计算输入。", True, False)
            WriteZWL_U_D("d、模板支架自重可按下表取值 G&6k& = " + VB.Format(fHC_Bar_D_L, "###0.0000") + "kN/m。", True, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\SH_GG_G1.bmp", 70, 70, True, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\SH_GG_G2.bmp", 70, 70, True, False)
            WriteT3("B、可变荷载", False)
            WriteZWL_U_D("a、施工人员及设备均布荷载标准值 Q&1k& = " + VB.Format(fBar_Zhonglv, "###0.00") + "kN/m#2#,", True, False)
            WriteZWL_U_D("b、浇筑混凝土未预见因素对模板支架产生的水平荷载标准值：Q&2k& (当需验算总体稳定或抗倾覆时经计算取值，取模板上混凝土和钢筋重量的2％，并以线荷载形式作用在模板支架上端与风荷载同向的水平方向),", True, False)
            WriteZWL_U_D("c、倾倒混凝土的竖向荷载标准值 Q&3k1& = " + VB.Format(fPi, "###0.00") + "kN/m#2#,", True, False)
            WriteZWL_U_D("d、振捣混凝土的竖向荷载标准值 Q&4k1& = " + VB.Format(fM_Bing, "###0.00") + "kN/m#2#,", True, False)
            WriteZWL_U_D("注：Q&4k1&与 Q&3k1&在GB50666中没有提到，但实际施工中确实存在，尤其在梁板混凝土即将浇筑满时，这两个荷载对模架安全起重要作用，此前的标准甚至还要专门考虑大型浇筑设备的倾倒荷载。比如大型吊斗、较高的泵管，甚至一些振捣工有在混凝土表面使振捣棒插入混凝土底部的倾向，本软件在考虑此两个荷载的同时，不再计入大型吊斗、较高泵管的荷载，对有类似情况者请验算者按实际情况考虑取值。", True, False)
            WriteT3("C、风荷载", False)
            WriteZWL_U_D("a、高度Z处的风振系数取 β&z& = 1.0；", True, False)
            WriteZWL_U_D("b、风压高度变化系数 μ&z& = " + VB.Format(fWind_uz, "###0.00") + "，", True, False)
            WriteZWL_U_D("c、基本风压 W&0& = " + VB.Format(fHB, "###0.00") + "kN/m#2#,", True, False)
            WriteZWL_U_D("　　提醒，以上三值应按GB50009中重现期n=10年和项目所在区域实际情况采用；", True, False)
            WriteZWL_U_D("d、风荷载体型系数 μ&s& ，应根据验算需要按下表选取,", True, False)
            WriteZWL_U_D("　　提醒，当为周围完全封闭式支架或模板应按下表取值，当为敞开式支架应按后续要求计算；", True, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\SH_Wind_us.bmp", 80, 80, True, False)
            ' The file holds one extra token when nTongChang is 6 to 9. LineInput then discards
            ' the rest of the current line, so the numbered groups below start on a fresh line.
            Input(nFileNum, sTemp)
            If nTongChang = 6 Or nTongChang = 7 Or nTongChang = 8 Or nTongChang = 9 Then
                Input(nFileNum, sTemp)
            End If
            sTemp = LineInput(nFileNum)
            '1
            Input(nFileNum, fHC_Bar_D_L)
            Input(nFileNum, fHC_GBar_D_Pitch)
            Input(nFileNum, fHC_Bar_Zhonglv)
            Input(nFileNum, fHC_E)
            Input(nFileNum, nMark_TT)
            '2
            Input(nFileNum, fHC_Bar_D_L)
            Input(nFileNum, fHC_GBar_D_Pitch)
            Input(nFileNum, nMark_TT)
            '3
            Input(nFileNum, fHC_Bar_D_L)
            Input(nFileNum, fHC_GBar_D_Pitch)
            Input(nFileNum, fHC_Bar_Zhonglv)
            Input(nFileNum, fHC_Bar_D_L)
            ' nMark_GuiFan is not a local. When it is 1, the file carries eight more values and
            ' the partial load-factor section is written; otherwise those fields are absent and
            ' must not be read.
            If nMark_GuiFan = 1 Then
                Input(nFileNum, fHC_Bar_D_L)
                Input(nFileNum, fHC_GBar_D_Pitch)
                Input(nFileNum, fHC_Bar_Zhonglv)
                Input(nFileNum, fHC_E)
                Input(nFileNum, fHC_K1)
                Input(nFileNum, fHC_K2)
                Input(nFileNum, fHC_K3)
                Input(nFileNum, fHC_K4)
                WriteT3("D、荷载效应组合分项系数：", False)
                WriteZWL_U_D("a、永久荷载分项系数：当计算强度时，取 γ&G& = 1.35；当计算变型时，取γ&G& = 1.0", True, False)
                WriteZWL_U_D("b、可变荷载分项系数：取γ&Q& = 1.4", True, False)
            End If
            ' The heavy-beam block reads nothing from the file. It draws only on the Steel and
            ' NumSteel arrays, so enabling it does not change the file position.
            nMark_GuiFan_XZhong = c2dbl(GetData(FindValue("石化重型梁选择", "")))
            ' Steel density in kg/m³ and the value of pi used by every rebar weight formula below.
            ' Each weight is area in mm² times length in mm times count, divided by 10⁹ for m³,
            ' then multiplied by density and by 9.8 to give newtons.
            fBi_Gang = 7850
            fBi_Pi = 3.1415925
            If nMark_GuiFan_XZhong = 1 Then
                WriteZWL("", True, False)
                WriteT2("2.7重大型梁板钢筋自重选择参数核算:", False)
                WriteZWL_U_D("提醒：本软件提供了一个计算梁及其相关联的板、吊梁、埋件等自重G&3k&的程序，可参照图中示意计算，也可自行计算后直接输入。", True, False)
                WriteSpace(12, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "bmp\SH_Steel.bmp", 100, 80, True, False)
                WriteZWL("", True, False)
                WriteT3("2.7.1梁本体纵向钢筋", False)
                setFont(False, Color.Black, 12, False, 3, 0, True, False)
                ' Each table gets its own id (1001 to 1007), which the later SetTab* and
                ' WriteCellS calls use to address it. Reusing an id would direct cells to the
                ' wrong table.
                nVal = 1001
                ' Row count is the item count plus one header row. Row 1 takes the headers and
                ' rows 2 onward take the data.
                InsertTable(nVal, NumSteel(0) + 1, 4, False)
                SetTabPos(nVal, 800, False)
                SetTabColWidth(nVal, 1, 1000, False)
                SetTabColWidth(nVal, 2, 2000, False)
                SetTabColWidth(nVal, 3, 2000, False)
                SetTabColWidth(nVal, 4, 2000, False)
                ' Table row i shows array entry i−1, so the Steel data is indexed from 1. If
                ' NumSteel is 0 the loop does not run and only the header row is filled.
                For i = 2 To CInt(NumSteel(0) + 1)
                    ' Str puts a leading space before non-negative numbers. Math.Round rounds
                    ' midpoints to even, so 2.5 becomes 2.
                    sTemp_ = Str(Round(Steel(0, 0, i - 1), 0))
                    WriteCellS(nVal, i, 1, sTemp_, False)
                    sTemp_ = Str(Round(Steel(0, 1, i - 1), 2))
                    WriteCellS(nVal, i, 2, sTemp_, False)
                    sTemp_ = Str(Round(Steel(0, 2, i - 1), 0))
                    WriteCellS(nVal, i, 3, sTemp_, False)
                    ' Longitudinal bars use a fixed 1000 mm length. Diameter 20 with 4 bars:
                    ' π×20²/4 = 314.16 mm² × 1000 mm = 3.1416×10⁻⁴ m³, times 7850 and 9.8 gives
                    ' 24.17 N per bar, so 96.7 N in total.
                    fSteel1_Bar_Zhonglv = (9.8 * fBi_Gang * fBi_Pi * Steel(0, 1, i - 1) ^ 2 / 4 * 1000 * Steel(0, 2, i - 1)) / 1000 / 1000 / 1000
                    sTemp_ = Str(Round(fSteel1_Bar_Zhonglv, 2))
                    WriteCellS(nVal, i, 4, sTemp_, False)
                Next
                ' The headers are written after the data rows; this works because every cell is
                ' addressed by row and column rather than written in sequence.
                WriteCellS(nVal, 1, 1, "类型编号", False)
                WriteCellS(nVal, 1, 2, "直径(mm)", False)
                WriteCellS(nVal, 1, 3, "根数", False)
                WriteCellS(nVal, 1, 4, "钢筋重量(N/m)", False)
                ' Restores the body font after the table. Each table section follows the same
                ' font, table, rows, headers, restore sequence.
                setFont(True, Color.Black, -1, False, 0, 0, False, False)
                WriteZWL("", True, False)
                '2.7.2拉筋
                WriteT3("2.7.2拉筋", False)
                setFont(False, Color.Black, 12, False, 3, 0, True, False)
                nVal = 1002
                InsertTable(nVal, NumSteel(1) + 1, 5, False)
                SetTabPos(nVal, 800, False)
                SetTabColWidth(nVal, 1, 1000, False)
                SetTabColWidth(nVal, 2, 1400, False)
                SetTabColWidth(nVal, 3, 1400, False)
                SetTabColWidth(nVal, 4, 1200, False)
                SetTabColWidth(nVal, 5, 2000, False)
                For i = 2 To CInt(NumSteel(1) + 1)
                    sTemp_ = Str(Round(Steel(1, 0, i - 1), 0))
                    WriteCellS(nVal, i, 1, sTemp_, False)
                    sTemp_ = Str(Round(Steel(1, 1, i - 1), 2))
                    WriteCellS(nVal, i, 2, sTemp_, False)
                    sTemp_ = Str(Round(Steel(1, 2, i - 1), 2))
                    WriteCellS(nVal, i, 3, sTemp_, False)
                    sTemp_ = Str(Round(Steel(1, 3, i - 1), 0))
                    WriteCellS(nVal, i, 4, sTemp_, False)
                    ' Tie length is the beam width plus the larger of 10×diameter or 75 mm. For
                    ' diameter 8 and width 300: 300+80 = 380 mm × 50.27 mm² ≈ 19,100 mm³, about
                    ' 1.47 N per tie before multiplying by the count.
                    fSteel1_Bar_Zhonglv = (9.8 * fBi_Gang * fBi_Pi * Steel(1, 1, i - 1) ^ 2 / 4 * (Steel(1, 2, i - 1) + mdlPublic.Max(10 * Steel(1, 1, i - 1), 75)) * Steel(1, 3, i - 1)) / 1000 / 1000 / 1000
                    sTemp_ = Str(Round(fSteel1_Bar_Zhonglv, 2))
                    WriteCellS(nVal, i, 5, sTemp_, False)
                Next
                WriteCellS(nVal, 1, 1, "类型编号", False)
                WriteCellS(nVal, 1, 2, "直径(mm)", False)
                WriteCellS(nVal, 1, 3, "梁宽(mm)", False)
                WriteCellS(nVal, 1, 4, "根数", False)
                WriteCellS(nVal, 1, 5, "钢筋重量(N/m)", False)
                setFont(True, Color.Black, -1, False, 0, 0, False, False)
                WriteZWL("", True, False)
                '2.7.3吊筋
                WriteT3("2.7.3吊筋", False)
                setFont(False, Color.Black, 12, False, 3, 0, True, False)
                nVal = 1003
                InsertTable(nVal, NumSteel(2) + 1, 5, False)
                SetTabPos(nVal, 800, False)
                SetTabColWidth(nVal, 1, 1000, False)
                SetTabColWidth(nVal, 2, 1400, False)
                SetTabColWidth(nVal, 3, 1200, False)
                SetTabColWidth(nVal, 4, 1400, False)
                SetTabColWidth(nVal, 5, 2000, False)
                For i = 2 To CInt(NumSteel(2) + 1)
                    sTemp_ = Str(Round(Steel(2, 0, i - 1), 0))
                    WriteCellS(nVal, i, 1, sTemp_, False)
                    sTemp_ = Str(Round(Steel(2, 1, i - 1), 2))
                    WriteCellS(nVal, i, 2, sTemp_, False)
                    sTemp_ = Str(Round(Steel(2, 2, i - 1), 0))
                    WriteCellS(nVal, i, 3, sTemp_, False)
                    sTemp_ = Str(Round(Steel(2, 3, i - 1), 2))
                    WriteCellS(nVal, i, 4, sTemp_, False)
                    ' Hanger weight is the bar area times the length in column 4 (Steel(2,3))
                    ' times the count in column 3 (Steel(2,2)).
                    fSteel1_Bar_Zhonglv = (9.8 * fBi_Gang * fBi_Pi * Steel(2, 1, i - 1) ^ 2 / 4 * Steel(2, 3, i - 1) * Steel(2, 2, i - 1)) / 1000 / 1000 / 1000
                    sTemp_ = Str(Round(fSteel1_Bar_Zhonglv, 2))
                    WriteCellS(nVal, i, 5, sTemp_, False)
                Next
                WriteCellS(nVal, 1, 1, "类型编号", False)
                WriteCellS(nVal, 1, 2, "直径(mm)", False)
                WriteCellS(nVal, 1, 3, "根数", False)
                WriteCellS(nVal, 1, 4, "钢筋长度", False)
                WriteCellS(nVal, 1, 5, "钢筋重量(N/m)", False)
                setFont(True, Color.Black, -1, False, 0, 0, False, False)
                WriteZWL("", True, False)
                '2.7.4箍筋
                WriteT3("2.7.4箍筋", False)
                setFont(False, Color.Black, 12, False, 3, 0, True, False)
                nVal = 1004
                InsertTable(nVal, NumSteel(3) + 1, 6, False)
                SetTabPos(nVal, 800, False)
                SetTabColWidth(nVal, 1, 800, False)
                SetTabColWidth(nVal, 2, 1100, False)
                SetTabColWidth(nVal, 3, 1100, False)
                SetTabColWidth(nVal, 4, 1100, False)
                SetTabColWidth(nVal, 5, 1100, False)
                SetTabColWidth(nVal, 6, 1700, False)
                For i = 2 To CInt(NumSteel(3) + 1)
                    sTemp_ = Str(Round(Steel(3, 0, i - 1), 0))
                    WriteCellS(nVal, i, 1, sTemp_, False)
                    sTemp_ = Str(Round(Steel(3, 1, i - 1), 2))
                    WriteCellS(nVal, i, 2, sTemp_, False)
                    sTemp_ = Str(Round(Steel(3, 2, i - 1), 2))
                    WriteCellS(nVal, i, 3, sTemp_, False)
                    sTemp_ = Str(Round(Steel(3, 3, i - 1), 2))
                    WriteCellS(nVal, i, 4, sTemp_, False)
                    sTemp_ = Str(Round(Steel(3, 4, i - 1), 0))
                    WriteCellS(nVal, i, 5, sTemp_, False)
                    ' Stirrup length is the perimeter 2×(width+height) plus two hooks of max(10d,
                    ' 75), and the count per metre is 1000/spacing + 1. For d = 10, 300×600,
                    ' spacing 200: 2000 mm × 78.54 mm² × 6 ≈ 942,500 mm³, which is about 72.5 N/m.
                    fSteel1_Bar_Zhonglv = (9.8 * fBi_Gang * fBi_Pi * Steel(3, 1, i - 1) ^ 2 / 4 * ((Steel(3, 2, i - 1) + Steel(3, 3, i - 1)) * 2 + mdlPublic.Max(10 * Steel(3, 1, i - 1), 75) * 2) * (1000 / Steel(3, 4, i - 1) + 1)) / 1000 / 1000 / 1000
                    sTemp_ = Str(Round(fSteel1_Bar_Zhonglv, 2))
                    WriteCellS(nVal, i, 6, sTemp_, False)
                Next
                WriteCellS(nVal, 1, 1, "类型编号", False)
                WriteCellS(nVal, 1, 2, "箍筋直径(mm)", False)
                WriteCellS(nVal, 1, 3, "箍筋宽度(mm)", False)
                WriteCellS(nVal, 1, 4, "箍筋高度(mm)", False)
                WriteCellS(nVal, 1, 5, "箍筋间距(mm)", False)
                WriteCellS(nVal, 1, 6, "钢筋重量(N/m)", False)
                setFont(True, Color.Black, -1, False, 0, 0, False, False)
                WriteZWL("", True, False)
                '2.7.5次梁钢筋
                WriteT3("2.7.5次梁钢筋", False)
                setFont(False, Color.Black, 12, False, 3, 0, True, False)
                nVal = 1005
                InsertTable(nVal, NumSteel(4) + 1, 5, False)
                SetTabPos(nVal, 800, False)
                SetTabColWidth(nVal, 1, 1000, False)
                SetTabColWidth(nVal, 2, 1400, False)
                SetTabColWidth(nVal, 3, 1200, False)
                SetTabColWidth(nVal, 4, 1400, False)
                SetTabColWidth(nVal, 5, 2000, False)
                For i = 2 To CInt(NumSteel(4) + 1)
                    sTemp_ = Str(Round(Steel(4, 0, i - 1), 0))
                    WriteCellS(nVal, i, 1, sTemp_, False)
                    sTemp_ = Str(Round(Steel(4, 1, i - 1), 2))
                    WriteCellS(nVal, i, 2, sTemp_, False)
                    sTemp_ = Str(Round(Steel(4, 2, i - 1), 0))
                    WriteCellS(nVal, i, 3, sTemp_, False)
                    sTemp_ = Str(Round(Steel(4, 3, i - 1), 0))
                    WriteCellS(nVal, i, 4, sTemp_, False)
                    ' Secondary-beam bars are weighed over a length equal to the main beam width
                    ' (Steel(4,3)) and multiplied by their count.
                    fSteel1_Bar_Zhonglv = 9.8 * fBi_Gang * fBi_Pi * Steel(4, 1, i - 1) ^ 2 / 4 * Steel(4, 3, i - 1) * Steel(4, 2, i - 1) / 1000 / 1000 / 1000
                    sTemp_ = Str(Round(fSteel1_Bar_Zhonglv, 2))
                    WriteCellS(nVal, i, 5, sTemp_, False)
                Next
                WriteCellS(nVal, 1, 1, "类型编号", False)
                WriteCellS(nVal, 1, 2, "直径(mm)", False)
                WriteCellS(nVal, 1, 3, "根数", False)
                WriteCellS(nVal, 1, 4, "主梁宽(mm)", False)
                WriteCellS(nVal, 1, 5, "钢筋重量(N/m)", False)
                setFont(True, Color.Black, -1, False, 0, 0, False, False)
                WriteZWL("", True, False)
                '2.7.6板钢筋
                WriteT3("2.7.6板钢筋", False)
                setFont(False, Color.Black, 12, False, 3, 0, True, False)
                nVal = 1006
                InsertTable(nVal, NumSteel(5) + 1, 5, False)
                SetTabPos(nVal, 800, False)
                SetTabColWidth(nVal, 1, 1000, False)
                SetTabColWidth(nVal, 2, 1300, False)
                SetTabColWidth(nVal, 3, 1400, False)
                SetTabColWidth(nVal, 4, 1300, False)
                SetTabColWidth(nVal, 5, 2000, False)
                For i = 2 To CInt(NumSteel(5) + 1)
                    sTemp_ = Str(Round(Steel(5, 0, i - 1), 0))
                    WriteCellS(nVal, i, 1, sTemp_, False)
                    sTemp_ = Str(Round(Steel(5, 1, i - 1), 2))
                    WriteCellS(nVal, i, 2, sTemp_, False)
                    sTemp_ = Str(Round(Steel(5, 2, i - 1), 0))
                    WriteCellS(nVal, i, 3, sTemp_, False)
                    sTemp_ = Str(Round(Steel(5, 3, i - 1), 0))
                    WriteCellS(nVal, i, 4, sTemp_, False)
                    ' Slab bars are weighed over the main beam width, with 1000/spacing + 1 bars
                    ' per metre. Spacing 150 gives 7.67 bars.
                    fSteel1_Bar_Zhonglv = 9.8 * fBi_Gang * fBi_Pi * Steel(5, 1, i - 1) ^ 2 / 4 * Steel(5, 3, i - 1) * (1000 / Steel(5, 2, i - 1) + 1) / 1000 / 1000 / 1000
                    sTemp_ = Str(Round(fSteel1_Bar_Zhonglv, 2))
                    WriteCellS(nVal, i, 5, sTemp_, False)
                Next
                WriteCellS(nVal, 1, 1, "类型编号", False)
                WriteCellS(nVal, 1, 2, "直径(mm)", False)
                WriteCellS(nVal, 1, 3, "板钢筋间距(mm)", False)
                WriteCellS(nVal, 1, 4, "主梁宽(mm)", False)
                WriteCellS(nVal, 1, 5, "钢筋重量(N/m)", False)
                setFont(True, Color.Black, -1, False, 0, 0, False, False)
                WriteZWL("", True, False)
                '2.7.7预埋件
                WriteT3("2.7.7预埋件", False)
                setFont(False, Color.Black, 12, False, 3, 0, True, False)
                nVal = 1007
                InsertTable(nVal, NumSteel(6) + 1, 4, False)
                SetTabPos(nVal, 800, False)
                SetTabColWidth(nVal, 1, 1000, False)
                SetTabColWidth(nVal, 2, 1900, False)
                SetTabColWidth(nVal, 3, 1900, False)
                SetTabColWidth(nVal, 4, 2200, False)
                For i = 2 To CInt(NumSteel(6) + 1)
                    sTemp_ = Str(Round(Steel(6, 0, i - 1), 0))
                    WriteCellS(nVal, i, 1, sTemp_, False)
                    sTemp_ = Str(Round(Steel(6, 1, i - 1), 2))
                    WriteCellS(nVal, i, 2, sTemp_, False)
                    sTemp_ = Str(Round(Steel(6, 2, i - 1), 0))
                    WriteCellS(nVal, i, 3, sTemp_, False)
                    ' Embedded parts are entered by mass, so the weight is kg × quantity × 9.8,
                    ' e.g. 5 kg × 2 = 98 N. No density or area is involved.
                    fSteel1_Bar_Zhonglv = 9.8 * Steel(6, 1, i - 1) * Steel(6, 2, i - 1)
                    sTemp_ = Str(Round(fSteel1_Bar_Zhonglv, 2))
                    WriteCellS(nVal, i, 4, sTemp_, False)
                Next
                WriteCellS(nVal, 1, 1, "类型编号", False)
                WriteCellS(nVal, 1, 2, "重量(kg)", False)
                WriteCellS(nVal, 1, 3, "数量", False)
                WriteCellS(nVal, 1, 4, "预埋件重量(N/m)", False)
                setFont(True, Color.Black, -1, False, 0, 0, False, False)
                WriteZWL("", True, False)
                ' The total in Steel(10,0,0) is taken as kN/m: ×1000 gives the N/m figure, and
                ' dividing by B×H gives G3k. For example, 2.0 kN/m over 0.4×1.0 m gives 5.000
                ' kN/m³.
                WriteZWL_U_D("计算钢筋总重量为：" + VB.Format(Steel(10, 0, 0) * 1000, "###0.00") + "N/m = " + VB.Format(Steel(10, 0, 0), "###0.000") + "kN/m", True, False)
                WriteZWL_U_D("折算为G&3k& = " + VB.Format(Steel(10, 0, 0), "###0.000") + "/(" + VB.Format(fB, "###0.00") + "×" + VB.Format(fH, "###0.00") + ") = " + VB.Format(Steel(10, 0, 0) / fB / fH, "###0.000") + "kN/m#3#", True, False)
            End If
            ' These final reads consume the rest of this block's fields, so the file position ends
            ' past the block whichever report branches were taken.
            Input(nFileNum, nMark_TT)
            Input(nFileNum, fHC_Bar_D_L)
            Input(nFileNum, fHC_GBar_D_Pitch)
            Input(nFileNum, fHC_Bar_Zhonglv)
            Input(nFileNum, fHC_E)
            Input(nFileNum, fHC_Temp2)
            Input(nFileNum, nMark_TT)
        End With
    End Sub
#End Region
End Class
