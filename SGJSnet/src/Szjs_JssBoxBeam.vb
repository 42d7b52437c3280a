''' <summary>
''' Renders a formwork-and-support calculation report for a variable-section box girder. It reads
''' values already computed and stored in the work folder's CAL_XXXX.DAT, strictly in sequence, and
''' writes them out as formatted sentences, formulas and images. WriteBoxBeamBook opens the file,
''' reads Index, then calls each section writer in a fixed order. Every writer pulls its own block
''' of fields through the shared file number, so the call order, and the read order inside each
''' method, must match the file layout exactly. Index selects the title, code list and
''' pole-stability variant. Each check's stored pass flag picks the verdict sentence and may clear
''' gblnOpt.
''' </summary>
Public Class Szjs_JssBoxBeam
    Inherits ClsBK
    ''' <summary>
    ''' Shared image inserter for the whole report. It places the cross-section and formula bitmaps
    ''' found under the strPath folder, and the numbered insertions passed to InsertLaDing in the
    ''' wheel-buckle stability section.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Assigned only by WriteBoxBeamBook from the first field of the data file, so no section
    ''' writer may run before that read. Value 1 takes the fastener branches; 2 takes the
    ''' wheel-buckle branches plus the foundation section. Any other value gets the wheel-buckle
    ''' title and stability section, the JGJ231 code list, and no foundation section.
    ''' </summary>
    Dim Index As Short                              '表明计算书点击时哪个选项

    ''' <summary>
    ''' Entry point. strWork is joined directly to the data file name and strPath to the bitmap
    ''' paths, so both must already end with a path separator. Each section heading is written
    ''' immediately before the method that reads that section's data, so headings and values stay
    ''' paired in the output.
    ''' </summary>
    Public Sub WriteBoxBeamBook(ByVal strPath As String, ByVal strWork As String)
        Dim strFileName As String
        Dim nFileNum As Integer
        Dim nArray() As Integer
        strFileName = strWork & "CAL_XXXX.DAT"
        ' The file number from FreeFile is handed to every section writer. It is the only channel
        ' through which they share the current read position in the data file.
        nFileNum = FreeFile()
        FileOpen(nFileNum, strFileName, OpenMode.Input)
        ' First field of the file. It is read before the title because the title wording depends
        ' on it; 1 gives the fastener title, any other value the wheel-buckle title.
        Input(nFileNum, Index)
        If Index = 1 Then
            Call WriteTitle("变截面箱梁模板和扣件支撑体系计算书", False)
        Else
            Call WriteTitle("变截面箱梁模板和碗扣支撑体系计算书", False)
        End If
        Call InsertLineStringEx("", False)
        Call WriteT2("一. 计算依据", False)
        ' The code list reads no fields from the file, so the read position is unchanged when
        ' WriteBoxBeamParam starts reading the parameter block.
        Call WriteBoxBeamGuifan(nFileNum, strWork, strPath)
        Call WriteT2("二. 参数信息", False)
        ' From here on each writer consumes a block of fields. Swapping two calls, or adding a
        ' read to one of them, would shift every later value into the wrong variable and print
        ' wrong numbers under the right labels.
        Call WriteBoxBeamParam(nFileNum, strWork, strPath)
        Call WriteT2("三. 荷载计算", False)
        Call WriteLoadCalu(nFileNum, strWork, strPath)
        Call WriteT2("四. 底面模板面板计算", False)
        Call WriteBottomTemplate(nFileNum, strWork, strPath)
        Call WriteT2("五. 底面模板次楞方木计算", False)
        Call WriteSecondWood(nFileNum, strWork, strPath)
        Call WriteT2("六. 底面模板主楞方木计算", False)
        Call WritePrimaryWood(nFileNum, strWork, strPath)
        Call WriteT2("七. 立杆稳定性计算荷载标准值", False)
        ' The load standard values for pole stability come before heading eight. The stability
        ' writers still read their own stored axial forces rather than reusing anything computed
        ' here.
        Call WriteSlabLoad(nFileNum, strWork, strPath)
        Call WriteT2("八. 支撑钢管立杆稳定性验算", False)
        ' When yFuncTestAccount returns True for the combined account flags, only heading eight is
        ' written and the remainder of the file is left unread. Sections eight to ten appear only
        ' on the False path.
        If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
        Else '加密位置
            ' The two stability writers consume differently shaped blocks, so the data file must
            ' have been produced for the same Index value that was read at the top.
            If Index = 1 Then                                    '1为扣件式模板
                Call WritePoleStability(nFileNum, strWork, strPath)
            Else                                                                          '2为碗扣式
                Call WriteWanKouPoleStability(nFileNum, strWork, strPath)
            End If
            Call WriteT2("九. 支撑钢管立杆竖向变形计算", False)
            ' Written for both variants. It reads the pole deformation block that directly follows
            ' whichever stability block was consumed above.
            Call WritePoleFlexibility(nFileNum, strWork, strPath)
            If Index = 2 Then                       ' nIndex 为2时是碗扣式计算书，类型为2 因为碗扣式则有基础的承载力的计算
                Call WriteT2("十. 基础承载力计算", False)
                ' Only Index 2 reads the foundation block. The file is closed right after this, so
                ' no later read depends on whether that block was consumed.
                Call WriteBaseForce(nFileNum, strWork, strPath)
                Call InsertLineStringEx("", False)
            End If
        End If
        ' FileClose takes an array of file numbers. A one-element array closes just the file
        ' opened above, and this runs on both branches of the account test.
        ReDim nArray(0)
        nArray(0) = nFileNum
        FileClose(nArray)
    End Sub
    ''' <summary>
    ''' Lists the design codes under section one without touching the data file. Entries come from
    ''' yGuifan by key, plus literal titles. The first key differs: JGJ130 for Index 1, JGJ166 for
    ''' 2, JGJ231 otherwise. The next five keys are the same in every branch, and only the Index 1
    ''' list adds the fastener horizontal-formwork support regulation.
    ''' </summary>
    Private Sub WriteBoxBeamGuifan(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim mtr As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        If Index = 1 Then
            Call WriteZWL(yGuifan("JGJ130", False), True, False)
            Call WriteZWL(yGuifan("GB55023", False), True, False)
            Call WriteZWL(yGuifan("GB55006", False), True, False)
            Call WriteZWL(yGuifan("GB55005", False), True, False)
            Call WriteZWL(yGuifan("GB50009", False), True, False)
            Call WriteZWL(yGuifan("GB50017", False), True, False)
            Call WriteZWL("《钢管扣件水平模板的支撑系统安全技术规程》(DG/TJ08-016-2004)", True, False)
            Call WriteZWL("《建筑结构静力计算手册》", True, False)
        ElseIf Index = 2 Then
            Call WriteZWL(yGuifan("JGJ166", False), True, False)
            Call WriteZWL(yGuifan("GB55023", False), True, False)
            Call WriteZWL(yGuifan("GB55006", False), True, False)
            Call WriteZWL(yGuifan("GB55005", False), True, False)
            Call WriteZWL(yGuifan("GB50009", False), True, False)
            Call WriteZWL(yGuifan("GB50017", False), True, False)
            Call WriteZWL("《建筑结构静力计算手册》", True, False)
        ElseIf Index = 3 Then
            Call WriteZWL(yGuifan("JGJ231", False), True, False)
            Call WriteZWL(yGuifan("GB55023", False), True, False)
            Call WriteZWL(yGuifan("GB55006", False), True, False)
            Call WriteZWL(yGuifan("GB55005", False), True, False)
            Call WriteZWL(yGuifan("GB50009", False), True, False)
            Call WriteZWL(yGuifan("GB50017", False), True, False)
            Call WriteZWL("《建筑结构静力计算手册》", True, False)
        Else
            Call WriteZWL(yGuifan("JGJ231", False), True, False)
            Call WriteZWL(yGuifan("GB55023", False), True, False)
            Call WriteZWL(yGuifan("GB55006", False), True, False)
            Call WriteZWL(yGuifan("GB55005", False), True, False)
            Call WriteZWL(yGuifan("GB50009", False), True, False)
            Call WriteZWL(yGuifan("GB50017", False), True, False)
            Call WriteZWL("《建筑结构静力计算手册》", True, False)
        End If
        mtr = Nothing
    End Sub
    ''' <summary>
    ''' Section two. It reads the parameter block in five groups and prints each group right after
    ''' reading it. The variables nt1 to nb2 are reused across groups, so each group's Input calls
    ''' must complete before its print lines. What a variable holds changes from group to group.
    ''' </summary>
    Private Sub WriteBoxBeamParam(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strGGXH As String = ""
        ' Leading text field of the block, read only to advance the read position. strGGXH is
        ' overwritten later by the pipe type field.
        Input(nFileNum, strGGXH)
        Dim nt1, nt2, nt3 As Single
        Dim nb1, nb2, nb3 As Single
        Dim t4, t5, t6 As Single
        Dim mtr As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' The cross-section picture is inserted before any value is printed. Its path is strPath
        ' followed by bmp\BoxBeam.bmp.
        PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BoxBeam.bmp", 100, 100, True, False)
        Input(nFileNum, nt1)                  '顶板厚度
        Input(nFileNum, nt2)                  '底板厚度
        Input(nFileNum, nt3)                  '中腹板厚度
        Input(nFileNum, nb1)                  '腹板高度
        ' nb2 to t6 hold, in order, panel thickness, panel elastic modulus, bending strength, and
        ' secondary timber width and height, as the sentences below label them.
        Input(nFileNum, nb2)
        Input(nFileNum, nb3)
        Input(nFileNum, t4)
        Input(nFileNum, t5)
        Input(nFileNum, t6)
        ' Format with ###0.00 always prints two decimals and at least one integer digit. For
        ' example, 0.5 becomes 0.50 and 1234.567 becomes 1234.57.
        mtr.InsertString("本工程箱型梁顶板厚度为" & Format(nt1, "###0.00") & "m；", False)
        mtr.InsertLineString("底板厚度为" & Format(nt2, "###0.00") & "m；", False)
        mtr.InsertString("中腹板厚度为" & Format(nt3, "###0.00") & "m，", False)
        mtr.InsertString("腹板高度为" & Format(nb1, "###0.00") & "m。", False)
        mtr.InsertLineString("", False)
        ' Lines containing #..# or &..& markers go through WriteS_U_D, while plain lines go
        ' straight to mtr. The markers appear where the direct mtr calls elsewhere use WriteUpNote
        ' or WriteDownNote.
        WriteS_U_D("底面模板面板厚度为" & Format(nb2, "###0.00") & "mm，", True, False)
        WriteS_U_D("面板弹性模量为" & Format(nb3, "###0.00") & "N/mm#2#，", True, False)
        WriteS_U_D("抗弯强度为" & Format(t4, "###0.00") & "N/mm#2#，", True, False)
        mtr.InsertString("底模次楞方木截面宽度为" & Format(t5, "###0.00") & "mm,", False)
        mtr.InsertString("截面高度为" & Format(t6, "###0.00") & "mm。", False)
        mtr.InsertLineString("", False)
        ' Second group of five values. The fifth, nb2, is the main timber spacing printed in the
        ' last sentence of this group.
        Input(nFileNum, nt1)                                                          '次楞方木间距箱室部位
        Input(nFileNum, nt2)                                                         '次楞方木间距腹板部位
        Input(nFileNum, nt3)                                                         '主楞方木的宽度
        Input(nFileNum, nb1)                                                         '主楞方木的高度
        Input(nFileNum, nb2)
        mtr.InsertString("次楞方木间距箱室部位为" & Format(nt1, "###0.00") & "mm,", False)
        mtr.InsertString("中腹板部位为" & Format(nt2, "###0.00") & "mm。", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("底模主楞方木截面宽度为" & Format(nt3, "###0.00") & "mm,", False)
        mtr.InsertString("截面高度为" & Format(nb1, "###0.00") & "mm，", False)
        mtr.InsertString("主楞方木间距为" & Format(nb2, "###0.00") & "mm。", False)

        mtr.InsertLineString("", False)
        ' Third group: three dead loads followed by two live loads, matched in that order to the
        ' two sentences below.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt3)
        Input(nFileNum, nb1)
        Input(nFileNum, nb2)
        WriteS_U_D("恒荷载包括底面模板自重" & Format(nt1, "###0.00") & "kN/m#2#,钢筋混凝土自重" & Format(nt2, "###0.00") & "kN/m#3#，箱室内附加荷载" & Format(nt3, "###0.00") & "kN/m#2#。", True, False)
        WriteS_U_D("活荷载包括施工荷载" & Format(nb1, "###0.00") & "kN/m#2#，振捣混凝土荷载" & Format(nb2, "###0.00") & "kN/m#2#。", True, False)
        mtr.InsertLineString("钢管支撑架参数：", False)
        ' Fourth group. It starts with a text field for the pipe type, reusing strGGXH, followed
        ' by the step. It ends with two pairs of transverse and longitudinal pole spacings, web
        ' region first, then box chamber.
        Input(nFileNum, strGGXH)
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt3)
        Input(nFileNum, nb1)
        Input(nFileNum, nb2)
        WriteS_U_D("支撑钢管类型" & strGGXH, True, False)
        WriteS_U_D("支撑架步距为" & Format(nt1, "###0.00") & "m。", True, False)
        WriteS_U_D("支撑架立杆中腹板部位横向间距为" & Format(nt2, "###0.00") & "mm，纵向间距为" & Format(nt3, "###0.00") & "mm；", True, False)
        WriteS_U_D("支撑架立杆箱室部位横向间距为" & Format(nb1, "###0.00") & "mm，纵向间距为" & Format(nb2, "###0.00") & "mm。", True, False)



        ' Fifth group: the pole deformation inputs. These are the same five quantities that
        ' WritePoleFlexibility later reads again from its own block.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt3)
        Input(nFileNum, nb1)
        Input(nFileNum, nb2)

        mtr.InsertLineString("钢管立杆竖向变形计算参数：", False)
        mtr.InsertString("立杆实际竖向高度 H = " & Format(nt1, "###0.00") & "m ；", False)
        mtr.InsertLineString("", False)
        ' The joint count uses ###0, so a stored 3 prints as 3 and a stored 2.6 rounds to 3.
        mtr.InsertString("立杆实际工作长度内街头数量 n = " & Format(nt2, "###0") & " ；", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("每个接头处非弹性变形值 det = " & Format(nt3, "###0.00") & "mm；", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("钢管的计算温度差 detT = " & Format(nb1, "###0.00") & "度 ；", False)
        mtr.InsertLineString("", False)
        ' a is printed as a mantissa followed by ×10#-5#, so a stored 1.2 appears as 1.20×10#-5#.
        WriteS_U_D("立杆钢材的线膨胀系数 a = " & Format(nb2, "###0.00") & "×10#-5# 。", True, False)
        mtr = Nothing
    End Sub
    ''' <summary>
    ''' Section three. It reads a text field, eight dead-load values, then two live-load values, and
    ''' prints the factors 1.2 and 1.4 as fixed text. No arithmetic happens here: every product
    ''' shown is the stored result, not something recomputed from the printed factors.
    ''' </summary>
    Private Sub WriteLoadCalu(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strValue As String = ""
        Input(nFileNum, strValue)
        Dim nt1, nt2, nt3, nt4, nt5, nt6, nt7 As Single
        Dim snt As Single
        Dim mtr As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        WriteS_U_D("1.恒荷载标准值（荷载分项系数 Y&G& = 1.2）", True, False)
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt3)
        Input(nFileNum, nt4)
        Input(nFileNum, nt5)
        Input(nFileNum, nt6)
        Input(nFileNum, nt7)
        ' snt is q4, the chamber inner-form weight. It is read together with the other seven
        ' values before any line is printed.
        Input(nFileNum, snt)
        WriteS_U_D("模板自重:在验算底模面板、主次楞方面和钢管支撑体系时取 q1 = " & Format(nt1, "###0.00") & "kN/m#2#；", True, False)
        ' q2 and q3 are each printed as two stored factors and a stored product. For example,
        ' factors 2.00 and 26.00 show 52.00 only if the file holds 52 as the product.
        WriteS_U_D("腹板部位新浇筑钢筋混凝土自重标准值：q2 = " & Format(nt2, "###0.00") & "×" & Format(nt3, "###0.00") & "=" & Format(nt4, "###0.00") & "kN/m#2#；", True, False)
        WriteS_U_D("箱室部位新浇筑钢筋混凝土自重标准值 q3 = " & Format(nt5, "###0.00") & "×" & Format(nt6, "###0.00") & "=" & Format(nt7, "###0.00") & "kN/m#2#；", True, False)
        WriteS_U_D("箱室内模及支架的重量取 q4 = " & Format(snt, "###0.00") & "kN/m#2#。", True, False)
        WriteS_U_D("2.活荷载标准值（荷载分项系数 Y&Q& = 1.4）", True, False)
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        WriteS_U_D("施工人员和设备荷载标准值：q5 = " & Format(nt1, "###0.00") & "kN/m#2#；", True, False)
        WriteS_U_D("振捣混凝土对面板产生垂直荷载：q6 = " & Format(nt2, "###0.00") & "kN/m#2#。", True, False)
        mtr = Nothing
    End Sub
    ''' <summary>
    ''' Section four: bottom panel checks, box chamber first, then web region, each covering
    ''' strength, stiffness and shear. Every check reads its values, then a pass flag. Flag 1 prints
    ''' the satisfied sentence. Any other value prints the failing sentence and clears gblnOpt,
    ''' which nothing in this class sets back to True.
    ''' </summary>
    Private Sub WriteBottomTemplate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strValue As String = ""
        Input(nFileNum, strValue)
        ' nt1 and nt2 are scratch values reused by every printed formula. Their meaning changes
        ' with each group of reads below.
        Dim nt1, nt2, q, I, W, f As Single
        Dim Force As Integer
        Dim mtr As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        WriteS_U_D("底模面板为受弯结构，需要验算其强度、刚度和抗剪。模板面板按三跨连续梁计算。", True, False)
        WriteS_U_D("1.箱室部位底模面板验算", True, False)
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, q)
        ' Only the two multipliers and the result come from the file. The load symbols and factors
        ' 1.2 and 1.4 are fixed text, so changing a factor means editing this string as well as
        ' the stored computation.
        WriteS_U_D("荷载设计值 q = 1.2×(q1+q3+q4)×" & Format(nt1, "###0.00") & "+1.4×(q5+q6)×" & Format(nt2, "###0.00") & "=" & Format(q, "###0.00") & "kN/m", True, False)
        WriteS_U_D("面板的截面惯性矩 I 和截面抵抗矩 W 分别为： ", True, False)
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, I)
        WriteSpace(16, False)
        WriteS_U_D("I = " & Format(nt1, "###0.00") & "×" & Format(nt2, "###0.00") & "#3#/12 = " & Format(I, "###0.00") & "cm#4#", True, False)
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, W)
        WriteSpace(16, False)
        WriteS_U_D("W = " & Format(nt1, "###0.00") & "×" & Format(nt2, "###0.00") & "#2#/6  = " & Format(W, "###0.00") & "cm#3#", True, False)
        ' Three strength values: the moment M, the computed stress shown via nt2, and the
        ' allowable value read into f. The allowable value is printed only inside the verdict
        ' sentence.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, f)
        WriteS_U_D("(1)底模面板强度验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("f = M / W < [f]", True, False)
        WriteSpace(20, False)
        WriteS_U_D("M = 0.100ql#2#", True, False)
        WriteS_U_D("经过计算可得 M=" & Format(nt1, "###0.00") & "N.m", True, False)
        WriteS_U_D("面板强度计算值 f=" & Format(nt2, "###0.00") & "N/mm#2#", True, False)
        ' Force holds the stored flag; only the value 1 counts as a pass.
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("箱室部位面板的强度验算 f < [f] = " & Format(f, "###0.00") & "N/mm#2#，满足要求！", True, True, False)
        Else
            ' The failing branch passes different WriteW flags from the satisfied branch
            ' (False,True,True instead of True,True,False). It also clears gblnOpt, so the caller
            ' can tell that at least one check failed.
            WriteW("箱室部位底模面板的强度验算 f > [f] = " & Format(f, "###0.00") & "N/mm#2#，不满足要求！", False, True, True)
            gblnOpt = False
        End If
        ' SetDefault(False) follows the chamber strength and stiffness verdicts only. The chamber
        ' shear verdict and all web verdicts are followed directly by the next text.
        Call SetDefault(False)
        ' Stiffness reads the deflection v and the limit [v] = l/250 as a stored number, then the
        ' flag. The limit prints with three decimals, so a span of 250 mm gives 1.000.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        WriteS_U_D("(2)底模面板刚度验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("v = 0.677ql#4#/100EI < [v] = l/250", True, False)
        WriteS_U_D("经过计算可得 v = " & Format(nt1, "###0.00") & "mm", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW(" 箱室部位面板的最大挠度 v < [v]= " & Format(nt2, "###0.000") & ",满足刚度要求!", True, True, False)
        Else
            WriteW(" 箱室部位底模面板的最大挠度 v > [v]= " & Format(nt2, "###0.000") & ",不满足刚度要求!", False, True, True)
            gblnOpt = False
        End If
        Call SetDefault(False)
        ' Shear reads Q, the stress T = 3Q/2bh, and [T]. For example, Q = 1500 N on b = 100 mm and
        ' h = 15 mm gives T = 4500/3000 = 1.50 N/mm#2#.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, f)
        WriteS_U_D("(3)底模面板抗剪验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("T = 3Q/2bh < [T]", True, False)
        WriteS_U_D("经过计算最大剪力 Q = " & Format(nt1, "###0.00") & "N", True, False)
        WriteS_U_D("则截面抗剪强度计算值 T = " & Format(nt2, "###0.00") & "N/mm#2#", True, False)
        WriteS_U_D("截面抗剪强度设计值 [T] = " & Format(f, "###0.00") & "N/mm#2#", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("底模面板抗剪强度验算 T<[T]，满足抗剪要求！", True, True, False)
        Else
            WriteW("箱室底模面板抗剪强度验算 T>[T]，不满足抗剪要求！", False, True, True)
            gblnOpt = False
        End If
        ' The web region reads nine values in one run before printing anything: two load
        ' multipliers, q, then b, h, I, then b, h, W. The chamber part instead interleaves reads
        ' and prints, and this order must match the file.
        WriteS_U_D("2.腹板部位底模面板验算", True, False)
        Dim nh1, nh2, nh3, nh4, nh5 As Single
        Dim Ih, Wh As Single
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nh1)
        Input(nFileNum, nh2)
        Input(nFileNum, nh3)
        Input(nFileNum, Ih)
        Input(nFileNum, nh4)
        Input(nFileNum, nh5)
        Input(nFileNum, Wh)
        ' nh1 carries the web load result. q is left holding the chamber value and is not reused
        ' below.
        WriteS_U_D("荷载设计值 q = 1.2×(q1+q2)×" & Format(nt1, "###0.00") & "+1.4×(q5+q6)×" & Format(nt2, "###0.00") & "=" & Format(nh1, "###0.00") & "kN/m", True, False)
        WriteS_U_D("面板的截面惯性矩 I 和截面抵抗矩 W 分别为： ", True, False)
        WriteSpace(16, False)
        WriteS_U_D("I = " & Format(nh2, "###0.00") & "×" & Format(nh3, "###0.00") & "#3#/12 = " & Format(Ih, "###0.00") & "cm#4#", True, False)
        WriteSpace(16, False)
        WriteS_U_D("W = " & Format(nh4, "###0.00") & "×" & Format(nh5, "###0.00") & "#2#/6  = " & Format(Wh, "###0.00") & "cm#3#", True, False)
        ' Web strength: the moment, the computed stress and the allowable value, then the flag, in
        ' the same order as the chamber strength check.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, f)
        WriteS_U_D("(1)底模面板强度验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("f = M / W < [f]", True, False)
        WriteSpace(20, False)
        WriteS_U_D("M = 0.100ql#2#", True, False)
        WriteS_U_D("经过计算可得 M=" & Format(nt1, "###0.00") & "N.m", True, False)
        WriteS_U_D("面板强度计算值 f=" & Format(nt2, "###0.00") & "N/mm#2#", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("腹板部位面板的强度验算 f < [f] = " & Format(f, "###0.00") & "N/mm#2#，满足要求！", True, True, False)
        Else
            WriteW("腹板部位面板的强度验算 f > [f] = " & Format(f, "###0.00") & "N/mm#2#，不满足要求！", False, True, True)
            gblnOpt = False
        End If
        ' Web stiffness reads the deflection and the stored l/250 limit before its flag.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        WriteS_U_D("(2)底模面板刚度验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("v = 0.677ql#4#/100EI < [v] = l/250", True, False)
        WriteS_U_D("经过计算可得 v = " & Format(nt1, "###0.00") & "mm", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("腹板部位面板的最大挠度 v < [v] = " & Format(nt2, "###0.000") & "mm，满足刚度要求！", True, True, False)
        Else
            WriteW("腹板部位面板的强度验算 v > [v] = " & Format(nt2, "###0.000") & "mm，不满足刚度要求！", False, True, True)
            gblnOpt = False
        End If
        ' Web shear reads Q, T and [T], then the last flag of this section.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, f)
        WriteS_U_D("(3)底模面板抗剪验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("T = 3Q/2bh < [T]", True, False)
        WriteS_U_D("经过计算最大剪力 Q = " & Format(nt1, "###0.00") & "N", True, False)
        WriteS_U_D("则截面抗剪强度计算值 T = " & Format(nt2, "###0.00") & "N/mm#2#", True, False)
        WriteS_U_D("截面抗剪强度设计值 [T] = " & Format(f, "###0.00") & "N/mm#2#", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("腹板部位抗剪强度验算 T<[T]，满足抗剪要求！", True, True, False)
        Else
            WriteW("腹板部位抗剪强度验算 T>[T]，不满足抗剪要求！", False, True, True)
            gblnOpt = False
        End If
        mtr = Nothing
    End Sub
    ''' <summary>
    ''' Section five: secondary timber checks, using the same read layout as the bottom-panel
    ''' section. Chamber values are interleaved with output, web values are read nine at once, and
    ''' each of strength, stiffness and shear ends with a flag. Here Force is a Short, where the
    ''' panel section uses an Integer.
    ''' </summary>
    Private Sub WriteSecondWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strValue As String = ""
        Input(nFileNum, strValue)
        Dim nt1, nt2 As Single
        Dim q, I, W, f As Single
        Dim Force As Short
        Dim mtr As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        WriteS_U_D("1.底面次楞方木检算力学模型：", True, False)
        ' The mechanical model is fixed text: the secondary timber is a three-span continuous beam
        ' on the main timbers. No values in this paragraph come from the file.
        WriteS_U_D("以次楞方木为梁体，以主楞方木为支座，底模次楞方木检算力学模型为三跨连续梁计算。", True, False)
        WriteS_U_D("以下按箱室部位和腹板部位分别验算：", True, False)
        WriteS_U_D("1.箱室部位底模次楞验算", True, False)
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, q)
        ' The load line uses the same chamber combination q1+q3+q4 as the panel section. The
        ' multipliers and result are this section's own stored values.
        WriteS_U_D("荷载设计值 q = 1.2×(q1+q3+q4)×" & Format(nt1, "###0.00") & "+1.4×(q5+q6)×" & Format(nt2, "###0.00") & "=" & Format(q, "###0.00") & "kN/m", True, False)
        WriteS_U_D("次楞的截面惯性矩 I 和截面抵抗矩 W 分别为： ", True, False)
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, I)
        WriteSpace(16, False)
        WriteS_U_D("I = " & Format(nt1, "###0.00") & "×" & Format(nt2, "###0.00") & "#3#/12 = " & Format(I, "###0.00") & "cm#4#", True, False)
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, W)
        WriteSpace(16, False)
        WriteS_U_D("W = " & Format(nt1, "###0.00") & "×" & Format(nt2, "###0.00") & "#2#/6  = " & Format(W, "###0.00") & "cm#3#", True, False)
        ' Chamber strength: moment, computed stress and allowable value, read before the flag, in
        ' the same order as the panel section.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, f)
        WriteS_U_D("(1)次楞强度验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("f = M / W < [f]", True, False)
        WriteSpace(20, False)
        WriteS_U_D("M = 0.100ql#2#", True, False)
        WriteS_U_D("经过计算可得 M=" & Format(nt1, "###0.00") & "N.m", True, False)
        WriteS_U_D("次楞强度计算值 f=" & Format(nt2, "###0.00") & "N/mm#2#", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("箱室部位次楞的强度验算 f < [f]=" & Format(f, "###0.00") & "N/mm#2#，满足要求！", True, True, False)
        Else
            WriteW("箱室部位次楞的强度验算 f > [f]=" & Format(f, "###0.00") & "N/mm#2#，不满足要求！", False, True, True)
            gblnOpt = False
        End If
        ' Deflection here prints with three decimals (###0.000), unlike the panel section's two,
        ' so 0.6774 prints as 0.677.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        WriteS_U_D("(2)次楞刚度验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("跨中最大挠度 v = 0.677ql#4#/100EI < [v] = l/250", True, False)
        WriteS_U_D("经过计算可得 v = " & Format(nt1, "###0.000") & "mm", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("箱室部位次楞的最大挠度 v < [v]=" & Format(nt2, "###0.000") & "mm，满足刚度要求！", True, True, False)
        Else
            WriteW("箱室部位次楞的刚度验算 v > [v]=" & Format(nt2, "###0.000") & "mm，不满足刚度要求！", False, True, True)
            gblnOpt = False
        End If
        ' Chamber shear for the secondary timber. The verdict wording omits the region name but
        ' reads its own flag.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, f)
        WriteS_U_D("(3)底模次楞方木的抗剪验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("T = 3Q/2bh < [T]", True, False)
        WriteS_U_D("经过计算最大剪力 Q = " & Format(nt1, "###0.00") & "N", True, False)
        WriteS_U_D("则截面抗剪强度计算值 T = " & Format(nt2, "###0.00") & "N/mm#2#", True, False)
        WriteS_U_D("截面抗剪强度设计值 [T] = " & Format(f, "###0.00") & "N/mm#2#", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("抗剪强度验算 T<[T]，满足抗剪施工要求！", True, True, False)
        Else
            WriteW("抗剪强度验算 T>[T]，不满足抗剪施工要求！", False, True, True)
            gblnOpt = False
        End If
        WriteS_U_D("2.腹板部位底模次楞方木验算", True, False)
        Dim nh1, nh2, nh3, nh4, nh5 As Single
        Dim Ih, Wh As Single
        ' Web block of nine values: two multipliers, q, b, h, I, b, h, W. This mirrors the panel
        ' section's layout.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nh1)
        Input(nFileNum, nh2)
        Input(nFileNum, nh3)
        Input(nFileNum, Ih)
        Input(nFileNum, nh4)
        Input(nFileNum, nh5)
        Input(nFileNum, Wh)
        WriteS_U_D("荷载设计值 q = 1.2×(q1+q2)×" & Format(nt1, "###0.00") & "+1.4×(q5+q6)×" & Format(nt2, "###0.00") & "=" & Format(nh1, "###0.00") & "kN/m", True, False)
        WriteS_U_D("次楞方木的截面惯性矩 I 和截面抵抗矩 W 分别为： ", True, False)
        WriteSpace(16, False)
        WriteS_U_D("I = " & Format(nh2, "###0.00") & "×" & Format(nh3, "###0.00") & "#3#/12 = " & Format(Ih, "###0.00") & "cm#4#", True, False)
        WriteSpace(16, False)
        WriteS_U_D("W = " & Format(nh4, "###0.00") & "×" & Format(nh5, "###0.00") & "#2#/6  = " & Format(Wh, "###0.00") & "cm#3#", True, False)
        ' Web strength values, then the flag.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, f)
        WriteS_U_D("(1)底模次楞强度验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("f = M / W < [f]", True, False)
        WriteSpace(20, False)
        WriteS_U_D("M = 0.100ql#2#", True, False)
        WriteS_U_D("经过计算可得 M=" & Format(nt1, "###0.00") & "N.m", True, False)
        WriteS_U_D("次楞强度计算值 f=" & Format(nt2, "###0.00") & "N/mm#2#", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("腹板部位次楞的强度验算 f < [f]=" & Format(f, "###0.00") & "N/mm#2#，，满足要求！", True, True, False)
        Else
            WriteW("腹板部位次楞的强度验算 f > [f]=" & Format(f, "###0.00") & "N/mm#2#，，不满足要求！", False, True, True)
            gblnOpt = False
        End If
        ' Web stiffness: deflection and the l/250 limit, both printed with three decimals.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        WriteS_U_D("(2)底模次楞方木刚度验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("跨中最大挠度 v = 0.677ql#4#/100EI < [v] = l/250", True, False)
        WriteS_U_D("经过计算可得 v = " & Format(nt1, "###0.000") & "mm", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("腹板部位次楞的最大挠度 v < [v]=" & Format(nt2, "###0.000") & "mm，满足刚度要求！", True, True, False)
        Else
            WriteW("腹板部位次楞的刚度验算 v > [v]=" & Format(nt2, "###0.000") & "mm，不满足刚度要求！", False, True, True)
            gblnOpt = False
        End If
        ' Web shear closes the section. This is its last read before WritePrimaryWood takes over
        ' the file position.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, f)
        WriteS_U_D("(3)底模次楞抗剪验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("T = 3Q/2bh < [T]", True, False)
        WriteS_U_D("经过计算最大剪力 Q = " & Format(nt1, "###0.00") & "N", True, False)
        WriteS_U_D("则截面抗剪强度计算值 T = " & Format(nt2, "###0.00") & "N/mm#2#", True, False)
        WriteS_U_D("截面抗剪强度设计值 [T] = " & Format(f, "###0.00") & "N/mm#2#", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("腹板部位次楞方木抗剪强度验算 T<[T]，满足抗剪要求！", True, True, False)
        Else
            WriteW("腹板部位次楞方木抗剪强度验算 T>[T]，不满足抗剪要求！", False, True, True)
            gblnOpt = False
        End If
        mtr = Nothing
    End Sub

    ''' <summary>
    ''' Section six: main timber checks. Before the chamber and web checks it reads four tributary
    ''' dimensions, printed in cm as parallel-to-beam and perpendicular-to-beam spans. The rest of
    ''' the block follows the secondary timber layout.
    ''' </summary>
    Private Sub WritePrimaryWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strValue As String = ""
        Input(nFileNum, strValue)
        Dim nt1, nt2 As Single
        Dim q, I, W, f As Single
        Dim Force As Integer
        Dim mtr As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        Dim w_bb, h_bb As Single                           '腹板部位平行梁截面、垂直梁截面立杆间距
        Dim w_xs, h_xs As Single                           '箱室部位平行梁截面、垂直梁截面立杆间距
        ' Read order is web width, web height, chamber width, chamber height, matching the two
        ' sentences below. Swapping any of them would mislabel the regions.
        Input(nFileNum, w_bb)
        Input(nFileNum, h_bb)
        Input(nFileNum, w_xs)
        Input(nFileNum, h_xs)
        WriteS_U_D("1.底面主楞方木检算力学模型：", True, False)
        WriteS_U_D("根据主楞方木和现浇支架的平面布置方式，腹板部位取" & Format(w_bb, "###0.00") & "cm(平行梁截面)×" & Format(h_bb, "###0.00") & "cm(垂直梁截面)主楞承压面积作为检算单元；", True, False)
        WriteS_U_D("箱室部位取" & Format(w_xs, "###0.00") & "cm(平行梁截面)×" & Format(h_xs, "###0.00") & "cm(垂直梁截面)主楞承压面积作为检算单元。", True, False)
        WriteS_U_D("以主楞方木为梁体，以扣件钢管现浇支架的立杆为支座，主楞方木检算力学模型为三跨连续梁计算，作用在主楞上的荷载为集中荷载。", True, False)
        WriteS_U_D("以下按箱室部位和腹板部位分别验算：", True, False)
        WriteS_U_D("1.箱室部位底模主楞方木验算", True, False)
        ' Chamber load multipliers and result. They are printed with the same combination text as
        ' the timber and panel sections.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, q)
        WriteS_U_D("荷载设计值 q = 1.2×(q1+q3+q4)×" & Format(nt1, "###0.00") & "+1.4×(q5+q6)×" & Format(nt2, "###0.00") & "=" & Format(q, "###0.00") & "kN/m", True, False)
        WriteS_U_D("主楞的截面惯性矩 I 和截面抵抗矩 W 分别为： ", True, False)
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, I)
        WriteSpace(16, False)
        WriteS_U_D("I = " & Format(nt1, "###0.00") & "×" & Format(nt2, "###0.00") & "#3#/12 = " & Format(I, "###0.00") & "cm#4#", True, False)
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, W)
        WriteSpace(16, False)
        WriteS_U_D("W = " & Format(nt1, "###0.00") & "×" & Format(nt2, "###0.00") & "#2#/6  = " & Format(W, "###0.00") & "cm#3#", True, False)
        ' Chamber strength values for the main timber, then the flag read into the Integer Force.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, f)
        WriteS_U_D("(1)主楞强度验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("f = M / W < [f]", True, False)
        WriteSpace(20, False)
        WriteS_U_D("M = 0.100ql#2#", True, False)
        WriteS_U_D("经过计算可得 M=" & Format(nt1, "###0.00") & "N.m", True, False)
        WriteS_U_D("主楞强度计算值 f=" & Format(nt2, "###0.00") & "N/mm#2#", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("箱室部位主楞的强度验算 f < [f]=" & Format(f, "###0.00") & "N/mm#2#，满足要求！", True, True, False)
        Else
            WriteW("箱室部位主楞的强度验算 f > [f]=" & Format(f, "###0.00") & "N/mm#2#，不满足要求！", False, True, True)
            gblnOpt = False
        End If
        ' Chamber stiffness: deflection and stored limit, each printed with three decimals.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        WriteS_U_D("(2)主楞刚度验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("跨中最大挠度 v = 0.677ql#4#/100EI < [v] = l/250", True, False)
        WriteS_U_D("经过计算可得 v = " & Format(nt1, "###0.000") & "mm", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("箱室部位主楞的最大挠度 v < [v]=" & Format(nt2, "###0.000") & "mm，满足刚度要求！", True, True, False)
        Else
            WriteW("箱室部位主楞的刚度验算 v > [v]=" & Format(nt2, "###0.000") & "mm，不满足刚度要求！", False, True, True)
            gblnOpt = False
        End If
        ' Chamber shear values, then the flag.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, f)
        WriteS_U_D("(3)底模主楞方木的抗剪验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("T = 3Q/2bh < [T]", True, False)
        WriteS_U_D("经过计算最大剪力 Q = " & Format(nt1, "###0.00") & "N", True, False)
        WriteS_U_D("则截面抗剪强度计算值 T = " & Format(nt2, "###0.00") & "N/mm#2#", True, False)
        WriteS_U_D("截面抗剪强度设计值 [T] = " & Format(f, "###0.00") & "N/mm#2#", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("箱室部位主楞方木抗剪强度验算 T<[T]，满足抗剪施工要求！", True, True, False)
        Else
            WriteW("箱室部位主楞方木抗剪强度验算 T>[T]，不满足抗剪施工要求！", False, True, True)
            gblnOpt = False
        End If
        WriteS_U_D("2.腹板部位底模主楞方木验算", True, False)
        Dim nh1, nh2, nh3, nh4, nh5 As Single
        Dim Ih, Wh As Single
        ' Web block of nine values in the same order as in the secondary timber section.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nh1)
        Input(nFileNum, nh2)
        Input(nFileNum, nh3)
        Input(nFileNum, Ih)
        Input(nFileNum, nh4)
        Input(nFileNum, nh5)
        Input(nFileNum, Wh)
        WriteS_U_D("荷载设计值 q = 1.2×(q1+q2)×" & Format(nt1, "###0.00") & "+1.4×(q5+q6)×" & Format(nt2, "###0.00") & "=" & Format(nh1, "###0.00") & "kN/m", True, False)
        WriteS_U_D("主楞方木的截面惯性矩 I 和截面抵抗矩 W 分别为： ", True, False)
        WriteSpace(16, False)
        WriteS_U_D("I = " & Format(nh2, "###0.00") & "×" & Format(nh3, "###0.00") & "#3#/12 = " & Format(Ih, "###0.00") & "cm#4#", True, False)
        WriteSpace(16, False)
        WriteS_U_D("W = " & Format(nh4, "###0.00") & "×" & Format(nh5, "###0.00") & "#2#/6  = " & Format(Wh, "###0.00") & "cm#3#", True, False)
        ' Web strength, stiffness and shear follow, each reading its values and then its own flag.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, f)
        WriteS_U_D("(1)底模主楞强度验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("f = M / W < [f]", True, False)
        WriteSpace(20, False)
        WriteS_U_D("M = 0.100ql#2#", True, False)
        WriteS_U_D("经过计算可得 M=" & Format(nt1, "###0.00") & "N.m", True, False)
        WriteS_U_D("主楞强度计算值 f=" & Format(nt2, "###0.00") & "N/mm#2#", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("腹板部位主楞的强度验算 f < [f]=" & Format(f, "###0.00") & "N/mm#2#，满足要求！", True, True, False)
        Else
            WriteW("腹板部位主楞的强度验算 f > [f]=" & Format(f, "###0.00") & "N/mm#2#，不满足要求！", False, True, True)
            gblnOpt = False
        End If
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        WriteS_U_D("(2)底模主楞方木刚度验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("跨中最大挠度 v = 0.677ql#4#/100EI < [v] = l/250", True, False)
        WriteS_U_D("经过计算可得 v = " & Format(nt1, "###0.000") & "mm", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("腹板部位主楞的最大挠度 v < [v]=" & Format(nt2, "###0.000") & "mm，满足刚度要求！", True, True, False)
        Else
            WriteW("腹板部位主楞的刚度验算 v > [v]=" & Format(nt2, "###0.000") & "mm，不满足刚度要求！", False, True, True)
            gblnOpt = False
        End If
        ' Last reads of section six. The next block in the file belongs to WriteSlabLoad.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, f)
        WriteS_U_D("(3)底模主楞抗剪验算", True, False)
        WriteSpace(20, False)
        WriteS_U_D("T = 3Q/2bh < [T]", True, False)
        WriteS_U_D("经过计算最大剪力 Q = " & Format(nt1, "###0.00") & "N", True, False)
        WriteS_U_D("则截面抗剪强度计算值 T = " & Format(nt2, "###0.00") & "N/mm#2#", True, False)
        WriteS_U_D("截面抗剪强度设计值 [T] = " & Format(f, "###0.00") & "N/mm#2#", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteW("腹板部位主楞方木抗剪强度验算 T<[T]，满足抗剪要求！", True, True, False)
        Else
            WriteW("腹板部位主楞方木抗剪强度验算 T>[T]，不满足抗剪要求！", False, True, True)
            gblnOpt = False
        End If
        mtr = Nothing
    End Sub
    ''' <summary>
    ''' Fastener pole stability, used when Index is 1. It reads technical parameters, pole spacings
    ''' and length factors. Then, for the box chamber and then the web, it reads four values and a
    ''' flag, printing the first, third and fourth of them. A failing flag only changes the
    ''' sentence: this method writes both outcomes with WriteS_U_D and does not clear gblnOpt.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strValue As String = "", nt1, nt2, nt3, nt4, nt5 As Single
        Dim mtr As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        Dim nForce As Integer
        ' Leading text field, read only to advance the position to the numeric values.
        Input(nFileNum, strValue)
        '扣件现浇枝架稳定性验算
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt3)
        Input(nFileNum, nt4)
        Input(nFileNum, nt5)
        WriteS_U_D("1.技术参数", True, False)
        WriteS_U_D("立杆钢管的截面回转半径 i = " & Format(nt1, "###0.00") & "cm；", True, False)
        WriteS_U_D("立杆净截面面积 A = " & Format(nt2, "###0.00") & "cm#2#；", True, False)
        WriteS_U_D("立杆净截面抵抗矩 W = " & Format(nt3, "###0.00") & "cm#3#；", True, False)
        WriteS_U_D("钢管立杆抗压强度设计值 [f] = " & Format(nt4, "###0.00") & "×10#5# N/mm#2#；", True, False)
        WriteS_U_D("钢管扣件现浇施工支架步距 h = " & Format(nt5, "###0.00") & "m；", True, False)
        ' Four spacing values: web transverse, web longitudinal, chamber transverse, chamber
        ' longitudinal.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt3)
        Input(nFileNum, nt4)
        WriteS_U_D("腹板部位立杆间距：" & Format(nt1, "###0.00") & "(横梁向)×" & Format(nt2, "###0.00") & "mm(顺梁向)；", True, False)
        WriteS_U_D("箱室部位立杆间距：" & Format(nt3, "###0.00") & "(横梁向)×" & Format(nt4, "###0.00") & "mm(顺梁向)；", True, False)
        ' Five values: k1, u, L0 = k1·u·h, the slenderness L0/i and the stability factor. For
        ' example, k1 = 1.2, u = 1.5 and h = 1.2 m give L0 = 2160 mm; with i = 1.58 cm that is a
        ' slenderness of about 136.7.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt3)
        Input(nFileNum, nt4)
        Input(nFileNum, nt5)
        WriteS_U_D("查阅《规范》", True, False)
        WriteS_U_D("k&1& -- 计算长度附加系数，取值为：" & Format(nt1, "###0.00"), True, False)
        WriteS_U_D("u -- 计算长度系数，查表得 u = " & Format(nt2, "###0.00"), True, False)
        WriteS_U_D("立杆计算长度 L&0& = k&1&uh = " & Format(nt3, "###0.00") & "mm；", True, False)
        WriteS_U_D("长细比 L&0&/i = " & Format(nt4, "###0.00") & "；", True, False)
        WriteS_U_D("由长细比查表得到轴心受压立杆的稳定系数 Fai = " & Format(nt5, "###0.00"), True, False)
        '底模铺上在钢管上时
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt3)
        Input(nFileNum, nt4)
        WriteSpace(4, False)
        ' The chamber check prints the axial force and the stress N/(Fai*A). Its wording is chosen
        ' only by the flag read next, not by comparing the two printed numbers here.
        WriteS_U_D("2.箱室部位立杆稳定性计算", True, False)
        WriteS_U_D("箱室部位立杆的轴心压力设计值为 R&B& = " & Format(nt1, "###0.00") & "N；", True, False)
        WriteS_U_D("箱室部位钢管立杆受压应力计算值 f = N/(Fai*A) = " & Format(nt3, "###0.00") & "N/mm#2#；", True, False)
        Input(nFileNum, nForce)
        If nForce = 1 Then
            WriteS_U_D("箱室部位立杆受压强度设计值为 [f] = " & Format(nt4, "###0.00") & "N/mm#2#, 所以f < [f]，满足施工要求！", True, False)
        Else
            WriteS_U_D("箱室部位立杆受压强度设计值为 [f] = " & Format(nt4, "###0.00") & "N/mm#2#, 所以f > [f]，不满足施工要求！", True, False)
        End If
        ' Web values come after the chamber ones, in the same four-then-flag layout.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt3)
        Input(nFileNum, nt4)
        WriteSpace(4, False)
        WriteS_U_D("3.腹板部位立杆稳定性计算", True, False)
        WriteS_U_D("腹板部位立杆的轴心压力设计值为 R&B& = " & Format(nt1, "###0.00") & "N；", True, False)
        WriteS_U_D("腹板部位钢管立杆受压应力计算值 f = N/(Fai*A) = " & Format(nt3, "###0.00") & "N/mm#2#；", True, False)
        Input(nFileNum, nForce)
        If nForce = 1 Then
            WriteS_U_D("腹板部位立杆受压强度设计值为 [f] = " & Format(nt4, "###0.00") & "N/mm#2#, 所以f < [f]，满足施工要求！", True, False)
        Else
            WriteS_U_D("腹板部位立杆受压强度设计值为 [f] = " & Format(nt4, "###0.00") & "N/mm#2#, 所以f > [f]，不满足施工要求！", True, False)
        End If
        ' The closing blank line separates this section from heading nine.
        mtr.InsertLineString("", False)
        mtr = Nothing
    End Sub
    ''' <summary>
    ''' Section seven: per-pole vertical standard loads, box chamber then web. It covers pipe
    ''' self-weight, formwork weight, concrete weight, the dead-load totals and the live loads, and
    ''' ends with the fixed formula 1.2NG + 1.4NQ. It makes no checks and reads no flags.
    ''' SetBlackBold and SetDefault bracket each numbered heading.
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim mtr As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        Dim strValue As String = "", nt1, nt2, nt3, nt4, nt5 As Single, nt6, nt7 As Single, nt8, nt9 As Single
        Input(nFileNum, strValue)
        mtr.InsertLineString("", False)
        mtr.InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
        mtr.InsertLineString("", False)
        Call SetBlackBold(False)
        mtr.InsertString("1.静荷载标准值包括以下内容：", False)
        mtr.InsertLineString("", False)
        mtr.InsertLineString("", False)
        Call SetDefault(False)
        ' File order is chamber factor, web factor, a shared factor nt9, chamber result, web
        ' result. nt9 is read third but printed as the second factor of both NG1 lines.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt9)
        Input(nFileNum, nt3)
        Input(nFileNum, nt4)

        mtr.InsertString("(1)脚手架钢管的自重(kN)：", False)
        mtr.InsertLineString("", False)
        WriteSpace(12, False)
        mtr.InsertString("箱室部位 N", False)
        ' WriteDownNote attaches G1 as the lower note of the N just written. The symbol is
        ' therefore built from two calls, and their order matters.
        WriteDownNote("G1", False)
        ' Three decimals here (###0.000), so 0.0384 prints as 0.038 and 12 prints as 12.000.
        mtr.InsertString(" = " & Format(nt1, "###0.000") & "×", False)
        mtr.InsertString(Format(nt9, "###0.000"), False)
        mtr.InsertString("=" & Format(nt3, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        WriteSpace(12, False)
        mtr.InsertString("腹板部位 N", False)
        WriteDownNote("G1", False)
        mtr.InsertString(" = " & Format(nt2, "###0.000") & "×", False)
        mtr.InsertString(Format(nt9, "###0.000"), False)
        mtr.InsertString("=" & Format(nt4, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("钢管的自重计算参照《扣件式规范》附录A 双排架自重标准值，设计人员可根据情况修改。", False)
        mtr.InsertLineString("", False)


        ' nt9 is reused. It now holds the factor shared by both NG2 products and is followed by
        ' two factors per region and then the two results.
        Input(nFileNum, nt9)
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt3)
        Input(nFileNum, nt4)
        Input(nFileNum, nt5)
        Input(nFileNum, nt6)
        mtr.InsertString("(2)模板的自重(kN)：", False)
        mtr.InsertLineString("", False)
        WriteSpace(12, False)
        mtr.InsertString("箱室部位 N", False)
        WriteDownNote("G2", False)
        mtr.InsertString(" = " & Format(nt9, "###0.000") & "×", False)
        mtr.InsertString(Format(nt1, "###0.000") & "×", False)
        mtr.InsertString(Format(nt2, "###0.000"), False)
        mtr.InsertString("=" & Format(nt5, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        WriteSpace(12, False)
        mtr.InsertString("腹板部位 N", False)
        WriteDownNote("G2", False)
        mtr.InsertString(" = " & Format(nt9, "###0.000") & "×", False)
        mtr.InsertString(Format(nt3, "###0.000") & "×", False)
        mtr.InsertString(Format(nt4, "###0.000"), False)
        mtr.InsertString("=" & Format(nt6, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        ' Concrete weight is read as two separate groups of four (three factors and a product),
        ' chamber group first.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt3)
        Input(nFileNum, nt4)
        mtr.InsertString("(3)钢筋混凝土自重(kN)：", False)
        mtr.InsertLineString("", False)
        WriteSpace(12, False)
        mtr.InsertString("箱室 N", False)
        WriteDownNote("G3", False)
        mtr.InsertString(" = " & Format(nt1, "###0.000") & "×", False)
        mtr.InsertString(Format(nt2, "###0.000") & "×", False)
        mtr.InsertString(Format(nt3, "###0.000"), False)
        mtr.InsertString("=" & Format(nt4, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt3)
        Input(nFileNum, nt4)
        WriteSpace(12, False)
        mtr.InsertString("腹板 N", False)
        WriteDownNote("G3", False)
        mtr.InsertString(" = " & Format(nt1, "###0.000") & "×", False)
        mtr.InsertString(Format(nt2, "###0.000") & "×", False)
        mtr.InsertString(Format(nt3, "###0.000"), False)
        mtr.InsertString("=" & Format(nt4, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        mtr.InsertLineString("", False)
        ' The two dead-load totals are stored sums. The chamber formula lists NG4 (chamber inner
        ' load) while the web formula stops at NG3.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        mtr.InsertLineString("经计算得到，静荷载标准值: ", False)
        WriteSpace(12, False)
        mtr.InsertString("箱室部位(包括箱室内附加荷载) N", False)
        WriteDownNote("G", False)
        mtr.InsertString(" = (N", False)
        WriteDownNote("G1", False)
        mtr.InsertString("+N", False)
        WriteDownNote("G2", False)
        mtr.InsertString("+N", False)
        WriteDownNote("G3", False)
        mtr.InsertString("+N", False)
        WriteDownNote("G4", False)
        mtr.InsertString(") = " & Format(nt1, "###0.000") & "kN。", False)
        mtr.InsertLineString("", False)
        WriteSpace(12, False)
        mtr.InsertString("腹板部位 N", False)
        WriteDownNote("G", False)
        mtr.InsertString(" = (N", False)
        WriteDownNote("G1", False)
        mtr.InsertString("+N", False)
        WriteDownNote("G2", False)
        mtr.InsertString("+N", False)
        WriteDownNote("G3", False)
        mtr.InsertString(") = " & Format(nt2, "###0.000") & "kN。", False)
        mtr.InsertLineString("", False)
        Call SetBlackBold(False)
        mtr.InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
        mtr.InsertLineString("", False)
        Call SetDefault(False)
        ' Eight live-load values: two intensities shared by both regions, chamber factors nt3/nt4,
        ' web factors nt5/nt6, then results nt7 and nt8. For example, (2.000+2.000)×0.900×0.900 =
        ' 3.240 kN.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt3)
        Input(nFileNum, nt4)
        Input(nFileNum, nt5)
        Input(nFileNum, nt6)
        Input(nFileNum, nt7)
        Input(nFileNum, nt8)
        mtr.InsertLineString("经计算得到，活荷载标准值：", False)
        WriteSpace(12, False)
        mtr.InsertString("箱室处 N", False)
        WriteDownNote("Q", False)
        mtr.InsertString(" = (" & Format(nt1, "###0.000") & "+", False)
        mtr.InsertString(Format(nt2, "###0.000") & ")×", False)
        mtr.InsertString(Format(nt3, "###0.000") & "×", False)
        mtr.InsertString(Format(nt4, "###0.000"), False)
        mtr.InsertString("=" & Format(nt7, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        WriteSpace(12, False)
        mtr.InsertString("腹板处 N", False)
        WriteDownNote("Q", False)
        mtr.InsertString(" = (" & Format(nt1, "###0.000") & "+", False)
        mtr.InsertString(Format(nt2, "###0.000") & ")×", False)
        mtr.InsertString(Format(nt5, "###0.000") & "×", False)
        mtr.InsertString(Format(nt6, "###0.000"), False)
        mtr.InsertString("=" & Format(nt8, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        Call SetBlackBold(False)
        mtr.InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
        mtr.InsertLineString("", False)
        Call SetDefault(False)
        ' The design combination is fixed text with lower notes. No value is read after this, so
        ' the next field belongs to the stability section.
        mtr.InsertString("                 N = ", False)
        mtr.InsertString("1.2N", False)
        WriteDownNote("G", False)
        mtr.InsertString(" + ", False)
        mtr.InsertString("1.4N", False)
        WriteDownNote("Q", False)
        mtr.InsertLineString("", False)
        mtr = Nothing
    End Sub

    ''' <summary>
    ''' Section nine: pole vertical deformation, web then chamber. Each region reads six values (Q,
    ''' t1, t2, t3, total t, and the limit H/1000), then a flag. For example, H = 6 m gives [t] =
    ''' 6.000 mm; n = 2 and det = 0.5 give t2 = 1.000; a = 1.2×10#-5# and detT = 30 give t3 =
    ''' 6000×0.000012×30 = 2.160 mm.
    ''' </summary>
    Private Sub WritePoleFlexibility(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim mtr As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        Dim strValue As String = ""
        Dim nt1, nt2, nt3, nt4 As Single, nt5 As Single, nt6 As Single
        Dim Force As Integer
        strValue = ""
        Input(nFileNum, strValue)
        '立杆变形计算
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt3)
        Input(nFileNum, nt4)
        Input(nFileNum, nt5)
        Call WriteSpace(4, False)
        WriteS_U_D("1.技术参数", True, False)
        WriteS_U_D("立杆实际竖向高度 H = " & Format(nt1, "###0.00") & "m；", True, False)
        WriteS_U_D("立杆实际工作长度内接头数量 n = " & Format(nt2, "###0") & "；", True, False)
        WriteS_U_D("每个接头处非弹性变形值 det = " & Format(nt3, "###0.00") & "mm；", True, False)
        WriteS_U_D("钢管的计算温度差 detT = " & Format(nt4, "###0.00") & "度；", True, False)
        WriteS_U_D("立杆钢材的线膨胀系数 a = " & Format(nt5, "###0.00") & "×10#-5#；", True, False)
        ' Web values first, unlike the chamber-first order of most other sections. The file must
        ' follow the same order.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt3)
        Input(nFileNum, nt4)
        Input(nFileNum, nt5)
        Input(nFileNum, nt6)
        Call WriteSpace(4, False)
        WriteS_U_D("2.腹板部位立杆变形计算", True, False)
        WriteS_U_D("荷载组合作用下立杆轴向力 Q = " & Format(nt1, "###0.00") & "N；", True, False)
        WriteS_U_D("立杆弹性压缩变形 t1 = QH/EA = " & Format(nt2, "###0.000") & "mm；", True, False)
        WriteS_U_D("立杆接头处非弹性变形 t2 = n×det = " & Format(nt3, "###0.000") & "mm；", True, False)
        WriteS_U_D("温度差产生变形 t3 = H×a×detT = " & Format(nt4, "###0.000") & "mm；", True, False)
        WriteS_U_D("立杆总变形为 t = t1 + t2 + t3 = " & Format(nt5, "###0.000") & "mm；", True, False)
        ' As in WritePoleStability, a failing flag only changes the sentence, and gblnOpt is left
        ' as it is.
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteS_U_D("t < [t]=H/1000=" & Format(nt6, "###0.000") & "mm, 立杆轴向变形满足施工要求！", True, False)
        Else
            WriteS_U_D("t > [t]=H/1000=" & Format(nt6, "###0.000") & "mm, 立杆轴向变形不满足施工要求！", True, False)
        End If
        ' Chamber deformation values, the last reads before the optional foundation section.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        Input(nFileNum, nt3)
        Input(nFileNum, nt4)
        Input(nFileNum, nt5)
        Input(nFileNum, nt6)
        Call WriteSpace(4, False)
        WriteS_U_D("3.箱室部位立杆变形计算", True, False)
        WriteS_U_D("荷载组合作用下立杆轴向力 Q = " & Format(nt1, "###0.00") & "N；", True, False)
        WriteS_U_D("立杆弹性压缩变形 t1 = QH/EA = " & Format(nt2, "###0.000") & "mm；", True, False)
        WriteS_U_D("立杆接头处非弹性变形 t2 = n×det = " & Format(nt3, "###0.000") & "mm；", True, False)
        WriteS_U_D("温度差产生变形 t3 = H×a×detT = " & Format(nt4, "###0.000") & "mm；", True, False)
        WriteS_U_D("立杆总变形为 t = t1 + t2 + t3 = " & Format(nt5, "###0.000") & "mm；", True, False)
        Input(nFileNum, Force)
        If Force = 1 Then
            WriteS_U_D("t < [t]=H/1000=" & Format(nt6, "###0.000") & "mm, 立杆轴向变形满足施工要求！", True, False)
        Else
            WriteS_U_D("t > [t]=H/1000=" & Format(nt6, "###0.000") & "mm, 立杆轴向变形不满足施工要求！", True, False)
        End If
        mtr = Nothing
    End Sub
    ''' <summary>
    ''' Wheel-buckle stability section, run when Index is not 1. It is written for the box chamber
    ''' and then the web, in identical layouts: stability without wind, stability with wind, and
    ''' wind-induced internal forces. Each part ends with a flag that selects the verdict and clears
    ''' gblnOpt on failure. Fai in nt7, A in nt11 and W in nt16 are read early in each half and
    ''' reused by the with-wind stress line.
    ''' </summary>
    Private Sub WriteWanKouPoleStability(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strValue As String = "", i As Short

        Dim nt6 As Single, nt7 As Single, nt8 As Single, nt10 As Single, nt11 As Single
        Dim nt12 As Single, nt13 As Single, nt14 As Single, nt15 As Single, nt16 As Single, nt17 As Single, nt18 As Single, nt19 As Single, nt20 As Single
        Dim nStep As Single
        Dim nCount As Short
        Input(nFileNum, strValue)
        Dim mtr As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        mtr.InsertLineString("(一) 箱室部位：", False)
        mtr.InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
        mtr.InsertLineString("", False)
        WriteSpace(16, False)
        ' The formula image is inserted before the symbol list that explains it.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
        Call SetDefault(False)
        ' N is stored in kN and is multiplied by 1000 in the stress line to show newtons.
        Input(nFileNum, nt17)
        mtr.InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(nt17, "###0.00") & "kN", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt13)
        mtr.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(nt13, "###0.00") & "cm；", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt11)
        mtr.InsertString("　　 A", False)
        mtr.InsertString(" —— 立杆净截面面积，A", False)
        mtr.InsertString("=" & Format(nt11, "###0.000") & "cm", False)
        WriteUpNote("2", False)
        mtr.InsertString("；", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt16)
        mtr.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
        mtr.InsertString("=" & Format(nt16, "###0.000") & "cm", False)
        WriteUpNote("3", False)
        mtr.InsertString("；", False)
        mtr.InsertLineString("", False)
        ' nt20 is reused many times: first [f], later the no-wind stress, Wk and the with-wind
        ' stress. Each use prints it immediately after reading.
        Input(nFileNum, nt20)
        mtr.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        mtr.InsertString("[f]" & " = " & Format(nt20, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        mtr.InsertString("；", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt6)
        mtr.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度，a=" & Format(nt6, "###0.00") & "m；", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt8)
        mtr.InsertString("     h —— 最大步距，h=" & Format(nt8, "###0.00") & "m；", False)
        mtr.InsertLineString("", False)
        ' l0 is printed as h + 2×a using stored h, a and result. For example, h = 1.20 m and a =
        ' 0.50 m give 2.200 m.
        Input(nFileNum, nt10)
        mtr.InsertString("      l", False)
        WriteDownNote("0", False)
        mtr.InsertString(" —— 计算长度，取" & Format(nt8, "###0.000"), False)
        mtr.InsertString("+2×" & Format(nt6, "###0.000"), False)
        mtr.InsertString("=" & Format(nt10, "###0.000") & "m；", False)
        mtr.InsertLineString("", False)
        ' The slenderness line converts units for display. l0 in m ×1000 gives mm and i in cm ×10
        ' gives mm, both rounded by ###0. For example, l0 = 2.2 m and i = 1.58 cm print 2200/16,
        ' while the stored ratio (about 139) is printed as read.
        Input(nFileNum, nt14)
        mtr.InsertString("     ", False)
        ' InsertLaDing places insertion number 7 from strPath before the text. Numbers 5, 6 and 7
        ' are used for three different insertions in this section.
        PowerBmp.InsertLaDing(strPath, 7, False)
        mtr.InsertString(" —— 由长细比，为", False)
        mtr.InsertString(Format(nt10 * 1000, "###0") & "/", False)
        mtr.InsertString(Format(nt13 * 10, "###0") & "=", False)
        mtr.InsertString(Format(nt14, "###0") & "；", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt7)
        mtr.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        mtr.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        mtr.InsertString("/i 查表得到", False)
        mtr.InsertString(Format(nt7, "###0.000") & "；", False)
        mtr.InsertLineString("", False)
        ' The stress line shows N×1000 over Fai × A×100. For example, N = 20 kN, Fai = 0.360 and A
        ' = 4.24 cm#2# print 20000/(0.360×424), and the stored result of about 131.03 follows.
        Input(nFileNum, nt20)
        mtr.InsertString("经计算得到", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        mtr.InsertString("=" & Format(nt17 * 1000, "###0"), False)
        mtr.InsertString("/(" & Format(nt7, "###0.000"), False)
        mtr.InsertString("×" & Format(nt11 * 100, "###0"), False)
        mtr.InsertString(")=" & Format(nt20, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        mtr.InsertString("；", False)
        mtr.InsertLineString("", False)
        ' i is a Short flag here; 1 means the no-wind check passed.
        Input(nFileNum, i)
        If i = 1 Then
            Call WriteW("不考虑风荷载时立杆的稳定性计算σ < [f],满足要求! ", True, True, False)
        Else
            Call WriteW("箱室部位不考虑风荷载时立杆的稳定性计算σ >[f],不满足要求! ", False, True, True)
            gblnOpt = False
        End If
        mtr.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
        mtr.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL4.BMP", 100, 100, True, False)
        Call SetDefault(False)

        ' The Mw and Pr formulas are fixed text, built piece by piece so that lower and upper
        ' notes can be interleaved. No values are read until the Wk line.
        mtr.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
        WriteDownNote("W", False)
        mtr.InsertString("计算公式", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("                 M", False)
        WriteDownNote("W", False)
        mtr.InsertString("=1.4W", False)
        WriteDownNote("k", False)
        mtr.InsertString("l", False)
        WriteDownNote("a", False)
        mtr.InsertString("l", False)
        WriteDownNote("0", False)
        WriteUpNote("2", False)
        mtr.InsertString("/8-P", False)
        WriteDownNote("r", False)
        mtr.InsertString("l", False)
        WriteDownNote("0", False)
        mtr.InsertString("/4", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("风荷载产生的内外排立杆间横杆的支撑力 P", False)
        WriteDownNote("r", False)
        mtr.InsertString("计算公式", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("                 P", False)
        WriteDownNote("r", False)
        mtr.InsertString("=5×1.4W", False)
        WriteDownNote("k", False)
        mtr.InsertString("l", False)
        WriteDownNote("a", False)
        mtr.InsertString("l", False)
        WriteDownNote("0", False)
        mtr.InsertString("/16", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("其中  W", False)
        WriteDownNote("k", False)
        mtr.InsertString(" ——  风荷载标准值(kN/m", False)
        WriteUpNote("2", False)
        mtr.InsertString(")；", False)
        mtr.InsertLineString("", False)
        ' In the Wk group the result is read before its three factors and printed as 0.7×f1×f2×f3
        ' = result.
        Input(nFileNum, nt20)
        Input(nFileNum, nt6)
        Input(nFileNum, nt8)
        Input(nFileNum, nt10)
        WriteSpace(16, False)
        mtr.InsertString("W", False)
        WriteDownNote("k", False)
        mtr.InsertString("=0.7×" & Format(nt6, "###0.000") & "×", False)
        mtr.InsertString(Format(nt8, "###0.000") & "×", False)
        mtr.InsertString(Format(nt10, "###0.000"), False)
        mtr.InsertString("=" & Format(nt20, "###0.000") & "kN/m", False)
        WriteUpNote("2", False)
        mtr.InsertLineString("", False)

        ' h, la and lb overwrite nt6, nt8 and nt10. nt7, nt11 and nt16 from the no-wind part stay
        ' intact for the later stress line.
        Input(nFileNum, nt6)
        Input(nFileNum, nt8)
        Input(nFileNum, nt10)
        mtr.InsertString("      h —— 立杆的步距，" & Format(nt6, "###0.00") & "m；", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("      l", False)
        WriteDownNote("a", False)
        mtr.InsertString(" —— 立杆迎风面的间距，" & Format(nt8, "###0.00") & "m；", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("      l", False)
        WriteDownNote("b", False)
        mtr.InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(nt10, "###0.00") & "m；", False)
        mtr.InsertLineString("", False)
        ' The Pr and Mw results come first (nt19 and nStep), followed by the three factors used in
        ' both printed lines.
        Input(nFileNum, nt19)
        Input(nFileNum, nStep)
        Input(nFileNum, nt6)
        Input(nFileNum, nt8)
        Input(nFileNum, nt10)
        mtr.InsertString("风荷载产生的内外排立杆间横杆的支撑力 P", False)
        WriteDownNote("r", False)
        mtr.InsertString("=5×1.4×" & Format(nt6, "###0.000") & "×", False)
        mtr.InsertString(Format(nt8, "###0.000") & "×", False)
        mtr.InsertString(Format(nt10, "###0.000") & "/16=", False)
        mtr.InsertString(Format(nt19, "###0.000") & "kN.m；", False)

        mtr.InsertLineString("", False)
        mtr.InsertString("风荷载产生的弯矩 M", False)
        WriteDownNote("w", False)
        mtr.InsertString("=1.4×" & Format(nt6, "###0.000") & "×", False)
        mtr.InsertString(Format(nt8, "###0.000") & "×", False)
        mtr.InsertString(Format(nt10, "###0.000") & "×", False)
        ' nt10 is printed twice to render it squared in the Mw expression, and once more as the
        ' multiplier in the Pr term.
        mtr.InsertString(Format(nt10, "###0.000") & "/8 - ", False)
        mtr.InsertString(Format(nt19, "###0.000") & "×", False)
        mtr.InsertString(Format(nt10, "###0.000") & "/4 = ", False)
        mtr.InsertString(Format(nStep, "###0.000") & "kN.m；", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("      N", False)
        WriteDownNote("w", False)
        mtr.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
        mtr.InsertLineString("", False)
        WriteSpace(16, False)
        ' Nw is shown as 1.2×dead + 0.9×1.4×live = result. For example, 15.000 and 4.000 give
        ' 18.000 + 5.040 = 23.040 kN.
        Input(nFileNum, nt6)
        Input(nFileNum, nt8)
        Input(nFileNum, nt18)
        mtr.InsertString("N", False)
        WriteDownNote("w", False)
        mtr.InsertString("= 1.2×" & Format(nt6, "###0.000"), False)
        mtr.InsertString("+0.9×1.4×" & Format(nt8, "###0.000"), False)
        mtr.InsertString("=" & Format(nt18, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)

        ' The with-wind stress line shows Nw×1000/(Fai × A×100) + Mw×10#6#/(W×1000). For example,
        ' Nw = 23.04, Fai = 0.360, A = 4.24, Mw = 0.050 and W = 4.49 print
        ' 23040/(0.360×424)+50000/4490.
        Input(nFileNum, nt20)
        mtr.InsertString("经计算得到", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        mtr.InsertString("=" & Format(nt18 * 1000, "###0"), False)
        mtr.InsertString("/(" & Format(nt7, "###0.000"), False)
        mtr.InsertString("×" & Format(nt11 * 100, "###0"), False)
        mtr.InsertString(")+" & Format(nStep * 1000 * 1000, "###0"), False)
        mtr.InsertString("/" & Format(nt16 * 1000, "###0"), False)
        mtr.InsertString("=" & Format(nt20, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        mtr.InsertString("；", False)
        mtr.InsertLineString("", False)
        ' Second flag of this half; a failure clears gblnOpt just as the no-wind check does.
        Input(nFileNum, i)
        If i = 1 Then
            Call WriteW("考虑风荷载时立杆的稳定性计算σ < [f],满足要求! ", True, True, False)
        Else
            Call WriteW("箱室部位考虑风荷载时立杆的稳定性计算σ > [f],不满足要求! ", False, True, True)
            gblnOpt = False
        End If
        Call SetHead_2(False)
        mtr.InsertLineString("　　风荷载作用下的内力计算", False)
        Call SetDefault(False)
        ' Seven values: three node-load factors, the node load w, a divisor length, then the pole
        ' and diagonal forces. For example, nt10 = 0.9, nt13 = 1.2 and w = 0.5 give wv = 0.375 and
        ' ws = 1.5/1.2×0.5 = 0.625 kN.
        Input(nFileNum, nt6)
        Input(nFileNum, nt8)
        Input(nFileNum, nt10)
        Input(nFileNum, nt12)
        Input(nFileNum, nt13)
        Input(nFileNum, nt14)
        Input(nFileNum, nt15)
        mtr.InsertString("架体中每个节点的风荷载转化的集中荷载 w =", False)
        mtr.InsertString(Format(nt6, "###0.000") & "×", False)
        mtr.InsertString(Format(nt8, "###0.000") & "×", False)
        mtr.InsertString(Format(nt10, "###0.000") & "=", False)
        mtr.InsertString(Format(nt12, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("节点集中荷载w在立杆中产生的内力 w", False)
        WriteDownNote("v", False)
        mtr.InsertString("=" & Format(nt10, "###0.000"), False)
        mtr.InsertString("/" & Format(nt13, "###0.000"), False)
        mtr.InsertString("×" & Format(nt12, "###0.000"), False)
        mtr.InsertString("=" & Format(nt14, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("节点集中荷载w在斜杆中产生的内力 w", False)
        WriteDownNote("s", False)
        mtr.InsertString("=(" & Format(nt10, "###0.000"), False)
        mtr.InsertString("×" & Format(nt10, "###0.000"), False)
        mtr.InsertString("+" & Format(nt13, "###0.000"), False)
        mtr.InsertString("×" & Format(nt13, "###0.000") & ")", False)
        ' The upper note 1/2 after the bracket marks the bracketed sum of squares as raised to one
        ' half.
        WriteUpNote("1/2", False)
        mtr.InsertString("/" & Format(nt13, "###0.000"), False)
        mtr.InsertString("×" & Format(nt12, "###0.000"), False)
        mtr.InsertString("=" & Format(nt15, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        ' nCount is the step count n. Totals print as wv + (n−1)×wv and n×ws. Inside those sums it
        ' uses ###0.000, so 5 steps appear as 5.000 there but as 5 in the line above.
        Input(nFileNum, nCount)
        Input(nFileNum, nt6)
        Input(nFileNum, nt8)
        Input(nFileNum, nt10)
        Input(nFileNum, nt12)
        Input(nFileNum, nt13)
        mtr.InsertString("支撑架的步数 n=" & Format(nCount, "###0"), False)
        mtr.InsertLineString("", False)
        mtr.InsertString("节点集中荷载w在立杆中产生的内力和为", False)
        mtr.InsertString(Format(nt6, "###0.000"), False)
        mtr.InsertString("+(" & Format(nCount, "###0.000"), False)
        mtr.InsertString("-1)×" & Format(nt6, "###0.000"), False)
        mtr.InsertString("=" & Format(nt10, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("节点集中荷载w在斜杆中产生的内力和为", False)
        mtr.InsertString(Format(nCount, "###0.000"), False)
        mtr.InsertString("×" & Format(nt8, "###0.000"), False)
        mtr.InsertString("=" & Format(nt12, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("架体自重为" & Format(nt13, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        ' The comparison of the diagonal sum with the frame self-weight was done when the file was
        ' produced; only its stored flag is read here.
        Input(nFileNum, i)
        If i = 1 Then
            Call WriteW("节点集中荷载w在斜杆中产生的内力和小于架体自重,满足要求!", True, True, False)
        Else
            Call WriteW("箱室部位节点集中荷载w在斜杆中产生的内力和大于架体自重,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        mtr.InsertLineString("", False)
        Call SetDefault(False)
        ' The web half repeats the chamber half field for field. Its own N, i, A, W and [f]
        ' replace the chamber values before its with-wind stress line reuses nt7, nt11 and nt16.
        mtr.InsertLineString("(二) 腹板部位：", False)
        mtr.InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
        mtr.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
        Call SetDefault(False)
        Input(nFileNum, nt17)
        mtr.InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(nt17, "###0.00") & "kN", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt13)
        mtr.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(nt13, "###0.00") & "cm；", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt11)
        mtr.InsertString("　　 A", False)
        mtr.InsertString(" —— 立杆净截面面积，A", False)
        mtr.InsertString("=" & Format(nt11, "###0.000") & "cm", False)
        WriteUpNote("2", False)
        mtr.InsertString("；", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt16)
        mtr.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
        mtr.InsertString("=" & Format(nt16, "###0.000") & "cm", False)
        WriteUpNote("3", False)
        mtr.InsertString("；", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt20)
        mtr.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        mtr.InsertString("[f]" & " = " & Format(nt20, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        mtr.InsertString("；", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt6)
        mtr.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度，a=" & Format(nt6, "###0.00") & "m；", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt8)
        mtr.InsertString("     h —— 最大步距，h=" & Format(nt8, "###0.00") & "m；", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt10)
        mtr.InsertString("      l", False)
        WriteDownNote("0", False)
        mtr.InsertString(" —— 计算长度，取" & Format(nt8, "###0.000"), False)
        mtr.InsertString("+2×" & Format(nt6, "###0.000"), False)
        mtr.InsertString("=" & Format(nt10, "###0.000") & "m；", False)
        mtr.InsertLineString("", False)
        ' The web slenderness line uses the same unit conversions as the chamber one, so 2.2 m
        ' over 1.58 cm prints 2200/16.
        Input(nFileNum, nt14)
        mtr.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 7, False)
        mtr.InsertString(" —— 由长细比，为", False)
        mtr.InsertString(Format(nt10 * 1000, "###0") & "/", False)
        mtr.InsertString(Format(nt13 * 10, "###0") & "=", False)
        mtr.InsertString(Format(nt14, "###0") & "；", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt7)
        mtr.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        mtr.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        mtr.InsertString("/i 查表得到", False)
        mtr.InsertString(Format(nt7, "###0.000") & "；", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt20)
        mtr.InsertString("经计算得到", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        mtr.InsertString("=" & Format(nt17 * 1000, "###0"), False)
        mtr.InsertString("/(" & Format(nt7, "###0.000"), False)
        mtr.InsertString("×" & Format(nt11 * 100, "###0"), False)
        mtr.InsertString(")=" & Format(nt20, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        mtr.InsertString("；", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, i)
        If i = 1 Then
            Call WriteW("不考虑风荷载时立杆的稳定性计算σ < [f],满足要求! ", True, True, False)
        Else
            Call WriteW("腹板部位不考虑风荷载时立杆的稳定性计算σ > [f],不满足要求! ", False, True, True)
            gblnOpt = False
        End If
        mtr.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
        mtr.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL4.BMP", 100, 100, True, False)
        Call SetDefault(False)

        mtr.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
        WriteDownNote("W", False)
        mtr.InsertString("计算公式", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("                 M", False)
        WriteDownNote("W", False)
        mtr.InsertString("=1.4W", False)
        WriteDownNote("k", False)
        mtr.InsertString("l", False)
        WriteDownNote("a", False)
        mtr.InsertString("l", False)
        WriteDownNote("0", False)
        WriteUpNote("2", False)
        mtr.InsertString("/8-P", False)
        WriteDownNote("r", False)
        mtr.InsertString("l", False)
        WriteDownNote("0", False)
        mtr.InsertString("/4", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("风荷载产生的内外排立杆间横杆的支撑力 P", False)
        WriteDownNote("r", False)
        mtr.InsertString("计算公式", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("                 P", False)
        WriteDownNote("r", False)
        mtr.InsertString("=5×1.4W", False)
        WriteDownNote("k", False)
        mtr.InsertString("l", False)
        WriteDownNote("a", False)
        mtr.InsertString("l", False)
        WriteDownNote("0", False)
        mtr.InsertString("/16", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("其中  W", False)
        WriteDownNote("k", False)
        mtr.InsertString(" ——  风荷载标准值(kN/m", False)
        WriteUpNote("2", False)
        mtr.InsertString(")；", False)
        mtr.InsertLineString("", False)
        ' Web Wk group, again with the result read before its three factors.
        Input(nFileNum, nt20)
        Input(nFileNum, nt6)
        Input(nFileNum, nt8)
        Input(nFileNum, nt10)
        WriteSpace(16, False)
        mtr.InsertString("W", False)
        WriteDownNote("k", False)
        mtr.InsertString("=0.7×" & Format(nt6, "###0.000") & "×", False)
        mtr.InsertString(Format(nt8, "###0.000") & "×", False)
        mtr.InsertString(Format(nt10, "###0.000"), False)
        mtr.InsertString("=" & Format(nt20, "###0.000") & "kN/m", False)
        WriteUpNote("2", False)
        mtr.InsertLineString("", False)

        Input(nFileNum, nt6)
        Input(nFileNum, nt8)
        Input(nFileNum, nt10)
        mtr.InsertString("      h —— 立杆的步距，" & Format(nt6, "###0.00") & "m；", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("      l", False)
        WriteDownNote("a", False)
        mtr.InsertString(" —— 立杆迎风面的间距，" & Format(nt8, "###0.00") & "m；", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("      l", False)
        WriteDownNote("b", False)
        mtr.InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(nt10, "###0.00") & "m；", False)
        mtr.InsertLineString("", False)
        ' Web Pr and Mw results, then the three factors shared by both lines.
        Input(nFileNum, nt19)
        Input(nFileNum, nStep)
        Input(nFileNum, nt6)
        Input(nFileNum, nt8)
        Input(nFileNum, nt10)
        mtr.InsertString("风荷载产生的内外排立杆间横杆的支撑力 P", False)
        WriteDownNote("r", False)
        mtr.InsertString("=5×1.4×" & Format(nt6, "###0.000") & "×", False)
        mtr.InsertString(Format(nt8, "###0.000") & "×", False)
        mtr.InsertString(Format(nt10, "###0.000") & "/16=", False)
        mtr.InsertString(Format(nt19, "###0.000") & "kN.m；", False)

        mtr.InsertLineString("", False)
        mtr.InsertString("风荷载产生的弯矩 M", False)
        WriteDownNote("w", False)
        mtr.InsertString("=1.4×" & Format(nt6, "###0.000") & "×", False)
        mtr.InsertString(Format(nt8, "###0.000") & "×", False)
        mtr.InsertString(Format(nt10, "###0.000") & "×", False)
        mtr.InsertString(Format(nt10, "###0.000") & "/8 - ", False)
        mtr.InsertString(Format(nt19, "###0.000") & "×", False)
        mtr.InsertString(Format(nt10, "###0.000") & "/4 = ", False)
        mtr.InsertString(Format(nStep, "###0.000") & "kN.m；", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("      N", False)
        WriteDownNote("w", False)
        mtr.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
        mtr.InsertLineString("", False)
        WriteSpace(16, False)
        Input(nFileNum, nt6)
        Input(nFileNum, nt8)
        Input(nFileNum, nt18)
        mtr.InsertString("N", False)
        WriteDownNote("w", False)
        mtr.InsertString("= 1.2×" & Format(nt6, "###0.000"), False)
        mtr.InsertString("+0.9×1.4×" & Format(nt8, "###0.000"), False)
        mtr.InsertString("=" & Format(nt18, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        ' The web with-wind stress reuses this half's Fai, A and W, read earlier in the web part.
        Input(nFileNum, nt20)
        mtr.InsertString("经计算得到", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        mtr.InsertString("=" & Format(nt18 * 1000, "###0"), False)
        mtr.InsertString("/(" & Format(nt7, "###0.000"), False)
        mtr.InsertString("×" & Format(nt11 * 100, "###0"), False)
        mtr.InsertString(")+" & Format(nStep * 1000 * 1000, "###0"), False)
        mtr.InsertString("/" & Format(nt16 * 1000, "###0"), False)
        mtr.InsertString("=" & Format(nt20, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        mtr.InsertString("；", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, i)
        If i = 1 Then
            Call WriteW("考虑风荷载时立杆的稳定性计算σ < [f],满足要求! ", True, True, False)
        Else
            Call WriteW("腹板部位考虑风荷载时立杆的稳定性计算σ > [f],不满足要求! ", False, True, True)
            gblnOpt = False
        End If
        mtr.InsertLineString("", False)
        Call SetHead_2(False)
        mtr.InsertLineString("风荷载作用下的内力计算", False)
        Call SetDefault(False)
        ' Web internal-force values. nt13 is overwritten here as well, after its last use as i.
        Input(nFileNum, nt6)
        Input(nFileNum, nt8)
        Input(nFileNum, nt10)
        Input(nFileNum, nt12)
        Input(nFileNum, nt13)
        Input(nFileNum, nt14)
        Input(nFileNum, nt15)
        mtr.InsertString("架体中每个节点的风荷载转化的集中荷载 w =", False)
        mtr.InsertString(Format(nt6, "###0.000") & "×", False)
        mtr.InsertString(Format(nt8, "###0.000") & "×", False)
        mtr.InsertString(Format(nt10, "###0.000") & "=", False)
        mtr.InsertString(Format(nt12, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("节点集中荷载w在立杆中产生的内力 w", False)
        WriteDownNote("v", False)
        mtr.InsertString("=" & Format(nt10, "###0.000"), False)
        mtr.InsertString("/" & Format(nt13, "###0.000"), False)
        mtr.InsertString("×" & Format(nt12, "###0.000"), False)
        mtr.InsertString("=" & Format(nt14, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("节点集中荷载w在斜杆中产生的内力 w", False)
        WriteDownNote("s", False)
        mtr.InsertString("=(" & Format(nt10, "###0.000"), False)
        mtr.InsertString("×" & Format(nt10, "###0.000"), False)
        mtr.InsertString("+" & Format(nt13, "###0.000"), False)
        mtr.InsertString("×" & Format(nt13, "###0.000") & ")", False)
        WriteUpNote("1/2", False)
        mtr.InsertString("/" & Format(nt13, "###0.000"), False)
        mtr.InsertString("×" & Format(nt12, "###0.000"), False)
        mtr.InsertString("=" & Format(nt15, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nCount)
        Input(nFileNum, nt6)
        Input(nFileNum, nt8)
        Input(nFileNum, nt10)
        Input(nFileNum, nt12)
        Input(nFileNum, nt13)
        mtr.InsertString("支撑架的步数 n=" & Format(nCount, "###0"), False)
        mtr.InsertLineString("", False)
        mtr.InsertString("节点集中荷载w在立杆中产生的内力和为", False)
        mtr.InsertString(Format(nt6, "###0.000"), False)
        mtr.InsertString("+(" & Format(nCount, "###0.000"), False)
        mtr.InsertString("-1)×" & Format(nt6, "###0.000"), False)
        mtr.InsertString("=" & Format(nt10, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("节点集中荷载w在斜杆中产生的内力和为", False)
        mtr.InsertString(Format(nCount, "###0.000"), False)
        mtr.InsertString("×" & Format(nt8, "###0.000"), False)
        mtr.InsertString("=" & Format(nt12, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("架体自重为" & Format(nt13, "###0.000") & "kN", False)
        mtr.InsertLineString("", False)
        ' The last flag of the wheel-buckle section. For Index 2, the foundation block comes next
        ' in the file.
        Input(nFileNum, i)
        If i = 1 Then
            Call WriteW("节点集中荷载w在斜杆中产生的内力和小于架体自重,满足要求!", True, True, False)
        Else
            Call WriteW("腹板部位节点集中荷载w在斜杆中产生的内力和大于架体自重,不满足要求!", False, True, True)
            gblnOpt = False
        End If

        mtr = Nothing
    End Sub
    ''' <summary>
    ''' Section ten, written only for Index 2: foundation bearing. It reads the average pressures p
    ''' and then the axial forces N (chamber then web each time), the base area A, the design
    ''' bearing fg, kc and fgk, and finally two flags. For example, N = 20.00 kN on A = 0.25 m#2#
    ''' corresponds to p = 80.00, and fg = kc×fgk, e.g. 0.40×150 = 60.00.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim nt1, nt2 As Single
        Dim strValue As String = "", iForce As Short
        Input(nFileNum, strValue)
        Dim mtr As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        mtr.InsertString("立杆基础底面的平均压力应满足下式的要求", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("                   p ≤ f", False)
        WriteDownNote("g", False)
        mtr.InsertLineString("", False)
        ' Chamber and web average pressures are printed on one line, chamber first.
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        mtr.InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False)
        WriteUpNote("2", False)
        mtr.InsertString(")，p = N/A；", False)
        mtr.InsertString("箱室处 p = " & Format(nt1, "###0.00"), False)
        mtr.InsertString(", 腹板处 p = " & Format(nt2, "###0.00"), False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt1)
        Input(nFileNum, nt2)
        mtr.InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；", False)
        mtr.InsertString("箱室处 N = " & Format(nt1, "###0.00"), False)
        mtr.InsertString(", 腹板处 N = " & Format(nt2, "###0.00"), False)
        mtr.InsertLineString("", False)
        ' A single base area is shared by both regions.
        Input(nFileNum, nt1)
        mtr.InsertString("      A", False)
        mtr.InsertString(" —— 基础底面面积 (m", False)
        WriteUpNote("2", False)
        mtr.InsertString(")；A", False)
        mtr.InsertString(" = " & Format(nt1, "###0.00"), False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt1)
        mtr.InsertString("     f", False)
        WriteDownNote("g", False)
        mtr.InsertString(" —— 地基承载力设计值 (kN/m", False)
        WriteUpNote("2", False)
        mtr.InsertString(")；f", False)
        WriteDownNote("g", False)
        mtr.InsertString(" = " & Format(nt1, "###0.00"), False)
        mtr.InsertLineString("", False)
        mtr.InsertString("地基承载力设计值应按下式计算", False)
        mtr.InsertLineString("", False)
        mtr.InsertString("                   f", False)
        WriteDownNote("g", False)
        mtr.InsertString(" = k", False)
        WriteDownNote("c", False)
        mtr.InsertString(" × f", False)
        WriteDownNote("gk", False)
        mtr.InsertLineString("", False)
        ' kc and fgk are read after fg has already been printed; the product shown earlier is the
        ' stored value, not recomputed here.
        Input(nFileNum, nt1)
        mtr.InsertString("其中  k", False)
        WriteDownNote("c", False)
        mtr.InsertString(" —— 脚手架地基承载力调整系数；k", False)
        WriteDownNote("c", False)
        mtr.InsertString(" = " & Format(nt1, "###0.00"), False)
        mtr.InsertLineString("", False)
        Input(nFileNum, nt1)
        mtr.InsertString("     f", False)
        WriteDownNote("gk", False)
        mtr.InsertString(" —— 地基承载力特征值；f", False)
        WriteDownNote("gk", False)
        mtr.InsertString(" = " & Format(nt1, "###0.00"), False)
        mtr.InsertLineString("", False)
        ' Two separate flags, chamber then web. Either one can clear gblnOpt independently.
        Input(nFileNum, iForce)
        If iForce = 1 Then
            Call WriteW("箱室处地基承载力的计算满足要求!", True, True, False)
        Else
            Call WriteW("箱室处地基承载力的计算不满足要求!", False, True, True)
            gblnOpt = False
        End If
        Input(nFileNum, iForce)
        If iForce = 1 Then
            Call WriteW("腹板处地基承载力的计算满足要求!", True, True, False)
        Else
            Call WriteW("腹板处地基承载力的计算不满足要求!", False, True, True)
            gblnOpt = False
        End If
        mtr = Nothing
    End Sub
End Class
