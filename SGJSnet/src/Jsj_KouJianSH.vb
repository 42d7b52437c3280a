' Builds a calculation report for a double-row, fastener-type steel-tube scaffold around a tower.
' It writes the report into the shared rich text control by reading values one after another from
' CAL_XXXX.DAT in the work folder. WriteJiSuanShu writes the title and then Write_Jing_Book, which
' opens the file. WriteBasicValue reads the leading parameter records, and then one file number is
' passed through a fixed chain of section writers, so each must read exactly its own records in
' file order. WriteCheckAuto instead reads pass/fail flags from the same file name and lists
' suggestions. Fields set while reading parameters stay on the instance for the other methods of
' the class.
Imports TXTextControl
Partial Public Class Jsj_KouJianSH
    Inherits ClsBK
    Dim NGk As Double, NQk As Double
    ''' <summary>
    ''' Created in the constructor and set to Nothing at the end of both public entry points, so
    ''' each report run needs a new instance.
    ''' </summary>
    Dim PowerBmp As InsertBmp
    '2014年1月18日增加一个标记,来判断连墙件是第几排连墙件
    Dim IndexLian As Integer '1代表连墙件在主结点同时竖向间距两个2跨。2代表2步1跨
    ''' <summary>
    ''' Holds how many extra bars sit between main nodes (0 to 3). In the report text, any value
    ''' above 2 is worded like 3.
    ''' </summary>
    Dim NumBigPole As Integer '0代表不增加大横杆 1代表主结点下增加1个,2代表主结点下增加2个,3代表主结点下增加3个
    Dim ff_Xiehe As Single '扣件的抗滑力
    Dim ffW_Xiehe As Single '考虑风荷载时候的扣件抗滑力
    ''' <summary>
    ''' Holds the unloading mode read from the file. Only the values 2 or 3 cause the wire-rope
    ''' records to be read.
    ''' </summary>
    Dim nMark_Xiehe As Integer '记录卸荷方式
    ''' <summary>
    ''' Set to 205 times the strength reduction factor read from the file. For example, a factor of
    ''' 0.90 gives 184.5 N/mm².
    ''' </summary>
    Dim m_fStre_Des As Single '钢管抗拉弯设计值
    Public Sub New()
        PowerBmp = New InsertBmp
    End Sub
    '检查扣件式钢管脚手架
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        Dim strUsageN As String

        JSS_Title() '输出计算书的标头
        Write_Jing_Book(strPath, strWork) '输出完整的计算书
        ' The flag comes from the shared Data store, not from the calculation file. CDbl raises an
        ' error if the stored text is not numeric.
        strUsageN = Data.getdata(Data.FindValue("扣件式是否计算用量", ""))
        If CDbl(strUsageN) = 1 Then
            WriteCalcuLiang(1, app.path())
        End If
        If gblnOpt = True Then
            WriteW("扣件脚手架计算满足要求！", True, True, True)
        End If
        ' Releases the picture helper, so this instance cannot produce another report.
        PowerBmp = Nothing
    End Sub
    '自动检查扣件式钢管脚手架
    Public Sub WriteCheckAuto(ByVal strPath As String, ByVal strWork As String)
        Write_Auto_Check(strPath, strWork) '输出脚手架的检查结果
        PowerBmp = Nothing
    End Sub

#Region "双排扣件式脚手架 计算书的标头"
    ''' <summary>
    ''' Writes the heading, then a version line in green, and then restores the default style so
    ''' that later text is not green.
    ''' </summary>
    Private Sub JSS_Title()

        WriteT1("双排标准扣件脚手架计算书", False)
        SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False)
        SetDefault(False)

    End Sub
#End Region

#Region "自动检查"
    ''' <summary>
    ''' Reads one selector value and then eleven flags from the calculation file. A flag of 0 means
    ''' that check failed, and each failure adds one numbered suggestion. Flags 7 and 8 are read
    ''' only to keep the file position and produce no text.
    ''' </summary>
    Public Sub Write_Auto_Check(ByVal strPath As String, ByVal strWork As String)
        Dim filename As String
        Dim myfile As Integer
        Dim a As Integer, b As Integer, nSSS As Integer, nTTT As Integer
        Dim MyRe As MyRechTxt2
        ' strWork is joined directly to the file name, so it must already end with a path
        ' separator.
        filename = strWork & "CAL_XXXX.DAT"
        myfile = FreeFile()
        FileOpen(myfile, filename, OpenMode.Input)

        ' Writes into the same control instance that the report writers use.
        MyRe = frmTestMyControl.MyRechTxt1

        WriteT1("扣件钢管脚手架设计专家建议", False)
        SetDefault(False)

        '输入参数列表的数据
        Input(myfile, nSSS)
        '输入改动标志的数据
        b = 1
        ' b counts the suggestions written so far, plus one. For example, if the selector is 2 and
        ' flags 0 and 4 are zero, the output is "1.小横杆强度…" followed by "2.扣件抗滑力…".
        For a = 0 To 10
            Input(myfile, nTTT)
            ' Flags 0 to 3 produce text only when the selector is 1 or 2, because the selector
            ' decides which bar the wording names. Any other selector value skips these four flags
            ' silently.
            If a = 0 Then
                If nSSS = 1 And nTTT = 0 Then
                    SetHead_2(False)
                    MyRe.InsertLineString(b & ".大横杆强度计算不满足要求,建议减小排距或增加大横杆数量!", False)
                    b = b + 1
                ElseIf nSSS = 2 And nTTT = 0 Then
                    SetHead_2(False)
                    MyRe.InsertLineString(b & ".小横杆强度计算不满足要求,建议减小排距或增加小横杆数量!", False)
                    b = b + 1
                End If
            ElseIf a = 1 Then
                If nSSS = 1 And nTTT = 0 Then
                    SetHead_2(False)
                    MyRe.InsertLineString(b & ".大横杆挠度计算不满足要求,建议减小排距或增加大横杆数量!", False)
                    b = b + 1
                ElseIf nSSS = 2 And nTTT = 0 Then
                    SetHead_2(False)
                    MyRe.InsertLineString(b & ".小横杆挠度计算不满足要求,建议减小排距或增加小横杆数量!", False)
                    b = b + 1
                End If
            ElseIf a = 2 Then
                If nSSS = 1 And nTTT = 0 Then
                    '小横杆强度有问题
                    SetHead_2(False)
                    MyRe.InsertLineString(b & ".小横杆强度计算不满足要求,建议减小排距或增加大横杆数量!", False)
                    b = b + 1
                ElseIf nSSS = 2 And nTTT = 0 Then
                    '大横杆强度有问题
                    SetHead_2(False)
                    MyRe.InsertLineString(b & ".大横杆强度计算不满足要求,建议减小排距或增加小横杆数量!", False)
                    b = b + 1
                End If
            ElseIf a = 3 Then
                If nSSS = 1 And nTTT = 0 Then
                    SetHead_2(False)
                    MyRe.InsertLineString(b & ".小横杆挠度计算不满足要求,建议减小排距或增加大横杆数量!", False)
                    b = b + 1
                ElseIf nSSS = 2 And nTTT = 0 Then
                    SetHead_2(False)
                    MyRe.InsertLineString(b & ".大横杆挠度计算不满足要求,建议减小排距或增加小横杆数量!", False)
                    b = b + 1
                End If
            ElseIf a = 4 Then
                ' Flags 4, 5, 6, 9 and 10 do not depend on the selector.
                If nTTT = 0 Then
                    SetHead_2(False)
                    MyRe.InsertLineString(b & ".扣件抗滑力计算不满足要求,建议减小立杆纵向间距!", False)
                    b = b + 1
                End If

            ElseIf a = 5 Then
                If nTTT = 0 Then
                    SetHead_2(False)
                    MyRe.InsertLineString(b & ".不考虑风荷载时立杆稳定性计算不满足要求,建议减小脚手架步距!", False)
                    b = b + 1
                End If
            ElseIf a = 6 Then
                If nTTT = 0 Then
                    SetHead_2(False)
                    MyRe.InsertLineString(b & ".考虑风荷载时立杆稳定性计算不满足要求,建议减小脚手架步距!", False)
                    b = b + 1
                End If
            ElseIf a = 9 Then
                If nTTT = 0 Then
                    SetHead_2(False)
                    MyRe.InsertLineString(b & ".连墙件计算不满足要求,建议减小连墙件跨数或采用其他连墙件方式!", False)
                    b = b + 1
                End If
            ElseIf a = 10 Then
                If nTTT = 0 Then
                    SetHead_2(False)
                    MyRe.InsertLineString(b & ".地基承载力计算不满足要求,建议增加脚手架下面基础受力面积!", False)
                    b = b + 1
                End If
            End If
        Next
        ' b is still 1 only if no flag was 0, so the pass message replaces the list.
        If b = 1 Then
            SetHead_2(False)
            MyRe.InsertLineString("设计参数满足要求,可以直接出计算书!", False)
        End If
        SetDefault(False)
        MyRe = Nothing
        FileClose(myfile)
    End Sub
#End Region

#Region "输出JS的JC文件的所有数据"
    ''-----------------------------------------------------------
    '' 将扣件式钢管双排脚手架所有数据写到文件中
    '' 注意：必须和TeeBack_3 中的所有过程相对应 

    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)

        Dim filename As String
        Dim myfile As Integer
        Dim nMark As Integer
        Dim MyRe As MyRechTxt2
        filename = strWork & "CAL_XXXX.DAT"
        myfile = FreeFile()
        ' The file is read sequentially with Input, so each call below continues from where the
        ' previous one stopped.
        FileOpen(myfile, filename, OpenMode.Input)


        MyRe = frmTestMyControl.MyRechTxt1
        '输出基本计算参数的计算
        WriteBasicValue(myfile, strPath)
        '1 大横杆强度的计算
        Input(myfile, nMark)
        ' A mark of 1 writes the big-bar section first, using the variant-1 writers. Any other
        ' value writes the small bar first, using the variant-2 writers. The section numbering in
        ' the headings follows that order.
        If nMark = 1 Then
            SetHead_2(False)
            MyRe.InsertLineString("一、大横杆的计算:", False)
            SetDefault(False)
            CalBigPole1(myfile, strPath)
            SetHead_2(False)
            MyRe.InsertLineString("二、小横杆的计算:", False)
            SetDefault(False)
            CalSmallPole1(myfile, strPath)
        Else
            '先小横杆强度的计算
            SetHead_2(False)
            MyRe.InsertLineString("一、小横杆的计算:", False)
            SetDefault(False)
            CalSmallPole2(myfile, strPath)
            '2 大横杆强度的计算
            SetHead_2(False)
            MyRe.InsertLineString("二、大横杆的计算:", False)
            SetDefault(False)
            CalBigPole2(myfile, strPath)
        End If
        ' Sections three to eight are always written in this fixed order. Swapping two calls would
        ' make each one read the other's records.
        SetHead_2(False)
        MyRe.InsertLineString("三、扣件抗滑力的计算:", False)
        SetDefault(False)
        WriteKouJian_FF(myfile, strPath)
        SetHead_2(False)
        MyRe.InsertLineString("四、脚手架荷载标准值:", False)
        SetDefault(False)
        WriteLoad(myfile, strPath)
        SetHead_2(False)
        MyRe.InsertLineString("五、立杆的稳定性计算:", False)
        SetDefault(False)
        WritePoleStability(myfile, strPath)
        SetHead_2(False)
        MyRe.InsertLineString("六、最大搭设高度的计算:", False)
        SetDefault(False)
        WriteMaxHigh(myfile, strPath)

        SetHead_2(False)
        MyRe.InsertLineString("七、塔体连结件的计算:", False)
        SetDefault(False)
        WriteLianWall(myfile, strPath)

        SetHead_2(False)
        MyRe.InsertLineString("八、立杆的地基承载力计算:", False)
        SetDefault(False)
        WriteBaseForce(myfile, strPath)


        MyRe = Nothing

        ' Closes the file only after the last section has read its records.
        FileClose(myfile)
    End Sub
#End Region


#Region "输出JS JC文件的所有基本数据"
    ''' <summary>
    ''' Reads the header records of the calculation file in a fixed order and writes the "standards"
    ''' and "calculation parameters" part of the report. Some values are only read to advance the
    ''' file position.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim str_ATX1 As String
        Dim dblKKK As Single
        Dim nValue2 As Integer
        Dim dblValue As Single
        Dim dblValue1 As Single
        Dim dblValue2 As Single
        Dim dblValue3 As Single
        Dim dblValue4 As Single
        Dim nValue As Integer
        Dim nnn As Integer
        Dim dblH_ShuangSH As Single
        Dim LL As Single, HH As Single
        Dim MyRe As MyRechTxt2

        '输入一些无需输出的参数
        str_ATX1 = ""
        ' The first three records are read and dropped. dblKKK is read twice, so only the file
        ' position changes.
        Input(nFileNum, str_ATX1)
        Input(nFileNum, dblKKK)
        Input(nFileNum, dblKKK)
        '输入槽钢接长
        Input(nFileNum, fSteelT_Strength)
        '输出以上数据到文件中
        MyRe = frmTestMyControl.MyRechTxt1


        SetHead_2(False)
        MyRe.InsertLineString("依据规范:", False)
        SetDefault(False)
        MyRe.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
        WriteZWL("《石油化工工程钢脚手架搭设安全技术规范》SH/T3555-2014", True, False)

        MyRe.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
        MyRe.InsertLineString("《钢结构设计标准》GB50017-2017", False)
        MyRe.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
        SetHead_2(False)
        MyRe.InsertLineString("计算参数:", False)
        SetDefault(False)
        ''---单体塔板
        HH = Val(Data.getdata(Data.FindValue("扣件式塔体高", "")))
        LL = Val(Data.getdata(Data.FindValue("扣件式塔体直径", "")))

        WriteZWL_U_D("单体塔高" & Format(HH, "###0.00") & "m，单体塔直径" & Format(LL, "###0.00") & "m。", True, False)

        WriteZWL_U_D("塔体操作脚手架采用四边形双排脚手架布置。", True, False)

        Input(nFileNum, dblValue)

        WriteZWL_U_D("钢管强度为205.0 N/mm#2#，钢管强度折减系数取" & Format(dblValue, "###0.00") & "。", True, False)

        ' Sets the design strength that stays on the instance, derived from the reduction factor
        ' printed just above.
        m_fStre_Des = 205.0 * dblValue
        '输入单双排
        Input(nFileNum, nValue2)
        ' A value of 0 prints single-row, and any other value prints double-row.
        If nValue2 = 0 Then
            MyRe.InsertString("单排脚手架，", False)
        Else
            MyRe.InsertString("双排脚手架，", False)
        End If
        Input(nFileNum, dblH_ShuangSH)

        MyRe.InsertString("搭设高度" & Format(dblH_ShuangSH, "###0.0") & "米，", False)


        ' dblValue3 is the height covered by double uprights, and dblValue4 is read only to move
        ' past its record.
        Input(nFileNum, dblValue3)
        Input(nFileNum, dblValue4)
        ' Below 0.5 m counts as single uprights everywhere. Within 0.5 m of the full height counts
        ' as double everywhere. Otherwise the text splits at that height: with a height of 50 and
        ' a value of 20, it prints double below 20.0 m and single above.
        If dblValue3 < 0.5 Then
            MyRe.InsertString("立杆采用单立管。", False)
        Else
            If dblValue3 > dblH_ShuangSH - 5 / 10 Then
                MyRe.InsertString("立杆采用双立管。", False)
            Else
                MyRe.InsertString(Format(dblValue3, "###0.0") & "米以下采用双管立杆，", False)
                MyRe.InsertString(Format(dblValue3, "###0.0") & "米以上采用单管立杆。", False)
            End If
        End If
        MyRe.InsertLineString("", False)
        '输入立杆纵距
        Input(nFileNum, dblValue3)
        MyRe.InsertString("立杆的纵距" & Format(dblValue3, "###0.00") & "米，", False)
        '输入立杆横距
        Input(nFileNum, dblValue3)
        MyRe.InsertString("立杆的横距" & Format(dblValue3, "###0.00") & "米，", False)
        '输入内排架距离结构的距离
        Input(nFileNum, dblValue3)
        MyRe.InsertString("内排架距离结构" & Format(dblValue3, "###0.00") & "米，", False)
        '输入立杆步距
        Input(nFileNum, dblValue3)
        MyRe.InsertLineString("立杆的步距" & Format(dblValue3, "###0.00") & "米。", False)
        '输入钢管类型
        Input(nFileNum, nValue2)
        MyRe.InsertString("钢管类型为", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        If nValue2 = 0 Then
            MyRe.InsertString("48×3.5，", False)
        ElseIf nValue2 = 1 Then
            MyRe.InsertString("48×3.25，", False)
        ElseIf nValue2 = 2 Then
            MyRe.InsertString("48×3.2，", False)
        ElseIf nValue2 = 3 Then
            MyRe.InsertString("48×3.0，", False)
        ElseIf nValue2 = 4 Then
            MyRe.InsertString("51×3.0，", False)
        ElseIf nValue2 = 5 Then
            MyRe.InsertString("48×2.9，", False)
        ElseIf nValue2 = 6 Then
            MyRe.InsertString("48×2.8，", False)
        ElseIf nValue2 = 7 Then
            MyRe.InsertString("48.3×3.6，", False)
        ElseIf nValue2 = 8 Then
            MyRe.InsertString("48×2.7，", False)
        ElseIf nValue2 = 9 Then
            MyRe.InsertString("48×2.6，", False)
        ElseIf nValue2 = 10 Then
            MyRe.InsertString("48×2.5，", False)
        ElseIf nValue2 = 11 Then
            MyRe.InsertString("48.3×3.5，", False)
        ElseIf nValue2 = 12 Then
            MyRe.InsertString("48.3×3.25，", False)
        ElseIf nValue2 = 13 Then
            MyRe.InsertString("48.3×3.2，", False)
        ElseIf nValue2 = 14 Then
            MyRe.InsertString("48.3×3.0，", False)
        ElseIf nValue2 = 15 Then
            MyRe.InsertString("48.3×2.9，", False)
        ElseIf nValue2 = 16 Then
            MyRe.InsertString("48.3×2.8，", False)
        ElseIf nValue2 = 17 Then
            MyRe.InsertString("48.3×2.7，", False)
        ElseIf nValue2 = 18 Then
            MyRe.InsertString("48.3×2.6，", False)
        ElseIf nValue2 = 19 Then
            MyRe.InsertString("48.3×2.5，", False)
        End If

        '输入连墙件的布置方式
        Input(nFileNum, nValue2)
        If nValue2 = 0 Then
            MyRe.InsertString("塔体连结件采用2步2跨，", False)
        ElseIf nValue2 = 1 Then
            MyRe.InsertString("塔体连结件采用2步3跨，", False)
        ElseIf nValue2 = 2 Then
            MyRe.InsertString("塔体连结件采用3步3跨，", False)
        ElseIf nValue2 = 3 Then
            MyRe.InsertString("塔体连结件采用4步3跨，", False)
        End If
        '输出连墙件的垂直间距+水平间距
        Input(nFileNum, dblValue3)
        MyRe.InsertString("竖向间距" & Format(dblValue3, "###0.00") & "米，", False)
        Input(nFileNum, dblValue3)
        MyRe.InsertLineString("水平间距" & Format(dblValue3, "###0.00") & "米。", False)
        '输入施工活荷载
        Input(nFileNum, dblValue3)
        ' nValue is the number of working layers. Format with "#" prints an empty string when the
        ' value is 0.
        Input(nFileNum, nValue)
        MyRe.InsertString("施工活荷载为" & Format(dblValue3, "###0.0") & "kN/m", False)
        WriteUpNote("2", False)
        MyRe.InsertLineString("，同时考虑" & Format(nValue, "#") & "层施工。", False)

        '输入脚手板的荷载
        Input(nFileNum, nValue)
        Input(nFileNum, dblValue)
        Input(nFileNum, nnn)
        If nValue = 0 Then
            MyRe.InsertString("脚手板采用冲压钢板，", False)
        ElseIf nValue = 1 Then
            MyRe.InsertString("脚手板采用竹串片，", False)
        ElseIf nValue = 2 Then
            MyRe.InsertString("脚手板采用木板，", False)
        Else
            MyRe.InsertString("脚手板采用竹笆片，", False)
        End If
        MyRe.InsertString("荷载为" & Format(dblValue, "###0.00") & "kN/m", False)
        WriteUpNote("2", False)
        MyRe.InsertLineString("，按照铺设" & Format(nnn, "#") & "层计算。", False)

        '输入两个栏杆的类型和对应的荷载
        '输入栏杆的类型
        Input(nFileNum, nValue)
        '输入脚手板的正常荷载
        Input(nFileNum, dblValue)
        '输入脚手板的不正常荷载
        Input(nFileNum, dblValue1)
        If nValue = 0 Then
            MyRe.InsertString("栏杆采用冲压钢板，", False)
        ElseIf nValue = 1 Then
            MyRe.InsertString("栏杆采用竹串片，", False)
        ElseIf nValue = 2 Then
            MyRe.InsertString("栏杆采用木板，", False)
        Else
            MyRe.InsertString("栏杆采用竹笆片，", False)
        End If

        MyRe.InsertString("荷载为" & Format(dblValue, "###0.00") & "kN/m", False)

        MyRe.InsertString("，安全网荷载取" & Format(dblValue1, "###0.0000") & "kN/m", False)
        WriteUpNote("2", False)
        MyRe.InsertLineString("。", False)
        '输入脚手板铺设方式
        '输入脚手板和大横杆的方式
        Input(nFileNum, nValue)
        Input(nFileNum, nnn)
        ' Both values are kept in fields so that other methods can use the chosen plank and bar
        ' arrangement.
        IndexLian = nValue
        NumBigPole = nnn
        ' The outer test picks which bar lies on top. The inner test prints how many bars are
        ' added between main nodes.
        If nValue = 0 Then
            If nnn = 0 Then
                MyRe.InsertString("脚手板下小横杆在大横杆上面，且小横杆全部在主结点。", False)
            ElseIf nnn = 1 Then
                MyRe.InsertString("脚手板下小横杆在大横杆上面，且主结点间增加一根小横杆。", False)
            ElseIf nnn = 2 Then
                MyRe.InsertString("脚手板下小横杆在大横杆上面，且主结点间增加两根小横杆。", False)
            Else
                MyRe.InsertString("脚手板下小横杆在大横杆上面，且主结点间增加三根小横杆。", False)
            End If
        Else
            If nnn = 0 Then
                MyRe.InsertString("脚手板下大横杆在小横杆上面，且大横杆全部在主结点。", False)
            ElseIf nnn = 1 Then
                MyRe.InsertString("脚手板下大横杆在小横杆上面，且主结点间增加一根大横杆。", False)
            ElseIf nnn = 2 Then
                MyRe.InsertString("脚手板下大横杆在小横杆上面，且主结点间增加两根大横杆。", False)
            Else
                MyRe.InsertString("脚手板下大横杆在小横杆上面，且主结点间增加三根大横杆。", False)
            End If
        End If

        MyRe.InsertLineString("", False)
        '输入基本风压
        Input(nFileNum, dblValue)
        '输入风压高度变化系数
        Input(nFileNum, dblValue1)
        '输入体型系数
        Input(nFileNum, dblValue2)
        MyRe.InsertString("基本风压" & Format(dblValue, "###0.00") & "kN/m", False)
        WriteUpNote("2", False)
        MyRe.InsertString("，高度变化系数" & Format(dblValue1, "###0.0000"), False)
        MyRe.InsertLineString("，体型系数" & Format(dblValue2, "###0.0000") & "。", False)
        ''输入地基承载力的特征值
        Input(nFileNum, dblValue)
        '输入基础底面扩展面积
        Input(nFileNum, dblValue1)
        '输入地基承载力的调整系数
        Input(nFileNum, dblValue2)
        MyRe.InsertString("地基承载力特征值" & Format(dblValue, "###0") & "kN/m", False)
        WriteUpNote("2", False)
        MyRe.InsertString("，基础底面扩展面积" & Format(dblValue1, "###0.000") & "m", False)
        WriteUpNote("2", False)
        MyRe.InsertLineString("，地基承载力调整系数" & Format(dblValue2, "###0.00") & "。", False)


        ' The file holds five more records only when the unloading mode is 2 or 3. For other modes
        ' they are not read, so the next section's reads start right after this value.
        Input(nFileNum, nValue2)
        nMark_Xiehe = nValue2
        If nValue2 = 2 Or nValue2 = 3 Then
            '卸荷
            Input(nFileNum, nValue)
            Input(nFileNum, nnn)
            MyRe.InsertString("卸荷钢丝绳采取", False)
            MyRe.InsertString(Format(nValue, "###0") & "段卸荷，吊点卸荷水平距离", False)
            MyRe.InsertLineString(Format(nnn, "###0") & "倍立杆间距。", False)

            ' Reads, in this order, the wire-rope conversion factor, the safety factor K and the
            ' distance between the upper and lower hanging points.
            Input(nFileNum, dblValue)
            Input(nFileNum, dblValue1)
            Input(nFileNum, dblValue2)
            MyRe.InsertString("卸荷钢丝绳的换算系数为", False)
            MyRe.InsertString(Format(dblValue, "###0.00") & "，安全系数K=", False)
            MyRe.InsertString(Format(dblValue1, "###0.0") & "，上吊点与下吊点距离", False)
            MyRe.InsertLineString(Format(dblValue2, "###0.0") & "m。", False)
        End If
        ' Closes the parameter list with the formula text for the tube's moment of inertia and
        ' section modulus.
        WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        MyRe = Nothing
    End Sub
#End Region


End Class
