' Modal dialog that shows a read-only spreadsheet template loaded from the ParamTable row with pSN
' '1012', and optionally lets the user pick values from it. In selection mode, double-clicking a
' cell whose note starts with "V" stores part of that cell's text in slot m(n), and setSelectValue
' rebuilds the combined value and its label. The OK button copies that value to gstrReturnVal.
' ShowMe must be called to set the mode and load the sheet, and it clears gstrReturnVal first, so
' cancelling leaves it empty.
Partial Public Class frmShrinkTemXS

    Private mstrSelectValue As String

    ''' <summary>
    ''' Slots 1 to 11 are filled by the number in a cell note; index 0 is never read.
    ''' </summary>
    Dim m(11) As String

    Dim mblnSelect As Boolean

    Private Sub frmShrinkTemXS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ 65536

        Select Case KeyCode

            Case System.Windows.Forms.Keys.F1 'DoNothing

            Case System.Windows.Forms.Keys.Escape
                Me.Close()

        End Select
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Outside selection mode gstrReturnVal keeps the empty value set by ShowMe.
        If mblnSelect Then gstrReturnVal = mstrSelectValue
        Me.Close()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub

    Private Sub AxCell1_AllowEditCell(ByVal sender As System.Object, ByVal e As AxCELL50Lib._DCell2000Events_AllowEditCellEvent) Handles AxCell1.AllowEditCell
        ' Rejecting every edit keeps the grid read-only.
        e.approve = 0
    End Sub

    Private Sub AxCell1_MouseDClick(ByVal sender As System.Object, ByVal e As AxCELL50Lib._DCell2000Events_MouseDClickEvent) Handles AxCell1.MouseDClick
        If Not mblnSelect Then Exit Sub
        ' Only cells whose note has the form "V" plus a slot number take part; for example, note
        ' "V3" writes to m(3).
        If UCase(Strings.Left(AxCell1.GetCellNote(e.col, e.row, AxCell1.GetCurSheet()), 1)) <> "V" Then Exit Sub
        Dim lPos As Integer = CInt(AxCell1.GetCellNote(e.col, e.row, AxCell1.GetCurSheet()).Substring(1))
        Dim sLine As String = AxCell1.GetCellString(e.col, e.row, AxCell1.GetCurSheet())
        Dim iPos As Integer = InStr(1, sLine, "/")
        ' Index 0 keeps the text before "/", and any other index keeps the text after it; for
        ' example, "12/8" gives "12" or "8". Text without "/" is kept whole.
        If Me.RadioGroup1.SelectedIndex = 0 Then
            If iPos <> 0 Then sLine = Strings.Left(sLine, iPos - 1)
        Else
            If iPos <> 0 Then sLine = Strings.Right(sLine, Len(sLine) - iPos)
        End If
        m(lPos) = sLine
        setSelectValue()
    End Sub

    Private Sub setSelectValue()
        Me.lbShow.Text = "" : mstrSelectValue = ""
        ' For example, m(2)="5" and m(7)="3" give the value "5,3" and the label "M2=5,M7=3"; empty
        ' slots are skipped.
        For i As Integer = 1 To 11
            If m(i) <> "" Then
                If mstrSelectValue = "" Then
                    mstrSelectValue = m(i)
                    Me.lbShow.Text = "M" & i & "=" & m(i)
                Else
                    mstrSelectValue = mstrSelectValue & "," & m(i)
                    Me.lbShow.Text = lbShow.Text & ",M" & i & "=" & m(i)
                End If
            End If
        Next
    End Sub

    Public Function ShowMe(Optional ByRef blnSelect As Boolean = True) As Boolean
        Dim bytData As Byte() = Nothing
        gstrReturnVal = ""
        mblnSelect = blnSelect
        Me.AxCell1.Login("LICENSE_USER", "LICENSE_ID", "LICENSE_SERIAL")
        Me.AxCell1.LocalizeControl(2052)
        Me.AxCell1.ShowSideLabel(0, 0)
        Me.AxCell1.ShowTopLabel(0, 0)
        Me.AxCell1.ShowSheetLabel(0, 0)
        Dim dt As DataTable = GetSQLiteData(MdiMain.sysConn, "select pID,pSN,pTitle,pType,pFile,pRemark from ParamTable where pSN='1012'", "Table")
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt.Rows(0).Item("pFile")) Then bytData = dt.Rows(0).Item("pFile")
            Me.AxCell1.ReadFromBuffer(bytData)
        End If
        dt.Dispose()
        Me.AxCell1.ShowSideLabel(0, 0)
        Me.AxCell1.ShowTopLabel(0, 0)
        Me.AxCell1.ShowSheetLabel(0, 0)
        ' The call blocks until the form closes, and the function returns False because it never
        ' assigns a result.
        Me.ShowDialog(MdiMain.frmM)
    End Function

End Class
