' Reads precomputed results for an embedded anchor plate from an already open file and writes them
' as a calculation-report section into the shared rich-text control, mixing plain text, subscript
' and superscript marks, and inserted formula bitmaps. The first value read picks one of four load
' cases, and that case decides which formula image, coefficient lines and As rows are printed.
' VB's Input consumes values by position, so the reads must follow the exact order in which the
' values were written. Some values are read even when nothing is printed for them, which keeps
' later reads aligned. Pass or fail flags then choose red or green text, and SetDefault restores
' the formatting afterwards.
Imports GarlaVik.JcView
Imports MTGroupBox
Imports TableWidth

Partial Public Class Jsj_XuanT
    Inherits ClsBK
#Region "施工计算书"
    ''' <summary>
    ''' nFileNum must already be open for sequential input. strPath is joined directly to "BMP\..."
    ''' and also passed to InsertLaDing, so it needs a trailing path separator.
    ''' </summary>
    Private Sub YuMaiRein(ByVal nFileNum As Integer, ByVal strPath As String) '预埋件计算
        ' fAV, fbVS, fbftop and farea are reused: after the formula rows they hold the bar-layout
        ' values and then the compressive-check values, not the coefficients they first carry.
        Dim fAV As Single
        Dim fbftop As Single
        Dim fbfdi As Single
        Dim fz As Single
        Dim farea As Single
        ' fMArea and fN are Integer flags, where only the value 1 counts as satisfied.
        Dim fMArea As Integer
        Dim fN As Integer
        Dim fbVS As Single
        Dim fNM As Single
        Dim fbFy As Single
        Dim fbfz As Single
        '预埋件计算     
        With mdlPublic.frmTestMyControl.MyRechTxt1

            .InsertString("(3) 预埋件计算", False)
            .InsertLineString("")

            Dim nFenY As Integer
            ' nFenY selects the load case (1 to 4). With any other value no intro or formula rows
            ' are printed, but the later unconditional reads still run.
            Input(nFileNum, nFenY)
            Select Case nFenY
                Case 1
                    .InsertString("同时承受弯矩和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算，", False)
                    .InsertLineString("")
                    .InsertString("并取其中的较大值", False)
                    .InsertLineString("")
                    WriteSpace(16)
                    ' Every case inserts its formula image at 100,100 and then calls SetDefault so
                    ' the following text returns to normal formatting.
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_11.BMP", 100, 100, True, False)
                    SetDefault(False)
                Case 2
                    .InsertString("同时承受压力、弯矩和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算，", False)
                    .InsertLineString("")
                    .InsertString("并取其中的较大值", False)
                    .InsertLineString("")
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_12.BMP", 100, 100, True, False)
                    SetDefault(False)
                Case 3
                    .InsertString("同时承受压力和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算", False)
                    .InsertLineString("")
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_21.BMP", 100, 100, True, False)
                    SetDefault(False)
                Case 4
                    .InsertString("同时承受拉力和剪力的预埋件，其直径锚筋总截面面积As应按下列公式计算", False)
                    .InsertLineString("")
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_3.BMP", 100, 100, True, False)
                    SetDefault(False)
            End Select


            ' Read for every case and shown with one decimal. It is reused as a multiplier in each
            ' As1/As2 row below.
            Input(nFileNum, fAV)

            .InsertString("其中 ", False)
            ' The InsertLaDing glyph plus the subscript from WriteDownNote together form the
            ' coefficient symbol; the same pattern repeats for the v and b coefficients.
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("y", False)
            .InsertString(" —— 顺剪力作用方向锚筋层数的影响系数，取" & Format(fAV, "###0.0") & "；", False)
            .InsertLineString("")
            '=======================================================
            Input(nFileNum, fbVS)
            .InsertString("　　 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("v", False)
            .InsertString(" —— 锚筋的受剪承载力系数，按照下面公式计算，并大于0.7时取0.7；", False)
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SH_Mao_av.BMP", 100, 100, True, False)
            SetDefault(False)

            WriteSpace(12)
            .InsertString("经过计算得到", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("v", False)
            .InsertString("=" & Format(fbVS, "###0.000") & "；", False)
            .InsertLineString("")
            '================================================
            Input(nFileNum, fbftop)
            If nFenY = 1 Or nFenY = 2 Or nFenY = 4 Then
                .InsertString("　　 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString(" —— 锚板弯曲变形的折减系数，按照0.6+0.25t/d计算，", False)

                .InsertString("经过计算得到", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("=" & Format(fbftop, "###0.000") & "；", False)
                .InsertLineString("")
            End If

            '================================================
            Input(nFileNum, fz)
            If nFenY = 1 Or nFenY = 2 Then
                .InsertString("　　 Z —— 外层锚筋中心线之间的距离，取", False)
                .InsertString(Format(fz, "###0") & "mm；", False)
                .InsertLineString("")
            End If
            '================================================
            Input(nFileNum, fNM)
            Input(nFileNum, fbfz)
            Input(nFileNum, fbfdi)
            Input(nFileNum, fbFy)
            If nFenY = 1 Then
                ' farea is read from the file rather than computed here, so the printed right-hand
                ' side is the stored result and the factors are shown only for display. For
                ' example, fbfz=50 prints "50000".
                Input(nFileNum, farea)
                .InsertString("经过计算得到第一个公式右侧结果As1=", False)
                .InsertString(Format(fbfz * 1000, "###0") & "/(", False)
                .InsertString(Format(fAV, "###0.0") & "×", False)
                .InsertString(Format(fbVS, "###0.000") & "×", False)
                .InsertString(Format(fbFy, "###0.000") & ")+", False)
                .InsertString(Format(fbfdi * 1000 * 1000, "###0") & "/(1.3×", False)
                .InsertString(Format(fAV, "###0.0") & "×", False)
                .InsertString(Format(fbftop, "###0.000") & "×", False)
                .InsertString(Format(fbFy, "###0.000") & "×", False)
                .InsertString(Format(fz, "###0") & ")=", False)
                .InsertString(Format(farea, "###0") & "mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("")

                ' The second formula row of case 1 reads its own stored result into the same
                ' farea.
                Input(nFileNum, farea)
                .InsertString("经过计算得到第二个公式右侧结果As2=", False)
                .InsertString(Format(fbfdi * 1000 * 1000, "###0") & "/(0.4×", False)
                .InsertString(Format(fAV, "###0.0") & "×", False)
                .InsertString(Format(fbftop, "###0.000") & "×", False)
                .InsertString(Format(fbFy, "###0.000") & "×", False)
                .InsertString(Format(fz, "###0") & ")=", False)
                .InsertString(Format(farea, "###0") & "mm", False)
                WriteUpNote("2", False)

                .InsertString("；", False)
                .InsertLineString("")
            ElseIf nFenY = 2 Then
                ' Case 2 enforces M ≥ 0.4·N·Z, with Z converted from mm to m. Example: N=100 kN,
                ' Z=200 mm gives 0.4×100×200/1000=8 kN·m, so M=5 is raised to 8 and the note is
                ' printed. The raised fbfdi then appears in the As1/As2 display strings.
                If fbfdi < 0.4 * fNM * fz / 1000 Then
                    fbfdi = CSng(0.4 * fNM * fz / 1000)
                    .InsertString("由于弯矩设计值小于0.4NZ，则按照规范要求取M=0.4NZ=0.4×", False)
                    .InsertString(Format(fNM, "###0.000") & "×", False)
                    ' Z is printed in metres with one decimal, so 250 mm shows as "0.3" even
                    ' though the exact 0.25 was used above.
                    .InsertString(Format(fz / 1000, "###0.0") & "=", False)
                    .InsertString(Format(fbfdi, "###0.000") & "kN.m", False)
                    .InsertString("计算；", False)
                    .InsertLineString("")
                End If
                Input(nFileNum, farea)
                ' Case 2 subtracts 0.3N from the shear term and 0.4NZ from the moment term, with N
                ' scaled ×1000 to newtons to match the numerators.
                .InsertString("经过计算得到第一个公式右侧结果As1=(", False)
                .InsertString(Format(fbfz * 1000, "###0") & "-0.3×", False)
                .InsertString(Format(fNM * 1000, "###0") & ")/(", False)
                .InsertString(Format(fAV, "###0.0") & "×", False)
                .InsertString(Format(fbVS, "###0.000") & "×", False)
                .InsertString(Format(fbFy, "###0.000") & ")+(", False)
                .InsertString(Format(fbfdi * 1000 * 1000, "###0") & "-0.4×", False)
                .InsertString(Format(fNM * 1000, "###0") & "×", False)
                .InsertString(Format(fz, "###0") & ")/(1.3×", False)
                .InsertString(Format(fAV, "###0.0") & "×", False)
                .InsertString(Format(fbftop, "###0.000") & "×", False)
                .InsertString(Format(fbFy, "###0.000") & "×", False)
                .InsertString(Format(fz, "###0") & ")=", False)
                .InsertString(Format(farea, "###0") & "mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("")

                Input(nFileNum, farea)
                .InsertString("经过计算得到第二个公式右侧结果As2=(", False)
                .InsertString(Format(fbfdi * 1000 * 1000, "###0") & "-0.4×", False)
                .InsertString(Format(fNM * 1000, "###0") & "×", False)
                .InsertString(Format(fz, "###0") & ")/(0.4×", False)
                .InsertString(Format(fAV, "###0.0") & "×", False)
                .InsertString(Format(fbftop, "###0.000") & "×", False)
                .InsertString(Format(fbFy, "###0.000") & "×", False)
                .InsertString(Format(fz, "###0") & ")=", False)
                .InsertString(Format(farea, "###0") & "mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("")
            Else
                ' Case 3 prints one formula row. The second value read after it is consumed
                ' without output, so cases 3 and 4 stay aligned with the two-result layout of
                ' cases 1 and 2.
                If nFenY = 3 Then
                    Input(nFileNum, farea)
                    .InsertString("经过计算得到公式右侧结果As1=(", False)
                    .InsertString(Format(fbfz * 1000, "###0") & "-0.3×", False)
                    .InsertString(Format(fNM * 1000, "###0") & ")/(", False)
                    .InsertString(Format(fAV, "###0.0") & "×", False)
                    .InsertString(Format(fbVS, "###0.000") & "×", False)
                    .InsertString(Format(fbFy, "###0.000") & ")=", False)
                    .InsertString(Format(farea, "###0") & "mm", False)
                    WriteUpNote("2", False)
                    .InsertString("；", False)
                    .InsertLineString("")

                    Input(nFileNum, farea)
                ElseIf nFenY = 4 Then
                    ' In case 4 the second term divides the tensile force N by 0.8·αb·fy; the
                    ' extra value read at the end of this branch is again consumed unprinted.
                    Input(nFileNum, farea)
                    .InsertString("经过计算得到公式右侧结果As1=", False)
                    .InsertString(Format(fbfz * 1000, "###0") & "/(", False)
                    .InsertString(Format(fAV, "###0.0") & "×", False)
                    .InsertString(Format(fbVS, "###0.000") & "×", False)
                    .InsertString(Format(fbFy, "###0.000") & ")+", False)
                    .InsertString(Format(fNM * 1000, "###0") & "/(0.8×", False)
                    .InsertString(Format(fbftop, "###0.000") & "×", False)
                    .InsertString(Format(fbFy, "###0.000") & ")=", False)
                    .InsertString(Format(farea, "###0") & "mm", False)
                    WriteUpNote("2", False)
                    .InsertString("；", False)
                    .InsertLineString("")

                    Input(nFileNum, farea)
                End If
            End If
            '================================================
            Input(nFileNum, fAV)
            Input(nFileNum, fbVS)
            Input(nFileNum, fbftop)
            Input(nFileNum, farea)
            .InsertString("锚固板实际布置钢筋面积As=", False)
            ' All four are formatted "###0", so fractional parts are hidden in this line.
            .InsertString(Format(fAV, "###0") & "×", False)
            .InsertString(Format(fbVS, "###0") & "×3.1416×", False)
            .InsertString(Format(fbftop, "###0") & "×", False)
            .InsertString(Format(fbftop, "###0") & "/4=", False)
            .InsertString(Format(farea, "###0") & "mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("")

            Input(nFileNum, fMArea)
            ' A flag of 1 prints the satisfied message in red; every other value prints the
            ' not-satisfied message in green.
            If fMArea = 1 Then
                SetRed_Color(False)
                .InsertString("锚固板实际布置钢筋面积计算满足要求!", False)
            Else
                SetGreen_Color(False)
                .InsertString("锚固板实际布置钢筋面积计算不满足要求!", False)
            End If
            .InsertLineString("")
            ' Resets the colour so the following text is not printed in red or green.
            SetDefault(False)
            ' Only case 3 (compression with shear) adds the N ≤ 0.5·fc·A check. Its four values
            ' are read only here, so the file must contain them only for that case. The /1000
            ' converts N to kN; for example, 0.5×14.300×40000/1000 = 286 kN.
            If nFenY = 3 Then
                Input(nFileNum, fAV)
                Input(nFileNum, fbVS)
                Input(nFileNum, fbftop)
                Input(nFileNum, farea)

                .InsertString("同时需要满足N≤0.5F", False)
                WriteDownNote("cm", False)
                .InsertString("A，即要求N≤0.5×", False)
                .InsertString(Format(fAV, "###0.000") & "×", False)
                .InsertString(Format(fbVS, "###0") & "×", False)
                .InsertString(Format(fbftop, "###0") & "/1000=", False)
                .InsertString(Format(farea, "###0") & "kN；", False)
                .InsertLineString("")

                ' Same flag rule as fMArea: only 1 is printed as satisfied.
                Input(nFileNum, fN)
                If fN = 1 Then
                    SetRed_Color(False)
                    .InsertString("轴向压力N计算满足要求!", False)
                Else
                    SetGreen_Color(False)
                    .InsertString("轴向压力N计算不满足要求!", False)
                End If
                .InsertLineString("")
                SetDefault(False)
            End If
        End With
    End Sub
#End Region
End Class
