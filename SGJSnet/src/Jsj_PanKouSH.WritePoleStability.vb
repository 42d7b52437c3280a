Partial Public Class Jsj_PanKouSH : Inherits ClsBK

    ''' <summary>
    ''' Load section. It prints the four static parts, the live load and the optional wind values,
    ''' and it stores NGk and NQk for the foundation check.
    ''' </summary>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        'nFileNum:文件号码  strPath:执行文件夹路径(BMP文件夹上一个文件夹)
        Dim fValue_A As Single          '荷载或计算参数
        ' fValue_A to fValue_D take the factors of each load part and fValue_R takes its result.
        ' The next part overwrites them, and only the two totals are copied out, into NGk and NQk.
        Dim fValue_B As Single          '计算参数
        Dim fValue_C As Single          '计算参数
        Dim fValue_D As Single          '计算参数
        Dim fValue_R As Single          '计算结果
        '******************************************************************************************
        Dim nType_Flag As Integer       '类型或是否考虑风荷载
        Dim nJZ_VTOL As Integer         '计算结果判断
        ' These two codes are read at the start of each axial-force block and decide how many
        ' values that block holds.
        Dim nJZ_Opt As Integer          '计算节点高度值
        ' Holds the plank layer count, then the number of working levels, and finally a
        ' whole-number field inside the code 2 or 3 force blocks.
        Dim nBu_BanNum As Integer       '层数
        Dim strValue As String = ""
        ' Section label. It is read and not printed.
        Call Input(nFileNum, strValue)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", False)
            '1.脚手架自重产生的轴向力
            Call Input(nFileNum, fValue_A)        '每米立杆承受的结构自重标准值
            ' The first part reads five values: the per-metre weight, its multiplier, an optional
            ' second pair of factors and the result. The label before them is read and dropped.
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_D)
            Call Input(nFileNum, fValue_R)
            ' The same weight is shown to four decimals in the description and to three in the
            ' product below.
            .InsertString("(1)每米立杆承受的结构自重标准值(kN/m)；本例为" & Format(fValue_A, "###0.0000"), False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("N", False)
            Call WriteDownNote("G1", False)
            .InsertString(" = " & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.000"), False)
            ' The second product is printed only when its first factor exceeds 0.01. The result is
            ' printed from the file in either case.
            If fValue_C > 0.01 Then
                .InsertString("+" & Format(fValue_C, "###0.000") & "×", False)
                .InsertString(Format(fValue_D, "###0.000"), False)
            End If
            .InsertString("=" & Format(fValue_R, "###0.000") & "kN", False)
            .InsertLineString("", False)
            '2.脚手板的自重产生的轴向力
            Call Input(nFileNum, fValue_A)       '脚手板自重标准值
            ' The plank weight was read just before this type code, which only chooses the
            ' description.
            Call Input(nFileNum, nType_Flag)        '脚手板的类型
            .InsertString("(2)脚手板的自重标准值(kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString(")；", False)
            ' Types 0 to 3 each name a kind of plank. Any other type prints the unit header with
            ' no description, and the line is still closed.
            If nType_Flag = 0 Then
                .InsertString("本例采用冲压钢脚手板，标准值为" & Format(fValue_A, "###0.00"), False)
            ElseIf nType_Flag = 1 Then
                .InsertString("本例采用竹串片脚手板，标准值为" & Format(fValue_A, "###0.00"), False)
            ElseIf nType_Flag = 2 Then
                .InsertString("本例采用木脚手板，标准值为" & Format(fValue_A, "###0.00"), False)
            ElseIf nType_Flag = 3 Then
                .InsertString("本例采用竹笆片脚手板，标准值为" & Format(fValue_A, "###0.00"), False)
            End If
            .InsertLineString("", False)
            ' N_G2 is printed as A×n×B×(C+D). The layer count is an Integer and is printed without
            ' decimals.
            Call Input(nFileNum, nBu_BanNum)        '脚手板铺设的层数
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_D)
            Call Input(nFileNum, fValue_R)
            Call WriteSpace(12, False)
            .InsertString("N", False)
            Call WriteDownNote("G2", False)
            ' Printed as weight × layers × B × (C + D) = R, with R read from the file. For
            ' example, 0.300×2×1.500×(1.050+0.300)=1.215 kN.
            .InsertString(" = " & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(nBu_BanNum, "###0") & "×", False)
            .InsertString(Format(fValue_B, "###0.000") & "×(", False)
            .InsertString(Format(fValue_C, "###0.000") & "+", False)
            .InsertString(Format(fValue_D, "###0.000") & ")", False)
            ' "/2" appears only for plank type 1. The result is still the value read from the
            ' file.
            If nType_Flag = 1 Then
                .InsertString("/2", False)
            End If
            .InsertString("=" & Format(fValue_R, "###0.000") & "kN", False)
            .InsertLineString("", False)
            '3.栏杆和挡板自重产生的轴向力
            Call Input(nFileNum, fValue_A)       '栏杆和挡板自重标准值
            ' Same layout as the plank part: the weight was read just before, and this code from 0
            ' to 3 chooses the wording.
            Call Input(nFileNum, nType_Flag)        '栏杆的类型
            .InsertString("(3)栏杆与挡脚手板自重标准值(kN/m)；", False)
            If nType_Flag = 0 Then
                .InsertString("本例采用栏杆、冲压钢脚手板挡板，标准值为" & Format(fValue_A, "###0.00"), False)
            ElseIf nType_Flag = 1 Then
                .InsertString("本例采用栏杆、竹串片脚手板挡板，标准值为" & Format(fValue_A, "###0.00"), False)
            ElseIf nType_Flag = 2 Then
                .InsertString("本例采用栏杆、木脚手板挡板，标准值为" & Format(fValue_A, "###0.00"), False)
            ElseIf nType_Flag = 3 Then
                .InsertString("本例采用栏杆、竹笆片脚手板挡板，标准值为" & Format(fValue_A, "###0.00"), False)
            End If
            .InsertLineString("", False)
            ' nType_Flag has already served as the railing type. Here it is reused as a
            ' whole-number multiplier in N_G3.
            Call Input(nFileNum, nType_Flag)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_R)
            Call WriteSpace(12, False)
            .InsertString("N", False)
            Call WriteDownNote("G3", False)
            ' Printed as A×B×n, with the whole-number multiplier last. For example,
            ' 0.170×1.500×1=0.255 kN, where 0.255 comes from the file.
            .InsertString(" = " & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.000") & "×", False)
            .InsertString(Format(nType_Flag, "###0") & "", False)
            .InsertString("=" & Format(fValue_R, "###0.000") & "kN", False)
            .InsertLineString("", False)
            '4.安全设施荷载
            Call Input(nFileNum, fValue_A)       '安全网荷载
            ' The net load is read here and printed on its own line to three decimals before the
            ' N_G4 product.
            .InsertString("(4)吊挂的安全设施荷载，包括安全网(kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertString(Format(fValue_A, "###0.000"), False)
            .InsertLineString("", False)
            ' N_G4 reads two more factors and then the result. The result is not checked against
            ' their product.
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_R)
            Call WriteSpace(12, False)
            .InsertString("N", False)
            Call WriteDownNote("G4", False)
            .InsertString(" = " & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(fValue_B, "###0.000") & "×", False)
            .InsertString(Format(fValue_C, "###0.000"), False)
            .InsertString("=" & Format(fValue_R, "###0.000") & "kN", False)
            .InsertLineString("", False)
            '5.静荷载求和
            Call Input(nFileNum, fValue_R)       '静荷载
            ' This total is kept in NGk just below. WriteBaseForce later adds it into N_k.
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
            ' The total printed is the value read from the file, not a sum of the four parts shown
            ' above.
            .InsertString(" = " & Format(fValue_R, "###0.000") & "kN。", False)
            .InsertLineString("", False)
            '施工活荷载的计算
            NGk = fValue_R
            .InsertString("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", False)
            .InsertLineString("", False)
            ' Five reads: load per m², working levels, the two spacings and the halved total.
            Call Input(nFileNum, fValue_A)    '施工活荷载标准值
            Call Input(nFileNum, nBu_BanNum)   '施工层数
            Call Input(nFileNum, fValue_B)     '立杆的纵距
            Call Input(nFileNum, fValue_C)     '立杆的横距
            Call Input(nFileNum, fValue_R)     '施工活荷载总和的1/2取值
            .InsertString("经计算得到，活荷载标准值 N", False)
            Call WriteDownNote("Q", False)
            .InsertString(" = " & Format(fValue_A, "###0.000") & "×", False)
            .InsertString(Format(nBu_BanNum, "###0") & "×", False)
            .InsertString(Format(fValue_B, "###0.000") & "×", False)
            .InsertString(Format(fValue_C, "###0.000") & "/2", False)
            .InsertString("=" & Format(fValue_R, "###0.000") & "kN", False)
            .InsertLineString("", False)
            ' NQk is the other part of N_k in WriteBaseForce. Example: 3.0 kN/m² × 2 levels × 1.5
            ' × 0.9 / 2 = 4.050 kN.
            NQk = fValue_R
            '3.风荷载的计算
            Call Input(nFileNum, nType_Flag)        '是否考虑风荷载
            ' A flag of 1 reads four wind values. Any other value reads none of them, and the wind
            ' axial-force block below is skipped as well.
            If nType_Flag = 1 Then
                .InsertString("风荷载标准值应按照以下公式计算", False)
                .InsertLineString("", False)
                Call WriteSpace(4, False)           '空格
                ' The wind formula is an image from the BMP folder under strPath. Its three
                ' factors follow as separate reads.
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)           '插入BMP图形
                Call SetDefault(False)
                ' Each factor is printed as soon as it is read, so fValue_A, fValue_B and fValue_C
                ' are still needed for the product line below.
                Call Input(nFileNum, fValue_A)  '基本风压
                .InsertString("其中  W", False)
                Call WriteDownNote("0", False)
                .InsertString(" —— 基本风压(kN/m", False)
                Call WriteUpNote("2", False)
                .InsertString(")，    W", False)
                Call WriteDownNote("0", False)
                .InsertString(" = " & Format(fValue_A, "###0.000"), False)
                .InsertLineString("", False)
                Call Input(nFileNum, fValue_B)    '风荷载高度变化系数Uz
                .InsertString("      U", False)
                Call WriteDownNote("z", False)
                .InsertString(" —— 风荷载高度变化系数，U", False)
                Call WriteDownNote("z", False)
                .InsertString(" = " & Format(fValue_B, "###0.000"), False)
                .InsertLineString("", False)
                Call Input(nFileNum, fValue_C)       '风荷载体型系数Us
                .InsertString("     U", False)
                Call WriteDownNote("s", False)
                .InsertString(" —— 风荷载体型系数：    U", False)
                Call WriteDownNote("s", False)
                .InsertString(" = " & Format(fValue_C, "###0.000"), False)
                .InsertLineString("", False)
                ' W_k is read after its factors and printed beside their product. For example,
                ' 0.300×0.800×0.500 shows = 0.120 kN/m² when the file value agrees.
                Call Input(nFileNum, fValue_R)          '风荷载标准值
                .InsertString("经计算得到：W", False)
                Call WriteDownNote("k", False)
                .InsertString(" = " & Format(fValue_A, "###0.000") & "×", False)
                .InsertString(Format(fValue_B, "###0.000") & "×", False)
                .InsertString(Format(fValue_C, "###0.000"), False)
                .InsertString(" = " & Format(fValue_R, "###0.000") & "kN/m", False)
                Call WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)
            End If
            '4.立杆的内力
            If nType_Flag = 1 Then
                ' Used only in the wind case, where the live part carries the extra 0.9
                ' combination factor: 1.2N_G + 0.9×1.4N_Q.
                .InsertString("考虑风荷载时,立杆的轴向压力设计值计算公式", False)
                .InsertLineString("", False)
                .InsertString("    N = 1.2N", False)
                Call WriteDownNote("G", False)
                .InsertString(" + 0.9×1.4N", False)
                Call WriteDownNote("Q", False)
                .InsertLineString("", False)
                ' This branches on the node-height option. Codes 0 and 1 print the bottom axial
                ' force. Codes 2 and 3 read five values without printing them. Any other code
                ' reads nothing more, so the file must not hold a block for it.
                Call Input(nFileNum, nJZ_Opt)           '计算节点高度值
                Call Input(nFileNum, nJZ_VTOL)          '计算结果判断
                ' Codes 0 and 1 print the bottom force from three values. With nJZ_VTOL 1 or 2, a
                ' further three values follow, so the block holds 3 or 6 values after the two
                ' codes.
                If nJZ_Opt = 0 Or nJZ_Opt = 1 Then
                    Call Input(nFileNum, fValue_A)    '轴向力的标准值(静荷载)
                    Call Input(nFileNum, fValue_B)    '轴向力的标准值(活荷载)
                    Call Input(nFileNum, fValue_R)    '轴向力
                    .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
                    .InsertString("    N=1.2×", False)
                    ' The printed line reads, for example, 1.2×5.000+0.9×1.4×4.050=11.103kN, with
                    ' 11.103 itself read from the file.
                    .InsertString(Format(fValue_A, "###0.000") & "+0.9×1.4×", False)
                    .InsertString(Format(fValue_B, "###0.000") & "=", False)
                    .InsertString(Format(fValue_R, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                    ' VTOL values 1 and 2 add three more values after the bottom force. They are
                    ' read only to keep the file position aligned.
                    If nJZ_VTOL = 1 Or nJZ_VTOL = 2 Then
                        Call Input(nFileNum, fValue_A)
                        Call Input(nFileNum, fValue_B)
                        Call Input(nFileNum, fValue_R)
                    End If
                ElseIf nJZ_Opt = 2 Or nJZ_Opt = 3 Then
                    ' Five values are consumed without being printed. The third lands in
                    ' nBu_BanNum, whose level count has already been printed.
                    Call Input(nFileNum, fValue_A)
                    Call Input(nFileNum, fValue_B)
                    Call Input(nFileNum, nBu_BanNum)
                    Call Input(nFileNum, fValue_C)
                    Call Input(nFileNum, fValue_R)
                End If
            End If
            ' The no-wind combination is always written, and its block is always in the file
            ' whatever the wind flag was.
            .InsertLineString("不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            ' The no-wind heading and formula are written whichever wind flag was read.
            .InsertString("    N = 1.2N", False)
            Call WriteDownNote("G", False)
            .InsertString(" + 1.4N", False)
            Call WriteDownNote("Q", False)
            .InsertLineString("", False)
            ' The same two codes as in the wind block, read afresh. The values from the wind block
            ' are not reused.
            Call Input(nFileNum, nJZ_Opt)           '计算节点高度值
            Call Input(nFileNum, nJZ_VTOL)          '计算结果判断
            If nJZ_Opt = 0 Or nJZ_Opt = 1 Then
                Call Input(nFileNum, fValue_A)    '轴向力的标准值(静荷载)
                Call Input(nFileNum, fValue_B)    '轴向力的标准值(活荷载)
                Call Input(nFileNum, fValue_R)    '轴向力
                .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
                .InsertString("    N=1.2×", False)
                ' Example of the printed line: 1.2×5.000+1.4×4.050=11.670kN, with the result again
                ' coming from the file.
                .InsertString(Format(fValue_A, "###0.000") & "+1.4×", False)
                .InsertString(Format(fValue_B, "###0.000") & "=", False)
                .InsertString(Format(fValue_R, "###0.000") & "kN", False)
                .InsertLineString("", False)
                If nJZ_VTOL = 1 Or nJZ_VTOL = 2 Then
                    Call Input(nFileNum, fValue_A)
                    Call Input(nFileNum, fValue_B)
                    Call Input(nFileNum, fValue_R)
                End If
            ElseIf nJZ_Opt = 2 Or nJZ_Opt = 3 Then
                Call Input(nFileNum, fValue_A)
                Call Input(nFileNum, fValue_B)
                Call Input(nFileNum, nBu_BanNum)
                Call Input(nFileNum, fValue_C)
                Call Input(nFileNum, fValue_R)
            End If
            ' This is a second wind flag, separate from the one read above. It must be in the file
            ' even when the first flag was 0.
            Call Input(nFileNum, nType_Flag)        '是否考虑风荷载
            If nType_Flag = 1 Then
                ' The moment block is written only for flag 1. Any other value ends the section
                ' with nothing more read.
                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                Call WriteDownNote("W", False)
                .InsertLineString("计算公式", False)
                ' The formula text 0.9×1.4W_k l_a h²/10 is fixed. The numbers for it follow below.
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
                ' The moment is read before its three factors, unlike most blocks. Swapping these
                ' reads would print the moment as the wind pressure.
                Call Input(nFileNum, fValue_R)         '风荷载产生的弯矩
                Call Input(nFileNum, fValue_A)
                Call Input(nFileNum, fValue_B)
                Call Input(nFileNum, fValue_C)
                .InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                .InsertString("    M", False)
                Call WriteDownNote("w", False)
                ' The step h is printed twice to show h². Example:
                ' 0.9×1.4×0.300×1.500×1.800×1.800/10 = 0.184 kN·m.
                .InsertString("=0.9×1.4×" & Format(fValue_A, "###0.000") & "×", False)
                ' The factors appear in read order: W_k, then l_a, then h twice.
                .InsertString(Format(fValue_B, "###0.000") & "×", False)
                .InsertString(Format(fValue_C, "###0.000") & "×", False)
                .InsertString(Format(fValue_C, "###0.000") & "/10=", False)
                .InsertString(Format(fValue_R, "###0.000") & "kN.m", False)
                .InsertLineString("", False)
            End If
        End With
    End Sub
    'WritePoleStability********************************************************************
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)
        '*************************************************************************************
        Dim fValue_A As Single          '读入的数值
        ' fValue_A to fValue_D are scratch for the unloading block, where each group of reads
        ' reuses them. In the wind pass, fValue_A holds the moment.
        Dim fValue_B As Single          '读入的数值
        Dim fValue_C As Single          '读入的数值
        Dim fValue_D As Single          '读入的数值
        ' The four fCarry values are filled only inside the type 2 loop, one hanging point at a
        ' time.
        Dim fCarry_T1 As Single         '钢丝绳拉力T1
        Dim fCarry_T2 As Single         '钢丝绳拉力T2
        Dim fCarry_N1 As Single         '钢丝绳水平分力N1
        Dim fCarry_N2 As Single         '钢丝绳水平分力N2
        ' Pole area and section modulus, printed in cm² and cm³ and scaled to mm² and mm³ in the
        ' stress lines.
        Dim fPole_Aan_RPO_A As Single   '立杆的截面面积
        ' Holds φ from the file, in both the no-wind and the wind pass.
        Dim fRelat_L_Optb As Single     '稳定系数
        Dim fL_J1 As Single             '立杆步距
        Dim fI_Min_N As Single          '立杆的回转半径
        Dim fDY_SL0 As Single           '计算长度
        Dim fRelat_L_Opt As Single      '长细比
        ' Holds the bottom axial force in both passes, not only in the wind pass.
        Dim fStand_N_Wind As Single     '立杆的轴心压力设计值
        ' Axial force where single and double poles meet. It is always read but printed only when
        ' nPole_Single_N is non-zero.
        Dim fStand_N_Wind_Gua As Single '单双立杆交接位置的轴心压力设计值
        Dim fU_Math_Double As Single    '计算长度系数
        Dim fPole_W_RPO_A_Tube As Single '立杆的截面模量
        ' Reused for the computed stress, then [f], then the junction test value and the junction
        ' stress, so each value must be used before the next read.
        Dim fChang_bizi As Single       '强度值
        '*************************************************************************************
        Dim nDiaoHuan_D As Integer      '吊环的直径
        ' Holds the unloading type first and every pass flag after it.
        Dim nPole_N_Type As Integer     '卸荷类型或计算结果
        ' Read three times: before the no-wind pass, after it and after the wind pass. The read
        ' after the no-wind pass replaces the first, so it decides the wording of the wind pass.
        Dim nPole_Single_N As Integer   '立杆底部采用双立杆
        Dim nWind_Flag As Integer       '是否考虑风荷载
        Dim nNum_Diao_Dian As Integer   '吊点的数量
        Dim nFor_I As Integer           '计数器
        Dim strValue As String = ""
        ' Pole stability section. The unloading block, the pole type, and then the no-wind and
        ' wind checks follow in this fixed order.
        Call Input(nFileNum, strValue)    '工程名称
        ' A Double copy of the stress, made because fChang_bizi is overwritten by [f] before the
        ' stress line is printed.
        Dim fPole_MWK_N As Double       '钢管立杆受压强度计算值
        '******************************************************************************************
        If strValue <> "Pole_Result:" Then
            ' The pole diagram is inserted only when the label just read differs from
            ' "Pole_Result:".
            Call WriteSpace(16, False)           '空格
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CalLiGan.BMP", 100, 100, True, False)           '插入BMP图形
            Call SetDefault(False)
        End If
        ' Unloading type: 1 prints text only, 2 uses elastic supports, and 3 uses full unloading.
        ' Code 0 and any other value write nothing. This variable is reused later as a pass flag.
        Call Input(nFileNum, nPole_N_Type)      '卸荷类型
        ' The hanging-point count is always read, even when no unloading is computed. In type 2 it
        ' drives the loop over the points.
        Call Input(nFileNum, nNum_Diao_Dian)    '吊点的数量
        ' Type 1 prints one fixed sentence and reads nothing beyond the point count.
        If nPole_N_Type = 1 Then
            frmTestMyControl.MyRechTxt1.InsertString("卸荷吊点按照构造考虑，不进行计算。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ElseIf nPole_N_Type = 2 Then
            '脚手架分段卸荷方法及计算
            frmTestMyControl.MyRechTxt1.InsertString("0.卸荷计算[规范外内容，供参考]", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("卸荷吊点按照处按照弹性支点计算，计算如下图所示。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' The count is printed with no decimals as the number of added hanging points.
            frmTestMyControl.MyRechTxt1.InsertString("在脚手架全高范围内增加" & Format(nNum_Diao_Dian, "###0") & "吊点；", False)
            frmTestMyControl.MyRechTxt1.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call WriteSpace(16, False)           '空格
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XiH1.BMP", 100, 100, True, False)           '插入BMP图形
            Call SetDefault(False)
            frmTestMyControl.MyRechTxt1.InsertString("经过计算得到", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' Angle 1 takes four reads, three operands and then the angle. Angle 2 below takes
            ' three.
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_D)          '吊点1钢丝绳与水平面的夹角
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            Call WriteDownNote("1", False)
            ' Angle 1 is printed as arctg[A/(B+C)] and angle 2 as arctg[A/B]. The angles shown are
            ' the values read.
            frmTestMyControl.MyRechTxt1.InsertString("=arctg[" & Format(fValue_A, "###0.00"), False)
            frmTestMyControl.MyRechTxt1.InsertString("/(" & Format(fValue_B, "###0.00"), False)
            frmTestMyControl.MyRechTxt1.InsertString("+" & Format(fValue_C, "###0.00"), False)
            frmTestMyControl.MyRechTxt1.InsertString(")]=" & Format(fValue_D, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)          '吊点2钢丝绳与水平面的夹角
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            Call WriteDownNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertString("=arctg[" & Format(fValue_A, "###0.00"), False)
            frmTestMyControl.MyRechTxt1.InsertString("/" & Format(fValue_B, "###0.00"), False)
            frmTestMyControl.MyRechTxt1.InsertString("]=" & Format(fValue_C, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            '各吊点位置处的内力
            frmTestMyControl.MyRechTxt1.InsertString("考虑荷载组合，由上到下各吊点位置处内力计算为(kN)", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' Eight values are read for each point. A count of 0 skips the loop and reads nothing,
            ' so the file must hold exactly 8 × count values here.
            For nFor_I = 1 To nNum_Diao_Dian
                Call Input(nFileNum, fValue_A)
                Call Input(nFileNum, fValue_B)
                Call Input(nFileNum, fValue_C)
                Call Input(nFileNum, fValue_D)
                Call Input(nFileNum, fCarry_T1)
                Call Input(nFileNum, fCarry_T2)
                Call Input(nFileNum, fCarry_N1)
                Call Input(nFileNum, fCarry_N2)
                ' Each point is written as one indented line of eight labelled values, two
                ' decimals each.
                Call WriteSpace(4, False)
                frmTestMyControl.MyRechTxt1.InsertString("P1=" & Format(fValue_A, "###0.00") & "  ", False)
                frmTestMyControl.MyRechTxt1.InsertString("P2=" & Format(fValue_B, "###0.00") & "  ", False)
                frmTestMyControl.MyRechTxt1.InsertString("Z1=" & Format(fValue_C, "###0.00") & "  ", False)
                frmTestMyControl.MyRechTxt1.InsertString("Z2=" & Format(fValue_D, "###0.00") & "  ", False)
                frmTestMyControl.MyRechTxt1.InsertString("T1=" & Format(fCarry_T1, "###0.00") & "  ", False)
                frmTestMyControl.MyRechTxt1.InsertString("T2=" & Format(fCarry_T2, "###0.00") & "  ", False)
                frmTestMyControl.MyRechTxt1.InsertString("N1=" & Format(fCarry_N1, "###0.00") & "  ", False)
                frmTestMyControl.MyRechTxt1.InsertString("N2=" & Format(fCarry_N2, "###0.00") & "  ", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Next
            ' The legend comes after the loop, so it is written even when the count is 0.
            frmTestMyControl.MyRechTxt1.InsertString("其中P为集中荷载，Z弹性支点力，T钢丝绳拉力，N钢丝绳水平分力。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            '计算结果
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            frmTestMyControl.MyRechTxt1.InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_A, "###0.000") & "kN和", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_B, "###0.000") & "kN。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            frmTestMyControl.MyRechTxt1.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_A, "###0.000") & "kN和", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_B, "###0.000") & "kN。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' Four reads in the order largest tension, breaking force, safety factor, conversion
            ' factor. They are printed as factor × tension / conversion = breaking force.
            Call Input(nFileNum, fValue_A)      '钢丝绳的最大拉力
            Call Input(nFileNum, fValue_B)      '破断拉力
            Call Input(nFileNum, fValue_C)      '安全系数
            Call Input(nFileNum, fValue_D)      '换算系数
            frmTestMyControl.MyRechTxt1.InsertString("所有卸荷钢丝绳的最大拉力为", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_A, "###0.000") & "kN。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_C, "###0.000") & "×", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_A, "###0.000") & "/", False)
            ' The required breaking force is the safety factor × the largest tension / the
            ' conversion factor. Example: 6 × 10.000 / 0.850 = 70.588 kN.
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_D, "###0.000") & "=", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_B, "###0.000") & "kN。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' A message line from the file, printed in red exactly as read.
            Call Input(nFileNum, strValue)
            Call SetRed_Color(False)
            frmTestMyControl.MyRechTxt1.InsertString(strValue, False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call SetDefault(False)
            ' The ring formula and its 65 N/mm² limit are fixed text. Only the tension and the
            ' diameter come from the file.
            frmTestMyControl.MyRechTxt1.InsertString("吊环强度计算公式为    ", False)
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            frmTestMyControl.MyRechTxt1.InsertString(" = N / A < [f]", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
            Call WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertString("；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' Red is set before the two reads and cleared by SetDefault after the diameter line,
            ' so only that line is red.
            Call SetRed_Color(False)
            Call Input(nFileNum, fValue_A)       '吊环的拉力
            Call Input(nFileNum, nDiaoHuan_D)    '吊环的直径
            frmTestMyControl.MyRechTxt1.InsertString("经过计算得到，选择吊环的直径要至少", False)
            ' d = (T×4/π/65/2)^½, using 65 N/mm² and two sections per ring. For example, T = 20000
            ' N gives 195.9, and its square root is 14 mm. The diameter is read as an Integer.
            frmTestMyControl.MyRechTxt1.InsertString("(" & Format(fValue_A, "###0.000") & "×4/3.1416/65/2)", False)
            Call WriteUpNote("1/2", False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(nDiaoHuan_D, "###0") & "mm。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call SetDefault(False)
        ElseIf nPole_N_Type = 3 Then
            '脚手架分段完全卸荷方法及计算
            frmTestMyControl.MyRechTxt1.InsertString("0.卸荷计算[规范外内容，供参考]", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' Type 3 follows the same outline as type 2, with the load shared evenly over the
            ' points. It has no per-point loop, and its bottom forces come before its wire forces.
            frmTestMyControl.MyRechTxt1.InsertString("卸荷吊点按照完全卸荷计算方法。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("在脚手架全高范围内增加" & Format(nNum_Diao_Dian, "###0") & "吊点；", False)
            frmTestMyControl.MyRechTxt1.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("计算中脚手架的竖向荷载按照吊点数平均分配。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call WriteSpace(16, False)           '空格
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XiH2.BMP", 100, 100, True, False)           '插入BMP图形
            Call SetDefault(False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("经过计算得到", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' The angle reads match type 2: four values for angle 1 and three for angle 2.
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)
            Call Input(nFileNum, fValue_D)          '吊点1钢丝绳与水平面的夹角
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            Call WriteDownNote("1", False)
            frmTestMyControl.MyRechTxt1.InsertString("=arctg[" & Format(fValue_A, "###0.00"), False)
            frmTestMyControl.MyRechTxt1.InsertString("/(" & Format(fValue_B, "###0.00"), False)
            frmTestMyControl.MyRechTxt1.InsertString("+" & Format(fValue_C, "###0.00"), False)
            frmTestMyControl.MyRechTxt1.InsertString(")]=" & Format(fValue_D, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            Call Input(nFileNum, fValue_C)          '吊点2钢丝绳与水平面的夹角
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            Call WriteDownNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertString("=arctg[" & Format(fValue_A, "###0.00"), False)
            frmTestMyControl.MyRechTxt1.InsertString("/" & Format(fValue_B, "###0.00"), False)
            frmTestMyControl.MyRechTxt1.InsertString("]=" & Format(fValue_C, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            '计算结果
            Call Input(nFileNum, fValue_A)
            ' In type 3 the bottom axial forces come before the wire forces, which is the reverse
            ' of type 2. The file order differs between the types.
            Call Input(nFileNum, fValue_B)
            frmTestMyControl.MyRechTxt1.InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_A, "###0.000") & "kN和", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_B, "###0.000") & "kN。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_B)
            frmTestMyControl.MyRechTxt1.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_A, "###0.000") & "kN和", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_B, "###0.000") & "kN。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            '各吊点位置处的内力
            frmTestMyControl.MyRechTxt1.InsertString("考虑荷载组合，各吊点位置处内力计算为(kN)", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' Type 3 has a single set of T1, T2, F1 and F2 and no loop over the points.
            Call Input(nFileNum, fValue_A)      '钢丝绳拉力T1
            Call Input(nFileNum, fValue_B)      '钢丝绳拉力T2
            Call Input(nFileNum, fValue_C)      '钢丝绳水平分力F1
            Call Input(nFileNum, fValue_D)      '钢丝绳水平分力F2
            frmTestMyControl.MyRechTxt1.InsertString("T1=" & Format(fValue_A, "###0.00") & "  ", False)
            frmTestMyControl.MyRechTxt1.InsertString("T2=" & Format(fValue_B, "###0.00") & "  ", False)
            frmTestMyControl.MyRechTxt1.InsertString("F1=" & Format(fValue_C, "###0.00") & "  ", False)
            frmTestMyControl.MyRechTxt1.InsertString("F2=" & Format(fValue_D, "###0.00") & "  ", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("其中T钢丝绳拉力，F钢丝绳水平分力。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            '计算结果
            Call Input(nFileNum, fValue_A)      '钢丝绳的最大拉力
            Call Input(nFileNum, fValue_B)      '破断拉力
            Call Input(nFileNum, fValue_C)      '安全系数
            Call Input(nFileNum, fValue_D)      '换算系数
            ' From here on, the wire and ring block matches type 2 and is read in the same order.
            frmTestMyControl.MyRechTxt1.InsertString("所有卸荷钢丝绳的最大拉力为", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_A, "###0.000") & "kN。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_C, "###0.000") & "×", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_A, "###0.000") & "/", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_D, "###0.000") & "=", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fValue_B, "###0.000") & "kN。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call Input(nFileNum, strValue)
            Call SetRed_Color(False)
            frmTestMyControl.MyRechTxt1.InsertString(strValue, False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call SetDefault(False)
            frmTestMyControl.MyRechTxt1.InsertString("吊环强度计算公式为     ", False)
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            frmTestMyControl.MyRechTxt1.InsertString(" = T / A < [f]", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
            Call WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertString("；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call SetRed_Color(False)
            ' The ring tension and the diameter are the last two fields of the type 3 block.
            Call Input(nFileNum, fValue_A)       '吊环的拉力
            Call Input(nFileNum, nDiaoHuan_D)    '吊环的直径
            frmTestMyControl.MyRechTxt1.InsertString("经过计算得到，选择吊环的直径要至少", False)
            frmTestMyControl.MyRechTxt1.InsertString("(" & Format(fValue_A, "###0.000") & "×4/3.1416/65/2)", False)
            Call WriteUpNote("1/2", False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(nDiaoHuan_D, "###0") & "mm。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call SetDefault(False)
        End If
        ' 0 is a single pole. 1 is a double pole taken as twice one tube. 2 is a double pole taken
        ' as 2×0.7 = 1.4 times one tube. Any non-zero value switches the text to show two forces.
        Call Input(nFileNum, nPole_Single_N)      '立杆底部采用双立杆
        If nPole_Single_N = 1 Then
            frmTestMyControl.MyRechTxt1.InsertString("单双立杆交接位置和双立杆底部均需要立杆稳定性计算。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("双立杆底部的钢管截面面积和模量按照两倍的单钢管截面考虑。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ElseIf nPole_Single_N = 2 Then
            frmTestMyControl.MyRechTxt1.InsertString("单双立杆交接位置和双立杆底部均需要立杆稳定性计算。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("参照施工手册计算方法，双立杆底部的钢管截面面积和模量按照两倍的单钢管截面的0.7折减考虑。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        End If
        '******************************************************************************************
        Call WriteT3("1.不考虑风荷载时,立杆的稳定性计算", False)
        Call WriteSpace(4, False)           '空格
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)           '插入BMP图形
        Call SetDefault(False)
        ' The no-wind pass reads, in order: bottom N, junction N, i, u, h, l0, A, W, λ, φ, σ, [f]
        ' and the pass flag, then the pole type and test value of the junction block.
        Call Input(nFileNum, fStand_N_Wind)          '底部立杆的轴心压力设计值
        ' Both forces are always read. The junction force is printed only for a double pole.
        Call Input(nFileNum, fStand_N_Wind_Gua)      '单双立杆交接位置的轴心压力设计值
        If nPole_Single_N = 0 Then
            ' For a single pole only the bottom force is printed. The junction force just read is
            ' then left unused in the text.
            frmTestMyControl.MyRechTxt1.InsertString("其中 N —— 立杆的轴心压力设计值，N=" & Format(fStand_N_Wind, "###0.000") & "kN；", False)
        Else
            frmTestMyControl.MyRechTxt1.InsertString("其中 N —— 立杆的轴心压力设计值，底部N=" & Format(fStand_N_Wind, "###0.000") & "kN，", False)
            frmTestMyControl.MyRechTxt1.InsertString("单双立杆交接位置N=" & Format(fStand_N_Wind_Gua, "###0.000") & "kN；", False)
        End If
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' i is read in cm and printed to two decimals.
        Call Input(nFileNum, fI_Min_N)         '立杆的回转半径
        frmTestMyControl.MyRechTxt1.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(fI_Min_N, "###0.00") & "cm；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' k = 1.155 is fixed text and is not read. The l0 value below comes from the file.
        frmTestMyControl.MyRechTxt1.InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Call Input(nFileNum, fU_Math_Double)        '计算长度系数
        frmTestMyControl.MyRechTxt1.InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" & Format(fU_Math_Double, "###0.000") & "；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Call Input(nFileNum, fL_J1)             '立杆步距
        Call Input(nFileNum, fDY_SL0)           '计算长度（单位：m)
        frmTestMyControl.MyRechTxt1.InsertString("　　 l", False)
        Call WriteDownNote("0", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 计算长度 (m),由公式 l", False)
        Call WriteDownNote("0", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = kuh 确定，l", False)
        Call WriteDownNote("0", False)
        ' l0 = 1.155×u×h. For example, u = 1.5 and h = 1.8 give 3.119 m.
        frmTestMyControl.MyRechTxt1.InsertString("=1.155×" & Format(fU_Math_Double, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("×" & Format(fL_J1, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fDY_SL0, "###0.000") & "m；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' Net area in cm², printed to three decimals.
        Call Input(nFileNum, fPole_Aan_RPO_A)     '立杆的面积
        frmTestMyControl.MyRechTxt1.InsertString("　　 A", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 立杆净截面面积，A", False)
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fPole_Aan_RPO_A, "###0.000") & "cm", False)
        Call WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString("；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' W is printed here but does not appear in the no-wind stress line. The wind pass reads
        ' and prints its own value.
        Call Input(nFileNum, fPole_W_RPO_A_Tube)     '立杆的截面模量
        frmTestMyControl.MyRechTxt1.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
        frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fPole_W_RPO_A_Tube, "###0.000") & "cm", False)
        Call WriteUpNote("3", False)
        frmTestMyControl.MyRechTxt1.InsertString("；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Call Input(nFileNum, fRelat_L_Opt)     '长细比
        frmTestMyControl.MyRechTxt1.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 7, False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 由长细比，为", False)
        ' The display converts l0 from m to mm and i from cm to mm. The divisor is printed rounded
        ' to whole mm, while λ is read from the file. For example, i = 1.58 cm shows as 16, but λ
        ' is 3119/15.8 = 197.
        frmTestMyControl.MyRechTxt1.InsertString(Format(fDY_SL0 * 1000, "###0") & "/", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(fI_Min_N * 10, "###0") & "=", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(fRelat_L_Opt, "###0") & "；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' φ is printed to three decimals here but to two in the stress expression below.
        Call Input(nFileNum, fRelat_L_Optb)    '稳定系数
        frmTestMyControl.MyRechTxt1.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        Call WriteDownNote("0", False)
        frmTestMyControl.MyRechTxt1.InsertString("/i 的结果查表得到", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(fRelat_L_Optb, "###0.000") & "；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Call Input(nFileNum, fChang_bizi)    '钢管立杆受压强度计算值
        ' The stress is kept here because fChang_bizi is reused for [f] on the next read.
        fPole_MWK_N = fChang_bizi
        frmTestMyControl.MyRechTxt1.InsertString("　　 ", False)
        Call PowerBmp.InsertLaDing(strPath, 6, False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False)
        Call WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertLineString(")；", False)
        Call SetDefault(False)
        ' [f] overwrites fChang_bizi, so the stress shown next comes from fPole_MWK_N.
        Call Input(nFileNum, fChang_bizi)    '钢管立杆抗压强度设计值
        frmTestMyControl.MyRechTxt1.InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)
        frmTestMyControl.MyRechTxt1.InsertString("[f]=" & Format(fChang_bizi, "###0.00") & "N/mm", False)
        Call WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString("；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("经计算得到: ", False)
        ' σ = N×1000/(φ×A×100), converting kN to N and cm² to mm². For example, 15.000 kN, φ =
        ' 0.300 and A = 4.890 cm² give 15000/(0.30×489) = 102.2 N/mm².
        frmTestMyControl.MyRechTxt1.InsertString("    σ=" & Format(fStand_N_Wind * 1000, "###0"), False)
        frmTestMyControl.MyRechTxt1.InsertString("/(" & Format(fRelat_L_Optb, "###0.00"), False)
        frmTestMyControl.MyRechTxt1.InsertString("×" & Format(fPole_Aan_RPO_A * 100, "###0"), False)
        frmTestMyControl.MyRechTxt1.InsertString(")=" & Format(fPole_MWK_N, "###0.000") & "N/mm", False)
        Call WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString("；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' nPole_N_Type now holds the pass flag, and only 1 passes. The wording changes for a
        ' double pole, but the flag meaning does not.
        Call Input(nFileNum, nPole_N_Type)      '计算的结果
        ' Four verdict lines cover single or double pole, pass or fail. Any flag other than 1
        ' fails and clears gblnOpt.
        If nPole_Single_N = 0 Then
            If nPole_N_Type = 1 Then
                Call WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                Call WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
        Else
            If nPole_N_Type = 1 Then
                Call WriteW(" 不考虑风荷载时，双立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                Call WriteW(" 不考虑风荷载时，双立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
        End If
        Call SetDefault(False)
        ' The pole type is read again, followed by a value. If the pole is double (type 1 or 2)
        ' and this value exceeds 1, A and W are brought back to single-tube values and a junction
        ' stress and flag are consumed. For example, A = 9.78 cm² for type 1 becomes 4.89.
        Call Input(nFileNum, nPole_Single_N)
        Call Input(nFileNum, fChang_bizi)
        ' Both conditions are needed. A single pole, or a test value of 1 or less, consumes only
        ' the two fields just read. For type 2, for example, W = 7.112 cm³ becomes 7.112/1.4 =
        ' 5.080.
        If (nPole_Single_N = 1 Or nPole_Single_N = 2) And fChang_bizi > 1 Then
            If nPole_Single_N = 1 Then
                fPole_Aan_RPO_A = fPole_Aan_RPO_A / 2
                fPole_W_RPO_A_Tube = fPole_W_RPO_A_Tube / 2
            ElseIf nPole_Single_N = 2 Then
                ' 1.4 is 2×0.7, matching the reduced double-pole section named in the text above.
                ' For example, 6.846 becomes 4.89.
                fPole_Aan_RPO_A = fPole_Aan_RPO_A / 1.4
                fPole_W_RPO_A_Tube = fPole_W_RPO_A_Tube / 1.4
            End If
            ' The junction stress and its pass flag are read to keep the file aligned. Neither is
            ' printed, and gblnOpt is not changed by them.
            Call Input(nFileNum, fChang_bizi)
            Call Input(nFileNum, nPole_N_Type)
        End If
        ' The no-wind pass ends with an empty line whichever branch ran.
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Call SetDefault(False)
        '******************************************************************************************
        Call Input(nFileNum, nWind_Flag)        '是否考虑风荷载
        ' Runs only for flag 1. N, i, u, h, l0, A, W, λ and φ are all read again rather than
        ' reusing the no-wind values.
        If nWind_Flag = 1 Then
            ' The wind heading uses a different diagram from the no-wind pass.
            Call WriteT3("2.考虑风荷载时,立杆的稳定性计算", False)
            Call WriteSpace(16, False)           '空格
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL1.BMP", 100, 100, True, False)           '插入BMP图形
            Call SetDefault(False)
            Call Input(nFileNum, fStand_N_Wind)          '底部立杆的轴心压力设计值
            Call Input(nFileNum, fStand_N_Wind_Gua)      '单双立杆交接位置的轴心压力设计值
            ' The wording here follows nPole_Single_N as read in the junction block above, not the
            ' value read before the no-wind pass.
            If nPole_Single_N = 0 Then
                frmTestMyControl.MyRechTxt1.InsertString("其中 N —— 立杆的轴心压力设计值，N=" & Format(fStand_N_Wind, "###0.000") & "kN；", False)
            Else
                frmTestMyControl.MyRechTxt1.InsertString("其中 N —— 立杆的轴心压力设计值，底部N=" & Format(fStand_N_Wind, "###0.000") & "kN，", False)
                frmTestMyControl.MyRechTxt1.InsertString("单双立杆交接位置N=" & Format(fStand_N_Wind_Gua, "###0.000") & "kN；", False)
            End If
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call Input(nFileNum, fI_Min_N)         '立杆的回转半径
            frmTestMyControl.MyRechTxt1.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(fI_Min_N, "###0.00") & "cm；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call Input(nFileNum, fU_Math_Double)        '计算长度系数
            frmTestMyControl.MyRechTxt1.InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" & Format(fU_Math_Double, "###0.000") & "；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call Input(nFileNum, fL_J1)             '立杆步距
            Call Input(nFileNum, fDY_SL0)           '计算长度（单位：m)
            frmTestMyControl.MyRechTxt1.InsertString("　　 l", False)
            Call WriteDownNote("0", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 计算长度 (m),由公式 l", False)
            Call WriteDownNote("0", False)
            frmTestMyControl.MyRechTxt1.InsertString(" = kuh 确定，l", False)
            Call WriteDownNote("0", False)
            frmTestMyControl.MyRechTxt1.InsertString("=1.155×" & Format(fU_Math_Double, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("×" & Format(fL_J1, "###0.000"), False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fDY_SL0, "###0.000") & "m；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' A and W are read fresh here, replacing any reduction applied in the junction block
            ' above.
            Call Input(nFileNum, fPole_Aan_RPO_A)          '立杆的面积
            frmTestMyControl.MyRechTxt1.InsertString("　　 A", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 立杆净截面面积，A", False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fPole_Aan_RPO_A, "###0.000") & "cm", False)
            Call WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertString("；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call Input(nFileNum, fPole_W_RPO_A_Tube)          '立杆的截面模量
            frmTestMyControl.MyRechTxt1.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fPole_W_RPO_A_Tube, "###0.000") & "cm", False)
            Call WriteUpNote("3", False)
            frmTestMyControl.MyRechTxt1.InsertString("；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call Input(nFileNum, fRelat_L_Opt)           '长细比
            frmTestMyControl.MyRechTxt1.InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 7, False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 由长细比，为", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fDY_SL0 * 1000, "###0") & "/", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fI_Min_N * 10, "###0") & "=", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fRelat_L_Opt, "###0") & "；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call Input(nFileNum, fRelat_L_Optb)          '稳定系数
            frmTestMyControl.MyRechTxt1.InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            Call WriteDownNote("0", False)
            frmTestMyControl.MyRechTxt1.InsertString("/i 的结果查表得到", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fRelat_L_Optb, "###0.000") & "；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' The wind moment is read between φ and σ. It is the extra field that sets this pass's
            ' layout apart from the no-wind one.
            Call Input(nFileNum, fValue_A)         '风荷载设计值产生的弯矩
            frmTestMyControl.MyRechTxt1.InsertString("　　 M", False)
            Call WriteDownNote("W", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，M", False)
            Call WriteDownNote("W", False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fValue_A, "###0.000") & "kN.m；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' Same copy as in the no-wind pass, needed for the same reason.
            Call Input(nFileNum, fChang_bizi)    '钢管立杆受压强度计算值
            fPole_MWK_N = fChang_bizi
            frmTestMyControl.MyRechTxt1.InsertString("　　 ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False)
            Call WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertLineString(")；", False)
            Call SetDefault(False)
            Call Input(nFileNum, fChang_bizi)    '钢管立杆抗压强度设计值
            frmTestMyControl.MyRechTxt1.InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)
            frmTestMyControl.MyRechTxt1.InsertString("[f]=" & Format(fChang_bizi, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertString("；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("经计算得到 ", False)
            frmTestMyControl.MyRechTxt1.InsertString("    σ=" & Format(fStand_N_Wind * 1000, "###0"), False)
            frmTestMyControl.MyRechTxt1.InsertString("/(" & Format(fRelat_L_Optb, "###0.00"), False)
            frmTestMyControl.MyRechTxt1.InsertString("×" & Format(fPole_Aan_RPO_A * 100, "###0"), False)
            ' σ = N/(φA) + M_W/W, with M_W converted from kN·m to N·mm (×10⁶) and W from cm³ to
            ' mm³ (×1000). Example: 102.2 + 0.184×10⁶/5080 = 102.2 + 36.2 = 138.4 N/mm².
            frmTestMyControl.MyRechTxt1.InsertString(")+" & Format(fValue_A * 1000 * 1000, "###0"), False)
            frmTestMyControl.MyRechTxt1.InsertString("/" & Format(fPole_W_RPO_A_Tube * 1000, "###0"), False)
            frmTestMyControl.MyRechTxt1.InsertString("=" & Format(fPole_MWK_N, "###0.000") & "N/mm", False)
            Call WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertString("；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' Pass flag for the wind pass. Only 1 passes, and any other value clears gblnOpt.
            Call Input(nFileNum, nPole_N_Type)      '计算的结果
            If nPole_Single_N = 0 Then
                If nPole_N_Type = 1 Then
                    Call WriteW(" 考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    Call WriteW(" 考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            Else
                If nPole_N_Type = 1 Then
                    Call WriteW(" 考虑风荷载时，双立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    Call WriteW(" 考虑风荷载时，双立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            End If
            Call SetDefault(False)
            ' The same junction block as in the no-wind case. It must appear in the file after the
            ' wind pass flag.
            Call Input(nFileNum, nPole_Single_N)
            Call Input(nFileNum, fChang_bizi)
            If (nPole_Single_N = 1 Or nPole_Single_N = 2) And fChang_bizi > 1 Then
                If nPole_Single_N = 1 Then
                    fPole_Aan_RPO_A = fPole_Aan_RPO_A / 2
                    fPole_W_RPO_A_Tube = fPole_W_RPO_A_Tube / 2
                ElseIf nPole_Single_N = 2 Then
                    fPole_Aan_RPO_A = fPole_Aan_RPO_A / 1.4
                    fPole_W_RPO_A_Tube = fPole_W_RPO_A_Tube / 1.4
                End If
                Call Input(nFileNum, fChang_bizi)
                Call Input(nFileNum, nPole_N_Type)
            End If
            Call SetDefault(False)
        End If
    End Sub
    'WriteMaxHigh******************************************************************************
    Private Sub WriteMaxHigh(ByVal nFileNum As Integer, ByVal strPath As String)
        ' One Single takes every read. The two heights are copied into Doubles for the final
        ' minimum.
        Dim fValue_A As Single          '读入的数值
        ' A flag that says whether a corrected height field follows.
        Dim nChang_bizi As Integer      '是否读入修正高度
        Dim nWind_Flag As Integer       '是否考虑风荷载
        Dim strValue As String = ""
        ' Allowed height section. The no-wind height is always present, and the wind height only
        ' when the flag is 1.
        Call Input(nFileNum, strValue)    '工程名称
        Dim fHighpoleH_KPP As Double    '不考虑风荷载时的允许搭设高度
        Dim fHighpoleH_Wind As Double   '考虑风荷载时的允许搭设高度
        '******************************************************************************************
        frmTestMyControl.MyRechTxt1.InsertString("不考虑风荷载时，双排脚手架允许搭设高度[H]，按下列计算：", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Call WriteSpace(4, False)           '空格
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Hs1.BMP", 100, 100, True, False)           '插入BMP图形
        Call SetDefault(False)
        ' Three inputs in order, N_G2K, N_Q and g_k, each printed to three decimals.
        Call Input(nFileNum, fValue_A)    '构配件自重标准值产生的轴向力
        frmTestMyControl.MyRechTxt1.InsertString("其中  N", False)
        Call WriteDownNote("G2K", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 构配件自重标准值产生的轴向力，N", False)
        Call WriteDownNote("G2K", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = " & Format(fValue_A, "###0.000") & "kN；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Call Input(nFileNum, fValue_A)     '活荷载标准值
        frmTestMyControl.MyRechTxt1.InsertString("　   　 N", False)
        Call WriteDownNote("Q", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 活荷载标准值，                N", False)
        Call WriteDownNote("Q", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = " & Format(fValue_A, "###0.000") & "kN；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Call Input(nFileNum, fValue_A)     '每米立杆承受的结构自重标准值
        frmTestMyControl.MyRechTxt1.InsertString("　   　 g", False)
        Call WriteDownNote("k", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 每米立杆承受的结构自重标准值，g", False)
        Call WriteDownNote("k", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = " & Format(fValue_A, "###0.000") & "kN/m；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Call Input(nFileNum, fValue_A)       '按照稳定性计算的搭设高度
        ' Kept so the minimum of the two heights can be taken at the end.
        fHighpoleH_KPP = fValue_A
        frmTestMyControl.MyRechTxt1.InsertString("经计算得到，不考虑风荷载时，按照稳定性计算的搭设高度 [H]", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = " & Format(fValue_A, "###0.000") & "米。", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' A flag of 1 adds one corrected height. It is read without being printed.
        Call Input(nFileNum, nChang_bizi)
        ' The corrected height lands in fValue_A and is overwritten by the next read, without
        ' being printed or copied.
        If nChang_bizi = 1 Then
            Call Input(nFileNum, fValue_A)
        End If
        ' If the wind flag is 0, nothing more is read and the closing minimum line is not written.
        Call Input(nFileNum, nWind_Flag)
        If nWind_Flag = 1 Then
            ' The wind block repeats the no-wind inputs and adds M_wk, so it holds five values
            ' plus its own correction flag.
            frmTestMyControl.MyRechTxt1.InsertString("考虑风荷载时，双排脚手架允许搭设高度[H]，按下列计算：", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call WriteSpace(4, False)           '空格
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Hs2.BMP", 100, 100, True, False)
            Call SetDefault(False)
            Call Input(nFileNum, fValue_A)    '构配件自重标准值产生的轴向力
            frmTestMyControl.MyRechTxt1.InsertString("其中  N", False)
            Call WriteDownNote("G2K", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 构配件自重标准值产生的轴向力，N", False)
            Call WriteDownNote("G2K", False)
            frmTestMyControl.MyRechTxt1.InsertString(" = " & Format(fValue_A, "###0.000") & "kN；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call Input(nFileNum, fValue_A)     '活荷载标准值
            frmTestMyControl.MyRechTxt1.InsertString("　　    N", False)
            Call WriteDownNote("Q", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 活荷载标准值，               N", False)
            Call WriteDownNote("Q", False)
            frmTestMyControl.MyRechTxt1.InsertString(" = " & Format(fValue_A, "###0.000") & "kN；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call Input(nFileNum, fValue_A)     '每米立杆承受的结构自重标准值
            frmTestMyControl.MyRechTxt1.InsertString("　   　 g", False)
            Call WriteDownNote("k", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 每米立杆承受的结构自重标准值，g", False)
            Call WriteDownNote("k", False)
            frmTestMyControl.MyRechTxt1.InsertString(" = " & Format(fValue_A, "###0.000") & "kN/m；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' M_wk comes after g_k and before the height. Moving it would print the height as the
            ' moment.
            Call Input(nFileNum, fValue_A)     '计算立杆段由风荷载标准值产生的弯矩
            frmTestMyControl.MyRechTxt1.InsertString("　　   M", False)
            Call WriteDownNote("wk", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 计算立杆段由风荷载标准值产生的弯矩，M", False)
            Call WriteDownNote("wk", False)
            frmTestMyControl.MyRechTxt1.InsertString(" = " & Format(fValue_A, "###0.000") & "kN.m；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            Call Input(nFileNum, fValue_A)       '按照稳定性计算的搭设高度
            ' Kept for the minimum below, since fValue_A is reused by the correction read.
            fHighpoleH_Wind = fValue_A
            frmTestMyControl.MyRechTxt1.InsertString("经计算得到，考虑风荷载时，按照稳定性计算的搭设高度 [H]", False)
            frmTestMyControl.MyRechTxt1.InsertString(" = " & Format(fValue_A, "###0.000") & "米。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            ' The second correction flag works like the no-wind one: a flag of 1 adds one field,
            ' which is read and dropped.
            Call Input(nFileNum, nChang_bizi)
            If nChang_bizi = 1 Then
                Call Input(nFileNum, fValue_A)
            End If
            frmTestMyControl.MyRechTxt1.InsertString("取上面两式计算结果的最小值，", False)
            ' The minimum of the two heights is taken here. For example, 62.3 and 48.7 give
            ' 48.700. This line is reached only when wind is considered.
            frmTestMyControl.MyRechTxt1.InsertLineString("脚手架允许搭设高度 [H]=" & Format(Min(fHighpoleH_KPP, fHighpoleH_Wind), "0.000") & "米。", False)
            ' This 24 m guidance is fixed text and does not depend on the computed height.
            frmTestMyControl.MyRechTxt1.InsertLineString("根据规范构造要求，脚手架搭设高度不宜超过24米；当超过24米时，应另行专门设计。", False)
        End If
    End Sub


End Class
