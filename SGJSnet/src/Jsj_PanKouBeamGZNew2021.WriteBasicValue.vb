' Turns a parameter file written by the matching calculation step into the opening "basis and
' parameters" section of a report for a disk-lock beam formwork support. WriteBasicValue first
' takes several settings through getdata(FindValue(...)), then reads the open file nFileNum value
' by value in a fixed order and appends formatted text and diagrams to the shared rich-text
' control. The file order is the contract: every value is read even when it is not printed, so the
' next read stays aligned. Along the way it fills class fields such as the standard code, load
' factors, pole strengths and the wind flag.
Imports Xceed.Words.NET
Imports Xceed.Document.NET
Imports TXTextControl
Imports DevExpress.XtraEditors
Imports SGJSnet.Jsj_FileIO4
Imports System.Data.SQLite
Imports Microsoft.VisualBasic

Partial Public Class Jsj_PanKouBeamGZNew2021

    Inherits ClsBK

    'PowerBmp为成员变量

    '2个设计系数

    '施工均布荷载标准值，堆放荷载标准值

        '钢管强度设计值
        ''' <summary>
        ''' Reads the basic parameters from the open file nFileNum in a fixed order and appends them
        ''' to the shared report control. strPath and strWork locate the diagram files. Any change
        ''' to the read order must match the file writer.
        ''' </summary>
        Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
            '梁底是否增加承重立杆  1增加2根 0不增 2或其它增加1根
            Dim fZhongLiLiGan As String = ""
            ' These come from the settings lookup, not from the file, so they never shift the read
            ' position; fLiangDiZengJi (0, 1 or 2) later picks the extra-pole sentence and which
            ' diagram is inserted.
            Dim fLiangDiZengJi As Integer = Val(getdata(FindValue("梁底是否增加承重立杆2", "")))
            Dim fLGgangpao As Integer = Val(getdata(FindValue("盘扣式立杆钢管材质", "")))
            Dim fLHgangpao As Integer = Val(getdata(FindValue("盘扣式横杆钢管材质", "")))
            Dim fL_GangGuan_wallRoud As Single = Val(getdata(FindValue("盘扣式立杆钢管外径", "")))
            Dim fL_GangGuan_wallW As Single = Val(getdata(FindValue("盘扣式立杆钢管壁厚", "")))

            Dim fH_GangGuan_wallRoud As Single = Val(getdata(FindValue("盘扣式横杆钢管外径", "")))
            Dim fH_GangGuan_wallW As Single = Val(getdata(FindValue("盘扣式横杆钢管壁厚", "")))

            ' Divisor for both pole strengths below; clamped on the next lines before use.
            Dim fChengZaiGuan As Single = Val(getdata(FindValue("盘扣式承载力设计值调整系数", "")))

            '从文件中读取的临时数据
            Dim t1, t2, t3, t4, t5, t6, t7, t8, t22, fR1, fR2 As Single
            ' nTemp is a scratch slot for file fields that must be consumed but are not printed,
            ' and it is also reused for the several on/off flags read later.
            Dim nTemp, nXiaoLengB, nXiaoLengH, fLiangDetZheng, nLiangDiZengJi As Integer

            ' Keeps the divisor at least 1, so a zero or fractional setting never divides the
            ' strengths; 0 or 0.5 both become 1, and the strength can never exceed the base value
            ' times t1.
            If fChengZaiGuan < 1 Then fChengZaiGuan = 1

            '次龙骨选择，托梁选择
            Dim fChigulong As String = getdata(FindValue("盘扣式次龙骨选择", ""))
            Dim fTuoliang As String = getdata(FindValue("盘扣式托梁选择", ""))


            '梁两侧立杆横距
            Dim Lm_xiangju_L As Single = Val(getdata(FindValue("盘扣式梁两侧板底横距", "")))

            '梁两侧板底距立杆定距
            Dim Lm_juli_L As Single = Val(getdata(FindValue("盘扣式梁两侧板底纵距", "")))

            '梁两侧非共用板底距立杆定距
            Dim Lm_juli_fei As Single = Val(getdata(FindValue("盘扣式梁两侧非共用板底纵距", "")))

            '是否考虑风荷载
            blnWind = Val(getdata(FindValue("盘扣式是否计算风载", "")))

            '以下开始从文件中读数据
            '读标题
            Input(nFileNum, fZhongLiLiGan)
            ' rt points at the form's shared report control, so the text goes straight into
            ' whatever the control already holds, in call order.
            Dim rt As MyRechTxt2
            rt = frmTestMyControl.MyRechTxt1
            rt.InsertLineString("", False)
            '规范编号 0 规范 1 手册
            Input(nFileNum, nMark_GuiFan)
            '荷载分项系数变化系数
            Input(nFileNum, gfImp_XiShu)

            '2个设计系数
            Input(nFileNum, fDeadL_XiShu) '永久荷载分项系数
            ' These two factors must come right after gfImp_XiShu; reading them out of order would
            ' shift every later field.
            Input(nFileNum, fLiveL_XiShu) '可变荷载分项系数

            Input(nFileNum, fSteelT_Strength) '钢筋强度设计值
            '----------------------------------
            gfDeadL_XiShu = fDeadL_XiShu '永久荷载分项系数
            ' With the line above, the factors just read are mirrored into the g-prefixed fields.
            gfLiveL_XiShu = fLiveL_XiShu '可变荷载分项系数

            '输出依据
            SetHead_2(False)
            rt.InsertLineString("依据规范:", False)
            SetDefault(False)

            ' The standards list depends on the code read from the file: 0 and 1 print fixed
            ' lines, 2 writes three entries through yGuifan plus fixed lines, and any other value
            ' skips this block entirely.
            If nMark_GuiFan = 0 Then
                rt.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                rt.InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            ElseIf nMark_GuiFan = 1 Then
                rt.InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            ElseIf nMark_GuiFan = 2 Then
                WriteZWL(yGuifan("GB55023", False), True, False)
                WriteZWL(yGuifan("GB55006", False), True, False)
                WriteZWL(yGuifan("GB55005", False), True, False)
                rt.InsertLineString("《建筑施工承插型盘扣式钢管脚手架安全技术标准》JGJ/T231-2021", False)
                rt.InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
                rt.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            End If

            '《施工脚手架通用规范》GB55023-2022
            If nMark_GuiFan <> 2 Then WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)

            '《承插型盘扣式钢管支架构件》JG/T 503-2016
            rt.InsertLineString("《承插型盘扣式钢管支架构件》JG/T 503-2016", False)

            'JGJ162-2008
            rt.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)

            rt.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)

            rt.InsertLineString("《钢结构设计标准》GB50017-2017", False)

            rt.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            rt.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)

            rt.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)

            SetHead_2(False)
            rt.InsertLineString("计算参数:", False)
            SetDefault(False)
            ' Despite its label, t1 is used as a multiplier on the base steel strength; it is
            ' reused later for other values.
            Input(nFileNum, t1) '钢号
            '------------------------------------------------------------
            '钢管强度设计值
            '----------------------------------------
            If fLGgangpao = 0 Then
                WriteZWL_U_D("立杆钢管选择Q235,强度为205N/mm#2#", True, False)
                ' Strength equals base times t1 over the clamped coefficient; for example t1 = 0.9
                ' and coefficient 1 gives 205 × 0.9 / 1 = 184.5 N/mm², and 0 selects Q235 while
                ' any other value selects Q355.
                fStrengthPole = 205 * t1 / fChengZaiGuan
            Else
                WriteZWL_U_D("立杆钢管选择Q355,强度为300N/mm#2#", True, False)
                fStrengthPole = 300 * t1 / fChengZaiGuan
            End If

            If fLHgangpao = 0 Then
                WriteZWL_U_D("水平杆钢管选择Q235,强度为205N/mm#2#,", True, False)
                fStrengthPoleH = 205 * t1 / fChengZaiGuan
            Else
                WriteZWL_U_D("水平杆钢管选择Q355,强度为300N/mm#2#,", True, False)
                fStrengthPoleH = 300 * t1 / fChengZaiGuan
            End If

            ' Only for code 2 and above; the two coefficients are printed as the raw setting text,
            ' while the strengths above use the clamped number, so a setting below 1 prints
            ' differently from what was used.
            If nMark_GuiFan >= 2 Then
                WriteZWL_U_D("结构重要性系数取" + getdata(FindValue("盘扣式结构重要性系数", "")) + "；", True, False)
                WriteZWL_U_D("承载力设计值调整系数取" + getdata(FindValue("盘扣式承载力设计值调整系数", "")) + "；", True, False)
            End If
            WriteZWL_U_D("考虑脚手架重复使用和折旧情况：", True, False)
            WriteZW_U_D("立杆钢管强度设计值取" & Format(fStrengthPole, "###0.0") + "N/mm#2#，", False, False)
            WriteZWL_U_D("水平钢管强度设计值取" & Format(fStrengthPoleH, "###0.0") + "N/mm#2#。", True, False)


            ' From here t22 is reused for section width, pole spacing, step and top step; each
            ' value is printed right after it is read, before it is overwritten.
            Input(nFileNum, t8) '支架高度
            rt.InsertString("模板支架搭设高度为" + Format(t8, "###0.0") + "m，", False)
            rt.InsertLineString("", False)

            Input(nFileNum, t22) '截面宽
            Input(nFileNum, t7) '截面高
            rt.InsertString("梁截面 B×D=" + Format(t22, "###0") + "mm×", False)
            rt.InsertString(Format(t7, "###0") + "mm，", False)

            Input(nFileNum, t22) '梁底支撑小楞间距
            rt.InsertString("梁底立杆的纵距(跨度方向) l=" + Format(t22, "###0.00") + "m，", False)

            Input(nFileNum, t22) '步距
            rt.InsertString("脚手架步距 h=" + Format(t22, "###0.00") + "m，", False)

            Input(nFileNum, t22) '顶层水平杆步距
            rt.InsertString("脚手架顶层水平杆步距 h'=" + Format(t22, "###0.00") + "m，", False)
            rt.InsertLineString("", False)

            ' These spacings come from settings, not the file, so printing them here does not move
            ' the read position.
            rt.InsertString("梁板共用立杆的横距为" + Format(Lm_xiangju_L, "###0.00") + "m，", False)
            rt.InsertString("梁板共用立杆纵距为" + Format(Lm_juli_L, "###0.00") + "m", False)
            rt.InsertLineString("", False)

            rt.InsertLineString("立杆钢管选择：φ" + Format(fL_GangGuan_wallRoud, "###0.00") + "×" + Format(fL_GangGuan_wallW, "###0.00") + "mm", False)
            rt.InsertLineString("横杆钢管选择：φ" + Format(fH_GangGuan_wallRoud, "###0.00") + "×" + Format(fH_GangGuan_wallW, "###0.00") + "mm", False)

            ' Four integers are read only to step past them in the file; their values are
            ' overwritten immediately.
            Input(nFileNum, nTemp) '立杆伸出顶层水平杆中心线至模板支撑点的长度
            Input(nFileNum, nTemp) '直角扣件锁扣距离
            Input(nFileNum, nTemp) '取单立杆承载力折减系数
            Input(nFileNum, nTemp) '脚手架立杆排距
            ' The count comes from the file but whether it is printed depends on the settings
            ' value fLiangDiZengJi; the file flag nLiangDiZengJi is used later to decide on an
            ' extra text line.
            Input(nFileNum, fLiangDetZheng) '梁底增加承重立杆根数
            Input(nFileNum, nLiangDiZengJi) '梁底是否增加承重立杆
            If fLiangDiZengJi = 0 Or fLiangDiZengJi = 1 Then
                rt.InsertString("梁底增加" + Format(fLiangDetZheng, "#0") + "道承重立杆。", False)
                rt.InsertLineString("", False)
            End If

            ' Panel thickness and its three wood properties are printed as one sentence; each
            ' WriteUpNote("2") adds the squared unit after N/mm.
            Input(nFileNum, t1) '面板厚度
            Input(nFileNum, t2) '木材顺纹抗剪强度设计值
            Input(nFileNum, t3) '木材抗弯强度设计值
            Input(nFileNum, t4) '木材弹性模量
            rt.InsertString("面板厚度" + Format(t1, "###0.00") + "mm，剪切强度", False)
            rt.InsertString(Format(t2, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            rt.InsertString("，抗弯强度" + Format(t3, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            rt.InsertString("，弹性模量" + Format(t4, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            rt.InsertString("。", False)
            rt.InsertLineString("", False)


            ' Section size and wood properties are always read, but printed only when either
            ' material setting equals 3.
            Input(nFileNum, nXiaoLengB) '小楞宽
            Input(nFileNum, nXiaoLengH) '小楞高
            Input(nFileNum, t1) '木材顺纹抗剪强度设计值
            Input(nFileNum, t2) '木材抗弯强度设计值
            Input(nFileNum, t3) '木材弹性模量


            '次龙骨材料类型 1钢管2 钢方3 木方
            If Val(getdata(FindValue("次龙骨材料类型", ""))) = 3 Or Val(getdata(FindValue("顶托内托梁材料类型", ""))) = 3 Then
                rt.InsertString("木方" + Format(nXiaoLengB, "###0") + "×", False)
                rt.InsertString(Format(nXiaoLengH, "###0") + "mm，剪切强度", False)
                rt.InsertString(Format(t1, "###0.0") + "N/mm", False)
                WriteUpNote("2", False)
                rt.InsertString("，抗弯强度" + Format(t2, "###0.0") + "N/mm", False)
                WriteUpNote("2", False)
                rt.InsertString("，弹性模量" + Format(t3, "###0.0") + "N/mm", False)
                WriteUpNote("2", False)
                rt.InsertString("。", False)
                rt.InsertLineString("", False)
            End If

            If fChigulong <> "" Then
                rt.InsertLineString("梁底次龙骨选用" + fChigulong, False)
            End If

            ' The file carries free text here: one item always, a second only when the file flag
            ' is 6 to 9, then a whole line through LineInput; the same optional item must exist in
            ' the file for those flag values or later reads shift.
            Input(nFileNum, fZhongLiLiGan)
            rt.InsertString(fZhongLiLiGan, False)
            rt.InsertLineString("", False)

            If nLiangDiZengJi = 6 Or nLiangDiZengJi = 7 Or nLiangDiZengJi = 8 Or nLiangDiZengJi = 9 Then
                Input(nFileNum, fZhongLiLiGan)
                rt.InsertString(fZhongLiLiGan + "。", False)
                rt.InsertLineString("", False)
            End If

            fZhongLiLiGan = LineInput(nFileNum)
            rt.InsertString(fZhongLiLiGan, False)
            rt.InsertLineString("", False)

            ' All four loads are read; the construction and stacked load figures printed below
            ' come from the fields fShiGong and fDuifang.
            Input(nFileNum, t1) '面板自重
            Input(nFileNum, t2) '钢筋混凝土自重
            Input(nFileNum, t3) '施工均布荷载标准值
            Input(nFileNum, t4) '堆放荷载
            rt.InsertString("模板自重" + Format(t1, "###0.00") + "kN/m", False)
            WriteUpNote("2", False)
            rt.InsertString("，混凝土钢筋自重" + Format(t2, "###0.00") + "kN/m", False)
            WriteUpNote("3", False)
            rt.InsertLineString("。", False)
            rt.InsertString("施工均布荷载标准值" + Format(fShiGong, "###0.00") + "kN/m", False)
            WriteUpNote("2", False)
            rt.InsertString("，堆放荷载标准值" + Format(fDuifang, "###0.00") + "kN/m", False)
            WriteUpNote("2", False)
            rt.InsertLineString("。", False)

            ' The flag and both values are read whether or not the flag is 1; only flag 1 prints
            ' the slab thickness.
            Input(nFileNum, nTemp) '是否考虑梁两侧楼板荷载向下传递
            Input(nFileNum, t1) '两侧楼板厚度
            Input(nFileNum, t2) '板距梁边距离

            If nTemp = 1 Then
                rt.InsertString("梁两侧的楼板厚度" + Format(t1, "###0.00") + "m.", False)
                rt.InsertLineString("", False)
            End If

            ' Same pattern: four values consumed, printed only when the ground-bearing flag is 1.
            Input(nFileNum, nTemp) '是否计算地基承载力
            Input(nFileNum, t1) '地基承载力特征值fak
            Input(nFileNum, t2) '基础底面扩展面积A0
            Input(nFileNum, t3) 'kc
            If nTemp = 1 Then
                rt.InsertString("地基承载力特征值" + Format(t1, "###0") + "kN/m", False)
                WriteUpNote("2", False)
                rt.InsertString("，基础底面扩展面积" + Format(t2, "###0.000") + "m", False)
                WriteUpNote("2", False)
                rt.InsertString("，地基承载力调整系数" + Format(t3, "###0.00") + "。", False)
                rt.InsertLineString("", False)
            End If

            Input(nFileNum, t1) '折减系数
            rt.InsertString("扣件计算折减系数取" + Format(t1, "###0.00") + "。", False)
            rt.InsertLineString("", False)
            ' Settings 0 or 1 insert the elevation drawing from strWork, setting 2 inserts the
            ' bitmap under strPath\BMP; in each case the image is skipped when Dir finds no such
            ' file, and any other setting inserts nothing.
            If fLiangDiZengJi = 0 Or fLiangDiZengJi = 1 Then
                '输入简图外部存放于安装目录下子目录BMP\图号.bmp
                If Dir(strWork & "yCAL_BEAM_H.WMF") <> "" Then
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strWork & "yCAL_BEAM_H.WMF", 100, 100, True, False)
                    rt.InsertLineString("           盘扣式梁模板支撑架立面简图", False)
                End If
            ElseIf fLiangDiZengJi = 2 Then
                '输入简图外部存放于安装目录下子目录BMP\图号.bmp
                If Dir(strPath & "BMP\pk_bmp.bmp") <> "" Then
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\pk_bmp.bmp", 90, 90, True, False)
                    rt.InsertLineString("           盘扣式梁模板支撑架简图(双槽钢类型)", False)
                End If
            End If

            ' Eight combination values are always read, but the derivation text is printed only
            ' for code 0; fR1 and fR2 are taken as stored, not recomputed here.
            Input(nFileNum, t1) '永久荷载效应分项系数
            Input(nFileNum, t2) '可变荷载效应分项系数
            Input(nFileNum, t3) '计算立杆段有几个承载立杆
            Input(nFileNum, t4) '可变荷载权重系数
            Input(nFileNum, t5) '永久荷载标准值
            Input(nFileNum, t6) '可变荷载标准值
            Input(nFileNum, fR1) '组荷载
            Input(nFileNum, fR2) '组荷载2

            If nMark_GuiFan = 0 Then
                rt.InsertString("按照GB51210规范6.1.11条规定确定荷载组合分项系数如下：", False)
                rt.InsertLineString("", False)
                rt.InsertString("由可变荷载效应控制的组合S=", False)
                rt.InsertString("1.2×(" + Format(t1, "###0.00") & "×", False)
                rt.InsertString(Format(t2, "###0.00") + "+", False)
                rt.InsertString(Format(t3, "###0.00") + ")+", False)
                rt.InsertString(Format(t4, "###0.00") & "×", False)
                rt.InsertString(Format(t5, "###0.00") & "=", False)
                rt.InsertString(Format(fR1, "###0.000") + "kN/m", False)
                WriteUpNote("2", False)
                rt.InsertLineString("", False)

                rt.InsertString("由永久荷载效应控制的组合S=", False)
                rt.InsertString("1.35×" + Format(t6, "###0.00") + "×", False)
                rt.InsertString(Format(t2, "###0.00") + "+", False)
                rt.InsertString("0.7×" + Format(t4, "###0.00") & "×", False)
                rt.InsertString(Format(t5, "###0.00") + "=", False)
                rt.InsertString(Format(fR2, "###0.000") + "kN/m", False)
                WriteUpNote("2", False)
                rt.InsertLineString("", False)

                ' The larger of the two combinations decides which factors are reported; for
                ' example fR1 = 30.2 and fR2 = 28.5 reports 1.2 and t4, while a tie falls to the
                ' permanent-load branch with 1.35 and 0.7 × t4.
                If fR1 > fR2 Then
                    rt.InsertLineString("由于可变荷载效应控制的组合S最大，", False)
                    rt.InsertString("永久荷载分项系数取1.2，可变荷载分项系数取" + Format(t4, "###0.00"), False)
                    rt.InsertLineString("", False)
                Else
                    rt.InsertLineString("由于永久荷载效应控制的组合S最大，", False)
                    rt.InsertString("永久荷载分项系数取1.35，可变荷载分项系数取0.7×" + Format(t4, "###0.00"), False)
                    rt.InsertString("=" + Format(0.7 * t4, "###0.00"), False)
                    rt.InsertLineString("", False)
                End If
            End If




            ' Transfer mode 1 means one side of the beam, 2 means both sides; any other value
            ' prints only the blank line after the block.
            Input(nFileNum, nTemp) '楼板荷载传递方式
            Input(nFileNum, t1) '楼板厚度
            Input(nFileNum, t2) '楼板钢筋自重标准值
            Input(nFileNum, t3) '板距梁边距离
            Input(nFileNum, t4) '梁两侧板底距立杆定距
            Input(nFileNum, t22) '集中力大小

            '------------------------------------------------------
            '梁两侧向下传荷载
            '考虑脚手架正常使用中的漏安装，计算中假设不能够完全传到梁单侧
            If nTemp = 1 Or nTemp = 2 Then
                '是否计算单侧
                If nTemp = 1 Then
                    WriteS_U_D("计算中考虑梁单侧部分楼板混凝土荷载以集中力方式向下传递。", True, False)
                End If
                If nTemp = 2 Then
                    WriteS_U_D("计算中考虑梁两侧部分楼板混凝土荷载以集中力方式向下传递。", True, False)
                End If

                rt.InsertString("集中力大小为 F = ", False)
                ' The formula is shown with the permanent-load factor and the three slab values
                ' from the file, and the result is the stored t22, so the printed product and t22
                ' may differ in rounding.
                WriteS_U_D(Format(fDeadL_XiShu, "###0.00") + "×" + Format(t1, "###0.000") + "×" + Format(t2, "###0.000") + "×" + Format(t3, "###0.000") + "×", False, False)
                WriteS_U_D(Format(t4, "###0.000") + "=" + Format(t22, "###0.000") + "kN。", True, False)
            End If
            rt.InsertLineString("", False)


            ' Last field of this section; reading it leaves the file positioned for whatever
            ' section is read next.
            Input(nFileNum, nTemp)
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)


            ' Clears only this local reference; the shared control keeps its content.
            rt = Nothing

            ' Sets the global flag to 1 once the section is written.
            MdiMain.gPublicDog = 1 'gPublicDog非线性保护!!
        End Sub

    End Class
