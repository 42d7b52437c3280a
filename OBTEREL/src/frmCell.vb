' Hosts the Cell1 spreadsheet control for a .cll file and lends it to the MDI main window. While
' the form is active, Cell1 sits in the main window's split panel and the main window's toolbar is
' shown. The current file path lives in mstrFileName, which OpenFile and SaveFile set and the save
' commands read. SaveFile also sets mblnSaved, which FormClosing checks to decide whether the form
' may close. Toolbar buttons arrive through Button_Click by name and go to SetAlign or SetFont,
' which walk every selected cell.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility.VB6.Support


Friend Class frmCell
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Path of the current file; it stays empty until OpenFile or SaveFile sets it, and while it is
	''' empty every save opens the save dialog.
	''' </summary>
	Dim mstrFileName As String
	''' <summary>
	''' Horizontal part of the alignment value (1 left, 2 right, 4 centre), kept so a later vertical
	''' button can be combined with it; it starts at 0.
	''' </summary>
	Dim lngT1 As Short
	''' <summary>
	''' Vertical part of the alignment value (8 top, 16 bottom, 32 middle), kept for combining with
	''' the next horizontal button.
	''' </summary>
	Dim lngT2 As Short
	''' <summary>
	''' Set False at the start of each SaveFile call and True only after Cell1.SaveFile runs, so
	''' FormClosing can tell whether the save happened.
	''' </summary>
	Dim mblnSaved As Boolean
    Public Sub ShowMe()
        Me.Show()
    End Sub
    Private Sub frmCell_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        ' These three settings are undone by Deactivate.
        My.Forms.MDIMain.Toolbar2.Visible = True
        My.Forms.MDIMain.AllowDisplayRibbon = False
        My.Forms.MDIMain.MainMenu1.Height = 28
        My.Forms.MDIMain.SplitContainer1.Panel2.Controls.Add(Me.Cell1)
        ' A control added last lies behind the others; the table goes in front of the node editors.
        Me.Cell1.BringToFront()
    End Sub

    Private Sub frmCell_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        My.Forms.MDIMain.Toolbar2.Visible = False
        My.Forms.MDIMain.MainMenu1.Height = 0
        My.Forms.MDIMain.AllowDisplayRibbon = True
        ' Only Cell1 leaves Panel2; the node editors (XtraTabMain) stay. Activated adds Cell1 back each time.
        My.Forms.MDIMain.SplitContainer1.Panel2.Controls.Remove(Me.Cell1)
    End Sub

    Private Sub frmCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.ico3156
        ' A return of 0 only shows a message; the form still loads.
        If Cell1.Login("<CELL_USER>", "<CELL_SERIAL>", "<CELL_LICENSE_KEY>") = 0 Then
            MsgBox("注册失败!", , AppTitle)
        End If
    End Sub
    ''' <summary>
    ''' mstrFileName is not set here, so the first save of a file opened this way asks for a name.
    ''' Both ByRef arguments are left unchanged.
    ''' </summary>
    Public Sub LoadFile(ByRef strFile As String, ByRef strTile As String)
        Me.Show()
        Me.Text = strTile
        Cell1.OpenFile(strFile, "")
        Cell1.SetSheetLabel(0, strTile)
        Cell1.LocalizeControl(2052)
    End Sub

    Private Sub frmCell_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim Response As Short
        Dim blnNotModified As Boolean
        Dim blnRet As Boolean
        blnNotModified = False
        If Cell1.IsModified Then
            ' The style flags add up to the Yes/No/Cancel button set, so the result is 6 for Yes,
            ' 7 for No or 2 for Cancel. Response stays 0 when nothing was modified.
            Response = MsgBox("是否对当前进行的修改存盘？", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, "计算书")
        Else
            blnNotModified = True '未修改过，不部分执行
        End If
        Select Case Response
            Case 6
                blnRet = True
            Case 2
                Cancel = True
            Case Else
                blnRet = False
        End Select
        On Error GoTo ErrHandler '错误处理程序
        ' Yes always goes through Save As, and the form stays open if that save did not complete,
        ' for example when a blank name was entered.
        If blnRet Then
            SaveFile(True)
            Cancel = Not mblnSaved
        End If
        If Response = 0 Then
            Cancel = True
        End If
        ' An unmodified workbook always closes, overriding the Response = 0 case above.
        If blnNotModified = True Then Cancel = False
        eventArgs.Cancel = Cancel
        Exit Sub
' Only errors raised while saving reach here; the form then stays open.
ErrHandler:
        MsgBox("存储文件时错误。", MsgBoxStyle.OkOnly, AppTitle)
        eventArgs.Cancel = True
    End Sub

    ''' <summary>
    ''' Buttons are matched by Name. Each alignment button changes one part and adds the stored
    ''' other part; for example, bottom (lngT2 = 16) and then right gives 2 + 16 = 18.
    ''' </summary>
    Public Sub Button_Click(ByVal Button As ToolStripButton)
        Dim AlignValueTotal As Integer
        Select Case Button.Name
            Case "保存"
                If Trim(mstrFileName) = "" Then
                    SaveFile(False)
                Else
                    ' When a file name is already known, it is saved in place with no dialog.
                    Cell1.SaveFile(mstrFileName, 0)
                End If
            Case "打开"
                If OpenFile() = True Then
                    Cell1.OpenFile(mstrFileName, "")
                End If
            Case "打印"
                Cell1.PrintSheet(1, 0)
            Case "右对齐"
                lngT1 = 2
                AlignValueTotal = 2 + lngT2
                SetAlign(AlignValueTotal)
            Case "置中"
                lngT1 = 4
                AlignValueTotal = 4 + lngT2
                SetAlign(AlignValueTotal)
            Case "左对齐"
                lngT1 = 1
                AlignValueTotal = 1 + lngT2
                SetAlign(AlignValueTotal)
            Case "下对齐"
                lngT2 = 16
                AlignValueTotal = 16 + lngT1
                SetAlign(AlignValueTotal)
            Case "中对齐"
                lngT2 = 32
                AlignValueTotal = 32 + lngT1
                SetAlign(AlignValueTotal)
            Case "上对齐"
                lngT2 = 8
                AlignValueTotal = 8 + lngT1
                SetAlign(AlignValueTotal)
            Case "字体"
                SetFont()
        End Select

    End Sub
    ''' <summary>
    ''' AlignValue is the sum of one horizontal and one vertical flag from Button_Click. It is
    ''' applied to every selected cell except those the check below skips.
    ''' </summary>
    Private Sub SetAlign(ByVal AlignValue As Short)

        With Cell1
            If .WorkbookReadonly = True Then
                MsgBox("只读状态，不能修改", MsgBoxStyle.Critical, AppTitle)
                Exit Sub
            End If

            Dim nStartRow As Integer
            Dim nStartCol As Integer
            Dim nEndRow As Integer
            Dim nEndCol As Integer
            Dim mP1 As Integer
            Dim mP2 As Integer
            Dim nSheet As Integer
            .GetSelectRange(nStartCol, nStartRow, nEndCol, nEndRow)
            nSheet = .GetCurSheet()
            .GetFirstSelectedCell(mP1, mP2)
            ' Do…Loop While runs the body before testing, so the first selected cell is always
            ' handled; the walk stops when GetNextSelectedCell returns 1.
            Do
                If .GetCellInput(mP1, mP2, nSheet) = 5 Then   ' 合并单元格中的单元格不做处理
                Else
                    .SetCellAlign(mP1, mP2, nSheet, AlignValue)
                End If
            Loop While .GetNextSelectedCell(mP1, mP2) <> 1
            .ReDraw()
        End With
    End Sub
    ''' <summary>
    ''' Opens the font dialog prefilled from the top-left cell of the selection, then applies the
    ''' chosen colour, face, size and style to every selected cell. Cancel changes nothing.
    ''' </summary>
    Private Sub SetFont()

        Dim nBackColorOle As Integer
        Dim nSheet As Integer
        Dim l As Integer
        Dim m As Integer
        Dim nFontIndex As Integer
        Dim fname As String
        Dim fsize As Integer
        Dim fStyle As Integer
        Dim nStartRow As Integer
        Dim nStartCol As Integer
        Dim nEndRow As Integer
        Dim nEndCol As Integer
        Dim nSet As System.Windows.Forms.DialogResult
        With Cell1
            If .WorkbookReadonly = True Then
                MsgBox("只读状态，不能修改", MsgBoxStyle.Critical, AppTitle)
                Exit Sub
            End If
            .GetSelectRange(nStartCol, nStartRow, nEndCol, nEndRow)
            nSheet = .GetCurSheet()
            nFontIndex = .GetCellFont(nStartCol, nStartRow, nSheet)
            fsize = CInt(.GetCellFontSize(nStartCol, nStartRow, .GetCurSheet))
            fStyle = .GetCellFontStyle(nStartCol, nStartRow, .GetCurSheet())
            fname = .GetFontName(nFontIndex)
            With cmd1Font
                ' Style bits: 2 bold, 4 italic, 8 underline. A cell style of 10 prefills bold and
                ' underline.
                .Font = FontChangeBold(.Font, CBool(IIf((fStyle And 2) = 2, True, False)))
                .Font = FontChangeItalic(.Font, CBool(IIf((fStyle And 4) = 4, True, False)))
                .Font = FontChangeUnderline(.Font, CBool(IIf((fStyle And 8) = 8, True, False)))
                .Font = FontChangeName(.Font, fname)
                .Font = FontChangeSize(.Font, CSng(fsize))
                nSet = .ShowDialog()
                If nSet = System.Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
                ' The colour is converted to an OLE value because FindColorIndex takes that form.
                nBackColorOle = ColorTranslator.ToOle(.Color)
                ' Rebuilds the style from the same bits; bold plus italic gives 0 + 4 + 2 = 6.
                fStyle = CInt(IIf(.Font.Underline, 8, 0) + IIf(.Font.Italic, 4, 0) + IIf(.Font.Bold, 2, 0))
                fname = .Font.Name
                ' CInt rounds the size, so fractional point sizes are not kept.
                fsize = CInt(.Font.Size)
            End With
            Dim nCell As Integer
            .GetFirstSelectedCell(l, m)
            Do
                If .GetCellInput(l, m, nSheet) = 5 Then   ' 合并单元格中的单元格不做处理
                Else
                    .SetCellTextColor(l, m, nSheet, .FindColorIndex(nBackColorOle, 1))
                    .SetCellFont(l, m, nSheet, .FindFontIndex(fname, 1))
                    .SetCellFontSize(l, m, nSheet, CSng(fsize))
                    .SetCellFontStyle(l, m, nSheet, fStyle)
                    nCell = nCell + 1
                End If
            Loop While .GetNextSelectedCell(l, m) <> 1
            .ReDraw()
        End With
    End Sub

    Public Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click
        If OpenFile() = True Then
            Cell1.OpenFile(mstrFileName, "")
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the dialog is confirmed with a non-blank name. mstrFileName changes
    ''' only then; the caller does the actual load.
    ''' </summary>
    Public Function OpenFile() As Boolean
        Dim sPath As String
        Dim ret As Boolean
        sPath = mduCommon.getCFGPath

        ret = False
        With CommonDialog1Open
            ' Both dialogs get the same folder and filter, so a later save starts where the last
            ' open did.
            If sPath <> "" Then
                CommonDialog1Open.InitialDirectory = sPath
                CommonDialog1Save.InitialDirectory = sPath
            End If

            CommonDialog1Open.Filter = "表格文件(*.cll)|*.cll"
            CommonDialog1Save.Filter = "表格文件(*.cll)|*.cll"

            If CommonDialog1Open.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return False


            ' Copying the name to the save dialog prefills it for a later Save As.
            CommonDialog1Save.FileName = CommonDialog1Open.FileName
            Dim strFile As String
            strFile = CommonDialog1Open.FileName
            If Trim(strFile) = "" Then
            Else
                mstrFileName = strFile
                ret = True
            End If
            Return ret

        End With
    End Function
    ''' <summary>
    ''' Asks for a name when blnSaveAs is True or no file name is known yet; otherwise it reuses
    ''' mstrFileName.
    ''' </summary>
    Private Sub SaveFile(ByRef blnSaveAs As Boolean)
        Dim strFile As String
        Dim blnExtOK As Boolean
        Dim sPath As String
        blnExtOK = False
        ' Reset before any dialog, so an early exit leaves mblnSaved False.
        mblnSaved = False
        sPath = mduCommon.getCFGPath
        With CommonDialog1Open
            '获取文件名，可能需要另存
            If blnSaveAs Or Trim(mstrFileName) = "" Then
                If sPath <> "" Then
                    CommonDialog1Open.InitialDirectory = sPath
                    CommonDialog1Save.InitialDirectory = sPath
                End If
                CommonDialog1Open.Filter = "表格文件(*.cll)|*.cll"
                CommonDialog1Save.Filter = "表格文件(*.cll)|*.cll"
                CommonDialog1Save.ShowDialog()
                CommonDialog1Open.FileName = CommonDialog1Save.FileName
                strFile = CommonDialog1Open.FileName
                ' A blank name exits without saving, which leaves mblnSaved False.
                If Trim(strFile) = "" Then
                    Exit Sub
                Else
                    ' Adds .cll when the name has no dot at all, for example "report" becomes
                    ' "report.cll". A name with another extension gets .cll appended, so
                    ' "report.txt" becomes "report.txt.cll". The check ignores case, so "A.CLL" is
                    ' kept as it is.
                    If InStr(1, strFile, ".") = 0 Then strFile = strFile + ".cll"
                    If Strings.Right(UCase(strFile), 4) <> ".CLL" Then
                        strFile = strFile + ".cll"
                    Else
                        blnExtOK = True
                    End If
                End If
            Else
                strFile = mstrFileName
            End If
        End With
        If strFile <> "" Then
            Cell1.SaveFile(strFile, 0)
            ' The saved path becomes the current file, so later saves go to it without a dialog.
            mstrFileName = strFile
            mblnSaved = True
        End If

    End Sub

    Public Sub mnuFilePrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrint.Click
        Cell1.PrintSheet(1, 0)
    End Sub

    Public Sub mnuFilePrintP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrintP.Click
        Cell1.PrintPreview(1, 0)
    End Sub

    Public Sub mnuFilePrintSet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrintSet.Click
        Cell1.PrintPageSetup()
    End Sub


    Public Sub mnuFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click

        ' This asks for a name only when mstrFileName is empty.
        SaveFile(False)
    End Sub

    Public Sub mnuFileSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSaveAs.Click
        ' This always asks for a name, even when a file is already open.
        SaveFile(True)
    End Sub
End Class
