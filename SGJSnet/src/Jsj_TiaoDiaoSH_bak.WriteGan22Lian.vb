' Turns a sequential data file into the text of a calculation report for a horizontal steel beam
' held by pulling cables or rods and by diagonal struts. Each method reads its values in turn with
' Input from the open file number nFileNum and writes text, formula bitmaps from strPath's BMP
' folder and notes into frmTestMyControl.MyRechTxt1. WriteSengGan picks, by its flags, which of
' WriteSengLa, WriteDiaoHuan, WriteGanLa, WriteGanYa and WriteHanFeng run and in what order, and
' WriteSlabMaoA may pass on to WriteSlabMaoB. The file must therefore hold its values in exactly
' the order these calls read them. A failed check in WriteGanYa or WriteGanLa clears the shared
' gblnOpt flag.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes

Partial Public Class Jsj_TiaoDiaoSH_bak
    Inherits ClsBK

    ''' <summary>
    ''' Reports the axial force of the horizontal beam and the forces of the cables (U) and struts
    ''' (D). Two flags pick one of three layouts. Every layout reads the full block: a count n, then
    ''' n U values, then n D values. The trailing nres value is read in all cases, so the file
    ''' position after this call does not depend on which layout was printed.
    ''' </summary>
    Private Sub WriteGan22Lian(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim nn As Integer, ntemp As Integer, ntemp1 As Integer, ii As Integer, nres As Integer, sfen As Single
        Dim rchText As MyRechTxt2
        rchText = frmTestMyControl.MyRechTxt1
        ' ntemp1 = 1 means cable forces take part and nn = 1 means strut forces take part. If both
        ' are 0, no branch runs and the next value read is nres.
        Input(nFileNum, ntemp1)  '水平    
        Input(nFileNum, nn)  '栓锚
        ' Both cables and struts are present. The text gives the combined formula, the meaning of
        ' each cos term, the sign rule for R_AH (positive means compression, negative means
        ' tension) and the support force R_Ci.
        If ntemp1 = 1 And nn = 1 Then
            rchText.InsertString("水平钢梁的轴力R")
            Call WriteDownNote("AH")
            rchText.InsertString("和拉钢绳的轴力R")
            Call WriteDownNote("Ui")
            rchText.InsertString("、支杆的轴力R")
            Call WriteDownNote("Di")
            rchText.InsertString("按照下面计算")
            '计算公式
            rchText.InsertLineString()
            Call WriteSpace(4)
            ' Each formula bitmap is followed by SetDefault so that the text after it goes back to
            ' normal formatting.
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_XU51.bmp", 100, 100, True)
            Call SetDefault()
            rchText.InsertLineString()
            rchText.InsertString("其中R")
            Call WriteDownNote("Ui")
            rchText.InsertString("cos")
            ' Symbol image 4 always goes with the cable terms (U) and image 1 with the strut terms
            ' (D). The same pairing is used in every branch below.
            Call PowerBmp.InsertLaDing(strPath, 4)
            Call WriteDownNote("i")
            rchText.InsertString("为钢绳的拉力对水平杆产生的轴压力；")
            rchText.InsertLineString()
            rchText.InsertString("    R")
            Call WriteDownNote("Di")
            rchText.InsertString("cos")
            Call PowerBmp.InsertLaDing(strPath, 1)
            Call WriteDownNote("i")
            rchText.InsertString("为支杆的顶力对水平杆产生的轴拉力。")
            rchText.InsertLineString()
            rchText.InsertString("当R")
            Call WriteDownNote("AH")
            rchText.InsertString(">0时，水平钢梁受压；当R")
            Call WriteDownNote("AH")
            rchText.InsertString("<0时，水平钢梁受拉；当R")
            Call WriteDownNote("AH")
            rchText.InsertString("=0时，水平钢梁不受力。")
            rchText.InsertLineString()
            rchText.InsertString("各支点的支撑力  R")
            Call WriteDownNote("Ci")
            rchText.InsertString("=R")
            Call WriteDownNote("Ui")
            rchText.InsertString("sin")
            Call PowerBmp.InsertLaDing(strPath, 4)
            Call WriteDownNote("i")
            rchText.InsertString("+R")
            Call WriteDownNote("Di")
            rchText.InsertString("sin")
            Call PowerBmp.InsertLaDing(strPath, 1)
            Call WriteDownNote("i")
            rchText.InsertLineString()
            rchText.InsertString("且有            R")
            Call WriteDownNote("Ui")
            rchText.InsertString("cos")
            Call PowerBmp.InsertLaDing(strPath, 4)
            Call WriteDownNote("i")
            rchText.InsertString("=R")
            Call WriteDownNote("Di")
            rchText.InsertString("cos")
            Call PowerBmp.InsertLaDing(strPath, 1)
            Call WriteDownNote("i")
            rchText.InsertLineString()
            rchText.InsertString("可以得到")
            rchText.InsertLineString()
            Call WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_XU52.bmp", 100, 100, True)
            Call SetDefault()
            Call WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_XU53.bmp", 100, 100, True)
            Call SetDefault()
            rchText.InsertString("按照以上公式计算得到由左至右各杆件力分别为")
            rchText.InsertLineString()
            ' ntemp is the number of members. If it is 0 or negative, both loops are skipped and
            ' no force values are read.
            Input(nFileNum, ntemp)
            For ii = 1 To ntemp
                Input(nFileNum, sfen)
                Call WriteSpace(4)
                rchText.InsertString("R")
                ' Format(ii, "###0") makes the notes "U1", "U2" and so on. A value of 12.3456 then
                ' prints as "=12.346kN".
                Call WriteDownNote("U" + Format(ii, "###0"))
                rchText.InsertString("=" + Format(sfen, "###0.000") + "kN")
                rchText.InsertLineString()
            Next ii
            ' The second list holds the same number of strut forces, read in the same
            ' left-to-right order as the cable list.
            For ii = 1 To ntemp
                Input(nFileNum, sfen)
                Call WriteSpace(4)
                rchText.InsertString("R")
                Call WriteDownNote("D" + Format(ii, "###0"))
                rchText.InsertString("=" + Format(sfen, "###0.000") + "kN")
                rchText.InsertLineString()
            Next ii
        ElseIf ntemp1 = 1 And nn = 0 Then '升高
            rchText.InsertString("水平钢梁的轴力R")
            Call WriteDownNote("AH")
            rchText.InsertString("和拉钢绳的轴力R")
            Call WriteDownNote("Ui")
            rchText.InsertString("按照下面计算")
            '计算公式
            rchText.InsertLineString()
            Call WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_XU54.bmp", 100, 100, True)
            Call SetDefault()
            rchText.InsertLineString()
            rchText.InsertString("其中R")
            Call WriteDownNote("Ui")
            rchText.InsertString("cos")
            Call PowerBmp.InsertLaDing(strPath, 4)
            Call WriteDownNote("i")
            rchText.InsertString("为钢绳的拉力对水平杆产生的轴压力。")
            rchText.InsertLineString()
            rchText.InsertString("各支点的支撑力  R")
            Call WriteDownNote("Ci")
            rchText.InsertString("=R")
            Call WriteDownNote("Ui")
            rchText.InsertString("sin")
            Call PowerBmp.InsertLaDing(strPath, 4)
            Call WriteDownNote("i")
            rchText.InsertLineString()
            rchText.InsertString("按照以上公式计算得到由左至右各钢绳拉力分别为")
            rchText.InsertLineString()
            Input(nFileNum, ntemp)
            For ii = 1 To ntemp
                Input(nFileNum, sfen)
                Call WriteSpace(4)
                rchText.InsertString("R")
                Call WriteDownNote("U" + Format(ii, "###0"))
                rchText.InsertString("=" + Format(sfen, "###0.000") + "kN")
                rchText.InsertLineString()
            Next ii
            ' The strut forces are read and not printed. This keeps the file aligned with the nres
            ' value that follows.
            For ii = 1 To ntemp
                Input(nFileNum, sfen)
            Next ii
        ElseIf ntemp1 = 0 And nn = 1 Then
            rchText.InsertString("水平钢梁的轴力R")
            Call WriteDownNote("AH")
            rchText.InsertString("和支杆的轴力R")
            Call WriteDownNote("Di")
            rchText.InsertString("按照下面计算")
            '计算公式
            rchText.InsertLineString()
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_XU55.bmp", 100, 100, True)
            Call SetDefault()
            rchText.InsertLineString()
            rchText.InsertString("其中R")
            Call WriteDownNote("Di")
            rchText.InsertString("cos")
            Call PowerBmp.InsertLaDing(strPath, 1)
            Call WriteDownNote("i")
            rchText.InsertString("为支杆的顶力对水平杆产生的轴拉力。")
            rchText.InsertLineString()
            rchText.InsertString("各支点的支撑力  R")
            Call WriteDownNote("Ci")
            rchText.InsertString("=R")
            Call WriteDownNote("Di")
            rchText.InsertString("sin")
            Call PowerBmp.InsertLaDing(strPath, 1)
            Call WriteDownNote("i")
            rchText.InsertLineString()
            rchText.InsertString("按照以上公式计算得到由左至右各支杆力分别为")
            rchText.InsertLineString()
            Input(nFileNum, ntemp)
            ' Reading and dropping the cable values moves the file past them to the strut values.
            For ii = 1 To ntemp
                Input(nFileNum, sfen)
            Next ii
            For ii = 1 To ntemp
                Input(nFileNum, sfen)
                Call WriteSpace(4)
                rchText.InsertString("R")
                Call WriteDownNote("D" + Format(ii, "###0"))
                rchText.InsertString("=" + Format(sfen, "###0.000") + "kN")
                rchText.InsertLineString()
            Next ii
        End If
        ' nres is read on every path. When it is 1 and cables are present, a green warning says
        ' the wire rope is under compression and the support spacing is not reasonable.
        Input(nFileNum, nres)
        Call SetGreen_Color()
        If ntemp1 = 1 And nres = 1 Then
            WriteW("钢丝绳出现受压力，支点的距离设计不合理!")
        End If
        Call SetDefault()
        ' Only the local reference is cleared. The rich text control itself stays with the form.
        rchText = Nothing
    End Sub
    '----------------横梁受力-------------------
    Private Sub WriteSengGan(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Reports the strength checks for the tie and the strut. The order of the header reads is
        ' fixed: ntype, the tie flag, the strut flag, the largest upper force, the largest lower
        ' force, then the two strength values.
        Dim sfen1 As Single, sfen2 As Single, ntemp As Integer, ntemp1 As Integer, nn As Integer
        Dim nsize As Integer, sFy As Single, ntype As Integer
        Dim rchText As MyRechTxt2
        rchText = frmTestMyControl.MyRechTxt1
        ' ntype = 501 selects the wire-rope-and-ring route. Any other value uses the rod-and-weld
        ' route.
        Input(nFileNum, ntype)
        '下面根据钢丝绳拉升还是不拉升判断
        Input(nFileNum, ntemp)
        Input(nFileNum, ntemp1)
        Input(nFileNum, sfen1) '上拉
        Input(nFileNum, sfen2) '下拉
        '两个力一起返回数据
        '钢棒型号        f_yk  f    (N/mm) 
        '200   290；   335       190 
        '235   215；   310       170  
        '345   310；   440       250          
        Input(nFileNum, ff1_strength) '查表得到传过来的两个强度值，通过数据库
        Input(nFileNum, ff2_strength) '查表得到传过来的两个强度值，通过数据库
        ' Both members are present. The tie check runs first and the strut check second, because
        ' each sub-call reads its own section of the file in that order.
        If ntemp1 = 1 And ntemp = 1 Then '钢丝绳并且是升高
            rchText.InsertString("拉杆的轴力R")
            Call WriteDownNote("U")
            rchText.InsertString("与支杆的轴力R")
            Call WriteDownNote("D")
            rchText.InsertString("我们均取最大值进行计算，分别为R")
            Call WriteDownNote("U")
            rchText.InsertString("=" + Format(sfen1, "###0.000") + "kN，R")
            Call WriteDownNote("D")
            rchText.InsertString("=" + Format(sfen2, "###0.000") + "kN")
            rchText.InsertLineString()
            '下面选择钢丝绳的破断拉力      
            If ntype = 501 Then '吊环
                ' The heading is printed in bold, and SetDefault right after it returns the
                ' following text to normal formatting.
                rchText.SelBold = True
                rchText.InsertString("拉杆的强度计算：")
                rchText.InsertLineString()
                Call SetDefault()
                Call WriteSengLa(nFileNum, strPath)
                Call WriteDiaoHuan(nFileNum, strPath)
            Else '其他
                rchText.SelBold = True
                rchText.InsertString("拉杆的强度计算：")
                rchText.InsertLineString()
                Call SetDefault()
                Call WriteGanLa(nFileNum, strPath)
                Call WriteHanFeng(nFileNum, strPath)
            End If
            ' The strut check is followed by its own WriteHanFeng call. On the non-501 route
            ' WriteHanFeng is therefore called twice, and each call reads a separate block.
            Call WriteGanYa(nFileNum, strPath)
            Call WriteHanFeng(nFileNum, strPath)
        ElseIf ntemp = 1 And ntemp1 = 0 Then '钢丝绳是降低
            rchText.InsertString("拉杆的轴力R")
            Call WriteDownNote("U")
            rchText.InsertString("我们均取最大值进行计算，为R")
            Call WriteDownNote("U")
            rchText.InsertString("=" + Format(sfen1, "###0.000") + "kN   ")
            rchText.InsertLineString()
            '下面选择钢丝绳的破断拉力      
            If ntype = 501 Then '吊环
                rchText.SelBold = True
                rchText.InsertString("拉杆的强度计算：")
                rchText.InsertLineString()
                Call SetDefault()
                Call WriteSengLa(nFileNum, strPath)
                Call WriteDiaoHuan(nFileNum, strPath)
            Else '其他
                rchText.SelBold = True
                rchText.InsertString("拉杆的强度计算：")
                rchText.InsertLineString()
                Call SetDefault()
                Call WriteGanLa(nFileNum, strPath)
                Call WriteHanFeng(nFileNum, strPath)
            End If


        ElseIf ntemp = 0 And ntemp1 = 1 Then
            rchText.SelBold = True
            rchText.InsertString("斜压支杆的强度计算：")
            rchText.InsertLineString()
            Call SetDefault()
            rchText.InsertString("斜压支杆的轴力R")
            Call WriteDownNote("D")
            rchText.InsertString("我们均取最大值进行计算，为R")
            Call WriteDownNote("D")
            rchText.InsertString("=" + Format(sfen2, "###0.000") + "kN   ")
            rchText.InsertLineString()
            Call WriteGanYa(nFileNum, strPath)
            Call WriteHanFeng(nFileNum, strPath)
        End If
        rchText = Nothing
    End Sub

    '----------------拉杆受力-------------------
    Private Sub WriteSengLa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim sf As Single
        Dim sfen1 As Single, sfen2 As Single, sfen3 As Single, sfen4 As Single
        Dim rchText As MyRechTxt2, strvalue As String = ""
        rchText = frmTestMyControl.MyRechTxt1
        rchText.InsertString("如果上面采用钢丝绳，钢丝绳的容许拉力按照下式计算：")
        rchText.InsertLineString()
        ' The 16 spaces indent the formula bitmap further than the 4 used elsewhere.
        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_SENG.bmp", 100, 100, True)
        Call SetDefault()
        rchText.InsertLineString()
        rchText.InsertString("其中[F")
        Call WriteDownNote("g")
        rchText.InsertString("] —— 钢丝绳的容许拉力(kN)；")
        rchText.InsertLineString()
        rchText.InsertString("     F")
        Call WriteDownNote("g")
        rchText.InsertString(" —— 钢丝绳的钢丝破断拉力总和(kN)；")
        rchText.InsertLineString()
        rchText.InsertString("     ")
        Call PowerBmp.InsertLaDing(strPath, 1)
        ' The legend gives the load-unevenness factor: 0.85, 0.82 and 0.8 for 6×19, 6×37 and 6×61
        ' ropes.
        rchText.InsertString(" —— 钢丝绳之间的荷载不均匀系数，对6×19、6×37、6×61钢丝绳分别取0.85、0.82和0.8；")
        rchText.InsertLineString()
        rchText.InsertString("     K")
        rchText.InsertString(" —— 钢丝绳使用安全系数。")
        rchText.InsertLineString()
        Input(nFileNum, sfen1)
        Input(nFileNum, sfen2)
        Input(nFileNum, sfen3)
        Input(nFileNum, sfen4)
        ' The line reads "sfen3 × sfen1 / sfen4 = sfen2 kN". sfen2 is printed as read and not
        ' worked out here. With values 6, 10, 0.85 and 70.588 the line shows
        ' "6.000×10.000/0.850=70.588kN".
        rchText.InsertString("选择拉钢丝绳的破断拉力要大于")
        rchText.InsertString(Format(sfen3, "###0.000") + "×")
        rchText.InsertString(Format(sfen1, "###0.000") + "/")
        rchText.InsertString(Format(sfen4, "###0.000") + "=")
        rchText.InsertString(Format(sfen2, "###0.000") + "kN。")
        rchText.InsertLineString()
        '下面读取钢丝绳
        '钢丝绳 直径  最小破断拉力  参考重量 0h刚芯钢丝绳 d k/kN kg/100m
        '12.5  97.80  48 
        Input(nFileNum, strvalue)
        Call SetRed_Color()
        rchText.InsertString(strvalue)
        rchText.InsertLineString()
        Call SetDefault()
        rchText = Nothing
    End Sub

    '-----------------斜压杆受力------------------------
    Private Sub WriteGanYa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim st As String = "", sfen As Single, ntemp As Integer
        Dim rchText As MyRechTxt2
        rchText = frmTestMyControl.MyRechTxt1
        Input(nFileNum, st)
        ' st is the section or profile name read from the file. It is placed straight into the
        ' sentence.
        rchText.InsertString("下面压杆以" + st)
        rchText.InsertString("计算，斜压杆的容许压力按照下式计算：")
        rchText.InsertLineString()
        Call WriteSpace(4)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_YA.BMP", 100, 100, True)
        Call SetDefault()
        Input(nFileNum, sfen)
        rchText.InsertString("其中  N —— 受压斜杆的轴心压力设计值，N = ")
        rchText.InsertString(Format(sfen, "###0.00") + "kN；")
        rchText.InsertLineString()
        ' The single variable sfen is reused for every number. Each value is printed before the
        ' next Input overwrites it.
        Input(nFileNum, sfen)
        rchText.InsertString("     ")
        ' Symbol image 5 marks the stability factor, and image 6 below marks the computed stress.
        Call PowerBmp.InsertLaDing(strPath, 5)
        rchText.InsertString(" —— 轴心受压斜杆的稳定系数,由长细比l/i")
        rchText.InsertString("查表得到")
        Call PowerBmp.InsertLaDing(strPath, 5)
        rchText.InsertString("= " + Format(sfen, "###0.00") + "；")
        rchText.InsertLineString()
        Input(nFileNum, sfen)
        rchText.InsertString("      i —— 计算受压斜杆的截面回转半径，i = ")
        rchText.InsertString(Format(sfen, "###0.00") + "cm；")
        rchText.InsertLineString()
        Input(nFileNum, sfen)
        rchText.InsertString("      l")
        rchText.InsertString(" —— 受最大压力斜杆计算长度，l = ")
        rchText.InsertString(Format(sfen, "###0.00") + "m；")
        rchText.InsertLineString()
        Input(nFileNum, sfen)
        rchText.InsertString("      A")
        rchText.InsertString(" —— 受压斜杆净截面面积，A =")
        rchText.InsertString(Format(sfen, "###0.00") + "cm")
        Call WriteUpNote("2")
        rchText.InsertString("；")
        rchText.InsertLineString()
        Input(nFileNum, sfen)
        rchText.InsertString("      ")
        Call PowerBmp.InsertLaDing(strPath, 6)
        rchText.InsertString(" —— 受压斜杆受压强度计算值，经计算得到结果是 ")
        rchText.InsertString(Format(sfen, "###0.00") + " N/mm")
        Call WriteUpNote("2")
        rchText.InsertString("；")
        rchText.InsertLineString()
        Call SetDefault()
        ' The design strength of 215 N/mm² is fixed in the text. The pass or fail result comes
        ' only from the flag in the file, not from comparing numbers here.
        rchText.InsertString("     [f] —— 受压斜杆抗压强度设计值，f = 215N/mm")
        Call WriteUpNote("2")
        rchText.InsertString("；")
        rchText.InsertLineString()
        Input(nFileNum, ntemp)
        ' A flag of 1 prints the pass message. Any other value prints the failure message and sets
        ' gblnOpt to False, and nothing here sets it back to True.
        If ntemp = 1 Then
            WriteW("受压斜杆的稳定性计算σ< [f],满足要求! ", True)
        Else
            WriteW("受压斜杆的稳定性计算σ > [f],不满足要求! ", False, True, True)
            gblnOpt = False
        End If
        rchText.InsertLineString()
        Call SetDefault()
        rchText = Nothing
    End Sub
    '-----------------横杆受拉------------------------
    Private Sub WriteGanLa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim st As String = "", sfen As Single, ntemp As Integer
        Dim rchText As MyRechTxt2
        rchText = frmTestMyControl.MyRechTxt1
        Input(nFileNum, st)
        rchText.InsertString("上面拉杆以" + st)
        rchText.InsertString("计算，斜拉杆的容许压力按照下式计算：")
        rchText.InsertLineString()
        Call WriteSpace(4)
        ' The formula σ = N/A < [f] is built from symbol image 6 and plain text, with no bitmap.
        Call PowerBmp.InsertLaDing(strPath, 6)
        rchText.InsertString("=N/A < [f]")
        rchText.InsertLineString()
        Call SetDefault()
        Input(nFileNum, sfen)
        rchText.InsertString("其中  N —— 斜拉杆的轴心压力设计值，N = ")
        rchText.InsertString(Format(sfen, "###0.00") + "kN；")
        rchText.InsertLineString()
        Input(nFileNum, sfen)
        rchText.InsertString("      A")
        rchText.InsertString(" —— 斜拉杆净截面面积，A =")
        rchText.InsertString(Format(sfen, "###0.00") + "cm")
        Call WriteUpNote("2")
        rchText.InsertString("；")
        rchText.InsertLineString()
        Input(nFileNum, sfen)
        rchText.InsertString("      ")
        Call PowerBmp.InsertLaDing(strPath, 6)
        rchText.InsertString(" —— 斜拉杆受拉强度计算值，经计算得到结果是 ")
        rchText.InsertString(Format(sfen, "###0.00") + " N/mm")
        Call WriteUpNote("2")
        rchText.InsertString("；")
        rchText.InsertLineString()
        Call SetDefault()
        ' As in WriteGanYa, the 215 N/mm² figure is fixed text and the result depends on the flag
        ' read next.
        rchText.InsertString("     [f] —— 斜拉杆抗拉强度设计值，f = 215N/mm")
        Call WriteUpNote("2")
        rchText.InsertString("；")
        rchText.InsertLineString()
        Input(nFileNum, ntemp)
        ' The pass and fail handling is the same as in WriteGanYa, and a failure also clears
        ' gblnOpt.
        If ntemp = 1 Then
            WriteW("受拉斜杆的稳定性计算 σ < [f],满足要求!", True)
        Else
            WriteW("受拉斜杆的稳定性计算 σ > [f],不满足要求!", False, True, True)
            gblnOpt = False
        End If
        rchText.InsertLineString()
        Call SetDefault()
        rchText = Nothing
    End Sub
    '  ‘----------------------板锚栓-----------------------------
    Private Sub WriteSlabMaoA(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim sf As Single, sfen1 As Single, sfen2 As Single, sfen3 As Single, sfen4 As Single
        Dim sfen5 As Single, sfen6 As Single, ntemp As Integer, ntemp1 As Integer
        Dim rchText As MyRechTxt2
        rchText = frmTestMyControl.MyRechTxt1
        Input(nFileNum, ntemp1)
        ' When the flag is 1, eight numbers and one integer are read, two of them into the same
        ' variable sf. Otherwise reading passes to WriteSlabMaoB.
        If ntemp1 = 1 Then
            Input(nFileNum, sf)
            Input(nFileNum, sf)
            Input(nFileNum, sfen1)
            Input(nFileNum, sfen2)
            Input(nFileNum, sfen3)
            Input(nFileNum, sfen4)
            Input(nFileNum, sfen5)
            Input(nFileNum, sfen6)
            Input(nFileNum, ntemp)
        Else
            Call WriteSlabMaoB(nFileNum, strPath)
        End If
        rchText = Nothing
    End Sub
    ''' <summary>
    ''' Reads 28 values in a fixed order and writes nothing. Several variables are read more than
    ''' once, so only the last value read into each one is kept.
    ''' </summary>
    Private Sub WriteSlabMaoB(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim sf As Single, sfen1 As Single, sfen2 As Single, sfen3 As Single, sfen4 As Single
        Dim sfen5 As Single, sfen6 As Single, sfen7 As Single, sfen8 As Single, sfen9 As Single, ntemp As Integer, ntemp1 As Integer
        Dim sfena As Single, sfenb As Single, sfenc As Single, sfend As Single
        Dim rchText As MyRechTxt2
        rchText = frmTestMyControl.MyRechTxt1
        Input(nFileNum, sf)
        Input(nFileNum, ntemp1)
        Input(nFileNum, sfen1)
        Input(nFileNum, sf)
        Input(nFileNum, sfen2)
        Input(nFileNum, sfen3)
        Input(nFileNum, sfen4)
        Input(nFileNum, sfen9)
        Input(nFileNum, sf)
        Input(nFileNum, sfen5)
        Input(nFileNum, sfen6)
        Input(nFileNum, sfen7)
        Input(nFileNum, sfen9)
        ' The integer read here sits between the numbers. Its place in the order must match the
        ' file, or every later value shifts.
        Input(nFileNum, ntemp) '上拉
        Input(nFileNum, sfena) '上拉
        Input(nFileNum, sf)
        Input(nFileNum, sfenb)
        Input(nFileNum, sfenc)
        Input(nFileNum, sfend)

        Input(nFileNum, sfen1)
        Input(nFileNum, sf)
        Input(nFileNum, sf)
        Input(nFileNum, sfen6)
        Input(nFileNum, sf)
        Input(nFileNum, sfen7)
        Input(nFileNum, sfen8)
        Input(nFileNum, sfen9)
        Input(nFileNum, sf)
        rchText = Nothing
    End Sub

    '---------------------------钢梁调换屈曲计算-------------------------------
    Private Sub WriteDiaoHuan(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim sfen1 As Single, sfen2 As Single
        Dim rchText As MyRechTxt2
        rchText = frmTestMyControl.MyRechTxt1
        Input(nFileNum, sfen1)
        Input(nFileNum, sfen2)

        rchText = Nothing
    End Sub

End Class
