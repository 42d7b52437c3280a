' Two routines read one section each of a calculation-result file and render it as formatted text
' in the rich text control frmTestMyControl.MyRechTxt1. WriteKouJian_FF prints the fastener
' slip-resistance check, and WriteLoad prints the dead, live and wind load derivations. Every
' printed result is read from the file rather than computed here, so each sequence of Input calls
' must match, value for value and type for type, the order in which the file was written. Skipping
' or reordering a read shifts every later value. WriteLoad also stores the dead and live totals
' and two difference values in members declared elsewhere, for later code to use.
Imports VB = Microsoft.VisualBasic
Partial Public Class Jsj_KouJianSH
    Inherits ClsBK
#Region "公共变量定义"
#End Region

#Region "输出计算书第三部分荷载"

#Region "输出计算书--扣件抗滑承载力验算"
    '输出计算书第二部分扣件抗滑承载力验算
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String) '扣件式钢管脚手架
        ' Prints the slip check for a fastener. PG, Q1, Fc and N0 are overwritten for each formula
        ' line, so each group of reads must come right before the lines that print it. N0 always
        ' holds the result that the file supplies for that line.
        Dim PG As Single
        Dim Q1 As Single
        Dim Fc As Single
        Dim N0 As Single
        Dim N1 As Integer

        ' CountX is read but never printed. The read still advances the file position, so the
        ' JGK_FLGT read that follows lines up with its own value.
        Dim CountX As String = ""
        Dim JGK_FLGT As Integer
        Input(nFileNum, CountX)
        Input(nFileNum, JGK_FLGT)
        With frmTestMyControl.MyRechTxt1

            .InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算(规范5.2.5):", False)

            ' The target expression is assembled from pieces: a run of spaces, the text "R ≤ R",
            ' then the "c" passed to WriteDownNote to finish the second symbol.
            Call WriteSpace(32, False)
            .InsertString("R ≤ R", False)
            Call WriteDownNote("c", False)

            .InsertLineString("", False)
            .InsertString("其中  R", False)
            Call WriteDownNote("c", False)
            .InsertLineString(" —— 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；", False)

            .InsertLineString("     R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
            Call WriteT3("1.荷载值计算", False)
            ' The first group has three values: two factors and their product. Format "###0.000"
            ' always gives at least one integer digit and three decimals, so 0.0384 prints as
            ' "0.038". The printed product is the stored N0, not a recomputed one.
            Input(nFileNum, PG)
            Input(nFileNum, Q1)
            Input(nFileNum, N0)
            .InsertString("横杆的自重标准值    ", False)
            .InsertString("P", False)
            Call WriteDownNote("1", False)
            .InsertString("=" & VB.Format(PG, "###0.000") & "×", False)
            .InsertString(VB.Format(Q1, "###0.000"), False)
            .InsertLineString("=" & VB.Format(N0, "###0.000") & "kN", False)

            ' The board and live-load groups each read four values in the order PG, Q1, Fc, N0.
            ' The result comes last, matching its position in the printed equation.
            Input(nFileNum, PG)
            Input(nFileNum, Q1)
            Input(nFileNum, Fc)
            Input(nFileNum, N0)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            Call WriteDownNote("2", False)
            .InsertString("=" & VB.Format(PG, "###0.000") & "×", False)
            .InsertString(VB.Format(Q1, "###0.000") & "×", False)
            .InsertString(VB.Format(Fc, "###0.000") & "/", False)
            ' The divisor uses format "###0", so it prints as a whole number with no decimals.
            .InsertString(VB.Format(JGK_FLGT + 1, "###0"), False)
            .InsertLineString("=" & VB.Format(N0, "###0.000") & "kN", False)

            Input(nFileNum, PG)
            Input(nFileNum, Q1)
            Input(nFileNum, Fc)
            Input(nFileNum, N0)
            .InsertString("      活荷载标准值  ", False)

            .InsertString("Q", False)
            .InsertString("=" & VB.Format(PG, "###0.000") & "×", False)
            .InsertString(VB.Format(Q1, "###0.000") & "×", False)
            .InsertString(VB.Format(Fc, "###0.000") & "/", False)
            .InsertString(VB.Format(JGK_FLGT + 1, "###0"), False)
            .InsertLineString("=" & VB.Format(N0, "###0.000") & "kN", False)

            ' The design value line prints fixed factors 1.2, 1.2 and 1.4 as text. For example,
            ' PG=0.100, Q1=0.200 and Fc=1.000 should show 0.12+0.24+1.4 = 1.760. The value after
            ' "=" is still the N0 read from the file.
            Input(nFileNum, PG)
            Input(nFileNum, Q1)
            Input(nFileNum, Fc)
            Input(nFileNum, N0)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("R", False)
            .InsertString("=1.2×" & VB.Format(PG, "###0.000") & "+", False)
            .InsertString("1.2×" & VB.Format(Q1, "###0.000") & "+", False)
            .InsertString("1.4×" & VB.Format(Fc, "###0.000"), False)
            .InsertLineString("=" & VB.Format(N0, "###0.000") & "kN", False)

            ' N1 selects the verdict. A value of 1 means a single fastener passes, and 2 means the
            ' double-fastener case is reported as passing.
            Input(nFileNum, N1)
            If N1 = 1 Then
                Call WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
            ElseIf N1 = 2 Then
                Call WriteW("单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
            Else
                Call WriteW("双扣件抗滑承载力的设计计算不满足要求,建议可以考虑调整立杆纵距或排距!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            ' SetDefault is called before the two closing note lines, so they are written after
            ' the verdict line's WriteW call.
            Call SetDefault(False)
            .InsertLineString("当直角扣件的拧紧力矩达40--65N.m时,试验表明:单扣件在12kN的荷载下会滑动,其抗滑承载力可取8.0kN；", False)
            .InsertLineString("双扣件在20kN的荷载下会滑动,其抗滑承载力可取12.0kN。", False)

        End With
    End Sub

#End Region

#Region "输出计算书--计算荷载"
    ''' <summary>
    ''' Prints the load section in a fixed order: dead-load components NG1 to NG4 and their total,
    ''' then the live load, optional wind pressure, axial force with and without wind, and optional
    ''' wind moment. Three integer flags are read from the file, one before each wind-dependent
    ''' block, and each one decides whether that block's values are present.
    ''' </summary>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String) '扣件式钢管脚手架
        Dim gkjb As Single
        Dim bu_pb As Single
        Dim PubEZ As Single
        Dim JB_CL As Single
        Dim La2 As Single
        Dim JGK_ZHLH As Integer
        Dim nLiGan As Integer
        Dim nXieHe As Integer
        Dim H As Integer = 0
        Dim strbkwd As String

        ' strbkwd is not printed. It is read so that the gkjb read that follows starts at the
        ' correct field.
        strbkwd = ""
        Input(nFileNum, strbkwd)

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", False)


            ' Reads the per-metre self-weight, its multiplier, an optional second product pair
            ' (PubEZ, JB_CL) and the NG1 result stored in La2.
            Input(nFileNum, gkjb)
            Input(nFileNum, bu_pb)
            Input(nFileNum, PubEZ)
            Input(nFileNum, JB_CL)
            Input(nFileNum, La2)

            .InsertString("(1)每米立杆承受的结构自重标准值(kN/m)；本例为" & VB.Format(gkjb, "###0.0000"), False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("N", False)
            Call WriteDownNote("G1", False)
            .InsertString(" = " & VB.Format(gkjb, "###0.000") & "×", False)
            .InsertString(VB.Format(bu_pb, "###0.000"), False)
            ' The second product is printed only when PubEZ exceeds 0.01. With PubEZ = 0 the line
            ' shows just "gkjb×bu_pb=La2", but the result is still the stored La2.
            If PubEZ > 0.01 Then
                .InsertString("+" & VB.Format(PubEZ, "###0.000") & "×", False)
                .InsertString(VB.Format(JB_CL, "###0.000"), False)
            End If
            .InsertString("=" & VB.Format(La2, "###0.000") & "kN", False)
            .InsertLineString("", False)


            Input(nFileNum, gkjb)
            Input(nFileNum, JGK_ZHLH)

            .InsertString("(2)脚手板的自重标准值(kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString(")；", False)
            ' JGK_ZHLH is reused here as the board type, 0 to 3. Any other value prints no
            ' description sentence, but the line break still follows.
            If JGK_ZHLH = 0 Then
                .InsertString("本例采用冲压钢脚手板，标准值为" & VB.Format(gkjb, "###0.00"), False)
            ElseIf JGK_ZHLH = 1 Then
                .InsertString("本例采用竹串片脚手板，标准值为" & VB.Format(gkjb, "###0.00"), False)
            ElseIf JGK_ZHLH = 2 Then
                .InsertString("本例采用木脚手板，标准值为" & VB.Format(gkjb, "###0.00"), False)
            ElseIf JGK_ZHLH = 3 Then
                .InsertString("本例采用竹笆片脚手板，标准值为" & VB.Format(gkjb, "###0.00"), False)
            End If
            .InsertLineString("", False)


            ' The NG2 factors are read in the order H, bu_pb, PubEZ, JB_CL, then JGK_ZHLH (now a
            ' halving flag), then the result La2.
            Input(nFileNum, H)
            Input(nFileNum, bu_pb)
            Input(nFileNum, PubEZ)
            Input(nFileNum, JB_CL)
            Input(nFileNum, JGK_ZHLH)
            Input(nFileNum, La2)
            Call WriteSpace(12, False)
            .InsertString("N", False)
            Call WriteDownNote("G2", False)
            .InsertString(" = " & VB.Format(gkjb, "###0.000") & "×", False)
            .InsertString(VB.Format(H, "###0") & "×", False)
            .InsertString(VB.Format(bu_pb, "###0.000") & "×(", False)
            .InsertString(VB.Format(PubEZ, "###0.000") & "+", False)
            .InsertString(VB.Format(JB_CL, "###0.000") & ")", False)
            ' When the flag is 1, "/2" is appended to the printed formula. For example,
            ' 0.350×10×1.500×(0.300+1.050)/2 is shown against the stored La2.
            If JGK_ZHLH = 1 Then
                .InsertString("/2", False)
            End If
            .InsertString("=" & VB.Format(La2, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' gkjb is overwritten with the railing and toe-board value. That value is printed in
            ' the sentence and again as the first factor of NG3.
            Input(nFileNum, gkjb)
            Input(nFileNum, JGK_ZHLH)

            .InsertString("(3)栏杆与挡脚手板自重标准值(kN/m)；", False)
            If JGK_ZHLH = 0 Then
                .InsertString("本例采用栏杆、冲压钢脚手板挡板，标准值为" & VB.Format(gkjb, "###0.00"), False)
            ElseIf JGK_ZHLH = 1 Then
                .InsertString("本例采用栏杆、竹串片脚手板挡板，标准值为" & VB.Format(gkjb, "###0.00"), False)
            ElseIf JGK_ZHLH = 2 Then
                .InsertString("本例采用栏杆、木脚手板标挡板，准值为" & VB.Format(gkjb, "###0.00"), False)
            ElseIf JGK_ZHLH = 3 Then
                .InsertString("本例采用栏杆、竹笆片脚手板挡板，标准值为" & VB.Format(gkjb, "###0.00"), False)
            End If
            .InsertLineString("", False)

            ' Here JGK_ZHLH receives an integer that is printed, without decimals, as the third
            ' factor of NG3.
            Input(nFileNum, JGK_ZHLH)
            Input(nFileNum, bu_pb)
            Input(nFileNum, La2)
            Call WriteSpace(12, False)
            .InsertString("N", False)
            Call WriteDownNote("G3", False)
            .InsertString(" = " & VB.Format(gkjb, "###0.000") & "×", False)
            .InsertString(VB.Format(bu_pb, "###0.000") & "×", False)
            .InsertString(VB.Format(JGK_ZHLH, "###0") & "", False)
            .InsertString("=" & VB.Format(La2, "###0.000") & "kN", False)
            .InsertLineString("", False)

            Input(nFileNum, gkjb)
            .InsertString("(4)吊挂的安全设施荷载，包括安全网(kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertString(VB.Format(gkjb, "###0.000"), False)
            .InsertLineString("", False)

            Input(nFileNum, bu_pb)
            Input(nFileNum, PubEZ)
            Input(nFileNum, La2)
            Call WriteSpace(12, False)
            .InsertString("N", False)
            Call WriteDownNote("G4", False)
            .InsertString(" = " & VB.Format(gkjb, "###0.000") & "×", False)
            .InsertString(VB.Format(bu_pb, "###0.000") & "×", False)
            .InsertString(VB.Format(PubEZ, "###0.000"), False)
            .InsertString("=" & VB.Format(La2, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' The NG total is read as a single stored value and is not summed from the four
            ' components above. It is saved in NGk for code outside this routine.
            Input(nFileNum, La2)
            .InsertString("经计算得到，静荷载标准值 N", False)
            Call WriteDownNote("G", False)
            .InsertString(" = N", False)
            Call WriteDownNote("G1", False)
            .InsertString("+N", False)
            Call WriteDownNote("G2", False)
            .InsertString("+N", False)
            Call WriteDownNote("G3", False)
            .InsertString("+N", False)
            Call WriteDownNote("G4", False)
            .InsertString(" = " & VB.Format(La2, "###0.000") & "kN。", False)
            .InsertLineString("", False)
            NGk = La2

            '******************************************************
            .InsertString("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", False)
            .InsertLineString("", False)

            ' The live-load line prints "/2" as fixed text, matching the half-share rule in the
            ' preceding sentence. The stored result is saved in NQk.
            Input(nFileNum, gkjb)
            Input(nFileNum, H)
            Input(nFileNum, bu_pb)
            Input(nFileNum, PubEZ)
            Input(nFileNum, La2)
            .InsertString("经计算得到，活荷载标准值 N", False)


            Call WriteDownNote("Q", False)
            .InsertString(" = " & VB.Format(gkjb, "###0.000") & "×", False)
            .InsertString(VB.Format(H, "###0") & "×", False)
            .InsertString(VB.Format(bu_pb, "###0.000") & "×", False)
            .InsertString(VB.Format(PubEZ, "###0.000") & "/2", False)
            .InsertString("=" & VB.Format(La2, "###0.000") & "kN", False)
            .InsertLineString("", False)
            NQk = La2


            Input(nFileNum, JGK_ZHLH)

            If JGK_ZHLH = 1 Then
                .InsertString("风荷载标准值应按照以下公式计算", False)
                .InsertLineString("", False)
                Call WriteSpace(4, False)
                ' strPath is joined directly to the relative path, so it must end with a path
                ' separator for the image file to be found.
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)
                Call SetDefault(False)

                ' The wind values are read in the order basic pressure, height factor, shape
                ' factor, then the resulting Wk, each printed as soon as it is read.
                Input(nFileNum, gkjb)
                .InsertString("其中  W", False)
                Call WriteDownNote("0", False)
                .InsertString(" —— 基本风压(kN/m", False)
                Call WriteUpNote("2", False)
                .InsertString(")，    W", False)
                Call WriteDownNote("0", False)
                .InsertString(" = " & VB.Format(gkjb, "###0.000"), False)
                .InsertLineString("", False)
                Input(nFileNum, bu_pb)
                .InsertString("      U", False)
                Call WriteDownNote("z", False)
                .InsertString(" —— 风荷载高度变化系数，U", False)
                Call WriteDownNote("z", False)
                .InsertString(" = " & VB.Format(bu_pb, "###0.000"), False)
                .InsertLineString("", False)
                Input(nFileNum, PubEZ)
                .InsertString("     U", False)
                Call WriteDownNote("s", False)
                .InsertString(" —— 风荷载体型系数：    U", False)
                Call WriteDownNote("s", False)
                .InsertString(" = " & VB.Format(PubEZ, "###0.000"), False)
                .InsertLineString("", False)
                Input(nFileNum, La2)
                .InsertString("经计算得到：W", False)
                Call WriteDownNote("k", False)
                .InsertString(" = " & VB.Format(gkjb, "###0.000") & "×", False)
                .InsertString(VB.Format(bu_pb, "###0.000") & "×", False)
                .InsertString(VB.Format(PubEZ, "###0.000"), False)
                .InsertString(" = " & VB.Format(La2, "###0.000") & "kN/m", False)
                Call WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)

            End If
            If JGK_ZHLH = 1 Then
                .InsertString("考虑风荷载时,立杆的轴向压力设计值计算公式", False)
                .InsertLineString("", False)
                .InsertString("    N = 1.2N", False)
                Call WriteDownNote("G", False)
                .InsertString(" + 0.9×1.4N", False)
                Call WriteDownNote("Q", False)
                .InsertLineString("", False)

                Input(nFileNum, nXieHe)
                Input(nFileNum, nLiGan)
                ' Values 0 or 1 select the plain bottom-bar case. The file then provides the dead
                ' term, live term and result, in that order.
                If nXieHe = 0 Or nXieHe = 1 Then    'N=1.2×G*L*Jb/2+0.9×1.4×L*Jb/2

                    Input(nFileNum, gkjb)
                    Input(nFileNum, bu_pb)
                    Input(nFileNum, La2)
                    .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
                    .InsertString("    N=1.2×", False)
                    .InsertString(VB.Format(gkjb, "###0.000") & "+0.9×1.4×", False)
                    .InsertString(VB.Format(bu_pb, "###0.000") & "=", False)
                    .InsertString(VB.Format(La2, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                    If nLiGan = 1 Or nLiGan = 2 Then

                        Input(nFileNum, gkjb)
                        Input(nFileNum, bu_pb)
                        Input(nFileNum, La2)

                        .InsertLineString("单双立杆交接位置的最大轴向压力：", False)
                        .InsertString("    N=1.2×", False)
                        .InsertString(VB.Format(gkjb, "###0.000") & "+0.9×1.4×", False)
                        .InsertString(VB.Format(bu_pb, "###0.000") & "=", False)
                        .InsertString(VB.Format(La2, "###0.000") & "kN", False)
                        .InsertLineString("", False)

                    End If

                ElseIf nXieHe = 2 Or nXieHe = 3 Then  'N=(1.2×G*L*Jb+0.9×1.4×L*Jb)/Jzu 

                    ' Values 2 or 3 select the staged-unloading case. This reads five values,
                    ' where H and PubEZ are the divisor and multiplier printed after the bracket.
                    Input(nFileNum, gkjb)
                    Input(nFileNum, bu_pb)
                    Input(nFileNum, H)
                    Input(nFileNum, PubEZ)
                    Input(nFileNum, La2)

                    .InsertLineString("考虑到分段卸荷作用，经过计算得到，底部立杆的最大轴向压力：", False)
                    .InsertString("    N=(1.2×", False)
                    .InsertString(VB.Format(gkjb, "###0.000") & "+0.9×1.4×", False)
                    .InsertString(VB.Format(bu_pb, "###0.000") & ")/", False)
                    .InsertString(VB.Format(H, "###0") & "×", False)
                    .InsertString(VB.Format(PubEZ, "###0.00") & "=", False)
                    .InsertString(VB.Format(La2, "###0.000") & "kN", False)
                    .InsertLineString("", False)

                End If
                ' Stores the unreduced wind combination minus the stored result, using 1.26 =
                ' 0.9×1.4. For example, 1.2×5.000+1.26×3.000 = 9.780. A stored 9.780 gives 0, and
                ' an unloaded 4.890 gives 4.890.
                ffW_Xiehe = CSng(1.2 * gkjb + 1.26 * bu_pb - La2)
            End If

            .InsertLineString("不考虑风荷载时,立杆的轴向压力设计值计算公式", False)

            .InsertString("    N = 1.2N", False)

            Call WriteDownNote("G", False)
            .InsertString(" + 1.4N", False)
            Call WriteDownNote("Q", False)
            .InsertLineString("", False)

            ' The no-wind section always runs and always reads its own pair of flags, whatever the
            ' wind flag was.
            Input(nFileNum, nXieHe)
            Input(nFileNum, nLiGan)

            If nXieHe = 0 Or nXieHe = 1 Then
                Input(nFileNum, gkjb)
                Input(nFileNum, bu_pb)
                Input(nFileNum, La2)

                .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
                .InsertString("    N=1.2×", False)
                .InsertString(VB.Format(gkjb, "###0.000") & "+1.4×", False)
                .InsertString(VB.Format(bu_pb, "###0.000") & "=", False)
                .InsertString(VB.Format(La2, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' As in the wind case, the junction values replace the bottom-bar values before
                ' ff_Xiehe is computed.
                If nLiGan = 1 Or nLiGan = 2 Then

                    Input(nFileNum, gkjb)
                    Input(nFileNum, bu_pb)
                    Input(nFileNum, La2)

                    .InsertLineString("单双立杆交接位置的最大轴向压力：", False)
                    .InsertString("    N=1.2×", False)
                    .InsertString(VB.Format(gkjb, "###0.000") & "+1.4×", False)
                    .InsertString(VB.Format(bu_pb, "###0.000") & "=", False)
                    .InsertString(VB.Format(La2, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                End If
            ElseIf nXieHe = 2 Or nXieHe = 3 Then

                Input(nFileNum, gkjb)
                Input(nFileNum, bu_pb)
                Input(nFileNum, H)
                Input(nFileNum, PubEZ)
                Input(nFileNum, La2)

                .InsertLineString("考虑到分段卸荷作用，经过计算得到，底部立杆的最大轴向压力：", False)
                .InsertString("    N=(1.2×", False)
                .InsertString(VB.Format(gkjb, "###0.000") & "+1.4×", False)
                .InsertString(VB.Format(bu_pb, "###0.000") & ")/", False)
                .InsertString(VB.Format(H, "###0") & "×", False)
                .InsertString(VB.Format(PubEZ, "###0.00") & "=", False)
                .InsertString(VB.Format(La2, "###0.000") & "kN", False)
                .InsertLineString("", False)

            End If
            ' Same difference, but with the 1.4 live factor. For example, 1.2×5.000+1.4×3.000 =
            ' 10.200. A stored result of 10.200 gives 0, and any reduction shows up as the
            ' positive remainder.
            ff_Xiehe = CSng(1.2 * gkjb + 1.4 * bu_pb - La2)

            Input(nFileNum, JGK_ZHLH)
            If JGK_ZHLH = 1 Then
                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                Call WriteDownNote("W", False)
                .InsertLineString("计算公式", False)

                .InsertString("    M", False)
                Call WriteDownNote("W", False)
                .InsertString(" = 0.9×1.4W", False)
                Call WriteDownNote("k", False)
                .InsertString("l", False)
                Call WriteDownNote("a", False)
                .InsertString("h", False)
                Call WriteUpNote("2", False)
                .InsertString("/10", False)
                .InsertLineString("", False)

                .InsertString("其中  W", False)
                Call WriteDownNote("k", False)
                .InsertString(" ——  风荷载标准值(kN/m", False)
                Call WriteUpNote("2", False)
                .InsertString(")；", False)
                .InsertLineString("", False)

                .InsertString("      l", False)
                Call WriteDownNote("a", False)
                .InsertString(" —— 立杆的纵距 (m)；", False)
                .InsertLineString("", False)

                .InsertString("      h —— 立杆的步距 (m)。", False)
                .InsertLineString("", False)


                ' The stored moment is read first, then Wk, the longitudinal spacing and the step.
                ' The trailing JB_CL reads are not printed and only advance the file position.
                Input(nFileNum, La2)
                Input(nFileNum, gkjb)
                Input(nFileNum, bu_pb)
                Input(nFileNum, PubEZ)
                Input(nFileNum, JB_CL)
                Input(nFileNum, JB_CL)

                .InsertLineString("经过计算得到风荷载产生的弯矩：", False)

                .InsertString("    M", False)
                Call WriteDownNote("w", False)
                .InsertString("=0.9×1.4×" & VB.Format(gkjb, "###0.000") & "×", False)
                .InsertString(VB.Format(bu_pb, "###0.000") & "×", False)
                .InsertString(VB.Format(PubEZ, "###0.000") & "×", False)
                ' PubEZ is printed twice to show the squared step. For example,
                ' 0.9×1.4×0.500×1.500×1.800×1.800/10 is about 0.306, shown against the stored La2.
                .InsertString(VB.Format(PubEZ, "###0.000") & "/10=", False)
                .InsertString(VB.Format(La2, "###0.000") & "kN.m", False)
                .InsertLineString("", False)

            End If
        End With
    End Sub
#End Region

#End Region

End Class
