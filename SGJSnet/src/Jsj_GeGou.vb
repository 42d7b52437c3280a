' Writes the calculation report for a free-standing lattice steel hoist frame into the shared
' rich-text control on frmTestMyControl. Every number comes from a precomputed data file, and this
' code adds the text, formula pictures and symbols around it. WriteJiSuanShu is the entry point.
' It writes the title, then Write_Jing_Book opens the data file and passes one file number to the
' section writers in a fixed order, and each writer takes its values with sequential Input calls.
' Nothing in the file is labelled, so the read order in these methods must match the order in
' which the file was written. The global gblnOpt is cleared when a strength check fails, and the
' closing verdict is printed only if it is still True.
Imports GarlaVik.SGJSnet.Utility

''' <summary>
''' 格构式型钢井架 自由式
''' </summary>
''' <remarks></remarks>
Public Class Jsj_GeGou
    Inherits ClsBK
    ''' <summary>
    ''' Image helper used by every section writer to insert formula pictures and the symbols drawn
    ''' by InsertLaDing. Only the field initializer creates it, and WriteJiSuanShu releases it at
    ''' the end.
    ''' </summary>
    Dim PowerBmp As New InsertBmp

    ''' <summary>
    ''' 功能:格构式型钢井架自由式 计算书
    ''' </summary>
    ''' <param name="strPath"></param>
    ''' <param name="strWork"></param>
    ''' <remarks></remarks>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        ' Two empty lines separate this report from anything already in the control.
        Call frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Call frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        Call JSS_Title()

        Call Write_Jing_Book(strPath, strWork)

        ' gblnOpt is never set to True in this class. It is only cleared by failed strength checks
        ' in WriteSection, so the verdict depends on the value it held before this call. When the
        ' test-account branch skips WriteSection, nothing here can clear it.
        If gblnOpt = True Then
            Call WriteW("格构式型钢井架计算满足要求！", True, True, True)
        End If

        ' Releases the image helper. PowerBmp is assigned only by its field initializer, so after
        ' this line the instance has no helper left for further picture inserts.
        PowerBmp = Nothing
    End Sub

    ''' <summary>
    ''' 打印报告的开始
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub JSS_Title()
        ' Writes the main heading, then strTestVersionBookTitle in green. Formatting is reset
        ' afterwards so the body text does not inherit the colour.
        Call WriteT1("格构式型钢井架计算书", False)
        Call SetGreen_Color(False)
        Call WriteS_U_D(strTestVersionBookTitle, True, False)
        Call SetDefault(False)
    End Sub

    ''' <summary>
    ''' 功能:输出计算结果
    ''' </summary>
    ''' <param name="strPath">图片位置</param>
    ''' <param name="strWork">工作目录</param>
    ''' <remarks></remarks>
    Public Sub Write_Jing_Book(ByVal strPath As String, _
                       ByVal strWork As String)
        ' strWork is joined without a separator, so it must already end with one. For example, a
        ' work folder given as D:\Calc\ yields D:\Calc\CAL_XXXX.DAT.
        Dim strFile As String = strWork & "CAL_XXXX.DAT"
        ' FreeFile supplies an unused file number. Every section writer receives this same number,
        ' so each one continues reading where the previous writer stopped.
        Dim nFileNum As Integer = FreeFile()
        ' Opens the file for sequential input. If the file does not exist, an exception is raised
        ' here, before any of the report body is written.
        FileOpen(nFileNum, strFile, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        With frmTestMyControl.MyRechTxt1

            Call .InsertLineString("", False)

            ' The list of cited standards is fixed text, written before anything is read from the
            ' file.
            Call .InsertLineString("依据规范：", False)
            Call .InsertLineString(" 《龙门架及井架物料提升机安全技术规范》JGJ 88-2010", False)
            Call .InsertLineString(" 《钢结构设计标准》GB50017-2017", False)
            Call .InsertLineString(" 《一般用途钢丝绳》GB/T 20118-2006", False)
            Call .InsertLineString(" 建筑施工计算手册(江正荣版)", False)

            ' Each section follows the same pattern: heading style, heading text, default style,
            ' then the writer that reads that section's share of the data file.
            Call SetHead_2(False)
            Call .InsertLineString("一、荷载计算:", False)

            Call SetDefault(False)
            Call WriteLoadValue(nFileNum, strPath)

            Call SetHead_2(False)
            Call .InsertLineString("二、井架内力计算:", False)

            Call SetDefault(False)
            Call WriteForceValue(nFileNum, strWork, strPath)

            Call SetHead_2(False)
            Call .InsertLineString("三、整体稳定性计算:", False)

            Call SetDefault(False)
            ' If the account check returns True, only the heading of section three is written.
            ' Sections three and four are skipped and the rest of the data file is never read. The
            ' two account flags are combined with Or, so either kind of test account triggers the
            ' skip.
            If yFuncTestAccount((MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount), strTestVersionBookEnd) = True Then
                '已测试版
            Else
                ' WriteSection must run before WriteSengLa because the guy-rope values come after
                ' the stability values in the file.
                Call WriteSection(nFileNum, strWork, strPath)

                Call SetHead_2(False)
                Call .InsertLineString("四、缆风绳受力计算:", False)

                Call SetDefault(False)
                ' This is the last reader. Any values left after it are ignored, because the file
                ' is closed next.
                Call WriteSengLa(nFileNum, strPath)
            End If
        End With

        ' The file is closed on both branches of the account check. If a read above throws,
        ' execution never reaches this line and the file number stays open.
        FileClose(nFileNum)
    End Sub

    ''' <summary>
    ''' 功能:输出井架所承受的荷载值 WriteLoadValue
    ''' </summary>
    ''' <param name="nFileNum">荷载数据所在的文件号</param>
    ''' <param name="strPath">图片位置</param>
    ''' <remarks></remarks>
    Private Sub WriteLoadValue(ByVal nFileNum As Integer, _
                      ByVal strPath As String)

        ' Variables are reused for unrelated quantities as reading goes on: G holds six different
        ' values and S four. Each value is printed right after it is read and is not used again.
        Dim K As Single, Q As Single, q1 As Single, S As Single
        Dim f As Single

        ' fIy1max is only ever used to hold the wind load read for item 4.
        Dim G As Single, fIy1max As Single
        Dim nLevel As Integer
        Dim i As Integer
        Dim str1 As String = ""

        '1-开始说明书
        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("", False)
            Call .InsertString("井架所受到的荷载主要包括以下几项：", False)

            Call .InsertLineString("", False)
            Call .InsertString("1.起吊物和吊盘重力（包括索具等）G", False)
            Call .InsertLineString("", False)

            ' WriteSpace indents the picture. SetDefault after each insert restores normal text
            ' formatting for the legend that follows.
            Call WriteSpace(16, False)
            '插入图片1
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\GEGOU_0.BMP", 100.0, 100.0, True, False)

            Call SetDefault(False)

            ' Item 1 reads K, Q and q in that order, then the computed G. Format with ###0.00
            ' always shows two decimals: 1.2 prints as 1.20 and 12.346 as 12.35.
            Input(nFileNum, K)
            Call .InsertString("其中 K —— 动力系数，K=" & Format(K, "###0.00") & "；", False)
            Call .InsertLineString("", False)

            Input(nFileNum, Q)
            Call .InsertString("     Q —— 起吊物体重力，Q=" & Format(Q, "###0.00") & "kN；", False)
            Call .InsertLineString("", False)

            Input(nFileNum, q1)
            Call .InsertString("     q —— 吊盘（包括索具等）自重力，q=" & Format(q1, "###0.00") & "kN。", False)
            Call .InsertLineString("", False)

            ' G is the result of the formula in the GEGOU_0 picture. It is taken from the file,
            ' not recomputed from K, Q and q.
            Call Input(nFileNum, G)
            Call .InsertString("经过计算得到 G=" & Format(G, "###0.00") & "kN。", False)
            Call .InsertLineString("", False)

            Call .InsertLineString("", False)
            Call .InsertString("2.提升重物的滑轮组引起的缆风绳拉力S", False)
            Call .InsertLineString("", False)

            Call WriteSpace(16, False)
            '插入图片2
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\GEGOU_1.BMP", 100.0, 100.0, True, False)

            Call SetDefault(False)

            ' Item 2 reads the coefficient f, shown with subscript 0, and then the precomputed
            ' rope pull S.
            Call Input(nFileNum, f)
            Call .InsertString("其中 f", False)
            Call WriteDownNote(0, False)
            Call .InsertString(" —— 引出绳拉力计算系数，取" & Format(f, "###0.00") & "。", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, S)
            Call .InsertString("经过计算得到 S=" & Format(S, "###0.00") & "kN。", False)
            Call .InsertLineString("", False)

            Call .InsertLineString("", False)
            ' G is reused here for the frame's self-weight per metre.
            Call Input(nFileNum, G)
            Call .InsertString("3.井架自重力为" & Format(G, "###0.00") & "kN/m", False)
            Call .InsertLineString("", False)

            Call .InsertLineString("", False)
            Call Input(nFileNum, fIy1max)
            ' The wind load is the only value in this section printed with three decimals; 0.1234
            ' prints as 0.123.
            Call .InsertString("4.风荷载为 Qw = " & Format(fIy1max, "###0.000") & "kN/m", False)
            Call .InsertLineString("", False)

            Call .InsertLineString("", False)
            Call .InsertString("5.摇臂杆端点A各杆件的内力", False)
            Call .InsertLineString("", False)

            ' Item 5 reads six values in a row: the arm's lifting load, then K, Q and S for the
            ' line S1 = K × Q = S, then the two given values used in the force balance at point A.
            Input(nFileNum, G)
            Call .InsertString("摇臂杆的起重荷载为 Q", False)
            Call WriteDownNote(2, False)
            Call .InsertString("=" & Format(G, "###0.00") & "kN", False)
            Call .InsertLineString("", False)

            ' The product is displayed, not computed. Whatever S the file holds is printed after
            ' the equals sign, even if it differs from K × Q.
            Input(nFileNum, K)
            Input(nFileNum, Q)
            Input(nFileNum, S)

            Call .InsertString("则起重滑轮组引出的索拉力S", False)
            Call WriteDownNote(1, False)
            Call .InsertString("=" & Format(K, "###0.00") & "×", False)
            Call .InsertString(Format(Q, "###0.00") & "=" & Format(S, "###0.00") & "kN", False)
            Call .InsertLineString("", False)

            Call .InsertString("A点三向力平衡公式", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\GEGOU_2.BMP", 100.0, 100.0, True, False)
            Call SetDefault(False)

            ' S and Q are reused for the two given values of the A-point balance. Each is printed
            ' next to a symbol drawn by InsertLaDing with index 1 or 2.
            Call Input(nFileNum, S)
            Call Input(nFileNum, Q)
            Call .InsertString("根据已知条件", False)
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            Call .InsertString("=" & Format(S, "###0.00") & "，", False)
            Call PowerBmp.InsertLaDing(strPath, 2, False)
            Call .InsertString("=" & Format(Q, "###0.00") & "。", False)
            Call .InsertLineString("", False)

            ' N and then T1 are read into G one after the other. The first value is printed before
            ' the second read overwrites it.
            Input(nFileNum, G)
            Call .InsertString("其中 N —— 摇臂杆的A端点轴力，经计算得到为" & Format(G, "###0.00") & "kN；", False)
            Call .InsertLineString("", False)

            Input(nFileNum, G)
            Call .InsertString("     T", False)
            Call WriteDownNote(1, False)
            Call .InsertString(" —— 变幅滑轮组缆风绳的张力，经计算得到为" & Format(G, "###0.00") & "kN。", False)
            Call .InsertLineString("", False)

            Call .InsertLineString("", False)
            Call .InsertString("6.每根缆风绳的自重力", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\GEGOU_3.BMP", 100.0, 100.0, True, False)
            Call SetDefault(False)

            Call .InsertString("其中 Ts", False)
            Call .InsertString(" —— 每根缆风绳自重力产生的张力(kN)；", False)
            Call .InsertLineString("", False)

            ' The rope weight of 0.008 kN/m and the sag w = l/300 are fixed text, not values from
            ' the file.
            Call .InsertString("     q —— 缆风绳单位长度自重力，取0.008kN/m；", False)
            Call .InsertLineString("", False)

            Call .InsertString("     l —— 每根缆风绳长度，H/cos", False)
            Call PowerBmp.InsertLaDing(strPath, 4, False)
            Call .InsertString("确定(m)；", False)
            Call .InsertLineString("", False)

            Call .InsertString("     H —— 缆风绳所在位置的相对地面高度(m)；", False)
            Call .InsertLineString("", False)

            Call .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 4, False)
            Call .InsertString(" —— 缆风绳与井架的夹角；", False)
            Call .InsertLineString("", False)

            Call .InsertString("     w —— 缆风绳自重产生的挠度(m)，取w=l/300。", False)
            Call .InsertLineString("", False)
            ' nLevel is the number of guy-rope levels, followed by that many (H, Ts) pairs listed
            ' top to bottom. A count of zero or less writes the sentence with no rows and reads no
            ' pairs. For i = 2, the row reads H with subscript 2 = height m —— Ts with subscript 2
            ' = tension kN.
            Input(nFileNum, nLevel)
            Call .InsertString("经过计算得到由上到下各缆风绳的自重力分别为", False)
            Call .InsertLineString("", False)
            For i = 1 To nLevel
                Input(nFileNum, S)
                Input(nFileNum, G)
                Call WriteSpace(12, False)
                Call .InsertString("H", False)
                ' Format(i, "###0") turns the level number into subscript text, so 3 becomes "3".
                Call WriteDownNote(Format(i, "###0"), False)
                Call .InsertString("=" & Format(S, "###0.00") & "m —— Ts", False)
                Call WriteDownNote(Format(i, "###0"), False)
                Call .InsertString("=" & Format(G, "###0.00") & "kN；", False)
                Call .InsertLineString("", False)
            Next

            ' The elevation sketch closes the load section. It is a fixed picture and is not drawn
            ' from the data.
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\GEGOU_T1.BMP", 100.0, 100.0, True, False)
            Call SetDefault(False)
            Call WriteSpace(32, False)
            Call .InsertString("格构式型钢井架立面示意图", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

        End With
    End Sub

    ''' <summary>
    ''' 功能:输出井架内力的计算值，包含内力
    ''' </summary>
    ''' <param name="nFileNum">内力数据所在的文件号</param>
    ''' <param name="strWork">工作目录</param>
    ''' <remarks></remarks>
    Private Sub WriteForceValue(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' The variable names only fit their first use. N1b, T1, W, SH and B are refilled with
        ' different terms for each level, and again for the arm pivot.
        Dim N1b As Single, T1 As Single, W As Single, SH As Single
        Dim B As Single, sinB As Single, cosB As Single
        Dim FCH As Integer, T2 As Single, N0 As Single

        Dim M1b As Single, sy As Single
        Dim nLevel As Integer
        Dim i As Integer, j As Integer
        With frmTestMyControl.MyRechTxt1

            Call .InsertLineString("", False)
            Call .InsertString("1. 各缆风绳与型钢井架连接点截面的轴向力计算：", False)
            Call .InsertLineString("", False)
            ' Gives the outer count of guy-rope levels. Each level then supplies, in order: its
            ' height, five terms of the axial-force expression, a sine pair, the flag FCH, three
            ' more terms, a count of extra terms, those terms, and the total.
            Call Input(nFileNum, nLevel)
            Call .InsertString("经过计算得到由上到下各缆风绳与井架接点处截面的轴向力分别为", False)
            Call .InsertLineString("", False)
            ' VB evaluates the For limit once on entry. Reusing nLevel below as the inner count
            ' therefore does not change how many levels this loop runs.
            For i = 1 To nLevel
                Call Input(nFileNum, N1b)
                Call .InsertString("第" & Format(i, "###0") & "道H", False)
                Call WriteDownNote(Format(i, "###0"), False)
                Call .InsertString("=" & Format(N1b, "###0.00") & "m", False)
                Call .InsertLineString("", False)

                ' The first row for each level is shown as N_i = a + b + c×(d − e) + …, using the
                ' five values read here in order.
                Call Input(nFileNum, N1b)
                Call Input(nFileNum, T1)
                Call Input(nFileNum, W)
                Call Input(nFileNum, SH)
                Call Input(nFileNum, B)
                Call WriteSpace(12, False)
                Call .InsertString("N", False)
                Call WriteDownNote(Format(i, "###0"), False)
                Call .InsertString("=" & Format(N1b, "###0.00") & "+", False)
                Call .InsertString(Format(T1, "###0.00") & "+", False)
                Call .InsertString(Format(W, "###0.00") & "×(", False)
                Call .InsertString(Format(SH, "###0.00") & "-", False)
                Call .InsertString(Format(B, "###0.00") & ")+", False)
                ' sinB is printed as a factor and cosB as the value after "sin", giving a term
                ' such as 0.50×sin30.00.
                Call Input(nFileNum, sinB)
                Call Input(nFileNum, cosB)
                Call .InsertString(Format(sinB, "###0.00") & "×sin", False)
                Call .InsertString(Format(cosB, "###0.00"), False)
                ' FCH, T2, N0 and B are always read, so the file position stays aligned for the
                ' next value. FCH = 1 only decides whether the +(T2 − N0)×sin B term is printed.
                ' With FCH = 0, the same four values are consumed and nothing is shown.
                Call Input(nFileNum, FCH)
                Call Input(nFileNum, T2)
                Call Input(nFileNum, N0)
                Call Input(nFileNum, B)
                If FCH = 1 Then
                    Call .InsertString("+(" & Format(T2, "###0.00") & "-", False)
                    Call .InsertString(Format(N0, "###0.00") & ")×sin", False)
                    Call .InsertString(Format(B, "###0.00"), False)
                End If
                Call .InsertLineString("", False)

                Call WriteSpace(16, False)
                ' Count of extra terms for this level, each shown as +2×value on an indented
                ' continuation line. With a count of 2 and values 1.5 and 0.8, the line reads
                ' +2×1.50+2×0.80.
                Input(nFileNum, nLevel)
                For j = 1 To nLevel
                    Call Input(nFileNum, N1b)
                    Call .InsertString("+2×" & Format(N1b, "###0.00"), False)
                Next

                ' N0 now holds the level's total axial force, printed after the equals sign. It is
                ' not checked against the terms shown before it.
                Call Input(nFileNum, N0)
                Call .InsertString("=" & Format(N0, "###0.00") & "kN", False)
                Call .InsertLineString("", False)
            Next

            ' The arm pivot section follows the levels with the same layout, except that its
            ' trailing (x − y)×sin z term is always printed. The three values for that term are
            ' read without any flag.
            Call Input(nFileNum, SH)
            Call .InsertString("摇臂杆的支点截面处 H", False)
            Call .InsertString("=" & Format(SH, "###0.00") & "m", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, N1b)
            Call Input(nFileNum, T1)
            Call Input(nFileNum, W)
            Call Input(nFileNum, SH)
            Call Input(nFileNum, B)
            Call WriteSpace(12, False)
            Call .InsertString("N", False)
            Call WriteDownNote(0, False)
            Call .InsertString("=" & Format(N1b, "###0.00") & "+", False)
            Call .InsertString(Format(T1, "###0.00") & "+", False)
            Call .InsertString(Format(W, "###0.00") & "×(", False)
            Call .InsertString(Format(SH, "###0.00") & "-", False)
            Call .InsertString(Format(B, "###0.00") & ")+", False)

            Call Input(nFileNum, sinB)
            Call Input(nFileNum, cosB)
            Call .InsertString(Format(sinB, "###0.00") & "×sin", False)
            Call .InsertString(Format(cosB, "###0.00"), False)

            Call Input(nFileNum, N1b)
            Call Input(nFileNum, T1)
            Call Input(nFileNum, W)
            Call .InsertString("+(" & Format(N1b, "###0.00") & "-", False)
            Call .InsertString(Format(T1, "###0.00") & ")×sin", False)
            Call .InsertString(Format(W, "###0.00"), False)

            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            ' Count and values for the pivot's +2× terms, read exactly as in the per-level loop.
            Call Input(nFileNum, nLevel)
            For j = 1 To nLevel
                Call Input(nFileNum, N1b)
                Call .InsertString("+2×" & Format(N1b, "###0.00"), False)
            Next

            Call Input(nFileNum, N0)
            Call .InsertString("=" & Format(N0, "###0.00") & "kN", False)
            Call .InsertLineString("", False)

            Call .InsertLineString("", False)
            Call .InsertString("2. 各缆风绳与型钢井架连接点截面的弯矩计算：", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call WriteSpace(16, False)
            ' The three beam pictures come from strWork rather than strPath. They are WMF files
            ' found next to the data file, showing the beam model, the shear diagram and the
            ' moment diagram, in that order.
            Call PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100.0, 100.0, True, False)
            Call SetDefault(False)

            Call WriteSpace(28, False)
            Call .InsertString("型钢井架计算简图", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            ' This sentence introduces the two diagrams. The moments printed further down are read
            ' from the file, not measured from the pictures.
            Call .InsertString("经过连续梁的计算得到", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100.0, 100.0, True, False)
            Call SetDefault(False)

            Call WriteSpace(28, False)
            Call .InsertString("型钢井架剪力图(kN)", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100.0, 100.0, True, False)
            Call SetDefault(False)

            Call WriteSpace(28, False)
            Call .InsertString("型钢井架弯矩图(kN.m)", False)
            Call .InsertLineString("", False)

            ' Moment section: a new level count, then for each level its height, its moment M_i
            ' and its support force Q_i.
            Call Input(nFileNum, nLevel)
            Call .InsertString("经过计算得到由上到下各缆风绳与井架接点处截面的弯矩分别为", False)
            Call .InsertLineString("", False)
            For i = 1 To nLevel
                Call Input(nFileNum, N1b)
                Call .InsertString("第" & Format(i, "###0") & "道H", False)
                Call WriteDownNote(Format(i, "###0"), False)
                Call .InsertString("=" & Format(N1b, "###0.00") & "m弯矩和支点力分别为", False)
                Call .InsertLineString("", False)
                Call Input(nFileNum, M1b)
                Call Input(nFileNum, sy)
                Call WriteSpace(12, False)
                Call .InsertString("M", False)
                Call WriteDownNote(Format(i, "###0"), False)
                Call .InsertString("=" & Format(M1b, "###0.00") & "kN.m； Q", False)
                Call WriteDownNote(Format(i, "###0"), False)
                Call .InsertString("=" & Format(sy, "###0.00") & "kN", False)
                Call .InsertLineString("", False)
            Next

            ' For the pivot, M1b holds the height and sy the moment. Only these two values are
            ' read, and no support force is printed.
            Call Input(nFileNum, M1b)
            Call Input(nFileNum, sy)
            Call .InsertString("摇臂杆的支点截面处 H", False)
            Call WriteDownNote(0, False)
            Call .InsertString("=" & Format(M1b, "###0.00") & "m弯矩为", False)
            Call .InsertLineString("", False)
            Call WriteSpace(12, False)
            Call .InsertString("M", False)
            Call WriteDownNote(0, False)
            Call .InsertString("=" & Format(sy, "###0.00") & "kN.m", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' 功能:输出井架的截面力学特性 WriteSection
    ''' </summary>
    ''' <param name="nFileNum">内力数据所在的文件号</param>
    ''' <param name="strWork">工作目录</param>
    ''' <remarks></remarks>
    Private Sub WriteSection(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Variables are reused throughout. sA0 holds, in turn, a section dimension, the limb area,
        ' each moment of inertia, the slenderness and the stability coefficient. L0, A1 and w1
        ' also each carry several different values.
        Dim sA0 As Single, z0 As Single
        Dim sIx0 As Single, sIy0 As Single
        Dim [iF] As Integer, iSigma As Integer
        Dim w1 As Single
        Dim L0 As Single, A1 As Single
        Dim N As Integer

        '1-输出关于井架的截面力学特性参数
        With frmTestMyControl.MyRechTxt1

            Call .InsertLineString("", False)
            Call .InsertString("1. 井架截面的力学特性：", False)
            Call .InsertLineString("", False)
            ' First the overall section size in metres (two values), then the single limb's area,
            ' its centroid distance Z0 and its two moments of inertia.
            Call Input(nFileNum, sA0)
            Call Input(nFileNum, z0)
            Call .InsertString("井架的截面尺寸为", False)
            Call .InsertString(Format(sA0, "###0.00") & "×" & Format(z0, "###0.00") & "m；", False)
            Call .InsertLineString("", False)
            Call Input(nFileNum, sA0)
            Call Input(nFileNum, z0)
            Call Input(nFileNum, sIx0)
            Call Input(nFileNum, sIy0)
            Call .InsertString("主肢的截面力学参数为 A", False)
            Call WriteDownNote(0, False)
            Call .InsertString("=" & Format(sA0, "###0.00") & "cm", False)
            ' WriteUpNote prints the power of the unit, so "cm" followed by 2 reads as cm² and
            ' "cm" followed by 4 as cm⁴.
            Call WriteUpNote(2, False)
            Call .InsertString("，Z", False)
            Call WriteDownNote(0, False)
            Call .InsertString("=" & Format(z0, "###0.00") & "cm，I", False)
            Call WriteDownNote("x0", False)
            Call .InsertString("=" & Format(sIx0, "###0.00") & "cm", False)
            Call WriteUpNote(4, False)
            Call .InsertString("，I", False)
            Call WriteDownNote("y0", False)
            Call .InsertString("=" & Format(sIy0, "###0.00") & "cm", False)
            Call WriteUpNote(4, False)
            Call .InsertString("；", False)
            Call .InsertLineString("", False)

            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\GEGOU_T2.BMP", 100.0, 100.0, True, False)
            Call SetDefault(False)
            Call WriteSpace(32, False)
            Call .InsertString("格构式型钢井架截面示意图", False)
            Call .InsertLineString("", False)

            Call .InsertString("井架的y-y轴截面总惯性矩：", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\GEGOU_4.BMP", 100.0, 100.0, True, False)
            Call SetDefault(False)

            Call .InsertString("井架的x-x轴截面总惯性矩：", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\GEGOU_5.BMP", 100.0, 100.0, True, False)
            Call SetDefault(False)

            Call .InsertString("井架的y1-y1轴和x1-x1轴截面总惯性矩：", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\GEGOU_6.BMP", 100.0, 100.0, True, False)
            Call SetDefault(False)

            Call .InsertString("经过计算得到：", False)
            Call .InsertLineString("", False)
            ' Reads three inertia values in fixed order: about x, about y, then about the diagonal
            ' axes, shown as Iy' = Ix'. The loop index only selects the label, and each pass reads
            ' exactly one value.
            For [iF] = 1 To 3
                Call Input(nFileNum, sA0)
                Call WriteSpace(12, False)
                If [iF] = 1 Then
                    Call .InsertString("I", False)
                    Call WriteDownNote("x", False)
                ElseIf [iF] = 2 Then
                    Call .InsertString("I", False)
                    Call WriteDownNote("y", False)
                Else
                    Call .InsertString("I", False)
                    Call WriteDownNote("y", False)
                    Call WriteUpNote("'", False)
                    Call .InsertString("=I", False)
                    Call WriteDownNote("x", False)
                    Call WriteUpNote("'", False)
                End If

                Call .InsertString("=" & Format(sA0, "###0.00") & "cm", False)
                Call WriteUpNote(4, False)
                Call .InsertString("；", False)
                Call .InsertLineString("", False)
            Next
            ' The minimum of the three is read from the file, not computed from the values just
            ' printed.
            Call Input(nFileNum, sA0)
            Call .InsertString("计算中取井架的惯性矩为其中的最小值" & Format(sA0, "###0.00") & "cm", False)
            Call WriteUpNote(4, False)
            Call .InsertString("。", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call .InsertString("2. 井架的长细比计算：", False)
            Call .InsertLineString("", False)
            Call .InsertString("井架的长细比计算公式：", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\GEGOU_7.BMP", 100.0, 100.0, True, False)
            Call SetDefault(False)

            ' Slenderness block: total height H, minimum inertia, limb area, then the resulting
            ' slenderness. The formula itself is only the GEGOU_7 picture.
            Call Input(nFileNum, L0)
            Call .InsertString("其中 H —— 井架的总高度，取" & Format(L0, "###0.00") & "m；", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, sA0)
            Call .InsertString("     I", False)
            Call WriteDownNote("min", False)
            Call .InsertString(" —— 井架的截面最小惯性矩，取" & Format(sA0, "###0.00") & "cm", False)
            Call WriteUpNote("4", False)
            Call .InsertString("；", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, A1)
            Call .InsertString("     A", False)
            Call WriteDownNote(0, False)
            Call .InsertString(" —— 一个主肢的截面面积，取" & Format(A1, "###0.00") & "cm", False)
            Call WriteUpNote("2", False)
            Call .InsertString("。", False)
            Call .InsertLineString("", False)

            ' InsertLaDing index 7 draws the slenderness symbol. It is used here and again, with
            ' subscript h, for the converted slenderness.
            Call Input(nFileNum, sA0)
            Call .InsertString("经过计算得到", False)
            Call PowerBmp.InsertLaDing(strPath, 7, False)
            Call .InsertString("=" & Format(sA0, "###0.00") & "。", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call .InsertString("换算长细比计算公式：", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\GEGOU_8.BMP", 100.0, 100.0, True, False)
            Call SetDefault(False)

            ' The gross area is shown as 4× one limb and A1 as 2× one limb. Only the limb area is
            ' read each time; the multipliers are fixed text.
            Call Input(nFileNum, A1)
            Call .InsertString("其中 A —— 井架横截面的毛截面面积，取4×" & Format(A1, "###0.00") & "cm", False)
            Call WriteUpNote("2", False)
            Call .InsertString("；", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, A1)
            Call .InsertString("     A", False)
            Call WriteDownNote("1", False)
            Call .InsertString(" —— 井架横截面所截垂直于x-x轴或y-y轴的毛截面面积，取2×" & Format(A1, "###0.00") & "cm", False)
            Call WriteUpNote("2", False)
            Call .InsertString("；", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, A1)
            Call .InsertString("经过计算得到", False)
            Call PowerBmp.InsertLaDing(strPath, 7, False)
            Call WriteDownNote("h", False)
            Call .InsertString("=" & Format(A1, "###0.00") & "。", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)

            Call .InsertString("3. 井架的整体稳定性计算：", False)
            Call .InsertLineString("", False)

            Call .InsertString("井架在弯矩作用平面内的整体稳定性计算公式：", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\GEGOU_9.BMP", 100.0, 100.0, True, False)
            Call SetDefault(False)

            Call .InsertString("其中 N —— 轴心压力的计算值(kN)；", False)
            Call .InsertLineString("", False)

            ' In the stability legend, only the limb area and W1 come from the file. The
            ' equivalent moment factor of 1.0 is fixed text.
            Call Input(nFileNum, A1)
            Call .InsertString("     A —— 井架横截面的毛截面面积，取4×" & Format(A1, "###0.00") & "cm", False)
            Call WriteUpNote("2", False)
            Call .InsertString("；", False)
            Call .InsertLineString("", False)

            Call WriteSpace(12, False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            Call .InsertString(" —— 轴心受压构件弯矩作用平面内的稳定系数；", False)
            Call .InsertLineString("", False)

            Call WriteSpace(12, False)
            Call PowerBmp.InsertLaDing(strPath, 2, False)
            Call WriteDownNote("max", False)
            Call .InsertString(" —— 等效弯矩系数, 取1.0；", False)
            Call .InsertLineString("", False)

            Call .InsertString("     M —— 计算范围段最大偏心弯矩值(kN.m)；", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, w1)
            Call .InsertString("    W", False)
            Call WriteDownNote("1", False)
            Call .InsertString(" —— 弯矩作用平面内，较大受压纤维的毛截面抵抗矩, W", False)
            Call WriteDownNote("1", False)
            Call .InsertString(" = " & Format(w1, "###0.00") & "cm", False)
            Call WriteUpNote("3", False)
            Call .InsertString("；", False)
            Call .InsertLineString("", False)

            Call .InsertString("    N", False)
            Call WriteDownNote("Ex", False)
            Call .InsertString(" —— 欧拉临界力(kN)。", False)
            Call .InsertLineString("", False)

            ' The converted slenderness and the stability coefficient looked up from it are both
            ' read from the file, not computed.
            Call Input(nFileNum, L0)
            Call Input(nFileNum, sA0)
            Call .InsertString("根据换算长细比", False)
            Call PowerBmp.InsertLaDing(strPath, 7, False)
            Call .InsertString("=" & Format(L0, "###0.00") & "查《钢结构设计标准》(GB50017-2017)附录得到", False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            Call .InsertString("=" & Format(sA0, "###0.00") & "。", False)
            Call .InsertLineString("", False)

            Call .InsertString("欧拉临界力N", False)
            Call WriteDownNote("Ex", False)
            Call .InsertString("的计算公式为", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\GEGOU_10.BMP", 100.0, 100.0, True, False)
            Call SetDefault(False)

            ' Euler force line: L0 now holds the limb area, sA0 the slenderness and w1 the result.
            ' With 10 and 50, the line reads …×4×10.00/50.00²/1000 = followed by whatever value
            ' the file supplies.
            Call Input(nFileNum, L0)
            Call Input(nFileNum, sA0)
            Call Input(nFileNum, w1)
            Call .InsertString("经过计算得到 N", False)
            Call WriteDownNote("Ex", False)
            Call .InsertString("=3.14", False)
            Call WriteUpNote("2", False)
            Call .InsertString("×2.1×10", False)
            Call WriteUpNote("7", False)
            Call .InsertString("×4×" & Format(L0, "###0.00") & "/", False)
            Call .InsertString(Format(sA0, "###0.00"), False)
            Call WriteUpNote("2", False)
            Call .InsertString("/1000=" & Format(w1, "###0.00") & "kN；", False)
            Call .InsertLineString("", False)

            ' Strength checks: a level count, then for each level its height, its stress σ and a
            ' pass flag.
            Call Input(nFileNum, N)
            Call .InsertString("经过计算得到由上到下各缆风绳与井架接点处截面的强度分别为", False)
            Call .InsertLineString("", False)
            For [iF] = 1 To N
                Call Input(nFileNum, L0)
                Call .InsertString("第" & Format([iF], "###0") & "道H", False)
                Call WriteDownNote(Format([iF], "###0"), False)
                Call .InsertString("=" & Format(L0, "###0.00") & "m", False)
                Call .InsertLineString("", False)

                Call Input(nFileNum, L0)
                Call WriteSpace(12, False)
                Call .InsertString("σ=" & Format(L0, "###0.00") & "N/mm", False)
                Call WriteUpNote("2", False)
                Call .InsertString(",", False)

                ' The flag alone decides the verdict, and the comparison against 205.0 N/mm² is
                ' not made in this code. A value of 1 prints the pass text. Any other value prints
                ' the fail text and clears gblnOpt, so a single failed level is enough to suppress
                ' the closing verdict.
                Call Input(nFileNum, iSigma)
                If iSigma = 1 Then
                    Call SetRed_Color(False)
                    Call .InsertString("计算强度小于205.0N/mm", False)
                    Call WriteUpNote("2", False)
                    Call .InsertLineString(",满足要求!", False)
                Else
                    Call SetGreen_Color(False)
                    Call .InsertString("计算强度大于205.0N/mm", True)
                    Call WriteUpNote("2", True)
                    Call .InsertLineString(",不满足要求!", True)
                    gblnOpt = False
                End If
                ' Reset after each level so the colour chosen for the verdict does not carry into
                ' the next row.
                Call SetDefault(False)
            Next

            ' The pivot section check uses the same read order: height, stress, flag. A flag other
            ' than 1 also clears gblnOpt here.
            Call Input(nFileNum, L0)
            Call .InsertString("摇臂杆的支点截面处 H", False)
            Call WriteDownNote(0, False)
            Call .InsertString("=" & Format(L0, "###0.00") & "m", False)
            Call .InsertLineString("", False)

            Call Input(nFileNum, L0)
            Call WriteSpace(12, False)
            Call .InsertString("σ=" & Format(L0, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            Call .InsertString(",", False)

            Call Input(nFileNum, iSigma)
            If iSigma = 1 Then
                Call .InsertString("计算强度小于205.0N/mm", False)
                Call WriteUpNote("2", False)
                Call SetRed_Color(False)
                Call .InsertLineString(",满足要求!", False)
            Else
                Call .InsertString("计算强度大于205.0N/mm", True)
                Call WriteUpNote("2", True)
                Call SetRed_Color(False)
                Call .InsertLineString(",不满足要求!", True)
                gblnOpt = False
            End If
            Call SetDefault(False)
        End With
    End Sub

    ''' <summary>
    ''' 功能:缆风绳长度计算
    ''' </summary>
    ''' <param name="nFileNum">内力数据所在的文件号</param>
    ''' <param name="strPath">图片位置</param>
    ''' <remarks></remarks>
    Private Sub WriteSengLa(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Reads five values in two groups. The first group is the horizontal force, the angle and
        ' the design force for the line Fg = F / sin α = value. The second group is the allowable
        ' force and the minimum rope diameter.
        Dim F As Single, Fg1 As Single
        Dim FG As Single
        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("", False)
            Call .InsertString("缆风绳的拉力设计值选取各支点力水平分力最大值作为设计依据，最大值绳拉力为", False)
            Call .InsertLineString("", False)
            ' The design force is read as a finished value after F and the angle. It is not
            ' recomputed from them.
            Call Input(nFileNum, F)
            Call Input(nFileNum, Fg1)
            Call Input(nFileNum, FG)
            Call WriteSpace(12, False)
            Call .InsertString("F", False)
            Call WriteDownNote("g", False)
            Call .InsertString("=" & Format(F, "###0.00") & "/sin", False)
            Call .InsertString(Format(Fg1, "###0.00") & "=", False)
            Call .InsertString(Format(FG, "###0.00") & "kN", False)
            Call .InsertLineString("", False)
            ' The formula for the allowable force is the CAL_SENG picture. The legend below
            ' explains its symbols, and none of them is read from the file.
            Call .InsertString("缆风绳的容许拉力按照下式计算：", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SENG.bmp", 100.0, 100.0, True, False)
            Call SetDefault(False)
            Call .InsertLineString("", False)
            Call .InsertString("其中[F", False)
            Call WriteDownNote("g", False)
            Call .InsertString("] —— 缆风绳的容许拉力(kN)；", False)
            Call .InsertLineString("", False)

            Call .InsertString("     F", False)
            Call WriteDownNote("g", False)
            Call .InsertString(" —— 缆风绳的钢丝破断拉力总和(kN)；", False)
            Call .InsertLineString("", False)

            Call WriteSpace(16, False)
            Call .InsertString("     计算中可以近似计算F", False)
            Call WriteDownNote("g", False)
            Call .InsertString("=0.5d", False)
            Call WriteUpNote("2", False)
            Call .InsertString("，d为缆风绳直径(mm)；", False)
            Call .InsertLineString("", False)

            Call .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            Call .InsertString(" —— 缆风绳之间的荷载不均匀系数，对6×19、6×37、6×61缆风绳分别取0.85、0.82和0.8；", False)
            Call .InsertLineString("", False)

            Call .InsertString("     K", False)
            Call .InsertString(" —— 缆风绳使用安全系数。", False)
            Call .InsertLineString("", False)

            ' Fg1 and F are reused for the allowable force and the minimum diameter. The
            ' coefficient 0.8 and the safety factor 5.5 are fixed text.
            Call Input(nFileNum, Fg1)
            Call Input(nFileNum, F)
            Call .InsertString("计算中[F", False)
            Call WriteDownNote("g", False)
            Call .InsertString("]取" & Format(Fg1, "###0.00") & "kN，", False)
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            Call .InsertString("=0.8，K=5.5,得到：", False)
            Call .InsertLineString("", False)
            ' The diameter is formatted with ###0, so 12.6 prints as 13 mm. This line is always
            ' written, whatever the values.
            Call WriteW("缆风绳最小直径必须大于" & Format(F, "###0") & "mm才能满足要求!", True, True, False)
            Call .InsertLineString("", False)
            Call SetDefault(False)
        End With
    End Sub

End Class
