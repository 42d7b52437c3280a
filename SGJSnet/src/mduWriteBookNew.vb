' Builds a Word report with the Xceed DocX library. A writer procedure creates the module-level
' document, applies the Doc\TmpBook.dotx template, fills bookmarks, appends headings and lines,
' merges a stored .docx, and saves. Every helper works on the shared mDOC, so it must be created
' first and is unusable after Dispose. mPara always returns the last paragraph, so text, pictures
' and tables go at the document's end. The order of calls matters: a SetTitle or SetDefault call
' picks the style name in mFormat, and later InsertString or InsertLineString calls copy it.
Imports UniteText
Imports System.Collections.Generic
Imports System.Xml
Imports System.IO
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Xceed.Words.NET
Imports Xceed.Document.NET

Module mduWriteBookNew
    ''' <summary>
    ''' Only the two writer procedures assign this document, and each disposes it at the end.
    ''' </summary>
    Dim mDOC As Xceed.Words.NET.DocX
    ''' <summary>
    ''' Holds the current formatting, but the insert helpers read only its StyleName.
    ''' </summary>
    Dim mFormat As New Xceed.Document.NET.Formatting
    Sub WriteBookNew()
        ' The entry point runs only this writer; WriteDiaoLanBook is not called from here.
        WriteOBTERELBookNew2()
    End Sub
    Private Sub WriteDiaoLanBook()
        mDOC = DocX.Create("测试", DocumentTypes.Document)
        mDOC.ApplyTemplate(My.Application.Info.DirectoryPath + "\Doc\TmpBook.dotx")
        Try
            InsertBookMark("ProjName", "123", 22)
            InsertBookMark("PrepareCompany", "456", 16)
            InsertBookMark("Preparer", "789", 16)
            SetTitle1()
            InsertLineString("第一章 工程概况")
            SetTitle2()
            InsertLineString("1.1 工程信息")
            SetDefault()

            InsertLineString("工程名称：1")
            InsertLineString("工程地址：2")
            InsertLineString("结构类型：3")
            InsertLineString("计划工期：4")
            InsertLineString("施工面积：5")
            InsertLineString("总高度：6")
            InsertLineString("层数：7")
            InsertLineString("标准层高：8")

            InsertTemplateFile("101.docx")

            InsertString("xyz")

            mPara.Append("123").Script(Script.subscript)

            mDOC.Save()
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            mDOC.Dispose()
        End Try

    End Sub
    Private Sub WriteOBTERELBookNew2()
        ' The document is named "测试", and Save writes it under that name; the template applied
        ' next provides the bookmarks and the styles "1", "2", "3" and "a" used below.
        mDOC = DocX.Create("测试", DocumentTypes.Document)
        mDOC.ApplyTemplate(My.Application.Info.DirectoryPath + "\Doc\TmpBook.dotx")
        Try
            ' Each bookmark gets its text at its own font size, 22 points for the project name and
            ' 16 for the others.
            InsertBookMark("ProjName", "123", 22)
            InsertBookMark("PrepareCompany", "456", 16)
            InsertBookMark("Preparer", "789", 16)
            ' The style must be chosen before the heading line is inserted, because
            ' InsertLineString copies the style name from mFormat.
            SetTitle1()
            InsertLineString("第一章 工程概况")
            SetTitle2()
            InsertLineString("1.1 工程信息")
            ' Switches back to body style "a", so the following lines are not formatted as
            ' headings.
            SetDefault()

            InsertLineString("工程名称：1")
            InsertLineString("工程地址：2")
            InsertLineString("结构类型：3")
            InsertLineString("计划工期：4")
            InsertLineString("施工面积：5")
            InsertLineString("总高度：6")
            InsertLineString("层数：7")
            InsertLineString("标准层高：8")

            ' Nothing is merged if this file is missing from the DOC folder.
            InsertTemplateFile("101.docx")

            InsertString("xyz")

            ' This goes into the same last paragraph that received "xyz", so the text reads xyz
            ' followed by 123 in subscript.
            mPara.Append("123").Script(Script.subscript)

            mDOC.Save()
        Catch ex As Exception
            Debug.Print(ex.Message)
            ' The error is printed to debug output and then passed on to the caller;
            ' WriteDiaoLanBook only prints it.
            Throw
        Finally
            ' This runs even after a failed save. Errors are printed to debug output and then
            ' passed on to the caller.
            mDOC.Dispose()
        End Try

    End Sub
    Function mPara() As Paragraph
        ' The last paragraph is read again on every call, and the document needs at least one
        ' paragraph.
        Return mDOC.Paragraphs(mDOC.Paragraphs.Count - 1)
    End Function
    Public Sub SetDefault()
        With mFormat
            .StyleName = "a"
            .Size = 12
            .Bold = False
            .Script = Script.none '平行显示，不是上标，也不是下标
        End With
    End Sub
    ''' <summary>
    ''' When bnTip is True, a failure is shown in a message box; otherwise it is silently ignored.
    ''' </summary>
    Public Sub SetTitle1(Optional bnTip As Boolean = False)
        Try
            With mFormat
                .StyleName = "1"
                .Size = 16
                .Bold = True
                .Script = Script.none
            End With
        Catch ex As Exception
            If bnTip Then MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub SetTitle2()
        Try
            With mFormat
                .StyleName = "2"
                .Size = 15
                .Bold = True
                .Script = Script.none
            End With
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub
    Public Sub SetTitle3()
        Try
            With mFormat
                .StyleName = "3"
                .Size = 14
                .Bold = True
                .Script = Script.none
            End With
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub
    Sub InsertString(ByVal strT As String)
        ' The text is added to the end of the last paragraph without starting a new one, so the
        ' next insert continues on the same line.
        mPara.Append(strT).StyleName = mFormat.StyleName

    End Sub
    Public Sub InsertLineString(ByVal strT As String)
        Try
            mPara.Append(strT).StyleName = mFormat.StyleName
            ' The empty paragraph in style "a" becomes the new last paragraph, so the next insert
            ' starts on its own line.
            mPara.InsertParagraphAfterSelf("").StyleName = "a"

            '由于mFormat暂时不使用了，所以参数设置每个函数不必设置
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub
    Public Sub WritCellText(ByVal TableIndex As Short, ByVal row As Short, ByVal col As Short, ByVal Text As String)
        Try
            ' All indices are zero-based. col selects a paragraph within the row, which matches
            ' the cell only while each cell holds one paragraph. Errors are passed on to the caller.
            mDOC.Tables.Item(TableIndex).Rows.Item(row).Paragraphs.Item(col).Append(Text).FontSize(9)

        Catch ex As Exception
            Throw
        End Try
    End Sub
    '插入BMP FILE

    Public Sub InsertBmpFile(ByRef strFileName As String)
        Try

            Dim strOutFile As String '输出文件名称
            ' The check is case-sensitive, so a name ending in ".WMF" is used as it is.
            If strFileName.EndsWith(".wmf") Then
                Using mMetaFile As New System.Drawing.Imaging.Metafile(strFileName)

                '得到原文件中的内容
                Dim mmH As System.Drawing.Imaging.MetafileHeader = mMetaFile.GetMetafileHeader()

                Dim k As Single '缩放系数
                k = mmH.DpiX / 96

                ' k ends as 1, so the bitmap is Width/DpiX*100 pixels wide; for example, Width 960
                ' at 96 dpi gives 1000.
                k = 1

                Using meBitMap As Bitmap = New Bitmap(Convert.ToInt32(k * mMetaFile.Width / mmH.DpiX * 100), Convert.ToInt32(k * mMetaFile.Height / mmH.DpiY * 100))

                Using g As Graphics = Graphics.FromImage(meBitMap)
                g.Clear(Color.White)
                g.ScaleTransform(k, k)
                g.DrawImage(mMetaFile, 0, 0)

                ' The PNG is written beside the source file, under the same name with a different
                ' extension.
                strOutFile = strFileName.Replace(".wmf", ".png")
                meBitMap.Save(strOutFile, System.Drawing.Imaging.ImageFormat.Png)
                End Using
                End Using
                End Using
            Else
                strOutFile = strFileName
            End If

            Dim image As Xceed.Document.NET.Image
            image = mDOC.AddImage(strOutFile)
            Dim p1 As Xceed.Document.NET.Picture
            p1 = image.CreatePicture()

            ' The usable area is the page size minus the margins.
            Dim PageWidth As Single = mDOC.PageWidth - mDOC.MarginLeft - mDOC.MarginRight
            Dim PageHeight As Single = mDOC.PageHeight - mDOC.MarginTop - mDOC.MarginBottom
            '自适配
            If p1.Width > PageWidth Then
                'y2 = y1 / x1 * x2
                p1.Height = CInt(p1.Height / p1.Width * PageWidth)
                ' The height was already scaled using the old width; for example, 800x400 with a
                ' usable width of 450 becomes 450x225.
                p1.Width = CInt(PageWidth)
            End If
            ' This check runs after the width check, so it can only shrink the picture further,
            ' keeping the ratio; in the end both limits hold.
            If p1.Height > PageHeight Then
                'x2=x1/y1*y2
                p1.Width = CInt(p1.Width / p1.Height * PageHeight)
                p1.Height = CInt(PageHeight)
            End If

            ' The picture goes into the last paragraph, and a blank paragraph after it takes the
            ' following content.
            mPara.AppendPicture(p1).InsertParagraphAfterSelf("")


            ' The picture that was just appended is taken to be the last one in the Pictures
            ' collection.
            mDOC.Pictures(mDOC.Pictures.Count - 1).WrappingStyle = PictureWrappingStyle.WrapTopAndBottom '不知道是否其它格式也如此，目前看只有TopAndBottom即可，否则不正常
        Catch ex As Exception
            Throw
        Finally
        End Try
    End Sub
    '插入固定名称的文件
    Public Sub InsertTemplateFile(ByRef strFileName As String)
        Dim g As Xceed.Words.NET.DocX
        ' The document starts as Nothing, so the Finally block disposes it only if it was loaded.
        g = Nothing
        Try
            If System.IO.File.Exists(My.Application.Info.DirectoryPath + "\DOC\" & strFileName) Then

                g = Xceed.Words.NET.DocX.Load(My.Application.Info.DirectoryPath + "\DOC\" & strFileName)


                mDOC.InsertDocument(g, True)
                ' Making the last two sections continuous keeps the merged content from starting
                ' on a new page.
                mDOC.Sections.Item(mDOC.Sections.Count - 2).SectionBreakType = SectionBreakType.continuous
                mDOC.Sections.Item(mDOC.Sections.Count - 1).SectionBreakType = SectionBreakType.continuous
                g.Dispose()
            End If
        Catch ex As Exception
            Throw
        Finally
            If g IsNot Nothing Then g.Dispose()
        End Try
    End Sub
    '合并单元格
    Public Sub MergeCell(ByVal table As Integer, ByVal row As Integer, ByVal col As Integer, ByVal mergeRow As Integer)
        ' The cells are merged down column col from row to row+mergeRow; for example, row 1 with
        ' mergeRow 2 merges rows 1 to 3.
        mDOC.Tables(table).MergeCellsInColumn(col, row, row + mergeRow)
    End Sub

    Public Sub InsertTable(ByRef Rows As Integer, ByRef Cols As Integer)
        ' Any error here is discarded, so the caller gets no sign that no table was added.
        Try

            Dim mTable As Xceed.Document.NET.Table = mDOC.AddTable(Rows, Cols)
            With mTable
                .Alignment = Alignment.left
                .AutoFit = AutoFit.Fixed
                ' Six fixed column widths go with the fixed layout set by AutoFit.Fixed.
                .SetWidths({40.5262, 137.7324, 69.1496, 69.1496, 40.5262, 68.8662})


                For r = 0 To .Rows.Count - 1
                    For c = 0 To .ColumnCount - 1
                        .Rows(r).Cells(c).VerticalAlignment = VerticalAlignment.Center
                        .Rows(r).Paragraphs(c).FontSize(9)
                    Next
                Next
            End With
            mDOC.InsertTable(mTable).InsertParagraphAfterSelf("")
        Catch ex As Exception

        End Try
    End Sub
    Public Sub InsertStructTable(ByRef Rows As Short, ByRef Cols As Short)
        Try

            Dim mTable As Xceed.Document.NET.Table = mDOC.AddTable(Rows, Cols)
            With mTable

                .Alignment = Alignment.left
                ' Here the layout fits the contents, and five starting widths are given.
                .AutoFit = AutoFit.Contents
                Dim TW(4) As Single
                TW(0) = 55.263 : TW(1) = 40.5262 : TW(2) = 40.5262 : TW(3) = 151.619 : TW(4) = 138.0158
                .SetWidths(TW)
                For r = 0 To .Rows.Count - 1
                    For c = 0 To .ColumnCount - 1
                        .Rows(r).Cells(c).VerticalAlignment = VerticalAlignment.Center
                        .Rows(r).Paragraphs(c).FontSize(9)
                    Next
                Next
            End With
            mDOC.InsertTable(mTable).InsertParagraphAfterSelf("")
        Catch ex As Exception

        End Try
    End Sub
    '插入书签，书签值
    Public Sub InsertBookMark(ByRef bkmName As String, ByRef bkmValue As String, ByVal fontsize As Double)
        ' A bookmark that is not found leaves the document unchanged; a found value is appended
        ' after the text already in the bookmark's paragraph.
        For i As Integer = 0 To mDOC.Bookmarks.Count - 1
            If mDOC.Bookmarks(i).Name.Equals(bkmName) Then
                mDOC.Bookmarks(bkmName).Paragraph.Append(bkmValue).FontSize(fontsize)
                Exit For
            End If
        Next
    End Sub

    '插入目录
    Public Sub InsertContents()
        Try
            For i As Integer = 0 To mDOC.Bookmarks.Count - 1
                If mDOC.Bookmarks(i).Name.Equals("List") Then
                    ' The table of contents is placed at the "List" bookmark, in body style "a".
                    mDOC.Bookmarks("List").Paragraph.StyleName = "a"

                    mDOC.InsertTableOfContents(mDOC.Bookmarks("List").Paragraph, "", TableOfContentsSwitches.A Or TableOfContentsSwitches.H Or TableOfContentsSwitches.O Or TableOfContentsSwitches.U Or TableOfContentsSwitches.Z, "a", 2)
                    Exit Sub
                End If
            Next
            ' This runs only when the List bookmark was not found.
            mDOC.InsertTableOfContents(mPara(), "", TableOfContentsSwitches.A Or TableOfContentsSwitches.H Or TableOfContentsSwitches.O Or TableOfContentsSwitches.U Or TableOfContentsSwitches.Z, "a", 2)
        Catch ex As Exception
            ' The message names the table-of-contents step before the error text.
            MsgBox("生成目录" & ex.Message)
        End Try
    End Sub

End Module
