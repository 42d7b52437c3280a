' Turns a comma-delimited data file of precomputed results for a disc-lock steel tube beam
' formwork support into a formatted Chinese calculation report in frmTestMyControl.MyRechTxt1.
' WriteJiSuanShu writes the title, then Write_Jing_Book opens CAL_XXXX.DAT under strWork and
' passes one file number to a writer for each section, and each writer consumes fields with Input
' in sequence. Nearly every number printed is read rather than computed, so the reads must follow
' the file's field order exactly: one extra or missing read shifts every later field. The fields
' fDeadL_XiShu, fLiveL_XiShu and nMark_SB and the globals nMark_GuiFan, nMark_nTypeYG and gblnOpt
' carry state between writers, and each failed check clears gblnOpt.
Imports System.Math

Public Class Jsj_PanKouBeamSH
    Inherits ClsBK
    Dim NGk, NQk As Double
    ''' <summary>
    ''' Inserts bitmap files and symbol glyphs into the report. It is created once with the instance
    ''' and released at the end of WriteJiSuanShu.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Used only to turn a tube type code read from the file into the text printed in the parameter
    ''' list.
    ''' </summary>
    Dim yFunc As New Jsj_Function
    Dim IndexLian As Integer
    Dim NumBigPole As Integer
    ''' <summary>
    ''' Writes shared calculation sections chosen by an integer code. It gets the same open file
    ''' number, so whatever it reads is part of this class's read sequence, and the fields of its
    ''' sections sit between the fields read here.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH
    ''' <summary>
    ''' Load combination multipliers, read in WriteBasicValue and printed as factors in later
    ''' formulas such as Write_MB_ProduceA and WritePoleStability. They stay 0 until WriteBasicValue
    ''' has run, so any writer that prints them must run after it.
    ''' </summary>
    Dim fDeadL_XiShu, fLiveL_XiShu As Single
    ''' <summary>
    ''' First field of the data file. A value of 1 means a mode field follows, and in WriteSlabLoad
    ''' it picks the formwork and slab load layout over the railing and board layout. WriteBeamPlate
    ''' and WriteSlabPlate declare a local of the same name, so their reads never change this field.
    ''' </summary>
    Dim nMark_SB As Integer
    ''' <summary>
    ''' Entry point for one report. This class only ever sets gblnOpt to False, so the closing
    ''' summary line appears only when gblnOpt is already True before the call and no check inside
    ''' fails.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        JSS_Title()
        Write_Jing_Book(strPath, strWork)
        If gblnOpt = True Then
            WriteW("模板支撑架计算满足要求！", True, True, True)
        End If
        ' After the helper is released, a later call on the same instance has no helper for
        ' inserting pictures, so each report needs a new instance of this class.
        PowerBmp = Nothing

    End Sub
    '-----------------------------------------书写模板支架荷载计算书---------------------------------------
    Private Sub JSS_Title()
        '************************************************************************
        '              写模板支架荷载计算书
        '************************************************************************
        With frmTestMyControl.MyRechTxt1
            ' Writes the heading, then the version line from strTestVersionBookTitle in a
            ' different color. The style is then reset, so the body text that follows is not
            ' colored.
            WriteT1("承插型盘扣式梁模板支架计算书", False)
            SetGreen_Color(False)
            WriteS_U_D(strTestVersionBookTitle, True, False)
            SetDefault(False)
        End With
      
    End Sub
    ''' <summary>
    ''' Drives the whole report. The file is read once from start to end, and the order of the calls
    ''' below is the order of the data blocks in the file. Sections cannot be reordered, added or
    ''' dropped unless the file layout changes to match.
    ''' </summary>
    Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim nTP, nFileNum, nZi_GJ, nNum_XieGan As Integer
        Dim strFileName As String
        '从计算数据书中读入数据设置
        strFileName = strWork & "CAL_XXXX.DAT"
        ' The file name is appended straight onto strWork, so strWork must already end with a path
        ' separator. FreeFile supplies an unused file number, and every writer below reads through
        ' that number.
        nFileNum = FreeFile()
        FileOpen(nFileNum, strFileName, OpenMode.Input)
        ' Reset before reading, so a report whose first field is not 1 never keeps a mode from an
        ' earlier report. Only the nMark_SB = 1 case reads a new value; value 2 and any other
        ' value read nothing more here.
        nMark_nTypeYG = 0
        With frmTestMyControl.MyRechTxt1
            ' The first two fields are always nMark_SB and nMark_GuiFan. nMark_GuiFan = 3 later
            ' adds the 0.9 importance-factor wording and extra ComMB_Fun sections, and 4 is tested
            ' further down.
            Input(nFileNum, nMark_SB) : Input(nFileNum, nMark_GuiFan)
            If nMark_SB = 1 Then
                Input(nFileNum, nMark_nTypeYG)
            ElseIf nMark_SB = 2 Then

            End If
            SetDefault(False)
            ' Must come before the other writers: it reads the load multipliers that later
            ' formulas print and copies them into the gf globals that WriteLianLoad prints.
            WriteBasicValue(nFileNum, strPath, strWork)
            SetHead_2(False)
            .InsertLineString("一、模板面板计算", False)
            SetDefault(False)
            ' WriteBeamPlate first reads its own layout code, so the panel block in the file
            ' starts with that code.
            WriteBeamPlate(nFileNum, strWork, strPath)
            ' Read after the panel block and passed on as nTP_Zhi. It decides which joist and
            ' top-beam subsections are written, and so how many fields that section consumes.
            Input(nFileNum, nTP)
            SetHead_2(False)
            .InsertLineString("二、梁底支撑木方的计算", False)
            SetDefault(False)
            Cal_Beam_Down_WoodTuo(nFileNum, nTP, strWork, strPath)
            SetHead_2(False)
            ' Both branches read the same two fields, so the file position is the same either way.
            ' The two values are not printed, and the branches differ only in the extra style
            ' reset.
            If nMark_GuiFan = 4 Then '需要全部计算
                Input(nFileNum, nZi_GJ)
                Input(nFileNum, nNum_XieGan)
            Else
                Input(nFileNum, nZi_GJ)
                Input(nFileNum, nNum_XieGan)
                SetDefault(False)
            End If
            SetHead_2(False)
            .InsertLineString("三、双槽钢托梁计算", False)
            SetDefault(False)
            ' The literal 2 makes WritePoleStability read the layout where the axial force is the
            ' beam reaction plus the tube self-weight. The next call uses the same value.
            WriteCaoGangTuoBeam(nFileNum, 2, strPath)
            SetHead_2(False)
            .InsertLineString("四、立杆的稳定性计算", False)
            SetDefault(False)
            WritePoleStability(nFileNum, 2, strPath)
            SetHead_2(False)
            .InsertLineString("五、梁模板支架整体稳定性计算", False)
            SetDefault(False)
            Input(nFileNum, nTP)
            ' A flag field decides whether the overturning check is written. Otherwise a fixed
            ' sentence says the check is not required for frames under 8 m, and no further fields
            ' are read for this section.
            If nTP = 1 Then '需要计算
                WriteFrameStability(nFileNum, 2, strPath)
            Else
                .InsertLineString("盘扣式模板支架架体高度小于8m，依据规范不需要进行整体抗倾覆验算。", False)
                .InsertLineString("", False)
            End If
            ' The last flag: the foundation section is written only when it is 1. Otherwise the
            ' file is closed with any remaining fields left unread.
            Input(nFileNum, nTP)
            If nTP = 1 Then
                SetHead_2(False)
                .InsertLineString("六、基础承载力计算", False)
                SetDefault(False)
                WriteBaseForce(nFileNum, strPath)
            End If
        End With
        ' Closes the file opened above. None of the writers close it themselves, and they all
        ' share this one number.
        FileClose(nFileNum)
    End Sub
  
    '-----------------------------------------写模板支架计算基本参数-------------------------------------------
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        ' Writes the code list and the calculation parameters. Each value is read just before it
        ' is printed, and several variables are reused for unrelated quantities, so the order of
        ' Input calls here is the record layout of the parameter block.
        Dim strTemp As String = ""
        Dim nTP, nTH, nTW As Integer
        Dim sngValue, H, sngKuan, sngHigh, Af, Wf, Ef As Single
        ' The block starts with a header string that is consumed and never printed. The other
        ' sections begin the same way, and that string must still be present in the file.
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            Input(nFileNum, fDeadL_XiShu)
            Input(nFileNum, fLiveL_XiShu)
            ' fSteelT_Strength is kept for the pass and fail messages of the tube bending checks
            ' in WriteSlabGang1 and WriteSlabGang0.
            Input(nFileNum, fSteelT_Strength)
            ' Copied into the gf globals because WriteLianLoad prints the global copies while the
            ' other writers print these fields. Both sets hold the same values only after this
            ' point.
            gfDeadL_XiShu = fDeadL_XiShu
            gfLiveL_XiShu = fLiveL_XiShu
            SetHead_2(False)
            .InsertLineString("依据规范:", False)
            SetDefault(False)

            .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            SetHead_2(False)
            .InsertLineString("计算参数:", False)
            SetDefault(False)

            Input(nFileNum, sngValue)
            ' The 300 and 205 N/mm² strengths are fixed text. Only the reduction factor in
            ' sngValue comes from the file.
            .InsertString("盘扣式脚手架立杆钢管强度为300N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，水平杆钢管强度为205.0 N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，钢管强度折减系数取" & Format(sngValue, "###0.00") & "。", False)
            .InsertLineString("", False)

            Input(nFileNum, H)
            .InsertString("模板支架搭设高度为" & Format(H, "###0.0") & "m，", False)
            .InsertLineString("", False)
            ' sngKuan is used for three values in a row: beam width, then longitudinal pole
            ' spacing, then step height. Each is printed before it is overwritten. sngHigh holds
            ' the beam depth.
            Input(nFileNum, sngKuan)
            Input(nFileNum, sngHigh)
            .InsertString("梁截面 B×D=" & Format(sngKuan, "###0") & "mm×", False)
            .InsertString(Format(sngHigh, "###0") & "mm，", False)
            Input(nFileNum, sngKuan)
            .InsertString("立杆的纵距(跨度方向) l=" & Format(sngKuan, "###0.00") & "m，", False)
            Input(nFileNum, sngKuan)
            .InsertString("脚手架步距 h=" & Format(sngKuan, "###0.00") & "m，", False)
            .InsertLineString("", False)

            Input(nFileNum, nTP)
            ' The second argument separates the upright tube (0) from the three horizontal tubes
            ' (1). Each code read is turned into text by GetSteelTubeType before it is printed.
            strTemp = yFunc.GetSteelTubeType(nTP, 0)
            .InsertLineString("立杆钢管类型选择：" & strTemp & ";", False)
            Input(nFileNum, nTP)
            strTemp = yFunc.GetSteelTubeType(nTP, 1)
            .InsertLineString("横向水平杆钢管类型选择：" & strTemp & ";", False)
            Input(nFileNum, nTP)
            strTemp = yFunc.GetSteelTubeType(nTP, 1)
            .InsertLineString("纵向水平杆钢管类型选择：" & strTemp & ";", False)
            Input(nFileNum, nTP)
            strTemp = yFunc.GetSteelTubeType(nTP, 1)
            .InsertLineString("横向跨间水平杆钢管类型选择：" & strTemp & ";", False)

            Dim nNumZhongLi, nTP_Zhi As Integer
            Input(nFileNum, nNumZhongLi)
            Input(nFileNum, nTP_Zhi)
            ' The added load-bearing pole count is printed for codes up to 4 and for 6, 7 and 8.
            ' Both fields are read for every code, so the layout stays fixed.
            If nTP_Zhi <= 4 Or nTP_Zhi = 6 Or nTP_Zhi = 7 Or nTP_Zhi = 8 Then
                .InsertString("梁底增加" & Format(nNumZhongLi, "#0") & "道承重立杆。", False)
                .InsertLineString("", False)
            End If
            Input(nFileNum, sngValue)
            Input(nFileNum, Af)
            Input(nFileNum, Wf)
            Input(nFileNum, Ef)
            .InsertString("面板厚度" & Format(sngValue, "###0.00") & "mm，剪切强度", False)
            .InsertString(Format(Af, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，抗弯强度" & Format(Wf, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，弹性模量" & Format(Ef, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            ' For code 5 the five timber joist fields are neither read nor printed, so the file
            ' must not contain them in that case; otherwise every later field would be misread.
            If nTP_Zhi <> 5 Then
                Input(nFileNum, nTH)
                Input(nFileNum, nTW)
                Input(nFileNum, sngValue)
                Input(nFileNum, Af)
                Input(nFileNum, Wf)
                ' The Integer sizes use a two-decimal format, so a 50 mm size prints as 50.00.
                .InsertString("木方" & Format(nTH, "###0.00") & "×", False)
                .InsertString(Format(nTW, "###0.00") & "mm，剪切强度", False)
                .InsertString(Format(sngValue, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("，抗弯强度" & Format(Af, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("，弹性模量" & Format(Wf, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)
            End If
            '------------------------------------------------------------------------------**** 额外方木情况
            Input(nFileNum, strTemp)
            ' The extra timber description string is always read and printed as it is. Codes 6 to
            ' 9 add a second string, which gets a full stop appended.
            .InsertString(strTemp, False)
            .InsertLineString("", False)
            If nTP_Zhi = 6 Or nTP_Zhi = 7 Or nTP_Zhi = 8 Or nTP_Zhi = 9 Then
                Input(nFileNum, strTemp)
                .InsertString(strTemp & "。", False)
                .InsertLineString("", False)
            End If
            '-----------------------------------------------新的参数设定
            strTemp = LineInput(nFileNum)
            ' The line above reads with LineInput, which takes the whole remaining line including
            ' any commas. Input stops at a delimiter, so this text must sit on its own line in the
            ' file.
            .InsertString(strTemp, False)
            .InsertLineString("", False)
            Input(nFileNum, sngValue)
            Input(nFileNum, Af)
            Input(nFileNum, Wf)
            Input(nFileNum, Ef)
            ' Four load values are read into sngValue, Af, Wf and Ef and printed in that order.
            ' The superscript note after each gives the area or volume unit.
            .InsertString("模板自重" & Format(sngValue, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，混凝土钢筋自重" & Format(Af, "###0.00") & "kN/m", False)
            WriteUpNote("3", False)
            .InsertLineString("。", False)
            .InsertString("振捣混凝土荷载标准值" & Format(Wf, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，施工均布荷载标准值" & Format(Ef, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("。", False)

            ' Each optional group reads its flag and all its values before testing the flag. The
            ' values are present in the file even when the group is not printed.
            Input(nFileNum, nTP)
            Input(nFileNum, sngValue)
            Input(nFileNum, Af)
            If nTP = 1 Then
                .InsertString("梁两侧的楼板厚度" & Format(sngValue, "###0.00") & "m", False)
                .InsertString("，梁两侧的楼板计算长度" & Format(Af, "###0.00") & "m。", False)
                .InsertLineString("", False)
            End If
            Input(nFileNum, nTP)
            Input(nFileNum, sngValue)
            Input(nFileNum, Af)
            Input(nFileNum, Wf)
            If nTP = 1 Then
                .InsertString("地基承载力特征值" & Format(sngValue, "###0") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("，基础底面扩展面积" & Format(Af, "###0.000") & "m", False)
                WriteUpNote("2", False)
                .InsertString("，地基承载力调整系数" & Format(Wf, "###0.00") & "。", False)
                .InsertLineString("", False)
            End If

            ' The clip reduction factor is always read and printed, with no flag.
            Input(nFileNum, sngValue)
            .InsertString("扣件计算折减系数取" & Format(sngValue, "###0.00") & "。", False)
            .InsertLineString("", False)

            ' These six fields and the flag after them are read only to move past them; none of
            ' them is printed.
            Input(nFileNum, nTP)
            Input(nFileNum, sngValue)
            Input(nFileNum, Af)
            Input(nFileNum, Wf)
            Input(nFileNum, Ef)
            Input(nFileNum, sngKuan)
            .InsertLineString("", False)
            Input(nFileNum, nTP)
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        End With
    End Sub
    ''----------------------------------------写模板支架承受的荷载---------------------------------------------
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the load summary for the frame. With nMark_SB = 1 it reads formwork and slab
        ' groups; otherwise it reads railing, scaffold board and stacked material groups. Each
        ' branch reads a different number of fields, so the file must match the flags. aa carries
        ' the first mode-2 value into the live-load line.
        Dim aa As Single
        Dim nTP As Integer
        Dim strTemp As String = ""
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("1.静荷载标准值包括以下内容：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            SetDefault(False)
            Dim Af, Bf, Cf, Df, Value As Single
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Value)
            .InsertString("(1)脚手架钢管的自重(kN)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G1", False)
            .InsertString(" = " & Format(Af, "###0.000") & "×", False)
            .InsertString(Format(Bf, "###0.000"), False)
            .InsertString("=" & Format(Value, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString("钢管的自重根据脚手架组成自动计算。", False)
            .InsertLineString("", False)

            ' Tested against the class field set in Write_Jing_Book, not against the locals of the
            ' same name in the panel writers.
            If nMark_SB = 1 Then
                Input(nFileNum, Af)
                Input(nFileNum, Bf)
                Input(nFileNum, Cf)
                Input(nFileNum, Value)
                .InsertString("(2)模板的自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G2", False)
                .InsertString(" = " & Format(Af, "###0.000") & "×", False)
                .InsertString(Format(Bf, "###0.000") & "×", False)
                .InsertString(Format(Cf, "###0.000"), False)
                .InsertString("=" & Format(Value, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' In mode 2 the five slab group fields are still read, but no slab line is
                ' printed. The first value is kept in aa and becomes an extra term in the
                ' live-load sum.
                If nMark_nTypeYG = 2 Then
                    Input(nFileNum, Af)
                    Input(nFileNum, Bf)
                    Input(nFileNum, Cf)
                    Input(nFileNum, Df)
                    Input(nFileNum, Value)
                    aa = Af
                Else
                    Input(nFileNum, Af)
                    Input(nFileNum, Bf)
                    Input(nFileNum, Cf)
                    Input(nFileNum, Df)
                    Input(nFileNum, Value)
                    .InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
                    .InsertLineString("", False)
                    WriteSpace(12, False)
                    .InsertString("N", False)
                    WriteDownNote("G3", False)
                    .InsertString(" = " & Format(Af, "###0.000") & "×", False)
                    .InsertString(Format(Bf, "###0.000") & "×", False)
                    .InsertString(Format(Cf, "###0.000") & "×", False)
                    .InsertString(Format(Df, "###0.000"), False)
                    .InsertString("=" & Format(Value, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                End If
                .InsertLineString("", False)
                Input(nFileNum, Value)
                ' nMark_GuiFan = 3 wraps the sum in 0.9×( ). The total printed after it is the
                ' value read from the file, not a value worked out here.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到静荷载标准值 N", False)
                    WriteDownNote("G", False)
                    .InsertString(" = 0.9×(N", False)
                Else
                    .InsertString("经计算得到，静荷载标准值 N", False)
                    WriteDownNote("G", False)
                    .InsertString(" = (N", False)
                End If
                WriteDownNote("G1", False)
                .InsertString("+N", False)
                WriteDownNote("G2", False)
                ' N_G3 is left out of the sum in mode 2, in line with the slab line skipped above.
                If nMark_nTypeYG <> 2 Then
                    .InsertString("+N", False)
                    WriteDownNote("G3", False)
                End If
                .InsertString(") = " & Format(Value, "###0.000") & "kN。", False)
                .InsertLineString("", False)

                SetBlackBold(False)
                If nMark_nTypeYG = 2 Then
                    .InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。", False)
                Else
                    .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
                End If
                .InsertLineString("", False)
                SetDefault(False)
                Input(nFileNum, Af)
                Input(nFileNum, Bf)
                Input(nFileNum, Cf)
                Input(nFileNum, Df)
                Input(nFileNum, Value)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N", False)
                    WriteDownNote("Q", False)
                    .InsertString(" = 0.9×(" & Format(Af, "###0.000") & "+", False)
                Else
                    .InsertString("经计算得到，活荷载标准值 N", False)
                    WriteDownNote("Q", False)
                    .InsertString(" = (" & Format(Af, "###0.000") & "+", False)
                End If
                ' In mode 2 with Af = 2.000, Bf = 1.000 and aa = 3.000 the text reads
                ' (2.000+1.000+3.000)×Cf×Df. The total read from the file follows it.
                If nMark_nTypeYG = 2 Then
                    .InsertString(Format(Bf, "###0.000") & "+" & Format(aa, "###0.000") & ")×", False)
                Else
                    .InsertString(Format(Bf, "###0.000") & ")×", False)
                End If
                .InsertString(Format(Cf, "###0.000") & "×", False)
                .InsertString(Format(Df, "###0.000"), False)
                .InsertString("=" & Format(Value, "###0.000") & "kN", False)
                .InsertLineString("", False)
            Else   '----------------------------------------------------------**************新的参数
                ' Railing, scaffold board and stacked material groups, each printed as its factors
                ' and result, then their sum. No importance factor is applied in this branch,
                ' whatever nMark_GuiFan holds.
                Input(nFileNum, Af)
                Input(nFileNum, Bf)
                Input(nFileNum, Value)
                .InsertString("(2)栏杆的自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G2", False)
                .InsertString(" = " & Format(Af, "###0.000") & "×", False)
                .InsertString(Format(Bf, "###0.000"), False)
                .InsertString("=" & Format(Value, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, Af)
                Input(nFileNum, Bf)
                Input(nFileNum, Cf)
                Input(nFileNum, Value)
                .InsertString("(3)脚手板自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G3", False)
                .InsertString(" = " & Format(Af, "###0.000") & "×", False)
                .InsertString(Format(Bf, "###0.000") & "×", False)
                .InsertString(Format(Cf, "###0.000"), False)
                .InsertString("=" & Format(Value, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, Af)
                Input(nFileNum, Bf)
                Input(nFileNum, Cf)
                Input(nFileNum, Value)
                .InsertString("(4)堆放荷载(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G4", False)
                .InsertString(" = " & Format(Af, "###0.000") & "×", False)
                .InsertString(Format(Bf, "###0.000") & "×", False)
                .InsertString(Format(Cf, "###0.000"), False)
                .InsertString("=" & Format(Value, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, Value)
                .InsertString("经计算得到，静荷载标准值 N", False)
                WriteDownNote("G", False)
                .InsertString(" = N", False)
                WriteDownNote("G1", False)
                .InsertString("+N", False)
                WriteDownNote("G2", False)
                .InsertString("+N", False)
                WriteDownNote("G3", False)
                .InsertString("+N", False)
                WriteDownNote("G4", False)
                .InsertString(" = " & Format(Value, "###0.000") & "kN。", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                SetBlackBold(False)
                .InsertString("2.活荷载为施工荷载标准值产生的荷载。", False)
                .InsertLineString("", False)
                SetDefault(False)
                Input(nFileNum, Af)
                Input(nFileNum, Bf)
                Input(nFileNum, Cf)
                Input(nFileNum, Value)
                .InsertString("经计算得到，活荷载标准值 N", False)
                WriteDownNote("Q", False)
                .InsertString(" = " & Format(Af, "###0.000") & "×", False)
                .InsertString(Format(Bf, "###0.000") & "×", False)
                .InsertString(Format(Cf, "###0.000"), False)
                .InsertString("=" & Format(Value, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            ' Two fields are read and not used. The combination formula below prints the
            ' multipliers from WriteBasicValue, not file values.
            Input(nFileNum, nTP)
            Input(nFileNum, nTP)
            SetBlackBold(False)
            .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertString("                 N = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "N", False)
            WriteDownNote("G", False)
            .InsertString(" + ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "N", False)
            WriteDownNote("Q", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

        End With
    End Sub

    '-----------------------------------------------梁模板木方和梁底托梁体系计算
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Picks the subsections from nTP_Zhi. Code 7 writes the joist loads and then ComMB_Fun
        ' sections 3 and 1. Codes up to 3, and 8, write section 4. Code 9 writes 3 and then 4 for
        ' two timber layers, and 6 writes section 13. Other codes write nothing after consuming
        ' the header string.
        Dim strTemp As String = ""
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            If nTP_Zhi = 7 Then
                SetBlackBold(False)
                .InsertString("（一）梁底木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ' Write_MB_ProduceA must come before section 3 because it reads the load block
                ' that comes before the joist block in the file.
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)

                SetBlackBold(False)
                .InsertString("（二）梁底顶托梁计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1, False)
            ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then
                SetBlackBold(False)
                .InsertString("（一）梁底木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
            ElseIf nTP_Zhi = 9 Then
                SetBlackBold(False)
                .InsertString("（一）上层木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)

                SetBlackBold(False)
                .InsertString("（二）下层木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
            ElseIf nTP_Zhi = 6 Then
                SetBlackBold(False)
                .InsertString("（一）梁底顶托梁计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, 1, False)
            End If
        End With
    End Sub

    '---------------------------------------------------**********写双槽钢受力计算
    Private Sub WriteCaoGangTuoBeam(ByVal nFileNum As Integer, ByVal nType As Integer, ByVal strPath As String)
        ' Writes the double channel beam bending and deflection checks. Ten numbers are read up
        ' front in one fixed order, and a pass flag is read after each printed result.
        Dim strFileName As String = ""
        Dim BM, Vmax As Single
        Dim nTP As Integer
        With frmTestMyControl.MyRechTxt1
            ' The first string names the chosen channel section and is printed as it is.
            Input(nFileNum, strFileName)
            Dim f1, boxi_H, xi_H, hi_L, Ga_S, M_W, qM_W, g_Gangmian As Single
            Input(nFileNum, boxi_H) : Input(nFileNum, xi_H) : Input(nFileNum, hi_L) : Input(nFileNum, Ga_S)
            Input(nFileNum, M_W) : Input(nFileNum, qM_W) : Input(nFileNum, f1) : Input(nFileNum, g_Gangmian)
            Input(nFileNum, BM) : Input(nFileNum, Vmax)
            .InsertLineString("盘扣式模板支架可采用双槽钢搁置在连接盘上作为支撑模板面板及楞木的托梁。", False)
            .InsertLineString("双槽钢型钢类型选择为" & strFileName, False)
            WriteT3("1、双槽钢托梁受弯承载力计算", False)
            .InsertLineString("双槽钢水平杆上的弯矩按下式计算：", False)
            ' M = F×c is fixed text. The line with numbers prints xi_H, hi_L and Ga_S in that
            ' order.
            .InsertLineString("    M = F×c", False)
            .InsertLineString("式中：M－双槽钢弯矩；", False)
            .InsertLineString("　　：F－单根双槽钢托梁承担的竖向荷载一半；", False)
            .InsertLineString("　　：c－模板木楞梁至双槽钢托梁端部水平距离。", False)
            .InsertLineString("双槽钢托梁的受弯承载力应满足：", False)
            .InsertLineString("    M / W < f", False)
            .InsertLineString("式中：W－双槽钢的截面模量;", False)
            .InsertLineString("     f－钢材强度取215N/mm2。", False)
            .InsertLineString("", False)
            '-----------------------------------------------
            .InsertLineString("      M=" & Format(xi_H, "###0.00") & "×" & _
            Format(hi_L, "###0.00") & "=" & Format(Ga_S, "###0.00") & " kN.m", False)
            ' This line prints Ga_S/g_Gangmian×1000, and the stress M_W is read from the file
            ' rather than computed here.
            .InsertLineString("      M / W = " & Format(Ga_S, "###0.00") & _
            "/" & Format(g_Gangmian, "###0.00") & "×1000 = " & Format(M_W, "###0.00") & "N/mm2", False)
            ' A flag of 1 passes. Any other value prints the failure text and clears gblnOpt,
            ' which suppresses the closing summary.
            Input(nFileNum, nTP)
            If nTP = 1 Then
                WriteW("双槽钢托梁受弯强度　M / W <  f，满足要求!", True, True, False)
            Else
                WriteW("双槽钢托梁受弯强度　M / W >  f，不满足要求!", False, True, True)
                gblnOpt = False
            End If
            '-------------------------------------------------------双槽钢托梁的挠度计算
            WriteT3("2、双槽钢托梁挠度计算", False)
            .InsertLineString("双槽钢托梁的挠度应符合下式规定：", False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\pk_v.BMP", 100, 100, True, False)
            .InsertLineString(" 经计算　Vmax = " & Format(Vmax, "###0.00") & "mm", False)
            Input(nFileNum, nTP)
            If nTP = 1 Then
                ' qM_W is multiplied by 1000 and printed with no decimals in the limit text, so
                ' 0.90 prints as 900/150.
                WriteW("双槽钢托梁挠度　Vmax <  [v]=" & Format(qM_W * 1000, "###0") & "/150和" & _
                "10mm，满足要求!", True, True, False)
            Else
                WriteW("双槽钢托梁挠度　Vmax >  [v]=" & Format(qM_W * 1000, "###0") & "/150和" & _
                                "10mm，不满足要求!", False, True, True)
                gblnOpt = False
            End If
        End With

    End Sub

    '---------------------------------------------------**********写立杆的稳定性计算
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Writes the upright stability checks, first without wind and then with wind. nType 1
        ' reads one axial force; nType 2 reads the beam reaction, the tube weight and their sum.
        ' sngI and sngArea are read once and reused in the wind check.
        Dim Af, Bf, Cf, Df, Ef, Gf, Hf, Value, sngA, sngArea, sngI, sngEta, sngN, sngW As Single
        Dim nTP As Integer
        Dim strTemp As String = ""
        ' A flag and a header string open the block; neither is printed.
        Input(nFileNum, nTP)
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            If nType = 1 Then
                Input(nFileNum, sngN)
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(sngN, "###0.00") & "kN", False)
                .InsertLineString("", False)
            ElseIf nType = 2 Then
                .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
                .InsertLineString("", False)
                ' This flag is read only to keep the position and is not tested.
                Input(nFileNum, nTP)
                Input(nFileNum, Value)
                WriteSpace(16, False)
                .InsertString("双槽钢托梁的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format(Value, "###0.00") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
                Input(nFileNum, Af)
                Input(nFileNum, Value)
                WriteSpace(16, False)
                .InsertString("脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(Af, "###0.000"), False)
                .InsertString("=" & Format(Value, "###0.000") & "kN", False)
                .InsertLineString("", False)
                Input(nFileNum, Af)
                Input(nFileNum, Bf)
                Input(nFileNum, sngN)
                WriteSpace(16, False)
                .InsertString(" N = " & Format(Af, "###0.000"), False)
                .InsertString("+" & Format(Bf, "###0.000"), False)
                .InsertString("=" & Format(sngN, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            .InsertString("     ", False)
            ' The glyph indexes 5, 6 and 7 are used where the text names the stability factor, the
            ' compressive stress and the slenderness ratio.
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            Input(nFileNum, sngI)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(sngI, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, sngArea)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(sngArea, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, sngW)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " & Format(sngW, "###0.00"), False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            Input(nFileNum, Value)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(Value, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)
            .InsertString("参照《盘扣式规范》2010，由公式计算 ", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("顶部立杆段：l", False)
            WriteDownNote("0", False)
            .InsertString(" = h", False)
            WriteUpNote("'", False)
            .InsertString("+2ka                    (1)", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("非顶部立杆段：l", False)
            WriteDownNote("0", False)
            .InsertString(" = ηh                        (2) ", False)
            .InsertLineString("", False)
            Input(nFileNum, sngEta)
            .InsertString("     η—— 计算长度修正系数，取值为" & Format(sngEta, "###0.000") & "；", False)
            .InsertLineString("", False)
            .InsertString("     k —— 计算长度折减系数，可取0.7；", False)
            .InsertLineString("", False)
            Input(nFileNum, sngA)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(sngA, "###0.00") & "m；", False)
            .InsertLineString("", False)
            ' sngN is read again here and replaces the value from the nType block. This is the
            ' force used in the stress line.
            Input(nFileNum, sngN)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            Input(nFileNum, Value)
            WriteS_U_D("l&0&=" & Format(Af, "###0.000") & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            ' In the printed ratio, l0 in metres is multiplied by 1000 and i in centimetres by 10,
            ' so both are in millimetres. With Af = 1.500 and sngI = 1.59 the text shows
            ' 1500/15.9, followed by the slenderness Bf read from the file.
            WriteS_U_D("=" & Format(Af * 1000, "###0") & "/" & Format(sngI * 10, "###0.0") & "=" & _
                Format(Bf, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & Format(Cf, "###0.000"), False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' sngN×1000 turns kN into N and sngArea×100 turns cm² into mm². The area product is
            ' joined without Format, so it appears as default number text. The stress Value is
            ' read, not computed.
            WriteS_U_D("=" & Format(sngN * 1000, "###0") & "/(" & Format(Cf, "###0.000") & "×" & sngArea * 100 & _
                ")=" & Format(Value, "###0.000") & "N/mm#2#,", False, False)
            Input(nFileNum, nTP)
            If nTP = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            .InsertString("计算公式", False)
            .InsertLineString("", False)
            .InsertString("                 M", False)
            WriteDownNote("W", False)
            .InsertString("=0.9×1.4W", False)
            WriteDownNote("k", False)
            .InsertString("l", False)
            WriteDownNote("a", False)
            .InsertString("h", False)
            WriteUpNote("2", False)
            .InsertString("/10", False)
            .InsertLineString("", False)
            .InsertString("其中  W", False)
            WriteDownNote("k", False)
            .InsertString(" ——  风荷载标准值(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            ' The wind pressure line reads the result first and then its three factors.
            Input(nFileNum, Value)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            WriteSpace(16, False)
            .InsertString("W", False)
            WriteDownNote("k", False)
            .InsertString("=" & Format(Af, "###0.000") & "×", False)
            .InsertString(Format(Bf, "###0.000") & "×", False)
            .InsertString(Format(Cf, "###0.000"), False)
            .InsertString("=" & Format(Value, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            .InsertString("      h —— 立杆的步距，" & Format(Af, "###0.00") & "m；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("a", False)
            .InsertString(" —— 立杆迎风面的间距，" & Format(Bf, "###0.00") & "m；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("b", False)
            .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(Cf, "###0.00") & "m；", False)
            .InsertLineString("", False)
            ' Gf takes the wind moment result before its factors. Cf is printed twice to form the
            ' squared step height of the formula shown above.
            Input(nFileNum, Gf)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            .InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            .InsertString("=0.9×1.4×" & Format(Af, "###0.000") & "×", False)
            .InsertString(Format(Bf, "###0.000") & "×", False)
            .InsertString(Format(Cf, "###0.000") & "×", False)
            .InsertString(Format(Cf, "###0.000") & "/10=", False)
            .InsertString(Format(Gf, "###0.000") & "kN.m；", False)
            .InsertLineString("", False)
            .InsertString("      N", False)
            WriteDownNote("w", False)
            .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' Five more fields; Gf is overwritten here, so the wind moment read above is no longer
            ' held, and Hf is the result.
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            Input(nFileNum, Gf)
            Input(nFileNum, Hf)
            .InsertString("立杆N", False)
            WriteDownNote("w", False)
            ' nType 2 prints Af as a force that is already factored, plus the dead multiplier
            ' times Bf; other types apply both multipliers. Both forms add 0.9×live×Gf/Cf, and the
            ' result Hf comes from the file.
            If nType = 2 Then
                .InsertString("=" & Format(Af, "###0.000"), False)
                .InsertString("+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(Bf, "###0.000"), False)
            Else
                .InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(Af, "###0.000"), False)
                .InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(Bf, "###0.000"), False)
            End If
            .InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(Gf, "###0.000"), False)
            .InsertString("/" & Format(Cf, "###0.000"), False)
            .InsertString("=" & Format(Hf, "###0.000") & "kN", False)
            .InsertLineString("", False)
            ' Seven fields for the with-wind stress, in print order: force, l0, slenderness,
            ' stability factor, moment, section modulus and stress.
            Input(nFileNum, sngN)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            Input(nFileNum, Df)
            Input(nFileNum, Ef)
            Input(nFileNum, Value)
            WriteS_U_D("l&0&=" & Af & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & Format(Af * 1000, "###0") & "/" & Format(sngI * 10, "###0.0") & "=" & _
                Format(Bf, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & Format(Cf, "###0.000"), False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' Df×10⁶ turns kN·m into N·mm and Ef×1000 turns cm³ into mm³. With Df = 0.050 and Ef =
            ' 4.49 the bending term reads 50000/4490.
            WriteS_U_D("=" & Format(sngN * 1000, "###0") & "/(" & Format(Cf, "###0.000") & "×" & sngArea * 100 & _
                ")+" & Format(Df * 1000 * 1000, "###0") & "/" & Format(Ef * 1000, "###0") & "=" & _
                Format(Value, "###0.000") & "N/mm#2#,", False, False)
            Input(nFileNum, nTP)
            If nTP = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)
            SetDefault(False)
            WriteSpace(8, False)
            .InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Writes the clip anti-slip check. The first flag picks the form of the inequality. With flag
    ''' 0 only the capacity value is read after it, and the reaction and result flag are not read.
    ''' </summary>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        '----------------------------------------------------------*********扣件抗滑承载力
        Dim Value As Single
        Dim nTP As Integer
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nTP)
            .InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)
            WriteSpace(32, False)
            ' Flag 2 prints the form with the 1.05 factor; every other value prints R ≤ Rc.
            If nTP = 2 Then
                .InsertString("1.05R ≤ R", False)
            Else
                .InsertString("R ≤ R", False)
            End If
            WriteDownNote("c", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, Value)
            .InsertString("其中 R", False)
            WriteDownNote("c", False)
            ' The double clip capacity is the single value times 12/8, so 8.00 kN single prints
            ' 12.00 kN double. It is worked out here, not read from the file.
            .InsertString(" —— 扣件抗滑承载力设计值,单扣件取" & Format(Value, "###0.00") & "kN,双扣件取" & _
            Format(Value * 12.0 / 8.0, "###0.00") & "kN；", False)
            .InsertLineString("", False)
            .InsertString("　　 R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
            .InsertLineString("", False)
            If nTP = 0 Then
                .InsertLineString("上部荷载没有通过纵向或横向水平杆传给立杆，无需计算。", False)
            Else
                Input(nFileNum, Value)
                .InsertString("计算中R取最大支座反力，R=" & Format(Value, "###0.00") & "kN", False)
                .InsertLineString("", False)
                ' Three outcomes: 1 means the single clip passes, 2 means the double clip passes,
                ' and any other value fails and clears gblnOpt.
                Input(nFileNum, nTP)
                If nTP = 1 Then
                    WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
                ElseIf nTP = 2 Then
                    WriteW("单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
                Else
                    WriteW("双扣件抗滑承载力的设计计算不满足要求,建议可以考虑调整立杆纵距或排距!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
            End If
        End With
    End Sub

    Private Sub WriteBeamSmallGan2(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        '----------------------------------------------------------------**************2按照横向钢管计算
        With frmTestMyControl.MyRechTxt1
            ' Reads nothing from the file, so calling it does not move the file position. It
            ' writes only a fixed sentence.
            .InsertLineString("", False)
            .InsertString("纵向钢管只起构造作用，通过扣件连接到立杆。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub
    '--------------------------------------------------***********计算楼板模板之模板木方的计算
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Writes the slab timber joist section: loads through WriteLianLoad, then a concentrated
        ' force worked out here, then ComMB_Fun section 4, plus section 26 when nMark_GuiFan = 3.
        ' The locals NGk and NQk hide the fields of the same name.
        Dim Nx, NGk, NQk As Single
        Dim strFileName As String = ""
        Input(nFileNum, strFileName)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("木方按照均布荷载计算。", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            SetDefault(False)

            WriteLianLoad(nFileNum, strPath)
            Input(nFileNum, NGk)
            Input(nFileNum, NQk)
            Input(nFileNum, Nx)
            .InsertString("计算单元内的木方集中力为(" & Format(NGk, "###0.000") & "+", False)
            .InsertString(Format(NQk, "###0.000") & ")×", False)
            .InsertString(Format(Nx, "###0.000"), False)
            ' The only value worked out in this section is (NGk+NQk)×Nx. For example,
            ' (2.500+1.500)×0.900 = 3.600 kN.
            .InsertString("=" & Format((NGk + NQk) * Nx, "###0.000") & "kN", False)
            .InsertLineString("", False)
        End With

        With frmTestMyControl.MyRechTxt1
            SetBlackBold(False)
            WriteT3("2.木方的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
            If nMark_GuiFan = 3 Then '需要全面计算
                ComMB_Fun.WriteBookFunction(26, nFileNum, strWork, strPath, 1, False)
            End If
        End With
    End Sub

    '-----------------------------------------------------------*************计算楼板模板之纵向钢管的计算
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the longitudinal tube check as a three-span continuous beam. WritePlateSect
        ' writes the section properties, then come loads, bending, support force and deflection,
        ' and each result and pass flag is read from the file.
        Dim Af, Bf, Cf, Df, Ef, Value As Single
        Dim nTP As Integer
        Dim strFileName As String = ""
        Input(nFileNum, strFileName)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            ' WritePlateSect reads the section property fields from the same file number, so they
            ' sit right after the header string.
            ComMB_Fun.WritePlateSect(nFileNum)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("纵向钢管计算简图", False)
            .InsertLineString("", False)

            WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)
            SetDefault(False)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            Input(nFileNum, Value)
            .InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString(" =" & Format(Af, "###0.000") & "+", False)
            .InsertString(Format(Bf, "###0.000") & "×", False)
            .InsertString(Format(Cf, "###0.000") & "", False)
            .InsertString("=" & Format(Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Value)
            .InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("21", False)
            .InsertString(" = " & Format(Af, "###0.000") & "×", False)
            .InsertString(Format(Bf, "###0.000"), False)
            .InsertString("=" & Format(Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("(3)施工荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Value)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("22", False)
            .InsertString(" = " & Format(Af, "###0.000") & "×", False)
            .InsertString(Format(Bf, "###0.000"), False)
            .InsertString("=" & Format(Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Value)
            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("2", False)
            .InsertString(" = " & Format(Af, "###0.000") & "+", False)
            .InsertString(Format(Bf, "###0.000"), False)
            .InsertString("=" & Format(Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)


            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)
            .InsertLineString("", False)
            .InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("最大弯矩计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)

            .InsertString("最大支座力计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(Af, "###0.000") & "=", False)
            .InsertString(Format(Bf, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(Af, "###0.000") & "+", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(Bf, "###0.000") & "=", False)
            .InsertString(Format(Cf, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' The reads go into Af, Cf and Bf in that order. The second field is the live load
            ' printed after 0.117, and the third is the span that is squared.
            Input(nFileNum, Af)
            Input(nFileNum, Cf)
            Input(nFileNum, Bf)
            Input(nFileNum, Value)
            .InsertString("最大弯矩 M", False)
            WriteDownNote("max", False)
            .InsertString("=(0.10×" & Format(Af, "###0.000") & "+", False)
            .InsertString("0.117×" & Format(Cf, "###0.000") & ")×", False)
            .InsertString(Format(Bf, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("=" & Format(Value, "###0.000") & "kN.m", False)
            .InsertLineString("", False)


            ' Only the support force is read new. The formula reuses Af, Cf and Bf from the moment
            ' line, so this read must follow those three.
            Input(nFileNum, Value)
            .InsertString("最大支座力 N = (1.1×" & Format(Af, "###0.000"), False)
            .InsertString("+1.2×" & Format(Cf, "###0.00"), False)
            .InsertString(")×" & Format(Bf, "###0.00"), False)
            .InsertString("=" & Format(Value, "###0.000") & "kN", False)
            .InsertLineString("", False)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Value)
            .InsertString("抗弯计算强度 f", False)
            ' Printed as M×10⁶/W: the superscript 6 scales the moment from kN·m to N·mm.
            .InsertString("=" & Format(Af, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(Bf, "###0.0"), False)
            .InsertString("=" & Format(Value, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            Input(nFileNum, nTP)
            If nTP = 1 Then
                ' The pass and fail messages quote fSteelT_Strength, which is read in
                ' WriteBasicValue.
                WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", _
                False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)

            '-------------------------------------------*****计算模板支撑纵向钢管的最大挠度
            SetBlackBold(False)
            WriteT3("3.挠度计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, Af)
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(Af, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(Af, "###0.000") & "+", False)
            .InsertString(Format(Bf, "###0.000") & "=", False)
            .InsertString(Format(Cf, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            ' The fields are read in the order Af, Ef, Bf, Cf, Df. Af follows 0.677 and Ef follows
            ' 0.990, Bf is raised to the fourth power, and Cf and Df fill the 100×Cf×10⁵×Df
            ' denominator.
            Input(nFileNum, Af)
            Input(nFileNum, Ef)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            Input(nFileNum, Df)
            Input(nFileNum, Value)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)

            .InsertString(Format(Af, "###0.000") & "+0.990×", False)
            .InsertString(Format(Ef, "###0.000") & ")×", False)
            .InsertString(Format(Bf, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & Format(Cf, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(Df, "###0.0") & ")", False)
            .InsertString("=" & Format(Value, "###0.000") & "mm", False)
            .InsertLineString("", False)


            ' Af is now the span quoted in the /150 limit text, read just before the flag.
            Input(nFileNum, Af)
            Input(nFileNum, nTP)
            If nTP = 1 Then
                WriteW("纵向钢管的最大挠度小于" & Format(Af, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" & Format(Af, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", _
                False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
        End With
    End Sub
    '-----------------------------------------------------------*************计算楼板模板之纵向钢管的计算
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        ' The same longitudinal tube check as WriteSlabGang1, but it hands the loads to
        ' WriteLianLoad and the moment, shear and support force to WriteLianMQ. Its block in the
        ' file follows the layout those two readers expect, and no diagram is inserted.
        Dim Af, Bf, Cf, Df, Ef, Value As Single
        Dim nTP As Integer
        Dim strFileName As String = ""
        Input(nFileNum, strFileName)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            ComMB_Fun.WritePlateSect(nFileNum)
            WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)

            SetDefault(False)
            WriteLianLoad(nFileNum, strPath)
        End With
        With frmTestMyControl.MyRechTxt1
            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' WriteLianMQ reads nine fields for moment, shear and support force. The stress fields
            ' read next come after them.
            WriteLianMQ(nFileNum, strPath)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Value)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" & Format(Af, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(Bf, "###0.0"), False)
            .InsertString("=" & Format(Value, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            Input(nFileNum, nTP)
            If nTP = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", _
                                  False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
            .InsertLineString("", False)
            '-------------------------------------------*****计算模板支撑纵向钢管的最大挠度
            WriteT3("3.挠度计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            Input(nFileNum, Af)
            Input(nFileNum, Ef)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            Input(nFileNum, Df)
            Input(nFileNum, Value)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)

            .InsertString(Format(Af, "###0.000") & "+0.990×", False)
            .InsertString(Format(Ef, "###0.000") & ")×", False)
            .InsertString(Format(Bf, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & Format(Cf, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(Df, "###0.0") & ")", False)
            .InsertString("=" & Format(Value, "###0.000") & "mm", False)
            .InsertLineString("", False)


            Input(nFileNum, Af)
            Input(nFileNum, nTP)
            If nTP = 1 Then
                WriteW("纵向钢管的最大挠度小于" & Format(Af, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" & Format(Af, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", _
                                         False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)
        End With
    End Sub

    '-------------------------------------------------------写木板模板面板计算
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Writes the slab panel check. A local nMark_SB, read first, picks the three-span text (0)
        ' or the simply supported text. It also picks the matching ComMB_Fun section, 7 or 18, and
        ' for nMark_GuiFan = 3 also 24 or 25.
        Dim NQk_A, NQk_B, G1k_A, G2k_A, G3k_A, G1k, G2k, G3k, G3k_B, Value As Single
        Dim nMark_SB As Long
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            Input(nFileNum, nMark_SB)
            If nMark_SB = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            End If
            .InsertLineString("", False)
            If nMark_nTypeYG = 2 Then
                ' Mode 2 reads nine fields in an order that differs from the print order. G2k,
                ' read fifth, is the dead result, Value is the live result, and G1k_A is read but
                ' not printed.
                Input(nFileNum, NQk_A) : Input(nFileNum, NQk_B) : Input(nFileNum, G1k_A) : Input(nFileNum, G1k)
                Input(nFileNum, G2k) : Input(nFileNum, G3k) : Input(nFileNum, G2k_A) : Input(nFileNum, G3k_B)
                Input(nFileNum, Value)
                .InsertString("静荷载标准值 q1 = " & Format(G1k, "###0.000"), False)
                .InsertString("×" & Format(NQk_A, "###0.000"), False)
                .InsertString("=" & Format(G2k, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                .InsertString("活荷载标准值 q2 = (" & Format(NQk_B, "###0.000") & "+" & Format(G2k_A, "###0.000"), False)
                .InsertString("+" & Format(G3k_B, "###0.000"), False)
                .InsertString(")×" & Format(G3k, "###0.000"), False)
                .InsertString("=" & Format(Value, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            Else
                ' The other modes read the dead and live groups separately, each ending in its
                ' printed result. The same variables are reused across both groups.
                Input(nFileNum, NQk_A) : Input(nFileNum, NQk_B) : Input(nFileNum, G3k_A) : Input(nFileNum, G1k)
                Input(nFileNum, Value)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(NQk_B, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " & Format(NQk_B, "###0.000"), False)
                End If
                .InsertString("×" & Format(G3k_A, "###0.000"), False)
                .InsertString("×" & Format(NQk_A, "###0.000"), False)
                .InsertString("+" & Format(G1k, "###0.000"), False)
                .InsertString("×" & Format(NQk_A, "###0.000"), False)
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" & Format(Value, "###0.000") & "kN/m", False)
                Else
                    .InsertString("=" & Format(Value, "###0.000") & "kN/m", False)
                End If
                .InsertLineString("", False)
                Input(nFileNum, NQk_A) : Input(nFileNum, NQk_B) : Input(nFileNum, G3k_A) : Input(nFileNum, Value)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(NQk_B, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" & Format(NQk_B, "###0.000"), False)
                End If
                .InsertString("+" & Format(G3k_A, "###0.000"), False)
                .InsertString(")×" & Format(NQk_A, "###0.000"), False)
                .InsertString("=" & Format(Value, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            End If

            ' Section 7 or 18 must follow the load lines because it reads the next fields of the
            ' same block.
            If nMark_SB = 0 Then

                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)  '---------三跨连续梁均布荷载作用下的计算
            Else
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)  '---------简支梁均布荷载作用下的计算
            End If
            If nMark_GuiFan = 3 Then '需要全面计算
                If nMark_SB = 0 Then
                    ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1, False)
                Else
                    ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1, False)
                End If
            End If
        End With

    End Sub

    '-------------------------------------------------------写木板模板面板计算
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Writes the beam panel check from its local layout code. Codes up to 3, and 6 and 8, give
        ' the multi-span text, the Write_MB_ProduceA loads and section 5. Code 5 gives the simply
        ' supported text and section 18. Any other code gives the three-span text, the load lines
        ' read here and section 7.
        Dim NQk_A, G1k_A, G2k_A, G3k_A, Value As Single
        Dim nMark_SB As Long
        Dim strFileName As String = ""
        Input(nFileNum, nMark_SB)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            If nMark_SB <= 3 Or nMark_SB = 6 Or nMark_SB = 8 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
                .InsertLineString("", False)
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, 1, False)  '-----------计算的参数
            Else
                If nMark_SB = 5 Then
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
                Else
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
                End If
                .InsertLineString("", False)
                ' Dead load takes five fields and prints as G1k_A×G2k_A×NQk_A+G3k_A×NQk_A, so
                ' NQk_A multiplies both terms. For example, 24.000×0.600×0.500+0.500×0.500
                ' evaluates to 7.450; the printed result is Value from the file.
                Input(nFileNum, NQk_A) : Input(nFileNum, G1k_A) : Input(nFileNum, G2k_A) : Input(nFileNum, G3k_A)
                Input(nFileNum, Value)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(G1k_A, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " & Format(G1k_A, "###0.000"), False)
                End If
                .InsertString("×" & Format(G2k_A, "###0.000"), False)
                .InsertString("×" & Format(NQk_A, "###0.000"), False)
                .InsertString("+" & Format(G3k_A, "###0.000"), False)
                .InsertString("×" & Format(NQk_A, "###0.000"), False)
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" & Format(Value, "###0.000") & "kN/m", False)
                Else
                    .InsertString("=" & Format(Value, "###0.000") & "kN/m", False)
                End If
                .InsertLineString("", False)
                ' Live load takes four fields and prints as (G1k_A+G2k_A)×NQk_A. The variables are
                ' reused, so their dead-load values are gone.
                Input(nFileNum, NQk_A) : Input(nFileNum, G1k_A) : Input(nFileNum, G2k_A) : Input(nFileNum, Value)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(G1k_A, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" & Format(G1k_A, "###0.000"), False)
                End If
                .InsertString("+" & Format(G2k_A, "###0.000"), False)
                .InsertString(")×" & Format(NQk_A, "###0.000"), False)
                .InsertString("=" & Format(Value, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                If nMark_SB = 5 Then
                    ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
                Else
                    ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)   '---------连续梁均布荷载作用下的计算
                End If
            End If
        End With
    End Sub

    '-------------------------------------------------------梁模板荷载计算
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        ' Writes the beam formwork load block used by WriteBeamPlate and Cal_Beam_Down_WoodTuo:
        ' concrete line load, formwork line load, live point load, then the factored distributed
        ' and point loads. It prints fDeadL_XiShu and fLiveL_XiShu, so WriteBasicValue must have
        ' run first.
        Dim Af, Bf, Cf, Df, Value As Single
        With frmTestMyControl.MyRechTxt1
            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
            .InsertLineString("", False)
            WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            Input(nFileNum, Value)
            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString(" = " & Format(Af, "###0.000") & "×", False)
            .InsertString(Format(Bf, "###0.000") & "×", False)
            .InsertString(Format(Cf, "###0.000"), False)
            .InsertString("=" & Format(Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            Input(nFileNum, Df)
            Input(nFileNum, Value)
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("2", False)
            .InsertString(" = " & Format(Af, "###0.000") & "×", False)
            ' The formwork load prints as Af×Bf×(2×Cf+Df)/Df, so Df appears both in the sum and as
            ' the divisor. For example, 0.500×1.000×(2×0.800+0.300)/0.300 evaluates to 3.167.
            .InsertString(Format(Bf, "###0.000") & "×(2×", False)
            .InsertString(Format(Cf, "###0.000") & "+", False)
            .InsertString(Format(Df, "###0.000") & ")/", False)
            .InsertString(Format(Df, "###0.000"), False)
            .InsertString("=" & Format(Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            Input(nFileNum, Df)
            Input(nFileNum, Value)
            .InsertString("经计算得到，活荷载标准值 P", False)
            WriteDownNote("1", False)
            .InsertString(" = (" & Format(Af, "###0.000") & "+", False)
            .InsertString(Format(Bf, "###0.000") & ")×", False)
            .InsertString(Format(Cf, "###0.000") & "×", False)
            .InsertString(Format(Df, "###0.000"), False)
            .InsertString("=" & Format(Value, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' The factored distributed load applies the dead multiplier to both Af and Bf; Cf is
            ' the result read from the file.
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False)
            Else
                .InsertString("均布荷载 q = ", False)
            End If
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(Af, "###0.000") & "+", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            If nMark_GuiFan = 3 Then
                .InsertString(Format(Bf, "###0.000") & ")=", False)
            Else
                .InsertString(Format(Bf, "###0.000") & "=", False)
            End If
            .InsertString(Format(Cf, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' The point load prints as live multiplier×Af = Bf. With nMark_GuiFan = 3 a 0.9×
            ' prefix is added without brackets.
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×", False)
            Else
                .InsertString("集中荷载 P = ", False)
            End If
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(Af, "###0.000") & "=", False)
            .InsertString(Format(Bf, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Writes the load lines for continuous members, shared by WriteSlabWood and WriteSlabGang0.
    ''' Unlike the other writers, it prints the global multipliers gfDeadL_XiShu and gfLiveL_XiShu
    ''' set in WriteBasicValue.
    ''' </summary>
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim G1k, G2k, G3k, Nx, Value, aa As Single
        With frmTestMyControl.MyRechTxt1
            ' Four fields are always read. In mode 2, G2k and G3k are read but not printed, and
            ' the line value is worked out here as G1k×Nx.
            Input(nFileNum, G1k)
            Input(nFileNum, G2k)
            Input(nFileNum, Nx)
            Input(nFileNum, G3k)
            If nMark_nTypeYG = 2 Then  '有吊运构件类似于板
                .InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("q", False)
                WriteDownNote("11", False)
                .InsertString(" = " & Format(G1k, "###0.000") & "×", False)
                .InsertString(Format(Nx, "###0.000"), False)
                .InsertString("=" & Format((G1k * Nx), "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                ' aa keeps that product for the live-load sum below. For example, G1k = 2.000 and
                ' Nx = 1.200 give aa = 2.400, printed as +2.400. In other modes aa stays 0 and is
                ' not printed.
                aa = (G1k * Nx)
            Else
                .InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("q", False)
                WriteDownNote("11", False)
                .InsertString(" = " & Format(G1k, "###0.000") & "×", False)
                .InsertString(Format(G2k, "###0.000") & "×", False)
                .InsertString(Format(Nx, "###0.000"), False)
                .InsertString("=" & Format(G3k, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            End If
            .InsertLineString("", False)
            Input(nFileNum, G1k)
            Input(nFileNum, G2k)
            Input(nFileNum, G3k)
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("12", False)
            .InsertString(" = " & Format(G1k, "###0.000") & "×", False)
            .InsertString(Format(G2k, "###0.000"), False)
            .InsertString("=" & Format(G3k, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            If nMark_nTypeYG = 2 Then '有吊运构件
                .InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            Else
                .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            End If
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, G1k)
            Input(nFileNum, G2k)
            Input(nFileNum, G3k)
            Input(nFileNum, Value)
            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("2", False)
            .InsertString(" = (" & Format(G1k, "###0.000") & "+", False)
            .InsertString(Format(G2k, "###0.000") & ")×", False)
            .InsertString(Format(G3k, "###0.000"), False)
            If nMark_nTypeYG = 2 Then
                .InsertString("+" & Format(aa, "###0.000"), False)
            End If
            .InsertString("=" & Format(Value, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            Input(nFileNum, G1k)
            Input(nFileNum, G2k)
            ' Nx is reused here to hold the factored dead-load result.
            Input(nFileNum, Nx)
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(", False)
            Else
                .InsertString("静荷载 q1 = ", False)
            End If
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(G1k, "###0.000") & "+", False)
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
            If nMark_GuiFan = 3 Then
                .InsertString(Format(G2k, "###0.000") & ")=", False)
            Else
                .InsertString(Format(G2k, "###0.000") & "=", False)
            End If
            .InsertString(Format(Nx, "###0.000") & "kN/m", False)
            .InsertLineString("", False)


            Input(nFileNum, G1k)
            Input(nFileNum, G2k)
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×", False)
            Else
                .InsertString("活荷载 q2 = ", False)
            End If
            .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(G1k, "###0.000") & "=", False)
            .InsertString(Format(G2k, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
        End With
    End Sub

    ''-----------------------------连续梁的弯矩和剪力及支座力计算
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes three formula lines from nine fields, three for each line with the result last.
        ' The moment line prints Af twice for l²: Bf = 5.00 and Af = 0.90 show 0.1×5.00×0.90×0.90,
        ' which is 0.405, and the printed result is the file's Cf.
        Dim Af, Bf, Cf As Single
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            .InsertString("最大弯矩 M = 0.1ql", False)
            WriteUpNote("2", False)
            .InsertString("=0.1×" & Format(Bf, "###0.00"), False)
            .InsertString("×" & Format(Af, "###0.00"), False)
            .InsertString("×" & Format(Af, "###0.00"), False)
            .InsertString("=" & Format(Cf, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            .InsertString("最大剪力" & " Q=0.6×", False)
            .InsertString(Format(Af, "###0.000") & "×", False)
            .InsertString(Format(Bf, "###0.000") & "=", False)
            .InsertString(Format(Cf, "###0.000") & "kN", False)
            .InsertLineString("", False)
            Input(nFileNum, Af)
            Input(nFileNum, Bf)
            Input(nFileNum, Cf)
            .InsertString("最大支座力" & " N=1.1×", False)
            .InsertString(Format(Af, "###0.000") & "×", False)
            .InsertString(Format(Bf, "###0.000") & "=", False)
            .InsertString(Format(Cf, "###0.000") & "kN", False)
            .InsertLineString("", False)

        End With
    End Sub


    ''' <summary>
    ''' Public, so it can also be called outside Write_Jing_Book. It reads the overturning block:
    ''' three resisting moments, the wind and added horizontal overturning moments, then two load
    ''' cases, each with a result flag.
    ''' </summary>
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim strTemp As String = ""
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("依据盘扣式规范JGJ 231-2010 和混凝土施工规范GB 50666-2011：", False)
            .InsertLineString("盘扣式梁模板支架应按混凝土浇筑前和混凝土浇筑时两种工况进行抗倾覆验算。", False)
            .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
            WriteS_U_D("        M&T&<M&R&", True, False)
            WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
            WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
            .InsertLineString("", False)

            Dim H, Lsp, sngKuan, sngLong, sngValue, Gk1, hi_L, Gk2 As Single
            Dim nTP As Integer
            ' Resisting moment from the support's own weight: sngKuan is printed twice to form its
            ' square, and sngLong is the result.
            Input(nFileNum, H) : Input(nFileNum, Lsp) : Input(nFileNum, sngKuan) : Input(nFileNum, sngLong)
            .InsertLineString("支架自重产生抗倾覆力矩：", False)
            WriteS_U_D("     M&G1& = 0.9×" & Format(H, "###0.000") & "/" & Format(Lsp, "###0.000") & "×" & Format(sngKuan, "###0.000") & "×" & _
              Format(sngKuan, "###0.000") & "/2 = " & Format(sngLong, "###0.000") & "kN.m", True, False)

            Input(nFileNum, H) : Input(nFileNum, Lsp) : Input(nFileNum, sngKuan) : Input(nFileNum, sngLong) : Input(nFileNum, sngValue)
            .InsertLineString("模板自重产生抗倾覆力矩：", False)
            WriteS_U_D("     M&G2& = 0.9×" & Format(H, "###0.000") & "×" & Format(Lsp, "###0.000") & "×" & _
             Format(sngKuan, "###0.000") & "×" & Format(sngLong, "###0.000") & "/2 = " & Format(sngValue, "###0.000") & "kN.m", True, False)

            ' Each group reads more fields into the same variables, so a variable's meaning
            ' depends only on its position within the group.
            Input(nFileNum, H) : Input(nFileNum, Lsp) : Input(nFileNum, sngKuan) : Input(nFileNum, sngLong) : Input(nFileNum, sngValue) : Input(nFileNum, Gk1)
            .InsertLineString("钢筋混凝土自重产生抗倾覆力矩：", False)
            WriteS_U_D("     M&G3& = 0.9×" & Format(H, "###0.000") & "×" & Format(Lsp, "###0.000") & "×" & _
             Format(sngKuan, "###0.000") & "×" & Format(sngLong, "###0.000") & "×" & Format(sngValue, "###0.000") & "/2 = " & Format(Gk1, "###0.000") & "kN.m", True, False)

            ' H is first printed as the wind pressure result and then used again as a factor in
            ' the moment line. hi_L is that moment.
            Input(nFileNum, H) : Input(nFileNum, Lsp) : Input(nFileNum, sngKuan) : Input(nFileNum, sngLong) : Input(nFileNum, sngValue) : Input(nFileNum, Gk1) : Input(nFileNum, hi_L)
            .InsertLineString("风荷载产生的倾覆力矩：", False)
            WriteS_U_D("     w&k& = " & Format(Lsp, "###0.000") & "×" & Format(sngKuan, "###0.000") & "×" & Format(sngLong, "###0.000") & " = " & Format(H, "###0.000") & "kN/m2", True, False)
            WriteS_U_D("     M&w& = 1.4×" & Format(H, "###0.000") & "×" & Format(sngValue, "###0.000") & "×" & Format(Gk1, "###0.000") & "#2# / 2  = " & Format(hi_L, "###0.000") & "kN.m", True, False)

            ' Of these seven fields, only H, sngLong, Gk1 and hi_L are printed. Lsp, sngKuan and
            ' sngValue are read only to keep the position.
            Input(nFileNum, H) : Input(nFileNum, Lsp) : Input(nFileNum, sngKuan) : Input(nFileNum, sngLong) : Input(nFileNum, sngValue) : Input(nFileNum, Gk1) : Input(nFileNum, hi_L)
            .InsertLineString("附加水平荷载产生倾覆力矩(附加水平荷载取永久荷载的2%)：", False)
            WriteS_U_D("     永久荷载(包括支架、梁模板、钢筋混凝土自重)为 " & Format(H, "###0.000") & "kN", True, False)
            WriteS_U_D("     附加水平荷载：F&sp& = " & Format(H, "###0.000") & "×2% = " & Format(sngLong, "###0.000") & "kN", True, False)
            WriteS_U_D("     M&sp& = 1.4×" & Format(sngLong, "###0.000") & "×" & Format(Gk1, "###0.000") & " = " & Format(hi_L, "###0.000") & "kN.m", True, False)

            ' Gk2 is read once and printed as the first factor of the overturning moment in both
            ' cases, so it must come before the fields of case one.
            Input(nFileNum, Gk2)
            .InsertLineString("工况一：混凝土浇筑前", False)
            Input(nFileNum, H) : Input(nFileNum, Lsp) : Input(nFileNum, sngKuan) : Input(nFileNum, sngLong) : Input(nFileNum, sngValue) : Input(nFileNum, nTP)
            WriteS_U_D("　　　　倾覆力矩   M&T&=" & Format(Gk2, "###0.000") & "×" & Format(H, "###0.000") & "=" & Format(Lsp, "###0.000") & "kN.m", True, False)
            WriteS_U_D("　　　　抗倾覆力矩 M&R&=" & Format(sngKuan, "###0.000") & "+" & Format(sngLong, "###0.000") & "=" & Format(sngValue, "###0.000") & "kN.m", True, False)
            ' Flag 1 passes. Any other value prints the failure and advice lines and clears
            ' gblnOpt. The color is reset to the default after either outcome.
            If nTP = 1 Then
                SetRed_Color(False)
                WriteS_U_D(" 浇筑前抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
            Else
                SetGreen_Color(False)
                WriteS_U_D(" 浇筑前抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                WriteS_U_D(" 建议增加梁模板支架宽度或采取其他措施增加抗倾覆力！", True, True)
                gblnOpt = False
            End If
            SetDefault(False)

            .InsertLineString("工况二：混凝土浇筑时", False)
            ' Case two reads one more field than case one because its resisting moment has three
            ' terms.
            Input(nFileNum, H) : Input(nFileNum, Lsp) : Input(nFileNum, sngKuan) : Input(nFileNum, sngLong) : Input(nFileNum, sngValue) : Input(nFileNum, Gk1) : Input(nFileNum, nTP)
            WriteS_U_D("　　　　倾覆力矩   M&T&=" & Format(Gk2, "###0.000") & "×" & Format(H, "###0.000") & "=" & Format(Lsp, "###0.000") & "kN.m", True, False)
            WriteS_U_D("　　　　抗倾覆力矩   M&R&=" & Format(sngKuan, "###0.000") & "+" & Format(sngLong, "###0.000") & "+" & Format(sngValue, "###0.000") & "=" & Format(Gk1, "###0.000") & "kN.m", True, False)
            If nTP = 1 Then
                SetRed_Color(False)
                WriteS_U_D(" 浇筑时抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
            Else
                SetGreen_Color(False)
                WriteS_U_D(" 浇筑时抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                WriteS_U_D(" 建议采取措施减小水平附加荷载或采用拉杆与结构连接等！", True, True)
                gblnOpt = False
            End If
            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Writes the foundation bearing check: average pressure, axial force, base area and design
    ''' bearing value, then the adjustment factor and characteristic value, then a pass flag. All
    ''' values are read from the file, and none is worked out from the others.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim Value As Single
        Dim strTemp As String = ""
        ' The header string is consumed without being printed, as in the other sections.
        Input(nFileNum, strTemp)
        Dim nTP As Integer
        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            .InsertLineString("", False)
            .InsertString("                   p ≤ f", False)
            WriteDownNote("g", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, Value)
            .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")，p = N/A；p = " & Format(Value, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, Value)
            .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(Value, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, Value)
            .InsertString("      A", False)
            .InsertString(" —— 基础底面面积 (m", False)
            WriteUpNote("2", False)
            .InsertString(")；A", False)
            .InsertString(" = " & Format(Value, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, Value)
            .InsertString("     f", False)
            WriteDownNote("g", False)
            .InsertString(" —— 地基承载力设计值 (kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；f", False)
            WriteDownNote("g", False)
            .InsertString(" = " & Format(Value, "###0.00"), False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            .InsertString("地基承载力设计值应按下式计算", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("                   f", False)
            WriteDownNote("g", False)
            ' f_g = k_c × f_gk is printed as text only. For example, k_c = 0.40 and f_gk = 170.00
            ' match a design value of 68.00 read above.
            .InsertString(" = k", False)
            WriteDownNote("c", False)
            .InsertString(" × f", False)
            WriteDownNote("gk", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, Value)
            .InsertString("其中  k", False)
            WriteDownNote("c", False)
            .InsertString(" —— 脚手架地基承载力调整系数；k", False)
            WriteDownNote("c", False)
            .InsertString(" = " & Format(Value, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, Value)
            .InsertString("     f", False)
            WriteDownNote("gk", False)
            .InsertString(" —— 地基承载力特征值；f", False)
            WriteDownNote("gk", False)
            .InsertString(" = " & Format(Value, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, nTP)
            ' Flag 1 passes. Any other value prints the failure advice and clears gblnOpt.
            If nTP = 1 Then
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub


End Class
