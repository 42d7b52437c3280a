' Moves the steel-quantity inputs of the frmGeGouPeg form in either direction between its seven
' grid tables (with their matching spin-edit counts) and the keyed values stored through Data.
' With blnToData set it saves: each spin edit's text goes under a "…类型数" key, and each table
' column is flattened into one comma-joined string under "<group>参数.<column name>". Otherwise it
' loads: found keys are split back into cells row by row, and absent keys reset the spin edit to
' "1" and fill every row of that column with a fixed default. A column's index alone decides its
' key, so the name lists in the save and load halves must match position for position. The form is
' reached late-bound through an Object, and only a form named frmGeGouPeg (in any letter case) is
' handled; any other name does nothing.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Partial Public Class frmGeGouPeg
    Inherits BaseForm

    ''' <summary>
    ''' blnToData picks the direction: True copies form to Data, False copies Data to form. clsForm
    ''' is typed Object, so every member used below (SpinEdit1 to SpinEdit7, dt1 to dt7) is looked
    ''' up at run time; a form without one of them fails only when that line is reached.
    ''' </summary>
    Private Sub UpdateDataSteel(ByVal blnToData As Boolean, ByVal clsForm As Object)
        Dim strTemp As String = Nothing
        ' Holds the key suffix for each column index of the table being processed. It is refilled
        ' before each group; only its first three to five slots are written, and slots not
        ' rewritten keep the previous group's names.
        Dim arySel(20) As String
        ' Column index within the current table; it also selects the key suffix from arySel.
        Dim Health As Integer
        Dim Row As Integer
        ' Receives Data.FindValue results during loading, where -1 means the key is absent.
        Dim lngIndex As Long = Nothing
        With clsForm
            If blnToData = True Then
                ' UCase makes the name test case-insensitive, so "frmGeGouPeg" and "FRMGEGOUPEG"
                ' both match.
                Select Case UCase(.Name)
                    Case "FRMGEGOUPEG"

                        '获取值,设定纵向钢筋数量
                        Data.SetValue("纵向钢筋类型数", CStr(.SpinEdit1.Text), "")
                        ' Position matters: column 0 of dt1 is saved under "纵向钢筋参数.序号", column 1
                        ' under "纵向钢筋参数.直径", and so on, so the table's column order must follow
                        ' this list.
                        arySel(0) = "序号"
                        arySel(1) = "直径"
                        arySel(2) = "根数"
                        ' Each column becomes one key holding its cells joined by commas in row
                        ' order. For example, a 直径 column with cells "8", "", "10" is saved as
                        ' "8,,10".
                        For Health = 0 To .dt1.Columns.Count - 1
                            ' Reset for each column so pieces from the previous column do not
                            ' carry over.
                            strTemp = ""
                            For Row = 0 To .dt1.Rows.Count - 1
                                ' Cells that are blank or hold only spaces are stored as empty
                                ' pieces, so later values keep their position. Other values are
                                ' stored untrimmed.
                                If Trim(.dt1.Rows(Row).Item(Health).ToString) <> "" Then
                                    ' The first row starts the string with no leading comma, so N
                                    ' rows give N pieces separated by N-1 commas.
                                    If Row = 0 Then
                                        strTemp = .dt1.Rows(Row).Item(Health).ToString
                                    Else
                                        strTemp = strTemp & "," & .dt1.Rows(Row).Item(Health).ToString
                                    End If
                                ElseIf Row > 0 Then
                                    ' A blank first row adds nothing and the next row then adds a
                                    ' comma before its value. For example, cells "", "8", ""
                                    ' become ",8,", which still splits into three pieces.
                                    strTemp = strTemp & ","
                                End If
                            Next Row
                            ' A column with no filled cells is still written.
                            Data.SetValue("纵向钢筋参数." & arySel(Health), strTemp, "")
                        Next

                        '获取值,设定拉筋类型数
                        Data.SetValue("拉筋类型数", CStr(.SpinEdit2.Text), "")
                        ' The 拉筋 table has four columns; any column past index 3 would take its
                        ' suffix from the slot the earlier group left behind.
                        arySel(0) = "序号"
                        arySel(1) = "直径"
                        arySel(2) = "梁宽"
                        arySel(3) = "根数"
                        ' Every row of dt2 is saved, however many types SpinEdit2 shows; the spin
                        ' value is stored separately and does not limit the loop.
                        For Health = 0 To .dt2.Columns.Count - 1
                            strTemp = ""
                            For Row = 0 To .dt2.Rows.Count - 1
                                If Trim(.dt2.Rows(Row).Item(Health).ToString) <> "" Then
                                    If Row = 0 Then
                                        strTemp = .dt2.Rows(Row).Item(Health).ToString
                                    Else
                                        strTemp = strTemp & "," & .dt2.Rows(Row).Item(Health).ToString
                                    End If
                                ElseIf Row > 0 Then
                                    strTemp = strTemp & ","
                                End If
                            Next Row
                            ' Each column overwrites the previous value stored under its key, so
                            ' saving twice leaves only the latest grid contents.
                            Data.SetValue("拉筋参数." & arySel(Health), strTemp, "")
                        Next

                        '获取值,设定吊筋筋类型数
                        Data.SetValue("吊筋类型数", CStr(.SpinEdit3.Text), "")
                        ' 吊筋 uses four columns, ending with the bar length (钢筋长度).
                        arySel(0) = "序号"
                        arySel(1) = "直径"
                        arySel(2) = "根数"
                        arySel(3) = "钢筋长度"
                        For Health = 0 To .dt3.Columns.Count - 1
                            strTemp = ""
                            For Row = 0 To .dt3.Rows.Count - 1
                                If Trim(.dt3.Rows(Row).Item(Health).ToString) <> "" Then
                                    If Row = 0 Then
                                        strTemp = .dt3.Rows(Row).Item(Health).ToString
                                    Else
                                        strTemp = strTemp & "," & .dt3.Rows(Row).Item(Health).ToString
                                    End If
                                ElseIf Row > 0 Then
                                    strTemp = strTemp & ","
                                End If
                            Next Row
                            ' Keys follow the pattern "吊筋参数.<name>", which the loading half must
                            ' repeat exactly to find them again.
                            Data.SetValue("吊筋参数." & arySel(Health), strTemp, "")
                        Next

                        '获取值,设定箍筋筋类型数
                        Data.SetValue("箍筋类型数", CStr(.SpinEdit4.Text), "")
                        ' 箍筋 is the only group here with five columns, filling arySel(0) to
                        ' arySel(4).
                        arySel(0) = "序号"
                        arySel(1) = "直径"
                        arySel(2) = "宽度"
                        arySel(3) = "高度"
                        arySel(4) = "间距"
                        For Health = 0 To .dt4.Columns.Count - 1
                            strTemp = ""
                            For Row = 0 To .dt4.Rows.Count - 1
                                If Trim(.dt4.Rows(Row).Item(Health).ToString) <> "" Then
                                    If Row = 0 Then
                                        strTemp = .dt4.Rows(Row).Item(Health).ToString
                                    Else
                                        strTemp = strTemp & "," & .dt4.Rows(Row).Item(Health).ToString
                                    End If
                                ElseIf Row > 0 Then
                                    strTemp = strTemp & ","
                                End If
                            Next Row
                            ' Same flattening as the groups above: blank cells become empty pieces
                            ' so later cells keep their positions.
                            Data.SetValue("箍筋参数." & arySel(Health), strTemp, "")
                        Next

                        '获取值,设定次梁钢筋筋类型数
                        Data.SetValue("次梁钢筋类型数", CStr(.SpinEdit5.Text), "")
                        ' After the 箍筋 group, arySel(4) still holds "间距"; this group writes only
                        ' indexes 0 to 3.
                        arySel(0) = "序号"
                        arySel(1) = "直径"
                        arySel(2) = "根数"
                        arySel(3) = "主梁宽"
                        For Health = 0 To .dt5.Columns.Count - 1
                            strTemp = ""
                            For Row = 0 To .dt5.Rows.Count - 1
                                If Trim(.dt5.Rows(Row).Item(Health).ToString) <> "" Then
                                    If Row = 0 Then
                                        strTemp = .dt5.Rows(Row).Item(Health).ToString
                                    Else
                                        strTemp = strTemp & "," & .dt5.Rows(Row).Item(Health).ToString
                                    End If
                                ElseIf Row > 0 Then
                                    strTemp = strTemp & ","
                                End If
                            Next Row
                            ' Saved under "次梁钢筋参数.<name>", one key per dt5 column.
                            Data.SetValue("次梁钢筋参数." & arySel(Health), strTemp, "")
                        Next

                        '获取值,设定板钢筋筋类型数
                        Data.SetValue("板钢筋类型数", CStr(.SpinEdit6.Text), "")
                        ' 板钢筋 columns: index, diameter, spacing and main beam width.
                        arySel(0) = "序号"
                        arySel(1) = "直径"
                        arySel(2) = "间距"
                        arySel(3) = "主梁宽"
                        For Health = 0 To .dt6.Columns.Count - 1
                            strTemp = ""
                            For Row = 0 To .dt6.Rows.Count - 1
                                If Trim(.dt6.Rows(Row).Item(Health).ToString) <> "" Then
                                    If Row = 0 Then
                                        strTemp = .dt6.Rows(Row).Item(Health).ToString
                                    Else
                                        strTemp = strTemp & "," & .dt6.Rows(Row).Item(Health).ToString
                                    End If
                                ElseIf Row > 0 Then
                                    strTemp = strTemp & ","
                                End If
                            Next Row
                            ' Saved under "板钢筋参数.<name>", one key per dt6 column.
                            Data.SetValue("板钢筋参数." & arySel(Health), strTemp, "")
                        Next

                        '获取值,设定预埋件类型数
                        Data.SetValue("预埋件类型数", CStr(.SpinEdit7.Text), "")
                        ' 预埋件 uses three columns, weight (重量) and count (数量) after the index.
                        arySel(0) = "序号"
                        arySel(1) = "重量"
                        arySel(2) = "数量"
                        For Health = 0 To .dt7.Columns.Count - 1
                            strTemp = ""
                            For Row = 0 To .dt7.Rows.Count - 1
                                If Trim(.dt7.Rows(Row).Item(Health).ToString) <> "" Then
                                    If Row = 0 Then
                                        strTemp = .dt7.Rows(Row).Item(Health).ToString
                                    Else
                                        strTemp = strTemp & "," & .dt7.Rows(Row).Item(Health).ToString
                                    End If
                                ElseIf Row > 0 Then
                                    strTemp = strTemp & ","
                                End If
                            Next Row
                            ' This is the last group written; all seven groups are saved in one
                            ' call with no early exit.
                            Data.SetValue("预埋件参数." & arySel(Health), strTemp, "")
                        Next
                End Select
            Else
                Select Case UCase(.Name)
                    Case "FRMGEGOUPEG"
                        '显示值,设定纵向钢筋类型数
                        lngIndex = Data.FindValue("纵向钢筋类型数", "")
                        If lngIndex <> -1 Then
                            .SpinEdit1.Text = Data.getdata(lngIndex)
                        Else
                            ' With no stored count, the spin edit falls back to one type.
                            .SpinEdit1.Text = "1"
                        End If
                        arySel(0) = "序号"
                        arySel(1) = "直径"
                        arySel(2) = "根数"
                        ' Loading reads one key per column, using the same suffixes as the saving
                        ' half so each column finds its own string.
                        For Health = 0 To .dt1.Columns.Count - 1
                            lngIndex = Data.FindValue("纵向钢筋参数." & arySel(Health), "")
                            If lngIndex <> -1 Then
                                strTemp = Data.getdata(lngIndex)
                                ' Pieces are numbered from 1, and piece k goes to row k-1. The
                                ' loop does not add rows, so the table must already hold as many
                                ' rows as there are pieces; cells in rows past the piece count
                                ' keep whatever they held before.
                                For Row = 1 To CInt(getNumStr(strTemp, ","))
                                    ' Blank cells were saved as empty pieces, so each value comes
                                    ' back in its own row.
                                    .dt1.Rows(Row - 1).Item(Health) = GetSubStr(strTemp, Row, ",")
                                Next Row
                            Else
                                ' A missing column key fills every existing row with a default
                                ' instead of leaving it unchanged.
                                For Row = 0 To .dt1.Rows.Count - 1
                                    If Health = 0 Then
                                        ' Column 0 is numbered from 1, so three rows get 1, 2 and
                                        ' 3.
                                        .dt1.Rows(Row).Item(Health) = Row + 1
                                    End If
                                    If Health = 1 Then
                                        ' Column 1 defaults to "8" in every row.
                                        .dt1.Rows(Row).Item(Health) = "8"
                                    End If
                                    If Health = 2 Then
                                        ' Column 2 defaults to "6" in every row.
                                        .dt1.Rows(Row).Item(Health) = "6"
                                    End If
                                Next Row
                            End If
                        Next

                        '显示值,设定拉筋类型数
                        lngIndex = Data.FindValue("拉筋类型数", "")
                        If lngIndex <> -1 Then
                            .SpinEdit2.Text = Data.getdata(lngIndex)
                        Else
                            .SpinEdit2.Text = "1"
                        End If
                        arySel(0) = "序号"
                        arySel(1) = "直径"
                        arySel(2) = "梁宽"
                        arySel(3) = "根数"
                        ' Each of the four dt2 columns is looked up on its own, so some columns
                        ' can load stored values while others get defaults.
                        For Health = 0 To .dt2.Columns.Count - 1
                            lngIndex = Data.FindValue("拉筋参数." & arySel(Health), "")
                            If lngIndex <> -1 Then
                                strTemp = Data.getdata(lngIndex)
                                ' Same split as for dt1: piece Row goes to row Row-1 of dt2.
                                For Row = 1 To CInt(getNumStr(strTemp, ","))
                                    .dt2.Rows(Row - 1).Item(Health) = GetSubStr(strTemp, Row, ",")
                                Next Row
                            Else
                                ' Defaults per row: number, then "8", "300" and "6". A three-row
                                ' table becomes (1,8,300,6), (2,8,300,6), (3,8,300,6).
                                For Row = 0 To .dt2.Rows.Count - 1
                                    If Health = 0 Then
                                        .dt2.Rows(Row).Item(Health) = Row + 1
                                    End If
                                    If Health = 1 Then
                                        .dt2.Rows(Row).Item(Health) = "8"
                                    End If
                                    If Health = 2 Then
                                        .dt2.Rows(Row).Item(Health) = "300"
                                    End If
                                    If Health = 3 Then
                                        .dt2.Rows(Row).Item(Health) = "6"
                                    End If
                                Next Row

                            End If
                        Next

                        '显示值,设定吊筋筋类型数
                        lngIndex = Data.FindValue("吊筋类型数", "")
                        If lngIndex <> -1 Then
                            .SpinEdit3.Text = Data.getdata(lngIndex)
                        Else
                            .SpinEdit3.Text = "1"
                        End If
                        arySel(0) = "序号"
                        arySel(1) = "直径"
                        arySel(2) = "根数"
                        arySel(3) = "钢筋长度"
                        For Health = 0 To .dt3.Columns.Count - 1
                            lngIndex = Data.FindValue("吊筋参数." & arySel(Health), "")
                            If lngIndex <> -1 Then
                                strTemp = Data.getdata(lngIndex)
                                ' Stored 吊筋 pieces fill dt3 from its first row downward.
                                For Row = 1 To CInt(getNumStr(strTemp, ","))
                                    .dt3.Rows(Row - 1).Item(Health) = GetSubStr(strTemp, Row, ",")
                                Next Row
                            Else
                                ' Defaults for dt3: row number, "8", "5" and "600" for columns 0
                                ' to 3.
                                For Row = 0 To .dt3.Rows.Count - 1
                                    If Health = 0 Then
                                        .dt3.Rows(Row).Item(Health) = Row + 1
                                    End If
                                    If Health = 1 Then
                                        .dt3.Rows(Row).Item(Health) = "8"
                                    End If
                                    If Health = 2 Then
                                        .dt3.Rows(Row).Item(Health) = "5"
                                    End If
                                    If Health = 3 Then
                                        .dt3.Rows(Row).Item(Health) = "600"
                                    End If
                                Next Row

                            End If
                        Next

                        '显示值,设定箍筋筋类型数
                        lngIndex = Data.FindValue("箍筋类型数", "")
                        If lngIndex <> -1 Then
                            .SpinEdit4.Text = Data.getdata(lngIndex)
                        Else
                            .SpinEdit4.Text = "1"
                        End If
                        arySel(0) = "序号"
                        arySel(1) = "直径"
                        arySel(2) = "宽度"
                        arySel(3) = "高度"
                        arySel(4) = "间距"
                        For Health = 0 To .dt4.Columns.Count - 1
                            lngIndex = Data.FindValue("箍筋参数." & arySel(Health), "")
                            If lngIndex <> -1 Then
                                strTemp = Data.getdata(lngIndex)
                                ' Stored 箍筋 pieces fill dt4 from its first row downward.
                                For Row = 1 To CInt(getNumStr(strTemp, ","))
                                    .dt4.Rows(Row - 1).Item(Health) = GetSubStr(strTemp, Row, ",")
                                Next Row
                            Else
                                ' Defaults for dt4 columns 0 to 4: row number, "8", "100", "120"
                                ' and "150". Each column is tested separately, so only the column
                                ' that lacks a key is reset.
                                For Row = 0 To .dt4.Rows.Count - 1
                                    If Health = 0 Then
                                        .dt4.Rows(Row).Item(Health) = Row + 1
                                    End If
                                    If Health = 1 Then
                                        .dt4.Rows(Row).Item(Health) = "8"
                                    End If
                                    If Health = 2 Then
                                        .dt4.Rows(Row).Item(Health) = "100"
                                    End If
                                    If Health = 3 Then
                                        .dt4.Rows(Row).Item(Health) = "120"
                                    End If
                                    If Health = 4 Then
                                        .dt4.Rows(Row).Item(Health) = "150"
                                    End If

                                Next Row

                            End If
                        Next

                        '显示值,设定次梁钢筋筋类型数
                        lngIndex = Data.FindValue("次梁钢筋类型数", "")
                        If lngIndex <> -1 Then
                            .SpinEdit5.Text = Data.getdata(lngIndex)
                        Else
                            .SpinEdit5.Text = "1"
                        End If
                        arySel(0) = "序号"
                        arySel(1) = "直径"
                        arySel(2) = "根数"
                        ' As in saving, slot 4 still holds the 箍筋 name here; only indexes 0 to 3
                        ' are set for dt5.
                        arySel(3) = "主梁宽"
                        For Health = 0 To .dt5.Columns.Count - 1
                            lngIndex = Data.FindValue("次梁钢筋参数." & arySel(Health), "")
                            If lngIndex <> -1 Then
                                strTemp = Data.getdata(lngIndex)
                                For Row = 1 To CInt(getNumStr(strTemp, ","))
                                    .dt5.Rows(Row - 1).Item(Health) = GetSubStr(strTemp, Row, ",")
                                Next Row
                            Else
                                ' Defaults for dt5: row number, "8", "5" and "300".
                                For Row = 0 To .dt5.Rows.Count - 1
                                    If Health = 0 Then
                                        .dt5.Rows(Row).Item(Health) = Row + 1
                                    End If
                                    If Health = 1 Then
                                        .dt5.Rows(Row).Item(Health) = "8"
                                    End If
                                    If Health = 2 Then
                                        .dt5.Rows(Row).Item(Health) = "5"
                                    End If
                                    If Health = 3 Then
                                        .dt5.Rows(Row).Item(Health) = "300"
                                    End If
                                Next Row

                            End If
                        Next

                        '显示值,设定板钢筋筋类型数
                        lngIndex = Data.FindValue("板钢筋类型数", "")
                        If lngIndex <> -1 Then
                            .SpinEdit6.Text = Data.getdata(lngIndex)
                        Else
                            .SpinEdit6.Text = "1"
                        End If
                        arySel(0) = "序号"
                        arySel(1) = "直径"
                        arySel(2) = "间距"
                        arySel(3) = "主梁宽"
                        For Health = 0 To .dt6.Columns.Count - 1
                            lngIndex = Data.FindValue("板钢筋参数." & arySel(Health), "")
                            If lngIndex <> -1 Then
                                strTemp = Data.getdata(lngIndex)
                                ' Stored 板钢筋 pieces fill dt6 from its first row downward.
                                For Row = 1 To CInt(getNumStr(strTemp, ","))
                                    .dt6.Rows(Row - 1).Item(Health) = GetSubStr(strTemp, Row, ",")
                                Next Row
                            Else
                                ' Defaults for dt6: row number, "8", "200" and "300".
                                For Row = 0 To .dt6.Rows.Count - 1
                                    If Health = 0 Then
                                        .dt6.Rows(Row).Item(Health) = Row + 1
                                    End If
                                    If Health = 1 Then
                                        .dt6.Rows(Row).Item(Health) = "8"
                                    End If
                                    If Health = 2 Then
                                        .dt6.Rows(Row).Item(Health) = "200"
                                    End If
                                    If Health = 3 Then
                                        .dt6.Rows(Row).Item(Health) = "300"
                                    End If
                                Next Row

                            End If
                        Next

                        '显示值,设定预埋件类型数
                        lngIndex = Data.FindValue("预埋件类型数", "")
                        If lngIndex <> -1 Then
                            .SpinEdit7.Text = Data.getdata(lngIndex)
                        Else
                            .SpinEdit7.Text = "1"
                        End If
                        arySel(0) = "序号"
                        arySel(1) = "重量"
                        arySel(2) = "数量"
                        ' dt7's three columns are read under the "预埋件参数." prefix, matching the
                        ' saving half.
                        For Health = 0 To .dt7.Columns.Count - 1
                            lngIndex = Data.FindValue("预埋件参数." & arySel(Health), "")
                            If lngIndex <> -1 Then
                                strTemp = Data.getdata(lngIndex)
                                ' Blank pieces load back as empty cells, so a saved ",2," restores
                                ' an empty first row, "2", then an empty third row.
                                For Row = 1 To CInt(getNumStr(strTemp, ","))
                                    .dt7.Rows(Row - 1).Item(Health) = GetSubStr(strTemp, Row, ",")
                                Next Row
                            Else
                                ' Defaults for dt7: row number, "2" for weight and "6" for count.
                                For Row = 0 To .dt7.Rows.Count - 1
                                    If Health = 0 Then
                                        .dt7.Rows(Row).Item(Health) = Row + 1
                                    End If
                                    If Health = 1 Then
                                        .dt7.Rows(Row).Item(Health) = "2"
                                    End If
                                    If Health = 2 Then
                                        .dt7.Rows(Row).Item(Health) = "6"
                                    End If
                                Next Row

                            End If
                        Next
                End Select
            End If
        End With
    End Sub
End Class
