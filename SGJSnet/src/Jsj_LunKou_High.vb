' Writes a Chinese calculation report for a disc-lock (轮扣式) slab formwork support frame into
' frmTestMyControl.MyRechTxt1, and takes nearly every number from a sequential data file instead
' of computing it. WriteJiSuanShu writes the title and calls Write_Jing_Book. That method opens
' CAL_XXXX.DAT in the work folder and passes one file number to a fixed sequence of section
' writers and to ComMB_Fun, and each of these reads its fields with Input in a set order, so file
' layout, call order and read order must stay in step. Integer flags read from the file decide
' which sections and which ComMB_Fun codes follow. WriteBasicValue stores the dead and live load
' factors in fields and in globals that later formula lines print, and any failed check clears the
' global gblnOpt, which removes the final pass sentence.
Imports DevExpress.XtraEditors
Imports System.Math
Imports Microsoft.Msdn.Samples.GraphicInterface
''' <summary>
''' One instance carries the load factors read at the start of a report so that later sections can
''' print them; its helper objects are released at the end of WriteJiSuanShu, so an instance serves
''' one report pass.
''' </summary>
Public Class Jsj_LunKou_High
    Inherits ClsBK
    ''' <summary>
    ''' Inserts bitmap files, and the numbered inline symbols produced by InsertLaDing, at the
    ''' current position of the report.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    Dim yFunc As New Jsj_Function
    ''' <summary>
    ''' Writes the shared beam and panel sub-calculations chosen by a numeric code (1, 3, 4, 5, 7,
    ''' 9, 10, 11, 13 and 18 appear here) and reads its own fields from the same open file number,
    ''' so its reads sit between this class's reads in the file.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH
    ''' <summary>
    ''' Dead and live load partial factors, read first in WriteBasicValue; formula lines in later
    ''' sections print them, so they hold their default zero, shown as 0.00, if WriteBasicValue has
    ''' not run.
    ''' </summary>
    Dim fDeadL_XiShu, fLiveL_XiShu As Single
    Dim nMark_SB As Integer
    ''' <summary>
    ''' Printed as the structural importance factor in the nMark_GuiFan = 5 lines of WriteBeamPlate
    ''' and Write_MB_ProduceA.
    ''' </summary>
    Dim n_fXishu As Single
    ''' <summary>
    ''' Entry point: writes the title, then the whole body from the data file, then a closing pass
    ''' sentence if no check along the way cleared gblnOpt.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        JSS_Title()
        Write_Jing_Book(strPath, strWork)
        ' This class only ever sets gblnOpt to False, so the caller must set it to True before
        ' this call for the pass line to appear after a fully passing report.
        If gblnOpt = True Then
            WriteW("轮扣式模板支撑架计算满足要求！", True, True, True)
        End If
        ' After these two assignments a second WriteJiSuanShu on the same object would find
        ' PowerBmp and ComMB_Fun set to Nothing.
        PowerBmp = Nothing
        ComMB_Fun = Nothing
    End Sub
    ''' <summary>
    ''' Writes the main heading, then the version title string between SetGreen_Color and
    ''' SetDefault, so only that line takes the alternate style.
    ''' </summary>
    Private Sub JSS_Title()
        With frmTestMyControl.MyRechTxt1
            WriteT1("轮扣式楼板模板支撑架计算书", False)
            SetGreen_Color(False)
            WriteS_U_D(strTestVersionBookTitle, True, False)
            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Reads the data file from start to finish in one pass and writes the numbered sections in
    ''' order; strWork locates the data file and strPath locates the BMP folder used by the image
    ''' insertions.
    ''' </summary>
    Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim fid, type, nTP_Zhi As Integer
        Dim strFileName As String
        ' The file name is appended as is, so strWork must already end with a path separator; for
        ' example "work\" gives "work\CAL_XXXX.DAT".
        strFileName = strWork & "CAL_XXXX.DAT"
        ' FreeFile returns an unused file number; every reader below receives this number and they
        ' all move the same read position forward.
        fid = FreeFile()
        ' Opened for sequential input with the default record length (-1); each Input call takes
        ' the next delimited field, so the variable types and read order in every reader must
        ' match the way the file was written.
        FileOpen(fid, strFileName, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        With frmTestMyControl.MyRechTxt1
            ' Must run before any other section, because it loads the factors that the formula
            ' lines of later sections print.
            WriteBasicValue(fid, strPath, strWork)
            SetHead_2(False)
            .InsertLineString("一、模板面板计算", False)
            SetDefault(False)
            WriteSlabPlate(fid, strWork, strPath)
            ' The next flag selects the supporting members: 0 gives wood joists and then a
            ' transverse steel tube (code 10), 1 gives a longitudinal steel tube and then a
            ' transverse one (code 9), and 2 gives wood joists and then a support beam (code 1).
            ' Any other value writes neither section two nor three, and reading continues at the
            ' field after the flag.
            Input(fid, nTP_Zhi)
            If nTP_Zhi = 0 Then '木方承托模板
                SetHead_2(False)
                .InsertLineString("二、支撑次龙骨的计算", False)
                SetDefault(False)
                WriteSlabWood(fid, strWork, strPath)
                SetHead_2(False)
                .InsertLineString("三、横向支撑钢管计算", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(10, fid, strWork, strPath, 1.0, False)
                ' Second flag, only for case 0: the value 1 adds the longitudinal steel tube
                ' calculation (code 11), so the file carries fields for that code only when this
                ' flag is 1.
                Input(fid, type)
                If type = 1 Then
                    SetHead_2(False)
                    .InsertLineString("　　纵向支撑钢管计算", False)
                    SetDefault(False)
                    ComMB_Fun.WriteBookFunction(11, fid, strWork, strPath, 1.0, False)
                End If
            ElseIf nTP_Zhi = 1 Then  '钢梁承托模板
                SetHead_2(False)
                .InsertLineString("二、纵向支撑钢管的计算", False)
                SetDefault(False)
                ' Unlike the wood cases, this branch writes its section two with the local
                ' WriteSlabGang0, which takes its load and moment lines from WriteLianLoad and
                ' WriteLianMQ.
                WriteSlabGang0(fid, strPath)
                SetHead_2(False)
                .InsertLineString("三、横向支撑钢管计算", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(9, fid, strWork, strPath, 1.0, False)
            ElseIf nTP_Zhi = 2 Then '木梁钢托承托模板
                SetHead_2(False)
                .InsertLineString("二、支撑次龙骨的计算", False)
                SetDefault(False)
                WriteSlabWood(fid, strWork, strPath)
                SetHead_2(False)
                .InsertLineString("三、托梁的计算", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(1, fid, strWork, strPath, 1.0, False)
            End If
            ' Heading four is written before the account test, so it appears even when the rest of
            ' the report is left out.
            SetHead_2(False)
            .InsertLineString("四、立杆的稳定性计算荷载标准值", False)
            SetDefault(False)
            ' yFuncTestAccount receives the two trial-account flags combined with Or and the trial
            ' end text; when it returns True, sections four to seven are not written and no
            ' further fields are read before the file is closed.
            If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
                WriteSlabLoad(fid, strPath)
                SetHead_2(False)
                .InsertLineString("五、立杆的稳定性计算", False)
                SetDefault(False)
                WritePoleStability(fid, 1, strPath)
                SetHead_2(False)
                .InsertLineString("六、轮扣式模板支架整体稳定性计算", False)
                SetDefault(False)
                ' When the flag is 1 the overall overturning check is written; for any other value
                ' the fixed sentence says the frame is lower than 8 m so the check is not
                ' required, and no check fields are read.
                Input(fid, type)
                If type = 1 Then
                    WriteFrameStability(fid, 1, strPath)
                Else
                    .InsertLineString("轮扣式模板支架架体高度小于8m，依据规范不需要进行整体抗倾覆验算。", False)
                    .InsertLineString("", False)
                End If

                ' The foundation section, with its own heading seven, is written only when this
                ' last flag is 1.
                Input(fid, type)
                If type = 1 Then
                    SetHead_2(False)
                    .InsertLineString("七、基础承载力计算", False)
                    SetDefault(False)
                    WriteBaseForce(fid, strPath)
                End If
            End If
        End With
        ' Releases the file number; this line is reached only if every read above succeeded.
        FileClose(fid)
    End Sub
    ''' <summary>
    ''' Writes the list of design codes and the input parameters. Several fields are read only to
    ''' keep the read position aligned with the file, and some groups are always read but printed
    ''' only under a flag.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim nKunShu, nPingchu, nDDD As Integer
        Dim fK_b As Single
        Dim nK_b, nK_h, nK_Asj As Integer
        Dim fK_W, fK_Lsj, fK_Esj As Single
        Dim fJZ_VCmz1, fJZ_W, fJZ_Lsj, fJZ_Esj As Single
        Dim fT_f, fV_h, fV_b, fV_Asj, fV_Jsj As Single
        Dim nH_High As Single
        Dim strNote As String = ""
        ' The leading text field is read and dropped; most section writers start this way, while
        ' WriteSlabPlate, WriteBeamPlate, Write_MB_ProduceA, WriteLianLoad and WriteLianMQ do not.
        ' strNote is used again later for the optional note.
        Input(nFileNum, strNote)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            Input(nFileNum, fDeadL_XiShu)
            Input(nFileNum, fLiveL_XiShu)
            ' fSteelT_Strength is filled here and reused by WriteSlabGang0 and WriteSlabGang1 in
            ' their bending pass and fail sentences.
            Input(nFileNum, fSteelT_Strength)
            ' The factors are copied to globals because WriteLianLoad, WritePoleStability and
            ' WriteFrameStability print gfDeadL_XiShu or gfLiveL_XiShu, not the fields.
            gfDeadL_XiShu = fDeadL_XiShu
            gfLiveL_XiShu = fLiveL_XiShu
            SetHead_2(False)
            .InsertLineString("依据规范:", False)
            SetDefault(False)
            .InsertLineString("《建筑施工轮扣式钢管支架安全技术规程》", False)
            .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            ' yGuifan returns the citation text for the given code key, and WriteZWL writes it as
            ' its own line among the fixed citations.
            WriteZWL(yGuifan("GB55023", False), True, False)
            WriteZWL(yGuifan("GB55006", False), True, False)
            WriteZWL(yGuifan("GB55005", False), True, False)
            .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            SetHead_2(False)
            .InsertLineString("计算参数:", False)
            SetDefault(False)
            ' The reduction factor is read after the steel strength and the header lines, but it
            ' is printed on the same line as the strength.
            Input(nFileNum, fT_f)
            ' "###0.0" keeps at least one integer digit and one decimal, so 205 prints as "205.0";
            ' WriteUpNote("2") then raises the 2 of mm².
            .InsertString("轮扣式脚手架钢管强度为" & Format(fSteelT_Strength, "###0.0") & " N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，钢管强度折减系数取" & Format(fT_f, "###0.00") & "。", False)
            .InsertLineString("", False)
            ' Declared Single in spite of its prefix, so a height such as 8.5 keeps its fraction
            ' and prints as "8.5m".
            Input(nFileNum, nH_High)
            .InsertLineString("模板支架搭设高度为" & Format(nH_High, "###0.0") & "m，", False)
            ' nKunShu is read here but used only after the panel values; it decides whether the
            ' wood lines and the extra note are printed.
            Input(nFileNum, nKunShu)
            ' fK_b holds three dimensions in turn: longitudinal pole spacing, transverse spacing
            ' and step. Each is printed before the next read overwrites it.
            Input(nFileNum, fK_b)
            .InsertString("立杆的纵距 b=" & Format(fK_b, "###0.00") & "m，", False)
            Input(nFileNum, fK_b)
            .InsertString("立杆的横距 l=" & Format(fK_b, "###0.00") & "m，", False)
            Input(nFileNum, fK_b)
            .InsertLineString("脚手架步距 h=" & Format(fK_b, "###0.00") & "m。", False)
            ' Four integer fields are read and dropped only to keep the read position aligned.
            Input(nFileNum, nDDD)
            Input(nFileNum, nDDD)
            Input(nFileNum, nDDD)
            Input(nFileNum, nDDD)
            ' The panel values are printed in the order they are read: thickness, shear strength,
            ' bending strength, elastic modulus.
            Input(nFileNum, fJZ_VCmz1)
            Input(nFileNum, fJZ_W)
            Input(nFileNum, fJZ_Lsj)
            Input(nFileNum, fJZ_Esj)
            .InsertString("面板厚度" & Format(fJZ_VCmz1, "###0.00") & "mm，剪切强度", False)
            .InsertString(Format(fJZ_W, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，抗弯强度" & Format(fJZ_Lsj, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，弹性模量" & Format(fJZ_Esj, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            ' The six wood fields are read whatever nKunShu holds, so the file always carries
            ' them, but they are printed only when nKunShu is not 1.
            Input(nFileNum, nK_b)
            Input(nFileNum, nK_h)
            Input(nFileNum, nK_Asj)
            Input(nFileNum, fK_W)
            Input(nFileNum, fK_Lsj)
            Input(nFileNum, fK_Esj)
            If nKunShu <> 1 Then
                ' Integer values pass through "###0.00", so a width of 50 prints as "50.00".
                .InsertString("木方" & Format(nK_b, "###0.00") & "×" & Format(nK_h, "###0.00") & "mm", False)
                .InsertString("，间距" & Format(nK_Asj, "###0.00") & "mm，", False)
                .InsertLineString("", False)
                .InsertString("木方剪切强度", False)
                .InsertString(Format(fK_W, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("，抗弯强度" & Format(fK_Lsj, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("，弹性模量" & Format(fK_Esj, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)
            End If
            ' Only nKunShu = 2 has an extra text field in the file; it is read into strNote and
            ' printed as a sentence.
            If nKunShu = 2 Then
                Input(nFileNum, strNote)
                .InsertString(strNote & "。", False)
                .InsertLineString("", False)
            End If
            ' Four load values; the concrete and steel unit weight takes superscript 3 (kN/m³) and
            ' the other three take superscript 2.
            Input(nFileNum, fV_Asj)
            Input(nFileNum, fV_Jsj)
            Input(nFileNum, fV_h)
            Input(nFileNum, fV_b)
            .InsertString("模板自重" & Format(fV_Asj, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，混凝土钢筋自重" & Format(fV_Jsj, "###0.00") & "kN/m", False)
            WriteUpNote("3", False)
            .InsertLineString("。", False)
            .InsertString("振捣混凝土荷载标准值" & Format(fV_h, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，施工均布荷载标准值" & Format(fV_b, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("。", False)

            ' The foundation flag and its three values are always read; they are printed only when
            ' nPingchu is 1, with the capacity shown as a whole number ("###0", 140 stays "140")
            ' and the area with three decimals.
            Input(nFileNum, nPingchu)
            Input(nFileNum, fV_Asj)
            Input(nFileNum, fV_Jsj)
            Input(nFileNum, fV_h)
            If nPingchu = 1 Then
                .InsertString("地基承载力特征值" & Format(fV_Asj, "###0") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("，基础底面扩展面积" & Format(fV_Jsj, "###0.000") & "m", False)
                WriteUpNote("2", False)
                .InsertString("，地基承载力调整系数" & Format(fV_h, "###0.00") & "。", False)
                .InsertLineString("", False)
            End If

            WriteSpace(32, False)
            ' strPath is joined to "BMP\" without a separator check, so strPath must end with one;
            ' WriteSpace indents the image before it is inserted.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\SlabPK.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("                  图  轮扣式楼板支撑架立面简图", False)
            WriteSpace(32, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\SlabHigh2.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertString("                  图  楼板支撑架立杆稳定性荷载计算单元", False)
            .InsertLineString("", False)

            SetDefault(False)
            ' In the WriteS_U_D family, text between # marks stands where other lines call
            ' WriteUpNote, and text between & marks stands where they call WriteDownNote (compare
            ' "N/mm#2#" with "N/mm" followed by WriteUpNote("2")).
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        End With
    End Sub
    ''' <summary>
    ''' Writes the dead and live axial load on one pole as formulas. Every product and total is read
    ''' from the file and printed, not computed here.
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fZ1, fL1, fGjB1 As Single
        Dim fZ2, fL2, fgl2, fGjB2 As Single
        Dim fZ3, fL3, fgl3, fGjB3, fB3 As Single
        Dim fZ4, fL4, fgl4, fGjB4 As Single

        Dim strNote As String = ""
        ' Leading text field, read and dropped.
        Input(nFileNum, strNote)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
            .InsertLineString("", False)

            SetBlackBold(False)
            .InsertString("1.静荷载标准值包括以下内容：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' Prints N_G1 = fZ1 × fL1 = fGjB1, with the result taken as read; "###0.000" turns
            ' 0.15 and 4 into "0.150×4.000".
            Input(nFileNum, fZ1)
            Input(nFileNum, fL1)
            Input(nFileNum, fGjB1)
            .InsertString("(1)脚手架钢管的自重(kN)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G1", False)
            .InsertString(" = " & Format(fZ1, "###0.000") & "×", False)
            .InsertString(Format(fL1, "###0.000"), False)
            .InsertString("=" & Format(fGjB1, "###0.000") & "kN", False)
            .InsertLineString("", False)

            Input(nFileNum, fZ2)
            Input(nFileNum, fL2)
            Input(nFileNum, fgl2)
            Input(nFileNum, fGjB2)
            .InsertString("(2)模板的自重(kN)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G2", False)
            .InsertString(" = " & Format(fZ2, "###0.000") & "×", False)
            .InsertString(Format(fL2, "###0.000") & "×", False)
            .InsertString(Format(fgl2, "###0.000"), False)
            .InsertString("=" & Format(fGjB2, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' The slab self-weight line has four factors and one result, which means five fields.
            Input(nFileNum, fZ3)
            Input(nFileNum, fL3)
            Input(nFileNum, fgl3)
            Input(nFileNum, fB3)
            Input(nFileNum, fGjB3)
            .InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G3", False)
            .InsertString(" = " & Format(fZ3, "###0.000") & "×", False)
            .InsertString(Format(fL3, "###0.000") & "×", False)
            .InsertString(Format(fgl3, "###0.000") & "×", False)
            .InsertString(Format(fB3, "###0.000"), False)
            .InsertString("=" & Format(fGjB3, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' The dead load total is one field from the file; the three parts above are not added
            ' up here.
            Input(nFileNum, fGjB4)
            .InsertString("经计算得到，静荷载标准值 N", False)
            WriteDownNote("G", False)
            .InsertString(" = (N", False)
            WriteDownNote("G1", False)
            .InsertString("+N", False)
            WriteDownNote("G2", False)
            .InsertString("+N", False)
            WriteDownNote("G3", False)
            .InsertString(") = " & Format(fGjB4, "###0.000") & "kN。", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' fB3 and fGjB4 are reused for the live load because their dead load values have
            ' already been printed.
            Input(nFileNum, fZ4)
            Input(nFileNum, fL4)
            Input(nFileNum, fgl4)
            Input(nFileNum, fB3)
            Input(nFileNum, fGjB4)
            .InsertString("经计算得到，活荷载标准值 N", False)
            WriteDownNote("Q", False)
            .InsertString(" = (" & Format(fZ4, "###0.000") & "+", False)
            .InsertString(Format(fL4, "###0.000") & ")×", False)
            .InsertString(Format(fgl4, "###0.000") & "×", False)
            .InsertString(Format(fB3, "###0.000"), False)
            .InsertString("=" & Format(fGjB4, "###0.000") & "kN", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' Only the factors are filled in; with factors 1.3 and 1.5 the line reads "N = 1.30N_G
            ' + 1.50N_Q", with the subscripts written by WriteDownNote.
            .InsertString("                 N = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "N", False)
            WriteDownNote("G", False)
            .InsertString(" + ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") + "N", False)
            WriteDownNote("Q", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' Writes the beam-bottom wood and support beam calculations for the layout code nTP_Zhi passed
    ''' in; after the leading note, all other fields are read by Write_MB_ProduceA and ComMB_Fun.
    ''' </summary>
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strNote As String = ""
        Input(nFileNum, strNote)
        With frmTestMyControl.MyRechTxt1
            ' The value 7 is tested before the "<= 3 Or = 8" branch. The values 4 and 5 and
            ' anything above 9 match no branch, so only the leading note is consumed.
            If nTP_Zhi = 7 Then '双层木方连续梁木托梁
                SetBlackBold(False)
                .InsertString("（一）梁底木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ' Write_MB_ProduceA reads and prints the load fields that code 3 works from, so it
                ' must come first; code 1 then handles the support beam.
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1.0, False)
                SetBlackBold(False)
                .InsertString("（二）梁底顶托梁计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1.0, False)

            ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then '梁底单层木方
                SetBlackBold(False)
                .InsertString("  梁底木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1.0, False)

            ElseIf nTP_Zhi = 9 Then '梁底双层木方
                SetBlackBold(False)
                .InsertString("（一）上层木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ' The two-layer case prints the loads, then code 3 for the upper layer and code 4
                ' for the lower layer, in that order in the file.
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1.0, False)
                SetBlackBold(False)
                .InsertString("（二）下层木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1.0, False)
            ElseIf nTP_Zhi = 6 Then '木托梁
                SetBlackBold(False)
                .InsertString(" 梁底顶托梁计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, 1.0, False)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Writes the pole stability check twice, first without wind and then with wind. The radius of
    ''' gyration and the net area read in the first part are also used by the second part's lines,
    ''' so the two parts cannot be reordered.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim fMAX_K_YLi As Single
        Dim fSpace_WK3 As Single
        Dim f_fMax_DC1 As Single, f_fMax_DC2 As Single, f_fMax_DC3 As Single, f_fMax_DC4 As Single
        Dim f_f_KHR As Single, f_f_MM As Single
        Dim f_f_BuCh As Single
        Dim nJudge As Integer
        Dim n_fMax_trap As Single
        Dim n_flx As Single, n_fjz As Single
        Dim strNote As String = ""
        Input(nFileNum, strNote)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' The formula image comes before the symbol definitions.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL2.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            ' n_fMax_trap holds three values in turn: the axial force N here, then the section
            ' modulus W, then N again just before the stress line.
            Input(nFileNum, n_fMax_trap)
            .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(n_fMax_trap, "###0.00") & "kN", False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            ' InsertLaDing inserts numbered inline symbols: 5 stands before the stability
            ' coefficient, 6 before the compressive stress, and 7 before the slenderness ratio.
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            ' i is in cm; both slenderness lines multiply it by 10 to get mm.
            Input(nFileNum, n_flx)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(n_flx, "###0.00"), False)
            .InsertLineString("", False)
            ' A is in cm²; both stress lines multiply it by 100 to get mm².
            Input(nFileNum, n_fjz)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(n_fjz, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, n_fMax_trap)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " & Format(n_fMax_trap, "###0.00"), False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            ' f_f_BuCh first holds the design strength [f] and is later overwritten with the
            ' computed stress σ.
            Input(nFileNum, f_f_BuCh)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(f_f_BuCh, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)
            ' l0 = h + 2a appears only as text; the computed l0 is read from the file below.
            .InsertString("参照云南《轮扣式规范》，由公式计算 ", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("立杆计算长度：l", False)
            WriteDownNote("0", False)
            .InsertString(" = h＋2a", False)
            .InsertLineString("", False)
            ' fSpace_WK3 is read and not printed; fMAX_K_YLi holds the extension length a at this
            ' point.
            Input(nFileNum, fSpace_WK3)
            Input(nFileNum, fMAX_K_YLi)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(fMAX_K_YLi, "###0.00") & "m；", False)
            .InsertLineString("", False)
            ' Five fields in this order: N, l0, slenderness, stability coefficient and stress.
            Input(nFileNum, n_fMax_trap)
            Input(nFileNum, f_fMax_DC1)
            Input(nFileNum, f_fMax_DC2)
            Input(nFileNum, f_fMax_DC3)
            Input(nFileNum, f_f_BuCh)
            WriteS_U_D("l&0&=" & Format(f_fMax_DC1, "###0.000") & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            ' l0 is converted from m to mm and i from cm to mm, so l0 = 1.8 and i = 1.6 print as
            ' "=1800/16.0=", followed by the slenderness read from the file.
            WriteS_U_D("=" & Format(f_fMax_DC1 * 1000, "###0") & "/" & Format(n_flx * 10, "###0.0") & "=" & Format(f_fMax_DC2, "###0.000") & ",    ", False, False)

            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & Format(f_fMax_DC3, "###0.000"), False)
            .InsertLineString("", False)

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' N goes from kN to N, so N = 10.5, φ = 0.5 and A = 4.24 print as
            ' "=10500/(0.500×424)=" plus the stress read from the file. CStr leaves the area
            ' product unformatted, so it shows whatever digits the Single product has.
            WriteS_U_D("=" & Format(n_fMax_trap * 1000, "###0") & "/(" & Format(f_fMax_DC3, "###0.000") & "×" &
                        CStr(n_fjz * 100) & ")=" & Format(f_f_BuCh, "###0.000") & "N/mm#2#,", False, False)
            ' The file decides pass (1) or fail; a fail clears gblnOpt, and that removes the
            ' closing pass line in WriteJiSuanShu.
            Input(nFileNum, nJudge)
            If nJudge = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL3.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            .InsertString("依据扣件脚手架规范计算公式5.2.9", False)
            .InsertLineString("", False)
            .InsertString("                 M", False)
            WriteDownNote("W", False)
            ' This formula line prints the global gfLiveL_XiShu copied in WriteBasicValue, while
            ' the N_w line further down prints the field fLiveL_XiShu.
            .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "W", False)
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
            ' The result W_k is read first, then the three factors it is printed as the product
            ' of.
            Input(nFileNum, f_fMax_DC2)
            Input(nFileNum, f_fMax_DC1)
            Input(nFileNum, f_fMax_DC3)
            Input(nFileNum, f_fMax_DC4)
            WriteSpace(16, False)
            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(f_fMax_DC1, "###0.000") & "×", False, False)
            .InsertString(Format(f_fMax_DC3, "###0.000") & "×", False)
            .InsertString(Format(f_fMax_DC4, "###0.000"), False)
            .InsertString("=" & Format(f_fMax_DC2, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' Step h, windward spacing la and the perpendicular spacing lb, printed one per line.
            Input(nFileNum, f_fMax_DC1)
            Input(nFileNum, f_fMax_DC3)
            Input(nFileNum, f_fMax_DC4)
            .InsertString("      h —— 立杆的步距，" & Format(f_fMax_DC1, "###0.00") & "m；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("a", False)
            .InsertString(" —— 立杆迎风面的间距，" & Format(f_fMax_DC3, "###0.00") & "m；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("b", False)
            .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(f_fMax_DC4, "###0.00") & "m；", False)
            .InsertLineString("", False)
            ' The fields are the moment, W_k, la and h; f_fMax_DC4 (h) is printed twice to show
            ' h², so 1.5, 0.3, 1.2 and 1.5 print as "0.9×1.50×1.500×0.300×1.500×1.500/10=" with a
            ' 1.5 live factor.
            Input(nFileNum, f_fMax_DC2)
            Input(nFileNum, f_fMax_DC1)
            Input(nFileNum, f_fMax_DC3)
            Input(nFileNum, f_fMax_DC4)
            .InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" &
                          Format(f_fMax_DC1, "###0.000") & "×", False)
            .InsertString(Format(f_fMax_DC3, "###0.000") & "×", False)
            .InsertString(Format(f_fMax_DC4, "###0.000") & "×", False)
            .InsertString(Format(f_fMax_DC4, "###0.000") & "/10=", False)
            .InsertString(Format(f_fMax_DC2, "###0.000") & "kN.m；", False)
            .InsertLineString("", False)
            .InsertString("      N", False)
            WriteDownNote("w", False)
            .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            .InsertLineString("", False)
            WriteSpace(16, False)

            ' The read order (DC1, DC3, DC4, DC2, result) differs from the print order (DC1, DC3,
            ' DC2, DC4), so this must change together with the file layout.
            Input(nFileNum, f_fMax_DC1)
            Input(nFileNum, f_fMax_DC3)
            Input(nFileNum, f_fMax_DC4)
            Input(nFileNum, f_fMax_DC2)
            Input(nFileNum, f_f_KHR)
            .InsertString("立杆N", False)
            WriteDownNote("w", False)
            .InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(f_fMax_DC1, "###0.000"), False)
            .InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(f_fMax_DC3, "###0.000"), False)
            .InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(f_fMax_DC2, "###0.000"), False)
            .InsertString("/" & Format(f_fMax_DC4, "###0.000"), False)
            .InsertString("=" & Format(f_f_KHR, "###0.000") & "kN", False)
            .InsertLineString("", False)
            ' Second check: fMAX_K_YLi now holds N_w, DC1 holds l0 (printed without Format), DC2
            ' the slenderness, DC3 φ, DC4 the wind moment, f_f_MM the section modulus W and
            ' f_f_BuCh the stress.
            Input(nFileNum, fMAX_K_YLi)
            Input(nFileNum, f_fMax_DC1)
            Input(nFileNum, f_fMax_DC2)
            Input(nFileNum, f_fMax_DC3)
            Input(nFileNum, f_fMax_DC4)
            Input(nFileNum, f_f_MM)
            Input(nFileNum, f_f_BuCh)
            WriteS_U_D("l&0&=" & f_fMax_DC1 & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & Format(f_fMax_DC1 * 1000, "###0") & "/" & Format(n_flx * 10, "###0.0") & "=" & Format(f_fMax_DC2, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & Format(f_fMax_DC3, "###0.000"), False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' The wind moment goes from kN·m to N·mm (×10⁶) and W from cm³ to mm³ (×1000), so
            ' 0.109 and 4.49 print as "+109000/4490=".
            WriteS_U_D("=" & Format(fMAX_K_YLi * 1000, "###0") & "/(" & Format(f_fMax_DC3, "###0.000") & _
                        "×" & CStr(n_fjz * 100) & ")+" & Format(f_fMax_DC4 * 1000 * 1000, "###0") & "/" & Format(f_f_MM * 1000, "###0") & "=" &
                        Format(f_f_BuCh, "###0.000") & "N/mm#2#,", False, False)
            Input(nFileNum, nJudge)
            If nJudge = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)
            SetDefault(False)
            WriteSpace(8, False)
            ' This advisory sentence is printed after both checks, whatever they found.
            .InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' Writes the wood joist section: the leading note, the 16 load fields through WriteLianLoad,
    ''' one point-load line, then code 4 for the joist itself.
    ''' </summary>
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fgl1, fgl2, fgl3 As Single
        Dim strNote As String = ""
        Input(nFileNum, strNote)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("木方按照均布荷载计算。", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            WriteLianLoad(nFileNum, strPath)
            Input(nFileNum, fgl1)
            Input(nFileNum, fgl2)
            Input(nFileNum, fgl3)
            .InsertString("计算单元内的木方集中力为(" & Format(fgl1, "###0.000") & "+", False)
            .InsertString(Format(fgl2, "###0.000") & ")×", False)
            .InsertString(Format(fgl3, "###0.000"), False)
            ' The only result in this class computed on the spot rather than read: (1.2 + 0.5) ×
            ' 0.3 prints "=0.510kN".
            .InsertString("=" & Format((fgl1 + fgl2) * fgl3, "###0.000") & "kN", False)
            .InsertLineString("", False)
        End With
        With frmTestMyControl.MyRechTxt1
            SetBlackBold(False)
            WriteT3("2.木方的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1.0, False)
        End With
    End Sub
    ''' <summary>
    ''' Writes a longitudinal steel tube section with its own load and moment lines, unlike
    ''' WriteSlabGang0, which uses WriteLianLoad and WriteLianMQ; the section properties come from
    ''' ComMB_Fun.WritePlateSect reading the same file.
    ''' </summary>
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fz1, fl1, fgl1, fgjJl1, fmax_trapes, fL_Sj, fE_Sj As Single
        Dim nJudge As Integer
        Dim strNote As String = ""
        Input(nFileNum, strNote)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            ComMB_Fun.WritePlateSect(nFileNum)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_4.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("纵向钢管计算简图", False)
            .InsertLineString("", False)
            WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' Prints q1 = fz1 + fl1 × fgl1 = fgjJl1; the four variables are reused for each load
            ' line that follows, and every result is read from the file.
            Input(nFileNum, fz1)
            Input(nFileNum, fl1)
            Input(nFileNum, fgl1)
            Input(nFileNum, fgjJl1)
            .InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString(" =" & Format(fz1, "###0.000") & "+", False)
            .InsertString(Format(fl1, "###0.000") & "×", False)
            .InsertString(Format(fgl1, "###0.000") & "", False)
            .InsertString("=" & Format(fgjJl1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, fz1)
            Input(nFileNum, fl1)
            Input(nFileNum, fgjJl1)
            .InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("21", False)
            .InsertString(" = " & Format(fz1, "###0.000") & "×", False)
            .InsertString(Format(fl1, "###0.000"), False)
            .InsertString("=" & Format(fgjJl1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("(3)施工荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, fz1)
            Input(nFileNum, fl1)
            Input(nFileNum, fgjJl1)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("22", False)
            .InsertString(" = " & Format(fz1, "###0.000") & "×", False)
            .InsertString(Format(fl1, "###0.000"), False)
            .InsertString("=" & Format(fgjJl1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, fz1)
            Input(nFileNum, fl1)
            Input(nFileNum, fgjJl1)
            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("2", False)
            .InsertString(" = " & Format(fz1, "###0.000") & "+", False)
            .InsertString(Format(fl1, "###0.000"), False)
            .InsertString("=" & Format(fgjJl1, "###0.000") & "kN/m", False)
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
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_3.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            .InsertString("最大支座力计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_5.BMP", 100, 100, True, False)
            SetDefault(False)
            ' Design dead load = dead factor × fz1, and the result fl1 comes from the file.
            Input(nFileNum, fz1)
            Input(nFileNum, fl1)
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fz1, "###0.000") & "=", False)
            .InsertString(Format(fl1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, fz1)
            Input(nFileNum, fl1)
            Input(nFileNum, fmax_trapes)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fz1, "###0.000") & "+", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fl1, "###0.000") & "=", False)
            .InsertString(Format(fmax_trapes, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' q1, q2 and span are read once and shared by the moment line and the support reaction
            ' line; only the reaction result is read again. With q1 = 3.0, q2 = 2.0 and l = 1.2,
            ' (0.10×3.000+0.117×2.000)×1.200² gives 0.769.
            Input(nFileNum, fz1)
            Input(nFileNum, fmax_trapes)
            Input(nFileNum, fl1)
            Input(nFileNum, fgjJl1)
            .InsertString("最大弯矩 M", False)
            WriteDownNote("max", False)
            .InsertString("=(0.10×" & Format(fz1, "###0.000") & "+", False)
            .InsertString("0.117×" & Format(fmax_trapes, "###0.000") & ")×", False)
            .InsertString(Format(fl1, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("=" & Format(fgjJl1, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            Input(nFileNum, fgjJl1)
            .InsertString("最大支座力 N = (1.1×" & Format(fz1, "###0.000"), False)
            ' The reaction line formats q2 and the span with two decimals, while the moment line
            ' above uses three.
            .InsertString("+1.2×" & Format(fmax_trapes, "###0.00"), False)
            .InsertString(")×" & Format(fl1, "###0.00"), False)
            .InsertString("=" & Format(fgjJl1, "###0.000") & "kN", False)
            .InsertLineString("", False)
            ' f = M × 10⁶ / W, which turns kN·m into N·mm over mm³; for example 0.769 and 4490
            ' give about 171.27.
            Input(nFileNum, fz1)
            Input(nFileNum, fl1)
            Input(nFileNum, fgjJl1)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" & Format(fz1, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(fl1, "###0.0"), False)
            .InsertString("=" & Format(fgjJl1, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, nJudge)
            If nJudge = 1 Then
                ' The limit in both the pass and fail sentences is fSteelT_Strength from
                ' WriteBasicValue, printed with one decimal; the pass decision itself comes from
                ' nJudge.
                WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)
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
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_2.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, fz1)
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(fz1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, fz1)
            Input(nFileNum, fl1)
            Input(nFileNum, fmax_trapes)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(fz1, "###0.000") & "+", False)
            .InsertString(Format(fl1, "###0.000") & "=", False)
            .InsertString(Format(fmax_trapes, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' Six fields: q1, q2 and span go into the numerator, and the next two fill the
            ' denominator as 100 × first × 10⁵ × second; the last is the deflection read from the
            ' file.
            Input(nFileNum, fz1)
            Input(nFileNum, fL_Sj)
            Input(nFileNum, fl1)
            Input(nFileNum, fmax_trapes)
            Input(nFileNum, fE_Sj)
            Input(nFileNum, fgjJl1)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(Format(fz1, "###0.000") & "+0.990×", False)
            .InsertString(Format(fL_Sj, "###0.000") & ")×", False)
            .InsertString(Format(fl1, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & Format(fmax_trapes, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fE_Sj, "###0.0") & ")", False)
            .InsertString("=" & Format(fgjJl1, "###0.000") & "mm", False)
            .InsertLineString("", False)
            ' The span read here only appears in the l/150 and 10 mm sentence; the pass decision
            ' again comes from nJudge.
            Input(nFileNum, fz1)
            Input(nFileNum, nJudge)
            If nJudge = 1 Then
                WriteW("纵向钢管的最大挠度小于" & Format(fz1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" & Format(fz1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' Writes the longitudinal steel tube section used when nTP_Zhi is 1: section properties, then
    ''' loads through WriteLianLoad and the moment, shear and reaction lines through WriteLianMQ,
    ''' then the bending and deflection checks in the same form as WriteSlabGang1.
    ''' </summary>
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fz1, fl1, fgl1, fgjJl1, fmax_trapes, fL_Sj, fE_Sj As Single
        Dim nJudge As Integer
        Dim strNote As String = ""
        Input(nFileNum, strNote)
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
            WriteLianMQ(nFileNum, strPath)
            ' Stress line: moment fz1 × 10⁶ / modulus fgl1 = fgjJl1, with all three values from
            ' the file.
            Input(nFileNum, fz1)
            Input(nFileNum, fgl1)
            Input(nFileNum, fgjJl1)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" & Format(fz1, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(fgl1, "###0.0"), False)
            .InsertString("=" & Format(fgjJl1, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, nJudge)
            If nJudge = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            SetDefault(False)
            .InsertLineString("", False)
            WriteT3("3.挠度计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' Same six-field deflection layout as in WriteSlabGang1.
            Input(nFileNum, fz1)
            Input(nFileNum, fL_Sj)
            Input(nFileNum, fl1)
            Input(nFileNum, fmax_trapes)
            Input(nFileNum, fE_Sj)
            Input(nFileNum, fgjJl1)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(Format(fz1, "###0.000") & "+0.990×", False)
            .InsertString(Format(fL_Sj, "###0.000") & ")×", False)
            .InsertString(Format(fl1, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & Format(fmax_trapes, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fE_Sj, "###0.0") & ")", False)
            .InsertString("=" & Format(fgjJl1, "###0.000") & "mm", False)
            .InsertLineString("", False)
            Input(nFileNum, fz1)
            Input(nFileNum, nJudge)
            If nJudge = 1 Then
                WriteW("纵向钢管的最大挠度小于" & Format(fz1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" & Format(fz1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' Writes the panel section; it reads no leading note, and its first field is the support flag.
    ''' </summary>
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fM_W As Single, fM_A As Single, fM_Lsj As Single
        Dim fK_Zhong1 As Single, fK_Zhong2 As Single
        Dim nLjb As Long

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            Input(nFileNum, nLjb)
            ' One flag chooses both the description and the ComMB_Fun code below: 0 gives
            ' three-span continuous and code 7, any other value gives simply supported and code
            ' 18, so the text matches the calculation written.
            If nLjb = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            End If
            .InsertLineString("", False)
            ' Prints q1 = fM_A × fM_Lsj × fM_W + fK_Zhong1 × fM_W, with fM_W repeated in both
            ' terms; for example 25, 0.12, 1 and 0.3 print as "25.000×0.120×1.000+0.300×1.000="
            ' followed by the value read.
            Input(nFileNum, fM_W)
            Input(nFileNum, fM_A)
            Input(nFileNum, fM_Lsj)
            Input(nFileNum, fK_Zhong1)
            Input(nFileNum, fK_Zhong2)
            .InsertString("静荷载标准值 q1 = " & Format(fM_A, "###0.000"), False)
            .InsertString("×" & Format(fM_Lsj, "###0.000"), False)
            .InsertString("×" & Format(fM_W, "###0.000"), False)
            .InsertString("+" & Format(fK_Zhong1, "###0.000"), False)
            .InsertString("×" & Format(fM_W, "###0.000"), False)
            .InsertString("=" & Format(fK_Zhong2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' The live load reuses the same variables: (fM_A + fM_Lsj) × fM_W = fK_Zhong2.
            Input(nFileNum, fM_W)
            Input(nFileNum, fM_A)
            Input(nFileNum, fM_Lsj)
            Input(nFileNum, fK_Zhong2)
            .InsertString("活荷载标准值 q2 = (" & Format(fM_A, "###0.000"), False)
            .InsertString("+" & Format(fM_Lsj, "###0.000"), False)
            .InsertString(")×" & Format(fM_W, "###0.000"), False)
            .InsertString("=" & Format(fK_Zhong2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            If nLjb = 0 Then
                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1.0, False)
            Else
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1.0, False)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Writes the beam-bottom panel; the flag is read before any output. Codes 3 or below, 6 and 8
    ''' give the multi-span form with Write_MB_ProduceA and code 5; 5 gives simply supported with
    ''' code 18; every other value gives three-span with code 7.
    ''' </summary>
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fM_W As Single, fM_A As Single, fM_Lsj As Single
        Dim fK_Zhong1 As Single, fK_Zhong2 As Single
        Dim nLjb As Long
        Input(nFileNum, nLjb)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)

            If nLjb <= 3 Or nLjb = 6 Or nLjb = 8 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
                .InsertLineString("", False)

                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, 1.0, False)
            Else
                If nLjb = 5 Then
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
                Else
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
                End If
                .InsertLineString("", False)
                Input(nFileNum, fM_W)
                Input(nFileNum, fM_A)
                Input(nFileNum, fM_Lsj)
                Input(nFileNum, fK_Zhong1)
                Input(nFileNum, fK_Zhong2)
                ' The importance factor prefix opens a parenthesis for nMark_GuiFan 3 (fixed 0.9)
                ' and 5 (n_fXishu), and the line below closes it under the same two values, so
                ' with 3 the line reads "0.9×(25.000×0.120×1.000+0.300×1.000)=".
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(fM_A, "###0.000"), False)
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString("考虑结构重要系数，静荷载标准值 q1 =" & Format(n_fXishu, "###0.00") & "×(" & Format(fM_A, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " & Format(fM_A, "###0.000"), False)
                End If
                .InsertString("×" & Format(fM_Lsj, "###0.000"), False)
                .InsertString("×" & Format(fM_W, "###0.000"), False)
                .InsertString("+" & Format(fK_Zhong1, "###0.000"), False)
                .InsertString("×" & Format(fM_W, "###0.000"), False)
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" & Format(fK_Zhong2, "###0.000") & "kN/m", False)
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString(")=" & Format(fK_Zhong2, "###0.000") & "kN/m", False)
                Else
                    .InsertString("=" & Format(fK_Zhong2, "###0.000") & "kN/m", False)
                End If
                .InsertLineString("", False)
                Input(nFileNum, fM_W)
                Input(nFileNum, fM_A)
                Input(nFileNum, fM_Lsj)
                Input(nFileNum, fK_Zhong2)
                ' In the live line the "(" opened by the prefix is closed by the ")×" below, so
                ' with 3 it reads "0.9×(3.000+2.000)×1.000"; in the plain form the parenthesis is
                ' opened by the prefix text itself.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(fM_A, "###0.000"), False)
                ElseIf nMark_GuiFan = 5 Then
                    .InsertString("考虑结构重要系数，活荷载标准值 q2 =" & Format(n_fXishu, "###0.00") & "×(" & Format(fM_A, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" & Format(fM_A, "###0.000"), False)
                End If
                .InsertString("+" & Format(fM_Lsj, "###0.000"), False)
                .InsertString(")×" & Format(fM_W, "###0.000"), False)
                .InsertString("=" & Format(fK_Zhong2, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                If nLjb = 5 Then
                    ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1.0, False)
                Else
                    ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1.0, False)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Prints the beam-bottom loads as 19 fields: concrete line load, formwork line load, live
    ''' point load, then the factored distributed and point loads. It reads no leading note, because
    ''' its caller has already consumed one.
    ''' </summary>
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim fZi1, fL1, fgl1, fGdL_Sj, fGj_Sj As Single

        With frmTestMyControl.MyRechTxt1
            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
            .InsertLineString("", False)
            WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)
            Input(nFileNum, fZi1)
            Input(nFileNum, fL1)
            Input(nFileNum, fgl1)
            Input(nFileNum, fGdL_Sj)
            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString(" = " & Format(fZi1, "###0.000") & "×", False)
            .InsertString(Format(fL1, "###0.000") & "×", False)
            .InsertString(Format(fgl1, "###0.000"), False)
            .InsertString("=" & Format(fGdL_Sj, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' Formwork load = fZi1 × fL1 × (2 × fgl1 + fGj_Sj) / fGj_Sj; fGj_Sj appears both
            ' inside the bracket and as the divisor, and the result is read last.
            Input(nFileNum, fZi1)
            Input(nFileNum, fL1)
            Input(nFileNum, fgl1)
            Input(nFileNum, fGj_Sj)
            Input(nFileNum, fGdL_Sj)
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("2", False)
            .InsertString(" = " & Format(fZi1, "###0.000") & "×", False)
            .InsertString(Format(fL1, "###0.000") & "×(2×", False)
            .InsertString(Format(fgl1, "###0.000") & "+", False)
            .InsertString(Format(fGj_Sj, "###0.000") & ")/", False)
            .InsertString(Format(fGj_Sj, "###0.000"), False)
            .InsertString("=" & Format(fGdL_Sj, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, fZi1)
            Input(nFileNum, fL1)
            Input(nFileNum, fgl1)
            Input(nFileNum, fGj_Sj)
            Input(nFileNum, fGdL_Sj)
            .InsertString("经计算得到，活荷载标准值 P", False)
            WriteDownNote("1", False)
            .InsertString(" = (" & Format(fZi1, "###0.000") & "+", False)
            .InsertString(Format(fL1, "###0.000") & ")×", False)
            .InsertString(Format(fgl1, "###0.000") & "×", False)
            .InsertString(Format(fGj_Sj, "###0.000"), False)
            .InsertString("=" & Format(fGdL_Sj, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, fZi1)
            Input(nFileNum, fL1)
            Input(nFileNum, fgl1)
            ' The closing parenthesis after fL1 is added only for nMark_GuiFan 3 or 5, matching
            ' the prefix opened here.
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False)
            ElseIf nMark_GuiFan = 5 Then
                .InsertString("考虑结构重要系数，均布荷载 q =" & Format(n_fXishu, "###0.00") & "×(", False)
            Else
                .InsertString("均布荷载 q = ", False)
            End If
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fZi1, "###0.000") & "+", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            If nMark_GuiFan = 3 Or nMark_GuiFan = 5 Then
                .InsertString(Format(fL1, "###0.000") & ")=", False)
            Else
                .InsertString(Format(fL1, "###0.000") & "=", False)
            End If
            .InsertString(Format(fgl1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' Point load P = live factor × fZi1, and fL1 holds the result.
            Input(nFileNum, fZi1)
            Input(nFileNum, fL1)
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×", False)
            ElseIf nMark_GuiFan = 5 Then
                .InsertString("考虑结构重要系数，集中荷载 P =" & Format(n_fXishu, "###0.00") & "×", False)
            Else
                .InsertString("集中荷载 P = ", False)
            End If
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fZi1, "###0.000") & "=", False)
            .InsertString(Format(fL1, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' Prints slab self-weight, formwork weight, live load and the two factored loads from 16
    ''' fields in a fixed order; it is shared by WriteSlabWood and WriteSlabGang0, so their file
    ''' layouts contain this block unchanged.
    ''' </summary>
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fz1, fl1, fgl1, fLive_Fbld, fgjA As Single
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, fz1)
            Input(nFileNum, fl1)
            Input(nFileNum, fgl1)
            Input(nFileNum, fgjA)
            .InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("11", False)
            .InsertString(" = " & Format(fz1, "###0.000") & "×", False)
            .InsertString(Format(fl1, "###0.000") & "×", False)
            .InsertString(Format(fgl1, "###0.000"), False)
            .InsertString("=" & Format(fgjA, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, fz1)
            Input(nFileNum, fl1)
            Input(nFileNum, fgjA)
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("12", False)
            .InsertString(" = " & Format(fz1, "###0.000") & "×", False)
            .InsertString(Format(fl1, "###0.000"), False)
            .InsertString("=" & Format(fgjA, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            .InsertLineString("", False)
            Input(nFileNum, fz1)
            Input(nFileNum, fl1)
            Input(nFileNum, fLive_Fbld)
            Input(nFileNum, fgjA)
            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("2", False)
            .InsertString(" = (" & Format(fz1, "###0.000") & "+", False)
            .InsertString(Format(fl1, "###0.000") & ")×", False)
            .InsertString(Format(fLive_Fbld, "###0.000"), False)
            .InsertString("=" & Format(fgjA, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, fz1)
            Input(nFileNum, fl1)
            Input(nFileNum, fgl1)
            ' Prints the global factors copied in WriteBasicValue, not the fields.
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fz1, "###0.000") & "+", False)
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fl1, "###0.000") & "=", False)
            .InsertString(Format(fgl1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, fz1)
            Input(nFileNum, fl1)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fz1, "###0.000") & "=", False)
            .InsertString(Format(fl1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' Prints moment, shear and support reaction for a continuous member from nine fields, three
    ''' per line: span, line load, result.
    ''' </summary>
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fz1, fl1, fgl1 As Single
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, fz1)
            Input(nFileNum, fl1)
            Input(nFileNum, fgl1)
            ' The span fz1 is printed twice to show l², so q = 2 and l = 1.2 print as
            ' "0.1×2.00×1.20×1.20=" followed by the moment read from the file.
            .InsertString("最大弯矩 M = 0.1ql", False)
            WriteUpNote("2", False)
            .InsertString("=0.1×" & Format(fl1, "###0.00"), False)
            .InsertString("×" & Format(fz1, "###0.00"), False)
            .InsertString("×" & Format(fz1, "###0.00"), False)
            .InsertString("=" & Format(fgl1, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            Input(nFileNum, fz1)
            Input(nFileNum, fl1)
            Input(nFileNum, fgl1)
            ' The shear and reaction lines print span and load in the opposite order from the
            ' moment line, with fixed coefficients 0.6 and 1.1.
            .InsertString("最大剪力 Q=0.6×", False)
            .InsertString(Format(fz1, "###0.000") & "×", False)
            .InsertString(Format(fl1, "###0.000") & "=", False)
            .InsertString(Format(fgl1, "###0.000") & "kN", False)
            .InsertLineString("", False)
            Input(nFileNum, fz1)
            Input(nFileNum, fl1)
            Input(nFileNum, fgl1)
            .InsertString("最大支座力 N=1.1×", False)
            .InsertString(Format(fz1, "###0.000") & "×", False)
            .InsertString(Format(fl1, "###0.000") & "=", False)
            .InsertString(Format(fgl1, "###0.000") & "kN", False)
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' Writes the overall overturning check: the wind pressure, then the resisting and overturning
    ''' moments, then the verdict flag; nType plays no part in the output.
    ''' </summary>
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim f_BuDa_SLd As Single
        Dim f_BuDa_SJb As Single
        Dim f_BuDa_YXf As Single
        Dim f_BuDa_BCh As Single
        Dim f_BuDa_GJr As Single
        Dim f_BuDa_YaB As Single
        Dim nGai As Integer
        Dim strNote As String = ""
        Input(nFileNum, strNote)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("依据云南省轮扣式规范和混凝土施工规范GB 50666-2011：", False)
            .InsertLineString("轮扣式板模板支架应进行整体抗倾覆验算。", False)
            .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
            WriteS_U_D("        M&T&<M&R&", True, False)
            WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
            WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\2016.12.lun.Stab.bmp", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            ' The wind pressure result is read first and its three factors after it, but the
            ' factors are printed first.
            Input(nFileNum, f_BuDa_GJr)
            Input(nFileNum, f_BuDa_SLd)
            Input(nFileNum, f_BuDa_SJb)
            Input(nFileNum, f_BuDa_YaB)
            .InsertLineString("风荷载产生的倾覆力矩：", False)
            WriteS_U_D("     w&k& = " & Format(f_BuDa_SLd, "###0.000") & "×" & Format(f_BuDa_SJb, "###0.000") & "×" & Format(f_BuDa_YaB, "###0.000") & " = " & Format(f_BuDa_GJr, "###0.000") & "kN/m2", True, False)
            ' Resisting moment printed as 0.9 × (SLd + SJb) × GJr² × YaB = YXf; each variable is
            ' reloaded here, so it holds a different quantity than in the wind line.
            Input(nFileNum, f_BuDa_SLd)
            Input(nFileNum, f_BuDa_SJb)
            Input(nFileNum, f_BuDa_GJr)
            Input(nFileNum, f_BuDa_YaB)
            Input(nFileNum, f_BuDa_YXf)
            WriteS_U_D("抗倾覆力矩 M&R& = 0.9×(" & Format(f_BuDa_SLd, "###0.000") & "+" & Format(f_BuDa_SJb, "###0.000") & ")×" & Format(f_BuDa_GJr, "###0.000") & "#2#×" & _
                        Format(f_BuDa_YaB, "###0.000") & "=" & Format(f_BuDa_YXf, "###0.000") & "kN.m", True, False)
            ' Overturning moment printed as live factor × SJb × SLd² × GJr + 2.6 × (2.0 + YaB) ×
            ' SLd = BCh, with 2.6 and 2.0 as fixed text.
            Input(nFileNum, f_BuDa_SJb)
            Input(nFileNum, f_BuDa_SLd)
            Input(nFileNum, f_BuDa_GJr)
            Input(nFileNum, f_BuDa_YaB)
            Input(nFileNum, f_BuDa_BCh)
            WriteS_U_D("倾覆力矩 M&T& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(f_BuDa_SJb, "###0.000") & "×" & Format(f_BuDa_SLd, "###0.000") & "#2#×" & _
                        Format(f_BuDa_GJr, "###0.000") & "＋2.6×(2.0+" & Format(f_BuDa_YaB, "###0.000") & ")×" & Format(f_BuDa_SLd, "###0.000") & "=" & Format(f_BuDa_BCh, "###0.000") & "kN.m", True, False)

            ' nGai 1 means pass; the two branches call different colour setters, and only the fail
            ' branch adds an advice line and clears gblnOpt; SetDefault then restores the style.
            Input(nFileNum, nGai)
            If nGai = 1 Then
                SetRed_Color(False)
                WriteS_U_D(" 轮扣支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
            Else
                SetGreen_Color(False)
                WriteS_U_D(" 轮扣支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                gblnOpt = False
            End If
            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Writes the foundation bearing check: six values, each read into fK_Asj and printed before
    ''' the next read overwrites it, then a pass flag.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fK_Asj As Single
        Dim nPingchu As Integer
        Dim strNote As String = ""
        Input(nFileNum, strNote)
        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            .InsertLineString("", False)
            .InsertString("                   p ≤ f", False)
            WriteDownNote("g", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, fK_Asj)
            .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False)
            WriteUpNote("2", False)
            ' "p = N/A" is only text; the p value shown is read from the file, not divided here.
            .InsertString(")，p = N/A；p = " & Format(fK_Asj, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, fK_Asj)
            .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(fK_Asj, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, fK_Asj)
            .InsertString("      A", False)
            .InsertString(" —— 基础底面面积 (m", False)
            WriteUpNote("2", False)
            .InsertString(")；A", False)
            .InsertString(" = " & Format(fK_Asj, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fK_Asj)
            .InsertString("     f", False)
            WriteDownNote("g", False)
            .InsertString(" —— 地基承载力设计值 (kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；f", False)
            WriteDownNote("g", False)
            .InsertString(" = " & Format(fK_Asj, "###0.00"), False)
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
            Input(nFileNum, fK_Asj)
            .InsertString("其中  k", False)
            WriteDownNote("c", False)
            .InsertString(" —— 脚手架地基承载力调整系数；k", False)
            WriteDownNote("c", False)
            .InsertString(" = " & Format(fK_Asj, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, fK_Asj)
            .InsertString("     f", False)
            WriteDownNote("gk", False)
            .InsertString(" —— 地基承载力特征值；f", False)
            WriteDownNote("gk", False)
            .InsertString(" = " & Format(fK_Asj, "###0.00"), False)
            .InsertLineString("", False)
            ' nPingchu here is the pass flag of this check, not the print flag with the same name
            ' in WriteBasicValue.
            Input(nFileNum, nPingchu)
            If nPingchu = 1 Then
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
