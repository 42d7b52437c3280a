' Writes a pile reinforcement calculation book into the report. It reads numbers that an earlier
' calculation step saved in a text file, always in a fixed order, and prints them with the
' formulas and checks that produced them. WriteJiSuanShu is the entry point and hands both folders
' to Write_Book. Write_Book opens the data file, writes the title and the code basis, then passes
' the open file number to WritePileReinResult for the three result sections and the shear check.
' Both methods share one file position, so each Input must match the field order of the saved
' file, and only Write_Book closes the file.
Imports TXTextControl

''' <summary>
''' Takes its writing helpers (titles, headings, spacing, line breaks, notes) from ReportWriterBase
''' and decides which text goes out and in what order.
''' </summary>
Public Class Jkzh_PileRein
    Inherits ReportWriterBase
    ''' <summary>
    ''' Picture inserter used for every formula image. It is created with the instance and released
    ''' at the end of WriteJiSuanShu.
    ''' </summary>
    Private PowerBmp As InsertBmp

    Public Sub New()
        PowerBmp = New InsertBmp()
    End Sub

    ''' <summary>
    ''' strWork is the folder that holds the saved data file, and strPath is the folder that holds
    ''' the BMP subfolder. Both are joined to file names by plain concatenation, so each must
    ''' already end with a path separator. PowerBmp is set to Nothing afterwards, so each instance
    ''' writes one book through this method.
    ''' </summary>
    Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String)
        JSS_Title()
        Write_Book(strPath,strWork)
        PowerBmp = Nothing

    End Sub

    Private Sub JSS_Title()

    End Sub
   
    ''' <summary>
    ''' Reads the book number and the code-edition flag, writes the title and the basis line, then
    ''' passes the same open file to WritePileReinResult for the rest. Any runtime error in either
    ''' method jumps to Merr, which closes the file and asks the user to run the internal-force and
    ''' automatic reinforcement steps first. A missing data file or a file that ends early are such
    ''' errors.
    ''' </summary>
    Public Sub Write_Book(ByRef strPath As String, ByRef strWork As String)
        Dim nFileNum As Integer
        Dim BookIndex, pile_panduan As Int16
        On Error GoTo Merr

        Dim filename As String, Bookname As String
        filename = strWork & "DangXXXX.TXT"
        nFileNum = FreeFile   ' Get unused file number.

        FileOpen(nFileNum, filename, OpenMode.Input)

        Input(nFileNum, BookIndex)
        ' A positive number becomes a prefix of the title, so 3 gives 第3号桩配筋计算书. Zero or a
        ' negative number leaves the plain title.
        If BookIndex > 0 Then
            Bookname = Format(BookIndex, "###0")
            Bookname = "第" & Bookname & "号"
        Else
            Bookname = ""
        End If
        WriteT1(Bookname + "桩配筋计算书")
        Input(nFileNum, pile_panduan)
        WriteZWL("", True)
        WriteSpace(4)
        ' Flag 0 cites the older JGJ120 edition and flag 8 the newer one. Any other value writes
        ' no basis sentence but still leaves the indent.
        If pile_panduan = 0 Then
            WriteZW("桩配筋计算依据《建筑基坑支护技术规程》(JGJ120-99)", False)
        ElseIf pile_panduan = 8 Then
            WriteZW("桩配筋计算依据《建筑基坑支护技术规程》(JGJ120-2012)。", False)
        End If
        WriteZWL("", True)
        WritePileReinResult(nFileNum, strPath)

        ' Also reached when WritePileReinResult returns early after a failed compression-angle
        ' check, so that path closes the file here as well.
        FileClose(nFileNum)
        Exit Sub
Merr:
100:
        FileClose(nFileNum)
        MsgBox("未产生配筋数据,请先点'计算内力'和'自动配筋'菜单!")
    End Sub
    ''' <summary>
    ''' Writes section one (materials and bars), section two (internal forces) and section three
    ''' (reinforcement for the positive moment, then the negative one). It then writes the final bar
    ''' areas and counts and the shear check. Both reinforcement modes read the same eight result
    ''' fields before their loop, so the file layout does not depend on pan_r. Areas computed inside
    ''' the loops are printed as working only; the final areas come from nAreaIn and nAreaOut in the
    ''' file.
    ''' </summary>
    Private Sub WritePileReinResult(ByRef nFileNum As Integer, ByRef strPath As String)
        ' Most locals are Object, so the arithmetic and comparisons below are late bound. The same
        ' variable holds a number after Input and a formatted string after Format.
        Dim r_area, r_area1, r_area2, nRadius, nRadius1, nRadius2, nR_SpaceR, r_area3, r_area4, nAreaIn, nAreaOut As Object
        Dim nAreal As Single
        Dim n1, nTemp, nTemp1, nTemp2, nTemp3, nTemp4, b_coef As Object
        Dim t1 As Single
        Dim fc_p, nRForce, nRForce1, nForce, dd, ff, gg As Object
        Dim hh As Single
        Dim fy_p, Ag, i As Object
        Dim pan_r As Int16
        Dim z4, z5, z6, nFactor, nGrade, z2, z9, z1, f1lj_p As Object
        Dim z3 As Int16
        Dim z10, t_cn, z7, Pai As Object
        Dim z8, d_fc_p, d_bar As Object
        Dim nRatio As Single
        Dim cosA As Object
        Dim cosLimit As Single
        ' Pi used for all the trigonometry and areas here. The printed formulas show 3.14159
        ' instead.
        Pai = 3.14159266
        WriteZWL("", True)

        SetHead_2()
        WriteZW("一、配筋参数", False)
        SetDefault()
        WriteZWL("", True)
        WriteSpace(4)
        ' n1 is replaced before it is printed. The read still moves the file position, so removing
        ' it would shift every later field.
        Input(nFileNum, n1)
        Input(nFileNum, pan_r)
        ' pan_r picks the mode for the whole method: 0 means non-uniform and any other value means
        ' uniform. It is tested again for section three and for the final areas.
        If pan_r = 0 Then
            WriteZW("桩按非均匀方式配筋.", False)
        Else
            WriteZW("桩按均匀方式配筋.", False)
        End If
        WriteZWL("", True)
        WriteSpace(4)
        Input(nFileNum, nRadius)
        Input(nFileNum, nRadius1)
        ' Degree angles become fractions of a full turn, so 180 degrees gives 0.5. nR_SpaceR feeds
        ' every sin and cos term of the tension steel.
        nR_SpaceR = nRadius / 360.0
        nRadius2 = nRadius1 / 360.0
        n1 = Format(nRadius, "###0")
        nTemp = Format(nRadius1, "###0")
        WriteZW("受拉钢筋圆心角为" + n1 + "度," + "受压钢筋圆心角为" + nTemp + "度.", False)
        WriteZWL("", True)
        WriteSpace(4)
        Input(nFileNum, nGrade)
        Input(nFileNum, fc_p)
        Input(nFileNum, t_cn)
        Input(nFileNum, d_bar)
        Input(nFileNum, fy_p)
        Input(nFileNum, d_fc_p)
        Input(nFileNum, Ag)
        ' d_fc_p is printed doubled as the pile diameter, so it is the radius and t1 is the
        ' section area. A radius of 400 mm gives t1 ≈ 502,655 mm², which is the base for the 0.2%
        ' minimum and for As = p × t1.
        t1 = Pai * d_fc_p * d_fc_p
        n1 = Format(nGrade, "###0")
        nTemp = Format(fc_p, "###0.0")
        ' Grade code 5 is printed as C7.5 rather than C5.
        If nGrade = 5 Then n1 = "7.5"
        WriteZW("砼标号为C" + n1 + ",弯曲抗压强度为" + nTemp + "MPa.", False)
        WriteZWL("", True)
        WriteSpace(4)
        ' Codes 1 to 3 map to named steel grades; any other code prints RRB 400.
        If t_cn = 1 Then
            n1 = "HPB 235"
        ElseIf t_cn = 2 Then
            n1 = "HRB 335"
        ElseIf t_cn = 3 Then
            n1 = "HRB 400"
        Else
            n1 = "RRB 400"
        End If
        nTemp = Format(d_bar, "###0")
        nTemp1 = Format(fy_p, "###0")
        WriteZW("钢筋级别为" + n1 + "级,直径" + nTemp + ",强度设计值为" + nTemp1 + "MPa.", False)
        WriteZWL("", True)
        WriteSpace(4)
        n1 = Format(2 * d_fc_p, "###0")
        nTemp = Format(Ag, "###0")
        WriteZW("桩直径为" + n1 + "mm,砼保护层厚" + nTemp + "mm.", False)
        WriteZWL("", True)
        WriteSpace(4)
        Input(nFileNum, f1lj_p)
        Input(nFileNum, z9)
        Input(nFileNum, z10)

        ' Spiral bar grade: 1 prints HPB 235 and any other value prints HRB 335.
        If f1lj_p = 1 Then
            n1 = "HPB 235"
        Else
            n1 = "HRB 335"
        End If
        nTemp = Format(z9, "###0")
        nTemp1 = Format(z10, "###0")
        WriteZW("螺旋筋级别为" + n1 + "级,直径" + nTemp + "@" + nTemp1, False)
        WriteZWL("", True)
        WriteSpace(4)
        Input(nFileNum, z1)
        Input(nFileNum, z2)
        Input(nFileNum, z3)
        If z1 = 1 Then
            n1 = "HPB 235"
        ElseIf z1 = 2 Then
            n1 = "HRB 335"
        End If
        nTemp = Format(z2, "###0")
        nTemp1 = Format(z3, "###0")
        WriteZW("加强筋级别为" + n1 + "级,直径" + nTemp + "@" + nTemp1, False)
        WriteZWL("", True)
        WriteZWL("", True)


        SetHead_2()
        WriteZW("二、内力参数", False)
        SetDefault()
        WriteZWL("", True)
        WriteSpace(4)

        ' Eight force fields in order: a lead value, the calculated positive and negative moments,
        ' the amplification factor, the two design moments, the axial force and the shear force.
        Input(nFileNum, n1)
        Input(nFileNum, nRForce)
        Input(nFileNum, nRForce1)
        Input(nFileNum, nFactor)
        Input(nFileNum, dd)
        Input(nFileNum, ff)
        Input(nFileNum, gg)
        Input(nFileNum, hh)

        n1 = Format(nRForce, "###0")
        nTemp = Format(nFactor, "###0.00")
        nTemp1 = Format(dd, "###0")
        ' dd and ff are printed as the product exactly as read from the file, not recomputed from
        ' n1 × nTemp.
        WriteZW("正弯矩计算值为" + n1 + "kN-m,弯矩放大系数为" + nTemp + ",故正弯矩设计值=" + n1 + " x " + nTemp + "=" + nTemp1 + " kN-m.", False)
        WriteZWL("", True)

        WriteSpace(4)
        n1 = Format(nRForce1, "###0")
        nTemp = Format(nFactor, "###0.00")
        nTemp1 = Format(ff, "###0")
        WriteZW("负弯矩计算值为" + n1 + "kN-m,弯矩放大系数为" + nTemp + ",故负弯矩设计值=" + n1 + " x " + nTemp + "=" + nTemp1 + " kN-m.", False)
        WriteZWL("", True)

        WriteSpace(4)
        n1 = Format(gg, "###0")
        WriteZW("轴力设计值为" + n1 + "kN.", False)
        WriteZWL("", True)
        WriteSpace(4)
        n1 = Format(hh, "###0")
        WriteZW("剪力设计值为" + n1 + "kN.", False)
        WriteZWL("", True)
        WriteZWL("", True)

        SetHead_2()
        WriteZW("三、配筋计算结果", False)
        SetDefault()
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("计算依据如下：", False)
        WriteZWL("", True)

        If pan_r = 0 Then
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\ZPJ1.BMP", 100.0, 100.0, True, False)

            SetDefault()
            WriteSpace(4)
            WriteZW("分别按最大正负弯矩计算配筋,取钢筋面积的最大值并满足0.2%的最小配筋率.", False)
            WriteZWL("", True)
            WriteSpace(4)
            ' The two angle pairs are per-moment values. r_area1/r_area2 serve the non-uniform
            ' loop and the uniform a > 0.62 case, and r_area3/r_area4 serve the uniform a ≤ 0.62
            ' case. b_coef, nAreaIn and nAreaOut follow them.
            Input(nFileNum, n1)
            Input(nFileNum, r_area1)
            Input(nFileNum, r_area2)
            Input(nFileNum, r_area3)
            Input(nFileNum, r_area4)
            Input(nFileNum, b_coef)
            Input(nFileNum, nAreaIn)
            Input(nFileNum, nAreaOut)
            ' Pass 1 uses the positive moment and pass 2 the negative one. Nothing carries over
            ' between passes except that nAreal is overwritten.
            For i = 1 To 2
                WriteZWL("", True)
                WriteSpace(4)
                If i = 1 Then
                    WriteZW("先按最大正弯矩配筋：", False)
                    nForce = nRForce
                    r_area = r_area1
                Else
                    WriteZW("再按最大负弯矩配筋：", False)
                    nForce = nRForce1
                    r_area = r_area2
                End If
                WriteZWL("", True)
                WriteSpace(4)
                WriteZW("将相关数据代入（5）式，得到关于砼受压区圆心角a的方程：", False)
                WriteZWL("", True)
                WriteSpace(4)
                ' Multiplying by 1000000 turns kN·m into N·mm, which matches fc_p in MPa and
                ' lengths in mm.
                n1 = Format(nForce * 1000000, "###0.0")
                nTemp = Format(nFactor, "###0.00")
                nTemp1 = Format(fc_p, "###0.00")
                nTemp2 = Format(d_fc_p, "###0.00")
                WriteZW("(" + n1 + "×" + nTemp + ")" + "/(" + nTemp1 + "×" + nTemp2, False)
                WriteUpNote("3")
                WriteZW(")=2/3×sin(3.14159×a)+a(1-sin(2×3.14159×a)/(2×3.14159×a))×", False)
                n1 = Format(d_fc_p - Ag, "###0.0")
                nTemp = Format(d_fc_p, "###0.00")
                nTemp1 = Format(nR_SpaceR, "###0.00")
                WriteZW(n1 + "/" + nTemp + "×" + "sin(3.14159×" + nTemp1 + ")/" + nTemp1, False)
                SetDefault()
                WriteZWL("", True)
                WriteSpace(4)
                WriteZW("化简后得：", False)
                WriteZWL("", True)
                WriteSpace(4)

                ' Left side of the simplified equation is nFactor × M × 10^6 / (fc_p × r³). For
                ' 500 kN·m, factor 1.25, fc_p 14.3 and radius 400 this gives 6.25e8 / 9.152e8 ≈
                ' 0.683.
                n1 = Format(nFactor * nForce * 1000000.0 / (fc_p * d_fc_p * d_fc_p * d_fc_p), "###0.000")
                WriteZW(n1 + "=" + "2/3×sin(3.14159×a)+a(1-sin(2×3.14159×a)/(2×3.14159×a))×", False)
                ' Coefficient of the second term. With radius 400, cover 50 and tension fraction
                ' 0.5 it is 350/400 × sin(π/2)/0.5 = 1.75.
                nTemp = Format((d_fc_p - Ag) / d_fc_p * Math.Sin(Pai * nR_SpaceR) / nR_SpaceR, "###0.00")
                WriteZW(nTemp + "", False)
                SetDefault()
                WriteZWL("", True)
                WriteSpace(4)
                WriteZW("用牛顿迭代法计算，得a为：", False)
                WriteZWL("", True)
                WriteSpace(4)
                ' a is not solved here; the iterated value read from the file is printed.
                n1 = Format(r_area, "###0.000")
                WriteZW("a=" + n1, False)
                WriteZWL("", True)
                WriteSpace(4)
                n1 = Format(r_area * 360, "###0.000")
                WriteZWL("砼受压区圆心角=" + n1 + "(度)", True)
                WriteSpace(5)
                nTemp = Format(b_coef, "###0.00")
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\LAD_CESAI.BMP", 100.0, 100.0, True, False)
                SetDefault()
                WriteZW("b=" + nTemp, False)
                WriteZWL("", True)
                WriteSpace(4)
                WriteZW("按(3)式验算混凝土受压区圆心半角的余弦值：", False)
                WriteZWL("", True)
                WriteSpace(4)
                n1 = Format(r_area, "###0.000")
                nTemp1 = Format(d_fc_p - Ag, "###0.000")
                nTemp2 = Format(d_fc_p, "###0.000")
                nTemp3 = Format(nR_SpaceR, "###0.000")

                WriteZW("cos(3.14159×" + n1 + ")≥1-(1+" + nTemp1 + "/" + nTemp2 + "×cos(3.14159×" + nTemp3 + ")×" + nTemp, False)
                ' Equation (3) check: cos(πa) must reach 1 − (1 + (r − cover)/r × cos(π·αs)) × b.
                ' A failure writes the message and leaves the method, so the remaining pass, the
                ' final areas and the shear section are not written.
                cosA = Math.Cos(Pai * r_area)
                cosLimit = 1 - (1 + (d_fc_p - Ag) / d_fc_p * Math.Cos(Pai * nR_SpaceR)) * b_coef
                n1 = Format(cosA, "###0.00")
                nTemp = Format(cosLimit, "###0.00")
                WriteZWL("", True)
                WriteSpace(4)
                If cosA >= cosLimit Then
                    WriteZW(n1 + "≥" + nTemp + "成立，验算合格!", False)
                Else
                    WriteZW(n1 + "≥" + nTemp + "不成立，验算不合格!无法完成配筋计算", False)
                    Exit Sub
                End If

                WriteZWL("", True)
                WriteSpace(4)
                SetDefault()

                ' Formula choice: a below 1/3.5 (about 0.2857) uses the moment formula (4),
                ' otherwise the angle formula (6). So a = 0.25 takes this branch and a = 0.30
                ' takes the other.
                If r_area < 1 / 3.5 Then
                    WriteZWL("由于a<1/3.5≈0.28571,所以应按（4）式计算Asr,有：", True)
                    WriteSpace(5)
                    n1 = Format(nForce * 1000000, "###0.0")
                    nTemp = Format(nFactor, "###0.00")
                    nTemp1 = Format(fy_p, "###0.00")
                    nTemp2 = Format(d_fc_p, "###0.00")
                    nTemp3 = Format(d_fc_p - Ag, "###0.00")
                    nTemp4 = Format(nR_SpaceR, "###0.00")
                    SetDefault()
                    WriteZW(nTemp + "×" + n1 + "≤" + nTemp1 + "×Asr(0.78×" + nTemp2, False)
                    WriteZW("+" + nTemp3 + "×sin(3.14159×" + nTemp4 + ")/(3.14159×" + nTemp4 + "))", False)
                    WriteZWL("", True)
                    WriteSpace(4)
                    WriteZWL("计算得Asr的值为：", True)
                    WriteSpace(5)
                    ' Example: 6.25e8 N·mm, fy 300, radius 400, cover 50 and αs 0.5 give 6.25e8 /
                    ' (300 × (312 + 350/1.5708)) ≈ 3895 mm².
                    nAreal = nForce * 1000000 * nFactor / (fy_p * (0.78 * d_fc_p + (d_fc_p - Ag) * Math.Sin(Pai * nR_SpaceR) / (Pai * nR_SpaceR)))
                    n1 = Format(nAreal, "###0.00")
                    SetDefault()
                    WriteZW("Asr=" + n1 + "mm", False)
                    WriteUpNote("2")
                    WriteZWL("", True)
                    WriteSpace(4)
                Else
                    WriteZWL("由于a≥1/3.5≈0.28571,所以应按（6）式计算Asr,即：", True)
                    WriteSpace(5)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\ZPJ2.BMP", 100.0, 100.0, True, False)
                    SetDefault()
                    WriteSpace(4)
                    n1 = Format(r_area, "###0.000")
                    nTemp = Format(fc_p, "###0.00")
                    nTemp1 = Format(fy_p, "###0.00")
                    nTemp2 = Format(t1, "###0.00")
                    WriteZW("Asr=" + n1 + "×" + nTemp + "/" + nTemp1 + "×(1-sin(2×3.14159×" + n1 + ")/(2×3.14159×" + n1 + "))×" + nTemp2, False)
                    WriteZWL("", True)
                    WriteSpace(4)
                    ' The printed value and nAreal below use the same expression, so a change to
                    ' one must go into both.
                    nTemp3 = Format(r_area * fc_p / fy_p * (1 - Math.Sin(2 * Pai * r_area) / (2 * Pai * r_area)) * t1, "###0.00")
                    WriteZW("Asr=" + nTemp3 + "mm", False)
                    WriteUpNote("2")
                    WriteZWL("", True)
                    WriteSpace(4)
                    nAreal = r_area * fc_p / fy_p * (1 - Math.Sin(2 * Pai * r_area) / (2 * Pai * r_area)) * t1

                End If

                ' Minimum check against 0.2% of the section: with t1 ≈ 502,655 the floor is about
                ' 1005.31 mm². It only prints the minimum; nAreal keeps the lower computed value.
                If nAreal < 0.002 * t1 Then
                    n1 = Format(t1, "###0.00")
                    nTemp = Format(0.002 * t1, "###0.00")
                    nTemp1 = Format(d_fc_p, "###0.00")
                    WriteZW("由于Asr<0.002×3.14159×" + nTemp1 + "×" + nTemp1 + "=" + "0.002×" + n1 + "=" + nTemp + "，故应按最小配筋率配筋，即：", False)
                    WriteZWL("", True)
                    WriteSpace(4)
                    WriteZW("Asr=" + nTemp + "mm", False)
                    WriteUpNote("2")
                    WriteZWL("", True)
                    WriteSpace(4)
                End If
            Next
        Else
            WriteSpace(4)
            ' Uniform mode shows its four formula images before the working.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\ZPJ3.BMP", 100.0, 100.0, True, False)
            WriteSpace(5)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\ZPJ4.BMP", 100.0, 100.0, True, False)
            WriteSpace(5)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\ZPJ5.BMP", 100.0, 100.0, True, False)
            WriteSpace(5)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\ZPJ6.BMP", 100.0, 100.0, True, False)
            SetDefault()
            WriteSpace(4)
            WriteZW("分别按最大正负弯矩计算配筋,取钢筋面积的最大值并满足0.2%的最小配筋率.", False)
            WriteZWL("", True)
            WriteSpace(4)
            Input(nFileNum, n1)
            Input(nFileNum, r_area1)
            Input(nFileNum, r_area2)
            Input(nFileNum, r_area3)
            Input(nFileNum, r_area4)
            Input(nFileNum, b_coef)
            Input(nFileNum, nAreaIn)
            Input(nFileNum, nAreaOut)
            For i = 1 To 2
                WriteZWL("", True)
                WriteSpace(4)
                If i = 1 Then
                    WriteZW("先按最大正弯矩配筋：", False)
                    nForce = nRForce
                    ' Uniform mode starts from the a of the a ≤ 0.62 equation.
                    r_area = r_area3
                Else
                    WriteZW("再按最大负弯矩配筋：", False)
                    nForce = nRForce1
                    r_area = r_area4
                End If
                WriteZWL("", True)
                WriteSpace(4)
                WriteZW("先按a<=0.62的公式计算a", False)
                WriteZWL("", True)
                WriteSpace(4)
                WriteZW("将相关数据代入（3）式，得到关于砼受压区圆心角a的方程：", False)
                WriteZWL("", True)
                WriteSpace(4)
                n1 = Format(d_fc_p - Ag, "###0.00")
                nTemp = Format(d_fc_p, "###0.00")
                nTemp1 = Format(fc_p, "###0.00")
                nTemp2 = Format(t1, "###0.00")
                nTemp3 = Format(nForce * 1000000, "###0.0")
                nTemp4 = Format(nFactor, "###0.00")

                WriteZW("2/3×(3a-1.25)×sin", False)
                WriteUpNote("3")
                WriteZW("(3.14159×a)+" + n1 + "/" + nTemp + "×[sin(2×3.14159×a)/(2×3.14159)-a]", False)
                WriteZW("×{sin(3.14159×a)+sin[3.14159×(1.25-2a)]}", False)
                WriteZW("-3.14159×" + nTemp3 + "×" + nTemp4 + "/(" + nTemp1 + "×" + nTemp2 + "×" + nTemp + ")×(3a-1.25)=0", False)
                SetDefault()
                WriteZWL("", True)
                WriteSpace(4)
                WriteZW("用牛顿迭代法计算，得a为：", False)
                WriteZWL("", True)
                WriteSpace(4)
                n1 = Format(r_area, "###0.000")
                WriteZW("a=" + n1, False)
                WriteZWL("", True)
                WriteSpace(4)
                n1 = Format(r_area * 360, "###0.000")
                WriteZWL("砼受压区圆心角=" + n1 + "(度)", True)
                WriteSpace(5)
                nTemp = Format(b_coef, "###0.00")
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\LAD_CESAI.BMP", 100.0, 100.0, True, False)
                SetDefault()
                WriteZW("b=" + nTemp, False)
                WriteZWL("", True)
                WriteSpace(4)
                SetDefault()
                ' At a ≤ 0.62 the ratio comes from formula (4). Otherwise a is replaced by
                ' r_area1/r_area2 from the file, which is the root of equation (5), and the ratio
                ' comes from formula (6).
                If r_area <= 0.62 Then
                    WriteZWL("由于a≤0.62,所以应按（4）式计算配筋率p,有：", True)
                    WriteSpace(5)
                    n1 = Format(fc_p, "###0.00")
                    nTemp = Format(r_area, "###0.000")
                    nTemp1 = Format(fy_p, "###0.00")

                    SetDefault()
                    WriteZW("p=" + n1 + "/[(3×" + nTemp + "-1.25)×" + nTemp1 + "]×", False)
                    WriteZW("{-" + nTemp + "×[1-sin(2×3.14159×" + nTemp + ")/(2×3.14159×" + nTemp + ")]}", False)

                    WriteZWL("", True)
                    WriteSpace(4)
                    WriteZWL("计算得p的值为：", True)
                    WriteSpace(5)
                    ' For a below 1.25/3 (about 0.4167) both (3a − 1.25) and the braced term are
                    ' negative, so p is positive. Example: a = 0.3, fc_p 14.3 and fy 300 give
                    ' 14.3/(−105) × (−0.3 × 0.4954) ≈ 0.0202, printed as 2.02%.
                    nRatio = fc_p / ((3 * r_area - 1.25) * fy_p) * (-r_area * (1 - Math.Sin(2 * Pai * r_area) / (2 * Pai * r_area)))
                    n1 = Format(nRatio * 100, "###0.00")
                    SetDefault()
                    WriteZW("p=" + n1 + "%", False)
                    WriteZWL("", True)
                    WriteSpace(4)
                    WriteZWL("根据（7）式计算得As的值为：", True)
                    WriteSpace(5)
                    ' p stays a fraction here and is multiplied by 100 only for the percentage
                    ' line.
                    nAreal = nRatio * t1

                    n1 = Format(nRatio, "###0.000000")
                    nTemp = Format(t1, "###0.00")
                    nTemp1 = Format(nAreal, "###0.00")
                    SetDefault()
                    WriteZW("As=" + n1 + "×" + nTemp + "=" + nTemp1 + "mm", False)
                    WriteUpNote("2")
                    WriteZWL("", True)
                    WriteSpace(4)

                Else
                    WriteZWL("由于a>0.625,所以应按（5）式重新计算a,即：", True)
                    WriteSpace(4)
                    SetDefault()
                    n1 = Format(d_fc_p - Ag, "###0.00")
                    nTemp = Format(d_fc_p, "###0.00")
                    nTemp1 = Format(fc_p, "###0.00")
                    nTemp2 = Format(t1, "###0.00")
                    nTemp3 = Format(nForce * 1000000, "###0.0")
                    nTemp4 = Format(nFactor, "###0.00")

                    WriteZW("2/3×a×sin", False)
                    WriteUpNote("3")
                    WriteZW("(3.14159×a)+" + n1 + "/" + nTemp + "[-a", False)
                    WriteZW("+sin(2×3.14159×a)/(2×3.14159×a)]×sin(3.14159×a)", False)
                    WriteZW("-3.14159×" + nTemp3 + "×" + nTemp4 + "/(" + nTemp1 + "×" + nTemp2 + "×" + nTemp + ")×a=0", False)
                    WriteZWL("", True)
                    WriteSpace(4)
                    If i = 1 Then
                        r_area = r_area1
                    Else
                        r_area = r_area2
                    End If
                    WriteZW("用牛顿迭代法计算，得a为：", False)
                    WriteZWL("", True)
                    WriteSpace(4)
                    n1 = Format(r_area, "###0.000")
                    WriteZW("a=" + n1, False)
                    WriteZWL("", True)
                    WriteSpace(4)
                    n1 = Format(r_area * 360, "###0.000")
                    WriteZWL("砼受压区圆心角=" + n1 + "(度)", True)
                    WriteSpace(5)
                    nTemp = Format(b_coef, "###0.00")
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\LAD_CESAI.BMP", 100.0, 100.0, True, False)
                    SetDefault()
                    WriteZW("b=" + nTemp, False)
                    WriteZWL("", True)
                    WriteSpace(4)
                    WriteZWL("再按（6）式计算配筋率p,有：", True)
                    WriteSpace(5)
                    n1 = Format(fc_p, "###0.00")
                    nTemp = Format(r_area, "###0.000")
                    nTemp1 = Format(fy_p, "###0.00")
                    WriteZW("p=" + n1 + "/(" + nTemp + "×" + nTemp1 + ")×", False)
                    WriteZW("{-" + nTemp + "×[1-sin(2×3.14159×" + nTemp + ")/(2×3.14159×" + nTemp + ")]}", False)
                    WriteZWL("", True)
                    WriteSpace(4)
                    WriteZWL("计算得p的值为：", True)
                    WriteSpace(5)
                    ' Formula (6) has a alone in the denominator where formula (4) has (3a −
                    ' 1.25).
                    nRatio = fc_p / (r_area * fy_p) * (-r_area * (1 - Math.Sin(2 * Pai * r_area) / (2 * Pai * r_area)))
                    n1 = Format(nRatio * 100, "###0.00")
                    SetDefault()
                    WriteZW("p=" + n1 + "%", False)
                    WriteZWL("", True)
                    WriteSpace(4)
                    WriteZWL("根据（7）式计算得As的值为：", True)
                    WriteSpace(5)
                    nAreal = nRatio * t1
                    n1 = Format(nRatio, "###0.000000")
                    nTemp = Format(t1, "###0.00")
                    nTemp1 = Format(nAreal, "###0.00")
                    WriteZW("As=" + n1 + "×" + nTemp + "=" + nTemp1 + "mm", False)
                    WriteUpNote("2")
                    WriteZWL("", True)
                    WriteSpace(4)
                End If

                ' Same 0.2% floor as in non-uniform mode; the floor is printed and nAreal is left
                ' unchanged.
                If nAreal < 0.002 * t1 Then
                    n1 = Format(t1, "###0.00")
                    nTemp = Format(0.002 * t1, "###0.00")
                    nTemp1 = Format(d_fc_p, "###0.00")
                    WriteZW("由于Asr<0.002×3.14159×" + nTemp1 + "×" + nTemp1 + "=" + "0.002×" + n1 + "=" + nTemp + "，故应按最小配筋率配筋，即：", False)
                    WriteZWL("", True)
                    WriteSpace(4)
                    WriteZW("As=" + nTemp + "mm", False)
                    WriteUpNote("2")
                    WriteZWL("", True)
                    WriteSpace(4)
                End If
            Next
        End If
        WriteZWL("", True)
        WriteSpace(4)

        ' Non-uniform mode prints the inner and outer areas separately. Uniform mode prints one
        ' area, taken from nAreaIn.
        If pan_r = 0 Then
            n1 = Format(nAreaIn, "###0")
            nTemp = Format(nAreaOut, "###0")
            WriteZW("基坑内侧(基坑面)钢筋面积为" + n1 + "mm", False)
            WriteUpNote("2")
            SetDefault()
            WriteZW(",基坑外侧(迎土面)钢筋面积为" + nTemp + "mm", False)
            WriteUpNote("2")
            SetDefault()
            WriteZWL("", True)
            WriteSpace(4)
            ' Bar count = Int(1 + area / one bar's area). With d_bar 25 one bar is ≈ 490.87 mm²,
            ' so 3000 mm² gives Int(7.11) = 7.
            n1 = Format(Int(1.0 + nAreaIn / (Pai * d_bar * d_bar / 4.0)), "###0")
            nTemp = Format(Int(1.0 + nAreaOut / (Pai * d_bar * d_bar / 4.0)), "###0")

            WriteZW("基坑内侧(基坑面)钢筋根数为" + n1 + ",基坑外侧(迎土面)钢筋根数为" + nTemp + ".", False)

        Else
            n1 = Format(nAreaIn, "###0")
            WriteZW("钢筋面积取正负弯矩截面配筋的最大值，为" + n1 + "mm", False)
            WriteUpNote("2")
            SetDefault()
            WriteZWL("", True)
            WriteSpace(4)
            n1 = Format(Int(1.0 + nAreaIn / (Pai * d_bar * d_bar / 4.0)), "###0")
            WriteZW("钢筋根数为" + n1 + ".", False)
        End If

        WriteZWL("", True)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("桩的抗剪按混凝土结构设计规范(GB 50010-2010)第6.3.15条计算", False)
        WriteZWL("", True)
        WriteSpace(4)
        ' Shear fields come after all the reinforcement fields. z5 enters as a bar diameter, z6
        ' divides the actual figure, and z7 is the required ratio. A z8 within 0.001 of z7 makes
        ' the text say the minimum ratio governs.
        Input(nFileNum, z5)
        Input(nFileNum, z6)
        Input(nFileNum, z7)
        Input(nFileNum, z8)
        n1 = Format(z7, "###0.000")
        If Math.Abs(z7 - z8) < 0.001 Then
            WriteZW("按最小配箍率配箍，所需配箍率为: " + n1, False)
        Else
            WriteZW("所需配箍率为: " + n1, False)
        End If
        ' z4 is the area of one leg and two legs give 2·z4. With z5 = 8, z4 ≈ 50.27, and z7 = 0.5
        ' gives a required spacing of 2 × 50.27 / 0.5 ≈ 201.1 mm.
        z4 = Pai * z5 * z5 / 4.0
        n1 = Format(2 * z4 / z7, "###0.0")
        WriteZW(",所需箍筋间距为: " + n1 + " mm", False)
        WriteZWL("", True)
        WriteSpace(4)
        n1 = Format(2 * z4 / z6, "###0.000")
        nTemp = Format(z4, "###0.0")
        nTemp1 = Format(z6, "###0.0")
        ' The actual figure 2·z4/z6 must exceed z7; with z6 = 150 it is ≈ 0.670, above 0.5. The
        ' test is strict, so equality reports that the shear reinforcement is not enough.
        If 2 * z4 / z6 > z7 Then

            WriteZW("实际配箍率为: 2×" + nTemp + "/" + nTemp1 + "=" + n1, False)
            WriteZWL("", True)
            WriteSpace(4)

            WriteZW("大于所需配箍率,抗剪配筋满足!", False)
        Else
            WriteZW("实际配箍率为: 2×" + nTemp + "/" + nTemp1 + "=" + n1, False)
            WriteZWL("", True)
            WriteSpace(4)

            WriteZW("小于所需配箍率,抗剪配筋不满足!", False)
        End If

        WriteZWL("", True)
        WriteZWL("", True)
        WriteSpace(4)

    End Sub

End Class
