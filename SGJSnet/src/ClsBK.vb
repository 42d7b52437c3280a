' Routes each book-writing call either to frmBk or to MdiMain.frmM.BookFast, chosen by the shared
' flag gblnSigleCalc, which is read again on every call. When the flag is False, calls go to frmBk
' and blnSigle is ignored. When it is True, text, space and table calls reach BookFast only if the
' caller passes blnSigle = True, and otherwise do nothing. Style calls (SetHead_2, SetDefault,
' SetBlackBold, the color setters and setFont) pick their target by the flag alone, so a style
' change still reaches BookFast even when the text that follows it is dropped. Callers set a
' style, write, then reset it, as yFuncTestAccount does.
Imports System.Drawing.Color
Imports UniteText
Public Class ClsBK
    ''' <summary>
    ''' LineTrue defaults to True here, so a call with only text passes True on to the target's
    ''' WriteS_U_D.
    ''' </summary>
    Public Sub WriteS_U_D(ByVal strT As String, Optional ByVal LineTrue As Boolean = True, Optional ByVal blnSigle As Boolean = False)
        ' This is the routing pattern used throughout. With the flag False, text goes to frmBk
        ' whatever blnSigle is. With the flag True and blnSigle False, nothing is written
        ' anywhere.
        If gblnSigleCalc = False Then
            frmBk.WriteS_U_D(strT, LineTrue)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteS_U_D(strT, LineTrue)
            End If
        End If
    End Sub
    Public Sub WriteTitle(ByVal strT As String, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.WriteTitle(strT)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteTitle(strT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' WriteT1, WriteT2 and WriteT3 differ only in which target method they call. How each one
    ''' formats its text is decided by the target.
    ''' </summary>
    Public Sub WriteT1(ByVal strT As String, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.WriteT1(strT)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteT1(strT)
            End If
        End If
    End Sub
    Public Sub WriteT2(ByVal strT As String, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.WriteT2(strT)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteT2(strT)
            End If
        End If
    End Sub
    Public Sub WriteT3(ByVal strT As String, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.WriteT3(strT)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteT3(strT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as WriteZWL except that LineTrue defaults to False here and to True there. Both call
    ''' the target's WriteZW.
    ''' </summary>
    Public Sub WriteZW(ByVal strT As String, Optional ByVal LineTrue As Boolean = False, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.WriteZW(strT, LineTrue)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteZW(strT, LineTrue)
            End If
        End If
    End Sub
    Public Sub WriteZWL(ByVal strT As String, Optional ByVal LineTrue As Boolean = True, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.WriteZW(strT, LineTrue)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteZW(strT, LineTrue)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as WriteZWL_U_D except for the LineTrue default (False here, True there). Both call
    ''' WriteZW_U_D.
    ''' </summary>
    Public Sub WriteZW_U_D(ByVal strT As String, Optional ByVal LineTrue As Boolean = False, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.WriteZW_U_D(strT, LineTrue)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteZW_U_D(strT, LineTrue)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Does not check gblnSigleCalc, so it always refreshes frmBk, even while writes are going to
    ''' BookFast.
    ''' </summary>
    Public Sub WriteRefresh()
        frmBk.Refresh()
    End Sub
    Public Sub WriteZWL_U_D(ByVal strT As String, Optional ByVal LineTrue As Boolean = True, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.WriteZW_U_D(strT, LineTrue)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteZW_U_D(strT, LineTrue)
            End If
        End If
    End Sub
    ''' <summary>
    ''' blnSigle is accepted but never read. With the flag True, this always goes to BookFast,
    ''' unlike the text writers.
    ''' </summary>
    Public Sub SetHead_2(Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.SetHead_2()
        Else
            MdiMain.frmM.BookFast.SetHead_2()
        End If
    End Sub
    Public Sub SetDefault(Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.SetDefault()
        Else
            MdiMain.frmM.BookFast.SetDefault()
        End If
    End Sub
    Public Sub SetBlackBold(Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.SetBlackBold()
        Else
            MdiMain.frmM.BookFast.SetBlackBold()
        End If
    End Sub
    ''' <summary>
    ''' Behaves like WriteZWL with LineTrue fixed at True, and the text defaults to empty.
    ''' </summary>
    Public Sub InsertLineStringEx(Optional ByVal strT As String = "", Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.WriteZW(strT, True)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteZW(strT, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Behaves like WriteZW with LineTrue fixed at False.
    ''' </summary>
    Public Sub InsertStringEx(ByVal strT As String, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.WriteZW(strT, False)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteZW(strT, False)
            End If
        End If
    End Sub
    Public Sub WriteSpaceEx(ByVal n As Integer, Optional ByVal blnSigle As Boolean = False)
        ' setFont runs before the blnSigle check and ignores blnSigle. With the flag True,
        ' BookFast's font is set to the default in Black even when the spaces themselves are
        ' dropped.
        setFont(True, Black)
        If gblnSigleCalc = False Then
            ' Space raises an ArgumentException for a negative n. WriteSpace filters out negatives
            ' before calling WSpace, but direct callers of these two methods must pass n >= 0.
            frmBk.WriteS(Space(n))
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteS(Space(n))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Identical in body to WriteSpaceEx, including the font reset before writing.
    ''' </summary>
    Public Sub WSpace(ByVal n As Integer, Optional ByVal blnSigle As Boolean = False)
        setFont(True, Black)
        If gblnSigleCalc = False Then
            frmBk.WriteS(Space(n))
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteS(Space(n))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes 8 off any count of 8 or more before writing: 10 writes 2 spaces, 8 writes none, and 7
    ''' writes 7. A negative count writes nothing. blnSigle is passed on to WSpace.
    ''' </summary>
    Public Sub WriteSpace(Optional ByVal n As Integer = 0, Optional ByVal blnSigle As Boolean = False)
        If n >= 8 Then
            n = n - 8
        End If
        ' Needed because Space would raise an error on a negative count instead of writing
        ' nothing.
        If n < 0 Then
            Exit Sub
        End If
        WSpace(n, blnSigle)
    End Sub
    Public Sub SetRed_Color(Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.SetRed_Color()
        Else
            MdiMain.frmM.BookFast.SetRed_Color()
        End If
    End Sub
    Public Sub SetGreen_Color(Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.SetGreen_Color()
        Else
            MdiMain.frmM.BookFast.SetGreen_Color()
        End If
    End Sub
    ''' <summary>
    ''' Has no blnSigle parameter, so the color name goes to whichever target the flag selects. With
    ''' no argument, the name "Black" is passed.
    ''' </summary>
    Public Sub Set_Color(Optional ByVal str As String = "Black")
        If gblnSigleCalc = False Then
            frmBk.Set_Color(str)
        Else
            MdiMain.frmM.BookFast.Set_Color(str)
        End If
    End Sub
    ''' <summary>
    ''' blnPass and LineTrue are forwarded unchanged. Their effect is decided by the target's
    ''' WriteW.
    ''' </summary>
    Public Sub WriteW(ByVal strT As String, Optional ByVal blnPass As Boolean = False, Optional ByVal LineTrue As Boolean = False, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.WriteW(strT, blnPass, LineTrue)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteW(strT, blnPass, LineTrue)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Passes every setting through, plus a fixed font name as the last argument, so callers cannot
    ''' choose the typeface. FZ = -1 and the zero defaults reach the target untouched. blnSigle is
    ''' not read.
    ''' </summary>
    Public Sub setFont(ByVal blnDefault As Boolean, ByVal CurColor As Color, Optional ByVal FZ As Integer = -1, Optional ByVal FontB As Boolean = False, Optional ByVal AlignMentX As Int16 = 0, Optional ByVal FontItalicX As Int16 = 0, Optional ByVal blnBG As Boolean = False, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.setFont(blnDefault, CurColor, FZ, FontB, AlignMentX, FontItalicX, blnBG, "宋体")
        Else
            MdiMain.frmM.BookFast.setFont(blnDefault, CurColor, FZ, FontB, AlignMentX, FontItalicX, blnBG, "宋体")
        End If
    End Sub

    ''' <summary>
    ''' Maps to the target's WriteS_Down. WriteUpNote below maps to WriteS_Up, with the same
    ''' routing.
    ''' </summary>
    Public Sub WriteDownNote(ByVal strT As String, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.WriteS_Down(strT)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteS_Down(strT)
            End If
        End If
    End Sub
    Public Sub WriteUpNote(ByVal strT As String, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.WriteS_Up(strT)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteS_Up(strT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the id produced by the target's InsertTable. With the flag True and blnSigle False,
    ''' no table is made and the caller's id comes back unchanged: passing 3 returns 3.
    ''' </summary>
    Public Function InsertTable(ByVal TableId As Int16, ByVal NumRow As Int16, ByVal NumCol As Int16, Optional ByVal blnSigle As Boolean = False) As Int16
        If gblnSigleCalc = False Then
            TableId = frmBk.InsertTable(TableId, NumRow, NumCol)
        Else
            If blnSigle = True Then
                TableId = MdiMain.frmM.BookFast.InsertTable(TableId, NumRow, NumCol)
            End If
        End If
        Return TableId
    End Function
    ''' <summary>
    ''' There is no As clause, so the result is an Object holding the caller's TableId. Whatever the
    ''' target returns is discarded. SetTabPos and SetTableAttr below return the same way.
    ''' </summary>
    Public Function SetTabColWidth(ByVal TableId As Int16, ByVal NumCol As Int16, ByVal ColWidth As Int16, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.SetTabColWidth(TableId, NumCol, ColWidth)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.SetTabColWidth(TableId, NumCol, ColWidth)
            End If
        End If
        Return TableId
    End Function
    Public Function SetTabPos(ByVal TableId As Int16, ByVal ColWidth As Int16, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.SetTabPos(TableId, ColWidth)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.SetTabPos(TableId, ColWidth)
            End If
        End If
        Return TableId
    End Function
    Public Sub WriteCellS(ByVal TableId As Int16, ByVal Row As Int16, ByVal Col As Int16, ByVal strT As String, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.WriteCellS(TableId, Row, Col, strT)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.WriteCellS(TableId, Row, Col, strT)
            End If
        End If


    End Sub
    ''' <summary>
    ''' Param0 is passed on as an Object without checks. The target decides how to read it for the
    ''' given Attr.
    ''' </summary>
    Public Function SetTableAttr(ByVal TableId As Int16, ByVal NumRow As Int16, ByVal NumCol As Int16, ByVal Attr As Int16, ByVal Param0 As Object, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            frmBk.SetTableAttr(TableId, NumRow, NumCol, Attr, Param0)
        Else
            If blnSigle = True Then
                MdiMain.frmM.BookFast.SetTableAttr(TableId, NumRow, NumCol, Attr, Param0)
            End If
        End If
        Return TableId
    End Function
    ''' <summary>
    ''' Writes only when gblnSigleCalc is False, so the picture goes to the full book and never
    ''' to the preview book. A missing file shows a message box instead of
    ''' raising an error.
    ''' </summary>
    Public Sub InsertImg(ByVal strFileName As String, Optional ByVal ScaleX As Double = 100, Optional ByVal ScaleY As Double = 100, Optional ByVal blnLine As Boolean = True, Optional ByVal blnSigle As Boolean = False)
        If gblnSigleCalc = False Then
            ' Dir returns an empty string when nothing matches the path, so this tests whether the
            ' file exists.
            If Dir(strFileName) <> "" Then
                Dim ParaLine As Double
                ' Saves the current spacing, forces 100 while the picture is placed, and restores
                ' the saved value afterwards. Text written later therefore keeps its earlier
                ' spacing.
                ParaLine = frmBk.frmBookOut.Selection.ParagraphFormat.LineSpacing
                frmBk.frmBookOut.Selection.ParagraphFormat.LineSpacing = 100
                frmBk.InesertImage(strFileName, ScaleX, ScaleY)
                If blnLine = True Then
                    ' Writes an empty string with the line flag set, ending the picture's line
                    ' before the old spacing comes back.
                    frmBk.WriteS("", True)

                End If
                ' CInt rounds the saved spacing, so a fractional value such as 12.5 is restored as
                ' 12.
                frmBk.frmBookOut.Selection.ParagraphFormat.LineSpacing = CInt(ParaLine)

            Else
                ' Nothing is written and the line spacing is left untouched; only the message
                ' naming the file is shown.
                MsgBox("要插入的图片文件:" & strFileName & "不存在!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' When bln is True, writes str in green through WriteS_U_D, resets to the default style and
    ''' returns True. When bln is False, it writes nothing and returns False. No blnSigle is passed,
    ''' so with the flag True the color changes reach BookFast but the text is dropped.
    ''' </summary>
    Public Function yFuncTestAccount(ByVal bln As Boolean, ByVal str As String) As Boolean
        yFuncTestAccount = False
        If bln = True Then
            SetGreen_Color()
            WriteS_U_D(str)
            SetDefault()
            yFuncTestAccount = True
        End If
    End Function


End Class
