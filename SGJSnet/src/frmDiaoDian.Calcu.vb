' Works out where to place one or two lifting points on a member from the values entered on the
' form, and shows the answer in Label46, TextEdit41 and, for two-point results, TextEdit42. Calcu
' reads the inputs for the member type picked in ComboBoxEdit1 and picks a set of material
' constants. It then runs that type's formula branch and sets which result labels and boxes are
' visible. SimpleButton1 starts the calculation. Calc is a separate override that refreshes form
' data and may write output.
Imports System.Math
Imports DevExpress.XtraGrid
Imports SGJSnet.clsZTree
Partial Public Class frmDiaoDian
    Inherits BaseForm

    ''' <summary>
    ''' Runs in two passes: first it reads the inputs for the selected type, then it computes. The
    ''' order matters because the compute branch numbers differ from ComboBoxEdit1 once type 4 has
    ''' been remapped.
    ''' </summary>
    Private Sub Calcu()


        ' Any runtime error while parsing text or computing jumps to L0, which hides every result
        ' control, so a bad input shows only the bare heading.
        On Error GoTo L0
        Dim a, T, b As Double, fk As String = ""
        ' Resets visibility at the start of each run, so the second-point label and box left over
        ' from an earlier two-point result stay hidden unless a branch shows them again.
        Label46.Visible = True
        Label47.Visible = True
        Label48.Visible = True
        TextEdit41.Visible = True
        Label49.Visible = False
        TextEdit42.Visible = False
        ' P1 keeps its default of 0 for types 0, 2 and 5, which read no material combo, so those
        ' types always get the first constant set.
        Dim P1, nType As Integer
        Dim fy, ftk, Ec, e, N, Bf, fa, fc, Qu, q1, x2, M0, l0, l2, nr, m, mf, mm As Double
        Dim Wnx, x0, t1, jr, B1, B2, Bh, Asc, Nc, Md, Mn, Qx, x, a1, fx, fp, dx, l, Md1 As Double
        Dim ang, b0, c1, n1, Rb, x1, pt, pt1, pt2, pt3, pt4, S1, S2, l1, l3 As Double
        ' nType picks which panel's text boxes are read; fields belonging to other panels are
        ' ignored.
        nType = ComboBoxEdit1.SelectedIndex
        Select Case nType
            Case 0
                T = CDbl(TextEdit1.Text)
                a = CDbl(TextEdit2.Text)
                b = CDbl(TextEdit3.Text)
            Case 1
                T = CDbl(TextEdit4.Text)
                a = CDbl(TextEdit5.Text)
                b = CDbl(TextEdit6.Text)
                P1 = ComboBoxEdit2.SelectedIndex
                q1 = CDbl(TextEdit9.Text)
            Case 2
                T = CDbl(TextEdit10.Text)
                a = CDbl(TextEdit11.Text)
                b = CDbl(TextEdit12.Text)
            Case 3
                P1 = ComboBoxEdit3.SelectedIndex
                q1 = CDbl(TextEdit24.Text)
            Case 4
                P1 = ComboBoxEdit5.SelectedIndex
                fk = ComboBoxEdit4.Text
                q1 = CDbl(TextEdit34.Text)
            Case 5
                T = CDbl(TextEdit37.Text)
                a = CDbl(TextEdit38.Text)
                b = CDbl(TextEdit39.Text)
        End Select

        ' Type 4 with CheckEdit1 unchecked is remapped to 8, so the Case 4 formula below runs only
        ' when the box is checked.
        If nType = 4 And CheckEdit1.Checked = False Then nType = 8
        e = CDbl(TextEdit8.Text)
        ' N is entered scaled down by 1000 and multiplied back here; case 2 later replaces it with
        ' its own field, scaled the same way.
        N = c2dbl(TextEdit7.Text) * 1000
        Select Case P1
            Case 0 'Q235
                fy = 210
                ftk = 160
                Ec = 210000
            Case 1 'Q345
                fy = 300
                ftk = 200
                Ec = 200000
            Case Else 'Q390
                fy = 360
                ftk = 200
                Ec = 200000
        End Select
        Select Case nType
            Case 0
                ' The one-point position is a fixed fraction of T, for example T = 10000 gives x =
                ' 3000.
                TextEdit41.Text = CStr(0.3 * T)
                TextEdit41.Enabled = True
                Label46.Text = "计算结果：可用一点距离端点 x=" & CStr(0.3 * T) & "mm 吊起"
                Label48.Text = "x"
            Case 1
                ' Bf spreads N over T, and Qu takes the smaller of the two capacities fa and fc.
                Bf = N / T
                fa = 0.57 * fy * e * (b - 2 * q1)
                fc = 0.87 * e * (b - q1) * ftk / 1.4
                Qu = mdlPublic.Min(fa, fc)
                ' x2 comes from Qu = Bf·x2²/2. For example, N input 50 gives N = 50000; with T =
                ' 10000, Bf = 5, and Qu = 1000 gives x2 = 20.
                x2 = Sqrt(2 * Qu / Bf)
                M0 = T * (T - 2 * x2)
                l0 = T - x2
                l2 = (l0 * (M0 - 2 * x2 * x2) - 1.414 * M0 * x2) / (2 * (M0 - x2 * x2))
                ' The sign and size of l2 choose the outcome: l2 ≤ 0 gives one point at x2, 0 < l2
                ' ≤ x2 gives two points, and anything larger is reported as not workable, with the
                ' result box hidden.
                If l2 <= 0 Then
                    Label46.Text = "计算结果：可用一点距离端点l1=" & Format(x2, "0") & "mm 吊起"
                    TextEdit41.Text = Format(x2, "0")
                    Label48.Text = "l1"
                Else
                    If l2 <= x2 Then
                        Label46.Text = "计算结果：可距离柱端l3=" & Format(l2, "0") & "mm和l1=" & Format(x2, "0") & "mm两点吊起"
                        TextEdit41.Text = Format(x2, "0")
                        TextEdit42.Text = Format(l2, "0")
                        TextEdit42.Visible = True
                        Label49.Visible = True
                        Label49.Text = "l3"
                        Label48.Text = "l1"
                    Else
                        Label46.Text = "计算结果：两点吊起不能满足要求!"
                        Label47.Visible = False
                        Label48.Visible = False
                        TextEdit41.Visible = False
                    End If
                End If
            Case 2
                x2 = CDbl(TextEdit14.Text)
                N = c2dbl(TextEdit13.Text) * 1000
                Bf = N / T
                ' nr is the ratio of the remaining length to x2, for example T = 10000 and x2 =
                ' 2000 give nr = 4. The position shown is x2 times the mean of the two roots m and
                ' mf.
                nr = (T - x2) / x2
                m = (3 * nr * nr - 2 - Sqrt(60 * nr * nr + 4 - 3 * nr * nr * nr * nr)) / (6 * nr)
                mf = 1 / nr - 1.5 * nr + 4 + Sqrt(13 / 4 * nr * nr + 1 / (nr * nr) - 12 * nr + 8 / nr + 11)
                mm = (m + mf) / 2
                Label46.Text = "计算结果：可用一点距离端点 X=" & Format(x2 * mm, "0") & "mm 吊起"
                TextEdit41.Text = Format(x2 * mm, "0")
                Label48.Text = "x"
            Case 3
                ' Lengths in this branch are divided by 1000 on input. Whatever the moments work
                ' out to, the displayed result is a fixed message and the numeric result controls
                ' are hidden.
                x2 = c2dbl(TextEdit15.Text) / 1000
                Wnx = c2dbl(TextEdit16.Text) / 1000
                x0 = c2dbl(TextEdit17.Text) / 1000
                e = c2dbl(TextEdit18.Text)
                t1 = c2dbl(TextEdit19.Text) / 1000
                jr = c2dbl(TextEdit20.Text) / 1000
                B1 = c2dbl(TextEdit21.Text) / 1000
                B2 = c2dbl(TextEdit22.Text)
                Bh = c2dbl(TextEdit23.Text) / 1000
                Qu = c2dbl(TextEdit25.Text)
                q1 = q1 / 1000
                Asc = Wnx * x0 * 25000 * Qu
                Nc = jr * B1 * 25000 * Qu
                M0 = Nc * t1 * (Bh - t1 / 2) + Asc * (Bh - t1) * (Bh - t1) / 2
                Md = Asc * (x2 + t1 - Bh) * (x2 + t1 - Bh) / 8 - M0 / 2
                Mn = Nc * t1 * t1 / 2
                Qx = e * fy * (x0 - 2 * q1) * 1000
                Label46.Text = "计算结果：起吊位置设于牛腿根部"
                Label47.Visible = False
                Label48.Visible = False
                TextEdit41.Visible = False
            Case 4
                x2 = c2dbl(TextEdit26.Text) / 1000
                Wnx = c2dbl(TextEdit27.Text) / 1000
                x0 = c2dbl(TextEdit28.Text) / 1000
                e = c2dbl(TextEdit29.Text)
                t1 = c2dbl(TextEdit30.Text) / 1000
                jr = c2dbl(TextEdit31.Text) / 1000
                B1 = c2dbl(TextEdit32.Text) / 1000
                B2 = c2dbl(TextEdit33.Text)
                Qu = c2dbl(TextEdit36.Text)


                ' Starts from the guess x = 0.26·x2 and applies one Newton step, l = x − fx/fp.
                ' Here fp is the derivative of the quartic fx, and the step is not repeated.
                x = 0.26 * x2
                Asc = Wnx * x0 * 25
                Nc = jr * B1 * 25
                Md = (Asc * x2 * x2 - Nc * t1 * t1) / 2
                a1 = Md / Asc
                fx = Asc * x ^ 4 - 2 * x2 * Asc * x ^ 3 + (Asc * x2 * x2 - 2 * Md) * x ^ 2 + 2 * Md * x2 * x + a1 * (Asc * a1 - 2 * Md)
                fp = 4 * Asc * x ^ 3 - 6 * x2 * Asc * x ^ 2 + 2 * (Asc * x2 ^ 2 - 2 * Md) * x + 2 * Md * x2
                dx = -1 * fx / fp
                l = x + dx
                M0 = Asc * l ^ 2 / 2
                Mn = Nc * t1 ^ 2 / 2
                Md1 = (Asc * x2 * x2 - Nc * t1 * t1) / (2 * (x2 - l))
                Qx = a1 / (x2 - l) - l
                Qu = Md * (a1 / (x2 - l) - l) / (x2 - l) - Asc * (a1 / (x2 - l)) ^ 2 / 2

                ' l is in the same scaled unit as x2, so it is multiplied by 1000 for display.
                Label46.Text = "计算结果：可用一点距离端点 x=" & Format(l * 1000, "0") & "mm 吊起"
                TextEdit41.Text = Format(l * 1000, "0")
                Label48.Text = "x"
            Case 5
                ang = c2dbl(TextEdit40.Text)
                T = T / 1000
                a = a / 1000
                b = b / 1000
                b0 = T
                ' The angle is converted from degrees with 3.142 in place of π. The result solves
                ' x² + b0·x + c1 = 0 with b0 = T.
                c1 = -1 * (T * ((b / 2 - b / 6) / Tan(ang * 3.142 / 180) + T / 4))
                ' Roots are taken only when the discriminant is positive. Otherwise B1 and B2 keep
                ' their starting value of 0, which forces the fallback below.
                If b0 ^ 2 > 4 * c1 Then
                    B1 = (-1 * b0 + Sqrt(b0 ^ 2 - 4 * c1)) / 2
                    B2 = (-1 * b0 - Sqrt(b0 ^ 2 - 4 * c1)) / 2
                End If
                ' A root is accepted only if its magnitude lies strictly between 0.207·T and T/2.
                ' For example, with T = 10 and c1 = −6 the roots are about 0.57 and −10.57,
                ' neither qualifies, and x falls back to 2.07, shown as 2070.
                If mdlPublic.Abs(B1) > 0.207 * T And mdlPublic.Abs(B1) < T / 2 Then
                    x = CDbl(mdlPublic.Abs(B1))
                ElseIf mdlPublic.Abs(B2) > 0.207 * T And mdlPublic.Abs(B2) < T / 2 Then
                    x = CDbl(mdlPublic.Abs(B2))
                End If
                If b0 ^ 2 < 4 * c1 Or x = 0 Then x = 0.207 * T
                Label46.Text = "计算结果：可用一点距离端点 X2=" & Format(x * 1000, "0") & "mm 吊起"
                TextEdit41.Text = Format(x * 1000, "0")
                Label48.Text = "x2"
            Case 8
                x2 = c2dbl(TextEdit26.Text) / 1000
                Wnx = c2dbl(TextEdit27.Text) / 1000
                x0 = c2dbl(TextEdit28.Text) / 1000
                e = c2dbl(TextEdit29.Text)
                t1 = c2dbl(TextEdit30.Text) / 1000
                jr = c2dbl(TextEdit31.Text) / 1000
                B1 = c2dbl(TextEdit32.Text) / 1000
                B2 = c2dbl(TextEdit33.Text)
                Qu = c2dbl(TextEdit36.Text)
                n1 = c2dbl(TextEdit35.Text)
                l0 = Ec / yTable.GetEc(fk)
                Rb = yTable.GetFtk(fk)
                Asc = Wnx * x0 * 25
                Nc = jr * B1 * 25
                ' x1 is compared with t1 to choose between two closed-form solutions for the
                ' two-point case.
                x1 = (x2 + t1) / (1 + 3.82 * Sqrt(Nc / Asc))
                If x1 < t1 Then
                    pt = Nc / Asc
                    pt1 = Wnx * x0 ^ 2 / (jr * B1 ^ 2)
                    pt2 = Sqrt(pt * pt1)
                    pt3 = 1 + pt2
                    pt4 = 1 - pt
                    T = x2 + t1
                    ' This solves l3² + b0·l3 + c1 = 0 and keeps a root strictly between 0 and t1.
                    ' If none qualifies, l3 stays 0, and so does l1 = pt2·l3.
                    b0 = -1 * (T / pt3 + (pt * T + pt4 * x2) / (2.41 * pt2 * pt3))
                    c1 = (pt * T ^ 2 + pt4 * x2 * (2 * T - x2)) / (4.82 * pt2 * pt3)
                    If b0 ^ 2 > 4 * c1 Then
                        S1 = (-1 * b0 + Sqrt(b0 ^ 2 - 4 * c1)) / 2
                        S2 = (-1 * b0 - Sqrt(b0 ^ 2 - 4 * c1)) / 2
                    End If
                    If S1 > 0 And S1 < t1 Then
                        l3 = S1
                    ElseIf S2 > 0 And S2 < t1 Then
                        l3 = S2
                    End If
                    l1 = pt2 * l3
                    Label46.Text = "计算结果：可距离柱端x1=" & Format(l1 * 1000, "0") & "mm和x2=" & Format(l3 * 1000, "0") & "mm两点吊起"
                    TextEdit41.Text = Format(l1 * 1000, "0")
                    TextEdit42.Text = Format(l3 * 1000, "0")
                    TextEdit42.Visible = True
                    Label49.Visible = True
                    Label49.Text = "x2"
                    Label48.Text = "x1"
                Else
                    pt = Nc / Asc
                    pt4 = 1 - pt
                    ' In this branch the accepted root must exceed t1. l1 is then derived from the
                    ' length left beyond l3, divided by 3.83.
                    b0 = 0.146 * (x2 + t1) - 2.15 * t1 * pt4
                    c1 = -1 * (0.073 * (x2 + t1) * (x2 + t1) - 1.07 * t1 ^ 2 * pt4)
                    If b0 ^ 2 > 4 * c1 Then
                        S1 = (-1 * b0 + Sqrt(b0 ^ 2 - 4 * c1)) / 2
                        S2 = (-1 * b0 - Sqrt(b0 ^ 2 - 4 * c1)) / 2
                    End If
                    If S1 > 0 And S1 > t1 Then
                        l3 = S1
                    ElseIf S2 > 0 And S2 > t1 Then
                        l3 = S2
                    End If
                    l1 = (x2 + t1 - l3) / 3.83
                    Label46.Text = "计算结果：可距离柱端x1=" & Format(l1 * 1000, "0") & "mm和x2=" & Format(l3 * 1000, "0") & "mm两点吊起"
                    TextEdit41.Text = Format(l1 * 1000, "0")
                    TextEdit42.Text = Format(l3 * 1000, "0")
                    TextEdit42.Visible = True
                    Label49.Visible = True
                    Label49.Text = "x2"
                    Label48.Text = "x1"
                End If
        End Select
        Exit Sub
' Error exit: restores the plain heading and hides both result rows.
L0:
        Label46.Text = "计算结果"
        Label47.Visible = False
        Label48.Visible = False
        TextEdit41.Visible = False
        Label49.Visible = False
        TextEdit42.Visible = False
    End Sub

    ''' <summary>
    ''' Copies form data through Data.UpdateData(True, Me). The output book is written only when
    ''' mdlPublic.IsTableJSS returns False for calType, passing the bmp subfolder, the application
    ''' folder and the code 25.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        Data.UpdateData(True, Me)
        If Not mdlPublic.IsTableJSS(calType) Then
            mdlPublic.gclsOutPut.WriteBook(mdlPublic.app.path() & "\bmp\", mdlPublic.app.path() & "\", 25, Me, "")
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the lifting-point result on each click; it does not call Calc, so no output is
    ''' written from here.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Calcu()
    End Sub
End Class
