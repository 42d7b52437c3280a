' Turns calculation results for a disc-lock formwork support into report text. Values are read one
' record at a time from an open file with Input, and Chinese headings and formulas are written
' into frmTestMyControl.MyRechTxt1, with SetBlackBold and SetDefault switching the style around
' headings. Each method consumes its section in a fixed order that must match the order the file
' was written. Flags such as nMark_SB, nMark_nTypeYG, nMark_GuiFan and nTP_Zhi choose the text,
' and some also change how many values are read. Most pass/fail verdicts arrive as flags in the
' file, the disc-joint shear check is decided here, and any failure sets gblnOpt to False.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.SQLite
Imports System.Math


Partial Public Class Jsj_PanKouBeamNew2021
    Inherits SGJSnet.ClsBK

    ''施工荷载
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Reads the load section and writes it as report text: static loads G1 to G3 (or G1 to
        ' G4), the live load, then the axial design-force formula. Every Input call advances the
        ' file. A branch that reads one value too many or too few shifts every later value in this
        ' section and in the sections read after it.
        Dim strLine As String = ""
        Dim A As Single, B As Single, C As Single, D As Single
        Dim EStart As Single, E As Single, F As Single, G As Single
        Dim Aa1 As Single, Aa2 As Single, Aa3 As Single, Aa4 As Single, Aa5 As Single
        Dim Ab1 As Single, Ab2 As Single, Ab3 As Single, Ab4 As Single, Ab5 As Single
        Dim Ac1 As Single, Ac2 As Single, Ac3 As Single, Ac4 As Single
        Dim Ac5 As Single
        Dim Ad1 As Single, Ad2 As Single, Ad3 As Single, Ad4 As Single
        Dim Ad5 As Single '荷载
        Dim nTemp As Integer
        Dim fBQ_NQ As Single

        ' The first record of the section is read into strLine and not checked, so the next Input
        ' starts at the G1 numbers.
        Input(nFileNum, strLine)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("1.静荷载标准值包括以下内容：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            SetDefault(False)
            'G1
            Input(nFileNum, A) : Input(nFileNum, B)
            ' G1 is printed as A×B = F, where F is the product stored in the file and is not
            ' recomputed here. The printed equation is therefore only as consistent as the file.
            Input(nFileNum, F)
            .InsertString("(1)脚手架钢管的自重(kN)：", False)
            .InsertLineString("", False)
            WriteSpace(12)
            .InsertString("N", False) : WriteDownNote("G1", False)
            .InsertString(" = " & Format$(A, "###0.000") & "×", False)
            .InsertString(Format$(B, "###0.000"), False)
            .InsertString("=" & Format$(F, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString("钢管的自重根据脚手架组成自动计算。", False)
            .InsertLineString("", False)

            '模板重G2
            If nMark_SB = 1 Then
                ' With nMark_SB = 1 the section holds the formwork layout: G2 has three factors
                ' and their product, followed by G3, the static total and the live load. Any other
                ' value reads the railing, board and stacked-load layout further down.
                Input(nFileNum, A) : Input(nFileNum, B) : Input(nFileNum, C) : Input(nFileNum, F)
                .InsertString("(2)模板的自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("N", False) : WriteDownNote("G2", False)
                .InsertString(" = " & Format$(A, "###0.000") & "×", False)
                .InsertString(Format$(B, "###0.000") & "×", False)
                .InsertString(Format$(C, "###0.000"), False)
                .InsertString("=" & Format$(F, "###0.000") & "kN", False)
                .InsertLineString("", False)

                '钢筋混凝土等自重 G3
                If nMark_nTypeYG = 2 Then
                    ' When nMark_nTypeYG = 2, the same five G3 values are still read so the file
                    ' stays aligned, but G3 is not printed. A is kept in G so it can be added as a
                    ' third term in the live-load bracket below.
                    Input(nFileNum, A) : Input(nFileNum, B) : Input(nFileNum, C)
                    Input(nFileNum, E) : Input(nFileNum, F)
                    G = A
                Else
                    Input(nFileNum, A) : Input(nFileNum, B) : Input(nFileNum, C)
                    Input(nFileNum, E) : Input(nFileNum, F)
                    .InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
                    .InsertLineString("", False)
                    WriteSpace(12)
                    .InsertString("N", False) : WriteDownNote("G3", False)
                    .InsertString(" = " & Format$(A, "###0.000") & "×", False)
                    .InsertString(Format$(B, "###0.000") & "×", False)
                    .InsertString(Format$(C, "###0.000") & "×", False)
                    .InsertString(Format$(E, "###0.000"), False)
                    .InsertString("=" & Format$(F, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                End If

                .InsertLineString("", False)
                ' F is the static total taken from the file. With nMark_GuiFan = 3 the text puts a
                ' 0.9 factor in front of the bracket, but in both cases the printed result is the
                ' file's F as read.
                Input(nFileNum, F)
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
                .InsertString("+N", False) : WriteDownNote("G2", False)
                ' N_G3 is left out of the printed sum in exactly the case where G3 was not listed
                ' above, so the formula names only the items shown.
                If nMark_nTypeYG <> 2 Then
                    .InsertString("+N", False) : WriteDownNote("G3", False)
                End If

                .InsertString(") = " & Format$(F, "###0.000") & "kN。", False)
                .InsertLineString("", False)
                SetBlackBold(False)
                If nMark_nTypeYG = 2 Then
                    .InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。", False)
                Else
                    .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
                End If

                .InsertLineString("", False)
                SetDefault(False)
                ' The live load takes five values: A and B (plus G in the nTypeYG = 2 case) are
                ' summed, then multiplied by C and Ac4, and F is the result. For example, A=1,
                ' B=2, C=1.2 and Ac4=0.9 prints (1.000+2.000)×1.200×0.900, followed by the file's
                ' F.
                Input(nFileNum, A) : Input(nFileNum, B) : Input(nFileNum, C)
                Input(nFileNum, Ac4) : Input(nFileNum, F)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N", False)
                    WriteDownNote("Q", False)
                    .InsertString(" = 0.9×(" & Format$(A, "###0.000") & "+", False)
                Else
                    .InsertString("经计算得到，活荷载标准值 N", False)
                    WriteDownNote("Q", False)
                    .InsertString(" = (" & Format$(A, "###0.000") & "+", False)
                End If
                ' For nMark_nTypeYG = 2 the value saved in G joins the bracket. With A=1, B=2 and
                ' G=4 the line reads (1.000+2.000+4.000)×.
                If nMark_nTypeYG = 2 Then
                    .InsertString(Format$(B, "###0.000") & "+" & Format$(G, "###0.000") & ")×", False)
                Else
                    .InsertString(Format$(B, "###0.000") & ")×", False)
                End If
                .InsertString(Format$(C, "###0.000") & "×", False)
                .InsertString(Format$(Ac4, "###0.000"), False)
                .InsertString("=" & Format$(F, "###0.000") & "kN", False)
                .InsertLineString("", False)

            Else '无模板支架

                '堆载
                Input(nFileNum, A) : Input(nFileNum, B) : Input(nFileNum, F)
                ' Without formwork support, the static load has four listed parts (G2 railing, G3
                ' boards, G4 stacked load after G1). The live load is a plain three-factor
                ' product, and this path has no 0.9-factor variant.
                .InsertString("(2)栏杆的自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("N", False) : WriteDownNote("G2", False)
                .InsertString(" = " & Format$(A, "###0.000") & "×", False)
                .InsertString(Format$(B, "###0.000"), False)
                .InsertString("=" & Format$(F, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, A) : Input(nFileNum, B) : Input(nFileNum, C)
                Input(nFileNum, F)
                .InsertString("(3)脚手板自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("N", False) : WriteDownNote("G3", False)
                .InsertString(" = " & Format$(A, "###0.000") & "×", False)
                .InsertString(Format$(B, "###0.000") & "×", False)
                .InsertString(Format$(C, "###0.000"), False)
                .InsertString("=" & Format$(F, "###0.000") & "kN", False)
                .InsertLineString("", False)


                Input(nFileNum, A) : Input(nFileNum, B) : Input(nFileNum, C)
                Input(nFileNum, F)
                .InsertString("(4)堆放荷载(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12)
                .InsertString("N", False) : WriteDownNote("G4", False)
                .InsertString(" = " & Format$(A, "###0.000") & "×", False)
                .InsertString(Format$(B, "###0.000") & "×", False)
                .InsertString(Format$(C, "###0.000"), False)
                .InsertString("=" & Format$(F, "###0.000") & "kN", False)
                .InsertLineString("", False)
                ' The static total is read after the four items and printed as their plain sum.
                Input(nFileNum, F)
                .InsertString("经计算得到，静荷载标准值 N", False)
                WriteDownNote("G", False)
                .InsertString(" = N", False)
                WriteDownNote("G1", False) : .InsertString("+N", False)
                WriteDownNote("G2", False) : .InsertString("+N", False)
                WriteDownNote("G3", False) : .InsertString("+N", False)
                WriteDownNote("G4", False)
                .InsertString(" = " & Format$(F, "###0.000") & "kN。", False)

                .InsertLineString("", False)
                .InsertLineString("", False)
                SetBlackBold(False)
                .InsertString("2.活荷载为施工荷载标准值产生的荷载。", False)
                .InsertLineString("", False)
                SetDefault(False)

                '活荷载
                Input(nFileNum, A) : Input(nFileNum, B) : Input(nFileNum, C)
                Input(nFileNum, F)
                .InsertString("经计算得到，活荷载标准值 N", False)
                WriteDownNote("Q", False)
                .InsertString(" = " & Format$(A, "###0.000") & "×", False)
                .InsertString(Format$(B, "###0.000") & "×", False)
                .InsertString(Format$(C, "###0.000"), False)
                .InsertString("=" & Format$(F, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If

            ' Two integers follow the load values in the file. Both go into nTemp and are
            ' discarded, but they must be read so the next section starts at the right record.
            Input(nFileNum, nTemp) : Input(nFileNum, nTemp)

            'F = 卸荷载系数×N+活荷载系数*N
            SetBlackBold(False)
            .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' The coefficients in the axial-force formula come from fDeadL_XiShu and fLiveL_XiShu
            ' rather than from the file, and are printed to two decimals. For coefficients 1.3 and
            ' 1.5 the line shows 1.30N and 1.50N before the G and Q labels.
            .InsertString("                 N = ", False)
            .InsertString(Format$(fDeadL_XiShu, "###0.00") & "N", False)
            WriteDownNote("G", False)
            .InsertString(" + ", False)
            .InsertString(Format$(fLiveL_XiShu, "###0.00") & "N", False)
            WriteDownNote("Q", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub


    ''' <summary>
    ''' Writes the beam-bottom keel and support-beam sections, using nTP_Zhi to choose which
    ''' ComMB_Fun.WriteBookFunction modes run and under which headings. All calls read the same open
    ''' file in turn, so the call order within a branch must match the order the sections were
    ''' written. nTP_Zhi values of 4, 5 or above 9 match no branch, so nothing is written beyond
    ''' consuming the marker line.
    ''' </summary>
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer,
 ByVal strWork As String, ByVal strPath As String)
        Dim strLine As String = ""

        'SmallPole
        Input(nFileNum, strLine)
        If (1 = 0 And strLine <> "SmallPole:") Then
            MsgBox("次龙骨计算结果参数传输出错！")
            Exit Sub
        End If
        With frmTestMyControl.MyRechTxt1
            ' Branches 7 and 9 share the sequence Write_MB_ProduceA followed by mode 3. They
            ' differ in the second mode (1 here, 4 for branch 9) and in their headings.
            If nTP_Zhi = 7 Then '横杆上木楞+木龙骨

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

            ElseIf (nTP_Zhi <= 3) Or nTP_Zhi = 8 Then '只有一层木龙骨

                SetBlackBold(False)
                .InsertString("（一）梁底龙骨计算", False)
                .InsertLineString("", False)
                SetDefault(False)

                ' Single-keel layouts (nTP_Zhi up to 3, or 8) run mode 4 alone, with no
                ' Write_MB_ProduceA call before it.
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)

            ElseIf nTP_Zhi = 9 Then '双层木龙骨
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
            ElseIf nTP_Zhi = 6 Then  '本身就是木楞梁，木龙骨为定型木顶托梁

                SetBlackBold(False)
                .InsertString("（一）梁底顶托梁计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ' Mode 13 is used only in this branch and is the only call made for nTP_Zhi = 6.
                ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, gfImp_XiShu, bln)

            End If

        End With

    End Sub

    '双槽钢上层脚手板、横向水平杆验算
    Private Sub WriteCaoGangTuoBeam(ByVal nFileNum As Integer, ByVal nType As Integer, ByVal strPath As String)

        ' Reads the double channel-steel support beam results and writes four checks: bending
        ' stress, deflection, support reaction and shear at the disc joint. The first three print
        ' values and verdicts taken from the file. The joint check compares the reaction with a
        ' capacity looked up through Data.
        Dim strLine As String
        Dim strgg As String '双槽钢型钢类型
        Dim fd As Single
        Dim fsmall As Single, fb As Single, fThick As Single, fY_MySupportCTan As Single, fS_Up As Single, fl1 As Single
        Dim fl As Single, fq1 As Single,
            fN1 As Single, S1 As Single, fI As Single,
        fW As Single, fV_allows As Single, fMax As Single, fVmax As Single, fVSup As Single, _
      fR_Out_F98 As Single, fM As Single, fb1 As Single, fR_Now As Single, fR_Max As Single, fFN As Single, N As Single
        Dim fFU_Max As Single

        Dim fGX_Out(6) As Single, fGX_Now(6) As Single, fShou_Out(8) As Single, fGX_Freq(6) As Single
        Dim fShou_Now(8) As Single, fShou_Local(8) As Single, fShou_Freq1(8) As Single, fShou_Freq2(8) As Single, _
          fQhcOut(8) As Single, fQhcXie(8) As Single, Temp_Now As Single, Temp_Freq As Single
        Dim fLen(5) As Single '横向水平杆，纵向间距
        Dim fd_gl3 As Single '定长钢管重量
        Dim fP1 As Single, fP1a As Single, fP2b As Single, fP3 As Single, fP4 As Single, fP5 As Single, _
        fP6 As Single, fq1a As Single, fP1b As Single '集中荷载，均布荷载
        Dim fA_ As Single, fAll As Single, fX_ As Single, fYp As Single, fY1p As Single '水平杆最大弯距
        Dim fA_0 As Single
        Dim fM0 As Single, fYP0 As Single, fY21 As Single, fY22 As Single, fY201 As Single, fY202 As Single, fY111 As Single, fY112 As Single
        Dim fM11min As Single, fM11max As Single, fM01min As Single, fM01max As Single, fM02min As Single, fM02max As Single, fM12min As Single, fM12max As Single
        Dim fM21min As Single, fM21max As Single, fmin As Single, fmaxVal As Single, fA1 As Single, fA2 As Single
        Dim fm1 As Single, fm2 As Single, fm3 As Single
        Dim nTemp As Integer, nBmBH As Integer

        Dim strFileName As String, strName As String
        Dim blnDmp_MB As Boolean
        Dim i As Integer, nMax_Layer_i As Integer
        Dim fmVal As Single, fF As Single, fM_Local As Single, fW_Local As Single, fR As Single, fVf As Single, fVP7 As Single
        Dim strAxe As String

        ' The section marker is read first. The twelve reads that follow must stay in this order,
        ' from the channel type text strgg to the reaction fR_Out_F98.
        Input(nFileNum, strLine)
        If 1 = 0 And strLine <> "CaoGang_Result:" Then
            MsgBox("双槽钢托梁计算结果参数传输出错！")
            Exit Sub
        End If
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, strgg)
            Input(nFileNum, fd)
            Input(nFileNum, fFU_Max)
            Input(nFileNum, fb)
            Input(nFileNum, fM)
            Input(nFileNum, N)
            Input(nFileNum, fl)
            Input(nFileNum, fq1)
            Input(nFileNum, fW)
            Input(nFileNum, fI)
            Input(nFileNum, fVmax)
            Input(nFileNum, fR_Out_F98)

            fVP7 = 0
            ' The joint shear capacity comes from Data by name, not from the file. Val turns text
            ' without a leading number into 0, and with a capacity of 0 any positive reaction
            ' fails the check below.
            fVP7 = Val(Data.getdata(Data.FindValue("盘扣式节点抗剪承载力", "")))

            .InsertLineString("盘扣式模板支架可采用双槽钢搁置在连接盘上作为支撑模板面板及楞木的托梁。", False)
            .InsertLineString("双槽钢型钢类型选择为" & strgg, False)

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

            ' The moment line shows fFU_Max×fb = fM, all three from the file. For example,
            ' 12.00×0.25 prints 3.00 kN.m.
            .InsertLineString("      M=" & Format$(fFU_Max, "###0.00") & "×" & Format$(fb, "###0.00") & "=" & Format$(fM, "###0.00") & " kN.m", False)

            ' The stress line converts kN.m to N.mm with ×1000×1000 and multiplies the section
            ' modulus by 1000. With fM=3.00 and fW=79.40 it shows 3.00×1000×1000/(79.40×1000),
            ' which is about 37.78, but the printed result is N as read from the file.
            .InsertLineString("      M / W = " & Format$(fM, "###0.00") & "×1000×1000/(" & Format$(fW, "###0.00") & "×1000) = " & Format$(N, "###0.00") & "N/mm2", False)

            ' The verdict is a flag from the file: 1 means pass, and any other value prints the
            ' failure text and clears gblnOpt. This method never sets gblnOpt back to True.
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                WriteW("双槽钢托梁受弯强度　M / W <  f，满足要求!", True, True, False)
            Else
                WriteW("双槽钢托梁受弯强度　M / W >  f，不满足要求!", False, True, True)
                gblnOpt = False
            End If


            WriteT3("2、双槽钢托梁挠度计算", False)
            .InsertLineString("双槽钢托梁的挠度应符合下式规定：", False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\pk_v.BMP", 100, 100, True, False)
            .InsertLineString(" 经计算　Vmax = " & Format$(fVmax, "###0.00") & "mm", False)
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                ' The allowed deflection is printed from the span fl, given in metres. For
                ' example, fl=1.2 prints 1200/150, which is 8mm, next to the 10mm limit. fVmax is
                ' not compared here; the verdict comes from the file's flag.
                WriteW("双槽钢托梁挠度　Vmax <  [v]=" & Format$(fl * 1000, "###0") & "/150和10mm，满足要求!", True, True, False)
            Else
                WriteW("双槽钢托梁挠度　Vmax >  [v]=" & Format$(fl * 1000, "###0") & "/150和10mm，不满足要求!", False, True, True)
                gblnOpt = False
            End If

            ' The reaction line prints (fFU_Max×2 + fd×fl)/2 with fR_Out_F98 from the file as its
            ' result. For example, fFU_Max=12, fd=0.2 and fl=1.2 give (24+0.24)/2 = 12.12.
            WriteT3("3、双槽钢托梁支座力", False)

            '立杆横距
            WriteZWL_U_D("支座反力: N = (" & Format$(fFU_Max, "###0.000") & "×2 + " & Format$(fd, "###0.000") & "×" & Format$(fl, "###0.000") & ")/2 = " & Format$(fR_Out_F98, "###0.000") & "kN", True, False)


            WriteT3("4、盘扣节点连接盘验算", False)
            WriteZWL_U_D("盘扣连接盘处竖向荷载 N = " & Format$(fR_Out_F98, "###0.000") & "kN", True, False)
            WriteZWL_U_D("盘扣连接盘抗剪承载力设计值 N&0& = " & Format$(fVP7, "###0.0") & "kN", True, False)

            ' This verdict is computed here, not read from the file, and equality counts as a
            ' pass. The capacity is compared at full precision but printed with one decimal, so a
            ' capacity of 39.96 shows as 40.0, and a reaction of 39.98 fails while the text
            ' compares it with 40.0.
            If fR_Out_F98 <= fVP7 Then
                WriteW("竖向荷载小于抗剪承载力设计值，即　N ≤ " & Format$(fVP7, "###0.0") & "kN，满足要求!", True, True, False)
            Else
                WriteW("竖向荷载大于抗剪承载力设计值，即　N ＞ " & Format$(fVP7, "###0.0") & "kN，不满足要求!", False, True, True)
                gblnOpt = False
            End If

        End With

    End Sub


End Class
