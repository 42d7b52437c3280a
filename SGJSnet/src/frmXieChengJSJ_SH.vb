' Form code that collects calculation inputs looked up by name, writes them to a fixed-order data
' file, runs an external calculation engine and turns its result into output. Calc drives the
' sequence: it updates the form data, calls SaveDataToFile to write CAL_TKOUJIAN.DAT under the CFG
' path, removes any old CAL_XXXX.DAT, runs JS.exe with argument 12 and waits, then reports only if
' CAL_XXXX.DAT appeared. Both files are exchanged through the CFG path and deleted after a run
' that produced a result. The other handlers fill or pick input values, and some share the global
' gstrReturnVal with dialogs.
Partial Public Class frmXieChengJSJ_SH

    Private Sub frmXieChengJSJ_SH_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Sets the global module sign to 1 when the form loads, before any Calc run.
        glngModSign = 1
    End Sub

    ''' <summary>
    ''' calType 1 with gblnTable set calls ShowOut with the project info and code 20023; calType 1
    ''' without it, and any other calType, writes the book with code 18.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim strInput As String = ""

        ' Runs before SaveDataToFile, so the file is written only after the form data has been
        ' updated.
        Call UpdateData(True, Me)
        gstrReturnVal = ""

        ' A False result means the CFG path is missing or a write failed, and the user has already
        ' seen a message; the run stops before the engine starts.
        If SaveDataToFile() = False Then Exit Sub

        ' Removes any earlier result so that the existence check after the engine run reflects
        ' only this run.
        If Dir(getCFGPath() + "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() + "CAL_XXXX.DAT")

        Dim sProc As String
        sProc = app.path + "\JS.exe 12"
        ' The third argument True makes Shell wait for JS.exe to exit; 12 is passed on its command
        ' line.
        Shell(sProc, AppWinStyle.MinimizedFocus, True)

        ' Shell waits for the engine. Only whether the result file exists after that decides if
        ' any output is produced. If it is absent, the method ends silently.
        System.Threading.Thread.Sleep(500)

        If Dir(getCFGPath() + "CAL_XXXX.DAT") <> "" Then
            If calType = 1 Then
                If gblnTable Then
                    Dim strProInfo As String = mdlPublic.GetProInfo

                    ShowOut(strProInfo, "20023", strInput)
                Else

                    gclsOutPut.WriteBook(app.path + "\bmp\", app.path + "\", 18, Me, "")
                End If
            Else
                gclsOutPut.WriteBook(app.path + "\bmp\", app.path + "\", 18, Me, "")

            End If

            ' The input file is removed only when a result appeared; if no result appears,
            ' CAL_TKOUJIAN.DAT stays on disk.
            If Dir(getCFGPath() + "CAL_TKOUJIAN.dat") <> "" Then Kill(getCFGPath() + "CAL_TKOUJIAN.dat")
            ' No existence check is needed here because the enclosing If has just found the file.
            Kill(getCFGPath() + "CAL_XXXX.DAT")
        End If
    End Sub



    Private Sub ComboBoxEdit5_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        ' Indices 0, 1 and 2 map to 0.4, 0.5 and 1.0; any other index, such as -1, leaves the text
        ' unchanged, but the popup closes either way.
        Select Case ComboBoxEdit5.SelectedIndex
            Case 0
                Me.PopupContainerEdit1.Text = "0.4"
            Case 1
                Me.PopupContainerEdit1.Text = "0.5"
            Case 2
                Me.PopupContainerEdit1.Text = "1.0"
        End Select
        Me.PopupContainerEdit1.ClosePopup()
    End Sub

    ''' <summary>
    ''' Returns True only when every line is written; it returns False after a message box when the
    ''' CFG path is empty or any write raises an error.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo labErr
        Dim sPath As String = getCFGPath()
        If sPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            ' Leaving here keeps the return value at its default of False.
            Exit Function
        End If

        ' Set before writing so that the normal exit returns True; the error handler overwrites it
        ' with False.
        SaveDataToFile = True
        'CAL_TKOUJIAN.DAT;构件类型，级别
        ' 材料强度，钢管类型，立杆横距，脚手布置，连墙件布置，
        '百米搭设高度，双管高度，小横杆上大横杆根数， 
        'fwgz，风机台，fjd，风体型,fbz，yjzz，qdl，qmb，qsgc，flc，ft，flb，fjzs，jzsgj，
        'kjljcd，lx，jjnp,cbf,dwm
        Dim sData As String
        Dim nHandle As Integer
        nHandle = FreeFile()
        FileOpen(nHandle, sPath + "CAL_TKOUJIAN.DAT", OpenMode.Output)

        ' Each line holds one value in a fixed order, and each value is passed through formatStr
        ' with width 15 and "#"; inserting or reordering lines shifts every later field. The first
        ' two lines are the constants 1 and 1.0.
        PrintLine(nHandle, formatStr("1", 15, "#"))
        PrintLine(nHandle, formatStr("1.0", 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("钢管强度折减系数", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式钢管类型", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式立杆的纵距", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式立杆的横距", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式步距", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式脚手架布置", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式连墙件布置", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式脚手架搭设高度", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式双管的高度", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式小横杆上大横杆根数", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式是否计算风载", "")), 15, "#"))

        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式基本风压", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式地面粗糙度类别", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式脚手架类型", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式风荷载高度变化系数", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式风荷载体型系数", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式脚手板类型", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式脚手板自重标准值", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式栏杆档板类型", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式栏杆脚手板标准值", "")), 15, "#"))

        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式安全网自重标准值", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式脚手板的铺设层数", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式均布荷载标准值", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式同时施工层数", "")), 15, "#"))

        ' A constant 1 is written at this position instead of a looked-up value.
        PrintLine(nHandle, formatStr("1", 15, "#"))

        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式脚手架地基承载力调整系数", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式基础底面面积", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式地基承载力标准值", "")), 15, "#"))

        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式横杆布置", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式连墙件类型", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式内排架距离墙体长度", "")), 15, "#"))
        PrintLine(nHandle, formatStr(getdata(FindValue("扣件式双钢管计算方法", "")), 15, "#"))

        ' A stored value of 2 is written as 3; every other value is written as looked up,
        ' including an empty one that Val reads as 0.
        If Val(getdata(FindValue("扣件式钢丝绳卸荷计算", ""))) = 2 Then
            PrintLine(nHandle, formatStr(3, 15, "#"))
        Else
            PrintLine(nHandle, formatStr(getdata(FindValue("扣件式钢丝绳卸荷计算", "")), 15, "#"))

        End If

        ' One comma-separated setting is split into exactly nine lines, fields 1 to 9. For
        ' example, "a,b,c" writes a, b and c, then whatever GetSubStr returns for the absent
        ' fields 4 to 9.
        sData = getdata(FindValue("扣件式荷载计算相关参数", ""))
        PrintLine(nHandle, formatStr(GetSubStr(sData, 1, ","), 15, "#"))
        PrintLine(nHandle, formatStr(GetSubStr(sData, 2, ","), 15, "#"))
        PrintLine(nHandle, formatStr(GetSubStr(sData, 3, ","), 15, "#"))
        PrintLine(nHandle, formatStr(GetSubStr(sData, 4, ","), 15, "#"))
        PrintLine(nHandle, formatStr(GetSubStr(sData, 5, ","), 15, "#"))
        PrintLine(nHandle, formatStr(GetSubStr(sData, 6, ","), 15, "#"))
        PrintLine(nHandle, formatStr(GetSubStr(sData, 7, ","), 15, "#"))
        PrintLine(nHandle, formatStr(GetSubStr(sData, 8, ","), 15, "#"))
        PrintLine(nHandle, formatStr(GetSubStr(sData, 9, ","), 15, "#"))

        FileClose(nHandle)
        Exit Function
' On error the message is shown and the handle is closed; lines already written stay in the file.
labErr:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(nHandle)
    End Function

    Private Sub ComboBoxEdit1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ComboBoxEdit1.ButtonClick
        If e.Button.Index = 1 Then
            Call frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Button 1 is hidden on every selection change and shown again only for index 2, which
        ' also opens the parameter form; the button then lets the user reopen that form.
        CType(ComboBoxEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(1).Visible = False
        If ComboBoxEdit1.SelectedIndex = 2 Then
            Call frmHeZaiParam.ShowMe()
            CType(ComboBoxEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons(1).Visible = True
        End If
    End Sub



    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' Cleared first so that a value left from an earlier dialog is not taken as a new choice;
        ' only a non-empty return replaces the text.
        gstrReturnVal = ""
        Call frmTable.ShowDialog(frmM)
        If gstrReturnVal <> "" Then ButtonEdit1.Text = gstrReturnVal

    End Sub



    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ShowWord("2002")
    End Sub

    ''' <summary>
    ''' Passes the tip text straight to WriteTip.
    ''' </summary>
    Private Sub SetTips(ByVal strT As String)
        WriteTip(strT)
    End Sub
End Class
