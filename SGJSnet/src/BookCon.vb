' Builds a formatted report in the frmBookOut text control by writing styled headings, body text,
' subscripts and superscripts, tables, images and a page header at the current selection.
' LoadBookOutSet fills the private style fields from BKSet.xml in the startup folder, or from
' built-in defaults, so InitFormat must run before any Write or Set method reads those fields.
' Styled writes follow one order: setFont applies a style to the selection, WriteS or a variant
' inserts the text, then setFont(True, ...) puts the selection back to the body style. Text given
' to the *_U_D methods marks subscripts between a pair of & and superscripts between a pair of #.
Partial Public Class BookCon


    ''' <summary>
    ''' Level-1 heading style as loaded by LoadBookOutSet: color, font size as written in the
    ''' settings string, bold flag, font name and italic flag. The T2, T3 and ZW groups below hold
    ''' the same five values for level-2 and level-3 headings and for body text.
    ''' </summary>
    Private mT1Color As System.Drawing.Color
    Private mT1FontZ As Double
    Private mT1FontB As Boolean
    Private mT1FontN As String
    Private mT1FontI As Boolean

    Private mT2Color As System.Drawing.Color
    Private mT2FontZ As Double
    Private mT2FontB As Boolean
    Private mT2FontN As String
    Private mT2FontI As Boolean

    Private mT3Color As System.Drawing.Color
    Private mT3FontZ As Double
    Private mT3FontB As Boolean
    Private mT3FontN As String
    Private mT3FontI As Boolean

    Private mZWColor As System.Drawing.Color
    Private mZWFontZ As Double
    Private mZWFontB As Boolean
    Private mZWFontN As String
    Private mZWFontI As Boolean

    ''' <summary>
    ''' Two extra colors taken from the fifth settings string. WriteW uses mW1Color when blnPass is
    ''' True and mW2Color otherwise, and SetRed_Color and SetGreen_Color apply them with the body
    ''' font.
    ''' </summary>
    Private mW1Color As System.Drawing.Color
    Private mW2Color As System.Drawing.Color


    '段落行距
    Public mT1L As Double
    ''' <summary>
    ''' The code uses these values as left-indent factors: indent = factor × that level's font size
    ''' × 20. A factor of 2 with size 14.25 gives 570, and the default factor of 0 gives no indent.
    ''' </summary>
    Public mT2L As Double
    Public mT3L As Double

    Public mZWL As Double
    Public msworda As Object

    ''' <summary>
    ''' Each heading or body string has the form "r,g,b;size,bold,font,italic;indent". GetSubStr
    ''' picks the ';' field by position and then the ',' item inside it, so
    ''' "0,0,0;14.25,True,宋体,False;0" gives black, size 14.25, bold, not italic, indent factor 0.
    ''' </summary>
    Private Sub LoadBookOutSet()
        Dim mTempT1 As String
        Dim mTempT2 As String
        Dim mTempT3 As String
        Dim mTempZW As String
        Dim mTempOther As String
        Dim mStrT As String
        ' When the file exists, only row 0 is read, and each of its five columns must hold a
        ' string in the formats below. When the file is missing, the built-in defaults are used.
        If System.IO.File.Exists(Application.StartupPath & "\BKSet.xml") Then

            Dim dt As DataTable = New DataTable("BK")
            dt.Columns.Add("标题1", System.Type.GetType("System.String"))
            dt.Columns.Add("标题2", System.Type.GetType("System.String"))
            dt.Columns.Add("标题3", System.Type.GetType("System.String"))
            dt.Columns.Add("正文", System.Type.GetType("System.String"))
            dt.Columns.Add("其他", System.Type.GetType("System.String"))
            dt.ReadXml(Application.StartupPath & "\BKSet.xml")
            mTempT1 = dt.Rows(0).Item(0)
            mTempT2 = dt.Rows(0).Item(1)
            mTempT3 = dt.Rows(0).Item(2)
            mTempZW = dt.Rows(0).Item(3)
            mTempOther = dt.Rows(0).Item(4)
        Else
            mTempT1 = "0,0,0;21.75,True,宋体,False;0"
            mTempT2 = "0,0,0;14.25,True,宋体,False;0"
            mTempT3 = "0,0,0;14.25,True,宋体,False;0"
            mTempZW = "0,0,0;12,False,宋体,False;0"
            mTempOther = "0,100,0;255,0,0"

        End If

        ' FromArgb with three integers builds an opaque color. Each item must convert to an
        ' integer from 0 to 255, or the conversion or FromArgb throws.
        mT1Color = System.Drawing.Color.FromArgb(CInt(GetSubStr(GetSubStr(mTempT1, 1, ";"), 1, ",")), _
                                            CInt(GetSubStr(GetSubStr(mTempT1, 1, ";"), 2, ",")), CInt(GetSubStr(GetSubStr(mTempT1, 1, ";"), 3, ",")))
        mT2Color = System.Drawing.Color.FromArgb(CInt(GetSubStr(GetSubStr(mTempT2, 1, ";"), 1, ",")), _
                                            CInt(GetSubStr(GetSubStr(mTempT2, 1, ";"), 2, ",")), CInt(GetSubStr(GetSubStr(mTempT2, 1, ";"), 3, ",")))
        mT3Color = System.Drawing.Color.FromArgb(CInt(GetSubStr(GetSubStr(mTempT3, 1, ";"), 1, ",")), _
                                            CInt(GetSubStr(GetSubStr(mTempT3, 1, ";"), 2, ",")), CInt(GetSubStr(GetSubStr(mTempT3, 1, ";"), 3, ",")))
        mZWColor = System.Drawing.Color.FromArgb(CInt(GetSubStr(GetSubStr(mTempZW, 1, ";"), 1, ",")), _
                                            CInt(GetSubStr(GetSubStr(mTempZW, 1, ";"), 2, ",")), CInt(GetSubStr(GetSubStr(mTempZW, 1, ";"), 3, ",")))
        ' These rely on implicit string conversion: the size becomes a Double, and the bold and
        ' italic items must read True or False to convert to Boolean.
        mT1FontZ = GetSubStr(GetSubStr(mTempT1, 2, ";"), 1, ",")
        mT2FontZ = GetSubStr(GetSubStr(mTempT2, 2, ";"), 1, ",")
        mT3FontZ = GetSubStr(GetSubStr(mTempT3, 2, ";"), 1, ",")
        mZWFontZ = GetSubStr(GetSubStr(mTempZW, 2, ";"), 1, ",")
        mT1FontB = GetSubStr(GetSubStr(mTempT1, 2, ";"), 2, ",")
        mT2FontB = GetSubStr(GetSubStr(mTempT2, 2, ";"), 2, ",")
        mT3FontB = GetSubStr(GetSubStr(mTempT3, 2, ";"), 2, ",")
        mZWFontB = GetSubStr(GetSubStr(mTempZW, 2, ";"), 2, ",")

        mT1FontN = GetSubStr(GetSubStr(mTempT1, 2, ";"), 3, ",")
        mT2FontN = GetSubStr(GetSubStr(mTempT2, 2, ";"), 3, ",")
        mT3FontN = GetSubStr(GetSubStr(mTempT3, 2, ";"), 3, ",")
        mZWFontN = GetSubStr(GetSubStr(mTempZW, 2, ";"), 3, ",")
        mT1FontI = GetSubStr(GetSubStr(mTempT1, 2, ";"), 4, ",")
        mT2FontI = GetSubStr(GetSubStr(mTempT2, 2, ";"), 4, ",")
        mT3FontI = GetSubStr(GetSubStr(mTempT3, 2, ";"), 4, ",")
        mZWFontI = GetSubStr(GetSubStr(mTempZW, 2, ";"), 4, ",")

        ' The third ';' field is the indent factor that WriteT2, WriteT3 and setFont multiply by
        ' font size × 20.
        mT1L = GetSubStr(mTempT1, 3, ";")
        mT2L = GetSubStr(mTempT2, 3, ";")
        mT3L = GetSubStr(mTempT3, 3, ";")
        mZWL = GetSubStr(mTempZW, 3, ";")

        '全局
        mStrT = GetSubStr(mTempOther, 1, ";")
        mW1Color = System.Drawing.Color.FromArgb(CInt(GetSubStr(mStrT, 1, ",")), _
                                            CInt(GetSubStr(mStrT, 2, ",")), CInt(GetSubStr(mStrT, 3, ",")))
        mStrT = GetSubStr(mTempOther, 2, ";")
        mW2Color = System.Drawing.Color.FromArgb(CInt(GetSubStr(mStrT, 1, ",")), _
                                            CInt(GetSubStr(mStrT, 2, ",")), CInt(GetSubStr(mStrT, 3, ",")))

    End Sub


    ''' <summary>
    ''' The order is required: the style fields must be loaded before setFont reads the body style,
    ''' and the page header is added last to the first section.
    ''' </summary>
    Public Sub InitFormat()
        blnFisrtWordBook = False
        Call LoadBookOutSet()
        Me.Text = gstrCaption

        ' Because blnDefault is True, the color and font name passed here are ignored. FZ of -1
        ' makes setFont use the configured body size.
        setFont(True, Color.Black, -1, False, 0, 0, False, "宋体")
        Call WriteHeader("建筑施工安全设施计算软件 PKPM软件出品")
    End Sub


    Public Sub ClearText()
        frmBookOut.Text = ""
    End Sub

    Public Sub WriteTitle(ByVal strT As String)
        WriteT1(strT)
    End Sub

    ''' <summary>
    ''' Applies the level-1 style with alignment value 3, writes the text as its own paragraph, then
    ''' returns to body style. CShort of a Boolean gives -1 for True and 0 for False, and setFont
    ''' assigns that to Italic.
    ''' </summary>
    Public Sub WriteT1(ByVal strT As String)

        setFont(False, mT1Color, CInt(mT1FontZ), mT1FontB, 3, CShort(mT1FontI), False, mT1FontN)
        Call WriteS(strT, True)

        setFont(True, Color.Black, -1, False, 0, 0, False, "宋体")
    End Sub

    Public Sub WriteT2(ByVal strT As String)
        Dim Ta As Double

        setFont(False, mT2Color, CInt(mT2FontZ), mT2FontB, 0, CShort(mT2FontI), False, mT2FontN)
        ' The current indent is saved and restored after the write, so only the heading paragraph
        ' is indented. For example, a factor of 1 with size 14.25 gives 285.
        Ta = frmBookOut.Selection.ParagraphFormat.LeftIndent
        frmBookOut.Selection.ParagraphFormat.LeftIndent = mT2L * mT2FontZ * 20
        Call WriteS(strT, True)
        frmBookOut.Selection.ParagraphFormat.LeftIndent = Ta

        setFont(True, Color.Black, -1, False, 0, 0, False, "宋体")

    End Sub


    Public Sub WriteT3(ByVal strT As String)
        Dim Ta As Double

        setFont(False, mT3Color, CInt(mT3FontZ), mT3FontB, 0, CShort(mT3FontI), False, mT3FontN)
        Ta = frmBookOut.Selection.ParagraphFormat.LeftIndent
        frmBookOut.Selection.ParagraphFormat.LeftIndent = mT3L * mT3FontZ * 20
        Call WriteS(strT, True)
        frmBookOut.Selection.ParagraphFormat.LeftIndent = Ta

        setFont(True, Color.Black, -1, False, 0, 0, False, "宋体")
    End Sub


    ''' <summary>
    ''' Applies the level-2 style and indent without writing text and without restoring the indent.
    ''' Both stay in effect until a later Set or Write call changes them.
    ''' </summary>
    Public Sub SetHead_2()
        Dim Ta As Double

        setFont(False, mT2Color, CInt(mT2FontZ), mT2FontB, 0, CShort(mT2FontI), False, mT2FontN)
        Ta = frmBookOut.Selection.ParagraphFormat.LeftIndent
        frmBookOut.Selection.ParagraphFormat.LeftIndent = mT2L * mT2FontZ * 20

    End Sub

    Public Sub SetDefault()
        frmBookOut.Selection.ParagraphFormat.LeftIndent = mT2L * mZWFontZ * 20
        ' The body style from setFont also sets the left indent to mZWL × body size × 20.
        setFont(True, Color.Black, -1, False, 0, 0, False, "宋体")
    End Sub

    Public Sub SetBlackBold()
        setFont(True, Color.Black, -1, True, 0, 0, False, "宋体")

    End Sub

    Public Sub SetRed_Color()
        setFont(False, mW1Color, CInt(mZWFontZ), mZWFontB, 0, 0, False, mZWFontN)
    End Sub

    Public Sub SetGreen_Color()
        setFont(False, mW2Color, CInt(mZWFontZ), mZWFontB, 0, 0, False, mZWFontN)
    End Sub
    ''' <summary>
    ''' Accepts a Chinese name or two English spellings for each of six colors. Any other value,
    ''' including an empty string, falls back to black. The color is applied with the body size,
    ''' bold flag and font, with italic off.
    ''' </summary>
    Public Sub Set_Color(ByVal strT As String)
        Dim mColor As System.Drawing.Color
        Select Case strT
            Case "黑色", "Black", "black"
                mColor = Color.Black
            Case "蓝色", "Blue", "blue"
                mColor = Color.Blue
            Case "红色", "Red", "red"
                mColor = Color.Red
            Case "绿色", "Green", "green"
                mColor = Color.Green
            Case "黄色", "Yellow", "yellow"
                mColor = Color.Yellow
            Case "白色", "White", "white"
                mColor = Color.White
            Case Else
                mColor = Color.Black
        End Select
        setFont(False, mColor, CInt(mZWFontZ), mZWFontB, 0, 0, False, mZWFontN)
    End Sub

    ''' <summary>
    ''' LineTrue defaults to False, so successive calls keep writing into the same paragraph until
    ''' one passes True.
    ''' </summary>
    Public Sub WriteZW(ByVal strT As String, Optional ByVal LineTrue As Boolean = False)
        setFont(False, mZWColor, CInt(mZWFontZ), mZWFontB, 0, CShort(mZWFontI), False, mZWFontN)
        Call WriteS(strT, LineTrue)

        setFont(True, Color.Black, -1, False, 0, 0, False, "宋体")

    End Sub

    Public Sub WriteZW_U_D(ByVal strT As String, Optional ByVal LineTrue As Boolean = False)

        setFont(False, mZWColor, CInt(mZWFontZ), mZWFontB, 0, CShort(mZWFontI), False, mZWFontN)
        Call WriteS_U_D(strT, LineTrue)

        setFont(True, Color.Black, -1, False, 0, 0, False, "宋体")
    End Sub

    ''' <summary>
    ''' Uses the body size and font with italic off, and passes the text through the &amp; and #
    ''' markup parser.
    ''' </summary>
    Public Sub WriteW(ByVal strT As String, Optional ByVal blnPass As Boolean = False, Optional ByVal LineTrue As Boolean = False)

        If blnPass Then
            setFont(False, mW1Color, CInt(mZWFontZ), mZWFontB, 0, 0, False, mZWFontN)
        Else
            setFont(False, mW2Color, CInt(mZWFontZ), mZWFontB, 0, 0, False, mZWFontN)
        End If
        Call WriteS_U_D(strT, LineTrue)

        setFont(True, Color.Black, -1, False, 0, 0, False, "宋体")
    End Sub

    ''' <summary>
    ''' Splits strT into plain runs, &amp; pairs and # pairs. Each closed pair first flushes the
    ''' plain run before it through WriteS, then writes its inner text smaller and lowered (&amp;)
    ''' or raised (#). Trace of "H&amp;2&amp;O": 'H' is accumulated; the &amp; at position 2 has a
    ''' closing &amp; later, so '2' is collected, WriteS("H") and WriteS_Down("2") run, the tail
    ''' becomes "O", and the final WriteS writes "O". Unlike the other writers, LineTrue defaults to
    ''' True here.
    ''' </summary>
    Public Sub WriteS_U_D(ByVal strT As String, Optional ByVal LineTrue As Boolean = True)
        Dim mStrT As String = strT
        Dim i As Integer
        Dim mCurr_D_Len As Integer
        Dim mCurr_U_Len As Integer
        Dim j As Integer
        Dim mtem_D_Str As String, mtem_U_Str As String, mtemLastStr As String
        Dim mWord_D_Str As String, mWord_U_Str As String
        mWord_D_Str = strT
        mWord_U_Str = strT

        mtemLastStr = strT
        mtem_D_Str = ""
        mtem_U_Str = ""
        For i = 1 To Len(strT)
            If Mid$(strT, i, 1) <> "#" And Mid$(strT, i, 1) <> "&" Then
                mtem_D_Str = mtem_D_Str & Mid$(strT, i, 1)
            ElseIf Mid$(strT, i, 1) = "&" Then
                mWord_D_Str = Mid$(strT, i + 1, Len(strT) - i)
                mCurr_D_Len = InStr(1, mWord_D_Str, "&")
                ' With no closing &, scanning stops. The rest of the string, stray marker
                ' included, is then written as plain text by the final WriteS, because mtemLastStr
                ' still holds the tail after the last closed pair.
                If mCurr_D_Len = 0 Then
                    Exit For
                End If
                For j = i + 1 To Len(strT)
                    If Mid$(strT, j, 1) <> "&" Then
                        mtem_U_Str = mtem_U_Str & Mid$(strT, j, 1)
                    Else
                        Call WriteS(mtem_D_Str, False)
                        mtem_D_Str = ""
                        Call WriteS_Down(mtem_U_Str, False)
                        mtem_U_Str = ""
                        mtemLastStr = Mid$(strT, j + 1, Len(strT) - j)
                        ' Setting i to the closing marker makes Next i resume at the character
                        ' after it.
                        i = j
                        Exit For
                    End If
                Next j
            Else
                ' The # branch works the same way but writes the inner text raised, through
                ' WriteS_Up.
                mWord_U_Str = Mid$(strT, i + 1, Len(strT) - i)
                mCurr_U_Len = InStr(1, mWord_U_Str, "#")
                If mCurr_U_Len = 0 Then
                    Exit For
                End If
                For j = i + 1 To Len(strT)
                    If Mid$(strT, j, 1) <> "#" Then
                        mtem_U_Str = mtem_U_Str & Mid$(strT, j, 1)
                    Else
                        Call WriteS(mtem_D_Str, False)
                        mtem_D_Str = ""
                        Call WriteS_Up(mtem_U_Str, False)
                        mtem_U_Str = ""
                        mtemLastStr = Mid$(strT, j + 1, Len(strT) - j)
                        i = j
                        Exit For
                    End If
                Next j
            End If
        Next i
        ' The final write uses mtemLastStr: the text after the last closed pair, or the whole
        ' string when no pair closed. Only this write adds the line break.
        If LineTrue = True Then
            Call WriteS(mtemLastStr, True)
        Else
            Call WriteS(mtemLastStr, False)
        End If

    End Sub
    ''' <summary>
    ''' Inserts strT at the selection, so it takes whatever formatting setFont last applied. Adding
    ''' vbCrLf ends the paragraph.
    ''' </summary>
    Public Sub WriteS(ByVal strT As String, Optional ByVal LineTrue As Boolean = False)
        If LineTrue Then
            strT = strT + vbCrLf
        End If
        frmBookOut.Selection.Text = strT
    End Sub

    ''' <summary>
    ''' Raises the baseline by half the current size and shrinks the size to 0.7 of it. For example,
    ''' 240 gives a baseline of 120 and a size of 168, and dividing by 0.7 afterwards brings the
    ''' size back to 240, so following text is normal.
    ''' </summary>
    Public Sub WriteS_Up(ByVal strT As String, Optional ByVal LineTrue As Boolean = False)
        Dim mUpBaseRate As Double = 0.7
        frmBookOut.Selection.Baseline = frmBookOut.Selection.FontSize * 2 / 4
        frmBookOut.Selection.FontSize = frmBookOut.Selection.FontSize * mUpBaseRate
        If LineTrue Then
            strT = strT + vbCrLf
        End If
        frmBookOut.Selection.Text = strT
        frmBookOut.Selection.Baseline = 0
        frmBookOut.Selection.FontSize = frmBookOut.Selection.FontSize / mUpBaseRate
    End Sub
    ''' <summary>
    ''' Lowers the baseline by a quarter of the current size, so 240 gives -60, shrinks by 0.7, then
    ''' restores both after the insert.
    ''' </summary>
    Public Sub WriteS_Down(ByVal strT As String, Optional ByVal LineTrue As Boolean = False)

        Dim mDownBaseRate As Double = 0.7
        frmBookOut.Selection.Baseline = -frmBookOut.Selection.FontSize * 1 / 4
        frmBookOut.Selection.FontSize = frmBookOut.Selection.FontSize * mDownBaseRate
        If LineTrue Then
            strT = strT + vbCrLf
        End If
        frmBookOut.Selection.Text = strT
        frmBookOut.Selection.Baseline = 0
        frmBookOut.Selection.FontSize = frmBookOut.Selection.FontSize / mDownBaseRate
    End Sub
    ''' <summary>
    ''' FZ is scaled by 20, so the default of -1 becomes the sentinel -20, meaning "no explicit
    ''' size". Line spacing is set to 150 on every call. The default or blnBG branch applies the
    ''' body font, color, bold and italic; with blnBG it also sets alignment AlignMentX and indent
    ''' 0, otherwise alignment 0 and the body indent. The custom branch uses the arguments given,
    ''' but FontB only switches bold on, so False leaves the previous bold state.
    ''' </summary>
    Public Sub setFont(ByVal blnDefault As Boolean, ByVal CurColor As System.Drawing.Color, Optional ByVal FZ As Integer = -1, Optional ByVal FontB As Boolean = False, Optional ByVal AlignMentX As Short = 0, Optional ByVal FontItalicX As Short = 0, Optional ByVal blnBG As Boolean = False, Optional ByVal strFontName As String = "宋体")
        ' Returns without any change when the control has no selection object.
        If frmBookOut.Selection Is Nothing Then
            Exit Sub
        End If
        FZ = FZ * 20

        frmBookOut.Selection.ParagraphFormat.LineSpacing = 150
        If blnDefault Or blnBG Then
            frmBookOut.Selection.FontName = mZWFontN
            frmBookOut.Selection.ForeColor = mZWColor
            If FZ = -20 Then
                frmBookOut.Selection.FontSize = mZWFontZ * 20
            Else
                frmBookOut.Selection.FontSize = FZ
            End If
            frmBookOut.Selection.Bold = mZWFontB

            frmBookOut.Selection.ParagraphFormat.Alignment = 0
            frmBookOut.Selection.Italic = mZWFontI
            If blnBG Then
                frmBookOut.Selection.ParagraphFormat.Alignment = AlignMentX
                frmBookOut.Selection.ParagraphFormat.LeftIndent = 0
            Else
                frmBookOut.Selection.ParagraphFormat.LeftIndent = mZWL * mZWFontZ * 20
            End If
        Else
            frmBookOut.Selection.FontName = strFontName
            frmBookOut.Selection.ForeColor = CurColor
            If FZ <> -20 Then frmBookOut.Selection.FontSize = FZ
            If FontB Then frmBookOut.Selection.Bold = True

            frmBookOut.Selection.ParagraphFormat.Alignment = AlignMentX
            frmBookOut.Selection.Italic = FontItalicX
        End If
    End Sub

    ''' <summary>
    ''' A missing file shows a message box and nothing is inserted.
    ''' </summary>
    Public Sub InesertImage(ByVal strFileName As String, Optional ByVal ScaleX As Double = 1.0, Optional ByVal ScaleY As Double = 1.0)
        Dim img As TXTextControl.Image = New TXTextControl.Image()
        If Not System.IO.File.Exists(strFileName) Then
            MsgBox(strFileName & "  图片不存在!")
            Exit Sub
        End If
        img.FileName = strFileName
        img.SaveMode = CType(1, TXTextControl.ImageSaveMode)
        frmBookOut.Images.Add(img, -1)
    End Sub

    ''' <summary>
    ''' Creates a NumRow × NumCol table under the caller-chosen TableId, which every later table
    ''' method uses to find it. Each cell then gets a border width of 1 on all four sides. The loops
    ''' are 1-based to match the row and column numbers passed to Cells.GetItem.
    ''' </summary>
    Public Function InsertTable(ByVal TableId As Short, ByVal NumRow As Short, ByVal NumCol As Short) As Short
        Dim rowNumber As Integer
        Dim colNumber As Integer
        Dim tbl As TXTextControl.Table
        Dim format As TXTextControl.TableCellFormat

        frmBookOut.Tables.Add(NumRow, NumCol, TableId)

        tbl = frmBookOut.Tables.GetItem(TableId)
        format = New TXTextControl.TableCellFormat

        format.BottomBorderWidth = 1
        format.RightBorderWidth = 1
        format.TopBorderWidth = 1
        format.LeftBorderWidth = 1

        For rowNumber = 1 To NumRow
            For colNumber = 1 To NumCol
                tbl.Cells.GetItem(rowNumber, colNumber).CellFormat = format
            Next colNumber
        Next rowNumber


    End Function
    Public Sub SetTableAttr(ByVal TableId As Short, ByVal NumRow As Short, ByVal NumCol As Short, ByVal Attr As Short, ByVal Param0 As Object)


    End Sub
    ''' <summary>
    ''' The result is set to True before the lookup, so the function returns True unless a call
    ''' throws. NumCol is the 1-based column number.
    ''' </summary>
    Public Function SetTabColWidth(ByVal TableId As Short, ByVal NumCol As Short, ByVal ColWidth As Short) As Boolean
        Dim TabObj As TXTextControl.Table
        SetTabColWidth = True
        TabObj = frmBookOut.Tables.GetItem(TableId)
        TabObj.Columns.GetItem(NumCol).Width = ColWidth
    End Function

    ''' <summary>
    ''' Positions the table by setting the Position of its first column to the given value.
    ''' </summary>
    Public Function SetTabPos(ByVal TableId As Short, ByVal ColWidth As Short) As Boolean
        Dim TabObj As TXTextControl.Table
        SetTabPos = True
        TabObj = frmBookOut.Tables.GetItem(TableId)
        TabObj.Columns.GetItem(1).Position = ColWidth
    End Function

    ''' <summary>
    ''' Assigns the cell's whole Text, replacing any existing content. WriteCellS_Add inserts at a
    ''' position instead.
    ''' </summary>
    Public Sub WriteCellS(ByVal TableId As Short, ByVal Row As Short, ByVal Col As Short, ByVal strT As String)
        Dim TabObj As TXTextControl.Table
        Dim CellObj As TXTextControl.TableCell
        TabObj = frmBookOut.Tables.GetItem(TableId)
        CellObj = TabObj.Cells.GetItem(Row, Col)
        CellObj.Text = strT
    End Sub

    ''' <summary>
    ''' Applies the same shrink-and-lower step as WriteS_Down to the selection, inserts through
    ''' WriteCellS_Add, then restores the baseline and size.
    ''' </summary>
    Public Sub WriteCellS_Down(ByVal TableId As Short, ByVal Row As Short, ByVal Col As Short, ByVal strT As String)
        Dim mDownBaseRate As Double = 0.7
        frmBookOut.Selection.Baseline = -frmBookOut.Selection.FontSize * 1 / 4
        frmBookOut.Selection.FontSize = frmBookOut.Selection.FontSize * mDownBaseRate
        WriteCellS_Add(TableId, Row, Col, strT)

        frmBookOut.Selection.Baseline = 0
        frmBookOut.Selection.FontSize = frmBookOut.Selection.FontSize / mDownBaseRate
    End Sub

    ''' <summary>
    ''' Raises the baseline by a quarter of the size, not by half as WriteS_Up does, before
    ''' inserting into the cell.
    ''' </summary>
    Public Sub WriteCellS_Up(ByVal TableId As Short, ByVal Row As Short, ByVal Col As Short, ByVal strT As String)
        Dim mDownBaseRate As Double = 0.7
        frmBookOut.Selection.Baseline = frmBookOut.Selection.FontSize * 1 / 4
        frmBookOut.Selection.FontSize = frmBookOut.Selection.FontSize * mDownBaseRate
        WriteCellS_Add(TableId, Row, Col, strT)
        frmBookOut.Selection.Baseline = 0
        frmBookOut.Selection.FontSize = frmBookOut.Selection.FontSize / mDownBaseRate
    End Sub
    ''' <summary>
    ''' Moves the input position to the cell's Start + Length - 1 and inserts strT there. For
    ''' example, Start 100 and Length 5 give position 104. Repeated calls therefore add pieces one
    ''' after another behind the cell's existing text.
    ''' </summary>
    Public Sub WriteCellS_Add(ByVal TableId As Short, ByVal Row As Short, ByVal Col As Short, ByVal strT As String)

        Dim TabObj As TXTextControl.Table

        TabObj = frmBookOut.Tables.GetItem(TableId)

        frmBookOut.InputPosition = New TXTextControl.InputPosition(TabObj.Cells.GetItem(Row, Col).Start + TabObj.Cells.GetItem(Row, Col).Length - 1)

        frmBookOut.Selection.Text = strT

    End Sub


    ''' <summary>
    ''' Uses the same &amp; and # markup parser as WriteS_U_D, but each piece is inserted into the
    ''' given cell through WriteCellS_Add, WriteCellS_Down or WriteCellS_Up, and no line break is
    ''' added.
    ''' </summary>
    Public Sub WriteCellS_U_D(ByVal TableId As Short, ByVal Row As Short, ByVal Col As Short, ByVal strT As String)
        Dim mStrT As String = strT
        Dim i As Integer
        Dim mCurr_D_Len As Integer
        Dim mCurr_U_Len As Integer
        Dim j As Integer
        Dim mtem_D_Str As String, mtem_U_Str As String, mtemLastStr As String
        Dim mWord_D_Str As String, mWord_U_Str As String
        mWord_D_Str = strT
        mWord_U_Str = strT
        mtemLastStr = strT
        mtem_D_Str = ""
        mtem_U_Str = ""
        For i = 1 To Len(strT)
            If Mid$(strT, i, 1) <> "#" And Mid$(strT, i, 1) <> "&" Then
                mtem_D_Str = mtem_D_Str & Mid$(strT, i, 1)
            ElseIf Mid$(strT, i, 1) = "&" Then
                mWord_D_Str = Mid$(strT, i + 1, Len(strT) - i)
                mCurr_D_Len = InStr(1, mWord_D_Str, "&")
                If mCurr_D_Len = 0 Then
                    Exit For
                End If
                For j = i + 1 To Len(strT)
                    If Mid$(strT, j, 1) <> "&" Then
                        mtem_U_Str = mtem_U_Str & Mid$(strT, j, 1)
                    Else
                        Call WriteCellS_Add(TableId, Row, Col, mtem_D_Str)
                        mtem_D_Str = ""
                        Call WriteCellS_Down(TableId, Row, Col, mtem_U_Str)
                        mtem_U_Str = ""
                        mtemLastStr = Mid$(strT, j + 1, Len(strT) - j)
                        i = j
                        Exit For
                    End If
                Next j
            Else
                mWord_U_Str = Mid$(strT, i + 1, Len(strT) - i)
                mCurr_U_Len = InStr(1, mWord_U_Str, "#")
                If mCurr_U_Len = 0 Then
                    Exit For
                End If
                For j = i + 1 To Len(strT)
                    If Mid$(strT, j, 1) <> "#" Then
                        mtem_U_Str = mtem_U_Str & Mid$(strT, j, 1)
                    Else
                        Call WriteCellS_Add(TableId, Row, Col, mtem_D_Str)
                        mtem_D_Str = ""
                        Call WriteCellS_Up(TableId, Row, Col, mtem_U_Str)
                        mtem_U_Str = ""
                        mtemLastStr = Mid$(strT, j + 1, Len(strT) - j)
                        i = j
                        Exit For
                    End If
                Next j
            End If
        Next i
        ' Writes the tail after the last closed pair, or the whole string when no pair closed.
        Call WriteCellS_Add(TableId, Row, Col, mtemLastStr)
    End Sub

    ''' <summary>
    ''' Returns when the control has no sections. Otherwise it adds a header to section 1, fetches
    ''' that header and writes strT through its own selection, leaving the body selection unchanged.
    ''' </summary>
    Public Sub WriteHeader(ByVal strT As String)
        If frmBookOut.Sections Is Nothing Then
            Exit Sub
        End If
        frmBookOut.Sections.Item(1).HeadersAndFooters.Add(TXTextControl.HeaderFooterType.Header)
        Dim HFObj As TXTextControl.HeaderFooter
        HFObj = frmBookOut.Sections.Item(1).HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Header)
        HFObj.Selection.Text = strT
    End Sub
End Class
