' Builds the calculation report for a double-row disk-lock steel tube scaffold by reading finished
' values one at a time from CAL_XXXX.DAT in the work folder. It writes them into
' frmTestMyControl.MyRechTxt1 along with fixed explanatory text, formula bitmaps and pass/fail
' verdicts. WriteJiSuanShu writes the title, then Write_Jing_Book opens the file and hands the
' same file number to each section writer in a fixed order, so each one resumes where the previous
' one stopped reading. No result is computed here: every number shown is read, and any failed
' check clears the shared gblnOpt flag that controls the closing sentence.
Partial Public Class Jsj_PanKouSH : Inherits ClsBK


    '*************************************************************************************
    Private NGk As Double           '固定荷载
    Private NQk As Double           '活荷载
    ''' <summary>
    ''' Inserts the formula and diagram bitmaps for every section writer. It is created in New and
    ''' set to Nothing at the end of WriteJiSuanShu.
    ''' </summary>
    Private PowerBmp As InsertBmp   '插入图形
    ''' <summary>
    ''' Used only in WriteBasicValue to turn a tube type code into display text. The second argument
    ''' is 0 for the upright and 1 for each of the three horizontal bar kinds.
    ''' </summary>
    Private yFunc As Jsj_Function   '计算函数
    Private IndexLian As Integer    '连墙件图形类型
    ''' <summary>
    ''' Holds the header's count of extra transverse bars between main nodes. The section writers in
    ''' this class read their own copy of that count from each section record instead.
    ''' </summary>
    Private NumBigPole As Integer   '主结点跨间增加横向水平杆的数量
    '*************************************************************************************
    Sub New()
        ' Both helpers must exist before any section runs. The bar writers call PowerBmp and
        ' WriteBasicValue calls yFunc without testing either for Nothing.
        PowerBmp = New InsertBmp
        yFunc = New Jsj_Function
    End Sub
    '*************************************************************************************
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        'strPath:执行文件夹 strWork:工作文件夹
        Call JSS_Title()                'title
        ' Writes the whole report body. Every verdict inside it can clear gblnOpt before the test
        ' below.
        Call Write_Jing_Book(strPath, strWork)
        '*************************************************************************************
        If gblnOpt = True Then Call WriteW("承插型盘扣式钢管脚手架计算满足要求！", True, True, True)
        ' The bitmap helper is released once the last section has inserted its pictures.
        PowerBmp = Nothing
    End Sub
    '*************************************************************************************
    Private Sub JSS_Title()
        ' Writes the heading, then the version title from strTestVersionBookTitle with the green
        ' style. SetDefault follows so the body starts in the default style.
        With frmTestMyControl.MyRechTxt1
            Call WriteT1("承插型盘扣式钢管脚手架计算书", False)
            Call SetGreen_Color(False)
            Call WriteS_U_D(strTestVersionBookTitle, True, False)
            Call SetDefault(False)
        End With
    End Sub
    'Write******************************************************************************************
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        'strPath:执行文件夹  strWork:工作文件夹
        Dim strFile As String   '计算结果文件
        Dim nFileNum As Integer '文件号码
        '**************************************************************************
        strFile = strWork & "CAL_XXXX.DAT"
        ' FreeFile supplies an unused file number. All section writers then read through this one
        ' handle, so the file is consumed strictly front to back.
        nFileNum = FreeFile()
        ' Input mode requires the file to exist; a missing file raises an error here, after the
        ' title but before any section text.
        FileOpen(nFileNum, strFile, OpenMode.Input)
        '**************************************************************************
        With frmTestMyControl.MyRechTxt1
            '**************************************************************************
            Call WriteBasicValue(nFileNum, strPath)
            '一、横向水平杆的计算**************************************************************
            Call SetHead_2(False)
            ' Every section follows the same pattern: heading style, heading text, default style,
            ' then the writer for its record. The order of these calls must match the order of
            ' records in the file, or every later Input lands on the wrong field.
            .InsertLineString("一、横向水平杆的计算:", False)
            Call SetDefault(False)
            ' Transverse bars come first in the file, so this writer reads the first section
            ' record after the header.
            Call CalSmallPole2(nFileNum, strPath)
            '二、跨间水平杆的计算**************************************************************
            Call SetHead_2(False)
            .InsertLineString("二、跨间水平杆的计算:", False)
            Call SetDefault(False)
            ' The span bar record sits between the transverse and longitudinal bar records, and
            ' its field layout is identical to the transverse bar record.
            Call CalSmallPoleKuan(nFileNum, strPath)
            '三、纵向水平杆的计算**************************************************************
            Call SetHead_2(False)
            .InsertLineString("三、纵向水平杆的计算:", False)
            Call SetDefault(False)
            ' The longitudinal bar record differs from the two before it: it carries concentrated
            ' loads and extra deflection fields, so its read sequence is longer.
            Call CalBigPole2(nFileNum, strPath)
            '四、节点连接盘抗剪承载力的计算**************************************************************
            Call SetHead_2(False)
            .InsertLineString("四、盘扣节点连接盘抗剪承载力的计算:", False)
            Call SetDefault(False)
            ' The node shear record holds only loads and a single verdict flag.
            Call WriteKouJian_FF(nFileNum, strPath)
            '五、脚手架荷载标准值**************************************************************
            Call SetHead_2(False)
            .InsertLineString("五、脚手架荷载标准值:", False)
            Call SetDefault(False)
            ' From here on, the writers keep reading through the same handle, picking up where the
            ' node shear section stopped.
            Call WriteLoad(nFileNum, strPath)
            '六、立杆的稳定性计算**************************************************************
            Call SetHead_2(False)
            .InsertLineString("六、立杆的稳定性计算:", False)
            Call SetDefault(False)
            Call WritePoleStability(nFileNum, strPath)
            '七、最大搭设高度的计算**************************************************************
            Call SetHead_2(False)
            .InsertLineString("七、最大搭设高度的计算:", False)
            Call SetDefault(False)
            Call WriteMaxHigh(nFileNum, strPath)
            '八、连墙件的计算**************************************************************
            Call SetHead_2(False)
            .InsertLineString("八、连墙件的计算:", False)
            Call SetDefault(False)
            Call WriteLianWall(nFileNum, strPath)
            '九、立杆的地基承载力计算**************************************************************
            Call SetHead_2(False)
            .InsertLineString("九、立杆的地基承载力计算:", False)
            Call SetDefault(False)
            ' The foundation section is the last reader; the file is closed right after it
            ' returns.
            Call WriteBaseForce(nFileNum, strPath)
        End With
        '***********************************************************************************
        FileClose(nFileNum)
    End Sub
    'WriteBasicValue***********************************************************************
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        'nFileNum:文件号码  strPath:执行文件夹路径(BMP文件夹上一个文件夹)
        Dim fValue_A As Single          '读入的数值
        Dim fValue_B As Single          '读入的数值
        Dim fValue_C As Single          '读入的数值
        Dim fAll_H_W As Single          '高宽比
        Dim fLength As Single           '长度、间距或荷载
        Dim fAll_Height As Single       '脚手架搭设高度
        '*************************************************************************************
        Dim nType_Opt As Integer        '类型选择
        Dim nBu_BanTyp As Integer       '层数或类型
        Dim nBu_CengNum As Integer      '层数或数量
        Dim strValue As String = ""
        ' The header starts with the project name. It is read only to advance the file position,
        ' and strValue is reused later for tube type text.
        Call Input(nFileNum, strValue)    '工程名称
        ' These two strengths go into shared fields rather than locals. fSteelT_Strength is
        ' printed later in the bending verdict of each bar section.
        Call Input(nFileNum, fSteelT_Str300)
        Call Input(nFileNum, fSteelT_Strength)
        With frmTestMyControl.MyRechTxt1
            '******************************************************************************************
            Call SetHead_2(False)
            ' The list of standards is fixed text and does not depend on anything in the data
            ' file.
            .InsertLineString("依据规范:", False)
            Call SetDefault(False)
            .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            '3.材料特性******************************************************************************************
            Call SetHead_2(False)
            .InsertLineString("计算参数:", False)
            Call SetDefault(False)
            ' The strengths in the sentence below are literal text. Only the reduction factor
            ' comes from the file, printed with two decimals, so 0.9 appears as 0.90.
            Call Input(nFileNum, fValue_A)   '钢管强度折减系数
            '******************************************************************************************
            .InsertString("盘扣式脚手架立杆钢管强度为300N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString("，水平杆钢管强度为205.0 N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString("，钢管强度折减系数取" & Format(fValue_A, "###0.00") & "。", False)
            .InsertLineString("", False)
            .InsertString("双排脚手架", False)
            ' The erection height is printed with one decimal, so 24 appears as 24.0.
            Call Input(nFileNum, fAll_Height)   '脚手架搭设高度
            .InsertString("搭设高度" & Format(fAll_Height, "###0.0") & "米，", False)
            Call Input(nFileNum, fLength)       '总长度
            Call Input(nFileNum, fAll_H_W)      '高宽比
            .InsertLineString("", False)
            ' fLength is reused for four spacings in a row. Each value is printed right after it
            ' is read, so each read must stay paired with its text.
            Call Input(nFileNum, fLength)  '立杆的纵距
            .InsertString("立杆的纵距" & Format(fLength, "###0.00") & "米，", False)
            Call Input(nFileNum, fLength)  '立杆的横距
            .InsertString("立杆的横距" & Format(fLength, "###0.00") & "米，", False)
            Call Input(nFileNum, fLength)  '内排到墙距离
            .InsertString("内排架距离结构" & Format(fLength, "###0.00") & "米，", False)
            Call Input(nFileNum, fLength)  '水平杆的步距
            .InsertLineString("脚手架步距" & Format(fLength, "###0.00") & "米。", False)
            '立杆钢管类型选择
            Call Input(nFileNum, nType_Opt)
            strValue = yFunc.GetSteelTubeType(nType_Opt, 0)
            .InsertLineString("立杆钢管类型选择：" & strValue & ";", False)
            '横向水平杆钢管类型选择
            Call Input(nFileNum, nType_Opt)
            strValue = yFunc.GetSteelTubeType(nType_Opt, 1)
            .InsertLineString("横向水平杆钢管类型选择：" & strValue & ";", False)
            '纵向水平杆钢管类型选择
            Call Input(nFileNum, nType_Opt)
            strValue = yFunc.GetSteelTubeType(nType_Opt, 1)
            .InsertLineString("纵向水平杆钢管类型选择：" & strValue & ";", False)
            '横向跨间水平杆杆钢管类型选择
            Call Input(nFileNum, nType_Opt)
            strValue = yFunc.GetSteelTubeType(nType_Opt, 1)
            .InsertLineString("横向跨间水平杆钢管类型选择：" & strValue & ";", False)
            '连墙件的间距
            Call Input(nFileNum, nType_Opt)
            ' Codes 0 to 3 select the wall tie pattern text. Any other code prints no pattern, but
            ' the two spacings that follow are still read.
            If nType_Opt = 0 Then .InsertString("连墙件采用2步2跨，", False)
            If nType_Opt = 1 Then .InsertString("连墙件采用2步3跨，", False)
            If nType_Opt = 2 Then .InsertString("连墙件采用3步3跨，", False)
            If nType_Opt = 3 Then .InsertString("连墙件采用4步3跨，", False)
            Call Input(nFileNum, fLength)  '竖向间距
            .InsertString("竖向间距" & Format(fLength, "###0.00") & "米，", False)
            Call Input(nFileNum, fLength) '水平间距
            .InsertLineString("水平间距" & Format(fLength, "###0.00") & "米。", False)
            Call Input(nFileNum, fLength)   '施工活荷载标准值
            ' The live load and the working level count are both read before either is printed,
            ' which matches their order in the file.
            Call Input(nFileNum, nBu_BanTyp)   '施工层数
            .InsertString("施工活荷载为" & Format(fLength, "###0.0") & "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertLineString("，同时考虑" & Format(nBu_BanTyp, "#") & "层施工。", False)
            ' Board type, board weight and board layer count arrive in that order. The type is
            ' tested only after all three have been read.
            Call Input(nFileNum, nBu_BanTyp)    '脚手板的类型
            Call Input(nFileNum, fValue_A)   '脚手板自重标准值
            Call Input(nFileNum, nBu_CengNum)   '脚手板铺设的层数
            ' Codes 0, 1 and 2 are named explicitly. Every other code falls into the last branch,
            ' so an unexpected code still prints a board name.
            If nBu_BanTyp = 0 Then
                .InsertString("脚手板采用冲压钢板，", False)
            ElseIf nBu_BanTyp = 1 Then
                .InsertString("脚手板采用竹串片，", False)
            ElseIf nBu_BanTyp = 2 Then
                .InsertString("脚手板采用木板，", False)
            Else
                .InsertString("脚手板采用竹笆片，", False)
            End If
            .InsertString("荷载为" & Format(fValue_A, "###0.00") & "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertLineString("，按照铺设" & Format(nBu_CengNum, "#") & "层计算。", False)
            ' nBu_BanTyp is reused for the railing type with the same four-way mapping as the
            ' boards, followed by the railing weight and the safety net weight.
            Call Input(nFileNum, nBu_BanTyp)    '栏杆的类型
            Call Input(nFileNum, fValue_A)   '栏杆自重标准值
            Call Input(nFileNum, fValue_B)  '安全网重量
            If nBu_BanTyp = 0 Then
                .InsertString("栏杆采用冲压钢板，", False)
            ElseIf nBu_BanTyp = 1 Then
                .InsertString("栏杆采用竹串片，", False)
            ElseIf nBu_BanTyp = 2 Then
                .InsertString("栏杆采用木板，", False)
            Else
                .InsertString("栏杆采用竹笆片，", False)
            End If
            .InsertString("荷载为" & Format(fValue_A, "###0.00") & "kN/m", False)
            ' The safety net load is printed with four decimals, so 0.005 appears as 0.0050.
            .InsertString("，安全网荷载取" & Format(fValue_B, "###0.0000") & "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertLineString("。", False)
            ' This count is the only header value kept after the method returns. Values 0, 1 and 2
            ' get their own wording, and any larger value prints the three-bar wording.
            Call Input(nFileNum, nBu_CengNum)      '主结点跨间增加横向水平杆的数量
            NumBigPole = nBu_CengNum
            If nBu_CengNum = 0 Then
                .InsertString("脚手板下横向水平杆全部在主结点。", False)
            ElseIf nBu_CengNum = 1 Then
                .InsertString("脚手板下主结点跨间增加一根横向水平杆。", False)
            ElseIf nBu_CengNum = 2 Then
                .InsertString("脚手板下主结点跨间增加两根横向水平杆。", False)
            Else
                .InsertString("脚手板下主结点跨间增加三根横向水平杆。", False)
            End If
            .InsertLineString("", False)
            '风荷载
            Call Input(nFileNum, fValue_A)    '基本风压
            Call Input(nFileNum, fValue_B)    '高度变化系数
            Call Input(nFileNum, fValue_C)    '体型系数
            .InsertString("基本风压" & Format(fValue_A, "###0.00") & "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString("，高度变化系数" & Format(fValue_B, "###0.0000"), False)
            .InsertLineString("，体型系数" & Format(fValue_C, "###0.0000") & "。", False)
            '地基
            Call Input(nFileNum, fValue_A)      '地基承载力特征值
            Call Input(nFileNum, fValue_B)      '基础底面扩展面积
            Call Input(nFileNum, fValue_C)      '地基承载力调整系数
            .InsertString("地基承载力特征值" & Format(fValue_A, "###0") & "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString("，基础底面扩展面积" & Format(fValue_B, "###0.000") & "m", False)
            Call WriteUpNote("2", False)
            .InsertLineString("，地基承载力调整系数" & Format(fValue_C, "###0.00") & "。", False)
            '钢管抵抗矩的计算方法
            Call Input(nFileNum, nType_Opt)
            If nType_Opt = 2 Or nType_Opt = 3 Then
                Call Input(nFileNum, nBu_BanTyp)
                Call Input(nFileNum, nBu_CengNum)
                Call Input(nFileNum, fValue_A)
                Call Input(nFileNum, fValue_B)
                Call Input(nFileNum, fValue_C)
            End If
            ' This sentence is written for every code read above.
            Call WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        End With
    End Sub
    'CalBigPole2*********************************************************************************
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        'nFileNum:文件号码  strPath:执行文件夹路径(BMP文件夹上一个文件夹)
        Dim fValue_A As Single          '荷载或计算参数
        Dim fValue_B As Single          '杆件长度
        Dim fValue_C As Single          '层数或弹性模量
        Dim fValue_D As Single          '截面惯性矩
        Dim fValue_R As Single          '计算结果
        '*************************************************************************************
        Dim nNum_Big_PinCi As Integer   '跨间水平杆设置情况
        Dim nMark_JieGuo As Integer     '计算结果的判断
        Dim strValue As String = ""
        ' Each section record opens with the project name, then the count of span bars between
        ' nodes. That count selects the divisors, coefficients and diagrams below.
        Call Input(nFileNum, strValue)    '工程名称
        Call Input(nFileNum, nNum_Big_PinCi)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("纵向水平杆按照三跨连续梁进行强度和挠度计算，", False)
            .InsertString("用跨间水平杆承插盘处的最大反力计算值，", False)
            .InsertLineString("在最不利荷载布置下计算纵向水平杆的最大弯矩和变形。", False)
            Call WriteT3("1.荷载值计算", False)
            '跨间水平杆的自重
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_R)
            .InsertString("跨间水平杆的自重标准值  ", False)
            .InsertString("P", False)
            Call WriteDownNote("1", False)
            .InsertString("=" & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.000"), False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN", False)
            '脚手板的荷载标准值
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_R)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            Call WriteDownNote("2", False)
            .InsertString("=" & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.000") & "×", False)
            .InsertString(Format(fValue_C, "###0.000") & "/", False)
            ' The divisor printed is the count plus one. With one span bar between nodes, the line
            ' shows /2.
            .InsertString(Format(nNum_Big_PinCi + 1, "###0"), False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN", False)
            '活荷载标准值
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_R)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.000") & "×", False)
            .InsertString(Format(fValue_C, "###0.000") & "/", False)
            .InsertString(Format(nNum_Big_PinCi + 1, "###0"), False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN", False)
            '荷载的计算值
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_R)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("P", False)
            .InsertString("=(1.2×" & Format(fValue_A, "###0.000") & "+", False)
            .InsertString("1.2×" & Format(fValue_B, "###0.000") & "+", False)
            .InsertString("1.4×" & Format(fValue_C, "###0.000"), False)
            .InsertLineString(")/2=" & Format(fValue_R, "###0.000") & "kN", False)
            Call WriteSpace(16, False)          '空格
            ' Counts 1, 2 and 3 each select a load diagram. Any other count inserts no picture,
            ' but the caption below is still written.
            If nNum_Big_PinCi = 1 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_A.BMP", 100, 100, True, False)             '插入BMP图形
            ElseIf nNum_Big_PinCi = 2 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_A.BMP", 100, 100, True, False)             '插入BMP图形
            ElseIf nNum_Big_PinCi = 3 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_B.BMP", 100, 100, True, False)             '插入BMP图形
            End If
            Call SetDefault(False)
            Call WriteSpace(24, False)
            .InsertLineString("纵向水平杆计算简图", False)
            '大横杆的强度计算*********************************************************************
            Call WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为大横杆自重均布荷载与荷载的计算值最不利分配的弯矩和", False)
            .InsertLineString("均布荷载最大弯矩计算公式如下:", False)
            Call WriteSpace(16, False)          '空格
            ' The uniform-load moment formula picture is the same for every count; only the
            ' concentrated-load picture below varies with it.
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_4_1.BMP", 100, 100, True, False)   '插入BMP图形
            Call SetDefault(False)
            .InsertLineString("集中荷载最大弯矩计算公式如下:", False)
            Call WriteSpace(16, False)          '空格
            If nNum_Big_PinCi = 1 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_5.BMP", 100, 100, True, False)      '插入BMP图形
            ElseIf nNum_Big_PinCi = 2 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_5.BMP", 100, 100, True, False)      '插入BMP图形
            ElseIf nNum_Big_PinCi = 3 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_7.BMP", 100, 100, True, False)      '插入BMP图形
            End If
            Call SetDefault(False)
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_R)         '最大弯矩
            ' The line shows 0.08×1.2g×l² plus a count-dependent coefficient times P×l: 0.175 for
            ' one span bar, 0.267 for two, 0.417 for three. fValue_B is printed in both terms, so
            ' one span length serves both.
            .InsertString("    M=0.08×(1.2×" & Format(fValue_A, "###0.000") & ")×", False)
            .InsertString(Format(fValue_B, "###0.000"), False)
            Call WriteUpNote("2", False)
            If nNum_Big_PinCi = 1 Then
                .InsertString("+0.175×" & Format(fValue_C, "###0.000") & "×", False)
            ElseIf nNum_Big_PinCi = 2 Then
                .InsertString("+0.267×" & Format(fValue_C, "###0.000") & "×", False)
            ElseIf nNum_Big_PinCi = 3 Then
                .InsertString("+0.417×" & Format(fValue_C, "###0.000") & "×", False)
            End If
            .InsertString(Format(fValue_B, "###0.000"), False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN.m", False)
            ' Stress is moment ×10⁶ over section modulus, converting kN·m to N·mm. M=0.500 and
            ' W=4490.0 would give 111.359 N/mm², but the printed result is the file's value.
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)         '截面抵抗矩
            Call Input(nFileNum, fValue_R)         '计算强度
            .InsertString("σ=" & Format(fValue_A, "###0.000") & "×10", False)
            Call WriteUpNote("6", False)
            .InsertString("/" & Format(fValue_B, "###0.0"), False)
            .InsertString("=" & Format(fValue_R, "###0.000") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertLineString("", False)
            ' A flag of exactly 1 means the check passed. Any other value, 0 included, prints the
            ' failure text and clears gblnOpt for the whole report.
            Call Input(nFileNum, nMark_JieGuo)          '计算的结果
            If nMark_JieGuo = 1 Then
                Call WriteW("纵向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("纵向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            Call SetDefault(False)
            '大横杆的挠度计算*********************************************************************
            Call WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为大横杆自重均布荷载与荷载的计算值最不利分配的挠度和", False)
            .InsertLineString("均布荷载最大挠度计算公式如下:", False)
            Call WriteSpace(4, False)           '空格
            ' The uniform-load deflection picture is shared by all counts, like the moment picture
            ' above.
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_4_2.BMP", 100, 100, True, False)           '插入BMP图形
            Call SetDefault(False)
            .InsertLineString("集中荷载最大挠度计算公式如下:", False)
            Call WriteSpace(4, False)           '空格
            If nNum_Big_PinCi = 1 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_6.BMP", 100, 100, True, False)      '插入BMP图形
            ElseIf nNum_Big_PinCi = 2 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_6.BMP", 100, 100, True, False)      '插入BMP图形
            ElseIf nNum_Big_PinCi = 3 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_8.BMP", 100, 100, True, False)      '插入BMP图形
            End If
            Call SetDefault(False)
            '均布荷载情况下的挠度：
            Call Input(nFileNum, fValue_A)
            ' The elastic modulus is shown as a mantissa followed by ×10 and the exponent 5
            ' written by WriteUpNote, so 2.060 stands for 2.06×10⁵.
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)     '钢管弹性模量
            Call Input(nFileNum, fValue_D)     '钢管截面惯性矩
            Call Input(nFileNum, fValue_R)     '最大挠度
            .InsertLineString("纵向水平杆自重均布荷载引起的最大挠度", False)
            .InsertString("    V", False)
            Call WriteDownNote("1", False)
            .InsertString("=0.677×" & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.00"), False)
            Call WriteUpNote("4", False)
            .InsertString("/(100×" & Format(fValue_C, "###0.000") & "×10", False)
            Call WriteUpNote("5", False)
            .InsertString("×" & Format(fValue_D, "###0.000") & ")", False)
            .InsertLineString("=" & Format(fValue_R, "###0.00") & "mm", False)
            '集中荷载标准值
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_R)
            .InsertString("集中荷载标准值", False)
            .InsertString(" P", False)
            ' The concentrated standard load is the unfactored sum of the three loads, halved. It
            ' mirrors the design value above, without the 1.2 and 1.4 factors.
            .InsertString("=(" & Format(fValue_A, "###0.000") & "+", False)
            .InsertString(Format(fValue_B, "###0.000") & "+", False)
            .InsertString(Format(fValue_C, "###0.000"), False)
            .InsertLineString(")/2=" & Format(fValue_R, "###0.000") & "kN", False)
            '集中荷载最不利分配引起的最大挠度
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)     '钢管弹性模量
            Call Input(nFileNum, fValue_D)     '钢管截面惯性矩
            Call Input(nFileNum, fValue_R)     '最大挠度
            .InsertString("集中荷载标准值最不利分配引起的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("    V", False)
            Call WriteDownNote("2", False)
            ' The deflection coefficients follow the same count: 1.146, 1.883 and 3.029 for one,
            ' two and three span bars, with l cubed rather than to the fourth. Any other count
            ' prints no coefficient.
            If nNum_Big_PinCi = 1 Then
                .InsertString("=1.146×" & Format(fValue_A, "###0.000") & "×", False)
            ElseIf nNum_Big_PinCi = 2 Then
                .InsertString("=1.883×" & Format(fValue_A, "###0.000") & "×", False)
            ElseIf nNum_Big_PinCi = 3 Then
                .InsertString("=3.029×" & Format(fValue_A, "###0.000") & "×", False)
            End If
            .InsertString(Format(fValue_B, "###0.00"), False)
            Call WriteUpNote("3", False)
            .InsertString("/(100×" & Format(fValue_C, "###0.000") & "×10", False)
            Call WriteUpNote("5", False)
            .InsertString("×" & Format(fValue_D, "###0.000") & ")", False)
            .InsertLineString("=" & Format(fValue_R, "###0.00") & "mm", False)
            '最大挠度和**********************************************************************************
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_R)     '最大挠度和
            ' The total line shows only the symbols V₁+V₂ and the summed value read from the file.
            .InsertLineString("最大挠度和", False)
            .InsertString("    V=V", False)
            Call WriteDownNote("1", False)
            .InsertString("+V", False)
            Call WriteDownNote("2", False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "mm", False)
            ' The span length read here appears in the limit text as length/150 and 10 mm. The
            ' flag read next decides the verdict; no comparison is made in this method.
            Call Input(nFileNum, fValue_A)      '杆件长度
            Call Input(nFileNum, nMark_JieGuo)     '计算的结果
            If nMark_JieGuo = 1 Then
                Call WriteW("纵向水平杆的最大挠度小于" & Format(fValue_A, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("纵向水平杆的最大挠度大于" & Format(fValue_A, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
        End With
    End Sub
    'CalSmallPole*********************************************************************************
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        'nFileNum:文件号码  strPath:执行文件夹路径(BMP文件夹上一个文件夹)
        Dim fValue_A As Single          '荷载或计算参数
        Dim fValue_B As Single          '杆件长度
        Dim fValue_C As Single          '荷载或弹性模量
        Dim fValue_D As Single          '截面惯性矩
        Dim fValue_R As Single          '计算结果
        '*************************************************************************************
        Dim nNum_Big_PinCi As Integer   '跨间水平杆设置情况
        Dim nMark_JieGu As Integer      '计算结果的判断
        Dim strValue As String = ""
        ' The record header matches the other bar sections. Here the count only sets the divisor
        ' shown for the board and live loads.
        Call Input(nFileNum, strValue)    '工程名称
        Call Input(nFileNum, nNum_Big_PinCi)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("横向水平杆按照简支梁进行强度和挠度计算，", False)
            .InsertLineString("按照水平杆上面的脚手板和活荷载作为均布荷载计算水平杆的最大弯矩和变形。", False)
            Call WriteT3("1.均布荷载值计算", False)
            ' The self-weight is a single read value, printed per metre with no factors shown.
            Call Input(nFileNum, fValue_R)           '横向水平杆的自重标准值
            .InsertString("横向水平杆的自重标准值  ", False)
            .InsertString("P", False)
            Call WriteDownNote("1", False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN/m", False)
            '脚手板的自重标准值产生的均布荷载：
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_R)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            Call WriteDownNote("2", False)
            ' The load per metre is shown as weight × spacing / (count + 1). With no span bars,
            ' the divisor prints as 1.
            .InsertString("=" & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.000") & "/", False)
            .InsertString(Format(nNum_Big_PinCi + 1, "###0"), False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN/m", False)
            '施工活荷载产生的均布荷载
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_R)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.000") & "/", False)
            .InsertString(Format(nNum_Big_PinCi + 1, "###0"), False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN/m", False)
            '总均布荷载
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_R)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)
            ' Unlike the longitudinal bar, the factored uniform load is not halved. Inputs 0.040,
            ' 0.300 and 1.500 print 1.2×0.040+1.2×0.300+1.4×1.500, and the file's result would be
            ' 2.508.
            .InsertString("=1.2×" & Format(fValue_A, "###0.000") & "+", False)
            .InsertString("1.2×" & Format(fValue_B, "###0.000") & "+", False)
            .InsertString("1.4×" & Format(fValue_C, "###0.000"), False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN/m", False)
            Call WriteSpace(16, False)          '空格
            ' CAL_1_A is the simply supported beam diagram; the span bar section inserts the same
            ' file.
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)           '插入BMP图形
            Call SetDefault(False)
            Call WriteSpace(24, False)
            .InsertLineString("横向水平杆计算简图", False)
            '横杆的强度计算
            '*********************************************
            Call WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            .InsertLineString("计算公式如下:", False)
            Call WriteSpace(4, False)           '空格
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)         '插入BMP图形
            Call SetDefault(False)
            Call Input(nFileNum, fValue_A)         '均布荷载
            Call Input(nFileNum, fValue_B)         '横杆长度
            Call Input(nFileNum, fValue_R)         '最大弯矩
            ' The moment is shown as q×l²/8. With q=2.508 and l=1.050, the line prints
            ' M=2.508×1.050²/8, and a consistent file supplies 0.346.
            .InsertString("    M=" & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.000"), False)
            Call WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN.m", False)
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)         '截面抵抗矩
            Call Input(nFileNum, fValue_R)         '计算强度
            ' The same ×10⁶ conversion as the longitudinal bar turns kN·m over a modulus in mm³
            ' into N/mm².
            .InsertString("    σ=" & Format(fValue_A, "###0.000") & "×10", False)
            Call WriteUpNote("6", False)
            .InsertString("/" & Format(fValue_B, "###0.0"), False)
            .InsertString("=" & Format(fValue_R, "###0.000") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertLineString("", False)
            '抗弯强度设计:
            Call Input(nFileNum, nMark_JieGu)           '计算的结果
            If nMark_JieGu = 1 Then
                Call WriteW("横向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("横向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            '小横杆的挠度计算*******************************************************
            Call WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)
            Call WriteSpace(4, False)           '空格
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)           '插入BMP图形
            Call SetDefault(False)
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_R)     '荷载标准值
            .InsertString("荷载标准值", False)
            .InsertString(" q", False)
            ' Deflection uses the unfactored sum of the three loads, so this q is smaller than the
            ' design q used for the moment.
            .InsertString("=" & Format(fValue_A, "###0.000") & "+", False)
            .InsertString(Format(fValue_B, "###0.000") & "+", False)
            .InsertString(Format(fValue_C, "###0.000"), False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN/m", False)
            '均布荷载情况下的挠度：
            Call Input(nFileNum, fValue_A)            '荷载标准值
            Call Input(nFileNum, fValue_B)            '横杆长度
            Call Input(nFileNum, fValue_C)            '钢管弹性模量
            Call Input(nFileNum, fValue_D)            '钢管截面惯性矩
            Call Input(nFileNum, fValue_R)            '最大挠度
            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            ' The deflection is shown as 5.0×q×l⁴/(384×E×I). Length and inertia print with one
            ' decimal here, so 1050 appears as 1050.0, while E uses two.
            .InsertString("    V=5.0×", False)
            .InsertString(Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.0"), False)
            Call WriteUpNote("4", False)
            .InsertString("/(384×" & Format(fValue_C, "###0.00") & "×10", False)
            Call WriteUpNote("5", False)
            .InsertString("×" & Format(fValue_D, "###0.0") & ")", False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "mm", False)
            Call Input(nFileNum, fValue_A)           '横杆长度
            ' The length read just before this flag only feeds the limit text; the flag alone
            ' chooses between the pass and fail wording.
            Call Input(nFileNum, nMark_JieGu)           '计算的结果
            If nMark_JieGu = 1 Then
                Call WriteW("横向水平杆的最大挠度小于" & Format(fValue_A, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("横向水平杆的最大挠度大于" & Format(fValue_A, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
        End With
    End Sub
    'CalSmallPoleKuan*****************************************************************************
    Private Sub CalSmallPoleKuan(ByVal nFileNum As Integer, ByVal strPath As String)
        'nFileNum:文件号码  strPath:执行文件夹路径(BMP文件夹上一个文件夹)
        Dim fValue_A As Single          '荷载或计算参数
        Dim fValue_B As Single          '杆件长度
        Dim fValue_C As Single          '荷载或弹性模量
        Dim fValue_D As Single          '截面惯性矩
        Dim fValue_R As Single          '计算结果
        '*************************************************************************************
        Dim nNum_Big_PinCi As Integer   '跨间水平杆设置情况
        Dim nMark_JieGuo As Integer     '计算结果的判断
        Dim strValue As String = ""
        ' The record read here has the same header and field order as the transverse bar record,
        ' so the two methods must change together if the file layout changes.
        Call Input(nFileNum, strValue)    '工程名称
        Call Input(nFileNum, nNum_Big_PinCi)
        '跨间水平杆的计算*************************************************************************
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("跨间水平杆按照简支梁进行强度和挠度计算，", False)
            .InsertLineString("按照脚手板和活荷载作为均布荷载计算跨间水平杆的最大弯矩和变形。", False)
            Call WriteT3("1.均布荷载值计算", False)
            ' The span bar self-weight is a single read value per metre, like the transverse
            ' bar's.
            Call Input(nFileNum, fValue_R)          '跨间水平杆的自重标准值
            .InsertString("跨间水平杆的自重标准值  ", False)
            .InsertString("P", False)
            Call WriteDownNote("1", False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN/m", False)
            '脚手板的自重标准值产生的均布荷载：
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_R)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            Call WriteDownNote("2", False)
            .InsertString("=" & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.000") & "/", False)
            ' The divisor is again count plus one. With two span bars between nodes, the board
            ' load line ends with /3.
            .InsertString(Format(nNum_Big_PinCi + 1, "###0"), False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN/m", False)
            '施工活荷载产生的均布荷载
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_R)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.000") & "/", False)
            .InsertString(Format(nNum_Big_PinCi + 1, "###0"), False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN/m", False)
            '总均布荷载
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_R)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)
            ' The factored load is the unhalved 1.2, 1.2 and 1.4 combination, in the same form as
            ' the transverse bar section.
            .InsertString("=1.2×" & Format(fValue_A, "###0.000") & "+", False)
            .InsertString("1.2×" & Format(fValue_B, "###0.000") & "+", False)
            .InsertString("1.4×" & Format(fValue_C, "###0.000"), False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN/m", False)
            Call WriteSpace(16, False)          '空格
            ' This section inserts the same simply supported beam diagram and formula pictures as
            ' the transverse bar section.
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)           '插入BMP图形
            Call SetDefault(False)
            Call WriteSpace(24, False)
            .InsertLineString("跨间水平杆计算简图", False)
            '跨间水平杆的强度计算*********************************************************************
            Call WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            .InsertLineString("计算公式如下:", False)
            Call WriteSpace(4, False)           '空格
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)         '插入BMP图形
            Call SetDefault(False)
            Call Input(nFileNum, fValue_A)         '均布荷载
            Call Input(nFileNum, fValue_B)         '横杆长度
            Call Input(nFileNum, fValue_R)         '最大弯矩
            ' The moment is shown as q×l²/8 from the read load and length; the result after = is
            ' taken from the file.
            .InsertString("    M=" & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.000"), False)
            Call WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN.m", False)
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)         '截面抵抗矩
            Call Input(nFileNum, fValue_R)         '计算强度
            .InsertString("    σ=" & Format(fValue_A, "###0.000") & "×10", False)
            Call WriteUpNote("6", False)
            .InsertString("/" & Format(fValue_B, "###0.0"), False)
            .InsertString("=" & Format(fValue_R, "###0.000") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertLineString("", False)
            '抗弯强度设计:
            Call Input(nFileNum, nMark_JieGuo)          '计算的结果
            If nMark_JieGuo = 1 Then
                Call WriteW("跨间水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("跨间水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            '横杆的挠度计算*******************************************************
            Call WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)
            Call WriteSpace(4, False)           '空格
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)               '插入BMP图形
            Call SetDefault(False)
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_R)     '荷载标准值
            .InsertString("荷载标准值", False)
            .InsertString(" q", False)
            ' The standard load for deflection is the unfactored sum of the three read loads.
            .InsertString("=" & Format(fValue_A, "###0.000") & "+", False)
            .InsertString(Format(fValue_B, "###0.000") & "+", False)
            .InsertString(Format(fValue_C, "###0.000"), False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN/m", False)
            '均布荷载情况下的挠度：
            Call Input(nFileNum, fValue_A)            '荷载标准值
            Call Input(nFileNum, fValue_B)            '横杆长度
            Call Input(nFileNum, fValue_C)            '钢管弹性模量
            Call Input(nFileNum, fValue_D)            '钢管截面惯性矩
            Call Input(nFileNum, fValue_R)            '最大挠度
            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            ' This uses the same 5.0×q×l⁴/(384×E×I) display and formatting as the transverse bar,
            ' so the printed precision matches between the two sections.
            .InsertString("    V=5.0×", False)
            .InsertString(Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.0"), False)
            Call WriteUpNote("4", False)
            .InsertString("/(384×" & Format(fValue_C, "###0.00") & "×10", False)
            Call WriteUpNote("5", False)
            .InsertString("×" & Format(fValue_D, "###0.0") & ")", False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "mm", False)
            '最大挠度
            Call Input(nFileNum, fValue_A)       '横杆长度
            ' This is the last field of the span bar record. The next Input belongs to the
            ' longitudinal bar section's header.
            Call Input(nFileNum, nMark_JieGuo)      '计算的结果
            If nMark_JieGuo = 1 Then
                Call WriteW("跨间水平杆的最大挠度小于" & Format(fValue_A, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("跨间水平杆的最大挠度大于" & Format(fValue_A, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
        End With
    End Sub
    '节点连接盘抗剪承载计算**************************************************
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fValue_A As Single          '荷载或计算参数
        Dim fValue_B As Single          '杆件长度
        Dim fValue_C As Single          '层数
        Dim fValue_R As Single          '计算结果
        Dim nNum_Big_PinCi As Integer   '跨间水平杆设置情况
        Dim nSmal_Count As Integer      '计算结果
        Dim strValue As String = ""
        ' The header matches the bar sections. The count only sets the divisor shown for the board
        ' and live loads.
        Call Input(nFileNum, strValue)
        Call Input(nFileNum, nNum_Big_PinCi)
        With frmTestMyControl.MyRechTxt1
            ' The 40.0 kN capacity and the clause number are fixed text, not values from the file.
            .InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算(规范5.3.4):", False)
            Call WriteSpace(32, False)          '空格
            .InsertString("F", False)
            Call WriteDownNote("R", False)
            .InsertString(" ≤ Q", False)
            Call WriteDownNote("b", False)
            .InsertLineString("", False)
            .InsertString("其中  Q", False)
            Call WriteDownNote("b", False)
            .InsertLineString(" —— 连接盘抗剪承载力设计值,取40.0kN；", False)
            .InsertString("      F", False)
            Call WriteDownNote("R", False)
            .InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；", False)
            Call WriteT3("荷载值计算", False)
            '横杆的自重标准值
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_R)
            .InsertString("横杆的自重标准值    ", False)
            .InsertString("P", False)
            Call WriteDownNote("1", False)
            .InsertString("=" & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.000"), False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN", False)
            '脚手板的荷载标准值
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_R)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            Call WriteDownNote("2", False)
            .InsertString("=" & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.000") & "×", False)
            .InsertString(Format(fValue_C, "###0.000") & "/", False)
            ' With one span bar between nodes, the divisor prints as 2, as in the longitudinal bar
            ' section.
            .InsertString(Format(nNum_Big_PinCi + 1, "###0"), False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN", False)
            '活荷载标准值
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_R)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.000") & "×", False)
            .InsertString(Format(fValue_C, "###0.000") & "/", False)
            .InsertString(Format(nNum_Big_PinCi + 1, "###0"), False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN", False)
            '荷载的计算值
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_R)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("R", False)
            .InsertString("=1.2×" & Format(fValue_A, "###0.000") & "+", False)
            .InsertString("1.2×" & Format(fValue_B, "###0.000") & "+", False)
            .InsertString("1.4×" & Format(fValue_C, "###0.000"), False)
            .InsertLineString("=" & Format(fValue_R, "###0.000") & "kN", False)
            '抗剪承载力计算
            Call Input(nFileNum, nSmal_Count)           '计算的结果
            If nSmal_Count = 1 Then
                Call WriteW("盘扣节点抗剪承载力的设计计算满足要求!", True, True, False)
            Else
                Call WriteW("盘扣节点抗剪承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            Call SetDefault(False)
        End With
    End Sub

End Class
