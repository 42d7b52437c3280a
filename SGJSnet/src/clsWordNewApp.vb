' Builds a Word report with the Xceed DocX library. initDoc or initDocEX creates the document from
' a template, and the write methods append text, pictures, tables and other documents to it.
' SaveDoc or SaveDocEX then adds the selected calculation files and saves the result under a
' time-stamped name. Every insertion goes to the document's last paragraph, which mPara returns,
' and most line writers add an empty paragraph after it so the next write starts a new line.
' Formatting is shared state in mFormat: a Set method changes it, InsertString applies it, and the
' writers restore the defaults after each heading, note or colored run. After a successful save,
' the output path goes into gFangAnFileName, which WordApp opens in Word through COM.
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.IO
Imports Xceed.Document.NET
Imports Xceed.Words.NET

Imports DF = Xceed.Document.NET.Formatting
Public Class clsWordNewApp
    ''' <summary>
    ''' The document every method writes into; it is Nothing until initDoc or initDocEX runs, so one
    ''' of them must be called before any writer.
    ''' </summary>
    Private mDOC As DocX
    Private mdc As Document
    ''' <summary>
    ''' Current run formatting shared by all writers; the Set methods change it in place, so a
    ''' setting stays in force until another call replaces it.
    ''' </summary>
    Private mFormat As Formatting
    ''' <summary>
    ''' Late-bound Word instance, created on first use of WordApp and kept for later calls.
    ''' </summary>
    Private mWordApp As Object

    ''' <summary>Word with the scheme last saved (gFangAnFileName) open, which the scheme writers bring forward.</summary>
    Public ReadOnly Property WordApp As Object
        Get
            ' Word starts and opens the file only once; later reads return the same instance even
            ' if gFangAnFileName has changed since.
            If mWordApp Is Nothing Then
                mWordApp = CreateObject("Word.Application")
                mWordApp.Documents.Open(gFangAnFileName)
            End If
            Return mWordApp
        End Get
    End Property


    ''' <summary>
    ''' Appends a document stored in the application's bmp folder to the end of mDOC; a missing file
    ''' is skipped and any error is swallowed without a message.
    ''' </summary>
    Public Sub InsertTemplateFile(ByRef strFileName As String)
        Dim newDoc As DocX = Nothing
        Try
            If System.IO.File.Exists(My.Application.Info.DirectoryPath + "\bmp\" + strFileName) Then
                newDoc = Xceed.Words.NET.DocX.Load(My.Application.Info.DirectoryPath + "\bmp\" + strFileName)
                mDOC.InsertDocument(newDoc, True)
                ' Sets the last section to a continuous break so the inserted content follows on
                ' the same page instead of starting a new one.
                mDOC.Sections(mDOC.Sections.Count - 1).SectionBreakType = SectionBreakType.continuous
                newDoc.Dispose()
            End If
        Catch ex As Exception
        Finally
            If (newDoc IsNot Nothing) Then
                newDoc.Dispose()
            End If
        End Try

    End Sub
    Public Sub InsertTemplateFile_DataBase(ByRef strFileName As String)

    End Sub
    ''' <summary>
    ''' Works like InsertTemplateFile but takes a full path and shows errors in a message box;
    ''' SaveDoc uses it to bring in each selected calculation file.
    ''' </summary>
    Public Sub InsertDocFile(ByRef strFileName As String)
        Dim newDoc As DocX = Nothing
        Try
            If System.IO.File.Exists(strFileName) Then
                newDoc = Xceed.Words.NET.DocX.Load(strFileName)
                mDOC.InsertDocument(newDoc, True)
                mDOC.Sections(mDOC.Sections.Count - 1).SectionBreakType = SectionBreakType.continuous
                newDoc.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message())
        Finally
            If (newDoc IsNot Nothing) Then
                newDoc.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Appends a picture to the last paragraph, scaled to fit inside the page margins with its
    ''' aspect ratio kept; a missing file or any error leaves the document unchanged.
    ''' </summary>
    Public Sub InsertBmpFile(ByVal strFileName As String, Optional ByRef width As Double = 0, Optional ByRef height As Double = 0, Optional ByRef blnT As Boolean = True, Optional ByRef blnParagraph As Boolean = True) '工程量 
        Dim pic As Picture
        Dim img As Xceed.Document.NET.Image
        ' Dir returns an empty string when the file does not exist.
        If Dir(strFileName) = "" Then
            Exit Sub
        End If
        Try
            Dim width1, height1 As Single
            '载入图片，会保持图片原比例并缩放至不能超出页边距
            Dim newFilename As String
            ' The extension check ignores case, so ".wmf" and ".WMF" are both converted.
            If (strFileName.EndsWith(".wmf", StringComparison.OrdinalIgnoreCase)) Then
                '平台不支持wmf文件，读取wmf文件转换成png
                Using metafile As Metafile = New Metafile(strFileName)
                ' A WMF file is drawn onto a white bitmap and saved beside the source as a PNG
                ' with the same base name, and that PNG is what gets inserted.
                Dim header As MetafileHeader = metafile.GetMetafileHeader()
                ' 文件图片尺寸
                Dim dpiScale As Single = header.DpiX / 96.0F
                ' With dpiScale at 1, the bitmap size is the metafile size in inches times 100; a
                ' metafile 960 wide at 96 dpi gives a bitmap 1000 pixels wide.
                dpiScale = 1.0
                ' 一般情况下，96dpi下字体图片合适，代码如下
                Using bp As Bitmap = New Bitmap(Convert.ToInt32(dpiScale * metafile.Width / header.DpiX * 100), Convert.ToInt32(dpiScale * metafile.Height / header.DpiY * 100))
                Using gr As Graphics = Graphics.FromImage(bp)
                gr.Clear(Color.White)
                gr.ScaleTransform(dpiScale, dpiScale)
                gr.DrawImage(metafile, 0, 0)
                newFilename = System.IO.Path.ChangeExtension(strFileName, ".png")
                bp.Save(newFilename, ImageFormat.Png)
                End Using
                End Using
                End Using
            Else
                newFilename = strFileName
            End If
            img = mDOC.AddImage(newFilename)
            pic = img.CreatePicture()
            ' Usable width and height are the page size minus the margins on each side.
            width1 = mDOC.PageWidth - mDOC.MarginLeft - mDOC.MarginRight
            height1 = mDOC.PageHeight - mDOC.MarginTop - mDOC.MarginBottom
            ' Width is fitted first, then height, each time scaling the other side proportionally:
            ' in an area 450 wide and 250 high, a 900x600 picture becomes 450x300 and then
            ' 375x250.
            If (pic.Width > width1) Then
                pic.Height = CInt(pic.Height / CDbl(pic.Width) * width1)
                pic.Width = CInt(width1)
            End If
            If (pic.Height > height1) Then
                pic.Width = CInt(pic.Width / CDbl(pic.Height) * height1)
                pic.Height = CInt(height1)
            End If
            '插入图片
            mPara.AppendPicture(pic).InsertParagraphAfterSelf("")
            ' The picture just added is the document's last one, so Count - 1 selects it to set it
            ' in line with text; the empty paragraph inserted after it receives the next write.
            mDOC.Pictures(mDOC.Pictures.Count - 1).WrappingStyle = PictureWrappingStyle.WrapInLineWithText
        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' An index outside the tables or rows only causes an exception, which is swallowed, so the
    ''' cell stays unchanged; appended text is set to 9 point.
    ''' </summary>
    Public Sub WritCellText(ByVal TableIndex As Short, ByVal row As Short, ByVal col As Short, ByVal Text As String)
        Try
            ' The writers count tables, rows and columns from 1, as Word (clsWordApp) does.
            ' Paragraphs(col - 1) matches the column only while each cell in the row holds exactly one
            ' paragraph.
            mDOC.Tables(TableIndex - 1).Rows(row - 1).Paragraphs(col - 1).Append(Text).FontSize(9)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the document's last paragraph. Writers call it afresh each time, so once
    ''' InsertParagraphAfterSelf adds an empty paragraph, the next write goes there.
    ''' </summary>
    Public Function mPara() As Paragraph
        mPara = mDOC.Paragraphs(mDOC.Paragraphs.Count - 1)
    End Function
    ''' <summary>
    ''' Resets mFormat to body text: style "a", 12 point, not bold, no superscript or subscript,
    ''' black.
    ''' </summary>
    Public Sub SetDefault()
        On Error Resume Next
        With mFormat
            .StyleName = "a"
            .Size = 12
            .Bold = False
            .Script = Script.None
            .FontColor = Color.FromArgb(0, 0, 0)
        End With
    End Sub
    ''' <summary>
    ''' Same as SetDefault but with a green font; the warning writers use it.
    ''' </summary>
    Sub SetColorDefault()
        On Error Resume Next
        With mFormat
            .StyleName = "a"
            .Size = 12
            .Bold = False
            .Script = Script.None
            .FontColor = Color.FromArgb(0, 225, 0)
        End With
    End Sub
    ''' <summary>
    ''' Only the exact spellings listed match; any other value, such as "BLUE", falls to black. Only
    ''' FontColor changes, so size, style and script stay as they were.
    ''' </summary>
    Public Sub Set_Color(ByVal strT As String)
        Dim lColor As Color
        Select Case strT
            Case "黑色", "Black", "black"
                lColor = System.Drawing.Color.Black
            Case "蓝色", "Blue", "blue"
                lColor = System.Drawing.Color.Blue
            Case "红色", "Red", "red"
                lColor = System.Drawing.Color.Red
            Case "绿色", "Green", "green"
                lColor = System.Drawing.Color.Green
            Case "黄色", "Yellow", "yellow"
                lColor = System.Drawing.Color.Yellow
            Case "白色", "White", "white"
                lColor = System.Drawing.Color.White
            Case Else
                lColor = System.Drawing.Color.Black
        End Select
        mFormat.FontColor = lColor
    End Sub
    ''' <summary>
    ''' Bold body text at 12.5 point in style "a".
    ''' </summary>
    Public Sub SetBoltDefault()
        On Error Resume Next
        With mFormat
            .StyleName = "a"
            .Size = 12.5
            .Bold = True
            .Script = Script.None
            .FontColor = Color.FromArgb(0, 0, 0)
        End With
    End Sub
    ''' <summary>
    ''' Superscript note formatting at 10.5 point; the color is left as it was.
    ''' </summary>
    Public Sub SetUpNoteFont()
        On Error Resume Next
        With mFormat
            .StyleName = "a"
            .Size = 10.5
            .Bold = False
            .Script = Script.Superscript
        End With
    End Sub
    ''' <summary>
    ''' Subscript note formatting at 10.5 point, with timer values printed before and after for
    ''' timing.
    ''' </summary>
    Public Sub SetDownNoteFont()
        On Error Resume Next
        Debug.Print("1:" & DateAndTime.Timer)
        With mFormat
            .StyleName = "a"
            .Size = 10.5
            .Bold = False
            .Script = Script.Subscript
        End With
        Debug.Print("2:" & DateAndTime.Timer)
    End Sub
    ''' <summary>
    ''' Writes warning text in green on the current line; mFormat stays green afterward until
    ''' another Set method runs.
    ''' </summary>
    Public Sub InsertWarnString(ByVal strT As String)
        On Error Resume Next
        SetColorDefault()
        mPara.Append(strT, mFormat).StyleName = mFormat.StyleName
    End Sub
    ''' <summary>
    ''' Like InsertWarnString, but then starts a new empty paragraph in style "a".
    ''' </summary>
    Public Sub InsertWarnlineString(ByVal strT As String)
        On Error Resume Next
        SetColorDefault()
        mPara.Append(strT, mFormat).StyleName = mFormat.StyleName
        mPara.InsertParagraphAfterSelf("").StyleName = "a"
    End Sub
    ''' <summary>
    ''' The formatting in mFormat, including its StyleName, is applied to the appended text.
    ''' </summary>
    Public Sub InsertString(ByVal strT As String)
        On Error Resume Next
        ' Errors are ignored, and the text joins the end of the last paragraph without starting a
        ' new one.
        mPara.Append(strT, mFormat).StyleName = mFormat.StyleName
    End Sub

    ''' <summary>
    ''' Appends the text, then a new empty paragraph in style "a" so the next write starts a new
    ''' line; errors are shown in a message box.
    ''' </summary>
    Public Sub InsertLineString(ByVal strT As String)
        Debug.Print(DateAndTime.Timer)
        Try
            mPara.Append(strT, mFormat).StyleName = mFormat.StyleName
            mPara.InsertParagraphAfterSelf("").StyleName = "a"
        Catch ex As Exception
            MessageBox.Show(ex.Message())
        End Try
        Debug.Print(DateAndTime.Timer)

    End Sub
    ''' <summary>
    ''' A count of zero or less writes nothing.
    ''' </summary>
    Public Sub WriteSpace(ByRef iSpace As Short)
        On Error Resume Next
        If (iSpace > 0) Then
            InsertString(Space(iSpace))
            Debug.Print(DateAndTime.Timer)
        End If
    End Sub
    Public Sub NewLine()
        On Error Resume Next

        ' Adds an empty paragraph in style "a", which mPara then returns as the target for later
        ' writes.
        mPara.InsertParagraphAfterSelf("").StyleName = "a"
    End Sub
    ''' <summary>
    ''' Heading formatting in style "1" at 16 point bold; bnTip only decides whether an error is
    ''' shown.
    ''' </summary>
    Public Sub SetTitle1(Optional ByVal bnTip As Boolean = False)
        Try
            With mFormat
                .StyleName = "1"
                .Size = 16
                .Bold = True
                .Script = Script.None
            End With
        Catch ex As Exception
            If (bnTip) Then
                MsgBox(ex.Message())
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Bold 12-point text that stays in body style "a" rather than a heading style.
    ''' </summary>
    Public Sub SetTitle4()
        With mFormat
            .StyleName = "a"
            .Size = 12
            .Bold = True
            .Script = Script.None
        End With
    End Sub
    Public Sub SetTitle2()
        Try
            With mFormat
                .StyleName = "2"
                .Size = 15
                .Bold = True
                .Script = Script.None
            End With
        Catch ex As Exception

        End Try
    End Sub
    Public Sub SetTitle3()
        Try
            With mFormat
                .StyleName = "3"
                .Size = 14
                .Bold = True
                .Script = Script.None
            End With
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes a level-1 heading line, then returns mFormat to body defaults so the following text
    ''' is not formatted as a heading.
    ''' </summary>
    Public Sub WriteT1(ByVal strT As String)
        SetTitle1()
        InsertLineString(strT)
        SetDefault()
    End Sub
    Public Sub WriteT2(ByVal strT As String)
        SetTitle2()
        InsertLineString(strT)
        SetDefault()
    End Sub
    Public Sub WriteT3(ByVal strT As String)

        SetTitle3()
        InsertLineString(strT)
        SetDefault()
    End Sub
    ''' <summary>
    ''' Writes strT as is, with # and &amp; kept literally, on the current line unless LineTrue is
    ''' set, then switches the color to black.
    ''' </summary>
    Public Sub WriteZW(ByVal strT As String, Optional LineTrue As Boolean = False, Optional blnSigle As Boolean = False)
        WriteS(strT, LineTrue)
        Set_Color("black")
    End Sub
    ''' <summary>
    ''' Same as WriteZW, but LineTrue defaults to True, so a line break is added.
    ''' </summary>
    Public Sub WriteZWL(ByVal strT As String, Optional LineTrue As Boolean = True, Optional blnSigle As Boolean = False)
        WriteS(strT, LineTrue)
        Set_Color("black")
    End Sub
    ''' <summary>
    ''' Writes strT with #...# and &amp;...&amp; markup turned into superscript and subscript text.
    ''' </summary>
    Public Sub WriteZW_U_D(ByVal strT As String, Optional LineTrue As Boolean = False)
        WriteS_U_D(strT, LineTrue)
        Set_Color("black")
    End Sub
    Public Sub WriteZWL_U_D(ByVal strT As String, Optional LineTrue As Boolean = True)
        WriteS_U_D(strT, LineTrue)
        Set_Color("black")
    End Sub
    ''' <summary>
    ''' Writes marked-up text in green when blnPass is True and red otherwise, then switches to
    ''' black.
    ''' </summary>
    Public Sub WriteW(ByVal strT As String, Optional blnPass As Boolean = False, Optional LineTrue As Boolean = False, Optional blnSigle As Boolean = False)
        If (blnPass) Then
            Set_Color("green")
        Else
            Set_Color("red")
        End If
        WriteS_U_D(strT, LineTrue)
        Set_Color("black")
    End Sub

    ''' <summary>
    ''' Scans strT once: #text# becomes superscript and &amp;text&amp; becomes subscript. When a
    ''' pair closes, the plain text gathered before it is written, then the note. Whatever follows
    ''' the last complete pair is kept in TempStrW and written at the end. For example, "m#2#"
    ''' writes "m" plain, "2" superscript and an empty tail.
    ''' </summary>
    Public Sub WriteS_U_D(ByVal strT As String, Optional ByVal LineTrue As Boolean = True) '函数：写#Note  #的字符串，并自动设置上下角标 2012 
        Dim bsN As Integer, mLastStrN, mLastStrN_1 As Integer
        Dim tStrN As String, tExpN As Integer, TempStr As String, strH As String
        Dim TempStrW As String

        TempStr = strT  '将输入内容转移到中间量上
        strH = ""
        tStrN = ""
        TempStrW = strT


        For bsN = 1 To Len(strT)

            ' Plain characters gather in strH; they are written only when the next pair closes,
            ' while text after the last pair comes from TempStrW.
            If (Mid$(strT, bsN, 1) <> "#") And (Mid$(strT, bsN, 1) <> "&") Then
                strH = strH & Mid$(strT, bsN, 1)    '普通字符转到strH
            ElseIf Mid$(strT, bsN, 1) = "&" Then    'XXXXXXX&XXXX&
                TempStr = Mid$(strT, bsN + 1, Len(strT) - bsN) '上标目标串
                tExpN = InStr(1, TempStr, "&")             '找下一个特殊符号的位置
                ' An opening & with no closing & stops the scan; the remaining tail, marker
                ' included, is then written as plain text.
                If tExpN = 0 Then Exit For '没有下一个上标、退出
                For mLastStrN_1 = bsN + 1 To Len(strT)  'XXXXXXX和XXXX之间的串，为下标内容
                    If Mid$(strT, mLastStrN_1, 1) <> "&" Then
                        tStrN = tStrN & Mid$(strT, mLastStrN_1, 1)
                    Else
                        WriteS(strH, False) '写正文 
                        strH = ""
                        WriteS_Down(tStrN, False) '写下标文本
                        tStrN = ""
                        TempStrW = Mid$(strT, mLastStrN_1 + 1, Len(strT) - mLastStrN_1)   'XXXXXXX&XXXX&下标XXXX表示上标，
                        ' Moving bsN to the closing marker and jumping to Next makes the scan
                        ' resume just after the pair.
                        bsN = mLastStrN_1
                        GoTo 10
                    End If
                Next
            Else '上标
                TempStr = Mid$(strT, bsN + 1, Len(strT) - bsN)
                tExpN = InStr(1, TempStr, "#")
                ' An unmatched # ends the scan in the same way, so "x#y" is written whole as plain
                ' text.
                If tExpN = 0 Then Exit For
                For mLastStrN = bsN + 1 To Len(strT)
                    If Mid$(strT, mLastStrN, 1) <> "#" Then
                        tStrN = tStrN & Mid$(strT, mLastStrN, 1)
                    Else
                        WriteS(strH, False) '写正文 
                        strH = ""
                        WriteS_Up(tStrN, False) '写上标文本
                        tStrN = ""

                        TempStrW = Mid$(strT, mLastStrN + 1, Len(strT) - mLastStrN)   '#XXXXX#表示上标，
                        bsN = mLastStrN  '将下标指向到第二个
                        GoTo 10
                    End If
                Next
            End If
10:     Next

        ' Writes the tail after the last pair: "a&1&b" writes "a" plain, "1" as subscript, and "b"
        ' here.
        If LineTrue = True Then WriteS(TempStrW, True) Else WriteS(TempStrW, False)
    End Sub
    Public Sub WriteS(ByVal strT As String, Optional ByVal LineTrue As Boolean = False)
        ' LineTrue adds CR LF to the text itself instead of starting a new paragraph as
        ' InsertLineString does.
        If LineTrue = True Then strT = strT & vbCrLf
        InsertString(strT)
    End Sub
    Public Sub WriteS_Up(ByVal strT As String, Optional ByVal LineTrue As Boolean = False)
        SetUpNoteFont()
        If LineTrue = True Then strT = strT & vbCrLf
        InsertString(strT)
        ' SetDefault also restores black, 12 point and style "a", so a color the caller set does
        ' not carry past the note.
        SetDefault()
    End Sub
    Public Sub WriteS_Down(ByVal strT As String, Optional ByVal LineTrue As Boolean = False)
        SetDownNoteFont()
        If LineTrue = True Then strT = strT & vbCrLf
        InsertString(strT)
        SetDefault()
    End Sub
    ''' <summary>
    ''' Creates mDOC under the given name and applies TmpBook.dotx from the bmp folder; errors are
    ''' ignored, so a missing template leaves the document created without it.
    ''' </summary>
    Public Sub initDoc(Optional ByVal FileName As String = "未命名专项方案") '新建word文档 
        On Error Resume Next

        mDOC = Xceed.Words.NET.DocX.Create(FileName, Xceed.Document.NET.DocumentTypes.Document)
        mDOC.ApplyTemplate(My.Application.Info.DirectoryPath & "\bmp\TmpBook.dotx")
    End Sub
    ''' <summary>
    ''' Same as initDoc, but the template is read from the application directory itself.
    ''' </summary>
    Public Sub initDocEX(Optional ByVal FileName As String = "未命名专项方案") '新建word文档 
        On Error Resume Next

        mDOC = Xceed.Words.NET.DocX.Create(FileName, Xceed.Document.NET.DocumentTypes.Document)
        mDOC.ApplyTemplate(My.Application.Info.DirectoryPath & "\TmpBook.dotx")
    End Sub

    ''' <summary>
    ''' For each selected calculation file, writes a heading and appends the file, then fills the
    ''' cover bookmarks, updates fields and saves under the title plus the current time.
    ''' </summary>
    Public Sub SaveDoc(Optional ByVal strTitle As String = "未命名专项方案")
        Dim lIndex As Short
        Dim strFileName As String, H As Integer, M As Integer, S As Integer
        Dim strH As String, strOut As String
        H = Now.Hour
        M = Now.Minute
        S = Now.Second
        On Error Resume Next

        ' Each number is written as two digits, and Replace strips any spaces in the title. For
        ' example, "Plan" saved at 9:05:07 becomes "Plan090507.docx" in the application directory.
        strFileName = strTitle & Format(H, "00") & Format(M, "00") & Format(S, "00") & ".docx"
        strFileName = Replace(strFileName, " ", "")
        strOut = My.Application.Info.DirectoryPath & "\" & strFileName


        ' The loop runs from 1 to the count getNumStr gives for gstrSelected with "," as
        ' separator, taking one entry per pass.
        For lIndex = 1 To getNumStr(gstrSelected, ",") '进行循环

            InsertLineString(vbCrLf)
            SetTitle2()
            ' At most 100 characters of the entry are kept before Trim.
            strH = Trim(Left(GetSubStr(gstrSelected, lIndex, ","), 100))

            If Dir(strH) <> "" Then  '测试目录是否存在，

                ' The heading is the file name as Dir returns it, with ".rtf" removed; a blank
                ' line in front and style "2" set it apart.
                InsertLineString("计算书：" & Replace(Dir(strH), ".rtf", "") & vbCrLf)
            End If
            SetDefault()
            strH = Trim(Left(GetSubStr(gstrSelected, lIndex, ","), 100))
            If Dir(strH) <> "" Then  '测试目录是否存在
                InsertDocFile(strH)
            End If
        Next lIndex

        CreateFace(strTitle)

        ' Fields such as the table of contents are refreshed before saving.
        mDOC.UpdateFields()
        ' Clearing Err discards any errors from the steps above, so only a SaveAs failure is
        ' checked below.
        Err.Clear()
        mDOC.SaveAs(strOut)
        ' The stored path is cleared first, so after a failed save it stays empty; it is set only
        ' when SaveAs succeeds.
        gFangAnFileName = ""
        If Err.Number <> 0 Then
            MsgBox(Err.Description)
            Exit Sub
        End If
        gFangAnFileName = strOut
    End Sub
    ''' <summary>
    ''' Same as SaveDoc but leaves the cover bookmarks and fields untouched.
    ''' </summary>
    Public Sub SaveDocEX(Optional ByVal strTitle As String = "未命名专项方案")
        Dim lIndex As Short
        Dim strFileName As String, H As Integer, M As Integer, S As Integer
        Dim strH As String, strOut As String
        H = Now.Hour
        M = Now.Minute
        S = Now.Second
        On Error Resume Next

        strFileName = strTitle & Format(H, "00") & Format(M, "00") & Format(S, "00") & ".docx"
        strFileName = Replace(strFileName, " ", "")
        strOut = My.Application.Info.DirectoryPath & "\" & strFileName


        For lIndex = 1 To getNumStr(gstrSelected, ",") '进行循环

            InsertLineString(vbCrLf)
            SetTitle2()
            strH = Trim(Left(GetSubStr(gstrSelected, lIndex, ","), 100))

            If Dir(strH) <> "" Then  '测试目录是否存在，

                InsertLineString("计算书：" & Replace(Dir(strH), ".rtf", "") & vbCrLf)
            End If
            SetDefault()
            strH = Trim(Left(GetSubStr(gstrSelected, lIndex, ","), 100))
            If Dir(strH) <> "" Then  '测试目录是否存在
                InsertDocFile(strH)
            End If
        Next lIndex

        Err.Clear()
        mDOC.SaveAs(strOut)
        gFangAnFileName = ""
        If Err.Number <> 0 Then
            MsgBox(Err.Description)
            Exit Sub
        End If
        gFangAnFileName = strOut
    End Sub

    Public Sub SaveDocW(Optional ByVal strTitle As String = "")
        On Error Resume Next

    End Sub
    Public Sub SaveDocForYunNan(Optional ByVal strTitle As String = "")
        On Error Resume Next
        ' Saves to the name given when the document was created, not to a time-stamped name.
        Me.mDOC.Save()
    End Sub
    ''' <summary>
    ''' Fills the cover bookmarks: TitleName at 30 point with what GetSubStr returns for gstrCurPro,
    ''' index 2 and "〗", and FileName at 22 point with the title.
    ''' </summary>
    Public Sub CreateFace(ByRef strTitle)
        On Error Resume Next
        Dim strTmp As String
        strTmp = GetSubStr(gstrCurPro, 2, "〗")
        InsertBookMark("TitleName", strTmp, 30)
        InsertBookMark("FileName", strTitle, 22)
    End Sub
    ''' <summary>
    ''' Merges column col from row through row + mergeRow in the given table, so row 2 with mergeRow
    ''' 1 merges rows 2 and 3. Indices go to the library as given, unlike WritCellText, which
    ''' subtracts 1.
    ''' </summary>
    Sub MergeCell(ByVal table As Int32, ByVal row As Int32, ByVal col As Int32, ByVal mergeRow As Int32)
        '合并单元的
        mDOC.Tables(table).MergeCellsInColumn(col, row, row + mergeRow)
    End Sub
    ''' <summary>
    ''' Returns TableId when insertion succeeds; if it throws, the result is 0, the default for
    ''' Short.
    ''' </summary>
    Public Function InsertTable(ByVal TableId As Short, ByVal NumRow As Short, ByVal NumCol As Short, Optional ByVal blnSigle As Boolean = False) As Short
        Try
            Dim newTable As Table = mDOC.InsertTable(TableId, NumRow, NumCol)
            InsertTable = TableId
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Builds a fixed-width table with cells centered vertically and 9-point text, appends it at
    ''' the end, and adds an empty paragraph after it so later text goes below the table.
    ''' </summary>
    Public Sub InsertTable(ByRef Rows As Integer, ByRef Cols As Integer)
        Dim newTb As Table, widths() As Single
        Dim i As Int32, J As Int32
        Try
            newTb = mDOC.AddTable(Rows, Cols)
            With newTb
                .Alignment = Alignment.left
                .AutoFit = AutoFit.Fixed
                ' Six widths, one per column from left to right.
                ReDim widths(5)
                widths(0) = 40.5262
                widths(1) = 137.7324
                widths(2) = 69.1496
                widths(3) = 69.1496
                widths(4) = 40.5262
                widths(5) = 68.8662
                .SetWidths(widths)
                For i = 0 To .Rows.Count - 1
                    For J = 0 To .ColumnCount - 1
                        .Rows(i).Cells(J).VerticalAlignment = VerticalAlignment.Center
                        ' Paragraphs(J) addresses column J only while each cell holds one
                        ' paragraph, as in a freshly added table.
                        .Rows(i).Paragraphs(J).FontSize(9)
                    Next
                Next
            End With

            mDOC.InsertTable(newTb).InsertParagraphAfterSelf("")
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Works like the two-argument InsertTable, but the table autofits to its contents and five
    ''' preset widths are applied.
    ''' </summary>
    Public Sub InsertStructTable(ByRef Rows As Short, ByRef Cols As Short)
        Dim newTb As Table, widths() As Single
        Dim i As Int32, J As Int32
        Try
            newTb = mDOC.AddTable(Rows, Cols)
            With newTb
                .Alignment = Alignment.left
                .AutoFit = AutoFit.Contents
                ReDim widths(4)
                widths(0) = 55.263
                widths(1) = 40.5262
                widths(2) = 40.5262
                widths(3) = 151.619
                widths(4) = 138.0158
                .SetWidths(widths)
                For i = 0 To .Rows.Count - 1
                    For J = 0 To .ColumnCount - 1
                        .Rows(i).Cells(J).VerticalAlignment = VerticalAlignment.Center
                        .Rows(i).Paragraphs(J).FontSize(9)
                    Next
                Next
            End With
            mDOC.InsertTable(newTb).InsertParagraphAfterSelf("")
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Scans the bookmarks for an exact, case-sensitive name match and appends the value to that
    ''' bookmark's paragraph at the given size; with no match nothing is written.
    ''' </summary>
    Public Sub InsertBookMark(ByRef bkmName As String, ByRef bkmValue As String, ByVal fontsize As Double) '写书签函数
        Dim idex As Integer
        For idex = 0 To mDOC.Bookmarks.Count - 1
            If mDOC.Bookmarks(idex).Name.Equals(bkmName) Then
                mDOC.Bookmarks(bkmName).Paragraph.Append(bkmValue).FontSize(fontsize)
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Inserts tables of contents using switches A, H, O, U and Z, header style "a" and a level
    ''' limit of 2; errors are shown in a message box.
    ''' </summary>
    Public Sub InsertContents()
        Try
            Dim idex As Integer
            For idex = 0 To mDOC.Bookmarks.Count - 1
                If mDOC.Bookmarks(idex).Name.Equals("List") Then

                    ' The bookmark paragraph is set to style "a" before the table of contents is
                    ' placed there.
                    mDOC.Bookmarks("List").Paragraph.StyleName = "a"
                    mDOC.InsertTableOfContents(mDOC.Bookmarks("List").Paragraph, "", TableOfContentsSwitches.A Or TableOfContentsSwitches.H Or TableOfContentsSwitches.O Or TableOfContentsSwitches.U Or TableOfContentsSwitches.Z, "a", 2)
                    Exit For
                End If
            Next
            ' This insertion runs whether or not a List bookmark was found, placing a table of
            ' contents at the current last paragraph.
            mDOC.InsertTableOfContents(mPara(), "", TableOfContentsSwitches.A Or TableOfContentsSwitches.H Or TableOfContentsSwitches.O Or TableOfContentsSwitches.U Or TableOfContentsSwitches.Z, "a", 2)
        Catch ex As Exception
            MsgBox("生成目录" & ex.Message())
        End Try


    End Sub

    ''' <summary>
    ''' Only mFormat is prepared here; mDOC is created later by initDoc or initDocEX.
    ''' </summary>
    Public Sub New()
        mFormat = New Formatting()
    End Sub

End Class
