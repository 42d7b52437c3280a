' Turns numbers read from an open sequential file into a rich-text report of formwork load,
' bending moment, shear and support-force calculations, with Chinese captions. Each method reads
' Single values with Input in a fixed order and splices them, formatted, between caption
' fragments. The order and count of Input calls must therefore match how the file was written. All
' text goes to the one control held by frmTestMyControl.MyRechTxt1. Results are taken from the
' file rather than computed, except one product in WriteLianLoad. The class-level flags
' nMark_GuiFan and nMark_nTypeYG choose between caption variants.
Imports DevExpress.XtraGrid.Views.Card.ViewInfo
Imports DevExpress.XtraEditors
Imports Xceed.Document.NET
Imports Xceed.Words.NET

Partial Public Class Jsj_PanKouBeamGZNew2021
    Inherits ClsBK


    ''' <summary>
    ''' Consumes 19 values from nFileNum in five groups (4, 5, 5, 3, 2). It prints the load
    ''' breakdown with the structural-importance 0.9 prefix when nMark_GuiFan is 3. It ends on a
    ''' concentrated load P rather than a distributed one.
    ''' </summary>
    Private Sub Write_MB_ProduceA_Bak(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim f1, f2, f3, f4, f5 As Single
        Dim tx2 As MyRechTxt2
        ' tx2 is a reference to the shared form control, so every InsertString here appends to the
        ' same report that other writers fill.
        tx2 = frmTestMyControl.MyRechTxt1
        tx2.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
        tx2.InsertLineString("", False)
        Me.WriteT3("1.荷载的计算：", False)
        tx2.InsertLineString("", False)

        ' f4 is skipped on purpose: the file holds four numbers here, and the fourth is the
        ' already computed result printed after "=".
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        Input(nFileNum, f3)
        Input(nFileNum, f5)
        tx2.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
        tx2.InsertLineString("", False)
        WriteSpace(12)
        tx2.InsertString("q")
        WriteDownNote("1")
        ' "###0.000" always gives at least one integer digit and three decimals. With f1=25,
        ' f2=0.3, f3=0.6 and f5=4.5, the line reads "q" + note "1" + " =
        ' 25.000×0.300×0.600=4.500kN/m".
        tx2.InsertString(" = " & Format(f1, "###0.000") & "×", False)
        tx2.InsertString(Format(f2, "###0.000") & "×", False)

        tx2.InsertString(Format(f3, "###0.000"), False)
        tx2.InsertString("=" & Format(f5, "###0.000") & "kN/m", False)
        tx2.InsertLineString("", False)
        tx2.InsertLineString("", False)
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        Input(nFileNum, f3)
        Input(nFileNum, f4)
        Input(nFileNum, f5)
        tx2.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        tx2.InsertLineString("", False)

        WriteSpace(12)
        tx2.InsertString("q")
        WriteDownNote("2")
        tx2.InsertString(" = " & Format(f1, "###0.000") & "×", False)
        ' The printed expression is f1×f2×(2×f3+f4)/f4. f4 appears both inside the parentheses and
        ' as the divisor.
        tx2.InsertString(Format(f2, "###0.000") & "×(2×", False)

        tx2.InsertString(Format(f3, "###0.000") & "+", False)
        tx2.InsertString(Format(f4, "###0.000") & ")/", False)
        tx2.InsertString(Format(f4, "###0.000"), False)
        tx2.InsertString("=" & Format(f5, "###0.000") & "kN/m", False)
        tx2.InsertLineString("", False)

        tx2.InsertLineString("", False)
        tx2.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：", False)
        tx2.InsertLineString("", False)
        tx2.InsertLineString("", False)
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        Input(nFileNum, f3)
        Input(nFileNum, f4)
        Input(nFileNum, f5)
        tx2.InsertString("经计算得到，活荷载标准值 P", False)
        WriteDownNote("1")
        tx2.InsertString(" = (" & Format(f1, "###0.000") & "+", False)
        tx2.InsertString(Format(f2, "###0.000") & ")×", False)
        tx2.InsertString(Format(f3, "###0.000") & "×", False)
        tx2.InsertString(Format(f4, "###0.000"), False)
        tx2.InsertString("=" & Format(f5, "###0.000") & "kN", False)
        tx2.InsertLineString("", False)


        tx2.InsertLineString("", False)
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        Input(nFileNum, f3)
        ' When nMark_GuiFan is 3, the caption opens "0.9×(" and the matching ")" is written with
        ' f2 below. Both branches must stay paired or the printed formula loses balance.
        If nMark_GuiFan = 3 Then
            tx2.InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False)
        Else
            tx2.InsertString("均布荷载 q = ", False)
        End If
        tx2.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        tx2.InsertString(Format(f1, "###0.000") & "+", False)


        tx2.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        If nMark_GuiFan = 3 Then
            tx2.InsertString(Format(f2, "###0.000") & ")=", False)
        Else
            tx2.InsertString(Format(f2, "###0.000") & "=", False)
        End If
        tx2.InsertString(Format(f3, "###0.000") & "kN/m", False)
        tx2.InsertLineString("", False)
        ' Two more values: f1 is the characteristic load and f2 the file's result, shown as
        ' fLiveL_XiShu×f1=f2.
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        If nMark_GuiFan = 3 Then
            tx2.InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×", False)
        Else
            tx2.InsertString("集中荷载 P = ", False)
        End If
        tx2.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        tx2.InsertString(Format(f1, "###0.000") & "=", False)
        tx2.InsertString(Format(f2, "###0.000") & "kN", False)
        tx2.InsertLineString("", False)
        tx2.InsertLineString("", False)
        ' Clears only the local reference; the control stays alive on the form for later writers.
        tx2 = Nothing
    End Sub

    ''' <summary>
    ''' Reads the same 19-value layout as Write_MB_ProduceA_Bak. It labels the live load per metre
    ''' and divides it by f3. It closes with a combined design load drawn through WriteZW_U_D rather
    ''' than separate dead and concentrated lines.
    ''' </summary>
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim f1, f2, f3, f4, f5 As Single
        Dim tx2 As MyRechTxt2
        Dim strs() As String
        tx2 = frmTestMyControl.MyRechTxt1
        tx2.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
        tx2.InsertLineString("", False)
        Me.WriteT3("1.荷载的计算：", False)
        tx2.InsertLineString("", False)

        Input(nFileNum, f1)
        Input(nFileNum, f2)
        Input(nFileNum, f3)
        Input(nFileNum, f5)
        tx2.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
        tx2.InsertLineString("", False)
        WriteSpace(12)
        tx2.InsertString("q")
        WriteDownNote("1")
        tx2.InsertString(" = " & Format(f1, "###0.000") & "×", False)
        tx2.InsertString(Format(f2, "###0.000") & "×", False)

        tx2.InsertString(Format(f3, "###0.000"), False)
        tx2.InsertString("=" & Format(f5, "###0.000") & "kN/m", False)
        tx2.InsertLineString("", False)
        tx2.InsertLineString("", False)
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        Input(nFileNum, f3)
        Input(nFileNum, f4)
        Input(nFileNum, f5)
        tx2.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        tx2.InsertLineString("", False)

        WriteSpace(12)
        tx2.InsertString("q")
        WriteDownNote("2")
        tx2.InsertString(" = " & Format(f1, "###0.000") & "×", False)
        tx2.InsertString(Format(f2, "###0.000") & "×(2×", False)

        tx2.InsertString(Format(f3, "###0.000") & "+", False)

        tx2.InsertString(Format(f4, "###0.000") & ")/", False)
        tx2.InsertString(Format(f4, "###0.000"), False)
        tx2.InsertString("=" & Format(f5, "###0.000") & "kN/m", False)
        tx2.InsertLineString("", False)

        tx2.InsertLineString("", False)
        tx2.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        tx2.InsertLineString("", False)
        tx2.InsertLineString("", False)
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        Input(nFileNum, f3)
        Input(nFileNum, f4)
        Input(nFileNum, f5)
        ' Prints (f1+f2)×f3×f4/f3 under note "3". f3 appears twice so the caption shows the width
        ' cancelling, while f5 carries the file's result.
        tx2.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("3")
        tx2.InsertString(" = (" & Format(f1, "###0.000") & "+", False)
        tx2.InsertString(Format(f2, "###0.000") & ")×", False)
        tx2.InsertString(Format(f3, "###0.000") & "×", False)
        tx2.InsertString(Format(f4, "###0.000") & "/", False)
        tx2.InsertString(Format(f3, "###0.000"), False)
        tx2.InsertString("=" & Format(f5, "###0.000") & "kN/m", False)

        tx2.InsertLineString("", False)
        tx2.InsertLineString("", False)
        ' f1 and f2 are the dead-load components. f3 is the design result, and f5 still holds the
        ' live-load value read at the end of the previous group, which is reused below.
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        Input(nFileNum, f3)
        If nMark_GuiFan = 3 Then
            ' Formula pieces are written with WriteZW_U_D in three calls: prefix, dead-load term
            ' in strs, then live-load term. strs(5) ends with ")+" so the live term follows.
            WriteZW_U_D("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False, False)
            ReDim strs(5)
            strs(0) = Format(fDeadL_XiShu, "###0.00")
            strs(1) = "×("
            strs(2) = Format(f1, "###0.000")
            strs(3) = "+"
            ' Here f2 is printed with two decimals while f1 uses three, so 0.4 shows as "0.40".
            strs(4) = Format(f2, "###0.00")
            strs(5) = ")+"
            WriteZW_U_D(strs(0) & strs(1) & strs(2) & strs(3) & strs(4) & strs(5), False, False)

            ' Closes the outer "0.9×(" with ")=". For example, factors 1.30 and 1.50 with f1=4.5,
            ' f2=0.4, f5=2.0 print "0.9×(1.30×(4.500+0.40)+1.50×2.000)=".
            WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") & "×" & Format(f5, "###0.000") & ")=", False, False)
        Else
            WriteZW_U_D("均布荷载设计值 q = ", False, False)
            ReDim strs(5)
            strs(0) = Format(fDeadL_XiShu, "###0.00")
            strs(1) = "×("
            strs(2) = Format(f1, "###0.000")
            strs(3) = "+"
            strs(4) = Format(f2, "###0.00")
            strs(5) = ")+"
            WriteZW_U_D(strs(0) & strs(1) & strs(2) & strs(3) & strs(4) & strs(5), False, False)

            ' Same term as the other branch, but with a plain "=" since no outer parenthesis was
            ' opened.
            WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") & "×" & Format(f5, "###0.000") & "=", False, False)
        End If

        ' The design result f3 ends the formula; this call uses WriteZWL_U_D with True, unlike the
        ' fragment calls above.
        WriteZWL_U_D(Format(f3, "###0.000") & "kN/m", True, False)
        ' Two values are read but not printed. Removing these reads would shift every later Input
        ' in the caller's sequence.
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        WriteZWL_U_D("", True, False)
        tx2 = Nothing
    End Sub

    ''' <summary>
    ''' Consumes 16 values in groups of 4, 3, 4, 3 and 2. When nMark_nTypeYG is 2, the first item
    ''' becomes an equipment load whose product f1×f3 is computed here and added into the live-load
    ''' line.
    ''' </summary>
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim f1, f2, f3, f4, f5, f11 As Single
        Dim tx2 As MyRechTxt2
        tx2 = frmTestMyControl.MyRechTxt1
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        Input(nFileNum, f3)
        Input(nFileNum, f5)
        ' In the nMark_nTypeYG = 2 branch, f2 and f5 are read but not shown. The printed result is
        ' f1*f3 computed locally, e.g. 5×0.6 prints "=3.000kN/m".
        If nMark_nTypeYG = 2 Then
            tx2.InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：", False)
            tx2.InsertLineString("", False)
            WriteSpace(12)
            tx2.InsertString("q")
            WriteDownNote("11")
            tx2.InsertString(" = " & Format(f1, "###0.000") & "×", False)
            tx2.InsertString(Format(f3, "###0.000"), False)
            tx2.InsertString("=" & Format(f1 * f3, "###0.000") & "kN/m", False)
            tx2.InsertLineString("", False)
            ' f11 keeps that product for the live-load line; it is only read when the same flag is
            ' 2, so its default 0 never prints.
            f11 = f1 * f3
        Else
            tx2.InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
            tx2.InsertLineString("", False)
            WriteSpace(12)
            tx2.InsertString("q")
            WriteDownNote("11")
            tx2.InsertString(" = " & Format(f1, "###0.000") & "×", False)
            tx2.InsertString(Format(f2, "###0.000") & "×", False)
            tx2.InsertString(Format(f3, "###0.000"), False)
            tx2.InsertString("=" & Format(f5, "###0.000") & "kN/m", False)
            tx2.InsertLineString("", False)
        End If

        tx2.InsertLineString("", False)
        ' Three values, with no f3 or f4: the formwork line is f1×f2=f5.
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        Input(nFileNum, f5)
        tx2.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        tx2.InsertLineString("", False)

        WriteSpace(12)
        tx2.InsertString("q")
        WriteDownNote("12")
        tx2.InsertString(" = " & Format(f1, "###0.000") & "×", False)
        tx2.InsertString(Format(f2, "###0.000"), False)
        tx2.InsertString("=" & Format(f5, "###0.000") & "kN/m", False)
        tx2.InsertLineString("", False)

        tx2.InsertLineString("", False)
        If nMark_nTypeYG = 2 Then
            tx2.InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        Else
            tx2.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        End If

        tx2.InsertLineString("", False)
        tx2.InsertLineString("", False)
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        Input(nFileNum, f4)
        Input(nFileNum, f5)
        tx2.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("2")
        tx2.InsertString(" = (" & Format(f1, "###0.000") & "+", False)
        tx2.InsertString(Format(f2, "###0.000") & ")×", False)
        tx2.InsertString(Format(f4, "###0.000"), False)
        ' With nMark_nTypeYG = 2 the equipment load from the first section is appended, giving
        ' (f1+f2)×f4+f11=f5.
        If nMark_nTypeYG = 2 Then
            tx2.InsertString("+" & Format(f11, "###0.000"), False)
        End If
        tx2.InsertString("=" & Format(f5, "###0.000") & "kN/m", False)

        tx2.InsertLineString("", False)
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        Input(nFileNum, f3)
        If nMark_GuiFan = 3 Then
            tx2.InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(", False)
        Else
            tx2.InsertString("静荷载 q1 = ", False)
        End If
        ' This method uses gfDeadL_XiShu and gfLiveL_XiShu, not the fDeadL_XiShu and fLiveL_XiShu
        ' used by the MB writers. Changing one pair does not affect the other.
        tx2.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        tx2.InsertString(Format(f1, "###0.000") & "+", False)

        tx2.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        If nMark_GuiFan = 3 Then
            tx2.InsertString(Format(f2, "###0.000") & ")=", False)
        Else
            tx2.InsertString(Format(f2, "###0.000") & "=", False)
        End If
        tx2.InsertString(Format(f3, "###0.000") & "kN/m", False)
        tx2.InsertLineString("", False)
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        ' The 0.9 prefix here has no parenthesis because the live term is a single product.
        If nMark_GuiFan = 3 Then
            tx2.InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×", False)
        Else
            tx2.InsertString("活荷载 q2 = ", False)
        End If
        tx2.InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
        tx2.InsertString(Format(f1, "###0.000") & "=", False)
        tx2.InsertString(Format(f2, "###0.000") & "kN/m", False)
        tx2.InsertLineString("", False)
        tx2 = Nothing
    End Sub

    ''' <summary>
    ''' Reads three groups of three values and prints maximum moment, shear and support force, each
    ''' as a fixed coefficient times file values, with the file's result.
    ''' </summary>
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim f1, f2, f3 As Single
        Dim tx2 As MyRechTxt2
        tx2 = frmTestMyControl.MyRechTxt1
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        Input(nFileNum, f3)
        ' f1 is the span and f2 the load, so l is printed twice after q to show l squared. With
        ' f1=0.5, f2=10 and f3=0.25 it reads "=0.1×10.00×0.50×0.50=0.250kN.m".
        tx2.InsertString("最大弯矩 M = 0.1ql", False)
        WriteUpNote("2")
        tx2.InsertString("=0.1×" & Format(f2, "###0.00"), False)
        tx2.InsertString("×" & Format(f1, "###0.00"), False)
        tx2.InsertString("×" & Format(f1, "###0.00"), False)
        tx2.InsertString("=" & Format(f3, "###0.000") & "kN.m", False)
        tx2.InsertLineString("", False)
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        Input(nFileNum, f3)
        ' Shear uses coefficient 0.6 on the product of the next two values; the third value is the
        ' printed result.
        tx2.InsertString("最大剪力 Q=0.6×", False)
        tx2.InsertString(Format(f1, "###0.000") & "×", False)
        tx2.InsertString(Format(f2, "###0.000") & "=", False)
        tx2.InsertString(Format(f3, "###0.000") & "kN", False)
        tx2.InsertLineString("", False)
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        Input(nFileNum, f3)
        ' Support force uses coefficient 1.1 with the same three-value layout as the shear line.
        tx2.InsertString("最大支座力 N=1.1×", False)
        tx2.InsertString(Format(f1, "###0.000") & "×", False)
        tx2.InsertString(Format(f2, "###0.000") & "=", False)
        tx2.InsertString(Format(f3, "###0.000") & "kN", False)
        tx2.InsertLineString("", False)
        tx2 = Nothing
    End Sub




End Class
