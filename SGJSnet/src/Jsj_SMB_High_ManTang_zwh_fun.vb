' Renders sections of a formwork calculation report from values that were computed earlier and
' stored in a sequential file. Each value is read one field at a time with VB Input and inserted
' as formula text into the rich-text control frmTestMyControl.MyRechTxt1. Every method reads its
' fields in a fixed order, so the file must hold exactly that sequence; one missed or extra read
' shifts every later value, including those read by the next method. Both the operands and the
' result of each printed formula come from the file, and nothing here recalculates them. The
' shared flags nMark_GuiFan and nMark_nTypeYG choose the wording and how many fields are read, a
' failed check clears gblnOpt, and WriteBeamPlate hands its multi-span case to Write_MB_ProduceA
' before both panel methods pass the same file to ComMB_Fun.WriteBookFunction.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.FileIO
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Data.SqlClient
Imports System
Imports TXTextControl


Partial Public Class Jsj_SMB_High_ManTang
    Inherits ClsBK

    '写入板下梁抗弯强度计算的书
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)

        ' Writes the longitudinal steel tube check in three parts: loads, bending strength and
        ' deflection. The single-letter locals are reused for different quantities from one part
        ' to the next, so a value's meaning comes only from its read position and not from its
        ' name. After WriteLianMQ returns, this method reads 3, 1, 6, 1 and 1 more fields, in that
        ' order.
        Dim F As Single
        Dim W As Single
        Dim E As Single
        Dim L As Single
        Dim Q As Single
        Dim M As Single
        Dim Lt As Single
        Dim nValue As Integer
        Dim s1 As String = ""
        ' Consumes a leading string field that is never printed, so the numeric reads that follow
        ' line up with their fields.
        Input(nFileNum, s1)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        frmTestMyControl.MyRechTxt1.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        '写截面参数
        ComMB_Fun.WritePlateSect(nFileNum)
        WriteT3("1.荷载的计算", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        SetDefault(False)
        ' WriteLianLoad and WriteLianMQ receive the same file number as the Input calls below, so
        ' they must stay ahead of those reads.
        WriteLianLoad(nFileNum, strPath)

        '抗弯计算
        WriteT3("2.抗弯强度计算", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        SetDefault(False)
        WriteLianMQ(nFileNum, strPath)

        ' The printed line is f = Q×10^6/L = F, and WriteUpNote adds the "6" after "×10" and the
        ' "2" after "N/mm". For example, Q=0.5, L=5080 and F=98.43 print "0.500×10", then 6, then
        ' "/5080.0=98.43N/mm", then 2.
        Input(nFileNum, Q)
        Input(nFileNum, L)
        Input(nFileNum, F)
        frmTestMyControl.MyRechTxt1.InsertString("抗弯计算强度 f", False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(Q, "###0.000") + "×10", False)
        WriteUpNote("6", False)
        frmTestMyControl.MyRechTxt1.InsertString("/" + Format(L, "###0.0"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(F, "###0.00") + "N/mm", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' The writer of the file decides the result: nValue must be exactly 1 to pass. Any other
        ' value prints the failure text with fSteelT_Strength as the limit and clears gblnOpt, and
        ' nothing in this file sets that flag back to True.
        Input(nFileNum, nValue)

        If nValue = 1 Then
            WriteW("纵向钢管的抗弯计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的抗弯计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        SetDefault(False)
        '抗挠度
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        WriteT3("3.挠度计算", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        SetDefault(False)

        ' Reads six fields for the three-span line V=(0.677×Q+0.990×M)×L^4/(100×E×10^5×Lt)=W. The
        ' two coefficients are fixed text, and W is printed as read rather than derived from the
        ' other values.
        Input(nFileNum, Q)
        Input(nFileNum, M)
        Input(nFileNum, L)
        Input(nFileNum, E)
        Input(nFileNum, Lt)
        Input(nFileNum, W)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("V=(0.677×", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(Q, "###0.000") & "+0.990×", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(M, "###0.000") & ")×", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(L, "###0.0"), False)
        WriteUpNote("4", False)
        frmTestMyControl.MyRechTxt1.InsertString("/(100×" + Format(E, "###0.00") + "×10", False)
        WriteUpNote("5", False)
        frmTestMyControl.MyRechTxt1.InsertString("×" + Format(Lt, "###0.0") + ")", False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(W, "###0.000") + "mm", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' Q is reused for the value printed before "/150" in the deflection limit. The nValue that
        ' follows works as in the strength check: only 1 passes, and any other value clears
        ' gblnOpt.
        Input(nFileNum, Q)

        Input(nFileNum, nValue)

        If nValue = 1 Then
            WriteW("纵向钢管的最大挠度小于" & Format(Q, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的最大挠度大于" & Format(Q, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If

        SetDefault(False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

    End Sub


    ' 方面板情况
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        ' Writes the load part of a slab panel check. A BandType of 0 prints three-span text and
        ' passes 7 to WriteBookFunction; any other value prints simply supported text and passes
        ' 18. The number of fields read here depends on nMark_nTypeYG: 9 fields when it is 2,
        ' otherwise a group of 5 followed by a group of 4.
        Dim F As Single
        Dim q1 As Single
        Dim q2 As Single
        Dim Q As Single
        Dim E As Single
        Dim L As Single
        Dim M As Single
        Dim Lt As Single
        Dim H As Single
        Dim G As Single
        Dim BandType As Long
        Dim s1 As String

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' BandType is read before any load field, so it must be the first field of this record.
        Input(nFileNum, BandType)
        If BandType = 0 Then
            frmTestMyControl.MyRechTxt1.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
        Else
            frmTestMyControl.MyRechTxt1.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
        End If
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' In this branch the names do not match their printed roles. The dead load line is H×L=G,
        ' the live load line is (q1+Lt+Q)×E=M, and F is read but not shown.
        If nMark_nTypeYG = 2 Then
            Input(nFileNum, L)
            Input(nFileNum, q1)
            Input(nFileNum, F)
            Input(nFileNum, H)
            Input(nFileNum, G)
            Input(nFileNum, E)
            Input(nFileNum, Lt)
            Input(nFileNum, Q)
            Input(nFileNum, M)
            frmTestMyControl.MyRechTxt1.InsertString("静荷载标准值 q1 = " & Format(H, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("×" & Format(L, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(G, "###0.000") & "kN/m", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            frmTestMyControl.MyRechTxt1.InsertString("活荷载标准值 q2 = (" & Format(q1, "###0.000") & "+" & Format(Lt, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("+" & Format(Q, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString(")×" & Format(E, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(M, "###0.000") & "kN/m", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Else
            ' The dead load line prints q1×F×L+M×L=E. When nMark_GuiFan is 3 it is wrapped as
            ' 0.9×(...), when it is 5 as n_fXishu×(...), and with any other value it is printed
            ' bare. For example, with nMark_GuiFan 3 and q1=2, F=0.5, L=1, M=0.3, the output is
            ' "0.9×(2.000×0.500×1.000+0.300×1.000)=" followed by E from the file.
            Input(nFileNum, L)
            Input(nFileNum, q1)
            Input(nFileNum, F)
            Input(nFileNum, M)
            Input(nFileNum, E)
            If nMark_GuiFan = 3 Then
                frmTestMyControl.MyRechTxt1.InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(q1, "###0.000"), False)
            ElseIf nMark_GuiFan = 5 Then
                frmTestMyControl.MyRechTxt1.InsertString("考虑结构重要系数，静荷载标准值 q1 =" & Format(n_fXishu, "###0.00") & "×(" & Format(q1, "###0.000"), False)
            Else
                frmTestMyControl.MyRechTxt1.InsertString("静荷载标准值 q1 = " & Format(q1, "###0.000"), False)
            End If

            frmTestMyControl.MyRechTxt1.InsertString("×" & Format(F, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("×" & Format(L, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("+" & Format(M, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("×" & Format(L, "###0.000"), False)
            ' Only the two wrapped variants opened a parenthesis, so only they close it before
            ' "=".
            If nMark_GuiFan = 3 Or nMark_GuiFan = 5 Then
                frmTestMyControl.MyRechTxt1.InsertString(")=" & Format(E, "###0.000") & "kN/m", False)
            Else
                frmTestMyControl.MyRechTxt1.InsertString("=" & Format(E, "###0.000") & "kN/m", False)
            End If
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            ' The live load line reuses the same locals, reading L, q1, F and E, and prints
            ' (q1+F)×L=E. Every variant of the prefix opens "(", so the following ")×" always has
            ' a match.
            Input(nFileNum, L)
            Input(nFileNum, q1)
            Input(nFileNum, F)
            Input(nFileNum, E)
            If nMark_GuiFan = 3 Then
                frmTestMyControl.MyRechTxt1.InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(q1, "###0.000"), False)
            ElseIf nMark_GuiFan = 5 Then
                frmTestMyControl.MyRechTxt1.InsertString("考虑结构重要系数，活荷载标准值 q2 =" & Format(n_fXishu, "###0.00") & "×(" & Format(q1, "###0.000"), False)
            Else
                frmTestMyControl.MyRechTxt1.InsertString("活荷载标准值 q2 = (" & Format(q1, "###0.000"), False)
            End If
            frmTestMyControl.MyRechTxt1.InsertString("+" & Format(F, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString(")×" & Format(L, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(E, "###0.000") & "kN/m", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        End If

        '写入内力系数文件
        If BandType = 0 Then
            ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)
        Else
            ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
        End If

        '写入挠度系数文件
        If nMark_GuiFan = 3 Then
            If BandType = 0 Then
                ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1, False)
            Else
                ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1, False)
            End If

        End If
    End Sub

    '版梁
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        ' Writes the panel check for a beam. A BandType of 3 or less, 6 or 8 takes the multi-span
        ' path: Write_MB_ProduceA prints the load derivation, then section 5 is written. Any other
        ' value reads 9 fields here. A BandType of 5 prints simply supported text and uses section
        ' 18; 4, 7 and values above 8 print three-span text and use section 7.
        Dim E As Single
        Dim q1 As Single
        Dim F As Single
        Dim Q As Single
        Dim L As Single
        Dim BandType As Long

        Input(nFileNum, BandType)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        If BandType <= 3 Or BandType = 6 Or BandType = 8 Then
            frmTestMyControl.MyRechTxt1.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            ' Write_MB_ProduceA reads its own 19 fields, and it must run before WriteBookFunction
            ' so the latter starts at the right place in the file.
            Write_MB_ProduceA(nFileNum, strWork)
            '二跨或者之上情况计算
            ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, 1, False)
        Else

            If BandType = 5 Then
                frmTestMyControl.MyRechTxt1.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            Else
                frmTestMyControl.MyRechTxt1.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            End If

            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            ' The dead load line prints q1×F×E+Q×E=L. Here E holds the factor that L held in
            ' WriteSlabPlate, and L holds the result. nMark_GuiFan 3 and 5 each close their
            ' parenthesis before "=", while other values print the line bare.
            Input(nFileNum, E)
            Input(nFileNum, q1)
            Input(nFileNum, F)
            Input(nFileNum, Q)
            Input(nFileNum, L)
            If nMark_GuiFan = 3 Then
                frmTestMyControl.MyRechTxt1.InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(q1, "###0.000"), False)
            ElseIf nMark_GuiFan = 5 Then
                frmTestMyControl.MyRechTxt1.InsertString("考虑结构重要系数，静荷载标准值 q1 =" & Format(n_fXishu, "###0.00") & "×(" & Format(q1, "###0.000"), False)
            Else
                frmTestMyControl.MyRechTxt1.InsertString("静荷载标准值 q1 = " & Format(q1, "###0.000"), False)
            End If
            frmTestMyControl.MyRechTxt1.InsertString("×" & Format(F, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("×" & Format(E, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("+" & Format(Q, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("×" & Format(E, "###0.000"), False)
            If nMark_GuiFan = 3 Then
                frmTestMyControl.MyRechTxt1.InsertString(")=" & Format(L, "###0.000") & "kN/m", False)
            ElseIf nMark_GuiFan = 5 Then
                frmTestMyControl.MyRechTxt1.InsertString(")=" & Format(L, "###0.000") & "kN/m", False)
            Else
                frmTestMyControl.MyRechTxt1.InsertString("=" & Format(L, "###0.000") & "kN/m", False)
            End If

            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            ' The live load line reads E, q1, F and L, then prints (q1+F)×E=L with the same prefix
            ' rules as the dead load line.
            Input(nFileNum, E)
            Input(nFileNum, q1)
            Input(nFileNum, F)
            Input(nFileNum, L)
            If nMark_GuiFan = 3 Then
                frmTestMyControl.MyRechTxt1.InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(q1, "###0.000"), False)
            ElseIf nMark_GuiFan = 5 Then
                frmTestMyControl.MyRechTxt1.InsertString("考虑结构重要系数，活荷载标准值 q2 =" & Format(n_fXishu, "###0.00") & "×(" & Format(q1, "###0.000"), False)
            Else
                frmTestMyControl.MyRechTxt1.InsertString("活荷载标准值 q2 = (" & Format(q1, "###0.000"), False)
            End If
            frmTestMyControl.MyRechTxt1.InsertString("+" & Format(F, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString(")×" & Format(E, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(L, "###0.000") & "kN/m", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            '写入内力系数文件
            If BandType = 5 Then
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
            Else
                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Prints the load derivation for a multi-span beam panel by reading 19 fields in five groups
    ''' of 4, 5, 5, 3 and 2. When nMark_GuiFan is 3, the intro and live-load wording change, and the
    ''' first live-load operand is read but left out of the printed formula.
    ''' </summary>
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)

        Dim E As Single
        Dim q1 As Single
        Dim F As Single
        Dim L As Single
        Dim M As Single

        If Not nMark_GuiFan = 3 Then
            frmTestMyControl.MyRechTxt1.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
        Else
            frmTestMyControl.MyRechTxt1.InsertString("作用荷载包括梁与模板自重荷载，振捣混凝土荷载等。", False)
        End If
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        WriteT3("1.荷载的计算：", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' Group 1 prints the reinforced-concrete line load q_1 = E×q1×F = M kN/m.
        Input(nFileNum, E)
        Input(nFileNum, q1)
        Input(nFileNum, F)
        Input(nFileNum, M)
        frmTestMyControl.MyRechTxt1.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        WriteSpace(12, False)
        frmTestMyControl.MyRechTxt1.InsertString("q", False)
        WriteDownNote("1", False)

        frmTestMyControl.MyRechTxt1.InsertString(" = " & Format(E, "###0.000") & "×", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(q1, "###0.000") & "×", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(F, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(M, "###0.000") & "kN/m", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' Group 2 prints the self-weight q_2 = E×q1×(2×F+L)/L = M, with L printed twice. For
        ' example, E=0.5, q1=1, F=0.3 and L=0.6 print "0.500×1.000×(2×0.300+0.600)/0.600="
        ' followed by M.
        Input(nFileNum, E)
        Input(nFileNum, q1)
        Input(nFileNum, F)
        Input(nFileNum, L)
        Input(nFileNum, M)
        frmTestMyControl.MyRechTxt1.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        WriteSpace(12, False)
        frmTestMyControl.MyRechTxt1.InsertString("q", False)
        WriteDownNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = " & Format(E, "###0.000") & "×", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(q1, "###0.000") & "×(2×", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(F, "###0.000") & "+", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(L, "###0.000") & ")/", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(L, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(M, "###0.000") & "kN/m", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        If Not nMark_GuiFan = 3 Then
            frmTestMyControl.MyRechTxt1.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：", False)
        Else
            frmTestMyControl.MyRechTxt1.InsertString("(3)活荷载为振捣混凝土时产生的荷载(kN)：", False)
        End If
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' Group 3 prints the live load P_1 as (E+q1)×F×L=M kN. When nMark_GuiFan is 3 it prints
        ' only q1×F×L, but E is still read so that later fields stay aligned.
        Input(nFileNum, E)
        Input(nFileNum, q1)
        Input(nFileNum, F)
        Input(nFileNum, L)
        Input(nFileNum, M)
        frmTestMyControl.MyRechTxt1.InsertString("经计算得到，活荷载标准值 P", False)
        WriteDownNote("1", False)

        If Not nMark_GuiFan = 3 Then
            frmTestMyControl.MyRechTxt1.InsertString(" = (" & Format(E, "###0.000") & "+" & Format(q1, "###0.000") & ")×", False)
        Else
            frmTestMyControl.MyRechTxt1.InsertString(" = " & Format(q1, "###0.000") & "×", False)
        End If

        frmTestMyControl.MyRechTxt1.InsertString(Format(F, "###0.000") & "×", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(L, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(M, "###0.000") & "kN", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' Group 4 prints the uniform load q = fDeadL_XiShu×E + fDeadL_XiShu×q1 = F, with the
        ' dead-load factor applied to both terms. A 0.9×( prefix for 3 or an n_fXishu×( prefix for
        ' 5 is closed before "=".
        Input(nFileNum, E)
        Input(nFileNum, q1)
        Input(nFileNum, F)
        If nMark_GuiFan = 3 Then
            frmTestMyControl.MyRechTxt1.InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False)
        ElseIf nMark_GuiFan = 5 Then
            frmTestMyControl.MyRechTxt1.InsertString("考虑结构重要系数，均布荷载 q =" & Format(n_fXishu, "###0.00") & "×(", False)
        Else
            frmTestMyControl.MyRechTxt1.InsertString("均布荷载 q = ", False)
        End If

        frmTestMyControl.MyRechTxt1.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(E, "###0.000") & "+", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        If nMark_GuiFan = 3 Or nMark_GuiFan = 5 Then
            frmTestMyControl.MyRechTxt1.InsertString(Format(q1, "###0.000") & ")=", False)
        Else
            frmTestMyControl.MyRechTxt1.InsertString(Format(q1, "###0.000") & "=", False)
        End If

        frmTestMyControl.MyRechTxt1.InsertString(Format(F, "###0.000") & "kN/m", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' Group 5 prints the point load P = fLiveL_XiShu×E = q1 kN. Its 0.9× or n_fXishu× prefix
        ' needs no parentheses because only one term follows.
        Input(nFileNum, E)
        Input(nFileNum, q1)
        If nMark_GuiFan = 3 Then
            frmTestMyControl.MyRechTxt1.InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×", False)
        ElseIf nMark_GuiFan = 5 Then
            frmTestMyControl.MyRechTxt1.InsertString("考虑结构重要系数，集中荷载 P =" & Format(n_fXishu, "###0.00") & "×", False)
        Else
            frmTestMyControl.MyRechTxt1.InsertString("集中荷载 P = ", False)
        End If

        frmTestMyControl.MyRechTxt1.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(E, "###0.000") & "=", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(q1, "###0.000") & "kN", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
    End Sub
End Class
