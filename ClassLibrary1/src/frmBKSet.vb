' Lets the user set colour, font and indent for three heading levels and body text, plus two
' warning colours, previews the result in frmBookOut, and saves it to BKSet.xml in the startup
' folder. On load, LoadBookOutSet fills the fields from the file or from defaults, InitFont copies
' them into the editors, and only then is the preview enabled. Each colour, indent or font change
' stores the new value in a field and calls WriteText, which clears the preview and rewrites a
' fixed sample through WriteT1, WriteT2, WriteT3, WriteZW and WriteWarn. Those writers each format
' the selection with setFont, insert a line with WriteS, then restore the indent and default
' formatting. Saving rereads the controls and writes one delimited row that LoadBookOutSet parses
' back.
Imports TXTextControl
Public Class frmBKSet
    ''' <summary>
    ''' Empties frmBookOut and reapplies the base formatting and 150 line spacing, so each redraw by
    ''' WriteText starts from blank text with the same base style. Both setFont calls pass True, so
    ''' only the default branch runs and their colour, size and font-name arguments are ignored.
    ''' </summary>
    Public Sub InitFormat()
        '初始化模板
        frmBookOut.Text = ""
        setFont(True, Color.Black, -1, False)
        frmBookOut.Selection.ParagraphFormat.LineSpacing = 150
        setFont(True, Color.Black, -1, False, 0, 0, "宋体")
    End Sub
    ''' <summary>
    ''' The text takes whatever formatting the preceding setFont call put on the selection. LineTrue
    ''' appends vbCrLf so the next write starts a new paragraph, which lets WriteT2, WriteT3 and
    ''' WriteZW give each line its own indent.
    ''' </summary>
    Public Sub WriteS(ByVal strT As String, Optional ByVal LineTrue As Boolean = False)
        '输入字符串 
        If LineTrue = True Then
            strT = strT + vbCrLf
        End If
        frmBookOut.Selection.Text = strT
    End Sub
    ''' <summary>
    ''' Applies one block of character and paragraph formatting to frmBookOut's selection before
    ''' text is written. With blnDefault True it resets to black, size 12, not bold, left-aligned
    ''' and not italic, then returns without looking at the other arguments. Otherwise FontName,
    ''' colour and alignment are always applied, the size only when one is given, bold only switched
    ''' on, and italic from FontItalicX.
    ''' </summary>
    Public Sub setFont(ByVal blnDefault As Boolean, ByVal CurColor As Color, Optional ByVal FZ As Integer = -1, _
                       Optional ByVal FontB As Boolean = False, Optional ByVal AlignMentX As Short = 0, Optional _
                       ByVal FontItalicX As Short = 0, Optional ByVal FontName As String = "宋体")

        ' FZ is multiplied by 20 before use, so the default -1 becomes -20, the value tested below
        ' to skip the size. A size of 14.25 passed from a Double field arrives as the Integer 14
        ' and becomes 280.
        FZ = FZ * 20

        If blnDefault = True Then
            frmBookOut.Selection.ForeColor = Color.Black
            frmBookOut.Selection.FontSize = 12
            frmBookOut.Selection.Bold = False
            frmBookOut.Selection.ParagraphFormat.Alignment = HorizontalAlignment.Left
            frmBookOut.Selection.Italic = False
            Exit Sub
        End If
        frmBookOut.Selection.FontName = FontName
        frmBookOut.Selection.ForeColor = CurColor
        If FZ <> -20 Then frmBookOut.Selection.FontSize = FZ
        ' A False FontB leaves the selection's bold state as it was. This is why each writer calls
        ' the default branch after its line, so bold does not carry over.
        If FontB = True Then frmBookOut.Selection.Bold = True
        ' WriteT1 passes 3 and the other writers pass 0; the Short goes straight into the
        ' alignment property.
        frmBookOut.Selection.ParagraphFormat.Alignment = AlignMentX
        ' Callers pass CShort of a Boolean, and CShort(True) is -1, so any nonzero value gives
        ' italic and only 0 clears it.
        If FontItalicX = 0 Then
            frmBookOut.Selection.Italic = False
        Else
            frmBookOut.Selection.Italic = True
        End If
    End Sub
    ''' <summary>
    ''' Adds a header to the first section, then fetches that header by its type to set its text.
    ''' </summary>
    Public Sub WriteHeader(ByVal strT As String)
        frmBookOut.Sections(1).HeadersAndFooters.Add(HeaderFooterType.Header)
        Dim pageheader As HeaderFooter = frmBookOut.Sections(1).HeadersAndFooters.GetItem(HeaderFooterType.Header)
        pageheader.Selection.Text = strT
    End Sub
    ''' <summary>
    ''' Each heading level and the body text keep their style twice: once as a Font object and once
    ''' as separate size, bold, italic and name fields. The ButtonEdit handlers and InitFont keep
    ''' the two in step. WriteT2, WriteT3, WriteZW and WriteWarn read Size, and in WriteWarn also
    ''' Bold, from the Font object itself.
    ''' </summary>
    Dim mT1Color As Color '标题1颜色
    Dim mT1FontZ As Double '标题1字号
    Dim mT1Font As Font '标题1字体
    Dim mT1FontB As Boolean '标题1是否粗体
    Dim mT1FontI As Boolean '标题1是否斜体
    Dim mT1FontN As String

    Dim mT2Color As Color '标题2颜色
    Dim mT2FontZ As Double '标题2字号
    Dim mT2Font As Font '标题2字体

    Dim mT2FontB As Boolean '标题2是否粗体
    Dim mT2FontI As Boolean '标题2是否斜体
    Dim mT2FontN As String

    Dim mT3Color As Color '标题3颜色
    Dim mT3FontZ As Double '标题3字号
    Dim mT3Font As Font '标题3字体

    Dim mT3FontB As Boolean '标题3是否粗体
    Dim mT3FontI As Boolean '标题3是否斜体

    Dim mT3FontN As String
    Dim mZWColor As Color '正文颜色
    Dim mZWFontZ As Double '正文字号
    Dim mZWFont As Font '正文字体

    Dim mZWFontB As Boolean '正文是否粗体
    Dim mZWFontI As Boolean '正文是否斜体

    Dim mZWFontN As String

    '警示文字的颜色
    Dim mW1Color As Color, mW2Color As Color

    '缩进字符长度
    Public Title1Indent As Double
    ''' <summary>
    ''' Indents are counts of characters. WriteT2, WriteT3 and WriteZW turn them into a left indent
    ''' of count × font size × 20, so 2 characters at 12 pt give 480.
    ''' </summary>
    Public Title2Indent As Double
    Public Title3Indent As Double
    Public BodyIndent As Double
    ''' <summary>
    ''' The order matters here. InitFont pushes the loaded values into the editors, which fires
    ''' their EditValueChanged handlers. mblnActive is still False then, so those WriteText calls
    ''' return at once instead of drawing while the Font fields are still Nothing. Only after
    ''' SetControl has shown the right panel is the flag raised and the preview drawn.
    ''' </summary>
    Private Sub frmBKSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitFormat()

        '初始化控件
        InitFont()

        SetControl()

        mblnActive = True
        WriteText()


    End Sub
    Private Sub ButtonEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit1.EditValueChanged

    End Sub
    ''' <summary>
    ''' Redraws the whole preview on every settings change. It refreshes the font captions, clears
    ''' frmBookOut through InitFormat, then writes a fixed sample with one call per style. The
    ''' sample includes both a passing and a failing warning line, so both warning colours are
    ''' visible.
    ''' </summary>
    Private Sub WriteText()

        If mblnActive = False Then Exit Sub
        SetFontText()
        InitFormat()
        WriteT1("落地式钢管脚手架计算书")
        WriteT2("一 大横杆的计算")
        WriteT3("1 均布荷载计算")
        WriteZW("大横杆按照三跨连续梁进行强度和挠度计算")

        WriteWarn("经过计算，大横杆的强度和挠度满足要求！")

        WriteT2("二 小横杆的计算")
        WriteT3("1 均布荷载计算")
        WriteZW("小横杆按照简支梁梁进行强度和挠度计算")

        WriteWarn("经过计算，小横杆的强度和挠度不满足要求！", False)



    End Sub



    ''' <summary>
    ''' The colour editors store the picked colour in the matching field and redraw; CE1 and CE2
    ''' feed the two warning colours.
    ''' </summary>
    Private Sub ColorEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorEdit1.EditValueChanged
        mT1Color = ColorEdit1.Color
        WriteText()
    End Sub


    ''' <summary>
    ''' Text that does not parse, such as an empty box, leaves Title2Indent at its previous value,
    ''' but the preview is still redrawn.
    ''' </summary>
    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged
        Dim dblIndent As Double
        If Double.TryParse(TextEdit2.Text, dblIndent) Then Title2Indent = dblIndent
        WriteText()
    End Sub

    Private Sub ColorEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorEdit2.EditValueChanged
        mT2Color = ColorEdit2.Color
        WriteText()
    End Sub


    Private Sub ColorEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorEdit3.EditValueChanged
        mT3Color = ColorEdit3.Color
        WriteText()
    End Sub

    Private Sub ColorEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorEdit4.EditValueChanged
        mZWColor = ColorEdit4.Color
        WriteText()
    End Sub
    Private Sub CE1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CE1.EditValueChanged
        mW1Color = CE1.Color
        WriteText()
    End Sub


    Private Sub CE2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CE2.EditValueChanged
        mW2Color = CE2.Color
        WriteText()
    End Sub
    ''' <summary>
    ''' This overload takes no arguments and is separate from the formatting setFont. It copies the
    ''' colour editors and the four dialogs' fonts into the fields, then redraws. SaveDataToXml
    ''' calls it first so the saved row matches the controls. It does not touch the separate size,
    ''' bold, italic and name fields.
    ''' </summary>
    Private Sub setFont()
        '设置字体
        mT1Color = ColorEdit1.Color
        mT2Color = ColorEdit2.Color
        mT3Color = ColorEdit3.Color
        mZWColor = ColorEdit4.Color
        mW1Color = CE1.Color
        mW2Color = CE2.Color
        mT1Font = FontDialog1.Font
        mT2Font = FontDialog2.Font
        mT3Font = FontDialog3.Font
        mZWFont = FontDialog4.Font


        WriteText()

    End Sub
    ''' <summary>
    ''' The dialog result is not checked. After Cancel the dialog still holds the font from InitFont
    ''' or an earlier pick, so the fields are rewritten with the same values. The font is split into
    ''' separate fields because WriteT1 formats from those rather than from mT1Font.
    ''' </summary>
    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        FontDialog1.ShowDialog()
        mT1Font = FontDialog1.Font
        mT1FontI = mT1Font.Italic
        mT1FontB = mT1Font.Bold
        mT1FontN = mT1Font.Name
        mT1FontZ = FontDialog1.Font.Size
        WriteText()
    End Sub

    ''' <summary>
    ''' Works like ButtonEdit1_ButtonClick for heading 2; WriteT2 also uses mT2Font.Size for its
    ''' indent.
    ''' </summary>
    Private Sub ButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        FontDialog2.ShowDialog()
        mT2Font = FontDialog2.Font
        mT2FontI = mT2Font.Italic
        mT2FontB = mT2Font.Bold
        mT2FontN = mT2Font.Name
        mT2FontZ = FontDialog2.Font.Size
        WriteText()

    End Sub

    ''' <summary>
    ''' Works like ButtonEdit1_ButtonClick for heading 3; WriteT3 uses mT3Font.Size for its indent.
    ''' </summary>
    Private Sub ButtonEdit3_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        FontDialog3.ShowDialog()
        mT3Font = FontDialog3.Font
        mT3FontI = mT3Font.Italic
        mT3FontB = mT3Font.Bold
        mT3FontN = mT3Font.Name
        mT3FontZ = FontDialog3.Font.Size
        WriteText()
    End Sub

    ''' <summary>
    ''' Works like ButtonEdit1_ButtonClick for body text; both WriteZW and WriteWarn use these
    ''' fields.
    ''' </summary>
    Private Sub ButtonEdit4_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit4.ButtonClick
        FontDialog4.ShowDialog()
        mZWFont = FontDialog4.Font
        mZWFontI = mZWFont.Italic
        mZWFontB = mZWFont.Bold
        mZWFontN = mZWFont.Name
        mZWFontZ = FontDialog4.Font.Size
        WriteText()

    End Sub

    ''' <summary>
    ''' Uses the same parsing rule as TextEdit2, for heading 3.
    ''' </summary>
    Private Sub TextEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.EditValueChanged
        Dim dblIndent As Double
        If Double.TryParse(TextEdit3.Text, dblIndent) Then Title3Indent = dblIndent
        WriteText()
    End Sub


    ''' <summary>
    ''' Uses the same parsing rule as TextEdit2, for BodyIndent, which WriteZW and WriteWarn share.
    ''' </summary>
    Private Sub TextEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.EditValueChanged
        Dim dblIndent As Double
        If Double.TryParse(TextEdit4.Text, dblIndent) Then BodyIndent = dblIndent
        WriteText()
    End Sub
    ''' <summary>
    ''' Writes the title in heading-1 style with alignment value 3 and no indent. It then resets to
    ''' the defaults so the next writer starts from plain, non-bold text.
    ''' </summary>
    Public Sub WriteT1(ByVal strT As String)
        setFont(False, mT1Color, mT1FontZ, mT1FontB, 3, CShort(mT1FontI), mT1FontN)

        WriteS(strT, True)
        setFont(True, Color.Black, -1, False, 0, 0, "宋体")
    End Sub

    Public Sub WriteT2(ByVal strT As String)

        setFont(False, mT2Color, mT2FontZ, mT2FontB, 0, CShort(mT2FontI), mT2FontN)
        ' The current left indent is saved before the heading's own indent is applied and is
        ' restored after the line, so the indent covers only this paragraph. For example,
        ' Title2Indent 2 with a 14.25 pt font gives 2 × 14.25 × 20 = 570.
        Dim LeftIndent As Double = frmBookOut.Selection.ParagraphFormat.LeftIndent
        frmBookOut.Selection.ParagraphFormat.LeftIndent = Title2Indent * mT2Font.Size * 20

        WriteS(strT, True)

        frmBookOut.Selection.ParagraphFormat.LeftIndent = LeftIndent
        setFont(True, Color.Black, -1, False, 0, 0, "宋体")

    End Sub

    ''' <summary>
    ''' Follows the same save, indent, write and restore steps as WriteT2, using the heading-3
    ''' fields and Title3Indent.
    ''' </summary>
    Public Sub WriteT3(ByVal strT As String)

        setFont(False, mT3Color, mT3FontZ, mT3FontB, 0, CShort(mT3FontI), mT3FontN)
        Dim LeftIndent As Double = frmBookOut.Selection.ParagraphFormat.LeftIndent
        frmBookOut.Selection.ParagraphFormat.LeftIndent = Title3Indent * mT3Font.Size * 20

        WriteS(strT, True)

        frmBookOut.Selection.ParagraphFormat.LeftIndent = LeftIndent
        setFont(True, Color.Black, -1, False, 0, 0, "宋体")

    End Sub
    ''' <summary>
    ''' Body text follows the same save, indent, write and restore steps, with BodyIndent and the
    ''' body Font's size.
    ''' </summary>
    Public Sub WriteZW(ByVal strT As String)

        setFont(False, mZWColor, mZWFontZ, mZWFontB, 0, CShort(mZWFontI), mZWFontN)

        Dim LeftIndent As Double = frmBookOut.Selection.ParagraphFormat.LeftIndent
        frmBookOut.Selection.ParagraphFormat.LeftIndent = BodyIndent * mZWFont.Size * 20

        WriteS(strT, True)

        frmBookOut.Selection.ParagraphFormat.LeftIndent = LeftIndent
        setFont(True, Color.Black, -1, False, 0, 0, "宋体")

    End Sub

    ''' <summary>
    ''' Writes a verdict line in the body size and the body Font's bold state, but always in 宋体 and
    ''' never italic. blnPass True picks the first warning colour and False picks the second. It is
    ''' indented like body text, so it lines up with WriteZW lines.
    ''' </summary>
    Public Sub WriteWarn(ByVal strT As String, Optional ByVal blnPass As Boolean = True)
        If blnPass = True Then
            setFont(False, mW1Color, mZWFontZ, mZWFont.Bold, 0, 0, "宋体")
        Else
            setFont(False, mW2Color, mZWFontZ, mZWFont.Bold, 0, 0, "宋体")

        End If

        Dim LeftIndent As Double = frmBookOut.Selection.ParagraphFormat.LeftIndent
        frmBookOut.Selection.ParagraphFormat.LeftIndent = BodyIndent * mZWFont.Size * 20

        WriteS(strT, True)

        frmBookOut.Selection.ParagraphFormat.LeftIndent = LeftIndent
        setFont(True, Color.Black, -1, False, 0, 0, "宋体")

    End Sub


    ''' <summary>
    ''' Fills the fields from BKSet.xml or the built-in defaults, then mirrors them into the indent
    ''' boxes, colour editors and font dialogs. The Double indents reach the TextEdit boxes as text
    ''' through implicit conversion. Title1Indent has no box, so it only passes from load to save.
    ''' </summary>
    Private Sub InitFont()
        '初始化字体设置
        LoadBookOutSet()
        TextEdit2.Text = Title2Indent
        TextEdit3.Text = Title3Indent
        TextEdit4.Text = BodyIndent

        ColorEdit1.Color = mT1Color

        ColorEdit2.Color = mT2Color
        ColorEdit3.Color = mT3Color
        ColorEdit4.Color = mZWColor

        CE1.Color = mW1Color
        CE2.Color = mW2Color

        ' The dialogs' fonts are built from the size, name, bold and italic loaded from the file,
        ' and the Font objects take them. SaveDataToXml writes these, while the preview uses the
        ' separate size, bold, name and italic fields.
        FontDialog1.Font = MakeFont(mT1FontN, mT1FontZ, mT1FontB, mT1FontI)
        FontDialog2.Font = MakeFont(mT2FontN, mT2FontZ, mT2FontB, mT2FontI)
        FontDialog3.Font = MakeFont(mT3FontN, mT3FontZ, mT3FontB, mT3FontI)
        FontDialog4.Font = MakeFont(mZWFontN, mZWFontZ, mZWFontB, mZWFontI)
        ' The Font fields are taken from the dialogs last. By the time Load sets mblnActive, the
        ' indent calculations in WriteT2, WriteT3, WriteZW and WriteWarn therefore have a Font to
        ' read Size from.
        mT1Font = FontDialog1.Font

        mT2Font = FontDialog2.Font
        mT3Font = FontDialog3.Font
        mZWFont = FontDialog4.Font


    End Sub


    ''' <summary>
    ''' Or-s the bold and italic flags onto Regular, so both True give Bold Or Italic. The Double
    ''' size is narrowed to Single for the Font constructor.
    ''' </summary>
    Private Function MakeFont(ByVal FontN As String, ByVal FontZ As Double, ByVal FontB As Boolean, ByVal FontI As Boolean) As Font
        Dim style As FontStyle = FontStyle.Regular
        If FontB Then style = style Or FontStyle.Bold
        If FontI Then style = style Or FontStyle.Italic
        Return New Font(FontN, CSng(FontZ), style)
    End Function

    Private Sub FontDialog3_Apply(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontDialog3.Apply

    End Sub

    ''' <summary>
    ''' Closes without writing BKSet.xml, so changes made here only affect the preview.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the current settings to BKSet.xml before closing.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        SaveDataToXml()
        Me.Close()
    End Sub
    Dim dt As DataTable
    ''' <summary>
    ''' This flag is checked at the top of WriteText. It is False from construction until the end of
    ''' Load.
    ''' </summary>
    Dim mblnActive As Boolean = False
    ''' <summary>
    ''' Writes a one-row table named BK with five string columns to BKSet.xml in the startup folder,
    ''' replacing any earlier file; LoadBookOutSet builds the same schema to read it back. Each of
    ''' the first four cells is "R,G,B;size,bold,name,italic;indent", for example
    ''' "0,0,0;14.25,True,宋体,False;0". The fifth cell holds the two warning colours as
    ''' "R,G,B;R,G,B".
    ''' </summary>
    Private Sub SaveDataToXml()
        Dim intI As Integer = 0
        setFont()
        dt = New DataTable("BK")
        dt.Columns.Add("标题1", System.Type.GetType("System.String"))
        dt.Columns.Add("标题2", System.Type.GetType("System.String"))
        dt.Columns.Add("标题3", System.Type.GetType("System.String"))
        dt.Columns.Add("正文", System.Type.GetType("System.String"))
        dt.Columns.Add("其他", System.Type.GetType("System.String"))

        ' The array has five Object slots, 0 to 4, one per column in the order the columns were
        ' added.
        Dim myItemArray(4)
        myItemArray(0) = GetColorStr(mT1Color) & ";" & GetFontStr(mT1Font) & ";" & Title1Indent

        myItemArray(1) = GetColorStr(mT2Color) & ";" & GetFontStr(mT2Font) & ";" & Title2Indent
        myItemArray(2) = GetColorStr(mT3Color) & ";" & GetFontStr(mT3Font) & ";" & Title3Indent

        myItemArray(3) = GetColorStr(mZWColor) & ";" & GetFontStr(mZWFont) & ";" & BodyIndent
        myItemArray(4) = GetColorStr(mW1Color) & ";" & GetColorStr(mW2Color)

        dt.Rows.Add(myItemArray)

        dt.WriteXml(Application.StartupPath & "\BKSet.xml")

    End Sub

    ''' <summary>
    ''' Keeps only red, green and blue. Alpha is dropped, and the three-value FromArgb on load makes
    ''' the colour opaque. For example, R 0, G 100, B 0 becomes "0,100,0".
    ''' </summary>
    Private Function GetColorStr(ByVal mColor As Color) As String
        GetColorStr = mColor.R & "," & mColor.G & "," & mColor.B
    End Function

    ''' <summary>
    ''' This field order must match the positions LoadBookOutSet reads: size, then bold, name and
    ''' italic. The Booleans are written as True or False text, which the load side converts back by
    ''' implicit conversion.
    ''' </summary>
    Private Function GetFontStr(ByVal mFont As Font) As String
        GetFontStr = mFont.Size & "," & mFont.Bold & "," & mFont.Name & "," & mFont.Italic
    End Function


    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        SetControl()
    End Sub

    ''' <summary>
    ''' Shows only the panel that matches the combo selection and moves it onto GroupControl1's
    ''' position, so all five panels share one spot. An index outside 0 to 4, such as -1 when
    ''' nothing is selected, leaves every panel hidden.
    ''' </summary>
    Private Sub SetControl()
        GroupControl1.Visible = False
        GroupControl2.Visible = False
        GroupControl3.Visible = False
        GroupControl4.Visible = False
        GroupControl5.Visible = False


        Select Case ComboBoxEdit1.SelectedIndex
            Case 0
                GroupControl1.Visible = True
            Case 1
                GroupControl2.Visible = True
                GroupControl2.Left = GroupControl1.Left
                GroupControl2.Top = GroupControl1.Top

            Case 2
                GroupControl3.Visible = True
                GroupControl3.Left = GroupControl1.Left
                GroupControl3.Top = GroupControl1.Top

            Case 3
                GroupControl4.Visible = True
                GroupControl4.Left = GroupControl1.Left
                GroupControl4.Top = GroupControl1.Top

            Case 4
                GroupControl5.Visible = True
                GroupControl5.Left = GroupControl1.Left
                GroupControl5.Top = GroupControl1.Top

        End Select
    End Sub


    ''' <summary>
    ''' Reads the saved row, or uses built-in default strings when the file is absent, then splits
    ''' each string into the fields in the order SaveDataToXml writes them. ReadXml fills a table
    ''' with the same five columns, and the code reads row 0, so the file must hold at least one
    ''' row.
    ''' </summary>
    Private Sub LoadBookOutSet()
        Dim dt As DataTable
        Dim s1 As String, s2 As String, s3 As String, s4 As String, s5 As String
        If System.IO.File.Exists(Application.StartupPath & "\BKSet.xml") = True Then
            If System.IO.File.Exists(Application.StartupPath & "\BKSet.xml") = True Then
                dt = New DataTable("BK")
                dt.Columns.Add("标题1", System.Type.GetType("System.String"))
                dt.Columns.Add("标题2", System.Type.GetType("System.String"))
                dt.Columns.Add("标题3", System.Type.GetType("System.String"))
                dt.Columns.Add("正文", System.Type.GetType("System.String"))
                dt.Columns.Add("其他", System.Type.GetType("System.String"))
            End If

            dt.ReadXml(Application.StartupPath & "\BKSet.xml")
            '标题1
            s1 = dt.Rows(0)(0)
            '标题2
            s2 = dt.Rows(0)(1)
            '标题3
            s3 = dt.Rows(0)(2)
            '正文
            s4 = dt.Rows(0)(3)
            '其他
            s5 = dt.Rows(0)(4)

        Else
            s1 = "0,0,0;21.75,True,宋体,False;0"
            s2 = "0,0,0;14.25,True,宋体,False;0"
            s3 = "0,0,0;14.25,True,宋体,False;0"
            s4 = "0,0,0;12,False,宋体,False;0"
            s5 = "0,100,0;255,0,0"
        End If

        '标题1
        mT1Color = System.Drawing.Color.FromArgb(GetSubStr(GetSubStr(s1, 1, ";"), 1, ","), _
                                                 GetSubStr(GetSubStr(s1, 1, ";"), 2, ","), _
                                                 GetSubStr(GetSubStr(s1, 1, ";"), 3, ","))
        '标题2
        mT2Color = System.Drawing.Color.FromArgb(GetSubStr(GetSubStr(s2, 1, ";"), 1, ","), _
                                              GetSubStr(GetSubStr(s2, 1, ";"), 2, ","), _
                                              GetSubStr(GetSubStr(s2, 1, ";"), 3, ","))
        '标题3
        mT3Color = System.Drawing.Color.FromArgb(GetSubStr(GetSubStr(s3, 1, ";"), 1, ","), _
                                             GetSubStr(GetSubStr(s3, 1, ";"), 2, ","), _
                                             GetSubStr(GetSubStr(s3, 1, ";"), 3, ","))
        '正文
        mZWColor = System.Drawing.Color.FromArgb(GetSubStr(GetSubStr(s4, 1, ";"), 1, ","), _
                                           GetSubStr(GetSubStr(s4, 1, ";"), 2, ","), _
                                           GetSubStr(GetSubStr(s4, 1, ";"), 3, ","))


        '写字号
        mT1FontZ = GetSubStr(GetSubStr(s1, 2, ";"), 1, ",")
        ' The second ';' part of each string is the font group; its first ',' item is the size,
        ' converted from text to Double, for example 14.25 in the heading-2 default.
        mT2FontZ = GetSubStr(GetSubStr(s2, 2, ";"), 1, ",")
        mT3FontZ = GetSubStr(GetSubStr(s3, 2, ";"), 1, ",")
        mZWFontZ = GetSubStr(GetSubStr(s4, 2, ";"), 1, ",")

        '写是否粗体
        mT1FontB = GetSubStr(GetSubStr(s1, 2, ";"), 2, ",")
        ' Bold and italic arrive as the text True or False and become Booleans through implicit
        ' conversion.
        mT2FontB = GetSubStr(GetSubStr(s2, 2, ";"), 2, ",")

        mT3FontB = GetSubStr(GetSubStr(s3, 2, ";"), 2, ",")
        mZWFontB = GetSubStr(GetSubStr(s4, 2, ";"), 2, ",")

        '字体
        mT1FontN = GetSubStr(GetSubStr(s1, 2, ";"), 3, ",")
        mT2FontN = GetSubStr(GetSubStr(s2, 2, ";"), 3, ",")
        mT3FontN = GetSubStr(GetSubStr(s3, 2, ";"), 3, ",")
        mZWFontN = GetSubStr(GetSubStr(s4, 2, ";"), 3, ",")

        mT1FontI = GetSubStr(GetSubStr(s1, 2, ";"), 4, ",")

        mT2FontI = GetSubStr(GetSubStr(s2, 2, ";"), 4, ",")

        mT3FontI = GetSubStr(GetSubStr(s3, 2, ";"), 4, ",")
        mZWFontI = GetSubStr(GetSubStr(s4, 2, ";"), 4, ",")

        '缩进空格数
        Title1Indent = GetSubStr(s1, 3, ";")

        ' The third ';' part is the indent count in characters, as written after the font group on
        ' save.
        Title2Indent = GetSubStr(s2, 3, ";")
        Title3Indent = GetSubStr(s3, 3, ";")

        BodyIndent = GetSubStr(s4, 3, ";")


        ' The 其他 string holds two colours separated by ';'. s6 takes the first one for mW1Color
        ' and is then reused for the second.
        Dim s6 As String = GetSubStr(s5, 1, ";")

        mW1Color = System.Drawing.Color.FromArgb(GetSubStr(s6, 1, ","), _
                                                 GetSubStr(s6, 2, ","), _
                                                 GetSubStr(s6, 3, ","))
        s6 = GetSubStr(s5, 2, ";")

        mW2Color = System.Drawing.Color.FromArgb(GetSubStr(s6, 1, ","), _
                                           GetSubStr(s6, 2, ","), _
                                           GetSubStr(s6, 3, ","))


    End Sub

    ''' <summary>
    ''' Builds each font button's caption from the size, 号, the name, two spaces and a style word.
    ''' For example, a bold 14.25 宋体 font gives "14.25号宋体  粗体". The both-flags check runs last so it
    ''' overrides the single-style words; with neither flag set the style word is empty.
    ''' </summary>
    Private Sub SetFontText()
        Dim StrT As String
        StrT = ""
        If mT1FontB = True Then StrT = "粗体"
        If mT1FontI = True Then StrT = "斜体"

        If mT1FontB = True And mT1FontI = True Then StrT = "粗斜体"
        ButtonEdit1.Text = mT1FontZ & "号" & mT1FontN & "  " & StrT

        StrT = ""
        If mT2FontB = True Then StrT = "粗体"
        If mT2FontI = True Then StrT = "斜体"
        If mT2FontB = True And mT2FontI = True Then StrT = "粗斜体"

        ButtonEdit2.Text = mT2FontZ & "号" & mT2FontN & "  " & StrT
        StrT = ""
        If mT3FontB = True Then StrT = "粗体"
        If mT3FontI = True Then StrT = "斜体"

        If mT3FontB = True And mT3FontI = True Then StrT = "粗斜体"
        ButtonEdit3.Text = mT3FontZ & "号" & mT3FontN & "  " & StrT
        StrT = ""
        If mZWFontB = True Then StrT = "粗体"
        If mZWFontI = True Then StrT = "斜体"

        If mZWFontI = True And mZWFontB = True Then StrT = "粗斜体"
        ButtonEdit4.Text = mZWFontZ & "号" & mZWFontN & "  " & StrT

    End Sub


End Class
