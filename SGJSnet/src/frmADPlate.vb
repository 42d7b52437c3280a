' Collects scaffold inputs on this form, writes them as one value per line to CAL_TKOUJIAN.DAT in
' the configuration folder, runs JS.exe with argument 12, and builds a report only if the output
' file CAL_XXXX.DAT then exists. Calc drives the sequence: UpdateData, then SaveDataToFile, then
' removal of any old output, the solver run, the report, and deletion of both files. The combo
' handlers keep dependent lists in step and set the shared glngJSJSign to 0 or 1 to record which
' category list is loaded. Load sets glngModSign, shows two pictures and fills the category list
' before any calculation.
Partial Public Class frmADPlate

    Private Sub frmKouJianJSJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        glngModSign = 1
        loadpic()
        SetCombo()
    End Sub

    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim sTitle As String = ""

        ' Runs before SaveDataToFile, so every value that FindValue and getdata look up comes from
        ' what UpdateData produces for this form.
        Call UpdateData(True, Me)

        gstrReturnVal = ""

        ' A False result, whether from a missing configuration path or from a write error, ends
        ' Calc without running the solver. The message has already been shown inside
        ' SaveDataToFile.
        If Me.SaveDataToFile() Then
            ' A leftover output file from an earlier run is deleted first. Otherwise the existence
            ' check after the solver could mistake it for this run's result.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If

            Dim RetVal As String = app.path & "\JS.exe 12"
            ' Shell waits for the solver to finish. After the fixed 500 ms pause, the output file
            ' is checked once. If it is not there, no report is produced and no message is shown.
            Call Shell(RetVal, vbMinimizedFocus, True)
            Call Threading.Thread.Sleep(500)  '延时执行

            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' Only calType 1 with gblnTable set goes to ShowOut with the project info and the
                ' number "20023". Every other combination writes the book with code 18 from the
                ' bmp folder.
                If calType = 1 Then
                    '显示计算书
                    If gblnTable Then
                        Dim strKSBH As String
                        Dim sNumber As String
                        strKSBH = GetProInfo()

                        sNumber = "20023"
                        Call ShowOut(strKSBH, sNumber, sTitle)
                    Else
                        Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 18, Me, "")
                    End If
                Else
                    Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 18, Me, "")
                End If

                ' Once a report is produced, both the input file and the output file are deleted,
                ' so the next Calc starts with neither file present.
                If Dir(getCFGPath() & "CAL_TKOUJIAN.dat") <> "" Then
                    Kill(getCFGPath() & "CAL_TKOUJIAN.dat")
                End If
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Writes the book with code 808 directly. It does not run the solver and does not check
        ' for CAL_XXXX.DAT.
        Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 808, Me, "")
    End Sub

    Private Sub loadpic()
        Dim mpath As String
        mpath = app.path
        ' Prevents a doubled backslash. A path of "X\" becomes "X\bmp\", and "X" also becomes
        ' "X\bmp\".
        If Microsoft.VisualBasic.Right(mpath, 1) = "\" Then
            mpath = mpath & "bmp\"
        Else
            mpath = mpath & "\bmp\"
        End If
        ' Image.FromFile throws if either picture is missing. Load has no handler around this
        ' call, so SetCombo would not run.
        Me.PictureEdit1.Image = System.Drawing.Image.FromFile(mpath & "koujian.19.1.jpg")
        Me.PictureEdit2.Image = System.Drawing.Image.FromFile(mpath & "koujian.19.2.jpg")
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        ' Each preset index writes a fixed text into the popup editor. Any other index, including
        ' -1, leaves the text unchanged, but the popup is still closed.
        Select Case ComboBoxEdit5.SelectedIndex
            Case 0
                PopupContainerEdit1.Text = "0.4"
            Case 1
                PopupContainerEdit1.Text = "0.5"
            Case 2
                PopupContainerEdit1.Text = "1.0"
        End Select
        PopupContainerEdit1.ClosePopup()
    End Sub

    ''' <summary>
    ''' Writes 44 lines in all: 26 looked-up values, one constant, eight more values, and nine
    ''' fields split from one setting. Position is the only thing that identifies a value, so
    ''' inserting or reordering a line shifts every line after it.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        ' Any runtime error below jumps to ERR_H. There it shows the error text, sets the result
        ' to False and closes file number i.
        On Error GoTo ERR_H
        Dim i As Integer
        Dim fname As String
        Dim strData As String
        fname = getCFGPath()

        If fname = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "错误")
            Return False
        End If

        ' The result is set to True before writing begins. The error handler turns it into False
        ' if any step after this fails.
        SaveDataToFile = True

        i = FreeFile()

        FileOpen(i, fname & "CAL_TKOUJIAN.DAT", OpenMode.Output)

        Print(i, formatStr(getdata(FindValue("扣件式规范选择", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式结构重要性系数", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("钢管强度折减系数", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式钢管类型", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式立杆的纵距", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式立杆的横距", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式步距", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式脚手架布置", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式连墙件布置", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式脚手架搭设高度", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式双管的高度", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式小横杆上大横杆根数", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式是否计算风载", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式基本风压", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式地面粗糙度类别", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式脚手架类型", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式风荷载高度变化系数", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式风荷载体型系数", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式脚手板类型", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式脚手板自重标准值", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式栏杆档板类型", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式栏杆脚手板标准值", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式安全网自重标准值", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式脚手板的铺设层数", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式均布荷载标准值", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式同时施工层数", "")), 15, "#", True))
        ' This line is always "1", whatever the form holds for the scaffold type.
        Print(i, formatStr("1", 15, "#", True)) '扣件式脚手架类型
        Print(i, formatStr(getdata(FindValue("扣件式脚手架地基承载力调整系数", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式基础底面面积", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式地基承载力标准值", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式横杆布置", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式连墙件类型", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式内排架距离墙体长度", "")), 15, "#", True))
        Print(i, formatStr(getdata(FindValue("扣件式双钢管计算方法", "")), 15, "#", True)) '扣件式双钢管计算方法
        ' A stored value of 2 is written to the file as 3. Every other value is written as it is.
        If Val(getdata(FindValue("扣件式钢丝绳卸荷计算", ""))) = 2 Then
            Print(i, formatStr(CStr(3), 15, "#", True))
        Else
            Print(i, formatStr(getdata(FindValue("扣件式钢丝绳卸荷计算", "")), 15, "#", True))
        End If

        ' One comma-separated setting becomes nine lines, in the order of fields 1 through 9.
        strData = getdata(FindValue("扣件式荷载计算相关参数", ""))
        Print(i, formatStr(GetSubStr(strData, 1, ","), 15, "#", True))
        Print(i, formatStr(GetSubStr(strData, 2, ","), 15, "#", True))
        Print(i, formatStr(GetSubStr(strData, 3, ","), 15, "#", True))
        Print(i, formatStr(GetSubStr(strData, 4, ","), 15, "#", True))
        Print(i, formatStr(GetSubStr(strData, 5, ","), 15, "#", True))
        Print(i, formatStr(GetSubStr(strData, 6, ","), 15, "#", True))
        Print(i, formatStr(GetSubStr(strData, 7, ","), 15, "#", True))
        Print(i, formatStr(GetSubStr(strData, 8, ","), 15, "#", True))
        Print(i, formatStr(GetSubStr(strData, 9, ","), 15, "#", True))

        FileClose(i)
        Exit Function

ERR_H:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "错误")
        SaveDataToFile = False
        FileClose(i)
    End Function

    '钢丝绳卸荷
    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ComboBoxEdit1.ButtonClick
        ' Button index 1 lets the user reopen the parameter form after it has first appeared on
        ' selecting index 2.
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' The extra button is hidden on every change and made visible again only for index 2.
        ' Index 2 also opens the parameter form.
        ComboBoxEdit1.Properties.Buttons.Item(1).Visible = False
        If ComboBoxEdit1.SelectedIndex = 2 Then
            frmHeZaiParam.ShowMe()
            ComboBoxEdit1.Properties.Buttons.Item(1).Visible = True
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' The shared return value is cleared before the dialog opens. If it is still empty
        ' afterwards, nothing was chosen and the current text is kept.
        gstrReturnVal = ""
        frmTable.ShowDialog(frmM)
        If gstrReturnVal <> "" Then
            Me.ButtonEdit1.Text = gstrReturnVal
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ShowWord("2002")
    End Sub

    Private Sub SetTips(ByVal strT As String)
        WriteTip(strT)
    End Sub


    ''' <summary>
    ''' Selection 0 or 2 loads the first five categories and sets glngJSJSign to 0. Any other
    ''' selection loads the second five and sets it to 1. In both cases the dependent combo is reset
    ''' to its first entry.
    ''' </summary>
    Private Sub ComboBoxEdit9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged

        With HeZhai_JSJ1.ComboBoxEdit3.Properties.Items
            .Clear()
            If ComboBoxEdit9.SelectedIndex = 0 Or ComboBoxEdit9.SelectedIndex = 2 Then
                .Add("砌筑工程作业脚手架")
                .Add("其他主体结构工程作业脚手架")
                .Add("装饰装修作业脚手架")
                .Add("防护作业脚手架")
                .Add("其他作业脚手架")
                glngJSJSign = 0
                HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
            Else
                .Add("装修脚手架")
                .Add("混凝土、砌筑结构脚手架")
                .Add("轻型钢结构及空间网格结构脚手架")
                .Add("普通钢结构脚手架")
                .Add("其他用途脚手架")
                glngJSJSign = 1
                HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
            End If
        End With
    End Sub
    ''' <summary>
    ''' Matches the index 0 and 2 branch of the ComboBoxEdit9 handler, whatever ComboBoxEdit9
    ''' currently shows, and sets glngJSJSign to 0.
    ''' </summary>
    Private Sub SetCombo()
        With HeZhai_JSJ1.ComboBoxEdit3.Properties.Items
            .Clear()
            .Add("砌筑工程作业脚手架")
            .Add("其他主体结构工程作业脚手架")
            .Add("装饰装修作业脚手架")
            .Add("防护作业脚手架")
            .Add("其他作业脚手架")
            HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
            glngJSJSign = 0
        End With
    End Sub


    Private Sub BtnStructCoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub
End Class
