' Builds the text of three kinds of steel calculation reports: rebar support (chair) checks, weld
' or fastener connection checks, and member strength and stability checks. Each report reads named
' inputs from Data, computes the checks, and writes headings, formula figures, substituted numbers
' and verdicts through the unqualified writing helpers and, in places, directly into
' frmTestMyControl.MyRechTxt1. WriteBook is the public entry point. It picks one private writer
' from the calling form's name, and from glngSign for connections, then adds a closing pass
' sentence while the shared global gblnOpt is still True. Every writer sets gblnOpt to False on
' each failed check, so one failure suppresses that closing sentence. The support writer also
' stores its intermediate results under the "计算结果" key and reads them back by field position while
' it writes.
Imports TXTextControl
Imports System.Math
Public Class clsSteelOutPut
    Inherits ClsBK
    ''' <summary>
    ''' One picture writer serves the whole report. It inserts the formula bitmaps through
    ''' Pow_InsertBmpFile and the special symbols through InsertLaDing, always at the current write
    ''' position, so the order of calls below is the order of the printed report.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' strBmpPath is set by WriteBook from its first argument, and every bitmap file name below is
    ''' appended to it. The private writers rely on WriteBook having run first; they are only
    ''' reached through it.
    ''' </summary>
    Dim strDataPath, strBmpPath As String
    Dim DJSGtem As Integer, strFileName As String, intFileNum As Integer, strPara As String
    Dim mclsForm As Object
    ''' <summary>
    ''' Inside this class PI means this constant, not the Math.PI brought in by Imports System.Math.
    ''' Because it stops at seven decimals, trigonometry at 90° is not exact: cos(90×PI/180) comes
    ''' out near 2.7e-8 instead of 0. The two-decimal Format calls in the weld checks round such
    ''' values to 0.00, which the near-zero tests there depend on.
    ''' </summary>
    Const PI = 3.1415926

    ''' <summary>
    ''' clsForm is late-bound, and only its Name is read. UCase makes the match case-insensitive, so
    ''' "frmSteelSupport" and "FRMSTEELSUPPORT" select the same writer. A name matching none of the
    ''' three cases writes nothing and leaves gblnOpt untouched.
    ''' </summary>
    Public Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal clsForm As Object)
        strBmpPath = strCFG_Path
        strDataPath = strWork_Path
        Select Case UCase(clsForm.Name)
            Case "FRMSTEELSUPPORT"  '钢筋支架计算书
                WriteSteelSupport()
                ' WriteBook never sets gblnOpt to True, and the writers only ever clear it. The
                ' caller has to reset it before each call; otherwise a failure left from an
                ' earlier report also hides the closing sentence here.
                If gblnOpt = True Then
                    WriteW("钢筋支架计算满足要求！", True, True, True)
                End If
            Case "FRMJOINERCALCU" '钢结构连接计算
                ' Only 21 (weld connection) and 22 (member connection) choose a writer. With any
                ' other glngSign no connection text is written, but the closing sentence below
                ' still appears when gblnOpt is True.
                If glngSign = 21 Then
                    WriteJoinerCalcu() '焊缝连接计算
                ElseIf glngSign = 22 Then
                    WriteJoinerCalcuG() '杆件连接计算
                End If
                If gblnOpt = True Then
                    WriteW("钢筋连接计算满足要求！", True, True, True)
                End If
            Case "FRMSTEELCALCU" '钢结构计算
                WriteSteelCalcu()
                If gblnOpt = True Then
                    WriteW("钢结构计算满足要求！", True, True, True)
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Works in two passes. The first pass reads the inputs in kN, m and cm units, computes the
    ''' beam and column checks, and saves thirteen results under "计算结果". The second pass rereads
    ''' most inputs and rescales them to mm-based units for printing, then writes the report and
    ''' pulls the saved results back by position. Qd1, Qd2, Nmax, Start and End0 are not recomputed,
    ''' so the printing code still uses their first-pass values.
    ''' </summary>
    Private Sub WriteSteelSupport()

        Dim A1 As Double
        Dim Table_Pho() As Double
        Dim D As Double, D0 As Double, D1 As Double, E As Double, P As Double, Fc As Double
        Dim T As Double, Q00 As Double, Maxlimit As Double
        Dim sngQa As Single, sngQb As Single, sngQ2 As Single, sngResult As Single
        Dim H As Double, Rc As Double, Rmin As Double, L1 As Double
        Dim M1 As Double, M2 As Double, Mmax As Double, Nmax As Double
        Dim Bend As Integer, Deflect As Integer, Velnum As Integer
        Dim Qd1 As Double, Qd2 As Double, q1N As Double
        Dim q1 As Double
        Dim Q2 As Double, Q3 As Double, Q2N As Double, Q3N As Double
        Dim Classa As String, Classb As String, Classc As String, Classd As String, strResult As String
        Dim T0 As Double, T1 As Double, Velmax As Double
        Dim W1 As Double
        Dim W2 As Double
        Dim Start As Double, End0 As Double, Sigma As Double, SigmaB As Double

        ' The first-pass units follow from the conversions below: D, H and L1 are metres, loads
        ' are kN/m², W1 and W2 are cm³, Rc is cm⁴, A1 is cm² and Rmin is cm. Changing the unit of
        ' any Data entry means changing the scale factors in both passes.
        D = Data.getdata(Data.FindValue("钢筋支架支架横梁间距", ""))
        q1 = Data.getdata(Data.FindValue("钢筋支架上层钢筋自重荷载标准值", ""))
        Q2 = Data.getdata(Data.FindValue("钢筋支架施工设备荷载标准值", ""))
        Q3 = Data.getdata(Data.FindValue("钢筋支架施工人员荷载标准值", ""))
        ' Only the value 0 selects the fastener wording. Any non-zero value, not just 1, is
        ' reported as a top support. Both connection types are checked the same way, by comparing
        ' Nmax with Q00.
        Velnum = Data.getdata(Data.FindValue("钢筋支架横梁与立柱节点类型", "")) '连接形式选项 0是扣件 1是顶托
        Q00 = Data.getdata(Data.FindValue("钢筋支架扣件顶托支撑力", ""))
        T = Data.getdata(Data.FindValue("钢筋支架荷载折减系数", ""))
        P = Data.getdata(Data.FindValue("钢筋支架钢材强度设计值", ""))
        Fc = Data.getdata(Data.FindValue("钢筋支架立柱钢材强度设计值", ""))
        Maxlimit = Data.getdata(Data.FindValue("钢筋支架立柱允许长细比", ""))
        W1 = Data.getdata(Data.FindValue("钢筋支架截面抵抗矩", ""))
        H = Data.getdata(Data.FindValue("钢筋支架立柱的高度", ""))
        Rc = Data.getdata(Data.FindValue("钢筋支架截面惯性矩", ""))
        L1 = Data.getdata(Data.FindValue("钢筋支架立柱的间距", ""))
        A1 = Data.getdata(Data.FindValue("钢筋支架支架立柱的截面积", ""))
        Rmin = Data.getdata(Data.FindValue("钢筋支架截面回转半径", ""))
        W2 = Data.getdata(Data.FindValue("钢筋支架立柱的截面抵抗矩", ""))
        ' E is scaled so that E × 1e8 in the deflection denominator equals 2.05×10⁵ N/mm² times Rc
        ' converted from cm⁴ to mm⁴ (×1e4). The second pass resets it to 2.05 so it prints as
        ' "2.05×10⁵".
        E = 20.5

        '轴心受压杆件稳定系数表
        Table_Pho = New Double() {1.0, 0.997, 0.995, 0.992, 0.989, 0.987, 0.984, 0.981, 0.979, 0.976,
            0.974, 0.971, 0.968, 0.966, 0.963, 0.96, 0.958, 0.955, 0.952, 0.949,
            0.947, 0.944, 0.941, 0.938, 0.936, 0.933, 0.93, 0.927, 0.924, 0.921,
            0.918, 0.915, 0.912, 0.909, 0.906, 0.903, 0.899, 0.896, 0.893, 0.889,
            0.886, 0.882, 0.879, 0.875, 0.872, 0.868, 0.864, 0.861, 0.858, 0.855,
            0.852, 0.849, 0.846, 0.843, 0.839, 0.836, 0.832, 0.829, 0.825, 0.822,
            0.818, 0.814, 0.81, 0.806, 0.802, 0.797, 0.793, 0.789, 0.784, 0.779,
            0.775, 0.77, 0.765, 0.76, 0.755, 0.75, 0.744, 0.739, 0.733, 0.728,
            0.722, 0.716, 0.71, 0.704, 0.698, 0.692, 0.686, 0.68, 0.673, 0.667,
            0.661, 0.654, 0.648, 0.641, 0.634, 0.626, 0.618, 0.611, 0.603, 0.595,
            0.588, 0.58, 0.573, 0.566, 0.558, 0.551, 0.544, 0.537, 0.53, 0.523,
            0.516, 0.509, 0.502, 0.496, 0.489, 0.483, 0.476, 0.47, 0.464, 0.458,
            0.452, 0.446, 0.44, 0.434, 0.428, 0.423, 0.417, 0.412, 0.406, 0.401,
            0.396, 0.391, 0.386, 0.381, 0.376, 0.371, 0.367, 0.362, 0.357, 0.353,
            0.349, 0.344, 0.34, 0.336, 0.332, 0.328, 0.324, 0.32, 0.316, 0.312,
            0.308, 0.305, 0.301, 0.298, 0.294, 0.291, 0.287, 0.284, 0.281, 0.277,
            0.274, 0.271, 0.268, 0.265, 0.262, 0.259, 0.256, 0.253, 0.251, 0.248,
            0.245, 0.243, 0.24, 0.237, 0.235, 0.232, 0.23, 0.227, 0.225, 0.223,
            0.22, 0.218, 0.216, 0.214, 0.211, 0.209, 0.207, 0.205, 0.203, 0.201,
            0.199, 0.197, 0.195, 0.193, 0.191, 0.189, 0.188, 0.186, 0.184, 0.182,
            0.18, 0.179, 0.177, 0.175, 0.174, 0.172, 0.171, 0.169, 0.167, 0.166,
            0.164, 0.163, 0.161, 0.16, 0.159, 0.157, 0.156, 0.154, 0.153, 0.152,
            0.15, 0.149, 0.148, 0.146, 0.145, 0.144, 0.143, 0.141, 0.14, 0.139,
            0.138, 0.137, 0.136, 0.135, 0.133, 0.132, 0.131, 0.13, 0.129, 0.128,
            0.127, 0.126, 0.125, 0.124, 0.123, 0.122, 0.121, 0.12, 0.119, 0.118,
            0.117}

        '荷载设计值(线荷载)
        Qd1 = 1.3 * T * q1 * D
        ' These are the design line loads on one beam: load per m² times the beam spacing D, times
        ' the reduction factor T and the partial factors 1.3 or 1.5. Example: T=0.9, q1=2, D=1.5
        ' gives Qd1=1.3×0.9×2×1.5=3.51 kN/m. With Q2=1 and Q3=2.5,
        ' Qd2=1.5×0.9×(2.5×1.5+1×1.5)=7.0875 kN/m.
        Qd2 = 1.5 * T * (Q3 * D + Q2 * D)

        '跨中弯矩和支座弯矩
        M1 = 0.08 * Qd1 * L1 ^ 2 + 0.101 * Qd2 * L1 ^ 2
        ' These are the three-span continuous beam coefficients: 0.08/0.101 at mid-span and
        ' 0.1/0.117 at the support, with M2 carrying a negative sign. Continuing the example with
        ' L1=1.2 (L1²=1.44): M1=(0.2808+0.7158)×1.44≈1.435 kN·m and M2=−(0.351+0.8292)×1.44≈−1.700
        ' kN·m.
        M2 = -0.1 * Qd1 * L1 ^ 2 - 0.117 * Qd2 * L1 ^ 2
        ' The moments are compared by magnitude, so the negative sign of M2 does not matter. With
        ' non-negative loads the support coefficients are the larger ones, so Mmax comes from M2,
        ' as in the example (1.700 > 1.435).
        If Abs(M2) > Abs(M1) Then
            Mmax = Abs(M2)
        Else
            Mmax = Abs(M1)
        End If
        ' Converts kN·m to N·mm (×1e6) and cm³ to mm³ (×1000) to get a stress in N/mm². Example:
        ' Mmax=1.700 kN·m and W1=5.08 cm³ give 1.700e6/5080≈334.6 N/mm², which exceeds P=215, so
        ' Bend becomes 0.
        SigmaB = Mmax * 1000000.0 / (W1 * 1000)
        ' Bend is 1 for pass and 0 for fail and is saved as field 12. A stress exactly equal to P
        ' passes, because only a strictly greater value fails.
        If SigmaB > P Then
            Bend = 0
        Else
            Bend = 1
        End If

        '最大挠度
        Velmax = (0.677 * (q1 * D + Q2 * D) * (L1 * 1000) ^ 4 + 0.99 * Q3 * D * (L1 * 1000) ^ 4) / (100 * E * Rc * 100000000.0)
        ' Velmax uses unfactored loads, with self-weight plus equipment on the 0.677 term and
        ' workers on the 0.99 term, and span in mm, so the result is in mm. Either limit can fail
        ' the check. L1×1000/150 is tighter than 10 mm up to L1=1.5 m; for example, L1=1.2 gives
        ' an 8 mm limit. Beyond 1.5 m the 10 mm cap governs.
        If Velmax > L1 * 1000 / 150 Or Velmax > 10 Then
            Deflect = 0
        Else
            Deflect = 1
        End If

        '最大支座力
        Nmax = 1.1 * Qd1 * L1 + 1.2 * Qd2 * L1

        '支架立杆的稳定性计算
        Start = H * 1000 / (Rmin * 10)
        ' Start is the column slenderness: height converted from m to mm divided by the radius of
        ' gyration converted from cm to mm. Example: H=1.2 and Rmin=1.58 give 1200/15.8≈75.95.
        ' Above 250 the table is not used, and φ is taken as 7320/λ²; for λ=300 that is
        ' 7320/90000≈0.0813.
        If Start > 250 Then
            End0 = 7320 / Start ^ 2
        Else
            ' Table_Pho has 251 entries, indices 0 to 250, so every Start up to 250 has an entry.
            ' Int truncates without interpolating: λ=75.95 reads index 75, which holds 0.75. A
            ' negative Start, from a negative H or Rmin, would give an index below zero.
            End0 = Table_Pho(Int(Start))
        End If
        ' Converts kN to N (×1000) and cm² to mm² (×100). Example: Nmax=14.839 kN, φ=0.75, A1=4.89
        ' cm² give 14839/(0.75×489)≈40.46 N/mm².
        Sigma = Nmax * 1000 / (End0 * A1 * 100)
        ' The saved fields are read back by position, 1 to 13, in this order: Qd1, Qd2, M1, M2,
        ' Mmax, SigmaB, Velmax, Nmax, Start, End0, Sigma, Bend, Deflect. Reordering, inserting or
        ' removing a field shifts every GetSubStr index below. Only Velmax, Nmax and Sigma are
        ' rounded here; the others go in at full precision.
        Data.SetValue("计算结果", Qd1 & "," & Qd2 & "," & M1 & "," & M2 & "," & Mmax & "," & SigmaB & "," & Format(Velmax, "####0.000") & "," & Format(Nmax, "####0.00") & "," & Start & "," & End0 & "," & Format(Sigma, "####0.000") & "," & Bend & "," & Deflect, "")

        ' The second pass starts here. Loads are turned into line loads by multiplying by D, and
        ' section values are rescaled for printing. The comparisons that follow mostly use the
        ' saved strings or first-pass variables, not these rescaled values.
        D = Data.getdata(Data.FindValue("钢筋支架支架横梁间距", ""))
        q1N = Data.getdata(Data.FindValue("钢筋支架上层钢筋自重荷载标准值", "")) * D
        Q2N = Data.getdata(Data.FindValue("钢筋支架施工设备荷载标准值", "")) * D
        Q3N = Data.getdata(Data.FindValue("钢筋支架施工人员荷载标准值", "")) * D
        P = Data.getdata(Data.FindValue("钢筋支架钢材强度设计值", ""))
        Fc = Data.getdata(Data.FindValue("钢筋支架立柱钢材强度设计值", "")) 'mm2
        ' W1 is now in mm³ and Rc in mm⁴. The printed stress line divides by this W1 directly, and
        ' the "cm³" and "cm⁴" lines divide it back by 1000 and 10000.
        W1 = Data.getdata(Data.FindValue("钢筋支架截面抵抗矩", "")) * 1000 '横梁用 mm3
        H = Data.getdata(Data.FindValue("钢筋支架立柱的高度", ""))
        E = 2.05
        Rc = Data.getdata(Data.FindValue("钢筋支架截面惯性矩", "")) * 10000 '横梁用 mm4
        ' L1 is now in mm. Every printed span is divided by 1000 to show metres, except the
        ' deflection lines, which print the mm value together with the "/150" limit.
        L1 = Data.getdata(Data.FindValue("钢筋支架立柱的间距", "")) * 1000
        A1 = Data.getdata(Data.FindValue("钢筋支架支架立柱的截面积", ""))
        Rmin = Data.getdata(Data.FindValue("钢筋支架截面回转半径", "")) 'cm
        W2 = Data.getdata(Data.FindValue("钢筋支架立柱的截面抵抗矩", "")) '立柱用 cm3
        D0 = Data.getdata(Data.FindValue("钢筋支架钢管直径", ""))
        T0 = Data.getdata(Data.FindValue("钢筋支架钢管壁厚", ""))
        ' Classa and Classc pick the printed description at the section-type branches below. "钢管"
        ' prints diameter by wall thickness, "钢筋" prints the Classb/Classd value as a bar
        ' diameter, and any other text prints Classb/Classd as the section designation.
        Classa = Data.getdata(Data.FindValue("钢筋支架截面特征s", ""))
        Classb = Data.getdata(Data.FindValue("钢筋支架工字钢型号s", ""))
        D1 = Data.getdata(Data.FindValue("钢筋支架立柱钢管直径", ""))
        T1 = Data.getdata(Data.FindValue("钢筋支架立柱钢管壁厚", ""))
        Classc = Data.getdata(Data.FindValue("钢筋支架立柱截面特征s", ""))
        Classd = Data.getdata(Data.FindValue("钢筋支架立柱工字钢型号s", ""))
        strResult = Data.getdata(Data.FindValue("计算结果", ""))
        '*************************************************************
        'word输出
        '*************************************************************

        WriteT1("钢筋支架计算书", False)
        SetHead_2(False)
        WriteZWL("依据规范:", True, False)
        SetDefault(False)
        WriteZWL("《钢结构设计标准》GB50017-2017", True, False)
        WriteZWL("《建筑结构荷载规范》GB50009-2012", True, False)
        WriteZWL("《建筑结构可靠性设计统一标准》GB50068-2018", True, False)

        WriteT2("一、参数信息：", False)
        WriteSpaceEx(4, False)
        WriteZW_U_D("钢筋支架（马凳）应用于高层建筑中的大体积混凝土基础底板或者一些大型设备基础和高厚混凝土板等的上下层钢筋之间。", False, False)
        WriteZW_U_D("钢筋支架采用钢筋焊接制的支架来支承上层钢筋的重量，控制钢筋的标高和上部操作平台的全部施工荷载。", False, False)
        WriteZW_U_D("型钢支架一般按排布置，立柱和上层焊接成一体。对水平杆进行强度和刚度验算，对立柱进行强度和稳定性验算。", False, False)
        WriteZW_U_D("作用的荷载包括自重和施工荷载。钢筋支架所承受的荷载包括上层钢筋的自重、施工人员及施工设备荷载。", False, False)
        WriteZWL_U_D("钢筋支架的材料根据上下层钢筋间距的大小以及荷载的大小来确定，可采用钢筋或者型钢。", True, False)
        ' Figures are located by file name appended to the configuration path. A missing file is
        ' handled inside Pow_InsertBmpFile, not here.
        PowerBmp.Pow_InsertBmpFile(strBmpPath + "14.0.1.bmp", 100, 100, True, False)
        WriteZWL_U_D("计算参数：", True, False)
        ' Text wrapped in #…# or &…& is passed to the _U_D writers. Elsewhere in this class the
        ' same exponents and indices are produced with explicit WriteUpNote and WriteDownNote
        ' calls, so kN/m#2# corresponds to an up-note "2" after "kN/m".
        WriteZWL_U_D("上层钢筋的自重荷载标准值为 " & Format(q1, "####0.00") & "kN/m#2#；", True, False)
        WriteZWL_U_D("施工设备荷载标准值为 " & Format(Q2, "####0.00") & "kN/m#2#；", True, False)
        WriteZWL_U_D("施工人员荷载标准值为" & Format(Q3, "####0.00") & "kN/m#2#；", True, False)
        WriteZWL_U_D("荷载折减系数为" & Format(T, "####0.00") & "；", True, False)
        WriteZWL_U_D("钢筋支架横梁间距为" & Format(D, "####0.00") & "m。", True, False)
        WriteZWL_U_D("转成单榀钢筋支架上线荷载", True, False)
        WriteZWL_U_D("上层钢筋的自重线荷载标准值为 " & Format(q1, "####0.00") & "×" & Format(D, "####0.00") & "=" & Format(q1N, "####0.000") & "kN/m；", True, False)
        WriteZWL_U_D("施工设备线荷载标准值为 " & Format(Q2, "####0.00") & "×" & Format(D, "####0.00") & "=" & Format(Q2N, "####0.000") & "kN/m；", True, False)
        WriteZWL_U_D("施工人员线荷载标准值为 " & Format(Q3, "####0.00") & "×" & Format(D, "####0.00") & "=" & Format(Q3N, "####0.000") & "kN/m。", True, False)
        If Classa = "钢管" Then
            WriteZWL_U_D("横梁采用φ" & D0 & "mm×" & T0 & "mm钢管", True, False)
        ElseIf Classa = "钢筋" Then
            WriteZWL_U_D("横梁采用φ" & Classb & "mm钢筋", True, False)
        Else
            WriteZWL_U_D("横梁采用" & Classb, True, False)
        End If
        WriteZWL_U_D("横梁的截面抵抗矩 W=" & W1 / 1000 & "cm#3#", True, False)
        WriteZWL_U_D("横梁的截面惯性矩 I=" & Rc / 10000 & "cm#4#", True, False)
        WriteZWL_U_D("横梁钢材强度设计值 f=" & P & "N/mm#2#", True, False)
        WriteZWL_U_D("横梁钢材的弹性模量 E=" & E & "×10#5# N/mm#2#", True, False)
        If Classc = "钢管" Then
            WriteZWL_U_D("立柱采用φ" & D1 & "mm×" & T1 & "mm钢管", True, False)
        ElseIf Classc = "钢筋" Then
            WriteZWL_U_D("立柱采用φ" & Classd & "mm钢筋", True, False)
        Else
            WriteZWL_U_D("立柱采用" & Classd, True, False)
        End If
        WriteZWL_U_D("立柱的高度 h=" & H & "m", True, False)
        WriteZWL_U_D("立柱的间距 l=" & L1 / 1000 & "m", True, False)
        WriteZWL_U_D("立柱钢材强度设计值 f=" & Fc & "N/mm#2#", True, False)
        WriteZWL_U_D("立柱的截面抵抗矩   W=" & W2 & "cm#3#", True, False)
        WriteZWL_U_D("立柱的截面积      A=" & A1 & "cm#2#", True, False)
        WriteZWL_U_D("立柱的截面回转半径 i=" & Rmin & "cm", True, False)
        ' Repeats the first-pass choice: 0 uses the fastener wording and anything else the
        ' top-support wording. The same split appears again in section four.
        If Velnum = 0 Then
            WriteZWL_U_D("横梁与立柱采用扣件连接，扣件抗滑力为 N&0& = " & Format(Q00, "####0.00") & "kN.", True, False)
        Else
            WriteZWL_U_D("横梁与立柱采用顶托支撑，顶托支撑力为 N&0& = " & Format(Q00, "####0.00") & "kN.", True, False)
        End If
        InsertLineStringEx("", False)
        WriteT2("二、支架横梁的计算", False)
        WriteZWL_U_D("支架横梁按照三跨连续梁进行强度和挠度计算，支架横梁在小横杆的上面。", True, False)
        WriteZWL_U_D("按照支架横梁上面的脚手板和活荷载作为均布荷载计算支架横梁的最大弯矩和变形。", True, False)
        WriteT3("1.均布荷载值计算", False)
        ' GetSubStr returns text that is converted into a Single here. Field 1 is Qd1 and field 2
        ' is Qd2, both stored in the first pass.
        sngResult = GetSubStr(strResult, 1, ",")
        sngQ2 = GetSubStr(strResult, 2, ",")
        ' The printed expression uses q1N, which already includes D, so 1.3×T×q1N on the page
        ' equals the saved Qd1 and the written formula and result agree.
        WriteZWL_U_D("    静荷载的计算值 q&1& = 1.3×" & Format(T, "###0.00") & "×" & Format(q1N, "###0.000") & "=" & Format(sngResult, "###0.000") & "kN/m", True, False)
        WriteZWL_U_D("    活荷载的计算值 q&2& = 1.5×" & Format(T, "###0.00") & "×(" & Format(Q3N, "###0.000") & "+" & Format(Q2N, "###0.000") & ")=" & Format(sngQ2, "###0.000") & "kN/m", True, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath + "\14.0.2.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(16, False)
        WriteZWL_U_D("支架横梁计算荷载组合简图(跨中最大弯矩和跨中最大挠度)", True, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath + "\14.0.3.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(16, False)
        WriteZWL_U_D("支架横梁计算荷载组合简图(支座最大弯矩)", True, False)
        WriteT3("2.强度计算", False)
        WriteZWL_U_D("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩", True, False)
        WriteZWL_U_D("跨中最大弯矩计算公式如下:", True, False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath + "\14.0.4.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteZWL_U_D("跨中最大弯矩为", True, False)
        sngQa = GetSubStr(strResult, 1, ",")
        sngQb = GetSubStr(strResult, 2, ",")
        sngResult = GetSubStr(strResult, 3, ",")
        ' The mid-span line takes its loads from fields 1 and 2 and its result from field 3 (M1).
        ' Only L1 comes from the second pass, divided back to metres.
        WriteZWL_U_D("M&1&=(0.080×" & Format(sngQa, "###0.000") & "+0.101×" & Format(sngQb, "###0.000") & ")×" & Format(L1 / 1000, "###0.00") & "#2# = " & Format(sngResult, "###0.000") & "kN.m", True, False)
        WriteZWL_U_D("支座最大弯矩计算公式如下:", True, False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath + "\14.0.5.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteZWL_U_D("支座最大弯矩为", True, False)
        sngResult = GetSubStr(strResult, 4, ",")
        WriteZWL_U_D("M&2&=-(0.10×" & Format(sngQa, "###0.000") & "+0.117×" & Format(sngQb, "###0.000") & ")×" & Format(L1 / 1000, "###0.00") & "#2# = " & Format(sngResult, "###0.000") & "kN.m", True, False)
        WriteZWL_U_D("选择支座弯矩和跨中弯矩的最大值进行强度验算：", True, False)
        ' Field 5 is Mmax and field 6 is SigmaB. W1 here is the mm³ value, so the printed line
        ' reads Mmax×10⁶/W1 with consistent units.
        sngQa = GetSubStr(strResult, 5, ",")
        sngResult = GetSubStr(strResult, 6, ",")
        WriteZWL_U_D("σ=" & Format(sngQa, "###0.000") & "×10#6#/" & Format(W1, "###0.0") & "=" & Format(sngResult, "###0.000") & "N/mm#2#", True, False)
        ' Bend is reused to hold saved field 12. Every pass path in this class calls WriteW with
        ' (True, True, False), and every failure path calls it with (False, True, True) and also
        ' sets gblnOpt to False.
        Bend = GetSubStr(strResult, 12, ",")
        If Bend = 1 Then
            WriteW("支架横梁的计算强度小于" & P & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("支架横梁的计算强度大于" & P & "N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)

        WriteT3("3.挠度计算", False)
        ' Rereads the same saved record. Nothing has written to "计算结果" since the first pass, so
        ' the field positions are unchanged.
        strResult = Data.getdata(Data.FindValue("计算结果", ""))
        WriteZWL_U_D("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", True, False)
        WriteZWL_U_D("计算公式如下:", True, False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath + "\14.0.6.BMP", 100, 100, True, False)
        SetDefault(False)
        ' The static load printed here is q1N+Q2N, matching the 0.677 term of the first-pass
        ' formula, and the live load is Q3N, matching the 0.99 term. The printed denominator uses
        ' the mm-based E and Rc.
        WriteZWL_U_D("静荷载标准值 q&1&=" & Format(q1N, "###0.000") & "+" & Format(Q2N, "###0.000") & "=" & Format(q1N + Q2N, "###0.000") & "kN/m", True, False)
        WriteZWL_U_D("活荷载标准值 q&2&=" & Format(Q3N, "###0.000") & "kN/m", True, False)
        sngResult = GetSubStr(strResult, 7, ",")
        WriteZWL_U_D("三跨连续梁均布荷载作用下的最大挠度", True, False)
        WriteZW_U_D("V=(0.677×" & Format(q1N + Q2N, "###0.000") & "+0.990×" & Format(Q3N, "###0.000") & ")×" & Format(L1, "###0.0") & "#4#/(100×", False, False)
        WriteZWL_U_D(Format(E, "###0.00") & "×10#5#×" & Format(Rc, "###0.0") & ")", True, False)
        WriteZWL_U_D(" =" & Format(sngResult, "###0.000") & "mm", True, False)
        ' Bend is reused again, now for field 13, the deflection flag. The verdict therefore comes
        ' from the first-pass comparison, not from anything computed in this pass.
        Bend = GetSubStr(strResult, 13, ",")
        If Bend = 1 Then
            WriteW("支架横梁的最大挠度小于" & Format(L1, "###0.0") & "/150与10mm，满足要求", True, True, False)
        Else
            WriteW("支架横梁的最大挠度大于" & Format(L1, "###0.0") & "/150与10mm，不满足要求", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        WriteT2("三、支架立柱的计算", False)
        WriteZWL_U_D("支架立柱的截面积：A=" & A1 & "cm#2#", True, False)
        WriteZWL_U_D("截面回转半径：i=" & Format(Rmin, "####0.000") & "cm", True, False)
        WriteZWL_U_D("立柱的截面抵抗矩：W=" & W2 & "cm#3#", True, False)
        WriteZWL_U_D("支架立柱作为轴心受压构件进行稳定验算，计算长度按上下层钢筋间距确定，若上下层钢筋间有横杆，按最大步距确定：", True, False)
        WriteSpaceEx(25, False)
        WriteZWL_U_D("σ = N/φA ≤[f]；", True, False)
        WriteZWL_U_D("式中  σ──立柱的压应力；", True, False)
        WriteZWL_U_D("      N──轴向压力设计值；", True, False)
        ' Field 10 is the stability factor End0, converted with Val before formatting to three
        ' decimals.
        WriteZWL_U_D("      φ──轴心受压杆件稳定系数,根据立杆的长细比λ=h/i，经过查表得到,φ=" & Format(Val(GetSubStr(strResult, 10, ",")), "####0.000") & "；", True, False)
        WriteZWL_U_D("      A──立杆的截面面积，A=" & A1 & "cm#2#；", True, False)
        WriteZWL_U_D("      [f]──立杆的抗压强度设计值，[f]＝" & Fc & "N/mm#2#；", True, False)
        ' Start is the first-pass slenderness and is not reread. The limit passes when it is equal
        ' to Maxlimit.
        If Start <= Maxlimit Then
            WriteW("长细比λ=" & Format(Start, "####0.000") & "≤" & Format(Maxlimit, "####0.000") & "，允许长细比验算满足要求!", True, True, False)
        Else
            WriteW("长细比λ=" & Format(Start, "####0.000") & "＞" & Format(Maxlimit, "####0.000") & "，允许长细比验算不满足要求!", False, True, True)
            gblnOpt = False
        End If
        WriteZWL_U_D("采用第二步的荷载组合计算方法，可得到支架立柱对支架横梁的最大支座反力为", True, False)
        WriteSpaceEx(25, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath + "14.0.8.bmp", 100, 100, True, False)
        ' N is printed from the first-pass Qd1 and Qd2 and the mm-based L1 divided back to metres,
        ' and the result is the saved field 8. Nmax itself is printed in the stress line that
        ' follows.
        WriteZWL_U_D("经计算得到 N = 1.1×" & Format(Qd1, "####0.000") & "×" & Format(L1 / 1000, "####0.000") & "+1.2×" & Format(Qd2, "####0.000") & "×" & Format(L1 / 1000, "####0.000") & "=" & GetSubStr(strResult, 8, ",") & "kN", True, False)
        WriteZWL_U_D("         σ = " & Format(Nmax, "####0.000") & "×1000/(" & Format(End0, "####0.000") & "×" & Format(A1, "####0.000") & "×100) = " & GetSubStr(strResult, 11, ",") & "N/mm#2#；", True, False)
        ' The saved stress string from field 11 is compared with Fc through implicit conversion.
        ' Equality passes.
        If GetSubStr(strResult, 11, ",") <= Fc Then
            WriteW("立杆的稳定性验算 σ<=[f],满足要求!", True, True, False)
        Else
            WriteW("立杆的稳定性验算 σ> [f],不满足要求!", False, True, True)
            gblnOpt = False
        End If
        WriteT2("四、横梁与立柱结点的计算", False)
        ' This section prints the same connection description as the parameters section, followed
        ' by the node force Nmax.
        If Velnum = 0 Then '扣件
            WriteZWL_U_D("横梁与立柱采用扣件连接，扣件抗滑力为 N&0& = " & Format(Q00, "####0.00") & "kN.", True, False)
            WriteZWL_U_D("横梁与立柱结点受力为 N = " & Format(Nmax, "####0.00") & "kN.", True, False)
        Else
            WriteZWL_U_D("横梁与立柱采用顶托支撑，顶托支撑力为 N&0& = " & Format(Q00, "####0.00") & "kN.", True, False)
            WriteZWL_U_D("横梁与立柱结点受力为 N = " & Format(Nmax, "####0.00") & "kN.", True, False)
        End If
        ' The node check passes when the first-pass support reaction Nmax does not exceed the
        ' fastener or top-support capacity Q00; equality passes.
        If Nmax <= Q00 Then
            WriteW(" N < N0,横梁与立柱结点验算满足要求!", True, True, False)
        Else
            WriteW(" N > N0,横梁与立柱结点验算不满足要求!", False, True, True)
            gblnOpt = False
        End If


    End Sub
    '钢结构连接计算
    Private Sub WriteJoinerCalcu()
        ' Writes a weld connection report. The layout and the effective throat depend on the
        ' category sngSta (0 butt weld, 1 right-angle fillet, 2 skewed fillet, 3
        ' partial-penetration butt). The method computes a normal stress, a shear stress and a
        ' combined stress from N, the load angle, the weld length and a thickness. It then chooses
        ' which of the three to check from whether either stress rounds to zero.
        Dim sngSta As Long '连接类型
        Dim TC As Double, Sng_hf As Double '正面角焊缝的强度设计值增大系数 较小焊脚尺寸
        Dim Sngb As Double, sngN As Double '力与焊缝的角度 构件轴心拉力或压力
        Dim Slw As Double, Sngt As Double '计算长度 连接件的最小厚度
        Dim sngTfc As Double '对接焊缝抵抗拉压强度设计值
        Dim tt As Double '角度
        Dim Str1 As Long, tl As Double '坡口类型 坡口根部至焊缝表面的最短距离
        ' sngSta is read as a Long. A value outside 0–3 prints the headings and the common symbol
        ' list but no description, no formula figures and no results.
        sngSta = Data.getdata(Data.FindValue("钢结构连接计算焊缝连接类别", ""))
        Str1 = Data.getdata(Data.FindValue("钢结构连接计算坡口类型", ""))
        sngN = Data.getdata(Data.FindValue("钢结构连接计算构件轴心拉力或压力", ""))
        Sngb = Data.getdata(Data.FindValue("钢结构连接计算力与焊缝的角度", ""))
        Slw = Data.getdata(Data.FindValue("钢结构连接计算对接焊缝或角焊缝的计算长度", "")) '验算长度
        Sngt = Data.getdata(Data.FindValue("钢结构连接计算形接头中腹板的厚度", "")) '连接件的最小厚度
        sngTfc = Data.getdata(Data.FindValue("钢结构连接计算对接焊缝的抗拉强度设计值", "")) '对接焊缝抵抗拉压强度设计值
        TC = Data.getdata(Data.FindValue("钢结构连接计算正面角焊缝的强度设计值增大系数", ""))  '增大系数
        tt = Data.getdata(Data.FindValue("钢结构连接计算斜角角焊缝两焊脚边的夹角", "")) '斜角角焊缝两焊脚边的夹角
        Sng_hf = Data.getdata(Data.FindValue("钢结构连接计算较小焊脚尺寸", "")) '较小焊脚尺寸
        tl = Data.getdata(Data.FindValue("钢结构连接计算坡口根部至焊缝表面的最短距离", "")) '坡口根部至焊缝表面的最短距离
        WriteT1("钢结构连接计算书", False)
        SetHead_2(False)
        WriteZWL("依据规范:", True, False)
        SetDefault(False)
        WriteZWL("《钢结构设计标准》GB50017-2017", True, False)
        WriteZWL("《建筑结构荷载规范》GB50009-2012", True, False)
        WriteT2("一、连接件类别：", False)
        Select Case sngSta
            Case 0
                WriteZWL("焊缝连接中的对接焊缝强度", True, False)
            Case 1
                WriteZWL("焊缝连接中的直角焊缝", True, False)
            Case 2
                WriteZWL("焊缝连接中的斜角角焊缝", True, False)
            Case 3
                WriteZWL("焊缝连接中的不焊透的对接焊缝", True, False)
        End Select
        WriteT2("二、计算公式：", False)
        Select Case sngSta
            Case 0
                WriteZWL("1.在对接和T形接头中，垂直于轴心拉力或轴心压力的对接焊缝强度，可按下式计算：", True, False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.1.0.bmp", 100, 100, True, False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.1.1.bmp", 100, 100, True, False)
                WriteZWL("2.在对接和T形接头中，承受弯矩和剪力共同作用的对接焊缝，其正应力和剪应力分别进行计算。", True, False)
                WriteSpaceEx(4, False)
                WriteZWL("在同时受有较大正应力和剪应力处，应按下式计算折算应力：", True, False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.1.2.bmp", 100, 100, True, False)
            Case 1, 2, 3
                WriteZWL("1.在通过焊缝形心的拉力，压力或剪力作用下的焊缝强度按下式计算：", True, False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.1.3.bmp", 100, 100, True, False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.1.4.bmp", 100, 100, True, False)
                WriteZWL_U_D("2.在其它力或各种综合力作用下，σ&f&，τ&f&共同作用处:", True, False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.1.5.bmp", 100, 100, True, False)
        End Select
        ' The symbols N, lw, γ and t are printed for every category. The category-specific
        ' explanations follow in the next Select.
        WriteZWL_U_D("式中:σ──对接焊缝强度", True, False)
        WriteZWL_U_D("      N──构件轴心拉力或轴心压力，取 N＝" & sngN & "N；", True, False)
        WriteZWL_U_D("      l&w&──对接焊缝或角焊缝的计算强度，取 l&w& = " & Slw & "mm；", True, False)
        WriteZWL_U_D("      γ──作用力与焊缝方向的角度 γ=" & Sngb & "度；", True, False)
        WriteZWL_U_D("      t──在对接接头中为连接件的最小厚度；在T形接头中为腹板的厚度,取 t＝" & Sngt & "mm；", True, False)
        Select Case sngSta '俩个公式内容不同
            Case 0
                WriteZWL_U_D("      τ──剪应力值；", True, False)
                WriteZWL_U_D("      f&t&#w#,f&c&#w#──对接焊缝的抗拉强度设计值，取 " & sngTfc & "N/mm#2#。", True, False)
            Case 1
                WriteZWL_U_D("      σ&f&──按焊缝有效截面(h&e&l&2&)计算，垂直于焊缝长度方向的应力；", True, False)
                ' he is printed as 0.7×hf, which is the same value that the results block uses for
                ' category 1.
                WriteZWL_U_D("      h&e&──角焊缝的有效厚度，对直角焊缝等于0.7h&f& = " & 0.7 * Sng_hf & "mm；", True, False)
                WriteZWL_U_D("      h&f&──较小焊脚尺寸,取 h&f& = " & Sng_hf & "mm；", True, False)
                WriteZWL_U_D("      β&t&──正面角焊缝的强度设计值增大系数；对承受静荷载或间接承受动力荷载结构取1.22，对直接承受动荷载结构取1.0；", True, False)
                WriteSpaceEx(6, False)
                PowerBmp.InsertLaDing(App.Path() & "/", 11, False)
                WriteDownNote("f", False)
                InsertLineStringEx("──按焊缝有效截面计算，沿焊缝长度方向的剪应力；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("f", False)
                WriteDownNote("f", False)
                WriteUpNote("w", False)
                InsertLineStringEx("──角焊缝的强度设计值。", False)
            Case 2
                WriteSpaceEx(6, False)
                PowerBmp.InsertLaDing(App.Path() & "/", 23, False)
                WriteDownNote("f", False)
                InsertStringEx("──按焊缝有效截面(h", False)
                WriteDownNote("e", False)
                InsertStringEx("l", False)
                WriteDownNote("2", False)
                InsertLineStringEx(")计算，垂直于焊缝长度方向的应力；", False)
                WriteSpaceEx(6, False)
                PowerBmp.InsertLaDing(App.Path() & "/", 2, False)
                WriteDownNote("t", False)
                InsertLineStringEx("──正面角焊缝的强度设计值增大系数,取1.0，", False)
                WriteSpaceEx(6, False)
                PowerBmp.InsertLaDing(App.Path() & "/", 11, False)
                WriteDownNote("f", False)
                InsertLineStringEx("──按焊缝有效截面计算，沿焊缝长度方向的剪应力；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("f", False)
                WriteDownNote("f", False)
                WriteUpNote("w", False)
                InsertLineStringEx("──角焊缝的强度设计值；", False)
                WriteSpaceEx(6, False)
                PowerBmp.InsertLaDing(App.Path() & "/", 1, False)
                InsertLineStringEx("──斜角角焊缝两焊脚边的夹角或V形坡口角度；取 α=" & tt & "度。", False)
                WriteSpaceEx(6, False)
                InsertStringEx("h", False)
                WriteDownNote("f", False)
                InsertStringEx("──较小焊脚尺寸,取 h", False)
                WriteDownNote("f", False)
                InsertLineStringEx("=" & Sng_hf & "mm；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("h", False)
                WriteDownNote("e", False)
                ' The printed throat rule matches the one used in the results block: above 90° it
                ' is hf·cos(α/2), with tt×PI/360 giving half the angle in radians; otherwise
                ' 0.7·hf. Example: hf=8 and tt=120 give 8×cos(60°)≈4.00 mm, while tt=80 gives 5.6
                ' mm. Both places must change together.
                If tt > 90 Then
                    InsertStringEx("──角焊缝的有效厚度，由于", False)
                    PowerBmp.InsertLaDing(App.Path() & "/", 1, False)
                    InsertStringEx(">90 度，所以取 h", False)
                    WriteDownNote("e", False)
                    InsertStringEx("=h", False)
                    WriteDownNote("f", False)
                    InsertLineStringEx("cos(α/2)=" & Sng_hf * Cos(tt * PI / 360) & "mm", False)
                Else
                    InsertStringEx("──角焊缝的有效厚度，由于", False)
                    PowerBmp.InsertLaDing(App.Path() & "/", 1, False)
                    InsertStringEx("≤90 度，所以取 h", False)
                    WriteDownNote("e", False)
                    InsertStringEx("=0.7h", False)
                    WriteDownNote("f", False)
                    InsertLineStringEx("=" & 0.7 * Sng_hf & "mm", False)
                End If
            Case 3
                WriteSpaceEx(6, False)
                PowerBmp.InsertLaDing(App.Path() & "/", 23, False)
                WriteDownNote("f", False)
                InsertStringEx("──按焊缝有效截面(h", False)
                WriteDownNote("e", False)
                InsertStringEx("l", False)
                WriteDownNote("2", False)
                InsertLineStringEx(")计算，垂直于焊缝长度方向的应力；", False)
                WriteSpaceEx(6, False)
                PowerBmp.InsertLaDing(App.Path() & "/", 2, False)
                WriteDownNote("t", False)
                InsertLineStringEx("──正面角焊缝的强度设计值增大系数,取1.0，", False)
                WriteSpaceEx(6, False)
                PowerBmp.InsertLaDing(App.Path() & "/", 11, False)
                WriteDownNote("f", False)
                InsertLineStringEx("──按焊缝有效截面计算，沿焊缝长度方向的剪应力；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("f", False)
                WriteDownNote("f", False)
                WriteUpNote("w", False)
                InsertLineStringEx("──角焊缝的强度设计值；", False)
                WriteSpaceEx(6, False)
                PowerBmp.InsertLaDing(App.Path() & "/", 1, False)
                InsertLineStringEx("──斜角角焊缝两焊脚边的夹角或V形坡口角度；取 α=" & tt & "度。", False)
                WriteSpaceEx(6, False)
                InsertStringEx("h", False)
                WriteDownNote("f", False)
                InsertStringEx("──较小焊脚尺寸,取 h", False)
                WriteDownNote("f", False)
                InsertLineStringEx("=" & Sng_hf & "mm；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("h", False)
                WriteDownNote("e", False)
                ' Str1=0 is the V-groove case. There the groove angle decides between s and 0.75s,
                ' with 60° itself taking s. Any other Str1 takes s. The results block repeats this
                ' rule.
                If Str1 = 0 Then
                    If tt >= 60 Then
                        InsertStringEx("──角焊缝的有效厚度，由于坡口类型为V形坡口，且α", False)
                        PowerBmp.InsertLaDing(App.Path() & "/", 1, False)
                        InsertStringEx("≥60 度，所以取 h", False)
                        WriteDownNote("e", False)
                        InsertLineStringEx("=s=" & tl & "mm", False)
                    Else
                        InsertStringEx("──角焊缝的有效厚度，由于坡口类型为V形坡口，且α", False)
                        PowerBmp.InsertLaDing(App.Path() & "/", 1, False)
                        InsertStringEx("<60 度，所以取 h", False)
                        WriteDownNote("e", False)
                        InsertLineStringEx("=0.75s=" & 0.75 * tl & "mm", False)
                    End If
                Else
                    InsertStringEx("──角焊缝的有效厚度，由于坡口类型为U形,J形坡口，所以取 h", False)
                    WriteDownNote("e", False)
                    InsertLineStringEx("=s=" & tl & "mm", False)
                End If
        End Select
        WriteT3("三、计算结果：", False)
        InsertLineStringEx("", False)
        Select Case sngSta
            Case 0
                Dim SngR1 As Double '正应力值
                Dim Sngs1 As Double, Sngc As Double '剪应力值 综合应力
                ' The stress is rounded through Format to two decimals before it is stored and
                ' compared. Example: N=100000, γ=45, lw=200, t=10 give 100000×0.7071/2000≈35.36
                ' N/mm². At γ=90° the matching shear rounds to 0.00.
                SngR1 = Format(sngN * Sin(Sngb * PI / 180) / (Slw * Sngt), "0.00")
                InsertStringEx("1,  正应力 ", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 23, False)
                InsertStringEx("=N×sin(γ * PI / 180)/(l", False)
                WriteDownNote("w", False)
                InsertStringEx("×t)=" & sngN & "×sin(" & Format(Sngb * PI / 180, "0.000") & ")/(" & Slw & "×" & Sngt & ")=" & Format(SngR1, "0.00") & "N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx("；", False)
                ' Sngs1 is the shear component, using cos where the normal stress uses sin, with
                ' the same divisor lw×t. At γ=45° it equals the normal stress (35.36 in the
                ' example).
                Sngs1 = Format(sngN * Cos(Sngb * PI / 180) / (Slw * Sngt), "0.00")
                InsertStringEx("2,  剪应力 ", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 11, False)
                InsertStringEx("=cos(γ * PI / 180)/(l", False)
                WriteDownNote("w", False)
                InsertStringEx("×t)=" & sngN & "×cos(" & Format(Sngb * PI / 180, "0.000") & ")/(" & Slw & "×" & Sngt & ")=" & Format(Sngs1, "0.00") & "N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx("；", False)
                ' This is the reduced stress √(σ²+3τ²). When σ=τ it is exactly 2σ; in the example,
                ' 2×35.36=70.72 N/mm².
                Sngc = (SngR1 ^ 2 + 3 * Sngs1 ^ 2) ^ 0.5
                InsertStringEx("3,  综合应力 (", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 23, False)
                WriteUpNote("2", False)
                InsertStringEx("+3", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 11, False)
                WriteUpNote("2", False)
                InsertStringEx(")", False)
                WriteUpNote("1/2", False)
                InsertStringEx("=" & Format(Sngc, "0.00") & "N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx("；", False)
                ' A shear below 0.001 counts as zero, and then only the normal stress is checked
                ' against ft. Otherwise the combined stress is checked against 1.1×ft. Because of
                ' the earlier two-decimal rounding, γ=90° lands in the first branch.
                If Sngs1 - 0 < 1 / 1000 Then
                    If SngR1 <= sngTfc Then
                        ' The colour is set again before each write, because each segment starts
                        ' at the selection. The pass branch here uses RGB(255,0,0) and the fail
                        ' branch RGB(0,225,0).
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
                        InsertStringEx("结论：计算得出的正应力小于或等于对接焊缝的抗拉抗压强度设计值f", False)
                        WriteDownNote("t", False)
                        WriteUpNote("w", False)
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
                        InsertStringEx("=" & sngTfc & "N/mm", False)
                        WriteUpNote("2", False)
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
                        InsertLineStringEx(",所以满足要求!", False)
                    Else
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)
                        InsertStringEx("结论：计算得出的正应力大于对接焊缝的抗拉抗压强度设计值f", True)
                        WriteDownNote("t", True)
                        WriteUpNote("w", True)
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)
                        InsertStringEx("=" & sngTfc & "N/mm", True)
                        WriteUpNote("2", True)
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)
                        InsertLineStringEx(",所以不满足要求!", True)
                        gblnOpt = False
                    End If
                Else
                    ' A combined stress exactly equal to 1.1×ft passes. Example: ft=185 allows up
                    ' to 203.5, so the 70.72 from the 45° example passes.
                    If Sngc <= 1.1 * sngTfc Then
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
                        InsertStringEx("结论：计算得出的综合应力小于或等于对接焊缝的抗拉抗压强度设计值1.1f", False)
                        WriteDownNote("t", False)
                        WriteUpNote("w", False)
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
                        InsertStringEx("=" & 1.1 * sngTfc & "N/mm", False)
                        WriteUpNote("2", False)
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
                        InsertLineStringEx(",所以满足要求!", False)
                    Else
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 255, 0)
                        InsertStringEx("结论：计算得出的综合应力大于对接焊缝的抗拉抗压强度设计值1.1f", True)
                        WriteDownNote("t", True)
                        WriteUpNote("w", True)
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 255, 0)
                        InsertStringEx("=" & 1.1 * sngTfc & "N/mm", True)
                        WriteUpNote("2", True)
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 255, 0)
                        InsertLineStringEx(",所以不满足要求!", True)
                        gblnOpt = False
                    End If
                End If
            Case 1, 2, 3
                ' These Dim statements are scoped to this Case block. That is why Case 0 can also
                ' declare Sngs1 and Sngc. Here Sngs1 is the normal stress and Sngs2 the shear, the
                ' reverse of Case 0's use of Sngs1.
                Dim Sngs1 As Double, Sngs2 As Double, lfe As Double, Sngc As Double '正应力值 剪应力 角焊缝有效厚度 综合应力
                ' This throat selection repeats the rules printed in the symbol list above.
                ' Category 1 takes 0.7hf; category 2 takes hf·cos(α/2) above 90° and 0.7hf
                ' otherwise; category 3 takes s or 0.75s depending on groove type and angle.
                If sngSta = 1 Then '直角焊缝
                    lfe = 0.7 * Sng_hf
                ElseIf sngSta = 2 Then '斜角角焊缝
                    If tt > 90 Then
                        lfe = Sng_hf * Cos(tt * PI / 360)
                    Else
                        lfe = 0.7 * Sng_hf
                    End If
                Else '不焊透的对接焊缝
                    If Str1 = 0 Then
                        If tt >= 60 Then
                            lfe = tl
                        Else
                            lfe = 0.75 * tl
                        End If
                    Else
                        lfe = tl
                    End If
                End If
                ' The fillet normal stress divides by lw×he instead of lw×t. Example: hf=8 gives
                ' he=5.6, so N=100000, γ=90 and lw=200 give 100000/1120≈89.29 N/mm², with the
                ' shear rounding to 0.00.
                Sngs1 = Format(sngN * Sin(Sngb * PI / 180) / (Slw * lfe), "0.00")
                InsertStringEx("1,  正应力 ", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 23, False)
                WriteDownNote("f", False)
                InsertStringEx("=N×sin(γ * PI / 180)/(l", False)
                WriteDownNote("w", False)
                InsertStringEx("×h", False)
                WriteDownNote("e", False)
                InsertStringEx(")=" & sngN & "×sin(" & Format(Sngb * PI / 180, "0.000") & ")/(" & Slw & "×" & lfe & ")=" & Format(Sngs1, "0.00") & "N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx("；", False)
                Sngs2 = Format(sngN * Cos(Sngb * PI / 180) / (Slw * lfe), "0.00")
                InsertStringEx("2,  剪应力 ", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 11, False)
                ' For category 3 only, the control's insertion point is moved back three positions
                ' before the subscript is written. The later adjustments use three for category 1
                ' and five for category 3. The offsets are tied to what the preceding InsertLaDing
                ' call leaves at the cursor, so other categories write the subscript without a
                ' shift.
                If sngSta = 3 Then frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart - 3
                WriteDownNote("f", False)
                InsertStringEx("=N×cos(γ * PI / 180)/(l", False)
                WriteDownNote("w", False)
                InsertStringEx("×h", False)
                WriteDownNote("e", False)
                InsertStringEx(")=" & sngN & "×cos(" & Format(Sngb * PI / 180, "0.000") & ")/(" & Slw & "×" & lfe & ")=" & Format(Sngs2, "0.00") & "N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx("；", False)
                ' This overwrites the input factor for the rest of the method. Categories 2 and 3
                ' use βt=1.0, both in the combined stress and in the pure-normal check below,
                ' while category 1 keeps the value read from Data.
                If sngSta = 2 Or sngSta = 3 Then TC = 1.0
                ' This is the fillet combined stress √((σf/βt)²+τf²). Example: σf=60, τf=40 and
                ' βt=1.22 give √(49.18²+40²)≈63.39 N/mm².
                Sngc = (((Sngs1 / TC) ^ 2 + Sngs2 ^ 2)) ^ 0.5
                InsertStringEx("3,  综合应力 [(", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 23, False)
                If sngSta = 1 Then frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart - 3
                If sngSta = 3 Then frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart - 5
                WriteDownNote("f", False)
                InsertStringEx("/", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 2, False)
                If sngSta = 1 Then frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart - 3
                If sngSta = 3 Then frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart - 5
                WriteDownNote("t", False)
                InsertStringEx(")", False)
                WriteUpNote("2", False)
                InsertStringEx("+", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 11, False)
                If sngSta = 1 Then frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart - 3
                If sngSta = 3 Then frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart - 5
                WriteDownNote("f", False)
                WriteUpNote("2", False)
                InsertStringEx("]", False)
                WriteUpNote("1/2", False)
                InsertStringEx("=" & Format(Sngc, "0.00") & "N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx("；", False)
                ' This is a three-way choice. If the shear rounds to zero, σf is checked against
                ' βt×ft; in the 90° example that is 89.29 ≤ 1.22×160=195.2, which passes. If
                ' instead the normal stress rounds to zero, τf is checked against ft. Otherwise
                ' the combined stress is checked against ft. Equality passes in every branch.
                If Sngs2 - 0 < 1 / 1000 Then
                    If Sngs1 <= TC * sngTfc Then
                        InsertStringEx("结论：力垂直于焊缝长度,计算得出的正应力小于或等于对接焊缝的抗拉抗压强度设计值", False)
                        PowerBmp.InsertLaDing(App.Path() & "/", 2, False)
                        If sngSta = 1 Or sngSta = 3 Then frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart - 3
                        WriteDownNote("t", False)
                        InsertStringEx("×f", False)
                        WriteDownNote("t", False)
                        WriteUpNote("w", False)
                        InsertStringEx("=" & TC * sngTfc & "N/mm", False)
                        WriteUpNote("2", False)
                        InsertLineStringEx(",所以满足要求!", False)
                    Else
                        InsertStringEx("结论：力垂直于焊缝长度,计算得出的正应力大于对接焊缝的抗拉抗压强度设计值", True)
                        PowerBmp.InsertLaDing(App.Path() & "/", 2, True)
                        If sngSta = 1 Or sngSta = 3 Then frmTestMyControl.MyRechTxt1.SelStart = frmTestMyControl.MyRechTxt1.SelStart - 3
                        WriteDownNote("t", True)
                        InsertStringEx("×f", True)
                        WriteDownNote("t", True)
                        WriteUpNote("w", True)
                        InsertStringEx("=" & TC * sngTfc & "N/mm", True)
                        WriteUpNote("2", True)
                        InsertLineStringEx(",所以不满足要求!", True)
                        gblnOpt = False
                    End If
                Else
                    ' This branch covers a load parallel to the weld (γ=0), where sin rounds σf to
                    ' 0.00 and only the shear is compared.
                    If Sngs1 - 0 < 1 / 1000 Then
                        If Sngs2 <= sngTfc Then
                            InsertStringEx("结论：力平行于焊缝长度,计算得出的剪应力小于或等于对接焊缝的抗拉抗压强度设计值f", False)
                            WriteDownNote("t", False)
                            WriteUpNote("w", False)
                            InsertStringEx("=" & sngTfc & "N/mm", False)
                            WriteUpNote("2", False)
                            InsertLineStringEx(",所以满足要求!", False)
                        Else
                            InsertStringEx("结论：力平行于焊缝长度,计算得出的剪应力大于对接焊缝的抗拉抗压强度设计值f", True)
                            WriteDownNote("t", True)
                            WriteUpNote("w", True)
                            InsertStringEx("=" & sngTfc & "N/mm", True)
                            WriteUpNote("2", True)
                            InsertLineStringEx(",所以不满足要求!", True)
                            gblnOpt = False
                        End If
                    Else
                        If Sngc <= sngTfc Then
                            InsertStringEx("结论：计算得出的综合应力小于或等于对接焊缝的抗拉抗压强度设计值f", False)
                            WriteDownNote("t", False)
                            WriteUpNote("w", False)
                            InsertStringEx("=" & sngTfc & "N/mm", False)
                            WriteUpNote("2", False)
                            InsertLineStringEx(",所以满足要求!", False)
                        Else
                            InsertStringEx("结论：计算得出的综合应力大于对接焊缝的抗拉抗压强度设计值f", True)
                            WriteDownNote("t", True)
                            WriteUpNote("w", True)
                            InsertStringEx("=" & sngTfc & "N/mm", True)
                            WriteUpNote("2", True)
                            InsertLineStringEx(",所以不满足要求!", True)
                            gblnOpt = False
                        End If
                    End If
                End If
        End Select
    End Sub
    '钢结构连接计算
    Private Sub WriteJoinerCalcuG()
        ' Writes a fastener connection report for bolts (0), rivets (1) or anchor bolts (2). Bolts
        ' and rivets use the same arithmetic: shear capacity and bearing capacity, the smaller of
        ' the two governs, then a combined shear–tension interaction check. Anchor bolts only
        ' compare tension capacity with the applied tension.
        Dim Sngxm As Long, TdW As Double, sngB As Double, TdWj As Double '连接构件 受剪面数目 杆件直径 螺纹处有效直径
        Dim Sngt As Double '承压构件的较小总厚度
        Dim TdWft As Double, TdWfc As Double, TdWfy As Double, Sngnv As Double '抗剪强度设计值 抗压强度设计值 抗拉强度设计值 所受剪力
        Dim Sngnt As Double '所受拉力
        Dim Sngc As Double, SngRc As Double, SngRt As Double, SngChk As Double '受剪承载力 承压承载力 受拉承载力 验算值
        ' Sngxm is read as a Long. Values other than 0–2 print the headings with no description,
        ' formulas or results.
        Sngxm = Data.getdata(Data.FindValue("钢结构连接连接构件", ""))
        TdW = Data.getdata(Data.FindValue("钢结构连接受剪面数目", ""))
        sngB = Data.getdata(Data.FindValue("钢结构连接杆件的直径", ""))
        TdWj = Data.getdata(Data.FindValue("钢结构连接杆件在螺纹处的有效直径", ""))
        Sngt = Data.getdata(Data.FindValue("钢结构连接同一受力方向承压构件的较小总厚度", ""))
        TdWft = Data.getdata(Data.FindValue("钢结构连接杆件的抗剪强度设计值", ""))
        TdWfc = Data.getdata(Data.FindValue("钢结构连接杆件的抗压强度设计值", "")) '抗压强度设计值
        TdWfy = Data.getdata(Data.FindValue("钢结构连接杆件的抗拉强度设计值", "")) '抗拉强度设计值
        Sngnv = Data.getdata(Data.FindValue("钢结构连接杆件所承受的剪力", ""))
        Sngnt = Data.getdata(Data.FindValue("钢结构连接杆件所承受的拉力", ""))
        WriteT1("钢结构连接计算书", False)
        SetHead_2(False)
        WriteZWL("依据规范:", True, False)
        SetDefault(False)

        WriteZWL("《建筑结构荷载规范》GB50009-2012", True, False)
        WriteZWL("《钢结构设计标准》GB50017-2017", True, False)
        WriteT2("一、连接件类别：", False)
        InsertLineStringEx("", False)
        Select Case Sngxm
            Case 0
                InsertLineStringEx("杆件连接中的普通螺栓连接。", False)
            Case 1
                InsertLineStringEx("杆件连接中的铆丁连接。", False)
            Case 2
                InsertLineStringEx("杆件连接中的锚栓连接。", False)
        End Select
        WriteT2("二、计算公式：", False)
        InsertLineStringEx("", False)
        Select Case Sngxm
            Case 0
                InsertLineStringEx("1,普通螺栓受剪连接时，每个普通螺栓的承载力设计值，应取抗剪和承压承载力设计值中的较小者。", False)
                InsertLineStringEx("  受剪承载力设计值应按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.2.0.bmp", 100, 100, True, False)
                InsertLineStringEx("  承压承载力设计值应按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.2.1.bmp", 100, 100, True, False)
                InsertLineStringEx("2,普通螺栓杆轴方向受拉连接时，每个普通螺栓的承载力设计值应按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.2.2.bmp", 100, 100, True, False)
                InsertLineStringEx("3,普通螺栓同时受剪和受拉连接时，每个普通螺栓同时承受剪力和杆轴方向拉力应符合下式要求：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.2.3.bmp", 100, 100, True, False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.2.4.bmp", 100, 100, True, False)
            Case 1
                InsertLineStringEx("1,柳丁受剪连接时，每个柳丁的承载力设计值，应取抗剪和承压承载力设计值中的较小者。", False)
                InsertLineStringEx("受剪承载力设计值应按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.2.5.bmp", 100, 100, True, False)
                InsertLineStringEx("承压承载力设计值应按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.2.6.bmp", 100, 100, True, False)
                InsertLineStringEx("2,柳丁杆轴方向受拉连接时，每个柳丁的承载力设计值应按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.2.7.bmp", 100, 100, True, False)
                InsertLineStringEx("3,柳丁同时受剪和受拉连接时，每个柳丁同时承受剪力和杆轴方向拉力应符合下式要求：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.2.8.bmp", 100, 100, True, False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.2.9.bmp", 100, 100, True, False)
            Case 2 '锚栓连接，仅受拉时满足条件
                InsertLineStringEx("锚栓杆轴方向受拉连接时，每个锚栓的承载力设计值应按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.2.10.bmp", 100, 100, True, False)
                InsertLineStringEx("锚栓杆轴方向受拉连接时，应满足如下条件：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.2.11.bmp", 100, 100, True, False)
        End Select
        Select Case Sngxm
            Case 0
                InsertLineStringEx("式中  d──螺栓杆直径,取 d=" & sngB & "mm；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("d", False)
                WriteDownNote("e", False)
                InsertStringEx("──普通螺栓在螺纹处的有效直径，取 d", False)
                WriteDownNote("d", False)
                InsertLineStringEx("=" & TdWj & "；", False)
                WriteSpaceEx(6, False)
                InsertLineStringEx("∑t──在同一受力方向的承压构件的较小总厚度，取 ∑t=" & Sngt & "mm；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("n", False)
                WriteDownNote("v", False)
                InsertStringEx("──受剪面数目，取 n", False)
                WriteDownNote("v", False)
                InsertLineStringEx("=" & TdW & "；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("f", False)
                WriteDownNote("v", False)
                WriteUpNote("b", False)
                InsertStringEx("──螺栓的抗剪强度设计值，取 f", False)
                WriteDownNote("v", False)
                WriteUpNote("b", False)
                InsertStringEx("=" & TdWft & "(N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("f", False)
                WriteDownNote("c", False)
                WriteUpNote("b", False)
                InsertStringEx("──普通螺栓的抗压强度设计值，取 f", False)
                WriteDownNote("c", False)
                WriteUpNote("b", False)
                InsertStringEx("=" & TdWfc & "(N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("f", False)
                WriteDownNote("t", False)
                WriteUpNote("b", False)
                InsertStringEx("──普通螺栓的抗拉强度设计值，取 f", False)
                WriteDownNote("t", False)
                WriteUpNote("b", False)
                InsertStringEx("=" & TdWfy & "(N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("N", False)
                WriteDownNote("v", False)
                InsertStringEx("──普通螺栓所承受的剪力，取 N", False)
                WriteDownNote("v", False)
                InsertLineStringEx("=" & Sngnv & "(N)；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("N", False)
                WriteDownNote("t", False)
                InsertStringEx("──普通螺栓所承受的拉力，取 N", False)
                WriteDownNote("t", False)
                InsertLineStringEx("=" & Sngnt & "(N)；", False)
            Case 1
                InsertStringEx("式中  d", False)
                WriteDownNote("0", False)
                InsertStringEx("──铆钉孔直径,取 d", False)
                WriteDownNote("0", False)
                InsertLineStringEx("=" & sngB & "mm；", False)
                WriteSpaceEx(6, False)
                InsertLineStringEx("ADDt──在同一受力方向的承压构件的较小总厚度，取 ADDt=" & Sngt & "mm；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("N", False)
                WriteDownNote("v", False)
                InsertStringEx("──受剪面数目，取 N", False)
                WriteDownNote("v", False)
                InsertLineStringEx("=" & TdW & "；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("f", False)
                WriteDownNote("v", False)
                WriteUpNote("r", False)
                InsertStringEx("──铆钉的抗剪强度设计值，取 f", False)
                WriteDownNote("v", False)
                WriteUpNote("r", False)
                InsertStringEx("=" & TdWft & "(N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("f", False)
                WriteDownNote("c", False)
                WriteUpNote("r", False)
                InsertStringEx("──铆钉的抗压强度设计值，取 f", False)
                WriteDownNote("c", False)
                WriteUpNote("r", False)
                InsertStringEx("=" & TdWfc & "(N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("f", False)
                WriteDownNote("t", False)
                WriteUpNote("r", False)
                InsertStringEx("──铆钉的抗拉强度设计值，取 f", False)
                WriteDownNote("t", False)
                WriteUpNote("r", False)
                InsertStringEx("=" & TdWfy & "(N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("N", False)
                WriteDownNote("v", False)
                InsertStringEx("──铆钉所承受的剪力，取 N", False)
                WriteDownNote("v", False)
                InsertLineStringEx("=" & Sngnv & "(N)；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("N", False)
                WriteDownNote("t", False)
                InsertStringEx("──铆钉所承受的拉力，取 N", False)
                WriteDownNote("t", False)
                InsertLineStringEx("=" & Sngnt & "(N)；", False)
            Case 2
                InsertStringEx("式中  d", False)
                WriteDownNote("3", False)
                InsertStringEx("──锚栓在螺纹处的有效直径,取 d", False)
                WriteDownNote("e", False)
                InsertLineStringEx("=" & TdWj & "mm；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("f", False)
                WriteDownNote("t", False)
                WriteUpNote("a", False)
                InsertStringEx("──锚栓的抗拉强度设计值，取 f", False)
                WriteDownNote("t", False)
                WriteUpNote("a", False)
                InsertStringEx("=" & TdWfy & "(N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("N", False)
                WriteDownNote("t", False)
                InsertStringEx("──锚栓所承受的拉力，取 N", False)
                WriteDownNote("t", False)
                InsertLineStringEx("=" & Sngnt & "(N)；", False)
        End Select

        WriteT2("三、计算结果：", False)
        InsertLineStringEx("", False)
        Select Case Sngxm '螺栓连接计算
            Case 0
                ' Shear capacity is nv·π·d²·fv/4, bearing is d·Σt·fc, and tension capacity is
                ' π·de²·ft/4, each rounded to two decimals. Example: nv=1, d=20, fv=140 give
                ' ≈43982.30 N; Σt=10, fc=305 give 61000 N; de=17.65, ft=170 give ≈41593.77 N. The
                ' printed formulas show 3.1415 while the arithmetic uses PI.
                Sngc = Format(TdW * PI * sngB ^ 2 * TdWft / 4, "0.00")
                SngRc = Format(sngB * Sngt * TdWfc, "0.00")
                SngRt = Format(PI * TdWj ^ 2 * TdWfy / 4, "0.00")
                InsertStringEx("1,普通螺栓的受剪承载力设计值 N", False)
                WriteDownNote("v", False)
                WriteUpNote("b", False)
                InsertStringEx("=" & TdW & "×3.1415×" & sngB, False)
                WriteUpNote("2", False)
                InsertLineStringEx("×" & TdWft & "/4=" & Sngc & "(N)；", False)

                InsertStringEx("2,普通螺栓的承压力设计值 N", False)
                WriteDownNote("c", False)
                WriteUpNote("b", False)
                InsertLineStringEx("=" & sngB & "×" & Sngt & "×" & TdWfc & "=" & SngRc & "(N)；", False)
                ' The printed governing capacity is the smaller of shear and bearing. When the two
                ' are equal, the shear value is printed.
                If SngRc >= Sngc Then
                    InsertLineStringEx("故: 普通螺栓的承载力设计值取" & Sngc & "(N)；", False)
                Else
                    InsertLineStringEx("故: 普通螺栓的承载力设计值取" & SngRc & "(N)；", False)
                End If
                InsertStringEx("3,普通螺栓的受拉承载力设计值 N", False)
                WriteDownNote("t", False)
                WriteUpNote("b", False)
                InsertStringEx("=3.1415×" & TdWj, False)
                WriteUpNote("2", False)
                InsertLineStringEx("×" & TdWfy & "/4=" & SngRt & "(N)；", False)
                If Sngc > SngRc Then
                    Sngc = SngRc
                End If
                ' This is the interaction √((Nv/Nvb)²+(Nt/Ntb)²), rounded to three decimals.
                ' Example: Nv=20000 and Nt=15000 with the capacities above give
                ' √(0.4547²+0.3606²)≈0.580, which passes. A zero capacity would leave the divisor
                ' at zero.
                SngChk = Format(((Sngnv / Sngc) ^ 2 + (Sngnt / SngRt) ^ 2) ^ 0.5, "0.000")
                InsertStringEx("4,普通螺栓承载力设计值验算：", False)
                InsertStringEx("((N", False)
                WriteDownNote("v", False)
                InsertStringEx("/N", False)
                WriteDownNote("v", False)
                WriteUpNote("b", False)
                InsertStringEx(")", False)
                WriteUpNote("2", False)
                InsertStringEx("+(N", False)
                WriteDownNote("t", False)
                InsertStringEx("/N", False)
                WriteDownNote("t", False)
                WriteUpNote("b", False)
                InsertStringEx(")", False)
                WriteUpNote("2", False)
                InsertStringEx(")", False)
                WriteUpNote("1/2", False)
                ' The order matters. The pass needs both the interaction ≤1 and Nv ≤ bearing. A
                ' failing interaction is reported first, and the bearing failure message is
                ' reached only when the interaction alone passes.
                If SngChk <= 1 And Sngnv <= SngRc Then
                    InsertStringEx("=" & Format(SngChk, "0.000") & "≤1 并且 N", False)
                    WriteDownNote("v", False)
                    InsertStringEx("≤N", False)
                    WriteDownNote("c", False)
                    WriteUpNote("b", False)
                    InsertStringEx("，所以满足要求!", False)
                ElseIf SngChk > 1 Then
                    InsertStringEx("=" & Format(SngChk, "0.000") & ">1，所以不满足要求!", True)
                    gblnOpt = False
                Else
                    InsertStringEx("=" & Format(SngChk, "0.000") & "≤1 但N", True)
                    WriteDownNote("v", True)
                    InsertStringEx(">N", True)
                    WriteDownNote("c", True)
                    WriteUpNote("b", True)
                    InsertStringEx("，所以不满足要求!", True)
                    gblnOpt = False
                End If
            Case 1
                Sngc = Format(TdW * PI * sngB ^ 2 * TdWft / 4, "0.00")
                SngRc = Format(sngB * Sngt * TdWfc, "0.00")
                SngRt = Format(PI * TdWj ^ 2 * TdWfy / 4, "0.00")
                InsertStringEx("1,柳丁的受剪承载力设计值 N", False)
                WriteDownNote("v", False)
                WriteUpNote("T", False)
                InsertStringEx("=" & TdW & "×3.1415×" & sngB, False)
                WriteUpNote("2", False)
                InsertLineStringEx("×" & TdWft & "/4=" & Sngc & "(N)；", False)
                InsertStringEx("2,柳丁的承压力设计值 N", False)
                WriteDownNote("c", False)
                WriteUpNote("b", False)
                InsertLineStringEx("=" & sngB & "×" & Sngt & "×" & TdWfc & "=" & SngRc & "(N)；", False)
                If SngRc >= Sngc Then
                    InsertLineStringEx("故: 柳丁的承载力设计值取" & Sngc & "(N)；", False)
                Else
                    InsertLineStringEx("故: 柳丁的承载力设计值取" & SngRc & "(N)；", False)
                End If
                InsertStringEx("3,柳丁的受拉承载力设计值 N", False)
                WriteDownNote("t", False)
                WriteUpNote("r", False)
                InsertStringEx("=3.1415×" & TdWj, False)
                WriteUpNote("2", False)
                InsertLineStringEx("×" & TdWfy & "/4=" & SngRt & "(N)；", False)
                If Sngc > SngRc Then
                    Sngc = SngRc
                End If
                ' The rivet check rounds to two decimals rather than three, so a value such as
                ' 1.004 becomes 1.00 and passes the ≤1 test. The printed figure is then
                ' reformatted to three places.
                SngChk = Format(((Sngnv / Sngc) ^ 2 + (Sngnt / SngRt) ^ 2) ^ 0.5, "0.00")
                InsertStringEx("4,柳丁承载力设计值验算：", False)
                InsertStringEx("((N", False)
                WriteDownNote("v", False)
                InsertStringEx("/N", False)
                WriteDownNote("v", False)
                WriteUpNote("r", False)
                InsertStringEx(")", False)
                WriteUpNote("2", False)
                InsertStringEx("+(N", False)
                WriteDownNote("t", False)
                InsertStringEx("/N", False)
                WriteDownNote("t", False)
                WriteUpNote("r", False)
                InsertStringEx(")", False)
                WriteUpNote("2", False)
                InsertStringEx(")", False)
                WriteUpNote("1/2", False)
                If SngChk <= 1 And Sngnv <= SngRc Then
                    InsertStringEx("=" & Format(SngChk, "0.000") & "≤1 并且 N", False)
                    WriteDownNote("v", False)
                    InsertStringEx("≤N", False)
                    WriteDownNote("c", False)
                    WriteUpNote("r", False)
                    InsertStringEx("，所以满足要求!", False)
                ElseIf SngChk > 1 Then
                    InsertStringEx("=" & Format(SngChk, "0.000") & ">1，所以不满足要求!", True)
                    gblnOpt = False
                Else
                    InsertStringEx("=" & Format(SngChk, "0.000") & "≤1 但N", True)
                    WriteDownNote("v", True)
                    InsertStringEx(">N", True)
                    WriteDownNote("c", True)
                    WriteUpNote("r", True)
                    InsertStringEx("，所以不满足要求!", True)
                    gblnOpt = False
                End If
            Case 2
                ' Anchor bolts only get the tension capacity π·de²·ft/4. Example: de=17.65 and
                ' ft=170 give ≈41593.77 N, which passes for any applied tension up to that value,
                ' equality included.
                SngRt = Format(PI * TdWj ^ 2 * TdWfy / 4, "0.00")
                InsertStringEx("1,锚栓的受拉承载力设计值 N", False)
                WriteDownNote("t", False)
                WriteUpNote("a", False)
                InsertStringEx("=3.1415×" & TdWj, False)
                WriteUpNote("2", False)
                InsertLineStringEx("×" & TdWfy & "/4=" & SngRt & "(N)；", False)
                InsertStringEx("2,锚栓承载力设计值验算：", False)
                InsertStringEx("锚栓的受拉承载力设计值 N", False)
                WriteDownNote("t", False)
                WriteUpNote("a", False)
                If SngRt >= Sngnt Then
                    InsertStringEx("不小于锚栓所承受的拉力" & Sngnt & "(N),所以满足要求!", False)
                Else
                    InsertStringEx("小于锚栓所承受的拉力" & Sngnt & "(N),所以不满足要求!", True)
                    gblnOpt = False
                End If
        End Select
        InsertLineStringEx("", False)
    End Sub
    '钢结构计算
    Private Sub WriteSteelCalcu()
        ' Writes a member check report for axial tension (0), axial compression (1) or bending
        ' (2). Each stress is rounded through Format to two decimals before it is compared, so a
        ' value of 215.004 becomes 215.00 and does not exceed 215. Later results in the same case
        ' reuse sng_f and sng_12.
        Dim sngTMCL As Long, Sngs As Double, sng_A As Double, sngTest As Long '受力类别 构件轴心力 净截面面积 计算截面上高强螺栓数目
        Dim sng_An As Double, sng_n As Long, sngfy As Double, sng_φ1 As Double '毛截面面积 高强螺栓数目 钢材的抗拉强度设计值 钢材的抗剪强度设计值
        Dim sng_l As Double, sng_i0 As Double, sng_YD As Double '构件的计算长度 构件的回转半径 钢材的屈服强度
        Dim sng_Mx As Double, sng_My As Double, sng_U1 As Double, sng_Maxs As Double, sng_p1 As Double '弯矩 面积矩 惯性矩 腹板厚度
        Dim Sng_VF As Double, sng_l0 As Double, sng_W2 As Double, Sng_f1 As Double '剪力 计算长度 回转半径 抗拉强度设计值
        Dim Sng_RSl As Double, Sng_p0 As Double, sng_A1 As Double '抗剪强度设计值 动力系数 抗剪截面面积
        Dim sngtmp As Double, Sng_Lz As Double, sngF As Double, sng_lb As Double '中间值 假定分布长度 集中荷载增大系数 是否计算局部承压
        Dim sng_WnX As Double, sng_Y As Double
        Dim sng_Mxc As Double, sng_Myc As Double, sng_WX As Double, sng_WY As Double '截面发展系数 毛截面抵抗矩
        Dim sng_12 As Double, sng_f As Double, sng_fv As Double

        ' sngTMCL chooses the case. Values outside 0–2 print headings only. sng_lb is non-zero
        ' when the bending case should include the local bearing check.
        sngTMCL = Data.getdata(Data.FindValue("钢结构构件受力类别", ""))  '构件的受力形式
        sng_lb = Data.getdata(Data.FindValue("钢结构是否计算局部承压强度", ""))  '是否计算局部承压强度
        Sngs = Data.getdata(Data.FindValue("钢结构构件的轴心拉力或轴心压力", ""))
        sng_A = Data.getdata(Data.FindValue("钢结构构件净截面面积", ""))
        sng_An = Data.getdata(Data.FindValue("钢结构构件毛截面面积", ""))
        ' The Data values pass through CDbl and are then stored in Long variables, so any fraction
        ' is rounded to a whole bolt count (banker's rounding, so 2.5 becomes 2).
        sng_n = CDbl(Data.getdata(Data.FindValue("钢结构构件一端连接的高强螺栓数目", ""))) '螺栓的总数量
        sngTest = CDbl(Data.getdata(Data.FindValue("钢结构计算截面上高强螺栓数目", ""))) '计算截面上的螺栓数
        sngfy = Data.getdata(Data.FindValue("钢结构钢材的抗拉强度设计值", ""))
        ' The compression case compares its shear against this value, while the bending case uses
        ' Sng_RSl read below. The two shear strengths come from different Data keys and can
        ' differ.
        sng_φ1 = Data.getdata(Data.FindValue("钢结构钢材的抗剪强度设计值0", ""))
        sng_l = Data.getdata(Data.FindValue("钢结构构件的计算长度", "")) '构件的计算长度
        sng_i0 = Data.getdata(Data.FindValue("钢结构构件的回转半径", "")) '构件的回转半径
        sng_YD = Data.getdata(Data.FindValue("钢结构钢材的屈服强度", ""))    '钢材的屈服强度
        sng_Mx = Data.getdata(Data.FindValue("钢结构绕x轴的弯矩", "")) '绕x和y轴的弯矩值
        sng_My = Data.getdata(Data.FindValue("钢结构绕y轴的弯矩", ""))
        Sng_VF = Data.getdata(Data.FindValue("钢结构计算截面沿腹板平面作用的剪力", "")) '计算截面沿腹板平面作用的剪力
        sng_WnX = Data.getdata(Data.FindValue("钢结构对x轴的净截面抵抗矩", ""))
        sng_Y = Data.getdata(Data.FindValue("钢结构对y轴的净截面抵抗矩", ""))
        sng_WX = Data.getdata(Data.FindValue("钢结构对x轴的毛截面抵抗矩", ""))
        sng_WY = Data.getdata(Data.FindValue("钢结构对y轴的毛截面抵抗矩", ""))
        sng_Mxc = Data.getdata(Data.FindValue("钢结构对x轴的截面发展系数", ""))
        sng_Myc = Data.getdata(Data.FindValue("钢结构对y轴的截面发展系数", ""))
        sng_U1 = Data.getdata(Data.FindValue("钢结构毛截面对中和轴的面积矩", ""))  '毛截面对中和轴的面积矩
        sng_Maxs = Data.getdata(Data.FindValue("钢结构毛截面惯性矩", "")) '毛截面惯性矩
        sng_p1 = Data.getdata(Data.FindValue("钢结构腹板厚度", "")) '腹板厚度

        ' The bending stability checks use this separate length and radius pair, not sng_l and
        ' sng_i0, which serve the compression stability check.
        sng_l0 = Data.getdata(Data.FindValue("钢结构构件的计算长度1", ""))
        sng_W2 = Data.getdata(Data.FindValue("钢结构钢构件的回转半径1", ""))
        Sng_f1 = Data.getdata(Data.FindValue("钢结构钢材的抗拉强度设计值1", ""))
        Sng_RSl = Data.getdata(Data.FindValue("钢结构钢材的抗剪强度设计值", ""))
        Sng_p0 = Data.getdata(Data.FindValue("钢结构动力系数", ""))
        sngF = Data.getdata(Data.FindValue("钢结构集中荷载增大系数", ""))
        Sng_Lz = Data.getdata(Data.FindValue("钢结构集中荷载的假定分布长度", ""))
        sng_A1 = Data.getdata(Data.FindValue("钢结构钢材的抗剪截面面积", ""))

        WriteT1("钢结构计算书", False)
        SetHead_2(False)
        WriteZWL("依据规范:", True, False)
        SetDefault(False)
        WriteZWL("《建筑结构荷载规范》GB50009-2012", True, False)
        WriteZWL("《钢结构设计标准》GB50017-2017", True, False)
        WriteT2("一、构件受力类别：", False)
        Select Case sngTMCL
            Case 0
                InsertLineStringEx("轴心受拉构件强度计算。", False)
            Case 1
                InsertLineStringEx("轴心受压构件强度,稳定性和剪力计算。", False)
            Case 2
                InsertLineStringEx("受弯构件的强度，抗剪和整体稳定性计算。", False)
        End Select
        WriteT2("二、计算公式：", False)
        Select Case sngTMCL
            Case 0
                InsertLineStringEx("1,轴心受拉构件的强度，可按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.4.0.bmp", 100, 100, True, False)
                InsertLineStringEx("2,摩擦型高强螺栓连接处的强度，按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.4.1.bmp", 100, 100, True, False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.4.2.bmp", 100, 100, True, False)

            Case 1
                InsertLineStringEx("1,轴心受压构件的强度，可按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.4.0.bmp", 100, 100, True, False)
                InsertLineStringEx("2,摩擦型高强螺栓连接处的强度，按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.4.1.bmp", 100, 100, True, False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.4.2.bmp", 100, 100, True, False)
                InsertLineStringEx("3,轴心受压构件的稳定性按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.4.3.bmp", 100, 100, True, False)
                InsertLineStringEx("4,轴心受压构件的剪力，可按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.4.4.bmp", 100, 100, True, False)
                InsertLineStringEx("格构式构件剪力V应由承受该剪力的缀材面分担。", False)
            Case 2
                InsertLineStringEx("1,受弯的实腹构件，其抗弯强度可按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.5.0.bmp", 100, 100, True, False)
                InsertLineStringEx("2,受弯的实腹构件，其抗剪强度可按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.5.1.bmp", 100, 100, True, False)
                InsertLineStringEx("3,当梁上翼缘受有沿腹板平面作用的集中荷载，且该荷载处又未设置支承加劲是时，", False)
                InsertLineStringEx("腹板上计算高度上边缘的局部承压强度，可按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.5.2.bmp", 100, 100, True, False)
                InsertLineStringEx("4,在最大刚度主平面内受弯的构件，其整体稳定性按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.5.3.bmp", 100, 100, True, False)
                InsertLineStringEx("5,在两个主平面受弯的工字形截面构件，其整体稳定性按下式计算：", False)
                WriteSpaceEx(25, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "17.5.4.bmp", 100, 100, True, False)
        End Select
        Select Case sngTMCL
            Case 0
                InsertLineStringEx("式中  N──轴心拉力或轴心压力,取 N=" & Sngs & "(N)；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("A", False)
                WriteDownNote("n", False)
                InsertStringEx("──净截面面积,取A", False)
                WriteDownNote("d", False)
                InsertStringEx("=" & sng_A & "(mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("A──构件的毛截面面积，取 A=" & sng_An & "(mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("f──钢材的抗拉强度设计值，取 f=" & sngfy & "(N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                InsertLineStringEx("n──在节点或拼接处，构件一端连接的高强螺栓数目,取 n=" & sng_n & "；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("n", False)
                WriteDownNote("1", False)
                InsertStringEx("──所计算截面(最处列螺栓处)上高强螺栓数目；取 n", False)
                WriteDownNote("1", False)
                InsertLineStringEx("=" & sngTest & "。", False)
            Case 1

                InsertLineStringEx("式中  N──轴心拉力或轴心压力,取 N=" & Sngs & "(N)；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("A", False)
                WriteDownNote("n", False)
                InsertStringEx("──净截面面积,取A", False)
                WriteDownNote("d", False)
                InsertStringEx("=" & sng_A & "(mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("A──构件的毛截面面积，取 A=" & sng_An & "(mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("Av──构件的抗剪切截面面积，取 Av=" & sng_A1 & "(mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("f──钢材的抗拉强度设计值，取 f=" & sngfy & "(N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                InsertLineStringEx("n──在节点或拼接处，构件一端连接的高强螺栓数目,取 n=" & sng_n & "；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("n", False)
                WriteDownNote("1", False)
                InsertStringEx("──所计算截面(最处列螺栓处)上高强螺栓数目；取 n", False)
                WriteDownNote("1", False)
                InsertLineStringEx("=" & sngTest & "；", False)
                WriteSpaceEx(6, False)
                InsertLineStringEx("l──构件的计算长度,取 l=" & sng_l & "(mm)；", False)
                WriteSpaceEx(6, False)
                InsertLineStringEx("i──构件的回转半径,取 i=" & sng_i0 & "(mm)；", False)
                WriteSpaceEx(6, False)
                PowerBmp.InsertLaDing(App.Path() & "/", 5, False)
                InsertStringEx("──轴心受压构件的稳定系数,", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 7, False)
                InsertStringEx("=l/i计算得到的构件柔度系数作为参数查表得 ", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 5, False)
                ' The stability factor shown here is whatever yTable.Getφ1 returns for l/i with −1
                ' as its second argument. The same call is repeated in the results block, so both
                ' show the same value for the same inputs.
                InsertLineStringEx("=" & yTable.Getφ1(sng_l / sng_i0, -1) & "；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("f", False)
                WriteDownNote("y", False)
                InsertStringEx("──钢材的屈服强度，取 f", False)
                WriteDownNote("y", False)
                InsertStringEx("=" & sng_YD & "(N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")。", False)
            Case 2
                InsertStringEx("式中  M", False)
                WriteDownNote("x", False)
                InsertStringEx("，M", False)
                WriteDownNote("y", False)
                InsertLineStringEx("──绕x轴和y轴的弯矩，分别取 " & sng_Mx & "N.mm," & sng_My & "N.mm；", False)
                WriteSpaceEx(6, False)
                PowerBmp.InsertLaDing(App.Path() & "/", 3, False)
                WriteDownNote("x", False)
                InsertStringEx(",", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 3, False)
                WriteDownNote("y", False)
                InsertLineStringEx("──截面塑性发展系数，分别取 " & sng_Mxc & "," & sng_Myc & "；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("W", False)
                WriteDownNote("nx", False)
                InsertStringEx(",W", False)
                WriteDownNote("ny", False)
                InsertStringEx("──对x轴和y轴的净截面抵抗矩,分别取 " & sng_WnX & "mm", False)
                WriteUpNote("3", False)
                InsertStringEx("," & sng_Y & "mm", False)
                WriteUpNote("3", False)
                InsertLineStringEx("；", False)
                WriteSpaceEx(6, False)
                InsertLineStringEx("V──计算截面沿腹板平面作用的剪力,取 V=" & Sng_VF & "(N)；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("S──计算剪力处以上毛截面对中和轴的面积矩,取 S=" & sng_U1 & "(mm", False)
                WriteUpNote("3", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("I──毛截面惯性矩,取 I=" & sng_Maxs & "(mm", False)
                WriteUpNote("4", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("t", False)
                WriteDownNote("w", False)
                InsertStringEx("──腹板厚度,取 t", False)
                WriteDownNote("w", False)
                InsertLineStringEx("=" & sng_p1 & "(mm)；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("f", False)
                WriteDownNote("v", False)
                InsertStringEx("──钢材的抗剪强度设计值,取 f", False)
                WriteDownNote("v", False)
                InsertStringEx("=" & Sng_RSl & "(N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                WriteSpaceEx(6, False)
                PowerBmp.InsertLaDing(App.Path() & "/", 5, False)
                InsertStringEx("──集中荷载增大系数,取 ", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 5, False)
                InsertLineStringEx("=" & sngF & "；", False)
                WriteSpaceEx(6, False)
                InsertLineStringEx("F──集中荷载对动力荷载应考虑的动力系数,取 F=" & Sng_p0 & "；", False)
                WriteSpaceEx(6, False)
                InsertStringEx("l", False)
                WriteDownNote("z", False)
                InsertStringEx("──集中荷载在腹板计算高度上边缘的假定分布长度,取 l", False)
                WriteDownNote("z", False)
                InsertLineStringEx("=" & Sng_Lz & "(mm)。", False)
        End Select
        WriteT2("三、计算结果：", False)
        Select Case sngTMCL
            Case 0
                ' Case 0 takes the largest of up to three stresses: N/An, the bolted-section value
                ' (1−0.5·n1/n)·N/An, and N/A. Example: N=500000, net 2000, gross 2400, n=8, n1=2
                ' give 250.00, 218.75 and 208.33. The maximum is 250.00, which fails against
                ' f=215.
                sngtmp = Format(Sngs / sng_A, "0.00")
                InsertStringEx("1,轴心受拉构件强度 ", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 9, False)
                InsertStringEx("=N/A", False)
                WriteDownNote("n", False)
                InsertStringEx("=" & Sngs & "/" & sng_A & "=" & sngtmp & "(N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                sng_12 = sngtmp
                ' The two extra stresses are computed only when n is non-zero, which also avoids
                ' dividing by n. With no bolts only N/An is compared, and a "no friction-type
                ' high-strength bolts" line is printed instead.
                If sng_n <> 0 Then '两种摩擦型高强螺栓处理方法
                    sngtmp = Format((1 - 0.5 * sngTest / sng_n) * Sngs / sng_A, "0.00")
                    If sng_12 < sngtmp Then
                        sng_12 = sngtmp
                    End If
                    InsertLineStringEx("2,摩擦型高强螺栓连接处的强度: ", False)
                    PowerBmp.InsertLaDing(App.Path() & "/", 9, False)
                    InsertStringEx("=(1-0.5×" & sngTest & "/" & sng_n & ")×" & Sngs & "/" & sng_A, False)
                    InsertStringEx("=" & Format(sngtmp, "0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    InsertLineStringEx(")；", False)
                    sng_f = sngtmp
                    sngtmp = Format(Sngs / sng_An, "0.00")
                    If sng_12 < sngtmp Then
                        sng_12 = sngtmp
                    End If
                    PowerBmp.InsertLaDing(App.Path() & "/", 9, False)
                    InsertStringEx("=N/A=" & Sngs & "/" & sng_An & "=" & Format(sngtmp, "0.00") & "(N/mm", False)
                    WriteUpNote("2", False)
                    InsertLineStringEx(")；", False)
                Else
                    InsertLineStringEx("2,摩擦型高强螺栓连接处的强度: 无摩擦型高强螺栓!", False)
                End If
                ' This verdict is written straight into the control rather than through WriteW.
                ' The colour is set again before every segment so that the text after each note
                ' keeps it.
                frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)
                ' Equality with f passes; only a strictly greater maximum fails and clears
                ' gblnOpt.
                If sng_12 > sngfy Then
                    frmTestMyControl.MyRechTxt1.InsertString("由于计算的最大强度σ", True)
                    WriteDownNote("max", True)
                    frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)
                    frmTestMyControl.MyRechTxt1.InsertString("=" & sng_12 & "N/mm", True)
                    WriteUpNote("2", True)
                    frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)
                    frmTestMyControl.MyRechTxt1.InsertString(",大于承载力设计值:" & sngfy & "N/mm", True)
                    WriteUpNote("2", True)
                    frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)
                    frmTestMyControl.MyRechTxt1.InsertLineString("，故不满足要求!", True)

                    gblnOpt = False
                Else
                    frmTestMyControl.MyRechTxt1.InsertString("由于计算的最大强度σ", False)
                    WriteDownNote("max", False)
                    frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0) '注意把输出颜色放在输出赋值的前面
                    frmTestMyControl.MyRechTxt1.InsertString("=" & sng_12 & "N/mm", False)
                    WriteUpNote("2", False)

                    frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)
                    frmTestMyControl.MyRechTxt1.InsertString(",不大于承载力设计值:" & sngfy & "N/mm", False)
                    WriteUpNote("2", False)
                    frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)
                    frmTestMyControl.MyRechTxt1.InsertLineString("，故满足要求!", False)

                End If
            Case 1
                ' The compression strength part is the same as the tension case, except that with
                ' no bolts it prints nothing for step 2, and the verdict uses WriteW.
                sngtmp = Format(Sngs / sng_A, "0.00")
                InsertStringEx("1,轴心受压构件强度 ", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 9, False)
                InsertStringEx("=N/A", False)
                WriteDownNote("n", False)
                InsertStringEx("=" & Sngs & "/" & sng_A & "=" & sngtmp & "(N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                sng_12 = sngtmp
                If sng_n <> 0 Then '两种摩擦型高强螺栓处理方法
                    sngtmp = Format((1 - 0.5 * sngTest / sng_n) * Sngs / sng_A, "0.00")
                    If sng_12 < sngtmp Then
                        sng_12 = sngtmp
                    End If
                    InsertLineStringEx("2,摩擦型高强螺栓连接处的强度: ", False)
                    PowerBmp.InsertLaDing(App.Path() & "/", 9, False)
                    InsertStringEx("=(1-0.5×" & sngTest & "/" & sng_n & ")×" & Sngs & "/" & sng_A, False)
                    InsertStringEx("=" & Format(sngtmp, "0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    InsertLineStringEx(")；", False)
                    sng_f = sngtmp
                    sngtmp = Format(Sngs / sng_An, "0.00")
                    If sng_12 < sngtmp Then
                        sng_12 = sngtmp
                    End If
                    PowerBmp.InsertLaDing(App.Path() & "/", 9, False)
                    InsertStringEx("=N/A=" & Sngs & "/" & sng_An & "=" & Format(sngtmp, "0.00") & "(N/mm", False)
                    WriteUpNote("2", False)
                    InsertLineStringEx(")；", False)
                End If
                If sng_12 > sngfy Then
                    WriteW("由于计算的最大强度σ&max&=" & sng_12 & "N/mm#2#,大于承载力设计值:" & sngfy & "N/mm#2#，故不满足要求!", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("由于计算的最大强度σ&max&=" & sng_12 & "N/mm#2#,不大于承载力设计值:" & sngfy & "N/mm#2#，故满足要求!", True, True, False)
                End If
                ' Stability is N/(φ·A) using the gross area sng_An, with φ from yTable.Getφ1 at
                ' l/i, compared with the same f as the strength check. An i of zero would make the
                ' l/i argument divide by zero.
                sng_f = Format(Sngs / (yTable.Getφ1(sng_l / sng_i0, -1) * sng_An), "0.00")
                ' Step numbers shift with the bolt count. With bolts, stability is step 3 and
                ' shear step 4. Without them there is no step 2, so they become 2 and 3. Both
                ' branches print the same formula.
                If sng_n <> 0 Then
                    InsertStringEx("3,轴心受压构件稳定性计算: N/", False)
                    PowerBmp.InsertLaDing(App.Path() & "/", 9, False)
                    InsertStringEx("A= " & Sngs & "/(" & yTable.Getφ1(sng_l / sng_i0, -1) & "×" & sng_An & ")=" & sng_f & "(N/mm", False)
                Else
                    InsertStringEx("2,轴心受压构件稳定性计算: N/", False)
                    PowerBmp.InsertLaDing(App.Path() & "/", 9, False)
                    InsertStringEx("A= " & Sngs & "/(" & yTable.Getφ1(sng_l / sng_i0, -1) & "×" & sng_An & ")=" & sng_f & "(N/mm", False)
                End If
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                If sng_f > sngfy Then
                    WriteW("其计算结果大于承载力设计值:" & sngfy & "N/mm#2#，故不满足要求!", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("其计算结果不大于承载力设计值:" & sngfy & "N/mm#2#，故满足要求!", True, True, False)
                End If
                InsertLineStringEx("", False)
                ' The member shear is computed rather than read, so it overwrites the Sng_VF input
                ' for the rest of the method: A·f·√(fy/235)/85. Example: A=2400, f=215, fy=235
                ' give 2400×215×1/85≈6070.59 N.
                Sng_VF = Format(sng_An * sngfy * Sqrt(sng_YD / 235) / 85, "0.00")
                If sng_n <> 0 Then '按构件受力类别 计算不一样
                    InsertStringEx("4,轴心受压构件剪力计算: V=" & sng_An & "×" & sngfy & "×(" & sng_YD & "/235)", False)
                Else
                    InsertStringEx("3,轴心受压构件剪力计算: V=" & sng_An & "×" & sngfy & "×(" & sng_YD & "/235)", False)
                End If
                WriteUpNote("1/2", False)
                InsertLineStringEx("/85=" & Format(Sng_VF, "0.00") & "(N)。", False)
                ' The shear stress divides by the shear area Av and is compared with sng_φ1.
                ' Continuing the example, Av=1000 gives ≈6.07 N/mm².
                sng_fv = Format(Sng_VF / sng_A1, "0.00")
                WriteZWL_U_D("构件抗剪强度计算值：fv = " & Sng_VF & "/" & sng_A1 & "=" & sng_fv & "N/mm#2#", True, False)
                If sng_fv > sng_φ1 Then
                    WriteW("构件抗剪强度计算值大于抗剪强度设计值:" & sng_φ1 & "N/mm#2#，故不满足要求!", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("构件抗剪强度计算值不大于抗剪强度设计值:" & sng_φ1 & "N/mm#2#，故满足要求!", True, True, False)
                End If
            Case 2
                ' This is biaxial bending strength, Mx/(γx·Wnx)+My/(γy·Wny). Example: Mx=5e7,
                ' γx=1.05, Wnx=3e5 give 158.73; My=1e6, γy=1.2, Wny=5e4 give 16.67; the total is
                ' 175.40 N/mm². With My=0 only the x term remains.
                sng_f = Format(sng_Mx / (sng_Mxc * sng_WnX) + sng_My / (sng_Myc * sng_Y), "0.00")
                InsertStringEx("1,受弯的实腹构件，其杭弯强度计算　M", False)
                WriteDownNote("x", False)
                InsertStringEx("/", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 7, False)
                WriteDownNote("x", False)
                InsertStringEx("W", False)
                WriteDownNote("nx", False)
                InsertStringEx("+W", False)
                WriteDownNote("y", False)
                InsertStringEx("/", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 7, False)
                WriteDownNote("y", False)
                InsertStringEx("W", False)
                WriteDownNote("ny", False)
                InsertStringEx("=" & sng_Mx & "/(" & sng_Mxc & "×" & sng_WnX & ")+" & sng_My & "/(" & sng_Myc & "×" & sng_Y & ")", False)
                InsertStringEx("=" & Format(sng_f, "0.00") & "(N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)
                ' Bending strength is compared with Sng_f1, read from its own Data key, while the
                ' later bending checks compare with sngfy. Equality passes.
                If sng_f > Sng_f1 Then
                    frmTestMyControl.MyRechTxt1.InsertString("其抗弯强度大于承载力设计值:" & Sng_f1 & "N/mm", True)
                    WriteUpNote("2", True)
                    frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)
                    frmTestMyControl.MyRechTxt1.InsertLineString("，故不满足要求!", True)
                    gblnOpt = False
                Else
                    frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
                    frmTestMyControl.MyRechTxt1.InsertString("其抗弯强度不大于承载力设计值:" & Sng_f1 & "N/mm", False)
                    WriteUpNote("2", False)
                    frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
                    frmTestMyControl.MyRechTxt1.InsertLineString("，故满足要求!", False)

                End If
                InsertLineStringEx("", False)
                ' This is web shear τ=V·S/(I·tw). Example: V=2e5, S=2e5, I=5e7, tw=8 give
                ' 4e10/4e8=100.00 N/mm², compared with Sng_RSl.
                sng_f = Format(Sng_VF * sng_U1 / (sng_Maxs * sng_p1), "0.00")
                InsertStringEx("2,受弯的实腹构件，其抗剪强度计算：", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 16, False)
                InsertStringEx("=VS/It", False)
                WriteDownNote("w", False)
                InsertStringEx("=" & Sng_VF & "×" & sng_U1 & "/(" & sng_Maxs & "×" & sng_p1 & ")", False)
                InsertLineStringEx("=" & Format(sng_f, "0.00") & "(N)；", False)
                If sng_f > Sng_RSl Then
                    WriteW("其抗剪强度大于承载力设计值:" & Sng_RSl & "N/mm#2#，故不满足要求!", False, True, True)
                    gblnOpt = False
                Else

                    WriteW("其抗剪强度不大于承载力设计值:" & Sng_RSl & "N/mm#2#，故满足要求!", True, True, False)
                End If
                InsertLineStringEx("", False)
                ' Local bearing is computed only when sng_lb is non-zero. The result is the
                ' product of the two factor inputs divided by web thickness times the spread
                ' length lz, for example 1.0×150000/(8×200)=93.75 N/mm². It is compared with
                ' sngfy.
                If sng_lb <> 0 Then
                    ' Visual Basic names are case-insensitive, so Sng_f and sng_f are one
                    ' variable. Each check overwrites the previous result, and Sng_f1 is a
                    ' separate name.
                    Sng_f = Format(sngF * Sng_p0 / (sng_p1 * Sng_Lz), "0.00")
                    InsertStringEx("3,局部承压强度计算：σ", False)
                    WriteDownNote("c", False)
                    InsertStringEx("=" & sngF & "×" & Sng_p0 & "/(" & sng_p1 & "×" & Sng_Lz & ")", False)
                    InsertStringEx("=" & Format(Sng_f, "0.00") & "(N/mm", False)
                    WriteUpNote("2", False)
                    InsertLineStringEx(")；", False)
                    If Sng_f > sngfy Then
                        WriteW("其计算结果大于承载力设计值:" & sngfy & "N/mm#2#，故不满足要求!", False, True, True)
                        gblnOpt = False
                    Else
                        WriteW("其计算结果不大于承载力设计值:" & sngfy & "N/mm#2#，故满足要求!", True, True, False)
                    End If
                End If
                ' This is overall stability about x, Mx/(φb·Wx), using the gross modulus sng_WX
                ' and φb from yTable.Getφ1 at sng_l0/sng_W2. Example: Mx=5e7, φb=0.8, Wx=3.2e5
                ' give ≈195.31 N/mm² against sngfy.
                Sng_f = Format(sng_Mx / (yTable.Getφ1(sng_l0 / sng_W2, -1) * sng_WX), "0.00")
                ' The step numbers depend on whether the local bearing step was printed: 4 and 5
                ' with it, 3 and 4 without. The same flag is tested again before the biaxial step.
                If sng_lb <> 0 Then
                    InsertStringEx("4,在最大刚度主平面内受弯的构件，其整体稳定性计算：", False)
                Else
                    InsertStringEx("3,在最大刚度主平面内受弯的构件，其整体稳定性计算：", False)
                End If

                InsertStringEx("M", False)
                WriteDownNote("x", False)
                InsertStringEx("/", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 5, False)
                WriteDownNote("b", False)
                InsertStringEx("w", False)
                WriteDownNote("x", False)
                InsertStringEx("=" & sng_Mx & "/(" & yTable.Getφ1(sng_l0 / sng_W2, -1) & "×" & sng_WX & ")", False)
                InsertStringEx("=" & Format(Sng_f, "0.00") & "(N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                If Sng_f > sngfy Then
                    WriteW("其计算结果大于承载力设计值:" & sngfy & "N/mm#2#，故不满足要求!", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("其计算结果不大于承载力设计值:" & sngfy & "N/mm#2#，故满足要求!", True, True, False)
                End If
                InsertLineStringEx("", False)
                ' Biaxial stability adds My/(γy·Wy), using the gross y modulus, to the x term
                ' above. Continuing the example with My=1e6, γy=1.2, Wy=5e4 gives
                ' 195.31+16.67≈211.98 N/mm².
                Sng_f = Format(sng_Mx / (yTable.Getφ1(sng_l0 / sng_W2, -1) * sng_WX) + sng_My / (sng_Myc * sng_WY), "0.00")
                If sng_lb <> 0 Then
                    InsertStringEx("5,在两个主平面受弯的工字形截面构件，其整体稳定性计算：", False)
                Else
                    InsertStringEx("4,在两个主平面受弯的工字形截面构件，其整体稳定性计算：", False)
                End If
                InsertStringEx("M", False)
                WriteDownNote("x", False)
                InsertStringEx("/", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 5, False)
                WriteDownNote("b", False)
                InsertStringEx("w", False)
                WriteDownNote("x", False)
                InsertStringEx("+M", False)
                WriteDownNote("y", False)
                InsertStringEx("/", False)
                PowerBmp.InsertLaDing(App.Path() & "/", 7, False)
                WriteDownNote("y", False)
                InsertStringEx("W", False)
                WriteDownNote("y", False)
                InsertStringEx("=" & sng_Mx & "/(" & yTable.Getφ1(sng_l0 / sng_W2, -1) & "×" & sng_WX & ")", False)
                InsertStringEx("+" & sng_My & "/(" & sng_Myc & "×" & sng_WY & ")", False)
                InsertStringEx("=" & Format(Sng_f, "0.00") & "(N/mm", False)
                WriteUpNote("2", False)
                InsertLineStringEx(")；", False)
                If Sng_f > sngfy Then
                    WriteW("其计算结果大于承载力设计值:" & sngfy & "N/mm#2#，故不满足要求!", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("其计算结果不大于承载力设计值:" & sngfy & "N/mm#2#，故满足要求!", True, True, False)
                End If
                InsertLineStringEx("", False)
        End Select
    End Sub
End Class
