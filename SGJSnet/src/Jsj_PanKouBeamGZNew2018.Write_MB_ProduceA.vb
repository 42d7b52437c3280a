' Writes the load and internal-force sections of a beam formwork calculation report into the
' shared rich-text control frmTestMyControl.MyRechTxt1. Each method reads numbers one at a time
' with Input from an already open file number and splices them into formula text. The printed
' results are therefore the values stored in the file, not values computed here, apart from one
' product in WriteLianLoad. Because the reads are strictly sequential, the count and order of
' Input calls in each method must match how the file was written, and the caller must start each
' method at the matching file position. When the module flag nMark_GuiFan is 3, the factored-load
' lines include a 0.9 structural importance factor.
Imports SGJSnet.clsGangJinGG

Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports System.Drawing
Imports DevExpress.Export
Imports DevExpress.XtraPrinting

Imports GarlaVik
Imports System.Math
Imports Xceed.Words.NET
Imports Xceed.Document.NET
Imports System.Data.SQLite

Imports xg_CommLib
Partial Public Class Jsj_PanKouBeamGZNew2018
    Inherits ClsBK

#Region "产生标准层:A"
    ''' <summary>
    ''' Prints the beam load section in five blocks: slab line load, formwork self-weight, live
    ''' load, factored uniform load and factored concentrated load. Each block refills the same
    ''' local variables from the file before printing them.
    ''' </summary>
    Private Sub Write_MB_ProduceA_Bak(ByVal nFileNum As Integer, ByVal strWork As String)

        ' These locals are reused by every block, so a value printed in one block is whatever the
        ' latest Input call left in it.
        Dim fGangL_ChangD, fGangL_Height, fGangL_Y_JiHeZhong, kExist, FLianG_Width As Single


        Dim rtxt2 As MyRechTxt2
        rtxt2 = frmTestMyControl.MyRechTxt1
        rtxt2.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
        rtxt2.InsertLineString("", False)
        WriteT3("1.荷载的计算：", False)
        rtxt2.InsertLineString("", False)

        ' The first block reads four values: three operands and the result printed after "=". For
        ' example, a file holding 1.000, 0.800, 25.500, 20.400 prints "q1 =
        ' 1.000×0.800×25.500=20.400kN/m".
        Input(nFileNum, fGangL_ChangD)
        Input(nFileNum, fGangL_Height)
        Input(nFileNum, fGangL_Y_JiHeZhong)
        Input(nFileNum, kExist)

        rtxt2.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
        rtxt2.InsertLineString("", False)
        WriteSpace(12, False)
        rtxt2.InsertString("q", False)
        WriteDownNote("1", False)
        ' "###0.000" always keeps at least one integer digit and three decimals, so 0.5 prints as
        ' 0.500 and 12.3456 prints as 12.346.
        rtxt2.InsertString(" = " + Format(fGangL_ChangD, "###0.000") + "×", False)
        rtxt2.InsertString(Format(fGangL_Height, "###0.000") + "×", False)
        rtxt2.InsertString(Format(fGangL_Y_JiHeZhong, "###0.000"), False)
        rtxt2.InsertString("=" + Format(kExist, "###0.000") + "kN/m", False)
        rtxt2.InsertLineString("", False)
        rtxt2.InsertLineString("", False)

        ' Five values are read here; FLianG_Width appears twice in the printed formula, once
        ' inside the parentheses and once as the divisor.
        Input(nFileNum, fGangL_ChangD)
        Input(nFileNum, fGangL_Height)
        Input(nFileNum, fGangL_Y_JiHeZhong)
        Input(nFileNum, FLianG_Width)
        Input(nFileNum, kExist)

        rtxt2.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        rtxt2.InsertLineString("", False)
        WriteSpace(12, False)
        rtxt2.InsertString("q", False)
        WriteDownNote("2", False)
        rtxt2.InsertString(" = " + Format(fGangL_ChangD, "###0.000") + "×", False)
        rtxt2.InsertString(Format(fGangL_Height, "###0.000") + "×(2×", False)
        rtxt2.InsertString(Format(fGangL_Y_JiHeZhong, "###0.000") + "+", False)
        rtxt2.InsertString(Format(FLianG_Width, "###0.000") + ")/", False)
        rtxt2.InsertString(Format(FLianG_Width, "###0.000"), False)
        rtxt2.InsertString("=" + Format(kExist, "###0.000") + "kN/m", False)
        rtxt2.InsertLineString("", False)
        rtxt2.InsertLineString("", False)

        ' This heading reads nothing from the file; the values for its formula come from the next
        ' block.
        rtxt2.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：", False)
        rtxt2.InsertLineString("", False)
        rtxt2.InsertLineString("", False)

        ' Five values, printed as (a+b)×c×d = e kN, with e taken from the file.
        Input(nFileNum, fGangL_ChangD)
        Input(nFileNum, fGangL_Height)
        Input(nFileNum, fGangL_Y_JiHeZhong)
        Input(nFileNum, FLianG_Width)
        Input(nFileNum, kExist)

        rtxt2.InsertString("经计算得到，活荷载标准值 P", False)
        WriteDownNote("1", False)
        rtxt2.InsertString(" = (" + Format(fGangL_ChangD, "###0.000") + "+", False)
        rtxt2.InsertString(Format(fGangL_Height, "###0.000") + ")×", False)
        rtxt2.InsertString(Format(fGangL_Y_JiHeZhong, "###0.000") + "×", False)
        rtxt2.InsertString(Format(FLianG_Width, "###0.000"), False)
        rtxt2.InsertString("=" + Format(kExist, "###0.000") + "kN", False)
        rtxt2.InsertLineString("", False)
        rtxt2.InsertLineString("", False)

        ' Three values: the two load terms, each multiplied by fDeadL_XiShu in the text, and the
        ' printed result.
        Input(nFileNum, fGangL_ChangD)
        Input(nFileNum, fGangL_Height)
        Input(nFileNum, fGangL_Y_JiHeZhong)

        '2008增0.9
        If nMark_GuiFan = 3 Then
            rtxt2.InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False)
        Else
            rtxt2.InsertString("均布荷载 q = ", False)
        End If
        rtxt2.InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
        rtxt2.InsertString(Format(fGangL_ChangD, "###0.000") + "+", False)

        rtxt2.InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
        If nMark_GuiFan = 3 Then
            rtxt2.InsertString(Format(fGangL_Height, "###0.000") + ")=", False)
        Else
            rtxt2.InsertString(Format(fGangL_Height, "###0.000") + "=", False)
        End If
        rtxt2.InsertString(Format(fGangL_Y_JiHeZhong, "###0.000") + "kN/m", False)
        rtxt2.InsertLineString("", False)

        ' Two values: the concentrated-load term, multiplied by fLiveL_XiShu in the text, and its
        ' printed result.
        Input(nFileNum, fGangL_ChangD)
        Input(nFileNum, fGangL_Height)

        If nMark_GuiFan = 3 Then
            rtxt2.InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×", False)
        Else
            rtxt2.InsertString("集中荷载 P = ", False)
        End If
        rtxt2.InsertString(Format(fLiveL_XiShu, "###0.00") + "×", False)

        rtxt2.InsertString(Format(fGangL_ChangD, "###0.000") + "=", False)
        rtxt2.InsertString(Format(fGangL_Height, "###0.000") + "kN", False)
        rtxt2.InsertLineString("", False)
        rtxt2.InsertLineString("", False)

        ' This only clears the local reference; the form's control and the text already inserted
        ' remain.
        rtxt2 = Nothing
    End Sub
    ''' <summary>
    ''' Prints the same load section as Write_MB_ProduceA_Bak, but the live load is printed per
    ''' metre and the design load is written through WriteZW_U_D. It consumes the same number of
    ''' values from the file.
    ''' </summary>
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)

        Dim fGangL_ChangD, fGangL_Height, fGangL_Y_JiHeZhong, kExist, FLianG_Width As Single


        Dim rtxt2 As MyRechTxt2
        rtxt2 = frmTestMyControl.MyRechTxt1
        rtxt2.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
        rtxt2.InsertLineString("", False)
        WriteT3("1.荷载的计算：", False)
        rtxt2.InsertLineString("", False)

        Input(nFileNum, fGangL_ChangD)
        Input(nFileNum, fGangL_Height)
        Input(nFileNum, fGangL_Y_JiHeZhong)
        Input(nFileNum, kExist)

        rtxt2.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
        rtxt2.InsertLineString("", False)
        WriteSpace(12, False)
        rtxt2.InsertString("q", False)
        WriteDownNote("1", False)
        rtxt2.InsertString(" = " + Format(fGangL_ChangD, "###0.000") + "×", False)
        rtxt2.InsertString(Format(fGangL_Height, "###0.000") + "×", False)
        rtxt2.InsertString(Format(fGangL_Y_JiHeZhong, "###0.000"), False)
        rtxt2.InsertString("=" + Format(kExist, "###0.000") + "kN/m", False)
        rtxt2.InsertLineString("", False)
        rtxt2.InsertLineString("", False)

        Input(nFileNum, fGangL_ChangD)
        Input(nFileNum, fGangL_Height)
        Input(nFileNum, fGangL_Y_JiHeZhong)
        Input(nFileNum, FLianG_Width)
        Input(nFileNum, kExist)

        rtxt2.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        rtxt2.InsertLineString("", False)
        WriteSpace(12, False)
        rtxt2.InsertString("q", False)
        WriteDownNote("2", False)
        rtxt2.InsertString(" = " + Format(fGangL_ChangD, "###0.000") + "×", False)
        rtxt2.InsertString(Format(fGangL_Height, "###0.000") + "×(2×", False)
        rtxt2.InsertString(Format(fGangL_Y_JiHeZhong, "###0.000") + "+", False)
        rtxt2.InsertString(Format(FLianG_Width, "###0.000") + ")/", False)
        rtxt2.InsertString(Format(FLianG_Width, "###0.000"), False)
        rtxt2.InsertString("=" + Format(kExist, "###0.000") + "kN/m", False)
        rtxt2.InsertLineString("", False)
        rtxt2.InsertLineString("", False)

        rtxt2.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        rtxt2.InsertLineString("", False)
        rtxt2.InsertLineString("", False)

        ' Five values, printed as (a+b)×c×d/c = e kN/m; fGangL_Y_JiHeZhong appears both as a
        ' factor and as the divisor.
        Input(nFileNum, fGangL_ChangD)
        Input(nFileNum, fGangL_Height)
        Input(nFileNum, fGangL_Y_JiHeZhong)
        Input(nFileNum, FLianG_Width)
        Input(nFileNum, kExist)

        rtxt2.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("3", False)
        rtxt2.InsertString(" = (" + Format(fGangL_ChangD, "###0.000") + "+", False)
        rtxt2.InsertString(Format(fGangL_Height, "###0.000") + ")×", False)
        rtxt2.InsertString(Format(fGangL_Y_JiHeZhong, "###0.000") + "×", False)
        rtxt2.InsertString(Format(FLianG_Width, "###0.000") + "/", False)
        rtxt2.InsertString(Format(fGangL_Y_JiHeZhong, "###0.000"), False)
        rtxt2.InsertString("=" + Format(kExist, "###0.000") + "kN/m", False)
        rtxt2.InsertLineString("", False)
        rtxt2.InsertLineString("", False)


        ' Three values are read, but the design formula also prints kExist, which still holds the
        ' live-load result read in the previous block.
        Input(nFileNum, fGangL_ChangD)
        Input(nFileNum, fGangL_Height)
        Input(nFileNum, fGangL_Y_JiHeZhong)
        '2008增0.9
        If nMark_GuiFan = 3 Then
            WriteZW_U_D("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False, False)
            WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") + "×(" + Format(fGangL_ChangD, "###0.000") + "+" + Format(fGangL_Height, "###0.00") + ")+", False, False)
            WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") + "×" + Format(kExist, "###0.000") + ")=", False, False)
        Else
            WriteZW_U_D("均布荷载设计值 q = ", False, False)
            WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") + "×(" + Format(fGangL_ChangD, "###0.000") + "+" + Format(fGangL_Height, "###0.00") + ")+", False, False)
            WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") + "×" + Format(kExist, "###0.000") + "=", False, False)
        End If
        ' The design result is the third value of this block, printed with three decimals and the
        ' kN/m unit.
        WriteZWL_U_D(Format(fGangL_Y_JiHeZhong, "###0.000") + "kN/m", True, False)
        ' Two more values are read so that the next reader of this file number starts after this
        ' record.
        Input(nFileNum, fGangL_ChangD)
        Input(nFileNum, fGangL_Height)
        WriteZWL_U_D("", True, False)
        rtxt2 = Nothing
    End Sub
    ''' <summary>
    ''' Prints the slab load section. When nMark_nTypeYG is 2 it describes equipment and component
    ''' variable loads, otherwise slab self-weight. It reads the same number of values in either
    ''' case, so the file layout does not depend on the flag.
    ''' </summary>
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fDanLMRBZ_ZhongL, fDanLMR_Th, fDanLMR_K, fMoBanZhongL, fMoBanLoad, fBBS_Zhonl As Single
        Dim rtxt2 As MyRechTxt2
        rtxt2 = frmTestMyControl.MyRechTxt1
        ' Four values are read before branching. The type-2 branch does not print fDanLMR_Th or
        ' fMoBanZhongL, but reading them keeps the position identical for both branches.
        Input(nFileNum, fDanLMRBZ_ZhongL)
        Input(nFileNum, fDanLMR_Th)
        Input(nFileNum, fDanLMR_K)
        Input(nFileNum, fMoBanZhongL)

        If nMark_nTypeYG = 2 Then
            rtxt2.InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：", False)
            rtxt2.InsertLineString("", False)
            WriteSpace(12, False)
            rtxt2.InsertString("q", False)
            WriteDownNote("11", False)
            rtxt2.InsertString(" = " + Format(fDanLMRBZ_ZhongL, "###0.000") + "×", False)
            rtxt2.InsertString(Format(fDanLMR_K, "###0.000"), False)
            ' This is the one result computed locally: for example, 10.000 × 1.200 prints
            ' "=12.000". The product is kept in fBBS_Zhonl for the live-load line.
            rtxt2.InsertString("=" + Format(fDanLMRBZ_ZhongL * fDanLMR_K, "###0.000") + "kN/m", False)
            rtxt2.InsertLineString("", False)
            fBBS_Zhonl = fDanLMRBZ_ZhongL * fDanLMR_K
        Else
            rtxt2.InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
            rtxt2.InsertLineString("", False)
            WriteSpace(12, False)
            rtxt2.InsertString("q", False)
            WriteDownNote("11", False)
            rtxt2.InsertString(" = " + Format(fDanLMRBZ_ZhongL, "###0.000") + "×", False)
            rtxt2.InsertString(Format(fDanLMR_Th, "###0.000") + "×", False)
            rtxt2.InsertString(Format(fDanLMR_K, "###0.000"), False)
            rtxt2.InsertString("=" + Format(fMoBanZhongL, "###0.000") + "kN/m", False)
            rtxt2.InsertLineString("", False)
        End If

        rtxt2.InsertLineString("", False)

        ' Three values for the formwork self-weight line, printed as a×b = c kN/m.
        Input(nFileNum, fDanLMRBZ_ZhongL)
        Input(nFileNum, fDanLMR_Th)
        Input(nFileNum, fMoBanZhongL)

        rtxt2.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        rtxt2.InsertLineString("", False)
        WriteSpace(12, False)
        rtxt2.InsertString("q", False)
        WriteDownNote("12", False)
        rtxt2.InsertString(" = " + Format(fDanLMRBZ_ZhongL, "###0.000") + "×", False)
        rtxt2.InsertString(Format(fDanLMR_Th, "###0.000"), False)
        rtxt2.InsertString("=" + Format(fMoBanZhongL, "###0.000") + "kN/m", False)
        rtxt2.InsertLineString("", False)
        rtxt2.InsertLineString("", False)


        ' Only the heading wording depends on nMark_nTypeYG; the values read next are the same in
        ' both cases.
        If nMark_nTypeYG = 2 Then
            rtxt2.InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)

        Else
            rtxt2.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        End If
        rtxt2.InsertLineString("", False)
        rtxt2.InsertLineString("", False)

        ' Four values, printed as (a+b)×c = d; the fourth overwrites fMoBanZhongL.
        Input(nFileNum, fDanLMRBZ_ZhongL)
        Input(nFileNum, fDanLMR_Th)
        Input(nFileNum, fMoBanLoad)
        Input(nFileNum, fMoBanZhongL)


        rtxt2.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("2", False)
        rtxt2.InsertString(" = (" + Format(fDanLMRBZ_ZhongL, "###0.000") + "+", False)
        rtxt2.InsertString(Format(fDanLMR_Th, "###0.000") + ")×", False)
        rtxt2.InsertString(Format(fMoBanLoad, "###0.000"), False)

        ' The type-2 term from the first block is appended, for example "+12.000". fBBS_Zhonl is
        ' assigned only in that branch, and it is printed only under the same condition.
        If nMark_nTypeYG = 2 Then
            rtxt2.InsertString("+" + Format(fBBS_Zhonl, "###0.000"), False)
        End If
        rtxt2.InsertString("=" + Format(fMoBanZhongL, "###0.000") + "kN/m", False)
        rtxt2.InsertLineString("", False)


        ' Three values for the static load q1: two terms, each multiplied by gfDeadL_XiShu in the
        ' text, and the result.
        Input(nFileNum, fDanLMRBZ_ZhongL)
        Input(nFileNum, fDanLMR_Th)
        Input(nFileNum, fDanLMR_K)

        ' As with the beam method, the bracket opened in the 0.9 case is closed by the matching
        ' ")=" below.
        If nMark_GuiFan = 3 Then
            rtxt2.InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(", False)
        Else
            rtxt2.InsertString("静荷载 q1 = ", False)
        End If
        rtxt2.InsertString(Format(gfDeadL_XiShu, "###0.00") + "×", False)
        rtxt2.InsertString(Format(fDanLMRBZ_ZhongL, "###0.000") + "+", False)

        rtxt2.InsertString(Format(gfDeadL_XiShu, "###0.00") + "×", False)
        If nMark_GuiFan = 3 Then
            rtxt2.InsertString(Format(fDanLMR_Th, "###0.000") + ")=", False)
        Else
            rtxt2.InsertString(Format(fDanLMR_Th, "###0.000") + "=", False)
        End If
        rtxt2.InsertString(Format(fDanLMR_K, "###0.000") + "kN/m", False)
        rtxt2.InsertLineString("", False)

        ' Two values: the live term, multiplied by gfLiveL_XiShu in the text, and the result q2.
        Input(nFileNum, fDanLMRBZ_ZhongL)
        Input(nFileNum, fDanLMR_Th)

        If nMark_GuiFan = 3 Then
            rtxt2.InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×", False)
        Else
            rtxt2.InsertString("活荷载 q2 = ", False)
        End If
        rtxt2.InsertString(Format(gfLiveL_XiShu, "###0.00") + "×", False)

        rtxt2.InsertString(Format(fDanLMRBZ_ZhongL, "###0.000") + "=", False)
        rtxt2.InsertString(Format(fDanLMR_Th, "###0.000") + "kN/m", False)
        rtxt2.InsertLineString("", False)
        rtxt2 = Nothing
    End Sub

    ''' <summary>
    ''' Prints maximum moment, shear and support force. Each line reads three values and prints the
    ''' third as the result, so the coefficients 0.1, 0.6 and 1.1 appear only in the text.
    ''' </summary>
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fBeifLJ, fBeifLQStd, fMBBBz_JiSu As Single
        Dim rtxt2 As MyRechTxt2
        rtxt2 = frmTestMyControl.MyRechTxt1

        Input(nFileNum, fBeifLJ)
        Input(nFileNum, fBeifLQStd)
        Input(nFileNum, fMBBBz_JiSu)


        ' The moment is written as 0.1×q×l×l, with the load printed first and the span twice. For
        ' example, a file holding 1.20, 5.00, 0.720 gives "=0.1×5.00×1.20×1.20=0.720kN.m".
        rtxt2.InsertString("最大弯矩 M = 0.1ql", False)
        WriteUpNote("2", False)
        rtxt2.InsertString("=0.1×" + Format(fBeifLQStd, "###0.00"), False)
        rtxt2.InsertString("×" + Format(fBeifLJ, "###0.00"), False)
        rtxt2.InsertString("×" + Format(fBeifLJ, "###0.00"), False)
        rtxt2.InsertString("=" + Format(fMBBBz_JiSu, "###0.000") + "kN.m", False)
        rtxt2.InsertLineString("", False)

        ' The shear line refills all three variables and prints them with three decimals, as
        ' 0.6×first×second = third.
        Input(nFileNum, fBeifLJ)
        Input(nFileNum, fBeifLQStd)
        Input(nFileNum, fMBBBz_JiSu)

        rtxt2.InsertString("最大剪力 Q=0.6×", False)
        rtxt2.InsertString(Format(fBeifLJ, "###0.000") + "×", False)
        rtxt2.InsertString(Format(fBeifLQStd, "###0.000") + "=", False)
        rtxt2.InsertString(Format(fMBBBz_JiSu, "###0.000") + "kN", False)
        rtxt2.InsertLineString("", False)

        ' The support force line has the same three-value layout as the shear line, with the
        ' coefficient 1.1.
        Input(nFileNum, fBeifLJ)
        Input(nFileNum, fBeifLQStd)
        Input(nFileNum, fMBBBz_JiSu)
        rtxt2.InsertString("最大支座力 N=1.1×", False)
        rtxt2.InsertString(Format(fBeifLJ, "###0.000") + "×", False)
        rtxt2.InsertString(Format(fBeifLQStd, "###0.000") + "=", False)
        rtxt2.InsertString(Format(fMBBBz_JiSu, "###0.000") + "kN", False)
        rtxt2.InsertLineString("", False)
        rtxt2 = Nothing
    End Sub

#End Region
End Class
