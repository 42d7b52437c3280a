' Builds a calculation report for a ring-lock slab formwork support frame in the shared rich-text
' control. It does this by reading precomputed results in sequence from CAL_XXXX.DAT in the work
' folder and laying them out as headings, formulas, bitmaps and pass/fail verdicts. WriteJiSuanShu
' writes the cover, then calls Write_Jing_Book, which opens the file, reads the header values and
' passes the same file number to each section writer in a fixed order. Some sections are handed to
' ComMB_Fun.WriteBookFunction with a numeric section code. Every writer consumes values with
' sequential Input calls, so the count and order of reads in each method must match the file
' exactly, including values read only to skip them. The failing branch of each verdict written
' here, except the slab-strength conclusions, sets gblnOpt to False.
Imports TX.Words
Public Class Jsj_LunKou_High_DB
    Inherits ClsBK
    ''' <summary>
    ''' Inserts bitmaps from the BMP subfolder of strPath, such as formula images and drawings, and
    ''' inline symbols through InsertLaDing. WriteJiSuanShu sets it to Nothing at the end.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    Private yFunc As New Jsj_Function
    ''' <summary>
    ''' Writes the sections delegated by numeric code through WriteBookFunction, and also
    ''' WritePlateSect and y_WriteSlabQiangDu. It reads from the same open file number, so it must
    ''' leave the reader just past its own values for the next section to line up.
    ''' </summary>
    Private ComMB_Fun As New AppSlabJH
    ''' <summary>
    ''' Both load factors are zero until WriteBasicValue reads them. They are then printed as
    ''' multipliers in the load, pole, tube and panel formulas, so WriteBasicValue has to run before
    ''' any of those writers.
    ''' </summary>
    Private fDeadL_XiShu As Single                   '静荷载系数 
    Private fLiveL_XiShu As Single                   '活荷载系数
    Private bln As Boolean
    ''' <summary>
    ''' Holds the numeric value of the "BJLKZ是否计算风载" parameter, set in WriteBasicValue. A value of 1
    ''' selects the wind branches in WritePoleStability and WriteFrameStability. Both branches read
    ''' the same number of values, so the flag changes only what is printed.
    ''' </summary>
    Private blnWind As Integer                       '是否考虑风载
    Private nMark_SB As Integer
    ''' <summary>
    ''' The second value of the data file. Write_Jing_Book copies it to gfImp_XiShu, and the
    ''' nMark_GuiFan = 5 wording in the panel writers prints it as the importance factor.
    ''' </summary>
    Private n_fXishu As Single                       '考虑规范后的系数
    ''' <summary>
    ''' Read in WriteBasicValue. The low value is copied to the global fSteelT_Strength, which the
    ''' longitudinal tube verdicts print as the limit. The high value is only stored.
    ''' </summary>
    Private fSteelStrLG As Single        '钢材抗拉强度
    Private fSteelStrHG As Single        '钢材抗拉强度

    ''' <summary>
    ''' Receives the first value of the data file. The initial 0 is replaced as soon as
    ''' Write_Jing_Book starts reading.
    ''' </summary>
    Private nMarkIndex As Integer = 0       '标志位，=0为浇筑次数的标志位，=1是模板安拆高度的标志位

    '编写计算书的函数
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)

        '1、计算书的封面  
        JSS_Title()
        ' Write_Jing_Book opens and closes the data file itself. If the file is missing it returns
        ' after a message box, and the closing check below still runs.
        Write_Jing_Book(strPath, strWork)
        ' Only the failing branches of the section writers change gblnOpt, and only to False. The
        ' closing sentence appears only when none of them fired, given whatever value gblnOpt held
        ' before this call.
        If gblnOpt = True Then
            WriteW("轮扣式模板支撑架(BJ)计算满足要求！", True, True, True)
        End If
        ' Both helper objects are released here and are not recreated. A second report on the same
        ' instance would reach these Nothing fields from the section writers, so each instance
        ' serves one report.
        PowerBmp = Nothing
        ComMB_Fun = Nothing
    End Sub

    '计算书的封面
    Private Sub JSS_Title()
        ' The control is fetched and released without being used. The title text goes through the
        ' shared WriteT1 and WriteS_U_D writers instead.
        Dim frmTest As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        WriteT1("轮扣式楼板模板支撑架计算书(BJ)", False)
        ' The version line is written in green, and SetDefault restores normal formatting for
        ' everything that follows.
        SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False)
        SetDefault(False)
        frmTest = Nothing
    End Sub

    '编写计算书的正文内容
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim nFileNum As Integer
        ' Heading counter. After each heading is written it is advanced, so heading numbers stay
        ' consecutive even when optional sections are skipped.
        Dim i As Integer = 1
        Dim nFeng As Integer
        ' strWork is joined directly to the file name, so it must already end with a path
        ' separator.
        Dim strFile As String = strWork & "CAL_XXXX.DAT"
        Dim fX1 As Single                 '受拉钢筋系数 fX1=fy*As
        Dim fX2 As Single                 '混凝土受压 fX2=fcm*bx
        Dim nPole As Integer
        ' Dir$ returns an empty string when no file matches. In that case the method stops before
        ' FreeFile or FileOpen, so nothing needs closing.
        If Dir$(strFile) = "" Then
            MsgBox("计算数据丢失，请查找！")
            Exit Sub
        End If

        nFileNum = FreeFile()
        FileOpen(nFileNum, strFile, OpenMode.Input)
        Dim frmTest As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' The file starts with two header values. The second becomes gfImp_XiShu, which is passed
        ' to every WriteBookFunction call and printed in the pole stress formulas.
        Input(nFileNum, nMarkIndex)
        Input(nFileNum, n_fXishu)
        gfImp_XiShu = n_fXishu
        bln = True
        ' nMark_GuiFan is global. Setting it to 1 makes the panel writers use the plain load
        ' wording without the importance-factor bracket used for 3 or 5.
        nMark_GuiFan = 1
        SetHead_2(False)
        ' Each section uses the same pattern: heading style, numbered title from Change2Num(i),
        ' advance i, default style. The full sequence numbers the sections 1 through 6, then the
        ' foundation 7 and slab 8. Without the foundation section, the slab becomes 7.
        frmTest.InsertLineString(Change2Num(i) & "、参数信息和规范依据", False)
        i = i + 1
        SetDefault(False)
        ' Must be the first section. It reads the load factors and steel strengths from the file
        ' and sets the wind flag that later sections depend on.
        WriteBasicValue(nFileNum, strPath, strWork)        '基本参数
        SetHead_2(False)
        frmTest.InsertLineString(Change2Num(i) & "、模板面板计算", False)
        i = i + 1
        SetDefault(False)
        '模板面板的计算
        WriteSlabPlate(nFileNum, strWork, strPath)
        ' This wind flag sits in the file between the panel and joist sections and must be
        ' consumed here to keep the reader aligned. The wind branches later test blnWind, not
        ' nFeng.
        Input(nFileNum, nFeng)                              '风荷载计算标志

        SetHead_2(False)
        frmTest.InsertLineString(Change2Num(i) & "、支撑次龙骨的计算", False)
        i = i + 1
        SetDefault(False)
        WriteSlabWood(nFileNum, strWork, strPath)


        SetHead_2(False)
        frmTest.InsertLineString(Change2Num(i) & "、顶托梁计算", False)
        i = i + 1
        SetDefault(False)
        '顶托梁的计算
        ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        SetHead_2(False)
        frmTest.InsertLineString(Change2Num(i) & "、立杆的稳定性计算荷载标准值", False)
        i = i + 1
        SetDefault(False)
        WriteSlabLoad(nFileNum, strPath)

        SetHead_2(False)
        frmTest.InsertLineString(Change2Num(i) & "、立杆的稳定性计算", False)
        i = i + 1
        SetDefault(False)
        ' When the account check returns True, only the pole heading is written. The pole,
        ' foundation and slab values stay unread, and FileClose below still runs.
        If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = True Then
        Else

            '立杆的计算
            WritePoleStability(nFileNum, 1, strPath)
            ' After the pole section, the file holds a flag that is 1 when foundation results
            ' follow. The same local is reused below for the flag that announces slab-strength
            ' results.
            Input(nFileNum, nPole)
            If nPole = 1 Then

                SetHead_2(False)
                frmTest.InsertLineString(Change2Num(i) & "、基础承载力计算", False)
                i = i + 1
                SetDefault(False)

                WriteBaseForce(nFileNum, strPath)                   '对基础的计算
            End If

            '楼板强度的计算
            Input(nFileNum, nPole)
            If nPole = 1 Then

                SetHead_2(False)
                frmTest.InsertLineString("", False)
                frmTest.InsertLineString(Change2Num(i) & "、楼板强度的计算", False)
                i = i + 1
                SetDefault(False)
                ' The slab-strength section is written by ComMB_Fun.y_WriteSlabQiangDu, not by
                ' this class's WriteSlabQiangDu.
                ComMB_Fun.y_WriteSlabQiangDu(1, nFileNum, strPath)
            End If

            frmTest = Nothing
        End If
        ' Runs on both branches, so the file is closed whether or not the account check skipped
        ' the later sections.
        FileClose(nFileNum)

    End Sub

    '基本参数
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim nColor As Integer = 0, strPing As String = "", fTemp As Single
        Dim nSlabForm As String = ""                        '楼板计算型号

        ' Only these five values come from the data file here. Every parameter printed afterwards
        ' is looked up by key through FindValue and getdata.
        Input(nFileNum, nSlabForm)

        Input(nFileNum, fDeadL_XiShu)              '静荷载系数
        Input(nFileNum, fLiveL_XiShu)              '活荷载系数

        Input(nFileNum, fSteelStrLG)             '钢管强度低
        Input(nFileNum, fSteelStrHG)             '钢管强度高
        ' The values are copied to globals because WriteLianLoad and WriteSlabQiangDu print
        ' gfDeadL_XiShu and gfLiveL_XiShu, and the tube verdicts print fSteelT_Strength.
        fSteelT_Strength = fSteelStrLG
        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu

        Dim frmTest As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        ' The list of design standards is fixed text and does not depend on any input.
        WriteT3("依据规范:", False)
        WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
        WriteZWL_U_D("《建筑工程轮扣式钢管脚手架安全技术规程》DB11/T 1871-2021", True, False)
        WriteZWL_U_D("《建筑结构可靠性设计统一标准》GB50068-2018", True, False)
        WriteZWL_U_D("《建筑施工脚手架安全技术统一标准》GB51210-2016", True, False)
        WriteZWL_U_D("《建筑结构荷载规范》GB50009-2012", True, False)
        WriteZWL_U_D("《钢结构设计标准》GB50017-2017", True, False)
        WriteZWL_U_D("《混凝土结构设计规范》GB50010-2010", True, False)
        WriteZWL_U_D("《建筑地基基础设计规范》GB50007-2011", True, False)

        WriteT3("计算参数:", False)

        ' Each paragraph starts with this four-space indent. Pieces written with WriteZW_U_D
        ' continue the line, and WriteZWL_U_D ends it.
        strPing = "    "
        WriteZWL("架体计算参数：", True, False)

        ' Each parameter is fetched by its "BJLKZ…" key and printed as returned, with its unit
        ' appended. An empty result leaves a gap in the sentence rather than stopping.
        WriteZW_U_D(strPing & "脚手架搭设高度" & getdata(FindValue("BJLKZ脚手架搭设高度", "")) & "m，", False, False)
        WriteZW_U_D("纵向宽度" & getdata(FindValue("BJLKZ脚手架纵向宽度", "")) & "m，", False, False)
        WriteZWL_U_D("横向宽度" & getdata(FindValue("BJLKZ脚手架横向宽度", "")) & "m，", True, False)


        WriteZW_U_D(strPing & "立杆横向间距" & getdata(FindValue("BJLKZ横向间距与排距数值", "")) & "m，", False, False)
        WriteZWL_U_D("立杆纵向间距" & getdata(FindValue("BJLKZ立杆纵向间距数值", "")) & "m，", True, False)

        WriteZW_U_D(strPing & "脚手架步距" & getdata(FindValue("BJLKZ脚手架步距数值", "")) & "m，", False, False)
        WriteZWL_U_D("脚手架顶层步距" & getdata(FindValue("BJLKZ脚手架顶层步距数值", "")) & "m。", True, False)

        WriteZW_U_D(strPing & "扫地杆高度" & getdata(FindValue("BJLKZ扫地杆高度", "")) & "m，", False, False)
        WriteZWL_U_D("立杆顶端悬臂长度" & getdata(FindValue("BJLKZ悬臂长度", "")) & "m。", True, False)


        WriteZWL_U_D(strPing & "顶托梁材料选择为" & getdata(FindValue("BJLKZ顶托内托梁材料选择", "")) & "，", True, False)
        WriteZW_U_D(strPing & "次龙骨材料选择为" & getdata(FindValue("BJLKZ次龙骨材料选择", "")) & "，", False, False)
        WriteZWL_U_D("次龙骨间隔距离" & getdata(FindValue("BJLKZ次龙骨间隔距离", "")) & "mm，", True, False)
        WriteZWL_U_D(strPing & "面板计算宽度" & getdata(FindValue("BJLKZ面板计算宽度", "")) & "m。", True, False)

        WriteZW_U_D(strPing & "立杆钢管选择：φ" & getdata(FindValue("BJLKZ立杆钢管直径", "")) & "×" & getdata(FindValue("BJLKZ立杆钢管壁厚", "")) & "mm,", False, False)
        WriteZWL_U_D("立杆钢管材质选用" & getdata(FindValue("BJLKZ立杆钢管材质数值", "")) & "，", True, False)

        WriteZW_U_D(strPing & "水平杆钢管选择：φ" & getdata(FindValue("BJLKZ水平杆钢管直径", "")) & "×" & getdata(FindValue("BJLKZ水平杆钢管壁厚", "")) & "mm,", False, False)
        WriteZWL_U_D("水平杆钢管材质选用" & getdata(FindValue("BJLKZ水平杆钢管材质数值", "")) & "。", True, False)
        ' Text passed to the _U_D writers marks exponents as #4# and subscripts as &0&, in place
        ' of separate WriteUpNote and WriteDownNote calls.
        WriteZWL_U_D(strPing & "钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)


        WriteZWL("荷载计算参数：", True, False)
        WriteZW_U_D(strPing & "模板自重" & getdata(FindValue("BJLKZ模板自重", "")) & "kN/m#2#，", False, False)
        WriteZWL_U_D("混凝土和钢筋自重" & getdata(FindValue("BJLKZ混凝土和钢筋自重", "")) & "kN/m#3#，", True, False)

        WriteZWL_U_D(strPing & "楼板现浇厚度" & getdata(FindValue("BJLKZ楼板现浇厚度", "")) & "m，", True, False)
        WriteZWL_U_D(strPing & "施工均布荷载标准值" & getdata(FindValue("BJLKZ施工均布荷载标准值", "")) & "kN/m#2#。", True, False)


        WriteZW_U_D(strPing & "钢管强度折减系数为" & getdata(FindValue("BJLKZ钢管强度折减系数", "")) & "，", False, False)
        WriteZWL_U_D("结构重要性系数为" & getdata(FindValue("BJLKZ结构重要性系数", "")) & "。", True, False)

        WriteZW_U_D(strPing & "面板厚度" & getdata(FindValue("BJLKZ面板厚度", "")) & "mm，", False, False)
        WriteZW_U_D("剪切强度" & getdata(FindValue("BJLKZ面板剪切强度", "")) & "N/mm#2#，", False, False)
        WriteZW_U_D("抗弯强度" & getdata(FindValue("BJLKZ面板抗弯强度", "")) & "N/mm#2#，", False, False)
        WriteZWL_U_D("弹性模量" & getdata(FindValue("BJLKZ面板弹性模量", "")) & "N/mm#2#。", True, False)

        ' Val returns 0 for empty or non-numeric text, so a missing wind parameter turns the wind
        ' branches off everywhere.
        blnWind = Val(getdata(FindValue("BJLKZ是否计算风载", "")))
        If Val(getdata(FindValue("BJLKZ是否计算风载", ""))) = 1 Then
            WriteZW_U_D(strPing & "基本风压为" & getdata(FindValue("BJLKZ基本风压", "")) & "kN/m#2#，", False, False)
            WriteZW_U_D("风荷载体型系数为" & getdata(FindValue("BJLKZ风荷载体型系数", "")) & "，", False, False)
            WriteZWL_U_D("风荷载高度变化系数为" & getdata(FindValue("BJLKZ风荷载高度变化系数", "")) & "。", True, False)
        End If


        ' The foundation and slab parameter blocks are printed only when their parameters are
        ' exactly 1.
        If Val(getdata(FindValue("BJLKZ支架是否算地基", ""))) = 1 Then
            WriteZWL("地基参数：", True, False)
            WriteZW_U_D(strPing & "地基承载力特征值为" & getdata(FindValue("BJLKZ支架地基承载力标准值", "")) & "kN/m#2#，", False, False)
            WriteZW_U_D("基础底面面积为" & getdata(FindValue("BJLKZ支架基础底面面积", "")) & "m#2#，", False, False)
            WriteZWL_U_D("地基承载力调整系数为" & getdata(FindValue("BJLKZ支架脚手架地基承载力调整系数", "")) & "。", True, False)
        End If


        If Val(getdata(FindValue("BJLKZ支架是否算楼板", ""))) = 1 Then
            WriteZWL("楼板强度计算参数：", True, False)
            ' The stored steel grade is printed one higher. For example, a stored 2 prints as
            ' "3级钢筋".
            WriteZWL_U_D(strPing & "钢筋级别:" & Val(getdata(FindValue("BJLKZ钢筋级别", ""))) + 1 & "级钢筋", True, False)
            WriteZWL_U_D(strPing & "楼板的混凝土号:" & getdata(FindValue("BJLKZ楼板的混凝土号", "")), True, False)
            WriteZWL_U_D(strPing & "每标准层施工天数:" & getdata(FindValue("BJLKZ每标准层施工天数", "")) & "天", True, False)
            WriteZWL_U_D(strPing & "配筋率:" & getdata(FindValue("BJLKZ每平方米楼板截面的钢筋面积", "")), True, False)
            WriteZWL_U_D(strPing & "楼板短边与长边比值:" & getdata(FindValue("BJLKZ计算楼板的宽度", "")), True, False)
            WriteZWL_U_D(strPing & "计算楼板的厚度:" & getdata(FindValue("BJLKZ计算楼板的厚度", "")) & "m", True, False)
            WriteZWL_U_D(strPing & "计算楼板的长边长度:" & getdata(FindValue("BJLKZ计算楼板的跨度", "")) & "m", True, False)
            WriteZWL_U_D("", True, False)
        End If
        WriteSpace(32, False)
        '计算简图
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabPK.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteZWL("                  图  轮扣式楼板支撑架立面简图", True, False)

        WriteSpace(32, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh2.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteZWL("                  图  楼板支撑架立杆稳定性荷载计算单元", True, False)

        WriteZWL("", True, False)
        SetDefault(False)
        frmTest = Nothing
    End Sub


    '模板安拆旭日荷载的标准值计算
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fG1 As Single, fG2 As Single, fG3 As Single, fGi As Single, fsum As Single
        Dim fLiveQ1 As Single, fLiveQ2 As Single, fLiveQ3 As Single, fLiveQi As Single, fLiveQ4 As Single
        Dim fYNk As Single
        Dim strTemp As String = ""              '标识用

        ' Each section writer first reads a label string into strTemp. This consumes the file's
        ' section marker so the numbers that follow line up.
        Input(nFileNum, strTemp)
        Dim frmTest As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        frmTest.InsertLineString("", False)
        frmTest.InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
        frmTest.InsertLineString("", False)
        SetBlackBold(False)
        frmTest.InsertString("1.静荷载标准值包括以下内容：", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)
        SetDefault(False)
        ' The three values print as "a×b=c" for N_G1. The result is taken from the file, not
        ' recomputed, so the printed product shows the file's rounding.
        Input(nFileNum, fG1)               '支架自重
        Input(nFileNum, fG2)
        Input(nFileNum, fG3)

        frmTest.InsertString("(1)脚手架钢管的自重(kN)：", False)
        frmTest.InsertLineString("", False)
        WriteSpace(12, False)
        frmTest.InsertString("N", False)
        WriteDownNote("G1", False)
        frmTest.InsertString(" = " & Format$(fG1, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fG2, "###0.000"), False)
        frmTest.InsertString("=" & Format$(fG3, "###0.000") & "kN", False)
        frmTest.InsertLineString("", False)

        ' N_G2 uses four values, printed as a three-factor product and its result.
        Input(nFileNum, fG1)
        Input(nFileNum, fG2)
        Input(nFileNum, fG3)
        Input(nFileNum, fGi)               '模板及配件自重标准值
        frmTest.InsertString("(2)模板的自重(kN)：", False)
        frmTest.InsertLineString("", False)
        WriteSpace(12, False)
        frmTest.InsertString("N", False)
        WriteDownNote("G2", False)
        frmTest.InsertString(" = " & Format$(fG1, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fG2, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fG3, "###0.000"), False)
        frmTest.InsertString("=" & Format$(fGi, "###0.000") & "kN", False)
        frmTest.InsertLineString("", False)

        ' N_G3 uses five values. fLiveQ2 is borrowed as the fourth factor and is read again later
        ' for the live load.
        Input(nFileNum, fG1)
        Input(nFileNum, fG2)
        Input(nFileNum, fG3)
        Input(nFileNum, fLiveQ2)
        Input(nFileNum, fYNk)               '钢筋混凝土楼板自重

        frmTest.InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
        frmTest.InsertLineString("", False)
        WriteSpace(12, False)
        frmTest.InsertString("N", False)
        WriteDownNote("G3", False)
        frmTest.InsertString(" = " & Format$(fG1, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fG2, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fG3, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fLiveQ2, "###0.000"), False)
        frmTest.InsertString("=" & Format$(fYNk, "###0.000") & "kN", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)
        ' fYNk is overwritten with the total dead load N_G, which the file stores separately from
        ' the three parts.
        Input(nFileNum, fYNk)
        frmTest.InsertString("经计算得到，静荷载标准值 N", False)
        WriteDownNote("G", False)
        frmTest.InsertString(" = (N", False)
        WriteDownNote("G1", False)
        frmTest.InsertString("+N", False)
        WriteDownNote("G2", False)
        frmTest.InsertString("+N", False)
        WriteDownNote("G3", False)
        frmTest.InsertString(") = " & Format$(fYNk, "###0.000") & "kN。", False)
        frmTest.InsertLineString("", False)
        '计算活荷载的标准值
        SetBlackBold(False)
        frmTest.InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
        frmTest.InsertLineString("", False)
        SetDefault(False)
        ' Five values give N_Q = (Q1+Q2)×Q3×Q4. For example, (2.500+2.000)×0.900×0.900 = 3.645 kN.
        Input(nFileNum, fLiveQ1)
        Input(nFileNum, fLiveQ2)
        Input(nFileNum, fLiveQ3)
        Input(nFileNum, fLiveQ4)
        Input(nFileNum, fLiveQi)

        frmTest.InsertString("经计算得到，活荷载标准值 N", False)
        WriteDownNote("Q", False)
        frmTest.InsertString(" = (" & Format$(fLiveQ1, "###0.000") & "+", False)
        frmTest.InsertString(Format$(fLiveQ2, "###0.000") & ")×", False)
        frmTest.InsertString(Format$(fLiveQ3, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fLiveQ4, "###0.000"), False)
        frmTest.InsertString("=" & Format$(fLiveQi, "###0.000") & "kN", False)
        frmTest.InsertLineString("", False)

        SetBlackBold(False)
        ' The design formula prints only the two load factors set by WriteBasicValue. If that
        ' method had not run, both would show 0.00.
        frmTest.InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
        frmTest.InsertLineString("", False)
        SetDefault(False)
        frmTest.InsertString("                 N = ", False)
        frmTest.InsertString(Format$(fDeadL_XiShu, "###0.00") & "N", False)
        WriteDownNote("G", False)
        frmTest.InsertString(" + ", False)
        frmTest.InsertString(Format$(fLiveL_XiShu, "###0.00") & "N", False)
        WriteDownNote("Q", False)
        frmTest.InsertLineString("", False)
        frmTest = Nothing
    End Sub

    '支架立杆稳定性计算 nType=1:标准值；2:设计值
    '写明细清单
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' These Single locals are reused for different quantities as the reads proceed. Their
        ' meaning at any point follows from the read order, not from the names.
        Dim fY1 As Single, fY2 As Single, fY3 As Single, fY4 As Single, fY5 As Single
        Dim fY6 As Single, fY7 As Single, fY8 As Single, fY9 As Single, fY10 As Single
        Dim fY11 As Single, fY12 As Single, fY13 As Single, fY14 As Single, fY15 As Single
        Dim fY16 As Single, fY17 As Single, fY18 As Single, fS1 As Single, fS2 As Single
        Dim fS3 As Single, fS4 As Single, fS5 As Single, fQ1 As Single, fQ2 As Single
        Dim fRaa As Single, fRa As Single, nPole As Integer, nAa As Integer
        Dim nIndex As Integer, nTemp As Integer
        Dim fM1 As Single, fM2 As Single, fM3 As Single, fM4 As Single, fM5 As Single
        Dim strTemp As String = ""

        Input(nFileNum, strTemp)
        If False And strTemp <> "Pole_Result:" Then
            MsgBox("立杆计算结果参数传输出错！")
            Exit Sub
        End If
        Dim frmTest As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        ' The first block is nine values. fY1 is read twice, and the second value is the step
        ' height printed in both the l0 and slenderness lines.
        Input(nFileNum, nIndex)
        Input(nFileNum, fY8)
        Input(nFileNum, fY1)
        Input(nFileNum, fY3)
        Input(nFileNum, fY6)
        Input(nFileNum, fY4)
        Input(nFileNum, fY1)
        Input(nFileNum, fY9)
        Input(nFileNum, fY10)
        WriteZWL_U_D("立杆计算长度：  l&0& = k&0&μ(h+2a&0&)", True, False)
        WriteZWL_U_D("      k&0& —— 立杆计算长度附加系数，取 1.155", True, False)
        WriteZWL_U_D("      μ —— 立杆计算长度系数，取 1.1", True, False)
        WriteZWL_U_D("      a&0& —— 立杆伸出顶层水平杆长度，按650mm取值；当a&0&=200mm时，取a&0&=650mm时取值", True, False)
        WriteZWL_U_D("               对应承载力的1.2倍；当 200mm<a0<650mm 时，承载力可按线性插入", True, False)
        ' Only h varies in the printed length. For example, h = 1.20 gives 1.155×1.1×(1.20+1.30) =
        ' 3.176 m. The printed result fY4 comes from the file.
        WriteZWL_U_D("经计算得：l&0& = 1.155×1.1×（" & Format$(fY1, "###0.00") & "+2×0.65）= " & Format$(fY4, "###0.000"), True, False)
        WriteZWL_U_D("根据规范规定：", True, False)
        WriteZWL_U_D("立杆计算长度计算时，a可按0.65m取值，再根据实际a值采用承载力线性插值得到。", True, False)
        ' The factor runs linearly from 1.2 at a = 0.2 m to 1.0 at a = 0.65 m. For example, a =
        ' 0.50 gives −0.2/0.45×0.30+1.2 ≈ 1.07. The printed value fY10 comes from the file.
        WriteZWL_U_D("承载力线性插值系数 k0 = (1.0-1.2)/(0.65-0.2) × (" & Format$(fY9, "###0.00") & "-0.2) + 1.2 =" & Format$(fY10, "###0.00"), True, False)

        ' Six values follow: axial force N, radius of gyration i, area A, section modulus W,
        ' design strength [f] and the slenderness on h.
        Input(nFileNum, fY18)                   '轴力
        Input(nFileNum, fY17)
        Input(nFileNum, fY16)
        Input(nFileNum, fY11)
        Input(nFileNum, fY7)
        Input(nFileNum, fY5)
        WriteZWL_U_D("验算立杆长细比：l&0& = h = " & Format$(fY1, "###0.00") & "m；", True, False)
        ' Metres ×1000 and centimetres ×10 both give millimetres. For example, h = 1.50 and i =
        ' 1.59 print as 1500/15.9, with the file's λ ≈ 94.3.
        WriteZWL_U_D("     λ=l&0&/i=" & Format$(fY1 * 1000, "###0") & "/" & Format$(fY17 * 10, "###0.0") & "=" & Format$(fY5, "###0.000"), True, False)

        ' Unlike the other verdicts, this limit is checked here against the file's λ. For example,
        ' 94.3 passes, while 200 prints the failure and clears gblnOpt.
        If fY5 <= 180 Then
            WriteW("     长细比验算 λ < 180,满足要求!", True, True, False)
        Else
            WriteW("     长细比验算 λ > 180,,不满足要求，建议减小步距或调整立杆钢管类型!", False, True, True)
            gblnOpt = False
        End If
        WriteZWL_U_D("", True, False)

        WriteZWL_U_D("不考虑风荷载时，立杆的稳定性计算公式", True, False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.BMP", 100, 100, True, False)
        SetDefault(False)
        frmTest.InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format$(fY18, "###0.00") & "kN", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        frmTest.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        frmTest.InsertString("/i 查表得到；", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format$(fY17, "###0.00"), False)
        frmTest.InsertLineString("", False)
        frmTest.InsertString("      A", False)
        frmTest.InsertString(" —— 立杆净截面面积 (cm", False)
        WriteUpNote("2", False)
        frmTest.InsertString(")； A", False)
        frmTest.InsertString(" = " & Format$(fY16, "###0.00"), False)
        frmTest.InsertLineString("", False)
        frmTest.InsertString("      W —— 立杆净截面抵抗矩(cm", False)
        WriteUpNote("3", False)
        frmTest.InsertString(")；W = " & Format$(fY11, "###0.00"), False)
        frmTest.InsertLineString("", False)
        frmTest.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        frmTest.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        frmTest.InsertString(")；", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        frmTest.InsertString("[f] = " & Format$(fY7, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        frmTest.InsertString("；", False)
        frmTest.InsertLineString("", False)

        frmTest.InsertString("      l", False)
        WriteDownNote("0", False)
        frmTest.InsertString(" —— 计算长度 (m)；", False)
        frmTest.InsertLineString("", False)

        ' fY5 is reused for the slenderness on l0 and fY2 for the stability factor φ read from the
        ' table.
        Input(nFileNum, fY5)
        Input(nFileNum, fY2)

        WriteZWL_U_D("立杆稳定性验算：l&0&=" & Format$(fY4, "###0.000") & "m；", True, False)
        WriteZWL_U_D("     λ=l&0&/i=" & Format$(fY4 * 1000, "###0") & "/" & Format$(fY17 * 10, "###0.0") & "=" & Format$(fY5, "###0.000"), True, False)

        WriteZWL_U_D("     查规范附表可得 φ=" & Format$(fY2, "###0.000"), True, False)
        ' fY7 now holds the computed stress. The following flag is the verdict from the file,
        ' where 1 passes.
        Input(nFileNum, fY7)
        Input(nFileNum, nPole)
        WriteZWL_U_D("根据承载力线性插值得到:", True, False)
        ' The factor ×1000 turns kN into N, and ×100 turns cm² into mm². For example, γ = 1.00, N
        ' = 10 kN, φ = 0.500, A = 4.5 and k0 = 1.07 print as 10000/(0.500×450)/1.07 ≈ 41.5 N/mm².
        WriteZWL_U_D("     σ=" & Format$(gfImp_XiShu, "###0.00") & "×" & Format$(fY18 * 1000, "###0") & "/(" & Format$(fY2, "###0.000") & "×" & CSng(fY16 * 100) & ")/" & Format$(fY10, "###0.00") & " = " & Format$(fY7, "###0.000") & "N/mm#2#", True, False)

        If nPole = 1 Then
            WriteW("     不考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("     不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        frmTest.InsertLineString("", False)


        ' The wind and no-wind branches each read 23 values in the same order, so the file layout
        ' does not depend on blnWind.
        If blnWind = 1 Then

            WriteZWL_U_D("考虑风荷载时,立杆的稳定性计算公式为：", True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteZWL_U_D("其中  N —— 立杆轴力设计值(kN)", True, False)
            WriteZWL_U_D("      φ—— 轴心受压立杆的稳定系数,由长细比 λ=l&0&/i 查表得到；", True, False)
            WriteZWL_U_D("      A—— 立杆净截面面积 (cm#2#)； A = " & Format$(fY16, "###0.00"), True, False)
            WriteZWL_U_D("      W—— 立杆净截面抵抗矩(cm#3#)；W = " & Format$(fY11, "###0.00"), True, False)
            WriteZWL_U_D("      M—— 立杆弯矩设计值；", True, False)
            WriteZWL_U_D("      λ—— 计算长细比，λ = l&0&/i；", True, False)
            WriteZWL_U_D("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format$(fY17, "###0.00"), True, False)

            Input(nFileNum, fY15)
            Input(nFileNum, fY14)
            Input(nFileNum, fY13)
            Input(nFileNum, fY12)

            ' Printed in the order u_z, u_s, w0. For example, 1.250×0.800×0.300 = 0.300 kN/m².
            WriteZW_U_D("风荷载标准值：W&k&=u&z&×u&s&×w&0& = " & Format$(fY13, "###0.000") & "×" & Format$(fY12, "###0.000") & "×" & Format$(fY14, "###0.000"), False, False)
            WriteZWL_U_D("=" & Format$(fY15, "###0.000") & "kN/m#2#", True, False)

            Input(nFileNum, fQ1)
            Input(nFileNum, fM1)
            Input(nFileNum, fM2)
            Input(nFileNum, fM3)

            ' The wind moment is saved in fM4 because fQ1 is overwritten when the axial-force
            ' values are read further down.
            fM4 = fQ1
            frmTest.InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            frmTest.InsertString("=" & Format$(fLiveL_XiShu, "###0.00") & "×0.6×" & Format$(fM1, "###0.000") & "×", False)
            frmTest.InsertString(Format$(fM2, "###0.000") & "×", False)
            frmTest.InsertString(Format$(fM3, "###0.000") & "×", False)
            frmTest.InsertString(Format$(fM3, "###0.000") & "/10=", False)
            frmTest.InsertString(Format$(fQ1, "###0.000") & "kN.m；", False)
            frmTest.InsertLineString("", False)

            WriteZWL_U_D("风荷载设计值产生的立杆段轴力 N&wk&计算公式", True, False)

            WriteZWL_U_D("                 N&wk& = n&wa&W&k&l&a&H#2#/2B", True, False)
            WriteZWL_U_D("其中  B —— 模板支撑架横向宽度(m)；", True, False)
            WriteZWL_U_D("      n&wa& —— 模板支撑架单元框架纵向跨数；", True, False)


            ' Seven values follow: N_wk, the span count n_wa, W_k, l_a, H, an integer that is not
            ' printed, and the width B.
            Input(nFileNum, fY7)
            Input(nFileNum, nAa)
            Input(nFileNum, fM1)
            Input(nFileNum, fM2)
            Input(nFileNum, fM3)
            Input(nFileNum, nTemp)
            Input(nFileNum, fM5)
            WriteSpace(16, False)
            ' For example, n_wa = 4, W_k = 0.300, l_a = 0.900, H = 5.000 and B = 6.000 give
            ' 4×0.3×0.9×25/12 = 2.250 kN.
            WriteZWL_U_D("N&wk& = " & Format$(nAa, "###0") & "×" & Format$(fM1, "###0.000") & "×" & Format$(fM2, "###0.000") & "×" & Format$(fM3, "###0.000") & "#2#/(2×" & Format$(fM5, "###0.000") & ") = " & Format$(fY7, "###0.000") & "kN", True, False)

            frmTest.InsertString("      N", False)
            WriteDownNote("w", False)
            frmTest.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            frmTest.InsertLineString("", False)

            WriteSpace(16, False)
            '计算轴心压力
            Input(nFileNum, fY1)
            Input(nFileNum, fM1)
            Input(nFileNum, fM2)
            Input(nFileNum, fQ1)

            frmTest.InsertString("N", False)
            WriteDownNote("w", False)
            frmTest.InsertString("=" & Format$(fDeadL_XiShu, "###0.000") & "×" & Format$(fM1, "###0.000"), False)
            frmTest.InsertString("+" & Format$(fLiveL_XiShu, "###0.000") & "×" & Format$(fM2, "###0.000"), False)
            frmTest.InsertString("+ " & Format$(fLiveL_XiShu, "###0.00") & "×0.6×" & Format$(fQ1, "###0.000") & "=" & Format$(fY1, "###0.000") & "kN", False)
            frmTest.InsertLineString("", False)
            Input(nFileNum, fY5)
            Input(nFileNum, fY2)

            WriteZWL_U_D("立杆稳定性验算：l&0&=" & Format$(fY4, "###0.000") & "m；", True, False)
            WriteZWL_U_D("     λ=l&0&/i=" & Format$(fY4 * 1000, "###0") & "/" & Format$(fY17 * 10, "###0.0") & "=" & Format$(fY5, "###0.000"), True, False)

            WriteZWL_U_D("     查相关规范附表可得 φ=" & Format$(fY2, "###0.000"), True, False)
            Input(nFileNum, fY7)
            Input(nFileNum, nPole)

            ' fM5 held the width B and is reused for N_w. It is only formatted in the stress line
            ' below.
            fM5 = fY1

            WriteZWL_U_D("根据承载力线性插值得到:", True, False)
            ' Adds the bending term, with the moment ×10⁶ (kN·m to N·mm) over W ×1000 (cm³ to
            ' mm³), to the axial term, then divides by k0.
            WriteZWL_U_D("     σ=(" & Format$(gfImp_XiShu, "###0.00") & "×" & Format$(fM5 * 1000, "###0") & "/(" & Format$(fY2, "###0.000") & "×" & CSng(fY16 * 100) & ")+" & Format$(gfImp_XiShu, "###0.00") & "×" & Format$(fM4 * 1000 * 1000, "###0") & "/" & Format$(fY11 * 1000, "###0") & ")/" & Format$(fY10, "###0.00") & " = " & Format$(fY7, "###0.000") & "N/mm#2#,", True, False)

            If nPole = 1 Then
                WriteW("     考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("     考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)

            frmTest.InsertLineString("", False)
        Else
            ' Without wind, the same 23 values are read and discarded so the next section starts
            ' at the right position.
            Input(nFileNum, fY15)
            Input(nFileNum, fY14)
            Input(nFileNum, fY13)
            Input(nFileNum, fY12)
            Input(nFileNum, fQ1)
            Input(nFileNum, fM1)
            Input(nFileNum, fM2)
            Input(nFileNum, fM3)
            Input(nFileNum, fY7)
            Input(nFileNum, nAa)
            Input(nFileNum, fM1)
            Input(nFileNum, fM2)
            Input(nFileNum, fM3)
            Input(nFileNum, nTemp)
            Input(nFileNum, fM5)
            Input(nFileNum, fY1)
            Input(nFileNum, fM1)
            Input(nFileNum, fM2)
            Input(nFileNum, fQ1)
            Input(nFileNum, fY5)
            Input(nFileNum, fY2)
            Input(nFileNum, fY7)
            Input(nFileNum, nPole)
        End If
        frmTest = Nothing
    End Sub

    '顶承载的龙骨的验算
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fLianP1 As Single, fLianP2 As Single, fLianP3 As Single
        Dim strTemp As String = ""

        ' The file's concentrated-force values follow the 16 values consumed by WriteLianLoad.
        Input(nFileNum, strTemp)
        Dim frmTest As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        frmTest.InsertLineString("", False)
        frmTest.InsertString("龙骨按照均布荷载计算。", False)
        frmTest.InsertLineString("", False)
        SetBlackBold(False)
        WriteT3("1.荷载的计算", False)
        frmTest.InsertLineString("", False)
        SetDefault(False)
        WriteLianLoad(nFileNum, strPath)
        Input(nFileNum, fLianP1)
        Input(nFileNum, fLianP2)
        Input(nFileNum, fLianP3)
        frmTest.InsertString("计算单元内的龙骨集中力为(" & Format$(fLianP1, "###0.000") & "+", False)
        frmTest.InsertString(Format$(fLianP2, "###0.000") & ")×", False)
        frmTest.InsertString(Format$(fLianP3, "###0.000"), False)
        ' This is the one result computed here rather than read from the file. For example,
        ' (2.000+1.500)×0.900 = 3.150 kN.
        frmTest.InsertString("=" & Format$((fLianP1 + fLianP2) * fLianP3, "###0.000") & "kN", False)
        frmTest.InsertLineString("", False)
        frmTest = Nothing

        ' frmTest2 is the same shared control fetched again. Section code 4 then writes the joist
        ' checks from the current file position.
        Dim frmTest2 As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        SetBlackBold(False)
        WriteT3("2.龙骨的计算", False)
        SetDefault(False)
        ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        frmTest2 = Nothing
    End Sub

    ' 纵向钢管的计算写入函数 nType=1:标准值；nType=2:设计值

    '顶承载的龙骨的验算
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fGA1 As Single, fGA2 As Single, fGA3 As Single, fGA4 As Single, fGA5 As Single, fGB As Single
        Dim fMax As Single, fM1 As Single, fM2 As Single, fW As Single, fI As Single
        Dim fPQ1 As Single, fPQ2 As Single, fPQ3 As Single, fPQ4 As Single
        Dim nF1 As Integer
        Dim strTemp As String = ""

        Input(nFileNum, strTemp)
        Dim frmTest As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        frmTest.InsertLineString("", False)
        frmTest.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
        frmTest.InsertLineString("", False)
        ' WritePlateSect reads and prints the tube section properties, so it must be called before
        ' the load values are read.
        ComMB_Fun.WritePlateSect(nFileNum)

        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(28, False)
        frmTest.InsertString("纵向钢管计算简图", False)
        frmTest.InsertLineString("", False)
        WriteT3("1.荷载的计算：", False)
        frmTest.InsertLineString("", False)
        SetDefault(False)
        ' q1 uses four values, printed as a+b×c with the file's result. The next two loads use
        ' three values each.
        Input(nFileNum, fGA1)
        Input(nFileNum, fGA2)
        Input(nFileNum, fGA3)
        Input(nFileNum, fGA5)
        frmTest.InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：", False)
        frmTest.InsertLineString("", False)
        WriteSpace(12, False)
        frmTest.InsertString("q", False)
        WriteDownNote("1", False)
        frmTest.InsertString(" =" & Format$(fGA1, "###0.000") & "+", False)
        frmTest.InsertString(Format$(fGA2, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fGA3, "###0.000") & "", False)
        frmTest.InsertString("=" & Format$(fGA5, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)
        Input(nFileNum, fGA1)
        Input(nFileNum, fGA2)
        Input(nFileNum, fGA5)
        frmTest.InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
        frmTest.InsertLineString("", False)
        WriteSpace(12, False)
        frmTest.InsertString("q", False)
        WriteDownNote("21", False)
        frmTest.InsertString(" = " & Format$(fGA1, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fGA2, "###0.000"), False)
        frmTest.InsertString("=" & Format$(fGA5, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertString("(3)施工荷载标准值(kN/m)：", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)
        Input(nFileNum, fGA1)
        Input(nFileNum, fGA2)
        Input(nFileNum, fGA5)
        WriteSpace(12, False)
        frmTest.InsertString("q", False)
        WriteDownNote("22", False)
        frmTest.InsertString(" = " & Format$(fGA1, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fGA2, "###0.000"), False)
        frmTest.InsertString("=" & Format$(fGA5, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)
        Input(nFileNum, fGA1)
        Input(nFileNum, fGA2)
        Input(nFileNum, fGA5)
        frmTest.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("2", False)
        frmTest.InsertString(" = " & Format$(fGA1, "###0.000") & "+", False)
        frmTest.InsertString(Format$(fGA2, "###0.000"), False)
        frmTest.InsertString("=" & Format$(fGA5, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)
        WriteT3("2.抗弯强度计算", False)
        frmTest.InsertLineString("", False)
        SetDefault(False)
        frmTest.InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)
        frmTest.InsertLineString("", False)

        frmTest.InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertString("最大弯矩计算公式如下:", False)
        frmTest.InsertLineString("", False)

        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)
        SetDefault(False)
        frmTest.InsertLineString("", False)

        frmTest.InsertString("最大支座力计算公式如下:", False)
        frmTest.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100, 100, True, False)
        SetDefault(False)

        ' The design loads: q1 is the dead factor times one value, and q2 the live factor times
        ' two values. fPQ3 keeps the total live load for the moment formula.
        Input(nFileNum, fPQ1)
        Input(nFileNum, fM1)
        frmTest.InsertString("静荷载 q1 = ", False)
        frmTest.InsertString(Format$(fDeadL_XiShu, "###0.00") & "×", False)
        frmTest.InsertString(Format$(fPQ1, "###0.000") & "=", False)
        frmTest.InsertString(Format$(fM1, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)

        Input(nFileNum, fPQ2)
        Input(nFileNum, fPQ1)
        Input(nFileNum, fPQ3)
        frmTest.InsertString("活荷载 q2 = ", False)
        frmTest.InsertString(Format$(fLiveL_XiShu, "###0.00") & "×", False)
        frmTest.InsertString(Format$(fPQ2, "###0.000") & "+", False)
        frmTest.InsertString(Format$(fLiveL_XiShu, "###0.00") & "×", False)
        frmTest.InsertString(Format$(fPQ1, "###0.000") & "=", False)
        frmTest.InsertString(Format$(fPQ3, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)
        Input(nFileNum, fGA1)
        Input(nFileNum, fPQ3)
        Input(nFileNum, fM1)
        Input(nFileNum, fGA5)
        frmTest.InsertString("最大弯矩 M", False)
        WriteDownNote("max", False)
        ' Three-span coefficients 0.10 and 0.117 times the span squared. For example, q1 = 2.0, q2
        ' = 1.5 and l = 1.2 give (0.2+0.1755)×1.44 ≈ 0.541 kN·m.
        frmTest.InsertString("=(0.10×" & Format$(fGA1, "###0.000") & "+", False)
        frmTest.InsertString("0.117×" & Format$(fPQ3, "###0.000") & ")×", False)
        frmTest.InsertString(Format$(fM1, "###0.000"), False)
        WriteUpNote("2", False)
        frmTest.InsertString("=" & Format$(fGA5, "###0.000") & "kN.m", False)
        frmTest.InsertLineString("", False)

        Input(nFileNum, fGA5)

        ' This reuses q1, q2 and span fM1 from the moment block. For example, the same loads give
        ' (1.1×2.0+1.2×1.5)×1.2 = 4.80 kN.
        frmTest.InsertString("最大支座力 N = (1.1×" & Format$(fGA1, "###0.000"), False)
        frmTest.InsertString("+1.2×" & Format$(fPQ3, "###0.00"), False)
        frmTest.InsertString(")×" & Format$(fM1, "###0.00"), False)
        frmTest.InsertString("=" & Format$(fGA5, "###0.000") & "kN", False)
        frmTest.InsertLineString("", False)

        Input(nFileNum, fGA1)
        Input(nFileNum, fM1)
        Input(nFileNum, fGA5)
        frmTest.InsertString("抗弯计算强度 f", False)
        ' The moment ×10⁶ converts kN·m to N·mm before dividing by W. For example, 0.541 and
        ' 4490.0 give about 120.5 N/mm².
        frmTest.InsertString("=" & Format$(fGA1, "###0.000") & "×10", False)
        WriteUpNote("6", False)
        frmTest.InsertString("/" & Format$(fM1, "###0.0"), False)
        frmTest.InsertString("=" & Format$(fGA5, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        frmTest.InsertLineString("", False)
        ' The verdict flag comes from the file. Only 1 counts as passing, and the printed limit is
        ' fSteelT_Strength.
        Input(nFileNum, nF1)

        If nF1 = 1 Then
            WriteW("纵向钢管的抗弯计算强度小于" & Format$(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的抗弯计算强度大于" & Format$(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        frmTest.InsertLineString("", False)
        SetBlackBold(False)
        WriteT3("3.挠度计算", False)
        frmTest.InsertLineString("", False)
        SetDefault(False)
        frmTest.InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertString("计算公式如下:", False)
        frmTest.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100, True, False)
        SetDefault(False)
        Input(nFileNum, fM1)
        frmTest.InsertString("静荷载 q1 = ", False)
        frmTest.InsertString(Format$(fM1, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)
        Input(nFileNum, fM1)
        Input(nFileNum, fPQ2)
        Input(nFileNum, fPQ1)
        frmTest.InsertString("活荷载 q2 = ", False)
        frmTest.InsertString(Format$(fM1, "###0.000") & "+", False)
        frmTest.InsertString(Format$(fPQ2, "###0.000") & "=", False)
        frmTest.InsertString(Format$(fPQ1, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)
        Input(nFileNum, fM1)
        Input(nFileNum, fM2)
        Input(nFileNum, fPQ2)
        Input(nFileNum, fPQ1)
        Input(nFileNum, fI)
        Input(nFileNum, fGA5)
        frmTest.InsertLineString("", False)
        frmTest.InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertString("V=(0.677×", False)
        frmTest.InsertString(Format$(fM1, "###0.000") & "+0.990×", False)
        frmTest.InsertString(Format$(fM2, "###0.000") & ")×", False)
        frmTest.InsertString(Format$(fPQ2, "###0.0"), False)
        WriteUpNote("4", False)
        frmTest.InsertString("/(100×" & Format$(fPQ1, "###0.00") & "×10", False)
        WriteUpNote("5", False)
        frmTest.InsertString("×" & Format$(fI, "###0.0") & ")", False)
        frmTest.InsertString("=" & Format$(fGA5, "###0.000") & "mm", False)
        frmTest.InsertLineString("", False)
        ' fM1 is the span printed in the limit text. The file's flag covers both the span/150 and
        ' the 10 mm limits.
        Input(nFileNum, fM1)
        Input(nFileNum, nF1)
        If nF1 = 1 Then
            WriteW("纵向钢管的最大挠度小于" & Format$(fM1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的最大挠度大于" & Format$(fM1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
            gblnOpt = False
        End If
        frmTest.InsertLineString("", False)
        frmTest = Nothing
    End Sub

    ' 纵向钢管的计算写入函数 nType=0:标准值；nType=1:设计值
    '顶承载的龙骨的验算
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fGA1 As Single, fGA2 As Single, fGA3 As Single, fGA5 As Single
        Dim fM1 As Single, fM2 As Single, fW As Single, fI As Single
        Dim fPQ2 As Single, fPQ1 As Single, fPQ3 As Single
        Dim nF1 As Integer
        Dim strTemp As String = ""

        Input(nFileNum, strTemp)
        Dim frmTest As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        frmTest.InsertLineString("", False)
        frmTest.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
        frmTest.InsertLineString("", False)
        ComMB_Fun.WritePlateSect(nFileNum)

        WriteT3("1.荷载的计算", False)
        frmTest.InsertLineString("", False)
        SetDefault(False)
        ' The load block is shared with WriteSlabWood and consumes the same 16 values.
        WriteLianLoad(nFileNum, strPath)
        frmTest = Nothing

        Dim frmTest2 As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        WriteT3("2.抗弯强度计算", False)
        frmTest2.InsertLineString("", False)
        SetDefault(False)
        ' Reads nine values for the moment, the shear and the support force.
        WriteLianMQ(nFileNum, strPath)

        Input(nFileNum, fM1)
        Input(nFileNum, fM2)
        Input(nFileNum, fGA5)
        frmTest2.InsertString("抗弯计算强度 f", False)
        frmTest2.InsertString("=" & Format$(fM1, "###0.000") & "×10", False)
        WriteUpNote("6", False)
        frmTest2.InsertString("/" & Format$(fM2, "###0.0"), False)
        frmTest2.InsertString("=" & Format$(fGA5, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        frmTest2.InsertLineString("", False)
        Input(nFileNum, nF1)

        If nF1 = 1 Then
            WriteW("纵向钢管的抗弯计算强度小于" & Format$(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的抗弯计算强度大于" & Format$(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If
        frmTest2.InsertLineString("", False)
        SetDefault(False)
        frmTest2.InsertLineString("", False)
        WriteT3("3.挠度计算", False)
        frmTest2.InsertLineString("", False)
        SetDefault(False)
        ' The read order differs from WriteSlabGang1: q1, q2, span, E, I, then the deflection
        ' result in fI.
        Input(nFileNum, fM1)
        Input(nFileNum, fGA5)
        Input(nFileNum, fM2)
        Input(nFileNum, fPQ3)
        Input(nFileNum, fPQ1)
        Input(nFileNum, fI)
        frmTest2.InsertLineString("", False)
        frmTest2.InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
        frmTest2.InsertLineString("", False)
        frmTest2.InsertString("V=(0.677×", False)
        frmTest2.InsertString(Format$(fM1, "###0.000") & "+0.990×", False)
        frmTest2.InsertString(Format$(fGA5, "###0.000") & ")×", False)
        frmTest2.InsertString(Format$(fM2, "###0.0"), False)
        WriteUpNote("4", False)
        frmTest2.InsertString("/(100×" & Format$(fPQ3, "###0.00") & "×10", False)
        WriteUpNote("5", False)
        frmTest2.InsertString("×" & Format$(fPQ1, "###0.0") & ")", False)
        frmTest2.InsertString("=" & Format$(fI, "###0.000") & "mm", False)
        frmTest2.InsertLineString("", False)
        Input(nFileNum, fM1)
        Input(nFileNum, nF1)

        If nF1 = 1 Then
            WriteW("纵向钢管的最大挠度小于" & Format$(fM1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的最大挠度大于" & Format$(fM1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        frmTest2.InsertLineString("", False)
        frmTest2 = Nothing
    End Sub

    '模板面板的计算
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fM1 As Single, fM2 As Single, fP1 As Single, fP2 As Single, fP3 As Single
        Dim nType As Long
        Dim strTemp As String = ""

        ' After the marker comes a type code. 0 selects the three-span text and section code 7,
        ' and any other value selects the simply supported text and code 18.
        Input(nFileNum, strTemp)
        Dim frmTest As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        frmTest.InsertLineString("", False)
        Input(nFileNum, nType)
        If nType = 0 Then
            frmTest.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
        Else
            frmTest.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
        End If
        frmTest.InsertLineString("", False)
        ' q1 is printed as fM2×fP1×fM1 + fP2×fM1, where fM1 appears twice as the width factor.
        Input(nFileNum, fM1)
        Input(nFileNum, fM2)
        Input(nFileNum, fP1)         'bhh
        Input(nFileNum, fP2)         'bh
        Input(nFileNum, fP3)
        frmTest.InsertString("静荷载标准值 q1 = " & Format$(fM2, "###0.000"), False)
        frmTest.InsertString("×" & Format$(fP1, "###0.000"), False)
        frmTest.InsertString("×" & Format$(fM1, "###0.000"), False)
        frmTest.InsertString("+" & Format$(fP2, "###0.000"), False)
        frmTest.InsertString("×" & Format$(fM1, "###0.000"), False)
        frmTest.InsertString("=" & Format$(fP3, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)
        ' Four values are read, but the second is not printed. It is still consumed so that
        ' WriteBookFunction starts at the right value.
        Input(nFileNum, fM1)
        Input(nFileNum, fM2)
        Input(nFileNum, fP1)
        Input(nFileNum, fP3)
        frmTest.InsertString("活荷载标准值 q2 = " & Format$(fP1, "###0.000"), False)
        frmTest.InsertString("×" & Format$(fM1, "###0.000"), False)
        frmTest.InsertString("=" & Format$(fP3, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)
        If nType = 0 Then
            ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        Else                            '简支梁的强度和刚度计算
            ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        End If
        frmTest = Nothing
    End Sub

    '写模板面板计算的函数
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fM1 As Single, fM2 As Single, fP1 As Single, fP2 As Single, fP3 As Single
        Dim nType As Long

        ' This writer reads the type code directly, with no leading label string, unlike the other
        ' section writers.
        Input(nFileNum, nType)
        Dim frmTest As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        frmTest.InsertLineString("", False)
        ' Types 0–3, 6 and 8 use the multi-span text, Write_MB_ProduceA and code 5. Type 5 uses
        ' the simply supported text and code 18. All other types use the three-span text and code
        ' 7.
        If nType <= 3 Or nType = 6 Or nType = 8 Then
            frmTest.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
            frmTest.InsertLineString("", False)
            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        Else
            If nType = 5 Then
                frmTest.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            Else
                frmTest.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            End If
            frmTest.InsertLineString("", False)

            Input(nFileNum, fM1)
            Input(nFileNum, fM2)
            Input(nFileNum, fP1)         'bhh
            Input(nFileNum, fP2)         'bh
            Input(nFileNum, fP3)
            ' The opening bracket "0.9×(" for nMark_GuiFan = 3 or "n_fXishu×(" for 5 is closed by
            ' the ")=" below. Other values print no bracket.
            If nMark_GuiFan = 3 Then
                frmTest.InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format$(fM2, "###0.000"), False)
            ElseIf nMark_GuiFan = 5 Then
                frmTest.InsertString("考虑结构重要系数，静荷载标准值 q1 =" & Format$(n_fXishu, "###0.00") & "×(" & Format$(fM2, "###0.000"), False)
            Else
                frmTest.InsertString("静荷载标准值 q1 = " & Format$(fM2, "###0.000"), False)
            End If
            frmTest.InsertString("×" & Format$(fP1, "###0.000"), False)
            frmTest.InsertString("×" & Format$(fM1, "###0.000"), False)
            frmTest.InsertString("+" & Format$(fP2, "###0.000"), False)
            frmTest.InsertString("×" & Format$(fM1, "###0.000"), False)
            If nMark_GuiFan = 3 Then
                frmTest.InsertString(")=" & Format$(fP3, "###0.000") & "kN/m", False)
            ElseIf nMark_GuiFan = 5 Then
                frmTest.InsertString(")=" & Format$(fP3, "###0.000") & "kN/m", False)
            Else
                frmTest.InsertString("=" & Format$(fP3, "###0.000") & "kN/m", False)
            End If
            frmTest.InsertLineString("", False)
            Input(nFileNum, fM1)
            Input(nFileNum, fM2)
            Input(nFileNum, fP1)
            Input(nFileNum, fP3)
            If nMark_GuiFan = 3 Then
                frmTest.InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format$(fM2, "###0.000"), False)
            ElseIf nMark_GuiFan = 5 Then
                frmTest.InsertString("考虑结构重要系数，活荷载标准值 q2 =" & Format$(n_fXishu, "###0.00") & "×(" & Format$(fM2, "###0.000"), False)
            Else
                frmTest.InsertString("活荷载标准值 q2 = (" & Format$(fM2, "###0.000"), False)
            End If
            frmTest.InsertString("+" & Format$(fP1, "###0.000"), False)

            frmTest.InsertString(")×" & Format$(fM1, "###0.000"), False)
            frmTest.InsertString("=" & Format$(fP3, "###0.000") & "kN/m", False)
            frmTest.InsertLineString("", False)
            If nType = 5 Then                  '简支梁的强度和刚度计算
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            Else
                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If
        End If
        frmTest = Nothing
    End Sub

    '模板的计算
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim fQ1 As Single, fQ2 As Single, fQ3 As Single, fQ4 As Single, fP1 As Single

        Dim frmTest As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        frmTest.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
        frmTest.InsertLineString("", False)

        WriteT3("1.荷载的计算：", False)
        frmTest.InsertLineString("", False)
        ' Four values give q1 as a three-factor product.
        Input(nFileNum, fQ1)
        Input(nFileNum, fQ2)
        Input(nFileNum, fQ3)
        Input(nFileNum, fP1)

        frmTest.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
        frmTest.InsertLineString("", False)
        WriteSpace(12, False)
        frmTest.InsertString("q", False)
        WriteDownNote("1", False)
        frmTest.InsertString(" = " & Format$(fQ1, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fQ2, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fQ3, "###0.000"), False)
        frmTest.InsertString("=" & Format$(fP1, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)

        ' Five values give q2 = a×b×(2×c+d)/d. For example, 0.5×0.3×(2×0.6+0.2)/0.2 = 1.05 kN/m.
        Input(nFileNum, fQ1)
        Input(nFileNum, fQ2)
        Input(nFileNum, fQ3)
        Input(nFileNum, fQ4)
        Input(nFileNum, fP1)

        frmTest.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        frmTest.InsertLineString("", False)
        WriteSpace(12, False)
        frmTest.InsertString("q", False)
        WriteDownNote("2", False)
        frmTest.InsertString(" = " & Format$(fQ1, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fQ2, "###0.000") & "×(2×", False)
        frmTest.InsertString(Format$(fQ3, "###0.000") & "+", False)
        frmTest.InsertString(Format$(fQ4, "###0.000") & ")/", False)
        frmTest.InsertString(Format$(fQ4, "###0.000"), False)
        frmTest.InsertString("=" & Format$(fP1, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)

        frmTest.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)

        Input(nFileNum, fQ1)
        Input(nFileNum, fQ2)
        Input(nFileNum, fQ3)
        Input(nFileNum, fQ4)
        Input(nFileNum, fP1)

        frmTest.InsertString("经计算得到，活荷载标准值 P", False)
        WriteDownNote("1", False)
        frmTest.InsertString(" = (" & Format$(fQ1, "###0.000") & "+", False)
        frmTest.InsertString(Format$(fQ2, "###0.000") & ")×", False)
        frmTest.InsertString(Format$(fQ3, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fQ4, "###0.000"), False)
        frmTest.InsertString("=" & Format$(fP1, "###0.000") & "kN", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)

        Input(nFileNum, fQ1)
        Input(nFileNum, fQ2)
        Input(nFileNum, fQ3)
        ' The importance-factor bracket opened here is closed by the ")=" below, which is chosen
        ' with the same test on nMark_GuiFan.
        If nMark_GuiFan = 3 Then
            frmTest.InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False)
        ElseIf nMark_GuiFan = 5 Then
            frmTest.InsertString("考虑结构重要系数，均布荷载 q =" & Format$(n_fXishu, "###0.00") & "×(", False)
        Else
            frmTest.InsertString("均布荷载 q = ", False)
        End If
        frmTest.InsertString(Format$(fDeadL_XiShu, "###0.00") & "×", False)
        frmTest.InsertString(Format$(fQ1, "###0.000") & "+", False)
        frmTest.InsertString(Format$(fDeadL_XiShu, "###0.00") & "×", False)
        If nMark_GuiFan = 3 Or nMark_GuiFan = 5 Then
            frmTest.InsertString(Format$(fQ2, "###0.000") & ")=", False)
        Else
            frmTest.InsertString(Format$(fQ2, "###0.000") & "=", False)
        End If
        frmTest.InsertString(Format$(fQ3, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)

        '按照两边简支考虑
        Input(nFileNum, fQ1)
        Input(nFileNum, fQ2)
        If nMark_GuiFan = 3 Then
            frmTest.InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×", False)
        ElseIf nMark_GuiFan = 5 Then
            frmTest.InsertString("考虑结构重要系数，集中荷载 P =" & Format$(n_fXishu, "###0.00") & "×", False)
        Else
            frmTest.InsertString("集中荷载 P = ", False)
        End If
        frmTest.InsertString(Format$(fLiveL_XiShu, "###0.00") & "×", False)
        frmTest.InsertString(Format$(fQ1, "###0.000") & "=", False)
        frmTest.InsertString(Format$(fQ2, "###0.000") & "kN", False)
        frmTest.InsertLineString("", False)

        frmTest.InsertLineString("", False)
        frmTest = Nothing
    End Sub

    '模板安拆一些参数
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fQ1 As Single, fQ2 As Single, fQ3 As Single, fQ4 As Single, fP1 As Single, fG1 As Single, fG2 As Single
        Dim frmTest As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' Five groups are read, with 4, 3, 4, 3 and 2 values, 16 in total. Callers rely on this
        ' count to find their own values.
        Input(nFileNum, fQ1)
        Input(nFileNum, fQ2)
        Input(nFileNum, fQ3)
        Input(nFileNum, fP1)
        frmTest.InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
        frmTest.InsertLineString("", False)
        WriteSpace(12, False)
        frmTest.InsertString("q", False)
        WriteDownNote("11", False)
        frmTest.InsertString(" = " & Format$(fQ1, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fQ2, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fQ3, "###0.000"), False)
        frmTest.InsertString("=" & Format$(fP1, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)

        Input(nFileNum, fQ1)
        Input(nFileNum, fQ2)
        Input(nFileNum, fP1)
        frmTest.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        frmTest.InsertLineString("", False)
        WriteSpace(12, False)
        frmTest.InsertString("q", False)
        WriteDownNote("12", False)
        frmTest.InsertString(" = " & Format$(fQ1, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fQ2, "###0.000"), False)
        frmTest.InsertString("=" & Format$(fP1, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)

        frmTest.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        frmTest.InsertLineString("", False)
        Input(nFileNum, fQ1)
        Input(nFileNum, fQ2)
        Input(nFileNum, fQ4)
        Input(nFileNum, fP1)

        frmTest.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("2", False)
        frmTest.InsertString(" = (" & Format$(fQ1, "###0.000") & "+", False)
        frmTest.InsertString(Format$(fQ2, "###0.000") & ")×", False)
        frmTest.InsertString(Format$(fQ4, "###0.000"), False)
        frmTest.InsertString("=" & Format$(fP1, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)
        Input(nFileNum, fQ1)
        Input(nFileNum, fQ2)
        Input(nFileNum, fQ3)
        frmTest.InsertString("静荷载 q1 = ", False)
        ' The design lines print the global factors copied in WriteBasicValue, not the fields.
        frmTest.InsertString(Format$(gfDeadL_XiShu, "###0.00") & "×", False)
        frmTest.InsertString(Format$(fQ1, "###0.000") & "+", False)
        frmTest.InsertString(Format$(gfDeadL_XiShu, "###0.00") & "×", False)
        frmTest.InsertString(Format$(fQ2, "###0.000") & "=", False)
        frmTest.InsertString(Format$(fQ3, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)

        Input(nFileNum, fQ1)
        Input(nFileNum, fQ2)
        frmTest.InsertString("活荷载 q2 = ", False)
        frmTest.InsertString(Format$(gfLiveL_XiShu, "###0.00") & "×", False)
        frmTest.InsertString(Format$(fQ1, "###0.000") & "=", False)
        frmTest.InsertString(Format$(fQ2, "###0.000") & "kN/m", False)
        frmTest.InsertLineString("", False)

        frmTest = Nothing
    End Sub

    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fQ1 As Single, fQ2 As Single, fQ3 As Single
        Dim frmTest As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' Three values per line, for the moment, shear and support force. For example, span 0.90
        ' and q = 5.00 print 0.1×5.00×0.90×0.90 = 0.405 kN·m.
        Input(nFileNum, fQ1)
        Input(nFileNum, fQ2)
        Input(nFileNum, fQ3)

        frmTest.InsertString("最大弯矩 M = 0.1ql", False)
        WriteUpNote("2", False)
        frmTest.InsertString("=0.1×" & Format$(fQ2, "###0.00"), False)
        frmTest.InsertString("×" & Format$(fQ1, "###0.00"), False)
        frmTest.InsertString("×" & Format$(fQ1, "###0.00"), False)
        frmTest.InsertString("=" & Format$(fQ3, "###0.000") & "kN.m", False)
        frmTest.InsertLineString("", False)

        Input(nFileNum, fQ1)
        Input(nFileNum, fQ2)
        Input(nFileNum, fQ3)

        frmTest.InsertString("最大剪力 Q=0.6×", False)
        frmTest.InsertString(Format$(fQ1, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fQ2, "###0.000") & "=", False)
        frmTest.InsertString(Format$(fQ3, "###0.000") & "kN", False)
        frmTest.InsertLineString("", False)

        Input(nFileNum, fQ1)
        Input(nFileNum, fQ2)
        Input(nFileNum, fQ3)

        frmTest.InsertString("最大支座力 N=1.1×", False)
        frmTest.InsertString(Format$(fQ1, "###0.000") & "×", False)
        frmTest.InsertString(Format$(fQ2, "###0.000") & "=", False)
        frmTest.InsertString(Format$(fQ3, "###0.000") & "kN", False)
        frmTest.InsertLineString("", False)

        frmTest = Nothing
    End Sub


    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim fMr1 As Single, fMr2 As Single, fMr3 As Single, fMr4 As Single, fMr5 As Single, fM As Single, fMR As Single
        Dim fM1 As Single, fM2 As Single, nStable As Integer
        Dim strTemp As String = ""

        ' The wind and no-wind branches each read ten values in the same order, so the file layout
        ' is the same either way.
        Input(nFileNum, strTemp)
        Dim frmTest As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        frmTest.InsertLineString("依据规范模板支架应进行整体抗倾覆验算。", False)
        frmTest.InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
        WriteS_U_D("        M&T&<M&R&", True, False)
        WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
        WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)

        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-Stability.bmp", 100, 100, True, False)
        SetDefault(False)
        frmTest.InsertLineString("", False)
        If blnWind = 1 Then
            Input(nFileNum, fMr1)
            Input(nFileNum, fMr2)
            Input(nFileNum, fMr3)
            Input(nFileNum, fMr4)
            Input(nFileNum, fMr5)
            Input(nFileNum, fM)
            Input(nFileNum, fMR)
            WriteZWL_U_D("抗倾覆力矩:", True, False)
            ' This is the only term computed in place, fMr3/fMr2/fMr4. The rest of the expression
            ' is printed from file values, with the result fMR.
            WriteZWL_U_D("M&R&=" & Format$(fMr1, "###0.000") & "#2#×" & Format$(fMr2, "###0.000") & "×(" & Format$(fMr3 / fMr2 / fMr4, "###0.000") & "+" & Format$(fMr5, "###0.000") & ")+2×(" & Format$(fM, "###0.000") & "×" & Format$(fMr1, "###0.000") & "×" & Format$(fMr2, "###0.000") & ")×" & Format$(fMr1, "###0.000") & "/2=" & Format$(fMR, "###0.000") & "kN.m", True, False)

            Input(nFileNum, fM1)
            Input(nFileNum, fM2)
            WriteZWL_U_D("倾覆力矩:", True, False)
            ' The overturning moment is printed as 3 × gfImp_XiShu × one file value, with the
            ' file's result.
            WriteZWL_U_D("M&T&=3×" & Format$(gfImp_XiShu, "###0.000") & "×" & Format$(fM1, "###0.000") & " = " & Format$(fM2, "###0.000") & "kN.m", True, False)
            Input(nFileNum, nStable)
            If nStable = 1 Then
                SetRed_Color(False)
                WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
            Else
                SetGreen_Color(False)
                WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                gblnOpt = False
            End If
            SetDefault(False)
        Else
            Input(nFileNum, fMr1)
            Input(nFileNum, fMr2)
            Input(nFileNum, fMr3)
            Input(nFileNum, fMr4)
            Input(nFileNum, fMr5)
            Input(nFileNum, fM)
            Input(nFileNum, fMR)
            Input(nFileNum, fM1)
            Input(nFileNum, fM2)
            Input(nFileNum, nStable)
            WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)
            SetDefault(False)
        End If
        frmTest = Nothing
    End Sub

    '对基础的计算
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fY1 As Single
        Dim nBase As Integer
        Dim strTemp As String = ""

        Input(nFileNum, strTemp)
        Dim frmTest As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        frmTest.InsertString("立杆基础底面的平均压力应满足下式的要求", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertString("                   p ≤ f", False)
        WriteDownNote("a", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)
        ' Reads p, N, Ag, f_a, k_c and f_ak in that order, then the verdict. For example, N = 12
        ' and Ag = 0.10 give p = 120, and f_a = 1.0×140 = 140, a pass. All of these come from the
        ' file.
        Input(nFileNum, fY1)               '基础底面的平均压力
        frmTest.InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False)
        WriteUpNote("2", False)
        frmTest.InsertString(")，p = N/Ag；p = " & Format$(fY1, "###0.00"), False)
        frmTest.InsertLineString("", False)
        Input(nFileNum, fY1)               '上部结构的轴向力设计值
        frmTest.InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format$(fY1, "###0.00"), False)
        frmTest.InsertLineString("", False)
        Input(nFileNum, fY1)               '基础底面面积
        frmTest.InsertString("      Ag", False)
        frmTest.InsertString(" —— 基础底面面积 (m", False)
        WriteUpNote("2", False)
        frmTest.InsertString(")；Ag", False)
        frmTest.InsertString(" = " & Format$(fY1, "###0.00"), False)
        frmTest.InsertLineString("", False)
        Input(nFileNum, fY1)               '地基承载力设计值
        frmTest.InsertString("     f", False)
        WriteDownNote("a", False)
        frmTest.InsertString(" —— 地基承载力设计值 (kN/m", False)
        WriteUpNote("2", False)
        frmTest.InsertString(")；f", False)
        WriteDownNote("a", False)
        frmTest.InsertString(" = " & Format$(fY1, "###0.00"), False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertString("地基承载力设计值应按下式计算", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertString("                   f", False)
        WriteDownNote("a", False)
        frmTest.InsertString(" = k", False)
        WriteDownNote("c", False)
        frmTest.InsertString(" × f", False)
        WriteDownNote("ak", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)
        Input(nFileNum, fY1)               '脚手架地基承载力调整系数
        frmTest.InsertString("其中  k", False)
        WriteDownNote("c", False)
        frmTest.InsertString(" —— 脚手架地基承载力调整系数；k", False)
        WriteDownNote("c", False)
        frmTest.InsertString(" = " & Format$(fY1, "###0.00"), False)
        frmTest.InsertLineString("", False)
        Input(nFileNum, fY1)               '地基承载力特征值
        frmTest.InsertString("     f", False)
        WriteDownNote("ak", False)
        frmTest.InsertString(" —— 地基承载力特征值；f", False)
        WriteDownNote("ak", False)
        frmTest.InsertString(" = " & Format$(fY1, "###0.00"), False)
        frmTest.InsertLineString("", False)

        ' Only 1 counts as passing. Any other value prints the failure and clears gblnOpt.
        Input(nFileNum, nBase)
        If nBase = 1 Then
            WriteW("地基承载力的计算满足要求!", True, True, False)
        Else
            WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
            gblnOpt = False
        End If
        frmTest.InsertLineString("", False)
        SetDefault(False)
        frmTest = Nothing
    End Sub

    '计算楼板的强度是否足够
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fMoni As Single, fGangjin As Single, fGangdu1 As Single, fGangdu2 As Single
        Dim fB As Single, fH As Single, fH0 As Single, fL As Single, fC As Single, fTemp As Single
        Dim fS11 As Single, fS12 As Single, fS13 As Single, fS14 As Single, fS15 As Single
        Dim fS21 As Single, fS22 As Single, fS23 As Single, fS24 As Single, fS25 As Single
        Dim fS31 As Single, fS1 As Single
        Dim nTian As Integer, nIndex As Integer, nShu1 As Integer, nShu2 As Integer
        Dim i As Integer, nTangceng As Integer, nzTemp As Integer
        Dim strTemp As String = ""
        Dim nTemp As Integer


        Input(nFileNum, strTemp)
        Dim frmTest As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        frmTest.InsertLineString("", False)
        SetBlackBold(False)
        frmTest.InsertString("1.计算楼板强度说明", False)
        frmTest.InsertLineString("", False)
        SetDefault(False)
        frmTest.InsertLineString("", False)
        ' The span is read first. The next three values are the steel grade, area As and f_y.
        Input(nFileNum, fL)
        frmTest.InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取", False)
        frmTest.InsertString(Format$(fL, "###0.00") & "m，楼板承受的荷载按照线均布考虑。", False)
        frmTest.InsertLineString("", False)
        Input(nFileNum, nTemp)
        Input(nFileNum, fB)
        Input(nFileNum, fH)
        frmTest.InsertString("宽度范围内配筋" & Format$(nTemp, "###0") & "级钢筋，", False)
        frmTest.InsertString("配筋面积A", False)
        WriteDownNote("s", False)
        frmTest.InsertString("=" & Format$(fB, "###0.0") & "mm", False)
        WriteUpNote("2", False)
        frmTest.InsertString("，f", False)
        WriteDownNote("y", False)
        frmTest.InsertString("=" & Format$(fH, "###0.0") & "N/mm", False)
        WriteUpNote("2", False)
        frmTest.InsertString("。", False)
        frmTest.InsertLineString("", False)
        Input(nFileNum, fB)
        Input(nFileNum, fH)
        Input(nFileNum, fH0)
        frmTest.InsertString("板的截面尺寸为 b×h=", False)
        frmTest.InsertString(Format$(fB, "###0") & "mm×", False)
        frmTest.InsertString(Format$(fH, "###0") & "mm，截面有效高度 h", False)
        WriteDownNote("0", False)
        frmTest.InsertString("=" & Format$(fH0, "###0") & "mm。", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)
        ' Layers are checked at multiples of this period. For example, 7 days gives 7, 14, 21… and
        ' the loop prints them under headings 2., 3., 4.… because heading 1 is the explanation.
        Input(nFileNum, nTian)
        frmTest.InsertString("按照楼板每" & Format$(nTian, "###0") & "天浇筑一层，所以需要验算", False)
        frmTest.InsertString(Format$(nTian, "###0") & "天、", False)
        frmTest.InsertString(Format$(2 * nTian, "###0") & "天、", False)
        frmTest.InsertString(Format$(3 * nTian, "###0") & "天...的", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertString("承载能力是否满足荷载要求，其计算简图如下：", False)
        frmTest.InsertLineString("", False)
        frmTest.InsertLineString("", False)

        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SLAB.BMP", 100, 100, True, False)
        SetDefault(False)
        ' This count sets how many layer blocks follow. Each block reads more values as i grows.
        Input(nFileNum, nTangceng)

        For i = 1 To nTangceng
            SetBlackBold(False)
            frmTest.InsertString(Format$(i + 1, "###0") & ".计算楼板混凝土", False)
            frmTest.InsertString(Format$(i * nTian, "###0") & "天的强度是否满足承载力要求", False)
            frmTest.InsertLineString("", False)
            SetDefault(False)
            frmTest.InsertLineString("", False)
            Input(nFileNum, fB)
            Input(nFileNum, fH)
            Input(nFileNum, fL)
            frmTest.InsertString("楼板计算长边" & Format$(fB, "###0.00") & "m，", False)
            frmTest.InsertString("短边" & Format$(fB, "###0.00"), False)
            frmTest.InsertString("×" & Format$(fH, "###0.00"), False)
            frmTest.InsertString("=" & Format$(fL, "###0.00") & "m，", False)
            frmTest.InsertLineString("", False)


            Input(nFileNum, nShu1)
            Input(nFileNum, nShu2)

            frmTest.InsertString("楼板计算范围内摆放" & Format$(nShu1, "#0"), False)
            frmTest.InsertString("×" & Format$(nShu2, "#0") & "排脚手架，", False)

            frmTest.InsertString("将其荷载转换为计算宽度内均布荷载。", False)
            frmTest.InsertLineString("", False)
            frmTest.InsertString("第" & Format$(i + 1, "###0") & "层楼板所需承受的荷载为", False)

            frmTest.InsertLineString("", False)
            Input(nFileNum, fB)
            Input(nFileNum, fH)
            Input(nFileNum, fL)
            Input(nFileNum, fGangdu2)
            WriteSpace(12, False)
            ' The first term is always multiplied by 1. Another row for the earlier i−1 slabs is
            ' added only from the second layer on.
            frmTest.InsertString("q=" & Format$(1, "###0") & "×", False)
            frmTest.InsertString(Format$(gfDeadL_XiShu, "###0.00") & "×(", False)
            frmTest.InsertString(Format$(fB, "###0.00") & "+", False)
            frmTest.InsertString(Format$(fH, "###0.00") & "×", False)
            frmTest.InsertString(Format$(fL, "###0.00") & ")+", False)
            frmTest.InsertLineString("", False)
            If i > 1 Then
                WriteSpace(12, False)
                frmTest.InsertString("  " & Format$(i - 1, "###0") & "×", False)
                frmTest.InsertString(Format$(gfDeadL_XiShu, "###0.00") & "×(", False)
                frmTest.InsertString(Format$(fB, "###0.00") & "+", False)
                frmTest.InsertString(Format$(fH, "###0.00") & "×", False)
                frmTest.InsertString(Format$(fGangdu2, "###0.00") & ")+", False)
                frmTest.InsertLineString("", False)
            End If

            Input(nFileNum, fB)
            Input(nFileNum, fH)
            Input(nFileNum, fL)
            WriteSpace(12, False)
            frmTest.InsertString("  " & Format$(i, "###0") & "×", False)
            frmTest.InsertString(Format$(gfDeadL_XiShu, "###0.00") & "×(", False)
            frmTest.InsertString(Format$(fB, "###0.00") & "×", False)
            frmTest.InsertString(Format$(nShu1, "###0") & "×", False)
            frmTest.InsertString(Format$(nShu2, "###0") & "/", False)
            frmTest.InsertString(Format$(fH, "###0.00") & "/", False)
            frmTest.InsertString(Format$(fL, "###0.00") & ")+", False)
            frmTest.InsertLineString("", False)
            Input(nFileNum, fB)
            Input(nFileNum, fH)
            Input(nFileNum, fGangdu2)
            WriteSpace(12, False)
            frmTest.InsertString("  ", False)
            frmTest.InsertString(Format$(gfLiveL_XiShu, "###0.00") & "×", False)
            frmTest.InsertString(Format$(fH, "###0.00") & " = ", False)
            frmTest.InsertString(Format$(fGangdu2, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            frmTest.InsertString("", False)
            frmTest.InsertLineString("", False)

            ' The strip load is computed here as the width times the area load from above.
            Input(nFileNum, fB)
            frmTest.InsertString("计算单元板带所承受均布荷载q=", False)
            frmTest.InsertString(Format$(fB, "###0.00") & "×", False)
            frmTest.InsertString(Format$(fGangdu2, "###0.00") & "=", False)
            frmTest.InsertString(Format$(fGangdu2 * fB, "###0.00") & "kN/m", False)
            frmTest.InsertLineString("", False)


            ' Values below 0.5 select the one-way formula, which reads three values. Otherwise the
            ' two-way formula reads four, so the file must follow the same choice. For example, q
            ' = 10 and l = 3 give 10×9/12 = 7.50 kN·m.
            Input(nFileNum, fC)

            If fC < 0.5 Then
                frmTest.InsertString("板带所需承担的最大弯矩按照两边固接单向板计算", False)
                frmTest.InsertLineString("", False)

                Input(nFileNum, fB)
                Input(nFileNum, fH)
                Input(nFileNum, fGangdu2)
                WriteSpace(12, False)
                frmTest.InsertString("M", False)
                WriteDownNote("max", False)
                frmTest.InsertString("=ql", False)
                WriteUpNote("2", False)
                frmTest.InsertString("/12=" & Format$(fB, "###0.00") & "×", False)
                frmTest.InsertString(Format$(fH, "###0.00"), False)
                WriteUpNote("2", False)
                frmTest.InsertString("/12=" & Format$(fGangdu2, "###0.00") & "kN.m", False)
                frmTest.InsertLineString("", False)
            Else
                frmTest.InsertString("板带所需承担的最大弯矩按照四边固接双向板计算", False)
                frmTest.InsertLineString("", False)
                Input(nFileNum, fB)
                Input(nFileNum, fH)
                Input(nFileNum, fL)
                Input(nFileNum, fGangdu2)
                WriteSpace(12, False)
                frmTest.InsertString("M", False)
                WriteDownNote("max", False)
                frmTest.InsertString("=" & Format$(fB, "###0.0000") & "×ql", False)
                WriteUpNote("2", False)
                frmTest.InsertString("=" & Format$(fB, "###0.0000") & "×", False)
                frmTest.InsertString(Format$(fH, "###0.00") & "×", False)
                frmTest.InsertString(Format$(fL, "###0.00"), False)
                WriteUpNote("2", False)
                frmTest.InsertString("=" & Format$(fGangdu2, "###0.00") & "kN.m", False)
                frmTest.InsertLineString("", False)
            End If

            frmTest.InsertLineString("", False)
            ' The strength percentage, the concrete grades and f_c follow, each printed as read.
            Input(nFileNum, fB)
            Input(nFileNum, fH)
            WriteSpace(12, False)
            frmTest.InsertString("按照混凝土的强度换算", False)
            frmTest.InsertLineString("", False)
            frmTest.InsertString("得到" & Format$(i * nTian, "###0"), False)
            frmTest.InsertString("天后混凝土强度达到", False)
            frmTest.InsertString(Format$(fH, "###0.00") & "%，C", False)
            Input(nFileNum, fB)
            Input(nFileNum, fH)
            frmTest.InsertString(Format$(fB, "###0.0") & "混凝土强度近似等效为C", False)
            frmTest.InsertString(Format$(fH, "###0.0") & "。", False)
            frmTest.InsertLineString("", False)

            Input(nFileNum, fB)
            frmTest.InsertString("混凝土轴心抗压强度设计值为f", False)
            WriteDownNote("c", False)
            frmTest.InsertString("=" & Format$(fB, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            frmTest.InsertLineString("", False)
            frmTest.InsertLineString("", False)
            frmTest.InsertString("则可以得到矩形截面相对受压区高度：", False)
            frmTest.InsertLineString("", False)
            WriteSpace(12, False)
            PowerBmp.InsertLaDing(strPath, 10, False)
            frmTest.InsertString("= A", False)
            WriteDownNote("s", False)
            frmTest.InsertString("f", False)
            WriteDownNote("y", False)
            frmTest.InsertString("/bh", False)
            WriteDownNote("0", False)
            frmTest.InsertString("f", False)
            WriteDownNote("c", False)
            frmTest.InsertString(" = ", False)

            ' ξ is printed as As·f_y over b·h0·f_c, using six values.
            Input(nFileNum, fB)
            Input(nFileNum, fH)
            frmTest.InsertString(Format$(fB, "###0.00") & "×", False)
            frmTest.InsertString(Format$(fH, "###0.00") & "/(", False)

            Input(nFileNum, fB)
            Input(nFileNum, fH)
            Input(nFileNum, fL)
            Input(nFileNum, fGangdu2)

            frmTest.InsertString(Format$(fB, "###0.00") & "×", False)
            frmTest.InsertString(Format$(fH, "###0.00") & "×", False)
            frmTest.InsertString(Format$(fL, "###0.00") & ")=", False)
            frmTest.InsertString(Format$(fGangdu2, "###0.00"), False)
            frmTest.InsertLineString("", False)
            frmTest.InsertLineString("", False)
            Input(nFileNum, fB)
            WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)
            frmTest.InsertLineString("", False)

            WriteSpace(12, False)
            frmTest.InsertString("", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("s", False)
            frmTest.InsertString("=" & Format$(fB, "###0.000"), False)
            frmTest.InsertLineString("", False)
            ' The capacity M_i = α_s·b·h0²·f_c is printed from five values and the result. The
            ' ×10⁻⁶ brings N·mm back to kN·m.
            Input(nFileNum, fB)
            Input(nFileNum, fH)
            Input(nFileNum, fL)
            frmTest.InsertLineString("", False)
            frmTest.InsertString("此层楼板所能承受的最大弯矩为：", False)
            frmTest.InsertLineString("", False)
            WriteSpace(12, False)
            frmTest.InsertString("M", False)
            WriteDownNote(Format$(i, "###0"), False)
            frmTest.InsertString("=", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("s", False)
            frmTest.InsertString("bh", False)
            WriteDownNote("0", False)
            WriteUpNote("2", False)
            frmTest.InsertString("f", False)
            WriteDownNote("c", False)
            frmTest.InsertString(" = " & Format$(fB, "###0.000") & "×", False)
            frmTest.InsertString(Format$(fH, "###0.000") & "×", False)
            frmTest.InsertString(Format$(fL, "###0.000"), False)
            WriteUpNote("2", False)

            Input(nFileNum, fB)
            Input(nFileNum, fGangdu2)
            frmTest.InsertString("×" & Format$(fB, "###0.0") & "×10", False)
            WriteUpNote("-6", False)


            frmTest.InsertString("=" & Format$(fGangdu2, "###0.0") & "kN.m", False)
            frmTest.InsertLineString("", False)
            frmTest.InsertLineString("", False)

            '判断是否满足
            frmTest.InsertString("结论：由于", False)
            PowerBmp.InsertLaDing(strPath, 9, False)
            frmTest.InsertString("M", False)
            WriteDownNote("i", False)
            frmTest.InsertString(" = ", False)

            ' The inner loop reads i layer capacities. For example, the third layer consumes three
            ' values before the sum.
            For nzTemp = 1 To i

                Input(nFileNum, fB)
                If nzTemp <> 1 Then
                    frmTest.InsertString("+", False)
                End If
                frmTest.InsertString(Format$(fB, "###0.00"), False)
            Next nzTemp
            Input(nFileNum, fGangdu2)
            frmTest.InsertString("=" & Format$(fGangdu2, "###0.00"), False)

            ' The verdict flag comes from the file. 0 prints "<" and says the supports below must
            ' stay, and any other value allows removal. Neither branch changes gblnOpt.
            Input(nFileNum, fB)
            Input(nFileNum, nTemp)
            If nTemp = 0 Then
                frmTest.InsertString(" < M", False)
                WriteDownNote("max", False)
                frmTest.InsertString("=" & Format$(fB, "###0.00"), False)
                frmTest.InsertLineString("", False)

                frmTest.InsertString("所以第" & Format$(i * nTian, "###0"), False)
                frmTest.InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。", False)
                frmTest.InsertLineString("", False)
                frmTest.InsertString("第" & Format$(i + 1, "###0"), False)
                frmTest.InsertString("层以下的模板支撑必须保存。", False)
                frmTest.InsertLineString("", False)
            Else
                frmTest.InsertString(" > M", False)
                WriteDownNote("max", False)
                frmTest.InsertString("=" & Format$(fB, "###0.00"), False)
                frmTest.InsertLineString("", False)
                frmTest.InsertString("所以第" & Format$(i * nTian, "###0"), False)
                frmTest.InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。", False)
                frmTest.InsertLineString("", False)
                frmTest.InsertString("第" & Format$(i + 1, "###0"), False)
                frmTest.InsertString("层以下的模板支撑可以拆除。", False)
                frmTest.InsertLineString("", False)
            End If
            frmTest.InsertLineString("", False)
        Next

        frmTest.InsertLineString("", False)
        frmTest = Nothing
    End Sub

End Class
