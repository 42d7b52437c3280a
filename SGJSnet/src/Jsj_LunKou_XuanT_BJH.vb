' Turns results that were already computed and written to a sequential text file into report text
' for two checks of the support system: the transverse horizontal bar, and the shear capacity of
' the disc-lock connection disc. Each routine reads values with Input in a fixed order and prints
' them as formula lines, with bitmaps, into frmTestMyControl.MyRechTxt1. Neither routine computes
' any values itself. A failed check prints a failing verdict and clears the shared flag gblnOpt.
' The caller must position nFileNum at the matching section marker, and the two routines must be
' called in the order the producer wrote the sections.
Imports System.Math
Imports DevExpress.XtraEditors
Partial Public Class Jsj_LunKou_XuanT_BJ : Inherits ClsBK

#Region "支撑体系"
#Region "小横杆计算  0.1"
    ''' <summary>
    ''' Reports the transverse bar checked as a simply supported beam under uniform load: load
    ''' build-up, bending stress and deflection. Each Input must match the producer's write order,
    ''' because local variables such as PJBZ, PJLD, QJLD and WGL are reused for unrelated
    ''' quantities; reading one value too few or too many shifts every later figure.
    ''' </summary>
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim strS As String = ""
        Dim WGL As Single
        Dim PJBZ As Single
        Dim PJLD As Single
        Dim ff As Single
        Dim W As Single
        Dim hf_Select As Integer
        Dim QJBZ As Single
        Dim QJLD As Single
        Dim lMax As Single
        Dim EA As Single

        ' Consumes the section header string so that the next Input lands on the bar's
        ' self-weight.
        Input(nFileNum, strS)
        If False And strS <> "SmallPole:" Then
            MsgBox("小横杆计算结果参数传输出错！")
            Exit Sub
        End If

        ''''''''''''''''''编写计算书''''''''''''''''''''''''''''

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("横向水平杆按照简支梁进行强度和挠度计算，", False)
            .InsertLineString("按照水平杆上面的脚手板和活荷载作为均布荷载计算水平杆的最大弯矩和变形。", False)

            WriteT3("1.均布荷载值计算", False)

            Input(nFileNum, WGL)   '小横杆自重标准值

            WriteZW_U_D("横向水平杆的自重标准值  ", False)
            WriteZWL_U_D("P&1&=" & Format$(WGL, "###0.000") & "kN/m", True)
            ' Reads three values: the board weight, the multiplier, and their product. The product
            ' is printed as given, so a mismatch would show up in the report rather than be caught
            ' here.
            Input(nFileNum, PJBZ)   '脚手板自重标准值
            Input(nFileNum, PJLD)
            Input(nFileNum, ff)

            WriteZW_U_D("脚手板的荷载标准值  ", False)
            WriteZWL_U_D("P&2&=" & Format$(PJBZ, "###0.000") & "×" & Format$(PJLD, "###0.000") & "=" & Format$(ff, "###0.000") & "kN/m", True)
            Input(nFileNum, QJBZ)   '活荷载标准值
            Input(nFileNum, QJLD)
            Input(nFileNum, ff)

            WriteZWL_U_D("      活荷载标准值  Q=" & Format$(QJBZ, "###0.000") & "×" & Format$(QJLD, "###0.000") & "=" & Format$(ff, "###0.000") & "kN/m", True)

            ' Reads the factored-load operands again from the file. The earlier values are
            ' overwritten and not reused.
            Input(nFileNum, PJBZ)   '脚手板自重标准值
            Input(nFileNum, PJLD)
            Input(nFileNum, QJLD)
            Input(nFileNum, ff)

            ' The partial factors come from the shared gfDeadL_XiShu and gfLiveL_XiShu fields. ff
            ' is the total already computed by the producer.
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)
            .InsertString("=" & Format$(gfDeadL_XiShu, "###0.00") & "×" & Format$(PJBZ, "###0.000") & "+", False)
            .InsertString("" & Format$(gfDeadL_XiShu, "###0.00") & "×" & Format$(PJLD, "###0.000") & "+", False)
            .InsertString("" & Format$(gfLiveL_XiShu, "###0.00") & "×" & Format$(QJLD, "###0.000"), False)
            .InsertLineString("=" & Format$(ff, "###0.000") & "kN/m", False)

            '退两格
            WriteSpace(16)

            ' Bitmap paths are relative to strPath, so strPath must end with a path separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100.0, 100.0, True)

            '恢复默认的粗体复位
            SetDefault()

            '退三格
            WriteSpace(24)

            .InsertLineString("横向水平杆计算简图", False)

            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            .InsertLineString("计算公式如下:", False)

            WriteSpace(4)

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100.0, 100.0, True)

            '恢复默认的粗体复位
            SetDefault()

            ' Reads the moment inputs in this order: design load q, span l, and result M. For
            ' example, q=1.200 and l=1.000 print as M=1.200×1.000²/8=0.150kN.m.
            Input(nFileNum, QJLD)

            Input(nFileNum, lMax)

            Input(nFileNum, WGL)

            .InsertString("    M=" & Format$(QJLD, "###0.000") & "×", False)

            .InsertString(Format$(lMax, "###0.000"), False)

            WriteUpNote("2", False)

            .InsertString("/8", False)

            .InsertLineString("=" & Format$(WGL, "###0.000") & "kN.m", False)

            ' Reads the bending moment, the section modulus W and the stress. The 10⁶ factor in
            ' the text converts kN·m to N·mm.
            Input(nFileNum, QJLD)

            Input(nFileNum, W)

            Input(nFileNum, WGL)

            ' Under standard modes 0 and 2, the formula shows the importance factor gfImp_XiShu.
            ' Other modes omit it. In every mode the printed result is the value read from the
            ' file.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("    σ=γ&0&M/W = " & Format$(gfImp_XiShu, "###0.000") & "×" & Format$(QJLD, "###0.000") & "×10#6#", False)
            Else
                WriteZW_U_D("    σ=M/W = " & Format$(QJLD, "###0.000") & "×10#6#", False)
            End If
            .InsertString("/" & Format$(W, "###0.0"), False)

            .InsertString("=" & Format$(WGL, "###0.000") & "N/mm", False)

            WriteUpNote("2", False)

            .InsertLineString("", False)

            ' A flag of 1 means the stress passed against fSteelT_Strength. Any other value is
            ' treated as a failure.
            Input(nFileNum, hf_Select)

            If hf_Select = 1 Then

                WriteW("横向水平杆的计算强度小于" & Format$(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True)
            Else
                WriteW("横向水平杆的计算强度大于" & Format$(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                ' Clears the shared overall-result flag. Nothing here sets it back to True.
                gblnOpt = False
            End If

            .InsertLineString("", False)

            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)

            '退四格
            WriteSpace(4)

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100.0, 100.0, True)

            '恢复默认的粗体复位
            SetDefault()

            ' Reads the three unfactored load components and their sum, which are used for the
            ' deflection check.
            Input(nFileNum, PJBZ)

            Input(nFileNum, PJLD)

            Input(nFileNum, QJLD)

            Input(nFileNum, WGL)

            .InsertString("荷载标准值", False)

            .InsertString(" q", False)

            .InsertString("=" & Format$(PJBZ, "###0.000") & "+", False)

            .InsertString(Format$(PJLD, "###0.000") & "+", False)

            .InsertString(Format$(QJLD, "###0.000"), False)

            .InsertLineString("=" & Format$(WGL, "###0.000") & "kN/m", False)

            ' Reads q, the span, the modulus mantissa, the second moment EA, and the deflection
            ' result.
            Input(nFileNum, PJBZ)

            Input(nFileNum, PJLD)

            Input(nFileNum, QJLD)
            Input(nFileNum, EA)

            Input(nFileNum, WGL)


            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=5.0×", False)
            .InsertString(Format$(PJBZ, "###0.000") & "×", False)
            .InsertString(Format$(PJLD, "###0.0"), False)

            WriteUpNote("4", False)

            ' Prints the modulus as QJLD×10⁵, so the file is expected to hold the mantissa only.
            .InsertString("/(384×" & Format$(QJLD, "###0.00") & "×10", False)

            WriteUpNote("5", False)

            .InsertString("×" & Format$(EA, "###0.0") & ")", False)

            .InsertLineString("=" & Format$(WGL, "###0.000") & "mm", False)

            ' Reads the span again, here used as the limit printed as "/150 and 10mm", followed by
            ' the pass flag.
            Input(nFileNum, PJBZ)

            Input(nFileNum, hf_Select)

            If hf_Select = 1 Then
                WriteW("横向水平杆的最大挠度小于" & Format$(PJBZ, "###0.0") & "/150与10mm,满足要求!", True, True)
            Else
                WriteW("横向水平杆的最大挠度大于" & Format$(PJBZ, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            SetDefault()

        End With
    End Sub
#End Region

#Region "盘扣节点连接盘计算"
    ''' <summary>
    ''' Reports the connection-disc shear check γ0·F_R ≤ Q_b. The load R is summed from the bar's
    ''' self-weight, the board load and the live load, and is read from the same file after the
    ''' "PanKou_Result:" header.
    ''' </summary>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim ff As Single
        Dim ff1 As Single
        Dim ff2 As Single
        Dim ff3 As Single

        Dim strS As String = ""
        Dim hf_select As Integer
        Input(nFileNum, strS)
        If False And strS <> "PanKou_Result:" Then
            MsgBox("盘扣节点计算结果参数传输出错！")
            Exit Sub
        End If

        With frmTestMyControl.MyRechTxt1

            ' The formula block differs by standard. Modes 0 and 2 add γ0 to the formula and its
            ' definitions. Q_b appears as a fixed 25.0kN in both branches.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                .InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算:", False)
                WriteSpace(32)
                WriteZWL_U_D("γ&0&F&R& ≤ Q&b&", True)
                .InsertString("其中  Q", False)
                WriteDownNote("b")
                .InsertLineString(" —— 连接盘抗剪承载力设计值,取25.0kN；", False)
                .InsertString("      F", False)
                WriteDownNote("R")
                .InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；", False)
                .InsertString("     γ", False)
                WriteDownNote("0")
                .InsertLineString(" —— 结构重要性系数；", False)
            Else
                .InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算:", False)
                WriteSpace(32)
                WriteZWL_U_D("F&R& ≤ Q&b&", True)
                .InsertString("其中  Q", False)
                WriteDownNote("b")
                .InsertLineString(" —— 连接盘抗剪承载力设计值,取25.0kN；", False)
                .InsertString("      F", False)
                WriteDownNote("R")
                .InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；", False)
            End If
            WriteT3("荷载值计算")


            ' Reads the bar weight per metre, the length and the resulting point load P1.
            Input(nFileNum, ff)
            Input(nFileNum, ff1)
            Input(nFileNum, ff3)

            .InsertString("横杆的自重标准值    ")
            .InsertString("P")
            WriteDownNote("1")
            .InsertString("=" & Format$(ff, "###0.000") & "×")
            .InsertString(Format$(ff1, "###0.000"))
            .InsertLineString("=" & Format$(ff3, "###0.000") & "kN")
            ' Reads the board load per area and two dimensions, then the result. The "/2" in the
            ' text reflects that the producer halves the tributary product; for example,
            ' 0.350×1.200×1.500/2 = 0.315kN.
            Input(nFileNum, ff)
            Input(nFileNum, ff1)
            Input(nFileNum, ff2)
            Input(nFileNum, ff3)

            .InsertString("脚手板的荷载标准值  ")
            .InsertString("P")
            WriteDownNote("2")

            .InsertString("=" & Format$(ff, "###0.000") & "×")
            .InsertString(Format$(ff1, "###0.000") & "×")
            .InsertString(Format$(ff2, "###0.000") & "/2")
            .InsertLineString("=" & Format$(ff3, "###0.000") & "kN")

            Input(nFileNum, ff)
            Input(nFileNum, ff1)
            Input(nFileNum, ff2)
            Input(nFileNum, ff3)

            .InsertString("      活荷载标准值  ")
            .InsertString("Q")
            .InsertString("=" & Format$(ff, "###0.000") & "×")
            .InsertString(Format$(ff1, "###0.000") & "×")
            .InsertString(Format$(ff2, "###0.000") & "/2")
            .InsertLineString("=" & Format$(ff3, "###0.000") & "kN")


            ' Reads the dead, board and live components followed by the combined design force. The
            ' branch below only changes how the formula is displayed.
            Input(nFileNum, ff)
            Input(nFileNum, ff1)
            Input(nFileNum, ff2)
            Input(nFileNum, ff3)


            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("      荷载的计算值  γ&0&R = " & Format$(gfImp_XiShu, "###0.000") & "×" & "(" & Format$(gfDeadL_XiShu, "###0.00") & "×" & Format$(ff, "###0.000"))
                .InsertString("+" & Format$(gfDeadL_XiShu, "###0.00") & "×" & Format$(ff1, "###0.000") & "+")
                .InsertString("" & Format$(gfLiveL_XiShu, "###0.00") & "×" & Format$(ff2, "###0.000"))
                .InsertLineString(") = " & Format$(ff3, "###0.000") & "kN")
            Else
                .InsertString("      荷载的计算值  R")
                .InsertString("=" & Format$(gfDeadL_XiShu, "###0.00") & "×" & Format$(ff, "###0.000") & "+")
                .InsertString("" & Format$(gfDeadL_XiShu, "###0.00") & "×" & Format$(ff1, "###0.000") & "+")
                .InsertString("" & Format$(gfLiveL_XiShu, "###0.00") & "×" & Format$(ff2, "###0.000"))
                .InsertLineString("=" & Format$(ff3, "###0.000") & "kN")
            End If
            ' As in the bar check, any flag other than 1 prints the failing verdict and clears
            ' gblnOpt.
            Input(nFileNum, hf_select)
            If hf_select = 1 Then
                WriteW("盘扣节点抗剪承载力的设计计算满足要求!", True, True)
            Else
                WriteW("盘扣节点抗剪承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)

            SetDefault()

        End With
    End Sub
#End Region
#End Region


End Class
