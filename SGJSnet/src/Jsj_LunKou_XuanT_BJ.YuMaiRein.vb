' Writes the embedded-part (预埋件) section of a calculation report into frmTestMyControl.MyRechTxt1,
' using values already computed and stored in the sequential file nFileNum. Each value is fetched
' with Input and written out as text, formula bitmaps, subscripts and superscripts. The first
' value read picks one of four load cases, and that case decides the formula image, which
' coefficients are shown and how the area results are laid out. Values are read in a fixed order
' whether or not they are printed, so the file must sit at this section's first value and the
' sequence must match exactly, or every later read shifts. The only arithmetic done here is the
' lower bound on the moment in case 2.
Imports SysAccess
Imports System.Data.SQLite
Imports AxShockwaveFlashObjects
Imports ZalvaNo.Grade.Domain.JSJ
Imports DevExpress.Data
Partial Public Class Jsj_LunKou_XuanT_BJ
    Inherits ClsBK


    ''' <summary>
    ''' strPath is joined directly to "BMP\..." so it must already end with a path separator, and
    ''' nFileNum must be a file opened for sequential input.
    ''' </summary>
    Private Sub YuMaiRein(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Alfa_r, Rv, Rb and As1 are reused: after the per-case results they are overwritten with
        ' the bar-layout figures and, in case 3, with the compression-check figures.
        Dim Alfa_r As Single, Rv As Single, Rb As Single, Z As Single, As1 As Single
        Dim Mpa As Single, Vpa As Single, Npa As Single, nOk As Integer, Fcmp As Single, isBz As Integer
        With frmTestMyControl.MyRechTxt1
            '计算预埋件内容
            .InsertString("(3) 预埋件计算")
            .InsertLineString("")
            ' isBz 1 to 4 selects bending+shear, compression+bending+shear, compression+shear or
            ' tension+shear; any other value prints no case heading and no per-case result lines,
            ' but the shared reads below still run.
            Input(nFileNum, isBz)
            If isBz = 1 Then
                .InsertString("同时承受弯矩和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算，")
                .InsertLineString("")
                .InsertString("并取其中的较大值")
                .InsertLineString("")
                WriteSpace(8 * 2)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_11.BMP", 100, 100)
                ' SetDefault after each inserted bitmap puts the text formatting back to normal
                ' before more text follows.
                Call SetDefault()
            ElseIf isBz = 2 Then
                .InsertString("同时承受压力、弯矩和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算，")
                .InsertLineString("")
                .InsertString("并取其中的较大值")
                .InsertLineString("")
                WriteSpace(8 * 2)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_12.BMP", 100, 100)
                Call SetDefault()
            ElseIf isBz = 3 Then
                .InsertString("同时承受压力和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算")
                .InsertLineString("")
                WriteSpace(8 * 2)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_21.BMP", 100, 100)
                Call SetDefault()
            ElseIf isBz = 4 Then
                .InsertString("同时承受拉力和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算")
                .InsertLineString("")
                WriteSpace(8 * 2)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_3.BMP", 100, 100)
                Call SetDefault()
            End If
            Input(nFileNum, Alfa_r)         '顺剪力作用方向锚筋层数的影响系数
            .InsertString("其中 ")
            ' Each coefficient symbol is built from a PowerBmp glyph followed by a subscript
            ' letter from WriteDownNote; the same pattern repeats for the other coefficients.
            PowerBmp.InsertLaDing(strPath, 5)
            WriteDownNote("y")
            .InsertString(" —— 顺剪力作用方向锚筋层数的影响系数，取" & Format(Alfa_r, "###0.0") & "；")
            .InsertLineString("")
            ' Rv is printed exactly as read, to three decimals; no limit is applied to it in this
            ' method.
            Input(nFileNum, Rv)         '锚筋的受剪承载力系数
            .InsertString("　　 ")
            PowerBmp.InsertLaDing(strPath, 5)
            WriteDownNote("v")
            .InsertString(" —— 锚筋的受剪承载力系数，按照下面公式计算，并大于0.7时取0.7；")
            .InsertLineString("")
            WriteSpace(8 * 2)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_av.BMP", 100, 100)
            Call SetDefault()
            WriteSpace(6 * 2)
            .InsertString("经过计算得到")
            PowerBmp.InsertLaDing(strPath, 5)
            WriteDownNote("v")
            .InsertString("=" & Format(Rv, "###0.000") & "；")
            .InsertLineString("")
            ' Rb is read in every case to keep the file position in step, but it is printed only
            ' in cases 1, 2 and 4, whose formulas use it.
            Input(nFileNum, Rb)
            If isBz = 1 Or isBz = 2 Or isBz = 4 Then
                .InsertString("　　 ")
                PowerBmp.InsertLaDing(strPath, 5)
                WriteDownNote("b")
                .InsertString(" —— 锚板弯曲变形的折减系数，按照0.6+0.25t/d计算，")
                .InsertString("经过计算得到")
                PowerBmp.InsertLaDing(strPath, 5)
                WriteDownNote("b")
                .InsertString("=" & Format(Rb, "###0.000") & "；")
                .InsertLineString("")
            End If
            ' Z is always read, but it is shown only in cases 1 and 2, the two cases whose
            ' formulas contain the lever arm.
            Input(nFileNum, Z)          '外层锚筋中心线之间的距离
            If isBz = 1 Or isBz = 2 Then
                .InsertString("　　 Z —— 外层锚筋中心线之间的距离，取")
                .InsertString(Format(Z, "###0") + "mm；")
                .InsertLineString("")
            End If

            ' These four are read in the fixed order N, V, M, fcm; the formatting below multiplies
            ' V and N by 1000 and M by 1000×1000, so they are held as kN and kN·m and printed as N
            ' and N·mm.
            Input(nFileNum, Npa)
            Input(nFileNum, Vpa)
            Input(nFileNum, Mpa)
            Input(nFileNum, Fcmp)

            If isBz = 1 Then
                Input(nFileNum, As1)
                .InsertString("经过计算得到第一个公式右侧结果As1=")
                ' The printed expression only echoes the inputs; As1 itself comes from the file,
                ' so the shown arithmetic and the result agree only if the writer used the same
                ' formula.
                .InsertString(Format(Vpa * 1000, "###0") & "/(")
                .InsertString(Format(Alfa_r, "###0.0") & "×")
                .InsertString(Format(Rv, "###0.000") & "×")
                .InsertString(Format(Fcmp, "###0.000") & ")+")
                .InsertString(Format(Mpa * 1000 * 1000, "###0") & "/(1.3×")
                .InsertString(Format(Alfa_r, "###0.0") & "×")
                .InsertString(Format(Rb, "###0.000") & "×")
                .InsertString(Format(Fcmp, "###0.000") & "×")
                .InsertString(Format(Z, "###0") & ")=")
                .InsertString(Format(As1, "###0") & "mm")
                ' WriteUpNote("2") superscripts the 2 so the unit reads mm².
                WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")
                ' The second read overwrites As1, since each result is needed only until it has
                ' been printed.
                Input(nFileNum, As1)
                .InsertString("经过计算得到第二个公式右侧结果As2=")
                .InsertString(Format(Mpa * 1000 * 1000, "###0") & "/(0.4×")
                .InsertString(Format(Alfa_r, "###0.0") & "×")
                .InsertString(Format(Rb, "###0.000") & "×")
                .InsertString(Format(Fcmp, "###0.000") & "×")
                .InsertString(Format(Z, "###0") & ")=")
                .InsertString(Format(As1, "###0") & "mm")
                WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")
            ElseIf isBz = 2 Then
                ' M is raised to at least 0.4·N·Z, with Z converted from mm to m; for example,
                ' N=100 kN and Z=200 mm give 0.4×100×200/1000 = 8 kN·m, so an M of 5 is printed
                ' and used as 8.000.
                If (Mpa < (0.4 * Npa * Z / 1000.0#)) Then
                    Mpa = (0.4 * Npa * Z / 1000.0#)
                    .InsertString("由于弯矩设计值小于0.4NZ，则按照规范要求取M=0.4NZ=0.4×")
                    .InsertString(Format(Npa, "###0.000") & "×")
                    .InsertString(Format(Z / 1000, "###0.0") & "=")
                    .InsertString(Format(Mpa, "###0.000") & "kN.m")
                    .InsertString("计算；")
                    .InsertLineString("")
                End If
                Input(nFileNum, As1)
                .InsertString("经过计算得到第一个公式右侧结果As1=(")
                .InsertString(Format(Vpa * 1000, "###0") & "-0.3×")
                .InsertString(Format(Npa * 1000, "###0") & ")/(")
                .InsertString(Format(Alfa_r, "###0.0") & "×")
                .InsertString(Format(Rv, "###0.000") & "×")
                .InsertString(Format(Fcmp, "###0.000") & ")+(")
                .InsertString(Format(Mpa * 1000 * 1000, "###0") & "-0.4×")
                .InsertString(Format(Npa * 1000, "###0") & "×")
                .InsertString(Format(Z, "###0") & ")/(1.3×")
                .InsertString(Format(Alfa_r, "###0.0") & "×")
                .InsertString(Format(Rb, "###0.000") & "×")
                .InsertString(Format(Fcmp, "###0.000") & "×")
                .InsertString(Format(Z, "###0") & ")=")
                .InsertString(Format(As1, "###0") & "mm")
                WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")
                Input(nFileNum, As1)
                .InsertString("经过计算得到第二个公式右侧结果As2=(")
                .InsertString(Format(Mpa * 1000 * 1000, "###0") & "-0.4×")
                .InsertString(Format(Npa * 1000, "###0") & "×")
                .InsertString(Format(Z, "###0") & ")/(0.4×")
                .InsertString(Format(Alfa_r, "###0.0") & "×")
                .InsertString(Format(Rb, "###0.000") & "×")
                .InsertString(Format(Fcmp, "###0.000") & "×")
                .InsertString(Format(Z, "###0") & ")=")
                .InsertString(Format(As1, "###0") & "mm")
                WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")
            ElseIf isBz = 3 Then
                Input(nFileNum, As1)
                .InsertString("经过计算得到公式右侧结果As1=(")
                .InsertString(Format(Vpa * 1000, "###0") & "-0.3×")
                .InsertString(Format(Npa * 1000, "###0") & ")/(")
                .InsertString(Format(Alfa_r, "###0.0") & "×")
                .InsertString(Format(Rv, "###0.000") & "×")
                .InsertString(Format(Fcmp, "###0.000") & ")=")
                .InsertString(Format(As1, "###0") & "mm")
                WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")
                ' An extra value is consumed after the single result, so that every case reads two
                ' values here and the shared reads below start at the same place.
                Input(nFileNum, As1)
            ElseIf isBz = 4 Then
                Input(nFileNum, As1)
                .InsertString("经过计算得到公式右侧结果As1=")
                .InsertString(Format(Vpa * 1000, "###0") & "/(")
                .InsertString(Format(Alfa_r, "###0.0") & "×")
                .InsertString(Format(Rv, "###0.000") & "×")
                .InsertString(Format(Fcmp, "###0.000") & ")+")
                .InsertString(Format(Npa * 1000, "###0") & "/(0.8×")
                .InsertString(Format(Rb, "###0.000") & "×")
                .InsertString(Format(Fcmp, "###0.000") & ")=")
                .InsertString(Format(As1, "###0") & "mm")
                WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")
                Input(nFileNum, As1)
            End If

            ' The layout line shows two multipliers times the area of one bar of diameter Rb,
            ' printed twice for d²; for example, 2×3×3.1416×16×16/4 gives 1206 mm².
            Input(nFileNum, Alfa_r)
            Input(nFileNum, Rv)
            Input(nFileNum, Rb)
            Input(nFileNum, As1)

            .InsertString("锚固板实际布置钢筋面积As=")
            .InsertString(Format(Alfa_r, "###0") & "×")
            .InsertString(Format(Rv, "###0") & "×3.1416×")
            .InsertString(Format(Rb, "###0") & "×")
            .InsertString(Format(Rb, "###0") & "/4=")
            .InsertString(Format(As1, "###0") & "mm")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")
            ' nOk equal to 1 prints the "satisfied" message in the red style; any other value
            ' prints the "not satisfied" message in the green style.
            Input(nFileNum, nOk)
            If nOk = 1 Then
                Call SetRed_Color()
                .InsertString("锚固板实际布置钢筋面积计算满足要求!")
            Else
                SetGreen_Color()
                .InsertString("锚固板实际布置钢筋面积计算不满足要求!")
            End If
            .InsertLineString("")
            ' SetDefault clears the colour so that later report text is not tinted.
            Call SetDefault()

            ' In case 3 the four values are reused as fcm, two dimensions and the resulting limit
            ' in kN; for example, 0.5×14.300×200×300/1000 gives 429 kN.
            If isBz = 3 Then
                Input(nFileNum, Alfa_r)
                Input(nFileNum, Rv)
                Input(nFileNum, Rb)
                Input(nFileNum, As1)
                .InsertString("同时需要满足N≤0.5F")
                WriteDownNote("cm")
                .InsertString("A，即要求N≤0.5×")
                .InsertString(Format(Alfa_r, "###0.000") & "×")
                .InsertString(Format(Rv, "###0") & "×")
                .InsertString(Format(Rb, "###0") & "/1000=")
                .InsertString(Format(As1, "###0") & "kN；")
                .InsertLineString("")
                Input(nFileNum, nOk)
                If nOk = 1 Then
                    Call SetRed_Color()
                    .InsertString("轴向压力N计算满足要求!")
                Else
                    SetGreen_Color()
                    .InsertString("轴向压力N计算不满足要求!")
                End If
                .InsertLineString("")
                Call SetDefault()
            End If

        End With
    End Sub

End Class
