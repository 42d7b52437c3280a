' Writes sections of a formwork support calculation report into the rich-text control
' frmTestMyControl.MyRechTxt1, using numbers that are read from an open file rather than computed
' here. Each method reads its values with Input in a fixed order, so the order of reads must match
' the order of records in the file; a skipped or extra read shifts every later value. Class fields
' such as nMark_SB, nMark_nTypeYG, nMark_GuiFan and nTP_Zhi decide which text is written and which
' reads happen. Pass or fail results come either from flags in the file or from thresholds checked
' here, and any failure sets gblnOpt to False. SetBlackBold and SetDefault switch the style around
' each heading.
Imports System.Math
Imports ZalvaNo.Platform.Adapters

Partial Public Class Jsj_PanKouBeamGZNew2021
    Inherits ClsBK

    ''' <summary>
    ''' Reads the load records and prints the dead-load, live-load and load-combination text. The
    ''' number of records read depends on the branch taken, so the file must have been written for
    ''' the same nMark_SB and nMark_nTypeYG values.
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fL1 As Single, fL2 As Single, fL3 As Single, fL4 As Single, fL5 As Single
        Dim fG As Single
        Dim ntx As Integer

        Dim strTemp As String = ""
        ' The first record is read as a string and then ignored. Reading it moves the file
        ' position past it, so the numeric reads below line up with their records.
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
            ' The three G1 values are printed exactly as stored, so the result shown is fL5 from
            ' the file, not fL1×fL2 worked out here. The format "###0.000" keeps at least one
            ' whole-number digit and three decimals, so 0.5 prints as 0.500.
            Input(nFileNum, fL1) '脚手架钢管的重量kN/m
            Input(nFileNum, fL2) '脚手架钢管根部
            Input(nFileNum, fL5) '脚手架钢管的重量kN
            .InsertString("(1)脚手架钢管的自重(kN)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G1", False)
            .InsertString(" = " & Format(fL1, "###0.000") & "×", False)
            .InsertString(Format(fL2, "###0.000"), False)
            .InsertString("=" & Format(fL5, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString("钢管的自重根据脚手架组成自动计算。", False)
            .InsertLineString("", False)
            ' When nMark_SB is 1, the formwork layout is used: formwork, slab self-weight, then
            ' construction and vibration loads. Any other value selects the railing, scaffold
            ' board and stacked-load layout, which reads a different number of records.
            If nMark_SB = 1 Then '有模板的情况
                Input(nFileNum, fL1) '单位面积模板的重量
                Input(nFileNum, fL2) '梁宽
                Input(nFileNum, fL3) '净跨
                Input(nFileNum, fL5) '模板的重量kN/m
                .InsertString("(2)模板的自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G2", False)
                .InsertString(" = " & Format(fL1, "###0.000") & "×", False)
                .InsertString(Format(fL2, "###0.000") & "×", False)
                .InsertString(Format(fL3, "###0.000"), False)
                .InsertString("=" & Format(fL5, "###0.000") & "kN", False)
                .InsertLineString("", False)
                ' When nMark_nTypeYG is 2, all five slab values are still read so the file
                ' position stays right, but no G3 line is printed. Only fL1 is kept, in fG, so it
                ' can be added into the live-load sum later.
                If nMark_nTypeYG = 2 Then '用于阳光板下
                    Input(nFileNum, fL1) '结构构件自重
                    Input(nFileNum, fL2) '单位面积结构体积
                    Input(nFileNum, fL3) '梁宽
                    Input(nFileNum, fL4) '混凝土密度
                    Input(nFileNum, fL5) '楼板自重
                    ' fG is set only here. In every other path it keeps its default value of 0 and
                    ' is never printed.
                    fG = fL1
                Else
                    Input(nFileNum, fL1) '单位面积结构体积
                    Input(nFileNum, fL2) '梁宽
                    Input(nFileNum, fL3) '净跨长度（支座中心距）
                    Input(nFileNum, fL4) '混凝土密度
                    Input(nFileNum, fL5) '楼板自重
                    .InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
                    .InsertLineString("", False)
                    WriteSpace(12, False)
                    .InsertString("N", False)
                    WriteDownNote("G3", False)
                    .InsertString(" = " & Format(fL1, "###0.000") & "×", False)
                    .InsertString(Format(fL2, "###0.000") & "×", False)
                    .InsertString(Format(fL3, "###0.000") & "×", False)
                    .InsertString(Format(fL4, "###0.000"), False)
                    .InsertString("=" & Format(fL5, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                End If
                .InsertLineString("", False)
                ' The total fL5 comes from the file. The sum printed around it is only a label,
                ' and its terms are not added together here.
                Input(nFileNum, fL5) '静荷载标准值
                ' When nMark_GuiFan is 3, only the wording changes to show a 0.9 factor. No
                ' multiplication by 0.9 happens here; the stored fL5 is printed either way.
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
                ' The G3 term is left out of the label when nMark_nTypeYG is 2, which matches the
                ' branch above that printed no G3 line.
                If nMark_nTypeYG <> 2 Then
                    .InsertString("+N", False)
                    WriteDownNote("G3", False)
                End If
                .InsertString(") = " & Format(fL5, "###0.000") & "kN。", False)
                .InsertLineString("", False)
                SetBlackBold(False)
                If nMark_nTypeYG = 2 Then
                    .InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。", False)
                Else
                    .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
                End If
                .InsertLineString("", False)
                SetDefault(False)
                Input(nFileNum, fL1) '施工活荷载
                Input(nFileNum, fL2) '混凝土振捣活荷载
                Input(nFileNum, fL3) '梁宽
                Input(nFileNum, fL4) '梁中心间距
                Input(nFileNum, fL5) '活荷载标准值
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N", False)
                    WriteDownNote("Q", False)
                    .InsertString(" = 0.9×(" & Format(fL1, "###0.000") & "+", False)
                Else
                    .InsertString("经计算得到，活荷载标准值 N", False)
                    WriteDownNote("Q", False)
                    .InsertString(" = (" & Format(fL1, "###0.000") & "+", False)
                End If
                ' fG appears in the live-load sum only when nMark_nTypeYG is 2. For example,
                ' fL1=2.000, fL2=2.000 and fG=1.500 print as (2.000+2.000+1.500)× followed by the
                ' width and spacing.
                If nMark_nTypeYG = 2 Then
                    .InsertString(Format(fL2, "###0.000") & "+" & Format(fG, "###0.000") & ")×", False)
                Else
                    .InsertString(Format(fL2, "###0.000") & ")×", False)
                End If
                .InsertString(Format(fL3, "###0.000") & "×", False)
                .InsertString(Format(fL4, "###0.000"), False)
                .InsertString("=" & Format(fL5, "###0.000") & "kN", False)
                .InsertLineString("", False)
            Else
                ' This layout reads three groups of values, for the railing, the scaffold board
                ' and the stacked load. Next it reads one dead-load total, and then four values
                ' for the construction live load.
                Input(nFileNum, fL1) '栏杆的自重（kg/m）
                Input(nFileNum, fL2) '栏杆长度
                Input(nFileNum, fL5) '栏杆的重量kN
                .InsertString("(2)栏杆的自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G2", False)
                .InsertString(" = " & Format(fL1, "###0.000") & "×", False)
                .InsertString(Format(fL2, "###0.000"), False)
                .InsertString("=" & Format(fL5, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, fL1) '单位面积脚手板自重
                Input(nFileNum, fL2) '宽
                Input(nFileNum, fL3) '长
                Input(nFileNum, fL5) '脚手板自重
                .InsertString("(3)脚手板自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G3", False)
                .InsertString(" = " & Format(fL1, "###0.000") & "×", False)
                .InsertString(Format(fL2, "###0.000") & "×", False)
                .InsertString(Format(fL3, "###0.000"), False)
                .InsertString("=" & Format(fL5, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, fL1) '单位面积堆放物重量
                Input(nFileNum, fL2) '宽
                Input(nFileNum, fL3) '长
                Input(nFileNum, fL5) '堆放物重量
                .InsertString("(4)堆放荷载(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G4", False)
                .InsertString(" = " & Format(fL1, "###0.000") & "×", False)
                .InsertString(Format(fL2, "###0.000") & "×", False)
                .InsertString(Format(fL3, "###0.000"), False)
                .InsertString("=" & Format(fL5, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' Here the total is always labelled as the plain sum of G1 to G4. The 0.9 wording
                ' is never shown in this layout, whatever nMark_GuiFan holds.
                Input(nFileNum, fL5) '静荷载标准值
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
                .InsertString(" = " & Format(fL5, "###0.000") & "kN。", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                SetBlackBold(False)
                .InsertString("2.活荷载为施工荷载标准值产生的荷载。", False)
                .InsertLineString("", False)
                SetDefault(False)

                Input(nFileNum, fL1) '施工荷载
                Input(nFileNum, fL2) '宽
                Input(nFileNum, fL3) '长
                Input(nFileNum, fL5) '荷载标准值
                .InsertString("经计算得到，活荷载标准值 N", False)
                WriteDownNote("Q", False)
                .InsertString(" = " & Format(fL1, "###0.000") & "×", False)
                .InsertString(Format(fL2, "###0.000") & "×", False)
                .InsertString(Format(fL3, "###0.000"), False)
                .InsertString("=" & Format(fL5, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            ' Both integers are read into ntx and then discarded. They are read only so that the
            ' next reader of the file starts after them.
            Input(nFileNum, ntx) '收起
            Input(nFileNum, ntx) '三种风荷载收起，永远是在最下面
            SetBlackBold(False)
            .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' The combination factors come from the class fields fDeadL_XiShu and fLiveL_XiShu,
            ' not from the file, and are printed with two decimals. For example, 1.2 and 1.4 print
            ' as N = 1.20N + 1.40N, with G and Q as the subscripts.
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

    ''' <summary>
    ''' Chooses which keel and support-beam sections to write based on nTP_Zhi. The body of each
    ''' section is handed to ComMB_Fun.WriteBookFunction with a section code, and every call shares
    ''' the same file number.
    ''' </summary>
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strTemp As String = ""

        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            ' The tests run in this order: 7, then 3 or less or 8, then 9, then 6. Any other
            ' value, such as 4, 5 or anything above 9, writes nothing; only the leading string
            ' record is read.
            If nTP_Zhi = 7 Then
                SetBlackBold(False)
                .InsertString("（一）梁底龙骨计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ' Write_MB_ProduceA runs before section code 3 in both branches that use code 3,
                ' and it gets the same file number.
                Write_MB_ProduceA(nFileNum, strWork) '生成参数
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                SetBlackBold(False)
                .InsertString("（二）梁底顶托梁计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then
                SetBlackBold(False)
                .InsertString("（一）梁底龙骨计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            ElseIf nTP_Zhi = 9 Then
                SetBlackBold(False)
                .InsertString("（一）上层龙骨计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                Write_MB_ProduceA(nFileNum, strWork) '生成参数
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                SetBlackBold(False)
                .InsertString("（二）下层龙骨计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            ElseIf nTP_Zhi = 6 Then
                SetBlackBold(False)
                .InsertString("（一）梁底顶托梁计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ' When nTP_Zhi is 6, only the support-beam section is written, using code 13.
                ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Prints the bending, deflection and support-reaction checks for a double-channel-steel
    ''' support beam. Every number and both pass flags come from the file; the only derived value is
    ''' the span shown in millimetres.
    ''' </summary>
    Private Sub WriteCaoGangTuoBeam(ByVal nFileNum As Integer, ByVal nType As Integer, ByVal strPath As String)
        Dim strXingGang As String = ""
        Dim C0 As Single
        Dim fMQ As Single
        Dim fT_HeiLi_E, fT_HeiLi_EI As Single
        Dim fT_W, fT_I As Single
        Dim fP_GL, fP_GZ As Single
        Dim fZB As Single
        Dim fh As Single
        Dim fL_I As Single
        Dim nTemp As Integer
        Dim strTemp As String = ""

        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            ' The twelve numeric reads follow the record order in the file. Each one is read so
            ' that the two flag reads below land on the right records.
            Input(nFileNum, strXingGang) '型钢类型
            Input(nFileNum, fMQ) '线荷载
            Input(nFileNum, fP_GL) '每根龙骨传递给顶托梁的荷载(kN)
            Input(nFileNum, C0) '悬挑长度 m
            Input(nFileNum, fT_HeiLi_EI) '弯矩M
            Input(nFileNum, fT_HeiLi_E) 'M/W
            Input(nFileNum, fZB) '托梁跨度 m
            Input(nFileNum, fT_I)
            Input(nFileNum, fT_W) '受弯截面模量W
            Input(nFileNum, fP_GZ)
            Input(nFileNum, fh) '最大挠度 mm
            Input(nFileNum, fL_I) '支座反力

            .InsertLineString("盘扣式模板支架可采用双槽钢搁置在连接盘上作为支撑模板面板及楞木的托梁。", False)
            .InsertLineString("双槽钢型钢类型选择为" & strXingGang, False)
            WriteT3("1、双槽钢托梁受弯承载力计算", False)
            .InsertLineString("双槽钢水平杆上的弯矩按下式计算：", False)
            .InsertLineString("    M = F×c", False)
            .InsertLineString("式中：M－双槽钢弯矩；", False)
            .InsertLineString("　　：F－单根双槽钢托梁承担的竖向荷载一半；", False)
            .InsertLineString("　　：c－模板木楞梁至双槽钢托梁端部水平距离。", False)
            .InsertLineString("双槽钢托梁的受弯承载力应满足：", False)
            .InsertLineString("    M / W < f", False)
            .InsertLineString("式中：W－双槽钢的截面模量;", False)
            .InsertLineString("     f－钢材强度取215N/mm2。", False)
            .InsertLineString("", False)
            ' M is shown as F×c followed by the stored moment fT_HeiLi_EI. For example, F=3.00 and
            ' c=0.50 show a result of 1.50 kN.m.
            .InsertLineString("      M=" & Format(fP_GL, "###0.00") & "×" & Format(C0, "###0.00") & "=" & Format(fT_HeiLi_EI, "###0.00") & " kN.m", False)
            ' The text turns kN·m into N·mm (×1000×1000) and W from cm³ into mm³ (×1000). For
            ' example, M=1.50 and W=10.00 give 1.5e6/1e4 = 150.00 N/mm2. The result actually
            ' printed is the stored fT_HeiLi_E, not this quotient.
            .InsertLineString("      M / W = " & Format(fT_HeiLi_EI, "###0.00") & _
                    "×1000×1000/(" & Format(fT_W, "###0.00") & _
                    "×1000) = " & Format(fT_HeiLi_E, "###0.00") & "N/mm2", False)
            ' A flag value of 1 means the check passed. Any other value prints the failure line
            ' and sets gblnOpt to False, and nothing here sets it back to True.
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                WriteW("双槽钢托梁受弯强度　M / W <  f，满足要求!", True, True, False)
            Else
                WriteW("双槽钢托梁受弯强度　M / W >  f，不满足要求!", False, True, True)
                gblnOpt = False
            End If
            WriteT3("2、双槽钢托梁挠度计算", False)
            .InsertLineString("双槽钢托梁的挠度应符合下式规定：", False)
            ' The formula image path is built by plain concatenation, so strPath must end with a
            ' path separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\pk_v.BMP", 100, 100, True, False)
            .InsertLineString(" 经计算　Vmax = " & Format(fh, "###0.00") & "mm", False)
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                ' fZB is the span in metres, shown here in millimetres; for example, 1.2 prints as
                ' 1200/150.
                WriteW("双槽钢托梁挠度　Vmax <  [v]=" & Format(fZB * 1000, "###0") & "/150和10mm，满足要求!", True, True, False)
            Else
                WriteW("双槽钢托梁挠度　Vmax >  [v]=" & Format(fZB * 1000, "###0") & "/150和10mm，不满足要求!", False, True, True)
                gblnOpt = False
            End If
            WriteT3("3、双槽钢托梁支座力", False)
            ' The reaction label adds twice the keel load to the line load times the span, then
            ' halves the total. For example, F=3.000, q=1.000 and L=1.200 give (6.000+1.200)/2 =
            ' 3.600. The value printed at the end is still the stored fL_I.
            WriteZWL_U_D("支座反力: N = (" & Format(fP_GL, "###0.000") & "×2 + " & Format(fMQ, "###0.000") & "×" & Format(fZB, "###0.000") & ")/2 = " & Format(fL_I, "###0.000") & "kN", True, False)
        End With
    End Sub

    ''' <summary>
    ''' Prints the loads on poles shared by the beam and slab, and then the clamp anti-slip check.
    ''' After reading its records, it works out only the maximum pole loads and the clamp result.
    ''' </summary>
    Private Sub WriteBeamSlabPoleCalculation(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim strTemp As String = ""
        Dim fL0, fL1, fL2, fL3, fLL1, fLL2, fLL3, fLL4, fL5, fL6, fL7, fNL0, fNL1, fNL2, gPl_s As Single
        Dim fbl, fbr As Single
        Dim fFy_max, fFy_m As Single
        Dim nTemp As Integer
        Dim nn As Integer
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            ' The records must be read in exactly this order. fL7 is read twice, and the second
            ' value, which replaces the first, is the one printed in the slab-load formula.
            Input(nFileNum, fL0) '左侧立杆承受梁端荷载
            Input(nFileNum, fL1) '右侧立杆承受梁端荷载
            Input(nFileNum, gPl_s) '梁两侧梁板共用立杆承受楼板荷载
            Input(nFileNum, fL3)
            Input(nFileNum, fLL1)
            Input(nFileNum, fLL2)
            Input(nFileNum, fLL3)
            Input(nFileNum, fLL4)
            Input(nFileNum, fL5)
            Input(nFileNum, fL6)
            Input(nFileNum, fL7)
            Input(nFileNum, fL2)
            Input(nFileNum, fNL0)
            ' nTimes is a class field, not a local variable, so reading into it here changes its
            ' value for the rest of the class too.
            Input(nFileNum, nTimes) '立杆承受梁端荷载=nTimes*fL0
            Input(nFileNum, fL7)
            Input(nFileNum, fNL1) '左侧立杆承受总荷载
            Input(nFileNum, fNL2) '右侧立杆承受总荷载
            Input(nFileNum, fbl)
            Input(nFileNum, nTemp)
            Input(nFileNum, nn)
            Input(nFileNum, fFy_m) '梁底立杆受力最大值
            Input(nFileNum, fbr)
            '以上是梁板计算的部份
            WriteZWL_U_D("(1)梁板共用立杆荷载计算 ", True, False)
            WriteZWL_U_D("梁两侧梁板共用立杆承受楼板荷载计算： ", True, False)
            ' The {n:f} format prints fixed-point numbers using the current culture's default
            ' number of decimals. The eleven arguments fill the formula slots in order, and gPl_s
            ' is the result.
            WriteZWL_U_D(String.Format("N&0& = {0:f}×({1:f}×({2:f}+{3:f}×{4:f})+{5:f}×{6:f})×({7:f}+{8:f}/2)×{9:f} = {10:f} kN", fL3, fLL1, fLL3, fLL4, fL6, fLL2, fL5, fL7, fL2, fNL0, gPl_s), True, False)
            ' The beam-end load nTimes×fL0 is worked out here. For example, nTimes=2 and fL0=4.500
            ' give 9.00 kN, but the total N1 printed next is the stored fNL1.
            WriteZWL_U_D("左侧立杆承受梁端荷载为 N&L& = n×N&L0& = " & Format(nTimes, "###0") & "×" & Format(fL0, "###0.000") & "=" & Format(nTimes * fL0, "###0.00") & "kN", True, False)
            WriteZWL_U_D("左侧立杆承受总荷载为 N&1& = N&L&+N&0& = " & Format(nTimes * fL0, "###0.00") & "+" & Format(gPl_s, "###0.00") & "=" & Format(fNL1, "###0.00") & "kN", True, False)
            WriteZWL_U_D("", True, False)
            WriteZWL_U_D("右侧立杆承受梁端荷载为 N&R& = n×N&R0& = " & Format(nTimes, "###0") & "×" & Format(fL1, "###0.000") & "=" & Format(nTimes * fL1, "###0.00") & "kN", True, False)
            WriteZWL_U_D("右侧立杆承受总荷载为 N&2& = N&R&+N&0& = " & Format(nTimes * fL1, "###0.00") & "+" & Format(gPl_s, "###0.00") & "=" & Format(fNL2, "###0.00") & "kN", True, False)

            ' When nn is above 2, the beam-bottom pole value fFy_m is included in the maximum; for
            ' example, fNL1=10, fNL2=12 and fFy_m=15 give 15. When nn is 2 or less, only the two
            ' side poles count.
            If nn > 2 Then
                fFy_max = Max(Max(fNL1, fNL2), fFy_m)
                WriteZWL_U_D("梁底立杆受力最大值为 N&m& = " & Format(fFy_m, "###0.00") & "kN", True, False)
                WriteZWL_U_D("梁两侧及梁底立杆受力最大值为 N&max& = max(N&1&,N&m&,N&2&) = " & Format(fFy_max, "###0.00") & "kN", True, False)
            Else
                fFy_max = Max(fNL1, fNL2)
                WriteZWL_U_D("梁两侧立杆受力最大值为 N&max& = max(N&1&,N&2&) = " & Format(fFy_max, "###0.00") & "kN", True, False)
            End If
            WriteZWL_U_D("(2)扣件抗滑力计算 ", True, False)
            .InsertLineString("龙骨与梁两侧立杆连接时，扣件的抗滑承载力按照下式计算:", False)
            WriteSpace(32, False)
            WriteZWL_U_D("R ≤ R&c&", True, False)
            WriteZWL_U_D("其中  R&c& —— 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；", True, False)
            WriteZWL_U_D("     R —— 龙骨传给两侧共用立杆的竖向作用力设计值。", True, False)
            ' fFy_max is overwritten here. The clamp check uses only the two beam-end loads, not
            ' the pole maximum printed above.
            fFy_max = Max(nTimes * fL0, nTimes * fL1)
            WriteZWL_U_D("荷载的计算值  R = max(N&L&,N&R&) = max(" & Format(nTimes * fL0, "###0.00") & "," & Format(nTimes * fL1, "###0.00") & ") = " & Format(fFy_max, "###0.00") & "kN", True, False)
            ' The thresholds are in kN. A load of 8 or less passes with a single clamp, and a load
            ' above 8 up to 12 passes with double clamps. Above 12 the check fails and gblnOpt is
            ' set to False; for example, 9.00 selects double clamps.
            If fFy_max <= 8 Then
                WriteW("采用单扣件，抗滑承载力的设计计算满足要求!", True, True, False)
            ElseIf fFy_max <= 12 Then
                WriteW("单扣件抗滑承载力的设计计算不满足要求,采用双扣件满足抗滑承载力要求!", True, True, False)
            Else
                WriteW("双扣件抗滑承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("", True, False)
            SetDefault(False)
            WriteZWL_U_D("当直角扣件的拧紧力矩达40--65N.m时,试验表明:单扣件在12kN的荷载下会滑动,其抗滑承载力可取8.0kN.", True, False)
        End With
    End Sub

End Class
