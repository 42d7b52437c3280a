' Renders three scaffold check sections into the rich-text report `frmTestMyControl.MyRechTxt1`:
' the longitudinal horizontal bar, the transverse horizontal bar, and the disk-lock node shear
' check. Each method reads already-computed numbers one at a time from an open file number with
' `Input`, then lays them out as formula text with bitmaps loaded from `strPath`. The methods
' calculate nothing themselves; every printed result is a value read from the file. Because each
' method consumes a fixed count of fields, callers must invoke them in the order their sections
' were written to the file. `nMark_GuiFan`, the load coefficients and `gblnOpt` are shared state
' read or changed here.
Imports UniteText.ClsUniteText
Imports TXTextControl
Imports stdole
Imports System.Data.SQLite
Imports DevExpress.XtraEditors
Imports DevExpress
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class Jsj_PanKou_XuanT2021
    Inherits ClsBK

    ''' <summary>
    ''' Consumes one label field followed by a fixed sequence of numeric fields; adding, removing or
    ''' reordering an `Input` call shifts every later value and also misaligns any section read
    ''' after this one.
    ''' </summary>
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        ' These variables are reused slots rather than named quantities; each block reads into
        ' them again just before printing, so a value is only meaningful until the next `Input`
        ' overwrites it.
        Dim fvalue3, fvalue4, fvalue5, fvalue7, fvalue8 As Single
        Dim intValue1 As Integer

        Dim strString As String
        strString = ""
        ' Reads the leading label field so the numeric reads below start at the first load value.
        Input(nFileNum, strString)
        If 0 And strString <> "BigPole:" Then
            MsgBox("小横杆计算结果参数传输出错！")
            Exit Sub
        End If

        With frmTestMyControl.MyRechTxt1
            '纵向水平杆按照简支梁进行强度和挠度计算, 
            '按照水平杆上面的脚手板和活荷载作为均布荷载计算水平杆的最大弯矩和变形。 
            .InsertLineString("纵向水平杆按照简支梁进行强度和挠度计算，", False)
            WriteT3("1.荷载值计算", False)
            ' The first numeric field is the bar's self-weight; `fvalue3` is reused immediately
            ' for the next block.
            Input(nFileNum, fvalue3)
            WriteZW_U_D("纵向水平杆的自重标准值  ", False)
            WriteZWL_U_D("P&1&=" + Format(fvalue3, "###0.000") + "kN/m")
            ' Each line of the form "a×b=c" takes three fields: the two factors and then their
            ' product, exactly as the file holds them.
            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue8)
            .InsertString("脚手板的荷载标准值  ", False)
            WriteZWL_U_D("P&2&=" + Format(fvalue3, "###0.000") + "×" + Format(fvalue4, "###0.000") + "=" + Format(fvalue8, "###0.000") + "kN/m")
            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue8)
            WriteZWL_U_D("      活荷载标准值  Q=" + Format(fvalue3, "###0.000") + "×" + Format(fvalue4, "###0.000") + "=" + Format(fvalue8, "###0.000") + "kN/m")
            ' Four fields: the self-weight, the board load and the live load, followed by the
            ' combined design value shown after the equals sign.
            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue5)
            Input(nFileNum, fvalue8)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)
            ' Only the coefficients `gfDeadL_XiShu` and `gfLiveL_XiShu` come from globals; the
            ' formatted result `fvalue8` is still the file's value, so the printed expression and
            ' the result can only agree if the file writer used the same coefficients.
            .InsertString("=" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fvalue3, "###0.000") + "+(", False)
            .InsertString("" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fvalue4, "###0.000") + "+", False)
            .InsertString("" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(fvalue5, "###0.000"), False)
            ' This section halves the bracketed board-plus-live term; the transverse version below
            ' prints the sum without "/2". With "###0.000", a result of 1.5 prints as "1.500".
            .InsertLineString(")/2=" + Format(fvalue8, "###0.000") + "kN/m", False)
            WriteSpace(16)
            ' `strPath` is joined directly to "BMP\...", so it must end with a path separator; for
            ' example, "C:\App\" gives "C:\App\BMP\CAL_1_A.BMP".
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_A.BMP", 100, 100, True)
            SetDefault()
            WriteSpace(24)
            .InsertLineString("纵向水平杆计算简图", False)

            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            .InsertLineString("均布荷载最大弯矩计算公式如下:", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_1.BMP", 100, 100, True)
            SetDefault()
            ' Three fields: the load q, the span l, and the moment M printed as q×l²/8.
            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue8)
            .InsertString("    M=" + Format(fvalue3, "###0.000") + "×", False)
            .InsertString(Format(fvalue4, "###0.000"), False)
            ' The "2" inserted after the span is the exponent in q×l²/8, placed between the span
            ' text and "/8".
            WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" + Format(fvalue8, "###0.000") + "kN.m", False)

            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue8)
            ' When `nMark_GuiFan` is 0 or 2, the stress line shows the importance factor
            ' `gfImp_XiShu` (γ0) as a multiplier. For any other value it prints plain M/W. Either
            ' way the same three fields are consumed, so file alignment does not depend on this
            ' branch.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("    σ=γ&0&M/W = " + Format(gfImp_XiShu, "###0.000") + "×" + Format(fvalue3, "###0.000") + "×10#6#", False)
            Else
                WriteZW_U_D("    σ=M/W = " + Format(fvalue3, "###0.000") + "×10#6#", False)
            End If
            ' W is formatted with one decimal ("###0.0"), while the moment and stress use three.
            .InsertString("/" + Format(fvalue4, "###0.0"), False)
            .InsertString("=" + Format(fvalue8, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            ' The pass or fail verdict comes from the file as an integer, and only 1 counts as a
            ' pass. The limit `fSteelT_Strength` appears only in the message text and is not
            ' compared here.
            Input(nFileNum, intValue1)
            If intValue1 = 1 Then
                WriteW("纵向水平杆的计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向水平杆的计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求!", False, True, True)
                ' `gblnOpt` is only ever set to False in these methods, never back to True, so one
                ' failing check keeps it False for the whole report.
                gblnOpt = False
            End If
            .InsertLineString("", False)

            WriteT3("3.挠度计算", False)
            '  大横杆
            .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_2.BMP", 100, 100, True)
            SetDefault()
            ' Four fields for the unfactored load: self-weight, board load and live load, then the
            ' total, printed with the same "/2" grouping as the design load above.
            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue5)
            Input(nFileNum, fvalue8)
            .InsertString("荷载标准值", False)
            .InsertString(" q", False)
            .InsertString("=" + Format(fvalue3, "###0.000") + "+(", False)
            .InsertString("" + Format(fvalue4, "###0.000") + "+", False)
            .InsertString("" + Format(fvalue5, "###0.000"), False)
            .InsertLineString(")/2=" + Format(fvalue8, "###0.000") + "kN/m", False)

            ' Five fields in the order q, span, modulus coefficient, moment of inertia and
            ' deflection, matching the printed formula 5.0×q×l⁴/(384×E×10⁵×I).
            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue5)
            Input(nFileNum, fvalue7)
            Input(nFileNum, fvalue8)
            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=5.0×", False)
            .InsertString("" + Format(fvalue3, "###0.000") + "×", False)
            .InsertString("" + Format(fvalue4, "###0.0"), False)
            WriteUpNote("4", False)
            ' The modulus is printed with two decimals followed by "×10" and a raised "5", so the
            ' file is expected to hold E divided by 10⁵.
            .InsertString("/(384×" + Format(fvalue5, "###0.00") + "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" + Format(fvalue7, "###0.0") + ")", False)
            .InsertLineString("=" + Format(fvalue8, "###0.000") + "mm", False)

            ' The span is read again here for the limit message, followed by the integer verdict;
            ' 1 means the deflection is within span/150 and 10 mm.
            Input(nFileNum, fvalue3)
            Input(nFileNum, intValue1)
            If intValue1 = 1 Then
                WriteW("纵向水平杆的最大挠度小于" + Format(fvalue3, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向水平杆的最大挠度大于" + Format(fvalue3, "###0.0") + "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            ' Resets formatting once the verdict is written, so the next section starts with
            ' default text style.
            SetDefault()
        End With

    End Sub

    ''' <summary>
    ''' Mirrors the longitudinal routine field for field, but prints the combined design load
    ''' without the "/2" halving and without the parentheses. Its file block must therefore have the
    ''' same count and order of fields.
    ''' </summary>
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fvalue3, fvalue4, fvalue5, fvalue7, fvalue8 As Single
        Dim intValue1 As Integer

        Dim strString As String
        strString = ""
        Input(nFileNum, strString)
        If 0 And strString <> "SmallPole:" Then
            MsgBox("小横杆计算结果参数传输出错！")
            Exit Sub
        End If

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("横向水平杆按照简支梁进行强度和挠度计算，", False)

            .InsertLineString("按照水平杆上面的脚手板和活荷载作为均布荷载计算水平杆的最大弯矩和变形。", False)
            WriteT3("1.均布荷载值计算", False)
            ' The self-weight is read straight into `fvalue8` here, whereas the longitudinal
            ' routine reads it into `fvalue3`; only the printed value matters.
            Input(nFileNum, fvalue8)
            WriteZW_U_D("横向水平杆的自重标准值  ", False)
            WriteZWL_U_D("P&1&=" + Format(fvalue8, "###0.000") + "kN/m")
            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue8)
            WriteZW_U_D("脚手板的荷载标准值  ", False)
            WriteZWL_U_D("P&2&=" + Format(fvalue3, "###0.000") + "×" + Format(fvalue4, "###0.000") + "=" + Format(fvalue8, "###0.000") + "kN/m")
            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue8)
            WriteZWL_U_D("      活荷载标准值  Q=" + Format(fvalue3, "###0.000") + "×" + Format(fvalue4, "###0.000") + "=" + Format(fvalue8, "###0.000") + "kN/m")
            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue5)
            Input(nFileNum, fvalue8)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)
            ' No "/2" here, so the printed expression reads as dead×self + dead×board + live×live
            ' = q.
            .InsertString("=" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fvalue3, "###0.000") + "+", False)
            .InsertString("" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fvalue4, "###0.000") + "+", False)
            .InsertString("" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(fvalue5, "###0.000"), False)
            .InsertLineString("=" + Format(fvalue8, "###0.000") + "kN/m", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_A.BMP", 100, 100, True)
            SetDefault()
            WriteSpace(24)
            .InsertLineString("横向水平杆计算简图", False)

            WriteT3("2.抗弯强度计算", False)
            '  小横杆
            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_1.BMP", 100, 100, True)
            SetDefault()
            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue8)
            .InsertString("    M=" + Format(fvalue3, "###0.000") + "×", False)
            .InsertString(Format(fvalue4, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" + Format(fvalue8, "###0.000") + "kN.m", False)

            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue8)
            ' The same standard switch as the longitudinal bar: γ0 is shown only for
            ' `nMark_GuiFan` 0 or 2.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("    σ=γ&0&M/W = " + Format(gfImp_XiShu, "###0.000") + "×" + Format(fvalue3, "###0.000") + "×10#6#", False)
            Else
                WriteZW_U_D("    σ=M/W = " + Format(fvalue3, "###0.000") + "×10#6#", False)
            End If
            .InsertString("/" + Format(fvalue4, "###0.0"), False)
            .InsertString("=" + Format(fvalue8, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            Input(nFileNum, intValue1)
            If intValue1 = 1 Then
                WriteW("横向水平杆的计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("横向水平杆的计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_2.BMP", 100, 100, True)
            SetDefault()
            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue5)
            Input(nFileNum, fvalue8)
            .InsertString("荷载标准值", False)
            .InsertString(" q", False)
            ' The unfactored total is printed as a plain sum of the three components, consistent
            ' with the design load above.
            .InsertString("=" + Format(fvalue3, "###0.000") + "+", False)
            .InsertString("" + Format(fvalue4, "###0.000") + "+", False)
            .InsertString("" + Format(fvalue5, "###0.000"), False)
            .InsertLineString("=" + Format(fvalue8, "###0.000") + "kN/m", False)
            ' Same five-field deflection block as the longitudinal bar: q, span, modulus
            ' coefficient, inertia and result.
            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue5)
            Input(nFileNum, fvalue7)
            Input(nFileNum, fvalue8)
            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=5.0×", False)
            .InsertString("" + Format(fvalue3, "###0.000") + "×", False)
            .InsertString("" + Format(fvalue4, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(384×" + Format(fvalue5, "###0.00") + "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" + Format(fvalue7, "###0.0") + ")", False)
            .InsertLineString("=" + Format(fvalue8, "###0.000") + "mm", False)
            ' Span for the span/150 message, then the integer verdict, where only 1 passes.
            Input(nFileNum, fvalue3)
            Input(nFileNum, intValue1)
            If intValue1 = 1 Then
                WriteW("横向水平杆的最大挠度小于" + Format(fvalue3, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("横向水平杆的最大挠度大于" + Format(fvalue3, "###0.0") + "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            SetDefault()
        End With
    End Sub

    ''' <summary>
    ''' Prints the shear check for the connecting disk at a node. The heading and the two symbol
    ''' explanations are always written; γ0 and its explanation appear only for `nMark_GuiFan` 0 or
    ''' 2. The load blocks that follow read their fields from the file in a fixed order.
    ''' </summary>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fvalue3, fvalue4, fvalue5, fvalue8 As Single
        Dim intValue1 As Integer, intValue2 As Integer

        Dim strString As String
        strString = ""
        Input(nFileNum, strString)
        If 0 And strString <> "PanKou_Result:" Then
            MsgBox("盘扣节点计算结果参数传输出错！")
            Exit Sub
        End If

        With frmTestMyControl.MyRechTxt1
            ' Both branches state the same 40.0 kN capacity as fixed text; they differ only in
            ' whether γ0 appears in the inequality and in the symbol list.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                .InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算:", False)
                WriteSpace(32)
                WriteZWL_U_D("γ&0&F&R& ≤ Q&b&", True)
                .InsertString("其中  Q", False)
                WriteDownNote("b", False)
                .InsertLineString(" —— 连接盘抗剪承载力设计值,取40.0kN；", False)
                .InsertString("      F", False)
                WriteDownNote("R", False)
                .InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；", False)
                .InsertString("     γ", False)
                WriteDownNote("0", False)
                .InsertLineString(" —— 结构重要性系数；", False)
            Else
                .InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算:", False)
                WriteSpace(32)
                WriteZWL_U_D("F&R& ≤ Q&b&", True)
                .InsertString("其中  Q", False)
                WriteDownNote("b", False)
                .InsertLineString(" —— 连接盘抗剪承载力设计值,取40.0kN；", False)
                .InsertString("      F", False)
                WriteDownNote("R", False)
                .InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；", False)
            End If
            WriteT3("荷载值计算", False)

            ' Three fields: two factors and the bar's self-weight reaction in kN, printed as
            ' P1=a×b=c.
            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue8)
            .InsertString("横杆的自重标准值    ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertString("=" + Format(fvalue3, "###0.000") + "×", False)
            .InsertString("" + Format(fvalue4, "###0.000"), False)
            .InsertLineString("=" + Format(fvalue8, "###0.000") + "kN", False)

            ' Four fields: three factors and the board load, printed with a divisor taken from
            ' `intValue1 + 1` rather than from the file.
            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue5)
            Input(nFileNum, fvalue8)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" + Format(fvalue3, "###0.000") + "×", False)
            .InsertString("" + Format(fvalue4, "###0.000") + "×", False)
            .InsertString("" + Format(fvalue5, "###0.000") + "/", False)
            .InsertString("" + Format(intValue1 + 1, "###0"), False)
            .InsertLineString("=" + Format(fvalue8, "###0.000") + "kN", False)

            ' The live load block uses the same four-field layout and the same divisor expression
            ' as the board load above.
            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue5)
            Input(nFileNum, fvalue8)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" + Format(fvalue3, "###0.000") + "×", False)
            .InsertString("" + Format(fvalue4, "###0.000") + "×", False)
            .InsertString("" + Format(fvalue5, "###0.000") + "/", False)
            .InsertString("" + Format(intValue1 + 1, "###0"), False)
            .InsertLineString("=" + Format(fvalue8, "###0.000") + "kN", False)
            ' Four fields: the three component loads and the design reaction R. Both branches
            ' below print the same fields and differ only in the γ0 prefix and its parentheses.
            Input(nFileNum, fvalue3)
            Input(nFileNum, fvalue4)
            Input(nFileNum, fvalue5)
            Input(nFileNum, fvalue8)
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("      荷载的计算值  γ&0&R = " + Format(gfImp_XiShu, "###0.000") + "×(" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fvalue3, "###0.000"), False)
                .InsertString("+" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fvalue4, "###0.000") + "+", False)
                .InsertString("" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(fvalue5, "###0.000"), False)
                .InsertLineString(") = " + Format(fvalue8, "###0.000") + "kN", False)
            Else
                .InsertString("      荷载的计算值  R", False)
                .InsertString("=" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fvalue3, "###0.000") + "+", False)
                .InsertString("" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fvalue4, "###0.000") + "+", False)
                .InsertString("" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(fvalue5, "###0.000"), False)
                .InsertLineString("=" + Format(fvalue8, "###0.000") + "kN", False)
            End If

            ' A separate integer, `intValue2`, carries this verdict; as in the other checks, only
            ' 1 counts as a pass.
            Input(nFileNum, intValue2)
            If intValue2 = 1 Then
                WriteW("盘扣节点抗剪承载力的设计计算满足要求!", True, True, False)
            Else
                WriteW("盘扣节点抗剪承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            ' Restores default formatting after the closing blank line, leaving the control ready
            ' for the next section.
            SetDefault()
        End With
    End Sub
End Class
