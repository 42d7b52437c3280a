' Lets the user set the color, font and indentation of three heading levels and the body text of a
' calculation report, plus two verdict colors for pass and fail, and shows a live preview in
' frmBookOut. On load, LoadBookOutSet fills the fields from BKSet.xml in the startup folder or
' from built-in defaults, and InitFont copies them into the editors and font dialogs. Only after
' that is mblnActive set, so WriteText can draw the preview. Each editor handler updates its field
' and calls WriteText, which clears the preview and rewrites a fixed sample through WriteT1,
' WriteT2, WriteT3, WriteZW and WriteWarn. Each writer applies its style with setFont, inserts one
' paragraph with WriteS and then resets to the default style, so the next writer starts clean. The
' OK button writes the fields back as one row of semicolon-separated strings in the layout that
' LoadBookOutSet parses.
Partial Public Class frmBKSet
    Inherits DevExpress.XtraEditors.XtraForm
    '我初始样式设定的时候为标题1为宋体21.75号，标题2为宋体14.25号，标题3为宋体14.25号。
    Private mT1Color As Color    '标题1 文本颜色
    Private mT1FontZ As Double     '标题1 大小
    Private mT1Font As Font        '标题1 字体
    Private mT1FontB As Boolean                 '标题1 粗体
    Private mT1FontI As Boolean                 '标题1 斜体
    Private mT1FontN As String                 '字体名称

    Private mT2Color As Color   '标题2 文本颜色
    Private mT2FontZ As Double    '标题2 大小
    Private mT2Font As Font       '标题2 字体
    Private mT2FontB As Boolean     '标题2 粗体
    Private mT2FontI As Boolean      '标题2 斜体
    Private mT2FontN As String                 '字体名称

    Private mT3Color As Color    '标题3 文本颜色
    Private mT3FontZ As Double     '标题3 大小
    Private mT3Font As Font         '标题3 字体
    Private mT3FontB As Boolean      '标题3 粗体
    Private mT3FontI As Boolean     '标题3 斜体
    Private mT3FontN As String                 '字体名称

    Private mZWColor As Color   '正文 文本颜色
    Private mZWFontZ As Double    '正文 大小
    Private mZWFont As Font      '正文 字体
    Private mZWFontB As Boolean   '正文 粗体
    Private mZWFontI As Boolean   '正文 斜体
    Private mZWFontN As String                 '字体名称
    Private mW1Color As Color    '正文 满足要求
    Private mW2Color As Color     '正文 不满足要求
    ''' <summary>
    ''' Indent of each level, counted in characters; the writers turn it into twips by multiplying
    ''' by that level's point size and by 20. WriteT1 does not apply mT1L, and no editor changes it,
    ''' so it is only loaded and saved back.
    ''' </summary>
    Public mT1L, mT2L, mT3L, mZWL As Double              '缩进字符数
    ''' <summary>
    ''' Built by SaveDataToXml; LoadBookOutSet declares its own local table with this name instead.
    ''' </summary>
    Dim dt As DataTable   '数据表
    ''' <summary>
    ''' Guards WriteText so editor events raised while fields are still loading do not draw a
    ''' preview.
    ''' </summary>
    Dim mblnActive As Boolean = False   '窗体激活状态
    ''' <summary>
    ''' 清空窗体，初始化窗体。使其能写东西了
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InitFormat()
        ' WriteText calls this on every redraw, so the sample is rebuilt rather than appended to
        ' the earlier preview.
        frmBookOut.Text = ""    '清空
        setFont(True, Color.Black)
        frmBookOut.Selection.ParagraphFormat.LineSpacing = 150 '行间距
        setFont(True, Color.Black)
    End Sub

    ''' <summary>
    ''' 往文本上写字
    ''' </summary>
    ''' <param name="strT">字符串</param>
    ''' <remarks></remarks>
    Public Sub WriteS(ByVal strT As String, Optional ByVal LineTrue As Boolean = False)
        ' With LineTrue the text ends in CR LF, which closes the paragraph, so the next writer's
        ' format and indent begin a new one.
        If LineTrue = True Then
            strT = strT + vbCrLf
        End If
        ' Assigning Selection.Text inserts at the caret, using whatever format setFont last put on
        ' the selection.
        frmBookOut.Selection.Text = strT
    End Sub

    ''' <summary>
    ''' 设置文本格式
    ''' </summary>
    ''' <param name="blnDefault">布尔，true为默认值</param>
    ''' <remarks></remarks>
    Public Sub setFont(ByVal blnDefault As Boolean, ByVal CurColor As Color, Optional ByVal FZ As Integer = -1, Optional ByVal FontB As Boolean = False, Optional ByVal AlignMentX As Int16 = 0, Optional ByVal FontItalicX As Int16 = 0, Optional ByVal FontName As String = "宋体")
        ' Sizes arrive in points and are converted to twips (1/20 point). A Double such as 21.75
        ' passed in is first rounded to the Integer 22, giving 440. The default -1 becomes -20,
        ' which the check below treats as "no size given".
        FZ = FZ * 20
        ' The default branch restores black, 12, not bold, left-aligned and upright; it does not
        ' touch the font name. Every writer calls it after its paragraph, so styles from the other
        ' branch do not carry over.
        If blnDefault Then
            With frmBookOut.Selection
                .ForeColor = Color.Black
                .FontSize = 12
                .Bold = False
                .ParagraphFormat.Alignment = HorizontalAlignment.Left
                .Italic = False
            End With
        Else
            frmBookOut.Selection.FontName = FontName
            frmBookOut.Selection.ForeColor = CurColor
            If FZ <> -20 Then
                frmBookOut.Selection.FontSize = FZ
            End If
            ' Bold is only switched on here, never off; clearing it relies on the default branch
            ' run after the previous paragraph.
            If FontB Then
                frmBookOut.Selection.Bold = True
            End If
            frmBookOut.Selection.ParagraphFormat.Alignment = AlignMentX
            ' Callers pass Boolean italic flags into this Int16 parameter. True converts to -1 and
            ' False to 0, so any nonzero value means italic.
            If FontItalicX = 0 Then
                frmBookOut.Selection.Italic = False
            Else
                frmBookOut.Selection.Italic = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Write Header
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub WriteHeader(ByVal strT As String)
        '设置页眉.
        With frmBookOut
            ' A header is added to the first section before it is fetched, so GetItem has one to
            ' write into.
            .Sections.Item(1).HeadersAndFooters.Add(TXTextControl.HeaderFooterType.Header)
            Dim frmHeader As TXTextControl.HeaderFooter = .Sections.Item(1).HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Header)
            frmHeader.Selection.Text = strT
        End With
    End Sub

    Private Sub frmBKSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitFormat()
        InitFont()
        SetControl()
        ' Set only after InitFont has filled every field and control; the WriteText calls fired by
        ' those control changes return early until this point, and the call below draws the first
        ' preview.
        mblnActive = True
        WriteText()
    End Sub

    Private Sub ButtonEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit1.EditValueChanged
    End Sub

    ''' <summary>
    ''' Rebuilds the whole preview on each call. SetFontText refreshes the font captions and
    ''' InitFormat empties the control. Then a fixed sample of each style, including one passing and
    ''' one failing verdict, is written in document order.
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

    Private Sub ColorEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColorEdit1.EditValueChanged
        mT1Color = ColorEdit1.Color
        WriteText()
    End Sub

    ''' <summary>
    ''' Text that is not a number leaves the previous indent unchanged, but the preview is still
    ''' redrawn.
    ''' </summary>
    Private Sub TextEdit2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged
        Dim dblIndent As Double
        If Double.TryParse(TextEdit2.Text, dblIndent) Then mT2L = dblIndent
        WriteText()
    End Sub

    Private Sub ColorEdit2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColorEdit2.EditValueChanged
        mT2Color = ColorEdit2.Color
        WriteText()
    End Sub

    Private Sub ColorEdit3_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColorEdit3.EditValueChanged
        mT3Color = ColorEdit3.Color
        WriteText()
    End Sub

    Private Sub ColorEdit4_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColorEdit4.EditValueChanged
        mZWColor = ColorEdit4.Color
        WriteText()
    End Sub

    Private Sub CE1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CE1.EditValueChanged
        mW1Color = CE1.Color
        WriteText()

    End Sub

    Private Sub CE2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CE2.EditValueChanged
        mW2Color = CE2.Color
        WriteText()

    End Sub

    ''' <summary>
    ''' This parameterless overload is used before saving. It copies colors from the editors and
    ''' fonts from the dialogs into the fields that SaveDataToXml serializes, then redraws the
    ''' preview.
    ''' </summary>
    Private Sub setFont()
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

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' The ShowDialog result is not checked; the dialog's Font is read either way and split
        ' into the separate size, style and name fields that the writers use.
        FontDialog1.ShowDialog()
        mT1Font = FontDialog1.Font
        mT1FontI = mT1Font.Italic
        mT1FontB = mT1Font.Bold
        mT1FontN = mT1Font.Name
        mT1FontZ = FontDialog1.Font.Size
        WriteText()
    End Sub

    Private Sub ButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        FontDialog2.ShowDialog()
        mT2Font = FontDialog2.Font
        mT2FontI = mT2Font.Italic
        mT2FontB = mT2Font.Bold
        mT2FontN = mT2Font.Name
        mT2FontZ = FontDialog2.Font.Size
        WriteText()
    End Sub

    Private Sub ButtonEdit3_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        FontDialog3.ShowDialog()
        mT3Font = FontDialog3.Font
        mT3FontI = mT3Font.Italic
        mT3FontB = mT3Font.Bold
        mT3FontN = mT3Font.Name
        mT3FontZ = FontDialog3.Font.Size
        WriteText()
    End Sub

    Private Sub ButtonEdit4_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit4.ButtonClick
        FontDialog4.ShowDialog()
        mZWFont = FontDialog4.Font
        mZWFontI = mZWFont.Italic
        mZWFontB = mZWFont.Bold
        mZWFontN = mZWFont.Name
        mZWFontZ = FontDialog4.Font.Size
        WriteText()
    End Sub

    Private Sub TextEdit3_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.EditValueChanged
        Dim dblIndent As Double
        If Double.TryParse(TextEdit3.Text, dblIndent) Then mT3L = dblIndent
        WriteText()
    End Sub

    Private Sub TextEdit4_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.EditValueChanged
        Dim dblIndent As Double
        If Double.TryParse(TextEdit4.Text, dblIndent) Then mZWL = dblIndent
        WriteText()
    End Sub

    ''' <summary>
    ''' Heading 1 passes alignment 3 where the other writers pass 0. It keeps the current left
    ''' indent instead of applying mT1L.
    ''' </summary>
    Public Sub WriteT1(ByVal strT As String)
        setFont(False, mT1Color, mT1FontZ, mT1FontB, 3, mT1FontI, mT1FontN)
        WriteS(strT, True)
        setFont(True, Color.Black)
    End Sub

    Public Sub WriteT2(ByVal strT As String)
        setFont(False, mT2Color, mT2FontZ, mT2FontB, 0, mT2FontI, mT2FontN)
        Dim lef As Double
        lef = frmBookOut.Selection.ParagraphFormat.LeftIndent
        ' Indent in twips = characters × point size × 20; for example, 2 characters at 14.25
        ' points give 570. The old indent is saved first and restored after the paragraph, so
        ' later text is not indented. mT2Font.Size matches mT2FontZ, because InitFont and
        ' ButtonEdit2_ButtonClick set both from one font.
        frmBookOut.Selection.ParagraphFormat.LeftIndent = mT2L * mT2Font.Size * 20
        WriteS(strT, True)
        frmBookOut.Selection.ParagraphFormat.LeftIndent = lef
        setFont(True, Color.Black)
    End Sub

    Public Sub WriteT3(ByVal strT As String)
        setFont(False, mT3Color, mT3FontZ, mT3FontB, 0, mT3FontI, mT3FontN)
        Dim lef As Double
        lef = frmBookOut.Selection.ParagraphFormat.LeftIndent
        ' Same indent rule as WriteT2, using the heading 3 count and font size.
        frmBookOut.Selection.ParagraphFormat.LeftIndent = mT3L * mT3Font.Size * 20
        WriteS(strT, True)
        frmBookOut.Selection.ParagraphFormat.LeftIndent = lef
        setFont(True, Color.Black)
    End Sub

    Public Sub WriteZW(ByVal strT As String)
        setFont(False, mZWColor, mZWFontZ, mZWFontB, 0, mZWFontI, mZWFontN)
        Dim lef As Double
        lef = frmBookOut.Selection.ParagraphFormat.LeftIndent
        frmBookOut.Selection.ParagraphFormat.LeftIndent = mZWL * mZWFont.Size * 20
        WriteS(strT, True)
        frmBookOut.Selection.ParagraphFormat.LeftIndent = lef
        setFont(True, Color.Black)
    End Sub

    ''' <summary>
    ''' Writes a verdict line in the body size and body bold setting; blnPass picks mW1Color for
    ''' pass or mW2Color for fail. Italic is forced off and no font name is passed, so setFont's
    ''' default name is used rather than mZWFontN.
    ''' </summary>
    Public Sub WriteWarn(ByVal strT As String, Optional ByVal blnPass As Boolean = True)
        If blnPass Then
            setFont(False, mW1Color, mZWFontZ, mZWFont.Bold, 0, 0)
        Else
            setFont(False, mW2Color, mZWFontZ, mZWFont.Bold, 0, 0)
        End If
        Dim lef As Double
        lef = frmBookOut.Selection.ParagraphFormat.LeftIndent
        frmBookOut.Selection.ParagraphFormat.LeftIndent = mZWL * mZWFont.Size * 20
        WriteS(strT, True)
        frmBookOut.Selection.ParagraphFormat.LeftIndent = lef
        setFont(True, Color.Black)
    End Sub

    ''' <summary>
    ''' Order matters. LoadBookOutSet must fill the fields before they are pushed into the editors
    ''' and dialogs. The Font fields are then taken back from the dialogs, so the writers and
    ''' SaveDataToXml have real Font objects to read sizes and styles from.
    ''' </summary>
    Private Sub InitFont()
        LoadBookOutSet()
        ' Setting these controls raises their EditValueChanged handlers, which update fields and
        ' call WriteText. mblnActive is still False here, so no preview is drawn yet.
        TextEdit2.Text = mT2L
        TextEdit3.Text = mT3L
        TextEdit4.Text = mZWL
        ColorEdit1.Color = mT1Color
        ColorEdit2.Color = mT2Color
        ColorEdit3.Color = mT3Color
        ColorEdit4.Color = mZWColor
        CE1.Color = mW1Color
        CE2.Color = mW2Color
        FontDialog1.Font = MakeFont(mT1FontN, mT1FontZ, mT1FontB, mT1FontI)
        FontDialog2.Font = MakeFont(mT2FontN, mT2FontZ, mT2FontB, mT2FontI)
        FontDialog3.Font = MakeFont(mT3FontN, mT3FontZ, mT3FontB, mT3FontI)
        FontDialog4.Font = MakeFont(mZWFontN, mZWFontZ, mZWFontB, mZWFontI)
        mT1Font = FontDialog1.Font
        mT2Font = FontDialog2.Font
        mT3Font = FontDialog3.Font
        mZWFont = FontDialog4.Font
    End Sub

    ''' <summary>
    ''' Combines the flags into one FontStyle; for example, bold plus italic yields Bold Or Italic.
    ''' The size is narrowed to Single for the Font constructor.
    ''' </summary>
    Private Function MakeFont(ByVal FontN As String, ByVal FontZ As Double, ByVal FontB As Boolean, ByVal FontI As Boolean) As Font
        Dim style As FontStyle = FontStyle.Regular
        If FontB Then style = style Or FontStyle.Bold
        If FontI Then style = style Or FontStyle.Italic
        Return New Font(FontN, CSng(FontZ), style)
    End Function

    Private Sub FontDialog3_Apply(ByVal sender As Object, ByVal e As System.EventArgs) Handles FontDialog3.Apply

    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves and then closes; SimpleButton2 closes without saving, so editor changes made there are
    ''' discarded.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        SaveDataToXml()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes one row with one column per style. The first four cells have the layout
    ''' R,G,B;size,bold,name,italic;indent, for example 0,0,0;21.75,True,宋体,False;0. The fifth holds
    ''' the pass and fail colors as R,G,B;R,G,B.
    ''' </summary>
    Private Sub SaveDataToXml()
        Dim RowS As Integer
        RowS = 0
        ' Refreshes the fields from the controls, so the saved values match what the editors show.
        setFont()
        dt = New DataTable("BK")
        dt.Columns.Add("标题1", System.Type.GetType("System.String"))
        dt.Columns.Add("标题2", System.Type.GetType("System.String"))
        dt.Columns.Add("标题3", System.Type.GetType("System.String"))
        dt.Columns.Add("正文", System.Type.GetType("System.String"))
        dt.Columns.Add("其他", System.Type.GetType("System.String"))
        Dim strS(4) As Object
        strS(0) = GetColorStr(mT1Color) & ";" & GetFontStr(mT1Font) & ";" & mT1L
        strS(1) = GetColorStr(mT2Color) & ";" & GetFontStr(mT2Font) & ";" & mT2L
        strS(2) = GetColorStr(mT3Color) & ";" & GetFontStr(mT3Font) & ";" & mT3L
        strS(3) = GetColorStr(mZWColor) & ";" & GetFontStr(mZWFont) & ";" & mZWL
        strS(4) = GetColorStr(mW1Color) + ";" + GetColorStr(mW2Color)
        dt.Rows.Add(strS)
        dt.WriteXml(Application.StartupPath + "\BKSet.xml")
    End Sub


    ''' <summary>
    ''' Only red, green and blue are stored; alpha is dropped, and Color.FromArgb on load returns
    ''' opaque colors.
    ''' </summary>
    Private Function GetColorStr(ByVal mColor As Color) As String
        Return mColor.R & "," & mColor.G & "," & mColor.B
    End Function

    ''' <summary>
    ''' Bold and italic are written as True or False, which LoadBookOutSet converts back to
    ''' Booleans; the size is the Font's point size.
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
    ''' 设置控件
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetControl()
        ' All five panels are hidden first, so exactly one is visible for indexes 0 to 4. Any
        ' other index, such as -1 with no selection, leaves all of them hidden. Panels 2 to 5 are
        ' moved onto GroupControl1's position, so they share one place on the form.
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
    ''' 加载计算书设置
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadBookOutSet()

        ' This local table hides the form's dt field. Its five string columns are declared before
        ' ReadXml, so the row loads into the same columns SaveDataToXml writes.
        Dim dt As DataTable = Nothing
        Dim strT1, strT2, strT3, strZW, strQT As String
        Dim strP As String
        strP = ""
        ' Without BKSet.xml, the defaults below use the same layout: black 宋体 headings at 21.75
        ' and 14.25 points, 12-point body, no indent, pass color (0,100,0) and fail color
        ' (255,0,0).
        If IO.File.Exists(Application.StartupPath + "\BKSet.xml") Then
            If IO.File.Exists(Application.StartupPath + "\BKSet.xml") Then
                dt = New DataTable("BK")
                dt.Columns.Add("标题1", System.Type.GetType("System.String"))
                dt.Columns.Add("标题2", System.Type.GetType("System.String"))
                dt.Columns.Add("标题3", System.Type.GetType("System.String"))
                dt.Columns.Add("正文", System.Type.GetType("System.String"))
                dt.Columns.Add("其他", System.Type.GetType("System.String"))
            End If
            ' Only the first row of the file is used.
            dt.ReadXml(Application.StartupPath + "\BKSet.xml")
            '有设置文件的时候
            strT1 = dt.Rows(0)(0)
            strT2 = dt.Rows(0)(1)
            strT3 = dt.Rows(0)(2)
            strZW = dt.Rows(0)(3)
            strQT = dt.Rows(0)(4)
        Else
            '没有设置文件的时候
            strT1 = "0,0,0;21.75,True,宋体,False;0"
            strT2 = "0,0,0;14.25,True,宋体,False;0"
            strT3 = "0,0,0;14.25,True,宋体,False;0"
            strZW = "0,0,0;12,False,宋体,False;0"
            strQT = "0,100,0;255,0,0"
        End If
        ' Each style string is split twice. The first semicolon field gives R,G,B and the second
        ' gives size,bold,name,italic. The pieces are converted implicitly to the target's
        ' Integer, Double or Boolean type. For example, 14.25,True,宋体,False gives size 14.25, bold
        ' True, name 宋体 and italic False.
        mT1Color = Color.FromArgb(GetSubStr(GetSubStr(strT1, 1, ";"), 1, ","), GetSubStr(GetSubStr(strT1, 1, ";"), 2, ","), GetSubStr(GetSubStr(strT1, 1, ";"), 3, ","))
        mT2Color = Color.FromArgb(GetSubStr(GetSubStr(strT2, 1, ";"), 1, ","), GetSubStr(GetSubStr(strT2, 1, ";"), 2, ","), GetSubStr(GetSubStr(strT2, 1, ";"), 3, ","))
        mT3Color = Color.FromArgb(GetSubStr(GetSubStr(strT3, 1, ";"), 1, ","), GetSubStr(GetSubStr(strT3, 1, ";"), 2, ","), GetSubStr(GetSubStr(strT3, 1, ";"), 3, ","))
        mZWColor = Color.FromArgb(GetSubStr(GetSubStr(strZW, 1, ";"), 1, ","), GetSubStr(GetSubStr(strZW, 1, ";"), 2, ","), GetSubStr(GetSubStr(strZW, 1, ";"), 3, ","))
        mT1FontZ = GetSubStr(GetSubStr(strT1, 2, ";"), 1, ",")
        mT2FontZ = GetSubStr(GetSubStr(strT2, 2, ";"), 1, ",")
        mT3FontZ = GetSubStr(GetSubStr(strT3, 2, ";"), 1, ",")
        mZWFontZ = GetSubStr(GetSubStr(strZW, 2, ";"), 1, ",")
        mT1FontB = GetSubStr(GetSubStr(strT1, 2, ";"), 2, ",")
        mT2FontB = GetSubStr(GetSubStr(strT2, 2, ";"), 2, ",")
        mT3FontB = GetSubStr(GetSubStr(strT3, 2, ";"), 2, ",")
        mZWFontB = GetSubStr(GetSubStr(strZW, 2, ";"), 2, ",")
        mT1FontN = GetSubStr(GetSubStr(strT1, 2, ";"), 3, ",")
        mT2FontN = GetSubStr(GetSubStr(strT2, 2, ";"), 3, ",")
        mT3FontN = GetSubStr(GetSubStr(strT3, 2, ";"), 3, ",")
        mZWFontN = GetSubStr(GetSubStr(strZW, 2, ";"), 3, ",")
        mT1FontI = GetSubStr(GetSubStr(strT1, 2, ";"), 4, ",")
        mT2FontI = GetSubStr(GetSubStr(strT2, 2, ";"), 4, ",")
        mT3FontI = GetSubStr(GetSubStr(strT3, 2, ";"), 4, ",")
        mZWFontI = GetSubStr(GetSubStr(strZW, 2, ";"), 4, ",")

        ' The third semicolon field is the indent, in characters.
        mT1L = GetSubStr(strT1, 3, ";")
        mT2L = GetSubStr(strT2, 3, ";")
        mT3L = GetSubStr(strT3, 3, ";")
        mZWL = GetSubStr(strZW, 3, ";")
        ' The 其他 column holds the pass color before the semicolon and the fail color after it.
        strP = GetSubStr(strQT, 1, ";")
        mW1Color = Color.FromArgb(GetSubStr(strP, 1, ","), GetSubStr(strP, 2, ","), GetSubStr(strP, 3, ","))
        strP = GetSubStr(strQT, 2, ";")
        mW2Color = Color.FromArgb(GetSubStr(strP, 1, ","), GetSubStr(strP, 2, ","), GetSubStr(strP, 3, ","))
    End Sub

    ''' <summary>
    ''' 设置参数文本
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetFontText()
        ' Builds each button caption from size, 号, name and a style word. The bold-and-italic
        ' check runs last, so it overrides the single-style words. For example, 14.25 points, 宋体,
        ' bold only gives 14.25号宋体  粗体.
        Dim strT As String = ""

        If mT1FontB Then strT = "粗体"
        If mT1FontI Then strT = "斜体"
        If mT1FontB And mT1FontI Then strT = "粗斜体"
        ButtonEdit1.Text = mT1FontZ & "号" & mT1FontN + "  " + strT

        strT = ""
        If mT2FontB Then strT = "粗体"
        If mT2FontI Then strT = "斜体"
        If mT2FontB And mT2FontI Then strT = "粗斜体"
        ButtonEdit2.Text = mT2FontZ & "号" & mT2FontN + "  " + strT

        strT = ""
        If mT3FontB Then strT = "粗体"
        If mT3FontI Then strT = "斜体"
        If mT3FontB And mT3FontI Then strT = "粗斜体"
        ButtonEdit3.Text = mT3FontZ & "号" & mT3FontN + "  " + strT

        strT = ""
        If mZWFontB Then strT = "粗体"
        If mZWFontI Then strT = "斜体"
        If mZWFontI And mZWFontB Then strT = "粗斜体"
        ButtonEdit4.Text = mZWFontZ & "号" & mZWFontN + "  " + strT
    End Sub


End Class
