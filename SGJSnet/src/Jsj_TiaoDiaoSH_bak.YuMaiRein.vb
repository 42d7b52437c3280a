' Writes the embedded-part (anchor plate) section of a calculation report into the form's
' rich-text control. It reads values in a fixed order from an already opened sequential file and
' turns them into Chinese text, formula bitmaps and pass/fail messages. The first value picks one
' of four load cases, which decides the formula image, which coefficient lines appear and which
' expressions are spelled out. Apart from one adjusted moment in case 2, every number shown,
' including required and provided areas and the check flags, is read from the file rather than
' computed here. So the read order must match the file's writer field for field.
Imports System.Math


Partial Public Class Jsj_TiaoDiaoSH_bak
    Inherits ClsBK

#Region "(3)预埋件计算"

#Region "Private.................."

    '输入"第4部分预埋件计算"
    Private Sub YuMaiRein(ByVal nFileNum As Integer, ByVal strPath As String)
        ' r1, r2, dvt and fat1 are reused three times: first for coefficients and formula results,
        ' then for the provided-bar figures, and in case 3 for the axial-pressure check.
        Dim r1 As Single
        Dim r2 As Single
        Dim dvt As Single
        Dim Z1 As Single
        Dim fat1 As Single
        Dim nFlag As Integer
        Dim iFlagNo As Integer
        Dim V As Single

        Dim rvtx As MyRechTxt2
        rvtx = frmTestMyControl.MyRechTxt1

        rvtx.InsertString("(3) 预埋件计算")
        rvtx.InsertLineString("")
        '锚板承受弯矩和剪力
        Input(nFileNum, nFlag)
        If nFlag = 1 Then
            rvtx.InsertString("同时承受弯矩和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算，")
            rvtx.InsertLineString("")
            rvtx.InsertString("并取其中的较大值")
            rvtx.InsertLineString("")
            ' The 16-space indent sets the formula image under the text, and SetDefault afterwards
            ' restores default formatting before more text is written.
            WriteSpace(16)
            '插入位图
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_11.BMP", 100, 100, True)
            SetDefault()

        ElseIf nFlag = 2 Then
            '承受压力、弯矩和剪力的预埋件
            rvtx.InsertString("同时承受压力、弯矩和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算，")
            rvtx.InsertLineString("")
            rvtx.InsertString("并取其中的较大值")
            rvtx.InsertLineString("")
            WriteSpace(16)
            '插入位图"
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_12.BMP", 100, 100, True)
            SetDefault()

        ElseIf nFlag = 3 Then
            rvtx.InsertString("同时承受压力和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算")
            rvtx.InsertLineString("")
            WriteSpace(16)
            '插入位图
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_21.BMP", 100, 100, True)
            SetDefault()

        ElseIf nFlag = 4 Then
            rvtx.InsertString("同时承受拉力和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算")
            rvtx.InsertLineString("")
            WriteSpace(16)
            '插入位图
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_3.BMP", 100, 100, True)
            SetDefault()
        End If

        ' r1 is shown with one decimal, e.g. 0.9 prints as "0.9"; the 0 in "###0.0" keeps a zero
        ' integer part visible.
        Input(nFileNum, r1)
        rvtx.InsertString("其中 ")
        PowerBmp.InsertLaDing(strPath, 5)
        WriteDownNote("y")
        rvtx.InsertString(" —— 顺剪力作用方向锚筋层数的影响系数，取" & Format(r1, "###0.0") & "；")
        rvtx.InsertLineString("")

        ' The text states a 0.7 cap, but no cap is applied here; r2 is printed exactly as read,
        ' with three decimals.
        Input(nFileNum, r2)
        rvtx.InsertString("　　 ")
        PowerBmp.InsertLaDing(strPath, 5)
        WriteDownNote("v")
        rvtx.InsertString(" —— 锚筋的受剪承载力系数，按照下面公式计算，并大于0.7时取0.7；")
        rvtx.InsertLineString("")

        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_av.BMP", 100, 100, True)
        SetDefault()

        WriteSpace(12)
        rvtx.InsertString("经过计算得到")
        PowerBmp.InsertLaDing(strPath, 5)
        WriteDownNote("v")
        rvtx.InsertString("=" & Format(r2, "###0.000") & "；")
        rvtx.InsertLineString("")

        ' dvt is read in every case so the file position stays in step, but it is printed only for
        ' cases 1, 2 and 4; case 3 skips this line.
        Input(nFileNum, dvt)
        If nFlag = 1 Or nFlag = 2 Or nFlag = 4 Then
            rvtx.InsertString("　　 ")
            PowerBmp.InsertLaDing(strPath, 5)
            WriteDownNote("b")
            rvtx.InsertString(" —— 锚板弯曲变形的折减系数，按照0.6+0.25t/d计算，")

            rvtx.InsertString("经过计算得到")
            PowerBmp.InsertLaDing(strPath, 5)
            WriteDownNote("b")
            rvtx.InsertString("=" & Format(dvt, "###0.000") & "；")
            rvtx.InsertLineString("")
        End If

        ' Z1 is likewise always read but shown only for cases 1 and 2, in millimetres with no
        ' decimals.
        Input(nFileNum, Z1)
        If nFlag = 1 Or nFlag = 2 Then
            rvtx.InsertString("　　 Z —— 外层锚筋中心线之间的距离，取")
            rvtx.InsertString(Format(Z1, "###0") & "mm；")
            rvtx.InsertLineString("")
        End If

        Dim M As Single
        Dim N As Single
        Dim V1 As Single
        ' These four values are read in every case. In the printed expressions N and M are
        ' multiplied by 1000 and V1 by 1000×1000, so V1 = 8 kN.m appears as 8000000 and N = 50
        ' appears as 50000.
        Input(nFileNum, M)
        Input(nFileNum, N)
        Input(nFileNum, V1)
        Input(nFileNum, V)

        If nFlag = 1 Then
            ' Each case branch consumes two results from the file. Cases 1 and 2 print both, while
            ' cases 3 and 4 print the first and read the second only to stay aligned with later
            ' fields.
            Input(nFileNum, fat1)
            rvtx.InsertString("经过计算得到第一个公式右侧结果As1=")
            rvtx.InsertString(Format(N * 1000, "###0") & "/(")
            rvtx.InsertString(Format(r1, "###0.0") & "×")
            rvtx.InsertString(Format(r2, "###0.000") & "×")
            rvtx.InsertString(Format(V, "###0.000") & ")+")
            rvtx.InsertString(Format(V1 * 1000 * 1000, "###0") & "/(1.3×")
            rvtx.InsertString(Format(r1, "###0.0") & "×")
            rvtx.InsertString(Format(dvt, "###0.000") & "×")
            rvtx.InsertString(Format(V, "###0.000") & "×")
            rvtx.InsertString(Format(Z1, "###0") & ")=")
            rvtx.InsertString(Format(fat1, "###0") & "mm")
            ' WriteUpNote("2") after "mm" adds the exponent of the area unit; the same pattern
            ' closes every area result below.
            WriteUpNote("2")
            rvtx.InsertString("；")
            rvtx.InsertLineString("")


            Input(nFileNum, fat1)
            rvtx.InsertString("经过计算得到第二个公式右侧结果As2=")
            rvtx.InsertString(Format(V1 * 1000 * 1000, "###0") & "/(0.4×")
            rvtx.InsertString(Format(r1, "###0.0") & "×")
            rvtx.InsertString(Format(dvt, "###0.000") & "×")
            rvtx.InsertString(Format(V, "###0.000") & "×")
            rvtx.InsertString(Format(Z1, "###0") & ")=")
            rvtx.InsertString(Format(fat1, "###0") & "mm")
            WriteUpNote("2")
            rvtx.InsertString("；")
            rvtx.InsertLineString("")

        ElseIf nFlag = 2 Then
            '规范要求对于同时承受剪力和弯矩的预埋件，规范第10.2.6条中，由于弯矩设计值M小于NZ时,，锚筋的总截面面积应按照不考虑轴向压力（取N=0）计算,因此只能根据计算的公式不能用软件计算。

            If V1 < 0.4 * M * Z1 / 1000 Then
                V1 = 0.4 * M * Z1 / 1000
                rvtx.InsertString("由于弯矩设计值小于0.4NZ，则按照规范要求取M=0.4NZ=0.4×")
                rvtx.InsertString(Format(M, "###0.000") & "×")
                rvtx.InsertString(Format(Z1 / 1000, "###0.0") & "=")
                rvtx.InsertString(Format(V1, "###0.000") & "kN.m")
                rvtx.InsertString("计算；")
                rvtx.InsertLineString("")

            End If

            Input(nFileNum, fat1)
            rvtx.InsertString("经过计算得到第一个公式右侧结果As1=(")
            rvtx.InsertString(Format(N * 1000, "###0") & "-0.3×")
            rvtx.InsertString(Format(M * 1000, "###0") & ")/(")
            rvtx.InsertString(Format(r1, "###0.0") & "×")
            rvtx.InsertString(Format(r2, "###0.000") & "×")
            rvtx.InsertString(Format(V, "###0.000") & ")+(")
            rvtx.InsertString(Format(V1 * 1000 * 1000, "###0") & "-0.4×")
            rvtx.InsertString(Format(M * 1000, "###0") & "×")
            rvtx.InsertString(Format(Z1, "###0") & ")/(1.3×")
            rvtx.InsertString(Format(r1, "###0.0") & "×")
            rvtx.InsertString(Format(dvt, "###0.000") & "×")
            rvtx.InsertString(Format(V, "###0.000") & "×")
            rvtx.InsertString(Format(Z1, "###0") & ")=")
            rvtx.InsertString(Format(fat1, "###0") & "mm")
            WriteUpNote("2")
            rvtx.InsertString("；")
            rvtx.InsertLineString("")


            Input(nFileNum, fat1)
            rvtx.InsertString("经过计算得到第二个公式右侧结果As2=(")
            rvtx.InsertString(Format(V1 * 1000 * 1000, "###0") & "-0.4×")
            rvtx.InsertString(Format(M * 1000, "###0") & "×")
            rvtx.InsertString(Format(Z1, "###0") & ")/(0.4×")
            rvtx.InsertString(Format(r1, "###0.0") & "×")
            rvtx.InsertString(Format(dvt, "###0.000") & "×")
            rvtx.InsertString(Format(V, "###0.000") & "×")
            rvtx.InsertString(Format(Z1, "###0") & ")=")
            rvtx.InsertString(Format(fat1, "###0") & "mm")
            WriteUpNote("2")
            rvtx.InsertString("；")
            rvtx.InsertLineString("")

        ElseIf nFlag = 3 Then
            Input(nFileNum, fat1)
            rvtx.InsertString("经过计算得到公式右侧结果As1=(")
            rvtx.InsertString(Format(N * 1000, "###0") & "-0.3×")
            rvtx.InsertString(Format(M * 1000, "###0") & ")/(")
            rvtx.InsertString(Format(r1, "###0.0") & "×")
            rvtx.InsertString(Format(r2, "###0.000") & "×")
            rvtx.InsertString(Format(V, "###0.000") & ")=")
            rvtx.InsertString(Format(fat1, "###0") & "mm")
            WriteUpNote("2")
            rvtx.InsertString("；")
            rvtx.InsertLineString("")
            ' The second result of this case is read but not displayed.
            Input(nFileNum, fat1)
            '锚板承受拉力和剪力
        ElseIf nFlag = 4 Then
            Input(nFileNum, fat1)
            rvtx.InsertString("经过计算得到公式右侧结果As1=")
            rvtx.InsertString(Format(N * 1000, "###0") & "/(")
            rvtx.InsertString(Format(r1, "###0.0") & "×")
            rvtx.InsertString(Format(r2, "###0.000") & "×")
            rvtx.InsertString(Format(V, "###0.000") & ")+")
            rvtx.InsertString(Format(M * 1000, "###0") & "/(0.8×")
            rvtx.InsertString(Format(dvt, "###0.000") & "×")
            rvtx.InsertString(Format(V, "###0.000") & ")=")
            rvtx.InsertString(Format(fat1, "###0") & "mm")
            WriteUpNote("2")
            rvtx.InsertString("；")
            rvtx.InsertLineString("")
            ' As in case 3, the second result is consumed only to keep the read order intact.
            Input(nFileNum, fat1)
        End If

        ' The same four variables now hold the provided steel. It is shown as
        ' r1×r2×3.1416×dvt×dvt/4, e.g. 2×3×3.1416×16×16/4 ≈ 1206, but the total printed is fat1 as
        ' read.
        Input(nFileNum, r1)
        Input(nFileNum, r2)
        Input(nFileNum, dvt)
        Input(nFileNum, fat1)

        rvtx.InsertString("锚固板实际布置钢筋面积As=")
        rvtx.InsertString(Format(r1, "###0") & "×")

        rvtx.InsertString(Format(r2, "###0") & "×3.1416×")
        rvtx.InsertString(Format(dvt, "###0") & "×")
        rvtx.InsertString(Format(dvt, "###0") & "/4=")
        rvtx.InsertString(Format(fat1, "###0") & "mm")
        WriteUpNote("2")
        rvtx.InsertString("；")
        rvtx.InsertLineString("")
        ' iFlagNo equal to 1 prints the satisfied message in red. Any other value, including 0,
        ' prints the not-satisfied message in green, and SetDefault then resets the colour.
        Input(nFileNum, iFlagNo)
        If iFlagNo = 1 Then
            SetRed_Color()
            rvtx.InsertString("锚固板实际布置钢筋面积计算满足要求!")
        Else
            SetGreen_Color()
            rvtx.InsertString("锚固板实际布置钢筋面积计算不满足要求!")
        End If
        rvtx.InsertLineString("")

        SetDefault()
        ' Only case 3 has this extra block, so the file must hold these five fields exactly when
        ' nFlag is 3. Example: 0.5×14.3×200×300/1000 = 429 kN, though the limit printed is fat1 as
        ' read, not this product.
        If nFlag = 3 Then
            Input(nFileNum, r1)
            Input(nFileNum, r2)
            Input(nFileNum, dvt)
            Input(nFileNum, fat1)
            rvtx.InsertString("同时需要满足N≤0.5F")
            WriteDownNote("cm")
            rvtx.InsertString("A，即要求N≤0.5×")
            rvtx.InsertString(Format(r1, "###0.000") & "×")
            rvtx.InsertString(Format(r2, "###0") & "×")
            rvtx.InsertString(Format(dvt, "###0") & "/1000=")
            rvtx.InsertString(Format(fat1, "###0") & "kN；")
            rvtx.InsertLineString("")
            ' Same flag rule as the area check: 1 selects the red satisfied line, anything else
            ' the green failure line.
            Input(nFileNum, iFlagNo)
            If iFlagNo = 1 Then
                SetRed_Color()
                rvtx.InsertString("轴向压力N计算满足要求!")
            Else
                SetGreen_Color()
                rvtx.InsertString("轴向压力N计算不满足要求!")
            End If
            rvtx.InsertLineString("")

            SetDefault()
        End If
        ' Clears only the local reference; the form's control and the text written into it stay in
        ' place.
        rvtx = Nothing
    End Sub

#End Region

#End Region  '(3)预埋件计算

End Class
