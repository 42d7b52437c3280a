' Writes the load-collection, beam-bottom keel and support-beam, double channel-steel support-beam
' and beam-slab pole sections of a calculation document for a disk-lock formwork support. Each
' method reads a fixed sequence of precomputed values from an open sequential file with Input. It
' renders them as formulas into the rich-text control frmTestMyControl.MyRechTxt1 through helpers
' such as SetBlackBold, SetDefault, WriteDownNote, WriteZWL_U_D and WriteW. Apart from a few
' products and maxima, nothing is recalculated here, so each method's reads must match the file's
' order item for item; one extra or skipped Input shifts every later value. A failed pass/fail
' check sets the shared flag gblnOpt to False, and nothing here sets it back to True.
Imports DevExpress.XtraEditors

Imports TXTextControl
Imports TXTextControl.Tools
Imports TXTextControl.Tools.DocumentWriter
Imports SlabBeam_New
Imports PlateBeamAPI

''' <summary>
''' 盘扣式站杆计算
''' </summary>
''' <remarks></remarks>
Partial Public Class Jsj_PanKouBeamGZNew2018
    Inherits ClsBK

    '静荷载折算值
    '活荷载折算值


    ''' <summary>
    ''' 生成荷载集计到计算书
    ''' </summary>
    ''' <param name="nFileNum"></param>
    ''' <remarks></remarks>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)

        ' Reads the load items in file order: the G1 pipe self-weight record, then one of two
        ' branches chosen by nMark_SB, then two trailing integers. fA, fB, fC and f1 are scratch
        ' slots reused for each formula's factors, and f2 holds the result printed after the
        ' equals sign.
        Dim str As String = ""
        Dim fA As Single, fB As Single, fC As Single, f1 As Single, f2 As Single
        Dim F As Single

        ' Consumes the leading label string; it is not printed, but without this read every
        ' numeric value after it would land in the wrong variable.
        Input(nFileNum, str)
        With frmTestMyControl.MyRechTxt1

            .InsertLineString("", False)
            .InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
            .InsertLineString("", False)

            SetBlackBold(False)
            .InsertString("1.静荷载标准值包括以下内容：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            SetDefault(False)

            ' G1 record: two factors and their result. For example fA=12.5, fB=0.04 and f2=0.5
            ' print "12.500×0.040=0.500kN", because "###0.000" always shows three decimals.
            Input(nFileNum, fA)
            Input(nFileNum, fB)
            Input(nFileNum, f2)

            .InsertString("(1)脚手架钢管的自重(kN)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G1", False)
            .InsertString(" = " & Format(fA, "###0.000") & "×", False)
            .InsertString(Format(fB, "###0.000"), False)
            .InsertString("=" & Format((f2), "###0.000") & "kN", False)
            .InsertLineString("", False)

            '钢管自重 
            .InsertString("钢管的自重根据脚手架组成自动计算。", False)
            .InsertLineString("", False)

            '模板支架
            If nMark_SB = 1 Then

                Input(nFileNum, fA)
                Input(nFileNum, fB)
                Input(nFileNum, fC)
                Input(nFileNum, f2)

                .InsertString("(2)模板的自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G2", False)
                .InsertString(" = " & Format(fA, "###0.000") & "×", False)
                .InsertString(Format(fB, "###0.000") & "×", False)
                .InsertString(Format(fC, "###0.000"), False)
                .InsertString("=" & Format(f2, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' When nMark_nTypeYG is 2, the five G3 values are still read so the file stays
                ' aligned, but no G3 line is printed; only fA is kept, in F, for the live-load
                ' formula below.
                If nMark_nTypeYG = 2 Then

                    Input(nFileNum, fA)
                    Input(nFileNum, fB)
                    Input(nFileNum, fC)
                    Input(nFileNum, f1)
                    Input(nFileNum, f2)
                    ' F is assigned only on this path and printed only on the matching
                    ' nMark_nTypeYG = 2 path of the live-load line, so its default of zero never
                    ' appears in the text.
                    F = fA

                Else    '现浇楼板

                    Input(nFileNum, fA)
                    Input(nFileNum, fB)
                    Input(nFileNum, fC)
                    Input(nFileNum, f1)
                    Input(nFileNum, f2)

                    .InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
                    .InsertLineString("", False)
                    WriteSpace(12, False)
                    .InsertString("N", False)
                    WriteDownNote("G3", False)
                    .InsertString(" = " & Format(fA, "###0.000") & "×", False)
                    .InsertString(Format(fB, "###0.000") & "×", False)
                    .InsertString(Format(fC, "###0.000") & "×", False)
                    .InsertString(Format(f1, "###0.000"), False)
                    .InsertString("=" & Format(f2, "###0.000") & "kN", False)
                    .InsertLineString("", False)


                End If
                .InsertLineString("", False)
                ' Reads the total dead load; the text shows only the symbolic sum of the G terms
                ' followed by this value.
                Input(nFileNum, f2)

                '静荷载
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
                ' G3 is left out of the sum exactly when its line was suppressed above, so the
                ' symbolic formula lists the same items as the lines printed before it.
                If nMark_nTypeYG <> 2 Then
                    .InsertString("+N", False)
                    WriteDownNote("G3", False)
                End If
                .InsertString(") = " & Format(f2, "###0.000") & "kN。", False)
                .InsertLineString("", False)

                SetBlackBold(False)
                If nMark_nTypeYG = 2 Then
                    .InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。", False)
                Else
                    .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)

                End If
                .InsertLineString("", False)
                SetDefault(False)

                ' Live-load record: fA and fB are the summed load terms, fC and f1 the
                ' multipliers, f2 the result. With nMark_nTypeYG = 2 the saved F becomes a third
                ' term, e.g. fA=2, fB=1, F=4, fC=0.9, f1=0.9 print
                ' "(2.000+1.000+4.000)×0.900×0.900".
                Input(nFileNum, fA)
                Input(nFileNum, fB)
                Input(nFileNum, fC)
                Input(nFileNum, f1)
                Input(nFileNum, f2)

                '活荷载
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N", False)
                    WriteDownNote("Q", False)
                    .InsertString(" = 0.9×(" & Format(fA, "###0.000") & "+", False)
                Else
                    .InsertString("经计算得到，活荷载标准值 N", False)
                    WriteDownNote("Q", False)
                    .InsertString(" = (" & Format(fA, "###0.000") & "+", False)
                End If
                If nMark_nTypeYG = 2 Then
                    .InsertString(Format(fB, "###0.000") & "+" & Format(F, "###0.000") & ")×", False)
                Else
                    .InsertString(Format(fB, "###0.000") & ")×", False)
                End If

                .InsertString(Format(fC, "###0.000") & "×", False)
                .InsertString(Format((f1), "###0.000"), False)
                .InsertString("=" & Format(f2, "###0.000") & "kN", False)
                .InsertLineString("", False)


            Else    '模板工程

                ' Railing (G2), board (G3) and stacked load (G4) each follow the same
                ' read-then-print pattern as G1, with two or three factors before the result.
                Input(nFileNum, fA)
                Input(nFileNum, fB)
                Input(nFileNum, f2)

                .InsertString("(2)栏杆的自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G2", False)
                .InsertString(" = " & Format(fA, "###0.000") & "×", False)
                .InsertString(Format(fB, "###0.000"), False)
                .InsertString("=" & Format(f2, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, fA)
                Input(nFileNum, fB)
                Input(nFileNum, fC)
                Input(nFileNum, f2)

                .InsertString("(3)脚手板自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G3", False)
                .InsertString(" = " & Format(fA, "###0.000") & "×", False)
                .InsertString(Format(fB, "###0.000") & "×", False)
                .InsertString(Format(fC, "###0.000"), False)
                .InsertString("=" & Format(f2, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, fA)
                Input(nFileNum, fB)
                Input(nFileNum, fC)
                Input(nFileNum, f2)

                .InsertString("(4)堆放荷载(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G4", False)
                .InsertString(" = " & Format(fA, "###0.000") & "×", False)
                .InsertString(Format(fB, "###0.000") & "×", False)
                .InsertString(Format(fC, "###0.000"), False)
                .InsertString("=" & Format(f2, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' Total of G1 to G4 as read; this branch prints no 0.9 importance factor, whatever
                ' nMark_GuiFan holds.
                Input(nFileNum, f2)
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
                .InsertString(" = " & Format(f2, "###0.000") & "kN。", False)
                .InsertLineString("", False)

                .InsertLineString("", False)
                SetBlackBold(False)
                .InsertString("2.活荷载为施工荷载标准值产生的荷载。", False)
                .InsertLineString("", False)
                SetDefault(False)

                ' Here the live load is a plain three-factor product, with no importance factor
                ' and no F term.
                Input(nFileNum, fA)
                Input(nFileNum, fB)
                Input(nFileNum, fC)
                Input(nFileNum, f2)
                .InsertString("经计算得到，活荷载标准值 N", False)
                WriteDownNote("Q", False)
                .InsertString(" = " & Format(fA, "###0.000") & "×", False)
                .InsertString(Format(fB, "###0.000") & "×", False)
                .InsertString(Format(fC, "###0.000"), False)
                .InsertString("=" & Format(f2, "###0.000") & "kN", False)
                .InsertLineString("", False)


            End If

            ' Two integers are read into the same variable so the file position moves past them
            ' before the next section; neither value is printed.
            Dim IXS As Integer
            Input(nFileNum, IXS)
            Input(nFileNum, IXS)
            SetBlackBold(False)
            .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertString("                 N = ", False)
            ' The combination coefficients come from the fields fDeadL_XiShu and fLiveL_XiShu, not
            ' from the file, and print with two decimals, e.g. 1.2 prints as "1.20".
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

    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, ByVal strPath As String)

        ' Writes the keel and support-beam part of the beam-bottom calculation by dispatching on
        ' nTP_Zhi to ComMB_Fun.WriteBookFunction with a numeric selector. Each call reads its own
        ' records from the same file. Types 7 and 9 first call Write_MB_ProduceA, while 4, 5 and
        ' values above 9 only consume the label string.
        Dim stra As String = ""
        ' The label is read unconditionally, so even unhandled nTP_Zhi values leave the file
        ' positioned just past it.
        Input(nFileNum, stra)
        With frmTestMyControl.MyRechTxt1
            ' Type 7 writes the keel through selector 3 and then the top support beam through
            ' selector 1; the call order matters because both read sequentially from nFileNum.
            If nTP_Zhi = 7 Then            '162制式
                SetBlackBold(False)
                .InsertString("（一）梁底龙骨计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                Write_MB_ProduceA(nFileNum, strWork)

                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)

                SetBlackBold(False)
                .InsertString("（二）梁底顶托梁计算", False)
                .InsertLineString("", False)
                SetDefault(False)

                ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln)

            ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then 'a、L-315（P2.4.7）

                SetBlackBold(False)
                .InsertString("（一）梁底龙骨计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            ElseIf nTP_Zhi = 9 Then 'f、L-315（P2.7.6）注：用2.4.7的程序

                SetBlackBold(False)
                .InsertString("（一）上层龙骨计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)

                SetBlackBold(False)
                .InsertString("（二）下层龙骨计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            ElseIf nTP_Zhi = 6 Then  'g、L-332(P2.2.3) 
                SetBlackBold(False)
                .InsertString("（一）梁底顶托梁计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, gfImp_XiShu, bln)

            End If
        End With
    End Sub

    ''' <summary>
    ''' 双槽钢托梁
    ''' </summary>
    Private Sub WriteCaoGangTuoBeam(ByVal nFileNum As Integer, ByVal nType As Integer, ByVal strPath As String)

        ' Prints the bending, deflection and support-reaction checks for a double channel-steel
        ' support beam. It reads thirteen leading values and then two flags in a fixed order; the
        ' pass/fail verdicts come from these integer flags, not from comparisons made here.
        Dim strTuoBeamLX As String = ""
        Dim T As Single, W As Single, M As Single, h As Single, Step2 As Single, LiZhu_Step As Single
        Dim N As Single, V As Single, N_Left_Right As Single, I As Integer
        Dim fSkip1 As Single, fSkip2 As Single
        Dim Fun_Name As String = ""

        Input(nFileNum, Fun_Name)
        With frmTestMyControl.MyRechTxt1

            Input(nFileNum, strTuoBeamLX)

            Input(nFileNum, W)
            Input(nFileNum, N)
            Input(nFileNum, T)

            Input(nFileNum, Step2)
            Input(nFileNum, M)
            Input(nFileNum, h)
            ' fSkip1 and fSkip2 are read only to step over their slots; their values are not
            ' printed.
            Input(nFileNum, fSkip1)
            Input(nFileNum, LiZhu_Step)
            Input(nFileNum, fSkip2)

            Input(nFileNum, V)
            Input(nFileNum, N_Left_Right)

            .InsertLineString("盘扣式模板支架可采用双槽钢搁置在连接盘上作为支撑模板面板及楞木的托梁。", False)
            .InsertLineString("双槽钢型钢类型选择为" + strTuoBeamLX, False)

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

            ' Variables keep their slot names rather than their printed roles: Step2 appears as
            ' the moment N×T, LiZhu_Step×1000 as the divisor and M as the stress. For example,
            ' Step2=2.00 and LiZhu_Step=50.00 show 2.00×1000×1000/(50.00×1000) = 40.00 when M
            ' holds 40.
            .InsertLineString("      M=" & Format(N, "###0.00") & "×" & Format(T, "###0.00") & "=" & Format(Step2, "###0.00") & " kN.m", False)
            .InsertLineString("      M / W = " & Format(Step2, "###0.00") & "×1000×1000/(" & Format(LiZhu_Step, "###0.00") & "×1000) = " & Format(M, "###0.00") & "N/mm2", False)

            ' A flag of 1 means the bending check passed; any other value prints the failure text
            ' and sets gblnOpt to False.
            Input(nFileNum, I)
            If I = 1 Then
                WriteW("双槽钢托梁受弯强度　M / W <  f，满足要求!", True, True, False)
            Else
                WriteW("双槽钢托梁受弯强度　M / W >  f，不满足要求!", False, True, True)
                gblnOpt = False
            End If

            WriteT3("2、双槽钢托梁挠度计算", False)
            .InsertLineString("双槽钢托梁的挠度应符合下式规定：", False)
            ' strPath must end with a path separator, because the bitmap path is built by plain
            ' concatenation with "BMP\pk_v.BMP".
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\" & "pk_v.BMP", 100, 100, True, False)
            .InsertLineString(" 经计算　Vmax = " & Format(V, "###0.00") & "mm", False)

            Input(nFileNum, I)
            If I = 1 Then
                ' h is printed times 1000 with no decimals, e.g. h=0.9 gives "[v]=900/150"; the
                ' flag I, not V, decides which verdict is printed.
                WriteW("双槽钢托梁挠度　Vmax <  [v]=" & Format(h * 1000, "###0") & "/150和10mm，满足要求!", True, True, False)
            Else
                WriteW("双槽钢托梁挠度　Vmax >  [v]=" & Format(h * 1000, "###0") & "/150和10mm，不满足要求!", False, True, True)
                gblnOpt = False
            End If

            WriteT3("3、双槽钢托梁支座力", False)
            ' Shows (N×2 + W×h)/2 with three decimals, followed by the file's N_Left_Right, e.g.
            ' N=3, W=0.2, h=0.9 show (3.000×2 + 0.200×0.900)/2 = 3.090 when that value is 3.09.
            WriteZWL_U_D("支座反力: N = (" & Format(N, "###0.000") & "×2 + " & Format(W, "###0.000") & "×" & Format(h, "###0.000") & ")/2 = " & Format(N_Left_Right, "###0.000") & "kN", True, False)

        End With

    End Sub

    ''' <summary>
    ''' 梁板立杆（含梁侧立杆）的强度计算
    ''' </summary>
    ''' <param name="nFileNum"></param>
    ''' <remarks></remarks>
    Private Sub WriteBeamSlabPoleCalculation(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)

        ' Prints the shared-pole load sums on both sides of the beam, the governing pole force and
        ' the fastener anti-slip check. It reads twenty-two values after a label string; nTimes is
        ' a class field that this method overwrites from the file.
        Dim str As String = ""
        Dim N1 As Single
        Dim N2 As Single
        Dim Q2 As Single
        Dim l4 As Single
        Dim A As Single
        Dim V As Single
        Dim B As Single
        Dim gc As Single
        Dim NL As Single
        Dim NR As Single
        Dim B1 As Single
        Dim N0 As Single
        Dim Nb As Single
        Dim n As Single
        Dim tb As Single
        Dim h As Single
        Dim Rc As Single
        Dim fTemp As Single
        Dim fMax As Single
        Dim iTemp As Integer
        Dim nPoleNum As Integer

        Input(nFileNum, str)
        With frmTestMyControl.MyRechTxt1

            Input(nFileNum, NL)
            Input(nFileNum, NR)
            Input(nFileNum, N1)
            Input(nFileNum, n)
            Input(nFileNum, Q2)
            Input(nFileNum, V)
            Input(nFileNum, N0)
            Input(nFileNum, tb)
            Input(nFileNum, A)
            Input(nFileNum, h)
            Input(nFileNum, B1)
            Input(nFileNum, B)
            Input(nFileNum, gc)
            Input(nFileNum, nTimes)
            ' This second read replaces the B1 read earlier, so the N0 formula prints this slot's
            ' value.
            Input(nFileNum, B1)
            Input(nFileNum, N2)
            Input(nFileNum, Rc)
            Input(nFileNum, fTemp)
            Input(nFileNum, iTemp)
            Input(nFileNum, nPoleNum)
            Input(nFileNum, Nb)
            Input(nFileNum, l4)

            WriteZWL_U_D("(1)梁板共用立杆荷载计算 ", True, False)
            WriteZWL_U_D("梁两侧梁板共用立杆承受楼板荷载计算： ", True, False)

            ' The "f" specifier in String.Format prints fixed-point using the culture's default
            ' decimal count, so this line can show a different precision from the "###0.00" and
            ' "###0.000" lines around it.
            WriteZWL_U_D(String.Format("N&0& = {0:f}×({1:f}×({2:f}+{3:f}×{4:f})+{5:f}×{6:f})×({7:f}+{8:f}/2)×{9:f} = {10:f} kN", n, Q2, N0, tb, h, V, A, B1, B, gc, N1), True, False)

            ' Only nTimes×NL is computed here; the left total N2 is printed as read. For example,
            ' nTimes=2, NL=4.5 and N1=3 show 9.00+3.00 followed by N2.
            WriteZWL_U_D("左侧立杆承受梁端荷载为 N&L& = n×N&L0& = " & Format(nTimes, "###0") & "×" & Format(NL, "###0.000") & "=" & Format(nTimes * NL, "###0.00") & "kN", True, False)
            WriteZWL_U_D("左侧立杆承受总荷载为 N&1& = N&L&+N&0& = " & Format(nTimes * NL, "###0.00") & "+" & Format(N1, "###0.00") & "=" & Format(N2, "###0.00") & "kN", True, False)

            WriteZWL_U_D("", True, False)

            WriteZWL_U_D("右侧立杆承受梁端荷载为 N&R& = n×N&R0& = " & Format(nTimes, "###0") & "×" & Format(NR, "###0.000") & "=" & Format(nTimes * NR, "###0.00") & "kN", True, False)
            WriteZWL_U_D("右侧立杆承受总荷载为 N&2& = N&R&+N&0& = " & Format(nTimes * NR, "###0.00") & "+" & Format(N1, "###0.00") & "=" & Format(Rc, "###0.00") & "kN", True, False)

            ' With more than two poles, the beam-bottom pole force Nb joins the maximum; otherwise
            ' only the side totals N2 and Rc are compared.
            If nPoleNum > 2 Then

                fMax = CSng(Max(Max(N2, Rc), Nb))

                WriteZWL_U_D("梁底立杆受力最大值为 N&m& = " & Format(Nb, "###0.00") & "kN", True, False)
                WriteZWL_U_D("梁两侧及梁底立杆受力最大值为 N&max& = max(N&1&,N&m&,N&2&) = " & Format(fMax, "###0.00") & "kN", True, False)
            Else

                fMax = CSng(Max(N2, Rc))

                WriteZWL_U_D("梁两侧立杆受力最大值为 N&max& = max(N&1&,N&2&) = " & Format(fMax, "###0.00") & "kN", True, False)

            End If

            WriteZWL_U_D("(2)扣件抗滑力计算 ", True, False)
            .InsertLineString("龙骨与梁两侧立杆连接时，扣件的抗滑承载力按照下式计算:", False)
            WriteSpace(32, False)
            WriteZWL_U_D("R ≤ R&c&", True, False)
            WriteZWL_U_D("其中  R&c& —— 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；", True, False)
            WriteZWL_U_D("     R —— 龙骨传给两侧共用立杆的竖向作用力设计值。", True, False)

            ' fMax is reused for a different quantity: the larger of the two beam-end loads, not
            ' the pole maximum found above.
            fMax = CSng(Max(nTimes * NL, nTimes * NR))

            WriteZWL_U_D("荷载的计算值  R = max(N&L&,N&R&) = max(" & Format(nTimes * NL, "###0.00") & "," & Format(nTimes * NR, "###0.00") & ") = " & Format(fMax, "###0.00") & "kN", True, False)

            ' The 8 and 12 kN thresholds match the single- and double-fastener capacities printed
            ' above, and exactly 8 or 12 still passes because the tests use <=. For example,
            ' nTimes=2, NL=4.5 and NR=3.8 give 9.0 and 7.6, so fMax=9 selects the double-fastener
            ' message and gblnOpt is left unchanged.
            If fMax <= 8 Then
                WriteW("采用单扣件，抗滑承载力的设计计算满足要求!", True, True, False)
            ElseIf fMax <= 12 Then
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
