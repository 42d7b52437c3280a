' Writes the longitudinal horizontal pole check into the rich-text report control
' frmTestMyControl.MyRechTxt1, in two variants. CalBigPole2 covers transverse poles resting on top
' and loading it with point loads. CalBigPole1 covers the pole on top carrying uniform load.
' Neither sub computes anything: each reads precomputed operands, results and pass flags from the
' open file nFileNum with Input, in a fixed order, and places them inside formula text and figures
' taken from the BMP folder under strPath. Every Input must match the order in which the file was
' written, so adding, dropping or moving one read shifts every later value. A failed check sets
' the shared gblnOpt to False, and the shared nMark_GuiFan and gf… coefficients only change what
' is printed.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.Columns
Imports SGJSnet.mdlPublic
Imports SGJSnet.mdlTable
Imports TXTextControl
Imports SGJSnet.mdlControl
Imports System.Data.SqlClient

Partial Public Class Jsj_KouJian
    Inherits ClsBK

#Region "计算大横杆"

    ''' <summary>
    ''' 计算大横杆---按照小横杆在上面，有附加钢管考虑荷载组合
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String)

        ' fP1, fP2, fV1, fE and fPcal are reused as scratch slots for each printed formula, so the
        ' meanings in the declaration comments hold only for their first read. After that, each
        ' slot holds whatever operand the next line of text needs.
        Dim sTitle As String = ""
        Dim fP1 As Single      'P1=gk1.L，gk1   小横杆的自重标准值(kN/m)        
        Dim fP2 As Single      'P2=gk2.lb/ （n+1）,gk2   脚手板的荷载标准值(kN/m2)      lb-横向间距（m）、n-小横杆距（0.4m）间距下根数
        Dim fPcal As Single    '荷载的计算值(kN)
        Dim fq1 As Single      '均布荷载的最大弯矩计算值(kN.m) 
        Dim fq2 As Single      '三跨连续梁的均布荷载作用下的最大挠度
        Dim fM As Single       '跨中最大弯矩计算值、
        Dim fv As Single       '三跨连续梁中挠度计算值
        Dim fV1 As Single      '自重均布荷载引起的最大挠度
        Dim fV2 As Single      '集中荷载标准值最不利分配引起的最大挠度
        Dim fV3 As Single      '大横杆自重作用下产生的挠度
        Dim fV4 As Single      '集中荷载最大弯矩计算值(kN.m)
        Dim fV5 As Single      '跨中最大弯矩计算值
        Dim fI As Single       '惯性矩
        Dim fE As Single       '弹性模量
        Dim n_pole As Integer  '大横杆根数
        Dim nMark As Integer   ' 1=符合规范要求
        Dim Jiaojiao As Integer   '大横杆在小横杆上面(nMark=1)，或者小横杆在大横杆上面(nMark=0)

        ' The title is consumed from the file but not printed by this sub.
        Input(nFileNum, sTitle)
        ' A Jiaojiao of 0 prints a two-line note and returns at once, reading nothing further.
        ' Values 1, 2 and 3 each select a figure set and coefficient in every Select Case Jiaojiao
        ' below. Any other value prints the text with no figure and no coefficient term from those
        ' blocks. Jiaojiao+1 is also shown as a divisor, so 2 prints "/3".
        Input(nFileNum, Jiaojiao)

        With frmTestMyControl.MyRechTxt1
            If Jiaojiao = 0 Then
                .InsertLineString("大横杆按照三跨连续梁进行强度和挠度计算，", False)
                .InsertLineString("但没有小横杆直接作用在大横杆的上面，无需计算。", False)
                Exit Sub
            End If

            .InsertString("大横杆按照三跨连续梁进行强度和挠度计算，", False)
            .InsertLineString("小横杆在大横杆的上面。", False)
            .InsertString("用小横杆支座的最大反力计算值，", False)
            .InsertLineString("在最不利荷载布置下计算大横杆的最大弯矩和变形。", False)

            WriteT3("1.荷载值计算", False)
            ' Each group of Inputs fills the operands and the result of the next printed line, and
            ' fPcal is shown exactly as read. "###0.000" keeps at least one integer digit and
            ' three decimals, so 0.0384 prints as 0.038.
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, fPcal)

            .InsertString("小横杆的自重标准值  ", False)      'P=g.L
            .InsertString("P", False)
            ' "P" followed by WriteDownNote("1") gives the subscripted symbol P1. WriteUpNote is
            ' used the same way for exponents further down.
            WriteDownNote("1", False)
            .InsertString("=" & Format(fP1, "###0.000") & "×", False)
            .InsertString(Format(fP2, "###0.000"), False)
            .InsertLineString("=" & Format(fPcal, "###0.000") & "kN", False)

            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, fV1)
            Input(nFileNum, fPcal)
            .InsertString("脚手板的荷载标准值  ", False)      'P2=g.lb.la/（n+1）
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(fP1, "###0.000") & "×", False)
            .InsertString(Format(fP2, "###0.000") & "×", False)
            .InsertString(Format(fV1, "###0.000") & "/", False)
            ' The divisor shown here is Jiaojiao+1, not a count read from the file.
            .InsertString(Format(Jiaojiao + 1, "###0"), False)
            .InsertLineString("=" & Format(fPcal, "###0.000") & "kN", False)

            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, fV1)
            Input(nFileNum, fPcal)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" & Format(fP1, "###0.000") & "×", False)
            .InsertString(Format(fP2, "###0.000") & "×", False)
            .InsertString(Format(fV1, "###0.000") & "/", False)
            .InsertString(Format(Jiaojiao + 1, "###0"), False)
            .InsertLineString("=" & Format(fPcal, "###0.000") & "kN", False)

            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, fV1)
            Input(nFileNum, fPcal)
            ' The printed formula is P=(γG·a+γG·b+γQ·c)/2, where gfDeadL_XiShu and gfLiveL_XiShu
            ' are shown with two decimals. For example, 1.20×0.038+1.20×0.115+1.40×0.525=0.9186,
            ' and half of that prints as 0.459.
            .InsertString("      荷载的计算值  ", False)           'P=(gk1.L+gk2.lb.la/(n+1))/2
            .InsertString("P", False)
            .InsertString("=(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fP1, "###0.000") & "+", False)
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fP2, "###0.000") & "+", False)
            .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fV1, "###0.000"), False)
            .InsertLineString(")/2=" & Format(fPcal, "###0.000") & "kN", False)

            WriteSpace(16, False)
            ' Case 1 uses the CAL_7 figures, while cases 2 and 3 use CAL_2 variants. A new case
            ' needs a branch in every Jiaojiao Select of this sub, or its figures and coefficients
            ' silently vanish.
            Select Case Jiaojiao
                Case 1
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_A.BMP", 100, 100, True, False)
                Case 2
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_A.BMP", 100, 100, True, False)
                Case 3
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_B.BMP", 100, 100, True, False)
            End Select

            ' SetDefault follows each figure or formula insert before plain text resumes.
            SetDefault(False)
            WriteSpace(24, False)
            .InsertLineString("大横杆计算简图", False)

            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为大横杆自重均布荷载与荷载的计算值最不利分配的弯矩和", False)
            .InsertLineString("均布荷载最大弯矩计算公式如下:", False)
            WriteSpace(16, False)
            WriteZWL_U_D("M&max& = 0.1ql#2#", True, False)
            SetDefault(False)
            .InsertLineString("集中荷载最大弯矩计算公式如下:", False)
            WriteSpace(16, False)
            Select Case Jiaojiao
                Case 1
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_5.BMP", 100, 100, True, False)
                Case 2
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_5.BMP", 100, 100, True, False)
                Case 3
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_7.BMP", 100, 100, True, False)
            End Select
            SetDefault(False)

            Input(nFileNum, fV1)
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, fPcal)

            ' The printed formula is M=0.1·γG·g·l²+k·P·l, with k equal to 0.175, 0.267 or 0.417
            ' for Jiaojiao 1, 2 or 3. fP1 is printed twice: once squared through WriteUpNote and
            ' once as the point-load lever. With g=0.038, l=1.5, P=0.459 and case 1, the terms are
            ' 0.0103+0.1205, which prints as 0.131.
            .InsertString("    M=0.1×(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fV1, "###0.000") & ")×", False)
            .InsertString(Format(fP1, "###0.000"), False)
            WriteUpNote("2", False)
            Select Case Jiaojiao
                Case 1
                    .InsertString("+0.175×" & Format(fP2, "###0.000") & "×", False)
                Case 2
                    .InsertString("+0.267×" & Format(fP2, "###0.000") & "×", False)
                Case 3
                    .InsertString("+0.417×" & Format(fP2, "###0.000") & "×", False)
            End Select
            .InsertString(Format(fP1, "###0.000"), False)

            .InsertLineString("=" & Format(fPcal, "###0.000") & "kN.m", False)

            Input(nFileNum, fM)
            Input(nFileNum, fI)
            Input(nFileNum, fPcal)
            ' nMark_GuiFan values 0, 2 and 3 prepend the factor γ0 (gfImp_XiShu), and other values
            ' show plain M/W. fM is in kN.m, so ×10⁶ turns it into N.mm, and fI fills the W
            ' position. For example, 0.131×10⁶/4490.0 is about 29.2 N/mm².
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then ''''如果是地铁规范
                WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(fM, "###0.000") & "×10#6#", False, False)
            Else
                WriteZW_U_D("    σ=M/W = " & Format(fM, "###0.000") & "×10#6#", False, False)
            End If

            .InsertString("/" & Format(fI, "###0.0"), False)
            .InsertString("=" & Format(fPcal, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            ' The verdict comes only from nMark. fSteelT_Strength is printed as the limit but is
            ' not compared here. A failure sets gblnOpt to False, and nothing in this file sets it
            ' back.
            Input(nFileNum, nMark)
            If nMark = 1 Then
                WriteW("大横杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("大横杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求。建议调整纵向间距！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            SetDefault(False)
            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为大横杆自重均布荷载与荷载的计算值最不利分配的挠度和", False)
            .InsertLineString("均布荷载最大挠度计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_4_2.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("集中荷载最大挠度计算公式如下:", False)
            WriteSpace(4, False)
            Select Case Jiaojiao
                Case 1
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_6.BMP", 100, 100, True, False)
                Case 2
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_6.BMP", 100, 100, True, False)
                Case 3
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_8.BMP", 100, 100, True, False)
            End Select
            SetDefault(False)

            ' The dead-load deflection prints as 0.677·a·l⁴/(100·b·10⁵·c). fP1 is the span, shown
            ' with two decimals and raised to the fourth. fP2 sits before ×10⁵ and fE is the last
            ' factor, so the variable names do not match the printed symbols.
            Input(nFileNum, fV1)
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, fE)
            Input(nFileNum, fPcal)

            .InsertLineString("大横杆自重均布荷载引起的最大挠度", False)
            .InsertString("    V", False)
            WriteDownNote("1", False)
            .InsertString("=0.677×" & Format(fV1, "###0.000") & "×", False)
            .InsertString(Format(fP1, "###0.00"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & Format(fP2, "###0.000") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fE, "###0.000") & ")", False)
            .InsertLineString("=" & Format(fPcal, "###0.000") & "mm", False)

            ' The point-load standard value is half the sum of the three parts read here. For
            ' example, 0.038, 0.115 and 0.525 give 0.339.
            Input(nFileNum, fV1)
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, fPcal)
            .InsertString("集中荷载标准值", False)
            .InsertString(" P", False)
            .InsertString("=(" & Format(fV1, "###0.000") & "+", False)
            .InsertString(Format(fP1, "###0.000") & "+", False)
            .InsertString(Format(fP2, "###0.000"), False)
            .InsertLineString(")/2=" & Format(fPcal, "###0.000") & "kN", False)

            Input(nFileNum, fV1)
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, fE)
            Input(nFileNum, fPcal)
            .InsertString("集中荷载标准值最不利分配引起的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("    V", False)
            WriteDownNote("2", False)
            ' The deflection coefficient is 1.146, 1.883 or 3.029 for Jiaojiao 1, 2 or 3, paired
            ' with the CAL_7_6, CAL_2_6 and CAL_2_8 figures. The span here is cubed (up note 3)
            ' rather than raised to the fourth, as in the uniform-load line.
            Select Case Jiaojiao
                Case 1
                    .InsertString("=1.146×" & Format(fV1, "###0.000") & "×", False)
                Case 2
                    .InsertString("=1.883×" & Format(fV1, "###0.000") & "×", False)
                Case 3
                    .InsertString("=3.029×" & Format(fV1, "###0.000") & "×", False)
            End Select
            .InsertString(Format(fP1, "###0.00"), False)
            WriteUpNote("3", False)
            .InsertString("/(100×" & Format(fP2, "###0.000") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fE, "###0.000") & ")", False)
            .InsertLineString("=" & Format(fPcal, "###0.000") & "mm", False)

            ' Three values are consumed, but only the third, the total V1+V2, is printed. The sum
            ' is read, not added here.
            Input(nFileNum, fV1)
            Input(nFileNum, fP1)
            Input(nFileNum, fPcal)
            .InsertLineString("最大挠度和", False)
            .InsertString("    V=V", False)
            WriteDownNote("1", False)
            .InsertString("+V", False)
            WriteDownNote("2", False)
            .InsertLineString("=" & Format(fPcal, "###0.000") & "mm", False)

            ' fV1 is the span printed before "/150". The text names both span/150 and 10mm as
            ' limits, while pass or fail comes from nMark alone.
            Input(nFileNum, fV1)
            Input(nFileNum, nMark)
            If nMark = 1 Then
                WriteW("大横杆的最大挠度小于" & Format(fV1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("大横杆的最大挠度大于" & Format(fV1, "###0.0") & "/150与10mm,不满足要求。建议调整纵向间距！", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
        End With

    End Sub

    ''' <summary>
    ''' 计算大横杆----SameMark=1---按照大横杆在小横杆上面，有附加钢管考虑荷载组合
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CalBigPole1(ByVal nFileNum As Integer, ByVal strPath As String)

        ' As in CalBigPole2, fP1, fP2, fV1, fV2 and fE are reused for each formula. In the final
        ' deflection line, fE carries a load and fV2 the last denominator factor, not a modulus.
        Dim sTitle As String = ""
        Dim fP1 As Single      'P1=gk1.L，gk1   小横杆的自重标准值(kN/m)        
        Dim fP2 As Single      'P2=gk2.lb/ （n+1）,gk2   脚手板的荷载标准值(kN/m2)      lb-横向间距（m）、n-小横杆距（0.4m）间距下根数
        Dim fPcal As Single    '荷载的计算值(kN)
        Dim fq1 As Single      '均布荷载的最大弯矩计算值(kN.m) 
        Dim fq2 As Single      '三跨连续梁的均布荷载作用下的最大挠度
        Dim fM As Single       '跨中最大弯矩计算值、
        Dim fv As Single       '三跨连续梁中挠度计算值
        Dim fV1 As Single      '自重均布荷载引起的最大挠度
        Dim fV2 As Single      '集中荷载标准值最不利分配引起的最大挠度
        Dim fV3 As Single      '大横杆自重作用下产生的挠度
        Dim fV4 As Single      '集中荷载最大弯矩计算值(kN.m)
        Dim fV5 As Single      '跨中最大弯矩计算值
        Dim fI As Single       '惯性矩
        Dim fE As Single       '弹性模量
        Dim nLine As Integer   '小横杆根数
        Dim n_pole As Integer  '大横杆根数
        Dim nMark As Integer   ' 1=符合规范要求

        Input(nFileNum, sTitle)
        ' There is no early exit here. nLine is read right after the title and only appears as
        ' nLine+1 in the per-length divisions, so nLine=2 shows "/3".
        Input(nFileNum, nLine)

        With frmTestMyControl.MyRechTxt1
            .InsertString("大横杆按照三跨连续梁进行强度和挠度计算，", False)
            .InsertLineString("大横杆在小横杆的上面。", False)
            .InsertLineString("按照大横杆上面的脚手板和活荷载作为均布荷载计算大横杆的最大弯矩和变形。", False)

            WriteT3("1.均布荷载值计算", False)
            ' The first value is the pole self-weight in kN/m, printed on its own with no
            ' operands.
            Input(nFileNum, fP2)

            .InsertString("大横杆的自重标准值  ", False)      'P=g.L
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertLineString("=" & Format(fP2, "###0.000") & "kN/m", False)

            Input(nFileNum, fP1)
            Input(nFileNum, fV1)
            Input(nFileNum, fP2)
            .InsertString("脚手板的荷载标准值  ", False)      'P2=g.lb.la/（n+1）
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(fP1, "###0.000") & "×", False)
            .InsertString(Format(fV1, "###0.000") & "/", False)
            .InsertString(Format(nLine + 1, "###0"), False)
            .InsertLineString("=" & Format(fP2, "###0.000") & "kN/m", False)

            Input(nFileNum, fP1)
            Input(nFileNum, fV1)
            Input(nFileNum, fP2)
            '       如果是铁道规范，且有动力荷载，则活荷载标准值为荷载组合中的
            If nMark_GuiFan = 2 And m_dynamicLoad > 0 Then
                WriteZWL_U_D("      活荷载标准值  Q=" & Format(fP1, "###0.000") & "×" _
                            & Format(fV1, "###0.000") & "/" _
                            & Format(nLine + 1, "###0") & "=" _
                            & Format(fP2, "###0.000") & "kN/m", True, False)

                WriteZWL_U_D("动力荷载为" & Format(m_dynamicLoad, "###0.00") & "kN/m#2#，动力系数为" & Format(m_dynamicCoeff, "###0.00") & "。", True, False)
            Else
                WriteZWL_U_D("      活荷载标准值  Q=" & Format(fP1, "###0.000") & "×" _
                            & Format(fV1, "###0.000") & "/" _
                            & Format(nLine + 1, "###0") & "=" _
                            & Format(fP2, "###0.000") & "kN/m", True, False)
            End If

            ' Five reads feed two lines: q1=γG·a+γG·b with fP2 as its result, and q2=γQ·fV2 with
            ' fq1 as its result. For example, 1.20×0.038+1.20×0.100 prints 0.166, and 1.40×0.750
            ' prints 1.050.
            Input(nFileNum, fP1)
            Input(nFileNum, fV1)
            Input(nFileNum, fV2)
            Input(nFileNum, fP2)
            Input(nFileNum, fq1)
            .InsertString("    静荷载的计算值  ", False)      'q=1.2gk1+1.4.gk2.lb/ （n+1）
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fP1, "###0.000") & "+", False)
            .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fV1, "###0.000"), False)
            .InsertLineString("=" & Format(fP2, "###0.000") & "kN/m", False)

            .InsertString("    活荷载的计算值  ", False)               'q=1.4.gk2.lb/ （n+1）
            .InsertString("q", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fV2, "###0.000"), False)
            .InsertLineString("=" & Format(fq1, "###0.000") & "kN/m", False)

            WriteSpace(16, False)
            ' There are two load-combination figures, one for the mid-span maximum and one for the
            ' support maximum, each followed by its caption.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_0.BMP", 100, 100, True, False)
            SetDefault(False)

            WriteSpace(22, False)
            .InsertLineString("大横杆计算荷载组合简图(跨中最大弯矩和跨中最大挠度)", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(22, False)
            .InsertLineString("大横杆计算荷载组合简图(支座最大弯矩)", False)

            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩", False)
            .InsertLineString("跨中最大弯矩计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_1.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("跨中最大弯矩为", False)

            ' The mid-span moment is (0.080·q1+0.101·q2)·l². With q1=0.166, q2=1.050 and l=1.5,
            ' this is 0.11933×2.25, which prints as 0.268.
            Input(nFileNum, fP1)
            Input(nFileNum, fV1)
            Input(nFileNum, fP2)
            Input(nFileNum, fPcal)
            .InsertString("    M", False)
            WriteDownNote("1", False)
            .InsertString("=(0.080×" & Format(fP1, "###0.000") & "+", False)
            .InsertString("0.101×" & Format(fV1, "###0.000") & ")×", False)
            .InsertString(Format(fP2, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertLineString("=" & Format(fPcal, "###0.000") & "kN.m", False)
            .InsertLineString("支座最大弯矩计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("支座最大弯矩为", False)

            ' The support moment is (0.10·q1+0.117·q2)·l², printed after a literal minus sign.
            ' With the same inputs, 0.13945×2.25 gives 0.314.
            Input(nFileNum, fP1)
            Input(nFileNum, fV1)
            Input(nFileNum, fP2)
            Input(nFileNum, fPcal)
            .InsertString("    M", False)
            WriteDownNote("2", False)
            .InsertString("=-(0.10×" & Format(fP1, "###0.000") & "+", False)
            .InsertString("0.117×" & Format(fV1, "###0.000") & ")×", False)
            .InsertString(Format(fP2, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertLineString("=" & Format(fPcal, "###0.000") & "kN.m", False)
            .InsertLineString("我们选择支座弯矩和跨中弯矩的最大值进行强度验算：", False)

            ' The larger of the two moments is not selected here: fP1 arrives already as the
            ' governing moment. fP2 is the W divisor printed with one decimal, and the same γ0
            ' switch on nMark_GuiFan applies as in CalBigPole2.
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, fPcal)
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then ''''如果是地铁规范
                WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(fP1, "###0.000") & "×10#6#", False, False)
            Else
                WriteZW_U_D("    σ=M/W = " & Format(fP1, "###0.000") & "×10#6#", False, False)
            End If

            .InsertString("/" & Format(fP2, "###0.0"), False)
            .InsertString("=" & Format(fPcal, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' The verdict and gblnOpt handling match the strength check in CalBigPole2.
            Input(nFileNum, nMark)
            If nMark = 1 Then
                WriteW("大横杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("大横杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求。建议调整纵向间距！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            SetDefault(False)
            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100, True, False)
            SetDefault(False)

            ' These are the unfactored values for deflection: q1=fP1+fV1 with fPcal as its result,
            ' and q2=fP2 printed alone.
            Input(nFileNum, fP1)
            Input(nFileNum, fV1)
            Input(nFileNum, fP2)
            Input(nFileNum, fPcal)
            .InsertString("静荷载标准值", False)
            .InsertString(" q", False)
            WriteDownNote("1", False)
            .InsertString("=" & Format(fP1, "###0.000") & "+", False)
            .InsertString(Format(fV1, "###0.000"), False)
            .InsertLineString("=" & Format(fPcal, "###0.000") & "kN/m", False)

            .InsertString("活荷载标准值", False)
            .InsertString(" q", False)
            WriteDownNote("2", False)
            .InsertLineString("=" & Format(fP2, "###0.000") & "kN/m", False)

            ' The printed formula is V=(0.677·q1+0.990·q2)·l⁴/(100·E·10⁵·I), with operands in read
            ' order fP1, fE, fV1, fP2, fV2. For example, q1=0.138, q2=0.750, l=1500.0, E=2.06 and
            ' I=107800.0 give 4.232e12/2.221e12, about 1.906 mm.
            Input(nFileNum, fP1)
            Input(nFileNum, fE)
            Input(nFileNum, fV1)
            Input(nFileNum, fP2)
            Input(nFileNum, fV2)
            Input(nFileNum, fPcal)
            .InsertLineString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=(0.677×", False)
            .InsertString(Format(fP1, "###0.000") & "+0.990×", False)
            .InsertString(Format(fE, "###0.000") & ")×", False)
            .InsertString(Format(fV1, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & Format(fP2, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fV2, "###0.0") & ")", False)
            .InsertLineString("=" & Format(fPcal, "###0.000") & "mm", False)

            ' fP1 is the span shown before "/150". nMark alone decides the verdict, and a failure
            ' sets gblnOpt to False.
            Input(nFileNum, fP1)
            Input(nFileNum, nMark)
            If nMark = 1 Then
                WriteW("大横杆的最大挠度小于" & Format(fP1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("大横杆的最大挠度大于" & Format(fP1, "###0.0") & "/150与10mm,不满足要求。建议调整纵向间距！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

        End With

    End Sub

#End Region

End Class
