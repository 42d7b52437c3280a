' Runs a slab-support calculation form. It validates the entered data, writes the parameters to a
' fixed-order text file in the configuration folder, and runs the external JS.exe with argument
' 708. When that program leaves a result file, gclsOutPut produces the report. Calc is the entry
' point and must run SlabCheckData before SaveDataToFile, and the input and result files are
' deleted once a report is written. The other handlers keep dependent controls consistent and take
' values chosen in other dialogs through the shared gstrReturnVal string.
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmLunKouZCJA
    Inherits BaseForm

    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit


    ''' <summary>
    ''' Stores lngSign in nGuiFanType, sets glngModSign to 1, loads the two diagram pictures and
    ''' shows the form as an MDI child of frmM. loadpic runs first, so a missing image file raises
    ''' an error before the form appears.
    ''' </summary>
    Public Function ShowMe(Optional ByVal lngSign As Long = 1) As Boolean
        nGuiFanType = lngSign
        glngModSign = 1
        loadpic()
        setControl()
        Me.MdiParent = frmM
        Me.Show()
    End Function

    ''' <summary>
    ''' calType 1 is the only value tested: it checks gblnTable and shows a warning instead of a
    ''' report when that is set. Every other calType goes straight to WriteBook.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Int32)
        '提取数据

        UpdateData(True, Me)

        ' Cleared before validation so that no value left by an earlier dialog is carried into
        ' this run.
        gstrReturnVal = ""
        Dim strK As String

        ' Stops before any file is written, so an invalid form never reaches JS.exe.
        If Not SlabCheckData() Then Exit Sub

        If SaveDataToFile() Then
            '计算返回

            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
            strK = app.path & "\JS.exe 708"
            Shell(strK, AppWinStyle.MinimizedFocus, True)
            ' Shell waits for JS.exe to finish. The report is built only if the result file exists
            ' by then, and nothing is shown if it does not.
            System.Threading.Thread.Sleep(500)
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                If calType = 1 Then

                    If gblnTable Then
                        MsgBox("该模块暂不提供表格式计算书功能。", vbOKOnly + vbExclamation, "计算书")

                    Else
                        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 51, Me, "")
                    End If
                Else

                    gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 51, Me, "")
                End If

                ' Both files are removed only after a report is written. If JS.exe produced no
                ' result, the CAL_TLUNKOUZCJA input file stays on disk.
                If Dir(getCFGPath() & "CAL_TLUNKOUZCJA.dat") <> "" Then
                    Kill(getCFGPath() & "CAL_TLUNKOUZCJA.dat")
                End If

                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If
        End If


    End Sub
    ''' <summary>
    ''' Returns True unless a check fails. Both checks always run, so two messages can appear and
    ''' focus ends on the last failing field. Val turns empty or non-numeric text into 0, so a blank
    ''' days field fails the first check: "" gives 0, which is below 2.
    ''' </summary>
    Private Function SlabCheckData() As Boolean
        '0.70
        Dim strT As String
        SlabCheckData = True


        If Val(FLDays.Text) < 2 Then
            MsgBox("每标准层施工天数至少为2天！")
            FLDays.Focus()
            SlabCheckData = False
        End If


        ' Example: a short side of 6 and a long side of 4 gives 6 > 4 and fails, while equal sides
        ' pass.
        If Val(FLWidthRatio.Text) > Val(FLLength.Text) Then
            MsgBox("计算楼板的短边长度不应大于长边长度！")
            FLWidthRatio.Focus()
            SlabCheckData = False
        End If


    End Function


    Private Sub ComboBoxEdit17_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ' Re-enabling first means that moving away from index 2 always unlocks ComboBoxEdit1
        ' again.
        ComboBoxEdit1.Enabled = True '2011-06-07
        ' For index 2 the second combo is forced to its first entry and locked, because
        ' GetXisu_JSJ does not read it in that case.
        If ComboBoxEdit17.SelectedIndex = 2 Then
            ComboBoxEdit1.SelectedIndex = 0
            ComboBoxEdit1.Enabled = False
        End If
        GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        GetXisu_JSJ()

    End Sub
    ''' <summary>
    ''' Picks the coefficient from the two combos. With ComboBoxEdit17 at 0 it is 0.8 for the first
    ''' ComboBoxEdit1 entry and 0.4 otherwise; at 1 it is 0.9 or 0.5; at 2 it is 1.0 regardless. Any
    ''' other index, such as -1 with nothing selected, leaves the text unchanged, and the popup is
    ''' closed in every case.
    ''' </summary>
    Private Sub GetXisu_JSJ()
        Select Case Me.ComboBoxEdit17.SelectedIndex
            Case 0  '塔吊基础
                If Me.ComboBoxEdit1.SelectedIndex = 0 Then
                    Me.PopupContainerEdit3.Text = "0.8"
                Else
                    Me.PopupContainerEdit3.Text = "0.4"
                End If
            Case 1 '施工升降机基础
                If Me.ComboBoxEdit1.SelectedIndex = 0 Then
                    Me.PopupContainerEdit3.Text = "0.9"
                Else
                    Me.PopupContainerEdit3.Text = "0.5"
                End If
            Case 2 '物料提升机  2011-06-07
                Me.PopupContainerEdit3.Text = "1.0"
        End Select

        Me.PopupContainerEdit3.ClosePopup()
    End Sub
    ''' <summary>
    ''' Writes one value per line to CAL_TLUNKOUZCJA.DAT, which is opened for output so an earlier
    ''' copy is replaced. The numbered comments mark each line's position, so reading by JS.exe
    ''' depends on this order and count, and adding, removing or reordering a line shifts every
    ''' value after it. Returns False when the configuration path is empty or any statement raises
    ''' an error.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo SaveDataToFileErr
        Dim lngFile As Integer
        Dim strPath As String
        Dim i As Int32

        strPath = getCFGPath()

        If strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", vbExclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If

        SaveDataToFile = True

        lngFile = mdlPublic.GetFreeFileNum()
        FileOpen(lngFile, strPath & "CAL_TLUNKOUZCJA.DAT", OpenMode.Output)


        PrintLine(lngFile, "0")
        '1
        PrintLine(lngFile, getdata(FindValue("LKZ顶托内托梁材料选择", "")))
        '2
        PrintLine(lngFile, getdata(FindValue("LKZ次龙骨材料选择", "")))
        '3
        PrintLine(lngFile, getdata(FindValue("LKZ次龙骨间隔距离", "")))
        ' A FindValue result of -1 is treated as a missing entry, and a default of 1 is written so
        ' the line still occupies position 4. Position 5 below works the same way.
        If FindValue("LKZ次龙骨计算方法", "") <> -1 Then  '4
            PrintLine(lngFile, getdata(FindValue("LKZ次龙骨计算方法", "")))
        Else
            PrintLine(lngFile, "1")
        End If
        If FindValue("LKZ面板计算方法", "") <> -1 Then  '5
            PrintLine(lngFile, getdata(FindValue("LKZ面板计算方法", "")))
        Else
            PrintLine(lngFile, "1")
        End If
        '6
        PrintLine(lngFile, getdata(FindValue("LKZ横向间距与排距数值", "")))
        '7
        PrintLine(lngFile, getdata(FindValue("LKZ立杆纵向间距数值", "")))
        '8
        PrintLine(lngFile, getdata(FindValue("LKZ脚手架步距数值", "")))
        '9
        PrintLine(lngFile, getdata(FindValue("LKZ脚手架顶层步距数值", "")))
        '10
        PrintLine(lngFile, getdata(FindValue("LKZ扫地杆高度", "")))
        '11
        PrintLine(lngFile, getdata(FindValue("LKZ悬臂长度", "")))
        '12
        PrintLine(lngFile, getdata(FindValue("LKZ面板计算宽度", "")))
        '13
        PrintLine(lngFile, getdata(FindValue("LKZ脚手架搭设高度", "")))
        '14
        PrintLine(lngFile, getdata(FindValue("LKZ脚手架纵向宽度", "")))
        '15
        PrintLine(lngFile, getdata(FindValue("LKZ脚手架横向宽度", "")))
        '16
        PrintLine(lngFile, getdata(FindValue("LKZ顶部围栏高度", "")))
        '17
        PrintLine(lngFile, getdata(FindValue("LKZ立杆钢管直径", "")))
        '18
        PrintLine(lngFile, getdata(FindValue("LKZ立杆钢管壁厚", "")))
        '19
        PrintLine(lngFile, getdata(FindValue("LKZ水平杆钢管直径", "")))
        '20
        PrintLine(lngFile, getdata(FindValue("LKZ水平杆钢管壁厚", "")))
        '21
        PrintLine(lngFile, getdata(FindValue("LKZ立杆钢管材质", "")))
        '22
        PrintLine(lngFile, getdata(FindValue("LKZ水平杆钢管材质", "")))
        '23
        PrintLine(lngFile, getdata(FindValue("LKZ剪刀撑", "")))
        '24
        PrintLine(lngFile, getdata(FindValue("LKZ模板自重", "")))
        '25
        PrintLine(lngFile, getdata(FindValue("LKZ混凝土和钢筋自重", "")))
        '26
        PrintLine(lngFile, getdata(FindValue("LKZ楼板现浇厚度", "")))
        '27
        PrintLine(lngFile, getdata(FindValue("LKZ施工均布荷载标准值", "")))
        '28
        PrintLine(lngFile, getdata(FindValue("LKZ钢管强度折减系数", "")))
        '29
        PrintLine(lngFile, getdata(FindValue("LKZ结构重要性系数", "")))
        '30
        PrintLine(lngFile, getdata(FindValue("LKZ永久荷载分项系数", "")))
        '31
        PrintLine(lngFile, getdata(FindValue("LKZ可变荷载分项系数", "")))
        '32
        PrintLine(lngFile, getdata(FindValue("LKZ是否计算风载", "")))
        ' Whichever branch runs, exactly three lines are written, which keeps positions 33 to 35
        ' aligned. With no wind entry, the fixed values 0.3, 0.24 and 1.2 fill them.
        If FindValue("LKZ是否计算风载", "") = -1 Then
            PrintLine(lngFile, "0.3")
            PrintLine(lngFile, "0.24")
            PrintLine(lngFile, "1.2")
        Else
            '33
            PrintLine(lngFile, getdata(FindValue("LKZ基本风压", "")))
            '34
            PrintLine(lngFile, getdata(FindValue("LKZ风荷载体型系数", "")))
            '35
            PrintLine(lngFile, getdata(FindValue("LKZ风荷载高度变化系数", "")))
        End If
        '36
        PrintLine(lngFile, getdata(FindValue("LKZ支架是否算地基", "")))
        '37
        PrintLine(lngFile, getdata(FindValue("LKZ支架地基承载力标准值", "")))
        '38
        PrintLine(lngFile, getdata(FindValue("LKZ支架基础底面面积", "")))
        '39
        PrintLine(lngFile, getdata(FindValue("LKZ支架脚手架地基承载力调整系数", "")))
        '40
        PrintLine(lngFile, getdata(FindValue("LKZ支架是否算楼板", "")))
        '41
        PrintLine(lngFile, getdata(FindValue("LKZ钢筋级别", "")))
        '42
        PrintLine(lngFile, getdata(FindValue("LKZ楼板的混凝土号", "")))
        '43
        PrintLine(lngFile, getdata(FindValue("LKZ每标准层施工天数", "")))
        '44
        PrintLine(lngFile, getdata(FindValue("LKZ每平方米楼板截面的钢筋面积", "")))
        '45
        PrintLine(lngFile, getdata(FindValue("LKZ计算楼板的宽度", "")))
        '46
        PrintLine(lngFile, getdata(FindValue("LKZ计算楼板的厚度", "")))
        '47
        PrintLine(lngFile, getdata(FindValue("LKZ计算楼板的跨度", "")))
        '48
        PrintLine(lngFile, getdata(FindValue("LKZ面板厚度", "")))
        '49
        PrintLine(lngFile, getdata(FindValue("LKZ面板剪切强度", "")))
        '50
        PrintLine(lngFile, getdata(FindValue("LKZ面板抗弯强度", "")))
        '51
        PrintLine(lngFile, getdata(FindValue("LKZ面板弹性模量", "")))
        '52
        PrintLine(lngFile, getdata(FindValue("LKZ木方剪切强度", "")))
        '53
        PrintLine(lngFile, getdata(FindValue("LKZ木方抗弯强度", "")))
        '54
        PrintLine(lngFile, getdata(FindValue("LKZ木方弹性模量", "")))

        ' The position markers assign positions 55 to 58 and 59 to 62 to these two calls. The
        ' lines after them start at 63, so the calls must add exactly that many lines.
        Call MainBeam(lngFile, False)        '55 - 58


        Call SecondBeam(lngFile, False)    '59 - 62

        '63
        PrintLine(lngFile, getdata(FindValue("LKZ节点转动刚度", "")))
        '64
        PrintLine(lngFile, getdata(FindValue("LKZ单元框架纵向跨数", "")))
        '65 
        PrintLine(lngFile, getdata(FindValue("LKZ单元框架横向跨数", "")))

        FileClose(lngFile)

        Exit Function

' Reached from any runtime error after the On Error statement. The error text is shown, and
' FileClose releases the handle so the next run can reopen the file.
SaveDataToFileErr:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(lngFile)
        Exit Function


    End Function

    ''' <summary>
    ''' Only the button at index 1 opens the load-parameter dialog; other buttons do nothing.
    ''' </summary>
    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        MsgBox("木方贴在模板的边为截面宽度!", , "提示")
    End Sub

    ''' <summary>
    ''' The selection dialog is modal, so gstrReturnVal is read only after it closes. Clearing it
    ''' beforehand means a dialog closed without a choice leaves ButtonEdit3 unchanged.
    ''' </summary>
    Private Sub ButtonEdit3_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        gstrReturnVal = ""
        '打开表格选择界面  2008-09-22
        frmTable.ShowDialog(frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit3.Text = gstrReturnVal
        End If
    End Sub


    Private Sub SetTips(ByVal strT As String)
        WriteTip(strT)
    End Sub

    Private Sub loadpic()
        Dim strPath As String

        strPath = app.path

        ' A path ending in a backslash gets "bmp\" appended; otherwise forward slashes are used
        ' both before and after the folder name.
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "/bmp/"
        End If
        Me.PictureEdit1.Image = System.Drawing.Image.FromFile(strPath & "SlabPK.bmp")
        Me.PictureEdit2.Image = System.Drawing.Image.FromFile(strPath & "SlabLK.jpg")


    End Sub
    Private Sub setControl()
        Wind_JSJ2.CheckEdit1.Visible = True
    End Sub

    ' 10.18
    Public Overrides Sub TuoLangMatter()
        ' Only a non-empty gstrReturnVal overwrites PopupContainerEdit6 and closes its popup. An
        ' empty one leaves both the text and the popup as they are.
        If gstrReturnVal <> "" Then
            Me.PopupContainerEdit6.Text = gstrReturnVal
            Me.PopupContainerEdit6.ClosePopup()
        End If
    End Sub

    ''' <summary>
    ''' Same rule as TuoLangMatter, applied to PopupContainerEdit1.
    ''' </summary>
    Public Overrides Sub SecondBeamMatter()
        If gstrReturnVal <> "" Then
            Me.PopupContainerEdit1.Text = gstrReturnVal
            Me.PopupContainerEdit1.ClosePopup()
        End If
    End Sub


    Private Sub BtnStructCoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStructCoff.Click  '18.11
        frmStructSafeCoff.ShowMe(0)
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 808, Me, "")
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click  '19.39
        ShowWord("2066")
    End Sub

    Private Sub Combo_Load_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Load.SelectedIndexChanged

        Me.TDeadLoad.Enabled = True
        Me.TLiveLoad.Enabled = True
        ' Indexes 0 and 1 set fixed factor pairs, 1.30/1.50 and 1.20/1.40, and lock both boxes.
        ' Any other index leaves the current values editable so custom factors can be typed.
        If Me.Combo_Load.SelectedIndex = 0 Then
            TDeadLoad.Text = "1.30"
            TLiveLoad.Text = "1.50"
            Me.TDeadLoad.Enabled = False
            Me.TLiveLoad.Enabled = False
        ElseIf Me.Combo_Load.SelectedIndex = 1 Then
            TDeadLoad.Text = "1.20"
            TLiveLoad.Text = "1.40"
            Me.TDeadLoad.Enabled = False
            Me.TLiveLoad.Enabled = False
        End If
    End Sub

    Private Sub IfSheer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IfSheer.SelectedIndexChanged
        ' Only index 1 enables the two span-count fields. Any other index disables them, but their
        ' text is left as it is.
        If Me.IfSheer.SelectedIndex = 1 Then
            Me.NKuaHX.Enabled = True
            Me.NKuaZX.Enabled = True
        Else
            Me.NKuaHX.Enabled = False
            Me.NKuaZX.Enabled = False
        End If
    End Sub
End Class
