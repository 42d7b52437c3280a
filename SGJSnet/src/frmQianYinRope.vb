' Lets the user pick a rope construction, fills a second list with the diameters offered for it,
' and runs a calculation on the chosen inputs. Picking an entry in ComboBoxEdit1 calls setCombo1
' with a construction label, which rebuilds ComboBoxEdit2. Calc refreshes Data from the form and
' has SaveDataToFile write the inputs to CAL_QYROPE.DAT under the CFG path. It then runs JSSZ.exe
' with argument 86 and waits for it to exit. If CAL_XXXX.DAT then exists and calType is not a
' table case, it hands output to gclsOutPut.WriteBook, and it deletes both data files afterwards.
Partial Public Class frmQianYinRope
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' The index maps to a label in list order, 0 to 1×7 through 5 to 6×12. Any other index,
        ' such as -1 when nothing is selected, leaves ComboBoxEdit2 unchanged.
        Select Case ComboBoxEdit1.SelectedIndex
            Case 0

                setCombo1("1×7")
            Case 1

                setCombo1("1×19")
            Case 2

                setCombo1("6×19")
            Case 3

                setCombo1("6×37")
            Case 4

                setCombo1("6×61")
            Case 5

                setCombo1("6×12")
        End Select

    End Sub

    ''' <summary>
    ''' The label must match one Case text exactly, including the × character, or the second list is
    ''' left as it was. Each branch clears the items first so entries never pile up across
    ''' selections. It then adds 21 diameters in ascending order and sets a selection, so a diameter
    ''' is chosen after every construction change.
    ''' </summary>
    Private Sub setCombo1(ByVal str As String)

        With ComboBoxEdit2
            Select Case str
                Case "1×7"
                    .Properties.Items.Clear()
                    .Properties.Items.Add("Φ 2.4")
                    .Properties.Items.Add("Φ 2.7")
                    .Properties.Items.Add("Φ 3.0")
                    .Properties.Items.Add("Φ 3.3")
                    .Properties.Items.Add("Φ 3.6")
                    .Properties.Items.Add("Φ 3.9")
                    .Properties.Items.Add("Φ 4.2")
                    .Properties.Items.Add("Φ 4.5")
                    .Properties.Items.Add("Φ 4.8")
                    .Properties.Items.Add("Φ 5.1")
                    .Properties.Items.Add("Φ 5.4")
                    .Properties.Items.Add("Φ 6.0")
                    .Properties.Items.Add("Φ 6.6")
                    .Properties.Items.Add("Φ 7.2")
                    .Properties.Items.Add("Φ 7.8")
                    .Properties.Items.Add("Φ 8.4")
                    .Properties.Items.Add("Φ 9.0")
                    .Properties.Items.Add("Φ 9.6")
                    .Properties.Items.Add("Φ10.5")
                    .Properties.Items.Add("Φ11.5")
                    .Properties.Items.Add("Φ12.0")
                    .SelectedIndex = 0
                Case "1×19"
                    .Properties.Items.Clear()
                    .Properties.Items.Add("Φ 2.5")
                    .Properties.Items.Add("Φ 3.0")
                    .Properties.Items.Add("Φ 3.5")
                    .Properties.Items.Add("Φ 4.0")
                    .Properties.Items.Add("Φ 4.5")
                    .Properties.Items.Add("Φ 5.0")
                    .Properties.Items.Add("Φ 5.5")
                    .Properties.Items.Add("Φ 6.0")
                    .Properties.Items.Add("Φ 6.5")
                    .Properties.Items.Add("Φ 7.0")
                    .Properties.Items.Add("Φ 7.5")
                    .Properties.Items.Add("Φ 8.0")
                    .Properties.Items.Add("Φ 8.5")
                    .Properties.Items.Add("Φ 9.0")
                    .Properties.Items.Add("Φ10.0")
                    .Properties.Items.Add("Φ11.0")
                    .Properties.Items.Add("Φ12.0")
                    .Properties.Items.Add("Φ13.0")
                    .Properties.Items.Add("Φ14.0")
                    .Properties.Items.Add("Φ15.0")
                    .Properties.Items.Add("Φ16.0")
                    .SelectedIndex = 0
                Case "6×19"
                    .Properties.Items.Clear()
                    .Properties.Items.Add("Φ 6.2")
                    .Properties.Items.Add("Φ 7.7")
                    .Properties.Items.Add("Φ 9.3")
                    .Properties.Items.Add("Φ11.0")
                    .Properties.Items.Add("Φ12.6")
                    .Properties.Items.Add("Φ14.0")
                    .Properties.Items.Add("Φ15.5")
                    .Properties.Items.Add("Φ17.0")
                    .Properties.Items.Add("Φ18.5")
                    .Properties.Items.Add("Φ20.0")
                    .Properties.Items.Add("Φ21.5")
                    .Properties.Items.Add("Φ23.0")
                    .Properties.Items.Add("Φ24.5")
                    .Properties.Items.Add("Φ26.0")
                    .Properties.Items.Add("Φ28.0")
                    .Properties.Items.Add("Φ31.0")
                    .Properties.Items.Add("Φ34.0")
                    .Properties.Items.Add("Φ37.0")
                    .Properties.Items.Add("Φ40.0")
                    .Properties.Items.Add("Φ43.0")
                    .Properties.Items.Add("Φ46.0")
                    ' Unlike the other branches, this one preselects index 6 rather than 0.
                    ' Counting from Φ 6.2 at index 0, that is Φ15.5.
                    .SelectedIndex = 6
                Case "6×37"
                    .Properties.Items.Clear()
                    .Properties.Items.Add("Φ 8.7")
                    .Properties.Items.Add("Φ11.0")
                    .Properties.Items.Add("Φ13.0")
                    .Properties.Items.Add("Φ15.0")
                    .Properties.Items.Add("Φ17.5")
                    .Properties.Items.Add("Φ19.5")
                    .Properties.Items.Add("Φ21.5")
                    .Properties.Items.Add("Φ24.0")
                    .Properties.Items.Add("Φ26.0")
                    .Properties.Items.Add("Φ28.0")
                    .Properties.Items.Add("Φ30.0")
                    .Properties.Items.Add("Φ32.5")
                    .Properties.Items.Add("Φ34.5")
                    .Properties.Items.Add("Φ36.5")
                    .Properties.Items.Add("Φ39.0")
                    .Properties.Items.Add("Φ43.0")
                    .Properties.Items.Add("Φ47.5")
                    .Properties.Items.Add("Φ52.0")
                    .Properties.Items.Add("Φ56.0")
                    .Properties.Items.Add("Φ60.5")
                    .Properties.Items.Add("Φ65.0")
                    .SelectedIndex = 0
                Case "6×61"
                    .Properties.Items.Clear()
                    .Properties.Items.Add("Φ11.0")
                    .Properties.Items.Add("Φ14.0")
                    .Properties.Items.Add("Φ16.5")
                    .Properties.Items.Add("Φ19.5")
                    .Properties.Items.Add("Φ22.0")
                    .Properties.Items.Add("Φ25.0")
                    .Properties.Items.Add("Φ27.5")
                    .Properties.Items.Add("Φ30.5")
                    .Properties.Items.Add("Φ33.0")
                    .Properties.Items.Add("Φ36.0")
                    .Properties.Items.Add("Φ38.5")
                    .Properties.Items.Add("Φ41.5")
                    .Properties.Items.Add("Φ44.0")
                    .Properties.Items.Add("Φ47.0")
                    .Properties.Items.Add("Φ50.0")
                    .Properties.Items.Add("Φ55.5")
                    .Properties.Items.Add("Φ61.0")
                    .Properties.Items.Add("Φ66.5")
                    .Properties.Items.Add("Φ72.0")
                    .Properties.Items.Add("Φ77.5")
                    .Properties.Items.Add("Φ83.0")
                    .SelectedIndex = 0
                ' Offers the same 21 diameters as 6×19 but preselects the first, Φ 6.2.
                Case "6×12"
                    .Properties.Items.Clear()
                    .Properties.Items.Add("Φ 6.2")
                    .Properties.Items.Add("Φ 7.7")
                    .Properties.Items.Add("Φ 9.3")
                    .Properties.Items.Add("Φ11.0")
                    .Properties.Items.Add("Φ12.6")
                    .Properties.Items.Add("Φ14.0")
                    .Properties.Items.Add("Φ15.5")
                    .Properties.Items.Add("Φ17.0")
                    .Properties.Items.Add("Φ18.5")
                    .Properties.Items.Add("Φ20.0")
                    .Properties.Items.Add("Φ21.5")
                    .Properties.Items.Add("Φ23.0")
                    .Properties.Items.Add("Φ24.5")
                    .Properties.Items.Add("Φ26.0")
                    .Properties.Items.Add("Φ28.0")
                    .Properties.Items.Add("Φ31.0")
                    .Properties.Items.Add("Φ34.0")
                    .Properties.Items.Add("Φ37.0")
                    .Properties.Items.Add("Φ40.0")
                    .Properties.Items.Add("Φ43.0")
                    .Properties.Items.Add("Φ46.0")
                    .SelectedIndex = 0
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Steps must run in this order: refresh Data, write the input file, clear the old result, run
    ''' the solver, report, then clean up.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        ' Runs before anything is written, so the Data.FindValue lookups in SaveDataToFile see
        ' whatever state UpdateData leaves.
        Data.UpdateData(True, Me)

        ' Cleared on each run; nothing shown here sets it again.
        gstrReturnVal = ""

        ' If the CFG path is missing or writing fails, the method returns without running the
        ' solver or touching any other file.
        If SaveDataToFile() Then

            ' A leftover result from an earlier run is removed first, so finding CAL_XXXX.DAT
            ' later can only mean this run produced it.
            If Dir(getCFGPath & "CAL_XXXX.DAT", vbNormal) <> "" Then
                Kill(getCFGPath & "CAL_XXXX.DAT")
            End If

            ' The program is taken from the application folder, with 86 passed as its only
            ' argument.
            Dim sXXCalPath As String = app.path & "\JSSZ.exe 86"

            ' Shell waits for the solver to exit before its output is looked for.
            Shell(sXXCalPath, AppWinStyle.MinimizedFocus, True)

            ' Adds a half-second pause after the process has exited and before the result file is
            ' checked.
            Call Threading.Thread.Sleep(500)

            If Dir(getCFGPath & "\CAL_XXXX.DAT", vbNormal) <> "" Then
                ' When IsTableJSS(calType) is true, the result file is still checked and deleted
                ' but no report is written. WriteBook receives the bmp subfolder, the application
                ' folder, 999 and this form.
                If Not IsTableJSS(calType) Then
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 999, Me, "")
                End If
            End If
            ' The result is removed whether or not a report was written, so the next Calc starts
            ' without it.
            If Dir(getCFGPath & "\CAL_XXXX.DAT", vbNormal) <> "" Then
                Kill(getCFGPath & "\CAL_XXXX.DAT")
            End If

            ' The input file written by SaveDataToFile is deleted as well, so it exists only for
            ' the length of one Calc.
            If Dir(getCFGPath & "\CAL_QYROPE.DAT", vbNormal) <> "" Then
                Kill(getCFGPath & "\CAL_QYROPE.DAT")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns True when every line is written. Any runtime error jumps to errl, which shows the
    ''' error text and returns False.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean

On Error GoTo errl

        Dim sCfgPath As String

        sCfgPath = getCFGPath()

        If sCfgPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If

        ' Set before writing so that Exit Function reports success; only errl sets it back to
        ' False.
        SaveDataToFile = True

        Dim iFile As Integer

        iFile = FreeFile()

        FileOpen(iFile, sCfgPath + "CAL_QYROPE.DAT", OpenMode.Output)

        ' Each value is fetched by key from Data, passed through formatStr with width 15 and
        ' filler "#", and written as one line. The 13 lookups plus the constant below make a fixed
        ' 14-line file in which position, not a label, identifies each value. Inserting or
        ' reordering a line shifts every later value.
        PrintLine(iFile, formatStr(Data.getdata(Data.FindValue("牵引索两岸定滑车距离", "")), 15, "#", True))

        PrintLine(iFile, formatStr(Data.getdata(Data.FindValue("主索跨度值", "")), 15, "#", True))

        PrintLine(iFile, formatStr(Data.getdata(Data.FindValue("后引索跨度", "")), 15, "#", True))

        PrintLine(iFile, formatStr(Data.getdata(Data.FindValue("后引索两端高差", "")), 15, "#", True))

        PrintLine(iFile, formatStr(Data.getdata(Data.FindValue("牵引索钢丝类型", "")), 15, "#", True))

        PrintLine(iFile, formatStr(Data.getdata(Data.FindValue("牵引索钢丝型号", "")), 15, "#", True))

        PrintLine(iFile, formatStr(Data.getdata(Data.FindValue("牵引索钢丝选用数目", "")), 15, "#", True))

        PrintLine(iFile, formatStr(Data.getdata(Data.FindValue("吊运块总重", "")), 15, "#", True))

        PrintLine(iFile, formatStr(Data.getdata(Data.FindValue("滑车组起重索总重", "")), 15, "#", True))

        PrintLine(iFile, formatStr(Data.getdata(Data.FindValue("牵引索穿过滑车数量", "")), 15, "#", True))

        PrintLine(iFile, formatStr(Data.getdata(Data.FindValue("起重索穿过滑车效率", "")), 15, "#", True))

        PrintLine(iFile, formatStr(Data.getdata(Data.FindValue("公称抗拉强度", "")), 15, "#", True))

        PrintLine(iFile, formatStr(Data.getdata(Data.FindValue("滑轮直径大小", "")), 15, "#", True))

        Dim strTemp As String
        ' The fourteenth line is this fixed text rather than a value from Data.
        strTemp = "0.0001"
        PrintLine(iFile, formatStr(strTemp, 15, "#", True))
        ' Closing here flushes the file before Calc starts the solver.
        FileClose(iFile)

        Exit Function
errl:
        ' Shows the runtime error text, then reports failure, so Calc skips the solver.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")

        SaveDataToFile = False
        ' The handle is closed on the error path too, so the file number is not left open after a
        ' failed write.
        FileClose(iFile)
    End Function

End Class
