Imports System.IO
''' <summary>
''' The calculation-book window. clsOutPut.WriteBook creates it as frmBk and shows it; its Load
''' writes the report through gclsOutPut.WriteJSS into the book panel (a BookCon, whose writers
''' this form hands on to), so ClsBK, MyRechTxt2 and InsertBmp reach the same text as frmBk.
''' In word-book mode (blnWordBook) the book is saved to Tmp\Tmp.rtf and the window closes
''' without being shown; otherwise the user saves it as an .rtf or a .docx (the kind the schemes
''' take in) that is listed in the main window's book list and BookSetting.xml.
''' </summary>
Public Class frmBook
    ''' <summary>False: close as soon as the report is written (word-book mode).</summary>
    Public mBlnShow As Boolean = True
    Private mstrFile As String = ""

    Public ReadOnly Property frmBookOut() As TXTextControl.TextControl
        Get
            Return BookOut.frmBookOut
        End Get
    End Property

    Private Sub frmBook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the window that WriteBook made writes the report; the default instance used by
        ' AppSlabJH.WriteJiSuanShu is filled by its caller.
        If frmBk Is Me Then
            InitFormat()
            gclsOutPut.WriteJSS()
            If blnWordBook Then
                SaveWordFile()
            End If
        End If
    End Sub

    Private Sub frmBook_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Closed once Show has returned: closing inside Show disposes the window under it.
        If Not mBlnShow Then
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        End If
    End Sub

    Public Sub InitFormat()
        BookOut.InitFormat()
        Me.Text = gstrCaption
    End Sub

    Public Sub WriteTitle(ByVal strT As String)
        BookOut.WriteTitle(strT)
    End Sub

    Public Sub WriteT1(ByVal strT As String)
        BookOut.WriteT1(strT)
    End Sub

    Public Sub WriteT2(ByVal strT As String)
        BookOut.WriteT2(strT)
    End Sub

    Public Sub WriteT3(ByVal strT As String)
        BookOut.WriteT3(strT)
    End Sub

    Public Sub SetHead_2()
        BookOut.SetHead_2()
    End Sub

    Public Sub SetDefault()
        BookOut.SetDefault()
    End Sub

    Public Sub SetBlackBold()
        BookOut.SetBlackBold()
    End Sub

    Public Sub SetRed_Color()
        BookOut.SetRed_Color()
    End Sub

    Public Sub SetGreen_Color()
        BookOut.SetGreen_Color()
    End Sub

    Public Sub Set_Color(ByVal strT As String)
        BookOut.Set_Color(strT)
    End Sub

    Public Sub WriteZW(ByVal strT As String, Optional ByVal LineTrue As Boolean = False)
        BookOut.WriteZW(strT, LineTrue)
    End Sub

    Public Sub WriteZW_U_D(ByVal strT As String, Optional ByVal LineTrue As Boolean = False)
        BookOut.WriteZW_U_D(strT, LineTrue)
    End Sub

    Public Sub WriteW(ByVal strT As String, Optional ByVal blnPass As Boolean = False, Optional ByVal LineTrue As Boolean = False)
        BookOut.WriteW(strT, blnPass, LineTrue)
    End Sub

    Public Sub WriteS_U_D(ByVal strT As String, Optional ByVal LineTrue As Boolean = True)
        BookOut.WriteS_U_D(strT, LineTrue)
    End Sub

    Public Sub WriteS(ByVal strT As String, Optional ByVal LineTrue As Boolean = False)
        BookOut.WriteS(strT, LineTrue)
    End Sub

    Public Sub WriteS_Up(ByVal strT As String, Optional ByVal LineTrue As Boolean = False)
        BookOut.WriteS_Up(strT, LineTrue)
    End Sub

    Public Sub WriteS_Down(ByVal strT As String, Optional ByVal LineTrue As Boolean = False)
        BookOut.WriteS_Down(strT, LineTrue)
    End Sub

    Public Sub setFont(ByVal blnDefault As Boolean, ByVal CurColor As System.Drawing.Color, Optional ByVal FZ As Integer = -1, Optional ByVal FontB As Boolean = False, Optional ByVal AlignMentX As Short = 0, Optional ByVal FontItalicX As Short = 0, Optional ByVal blnBG As Boolean = False, Optional ByVal strFontName As String = "宋体")
        BookOut.setFont(blnDefault, CurColor, FZ, FontB, AlignMentX, FontItalicX, blnBG, strFontName)
    End Sub

    Public Sub InesertImage(ByVal strFileName As String, Optional ByVal ScaleX As Double = 1.0, Optional ByVal ScaleY As Double = 1.0)
        BookOut.InesertImage(strFileName, ScaleX, ScaleY)
    End Sub

    ''' <summary>
    ''' Returns the caller's TableId, by which the cell and column calls find the table.
    ''' </summary>
    Public Function InsertTable(ByVal TableId As Short, ByVal NumRow As Short, ByVal NumCol As Short) As Short
        BookOut.InsertTable(TableId, NumRow, NumCol)
        Return TableId
    End Function

    Public Sub SetTableAttr(ByVal TableId As Short, ByVal NumRow As Short, ByVal NumCol As Short, ByVal Attr As Short, ByVal Param0 As Object)
        BookOut.SetTableAttr(TableId, NumRow, NumCol, Attr, Param0)
    End Sub

    Public Function SetTabColWidth(ByVal TableId As Short, ByVal NumCol As Short, ByVal ColWidth As Short) As Boolean
        Return BookOut.SetTabColWidth(TableId, NumCol, ColWidth)
    End Function

    Public Function SetTabPos(ByVal TableId As Short, ByVal ColWidth As Short) As Boolean
        Return BookOut.SetTabPos(TableId, ColWidth)
    End Function

    Public Sub WriteCellS(ByVal TableId As Short, ByVal Row As Short, ByVal Col As Short, ByVal strT As String)
        BookOut.WriteCellS(TableId, Row, Col, strT)
    End Sub

    ''' <summary>
    ''' Saves the book to strFile (.docx as WordprocessingML, else RTF), or to a file the user picks
    ''' (.rtf or .docx) when strFile is empty, and lists it in the main window's book list
    ''' (BookSetting.xml). False when the user cancels.
    ''' </summary>
    Public Function SaveBook(ByVal strFile As String) As Boolean
        If strFile = "" Then
            Dim dlg As New SaveFileDialog
            Dim strName As String = Me.Text
            Dim ch As Char
            For Each ch In System.IO.Path.GetInvalidFileNameChars()
                strName = strName.Replace(ch, "_"c)
            Next
            dlg.Filter = "计算书(*.rtf)|*.rtf|计算书(*.docx)|*.docx"
            dlg.InitialDirectory = app.path()
            ' No extension: the chosen type adds its own.
            dlg.FileName = strName
            If dlg.ShowDialog(Me) <> DialogResult.OK Then
                Return False
            End If
            strFile = dlg.FileName
        End If
        If LCase(System.IO.Path.GetExtension(strFile)) = ".docx" Then
            frmBookOut.Save(strFile, TXTextControl.StreamType.WordprocessingML)
        Else
            frmBookOut.Save(strFile, TXTextControl.StreamType.RichTextFormat)
        End If
        mstrFile = strFile
        If MdiMain.frmM IsNot Nothing Then
            MdiMain.frmM.AddCalcuBook(Me.Text, strFile)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Saves the book to Tmp\Tmp.rtf beside the program, the file that OkCancel hands to Word or
    ''' to the merge dialog, and returns its path.
    ''' </summary>
    Private Function SaveWordFile() As String
        Dim strDir As String = Application.StartupPath & "\Tmp\"
        If Not Directory.Exists(strDir) Then
            Directory.CreateDirectory(strDir)
        End If
        frmBookOut.Save(strDir & "Tmp.rtf", TXTextControl.StreamType.RichTextFormat)
        Return strDir & "Tmp.rtf"
    End Function

    ''' <summary>
    ''' Saves the book to Tmp\Tmp.rtf and opens it with the program the system has for .rtf files.
    ''' </summary>
    Public Sub OpenFileByWord()
        Dim strFil As String = SaveWordFile()
        Try
            Process.Start(strFil)
        Catch ex As Exception
            MsgBox("无法打开计算书文件:" & strFil & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveBook(mstrFile)
    End Sub

    Private Sub btnSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAs.Click
        SaveBook("")
    End Sub

    Private Sub btnWord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWord.Click
        OpenFileByWord()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        frmBookOut.Print(Me.Text)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
