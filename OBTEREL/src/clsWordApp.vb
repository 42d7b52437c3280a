' Wraps a hidden Word instance, started through late-bound COM, around one opened document and
' drives it through the shared Selection. Callers insert text, template files, pictures, tables
' and a table of contents at the cursor, set styles and fonts, and then call Terminate. Most
' insert methods end by moving the selection to the end with EndKey, so the next call writes after
' the content before it. The state lives in public fields set by the constructor. Terminate saves
' under a name held outside this class and, unless IsWord is set, closes the document, quits Word
' and clears those fields.
Option Explicit On

Imports Microsoft.Office.Interop

Imports System.Runtime.InteropServices
Imports System.Math
Imports System.Exception

Public Class clsWordApp
    Public WordApp As Object
    Public wordDoc As Object
    Public wordArange As Object
    Public wordSelection As Object
    ''' <summary>
    ''' Set to True whenever Initialize starts Word, and checked by Terminate before it calls Quit.
    ''' </summary>
    Private bnNewApp As Boolean


    ''' <summary>
    ''' If opening the file throws, the new Word process is quit and the exception is rethrown, so
    ''' no hidden instance is left behind and the caller still sees the original error.
    ''' </summary>
    Private Sub Initialize(ByVal fileName As String)
        WordApp = CreateObject("Word.Application")
        bnNewApp = True
        WordApp.Visible = False
        Try
            wordDoc = WordApp.Documents.Open(fileName)
        Catch
            WordApp.Quit(Word.WdSaveOptions.wdDoNotSaveChanges)
            WordApp = Nothing
            Throw
        End Try
        ' The selection is taken only after the document opens successfully, so every later method
        ' acts on this document's cursor.
        wordSelection = WordApp.Selection
    End Sub

    Public Sub New(ByVal fileName As String)
        Initialize(fileName)
    End Sub

    ''' <summary>
    ''' SaveAs runs first. The Finally block still cleans up if the save throws, and the save error
    ''' then propagates. When IsWord is true, Word and the document stay open and all fields keep
    ''' their values.
    ''' </summary>
    Public Sub Terminate()
        Try
        wordDoc.SaveAs(sCur_RTF_Name, 6)
        Finally
        '处于测试情况下，不关闭，这样看到内容
        If Not IsWord Then
            ' The close step and the quit step each have their own Try, so a failure closing the
            ' document does not stop Word from quitting; both errors are swallowed.
            Try
                Dim file, format, id As Object
                file = System.Reflection.Missing.Value
                format = Word.WdSaveOptions.wdDoNotSaveChanges
                id = Word.WdOriginalFormat.wdOriginalDocumentFormat
                wordDoc.Close(Word.WdSaveOptions.wdDoNotSaveChanges)
            Catch ex As Exception

            Finally
                wordDoc = Nothing
            End Try

            Try
                If bnNewApp Then
                    Call WordApp.Quit(Word.WdSaveOptions.wdDoNotSaveChanges, Word.WdOriginalFormat.wdOriginalDocumentFormat, False)
                End If
            Catch ex As Exception

            Finally
                WordApp = Nothing
            End Try
            wordArange = Nothing
            wordSelection = Nothing
        End If
        End Try

    End Sub

    ''' <summary>
    ''' The path is the application folder plus a DOC subfolder, and the file's content is inserted
    ''' at the current selection.
    ''' </summary>
    Public Sub InsertTemplateFile(ByRef strFileName As String)
        wordSelection.InsertFile(My.Application.Info.DirectoryPath & "\DOC\" & strFileName, "", False, False, False)
    End Sub

    ''' <summary>
    ''' Does nothing if the bookmark is absent; otherwise the value is typed at the bookmark's
    ''' position.
    ''' </summary>
    Public Sub InsertBookMark(ByRef bkmName As String, ByRef bkmValue As String)
        If wordDoc.Bookmarks.Exists(bkmName) Then
            wordSelection.GoTo(What:=-1, Name:=bkmName)
            wordSelection.TypeText(Text:=bkmValue)
        End If

    End Sub

    Public Sub GotoTheEnd()
        wordSelection.EndKey(Unit:=6)
    End Sub
    Public Sub GotoTheBegin()
        Dim missing As Object
        Dim gotoItem As Object = Word.WdGoToItem.wdGoToPage
        missing = System.Reflection.Missing.Value
        wordSelection.GoTo(gotoItem, missing, missing, 1)
    End Sub

    ''' <summary>
    ''' Builds a table of contents from heading levels 1 and 2 at the "List" bookmark. On Error
    ''' Resume Next means any failing step is skipped and the rest still runs.
    ''' </summary>
    Public Sub InsertContents()
        Dim Cstart, Cend, Cformat, CuseFields, CuseHeadingStyles As Object

        If wordDoc.Bookmarks.Exists("List") Then
            On Error Resume Next
            wordSelection.GoTo(What:=-1, Name:="List")
            CuseFields = True
            Cstart = False
            Cformat = "1"
            Cend = "2"
            CuseHeadingStyles = "TableOfContents"
            Cstart = True
            wordDoc.TablesOfContents.Add(Range:=wordSelection.Range, RightAlignPageNumbers:=True, UseHeadingStyles:=True, UpperHeadingLevel:=1, LowerHeadingLevel:=2, IncludePageNumbers:=True, AddedStyles:="", UseHyperlinks:=True, HidePageNumbersInWeb:=True, UseOutlineLevels:=False)
            ' Index 1 is the document's first table of contents, which is the new one only when
            ' the document holds a single table of contents.
            wordDoc.TablesOfContents(1).TabLeader = 1
            wordDoc.TablesOfContents.Format = 0

        End If
    End Sub

    ''' <summary>
    ''' Column widths are set for columns 1 to 6 whatever Cols is; under On Error Resume Next,
    ''' widths for columns the table lacks are skipped. The widths sum to 426.1005 points.
    ''' </summary>
    Public Sub InsertTable(ByRef Rows As Short, ByRef Cols As Short)
        Dim myTable As Object
        Dim bdLine As Object
        Dim autoFitBehavior As Object

        wordSelection.Font.Size = 9
        On Error Resume Next
        wordDoc.Tables.Add(Range:=wordSelection.Range, NumRows:=Rows, NumColumns:=Cols, AutoFitBehavior:=autoFitBehavior)
        ' Tables(1) of the selection is the table around the cursor, which is the table just
        ' added.
        myTable = wordSelection.Tables(1)
        myTable.Rows.Alignment = 1
        myTable.AutoFitBehavior(0)

        myTable.Columns(1).Width = 40.5405
        myTable.Columns(2).Width = 137.781
        myTable.Columns(3).Width = 69.174
        myTable.Columns(4).Width = 69.174
        myTable.Columns(5).Width = 40.5405
        myTable.Columns(6).Width = 68.8905

        myTable.Borders.InsideLineStyle = 1
        myTable.Borders.InsideLineWidth = 4
        myTable.Borders.OutsideLineStyle = 1
        myTable.Borders.OutsideLineWidth = 4

        myTable = Nothing
        ' The whole table is reselected so every cell is centred both horizontally and vertically,
        ' and EndKey then moves the cursor out of the table.
        wordSelection.Tables(1).Select()
        wordSelection.SelectCell()
        wordSelection.ParagraphFormat.Alignment = 1
        wordSelection.Cells.VerticalAlignment = 1
        wordSelection.EndKey(Unit:=6)
    End Sub
    ''' <summary>
    ''' Same flow as InsertTable, but with five fixed widths that also total 426.1005 points, and
    ''' rows that may not break across pages.
    ''' </summary>
    Public Sub InsertStructTable(ByRef Rows As Short, ByRef Cols As Short)
        Dim myTable As Object
        Dim autoFitBehavior As Object

        wordSelection.Font.Size = 9
        On Error Resume Next
        wordDoc.Tables.Add(Range:=wordSelection.Range, NumRows:=Rows, NumColumns:=Cols, AutoFitBehavior:=autoFitBehavior)
        myTable = wordSelection.Tables(1)
        myTable.Rows.Alignment = 1
        myTable.AutoFitBehavior(0)

        myTable.Columns(1).Width = 55.2825
        myTable.Columns(2).Width = 40.5405
        myTable.Columns(3).Width = 40.5405
        myTable.Columns(4).Width = 151.67249999999999
        myTable.Columns(5).Width = 138.0645

        myTable.Borders.InsideLineStyle = 1
        myTable.Borders.InsideLineWidth = 4
        myTable.Borders.OutsideLineStyle = 1
        myTable.Borders.OutsideLineWidth = 4

        myTable = Nothing
        wordSelection.Tables(1).Select()
        wordSelection.SelectCell()
        wordSelection.ParagraphFormat.Alignment = 1
        wordSelection.Cells.VerticalAlignment = 1
        wordSelection.Rows.AllowBreakAcrossPages = False
        wordSelection.EndKey(Unit:=6)

    End Sub

    ''' <summary>
    ''' The table, row and column are 1-based. The cell is split into splitRow by splitCol, and True
    ''' merges the selected cells before splitting.
    ''' </summary>
    Public Sub SplitCell(ByVal table As Short, ByVal row As Short, ByVal col As Short, ByVal splitRow As Short, ByVal splitCol As Short)
        '表格table 行 列
        wordDoc.Tables(table).Cell(row, col).Select()
        wordSelection.Cells.Split(splitRow, splitCol, True)
        wordSelection.EndKey(Unit:=6)
    End Sub

    ''' <summary>
    ''' Merges vertically from (row, col) down to (row + mergeRow, col). For example, row 2 with
    ''' mergeRow 3 joins rows 2 to 5 of that column.
    ''' </summary>
    Public Sub MergeCell(ByVal table As Short, ByVal row As Short, ByVal col As Short, ByVal mergeRow As Short)
        wordDoc.Tables(table).Cell(row, col).Select()
        wordSelection.MoveDown(Unit:=5, Count:=mergeRow, Extend:=1)
        wordDoc.Tables(table).Cell(row, col).Merge(wordDoc.Tables(table).Cell(row + mergeRow, col))
        '优化后，不用回车
        wordSelection.EndKey(Unit:=6)
    End Sub

    ''' <summary>
    ''' Selects the cell and types the text there, then returns the cursor to the end of the
    ''' document.
    ''' </summary>
    Public Sub WritCellText(ByVal TableIndex As Short, ByVal row As Short, ByVal col As Short, ByVal Text As String)
        wordDoc.Tables.Item(TableIndex).Cell(row, col).Select()
        wordSelection.TypeText(Text:=Text)
        wordSelection.EndKey(Unit:=6)
    End Sub

    Public Sub InsertBmpFile(ByRef strFileName As String)
        ' The picture is embedded rather than linked, and a paragraph mark follows it so the next
        ' content starts on a new line.
        wordSelection.InlineShapes.AddPicture(FileName:=strFileName, LinkToFile:=False, SaveWithDocument:=True)
        wordSelection.TypeParagraph()
    End Sub

    Public Sub SetDefault()
        Dim rng As Object
        ' Resets the selection to the Normal style and clears both raised and lowered text.
        wordSelection.Style = Word.WdBuiltinStyle.wdStyleNormal
        With wordSelection.Font
            .Superscript = False
            .Subscript = False
        End With
    End Sub

    Public Sub SetUpNoteFont()
        With wordSelection.Font
            ' Unlike SetDownNoteFont, this does not call SetDefault first, so the current style is
            ' kept.
            .Superscript = True
            .Subscript = False
        End With
    End Sub

    Public Sub SetDownNoteFont()
        ' Resets to the Normal style before lowering the text.
        SetDefault()

        With wordSelection.Font
            .Superscript = False
            .Subscript = True
        End With
    End Sub

    Public Sub WordInit()
        Dim nline As Object
        Dim LineSpaceRule, Alignment As Object

        Dim CStyle, Cunderline, ColorIndex, Emphasis
        Dim Animation

        ' Sets the font at the selection: the Far East font plus Times New Roman for other
        ' scripts, 10.5 points, and all effects off.
        With wordSelection.Font
            .NameFarEast = "宋体"
            .NameAscii = "Times New Roman"
            .NameOther = "Times New Roman"
            .Name = "Times New Roman"
            .Size = 10.5
            .Bold = False
            .Italic = False
            .Underline = Cunderline
            .StrikeThrough = False
            .DoubleStrikeThrough = False
            .Outline = False
            .Emboss = False
            .Shadow = False
            .Hidden = False
            .SmallCaps = False
            .AllCaps = False
            .Engrave = False
            .Superscript = False
            .Subscript = False
            .Spacing = 0
            .Scaling = 100
            .Position = 0
            .Kerning = 1
            .Animation = Animation
            .DisableCharacterSpaceGrid = False
            .EmphasisMark = Emphasis
        End With

    End Sub


    Public Sub InsertString(ByVal strT As String)
        wordSelection.TypeText(Text:=strT)
    End Sub
    Public Sub InsertLineString(ByVal strT As String)
        wordSelection.TypeText(Text:=strT)
        wordSelection.TypeParagraph()
    End Sub

    Public Sub WriteSpace(ByRef iSpace As Short)
        Dim iIndex As Short
        ' Zero or a negative count writes nothing; a count of 3 calls InsertString three times.
        If iSpace <= 0 Then
            Exit Sub
        End If
        '以空格替代格式
        For iIndex = 1 To iSpace
            InsertString(" ")
        Next

    End Sub


    Public Sub BackSapce()
        wordSelection.TypeBackspace()
    End Sub

    Public Sub NewLine()

        wordSelection.TypeParagraph()
    End Sub

    Public Sub SetTitle1(Optional ByVal bnTip As Boolean = False)
        '特殊表格要与标题组合，所以这里取消回车
        Try
            wordSelection.Style = Word.WdBuiltinStyle.wdStyleHeading1
        Catch ex As Exception
            ' An error in applying the style is shown only when bnTip is True and is otherwise
            ' ignored.
            If bnTip Then
                MsgBox(ex.Message)
            End If
        End Try

    End Sub
    Public Sub SetTitle2()
        ' A failure to apply the style is ignored without any message.
        On Error Resume Next
        wordSelection.Style = Word.WdBuiltinStyle.wdStyleHeading2
    End Sub
    Public Sub SetTitle3()
        On Error Resume Next
        wordSelection.Style = Word.WdBuiltinStyle.wdStyleHeading3
    End Sub


End Class
