' Reads precomputed load and internal-force values from an already-open sequential file with VB
' `Input` and writes them as formatted calculation text into `frmTestMyControl.MyRechTxt1`. Each
' method reads values in a fixed order and prints each one right after reading it, so the order of
' `Input` calls must match the order the file was written in. Results shown after "=" come
' straight from the file and are not recomputed, except in the `nMark_nTypeYG = 2` branch of
' `WriteLianLoad`. The flags `nMark_GuiFan` and `nMark_nTypeYG` and the load coefficient fields,
' all declared outside these methods, choose which wording and terms are printed.
Imports TXTextControl
Imports System.Data.SQLite
Partial Public Class Jsj_PanKouBeamNew2021
    Inherits ClsBK
    ''' <summary>
    ''' Writes the formwork load section: self-weight q1, formwork weight q2, live load q3 and the
    ''' design load, each from its own group of file values.
    ''' </summary>
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim fLDM As Single, fLGJL As Single, fTY As Single, fDensityJ As Single
        Dim q123 As Single
        With frmTestMyControl.MyRechTxt1
            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
            .InsertLineString("", False)
            WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)

            '计算*梁*模板自重（kN / M) 

            Input(nFileNum, fLDM)
            Input(nFileNum, fLGJL)
            Input(nFileNum, fTY)
            Input(nFileNum, q123)

            ' The factors and the result `q123` are all read from the file. `"###0.000"` keeps at
            ' least one integer digit and rounds to three decimals, so 0.5 prints as "0.500" and
            ' 1.2345 as "1.235".
            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString(" = " + Format(fLDM, "###0.000") + "×", False)
            .InsertString(Format(fLGJL, "###0.000") + "×", False)
            .InsertString(Format(fTY, "###0.000"), False)
            .InsertString("=" + Format(q123, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' The same locals are reused for the next group, so each group must be printed before
            ' the following reads overwrite it.
            Input(nFileNum, fLDM)
            Input(nFileNum, fLGJL)
            Input(nFileNum, fTY)
            Input(nFileNum, fDensityJ)
            Input(nFileNum, q123)

            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("2", False)
            .InsertString(" = " + Format(fLDM, "###0.000") + "×", False)
            ' This prints the literal text "×(2×a+b)/b" around the read values; the program does
            ' not evaluate this expression.
            .InsertString(Format(fLGJL, "###0.000") + "×(2×", False)
            .InsertString(Format(fTY, "###0.000") + "+", False)
            .InsertString(Format(fDensityJ, "###0.000") + ")/", False)
            .InsertString(Format(fDensityJ, "###0.000"), False)
            .InsertString("=" + Format(q123, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' The third group is read in the same order as the second: four factors, then the
            ' live-load result.
            Input(nFileNum, fLDM)
            Input(nFileNum, fLGJL)
            Input(nFileNum, fTY)
            Input(nFileNum, fDensityJ)
            Input(nFileNum, q123)

            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("3", False)
            .InsertString(" = (" + Format(fLDM, "###0.000") + "+", False)
            .InsertString(Format(fLGJL, "###0.000") + ")×", False)
            .InsertString(Format(fTY, "###0.000") + "×", False)
            .InsertString(Format(fDensityJ, "###0.000") + "/", False)
            .InsertString(Format(fTY, "###0.000"), False)
            .InsertString("=" + Format(q123, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' Only three values are read here; `q123` still holds the live-load result from the
            ' previous group and is printed as the live term.
            Input(nFileNum, fLDM)
            Input(nFileNum, fLGJL)
            Input(nFileNum, fTY)
            If nMark_GuiFan = 3 Then
                WriteZW_U_D("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False, False)
                WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") + "×(" + Format(fLDM, "###0.000") + "+" + Format(fLGJL, "###0.00") + ")+", False, False)
                WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") + "×" + Format(q123, "###0.000") + ")=", False, False)
            Else
                WriteZW_U_D("均布荷载设计值 q = ", False, False)
                WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") + "×(" + Format(fLDM, "###0.000") + "+" + Format(fLGJL, "###0.00") + ")+", False, False)
                WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") + "×" + Format(q123, "###0.000") + "=", False, False)
            End If

            ' `fTY` (the third value of this group) is printed as the design-load result.
            WriteZWL_U_D(Format(fTY, "###0.000") + "kN/m", True, False)

            Input(nFileNum, fLDM)
            Input(nFileNum, fLGJL)
            WriteZWL_U_D("", True, False)
        End With
    End Sub

    ''' <summary>
    ''' Writes the slab load section: self-weight, formwork weight, live load, then the factored
    ''' dead load q1 and live load q2. The wording and one extra live term depend on
    ''' `nMark_nTypeYG`.
    ''' </summary>
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fLDM As Single, fLGJL As Single, fTY As Single, fDensityJ As Single
        Dim Q1 As Single, JLZZ As Single
        With frmTestMyControl.MyRechTxt1

            '计算*梁*荷载计算（kN / M) 

            Input(nFileNum, fLGJL)
            Input(nFileNum, fDensityJ)
            Input(nFileNum, fTY)
            Input(nFileNum, Q1)
            ' For type 2, the first item is an equipment/member load, and its result is computed
            ' here as `fLGJL × fTY` instead of being read. For example, 2.5 × 0.6 prints
            ' "=1.500kN/m".
            If nMark_nTypeYG = 2 Then
                .InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("q", False)
                WriteDownNote("11", False)
                .InsertString(" = " + Format(fLGJL, "###0.000") + "×", False)
                .InsertString(Format(fTY, "###0.000"), False)
                .InsertString("=" + Format(fLGJL * fTY, "###0.000") + "kN/m", False)
                .InsertLineString("", False)
                ' Kept for the live-load line, where it is added as an extra term. Otherwise it
                ' stays 0, but it is only printed under the same type-2 condition.
                JLZZ = fLGJL * fTY
            Else
                ' For other types, the printed result is the read `Q1`, and `fDensityJ` appears as
                ' a third factor.
                .InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("q", False)
                WriteDownNote("11", False)
                .InsertString(" = " + Format(fLGJL, "###0.000") + "×", False)
                .InsertString(Format(fDensityJ, "###0.000") + "×", False)
                .InsertString(Format(fTY, "###0.000"), False)
                .InsertString("=" + Format(Q1, "###0.000") + "kN/m", False)
                .InsertLineString("", False)
            End If
            .InsertLineString("", False)

            ' Three values: two factors and their product, which was already computed in the file.
            Input(nFileNum, fLGJL)
            Input(nFileNum, fDensityJ)
            Input(nFileNum, Q1)

            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("12", False)
            .InsertString(" = " + Format(fLGJL, "###0.000") + "×", False)
            .InsertString(Format(fDensityJ, "###0.000"), False)
            .InsertString("=" + Format(Q1, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' The heading text differs only by naming the equipment/member load for type 2.
            If nMark_nTypeYG = 2 Then
                .InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            Else
                .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            End If
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' Four values are read: three terms of "(a+b)×c" and the result `Q1`, which already
            ' includes any type-2 term.
            Input(nFileNum, fLGJL)
            Input(nFileNum, fDensityJ)
            Input(nFileNum, fLDM)
            Input(nFileNum, Q1)

            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("2", False)
            .InsertString(" = (" + Format(fLGJL, "###0.000") + "+", False)
            .InsertString(Format(fDensityJ, "###0.000") + ")×", False)
            .InsertString(Format(fLDM, "###0.000"), False)
            ' This appends "+JLZZ" so the printed sum matches the equipment load included in the
            ' read result.
            If nMark_nTypeYG = 2 Then
                .InsertString("+" + Format(JLZZ, "###0.000"), False)
            End If
            .InsertString("=" + Format(Q1, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            Input(nFileNum, fLGJL)
            Input(nFileNum, fDensityJ)
            Input(nFileNum, fTY)

            ' Three values are read above: the two dead-load terms and the factored total in
            ' `fTY`.
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(", False)
            Else
                .InsertString("静荷载 q1 = ", False)

            End If

            ' Both dead-load terms are multiplied by the same coefficient `gfDeadL_XiShu`, which
            ' is separate from `fDeadL_XiShu` used in `Write_MB_ProduceA`.
            .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(fLGJL, "###0.000") + "+", False)
            .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×", False)
            ' The closing parenthesis is written only when the opening "0.9×(" was printed,
            ' keeping the text balanced.
            If nMark_GuiFan = 3 Then
                .InsertString(Format(fDensityJ, "###0.000") + ")=", False)
            Else
                .InsertString(Format(fDensityJ, "###0.000") + "=", False)
            End If

            .InsertString(Format(fTY, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            Input(nFileNum, fLGJL)
            Input(nFileNum, fDensityJ)
            ' The live load has a single term, so the 0.9 prefix needs no parentheses. `fDensityJ`
            ' here holds the factored result.
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×", False)
            Else
                .InsertString("活荷载 q2 = ", False)
            End If
            .InsertString(Format(gfLiveL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(fLGJL, "###0.000") + "=", False)
            .InsertString(Format(fDensityJ, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

        End With
    End Sub
    ''' <summary>
    ''' Writes the maximum moment, shear and support force as three groups of three file values,
    ''' where the third value of each group is the printed result. `MMAX` is reused for all three
    ''' results.
    ''' </summary>
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim q As Single, ql As Single, MMAX As Single
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, q)
            Input(nFileNum, ql)
            Input(nFileNum, MMAX)

            ' The text "ql" followed by the note "2" labels the moment formula. The values are
            ' then printed as 0.1×`ql`×`q`×`q`, with `q` repeated.
            .InsertString("最大弯矩 M = 0.1ql", False)
            WriteUpNote("2", False)
            .InsertString("=0.1×" + Format(ql, "###0.00"), False)
            .InsertString("×" + Format(q, "###0.00"), False)
            .InsertString("×" + Format(q, "###0.00"), False)
            .InsertString("=" + Format(MMAX, "###0.000") + "kN.m", False)
            .InsertLineString("", False)


            ' The second group overwrites the moment values; here `MMAX` holds the shear result
            ' printed after "0.6×q×ql".
            Input(nFileNum, q)
            Input(nFileNum, ql)
            Input(nFileNum, MMAX)

            .InsertString("最大剪力 Q=0.6×", False)
            .InsertString(Format(q, "###0.000") + "×", False)
            .InsertString(Format(ql, "###0.000") + "=", False)
            .InsertString(Format(MMAX, "###0.000") + "kN", False)
            .InsertLineString("", False)

            ' The third group supplies the support force printed after the 1.1 factor, again with
            ' the read result in `MMAX`.
            Input(nFileNum, q)
            Input(nFileNum, ql)
            Input(nFileNum, MMAX)

            .InsertString("最大支座力 N=1.1×", False)
            .InsertString(Format(q, "###0.000") + "×", False)
            .InsertString(Format(ql, "###0.000") + "=", False)
            .InsertString(Format(MMAX, "###0.000") + "kN", False)
            .InsertLineString("", False)
        End With
    End Sub

End Class
