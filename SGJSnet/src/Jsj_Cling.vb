' Produces the calculation report for an attached lifting scaffold. WriteBook dispatches on the
' calling form's name to WriteClingJSJ, which reads every input from Data. That method computes
' frame self-weights, live loads, truss node loads, wind forces and wall-support checks, then
' writes the report through the Write* calls. The two truss analyses run outside the process:
' CalSPFrame and CalMainFrame each write an input file through SaveDataToFile or SaveDataToFile_M
' and run JS.exe. WriteClingJSJ then reads the result files CAL_XXXX.DAT and CAL_XXXX1.DAT field
' by field in a fixed order. The single-value checks clear the shared flag gblnOpt when they fail,
' while the per-member stability tables only mark rows; WriteBook reads gblnOpt afterwards to
' decide whether to add the overall pass sentence.
Option Strict Off
Option Explicit On
''' <summary>
''' Per-instance state is only the picture inserter and the bitmap folder. WriteBook is the one
''' public entry point, and it sets strBmpPath before any picture is inserted, so the private
''' methods are meant to be reached through it.
''' </summary>
Public Class Jsj_Cling
    Inherits SGJSnet.ClsBK

    Const PI As Double = 3.141595

    ''' <summary>
    ''' Shared by every picture insertion in the report: the fixed bitmaps named under strBmpPath
    ''' and the truss diagrams (.WMF) read from the working folder.
    ''' </summary>
    Dim PowerBmp As New SGJSnet.InsertBmp
    ''' <summary>
    ''' Copied from WriteBook's configuration path. Names such as 35.0.1.bmp are appended directly
    ''' with &amp;, so the value has to end with a path separator.
    ''' </summary>
    Dim strBmpPath As String

    ''' <summary>
    ''' Reads clsForm.Name through late binding, which Option Strict Off permits on an Object
    ''' parameter; a form without a Name member raises a runtime error here.
    ''' </summary>
    Public Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal clsForm As Object)
        strBmpPath = strCFG_Path

        ' The name is upper-cased first, so the match ignores letter case. Any name other than
        ' FRMCLINGJSJ falls through the Select and nothing is written at all.
        Select Case UCase(clsForm.Name)
            Case "FRMCLINGJSJ"
                Call Me.WriteClingJSJ(strWork_Path)
                ' Read after WriteClingJSJ has finished. Each failed single-value check in that
                ' method sets gblnOpt to False, so the closing pass sentence appears only when
                ' none of those checks failed. glngSign 33 selects the attached-lifting wording;
                ' any other value gives the climbing-frame wording.
                If gblnOpt = True Then
                    If (glngSign = 33) Then
                        Call WriteW("附着式升降脚手架计算满足要求！", True, True, True)
                    Else
                        Call WriteW("爬架计算满足要求！", True, True, True)
                    End If
                End If
        End Select


    End Sub


    ''' <summary>
    ''' Runs in a fixed order: read the inputs, compute all loads and checks, run the horizontal
    ''' truss solver and open its result, run the main-frame solver and open its result, then write
    ''' the report while reading both result files sequentially. The result reads are positional, so
    ''' adding, removing or moving an Input call shifts every later value. strWork is the folder the
    ''' result files and diagrams are read from, and it must end with a separator.
    ''' </summary>
    Private Sub WriteClingJSJ(ByVal strWork As String)

        ' Most inputs carry a dbl prefix even when they are declared Short. Those Short variables
        ' hold counts and pipe model indexes, and assigning a fetched value to them rounds it to a
        ' whole number.
        Dim dblLg As Double '附着式建筑物高度
        Dim dblPjg As Double '附着式小横杆伸出长度
        Dim dblKj As Double '附着式主框架宽度
        Dim dblPjs As Short '附着式同时施工层数
        Dim dblKd As Double '附着式主框架跨度
        Dim dblKs As Short '附着式主框架跨数
        Dim dblPKd As Double '附着式水平架跨度
        Dim dblPKs As Short '附着式水平架跨数
        Dim dblPKuan As Double '附着式水平架宽度
        Dim dblFhgs As Short '附着式一步内防护栏数量
        Dim dblFhgcs As Short '附着式脚手板的铺设层数
        Dim dblFhglg As Double '附着式防护栏杆高度
        Dim dblJdcz As Double '附着式剪刀撑总长
        Dim dblWpkk As Short '附着式外排直角扣件个数
        Dim dblNpkk As Short '附着式内排直角扣件个数
        Dim dblNzzjkk As Double '附着式内排直角扣件自重
        Dim dblWpdjkj As Short '附着式外排对接扣件个数
        Dim dblNpdjkj As Short '附着式内排对接扣件个数
        Dim dblDsn As Double '附着式内排对接扣件自重
        Dim dblWpxzkk As Short '附着式外排旋转扣件个数
        Dim dblNpxzkk As Short '附着式内排旋转扣件个数
        Dim dblDSx As Double '附着式内排旋转扣件自重
        Dim dblJbhz As Double '附着式均布荷载标准值
        Dim dblSjgk As Double '附着式升降工况荷载
        Dim strAnd_size As String '附着式架体钢管型号s
        Dim dblAnd As Short '附着式架体钢管型号
        Dim dblJSBzz As Double '附着式脚手板自重标准值
        Dim dblLgjs As Double '附着式栏杆脚手板标准值
        Dim dblAqw As Double '附着式安全网自重标准值
        Dim strJgj_size As String '附着式水平架钢管型号s
        Dim dblJgj As Short '附着式水平架钢管型号
        Dim dblBS As Short '章节序号
        Dim strJzj_size As String '附着式主框架钢管型号s
        Dim dblUz As Double '附着式风荷载高度变化系数
        Dim dblUs As Double '附着式风荷载体型系数
        Dim dblWo As Double '附着式基本风压
        Dim dblGz As Double '附着式主框架自重
        Dim dbla As Double '附着式a杆长
        Dim dblB As Double '附着式b杆长
        Dim dblbc As Double '附着式BC杆长
        Dim strAb_size As String '附着式AB杆型号s
        Dim strAc_size As String '附着式AC杆型号s
        Dim dblAb As Short '附着式AB杆组合数量
        Dim dblAc As Short '附着式AC杆组合数量
        Dim dblHj_D As Double '附着式螺栓直径
        Dim intHj_N As Short '附着式螺栓数量
        Dim dblHj_R2 As Double '附着式螺栓有效直径
        Dim dblHeigh As Double '附着式高度h
        Dim strHj_size As String '附着式混凝土强度等级s
        Dim dblHh As Double '附着式外墙厚度
        Dim dblHiegh_z As Double '附着式建筑物层高

        ' Fractions of deck load carried by the inner and outer rows. They are derived below from
        ' the cross-bar support reactions and always add up to 1.
        Dim dblA1 As Double '内排架分配系数
        Dim dblA2 As Double '外排架分配系数
        Dim dblS1 As Double 'R内系数
        Dim dblS2 As Double 'R外系数

        Dim dblJbzz As Double '架体钢管自重标准值
        Dim dblAbzz As Double '水平支承桁架钢管自重标准值

        Dim dblGnd As Double '外排立杆自重 G11
        Dim dblGwp As Double '外排大横杆自重 G12
        Dim dblGnp As Double '外排小横杆自重 G13
        Dim dblGjsb As Double '外排脚手板自重 G14
        Dim dblGWd As Double '栏杆挡板自重 G15
        Dim dblGqw As Double '安全网自重 G16
        Dim dblA16 As Double '剪刀撑自重 G17
        Dim dblA17 As Double '外排扣件自重 G18
        Dim Wejz As Double '外排架总重 G1外

        Dim dblNGnd As Double '内排立杆自重 G21
        Dim dblNGwp As Double '内排大横杆自重 G22
        Dim dblNGnp As Double '内排小横杆自重 G23
        Dim dblNGjsb As Double '内排脚手板自重 G24
        Dim dblAllst As Double '内排扣件自重 G25
        Dim Nejz As Double '内排架总重 G1内

        Dim dblA4 As Double '使用工况活荷载标准值
        Dim dblA5 As Double '升降工况活荷载标准值
        Dim wywhz As Double '外排架承担的活荷载  （使用工况下
        Dim hswhz As Double '内排架承担的活荷载  （使用工况下
        Dim wysjhz As Double '外排架承担的活荷载  （升降工况下
        Dim hssjhz As Double '内排架承担的活荷载  （升降工况下

        Dim dblA8 As Double
        Dim dblA9 As Double
        Dim dblA10 As Double
        Dim dblA11 As Double
        Dim dblA12 As Double
        Dim dblA13 As Double
        Dim T1 As Double '上下斜杆长度
        Dim T2 As Double '前后斜杆长度
        Dim dblGcs As Double '水平支承桁架总重 G3
        Dim dblGcsnp As Double '水平支承桁架内排架自重
        Dim dblGcswp As Double '水平支承桁架外排架自重

        Dim dblA20 As Double
        Dim dblA21 As Double
        Dim dblA26 As Double
        Dim dblB26 As Double
        Dim dblA27 As Double
        Dim dblB27 As Double
        Dim dblA28 As Double
        Dim dblB28 As Double
        Dim dblA29 As Double
        Dim dblB29 As Double
        Dim dblA30 As Double
        Dim dblB30 As Double
        Dim dblRc As Double '最大节点荷载P
        Dim dblA32 As Double '最大支座反力
        Dim dblA34 As Double
        Dim dblA35 As Double

        ' File numbers of the two solver result files. H2 keeps the value 0 until the main-frame
        ' file is opened, which is what the Catch block tests before closing it.
        Dim H1 As Integer
        Dim H2 As Integer

        Dim dblHd As Double '风荷载标准值
        Dim dblQyz As Double '风荷载设计值
        Dim dblC3 As Double
        Dim dblC4 As Double
        Dim dblD3 As Double

        Dim dblF3 As Double
        Dim dblF5 As Double
        Dim dblF7 As Double
        Dim dblF9 As Double
        Dim dblA37 As Double
        Dim dblA38 As Double
        Dim dblB38 As Double
        Dim dblC38 As Double
        Dim dblD38 As Double
        Dim dblHN As Double
        Dim dblA39 As Double
        Dim dblHuizhuan As Double
        Dim dblB40 As Double
        Dim dblC40 As Double
        Dim dblD40 As Double
        Dim dblO40 As Double
        Dim dblHA As Double
        Dim dblA42 As Double
        Dim dblC42 As Double
        Dim dblC44 As Double
        Dim dblB45 As Double
        Dim dblD45 As Double
        Dim Q1 As Double
        Dim C48 As Double

        ' Row buffers for the two stability tables. Each row is read as five values matching the
        ' column headers: member, slenderness, stability factor, axial force and computed stress.
        ' Only the member id is Short.
        Dim intL As Short
        Dim B12 As Short
        Dim C12 As Double
        Dim F12 As Double
        Dim N12 As Double
        Dim O12 As Double

        Dim i As Integer
        Dim strTmp As String
        Dim strTmp2 As String = ""
        Dim strTmp1 As String = ""
        Dim strTmp3 As String = ""

        ' Every key is looked up by its exact text in Data. Values fetched without c2dbl rely on
        ' implicit conversion under Option Strict Off.
        dblLg = c2dbl(Data.getdata(Data.FindValue("附着式建筑物高度", "")))
        dblKj = c2dbl(Data.getdata(Data.FindValue("附着式主框架宽度", "")))

        dblPjg = c2dbl(Data.getdata(Data.FindValue("附着式小横杆伸出长度", "")))
        dblKd = c2dbl(Data.getdata(Data.FindValue("附着式主框架跨度", "")))
        dblKs = Data.getdata(Data.FindValue("附着式主框架跨数", ""))
        dblPKs = CShort(c2dbl(Data.getdata(Data.FindValue("附着式水平架跨数", ""))))
        dblPKd = c2dbl(Data.getdata(Data.FindValue("附着式水平架跨度", "")))
        dblPKuan = c2dbl(Data.getdata(Data.FindValue("附着式水平架宽度", "")))
        dblFhgs = Data.getdata(Data.FindValue("附着式一步内防护栏数量", ""))
        dblFhgcs = Data.getdata(Data.FindValue("附着式脚手板的铺设层数", ""))
        dblPjs = Data.getdata(Data.FindValue("附着式同时施工层数", ""))
        dblFhglg = c2dbl(Data.getdata(Data.FindValue("附着式防护栏杆高度", "")))
        dblJdcz = c2dbl(Data.getdata(Data.FindValue("附着式剪刀撑总长", "")))
        dblWpkk = Data.getdata(Data.FindValue("附着式外排直角扣件个数", ""))
        dblNpkk = Data.getdata(Data.FindValue("附着式内排直角扣件个数", ""))
        dblNzzjkk = Data.getdata(Data.FindValue("附着式内排直角扣件自重", ""))
        dblWpdjkj = Data.getdata(Data.FindValue("附着式外排对接扣件个数", ""))
        dblNpdjkj = Data.getdata(Data.FindValue("附着式内排对接扣件个数", ""))
        dblDsn = Data.getdata(Data.FindValue("附着式内排对接扣件自重", ""))
        dblWpxzkk = Data.getdata(Data.FindValue("附着式外排旋转扣件个数", ""))
        dblNpxzkk = Data.getdata(Data.FindValue("附着式内排旋转扣件个数", ""))
        dblDSx = Data.getdata(Data.FindValue("附着式内排旋转扣件自重", ""))
        dblJbhz = Data.getdata(Data.FindValue("附着式均布荷载标准值", ""))
        dblSjgk = Data.getdata(Data.FindValue("附着式升降工况荷载", ""))
        dblAnd = Data.getdata(Data.FindValue("附着式架体钢管型号", ""))
        strAnd_size = Data.getdata(Data.FindValue("附着式架体钢管型号s", ""))
        dblJSBzz = Data.getdata(Data.FindValue("附着式脚手板自重标准值", ""))
        dblLgjs = Data.getdata(Data.FindValue("附着式栏杆脚手板标准值", ""))
        dblAqw = Data.getdata(Data.FindValue("附着式安全网自重标准值", ""))
        dblJgj = Data.getdata(Data.FindValue("附着式水平架钢管型号", ""))
        strJgj_size = Data.getdata(Data.FindValue("附着式水平架钢管型号s", ""))
        strJzj_size = Data.getdata(Data.FindValue("附着式主框架钢管型号s", ""))
        dblUz = Data.getdata(Data.FindValue("附着式风荷载高度变化系数", ""))
        dblUs = Data.getdata(Data.FindValue("附着式风荷载体型系数", ""))
        dblWo = Data.getdata(Data.FindValue("附着式基本风压", ""))
        dblGz = Data.getdata(Data.FindValue("附着式主框架自重", ""))
        dbla = Data.getdata(Data.FindValue("附着式a杆长", ""))
        dblB = Data.getdata(Data.FindValue("附着式b杆长", ""))
        dblbc = Data.getdata(Data.FindValue("附着式BC杆长", ""))
        dblAb = Data.getdata(Data.FindValue("附着式AB杆组合数量", ""))
        strAb_size = Data.getdata(Data.FindValue("附着式AB杆型号s", ""))
        dblAc = Data.getdata(Data.FindValue("附着式AC杆组合数量", ""))
        strAc_size = Data.getdata(Data.FindValue("附着式AC杆型号s", ""))
        dblHj_D = Data.getdata(Data.FindValue("附着式螺栓直径", ""))
        intHj_N = Data.getdata(Data.FindValue("附着式螺栓数量", ""))
        dblHj_R2 = Data.getdata(Data.FindValue("附着式螺栓有效直径", ""))
        dblHeigh = Data.getdata(Data.FindValue("附着式高度h", ""))
        strHj_size = Data.getdata(Data.FindValue("附着式混凝土强度等级s", ""))
        dblHh = Data.getdata(Data.FindValue("附着式外墙厚度", ""))
        dblHiegh_z = Data.getdata(Data.FindValue("附着式建筑物层高", ""))

        ' Treats the cross-bar under a unit load as a simple beam of span L = dblKj overhanging by
        ' a = dblPjg. Then R_inner = (L+a)^2/(2L) and R_outer = (L+a) − R_inner. Example: L = 0.9
        ' and a = 0.3 give S1 = 1.44/1.8 = 0.8 and S2 = 1.2 − 0.8 = 0.4. So dblA2 = 0.4/1.2 ≈
        ' 0.333 and dblA1 ≈ 0.667. dblKj must not be zero.
        dblS1 = (dblKj + dblPjg) ^ 2 / (2 * dblKj)
        dblS2 = dblKj + dblPjg - dblS1
        dblA2 = dblS2 / (dblS2 + dblS1)
        dblA1 = 1 - dblA2

        ' Turns the pipe model index into the per-metre self-weight printed later in kN/m. Indexes
        ' below 4 give 0.0384, exactly 7 gives 0.0397, and every other index, including 4 to 6 and
        ' anything above 7, gives 0.0355.
        If dblAnd < 4 Then '266.7*3.5 钢管型号
            dblJbzz = 0.0384
        ElseIf dblAnd = 7 Then '273*3.5
            dblJbzz = 0.0397
        Else
            dblJbzz = 0.0355
        End If

        ' Outer-row self-weights G11 to G18, in kN. (dblPKs + 1 − 2) equals dblPKs − 1, and the
        ' report prints it in this same unsimplified form, so a change here has to be repeated in
        ' the printed formula. Example: 0.0384 × 1.8 × 5 × (4 − 1) = 1.037 kN.
        dblGnd = dblJbzz * dblKd * dblKs * (dblPKs + 1 - 2) '立杆自重 G11
        dblGwp = dblJbzz * dblPKd * (dblFhgs + 1) * dblKs * dblPKs '大横杆自重 G12
        ' Only the cross-bars and the deck boards are shared out by dblA2. The uprights, ledgers,
        ' guard boards, net, bracing and fasteners are charged in full to the outer row.
        dblGnp = dblJbzz * (dblKj + dblPjg) * (dblPKs - 1) * dblKs * dblA2 '小横杆自重 G13
        dblGjsb = dblJSBzz * ((dblPKd * dblPKs) * (dblKj + dblPjg)) * dblFhgcs * dblA2 '脚手板自重G14
        dblGWd = dblLgjs * (dblPKd * dblPKs) * dblPjs '栏杆挡板自重 G15
        ' Net area is the horizontal length (span × spans) times the frame height (step × steps)
        ' plus the guard-rail height.
        dblGqw = dblAqw * (dblPKd * dblPKs) * ((dblKd * dblKs) + dblFhglg) '安全网自重 G16
        dblA16 = dblJbzz * dblJdcz '剪刀撑自重 G17
        ' Each fastener count is multiplied by its unit weight and divided by 1000, so unit
        ' weights are in N and the sum is in kN; the report prints dblA17 × 1000 as the N value.
        ' Both rows use the same three unit weights, and only the counts differ.
        dblA17 = dblWpkk * dblNzzjkk / 1000 + dblWpdjkj * dblDsn / 1000 + dblWpxzkk * dblDSx / 1000 '扣件自重 G18
        Wejz = dblGnd + dblGwp + dblGnp + dblGjsb + dblGWd + dblGqw + dblA16 + dblA17

        ' The inner row repeats the outer upright and ledger weights. Its cross-bar and deck
        ' shares use dblA1, so G13 + G23 and G14 + G24 each add back to the whole member weight.
        dblNGnd = dblGnd
        dblNGwp = dblGwp
        dblNGnp = dblJbzz * (dblKj + dblPjg) * (dblPKs - 1) * dblKs * dblA1 '小横杆自重 G23
        dblNGjsb = dblJSBzz * ((dblPKd * dblPKs) * (dblKj + dblPjg)) * dblFhgcs * dblA1 '脚手板自重G24
        dblAllst = dblNpkk * dblNzzjkk / 1000 + dblNpdjkj * dblDsn / 1000 + dblNpxzkk * dblDSx / 1000
        Nejz = dblNGnd + dblNGwp + dblNGnp + dblNGjsb + dblAllst

        ' Live load = span × spans × (width + overhang) × working levels × load per m2, once for
        ' the use case and once for the lifting case. Example: 1.8 × 4 × 1.2 × 2 × 3 = 51.84 kN.
        ' With dblA2 ≈ 0.333 that gives about 17.28 kN to the outer row and 34.56 kN to the inner
        ' row.
        dblA4 = dblPKd * dblPKs * (dblKj + dblPjg) * dblPjs * dblJbhz '活荷载标准值 q 活使
        dblA5 = dblPKd * dblPKs * (dblKj + dblPjg) * dblPjs * dblSjgk '活荷载标准值 q 活升
        '以上需乘内外排活载分配系数
        wywhz = dblA4 * dblA2
        hswhz = dblA4 * dblA1
        wysjhz = dblA5 * dblA2
        hssjhz = dblA5 * dblA1

        ' Same index-to-weight rule as for the frame pipe, applied to the horizontal truss pipe
        ' model.
        If dblJgj < 4 Then '266.7*3.5 钢管型号
            dblAbzz = 0.0384
        ElseIf dblJgj = 7 Then '273*3.5
            dblAbzz = 0.0397
        Else
            dblAbzz = 0.0355
        End If

        ' Horizontal truss self-weights G31 to G36. Uprights and cross-bars are counted at (dblPKs
        ' + 1) node positions on two lines, and the ledgers as four runs of the full length.
        ' Diagonals use the panel hypotenuses: span 1.8 and width 0.9 give T1 = √(3.24 + 0.81) ≈
        ' 2.012 m.
        dblA8 = dblAbzz * dblPKuan * (dblPKs + 1) * 2 '立杆自重 G31
        dblA9 = dblAbzz * dblPKd * dblPKs * 4 '大横杆自重 G32
        dblA10 = dblAbzz * dblKj * (dblPKs + 1) * 2  '小横杆自重 G33
        T1 = (dblPKd ^ 2 + dblKj ^ 2) ^ 0.5
        dblA11 = dblAbzz * T1 * dblPKs * 2 '上下斜杆自重 G34
        T2 = ((dblPKd) ^ 2 + (dblPKuan) ^ 2) ^ 0.5
        dblA12 = dblAbzz * T2 * dblPKs * 2 '前后斜杆自重 G35
        dblA13 = dblJSBzz * (dblPKd * dblPKs * dblKj) '水平支承桁架脚手板总重G36
        dblGcs = dblA8 + dblA9 + dblA10 + dblA11 + dblA12 + dblA13 'G3 水平支承桁架总重
        ' The truss weight is split evenly between the two rows and does not depend on dblA1 or
        ' dblA2.
        dblGcswp = dblGcs * 0.5 '水平支承桁架外排架自重 G2外
        dblGcsnp = dblGcs * 0.5 '水平支承桁架内排架自重 G2内
        dblA20 = Wejz + dblGcswp '外排桁架恒荷载 q恒
        dblA21 = Nejz + dblGcsnp '内排桁架恒荷载 q恒
        ' Totals become per-node loads by dividing by the span count, matching the printed P =
        ' q/n. dblPKs must be nonzero.
        dblA26 = dblA20 / dblPKs
        dblB26 = dblA21 / dblPKs
        dblA27 = wywhz / dblPKs
        dblA28 = wysjhz / dblPKs
        dblB27 = hswhz / dblPKs
        dblB28 = hssjhz / dblPKs
        ' Design node load = 0.9 × (1.2 × dead + 1.4 × live) for each row and case. Example: dead
        ' 2 and live 1 give 0.9 × (2.4 + 1.4) = 3.42 kN.
        dblA29 = 0.9 * (1.2 * dblA26 + 1.4 * dblA27)
        dblA30 = 0.9 * (1.2 * dblA26 + 1.4 * dblA28)
        dblB29 = 0.9 * (1.2 * dblB26 + 1.4 * dblB27)
        dblB30 = 0.9 * (1.2 * dblB26 + 1.4 * dblB28)
        ' dblRc is the largest of the four design node loads. The support reactions are n/2 times
        ' a node load: with n = 4 and P = 3.42, R = 6.84 kN. dblA34 uses the inner row's larger
        ' case and dblA35 the outer row's, and both are passed on to the main-frame solver.
        dblRc = Max(Max(dblA29, dblA30), Max(dblB29, dblB30)) '最大节点荷载P
        dblA32 = (dblPKs / 2) * dblRc '最大支座反力
        dblA34 = (dblPKs / 2) * Max(dblB29, dblB30)
        dblA35 = (dblPKs / 2) * Max(dblA29, dblA30)

        ' Passes dblRc as fixed-point text. This call must run before CalMainFrame, because both
        ' write an input file of the same name, and each run deletes that file only after it
        ' succeeds.
        Call CalSPFrame(String.Format("{0:f}", dblRc))  '调用水平支承桁架计算过程
        ' The horizontal truss result file stays open across the main-frame run. The first Input
        ' moves past the leading field, so the next read from H1, made while writing the report,
        ' yields the value printed as maximum tension.
        strTmp = strWork & "CAL_XXXX.DAT"
        H1 = FreeFile()
        ' An exception from here on closes whichever result files are open and is rethrown, so the
        ' file cleanup after the Try block runs only on success.
        Try
        FileOpen(H1, strTmp, OpenMode.Input)
        Input(H1, strTmp1)

        '主框架桁架内力计算
        dblHd = dblUs * dblUz * dblWo '风荷载标准值
        dblQyz = 1.26 * dblHd * 0.9  '荷载设计值
        ' Horizontal wind forces on the main frame's outer nodes over the supported length dblPKs
        ' × dblPKd. A middle node takes one full step height, the top node half of a step plus the
        ' guard rail, and the bottom node half a step. Example: step 1.8, length 7.2, ω 0.516 give
        ' a middle force of about 6.69 kN and a bottom force of about 3.34 kN.
        dblC3 = dblKd * (dblPKs * dblPKd) * dblQyz '中部风荷载集中力
        dblC4 = (dblKd + dblFhglg) / 2 * (dblPKs * dblPKd) * dblQyz  '顶部风荷载集中力
        dblD3 = dblKd / 2 * (dblPKs * dblPKd) * dblQyz '底部风荷载集中力
        ' The five values are joined with commas in the order C3, C4, D3, A34, A35.
        ' SaveDataToFile_M picks them out by position 1 to 5, so this order and that method must
        ' change together.
        Call CalMainFrame(String.Format("{0:f},{1:f},{2:f},{3:f},{4:f}", dblC3, dblC4, dblD3, dblA34, dblA35)) '调用主框架桁架计算过程
        ' Opened only after CalMainFrame has returned. Like H1, the first Input moves past the
        ' leading field before the report section reads the maximum tension.
        strTmp = strWork & "CAL_XXXX1.DAT"
        H2 = FreeFile()
        FileOpen(H2, strTmp, OpenMode.Input)
        Input(H2, strTmp1)

        '桁架内力组合
        dblF3 = (dblA30 + dblB30) * dblPKs + 1.08 * dblGz
        dblF5 = dblF3 * 2
        dblF7 = (dblA29 + dblB29) * dblPKs + 1.08 * dblGz
        dblF9 = dblF7 * 1.3
        ' The table section properties are multiplied by the number of combined members, so two
        ' members double both the area and the modulus.
        dblA37 = yTable.GetModelSteelA(strAb_size) * dblAb 'AB杆截面积
        dblA38 = yTable.GetModelSteelWx(strAb_size) * dblAb 'AB杆截面模量
        ' Point load P on a beam split into a and b: M = P·a·b/(a+b) and R_A = P·b/(a+b). The AB
        ' axial force is R_A·(a+b)/bc. Example: P = 20, a = b = 0.5 and bc = 1 give M = 5 kN·m,
        ' R_A = 10 kN and N_AB = 10 kN.
        dblB38 = (Max(dblF5, dblF9)) * (dbla * dblB / (dbla + dblB)) '最大弯距
        dblC38 = (Max(dblF5, dblF9)) * (dblB / (dbla + dblB)) '支座反力R&A&
        dblD38 = dblC38 * ((dbla + dblB) / dblbc) 'AB杆轴力
        ' The × 1000 converts kN to N and the × 1000000 converts kN·m to N·mm, so with the area in
        ' mm2 and the modulus in mm3 the stress comes out in N/mm2.
        dblHN = dblD38 * 1000 / dblA37 + dblB38 * 1000000 / dblA38 '计算强度

        dblA39 = yTable.GetModelSteelA(strAc_size) * dblAc 'AC杆截面积
        dblHuizhuan = yTable.GetModelSteelHuiZhuan(strAc_size) 'AC杆的回转半径
        ' AC is the hypotenuse of (a+b) and bc, and its force is R_A divided by the cosine
        ' bc/length. With the example numbers the length is √2 ≈ 1.414 m and N_AC ≈ 14.14 kN.
        dblB40 = ((dbla + dblB) ^ 2 + dblbc ^ 2) ^ 0.5 'AC杆长度
        dblC40 = dblC38 / (dblbc / dblB40) 'AC杆轴力
        ' The length is converted from m to mm so that it is divided by a radius of gyration in
        ' mm.
        dblD40 = dblB40 * 1000 / dblHuizhuan '细长比
        '因为压杆在使用时会发生虚弯，所以按照E*I方程得弯曲系数
        dblO40 = yTable.Getφ3(dblD40, -1)
        ' Stress = N × 1000 / (φ × A), giving N/mm2. It is compared with 215 further down.
        dblHA = dblC40 * 1000 / (dblO40 * dblA39)

        '穿墙螺栓强度验算
        dblA42 = (Max(dblF5, dblF9) - dblC38) / intHj_N '所受剪力
        ' Both capacities come out in N: the circle area in mm2 times a fixed constant. They are
        ' divided by 1000 wherever they are printed or compared in kN.
        dblC42 = Math.PI * dblHj_D ^ 2 * 140 / 4  '抗剪承载能力设计值
        dblC44 = Math.PI * dblHj_R2 ^ 2 * 170 / 4 '抗拉承载能力设计值
        ' Because dblC40 = dblC38 × dblB40 / dblbc, this tension reduces to dblC38 × (a+b)/bc, the
        ' same value as the AB axial force dblD38; in the example both are 10 kN.
        dblB45 = dblC40 * (dbla + dblB) / dblB40 '所受拉力
        ' Interaction ratio √((Nv/Nvb)^2 + (Nt/Ntb)^2), which must not exceed 1. Example: shear 5
        ' of 10 and tension 10 of 20 give √(0.25 + 0.25) ≈ 0.707.
        dblD45 = ((dblA42 / (dblC42 / 1000)) ^ 2 + (dblB45 / (dblC44 / 1000)) ^ 2) ^ 0.5 '≤1的公式结果

        '穿墙螺栓孔处混凝土局部承压强度计算
        Q1 = yTable.GetFc(strHj_size)
        C48 = 0.9108450000000001 * Q1 * dblHh * dblHj_D / 1000

        ' All calculation is complete at this point, and the report is written from the stored
        ' results in the order of its sections.
        If glngSign = 33 Then
            Call WriteT1("附着式升降脚手架计算书", False)
        Else
            Call WriteT1("爬架计算书", False)
        End If
        Call SetHead_2(False)
        Call WriteZWL("依据规范:", True, False)
        Call SetDefault(False)
        Call WriteZWL("《建筑施工工具式脚手架安全技术规范》JGJ 202-2010", True, False)
        Call WriteZWL("《建筑结构荷载规范》GB50009-2012", True, False)
        Call WriteZWL("《钢结构设计标准》GB50017-2017", True, False)
        Call WriteZWL(yGuifan("GB55023", False), True, False)
        Call WriteZWL(yGuifan("GB55006", False), True, False)
        Call WriteZWL(yGuifan("GB55005", False), True, False)

        ' Running section counter. It is increased before each top-level heading and turned into
        ' heading text by Change2Num.
        dblBS = 1

        Call WriteT2(Change2Num(dblBS) & "、 参数信息", False)
        Call WriteZW("         ", False, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "35.0.6.bmp", 100.0#, 100.0#, True, False)

        ' The three size strings are concatenated into the format text itself, and only height,
        ' building height and wall thickness are filled in through placeholders.
        Call WriteZWL(String.Format("    本脚手架用途为结构脚手架，主框架采用" & strJzj_size & "钢管，水平支承桁架采用" & strJgj_size & "钢管，架体采用" & strAnd_size & "钢管，建筑物层高为{0:f}m，建筑物高度为{1:f}m，穿墙螺栓所在位置混凝土厚度{2:f}mm， _混凝土强度等级为" & strHj_size, dblHiegh_z, dblLg, dblHh), True, False)

        '架体构架计算

        dblBS = dblBS + 1
        Call WriteT2(Change2Num(dblBS) & "、架体构架计算", False)
        Call WriteT3("1、构造参数", False)
        Call WriteT3("2、计算方法", False)
        Call WriteZWL("1）分别按内排脚手架、外排脚手架计算，然后进行荷载比较，选取最不利情况进行设计计算。", True, False)
        Call WriteZWL("2）内外排架操作层的脚手板恒荷载和活荷载，按短横杆内侧悬挑简支梁计算支座反力的方法进行分配：", True, False)
        Call WriteZW("         ", False, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "35.0.1.bmp", 100.0#, 100.0#, True, False)
        Call WriteZWL(String.Format("        图中：横距L为{0:f}m    小横杆伸出长度a为{1:f}m", dblKj, dblPjg), True, False)
        Call WriteZWL("经过计算得：", True, False)
        ' In these strings, &…& marks subscripts and #…# marks superscripts, as in R&内& and
        ' (L+a)#2#. Each printed formula mirrors the calculation above and has to be kept in step
        ' with it.
        Call WriteZWL_U_D(String.Format("    R&内&＝q×(L+a)#2#/(2L)＝q×({0:f}+{1:f})#2#/(2×{0:f})={2:f}q", dblKj, dblPjg, dblS1), True, False)
        Call WriteZWL_U_D(String.Format("    R&外&＝q×(L+a)-R&内&＝q×({0:f}+{1:f})-{2:f})={3:f}q", dblKj, dblPjg, dblS1, dblS2), True, False)
        Call WriteZWL("计算分配系数得：", True, False)
        Call WriteZWL_U_D(String.Format("外排架分配系数  M&外&＝R&外&/(R&外&+R&内&)＝{0:f}/({0:f}+{1:f})={2:f}", dblS2, dblS1, dblA2), True, False)
        Call WriteZWL_U_D(String.Format("内排架分配系数  M&内&＝1-M&外&=1-{0:f}＝{1:f}", dblA2, dblA1), True, False)

        Call WriteT3("3、架体自重", False)
        Call WriteZWL(String.Format("钢管自重标准值＝{0:f}kN/m", dblJbzz), True, False)
        Call WriteZWL("1）外排脚手架", True, False)
        ' The {n:D} placeholders need integer arguments. The counts are Short, so this works, but
        ' changing any of them to Double would make String.Format throw a FormatException.
        Call WriteZWL_U_D(String.Format("立杆自重     G&11&＝{0:f4}×{1:f}×{2:D}×({3:D}+1-2)＝{4:f}kN，", dblJbzz, dblKd, dblKs, dblPKs, dblGnd), True, False)
        Call WriteZWL_U_D(String.Format("大横杆自重   G&12&＝{0:f4}×{1:f}×({2:D} + 1)×{3:D}×{4:D}＝{5:f}kN，", dblJbzz, dblPKd, dblFhgs, dblKs, dblPKs, dblGwp), True, False)
        Call WriteZWL_U_D(String.Format("小横杆自重   G&13&＝{0:f4}×({1:f}+{2:f})×({3:D} - 1)×{4:D}×{5:F}＝{6:F}kN，", dblJbzz, dblKj, dblPjg, dblPKs, dblKs, dblA2, dblGnp), True, False)
        Call WriteZWL_U_D(String.Format("脚手板自重   G&14&＝{0:f3}×({1:f}×{2:D}×({3:f}+{4:f}))×{5:D}×{6:f}＝{7:f}kN，", dblJSBzz, dblPKd, dblPKs, dblKj, dblPjg, dblFhgcs, dblA2, dblGjsb), True, False)
        Call WriteZWL_U_D(String.Format("栏杆挡板自重 G&15&＝{0:f3}×({1:f}×{2:D})×{3:D}＝{4:f}kN，", dblLgjs, dblPKd, dblPKs, dblPjs, dblGWd), True, False)
        Call WriteZWL_U_D(String.Format("安全网自重   G&16&＝{0:f4}×({1:f}×{2:D})×({3:f}×{4:D}+{5:f})＝{6:f}kN，", dblAqw, dblPKd, dblPKs, dblKd, dblKs, dblFhglg, dblGqw), True, False)
        Call WriteZWL_U_D(String.Format("剪刀撑自重   G&17&＝{0:f4}×{1:f}＝{2:f}kN，", dblJbzz, dblJdcz, dblA16), True, False)
        ' dblA17 × 1000 prints the same fastener total in N before giving the kN value.
        Call WriteZWL_U_D(String.Format("扣件自重     G&18&＝{0:D}×{1:f}+{2:D}×{3:f}+{4:D}×{5:f}＝{6:f}N＝{7:f}kN，", dblWpkk, dblNzzjkk, dblWpdjkj, dblDsn, dblWpxzkk, dblDSx, dblA17 * 1000, dblA17), True, False)


        Call WriteZWL_U_D(String.Format("外排架总重   G&1外&＝{0:f}+{1:f}+{2:f}+{3:f}+{4:f}+{5:f}+{6:f}+{7:f}＝{8:f}kN。", dblGnd, dblGwp, dblGnp, dblGjsb, dblGWd, dblGqw, dblA16, dblA17, Wejz), True, False)
        Call WriteZWL("1）内排脚手架", True, False)
        Call WriteZWL_U_D(String.Format("立杆自重     G&21&＝{0:f4}×{1:f}×{2:D}×({3:D}+1-2)＝{4:f}kN，", dblJbzz, dblKd, dblKs, dblPKs, dblNGnd), True, False)
        Call WriteZWL_U_D(String.Format("大横杆自重   G&22&＝{0:f4}×{1:f}×({2:D} + 1)×{3:D}×{4:D}＝{5:f}kN，", dblJbzz, dblPKd, dblFhgs, dblKs, dblPKs, dblNGwp), True, False)
        Call WriteZWL_U_D(String.Format("小横杆自重   G&23&＝{0:f4}×({1:f}+{2:f})×({3:D} - 1)×{4:D}×{5:F}＝{6:F}kN，", dblJbzz, dblKj, dblPjg, dblPKs, dblKs, dblA1, dblNGnp), True, False)
        Call WriteZWL_U_D(String.Format("脚手板自重   G&24&＝{0:f3}×({1:f}×{2:D}×({3:f}+{4:f}))×{5:D}×{6:f}＝{7:f}kN，", dblJSBzz, dblPKd, dblPKs, dblKj, dblPjg, dblFhgcs, dblA1, dblNGjsb), True, False)
        Call WriteZWL_U_D(String.Format("扣件自重     G&25&＝{0:D}×{1:f}+{2:D}×{3:f}+{4:D}×{5:f}＝{6:f}N＝{7:f}kN，", dblNpkk, dblNzzjkk, dblNpdjkj, dblDsn, dblNpxzkk, dblDSx, dblAllst * 1000, dblAllst), True, False)

        Call WriteZWL_U_D(String.Format("内排脚总重   G&1内&＝{0:f}+{1:f}+{2:f}+{3:f}+{4:f}＝{5:f}kN。", dblNGnd, dblNGwp, dblNGnp, dblNGjsb, dblAllst, Nejz), True, False)

        Call WriteT3("4、架体活荷载", False)
        Call WriteZWL("1)活荷载标准值", True, False)
        Call WriteZWL("活荷载标准值 q＝跨距×跨数×(横距+小横杆伸出长度)×同时作业层数×每层活荷载标准值", True, False)
        Call WriteZWL_U_D(String.Format("使用工况活荷载标准值  q&活使&＝{0:f}×{1:D}×({2:f}+{3:f})×{4:D}×{5:f}＝{6:f}kN", dblPKd, dblPKs, dblKj, dblPjg, dblPjs, dblJbhz, dblA4), True, False)
        Call WriteZWL_U_D(String.Format("使用工况活荷载标准值  q&活升&＝{0:f}×{1:D}×({2:f}+{3:f})×{4:D}×{5:f}＝{6:f}kN", dblPKd, dblPKs, dblKj, dblPjg, dblPjs, dblSjgk, dblA5), True, False)
        Call WriteZWL(" 2)内外排活荷载标准值", True, False)
        Call WriteZWL("内外排荷载标准值 q＝活荷载标准值×内外排分配系数", True, False)
        Call WriteZWL_U_D(String.Format("外排架使用工况活荷载标准值 q&外活使&＝{0:f}×{1:f}＝{2:f}kN", dblA4, dblA2, wywhz), True, False)
        Call WriteZWL_U_D(String.Format("外排架升降工况活荷载标准值 q&外活升&＝{0:f}×{1:f}＝{2:f}kN", dblA5, dblA2, wysjhz), True, False)
        Call WriteZWL_U_D(String.Format("内排架使用工况活荷载标准值 q&内活使&＝{0:f}×{1:f}＝{2:f}kN", dblA4, dblA1, hswhz), True, False)
        Call WriteZWL_U_D(String.Format("内排架升降工况活荷载标准值 q&内活升&＝{0:f}×{1:f}＝{2:f}kN", dblA5, dblA1, hssjhz), True, False)

        dblBS = dblBS + 1
        Call WriteT2(Change2Num(dblBS) & "、水平支承桁架计算", False)

        Call WriteT3("1、构造参数", False)
        Call WriteZWL(String.Format("水平支承桁架跨距为{0:f}m，跨数为{1:D}，宽度为{2:f}m，高度为{3:f}m。", dblPKd, dblPKs, dblKj, dblPKuan), True, False)

        Call WriteT3("2、水平支承桁架自重计算", False)
        Call WriteZWL(String.Format("钢管自重标准值＝{0:f}kN/m", dblAbzz), True, False)
        Call WriteZWL_U_D(String.Format("立杆自重     G&31&＝{0:f4}×{1:f}×({2:D}+1)×2＝{3:f}kN", dblAbzz, dblPKuan, dblPKs, dblA8), True, False)
        Call WriteZWL_U_D(String.Format("大横杆自重   G&32&＝{0:f4}×{1:f}×{2:D}×4＝{3:f}kN", dblAbzz, dblPKd, dblPKs, dblA9), True, False)
        Call WriteZWL_U_D(String.Format("小横杆自重   G&33&＝{0:f4}×{1:f}×({2:D} + 1)×2＝{3:f}kN", dblAbzz, dblKj, dblPKs, dblA10), True, False)
        Call WriteZWL_U_D(String.Format("上下斜杆自重 G&34&＝{0:f4}×{1:f}×{2:D}×2＝{3:f}kN", dblAbzz, T1, dblPKs, dblA11), True, False)
        Call WriteZWL_U_D(String.Format("前后斜杆自重 G&35&＝{0:f4}×{1:f}×{2:D}×2＝{3:f}kN", dblAbzz, T2, dblPKs, dblA12), True, False)
        Call WriteZWL_U_D(String.Format("脚手板自重   G&36&＝{0:f3}×({1:f}×{2:D}×{3:f}))＝{4:f}kN", dblJSBzz, dblPKd, dblPKs, dblKj, dblA13), True, False)
        Call WriteZWL_U_D(String.Format("水平支承桁架总重 G&3&＝G&31&+G&32&+G&33&+G&34&+G&35&+G&36&＝{0:f}+{1:f}+{2:f}+{3:f}+{4:f}+{5:f}＝{6:f}kN", dblA8, dblA9, dblA10, dblA11, dblA12, dblA13, dblGcs), True, False)
        Call WriteZWL_U_D(String.Format("水平支承桁架外排架自重 G&2外&＝G3×0.5＝{0:f}×0.5＝{1:f}kN", dblGcs, dblGcswp), True, False)
        Call WriteZWL_U_D(String.Format("水平支承桁架内排架自重 G&2内&＝G3×0.5＝{0:f}×0.5＝{1:f}kN", dblGcs, dblGcsnp), True, False)

        Call WriteT3("3、水平支承桁架荷载计算", False)
        Call WriteZWL("1)荷载计算说明", True, False)
        Call WriteZWL("(1)水平支承桁架荷载计算，分别按内排桁架、外排桁架计算，然后进行荷载比较，选取最不利的情况进行设计计算。", True, False)
        Call WriteZWL("(2)为简化起见，全部为上弦节点荷载。", True, False)
        Call WriteZWL("(3)简图：", True, False)
        Call WriteZW("         ", False, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "35.0.2.bmp", 100.0#, 100.0#, True, False)
        Call WriteZWL("    其中:q水平支承桁架受到的荷载设计值，P为水平支承桁架上弦每个节点受到的荷载,n为水平支承桁架跨数。", True, False)
        Call WriteZWL("经过公式q=2×0.5P+(n-1)P 计算得:", True, False)
        ' The span count is printed as n, so the formula reads P = q/n with the actual number
        ' substituted.
        Call WriteZWL(String.Format("节点荷载 P＝q/n＝q/{0:D}", dblPKs), True, False)
        Call WriteZWL(String.Format("支座反力 R＝q/2=nP/2＝{0:D}P/2＝{1:f}×P", dblPKs, dblPKs / 2), True, False)
        Call WriteZWL("2)计算过程如下", True, False)
        Call WriteZWL("(1)恒荷载", True, False)
        Call WriteZWL_U_D(String.Format("外排桁架恒荷载 q&外恒&＝{0:f}+{1:f}＝{2:f}kN", Wejz, dblGcswp, dblA20), True, False)
        Call WriteZWL_U_D(String.Format("内排桁架恒荷载 q&内恒&＝{0:f}+{1:f}＝{2:f}kN。", Nejz, dblGcsnp, dblA21), True, False)
        Call WriteZWL_U_D(String.Format("所以：P&外恒&＝{0:f}/{1:d}＝{2:f}kN。", dblA20, dblPKs, dblA26), True, False)
        Call WriteZWL_U_D(String.Format("      P&内恒&＝{0:f}/{1:d}＝{2:f}kN。", dblA21, dblPKs, dblB26), True, False)
        Call WriteZWL("(2)活荷载标准值", True, False)
        Call WriteZWL_U_D(String.Format("外排架使用工况  P&外活使&＝q&外活使&/n＝{0:f}/{1:d}＝{2:f}kN。", wywhz, dblPKs, dblA27), True, False)
        Call WriteZWL_U_D(String.Format("外排架升降工况  P&外活升&＝q&外活升&/n＝{0:f}/{1:d}＝{2:f}kN。", wysjhz, dblPKs, dblA28), True, False)
        Call WriteZWL_U_D(String.Format("内排架使用工况  P&内活使&＝q&内活使&/n＝{0:f}/{1:d}＝{2:f}kN。", hswhz, dblPKs, dblB27), True, False)
        Call WriteZWL_U_D(String.Format("内排架升降工况  P&内活升&＝q&内活升&/n＝{0:f}/{1:d}＝{2:f}kN。", hssjhz, dblPKs, dblB28), True, False)
        Call WriteZWL("(3)上弦节点荷载设计值", True, False)
        Call WriteZWL_U_D("计算公式:  P&设&＝0.9×(1.2P&恒&+1.4P&活&)", True, False)
        Call WriteZWL_U_D(String.Format("外排架使用工况  P&外设使&＝0.9×(1.2×{0:f}+1.4×{1:f})＝{2:f}kN", dblA26, dblA27, dblA29), True, False)
        Call WriteZWL_U_D(String.Format("外排架升降工况  P&外设升&＝0.9×(1.2×{0:f}+1.4×{1:f})＝{2:f}kN", dblA26, dblA28, dblA30), True, False)
        Call WriteZWL_U_D(String.Format("内排架使用工况  P&内设使&＝0.9×(1.2×{0:f}+1.4×{1:f})＝{2:f}kN", dblB26, dblB27, dblB29), True, False)
        Call WriteZWL_U_D(String.Format("内排架升降工况  P&内设升&＝0.9×(1.2×{0:f}+1.4×{1:f})＝{2:f}kN", dblB26, dblB28, dblB30), True, False)
        ' dblRc is exactly one of the four values, so equality finds the governing case. When
        ' values tie, the first match in the order inner-use, inner-lift, outer-use wins, and
        ' outer-lift is the fallback.
        If dblRc = dblB29 Then
            Call WriteZWL("经比较得知最不利的情况是内排桁架在使用工况下，如下：", True, False)
        ElseIf dblRc = dblB30 Then
            Call WriteZWL("经比较得知最不利的情况是内排桁架在升降工况下，如下：", True, False)
        ElseIf dblRc = dblA29 Then
            Call WriteZWL("经比较得知最不利的情况是外排桁架在使用工况下，如下：", True, False)
        Else
            Call WriteZWL("经比较得知最不利的情况是外排桁架在升降工况下，如下：", True, False)
        End If
        Call WriteZWL("节点荷载为：", True, False)
        Call WriteZWL(String.Format("    P＝{0:f}kN，以此作为水平支承桁架的设计计算荷载", dblRc), True, False)
        Call WriteZWL("支座反力为：", True, False)
        Call WriteZWL(String.Format("    R＝{0:f}×{1:f}＝{2:f}kN", dblPKs / 2, dblRc, dblA32), True, False)

        Call WriteT3("4、水平支承桁架内力计算", False)
        Call WriteZWL("(1) 水平支承桁架杆件编号，内力计算得各杆件轴力大小如下：", True, False)

        ' These diagrams are read from strWork. Their configuration-folder copies are deleted
        ' during the cleanup after the Try block.
        Call PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 70, 70, False, False)
        Call PowerBmp.Pow_InsertBmpFile(strWork & "FN_LBEAM.WMF", 70, 70, True, False)

        ' The values are read as strings, so :f has no effect and they are printed exactly as the
        ' solver wrote them.
        Input(H1, strTmp1)
        Call WriteZWL_U_D(String.Format("桁架杆件轴力最大拉力为  N&max拉& = {0:f}kN.", strTmp1), True, False)
        Input(H1, strTmp1)
        Call WriteZWL_U_D(String.Format("桁架杆件轴力最大压力为  N&max压& = {0:f}kN.", strTmp1), True, False)

        Call WriteZWL("(3) 轴心受力杆件强度的计算", True, False)
        Call WriteZW("         ", False, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "35.0.5.bmp", 100.0#, 100.0#, True, False)
        Call WriteZWL("式中  N —— 杆件轴心压力大小；", True, False)
        Call WriteZWL_U_D("     A&n&—— 轴心受力杆件的净截面面积。", True, False)
        ' Reads three values in a row: the largest axial force, the section area and the resulting
        ' stress. Only the stress is converted to a number for the 205 check.
        Input(H1, strTmp1)
        Input(H1, strTmp2)
        Input(H1, strTmp3) '强度
        Call WriteZWL_U_D(String.Format("桁架杆件最大轴向力为{0:f}kN, 截面面积为{1:f}cm#2# .", strTmp1, strTmp2), True, False)
        Call WriteZWL_U_D(String.Format("最不利拉杆强度σ＝{0:f}×1000/{1:f}×100＝{2:f}N/mm#2#", strTmp1, strTmp2, strTmp3), True, False)
        ' A stress above 205 writes the failure line and clears gblnOpt, which removes WriteBook's
        ' closing pass sentence.
        If c2dbl(strTmp3) > 205 Then
            Call WriteW("计算强度大于强度设计值205N/mm#2#，不满足要求！", False, True, True)
            gblnOpt = False
        Else
            Call WriteW("计算强度不大于强度设计值205N/mm#2#，满足要求！", True, True, False)
        End If

        Call WriteZWL("(4) 轴心受力杆件稳定性的验算", True, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "CAL_YA.BMP", 100.0#, 100.0#, True, False)
        Call WriteZWL(" 式中  N —— 杆件轴心压力大小；", True, False)
        Call WriteZWL("       A —— 杆件的净截面面积；", True, False)
        Call WriteZWL("       φ—— 受压杆件的稳定性系数。", True, False)
        Call WriteZWL("轴心受力杆件稳定性验算结果列表:", True, False)

        ' The same intL value is passed to InsertTable, SetTabColWidth, SetTabPos and WriteCellS,
        ' which ties them all to this one table.
        Call setFont(False, Color.Black, -1, False, 0, 0, True, False)
        intL = 12

        Input(H1, strTmp1)
        ' The row count is the member count read from the file plus one header row.
        Call InsertTable(intL, CInt(strTmp1) + 1, 6, False)
        Call SetTabColWidth(intL, 1, 1200, False)
        Call SetTabColWidth(intL, 2, 1200, False)
        Call SetTabColWidth(intL, 3, 1200, False)
        Call SetTabColWidth(intL, 4, 1600, False)
        Call SetTabColWidth(intL, 5, 1800, False)
        Call SetTabColWidth(intL, 6, 1800, False)
        Call SetTabPos(intL, 400, False)

        Call WriteCellS(intL, 1, 1, "杆件单元", False)
        Call WriteCellS(intL, 1, 2, "长细比", False)
        Call WriteCellS(intL, 1, 3, "稳定系数", False)
        Call WriteCellS(intL, 1, 4, "轴向压力(kN)", False)
        Call WriteCellS(intL, 1, 5, "计算强度N/mm2", False)
        Call WriteCellS(intL, 1, 6, "是否满足要求", False)


        ' Data rows start at 2 because row 1 holds the headers, and each pass consumes exactly
        ' five values from H1.
        For i = 2 To CInt(strTmp1) + 1
            Input(H1, B12)
            Input(H1, C12)
            Input(H1, F12)
            Input(H1, N12)
            Input(H1, O12)
            Call WriteCellS(intL, CShort(i), 1, B12, False)
            Call WriteCellS(intL, CShort(i), 2, C12, False)
            Call WriteCellS(intL, CShort(i), 3, F12, False)
            Call WriteCellS(intL, CShort(i), 4, N12, False)
            Call WriteCellS(intL, CShort(i), 5, O12, False)
            ' A negative stress is shown as "——", which the note below explains as a member in
            ' tension. A stress above 205 marks the row as failing but does not clear gblnOpt.
            If O12 < 0 Then
                Call WriteCellS(intL, CShort(i), 6, "——", False)
            ElseIf O12 > 205 Then
                Call WriteCellS(intL, CShort(i), 6, "不满足要求", False)
            Else
                Call WriteCellS(intL, CShort(i), 6, "满足要求", False)
            End If
        Next
        Call WriteW(" 注：杆件计算强度大于205.00N/mm#2#为不满足要求，小于205.00N/mm#2#为满足要求,当杆件受拉时，不用计算稳定性，所以用'——'表示", True, True, False)

        dblBS = dblBS + 1
        Call WriteT2(Change2Num(dblBS) & "、主框架计算", False)

        Call WriteT3("1、构造参数", False)
        ' The supported length is printed as dblPKs × dblPKd, the same product used in the wind
        ' force calculation.
        Call WriteZWL(String.Format("主框架支承跨度（即水平支承桁架长度为){0:f}m，主框架步高为{1:f}m，步数为{2:D}。", dblPKs * dblPKd, dblKd, dblKs), True, False)

        Call WriteT3("2、风荷载计算", False)
        Call WriteZWL("1)风荷载标准值计算公式如下：", True, False)
        Call WriteZW("         ", False, False)

        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "35.0.3.bmp", 100.0#, 100.0#, True, False)

        Call WriteZWL_U_D("其中 β&z&——风振系数         β&z&＝1", True, False)
        Call WriteZWL_U_D(String.Format("     μ&z&——风压高度变化系数 μ&z&＝{0:f}", dblUz), True, False)
        Call WriteZWL_U_D(String.Format("     μ&s&——风荷载体型系数   μ&s&＝{0:f}", dblUs), True, False)
        Call WriteZWL_U_D(String.Format("     ω&0&——基本风压值       ω&0&＝{0:f}kN/m2", dblWo), True, False)
        ' The first factor is printed as 1 because the wind-vibration coefficient is not part of
        ' dblHd.
        Call WriteZWL_U_D(String.Format("经过计算得：风荷载标准值：ω&k&＝1×{0:f}×{1:f}×{2:f}＝{3:f}kN/m#2#", dblUz, dblUs, dblWo, dblHd), True, False)

        Call WriteZWL("2)风荷载设计值计算公式如下：", True, False)
        Call WriteZW("         ", False, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "35.0.4.bmp", 100.0#, 100.0#, True, False)
        Call WriteZWL_U_D(String.Format("经过计算得：风荷载设计值：ω&设&＝0.9×1.4×{0:f}×0.9＝{1:f}kN/m#2#", dblHd, dblQyz), True, False)

        Call WriteZWL(" 3)风荷载集中力计算", True, False)
        Call WriteZWL("     将风荷载设计值简化为作用在主框架外侧节点上的水平集中荷载。分为三个集中荷载（中部、顶部、底部，因挡风面积不同）。", True, False)
        Call WriteZWL_U_D(String.Format("中部 P&1&＝主框架步高×支承跨度×ω&设&＝{0:f}×{1:f}×{2:f}＝{3:f}kN", dblKd, dblPKs * dblPKd, dblQyz, dblC3), True, False)
        Call WriteZWL_U_D("顶部 P&2&＝((主框架步高+护身栏杆高)/2)×支承跨度×ω&设&", True, False)
        Call WriteZWL_U_D(String.Format("       ＝({0:f}+{1:f})/2×{2:f}×{3:f}＝{4:f}kN", dblKd, dblFhglg, dblPKs * dblPKd, dblQyz, dblC4), True, False)
        Call WriteZWL_U_D(String.Format("底部 P&3&＝(主框架步高/2)×支承跨度×ω&设&＝({0:f}/2)×{1:f}×{2:f}＝{3:f}kN", dblKd, dblPKs * dblPKd, dblQyz, dblD3), True, False)

        Call WriteT3("3、主框架桁架内力计算", False)
        Call WriteZWL("(1) 主框架架杆件编号，内力计算得各杆件轴力大小如下：", True, False)
        Call PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM_M.WMF", 70, 70, False, False)
        Call PowerBmp.Pow_InsertBmpFile(strWork & "FN_LBEAM_M.WMF", 70, 70, True, False)

        ' The H2 reads follow the same order as the H1 reads: maximum tension, maximum
        ' compression, then force, area and stress, then the member count and rows.
        Input(H2, strTmp1)
        Call WriteZWL_U_D(String.Format("桁架杆件轴力最大拉力为  N&max拉& = {0:f}kN.", strTmp1), True, False)
        Input(H2, strTmp1)

        Call WriteZWL_U_D(String.Format("桁架杆件轴力最大压力为  N&max压& = {0:f}kN.", strTmp1), True, False)

        Call WriteZWL("(3) 轴心受力杆件强度的计算", True, False)
        Call WriteZW("         ", False, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "35.0.5.bmp", 100.0#, 100.0#, True, False)
        Call WriteZWL("式中  N —— 杆件轴心压力大小；", True, False)
        Call WriteZWL_U_D("     A&n&—— 轴心受力杆件的净截面面积。", True, False)
        Input(H2, strTmp1)
        Input(H2, strTmp2)
        Input(H2, strTmp3) '强度
        Call WriteZWL_U_D(String.Format("桁架杆件最大轴向力为{0:f}kN, 截面面积为{1:f}cm#2# .", strTmp1, strTmp2), True, False)
        Call WriteZWL_U_D(String.Format("最不利拉杆强度σ＝{0:f}×1000/{1:f}×100＝{2:f}N/mm#2#", strTmp1, strTmp2, strTmp3), True, False)
        ' Same 205 rule as for the horizontal truss, applied to the main frame's governing stress.
        If c2dbl(strTmp3) > 205 Then
            Call WriteW("计算强度大于强度设计值205N/mm#2#，不满足要求！", False, True, True)
            gblnOpt = False
        Else
            Call WriteW("计算强度不大于强度设计值205N/mm#2#，满足要求！", True, True, False)
        End If


        Call WriteZWL("(4) 轴心受力杆件稳定性的验算", True, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "CAL_YA.BMP", 100.0#, 100.0#, True, False)
        Call WriteZWL(" 式中  N —— 杆件轴心压力大小；", True, False)
        Call WriteZWL("       A —— 杆件的净截面面积；", True, False)
        Call WriteZWL("       φ—— 受压杆件的稳定性系数。", True, False)
        Call WriteZWL("轴心受力杆件稳定性验算结果列表:", True, False)

        Call setFont(False, Color.Black, -1, False, 0, 0, True, False)
        ' The next table number gives the main-frame table its own index, separate from the
        ' horizontal truss table.
        intL = intL + 1

        Input(H2, strTmp1)
        Call InsertTable(intL, CInt(strTmp1) + 1, 6, False)
        Call SetTabColWidth(intL, 1, 1200, False)
        Call SetTabColWidth(intL, 2, 1200, False)
        Call SetTabColWidth(intL, 3, 1200, False)
        Call SetTabColWidth(intL, 4, 1600, False)
        Call SetTabColWidth(intL, 5, 1800, False)
        Call SetTabColWidth(intL, 6, 1800, False)
        Call SetTabPos(intL, 400, False)

        Call WriteCellS(intL, 1, 1, "杆件单元", False)
        Call WriteCellS(intL, 1, 2, "长细比", False)
        Call WriteCellS(intL, 1, 3, "稳定系数", False)
        Call WriteCellS(intL, 1, 4, "轴向压力(kN)", False)
        Call WriteCellS(intL, 1, 5, "计算强度N/mm2", False)
        Call WriteCellS(intL, 1, 6, "是否满足要求", False)

        For i = 2 To CInt(strTmp1) + 1
            Input(H2, B12)
            Input(H2, C12)
            Input(H2, F12)
            Input(H2, N12)
            Input(H2, O12)
            Call WriteCellS(intL, CShort(i), 1, B12, False)
            Call WriteCellS(intL, CShort(i), 2, C12, False)
            Call WriteCellS(intL, CShort(i), 3, F12, False)
            Call WriteCellS(intL, CShort(i), 4, N12, False)
            Call WriteCellS(intL, CShort(i), 5, O12, False)

            If O12 < 0 Then
                Call WriteCellS(intL, CShort(i), 6, "——", False)
            ElseIf O12 > 205 Then
                Call WriteCellS(intL, CShort(i), 6, "不满足要求", False)
            Else
                Call WriteCellS(intL, CShort(i), 6, "满足要求", False)
            End If
        Next

        dblBS = dblBS + 1
        Call WriteT2(Change2Num(dblBS) & "、" & "附墙支承结构强度验算", False)

        ' Depends on the account flags; when yFuncTestAccount returns True this whole wall-support
        ' section is left out of the report, although its values were already computed above.
        If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = False Then

            Call WriteT3("1、计算附墙支承结构的最不利集中荷载", False)
            Call WriteZWL(String.Format("1)主框架自重{0:f}kN", dblGz), True, False)
            Call WriteZWL("2)升降工况下发生坠落", True, False)
            ' The printed 0.9 × 1.2 is the 1.08 factor used in the calculation of dblF3.
            Call WriteZWL_U_D(String.Format("P&升设&＝({0:f}+{1:f})×{2:D}+0.9×1.2×{3:f}＝{4:f}kN", dblA30, dblB30, dblPKs, dblGz, dblF3), True, False)
            Call WriteZWL_U_D(String.Format("P&升坠&＝{0:f}×2(冲击系数)＝{1:f}kN", dblF3, dblF5), True, False)
            Call WriteZWL("3)使用工况下发生坠落", True, False)
            Call WriteZWL_U_D(String.Format("P&使设&＝({0:f}+{1:f})×{2:D}+0.9×1.2×{3:f}＝{4:f}kN", dblA29, dblB29, dblPKs, dblGz, dblF7), True, False)
            Call WriteZWL_U_D(String.Format("P&使坠&＝{0:f}×1.3(荷载不均匀系数)＝{1:f}kN", dblF7, dblF9), True, False)
            Call WriteZWL("4)最不利荷载结果为", True, False)
            ' When the two values are equal, the lifting-case sentence is written.
            If dblF9 > dblF5 Then
                Call WriteZWL("使用工况下发生坠落的集中荷载，是附墙支承结构的最不利荷载。", True, False)
            Else
                Call WriteZWL("升降工况下发生坠落的集中荷载，是附墙支承结构的最不利荷载。", True, False)
            End If

            Call WriteT3("2、附墙支承结构强度验算", False)
            Call WriteZWL("计算简图如下图：", True, False)
            Call WriteZW("         ", False, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "35.0.6.bmp", 100.0#, 100.0#, True, False)
            Call WriteZWL(String.Format("    其中：杆a长：{0:f}m，杆b长：{1:f}m，  杆BC长{2:f}m", dbla, dblB, dblbc), True, False)
            Call WriteZWL(String.Format("1) AB杆为拉弯杆，AB杆为" & strAb_size & "，共组合{0:D}根", dblAb), True, False)
            Call WriteZWL_U_D(String.Format("截面积 A＝{0:f}mm#2#", dblA37), True, False)
            Call WriteZWL_U_D(String.Format("截面模量 W＝{0:f}mm#3#", dblA38), True, False)
            Call WriteZWL_U_D(String.Format("    M&max&＝P×(ab/L)＝{0:f}×({1:f}×{2:f}/{3:f})＝{4:f}kN.m", Max(dblF5, dblF9), dbla, dblB, (dbla + dblB), dblB38), True, False)
            Call WriteZWL_U_D(String.Format("    R&A&＝P×(b/L)＝{0:f}×({1:f}/{2:f})＝{3:f}kN", Max(dblF5, dblF9), dblB, (dbla + dblB), dblC38), True, False)
            Call WriteZWL_U_D(String.Format("    N&AB&＝R&A&×Tanα＝{0:f}×({1:f}/{2:f})＝{3:f}kN", dblC38, (dbla + dblB), dblbc, dblD38), True, False)
            Call WriteZWL("需满足以下公式要求:", True, False)
            Call WriteZW("         ", False, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "35.0.7.bmp", 100.0#, 100.0#, True, False)
            Call WriteZWL("其中：抗拉强度f＝215N/mm2", True, False)
            Call WriteZWL_U_D(String.Format("σ＝{0:f}×1000/{1:f}+{2:f}×1000000/{3:f}＝{4:f}N/mm#2#", dblD38, dblA37, dblB38, dblA38, dblHN), True, False)
            ' These checks compare against 215, while the truss checks above use 205.
            If dblHN > 215 Then
                Call WriteW("附墙支承结构抗拉强度σ > f，不满足要求。", False, True, True)
                gblnOpt = False
            Else
                Call WriteW("附墙支承结构抗拉强度σ<= f，满足要求。", True, True, False)
            End If

            ' Same concatenation pattern: the size string is joined into the format text and only
            ' the count uses a placeholder.
            Call WriteZWL(String.Format("2) AC杆为中心受压杆，AC杆为" & strAc_size & "，共组合{0:D}根", dblAc), True, False)
            Call WriteZWL_U_D(String.Format("截面积 A＝{0:f}mm#2#", dblA39), True, False)
            Call WriteZWL(String.Format("回转半径 i＝{0:f}mm", dblHuizhuan), True, False)
            Call WriteZWL_U_D(String.Format("    N&AC&＝R&A&/Cosα＝{0:f}/({1:f}/{2:f})＝{3:f}kN", dblC38, dblbc, dblB40, dblC40), True, False)
            Call WriteZW("         ", False, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "35.0.8.bmp", 100.0#, 100.0#, True, False)
            Call WriteZWL_U_D("其中：钢管抗压强度设计值 f＝215N/mm#2#", True, False)
            Call WriteZWL_U_D(String.Format("长细比λ＝l&0&/i＝{0:f}/{1:f}＝{2:f}", dblB40 * 1000, dblHuizhuan, dblD40), True, False)
            Call WriteZWL(String.Format("规范查表 JGJ202-2010 附录表A，轴心受压立杆的稳定系数Φ＝{0:f3}", dblO40), True, False)
            Call WriteZWL(String.Format("最不利压杆强度 σ＝{0:f}×1000/({1:f3}×{2:f})＝{3:f}N/mm2", dblC40, dblO40, dblA39, dblHA), True, False)
            If dblHA > 215 Then
                Call WriteW("附墙支承结构压杆强度σ > f，不满足要求。", False, True, True)
                gblnOpt = False
            Else
                Call WriteW("附墙支承结构压杆强度σ<= f，满足要求。", True, True, False)
            End If

            Call WriteZWL("3)穿墙螺栓强度验算", True, False)
            Call WriteZWL("需满足如下公式：", True, False)
            Call WriteZW("         ", False, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "35.0.9.bmp", 100.0#, 100.0#, True, False)
            Call WriteZWL_U_D(String.Format("螺杆直径 D&螺&＝{0:f}mm", dblHj_D), True, False)
            Call WriteZWL_U_D(String.Format("螺栓螺纹处有效截面直径 d&0&＝{0:f}mm", dblHj_R2), True, False)
            Call WriteZWL_U_D(String.Format("螺栓数量 N&螺&＝{0:D}个", intHj_N), True, False)
            Call WriteZWL("计算得到（一个螺栓）：", True, False)
            Call WriteZWL_U_D(String.Format("所承受的剪力 N&v&＝({0:f}-{1:f})/{2:D}＝{3:f}kN", Max(dblF5, dblF9), dblC38, intHj_N, dblA42), True, False)
            Call WriteZWL_U_D(String.Format("抗剪承载能力设计值 N&vb&＝{0:f}kN", dblC42 / 1000), True, False)
            Call WriteZWL_U_D(String.Format("抗拉承载能力设计值 N&tb&＝{0:f}kN", dblC44 / 1000), True, False)
            Call WriteZWL(String.Format(String.Format("高度h为:{0:f}m", dblHeigh)), True, False)
            Call WriteZWL_U_D(String.Format("所承受的拉力 N&t&＝{0:f}×{1:f}/{2:f}＝{3:f}kN", dblC40, dbla + dblB, dblB40, dblB45), True, False)
            Call WriteZWL(String.Format("计算得到：N＝{0:f}", dblD45), True, False)

            ' The bolt check passes when the interaction ratio is at most 1.
            If dblD45 > 1 Then
                Call WriteW("N > 1，穿墙螺栓强度验算不满足要求。", False, True, True)
                gblnOpt = False
            Else
                Call WriteW("N <= 1，穿墙螺栓强度验算满足要求。", True, True, False)
            End If

            Call WriteZWL(" 4)穿墙螺栓孔处混凝土局部承压强度计算", True, False)
            Call WriteZWL("需满足如下公式：", True, False)
            Call WriteZW("         ", False, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "35.0.10.bmp", 100.0#, 100.0#, True, False)
            Call WriteZWL(String.Format("混凝土型号为：" & strHj_size & "，查表得到fc＝{0:f}N/mm#2#", Q1), True, False)
            Call WriteZWL_U_D(String.Format("穿墙螺栓直径d为：{0:f}mm", dblHj_D), True, False)
            Call WriteZWL_U_D(String.Format("混凝土外墙的厚度b为：{0:f}mm", dblHh), True, False)
            Call WriteZWL_U_D(String.Format("一个螺栓承受剪力计算值　N＝{0:f}kN", C48), True, False)
            ' Compares the per-bolt shear with the concrete bearing value; failure clears gblnOpt.
            If dblA42 > C48 Then
                Call WriteW(String.Format("一个螺栓承受剪力设计值 Nv ={0:f} > {1:f}，不满足要求。", dblA42, C48), False, True, True)
                gblnOpt = False
            Else
                Call WriteW(String.Format("一个螺栓承受剪力设计值 Nv ={0:f} <= {1:f}，满足要求。", dblA42, C48), True, True, False)
            End If
        End If


        Catch
            ' H1 is always assigned before the Try block, but H2 is still 0 when the failure comes
            ' before the main-frame file was opened, so it is only closed when it was assigned.
            If H1 <> 0 Then FileClose(H1)
            If H2 <> 0 Then FileClose(H2)
            Throw
        End Try

        ' Reached only on success. Kill raises an error when a file is absent, so all six files
        ' must exist in the configuration folder at this point.
        FileClose(H1)
        FileClose(H2)
        Kill(getCFGPath() & "CAL_XXXX.DAT")
        Kill(getCFGPath() & "CAL_XXXX1.DAT")

        Kill(getCFGPath() & "CA_LBEAM_M.WMF")
        Kill(getCFGPath() & "FN_LBEAM_M.WMF")
        Kill(getCFGPath() & "CA_LBEAM.WMF")
        Kill(getCFGPath() & "FN_LBEAM.WMF")

    End Sub


    '计算主框架桁架
    Private Sub CalMainFrame(ByVal strParma As String)

        ' Builds the main-frame model file, runs the external solver on it, and removes the input
        ' file once the result file exists.
        Dim blnState As Boolean
        Dim strTmp As String


        ' When this returns False (no configuration folder or a write error), JS.exe is not run,
        ' and the method does not report anything back to WriteClingJSJ.
        blnState = SaveDataToFile_M(strParma)
        '执行功能
        If blnState = True Then
            ' Shell waits for JS.exe to exit, then the 500 ms sleep runs before the output check
            ' below.
            strTmp = app.path() + "\JS.exe 101"
            Call Shell(strTmp, AppWinStyle.MinimizedFocus, True)
            System.Threading.Thread.Sleep(500)

            '计算是否成功
            blnState = Dir(getCFGPath() & "CAL_XXXX1.DAT") <> ""

            ' Success is judged only by the result file being present. The input file is deleted
            ' only after success, so after a failed run it remains in the configuration folder.
            If blnState = True Then
                If Dir(getCFGPath() & "CAL_ToolJSJ_SP_Frame.dat") <> "" Then Kill(getCFGPath() & "CAL_ToolJSJ_SP_Frame.dat")
            End If
        End If

    End Sub

    '计算水平支承桁架
    Private Sub CalSPFrame(ByVal strParma As String)

        ' Same sequence as CalMainFrame, but with the horizontal truss model. Both use one input
        ' file name, so this run and its cleanup must finish before the main-frame input is
        ' written.
        Dim blnState As Boolean
        Dim strTmp As String


        ' When this returns False, the solver is not started and the caller is not told.
        blnState = SaveDataToFile(strParma)

        '执行功能
        If blnState = True Then
            ' This starts the same JS.exe with argument 101 as the main-frame step. The input file
            ' written just before holds only this truss, and again Shell waits for JS.exe to exit.
            strTmp = app.path() + "\JS.exe 101"
            Call Shell(strTmp, AppWinStyle.MinimizedFocus, True)
            System.Threading.Thread.Sleep(500)

            '计算是否成功
            blnState = Dir(getCFGPath() & "CAL_XXXX.DAT") <> ""

            ' As in CalMainFrame, the input file is removed only once the result file exists.
            If blnState = True Then
                If Dir(getCFGPath() & "CAL_ToolJSJ_SP_Frame.dat") <> "" Then Kill(getCFGPath() & "CAL_ToolJSJ_SP_Frame.dat")

            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the main-frame model one value per line, each passed through formatStr with width 15.
    ''' The file starts with 1, then the step count, step height, width and pipe model, then a list
    ''' of node numbers, then the load records.
    ''' </summary>
    Private Function SaveDataToFile_M(ByVal strParma As String) As Boolean
        ' Any runtime error jumps to error_, which shows the message, returns False and closes the
        ' file number.
        On Error GoTo error_

        Dim cfgPath As String
        Dim intH1 As Integer
        Dim dblD As Single
        Dim dblI As Double
        Dim dblJ As Single
        Dim intI As Integer
        Dim i As Integer

        cfgPath = getCFGPath()

        ' An empty configuration path stops before any file is written.
        If cfgPath = "" Then
            MsgBox("计算错误，请先安装CFG!", vbExclamation, "错误")
            Return False
        End If

        ' The result is set to True before writing, so only the error handler can turn it back to
        ' False.
        SaveDataToFile_M = True
        intI = Data.getdata(Data.FindValue("附着式主框架跨数"))
        dblJ = Data.getdata(Data.FindValue("附着式建筑物层高"))
        dblD = Data.getdata(Data.FindValue("附着式主框架跨度"))
        intH1 = FreeFile()

        FileOpen(intH1, cfgPath & "CAL_ToolJSJ_SP_Frame.DAT", OpenMode.Output)


        PrintLine(intH1, formatStr("1", 15))
        PrintLine(intH1, formatStr(Data.getdata(Data.FindValue("附着式主框架跨数")), 15))
        PrintLine(intH1, formatStr(Data.getdata(Data.FindValue("附着式主框架跨度")), 15))
        PrintLine(intH1, formatStr(Data.getdata(Data.FindValue("附着式主框架宽度")), 15))
        PrintLine(intH1, formatStr(Data.getdata(Data.FindValue("附着式主框架钢管型号")), 15))
        ' CInt rounds half to even. Example: floor height 2.8 / step 1.8 ≈ 1.556 gives 2.
        dblI = CInt(dblJ / dblD)
        ' intI / 2 is a Double. CInt here and the conversion of the loop limit round it the same
        ' way, so the count line always matches the number of entries written. Example: 5 steps
        ' give 2.5, which rounds to 2, and 7 steps give 3.5, which rounds to 4.
        PrintLine(intH1, formatStr(CInt(intI / 2), 15))
        For i = 1 To intI / 2
            ' Each entry is a node number followed by 0. With dblI = 2 the nodes are 6, 10 and so
            ' on.
            PrintLine(intH1, formatStr((dblI * i + 1) * 2, 15))
            PrintLine(intH1, formatStr("0", 15))
        Next
        ' Number of load records that follow: 1 top + (intI − 1) middle + 1 bottom + 2 reactions =
        ' intI + 3. Example: 5 steps give 8.
        PrintLine(intH1, formatStr(intI + 1 + 2, 15))
        PrintLine(intH1, formatStr("1", 15)) '钢管类型
        PrintLine(intH1, formatStr("1", 15)) '集中节点载荷
        ' Field 2 is the top wind force, dblC4, by the order set at the call site.
        PrintLine(intH1, formatStr(GetSubStr(strParma, 2), 15)) '节点荷载(kN)
        ' The middle wind force goes to the odd nodes 3, 5, … up to intI × 2 − 1. Example: 5 steps
        ' give nodes 3, 5, 7 and 9.
        For i = 0 To intI - 2
            PrintLine(intH1, formatStr((2 + i) * 2 - 1, 15))
            PrintLine(intH1, formatStr("1", 15))
            PrintLine(intH1, formatStr(GetSubStr(strParma, 1), 15))
        Next
        ' The bottom wind force goes to node (intI + 1) × 2 − 1. That is the same number as intI ×
        ' 2 + 1 used just below, so that node gets two records: one with 1 and one with 2 in the
        ' second field.
        PrintLine(intH1, formatStr((intI + 1) * 2 - 1, 15))
        PrintLine(intH1, formatStr("1", 15))
        PrintLine(intH1, formatStr(GetSubStr(strParma, 3), 15))
        PrintLine(intH1, formatStr(intI * 2 + 1, 15))
        PrintLine(intH1, formatStr("2", 15))
        ' The reactions are written with their sign reversed. Field 5 (the outer-row reaction)
        ' goes to node intI × 2 + 1 and field 4 (the inner-row reaction) to node intI × 2 + 2.
        PrintLine(intH1, formatStr(-1 * CDbl(GetSubStr(strParma, 5)), 15))
        PrintLine(intH1, formatStr(intI * 2 + 2, 15))
        PrintLine(intH1, formatStr("2", 15))
        PrintLine(intH1, formatStr(-1 * CDbl(GetSubStr(strParma, 4)), 15))

        ' On success the file is closed here, before Exit Function.
        FileClose(intH1)
        Exit Function
' Error path shared by every statement in the function. The FileClose here runs even when the
' failure happened before the file was opened.
error_:
        MsgBox(Err.Description, vbExclamation, "错误")
        SaveDataToFile_M = False
        FileClose(intH1)
        Exit Function

    End Function

    ''' <summary>
    ''' Writes the horizontal truss model to the same input file name. It starts with 0 where the
    ''' main-frame writer writes 1, and it places one set of vertical node loads totalling dblPKs ×
    ''' P.
    ''' </summary>
    Private Function SaveDataToFile(ByVal strParma As String) As Boolean
        On Error GoTo error_
        Dim cfgPath As String
        Dim intI As Integer
        Dim intH1 As Integer
        Dim i As Integer

        cfgPath = getCFGPath()


        If cfgPath = "" Then
            MsgBox("计算错误，请先安装CFG!", vbExclamation, "错误")
            Return False
        End If

        ' Set before writing, so only the error handler can return False.
        SaveDataToFile = True

        ' Read again from Data instead of being passed in, so it has to agree with the dblPKs used
        ' for dblRc in WriteClingJSJ.
        intI = Data.getdata(Data.FindValue("附着式水平架跨数"))

        intH1 = FreeFile()
        FileOpen(intH1, cfgPath & "CAL_ToolJSJ_SP_Frame.DAT", OpenMode.Output)

        PrintLine(intH1, formatStr("0", 15))
        PrintLine(intH1, formatStr(Data.getdata(Data.FindValue("附着式水平架跨数")), 15))
        PrintLine(intH1, formatStr(Data.getdata(Data.FindValue("附着式水平架跨度")), 15))
        PrintLine(intH1, formatStr(Data.getdata(Data.FindValue("附着式水平架宽度")), 15))
        PrintLine(intH1, formatStr(Data.getdata(Data.FindValue("附着式水平架钢管型号")), 15))
        PrintLine(intH1, formatStr("2", 15))
        PrintLine(intH1, formatStr("1", 15)) '钢管类型
        PrintLine(intH1, formatStr("1", 15)) '集中节点载荷
        PrintLine(intH1, formatStr((intI + 1) * 2 - 1, 15))
        PrintLine(intH1, formatStr("1", 15)) '钢管类型
        ' The number of load records that follow: 1 first node + (intI − 1) inner nodes + 1 last
        ' node = intI + 1.
        PrintLine(intH1, formatStr(intI + 1, 15)) '集中节点载荷
        PrintLine(intH1, formatStr("2", 15))
        PrintLine(intH1, formatStr("1", 15)) '集中节点载荷
        ' The end nodes take half of P. Example: 4 spans and P = 6 put 3 on node 2, 6 on each of
        ' nodes 4, 6 and 8, and 3 on node 10. The total is 24 = n × P, matching the printed q = 2
        ' × 0.5P + (n − 1)P.
        PrintLine(intH1, formatStr(c2dbl(strParma) / 2, 15)) '节点荷载(kN）

        ' The inner loads go to the even nodes 4, 6, … up to intI × 2, each with the full P.
        For i = 0 To intI - 2
            PrintLine(intH1, formatStr((2 + i) * 2, 15))
            PrintLine(intH1, formatStr("1", 15))
            PrintLine(intH1, formatStr(c2dbl(strParma), 15))
        Next
        PrintLine(intH1, formatStr((intI + 1) * 2, 15))
        PrintLine(intH1, formatStr("1", 15))
        PrintLine(intH1, formatStr(c2dbl(strParma) / 2, 15))


        FileClose(intH1)
        Exit Function
' Same recovery as SaveDataToFile_M: show the message, return False and close the file number.
error_:
        MsgBox(Err.Description, vbExclamation, "错误")
        SaveDataToFile = False
        FileClose(intH1)
        Exit Function


    End Function

End Class
