' Writes part of a formwork-support calculation report into the rich text box
' frmTestMyControl.MyRechTxt1: the fastener anti-slip check, the slab longitudinal-tube checks and
' the timber-joist section. Every number comes from a sequential file opened under nFileNum. Each
' method reads its values with Input in a fixed order and prints them with headings, formula
' images and sub- or superscript notes, so the order of Input calls must match the order in which
' the file was written, because one extra or missing read shifts every later value. Moments,
' stresses and deflections are read ready-made rather than recomputed here, and each failed check
' sets the shared flag gblnOpt to False.
Partial Public Class Jsj_SMB_High_SP
    Inherits ClsBK
    '5.4.5 纵向或横向水平杆与立杆连接时，
    '   扣件抗滑承载力可按式（5.4.5）计算：
    'R≤Rc	(5.4.5)
    'Rc——扣件抗滑承载力设计值，按表5.1.7采用；
    'R——纵向或横向水平杆传给立杆的竖向作用力设计值。
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        '模板及其支架是否存在扣件
        Dim fKouJian_Str As Single
        Dim nZW_Type As Integer
        With frmTestMyControl.MyRechTxt1
            ' The first value is a mode flag. 0 means no load reaches the uprights through the
            ' horizontal bars, 2 switches the printed inequality to the 1.05R form, and any other
            ' value prints plain R ≤ Rc.
            Input(nFileNum, nZW_Type)
            .InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)
            WriteSpace(32, False)
            If nZW_Type = 2 Then
                .InsertString("1.05R ≤ R", False)
            Else
                .InsertString("R ≤ R", False)
            End If
            WriteDownNote("c", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' This is the single-fastener capacity. The double-fastener value is derived as
            ' capacity × 12 / 8, so 8.00 kN for a single fastener prints 12.00 kN for a double
            ' one.
            Input(nFileNum, fKouJian_Str)
            .InsertString("其中 R", False)
            WriteDownNote("c", False)
            .InsertString(" —— 扣件抗滑承载力设计值," & _
                          "单扣件取" & Format(fKouJian_Str, "###0.00") & "kN," & _
                          "双扣件取" & Format(fKouJian_Str * 12.0 / 8.0, "###0.00") & "kN；", False)
            .InsertLineString("", False)
            .InsertString("　　 R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
            .InsertLineString("", False)
            ' With flag 0 the method stops after two reads (flag and capacity); otherwise it
            ' consumes four, so the file writer must follow the same branch.
            If nZW_Type = 0 Then
                .InsertLineString("上部荷载没有通过纵向或横向水平杆传给立杆，无需计算。", False)
            Else
                ' fKouJian_Str is reused here: the capacity read earlier is overwritten by the
                ' maximum support reaction R, and only R is printed from this point.
                Input(nFileNum, fKouJian_Str)
                .InsertString("计算中R取最大支座反力，R=" & Format(fKouJian_Str, "###0.00") & "kN", False)
                .InsertLineString("", False)
                ' nZW_Type is reused for the result code. 1 means a single fastener passes, 2
                ' means single fails but double passes, and any other value means double fails
                ' too.
                Input(nFileNum, nZW_Type)
                If nZW_Type = 1 Then
                    WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
                ElseIf nZW_Type = 2 Then
                    WriteW("单扣件抗滑承载力的设计计算不满足要求," & _
                           "故采用双扣件,满足抗滑承载力要求!", True, True, False)
                Else
                    WriteW("双扣件抗滑承载力的设计计算不满足要求," & _
                           "建议可以考虑调整立杆纵距或排距!", False, True, True)
                    ' Only the failing case touches gblnOpt, and it only ever sets it to False, so
                    ' one failed check anywhere in the report leaves the flag cleared.
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
            End If
        End With
    End Sub
    'Rec-单旋抗滑木香连接时，单扣件的抗滑承载力设计值;双扣件取不大于设计值的80%
    Private Sub WriteKouJian_FF_SH(ByVal nFileNum As Integer, ByVal strPath As String)
        '模板及其支架是否存在扣件
        Dim fKouJian_Str As Single
        Dim fZWL_Force As Single      '木方作用于其下模板或支架的作用力
        Dim nZWZWL_Type As Integer    '钢管或木方作为次楞验算控制条件
        Dim nZWL_Type As Integer      '木方作为纵楞受力大小判断
        With frmTestMyControl.MyRechTxt1
            ' Reads the structure-type flag and then the single-fastener capacity, both
            ' unconditionally, before deciding whether the force and the result code follow.
            Input(nFileNum, nZWZWL_Type)
            Input(nFileNum, fKouJian_Str)
            '求出模板及支撑体系的结构形式
            If nZWZWL_Type <> 0 Then
                Input(nFileNum, fZWL_Force)
                Input(nFileNum, nZWL_Type)
            End If
            If nZWZWL_Type = 0 Then
                WriteZWL("上部荷载没有通过纵向或横向水平杆传给立杆，无需计算。", True, False)
            Else
                WriteZWL("依据横向钢管或纵向钢管验算，其最大支座反力为：Fz = " & Format(fZWL_Force, "###0.00") & "kN", True, False)
                ' Flag 1 is a single-layer support, where V equals Fz. Any other non-zero flag is
                ' two or more layers, where V = 1.05Fz, e.g. Fz 10.00 kN prints
                ' 1.05×10.00=10.50kN.
                If nZWZWL_Type = 1 Then
                    WriteZWL_U_D("此例中模板支架为单层结构的支架，" & "V&6& = Fz = " & Format(fZWL_Force, "###0.00") & "kN", True, False)
                Else
                    WriteZWL_U_D("此例中模板支架为两层或以上结构的支架，" & "V&6& = 1.05Fz = 1.05×" & _
                                 Format(fZWL_Force, "###0.00") & "=" & Format(fZWL_Force * 1.05, "###0.00") & "kN", True, False)
                End If
                ' The result code picks the band. 1 is V below the capacity, 2 is V between the
                ' capacity and 1.5 times it, and anything else is V above 1.5 times it. With 8.00
                ' kN that gives bands below 8.00, from 8.00 to 12.00, and above 12.00 kN.
                If nZWL_Type = 1 Then
                    WriteZWL_U_D("V&6& < " & Format(fKouJian_Str, "###0.00") & "kN，扣件抗滑连接可采用单扣件，也可采用双扣件或可调托座。", True, False)
                    WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
                ElseIf nZWL_Type = 2 Then
                    WriteZWL_U_D(Format(fKouJian_Str, "###0.00") & "kN < V&6& < " & _
                                 Format(fKouJian_Str * 12.0 / 8.0, "###0.00") & "kN，" & _
                                 "扣件抗滑连接可采用双扣件，也可采用可调托座。", True, False)
                    WriteW("双扣件抗滑承载力的设计计算满足要求!", True, True, False)
                Else
                    WriteZWL_U_D("V&6& > " & Format(fKouJian_Str * 12.0 / 8.0, "###0.00") & "kN，扣件抗滑连接不能满足要求，应采用可调托座连接，" & _
                                 "也可通过调整立杆间距、数量，降低受力至V&6& < " & Format(fKouJian_Str * 12.0 / 8.0, "###0.00") & "kN，" & _
                                 "再采用扣件抗滑连接模式。", True, False)
                    WriteW("单扣件和双扣件抗滑承载力的设计计算不满足要求!", False, True, True)
                    ' Only the band above the double-fastener limit counts as a failure and clears
                    ' gblnOpt; the single and double bands both pass.
                    gblnOpt = False
                End If
                ' The tightening-torque note (40 to 65 N·m, with every anti-slip fastener checked)
                ' is printed after every non-zero case, whichever band was chosen.
                WriteZWL("提示：扣件紧固螺栓拧紧力矩应符合 40N.m<M<65N.m，并抗滑扣件必须全数做拧紧力矩检查验收。", True, False)
            End If
        End With
    End Sub
    '梁下小横杆的计算
    Private Sub WriteBeamSmallGan2(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        With frmTestMyControl.MyRechTxt1
            ' Reads nothing from the file, so calling it leaves the file position unchanged for
            ' whatever the caller reads next.
            .InsertLineString("", False)
            .InsertString("纵向钢管只起构造作用，通过扣件连接到立杆。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub
    '板下木方的计算
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fDead_L As Single  '脚手板的自重(kN / m2) 
        Dim fDead_Equ As Single   '堆放的自重线荷载(KN / m)  
        Dim fLive_Q As Single  '施工荷载标准值 (kN / m)
        Dim strName As String = ""
        ' Reading the name string first advances past it, so the load values below line up with
        ' the order in which the file was written.
        Input(nFileNum, strName)
        With frmTestMyControl.MyRechTxt1
            '第一部分荷载计算
            .InsertLineString("", False)
            .InsertString("木方按照均布荷载计算。", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            WriteT2("1." & "荷载的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' WriteLianLoad gets the same file number and reads from the same stream, so its
            ' values come before the three read next.
            WriteLianLoad(nFileNum, strPath)
            Input(nFileNum, fDead_L)
            Input(nFileNum, fDead_Equ)
            Input(nFileNum, fLive_Q)
            .InsertString("计算单元内的木方集中力为(" & Format(fDead_L, "###0.000") & "+", False)
            .InsertString(Format(fDead_Equ, "###0.000") & ")×", False)
            .InsertString(Format(fLive_Q, "###0.000"), False)
            ' This product is the one value computed here rather than read. For example, (0.300 +
            ' 0.500) × 1.200 prints =0.960kN.
            .InsertString("=" & Format((fDead_L + fDead_Equ) * fLive_Q, "###0.000") & "kN", False)
            .InsertLineString("", False)
        End With
        '第二部分木方计算
        With frmTestMyControl.MyRechTxt1
            SetBlackBold(False)
            WriteT2("2." & "木方的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' The timber calculation is delegated to ComMB_Fun.WriteBookFunction, which continues
            ' reading from the same file at the current position.
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1.0F, False)
        End With
    End Sub
    '板下小横杆的计算
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fDead_L As Single
        Dim fQ_SUM As Single
        Dim fLive_L As Single
        Dim fGKuanD As Single
        Dim fLiveL_Q As Single
        Dim fMMax As Single
        Dim nFy_Type As Integer     '强度验算结果类型
        Dim strName As String = ""
        ' The leading name string is consumed before the section properties so that WritePlateSect
        ' starts at its own values.
        Input(nFileNum, strName)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            ' WritePlateSect reads and prints the tube's section properties from the same file
            ' before any load value is read here.
            ComMB_Fun.WritePlateSect(nFileNum)
            WriteSpace(16, False)
            ' Image paths are built as strPath & "BMP\...", so strPath has to end with a path
            ' separator for the file to be found.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("纵向钢管计算简图", False)
            .InsertLineString("", False)
            WriteT2("1." & "荷载的计算：", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' Each load line takes its operands and its result from the file; the printed "="
            ' value is not recomputed, so the equation only agrees if the file does.
            Input(nFileNum, fDead_L)
            Input(nFileNum, fQ_SUM)
            Input(nFileNum, fLive_L)
            Input(nFileNum, fMMax)
            .InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：" & "", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString(" =" & Format(fDead_L, "###0.000") & "+", False)
            .InsertString(Format(fQ_SUM, "###0.000") & "×", False)
            .InsertString(Format(fLive_L, "###0.000") & "", False)
            .InsertString("=" & Format(fMMax, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' fDead_L, fQ_SUM and fMMax are reused for every load line, and each group of Input
            ' calls overwrites the previous line's values after they have been printed.
            Input(nFileNum, fDead_L)
            Input(nFileNum, fQ_SUM)
            Input(nFileNum, fMMax)
            .InsertString("(2)堆放材料的自重线荷载(kN/m)：" & "", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("21", False)
            .InsertString(" = " & Format(fDead_L, "###0.000") & "×", False)
            .InsertString(Format(fQ_SUM, "###0.000"), False)
            .InsertString("=" & Format(fMMax, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("(3)施工荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, fDead_L)
            Input(nFileNum, fQ_SUM)
            Input(nFileNum, fMMax)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("22", False)
            .InsertString(" = " & Format(fDead_L, "###0.000") & "×", False)
            .InsertString(Format(fQ_SUM, "###0.000"), False)
            .InsertString("=" & Format(fMMax, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' The live load q2 is printed as the sum of two read values, with the total also read
            ' rather than added here.
            Input(nFileNum, fDead_L)
            Input(nFileNum, fQ_SUM)
            Input(nFileNum, fMMax)
            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("2", False)
            .InsertString(" = " & Format(fDead_L, "###0.000") & "+", False)
            .InsertString(Format(fQ_SUM, "###0.000"), False)
            .InsertString("=" & Format(fMMax, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            WriteT2("2." & "抗弯强度计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)
            .InsertLineString("", False)
            .InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("最大弯矩计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            .InsertString("最大支座力计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100, 100, True, False)
            SetDefault(False)
            ' The factors printed in front of q1 and q2 come from the class fields fDeadL_XiShu
            ' and fLiveL_XiShu, not from the file; only the loads and results are read.
            Input(nFileNum, fDead_L)
            Input(nFileNum, fQ_SUM)
            .InsertString("静荷载 q1 = ", False)
            .InsertString("" & Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString("" & Format(fDead_L, "###0.000") & "=", False)
            .InsertString("" & Format(fQ_SUM, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, fDead_L)
            Input(nFileNum, fQ_SUM)
            Input(nFileNum, fLive_L)
            .InsertString("活荷载 q2 = ", False)
            .InsertString("" & Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString("" & Format(fDead_L, "###0.000") & "+", False)
            .InsertString("" & Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString("" & Format(fQ_SUM, "###0.000") & "=", False)
            .InsertString("" & Format(fLive_L, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' These four reads feed M = (0.10 q1 + 0.117 q2) × l², where the ×l² comes from
            ' printing the span and then WriteUpNote("2").
            Input(nFileNum, fDead_L)
            Input(nFileNum, fLive_L)
            Input(nFileNum, fQ_SUM)
            Input(nFileNum, fMMax)
            .InsertString("最大弯矩 M", False)
            WriteDownNote("max", False)
            .InsertString("=(0.10×" & Format(fDead_L, "###0.000") & "+", False)
            .InsertString("0.117×" & Format(fLive_L, "###0.000") & ")×", False)
            .InsertString("" & Format(fQ_SUM, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("=" & Format(fMMax, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            ' Only the result is read again here. The support-force line N = (1.1 q1 + 1.2 q2) × l
            ' reuses the q1, q2 and span values still held from the moment line.
            Input(nFileNum, fMMax)
            .InsertString("最大支座力 N = (1.1×" & Format(fDead_L, "###0.000"), False)
            .InsertString("+1.2×" & Format(fLive_L, "###0.00"), False)
            .InsertString(")×" & Format(fQ_SUM, "###0.00"), False)
            .InsertString("=" & Format(fMMax, "###0.000") & "kN", False)
            .InsertLineString("", False)
            ' Stress is printed as M × 10^6 / W, with the 6 from WriteUpNote coming straight after
            ' "×10", followed by the stress value read from the file.
            Input(nFileNum, fDead_L)
            Input(nFileNum, fQ_SUM)
            Input(nFileNum, fMMax)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" & Format(fDead_L, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(fQ_SUM, "###0.0"), False)
            .InsertString("=" & Format(fMMax, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' Result code 1 passes against the class field fSteelT_Strength, and any other value
            ' fails and clears gblnOpt.
            Input(nFileNum, nFy_Type)
            If nFy_Type = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)
            SetBlackBold(False)
            WriteT2("3." & "挠度计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100, True, False)
            SetDefault(False)
            ' The deflection section starts a fresh run of reads; the static load q1 here is a
            ' separate value from the bending q1.
            Input(nFileNum, fDead_L)

            .InsertString("静荷载 q1 = ", False)
            .InsertString("" & Format(fDead_L, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, fDead_L)
            Input(nFileNum, fQ_SUM)
            Input(nFileNum, fLive_L)

            .InsertString("活荷载 q2 = ", False)
            .InsertString("" & Format(fDead_L, "###0.000") & "+", False)
            .InsertString("" & Format(fQ_SUM, "###0.000") & "=", False)
            .InsertString("" & Format(fLive_L, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' Six values feed V = (0.677 q1 + 0.990 q2) × l⁴ / (100 × a × 10⁵ × b), with the
            ' result read last. They must appear in the file in exactly this order.
            Input(nFileNum, fDead_L)
            Input(nFileNum, fLiveL_Q)
            Input(nFileNum, fQ_SUM)
            Input(nFileNum, fLive_L)
            Input(nFileNum, fGKuanD)
            Input(nFileNum, fMMax)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(Format(fDead_L, "###0.000") & "+0.990×", False)
            .InsertString(Format(fLiveL_Q, "###0.000") & ")×", False)
            .InsertString(Format(fQ_SUM, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & Format(fLive_L, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fGKuanD, "###0.0") & ")", False)
            .InsertString("=" & Format(fMMax, "###0.000") & "mm", False)
            .InsertLineString("", False)
            ' The first value read here is the span printed in front of "/150". The pass code
            ' compares the deflection against both that span/150 and 10 mm.
            Input(nFileNum, fDead_L)
            Input(nFileNum, nFy_Type)
            If nFy_Type = 1 Then
                WriteW("纵向钢管的最大挠度小于" & Format(fDead_L, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" & Format(fDead_L, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
        End With
    End Sub
    '7.3.3-2 脚手架是由立杆和小横杆组成，不考虑纵向水平杆的作用。
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fZW_LHQM As Single
        Dim fGKuanD As Single
        Dim fLiveL_Q As Single
        Dim fDead_L As Single
        Dim fDeadL_Equ As Single
        Dim fMMax As Single
        Dim nFy_Type As Integer     '强度验算结果类型
        Dim strName As String = ""
        ' The name string is consumed first, as in WriteSlabGang1, so that the section and load
        ' helpers read their own values.
        Input(nFileNum, strName)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            ComMB_Fun.WritePlateSect(nFileNum)
            WriteT2("1." & "荷载的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' Unlike WriteSlabGang1, the load lines come from WriteLianLoad, which reads its
            ' values from the same stream.
            WriteLianLoad(nFileNum, strPath)
        End With
        '验算抗弯计算强度W
        With frmTestMyControl.MyRechTxt1
            WriteT2("2." & "抗弯强度计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' WriteLianMQ prints the moment part from the file before the three stress values
            ' below are read.
            WriteLianMQ(nFileNum, strPath)
            ' These three values give f = M × 10^6 / W = result, printed in the same layout as in
            ' WriteSlabGang1.
            Input(nFileNum, fZW_LHQM)
            Input(nFileNum, fGKuanD)
            Input(nFileNum, fMMax)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" & Format(fZW_LHQM, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(fGKuanD, "###0.0"), False)
            .InsertString("=" & Format(fMMax, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, nFy_Type)
            If nFy_Type = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
            .InsertLineString("", False)
            WriteT2("3." & "挠度计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' This is the same six-value deflection layout as in WriteSlabGang1: q1, q2, span, the
            ' two stiffness terms, then the result.
            Input(nFileNum, fZW_LHQM)
            Input(nFileNum, fDeadL_Equ)
            Input(nFileNum, fGKuanD)
            Input(nFileNum, fLiveL_Q)
            Input(nFileNum, fDead_L)
            Input(nFileNum, fMMax)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(Format(fZW_LHQM, "###0.000") & "+0.990×", False)
            .InsertString(Format(fDeadL_Equ, "###0.000") & ")×", False)
            .InsertString(Format(fGKuanD, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & Format(fLiveL_Q, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fDead_L, "###0.0") & ")", False)
            .InsertString("=" & Format(fMMax, "###0.000") & "mm", False)
            .InsertLineString("", False)
            ' The span for the span/150 limit is read again just before the pass code; code 1
            ' passes and anything else clears gblnOpt.
            Input(nFileNum, fZW_LHQM)
            Input(nFileNum, nFy_Type)
            If nFy_Type = 1 Then
                WriteW("纵向钢管的最大挠度小于" & Format(fZW_LHQM, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" & Format(fZW_LHQM, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)
        End With
    End Sub

End Class
