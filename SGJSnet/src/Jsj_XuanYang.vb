' Builds the calculation report for a corner steel beam of a cantilevered scaffold by reading
' precomputed results, in a fixed order, from a data file in the work folder and writing them as
' formatted text and pictures into the rich-text control on frmTestMyControl. WriteJiSuanShu is
' the entry point: it writes the title, then Write_Jing_Book opens the file and passes the same
' file number to one section writer after another, each consuming the values its text needs. No
' arithmetic here decides pass or fail; each check result is a flag read from the file, and a
' failing flag clears the global gblnOpt, which controls whether the closing conclusion line is
' written. The file layout and the order of Input calls must match value for value, including
' values read only inside branches.
Imports System
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Color

Imports TX.Words
Imports TX.Framework.WindowUI.Forms
Imports TX.UI.CommandParam

Public Class Jsj_XuanYang
    Inherits ClsBK
    ''' <summary>
    ''' Image helper shared by every section writer for pictures and symbol images; WriteJiSuanShu
    ''' sets it to Nothing when it finishes, so a second report from the same instance would find no
    ''' helper.
    ''' </summary>
    Dim PowerBmp As New InsertBmp

    '-----------------------------------------------------
    Sub New()

    End Sub

    ''' <summary>
    ''' Entry point. strPath is the folder holding the BMP subfolder of fixed pictures, strWork the
    ''' folder holding CAL_XXXX.DAT and the generated WMF diagrams; both are joined to file names by
    ''' plain concatenation, so each must end with a path separator.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        ' Two blank lines separate this report from whatever the control already holds.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With

        JSS_Title()


        ' A failed check inside clears gblnOpt; this class never sets it True, so the conclusion
        ' below appears only if the caller set it True beforehand and no check failed.
        Write_Jing_Book(strPath, strWork)
        '输出设计结论
        If gblnOpt = True Then WriteW("悬挑脚手架阳角型钢计算满足要求！", True, True, True)
        '-------------------
        PowerBmp = Nothing

    End Sub
    ''' <summary>
    ''' Writes the report title, then the version title in green, then resets the formatting so
    ''' later text is not green.
    ''' </summary>
    Private Sub JSS_Title()
        WriteT1("悬挑脚手架阳角型钢计算书", False)
        SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False)
        SetDefault(False)
    End Sub
    '进入计算书
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        ' Opens the result file and drives the section writers in file order. The single file
        ' number fs is handed to each writer, which continues reading where the previous one
        ' stopped, so reordering these calls, or adding or dropping an Input in any writer, shifts
        ' every later value.
        Dim fs As Integer
        Dim jy_book As String
        '打开输入文件
        jy_book = strWork & "CAL_XXXX.DAT"
        ' FreeFile picks an unused file number so this reader does not collide with other open
        ' files.
        fs = FreeFile()
        FileOpen(fs, jy_book, OpenMode.Input)

        ' nType_Seng is filled from the file only in the full-report branch below.
        Dim nType_Seng As Integer
        Dim nType_Tiao As Integer

        With frmTestMyControl.MyRechTxt1
            '----------------------------------
            WriteBasicValue(fs, strPath, strWork)

            '------------------------------------
            .SelBold = True
            ' Bold is switched on before each heading and SetDefault after it restores normal text
            ' for the body.
            WriteT2("一、型钢受力计算", False)
            .InsertLineString("", False)
            SetDefault(False)

            ' Section one: loads, the beam's force diagrams and the combined bending and axial
            ' strength check.
            WriteStressForce(fs, nType_Tiao, strWork, strPath)

            '------------------------------------
            .SelBold = True
            WriteT2("二、型钢整体稳定性计算", False)
            SetDefault(False)
            WriteTiaoStablity(fs, strPath)
            '-----------------------------------
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = False Then
                '---------------------------
                .SelBold = True
                ' Sections three and four are written only when yFuncTestAccount returns False;
                ' otherwise the remaining values are left unread and the file is closed right
                ' after.
                Input(fs, nType_Seng)
                ' 0 selects the rope heading and any other value the strut heading; WriteSengGan
                ' reads its own separate type value for the body text.
                If nType_Seng = 0 Then
                    WriteT2("三、拉绳强度计算", False)
                Else
                    WriteT2("三、支杆的强度计算", False)
                End If
                SetDefault(False)
                WriteSengGan(fs, strPath)

                '吊环计算
                WriteDiaoHuanB(fs, strPath)
                '焊缝计算
                WriteHanFeng(fs, strPath)
                '-----------------------------------
                .SelBold = True
                WriteT2("四、型钢与建筑物连接的计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                WriteSlabMaoA(fs, strPath)
            End If

        End With

        ' Closing frees fs for FreeFile to hand out again; it is reached only if every writer
        ' above finished without an error.
        FileClose(fs)
    End Sub
    '输入基本资料
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        ' Writes the code list, the geometry and section properties, and the sketch and diagram
        ' pictures. The first value read is a section tag that is stored in WorkT but not written.
        Dim WorkT As String, WorkD As String
        Dim bk1 As Single, bk2 As Single, bk3 As Single
        Dim nDepN As Integer
        WorkT = "" '计算类型
        WorkD = ""
        Input(nFileNum, WorkT)
        With frmTestMyControl.MyRechTxt1
            SetHead_2(False)
            .InsertLineString("依据规范:", False)
            SetDefault(False)
            .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            ' The three further code references come from yGuifan instead of fixed text.
            WriteZWL(yGuifan("GB55023", False), True, False)
            WriteZWL(yGuifan("GB55006", False), True, False)
            WriteZWL(yGuifan("GB55005", False), True, False)
            '--------------------------------------------------
            SetHead_2(False)

            .InsertLineString("计算参数:", False)
            SetDefault(False)

            .InsertString("水平阳角型钢采用焊接建筑物预埋件连接，计算条件为一端固支的连续梁。", False)
            .InsertLineString("", False)
            ' The same three Single variables are reused for each group of values, so each group's
            ' Input calls precede its text and the previous group's values are gone afterwards.
            Input(nFileNum, bk1)
            Input(nFileNum, bk2)
            .InsertString("脚手架排距为", False)
            ' Format with ###0 rounds to a whole number, so a spacing of 1049.6 prints as 1050mm.
            .InsertString(Format(bk1, "###0") & "mm，", False)
            .InsertString("内侧脚手架距离墙体", False)
            ' Only the raw distance is printed; the 1.414 factor appears in the text and is not
            ' applied here.
            .InsertString(Format(bk2, "###0") & "mm，计算中取其1.414倍为集中力作用点。", False)
            .InsertLineString("", False)
            Input(nFileNum, WorkD)
            Input(nFileNum, bk3)
            .InsertString("型钢采用" & WorkD & "，", False)
            .InsertString("型钢支点距离建筑物角点", False)
            .InsertString(Format(bk3, "###0") & "mm。", False)
            .InsertLineString("", False)
            Input(nFileNum, bk1)
            Input(nFileNum, bk2)
            Input(nFileNum, bk3)
            .InsertString("型钢截面惯性矩I = ", False)
            ' Section properties print with two decimals; the unit's power (4 for I, 3 for W, 2
            ' for A) follows the unit through WriteUpNote.
            .InsertString(Format(bk1, "###0.00") & "cm", False)
            WriteUpNote("4", False)
            .InsertString("，截面抵抗矩W = ", False)
            .InsertString(Format(bk2, "###0.00") & "cm", False)
            WriteUpNote("3", False)
            .InsertString("，截面积A = ", False)
            .InsertString(Format(bk3, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            '----------------------------------------------------------

            .InsertLineString("", False)
            WriteSpace(2, False)

            ' nDepN chooses the right-hand sketch: 0 picks XuanYangL.jpg and any other value
            ' XuanYangZ.jpg; the left sketch is XuanYangF.jpg in both cases.
            Input(nFileNum, nDepN)

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\XuanYangF.jpg", 60, 60, False, False)
            WriteSpace(2, False)
            If nDepN = 0 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\XuanYangL.jpg", 80, 80, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\XuanYangZ.jpg", 80, 80, True, False)
            End If
            SetDefault(False)
            ' The WriteSpace counts place the captions under the pictures; they are fixed counts,
            ' not derived from the picture width.
            WriteSpace(32, False)
            .InsertString("阳角型钢示意图", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' CA_LBEAM.WMF is taken from the work folder, not the BMP folder, so it must exist
            ' there before the report is written.
            PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(32, False)
            .InsertString("阳角型钢计算简图", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

        End With
    End Sub

    '型钢受力计算

    Private Sub WriteStressForce(ByVal nFileNum As Integer, ByVal nType_Tiao As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Writes section one. Every number printed is read from the file; the expressions around
        ' them are text for the reader to check and are not evaluated here. The short-named
        ' variables are reused line after line, so nothing carries over between lines.
        Dim a As Single, b As Single, c As Single, d As Single, e As Single
        Dim WorkT As String
        Dim nType As Integer
        WorkT = ""
        Input(nFileNum, WorkT)
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, a)

            .InsertString("受脚手架作用的联梁传递集中力 P=", False)
            .InsertString(Format(a, "###0.00") & "kN", False)
            .InsertLineString("", False)
            Input(nFileNum, a)
            Input(nFileNum, b)
            ' The expression is text and b comes from the file; with a = 26.10 the printed product
            ' 1.2×26.10×0.0001×7.85×10 is about 0.246, which ###0.00 would show as 0.25.
            .InsertString("水平钢梁自重荷载 q=1.2×", False)
            .InsertString(Format(a, "###0.00") & "×0.0001×7.85×10=", False)
            .InsertString(Format(b, "###0.00") & "kN/m", False)
            .InsertLineString("", False)
            .InsertString("经过连续梁的计算得到", False)
            .InsertLineString("", False)
            WriteSpace(16, False)

            ' The shear, moment and deflection diagrams are read from the work folder in this
            ' order, each indented by WriteSpace(16) and followed by its caption.
            PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("阳角型钢支撑梁剪力图(kN)", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("阳角型钢支撑梁弯矩图(kN.m)", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("阳角型钢支撑梁变形图(mm)", False)
            .InsertLineString("", False)
            '----------------------------------------------------
            Input(nFileNum, a)
            .InsertString("型钢支点的的支撑力为: " & Format(a, "###0.000") & "kN", False)
            .InsertLineString("", False)

            Input(nFileNum, a)
            .InsertString("型钢固接处的支撑力为: " & Format(a, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' e holds the maximum moment here; it is reused below for other results.
            Input(nFileNum, e)
            .InsertString("型钢最大弯矩           M", False)
            WriteDownNote("max", False)
            .InsertString("=" & Format(e, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, c)
            Input(nFileNum, e)
            ' The printed distance reads (a×a+b×b+a×b×1.414+c×c)^(1/2), with a and b each used
            ' twice, so three lengths feed four terms; the result e is the file's value.
            .InsertString("图中距离 |MP|=(" & Format(a, "###0.000"), False)
            .InsertString("×" & Format(a, "###0.000"), False)
            .InsertString("+" & Format(b, "###0.000"), False)
            .InsertString("×" & Format(b, "###0.000"), False)
            .InsertString("+" & Format(a, "###0.000"), False)
            .InsertString("×" & Format(b, "###0.000") & "×1.414", False)
            .InsertString("+" & Format(c, "###0.000"), False)
            .InsertString("×" & Format(c, "###0.000") & ")", False)
            WriteUpNote("1/2", False)
            .InsertString("=" & Format(e, "###0.000") & "m", False)
            .InsertLineString("", False)
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, e)
            ' Angles are printed as stored, with three decimals and no unit sign.
            .InsertString("图中角度 <MPQ=arcsin(" & Format(a, "###0.000"), False)
            .InsertString("/" & Format(b, "###0.000"), False)
            .InsertString(")=" & Format(e, "###0.000"), False)
            .InsertLineString("", False)
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, e)
            .InsertString("图中角度 <OPQ=arctg((0.707×" & Format(a, "###0.000"), False)
            .InsertString(") / (" & Format(b, "###0.000") & "+0.707×" & Format(a, "###0.000"), False)
            .InsertString("))=" & Format(e, "###0.000"), False)
            .InsertLineString("", False)
            '--------------------------------
            Input(nFileNum, nType)
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, e)
            If nType = 0 Then
                .InsertString("每根钢丝绳的拉力 T=", False)
            Else
                .InsertString("每根支撑杆的压力 T=", False)
            End If
            .InsertString(Format(a, "###0.000"), False)
            .InsertString("/2/sin(" & Format(b, "###0.000"), False)
            .InsertString(")=" & Format(e, "###0.000") & "kN", False)
            .InsertLineString("", False)
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, c)
            Input(nFileNum, e)
            ' Printed as N = 2×a×cos b×cos c, where a is the force T and b and c the two angles.
            .InsertString("水平型钢的轴向力 N=2×", False)
            .InsertString(Format(a, "###0.000"), False)
            .InsertString("×cos" & Format(b, "###0.000"), False)
            .InsertString("×cos" & Format(c, "###0.000"), False)
            .InsertString("=" & Format(e, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' The five values follow the printed formula: moment a, section modulus b, axial force
            ' c, area d and combined stress e; the ×10^6 and ×1000 factors are printed to show the
            ' unit change and are not applied here.
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, c)
            Input(nFileNum, d)
            Input(nFileNum, e)
            SetDefault(False)
            .InsertLineString("型钢抗弯计算强度:  ", False)
            .InsertString("    f=M/1.05W+N/A=" & Format(a, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/(1.05×" & Format(b, "###0.0") & ")+", False)
            .InsertString(Format(c, "###0.000") & "×1000", False)
            .InsertString("/" & Format(d, "###0.0"), False)
            .InsertString("=" & Format(e, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' The pass flag comes from the file: 1 passes, any other value fails and clears
            ' gblnOpt; the 215.0 in both messages is fixed text, not compared here.
            Input(nFileNum, nType)
            If nType = 1 Then
                WriteW("型钢计算强度小于215.0N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("型钢计算强度大于215.0N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub

    '拉绳或者支杆
    Private Sub WriteSengGan(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the body of section three. A tag string comes first, then the member type and its
        ' axial force; 0 continues with the rope check, 1 with the strut check, and any other
        ' value writes nothing and reads no further values.
        Dim a As Single
        Dim WorkT As String
        Dim nType As Integer
        WorkT = ""
        Input(nFileNum, WorkT)
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nType)
            Input(nFileNum, a)
            If nType = 0 Then
                .InsertString("钢丝拉绳(斜拉杆)的轴力 R", False)
                .InsertString("=" & Format(a, "###0.000") & "kN", False)
                .InsertLineString("", False)
                WriteSengLa(nFileNum, strPath)
            ElseIf nType = 1 Then
                .InsertString("斜压支杆的轴力 R", False)
                .InsertString("=" & Format(a, "###0.000") & "kN", False)
                .InsertLineString("", False)
                WriteGanYa(nFileNum, strPath)
            End If
        End With
    End Sub


    '拉绳计算 nFileNum:文件 strPath：字符串
    Private Sub WriteSengLa(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Explains the allowable rope force with a formula picture and a symbol legend, then
        ' prints the required breaking force and a message read from the file.
        Dim a As Single, b As Single, c As Single, d As Single
        Dim WorkJ As String

        WorkJ = ""
        With frmTestMyControl.MyRechTxt1
            .InsertString("如果上面采用钢丝绳，钢丝绳的容许拉力按照下式计算：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SENG.bmp", 100, 100, True, False)
            SetDefault(False)
            .InsertString("其中[F", False)
            WriteDownNote("g", False)
            .InsertString("] —— 钢丝绳的容许拉力(kN)；", False)
            .InsertLineString("", False)
            .InsertString("　　 F", False)
            WriteDownNote("g", False)
            .InsertString(" —— 钢丝绳的钢丝破断拉力总和(kN)；", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("　　 计算中可以近似计算F", False)
            WriteDownNote("g", False)
            .InsertString("=0.5d", False)
            WriteUpNote("2", False)
            .InsertString("，d为钢丝绳直径(mm)；", False)
            .InsertLineString("", False)
            .InsertString("　　", False)
            ' InsertLaDing writes the symbol that the legend text after it defines.
            PowerBmp.InsertLaDing(strPath, 1, False)
            '-------------------
            .InsertString(" —— 钢丝绳之间的荷载不均匀系数，对6×19、6×37、6×61钢丝绳分别取0.85、0.82和0.8；", False)
            .InsertLineString("", False)
            .InsertString("     K", False)
            .InsertString(" —— 钢丝绳使用安全系数，取10.0。", False)
            .InsertLineString("", False)
            ' Values are read as a, b, c, d but printed as c×a/d = b, so read order and print
            ' order differ; swapping the reads would put the wrong numbers into the formula.
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, c)
            Input(nFileNum, d)
            .InsertString("选择拉钢丝绳的破断拉力要大于", False)
            .InsertString(Format(c, "###0.000") & "×", False)
            .InsertString(Format(a, "###0.000") & "/", False)
            .InsertString(Format(d, "###0.000") & "=", False)
            .InsertLineString(Format(b, "###0.000") & "kN。", False)
            ' WorkJ is a whole sentence from the calculation, printed in red as read; the
            ' SetDefault after it ends the red text.
            Input(nFileNum, WorkJ)
            SetRed_Color(False)
            .InsertString(WorkJ, False)
            .InsertLineString("", False)

            SetDefault(False)
        End With
    End Sub

    ''' <summary>
    ''' Writes the strut buckling check. The section name comes first, then N, the stability factor,
    ''' radius of gyration, length, area and stress, each printed right after it is read, and
    ''' finally a pass flag where 1 passes and any other value clears gblnOpt.
    ''' </summary>
    Private Sub WriteGanYa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim a As Single
        Dim WorkC As String
        Dim nType As Integer

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            WorkC = ""
            Input(nFileNum, WorkC)
            .InsertString("下面压杆以" & WorkC, False)
            .InsertString("计算，斜压杆的容许压力按照下式计算：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_YA.BMP", 100, 100, True, False)
            SetDefault(False)

            Input(nFileNum, a)
            .InsertString("其中 N —— 受压斜杆的轴心压力设计值，N = ", False)
            .InsertString(Format(a, "###0.00") & "kN；", False)
            .InsertLineString("", False)
            Input(nFileNum, a)
            .InsertString("　　", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压斜杆的稳定系数,由长细比l/i", False)
            .InsertString("查表得到", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & Format(a, "###0.00") & "；", False)
            .InsertLineString("", False)
            Input(nFileNum, a)
            .InsertString("　　 i —— 计算受压斜杆的截面回转半径，i = ", False)
            .InsertString(Format(a, "###0.00") & "cm；", False)
            .InsertLineString("", False)
            Input(nFileNum, a)
            .InsertString("　　 l", False)
            .InsertString(" —— 受最大压力斜杆计算长度，l = ", False)
            .InsertString(Format(a, "###0.00") & "m；", False)
            .InsertLineString("", False)
            Input(nFileNum, a)
            .InsertString("　　 A", False)
            .InsertString(" —— 受压斜杆净截面面积，A =", False)
            .InsertString(Format(a, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, a)
            .InsertString("　　", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 受压斜杆受压强度计算值，经计算得到结果是 ", False)
            .InsertString(Format(a, "###0.00") & " N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' The 205 limit is fixed text; the verdict rests only on the flag read next.
            .InsertString("　　 [f] —— 受压斜杆抗压强度设计值，f = 205N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, nType)
            If nType = 1 Then
                WriteW("受压斜杆的稳定性计算  σ< [f],满足要求!", True, True, False)
            Else
                WriteW("受压斜杆的稳定性计算  σ> [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
        End With
    End Sub

    '楼板锚固
    Private Sub WriteSlabMaoA(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes section four. The first flag picks the weld route: 1 reads nine more values
        ' (minimum area, seven result values, then a pass flag), and any other value prints one
        ' sentence and reads nothing.
        Dim a As Single
        Dim b As Single
        Dim c As Single
        Dim e As Single
        Dim WorkB As Single
        Dim WorkS As Single
        Dim WorkF As Single
        Dim nHanF As Integer

        With frmTestMyControl.MyRechTxt1
            '对接焊缝
            Input(nFileNum, nHanF)
            If nHanF = 1 Then
                .InsertString("水平钢梁与楼板采用对接焊缝，弯矩和剪力共同作用的对接焊缝计算如下：", False)
                .InsertLineString("", False)
                .InsertString("对接焊缝在正应力与剪应力作用计算公式为", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_01.BMP", 100, 100, True, False)
                SetDefault(False)
                '-------------------------------------
                Input(nFileNum, WorkB)
                .InsertString("经过计算得到满足上式的最小对接焊缝面积 A =" & Format(WorkB, "###0") & "mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                ' WorkB is read a second time here; this value replaces the minimum area printed
                ' above and is the area used in the lines below.
                Input(nFileNum, a)
                Input(nFileNum, WorkS)
                Input(nFileNum, WorkB)
                Input(nFileNum, c)
                Input(nFileNum, WorkF)
                Input(nFileNum, b)
                Input(nFileNum, e)
                ' a and WorkS are stored in N and shown divided by 1000, so a = 12500 prints as
                ' 12.500kN, while the stress lines below print the same raw values.
                .InsertString("其中 N —— 对接焊缝轴向力，N=" & Format(a / 1000, "###0.000") & "kN；", False)
                .InsertLineString("", False)
                .InsertString("     F —— 对接焊缝切向力，F=" & Format(WorkS / 1000, "###0.000") & "kN；", False)
                .InsertLineString("", False)
                .InsertString("     A —— 水平钢梁满焊的截面积，A=" & Format(WorkB, "###0") & "mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("     f", False)
                WriteDownNote("t", False)
                .InsertString(" —— 对接焊缝的抗拉或抗压强度，取" & Format(e, "###0.0") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("经过计算得到焊缝正应力强度", False)
                .InsertString(" σ = " & Format(a, "###0.00"), False)
                .InsertString("/" & Format(WorkB, "###0.00"), False)
                .InsertString(" = " & Format(c, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("焊缝剪应力强度              f", False)
                .InsertString(" = " & Format(WorkS, "###0.00"), False)
                .InsertString("/" & Format(WorkB, "###0.00"), False)
                .InsertString(" = " & Format(WorkF, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                ' b is the combined value taken from the file; it is not formed here from c and
                ' WorkF.
                .InsertString("焊缝总强度为               ", False)
                .InsertString(Format(b, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                ' nHanF is reused for the pass flag: 1 passes, any other value clears gblnOpt.
                Input(nFileNum, nHanF)
                If nHanF = 1 Then
                    WriteW("对接焊缝的强度计算满足要求!", True, True, False)
                Else
                    WriteW("对接焊缝的强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
            Else
                .InsertString("水平钢梁与楼板压点的计算应该采用无支点悬臂形式计算结果。", False)
                .InsertLineString("", False)

            End If
        End With
    End Sub

    '吊环计算
    Private Sub WriteDiaoHuanB(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the lifting-ring check for the rope case. The type flag and the force are always
        ' read, but the diameter is read only when nDHS is 0, so the file holds one value fewer
        ' otherwise.
        Dim WorkAF As Single, WorkJD As Single
        Dim nDHS As Integer

        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nDHS)
            Input(nFileNum, WorkAF)

            If nDHS = 0 Then
                .InsertString("钢丝拉绳(斜拉杆)的吊环强度计算公式为", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_LA.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertString("其中 [f] 为吊环抗拉强度，取[f] = 65N/mm", False)
                WriteUpNote("2", False)
                .InsertString("，每个吊环按照两个截面计算；", False)
                .InsertLineString("", False)
                SetRed_Color(False)
                Input(nFileNum, WorkJD)
                .InsertString("所需要的钢丝拉绳(斜拉杆)的吊环最小直径 D=[", False)
                ' The force is shown multiplied by 1000: for WorkAF = 8.5 the line reads
                ' [8500×4/(3.1416×65×2)]^(1/2), which works out to about 9.1; the diameter after
                ' the equals sign is the file's WorkJD rounded to a whole number.
                .InsertString(Format(WorkAF * 1000, "###0") & "×4/(3.1416×65×2)]", False)
                WriteUpNote("1/2", False)
                SetRed_Color(False)
                .InsertString("=" & Format(WorkJD, "###0") & "mm", False)
                .InsertLineString("", False)
                SetDefault(False)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Writes section two, the overall stability of the horizontal beam. After the beam name, a
    ''' type code picks how the stability factor is shown: the formula branch reads five inputs and
    ''' the result, the table branch only the result. A second flag adds the corrected-factor line
    ''' when 1, though its value is read either way; then four values give the stress line and a
    ''' last flag gives pass or fail.
    ''' </summary>
    Private Sub WriteTiaoStablity(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim WorkH As String
        Dim Worka As Single, Workb As Single, Workc As Single, Workd As Single, Worke As Single, Workf As Single
        Dim nType As Integer
        With frmTestMyControl.MyRechTxt1
            WorkH = ""
            Input(nFileNum, WorkH)

            .InsertString("水平型钢采用" & WorkH & ",计算公式如下", False)
            .InsertLineString("", False)
            WriteSpace(16, False)

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE8.BMP", 100, 100, True, False)

            SetDefault(False)

            Input(nFileNum, nType)
            ' A code of 150 or 320 takes this formula branch; 250, or any code from 200 to 299,
            ' takes the table branch.
            If ((nType < 200) Or (nType >= 300)) Then
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，按照下式计算：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)

                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE9.BMP", 100, 100, True, False)

                SetDefault(False)
                '----------------------------------------------------------
                Input(nFileNum, Worka)
                Input(nFileNum, Workb)
                Input(nFileNum, Workc)
                Input(nFileNum, Workd)
                Input(nFileNum, Worke)
                Input(nFileNum, Workf)
                .InsertString("经过计算得到 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("=570×" & Format(Worka, "###0.0"), False)
                .InsertString("×" & Format(Workb, "###0.0") & "×235/", False)
                .InsertString("(" & Format(Workc, "###0.0"), False)
                .InsertString("×" & Format(Workd, "###0.0"), False)
                .InsertString("×" & Format(Worke, "###0.0") & ")=", False)
                .InsertString(Format(Workf, "###0.00"), False)
                .InsertLineString("", False)
            Else
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，查表《钢结构设计标准》(GB50017-2017)附录得到：", False)
                .InsertLineString("", False)
                Input(nFileNum, Workf)

                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("=", False)
                .InsertString(Format(Workf, "###0.00"), False)
                .InsertLineString("", False)
            End If
            '---------------------------------------------
            Input(nFileNum, nType)
            ' Workf is read whatever the flag, keeping the file position aligned, but printed only
            ' when the flag is 1.
            Input(nFileNum, Workf)
            If nType = 1 Then
                .InsertString("由于", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("大于0.6，按照《钢结构设计标准》(GB50017-2017)附录其值", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                WriteUpNote("'", False)
                .InsertString("=1.07-0.282/", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("=" & Format(Workf, "###0.000"), False)
                .InsertLineString("", False)
            End If
            '-----------------------------------------------
            Input(nFileNum, Worka)
            Input(nFileNum, Workb)
            Input(nFileNum, Workc)
            Input(nFileNum, Workf)
            ' The quotient Worka×10^6/(Workb×Workc) is printed as text; Workf, the value after the
            ' equals sign, comes from the file.
            .InsertString("经过计算得到强度 ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=" & Format(Worka, "###0.00"), False)
            .InsertString("×10", False)
            WriteUpNote("6", False)
            .InsertString("/(" & Format(Workb, "###0.000"), False)
            .InsertString("×" & Format(Workc, "###0.00"), False)
            .InsertString(")=" & Format(Workf, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            ' 1 passes; any other value prints the failure line, whose 215 is fixed text, and
            ' clears gblnOpt.
            Input(nFileNum, nType)
            If nType = 1 Then
                WriteW("水平钢梁的稳定性计算  σ< [f],满足要求!", True, True, False)
            Else
                WriteW("水平钢梁的稳定性计算 σ> [f]=215,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)

        End With
    End Sub

    '计算焊缝计算仅仅涉及到斜拉杆
    Private Sub WriteHanFeng(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the weld check for the strut. The type flag and a first WorkB2 are always read;
        ' only when the type is 1 are five more values and a pass flag read, and WorkB2 is then
        ' replaced by its second reading.
        Dim c As Single
        Dim d As Single
        Dim WorkB2 As Single
        Dim WorkS2 As Single
        Dim WorkF As Single
        Dim nType As Integer
        Dim nHanF As Integer

        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nType)
            Input(nFileNum, WorkB2)
            If nType = 1 Then
                .InsertString("斜撑支杆采用焊接方式与墙体预埋件连接，对接焊缝强度计算公式如下", False)
                .InsertLineString("", False)
                WriteSpace(16, False)

                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)

                SetDefault(False)

                Input(nFileNum, WorkB2)
                Input(nFileNum, WorkS2)
                Input(nFileNum, c)
                Input(nFileNum, d)
                Input(nFileNum, WorkF)
                ' WorkB2 is shown divided by 1000 in kN here but raw in the stress line below:
                ' 15000 prints as 15.000kN here and as 15000.00 later.
                .InsertString("其中 N为斜撑支杆的轴向力，N=" & Format(WorkB2 / 1000, "###0.000") & "kN；", False)
                .InsertLineString("", False)
                .InsertString("     l", False)
                WriteDownNote("w", False)
                .InsertString("为斜撑支杆件的周长，取", False)
                .InsertString(Format(WorkS2, "###0.00") & "mm；", False)
                .InsertLineString("", False)
                .InsertString("     t为斜撑支杆的厚度，" & "t=" & Format(c, "###0.00") & "mm；", False)
                .InsertLineString("", False)
                .InsertString("     f", False)
                WriteDownNote("t", False)
                .InsertString("或f", False)
                WriteDownNote("c", False)
                .InsertString("为对接焊缝的抗拉或抗压强度，取" & Format(WorkF, "###0.0") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("经过计算得到焊缝抗拉强度", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                .InsertString(" = " & Format(WorkB2, "###0.00"), False)
                .InsertString("/(" & Format(WorkS2, "###0.00"), False)
                .InsertString("×" & Format(c, "###0.00"), False)
                ' The stress d is read from the file and printed after the text WorkB2/(WorkS2×c);
                ' it is not computed here.
                .InsertString(") = " & Format(d, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)
                Input(nFileNum, nHanF)
                ' 1 passes; any other value clears gblnOpt.
                If nHanF = 1 Then
                    WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                Else
                    WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
            End If

        End With
    End Sub


End Class
