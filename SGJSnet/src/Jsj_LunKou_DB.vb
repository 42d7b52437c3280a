''' <summary>
''' Builds the calculation report for a slotted-clip steel-tube scaffold. It reads precomputed
''' numbers from the text data file CAL_XXXX.DAT in the work folder, prints them as formulas, and
''' inserts explanatory images from the BMP folder under strPath. WriteJiSuanShu writes the title
''' and then calls Write_Jing_Book, which opens the file and runs the section writers in a fixed
''' order. Each section writer takes its values from the file strictly in sequence, so the order of
''' Input calls must match the file layout record for record. Any failed check clears the shared
''' flag gblnOpt, which decides whether the closing pass sentence is written.
''' </summary>
Public Class Jsj_LunKou_DB
    Inherits ClsBK

    ''' <summary>
    ''' Image inserter shared by every section writer for its formula and diagram pictures.
    ''' WriteJiSuanShu sets it to Nothing at the end, so an instance produces one report through
    ''' that entry point.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    Private yFunc As New Jsj_Function

    '恒载标准值和活载标准值，这两个值要保存起来，立杆底部轴力计算时要用到。
    Private NGk As Double, NQk As Double
    '计算网络索引，用于判断是否可能为整根钢管，用于连续钢管的计算。。
    Private IndexLian As Integer

    '计算整根杆件的同时，要计算每段杆件的数量。
    Private NumBigPole As Integer

    ''' <summary>
    ''' 写计算书，取合适的文件名，打开文件，调用其他函数
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)

        ' The title block must come first because every later writer appends to the same rich-text
        ' control.
        Call JSS_Title()
        '调用计算过程，写计算书
        Call Write_Jing_Book(strPath, strWork)

        ' Each failing check in the section writers sets gblnOpt to False, and none of them sets
        ' it to True. The overall pass sentence therefore appears only if the flag was True on
        ' entry and no section reported a failure.
        If (gblnOpt = True) Then
            Call WriteW("建筑施工落地式钢管脚手架计算满足要求！", True, True, True)
        End If
        ' Releases the image inserter once the report is finished; any later section call on this
        ' instance would find it empty.
        PowerBmp = Nothing
    End Sub

    Private Sub JSS_Title()

        With frmTestMyControl.MyRechTxt1

            ' Main heading of the report, written before the green version line.
            WriteT1("建筑施工插卡型钢管脚手架计算书", False)

            SetGreen_Color(False)
            WriteS_U_D(strTestVersionBookTitle, True, False)
            SetDefault(False)

        End With
    End Sub

    ''' <summary>
    '''  落地式插卡型时的计算公式
    ''' </summary>
    ''' <param name="strPath"></param>
    ''' <remarks></remarks>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim nFileNum As Int32
        Dim strKou As String
        ' The file name is joined by plain concatenation, so strWork must already end with a path
        ' separator or the file will not be found.
        strKou = strWork + "CAL_XXXX.DAT"
        ' FreeFile returns a file number that is not in use, so this report does not collide with
        ' other files open through the VB file functions.
        nFileNum = FreeFile()
        ' Opened for sequential reading. In Input mode a missing file raises an error before
        ' anything is written to the body.
        FileOpen(nFileNum, strKou, OpenMode.Input)

        ' The sections follow the order of their blocks in the data file: basic values, transverse
        ' bar, longitudinal bar, joint shear, loads, pole stability, wall ties, foundation.
        ' Reordering these calls would make every later Input read the wrong record.
        With frmTestMyControl.MyRechTxt1

            ' Each section heading uses the same sequence: heading style, heading text, then
            ' default style, so the section body is written in normal text.
            Call SetHead_2(False)
            .InsertLineString("一、规范依据及计算参数:", False)
            Call SetDefault(False)
            '             1.1  基本计算值读入************************************************2008.6.20 ************************************************
            Call WriteBasicValue(nFileNum, strPath)

            Call SetHead_2(False)
            .InsertLineString("二、横向水平杆的计算:", False)
            Call SetDefault(False)
            '             1.2  小横杆************************************************2008.6.20 ************************************************
            Call CalSmallPole2(nFileNum, strPath)

            Call SetHead_2(False)
            .InsertLineString("三、纵向水平杆的计算:", False)
            Call SetDefault(False)
            '             1.3  大横杆************************************************2008.6.20 ************************************************
            Call CalBigPole2(nFileNum, strPath)

            Call SetHead_2(False)
            .InsertLineString("四、插卡型节点抗剪承载力的计算:", False)
            Call SetDefault(False)
            '             1.4  大横杆与立杆 连接的抗滑承载力计算************************************** 2008.6.20  ************************************************
            Call WriteKouJian_FF(nFileNum, strPath)

            '             2  荷载值计算************************************************2008.6.20  ************************************************
            Call SetHead_2(False)
            .InsertLineString("五、脚手架荷载标准值:", False)
            Call SetDefault(False)
            ' Besides printing, this stores the dead- and live-load totals in NGk and NQk.
            Call WriteLoad(nFileNum, strPath)

            '             3  立杆的稳定性计算************************************************2008.6.20  ************************************************
            Call SetHead_2(False)
            .InsertLineString("六、立杆的稳定性计算:", False)
            Call SetDefault(False)

            ' When this returns True, the stability, wall-tie and foundation sections are not
            ' written. Their records stay unread, but the file is still closed afterwards, so
            ' nothing depends on reading them.
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = True Then

            Else
            ' Only reached when the account test returns False. The three sections below must stay
            ' together and in this order, matching the tail of the data file.
            Call WritePoleStability(nFileNum, strPath)

            '             4  连墙件(撑)计算************************************************2008.6.20  ************************************************
            Call SetHead_2(False)
            .InsertLineString("七、连墙件的计算:", False)
            Call SetDefault(False)
            ' Depends on WritePoleStability having consumed its whole block, including the
            ' optional wind-case records.
            Call WriteLianWall(nFileNum, strPath)


            '             5  立杆地基承载力计算************************************************2008.6.20  ************************************************
            Call SetHead_2(False)
            .InsertLineString("八、立杆的地基承载力计算:", False)
            Call SetDefault(False)
            ' Last block of the file. Its verdict is computed here from two of the values it
            ' reads.
            Call WriteBaseForce(nFileNum, strPath)

            End If
        End With

        '依次关闭摸板文件和资料文件 2008年5月18日
        FileClose(nFileNum)
    End Sub

    '1**************************************基本计算值****************************************_A20080618

    ''' <summary>
    '''  读入基本计算值************************************************ A20080618 2008.6.20
    ''' </summary>
    ''' <param name="nFileNum"></param>
    ''' <param name="strPath"></param>
    ''' <remarks></remarks>
    Private Sub WriteBasicValue(ByVal nFileNum As Int32, ByVal strPath As String)
        ' Receives the block header record, which is read only to move past it and is never
        ' printed.
        Dim ReadText As String = ""
        Dim Myml, myWL As Single, Hg As Single, Pg As Single, MyN As Single
        Dim MyLG As Single, H As Single, n1 As Int32, n2 As Int32, n3 As Integer
        ' Each section begins by reading one header record like this before its numbers.
        Input(nFileNum, ReadText)

        ' These four records are kept in globals: nMark_GuiFan, the importance factor printed as
        ' γ0 in later stress formulas, the pole steel strength, and the horizontal-bar steel
        ' strength used in the pass and fail messages.
        Input(nFileNum, nMark_GuiFan)
        Input(nFileNum, gfImp_XiShu)
        Input(nFileNum, fSteelT_Str300)
        Input(nFileNum, fSteelT_Strength)
        ' The load factors are fixed here rather than read, so the file holds no records for them.
        ' Later sections print them next to values read from the file, and those values must have
        ' been computed with the same factors.
        gfDeadL_XiShu = 1.3
        gfLiveL_XiShu = 1.5

        With frmTestMyControl.MyRechTxt1
        '                    1.基本计算参数及规范依据************************************************2008.6.20  ************************************************
        Call SetHead_2(False)
        WriteZWL_U_D("依据规范:", True, False)
        Call SetDefault(False)
        ' The standard list is fixed text and consumes no records.
        WriteZWL_U_D("《建筑施工插卡型钢管脚手架安全技术规程》T/CCES 37-2022", True, False)
        WriteZWL_U_D("《施工脚手架通用规范》GB55023-2022", True, False)
        WriteZWL_U_D("《建筑结构可靠性设计统一标准》GB50068-2018", True, False)
        WriteZWL_U_D("《建筑施工脚手架安全技术统一标准》GB51210-2016", True, False)
        WriteZWL_U_D("《建筑结构荷载规范》GB50009-2012", True, False)
        WriteZWL_U_D("《钢结构设计标准》GB50017-2017", True, False)
        WriteZWL_U_D("《混凝土结构设计规范》GB50010-2010", True, False)
        WriteZWL_U_D("《建筑地基基础设计规范》GB50007-2011", True, False)

        Call SetHead_2(False)
        WriteZWL_U_D("计算参数:", True, False)
        Call SetDefault(False)

        WriteSpace(32, False)
        ' The image paths are relative to strPath, so strPath must end with a separator like
        ' strWork.
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-JSJ-1.bmp", 100, 100, True, False)
        Call SetDefault(False)
        WriteZWL_U_D("                  图  插卡型脚手架示意图", True, False)

        WriteSpace(32, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-JSJ-3.jpg", 100, 100, True, False)
        Call SetDefault(False)
        WriteZWL_U_D("                  图  插卡型脚手架构件图", True, False)

        WriteSpace(32, False)
        ' Tube sizes and materials come from FindValue lookups, not from the data file, so these
        ' lines consume no records.
        WriteZW_U_D("立杆钢管选择：φ" & getdata(FindValue("BJLKJ立杆钢管直径", "")) & "×" & getdata(FindValue("BJLKJ立杆钢管壁厚", "")) & "mm,", False, False)
        WriteZWL_U_D("立杆钢管材质选用" & getdata(FindValue("BJLKJ立杆钢管材质数值", "")) & "，", True, False)

        WriteZW_U_D("水平杆钢管选择：φ" & getdata(FindValue("BJLKJ水平杆钢管直径", "")) & "×" & getdata(FindValue("BJLKJ水平杆钢管壁厚", "")) & "mm,", False, False)
        WriteZWL_U_D("水平杆钢管材质选用" & getdata(FindValue("BJLKJ水平杆钢管材质数值", "")) & "。", True, False)

        ' First numeric record after the four globals. It is printed only as the strength
        ' reduction factor.
        Input(nFileNum, Pg)
        WriteZWL_U_D("Q355钢管强度为300N/mm#2#，Q235钢管强度为205.0 N/mm#2#；", True, False)
        WriteZWL_U_D("结构重要性系数取" & getdata(FindValue("BJLKJ结构重要性系数", "")) & "；", True, False)
        WriteZWL_U_D("钢管强度折减系数取" & Format(Pg, "###0.00") & "；", True, False)


        WriteZWL_U_D("", True, False)
        WriteZWL_U_D("考虑脚手架重复使用和折旧情况：", True, False)
        WriteZW_U_D("立杆钢管强度设计值取" & Format(fSteelT_Str300, "###0.0") & "N/mm#2#，", False, False)
        WriteZWL_U_D("水平钢管强度设计值取" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#。", True, False)

        ' Height, longitudinal spacing, transverse spacing, distance to structure and step follow
        ' in this order. MyLG is reused for four successive values that are only printed.
        Input(nFileNum, H)
        WriteZWL_U_D("双排脚手架搭设高度" & Format(H, "###0.0") & "m；", True, False)

        Input(nFileNum, MyLG)
        WriteZW_U_D("立杆的纵距" & Format(MyLG, "###0.00") & "m，", False, False)

        Input(nFileNum, MyLG)
        WriteZWL_U_D("立杆的横距" & Format(MyLG, "###0.00") & "m，", True, False)

        Input(nFileNum, MyLG)
        WriteZW_U_D("内排架距离结构" & Format(MyLG, "###0.00") & "m，", False, False)

        Input(nFileNum, MyLG)
        WriteZWL_U_D("脚手架步距" & Format(MyLG, "###0.00") & "m。", True, False)

        ' This record is read to keep the file position aligned; the wall-tie arrangement text
        ' comes from the FindValue lookup instead.
        Input(nFileNum, n1)
        WriteZW_U_D("连墙件采用" & getdata(FindValue("BJLKJ连墙件布置s", "")) & ",", False, False)
        Input(nFileNum, MyLG)
        WriteZW_U_D("竖向间距" & Format(MyLG, "###0.00") & "m，", False, False)

        Input(nFileNum, MyLG)
        WriteZWL_U_D("水平间距" & Format(MyLG, "###0.00") & "m。", True, False)

        ' The live load and the number of working levels come as consecutive records. Format with
        ' the pattern "#" prints an empty string when the level count is 0.
        Input(nFileNum, Myml)
        Input(nFileNum, n3)
        WriteZW_U_D("施工活荷载为" & Format(Myml, "###0.0") & "kN/m#2#", False, False)
        WriteZWL_U_D("，同时考虑" & Format(n3, "#") & "层施工。", True, False)


        ' The board type code is read before its load and layer count. Codes 0, 1 and 2 select
        ' named materials, and any other value, including negative ones, falls into the last
        ' branch.
        Input(nFileNum, n2)
        Input(nFileNum, Pg)
        Input(nFileNum, n3)
        If (n2 = 0) Then
            WriteZW_U_D("脚手板采用冲压钢板，", False, False)
        ElseIf (n2 = 1) Then
            WriteZW_U_D("脚手板采用竹串片，", False, False)
        ElseIf (n2 = 2) Then
            WriteZW_U_D("脚手板采用木板，", False, False)
        Else
            WriteZW_U_D("脚手板采用竹笆片，", False, False)
        End If
        ' The layer count uses the "#" pattern, so 0 layers prints as an empty field.
        WriteZWL_U_D("荷载为" & Format(Pg, "###0.00") & "kN/m#2#，按照铺设" & Format(n3, "#") & "层计算。", True, False)

        ' Railing block: type code, load per metre and safety-net load per square metre, with the
        ' same code mapping as the boards.
        Input(nFileNum, n2)
        Input(nFileNum, Pg)
        Input(nFileNum, Hg)
        If (n2 = 0) Then
            WriteZW_U_D("栏杆采用冲压钢板，", False, False)
        ElseIf (n2 = 1) Then
            WriteZW_U_D("栏杆采用竹串片，", False, False)
        ElseIf (n2 = 2) Then
            WriteZW_U_D("栏杆采用木板，", False, False)
        Else
            WriteZW_U_D("栏杆采用竹笆片，", False, False)
        End If
        WriteZW_U_D("荷载为" & Format(Pg, "###0.00") & "kN/m", False, False)
        WriteZWL_U_D("，安全网荷载取" & Format(Hg, "###0.0000") & "kN/m#2#。", True, False)

        ' Wind block: basic pressure, height coefficient and shape coefficient, three records
        ' printed on one line.
        Input(nFileNum, Myml)
        Input(nFileNum, myWL)
        Input(nFileNum, MyN)
        WriteZW_U_D("基本风压" & Format(Myml, "###0.00") & _
              "kN/m#2#，高度变化系数" & Format(myWL, "###0.0000"), False, False)
        WriteZWL_U_D("，体型系数" & Format(MyN, "###0.0000") & "。", True, False)

        ' Foundation block: bearing capacity value, base area and adjustment factor.
        ' WriteBaseForce reads its own copies of the foundation values later in the file.
        Input(nFileNum, Myml)
        Input(nFileNum, myWL)
        Input(nFileNum, MyN)
        WriteZW_U_D("地基承载力特征值" & Format(Myml, "###0") & "kN/m#2#", False, False)
        WriteZW_U_D("，基础底面扩展面积" & Format(myWL, "###0.000") & "m#2#", False, False)
        WriteZWL_U_D("，地基承载力调整系数" & Format(MyN, "###0.00") & "。", True, False)

        ' Fixed formula text. Both expressions use outer diameter D and inner diameter d of the
        ' tube.
        WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        End With
    End Sub


    ''' <summary>
    ''' Longitudinal bar check as a simply supported beam. The file supplies every result already
    ''' computed, and this routine only lays out the formula, then reports pass or fail from flag
    ''' records where 1 means pass.
    ''' </summary>
    Private Sub CalBigPole2(ByVal nFileNum As Int32, ByVal strPath As String)
        Dim ReadText As String = ""
        Dim Myml, myWL, MyN, Hg, nlJg As Single
        Dim Ward As Int32
        Input(nFileNum, ReadText)
        With frmTestMyControl.MyRechTxt1
            WriteZWL_U_D("纵向水平杆按照简支梁进行强度和挠度计算。", True, False)
            WriteT3("1.均布荷载值计算", False)
            ' Self-weight per metre, then three-record groups of two factors and their product for
            ' board load and live load.
            Input(nFileNum, Hg)
            WriteZWL_U_D("纵向水平杆的自重标准值  P&1&=" & Format(Hg, "###0.000") & "kN/m", True, False)

            Input(nFileNum, MyN)
            Input(nFileNum, nlJg)
            Input(nFileNum, Hg)
            WriteZWL_U_D("脚手板的荷载标准值  P&2&=" & Format(MyN, "###0.000") & _
                         "×" & Format(nlJg, "###0.000") & "=" & Format(Hg, "###0.000") & "kN/m", True, False)

            Input(nFileNum, MyN)
            Input(nFileNum, nlJg)
            Input(nFileNum, Hg)
            WriteZWL_U_D("      活荷载标准值  Q=" & Format(MyN, "###0.000") & _
                         "×" & Format(nlJg, "###0.000") & "=" & Format(Hg, "###0.000") & "kN/m", True, False)

            ' Four records: self-weight, board load, live load and the design value. Printed as q
            ' = 1.3×P1 + 1.3×P2 + 1.5×Q; for example 1.3×0.040 + 1.3×0.105 + 1.5×0.900 = 1.539
            ' kN/m.
            Input(nFileNum, MyN)
            Input(nFileNum, nlJg)
            Input(nFileNum, Myml)
            Input(nFileNum, Hg)

            WriteZW_U_D("      荷载设计值  q", False, False)
            WriteZW_U_D("=" & Format(gfDeadL_XiShu, "###0.00") & _
                        "×" & Format(MyN, "###0.000") & "+", False, False)
            WriteZW_U_D("" & Format(gfDeadL_XiShu, "###0.00") & _
                        "×" & Format(nlJg, "###0.000") & "+", False, False)
            WriteZW_U_D("" & Format(gfLiveL_XiShu, "###0.00") & _
                        "×" & Format(Myml, "###0.000"), False, False)
            WriteZWL_U_D("=" & Format(Hg, "###0.000") & "kN/m", True, False)

            WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(24, False)
            WriteZWL_U_D("纵向水平杆计算简图", True, False)

            WriteT3("2.抗弯强度计算", False)
            WriteZWL_U_D("最大弯矩考虑为简支梁均布荷载作用下的弯矩", True, False)
            WriteZWL_U_D("均布荷载最大弯矩计算公式如下:", True, False)
            WriteSpace(4, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            Call SetDefault(False)

            ' Records q, span and M, printed as M = q·l²/8; with q = 1.539 kN/m and l = 0.9 m this
            ' gives 1.539×0.81/8 = 0.156 kN·m.
            Input(nFileNum, MyN)
            Input(nFileNum, nlJg)
            Input(nFileNum, Hg)
            WriteZW_U_D("    M=" & Format(MyN, "###0.000") & "×" & Format(nlJg, "###0.000") & "#2#/8", False, False)
            WriteZWL_U_D("=" & Format(Hg, "###0.000") & "kN.m", True, False)

            ' Records M, W and σ. The ×10⁶ turns kN·m into N·mm, so W is in mm³; with γ0 = 1.0, M
            ' = 0.156 and W = 4490 the stress is about 34.7 N/mm².
            Input(nFileNum, MyN)
            Input(nFileNum, nlJg)
            Input(nFileNum, Hg)
            WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(MyN, "###0.000") & "×10#6#/" & Format(nlJg, "###0.0"), False, False)
            WriteZWL_U_D("=" & Format(Hg, "###0.000") & "N/mm#2#", True, False)

            ' Any flag value other than 1 is treated as failure and clears gblnOpt.
            Input(nFileNum, Ward)
            If (Ward = 1) Then
                WriteW("纵向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If


            WriteZWL_U_D("", True, False)
            WriteT3("3.挠度计算", False)
            WriteZWL_U_D("最大挠度考虑为简支梁均布荷载作用下的挠度", True, False)
            WriteZWL_U_D("计算公式如下:", True, False)
            WriteSpace(4, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
            Call SetDefault(False)

            ' For the deflection load this bar's formula takes the first value plus half of the
            ' sum of the other two. This differs from the transverse bar, where the three values
            ' are simply added.
            Input(nFileNum, MyN)
            Input(nFileNum, nlJg)
            Input(nFileNum, Myml)
            Input(nFileNum, Hg)
            WriteZW_U_D("荷载标准值 q=" & Format(MyN, "###0.000") & "+(" & Format(nlJg, "###0.000") & "+" & Format(Myml, "###0.000"), False, False)
            WriteZWL_U_D(")/2 = " & Format(Hg, "###0.000") & "kN/m", True, False)

            Input(nFileNum, MyN)
            Input(nFileNum, nlJg)
            Input(nFileNum, Myml)
            Input(nFileNum, myWL)
            Input(nFileNum, Hg)
            WriteZWL_U_D("简支梁均布荷载作用下的最大挠度", True, False)
            WriteZW_U_D("    V=5.0×" & Format(MyN, "###0.000") & "×" & _
                        Format(nlJg, "###0.0"), False, False)
            WriteZW_U_D("#4#/(384×" & Format(Myml, "###0.00") & "×10#5#×" & _
                        Format(myWL, "###0.0") & ")", False, False)
            WriteZWL_U_D("=" & Format(Hg, "###0.000") & "mm", True, False)

            ' Span record used only in the message, with the limit stated as span/150 and 10 mm;
            ' for a 1500 mm span, 1500/150 = 10 mm.
            Input(nFileNum, MyN)
            Input(nFileNum, Ward)
            If (Ward = 1) Then
                WriteW("纵向水平杆的最大挠度小于" & Format(MyN, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向水平杆的最大挠度大于" & Format(MyN, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
        End With
    End Sub

    ''' <summary>
    ''' Transverse bar check with the same structure and record grouping as CalBigPole2, using [Of]
    ''' for the middle factor and Ward for the moment of inertia. It runs before CalBigPole2 because
    ''' its block comes first in the file.
    ''' </summary>
    Private Sub CalSmallPole2(ByVal nFileNum As Int32, ByVal strPath As String)

        Dim ReadText As String = ""
        Dim Pg, Pg3, [Of], Hg, Ward As Single
        Dim JieGuo As Int32
        Input(nFileNum, ReadText)
        With frmTestMyControl.MyRechTxt1
            WriteZWL_U_D("横向水平杆按照简支梁进行强度和挠度计算，", True, False)
            WriteZWL_U_D("按照水平杆上面的脚手板和活荷载作为均布荷载计算水平杆的最大弯矩和变形。", True, False)

            WriteT3("1.均布荷载值计算", False)
            Input(nFileNum, Hg)
            WriteZWL_U_D("横向水平杆的自重标准值  P&1&=" & Format(Hg, "###0.000") & "kN/m", True, False)

            ' Board load per square metre times a width, then the product, exactly as it appears
            ' in the file.
            Input(nFileNum, Pg)
            Input(nFileNum, [Of])
            Input(nFileNum, Hg)
            WriteZWL_U_D("脚手板的荷载标准值  P&2&=" & Format(Pg, "###0.000") & _
                         "×" & Format([Of], "###0.000") & "=" & Format(Hg, "###0.000") & "kN/m", True, False)

            Input(nFileNum, Pg)
            Input(nFileNum, [Of])
            Input(nFileNum, Hg)
            WriteZWL_U_D("      活荷载标准值  Q=" & Format(Pg, "###0.000") & _
                         "×" & Format([Of], "###0.000") & "=" & Format(Hg, "###0.000") & "kN/m", True, False)

            Input(nFileNum, Pg)
            Input(nFileNum, [Of])
            Input(nFileNum, Pg3)
            Input(nFileNum, Hg)
            WriteZW_U_D("      荷载设计值  q", False, False)
            WriteZW_U_D("=" & Format(gfDeadL_XiShu, "###0.00") & _
                "×" & Format(Pg, "###0.000") & "+", False, False)
            WriteZW_U_D("" & Format(gfDeadL_XiShu, "###0.00") & _
                "×" & Format([Of], "###0.000") & "+", False, False)
            WriteZW_U_D("" & Format(gfLiveL_XiShu, "###0.00") & _
                "×" & Format(Pg3, "###0.000"), False, False)
            WriteZWL_U_D("=" & Format(Hg, "###0.000") & "kN/m", True, False)

            WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(24, False)
            WriteZWL_U_D("横向水平杆计算简图", True, False)

            WriteT3("2.抗弯强度计算", False)
            WriteZWL_U_D("最大弯矩考虑为简支梁均布荷载作用下的弯矩", True, False)
            WriteZWL_U_D("计算公式如下:", True, False)
            WriteSpace(4, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            Call SetDefault(False)

            ' Moment printed as q·l²/8 with the span in metres, for example 1.539×0.9²/8 = 0.156
            ' kN·m.
            Input(nFileNum, Pg)
            Input(nFileNum, [Of])
            Input(nFileNum, Hg)
            WriteZW_U_D("    M=" & Format(Pg, "###0.000") & "×" & Format([Of], "###0.000") & "#2#/8", False, False)
            WriteZWL_U_D("=" & Format(Hg, "###0.000") & "kN.m", True, False)

            Input(nFileNum, Pg)
            Input(nFileNum, [Of])
            Input(nFileNum, Hg)
            WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(Pg, "###0.000") & "×10#6#/" & Format([Of], "###0.0"), False, False)
            WriteZWL_U_D("=" & Format(Hg, "###0.000") & "N/mm#2#", True, False)

            ' JieGuo is reused for both verdicts of this bar; only the value 1 passes.
            Input(nFileNum, JieGuo)
            If (JieGuo = 1) Then
                WriteW("横向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("横向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            WriteZWL_U_D("", True, False)
            WriteT3("3.挠度计算", False)
            WriteZWL_U_D("最大挠度考虑为简支梁均布荷载作用下的挠度", True, False)
            WriteZWL_U_D("计算公式如下:", True, False)
            WriteSpace(4, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
            Call SetDefault(False)

            ' Here the standard load is the plain sum of the three values read.
            Input(nFileNum, Pg)
            Input(nFileNum, [Of])
            Input(nFileNum, Pg3)
            Input(nFileNum, Hg)
            WriteZW_U_D("荷载标准值 q=" & Format(Pg, "###0.000") & "+" & Format([Of], "###0.000") & "+" & Format(Pg3, "###0.000"), False, False)
            WriteZWL_U_D("=" & Format(Hg, "###0.000") & "kN/m", True, False)

            ' Deflection records: q, span in mm, E in 10⁵ N/mm², I, result. With q = 1.04, l =
            ' 900, E = 2.06 and I = 107800, 5×1.04×900⁴/(384×2.06×10⁵×107800) ≈ 0.40 mm.
            Input(nFileNum, Pg)
            Input(nFileNum, [Of])
            Input(nFileNum, Pg3)
            Input(nFileNum, Ward)
            Input(nFileNum, Hg)
            WriteZWL_U_D("简支梁均布荷载作用下的最大挠度", True, False)
            WriteZW_U_D("    V=5.0×" & Format(Pg, "###0.000") & "×" & _
                        Format([Of], "###0.0"), False, False)
            WriteZW_U_D("#4#/(384×" & Format(Pg3, "###0.00") & "×10#5#×" & _
                        Format(Ward, "###0.0") & ")", False, False)
            WriteZWL_U_D("=" & Format(Hg, "###0.000") & "mm", True, False)

            ' Span used in the limit message; a 900 mm span gives 900/150 = 6 mm, below the 10 mm
            ' cap.
            Input(nFileNum, Pg)
            Input(nFileNum, JieGuo)
            If (JieGuo = 1) Then
                WriteW("横向水平杆的最大挠度小于" & Format(Pg, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("横向水平杆的最大挠度大于" & Format(Pg, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)

        End With
    End Sub

    ''' <summary>
    ''' Joint shear check. It prints the condition γ0·F_R ≤ Q_b with Q_b fixed at 20.0 kN in the
    ''' text, then lays out the force from file records and reports the verdict from a flag.
    ''' </summary>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Int32, ByVal strPath As String)
        Dim ReadText As String = ""
        Dim Pg, S, YuHsS, Hg As Single
        Dim MyInt As Int32
        Input(nFileNum, ReadText)
        With frmTestMyControl.MyRechTxt1
            WriteZWL_U_D("纵向或横向水平杆与立杆连接时，节点连接盘的抗剪承载力按照下式计算:", True, False)
            WriteSpace(32, False)
            WriteZWL_U_D("γ&0&F&R& ≤ Q&b&", True, False)
            WriteZWL_U_D("其中  Q&b& —— 连接盘竖向抗剪承载力设计值,取20.0kN；", True, False)
            WriteZWL_U_D("      F&R& —— 作用在节点处连接盘上的竖向力设计值；", True, False)
            WriteZWL_U_D("     γ&0& —— 结构重要性系数；", True, False)


            WriteT3("荷载值计算", False)
            ' Three groups follow: bar self-weight (two factors and result), board load and live
            ' load (three factors each, halved in the printed formula).
            Input(nFileNum, Pg)
            Input(nFileNum, S)
            Input(nFileNum, Hg)
            WriteZW_U_D("横杆的自重标准值    P&1&=" & Format(Pg, "###0.000") & "×" & Format(S, "###0.000"), False, False)
            WriteZWL_U_D("=" & Format(Hg, "###0.000") & "kN", True, False)

            ' Printed as P2 = load × span × width / 2; for example 0.35×1.5×0.9/2 = 0.236 kN.
            Input(nFileNum, Pg)
            Input(nFileNum, S)
            Input(nFileNum, YuHsS)
            Input(nFileNum, Hg)
            WriteZW_U_D("脚手板的荷载标准值  P&2&=" & Format(Pg, "###0.000") & _
                        "×" & Format(S, "###0.000") & "×", False, False)
            WriteZWL_U_D("" & Format(YuHsS, "###0.000") & "/2 = " & Format(Hg, "###0.000") & "kN", True, False)
            Input(nFileNum, Pg)
            Input(nFileNum, S)
            Input(nFileNum, YuHsS)
            Input(nFileNum, Hg)
            WriteZW_U_D("      活荷载标准值  Q = " & Format(Pg, "###0.000") & "×" & Format(S, "###0.000") & "×", False, False)
            WriteZWL_U_D("" & Format(YuHsS, "###0.000") & "/2 = " & Format(Hg, "###0.000") & "kN", True, False)


            ' Design force printed as γ0·(1.3·P1 + 1.3·P2 + 1.5·Q); for example 1.0×(1.3×0.05 +
            ' 1.3×0.24 + 1.5×1.35) = 2.402 kN.
            Input(nFileNum, Pg)
            Input(nFileNum, S)
            Input(nFileNum, YuHsS)
            Input(nFileNum, Hg)
            WriteZW_U_D("      荷载设计值  γ&0&R = " & Format(gfImp_XiShu, "###0.000") & "×(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(Pg, "###0.000") & "+", False, False)
            WriteZW_U_D("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(S, "###0.000") & "+", False, False)
            WriteZW_U_D("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(YuHsS, "###0.000"), False, False)
            WriteZWL_U_D(") = " & Format(Hg, "###0.000") & "kN", True, False)


            ' Flag 1 passes; any other value clears gblnOpt.
            Input(nFileNum, MyInt)
            If (MyInt = 1) Then
                WriteW("节点连接盘抗剪承载力的设计计算满足要求!", True, True, False)
            Else
                WriteW("节点连接盘抗剪承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            Call SetDefault(False)
        End With

    End Sub


    ''' <summary>
    ''' Loads on the bottom pole segment. It prints the four dead-load parts, their total, the live
    ''' load, an optional wind block and the design axial force without wind. The dead and live
    ''' totals are kept in NGk and NQk.
    ''' </summary>
    Private Sub WriteLoad(ByVal nFileNum As Int32, ByVal strPath As String)
        Dim ReadText As String = ""
        Dim Pg, S, YuHsS, jhk, Hg As Single
        Dim Ward, M As Int32

        Input(nFileNum, ReadText)
        With frmTestMyControl.MyRechTxt1

            WriteZWL_U_D("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", True, False)


            ' Self-weight per metre, height and product; for example 0.1200 kN/m × 24 m = 2.880
            ' kN.
            Input(nFileNum, Pg)
            Input(nFileNum, S)
            Input(nFileNum, Hg)
            WriteZWL_U_D("(1)立杆承受结构自重N&G1&:", True, False)
            WriteZWL_U_D("   经过计算可得每米立杆承受结构自重标准值为" & _
                        Format(Pg, "###0.0000") & "kN/m；", True, False)
            WriteSpace(12, False)
            WriteZW_U_D("N&G1& = " & Format(Pg, "###0.0000") & _
                "×" & Format(S, "###0.000"), False, False)
            WriteZWL_U_D("=" & Format(Hg, "###0.000") & "kN", True, False)


            ' Board load and type code. Codes 0 to 3 print a material line; any other code prints
            ' none, but the following records are still read.
            Input(nFileNum, Pg)
            Input(nFileNum, Ward)
            WriteZWL_U_D("(2)脚手板自重N&G2&：", True, False)
            If (Ward = 0) Then
                WriteZWL_U_D("   本例采用冲压钢脚手板，单位面积标准值为" & _
                             Format(Pg, "###0.00") & "kN/m#2#", True, False)
            ElseIf (Ward = 1) Then
                WriteZWL_U_D("   本例采用竹串片脚手板，单位面积标准值为" & _
                             Format(Pg, "###0.00") & "kN/m#2#", True, False)
            ElseIf (Ward = 2) Then
                WriteZWL_U_D("   本例采用木脚手板，单位面积标准值为" & _
                             Format(Pg, "###0.00") & "kN/m#2#", True, False)
            ElseIf (Ward = 3) Then
                WriteZWL_U_D("   本例采用竹笆片脚手板，单位面积标准值为" & _
                             Format(Pg, "###0.00") & "kN/m#2#", True, False)
            End If
            ' Five records: layers as an integer, then three lengths and the result, printed as
            ' load × layers × S × (YuHsS + jhk)/2; for example 0.35×2×1.5×(0.9+0.3)/2 = 0.630 kN.
            Input(nFileNum, M)
            Input(nFileNum, S)
            Input(nFileNum, YuHsS)
            Input(nFileNum, jhk)
            Input(nFileNum, Hg)
            WriteSpace(12, False)
            WriteZW_U_D("N&G2& = " & Format(Pg, "###0.000") & _
             "×" & Format(M, "###0") & "×", False, False)
            WriteZW_U_D("" & Format(S, "###0.000") & _
                "×(" & Format(YuHsS, "###0.000") & "+" & Format(jhk, "###0.000") & ")/2", False, False)
            WriteZWL_U_D(" = " & Format(Hg, "###0.000") & "kN", True, False)

            ' Railing load per metre and type code, with the same 0 to 3 mapping as the boards.
            Input(nFileNum, Pg)
            Input(nFileNum, Ward)
            WriteZWL_U_D("(3)栏杆与挡脚手板自重N&G3&:；", True, False)
            If (Ward = 0) Then
                WriteZWL_U_D("   本例采用栏杆、冲压钢脚手板挡板，单位长度标准值为" & _
                             Format(Pg, "###0.00") & "kN/m", True, False)
            ElseIf (Ward = 1) Then
                WriteZWL_U_D("   本例采用栏杆、竹串片脚手板挡板，单位长度标准值为" & _
                             Format(Pg, "###0.00") & "kN/m", True, False)
            ElseIf (Ward = 2) Then
                WriteZWL_U_D("   本例采用栏杆、木脚手板标挡板，单位长度准值为" & _
                             Format(Pg, "###0.00") & "kN/m", True, False)

            ElseIf (Ward = 3) Then
                WriteZWL_U_D("   本例采用栏杆、竹笆片脚手板挡板，单位长度标准值为" & _
                             Format(Pg, "###0.00") & "kN/m", True, False)
            End If


            ' Ward is reused here as an integer multiplier, read before the length, and printed as
            ' load × length × count.
            Input(nFileNum, Ward)
            Input(nFileNum, S)
            Input(nFileNum, Hg)
            WriteSpace(12, False)
            WriteZW_U_D("N&G3& = " & Format(Pg, "###0.000") & _
             "×" & Format(S, "###0.000") & "×" & Format(Ward, "###0") & "", False, False)
            WriteZWL_U_D("=" & Format(Hg, "###0.000") & "kN", True, False)

            ' Safety-net load per square metre times two lengths.
            Input(nFileNum, Pg)
            Input(nFileNum, S)
            Input(nFileNum, YuHsS)
            Input(nFileNum, Hg)
            WriteZWL_U_D("(4)吊挂的安全设施荷载(包括安全网)N&G4&:", True, False)
            WriteZWL_U_D("   单位面积安全设施荷载标准值为" & _
                         Format(Pg, "###0.000") & "kN/m#2#；", True, False)
            WriteSpace(12, False)
            WriteZW_U_D("N&G4& = " & Format(Pg, "###0.000") & _
                "×" & Format(S, "###0.000") & "×" & Format(YuHsS, "###0.000"), False, False)
            WriteZWL_U_D(" = " & Format(Hg, "###0.000") & "kN", True, False)

            ' The dead-load total comes from the file rather than being summed here, so the
            ' printed parts and the total must agree in the data.
            Input(nFileNum, Hg)
            WriteZWL_U_D("经计算得到，静荷载标准值 N&G& = N&G1&+N&G2&+N&G3&+N&G4& = " _
                       & Format(Hg, "###0.000") & "kN。", True, False)
            NGk = Hg

            ' Fixed explanatory text, written before the live-load records are read.
            WriteZWL_U_D("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", True, False)

            ' Printed as load × levels × S × YuHsS / 2; for example 3.0×2×1.5×0.9/2 = 4.050 kN.
            Input(nFileNum, Pg)
            Input(nFileNum, M)
            Input(nFileNum, S)
            Input(nFileNum, YuHsS)
            Input(nFileNum, Hg)
            WriteZW_U_D("经计算得到，活荷载标准值 N&Q& = " & _
                 Format(Pg, "###0.000") & "×" & _
                Format(M, "###0") & "×", False, False)
            WriteZW_U_D("" & Format(S, "###0.000") & _
                "×" & Format(YuHsS, "###0.000") & "/2", False, False)
            WriteZWL_U_D("=" & Format(Hg, "###0.000") & "kN", True, False)

            NQk = Hg

            ' The wind flag decides whether seven more records (W0, μz, μs, Wk, then NG, NQ, N)
            ' come next. The data file must include them only when this flag is 1, or every later
            ' read shifts.
            Input(nFileNum, Ward)
            If (Ward = 1) Then
                WriteZWL_U_D("考虑风荷载时:", True, False)
                WriteZWL_U_D("风荷载标准值应按照以下公式计算", True, False)
                WriteSpace(4, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)
                Call SetDefault(False)


                ' Wk is printed as W0 × μz × μs; for example 0.30×1.00×1.00 = 0.300 kN/m².
                Input(nFileNum, Pg)
                Input(nFileNum, S)
                Input(nFileNum, YuHsS)
                Input(nFileNum, Hg)

                WriteZWL_U_D("其中  W&0& —— 基本风压(kN/m#2#)，W#0# = " & _
                             Format(Pg, "###0.000"), True, False)


                WriteZWL_U_D("      U&z& —— 风荷载高度变化系数，U&z& = " & _
             Format(S, "###0.000"), True, False)

                WriteZWL_U_D("      U&s& —— 风荷载体型系数，U&s& = " & _
                            Format(YuHsS, "###0.000"), True, False)

                WriteZW_U_D("经计算得到：W&k& = " & Format(Pg, "###0.000") & _
                            "×" & Format(S, "###0.000") & "×", False, False)

                WriteZWL_U_D("" & Format(YuHsS, "###0.000") & " = " & Format(Hg, "###0.000") & "kN/m#2#。", True, False)

                WriteZW_U_D("考虑风荷载时,立杆的轴向压力设计值计算公式", False, False)
                WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)
                ' The axial force with wind is printed with the same 1.3 and 1.5 factors as the
                ' no-wind case below.
                Input(nFileNum, Pg)
                Input(nFileNum, S)
                Input(nFileNum, Hg)

                WriteZWL_U_D("经过计算得到，底部立杆的最大轴向压力：", True, False)
                WriteZW_U_D("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False, False)
                WriteZW_U_D("" & Format(Pg, "###0.000") & " + " & Format(gfLiveL_XiShu, "###0.00") & "×", False, False)
                WriteZWL_U_D("" & Format(S, "###0.000") & "=" & Format(Hg, "###0.000") & "kN", True, False)
            End If

            ' The no-wind axial force is always printed and always consumes three records,
            ' whatever the wind flag was.
            WriteZWL_U_D("不考虑风荷载时:", True, False)
            WriteZWL_U_D("立杆轴向压力设计值计算公式", True, False)
            WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)
            Input(nFileNum, Pg)
            Input(nFileNum, S)
            Input(nFileNum, Hg)

            WriteZWL_U_D("经过计算得到，底部立杆的最大轴向压力：", True, False)
            WriteZW_U_D("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False, False)
            WriteZW_U_D("" & Format(Pg, "###0.000") & " + " & Format(gfLiveL_XiShu, "###0.00") & "×", False, False)
            WriteZWL_U_D("" & Format(S, "###0.000") & "=" & Format(Hg, "###0.000") & "kN", True, False)

            ' A second wind flag controls the moment block. It is independent of the first one and
            ' must be written separately in the file.
            Input(nFileNum, Ward)
            If (Ward = 1) Then
                WriteZWL_U_D("风荷载设计值产生的立杆段弯矩 M&w&计算公式", True, False)
                WriteZWL_U_D("    M&w& = 0.6×" & Format(gfLiveL_XiShu, "###0.00") & "M&wk&", True, False)
                WriteZWL_U_D("    M&wk& = 0.05ξW&k&l&a&H&c&#2#", True, False)
                WriteZWL_U_D("其中  W&k& ——  风荷载标准值(kN/m#2#)；", True, False)

                WriteZWL_U_D("      ξ —— 弯矩折减系数,当连墙件设置为二步距时取0.6,三步距时取0.4；", True, False)
                WriteZWL_U_D("      l&a& —— 立杆的纵距 (m)；", True, False)
                WriteZWL_U_D("      Hc —— 连墙件间竖向垂直距离 (m)。", True, False)

                ' The result comes first, then Wk, la, Hc and ξ. The printed formula uses Hc twice
                ' to show Hc². For example 0.6×1.5×0.05×0.6×0.3×1.5×3.6×3.6 ≈ 0.157 kN·m.
                Input(nFileNum, Hg)
                Input(nFileNum, Pg)
                Input(nFileNum, S)
                Input(nFileNum, YuHsS)
                Input(nFileNum, jhk)
                WriteZWL_U_D("经过计算得到风荷载产生的弯矩：", True, False)
                WriteZW_U_D("    M&w&=0.6×" & Format(gfLiveL_XiShu, "###0.00") & "×0.05×" & _
                            Format(jhk, "###0.00") & "×" & Format(Pg, "###0.000") & "×", False, False)
                WriteZW_U_D("" & Format(S, "###0.000") & "×" & Format(YuHsS, "###0.000") & "×" & Format(YuHsS, "###0.000"), False, False)
                WriteZWL_U_D("=" & Format(Hg, "###0.000") & "kN.m", True, False)
            End If

        End With
    End Sub


    ''' <summary>
    ''' Pole stability. A no-wind case is always written; a second case with the wind moment follows
    ''' only when a flag record is 1. Both lay out σ from values in the file, and their verdicts
    ''' come from flag records.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Int32, ByVal strPath As String)
        Dim ReadText As String = ""
        Dim Pg, [Of], My, S, nlJg, Hg, DeadWeight, Qg, Myk, Ward, Mw As Single
        Dim Sigma As Double
        Dim myJieGuo As Int32

        Input(nFileNum, ReadText)
        With frmTestMyControl.MyRechTxt1

            WriteT3("1.不考虑风荷载时,立杆的稳定性计算", False)

            WriteSpace(4, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
            Call SetDefault(False)

            Input(nFileNum, nlJg)
            Input(nFileNum, Pg)
            Input(nFileNum, My)
            Input(nFileNum, [Of])
            Input(nFileNum, S)
            Input(nFileNum, Hg)
            Input(nFileNum, DeadWeight)
            Input(nFileNum, Ward)
            Input(nFileNum, Myk)

            WriteZWL_U_D("其中 N —— 立杆的轴心压力设计值，N=" & Format(nlJg, "###0.000") & "kN；", True, False)
            WriteZWL_U_D("　　 i —— 计算立杆的截面回转半径，i=" & Format(Pg, "###0.00") & "cm；", True, False)
            WriteZWL_U_D("　　 k&0& —— 计算长度附加系数，取1.155；", True, False)
            WriteZWL_U_D("　　 u —— 立杆计算长度附加系数，由脚手架的构造参数确定，u=" & Format(My, "###0.000") & "；", True, False)
            WriteZW_U_D("　　 l&0& —— 计算长度 (m),由公式 l&0& = k&0&uh 确定，l&0&=", False, False)
            ' The 1.155 factor is fixed text, while l0 itself comes from the file; for example
            ' 1.155×1.500×1.800 = 3.119 m.
            WriteZWL_U_D("1.155×" & Format(My, "###0.000") & "×" & Format([Of], "###0.000") & "=" & Format(S, "###0.000") & "m；", True, False)
            WriteZWL_U_D("　　 A —— 立杆净截面面积，A=" & Format(Hg, "###0.000") & "cm#2#；", True, False)
            WriteZWL_U_D("　　 W —— 立杆净截面模量(抵抗矩),W=" & Format(DeadWeight, "###0.000") & "cm#3#；", True, False)
            ' The slenderness text converts l0 from m to mm (×1000) and i from cm to mm (×10), for
            ' example 3119/16 ≈ 195. The λ shown after the equals sign is the file value, not this
            ' quotient.
            WriteZWL_U_D("     λ —— 长细比，为" & Format(S * 1000, "###0") & "/" & Format(Pg * 10, "###0") & "=" & Format(Ward, "###0") & "；", True, False)
            WriteZWL_U_D("     φ —— 轴心受压立杆的稳定系数,由长细比 λ 的结果查表得到" & Format(Myk, "###0.000") & "；", True, False)

            ' σ is read first and then the strength [f], both through Qg. Sigma keeps the stress
            ' because Qg is overwritten by the next read.
            Input(nFileNum, Qg)
            Sigma = Qg
            WriteZWL_U_D("　　 σ —— 钢管立杆受压强度计算值 (N/mm#2#)；", True, False)
            Input(nFileNum, Qg)
            WriteZWL_U_D("　　[f] —— 钢管立杆抗压强度设计值，[f]=" & Format(Qg, "###0.00") & "N/mm#2#；", True, False)

            WriteZWL_U_D("经计算得到: ", True, False)

            ' The ×1000 and ×100 turn kN into N and cm² into mm²; for example 1.0×12000/(0.19×424)
            ' ≈ 149 N/mm².
            WriteZW_U_D("    σ=" & Format(gfImp_XiShu, "###0.0") & _
                        "×" & Format((nlJg * 1000), "###0") & "/(" & _
                        Format(Myk, "###0.00") & "×" & Format((Hg * 100), "###0"), False, False)
            WriteZWL_U_D(")=" & Format(Sigma, "###0.000") & "N/mm#2#；", True, False)


            ' myJieGuo is read three times in this method: the no-wind verdict, the wind-case
            ' presence flag, and the wind verdict.
            Input(nFileNum, myJieGuo)


            If (myJieGuo = 1) Then
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)

            Else
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If

            ' When this flag is not 1, no wind-case records are read, so the file must omit them
            ' in that case.
            Input(nFileNum, myJieGuo)
            If (myJieGuo = 1) Then

                WriteT3("2.考虑风荷载时,立杆的稳定性计算", False)

                WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
                Call SetDefault(False)

                Input(nFileNum, nlJg)
                Input(nFileNum, Pg)
                Input(nFileNum, My)
                Input(nFileNum, [Of])
                Input(nFileNum, S)
                Input(nFileNum, Hg)
                Input(nFileNum, DeadWeight)
                Input(nFileNum, Ward)
                Input(nFileNum, Myk)

                WriteZWL_U_D("其中 N —— 立杆的轴心压力设计值，N=" & Format(nlJg, "###0.000") & "kN；", True, False)
                WriteZWL_U_D("　　 i —— 计算立杆的截面回转半径，i=" & Format(Pg, "###0.00") & "cm；", True, False)
                WriteZWL_U_D("　　 k&0& —— 计算长度附加系数，取1.155；", True, False)
                WriteZWL_U_D("　　 u —— 立杆计算长度附加系数，由脚手架的构造参数确定，u=" & Format(My, "###0.000") & "；", True, False)
                WriteZW_U_D("　　 l&0& —— 计算长度 (m),由公式 l&0& = k&0&uh 确定，l&0&=", False, False)
                WriteZWL_U_D("1.155×" & Format(My, "###0.000") & "×" & Format([Of], "###0.000") & "=" & Format(S, "###0.000") & "m；", True, False)
                WriteZWL_U_D("　　 A —— 立杆净截面面积，A=" & Format(Hg, "###0.000") & "cm#2#；", True, False)
                WriteZWL_U_D("　　 W —— 立杆净截面模量(抵抗矩),W=" & Format(DeadWeight, "###0.000") & "cm#3#；", True, False)
                WriteZWL_U_D("     λ —— 长细比，为" & Format(S * 1000, "###0") & "/" & Format(Pg * 10, "###0") & "=" & Format(Ward, "###0") & "；", True, False)
                WriteZWL_U_D("     φ —— 轴心受压立杆的稳定系数,由长细比 λ 的结果查表得到" & Format(Myk, "###0.000") & "；", True, False)

                ' The wind moment comes after the nine shared records and before σ and [f].
                Input(nFileNum, Mw)
                WriteZWL_U_D("　　 M&w& —— 计算立杆段由风荷载设计值产生的弯矩，M&w&=" & Format(Mw, "###0.000") & "kN.m；", True, False)

                Input(nFileNum, Qg)
                Sigma = Qg
                WriteZWL_U_D("　　 σ —— 钢管立杆受压强度计算值 (N/mm#2#)；", True, False)
                Input(nFileNum, Qg)
                WriteZWL_U_D("　　[f] —— 钢管立杆抗压强度设计值，[f]=" & Format(Qg, "###0.00") & "N/mm#2#；", True, False)

                WriteZWL_U_D("经计算得到 ", True, False)

                ' The wind term converts kN·m to N·mm (×10⁶) and W from cm³ to mm³ (×1000); for
                ' example 0.157×10⁶/4490 ≈ 35.0 N/mm² added to the axial term.
                WriteZW_U_D("    σ=" & Format(gfImp_XiShu, "###0.0") & _
                                    "×" & Format((nlJg * 1000), "###0") & "/(" & Format(Myk, "###0.00"), False, False)
                WriteZW_U_D("×" & Format((Hg * 100), "###0") & ")+" & Format(gfImp_XiShu, "###0.0") & _
                            "×" & Format((Mw * 1000 * 1000), "###0") & "/" & Format((DeadWeight * 1000), "###0"), False, False)
                WriteZWL_U_D(" = " & Format(Sigma, "###0.000") & "N/mm#2#；", True, False)


                Input(nFileNum, myJieGuo)
                If (myJieGuo = 1) Then
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                    gblnOpt = False
                End If

            End If

        End With
    End Sub


    ''' <summary>
    ''' Wall-tie check. The first record selects whether the wind-based axial force block is
    ''' present. The connection type then chooses a clamp, double-clamp, weld or other branch, each
    ''' consuming its own records and possibly clearing gblnOpt.
    ''' </summary>
    Private Sub WriteLianWall(ByVal nFileNum As Int32, ByVal strPath As String)
        Dim ReadText As String = ""
        Dim Pg1, S, Pg2, L, MyFt As Single
        Dim jg, j1 As Int32
        Dim MyPinMu As Single
        Input(nFileNum, ReadText)
        With frmTestMyControl.MyRechTxt1

            ' When 0, only fixed text is written and nothing else is read for this section. The
            ' w_k = 0.0 in that text is literal.
            Input(nFileNum, jg)

            If (jg = 0) Then
                WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
                WriteZWL_U_D("     N&Ld& = N&wLd& + N&o&", True, False)
                WriteZWL_U_D("其中  N&wLd& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
                WriteZWL_U_D("               N&wLd& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
                WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = 0.0kN/m#2#；", True, False)
                WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", True, False)
                WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", True, False)

                WriteZWL_U_D("连墙件轴向力设计值 N&f& = 0.85φA[f]/γ&0&", True, False)
                WriteZWL_U_D("不考虑风荷载连墙件的轴向力无需计算!", True, False)
            Else
                WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
                WriteZWL_U_D("     N&Ld& = N&wLd& + N&o&", True, False)
                WriteZWL_U_D("其中  N&wLd& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
                WriteZWL_U_D("               N&wLd& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
                ' Wk, then the two dimensions and area of the tie's coverage; for example
                ' 3.60×4.50 = 16.200 m².
                Input(nFileNum, S)
                WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " & Format(S, "###0.000") & "kN/m#2#；", True, False)

                Input(nFileNum, Pg1)
                Input(nFileNum, Pg2)
                Input(nFileNum, S)
                WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True, False)
                WriteSpace(21, False)
                WriteZWL_U_D(" A&w& = " & Format(Pg1, "###0.00") & "×" & Format(Pg2, "###0.00") & " = " & Format(S, "###0.000") & "m#2#；", True, False)

                ' N0, then the wind part and the total N_Ld, each printed from its own record.
                Input(nFileNum, S)
                WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&o& = " & Format(S, "###0.000"), True, False)
                Input(nFileNum, S)
                WriteZWL_U_D("经计算得到 N&wLd& = " & Format(S, "###0.000") & "kN，", True, False)
                Input(nFileNum, S)
                WriteZWL_U_D("连墙件轴向力计算值 N&Ld& = " & Format(S, "###0.000") & "kN", True, False)

                WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&RLd1& = 0.85A&c&[f]/γ&0&", True, False)
                WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&RLd2& = 0.85φA[f]/γ&0&", True, False)

                ' Slenderness parts and φ. Then Ac, A and [f], then the strength capacity and its
                ' flag.
                Input(nFileNum, Pg1)
                Input(nFileNum, Pg2)
                Input(nFileNum, S)
                WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数,由长细比 l/i=" & Format(Pg1, "###0.00") & "/" & Format(Pg2, "###0.00") & "的结果查表得到φ=" & Format(S, "###0.00") & "；", True, False)

                Input(nFileNum, Pg1)
                Input(nFileNum, S)
                Input(nFileNum, Pg2)
                WriteZWL_U_D("     净截面面积 Ac = " & Format(Pg1, "###0.00") & "cm#2#；毛截面面积 A = " & Format(S, "###0.00") & "cm#2#；[f] = " & Format(Pg2, "###0.00") & "N/mm#2#。", True, False)

                Input(nFileNum, S)
                WriteZWL_U_D("经过计算得到 N&f1& = " & Format(S, "###0.000") & "kN", True, False)
                Input(nFileNum, jg)
                If (jg = 1) Then
                    WriteW("N&RLd1&>N&Ld&，连墙件的设计计算满足强度设计要求!", True, True, False)
                Else
                    WriteW("N&RLd1&<N&Ld&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                    gblnOpt = False
                End If

                WriteZWL_U_D("", True, False)
                Call SetDefault(False)

                Input(nFileNum, S)
                WriteZWL_U_D("经过计算得到 N&RLd2& = " & Format(S, "###0.000") & "kN", True, False)
                Input(nFileNum, jg)
                If (jg = 1) Then
                    WriteW("N&RLd2&>N&Ld&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
                Else
                    WriteW("N&RLd2&<N&Ld&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                    gblnOpt = False
                End If


                WriteZWL_U_D("", True, False)
                Call SetDefault(False)

                ' Connection type: 0 is a single clamp, 1 a double clamp, 2 a weld; every other
                ' value goes to the last branch, which adds a picture only for codes 3 to 7.
                Input(nFileNum, jg)
                If (jg = 0) Then
                    WriteZWL_U_D("连墙件采用扣件与墙体连接。", True, False)
                    '----------- 连墙扣件计算********  20090228  -----------------

                    Input(nFileNum, j1)
                    Input(nFileNum, S)
                    ' Three-way flag: 1 passes under 8.0 kN, 0 means between 8.0 and 12.0 kN, and
                    ' any other value means above 12.0 kN. Both non-passing cases clear gblnOpt.
                    If (j1 = 1) Then
                        WriteW("经过计算得到 N&1&=" & Format(S, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                        WriteW("连墙件单扣件满足要求!", True, True, False)
                    Else
                        If (j1 = 0) Then
                            WriteW("经过计算得到 N&1&=" & Format(S, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)

                            WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                            gblnOpt = False
                        Else
                            WriteW("经过计算得到 N&1&=" & Format(S, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                            WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                            gblnOpt = False
                        End If
                    End If

                    WriteZWL_U_D("", True, False)

                    WriteSpace(16, False)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_PK_1.bmp", 100, 100, True, False)
                    Call SetDefault(False)

                    WriteSpace(16, False)
                    WriteZWL_U_D("连墙件扣件连接示意图", True, False)
                ElseIf (jg = 1) Then
                    WriteZWL_U_D("连墙件采用双扣件与墙体连接。", True, False)
                    '----------- 连墙扣件计算********20090228 ---------------------------------------

                    Input(nFileNum, j1)
                    Input(nFileNum, S)
                    ' The double clamp has only two outcomes against 12.0 kN; any value other than
                    ' 1 fails.
                    If (j1 = 1) Then
                        WriteW("经过计算得到 N&1&=" & Format(S, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                        WriteW("连墙件双扣件满足要求!", True, True, False)
                    Else
                        WriteW("经过计算得到 N&1&=" & Format(S, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                        WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                        gblnOpt = False
                    End If
                    WriteZWL_U_D("", True, False)

                    WriteSpace(16, False)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_PK_2.bmp", 100, 100, True, False)
                    Call SetDefault(False)

                    WriteSpace(16, False)
                    WriteZWL_U_D("连墙件双扣件连接示意图", True, False)
                ElseIf (jg = 2) Then
                    WriteZWL_U_D("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", True, False)
                    WriteSpace(16, False)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)
                    Call SetDefault(False)

                    ' Six records: N in newtons, diameter, perimeter, thickness, stress, strength.
                    ' N is divided by 1000 for display.
                    Input(nFileNum, Pg1)
                    Input(nFileNum, Pg2)
                    Input(nFileNum, S)
                    Input(nFileNum, L)
                    Input(nFileNum, MyPinMu)
                    Input(nFileNum, MyFt)
                    WriteZWL_U_D("其中 N为连墙件的轴向拉力，N=" & Format(Pg1 / 1000, "###0.000") & "kN；", True, False)
                    WriteZWL_U_D("     l&w&为连墙件的周长，取3.1416×" & Format(Pg2, "###0.0") & "=" & Format(S, "###0.00") & "mm；", True, False)
                    WriteZWL_U_D("     t为连墙件的厚度，t=" & Format(L, "###0.00") & "mm；", True, False)
                    WriteZWL_U_D("     f&t&或f&c&为对接焊缝的抗拉或抗压强度，取" & Format(MyFt, "###0.0") & "N/mm#2#；", True, False)
                    ' σ = N/(lw·t) with lw = 3.1416×D; for example 10000/(150.80×3.00) ≈ 22.10
                    ' N/mm² for D = 48 mm.
                    WriteZWL_U_D("经过计算焊缝抗拉强度σ = " & Format(Pg1, "###0.00") & "/(" & Format(S, "###0.00") & "×" & Format(L, "###0.00") & ") = " & Format(MyPinMu, "###0.00") & "N/mm#2#。", True, False)


                    Input(nFileNum, j1)
                    If (j1 = 1) Then
                        WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                    Else
                        WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                    WriteZWL_U_D("", True, False)
                    Call SetDefault(False)


                    WriteSpace(16, False)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100, 100, True, False)
                    Call SetDefault(False)

                    WriteSpace(16, False)
                    WriteZWL_U_D("连墙件对接焊缝连接示意图", True, False)

                Else
                    ' Types other than 0, 1 and 2 still run a clamp check with the same three-way
                    ' flag as the single clamp before any picture is added.
                    Input(nFileNum, j1)
                    Input(nFileNum, S)
                    If (j1 = 1) Then
                        WriteW("经过计算得到 N&Ld&=" & Format(S, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                        WriteW("扣件抗滑力验算满足要求!", True, True, False)
                    Else
                        If (j1 = 0) Then
                            '单扣件
                            WriteW("经过计算得到 N&Ld&=" & Format(S, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                            WriteW("单扣件抗滑不满足要求!设置双扣件，扣件抗滑力验算满足要求！", False, True, True)
                            gblnOpt = False
                        Else
                            WriteW("经过计算得到 N&Ld&=" & Format(S, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                            WriteW("扣件抗滑不满足要求!可以考虑调整连墙件设置！", False, True, True)
                            gblnOpt = False
                        End If
                    End If

                    WriteZWL_U_D("", True, False)

                    ' Codes 5 to 7 add only a picture and a caption. Other codes beyond 7 write no
                    ' picture at all.
                    If (jg = 3) Then
                        WriteZWL_U_D("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", True, False)
                        WriteSpace(16, False)
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_2.BMP", 100, 100, True, False)
                        Call SetDefault(False)
                        WriteSpace(16, False)
                        WriteZWL_U_D("连墙件普通螺栓连接示意图", True, False)
                    ElseIf (jg = 4) Then
                        WriteZWL_U_D("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", True, False)
                        WriteSpace(16, False)
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_3.BMP", 100, 100, True, False)
                        Call SetDefault(False)
                        WriteSpace(16, False)
                        WriteZWL_U_D("连墙件膨胀螺栓连接示意图", True, False)

                    ElseIf (jg = 5) Then

                        WriteSpace(16, False)
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_4.BMP", 100, 100, True, False)
                        Call SetDefault(False)
                        WriteSpace(16, False)
                        .InsertString("连墙件连接示意图", False)
                        .InsertLineString("", False)
                    ElseIf (jg = 6) Then
                        WriteSpace(16, False)
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_5.BMP", 100, 100, True, False)
                        Call SetDefault(False)
                        WriteSpace(16, False)
                        .InsertString("连墙件拉结楼板预埋钢管示意图", False)
                        .InsertLineString("", False)
                    ElseIf (jg = 7) Then


                        WriteSpace(16, False)
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_6.BMP", 100, 100, True, False)
                        Call SetDefault(False)
                        WriteSpace(16, False)
                        .InsertString("连墙件拉结楼板焊接钢管示意图", False)
                        .InsertLineString("", False)
                    End If
                End If
            End If

        End With
    End Sub


    ''' <summary>
    ''' Foundation check. It prints P = Nd/Ad against γu·fa and decides the verdict here by
    ''' comparing the read P with 1.254 times the read fa, the same 1.254 printed as γu.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Int32, ByVal strPath As String)
        Dim ReadText As String = ""
        Dim My, Hg As Double
        Dim S As Single
        Dim Ll As Double
        Dim JieGuo As Int32

        Input(nFileNum, ReadText)
        With frmTestMyControl.MyRechTxt1
            WriteZWL_U_D("立杆基础底面的平均压力应满足下式的要求", True, False)
            WriteZWL_U_D("    P=N&d&/A&d& ≤ γ&u&f&a&", True, False)
            ' Records P, Nd and Ad; for example 15.0 kN / 0.25 m² = 60.00 kPa. My is a Double,
            ' while S is reused for Nd, mf and fak.
            Input(nFileNum, My)
            Input(nFileNum, S)
            Input(nFileNum, Hg)
            WriteZWL_U_D("其中  P —— 脚手架立杆基础底面处的平均压力设计值，P =N&d&/A&d&=" & Format(My, "###0.00") & " (kPa)", True, False)
            WriteZWL_U_D("      N&d& —— 上部结构传至基础顶面的轴向力设计值 N&d& = " & Format(S, "###0.00") & "kN", True, False)
            WriteZWL_U_D("      A&d& —— 基础底面面积 (m#2#)；A&d& = " & Format(Hg, "###0.00"), True, False)
            WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，可取1.254", True, False)
            ' The adjusted capacity fa is read before the two values it is printed from; for
            ' example mf 0.40 × fak 150 = 60.00.
            Input(nFileNum, Ll)
            WriteZWL_U_D("     f&a& —— 修正后的地基承载力特征值 (kN/m#2#)；f&a& = " & Format(Ll, "###0.00"), True, False)
            WriteZWL_U_D("地基承载力设计值应按下式计算", True, False)
            WriteZWL_U_D("                   f&a& = m&f& × f&ak&", True, False)
            Input(nFileNum, S)
            WriteZWL_U_D("      m&f& —— 立杆地基土承载力修正系数；m&f& = " & Format(S, "###0.00"), True, False)
            Input(nFileNum, S)
            WriteZWL_U_D("     f&ak& —— 地基承载力特征值(kPa)；f&ak& = " & Format(S, "###0.00"), True, False)
            Input(nFileNum, JieGuo)
            ' With fa = 60.00 the limit is 1.254×60 = 75.24, so P = 60.00 passes. A value of P
            ' equal to the limit also passes because the test is ≤.
            If (My <= 1.254 * Ll) Then
                WriteW("P ≤ γ&u&f&a&,地基承载力的计算满足要求!", True, True, False)
            Else
                ' The flag is cleared before the message; the order does not affect the printed
                ' text.
                gblnOpt = False
                WriteW("P > γ&u&f&a&,地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
            End If

            Call SetDefault(False)
        End With
    End Sub

End Class
