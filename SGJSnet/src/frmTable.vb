' A pick-list dialog that shows a read-only grid of bearing-capacity values from the ParamTable in
' the SQLite database and hands the chosen value back through gstrReturnVal. Choosing a soil type
' in ComboBoxEdit1 maps it to a pSN key, and ShowRef reads that row's pFile bytes into AxCell1. A
' button-cell click or a cell double-click stores a value and closes the form, and the cell note
' decides whether one cell, a range's first number or a comma-joined row is returned. Escape
' closes the form without setting a value.
Option Strict Off
Option Explicit On
Imports System.Data.SQLite
Partial Friend Class frmTable

    ''' <summary>
    ''' Loads the grid stored as bytes in pFile for the given pSN, with single quotes doubled so the
    ''' key stays inside the SQL literal. With no matching row the grid keeps what it had, and with
    ''' a null pFile it is cleared.
    ''' </summary>
    Private Sub ShowRef(ByVal SN As String)
        Dim rs As DataTable
        Dim imgByte() As Byte = Nothing

        '从数据库中取出字节流
        rs = GetSQLiteData(MdiMain.sysConn, "select pID,pSN,pTitle,pType,pFile,pRemark from ParamTable where pSN='" & Replace(SN, "'", "''") & "'", "Table")
        If rs.Rows.Count > 0 Then
            If IsDBNull(rs.Rows(0).Item("pFile")) = False Then
                imgByte = rs.Rows(0).Item("pFile")
            End If

            If imgByte Is Nothing Then
                AxCell1.ResetContent()
            Else
                AxCell1.ReadFromBuffer(imgByte)
                ' The display settings are set again after every buffer load, matching those set
                ' in Load.
                AxCell1.RdonlyCellColor = RGB(255, 255, 255)
                AxCell1.ShowSideLabel(0, 0)
                AxCell1.ShowTopLabel(0, 0)
                AxCell1.ShowSheetLabel(0, 0)
            End If
        End If
        rs.Dispose()

        imgByte = Nothing
    End Sub
    Private Sub setSuportCharacter()
        ' Each index picks a label text and one pSN key, and an index outside 0 to 6 changes
        ' nothing.
        Select Case ComboBoxEdit1.SelectedIndex
            Case 0 '岩石
                Label3.Text = "岩石承载力特征值fk(kPa)"
                ShowRef("1082")
            Case 1 '碎石土
                Label3.Text = "碎石土承载力特征值fk(kPa)"
                ShowRef("1084")
            Case 2 '砂土
                Label3.Text = "砂土承载力特征值fk(kPa)"
                ShowRef("1086")
            Case 3 '粘性土
                Label3.Text = "粘性土承载力特征值fk(kPa)"
                ShowRef("1088")
            Case 4 '素填土
                Label3.Text = "素填土承载力特征值fk(kPa)"
                ShowRef("1090")
            Case 5 '花岗岩类残积土
                Label3.Text = "花岗岩类残积土承载力特征值fk(kPa)"
                ShowRef("1092")
            Case 6 '新近堆积黄土
                Label3.Text = "新近堆积黄土承载力特征值fk(kPa)"
                ShowRef("1094")
        End Select
    End Sub

    Private Sub frmTable_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        AxCell1.Login("ExampleUser", "<SERIAL_NUMBER>", "<LICENSE_KEY>")
        AxCell1.LocalizeControl(2052)

        ' Read-only cells show white, and the side, top and sheet labels are hidden.
        AxCell1.RdonlyCellColor = RGB(255, 255, 255)
        AxCell1.ShowSideLabel(0, 0)
        AxCell1.ShowTopLabel(0, 0)
        AxCell1.ShowSheetLabel(0, 0)
        ' Setting the index raises SelectedIndexChanged, so the table for index 3 is shown as the
        ' form opens.
        ComboBoxEdit1.SelectedIndex = 3
    End Sub

    Private Sub frmTable_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.F1
                ' F1 is taken with no action.
                Exit Sub
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        Dim Shift As Short = CShort(e.KeyData \ &H10000)
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        setSuportCharacter()
    End Sub

    Private Sub AxCell1_AllowEditCell(sender As Object, e As AxCELL50Lib._DCell2000Events_AllowEditCellEvent) Handles AxCell1.AllowEditCell
        ' Zero refuses every edit, so the grid is only used for picking.
        e.approve = 0
    End Sub

    Private Sub AxCell1_ButtonCellClicked(sender As Object, e As AxCELL50Lib._DCell2000Events_ButtonCellClickedEvent) Handles AxCell1.ButtonCellClicked
        '有脚标的，截取脚标前的
        gstrReturnVal = GetMidValue(AxCell1.GetCellString(AxCell1.GetCurrentCol(), AxCell1.GetCurrentRow(), AxCell1.GetCurSheet))
        Me.Close()
    End Sub

    Private Sub AxCell1_MouseDClick(sender As Object, e As AxCELL50Lib._DCell2000Events_MouseDClickEvent) Handles AxCell1.MouseDClick
        ' The note on sheet 0 picks the rule. "c" returns the range start, and an ASCII or
        ' full-width comma returns all noted cells of the row. Otherwise only a cell whose data
        ' type is 2 is returned as shown.
        If AxCell1.GetCellNote(e.col, e.row, 0) = "c" Then

            '有脚标的，截取脚标前的
            gstrReturnVal = GetMidValue(AxCell1.GetCellString(e.col, e.row, AxCell1.GetCurSheet))
            Me.Close()
        ElseIf AxCell1.GetCellNote(e.col, e.row, 0) = "," Or AxCell1.GetCellNote(e.col, e.row, 0) = "，" Then
            '显示行的全部注解
            gstrReturnVal = GetValueS(e.row)

            Me.Close()
        Else
            If AxCell1.GetCellDataType(e.col, e.row, AxCell1.GetCurSheet) = 2 Then
                gstrReturnVal = AxCell1.GetCellString(e.col, e.row, AxCell1.GetCurSheet)
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reduces a range to its first number. For "100-200" there is no "&amp;", so the first
    ''' character "1" is joined to Replace from position 2, which yields "00&amp;200". That gives
    ''' "100&amp;200", and the text left of "&amp;" becomes 100. A leading minus, as in "-5", is not
    ''' taken as a range because the test needs the hyphen past position 1. "≥300" returns "300".
    ''' </summary>
    Private Function GetMidValue(ByVal pText As String) As String
        Dim firstVal As Double
        Dim lastVal As Double
        If InStr(1, pText, "-") > 1 Or InStr(1, pText, "～") <> 0 Or InStr(1, pText, "~") <> 0 Then
            pText = Replace(pText, "～", "&")
            pText = Replace(pText, "~", "&")
            If InStr(1, pText, "&") = 0 Then pText = Strings.Left(pText, 1) & Replace(pText, "-", "&", 2, 1)
            firstVal = Strings.Left(pText, InStr(1, pText, "&") - 1)
            lastVal = Strings.Right(pText, Len(pText) - InStr(1, pText, "&"))
            ' The Double is turned back into a string on return, so "1.50" comes back as "1.5".
            Return firstVal
        ElseIf InStr(1, pText, "≥") <> 0 Then
            Return pText.Replace("≥", "")
        Else

            Return pText
        End If

    End Function

    Private Function GetValueS(ByVal iRow As Long) As String
        Dim i As Long
        GetValueS = ""
        ' Column 0 is skipped. Each cell noted with either comma is added after a comma, and the
        ' leading comma is removed below.
        For i = 1 To AxCell1.GetCols(0) - 1
            If AxCell1.GetCellNote(i, iRow, 0) = "," Or AxCell1.GetCellNote(i, iRow, 0) = "，" Then
                GetValueS = GetValueS & ("," & AxCell1.GetCellString(i, iRow, 0))
            End If
        Next i
        If GetValueS.Substring(0, 1) = "," Then
            GetValueS = GetValueS.Substring(1)
        End If
    End Function
End Class
