' Writes the beam formwork tube support frame calculation report into frmTestMyControl.MyRechTxt1,
' using results already computed and stored in CAL_XXXX.DAT in the working folder. WriteJiSuanShu
' adds the title and then lets Write_Jing_Book open the file and call the section writers in a
' fixed order. It adds a closing pass line only while gblnOpt is still True. Every writer pulls
' its numbers with sequential Input calls on the same file number, so the order of reads across
' all methods is the file format: one missing or extra read shifts every later value. Most
' formulas are printed from stored operands and results rather than recomputed, and pass or fail
' mostly comes from a stored flag; a failure clears gblnOpt. WriteBasicValue fills the
' coefficients and strengths that later sections print, so it has to run first.
Imports Microsoft.VisualBasic.FileIO
Imports System.Math
Imports TXTextControl
Imports System.Drawing.Printing
Public Class Jsj_LunKouBeam_DB
    Inherits ClsBK
    Dim NGk As Double
    Dim NQk As Double
    ''' <summary>
    ''' Inserts the formula pictures and the elevation drawing. WriteJiSuanShu sets it to Nothing
    ''' once the report is written, and nothing in this class creates a new one, so after that call
    ''' no method of this instance can insert a picture again.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    Dim yFunc As New Jsj_Function
    Dim IndexLian As Integer
    Dim NumBigPole As Integer
    ''' <summary>
    ''' Writes the sections shared with other formwork reports. Each WriteBookFunction call here
    ''' passes a section code (1, 3, 4, 5, 7, 13, 18, 24, 25 or 26), the open file number, both
    ''' folders, a factor and a flag. Whatever it reads therefore comes from the same sequential
    ''' stream as the reads in this class, and those fields must sit at exactly that point of the
    ''' file.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH
    ''' <summary>
    ''' Dead and live load partial coefficients, read from the basic-value block of the data file.
    ''' They are printed as multipliers in later design-value formulas, and WritePoleStability
    ''' divides N_g by the dead one. Until WriteBasicValue runs, both are 0.
    ''' </summary>
    Dim fDeadL_XiShu As Single
    Dim fLiveL_XiShu As Single
    Dim nMark_SB As Integer
    ''' <summary>
    ''' Set True by Write_Jing_Book and passed as the last argument of both WriteBookFunction calls
    ''' in WriteBeamPlate. The other sections pass a literal True or False instead.
    ''' </summary>
    Dim bln As Boolean
    ''' <summary>
    ''' Wind option taken from the parameter lookup, not from the data file. It is filled through
    ''' Val, so a stored "1" becomes 1 and empty or non-numeric text becomes 0. WriteFrameStability
    ''' takes its overturning branch only for exactly 1.
    ''' </summary>
    Dim blnWind As Integer
    ''' <summary>
    ''' Second value of the data file. It is copied to gfImp_XiShu, which is printed as the leading
    ''' factor of the stress and overturning formulas and is passed as the factor to ComMB_Fun in
    ''' the main section sequence.
    ''' </summary>
    Dim n_fXishu As Single
    ''' <summary>
    ''' Fourth and fifth numeric fields of the basic block. fSteelStrLG is copied into
    ''' fSteelT_Strength, the limit quoted in the longitudinal tube bending messages. fSteelStrHG is
    ''' read only so that the file position moves past it.
    ''' </summary>
    Dim fSteelStrLG As Single
    Dim fSteelStrHG As Single
    ''' <summary>
    ''' First field of the data file. It must be read before anything else so that all later reads
    ''' line up; no other code in this class uses its value.
    ''' </summary>
    Dim nMarkIndex As Integer = 0
    '==========================================  写计算书  =======================================
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        '在此调用函数
        JSS_Title()
        ' The title is inserted before the data file is opened, so if opening or reading the file
        ' throws, the title is already in the control.
        Write_Jing_Book(strPath, strWork)

        ' This class only ever sets gblnOpt to False. The closing pass line therefore depends on
        ' the caller having set it True before this call, and one failed check in any section
        ' suppresses it.
        If gblnOpt = True Then
            WriteW("轮扣式梁模板钢管支撑架(BJ)计算满足要求！", True, True, True)
        End If

        ' Drops the image inserter once the report is complete. A later call on this same instance
        ' that inserts a picture would find it Nothing.
        PowerBmp = Nothing
    End Sub
    '=================【计算书】标题、内容====================================================
    Private Sub JSS_Title()
        With frmTestMyControl.MyRechTxt1
            ' Writes the report heading, then writes the version text between SetGreen_Color and
            ' SetDefault so that the first numbered section starts in the default style.
            WriteT1("轮扣式梁模板钢管支撑架计算书(BJ)")
            Call SetGreen_Color()
            WriteS_U_D(strTestVersionBookTitle, , )
            Call SetDefault()
        End With
    End Sub
    ''' <summary>
    ''' Section order, which is also the block order of CAL_XXXX.DAT: two header values, parameters,
    ''' face plate, a joist type with a label, joists, support beam, pole stability, and then two
    ''' flags. Each flag may be followed by a foundation block or a slab-strength block. strWork is
    ''' the folder holding the data file and is also forwarded to the helpers; strPath is forwarded
    ''' for the BMP pictures.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim nFileNum As Integer
        Dim nTP_Zhi As Integer
        Dim strTemp As String = ""
        Dim n_Index As Integer
        n_Index = 1
        ' The data file is taken from strWork with a fixed name. It must be written before this
        ' report runs, and each run reads it from the start.
        Dim strRes As String = strWork & "CAL_XXXX.DAT"
        nFileNum = FreeFile()
        ' FileOpen sits outside the Try, so a missing or locked file throws before the Finally is
        ' in force, and there is no file number to close.
        FileOpen(nFileNum, strRes, OpenMode.Input)
        Try
        With frmTestMyControl.MyRechTxt1
            ' These two reads must stay first. Every section below continues from the position
            ' they leave, so dropping or reordering any read shifts all later values into the
            ' wrong variables.
            Input(nFileNum, nMarkIndex)
            Input(nFileNum, n_fXishu)
            gfImp_XiShu = n_fXishu
            bln = True
            ' Global standard selector, fixed here at 1. While this method runs, the nMark_GuiFan
            ' = 3 branches in the load writers (which add the 0.9 importance factor text) are not
            ' taken unless a called routine changes the value.
            nMark_GuiFan = 1
            ' Every heading follows the same four steps: heading style, Change2Num(n_Index) with
            ' the title, increment, then SetDefault. n_Index advances only when a heading is
            ' written, so optional sections leave no gap. For example, with the foundation flag
            ' not 1 and the slab flag 1, the slab section takes number 6 instead of 7.
            Call SetHead_2(False)
            .InsertLineString(Change2Num(n_Index) & "、参数信息和规范依据", False)
            n_Index = n_Index + 1
            Call SetDefault()
            Call WriteBasicValue(nFileNum, strPath, strWork)

            Call SetHead_2(False)
            .InsertLineString(Change2Num(n_Index) & "、模板面板计算", False)
            n_Index = n_Index + 1
            Call SetDefault()
            Call WriteBeamPlate(nFileNum, strWork, strPath)

            ' A joist type and a label sit between the plate data and the joist data. For type 7,
            ' an extra load block precedes the joist results, and Write_MB_ProduceA must consume
            ' it before WriteBookFunction(3) runs. Any other type goes straight to code 4.
            Input(nFileNum, nTP_Zhi)
            Input(nFileNum, strTemp)
            Call SetHead_2(False)
            .InsertLineString(Change2Num(n_Index) & "、梁底次龙骨的计算", False)
            n_Index = n_Index + 1
            Call SetDefault()
            If nTP_Zhi = 7 Then
                Call Write_MB_ProduceA(nFileNum, strWork)
                Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, True)
            Else
                Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, True)
            End If

            Call SetHead_2(False)
            .InsertLineString(Change2Num(n_Index) & "、梁底顶托梁计算", False)
            n_Index = n_Index + 1
            Call SetDefault()
            ' The support beam block always follows the joist block and uses section code 1,
            ' whichever joist type was read above.
            Call ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, True)

            Call SetHead_2(False)
            .InsertLineString(Change2Num(n_Index) & "、立杆的稳定性计算", False)
            n_Index = n_Index + 1
            Call SetDefault()
            ' When yFuncTestAccount returns True, the pole, foundation and slab sections are
            ' neither written nor read. The remaining fields stay unread and the Finally block
            ' closes the file.
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = True Then
            Else
                ' Pole stability consumes its own fixed sequence, wind part included. Each
                ' optional section after it is preceded by a flag that is read even when the
                ' section is skipped.
                Call WritePoleStability(nFileNum, 2, strPath)
                Input(nFileNum, nTP_Zhi)
                If nTP_Zhi = 1 Then
                    Call SetHead_2(False)
                    .InsertLineString(Change2Num(n_Index) & "、基础承载力计算", False)
                    n_Index = n_Index + 1
                    Call SetDefault()
                    Call WriteBaseForce(nFileNum, strPath)
                End If

                ' This second flag is read only after any foundation block has been consumed. If
                ' the first flag was not 1, the field read here directly follows that first flag.
                Input(nFileNum, nTP_Zhi)
                If nTP_Zhi = 1 Then
                    Call SetHead_2(False)
                    .InsertLineString("", False)
                    .InsertLineString(Change2Num(n_Index) & "、楼板强度的计算", False)
                    n_Index = n_Index + 1
                    Call SetDefault()
                    Call ComMB_Fun.y_WriteSlabQiangDu(0, nFileNum, strPath)
                End If
            End If
        End With

        Finally
        ' Any fields left unread in the file are ignored. The file number is closed here even
        ' when a read throws.
        FileClose(nFileNum)
        End Try
    End Sub
    ''' <summary>
    ''' Reads just five fields from the data file: a label, the two load coefficients and two steel
    ''' strengths. All other text in this section comes from FindValue/getdata lookups by BJLKB
    ''' keys. Those lookups do not move the file position, so they can be reordered or removed
    ''' without touching the data file layout.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim strTemp As String = ""
        Dim nLevel As Integer = 0
        Dim strY As String = ""
        Input(nFileNum, strTemp)
        Input(nFileNum, fDeadL_XiShu)
        Input(nFileNum, fLiveL_XiShu)
        Input(nFileNum, fSteelStrLG)
        Input(nFileNum, fSteelStrHG)

        ' These globals are shared with other routines. They are set only here, so every section
        ' that prints fSteelT_Strength, gfDeadL_XiShu or gfLiveL_XiShu depends on this method
        ' having run first.
        fSteelT_Strength = fSteelStrLG
        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu

        With frmTestMyControl.MyRechTxt1
            WriteT3("依据规范:")
            WriteZWL("《施工脚手架通用规范》GB55023-2022")
            WriteZWL_U_D("《建筑工程轮扣式钢管脚手架安全技术规程》DB11/T 1871-2021")
            WriteZWL_U_D("《建筑结构可靠性设计统一标准》GB50068-2018")
            WriteZWL_U_D("《建筑施工脚手架安全技术统一标准》GB51210-2016")
            WriteZWL_U_D("《建筑结构荷载规范》GB50009-2012")
            WriteZWL_U_D("《钢结构设计标准》GB50017-2017")
            WriteZWL_U_D("《混凝土结构设计规范》GB50010-2010")
            WriteZWL_U_D("《建筑地基基础设计规范》GB50007-2011")

            WriteT3("计算参数:")
            strY = "    "

            WriteZWL("混凝土梁和架体计算参数：")
            WriteZW_U_D(strY & "梁截面宽度" & getdata(FindValue("BJLKB梁截面宽度", "")) & "m，")
            WriteZWL_U_D("截面高度" & getdata(FindValue("BJLKB梁截面高度", "")) & "m。")
            WriteZWL_U_D(strY & "梁底承重架支设方式：" & (getdata(FindValue("BJLKB承重架支设方式数值", ""))) & "，")
            ' strTemp now holds gstrLKBeamPole. It is shown as the spacing only when the stored
            ' adjustment option differs from the exact text 软件自动调整; otherwise a uniform layout
            ' sentence is written.
            strTemp = gstrLKBeamPole
            If getdata(FindValue("BJLKB梁底增加承重杆间距调整", "")) = "软件自动调整" Then
                WriteZWL_U_D(strY & "梁底按照均匀布置计算。")
            Else
                WriteZWL_U_D(strY & "梁底承重杆按照布置间距<" & strTemp & ">计算。")
            End If
            WriteZW_U_D(strY & "支撑架搭设高度" & getdata(FindValue("BJLKB脚手架搭设高度", "")) & "m，")
            WriteZW_U_D("架体纵向宽度" & getdata(FindValue("BJLKB脚手架纵向宽度", "")) & "m，")
            WriteZW_U_D("横向宽度" & getdata(FindValue("BJLKB脚手架横向宽度", "")) & "m，")
            WriteZW_U_D(strY & "立杆梁跨度方向间距" & getdata(FindValue("BJLKB立杆梁跨度方向间距数值", "")) & "m，")
            WriteZW_U_D("脚手架步距" & getdata(FindValue("BJLKB脚手架步距数值", "")) & "m，")
            WriteZWL_U_D("脚手架顶层步距" & getdata(FindValue("BJLKB脚手架顶层步距数值", "")) & "m。")
            WriteZW_U_D(strY & "扫地杆高度" & getdata(FindValue("BJLKB扫地杆高度", "")) & "m，")
            WriteZWL_U_D("立杆顶端悬臂长度" & getdata(FindValue("BJLKB悬臂长度", "")) & "m。")
            WriteZWL_U_D(strY & "顶托梁材料选择为" & getdata(FindValue("BJLKB顶托内托梁材料选择", "")) & "，")
            WriteZWL_U_D(strY & "次龙骨材料选择为" & getdata(FindValue("BJLKB次龙骨材料选择", "")) & "，")
            WriteZW_U_D(strY & "立杆钢管选择：" & "φ" & getdata(FindValue("BJLKB立杆钢管直径", "")) & "×" & getdata(FindValue("BJLKB立杆钢管壁厚", "")) & "mm,")
            WriteZWL_U_D("立杆钢管材质选用" & getdata(FindValue("BJLKB立杆钢管材质数值", "")) & "，")
            WriteZW_U_D(strY & "水平杆钢管选择：" & "φ" & getdata(FindValue("BJLKB水平杆钢管直径", "")) & "×" & getdata(FindValue("BJLKB水平杆钢管壁厚", "")) & "mm,")
            WriteZWL_U_D("水平杆钢管材质选用" & getdata(FindValue("BJLKB水平杆钢管材质数值", "")) & "。")
            WriteZWL_U_D(strY & "钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。")

            WriteZWL("荷载计算参数：")
            WriteZW_U_D(strY & "模板自重" & getdata(FindValue("BJLKB模板自重", "")) & "kN/m#2#，")
            WriteZW_U_D("混凝土和钢筋自重" & getdata(FindValue("BJLKB混凝土和钢筋自重", "")) & "kN/m#3#，")
            WriteZWL_U_D("施工均布荷载标准值" & getdata(FindValue("BJLKB施工均布荷载标准值", "")) & "kN/m#2#。")
            WriteZWL_U_D(strY & "梁两侧楼板荷载计算方式：" & getdata(FindValue("BJLKB梁两侧楼板荷载计算方式数值", "")) & "")
            WriteZW_U_D(strY & "梁侧楼板计算长度" & getdata(FindValue("BJLKB梁两侧楼板计算长度", "")) & "m，")
            WriteZWL_U_D("楼板厚度" & getdata(FindValue("BJLKB梁两侧楼板厚度", "")) & "m。")
            WriteZW_U_D(strY & "钢管强度折减系数为" & getdata(FindValue("BJLKB钢管强度折减系数", "")) & "，")
            WriteZWL_U_D("结构重要性系数为" & getdata(FindValue("BJLKB结构重要性系数", "")) & "。")
            WriteZW_U_D(strY & "面板厚度" & getdata(FindValue("BJLKB面板厚度", "")) & "mm，")
            WriteZW_U_D("剪切强度" & getdata(FindValue("BJLKB面板剪切强度", "")) & "N/mm#2#，")
            WriteZW_U_D("抗弯强度" & getdata(FindValue("BJLKB面板抗弯强度", "")) & "N/mm#2#，")
            WriteZWL_U_D("弹性模量" & getdata(FindValue("BJLKB面板弹性模量", "")) & "N/mm#2#。")

            ' Val turns the stored text into a number, so only a value of exactly 1 prints the
            ' wind parameters. The same lookup also sets blnWind for WriteFrameStability.
            blnWind = Val(getdata(FindValue("BJLKB是否计算风载", "")))
            If Val(getdata(FindValue("BJLKB是否计算风载", ""))) = 1 Then
                WriteZW_U_D(strY & "基本风压为" & getdata(FindValue("BJLKB基本风压", "")) & "kN/m#2#，")
                WriteZW_U_D("风荷载体型系数为" & getdata(FindValue("BJLKB风荷载体型系数", "")) & "，")
                WriteZWL_U_D("风荷载高度变化系数为" & getdata(FindValue("BJLKB风荷载高度变化系数", "")) & "。")
            End If

            ' The foundation and slab parameter blocks depend only on these lookups. The matching
            ' calculation sections in Write_Jing_Book are chosen by flags read from the data file,
            ' so the two can disagree without any read going out of step.
            If Val(getdata(FindValue("BJLKB支架是否算地基", ""))) = 1 Then
                WriteZWL("地基参数：")
                WriteZW_U_D(strY & "地基承载力特征值为" & getdata(FindValue("BJLKB支架地基承载力标准值", "")) & "kN/m#2#，")
                WriteZW_U_D("基础底面面积为" & getdata(FindValue("BJLKB支架基础底面面积", "")) & "m#2#，")
                WriteZWL_U_D("地基承载力调整系数为" & getdata(FindValue("BJLKB支架脚手架地基承载力调整系数", "")) & "。")
            End If
            If Val(getdata(FindValue("BJLKB支架是否算楼板", ""))) = 1 Then
                WriteZWL("楼板强度计算参数：")
                ' The stored grade is shown plus one: a stored 2 prints as 3级钢筋, and a missing
                ' value gives Val 0 and prints grade 1.
                WriteZWL_U_D(strY & "钢筋级别:" & Val(getdata(FindValue("BJLKB钢筋级别", ""))) + 1 & "级钢筋")
                WriteZWL_U_D(strY & "楼板的混凝土号:" & getdata(FindValue("BJLKB楼板的混凝土号", "")))
                WriteZWL_U_D(strY & "每标准层施工天数:" & getdata(FindValue("BJLKB每标准层施工天数", "")) & "天")
                WriteZWL_U_D(strY & "配筋率:" & getdata(FindValue("BJLKB每平方米楼板截面的钢筋面积", "")))
                WriteZWL_U_D(strY & "楼板短边与长边比值:" & getdata(FindValue("BJLKB计算楼板的宽度", "")))
                WriteZWL_U_D(strY & "计算楼板的厚度:" & getdata(FindValue("BJLKB计算楼板的厚度", "")) & "m")
                WriteZWL_U_D(strY & "计算楼板的长边长度:" & getdata(FindValue("BJLKB计算楼板的跨度", "")) & "m")
            End If
            ' Dir returns an empty string when the file is absent. The elevation drawing and its
            ' caption are therefore added only if yCAL_BEAM_H.WMF exists in strWork; otherwise
            ' nothing is inserted and nothing is read.
            If Dir(strWork & "yCAL_BEAM_H.WMF") <> "" Then
                PowerBmp.Pow_InsertBmpFile(strWork & "yCAL_BEAM_H.WMF", 100, 100)
                .InsertString("图  承插型轮扣式梁模板支撑架立面示意图")
                .InsertLineString("")
                Call SetDefault()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Prints the frame load takedown. Numbers arrive in groups of operands followed by the result
    ''' and are joined as "a×b=c" without being recomputed, so a formula change also needs a
    ''' matching change wherever the file is written. Format "###0.000" always shows three decimals:
    ''' 12.3456 prints as 12.346 and 0.5 as 0.500.
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fV_md_zz As Single
        Dim fGk_gs_md As Single
        Dim fSum_Gk As Single
        Dim NG1k_md As Single
        Dim NQ1k_md As Single
        Dim NG2k_Lan As Single
        Dim N_gsj_md As Single
        Dim nTP_Zhi As Integer
        Dim strTemp As String = ""
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。")
            .InsertLineString("")
            Call SetBlackBold()
            .InsertString("1.静荷载标准值包括以下内容：")
            .InsertLineString("")
            .InsertLineString("")
            Call SetDefault()
            Input(nFileNum, fV_md_zz)
            Input(nFileNum, fGk_gs_md)
            Input(nFileNum, fSum_Gk)
            .InsertString("(1)脚手架钢管的自重(kN)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("N")
            WriteDownNote("G1")
            .InsertString(" = " & Format(fV_md_zz, "###0.000") & "×")
            .InsertString(Format(fGk_gs_md, "###0.000"))
            .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN")
            .InsertLineString("")

            .InsertString("钢管的自重根据脚手架组成自动计算。")
            .InsertLineString("")
            ' The two arms read different field sequences: fifteen values when nMark_SB is 1, and
            ' sixteen otherwise (railing, scaffold board, stacked load, total and live load). The
            ' data file must match whichever arm runs.
            If nMark_SB = 1 Then
                Input(nFileNum, fV_md_zz)
                Input(nFileNum, fGk_gs_md)
                Dim NG2k_ml As Single
                Input(nFileNum, NG2k_ml)
                Input(nFileNum, fSum_Gk)
                .InsertString("(2)模板的自重(kN)：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("N")
                WriteDownNote("G2")
                .InsertString(" = " & Format(fV_md_zz, "###0.000") & "×")
                .InsertString(Format(fGk_gs_md, "###0.000") & "×")
                .InsertString(Format(NG2k_ml, "###0.000"))
                .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN")
                .InsertLineString("")
                ' Both sub-arms read the same five fields, so the file position afterwards does
                ' not depend on nMark_nTypeYG. With type 2, the slab self-weight line is not
                ' printed and the first value is kept in N_gsj_md.
                If nMark_nTypeYG = 2 Then
                    Input(nFileNum, fV_md_zz)
                    Input(nFileNum, fGk_gs_md)
                    Input(nFileNum, NG2k_ml)
                    Input(nFileNum, NG2k_Lan)
                    Input(nFileNum, fSum_Gk)
                    N_gsj_md = fV_md_zz
                Else
                    Input(nFileNum, fV_md_zz)
                    Input(nFileNum, fGk_gs_md)
                    Input(nFileNum, NG2k_ml)
                    Input(nFileNum, NG2k_Lan)
                    Input(nFileNum, fSum_Gk)
                    .InsertString("(3)钢筋混凝土楼板自重(kN)：")
                    .InsertLineString("")
                    WriteSpace(12)
                    .InsertString("N")
                    WriteDownNote("G3")
                    .InsertString(" = " & Format(fV_md_zz, "###0.000") & "×")
                    .InsertString(Format(fGk_gs_md, "###0.000") & "×")
                    .InsertString(Format(NG2k_ml, "###0.000") & "×")
                    .InsertString(Format(NG2k_Lan, "###0.000"))
                    .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN")
                    .InsertLineString("")
                End If
                .InsertLineString("")
                Input(nFileNum, fSum_Gk)
                ' With standard 3, the total is introduced as 0.9×(…). The NG3 term is left out of
                ' the sum text when nMark_nTypeYG is 2, because that arm printed no NG3 line.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到静荷载标准值 N")
                    WriteDownNote("G")
                    .InsertString(" = 0.9×(N")
                Else
                    .InsertString("经计算得到，静荷载标准值 N")
                    WriteDownNote("G")
                    .InsertString(" = (N")
                End If
                WriteDownNote("G1")
                .InsertString("+N")
                WriteDownNote("G2")
                If nMark_nTypeYG <> 2 Then
                    .InsertString("+N")
                    WriteDownNote("G3")
                End If
                .InsertString(") = " & Format(fSum_Gk, "###0.000") & "kN。")
                .InsertLineString("")
                Call SetBlackBold()
                If nMark_nTypeYG = 2 Then
                    .InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。")
                Else
                    .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。")
                End If
                .InsertLineString("")

                Call SetDefault()
                Input(nFileNum, fV_md_zz)
                Input(nFileNum, fGk_gs_md)
                Input(nFileNum, NG2k_ml)
                Input(nFileNum, NG2k_Lan)
                Input(nFileNum, fSum_Gk)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N")
                    WriteDownNote("Q")
                    .InsertString(" = 0.9×(" & Format(fV_md_zz, "###0.000") & "+")
                Else
                    .InsertString("经计算得到，活荷载标准值 N")
                    WriteDownNote("Q")
                    .InsertString(" = (" & Format(fV_md_zz, "###0.000") & "+")
                End If

                ' For type 2, the value saved in N_gsj_md joins the live-load sum, e.g.
                ' "(1.000+2.000+0.500)×", which is why it had to be kept from the earlier block.
                If nMark_nTypeYG = 2 Then
                    .InsertString(Format(fGk_gs_md, "###0.000") & "+" & Format(N_gsj_md, "###0.000") & ")×")
                Else
                    .InsertString(Format(fGk_gs_md, "###0.000") & ")×")
                End If
                .InsertString(Format(NG2k_ml, "###0.000") & "×")
                .InsertString(Format(NG2k_Lan, "###0.000"))
                .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN")
                .InsertLineString("")
            Else
                Input(nFileNum, fV_md_zz)
                Input(nFileNum, fGk_gs_md)
                Input(nFileNum, fSum_Gk)
                .InsertString("(2)栏杆的自重(kN)：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("N")
                WriteDownNote("G2")
                .InsertString(" = " & Format(fV_md_zz, "###0.000") & "×")
                .InsertString(Format(fGk_gs_md, "###0.000"))
                .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN")
                .InsertLineString("")

                Input(nFileNum, fV_md_zz)
                Input(nFileNum, fGk_gs_md)
                Dim fV_gs As Single
                Input(nFileNum, fV_gs)
                Input(nFileNum, fSum_Gk)
                .InsertString("(3)脚手板自重(kN)：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("N")
                WriteDownNote("G3")
                .InsertString(" = " & Format(fV_md_zz, "###0.000") & "×")
                .InsertString(Format(fGk_gs_md, "###0.000") & "×")
                .InsertString(Format(fV_gs, "###0.000"))
                .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN")
                .InsertLineString("")

                Input(nFileNum, fV_md_zz)
                Input(nFileNum, fGk_gs_md)
                Dim fG_dfhz As Single
                Input(nFileNum, fG_dfhz)
                Input(nFileNum, fSum_Gk)
                .InsertString("(4)堆放荷载(kN)：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("N")
                WriteDownNote("G4")
                .InsertString(" = " & Format(fV_md_zz, "###0.000") & "×")
                .InsertString(Format(fGk_gs_md, "###0.000") & "×")
                .InsertString(Format(fG_dfhz, "###0.000"))
                .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN")
                .InsertLineString("")

                Input(nFileNum, fSum_Gk)
                .InsertString("经计算得到，静荷载标准值 N")
                WriteDownNote("G")
                .InsertString(" = N")
                WriteDownNote("G1")
                .InsertString("+N")
                WriteDownNote("G2")
                .InsertString("+N")
                WriteDownNote("G3")
                .InsertString("+N")
                WriteDownNote("G4")
                .InsertString(" = " & Format(fSum_Gk, "###0.000") & "kN。")
                .InsertLineString("")


                .InsertLineString("")
                Call SetBlackBold()
                .InsertString("2.活荷载为施工荷载标准值产生的荷载。")
                .InsertLineString("")
                Call SetDefault()
                Input(nFileNum, fV_md_zz)
                Input(nFileNum, fGk_gs_md)

                Input(nFileNum, fG_dfhz)
                Input(nFileNum, fSum_Gk)
                .InsertString("经计算得到，活荷载标准值 N")
                WriteDownNote("Q")
                .InsertString(" = " & Format(fV_md_zz, "###0.000") & "×")
                .InsertString(Format(fGk_gs_md, "###0.000") & "×")
                .InsertString(Format(fG_dfhz, "###0.000"))
                .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN")
                .InsertLineString("")
            End If
            ' Two integers are consumed and discarded. Both reads are needed only to keep the
            ' position in step for whatever reads next.
            Input(nFileNum, nTP_Zhi)
            Input(nFileNum, nTP_Zhi)
            Call SetBlackBold()
            .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式")
            .InsertLineString("")
            Call SetDefault()
            ' This formula line prints the coefficients set by WriteBasicValue with two decimals;
            ' if that method has not run, it reads "0.00N_G + 0.00N_Q".
            .InsertString("                 N = ")
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "N")
            WriteDownNote("G")
            .InsertString(" + ")
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "N")
            WriteDownNote("Q")
            .InsertLineString("")

            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Chooses the joist and support-beam sections by type. Type 7 gives the load block plus codes
    ''' 3 and 1, types 3 and below and type 8 give code 4, type 9 gives the load block plus codes 3
    ''' and 4, and type 6 gives code 13. For types 4, 5 and above 9, only the label is read and
    ''' nothing is written. Every call passes factor 1 and False.
    ''' </summary>
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strTemp As String = ""
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1

            If nTP_Zhi = 7 Then
                Call SetBlackBold()
                .InsertString("（一）梁底木方计算")
                .InsertLineString("")
                Call SetDefault()
                Call Write_MB_ProduceA(nFileNum, strWork)
                Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)
                Call SetBlackBold()
                .InsertString("（二）梁底顶托梁计算")
                .InsertLineString("")
                Call SetDefault()
                Call ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1, False)
            ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then
                Call SetBlackBold()
                .InsertString("（一）梁底木方计算")
                .InsertLineString("")
                Call SetDefault()
                Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
            ElseIf nTP_Zhi = 9 Then
                Call SetBlackBold()
                .InsertString("（一）上层木方计算")
                .InsertLineString("")
                Call SetDefault()
                Call Write_MB_ProduceA(nFileNum, strWork)
                Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)
                Call SetBlackBold()
                .InsertString("（二）下层木方计算")
                .InsertLineString("")
                Call SetDefault()
                Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
            ElseIf nTP_Zhi = 6 Then
                Call SetBlackBold()
                .InsertString("（一）梁底顶托梁计算")
                .InsertLineString("")
                Call SetDefault()
                Call ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, 1, False)
            End If
        End With
    End Sub
    Private Sub WriteCaoGangTuoBeam(ByVal nFileNum As Integer, ByVal nType As Integer, ByVal strPath As String)
        Dim strTemp As String = ""
        Dim NQ3k_dgz As Single
        Dim b_dgz As Single
        Dim Bd_dgz As Single
        Dim Mmax_dgz As Single
        Dim nA As Single
        Dim Vmax_dgz As Single
        Dim fv As Single
        Dim fA_dgz As Single
        Dim fI_dgz As Single
        Dim Spec As Single
        Dim nMark As Integer
        With frmTestMyControl.MyRechTxt1
            ' Eleven values are read in fixed order before any text is written: label, then the
            ' numbers for the moment, the stress, the deflection limit and the deflection. The
            ' bending and deflection flags follow later, each just before its own verdict.
            Input(nFileNum, strTemp)
            Input(nFileNum, fI_dgz)
            Input(nFileNum, Spec)
            Input(nFileNum, b_dgz)
            Input(nFileNum, nA)
            Input(nFileNum, fA_dgz)
            Input(nFileNum, fv)
            Input(nFileNum, NQ3k_dgz)
            Input(nFileNum, Bd_dgz)
            Input(nFileNum, Mmax_dgz)
            Input(nFileNum, Vmax_dgz)
            .InsertLineString("盘扣式模板支架可采用双槽钢搁置在连接盘上作为支撑模板面板及楞木的托梁。")
            .InsertLineString("双槽钢型钢类型选择为" & strTemp)
            WriteT3("1、双槽钢托梁受弯承载力计算")
            .InsertLineString("双槽钢水平杆上的弯矩按下式计算：")
            .InsertLineString("    M = F×c")
            .InsertLineString("式中：M－双槽钢弯矩；")
            .InsertLineString("　　：F－单根双槽钢托梁承担的竖向荷载一半；")
            .InsertLineString("　　：c－模板木楞梁至双槽钢托梁端部水平距离。")

            .InsertLineString("双槽钢托梁的受弯承载力应满足：")
            .InsertLineString("    M / W < f")
            .InsertLineString("式中：W－双槽钢的截面模量;")
            .InsertLineString("     f－钢材强度取215N/mm2。")
            .InsertLineString("")
            ' The moment line prints Spec×b_dgz = nA as stored. The stress line shows
            ' nA/Bd_dgz×1000 but prints the stored fA_dgz as the result; for example,
            ' 2.50/25.00×1000 would agree with a stored 100.00.
            .InsertLineString("      M=" & Format(Spec, "###0.00") & "×" & Format(b_dgz, "###0.00") & "=" & Format(nA, "###0.00") & " kN.m")
            .InsertLineString("      M / W = " & Format(nA, "###0.00") & "/" & Format(Bd_dgz, "###0.00") & "×1000 = " & Format(fA_dgz, "###0.00") & "N/mm2")

            Input(nFileNum, nMark)
            If nMark = 1 Then
                WriteW("双槽钢托梁受弯强度　M / W <  f，满足要求!", True, True)
            Else
                WriteW("双槽钢托梁受弯强度　M / W >  f，不满足要求!", False, True, True)
                gblnOpt = False
            End If
            WriteT3("2、双槽钢托梁挠度计算")
            .InsertLineString("双槽钢托梁的挠度应符合下式规定：")
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\pk_v.BMP", 100, 100)


            .InsertLineString(" 经计算　Vmax = " & Format(Vmax_dgz, "###0.00") & "mm")

            Input(nFileNum, nMark)
            If nMark = 1 Then
                ' fv is scaled by 1000 for the limit text, so a stored 0.9 prints as "900/150".
                ' Both verdicts come from the stored flags, and a failure clears gblnOpt.
                WriteW("双槽钢托梁挠度　Vmax <  [v]=" & Format(fv * 1000, "###0") & "/150和10mm，满足要求!", True, True)
            Else
                WriteW("双槽钢托梁挠度　Vmax >  [v]=" & Format(fv * 1000, "###0") & "/150和10mm，不满足要求!", False, True, True)
                gblnOpt = False
            End If
        End With
    End Sub
    '立杆稳定性计算
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim h As Single


        Dim l0x As Single
        Dim l0y As Single
        Dim k0y As Single
        Dim xigmY As Single
        Dim xigmJy As Single
        Dim nNy As Single
        Dim nTP_Zhi As Integer
        Dim nMark As Integer
        Dim strTemp As String = ""
        Dim ai As Single
        Dim nMark_xsy As Integer
        Dim nQk_1 As Single
        Dim nNQk_1 As Single
        Dim fSS_MD As Single
        Dim Lax As Single
        Dim Fi As Single
        Dim fA0 As Single
        Dim N_g As Single
        Dim R_Z As Single
        Dim nX As Integer
        Dim aa As Single
        Dim E As Single
        Dim B_fwk As Single
        Dim nVsw As Integer
        Dim Uz As Single
        Dim Us As Single
        Dim B_fwk2 As Single
        Dim Wsw As Single
        Dim Nhxm As Single
        Dim nZT As Single
        Dim fMw As Single
        Dim nNw_Jj As Single
        Input(nFileNum, strTemp)
        If 0 And strTemp <> "Pole_Result:" Then
            MsgBox("立杆计算结果参数传输出错！")
            Exit Sub
        End If
            With frmTestMyControl.MyRechTxt1
                ' The pole block follows its label. These nine reads include l0y twice: the
                ' seventh value overwrites the third, and only the seventh is printed. The type,
                ' h, nNy and nQk_1 values are read only to keep the position.
                Input(nFileNum, nTP_Zhi)
                Input(nFileNum, h)
                Input(nFileNum, l0y)
                Input(nFileNum, nNy)
                Input(nFileNum, nQk_1)
                Input(nFileNum, Lax)
                Input(nFileNum, l0y)
                Input(nFileNum, fA0)
                Input(nFileNum, Fi)
                WriteZWL_U_D("立杆计算长度：  l&0& = k&0&μ(h+2a&0&)")
                WriteZWL_U_D("      k&0& —— 立杆计算长度附加系数，取 1.155")
                WriteZWL_U_D("      μ —— 立杆计算长度系数，取 1.1")
                WriteZWL_U_D("      a&0& —— 立杆伸出顶层水平杆长度，按650mm取值；当a&0&=200mm时，取a&0&=650mm时取值")
                WriteZWL_U_D("               对应承载力的1.2倍；当 200mm<a0<650mm 时，承载力可按线性插入")
                ' The text states l0 = 1.155×1.1×(l0y+2×0.65) but prints the stored Lax. For step
                ' 1.50 the expression gives 1.2705×2.80 = 3.557, which Lax must hold for the line
                ' to agree.
                WriteZWL_U_D("经计算得：l&0& = 1.155×1.1×（" & Format(l0y, "###0.00") & "+2×0.65）= " & Format(Lax, "###0.000"))
                WriteZWL_U_D("根据规范规定：")
                WriteZWL_U_D("立杆计算长度计算时，a可按0.65m取值，再根据实际a值采用承载力线性插值得到。")
                ' Linear interpolation between 1.2 at 0.2 m and 1.0 at 0.65 m. For fA0 = 0.45:
                ' −0.4444×0.25+1.2 = 1.089, printed from the stored Fi as 1.09. Fi later divides
                ' both stresses.
                WriteZWL_U_D("承载力线性插值系数 k0 = (1.0-1.2)/(0.65-0.2) × (" & Format(fA0, "###0.00") & "-0.2) + 1.2 =" & Format(Fi, "###0.00"))

                Input(nFileNum, nNQk_1)
                Input(nFileNum, N_g)
                Input(nFileNum, Nhxm)
                Input(nFileNum, xigmY)
                Input(nFileNum, nZT)
                Input(nFileNum, Wsw)
                Input(nFileNum, fSS_MD)
                Input(nFileNum, k0y)
                ' The slenderness line converts units for display: l0y in metres ×1000 and xigmY
                ' in cm ×10, so 1.50 m and 1.59 cm print as 1500/15.9. The result shown is the
                ' stored k0y.
                WriteZWL_U_D("验算立杆长细比：l&0& = h = " & Format(l0y, "###0.00") & "m；")
                WriteZWL_U_D("     λ=l&0&/i=" & Format(l0y * 1000, "###0") & "/" & Format(xigmY * 10, "###0.0") & "=" & Format(k0y, "###0.000"))

                ' This is the only verdict in the method computed here rather than read as a flag.
                ' It compares the stored k0y, so exactly 180 passes, and any failure clears
                ' gblnOpt.
                If k0y <= 180 Then
                    WriteW("     长细比验算 λ < 180,满足要求!", True, True)
                Else
                    WriteW("     长细比验算 λ > 180,,不满足要求，建议减小步距或调整立杆钢管类型!", False, True, True)
                    gblnOpt = False
                End If

                .InsertString("不考虑风荷载时，立杆的稳定性计算公式")
                .InsertLineString("")
                .InsertLineString("")
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.BMP", 100, 100)
                Call SetDefault()
                .InsertLineString("")
                .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：")
                .InsertLineString("")
                WriteSpace(16)
                .InsertString("托梁的最大支座反力 N")
                WriteDownNote("1")
                .InsertString("=" & Format(nNQk_1, "###0.00") & "kN (已经包括组合系数)")
                .InsertLineString("")
                WriteSpace(16)
                .InsertString("脚手架钢管的自重 N")
                WriteDownNote("2")
                .InsertString(" = ")
                .InsertString(Format(fDeadL_XiShu, "###0.00") & "×")
                ' Divides back by the dead load coefficient to show the unfactored weight: N_g
                ' 0.65 with coefficient 1.30 prints 1.30×0.500=0.650. A coefficient of 0 makes the
                ' quotient non-finite.
                .InsertString(Format(N_g / fDeadL_XiShu, "###0.000"))
                .InsertString("=" & Format(N_g, "###0.000") & "kN")

                .InsertLineString("")
                WriteSpace(16)
                .InsertString(" N = " & Format(nNQk_1, "###0.000"))
                .InsertString("+" & Format(N_g, "###0.000"))
                .InsertString("=" & Format(Nhxm, "###0.000") & "kN")
                .InsertLineString("")
                .InsertString("     ")
                PowerBmp.InsertLaDing(strPath, 5)
                .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l")
                WriteDownNote("0")
                .InsertString("/i 查表得到；")
                .InsertLineString("")
                .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(xigmY, "###0.00"))
                .InsertLineString("")
                .InsertString("      A")
                .InsertString(" —— 立杆净截面面积 (cm")
                WriteUpNote("2")
                .InsertString(")； A")
                .InsertString(" = " & Format(nZT, "###0.00"))
                .InsertLineString("")
                .InsertString("      W —— 立杆净截面抵抗矩(cm")
                WriteUpNote("3")
                .InsertString(")；W = " & Format(Wsw, "###0.00"))
                .InsertLineString("")
                .InsertString("     ")
                PowerBmp.InsertLaDing(strPath, 6)
                .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm")
                WriteUpNote("2")
                .InsertString(")；")
                .InsertLineString("")
                .InsertString("    [f] —— 钢管立杆抗压强度设计值，")
                .InsertString("[f] = " & Format(fSS_MD, "###0.00") & "N/mm")
                WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")
                .InsertString("      l")
                WriteDownNote("0")
                .InsertString(" —— 计算长度 (m)；")
                .InsertLineString("")
                ' k0y and l0x are overwritten with the slenderness and φ for the full length Lax;
                ' from here on, l0x holds the stability coefficient.
                Input(nFileNum, k0y)
                Input(nFileNum, l0x)
                WriteZWL_U_D("立杆稳定性验算：l&0&=" & Format(Lax, "###0.000") & "m；")
                WriteZWL_U_D("     λ=l&0&/i=" & Format(Lax * 1000, "###0") & "/" & Format(xigmY * 10, "###0.0") & "=" & Format(k0y, "###0.000"))
                WriteZWL_U_D("     查规范附表可得 φ=" & Format(l0x, "###0.000"))

                Input(nFileNum, fSS_MD)
                Input(nFileNum, nMark)
                WriteZWL_U_D("根据承载力线性插值得到:")
                ' Units are converted inline: Nhxm kN ×1000 to N, and nZT cm² ×100 to mm², with
                ' the latter not formatted. For γ 1.00, N 10 kN, φ 0.500, A 4.24 and Fi 1.00, the
                ' line reads 1.00×10000/(0.500×424)/1.00, and the stored result should be about
                ' 47.17.
                WriteZWL_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(Nhxm * 1000, "###0") & "/(" & Format(l0x, "###0.000") & "×" & nZT * 100 & ")/" & Format(Fi, "###0.00") & " =" & Format(fSS_MD, "###0.000") & "N/mm#2#")
                If nMark = 1 Then
                    WriteW("     不考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True)
                Else
                    WriteW("     不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
                    gblnOpt = False
                End If
                Call SetDefault()
                .InsertLineString("")
                WriteZWL_U_D("考虑风荷载时,立杆的稳定性计算公式为：")
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.BMP", 100, 100)
                Call SetDefault()
                WriteZWL_U_D("其中  N —— 立杆轴力设计值(kN)")
                WriteZWL_U_D("      φ—— 轴心受压立杆的稳定系数,由长细比 l&0&/i 查表得到；")
                WriteZWL_U_D("      A—— 立杆净截面面积 (cm#2#)； A = " & Format(nZT, "###0.00"))
                WriteZWL_U_D("      W—— 立杆净截面抵抗矩(cm#3#)；W = " & Format(Wsw, "###0.00"))
                WriteZWL_U_D("      M—— 立杆弯矩设计值；")
                WriteZWL_U_D("      λ—— 计算长细比，λ = l&0&/i；")
                WriteZWL_U_D("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(xigmY, "###0.00"))

                ' The wind part is always read and written, whatever blnWind says, so the file
                ' must always contain these fields. Wk is shown as uz×us×w0 with the stored
                ' product R_Z.
                Input(nFileNum, R_Z)
                Input(nFileNum, B_fwk2)
                Input(nFileNum, Uz)
                Input(nFileNum, Us)
                '计算风荷载最大标准值 W k=Uz×Us×W 0（kN/m#2#）。
                WriteZW_U_D("风荷载标准值：W&k&=u&z&×u&s&×w&0& = " & Format(Uz, "###0.000") & "×" & Format(Us, "###0.000") & "×" & Format(B_fwk2, "###0.000"))
                WriteZWL_U_D("=" & Format(R_Z, "###0.000") & "kN/m#2#")
                Input(nFileNum, fMw)
                Input(nFileNum, aa)
                Input(nFileNum, E)
                Input(nFileNum, B_fwk)

                .InsertString("风荷载产生的弯矩 M")
                WriteDownNote("w")
                ' The bending moment from wind prints B_fwk twice to show its square, then divides
                ' by 10. The live coefficient and 0.6 are shown as factors of the stored fMw.
                .InsertString("=" & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(aa, "###0.000") & "×")
                .InsertString(Format(E, "###0.000") & "×")
                .InsertString(Format(B_fwk, "###0.000") & "×")
                .InsertString(Format(B_fwk, "###0.000") & "/10=")
                .InsertString(Format(fMw, "###0.000") & "kN.m；")
                .InsertLineString("")
                WriteZWL_U_D("风荷载设计值产生的立杆段轴力 N&wk&计算公式")
                WriteZWL_U_D("                 N&wk& = n&wa&W&k&l&a&H#2#/2B")
                WriteZWL_U_D("其中  B —— 模板支撑架横向宽度(m)；")
                WriteZWL_U_D("      n&wa& —— 模板支撑架单元框架纵向跨数；")
                ' This group overwrites aa, E, B_fwk and B_fwk2 from the moment line above and
                ' reads nVsw without printing it. The Nwk printed here is replaced by another read
                ' a few lines below.
                Input(nFileNum, nNw_Jj)
                Input(nFileNum, nX)
                Input(nFileNum, aa)
                Input(nFileNum, E)
                Input(nFileNum, B_fwk)
                Input(nFileNum, nVsw)
                Input(nFileNum, B_fwk2)
                WriteSpace(16)
                WriteZWL_U_D("N&wk& = " & Format(nX, "###0") & "×" & Format(aa, "###0.000") & "×" & Format(E, "###0.000") & "×" & Format(B_fwk, "###0.000") & "#2#/(2×" & Format(B_fwk2, "###0.000") & ") = " & Format(nNw_Jj, "###0.000") & "kN")
                .InsertString("      N")
                WriteDownNote("w")
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；")

                .InsertLineString("")

                WriteSpace(16)
                Input(nFileNum, xigmJy)
                Input(nFileNum, ai)
                Input(nFileNum, N_g)
                Input(nFileNum, nNw_Jj)
                .InsertString("N")
                WriteDownNote("w")
                .InsertString("=" & Format(ai, "###0.000"))
                .InsertString("+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(N_g, "###0.000"))
                ' The total is shown as ai + dead coefficient×N_g + live coefficient×0.6×Nwk. It
                ' uses the nNw_Jj value just re-read, not the one printed in the Nwk line, and
                ' prints the stored total xigmJy.
                .InsertString("+ " & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(nNw_Jj, "###0.000") & "=" & Format(xigmJy, "###0.000") & "kN")
                .InsertLineString("")
                Input(nFileNum, k0y)
                Input(nFileNum, l0x)
                WriteZWL_U_D("立杆稳定性验算：l&0&=" & Format(Lax, "###0.000") & "m；")
                WriteZWL_U_D("     λ=l&0&/i=" & Format(Lax * 1000, "###0") & "/" & Format(xigmY * 10, "###0.0") & "=" & Format(k0y, "###0.000"))
                WriteZWL_U_D("     查相关规范附表可得 φ=" & Format(l0x, "###0.000"))
                Input(nFileNum, fSS_MD)
                Input(nFileNum, nMark_xsy)
                WriteZWL_U_D("根据承载力线性插值得到:")
                ' Adds the moment term: fMw kN·m ×10⁶ gives N·mm, and Wsw cm³ ×1000 gives mm³,
                ' both scaled by γ before the whole is divided by Fi. The verdict comes from the
                ' stored nMark_xsy flag.
                WriteZWL_U_D("     σ=(" & Format(gfImp_XiShu, "###0.00") & "×" & Format(xigmJy * 1000, "###0") & "/(" & Format(l0x, "###0.000") & "×" & nZT * 100 & ")+" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fMw * 1000 * 1000, "###0") & "/" & Format(Wsw * 1000, "###0") & ")/" & Format(Fi, "###0.00") & " = " & Format(fSS_MD, "###0.000") & "N/mm#2#,")
                If nMark_xsy = 1 Then
                    WriteW("     考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True)
                Else
                    WriteW("     考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
                    gblnOpt = False
                End If

                Call SetDefault()
                .InsertLineString("")

            End With
    End Sub
    ''' <summary>
    ''' After its label, delegates the load lines to WriteLianLoad and then reads three values for
    ''' the joist point load. It then writes the joist check through code 4, plus code 26 under
    ''' standard 3.
    ''' </summary>
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim NG1k_ml As Single
        Dim NG2k_ml As Single
        Dim Gk_gs As Single
        Dim NQ1k_ml As Single
        Dim NQ2k_ml As Single
        Dim Qk_gs As Single
        Dim strTemp As String = ""
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("木方按照均布荷载计算。")
            .InsertLineString("")
            Call SetBlackBold()
            WriteT3("1.荷载的计算")
            .InsertLineString("")
            Call SetDefault()
            Call WriteLianLoad(nFileNum, strPath)
            Input(nFileNum, NG1k_ml)
            Input(nFileNum, NG2k_ml)
            Input(nFileNum, Gk_gs)
            .InsertString("计算单元内的木方集中力为(" & Format(NG1k_ml, "###0.000") & "+")
            .InsertString(Format(NG2k_ml, "###0.000") & ")×")
            .InsertString(Format(Gk_gs, "###0.000"))
            ' This product is the only value computed in this method, and it is not read from the
            ' file: (1.200+0.300)×0.900 prints =1.350kN.
            .InsertString("=" & Format((NG1k_ml + NG2k_ml) * Gk_gs, "###0.000") & "kN")

            .InsertLineString("")
        End With
        With frmTestMyControl.MyRechTxt1
            Call SetBlackBold()
            WriteT3("2.木方的计算")
            .InsertLineString("")
            Call SetDefault()
            Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
            If nMark_GuiFan = 3 Then
                Call ComMB_Fun.WriteBookFunction(26, nFileNum, strWork, strPath, 1, False)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Prints a three-span continuous longitudinal tube check. Each value group is read just before
    ''' its line, and the moment, support force and deflection lines print stored results beside the
    ''' fixed coefficients 0.10/0.117, 1.1/1.2 and 0.677/0.990.
    ''' </summary>
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fGk_gs As Single
        Dim Gk_g As Single
        Dim fSum_Gk As Single
        Dim Qk_D As Single
        Dim Qk_gs As Single
        Dim I_gz As Single
        Dim nV_GZ As Integer
        Dim strTemp As String = ""
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为")
            .InsertLineString("")
            Call ComMB_Fun.WritePlateSect(nFileNum)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100)
            Call SetDefault()
            WriteSpace(28)
            .InsertString("纵向钢管计算简图")
            .InsertLineString("")
            WriteT3("1.荷载的计算：")
            .InsertLineString("")
            Call SetDefault()

            Input(nFileNum, fGk_gs)
            Input(nFileNum, Gk_g)
            Input(nFileNum, Qk_gs)
            Input(nFileNum, fSum_Gk)
            .InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("1")
            .InsertString(" =" & Format(fGk_gs, "###0.000") & "+")
            .InsertString(Format(Gk_g, "###0.000") & "×")
            .InsertString(Format(Qk_gs, "###0.000") & "")
            .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN/m")
            .InsertLineString("")

            .InsertLineString("")
            Input(nFileNum, fGk_gs)
            Input(nFileNum, Gk_g)
            Input(nFileNum, fSum_Gk)
            .InsertString("(2)堆放材料的自重线荷载(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("21")
            .InsertString(" = " & Format(fGk_gs, "###0.000") & "×")
            .InsertString(Format(Gk_g, "###0.000"))
            .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN/m")
            .InsertLineString("")
            .InsertLineString("")

            .InsertString("(3)施工荷载标准值(kN/m)：")
            .InsertLineString("")
            .InsertLineString("")
            Input(nFileNum, fGk_gs)
            Input(nFileNum, Gk_g)
            Input(nFileNum, fSum_Gk)
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("22")
            .InsertString(" = " & Format(fGk_gs, "###0.000") & "×")
            .InsertString(Format(Gk_g, "###0.000"))
            .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN/m")
            .InsertLineString("")
            .InsertLineString("")

            Input(nFileNum, fGk_gs)
            Input(nFileNum, Gk_g)
            Input(nFileNum, fSum_Gk)
            .InsertString("经计算得到，活荷载标准值 q")
            WriteDownNote("2")
            .InsertString(" = " & Format(fGk_gs, "###0.000") & "+")
            .InsertString(Format(Gk_g, "###0.000"))
            .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN/m")
            .InsertLineString("")

            WriteT3("2.抗弯强度计算")
            .InsertLineString("")
            Call SetDefault()
            .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。")
            .InsertLineString("")
            .InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:")
            .InsertLineString("")
            .InsertLineString("")
            .InsertString("最大弯矩计算公式如下:")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100)
            Call SetDefault()
            .InsertLineString("")
            .InsertString("最大支座力计算公式如下:")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100, 100)
            Call SetDefault()
            Input(nFileNum, fGk_gs)
            Input(nFileNum, Gk_g)
            .InsertString("静荷载 q1 = ")
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×")
            .InsertString(Format(fGk_gs, "###0.000") & "=")
            .InsertString(Format(Gk_g, "###0.000") & "kN/m")
            .InsertLineString("")
            Input(nFileNum, fGk_gs)
            Input(nFileNum, Gk_g)
            Input(nFileNum, Qk_gs)
            .InsertString("活荷载 q2 = ")
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×")
            .InsertString(Format(fGk_gs, "###0.000") & "+")
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×")
            .InsertString(Format(Gk_g, "###0.000") & "=")
            .InsertString(Format(Qk_gs, "###0.000") & "kN/m")
            .InsertLineString("")

            .InsertLineString("")
            Input(nFileNum, fGk_gs)
            Input(nFileNum, Qk_gs)
            Input(nFileNum, Gk_g)
            Input(nFileNum, fSum_Gk)
            .InsertString("最大弯矩 M")
            WriteDownNote("max")
            ' Here Gk_g is the span and fSum_Gk the stored moment: q1 2.000, q2 1.000 and span
            ' 1.000 give (0.200+0.117)×1.0² = 0.317.
            .InsertString("=(0.10×" & Format(fGk_gs, "###0.000") & "+")
            .InsertString("0.117×" & Format(Qk_gs, "###0.000") & ")×")
            .InsertString(Format(Gk_g, "###0.000"))
            WriteUpNote("2")
            .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN.m")
            .InsertLineString("")
            Input(nFileNum, fSum_Gk)
            ' The support force line reuses fGk_gs, Qk_gs and Gk_g from the moment group and reads
            ' only its result, so the moment group must stay directly before it.
            .InsertString("最大支座力 N = (1.1×" & Format(fGk_gs, "###0.000"))
            .InsertString("+1.2×" & Format(Qk_gs, "###0.00"))
            .InsertString(")×" & Format(Gk_g, "###0.00"))
            .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN")
            .InsertLineString("")
            Input(nFileNum, fGk_gs)
            Input(nFileNum, Gk_g)
            Input(nFileNum, fSum_Gk)
            .InsertString("抗弯计算强度 f")
            ' Bending stress is shown as M×10⁶/W with W in mm³: 0.317 kN·m over 4490 mm³ is about
            ' 70.60 N/mm². The verdict is the stored flag, and the limit text comes from
            ' fSteelT_Strength set in WriteBasicValue.
            .InsertString("=" & Format(fGk_gs, "###0.000") & "×10")
            WriteUpNote("6")
            .InsertString("/" & Format(Gk_g, "###0.0"))
            .InsertString("=" & Format(fSum_Gk, "###0.00") & "N/mm")
            WriteUpNote("2")
            .InsertLineString("")
            Input(nFileNum, nV_GZ)
            If nV_GZ = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault()
            .InsertLineString("")
            Call SetBlackBold()
            WriteT3("3.挠度计算")
            .InsertLineString("")
            Call SetDefault()
            .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度")
            .InsertLineString("")
            .InsertLineString("")
            .InsertString("计算公式如下:")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100)

            Call SetDefault()
            Input(nFileNum, fGk_gs)
            .InsertString("静荷载 q1 = ")
            .InsertString(Format(fGk_gs, "###0.000") & "kN/m")
            .InsertLineString("")
            Input(nFileNum, fGk_gs)
            Input(nFileNum, Gk_g)
            Input(nFileNum, Qk_gs)
            .InsertString("活荷载 q2 = ")
            .InsertString(Format(fGk_gs, "###0.000") & "+")
            .InsertString(Format(Gk_g, "###0.000") & "=")
            .InsertString(Format(Qk_gs, "###0.000") & "kN/m")
            .InsertLineString("")
            Input(nFileNum, fGk_gs)
            Input(nFileNum, Qk_D)
            Input(nFileNum, Gk_g)
            Input(nFileNum, Qk_gs)
            Input(nFileNum, I_gz)
            Input(nFileNum, fSum_Gk)
            .InsertLineString("")
            .InsertString("三跨连续梁均布荷载作用下的最大挠度")
            .InsertLineString("")
            .InsertString("V=(0.677×")
            .InsertString(Format(fGk_gs, "###0.000") & "+0.990×")
            .InsertString(Format(Qk_D, "###0.000") & ")×")
            .InsertString(Format(Gk_g, "###0.0"))
            WriteUpNote("4")
            .InsertString("/(100×" & Format(Qk_gs, "###0.00") & "×10")
            WriteUpNote("5")
            .InsertString("×" & Format(I_gz, "###0.0") & ")")
            .InsertString("=" & Format(fSum_Gk, "###0.000") & "mm")
            .InsertLineString("")
            ' The first value is the span printed in the limit "span/150 and 10 mm"; the flag that
            ' follows decides the verdict.
            Input(nFileNum, fGk_gs)
            Input(nFileNum, nV_GZ)
            If nV_GZ = 1 Then
                WriteW("纵向钢管的最大挠度小于" & Format(fGk_gs, "###0.0") & "/150与10mm,满足要求!", True, True)
            Else
                WriteW("纵向钢管的最大挠度大于" & Format(fGk_gs, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Same checks as the longitudinal tube writer above, but the load lines come from
    ''' WriteLianLoad and the moment, shear and support lines from WriteLianMQ. Their reads sit
    ''' between the section data and the stress group here.
    ''' </summary>
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fGk_gs As Single
        Dim Gk_g As Single
        Dim fSum_Gk As Single
        Dim Qk_D As Single
        Dim Qk_gs As Single
        Dim I_gz As Single
        Dim nV_GZ As Integer
        Dim strTemp As String = ""
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为")
            .InsertLineString("")
            Call ComMB_Fun.WritePlateSect(nFileNum)

            WriteT3("1.荷载的计算")
            .InsertLineString("")
            Call SetDefault()
            Call WriteLianLoad(nFileNum, strPath)
        End With

        With frmTestMyControl.MyRechTxt1
            WriteT3("2.抗弯强度计算")
            .InsertLineString("")
            Call SetDefault()
            Call WriteLianMQ(nFileNum, strPath)
            Input(nFileNum, fGk_gs)
            Input(nFileNum, Gk_g)
            Input(nFileNum, fSum_Gk)
            .InsertString("抗弯计算强度 f")
            .InsertString("=" & Format(fGk_gs, "###0.000") & "×10")
            WriteUpNote("6")
            .InsertString("/" & Format(Gk_g, "###0.0"))
            .InsertString("=" & Format(fSum_Gk, "###0.00") & "N/mm")
            WriteUpNote("2")
            .InsertLineString("")
            Input(nFileNum, nV_GZ)
            If nV_GZ = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("")
            Call SetDefault()
            .InsertLineString("")
            WriteT3("3.挠度计算")
            .InsertLineString("")
            Call SetDefault()
            Input(nFileNum, fGk_gs)
            Input(nFileNum, Qk_D)
            Input(nFileNum, Gk_g)
            Input(nFileNum, Qk_gs)
            Input(nFileNum, I_gz)
            Input(nFileNum, fSum_Gk)
            .InsertLineString("")
            .InsertString("三跨连续梁均布荷载作用下的最大挠度")
            .InsertLineString("")
            .InsertString("V=(0.677×")
            .InsertString(Format(fGk_gs, "###0.000") & "+0.990×")
            .InsertString(Format(Qk_D, "###0.000") & ")×")
            .InsertString(Format(Gk_g, "###0.0"))
            WriteUpNote("4")
            .InsertString("/(100×" & Format(Qk_gs, "###0.00") & "×10")
            WriteUpNote("5")
            .InsertString("×" & Format(I_gz, "###0.0") & ")")
            .InsertString("=" & Format(fSum_Gk, "###0.000") & "mm")
            .InsertLineString("")
            Input(nFileNum, fGk_gs)
            Input(nFileNum, nV_GZ)
            If nV_GZ = 1 Then
                WriteW("纵向钢管的最大挠度小于" & Format(fGk_gs, "###0.0") & "/150与10mm,满足要求!", True, True)
            Else
                WriteW("纵向钢管的最大挠度大于" & Format(fGk_gs, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault()
            .InsertLineString("")

        End With
    End Sub
    ''' <summary>
    ''' The first integer selects the span model: 0 means three-span with code 7 (plus code 24 under
    ''' standard 3); any other value means simply supported with code 18 (plus 25). The loads in
    ''' between are read in one of two layouts chosen by nMark_nTypeYG.
    ''' </summary>
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fV_md_zz As Single
        Dim L01_md As Single
        Dim Qk_md As Single
        Dim Gk_gs_md As Single
        Dim nQ1k_ml As Single
        Dim nG1k_ml As Single
        Dim NG_pt_ml As Single
        Dim NG2k_dfh As Single
        Dim NQ2k_ml As Single
        Dim nTP_Zhi As Long
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            Input(nFileNum, nTP_Zhi)
            If nTP_Zhi = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。")
            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。")
            End If
            .InsertLineString("")
            If nMark_nTypeYG = 2 Then
                Input(nFileNum, fV_md_zz)
                Input(nFileNum, L01_md)
                Input(nFileNum, Qk_md)
                Input(nFileNum, Gk_gs_md)
                ' Names are not case-sensitive in Visual Basic, so NG1k_ml and NQ1k_ml here are
                ' the same variables as nG1k_ml and nQ1k_ml. This branch reads nine values, two of
                ' which (Qk_md and NG1k_ml) are not printed.
                Input(nFileNum, NG1k_ml)
                Input(nFileNum, NG2k_dfh)
                Input(nFileNum, NG_pt_ml)
                Input(nFileNum, NQ1k_ml)
                Input(nFileNum, NQ2k_ml)
                .InsertString("静荷载标准值 q1 = " & Format(Gk_gs_md, "###0.000"))
                .InsertString("×" & Format(fV_md_zz, "###0.000"))
                .InsertString("=" & Format(NG1k_ml, "###0.000") & "kN/m")
                .InsertLineString("")
                .InsertString("活荷载标准值 q2 = (" & Format(L01_md, "###0.000") & "+" & Format(NG_pt_ml, "###0.000"))
                .InsertString("+" & Format(NQ1k_ml, "###0.000"))
                .InsertString(")×" & Format(NG2k_dfh, "###0.000"))
                .InsertString("=" & Format(NQ2k_ml, "###0.000") & "kN/m")
                .InsertLineString("")
            Else
                Input(nFileNum, nG1k_ml)
                Input(nFileNum, nQ1k_ml)
                Input(nFileNum, L01_md)
                Input(nFileNum, NG2k_dfh)
                Input(nFileNum, NQ2k_ml)
                ' Under standard 3, the static and live lines open with "0.9×(" and close the
                ' bracket before the result. Otherwise the same operands are printed without the
                ' factor.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(nQ1k_ml, "###0.000"))
                Else
                    .InsertString("静荷载标准值 q1 = " & Format(nQ1k_ml, "###0.000"))
                End If

                .InsertString("×" & Format(L01_md, "###0.000"))
                .InsertString("×" & Format(nG1k_ml, "###0.000"))
                .InsertString("+" & Format(NG2k_dfh, "###0.000"))
                .InsertString("×" & Format(nG1k_ml, "###0.000"))

                If nMark_GuiFan = 3 Then
                    .InsertString(")=" & Format(NQ2k_ml, "###0.000") & "kN/m")
                Else
                    .InsertString("=" & Format(NQ2k_ml, "###0.000") & "kN/m")
                End If
                .InsertLineString("")
                Input(nFileNum, nG1k_ml)
                Input(nFileNum, nQ1k_ml)
                Input(nFileNum, L01_md)
                Input(nFileNum, NQ2k_ml)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(nQ1k_ml, "###0.000"))
                Else
                    .InsertString("活荷载标准值 q2 = (" & Format(nQ1k_ml, "###0.000"))
                End If
                .InsertString("+" & Format(L01_md, "###0.000"))
                .InsertString(")×" & Format(nG1k_ml, "###0.000"))
                .InsertString("=" & Format(NQ2k_ml, "###0.000") & "kN/m")
                .InsertLineString("")
            End If
            If nTP_Zhi = 0 Then
                Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)
            Else
                Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
            End If
            If nMark_GuiFan = 3 Then
                If nTP_Zhi = 0 Then
                    Call ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1, False)
                Else
                    Call ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1, False)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' After the label, the type selects the layout. Type 8 uses the load block plus code 5. Any
    ''' other type reads nine values for the two load lines and uses code 7; type 5 only changes the
    ''' sentence to simply supported. Both paths pass gfImp_XiShu and bln.
    ''' </summary>
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fm_md_zz As Single
        Dim L01_md As Single
        Dim Qk_md As Single
        Dim Gk_gs_md As Single
        Dim nQ1k_ml As Single
        Dim nG1k_ml As Single
        Dim NG_pt_ml As Single
        Dim NG2k_dfh As Single
        Dim NQ2k_ml As Single
        Dim V As Single
        Dim nTP_Zhi As Long
        Dim strTemp As String = ""
        Input(nFileNum, strTemp)
        Input(nFileNum, nTP_Zhi)
        With frmTestMyControl.MyRechTxt1
            If nTP_Zhi = 8 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。")

                .InsertLineString("")
                Call Write_MB_ProduceA(nFileNum, strWork)
                Call ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            Else
                If nTP_Zhi = 5 Then
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。")
                Else
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。")
                End If
                .InsertLineString("")

                Input(nFileNum, fm_md_zz)
                Input(nFileNum, L01_md)
                Input(nFileNum, Qk_md)
                Input(nFileNum, NG_pt_ml)
                Input(nFileNum, Gk_gs_md)
                ' Read order differs from print order: with fm 0.500, L01 25.500, Qk 0.800 and
                ' NG_pt 0.300, the line reads 25.500×0.800×0.500+0.300×0.500, and a consistent
                ' stored total would be 10.350.
                .InsertString("静荷载标准值 q1 = " & Format(L01_md, "###0.000"))
                .InsertString("×" & Format(Qk_md, "###0.000"))
                .InsertString("×" & Format(fm_md_zz, "###0.000"))
                .InsertString("+" & Format(NG_pt_ml, "###0.000"))
                .InsertString("×" & Format(fm_md_zz, "###0.000"))
                .InsertString("=" & Format(Gk_gs_md, "###0.000") & "kN/m")
                .InsertLineString("")
                Input(nFileNum, fm_md_zz)
                Input(nFileNum, L01_md)
                Input(nFileNum, Qk_md)
                Input(nFileNum, nQ1k_ml)
                .InsertString("活荷载标准值 q2 = (" & Format(L01_md, "###0.000"))
                .InsertString("+" & Format(Qk_md, "###0.000"))
                .InsertString(")×" & Format(fm_md_zz, "###0.000"))
                .InsertString("=" & Format(nQ1k_ml, "###0.000") & "kN/m")
                .InsertLineString("")
                Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Reads the same nineteen fields as Write_MB_ProduceA in the same grouping (4, 5, 5, 3, 2), so
    ''' either one leaves the file at the same position. This one shows the live load as a point
    ''' load P in kN instead of a line load.
    ''' </summary>
    Private Sub Write_MB_ProduceA_Bak(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim nGk_g As Single
        Dim L01_LG As Single
        Dim Lk_LG As Single
        Dim fSum_Gk As Single
        Dim nQk_g As Single
        Dim fSum_Qk As Single
        With frmTestMyControl.MyRechTxt1
            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。")
            .InsertLineString("")
            WriteT3("1.荷载的计算：")
            Input(nFileNum, nGk_g)
            Input(nFileNum, L01_LG)
            Input(nFileNum, Lk_LG)
            Input(nFileNum, fSum_Gk)

            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("1")
            .InsertString(" = " & Format(nGk_g, "###0.000") & "×")
            .InsertString(Format(L01_LG, "###0.000") & "×")
            .InsertString(Format(Lk_LG, "###0.000"))
            .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN/m")
            .InsertLineString("")

            Input(nFileNum, nGk_g)
            Input(nFileNum, L01_LG)
            Input(nFileNum, Lk_LG)
            Dim Lk_MD As Single
            Input(nFileNum, Lk_MD)
            Input(nFileNum, fSum_Gk)
            .InsertString("(2)模板的自重线荷载(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("2")
            .InsertString(" = " & Format(nGk_g, "###0.000") & "×")
            .InsertString(Format(L01_LG, "###0.000") & "×(2×")
            .InsertString(Format(Lk_LG, "###0.000") & "+")
            .InsertString(Format(Lk_MD, "###0.000") & ")/")
            .InsertString(Format(Lk_MD, "###0.000"))
            .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN/m")
            .InsertLineString("")
            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：")
            .InsertLineString("")
            .InsertLineString("")
            Input(nFileNum, nQk_g)
            Input(nFileNum, L01_LG)
            Input(nFileNum, Lk_LG)
            Input(nFileNum, Lk_MD)
            Input(nFileNum, fSum_Qk)
            .InsertString("经计算得到，活荷载标准值 P")
            WriteDownNote("1")
            .InsertString(" = (" & Format(nQk_g, "###0.000") & "+")
            .InsertString(Format(L01_LG, "###0.000") & ")×")
            .InsertString(Format(Lk_LG, "###0.000") & "×")
            .InsertString(Format(Lk_MD, "###0.000"))
            .InsertString("=" & Format(fSum_Qk, "###0.000") & "kN")
            .InsertLineString("")
            Input(nFileNum, nGk_g)
            Input(nFileNum, L01_LG)
            Input(nFileNum, Lk_LG)
            .InsertString("均布荷载 q = ")

            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×")
            .InsertString(Format(nGk_g, "###0.000") & "+")
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×")
            .InsertString(Format(L01_LG, "###0.000") & "=")
            .InsertString(Format(Lk_LG, "###0.000") & "kN/m")
            .InsertLineString("")

            Input(nFileNum, nGk_g)
            Input(nFileNum, L01_LG)
            .InsertString("集中荷载 P = ")
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×")
            .InsertString(Format(nGk_g, "###0.000") & "=")
            .InsertString(Format(L01_LG, "###0.000") & "kN")
            .InsertLineString("")


            .InsertLineString("")
        End With
    End Sub
    ''' <summary>
    ''' Reads and prints the beam load block that precedes the joist results for types 7, 8 and 9.
    ''' The block is nineteen fields: concrete line load, formwork self weight, live load, design
    ''' value, and two trailing values that are read but not shown.
    ''' </summary>
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim nGk_g As Single
        Dim L01_LG As Single
        Dim Lk_LG As Single
        Dim fSum_Gk As Single
        Dim nQk_g As Single
        Dim fSum_Qk As Single
        With frmTestMyControl.MyRechTxt1
            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。")
            .InsertLineString("")
            WriteT3("1.荷载的计算：")
            .InsertLineString("")

            Input(nFileNum, nGk_g)
            Input(nFileNum, L01_LG)
            Input(nFileNum, Lk_LG)
            Input(nFileNum, fSum_Gk)

            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("1")
            .InsertString(" = " & Format(nGk_g, "###0.000") & "×")
            .InsertString(Format(L01_LG, "###0.000") & "×")
            .InsertString(Format(Lk_LG, "###0.000"))
            .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN/m")
            .InsertLineString("")
            .InsertLineString("")

            Input(nFileNum, nGk_g)
            Input(nFileNum, L01_LG)
            Input(nFileNum, Lk_LG)
            Dim Lk_MD As Single
            Input(nFileNum, Lk_MD)
            Input(nFileNum, fSum_Gk)
            .InsertString("(2)模板的自重线荷载(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("2")
            .InsertString(" = " & Format(nGk_g, "###0.000") & "×")
            .InsertString(Format(L01_LG, "###0.000") & "×(2×")
            .InsertString(Format(Lk_LG, "###0.000") & "+")
            .InsertString(Format(Lk_MD, "###0.000") & ")/")
            .InsertString(Format(Lk_MD, "###0.000"))
            .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN/m")
            .InsertLineString("")
            .InsertLineString("")
            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：")
            .InsertLineString("")
            .InsertLineString("")
            Input(nFileNum, nQk_g)
            Input(nFileNum, L01_LG)
            Input(nFileNum, Lk_LG)
            Input(nFileNum, Lk_MD)
            Input(nFileNum, fSum_Qk)
            .InsertString("经计算得到，活荷载标准值 q")
            WriteDownNote("3")
            ' The live load is shown as (a+b)×c×d/c, with the product taken from the file:
            ' (2.000+2.000)×0.500×0.600/0.500 corresponds to a stored 2.400.
            .InsertString(" = (" & Format(nQk_g, "###0.000") & "+")
            .InsertString(Format(L01_LG, "###0.000") & ")×")
            .InsertString(Format(Lk_LG, "###0.000") & "×")
            .InsertString(Format(Lk_MD, "###0.000") & "/")
            .InsertString(Format(Lk_LG, "###0.000"))
            .InsertString("=" & Format(fSum_Qk, "###0.000") & "kN/m")
            .InsertLineString("")
            .InsertLineString("")
            Input(nFileNum, nGk_g)
            Input(nFileNum, L01_LG)
            Input(nFileNum, Lk_LG)
            ' The design value reuses fSum_Qk from the live-load group as the variable term, so
            ' these two groups must stay in this order. Lk_LG is overwritten with the stored
            ' design total.
            WriteZW_U_D("均布荷载设计值 q = ")
            WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") & "×(" & Format(nGk_g, "###0.000") & "+" & Format(L01_LG, "###0.00") & ")+")
            WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") & "×" & Format(fSum_Qk, "###0.000") & "=")
            WriteZWL_U_D(Format(Lk_LG, "###0.000") & "kN/m")
            ' These last two fields are consumed without being printed, so that the helper that
            ' follows starts at its own data.
            Input(nFileNum, nGk_g)
            Input(nFileNum, L01_LG)
            WriteZWL_U_D("")
        End With
    End Sub
    ''' <summary>
    ''' Prints the three standard load lines and the factored q1/q2, reading four, three, four,
    ''' three and two values. The factored lines use the globals gfDeadL_XiShu and gfLiveL_XiShu,
    ''' not the class fields.
    ''' </summary>
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fGk_gs As Single
        Dim Gk_g As Single
        Dim fSum_Gk As Single
        Dim Qk_D As Single
        Dim Qk_gs As Single
        Dim fSum_Qk As Single
        Dim NQ11k_dmz As Single
        Dim NG12k_z As Single
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, fGk_gs)
            Input(nFileNum, Gk_g)
            Input(nFileNum, Qk_D)
            Input(nFileNum, fSum_Gk)
            ' For type 2, the first line's product is computed here as fGk_gs×Qk_D (4.000×0.300
            ' prints 1.200), and the stored fSum_Gk is read but ignored. The product is kept in
            ' NQ11k_dmz so it can be added to the live-load line later.
            If nMark_nTypeYG = 2 Then
                .InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("q")
                WriteDownNote("11")
                .InsertString(" = " & Format(fGk_gs, "###0.000") & "×")
                .InsertString(Format(Qk_D, "###0.000"))
                .InsertString("=" & Format(fGk_gs * Qk_D, "###0.000") & "kN/m")
                .InsertLineString("")
                NQ11k_dmz = fGk_gs * Qk_D
            Else
                .InsertString("(1)钢筋混凝土板自重(kN/m)：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("q")
                WriteDownNote("11")
                .InsertString(" = " & Format(fGk_gs, "###0.000") & "×")
                .InsertString(Format(Gk_g, "###0.000") & "×")
                .InsertString(Format(Qk_D, "###0.000"))
                .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN/m")
                .InsertLineString("")
            End If
            .InsertLineString("")

            Input(nFileNum, fGk_gs)
            Input(nFileNum, Gk_g)
            Input(nFileNum, fSum_Gk)
            .InsertString("(2)模板的自重线荷载(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("12")
            .InsertString(" = " & Format(fGk_gs, "###0.000") & "×")
            .InsertString(Format(Gk_g, "###0.000"))
            .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN/m")
            .InsertLineString("")
            .InsertLineString("")
            If nMark_nTypeYG = 2 Then
                .InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：")
            Else
                .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：")
            End If
            .InsertLineString("")
            .InsertLineString("")
            Input(nFileNum, fGk_gs)
            Input(nFileNum, Gk_g)
            Input(nFileNum, Qk_gs)
            Input(nFileNum, fSum_Gk)
            .InsertString("经计算得到，活荷载标准值 q")
            WriteDownNote("2")
            .InsertString(" = (" & Format(fGk_gs, "###0.000") & "+")
            .InsertString(Format(Gk_g, "###0.000") & ")×")
            .InsertString(Format(Qk_gs, "###0.000"))
            ' The extra term appears only for type 2. For other types NQ11k_dmz stays 0 and is not
            ' printed.
            If nMark_nTypeYG = 2 Then
                .InsertString("+" & Format(NQ11k_dmz, "###0.000"))
            End If
            .InsertString("=" & Format(fSum_Gk, "###0.000") & "kN/m")
            .InsertLineString("")
            Input(nFileNum, fGk_gs)
            Input(nFileNum, Gk_g)
            Input(nFileNum, Qk_D)
            ' Under standard 3, q1 wraps both terms in "0.9×(…)", while q2 gets the "0.9×" prefix
            ' with no bracket. The printed results are stored values either way.
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(")
            Else
                .InsertString("静荷载 q1 = ")
            End If

            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×")
            .InsertString(Format(fGk_gs, "###0.000") & "+")
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×")
            If nMark_GuiFan = 3 Then
                .InsertString(Format(Gk_g, "###0.000") & ")=")
            Else
                .InsertString(Format(Gk_g, "###0.000") & "=")
            End If

            .InsertString(Format(Qk_D, "###0.000") & "kN/m")
            .InsertLineString("")
            Input(nFileNum, fGk_gs)
            Input(nFileNum, Gk_g)
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×")
            Else
                .InsertString("活荷载 q2 = ")
            End If

            .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×")
            .InsertString(Format(fGk_gs, "###0.000") & "=")
            .InsertString(Format(Gk_g, "###0.000") & "kN/m")
            .InsertLineString("")


        End With

    End Sub
    ''' <summary>
    ''' Prints three formulas, each from its own group of three reads: span, load, result. For M the
    ''' span is printed twice to show l²: load 5.00 with span 1.20 gives 0.1×5.00×1.20×1.20 = 0.720
    ''' kN·m. The shear and support-force lines print span×load with the stored result.
    ''' </summary>
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim nGk_gz As Single
        Dim NG1k_pt As Single
        Dim Gk_gz As Single
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nGk_gz)
            Input(nFileNum, NG1k_pt)
            Input(nFileNum, Gk_gz)
            .InsertString("最大弯矩 M = 0.1ql")
            WriteUpNote("2")
            .InsertString("=0.1×" & Format(NG1k_pt, "###0.00"))
            .InsertString("×" & Format(nGk_gz, "###0.00"))
            .InsertString("×" & Format(nGk_gz, "###0.00"))
            .InsertString("=" & Format(Gk_gz, "###0.000") & "kN.m")
            .InsertLineString("")
            Input(nFileNum, nGk_gz)
            Input(nFileNum, NG1k_pt)
            Input(nFileNum, Gk_gz)
            .InsertString("最大剪力 Q=0.6×")
            .InsertString(Format(nGk_gz, "###0.000") & "×")
            .InsertString(Format(NG1k_pt, "###0.000") & "=")
            .InsertString(Format(Gk_gz, "###0.000") & "kN")
            .InsertLineString("")
            Input(nFileNum, nGk_gz)
            Input(nFileNum, NG1k_pt)
            Input(nFileNum, Gk_gz)
            .InsertString("最大支座力 N=1.1×")
            .InsertString(Format(nGk_gz, "###0.000") & "×")
            .InsertString(Format(NG1k_pt, "###0.000") & "=")
            .InsertString(Format(Gk_gz, "###0.000") & "kN")
            .InsertLineString("")
        End With
    End Sub
    '==============================================================================================
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, _
                    ByVal nType As Long, ByVal strPath As String)
        ' Overturning check. Both branches read ten values after the label, so the file position
        ' after this method is the same whether or not wind is considered. Only the order of the
        ' fields and the printed text differ.
        Dim Lax As Single
        Dim Fi As Single

        Dim N_g As Single
        Dim R_Z As Single
        Dim M_yz As Single
        Dim N_H As Single
        Dim Mk_H As Single
        Dim Mr As Single
        Dim Mr_y As Single
        Dim i As Integer

        Dim strTemp As String = ""
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            If blnWind = 1 Then
                .InsertLineString("依据规范模板支架应进行整体抗倾覆验算。")
                .InsertLineString("支架的抗倾覆验算应满足下式要求：")
                WriteS_U_D("        M&T&<M&R&")
                WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；")
                WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。")
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-Stability.bmp", 100, 100)
                Call SetDefault()
                .InsertLineString("")
                Input(nFileNum, N_g)
                Input(nFileNum, Lax)
                Input(nFileNum, N_H)
                Input(nFileNum, Fi)
                Input(nFileNum, Mk_H)
                Input(nFileNum, M_yz)
                Input(nFileNum, R_Z)
                WriteZWL_U_D("抗倾覆力矩:")
                ' The resisting moment is written as
                ' N_g²×Lax×(N_H/Lax/Fi+Mk_H)+2×(M_yz×N_g×Lax)×N_g/2. The quotient inside is
                ' computed here, so a zero Lax or Fi gives a non-finite term. The result shown is
                ' the stored R_Z.
                WriteZWL_U_D("M&R&=" & Format(N_g, "###0.000") & "#2#×" & Format(Lax, "###0.000") & "×(" & _
                             Format(N_H / Lax / Fi, "###0.000") & "+" & Format(Mk_H, "###0.000") & ")+2×(" & _
                             Format(M_yz, "###0.000") & "×" & Format(N_g, "###0.000") & "×" & Format(Lax, "###0.000") & ")×" & Format(N_g, "###0.000") & "/2=" & Format(R_Z, "###0.000") & "kN.m")

                Input(nFileNum, Mr_y)
                Input(nFileNum, Mr)
                WriteZWL_U_D("倾覆力矩:")
                ' The overturning moment is shown as 3×gfImp_XiShu×Mr_y, with the stored Mr as the
                ' result. The verdict comes from the integer read next, and only 1 counts as a
                ' pass.
                WriteZWL_U_D("M&T&=3×" & Format(gfImp_XiShu, "###0.000") & "×" & Format(Mr_y, "###0.000") & " = " & Format(Mr, "###0.000") & "kN.m")

                Input(nFileNum, i)
                If i = 1 Then
                    Call SetRed_Color()
                    WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！")
                Else
                    Call SetGreen_Color()
                    WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", , True)
                    WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", , True)
                    gblnOpt = False
                End If
                Call SetDefault()
            Else
                ' Without wind, the ten fields are consumed and discarded so that the next section
                ' starts in the right place. Only the note that no overturning check is needed is
                ' written.
                Input(nFileNum, N_g)
                Input(nFileNum, Lax)
                Input(nFileNum, Fi)
                Input(nFileNum, R_Z)
                Input(nFileNum, N_H)
                Input(nFileNum, Mk_H)
                Input(nFileNum, M_yz)
                Input(nFileNum, N_g)
                Input(nFileNum, Lax)
                Input(nFileNum, i)
                WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。")
                Call SetDefault()
            End If
        End With
    End Sub
    
    ''' <summary>
    ''' Prints p ≤ fa, with p = N/Ag and fa = kc×fak. After the label it reads six values and then
    ''' the flag. For example, N 20.00 on Ag 0.25 gives p 80.00, and kc 1.00 with fak 120.00 gives
    ''' fa 120.00. The verdict is the stored flag, not a comparison made here.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fJcDW_CDL As Single
        Dim nT_P As Integer
        Dim strTemp As String = ""
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求")
            .InsertLineString("")
            .InsertString("                   p ≤ f")
            WriteDownNote("a")
            .InsertLineString("")
            .InsertLineString("")
            Input(nFileNum, fJcDW_CDL)
            .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m")
            WriteUpNote("2")
            .InsertString(")，p = N/Ag；p = " & Format(fJcDW_CDL, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, fJcDW_CDL)
            .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(fJcDW_CDL, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, fJcDW_CDL)
            .InsertString("      Ag")
            .InsertString(" —— 立杆基础底面面积 (m")
            WriteUpNote("2")
            .InsertString(")；Ag")
            .InsertString(" = " & Format(fJcDW_CDL, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, fJcDW_CDL)
            .InsertString("     f")
            WriteDownNote("a")
            .InsertString(" —— 地基承载力设计值 (kN/m")
            WriteUpNote("2")
            .InsertString(")；f")
            WriteDownNote("a")
            .InsertString(" = " & Format(fJcDW_CDL, "###0.00"))
            .InsertLineString("")
            .InsertLineString("")
            .InsertString("地基承载力设计值应按下式计算")
            .InsertLineString("")
            .InsertLineString("")
            .InsertString("                   f")
            WriteDownNote("a")
            .InsertString(" = k")
            WriteDownNote("c")
            .InsertString(" × f")
            WriteDownNote("ak")
            .InsertLineString("")
            .InsertLineString("")
            Input(nFileNum, fJcDW_CDL)
            .InsertString("其中  k")
            WriteDownNote("c")
            .InsertString(" —— 脚手架地基承载力调整系数；k")
            WriteDownNote("c")
            .InsertString(" = " & Format(fJcDW_CDL, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, fJcDW_CDL)
            .InsertString("     f")
            WriteDownNote("ak")
            .InsertString(" —— 地基承载力特征值；f")
            WriteDownNote("ak")
            .InsertString(" = " & Format(fJcDW_CDL, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, nT_P)
            If nT_P = 1 Then
                WriteW("地基承载力的计算满足要求!", True, True)
            Else
                WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("")
            Call SetDefault()
        End With
    End Sub
    ''' <summary>
    ''' Prints the slab strength check after its label: span, reinforcement, section and pour
    ''' interval, then one block per floor. The number of blocks is read from the file, so the count
    ''' of fields consumed grows with both the floor count and the branches taken.
    ''' </summary>
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fPeiJing As Single
        Dim nTP_P As Integer
        Dim nNumber As Integer
        Dim strTemp As String = ""
        Input(nFileNum, strTemp)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            Call SetBlackBold()
            .InsertString("1.计算楼板强度说明")
            .InsertLineString("")
            Call SetDefault()
            .InsertLineString("")
            Input(nFileNum, fPeiJing)
            .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取")
            .InsertString(Format(fPeiJing, "###0.00") & "m，楼板承受的荷载按照线均布考虑。")
            .InsertLineString("")
            Dim Loudi_Kk_CC As Single
            Dim Ab_CC As Single
            Dim nF_s_C As Single
            Dim nFy_C As Single
            Dim nNumber_CC As Integer

            Input(nFileNum, nNumber_CC)
            Input(nFileNum, Ab_CC)
            Input(nFileNum, nFy_C)
            .InsertString("宽度范围内配筋" & Format(nNumber_CC, "###0") & "级钢筋，")
            .InsertString("配筋面积A")
            WriteDownNote("s")
            .InsertString("=" & Format(Ab_CC, "###0.0") & "mm")
            WriteUpNote("2")
            .InsertString("，f")
            WriteDownNote("y")
            .InsertString("=" & Format(nFy_C, "###0.0") & "N/mm")
            WriteUpNote("2")
            .InsertString("。")
            .InsertLineString("")

            Input(nFileNum, Ab_CC)
            Input(nFileNum, nFy_C)
            Input(nFileNum, nF_s_C)
            .InsertString("板的截面尺寸为 b×h=")

            .InsertString(Format(Ab_CC, "###0") & "mm×")
            .InsertString(Format(nFy_C, "###0") & "mm，截面有效高度 h")
            WriteDownNote("0")
            .InsertString("=" & Format(nF_s_C, "###0") & "mm。")
            .InsertLineString("")
            .InsertLineString("")
            Dim Numb_Days As Integer
            ' With a 7-day interval, the introduction lists 7天、14天、21天 whatever the floor count.
            ' The loop then checks floor i at i×7 days under heading i+1.
            Input(nFileNum, Numb_Days)
            .InsertString("按照楼板每" & Format(Numb_Days, "###0") & "天浇筑一层，所以需要验算")
            .InsertString(Format(Numb_Days, "###0") & "天、")
            .InsertString(Format(2 * Numb_Days, "###0") & "天、")
            .InsertString(Format(3 * Numb_Days, "###0") & "天...的")
            .InsertLineString("")
            .InsertString("承载能力是否满足荷载要求，其计算简图如下：")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SLAB.BMP", 100, 100)
            Call SetDefault()
            Input(nFileNum, nNumber)
            ' With nNumber 0 or less, the loop body never runs and only the closing blank line
            ' follows the picture.
            For i As Integer = 1 To nNumber
                Call SetBlackBold()
                .InsertString(Format(i + 1, "###0") & ".计算楼板混凝土")
                .InsertString(Format(i * Numb_Days, "###0") & "天的强度是否满足承载力要求")
                .InsertLineString("")
                Call SetDefault()
                .InsertLineString("")
                Dim fAn_C As Single
                Dim fBn_C As Single
                Dim fqn_C As Single
                Dim fqn_C1 As Single
                Input(nFileNum, fAn_C)
                Input(nFileNum, fBn_C)
                Input(nFileNum, fqn_C)
                .InsertString("楼板计算长边" & Format(fAn_C, "###0.00") & "m，")
                .InsertString("短边" & Format(fAn_C, "###0.00"))
                .InsertString("×" & Format(fBn_C, "###0.00"))
                .InsertString("=" & Format(fqn_C, "###0.00") & "m，")
                .InsertLineString("")
                Dim nP_C As Integer
                Dim nQ_C As Integer
                Input(nFileNum, nP_C)
                Input(nFileNum, nQ_C)
                .InsertString("楼板计算范围内摆放" & Format(nP_C, "#0"))
                .InsertString("×" & Format(nQ_C, "#0") & "排脚手架，")
                .InsertString("将其荷载转换为计算宽度内均布荷载。")
                .InsertLineString("")
                .InsertString("第" & Format(i + 1, "###0") & "层楼板所需承受的荷载为")
                .InsertLineString("")
                Dim F_z_C As Single
                Input(nFileNum, fPeiJing)
                Input(nFileNum, fAn_C)
                Input(nFileNum, fBn_C)
                Input(nFileNum, fqn_C)
                Input(nFileNum, fqn_C1)
                WriteSpace(12)
                .InsertString("q=" & Format(fPeiJing, "###0.00") & "+" & Format(1, "###0") & "×")
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(")
                .InsertString(Format(fAn_C, "###0.00") & "+")
                .InsertString(Format(fBn_C, "###0.00") & "×")
                .InsertString(Format(fqn_C, "###0.00") & ")+")
                .InsertLineString("")
                ' The term for the floors above is printed only from the second floor on, with
                ' multiplier i−1 and the separate value fqn_C1.
                If i > 1 Then
                    WriteSpace(12)
                    .InsertString("  " & Format(i - 1, "###0") & "×")
                    .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(")
                    .InsertString(Format(fAn_C, "###0.00") & "+")
                    .InsertString(Format(fBn_C, "###0.00") & "×")
                    .InsertString(Format(fqn_C1, "###0.00") & ")+")
                    .InsertLineString("")
                End If
                Input(nFileNum, fAn_C)
                Input(nFileNum, fBn_C)
                Input(nFileNum, fqn_C)
                WriteSpace(12)
                .InsertString("  " & Format(i, "###0") & "×")
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(")
                .InsertString(Format(fAn_C, "###0.00") & "×")
                .InsertString(Format(nP_C, "###0") & "×")
                .InsertString(Format(nQ_C, "###0") & "/")
                .InsertString(Format(fBn_C, "###0.00") & "/")
                .InsertString(Format(fqn_C, "###0.00") & ")+")
                .InsertLineString("")
                Input(nFileNum, fAn_C)
                Input(nFileNum, fBn_C)
                Input(nFileNum, F_z_C)
                WriteSpace(12)
                .InsertString("  ")
                .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×")
                .InsertString(Format(fBn_C, "###0.00") & " = ")
                .InsertString(Format(F_z_C, "###0.00") & "kN/m")
                WriteUpNote("2")
                .InsertString("")
                .InsertLineString("")
                Input(nFileNum, fAn_C)
                .InsertString("计算单元板带所承受均布荷载q=")
                .InsertString(Format(fAn_C, "###0.00") & "×")
                .InsertString(Format(F_z_C, "###0.00") & "=")
                .InsertString(Format(F_z_C * fAn_C, "###0.00") & "kN/m")
                .InsertLineString("")
                Input(nFileNum, Loudi_Kk_CC)
                ' Below 0.5, the one-way formula reads three values (q, l, M): 10.00×3.00²/12
                ' corresponds to a stored 7.50. Otherwise the two-way branch reads four values,
                ' with the stored coefficient first, so the file must follow the branch that the
                ' stored ratio selects.
                If Loudi_Kk_CC < 0.5 Then
                    .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算")
                    .InsertLineString("")
                    Input(nFileNum, fAn_C)
                    Input(nFileNum, fBn_C)
                    Input(nFileNum, F_z_C)
                    WriteSpace(12)
                    .InsertString("M")
                    WriteDownNote("max")
                    .InsertString("=ql")
                    WriteUpNote("2")
                    .InsertString("/12=" & Format(fAn_C, "###0.00") & "×")
                    .InsertString(Format(fBn_C, "###0.00"))
                    WriteUpNote("2")
                    .InsertString("/12=" & Format(F_z_C, "###0.00") & "kN.m")
                    .InsertLineString("")
                Else
                    .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算")
                    .InsertLineString("")
                    Input(nFileNum, fAn_C)
                    Input(nFileNum, fBn_C)
                    Input(nFileNum, fqn_C)
                    Input(nFileNum, F_z_C)
                    WriteSpace(12)
                    .InsertString("M")
                    WriteDownNote("max")
                    .InsertString("=" & Format(fAn_C, "###0.0000") & "×ql")
                    WriteUpNote("2")
                    .InsertString("=" & Format(fAn_C, "###0.0000") & "×")
                    .InsertString(Format(fBn_C, "###0.00") & "×")
                    .InsertString(Format(fqn_C, "###0.00"))
                    WriteUpNote("2")
                    .InsertString("=" & Format(F_z_C, "###0.00") & "kN.m")
                    .InsertLineString("")
                End If

                .InsertLineString("")
                Input(nFileNum, fAn_C)
                Input(nFileNum, fBn_C)
                WriteSpace(12)
                .InsertString("按照混凝土的强度换算")
                .InsertLineString("")
                .InsertString("得到" & Format(i * Numb_Days, "###0"))
                .InsertString("天后混凝土强度达到")
                .InsertString(Format(fBn_C, "###0.00") & "%，C")
                Input(nFileNum, fAn_C)
                Input(nFileNum, fBn_C)
                .InsertString(Format(fAn_C, "###0.0") & "混凝土强度近似等效为C")
                .InsertString(Format(fBn_C, "###0.0") & "。")
                .InsertLineString("")
                Input(nFileNum, fAn_C)
                .InsertString("混凝土轴心抗压强度设计值为f")
                WriteDownNote("c")
                .InsertString("=" & Format(fAn_C, "###0.00") & "N/mm")
                WriteUpNote("2")
                .InsertLineString("")

                .InsertLineString("")
                .InsertString("则可以得到矩形截面相对受压区高度：")
                .InsertLineString("")
                WriteSpace(12)
                PowerBmp.InsertLaDing(strPath, 10)
                .InsertString("= A")
                WriteDownNote("s")
                .InsertString("f")
                WriteDownNote("y")
                .InsertString("/bh")
                WriteDownNote("0")
                .InsertString("f")
                WriteDownNote("c")
                .InsertString(" = ")
                Input(nFileNum, fAn_C)
                Input(nFileNum, fBn_C)
                .InsertString(Format(fAn_C, "###0.00") & "×")
                .InsertString(Format(fBn_C, "###0.00") & "/(")
                Input(nFileNum, fAn_C)
                Input(nFileNum, fBn_C)
                Input(nFileNum, F_z_C)
                Input(nFileNum, fqn_C)
                .InsertString(Format(fAn_C, "###0.00") & "×")
                .InsertString(Format(fBn_C, "###0.00") & "×")
                .InsertString(Format(F_z_C, "###0.00") & ")=")
                .InsertString(Format(fqn_C, "###0.00"))

                .InsertLineString("")
                .InsertLineString("")
                Input(nFileNum, fAn_C)
                WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("")
                PowerBmp.InsertLaDing(strPath, 1)
                WriteDownNote("s")
                .InsertString("=" & Format(fAn_C, "###0.000"))
                .InsertLineString("")

                Input(nFileNum, fAn_C)
                Input(nFileNum, fBn_C)
                Input(nFileNum, F_z_C)
                .InsertLineString("")
                .InsertString("此层楼板所能承受的最大弯矩为：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("M")
                WriteDownNote(Format(i, "###0"))
                .InsertString("=")
                PowerBmp.InsertLaDing(strPath, 1)
                WriteDownNote("s")
                .InsertString("bh")
                WriteDownNote("0")
                WriteUpNote("2")
                .InsertString("f")
                WriteDownNote("c")
                .InsertString(" = " & Format(fAn_C, "###0.000") & "×")
                .InsertString(Format(fBn_C, "###0.000") & "×")
                .InsertString(Format(F_z_C, "###0.000"))
                WriteUpNote("2")
                Input(nFileNum, fAn_C)
                Input(nFileNum, fqn_C)
                .InsertString("×" & Format(fAn_C, "###0.0") & "×10")
                WriteUpNote("-6")
                .InsertString("=" & Format(fqn_C, "###0.0") & "kN.m")
                .InsertLineString("")
                .InsertLineString("")
                .InsertString("结论：由于")
                PowerBmp.InsertLaDing(strPath, 9)
                .InsertString("M")
                WriteDownNote("i")
                .InsertString(" = ")
                ' Reads one moment per floor counted so far, so pass 3 reads three values and
                ' prints "a+b+c". The stored sum follows.
                For j As Integer = 1 To i
                    Input(nFileNum, fAn_C)
                    If j <> 1 Then
                        .InsertString("+")
                    End If
                    .InsertString(Format(fAn_C, "###0.00"))
                Next
                Input(nFileNum, fqn_C)
                .InsertString("=" & Format(fqn_C, "###0.00"))

                Input(nFileNum, fAn_C)
                Input(nFileNum, nTP_P)
                ' The printed sign and the keep-or-remove conclusion both follow the stored flag
                ' rather than a comparison of the two printed moments: 0 means the supports below
                ' floor i+1 must stay, and any other value means they can be removed.
                If nTP_P = 0 Then
                    .InsertString(" < M")
                    WriteDownNote("max")
                    .InsertString("=" & Format(fAn_C, "###0.00"))
                    .InsertLineString("")

                    .InsertString("所以第" & Format(i * Numb_Days, "###0"))
                    .InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。")
                    .InsertLineString("")
                    .InsertString("第" & Format(i + 1, "###0"))
                    .InsertString("层以下的模板支撑必须保存。")
                    .InsertLineString("")
                Else
                    .InsertString(" > M")
                    WriteDownNote("max")
                    .InsertString("=" & Format(fAn_C, "###0.00"))
                    .InsertLineString("")

                    .InsertString("所以第" & Format(i * Numb_Days, "###0"))
                    .InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。")
                    .InsertLineString("")
                    .InsertString("第" & Format(i + 1, "###0"))
                    .InsertString("层以下的模板支撑可以拆除。")
                    .InsertLineString("")
                End If
                .InsertLineString("")
            Next i
            .InsertLineString("")
        End With

    End Sub
End Class
