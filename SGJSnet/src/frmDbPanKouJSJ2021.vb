' Collects input for a steel-tube scaffold calculation, writes it to a fixed-layout data file,
' runs the external solver JS.exe, and produces a report when the solver leaves its result file.
' ShowMe loads the pictures and sets the control state before it chooses the title, pictures and
' the global glngSign by mode, then shows the form as an MDI child. Combo selection handlers fill
' coefficient fields from fixed tables. Calc calls Data.UpdateData before SaveDataToFile reads
' each value by its key. The file then goes to the solver, and the input and result files are
' removed after the report is written.
Partial Public Class frmDbPanKouJSJ2021
    Inherits SGJSnet.BaseForm

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can attach to these editors.
    ''' </summary>
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit10 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents ComboBoxEdit14 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents PopupContainerEdit3 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents ComboBoxEdit15 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents SpinEdit3 As DevExpress.XtraEditors.SpinEdit
    Public WithEvents PopupContainerEdit4 As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit41 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' lngSign 1 selects the insert-card scaffold title and standard text and sets glngSign to 101.
    ''' Any other value keeps the default text, swaps picture 2 for the slab image and sets glngSign
    ''' to 102.
    ''' </summary>
    Function ShowMe(Optional lngSign As Long = 1) As Boolean
        ' Appends the bmp folder whether or not app.path ends with a backslash: "C:\App" and
        ' "C:\App\" both give "C:\App\bmp\".
        Dim path = app.path
        If Strings.Right(path, 1) = "\" Then
            path = path & "bmp\"
        Else
            path = path & "\bmp\"
        End If

        glngModSign = 1

        ' loadpic must run before the mode branch, because the branch replaces one of the images
        ' it loaded and disposes the old one.
        loadpic()
        SetConTrol()
        SetCombo()
        If lngSign = 1 Then
            Me.Text = "插卡型钢管脚手架计算"
            Me.Label_GuiFan.Text = "规范依据:建筑施工插卡型钢管脚手架安全技术规程T/CCES 37-2022 "
            Dim oldPic3 As Image = Me.PictureEdit3.Image
            Me.PictureEdit3.Image = Image.FromFile(path + "WK-JSJ-3.jpg")
            ' Image.FromFile keeps the file open until the image is disposed, so the replaced
            ' picture is released here.
            If oldPic3 IsNot Nothing Then oldPic3.Dispose()
            glngSign = 101
        Else
            Dim oldPic2 As Image = Me.PictureEdit2.Image
            Me.PictureEdit2.Image = Image.FromFile(path + "SlabManT3.png")
            If oldPic2 IsNot Nothing Then oldPic2.Dispose()
            glngSign = 102
        End If
        Me.MdiParent = MdiMain.frmM
        Me.Show()
    End Function

    ''' <summary>
    ''' Each Image.FromFile throws if its file is missing from the bmp folder, and that also stops
    ''' ShowMe.
    ''' </summary>
    Private Sub loadpic()
        Dim path = app.path
        If Strings.Right(path, 1) = "\" Then
            path = path & "bmp\"
        Else
            path = path & "\bmp\"
        End If
        Me.PictureEdit1.Image = Image.FromFile(path + "WK-JSJ-1.bmp")
        Me.PictureEdit2.Image = Image.FromFile(path + "WK-JSJ-2.bmp")
        Me.PictureEdit3.Image = Image.FromFile(path + "WK-JSJ-3.jpg")

    End Sub


    Public Overrides Sub Calc(calType As Integer)

        Data.UpdateData(True, Me)
        ' Standard choice 2 is allowed only when MdiMain.gUpdateCheck("v6.0") passes. Otherwise a
        ' message dialog appears and the method returns before any file is written.
        Dim index As Integer = Val(Data.getdata(Data.FindValue("盘扣式规范选择", "")))
        If MdiMain.gUpdateCheck("v6.0") = False And index = 2 Then
            frmMsg.ShowDialog()
            Exit Sub
        End If

        gstrReturnVal = ""

        Dim ipass As Boolean

        ' A False result means the input file could not be written, and nothing further runs.
        ipass = SaveDataToFile()
        If ipass = True Then

            ' The old result file is deleted first, so if it exists after the solver returns, this
            ' run must have produced it.
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If

            ' The solver is started with the argument DBJSJ, which it receives on its command
            ' line.
            Dim strEXE As String = app.path + "\JS.exe DBJSJ"
            ' Shell waits for the solver to finish, so the check below sees the result file of
            ' this run however long the solver takes.
            Shell(strEXE, AppWinStyle.MinimizedFocus, True)
            System.Threading.Thread.Sleep(500)

            '--------------判断JS是否在工作--------------
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                ' With calType 1 and gblnTable set, only a message appears and no report is
                ' written. Every other case writes the report with code 71.
                If calType = 1 Then
                    If gblnTable Then
                        MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                    Else
                        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 71, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 71, Me, "")
                End If


                ' Both the input and result files are deleted after the report, so the next run
                ' starts with neither present.
                If Dir(getCFGPath() & "CAL_JSJ.dat") <> "" Then
                    Kill(getCFGPath() & "CAL_JSJ.dat")
                End If

                Kill(getCFGPath() & "CAL_XXXX.DAT")

            Else
                ' When the result file is missing, the input file CAL_JSJ.DAT is left in place.
                MsgBox("计算结果文件出错，请检查输入参数是否合理！")
            End If

        End If



    End Sub


    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Same report writer as Calc, but with code 808 and no solver run.
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 808, Me, "")
    End Sub

    ''' <summary>
    ''' Index 2 forces ComboBoxEdit3 to its first item and locks it. Any other index unlocks it.
    ''' Setting SelectedIndex can raise ComboBoxEdit3's handler, which also calls GetXisu_JSJ, so
    ''' the value may be computed twice with the same result.
    ''' </summary>
    Private Sub ComboBoxEdit17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        Me.ComboBoxEdit3.Enabled = True
        If Me.ComboBoxEdit17.SelectedIndex = 2 Then
            Me.ComboBoxEdit3.SelectedIndex = 0
            Me.ComboBoxEdit3.Enabled = False
        End If
        GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        GetXisu_JSJ()
    End Sub

    ''' <summary>
    ''' Sets the coefficient from the two selections: 0 gives 0.8 or 0.4, 1 gives 0.9 or 0.5 (first
    ''' item of ComboBoxEdit3 or not), and 2 gives 1.0. For example, ComboBoxEdit17 = 1 and
    ''' ComboBoxEdit3 = 1 yield "0.5". Any other index, such as -1 with nothing selected, leaves the
    ''' text unchanged.
    ''' </summary>
    Private Sub GetXisu_JSJ()
        Select Case ComboBoxEdit17.SelectedIndex
            Case 0
                If Me.ComboBoxEdit3.SelectedIndex = 0 Then
                    Me.PopupContainerEdit1.Text = "0.8"
                Else
                    Me.PopupContainerEdit1.Text = "0.4"
                End If

            Case 1
                If Me.ComboBoxEdit3.SelectedIndex = 0 Then
                    Me.PopupContainerEdit1.Text = "0.9"
                Else
                    Me.PopupContainerEdit1.Text = "0.5"
                End If

            Case 2
                Me.PopupContainerEdit1.Text = "1.0"

        End Select

        Me.PopupContainerEdit1.ClosePopup()
    End Sub

    ''' <summary>
    ''' Index 0 gives 0.3, 1 or 2 gives 0.35, and 3 gives 0.1. Other indexes keep the current text.
    ''' The Double is converted to Text implicitly, using the current culture's decimal separator.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        Select Case ComboBoxEdit4.SelectedIndex
            Case 0
                Me.PopupContainerEdit4.Text = 0.3
            Case 1, 2
                Me.PopupContainerEdit4.Text = 0.35
            Case 3
                Me.PopupContainerEdit4.Text = 0.1
        End Select
        Me.PopupContainerEdit4.ClosePopup()
    End Sub

    ''' <summary>
    ''' Index 0 gives 0.16 and 1 or 2 gives 0.17. Other indexes keep the current text.
    ''' </summary>
    Private Sub ComboBoxEdit14_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit14.SelectedIndexChanged
        Select Case ComboBoxEdit14.SelectedIndex
            Case 0
                Me.PopupContainerEdit2.Text = 0.16
            Case 1, 2
                Me.PopupContainerEdit2.Text = 0.17
        End Select
        Me.PopupContainerEdit2.ClosePopup()
    End Sub

    ''' <summary>
    ''' Writes 34 lines in a fixed order: a constant "1", then 33 values looked up by key. Each line
    ''' passes through formatStr with width 15 and "#". The solver reads the file by position, so
    ''' adding, removing or reordering a line shifts every later field.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        ' Any error while opening or writing jumps to handle, which shows the error text, closes
        ' the file number and returns False.
        On Error GoTo handle
        Dim h As Integer

        Dim path As String
        path = getCFGPath()
        ' An empty configuration path shows a message and returns False without opening a file.
        If path = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Exit Function
        End If

        Dim flag As Boolean = True

        ' FreeFile supplies an unused file number for the legacy FileOpen/PrintLine calls.
        h = FreeFile()
        'JSJ
        FileOpen(h, path & "CAL_JSJ.DAT", OpenMode.Output)
        PrintLine(h, formatStr("1", 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ结构重要性系数", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ钢管强度折减系数", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ立杆的横距数值", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ立杆的纵距数值", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ步距数值", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ立杆钢管直径", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ立杆钢管壁厚", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ水平杆钢管直径", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ水平杆钢管壁厚", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ立杆钢管材质", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ水平杆钢管材质", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ自定义架体自重选择", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ立杆每米结构自重标准值", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ连墙件布置", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ连墙件类型", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ脚手架搭设高度", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ是否计算风载", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ基本风压", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ地面粗糙度类别", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ风荷载高度变化系数", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ风荷载体型系数", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ脚手板类型", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ脚手板自重标准值", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ栏杆档板类型", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ栏杆脚手板标准值", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ安全网自重标准值", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ脚手板的铺设层数", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ均布荷载标准值", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ同时施工层数", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ脚手架地基承载力调整系数", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ基础底面面积", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ地基承载力标准值", "")), 15, "#", True))
        PrintLine(h, formatStr(Data.getdata(Data.FindValue("BJLKJ内排架距离墙体长度", "")), 15, "#", True))


        ' The file is closed before returning, so the complete contents are on disk when the
        ' solver reads them.
        FileClose(h)
        Return flag
handle:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        flag = False
        FileClose(h)

        Return flag

    End Function


    Private Sub ComboBoxEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' Only the button at index 1 opens the load-parameter form. Other buttons do nothing here.
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub


    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' Cleared before the modal table dialog, so an empty value afterwards means nothing was
        ' chosen and the current text is kept.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            Me.ButtonEdit1.Text = gstrReturnVal
        End If
    End Sub

    Private Sub SetTips(strT As String)
        WriteTip(strT)
    End Sub


    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs) Handles BtnStructCoff.Click
        ' Opens the structural importance coefficient form with argument 0.
        frmStructSafeCoff.ShowMe(0)
    End Sub

    Private Sub CheckEdit1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit1.CheckedChanged
        SetConTrol()
    End Sub

    ''' <summary>
    ''' TextEdit3 is editable only while CheckEdit1 is checked. ShowMe also calls this, so the
    ''' starting state matches the check box.
    ''' </summary>
    Private Sub SetConTrol()
        If Me.CheckEdit1.Checked = True Then
            Me.TextEdit3.Enabled = True
        Else
            Me.TextEdit3.Enabled = False
        End If

    End Sub

End Class
