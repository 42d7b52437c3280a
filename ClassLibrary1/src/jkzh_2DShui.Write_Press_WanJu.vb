' Builds part of a Chinese-language calculation report for a cement-soil retaining wall. Each
' method reads values in sequence from the open file `nFileNum` with `Input` and prints them as
' formula text using `WriteZW`, `WriteZWL`, `WriteSpace` and the sub/superscript helpers. The
' printed parts are active and passive earth pressures per layer, the distance to the
' zero-pressure point, the resultant forces, the moments and lever arms, and the sliding safety
' factor. Almost every result is read from the file rather than computed here. Each method starts
' reading at the current file position, so callers must invoke them in the same order the file's
' blocks were written, and each method must read exactly the fields of its own block.
Imports TXTextControl
Imports System.Math

Partial Public Class jkzh_2DShui
    Inherits ReportWriterBase

    ''' <summary>
    ''' Reads the active-pressure block: a header string, a layer count, then for each layer its top
    ''' and bottom elevations followed by two records, one for the layer's top point and one for its
    ''' bottom point. The formula is printed as (Σ www×qqq + surcharge)×tg²(45−φ/2) − 2c·tg(45−φ/2).
    ''' The final pressure `dum` comes from the file and is not computed here.
    ''' </summary>
    Private Sub Write_Ea_Press(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim pd As Single, kai0 As Single, ca0 As Single, bw As Single, kai As Single, ca As Single
        Dim p0_press As Single, qqq As Single, www As Single
        Dim num_erea As Short, num_step As Short, i As Short, j As Short, k As Short, l As Short, Step_elyer As Short
        Dim h As Single, h1 As Single, dum As Single, dum_step As Single, dum_erea As Single, renzhong_qr As Single

        Dim data0 As String

        WriteZWL("", True)
        WriteSpace(4)
        SetBlackBold()
        WriteZWL("1.作用在桩(墙)的主动土压力分布：", True)
        SetDefault()

        ' The header string is read only to advance the file position; skipping it would shift
        ' every later field.
        Input(nFileNum, data0)
        Input(nFileNum, num_step)                            '开挖跨数

        For i = 1 To num_step
            Input(nFileNum, h)                             '第一段土部分的深度
            Input(nFileNum, h1)

            WriteSpace(4)
            WriteZW("第" & Format(i, "###0") & "层土上部标高", False)
            WriteZW(Format(h, "###0.00") & "m，下部标高", False)
            WriteZW(Format(h1, "###0.00") & "m", False)
            WriteZWL("", True)

            ' Pass 1 prints the subscript "上" (top of the layer) and pass 2 prints "下" (bottom).
            ' Both passes read an identical 12-field record followed by `num_erea` value pairs and
            ' then the result.
            For Step_elyer = 1 To 2                                                          '分步计算A点的土压力
                Input(nFileNum, k)
                Input(nFileNum, dum_erea)
                Input(nFileNum, dum_step)                                                    '半个土柱的高度
                Input(nFileNum, kai)
                Input(nFileNum, pd)
                Input(nFileNum, p0_press)
                Input(nFileNum, renzhong_qr)                                                 '均匀附加
                Input(nFileNum, ca0)
                Input(nFileNum, kai0)
                Input(nFileNum, ca)
                Input(nFileNum, bw)
                Input(nFileNum, num_erea)

                WriteSpace(8)
                WriteZW("E", False)
                If Step_elyer = 1 Then
                    WriteDownNote("a" & Format(i, "###0") & "上")
                Else
                    WriteDownNote("a" & Format(i, "###0") & "下")
                End If
                WriteZW(" = (", False)

                ' `j` counts terms on the current printed line. It starts at 1 and is incremented
                ' after each term, so after the fifth term it reaches 6 and the line wraps with a
                ' 12-space indent, giving five terms per line.
                j = 1  '输出土压力

                ' Each pair is printed as www×qqq, and terms after the first are joined with "+".
                ' The pairs must be consumed even if none were printed, to keep the file position
                ' aligned.
                For l = 1 To num_erea
                    Input(nFileNum, qqq)
                    Input(nFileNum, www)
                    If l <> 1 Then
                        WriteZW("+", False)
                    End If
                    WriteZW(Format(www, "###0.00") & "×", False)
                    WriteZW(Format(qqq, "###0.00"), False)
                    j = j + 1
                    If j > 5 Then
                        WriteZWL("", True)
                        WriteSpace(12)
                        j = 1
                    End If
                Next
                ' The combined surcharge term is printed only when it exceeds 0.01. For example,
                ' p0_press = 0.005 with renzhong_qr = 0 leaves the term out of the expression.
                If (p0_press + renzhong_qr) > 0.01 Then
                    WriteZW("+" & Format(p0_press + renzhong_qr, "###0.00"), False)
                End If
                WriteZW(")×tg", False)
                WriteUpNote("2")
                WriteZW("(45-" & Format(kai0, "###0.00") & "/2)", False)
                WriteZW("-2×" & Format(ca0, "###0.00") & "×tg", False)
                WriteZW("(45-" & Format(kai0, "###0.00") & "/2)", False)

                ' When k = 1, extra terms are appended using `ca`, `dum_step` and `pd`. `dum_step`
                ' is shown divided by 10 and then multiplied by 10.0, so a value of 25 prints as
                ' "×2.50×10.0".
                If (k = 1) Then  '输出第一个公式
                    WriteZW("+" & Format(ca, "###0.00"), False)
                    WriteZW("×" & Format(dum_step / 10.0, "###0.00"), False)
                    WriteZW("×10.0", False)
                    WriteZW("-" & Format(ca, "###0.00"), False)
                    WriteZW("×" & Format(pd, "###0.00"), False)
                    WriteZW("×10.0×tg", False)
                    WriteUpNote("2")
                    WriteZW("(45-" & Format(kai, "###0.00") & "/2)", False)
                End If

                WriteZWL("", True)

                ' `dum` is read as the pressure already multiplied by `bw`. Dividing by `bw` shows
                ' the per-unit value with a squared-unit superscript, and a negative value gets
                ' the note "(取0.0)". A zero `bw` would make this division meaningless, so `bw` is
                ' expected to be nonzero.
                Input(nFileNum, dum)
                WriteSpace(12)
                WriteZW(" = " & Format(dum / bw, "###0.00") & "kN/m", False)
                WriteUpNote("2")
                If dum < 0 Then
                    WriteZW("(取0.0)", False)
                End If
                WriteZWL("", True)
                ' The negative value is printed first and clamped afterwards, so the raw figure
                ' appears on the formula line while the width line below shows zero. For example,
                ' dum = −3 and bw = 1.2 prints −2.50, and the next line prints 0.00×1.20=0.00.
                If dum < 0 Then dum = 0
                ' The width line is printed only when `bw` differs from 1 by more than 0.01. For
                ' example, dum = 30 and bw = 1.5 gives "=20.00×1.50=30.00kN/m". With bw ≈ 1 the
                ' two values would be identical, so the line is omitted.
                If bw < 0.99 Or bw > 1.01 Then
                    WriteSpace(8)
                    WriteZW("E", False)
                    If Step_elyer = 1 Then
                        WriteDownNote("a" & Format(i, "###0") & "上")
                    Else
                        WriteDownNote("a" & Format(i, "###0") & "下")
                    End If
                    WriteZW("=" & Format(dum / bw, "###0.00"), False)
                    WriteZW("×" & Format(bw, "###0.00"), False)
                    WriteZW("=" & Format(dum, "###0.00") & "kN/m", False)
                    WriteZWL("", True)
                End If

            Next
        Next
    End Sub

    ''' <summary>
    ''' The passive counterpart of `Write_Ea_Press` reads the layer count `num_step` and then
    ''' `p_bf`, the number of passive layers. Its per-point record lacks the `kai` and `pd` fields,
    ''' and the formula uses tg²(45+φ/2) + 2c·tg(45+φ/2).
    ''' </summary>
    Private Sub Write_Ep_Press(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim kai0 As Single, ca0 As Single, bw As Single, ca As Single
        Dim qqq As Single, www As Single
        Dim p_bf As Short, p0_press As Single
        Dim num_erea As Short, num_step As Short, i As Short, j As Short, k As Short, l As Short, Step_elyer As Short
        Dim h As Single, h1 As Single, dum As Single, dum_step As Single, dum_erea As Single, renzhong_qr As Single

        Dim data0 As String

        WriteZWL("", True)

        Input(nFileNum, data0)
        Input(nFileNum, num_step)                            '开挖跨数
        Input(nFileNum, p_bf)                              '被动土部分的材料层数

        WriteSpace(4)
        SetBlackBold()
        WriteZWL("2.作用在桩(墙)的被动土压力分布：", True)
        SetDefault()

        For i = 1 To p_bf
            Input(nFileNum, h)                             '第一段土部分的深度
            Input(nFileNum, h1)

            WriteSpace(4)
            ' Passive layers are numbered after the active ones. For example, with num_step = 3,
            ' the first passive layer is labelled 4 and its points are labelled p4上 and p4下.
            WriteZW("第" & Format(num_step + i, "###0") & "层土上部标高", False)
            WriteZW(Format(h, "###0.00") & "m，下部标高", False)
            WriteZW(Format(h1, "###0.00") & "m", False)
            WriteZWL("", True)

            For Step_elyer = 1 To 2                                                          '分步计算A点的土压力
                Input(nFileNum, k)
                Input(nFileNum, dum_erea)
                Input(nFileNum, dum_step)                                                    '半个土柱的高度
                Input(nFileNum, p0_press)
                Input(nFileNum, renzhong_qr)                                                 '均匀附加
                Input(nFileNum, ca0)
                Input(nFileNum, kai0)
                Input(nFileNum, ca)
                Input(nFileNum, bw)
                Input(nFileNum, num_erea)

                WriteSpace(8)
                WriteZW("E", False)
                If Step_elyer = 1 Then
                    WriteDownNote("p" & Format(num_step + i, "###0") & "上")
                Else
                    WriteDownNote("p" & Format(num_step + i, "###0") & "下")
                End If
                WriteZW(" = (", False)

                j = 1  '输出土压力

                For l = 1 To num_erea
                    Input(nFileNum, qqq)
                    Input(nFileNum, www)
                    If l <> 1 Then
                        WriteZW("+", False)
                    End If
                    WriteZW(Format(www, "###0.00") & "×", False)
                    WriteZW(Format(qqq, "###0.00"), False)
                    j = j + 1
                    If j > 5 Then
                        WriteZWL("", True)
                        WriteSpace(12)
                        j = 1
                    End If
                Next
                ' When k = 1, the `ca`×dum_step term is subtracted inside the parentheses and
                ' added again after the cohesion term. Both uses read the same fields, so the two
                ' printed values always match.
                If (k = 1) Then '输出第一个公式
                    WriteZW("-" & Format(ca, "###0.00"), False)
                    WriteZW(
                        "×" & Format(dum_step / 10.0, "###0.00"), False)
                    WriteZW("×10.0", False)
                End If
                ' The surcharge sum must exceed 0.01 to be printed, the same threshold used for
                ' active pressure.
                If (renzhong_qr + p0_press) > 0.01 Then
                    WriteZW("+" & Format(renzhong_qr + p0_press, "###0.00"), False)
                End If
                WriteZW(")×tg", False)
                WriteUpNote("2")
                WriteZW("(45+" & Format(kai0, "###0.00") & "/2)", False)
                WriteZW("+2×" & Format(ca0, "###0.00") & "×tg", False)
                WriteZW("(45+" & Format(kai0, "###0.00") & "/2)", False)
                If (k = 1) Then '输出第一个公式
                    WriteZW("+" & Format(ca, "###0.00"), False)
                    WriteZW(
                        "×" & Format(dum_step / 10.0, "###0.00"), False)
                    WriteZW("×10.0", False)
                End If
                WriteZWL("", True)
                Input(nFileNum, dum)
                WriteSpace(12)
                WriteZW(" = " & Format(dum / bw, "###0.00") & "kN/m", False)
                WriteUpNote("2")
                If dum < 0 Then
                    WriteZW("(取0.0)", False)
                End If
                WriteZWL("", True)
                If dum < 0 Then dum = 0

                ' This is the same width rule as for active pressure: the line is printed only
                ' when `bw` differs from 1 by more than 0.01.
                If bw < 0.99 Or bw > 1.01 Then
                    WriteSpace(8)
                    WriteZW("E", False)
                    If Step_elyer = 1 Then
                        WriteDownNote("p" & Format(num_step + i, "###0") & "上")
                    Else
                        WriteDownNote("p" & Format(num_step + i, "###0") & "下")
                    End If
                    WriteZW("=" & Format(dum / bw, "###0.00"), False)
                    WriteZW("×" & Format(bw, "###0.00"), False)
                    WriteZW("=" & Format(dum, "###0.00") & "kN/m", False)
                    WriteZWL("", True)
                End If

            Next
        Next

    End Sub

    ''' <summary>
    ''' Reads a header string, then six values printed in read order as B=((v1−v2)−(v3−v4))/v5=v6.
    ''' Then it reads a term count, the terms themselves, and finally the distance d. All numbers
    ''' are displayed as read, with no arithmetic done here.
    ''' </summary>
    Private Sub Write_P0_Press(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim max_Qr As Short
        Dim i As Short, j As Short
        Dim q_hab As Single, q_kai0 As Single, q_ca0 As Single, q_bw As Single
        Dim D_p0 As Single
        Dim q_h As Single, q_h1 As Single

        Dim q_ha As Single, q_hp As Single

        Dim data0 As String

        WriteZWL("", True)
        WriteSpace(4)
        SetBlackBold()
        WriteZWL("3.土压力为零点距离坑底距离d的计算：", True)
        SetDefault()

        Input(nFileNum, data0)
        Input(nFileNum, q_hp)
        Input(nFileNum, q_ha)
        Input(nFileNum, q_ca0)
        Input(nFileNum, q_bw)
        Input(nFileNum, q_h)
        Input(nFileNum, q_kai0)

        WriteSpace(4)
        WriteZW("桩的被动、主动土压力差值系数为：", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("B = ((", False)
        WriteZW(Format(q_hp, "###0.00") & "-", False)
        WriteZW(Format(q_ha, "###0.00") & ")-(", False)
        WriteZW(Format(q_ca0, "###0.00") & "-", False)
        WriteZW(Format(q_bw, "###0.00") & "))/", False)
        WriteZW(Format(q_h, "###0.00") & "=", False)
        WriteZW(Format(q_kai0, "###0.00") & "kN/m", False)
        WriteUpNote("3")
        WriteZWL("", True)

        ' `max_Qr` sets how many 4-field records follow. Each record must be read in full even
        ' though only some of its fields are printed.
        Input(nFileNum, max_Qr)
        WriteSpace(8)
        WriteZW("d = ", False)

        ' A record with j = 1 prints `D_p0` alone. Any other j prints (q_hab − q_ca0)/D_p0.
        ' `q_ca0` is reused here because its value in the B line has already been printed.
        For i = 1 To max_Qr
            Input(nFileNum, j)
            Input(nFileNum, D_p0)
            Input(nFileNum, q_hab)
            Input(nFileNum, q_ca0)
            If (j = 1) Then
                WriteZW(Format(D_p0, "###0.00"), False)
            Else
                WriteZW("(" & Format(q_hab, "###0.00") & "-", False)
                WriteZW(Format(q_ca0, "###0.00") & ")/", False)
                WriteZW(Format(D_p0, "###0.00"), False)
            End If
            ' A "+" is placed between terms only, so the last term is followed directly by the
            ' result.
            If i <> max_Qr Then
                WriteZW("+", False)
            End If
        Next
        ' The distance d is read after all terms rather than summed from them.
        Input(nFileNum, q_h1)

        WriteZW(" = " & Format(q_h1, "###0.00") & "m", False)
        WriteZWL("", True)
    End Sub

    ''' <summary>
    ''' Prints two sections with identical layout, first E_A (active) and then E_P (passive). Each
    ''' section has a count, then that many (p0, q0, dum) triples printed as (p0+q0)×dum/2.0, then a
    ''' total read from the file. For example, 10, 30, 2 prints "(10.00+30.00)×2.00/2.0".
    ''' </summary>
    Private Sub Write_All_Press(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim k As Short, i As Short
        Dim q0 As Single, p0 As Single, dum As Single, total As Single

        Dim data0 As String

        WriteZWL("", True)
        WriteSpace(4)
        SetBlackBold()
        WriteZWL("3.主动土、被动土压力合力：", True)
        SetDefault()
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("E", False)
        WriteDownNote("A")
        WriteZW("=", False)

        ' Only the first section is preceded by a header string; the passive section starts
        ' directly with its count.
        Input(nFileNum, data0)
        Input(nFileNum, k)
        For i = 1 To k
            Input(nFileNum, p0)
            Input(nFileNum, q0)
            Input(nFileNum, dum)
            If i <> 1 Then
                WriteZW("+", False)
            End If
            WriteZW("(" & Format(p0, "###0.00") & "+", False)
            WriteZW(Format(q0, "###0.00") & ")×", False)
            WriteZW(Format(dum, "###0.00") & "/2.0", False)
        Next
        WriteZW("=", False)
        Input(nFileNum, total)
        WriteZW("" & Format(total, "###0.00") & "kN/m", False)
        WriteZWL("", True)

        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("E", False)
        WriteDownNote("P")
        WriteZW("=", False)

        Input(nFileNum, k)

        For i = 1 To k
            Input(nFileNum, p0)
            Input(nFileNum, q0)
            Input(nFileNum, dum)
            If i <> 1 Then
                WriteZW("+", False)
            End If
            WriteZW("(" & Format(p0, "###0.00") & "+", False)
            WriteZW(Format(q0, "###0.00") & ")×", False)
            WriteZW(Format(dum, "###0.00") & "/2.0", False)
        Next
        WriteZW("=", False)
        Input(nFileNum, total)
        WriteZW("" & Format(total, "###0.00") & "kN/m", False)
        WriteZWL("", True)
    End Sub

    ''' <summary>
    ''' Prints moments and lever arms in a fixed read order: the M_A block, the M_P block, then h_a
    ''' and h_p. Each moment block has a count, that many 5-field records printed as
    ''' p0×dum/2.0×total + (q0−p0)×dum/2.0×c0, and a summed moment read from the file.
    ''' </summary>
    Private Sub Write_All_WanJu(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim k As Short, i As Short
        Dim q0 As Single, p0 As Single, dum As Single, total As Single, c0 As Single

        Dim data0 As String

        WriteZWL("", True)
        WriteSpace(4)
        SetBlackBold()
        WriteZWL("4.主动土、被动土压力对水泥土墙底的平衡力矩与力臂：", True)
        SetDefault()
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("M", False)
        WriteDownNote("A")
        WriteZW("=", False)

        Input(nFileNum, data0)
        Input(nFileNum, k)

        For i = 1 To k
            Input(nFileNum, p0)
            Input(nFileNum, q0)
            Input(nFileNum, dum)
            Input(nFileNum, total)
            Input(nFileNum, c0)
            If i <> 1 Then
                ' Continuation lines are indented 11 spaces so each "+" sits under the expression
                ' that follows "M_A=".
                WriteSpace(11)
                WriteZW("+", False)
            End If
            WriteZW(Format(p0, "###0.00") & "×", False)
            WriteZW(Format(dum, "###0.00") & "/2.0×", False)
            WriteZW(Format(total, "###0.00") & "+(", False)
            WriteZW(Format(q0, "###0.00") & "-", False)
            WriteZW(Format(p0, "###0.00") & ")×", False)
            WriteZW(Format(dum, "###0.00") & "/2.0×", False)
            WriteZW(Format(c0, "###0.00"), False)
            WriteZWL("", True)
        Next
        ' The sum is read from the file. `dum` is reused for it after the loop, so its last record
        ' value is no longer needed.
        Input(nFileNum, dum)
        WriteSpace(10)
        WriteZW("=" & Format(dum, "###0.00") & "kN.m/m", False)
        WriteZWL("", True)

        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("M", False)
        WriteDownNote("P")
        WriteZW("=", False)

        Input(nFileNum, k)

        For i = 1 To k
            Input(nFileNum, p0)
            Input(nFileNum, q0)
            Input(nFileNum, dum)
            Input(nFileNum, total)
            Input(nFileNum, c0)
            If i <> 1 Then
                WriteSpace(11)
                WriteZW("+", False)
            End If
            WriteZW(Format(p0, "###0.00") & "×", False)
            WriteZW(Format(dum, "###0.00") & "/2.0×", False)
            WriteZW(Format(total, "###0.00") & "+(", False)
            WriteZW(Format(q0, "###0.00") & "-", False)
            WriteZW(Format(p0, "###0.00") & ")×", False)
            WriteZW(Format(dum, "###0.00") & "/2.0×", False)
            WriteZW(Format(c0, "###0.00"), False)
            WriteZWL("", True)
        Next
        Input(nFileNum, dum)
        WriteSpace(10)
        WriteZW("=" & Format(dum, "###0.00") & "kN.m/m", False)
        WriteZWL("", True)

        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("h", False)
        WriteDownNote("a")
        WriteZW("=", False)

        ' Each lever arm is printed from three read values as moment/force=arm in metres. The
        ' quotient is not recomputed, so it matches only if the file does.
        Input(nFileNum, dum)
        Input(nFileNum, total)
        Input(nFileNum, c0)
        WriteZW(Format(dum, "###0.00") & "/", False)
        WriteZW(Format(total, "###0.00") & "=", False)
        WriteZW(Format(c0, "###0.00") & "m", False)
        WriteZWL("", True)

        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("h", False)
        WriteDownNote("p")
        WriteZW("=", False)

        Input(nFileNum, dum)
        Input(nFileNum, total)
        Input(nFileNum, c0)
        WriteZW(Format(dum, "###0.00") & "/", False)
        WriteZW(Format(total, "###0.00") & "=", False)
        WriteZW(Format(c0, "###0.00") & "m", False)
        WriteZWL("", True)
    End Sub

    ''' <summary>
    ''' Reads no header string, so its record begins with six values in this order: the two factors
    ''' of the wall weight, the base friction coefficient, Ep, Ea and the factor Kh. It prints the
    ''' formula Kh=(Ep+μW)/Ea, explains each symbol, substitutes the values, and gives a verdict.
    ''' </summary>
    Private Sub Write_HuaDong_SZ(ByRef nFileNum As Integer)

        Dim kh_u As Single
        Dim kh_p As Single, kh_a As Single, kh_w As Single, kh_yw As Single, kh As Single

        WriteZWL("", True)
        Input(nFileNum, kh_w)
        Input(nFileNum, kh_yw)
        Input(nFileNum, kh_u)   '墙与土的摩擦系数
        Input(nFileNum, kh_p)
        Input(nFileNum, kh_a)
        Input(nFileNum, kh)

        WriteSpace(8)
        WriteZW("计算公式:   ", False)
        WriteZW("K", False)
        WriteDownNote("h")
        WriteZW("=(E", False)
        WriteDownNote("p")
        WriteZW("+μW)/", False)
        SetDefault()
        WriteZW("E", False)
        WriteDownNote("a")
        WriteZW("", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("其中 W —— 墙体自重(kN/m)，W=", False)
        WriteZW(Format(kh_w, "###0.00") & "×", False)
        WriteZW(Format(kh_yw, "###0.00") & "=", False)
        ' The wall weight W is the only value computed in this file, as kh_w×kh_yw. The same
        ' product is reused in the substituted formula below.
        WriteZW(Format(kh_w * kh_yw, "###0.00") & "kN/m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 E", False)
        WriteDownNote("a")
        WriteZW(" —— 主动土压力合力(kN/m)，取", False)
        WriteZW(Format(kh_a, "###0.00") & "kN/m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 E", False)
        WriteDownNote("p ")
        WriteZW(" —— 被动土压力合力(kN/m)，取", False)
        WriteZW(Format(kh_p, "###0.00") & "kN/m；", False)
        WriteZWL("", True)

        WriteSpace(8)
        WriteZW("　　 μ", False)
        SetDefault()
        WriteZW(" —— 墙体基底与土的摩擦系数，取", False)
        WriteZW(Format(kh_u, "###0.00") & "。", False)
        WriteZWL("", True)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("经过计算得到墙体的抗滑力安全系数", False)
        WriteZWL("", True)
        WriteSpace(8)
        ' `kh` is printed as read, not derived from the substituted terms. For example, Ep = 200,
        ' W = 150, μ = 0.4 and Ea = 180 would give (200+60)/180 ≈ 1.44 only if the file holds that
        ' value.
        WriteZW("K", False)
        WriteDownNote("h")
        WriteZW("=(", False)
        WriteZW(Format(kh_p, "###0.00") & "+", False)
        WriteZW(Format(kh_w * kh_yw, "###0.00") & "×", False)
        WriteZW(Format(kh_u, "###0.00") & ")/", False)
        WriteZW(Format(kh_a, "###0.00") & "=", False)
        WriteZW(Format(kh, "###0.00"), False)
        WriteZWL("", True)

        ' The verdict is written in red and `SetDefault` afterwards restores normal formatting.
        ' The check passes at exactly 1.2 because the comparison is ">=".
        SetRed_Color()
        WriteSpace(8)
        If kh >= 1.2 Then
            WriteZW("抗滑安全系数大于或等于1.2，满足要求！", False)
        Else
            WriteZW("抗滑安全系数小于1.2，不满足要求！", False)
        End If

        WriteZWL("", True)
        SetDefault()

    End Sub

End Class
