''' <summary>
''' Builds a report document by driving a Word instance through late-bound COM automation. The
''' constructor starts Word, and initDoc must run next: it opens or creates a time-stamped .docx and
''' caches the document and its Selection. The typing, font, style, table and picture methods all
''' write at that shared cursor, so call order decides where text lands and which formatting it
''' gets. SaveDoc appends every file listed in gstrSelected under a heading. It then either saves a
''' copy as AppWord.rtf and closes the document, or, when gblnWordBookOut is set, puts a contents
''' page and a cover page at the front. Nearly every method runs under On Error Resume Next, so a
''' failed COM call is skipped silently and the method carries on.
''' </summary>
Public Class clsWordApp
    Public WordApp As Object
    Private wordDoc As Object
    Private wordArange As Object
    Private wordSelection As Object

    ''' <summary>
    ''' Dir returns an empty string for a missing path, so only an existing file is inserted whole
    ''' at the cursor.
    ''' </summary>
    Public Sub InsertDocFile(ByRef strFileName As String)
        On Error Resume Next
        If Dir(strFileName, vbNormal) <> "" Then
            wordSelection.InsertFile(strFileName, "", False, False, False)
        End If
    End Sub
    ''' <summary>
    ''' Looks only in the "bmp" folder under the application directory; any exception is caught and
    ''' ignored.
    ''' </summary>
    Public Sub InsertTemplateFile(ByRef strFileName As String)
        Try
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\bmp\" & strFileName) Then
                wordSelection.InsertFile(My.Application.Info.DirectoryPath & "\bmp\" & strFileName, "", False, False, False)
            End If
            Exit Sub
        Catch ex As Exception
        Finally
        End Try
    End Sub
    Public Sub InsertTemplateFile_DataBase(ByRef strFileName As String)
    End Sub
    ''' <summary>
    ''' Unit 6 is Word's whole-story unit, so after adding the table the cursor jumps to the end of
    ''' the document and later text follows the table rather than filling it.
    ''' </summary>
    Public Sub InsertTable(ByRef Rows As Short, ByRef Cols As Short)
        On Error Resume Next
        wordDoc.Tables.Add(wordSelection.Range, Rows, Cols, 1, 0)
        wordSelection.EndKey(Unit:=6)
    End Sub
    ''' <summary>
    ''' TableIndex is the table's 1-based position in the document's Tables collection. Selecting
    ''' the cell gives the typing a target; the cursor then goes back to the document end, so each
    ''' call is independent of the one before.
    ''' </summary>
    Public Sub WritCellText(ByVal TableIndex As Short, ByVal row As Short, ByVal col As Short, ByVal text As String)
        On Error Resume Next
        wordDoc.Tables(TableIndex).Cell(row, col).Select()
        wordSelection.TypeText(text)
        wordSelection.EndKey(6)
    End Sub
    ''' <summary>
    ''' With blnT True the picture keeps its native size. Otherwise it is resized to width and
    ''' height, and a height of -1 keeps the aspect ratio: a picture 200 wide and 100 high with
    ''' width 300 gives ImgAsp 0.5 and height 150. Because height is ByRef, that computed value is
    ''' written back to the caller's variable.
    ''' </summary>
    Public Sub InsertBmpFile(ByVal strFileName As String, Optional ByRef width As Double = 0, Optional ByRef height As Double = 0, Optional ByRef blnT As Boolean = True, Optional ByRef blnParagraph As Boolean = True)
        On Error Resume Next
        Dim ynsibi As Object
        Dim ImgAsp As Double
        If (Dir(strFileName, vbNormal) = "") Then
            Exit Sub
        End If
        If blnT Then
            wordSelection.InlineShapes.AddPicture(strFileName, False, True)
        Else
            ynsibi = wordSelection.InlineShapes.AddPicture(strFileName, False, True)
            If height = -1 Then
                ImgAsp = ynsibi.height / ynsibi.width
                height = ImgAsp * width
            End If
            ynsibi.width = width
            ynsibi.height = height
        End If
        If blnParagraph Then
            wordSelection.TypeParagraph()
        End If
    End Sub
    ''' <summary>
    ''' Word is made visible only when gblnWordBookOut is set; otherwise it runs hidden in the
    ''' background.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()
        On Error Resume Next
        WordApp = CreateObject("Word.Application")
        If gblnWordBookOut Then
            WordApp.Visible = True
        End If
    End Sub
    Public Sub New()
        Class_Initialize_Renamed()
    End Sub
    ''' <summary>
    ''' Probes the held instance by reading its Name. An empty name, or an error recorded while
    ''' probing, leads to a new Word.Application being created before any document work.
    ''' </summary>
    Private Sub checkWordServer()
        On Error Resume Next
        If WordApp.Name = "" Then
            WordApp = CreateObject("Word.Application")
        ElseIf Err.Number <> 0 Then
            WordApp = Nothing
            WordApp = CreateObject("Word.Application")
        End If
        If gblnWordBookOut Then
            WordApp.Visible = True
        End If
    End Sub
    Public Sub initDoc(Optional ByVal strTitle As String = "")
        On Error Resume Next
        Dim strDate As String
        Dim lngHour, lngMin, lngSec As Integer
        Dim strFileName As String
        Dim strPath As String
        lngHour = Now.Hour
        lngMin = Now.Minute
        lngSec = Now.Second
        ' The next line strips any spaces. The parts are zero-padded to two digits, so title "R"
        ' at 9:05:07 gives "R090507.docx", and 1:15:03 and 11:05:03 give different names.
        strFileName = strTitle & Format(lngHour, "00") & Format(lngMin, "00") & Format(lngSec, "00") & ".docx"
        strFileName = Replace(strFileName, " ", "")
        ' The file goes in app.path, so two calls in the same second with the same title name the
        ' same file.
        strPath = app.path & "\" & strFileName
        checkWordServer()
        strDate = Now.ToLongTimeString
        ' An existing file of that name is reopened and written into; a new one is saved at once
        ' so it exists on disk from the start.
        If (Dir(strPath, vbNormal) <> "") Then
            wordDoc = WordApp.Documents.Open(strPath)
        Else
            wordDoc = WordApp.Documents.Add
            wordDoc.SaveAs(strPath)
        End If
        ' Every insert and format method reads this cached Selection, so none of them has a target
        ' until this line has run.
        wordSelection = WordApp.Selection
        gFangAnFileName = ""
        gFangAnFileName = strPath
    End Sub
    ''' <summary>
    ''' getNumStr counts the comma-separated entries in gstrSelected and GetSubStr picks entry i;
    ''' Left caps each entry at 100 characters before trimming. For "a.rtf,b.rtf" there are two
    ''' passes. Each pass writes a Heading 3 line of "计算书：" plus the file name without ".rtf",
    ''' switches back to body style, and then inserts the file's contents.
    ''' </summary>
    Public Sub SaveDoc(Optional ByVal strTitle As String = "")
        On Error Resume Next
        Dim i As Short
        Dim strFileName As String
        For i = 1 To getNumStr(gstrSelected, ",")
            wordSelection.TypeText(vbCrLf)
            SetTitle3()
            strFileName = Trim(Left(GetSubStr(gstrSelected, i, ","), 100))
            If Dir(strFileName, vbNormal) <> "" Then
                wordSelection.TypeText("计算书：" & Replace(Dir(strFileName, vbNormal), ".rtf", "") & vbCrLf)
            End If
            SetTitle4()
            strFileName = Trim(Left(GetSubStr(gstrSelected, i, ","), 100))
            If Dir(strFileName, vbNormal) <> "" Then
                InsertDocFile(strFileName)
            End If
        Next
        ' When gblnWordBookOut is False, format 6 writes the copy as RTF before the document is
        ' closed.
        If gblnWordBookOut = False Then
            wordDoc.SaveAs(My.Application.Info.DirectoryPath & "\AppWord.rtf", 6)
            wordDoc.Close()
        Else
            ' Both calls insert at the very start of the document, so the cover page, made second,
            ' ends up in front of the contents page.
            CreateDocDir("")
            CreateFace(strTitle)
        End If


    End Sub
    ''' <summary>
    ''' Same loop as SaveDoc, but the document is left open with no save, contents page or cover
    ''' page.
    ''' </summary>
    Public Sub SaveDocForYunNan(Optional ByVal strTitle As String = "")
        On Error Resume Next
        Dim i As Short
        Dim strFileName As String
        For i = 1 To getNumStr(gstrSelected, ",")
            wordSelection.TypeText(vbCrLf)
            SetTitle3()
            strFileName = Trim(Left(GetSubStr(gstrSelected, i, ","), 100))
            If Dir(strFileName, vbNormal) <> "" Then
                wordSelection.TypeText("计算书：" & Replace(Dir(strFileName, vbNormal), ".rtf", "") & vbCrLf)
            End If
            SetTitle4()
            strFileName = Trim(Left(GetSubStr(gstrSelected, i, ","), 100))
            If Dir(strFileName, vbNormal) <> "" Then
                InsertDocFile(strFileName)
            End If
        Next

    End Sub
    Private Sub Class_Terminate_Renamed()
        On Error Resume Next
        ' SaveChanges 0 quits Word without saving open documents.
        WordApp.Quit(0, 1, False)
        wordDoc = Nothing
        WordApp = Nothing
    End Sub
    ''' <summary>
    ''' Resets the font at the cursor for text typed afterwards: Times New Roman for Latin text, 宋体
    ''' for East Asian text, 12 pt, black, with every effect cleared.
    ''' </summary>
    Public Sub SetDefault()
        On Error Resume Next
        With wordSelection.Font
            .NameFarEast = "宋体"
            .NameAscii = "Times New Roman"
            .NameOther = "Times New Roman"
            .Name = "Times New Roman"
            .Size = 12
            .Bold = False
            .Italic = False
            .Strikethrough = False
            .DoubleStrikeThrough = False
            .Outline = False
            .Emboss = False
            .Shadow = False
            .Hidden = False
            .SmallCaps = False
            .AllCaps = False
            .Color = RGB(0, 0, 0)
            .Engrave = False
            .Superscript = False
            .Subscript = False
            .Spacing = 0
            .Scaling = 100
            .Position = 0
            .Kerning = 1
            .DisableCharacterSpaceGrid = False
        End With
    End Sub
    ''' <summary>
    ''' RGB(0, 225, 0) is green. Only the name, size, bold and script flags are reset, so other
    ''' effects set earlier still apply.
    ''' </summary>
    Public Sub SetColorDefault()
        On Error Resume Next
        With wordSelection.Font
            .NameFarEast = "宋体"
            .Size = 12
            .Bold = False
            .Color = RGB(0, 225, 0)
            .Superscript = False
            .Subscript = False
        End With
    End Sub
    Public Sub SetBoltDefault()
        On Error Resume Next
        With wordSelection.Font
            .NameFarEast = "宋体"
            .Size = 12.5
            .Bold = True
            .Color = RGB(0, 0, 0)
            .Superscript = False
            .Subscript = False
        End With
    End Sub
    ''' <summary>
    ''' Superscript stays on after the call, so the caller must restore a normal font before typing
    ''' body text.
    ''' </summary>
    Public Sub SetUpNoteFont()
        On Error Resume Next
        With wordSelection.Font
            .NameFarEast = "宋体"
            .Size = 10.5
            .Bold = False
            .Color = 0
            .Superscript = True
        End With
    End Sub
    ''' <summary>
    ''' Subscript stays on after the call, and Bold is left as it was.
    ''' </summary>
    Public Sub SetDownNoteFont()
        On Error Resume Next
        Debug.Print("1:" & DateAndTime.Timer)
        With wordSelection.Font
            .NameFarEast = "宋体"
            .Size = 10.5
            .Color = 0
            .Superscript = False
            .Subscript = True
        End With
        Debug.Print("2:" & DateAndTime.Timer)
    End Sub
    ''' <summary>
    ''' The green colour is not reset afterwards, so text typed next stays green until another font
    ''' method runs.
    ''' </summary>
    Public Sub InsertWarnString(ByVal strT As String)
        On Error Resume Next
        SetColorDefault()
        wordSelection.TypeText(strT)
    End Sub
    Public Sub InsertWarnlineString(ByVal strT As String)
        On Error Resume Next
        SetColorDefault()
        wordSelection.TypeText(strT)
        wordSelection.TypeParagraph()
    End Sub
    Public Sub InsertString(ByVal strT As String)
        On Error Resume Next
        wordSelection.TypeText(strT)
    End Sub
    Public Sub InsertLineString(ByVal strT As String)
        Debug.Print(DateAndTime.Timer)
        On Error Resume Next
        wordSelection.TypeText(strT & vbCrLf)
        Debug.Print(DateAndTime.Timer)

    End Sub
    ''' <summary>
    ''' A zero or negative count writes nothing.
    ''' </summary>
    Public Sub WriteSpace(ByRef iSpace As Short)
        On Error Resume Next
        If iSpace <= 0 Then Exit Sub
        Call InsertString(Space(iSpace))
        Debug.Print(DateAndTime.Timer)
    End Sub
    Public Sub BackSapce()
        On Error Resume Next
        wordSelection.TypeBackspace()
    End Sub
    Public Sub NewLine()
        On Error Resume Next
        wordSelection.TypeParagraph()
    End Sub
    ''' <summary>
    ''' Styles are looked up by their names in Word's Chinese interface. If a name is absent, the
    ''' error is skipped and the current style stays.
    ''' </summary>
    Public Sub SetTitle1()
        On Error Resume Next
        wordSelection.Style = wordDoc.Styles("标题 1")
    End Sub
    ''' <summary>
    ''' Applies the body style "正文", not a fourth heading level.
    ''' </summary>
    Public Sub SetTitle4()
        On Error Resume Next
        wordSelection.Style = wordDoc.Styles("正文")
    End Sub

    Public Sub SetTitle2()
        On Error Resume Next
        wordSelection.Style = wordDoc.Styles("标题 2")
    End Sub
    Public Sub SetTitle3()
        On Error Resume Next
        wordSelection.Style = wordDoc.Styles("标题 3")
    End Sub

    ''' <summary>
    ''' The title text is segment 2 of gstrCurPro split on "〗". A page break is added at the start
    ''' and the cursor moves up into the new first page. That page gets this title at 30 pt, twelve
    ''' blank paragraphs, strTitle at 22 pt, eight blank paragraphs, and then blank form labels at
    ''' 14 pt.
    ''' </summary>
    Public Sub CreateFace(ByRef strTitle)
        On Error Resume Next
        Dim strBuild As String
        strBuild = GetSubStr(gstrCurPro, 2, "〗")
        With WordApp

            .Selection.HomeKey(Unit:=6)
            .Selection.InsertBreak(Type:=2)
            .Selection.MoveUp(Unit:=5, Count:=1)
            .Selection.Style = .ActiveDocument.Styles("标题 1")
            .Selection.ParagraphFormat.Alignment = 1
            .Selection.Font.Size = 30
            .Selection.Font.Bold = True
            .Selection.TypeText(strBuild)
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.ParagraphFormat.Alignment = 1
            .Selection.Font.Bold = True
            .Selection.Font.Size = 22
            .Selection.TypeText(strTitle)
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.TypeParagraph()
            .Selection.Style = .ActiveDocument.Styles("正文")
            .Selection.Font.Size = 14
            .Selection.TypeText("工程名称:")
            .Selection.TypeParagraph()
            .Selection.TypeText("施工单位:")
            .Selection.TypeParagraph()
            .Selection.TypeText("编制人:")
            .Selection.TypeText("                           编制时间:")
            .Selection.TypeParagraph()
            .Selection.TypeText("审核人:")
            .Selection.TypeText("                           审核时间:")

        End With
    End Sub
    ''' <summary>
    ''' With an empty name, a page titled "目     录" is added at the front and holds a contents table
    ''' built from heading styles 1 to 3, which picks up the Heading 3 lines written by SaveDoc.
    ''' With any other name, a further break is added at the start and the first contents table is
    ''' refreshed, so its page numbers follow the changed layout.
    ''' </summary>
    Public Sub CreateDocDir(ByVal AFileName As String)
        On Error Resume Next
        If AFileName = "" Then
            With WordApp
                .Selection.HomeKey(Unit:=6)
                .Selection.InsertBreak(Type:=2)
                .Selection.MoveUp(Unit:=5, Count:=1)
                .Selection.Style = .ActiveDocument.Styles("正文")
                .Selection.ParagraphFormat.Alignment = 1
                .Selection.Font.Size = 18
                .Selection.Font.Bold = True
                .Selection.TypeText("目     录")
                .Selection.TypeParagraph()
                .Selection.TypeParagraph()
                .Selection.Style = .ActiveDocument.Styles("正文")
            End With
            With wordDoc
                .TablesOfContents.Add(Range:=WordApp.Selection.Range, RightAlignPageNumbers:=True, UseHeadingStyles:=True, UpperHeadingLevel:=1, LowerHeadingLevel:=3, IncludePageNumbers:=True, AddedStyles:="")
                .TablesOfContents(1).TabLeader = 1
            End With
        Else
            WordApp.Selection.HomeKey(Unit:=6)
            WordApp.Selection.InsertBreak(Type:=2)
            WordApp.Selection.HomeKey(Unit:=6)
            wordDoc.TablesOfContents(1).Update()
        End If
    End Sub
End Class
