' Writes the embedded-part anchor bar section of a calculation report into a shared rich-text
' control. It takes already-computed results from an open file through positional Input calls. A
' case code read first picks one of four load combinations, and that choice sets the formula
' image, the explanatory lines and the formula traces that are written. The number and order of
' reads must match exactly what was stored for each case, so some values are read even where they
' are not displayed. The section ends with pass/fail messages, and case 3 adds an extra
' axial-force check.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ZalvaNo.Core
Imports ZalvaNo.Platform
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Partial Public Class Jsj_XuanT_More
	Inherits ClsBK

    '---------------------------
    ' 坐落于Jsj_XuanT_More.vb中
    '----------------------------
    Private Sub YuMaiRein(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Case code from the file: 1 moment+shear, 2 compression+moment+shear, 3
        ' compression+shear, 4 tension+shear. Any other value prints no case heading and skips the
        ' As reads below, which shifts every later read.
        Dim param_I_S As Integer '参数值，标识哪种状况下
        ' All text goes to the control held by frmTestMyControl, so output is appended after
        ' whatever that control already holds.
        Dim My_bk As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        My_bk.InsertString("(3) 预埋件计算")
        My_bk.InsertLineString()

        'Note：以下内容要素根据各自窗口计算模型会有变化，读写要统一。
        Input(nFileNum, param_I_S) 'Note：取值在各自窗口获得相关计算情况之后返回
        '------------------------------
        ' 之前做相关界面处理，之后才是内容
        '------------------------------
        If param_I_S = 1 Then
            My_bk.InsertString("同时承受弯矩和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算，")
            My_bk.InsertLineString()
            My_bk.InsertString("并取其中的较大值")
            My_bk.InsertLineString()
            WriteSpace(16)
            ' strPath is concatenated directly with "BMP\...", so it must already end with a path
            ' separator for the image to be found.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_11.BMP", 100, 100, True, False)
            ' Resets formatting after the indented formula image so the following text starts
            ' plain.
            SetDefault(False)

        ElseIf param_I_S = 2 Then
            My_bk.InsertString("同时承受压力、弯矩和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算，")
            My_bk.InsertLineString()
            My_bk.InsertString("并取其中的较大值")
            My_bk.InsertLineString()
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_12.BMP", 100, 100, True, False)
            SetDefault(False)

        ElseIf param_I_S = 3 Then
            My_bk.InsertString("同时承受压力和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算")
            My_bk.InsertLineString()
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_21.BMP", 100, 100, True, False)
            SetDefault(False)

        ElseIf param_I_S = 4 Then
            My_bk.InsertString("同时承受拉力和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算")
            My_bk.InsertLineString()
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_3.BMP", 100, 100, True, False)
            SetDefault(False)
        End If


        Dim value_AY_I As Single
        ' Must be the second value read after the case code; every later Input depends on this
        ' fixed order.
        Input(nFileNum, value_AY_I) '读取计算中存储的顺剪力作用方向锚筋层数的影响系数
        '------------------------------
        ' 之前做相关界面处理，之后才是内容
        '------------------------------
        My_bk.InsertString("其中 ")
        ' The symbol is InsertLaDing's output followed by the note text from WriteDownNote; the
        ' same pattern repeats for each coefficient below.
        PowerBmp.InsertLaDing(strPath, 5)
        WriteDownNote("y")
        ' "###0.0" prints one decimal, e.g. 1 becomes "1.0" and 0.9 becomes "0.9".
        My_bk.InsertString(" —— 顺剪力作用方向锚筋层数的影响系数，取" & VB.Format(value_AY_I, "###0.0") & "；")
        My_bk.InsertLineString()
        Dim value_AV_I As Single
        Input(nFileNum, value_AV_I)
        My_bk.InsertString("　　 ")
        PowerBmp.InsertLaDing(strPath, 5)
        WriteDownNote("v")
        ' The 0.7 cap is only described in the text; the value read from the file is printed as is
        ' and is not clamped here.
        My_bk.InsertString(" —— 锚筋的受剪承载力系数，按照下面公式计算，并大于0.7时取0.7；")
        My_bk.InsertLineString()
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_av.BMP", 100, 100, True, False)
        SetDefault(False)

        WriteSpace(12)
        My_bk.InsertString("经过计算得到")
        PowerBmp.InsertLaDing(strPath, 5)
        WriteDownNote("v")
        ' Three decimals, e.g. a stored 0.6543 prints as "0.654".
        My_bk.InsertString("=" & VB.Format(value_AV_I, "###0.000") & "；")
        My_bk.InsertLineString()

        Dim value_b_I As Single
        ' Read for every case even though only cases 1, 2 and 4 print it, to keep the file
        ' position aligned.
        Input(nFileNum, value_b_I) '读取计算中存储的锚板弯曲变形折减系数
        '------------------------------
        ' 之前做相关界面处理，之后才是内容
        '------------------------------

        If param_I_S = 1 Or param_I_S = 2 Or param_I_S = 4 Then
            My_bk.InsertString("　　 ")
            PowerBmp.InsertLaDing(strPath, 5)
            WriteDownNote("b")
            My_bk.InsertString(" —— 锚板弯曲变形的折减系数，按照0.6+0.25t/d计算，")
            My_bk.InsertString("经过计算得到")
            PowerBmp.InsertLaDing(strPath, 5)
            WriteDownNote("b")
            My_bk.InsertString("=" & VB.Format(value_b_I, "###0.000") & "；")
            My_bk.InsertLineString()
        End If

        Dim value_Z_I As Single
        ' Read for every case but printed only for cases 1 and 2; it still feeds the case 2
        ' minimum-moment check.
        Input(nFileNum, value_Z_I) '读取计算中存储的外层锚筋中心线之间的距离


        '------------------------------
        ' 之前做相关界面处理，之后才是内容
        '------------------------------

        If param_I_S = 1 Or param_I_S = 2 Then
            My_bk.InsertString("　　 Z —— 外层锚筋中心线之间的距离，取")
            ' "###0" rounds to whole millimetres.
            My_bk.InsertString(VB.Format(value_Z_I, "###0") & "mm；")
            My_bk.InsertLineString()
        End If


        Dim value_N_I As Single
        Dim value_Z_I_1 As Single
        Dim value_M_I As Single
        Dim value_V_I As Single
        ' Stored order is N, V, M, then the fourth factor; swapping these reads would silently
        ' mislabel every value in the traces.
        Input(nFileNum, value_N_I) '读取计算中存储的轴向压力设计值
        Input(nFileNum, value_V_I) '读取计算中存储的剪力设计值
        Input(nFileNum, value_M_I) '读取计算中存储的弯矩设计值
        Input(nFileNum, value_Z_I_1)

        ' Reused for each stored As result in turn; each Input overwrites the previous one after
        ' it has been printed.
        Dim value_As_I As Single '值必须在分支之前重新定义。
        '------------------------------
        ' 之前做相关界面处理，之后才是内容
        '------------------------------

        If param_I_S = 1 Then
            ' The result is the stored value; the surrounding text only spells out the formula and
            ' does not recompute it.
            Input(nFileNum, value_As_I) '读取计算中存储的第一个公式右侧结果As1

            My_bk.InsertString("经过计算得到第一个公式右侧结果As1=")
            ' V is scaled by 1000 and M by 1000×1000 for the trace (kN to N, kN·m to N·mm), e.g.
            ' V=50 prints "50000" and M=12.5 prints "12500000".
            My_bk.InsertString(VB.Format(value_V_I * 1000, "###0") & "/(")
            My_bk.InsertString(VB.Format(value_AY_I, "###0.0") & "×")
            My_bk.InsertString(VB.Format(value_AV_I, "###0.000") & "×")
            My_bk.InsertString(VB.Format(value_Z_I_1, "###0.000") & ")+")
            My_bk.InsertString(VB.Format(value_M_I * 1000 * 1000, "###0") & "/(1.3×")
            My_bk.InsertString(VB.Format(value_AY_I, "###0.0") & "×")
            My_bk.InsertString(VB.Format(value_b_I, "###0.000") & "×")
            My_bk.InsertString(VB.Format(value_Z_I_1, "###0.000") & "×")
            My_bk.InsertString(VB.Format(value_Z_I, "###0") & ")=")
            My_bk.InsertString(VB.Format(value_As_I, "###0") & "mm")
            WriteUpNote("2")
            My_bk.InsertString("；")
            My_bk.InsertLineString()

            Input(nFileNum, value_As_I) '读取计算中存储的第二个公式右侧结果As2
            My_bk.InsertString("经过计算得到第二个公式右侧结果As2=")
            My_bk.InsertString(VB.Format(value_M_I * 1000 * 1000, "###0") & "/(0.4×")
            My_bk.InsertString(VB.Format(value_AY_I, "###0.0") & "×")
            My_bk.InsertString(VB.Format(value_b_I, "###0.000") & "×")
            My_bk.InsertString(VB.Format(value_Z_I_1, "###0.000") & "×")
            My_bk.InsertString(VB.Format(value_Z_I, "###0") & ")=")
            My_bk.InsertString(VB.Format(value_As_I, "###0") & "mm")
            WriteUpNote("2")
            My_bk.InsertString("；")
            My_bk.InsertLineString()

        ElseIf param_I_S = 2 Then
            ' Enforces the minimum moment 0.4·N·Z, with Z in mm divided by 1000 to give kN·m.
            ' Example: N=100 and Z=200 give 8.0, so a stored M of 5 is replaced by 8 and the note
            ' line is printed.
            If value_M_I < 0.4 * value_N_I * value_Z_I / 1000 Then
                ' The raised M is used only in the two formula traces below; the stored As results
                ' are printed unchanged.
                value_M_I = 0.4 * value_N_I * value_Z_I / 1000
                My_bk.InsertString("由于弯矩设计值小于0.4NZ，则按照规范要求取M=0.4NZ=0.4×")
                My_bk.InsertString(VB.Format(value_N_I, "###0.000") & "×")
                My_bk.InsertString(VB.Format(value_Z_I / 1000, "###0.0") & "=")
                My_bk.InsertString(VB.Format(value_M_I, "###0.000") & "kN.m")
                My_bk.InsertString("计算；")
                My_bk.InsertLineString()
            End If

            Input(nFileNum, value_As_I) '读取计算中存储的第一个公式右侧结果As1
            ' Case 2 subtracts 0.3N from the shear term and 0.4NZ from the moment term, unlike
            ' case 1.
            My_bk.InsertString("经过计算得到第一个公式右侧结果As1=(")
            My_bk.InsertString(VB.Format(value_V_I * 1000, "###0") & "-0.3×")
            My_bk.InsertString(VB.Format(value_N_I * 1000, "###0") & ")/(")
            My_bk.InsertString(VB.Format(value_AY_I, "###0.0") & "×")
            My_bk.InsertString(VB.Format(value_AV_I, "###0.000") & "×")
            My_bk.InsertString(VB.Format(value_Z_I_1, "###0.000") & ")+(")
            My_bk.InsertString(VB.Format(value_M_I * 1000 * 1000, "###0") & "-0.4×")
            My_bk.InsertString(VB.Format(value_N_I * 1000, "###0") & "×")
            My_bk.InsertString(VB.Format(value_Z_I, "###0") & ")/(1.3×")
            My_bk.InsertString(VB.Format(value_AY_I, "###0.0") & "×")
            My_bk.InsertString(VB.Format(value_b_I, "###0.000") & "×")
            My_bk.InsertString(VB.Format(value_Z_I_1, "###0.000") & "×")
            My_bk.InsertString(VB.Format(value_Z_I, "###0") & ")=")
            My_bk.InsertString(VB.Format(value_As_I, "###0") & "mm")
            WriteUpNote("2")
            My_bk.InsertString("；")
            My_bk.InsertLineString()

            Input(nFileNum, value_As_I) '读取计算中存储的第二个公式右侧结果As2
            My_bk.InsertString("经过计算得到第二个公式右侧结果As2=(")
            My_bk.InsertString(VB.Format(value_M_I * 1000 * 1000, "###0") & "-0.4×")
            My_bk.InsertString(VB.Format(value_N_I * 1000, "###0") & "×")
            My_bk.InsertString(VB.Format(value_Z_I, "###0") & ")/(0.4×")
            My_bk.InsertString(VB.Format(value_AY_I, "###0.0") & "×")
            My_bk.InsertString(VB.Format(value_b_I, "###0.000") & "×")
            My_bk.InsertString(VB.Format(value_Z_I_1, "###0.000") & "×")
            My_bk.InsertString(VB.Format(value_Z_I, "###0") & ")=")
            My_bk.InsertString(VB.Format(value_As_I, "###0") & "mm")
            WriteUpNote("2")
            My_bk.InsertString("；")
            My_bk.InsertLineString()

        ElseIf param_I_S = 3 Then
            Input(nFileNum, value_As_I) '读取计算中存储的第一个公式右侧结果As1
            My_bk.InsertString("经过计算得到公式右侧结果As1=(")
            My_bk.InsertString(VB.Format(value_V_I * 1000, "###0") & "-0.3×")
            My_bk.InsertString(VB.Format(value_N_I * 1000, "###0") & ")/(")
            My_bk.InsertString(VB.Format(value_AY_I, "###0.0") & "×")
            My_bk.InsertString(VB.Format(value_AV_I, "###0.000") & "×")
            My_bk.InsertString(VB.Format(value_Z_I_1, "###0.000") & ")=")
            My_bk.InsertString(VB.Format(value_As_I, "###0") & "mm")
            WriteUpNote("2")
            My_bk.InsertString("；")
            My_bk.InsertLineString()

            ' A second stored result exists for this case but is not printed; reading it keeps the
            ' stream in step with cases 1 and 2.
            Input(nFileNum, value_As_I)
        ElseIf param_I_S = 4 Then
            Input(nFileNum, value_As_I) '读取计算中存储的第一个公式右侧结果As1
            My_bk.InsertString("经过计算得到公式右侧结果As1=")
            My_bk.InsertString(VB.Format(value_V_I * 1000, "###0") & "/(")
            My_bk.InsertString(VB.Format(value_AY_I, "###0.0") & "×")
            My_bk.InsertString(VB.Format(value_AV_I, "###0.000") & "×")
            My_bk.InsertString(VB.Format(value_Z_I_1, "###0.000") & ")+")
            My_bk.InsertString(VB.Format(value_N_I * 1000, "###0") & "/(0.8×")
            My_bk.InsertString(VB.Format(value_b_I, "###0.000") & "×")
            My_bk.InsertString(VB.Format(value_Z_I_1, "###0.000") & ")=")
            My_bk.InsertString(VB.Format(value_As_I, "###0") & "mm")
            WriteUpNote("2")
            My_bk.InsertString("；")
            My_bk.InsertLineString()

            ' The same alignment read as in case 3.
            Input(nFileNum, value_As_I)
        End If

        ' The four variables are reused for the actual layout: the first two factors are
        ' multiplied by 3.1416 and by the square of the third over 4. Example: 2×3×3.1416×16×16/4
        ' ≈ 1206.
        Input(nFileNum, value_AY_I)
        Input(nFileNum, value_AV_I)
        Input(nFileNum, value_b_I)
        Input(nFileNum, value_As_I)

        '------------------------------
        ' 之前做相关界面处理，之后才是内容
        '------------------------------

        My_bk.InsertString("锚固板实际布置钢筋面积As=")
        ' "###0" prints integers, so non-integer stored factors appear rounded in this trace.
        My_bk.InsertString(VB.Format(value_AY_I, "###0") & "×")
        My_bk.InsertString(VB.Format(value_AV_I, "###0") & "×3.1416×")
        My_bk.InsertString(VB.Format(value_b_I, "###0") & "×")
        My_bk.InsertString(VB.Format(value_b_I, "###0") & "/4=")
        My_bk.InsertString(VB.Format(value_As_I, "###0") & "mm")
        WriteUpNote("2")
        My_bk.InsertString("；")
        My_bk.InsertLineString()

        Dim param_I_PD As Integer
        ' Only 1 counts as pass; 0 or any other value takes the fail branch.
        Input(nFileNum, param_I_PD) '判断是该步是否通过，读取的内容是1和0，1表示不需要重新修改，0表示要重新修改
        '------------------------------
        ' 之前做相关界面处理，之后才是内容
        '------------------------------
        If param_I_PD = 1 Then
            ' Pass and fail messages use different colours, and SetDefault after the If restores
            ' normal formatting for later text.
            SetRed_Color(False)
            My_bk.InsertString("锚固板实际布置钢筋面积计算满足要求!")
        Else
            SetGreen_Color(False)
            My_bk.InsertString("锚固板实际布置钢筋面积计算不满足要求!")
        End If
        My_bk.InsertLineString()
        SetDefault(False)

        ' Only case 3 stores this extra check, so its four values and flag must be read only here.
        If param_I_S = 3 Then
            Input(nFileNum, value_AY_I)
            Input(nFileNum, value_AV_I)
            Input(nFileNum, value_b_I)
            Input(nFileNum, value_As_I)

            '------------------------------
            ' 之前做相关界面处理，之后才是内容
            '------------------------------

            My_bk.InsertString("同时需要满足N≤0.5F")
            WriteDownNote("cm")
            My_bk.InsertString("A，即要求N≤0.5×")
            ' The first factor is shown with three decimals and the next two as integers, and the
            ' product is divided by 1000 to give kN. Example: 0.5×14.3×200×300/1000 = 429. The
            ' printed result is the stored value.
            My_bk.InsertString(VB.Format(value_AY_I, "###0.000") & "×")
            My_bk.InsertString(VB.Format(value_AV_I, "###0") & "×")
            My_bk.InsertString(VB.Format(value_b_I, "###0") & "/1000=")
            My_bk.InsertString(VB.Format(value_As_I, "###0") & "kN；")
            My_bk.InsertLineString()

            ' Reuses the pass flag with the same rule: 1 passes and anything else fails.
            Input(nFileNum, param_I_PD) '判断是该步是否通过，读取的内容是1和0，1表示不需要重新修改，0表示要重新修改
            '------------------------------
            ' 之前做相关界面处理，之后才是内容
            '------------------------------
            If param_I_PD = 1 Then
                SetRed_Color(False)
                My_bk.InsertString("轴向压力N计算满足要求!")
            Else
                SetGreen_Color(False)
                My_bk.InsertString("轴向压力N计算不满足要求!")
            End If
            My_bk.InsertLineString()
            SetDefault(False)
        End If
        ' Clears only this local reference; the control on frmTestMyControl keeps the written
        ' text.
        My_bk = Nothing
    End Sub
End Class
