' Reads a calculation record value by value from an open file with Input and turns it into a
' report in the rich text control frmTestMyControl.MyRechTxt1, mixing text, formula bitmaps from
' the BMP folder under strPath, and helper-written notes. These methods do no arithmetic, so every
' result and pass flag comes from the file. The order of the Input calls must match the file
' exactly, because a skipped or extra read shifts every later value. WriteYuMaiMao drives
' MaoBanCalValue, MaoBanLength and YuMaiRein for each embedded part. Each failed check clears the
' shared gblnOpt flag, which nothing here sets back to True.
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Math
Imports GarlaVik
Imports SDFDLL
Imports ZalvaNo.Core.Model
Imports ZalvaNo.Platform.Framework

Partial Public Class Jsj_PanKou_XuanT2021
    Inherits ClsBK

    '按集中荷载作用下简支梁计算水平支撑梁强度
    Private Sub WriteBeamLian(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Locals are reused for several file values, so what each one holds depends on which Input
        ' last filled it.
        Dim OnePoint As Single
        Dim OneZhongLiang As Single
        Dim OneSelf_Q As Single
        Dim OneSelf_QL As Single
        Dim One_R As Single
        Dim OneR As Single
        Dim BiaoZhi As Integer
        Dim JianShu As Integer
        frmTestMyControl.MyRechTxt1.InsertString("按照集中荷载作用下的简支梁计算", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
        ' This P appears only in the opening line, and the next block reads P again, so the file
        ' holds it twice.
        Input(nFileNum, OnePoint)  '输入集中荷载P
        frmTestMyControl.MyRechTxt1.InsertString("集中荷载P传递力，P=" & Format(OnePoint, "###0.00") & "kN", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
        frmTestMyControl.MyRechTxt1.InsertString("计算简图如下", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
        WriteSpace(16)
        ' Each bitmap is indented with WriteSpace(16) and followed by SetDefault(False) before
        ' text resumes.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_BZ3.BMP", 100, 100, True, False)

        SetDefault(False)
        frmTestMyControl.MyRechTxt1.InsertString("支撑按照简支梁的计算公式", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_BZ4.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_BZ5.BMP", 100, 100, True, False)
        SetDefault(False)

        ' These three values form the count line, which prints like "n=6.00/1.50=4". The count is
        ' shown as the file gave it and is not derived from the two values here.
        Input(nFileNum, OnePoint)
        Input(nFileNum, OneZhongLiang)
        Input(nFileNum, JianShu)         '集中荷载P简数
        frmTestMyControl.MyRechTxt1.InsertString("其中 n=" & Format(OnePoint, "###0.00") & "/", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OneZhongLiang, "###0.00") & "=", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(JianShu, "###0"), 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
        frmTestMyControl.MyRechTxt1.InsertString("经过简支梁的计算得到", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
        ' The next record holds the count, P, a second single value, the self-weight value and its
        ' multiplier, then the reaction and the maximum transmitted force, in that order.
        Input(nFileNum, JianShu)         '输入集中荷载P简数
        Input(nFileNum, OnePoint)
        Input(nFileNum, OneZhongLiang)
        Input(nFileNum, OneSelf_Q)
        Input(nFileNum, OneSelf_QL)
        Input(nFileNum, One_R)
        Input(nFileNum, OneR)
        ' The reaction label gets notes A and B through WriteDownNote, then the expression text,
        ' then One_R exactly as read.
        frmTestMyControl.MyRechTxt1.InsertString("支座反力(考虑到支撑的自重) R", 0)
        WriteDownNote("A", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = R", 0)
        WriteDownNote("B", False)
        frmTestMyControl.MyRechTxt1.InsertString("=(" & Format(JianShu, "###0") & "-1)/2×", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OnePoint, "###0.00") & "+", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OnePoint, "###0.00") & "+", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OneSelf_Q, "###0.00") & "×", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OneSelf_QL, "###0.00") & "/2=", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(One_R, "###0.00") & "kN", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
        ' The transmitted force line ends with OneR. The moment block below overwrites OneR, so
        ' the two values are never needed at once.
        frmTestMyControl.MyRechTxt1.InsertString("通过传递到支座的最大力为(考虑到支撑的自重) 2×", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OneZhongLiang, "###0.00") & "+", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OnePoint, "###0.00") & "+", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OneSelf_Q, "###0.00") & "×", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OneSelf_QL, "###0.00") & "=", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OneR, "###0.00") & "kN", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)

        ' BiaoZhi only selects which moment expression is printed; the moment itself is the value
        ' read into OneR.
        Input(nFileNum, BiaoZhi)
        Input(nFileNum, JianShu)       '输入集中荷载P简数
        Input(nFileNum, OnePoint)
        Input(nFileNum, OneZhongLiang)
        Input(nFileNum, OneSelf_Q)
        Input(nFileNum, OneR)          '输入跨中最大弯矩

        frmTestMyControl.MyRechTxt1.InsertString("最大弯矩(考虑到支撑的自重) M", 0)
        WriteDownNote("max", False)
        ' With BiaoZhi=1, JianShu=4, P=2.0 and OneZhongLiang=1.5 this prints "=4/8×2.00×1.50".
        ' With any other BiaoZhi and JianShu=3, it prints "=(3×3-1)/(8×3)×2.00×1.50".
        If BiaoZhi = 1 Then
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(JianShu, "###0") & "/8×", 0)
            frmTestMyControl.MyRechTxt1.InsertString(Format(OnePoint, "###0.00") & "×", 0)
            frmTestMyControl.MyRechTxt1.InsertString(Format(OneZhongLiang, "###0.00"), 0)
        Else
            frmTestMyControl.MyRechTxt1.InsertString("=(" & Format(JianShu, "###0") & "×", 0)
            frmTestMyControl.MyRechTxt1.InsertString(Format(JianShu, "###0") & "-1)/(8×", 0)
            frmTestMyControl.MyRechTxt1.InsertString(Format(JianShu, "###0") & ")×", 0)
            frmTestMyControl.MyRechTxt1.InsertString(Format(OnePoint, "###0.00") & "×", 0)
            frmTestMyControl.MyRechTxt1.InsertString(Format(OneZhongLiang, "###0.00"), 0)
        End If
        ' The self-weight term q×L×L/8 is appended in both branches, followed by the moment in
        ' kN.m.
        frmTestMyControl.MyRechTxt1.InsertString("+" & Format(OneSelf_Q, "###0.00") & "×", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OneZhongLiang, "###0.00") & "×", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OneZhongLiang, "###0.00") & "/8", 0)
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(OneR, "###0.00") & "kN.m", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)

        ' The bending stress record holds the value shown after f =, the divisor, and the
        ' resulting stress.
        Input(nFileNum, OnePoint)
        Input(nFileNum, OneZhongLiang)
        Input(nFileNum, OneR)

        frmTestMyControl.MyRechTxt1.InsertLineString("抗弯计算强度:", 0)

        ' Selections 0, 2 and 3 print the factor gfImp_XiShu before the value. Any other
        ' nMark_GuiFan prints the value alone.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
            frmTestMyControl.MyRechTxt1.InsertString(" f = " & Format(gfImp_XiShu, "###0.0") & "×" & Format(OnePoint, "###0.00") & "×10", 0)
        Else
            frmTestMyControl.MyRechTxt1.InsertString(" f = " & Format(OnePoint, "###0.00") & "×10", 0)
        End If
        ' The exponent after ×10 and the 2 of N/mm go through WriteUpNote instead of being
        ' inserted as plain digits.
        WriteUpNote("6", False)
        frmTestMyControl.MyRechTxt1.InsertString("/" & Format(OneZhongLiang, "###0.0"), 0)
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(OneR, "###0.00") & "N/mm", 0)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)

        ' Pass or fail comes only from this flag. The 215.0 limit exists only in the message text
        ' and is not compared here.
        Input(nFileNum, BiaoZhi)  '满足抗弯强度标志

        If BiaoZhi = 1 Then
            ' WriteW gets True in its first argument and False in its last for a pass, and the
            ' reverse for a failure. The same pattern is used for every check in this document.
            WriteW("水平支撑梁的抗弯计算强度小于215.0N/mm#2#,满足要求!", True, True, False)

        Else
            WriteW("水平支撑梁的抗弯计算强度大于215.0N/mm#2#,不满足要求!建议重新选择梁截面等。", False, True, True)
            ' Once cleared, the global result flag stays False for the rest of the report.
            gblnOpt = False
        End If

        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)

        SetDefault(False)

    End Sub

    '按搭设在楼板的要求计算水平支撑钢管的挠度
    Private Sub WriteNaoDuGang(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Reports the tube deflection, N1 and N2, each followed by a flag where 1 means pass and
        ' any other value means failure.
        Dim OneNdGang As Single
        Dim OneLen As Single
        Dim JianShu As Integer
        Dim bn_qva As Integer

        Input(nFileNum, OneNdGang)              '输入水平支撑钢管挠度
        ' Deflection is shown to three decimals, so 2.3456 becomes "2.346mm".
        frmTestMyControl.MyRechTxt1.InsertString("水平支撑钢管计算最大挠度V=" & Format(OneNdGang, "###0.000") & "mm", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)

        ' OneLen supplies the span shown in the L/150 and 10 mm message. The flag read next
        ' decides which message appears.
        Input(nFileNum, OneLen)
        Input(nFileNum, JianShu)  '水平支撑钢管挠度是否满足
        If JianShu = 1 Then
            WriteW("水平支撑钢管最大挠度小于" & Format(OneLen, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("水平支撑钢管最大挠度大于" & Format(OneLen, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
            gblnOpt = False
        End If

        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)

        SetDefault(False)

        ' OneNdGang is reused here for the axial force N1, and the 8 kN limit appears only in the
        ' message.
        Input(nFileNum, OneNdGang)
        frmTestMyControl.MyRechTxt1.InsertString("立杆与下面支杆通过扣件与水平支撑钢管连接,要验算连接处的扣件抗滑力。", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
        frmTestMyControl.MyRechTxt1.InsertString("立杆传递给水平支撑钢管最大轴向力 N1=" & Format(OneNdGang, "###0.000") & "kN", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
        Input(nFileNum, JianShu)
        If JianShu = 1 Then
            WriteW("立杆传递给水平支撑钢管最大轴向力 N1小于8kN,满足要求!", True, True, False)
        Else
            WriteW("立杆传递给水平支撑钢管最大轴向力 N1大于8kN,不满足要求!", False, True, True)
            gblnOpt = False
        End If

        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
        SetDefault(False)

        ' N2 is read before the bn_qva test, so the file always holds it. Its pass flag is read
        ' only when bn_qva is 0, so for other values the file must omit that flag or later reads
        ' shift.
        Input(nFileNum, bn_qva)
        Input(nFileNum, OneNdGang)
        If bn_qva = 0 Then
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            frmTestMyControl.MyRechTxt1.InsertString("水平支撑钢管下面支点最大支撑力 N2=" & Format(OneNdGang, "###0.000") & "kN", 0)
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            Input(nFileNum, JianShu)
            If JianShu = 1 Then
                WriteW("水平支撑钢管下面支点最大支撑力 N2小于8kN,满足要求!", True, True, False)
            Else
                WriteW("水平支撑钢管下面支点最大支撑力 N2大于8kN,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            SetDefault(False)
        End If
    End Sub

    ''' <summary>
    ''' Writes up to three embedded part sections in a fixed order: the beam end weld (enabled by a
    ''' flag read from the file), the strut lower end (nMDO_Zhi), then the tie upper end (nMUP_La).
    ''' Each enabled section reads the same record layout, so the file must hold sections in this
    ''' same order.
    ''' </summary>
    Private Sub WriteYuMaiMao(ByVal nMUP_La As Integer, ByVal nMDO_Zhi As Integer, ByVal nFileNum As Integer, ByVal strPath As String)
        Dim OneN As Single
        Dim OneV As Single
        Dim OneM As Single
        Dim MaoBan As Integer
        Dim MaoBanNian As Integer
        ' Only 1 enables the beam end section. Any other value skips it, and nothing more is read
        ' for it.
        Input(nFileNum, MaoBan)
        If MaoBan = 1 Then
            SetHead_2(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("悬挑梁端部焊接处预埋件计算", 0)
            SetDefault(False)
            ' Within a section, reads go: parameters via MaoBanCalValue, then N, V and M, then
            ' curing days and the reached strength, then anchorage length and bar layout.
            MaoBanCalValue(nFileNum, strPath)          '预埋件计算中的参数
            Input(nFileNum, OneN)                      '轴压力设计值
            Input(nFileNum, OneV)                      '剪力设计值
            Input(nFileNum, OneM)                      '弯矩设计值

            frmTestMyControl.MyRechTxt1.InsertString("悬挑梁端部焊接处的内力设计值分别为", 0)
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            WriteSpace(12)
            frmTestMyControl.MyRechTxt1.InsertString("轴压力设计值 N=" & Format(OneN, "###0.000") & "kN", 0)
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            WriteSpace(12)
            frmTestMyControl.MyRechTxt1.InsertString("剪力设计值 V=" & Format(OneV, "###0.000") & "kN", 0)
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            WriteSpace(12)
            frmTestMyControl.MyRechTxt1.InsertString("弯矩设计值 M=" & Format(OneM, "###0.000") & "kN.m", 0)
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            Input(nFileNum, MaoBanNian)        '输入楼板养护天数
            ' OneN is reused for the reached concrete strength, replacing the axial force printed
            ' above.
            Input(nFileNum, OneN)
            frmTestMyControl.MyRechTxt1.InsertString("根据楼板混凝土强度和施工温度得到" & Format(MaoBanNian, "###0"), 0)
            frmTestMyControl.MyRechTxt1.InsertString("天后混凝土强度达到 fcm=" & Format(OneN, "###0.000") & "N/mm", 0)
            WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            MaoBanLength(nFileNum, strPath)         ' 在预埋件计算中的最小锚固长度计算
            YuMaiRein(nFileNum, strPath)            ' 在预埋件计算中的钢筋布置
        End If

        ' Same layout as the beam end block; only the heading and the pinned-end wording differ.
        If nMDO_Zhi = 1 Then
            SetHead_2(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("支杆下端处预埋件计算", 0)
            SetDefault(False)
            MaoBanCalValue(nFileNum, strPath)          '预埋件计算中的参数
            Input(nFileNum, OneN)                      '轴压力设计值
            Input(nFileNum, OneV)                      '剪力设计值
            Input(nFileNum, OneM)                      '弯矩设计值
            frmTestMyControl.MyRechTxt1.InsertString("支杆下端按照铰接计算，内力设计值分别为", 0)
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            WriteSpace(12)
            frmTestMyControl.MyRechTxt1.InsertString("轴压力设计值 N=" & Format(OneN, "###0.000") & "kN", 0)
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            WriteSpace(12)
            frmTestMyControl.MyRechTxt1.InsertString("剪力设计值 V=" & Format(OneV, "###0.000") & "kN", 0)
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            WriteSpace(12)
            frmTestMyControl.MyRechTxt1.InsertString("弯矩设计值 M=" & Format(OneM, "###0.000") & "kN.m", 0)
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            Input(nFileNum, MaoBanNian)        '输入楼板养护天数
            Input(nFileNum, OneN)

            frmTestMyControl.MyRechTxt1.InsertString("根据楼板混凝土强度和施工温度得到" & Format(MaoBanNian, "###0"), 0)
            frmTestMyControl.MyRechTxt1.InsertString("天后混凝土强度达到 fcm=" & Format(OneN, "###0.000") & "N/mm", 0)
            WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            ' 在预埋件计算中的最小锚固长度计算
            MaoBanLength(nFileNum, strPath)
            ' 在预埋件计算中的钢筋布置
            YuMaiRein(nFileNum, strPath)
        End If
        ' Same layout again for the tie upper end. It runs after the strut block, matching the
        ' file order.
        If nMUP_La = 1 Then
            SetHead_2(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("拉杆上端处预埋件计算", 0)
            SetDefault(False)
            MaoBanCalValue(nFileNum, strPath)          '预埋件计算中的参数
            Input(nFileNum, OneN)        '轴压力设计值
            Input(nFileNum, OneV)        '剪力设计值
            Input(nFileNum, OneM)        '弯矩设计值
            frmTestMyControl.MyRechTxt1.InsertString("拉杆上端按照铰接计算，内力设计值分别为", 0)
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            WriteSpace(12)
            frmTestMyControl.MyRechTxt1.InsertString("轴压力设计值 N=" & Format(OneN, "###0.000") & "kN", 0)
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            WriteSpace(12)
            frmTestMyControl.MyRechTxt1.InsertString("剪力设计值 V=" & Format(OneV, "###0.000") & "kN", 0)
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            WriteSpace(12)
            frmTestMyControl.MyRechTxt1.InsertString("弯矩设计值 M=" & Format(OneM, "###0.000") & "kN.m", 0)
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
            Input(nFileNum, MaoBanNian)
            Input(nFileNum, OneN)
            frmTestMyControl.MyRechTxt1.InsertString("根据楼板混凝土强度和施工温度得到" & Format(MaoBanNian, "###0"), 0)
            frmTestMyControl.MyRechTxt1.InsertString("天后混凝土强度达到 fcm=" & Format(OneN, "###0.000") & "N/mm", 0)
            WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", 0)

            MaoBanLength(nFileNum, strPath)         ' 在预埋件计算中的最小锚固长度计算
            YuMaiRein(nFileNum, strPath)            ' 在预埋件计算中的钢筋布置
        End If
    End Sub

    ''' <summary>
    ''' Prints part (1) by reading eleven values in fixed order: concrete strength, curing days, bar
    ''' grade code, diameter, three plate sizes, and four layout integers.
    ''' </summary>
    Private Sub MaoBanCalValue(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim OneLen As Single
        Dim OneK As Single
        Dim OneBS As Single
        Dim OneQVA As Single
        Dim nY As Integer
        Dim nC As Integer
        Dim nJian As Integer
        Dim OneCeng As Integer
        Dim NianTian As Integer
        Dim nJianJu As Integer
        Dim nJuLi As Integer
        frmTestMyControl.MyRechTxt1.InsertString("(1) 预埋件计算参数", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)

        Input(nFileNum, OneQVA)    '混凝土轴心抗压强度设计值 N/mm#2#
        frmTestMyControl.MyRechTxt1.InsertString("混凝土轴心抗压强度设计值" & Format(OneQVA, "###0.0") & "N/mm", 0)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
        Input(nFileNum, NianTian)    '混凝土养护天数
        frmTestMyControl.MyRechTxt1.InsertString("混凝土养护天数值" & Format(NianTian, "###0") & "天", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)

        Input(nFileNum, nC)
        Input(nFileNum, nY)
        ' nC 0 prints the grade II phrase and 1 the grade III phrase. Any other value prints no
        ' grade phrase, but the diameter read before the branch is still shown.
        If nC = 0 Then ' 二级钢筋 
            frmTestMyControl.MyRechTxt1.InsertString("预埋件钢筋选用二级钢筋，", 0)
        ElseIf nC = 1 Then   ' 三级钢筋
            frmTestMyControl.MyRechTxt1.InsertString("预埋件钢筋选用三级钢筋，", 0)
        End If
        frmTestMyControl.MyRechTxt1.InsertString("钢筋直径" & Format(nY, "###0") & "mm", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)

        Input(nFileNum, OneBS)    '宽度尺寸
        Input(nFileNum, OneLen)    '长度尺寸
        Input(nFileNum, OneK)    '厚度尺寸
        ' Width and length print as whole mm and thickness to one decimal, so 200, 300 and 10
        ' become "200mm×300mm×10.0mm".
        frmTestMyControl.MyRechTxt1.InsertString("预埋件锚固板的尺寸为" & Format(OneBS, "###0") & "mm×", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OneLen, "###0") & "mm×", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OneK, "###0.0") & "mm", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)

        Input(nFileNum, nJian)    '预埋件锚固钢筋的布置
        Input(nFileNum, nJianJu)    '间距
        Input(nFileNum, OneCeng)    '层数
        Input(nFileNum, nJuLi)    '距离
        ' The four integers print in read order, giving text like "2排间距100mm×3层间距150mm".
        frmTestMyControl.MyRechTxt1.InsertString("预埋件锚固钢筋的布置为" & Format(nJian, "###0") & "排间距", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(nJianJu, "###0") & "mm×", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OneCeng, "###0") & "层间距", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(nJuLi, "###0") & "mm", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)

    End Sub

    ''' <summary>
    ''' Prints part (2): the formula bitmap, then fy, fc, d and the factor a, then the length read
    ''' from the file. The closing expression a×fy×d/fc reuses those same values.
    ''' </summary>
    Private Sub MaoBanLength(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim OneQva As Single
        Dim OneFc As Single
        Dim OneQv As Single
        Dim OneLen As Single
        Dim one_lao As Single

        frmTestMyControl.MyRechTxt1.InsertString("(2) 最小锚固长度计算", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
        frmTestMyControl.MyRechTxt1.InsertString("最小锚固长度计算公式如下", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "SH_Mao_L.BMP", 100, 100, True, False)
        SetDefault(False)

        '抗拉强度设计值 N/mm#2#
        Input(nFileNum, OneQva)
        ' fy prints to one decimal, fc to three, and d as an integer. Full-width spaces align the
        ' following definition lines under this one.
        frmTestMyControl.MyRechTxt1.InsertString("其中 fy —— 锚固钢筋抗拉强度设计值，fy=", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OneQva, "###0.0") & "N/mm", 0)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString("；", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)

        '抗压强度设计值 N/mm#2#
        Input(nFileNum, OneFc)
        frmTestMyControl.MyRechTxt1.InsertString("　　 fc —— 混凝土轴心抗压强度设计值，fc=", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OneFc, "###0.000") & "N/mm", 0)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString("；", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)

        Input(nFileNum, OneQv)
        frmTestMyControl.MyRechTxt1.InsertString("　　 d —— 锚固钢筋的直径，d=", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OneQv, "###0") & "mm；", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)

        ' OneLen holds the shape factor a here, not a length.
        Input(nFileNum, OneLen)
        frmTestMyControl.MyRechTxt1.InsertString("　　 a —— 锚固钢筋的外形系数，取a=", 0)
        frmTestMyControl.MyRechTxt1.InsertString(Format(OneLen, "###0.00") & "；", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)

        Input(nFileNum, one_lao)
        frmTestMyControl.MyRechTxt1.InsertString("经过计算得到最小锚固长度l", 0)
        WriteDownNote("a", False)
        ' With a=0.14, fy=300.0, d=12 and fc=14.3 this prints "=0.14×300.0×12/14.300", then the
        ' file's length to three decimals.
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(OneLen, "###0.00"), 0)
        frmTestMyControl.MyRechTxt1.InsertString("×" & Format(OneQva, "###0.0"), 0)
        frmTestMyControl.MyRechTxt1.InsertString("×" & Format(OneQv, "###0"), 0)
        frmTestMyControl.MyRechTxt1.InsertString("/" & Format(OneFc, "###0.000"), 0)
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(one_lao, "###0.000") & "mm", 0)
        frmTestMyControl.MyRechTxt1.InsertLineString("", 0)
    End Sub

End Class
