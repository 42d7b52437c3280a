' Writes the embedded-part section of a calculation report into the shared rich-text control. It
' reads values in sequence from an open file and renders them as text, formula bitmaps, subscripts
' and superscripts. The first value read picks one of four load cases, which decides the heading,
' the formula image and which lines appear. Every case still reads the same fields in the same
' order, so the file position stays aligned with later sections. Areas and pass/fail flags are
' taken from the file as stored. The only value changed here is the minimum moment raised in case
' 2, and that only affects the printed text.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Jsj_LunKou_XuanT_DB

    Inherits ClsBK

#Region "变量"
    '*************************************************
    '* 系统软件采用的类
    '*************************************************

#End Region

#Region "预埋件计算书的内容生成函数"

    ''' <summary>
    ''' nFileNum must be a file already opened for reading with Input. strPath is used as a prefix
    ''' before "BMP\", so it must end with a path separator for the bitmap paths to resolve. Read
    ''' order: style, three coefficients, Z, N, V, M, fyv, As1, As2, four bar values and a flag,
    ''' then for style 3 four more values and a flag.
    ''' </summary>
    Private Sub YuMaiRein(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim Temp_nStyle As Integer
        Dim Temp_Alfvl As Single
        Dim Temp_Alfv As Single, Temp_Alfb As Single
        Dim Temp_Z As Single
        Dim Temp_V As Single, Temp_N As Single
        Dim Temp_M As Single, Temp_fyv As Single
        Dim Temp_AS As Single
        Dim Temp_As1 As Single, Temp_As2 As Single
        Dim Temp_nResult As Integer

        Dim obj_RechTxt2 As MyRechTxt2
        ' All output goes through this one shared control at its current insertion point, so the
        ' order of the calls below is the order of the printed report.
        obj_RechTxt2 = frmTestMyControl.MyRechTxt1

        obj_RechTxt2.InsertString("(3) 预埋件计算", False)

        obj_RechTxt2.InsertLineString("", False)

        ' Case selector: 1 is moment and shear, 2 is compression with moment and shear, 3 is
        ' compression and shear, 4 is tension and shear. Any other value prints no heading or
        ' formula image.
        Input(nFileNum, Temp_nStyle)

        If Temp_nStyle = 1 Then
            obj_RechTxt2.InsertString("同时承受弯矩和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算，", False)
            obj_RechTxt2.InsertLineString("", False)
            obj_RechTxt2.InsertString("并取其中的较大值", False)
            obj_RechTxt2.InsertLineString("", False)
            WriteSpace(16)

            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\" + "SH_Mao_11.BMP", 100, 100, True, False)


            '画SetDefault(False) 属性
            SetDefault(False)
        ElseIf Temp_nStyle = 2 Then

            obj_RechTxt2.InsertString("同时承受压力、弯矩和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算，", False)
            obj_RechTxt2.InsertLineString("", False)
            obj_RechTxt2.InsertString("并取其中的较大值", False)
            obj_RechTxt2.InsertLineString("", False)
            WriteSpace(16)

            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\" + "SH_Mao_12.BMP", 100, 100, True, False)

            '画SetDefault(False) 属性
            SetDefault(False)
        ElseIf Temp_nStyle = 3 Then

            obj_RechTxt2.InsertString("同时承受压力和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算", False)
            obj_RechTxt2.InsertLineString("", False)
            WriteSpace(16)

            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\" + "SH_Mao_21.BMP", 100, 100, True, False)


            '画SetDefault(False) 属性
            SetDefault(False)
        ElseIf Temp_nStyle = 4 Then

            obj_RechTxt2.InsertString("同时承受拉力和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算", False)
            obj_RechTxt2.InsertLineString("", False)
            WriteSpace(16)

            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\" + "SH_Mao_3.BMP", 100, 100, True, False)


            '画SetDefault(False) 属性
            SetDefault(False)
        End If

        ' Read in every case and printed with one decimal, e.g. 0.85 shows as 0.9 by Format
        ' rounding.
        Input(nFileNum, Temp_Alfvl)
        obj_RechTxt2.InsertString("其中 ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteDownNote("y", False)
        obj_RechTxt2.InsertString(" —— 顺剪力作用方向锚筋层数的影响系数，取" & Format(Temp_Alfvl, "###0.0") & "；", False)
        obj_RechTxt2.InsertLineString("", False)

        ' Printed as read from the file; the 0.7 cap mentioned in the text is not applied here.
        Input(nFileNum, Temp_Alfv)
        obj_RechTxt2.InsertString("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteDownNote("v", False)
        obj_RechTxt2.InsertString(" —— 锚筋的受剪承载力系数，按照下面公式计算，并大于0.7时取0.7；", False)
        obj_RechTxt2.InsertLineString("", False)
        WriteSpace(16)

        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\" + "SH_Mao_av.BMP", 100, 100, True, False)

        '画SetDefault(False) 属性
        SetDefault(False)

        WriteSpace(12)
        obj_RechTxt2.InsertString("经过计算得到", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteDownNote("v", False)
        obj_RechTxt2.InsertString("=" & Format(Temp_Alfv, "###0.000") & "；", False)
        obj_RechTxt2.InsertLineString("", False)

        ' Always read so the file stays in step, but printed only for cases 1, 2 and 4, whose
        ' formulas use the bending reduction factor.
        Input(nFileNum, Temp_Alfb)
        If Temp_nStyle = 1 Or Temp_nStyle = 2 Or Temp_nStyle = 4 Then
            obj_RechTxt2.InsertString("　　 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            obj_RechTxt2.InsertString(" —— 锚板弯曲变形的折减系数，按照0.6+0.25t/d计算，", False)
            obj_RechTxt2.InsertString("经过计算得到", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("b", False)
            obj_RechTxt2.InsertString("=" & Format(Temp_Alfb, "###0.000") & "；", False)
            obj_RechTxt2.InsertLineString("", False)
        End If


        ' Always read in mm, but printed only for cases 1 and 2, the only ones whose moment terms
        ' divide by Z.
        Input(nFileNum, Temp_Z)
        If Temp_nStyle = 1 Or Temp_nStyle = 2 Then
            obj_RechTxt2.InsertString("　　 Z —— 外层锚筋中心线之间的距离，取", False)
            obj_RechTxt2.InsertString(Format(Temp_Z, "###0") & "mm；", False)
            obj_RechTxt2.InsertLineString("", False)
        End If

        ' N, V and M are read in kN and kN·m. Printing multiplies by 1000 and 1000×1000 to give N
        ' and N·mm, e.g. V = 12.5 shows as 12500 and M = 3.2 shows as 3200000.
        Input(nFileNum, Temp_N)
        Input(nFileNum, Temp_V)
        Input(nFileNum, Temp_M)
        Input(nFileNum, Temp_fyv)
        ' Case 1 prints both expressions with the values substituted. As1 and As2 come from the
        ' file, not from these expressions, and "###0" shows them rounded to whole mm².
        If Temp_nStyle = 1 Then
            Input(nFileNum, Temp_As1)
            obj_RechTxt2.InsertString("经过计算得到第一个公式右侧结果As1=", False)
            obj_RechTxt2.InsertString(Format(Temp_V * 1000, "###0") & "/(", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfvl, "###0.0") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfv, "###0.000") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_fyv, "###0.000") & ")+", False)
            obj_RechTxt2.InsertString(Format(Temp_M * 1000 * 1000, "###0") & "/(1.3×", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfvl, "###0.0") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfb, "###0.000") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_fyv, "###0.000") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_Z, "###0") & ")=", False)
            obj_RechTxt2.InsertString(Format(Temp_As1, "###0") & "mm", False)
            ' The superscript 2 turns the preceding "mm" into mm².
            WriteUpNote("2", False)
            obj_RechTxt2.InsertString("；", False)
            obj_RechTxt2.InsertLineString("", False)


            Input(nFileNum, Temp_As2)
            obj_RechTxt2.InsertString("经过计算得到第二个公式右侧结果As2=", False)
            obj_RechTxt2.InsertString(Format(Temp_M * 1000 * 1000, "###0") & "/(0.4×", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfvl, "###0.0") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfb, "###0.000") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_fyv, "###0.000") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_Z, "###0") & ")=", False)
            obj_RechTxt2.InsertString(Format(Temp_As2, "###0") & "mm", False)
            WriteUpNote("2", False)
            obj_RechTxt2.InsertString("；", False)
            obj_RechTxt2.InsertLineString("", False)


        ElseIf Temp_nStyle = 2 Then

            ' Z is in mm, so dividing by 1000 gives the lower bound in kN·m. Example: N = 50 and Z
            ' = 200 give 0.4×50×200/1000 = 4.0, so a stored M of 3.0 is replaced by 4.0 and this
            ' note is printed with Z shown as 0.2.
            If Temp_M < 0.4 * Temp_N * Temp_Z / 1000 Then
                Temp_M = 0.4 * Temp_N * Temp_Z / 1000
                obj_RechTxt2.InsertString("由于弯矩设计值小于0.4NZ，则按照规范要求取M=0.4NZ=0.4×", False)
                obj_RechTxt2.InsertString(Format(Temp_N, "###0.000") & "×", False)
                obj_RechTxt2.InsertString(Format(Temp_Z / 1000, "###0.0") & "=", False)
                obj_RechTxt2.InsertString(Format(Temp_M, "###0.000") & "kN.m", False)
                obj_RechTxt2.InsertString("计算；", False)
                obj_RechTxt2.InsertLineString("", False)
            End If

            ' Uses the possibly raised M. The shear term subtracts 0.3N and the moment term
            ' subtracts 0.4NZ, both converted to N and N·mm for display.
            Input(nFileNum, Temp_As1)
            obj_RechTxt2.InsertString("经过计算得到第一个公式右侧结果As1=(", False)
            obj_RechTxt2.InsertString(Format(Temp_V * 1000, "###0") & "-0.3×", False)
            obj_RechTxt2.InsertString(Format(Temp_N * 1000, "###0") & ")/(", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfvl, "###0.0") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfv, "###0.000") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_fyv, "###0.000") & ")+(", False)
            obj_RechTxt2.InsertString(Format(Temp_M * 1000 * 1000, "###0") & "-0.4×", False)
            obj_RechTxt2.InsertString(Format(Temp_N * 1000, "###0") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_Z, "###0") & ")/(1.3×", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfvl, "###0.0") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfb, "###0.000") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_fyv, "###0.000") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_Z, "###0") & ")=", False)
            obj_RechTxt2.InsertString(Format(Temp_As1, "###0") & "mm", False)
            WriteUpNote("2", False)
            obj_RechTxt2.InsertString("；", False)
            obj_RechTxt2.InsertLineString("", False)

            Input(nFileNum, Temp_As2)
            obj_RechTxt2.InsertString("经过计算得到第二个公式右侧结果As2=(", False)
            obj_RechTxt2.InsertString(Format(Temp_M * 1000 * 1000, "###0") & "-0.4×", False)
            obj_RechTxt2.InsertString(Format(Temp_N * 1000, "###0") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_Z, "###0") & ")/(0.4×", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfvl, "###0.0") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfb, "###0.000") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_fyv, "###0.000") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_Z, "###0") & ")=", False)
            obj_RechTxt2.InsertString(Format(Temp_As2, "###0") & "mm", False)
            WriteUpNote("2", False)
            obj_RechTxt2.InsertString("；", False)
            obj_RechTxt2.InsertLineString("", False)


        ElseIf Temp_nStyle = 3 Then

            ' Case 3 shows a single shear-compression expression.
            Input(nFileNum, Temp_As1)
            obj_RechTxt2.InsertString("经过计算得到公式右侧结果As1=(", False)
            obj_RechTxt2.InsertString(Format(Temp_V * 1000, "###0") & "-0.3×", False)
            obj_RechTxt2.InsertString(Format(Temp_N * 1000, "###0") & ")/(", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfvl, "###0.0") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfv, "###0.000") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_fyv, "###0.000") & ")=", False)
            obj_RechTxt2.InsertString(Format(Temp_As1, "###0") & "mm", False)
            WriteUpNote("2", False)
            obj_RechTxt2.InsertString("；", False)
            obj_RechTxt2.InsertLineString("", False)

            ' Read but not displayed, so the following reads still line up with the file.
            Input(nFileNum, Temp_As2)

        ElseIf Temp_nStyle = 4 Then
            ' Case 4 adds a tension term N/(0.8·αb·fyv) to the shear term.
            Input(nFileNum, Temp_As1)
            obj_RechTxt2.InsertString("经过计算得到公式右侧结果As1=", False)
            obj_RechTxt2.InsertString(Format(Temp_V * 1000, "###0") & "/(", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfvl, "###0.0") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfv, "###0.000") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_fyv, "###0.000") & ")+", False)
            obj_RechTxt2.InsertString(Format(Temp_N * 1000, "###0") & "/(0.8×", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfb, "###0.000") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_fyv, "###0.000") & ")=", False)
            obj_RechTxt2.InsertString(Format(Temp_As1, "###0") & "mm", False)
            WriteUpNote("2", False)
            obj_RechTxt2.InsertString("；", False)
            obj_RechTxt2.InsertLineString("", False)

            ' Consumed only to keep the file position aligned, as in case 3.
            Input(nFileNum, Temp_As2)
        End If

        ' The three coefficient variables are reused here and their earlier values are
        ' overwritten. The first two act as multipliers and the third is squared as a bar diameter
        ' in π·d²/4. Example: 2×3×3.1416×16×16/4 = 1206.4, shown as 1206.
        Input(nFileNum, Temp_Alfvl)
        Input(nFileNum, Temp_Alfv)
        Input(nFileNum, Temp_Alfb)
        Input(nFileNum, Temp_AS)
        obj_RechTxt2.InsertString("锚固板实际布置钢筋面积As=", False)
        obj_RechTxt2.InsertString(Format(Temp_Alfvl, "###0") & "×", False)
        obj_RechTxt2.InsertString(Format(Temp_Alfv, "###0") & "×3.1416×", False)
        obj_RechTxt2.InsertString(Format(Temp_Alfb, "###0") & "×", False)
        obj_RechTxt2.InsertString(Format(Temp_Alfb, "###0") & "/4=", False)
        obj_RechTxt2.InsertString(Format(Temp_AS, "###0") & "mm", False)
        WriteUpNote("2", False)
        obj_RechTxt2.InsertString("；", False)
        obj_RechTxt2.InsertLineString("", False)
        ' A flag of 1 prints the "satisfied" message in red; any other value prints "not
        ' satisfied" in green.
        Input(nFileNum, Temp_nResult)
        If Temp_nResult = 1 Then
            SetRed_Color(False)
            obj_RechTxt2.InsertString("锚固板实际布置钢筋面积计算满足要求!", False)
        Else
            SetGreen_Color(False)
            obj_RechTxt2.InsertString("锚固板实际布置钢筋面积计算不满足要求!", False)
        End If
        obj_RechTxt2.InsertLineString("", False)
        ' Restores the default formatting so the colour does not carry into following text.
        SetDefault(False)

        ' Only case 3 has this extra compression check. It reuses the same variables again: the
        ' first value is shown to three decimals, the next two as integers, and the stored result
        ' in kN. Example: 0.5×14.300×200×200/1000 = 286.
        If Temp_nStyle = 3 Then
            Input(nFileNum, Temp_Alfvl)
            Input(nFileNum, Temp_Alfv)
            Input(nFileNum, Temp_Alfb)
            Input(nFileNum, Temp_AS)
            obj_RechTxt2.InsertString("同时需要满足N≤0.5F", False)
            WriteDownNote("cm", False)
            obj_RechTxt2.InsertString("A，即要求N≤0.5×", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfvl, "###0.000") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfv, "###0") & "×", False)
            obj_RechTxt2.InsertString(Format(Temp_Alfb, "###0") & "/1000=", False)
            obj_RechTxt2.InsertString(Format(Temp_AS, "###0") & "kN；", False)
            obj_RechTxt2.InsertLineString("", False)
            ' Same flag convention as above: 1 prints the red message, anything else the green
            ' one.
            Input(nFileNum, Temp_nResult)
            If Temp_nResult = 1 Then
                SetRed_Color(False)
                obj_RechTxt2.InsertString("轴向压力N计算满足要求!", False)
            Else
                SetGreen_Color(False)
                obj_RechTxt2.InsertString("轴向压力N计算不满足要求!", False)
            End If
            obj_RechTxt2.InsertLineString("", False)
            SetDefault(False)
        End If

        ' Clears only this local reference; the shared control on the form keeps the text written
        ' to it.
        obj_RechTxt2 = Nothing
    End Sub

#End Region


End Class
