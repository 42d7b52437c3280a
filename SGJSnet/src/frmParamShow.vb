' Shows a reference document stored as a blob in the SQLite ParamTable, found by its SN, either as
' rich text in refBook or as a spreadsheet in AxCell1. In selection mode, a click on a spreadsheet
' cell passes a value back. ComboBoxEdit1's index is the shared switch: 0 means the text control
' and any other value means the spreadsheet. ShowRef, SaveRef, btOpen_Click and SizeMyForm all
' branch on it. A caller must set SN and the mode through ShowMe or ShowMe2 before ShowRef reads
' the row. A picked value is handed out through gstrReturnVal, and then the form closes.
Imports System.Data.SQLite
Imports AxCELL50Lib

Partial Public Class frmParamShow

    ''' <summary>
    ''' Holds the pSN key of the ParamTable row. ShowMe and ShowMe2 set it before ShowRef runs.
    ''' </summary>
    Private SN As String
    ''' <summary>
    ''' Only ShowMe2 sets this flag. ShowMe leaves it at its current value, so a new form opened
    ''' that way cannot pick values.
    ''' </summary>
    Private mblnSelect As Boolean
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        refBook.ViewMode = TXTextControl.ViewMode.PageWidth
        refBook.CreateControl()
    End Sub


    ''' <summary>
    ''' Opens read-only text mode. It does not call ShowRef itself; the Shown handler does that,
    ''' because the index is 0.
    ''' </summary>
    Public Sub ShowMe(ByVal pSN As String)

        ' Setting the index raises SelectedIndexChanged, which already toggles the two viewers, so
        ' the Visible lines below repeat that result.
        ComboBoxEdit1.SelectedIndex = 0
        ComboBoxEdit1.Enabled = False
        refBook.Visible = IIf(ComboBoxEdit1.SelectedIndex = 0, True, False)
        refBook.ViewMode = TXTextControl.ViewMode.PageWidth
        refBook.EditMode = TXTextControl.EditMode.ReadOnly
        refBook.Text = ""
        AxCell1.Login("ExampleLicensee", "00000000", "0000-0000-0000-0000")
        AxCell1.LocalizeControl(2052)
        AxCell1.Visible = IIf(ComboBoxEdit1.SelectedIndex = 0, False, True)
        AxCell1.WorkbookReadonly = True
        GroupControl1.Top = 200
        GroupControl1.Visible = False
        SN = pSN
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens spreadsheet mode as a small fixed tool window. It loads the content before the modal
    ''' dialog starts, because the Shown handler only loads text mode.
    ''' </summary>
    Public Sub ShowMe2(ByVal pSN As String, Optional blnSelect As Boolean = True)

        mblnSelect = blnSelect
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Width = 500
        Me.Height = 500
        ComboBoxEdit1.SelectedIndex = 1
        ComboBoxEdit1.Enabled = False
        refBook.Visible = IIf(ComboBoxEdit1.SelectedIndex = 0, True, False)
        refBook.Text = ""
        refBook.Enabled = False
        AxCell1.Login("ExampleLicensee", "00000000", "0000-0000-0000-0000")
        AxCell1.LocalizeControl(2052)
        AxCell1.RdonlyCellColor = &HFFFFFF
        AxCell1.ShowSideLabel(0, 0)
        AxCell1.ShowTopLabel(0, 0)
        AxCell1.ShowSheetLabel(0, 0)
        AxCell1.Visible = IIf(ComboBoxEdit1.SelectedIndex = 0, False, True)
        ' Starts from a blank 2-by-2 grid. ShowRef then replaces it with ReadFromBuffer, or with
        ' ResetContent when the row has no file.
        AxCell1.SetCols(2, 0)
        AxCell1.SetRows(2, 0)
        AxCell1.Clear(32)
        GroupControl1.Visible = False
        SN = pSN
        ShowRef()
        Me.ShowDialog(MdiMain.frmM)
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        If ComboBoxEdit1.SelectedIndex = 0 Then
            AxCell1.Visible = False
            refBook.Visible = True
        Else
            AxCell1.Visible = True
            refBook.Visible = False
        End If
    End Sub

    Private Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
    End Sub

    Public Sub ShowRef()
        ' Doubling each apostrophe lets SN sit inside the quoted SQL literal. The pFile blob is
        ' read from the first matching row only.
        Dim drw As System.Data.DataTable = GetSQLiteData(MdiMain.sysConn, "select pID,pSN,pTitle,pType,pFile,pRemark from ParamTable where pSN='" + Replace(SN, "'", "''") + "'", "Table")
        Dim bytes As Byte() = Nothing

        If drw.Rows.Count > 0 Then
            If Not IsDBNull(drw.Rows(0)("pFile")) Then
                bytes = DirectCast(drw.Rows(0)("pFile"), Byte())
            End If

            ' A row with a null pFile empties only the viewer of the current mode and skips
            ' resizing.
            If bytes Is Nothing Then
                If ComboBoxEdit1.SelectedIndex = 0 Then
                    refBook.Text = ""
                Else
                    AxCell1.ResetContent()
                End If
            Else
                If ComboBoxEdit1.SelectedIndex = 0 Then
                    ' Select activates the text control before it loads the RTF bytes.
                    If refBook.Selection Is Nothing Then
                        refBook.Select()
                    End If
                    refBook.Load(bytes, TXTextControl.BinaryStreamType.RichTextFormat)
                Else
                    AxCell1.ReadFromBuffer(bytes)
                    AxCell1.RdonlyCellColor = &HFFFFFF
                    AxCell1.ShowSideLabel(0, 0)
                    AxCell1.ShowTopLabel(0, 0)
                    AxCell1.ShowSheetLabel(0, 0)
                End If
                SizeMyForm()
            End If
            TextBox1.Text = drw.Rows(0)("pTitle")
            TextBox2.Text = drw.Rows(0)("pSN")
        Else
            ' When no row matches, the title is blank and the SN box still shows the requested
            ' key, so a later save would insert it.
            TextBox1.Text = ""
            TextBox2.Text = SN
        End If

        Me.Text = TextBox1.Text
        drw.Dispose()
        bytes = Nothing
    End Sub
    ''' <summary>
    ''' Writes the current viewer's content and title to ParamTable. It returns True after a
    ''' successful write and False after an exception.
    ''' </summary>
    Private Function SaveRef() As Boolean
        Dim bytes As Byte() = Nothing
        Dim sr As SQLiteCommand
        Try
            If TextBox2.Text.ToString = "" Then
                MsgBox("请输入SN！", MsgBoxStyle.OkOnly, "提示！")
                ' Exit Try jumps past every assignment to SaveRef, so the function returns False
                ' and shows no failure message.
                Exit Try
            End If
            If TextBox1.Text.ToString = "" Then
                MsgBox("请输入标题！", MsgBoxStyle.OkOnly, "提示！")
                Exit Try
            End If
            Dim rtnValS As String = GetSQLiteString(MdiMain.sysConn, "Select Count(*) as cn From ParamTable where pSN='" + Replace(TextBox2.Text.ToString, "'", "''") + "'")
            sr = New SQLiteCommand
            sr.Connection = MdiMain.sysConn
            sr.CommandType = CommandType.Text
            ' Val turns the count string into a number. An existing SN is updated and keeps its
            ' pType, while a new SN is inserted with the mode index as pType.
            If Val(rtnValS) > 0 Then
                sr.CommandText = "Update ParamTable Set pFile=@pfile,pTitle=@ptitle Where pSN=@psn"
            Else
                sr.CommandText = "Insert Into ParamTable (pSN,pType,pFile,pTitle) Values (@psn,@ptype,@pfile,@ptitle)"
                sr.Parameters.Add("@ptype", DbType.Int32).Value = ComboBoxEdit1.SelectedIndex
            End If

            sr.Parameters.Add("@psn", DbType.String).Value = TextBox2.Text

            If ComboBoxEdit1.SelectedIndex = 0 Then
                refBook.Save(bytes, TXTextControl.BinaryStreamType.RichTextFormat)
            Else
                AxCell1.SaveToBuffer(bytes)
            End If

            ' Takes bytes as filled by the save call above, in RTF for text mode and in the cell
            ' buffer format otherwise.
            sr.Parameters.Add("@pfile", DbType.Binary).Value = bytes
            sr.Parameters.Add("@ptitle", DbType.String).Value = TextBox1.Text
            Dim i As Integer = sr.ExecuteNonQuery()
            sr.Dispose()
            SaveRef = True
            MsgBox("成功完成保存操作！", MsgBoxStyle.OkOnly, "提示！")
        Catch ex As Exception
            SaveRef = False
            MsgBox("没有完成保存操作！", MsgBoxStyle.OkOnly, "提示！")
        End Try
    End Function

    ''' <summary>
    ''' The file filter follows the mode: Word files load into refBook and cell files load into
    ''' AxCell1.
    ''' </summary>
    Private Sub btOpen_Click(sender As Object, e As EventArgs) Handles btOpen.Click
        If ComboBoxEdit1.SelectedIndex = 0 Then
            OpenFileDialog1.Filter = "WORD文件(*.DOC;*.DOCX)|*.DOC;*.DOCX"
        Else
            OpenFileDialog1.Filter = "CELL文件(*.CLL)|*.CLL"
        End If
        Dim result As DialogResult = OpenFileDialog1.ShowDialog()
        If result = DialogResult.OK Then
            If Not OpenFileDialog1.FileName = "" Then
                If ComboBoxEdit1.SelectedIndex = 0 Then
                    refBook.Load(OpenFileDialog1.FileName, TXTextControl.StreamType.MSWord)
                Else
                    AxCell1.OpenFile(OpenFileDialog1.FileName, "")
                    ' After opening a file, the same display settings are applied again as in
                    ' ShowRef.
                    AxCell1.RdonlyCellColor = &HFFFFFF
                    AxCell1.ShowSideLabel(0, 0)
                    AxCell1.ShowTopLabel(0, 0)
                    AxCell1.ShowSheetLabel(0, 0)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sizes the form to the content. Text mode uses the page width minus the left and right
    ''' margins. Spreadsheet mode sums the widths of columns 1 to count-1 and the heights of rows 1
    ''' to count-1, then adds fixed extra space. For example, column widths of 80 and 120 give a
    ''' form width of 236.
    ''' </summary>
    Private Sub SizeMyForm()
        Dim i As Integer
        Dim W1 As Long = 0
        Dim H1 As Long = 0

        If ComboBoxEdit1.SelectedIndex = 0 Then
            Dim psize As Size = refBook.PageSize
            W1 = psize.Width - (refBook.PageMargins.Left + refBook.PageMargins.Right)
            Me.Width = W1
        Else
            For i = 1 To AxCell1.GetCols(0) - 1
                W1 += AxCell1.GetColWidth(1, i, 0)
            Next i
            For i = 1 To AxCell1.GetRows(0) - 1
                H1 += AxCell1.GetRowHeight(1, i, 0)
            Next i
            Me.Width = W1 + 20 + 16
            Me.Height = H1 + 20 + 46
        End If
    End Sub

    ''' <summary>
    ''' Setting approve to 0 refuses every edit, so the grid stays read-only.
    ''' </summary>
    Private Sub AxCell1_AllowEditCell(sender As Object, e As _DCell2000Events_AllowEditCellEvent) Handles AxCell1.AllowEditCell
        e.approve = 0
    End Sub

    Private Sub AxCell1_ButtonCellClicked(sender As Object, e As _DCell2000Events_ButtonCellClickedEvent) Handles AxCell1.ButtonCellClicked
        If mblnSelect = True Then
            ' The cell text goes through GetMidValue, so a range such as "10-20" returns its
            ' midpoint.
            gstrReturnVal = GetMidValue(AxCell1.GetCellString(AxCell1.GetCurrentCol, AxCell1.GetCurrentRow, AxCell1.GetCurSheet))
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Picks a value by the cell note: "c" returns the range midpoint, an ASCII or full-width comma
    ''' returns the row's comma-marked cells, and a data type of 2 returns the raw text.
    ''' </summary>
    Private Sub AxCell1_MouseDClick(sender As Object, e As _DCell2000Events_MouseDClickEvent) Handles AxCell1.MouseDClick
        If mblnSelect = True Then
            ' The note is read from sheet 0, but the cell string comes from the current sheet.
            If AxCell1.GetCellNote(e.col, e.row, 0) = "c" Then
                gstrReturnVal = GetMidValue(AxCell1.GetCellString(e.col, e.row, AxCell1.GetCurSheet))
                Me.Close()
            ElseIf AxCell1.GetCellNote(e.col, e.row, 0) = "," Or AxCell1.GetCellNote(e.col, e.row, 0) = "，" Then
                gstrReturnVal = GetValueS(e.row)
                Me.Close()
            ElseIf AxCell1.GetCellDataType(e.col, e.row, AxCell1.GetCurSheet) = 2 Then
                gstrReturnVal = AxCell1.GetCellString(e.col, e.row, AxCell1.GetCurSheet)
                Me.Close()
            End If
        End If
    End Sub

    Private Sub AxCell1_MouseMoving(sender As Object, e As _DCell2000Events_MouseMovingEvent) Handles AxCell1.MouseMoving

    End Sub

    ''' <summary>
    ''' Returns the midpoint of a range written with a tilde, a full-width tilde, or a hyphen after
    ''' the first character. Other text comes back unchanged.
    ''' </summary>
    Private Function GetMidValue(ByVal pText As String) As String
        If InStr(1, pText, "-") > 1 Or InStr(1, pText, "～") <> 0 Or InStr(1, pText, "~") <> 0 Then
            Dim BegText As Double
            Dim EndText As Double
            pText = Replace(pText, "～", "&")
            pText = Replace(pText, "~", "&")
            ' Replace with Start 2 returns the text from position 2 onward and changes the first
            ' hyphen there, so the first character is added back. For example, "10-20" becomes
            ' "10&20"; then BegText is 10, EndText is 20, and the result is 15.
            If InStr(1, pText, "&") = 0 Then pText = Strings.Left(pText, 1) & Replace(pText, "-", "&", 2, 1)
            BegText = Strings.Left(pText, InStr(1, pText, "&") - 1)
            EndText = Strings.Right(pText, Len(pText) - InStr(1, pText, "&"))
            ' Assigning the Double to the String result converts the midpoint to text.
            GetMidValue = (BegText + EndText) / 2
        Else
            GetMidValue = pText
        End If
    End Function

    ''' <summary>
    ''' Joins, with commas, the text of every comma-noted cell in the row on sheet 0. For example,
    ''' "A" in column 2 and "B" in column 4 build ",A,B", and the leading comma is cut to give
    ''' "A,B".
    ''' </summary>
    Private Function GetValueS(ByVal iRow As Long) As String
        GetValueS = ""
        Dim c As Long
        For c = 1 To AxCell1.GetCols(0) - 1
            If AxCell1.GetCellNote(c, iRow, 0) = "," Or AxCell1.GetCellNote(c, iRow, 0) = "，" Then
                GetValueS = GetValueS & "," & AxCell1.GetCellString(c, iRow, 0)
            End If
        Next
        If GetValueS.Substring(0, 1) = "," Then
            GetValueS = GetValueS.Substring(1)
        End If
    End Function

    Private Sub frmParamShow_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' In text mode, each activation gives the focus back to refBook.
        If ComboBoxEdit1.SelectedIndex = 0 Then
            refBook.Focus()
        Else

        End If
    End Sub


    ''' <summary>
    ''' Loads text mode once the dialog is visible. Spreadsheet mode was already loaded by ShowMe2.
    ''' </summary>
    Private Sub frmParamShow_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If ComboBoxEdit1.SelectedIndex = 0 Then
            ShowRef()
        End If
    End Sub

    Private Sub refBook_VScroll(sender As Object, e As EventArgs) Handles refBook.VScroll

    End Sub
End Class
