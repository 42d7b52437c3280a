' Formats a scaffold-pole stability report into the rich text box `frmTestMyControl.MyRechTxt1`,
' using numbers read in sequence from an already-open VB file handle. The sequence is: pole
' stability without wind, pole stability with wind, then node wind loads summed over the support's
' steps. The code does none of the arithmetic. Every result, including each pass/fail flag, is
' read from the file, so the order of `FileSystem.Input` calls must match exactly the order in
' which the file was written. Any failed check clears the shared flag `gblnOpt`, which this code
' never sets back to True.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.FileIO.SpecialDirectories
Partial Public Class Jsj_SMB_High_ManTang
    Inherits ClsBK

#Region "第十二部分"
    ''' <summary>
    ''' Reads from `nFileNum`, which must be open for sequential input at the position where this
    ''' section's data starts, and leaves it just after the last flag. `nType` = 1 selects the
    ''' shorter layout of axial force and wind-case N. `strPath` is the base folder that holds the
    ''' `BMP` subfolder and is also passed to `InsertLaDing`.
    ''' </summary>
    Public Sub WriteWanKouGuiFan(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' The same scalar is reused for different quantities in later sections (for example `f_I`,
        ' `fLa`, `fPs`, `nTemV`). Each value is only meaningful until the next `Input` into that
        ' variable.
        Dim fTem_N As Single
        Dim fTem_V As Single
        Dim f_Tem_w As Single
        Dim fN1 As Single
        Dim fN2 As Single
        Dim fN As Single
        Dim f_I As Single
        Dim f_h As Single
        Dim fPHI As Single
        Dim fLamda As Single
        Dim f_A As Single
        Dim f_W As Single
        Dim f_F As Single
        Dim f_Lb As Single
        Dim f_La As Single
        Dim fLo As Single
        Dim fTem As Single
        Dim nTemV As Integer
        Dim nTem As Integer
        Dim fh As Single
        Dim fLa As Single
        Dim fLb As Single
        Dim fPs As Single

        ' Text is appended to the control in call order, so the order of these statements is the
        ' order of the printed report.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：")
            .InsertLineString("")

            WriteSpace(16)

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True)
            SetDefault()

            ' With `nType` = 1 only N is read. Otherwise seven values are read: the support
            ' reaction, three for self-weight, then two addends and their sum. In both branches
            ' `fPs` ends up holding N in kN, which the stress line later reuses.
            If nType = 1 Then
                FileSystem.Input(nFileNum, fPs)
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fPs, "###0.00") & "kN")
                .InsertLineString("")
            Else
                .InsertString("其中 N —— 立杆的轴心压力最大值，它包括：")
                .InsertLineString("")

                FileSystem.Input(nFileNum, fN)

                WriteSpace(16)
                .InsertString("横杆的最大支座反力 N")
                WriteDownNote("1")
                .InsertString("=" & Format(fN, "###0.000") & "kN (已经包括组合系数)")
                .InsertLineString("")

                FileSystem.Input(nFileNum, fN1)
                FileSystem.Input(nFileNum, fN2)
                FileSystem.Input(nFileNum, fN)
                WriteSpace(16)
                .InsertString("脚手架钢管的自重 N")
                WriteDownNote("2")
                .InsertString(" = ")
                ' `fDeadL_XiShu` comes from the class, not from the file. It is printed only as
                ' the first factor, and the product shown after "=" is the separately read `fN`.
                .InsertString(Format(fDeadL_XiShu, "###0.00") & "×")
                .InsertString(Format(fN1, "###0.000") & "×")
                .InsertString(Format(fN2, "###0.000"))
                .InsertString("=" & Format(fN, "###0.000") & "kN")
                .InsertLineString("")

                FileSystem.Input(nFileNum, fN1)
                FileSystem.Input(nFileNum, fN2)
                FileSystem.Input(nFileNum, fPs)
                WriteSpace(16)
                .InsertString("N = " & Format(fN1, "###0.000"))
                .InsertString("+" & Format(fN2, "###0.000"))
                .InsertString("=" & Format(fPs, "###0.000") & "kN")
                .InsertLineString("")

            End If

            ' `f_I` holds the radius of gyration in cm. It is needed again for the slenderness
            ' line, until it is overwritten in the wind branch.
            FileSystem.Input(nFileNum, f_I)
            .InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(f_I, "###0.00") & "cm；")
            .InsertLineString("")

            ' `f_A` (cm²) and `f_W` (cm³) are kept to the end, because both stress formulas print
            ' them.
            FileSystem.Input(nFileNum, f_A)
            .InsertString("　　 A")
            .InsertString(" —— 立杆净截面面积，A")
            .InsertString("=" & Format(f_A, "###0.000") & "cm")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")

            FileSystem.Input(nFileNum, f_W)
            .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W")
            .InsertString("=" & Format(f_W, "###0.000") & "cm")
            WriteUpNote("3")
            .InsertString("；")
            .InsertLineString("")


            FileSystem.Input(nFileNum, fN)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，")
            .InsertString("[f] = " & Format(fN, "###0.00") & "N/mm")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")

            FileSystem.Input(nFileNum, fLa)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度，a=" & Format(fLa, "###0.00") & "m；")
            .InsertLineString("")

            FileSystem.Input(nFileNum, fh)
            .InsertString("     h —— 最大步距，h=" & Format(fh, "###0.00") & "m；")
            .InsertLineString("")

            ' `fLo` is read from the file, not computed here. The text only shows how it is made
            ' up: with h = 1.5 and a = 0.3, the line reads 1.500+2×0.300 and then whatever the
            ' file supplies, for example 2.100m.
            FileSystem.Input(nFileNum, fLo)
            .InsertString("      l")
            WriteDownNote("0")
            .InsertString(" —— 计算长度，取" & Format(fh, "###0.000"))
            .InsertString("+2×" & Format(fLa, "###0.000"))
            .InsertString("=" & Format(fLo, "###0.000") & "m；")
            .InsertLineString("")

            FileSystem.Input(nFileNum, fTem)

            .InsertString("     ")
            PowerBmp.InsertLaDing(strPath, 7)
            .InsertString(" —— 由长细比，为")
            ' Units are converted for display only: l0 goes from m to mm and i from cm to mm. For
            ' example, 2.1 m and 1.58 cm print as 2100/16, because the "###0" format rounds 15.8.
            ' The quotient shown is the file's `fTem`, not this ratio.
            .InsertString(Format(fLo * 1000, "###0") & "/")
            .InsertString(Format(f_I * 10, "###0") & "=")
            .InsertString(Format(fTem, "###0") & "；")
            .InsertLineString("")

            ' `fLamda` holds the stability coefficient, not the slenderness. It is reused in the
            ' wind-case stress line.
            FileSystem.Input(nFileNum, fLamda)
            .InsertString("     ")
            PowerBmp.InsertLaDing(strPath, 5)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l")
            WriteDownNote("0")
            .InsertString("/i 查表得到")
            .InsertString(Format(fLamda, "###0.000") & "；")
            .InsertLineString("")


            ' `fN` now holds the no-wind stress in N/mm². Its previous meaning, the strength
            ' design value, is lost.
            FileSystem.Input(nFileNum, fN)

            .InsertString("经计算得到")
            PowerBmp.InsertLaDing(strPath, 6)
            ' N is printed in N and A in mm². For example, 10 kN and 4.89 cm² show as
            ' 10000/(φ×489). The result printed after them is the stored stress.
            .InsertString("=" & Format(fPs * 1000, "###0"))
            .InsertString("/(" & Format(fLamda, "###0.000"))
            .InsertString("×" & Format(f_A * 100, "###0"))
            .InsertString(")=" & Format(fN, "###0.000") & "N/mm")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")

            ' A flag value of 1 means the check passed. Any other value, including 0, prints the
            ' failure message and clears `gblnOpt`.
            FileSystem.Input(nFileNum, nTemV)

            If nTemV = 1 Then
                WriteW("不考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!")
            Else
                WriteW("不考虑风荷载时立杆的稳定性计算 σ < [f],不满足要求，建议减少步距!", False, , True)
                gblnOpt = False
            End If
            .InsertLineString("")

            SetDefault()
            .InsertLineString("")

            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：")
            .InsertLineString("")

            WriteSpace(16)

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL4.BMP", 100, 100, True)
            SetDefault()
            .InsertString("风荷载设计值产生的立杆段弯矩 M")
            WriteDownNote("W")
            .InsertString("计算公式")
            .InsertLineString("")

            .InsertString("                 M")
            WriteDownNote("W")
            .InsertString("=1.4W")
            WriteDownNote("k")
            .InsertString("l")
            WriteDownNote("a")
            .InsertString("l")
            WriteDownNote("0")
            WriteUpNote("2")
            .InsertString("/8-P")
            WriteDownNote("r")
            .InsertString("l")
            WriteDownNote("0")
            .InsertString("/4")
            .InsertLineString("")

            .InsertString("风荷载产生的内外排立杆间横杆的支撑力 P")
            WriteDownNote("r")
            .InsertString("计算公式")
            .InsertLineString("")

            .InsertString("                 P")
            WriteDownNote("r")
            .InsertString("=5×1.4W")
            WriteDownNote("k")
            .InsertString("l")
            WriteDownNote("a")
            .InsertString("l")
            WriteDownNote("0")
            .InsertString("/16")
            .InsertLineString("")

            .InsertString("其中  W")
            WriteDownNote("k")
            .InsertString(" ——  风荷载标准值(kN/m")
            WriteUpNote("2")
            .InsertString(")；")
            .InsertLineString("")

            ' The four values are the wind standard value followed by its three factors. The
            ' result `fN` is printed last, after the factors.
            FileSystem.Input(nFileNum, fN)
            FileSystem.Input(nFileNum, fLa)
            FileSystem.Input(nFileNum, fLb)
            FileSystem.Input(nFileNum, f_Lb)

            WriteSpace(16)

            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(fLa, "###0.000") & "×")
            .InsertString(Format(fLb, "###0.000") & "×")
            .InsertString(Format(f_Lb, "###0.000"))
            .InsertString("=" & Format(fN, "###0.000") & "kN/m")
            WriteUpNote("2")
            .InsertLineString("")


            ' These three reads fill `fLa`, `fLb` and `f_Lb` with step, windward spacing and
            ' perpendicular spacing. They are only printed, and the next group overwrites them.
            FileSystem.Input(nFileNum, fLa)
            FileSystem.Input(nFileNum, fLb)
            FileSystem.Input(nFileNum, f_Lb)
            .InsertString("      h —— 立杆的步距，" & Format(fLa, "###0.00") & "m；")
            .InsertLineString("")

            .InsertString("      l")
            WriteDownNote("a")
            .InsertString(" —— 立杆迎风面的间距，" & Format(fLb, "###0.00") & "m；")
            .InsertLineString("")

            .InsertString("      l")
            WriteDownNote("b")
            .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(f_Lb, "###0.00") & "m；")
            .InsertLineString("")


            ' `f_F` receives Pr and `fPs` receives Mw. `fPs` keeps Mw for the Nw line and the wind
            ' stress line that follow.
            FileSystem.Input(nFileNum, f_F)
            FileSystem.Input(nFileNum, fPs)

            ' These three values fill both the Pr and Mw lines. `f_Lb` is printed twice in Mw
            ' because that term squares it.
            FileSystem.Input(nFileNum, fLa)
            FileSystem.Input(nFileNum, fLb)
            FileSystem.Input(nFileNum, f_Lb)

            .InsertString("风荷载产生的内外排立杆间横杆的支撑力 P")
            WriteDownNote("r")
            .InsertString("=5×1.4×" & Format(fLa, "###0.000") & "×")
            .InsertString(Format(fLb, "###0.000") & "×")
            .InsertString(Format(f_Lb, "###0.000") & "/16=")
            .InsertString(Format(f_F, "###0.000") & "kN.m；")
            .InsertLineString("")

            .InsertString("风荷载产生的弯矩 M")
            WriteDownNote("w")
            .InsertString("=1.4×" & Format(fLa, "###0.000") & "×")
            .InsertString(Format(fLb, "###0.000") & "×")
            .InsertString(Format(f_Lb, "###0.000") & "×")
            .InsertString(Format(f_Lb, "###0.000") & "/8-")
            .InsertString(Format(f_F, "###0.000") & "×")
            .InsertString(Format(f_Lb, "###0.000") & "/4=")
            .InsertString(Format(fPs, "###0.000") & "kN.m；")
            .InsertLineString("")

            .InsertString("      N")
            WriteDownNote("w")
            .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；")
            .InsertLineString("")

            WriteSpace(16)
            ' Both branches read the same four values in the same order and differ only in the
            ' coefficients printed. Afterwards `f_I` holds Nw in kN instead of the radius of
            ' gyration.
            If nType = 1 Then
                FileSystem.Input(nFileNum, fN)
                FileSystem.Input(nFileNum, fLa)
                FileSystem.Input(nFileNum, f_Lb)
                FileSystem.Input(nFileNum, f_I)

                .InsertString("N")
                WriteDownNote("w")
                .InsertString("=1.2×" & Format(fN, "###0.000"))
                .InsertString("+0.9×1.4×" & Format(fLa, "###0.000"))
                ' `fPs` still holds the wind moment Mw read earlier in this method. It is not read
                ' again here.
                .InsertString("+0.9×1.4×" & Format(fPs, "###0.000"))
                .InsertString("/" & Format(f_Lb, "###0.000"))
                .InsertString("=" & Format(f_I, "###0.000") & "kN")
            Else
                FileSystem.Input(nFileNum, fN)
                FileSystem.Input(nFileNum, fLa)
                FileSystem.Input(nFileNum, f_Lb)
                FileSystem.Input(nFileNum, f_I)
                .InsertString("N")
                WriteDownNote("w")
                .InsertString("=" & Format(fN, "###0.000"))
                .InsertString("+1.2×" & Format(fLa, "###0.000"))
                .InsertString("+0.9×1.4×" & Format(fPs, "###0.000"))
                .InsertString("/" & Format(f_Lb, "###0.000"))
                .InsertString("=" & Format(f_I, "###0.000") & "kN")
            End If
            .InsertLineString("")

            ' `fTem` now holds the wind-case stress. It replaces the slenderness stored under the
            ' same name.
            FileSystem.Input(nFileNum, fTem)

            .InsertString("经计算得到")
            PowerBmp.InsertLaDing(strPath, 6)
            ' Nw goes from kN to N, A from cm² to mm², Mw from kN·m to N·mm (×10⁶), and W from cm³
            ' to mm³. For example, Mw = 0.25 and W = 5.08 print as 250000/5080.
            .InsertString("=" & Format(f_I * 1000, "###0"))
            .InsertString("/(" & Format(fLamda, "###0.000"))
            .InsertString("×" & Format(f_A * 100, "###0"))
            .InsertString(")+" & Format(fPs * 1000 * 1000, "###0"))
            .InsertString("/" & Format(f_W * 1000, "###0"))
            .InsertString("=" & Format(fTem, "###0.000") & "N/mm")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")

            ' As with the no-wind check, only 1 counts as a pass. Any other value clears
            ' `gblnOpt`.
            FileSystem.Input(nFileNum, nTem)

            If nTem = 1 Then
                WriteW("考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!")
            Else
                WriteW("考虑风荷载时立杆的稳定性计算 σ < [f],不满足要求，建议减少步距！", False, , True)
                gblnOpt = False
            End If
            .InsertLineString("")

            SetDefault()

            .InsertLineString("")

            SetHead_2()
            .InsertLineString("　　风荷载作用下的内力计算")
            SetDefault()

            ' Seven values are read in this order: wind value, two spacings, node load w, a second
            ' length, the pole force and the diagonal force. Only the pole and diagonal lines
            ' print results derived from them.
            FileSystem.Input(nFileNum, fTem)
            FileSystem.Input(nFileNum, fLa)
            FileSystem.Input(nFileNum, f_Lb)
            FileSystem.Input(nFileNum, f_F)
            FileSystem.Input(nFileNum, fPs)
            FileSystem.Input(nFileNum, fN)
            FileSystem.Input(nFileNum, fh)
            .InsertString("架体中每个节点的风荷载转化的集中荷载 w =")
            .InsertString(Format(fTem, "###0.000") & "×")
            .InsertString(Format(fLa, "###0.000") & "×")
            .InsertString(Format(f_Lb, "###0.000") & "=")
            .InsertString(Format(f_F, "###0.000") & "kN")
            .InsertLineString("")

            .InsertString("节点集中荷载w在立杆中产生的内力 w")
            WriteDownNote("v")
            ' The pole force is printed as a ratio of the two lengths times w. For example,
            ' 1.2/1.5×0.8 shows the stored result, such as 0.640.
            .InsertString("=" & Format(f_Lb, "###0.000"))
            .InsertString("/" & Format(fPs, "###0.000"))
            .InsertString("×" & Format(f_F, "###0.000"))
            .InsertString("=" & Format(fN, "###0.000") & "kN")
            .InsertLineString("")

            .InsertString("节点集中荷载w在斜杆中产生的内力 w")
            WriteDownNote("s")
            ' The diagonal force uses the hypotenuse of the two lengths over the second length.
            ' For example, (0.9²+1.2²)^½/1.2×0.8 reads as 1.5/1.2×0.8, with 1.000 supplied by the
            ' file.
            .InsertString("=(" & Format(f_Lb, "###0.000"))
            .InsertString("×" & Format(f_Lb, "###0.000"))
            .InsertString("+" & Format(fPs, "###0.000"))
            .InsertString("×" & Format(fPs, "###0.000") & ")")
            WriteUpNote("1/2")
            .InsertString("/" & Format(fPs, "###0.000"))
            .InsertString("×" & Format(f_F, "###0.000"))
            .InsertString("=" & Format(fh, "###0.000") & "kN")
            .InsertLineString("")

            ' `nTemV` is reused here as the number of steps, read as an integer. The five values
            ' after it are the first diagonal force, the pole force per step, the two sums and the
            ' frame self-weight.
            FileSystem.Input(nFileNum, nTemV)
            FileSystem.Input(nFileNum, fLa)
            FileSystem.Input(nFileNum, fLb)
            FileSystem.Input(nFileNum, f_Lb)
            FileSystem.Input(nFileNum, f_F)
            FileSystem.Input(nFileNum, fPs)
            .InsertString("支撑架的步数 n=" & Format(nTemV, "###0"))
            .InsertLineString("")

            .InsertString("节点集中荷载w在斜杆中产生的内力和为")
            .InsertString(Format(fLa, "###0.000"))
            ' The integer step count is formatted with three decimals, so 5 prints as 5.000.
            .InsertString("+(" & Format(nTemV, "###0.000"))
            .InsertString("-1)×" & Format(fLa, "###0.000"))
            .InsertString("=" & Format(f_Lb, "###0.000") & "kN")
            .InsertLineString("")

            .InsertString("节点集中荷载w在立杆中产生的内力和为")
            .InsertString(Format(nTemV, "###0.000"))
            .InsertString("×" & Format(fLb, "###0.000"))
            .InsertString("=" & Format(f_F, "###0.000") & "kN")
            .InsertLineString("")

            .InsertString("架体自重为" & Format(fPs, "###0.000") & "kN")
            .InsertLineString("")

            ' Two more flags follow, again with 1 as the pass value. The first covers the diagonal
            ' sum against the 8 kN anti-slip capacity, and the second covers the pole sum against
            ' the frame self-weight.
            FileSystem.Input(nFileNum, nTem)
            If nTem = 1 Then
                WriteW("节点集中荷载w在斜杆中产生的内力和小于扣件的抗滑承载力8kN,满足要求!")
            Else
                WriteW("节点集中荷载w在斜杆中产生的内力和大于扣件的抗滑承载力8kN,不满足要求!", False, , True)
                gblnOpt = False
            End If
            .InsertLineString("")
            SetDefault()

            FileSystem.Input(nFileNum, nTem)
            If nTem = 1 Then
                WriteW("节点集中荷载w在立杆中产生的内力和小于架体自重,满足要求!")
            Else
                WriteW("节点集中荷载w在立杆中产生的内力和大于架体自重,不满足要求!", False, , True)
                gblnOpt = False
            End If
            .InsertLineString("")
            SetDefault()

        End With
    End Sub
#End Region

End Class
