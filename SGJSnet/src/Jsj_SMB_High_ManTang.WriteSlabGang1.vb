' Writes part of a formwork support-frame calculation report into the shared rich-text control
' frmTestMyControl.MyRechTxt1. The report parts are two fixed coefficient tables, fixed
' construction guidance, the fastener anti-slip check, a timber joist section and the longitudinal
' steel tube section. The calculation methods read numbers from an already-open file (nFileNum)
' with Input and print them inside formula text, so each Input sequence must match the order in
' which the file was written. A failed check prints a warning through WriteW and sets the shared
' flag gblnOpt to False; none of these methods set it back to True. Bold headings and subscripts
' are followed by SetDefault before plain text resumes.
Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Partial Public Class Jsj_SMB_High_ManTang
    Inherits ClsBK

    ''' <summary>
    ''' Prints two fixed tables: k1 by step h, and k2 by frame height H against h+2a or u1·h. It
    ''' reads nothing from the file, so calling it does not shift the Input sequence of the other
    ''' methods.
    ''' </summary>
    Private Sub WriteXiShuList()
        With frmTestMyControl.MyRechTxt1
            WriteSpace(4)
            .InsertString("表1  模板支架计算长度附加系数 k")
            WriteDownNote("1")   ' display subscript string
            .InsertLineString("")
            ' SetDefault comes after the subscript so that the ruled line below is written after
            ' the formatting reset.
            SetDefault()
            WriteSpace(4)
            .InsertString("———————————————————————————————————————")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("步距 h(m)     h≤0.9      0.9<h≤1.2    1.2<h≤1.5    1.5<h≤2.1")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("   k")
            WriteDownNote("1")   ' display subscript string
            SetDefault()
            ' The four values line up with the four step ranges in the header above. For example,
            ' a step of h = 1.2 m falls in 0.9<h≤1.2 and gives k1 = 1.185.
            .InsertString("              1.243         1.185         1.167         1.163")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("———————————————————————————————————————")
            .InsertLineString("")
            .InsertLineString("")

            WriteSpace(4)
            .InsertString("表2  模板支架计算长度附加系数 k")
            WriteDownNote("2")   ' display subscript string
            .InsertLineString("")
            SetDefault()
            WriteSpace(4)
            .InsertString("—————————————————————————————————————————————")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("  H(m)  4      6      8     10     12     14     16     18    20     25     30     35     40")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("h+2a或u")
            WriteDownNote("1")   ' display subscript string
            .InsertString("h(m)")
            .InsertLineString("")

            WriteSpace(4)
            ' Each row starts with h+2a (or u1·h) in metres, followed by 13 values of k2, one for
            ' each height column from 4 m to 40 m. For example, row 1.80 at H = 20 m gives 1.052.
            .InsertString(" 1.35  1.0  1.014  1.026  1.039  1.042  1.054  1.061  1.081  1.092  1.113  1.137  1.155  1.173")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString(" 1.44  1.0  1.012  1.022  1.031  1.039  1.047  1.056  1.064  1.072  1.092  1.111  1.129  1.149")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString(" 1.53  1.0  1.007  1.015  1.024  1.031  1.039  1.047  1.055  1.062  1.079  1.097  1.114  1.132")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString(" 1.62  1.0  1.007  1.014  1.021  1.029  1.036  1.043  1.051  1.056  1.074  1.090  1.106  1.123")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString(" 1.80  1.0  1.007  1.014  1.020  1.026  1.033  1.040  1.046  1.052  1.067  1.081  1.096  1.111")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString(" 1.92  1.0  1.007  1.012  1.018  1.024  1.030  1.035  1.042  1.048  1.062  1.076  1.090  1.104")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString(" 2.04  1.0  1.007  1.012  1.018  1.022  1.029  1.035  1.039  1.044  1.060  1.073  1.087  1.101")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString(" 2.25  1.0  1.007  1.010  1.016  1.020  1.027  1.032  1.037  1.042  1.057  1.070  1.081  1.094")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString(" 2.70  1.0  1.007  1.010  1.016  1.020  1.027  1.032  1.037  1.042  1.053  1.066  1.078  1.091")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("—————————————————————————————————————————————————")

            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("以上表参照 杜荣军：《扣件式钢管模板高支撑架设计和使用安全》")
            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Prints fixed construction and use requirements in seven numbered sections. Each section is a
    ''' bold heading at four spaces, followed by lettered items at six spaces. Like the tables, it
    ''' reads no file data.
    ''' </summary>
    Private Sub WriteShiGongText()
        With frmTestMyControl.MyRechTxt1
            WriteSpace(4)
            .InsertString("除了要遵守《扣件架规范》的相关要求外，还要考虑以下内容")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(4)
            SetBlackBold()
            .InsertString("1.模板支架的构造要求：")
            .InsertLineString("")
            SetDefault()
            WriteSpace(6)
            .InsertString("a.梁板模板高支撑架可以根据设计荷载采用单立杆或双立杆；")
            .InsertLineString("")
            WriteSpace(6)
            .InsertString("b.立杆之间必须按步距满设双向水平杆，确保两方向足够的设计刚度；")
            .InsertLineString("")
            WriteSpace(6)
            .InsertString("c.梁和楼板荷载相差较大时，可以采用不同的立杆间距，但只宜在一个方向变距、而另一个方向不变。")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(4)
            SetBlackBold()
            .InsertString("2.立杆步距的设计：")
            .InsertLineString("")
            SetDefault()
            WriteSpace(6)
            .InsertString("a.当架体构造荷载在立杆不同高度轴力变化不大时，可以采用等步距设置；")
            .InsertLineString("")
            WriteSpace(6)
            .InsertString("b.当中部有加强层或支架很高，轴力沿高度分布变化较大，可采用下小上大的变步距设置，但变化不要过多；")
            .InsertLineString("")
            WriteSpace(6)
            .InsertString("c.高支撑架步距以0.9--1.5m为宜，不宜超过1.5m。")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(4)
            SetBlackBold()
            .InsertString("3.整体性构造层的设计：")
            .InsertLineString("")
            SetDefault()
            WriteSpace(6)
            .InsertString("a.当支撑架高度≥20m或横向高宽比≥6时，需要设置整体性单或双水平加强层；")
            .InsertLineString("")
            WriteSpace(6)
            .InsertString("b.单水平加强层可以每4--6米沿水平结构层设置水平斜杆或剪刀撑，且须与立杆连接，设置斜杆层数要大于水平框格总数的1/3；")
            .InsertLineString("")
            WriteSpace(6)
            .InsertString("c.双水平加强层在支撑架的顶部和中部每隔10--15m设置，四周和中部每10--15m设竖向斜杆，使其具有较大刚度和变形约束的空间结构层；")
            .InsertLineString("")
            WriteSpace(6)
            .InsertString("d.在任何情况下，高支撑架的顶部和底部（扫地杆的设置层）必须设水平加强层。")
            .InsertLineString("")
            .InsertLineString("")

            WriteSpace(4)
            SetBlackBold()
            .InsertString("4.剪刀撑的设计：")
            .InsertLineString("")
            SetDefault()
            WriteSpace(6)
            .InsertString("a.沿支架四周外立面应满足立面满设剪刀撑；")
            .InsertLineString("")
            WriteSpace(6)
            .InsertString("b.中部可根据需要并依构架框格的大小，每隔10--15m设置。")
            .InsertLineString("")
            .InsertLineString("")

            WriteSpace(4)
            SetBlackBold()
            .InsertString("5.顶部支撑点的设计：")
            .InsertLineString("")
            SetDefault()
            WriteSpace(6)
            .InsertString("a.最好在立杆顶部设置支托板，其距离支架顶层横杆的高度不宜大于400mm；")
            .InsertLineString("")
            WriteSpace(6)
            .InsertString("b.顶部支撑点位于顶层横杆时，应靠近立杆，且不宜大于200mm；")
            .InsertLineString("")
            WriteSpace(6)
            .InsertString("c.支撑横杆与立杆的连接扣件应进行抗滑验算，当设计荷载N≤12kN时，可用双扣件；大于12kN时应用顶托方式。")
            .InsertLineString("")
            .InsertLineString("")

            WriteSpace(4)
            SetBlackBold()
            .InsertString("6.支撑架搭设的要求：")
            .InsertLineString("")
            SetDefault()
            WriteSpace(6)
            .InsertString("a.严格按照设计尺寸搭设，立杆和水平杆的接头均应错开在不同的框格层中设置；")
            .InsertLineString("")
            WriteSpace(6)
            .InsertString("b.确保立杆的垂直偏差和横杆的水平偏差小于《扣件架规范》的要求；")
            .InsertLineString("")
            WriteSpace(6)
            .InsertString("c.确保每个扣件和钢管的质量是满足要求的，每个扣件的拧紧力矩都要控制在45-60N.m，钢管不能选用已经长期使用发生变形的；")
            .InsertLineString("")
            WriteSpace(6)
            .InsertString("d.地基支座的设计要满足承载力的要求。")
            .InsertLineString("")
            .InsertLineString("")

            WriteSpace(4)
            SetBlackBold()
            .InsertString("7.施工使用的要求：")
            .InsertLineString("")
            SetDefault()
            WriteSpace(6)
            .InsertString("a.精心设计混凝土浇筑方案，确保模板支架施工过程中均衡受载，最好采用由中部向两边扩展的浇筑方式；")
            .InsertLineString("")
            WriteSpace(6)
            .InsertString("b.严格控制实际施工荷载不超过设计荷载，对出现的超过最大荷载要有相应的控制措施，钢筋等材料不能在支架上方堆放；")
            .InsertLineString("")
            WriteSpace(6)
            .InsertString("c.浇筑过程中，派人检查支架和支承情况，发现下沉、松动和变形情况及时解决。")
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Prints the anti-slip check for the fastener joining a horizontal bar to a post. The first
    ''' field, nType, selects the form. A value of 0 prints only the formula and the capacity. A
    ''' value of 2 prints the 1.05 factor and applies it to the reaction. Any other value compares
    ''' the reaction directly.
    ''' </summary>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        With frmTestMyControl.MyRechTxt1
            Dim fRValue0 As Single
            Dim nType As Integer
            Input(nFileNum, nType)
            .InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:")
            WriteSpace(32)
            If nType = 2 Then
                .InsertString("1.05R ≤ R")
            Else
                .InsertString("R ≤ R")
            End If
            WriteDownNote("c")    ' display subscript string "c"
            .InsertLineString("")
            .InsertLineString("")
            ' This is the single-fastener design capacity. The double-fastener capacity is derived
            ' as ×12/8; for example, 8.00 kN single gives 12.00 kN double. Both are kept in fRV1
            ' and fRV2 before fRValue0 is overwritten by the reaction.
            Input(nFileNum, fRValue0)

            .InsertString("其中 R")
            WriteDownNote("c")    ' display subscript string "c"
            .InsertString(" —— 扣件抗滑承载力设计值,单扣件取" & Format(fRValue0, "###0.00") & "kN,双扣件取" & Format(fRValue0 * 12.0 / 8.0, "###0.00") & "kN；")
            .InsertLineString("")
            .InsertString("　　 R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；")
            .InsertLineString("")
            Dim fRV1 As Single = fRValue0
            Dim fRV2 As Single = fRValue0 * 12.0 / 8.0
            ' When nType is 0, neither the reaction nor the field after it is read. The file must
            ' leave them out in that case, otherwise every later Input would take the wrong value.
            If nType = 0 Then  '无需计算
                .InsertLineString("上部荷载没有通过纵向或横向水平杆传给立杆，无需计算。")
            Else

                Input(nFileNum, fRValue0)
                .InsertString("计算中R取最大支座反力，R=" & Format(fRValue0, "###0.00") & "kN")
                .InsertLineString("")
                ' The factor is applied after the reaction is printed, so the report shows the raw
                ' R while the comparison uses the amplified value. For example, R = 7.90 kN
                ' becomes 8.295 kN and fails a single-fastener capacity of 8.00 kN.
                If nType = 2 Then fRValue0 = 1.05 * fRValue0

                ' Reads the next field, which moves the file position past it; nType is not tested
                ' again afterwards.
                Input(nFileNum, nType)

                Dim nKouJian As Integer
                ' The single-or-double choice comes from the stored setting rather than the file.
                ' Val giving 0 means a single fastener, and any other number means a double
                ' fastener.
                nKouJian = Val(getdata(FindValue("落地式平台扣件选择1", "")))
                If nKouJian = 0 Then
                    ' The comparison is strictly less-than, so a reaction exactly equal to the
                    ' capacity is reported as failing.
                    If fRValue0 < fRV1 Then
                        WriteW("选用单扣件，抗滑承载力的设计计算满足要求!", True, True)
                    Else
                        WriteW("选用单扣件，抗滑承载力的设计计算不满足要求，建议可以考虑双扣件或调整立杆纵距或排距!!", False, True, True)
                        gblnOpt = False
                    End If
                Else
                    If fRValue0 < fRV2 Then
                        WriteW("选用双扣件,抗滑承载力的设计计算满足要求!", True, True)
                    Else
                        WriteW("选用双扣件,抗滑承载力的设计计算不满足要求，建议可以考虑调整立杆纵距或排距!!", False, True, True)
                        gblnOpt = False
                    End If
                End If
                .InsertLineString("")
                SetDefault()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Prints one fixed sentence saying the longitudinal tube only serves as a structural tie
    ''' through fasteners to the posts. It uses none of its parameters and reads nothing from
    ''' nFileNum.
    ''' </summary>
    Private Sub WriteBeamSmallGan2(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("纵向钢管只起构造作用，通过扣件连接到立杆。")
            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Prints the joist section under uniform load. WriteLianLoad prints the load lines, this
    ''' method then prints the concentrated force, and ComMB_Fun.WriteBookFunction prints the joist
    ''' checks. All three read from the same file in turn.
    ''' </summary>
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fQV1, fQV2, fX As Single
        Dim strTmp As String = ""
        ' Consumes the leading text field before any output; it is not printed.
        Input(nFileNum, strTmp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")

            .InsertString("龙骨按照均布荷载计算。")
            .InsertLineString("")

            SetBlackBold()
            WriteT3("1.荷载的计算")
            .InsertLineString("")

            SetDefault()
            ' WriteLianLoad gets the same file number, so the three values below are read only
            ' after all the fields it consumes.
            WriteLianLoad(nFileNum, strPath)

            Input(nFileNum, fQV1)
            Input(nFileNum, fQV2)
            Input(nFileNum, fX)
            .InsertString("计算单元内的龙骨集中力为(" & Format(fQV1, "###0.000") & "+")
            .InsertString("" & Format(fQV2, "###0.000") & ")×")
            .InsertString("" & Format(fX, "###0.000"))
            ' The product is worked out here rather than read from the file. For example,
            ' (0.500+1.500)×0.900 = 1.800 kN.
            .InsertString("=" & Format((fQV1 + fQV2) * fX, "###0.000") & "kN")
            .InsertLineString("")
        End With

        With frmTestMyControl.MyRechTxt1
            SetBlackBold()
            WriteT3("2.龙骨的计算")
            .InsertLineString("")
            SetDefault()
            ' Section 2 comes from WriteBookFunction with code 4; code 26 is added only when
            ' nMark_GuiFan equals 3.
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath)
            If nMark_GuiFan = 3 Then
                ComMB_Fun.WriteBookFunction(26, nFileNum, strWork, strPath)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Reports the longitudinal horizontal tube as a three-span continuous beam: section
    ''' properties, loads, bending, support force and deflection. Each printed result is read from
    ''' the file rather than computed, and the pass or fail verdicts come from flags stored in the
    ''' file.
    ''' </summary>
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        ' The same few variables are reused for unrelated successive values. fL holds each printed
        ' result, and fB holds a multiplier in one place and a live load in another.
        Dim fQv1, fQv2, fB, fQv3, fqv, fL As Single
        Dim nSign As Integer

        Dim strTmp As String = ""
        Input(nFileNum, strTmp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")

            .InsertString("纵向水平杆按照均布荷载下连续梁计算，截面力学参数为")
            .InsertLineString("")
            ' WritePlateSect reads the section values from the same file, so they must come before
            ' the load fields.
            ComMB_Fun.WritePlateSect(nFileNum)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_4.BMP")
            SetDefault()
            WriteSpace(28)
            .InsertString("纵向钢管计算简图")
            .InsertLineString("")

            WriteT3("1.荷载的计算：")
            .InsertLineString("")
            SetDefault()
            ' Reads four fields in order: the two load terms, the multiplier, and the result q1.
            Input(nFileNum, fQv1)
            Input(nFileNum, fQv2)
            Input(nFileNum, fB)
            Input(nFileNum, fL)

            .InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("1")
            .InsertString(" =" & Format(fQv1, "###0.000") & "+")
            .InsertString(Format(fQv2, "###0.000") & "×")
            .InsertString("" & Format(fB, "###0.000") & "")
            .InsertString("=" & Format(fL, "###0.000") & "kN/m")
            .InsertLineString("")
            .InsertLineString("")

            Input(nFileNum, fQv1)
            Input(nFileNum, fQv2)
            Input(nFileNum, fL)

            .InsertString("(2)堆放材料的自重线荷载(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("21")
            .InsertString(" = " & Format(fQv1, "###0.000") & "×")
            .InsertString("" & Format(fQv2, "###0.000"))
            .InsertString("=" & Format(fL, "###0.000") & "kN/m")
            .InsertLineString("")
            .InsertLineString("")

            .InsertString("(3)施工荷载标准值(kN/m)：")
            .InsertLineString("")
            .InsertLineString("")

            Input(nFileNum, fQv1)
            Input(nFileNum, fQv2)
            Input(nFileNum, fL)

            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("22")
            .InsertString(" = " & Format(fQv1, "###0.000") & "×")
            .InsertString("" & Format(fQv2, "###0.000"))
            .InsertString("=" & Format(fL, "###0.000") & "kN/m")
            .InsertLineString("")
            .InsertLineString("")

            ' Reads the total live load q2 as the two terms just printed plus their sum.
            Input(nFileNum, fQv1)
            Input(nFileNum, fQv2)
            Input(nFileNum, fL)
            .InsertString("经计算得到，活荷载标准值 q")
            WriteDownNote("2")
            .InsertString(" = " & Format(fQv1, "###0.000") & "+")
            .InsertString("" & Format(fQv2, "###0.000") & "")
            .InsertString("=" & Format(fL, "###0.000") & "kN/m")
            .InsertLineString("")

            WriteT3("2.抗弯强度计算")
            .InsertLineString("")
            SetDefault()
            .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。")
            .InsertLineString("")
            .InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:")
            .InsertLineString("")
            .InsertLineString("")
            .InsertString("最大弯矩计算公式如下:")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_3.BMP")
            SetDefault()
            .InsertLineString("")
            .InsertString("最大支座力计算公式如下:")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_5.BMP")
            SetDefault()

            ' Only the load and its product come from the file. The factor fDeadL_XiShu, like
            ' fLiveL_XiShu below, is a class field that is printed with two decimals.
            Input(nFileNum, fQv1)
            Input(nFileNum, fQv2)
            .InsertString("静荷载 q1 = ")
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×")
            .InsertString(Format(fQv1, "###0.000") & "=")
            .InsertString(Format(fQv2, "###0.000") & "kN/m")
            .InsertLineString("")

            Input(nFileNum, fQv1)
            Input(nFileNum, fQv2)
            Input(nFileNum, fB)
            .InsertString("活荷载 q2 = ")
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×")
            .InsertString(Format(fQv1, "###0.000") & "+")
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×")
            .InsertString(Format(fQv2, "###0.000") & "=")
            .InsertString(Format(fB, "###0.000") & "kN/m")
            .InsertLineString("")
            .InsertLineString("")

            ' Reads q1, q2, span l and the moment, in that order; M = (0.10 q1 + 0.117 q2) l². For
            ' example, q1 = 1.000, q2 = 2.000 and l = 1.200 give (0.100+0.234)×1.44 = 0.481 kN·m.
            Input(nFileNum, fQv1)
            Input(nFileNum, fB)
            Input(nFileNum, fQv2)
            Input(nFileNum, fL)
            .InsertString("最大弯矩 M")
            WriteDownNote("max")
            .InsertString("=(0.10×" & Format(fQv1, "###0.000") & "+")
            .InsertString("0.117×" & Format(fB, "###0.000") & ")×")
            .InsertString("" & Format(fQv2, "###0.000") & "")
            WriteUpNote("2")
            .InsertString("=" & Format(fL, "###0.000") & "kN.m")
            .InsertLineString("")
            ' Only the support force is read next; the printed formula reuses q1, q2 and l from
            ' the moment, with N = (1.1 q1 + 1.2 q2) l. The same example gives (1.1+2.4)×1.2 =
            ' 4.200 kN.
            Input(nFileNum, fL)

            .InsertString("最大支座力 N = (1.1×" & Format(fQv1, "###0.000"))
            .InsertString("+1.2×" & Format(fB, "###0.00"))
            .InsertString(")×" & Format(fQv2, "###0.00"))

            .InsertString("=" & Format(fL, "###0.000") & "kN")
            .InsertLineString("")

            ' Stress is M×10⁶/W: the moment in kN·m times 10⁶ gives N·mm, and dividing by the
            ' section modulus in mm³ gives N/mm². For example, 0.481×10⁶/5080 ≈ 94.69.
            Input(nFileNum, fQv1)
            Input(nFileNum, fQv2)
            Input(nFileNum, fL)
            .InsertString("抗弯计算强度 f")
            .InsertString("=" & Format(fQv1, "###0.000") & "×10")
            WriteUpNote("6")
            .InsertString("/" & Format(fQv2, "###0.0"))
            .InsertString("=" & Format(fL, "###0.00") & "N/mm")
            WriteUpNote("2")
            .InsertLineString("")

            ' The verdict depends only on the file flag nSign: 1 passes and any other value fails.
            ' fSteelT_Strength appears in the message only.
            Input(nFileNum, nSign)
            If nSign = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            SetDefault()
            .InsertLineString("")

            SetBlackBold()
            WriteT3("3.挠度计算")
            .InsertLineString("")
            SetDefault()
            .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度")
            .InsertLineString("")
            .InsertLineString("")
            .InsertString("计算公式如下:")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_2.BMP")
            SetDefault()

            ' In the deflection section, q1 is printed without the dead-load factor shown earlier.
            Input(nFileNum, fQv1)
            .InsertString("静荷载 q1 = ")
            .InsertString("" & Format(fQv1, "###0.000") & "kN/m")
            .InsertLineString("")

            Input(nFileNum, fQv1)
            Input(nFileNum, fQv2)
            Input(nFileNum, fB)
            .InsertString("活荷载 q2 = ")
            .InsertString("" & Format(fQv1, "###0.000") & "+")
            .InsertString("" & Format(fQv2, "###0.000") & "=")
            .InsertString("" & Format(fB, "###0.000") & "kN/m")
            .InsertLineString("")

            ' Reads six fields in order: q1, q2, span l, the modulus value printed with ×10⁵, the
            ' second moment of area, and the result. V = (0.677 q1 + 0.990 q2) l⁴/(100 E I). For
            ' example, 1, 2, 1200, 2.06 and 121900 give about 2.194 mm.
            Input(nFileNum, fQv1)
            Input(nFileNum, fQv3)
            Input(nFileNum, fQv2)
            Input(nFileNum, fB)
            Input(nFileNum, fqv)
            Input(nFileNum, fL)

            .InsertLineString("")
            .InsertString("三跨连续梁均布荷载作用下的最大挠度")
            .InsertLineString("")
            .InsertString("V=(0.677×")
            .InsertString("" & Format(fQv1, "###0.000") & "+0.990×")
            .InsertString("" & Format(fQv3, "###0.000") & ")×")
            .InsertString("" & Format(fQv2, "###0.0"))

            WriteUpNote("4")
            .InsertString("/(100×" & Format(fB, "###0.00") & "×10")
            WriteUpNote("5")
            .InsertString("×" & Format(fqv, "###0.0") & ")")
            .InsertString("=" & Format(fL, "###0.000") & "mm")
            .InsertLineString("")

            ' Reads the span and then the flag. The message names the span/150 and 10 mm limits,
            ' but pass or fail again depends only on nSign being 1.
            Input(nFileNum, fQv1)
            Input(nFileNum, nSign)
            If nSign = 1 Then
                WriteW("纵向钢管的最大挠度小于" & Format(fQv1, "###0.0") & "/150与10mm,满足要求!", True, True)
            Else
                WriteW("纵向钢管的最大挠度大于" & Format(fQv1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("")

        End With
    End Sub


End Class
