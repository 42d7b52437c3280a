''' <summary>
''' Writes the DB11/T 1871-2021 ring-lock scaffold calculation report. Every value comes from one
''' sequential data file, so the order of Input calls across all methods must match the order in
''' which that file was written, field for field.
''' </summary>
Public Class Jsj_LunKou_BJ
    Inherits ClsBK

    '《建筑施工轮扣式钢管脚手架安全技术规程》DB11/T 1871-2021


    Dim NGk, NQk As Double '立杆承受的恒荷载标准值和活荷载标准值
    ''' <summary>
    ''' Used for every bitmap in the report, each loaded from strPath &amp; "BMP\...".
    ''' WriteJiSuanShu sets it to Nothing once the report is done.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    Private yFunc As New Jsj_Function
    '==========================================================
    Private IndexLian As Integer '1--单扣件 2--双扣件
    Private NumBigPole As Integer '1--单排 2--双排
    '==========================================================
    Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)

        JSS_Title() '加入书名

        ' Reads every section from the data file under strWork and writes it into the shared
        ' report control. Any failing check clears gblnOpt, and so does any section that stops on
        ' a bad marker.
        Write_Jing_Book(strPath, strWork)

        ' gblnOpt is only ever cleared in this class, by a failing or skipped check. The closing
        ' pass line is written only if it is still True.
        If gblnOpt = True Then
            ' Pass lines across the class call WriteW with True as the first argument. Failure
            ' lines pass False, so this closing line follows the pass style.
            WriteW("建筑施工轮扣式钢管脚手架计算满足要求！", True, True, True)
        End If
        ' The instance cannot insert images after this, so each instance writes one report.
        PowerBmp = Nothing

    End Sub

    ''' <summary>
    ''' Writes the report heading, then the strTestVersionBookTitle line in green. It then restores
    ''' the default style so the first section heading starts from plain formatting. Nothing is read
    ''' from the data file here, so the file position is not affected.
    ''' </summary>
    Private Sub JSS_Title()



        Dim mytext As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        WriteT1("建筑施工轮扣式钢管脚手架计算书(北京)", False)
        ' The green colour applies only to the next write. SetDefault right after it keeps the
        ' colour from spreading into the sections.
        SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False)
        SetDefault(False)
        mytext = Nothing

    End Sub

    ''' <summary>
    ''' Opens CAL_XXXX.DAT under strWork and passes the same file number to each section. The file
    ''' is read strictly forward, so the sections must run in this order. Each section has to
    ''' consume its whole block, because the next section starts reading where the previous one
    ''' stopped.
    ''' </summary>
    Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)


        Dim strfile9 As String
        ' Holds the handle from FreeFile. Every section reads through this same number, which is
        ' how they share one file position.
        Dim nFileNum As Integer
        '=====================================================

        strfile9 = strWork & "CAL_XXXX.DAT"
        ' FreeFile returns a number not in use at this moment. It stays reserved until FileClose
        ' at the end of this method.
        nFileNum = FreeFile()
        ' OpenMode.Input gives forward-only, comma and line separated reads. There is no seeking
        ' back, so a section that reads one field too many or too few shifts every value after it.
        FileOpen(nFileNum, strfile9, OpenMode.Input)

        ' frmTestMyControl.MyRechTxt1 is the one control that every section writes into. The
        ' report text therefore appears in exactly the order of the calls below.
        Dim mytext As MyRechTxt2 = frmTestMyControl.MyRechTxt1



        ' Each section follows the same pattern. The heading style is set, the numbered heading is
        ' inserted, the default style is restored, and then the section method reads its block and
        ' writes its body.
        SetHead_2(False)
        mytext.InsertLineString("一、规范依据及计算参数:", False)
        SetDefault(False)
        ' Must stay first. It sets gfImp_XiShu, fSteelT_Str300, fSteelT_Strength and the dead and
        ' live load factors, and every later section prints these globals.
        WriteBasicValue(nFileNum, strPath) '规范名称

        SetHead_2(False)

        mytext.InsertLineString("二、横向水平杆的计算:", False)
        SetDefault(False)
        ' The transverse bar block comes before the longitudinal bar block in the data file, so
        ' CalSmallPole2 has to run before CalBigPole2.
        CalSmallPole2(nFileNum, strPath) ' 计算小横杆


        SetHead_2(False)

        mytext.InsertLineString("三、纵向水平杆的计算:", False)
        SetDefault(False)
        CalBigPole2(nFileNum, strPath)

        SetHead_2(False)

        mytext.InsertLineString("四、轮扣节点连接盘抗剪承载力的计算:", False)
        SetDefault(False)
        ' Reads the LunKou_Result: block. This block sits between the two bar blocks and the LOAD:
        ' block.
        WriteKouJian_FF(nFileNum, strPath)

        SetHead_2(False)

        mytext.InsertLineString("五、脚手架荷载标准值:", False)
        SetDefault(False)
        ' Besides printing, this stores NGk and NQk in fields that WriteBaseForce needs later.
        ' Moving it after WriteBaseForce would leave the foundation pressure built from stale or
        ' zero loads.
        WriteLoad(nFileNum, strPath) ' 荷载计算

        SetHead_2(False)

        mytext.InsertLineString("六、立杆的稳定性计算:", False)
        SetDefault(False)

        '临时
        If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then


            ' Sections six to eight, and all their reads, run only when yFuncTestAccount returns
            ' False for the combined account flags and strTestVersionBookEnd. Otherwise the report
            ' stops after the section six heading, and the remaining blocks stay unread when the
            ' file is closed.
            WritePoleStability(nFileNum, strPath)


            SetHead_2(False)


            mytext.InsertLineString("七、连墙件的计算:", False)
            SetDefault(False)

            ' Reads the Lian_Result: block. Its length varies with the wind flag and the
            ' connection type read inside it.
            WriteLianWall(nFileNum, strPath)

            SetHead_2(False)

            mytext.InsertLineString("八、立杆的地基承载力计算:", False)
            SetDefault(False)
            ' Last section. It depends on NGk and NQk from WriteLoad earlier in this same call.
            WriteBaseForce(nFileNum, strPath)
            '============================================================================
            mytext = Nothing
        End If


        ' Runs on both paths of the account check above. This returns nFileNum to the pool that
        ' FreeFile draws from.
        FileClose(nFileNum)

    End Sub

    ''' <summary>
    ''' Reads the general parameters and prints them. It also sets the factor and strength globals
    ''' used by every later section.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)


        Dim strText20 As String
        Dim GangGuan_Strength As Single
        Dim Pole_Long, Pole_Wide As Single
        Dim LiveForce, AnQuan_Force, Gang_Wide As Single
        Dim LianKind, LiveNum, JiaoBan_Num As Integer '施工层数
        Dim strLeiShu As String

        ' Leading label of the basic block. It is read and discarded without the marker check the
        ' later sections use.
        Input(nFileNum, strText20)
        ' These globals are read once here and used by every later section for factors and limits.
        Input(nFileNum, nMark_GuiFan) '规范依据
        ' gfImp_XiShu is the γ0 printed in each σ = γ0·M/W line and in the joint design value.
        Input(nFileNum, gfImp_XiShu)
        ' fSteelT_Str300 is shown here as the pole steel strength. fSteelT_Strength, read next, is
        ' the horizontal bar limit printed in the bar strength verdicts.
        Input(nFileNum, fSteelT_Str300)
        Input(nFileNum, fSteelT_Strength)

        '==========================================================================

        If nMark_GuiFan = 0 Then


            ' Every design load line later prints these two factors. Example: a design load of
            ' 1.30 × G + 1.50 × Q for each of the two values of nMark_GuiFan.
            gfDeadL_XiShu = 1.3
            gfLiveL_XiShu = 1.5
        Else


            gfDeadL_XiShu = 1.3
            gfLiveL_XiShu = 1.5
        End If
        '==========================================================================
        Dim mytext As MyRechTxt2 = frmTestMyControl.MyRechTxt1


        SetHead_2(False)
        ' The list of standards is fixed text. Nothing here reads the data file.
        WriteZWL_U_D("依据规范:", True, False)
        SetDefault(False)
        WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
        WriteZWL_U_D("《建筑工程轮扣式钢管脚手架安全技术规程》DB11/T 1871-2021", True, False)
        WriteZWL_U_D("《建筑结构可靠性设计统一标准》GB50068-2018", True, False)

        WriteZWL_U_D("《建筑施工脚手架安全技术统一标准》GB51210-2016", True, False)

        WriteZWL_U_D("《建筑结构荷载规范》GB50009-2012", True, False)
        WriteZWL_U_D("《钢结构设计标准》GB50017-2017", True, False)
        WriteZWL_U_D("《混凝土结构设计规范》GB50010-2010", True, False)
        WriteZWL_U_D("《建筑地基基础设计规范》GB50007-2011", True, False)
        SetHead_2(False)
        WriteZWL_U_D("计算参数:", True, False)
        SetDefault(False)
        WriteSpace(32, False)
        ' The scaffold diagram is inserted at 100 by 100 after 32 spaces of indent. The caption
        ' line that follows is padded by hand to sit under it.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lun.J.bmp", 100, 100, True, False)

        SetDefault(False)
        WriteZWL_U_D("                  图  轮扣式脚手架示意图", True, False)



        ' Tube sizes and materials come from FindValue lookups by key, not from the data file.
        ' Adding or removing one of these lines does not move the file position.
        WriteZW_U_D("立杆钢管选择：" & "φ" & getdata(FindValue("BJLKJ立杆钢管直径", "")) & "×" & getdata(FindValue("BJLKJ立杆钢管壁厚", "")) & "mm,", False, False)

        WriteZWL_U_D("立杆钢管材质选用" & getdata(FindValue("BJLKJ立杆钢管材质数值", "")) & "，", True, False)

        WriteZW_U_D("水平杆钢管选择：" & "φ" & getdata(FindValue("BJLKJ水平杆钢管直径", "")) & "×" & getdata(FindValue("BJLKJ水平杆钢管壁厚", "")) & "mm,", False, False)

        WriteZWL_U_D("水平杆钢管材质选用" & getdata(FindValue("BJLKJ水平杆钢管材质数值", "")) & "。", True, False)

        ' The strength reduction factor is printed with two decimals. It is only displayed, never
        ' multiplied into the strengths shown below.
        Input(nFileNum, GangGuan_Strength)
        '==========================================================================

        WriteZWL_U_D("Q355钢管强度为300N/mm#2#，Q235钢管强度为205.0 N/mm#2#；", True, False)
        ' γ0 is printed from the FindValue lookup here, while the σ formulas later print
        ' gfImp_XiShu from the data file.
        WriteZWL_U_D("结构重要性系数取" & getdata(FindValue("BJLKJ结构重要性系数", "")) & "；", True, False)

        WriteZWL_U_D("钢管强度折减系数取" & Format(GangGuan_Strength, "###0.00") & "；", True, False)
        WriteZWL_U_D("", True, False)
        WriteZWL_U_D("考虑脚手架重复使用和折旧情况：", True, False)
        ' One decimal is used, so a strength of 205 prints as 205.0.
        WriteZW_U_D("立杆钢管强度设计值取" & Format(fSteelT_Str300, "###0.0") & "N/mm#2#，", False, False)

        WriteZWL_U_D("水平钢管强度设计值取" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#。", True, False)

        ' The height is printed with one decimal. Pole_Long is not used after this line.
        Input(nFileNum, Pole_Long)
        WriteZWL_U_D("双排脚手架搭设高度" & Format(Pole_Long, "###0.0") & "m；", True, False)

        ' The four geometry values arrive in the order longitudinal spacing, transverse spacing,
        ' distance to structure, step. Each is printed as soon as it is read.
        Input(nFileNum, Pole_Wide)
        ' Pole_Wide is reused for each printed dimension. Each value is shown immediately after it
        ' is read.
        WriteZW_U_D("立杆的纵距" & Format(Pole_Wide, "###0.00") & "m，", False, False)

        Input(nFileNum, Pole_Wide)
        WriteZWL_U_D("立杆的横距" & Format(Pole_Wide, "###0.00") & "m，", True, False)


        Input(nFileNum, Pole_Wide)
        WriteZW_U_D("内排架距离结构" & Format(Pole_Wide, "###0.00") & "m，", False, False)

        Input(nFileNum, Pole_Wide)
        WriteZWL_U_D("脚手架步距" & Format(Pole_Wide, "###0.00") & "m。", True, False)


        ' Read to keep the file position. The printed tie layout comes from FindValue, not from
        ' this value.
        Input(nFileNum, LianKind)
        WriteZW_U_D("连墙件采用" & getdata(FindValue("BJLKJ连墙件布置s", "")) & ",", False, False)
        ' Wall-tie spacing follows the tie layout code: vertical spacing first, then horizontal.
        Input(nFileNum, Pole_Wide)
        WriteZW_U_D("竖向间距" & Format(Pole_Wide, "###0.00") & "m，", False, False)

        Input(nFileNum, Pole_Wide)


        WriteZWL_U_D("水平间距" & Format(Pole_Wide, "###0.00") & "m。", True, False)

        ' Live load per square metre, then the number of working layers. The two reads are made
        ' before either is printed.
        Input(nFileNum, Pole_Wide)
        ' LiveNum is reused: the working-layer count here, then the board type code, then the
        ' railing type code.
        Input(nFileNum, LiveNum)
        WriteZW_U_D("施工活荷载为" & Format(Pole_Wide, "###0.0") & "kN/m#2#", False, False)
        ' Format with "#" prints nothing for 0, so a count of zero leaves a gap in the sentence.
        WriteZWL_U_D("，同时考虑" & Format(LiveNum, "#") & "层施工。", True, False)
        '================================================================================
        Input(nFileNum, LiveNum)
        ' After the board type code come the board load per square metre and the number of board
        ' layers.
        Input(nFileNum, LiveForce)
        Input(nFileNum, JiaoBan_Num)


        ' Codes 0 to 2 are named. Any other value, including negatives, prints the bamboo fence
        ' text.
        If LiveNum = 0 Then
            WriteZW_U_D("脚手板采用冲压钢板，", False, False)
        ElseIf LiveNum = 1 Then
            WriteZW_U_D("脚手板采用竹串片，", False, False)
        ElseIf LiveNum = 2 Then
            WriteZW_U_D("脚手板采用木板，", False, False)
        Else
            WriteZW_U_D("脚手板采用竹笆片，", False, False)
        End If

        strLeiShu = ""
        ' Example: a load of 0.35 and 2 layers give 荷载为0.35kN/m#2#，按照铺设2层计算。 The layer count uses
        ' "#" as well, so 0 layers leaves an empty count.
        strLeiShu = "荷载为" & Format(LiveForce, "###0.00") & "kN/m#2#，按照铺设" & Format(JiaoBan_Num, "#") & "层计算。"


        WriteZWL_U_D(strLeiShu, True, False)
        '================================================================================

        Input(nFileNum, LiveNum)
        Input(nFileNum, LiveForce)
        Input(nFileNum, AnQuan_Force)


        ' Same code mapping as the board: 0 to 2 are named, and every other value prints the
        ' bamboo fence text.
        If LiveNum = 0 Then
            WriteZW_U_D("栏杆采用冲压钢板，", False, False)
        ElseIf LiveNum = 1 Then
            WriteZW_U_D("栏杆采用竹串片，", False, False)
        ElseIf LiveNum = 2 Then
            WriteZW_U_D("栏杆采用木板，", False, False)
        Else
            WriteZW_U_D("栏杆采用竹笆片，", False, False)
        End If

        WriteZW_U_D("荷载为" & Format(LiveForce, "###0.00") & "kN/m", False, False)
        ' Four decimals are used, so a net load of 0.01 prints as 0.0100.
        WriteZWL_U_D("，安全网荷载取" & Format(AnQuan_Force, "###0.0000") & "kN/m#2#。", True, False)
        '================================================================================
        Input(nFileNum, LiveForce)
        Input(nFileNum, AnQuan_Force)
        Input(nFileNum, Gang_Wide)
        WriteZW_U_D("基本风压" & Format(LiveForce, "###0.00") & "kN/m#2#，高度变化系数" & Format(AnQuan_Force, "###0.0000"), False, False)

        WriteZWL_U_D("，体型系数" & Format(Gang_Wide, "###0.0000") & "。", True, False)

        '==========================================================================
        Input(nFileNum, LiveForce)
        Input(nFileNum, AnQuan_Force)
        Input(nFileNum, Gang_Wide)

        WriteZW_U_D("地基承载力特征值" & Format(LiveForce, "###0") & "kN/m#2#", False, False)
        WriteZW_U_D("，基础底面扩展面积" & Format(AnQuan_Force, "###0.000") & "m#2#", False, False)
        WriteZWL_U_D("，地基承载力调整系数" & Format(Gang_Wide, "###0.00") & "。", True, False)


        '==========================================================================

        WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        mytext = Nothing

    End Sub


    ''' <summary>
    ''' Longitudinal bar as a simply supported beam. Reads the BigPole: block: loads, moment,
    ''' stress, deflection and two verdict flags.
    ''' </summary>
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String)

        ' These locals are not tied to their names. Each group of reads loads them with whatever
        ' the next printed formula needs, so a value is valid only until the next Input into the
        ' same variable.
        Dim G_Crosswise_Pole_Leng, G_Crosswise_Pole_A, G_Crosswise_Pole_Total As Single


        Dim G_Vertical_Pole_Value, G_Vertical_Pole_MaxW As Single

        Dim G_Pole_Cond As Integer


        Dim strText20 As String

        ' The block marker must be read before any value, so that the position is past it even
        ' when the check below does not stop the method.
        Input(nFileNum, strText20)
        ' The method stops only when HasErr is True and the marker differs. With HasErr False, a
        ' wrong marker is ignored and reading continues.
        If HasErr = True And strText20 <> "BigPole:" Then
            MsgBox("小横杆计算结果参数传输出错！")
            gblnOpt = False
            Exit Sub
        End If
        '=======================================================================================

        Dim mytext As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        WriteZWL_U_D("纵向水平杆按照简支梁进行强度和挠度计算。", True, False)

        WriteT3("1.均布荷载值计算", False)

        ' First field of the block: the bar self-weight per metre, printed with three decimals.
        Input(nFileNum, G_Vertical_Pole_Value)
        WriteZWL_U_D("纵向水平杆的自重标准值  P&1&=" & Format(G_Vertical_Pole_Value, "###0.000") & "kN/m", True, False)

        '=========================================================================
        Input(nFileNum, G_Crosswise_Pole_Leng)
        Input(nFileNum, G_Crosswise_Pole_Total)
        Input(nFileNum, G_Vertical_Pole_Value)

        WriteZWL_U_D("脚手板的荷载标准值  P&2&=" & Format(G_Crosswise_Pole_Leng, "###0.000") & _
                     "×" & Format(G_Crosswise_Pole_Total, "###0.000") & "=" & _
                     Format(G_Vertical_Pole_Value, "###0.000") & "kN/m", True, False)
        '=========================================================================
        Input(nFileNum, G_Crosswise_Pole_Leng)
        Input(nFileNum, G_Crosswise_Pole_Total)
        Input(nFileNum, G_Vertical_Pole_Value)

        WriteZWL_U_D("      活荷载标准值  Q=" & Format(G_Crosswise_Pole_Leng, "###0.000") & _
                            "×" & Format(G_Crosswise_Pole_Total, "###0.000") & "=" & _
                            Format(G_Vertical_Pole_Value, "###0.000") & "kN/m", True, False)


        '================================================================================
        Input(nFileNum, G_Crosswise_Pole_Leng)
        Input(nFileNum, G_Crosswise_Pole_Total)
        Input(nFileNum, G_Crosswise_Pole_A)
        Input(nFileNum, G_Vertical_Pole_Value)

        WriteZW_U_D("      荷载设计值  q", False, False)
        ' The design load is 1.3 on each dead load plus 1.5 on live. Example: 1.30 × 0.040 + 1.30
        ' × 0.105 + 1.50 × 0.900 = 1.539 kN/m.
        WriteZW_U_D("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & _
        Format(G_Crosswise_Pole_Leng, "###0.000") & "+", False, False)
        WriteZW_U_D("" & Format(gfDeadL_XiShu, "###0.00") & "×" & _
          Format(G_Crosswise_Pole_Total, "###0.000") & "+", False, False)

        WriteZW_U_D("" & Format(gfLiveL_XiShu, "###0.00") & "×" & _
         Format(G_Crosswise_Pole_A, "###0.000"), False, False)

        WriteZWL_U_D("=" & Format(G_Vertical_Pole_Value, "###0.000") & "kN/m", True, False)


        '开始画图

        WriteSpace(16, False)
        ' The simply supported beam diagram is the same image CalSmallPole2 uses.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)

        SetDefault(False)

        WriteSpace(24, False)
        WriteZWL_U_D("纵向水平杆计算简图", True, False)

        '==========================================================================
        WriteT3("2.抗弯强度计算", False)

        WriteZWL_U_D("最大弯矩考虑为简支梁均布荷载作用下的弯矩", True, False)
        WriteZWL_U_D("均布荷载最大弯矩计算公式如下:", True, False)

        WriteSpace(4, False)

        '开始画图
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)

        SetDefault(False)


        ' Three fields: q, span l and the moment M. Example: 1.200 × 1.200²/8 = 0.216 kN·m.
        Input(nFileNum, G_Crosswise_Pole_Leng)
        Input(nFileNum, G_Crosswise_Pole_Total)
        Input(nFileNum, G_Vertical_Pole_Value)
        WriteZW_U_D("    M=" & Format(G_Crosswise_Pole_Leng, "###0.000") & "×" & _
                      Format(G_Crosswise_Pole_Total, "###0.000") & "#2#/8", False, False)

        WriteZWL_U_D("=" & Format(G_Vertical_Pole_Value, "###0.000") & "kN.m", True, False)

        ' Three fields: M, section modulus W in mm³, then the stress σ already computed in the
        ' file.
        Input(nFileNum, G_Crosswise_Pole_Leng)
        Input(nFileNum, G_Crosswise_Pole_Total)
        Input(nFileNum, G_Vertical_Pole_Value)


        ' M is in kN·m and W in mm³, so 10^6 converts M to N·mm. Example: 1.000 × 0.433 × 10^6 /
        ' 4490.0 = 96.4 N/mm².
        WriteZW_U_D("    σ=γ&0&M/W = " _
                     & Format(gfImp_XiShu, "###0.000") & "×" & _
           Format(G_Crosswise_Pole_Leng, "###0.000") & "×10#6#/" & _
           Format(G_Crosswise_Pole_Total, "###0.0"), False, False)
        WriteZWL_U_D("=" & Format(G_Vertical_Pole_Value, "###0.000") & "N/mm#2#", True, False)

        ' Strength verdict flag. Only 1 counts as a pass; 0 or any other value prints the failure
        ' line and clears gblnOpt.
        Input(nFileNum, G_Pole_Cond)
        If G_Pole_Cond = 1 Then

            ' The limit printed is fSteelT_Strength, which WriteBasicValue set, so that section
            ' must run first. The verdict itself is the file flag, where 1 means pass.
            WriteW("纵向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & _
                   "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & _
           "N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        End If

        '==========================================================================

        WriteZWL_U_D("", True, False)

        WriteT3("3.挠度计算", False)

        WriteZWL_U_D("最大挠度考虑为简支梁均布荷载作用下的挠度", True, False)

        WriteZWL_U_D("计算公式如下:", True, False)
        ''开始画图

        WriteSpace(4, False)

        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)

        SetDefault(False)



        ' Four fields: P1, P2, Q and the standard load that results, which the deflection formula
        ' uses next.
        Input(nFileNum, G_Crosswise_Pole_Leng)
        Input(nFileNum, G_Crosswise_Pole_Total)
        Input(nFileNum, G_Crosswise_Pole_A)
        Input(nFileNum, G_Vertical_Pole_Value)
        ' This section shows the standard load as P1 + (P2 + Q)/2, while the transverse bar shows
        ' P1 + P2 + Q.
        WriteZW_U_D("荷载标准值 q=" & Format(G_Crosswise_Pole_Leng, "###0.000") & _
                    "+(" & Format(G_Crosswise_Pole_Total, "###0.000") & "+" & _
                    Format(G_Crosswise_Pole_A, "###0.000"), False, False)
        WriteZWL_U_D(")/2 = " & Format(G_Vertical_Pole_Value, "###0.000") & "kN/m", True, False)


        ' Five fields in print order: q, span, the E mantissa, I, then the deflection V in mm.
        Input(nFileNum, G_Crosswise_Pole_Leng)
        Input(nFileNum, G_Crosswise_Pole_Total)
        Input(nFileNum, G_Crosswise_Pole_A)

        Input(nFileNum, G_Vertical_Pole_MaxW)
        Input(nFileNum, G_Vertical_Pole_Value)




        WriteZWL_U_D("简支梁均布荷载作用下的最大挠度", True, False)
        ' V = 5ql⁴/(384EI), with q in N/mm, l in mm, and E shown as a mantissa × 10^5 N/mm².
        ' Example: 5 × 0.900 × 1500⁴ / (384 × 2.06 × 10^5 × 107800) = 2.671 mm.
        WriteZW_U_D("    V=5.0×" & Format(G_Crosswise_Pole_Leng, "###0.000") & _
                    "×" & Format(G_Crosswise_Pole_Total, "###0.0"), False, False)

        WriteZW_U_D("#4#/(384×" & Format(G_Crosswise_Pole_A, "###0.00") & "×10#5#×" _
                    & Format(G_Vertical_Pole_MaxW, "###0.0") & ")", False, False)

        WriteZWL_U_D("=" & Format(G_Vertical_Pole_Value, "###0.000") & "mm", True, False)
        '==========================================================================

        Input(nFileNum, G_Crosswise_Pole_Leng)
        Input(nFileNum, G_Pole_Cond)


        If G_Pole_Cond = 1 Then
            ' The bound shown is the span / 150 and 10 mm. A 1500 mm span gives 10 mm. The pass or
            ' fail comes from the file flag.
            WriteW("纵向水平杆的最大挠度小于" & Format(G_Crosswise_Pole_Leng, "###0.0") & _
                      "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向水平杆的最大挠度大于" & Format(G_Crosswise_Pole_Leng, "###0.0") & _
                     "/150与10mm,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        mytext = Nothing

    End Sub

    ''' <summary>
    ''' Transverse bar, with the same layout as CalBigPole2 but reading the SmallPole: block.
    ''' </summary>
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Same reuse pattern as CalBigPole2: the names carry no fixed meaning across reads.
        Dim G_Crosswise_Pole_Leng, G_Crosswise_Pole_A, G_Crosswise_Pole_Total As Single
        Dim G_Cross_Pole_Value, G_Cross_Pole_MaxW As Single

        Dim G_Pole_Cond As Integer

        Dim strText20 As String


        ' Marker for this block. When it is checked and fails, nothing else in the block is read,
        ' and the next section starts reading from the field after the marker.
        Input(nFileNum, strText20)
        ' Jumps to the end label, which here has the same effect as Exit Sub.
        If HasErr = True And strText20 <> "SmallPole:" Then
            MsgBox("小横杆计算结果参数传输出错！")
            gblnOpt = False
            GoTo Lab_NEXT_30

        End If
        '=======================================================================================

        Dim mytext As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        WriteZWL_U_D("横向水平杆按照简支梁进行强度和挠度计算，", True, False)
        WriteZWL_U_D("按照水平杆上面的脚手板和活荷载作为均布荷载计算水平杆的最大弯矩和变形。", True, False)
        WriteT3("1.均布荷载值计算", False)

        ' Self-weight per metre of the transverse bar, the first value after the marker.
        Input(nFileNum, G_Cross_Pole_Value)
        WriteZWL_U_D("横向水平杆的自重标准值  P&1&=" & Format(G_Cross_Pole_Value, "###0.000") & "kN/m", True, False)

        '=========================================================================
        Input(nFileNum, G_Crosswise_Pole_Leng)
        Input(nFileNum, G_Crosswise_Pole_Total)
        Input(nFileNum, G_Cross_Pole_Value)

        WriteZWL_U_D("脚手板的荷载标准值  P&2&=" & Format(G_Crosswise_Pole_Leng, "###0.000") & _
                     "×" & Format(G_Crosswise_Pole_Total, "###0.000") & "=" & _
                     Format(G_Cross_Pole_Value, "###0.000") & "kN/m", True, False)

        ' Q from three fields in the same layout as P2.
        Input(nFileNum, G_Crosswise_Pole_Leng)
        Input(nFileNum, G_Crosswise_Pole_Total)
        Input(nFileNum, G_Cross_Pole_Value)


        WriteZWL_U_D("      活荷载标准值  Q=" & Format(G_Crosswise_Pole_Leng, "###0.000") & _
                            "×" & Format(G_Crosswise_Pole_Total, "###0.000") & "=" & _
                            Format(G_Cross_Pole_Value, "###0.000") & "kN/m", True, False)


        '================================================================================
        Input(nFileNum, G_Crosswise_Pole_Leng)
        Input(nFileNum, G_Crosswise_Pole_Total)
        Input(nFileNum, G_Crosswise_Pole_A)
        Input(nFileNum, G_Cross_Pole_Value)


        WriteZW_U_D("      荷载设计值  q", False, False)
        WriteZW_U_D("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & _
        Format(G_Crosswise_Pole_Leng, "###0.000") & "+", False, False)
        WriteZW_U_D("" & Format(gfDeadL_XiShu, "###0.00") & "×" & _
        Format(G_Crosswise_Pole_Total, "###0.000") & "+", False, False)
        WriteZW_U_D("" & Format(gfLiveL_XiShu, "###0.00") & "×" & _
         Format(G_Crosswise_Pole_A, "###0.000"), False, False)

        WriteZWL_U_D("=" & Format(G_Cross_Pole_Value, "###0.000") & "kN/m", True, False)

        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)

        SetDefault(False)

        WriteSpace(24, False)
        WriteZWL_U_D("横向水平杆计算简图", True, False)

        '==========================================================================
        WriteT3("2.抗弯强度计算", False)

        WriteZWL_U_D("最大弯矩考虑为简支梁均布荷载作用下的弯矩", True, False)
        WriteZWL_U_D("计算公式如下:", True, False)

        WriteSpace(4, False)

        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)

        SetDefault(False)


        Input(nFileNum, G_Crosswise_Pole_Leng)
        Input(nFileNum, G_Crosswise_Pole_Total)
        Input(nFileNum, G_Cross_Pole_Value)
        ' Example: 1.539 × 1.500² / 8 = 0.433 kN·m.
        WriteZW_U_D("    M=" & Format(G_Crosswise_Pole_Leng, "###0.000") & "×" & _
                      Format(G_Crosswise_Pole_Total, "###0.000") & "#2#/8", False, False)

        WriteZWL_U_D("=" & Format(G_Cross_Pole_Value, "###0.000") & "kN.m", True, False)


        ' Example: 1.000 × 0.612 × 10^6 / 5080.0 = 120.5 N/mm². The three fields are M, W and σ,
        ' in that order.
        Input(nFileNum, G_Crosswise_Pole_Leng)
        Input(nFileNum, G_Crosswise_Pole_Total)
        Input(nFileNum, G_Cross_Pole_Value)


        WriteZW_U_D("    σ=γ&0&M/W = " _
                     & Format(gfImp_XiShu, "###0.000") & "×" & _
           Format(G_Crosswise_Pole_Leng, "###0.000") & "×10#6#/" & _
           Format(G_Crosswise_Pole_Total, "###0.0"), False, False)
        WriteZWL_U_D("=" & Format(G_Cross_Pole_Value, "###0.000") & "N/mm#2#", True, False)

        ' Strength flag for the transverse bar. As in CalBigPole2, only 1 passes, and the printed
        ' limit is fSteelT_Strength.
        Input(nFileNum, G_Pole_Cond)
        If G_Pole_Cond = 1 Then

            WriteW("横向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & _
                   "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("横向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & _
           "N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        End If


        '==========================================================================

        WriteZWL_U_D("", True, False)

        WriteT3("3.挠度计算", False)

        WriteZWL_U_D("最大挠度考虑为简支梁均布荷载作用下的挠度", True, False)

        WriteZWL_U_D("计算公式如下:", True, False)
        ''开始画图

        WriteSpace(4, False)

        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)

        SetDefault(False)

        '==========================================================================
        Input(nFileNum, G_Crosswise_Pole_Leng)
        Input(nFileNum, G_Crosswise_Pole_Total)
        Input(nFileNum, G_Crosswise_Pole_A)
        Input(nFileNum, G_Cross_Pole_Value)
        WriteZW_U_D("荷载标准值 q=" & Format(G_Crosswise_Pole_Leng, "###0.000") & _
                    "+" & Format(G_Crosswise_Pole_Total, "###0.000") & "+" & _
                    Format(G_Crosswise_Pole_A, "###0.000"), False, False)
        WriteZWL_U_D("=" & Format(G_Cross_Pole_Value, "###0.000") & "kN/m", True, False)


        '=========================================

        Input(nFileNum, G_Crosswise_Pole_Leng)
        Input(nFileNum, G_Crosswise_Pole_Total)
        Input(nFileNum, G_Crosswise_Pole_A)

        Input(nFileNum, G_Cross_Pole_MaxW)
        Input(nFileNum, G_Cross_Pole_Value)




        WriteZWL_U_D("简支梁均布荷载作用下的最大挠度", True, False)
        WriteZW_U_D("    V=5.0×" & Format(G_Crosswise_Pole_Leng, "###0.000") & _
                    "×" & Format(G_Crosswise_Pole_Total, "###0.0"), False, False)

        WriteZW_U_D("#4#/(384×" & Format(G_Crosswise_Pole_A, "###0.00") & "×10#5#×" _
                    & Format(G_Cross_Pole_MaxW, "###0.0") & ")", False, False)

        WriteZWL_U_D("=" & Format(G_Cross_Pole_Value, "###0.000") & _
                    "mm", True, False)
        '==========================================================================

        Input(nFileNum, G_Crosswise_Pole_Leng)
        Input(nFileNum, G_Pole_Cond)


        If G_Pole_Cond = 1 Then
            WriteW("横向水平杆的最大挠度小于" & Format(G_Crosswise_Pole_Leng, "###0.0") & _
                      "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("横向水平杆的最大挠度大于" & Format(G_Crosswise_Pole_Leng, "###0.0") & _
                     "/150与10mm,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        mytext = Nothing

' Reached both by normal flow and by the GoTo on a bad marker. Nothing follows it, so both paths
' leave the method here.
Lab_NEXT_30:


    End Sub

    ''' <summary>
    ''' Prints the disc joint capacity check γ0·FR ≤ Qb from the LunKou_Result: block.
    ''' </summary>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)

        ' YueF_NN is the only Integer among these; it holds the joint verdict flag.
        Dim YueF_G1k, G_YueF_G2k, YueF_Qk As Single
        Dim YueF_R1 As Single
        Dim YueF_NN As Integer
        Dim strText10 As String

        ' Marker of the joint block. The check below works the same way as in the bar sections.
        Input(nFileNum, strText10)
        '开始赋值

        If HasErr = True And strText10 <> "LunKou_Result:" Then
            MsgBox("盘扣节点计算结果参数传输出错！")
            gblnOpt = False
            Exit Sub
        End If
        '=======================================================================================
        Dim mytext As MyRechTxt2 = frmTestMyControl.MyRechTxt1


        WriteZWL_U_D("纵向或横向水平杆与立杆连接时，轮扣节点连接盘的抗剪承载力按照下式计算:", True, False)
        WriteSpace(32, False)
        WriteZWL_U_D("γ&0&F&R& ≤ Q&b&", True, False)
        WriteZWL_U_D("其中  Q&b& —— 连接盘竖向抗压承载力设计值,取25.0kN；", True, False)
        WriteZWL_U_D("      F&R& —— 作用在轮扣节点处连接盘上的竖向力设计值；", True, False)
        WriteZWL_U_D("     γ&0& —— 结构重要性系数；", True, False)


        WriteT3("荷载值计算", False)

        ' P1 from three fields: bar self-weight, multiplier, result.
        Input(nFileNum, YueF_G1k)
        Input(nFileNum, YueF_Qk)
        Input(nFileNum, YueF_R1)

        WriteZW_U_D("横杆的自重标准值    P&1&=" & Format(YueF_G1k, "###0.000") & "×" & _
                                        Format(YueF_Qk, "###0.000"), False, False)
        WriteZWL_U_D("=" & Format(YueF_R1, "###0.000") & "kN", True, False)

        '=========================================================================

        Input(nFileNum, YueF_G1k)
        Input(nFileNum, YueF_Qk)
        Input(nFileNum, G_YueF_G2k)
        Input(nFileNum, YueF_R1)



        WriteZW_U_D("脚手板的荷载标准值  P&2&=" & Format(YueF_G1k, "###0.000") & _
                     "×" & Format(YueF_Qk, "###0.000") & "×", False, False)
        WriteZWL_U_D(Format(G_YueF_G2k, "###0.000") & "/2 = " & _
                              Format(YueF_R1, "###0.000") & "kN", True, False)


        ' Q from four fields in the same layout. Example: 3.000 × 1.500 × 0.900/2 = 2.025 kN.
        Input(nFileNum, YueF_G1k)
        Input(nFileNum, YueF_Qk)
        Input(nFileNum, G_YueF_G2k)
        Input(nFileNum, YueF_R1)


        WriteZW_U_D("      活荷载标准值  Q = " & Format(YueF_G1k, "###0.000") & _
                           "×" & Format(YueF_Qk, "###0.000") & "×", False, False)
        WriteZWL_U_D(Format(G_YueF_G2k, "###0.000") & "/2 = " & _
                              Format(YueF_R1, "###0.000") & "kN", True, False)
        '=========================


        Input(nFileNum, YueF_G1k)
        Input(nFileNum, YueF_Qk)
        Input(nFileNum, G_YueF_G2k)
        Input(nFileNum, YueF_R1)


        ' Example: 1.000 × (1.30 × 0.060 + 1.30 × 0.300 + 1.50 × 2.000) = 3.468 kN. The file flag
        ' compares this with the Qb of 25.0 kN.
        WriteZW_U_D("      荷载设计值  γ&0&R = " & Format(gfImp_XiShu, "###0.000") & "×(" & _
        Format(gfDeadL_XiShu, "###0.00") & "×" & _
        Format(YueF_G1k, "###0.000") & "+", False, False)
        WriteZW_U_D("" & Format(gfDeadL_XiShu, "###0.00") & "×" & _
        Format(YueF_Qk, "###0.000") & "+", False, False)

        WriteZW_U_D("" & Format(gfLiveL_XiShu, "###0.00") & "×" & _
         Format(G_YueF_G2k, "###0.000"), False, False)

        WriteZWL_U_D(") = " & Format(YueF_R1, "###0.000") & _
                           "kN", True, False)
        '=========================
        Input(nFileNum, YueF_NN)

        If YueF_NN = 1 Then
            WriteW("轮扣节点抗剪承载力的设计计算满足要求!", True, True, False)
        Else
            WriteW("轮扣节点抗剪承载力的设计计算不满足要求!", False, True, True)
            gblnOpt = False
        End If
        ' Writes an empty line straight to the control, which separates the verdict from the next
        ' heading.
        mytext.InsertLineString("", False)

        SetDefault(False)
        mytext = Nothing

    End Sub

    ''' <summary>
    ''' Prints dead, live and wind loads from the LOAD: block and stores NGk and NQk for the
    ''' foundation check.
    ''' </summary>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)

        ' Load_Pole_Value, Load_Pole_A, Load_Pole_Total and Load_Pole_Wide are reused for every
        ' load term. Load_Pole_Wide holds NGk and then NQk just before they are copied into the
        ' fields.
        Dim Load_Pole_Value, Load_Pole_A, Load_Pole_Total, Load_Pole_Wide As Single
        Dim stJiaoBan_Kind, Load_Gang_Num As Integer
        Dim Wing_W0, Wing_Uz, Wing_Us As Single
        Dim V2, V3 As Single
        Dim strText10 As String


        ' Marker of the load block. On a failed check NGk and NQk are never assigned, so
        ' WriteBaseForce uses whatever the fields already hold.
        Input(nFileNum, strText10)
        If HasErr = True And strText10 <> "LOAD:" Then
            MsgBox("荷载计算结果参数传输出错！")
            gblnOpt = False
            Exit Sub
        End If
        '=======================================================================================


        Dim mytext As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        '=========================================================================

        WriteZWL_U_D("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", True, False)

        ' Three fields: self-weight per metre, height, result. Example: 0.1250 × 24.000 = 3.000
        ' kN.
        Input(nFileNum, Load_Pole_Value)
        Input(nFileNum, Load_Pole_A)
        Input(nFileNum, Load_Pole_Total)
        WriteZWL_U_D("(1)立杆承受结构自重N&G1&:", True, False)


        WriteZWL_U_D("   参考规范可得每米立杆承受结构自重标准值为" & Format(Load_Pole_Value, "###0.0000") & "kN/m；", True, False)
        WriteSpace(12, False)
        WriteZW_U_D("N&G1& = " & Format(Load_Pole_Value, "###0.0000") & _
         "×" & Format(Load_Pole_A, "###0.000"), False, False)
        WriteZWL_U_D("=" & Format(Load_Pole_Total, "###0.000") & "kN", True, False)

        '================================================================================
        Input(nFileNum, Load_Pole_Value)
        ' Board unit load, then the board type code that selects the text below.
        Input(nFileNum, stJiaoBan_Kind)
        WriteZWL_U_D("(2)脚手板自重N&G2&：", True, False)

        ' Only codes 0 to 3 print a material line. Other codes print nothing, but the reads that
        ' follow still happen.
        If stJiaoBan_Kind = 0 Then
            WriteZWL_U_D("   本例采用冲压钢脚手板，单位面积标准值为" & Format(Load_Pole_Value, "###0.00") & "kN/m#2#", True, False)
        ElseIf stJiaoBan_Kind = 1 Then
            WriteZWL_U_D("   本例采用竹串片脚手板，单位面积标准值为" & Format(Load_Pole_Value, "###0.00") & "kN/m#2#", True, False)
        ElseIf stJiaoBan_Kind = 2 Then
            WriteZWL_U_D("   本例采用木脚手板，单位面积标准值为" & Format(Load_Pole_Value, "###0.00") & "kN/m#2#", True, False)
        ElseIf stJiaoBan_Kind = 3 Then
            WriteZWL_U_D("   本例采用竹笆片脚手板，单位面积标准值为" & Format(Load_Pole_Value, "###0.00") & "kN/m#2#", True, False)
        End If

        Input(nFileNum, Load_Gang_Num)
        Input(nFileNum, Load_Pole_A)
        Input(nFileNum, Load_Pole_Total)
        Input(nFileNum, V3)
        Input(nFileNum, V2)
        WriteSpace(12, False)
        ' The order is unit load × layers × spacing × (width + extra) / 2, with V3 read before the
        ' result V2. Example: 0.350 × 2 × 1.500 × (0.900 + 0.300) / 2 = 0.630 kN.
        WriteZW_U_D("N&G2& = " & Format(Load_Pole_Value, "###0.000") & "×" & _
        Format(Load_Gang_Num, "###0") & "×", False, False)
        WriteZW_U_D("" & Format(Load_Pole_A, "###0.000") & "×(" & _
          Format(Load_Pole_Total, "###0.000") & "+" & Format(V3, "###0.000") & ")/2", False, False)
        WriteZWL_U_D(" = " & Format(V2, "###0.000") & _
                           "kN", True, False)


        '================================================================================
        Input(nFileNum, Load_Pole_Value)
        Input(nFileNum, stJiaoBan_Kind)

        WriteZWL_U_D("(3)栏杆与挡脚手板自重N&G3&:；", True, False)

        If stJiaoBan_Kind = 0 Then

            WriteZWL_U_D("   本例采用栏杆、冲压钢脚手板挡板，单位长度标准值为" & Format(Load_Pole_Value, "###0.00") & "kN/m", True, False)
        ElseIf stJiaoBan_Kind = 1 Then
            WriteZWL_U_D("   本例采用栏杆、竹串片脚手板挡板，单位长度标准值为" & Format(Load_Pole_Value, "###0.00") & "kN/m", True, False)
        ElseIf stJiaoBan_Kind = 2 Then
            WriteZWL_U_D("   本例采用栏杆、木脚手板标挡板，单位长度准值为" & Format(Load_Pole_Value, "###0.00") & "kN/m", True, False)
        ElseIf stJiaoBan_Kind = 3 Then
            WriteZWL_U_D("   本例采用栏杆、竹笆片脚手板挡板，单位长度标准值为" & Format(Load_Pole_Value, "###0.00") & "kN/m", True, False)
        End If

        ' stJiaoBan_Kind is read again here, now as the multiplier printed last. Example: 0.170 ×
        ' 1.500 × 2 = 0.510 kN.
        Input(nFileNum, stJiaoBan_Kind)
        Input(nFileNum, Load_Pole_Total)
        Input(nFileNum, Load_Pole_A)
        WriteSpace(12, False)
        WriteZW_U_D("N&G3& = " & Format(Load_Pole_Value, "###0.000") & "×" & _
        Format(Load_Pole_Total, "###0.000") & "×" & Format(stJiaoBan_Kind, "###0") & "", False, False)
        WriteZWL_U_D("=" & Format(Load_Pole_A, "###0.000") & "kN", True, False)

        ' Four fields: unit load, spacing, height, result. Example: 0.010 × 1.500 × 24.000 = 0.360
        ' kN.
        Input(nFileNum, Load_Pole_Value)
        Input(nFileNum, Load_Pole_Total)
        Input(nFileNum, Load_Pole_A)
        Input(nFileNum, Load_Pole_Wide)

        WriteZWL_U_D("(4)吊挂的安全设施荷载(包括安全网)N&G4&:", True, False)

        WriteZWL_U_D("   单位面积安全设施荷载标准值为" & Format(Load_Pole_Value, "###0.000") & "kN/m#2#；", True, False)
        WriteSpace(12, False)
        WriteZW_U_D("N&G4& = " & Format(Load_Pole_Value, "###0.000") & _
         "×" & Format(Load_Pole_Total, "###0.000") & "×" & Format(Load_Pole_A, "###0.000"), False, False)
        WriteZWL_U_D(" = " & Format(Load_Pole_Wide, "###0.000") & "kN", True, False)

        ' The total dead load is read, not summed here, so it stays equal to whatever the file
        ' holds even if the four terms above round differently.
        Input(nFileNum, Load_Pole_Wide)

        WriteZWL_U_D("经计算得到，静荷载标准值 N&G& = N&G1&+N&G2&+N&G3&+N&G4& = " & Format(Load_Pole_Wide, "###0.000") & "kN。", True, False)
        ' Kept in a field because WriteBaseForce adds it to NQk for the foundation pressure. If
        ' this method exits early, the field keeps its previous value, which is 0 on a new
        ' instance.
        NGk = Load_Pole_Wide

        '=========================================================================

        WriteZWL_U_D("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", True, False)

        '==========================================================================

        Input(nFileNum, Load_Pole_Value)
        ' Five fields: unit live load, layers, spacing, width, result. The /2 is only printed
        ' text.
        Input(nFileNum, Load_Gang_Num)
        Input(nFileNum, Load_Pole_Total)
        Input(nFileNum, Load_Pole_A)
        Input(nFileNum, Load_Pole_Wide)


        WriteZW_U_D("经计算得到，活荷载标准值 N&Q& = " & Format(Load_Pole_Value, "###0.000") & _
                     "×" & Format(Load_Gang_Num, "###0") & "×", False, False)
        WriteZW_U_D("" & Format(Load_Pole_Total, "###0.000") & _
             "×" & Format(Load_Pole_A, "###0.000") & "/2", False, False)
        WriteZWL_U_D("=" & Format(Load_Pole_Wide, "###0.000") & _
                           "kN", True, False)
        ' The live-load counterpart of NGk, used the same way by WriteBaseForce. Example: 3.000 ×
        ' 2 × 1.500 × 0.900 / 2 = 4.050 kN.
        NQk = Load_Pole_Wide

        '==========================================================================
        Input(nFileNum, Load_Gang_Num)
        ' Load_Gang_Num is reused as the wind flag. The wind block is present in the file only
        ' when it is 1.
        If Load_Gang_Num = 1 Then

            WriteZWL_U_D("考虑风荷载时:", True, False)

            WriteZWL_U_D("风荷载标准值应按照以下公式计算", True, False)

            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)

            SetDefault(False)

            ' Four fields: W0, Uz, Us, then Wk. Example: 0.300 × 1.000 × 0.800 = 0.240 kN/m².
            Input(nFileNum, Wing_W0)
            Input(nFileNum, Wing_Uz)
            Input(nFileNum, Wing_Us)
            Input(nFileNum, Load_Pole_Wide)
            WriteZWL_U_D("其中  W&0& —— 基本风压(kN/m#2#)，W#0# = " & Format(Wing_W0, "###0.000"), True, False)
            WriteZWL_U_D("      U&z& —— 风荷载高度变化系数，U&z& = " & Format(Wing_Uz, "###0.000"), True, False)
            WriteZWL_U_D("      U&s& —— 风荷载体型系数，U&s& = " & Format(Wing_Us, "###0.000"), True, False)
            WriteZW_U_D("经计算得到：W&k& = " & Format(Wing_W0, "###0.000") & _
                         "×" & Format(Wing_Uz, "###0.000") & _
                         "×", False, False)
            WriteZWL_U_D(Format(Wing_Us, "###0.000") & _
                         " = " & Format(Load_Pole_Wide, "###0.000") & _
                         "kN/m#2#。", True, False)

            WriteZW_U_D("考虑风荷载时,立杆的轴向压力设计值计算公式", False, False)
            WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)
            ' Three fields: NG, NQ, then N with wind. These are read only inside the wind branch,
            ' so the flag must match what the file holds.
            Input(nFileNum, Load_Pole_Value)
            Input(nFileNum, Load_Pole_Total)
            Input(nFileNum, Load_Pole_Wide)

            WriteZWL_U_D("经过计算得到，底部立杆的最大轴向压力：", True, False)
            ' Example: 1.30 × 5.000 + 1.50 × 4.050 = 12.575 kN.
            WriteZW_U_D("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False, False)
            WriteZW_U_D("" & Format(Load_Pole_Value, "###0.000") & _
            " + " & Format(gfLiveL_XiShu, "###0.00") & "×", False, False)
            WriteZWL_U_D("" & Format(Load_Pole_Total, "###0.000") & _
                      "=" & Format(Load_Pole_Wide, "###0.000") & "kN", True, False)
        End If
        '==========================================================================


        WriteZWL_U_D("不考虑风荷载时:", True, False)

        WriteZWL_U_D("立杆轴向压力设计值计算公式", True, False)
        WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)
        ' The no-wind axial force block is always present, so these three reads happen on every
        ' run whatever the first wind flag was.
        Input(nFileNum, Load_Pole_Value)
        Input(nFileNum, Load_Pole_Total)
        Input(nFileNum, Load_Pole_Wide)
        WriteZWL_U_D("经过计算得到，底部立杆的最大轴向压力：", True, False)
        WriteZW_U_D("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False, False)
        WriteZW_U_D("" & Format(Load_Pole_Value, "###0.000") & _
        " + " & Format(gfLiveL_XiShu, "###0.00") & "×", False, False)
        WriteZWL_U_D("" & Format(Load_Pole_Total, "###0.000") & _
                  "=" & Format(Load_Pole_Wide, "###0.000") & "kN", True, False)

        '=========================================================================
        Input(nFileNum, Load_Gang_Num)
        ' A second wind flag gates the Mw block in the same way.
        If Load_Gang_Num = 1 Then

            WriteZWL_U_D("风荷载设计值产生的立杆段弯矩 M&w&计算公式", True, False)
            WriteZWL_U_D("    M&w& = 0.6×" & Format(gfLiveL_XiShu, "###0.00") & "M&wk&", True, False)

            WriteZWL_U_D("    M&wk& = 0.05ξW&k&l&a&H&c&#2#", True, False)
            WriteZWL_U_D("其中  W&k& ——  风荷载标准值(kN/m#2#)；", True, False)
            WriteZWL_U_D("      ξ —— 弯矩折减系数,当连墙件设置为二步距时取0.6,三步距时取0.4；", True, False)
            WriteZWL_U_D("      l&a& —— 立杆的纵距 (m)；", True, False)
            WriteZWL_U_D("      Hc —— 连墙件间竖向垂直距离 (m)。", True, False)

            Input(nFileNum, Load_Pole_Wide)
            Input(nFileNum, Load_Pole_Value)
            Input(nFileNum, Load_Pole_Total)
            Input(nFileNum, Load_Pole_A)
            Input(nFileNum, Wing_W0)

            WriteZWL_U_D("经过计算得到风荷载产生的弯矩：", True, False)

            ' Five values are read, and the last one read is printed first after 0.05. The fourth
            ' is printed twice to give the squared height. Example: 0.6 × 1.50 × 0.05 × 0.60 ×
            ' 0.300 × 1.500 × 3.600 × 3.600 = 0.157 kN·m.
            WriteZW_U_D("    M&w&=0.6×" & Format(gfLiveL_XiShu, "###0.00") & "×0.05×" & _
             Format(Wing_W0, "###0.00") & _
             "×" & Format(Load_Pole_Value, "###0.000") & "×", False, False)
            WriteZW_U_D("" & Format(Load_Pole_Total, "###0.000") & _
             "×" & Format(Load_Pole_A, "###0.000") & "×" & _
                       "" & Format(Load_Pole_A, "###0.000"), False, False)
            WriteZWL_U_D("=" & Format(Load_Pole_Wide, "###0.000") & "kN.m", True, False)
        End If
        '==========================================================================

        mytext = Nothing

    End Sub

    ''' <summary>
    ''' Prints pole stability without wind, and with wind when the file flag says so, from the
    ''' Pole_Result: block.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)

        ' As in the other sections, the names follow their first use only. The with-wind block
        ' reloads all of them.
        Dim G_Pole_Leng As Single
        Dim G_Pole_A, G_Pole_Total As Single
        Dim G_Pole_Wide, I_Pole_Total, Gang_Total As Single
        Dim NC, G_Pole_Gang, G_Pole_G1, I_Pole_Value As Single

        Dim instability As Integer
        Dim nWindFlag As Integer

        Dim strText10 As String


        ' Marker of the stability block, read before the rich text control is fetched.
        Input(nFileNum, strText10)




        Dim M_T_X1 As Double

        Dim mytext As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' The marker is checked only after mytext is fetched, but still before anything is
        ' written.
        If HasErr = True And strText10 <> "Pole_Result:" Then
            MsgBox("立杆计算结果参数传输出错！")
            gblnOpt = False
            Exit Sub
        End If

        '=======================================================================================

        WriteT3("1.不考虑风荷载时,立杆的稳定性计算", False)

        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)

        SetDefault(False)

        ' Nine fields in order: N, i, u, h, l0, A, W, λ and φ. The printed lines below use them
        ' out of this order, so the read order must follow the file and not the display.
        Input(nFileNum, G_Pole_Total)
        Input(nFileNum, Gang_Total)
        Input(nFileNum, G_Pole_Leng)
        Input(nFileNum, G_Pole_Wide)
        Input(nFileNum, G_Pole_Gang)
        Input(nFileNum, I_Pole_Total)
        Input(nFileNum, G_Pole_A)
        Input(nFileNum, NC)
        Input(nFileNum, G_Pole_G1)

        WriteZWL_U_D("其中 N —— 立杆的轴心压力设计值，N=" & Format(G_Pole_Total, "###0.000") & "kN；", True, False)
        WriteZWL_U_D("　　 i —— 计算立杆的截面回转半径，i=" & Format(Gang_Total, "###0.00") & "cm；", True, False)
        WriteZWL_U_D("　　 k&0& —— 计算长度附加系数，取1.155；", True, False)
        WriteZWL_U_D("　　 u —— 立杆计算长度附加系数，由脚手架的构造参数确定，u=" & Format(G_Pole_Leng, "###0.000") & "；", True, False)
        ' Example: l0 = 1.155 × 1.000 × 1.500 = 1.733 m.
        WriteZW_U_D("　　 l&0& —— 计算长度 (m),由公式 l&0& = k&0&uh 确定，l&0&=", False, False)
        WriteZWL_U_D("1.155×" & Format(G_Pole_Leng, "###0.000") & _
                     "×" & Format(G_Pole_Wide, "###0.000") & "=" & _
                     Format(G_Pole_Gang, "###0.000") & "m；", True, False)
        '=====================================================================================

        WriteZWL_U_D("　　 A —— 立杆净截面面积，A=" & Format(I_Pole_Total, "###0.000") & "cm#2#；", True, False)


        WriteZWL_U_D("　　 W —— 立杆净截面模量(抵抗矩),W=" & Format(G_Pole_A, "###0.000") & "cm#3#；", True, False)

        ' Converts both lengths to mm for display: l0 in m times 1000, i in cm times 10. Example:
        ' 1.733 m and 1.59 cm print as 1733/16. The λ shown after "=" is the value read from the
        ' file, not this quotient.
        WriteZWL_U_D("     λ —— 长细比，为" & _
                            Format(G_Pole_Gang * 1000, "###0") & "/" & _
                            Format(Gang_Total * 10, "###0") & _
                           "=" & Format(NC, "###0") & "；", True, False)


        WriteZWL_U_D("     φ —— 轴心受压立杆的稳定系数,由长细比 λ 的结果查表得到" & Format(G_Pole_G1, "###0.000") & "；", True, False)

        ' Computed stress σ, read from the file. This line does not print it.
        Input(nFileNum, I_Pole_Value)
        ' σ is copied out before the next read, because I_Pole_Value is overwritten by [f].
        M_T_X1 = I_Pole_Value

        WriteZWL_U_D("　　 σ —— 钢管立杆受压强度计算值 (N/mm#2#)；", True, False)


        ' Compressive design strength [f], printed with two decimals. It is only shown; the
        ' verdict below comes from the file flag.
        Input(nFileNum, I_Pole_Value)
        WriteZWL_U_D("　　[f] —— 钢管立杆抗压强度设计值，[f]=" & Format(I_Pole_Value, "###0.00") & "N/mm#2#；", True, False)

        WriteZWL_U_D("经计算得到: ", True, False)

        ' Converts to N and mm²: N in kN times 1000, A in cm² times 100. Example: 1.0 × 12575 /
        ' (0.50 × 489) = 51.4 N/mm². γ0 is shown here with one decimal only.
        WriteZW_U_D("　　σ=" & Format(gfImp_XiShu, "###0.0") & "×" & _
                           Format(G_Pole_Total * 1000, "###0") & "/(" & _
                           Format(G_Pole_G1, "###0.00") & "×" & _
                           Format(I_Pole_Total * 100, "###0"), False, False)

        WriteZWL_U_D(")=" & Format(M_T_X1, "###0.000") & "N/mm#2#；", True, False)

        ' Verdict flag for the no-wind case. Only 1 passes.
        Input(nFileNum, instability)
        If instability = 1 Then

            WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
        Else
            WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
            gblnOpt = False
        End If

        '===================================================================================================

        Input(nFileNum, nWindFlag)
        ' The wind block exists in the file only when this flag is 1. Otherwise none of the reads
        ' inside are made.
        If nWindFlag = 1 Then

            WriteT3("2.考虑风荷载时,立杆的稳定性计算", False)
            WriteSpace(16, False)


            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)

            SetDefault(False)

            ' Same nine fields in the same order as the no-wind case. The values there are
            ' overwritten.
            Input(nFileNum, G_Pole_Total)
            Input(nFileNum, Gang_Total)
            Input(nFileNum, G_Pole_Leng)
            Input(nFileNum, G_Pole_Wide)
            Input(nFileNum, G_Pole_Gang)
            Input(nFileNum, I_Pole_Total)
            Input(nFileNum, G_Pole_A)
            Input(nFileNum, NC)
            Input(nFileNum, G_Pole_G1)

            WriteZWL_U_D("其中 N —— 立杆的轴心压力设计值，N=" & Format(G_Pole_Total, "###0.000") & "kN；", True, False)


            WriteZWL_U_D("　　 i —— 计算立杆的截面回转半径，i=" & Format(Gang_Total, "###0.00") & "cm；", True, False)


            WriteZWL_U_D("　　 k&0& —— 计算长度附加系数，取1.155；", True, False)

            WriteZWL_U_D("　　 u —— 立杆计算长度附加系数，由脚手架的构造参数确定，u=" & Format(G_Pole_Leng, "###0.000") & "；", True, False)
            WriteZW_U_D("　　 l&0& —— 计算长度 (m),由公式 l&0& = k&0&uh 确定，l&0&=", False, False)

            WriteZWL_U_D("1.155×" & Format(G_Pole_Leng, "###0.000") & _
                         "×" & Format(G_Pole_Wide, "###0.000") & "=" & _
                         Format(G_Pole_Gang, "###0.000") & "m；", True, False)
            WriteZWL_U_D("　　 A —— 立杆净截面面积，A=" & Format(I_Pole_Total, "###0.000") & "cm#2#；", True, False)
            WriteZWL_U_D("　　 W —— 立杆净截面模量(抵抗矩),W=" & Format(G_Pole_A, "###0.000") & "cm#3#；", True, False)
            WriteZWL_U_D("     λ —— 长细比，为" & Format(G_Pole_Gang * 1000, "###0") & "/" & Format(Gang_Total * 10, "###0") _
                         & "=" & Format(NC, "###0") & "；", True, False)

            WriteZWL_U_D("     φ —— 轴心受压立杆的稳定系数,由长细比 λ 的结果查表得到" & Format(G_Pole_G1, "###0.000") & "；", True, False)

            ' G_Pole_Gang held l0 above and now takes Mw. The stress line below relies on it
            ' holding Mw at that point.
            Input(nFileNum, G_Pole_Gang)
            WriteZWL_U_D("　　 M&w& —— 计算立杆段由风荷载设计值产生的弯矩，M&w&=" & Format(G_Pole_Gang, "###0.000") & "kN.m；", True, False)


            ' σ with wind, kept in M_T_X1 for the same reason as in the no-wind case.
            Input(nFileNum, I_Pole_Value)
            M_T_X1 = I_Pole_Value

            WriteZWL_U_D("　　 σ —— 钢管立杆受压强度计算值 (N/mm#2#)；", True, False)


            Input(nFileNum, I_Pole_Value)
            WriteZWL_U_D("　　[f] —— 钢管立杆抗压强度设计值，[f]=" & Format(I_Pole_Value, "###0.00") & "N/mm#2#；", True, False)

            WriteZWL_U_D("经计算得到 ", True, False)

            ' Adds the wind bending term γ0 × Mw / W in N·mm and mm³. Mw in kN·m is multiplied by
            ' 10^6 and W in cm³ by 1000. Example: 0.157 kN·m and 5.08 cm³ give 157000 / 5080 =
            ' 30.9 N/mm².
            WriteZW_U_D("　　σ=" & Format(gfImp_XiShu, "###0.0") & "×" & _
                               Format(G_Pole_Total * 1000, "###0") & "/(" & _
                               Format(G_Pole_G1, "###0.00"), False, False)
            WriteZW_U_D("×" & _
                               Format(I_Pole_Total * 100, "###0") & ")+" & _
                                       Format(gfImp_XiShu, "###0.0") & "×" & _
           Format(G_Pole_Gang * 1000 * 1000, "###0") & "/" & _
           Format(G_Pole_A * 1000, "###0"), False, False)
            WriteZWL_U_D(" = " & Format(M_T_X1, "###0.000") & _
                               "N/mm#2#；", True, False)

            ' Verdict flag for the wind case. It is read only inside the wind branch.
            Input(nFileNum, instability)
            If instability = 1 Then

                WriteW(" 考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW(" 考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
        End If
        mytext = Nothing

    End Sub

    ''' <summary>
    ''' Prints the wall-tie checks from the Lian_Result: block. How much is read depends on the wind
    ''' flag and the connection type.
    ''' </summary>
    Private Sub WriteLianWall(ByVal nFileNum As Integer, ByVal strPath As String)


        ' All four Single locals are reused for unrelated values. For example G_Pole_Gang holds
        ' wk, Aw, No, Nlw, Nl, φ, A, Nf1, Nf2 and N1 in turn.
        Dim G_Pole_Leng, G_Pole_Wide, G_Pole_Gang, G_Pole_Total As Single

        Dim Lian_Pole_Total, Lian_Pole_Ft As Single
        Dim Lian_NG, Lian_Kind As Integer



        Dim strText10 As String
        '=======================================================================================
        Input(nFileNum, strText10)
        If HasErr = True And strText10 <> "Lian_Result:" Then
            MsgBox("连墙件计算结果参数传输出错！")
            gblnOpt = False
            Exit Sub
        End If

        '=======================================================================================
        Dim mytext As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        '=========================================================================

        Input(nFileNum, Lian_Kind)
        If Lian_Kind = 0 Then  '不考虑风荷载的情况


            WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
            WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
            WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
            WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
            ' With no wind, wk is printed as the literal 0.0 and no value is taken from the file.
            WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " & "0.0" & "kN/m#2#；", True, False)

            WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", True, False)
            WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", True, False)

            WriteZWL_U_D("连墙件轴向力设计值 N&f& = 0.85φA[f]/γ&0&", True, False)

            WriteZWL_U_D("不考虑风荷载连墙件的轴向力无需计算!", True, False)

        Else
            WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
            WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
            WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
            WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
            ' wk is the first value of the wind case.
            Input(nFileNum, G_Pole_Gang)
            WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " & Format(G_Pole_Gang, "###0.000") & "kN/m#2#；", True, False)

            ' Three fields: two dimensions, then the area Aw already computed in the file.
            Input(nFileNum, G_Pole_Leng)
            Input(nFileNum, G_Pole_Wide)
            Input(nFileNum, G_Pole_Gang)
            WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True, False)
            WriteSpace(21, False)
            ' Example: 3.60 × 4.50 = 16.200 m². The N_lw line then shows 1.5 × wk × Aw, e.g. 1.5 ×
            ' 0.300 × 16.200 = 7.290 kN.
            WriteZWL_U_D(" A&w& = " & Format(G_Pole_Leng, "###0.00") & "×" & _
                                        Format(G_Pole_Wide, "###0.00") & " = " & _
                                        Format(G_Pole_Gang, "###0.000") & "m#2#；", True, False)

            ' No, the out-of-plane axial force, printed with three decimals.
            Input(nFileNum, G_Pole_Gang)


            WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&o& = " & Format(G_Pole_Gang, "###0.000"), True, False)

            ' Nlw is read, not computed from the 1.5 × wk × Aw formula printed above.
            Input(nFileNum, G_Pole_Gang)
            WriteZWL_U_D("经计算得到 N&lw& = " & Format(G_Pole_Gang, "###0.000") & "kN，", True, False)

            ' Nl, the value that both Nf1 and Nf2 are checked against by the flags below.
            Input(nFileNum, G_Pole_Gang)

            WriteZWL_U_D("连墙件轴向力计算值 N&l& = " & Format(G_Pole_Gang, "###0.000") & "kN", True, False)


            ' Example for N_f1: 0.85 × 489 mm² × 205 N/mm² / 1.0 = 85208 N = 85.208 kN. N_f2 adds
            ' the factor φ.
            WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]/γ&0&", True, False)
            WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)
            ' Three fields: l, i, then φ from the table. Only the ratio text is printed; nothing
            ' is divided here.
            Input(nFileNum, G_Pole_Leng)
            Input(nFileNum, G_Pole_Wide)
            Input(nFileNum, G_Pole_Gang)

            WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数,由长细比 l/i=" & Format(G_Pole_Leng, "###0.00") & _
                         "/" & Format(G_Pole_Wide, "###0.00") & _
                         "的结果查表得到φ=" & Format(G_Pole_Gang, "###0.00") & _
                         "；", True, False)
            ' The read order is Ac, A, [f], stored in Leng, Gang, Wide. The line below prints them
            ' in that same order.
            Input(nFileNum, G_Pole_Leng)
            Input(nFileNum, G_Pole_Gang)
            Input(nFileNum, G_Pole_Wide)

            WriteZWL_U_D("     净截面面积 Ac = " & Format(G_Pole_Leng, "###0.00") & "cm#2#；毛截面面积 A = " & Format(G_Pole_Gang, "###0.00") & "cm#2#；[f] = " & Format(G_Pole_Wide, "###0.00") & "N/mm#2#。", True, False)

            ' Nf1 from the file, followed by its flag.
            Input(nFileNum, G_Pole_Gang)
            WriteZWL_U_D("经过计算得到 N&f1& = " & Format(G_Pole_Gang, "###0.000") & "kN", True, False)

            ' 1 means N_f1 exceeds N_l. Any other value is printed as a failure.
            Input(nFileNum, Lian_Kind)
            If Lian_Kind = 1 Then
                WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
            Else
                WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("", True, False)

            SetDefault(False)

            ' Nf2 from the file, followed by its flag. The two checks each clear gblnOpt on their
            ' own.
            Input(nFileNum, G_Pole_Gang)
            WriteZWL_U_D("经过计算得到 N&f2& = " & Format(G_Pole_Gang, "###0.000") & "kN", True, False)
            Input(nFileNum, Lian_Kind)
            If Lian_Kind = 1 Then
                WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
            Else
                WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("", True, False)


            SetDefault(False)

            '根据各种连墙件类型分别计算相应数值
            Input(nFileNum, Lian_Kind)

            If Lian_Kind = 0 Then '扣件连接
                WriteZWL_U_D("连墙件采用扣件与墙体连接。", True, False)
                ' Flag first, then N1. The flag alone decides which of the three texts is printed.
                Input(nFileNum, Lian_NG)

                Input(nFileNum, G_Pole_Gang)
                ' 1 passes with 8.0 kN. 0 means over 8.0 kN but within 12.0 kN for a double clamp.
                ' Any other value means over 12.0 kN.
                If Lian_NG = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(G_Pole_Gang, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                    WriteW("连墙件单扣件满足要求!", True, True, False)
                ElseIf Lian_NG = 0 Then
                    WriteW("经过计算得到 N&1&=" & Format(G_Pole_Gang, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                    WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("经过计算得到 N&1&=" & Format(G_Pole_Gang, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                    WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("", True, False)

                WriteSpace(16, False)

                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_PK_1.bmp", 100, 100, True, False)

                SetDefault(False)

                WriteSpace(16, False)
                WriteZWL_U_D("连墙件扣件连接示意图", True, False)

            ElseIf Lian_Kind = 1 Then '双扣件连接
                WriteZWL_U_D("连墙件采用双扣件与墙体连接。", True, False)
                ' Same two fields as the single clamp case. Here any flag other than 1 is a
                ' failure against 12.0 kN.
                Input(nFileNum, Lian_NG)
                Input(nFileNum, G_Pole_Gang)
                If Lian_NG = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(G_Pole_Gang, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                    WriteW("连墙件双扣件满足要求!", True, True, False)
                Else
                    WriteW("经过计算得到 N&1&=" & Format(G_Pole_Gang, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                    WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("", True, False)
                WriteSpace(16, False)

                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_PK_2.bmp", 100, 100, True, False)

                SetDefault(False)

                WriteSpace(16, False)
                WriteZWL_U_D("连墙件双扣件连接示意图", True, False)
            ElseIf Lian_Kind = 2 Then '焊接连接
                WriteZWL_U_D("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", True, False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)

                SetDefault(False)


                ' Six fields in order: axial force N in newtons, tube diameter, perimeter,
                ' thickness t, stress σ, then weld strength ft.
                Input(nFileNum, G_Pole_Leng)
                Input(nFileNum, G_Pole_Wide)
                Input(nFileNum, G_Pole_Gang)
                Input(nFileNum, G_Pole_Total)
                Input(nFileNum, Lian_Pole_Total)
                Input(nFileNum, Lian_Pole_Ft)

                ' G_Pole_Leng is the axial force in N, shown divided by 1000 as kN. Example: σ =
                ' 10000 / (3.1416 × 48.0 × 3.00) = 10000 / (150.80 × 3.00) = 22.10 N/mm².
                WriteZWL_U_D("其中 N为连墙件的轴向拉力，N=" & Format(G_Pole_Leng / 1000, "###0.000") & "kN；", True, False)
                WriteZWL_U_D("     l&w&为连墙件的周长，取3.1416×" & Format(G_Pole_Wide, "###0.0") & "=" & Format(G_Pole_Gang, "###0.00") & "mm；", True, False)
                WriteZWL_U_D("     t为连墙件的厚度，t=" & Format(G_Pole_Total, "###0.00") & "mm；", True, False)
                WriteZWL_U_D("     f&t&或f&c&为对接焊缝的抗拉或抗压强度，取" & Format(Lian_Pole_Ft, "###0.0") & "N/mm#2#；", True, False)

                WriteZWL_U_D("经过计算焊缝抗拉强度σ = " & Format(G_Pole_Leng, "###0.00") & _
                             "/(" & Format(G_Pole_Gang, "###0.00") & _
                             "×" & Format(G_Pole_Total, "###0.00") & _
                             ") = " & Format(Lian_Pole_Total, "###0.00") & _
                             "N/mm#2#。", True, False)

                ' Weld verdict flag, where 1 passes. Lian_Pole_Ft is only printed.
                Input(nFileNum, Lian_NG)
                If Lian_NG = 1 Then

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
                ' Codes from 3 upwards and negative codes read the same two fields as the single
                ' clamp case, so the file holds the clamp result for them too.
                Input(nFileNum, Lian_NG)
                Input(nFileNum, G_Pole_Gang)
                If Lian_NG = 1 Then

                    WriteW("经过计算得到 N&1&=" & Format(G_Pole_Gang, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                    WriteW("扣件抗滑力验算满足要求!", True, True, False)
                ElseIf Lian_NG = 0 Then
                    WriteW("经过计算得到 N&1&=" & Format(G_Pole_Gang, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                    WriteW("单扣件抗滑不满足要求!设置双扣件，扣件抗滑力验算满足要求！", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("经过计算得到 N&1&=" & Format(G_Pole_Gang, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                    WriteW("扣件抗滑不满足要求!可以考虑调整连墙件设置！", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("", True, False)
                ' Only codes 3 to 7 add a connection image. Any other code in this branch prints
                ' just the clamp check.
                If Lian_Kind = 3 Then '预埋螺栓连接

                    WriteZWL_U_D("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", True, False)
                    WriteSpace(16, False)

                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_2.BMP", 100, 100, True, False)

                    SetDefault(False)

                    WriteSpace(16, False)
                    WriteZWL_U_D("连墙件普通螺栓连接示意图", True, False)

                ElseIf Lian_Kind = 4 Then '膨胀螺栓连接

                    WriteZWL_U_D("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", True, False)
                    WriteSpace(16, False)

                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_3.BMP", 100, 100, True, False)

                    SetDefault(False)

                    WriteSpace(16, False)
                    WriteZWL_U_D("连墙件膨胀螺栓连接示意图", True, False)
                ElseIf Lian_Kind = 5 Then '预埋短钢管与钢管连接

                    WriteSpace(16, False)

                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_4.BMP", 100, 100, True, False)

                    SetDefault(False)

                    WriteSpace(16, False)
                    ' Codes 5 to 7 write their captions straight to mytext and end the line with
                    ' InsertLineString, not with WriteZWL_U_D.
                    mytext.InsertString("连墙件连接示意图", False)
                    mytext.InsertLineString("", False)
                ElseIf Lian_Kind = 6 Then '预埋弯曲钢管钢管连接

                    WriteSpace(16, False)

                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_5.BMP", 100, 100, True, False)

                    SetDefault(False)

                    WriteSpace(16, False)
                    mytext.InsertString("连墙件拉结楼板预埋钢管示意图", False)
                    mytext.InsertLineString("", False)
                ElseIf Lian_Kind = 7 Then '弯曲钢管与墙体焊接连接

                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_6.BMP", 100, 100, True, False)

                    SetDefault(False)

                    WriteSpace(16, False)
                    mytext.InsertString("连墙件拉结楼板焊接钢管示意图", False)
                    mytext.InsertLineString("", False)
                End If

            End If

        End If
        mytext = Nothing

    End Sub

    ''' <summary>
    ''' Foundation check Pk ≤ mf·fak. Pk is computed here from NGk and NQk, so WriteLoad must run
    ''' first on the same instance.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)



        ' G_Base_Nk is reused for three skipped values, the base area, mf and fak. G_Base_Mf only
        ' absorbs the last field of the block.
        Dim G_Base_Nk As Single
        Dim G_Base_Mf As Integer
        ' Double is used so that the pressure and the mf × fak comparison are done in Double.
        Dim G_Base_Fk, F_Base_AG As Double


        Dim strText10 As String


        ' This section reads its marker but never checks it.
        Input(nFileNum, strText10)



        Dim mytext As MyRechTxt2 = frmTestMyControl.MyRechTxt1


        ' The formula line is fixed text. The inputs follow after the pressure is computed.
        WriteZWL_U_D("立杆基础底面的平均压力应满足下式的要求", True, False)
        WriteZWL_U_D("    P&k& ≤ m&f&f&ak&", True, False)

        ' Only the third of these three values is kept, as the base area. The first two are read
        ' only to move past them in the file.
        Input(nFileNum, G_Base_Nk)
        Input(nFileNum, G_Base_Nk)
        Input(nFileNum, G_Base_Nk)
        F_Base_AG = G_Base_Nk '基础底面积

        Dim stNK As Double

        ' Pk is computed here, not read from the file, so it depends on NGk and NQk set earlier by
        ' WriteLoad. Example: (5.00 + 4.05) / 0.25 = 36.20 kPa. With a zero area this Double
        ' division gives Infinity, or NaN when the loads are also zero. Neither compares as <=
        ' G_Base_Fk, so the check reports failure.
        stNK = (NQk + NGk) / F_Base_AG
        ' Two decimals. Example: 36.2 prints as 36.20.
        WriteZWL_U_D("其中  P&k& —— 脚手架立杆基础底面处的平均压力标准值，P&k& =N&k&/A&g&=" & _
                     Format(stNK, "###0.00") & " (kPa)", True, False)
        ' Nk is shown as NGk + NQk, summed again here. It matches the numerator of stNK above.
        WriteZWL_U_D("      N&k& —— 上部结构传至基础顶面的轴向力标准值 N&k& = " & _
                     Format(NGk, "###0.00") & "+" & _
                     Format(NQk, "###0.00") & "=" & _
                     Format((NQk + NGk), "###0.00") & "kN", True, False)
        WriteZWL_U_D("      A&g& —— 基础底面面积 (m#2#)；A&g& = " & _
                       Format(F_Base_AG, "###0.00"), True, False)

        ' The product mf × fak is stored in the file before mf and fak themselves, so it is read
        ' first even though it is printed after them.
        Input(nFileNum, G_Base_Fk)

        ' mf with two decimals, printed only.
        Input(nFileNum, G_Base_Nk)
        WriteZWL_U_D("      m&f& —— 立杆地基土承载力修正系数；m&f& = " & _
                    Format(G_Base_Nk, "###0.00"), True, False)

        ' fak with two decimals, printed only. The comparison uses the stored product G_Base_Fk.
        Input(nFileNum, G_Base_Nk)

        WriteZWL_U_D("     f&ak& —— 地基承载力特征值(kPa)；f&ak& = " & _
                    Format(G_Base_Nk, "###0.00"), True, False)

        ' Example: 1.00 × 120.00 = 120.00 kPa, so a Pk of 36.20 kPa passes.
        WriteZWL_U_D("m&f&f&ak& = " & Format(G_Base_Fk, "###0.00") & " kPa", True, False)

        ' Read to keep the file position. The verdict below comes only from comparing stNK with
        ' G_Base_Fk.
        Input(nFileNum, G_Base_Mf)
        ' The limit is inclusive, so a pressure exactly equal to mf × fak passes.
        If stNK <= G_Base_Fk Then
            WriteW("P&k& ≤ m&f&f&ak&,地基承载力的计算满足要求!", True, True, False)
        Else

            ' gblnOpt is cleared before the failure line is written, the reverse of the order used
            ' elsewhere. Both happen on this path, so the report result is the same.
            gblnOpt = False

            WriteW("P&k& > m&f&f&ak&,地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)

        End If


        SetDefault(False)

        mytext = Nothing

    End Sub


End Class
