' Reads one pole-stability result set from an already open sequential file and writes it into the
' calculation report as headed text, a formula picture, parameter lines and a verdict. Values come
' through successive Input calls on nFileNum, so the reads must stay in the exact order the
' producer wrote them. The no-wind section is always written; the wind section is written only
' when the file's flag for it equals 1. nMark_GuiFan picks the formula picture and whether
' gfImp_XiShu appears in the stress expression, and any failed check clears the shared gblnOpt
' flag.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports AxCELL50Lib
Imports System.Math
Imports System.Runtime.InteropServices
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraBars
Imports DevExpress.LookAndFeel


Partial Public Class Jsj_PanKou_XuanT2021
    Inherits ClsBK


    ''' <summary>
    ''' nFileNum must already be open for input and positioned at the pole result block; strPath is
    ''' the folder that holds the BMP subfolder with the formula pictures.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fa, W, Areav, L0, pi, Lamda, LamdaMax, isDorX, N, H, Msw As Single
        Dim Sigm As Double
        Dim nResult, nWind As Integer
        Dim strTem As String = ""

        ' The header token is read first so that the next Input lands on N, even though the guard
        ' below never rejects it.
        Input(nFileNum, strTem)
        With frmTestMyControl.MyRechTxt1
            If 0 = 1 And strTem <> "Pole_Result:" Then
                MsgBox("立杆计算结果参数传输出错！")
                Exit Sub
            End If
            '将计算结果插入到文档中
            WriteT3("1.不考虑风荷载时,立杆的稳定性计算", False)
            WriteSpace(4)

            ' Modes 0 and 2 share the WK-N pictures, and every other mode uses the CAL_POL
            ' pictures.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100.0#, 100.0#, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100.0#, 100.0#, True, False)
            End If

            SetDefault(False)
            ' Read order is N, L0, pi, H, Lamda, Areav, W. By the text written below, L0 is
            ' printed as the radius of gyration i in cm, pi as μ, and Lamda as the computed length
            ' l0 in m.
            Input(nFileNum, N)
            Input(nFileNum, L0)
            Input(nFileNum, pi)
            Input(nFileNum, H)
            Input(nFileNum, Lamda)
            Input(nFileNum, Areav)
            Input(nFileNum, W)

            WriteZWL_U_D("其中 N —— 立杆的轴心压力设计值，N=" & Format(N, "###0.000") & "kN；", True, False)
            WriteZWL_U_D("　　 i —— 计算立杆的截面回转半径，i=" & Format(L0, "###0.00") & "cm；", True, False)
            WriteZWL_U_D("　　 μ —— 计算长度系数，由脚手架的构造参数确定，μ=" & Format(pi, "###0.000") & "；", True, False)
            WriteZWL_U_D("　　 l&0& —— 计算长度 (m),由公式 l&0& = μh 确定，l&0& = " & Format(pi, "###0.000") & "×" & _
            Format(H, "###0.000") & "=" & Format(Lamda, "###0.000") & "m；", True, False)
            WriteZWL_U_D("　　 A —— 立杆净截面面积，A=" & Format(Areav, "###0.000") & "cm#2#；", True, False)
            WriteZWL_U_D("　　 W —— 立杆净截面模量(抵抗矩),W=" & Format(W, "###0.000") & "cm#3#；", True, False)

            Input(nFileNum, LamdaMax)
            Input(nFileNum, isDorX)

            ' The ratio shown is rebuilt in millimetres (l0 m ×1000 over i cm ×10), but the result
            ' printed is LamdaMax read from the file. For example, l0=2.925 and i=1.58 print
            ' 2925/16.
            WriteZW_U_D("     λ —— 长细比，为" & Format(Lamda * 1000, "###0") & "/" & Format(L0 * 10, "###0") & "=" & Format(LamdaMax, "###0") & "", False, False)
            ' A slenderness above 210 is reported as failing and clears gblnOpt. The report still
            ' carries on to the stress check.
            If LamdaMax <= 210 Then
                .InsertString(" ≤ 210，", False)
                WriteW("长细比验算满足要求!", True, True, False)
            Else
                .InsertString(" ＞ 210，", False)
                WriteW("长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("     φ —— 轴心受压立杆的稳定系数,由长细比 l&0&/i 的结果查表得到" & Format(isDorX, "###0.000") & "；", True, False)
            ' The first value read here is the computed stress σ. It is held in Sigm because fa is
            ' reused straight away for the design strength [f].
            Input(nFileNum, fa)
            Sigm = fa

            WriteZWL_U_D("　　 σ —— 钢管立杆受压强度计算值 (N/mm#2#)；", True, False)
            Input(nFileNum, fa)
            WriteZWL_U_D("　　[f] —— 钢管立杆抗压强度设计值，[f]=" & Format(fa, "###0.00") & "N/mm#2#；", True, False)
            WriteZWL_U_D("经计算得到: ", True, False)

            ' Modes 0 and 2 show the gfImp_XiShu factor in front of the axial force, while other
            ' modes show the force alone. The printed result is still Sigm from the file in every
            ' mode.
            If nMark_GuiFan = 0 Then
                WriteZW_U_D("    σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(N * 1000, "###0"), False, False)
            ElseIf nMark_GuiFan = 2 Then
                WriteZW_U_D("    σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(N * 1000, "###0"), False, False)
            Else
                WriteZW_U_D("    σ=" & Format(N * 1000, "###0"), False, False)
            End If
            ' Areav is turned from cm² to mm² for the denominator. For example, 4.89 cm² prints as
            ' 489, and N=10.5 kN printed earlier as 10500.
            WriteZWL_U_D("/(" & Format(isDorX, "###0.00") & "×" & Format(Areav * 100, "###0") & ")=" & _
             Format(Sigm, "###0.000") & "N/mm#2#；", True, False)

            ' The verdict comes from the file's flag, where 1 means pass. Any other value reports
            ' failure and clears gblnOpt; σ and [f] are not compared here.
            Input(nFileNum, nResult)
            If nResult = 1 Then
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)
            '将计算结果插入到文档中
            Input(nFileNum, nWind)
            If nWind = 1 Then
                WriteT3("2.考虑风荷载时,立杆的稳定性计算", False)
                WriteSpace(16)
                If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100.0#, 100.0#, True, False)

                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL1.BMP", 100.0#, 100.0#, True, False)

                End If

                ' The wind block repeats the same seven reads in the same order, then LamdaMax and
                ' φ, then Msw ahead of σ and [f].
                Input(nFileNum, N)
                Input(nFileNum, L0)
                Input(nFileNum, pi)
                Input(nFileNum, H)
                Input(nFileNum, Lamda)
                Input(nFileNum, Areav)
                Input(nFileNum, W)

                WriteZWL_U_D("其中 N —— 立杆的轴心压力设计值，N=" & Format(N, "###0.000") & "kN；", True, False)
                WriteZWL_U_D("　　 i —— 计算立杆的截面回转半径，i=" & Format(L0, "###0.00") & "cm；", True, False)
                WriteZWL_U_D("　　 μ —— 计算长度系数，由脚手架的构造参数确定，μ=" & Format(pi, "###0.000") & "；", True, False)
                WriteZWL_U_D("　　 l&0& —— 计算长度 (m),由公式 l&0& = μh 确定，l&0& = " & Format(pi, "###0.000") & "×" & _
                Format(H, "###0.000") & "=" & Format(Lamda, "###0.000") & "m；", True, False)

                WriteZWL_U_D("　　 A —— 立杆净截面面积，A=" & Format(Areav, "###0.000") & "cm#2#；", True, False)
                WriteZWL_U_D("　　 W —— 立杆净截面模量(抵抗矩),W=" & Format(W, "###0.000") & "cm#3#；", True, False)


                Input(nFileNum, LamdaMax)
                Input(nFileNum, isDorX)

                ' In this section slenderness is only printed, not checked against 210, and
                ' gblnOpt is not touched by it.
                WriteZWL_U_D("     λ —— 由长细比，为" & Format(Lamda * 1000, "###0") & "/" & Format(L0 * 10, "###0") & "=" & Format(LamdaMax, "###0") & "；", True, False)
                WriteZWL_U_D("     φ —— 轴心受压立杆的稳定系数,由长细比 l&0&/i 的结果查表得到" & Format(isDorX, "###0.000") & "；", True, False)
                Input(nFileNum, Msw)
                WriteZWL_U_D("　　 M&W& —— 计算立杆段由风荷载设计值产生的弯矩，M&W&=" & Format(Msw, "###0.000") & "kN.m；", True, False)

                Input(nFileNum, fa)
                Sigm = fa

                WriteZWL_U_D("　　 σ —— 钢管立杆受压强度计算值 (N/mm#2#)；", True, False)
                Input(nFileNum, fa)
                WriteZWL_U_D("　　[f] —— 钢管立杆抗压强度设计值，[f]=" & Format(fa, "###0.00") & "N/mm#2#；", True, False)
                WriteZWL_U_D("经计算得到 ", True, False)
                If nMark_GuiFan = 0 Then
                    WriteZW_U_D("    σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(N * 1000, "###0") & "/(" & Format(isDorX, "###0.00") & "×" & Format(Areav * 100, "###0"), False, False)
                    ' The bending term converts Msw from kN·m to N·mm and W from cm³ to mm³. For
                    ' example, Msw=0.125 prints 125000 and W=5.08 prints 5080.
                    WriteZW_U_D(")+" & Format(gfImp_XiShu, "###0.0") & "×" & Format(Msw * 1000 * 1000, "###0") & "/" & Format(W * 1000, "###0"), False, False)
                    WriteZWL_U_D("=" & Format(Sigm, "###0.000") & "N/mm#2#；", True, False)
                ElseIf nMark_GuiFan = 2 Then
                    WriteZW_U_D("    σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(N * 1000, "###0") & "/(" & Format(isDorX, "###0.00") & "×" & Format(Areav * 100, "###0"), False, False)
                    WriteZW_U_D(")+" & Format(gfImp_XiShu, "###0.0") & "×" & Format(Msw * 1000 * 1000, "###0") & "/" & Format(W * 1000, "###0"), False, False)
                    WriteZWL_U_D("=" & Format(Sigm, "###0.000") & "N/mm#2#；", True, False)
                Else
                    ' Modes other than 0 and 2 print both terms without the gfImp_XiShu factor.
                    WriteZW_U_D("    σ=" & Format(N * 1000, "###0") & _
                   "/(" & Format(isDorX, "###0.00") & "×" & Format(Areav * 100, "###0"), False, False)
                    WriteZW_U_D(")+" & Format(Msw * 1000 * 1000, "###0") & "/" & Format(W * 1000, "###0"), False, False)
                    WriteZWL_U_D("=" & Format(Sigm, "###0.000") & "N/mm#2#；", True, False)
                End If

                ' An empty line is inserted between the stress result and the wind-case verdict.
                .InsertLineString("", False)

                ' As in the no-wind case, the verdict follows the file's flag, and any value other
                ' than 1 clears gblnOpt.
                Input(nFileNum, nResult)
                If nResult = 1 Then
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                    gblnOpt = False
                End If

                SetDefault(False)
            End If
        End With

    End Sub

End Class
