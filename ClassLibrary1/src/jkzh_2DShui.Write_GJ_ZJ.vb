' Writes the cement-soil wall check sections of a report: embedment depth against seepage, wall
' thickness, section stress and overturning stability. Each method reads its numbers in a fixed
' order from the already-open file nFileNum with Input. It then writes the formula text,
' subscripts, superscripts and formula bitmaps taken from the bmp folder under strPath. Input
' takes fields strictly in sequence, so each method must be called exactly when the file's next
' fields are its own. Verdict lines are written after SetRed_Color, and each method calls
' SetDefault before it returns.
Imports TXTextControl

Partial Public Class jkzh_2DShui
Inherits ReportWriterBase

    '深度3.4
    Private Sub Write_ShenTou_GJ(ByRef nFileNum As Integer, ByRef strPath As String)

Dim m_ya As Single
Dim m_dRatio As Single
Dim m_h As Single
Dim m_hwa As Single
Dim Flag As Short

' A blank line opens the section. The five Input calls then take, in order, hd, the importance
' coefficient, h, hwa and Flag.
WriteZWL("", True)
'*****************嵌固深度计算******************
Input(nFileNum, m_ya)'嵌固深度设计值，m
Input(nFileNum, m_dRatio)'侧壁重要性系数
Input(nFileNum, m_h)'基坑开挖深度，m
Input(nFileNum, m_hwa)'基坑外侧水位深度，m
' Flag is decided by whatever wrote the file. Only the value 1 prints the pass message, so any
' other value, not just 0, prints the failure.
Input(nFileNum, Flag)'水泥土墙抗渗透嵌固深度，1满足，0不满足
WriteSpace(8)
WriteZW("当基坑底为碎石或砂土、基坑内排水且作用有渗透水压时,", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("嵌固深度设计值应满足抗渗透稳定条件 ", False)
WriteZWL("", True)
WriteSpace(16)
WriteZW("h", False)
WriteDownNote("d")
WriteZW(" ≥ 1.2", False)
PowerBmp.InsertLaDing(strPath, 3, False)
WriteDownNote("0")
WriteZW("(h-h", False)
WriteDownNote("wa")
WriteZW(")", False)
WriteZWL("", True)
WriteZWL("", True)
WriteSpace(8)
WriteZW("其中 h", False)
WriteDownNote("d")
WriteZW(" —— 嵌固深度设计值，取", False)
' The ###0.00 format rounds to two decimals and keeps a leading zero, so 0.5 prints as 0.50 and
' 3.456 as 3.46.
WriteZW(Format(m_ya, "###0.00") & "m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　", False)
PowerBmp.InsertLaDing(strPath, 3, False)
WriteDownNote("0")
WriteZW(" —— 侧壁重要性系数，取", False)
WriteZW(Format(m_dRatio, "###0.00") & "；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 h —— 基坑开挖深度，取", False)
WriteZW(Format(m_h, "###0.00") & "m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 h", False)
WriteDownNote("wa")
WriteZW(" —— 基坑外侧水位深度，取", False)
WriteZW(Format(m_hwa, "###0.00") & "m；", False)
WriteZWL("", True)
SetRed_Color()
WriteSpace(8)
If Flag = 1 Then
    WriteZW("嵌固深度设计值满足抗渗透稳定条件！", False)
Else
    WriteZW("嵌固深度设计值不满足抗渗透稳定条件！", False)
End If
WriteZWL("", True)
' The 0.4h minimum is recomputed here from the values read, unlike the seepage verdict. Example: h
' = 5.00 gives 0.4h = 2.00, so hd = 1.80 prints the failure line, while hd = 2.00 passes because
' equality falls to the Else branch.
If m_ya < 0.4# * m_h Then
    WriteSpace(8)
    WriteZW("嵌固深度设计值小于0.4h,不满足规范(5.1.3)要求！", False)
    WriteZWL("", True)
Else
    WriteSpace(8)
    WriteZW("嵌固深度设计值大于或等于0.4h(0.4×" & Format(m_h, "###0.00") & "=" & Format(0.4# * m_h, "###0.00") & "m),满足规范(5.1.3)要求！", False)
    WriteZWL("", True)
End If
SetDefault()


    End Sub

    '厚度3.5
    Private Sub Write_HouDu_GJ(ByRef nFileNum As Integer, ByRef strPath As String)

Dim atemp As Single
Dim btemp As Single

Dim m_ea As Single
Dim m_ha As Single
Dim m_ep As Single
Dim m_hp As Single
Dim m_csr As Single
Dim m_wr As Single
Dim m_hwa As Single
Dim m_hwp As Single
'*****************墙体厚度计算********************
'1.当墙底位于碎石或砂土时墙体厚度按照(5.2.1-1)计算要求
WriteZWL("", True)
WriteSpace(8)
WriteZW("1.当墙底位于碎石或砂土时墙体厚度按照(5.2.1-1)计算要求", False)
WriteZWL("", True)

WriteSpace(16)

' strPath is joined directly to bmp\..., so it must already end with a path separator for the
' formula bitmap to be found.
PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_3.bmp", 100, 100, True, False)
SetDefault()
' These eight load and water values appear only in the descriptions. No check in this method
' depends on them.
Input(nFileNum, m_ea)'水泥土墙底以上基坑外侧水平荷载标准值合力
Input(nFileNum, m_ha)'合力Ea作用点至水泥土墙底的距离
Input(nFileNum, m_ep)'水泥土墙底以上基坑内侧水平荷载标准值合力
Input(nFileNum, m_hp)'合力Ep作用点至水泥土墙底的距离
Input(nFileNum, m_csr)'水泥土墙的平均重度，kN/m3
Input(nFileNum, m_wr)'水的重度  kN/m3
Input(nFileNum, m_hwa)'基坑外侧水的深度
Input(nFileNum, m_hwp)'基坑内侧水的深度
WriteSpace(8)
WriteZW("其中 E", False)
WriteDownNote("a")
WriteZW(" —— 水泥土墙底以上基坑外侧水平荷载标准值合力，取", False)
WriteZW(Format(m_ea, "###0.00") & "kN/m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 h", False)
WriteDownNote("a")
WriteZW(" —— 合力Ea作用点至水泥土墙底的距离，取", False)
WriteZW(Format(m_ha, "###0.00") & "m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 E", False)
WriteDownNote("p")
WriteZW(" —— 水泥土墙底以上基坑内侧水平荷载标准值合力，取", False)
WriteZW(Format(m_ep, "###0.00") & "kN/m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 h", False)
WriteDownNote("p")
WriteZW(" —— 合力Ep作用点至水泥土墙底的距离，取", False)
WriteZW(Format(m_hp, "###0.00") & "m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 ", False)
PowerBmp.InsertLaDing(strPath, 3, False)
WriteDownNote("cs")
WriteZW(" —— 水泥土墙的平均重度，取", False)
WriteZW(Format(m_csr, "###0.00") & "kN/m", False)
WriteUpNote("3")
WriteZW("；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 ", False)
PowerBmp.InsertLaDing(strPath, 3, False)
WriteDownNote("w")
WriteZW(" —— 水的重度，取", False)
WriteZW(Format(m_wr, "###0.00") & "kN/m", False)
WriteUpNote("3")
WriteZW("；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 h", False)
WriteDownNote("wa")
WriteZW(" —— 基坑外侧水位深度，取", False)
WriteZW(Format(m_hwa, "###0.00") & "m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 h", False)
WriteDownNote("wp")
WriteZW(" —— 基坑内侧水位深度，取", False)
WriteZW(Format(m_hwp, "###0.00") & "m。", False)
WriteZWL("", True)
WriteZWL("", True)
' Each of the three thickness checks reads its own pair: first the required minimum, then the
' adopted thickness.
Input(nFileNum, atemp)'墙体厚度要大于
Input(nFileNum, btemp)'墙体厚度实际取
SetRed_Color()
WriteSpace(8)
WriteZW("经过计算得到墙体厚度 b要大于", False)
WriteZW(Format(atemp, "###0.00") & "m!", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("墙体厚度b实际取", False)
WriteZW(Format(btemp, "###0.00") & "m，", False)
' The comparison is strict, so an adopted thickness equal to the required one (2.00 against 2.00)
' is reported as failing overturning.
If btemp > atemp Then
    WriteZW("满足抗倾覆要求!", False)
Else
    WriteZW("不满足抗倾覆要求！", False)
End If
WriteZWL("", True)
SetDefault()

'2.当墙底位于粘性土或粉土时墙体厚度按照(5.2.1-2)计算要求
WriteZWL("", True)
WriteSpace(8)
WriteZW("2.当墙底位于粘性土或粉土时墙体厚度按照(5.2.1-2)计算要求", False)
WriteZWL("", True)

WriteSpace(16)
PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_4.bmp", 100, 100, True, False)
SetDefault()
' The next pair in the file overwrites atemp and btemp. The first block's values are not used
' again.
Input(nFileNum, atemp)'墙体厚度要大于
Input(nFileNum, btemp)'墙体厚度实际取
SetRed_Color()
WriteSpace(8)
WriteZW("经过计算得到墙体厚度 b要大于", False)
WriteZW(Format(atemp, "###0.00") & "m!", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("墙体厚度b实际取", False)
WriteZW(Format(btemp, "###0.00") & "m，", False)
If btemp > atemp Then
    WriteZW("满足抗倾覆要求!", False)
Else
    WriteZW("不满足抗倾覆要求！", False)
End If
WriteZWL("", True)
SetDefault()

'3.墙体厚度按照(5.2.1-3)计算要求要大于0.4h
WriteZWL("", True)
WriteSpace(8)
WriteZW("3.墙体厚度按照(5.2.1-3)计算要求要大于0.4h", False)
WriteZWL("", True)
' Here atemp is the excavation depth itself, and the 0.4 factor is applied in the test rather than
' by the file. Example: atemp = 6.00 gives a limit of 2.40, so btemp = 2.40 fails and 2.50 passes.
Input(nFileNum, atemp)'墙体厚度要大于
Input(nFileNum, btemp)'墙体厚度实际取
SetRed_Color()
WriteSpace(8)
' The printed text shows 0.4× followed by the raw depth, not the product.
WriteZW("经过计算得到墙体厚度 b要大于0.4×", False)
WriteZW(Format(atemp, "###0.00") & "m!", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("墙体厚度b实际取", False)
WriteZW(Format(btemp, "###0.00") & "m，", False)
If btemp > 0.4# * atemp Then
    WriteZW("满足构造要求!", False)
Else
    WriteZW("不满足构造要求！", False)
End If
WriteZWL("", True)
SetDefault()

WriteZWL("", True)


    End Sub

    '截面3.6
    Private Sub Write_JieMian_GJ(ByRef nFileNum As Integer, ByRef strPath As String)

Dim m_dRatio As Single
Dim m_csr As Single
Dim m_z As Single
Dim m_b As Single
Dim m_wi As Single
Dim m_m As Single
Dim m_l As Single
Dim m_l2 As Single

'*****************截面强度计算********************
WriteZWL("", True)
' Eight fields are read in a fixed order. m_dRatio is used only as the second factor in the
' printed compressive-stress expression.
Input(nFileNum, m_dRatio)
Input(nFileNum, m_csr)'墙体重度
Input(nFileNum, m_z)'墙顶至计算截面深度
Input(nFileNum, m_b)'墙体厚度
Input(nFileNum, m_wi)'截面模量
Input(nFileNum, m_m)'截面弯矩
Input(nFileNum, m_l)'截面强度结果
Input(nFileNum, m_l2)'拉应力验算结果
WriteSpace(8)
WriteZW("1.墙截面压应力计算:", False)
WriteZWL("", True)

WriteSpace(16)
PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_5.bmp", 100, 100, True, False)
SetDefault()
WriteSpace(8)
WriteZW("其中 ", False)
PowerBmp.InsertLaDing(strPath, 3, False)
WriteDownNote("cs")
WriteZW(" —— 水泥土墙的平均重度，取", False)
WriteZW(Format(m_csr, "###0.00") & "kN/m", False)
WriteUpNote("3")
WriteZW("；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 z —— 墙顶至计算截面的深度，取最大弯矩处，z=", False)
WriteZW(Format(m_z, "###0.00") & "m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 M —— 单位长度水泥土墙截面弯矩设计值，取最大弯矩", False)
WriteZW(Format(m_m, "###0.00") & "kN.m/m；", False)
WriteZWL("", True)
WriteSpace(8)
' W is printed as 1.0×b×b/6, but the result shown is m_wi read from the file; it is not recomputed
' from b. For b = 1.20 the expression gives 0.24.
WriteZW("　　 W —— 单位长度水泥土墙截面模量，W=1.0×", False)
WriteZW(Format(m_b, "###0.00") & "×", False)
WriteZW(Format(m_b, "###0.00") & "/6=", False)
WriteZW(Format(m_wi, "###0.00") & "m", False)
WriteUpNote("3")
WriteZW("/m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 f", False)
WriteDownNote("cs")
WriteZW(" —— 水泥土开挖龄期抗压强度设计值。", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("经过计算得到上式左边 =1.25×", False)
WriteZW(Format(m_dRatio, "###0.00") & "×", False)
WriteZW(Format(m_csr, "###0.00") & "×", False)
WriteZW(Format(m_z, "###0.00") & "+", False)
WriteZW(Format(m_m, "###0.00") & "/", False)
WriteZW(Format(m_wi, "###0.00") & "=", False)
WriteZW(Format(m_l, "###0.00") & "kN/m", False)
WriteUpNote("2")
WriteZW("=" & Format(m_l / 1000, "###0.00") & "N/mm", False)
WriteUpNote("2")
WriteZW("", False)
WriteZWL("", True)
SetRed_Color()
WriteSpace(8)
' No pass or fail is decided for compression or tension because fcs is not among the inputs. The
' report only states the inequality for the user to check.
WriteZW("墙体正压力验算必须满足", False)
WriteZW(Format(m_l / 1000, "###0.00") & " ≤ f", False)
WriteDownNote("cs")
WriteZW(",fcs由用户根据水泥土墙材料、施工工艺等自行确定.", False)
WriteZWL("", True)
SetDefault()
WriteZWL("", True)
WriteSpace(8)
WriteZW("2.拉应力验算:", False)
WriteZWL("", True)

WriteSpace(16)
PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_6.bmp", 100, 100, True, False)
SetDefault()

WriteSpace(8)
WriteZW("经过计算得到上式左边 =", False)
WriteZW(Format(m_m, "###0.00") & "/", False)
WriteZW(Format(m_wi, "###0.00") & "-", False)
WriteZW(Format(m_csr, "###0.00") & "×", False)
WriteZW(Format(m_z, "###0.00") & "=", False)
WriteZW(Format(m_l2, "###0.00") & "kN/m", False)
WriteUpNote("2")
WriteZW("=" & Format(m_l2 / 1000, "###0.00") & "N/mm", False)
WriteUpNote("2")
WriteZW("", False)
WriteZWL("", True)
SetRed_Color()
WriteSpace(8)
WriteZW("墙体拉力验算必须满足", False)
' The tension limit is printed as 0.06 times fcs, and m_l2/1000 is the same unit conversion as
' above.
WriteZW(Format(m_l2 / 1000, "###0.00") & " ≤ 0.06f", False)
WriteDownNote("cs")
WriteZW(",fcs由用户根据水泥土墙材料、施工工艺等自行确定.", False)
WriteZWL("", True)
SetDefault()
WriteZWL("", True)


    End Sub

    '抗倾覆3.7
    Private Sub Write_QingFu_ZJ(ByRef nFileNum As Integer, ByRef strPath As String)

Dim m_lma As Single
Dim m_lmp As Single
Dim m_l As Single

Dim m_csr As Single
Dim m_b As Single '墙体厚度
Dim m_colg As Single
Dim m_colB As Single
Dim m_l1 As Single
Dim m_l2 As Single

'*****************抗倾覆稳定性计算********************
WriteZWL("", True)
' Overturning data arrives in three groups of five, five and seven fields. The same variables are
' reused, so each printed line shows the group most recently read.
Input(nFileNum, m_lma) 'Ea的力矩
Input(nFileNum, m_lmp)'Ep的力矩
Input(nFileNum, m_csr) ' 墙体平均重度
Input(nFileNum, m_b) '墙体厚度
Input(nFileNum, m_colB) '墙体宽度
WriteSpace(8)
WriteZW("水泥土挡墙抗倾覆稳定计算应满足：", False)
WriteZWL("", True)

WriteSpace(16)
PowerBmp.Pow_InsertBmpFile(strPath & "bmp\E_1_7.bmp", 100, 100, True, False)
SetDefault()

WriteSpace(8)
WriteZW("其中 M", False)
WriteDownNote("a")
WriteZW(" —— 主动土压力绕前墙趾点的力矩和，取", False)
WriteZW(Format(m_lma, "###0.00") & "kN.m/m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 M", False)
WriteDownNote("p")
WriteZW(" —— 被动土压力绕前墙趾点的力矩和，取", False)
WriteZW(Format(m_lmp, "###0.00") & "kN.m/m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 G", False)
WriteZW(" —— 墙体重量，取 G=", False)
WriteZW(Format(m_csr, "###0.00") & "×", False)
WriteZW(Format(m_b, "###0.00") & "=", False)
' G is the only product computed in this method, from the first group's unit weight and thickness.
' For example, 20.00 × 1.50 prints 30.00.
WriteZW(Format(m_csr * m_b, "###0.00") & "kN/m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 B", False)
WriteZW(" —— 墙体宽度，取 B=", False)
WriteZW(Format(m_colB, "###0.00") & "m；", False)
WriteZWL("", True)
' The second group is read only to print the buoyancy expression and its result. It replaces the
' earlier unit weight, thickness and width.
Input(nFileNum, m_colg)
Input(nFileNum, m_csr)
Input(nFileNum, m_b)
Input(nFileNum, m_colB)
Input(nFileNum, m_l)
WriteSpace(8)
WriteZW("　　 F", False)
WriteZW(" —— 作用于墙底面上的平均水浮力合力(kN/m)；", False)
WriteZWL("", True)
WriteSpace(16)
WriteZW("　　 F=" & Format(m_colg, "###0.00") & "×(", False)
WriteZW(Format(m_csr, "###0.00") & "+", False)
WriteZW(Format(m_b, "###0.00") & ")×", False)
WriteZW(Format(m_colB, "###0.00") & "/2=", False)
WriteZW(Format(m_l, "###0.00") & "kN/m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　", False)
PowerBmp.InsertLaDing(strPath, 3, False)
WriteDownNote("q")
WriteZW(" —— 抗倾覆分项系数，取1.4。", False)
WriteZWL("", True)

' The third group has seven fields. m_colB is printed as the left-hand total and m_l2 as the
' right-hand total after the fixed 1.4 factor; both come as computed in the file.
Input(nFileNum, m_lma)
Input(nFileNum, m_lmp)
Input(nFileNum, m_csr)
Input(nFileNum, m_b)
Input(nFileNum, m_colB)
Input(nFileNum, m_l1)
Input(nFileNum, m_l2)

WriteZWL("", True)
WriteSpace(8)
WriteZW("经过计算上式左边=", False)
WriteZW(Format(m_lma, "###0.00") & "+(", False)
WriteZW(Format(m_lmp, "###0.00") & "-", False)
WriteZW(Format(m_csr, "###0.00") & ")×", False)
WriteZW(Format(m_b, "###0.00") & "/2=", False)
WriteZW(Format(m_colB, "###0.00") & "kN.m/m", False)
WriteZWL("", True)

WriteZWL("", True)
WriteSpace(8)
WriteZW("经过计算上式右边=1.4×", False)
WriteZW(Format(m_l1, "###0.00") & "=", False)
WriteZW(Format(m_l2, "###0.00") & "kN.m/m", False)
WriteZWL("", True)

WriteZWL("", True)
SetRed_Color()
WriteSpace(8)

' This is a strict comparison of the two printed totals, so equal totals are reported as not
' satisfied.
If m_colB > m_l2 Then
    WriteZW("抗倾覆稳定性计算满足要求！", False)
Else
    WriteZW("抗倾覆稳定性计算不满足要求！", False)
End If

WriteZWL("", True)
SetDefault()
WriteZWL("", True)


    End Sub

    ''' <summary>
    ''' Uses the same seventeen-field layout and printing flow as Write_QingFu_ZJ, but with
    ''' different symbols and formula bitmap. The verdict applies a factor of 1.3 inside the test
    ''' instead of printing a product.
    ''' </summary>
    Private Sub Write_QingFu_ZJ_JGJ2012(ByRef nFileNum As Integer, ByRef strPath As String)

Dim m_lma As Single
Dim m_lmp As Single
Dim m_l As Single

Dim m_csr As Single
Dim m_b As Single '墙体厚度
Dim m_colg As Single
Dim m_colB As Single
Dim m_l1 As Single
Dim m_l2 As Single

'*****************抗倾覆稳定性计算********************
WriteZWL("", True)
Input(nFileNum, m_lma) 'Ea的力矩
Input(nFileNum, m_lmp)'Ep的力矩
Input(nFileNum, m_csr) ' 墙体平均重度
Input(nFileNum, m_b) '墙体厚度
Input(nFileNum, m_colB) '墙体宽度
WriteSpace(8)
WriteZW("水泥土挡墙抗倾覆稳定计算应满足：", False)
WriteZWL("", True)

WriteSpace(16)
PowerBmp.Pow_InsertBmpFile(strPath & "bmp\JGJ2012_6.1.2.bmp", 100, 100, True, False)
SetDefault()

WriteSpace(8)
WriteZW("其中 E", False)
WriteDownNote("ak")
WriteZW("a", False)
WriteDownNote("a")
WriteZW(" —— 主动土压力绕前墙趾点的力矩和，取", False)
WriteZW(Format(m_lma, "###0.00") & "kN.m/m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 E", False)
WriteDownNote("pk")
WriteZW("a", False)
WriteDownNote("p")
WriteZW(" —— 被动土压力绕前墙趾点的力矩和，取", False)
WriteZW(Format(m_lmp, "###0.00") & "kN.m/m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 G", False)
WriteZW(" —— 墙体重量，取 G=", False)
WriteZW(Format(m_csr, "###0.00") & "×", False)
WriteZW(Format(m_b, "###0.00") & "=", False)
WriteZW(Format(m_csr * m_b, "###0.00") & "kN/m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　 B", False)
WriteZW(" —— 墙体宽度，取 B=", False)
WriteZW(Format(m_colB, "###0.00") & "m；", False)
WriteZWL("", True)
' The second group is read exactly as in the other variant and feeds only the buoyancy line.
Input(nFileNum, m_colg)
Input(nFileNum, m_csr)
Input(nFileNum, m_b)
Input(nFileNum, m_colB)
Input(nFileNum, m_l)
WriteSpace(8)
WriteZW("　　 U", False)
WriteDownNote("m")
WriteZW("B", False)
WriteZW(" —— 作用于墙底面上的平均水浮力合力 F(kN/m)；", False)
WriteZWL("", True)
WriteSpace(16)
WriteZW("　　 F=" & Format(m_colg, "###0.00") & "×(", False)
WriteZW(Format(m_csr, "###0.00") & "+", False)
WriteZW(Format(m_b, "###0.00") & ")×", False)
WriteZW(Format(m_colB, "###0.00") & "/2=", False)
WriteZW(Format(m_l, "###0.00") & "kN/m；", False)
WriteZWL("", True)
WriteSpace(8)
WriteZW("　　K", False)
WriteDownNote("sl")
WriteZW(" —— 抗倾覆安全系数，取1.3。", False)
WriteZWL("", True)

' In the third group, m_colB becomes the numerator total printed below and m_l1 the denominator.
Input(nFileNum, m_lma)
Input(nFileNum, m_lmp)
Input(nFileNum, m_csr)
Input(nFileNum, m_b)
Input(nFileNum, m_colB)
Input(nFileNum, m_l1)
Input(nFileNum, m_l2)

WriteZWL("", True)
WriteSpace(8)
WriteZW("经过计算上式分子=", False)
WriteZW(Format(m_lma, "###0.00") & "+(", False)
WriteZW(Format(m_lmp, "###0.00") & "-", False)
WriteZW(Format(m_csr, "###0.00") & ")×", False)
WriteZW(Format(m_b, "###0.00") & "/2=", False)
WriteZW(Format(m_colB, "###0.00") & "kN.m/m", False)
WriteZWL("", True)

WriteZWL("", True)
WriteSpace(8)
WriteZW("经过计算上式分母=", False)
' Only m_l1 is printed as the denominator. m_l2, the seventh field, is read but used only in the
' verdict below.
WriteZW(Format(m_l1, "###0.00") & "kN.m/m", False)
WriteZWL("", True)

WriteZWL("", True)
SetRed_Color()
WriteSpace(8)

' A pass requires m_colB to strictly exceed 1.3 times m_l2. Example: m_l2 = 100.00 needs m_colB
' above 130.00, and 130.00 itself fails.
If m_colB > 1.3 * m_l2 Then
    WriteZW("抗倾覆稳定性计算满足要求！", False)
Else
    WriteZW("抗倾覆稳定性计算不满足要求！", False)
End If

WriteZWL("", True)
SetDefault()
WriteZWL("", True)


    End Sub


 End Class
