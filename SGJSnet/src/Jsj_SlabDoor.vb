''' <summary>
''' Produces the calculation book for slab formwork carried on portal steel scaffold frames. It
''' writes headed chapters into frmTestMyControl.MyRechTxt1, taking every number from CAL_XXXX.DAT
''' in the work folder. WriteJiSuanShu writes the title and then calls Write_Jing_Book, which opens
''' the file once and passes the same file number to each chapter writer in a fixed order. Each
''' writer must therefore read exactly the values its part of the file holds, in the same order. The
''' load factors and nMark_GuiFan carry values from one chapter to the next. A failed check clears
''' gblnOpt, and the closing pass line is written only while that flag is still set.
''' </summary>
Public Class Jsj_SlabDoor
    Inherits ClsBK

    ''' <summary>
    ''' Writes shared formula blocks chosen by a numeric code. It is handed the open file number, so
    ''' any value it reads advances the same read position that the chapter writers in this class
    ''' use.
    ''' </summary>
    Private ComMB_Fun As New AppSlabJH
    ''' <summary>
    ''' Printed through CStr into every axial-force formula and the timber-load formula.
    ''' Write_Jing_Book resets it to 1.3 before any chapter is written, so a value never carries
    ''' over from an earlier book on the same instance.
    ''' </summary>
    Private fDeadL_XiShu As Single   '楼板计算恒荷载分项系数
    ''' <summary>
    ''' Write_Jing_Book sets this to 1.5, and WriteBasicValue then overwrites it at once with the
    ''' second value in the file. The live-load factor shown in the timber and formwork-code
    ''' chapters therefore always comes from the data file.
    ''' </summary>
    Private fLiveL_XiShu As Single   '楼板计算活荷载分项系数
    ''' <summary>
    ''' Inserts bitmap figures and inline symbol images. Like ComMB_Fun, it is released at the end
    ''' of WriteJiSuanShu.
    ''' </summary>
    Private PowerBmp As New InsertBmp

    ''' <summary>
    ''' Entry point for a whole book: the title, then every chapter, then the summary line. strPath
    ''' is the folder holding the BMP subfolder, and strWork is the folder holding CAL_XXXX.DAT.
    ''' Both are joined directly to file names, so each must already end with a path separator.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)

        ' The title must come first because Write_Jing_Book appends to the same text control, so
        ' the order of these calls is the order of the finished book.
        JSS_Title()

        Write_Jing_Book(strPath, strWork)

        ' gblnOpt is only ever cleared in this class, by a failing stability, stiffness or
        ' foundation check, and is never set. The caller must set it to True beforehand, or this
        ' pass message will not appear even when every check passes.
        If gblnOpt Then WriteW("楼板模板门式脚手架支撑计算满足要求！", True, True, True)    '计算结果

        ' After these helpers are released, the instance can serve only one book. A later call to
        ' WriteJiSuanShu or Write_Jing_Book on the same instance would find PowerBmp and ComMB_Fun
        ' set to Nothing.
        PowerBmp = Nothing
        ComMB_Fun = Nothing

    End Sub
    ''' <summary>
    ''' Writes the main heading and then strTestVersionBookTitle between SetGreen_Color and
    ''' SetDefault. Ending with SetDefault returns the control to the default style before the first
    ''' chapter heading is written.
    ''' </summary>
    Private Sub JSS_Title()
        WriteT1("楼板模板门式脚手架支撑计算书", False)   '计算书主标题

        SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False) '计算机评审软件说明
        SetDefault(False)

    End Sub
    ''' <summary>
    ''' Opens the data file and writes the chapters in this fixed order: parameters, panel, timber,
    ''' support beam, frame load and stability. The stiffness and foundation chapters follow only
    ''' when the file asks for them, and the file is then closed. This method is Public, so it can
    ''' also be called without the title page.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim nFileNum As Integer, n_optAverFace2 As Integer
        Dim nNum_Chapter As Integer, nMark_Local As Integer
        Dim strFile As String

        ' Each heading prints the current number through Change2Num and then increments it. On the
        ' formwork-code branch with a foundation check, the chapters run 1 to 8, with stiffness as
        ' 7 and foundation as 8. On the scaffold-code branch, the foundation chapter becomes 7.
        nNum_Chapter = 1
        ' Both factors are reset on every call. The live factor is only a default, because
        ' WriteBasicValue replaces it with the file value before any chapter prints it.
        fDeadL_XiShu = 1.3
        fLiveL_XiShu = 1.5

        strFile = strWork + "CAL_XXXX.DAT"
        ' FreeFile supplies an unused file number. In Input mode every later value is pulled in
        ' sequence, so one extra or missing Input call anywhere below shifts all following values
        ' onto the wrong fields.
        nFileNum = FreeFile()
        FileOpen(nFileNum, strFile, OpenMode.Input)

        With frmTestMyControl.MyRechTxt1
            SetHead_2(False)
            .InsertLineString(Change2Num(nNum_Chapter) + "、参数信息和规范依据", False)
            nNum_Chapter = nNum_Chapter + 1
            SetDefault(False)

            ' This chapter must come first, because it reads the live-load factor and nMark_GuiFan
            ' that the panel and timber chapters print with.
            WriteBasicValue(nFileNum, strPath)   '计算参数表和规范依据

            SetHead_2(False)
            .InsertLineString(Change2Num(nNum_Chapter) + "、模板面板计算", False)
            nNum_Chapter = nNum_Chapter + 1
            SetDefault(False)
            ' Panel chapter. strWork is passed on so that the shared blocks it calls receive the
            ' work folder as well.
            WriteSlabPlate(nFileNum, strWork, strPath)

            SetHead_2(False)
            .InsertLineString(Change2Num(nNum_Chapter) + "、楼板底木方的计算", False)
            nNum_Chapter = nNum_Chapter + 1
            SetDefault(False)
            ' Timber chapter. It reads the combined timber load values itself and then hands the
            ' file number to a shared block for the member checks.
            WriteWoodCal(nFileNum, strWork, strPath)

            SetHead_2(False)
            .InsertLineString(Change2Num(nNum_Chapter) + "、楼板底托梁的计算", False)
            nNum_Chapter = nNum_Chapter + 1
            SetDefault(False)
            ' The support-beam chapter has no writer of its own here. After this fixed sentence
            ' its whole body comes from shared block 1, which receives the file number, so any
            ' values it reads come next in the sequence.
            .InsertString("板底托梁选择三榀门架的跨度作为一计算单元。", False)
            .InsertLineString("", False)
            ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1, False)

            SetHead_2(False)
            .InsertLineString(Change2Num(nNum_Chapter) + "、门架荷载标准值", False)
            nNum_Chapter = nNum_Chapter + 1
            SetDefault(False)
            ' Frame-load chapter. It consumes the component weight table, the bracing loads and
            ' the support-beam reactions.
            WriteLoad(nFileNum, strPath)

            SetHead_2(False)
            .InsertLineString(Change2Num(nNum_Chapter) + "、立杆的稳定性计算", False)
            nNum_Chapter = nNum_Chapter + 1
            SetDefault(False)
            '测试云校验
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = True Then '弹出信息

            Else
                '门式钢管脚手架的稳定性验算有计规范的算法
                Input(nFileNum, n_optAverFace2)
                If n_optAverFace2 = 0 Then '立杆的稳定性计算
                    ' Scaffold-code branch. It ends with its own pass flag, and no stiffness
                    ' chapter follows it.
                    WritePoleStability(nFileNum, strPath)
                ElseIf n_optAverFace2 = 1 Then   '建筑施工模板安全规范算法
                    WritePoleMoBanGuiFan(nFileNum, strPath)

                    SetHead_2(False)
                    .InsertLineString(Change2Num(nNum_Chapter) + "、支撑刚度计算", False)
                    nNum_Chapter = nNum_Chapter + 1
                    SetDefault(False)
                    ' The stiffness chapter reads its numbers immediately after the formwork-code
                    ' stability data, so their order in the file must match this order.
                    WriteZhiCheng(nFileNum, strPath)
                End If

                ' The foundation flag sits after all stability data in the file, and only a value
                ' of 1 adds the foundation chapter. It is separate from the foundation flag that
                ' WriteBasicValue reads for the parameter listing.
                Input(nFileNum, nMark_Local)
                If nMark_Local = 1 Then
                    SetHead_2(False)
                    .InsertLineString(Change2Num(nNum_Chapter) + "、基础承载力计算", False)
                    nNum_Chapter = nNum_Chapter + 1
                    SetDefault(False)
                    ' The foundation chapter is the last consumer of the file. Anything stored
                    ' after its pass flag is never read.
                    WriteBaseForce(nFileNum, strPath)
                End If


            End If
        End With
        ' Reached on both paths, including the test-account path where data is left unread.
        FileClose(nFileNum)
    End Sub

    ''' <summary>
    ''' Writes the regulation list and the parameter chapter, after first consuming the file header.
    ''' Several locals are reused for unrelated successive values, with fKuaJu alone carrying width,
    ''' height, step, span and more. Each value must therefore be printed before the next Input
    ''' overwrites it.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim fLanGanJianJu As Single, fPuDianJianJu As Single
        Dim fLanGanZhiJianJu As Single
        Dim fBuTuoDuJianJu As Single, fKuaJu As Single
        Dim nMark_KouShu As Integer, fKouSan As Single, strMark_PoleDiam As String
        Dim nMark_KouSan As Integer, fDingBuShenChu As Single, fDingBuChuYuLiang As Single
        Dim fMuFangJianJu As Single
        Dim fElasticityModulus1 As Single
        Dim fShuiPingDuJianJu As Single
        Dim fZhongLiXiShu As Single
        Dim strTemp As String = "", fKaChang As Single
        Dim nMark_PoleDiam4 As Integer, nMark_PoleDiam5 As Integer, nMark_PoleDiam6 As Integer

        ' The leading string is read only to move past it. The chapter writers for load,
        ' stability, timber, formwork-code stability and foundation begin the same way, while
        ' WriteSlabPlate and WriteZhiCheng start directly with numbers.
        Input(nFileNum, strTemp)
        ' Replaces the 1.5 default with the file's live-load factor. WriteWoodCal and
        ' WritePoleMoBanGuiFan print this value.
        Input(nFileNum, fLiveL_XiShu)

        With frmTestMyControl.MyRechTxt1
            ' nMark_GuiFan is declared outside this class and is set only here. WriteSlabPlate
            ' prints the 0.9 importance text when it is 3 and adds block 24 or 25 when it is 1.
            ' WriteWoodCal prints the extra 0.9 when it is 1.
            Input(nFileNum, nMark_GuiFan)

            '添加规范
            SetHead_2(False)
            .InsertLineString("依据规范:", False)
            SetDefault(False)
            ' The regulation list is fixed and is written the same way whatever nMark_GuiFan
            ' holds.
            WriteZWL(yGuifan("JGJ128", False), True, False)
            WriteZWL(yGuifan("GB55023", False), True, False)
            WriteZWL(yGuifan("GB55006", False), True, False)
            WriteZWL(yGuifan("GB50068", False), True, False)
            WriteZWL(yGuifan("GB51210", False), True, False)
            WriteZWL(yGuifan("JGJ162", False), True, False)

            '输出参数
            SetHead_2(False)
            .InsertLineString("计算参数:", False)
            SetDefault(False)
            ' The erection height is printed with one decimal through Format, which rounds, so
            ' 24.36 is shown as 24.4. The "###0.0" pattern also keeps a leading zero, as in 0.5.
            Input(nFileNum, fKaChang)    '脚手架搭设高度（即净高）
            .InsertString("脚手架搭设高度为" + Format(fKaChang, "###0.0") + "m，", False)
            ' Frame model code: 1, 0 and 2 each select one model name. Any other value writes no
            ' model text, but the value is still consumed so the reads that follow stay aligned.
            Input(nFileNum, nMark_PoleDiam4)
            If nMark_PoleDiam4 = 1 Then
                .InsertString("门架型号采用MF1219，钢材采用Q235。", False)
            ElseIf nMark_PoleDiam4 = 0 Then
                .InsertString("门架型号采用MF1217，钢材采用Q235。", False)
            ElseIf nMark_PoleDiam4 = 2 Then
                .InsertString("门架型号采用HR1019，钢材采用Q235。", False)
            End If
            .InsertLineString("", False)
            ' Fixed statement. The safety class and importance-factor text is not driven by any
            ' file value.
            .InsertLineString("门式架体安全等级选用二级，结构重要性系数取值为1.0。", False)
            ' fKuaJu is reused for four successive values: width, height h0, step and span. Each
            ' is printed with two decimals, so 1.2 is shown as 1.20.
            Input(nFileNum, fKuaJu)
            .InsertString("门架的宽度 b = " + Format(fKuaJu, "###0.00") + "m，", False)
            Input(nFileNum, fKuaJu)
            .InsertString("门架的高度 h", False)
            WriteDownNote("0", False)
            .InsertString(" = " + Format(fKuaJu, "###0.00") + "m，", False)
            Input(nFileNum, fKuaJu)
            .InsertString("步距" + Format(fKuaJu, "###0.00") + "m，", False)
            Input(nFileNum, fKuaJu)
            .InsertString("跨距 l = " + Format(fKuaJu, "###0.00") + "m。", False)
            .InsertLineString("", False)

            ' Three more frame dimensions, h1, h2 and b1, are read into the same variable. The
            ' marker text passed to WriteDownNote is written right after each symbol to form names
            ' such as h1 and b1.
            Input(nFileNum, fKuaJu)
            .InsertString("门架 h", False)
            WriteDownNote("1", False)
            .InsertString(" = " + Format(fKuaJu, "###0.00") + "m，h", False)
            WriteDownNote("2", False)
            Input(nFileNum, fKuaJu)
            .InsertString(" = " + Format(fKuaJu, "###0.00") + "m，b", False)
            WriteDownNote("1", False)
            Input(nFileNum, fKuaJu)
            .InsertString(" = " + Format(fKuaJu, "###0.00") + "m。", False)
            .InsertLineString("", False)

            ' Tube-size codes 0 to 6 each map to one diameter × wall size. The symbol image is
            ' inserted before the code is tested, so an out-of-range code leaves the symbol with
            ' no size after it.
            Input(nFileNum, nMark_PoleDiam5)
            .InsertString("门架立杆采用", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            If nMark_PoleDiam5 = 0 Then
                .InsertString("26.8×2.5mm钢管，", False)
            ElseIf nMark_PoleDiam5 = 1 Then
                .InsertString("27.2×1.9mm钢管，", False)
            ElseIf nMark_PoleDiam5 = 2 Then
                .InsertString("34.0×2.2mm钢管，", False)
            ElseIf nMark_PoleDiam5 = 3 Then
                .InsertString("42.0×2.5mm钢管，", False)
            ElseIf nMark_PoleDiam5 = 4 Then
                .InsertString("42.7×2.4mm钢管，", False)
            ElseIf nMark_PoleDiam5 = 5 Then
                .InsertString("48.0×3.5mm钢管，", False)
            ElseIf nMark_PoleDiam5 = 6 Then
                .InsertString("57.0×2.5mm钢管，", False)
            End If

            ' Same code table for the reinforcing bar. Each size ends with a full stop instead of
            ' a comma because it closes the sentence.
            Input(nFileNum, nMark_PoleDiam6)
            .InsertString("立杆加强杆采用", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            If nMark_PoleDiam6 = 0 Then
                .InsertString("26.8×2.5mm钢管。", False)
            ElseIf nMark_PoleDiam6 = 1 Then
                .InsertString("27.2×1.9mm钢管。", False)
            ElseIf nMark_PoleDiam6 = 2 Then
                .InsertString("34.0×2.2mm钢管。", False)
            ElseIf nMark_PoleDiam6 = 3 Then
                .InsertString("42.0×2.5mm钢管。", False)
            ElseIf nMark_PoleDiam6 = 4 Then
                .InsertString("42.7×2.4mm钢管。", False)
            ElseIf nMark_PoleDiam6 = 5 Then
                .InsertString("48.0×3.5mm钢管。", False)
            ElseIf nMark_PoleDiam6 = 6 Then
                .InsertString("57.0×2.5mm钢管。", False)
            End If
            .InsertLineString("", False)

            ' Three values are read in the order flag, timber spacing, frame spacing, but the text
            ' prints the frame spacing first. The timber spacing is an Integer printed with "##0".
            ' The same two sentences are written whatever the flag holds.
            Input(nFileNum, nMark_KouShu)
            Input(nFileNum, nMark_KouSan)
            Input(nFileNum, fKouSan)
            If nMark_KouShu = 0 Then
                .InsertString("每榀门架之间的距离" + Format(fKouSan, "##0.00") + "m，", False)
                .InsertString("板底木方距离" + Format(nMark_KouSan, "##0") + "mm。", False)
            Else
                .InsertString("每榀门架之间的距离" + Format(fKouSan, "##0.00") + "m，", False)
                .InsertString("板底木方距离" + Format(nMark_KouSan, "##0") + "mm。", False)
            End If
            .InsertLineString("", False)


            ' Timber section width and then height, in millimetres, each with two decimals.
            Input(nFileNum, fKuaJu)
            .InsertString("板底木方截面宽度" + Format(fKuaJu, "###0.00") + "mm，", False)
            Input(nFileNum, fKuaJu)
            .InsertString("高度" + Format(fKuaJu, "###0.00") + "mm。", False)
            .InsertLineString("", False)

            ' Four panel values are read in the order thickness, shear strength, bending strength
            ' and elastic modulus. Their roles follow the printed labels, not the variable names.
            Input(nFileNum, fMuFangJianJu)
            Input(nFileNum, fShuiPingDuJianJu)
            Input(nFileNum, fPuDianJianJu)
            Input(nFileNum, fElasticityModulus1)

            .InsertString("面板厚度" + Format(fMuFangJianJu, "###0.00") + "mm，剪切强度", False)
            .InsertString(Format(fShuiPingDuJianJu, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，抗弯强度" + Format(fPuDianJianJu, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，弹性模量" + Format(fElasticityModulus1, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            ' The timber values reuse three of the same variables for shear, bending and modulus,
            ' in the order of the labels printed below.
            Input(nFileNum, fMuFangJianJu)
            Input(nFileNum, fShuiPingDuJianJu)
            Input(nFileNum, fPuDianJianJu)
            .InsertString("木方剪切强度", False)
            .InsertString(Format(fMuFangJianJu, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，抗弯强度" + Format(fShuiPingDuJianJu, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，弹性模量" + Format(fPuDianJianJu, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            ' A ready-made sentence stored in the file is printed as it stands, with a full stop
            ' added.
            Input(nFileNum, strMark_PoleDiam)
            .InsertString(strMark_PoleDiam + "。", False)
            .InsertLineString("", False)

            ' Three loads are read in the order formwork self-weight, concrete-and-steel
            ' self-weight and construction live load. The concrete unit receives marker 3 after
            ' it, and the other two units receive marker 2.
            Input(nFileNum, fLanGanJianJu)
            Input(nFileNum, fLanGanZhiJianJu)
            Input(nFileNum, fBuTuoDuJianJu)
            .InsertString("模板自重" + Format(fLanGanJianJu, "###0.00") + "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，混凝土钢筋自重" + Format(fLanGanZhiJianJu, "###0.00") + "kN/m", False)
            WriteUpNote("3", False)
            .InsertString("，施工活荷载" + Format(fBuTuoDuJianJu, "###0.00") + "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' Figure 1 is always inserted, from the BMP folder under strPath. Every figure in this
            ' class uses the same size arguments, 100 and 100.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_DOR1.BMP", 100, 100, True, False)        '门架计算示意图
            SetDefault(False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("1——立杆；2——立杆加强杆；3——横杆；4——横杆加强杆", False)
            .InsertLineString("", False)
            WriteSpace(32, False)
            .InsertString("图1 计算门架的几何尺寸图", False)
            .InsertLineString("", False)


            ' The model code is stored a second time in the file and is read again here to choose
            ' the support figure. Codes 0, 1 and 2 select SlDoorA, SlDoorB and SlDoorB1. Any other
            ' value inserts no figure, but the caption is still written.
            Input(nFileNum, nMark_PoleDiam4)
            .InsertLineString("", False)
            WriteSpace(16, False)
            If nMark_PoleDiam4 = 0 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\SlDoorA.BMP", 100, 100, True, False)
            ElseIf nMark_PoleDiam4 = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\SlDoorB.BMP", 100, 100, True, False)
            ElseIf nMark_PoleDiam4 = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\SlDoorB1.BMP", 100, 100, True, False)
            End If
            SetDefault(False)
            WriteSpace(32, False)
            .InsertString("图2 模板支架示意图", False)
            .InsertLineString("", False)

            '添加地基承载力计算
            Input(nFileNum, nMark_PoleDiam4)
            Input(nFileNum, fDingBuShenChu)
            Input(nFileNum, fDingBuChuYuLiang)
            Input(nFileNum, fZhongLiXiShu)
            If nMark_PoleDiam4 = 1 Then
                .InsertString("地基承载力特征值" + Format(fDingBuShenChu, "###0") + "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("，基础底面扩展面积" + Format(fDingBuChuYuLiang, "###0.000") + "m", False)
                WriteUpNote("2", False)
                .InsertString("，地基承载力调整系数" + Format(fZhongLiXiShu, "###0.00") + "。", False)
                .InsertLineString("", False)
            End If

            ' The closing formula note is written through WriteZWL_U_D. The inline markers in the
            ' string are left for that routine to interpret.
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        End With '与第一个with配对end
    End Sub
    ''' <summary>
    ''' Panel chapter: the span-model flag, a dead-load line and a live-load line, then shared
    ''' formula blocks chosen by the span model and nMark_GuiFan. Every total shown is the value
    ''' stored in the file; nothing is recomputed here.
    ''' </summary>
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fKeChengJianJu As Single, fLanGanJianJu As Single, fLanGanZhiJianJu As Single
        Dim fBuTuoDuJianJu As Single, nKuaShu As Long, strTemp As String = ""
        Dim fPowerLad As Single
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nKuaShu)
            ' nKuaShu 0 selects the three-span continuous-beam text and block 7. Any non-zero
            ' value selects the simply supported text and block 18.
            If nKuaShu = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            End If
            .InsertLineString("", False)
            ' Five values are read. The line prints as second × third × first + fourth × first =
            ' fifth. With 25, 0.12, 1.0 and 0.3 as second, third, first and fourth, it shows
            ' 25.000×0.120×1.000+0.300×1.000=3.300. The 3.300 itself must already be in the file.
            Input(nFileNum, fKeChengJianJu)
            Input(nFileNum, fLanGanJianJu)
            Input(nFileNum, fLanGanZhiJianJu)
            Input(nFileNum, fBuTuoDuJianJu)
            Input(nFileNum, fPowerLad)

            ' When nMark_GuiFan is 3, the same expression is wrapped as 0.9×( … ), and the bracket
            ' is closed before the total. Both If blocks must test the same value, or the bracket
            ' is left unbalanced.
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" + Format(fLanGanJianJu, "###0.000"), False)
            Else
                .InsertString("静荷载标准值 q1 = " + Format(fLanGanJianJu, "###0.000"), False)
            End If
            .InsertString("×" + Format(fLanGanZhiJianJu, "###0.000"), False)
            .InsertString("×" + Format(fKeChengJianJu, "###0.000"), False)
            .InsertString("+" + Format(fBuTuoDuJianJu, "###0.000"), False)
            .InsertString("×" + Format(fKeChengJianJu, "###0.000"), False)
            If nMark_GuiFan = 3 Then
                .InsertString(")=" + Format(fPowerLad, "###0.000") + "kN/m", False)
            Else
                .InsertString("=" + Format(fPowerLad, "###0.000") + "kN/m", False)
            End If

            .InsertLineString("", False)

            ' Live load prints as q2 = (second + third) × first = fourth. Unlike the dead-load
            ' line, the default branch opens its own bracket, so the ")×" written next closes it
            ' in both cases.
            Input(nFileNum, fKeChengJianJu)
            Input(nFileNum, fLanGanJianJu)
            Input(nFileNum, fLanGanZhiJianJu)
            Input(nFileNum, fPowerLad)
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" + Format(fLanGanJianJu, "###0.000"), False)
            Else
                .InsertString("活荷载标准值 q2 = (" + Format(fLanGanJianJu, "###0.000"), False)
            End If

            .InsertString("+" + Format(fLanGanZhiJianJu, "###0.000"), False)
            .InsertString(")×" + Format(fKeChengJianJu, "###0.000"), False)
            .InsertString("=" + Format(fPowerLad, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            '添加计算函数
            If nKuaShu = 0 Then
                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)    '楼板模板强度计算（按照JGJ162第9.2.2.1计算）
            Else
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)    '楼板模板强度计算（按照JGJ162第9.2.2.1计算）
            End If

            ' Only nMark_GuiFan 1 adds a second block, 24 or 25 according to the span model. Other
            ' codes add nothing here.
            If nMark_GuiFan = 1 Then  '按照计规范
                If nKuaShu = 0 Then
                    ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1, False)
                Else
                    ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1, False)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Frame-load chapter: a component weight table, the self-weight per metre, bracing and fitting
    ''' loads, the total dead load and the forces from the support beam. Each component block is
    ''' read in full even when its row is hidden, so the file position stays correct.
    ''' </summary>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim nWidth As Single, nHeight As Single
        Dim nDiskType As Integer, nPoleNum As Integer
        Dim nHM As Integer, nHMS As Integer, fZuHeZhongJian As Single, strTemp As String = ""
        Dim fZuHe1 As Single, fZuHe2 As Single, fZongZuHe As Single
        Dim i As Integer, nMark_PoleDiam1 As Integer
        Dim nHengGan As Integer

        Input(nFileNum, strTemp)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False) '输出空行1
            .InsertString("作用于门架的荷载包括门架静荷载与上面托梁传递荷载。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' SetBlackBold and SetDefault bracket each numbered sub-heading, so the body text
            ' after them returns to the default style.
            SetBlackBold(False)   '设置为黑色粗字
            .InsertString("1 门架静荷载计算", False)
            .InsertLineString("", False)
            SetDefault(False)     '默认
            .InsertLineString("", False)
            .InsertString("门架静荷载标准值包括以下内容：", False)
            .InsertLineString("", False)
            .InsertString("(1)脚手架自重产生的轴向力(kN/m)", False)
            .InsertLineString("", False)
            .InsertString("门架的每跨距内，每步架高内的构配件及其重量分别为：", False)
            .InsertLineString("", False)
            ' The frame model code uses the same 0/1/2 mapping as WriteBasicValue. Here the weight
            ' per frame is fixed text, not a value read from the file.
            Input(nFileNum, nMark_PoleDiam1)      '输入门式架分类及规格
            If nMark_PoleDiam1 = 1 Then
                WriteSpace(12, False)
                .InsertString("门架(MF1219)    1榀           0.224kN", False)
            ElseIf nMark_PoleDiam1 = 0 Then
                WriteSpace(12, False)
                .InsertString("门架(MF1217)    1榀           0.205kN", False)
            ElseIf nMark_PoleDiam1 = 2 Then
                WriteSpace(12, False)
                .InsertString("门架(HR1019)    1榀           0.255kN", False)
            End If
            .InsertLineString("", False)

            ' Each component is stored as a triple of count, unit weight and total. The row is
            ' written only when the count exceeds 0.01, so a zero count hides the row, but all
            ' three values are still consumed. A count of 4 prints as 4×0.040=0.160 when those are
            ' the stored unit weight and total.
            Input(nFileNum, fZuHeZhongJian)
            Input(nFileNum, fZuHe1)
            Input(nFileNum, fZuHe2)
            If fZuHeZhongJian > 0.01 Then
                WriteSpace(12, False)
                .InsertString("交叉支撑        " + Format(fZuHeZhongJian, "##0") + "副           ", False)
                .InsertString(Format(fZuHeZhongJian, "###0") + "×", False)
                .InsertString(Format(fZuHe1, "###0.000") + "=", False)
                .InsertString(Format(fZuHe2, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If

            ' Horizontal frames use a four-value block: steps, number placed per that many steps,
            ' unit weight and total. Whether the row shows depends on the total, not the count.
            ' With 4 steps, 1 placed and 0.165, it prints as 0.165×1/4=0.041.
            Input(nFileNum, nHM)
            Input(nFileNum, nHMS)
            Input(nFileNum, fZuHeZhongJian)
            Input(nFileNum, fZuHe2)
            If fZuHe2 > 0.01 Then
                WriteSpace(12, False)
                .InsertString("水平架       " + Format(nHM, "##0"), False)
                .InsertString("步" + Format(nHMS, "##0") + "设           ", False)
                .InsertString(Format(fZuHeZhongJian, "###0.000") + "×", False)
                .InsertString(Format(nHMS, "##0") + "/", False)
                .InsertString(Format(nHM, "##0") + "=", False)
                .InsertString(Format(fZuHe2, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If

            ' The scaffold-board block has the same four-value layout and the same visibility test
            ' as the horizontal frames.
            Input(nFileNum, nHM)
            Input(nFileNum, nHMS)
            Input(nFileNum, fZuHeZhongJian)
            Input(nFileNum, fZuHe2)
            If fZuHe2 > 0.01 Then
                WriteSpace(12, False)
                .InsertString("脚手板       " + Format(nHM, "##0"), False)
                .InsertString("步" + Format(nHMS, "##0") + "设           ", False)
                .InsertString(Format(fZuHeZhongJian, "###0.000") + "×", False)
                .InsertString(Format(nHMS, "##0") + "/", False)
                .InsertString(Format(nHM, "##0") + "=", False)
                .InsertString(Format(fZuHe2, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If

            ' Connecting rods and every block after them, up to ladders, use the count, unit
            ' weight and total triple with the 0.01 count threshold.
            Input(nFileNum, fZuHeZhongJian)
            Input(nFileNum, fZuHe1)
            Input(nFileNum, fZuHe2)
            If fZuHeZhongJian > 0.01 Then
                WriteSpace(12, False)
                .InsertString("连接棒          " + Format(fZuHeZhongJian, "##0") + "个           ", False)
                .InsertString(Format(fZuHeZhongJian, "###0") + "×", False)
                .InsertString(Format(fZuHe1, "###0.000") + "=", False)
                .InsertString(Format(fZuHe2, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If


            Input(nFileNum, fZuHeZhongJian)
            Input(nFileNum, fZuHe1)
            Input(nFileNum, fZuHe2)
            If fZuHeZhongJian > 0.01 Then
                WriteSpace(12, False)
                .InsertString("锁臂            " + Format(fZuHeZhongJian, "##0") + "副           ", False)
                .InsertString(Format(fZuHeZhongJian, "###0") + "×", False)
                .InsertString(Format(fZuHe1, "###0.000") + "=", False)
                .InsertString(Format(fZuHe2, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If

            Input(nFileNum, fZuHeZhongJian)
            Input(nFileNum, fZuHe1)
            Input(nFileNum, fZuHe2)
            If fZuHeZhongJian > 0.01 Then
                WriteSpace(12, False)
                .InsertString("固定底座        " + Format(fZuHeZhongJian, "##0") + "个           ", False)
                .InsertString(Format(fZuHeZhongJian, "###0") + "×", False)
                .InsertString(Format(fZuHe1, "###0.000") + "=", False)
                .InsertString(Format(fZuHe2, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If

            Input(nFileNum, fZuHeZhongJian)
            Input(nFileNum, fZuHe1)
            Input(nFileNum, fZuHe2)
            If fZuHeZhongJian > 0.01 Then
                WriteSpace(12, False)
                .InsertString("可调底座        " + Format(fZuHeZhongJian, "##0") + "个           ", False)
                .InsertString(Format(fZuHeZhongJian, "###0") + "×", False)
                .InsertString(Format(fZuHe1, "###0.000") + "=", False)
                .InsertString(Format(fZuHe2, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If

            Input(nFileNum, fZuHeZhongJian)
            Input(nFileNum, fZuHe1)
            Input(nFileNum, fZuHe2)
            If fZuHeZhongJian > 0.01 Then
                WriteSpace(12, False)
                .InsertString("可调托座        " + Format(fZuHeZhongJian, "##0") + "个           ", False)
                .InsertString(Format(fZuHeZhongJian, "###0") + "×", False)
                .InsertString(Format(fZuHe1, "###0.000") + "=", False)
                .InsertString(Format(fZuHe2, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If

            Input(nFileNum, fZuHeZhongJian)
            Input(nFileNum, fZuHe1)
            Input(nFileNum, fZuHe2)
            If fZuHeZhongJian > 0.01 Then
                WriteSpace(12, False)
                .InsertString("梯型架          " + Format(fZuHeZhongJian, "##0") + "榀           ", False)
                .InsertString(Format(fZuHeZhongJian, "###0") + "×", False)
                .InsertString(Format(fZuHe1, "###0.000") + "=", False)
                .InsertString(Format(fZuHe2, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If

            Input(nFileNum, fZuHeZhongJian)
            Input(nFileNum, fZuHe1)
            Input(nFileNum, fZuHe2)
            If fZuHeZhongJian > 0.01 Then
                WriteSpace(12, False)
                .InsertString("窄型架          " + Format(fZuHeZhongJian, "##0") + "榀           ", False)
                .InsertString(Format(fZuHeZhongJian, "###0") + "×", False)
                .InsertString(Format(fZuHe1, "###0.000") + "=", False)
                .InsertString(Format(fZuHe2, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If

            Input(nFileNum, fZuHeZhongJian)
            Input(nFileNum, fZuHe1)
            Input(nFileNum, fZuHe2)
            If fZuHeZhongJian > 0.01 Then
                WriteSpace(12, False)
                .InsertString("承托架          " + Format(fZuHeZhongJian, "##0") + "榀           ", False)
                .InsertString(Format(fZuHeZhongJian, "###0") + "×", False)
                .InsertString(Format(fZuHe1, "###0.000") + "=", False)
                .InsertString(Format(fZuHe2, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If

            Input(nFileNum, fZuHeZhongJian)
            Input(nFileNum, fZuHe1)
            Input(nFileNum, fZuHe2)
            If fZuHeZhongJian > 0.01 Then
                WriteSpace(12, False)
                .InsertString("梯子            " + Format(fZuHeZhongJian, "##0") + "个           ", False)
                .InsertString(Format(fZuHeZhongJian, "###0") + "×", False)
                .InsertString(Format(fZuHe1, "###0.000") + "=", False)
                .InsertString(Format(fZuHe2, "###0.000") + "kN", False)
                .InsertLineString("", False)
            End If

            ' The table total is read separately and is always printed, whatever rows were hidden
            ' above.
            Input(nFileNum, fZuHe2)
            WriteSpace(12, False)
            .InsertString("合计                               " + Format(fZuHe2, "###0.000") + "kN", False)
            .InsertLineString("", False)

            ' The self-weight per metre N_Gk1 is printed as total / second value. The quotient is
            ' also taken from the file, for example 0.800 / 1.950 = 0.410.
            Input(nFileNum, fZuHeZhongJian)
            Input(nFileNum, fZuHe1)
            Input(nFileNum, fZuHe2)
            .InsertString("经计算得到，每米高脚手架自重合计 N", False)
            WriteDownNote("Gk1", False)
            .InsertString(" = " + Format(fZuHeZhongJian, "###0.000"), False)
            .InsertString(" / " + Format(fZuHe1, "###0.000"), False)
            .InsertString(" = " + Format(fZuHe2, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("(2)加固杆、剪刀撑和附件等产生的轴向力计算(kN/m)", False)
            .InsertLineString("", False)
            ' The brace tube uses only codes 0 to 5 from the size table. Any other value leaves
            ' the sentence with no size.
            Input(nFileNum, nMark_PoleDiam1)
            .InsertString("剪刀撑采用", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            If nMark_PoleDiam1 = 0 Then
                .InsertString("26.8×2.5mm钢管，", False)
            ElseIf nMark_PoleDiam1 = 1 Then
                .InsertString("27.2×1.9mm钢管，", False)
            ElseIf nMark_PoleDiam1 = 2 Then
                .InsertString("34.0×2.2mm钢管，", False)
            ElseIf nMark_PoleDiam1 = 3 Then
                .InsertString("42.0×2.5mm钢管，", False)
            ElseIf nMark_PoleDiam1 = 4 Then
                .InsertString("42.7×2.4mm钢管，", False)
            ElseIf nMark_PoleDiam1 = 5 Then
                .InsertString("48.0×3.5mm钢管，", False)
            End If

            ' Five values are read for the brace layout: steps, spans, two lengths and the
            ' tangent. The tangent prints as (steps × first length) / (spans × second length), for
            ' example (4×1.950)/(4×1.830)=1.066. nHM, nHMS, fZuHe1 and fZuHe2 are reused by the
            ' weight line below, so they must be read first.
            Input(nFileNum, nHM)
            Input(nFileNum, nHMS)
            Input(nFileNum, fZuHe1)
            Input(nFileNum, fZuHe2)
            Input(nFileNum, fZuHeZhongJian)
            .InsertString("按照" + Format(nHM, "###0") + "步" + Format(nHMS, "###0") + "跨设置，", False)

            .InsertString("每米高的钢管重计算：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("tg", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            .InsertString("=(" + Format(nHM, "###0") + "×" + Format(fZuHe1, "###0.000"), False)
            .InsertString(")/(" + Format(nHMS, "###0") + "×" + Format(fZuHe2, "###0.000"), False)
            .InsertString(")=" + Format(fZuHeZhongJian, "###0.000"), False)
            .InsertLineString("", False)

            ' Brace weight prints as 2 × unit weight × (spans × second length) / cos / (steps ×
            ' first length) = result. Only the unit weight and the result are new reads; the other
            ' terms come from the tangent block above.
            Input(nFileNum, fZuHeZhongJian)
            Input(nFileNum, fZongZuHe)
            WriteSpace(12, False)
            .InsertString("2×" + Format(fZuHeZhongJian, "###0.000"), False)
            .InsertString("×(" + Format(nHMS, "###0") + "×" + Format(fZuHe2, "###0.000"), False)
            .InsertString(")/cos", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            .InsertString("/(" + Format(nHM, "###0") + "×" + Format(fZuHe1, "###0.000"), False)
            .InsertString(")=" + Format(fZongZuHe, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            ' The horizontal reinforcing bar uses the same 0 to 5 size table and six values. It
            ' prints as unit weight × (spans × second length) / (steps × first length) = result.
            Input(nFileNum, nMark_PoleDiam1)
            .InsertString("水平加固杆采用", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            If nMark_PoleDiam1 = 0 Then
                .InsertString("26.8×2.5mm钢管，", False)
            ElseIf nMark_PoleDiam1 = 1 Then
                .InsertString("27.2×1.9mm钢管，", False)
            ElseIf nMark_PoleDiam1 = 2 Then
                .InsertString("34.0×2.2mm钢管，", False)
            ElseIf nMark_PoleDiam1 = 3 Then
                .InsertString("42.0×2.5mm钢管，", False)
            ElseIf nMark_PoleDiam1 = 4 Then
                .InsertString("42.7×2.4mm钢管，", False)
            ElseIf nMark_PoleDiam1 = 5 Then
                .InsertString("48.0×3.5mm钢管，", False)
            End If

            Input(nFileNum, nHM)
            Input(nFileNum, nHMS)
            Input(nFileNum, fZuHe1)
            Input(nFileNum, fZuHe2)
            Input(nFileNum, fZuHeZhongJian)
            Input(nFileNum, fZongZuHe)
            .InsertString("按照" + Format(nHM, "###0") + "步" + Format(nHMS, "###0") + "跨设置，", False)

            .InsertString("每米高的钢管重为", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString(Format(fZuHeZhongJian, "###0.000"), False)
            .InsertString("×(" + Format(nHMS, "###0") + "×" + Format(fZuHe2, "###0.000"), False)
            .InsertString(")/(" + Format(nHM, "###0") + "×" + Format(fZuHe1, "###0.000"), False)
            .InsertString(")=" + Format(fZongZuHe, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            ' Fasteners: right-angle count, swivel count, their unit weights, a divisor and the
            ' result. These print as (a×w1 + b×w2)/divisor = result. With 4, 0.013, 2, 0.015 and
            ' 1.950 the line shows (4×0.013+2×0.015)/1.950, followed by the stored result such as
            ' 0.042.
            Input(nFileNum, nHM)
            Input(nFileNum, nHMS)
            Input(nFileNum, fZuHe1)
            Input(nFileNum, fZuHe2)
            Input(nFileNum, fZuHeZhongJian)
            Input(nFileNum, fZongZuHe)
            .InsertString("每跨内的直角扣件" + Format(nHM, "###0") + "个，", False)
            .InsertString("旋转扣件" + Format(nHMS, "###0") + "个，", False)
            .InsertString("每米高的钢管重为" + Format(fZongZuHe, "###0.000") + "kN/m；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("(" + Format(nHM, "###0") + "×" + Format(fZuHe1, "###0.000"), False)
            .InsertString("+" + Format(nHMS, "###0") + "×" + Format(fZuHe2, "###0.000"), False)
            .InsertString(")/" + Format(fZuHeZhongJian, "###0.000"), False)
            .InsertString("=" + Format(fZongZuHe, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            ' The fitting and railing weights per metre are each a single stored value, printed
            ' without a breakdown.
            Input(nFileNum, fZongZuHe)
            .InsertString("每米高的附件重量为" + Format(fZongZuHe, "###0.000") + "kN/m；", False)
            .InsertLineString("", False)

            Input(nFileNum, fZongZuHe)
            .InsertString("每米高的栏杆重量为" + Format(fZongZuHe, "###0.000") + "kN/m；", False)
            .InsertLineString("", False)

            ' N_Gk2 and the total dead load N_G are printed from the file. The stability chapters
            ' read N_G again from their own part of the file rather than from these variables.
            Input(nFileNum, fZongZuHe)
            .InsertString("经计算得到，每米高脚手架加固杆、剪刀撑和附件等产生的轴向力合计 N", False)
            WriteDownNote("Gk2", False)
            .InsertString(" = " + Format(fZongZuHe, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, fZongZuHe)
            .InsertString("经计算得到，静荷载标准值总计为 N", False)
            WriteDownNote("G", False)
            .InsertString(" = " + Format(fZongZuHe, "###0.000") + "kN/m。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            ' Second sub-heading of this chapter: the reactions that the support beam passes to
            ' each frame.
            .InsertString("2 托梁传递荷载", False)
            .InsertLineString("", False)
            SetDefault(False)

            ' The load-line code and the layout code decide how many frame rows follow. Code 0
            ' gives 2 rows for layout 0 or 3 rows otherwise, each with two end forces. Codes 1 and
            ' 2 give 3 or 4 rows with one stored force. Any other code reads no rows.
            Input(nFileNum, nPoleNum)
            Input(nFileNum, nHengGan)
            If nPoleNum = 0 Then  '单道作用线荷载
                If nHengGan = 0 Then '纵向布置
                    nWidth = 2
                Else              '横向布置
                    nWidth = 3
                End If

                For i = 1 To nWidth
                    Input(nFileNum, fZuHe1)
                    Input(nFileNum, fZuHe2)
                    .InsertString("第" + Format(i, "##0"), False)
                    .InsertString("榀门架两端点力" + Format(fZuHe1, "###0.000") + "kN，", False)
                    .InsertString(Format(fZuHe2, "###0.000") + "kN", False)
                    .InsertLineString("", False)
                Next
            ElseIf nPoleNum = 1 Then   '双道作用线
                If nHengGan = 0 Then
                    nHeight = 3
                Else
                    nHeight = 4
                End If
                ' Only one value is read per row, and it is printed for both ends of the frame.
                For i = 1 To nHeight
                    Input(nFileNum, fZuHe1)
                    .InsertString("第" + Format(i, "##0"), False)
                    .InsertString("榀门架两端点力" + Format(fZuHe1, "###0.000") + "kN，", False)
                    .InsertString(Format(fZuHe1, "###0.000") + "kN", False)
                    .InsertLineString("", False)
                Next
            ElseIf nPoleNum = 2 Then   '三道作用线
                If nHengGan = 0 Then
                    nDiskType = 3
                Else
                    nDiskType = 4
                End If
                For i = 1 To nDiskType
                    Input(nFileNum, fZuHe1)
                    .InsertString("第" + Format(i, "##0"), False)
                    .InsertString("榀门架两端点力" + Format(fZuHe1, "###0.000") + "kN，", False)
                    .InsertString(Format(fZuHe1, "###0.000") + "kN", False)
                    .InsertLineString("", False)
                Next
            End If

            ' Total load from the support beam, N_Q, as stored in the file.
            Input(nFileNum, fZongZuHe)
            .InsertString("经计算得到，托梁传递荷载为 N", False)
            WriteDownNote("Q", False)
            .InsertString(" = " + Format(fZongZuHe, "###0.000") + "kN。", False)
            .InsertLineString("", False)

            ' This last value is read but not printed. It must still be consumed so that the next
            ' chapter starts at its own label string.
            Input(nFileNum, nMark_PoleDiam1)
            .InsertLineString("", False)

        End With
    End Sub

    ''' <summary>
    ''' Scaffold-code stability chapter. It prints the axial force N = factor × N_G × H + N_Q, then
    ''' the frame capacity N_d from the section properties, then the pass flag. Every number comes
    ''' from the file; only the middle term of the N_d line is derived here.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fGuDingShenChu As Integer, fZuHeZhongJian As Single
        Dim fStress1 As Single, fStress3 As Single, fStress2 As Single, nMark_HengGan4 As Single
        Dim strTemp As String = ""
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("作用于一榀门架的轴向力设计值计算公式", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' The formula line uses the current fDeadL_XiShu, so 1.3 is printed as "1.3" through
            ' CStr.
            WriteZWL_U_D("N = " + CStr(fDeadL_XiShu) + "N&G&H + N&Q&", True, False)
            Input(nFileNum, fStress1)
            .InsertString("其中 N", False)
            WriteDownNote("G", False)
            .InsertString(" —— 每米高脚手架的静荷载标准值，N", False)
            WriteDownNote("G", False)
            .InsertString(" = " + Format(fStress1, "###0.000") + "kN/m；", False)
            .InsertLineString("", False)

            Input(nFileNum, fStress2)
            .InsertString("　　 N", False)
            WriteDownNote("Q", False)
            .InsertString(" —— 托梁传递荷载，N", False)
            WriteDownNote("Q", False)
            .InsertString(" = " + Format(fStress2, "###0.000") + "kN；", False)
            .InsertLineString("", False)

            Input(nFileNum, fStress3)
            .InsertString("　　 H —— 脚手架的搭设高度，H = " + Format(fStress3, "###0.0") + "m。", False)
            .InsertLineString("", False)

            ' The design force is stored, not recomputed. The printed 1.3×N_G×H+N_Q ends with the
            ' file's value even if the terms before it would give a different sum.
            Input(nFileNum, fZuHeZhongJian)
            .InsertString("经计算得到，N = " + CStr(fDeadL_XiShu) + "×" + Format(fStress1, "###0.000"), False)
            .InsertString("×" + Format(fStress3, "###0.000"), False)
            .InsertString("+" + Format(fStress2, "###0.000"), False)
            .InsertString("=" + Format(fZuHeZhongJian, "###0.000") + "kN。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("门式钢管脚手架的稳定性按照下列公式计算", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            ' The stability inequality is inserted as an image, and the explanatory lines below
            ' refer to the symbols shown in it.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_DOR4.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            ' nMark_HengGan4 is a Single reused for each property in turn: design force, stability
            ' coefficient, k, i, I, h0, I0, A1, h1, I1, A and f. Each is printed before the next
            ' Input replaces it.
            Input(nFileNum, nMark_HengGan4)
            .InsertString("其中 N —— 作用于一榀门架的轴向力设计值，N = " + Format(nMark_HengGan4, "###0.00") + "kN；", False)
            .InsertLineString("", False)
            .InsertString("　　 N", False)
            WriteDownNote("d", False)
            .InsertString(" —— 一榀门架的稳定承载力设计值(kN)；", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("一榀门架的稳定承载力设计值公式计算", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            ' Three images make up the capacity formula. WritePoleMoBanGuiFan reuses CAL_DOR6 and
            ' CAL_DOR7 for the same section conversion.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_DOR5.BMP", 100, 100, True, False)
            SetDefault(False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_DOR6.BMP", 100, 100, True, False)
            SetDefault(False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_DOR7.BMP", 100, 100, True, False)
            SetDefault(False)

            .InsertLineString("", False)
            Input(nFileNum, nMark_HengGan4)
            .InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 门架立杆的稳定系数,由长细比 kh", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到，", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" + Format(nMark_HengGan4, "###0.000") + "；", False)
            .InsertLineString("", False)

            Input(nFileNum, nMark_HengGan4)
            .InsertString("　　 k —— 调整系数，k=" + Format(nMark_HengGan4, "###0.00") + "；", False)
            .InsertLineString("", False)

            Input(nFileNum, nMark_HengGan4)
            .InsertString("　　 i —— 门架立杆的换算截面回转半径，i=" + Format(nMark_HengGan4, "###0.00") + "cm；", False)
            .InsertLineString("", False)

            Input(nFileNum, nMark_HengGan4)
            .InsertString("　　 I —— 门架立杆的换算截面惯性矩，", False)
            .InsertString("I=" + Format(nMark_HengGan4, "###0.00") + "cm", False)
            WriteUpNote("4", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, nMark_HengGan4)
            .InsertString("　　 h", False)
            WriteDownNote("0", False)
            .InsertString(" —— 门架的高度，h", False)
            WriteDownNote("0", False)
            .InsertString("=" + Format(nMark_HengGan4, "###0.00") + "m；", False)
            .InsertLineString("", False)

            Input(nFileNum, nMark_HengGan4)
            .InsertString("　　 I", False)
            WriteDownNote("0", False)
            .InsertString(" —— 门架立杆的截面惯性矩，I", False)
            WriteDownNote("0", False)
            .InsertString("=" + Format(nMark_HengGan4, "###0.00") + "cm", False)
            WriteUpNote("4", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, nMark_HengGan4)
            .InsertString("　　 A", False)
            WriteDownNote("1", False)
            .InsertString(" —— 门架立杆的净截面面积，A", False)
            WriteDownNote("1", False)
            .InsertString("=" + Format(nMark_HengGan4, "###0.00") + "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, nMark_HengGan4)
            .InsertString("　　 h", False)
            WriteDownNote("1", False)
            .InsertString(" —— 门架加强杆的高度，h", False)
            WriteDownNote("1", False)
            .InsertString("=" + Format(nMark_HengGan4, "###0.00") + "m；", False)
            .InsertLineString("", False)

            Input(nFileNum, nMark_HengGan4)
            .InsertString("　　 I", False)
            WriteDownNote("1", False)
            .InsertString(" —— 门架加强杆的截面惯性矩，I", False)
            WriteDownNote("1", False)
            .InsertString("=" + Format(nMark_HengGan4, "###0.00") + "cm", False)
            WriteUpNote("4", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, nMark_HengGan4)
            .InsertString("　　 A —— 一榀门架立杆的毛截面面积，A=2A", False)
            WriteDownNote("1", False)
            .InsertString("=" + Format(nMark_HengGan4, "###0.00") + "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, nMark_HengGan4)
            .InsertString("　　 f —— 门架钢材的强度设计值，f=", False)
            .InsertString(Format(nMark_HengGan4, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            ' The adjustment coefficient is read first, then N_d. The middle term is derived as
            ' N_d / coefficient, so 0.9 and 90 print as 0.9×100.000=90.000. A zero coefficient
            ' gives a non-finite Single quotient rather than raising an error.
            Input(nFileNum, fStress1)
            Input(nFileNum, nMark_HengGan4)
            .InsertString("N", False)
            WriteDownNote("d", False)
            .InsertString("调整系数为" + Format(fStress1, "###0.0") + "。", False)
            .InsertLineString("", False)
            .InsertString("经计算得到，N", False)
            WriteDownNote("d", False)
            .InsertString("= " + Format(fStress1, "###0.0") + "×", False)
            .InsertString(Format(nMark_HengGan4 / fStress1, "###0.000") + "=", False)
            .InsertString(Format(nMark_HengGan4, "###0.000") + "kN。", False)
            .InsertLineString("", False)

            ' The pass flag is an Integer despite its prefix, and 1 means pass. Any other value
            ' writes the failure line and clears gblnOpt, which suppresses the final pass line of
            ' the book.
            Input(nFileNum, fGuDingShenChu)
            If fGuDingShenChu = 1 Then
                WriteW("立杆的稳定性计算 N < N&d&,满足要求!", True, True, False)
            Else
                WriteW("立杆的稳定性计算 N > N&d&,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Timber chapter: three load lines and the combined design load, each printed as a product
    ''' followed by its stored result. The strength, deflection and shear checks then come from
    ''' shared block 3.
    ''' </summary>
    Private Sub WriteWoodCal(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fDiskWeight As Single, fPower_MB_Weight As Single, fWidth_loadr As Single
        Dim fHeight_loadr As Single
        Dim strTemp As String = ""
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("木方按照简支梁计算，木方的截面力学参数为", False)
            .InsertLineString("", False)
            SetBlackBold(False)   '设置为黑色粗字
            .InsertString("1.荷载的计算：", False)
            .InsertLineString("", False)
            SetDefault(False)     '默认
            ' q1 uses four values, three factors and the result, for example
            ' 25.000×0.120×0.300=0.900. q2 and q3 below each use two factors and the result.
            Input(nFileNum, fDiskWeight)
            Input(nFileNum, fPower_MB_Weight)
            Input(nFileNum, fWidth_loadr)
            Input(nFileNum, fHeight_loadr)
            .InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString(" = " + Format(fDiskWeight, "###0.000") + "×", False)
            .InsertString(Format(fPower_MB_Weight, "###0.000") + "×", False)
            .InsertString(Format(fWidth_loadr, "###0.000"), False)
            .InsertString("=" + Format(fHeight_loadr, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            ' Only three values are read for each of q2 and q3, so fWidth_loadr keeps its q1 value
            ' until the combined line reads it again.
            Input(nFileNum, fDiskWeight)
            Input(nFileNum, fPower_MB_Weight)
            Input(nFileNum, fHeight_loadr)
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("2", False)
            .InsertString(" = " + Format(fDiskWeight, "###0.000") + "×", False)
            .InsertString(Format(fPower_MB_Weight, "###0.000"), False)
            .InsertString("=" + Format(fHeight_loadr, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            .InsertString("(3)活荷载为施工人员与施工设备产生的荷载(kN/m)：", False)
            .InsertLineString("", False)
            Input(nFileNum, fDiskWeight)
            Input(nFileNum, fPower_MB_Weight)
            Input(nFileNum, fHeight_loadr)
            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("3", False)
            .InsertString(" = " + Format(fDiskWeight, "###0.000") + "×", False)
            .InsertString(Format(fPower_MB_Weight, "###0.000"), False)
            .InsertString("=" + Format(fHeight_loadr, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            ' Combined load prints as factor×(a+b)+0.9×live factor×c = result. An extra leading
            ' 0.9× appears only when nMark_GuiFan is 1. The live factor is formatted with two
            ' decimals (1.5 shows as 1.50), while the dead factor goes through CStr (1.3 shows as
            ' 1.3).
            Input(nFileNum, fDiskWeight)
            Input(nFileNum, fPower_MB_Weight)
            Input(nFileNum, fWidth_loadr)
            Input(nFileNum, fHeight_loadr)

            If nMark_GuiFan = 1 Then
                .InsertString("考虑0.9的结构重要系数，经计算得到木方荷载计算值 Q=0.9×" + CStr(fDeadL_XiShu) + "×(", False)
            Else
                .InsertString("经计算得到，木方荷载计算值 Q=" + CStr(fDeadL_XiShu) + "×(", False)
            End If


            .InsertString(Format(fDiskWeight, "###0.000"), False)
            .InsertString("+" + Format(fPower_MB_Weight, "###0.000"), False)
            If nMark_GuiFan = 1 Then
                .InsertString(")+0.9×" + Format(fLiveL_XiShu, "###0.00"), False)
            Else
                .InsertString(")+0.9×" + Format(fLiveL_XiShu, "###0.00"), False)
            End If
            .InsertString("×" + Format(fWidth_loadr, "###0.000"), False)
            .InsertString("=" + Format(fHeight_loadr, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("2.木方强度、挠度、抗剪计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' Block 3 receives the file number only after the four combined-load values have been
            ' read, so its data must follow them in the file.
            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)
        End With
    End Sub

    ''' <summary>
    ''' Formwork-code stability chapter: the axial force without wind, the two wind combinations N1
    ''' and N2, the wind terms, the converted section properties and kf. Two stress checks follow,
    ''' each with its own pass flag. Both checks are always written, and either failure clears
    ''' gblnOpt.
    ''' </summary>
    Private Sub WritePoleMoBanGuiFan(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fDiskWeight As Single, fPower_MB_Weight As Single
        Dim fLiveWet As Single, fHeight_loadr As Single, fHeightXian As Single
        Dim fWidthXian As Single, fPowerLine21 As Single, fPowerTemp As Single
        Dim strTemp As String = ""
        Dim fWeightLive_loadr As Single, nMark_PoleDiam As Integer

        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertString("门式钢管脚手架的稳定性按照下列公式计算", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            ' CAL_DORM1 shows the check formula for this method, and the text below explains its
            ' symbols.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_DORM1.BMP", 100, 100, True, False)
            SetDefault(False)

            .InsertString("其中 N —— 作用于一榀门架的轴向力设计值；", False)
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时，作用于一榀门架的轴向力设计值计算公式", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            ' The formula lines print fDeadL_XiShu and fLiveL_XiShu, so the factors shown match
            ' those set in Write_Jing_Book and read in WriteBasicValue.
            .InsertString("N = 0.9×" + CStr(fDeadL_XiShu) + "N", False)
            WriteDownNote("G", False)
            .InsertString("H + 0.9×N", False)
            WriteDownNote("Q", False)
            .InsertString("", False)
            .InsertLineString("", False)
            ' The variable names do not describe the values. The read order here is N_G, N_Q, H,
            ' and then the stored N.
            Input(nFileNum, fWeightLive_loadr)
            .InsertString("     N", False)
            WriteDownNote("G", False)
            .InsertString(" —— 每米高脚手架的静荷载标准值，N", False)
            WriteDownNote("G", False)
            .InsertString(" = " + Format(fWeightLive_loadr, "###0.000") + "kN/m；", False)
            .InsertLineString("", False)

            Input(nFileNum, fPowerTemp)
            .InsertString("　　 N", False)
            WriteDownNote("Q", False)
            .InsertString(" —— 托梁传递荷载（已经包括荷载组合系数），N", False)
            WriteDownNote("Q", False)
            .InsertString(" = " + Format(fPowerTemp, "###0.000") + "kN；", False)
            .InsertLineString("", False)

            Input(nFileNum, fHeight_loadr)
            .InsertString("　　 H —— 脚手架的搭设高度，H = " + Format(fHeight_loadr, "###0.0") + "m。", False)
            .InsertLineString("", False)

            Input(nFileNum, fPowerLine21)
            .InsertString("经计算得到，N = 0.9×" + CStr(fDeadL_XiShu) + "×" + Format(fWeightLive_loadr, "###0.000"), False)
            .InsertString("×" + Format(fHeight_loadr, "###0.000"), False)
            .InsertString("+" + Format(fPowerTemp, "###0.000"), False)
            .InsertString("=" + Format(fPowerLine21, "###0.000") + "kN。", False)
            .InsertLineString("", False)


            ' N1 uses the full N_Q and the full wind term. N2 uses 0.7 N_Q and 0.6 of the wind
            ' term. The chapter later shows their maximum as stored in the file.
            .InsertString("考虑风荷载时，作用于一榀门架的轴向力设计值取下面两计算公式最大值", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("N1 = 0.9×" + CStr(fDeadL_XiShu) + "N", False)
            WriteDownNote("G", False)
            .InsertString("H + N", False)
            WriteDownNote("Q", False)
            .InsertString(" + 0.9×" + CStr(fLiveL_XiShu) + "×(2M", False)
            WriteDownNote("w", False)
            .InsertString("/b)", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("N2 = 0.9×" + CStr(fDeadL_XiShu) + "N", False)
            WriteDownNote("G", False)
            .InsertString("H + 0.7N", False)
            WriteDownNote("Q", False)
            .InsertString(" + 0.9×" + CStr(fLiveL_XiShu) + "×0.6×(2M", False)
            WriteDownNote("w", False)
            .InsertString("/b)", False)
            .InsertLineString("", False)

            .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            .InsertString("计算公式", False)
            .InsertLineString("", False)
            .InsertString("                 M", False)
            WriteDownNote("W", False)
            .InsertString("=q", False)
            WriteDownNote("w", False)
            .InsertString("h", False)
            WriteUpNote("2", False)
            .InsertString("/10", False)
            .InsertLineString("", False)

            ' Wind standard value: the result is read first, then three factors, and the line
            ' prints as 0.7×a×b×c = result.
            Input(nFileNum, fWeightLive_loadr)
            Input(nFileNum, fPowerLine21)
            Input(nFileNum, fPowerTemp)
            Input(nFileNum, fHeight_loadr)
            .InsertString("风荷载标准值 W", False)
            WriteDownNote("k", False)
            .InsertString("=0.7×" + Format(fPowerLine21, "###0.000") + "×", False)
            .InsertString(Format(fPowerTemp, "###0.000") + "×", False)
            .InsertString(Format(fHeight_loadr, "###0.000"), False)
            .InsertString("=" + Format(fWeightLive_loadr, "###0.000") + "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            ' Wind line load: the result and then two factors, printed as a×b = result.
            Input(nFileNum, fWeightLive_loadr)
            Input(nFileNum, fPowerLine21)
            Input(nFileNum, fPowerTemp)
            .InsertString("风线荷载标准值 q", False)
            WriteDownNote("w", False)
            .InsertString("=" + Format(fPowerLine21, "###0.000") + "×", False)
            .InsertString(Format(fPowerTemp, "###0.000"), False)
            .InsertString("=" + Format(fWeightLive_loadr, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            ' Wind moment: the result, q_w and h are read, and h is printed twice to show h². For
            ' example, q_w 0.500 and h 1.800 give 0.500×1.800×1.800/10=0.162.
            Input(nFileNum, fWeightLive_loadr)
            Input(nFileNum, fPowerLine21)
            Input(nFileNum, fPowerTemp)
            .InsertString("W", False)
            WriteDownNote("w", False)
            .InsertString("=" + Format(fPowerLine21, "###0.000") + "×", False)
            .InsertString(Format(fPowerTemp, "###0.000") + "×", False)
            .InsertString(Format(fPowerTemp, "###0.000") + "/10", False)
            .InsertString("=" + Format(fWeightLive_loadr, "###0.000") + "kN.m", False)
            .InsertLineString("", False)

            ' Six values are read for N1: result, N_G, N_Q, H, M_w and b. The same N_G, N_Q, H,
            ' M_w and b are reused for N2, so only its result is read next.
            Input(nFileNum, fWeightLive_loadr)
            Input(nFileNum, fPowerLine21)
            Input(nFileNum, fPowerTemp)
            Input(nFileNum, fHeightXian)
            Input(nFileNum, fWidthXian)
            Input(nFileNum, fLiveWet)
            .InsertString("经计算得到，N1 = 0.9×" + CStr(fDeadL_XiShu) + "×" + Format(fPowerLine21, "###0.000"), False)
            .InsertString("×" + Format(fHeightXian, "###0.000"), False)
            .InsertString("+" + Format(fPowerTemp, "###0.000"), False)
            .InsertString("+0.9×" + CStr(fLiveL_XiShu) + "×(2×" + Format(fWidthXian, "###0.000"), False)
            .InsertString("/" + Format(fLiveWet, "###0.000") + ")", False)
            .InsertString("=" + Format(fWeightLive_loadr, "###0.000") + "kN", False)
            .InsertLineString("", False)

            Input(nFileNum, fWeightLive_loadr)
            .InsertString("经计算得到，N2 = 0.9×" + CStr(fDeadL_XiShu) + "×" + Format(fPowerLine21, "###0.000"), False)
            .InsertString("×" + Format(fHeightXian, "###0.000"), False)
            .InsertString("+0.7×" + Format(fPowerTemp, "###0.000"), False)
            .InsertString("+0.9×" + CStr(fLiveL_XiShu) + "×0.6×(2×" + Format(fWidthXian, "###0.000"), False)
            .InsertString("/" + Format(fLiveWet, "###0.000") + ")", False)
            .InsertString("=" + Format(fWeightLive_loadr, "###0.000") + "kN", False)
            .InsertLineString("", False)

            ' The governing force with wind is the larger of N1 and N2, taken as stored.
            Input(nFileNum, fWeightLive_loadr)
            .InsertString("考虑风荷载时，作用于一榀门架的轴向力设计值N1，N2最大值", False)
            .InsertString(Format(fWeightLive_loadr, "###0.000") + "kN。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)


            .InsertString("一榀门架的稳定承载力设计值计算还需要截面换算：", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_DOR6.BMP", 100, 100, True, False)
            SetDefault(False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_DOR7.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)

            ' fWeightLive_loadr is reused for each converted property, in the same order as in
            ' WritePoleStability.
            Input(nFileNum, fWeightLive_loadr)
            .InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 门架立杆的稳定系数,由长细比 kh", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到，", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" + Format(fWeightLive_loadr, "###0.000") + "；", False)
            .InsertLineString("", False)

            Input(nFileNum, fWeightLive_loadr)
            .InsertString("　　 k —— 调整系数，k=" + Format(fWeightLive_loadr, "###0.00") + "；", False)
            .InsertLineString("", False)

            Input(nFileNum, fWeightLive_loadr)
            .InsertString("　　 i —— 门架立杆的换算截面回转半径，i=" + Format(fWeightLive_loadr, "###0.00") + "cm；", False)
            .InsertLineString("", False)

            Input(nFileNum, fWeightLive_loadr)
            .InsertString("　　 I —— 门架立杆的换算截面惯性矩，", False)
            .InsertString("I=" + Format(fWeightLive_loadr, "###0.00") + "cm", False)
            WriteUpNote("4", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, fWeightLive_loadr)
            .InsertString("　　 h", False)
            WriteDownNote("0", False)
            .InsertString(" —— 门架的高度，h", False)
            WriteDownNote("0", False)
            .InsertString("=" + Format(fWeightLive_loadr, "###0.00") + "m；", False)
            .InsertLineString("", False)

            Input(nFileNum, fWeightLive_loadr)
            .InsertString("　　 I", False)
            WriteDownNote("0", False)
            .InsertString(" —— 门架立杆的截面惯性矩，I", False)
            WriteDownNote("0", False)
            .InsertString("=" + Format(fWeightLive_loadr, "###0.00") + "cm", False)
            WriteUpNote("4", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, fWeightLive_loadr)
            .InsertString("　　 A", False)
            WriteDownNote("1", False)
            .InsertString(" —— 门架立杆的净截面面积，A", False)
            WriteDownNote("1", False)
            .InsertString("=" + Format(fWeightLive_loadr, "###0.00") + "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, fWeightLive_loadr)
            .InsertString("　　 h", False)
            WriteDownNote("1", False)
            .InsertString(" —— 门架加强杆的高度，h", False)
            WriteDownNote("1", False)
            .InsertString("=" + Format(fWeightLive_loadr, "###0.00") + "m；", False)
            .InsertLineString("", False)

            Input(nFileNum, fWeightLive_loadr)
            .InsertString("　　 I", False)
            WriteDownNote("1", False)
            .InsertString(" —— 门架加强杆的截面惯性矩，I", False)
            WriteDownNote("1", False)
            .InsertString("=" + Format(fWeightLive_loadr, "###0.00") + "cm", False)
            WriteUpNote("4", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, fWeightLive_loadr)
            .InsertString("　　 A —— 一榀门架立杆的毛截面积，A=2A", False)
            WriteDownNote("1", False)
            .InsertString("=" + Format(fWeightLive_loadr, "###0.00") + "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, fWeightLive_loadr)
            .InsertString("　　 f —— 门架钢材的强度设计值，f=", False)
            .InsertString(Format(fWeightLive_loadr, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            ' kf is the only value computed here, by multiplying the two values read. For example,
            ' 0.85 and 205.00 give 174.25.
            Input(nFileNum, fDiskWeight)
            Input(nFileNum, fPower_MB_Weight)
            .InsertString("经过计算得到，kf=", False)
            .InsertString(Format(fDiskWeight, "###0.00") + "×", False)
            .InsertString(Format(fPower_MB_Weight, "###0.00") + "=", False)
            .InsertString(Format(fDiskWeight * fPower_MB_Weight, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("", False)
            .InsertLineString("", False)

            ' Stress without wind: the result, force, coefficient and area are read and printed as
            ' force/(coefficient×2×area)=result. The force and area are shown as whole numbers,
            ' for example 45000/(0.500×2×310)=145.161.
            Input(nFileNum, fWeightLive_loadr)
            Input(nFileNum, fDiskWeight)
            Input(nFileNum, fPower_MB_Weight)
            Input(nFileNum, fHeightXian)
            .InsertString("不考虑风荷载时，", False)
            .InsertString(Format(fDiskWeight, "###0") + "/(", False)
            .InsertString(Format(fPower_MB_Weight, "###0.000") + "×2×", False)
            .InsertString(Format(fHeightXian, "###0") + ")=", False)
            .InsertString(Format(fWeightLive_loadr, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("", False)
            .InsertLineString("", False)

            ' A flag of 1 passes. Otherwise the failure text is written and gblnOpt is cleared.
            ' The same Integer variable is reused for the wind check below.
            Input(nFileNum, nMark_PoleDiam)
            If nMark_PoleDiam = 1 Then
                WriteW("不考虑风荷载时，立杆的稳定性计算满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时，立杆的稳定性计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

            ' The wind-case check has the same layout and reads its own four values and its own
            ' flag.
            Input(nFileNum, fWeightLive_loadr)
            Input(nFileNum, fDiskWeight)
            Input(nFileNum, fPower_MB_Weight)
            Input(nFileNum, fHeightXian)
            .InsertString("考虑风荷载时，", False)
            .InsertString(Format(fDiskWeight, "###0") + "/(", False)
            .InsertString(Format(fPower_MB_Weight, "###0.000") + "×2×", False)
            .InsertString(Format(fHeightXian, "###0") + ")=", False)
            .InsertString(Format(fWeightLive_loadr, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("", False)
            .InsertLineString("", False)

            Input(nFileNum, nMark_PoleDiam)
            If nMark_PoleDiam = 1 Then
                WriteW("考虑风荷载时，立杆的稳定性计算满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时，立杆的稳定性计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub

    ''' <summary>
    ''' Bracing-stiffness chapter, written only on the formwork-code branch. It starts directly with
    ''' four numbers: brace inertia, brace buckling length, frame inertia and pole height, all
    ''' printed from the file. The pass flag follows them.
    ''' </summary>
    Private Sub WriteZhiCheng(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fLadStress As Single, fPolyImage As Single, fDangStress As Single, fMotorX As Single
        Dim nMark_Writer_PP As Integer
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, fLadStress)
            Input(nFileNum, fPolyImage)
            Input(nFileNum, fDangStress)
            Input(nFileNum, fMotorX)
            .InsertString("门架结构在相邻两榀之间应设工具式交叉支撑，使用的交叉支撑线刚度必须满足下式要求", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            ' CAL_DORM2 carries the stiffness inequality, and the four listed values are its
            ' terms.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_DORM2.BMP", 100, 100, True, False)
            SetDefault(False)

            .InsertString("其中 I", False)
            WriteDownNote("b", False)
            .InsertString(" —— 剪刀撑得截面惯性矩，取" + Format(fLadStress, "###0.000") + "cm", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("     L", False)
            WriteDownNote("b", False)
            .InsertString(" —— 剪刀撑得压曲长度，取" + Format(fPolyImage, "###0.0") + "cm；", False)
            .InsertLineString("", False)

            .InsertString("     I —— 门架的截面惯性矩，取" + Format(fDangStress, "###0.000") + "cm", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("     h", False)
            WriteDownNote("0", False)
            .InsertString(" —— 门架立杆高度，取" + Format(fMotorX, "###0.0") + "cm。", False)
            .InsertLineString("", False)

            ' A flag of 1 passes. Any other value writes the failure line and clears gblnOpt.
            Input(nFileNum, nMark_Writer_PP)
            If nMark_Writer_PP = 1 Then
                WriteW("经过计算得到交叉支撑线刚度计算满足要求!", True, True, False)
            Else
                WriteW("经过计算得到交叉支撑线刚度计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Foundation chapter. After the label string it reads six values in the order p, N, A, f_g,
    ''' k_c and f_gk, then the pass flag. p = N/A and f_g = k_c × f_gk are shown as formulas but are
    ''' not evaluated here.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fSquation As Single, fMotorLength As Integer, strTemp As String = ""

        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' The requirement p ≤ f_g is typed as text, with the g written through WriteDownNote.
            .InsertString("                   p ≤" + " f", False)
            WriteDownNote("g", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' fSquation is reused for all six values, and each is printed with two decimals before
            ' it is overwritten.
            Input(nFileNum, fSquation)
            .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")，p = N/A；p = " + Format(fSquation, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fSquation)
            .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " + Format(fSquation, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fSquation)
            .InsertString("      A", False)
            .InsertString(" —— 基础底面面积 (m", False)
            WriteUpNote("2", False)
            .InsertString(")；A", False)
            .InsertString(" = " + Format(fSquation, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fSquation)
            .InsertString("     f", False)
            WriteDownNote("g", False)
            .InsertString(" —— 地基承载力设计值 (kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；f", False)
            WriteDownNote("g", False)
            .InsertString(" = " + Format(fSquation, "###0.00"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("地基承载力设计值应按下式计算", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            .InsertString("                   f", False)
            WriteDownNote("g", False)
            .InsertString(" = k", False)
            WriteDownNote("c", False)
            .InsertString(" × f", False)
            WriteDownNote("gk", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, fSquation)
            .InsertString("其中  k", False)
            WriteDownNote("c", False)
            .InsertString(" —— 脚手架地基承载力调整系数；k", False)
            WriteDownNote("c", False)
            .InsertString(" = " + Format(fSquation, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fSquation)
            .InsertString("     f", False)
            WriteDownNote("gk", False)
            .InsertString(" —— 地基承载力特征值；f", False)
            WriteDownNote("gk", False)
            .InsertString(" = " + Format(fSquation, "###0.00"), False)
            .InsertLineString("", False)

            ' Integer pass flag: 1 passes, and any other value writes the failure line and clears
            ' gblnOpt.
            Input(nFileNum, fMotorLength)
            If fMotorLength = 1 Then
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                WriteW("地基承载力的计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub

End Class
