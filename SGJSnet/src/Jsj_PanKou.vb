Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' Writes the calculation report from a precomputed data file. Nearly every printed figure and pass
''' flag comes from the file, and the formulas are display text only, so editing a formula string
''' changes no result. The exceptions are the bearing check in WriteBaseForce and the section
''' rescaling in WritePoleStability.
''' </summary>
Public Class Jsj_PanKou
    Inherits ClsBK
    ''' <summary>
    ''' WriteLoad stores the static load standard value N_G here and WriteBaseForce reads it back,
    ''' so WriteLoad must run first.
    ''' </summary>
    Private NGk As Double
    ''' <summary>
    ''' WriteLoad stores the live load standard value N_Q here for the standard-value branch of
    ''' WriteBaseForce.
    ''' </summary>
    Private NQk As Double
    ''' <summary>
    ''' Every picture in the report, and every symbol inserted with InsertLaDing, goes through this
    ''' one instance. Picture paths are always strPath &amp; "BMP\" plus a file name, and every call
    ''' passes the same 100, 100, True, False arguments, so the BMP folder under strPath must hold
    ''' each file named in this class.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    ''' <summary>
    ''' Used only in WriteBasicValue. There GetSteelTubeType turns each tube-type code read from the
    ''' data file into the tube description printed under the basic parameters. Nothing else in this
    ''' class calls it.
    ''' </summary>
    Private yFunc As New Jsj_Function
    ''' <summary>
    ''' Chooses the wall-tie fastener picture. When it is 0 the *_1 picture is used; otherwise
    ''' NumBigPole decides between *_3 and *_2.
    ''' </summary>
    Private IndexLian As Integer        '连墙件布置

    ''' <summary>
    ''' WriteBasicValue sets this from the count of extra transverse bars. WriteLianWall tests it
    ''' for 1 to pick the *_3 pictures, so WriteBasicValue must run before WriteLianWall.
    ''' </summary>
    Private NumBigPole As Integer '脚手板下主结点跨间增加横杆的数量

    ''' <summary>
    ''' Entry point for one report. This class only ever sets gblnOpt to False and never to True, so
    ''' the caller must set it True beforehand or the closing "meets requirements" line never
    ''' appears.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        ' The heading is written before the data file is opened, so it consumes no record. It is
        ' already in the document if opening or reading the file later throws.
        JSS_Title()
        ' All file reading happens inside this call. The verdict lines it writes are the only
        ' places gblnOpt is cleared, so once it returns gblnOpt reflects every check in the
        ' report.
        Write_Jing_Book(strPath, strWork)

        ' One failing check in any of the nine sections suppresses this closing line. There is no
        ' matching "does not meet requirements" summary line, so a failed report ends after its
        ' last section with no closing verdict.
        If gblnOpt = True Then
            WriteW("双排盘扣钢管脚手架计算满足要求！", True, True, True)
        End If
        ' After this PowerBmp is Nothing. Each instance therefore produces one report only; a
        ' second call would throw at the first picture insert.
        PowerBmp = Nothing
    End Sub
    '计算书标题
    Private Sub JSS_Title()
        Dim MyRechTxt1 As MyRechTxt2
        MyRechTxt1 = frmTestMyControl.MyRechTxt1
        ' The title text is a fixed string. The colour call that follows affects only the version
        ' line, and SetDefault resets the style so section text is not written in that colour.
        WriteT1("双排盘扣钢管脚手架计算书", False)
        SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False)
        SetDefault(False)
        ' Clearing the local reference leaves the editor on frmTestMyControl untouched. Every
        ' method in this class ends the same way, and the next method fetches the same editor
        ' again from the form.
        MyRechTxt1 = Nothing
    End Sub
    ''' <summary>
    ''' Publicly callable on its own, but then no title and no closing summary line are written. The
    ''' caller sees the outcome only through gblnOpt, which this method clears on any failure but
    ''' never sets.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim nFileNum As Integer
        ' strWork is prefixed directly to the file name, so it must end with a path separator.
        ' strPath is used the same way in every picture path built as strPath & "BMP\...".
        Dim strFileName As String = strWork & "CAL_XXXX.DAT"
        ' FreeFile returns a file number that is not currently open, so this reader does not share
        ' a channel with other VB file I/O. If CAL_XXXX.DAT is missing from strWork, FileOpen
        ' throws before any section is written and only the title is in the document.
        nFileNum = FreeFile()
        ' The file is read strictly in sequence with Input, so the sections below must run in the
        ' same order the file was written. If any section reads one value too many or too few,
        ' every later value lands in the wrong field and no error is raised.
        FileOpen(nFileNum, strFileName, OpenMode.Input)

        ' This local reference is used here only for the nine section headings. Each section
        ' routine fetches its own reference and clears it when it finishes.
        Dim MyRechTxt1 As MyRechTxt2
        MyRechTxt1 = frmTestMyControl.MyRechTxt1

        '基本参数
        WriteBasicValue(nFileNum, strPath)

        '横向水平杆计算
        SetHead_2(False)
        ' Section headings are literal text, not records. Each section routine begins by reading
        ' its own title token and never prints it. WritePoleStability also compares that token to
        ' decide whether its overview picture appears.
        MyRechTxt1.InsertLineString("一、横向水平杆的计算:", False)

        SetDefault(False)
        ' Transverse bars come first because the file stores their block first. This routine, the
        ' span-bar routine and the longitudinal-bar routine each read their own yGL value rather
        ' than using NumBigPole.
        CalSmallPole2(nFileNum, strPath)

        '跨间水平杆计算
        SetHead_2(False)
        MyRechTxt1.InsertLineString("二、跨间水平杆的计算:", False)
        SetDefault(False)
        ' CalSmallPoleKuan always consumes the same number of values whether or not span bars
        ' exist. In both cases it leaves the stream at the joint-shear block.
        CalSmallPoleKuan(nFileNum, strPath)

        '纵向水平杆计算
        SetHead_2(False)
        MyRechTxt1.InsertLineString("三、纵向水平杆的计算:", False)
        SetDefault(False)
        ' CalBigPole2's yGL selects one of three beam diagrams and coefficient sets. A value
        ' outside 1 to 3 still reads every record but inserts no load picture.
        CalBigPole2(nFileNum, strPath)

        '盘扣节点连接盘抗剪承载力计算
        SetHead_2(False)
        MyRechTxt1.InsertLineString("四、盘扣节点连接盘抗剪承载力的计算:", False)
        SetDefault(False)
        ' The joint-shear records follow the same pattern as the bar sections: a title token, a
        ' bar count, one three-value load record, three four-value load records, then one verdict
        ' flag.
        WriteKouJian_FF(nFileNum, strPath)

        '脚手架荷载标准值
        SetHead_2(False)
        MyRechTxt1.InsertLineString("五、脚手架荷载标准值:", False)
        SetDefault(False)
        ' WriteLoad must stay ahead of WriteBaseForce. It is the only writer of NGk and NQk, and
        ' WriteBaseForce's standard-value branch divides their sum by the base area.
        WriteLoad(nFileNum, strPath)

        '立杆计算
        SetHead_2(False)
        MyRechTxt1.InsertLineString("六、立杆的稳定性计算:", False)
        SetDefault(False)
        ' The number of records this section reads varies from file to file. It depends on flags
        ' read inside it: the unloading method, the double-pole mode, the second-calculation flags
        ' and the wind flag.
        WritePoleStability(nFileNum, strPath)

        '脚手架搭设高度
        SetHead_2(False)
        MyRechTxt1.InsertLineString("七、最大搭设高度的计算:", False)
        SetDefault(False)
        ' WriteMaxHigh prints the permitted height. In the wind case it also takes the smaller of
        ' the no-wind and wind heights it has just read.
        WriteMaxHigh(nFileNum, strPath)

        '连墙件设计计算
        SetHead_2(False)
        MyRechTxt1.InsertLineString("八、连墙件的计算:", False)
        SetDefault(False)
        ' WriteLianWall relies on NumBigPole, set in WriteBasicValue, when it picks the fastener
        ' pictures.
        WriteLianWall(nFileNum, strPath)

        '立杆基础底面的平均压力
        SetHead_2(False)
        MyRechTxt1.InsertLineString("九、立杆的地基承载力计算:", False)
        SetDefault(False)
        ' This is the last section. FileClose follows it directly, and nothing checks whether
        ' records remain unread after it.
        WriteBaseForce(nFileNum, strPath)

        MyRechTxt1 = Nothing
        ' FileClose runs only if every section returns normally. An exception from Input, for
        ' example reading past the end of the file, leaves this method with the file number still
        ' open.
        FileClose(nFileNum)
    End Sub

    '基本参数
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strRst As String = ""
        Dim MyRechTxt1 As MyRechTxt2
        ' dblTemp is a Single, so the reduction factor is read at single precision and printed
        ' with two decimals, for example 0.9 prints as 0.90.
        Dim dblTemp As Single

        ' The opening record is read into strRst only to advance the stream. The first tube-type
        ' lookup overwrites strRst before anything is printed.
        Input(nFileNum, strRst)

        ' This code decides the load factors below and, in later sections, whether γ0 appears: 0
        ' and 2 show it, 1 does not.
        Input(nFileNum, nMark_GuiFan)       ' 0 盘扣规范; 1 扣件规范; 2:建筑结构统一标准

        ' gfImp_XiShu is the γ0 value printed in every σ line and load combination that shows γ0.
        ' It is read from the file here and never recalculated.
        Input(nFileNum, gfImp_XiShu)
        ' fSteelT_Str300 is read into a shared field but not referenced again in this class. The
        ' 300 N/mm² pole strength in the text below is a literal.
        Input(nFileNum, fSteelT_Str300)
        ' fSteelT_Strength is the limit quoted in each horizontal-bar strength verdict. The
        ' verdict itself comes from a file flag, so this value only labels the result.
        Input(nFileNum, fSteelT_Strength)
        ' Code 2 uses 1.3 / 1.5. Any other code, including unexpected values, falls back to 1.2 /
        ' 1.4.
        If nMark_GuiFan = 2 Then
            ' These factors are set before any section prints a load combination, and every γG and
            ' γQ shown later comes from them. For code 2, a dead load of 0.300 and a live load of
            ' 1.000 print as 1.30×0.300 + 1.50×1.000.
            gfDeadL_XiShu = 1.3
            gfLiveL_XiShu = 1.5
        Else
            gfDeadL_XiShu = 1.2
            gfLiveL_XiShu = 1.4
        End If
        MyRechTxt1 = frmTestMyControl.MyRechTxt1
        SetHead_2(False)
        MyRechTxt1.InsertLineString("依据规范:", False)
        SetDefault(False)
        ' Codes 0 and 2 each list their own standards, and every other code lists JGJ231 alone.
        ' The six standards after this block are printed for every code.
        If nMark_GuiFan = 0 Then
            MyRechTxt1.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            MyRechTxt1.InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
        ElseIf nMark_GuiFan = 2 Then
            ' The text for these three standards is produced by yGuifan rather than written as
            ' literals. WriteZWL puts each one on its own line.
            WriteZWL(yGuifan("GB55023", False), True, False)
            WriteZWL(yGuifan("GB55006", False), True, False)
            WriteZWL(yGuifan("GB55005", False), True, False)
            MyRechTxt1.InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
            MyRechTxt1.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
        Else
            MyRechTxt1.InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
        End If

        MyRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)

        MyRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
        MyRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)

        MyRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
        MyRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
        MyRechTxt1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)

        '计算参数
        SetHead_2(False)
        MyRechTxt1.InsertLineString("计算参数:", False)
        SetDefault(False)
        ' dblTemp is printed as the reduction factor only and feeds nothing later in this class.
        Input(nFileNum, dblTemp)
        ' Both strengths in this sentence are literals. Only the reduction factor after them comes
        ' from the file.
        MyRechTxt1.InsertString("盘扣式脚手架立杆钢管强度为300N/mm", False)
        WriteUpNote("2", False)
        MyRechTxt1.InsertString("，水平杆钢管强度为205.0 N/mm", False)
        WriteUpNote("2", False)
        MyRechTxt1.InsertString("，钢管强度折减系数取" & Format(dblTemp, "###0.00") & "。", False)
        MyRechTxt1.InsertLineString("", False)

        ' Height is printed with one decimal and the spacings below with two, so 24 prints as
        ' "24.0" and 1.5 as "1.50".
        MyRechTxt1.InsertString("双排脚手架", False)
        Dim zz As Single
        Input(nFileNum, zz)
        MyRechTxt1.InsertString("搭设高度" & Format(zz, "###0.0") & "米，", False)
        Dim s As Single
        Dim Hb As Single
        ' s and Hb are read only to advance the stream and are not printed.
        Input(nFileNum, s)
        Input(nFileNum, Hb)
        MyRechTxt1.InsertLineString("", False)
        Dim La As Single       ' 立杆的纵距（跨距）
        Dim Lb As Single       ' 立杆的横距

        ' The file gives the longitudinal spacing before the transverse spacing, and they are
        ' printed in that order.
        Input(nFileNum, La)
        MyRechTxt1.InsertString("立杆的纵距" & Format(La, "###0.00") & "米，", False)
        Input(nFileNum, Lb)
        MyRechTxt1.InsertString("立杆的横距" & Format(Lb, "###0.00") & "米，", False)

        ' nJuChen holds a distance and is printed with two decimals, like the spacings before it.
        Dim nJuChen As Single       ' 内排架距离结构
        Input(nFileNum, nJuChen)
        MyRechTxt1.InsertString("内排架距离结构" & Format(nJuChen, "###0.00") & "米，", False)

        ' The step ends the sentence with a full stop and a line break, so the tube-type lines
        ' start on a new line.
        Dim Hc As Single       ' 脚手架步距
        Input(nFileNum, Hc)
        MyRechTxt1.InsertLineString("脚手架步距" & Format(Hc, "###0.00") & "米。", False)
        Dim iType As Integer       ' 钢管的类型
        ' iType is read three times in a row, once for each tube record. At the end of this method
        ' it takes the scaffold layout type instead.
        Input(nFileNum, iType)
        ' The pole lookup passes 0 and both horizontal-bar lookups pass 1. iType is reused for all
        ' three reads.
        strRst = yFunc.GetSteelTubeType(iType, 0)
        MyRechTxt1.InsertLineString("立杆钢管类型选择：" & strRst & ";", False)

        Input(nFileNum, iType)
        strRst = yFunc.GetSteelTubeType(iType, 1)
        MyRechTxt1.InsertLineString("横向水平杆钢管类型选择：" & strRst & ";", False)

        Input(nFileNum, iType)
        strRst = yFunc.GetSteelTubeType(iType, 1)
        MyRechTxt1.InsertLineString("纵向水平杆钢管类型选择：" & strRst & ";", False)

        ' gNum and DiZhi are read to keep the stream aligned and are not printed.
        Dim gNum As Integer, DiZhi As Integer
        Input(nFileNum, gNum)
        Input(nFileNum, DiZhi)

        ' The wall-tie layout text comes from Data, not from the data file, so this line consumes
        ' no Input.
        WriteZW_U_D("连墙件采用" & Data.getdata(Data.FindValue("盘扣式连墙件布置s", "")) & ",", False, False)
        ' The layout sentence started just above is completed by the two spacings read next, on
        ' the same line.
        Dim Lax As Single '连墙件水平间距
        Dim Lay As Single  '连墙件垂直间距
        ' The file stores the vertical spacing before the horizontal one.
        Input(nFileNum, Lay)
        MyRechTxt1.InsertString("竖向间距" & Format(Lay, "###0.00") & "米，", False)
        Input(nFileNum, Lax)
        MyRechTxt1.InsertLineString("水平间距" & Format(Lax, "###0.00") & "米。", False)

        ' shigong is the live load per square metre and SJGs the number of layers worked at once.
        ' Both are printed in one sentence, load first.
        Dim shigong As Single '施工活荷载
        Dim SJGs As Integer       ' 同时考虑的施工层数
        Input(nFileNum, shigong)
        Input(nFileNum, SJGs)
        MyRechTxt1.InsertString("施工活荷载为" & Format(shigong, "###0.0") & "kN/m", False)
        WriteUpNote("2", False)
        ' Format with "#" prints nothing for 0, so a zero count leaves the number blank. JiaoB
        ' below behaves the same way.
        MyRechTxt1.InsertLineString("，同时考虑" & Format(SJGs, "#") & "层施工。", False)

        Dim nWS As Integer
        Dim JiaoB As Integer     ' 脚手板铺设层数
        Dim Val1 As Single
        Dim Val2 As Single
        Dim Dian As Single

        ' The file order is material code, load, then layer count. The sentence prints material,
        ' load and layers in that same order.
        Input(nFileNum, nWS)
        Input(nFileNum, Val1)
        Input(nFileNum, JiaoB)
        ' Codes 0 to 2 name a specific board material. Every other value, including negative ones,
        ' prints the last material.
        Select Case nWS
            Case 0
                MyRechTxt1.InsertString("脚手板采用冲压钢板，", False)
            Case 1
                MyRechTxt1.InsertString("脚手板采用竹串片，", False)
            Case 2
                MyRechTxt1.InsertString("脚手板采用木板，", False)
            Case Else
                MyRechTxt1.InsertString("脚手板采用竹笆片，", False)
        End Select
        ' The board load is shown with two decimals, so 0.35 prints "0.35kN/m" followed by a
        ' superscript 2.
        MyRechTxt1.InsertString("荷载为" & Format(Val1, "###0.00") & "kN/m", False)
        WriteUpNote("2", False)
        MyRechTxt1.InsertLineString("，按照铺设" & Format(JiaoB, "#") & "层计算。", False)

        ' nWS and Val1 are reused for the railing record. The board values above are no longer
        ' needed.
        Input(nFileNum, nWS)
        ' The railing uses the same four-way material switch as the board, so unknown codes again
        ' print the last material.
        Input(nFileNum, Val1) '栏杆标准值
        Input(nFileNum, Val2) '安全网荷载标准值
        Select Case nWS
            Case 0
                MyRechTxt1.InsertString("栏杆采用冲压钢板，", False)
            Case 1
                MyRechTxt1.InsertString("栏杆采用竹串片，", False)
            Case 2
                MyRechTxt1.InsertString("栏杆采用木板，", False)
            Case Else
                MyRechTxt1.InsertString("栏杆采用竹笆片，", False)
        End Select

        MyRechTxt1.InsertString("荷载为" & Format(Val1, "###0.00") & "kN/m", False)
        ' The safety-net load keeps four decimals, so 0.01 prints as 0.0100.
        MyRechTxt1.InsertString("，安全网荷载取" & Format(Val2, "###0.0000") & "kN/m", False)
        WriteUpNote("2", False)
        MyRechTxt1.InsertLineString("。", False)


        ' SJGs is reused for the count of extra transverse bars between main nodes and copied into
        ' NumBigPole. Any value of 3 or more prints "three bars".
        Input(nFileNum, SJGs)
        ' NumBigPole keeps the raw value. A file value of 4 prints "three bars" here, but
        ' WriteLianWall sees 4, not 3.
        NumBigPole = SJGs
        Select Case SJGs
            Case 0
                MyRechTxt1.InsertString("脚手板下横向水平杆全部在主结点。", False)
            Case 1
                MyRechTxt1.InsertString("脚手板下主结点跨间增加一根横向水平杆。", False)
            Case 2
                MyRechTxt1.InsertString("脚手板下主结点跨间增加两根横向水平杆。", False)
            Case Else
                MyRechTxt1.InsertString("脚手板下主结点跨间增加三根横向水平杆。", False)
        End Select
        MyRechTxt1.InsertLineString("", False)


        ' Wind values are read as base pressure, height coefficient and shape coefficient, then
        ' printed in that order. The coefficients keep four decimals.
        Input(nFileNum, Val1)  '基本风压W0
        Input(nFileNum, Val2)  ' 高度变化系数uz
        Input(nFileNum, Dian)  ' 体型系数
        MyRechTxt1.InsertString("基本风压" & Format(Val1, "###0.00") & "kN/m", False)
        WriteUpNote("2", False)
        MyRechTxt1.InsertString("，高度变化系数" & Format(Val2, "###0.0000"), False)
        MyRechTxt1.InsertLineString("，体型系数" & Format(Dian, "###0.0000") & "。", False)

        ' These bearing values are printed here only. WriteBaseForce reads its own values from its
        ' own records later in the file.
        Input(nFileNum, Val1)
        Input(nFileNum, Val2)
        Input(nFileNum, Dian)
        ' "###0" drops decimals, so a characteristic value of 150.6 prints as 151.
        MyRechTxt1.InsertString("地基承载力特征值" & Format(Val1, "###0") & "kN/m", False)
        WriteUpNote("2", False)
        MyRechTxt1.InsertString("，基础底面扩展面积" & Format(Val2, "###0.000") & "m", False)
        WriteUpNote("2", False)
        MyRechTxt1.InsertLineString("，地基承载力调整系数" & Format(Dian, "###0.00") & "。", False)

        '脚手架布置
        Dim Zhengzhong As Integer
        Dim bwJiJiao As Integer

        ' Only layout types 2 and 3 carry five extra values. For other types the next section's
        ' title follows directly.
        Input(nFileNum, iType)
        ' Only the count of values read here matters for stream position. The five locals are not
        ' printed.
        If iType = 2 Or iType = 3 Then
            Input(nFileNum, Zhengzhong)
            Input(nFileNum, bwJiJiao)
            Input(nFileNum, Val1)
            Input(nFileNum, Val2)
            Input(nFileNum, Dian)

        End If

        ' In WriteZWL_U_D text, #…# marks a superscript and &…& a subscript, matching the separate
        ' WriteUpNote and WriteDownNote calls used elsewhere.
        WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        MyRechTxt1 = Nothing
    End Sub

    '纵向水平杆计算
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTitle As String = ""   '标题或者结果的标识
        ' The title token is read first and not printed. The bar count follows it.
        Input(nFileNum, strTitle)

        Dim MyRechTxt1 As MyRechTxt2
        Dim QBZhi As Single
        Dim Gj5jq As Single
        Dim MaxW As Single
        Dim Maxv As Single
        Dim yB As Single
        Dim yG As Single
        Dim yQ As Single
        Dim yLM As Single
        Dim yLL As Single
        Dim yy As Integer
        Dim yGL As Integer

        Dim qF As Single

        ' yGL must be read straight after the title. It sets the yGL + 1 divisor and the
        ' coefficient choice for the whole section.
        Input(nFileNum, yGL)
        MyRechTxt1 = frmTestMyControl.MyRechTxt1
        ' This section treats the longitudinal bar as a three-span continuous beam loaded by the
        ' span-bar reactions, whereas the transverse and span bars are simply supported.
        MyRechTxt1.InsertLineString("纵向水平杆按照三跨连续梁进行强度和挠度计算，", False)
        MyRechTxt1.InsertString("用跨间水平杆承插盘处的最大反力计算值，", False)
        MyRechTxt1.InsertLineString("在最不利荷载布置下计算纵向水平杆的最大弯矩和变形。", False)
        WriteT3("1.荷载值计算", False)

        ' First load record: unit weight, length and their product, printed as P1 = yB × yLM, for
        ' example 0.040 × 1.200 = 0.048 kN.
        Input(nFileNum, yB)
        Input(nFileNum, yLM)
        Input(nFileNum, Gj5jq)

        MyRechTxt1.InsertString("跨间水平杆的自重标准值  ", False)
        MyRechTxt1.InsertString("P", False)
        WriteDownNote("1", False)
        MyRechTxt1.InsertString("=" & Format(yB, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yLM, "###0.000"), False)
        MyRechTxt1.InsertLineString("=" & Format(Gj5jq, "###0.000") & "kN", False)

        '脚手板的荷载标准值

        Input(nFileNum, yB)
        ' Board record: area load, width, span, then the file's result, printed as yB × yLM × yG /
        ' (yGL + 1). Example with yGL = 1: 0.350 × 1.200 × 1.500 / 2 = 0.315 kN.
        Input(nFileNum, yLM)
        Input(nFileNum, yG)
        Input(nFileNum, Gj5jq)
        MyRechTxt1.InsertString("脚手板的荷载标准值  ", False)
        MyRechTxt1.InsertString("P", False)
        WriteDownNote("2", False)
        MyRechTxt1.InsertString("=" & Format(yB, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yLM, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yG, "###0.000") & "/", False)
        ' Board and live loads are shared among yGL + 1 bars per span, so yGL = 2 prints a divisor
        ' of 3.
        MyRechTxt1.InsertString(Format(yGL + 1, "###0"), False)
        MyRechTxt1.InsertLineString("=" & Format(Gj5jq, "###0.000") & "kN", False)

        '活荷载标准值 
        Input(nFileNum, yB)
        ' The live load uses the same layout as the board load, with yQ as the construction load,
        ' for example 3.000 × 1.200 × 1.500 / 2 = 2.700 kN.
        Input(nFileNum, yLM)
        Input(nFileNum, yQ)
        Input(nFileNum, Gj5jq)
        MyRechTxt1.InsertString("      活荷载标准值  ", False)
        MyRechTxt1.InsertString("Q", False)
        MyRechTxt1.InsertString("=" & Format(yB, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yLM, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yQ, "###0.000") & "/", False)
        MyRechTxt1.InsertString(Format(yGL + 1, "###0"), False)
        MyRechTxt1.InsertLineString("=" & Format(Gj5jq, "###0.000") & "kN", False)

        ' The combined record reads the three standard values to be factored, then the design
        ' point load QBZhi that is printed after "/2=".
        Input(nFileNum, yB)
        Input(nFileNum, yLM)
        Input(nFileNum, qF)
        Input(nFileNum, QBZhi)
        MyRechTxt1.InsertString("      荷载的计算值  ", False)
        MyRechTxt1.InsertString("P", False)
        MyRechTxt1.InsertString("=(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(yB, "###0.000") & "+", False)
        MyRechTxt1.InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(yLM, "###0.000") & "+", False)
        MyRechTxt1.InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(qF, "###0.000"), False)
        ' Printed as (γG·P1 + γG·P2 + γQ·Q) / 2. Example with 1.2 / 1.4: (0.048 + 0.240 + 2.520) /
        ' 2 = 1.404 kN. The result is QBZhi from the file.
        MyRechTxt1.InsertLineString(")/2=" & Format(QBZhi, "###0.000") & "kN", False)


        ' For yGL outside 1 to 3 no diagram is inserted, but the caption below is still written.
        WriteSpace(16, False)
        If yGL = 1 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_A.BMP", 100, 100, True, False)
        ElseIf yGL = 2 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_A.BMP", 100, 100, True, False)
        ElseIf yGL = 3 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_B.BMP", 100, 100, True, False)
        End If

        SetDefault(False)

        WriteSpace(24, False)
        MyRechTxt1.InsertLineString("纵向水平杆计算简图", False)

        WriteT3("2.抗弯强度计算", False)

        MyRechTxt1.InsertLineString("最大弯矩考虑为大横杆自重均布荷载与荷载的计算值最不利分配的弯矩和", False)
        MyRechTxt1.InsertLineString("均布荷载最大弯矩计算公式如下:", False)
        WriteSpace(16, False)
        ' The uniform-load moment picture is the same for every yGL. Only the point-load picture
        ' below changes with yGL.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_4_1.BMP", 100, 100, True, False)
        SetDefault(False)
        MyRechTxt1.InsertLineString("集中荷载最大弯矩计算公式如下:", False)
        WriteSpace(16, False)
        If yGL = 1 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_5.BMP", 100, 100, True, False)
        ElseIf yGL = 2 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_5.BMP", 100, 100, True, False)
        ElseIf yGL = 3 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_7.BMP", 100, 100, True, False)
        End If

        SetDefault(False)
        ' Moment record: self-weight load, span, design point load and the result. yB is printed
        ' inside γG × (…) and yG without a factor. Example with yGL = 2: 0.08 × (1.20 × 0.040) ×
        ' 1.200² + 0.267 × 1.404 × 1.200 ≈ 0.455 kN·m.
        Input(nFileNum, yB)
        Input(nFileNum, yLM)
        Input(nFileNum, yG)
        Input(nFileNum, QBZhi)
        ' The uniform self-weight uses 0.08. One, two or three point loads use 0.175, 0.267 or
        ' 0.417, which must stay paired with pictures CAL_7_5, CAL_2_5 or CAL_2_7 above.
        MyRechTxt1.InsertString("    M=0.08×(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(yB, "###0.000") & ")×", False)
        MyRechTxt1.InsertString(Format(yLM, "###0.000"), False)
        WriteUpNote("2", False)
        If yGL = 1 Then
            MyRechTxt1.InsertString("+0.175×" & Format(yG, "###0.000") & "×", False)
        ElseIf yGL = 2 Then
            MyRechTxt1.InsertString("+0.267×" & Format(yG, "###0.000") & "×", False)
        ElseIf yGL = 3 Then
            MyRechTxt1.InsertString("+0.417×" & Format(yG, "###0.000") & "×", False)
        End If

        MyRechTxt1.InsertString(Format(yLM, "###0.000"), False)

        MyRechTxt1.InsertLineString("=" & Format(QBZhi, "###0.000") & "kN.m", False)

        ' σ record: moment, section modulus W and the stress. W is printed with one decimal after
        ' the "/".
        Input(nFileNum, yB)
        Input(nFileNum, yLM)
        Input(nFileNum, MaxW)
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            ' σ = γ0·M·10⁶ / W, where M in kN·m × 10⁶ gives N·mm and W is in mm³. Example: 1.0 ×
            ' 0.500 × 10⁶ / 4490 = 111.4 N/mm². Code 1 leaves out γ0.
            WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(yB, "###0.000") & "×10#6#", False, False)
        Else
            WriteZW_U_D("    σ=M/W = " & Format(yB, "###0.000") & "×10#6#", False, False)
        End If

        MyRechTxt1.InsertString("/" & Format(yLM, "###0.0"), False)
        MyRechTxt1.InsertString("=" & Format(MaxW, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        MyRechTxt1.InsertLineString("", False)
        ' yy = 1 passes. Any other value fails and clears gblnOpt.
        Input(nFileNum, yy)
        If yy = 1 Then
            ' The wording "less than" or "greater than" comes from the flag alone. The printed σ
            ' is not compared with fSteelT_Strength here.
            WriteW("纵向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        MyRechTxt1.InsertLineString("", False)
        SetDefault(False)
        WriteT3("3.挠度计算", False)

        MyRechTxt1.InsertLineString("最大挠度考虑为大横杆自重均布荷载与荷载的计算值最不利分配的挠度和", False)
        MyRechTxt1.InsertLineString("均布荷载最大挠度计算公式如下:", False)
        WriteSpace(4, False)
        ' The deflection pictures follow the same scheme as the moment pictures: one fixed
        ' uniform-load picture, then a point-load picture chosen by yGL.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_4_2.BMP", 100, 100, True, False)
        SetDefault(False)
        MyRechTxt1.InsertLineString("集中荷载最大挠度计算公式如下:", False)
        WriteSpace(4, False)
        If yGL = 1 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_6.BMP", 100, 100, True, False)
        ElseIf yGL = 2 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_6.BMP", 100, 100, True, False)
        ElseIf yGL = 3 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_8.BMP", 100, 100, True, False)
        End If

        SetDefault(False)

        Input(nFileNum, yB)
        Input(nFileNum, yLM)
        Input(nFileNum, yG)
        Input(nFileNum, yLL)
        Input(nFileNum, Maxv)
        MyRechTxt1.InsertLineString("纵向水平杆自重均布荷载引起的最大挠度", False)
        MyRechTxt1.InsertString("    V", False)
        WriteDownNote("1", False)
        ' In 0.677·q·L⁴ / (100·E·I), yG × 10⁵ is printed as E and yLL as I.
        MyRechTxt1.InsertString("=0.677×" & Format(yB, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yLM, "###0.00"), False)
        WriteUpNote("4", False)
        MyRechTxt1.InsertString("/(100×" & Format(yG, "###0.000") & "×10", False)
        WriteUpNote("5", False)
        MyRechTxt1.InsertString("×" & Format(yLL, "###0.000") & ")", False)

        MyRechTxt1.InsertLineString("=" & Format(Maxv, "###0.00") & "mm", False)

        ' The standard point load adds three unfactored values and halves them, for example (0.048
        ' + 0.316 + 2.700) / 2 = 1.532 kN. No γG or γQ appears because deflection uses standard
        ' values.
        Input(nFileNum, yB)
        Input(nFileNum, yLM)
        Input(nFileNum, yG)
        Input(nFileNum, QBZhi)
        MyRechTxt1.InsertString("集中荷载标准值", False)
        MyRechTxt1.InsertString(" P", False)
        MyRechTxt1.InsertString("=(" & Format(yB, "###0.000") & "+", False)
        MyRechTxt1.InsertString(Format(yLM, "###0.000") & "+", False)
        MyRechTxt1.InsertString(Format(yG, "###0.000"), False)
        MyRechTxt1.InsertLineString(")/2=" & Format(QBZhi, "###0.000") & "kN", False)

        Input(nFileNum, yB)
        Input(nFileNum, yLM)
        Input(nFileNum, yG)
        Input(nFileNum, yLL)
        Input(nFileNum, Maxv)
        MyRechTxt1.InsertString("集中荷载标准值最不利分配引起的最大挠度", False)
        MyRechTxt1.InsertLineString("", False)
        MyRechTxt1.InsertString("    V", False)
        WriteDownNote("2", False)
        If yGL = 1 Then
            ' The point-load deflection coefficients 1.146, 1.883 and 3.029 belong to one, two or
            ' three loads per span and pair with pictures CAL_7_6, CAL_2_6 and CAL_2_8.
            MyRechTxt1.InsertString("=1.146×" & Format(yB, "###0.000") & "×", False)
        ElseIf yGL = 2 Then
            MyRechTxt1.InsertString("=1.883×" & Format(yB, "###0.000") & "×", False)
        ElseIf yGL = 3 Then
            MyRechTxt1.InsertString("=3.029×" & Format(yB, "###0.000") & "×", False)
        End If
        MyRechTxt1.InsertString(Format(yLM, "###0.00"), False)
        WriteUpNote("3", False)
        MyRechTxt1.InsertString("/(100×" & Format(yG, "###0.000") & "×10", False)
        WriteUpNote("5", False)
        MyRechTxt1.InsertString("×" & Format(yLL, "###0.000") & ")", False)

        MyRechTxt1.InsertLineString("=" & Format(Maxv, "###0.00") & "mm", False)

        ' Only Maxv is printed. yB and yLM are read to keep position.
        Input(nFileNum, yB)
        Input(nFileNum, yLM)
        Input(nFileNum, Maxv)
        MyRechTxt1.InsertLineString("最大挠度和", False)
        MyRechTxt1.InsertString("    V=V", False)
        WriteDownNote("1", False)
        MyRechTxt1.InsertString("+V", False)
        WriteDownNote("2", False)
        MyRechTxt1.InsertLineString("=" & Format(Maxv, "###0.000") & "mm", False)

        ' yB is the span quoted in the L/150 and 10 mm limit text.
        Input(nFileNum, yB)
        ' yy is the deflection flag. As with the strength check, only 1 passes.
        Input(nFileNum, yy)
        If yy = 1 Then
            WriteW("纵向水平杆的最大挠度小于" & Format(yB, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向水平杆的最大挠度大于" & Format(yB, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        MyRechTxt1 = Nothing
    End Sub
    '横向水平杆计算
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTitle As String = ""   '标题或者结果的标识
        ' The title token is discarded. The bar count follows directly.
        Input(nFileNum, strTitle)

        Dim MyRechTxt1 As MyRechTxt2
        Dim Maxv As Single
        Dim yB As Single
        Dim yG As Single
        Dim yLM As Single
        Dim yLL As Single
        Dim yy As Integer
        Dim yGL As Integer

        Dim qW As Single
        Dim qF As Single

        ' yGL is read straight after the title. In this section it only sets the yGL + 1 divisor,
        ' since the transverse bar always uses diagram CAL_1_A.
        Input(nFileNum, yGL)
        MyRechTxt1 = frmTestMyControl.MyRechTxt1
        MyRechTxt1.InsertLineString("横向水平杆按照简支梁进行强度和挠度计算，", False)
        MyRechTxt1.InsertLineString("按照水平杆上面的脚手板和活荷载作为均布荷载计算水平杆的最大弯矩和变形。", False)
        WriteT3("1.均布荷载值计算", False)


        ' The transverse bar's self-weight is a single value printed without a formula.
        Input(nFileNum, qF)
        MyRechTxt1.InsertString("横向水平杆的自重标准值  ", False)
        MyRechTxt1.InsertString("P", False)
        WriteDownNote("1", False)
        MyRechTxt1.InsertLineString("=" & Format(qF, "###0.000") & "kN/m", False)

        '脚手板的荷载标准值
        Input(nFileNum, yB)
        ' Board record: area load, width, result, printed as yB × yLM / (yGL + 1). Example: 0.350
        ' × 1.600 / 2 = 0.280 kN/m.
        Input(nFileNum, yLM)
        Input(nFileNum, qF)
        MyRechTxt1.InsertString("脚手板的荷载标准值  ", False)
        MyRechTxt1.InsertString("P", False)
        WriteDownNote("2", False)
        MyRechTxt1.InsertString("=" & Format(yB, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yLM, "###0.000") & "/", False)
        ' The shared board load is divided among yGL + 1 bars, e.g. yGL = 1 prints "/2".
        MyRechTxt1.InsertString(Format(yGL + 1, "###0"), False)
        MyRechTxt1.InsertLineString("=" & Format(qF, "###0.000") & "kN/m", False)

        ' 活荷载标准值 
        Input(nFileNum, yB)
        ' The live record has the same shape, for example 3.000 × 1.600 / 2 = 2.400 kN/m.
        Input(nFileNum, yLM)
        Input(nFileNum, qF)
        MyRechTxt1.InsertString("      活荷载标准值  ", False)
        MyRechTxt1.InsertString("Q", False)
        MyRechTxt1.InsertString("=" & Format(yB, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yLM, "###0.000") & "/", False)
        MyRechTxt1.InsertString(Format(yGL + 1, "###0"), False)
        MyRechTxt1.InsertLineString("=" & Format(qF, "###0.000") & "kN/m", False)

        ' Design record: self-weight, board, live, then the result. Example with 1.2 / 1.4: 1.20 ×
        ' 0.038 + 1.20 × 0.280 + 1.40 × 2.400 = 3.742 kN/m. The printed result is qF from the
        ' file.
        Input(nFileNum, yB)
        Input(nFileNum, yLM)
        Input(nFileNum, qW)
        Input(nFileNum, qF)
        MyRechTxt1.InsertString("      荷载的计算值  ", False)
        MyRechTxt1.InsertString("q", False)

        MyRechTxt1.InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(yB, "###0.000") & "+", False)
        MyRechTxt1.InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(yLM, "###0.000") & "+", False)
        MyRechTxt1.InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(qW, "###0.000"), False)
        MyRechTxt1.InsertLineString("=" & Format(qF, "###0.000") & "kN/m", False)

        WriteSpace(16, False)
        ' The span-bar section inserts the same diagram, and both sections share the CAL_2_1 and
        ' CAL_2_2 formula pictures.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
        SetDefault(False)

        WriteSpace(24, False)
        MyRechTxt1.InsertLineString("横向水平杆计算简图", False)


        WriteT3("2.抗弯强度计算", False)
        MyRechTxt1.InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
        MyRechTxt1.InsertLineString("计算公式如下:", False)
        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
        SetDefault(False)
        Input(nFileNum, yB)
        Input(nFileNum, yLM)
        Input(nFileNum, qF)
        ' Example: 2.000 × 1.20² / 8 = 0.360 kN·m. The printed result is from the file.
        MyRechTxt1.InsertString("    M=" & Format(yB, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yLM, "###0.000"), False)
        WriteUpNote("2", False)
        MyRechTxt1.InsertString("/8", False)
        MyRechTxt1.InsertLineString("=" & Format(qF, "###0.000") & "kN.m", False)

        ' σ record: moment, section modulus and stress. qF is reused to hold the stress.
        Input(nFileNum, yB)
        Input(nFileNum, yLM)
        Input(nFileNum, qF)
        ' Codes 0 and 2 print the importance factor γ0 and code 1 does not. The same rule holds in
        ' every σ line of this class except the wall-tie section.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(yB, "###0.000") & "×10#6#", False, False)
        Else
            WriteZW_U_D("    σ=M/W = " & Format(yB, "###0.000") & "×10#6#", False, False)
        End If

        MyRechTxt1.InsertString("/" & Format(yLM, "###0.0"), False)
        MyRechTxt1.InsertString("=" & Format(qF, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        MyRechTxt1.InsertLineString("", False)

        ' Only a flag value of 1 passes. Any other value writes the failing line and clears
        ' gblnOpt.
        Input(nFileNum, yy)
        If yy = 1 Then
            WriteW("横向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("横向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        End If

        MyRechTxt1.InsertLineString("", False)
        WriteT3("3.挠度计算", False)
        MyRechTxt1.InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
        MyRechTxt1.InsertLineString("计算公式如下:", False)
        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
        SetDefault(False)
        ' Standard-load record: three unfactored parts and their sum, for example 0.038 + 0.280 +
        ' 2.400 = 2.718 kN/m.
        Input(nFileNum, yB)
        Input(nFileNum, yLM)
        Input(nFileNum, yG)
        Input(nFileNum, qF)
        MyRechTxt1.InsertString("荷载标准值", False)
        MyRechTxt1.InsertString(" q", False)
        MyRechTxt1.InsertString("=" & Format(yB, "###0.000") & "+", False)
        MyRechTxt1.InsertString(Format(yLM, "###0.000") & "+", False)
        MyRechTxt1.InsertString(Format(yG, "###0.000"), False)
        MyRechTxt1.InsertLineString("=" & Format(qF, "###0.000") & "kN/m", False)

        Input(nFileNum, yB)
        Input(nFileNum, yLM)
        Input(nFileNum, yG)
        Input(nFileNum, yLL)
        Input(nFileNum, Maxv)

        MyRechTxt1.InsertLineString("简支梁均布荷载作用下的最大挠度", False)
        MyRechTxt1.InsertString("    V=5.0×", False)
        MyRechTxt1.InsertString(Format(yB, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yLM, "###0.0"), False)
        WriteUpNote("4", False)
        MyRechTxt1.InsertString("/(384×" & Format(yG, "###0.00") & "×10", False)
        WriteUpNote("5", False)
        MyRechTxt1.InsertString("×" & Format(yLL, "###0.0") & ")", False)
        MyRechTxt1.InsertLineString("=" & Format(Maxv, "###0.000") & "mm", False)

        ' yB is the span quoted in the L/150 text, and yy is the deflection flag read after it.
        Input(nFileNum, yB)
        Input(nFileNum, yy)
        If yy = 1 Then
            WriteW("横向水平杆的最大挠度小于" & Format(yB, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("横向水平杆的最大挠度大于" & Format(yB, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        MyRechTxt1 = Nothing
    End Sub
    '跨间水平杆的计算
    Private Sub CalSmallPoleKuan(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTitle As String = ""   '标题或者结果的标识
        Input(nFileNum, strTitle)

        Dim MyRechTxt1 As MyRechTxt2
        Dim Maxv As Single
        Dim yB As Single
        Dim yG As Single
        Dim yLM As Single
        Dim yLL As Single
        Dim yy As Integer
        Dim yGL As Integer

        Dim qW As Single
        Dim qF As Single

        ' yGL 0 means no span bars. Any non-zero value, including a negative one, takes the full
        ' calculation branch.
        Input(nFileNum, yGL)
        MyRechTxt1 = frmTestMyControl.MyRechTxt1

        If yGL = 0 Then
            MyRechTxt1.InsertLineString("盘扣架跨间未设置水平杆，无需计算。", False)

            ' This branch prints nothing but must still read the same 29 values, in the same
            ' order, as the Else branch. If a read is added to or removed from that branch, mirror
            ' it here or every later section reads shifted data.
            Input(nFileNum, qF)

            ' Reading into the same locals as the Else branch keeps the value count identical.
            ' Every value read here is discarded.
            Input(nFileNum, yB)
            Input(nFileNum, yLM)
            Input(nFileNum, qF)

            Input(nFileNum, yB)
            Input(nFileNum, yLM)
            Input(nFileNum, qF)

            Input(nFileNum, yB)
            Input(nFileNum, yLM)
            Input(nFileNum, qW)
            Input(nFileNum, qF)

            Input(nFileNum, yB)
            Input(nFileNum, yLM)
            Input(nFileNum, qF)

            Input(nFileNum, yB)
            Input(nFileNum, yLM)
            Input(nFileNum, qF)
            ' This yy is the strength flag. It is consumed without touching gblnOpt, so a section
            ' without span bars never fails the report.
            Input(nFileNum, yy)

            Input(nFileNum, yB)
            Input(nFileNum, yLM)
            Input(nFileNum, yG)
            Input(nFileNum, qF)

            Input(nFileNum, yB)
            Input(nFileNum, yLM)
            Input(nFileNum, yG)
            Input(nFileNum, yLL)
            Input(nFileNum, Maxv)

            Input(nFileNum, yB)
            ' After this deflection flag the stream sits at the title token of the joint-shear
            ' block, exactly as after the Else branch.
            Input(nFileNum, yy)

        Else
            ' This branch reproduces CalSmallPole2's text and record order with span-bar wording,
            ' so a change to one section's record layout usually needs the same change in the
            ' other.
            MyRechTxt1.InsertLineString("跨间水平杆按照简支梁进行强度和挠度计算，", False)

            MyRechTxt1.InsertLineString("按照脚手板和活荷载作为均布荷载计算跨间水平杆的最大弯矩和变形。", False)
            WriteT3("1.均布荷载值计算", False)


            Input(nFileNum, qF)
            MyRechTxt1.InsertString("跨间水平杆的自重标准值  ", False)
            MyRechTxt1.InsertString("P", False)
            WriteDownNote("1", False)
            MyRechTxt1.InsertLineString("=" & Format(qF, "###0.000") & "kN/m", False)

            '脚手板的荷载标准值
            Input(nFileNum, yB)
            Input(nFileNum, yLM)
            Input(nFileNum, qF)
            MyRechTxt1.InsertString("脚手板的荷载标准值  ", False)
            MyRechTxt1.InsertString("P", False)
            WriteDownNote("2", False)
            MyRechTxt1.InsertString("=" & Format(yB, "###0.000") & "×", False)
            MyRechTxt1.InsertString(Format(yLM, "###0.000") & "/", False)
            ' Because this branch runs only for a non-zero yGL, a positive count never prints a
            ' divisor of 1. For example, yGL = 1 shows "/2".
            MyRechTxt1.InsertString(Format(yGL + 1, "###0"), False)
            MyRechTxt1.InsertLineString("=" & Format(qF, "###0.000") & "kN/m", False)

            '活荷载标准值
            Input(nFileNum, yB)
            Input(nFileNum, yLM)
            Input(nFileNum, qF)
            MyRechTxt1.InsertString("      活荷载标准值  ", False)
            MyRechTxt1.InsertString("Q", False)
            MyRechTxt1.InsertString("=" & Format(yB, "###0.000") & "×", False)
            MyRechTxt1.InsertString(Format(yLM, "###0.000") & "/", False)
            MyRechTxt1.InsertString(Format(yGL + 1, "###0"), False)
            MyRechTxt1.InsertLineString("=" & Format(qF, "###0.000") & "kN/m", False)

            Input(nFileNum, yB)
            Input(nFileNum, yLM)
            Input(nFileNum, qW)
            Input(nFileNum, qF)
            MyRechTxt1.InsertString("      荷载的计算值  ", False)
            MyRechTxt1.InsertString("q", False)

            MyRechTxt1.InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(yB, "###0.000") & "+", False)
            MyRechTxt1.InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(yLM, "###0.000") & "+", False)
            MyRechTxt1.InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(qW, "###0.000"), False)
            MyRechTxt1.InsertLineString("=" & Format(qF, "###0.000") & "kN/m", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
            SetDefault(False)

            WriteSpace(24, False)
            MyRechTxt1.InsertLineString("跨间水平杆计算简图", False)


            WriteT3("2.抗弯强度计算", False)
            MyRechTxt1.InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            MyRechTxt1.InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, yB)
            Input(nFileNum, yLM)
            Input(nFileNum, qF)
            MyRechTxt1.InsertString("    M=" & Format(yB, "###0.000") & "×", False)
            MyRechTxt1.InsertString(Format(yLM, "###0.000"), False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString("/8", False)
            MyRechTxt1.InsertLineString("=" & Format(qF, "###0.000") & "kN.m", False)

            Input(nFileNum, yB)
            Input(nFileNum, yLM)
            Input(nFileNum, qF)
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(yB, "###0.000") & "×10#6#", False, False)
            Else
                WriteZW_U_D("    σ=M/W = " & Format(yB, "###0.000") & "×10#6#", False, False)
            End If

            MyRechTxt1.InsertString("/" & Format(yLM, "###0.0"), False)
            MyRechTxt1.InsertString("=" & Format(qF, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertLineString("", False)

            ' As in the transverse-bar section, only flag 1 passes. Any other value clears
            ' gblnOpt.
            Input(nFileNum, yy)
            If yy = 1 Then
                WriteW("跨间水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("跨间水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            MyRechTxt1.InsertLineString("", False)
            WriteT3("3.挠度计算", False)
            MyRechTxt1.InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            MyRechTxt1.InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, yB)
            Input(nFileNum, yLM)
            Input(nFileNum, yG)
            Input(nFileNum, qF)
            MyRechTxt1.InsertString("荷载标准值", False)
            MyRechTxt1.InsertString(" q", False)
            MyRechTxt1.InsertString("=" & Format(yB, "###0.000") & "+", False)
            MyRechTxt1.InsertString(Format(yLM, "###0.000") & "+", False)
            MyRechTxt1.InsertString(Format(yG, "###0.000"), False)
            MyRechTxt1.InsertLineString("=" & Format(qF, "###0.000") & "kN/m", False)

            Input(nFileNum, yB)
            Input(nFileNum, yLM)
            Input(nFileNum, yG)
            Input(nFileNum, yLL)
            Input(nFileNum, Maxv)

            MyRechTxt1.InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            MyRechTxt1.InsertString("    V=5.0×", False)
            MyRechTxt1.InsertString(Format(yB, "###0.000") & "×", False)
            MyRechTxt1.InsertString(Format(yLM, "###0.0"), False)
            WriteUpNote("4", False)
            MyRechTxt1.InsertString("/(384×" & Format(yG, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            MyRechTxt1.InsertString("×" & Format(yLL, "###0.0") & ")", False)
            MyRechTxt1.InsertLineString("=" & Format(Maxv, "###0.000") & "mm", False)

            Input(nFileNum, yB)
            Input(nFileNum, yy)
            If yy = 1 Then
                WriteW("跨间水平杆的最大挠度小于" & Format(yB, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("跨间水平杆的最大挠度大于" & Format(yB, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
        End If
        MyRechTxt1 = Nothing
    End Sub


    '盘扣节点连接盘抗剪承载力计算
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTitle As String = ""   '标题或者结果的标识
        ' The title token is discarded and the bar count follows it.
        Input(nFileNum, strTitle)

        Dim MyRechTxt1 As MyRechTxt2

        Dim yB As Single
        Dim yLM As Single
        Dim Gj5jq As Single
        Dim yGL As Integer
        Dim yy As Integer

        Dim zhushu As Single

        ' yGL is the count of extra bars. It sets the yGL + 1 divisor in the board and live load
        ' lines.
        Input(nFileNum, yGL)

        MyRechTxt1 = frmTestMyControl.MyRechTxt1
        ' Codes 0 and 2 print the check as γ0·F_R ≤ Q_b and add a γ0 entry to the symbol list.
        ' Every other code prints F_R ≤ Q_b without γ0.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            MyRechTxt1.InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算(规范5.3.4):", False)
            WriteSpace(32, False)
            MyRechTxt1.InsertString("γ", False)
            WriteDownNote("0", False)
            MyRechTxt1.InsertString("F", False)
            WriteDownNote("R", False)
            MyRechTxt1.InsertString(" ≤ Q", False)
            WriteDownNote("b", False)
            MyRechTxt1.InsertLineString("", False)

            MyRechTxt1.InsertString("其中  Q", False)
            WriteDownNote("b", False)
            ' The 40.0 kN capacity is literal text. The file carries no capacity value, and the
            ' verdict is the flag read at the end.
            MyRechTxt1.InsertLineString(" —— 连接盘抗剪承载力设计值,取40.0kN；", False)
            MyRechTxt1.InsertString("      F", False)
            WriteDownNote("R", False)
            MyRechTxt1.InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；", False)
            MyRechTxt1.InsertString("     γ", False)
            WriteDownNote("0", False)
            MyRechTxt1.InsertLineString(" —— 结构重要性系数；", False)

        Else
            MyRechTxt1.InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算(规范5.3.4):", False)
            WriteSpace(32, False)
            MyRechTxt1.InsertString("F", False)
            WriteDownNote("R", False)
            MyRechTxt1.InsertString(" ≤ Q", False)
            WriteDownNote("b", False)
            MyRechTxt1.InsertLineString("", False)

            MyRechTxt1.InsertString("其中  Q", False)
            WriteDownNote("b", False)
            MyRechTxt1.InsertLineString(" —— 连接盘抗剪承载力设计值,取40.0kN；", False)
            MyRechTxt1.InsertString("      F", False)
            WriteDownNote("R", False)
            MyRechTxt1.InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；", False)
        End If

        WriteT3("荷载值计算", False)

        '横杆自重标准值
        Input(nFileNum, yB)
        ' Bar self-weight record: unit weight, length and their product, for example 0.040 × 1.500
        ' = 0.060 kN.
        Input(nFileNum, yLM)
        Input(nFileNum, Gj5jq)

        MyRechTxt1.InsertString("横杆的自重标准值    ", False)
        MyRechTxt1.InsertString("P", False)
        WriteDownNote("1", False)
        MyRechTxt1.InsertString("=" & Format(yB, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yLM, "###0.000"), False)
        MyRechTxt1.InsertLineString("=" & Format(Gj5jq, "###0.000") & "kN", False)

        '脚手板的自重标准值
        Input(nFileNum, yB)
        ' Board record: area load, two dimensions and the file's result, printed as yB × yLM ×
        ' zhushu / (yGL + 1), for example 0.350 × 1.200 × 1.500 / 2 = 0.315 kN.
        Input(nFileNum, yLM)
        Input(nFileNum, zhushu)
        Input(nFileNum, Gj5jq)

        MyRechTxt1.InsertString("脚手板的荷载标准值  ", False)
        MyRechTxt1.InsertString("P", False)
        WriteDownNote("2", False)
        MyRechTxt1.InsertString("=" & Format(yB, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yLM, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(zhushu, "###0.000") & "/", False)
        MyRechTxt1.InsertString(Format(yGL + 1, "###0"), False)
        MyRechTxt1.InsertLineString("=" & Format(Gj5jq, "###0.000") & "kN", False)

        Input(nFileNum, yB)
        ' The live record has the same four-value shape as the board record, with the construction
        ' load in yB.
        Input(nFileNum, yLM)
        Input(nFileNum, zhushu)
        Input(nFileNum, Gj5jq)

        '活荷载
        MyRechTxt1.InsertString("      活荷载标准值  ", False)
        MyRechTxt1.InsertString("Q", False)
        MyRechTxt1.InsertString("=" & Format(yB, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yLM, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(zhushu, "###0.000") & "/", False)
        MyRechTxt1.InsertString(Format(yGL + 1, "###0"), False)
        MyRechTxt1.InsertLineString("=" & Format(Gj5jq, "###0.000") & "kN", False)

        Input(nFileNum, yB)
        ' Design record: yB is the bar weight, yLM the board load, zhushu the live load, and Gj5jq
        ' the combined result printed at the end.
        Input(nFileNum, yLM)
        Input(nFileNum, zhushu)
        Input(nFileNum, Gj5jq)

        '荷载计算值
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            ' Example with γ0 = 1.0 and factors 1.3 / 1.5: 1.0 × (1.3 × 0.05 + 1.3 × 0.30 + 1.5 ×
            ' 1.00) = 1.955 kN. The value shown is Gj5jq from the file.
            WriteZW_U_D("      荷载的计算值  γ&0&R = " & Format(gfImp_XiShu, "###0.000") & "×(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(yB, "###0.000"), False, False)
            MyRechTxt1.InsertString("+" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(yLM, "###0.000") & "+", False)
            MyRechTxt1.InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(zhushu, "###0.000"), False)
            MyRechTxt1.InsertLineString(") = " & Format(Gj5jq, "###0.000") & "kN", False)
        Else
            ' Code 1 prints the factored sum without γ0 and without brackets, for example 1.20 ×
            ' 0.060 + 1.20 × 0.315 + 1.40 × 2.700.
            MyRechTxt1.InsertString("      荷载的计算值  R", False)

            MyRechTxt1.InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(yB, "###0.000") & "+", False)
            MyRechTxt1.InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(yLM, "###0.000") & "+", False)
            MyRechTxt1.InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(zhushu, "###0.000"), False)
            MyRechTxt1.InsertLineString("=" & Format(Gj5jq, "###0.000") & "kN", False)
        End If

        ' The verdict is the file flag. Only 1 passes; anything else clears gblnOpt.
        Input(nFileNum, yy)
        ' Only flag 1 passes. The printed design force is not compared with the 40.0 kN in the
        ' text.
        If yy = 1 Then
            WriteW("盘扣节点抗剪承载力的设计计算满足要求!", True, True, False)
        Else
            WriteW("盘扣节点抗剪承载力的设计计算不满足要求!", False, True, True)
            gblnOpt = False
        End If

        MyRechTxt1.InsertLineString("", False)
        SetDefault(False)
        MyRechTxt1 = Nothing
    End Sub

    '脚手架荷载标准值
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTitle As String = ""   '标题或者结果的标识
        Dim MyRechTxt1 As MyRechTxt2
        Dim yA As Single
        Dim yB As Single
        Dim yC As Single
        Dim yD As Single
        Dim yE As Single
        Dim yGL As Integer
        Dim nCount As Integer

        ' The title token is discarded. The first structural-weight record follows.
        Input(nFileNum, strTitle)
        Dim GFuHeXi As Double
        Dim zhushu As Integer, SJGs As Integer
        MyRechTxt1 = frmTestMyControl.MyRechTxt1
        ' The section prints four static-load parts N_G1 to N_G4, their total, the live load, the
        ' optional wind pressure, the axial design forces and the optional wind moment, each from
        ' its own record.
        MyRechTxt1.InsertLineString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", False)


        '(1)每米立杆承受的结构自重标准值
        Input(nFileNum, yA)
        ' N_G1 record: unit weight per metre, height, an optional second product pair, and the
        ' result.
        Input(nFileNum, yB)
        Input(nFileNum, yC)
        Input(nFileNum, yD)
        Input(nFileNum, yE)

        ' yA is printed with four decimals in this sentence and with three in the formula, so
        ' 0.12961 shows as 0.1296 and then 0.130.
        MyRechTxt1.InsertString("(1)每米立杆承受的结构自重标准值(kN/m)；本例为" & Format(yA, "###0.0000"), False)
        MyRechTxt1.InsertLineString("", False)
        WriteSpace(12, False)
        MyRechTxt1.InsertString("N", False)
        WriteDownNote("G1", False)
        MyRechTxt1.InsertString(" = " & Format(yA, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yB, "###0.000"), False)
        ' The second product is printed only when yC exceeds 0.01. yD is read either way, so the
        ' stream stays aligned.
        If yC > 0.01 Then
            ' Example with the extra term: 0.130 × 24.000 + 0.040 × 1.500 = 3.180 kN.
            MyRechTxt1.InsertString("+" & Format(yC, "###0.000") & "×", False)
            MyRechTxt1.InsertString(Format(yD, "###0.000"), False)
        End If
        MyRechTxt1.InsertString("=" & Format(yE, "###0.000") & "kN", False)
        MyRechTxt1.InsertLineString("", False)

        Input(nFileNum, yA)
        ' yGL here is the board material code. The next block reuses it for the railing code, and
        ' later for a count.
        Input(nFileNum, yGL)
        MyRechTxt1.InsertString("(2)脚手板的自重标准值(kN/m", False)
        WriteUpNote("2", False)
        MyRechTxt1.InsertString(")；", False)
        ' Codes 0 to 3 name a board type. Any other value prints the heading with no material
        ' sentence.
        If yGL = 0 Then
            MyRechTxt1.InsertString("本例采用冲压钢脚手板，标准值为" & Format(yA, "###0.00"), False)
        ElseIf yGL = 1 Then
            MyRechTxt1.InsertString("本例采用竹串片脚手板，标准值为" & Format(yA, "###0.00"), False)
        ElseIf yGL = 2 Then
            MyRechTxt1.InsertString("本例采用木脚手板，标准值为" & Format(yA, "###0.00"), False)
        ElseIf yGL = 3 Then
            MyRechTxt1.InsertString("本例采用竹笆片脚手板，标准值为" & Format(yA, "###0.00"), False)

        End If
        MyRechTxt1.InsertLineString("", False)

        ' Board load N_G2 is printed as weight × layers × yB × (yC + yD), e.g. 0.30 × 2 × 1.50 ×
        ' (0.90 + 0.30) = 1.080 kN.
        Input(nFileNum, nCount)
        ' N_G2 record order: layer count, yB, yC, yD, result. nCount is an Integer, so a layer
        ' count is printed without decimals.
        Input(nFileNum, yB)
        Input(nFileNum, yC)
        Input(nFileNum, yD)
        Input(nFileNum, yE)
        WriteSpace(12, False)
        MyRechTxt1.InsertString("N", False)
        WriteDownNote("G2", False)
        MyRechTxt1.InsertString(" = " & Format(yA, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(nCount, "###0") & "×", False)
        MyRechTxt1.InsertString(Format(yB, "###0.000") & "×(", False)
        MyRechTxt1.InsertString(Format(yC, "###0.000") & "+", False)
        MyRechTxt1.InsertString(Format(yD, "###0.000") & ")", False)
        ' Only code 1 adds "/2" to the text. yE is the file value in every case.
        If yGL = 1 Then '竹串片
            MyRechTxt1.InsertString("/2", False)
        End If
        MyRechTxt1.InsertString("=" & Format(yE, "###0.000") & "kN", False)
        MyRechTxt1.InsertLineString("", False)

        Input(nFileNum, yA)
        ' The railing code uses the same four values as the board code. Any other value prints the
        ' heading with no material sentence.
        Input(nFileNum, yGL)
        MyRechTxt1.InsertString("(3)栏杆与挡脚手板自重标准值(kN/m)；", False)

        If yGL = 0 Then
            MyRechTxt1.InsertString("本例采用栏杆、冲压钢脚手板挡板，标准值为" & Format(yA, "###0.00"), False)
        ElseIf yGL = 1 Then
            MyRechTxt1.InsertString("本例采用栏杆、竹串片脚手板挡板，标准值为" & Format(yA, "###0.00"), False)
        ElseIf yGL = 2 Then
            MyRechTxt1.InsertString("本例采用栏杆、木脚手板标挡板，准值为" & Format(yA, "###0.00"), False)
        ElseIf yGL = 3 Then
            MyRechTxt1.InsertString("本例采用栏杆、竹笆片脚手板挡板，标准值为" & Format(yA, "###0.00"), False)

        End If
        MyRechTxt1.InsertLineString("", False)

        ' yGL is reused here as the integer multiplier in N_G3, not as a material code.
        Input(nFileNum, yGL)
        ' N_G3 record: count, yB, result. The count is printed last in the formula even though it
        ' is read first.
        Input(nFileNum, yB)
        Input(nFileNum, yE)
        WriteSpace(12, False)
        MyRechTxt1.InsertString("N", False)
        WriteDownNote("G3", False)
        ' N_G3 is printed as railing load × yB × count, e.g. 0.17 × 1.50 × 1 = 0.255 kN.
        MyRechTxt1.InsertString(" = " & Format(yA, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yB, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yGL, "###0") & "", False)
        MyRechTxt1.InsertString("=" & Format(yE, "###0.000") & "kN", False)
        MyRechTxt1.InsertLineString("", False)

        Input(nFileNum, yA)
        ' The safety-net load is printed with three decimals here, while WriteBasicValue showed it
        ' with four.
        MyRechTxt1.InsertString("(4)吊挂的安全设施荷载，包括安全网(kN/m", False)
        WriteUpNote("2", False)
        MyRechTxt1.InsertString(")；", False)
        MyRechTxt1.InsertString(Format(yA, "###0.000"), False)
        MyRechTxt1.InsertLineString("", False)

        Input(nFileNum, yB)
        ' N_G4 record: two multipliers and the result.
        Input(nFileNum, yC)
        Input(nFileNum, yE)
        WriteSpace(12, False)
        MyRechTxt1.InsertString("N", False)
        WriteDownNote("G4", False)
        ' N_G4 is printed as net load × yB × yC, e.g. 0.010 × 1.50 × 24.000 = 0.360 kN.
        MyRechTxt1.InsertString(" = " & Format(yA, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yB, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(yC, "###0.000"), False)
        MyRechTxt1.InsertString("=" & Format(yE, "###0.000") & "kN", False)
        MyRechTxt1.InsertLineString("", False)
        '静荷载标准值 N
        Input(nFileNum, yE)
        ' The sum printed here is the file value, not an addition of the four lines above.
        MyRechTxt1.InsertString("经计算得到，静荷载标准值 N", False)
        ' The total is written as a symbolic sum, N_G = N_G1 + N_G2 + N_G3 + N_G4, followed by the
        ' file value.
        WriteDownNote("G", False)
        MyRechTxt1.InsertString(" = N", False)
        WriteDownNote("G1", False)
        MyRechTxt1.InsertString("+N", False)
        WriteDownNote("G2", False)
        MyRechTxt1.InsertString("+N", False)
        WriteDownNote("G3", False)
        MyRechTxt1.InsertString("+N", False)
        WriteDownNote("G4", False)
        MyRechTxt1.InsertString(" = " & Format(yE, "###0.000") & "kN。", False)

        MyRechTxt1.InsertLineString("", False)
        ' NGk is kept for the standard-value bearing check in WriteBaseForce.
        NGk = yE
        MyRechTxt1.InsertString("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", False)
        MyRechTxt1.InsertLineString("", False)

        ' N_Q record: load, layer count, yB, yC and the result, printed in that order.
        Input(nFileNum, yA)
        Input(nFileNum, nCount)
        Input(nFileNum, yB)
        Input(nFileNum, yC)
        Input(nFileNum, yE)
        MyRechTxt1.InsertString("经计算得到，活荷载标准值 N", False)
        WriteDownNote("Q", False)
        MyRechTxt1.InsertString(" = " & Format(yA, "###0.000") & "×", False)
        MyRechTxt1.InsertString(Format(nCount, "###0") & "×", False)
        MyRechTxt1.InsertString(Format(yB, "###0.000") & "×", False)
        ' Half of one span's construction load goes to each of the inner and outer poles. Example:
        ' 3.0 × 2 × 1.50 × 0.90 / 2 = 4.050 kN.
        MyRechTxt1.InsertString(Format(yC, "###0.000") & "/2", False)
        MyRechTxt1.InsertString("=" & Format(yE, "###0.000") & "kN", False)
        MyRechTxt1.InsertLineString("", False)
        ' NQk must hold the live-load standard value when WriteBaseForce runs, since its
        ' standard-value path adds it to NGk.
        NQk = yE   '施工活荷载计算内部变量

        Dim iSuanLao As Integer ' 是否计算风荷载   0 不考虑 1 考虑
        ' Only 1 prints the wind-pressure block. Any other value prints nothing and reads nothing
        ' for it.
        Input(nFileNum, iSuanLao)
        If iSuanLao = 1 Then   '考虑风荷载
            MyRechTxt1.InsertString("风荷载标准值应按照以下公式计算", False)
            MyRechTxt1.InsertLineString("", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)

            SetDefault(False)
            ' Wind records come in the order W0, Uz, Us, Wk, and each is printed as soon as it is
            ' read.
            Input(nFileNum, yA)
            MyRechTxt1.InsertString("其中  W", False)
            WriteDownNote("0", False)
            MyRechTxt1.InsertString(" —— 基本风压(kN/m", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString(")，    W", False)
            WriteDownNote("0", False)
            MyRechTxt1.InsertString(" = " & Format(yA, "###0.000"), False)
            MyRechTxt1.InsertLineString("", False)
            Input(nFileNum, yB)
            MyRechTxt1.InsertString("      U", False)
            WriteDownNote("z", False)
            MyRechTxt1.InsertString(" —— 风荷载高度变化系数，U", False)
            WriteDownNote("z", False)
            MyRechTxt1.InsertString(" = " & Format(yB, "###0.000"), False)
            MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, yC)
            MyRechTxt1.InsertString("     U", False)
            WriteDownNote("s", False)
            MyRechTxt1.InsertString(" —— 风荷载体型系数：    U", False)
            WriteDownNote("s", False)
            MyRechTxt1.InsertString(" = " & Format(yC, "###0.000"), False)
            MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, yE)
            MyRechTxt1.InsertString("经计算得到：W", False)

            WriteDownNote("k", False)
            ' Printed as W0 × Uz × Us, for example 0.450 × 1.000 × 0.800 = 0.360 kN/m². The result
            ' is yE from the file.
            MyRechTxt1.InsertString(" = " & Format(yA, "###0.000") & "×", False)
            MyRechTxt1.InsertString(Format(yB, "###0.000") & "×", False)
            MyRechTxt1.InsertString(Format(yC, "###0.000"), False)

            MyRechTxt1.InsertString(" = " & Format(yE, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString("。", False)
            MyRechTxt1.InsertLineString("", False)
        End If

        ' The same flag is tested again, so the wind axial-force block appears exactly when the
        ' wind-pressure block does.
        If iSuanLao = 1 Then
            MyRechTxt1.InsertString("考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            MyRechTxt1.InsertLineString("", False)
            ' GFuHeXi is the combination factor printed on the live term in the wind case: 1.0 for
            ' codes 0 and 2, 0.9 otherwise. It affects the printed text only; yE comes from the
            ' file.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)
                GFuHeXi = 1
            Else
                WriteZWL_U_D("    N = λ&G&N&G& + 0.9×λ&Q&N&Q&", True, False)
                GFuHeXi = 0.9
            End If
            ' zhushu selects the shape of the record. For 0 or 1, three printed values are
            ' followed by three more values when SJGs is 1 or 2. For 2 or 3, five values are read
            ' and not printed. Any other zhushu reads nothing further.
            Input(nFileNum, zhushu)
            ' SJGs here is its own record. It is not the layer count or bar count read in
            ' WriteBasicValue.
            Input(nFileNum, SJGs)
            If zhushu = 0 Or zhushu = 1 Then
                Input(nFileNum, yA)
                Input(nFileNum, yB)
                Input(nFileNum, yE)
                MyRechTxt1.InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
                ' Example for code 1: 1.20 × 7.000 + 0.9 × 1.40 × 4.050 = 13.503 kN. For codes 0
                ' and 2 the factor prints as 1.0.
                MyRechTxt1.InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
                MyRechTxt1.InsertString(Format(yA, "###0.000") & "+" & Format(GFuHeXi, "###0.0") & "×" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
                MyRechTxt1.InsertString(Format(yB, "###0.000") & "=", False)
                MyRechTxt1.InsertString(Format(yE, "###0.000") & "kN", False)
                MyRechTxt1.InsertLineString("", False)

                ' When SJGs is 1 or 2, a second three-value bottom-pole record follows and is read
                ' without printing.
                If SJGs = 1 Or SJGs = 2 Then   '双排脚手架底部立杆计算
                    Input(nFileNum, yA)
                    Input(nFileNum, yB)
                    Input(nFileNum, yE)
                End If
            ElseIf zhushu = 2 Or zhushu = 3 Then
                ' These five values are consumed without printing, so zhushu 2 or 3 produces only
                ' the formula line.
                Input(nFileNum, yA)
                Input(nFileNum, yB)
                Input(nFileNum, nCount)
                Input(nFileNum, yC)
                Input(nFileNum, yE)
            End If
        End If


        ' The no-wind axial force block is always written and always read, whatever iSuanLao is.
        MyRechTxt1.InsertLineString("不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
        ' This formula is printed the same way for every code, with no 0.9 factor.
        WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)
        Input(nFileNum, zhushu)
        Input(nFileNum, SJGs)
        If zhushu = 0 Or zhushu = 1 Then
            Input(nFileNum, yA)
            Input(nFileNum, yB)
            Input(nFileNum, yE)
            MyRechTxt1.InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
            ' Example: 1.20 × 7.000 + 1.40 × 4.050 = 13.870 kN. The printed value is yE from the
            ' file.
            MyRechTxt1.InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            MyRechTxt1.InsertString(Format(yA, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
            MyRechTxt1.InsertString(Format(yB, "###0.000") & "=", False)
            MyRechTxt1.InsertString(Format(yE, "###0.000") & "kN", False)
            MyRechTxt1.InsertLineString("", False)

            If SJGs = 1 Or SJGs = 2 Then   '双排脚手架底部立杆计算
                Input(nFileNum, yA)
                Input(nFileNum, yB)
                Input(nFileNum, yE)
            End If

        ElseIf zhushu = 2 Or zhushu = 3 Then
            Input(nFileNum, yA)
            Input(nFileNum, yB)
            Input(nFileNum, nCount)
            Input(nFileNum, yC)
            Input(nFileNum, yE)
        End If


        ' This second wind flag is a separate record and need not match the first. It decides only
        ' whether the wind moment block is read.
        Input(nFileNum, iSuanLao)   '风荷载计算
        ' This block prints the wind moment only. The moment itself is read from the file, not
        ' computed.
        If iSuanLao = 1 Then
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                MyRechTxt1.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                MyRechTxt1.InsertLineString("计算公式", False)
                MyRechTxt1.InsertString("    M", False)
                WriteDownNote("W", False)
                ' γQ is the only file-dependent number in this formula line. The 0.6 and 0.05 are
                ' literals, so code 2 prints 1.50 and code 0 prints 1.40.
                MyRechTxt1.InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & "×0.6×0.05ξW", False)
                WriteDownNote("k", False)
                MyRechTxt1.InsertString("l", False)
                WriteDownNote("a", False)
                MyRechTxt1.InsertString("H", False)
                WriteDownNote("c", False)
                WriteUpNote("2", False)
                MyRechTxt1.InsertLineString("", False)
                MyRechTxt1.InsertString("其中  W", False)
                WriteDownNote("k", False)
                MyRechTxt1.InsertString(" ——  风荷载标准值(kN/m", False)
                WriteUpNote("2", False)
                MyRechTxt1.InsertString(")；", False)
                MyRechTxt1.InsertLineString("", False)
                MyRechTxt1.InsertString("      l", False)
                WriteDownNote("a", False)
                MyRechTxt1.InsertString(" —— 立杆的纵距 (m)；", False)
                MyRechTxt1.InsertLineString("", False)
                MyRechTxt1.InsertString("      ξ —— 弯矩折减系数；", False)
                MyRechTxt1.InsertLineString("", False)
                MyRechTxt1.InsertString("      Hc —— 连墙件间竖向垂直距离 (m)。", False)
                MyRechTxt1.InsertLineString("", False)

                ' The fourth value is read into yD and then overwritten by the sixth, which is the
                ' reduction factor ξ; both reads must stay. yC is Hc and is printed twice because
                ' it is squared. Example: 1.50 × 0.6 × 0.05 × 0.60 × 0.500 × 1.50 × 4.00 × 4.00 =
                ' 0.324 kN·m.
                Input(nFileNum, yE)
                Input(nFileNum, yA)
                Input(nFileNum, yB)
                Input(nFileNum, yD)
                Input(nFileNum, yC)
                Input(nFileNum, yD) '弯矩折减系数
                MyRechTxt1.InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                MyRechTxt1.InsertString("    M", False)
                WriteDownNote("w", False)
                MyRechTxt1.InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×0.05×" & Format(yD, "###0.00") & "×" & Format(yA, "###0.000") & "×", False)
                MyRechTxt1.InsertString(Format(yB, "###0.000") & "×", False)
                MyRechTxt1.InsertString(Format(yC, "###0.000") & "×", False)
                MyRechTxt1.InsertString(Format(yC, "###0.000") & "=", False)
                MyRechTxt1.InsertString(Format(yE, "###0.000") & "kN.m", False)
                MyRechTxt1.InsertLineString("", False)
            Else
                MyRechTxt1.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                MyRechTxt1.InsertLineString("计算公式", False)
                ' In this line γQ is formatted with one decimal, so 1.4 prints as "1.4". The
                ' calculation line below formats it with two decimals.
                WriteZWL_U_D("    M&W& = 0.9×" & Format(gfLiveL_XiShu, "###0.0") & "W&k&l&a&h#2#/10", True, False)
                MyRechTxt1.InsertString("其中  W", False)
                WriteDownNote("k", False)
                MyRechTxt1.InsertString(" ——  风荷载标准值(kN/m", False)
                WriteUpNote("2", False)
                MyRechTxt1.InsertString(")；", False)
                MyRechTxt1.InsertLineString("", False)
                MyRechTxt1.InsertString("      l", False)
                WriteDownNote("a", False)
                MyRechTxt1.InsertString(" —— 立杆的纵距 (m)；", False)
                MyRechTxt1.InsertLineString("", False)
                MyRechTxt1.InsertString("      h —— 立杆的步距 (m)。", False)
                MyRechTxt1.InsertLineString("", False)

                ' This is the same six-value record as above. The last two values go into yD and
                ' are not printed. Example: 0.9 × 1.40 × 0.500 × 1.50 × 2.00 × 2.00 / 10 = 0.378
                ' kN·m.
                Input(nFileNum, yE)
                Input(nFileNum, yA)
                Input(nFileNum, yB)
                Input(nFileNum, yC)
                Input(nFileNum, yD)
                Input(nFileNum, yD)
                MyRechTxt1.InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                MyRechTxt1.InsertString("    M", False)
                WriteDownNote("w", False)
                MyRechTxt1.InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(yA, "###0.000") & "×", False)
                MyRechTxt1.InsertString(Format(yB, "###0.000") & "×", False)
                MyRechTxt1.InsertString(Format(yC, "###0.000") & "×", False)
                MyRechTxt1.InsertString(Format(yC, "###0.000") & "/10=", False)
                MyRechTxt1.InsertString(Format(yE, "###0.000") & "kN.m", False)
                MyRechTxt1.InsertLineString("", False)
            End If

        End If
        MyRechTxt1 = Nothing
    End Sub
    '立杆计算
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTitle As String = ""   '标题或者结果的标识
        Dim yG As Single
        Dim yQ As Single

        Dim yy As Integer
        Dim MyRechTxt1 As MyRechTxt2
        Dim yLM As Single
        Dim PSS As Double
        Dim QBZhi As Single
        Dim bzPS As Single
        Dim yPhi As Single
        Dim WW As Single       ' 风荷载设计值产生的立杆段弯矩 M
        Dim yvG As Single
        Dim yB As Single
        Dim SJGs As Integer
        Dim MaxW As Single
        Dim Maxv As Single
        Dim Gj5jq As Single
        Dim iType As Integer
        Dim fVal1 As Single, fVal2 As Single, fVal3 As Single, fVal4 As Single
        Dim fVal5 As Single, fVal6 As Single, fVal7 As Single, fVal8 As Single

        Input(nFileNum, strTitle)
        Dim tiaoshu As Integer, dtYn As Integer
        ' The local reference is fetched before any branch, because every branch below writes
        ' text.
        MyRechTxt1 = frmTestMyControl.MyRechTxt1

        ' The overview picture is left out when the section's title token is "Pole_Result:".
        If strTitle <> "Pole_Result:" Then
            ' The overview picture is written before the unloading records are read, so it does
            ' not depend on them.
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CalLiGan.BMP", 100, 100, True, False)
            SetDefault(False)
        End If

        '卸荷吊点按照构造考虑，不进行计算
        Input(nFileNum, SJGs)

        ' tiaoshu is read whatever SJGs is. For method 2 it is the number of hanging points and
        ' sets how many eight-value rows the loop below reads.
        Input(nFileNum, tiaoshu)
        ' SJGs 1 prints one sentence. Values other than 1, 2 and 3 print nothing, and in every
        ' case only tiaoshu has been read for this part.
        If SJGs = 1 Then
            MyRechTxt1.InsertString("卸荷吊点按照构造考虑，不进行计算。", False)
            MyRechTxt1.InsertLineString("", False)
        ElseIf SJGs = 2 Then
            ' This block is labelled as outside the standard and for reference only.
            MyRechTxt1.InsertString("0.卸荷计算[规范外内容，供参考]", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("卸荷吊点按照处按照弹性支点计算，计算如下图所示。", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("在脚手架全高范围内增加" & Format(tiaoshu, "###0") & "吊点；", False)
            MyRechTxt1.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
            MyRechTxt1.InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XiH1.BMP", 100, 100, True, False)
            SetDefault(False)

            MyRechTxt1.InsertString("经过计算得到", False)
            MyRechTxt1.InsertLineString("", False)
            ' First angle record: three lengths and the angle, printed as arctg[a/(b + c)] = d.
            Input(nFileNum, fVal1)
            Input(nFileNum, fVal2)
            Input(nFileNum, fVal3)
            Input(nFileNum, fVal4)   '小夹角
            ' Each angle line prints the arctangent expression. The angle value itself is read
            ' from the file.
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("1", False)
            MyRechTxt1.InsertString("=arctg[" & Format(fVal1, "###0.00"), False)
            MyRechTxt1.InsertString("/(" & Format(fVal2, "###0.00"), False)
            MyRechTxt1.InsertString("+" & Format(fVal3, "###0.00"), False)

            MyRechTxt1.InsertString(")]=" & Format(fVal4, "###0.000"), False)

            MyRechTxt1.InsertLineString("", False)
            ' Second angle record: two lengths and the angle, printed as arctg[a/b] = c.
            Input(nFileNum, fVal1)
            Input(nFileNum, fVal2)
            Input(nFileNum, fVal3)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("2", False)
            MyRechTxt1.InsertString("=arctg[" & Format(fVal1, "###0.00"), False)
            MyRechTxt1.InsertString("/" & Format(fVal2, "###0.00"), False)
            MyRechTxt1.InsertString("]=" & Format(fVal3, "###0.000"), False)

            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("考虑荷载组合，由上到下各吊点位置处内力计算为(kN)", False)
            MyRechTxt1.InsertLineString("", False)
            ' With tiaoshu at 0 or below the loop reads no rows, and the next read takes the
            ' bottom-pole forces.
            For i As Integer = 1 To tiaoshu
                ' Each hanging point contributes one eight-value row, printed as P1, P2, Z1, Z2,
                ' T1, T2, N1, N2 with two decimals.
                Input(nFileNum, fVal1)
                Input(nFileNum, fVal2)
                Input(nFileNum, fVal3)
                Input(nFileNum, fVal4)
                Input(nFileNum, fVal5)
                Input(nFileNum, fVal6)
                Input(nFileNum, fVal7)
                Input(nFileNum, fVal8)
                WriteSpace(4, False)
                MyRechTxt1.InsertString("P1=" & Format(fVal1, "###0.00") & "  ", False)
                MyRechTxt1.InsertString("P2=" & Format(fVal2, "###0.00") & "  ", False)
                MyRechTxt1.InsertString("Z1=" & Format(fVal3, "###0.00") & "  ", False)
                MyRechTxt1.InsertString("Z2=" & Format(fVal4, "###0.00") & "  ", False)
                MyRechTxt1.InsertString("T1=" & Format(fVal5, "###0.00") & "  ", False)
                MyRechTxt1.InsertString("T2=" & Format(fVal6, "###0.00") & "  ", False)
                MyRechTxt1.InsertString("N1=" & Format(fVal7, "###0.00") & "  ", False)
                MyRechTxt1.InsertString("N2=" & Format(fVal8, "###0.00") & "  ", False)
                MyRechTxt1.InsertLineString("", False)
            Next

            ' Explains the eight columns written per hanging point above.
            MyRechTxt1.InsertString("其中P为集中荷载，Z弹性支点力，T钢丝绳拉力，N钢丝绳水平分力。", False)
            MyRechTxt1.InsertLineString("", False)
            ' Each of the two bottom-pole records holds two axial forces. The wind case comes
            ' before the no-wind case.
            Input(nFileNum, fVal1)
            Input(nFileNum, fVal2)
            MyRechTxt1.InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
            MyRechTxt1.InsertString(Format(fVal1, "###0.000") & "kN和", False)
            MyRechTxt1.InsertString(Format(fVal2, "###0.000") & "kN。", False)
            MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, fVal1)
            Input(nFileNum, fVal2)
            MyRechTxt1.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
            MyRechTxt1.InsertString(Format(fVal1, "###0.000") & "kN和", False)
            MyRechTxt1.InsertString(Format(fVal2, "###0.000") & "kN。", False)
            MyRechTxt1.InsertLineString("", False)

            ' Rope record: maximum tension, required breaking force, safety factor, divisor.
            ' Example: 6.000 × 10.000 / 0.850 = 70.588 kN.
            Input(nFileNum, fVal1)
            Input(nFileNum, fVal2)
            Input(nFileNum, fVal3)
            Input(nFileNum, fVal4)
            MyRechTxt1.InsertString("所有卸荷钢丝绳的最大拉力为", False)
            MyRechTxt1.InsertString(Format(fVal1, "###0.000") & "kN。", False)
            MyRechTxt1.InsertLineString("", False)
            ' The required breaking force is printed as fVal3 × maximum tension / fVal4. The
            ' result shown is fVal2 from the file.
            MyRechTxt1.InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
            MyRechTxt1.InsertString(Format(fVal3, "###0.000") & "×", False)
            MyRechTxt1.InsertString(Format(fVal1, "###0.000") & "/", False)
            MyRechTxt1.InsertString(Format(fVal4, "###0.000") & "=", False)
            MyRechTxt1.InsertString(Format(fVal2, "###0.000") & "kN。", False)
            MyRechTxt1.InsertLineString("", False)

            ' This record is a whole line of text and is printed unchanged in red.
            Input(nFileNum, strTitle)  '吊环钢筋每一根钢筋承受荷载为
            ' The red colour applies only to the text line from the file. SetDefault restores the
            ' style before the formula lines.
            SetRed_Color(False)
            MyRechTxt1.InsertString(strTitle, False)
            MyRechTxt1.InsertLineString("", False)
            SetDefault(False)
            MyRechTxt1.InsertString("吊环强度计算公式为    ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            MyRechTxt1.InsertString(" = N / A < [f]", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString("；", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
            MyRechTxt1.InsertLineString("", False)
            ' Red stays on from here through the diameter line until the SetDefault after it.
            SetRed_Color(False)
            Input(nFileNum, fVal1)
            ' tiaoshu is reused here for the required ring diameter in mm. It is read as an
            ' Integer, so the file value arrives without decimals.
            Input(nFileNum, tiaoshu)

            MyRechTxt1.InsertString("经过计算得到，选择吊环的直径要至少", False)
            ' Required diameter d = √(N × 4 / π / 65 / 2), taking two cross-sections per ring at
            ' [f] = 65 N/mm². fVal1 must be in N for d to come out in mm. Example: N = 10000 gives
            ' √97.9 ≈ 9.9 mm.
            MyRechTxt1.InsertString("(" & Format(fVal1, "###0.000") & "×4/3.1416/65/2)", False)
            WriteUpNote("1/2", False)
            MyRechTxt1.InsertString("=" & Format(tiaoshu, "###0") & "mm。", False)
            MyRechTxt1.InsertLineString("", False)
            SetDefault(False)

        ElseIf SJGs = 3 Then
            ' Method 3 prints no per-point rows. Its picture and angle records are followed by the
            ' bottom-pole forces and a single set of rope forces.
            MyRechTxt1.InsertString("0.卸荷计算[规范外内容，供参考]", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("卸荷吊点按照完全卸荷计算方法。", False)
            MyRechTxt1.InsertLineString("", False)

            MyRechTxt1.InsertString("在脚手架全高范围内增加" & Format(tiaoshu, "###0") & "吊点；", False)
            MyRechTxt1.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
            MyRechTxt1.InsertLineString("", False)

            MyRechTxt1.InsertString("计算中脚手架的竖向荷载按照吊点数平均分配。", False)
            MyRechTxt1.InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XiH2.BMP", 100, 100, True, False)
            SetDefault(False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("经过计算得到", False)
            MyRechTxt1.InsertLineString("", False)
            Input(nFileNum, fVal1)
            Input(nFileNum, fVal2)
            Input(nFileNum, fVal3)
            Input(nFileNum, fVal4)   '小夹角
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("1", False)
            MyRechTxt1.InsertString("=arctg[" & Format(fVal1, "###0.00"), False)
            MyRechTxt1.InsertString("/(" & Format(fVal2, "###0.00"), False)
            MyRechTxt1.InsertString("+" & Format(fVal3, "###0.00"), False)

            MyRechTxt1.InsertString(")]=" & Format(fVal4, "###0.000"), False)

            MyRechTxt1.InsertLineString("", False)
            Input(nFileNum, fVal1)
            Input(nFileNum, fVal2)
            Input(nFileNum, fVal3)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("2", False)
            MyRechTxt1.InsertString("=arctg[" & Format(fVal1, "###0.00"), False)
            MyRechTxt1.InsertString("/" & Format(fVal2, "###0.00"), False)
            MyRechTxt1.InsertString("]=" & Format(fVal3, "###0.000"), False)

            MyRechTxt1.InsertLineString("", False)

            ' In method 3 the bottom-pole forces come before the rope forces, the reverse of
            ' method 2, so the two record layouts cannot be swapped.
            Input(nFileNum, fVal1)
            Input(nFileNum, fVal2)
            MyRechTxt1.InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
            MyRechTxt1.InsertString(Format(fVal1, "###0.000") & "kN和", False)
            MyRechTxt1.InsertString(Format(fVal2, "###0.000") & "kN。", False)
            MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, fVal1)
            Input(nFileNum, fVal2)
            MyRechTxt1.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
            MyRechTxt1.InsertString(Format(fVal1, "###0.000") & "kN和", False)
            MyRechTxt1.InsertString(Format(fVal2, "###0.000") & "kN。", False)
            MyRechTxt1.InsertLineString("", False)

            MyRechTxt1.InsertString("考虑荷载组合，各吊点位置处内力计算为(kN)", False)
            MyRechTxt1.InsertLineString("", False)

            ' Full unloading uses a single set of rope forces rather than one row per hanging
            ' point.
            Input(nFileNum, fVal1)
            ' These four values are printed as T1, T2, F1 and F2.
            Input(nFileNum, fVal2)
            Input(nFileNum, fVal3)
            Input(nFileNum, fVal4)

            MyRechTxt1.InsertString("T1=" & Format(fVal1, "###0.00") & "  ", False)
            MyRechTxt1.InsertString("T2=" & Format(fVal2, "###0.00") & "  ", False)
            MyRechTxt1.InsertString("F1=" & Format(fVal3, "###0.00") & "  ", False)
            MyRechTxt1.InsertString("F2=" & Format(fVal4, "###0.00") & "  ", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("其中T钢丝绳拉力，F钢丝绳水平分力。", False)
            MyRechTxt1.InsertLineString("", False)

            ' The rope summary has the same four-value layout as in method 2.
            Input(nFileNum, fVal1)
            Input(nFileNum, fVal2)
            Input(nFileNum, fVal3)
            Input(nFileNum, fVal4)
            MyRechTxt1.InsertString("所有卸荷钢丝绳的最大拉力为", False)
            MyRechTxt1.InsertString(Format(fVal1, "###0.000") & "kN。", False)
            MyRechTxt1.InsertLineString("", False)

            MyRechTxt1.InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
            MyRechTxt1.InsertString(Format(fVal3, "###0.000") & "×", False)
            MyRechTxt1.InsertString(Format(fVal1, "###0.000") & "/", False)
            MyRechTxt1.InsertString(Format(fVal4, "###0.000") & "=", False)
            MyRechTxt1.InsertString(Format(fVal2, "###0.000") & "kN。", False)
            MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, strTitle)  '吊环钢筋每一根钢筋承受荷载为
            SetRed_Color(False)
            MyRechTxt1.InsertString(strTitle, False)
            MyRechTxt1.InsertLineString("", False)
            SetDefault(False)
            MyRechTxt1.InsertString("吊环强度计算公式为     ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            MyRechTxt1.InsertString(" = T / A < [f]", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString("；", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
            MyRechTxt1.InsertLineString("", False)
            SetRed_Color(False)
            Input(nFileNum, fVal1)
            ' tiaoshu again takes the ring diameter as an Integer, as in method 2.
            Input(nFileNum, tiaoshu)

            MyRechTxt1.InsertString("经过计算得到，选择吊环的直径要至少", False)
            MyRechTxt1.InsertString("(" & Format(fVal1, "###0.000") & "×4/3.1416/65/2)", False)
            WriteUpNote("1/2", False)
            MyRechTxt1.InsertString("=" & Format(tiaoshu, "###0") & "mm。", False)
            MyRechTxt1.InsertLineString("", False)
            SetDefault(False)
        End If


        ' This first mode value only chooses the explanatory sentences and the single-pole or
        ' double-pole wording of the no-wind verdict.
        Input(nFileNum, iType)
        ' Double-pole modes work as follows. Mode 1 uses twice the single-tube section. Mode 2
        ' uses 2 × 0.7 = 1.4 times it. Mode 0 means a single pole.
        If iType = 1 Then '双立杆：两倍截面
            MyRechTxt1.InsertString("单双立杆交接位置和双立杆底部均需要立杆稳定性计算。", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("双立杆底部的钢管截面面积和模量按照两倍的单钢管截面考虑。", False)
            MyRechTxt1.InsertLineString("", False)
        ElseIf iType = 2 Then '0.7截面折减
            MyRechTxt1.InsertString("单双立杆交接位置和双立杆底部均需要立杆稳定性计算。", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("参照施工手册计算方法，双立杆底部的钢管截面面积和模量按照两倍的单钢管截面的0.7折减考虑。", False)
            MyRechTxt1.InsertLineString("", False)
        End If

        WriteT3("1.不考虑风荷载时,立杆的稳定性计算", False)
        WriteSpace(4, False)
        ' Codes 0 and 2 use the WK-N-1 formula picture, and every other code uses CAL_POL2.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
        End If
        SetDefault(False)

        ' yG is the bottom-pole force and yQ the force where single and double poles meet. Both
        ' are in kN.
        Input(nFileNum, yG)
        Input(nFileNum, yQ)
        ' With iType 0 only the first N is printed, but both values are always read.
        If iType = 0 Then
            MyRechTxt1.InsertString("其中 N —— 立杆的轴心压力设计值，N=" & Format(yG, "###0.000") & "kN；", False)
        Else
            MyRechTxt1.InsertString("其中 N —— 立杆的轴心压力设计值，底部N=" & Format(yG, "###0.000") & "kN，", False)
            MyRechTxt1.InsertString("单双立杆交接位置N=" & Format(yQ, "###0.000") & "kN；", False)
        End If
        MyRechTxt1.InsertLineString("", False)
        ' The radius of gyration i is read in cm. The slenderness line later shows it in mm.
        Input(nFileNum, yB)
        MyRechTxt1.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(yB, "###0.00") & "cm；", False)
        MyRechTxt1.InsertLineString("", False)
        ' k is fixed text here; the actual l0 comes from the file.
        MyRechTxt1.InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
        MyRechTxt1.InsertLineString("", False)
        ' u is read from the file. The printed l0 expression multiplies it by the literal 1.155
        ' and the step.
        Input(nFileNum, yvG)
        MyRechTxt1.InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" & Format(yvG, "###0.000") & "；", False)
        MyRechTxt1.InsertLineString("", False)

        ' yLM is the step h and MaxW the effective length l0, both in m.
        Input(nFileNum, yLM)
        Input(nFileNum, MaxW)
        MyRechTxt1.InsertString("　　 l", False)
        WriteDownNote("0", False)
        MyRechTxt1.InsertString(" —— 计算长度 (m),由公式 l", False)
        WriteDownNote("0", False)
        MyRechTxt1.InsertString(" = kuh 确定，l", False)
        WriteDownNote("0", False)
        ' l0 = k·u·h with k printed as a fixed 1.155, e.g. 1.155 × 1.500 × 2.000 = 3.465 m. The
        ' result shown is MaxW from the file.
        MyRechTxt1.InsertString("=1.155×" & Format(yvG, "###0.000"), False)
        MyRechTxt1.InsertString("×" & Format(yLM, "###0.000"), False)
        MyRechTxt1.InsertString("=" & Format(MaxW, "###0.000") & "m；", False)
        MyRechTxt1.InsertLineString("", False)

        ' The net area A is read in cm². The σ line shows it in mm².
        Input(nFileNum, Maxv)
        MyRechTxt1.InsertString("　　 A", False)
        MyRechTxt1.InsertString(" —— 立杆净截面面积，A", False)
        MyRechTxt1.InsertString("=" & Format(Maxv, "###0.000") & "cm", False)
        WriteUpNote("2", False)
        MyRechTxt1.InsertString("；", False)
        MyRechTxt1.InsertLineString("", False)

        ' The section modulus W is read in cm³. It appears again only in the wind-case σ line.
        Input(nFileNum, Gj5jq)
        MyRechTxt1.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
        MyRechTxt1.InsertString("=" & Format(Gj5jq, "###0.000") & "cm", False)
        WriteUpNote("3", False)
        MyRechTxt1.InsertString("；", False)
        MyRechTxt1.InsertLineString("", False)

        ' QBZhi is the slenderness ratio from the file, printed rounded to an integer.
        Input(nFileNum, QBZhi)
        MyRechTxt1.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 7, False)
        MyRechTxt1.InsertString(" —— 由长细比，为", False)
        ' The slenderness ratio is shown with both sides in mm: l0 in m × 1000 and i in cm × 10.
        ' For example 3.465 m and 1.59 cm print as 3465/16, because "###0" rounds 15.9. The
        ' quotient after "=" is QBZhi from the file.
        MyRechTxt1.InsertString(Format(MaxW * 1000, "###0") & "/", False)
        MyRechTxt1.InsertString(Format(yB * 10, "###0") & "=", False)
        MyRechTxt1.InsertString(Format(QBZhi, "###0") & "；", False)
        MyRechTxt1.InsertLineString("", False)

        ' yPhi is the stability factor from the file, printed with three decimals here and two in
        ' the σ expression.
        Input(nFileNum, yPhi)
        MyRechTxt1.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        MyRechTxt1.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        MyRechTxt1.InsertString("/i 的结果查表得到", False)
        MyRechTxt1.InsertString(Format(yPhi, "###0.000") & "；", False)
        MyRechTxt1.InsertLineString("", False)

        ' bzPS first holds the computed stress σ. That value is copied to PSS before bzPS is
        ' reused for [f], and PSS is what the σ expression below prints.
        Input(nFileNum, bzPS)
        PSS = bzPS
        MyRechTxt1.InsertString("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        MyRechTxt1.InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        MyRechTxt1.InsertLineString(")；", False)
        SetDefault(False)
        ' This second value is [f]. It is printed but not used in any comparison.
        Input(nFileNum, bzPS)
        ' [f] is printed from the file value, not from fSteelT_Strength.
        MyRechTxt1.InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)
        MyRechTxt1.InsertString("[f]=" & Format(bzPS, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        MyRechTxt1.InsertString("；", False)
        MyRechTxt1.InsertLineString("", False)

        '不考虑风荷载时，立杆最大
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            ' In the no-wind case the σ expression starts on a new line after this heading.
            MyRechTxt1.InsertLineString("经计算得到: ", False)
            ' The units are converted for display: yG × 1000 turns kN into N, and Maxv × 100 turns
            ' cm² into mm². Example: 1.0 × 15000 / (0.19 × 424) ≈ 186.2 N/mm².
            MyRechTxt1.InsertString("    σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(yG * 1000, "###0"), False)
        Else
            MyRechTxt1.InsertLineString("经计算得到: ", False)
            MyRechTxt1.InsertString("    σ=" & Format(yG * 1000, "###0"), False)
        End If
        MyRechTxt1.InsertString("/(" & Format(yPhi, "###0.00"), False)
        MyRechTxt1.InsertString("×" & Format(Maxv * 100, "###0"), False)
        MyRechTxt1.InsertString(")=" & Format(PSS, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        MyRechTxt1.InsertString("；", False)
        MyRechTxt1.InsertLineString("", False)

        ' The verdict comes from the flag. The single-pole or double-pole wording follows the
        ' first mode value read above.
        Input(nFileNum, yy)
        If iType = 0 Then     '单立杆
            If yy = 1 Then
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
        Else   '双立杆
            If yy = 1 Then
                WriteW(" 不考虑风荷载时，双立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW(" 不考虑风荷载时，双立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
        End If

        SetDefault(False)

        ' iType is overwritten here with the second-calculation mode. The wind block below tests
        ' this new value, not the one read before, when choosing single-pole or double-pole
        ' wording.
        Input(nFileNum, iType)    '是否需要第二次计算
        ' bzPS is reused here as the second-calculation flag, compared against 1.
        Input(nFileNum, bzPS)
        ' A two-value second-calculation record follows only when the mode is 1 or 2 and the flag
        ' exceeds 1; otherwise nothing more is read. Dividing by 2 or 1.4 turns a double-pole
        ' section back into a single tube, e.g. A = 8.48 cm² / 2 = 4.24 cm².
        If (iType = 1 Or iType = 2) And bzPS > 1 Then
            ' Mode 1 halves the area and modulus, and mode 2 divides them by 1.4. Nothing else is
            ' rescaled.
            If iType = 1 Then
                Maxv = Maxv / 2
                Gj5jq = Gj5jq / 2
            ElseIf iType = 2 Then
                Maxv = Maxv / 1.4
                Gj5jq = Gj5jq / 1.4
            End If

            Input(nFileNum, bzPS)
            Input(nFileNum, yy)
        End If


        MyRechTxt1.InsertLineString("", False)
        SetDefault(False)
        ' Every value of the wind-case stability block, including its second-calculation record,
        ' is present in the file only when dtYn is 1.
        Input(nFileNum, dtYn)
        ' The wind-case records mirror the no-wind records one for one, with the wind moment added
        ' after the stability factor.
        If dtYn = 1 Then
            WriteT3("2.考虑风荷载时,立杆的稳定性计算", False)
            WriteSpace(16, False)
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL1.BMP", 100, 100, True, False)
            End If
            SetDefault(False)
            ' The wording choice uses iType from the second-calculation record of the no-wind
            ' block.
            Input(nFileNum, yG)
            Input(nFileNum, yQ)
            If iType = 0 Then
                MyRechTxt1.InsertString("其中 N —— 立杆的轴心压力设计值，N=" & Format(yG, "###0.000") & "kN；", False)
            Else
                MyRechTxt1.InsertString("其中 N —— 立杆的轴心压力设计值，底部N=" & Format(yG, "###0.000") & "kN，", False)
                MyRechTxt1.InsertString("单双立杆交接位置N=" & Format(yQ, "###0.000") & "kN；", False)
            End If
            MyRechTxt1.InsertLineString("", False)
            Input(nFileNum, yB)
            MyRechTxt1.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(yB, "###0.00") & "cm；", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
            MyRechTxt1.InsertLineString("", False)
            Input(nFileNum, yvG)
            MyRechTxt1.InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" & Format(yvG, "###0.000") & "；", False)
            MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, yLM)
            Input(nFileNum, MaxW)
            MyRechTxt1.InsertString("　　 l", False)
            WriteDownNote("0", False)
            MyRechTxt1.InsertString(" —— 计算长度 (m),由公式 l", False)
            WriteDownNote("0", False)
            MyRechTxt1.InsertString(" = kuh 确定，l", False)
            WriteDownNote("0", False)
            MyRechTxt1.InsertString("=1.155×" & Format(yvG, "###0.000"), False)
            MyRechTxt1.InsertString("×" & Format(yLM, "###0.000"), False)
            MyRechTxt1.InsertString("=" & Format(MaxW, "###0.000") & "m；", False)
            MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, Maxv)
            MyRechTxt1.InsertString("　　 A", False)
            MyRechTxt1.InsertString(" —— 立杆净截面面积，A", False)
            MyRechTxt1.InsertString("=" & Format(Maxv, "###0.000") & "cm", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString("；", False)
            MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, Gj5jq)
            MyRechTxt1.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            MyRechTxt1.InsertString("=" & Format(Gj5jq, "###0.000") & "cm", False)
            WriteUpNote("3", False)
            MyRechTxt1.InsertString("；", False)
            MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, QBZhi)
            MyRechTxt1.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            MyRechTxt1.InsertString(" —— 由长细比，为", False)
            MyRechTxt1.InsertString(Format(MaxW * 1000, "###0") & "/", False)
            MyRechTxt1.InsertString(Format(yB * 10, "###0") & "=", False)
            MyRechTxt1.InsertString(Format(QBZhi, "###0") & "；", False)
            MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, yPhi)
            MyRechTxt1.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            MyRechTxt1.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            MyRechTxt1.InsertString("/i 的结果查表得到", False)
            MyRechTxt1.InsertString(Format(yPhi, "###0.000") & "；", False)
            MyRechTxt1.InsertLineString("", False)

            ' WW is the wind moment in kN·m. It is printed here and again, multiplied by 10⁶, in
            ' the σ expression.
            Input(nFileNum, WW)
            MyRechTxt1.InsertString("　　 M", False)
            WriteDownNote("W", False)
            MyRechTxt1.InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，M", False)
            WriteDownNote("W", False)
            MyRechTxt1.InsertString("=" & Format(WW, "###0.000") & "kN.m；", False)
            MyRechTxt1.InsertLineString("", False)
            ' As in the no-wind case, σ goes to PSS before bzPS is overwritten with [f].
            Input(nFileNum, bzPS)
            PSS = bzPS
            MyRechTxt1.InsertString("　　 ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            MyRechTxt1.InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertLineString(")；", False)
            SetDefault(False)
            Input(nFileNum, bzPS)
            MyRechTxt1.InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)
            MyRechTxt1.InsertString("[f]=" & Format(bzPS, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString("；", False)
            MyRechTxt1.InsertLineString("", False)

            '考虑风荷载时，立杆最大
            MyRechTxt1.InsertString("经计算得到 ", False)
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                MyRechTxt1.InsertString("    σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(yG * 1000, "###0"), False)
                MyRechTxt1.InsertString("/(" & Format(yPhi, "###0.00"), False)
                MyRechTxt1.InsertString("×" & Format(Maxv * 100, "###0"), False)
                ' In the moment term, WW in kN·m × 10⁶ gives N·mm and Gj5jq in cm³ × 1000 gives
                ' mm³, so both terms come out in N/mm². Example: 0.324 × 10⁶ / 4490 ≈ 72.2 N/mm².
                MyRechTxt1.InsertString(")+" & Format(gfImp_XiShu, "###0.0") & "×" & Format(WW * 1000 * 1000, "###0"), False)
                MyRechTxt1.InsertString("/" & Format(Gj5jq * 1000, "###0"), False)
                MyRechTxt1.InsertString("=" & Format(PSS, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                MyRechTxt1.InsertString("；", False)
            Else
                ' Code 1 drops γ0 from both terms but keeps the same unit conversions.
                MyRechTxt1.InsertString("    σ=" & Format(yG * 1000, "###0"), False)
                MyRechTxt1.InsertString("/(" & Format(yPhi, "###0.00"), False)
                MyRechTxt1.InsertString("×" & Format(Maxv * 100, "###0"), False)
                MyRechTxt1.InsertString(")+" & Format(WW * 1000 * 1000, "###0"), False)
                MyRechTxt1.InsertString("/" & Format(Gj5jq * 1000, "###0"), False)
                MyRechTxt1.InsertString("=" & Format(PSS, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                MyRechTxt1.InsertString("；", False)
            End If

            MyRechTxt1.InsertLineString("", False)
            ' Pass or fail comes from this flag alone, and single-pole or double-pole wording
            ' follows iType as it now stands.
            Input(nFileNum, yy)
            If iType = 0 Then     '单立杆
                If yy = 1 Then
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            Else   '双立杆
                If yy = 1 Then
                    WriteW(" 考虑风荷载时，双立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW(" 考虑风荷载时，双立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            End If

            SetDefault(False)

            ' A second-calculation record closes the wind block too, using the same rule as the
            ' no-wind block.
            Input(nFileNum, iType)    '是否需要第二次计算
            Input(nFileNum, bzPS)
            ' Same rule as in the no-wind case: the extra two values exist only for mode 1 or 2
            ' with a flag above 1. Dividing by 1.4 undoes 2 × 0.7, e.g. 5.94 / 1.4 = 4.24 cm².
            If (iType = 1 Or iType = 2) And bzPS > 1 Then
                If iType = 1 Then
                    Maxv = Maxv / 2
                    Gj5jq = Gj5jq / 2
                ElseIf iType = 2 Then
                    Maxv = Maxv / 1.4
                    Gj5jq = Gj5jq / 1.4
                End If

                Input(nFileNum, bzPS)
                Input(nFileNum, yy)
            End If
            SetDefault(False)
        End If


        MyRechTxt1 = Nothing
    End Sub
    '脚手架搭设高度
    Private Sub WriteMaxHigh(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTitle As String = ""   '标题或者结果的标识
        Dim yG As Single

        Dim MyRechTxt1 As MyRechTxt2
        Dim iflag As Integer
        Dim GS_NoWind As Double
        Dim GS_BuWei As Double
        Dim WindReae As Integer

        ' The title token is discarded, and the no-wind block below is always written.
        Input(nFileNum, strTitle)

        MyRechTxt1 = frmTestMyControl.MyRechTxt1
        MyRechTxt1.InsertString("不考虑风荷载时，双排脚手架允许搭设高度[H]，按下列计算：", False)
        MyRechTxt1.InsertLineString("", False)
        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Hs1.BMP", 100, 100, True, False)
        SetDefault(False)
        ' The three inputs N_G2K, N_Q and g_k are each printed with three decimals as soon as they
        ' are read.
        Input(nFileNum, yG)
        MyRechTxt1.InsertString("其中  N", False)
        WriteDownNote("G2K", False)
        MyRechTxt1.InsertString(" —— 构配件自重标准值产生的轴向力，N", False)
        WriteDownNote("G2K", False)
        MyRechTxt1.InsertString(" = " & Format(yG, "###0.000") & "kN；", False)
        MyRechTxt1.InsertLineString("", False)
        Input(nFileNum, yG)
        MyRechTxt1.InsertString("　   　 N", False)
        WriteDownNote("Q", False)
        MyRechTxt1.InsertString(" —— 活荷载标准值，                N", False)
        WriteDownNote("Q", False)
        MyRechTxt1.InsertString(" = " & Format(yG, "###0.000") & "kN；", False)
        MyRechTxt1.InsertLineString("", False)
        Input(nFileNum, yG)
        MyRechTxt1.InsertString("　   　 g", False)
        WriteDownNote("k", False)
        MyRechTxt1.InsertString(" —— 每米立杆承受的结构自重标准值，g", False)
        WriteDownNote("k", False)
        MyRechTxt1.InsertString(" = " & Format(yG, "###0.000") & "kN/m；", False)
        MyRechTxt1.InsertLineString("", False)

        Input(nFileNum, yG)  '不考虑风荷载时按稳定性计算的搭设高度
        ' GS_NoWind keeps the no-wind height for the Min comparison in the wind case.
        GS_NoWind = yG
        MyRechTxt1.InsertString("经计算得到，不考虑风荷载时，按照稳定性计算的搭设高度 [H]", False)
        MyRechTxt1.InsertString(" = " & Format(yG, "###0.000") & "米。", False)
        MyRechTxt1.InsertLineString("", False)

        '第二次计算
        Input(nFileNum, iflag)
        ' iflag 1 means one more height follows. It is read into yG to keep position and is not
        ' printed.
        If iflag = 1 Then
            Input(nFileNum, yG)
        End If

        ' Only 1 prints the wind block, the governing minimum and the height note. Otherwise the
        ' report shows only the no-wind height.
        Input(nFileNum, WindReae)
        If WindReae = 1 Then   ' 考虑风荷载

            MyRechTxt1.InsertString("考虑风荷载时，双排脚手架允许搭设高度[H]，按下列计算：", False)
            MyRechTxt1.InsertLineString("", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Hs2.BMP", 100, 100, True, False)
            SetDefault(False)
            ' The wind-case inputs repeat the no-wind ones and add the standard wind moment M_wk.
            Input(nFileNum, yG)
            MyRechTxt1.InsertString("其中  N", False)
            WriteDownNote("G2K", False)
            MyRechTxt1.InsertString(" —— 构配件自重标准值产生的轴向力，N", False)
            WriteDownNote("G2K", False)
            MyRechTxt1.InsertString(" = " & Format(yG, "###0.000") & "kN；", False)
            MyRechTxt1.InsertLineString("", False)
            Input(nFileNum, yG)
            MyRechTxt1.InsertString("　　    N", False)
            WriteDownNote("Q", False)
            MyRechTxt1.InsertString(" —— 活荷载标准值，               N", False)
            WriteDownNote("Q", False)
            MyRechTxt1.InsertString(" = " & Format(yG, "###0.000") & "kN；", False)
            MyRechTxt1.InsertLineString("", False)
            Input(nFileNum, yG)
            MyRechTxt1.InsertString("　   　 g", False)
            WriteDownNote("k", False)
            MyRechTxt1.InsertString(" —— 每米立杆承受的结构自重标准值，g", False)
            WriteDownNote("k", False)
            MyRechTxt1.InsertString(" = " & Format(yG, "###0.000") & "kN/m；", False)
            MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, yG)
            MyRechTxt1.InsertString("　　   M", False)
            WriteDownNote("wk", False)
            MyRechTxt1.InsertString(" —— 计算立杆段由风荷载标准值产生的弯矩，M", False)
            WriteDownNote("wk", False)
            MyRechTxt1.InsertString(" = " & Format(yG, "###0.000") & "kN.m；", False)
            MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, yG)
            ' GS_BuWei is set only in this branch, which is also the only place the Min comparison
            ' runs.
            GS_BuWei = yG
            MyRechTxt1.InsertString("经计算得到，考虑风荷载时，按照稳定性计算的搭设高度 [H]", False)
            MyRechTxt1.InsertString(" = " & Format(yG, "###0.000") & "米。", False)
            MyRechTxt1.InsertLineString("", False)

            '第二次计算
            Input(nFileNum, iflag)
            ' As in the no-wind case, a flag of 1 means one extra value follows.
            If iflag = 1 Then
                Input(nFileNum, yG)
            End If

            MyRechTxt1.InsertString("取上面两式计算结果的最小值，", False)
            ' The governing height is the smaller of the two, e.g. 60.2 and 48.7 give 48.700 m.
            MyRechTxt1.InsertLineString("脚手架允许搭设高度 [H]=" & Format(Min(GS_NoWind, GS_BuWei), "0.000") & "米。", False)

            ' This note is printed only in the wind case.
            MyRechTxt1.InsertLineString("根据规范构造要求，脚手架搭设高度不宜超过24米；当超过24米时，应另行专门设计。", False)

        End If
        MyRechTxt1 = Nothing
    End Sub

    '连墙件设计计算
    Private Sub WriteLianWall_bak(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTitle As String = ""   '标题或者结果的标识
        Dim MyRechTxt1 As MyRechTxt2
        Dim WW As Single
        Dim Lax, Lay As Single '连墙件水平、竖向距离
        Dim sLen, sRadius As Single
        Dim AreaN, AreaG, fDesign As Single
        Dim NLw, DiaLw, LenLw, ThkLw, SigLw, FtLw As Single
        Dim LaXia As Integer
        Dim LianWall As Integer

        ' The title token is discarded, and the first record after it is the wind flag.
        Input(nFileNum, strTitle)

        MyRechTxt1 = frmTestMyControl.MyRechTxt1

        ' In this layout LianWall first holds the wind flag, then the two check results, then the
        ' connection type.
        Input(nFileNum, LianWall)

        ' LianWall 0 prints the formulas with w_k written as a literal 0.0 and reads nothing more
        ' for this section.
        If LianWall = 0 Then   '不考虑风荷载
            MyRechTxt1.InsertString("连墙件的轴向力计算值应按照下式计算：", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("     N", False)
            WriteDownNote("l", False)
            MyRechTxt1.InsertString(" = N", False)
            WriteDownNote("lw", False)
            MyRechTxt1.InsertString(" + N", False)
            WriteDownNote("o", False)

            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("其中  N", False)
            WriteDownNote("lw", False)
            MyRechTxt1.InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("               N", False)
            WriteDownNote("lw", False)
            MyRechTxt1.InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & " × w", False)
            WriteDownNote("k", False)
            MyRechTxt1.InsertString(" × A", False)
            WriteDownNote("w", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("      w", False)
            WriteDownNote("k", False)
            MyRechTxt1.InsertString(" —— 风荷载标准值，w", False)
            WriteDownNote("k", False)
            MyRechTxt1.InsertString(" = 0.0kN/m", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString("；", False)

            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("      A", False)
            WriteDownNote("w", False)
            MyRechTxt1.InsertString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("      N", False)
            WriteDownNote("o", False)
            MyRechTxt1.InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", False)
            MyRechTxt1.InsertLineString("", False)

            MyRechTxt1.InsertString("连墙件轴向力设计值 N", False)
            WriteDownNote("f", False)
            MyRechTxt1.InsertString(" = 0.85", False)

            PowerBmp.InsertLaDing(strPath, 5, False)
            MyRechTxt1.InsertString("A[f]", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertLineString("不考虑风荷载连墙件的轴向力计算无需计算!", False)
        Else
            MyRechTxt1.InsertString("连墙件的轴向力计算值应按照下式计算：", False)

            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("                 N", False)
            WriteDownNote("l", False)
            MyRechTxt1.InsertString(" = N", False)
            WriteDownNote("lw", False)
            MyRechTxt1.InsertString(" + N", False)
            WriteDownNote("o", False)

            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("其中  N", False)
            WriteDownNote("lw", False)
            MyRechTxt1.InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("                 N", False)
            WriteDownNote("lw", False)
            MyRechTxt1.InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & " × w", False)
            WriteDownNote("k", False)
            MyRechTxt1.InsertString(" × A", False)
            WriteDownNote("w", False)
            MyRechTxt1.InsertLineString("", False)

            ' In the wind case, records follow in the order w_k, spacings, area, N_o, N_lw and
            ' N_l.
            Input(nFileNum, WW)
            MyRechTxt1.InsertString("      w", False)
            WriteDownNote("k", False)
            MyRechTxt1.InsertString(" —— 风荷载标准值，w", False)
            WriteDownNote("k", False)
            MyRechTxt1.InsertString(" = " & Format(WW, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString("；", False)
            MyRechTxt1.InsertLineString("", False)

            '每个连墙件的覆盖面积内脚手架外侧的迎风面积Aw
            Input(nFileNum, Lay)
            Input(nFileNum, Lax)
            Input(nFileNum, WW)
            MyRechTxt1.InsertString("      A", False)
            WriteDownNote("w", False)
            MyRechTxt1.InsertLineString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", False)
            WriteSpace(21, False)

            MyRechTxt1.InsertString(" A", False)
            WriteDownNote("w", False)
            MyRechTxt1.InsertString(" = " & Format(Lay, "###0.00") & "×", False)
            MyRechTxt1.InsertString(Format(Lax, "###0.00"), False)
            MyRechTxt1.InsertString(" = " & Format(WW, "###0.000") & "m", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString("；", False)
            MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, WW)
            MyRechTxt1.InsertString("      N", False)
            WriteDownNote("o", False)
            MyRechTxt1.InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N", False)
            WriteDownNote("o", False)
            MyRechTxt1.InsertString(" = " & Format(WW, "###0.000"), False)
            MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, WW)
            MyRechTxt1.InsertString("经计算得到 N", False)
            WriteDownNote("lw", False)
            MyRechTxt1.InsertString(" = " & Format(WW, "###0.000") & "kN，", False)
            Input(nFileNum, WW)
            MyRechTxt1.InsertString("连墙件轴向力计算值 N", False)
            WriteDownNote("l", False)
            MyRechTxt1.InsertString(" = " & Format(WW, "###0.000") & "kN", False)
            MyRechTxt1.InsertLineString("", False)

            ' In this layout only codes 0 and 2 take the γ0 form.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&n&[f]/γ&0&", True, False)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)
            Else
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = A&c&[f]", True, False)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = φA[f]", True, False)
            End If

            ' This record gives l, i and φ, printed as l/i and then φ.
            Input(nFileNum, sLen)  '连墙件部分稳定性
            Input(nFileNum, sRadius)
            Input(nFileNum, WW)
            MyRechTxt1.InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            MyRechTxt1.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            MyRechTxt1.InsertString("/i=" & Format(sLen, "###0.00"), False)
            MyRechTxt1.InsertString("/" & Format(sRadius, "###0.00"), False)
            MyRechTxt1.InsertString("的结果查表得到", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            MyRechTxt1.InsertString("=" & Format(WW, "###0.00") & "；", False)
            MyRechTxt1.InsertLineString("", False)

            ' This layout stores the net area, gross area and [f], in that order.
            Input(nFileNum, AreaN)
            Input(nFileNum, AreaG)
            Input(nFileNum, fDesign)
            MyRechTxt1.InsertString("     净截面面积 An = " & Format(AreaN, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString("；毛截面面积 A = " & Format(AreaG, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString("；[f] = " & Format(fDesign, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString("。", False)
            MyRechTxt1.InsertLineString("", False)

            ' After each capacity value comes a one-value check flag read into LianWall.
            Input(nFileNum, WW)
            MyRechTxt1.InsertString("经过计算得到 N", False)
            WriteDownNote("f1", False)
            MyRechTxt1.InsertString(" = " & Format(WW, "###0.000") & "kN", False)
            MyRechTxt1.InsertLineString("", False) '连墙件部分强度校验  Nf1

            Input(nFileNum, LianWall)
            If LianWall = 1 Then
                WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
            Else
                WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                gblnOpt = False
            End If
            MyRechTxt1.InsertLineString("", False)
            SetDefault(False)

            Input(nFileNum, WW)
            MyRechTxt1.InsertString("经过计算得到 N", False)
            WriteDownNote("f", False)
            MyRechTxt1.InsertString(" = " & Format(WW, "###0.000") & "kN", False)
            MyRechTxt1.InsertLineString("", False) '连墙件部分稳定性校验  Nf2

            Input(nFileNum, LianWall)
            If LianWall = 1 Then
                WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
            Else
                WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                gblnOpt = False
            End If
            MyRechTxt1.InsertLineString("", False)
            SetDefault(False)

            '扣件抗滑承载力计算
            Input(nFileNum, LianWall)
            ' Connection codes here run 0 fastener, 1 weld, 2 ordinary bolt, 3 expansion bolt and
            ' 4 to 7 picture only. Only codes 0 and 1 read further records.
            If LianWall = 0 Then
                MyRechTxt1.InsertString("连墙件采用扣件与墙体连接。", False)
                MyRechTxt1.InsertLineString("", False)
                ' Only two outcomes exist here: flag 1 passes against 8.0 kN, and any other value
                ' fails.
                Input(nFileNum, LaXia)
                Input(nFileNum, WW)
                If LaXia = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(WW, "###0.000") & "kN 小于扣件的抗滑力8.0kN，满足要求！", True, True, False)
                Else
                    WriteW("经过计算得到 N&1&=" & Format(WW, "###0.000") & "kN 大于扣件的抗滑力8.0kN，不满足要求", False, True, True)
                    gblnOpt = False
                End If
                MyRechTxt1.InsertLineString("", False)

                WriteSpace(16, False)
                ' The picture choice follows the same IndexLian / NumBigPole rule as in
                ' WriteLianWall.
                If IndexLian = 0 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_1.BMP", 100, 100, True, False)
                ElseIf (NumBigPole = 1) Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_3.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_2.BMP", 100, 100, True, False)

                End If
                SetDefault(False)
                WriteSpace(16, False)
                MyRechTxt1.InsertString("连墙件扣件连接示意图", False)
                MyRechTxt1.InsertLineString("", False)
            ElseIf LianWall = 1 Then ' 连墙件焊接设置情况
                MyRechTxt1.InsertString("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", False)
                MyRechTxt1.InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)
                SetDefault(False)
                ' Weld record order: N in N, diameter, perimeter, thickness, stress and strength.
                Input(nFileNum, NLw)
                Input(nFileNum, DiaLw)
                Input(nFileNum, LenLw)
                Input(nFileNum, ThkLw)
                Input(nFileNum, SigLw)
                Input(nFileNum, FtLw)
                ' N is divided by 1000 for display in kN, while the stress line below uses it in
                ' N.
                MyRechTxt1.InsertString("其中 N为连墙件的轴向拉力，N=" & Format(NLw / 1000, "###0.000") & "kN；", False)
                MyRechTxt1.InsertLineString("", False)

                MyRechTxt1.InsertString("     l", False)
                WriteDownNote("w", False)
                MyRechTxt1.InsertString("为连墙件的周长，取3.1416×" & Format(DiaLw, "###0.0"), False)
                MyRechTxt1.InsertString("=" & Format(LenLw, "###0.00") & "mm；", False)
                MyRechTxt1.InsertLineString("", False)
                MyRechTxt1.InsertString("     t为连墙件的厚度，t=" & Format(ThkLw, "###0.00") & "mm；", False)
                MyRechTxt1.InsertLineString("", False)
                MyRechTxt1.InsertString("     f", False)
                WriteDownNote("t", False)
                MyRechTxt1.InsertString("或f", False)
                WriteDownNote("c", False)
                MyRechTxt1.InsertString("为对接焊缝的抗拉或抗压强度，取" & Format(FtLw, "###0.0") & "N/mm", False)
                WriteUpNote("2", False)
                MyRechTxt1.InsertString("；", False)
                MyRechTxt1.InsertLineString("", False)
                MyRechTxt1.InsertString("经过焊缝抗拉强度", False)
                PowerBmp.InsertLaDing(strPath, 6, False) 'σ
                MyRechTxt1.InsertString(" = " & Format(NLw, "###0.00"), False)
                MyRechTxt1.InsertString("/(" & Format(LenLw, "###0.00"), False)
                MyRechTxt1.InsertString("×" & Format(ThkLw, "###0.00"), False)
                MyRechTxt1.InsertString(") = " & Format(SigLw, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                MyRechTxt1.InsertString("。", False)
                MyRechTxt1.InsertLineString("", False)
                ' The weld verdict is this flag. The printed stress is not compared with FtLw.
                Input(nFileNum, LaXia)
                If LaXia = 1 Then
                    WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                Else
                    WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                MyRechTxt1.InsertLineString("", False)
                SetDefault(False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16, False)
                MyRechTxt1.InsertString("连墙件对接焊缝连接示意图", False)
                MyRechTxt1.InsertLineString("", False)
            ElseIf LianWall = 2 Then
                MyRechTxt1.InsertString("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", False)
                MyRechTxt1.InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_2.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16, False)
                MyRechTxt1.InsertString("连墙件普通螺栓连接示意图", False)
                MyRechTxt1.InsertLineString("", False)
            ElseIf LianWall = 3 Then
                MyRechTxt1.InsertString("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", False)
                MyRechTxt1.InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_3.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16, False)
                MyRechTxt1.InsertString("连墙件膨胀螺栓连接示意图", False)
                MyRechTxt1.InsertLineString("", False)
            ElseIf LianWall = 4 Then
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_4.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16, False)
                MyRechTxt1.InsertString("连墙件连接示意图", False)
                MyRechTxt1.InsertLineString("", False)
            ElseIf LianWall = 5 Then
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_5.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16, False)
                MyRechTxt1.InsertString("连墙件拉结楼板预埋钢管示意图", False)
                MyRechTxt1.InsertLineString("", False)
            ElseIf LianWall = 6 Then
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_6.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16, False)
                MyRechTxt1.InsertString("连墙件拉结楼板焊接钢管示意图", False)
                MyRechTxt1.InsertLineString("", False)
            ElseIf LianWall = 7 Then
                WriteSpace(16, False)
                If IndexLian = 0 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_1.BMP", 100, 100, True, False)
                ElseIf (NumBigPole = 1) Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_3.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_2.BMP", 100, 100, True, False)
                End If
                SetDefault(False)
                WriteSpace(16, False)
                MyRechTxt1.InsertString("连墙件双扣件连接示意图", False)
                MyRechTxt1.InsertLineString("", False)
            End If
        End If
        MyRechTxt1 = Nothing
    End Sub
    ''' <summary>
    ''' Writes the wall-tie check. LianWall 0 prints the formulas with w_k = 0 and reads nothing
    ''' further. Any other value reads the full wind, capacity and connection records.
    ''' </summary>
    Private Sub WriteLianWall(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTitle As String = ""   '标题或者结果的标识
        Dim MyRechTxt1 As MyRechTxt2
        Dim WW As Single         '风荷载标准值w

        Dim LianWall As Integer
        Dim yy As Integer
        Dim LaXia As Integer

        Dim Lax, Lay As Single '连墙件水平、竖向距离
        Dim sLen, sRadius As Single
        Dim AreaC, fDesign As Single
        Dim NLw, DiaLw, LenLw, ThkLw, SigLw, FtLw As Single

        Input(nFileNum, strTitle)

        MyRechTxt1 = frmTestMyControl.MyRechTxt1

        ' 0 selects the fixed no-wind text. Any other value reads the full wind, capacity and
        ' connection records.
        Input(nFileNum, LianWall)

        ' 连墙件 -----------------------------
        If LianWall = 0 Then   '不考虑风荷载
            ' In the no-wind case the text is fixed and nothing further is read for the wall ties.
            WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
            ' The no-wind branch writes only literal formulas, with γQ the one value taken from
            ' shared state.
            WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
            WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
            WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
            WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = 0.0kN/m#2#；", True, False)
            WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", True, False)
            WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", True, False)
            WriteZWL_U_D("连墙件轴向力设计值 N&f& = 0.85φA[f]", True, False)

            WriteZWL_U_D("不考虑风荷载连墙件的轴向力计算无需计算!", True, False)
        Else
            WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
            WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)

            WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
            WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
            ' Records follow in the order w_k, vertical spacing, horizontal spacing, area, N_o,
            ' N_lw and N_l.
            Input(nFileNum, WW)
            WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " & Format(WW, "###0.000") & "kN/m#2#；", True, False)

            '每个连墙件的覆盖面积内脚手架外侧的迎风面积Aw

            Input(nFileNum, Lay)
            Input(nFileNum, Lax)
            ' Aw is the vertical spacing × horizontal spacing, e.g. 3.60 × 4.50 = 16.200 m². The
            ' area printed is the third value, taken from the file.
            Input(nFileNum, WW)
            WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True, False)
            WriteSpace(21, False)

            WriteZWL_U_D(" A&w& = " & Format(Lay, "###0.00") & "×" & Format(Lax, "###0.00") & " = " & Format(WW, "###0.000") & "m#2#；", True, False)

            ' N_o is printed with three decimals and no unit.
            Input(nFileNum, WW)
            WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&o& = " & Format(WW, "###0.000"), True, False)

            ' N_lw and N_l are each one record, printed on separate lines.
            Input(nFileNum, WW)
            WriteZWL_U_D("经计算得到 N&lw& = " & Format(WW, "###0.000") & "kN，", True, False)
            Input(nFileNum, WW)
            WriteZWL_U_D("连墙件轴向力计算值 N&l& = " & Format(WW, "###0.000") & "kN", True, False)

            ' In this section code 3 also takes the γ0 form, alongside 0 and 2.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]/γ&0&", True, False)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)
            Else
                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]", True, False)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]", True, False)
            End If

            ' This record is l, i and φ. The ratio is written as two numbers, not as their
            ' quotient.
            Input(nFileNum, sLen)  '连墙件部分稳定性
            Input(nFileNum, sRadius)
            Input(nFileNum, WW)

            WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数,由长细比 l/i=" & Format(sLen, "###0.00") & "/" & Format(sRadius, "###0.00") & "的结果查表得到φ=" & Format(WW, "###0.00") & "；", True, False)

            ' The file stores the net area first, then the gross area, then [f].
            Input(nFileNum, AreaC)
            ' WW here holds the gross area, printed next to the net area and [f].
            Input(nFileNum, WW)
            Input(nFileNum, fDesign)
            WriteZWL_U_D("     净截面面积 Ac = " & Format(AreaC, "###0.00") & "cm#2#；毛截面面积 A = " & Format(WW, "###0.00") & "cm#2#；[f] = " & Format(fDesign, "###0.00") & "N/mm#2#。", True, False)

            ' N_f1 is the strength capacity. Its flag follows immediately.
            Input(nFileNum, WW)
            WriteZWL_U_D("经过计算得到 N&f1& = " & Format(WW, "###0.000") & "kN", True, False)
            '连墙件部分强度校验  Nf1

            Input(nFileNum, yy)
            ' Only flag 1 passes. The printed N_f1 is not compared with N_l here.
            If yy = 1 Then
                WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
            Else
                WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("", True, False)
            ' Each check result is a separate one-value record, read straight after the capacity
            ' it judges.
            SetDefault(False)

            ' N_f2 is the stability capacity, likewise followed directly by its flag.
            Input(nFileNum, WW)
            WriteZWL_U_D("经过计算得到 N&f2& = " & Format(WW, "###0.000") & "kN", True, False)
            '连墙件部分稳定性校验  Nf2

            Input(nFileNum, yy)
            ' As for strength, only 1 passes and any other value clears gblnOpt.
            If yy = 1 Then
                WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
            Else
                WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("", True, False)
            SetDefault(False)

            '扣件抗滑承载力计算
            Input(nFileNum, yy)
            ' Connection types are 0 single fastener, 1 double fastener, 2 weld, and 3 and above
            ' for the other connections.
            If yy = 0 Then
                WriteZWL_U_D("连墙件采用扣件与墙体连接。", True, False)

                ' LaXia has three meanings: 1 is within 8.0 kN, 0 is between 8.0 and 12.0 kN, any
                ' other value is above 12.0 kN. Only 1 passes.
                Input(nFileNum, LaXia)
                ' WW is the slip force N1, printed with three decimals in every outcome.
                Input(nFileNum, WW)
                If LaXia = 1 Then
                    ' A pass writes two lines, the force comparison and then the verdict.
                    WriteW("经过计算得到 N&1&=" & Format(WW, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                    WriteW("连墙件单扣件满足要求!", True, True, False)
                ElseIf LaXia = 0 Then
                    WriteW("经过计算得到 N&1&=" & Format(WW, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                    WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                    gblnOpt = False

                Else
                    WriteW("经过计算得到 N&1&=" & Format(WW, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                    WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False
                End If

                WriteZWL_U_D("", True, False)

                WriteSpace(16, False)
                If IndexLian = 0 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_1.BMP", 100, 100, True, False)
                ElseIf (NumBigPole = 1) Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_3.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_2.BMP", 100, 100, True, False)

                End If
                SetDefault(False)
                WriteSpace(16, False)
                WriteZWL_U_D("连墙件扣件连接示意图", True, False)

            ElseIf yy = 1 Then ' 双扣件
                WriteZWL_U_D("连墙件采用双扣件与墙体连接。", True, False)

                ' Double fasteners have only two outcomes: flag 1 passes against 12.0 kN, and any
                ' other value fails.
                Input(nFileNum, LaXia)
                Input(nFileNum, WW)
                If LaXia = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(WW, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                    WriteW("连墙件双扣件满足要求!", True, True, False)
                Else
                    WriteW("经过计算得到 N&1&=" & Format(WW, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                    WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False

                End If

                WriteZWL_U_D("", True, False)
                WriteSpace(16, False)
                If IndexLian = 0 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_1.BMP", 100, 100, True, False)
                ElseIf (NumBigPole = 1) Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_3.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_2.BMP", 100, 100, True, False)
                End If
                SetDefault(False)
                WriteSpace(16, False)
                WriteZWL_U_D("连墙件双扣件连接示意图", True, False)

            ElseIf yy = 2 Then ' 连墙件焊接设置情况
                WriteZWL_U_D("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", True, False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)
                SetDefault(False)
                ' Weld record order: N, diameter, perimeter, thickness, stress and strength, the
                ' same as in the other wall-tie layout.
                Input(nFileNum, NLw)
                Input(nFileNum, DiaLw)
                Input(nFileNum, LenLw)
                Input(nFileNum, ThkLw)
                Input(nFileNum, SigLw)
                Input(nFileNum, FtLw)
                ' NLw is in N: dividing by 1000 shows kN, while the stress line uses it unchanged
                ' with lengths in mm to give N/mm². Example: 10000 / (150.80 × 3.00) = 22.10
                ' N/mm².
                WriteZWL_U_D("其中 N为连墙件的轴向拉力，N=" & Format(NLw / 1000, "###0.000") & "kN；", True, False)

                ' The perimeter is π × diameter, e.g. 3.1416 × 48.0 = 150.80 mm. LenLw itself
                ' comes from the file.
                WriteZWL_U_D("     l&w&为连墙件的周长，取3.1416×" & Format(DiaLw, "###0.0") & "=" & Format(LenLw, "###0.00") & "mm；", True, False)
                ' The thickness is printed with two decimals, and the strength below with one.
                WriteZWL_U_D("     t为连墙件的厚度，t=" & Format(ThkLw, "###0.00") & "mm；", True, False)

                WriteZWL_U_D("     f&t&或f&c&为对接焊缝的抗拉或抗压强度，取" & Format(FtLw, "###0.0") & "N/mm#2#；", True, False)

                ' The stress line divides N in N by perimeter × thickness in mm, with the result
                ' from the file.
                WriteZWL_U_D("经过计算焊缝抗拉强度σ = " & Format(NLw, "###0.00") & "/(" & Format(LenLw, "###0.00") & "×" & Format(ThkLw, "###0.00") & ") = " & Format(SigLw, "###0.00") & "N/mm#2#。", True, False)

                ' Only 1 passes. The printed stress is not compared with FtLw.
                Input(nFileNum, LaXia)
                If LaXia = 1 Then
                    WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                Else
                    WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If

                WriteZWL_U_D("", True, False)
                SetDefault(False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16, False)
                WriteZWL_U_D("连墙件对接焊缝连接示意图", True, False)

            Else
                ' Types 3 and above still carry a slip record (flag, then force) before the
                ' picture. It is read and judged with the same three-way rule.
                Input(nFileNum, LaXia)
                Input(nFileNum, WW)
                If LaXia = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(WW, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                    WriteW("扣件抗滑力验算满足要求!", True, True, False)
                ElseIf LaXia = 0 Then
                    WriteW("经过计算得到 N&1&=" & Format(WW, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                    WriteW("单扣件抗滑不满足要求!设置双扣件，扣件抗滑力验算满足要求！", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("经过计算得到 N&1&=" & Format(WW, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                    WriteW("扣件抗滑不满足要求!可以考虑调整连墙件设置！", False, True, True)
                    gblnOpt = False

                End If

                WriteZWL_U_D("", True, False)

                ' Types 3 and 4 print a reference sentence and a picture. Types 5 to 7 print a
                ' picture and caption only.
                If yy = 3 Then
                    ' Type 3 is an ordinary bolt connection and type 4 an expansion bolt. Both
                    ' refer to an external handbook rather than computing.
                    WriteZWL_U_D("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", True, False)
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_2.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    WriteZWL_U_D("连墙件普通螺栓连接示意图", True, False)
                ElseIf yy = 4 Then
                    WriteZWL_U_D("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", True, False)
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_3.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    WriteZWL_U_D("连墙件膨胀螺栓连接示意图", True, False)
                ElseIf yy = 5 Then
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_4.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    ' Types 5 to 7 write a picture and a caption only. Types above 7 write nothing
                    ' after the slip check.
                    MyRechTxt1.InsertString("连墙件连接示意图", False)
                    MyRechTxt1.InsertLineString("", False)
                ElseIf yy = 6 Then
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_5.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    MyRechTxt1.InsertString("连墙件拉结楼板预埋钢管示意图", False)
                    MyRechTxt1.InsertLineString("", False)
                ElseIf yy = 7 Then
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_6.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    MyRechTxt1.InsertString("连墙件拉结楼板焊接钢管示意图", False)
                    MyRechTxt1.InsertLineString("", False)
                End If
            End If
        End If
        MyRechTxt1 = Nothing
    End Sub

    '立杆基础底面的平均压力
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTitle As String = ""   '标题或者结果的标识

        Dim MyRechTxt1 As MyRechTxt2
        Dim QBZhi As Double
        Dim Fg As Double
        Dim Ag As Double       ' 基础底面面积
        Dim yB As Single
        Dim OK As Integer

        ' The title token is discarded. The branch below is chosen by code, not by a file flag.
        Input(nFileNum, strTitle)

        MyRechTxt1 = frmTestMyControl.MyRechTxt1

        ' Codes 0 and 2 read the pressure from the file. Every other code computes it from NGk and
        ' NQk.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            MyRechTxt1.InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            MyRechTxt1.InsertLineString("", False)
            WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)
            ' The record order is pressure, axial force, area. The pressure printed and compared
            ' is the file value.
            Input(nFileNum, QBZhi)

            Input(nFileNum, yB)
            Input(nFileNum, Ag)
            WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(QBZhi, "###0.00") & " (kPa)", True, False)
            ' N is printed with two decimals and not used in any calculation.
            WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(yB, "###0.00") & "kN", True, False)
            MyRechTxt1.InsertString("      Ag", False)
            MyRechTxt1.InsertString(" —— 基础底面面积 (m", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString(")；Ag", False)
            MyRechTxt1.InsertString(" = " & Format(Ag, "###0.00"), False)
            MyRechTxt1.InsertLineString("", False)
            ' The value read next is γu·fa. It is printed divided by 1.254 to show fa, but kept
            ' whole in Fg for the check. Example: 200.0 prints fa = 159.49 and passes when p ≤
            ' 200.0.
            WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，双排脚手架取1.254", True, False)
            Input(nFileNum, yB)
            MyRechTxt1.InsertString("     f", False)
            WriteDownNote("a", False)
            MyRechTxt1.InsertString(" —— 地基承载力设计值 (kN/m", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString(")；f", False)
            WriteDownNote("a", False)
            MyRechTxt1.InsertString(" = " & Format(yB / 1.254, "###0.00"), False)
            MyRechTxt1.InsertLineString("", False)
            Fg = yB

            MyRechTxt1.InsertString("地基承载力设计值应按下式计算", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("                   f", False)
            WriteDownNote("a", False)
            MyRechTxt1.InsertString(" = m", False)
            WriteDownNote("f", False)
            MyRechTxt1.InsertString(" × f", False)
            WriteDownNote("ak", False)
            MyRechTxt1.InsertLineString("", False)

            ' m_f and f_ak are printed only. No product is formed in code, and the fa shown above
            ' comes from the earlier record.
            Input(nFileNum, yB)
            MyRechTxt1.InsertString("其中  m", False)
            WriteDownNote("f", False)
            MyRechTxt1.InsertString(" —— 脚手架地基承载力调整系数；m", False)
            WriteDownNote("f", False)
            MyRechTxt1.InsertString(" = " & Format(yB, "###0.00"), False)
            MyRechTxt1.InsertLineString("", False)
            Input(nFileNum, yB)
            MyRechTxt1.InsertString("     f", False)
            WriteDownNote("ak", False)
            MyRechTxt1.InsertString(" —— 地基承载力特征值；f", False)
            WriteDownNote("ak", False)
            MyRechTxt1.InsertString(" = " & Format(yB, "###0.00"), False)
            MyRechTxt1.InsertLineString("", False)
            Input(nFileNum, OK)
            ' Pass or fail is decided here by comparing QBZhi with Fg, not by the OK record read
            ' just before.
            If QBZhi <= Fg Then
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                gblnOpt = False
                WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
            End If

            SetDefault(False)
        Else
            MyRechTxt1.InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            MyRechTxt1.InsertLineString("", False)
            ' The standard-value branch compares p_k with f_g directly, with no γu.
            WriteZW_U_D("    p&k& ≤ f&g&", True, False)
            Input(nFileNum, yB)
            ' Only the third of these three values is kept, as the base area. The first two are
            ' read to keep the stream in position.
            Input(nFileNum, yB)
            Input(nFileNum, yB)
            Ag = yB
            ' This is the only bearing pressure computed in this class. Example: (12.00 + 4.05) /
            ' 0.25 = 64.20 kPa. If Ag is 0, the Double division gives Infinity (or NaN when both
            ' loads are also 0), and the comparison below reports failure.
            QBZhi = (NQk + NGk) / Ag
            ' p_k is printed with two decimals, for example 64.20 kPa.
            WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力标准值，p&k& =N&k&/A=" & Format(QBZhi, "###0.00") & " (kPa)", True, False)
            ' The N_k line shows both parts and their sum, for example 12.00 + 4.05 = 16.05 kN.
            WriteZW_U_D("      N&k& —— 上部结构传至基础顶面的轴向力标准值 N&k& = " & Format(NGk, "###0.00") & "+" & Format(NQk, "###0.00") & "=" & Format(NQk + NGk, "###0.00") & "kN", True, False)

            MyRechTxt1.InsertString("      A", False)
            MyRechTxt1.InsertString(" —— 基础底面面积 (m", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString(")；A", False)
            MyRechTxt1.InsertString(" = " & Format(Ag, "###0.00"), False)
            MyRechTxt1.InsertLineString("", False)

            ' f_g is read from the file and kept in Fg for the check. For example, 64.20 ≤ 80.00
            ' passes.
            Input(nFileNum, yB)
            MyRechTxt1.InsertString("     f", False)
            WriteDownNote("g", False)
            MyRechTxt1.InsertString(" —— 地基承载力设计值 (kN/m", False)
            WriteUpNote("2", False)
            MyRechTxt1.InsertString(")；f", False)
            WriteDownNote("g", False)
            MyRechTxt1.InsertString(" = " & Format(yB, "###0.00"), False)
            MyRechTxt1.InsertLineString("", False)

            Fg = yB
            MyRechTxt1.InsertString("地基承载力设计值应按下式计算", False)
            MyRechTxt1.InsertLineString("", False)
            MyRechTxt1.InsertString("                   f", False)
            WriteDownNote("g", False)
            MyRechTxt1.InsertString(" = k", False)
            WriteDownNote("c", False)
            MyRechTxt1.InsertString(" × f", False)
            WriteDownNote("gk", False)
            MyRechTxt1.InsertLineString("", False)

            ' k_c and f_gk are printed only. Their product is not formed in code.
            Input(nFileNum, yB)
            MyRechTxt1.InsertString("其中  k", False)
            WriteDownNote("c", False)
            MyRechTxt1.InsertString(" —— 脚手架地基承载力调整系数；k", False)
            WriteDownNote("c", False)
            MyRechTxt1.InsertString(" = " & Format(yB, "###0.00"), False)
            MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, yB)
            MyRechTxt1.InsertString("     f", False)
            WriteDownNote("gk", False)
            MyRechTxt1.InsertString(" —— 地基承载力特征值；f", False)
            WriteDownNote("gk", False)
            MyRechTxt1.InsertString(" = " & Format(yB, "###0.00"), False)
            MyRechTxt1.InsertLineString("", False)
            Input(nFileNum, OK)
            ' As in the other branch, the verdict comes from the comparison. A pressure exactly
            ' equal to the design value passes.
            If QBZhi <= Fg Then
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)

        End If

        ' This call runs for both codes after the branch, so the report leaves this section in the
        ' default style.
        SetDefault(False)

        MyRechTxt1 = Nothing
    End Sub

End Class
