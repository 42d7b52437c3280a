' Writes the load, beam-bottom member and overturning sections of a scaffold calculation report
' into the shared rich text box `frmTestMyControl.MyRechTxt1`. The figures are not computed here:
' they are read with `Input`, in sequence, from an already opened file `nFileNum`, and printed
' with their formula text. Each method first reads one note string, and every later `Input` must
' match the file's record order. A skipped or extra read shifts every value after it. The class
' flags `nMark_SB`, `nMark_nTypeYG` and `nMark_GuiFan` decide which records are read, so they must
' agree with whatever produced the file. `SetBlackBold` and `SetDefault` switch the text format
' for headings and body.
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic

Imports ZalvaNo.Core.Commands.BasicFileCommands
Imports DevExpress.XtraEditors.Controls
Imports SGJSnet.AppSlabGB
Imports SGJSnet.AppSlabGBext

Partial Public Class Jsj_SMB_High_ManTang
    Inherits ClsBK

#Region "计算书插入函数"


    '------------------------------------------------------------------------------------------------------
    '|  Function name	: WriteSlabLoad()											
    '|  输出荷载计算过程
    '------------------------------------------------------------------------------------------------------
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, strPath As String)
        ' These are scratch slots reused for each successive record group. After each formula
        ' line, the next group overwrites them.
        Dim a, b, Height, Hk, fA, fB, sum As Single
        Dim nt As Integer
        Dim strNotes = ""
        ' The leading note record is read only to move the file position past it. Its value is not
        ' printed here.
        Input(nFileNum, strNotes)
        ' `myRe` only references the shared control. Setting it to `Nothing` at the end drops this
        ' local reference, not the report text.
        Dim myRe As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        '1.静荷载

        myRe.InsertLineString("", False)
        myRe.InsertString("作用于满堂操作架的荷载包括静荷载、活荷载和风荷载。", False)
        myRe.InsertLineString("", False)
        ' The format set here stays in effect for all later inserts until `SetDefault` is called.
        ' That is why every heading is followed by `SetDefault` before body text.
        SetBlackBold(False)
        myRe.InsertString("1.静荷载标准值包括以下内容：", False)
        myRe.InsertLineString("", False)
        myRe.InsertLineString("", False)
        SetDefault(False)
        ' Two factors and their product come from the file; the product is not recomputed. For
        ' example, if the file holds 0.15, 10 and 1.5, the line reads "N G1 =
        ' 0.150×10.000=1.500kN". The format "###0.000" always keeps three decimals and at least
        ' one integer digit.
        Input(nFileNum, a)
        Input(nFileNum, b)
        Input(nFileNum, fA)
        myRe.InsertString("(1)脚手架钢管的自重(kN)：", False)
        myRe.InsertLineString("", False)
        WriteSpace(12, False)
        myRe.InsertString("N", False)
        ' The "G1" label is written with `WriteDownNote` right after "N", so the two form one
        ' symbol.
        WriteDownNote("G1", False)
        myRe.InsertString(" = " & Format(a, "###0.000") & "×", False)
        myRe.InsertString(Format(b, "###0.000"), False)
        myRe.InsertString("=" & Format(fA, "###0.000") & "kN", False)
        myRe.InsertLineString("", False)
        myRe.InsertString("钢管的自重计算参照《扣件式规范》附录A 满堂架自重标准值，设计人员可根据情况修改。", False)
        myRe.InsertLineString("", False)


        ' A value of 1 selects the formwork and slab branch, with optional importance factor and
        ' vibration live load. Any other value selects the railing, plank and stacked-load branch,
        ' with a single product for the live load.
        If nMark_SB = 1 Then
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, Hk)
            Input(nFileNum, fA)
            myRe.InsertString("(2)模板的自重(kN)：", False)
            myRe.InsertLineString("", False)
            WriteSpace(12, False)
            myRe.InsertString("N", False)
            WriteDownNote("G2", False)
            myRe.InsertString(" = " & Format(a, "###0.000") & "×", False)
            myRe.InsertString(Format(b, "###0.000") & "×", False)
            myRe.InsertString(Format(Hk, "###0.000"), False)
            myRe.InsertString("=" & Format(fA, "###0.000") & "kN", False)
            myRe.InsertLineString("", False)


            ' For type 2 the five slab values are still read, keeping the file position in step,
            ' but no G3 line is printed. Only the first value is kept, in `sum`.
            If nMark_nTypeYG = 2 Then
                Input(nFileNum, a)
                Input(nFileNum, b)
                Input(nFileNum, Hk)
                Input(nFileNum, Height)
                Input(nFileNum, fA)
                ' `sum` is printed later as an extra live-load term. It is meaningful only when
                ' type 2 took this path.
                sum = a
            Else
                Input(nFileNum, a)
                Input(nFileNum, b)
                Input(nFileNum, Hk)
                Input(nFileNum, Height)
                Input(nFileNum, fA)
                myRe.InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
                myRe.InsertLineString("", False)
                WriteSpace(12, False)
                myRe.InsertString("N", False)
                WriteDownNote("G3", False)
                myRe.InsertString(" = " & Format(a, "###0.000") & "×", False)
                myRe.InsertString(Format(b, "###0.000") & "×", False)
                myRe.InsertString(Format(Hk, "###0.000") & "×", False)
                myRe.InsertString(Format(Height, "###0.000"), False)
                myRe.InsertString("=" & Format(fA, "###0.000") & "kN", False)
                myRe.InsertLineString("", False)
            End If
            myRe.InsertLineString("", False)
            ' The total dead load is one file value. The formula printed before it lists terms
            ' only symbolically.
            Input(nFileNum, fA)
            ' The prefix depends on `nMark_GuiFan`: 3 prints a fixed "0.9×(", 5 prints `n_fXishu`
            ' with two decimals, and any other value prints a bare "(". For example, `n_fXishu` =
            ' 1.1 gives " = 1.10×(N". Every branch opens a parenthesis that is closed further
            ' down.
            If nMark_GuiFan = 3 Then
                myRe.InsertString("考虑0.9的结构重要系数，经计算得到静荷载标准值 N", False)
                WriteDownNote("G", False)
                myRe.InsertString(" = 0.9×(N", False)

            ElseIf nMark_GuiFan = 5 Then
                myRe.InsertString("考虑结构重要系数，经计算得到静荷载标准值 N", False)
                WriteDownNote("G", False)
                myRe.InsertString(" = " & Format(n_fXishu, "###0.00") & "×(N", False)
            Else
                myRe.InsertString("经计算得到，静荷载标准值 N", False)
                WriteDownNote("G", False)
                myRe.InsertString(" = (N", False)
            End If
            WriteDownNote("G1", False)
            myRe.InsertString("+N", False)
            WriteDownNote("G2", False)


            ' The G3 term is left out for type 2 because its G3 line was never printed. This keeps
            ' the sum consistent with the items listed above.
            If Not nMark_nTypeYG = 2 Then
                myRe.InsertString("+N", False)
                WriteDownNote("G3", False)
            End If


            ' This closing parenthesis pairs with the one opened in whichever `nMark_GuiFan`
            ' branch ran.
            myRe.InsertString(") = " & Format(fA, "###0.000") & "kN。", False)
            myRe.InsertLineString("", False)


            SetBlackBold(False)

            ' Only the heading text differs by type. Type 2 names the large-equipment load that
            ' `sum` adds below.
            If nMark_nTypeYG = 2 Then
                myRe.InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。", False)
            Else
                myRe.InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
            End If
            myRe.InsertLineString("", False)

            SetDefault(False)
            ' The five live-load values are two load terms, two multipliers and the result.
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, Hk)
            Input(nFileNum, Height)
            Input(nFileNum, fA)

            ' The same importance-factor choice as for the dead load is applied here, so both
            ' totals carry the same prefix.
            If nMark_GuiFan = 3 Then
                myRe.InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N", False)
                WriteDownNote("Q", False)
                myRe.InsertString(" = 0.9×(" & Format(a, "###0.000") & "+", False)
            ElseIf nMark_GuiFan = 5 Then
                myRe.InsertString("考虑结构重要系数，经计算得到活荷载标准值 N", False)
                WriteDownNote("Q", False)
                myRe.InsertString(" = " & Format(n_fXishu, "###0.00") & "×(" & Format(a, "###0.000") & "+", False)
            Else
                myRe.InsertString("经计算得到，活荷载标准值 N", False)
                WriteDownNote("Q", False)
                myRe.InsertString(" = (" & Format(a, "###0.000") & "+", False)
            End If
            ' Type 2 inserts `sum` as a third term. For example, a=2, b=2, sum=1.5, Hk=0.9,
            ' Height=1.2 and a file result of 5.94 print
            ' "(2.000+2.000+1.500)×0.900×1.200=5.940kN".
            If nMark_nTypeYG = 2 Then
                myRe.InsertString(Format(b, "###0.000") & "+" & Format(sum, "###0.000") & ")×", False)
            Else
                myRe.InsertString(Format(b, "###0.000") & ")×", False)
            End If

            myRe.InsertString(Format(Hk, "###0.000") & "×", False)
            myRe.InsertString(Format(Height, "###0.000"), False)
            myRe.InsertString("=" & Format(fA, "###0.000") & "kN", False)
            myRe.InsertLineString("", False)
        Else
            ' This branch lists four dead-load items with no importance factor. The live load is a
            ' plain three-factor product.
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, fA)
            myRe.InsertString("(2)栏杆的自重(kN)：", False)
            myRe.InsertLineString("", False)
            WriteSpace(12, False)
            myRe.InsertString("N", False)
            WriteDownNote("G2", False)
            myRe.InsertString(" = " & Format(a, "###0.000") & "×", False)
            myRe.InsertString(Format(b, "###0.000"), False)
            myRe.InsertString("=" & Format(fA, "###0.000") & "kN", False)
            myRe.InsertLineString("", False)

            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, Hk)
            Input(nFileNum, fA)
            myRe.InsertString("(3)脚手板自重(kN)：", False)
            myRe.InsertLineString("", False)
            WriteSpace(12, False)
            myRe.InsertString("N", False)
            WriteDownNote("G3", False)
            myRe.InsertString(" = " & Format(a, "###0.000") & "×", False)
            myRe.InsertString(Format(b, "###0.000") & "×", False)
            myRe.InsertString(Format(Hk, "###0.000"), False)
            myRe.InsertString("=" & Format(fA, "###0.000") & "kN", False)
            myRe.InsertLineString("", False)

            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, Hk)
            Input(nFileNum, fA)
            myRe.InsertString("(4)堆放荷载(kN)：", False)
            myRe.InsertLineString("", False)
            WriteSpace(12, False)
            myRe.InsertString("N", False)
            WriteDownNote("G4", False)
            myRe.InsertString(" = " & Format(a, "###0.000") & "×", False)
            myRe.InsertString(Format(b, "###0.000") & "×", False)
            myRe.InsertString(Format(Hk, "###0.000"), False)
            myRe.InsertString("=" & Format(fA, "###0.000") & "kN", False)
            myRe.InsertLineString("", False)

            ' As in the other branch, the dead-load total is read from the file, not summed from
            ' the four values above.
            Input(nFileNum, fA)
            myRe.InsertString("经计算得到，静荷载标准值 N", False)
            WriteDownNote("G", False)

            myRe.InsertString(" = N", False)
            WriteDownNote("G1", False)
            myRe.InsertString("+N", False)
            WriteDownNote("G2", False)
            myRe.InsertString("+N", False)
            WriteDownNote("G3", False)
            myRe.InsertString("+N", False)
            WriteDownNote("G4", False)
            myRe.InsertString(" = " & Format(fA, "###0.000") & "kN。", False)

            myRe.InsertLineString("", False)
            myRe.InsertLineString("", False)

            SetBlackBold(False)
            myRe.InsertString("2.活荷载为施工荷载标准值产生的荷载。", False)
            myRe.InsertLineString("", False)

            SetDefault(False)

            ' Three factors and the result are printed as a×b×Hk=fA.
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, Hk)
            Input(nFileNum, fA)
            myRe.InsertString("经计算得到，活荷载标准值 N", False)
            WriteDownNote("Q", False)
            myRe.InsertString(" = " & Format(a, "###0.000") & "×", False)
            myRe.InsertString(Format(b, "###0.000") & "×", False)
            myRe.InsertString(Format(Hk, "###0.000"), False)
            myRe.InsertString("=" & Format(fA, "###0.000") & "kN", False)
            myRe.InsertLineString("", False)
        End If

        ' Two integer records are read into `nt` only to move past them. `nt` is not used after
        ' these reads.
        Input(nFileNum, nt)
        Input(nFileNum, nt)


        SetBlackBold(False)
        myRe.InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
        myRe.InsertLineString("", False)
        SetDefault(False)
        ' The design formula is printed symbolically, using the class coefficients `fDeadL_XiShu`
        ' and `fLiveL_XiShu` with two decimals. For example, 1.2 and 1.4 give "N = 1.20N G + 1.40N
        ' Q".
        myRe.InsertString("                 N = ", False)
        myRe.InsertString(Format(fDeadL_XiShu, "###0.00") & "N", False)
        WriteDownNote("G", False)
        myRe.InsertString(" + ", False)
        myRe.InsertString(Format(fLiveL_XiShu, "###0.00") & "N", False)
        WriteDownNote("Q", False)


        myRe.InsertLineString("", False)

        myRe.InsertLineString("", False)

        myRe.InsertLineString("", False)
        myRe = Nothing
    End Sub

    '------------------------------------------------------------------------------------------------------------ 
    '|  Function name	: Cal_Beam_Down_WoodTuo()											
    '------------------------------------------------------------------------------------------------------------

    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strNotes = ""
        Input(nFileNum, strNotes)
        Dim myRe As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' `nTP_Zhi` decides which sections are written. 7 and 9 write two sections each. Values up
        ' to 3, and 8, use `WriteBookFunction` mode 4 alone. 6 uses mode 13. Any other value
        ' writes nothing after the note read.
        If nTP_Zhi = 7 Then
            SetBlackBold(False)
            myRe.InsertString("（一）梁底龙骨计算", False)
            myRe.InsertLineString("", False)
            SetDefault(False)
            ' `Write_MB_ProduceA` must run before `WriteBookFunction` mode 3, because both read
            ' from the same file in sequence. Swapping them would misalign the records.
            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1.0F, False)
            SetBlackBold(False)
            myRe.InsertString("（二）梁底顶托梁计算", False)
            myRe.InsertLineString("", False)
            SetDefault(False)
            ' The second section reads on from where mode 3 stopped. The calls must follow the
            ' record order in the file.
            ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1.0F, False)
        ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then
            SetBlackBold(False)
            myRe.InsertString("  梁底龙骨计算", False)
            myRe.InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1.0F, False)
        ElseIf nTP_Zhi = 9 Then
            SetBlackBold(False)
            myRe.InsertString("（一）上层龙骨计算", False)
            myRe.InsertLineString("", False)
            SetDefault(False)
            ' Case 9 repeats case 7's first step, but its second section uses mode 4 instead of
            ' mode 1.
            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1.0F, False)
            SetBlackBold(False)
            myRe.InsertString("（二）下层龙骨计算", False)
            myRe.InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1.0F, False)
        ElseIf nTP_Zhi = 6 Then
            SetBlackBold(False)
            myRe.InsertString(" 梁底顶托梁计算", False)
            myRe.InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, 1.0F, False)
        End If
        myRe = Nothing
    End Sub

    ''' <summary>
    ''' Writes the overturning check. It reads the stabilising-moment terms, the wind and additional
    ''' horizontal moments, and then two load cases, each ending with an integer pass flag. A flag
    ''' of 1 prints the pass line in red. Any other flag prints the fail line in green and clears
    ''' `gblnOpt`.
    ''' </summary>
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, nType As Long, strPath As String)
        Dim q, Hk, Height, Hw, fA, fB, fC, fD, fE, fG, n1, fH As Single
        Dim fw, Mk1, Mk2, Msp As Single
        Dim ng, fN1, fN2, Md1, Md2, Mw, q1, y1 As Single
        Dim nSpan, n As Integer
        Dim strNotes = ""
        Input(nFileNum, strNotes)
        Dim myRe As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        myRe.InsertLineString("依据《混凝土结构工程施工规范》GB 50666-2011：模板支架应按混凝土浇筑前和混凝土浇筑时两种工况进行抗倾覆验算。", False)
        myRe.InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
        ' The strings contain &…& and #…# markers, which `WriteS_U_D` handles. The last argument
        ' is True only on the failure lines.
        WriteS_U_D("        γ&0&M&0&<M&r&", True, False)

        WriteS_U_D("式中： M&0&－支架的倾覆力矩设计值；", True, False)
        WriteS_U_D("　　　 M&r&－支架的抗倾覆力矩设计值。", True, False)
        myRe.InsertLineString("", False)

        ' `nSpan` is an integer printed with "###0" inside the n(n+1)/2 expression. For example,
        ' 10 prints "10(10+1)/2". The moment itself is read as `fA`.
        Input(nFileNum, nSpan)
        Input(nFileNum, q)
        Input(nFileNum, Height)
        Input(nFileNum, fA)
        myRe.InsertLineString("支架自重产生抗倾覆力矩：", False)
        WriteS_U_D("     M&G1& = 0.9×" & Format(q, "###0.000") & "×" & Format(Height, "###0.000") & "×" & Format(nSpan, "###0") _
       & "(" & Format(nSpan, "###0") & "+1)/2 = " & Format(fA, "###0.000") & "kN.m", True, False)
        Input(nFileNum, q)
        Input(nFileNum, Height)
        Input(nFileNum, fA)
        Input(nFileNum, fB)
        Input(nFileNum, fC)
        myRe.InsertLineString("模板自重产生抗倾覆力矩：", False)
        WriteS_U_D("     M&G2& = 0.9×" & Format(q, "###0.000") & "×" & Format(Height, "###0.000") & "×" & Format(fA, "###0.000") _
  & "×" & Format(fB, "###0.000") & "/2 = " & Format(fC, "###0.000") & "kN.m", True, False)

        Input(nFileNum, q)
        Input(nFileNum, Height)
        Input(nFileNum, fA)
        Input(nFileNum, fB)
        Input(nFileNum, fC)
        Input(nFileNum, fD)
        ' The first three concrete values are copied here because `q`, `Height` and `fA` are
        ' overwritten by the wind records. The copies are reprinted in the F_s line.
        fG = q
        n1 = Height
        fH = fA
        myRe.InsertLineString("钢筋混凝土自重产生抗倾覆力矩：", False)
        WriteS_U_D("     M&G3& = 0.9×" & Format(q, "###0.000") & "×" & Format(Height, "###0.000") & "×" & Format(fA, "###0.000") _
         & "×" & Format(fB, "###0.000") & "×" & Format(fC, "###0.000") & "/2 = " & Format(fD, "###0.000") & "kN.m", True, False)
        ' In the wind group the first record is the result w_k, followed by its three factors.
        ' `fC` and `fD` feed M_w, with `fD` squared and halved, and `fE` is M_w itself.
        Input(nFileNum, q)
        Input(nFileNum, Height)
        Input(nFileNum, fA)
        Input(nFileNum, fB)
        Input(nFileNum, fC)
        Input(nFileNum, fD)
        Input(nFileNum, fE)
        myRe.InsertLineString("风荷载产生的倾覆力矩：", False)
        WriteS_U_D("     w&k& = " & Format(Height, "###0.000") & "×" & Format(fA, "###0.000") & "×" & Format(fB, "###0.000") _
         & " = " & Format(q, "###0.000") & "kN/m2", True, False)
        WriteS_U_D("     M&w& = 1.4×" & Format(q, "###0.000") & "×" & Format(fC, "###0.000") & "×" & Format(fD, "###0.000") _
        & "#2# / 2  = " & Format(fE, "###0.000") & "kN.m", True, False)

        ' The F_s line reuses the saved concrete values with a fixed 1.4 and 2%, and `q` is its
        ' result. M_sp multiplies `q` by `Height` and `fB`, giving `fC`.
        Input(nFileNum, q)
        Input(nFileNum, Height)
        Input(nFileNum, fA)
        Input(nFileNum, fB)
        Input(nFileNum, fC)
        myRe.InsertLineString("附加水平荷载产生倾覆力矩(附加水平荷载取钢筋混凝土重量的2%)：", False)
        WriteS_U_D("     F&s& = 1.4×" & Format(fG, "###0.000") & "×" & Format(n1, "###0.000") & "×" & Format(fH, "###0.000") _
         & "×2% = " & Format(q, "###0.000") & "kN/m", True, False)
        WriteS_U_D("     M&sp& = F&s&L&a&H = " & Format(q, "###0.000") & "×" & Format(Height, "###0.000") & "×" & Format(fB, "###0.000") _
         & " = " & Format(fC, "###0.000") & "kN.m", True, False)


        ' `ng` is read once and used as the γ0 multiplier in both load cases.
        Input(nFileNum, ng)
        myRe.InsertLineString("工况一：混凝土浇筑前", False)
        Input(nFileNum, q)
        Input(nFileNum, Height)
        Input(nFileNum, fA)
        Input(nFileNum, fB)
        Input(nFileNum, fC)
        ' `n` is the pass flag for case one, where 1 means the check passed. The moments are
        ' printed as read; they are not compared here.
        Input(nFileNum, n)
        WriteS_U_D("　　　　倾覆力矩 γ&0&M&0&=" & Format(ng, "###0.000") & "×" & Format(q, "###0.000") & "=" _
        & Format(Height, "###0.000") & "kN.m", True, False)
        WriteS_U_D("　　　　抗倾覆力矩   M&r&=" & Format(fA, "###0.000") & "+" & Format(fB, "###0.000") & "=" & Format(fC, "###0.000") & "kN.m", True, False)


        ' A failure sets `gblnOpt` to False. This method never sets it back to True, so one
        ' failure leaves it False.
        If n = 1 Then
            SetRed_Color(False)
            WriteS_U_D(" 浇筑前抗倾覆验算 γ&0&M&0& < M&r&，满足整体稳定性要求！", True, False)
        Else
            SetGreen_Color(False)
            WriteS_U_D(" 浇筑前抗倾覆验算 γ&0&M&0& > M&r&，不满足整体稳定性要求！建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        myRe.InsertLineString("工况二：混凝土浇筑时", False)

        ' Case two reads one more value than case one because its resisting moment has three
        ' terms.
        Input(nFileNum, q)
        Input(nFileNum, Height)
        Input(nFileNum, fA)
        Input(nFileNum, fB)
        Input(nFileNum, fC)
        Input(nFileNum, fD)
        Input(nFileNum, n)

        WriteS_U_D("　　　　倾覆力矩 γ&0&M&0&=" & Format(ng, "###0.000") & "×" & Format(q, "###0.000") & "=" _
        & Format(Height, "###0.000") & "kN.m", True, False)
        WriteS_U_D("　　　　抗倾覆力矩   M&r&=" & Format(fA, "###0.000") & "+" & Format(fB, "###0.000") & "+" & Format(fC, "###0.000") & "=" & Format(fD, "###0.000") & "kN.m", True, False)

        ' The same flag rule as case one applies, with a different suggestion in the failure text.
        If n = 1 Then
            SetRed_Color(False)
            WriteS_U_D(" 浇筑时抗倾覆验算 γ&0&M&0& < M&r&，满足整体稳定性要求！", True, False)
        Else
            SetGreen_Color(False)
            WriteS_U_D(" 浇筑时抗倾覆验算 γ&0&M&0& > M&r&，不满足整体稳定性要求！建议采取措施减小水平附加荷载或采用拉杆与结构连接等！", True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        myRe = Nothing
    End Sub

#End Region
End Class
