''' <summary>
''' Inserts bitmap images and Greek-letter symbols into one of two output books, frmBk or
''' MdiMain.frmM.BookFast, chosen by the global gblnSigleCalc flag and each call's blnSigle
''' argument. Pow_InsertBmpFile does the image insertion. InsertTeSu turns a numeric code into a
''' bitmap path under the caller's folder and hands it to Pow_InsertBmpFile. InsertLaDing writes the
''' matching symbol character instead of a picture.
''' </summary>
Public Class InsertBmp
    ''将三表的bmp转换的图形插入到正文中
    Public Sub Pow_InsertBmpFile(strPath As String, Optional ScaleX As Double = 100, Optional ScaleY As Double = 100, Optional blnLine As Boolean = True, Optional blnSigle As Boolean = False)

        ' Keeps the book's current paragraph line spacing so it can be put back once the picture
        ' has been inserted.
        Dim lngLineSpace As Double
        Dim objNull = New Object()
        '加入文件存在性判断
        If Dir(strPath) <> "" Then
            ' With gblnSigleCalc off the image goes to frmBk. With it on, the image goes to
            ' BookFast only when blnSigle is True; otherwise the call does nothing and shows no
            ' message.
            If Not gblnSigleCalc Then
                lngLineSpace = frmBk.frmBookOut.Selection.ParagraphFormat.LineSpacing
                ' Spacing is set to 100 only around the image and the optional WriteS call, then
                ' restored to lngLineSpace, so text written afterwards keeps the caller's spacing.
                frmBk.frmBookOut.Selection.ParagraphFormat.LineSpacing = 100
                frmBk.InesertImage(strPath, ScaleX, ScaleY)
                ' blnLine defaults to True and adds a WriteS call with empty text and True right
                ' after the image, before the spacing is restored.
                If blnLine Then
                    frmBk.WriteS("", True)
                End If
                frmBk.frmBookOut.Selection.ParagraphFormat.LineSpacing = lngLineSpace
            Else
                If blnSigle Then
                    lngLineSpace = MdiMain.frmM.BookFast.frmBookOut.Selection.ParagraphFormat.LineSpacing
                    MdiMain.frmM.BookFast.frmBookOut.Selection.ParagraphFormat.LineSpacing = 100
                    MdiMain.frmM.BookFast.InesertImage(strPath, ScaleX, ScaleY)
                    If blnLine Then
                        MdiMain.frmM.BookFast.WriteS("", True)
                    End If
                    MdiMain.frmM.BookFast.frmBookOut.Selection.ParagraphFormat.LineSpacing = lngLineSpace

                End If

            End If

        Else
            MsgBox("要插入的图片文件:" + strPath + "不存在!")
        End If
    End Sub
    ''' <summary>
    ''' Writes one symbol for nMark 1 to 24, and nothing for any other value. Several codes share a
    ''' letter, for example 10 and 18 both write ξ and 11 and 16 both write τ.
    ''' </summary>
    Public Sub InsertLaDing(strPath As String, nMark As Integer, Optional blnSigle As Boolean = False)

        Dim objBK As Object

        ' Uses the same routing rule as Pow_InsertBmpFile, and returns early when gblnSigleCalc is
        ' set but blnSigle is False.
        If Not gblnSigleCalc Then
            objBK = frmBk
        Else
            If blnSigle Then
                objBK = MdiMain.frmM.BookFast
            Else
                Exit Sub
            End If
        End If

        With frmTestMyControl.MyRechTxt1
            If nMark = 1 Then
                objBK.WriteS("α")
            ElseIf nMark = 2 Then
                objBK.WriteS("β")
            ElseIf nMark = 3 Then
                objBK.WriteS("γ")
            ElseIf nMark = 4 Then
                objBK.WriteS("θ")
            ElseIf nMark = 5 Then
                objBK.WriteS("φ")
            ElseIf nMark = 6 Then
                objBK.WriteS("σ")
            ElseIf nMark = 7 Then
                objBK.WriteS("λ")
            ElseIf nMark = 8 Then
                objBK.WriteS("η")

            ElseIf nMark = 9 Then
                objBK.WriteS("∑")
            ElseIf nMark = 10 Then
                objBK.WriteS("ξ")
            ElseIf nMark = 11 Then
                objBK.WriteS("τ")
            ElseIf nMark = 12 Then
                objBK.WriteS("ε")
            ElseIf nMark = 13 Then
                objBK.WriteS("ρ")
            ElseIf nMark = 14 Then
                objBK.WriteS("ω")
            ElseIf nMark = 15 Then
                objBK.WriteS("μ")
            ElseIf nMark = 16 Then
                objBK.WriteS("τ")
            ElseIf nMark = 17 Then
                objBK.WriteS("ψ")
            ElseIf nMark = 18 Then
                objBK.WriteS("ξ")
            ElseIf nMark = 19 Then
                objBK.WriteS("π")
            ElseIf nMark = 20 Then
                objBK.WriteS("Ψ")
            ElseIf nMark = 21 Then
                objBK.WriteS("φ")
            ElseIf nMark = 22 Then
                objBK.WriteS("μ")
            ElseIf nMark = 23 Then
                objBK.WriteS("σ")
            ElseIf nMark = 24 Then
                objBK.WriteS("δ")
            End If


        End With
    End Sub

    ''' <summary>
    ''' For nMark 1 to 9, builds a path by appending "bmp\" and a file name straight onto strPath,
    ''' so strPath must end with a separator, e.g. "data\" gives "data\bmp\TESU_EPA.BMP".
    ''' </summary>
    Public Sub InsertTeSu(strPath As String, nMark As Integer, Optional blnSigle As Boolean = False)

        Dim objBK As Object

        If Not gblnSigleCalc Then
            objBK = frmBk
        Else
            If blnSigle Then
                objBK = MdiMain.frmM.BookFast
            Else
                Exit Sub
            End If
        End If

        With frmTestMyControl.MyRechTxt1
            If nMark = 1 Then
                ' Only blnSigle is passed by name, so ScaleX and ScaleY stay at 100 and blnLine
                ' stays True.
                Call Pow_InsertBmpFile(strPath + "bmp\TESU_EPA.BMP", blnSigle:=blnSigle)
            ElseIf nMark = 2 Then
                Call Pow_InsertBmpFile(strPath + "bmp\TESU_AHE.BMP", blnSigle:=blnSigle)
            ElseIf nMark = 3 Then
                Call Pow_InsertBmpFile(strPath + "bmp\TESU_EPiao.BMP", blnSigle:=blnSigle)
            ElseIf nMark = 4 Then
                Call Pow_InsertBmpFile(strPath + "bmp\TESU_UtPa.bmp", blnSigle:=blnSigle)
            ElseIf nMark = 5 Then
                Call Pow_InsertBmpFile(strPath + "bmp\TESU_HeDrP.bmp", blnSigle:=blnSigle)
            ElseIf nMark = 6 Then
                Call Pow_InsertBmpFile(strPath + "bmp\TESU_UrPa.bmp", blnSigle:=blnSigle)
            ElseIf nMark = 7 Then
                Call Pow_InsertBmpFile(strPath + "bmp\TESU_DRTA2.bmp", blnSigle:=blnSigle)
            ElseIf nMark = 8 Then
                Call Pow_InsertBmpFile(strPath + "bmp\TESU_FaiCU.bmp", blnSigle:=blnSigle)
            ElseIf nMark = 9 Then
                Call Pow_InsertBmpFile(strPath + "bmp\TESU_TaoAT.bmp", blnSigle:=blnSigle)
            End If

            ' Runs for every nMark, including codes that inserted nothing, and moves the caret of
            ' frmTestMyControl.MyRechTxt1 back by two positions.
            .SelStart = .SelStart - 2
        End With
    End Sub

End Class
