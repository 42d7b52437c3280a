' Writes the embedded-part section of a calculation report by reading precomputed values from an
' already open file, in a fixed order, and printing them into the shared report text control. The
' output is a mix of text, formula bitmaps and worked expressions. A leading type code from 1 to 4
' picks the load-case wording, the formula image and the shape of the printed expansion. Required
' areas, provided area and pass flags all come from the file and are never computed here. The read
' sequence must therefore match the file's writer value for value. Several locals are reused for
' unrelated quantities in later stages.
Option Strict Off
Option Explicit On

Partial Public Class Jsj_PanKou_XuanT2021
    Inherits ClsBK

    ''' <summary>
    ''' nFileNum must be a file number already opened for VB Input. strPath must end with a path
    ''' separator, because "BMP\..." is appended to it directly.
    ''' </summary>
    Private Sub YuMaiRein(ByVal nFileNum As Integer, ByVal strPath As String)
        '预埋件计算部分

        Dim K1 As Single
        Dim v As Single
        Dim B As Single
        Dim z As Single
        Dim as1 As Single
        Dim N_V As Single
        Dim M As Single
        Dim M_V As Single
        Dim as4 As Single
        Dim n1 As Integer
        Dim nType As Integer
        Dim UseTxt As MyRechTxt2
        ' Every InsertString and InsertLineString call below appends to this form control's
        ' report. InsertLineString("") is used only to end the current line.
        UseTxt = frmTestMyControl.MyRechTxt1

        UseTxt.InsertString("(3) 预埋件计算", False)
        UseTxt.InsertLineString("", False)

        ' From the printed wording, 1 is moment plus shear, 2 is compression, moment and shear, 3
        ' is compression plus shear, and 4 is tension plus shear. Any other code prints no heading
        ' or formula image.
        Input(nFileNum, nType)
        If nType = 1 Then
            UseTxt.InsertString("同时承受弯矩和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算，", False)
            UseTxt.InsertLineString("", False)
            UseTxt.InsertString("并取其中的较大值", False)
            UseTxt.InsertLineString("", False)

            ' WriteSpace indents the bitmap. SetDefault afterwards restores default text
            ' formatting for what follows.
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_11.BMP", 100, 100, True, False)
            SetDefault(False)
        ElseIf nType = 2 Then
            UseTxt.InsertString("同时承受压力、弯矩和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算，", False)
            UseTxt.InsertLineString("", False)
            UseTxt.InsertString("并取其中的较大值", False)
            UseTxt.InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_12.BMP", 100, 100, True, False)
            SetDefault(False)
        ElseIf nType = 3 Then
            UseTxt.InsertString("同时承受压力和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算", False)
            UseTxt.InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_21.BMP", 100, 100, True, False)
            SetDefault(False)
        ElseIf nType = 4 Then
            UseTxt.InsertString("同时承受拉力和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算", False)
            UseTxt.InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_3.BMP", 100, 100, True, False)
            SetDefault(False)
        End If

        ' K1 is shown with one decimal, so a stored 0.95 prints as 1.0 even though the file value
        ' is unchanged.
        Input(nFileNum, K1)
        UseTxt.InsertString("其中 ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteDownNote("y", False)
        UseTxt.InsertString(" —— 顺剪力作用方向锚筋层数的影响系数，取" & Format(K1, "###0.0") & "；", False)
        UseTxt.InsertLineString("", False)

        ' The 0.7 cap is only stated in the text. This method prints v exactly as stored, with
        ' three decimals.
        Input(nFileNum, v)
        UseTxt.InsertString("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteDownNote("v", False)
        UseTxt.InsertString(" —— 锚筋的受剪承载力系数，按照下面公式计算，并大于0.7时取0.7；", False)
        UseTxt.InsertLineString("", False)

        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_av.BMP", 100, 100, True, False)
        SetDefault(False)

        WriteSpace(12)
        UseTxt.InsertString("经过计算得到", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteDownNote("v", False)
        UseTxt.InsertString("=" & Format(v, "###0.000") & "；", False)
        UseTxt.InsertLineString("", False)

        ' B is read for every type, even though only types 1, 2 and 4 print it. This keeps the
        ' file position aligned for the reads that follow.
        Input(nFileNum, B)
        If nType = 1 Or nType = 2 Or nType = 4 Then
            UseTxt.InsertString("　　 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            UseTxt.InsertString(" —— 锚板弯曲变形的折减系数，按照0.6+0.25t/d计算，", False)
            UseTxt.InsertString("经过计算得到", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            UseTxt.InsertString("=" & Format(B, "###0.000") & "；", False)
            UseTxt.InsertLineString("", False)
        End If

        ' As with B, z is always consumed from the file but only printed for types 1 and 2.
        Input(nFileNum, z)
        If nType = 1 Or nType = 2 Then
            UseTxt.InsertString("　　 Z —— 外层锚筋中心线之间的距离，取", False)
            UseTxt.InsertString(Format(z, "###0") & "mm；", False)
            UseTxt.InsertLineString("", False)
        End If

        ' These four values are shared by all the type branches. The expansions scale M by 1000
        ' and N_V by 1000×1000, so N_V = 8 (printed as kN.m) appears as 8000000.
        Input(nFileNum, M_V)
        Input(nFileNum, M)
        Input(nFileNum, N_V)
        Input(nFileNum, as4)
        ' Each branch for types 1 to 4 reads exactly two as1 values, so the later reads land on
        ' the provided-area data.
        If nType = 1 Then

            Input(nFileNum, as1)
            UseTxt.InsertString("经过计算得到第一个公式右侧结果As1=", False)
            UseTxt.InsertString(Format(M * 1000, "###0") & "/(", False)
            UseTxt.InsertString(Format(K1, "###0.0") & "×", False)
            UseTxt.InsertString(Format(v, "###0.000") & "×", False)
            UseTxt.InsertString(Format(as4, "###0.000") & ")+", False)
            UseTxt.InsertString(Format(N_V * 1000 * 1000, "###0") & "/(1.3×", False)
            UseTxt.InsertString(Format(K1, "###0.0") & "×", False)
            UseTxt.InsertString(Format(B, "###0.000") & "×", False)
            UseTxt.InsertString(Format(as4, "###0.000") & "×", False)
            UseTxt.InsertString(Format(z, "###0") & ")=", False)
            UseTxt.InsertString(Format(as1, "###0") & "mm", False)
            WriteUpNote("2", False)
            UseTxt.InsertString("；", False)
            UseTxt.InsertLineString("", False)

            Input(nFileNum, as1)
            UseTxt.InsertString("经过计算得到第二个公式右侧结果As2=", False)
            UseTxt.InsertString(Format(N_V * 1000 * 1000, "###0") & "/(0.4×", False)
            UseTxt.InsertString(Format(K1, "###0.0") & "×", False)
            UseTxt.InsertString(Format(B, "###0.000") & "×", False)
            UseTxt.InsertString(Format(as4, "###0.000") & "×", False)
            UseTxt.InsertString(Format(z, "###0") & ")=", False)
            UseTxt.InsertString(Format(as1, "###0") & "mm", False)
            WriteUpNote("2", False)
            UseTxt.InsertString("；", False)
            UseTxt.InsertLineString("", False)
        ElseIf nType = 2 Then

            ' Example: with M_V = 100, z = 200 and N_V = 5, the threshold is 0.4×100×200/1000 = 8.
            ' N_V becomes 8 and the line prints as 0.4×100.000×0.2=8.000kN.m. The raised N_V only
            ' changes the printed expressions, because the as1 results are still read from the
            ' file.
            If N_V < 0.4 * M_V * z / 1000 Then
                N_V = 0.4 * M_V * z / 1000
                UseTxt.InsertString("由于弯矩设计值小于0.4NZ，则按照规范要求取M=0.4NZ=0.4×", False)
                UseTxt.InsertString(Format(M_V, "###0.000") & "×", False)
                UseTxt.InsertString(Format(z / 1000, "###0.0") & "=", False)
                UseTxt.InsertString(Format(N_V, "###0.000") & "kN.m", False)
                UseTxt.InsertString("计算；", False)
                UseTxt.InsertLineString("", False)
            End If

            ' The printed As1 expansion is (M−0.3·M_V)/(K1·v·as4) +
            ' (N_V−0.4·M_V·z)/(1.3·K1·B·as4·z), with the M, M_V and N_V scaling applied.
            Input(nFileNum, as1)
            UseTxt.InsertString("经过计算得到第一个公式右侧结果As1=(", False)
            UseTxt.InsertString(Format(M * 1000, "###0") & "-0.3×", False)
            UseTxt.InsertString(Format(M_V * 1000, "###0") & ")/(", False)
            UseTxt.InsertString(Format(K1, "###0.0") & "×", False)
            UseTxt.InsertString(Format(v, "###0.000") & "×", False)
            UseTxt.InsertString(Format(as4, "###0.000") & ")+(", False)
            UseTxt.InsertString(Format(N_V * 1000 * 1000, "###0") & "-0.4×", False)
            UseTxt.InsertString(Format(M_V * 1000, "###0") & "×", False)
            UseTxt.InsertString(Format(z, "###0") & ")/(1.3×", False)
            UseTxt.InsertString(Format(K1, "###0.0") & "×", False)
            UseTxt.InsertString(Format(B, "###0.000") & "×", False)
            UseTxt.InsertString(Format(as4, "###0.000") & "×", False)
            UseTxt.InsertString(Format(z, "###0") & ")=", False)
            UseTxt.InsertString(Format(as1, "###0") & "mm", False)
            WriteUpNote("2", False)
            UseTxt.InsertString("；", False)
            UseTxt.InsertLineString("", False)

            ' For As2 the same numerator is divided by 0.4·K1·B·as4·z.
            Input(nFileNum, as1)
            UseTxt.InsertString("经过计算得到第二个公式右侧结果As2=(", False)
            UseTxt.InsertString(Format(N_V * 1000 * 1000, "###0") & "-0.4×", False)
            UseTxt.InsertString(Format(M_V * 1000, "###0") & "×", False)
            UseTxt.InsertString(Format(z, "###0") & ")/(0.4×", False)
            UseTxt.InsertString(Format(K1, "###0.0") & "×", False)
            UseTxt.InsertString(Format(B, "###0.000") & "×", False)
            UseTxt.InsertString(Format(as4, "###0.000") & "×", False)
            UseTxt.InsertString(Format(z, "###0") & ")=", False)
            UseTxt.InsertString(Format(as1, "###0") & "mm", False)
            WriteUpNote("2", False)
            UseTxt.InsertString("；", False)
            UseTxt.InsertLineString("", False)

        ElseIf nType = 3 Then
            ' Type 3 prints only the shear term. It omits the z-based term because z was never
            ' printed for this type.
            Input(nFileNum, as1)
            UseTxt.InsertString("经过计算得到公式右侧结果As1=(", False)
            UseTxt.InsertString(Format(M * 1000, "###0") & "-0.3×", False)
            UseTxt.InsertString(Format(M_V * 1000, "###0") & ")/(", False)
            UseTxt.InsertString(Format(K1, "###0.0") & "×", False)
            UseTxt.InsertString(Format(v, "###0.000") & "×", False)
            UseTxt.InsertString(Format(as4, "###0.000") & ")=", False)
            UseTxt.InsertString(Format(as1, "###0") & "mm", False)
            WriteUpNote("2", False)
            UseTxt.InsertString("；", False)
            UseTxt.InsertLineString("", False)

            ' The second value is consumed without being printed so that the next reads stay
            ' aligned.
            Input(nFileNum, as1)
        ElseIf nType = 4 Then
            Input(nFileNum, as1)
            UseTxt.InsertString("经过计算得到公式右侧结果As1=", False)
            UseTxt.InsertString(Format(M * 1000, "###0") & "/(", False)
            UseTxt.InsertString(Format(K1, "###0.0") & "×", False)
            UseTxt.InsertString(Format(v, "###0.000") & "×", False)
            UseTxt.InsertString(Format(as4, "###0.000") & ")+", False)
            ' For tension, the second term divides M_V·1000 by 0.8·B·as4, with no K1 or z.
            UseTxt.InsertString(Format(M_V * 1000, "###0") & "/(0.8×", False)
            UseTxt.InsertString(Format(B, "###0.000") & "×", False)
            UseTxt.InsertString(Format(as4, "###0.000") & ")=", False)
            UseTxt.InsertString(Format(as1, "###0") & "mm", False)
            WriteUpNote("2", False)
            UseTxt.InsertString("；", False)
            UseTxt.InsertLineString("", False)

            ' As with type 3, this value is consumed but not shown.
            Input(nFileNum, as1)
        End If

        ' K1, v, B and as1 are reused here. The printed form is K1×v×π×B²/4, with B in the role of
        ' a bar diameter. Example: 2×2×3.1416×16×16/4 prints as 804.
        Input(nFileNum, K1)
        Input(nFileNum, v)
        Input(nFileNum, B)
        Input(nFileNum, as1)

        UseTxt.InsertString("锚固板实际布置钢筋面积As=", False)
        ' Format "###0" rounds to whole numbers, so fractional counts or diameters print rounded.
        UseTxt.InsertString(Format(K1, "###0") & "×", False)
        UseTxt.InsertString(Format(v, "###0") & "×3.1416×", False)
        UseTxt.InsertString(Format(B, "###0") & "×", False)
        UseTxt.InsertString(Format(B, "###0") & "/4=", False)
        UseTxt.InsertString(Format(as1, "###0") & "mm", False)
        WriteUpNote("2", False)
        UseTxt.InsertString("；", False)
        UseTxt.InsertLineString("", False)

        ' A flag of 1 prints the "meets requirement" line in red. Any other value prints the "does
        ' not meet" line in green. SetDefault then resets the colour.
        Input(nFileNum, n1)
        If n1 = 1 Then
            SetRed_Color(False)
            UseTxt.InsertString("锚固板实际布置钢筋面积计算满足要求!", False)
        Else
            SetGreen_Color(False)
            UseTxt.InsertString("锚固板实际布置钢筋面积计算不满足要求!", False)
        End If
        UseTxt.InsertLineString("", False)
        SetDefault(False)

        ' Only type 3 reads this extra block of four values plus a flag. For the other types, the
        ' file must not contain it.
        If nType = 3 Then
            Input(nFileNum, K1)
            Input(nFileNum, v)
            Input(nFileNum, B)
            Input(nFileNum, as1)

            UseTxt.InsertString("同时需要满足N≤0.5F", False)
            WriteDownNote("cm", False)
            UseTxt.InsertString("A，即要求N≤0.5×", False)
            ' Example: K1 = 14.3, v = 200 and B = 300 print as 0.5×14.300×200×300/1000, with as1
            ' expected to be 429.
            UseTxt.InsertString(Format(K1, "###0.000") & "×", False)
            UseTxt.InsertString(Format(v, "###0") & "×", False)
            UseTxt.InsertString(Format(B, "###0") & "/1000=", False)
            UseTxt.InsertString(Format(as1, "###0") & "kN；", False)
            UseTxt.InsertLineString("", False)

            ' The flag here follows the same red and green convention as the area check above.
            Input(nFileNum, n1)
            If n1 = 1 Then
                SetRed_Color(False)
                UseTxt.InsertString("轴向压力N计算满足要求!", False)
            Else
                SetGreen_Color(False)
                UseTxt.InsertString("轴向压力N计算不满足要求!", False)
            End If
            UseTxt.InsertLineString("", False)
            SetDefault(False)
        End If

        ' This releases only the local reference. The report control itself remains on the form.
        UseTxt = Nothing
    End Sub

End Class
