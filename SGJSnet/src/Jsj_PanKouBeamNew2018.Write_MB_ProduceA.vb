' Renders the load and internal-force section of a beam formwork calculation report. It reads
' precomputed numbers in sequence from an open file and inserts them into the rich text control
' frmTestMyControl.MyRechTxt1 as formula lines of the form "q = a×b×c=result". Every routine reads
' with Input in a fixed order, so its calls must match the order in which the file was written;
' one read too many or too few shifts every later number. Results are mostly read rather than
' recomputed, so the printed right-hand side is whatever the file holds. The class flags
' nMark_GuiFan and nMark_nTypeYG select the wording and any extra terms.
Option Strict Off
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports DevExpress.Tutorials
Imports DevExpress.XtraBars.Ribbon
Partial Public Class Jsj_PanKouBeamNew2018
    Inherits ClsBK
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        ' The same four or five Single locals are reused for each report section, so a variable's
        ' meaning changes after every group of Input calls.
        Dim Block6, B_B, h_B, Bh_B, nn As Single
        With frmTestMyControl.MyRechTxt1
            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
            .InsertLineString("", False)
            WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)

            ' The fourth value read is the stored result of the first three; Format(x, "###0.000")
            ' always shows three decimals, so 25.5 prints as "25.500".
            Input(nFileNum, Block6)
            Input(nFileNum, B_B)
            Input(nFileNum, h_B)
            Input(nFileNum, Bh_B)

            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString(" = " & Format(Block6, "###0.000") & "×", False)
            .InsertString(Format(B_B, "###0.000") & "×", False)
            .InsertString(Format(h_B, "###0.000"), False)
            .InsertString("=" & Format(Bh_B, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            ' Five values are read here; nn is printed twice, as the last term inside the bracket
            ' and again as the divisor.
            Input(nFileNum, Block6)
            Input(nFileNum, B_B)
            Input(nFileNum, h_B)
            Input(nFileNum, nn)
            Input(nFileNum, Bh_B)
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("2", False)
            .InsertString(" = " & Format(Block6, "###0.000") & "×", False)
            .InsertString(Format(B_B, "###0.000") & "×(2×", False)

            .InsertString(Format(h_B, "###0.000") & "+", False)
            .InsertString(Format(nn, "###0.000") & ")/", False)

            .InsertString(Format(nn, "###0.000"), False)
            .InsertString("=" & Format(Bh_B, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' In this group h_B appears twice in the printed formula, as a multiplier and as the
            ' divisor, and Bh_B is the live-load result. Bh_B is not read again before the
            ' design-value line, so that line reuses it.
            Input(nFileNum, Block6)
            Input(nFileNum, B_B)
            Input(nFileNum, h_B)
            Input(nFileNum, nn)
            Input(nFileNum, Bh_B)

            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("3", False)
            .InsertString(" = (" & Format(Block6, "###0.000") & "+", False)
            .InsertString(Format(B_B, "###0.000") & ")×", False)
            .InsertString(Format(h_B, "###0.000") & "×", False)
            .InsertString(Format(nn, "###0.000") & "/", False)
            .InsertString(Format(h_B, "###0.000"), False)
            .InsertString("=" & Format(Bh_B, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, Block6)
            Input(nFileNum, B_B)
            Input(nFileNum, h_B)
            ' When nMark_GuiFan is 3, the "0.9×(" opened here is closed by the ")=" on the third
            ' line of this branch. The two strings must change together or the bracket goes
            ' unbalanced.
            If (nMark_GuiFan = 3) Then
                WriteZW_U_D("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False, False)
                ' Block6 and B_B now hold the two dead-load terms just read, and h_B holds the
                ' design value printed after the branch.
                WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") & "×(" + Format(Block6, "###0.000") & "+" & Format(B_B, "###0.00") & ")+", False, False)
                WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") & "×" & Format(Bh_B, "###0.000") & ")=", False, False)

            Else
                WriteZW_U_D("均布荷载设计值 q = ", False, False)
                WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") & "×(" + Format(Block6, "###0.000") & "+" & Format(B_B, "###0.00") & ")+", False, False)
                WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") & "×" & Format(Bh_B, "###0.000") & "=", False, False)
            End If
            WriteZWL_U_D(Format(h_B, "###0.000") & "kN/m", True, False)
            ' These two values are read but not printed, which keeps the file position in step for
            ' whatever reads next.
            Input(nFileNum, Block6)
            Input(nFileNum, B_B)
            WriteZWL_U_D("", True, False)


        End With
    End Sub
    '施工荷载标准值与振捣混凝土时产生的荷载
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim Block6, B_B, h_B, Bh_B, BQHZ_B, GL_S, GL_N, W_s As Single
        With frmTestMyControl.MyRechTxt1
            ' Both branches read exactly four values, so the reads that follow stay aligned
            ' whichever branch runs.
            If (nMark_nTypeYG = 2) Then

                Input(nFileNum, Block6)
                Input(nFileNum, B_B)
                Input(nFileNum, h_B)
                Input(nFileNum, Bh_B)
                .InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：", False)
                .InsertLineString("", False)

                WriteSpace(12, False)
                .InsertString("q", False)
                WriteDownNote("11", False)
                .InsertString(" = " & Format(Block6, "###0.000") & "×", False)
                .InsertString(Format(h_B, "###0.000"), False)
                ' Unlike most results here, this product is computed in place, e.g. 2.000×1.500
                ' prints "=3.000". B_B and Bh_B were read only to keep the file position.
                .InsertString("=" & Format(Block6 * h_B, "###0.000") & "kN/m", False)
                .InsertLineString("", False)

                ' W_s keeps the equipment load for the live-load line further down. When
                ' nMark_nTypeYG is not 2 it stays 0 and is never printed.
                W_s = Block6 * h_B
            Else
                Input(nFileNum, Block6)
                Input(nFileNum, B_B)
                Input(nFileNum, h_B)
                Input(nFileNum, Bh_B)
                .InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("q", False)
                WriteDownNote("11", False)
                .InsertString(" = " & Format(Block6, "###0.000") & "×", False)
                .InsertString(Format(B_B, "###0.000") & "×", False)
                .InsertString(Format(h_B, "###0.000"), False)
                .InsertString("=" & Format(Bh_B, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            End If
            .InsertLineString("", False)
            ' This section reads only three values: two factors and their stored product.
            Input(nFileNum, Block6)
            Input(nFileNum, B_B)
            Input(nFileNum, Bh_B)
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("12", False)
            .InsertString(" = " & Format(Block6, "###0.000") & "×", False)
            .InsertString(Format(B_B, "###0.000"), False)
            .InsertString("=" & Format(Bh_B, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            If (nMark_nTypeYG = 2) Then
                .InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            Else
                .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            End If
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' BQHZ_B is the multiplier applied to the bracketed sum, and Bh_B is the stored
            ' live-load total. With nMark_nTypeYG = 2, the total is shown as including W_s.
            Input(nFileNum, Block6)
            Input(nFileNum, B_B)
            Input(nFileNum, BQHZ_B)
            Input(nFileNum, Bh_B)

            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("2", False)
            .InsertString(" = (" & Format(Block6, "###0.000") & "+", False)
            .InsertString(Format(B_B, "###0.000") & ")×", False)
            .InsertString(Format(BQHZ_B, "###0.000"), False)
            If (nMark_nTypeYG = 2) Then '计入大型设备的可变荷载
                .InsertString("+" & Format(W_s, "###0.000"), False)
            End If
            .InsertString("=" & Format(Bh_B, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            '添加计算静荷载，活荷载等荷载 


            Input(nFileNum, Block6)
            ' Block6 and B_B are the two dead-load terms, each printed after gfDeadL_XiShu, and
            ' h_B is the stored q1.
            Input(nFileNum, B_B)
            Input(nFileNum, h_B)
            ' The "0.9×(" written here is closed by the ")=" chosen under the same condition
            ' below. Both checks must stay identical.
            If (nMark_GuiFan = 3) Then
                .InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(", False)
            Else
                .InsertString("静荷载 q1 = ", False)
            End If
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(Block6, "###0.000") & "+", False)
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
            If (nMark_GuiFan = 3) Then
                .InsertString(Format(B_B, "###0.000") & ")=", False)
            Else
                .InsertString(Format(B_B, "###0.000") & "=", False)
            End If
            .InsertString(Format(h_B, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, Block6)
            Input(nFileNum, B_B)
            ' q2 has a single term, so the 0.9 form needs no bracket. Block6 is the live load and
            ' B_B is the stored result.
            If (nMark_GuiFan = 3) Then
                .InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×", False)
            Else
                .InsertString("活荷载 q2 = ", False)
            End If

            .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(Block6, "###0.000") & "=", False)
            .InsertString(Format(B_B, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
        End With
    End Sub
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim Block6, B_B, h_B As Single

        With frmTestMyControl.MyRechTxt1
            ' The first group is l (Block6), q (B_B) and the stored moment (h_B). l is printed
            ' twice to spell out l², e.g. q=10 and l=0.5 print "0.1×10.00×0.50×0.50". The shown
            ' result comes from the file, not from this product.
            Input(nFileNum, Block6)
            Input(nFileNum, B_B)
            Input(nFileNum, h_B)
            .InsertString("最大弯矩 M = 0.1ql", False)
            WriteUpNote("2", False)
            .InsertString("=0.1×" & Format(B_B, "###0.00"), False)
            .InsertString("×" & Format(Block6, "###0.00"), False)
            .InsertString("×" & Format(Block6, "###0.00"), False)
            .InsertString("=" & Format(h_B, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            Input(nFileNum, Block6)
            Input(nFileNum, B_B)
            Input(nFileNum, h_B)
            ' Shear and support force each print their fixed coefficient (0.6, then 1.1) before
            ' the two factors read for that line, followed by the stored result.
            .InsertString("最大剪力 Q=0.6×", False)
            .InsertString(Format(Block6, "###0.000") & "×", False)
            .InsertString(Format(B_B, "###0.000") & "=", False)
            .InsertString(Format(h_B, "###0.000") & "kN", False)
            .InsertLineString("", False)
            Input(nFileNum, Block6)
            Input(nFileNum, B_B)
            Input(nFileNum, h_B)
            .InsertString("最大支座力 N=1.1×", False)
            .InsertString(Format(Block6, "###0.000") & "×", False)
            .InsertString(Format(B_B, "###0.000") & "=", False)
            .InsertString(Format(h_B, "###0.000") & "kN", False)
            .InsertLineString("", False)

        End With
    End Sub
End Class
