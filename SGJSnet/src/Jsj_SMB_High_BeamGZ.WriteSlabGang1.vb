' Writes sections of a formwork support calculation report into the shared rich text control
' frmTestMyControl.MyRechTxt1: fixed coefficient tables, fixed construction guidance, and
' calculation steps whose numbers come from a file opened by the caller. The calculation methods
' pull values one by one with Input(nFileNum, …) and print them with fixed formula text, so the
' order of reads in each method must match the order the values were written, including which
' branches skip reads. The class fields bln and gfImp_XiShu decide whether the importance factor
' appears in formulas and scales reactions. Failed checks print a verdict through WriteW and set
' the shared gblnOpt flag to False; nothing here sets it back to True.
Partial Public Class Jsj_SMB_High_BeamGZ
    Inherits ClsBK

    '*****************************************************************************
    '******************以下是高支撑模架的通用函数*****************
    '------写系数列表
    Private Sub WriteXiShuList()
        ' Every entry in both tables is a literal string, so this method reads no file input and
        ' does not move any file position. Columns line up only through the spaces inside each
        ' string, so a changed value must keep its width.
        Dim a As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        WriteSpace(4, False)
        ' The title, its marker and the line break go out first; SetDefault on the next line puts
        ' the format back before the table body is written.
        a.InsertString("表1  模板支架计算长度附加系数 k", False) : WriteDownNote("1", False) : a.InsertLineString("", False)
        SetDefault(False)
        WriteSpace(4, False)
        a.InsertString("———————————————————————————————————————", False) : a.InsertLineString("", False)
        WriteSpace(4, False)
        a.InsertString("步距 h(m)     h≤0.9      0.9<h≤1.2    1.2<h≤1.5    1.5<h≤2.1", False)
        a.InsertLineString("", False)
        WriteSpace(4, False)
        ' The row label and its marker are written before SetDefault, and the four values then
        ' follow on the same line, one under each step-height range in the header above.
        a.InsertString("   k", False) : WriteDownNote("1", False) : SetDefault(False)
        a.InsertString("              1.243         1.185         1.167         1.163", False)
        a.InsertLineString("", False)
        WriteSpace(4, False)
        a.InsertString("———————————————————————————————————————", False)
        a.InsertLineString("", False) : a.InsertLineString("", False)

        WriteSpace(4, False)
        a.InsertString("表2  模板支架计算长度附加系数 k", False) : WriteDownNote("2", False) : a.InsertLineString("", False)
        SetDefault(False)
        WriteSpace(4, False)
        a.InsertString("—————————————————————————————————————————————", False)
        a.InsertLineString("", False)
        WriteSpace(4, False)
        ' The header has 13 height columns, and each row below gives its row key followed by
        ' exactly 13 values, so a new column needs a value added to all nine rows.
        a.InsertString("  H(m)  4      6      8     10     12     14     16     18    20     25     30     35     40", False)
        a.InsertLineString("", False)
        WriteSpace(4, False)
        ' Row-axis label, built from the text, a marker from WriteDownNote, and the unit.
        a.InsertString("h+2a或u", False) : WriteDownNote("1", False) : a.InsertString("h(m)", False)
        a.InsertLineString("", False)
        WriteSpace(4, False)
        a.InsertString(" 1.35  1.0  1.014  1.026  1.039  1.042  1.054  1.061  1.081  1.092  1.113  1.137  1.155  1.173", False)
        a.InsertLineString("", False)
        WriteSpace(4, False)
        a.InsertString(" 1.44  1.0  1.012  1.022  1.031  1.039  1.047  1.056  1.064  1.072  1.092  1.111  1.129  1.149", False)
        a.InsertLineString("", False)
        WriteSpace(4, False)
        a.InsertString(" 1.53  1.0  1.007  1.015  1.024  1.031  1.039  1.047  1.055  1.062  1.079  1.097  1.114  1.132", False)
        a.InsertLineString("", False)
        WriteSpace(4, False)
        a.InsertString(" 1.62  1.0  1.007  1.014  1.021  1.029  1.036  1.043  1.051  1.056  1.074  1.090  1.106  1.123", False)
        a.InsertLineString("", False)
        WriteSpace(4, False)
        a.InsertString(" 1.80  1.0  1.007  1.014  1.020  1.026  1.033  1.040  1.046  1.052  1.067  1.081  1.096  1.111", False)
        a.InsertLineString("", False)
        WriteSpace(4, False)
        a.InsertString(" 1.92  1.0  1.007  1.012  1.018  1.024  1.030  1.035  1.042  1.048  1.062  1.076  1.090  1.104", False)
        a.InsertLineString("", False)
        WriteSpace(4, False)
        a.InsertString(" 2.04  1.0  1.007  1.012  1.018  1.022  1.029  1.035  1.039  1.044  1.060  1.073  1.087  1.101", False)
        a.InsertLineString("", False)
        WriteSpace(4, False)
        a.InsertString(" 2.25  1.0  1.007  1.010  1.016  1.020  1.027  1.032  1.037  1.042  1.057  1.070  1.081  1.094", False)
        a.InsertLineString("", False)
        WriteSpace(4, False)
        a.InsertString(" 2.70  1.0  1.007  1.010  1.016  1.020  1.027  1.032  1.037  1.042  1.053  1.066  1.078  1.091", False)
        a.InsertLineString("", False)
        WriteSpace(4, False)
        a.InsertString("—————————————————————————————————————————————————", False)
        a.InsertLineString("", False) : a.InsertLineString("", False)
        WriteSpace(4, False)
        ' Source note for both tables, followed by two blank lines that separate this block from
        ' whatever is written next.
        a.InsertString("以上表参照 杜荣军：《扣件式钢管模板高支撑架设计和使用安全》", False)
        a.InsertLineString("", False) : a.InsertLineString("", False)
        ' Setting the local reference to Nothing only drops this variable; the shared control
        ' keeps its text.
        a = Nothing

    End Sub

    '------文本写施工要求
    Private Sub WriteShiGongText()
        ' Fixed guidance text with no file input. Each of the seven headings is indented 4 and
        ' wrapped between SetBlackBold and SetDefault so only the heading is bold. The items under
        ' it are indented 6.
        Dim a As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        WriteSpace(4, False) : a.InsertString("除了要遵守《扣件架规范》的相关要求外，还要考虑以下内容", False)
        a.InsertLineString("", False) : a.InsertLineString("", False)

        ' SetBlackBold comes before the heading text and SetDefault only after its line break; if
        ' the order were swapped, the item lines would also come out bold.
        WriteSpace(4, False) : SetBlackBold(False)
        a.InsertString("1.模板支架的构造要求：", False)
        a.InsertLineString("", False) : SetDefault(False)
        WriteSpace(6, False) : a.InsertString("a.梁板模板高支撑架可以根据设计荷载采用单立杆或双立杆；", False)
        a.InsertLineString("", False)
        WriteSpace(6, False) : a.InsertString("b.立杆之间必须按步距满设双向水平杆，确保两方向足够的设计刚度；", False)
        a.InsertLineString("", False)
        WriteSpace(6, False) : a.InsertString("c.梁和楼板荷载相差较大时，可以采用不同的立杆间距，但只宜在一个方向变距、而另一个方向不变。", False)
        a.InsertLineString("", False) : a.InsertLineString("", False)

        WriteSpace(4, False) : SetBlackBold(False)
        a.InsertString("2.立杆步距的设计：", False)
        a.InsertLineString("", False) : SetDefault(False)
        WriteSpace(6, False) : a.InsertString("a.当架体构造荷载在立杆不同高度轴力变化不大时，可以采用等步距设置；", False)
        a.InsertLineString("", False)
        WriteSpace(6, False) : a.InsertString("b.当中部有加强层或支架很高，轴力沿高度分布变化较大，可采用下小上大的变步距设置，但变化不要过多；", False)
        a.InsertLineString("", False)
        WriteSpace(6, False) : a.InsertString("c.高支撑架步距以0.9--1.5m为宜，不宜超过1.5m。", False)
        a.InsertLineString("", False) : a.InsertLineString("", False)


        WriteSpace(4, False) : SetBlackBold(False)
        a.InsertString("3.整体性构造层的设计：", False)
        a.InsertLineString("", False) : SetDefault(False)
        WriteSpace(6, False) : a.InsertString("a.当支撑架高度≥20m或横向高宽比≥6时，需要设置整体性单或双水平加强层；", False)
        a.InsertLineString("", False)
        WriteSpace(6, False) : a.InsertString("b.单水平加强层可以每4--6米沿水平结构层设置水平斜杆或剪刀撑，且须与立杆连接，设置斜杆层数要大于水平框格总数的1/3；", False)
        a.InsertLineString("", False)
        WriteSpace(6, False) : a.InsertString("c.双水平加强层在支撑架的顶部和中部每隔10--15m设置，四周和中部每10--15m设竖向斜杆，使其具有较大刚度和变形约束的空间结构层；", False)
        a.InsertLineString("", False)
        WriteSpace(6, False) : a.InsertString("d.在任何情况下，高支撑架的顶部和底部（扫地杆的设置层）必须设水平加强层。", False)
        a.InsertLineString("", False) : a.InsertLineString("", False)

        WriteSpace(4, False) : SetBlackBold(False)
        a.InsertString("4.剪刀撑的设计：", False)
        a.InsertLineString("", False) : SetDefault(False)
        WriteSpace(6, False) : a.InsertString("a.沿支架四周外立面应满足立面满设剪刀撑；", False)
        a.InsertLineString("", False)
        WriteSpace(6, False) : a.InsertString("b.中部可根据需要并依构架框格的大小，每隔10--15m设置。", False)
        a.InsertLineString("", False) : a.InsertLineString("", False)

        WriteSpace(4, False) : SetBlackBold(False)
        a.InsertString("5.顶部支撑点的设计：", False)
        a.InsertLineString("", False) : SetDefault(False)
        WriteSpace(6, False) : a.InsertString("a.最好在立杆顶部设置支托板，其距离支架顶层横杆的高度不宜大于400mm；", False)
        a.InsertLineString("", False)
        WriteSpace(6, False) : a.InsertString("b.顶部支撑点位于顶层横杆时，应靠近立杆，且不宜大于200mm；", False)
        a.InsertLineString("", False)
        WriteSpace(6, False) : a.InsertString("c.支撑横杆与立杆的连接扣件应进行抗滑验算，当设计荷载N≤12kN时，可用双扣件；大于12kN时应用顶托方式。", False)
        a.InsertLineString("", False) : a.InsertLineString("", False)

        WriteSpace(4, False) : SetBlackBold(False)
        a.InsertString("6.支撑架搭设的要求：", False)
        a.InsertLineString("", False) : SetDefault(False)
        WriteSpace(6, False) : a.InsertString("a.严格按照设计尺寸搭设，立杆和水平杆的接头均应错开在不同的框格层中设置；", False)
        a.InsertLineString("", False)
        WriteSpace(6, False) : a.InsertString("b.确保立杆的垂直偏差和横杆的水平偏差小于《扣件架规范》的要求；", False)
        a.InsertLineString("", False)
        WriteSpace(6, False) : a.InsertString("c.确保每个扣件和钢管的质量是满足要求的，每个扣件的拧紧力矩都要控制在45-60N.m，钢管不能选用已经长期使用发生变形的；", False)
        a.InsertLineString("", False)
        WriteSpace(6, False) : a.InsertString("d.地基支座的设计要满足承载力的要求。", False)
        a.InsertLineString("", False) : a.InsertLineString("", False)

        WriteSpace(4, False) : SetBlackBold(False)
        a.InsertString("7.施工使用的要求：", False)
        a.InsertLineString("", False) : SetDefault(False)
        WriteSpace(6, False) : a.InsertString("a.精心设计混凝土浇筑方案，确保模板支架施工过程中均衡受载，最好采用由中部向两边扩展的浇筑方式；", False)
        a.InsertLineString("", False)
        WriteSpace(6, False) : a.InsertString("b.严格控制实际施工荷载不超过设计荷载，对出现的超过最大荷载要有相应的控制措施，钢筋等材料不能在支架上方堆放；", False)
        a.InsertLineString("", False)
        WriteSpace(6, False) : a.InsertString("c.浇筑过程中，派人检查支架和支承情况，发现下沉、松动和变形情况及时解决。", False)
        ' The last item ends with a single line break, unlike the earlier groups, so any spacing
        ' after this section is left to the caller.
        a.InsertLineString("", False)
        a = Nothing

    End Sub

    '45.扣件抗滑验算
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        ' fR is read twice: first as the single-fastener capacity, later as the reaction R. The
        ' capacities are therefore copied into f1R and f2R before the second read replaces fR.
        Dim fR As Single  '扣件抗滑承载力设计值
        Dim f1R As Single   '一个扣件计算
        Dim f2R As Single   '二个扣件计算
        Dim RcR As Single
        Dim nMark As Integer, nChoose As Integer
        Dim a As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' The first value read is the mark. 0 means no load passes through the horizontal bars and
        ' the check is skipped. 2 adds the 1.05 factor. Any other value runs the check without it.
        Input(nFileNum, nMark)

        a.InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)
        WriteSpace(32, False)
        ' When bln is True, the formula shows γ0 and the reaction is multiplied by gfImp_XiShu.
        ' When it is False, the reaction is used as read, apart from the 1.05 factor for a mark of 2.
        If bln = False Then
            ' A mark of 2 changes the printed formula to include 1.05, and RcR below is multiplied
            ' by that factor before it is compared.
            If nMark = 2 Then
                WriteZW_U_D("1.05R ≤ R&c&", False, False)
            Else
                WriteZW_U_D("R ≤ R&c&", False, False)
            End If
        Else
            If nMark = 2 Then  '-------------荷载组合下--------
                WriteZW_U_D("1.05γ&0&R ≤ R&c&", False, False)
            Else
                WriteZW_U_D("γ&0&R ≤ R&c&", False, False)
            End If
        End If

        a.InsertLineString("", False)
        ' The second value read is the single-fastener slip capacity. It is read even when the
        ' mark is 0, because the capacity line below is printed in every case.
        Input(nFileNum, fR)
        '单扣件,双扣件,2011规范
        a.InsertString("其中 R", False) : WriteDownNote("c", False)
        ' The double-fastener capacity is derived, not read: fR × 12 / 8. For example, 8.00 kN
        ' prints 12.00 kN.
        a.InsertString(" —— 扣件抗滑承载力设计值,单扣件取" + Format(fR, "###0.00") + "kN,双扣件取" + Format(fR * 12.0 / 8.0, "###0.00") + "kN；", False)
        a.InsertLineString("", False)
        a.InsertString("　　 R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
        a.InsertLineString("", False)
        f1R = fR
        ' Same 12/8 ratio as the printed line, so the value compared for double fasteners matches
        ' the value shown in the report.
        f2R = fR * 12.0 / 8.0
        'R为纵向或横向水平杆传给立杆的竖向作用力设计值
        If nMark = 0 Then
            a.InsertLineString("上部荷载没有通过纵向或横向水平杆传给立杆，无需计算。", False)
        Else
            Input(nFileNum, fR)
            If bln = False Then
                RcR = fR
                a.InsertString("计算中R取最大支座反力，R=" + Format(fR, "###0.00") + "kN", False)
            Else
                ' Worked case: gfImp_XiShu 1.10 and a reaction of 10.00 give RcR 11.00. With a
                ' mark of 2, the next step makes it 11.55.
                RcR = gfImp_XiShu * fR
                WriteZW_U_D("计算中R取最大支座反力，γ&0&R= " + Format(gfImp_XiShu, "###0.00") + "×" _
                + Format(fR, "###0.00") + "=" + Format(gfImp_XiShu * fR, "###0.00") + "kN", False, False)
            End If
            a.InsertLineString("", False)
            ' The 1.05 factor is applied after the reaction line is printed, so the shown γ0R
            ' value does not include it. It does affect the comparison below.
            If nMark = 2 Then RcR = 1.05 * RcR
            ' This read keeps the file position in step with the written data. It replaces nMark
            ' only after the 1.05 decision has been made.
            Input(nFileNum, nMark)
            ' The fastener choice comes from the Data store, not the file. Val turns the stored
            ' string into a number: 0 selects single fasteners, and any other value selects
            ' double.
            nChoose = Val(Data.getdata(Data.FindValue("落地式平台扣件选择1", "")))
            If nChoose = 0 Then
                ' The test is strict, so a reaction equal to the capacity counts as a failure.
                If RcR < f1R Then
                    WriteW("选用单扣件，抗滑承载力的设计计算满足要求!", True, True, False)
                Else
                    WriteW("选用单扣件，抗滑承载力的设计计算不满足要求，建议可以考虑双扣件或调整立杆纵距或排距!!", False, True, True)
                    ' A failure clears the shared gblnOpt flag so the caller can tell that at
                    ' least one check did not pass.
                    gblnOpt = False
                End If
            Else  '-------------选双扣件-------
                If RcR < f2R Then
                    WriteW("选用双扣件,抗滑承载力的设计计算满足要求!", True, True, False)
                Else
                    WriteW("选用双扣件,抗滑承载力的设计计算不满足要求，建议可以考虑调整立杆纵距或排距!!", False, True, True)
                    gblnOpt = False
                End If
            End If
            a.InsertLineString("", False)
            SetDefault(False)
        End If
        a = Nothing

    End Sub

    '----------写密排梁下钢管
    Private Sub WriteBeamSmallGan2(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Writes one fixed sentence and reads nothing from nFileNum, so the file position is the
        ' same after the call as before.
        Dim a As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        a.InsertLineString("", False) : a.InsertString("纵向钢管只起构造作用，通过扣件连接到立杆。", False) : a.InsertLineString("", False)
        a.InsertLineString("", False)
        a = Nothing
    End Sub

    '*******************以下是普通楼板以下的函数方式********************
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fDeadL As Single, fDeadL_Add As Single, fLive_L As Single
        Dim sTemp As String = ""
        ' The first value is read into sTemp and not printed. The read still has to happen so that
        ' WriteLianLoad and the reads after it start at the right value.
        Input(nFileNum, sTemp)
        Dim a As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        a.InsertLineString("", False) : a.InsertString("龙骨按照均布荷载计算。", False) : a.InsertLineString("", False)

        SetBlackBold(False)
        WriteT3("1.荷载的计算", False)
        a.InsertLineString("", False) : SetDefault(False)
        ' WriteLianLoad reads from the same file, so its values come before the three read below,
        ' and its read count is part of this method's read order.
        WriteLianLoad(nFileNum, strPath)
        Input(nFileNum, fDeadL)
        Input(nFileNum, fLive_L)
        Input(nFileNum, fDeadL_Add)
        a.InsertString("计算单元内的龙骨集中力为(" + Format(fDeadL, "###0.000") + "+", False)
        a.InsertString(Format(fLive_L, "###0.000") + ")×", False)
        a.InsertString(Format(fDeadL_Add, "###0.000"), False)
        ' Unlike most printed results, this total is computed here as (fDeadL + fLive_L) ×
        ' fDeadL_Add. For example, (1.000 + 2.000) × 0.900 prints 2.700 kN.
        a.InsertString("=" + Format((fDeadL + fLive_L) * fDeadL_Add, "###0.000") + "kN", False)
        a.InsertLineString("", False)
        a = Nothing

        ' a1 refers to the same shared control as a. Only the variable name changes for the second
        ' step.
        Dim a1 As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        SetBlackBold(False)
        WriteT3("2.龙骨的计算", False)
        a1.InsertLineString("", False) : SetDefault(False)
        ' Selector 4 is passed the current importance factor and bln. When nMark_GuiFan is 3,
        ' selector 26 is run next with factor 1.0 and False, so that output follows the first.
        ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        If nMark_GuiFan = 3 Then
            ComMB_Fun.WriteBookFunction(26, nFileNum, strWork, strPath, 1.0, False)
        End If
        a1 = Nothing

    End Sub

    ''' <summary>
    ''' Every number in this section is read from the file in a fixed order; apart from the literal
    ''' coefficients in the formula text, nothing is computed here. The Single variables are reused
    ''' as scratch slots, so a variable's name does not describe its content at every step.
    ''' </summary>
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fDeadL As Single, fDeadL_Add As Single, fLive_L As Single, fLive_L2 As Single, fLenM As Single, fDeadL_Gan As Single
        Dim nMark As Integer
        Dim sTemp As String = ""
        ' First value consumed into sTemp, not printed. This keeps WritePlateSect aligned with its
        ' own values.
        Input(nFileNum, sTemp)
        Dim a As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        a.InsertLineString("", False) : a.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
        a.InsertLineString("", False)
        ' WritePlateSect prints the section properties from the same file, so its reads come
        ' before the load values below.
        ComMB_Fun.WritePlateSect(nFileNum)
        WriteSpace(16, False) : PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_4.BMP", 100, 100, True, False) : SetDefault(False)
        WriteSpace(28, False) : a.InsertString("纵向钢管计算简图", False) : a.InsertLineString("", False)
        WriteT3("1.荷载的计算：", False) : a.InsertLineString("", False) : SetDefault(False)
        ' Of these four reads, the printed line uses the second, third and fourth, shown as width
        ' × load = line load.
        Input(nFileNum, fDeadL)
        Input(nFileNum, fLenM)
        Input(nFileNum, fLive_L)
        Input(nFileNum, fDeadL_Gan)
        a.InsertString("(1)脚手板自重线荷载(kN/m)：", False) : a.InsertLineString("", False) : WriteSpace(12, False)
        a.InsertString("q", False) : WriteDownNote("1", False) : a.InsertString(" = ", False)
        a.InsertString(Format(fLenM, "###0.000") + "×", False)
        a.InsertString(Format(fLive_L, "###0.000") + "", False)
        a.InsertString("=" + Format(fDeadL_Gan, "###0.000") + "kN/m", False)
        a.InsertLineString("", False) : a.InsertLineString("", False)
        ' Three reads, printed as factor × factor = result. The result is shown as read and is not
        ' recomputed.
        Input(nFileNum, fDeadL)
        Input(nFileNum, fLenM)
        Input(nFileNum, fDeadL_Gan)
        a.InsertString("(2)堆放材料的自重线荷载(kN/m)：", False) : a.InsertLineString("", False) : WriteSpace(12, False)
        a.InsertString("q", False) : WriteDownNote("21", False) : a.InsertString(" = " + Format(fDeadL, "###0.000") + "×", False)
        a.InsertString(Format(fLenM, "###0.000"), False)
        a.InsertString("=" + Format(fDeadL_Gan, "###0.000") + "kN/m", False)
        a.InsertLineString("", False) : a.InsertLineString("", False)

        a.InsertString("(3)施工荷载标准值(kN/m)：", False) : a.InsertLineString("", False) : a.InsertLineString("", False)
        Input(nFileNum, fDeadL)
        Input(nFileNum, fLenM)
        Input(nFileNum, fDeadL_Gan)
        WriteSpace(12, False)
        a.InsertString("q", False) : WriteDownNote("22", False) : a.InsertString(" = " + Format(fDeadL, "###0.000") + "×", False)
        a.InsertString(Format(fLenM, "###0.000"), False)
        a.InsertString("=" + Format(fDeadL_Gan, "###0.000") + "kN/m", False)
        a.InsertLineString("", False) : a.InsertLineString("", False)
        ' Printed as the sum of two terms. All three numbers come from the file, so the displayed
        ' sum only matches if the writer computed it the same way.
        Input(nFileNum, fDeadL)
        Input(nFileNum, fLenM)
        Input(nFileNum, fDeadL_Gan)
        a.InsertString("经计算得到，活荷载标准值 q", False) : WriteDownNote("2", False) : a.InsertString(" = " + Format(fDeadL, "###0.000") + "+", False)
        a.InsertString(Format(fLenM, "###0.000"), False)
        a.InsertString("=" + Format(fDeadL_Gan, "###0.000") + "kN/m", False)
        a.InsertLineString("", False) : WriteT3("2.抗弯强度计算", False) : a.InsertLineString("", False) : SetDefault(False)
        a.InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False) : a.InsertLineString("", False)
        a.InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False) : a.InsertLineString("", False) : a.InsertLineString("", False)
        a.InsertString("最大弯矩计算公式如下:", False) : a.InsertLineString("", False)
        WriteSpace(16, False) : PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_3.BMP", 100, 100, True, False) : SetDefault(False)
        a.InsertLineString("", False)
        a.InsertString("最大支座力计算公式如下:", False)
        a.InsertLineString("", False)
        WriteSpace(16, False) : PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_5.BMP", 100, 100, True, False) : SetDefault(False)

        ' The partial factor fDeadL_XiShu is class state, while the load and result are read. The
        ' line shows state × read value = read value.
        Input(nFileNum, fDeadL) : Input(nFileNum, fLenM)
        a.InsertString("静荷载 q1 = ", False)
        a.InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
        a.InsertString(Format(fDeadL, "###0.000") + "=", False)
        a.InsertString(Format(fLenM, "###0.000") + "kN/m", False) : a.InsertLineString("", False)
        Input(nFileNum, fDeadL) : Input(nFileNum, fLenM) : Input(nFileNum, fLive_L)

        a.InsertString("活荷载 q2 = ", False)
        ' The same live-load factor is printed in front of both terms. The three reads supply the
        ' two loads and their combined result.
        a.InsertString(Format(fLiveL_XiShu, "###0.00") + "×", False)
        a.InsertString(Format(fDeadL, "###0.000") + "+", False)
        a.InsertString(Format(fLiveL_XiShu, "###0.00") + "×", False)
        a.InsertString(Format(fLenM, "###0.000") + "=", False)
        a.InsertString(Format(fLive_L, "###0.000") + "kN/m", False)
        a.InsertLineString("", False) : a.InsertLineString("", False)

        ' Four reads: static load, live load, span and the maximum moment. The coefficients 0.10
        ' and 0.117 are fixed text, and the moment is printed as read.
        Input(nFileNum, fDeadL) : Input(nFileNum, fLive_L) : Input(nFileNum, fLenM) : Input(nFileNum, fDeadL_Gan)
        a.InsertString("最大弯矩 M", False) : WriteDownNote("max", False) : a.InsertString("=(0.10×" + Format(fDeadL, "###0.000") + "+", False)
        a.InsertString("0.117×" + Format(fLive_L, "###0.000") + ")×", False)
        a.InsertString(Format(fLenM, "###0.000"), False) : WriteUpNote("2", False) : a.InsertString("=" + Format(fDeadL_Gan, "###0.000") + "kN.m", False)
        a.InsertLineString("", False)
        ' Only the support force is read here. The other numbers in this line reuse the three
        ' values read just before, with coefficients 1.1 and 1.2 fixed in the text.
        Input(nFileNum, fDeadL_Gan)
        a.InsertString("最大支座力 N = (1.1×" + Format(fDeadL, "###0.000"), False)
        a.InsertString("+1.2×" + Format(fLive_L, "###0.00"), False)
        a.InsertString(")×" + Format(fLenM, "###0.00"), False)
        a.InsertString("=" + Format(fDeadL_Gan, "###0.000") + "kN", False)
        a.InsertLineString("", False)
        ' Three reads: moment, section modulus and stress. The ×10^6 in the text turns kN·m into
        ' N·mm, so 0.500 ×10^6 / 5080.0 gives a printed 98.43 N/mm².
        Input(nFileNum, fDeadL) : Input(nFileNum, fLenM) : Input(nFileNum, fDeadL_Gan)
        a.InsertString("抗弯计算强度 f", False) : a.InsertString("=" + Format(fDeadL, "###0.000") + "×10", False) : WriteUpNote("6", False)
        a.InsertString("/" + Format(fLenM, "###0.0"), False) : a.InsertString("=" + Format(fDeadL_Gan, "###0.00") + "N/mm", False)
        WriteUpNote("2", False) : a.InsertLineString("", False)
        ' The pass mark comes from the file rather than from comparing the stress here. 1 passes,
        ' and any other value prints the failure and clears gblnOpt. fSteelT_Strength is class
        ' state and is used only in the message.
        Input(nFileNum, nMark)
        If nMark = 1 Then
            WriteW("纵向钢管的抗弯计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的抗弯计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False) : a.InsertLineString("", False)
        SetBlackBold(False) : WriteT3("3.挠度计算", False) : a.InsertLineString("", False) : SetDefault(False)
        a.InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False) : a.InsertLineString("", False) : a.InsertLineString("", False)
        a.InsertString("计算公式如下:", False) : a.InsertLineString("", False)
        WriteSpace(16, False) : PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_2.BMP", 100, 100, True, False) : SetDefault(False)
        ' The deflection part reads its loads again instead of reusing the earlier ones. Here the
        ' static load is printed without a factor.
        Input(nFileNum, fDeadL)
        a.InsertString("静荷载 q1 = ", False)
        a.InsertString(Format(fDeadL, "###0.000") + "kN/m", False) : a.InsertLineString("", False)
        Input(nFileNum, fDeadL) : Input(nFileNum, fLenM) : Input(nFileNum, fLive_L)
        a.InsertString("活荷载 q2 = ", False)
        a.InsertString(Format(fDeadL, "###0.000") + "+", False)
        a.InsertString(Format(fLenM, "###0.000") + "=", False)
        a.InsertString(Format(fLive_L, "###0.000") + "kN/m", False)
        a.InsertLineString("", False)
        ' Six reads, in this order: the two loads, the span, the two denominator factors, then the
        ' deflection. The coefficients 0.677 and 0.990 are fixed text, and the result is printed
        ' as read.
        Input(nFileNum, fDeadL) : Input(nFileNum, fDeadL_Add) : Input(nFileNum, fLenM) : Input(nFileNum, fLive_L) : Input(nFileNum, fLive_L2) : Input(nFileNum, fDeadL_Gan)

        a.InsertLineString("", False)
        a.InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
        a.InsertLineString("", False)
        a.InsertString("V=(0.677×", False) : a.InsertString(Format(fDeadL, "###0.000") + "+0.990×", False)
        a.InsertString(Format(fDeadL_Add, "###0.000") + ")×", False) : a.InsertString(Format(fLenM, "###0.0"), False) : WriteUpNote("4", False)
        a.InsertString("/(100×" + Format(fLive_L, "###0.00") + "×10", False)
        WriteUpNote("5", False) : a.InsertString("×" + Format(fLive_L2, "###0.0") + ")", False)
        a.InsertString("=" + Format(fDeadL_Gan, "###0.000") + "mm", False)
        a.InsertLineString("", False)
        ' The first read is shown as the value divided by 150 in the message. The second read is
        ' the pass mark: 1 passes, and any other value fails and clears gblnOpt.
        Input(nFileNum, fDeadL) : Input(nFileNum, nMark)
        If nMark = 1 Then
            WriteW("纵向钢管的最大挠度小于" + Format(fDeadL, "###0.0") + "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的最大挠度大于" + Format(fDeadL, "###0.0") + "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
            gblnOpt = False
        End If
        a.InsertLineString("", False)
        a = Nothing

    End Sub

End Class
