' Checks a scaffold's composite safety factor for strength and for stability, and writes the
' working as report text. β is the product of fR0 and three fixed coefficients, and Type selects
' one of two coefficient and threshold sets. The method first writes the formula and coefficient
' values. It then writes each product and a pass or fail line. Any failure sets the shared gblnOpt
' flag to False.
Imports System.Math
Partial Public Class AppSlabJH
    Inherits ClsBK


    Public Sub y_WriteBetaTest(ByVal nFileNum As Integer, ByVal strPath As String, ByVal fR0 As Single, Optional ByVal Type As Integer = 0)
        '参数定义 
        Dim fR0_ As Single
        Dim fRr_ As Single
        Dim fRm_ As Single
        Dim fsafty As Single
        Dim fBeta As Single
        Dim fBeta2 As Single
        Dim fBetaTestCheck As Single
        Dim fsafty2 As Single
        ' Type 0 and every other value differ only in fRr_, the stability factor fsafty2 and the
        ' stability threshold fBetaTestCheck.
        If Type = 0 Then
            fR0_ = fR0
            fRr_ = 1.254
            fRm_ = 1.165
            fsafty = 1.05
            fsafty2 = 1.4
            ' With fR0 = 1.0, fBeta = 1.254 × 1.165 × 1.05 ≈ 1.534, which passes 1.5, and fBeta2 ≈
            ' 1.46091 × 1.4 ≈ 2.045, which passes 2.0.
            fBeta = fR0_ * fRr_ * fRm_ * fsafty
            fBeta2 = fR0_ * fRr_ * fRm_ * fsafty2

            '验算时注明是架体类型
            fBetaTestCheck = 2
        Else
            fR0_ = fR0
            fRr_ = 1.363
            fRm_ = 1.165
            fsafty = 1.05
            fsafty2 = 1.5
            ' With fR0 = 1.0, fBeta ≈ 1.587895 × 1.05 ≈ 1.667 and fBeta2 ≈ 1.587895 × 1.5 ≈ 2.382,
            ' which passes 2.2.
            fBeta = fR0_ * fRr_ * fRm_ * fsafty
            fBeta2 = fR0_ * fRr_ * fRm_ * fsafty2

            '验算时注明是架体类型
            fBetaTestCheck = 2.2
        End If

        Dim myrict As MyRechTxt2 = frmTestMyControl.MyRechTxt1


        WriteZWL("依据规范GB51210，综合安全系数应满足下列要求：", True, False)
        WriteZWL_U_D("          β=" & "γ&0&·" & "γ&u&·" & "γ&m&·" & "γ'&m&", True, False)
        WriteZWL_U_D("验算强度：     β" & "≥" & "1.5", True, False)
        WriteZWL_U_D("验算稳定：     β" & "≥" & "2.0(作业脚手架)；β" & "≥" & "2.2(支撑脚手架或新研制脚手架)", True, False)
        WriteZWL_U_D("其中：β——脚手架结构、构配件综合安全系数", True, False)
        WriteZWL_U_D("      " & "γ&0&" & "——结构重要性系数，取值 " & Format(fR0_, "###0.000") & "，", True, False)
        WriteZWL_U_D("      " & "γ&u&" & "——永久荷载和可变荷载分项系数加权平均值，取值 " & Format(fRr_, "###0.000") & "，", True, False)
        WriteZWL_U_D("      " & "γ&m&" & "——脚手架结构、构配件综合安全系数，取值 " & Format(fRm_, "###0.000") & "，", True, False)
        WriteZWL_U_D("      " & "γ'&m&" & "——材料强度附加系数，验算强度时取值 " & Format(fsafty, "###0.000") & "，验算稳定时取值，取值 " & Format(fsafty2, "###0.000") & ".", True, False)


        WriteZWL("验算强度时:", True, False)
        WriteZWL_U_D("      β=" & Format(fR0_, "###0.000") & "×" & Format(fRr_, "###0.000") & "×" & Format(fRm_, "###0.000") & "×" & Format(fsafty, "###0.000") & "＝" & Format(fBeta, "###0.000"), True, False)
        ' The strength threshold is 1.5 for both types. On failure, gblnOpt is only cleared here
        ' and never set back to True, so a failure stays recorded.
        If fBeta >= 1.5 Then
            '验算强度时的综合安全系数满足规范要求
            WriteW("架体验算强度时，综合安全系数指标满足GB51210规范要求！", True, True, False)
        Else
            WriteW("架体验算强度时，综合安全系数指标不满足GB51210规范要求！请调整相关参数。", False, True, True)
            gblnOpt = False
        End If

        WriteZWL("验算稳定性时:", True, False)
        WriteZWL_U_D("      β=" & Format(fR0_, "###0.000") & "×" & Format(fRr_, "###0.000") & "×" & Format(fRm_, "###0.000") & "×" & Format(fsafty2, "###0.000") & "＝" & Format(fBeta2, "###0.000"), True, False)
        ' The stability threshold is not fixed. It is the 2 or 2.2 chosen by Type above.
        If fBeta2 >= fBetaTestCheck Then
            '验算稳定时的综合安全系数满足规范要求
            WriteW("架体验算稳定性时，综合安全系数指标满足GB51210规范要求！", True, True, False)
        Else
            WriteW("架体验算稳定性时，综合安全系数指标不满足GB51210规范要求！请调整相关参数。", False, True, True)
            gblnOpt = False
        End If
        myrict = Nothing

    End Sub

End Class
