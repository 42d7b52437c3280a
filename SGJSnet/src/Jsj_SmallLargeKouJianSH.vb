' Builds a Chinese-language calculation report and a list of design advice for a fastener-type
' steel-tube scaffold, reading its numbers from the text file CAL_XXXX.DAT in the work folder.
' Text goes into the shared rich-text control frmTestMyControl.MyRechTxt1. WriteJiSuanShu writes a
' cover page and then calls Write_Jing_Book, which opens the file and runs WriteBasicValue
' followed by the section writers in a fixed order, all on one open handle. Every VB Input call
' takes the next field, so the order of reads must match the file's layout exactly.
' WriteBasicValue also stores values in fields that later sections use. Write_Auto_Check opens the
' same file on its own and reads it as pass/fail flags.
Option Strict Off
Option Explicit On
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Jsj_SmallLargeKouJianSH
    Inherits ClsBK

    Dim NGk, NQk As Double '恒载与活载标准值
    ''' <summary>
    ''' Used only by WriteBasicValue. Both public writers set it to Nothing when they finish, so
    ''' after either one runs, this instance has no PowerBmp left for another report.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Bar layout code set by WriteBasicValue: 0 puts the small cross bars on top of the large
    ''' bars, and any other value puts the large bars on top.
    ''' </summary>
    Dim IndexLian As Integer
    ''' <summary>
    ''' Extra bars between main nodes, set by WriteBasicValue; the report shows 0, 1 or 2 as read,
    ''' and any other value is printed as three.
    ''' </summary>
    Dim NumBigPole As Integer
    Dim ff_Xiehe As Single
    Dim ffW_Xiehe As Single
    ''' <summary>
    ''' Unloading-rope mode read in WriteBasicValue; only 2 or 3 makes that method read and print
    ''' the extra rope block.
    ''' </summary>
    Dim nMark_Xiehe As Integer
    ''' <summary>
    ''' Design strength in N/mm², 205 times the reduction factor from the file; for example, a
    ''' factor of 0.90 gives 184.5.
    ''' </summary>
    Dim m_fStre_Des As Single

    '********************************************************
    '下小上大扣件脚手架程序设计
    '********************************************************

    '输出设计书主函数
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        '输出封面
        JSS_Title()
        '输出计算书
        Write_Jing_Book(strPath, strWork)
        ' The final pass sentence is added only when gblnOpt is set; otherwise the report ends
        ' after the stability section.
        If gblnOpt = True Then WriteW("扣件脚手架计算满足要求！", True, True, True)
        PowerBmp = Nothing
    End Sub

    '输出自动验算信息
    Public Sub WriteCheckAuto(ByVal strPath As String, ByVal strWork As String)
        Write_Auto_Check(strPath, strWork)
        PowerBmp = Nothing
    End Sub

    '输出扣件式脚手架设计书首页
    Private Sub JSS_Title()
        '函数名称：JSS_Title
        '函数功能：输出扣件式脚手架设计书的封面
        '入口参数：无
        '返回参数：无

        WriteT1("下小上大扣件脚手架计算书", False)
        ' Prints the test-version title line in green, and SetDefault then restores the normal
        ' style so later text is not green.
        SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False)
        SetDefault(False)
    End Sub

    '自动验算点的确定
    Public Sub Write_Auto_Check(ByVal strPath As String, ByVal strWork As String)
        Dim i As Integer, j As Integer, k As Integer
        Dim t1, t2 As Integer
        ' The path is built by plain concatenation, so strWork must already end with a directory
        ' separator.
        Dim strConn As String = strWork & "CAL_XXXX.DAT"
        Dim MyRech As MyRechTxt2
        Dim FileNum() As Integer

        ' FreeFile gives an unused file number, which is used here and then closed at the end of
        ' the method.
        k = FreeFile()
        FileOpen(k, strConn, OpenMode.Input)
        MyRech = frmTestMyControl.MyRechTxt1
        WriteT1("扣件钢管脚手架设计专家建议", False)
        SetDefault(False)
        ' The first value says which bar family comes first (1 or 2); it only changes the wording
        ' of the messages for checks 0 to 3.
        Input(k, t1)

        ' j is the number of the next advice item. It starts at 1 and goes up only when a message
        ' is printed, so it stays 1 when no check fails.
        j = 1
        '开始循环验算各点，i为验算点号
        For i = 0 To 10
            'input到第一种破坏形式
            Input(k, t2)
            ' Each pass reads one flag, and 0 means that check failed. With t1 = 1 the first two
            ' checks refer to the large bars; with t1 = 2 they refer to the small bars. A t1 other
            ' than 1 or 2 gives no message for checks 0 to 3. The flags at i = 7 and 8 are read
            ' only to move past them. Example: t1 = 2 with zeros at i = 0 and i = 5 gives item 1
            ' on small-bar strength and item 2 on stability without wind.
            If i = 0 Then
                If t1 = 1 And t2 = 0 Then
                    SetHead_2(False)
                    MyRech.InsertLineString(CStr(j) & ".大横杆强度计算不满足要求,建议减小排距或增加大横杆数量!", False)
                    j = j + 1
                ElseIf t1 = 2 And t2 = 0 Then
                    SetHead_2(False)
                    MyRech.InsertLineString(CStr(j) & ".小横杆强度计算不满足要求,建议减小排距或增加小横杆数量!", False)
                    j = j + 1
                End If
            ElseIf i = 1 Then
                If t1 = 1 And t2 = 0 Then
                    SetHead_2(False)
                    MyRech.InsertLineString(CStr(j) & ".大横杆挠度计算不满足要求,建议减小排距或增加大横杆数量!", False)
                    j = j + 1
                ElseIf t1 = 2 And t2 = 0 Then
                    SetHead_2(False)
                    MyRech.InsertLineString(CStr(j) & ".小横杆挠度计算不满足要求,建议减小排距或增加小横杆数量!", False)
                    j = j + 1
                End If
            ElseIf i = 2 Then
                If t1 = 1 And t2 = 0 Then
                    SetHead_2(False)
                    MyRech.InsertLineString(CStr(j) & ".小横杆强度计算不满足要求,建议减小排距或增加大横杆数量!", False)
                    j = j + 1
                ElseIf t1 = 2 And t2 = 0 Then
                    SetHead_2(False)
                    MyRech.InsertLineString(CStr(j) & ".大横杆强度计算不满足要求,建议减小排距或增加小横杆数量!", False)
                    j = j + 1
                End If
            ElseIf i = 3 Then
                If t1 = 1 And t2 = 0 Then
                    SetHead_2(False)
                    MyRech.InsertLineString(CStr(j) & ".小横杆挠度计算不满足要求,建议减小排距或增加大横杆数量!", False)
                    j = j + 1
                ElseIf t1 = 2 And t2 = 0 Then
                    SetHead_2(False)
                    MyRech.InsertLineString(CStr(j) & ".大横杆挠度计算不满足要求,建议减小排距或增加小横杆数量!", False)
                    j = j + 1
                End If
            ElseIf i = 4 Then
                ' From check 4 on, the message depends only on the flag, not on t1.
                If t2 = 0 Then
                    SetHead_2(False)
                    MyRech.InsertLineString(CStr(j) & ".扣件抗滑力计算不满足要求,建议减小立杆纵向间距!", False)
                    j = j + 1
                End If
            ElseIf i = 5 Then
                If t2 = 0 Then
                    SetHead_2(False)
                    MyRech.InsertLineString(CStr(j) & ".不考虑风荷载时立杆稳定性计算不满足要求,建议减小脚手架步距!", False)
                    j = j + 1
                End If
            ElseIf i = 6 Then
                If t2 = 0 Then
                    SetHead_2(False)
                    MyRech.InsertLineString(CStr(j) & ".考虑风荷载时立杆稳定性计算不满足要求,建议减小脚手架步距!", False)
                    j = j + 1
                End If
            ElseIf i = 9 Then
                If t2 = 0 Then
                    SetHead_2(False)
                    MyRech.InsertLineString(CStr(j) & ".连墙件计算不满足要求,建议减小连墙件跨数或采用其他连墙件方式!", False)
                    j = j + 1
                End If
            ElseIf i = 10 Then
                If t2 = 0 Then
                    SetHead_2(False)
                    MyRech.InsertLineString(CStr(j) & ".地基承载力计算不满足要求,建议增加脚手架下面基础受力面积!", False)
                    j = j + 1
                End If
            End If
        Next

        '判断输出
        If j = 1 Then
            ' Reached only when none of the eleven flags was 0.
            SetHead_2(False)
            MyRech.InsertLineString("设计参数满足要求,可以直接出计算书!", False)
        End If

        SetDefault(False)
        MyRech = Nothing
        ' FileClose takes an array of file numbers; a one-item array closes only the number opened
        ' here.
        ReDim FileNum(0)
        FileNum(0) = k
        FileClose(FileNum)
    End Sub

    '输出扣件式脚手架设计书
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim nReturn As Integer
        Dim strConn As String = strWork & "CAL_XXXX.DAT"
        Dim nFileNum As Integer
        Dim MyRech As MyRechTxt2

        nFileNum = FreeFile()
        ' The file is read from its start, and WriteBasicValue must consume the whole parameter
        ' block before the flag below is read.
        FileOpen(nFileNum, strConn, OpenMode.Input)
        MyRech = frmTestMyControl.MyRechTxt1
        '输出基本参数
        Call WriteBasicValue(nFileNum, strPath)

        ' 1 gives the large-bar-first pair CalBigPole1/CalSmallPole1; any other value gives the
        ' small-bar-first pair CalSmallPole2/CalBigPole2. Section numbering in the report stays
        ' the same either way.
        Input(nFileNum, nReturn)
        If nReturn = 1 Then
            '首先输出大横杆的计算
            SetHead_2(False)
            MyRech.InsertLineString("一、大横杆的计算:", False)
            SetDefault(False)
            Call CalBigPole1(nFileNum, strPath)
            SetHead_2(False)
            MyRech.InsertLineString("二、小横杆的计算:", False)
            SetDefault(False)
            Call CalSmallPole1(nFileNum, strPath)
        Else
            '首先输出小横杆的计算
            SetHead_2(False)
            MyRech.InsertLineString("一、小横杆的计算:", False)
            SetDefault(False)
            Call CalSmallPole2(nFileNum, strPath)
            SetHead_2(False)
            MyRech.InsertLineString("二、大横杆的计算:", False)
            SetDefault(False)

            Call CalBigPole2(nFileNum, strPath)
        End If

        '扣件抗滑力的计算
        SetHead_2(False)
        MyRech.InsertLineString("三、扣件抗滑力的计算:", False)
        SetDefault(False)
        ' Each writer gets the same open handle, so the call order here fixes which part of the
        ' rest of the file reaches each section.
        Call WriteKouJian_FF(nFileNum, strPath)
        '脚手架荷载标准值
        SetHead_2(False)
        MyRech.InsertLineString("四、脚手架荷载标准值:", False)
        SetDefault(False)
        Call WriteLoad(nFileNum, strPath)
        '立杆的稳定性计算
        SetHead_2(False)
        MyRech.InsertLineString("五、立杆的稳定性计算:", False)
        SetDefault(False)
        Call WritePoleStability(nFileNum, strPath)
        MyRech = Nothing
        Dim FileNum(0) As Integer
        FileNum(0) = nFileNum
        FileClose(FileNum)
    End Sub

    '输出基本参数
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fValue1, fValue2, fValue3 As Single
        Dim nK1, nK2, LanGanType As Integer
        Dim strTmp As String = ""
        Dim MyRech As MyRechTxt2

        ' The leading text field is read only to move past it.
        Input(nFileNum, strTmp)
        ' The steel strength goes into fSteelT_Strength, which is not declared in this file; this
        ' method does not print it.
        Input(nFileNum, fSteelT_Strength)
        MyRech = frmTestMyControl.MyRechTxt1
        '输出依据规范
        SetHead_2(False)
        MyRech.InsertLineString("依据规范:", False)
        SetDefault(False)
        MyRech.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
        WriteZWL("《石油化工工程钢脚手架搭设安全技术规范》SH/T3555-2014", True, False)
        MyRech.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
        MyRech.InsertLineString("《钢结构设计标准》GB50017-2017", False)
        MyRech.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
        SetHead_2(False)
        MyRech.InsertLineString("计算参数:", False)
        SetDefault(False)
        Input(nFileNum, fValue1)
        ' Only the reduction factor comes from the file; the 205.0 base is fixed in both the text
        ' and the stored design strength.
        WriteZWL_U_D("钢管强度为205.0 N/mm#2#，钢管强度折减系数取" & Format(fValue1, "###0.00") & "。", True, False)
        m_fStre_Des = 205.0 * fValue1
        ' This value is overwritten at the pipe-type read below, so reading it here only moves to
        ' the next field.
        Input(nFileNum, LanGanType)
        Input(nFileNum, fValue1)
        MyRech.InsertString("架体搭设高度" & Format(fValue1, "###0.00") & "米，", False)
        ' These two values are read but not printed.
        Input(nFileNum, fValue1)
        Input(nFileNum, fValue2)
        MyRech.InsertLineString("", False)
        Input(nFileNum, fValue3)
        MyRech.InsertString("立杆的纵距" & Format(fValue3, "###0.00") & "米，", False)
        Input(nFileNum, fValue3)
        MyRech.InsertString("立杆的横距" & Format(fValue3, "###0.00") & "米，", False)
        ' Of these two reads, only the second is printed, as the step length.
        Input(nFileNum, fValue3)
        Input(nFileNum, fValue3)
        MyRech.InsertLineString("立杆的步距" & Format(fValue3, "###0.00") & "米。", False)
        Input(nFileNum, LanGanType)
        MyRech.InsertString("钢管类型为", False)
        ' PowerBmp inserts its item between the label and the size text.
        PowerBmp.InsertLaDing(strPath, 5, False)
        ' Codes 0 to 19 each print one pipe size; any other code prints no size after the label.
        If LanGanType = 0 Then
            MyRech.InsertString("48×3.5，", False)
        ElseIf LanGanType = 1 Then
            MyRech.InsertString("48×3.25，", False)
        ElseIf LanGanType = 2 Then
            MyRech.InsertString("48×3.2，", False)
        ElseIf LanGanType = 3 Then
            MyRech.InsertString("48×3.0，", False)
        ElseIf LanGanType = 4 Then
            MyRech.InsertString("51×3.0，", False)
        ElseIf LanGanType = 5 Then
            MyRech.InsertString("48×2.9，", False)
        ElseIf LanGanType = 6 Then
            MyRech.InsertString("48×2.8，", False)
        ElseIf LanGanType = 7 Then
            MyRech.InsertString("48.3×3.6，", False)
        ElseIf LanGanType = 8 Then
            MyRech.InsertString("48×2.7，", False)
        ElseIf LanGanType = 9 Then
            MyRech.InsertString("48×2.6，", False)
        ElseIf LanGanType = 10 Then
            MyRech.InsertString("48×2.5，", False)
        ElseIf LanGanType = 11 Then
            MyRech.InsertString("48.3×3.5，", False)
        ElseIf LanGanType = 12 Then
            MyRech.InsertString("48.3×3.25，", False)
        ElseIf LanGanType = 13 Then
            MyRech.InsertString("48.3×3.2，", False)
        ElseIf LanGanType = 14 Then
            MyRech.InsertString("48.3×3.0，", False)
        ElseIf LanGanType = 15 Then
            MyRech.InsertString("48.3×2.9，", False)
        ElseIf LanGanType = 16 Then
            MyRech.InsertString("48.3×2.8，", False)
        ElseIf LanGanType = 17 Then
            MyRech.InsertString("48.3×2.7，", False)
        ElseIf LanGanType = 18 Then
            MyRech.InsertString("48.3×2.6，", False)
        ElseIf LanGanType = 19 Then
            MyRech.InsertString("48.3×2.5，", False)
        End If


        Input(nFileNum, LanGanType)
        ' Codes 0 to 3 pick the tie pattern (steps by spans); any other code prints no pattern,
        ' but the two spacing values are still read.
        If LanGanType = 0 Then
            MyRech.InsertString("塔体连结件采用2步2跨，", False)
        ElseIf LanGanType = 1 Then
            MyRech.InsertString("塔体连结件采用2步3跨，", False)
        ElseIf LanGanType = 2 Then
            MyRech.InsertString("塔体连结件采用3步3跨，", False)
        ElseIf LanGanType = 3 Then
            MyRech.InsertString("塔体连结件采用4步3跨，", False)
        End If
        Input(nFileNum, fValue3)
        MyRech.InsertString("竖向间距" & Format(fValue3, "###0.00") & "米，", False)
        Input(nFileNum, fValue3)
        MyRech.InsertLineString("水平间距" & Format(fValue3, "###0.00") & "米。", False)

        Input(nFileNum, fValue3)
        ' With the "#" format, a layer count of 0 is printed as an empty string.
        Input(nFileNum, nK2)
        MyRech.InsertString("施工活荷载为" & Format(fValue3, "###0.0") & "kN/m", False)
        WriteUpNote("2", False)
        MyRech.InsertLineString("，同时考虑" & Format(nK2, "#") & "层施工。", False)


        Input(nFileNum, nK2)
        Input(nFileNum, fValue2)
        Input(nFileNum, nK1)
        ' Plank codes 0 to 2 name a material, and any other value falls through to bamboo mat; the
        ' railing code below uses the same mapping.
        If nK2 = 0 Then
            MyRech.InsertString("脚手板采用冲压钢板，", False)
        ElseIf nK2 = 1 Then
            MyRech.InsertString("脚手板采用竹串片，", False)
        ElseIf nK2 = 2 Then
            MyRech.InsertString("脚手板采用木板，", False)
        Else
            MyRech.InsertString("脚手板采用竹笆片，", False)
        End If
        MyRech.InsertString("荷载为" & Format(fValue2, "###0.00") & "kN/m", False)
        WriteUpNote("2", False)
        ' The plank layer count is also formatted with "#", so a count of 0 prints nothing.
        MyRech.InsertLineString("，按照铺设" & Format(nK1, "#") & "层计算。", False)

        Input(nFileNum, nK2)
        Input(nFileNum, fValue2)
        ' The third value is the safety-net load, printed with four decimals.
        Input(nFileNum, fValue3)
        If nK2 = 0 Then
            MyRech.InsertString("栏杆采用冲压钢板，", False)
        ElseIf nK2 = 1 Then
            MyRech.InsertString("栏杆采用竹串片，", False)
        ElseIf nK2 = 2 Then
            MyRech.InsertString("栏杆采用木板，", False)
        Else
            MyRech.InsertString("栏杆采用竹笆片，", False)
        End If
        MyRech.InsertString("荷载为" & Format(fValue2, "###0.00") & "kN/m", False)
        MyRech.InsertString("，安全网荷载取" & Format(fValue3, "###0.0000") & "kN/m", False)
        WriteUpNote("2", False)
        MyRech.InsertLineString("。", False)

        '扣件合法点
        Input(nFileNum, nK2)
        Input(nFileNum, nK1)
        ' Both codes are kept in fields as well as printed, so later sections can use the layout
        ' without reading it again.
        IndexLian = nK2
        NumBigPole = nK1
        If nK2 = 0 Then
            If nK1 = 0 Then
                MyRech.InsertString("脚手板下小横杆在大横杆上面，且小横杆全部在主结点。", False)
            ElseIf nK1 = 1 Then
                MyRech.InsertString("脚手板下小横杆在大横杆上面，且主结点间增加一根小横杆。", False)
            ElseIf nK1 = 2 Then
                MyRech.InsertString("脚手板下小横杆在大横杆上面，且主结点间增加两根小横杆。", False)
            Else
                MyRech.InsertString("脚手板下小横杆在大横杆上面，且主结点间增加三根小横杆。", False)
            End If
        Else '大横杆上
            If nK1 = 0 Then
                MyRech.InsertString("脚手板下大横杆在小横杆上面，且大横杆全部在主结点。", False)
            ElseIf nK1 = 1 Then
                MyRech.InsertString("脚手板下大横杆在小横杆上面，且主结点间增加一根大横杆。", False)
            ElseIf nK1 = 2 Then
                MyRech.InsertString("脚手板下大横杆在小横杆上面，且主结点间增加两根大横杆。", False)
            Else
                MyRech.InsertString("脚手板下大横杆在小横杆上面，且主结点间增加三根大横杆。", False)
            End If
        End If
        MyRech.InsertLineString("", False)

        Input(nFileNum, fValue1)
        Input(nFileNum, fValue2)
        Input(nFileNum, fValue3)
        ' Wind parameters are read in a fixed order: basic pressure, height factor, then shape
        ' factor.
        MyRech.InsertString("基本风压" & Format(fValue1, "###0.00") & "kN/m", False)
        WriteUpNote("2", False)
        MyRech.InsertString("，高度变化系数" & Format(fValue2, "###0.0000"), False)
        MyRech.InsertLineString("，体型系数" & Format(fValue3, "###0.0000") & "。", False)
        '地基承载力特征值fak和基础底面扩展面积A0
        Input(nFileNum, fValue1)
        Input(nFileNum, fValue2)
        Input(nFileNum, fValue3)
        ' Bearing capacity is formatted with no decimals, so a value like 120.6 prints as 121.
        MyRech.InsertString("地基承载力特征值" & Format(fValue1, "###0") & "kN/m", False)
        WriteUpNote("2", False)
        MyRech.InsertString("，基础底面扩展面积" & Format(fValue2, "###0.000") & "m", False)
        WriteUpNote("2", False)
        MyRech.InsertLineString("，地基承载力调整系数" & Format(fValue3, "###0.00") & "。", False)
        Input(nFileNum, nK2)
        nMark_Xiehe = nK2
        ' The five rope fields are in the file only for modes 2 and 3. For any other mode they are
        ' skipped, and the next read belongs to the following section.
        If nK2 = 2 Or nK2 = 3 Then
            Input(nFileNum, nK1)
            Input(nFileNum, nK2)
            MyRech.InsertString("卸荷钢丝绳采取", False)
            MyRech.InsertString(Format(nK1, "###0") & "段卸荷，吊点卸荷水平距离", False)
            MyRech.InsertLineString(Format(nK2, "###0") & "倍立杆间距。", False)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            MyRech.InsertString("卸荷钢丝绳的换算系数为", False)
            MyRech.InsertString(Format(fValue1, "###0.00") & "，安全系数K=", False)
            MyRech.InsertString(Format(fValue2, "###0.0") & "，上吊点与下吊点距离", False)
            MyRech.InsertLineString(Format(fValue3, "###0.0") & "m。", False)
        End If

        ' The text states the formulas used for the tube's moment of inertia and section modulus,
        ' from outer diameter D and inner diameter d.
        WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        MyRech = Nothing
    End Sub
End Class
