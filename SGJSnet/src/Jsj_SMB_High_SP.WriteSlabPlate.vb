' Writes the panel (面板) section of a calculation report into the rich-text control on
' frmTestMyControl, reading every number in order from an open file with Input instead of
' computing it. A flag read first picks the beam-model sentence and later the WriteBookFunction
' index. nMark_nTypeYG picks one of two read layouts, and nMark_GuiFan decides whether n_fXishu
' wraps the load expressions. Because the reads are positional, the order of Input calls must
' match the order in which the values sit in the file.
Imports CDHSJ
Imports CYQ.Data.Tool
Imports BP
Partial Public Class Jsj_SMB_High_SP
    Inherits ClsBK

    ''' <summary>
    ''' nFileNum must be open and positioned at this section's beam flag; strWork and strPath are
    ''' only passed on to WriteBookFunction.
    ''' </summary>
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        With frmTestMyControl.MyRechTxt1
            Dim nBeam As Long
            Dim hc As Single
            Dim wc As Single
            Dim rc As Single
            Dim wPlate As Single
            Dim linglingS As Single
            Dim linglingS1 As Single
            Dim linglingM1 As Single
            Dim q1 As Single
            Dim q2 As Single
            Dim hc2 As Single
            Dim wc2 As Single
            Dim rc2 As Single
            Dim wPlate2 As Single
            Dim qq1 As Single

            .InsertLineString("", False)
            ' An nBeam of 0 selects the three-span continuous beam text, and any other value
            ' selects the simply supported text.
            Input(nFileNum, nBeam)
            If nBeam = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            End If
            .InsertLineString("", False)

            ' Layout 2 reads nine values in a fixed order, and the totals printed after "=" are
            ' the values read from the file, not results derived from the factors shown.
            If nMark_nTypeYG = 2 Then
                Input(nFileNum, hc)
                Input(nFileNum, wc)
                Input(nFileNum, q1)
                Input(nFileNum, wPlate)
                Input(nFileNum, linglingS)
                Input(nFileNum, rc)
                Input(nFileNum, linglingS1)
                Input(nFileNum, linglingM1)
                Input(nFileNum, q2)
                '计算第一个荷载
                .InsertString("静荷载标准值 q1 = " & Format(wPlate, "###0.000"), False)
                .InsertString("×" & Format(hc, "###0.000"), False)
                .InsertString("=" & Format(linglingS, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                '计算第二个荷载
                .InsertString("活荷载标准值 q2 = (" & Format(wc, "###0.000") & "+" & Format(linglingS1, "###0.000"), False)
                .InsertString("+" & Format(linglingM1, "###0.000"), False)
                .InsertString(")×" & Format(rc, "###0.000"), False)
                .InsertString("=" & Format(q2, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            Else
                ' Five dead-load values are read here, and then the same variables are reused for
                ' four live-load values, so the q1 line must be written before those reads
                ' overwrite them.
                Input(nFileNum, hc2)
                Input(nFileNum, wc2)
                Input(nFileNum, rc2)
                Input(nFileNum, wPlate2)
                Input(nFileNum, qq1)
                If nMark_GuiFan = 1 Then
                    ' With n_fXishu = 1.1 and wc2 = 0.3, this starts "q1=1.10×(0.300".
                    .InsertString("考虑结构重要系数，静荷载标准值q1=" & Format(n_fXishu, "###0.00") & "×" & "(" & Format(wc2, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " & Format(wc2, "###0.000"), False)
                End If

                .InsertString("×" & Format(rc2, "###0.000"), False)
                .InsertString("×" & Format(hc2, "###0.000"), False)
                .InsertString("+" & Format(wPlate2, "###0.000"), False)
                .InsertString("×" & Format(hc2, "###0.000"), False)
                ' This ")" closes the parenthesis that only the nMark_GuiFan = 1 prefix opened.
                If nMark_GuiFan = 1 Then
                    .InsertString(")=" & Format(qq1, "###0.000") & "kN/m", False) '规范81
                Else
                    .InsertString("=" & Format(qq1, "###0.000") & "kN/m", False) '规范81
                End If
                .InsertLineString("", False)
                Input(nFileNum, hc2)
                Input(nFileNum, wc2)
                Input(nFileNum, rc2)
                Input(nFileNum, qq1)
                If nMark_GuiFan = 1 Then
                    .InsertString("考虑结构重要系数，活荷载标准值q2=" & Format(n_fXishu, "###0.00") & "×" & "(" & Format(wc2, "###0.000"), False)
                Else
                    ' Both live-load prefixes open a parenthesis, which the shared ")×" below
                    ' closes.
                    .InsertString("活荷载标准值 q2 = (" & Format(wc2, "###0.000"), False)
                End If
                .InsertString("+" & Format(rc2, "###0.000"), False)
                .InsertString(")×" & Format(hc2, "###0.000"), False)
                .InsertString("=" & Format(qq1, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            End If

            ' Index 7 pairs with the continuous-beam text and 18 with the simply supported text
            ' written at the top.
            If nBeam = 0 Then
                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1.0F, False)
            Else
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1.0F, False)
            End If

        End With

    End Sub

End Class
